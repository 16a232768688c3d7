' Sets up a screen for restoring punch records, loading employee and device data through a
' TORMENEXDevice object and showing it in two custom grids. The Load handler clears the labels,
' fills Dt_Emp from the device employee list and sets the header and button text for restore mode.
' Fill_RestoreGrid binds a copy of an enrollment table to dgv_Employee. FillGrid_Device binds the
' biometric device list to dgv_Device. These methods share form-level fields such as Dt_Emp,
' Dt_Temp, Dt_Device, objMasterDataSet and blnLoad.
Imports BCLEFM
Imports CustomGridView.CustomGridView
Imports System.Data.Common
Imports System.ServiceProcess
Imports zkemkeeper
Imports System.Windows.Forms.DataGridView
Imports System.ComponentModel
Imports NotificationWindow
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports Oracle.DataAccess.Client
Imports System.Threading
Partial Public Class frm_BackupRestorePunch
    Inherits System.Windows.Forms.Form

    Private Sub frm_BackupRestorePunch_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            chk_All_ToDevice.Visible = False
            lbl_TotalUser.Text = ""
            lbl_TotalFinger.Text = ""
            lbl_backup.Text = ""
            lbl_restore.Text = ""
            lbl_Search.Text = ""
            Call EnableTrue()
            Call ShowHideDate(False)
            ' blnLoad is True only between this line and the reset below, so it marks the part of
            ' Load that fills the controls.
            blnLoad = True
            ' The Using block disposes the device object as soon as the employee list is read.
            ' Only the first table of the returned DataSet is kept in Dt_Emp.
            Using TORMENEXDev As New TORMENEXDevice(G_ConString, 0, strDatabaseType)
                Dt_Emp = TORMENEXDev.GetDeviceEmployee(strDatabaseType).Tables(0)
            End Using
            lbl_Header.Text = "Restore Punch Record"
            btn_Save.Text = "Process"
            Fill_Backupdate(DtBackDt)
            ' Invalidate on Resize forces a full repaint, so BorderPaint redraws the border at the
            ' new size.
            AddHandler Me.Paint, AddressOf BorderPaint
            AddHandler Me.Resize, AddressOf Invalidate
            blnLoad = False
            Me.MyProgress.Visible = False

        Catch ex As Exception
            Call ShowErrorMessage(ex)
        End Try
    End Sub
    Private Sub cboDt_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        Try
        Catch ex As Exception
            Call ShowErrorMessage(ex)
        End Try
    End Sub
    Private Sub Fill_Backupdate(ByVal DtRecord As DataTable)
    End Sub

    ''' <summary>
    ''' The DataSource is cleared before rebinding so the grid drops the old binding. A copy is
    ''' bound, so ticking Sel or editing rows changes Dt_Temp and not the caller's table.
    ''' </summary>
    Private Sub Fill_RestoreGrid(ByVal dtEnrolls As System.Data.DataTable)
        Try
            dgv_Employee.DataSource = Nothing
            Dt_Temp = dtEnrolls.Copy
            dgv_Employee.DataSource = Dt_Temp
            dgv_Employee.GridDateFormat = "dd/MM/yyyy"
            ' Sel is the only checkbox column. The data columns follow it in the order listed
            ' here.
            dgv_Employee.CreateCheckBox("Sel", "", 30, False, True, False, False)
            dgv_Employee.CreateTextBox("Device_Id", "Device Code", 100, True, False)
            dgv_Employee.CreateTextBox("Enroll_No", "Card No", 100, True, True)
            dgv_Employee.CreateTextBox("Emp_Name", "Employee Name", 200, True, True)
            dgv_Employee.CreateTextBox("Finger_No", "Finger No", 100, True, True)
            dgv_Employee.CreateTextBox("Privilige", "Privilige", 100, True, True)
            dgv_Employee.CreateTextBox("Password", "Password", 100, True, True)
            dgv_Employee.CreateTextBox("FP_Data", "Finger data", 250, True, False)
            dgv_Employee.CreateTextBox("Backup_Date", "Date", 50, True, False)
            ' comp_id is given a width of 0, while the other columns get widths from 30 to 250.
            dgv_Employee.CreateTextBox("comp_id", "comp_id", 0, True, False)
            ' Emp_Name takes whatever width the fixed-width columns leave free.
            dgv_Employee.Columns("Emp_Name").AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
            Me.dgv_Employee.RowsDefaultCellStyle.BackColor = Color.Bisque
            Me.dgv_Employee.AlternatingRowsDefaultCellStyle.BackColor = Color.Beige
        Catch ex As Exception
            ' Errors here show only the exception message in a MessageBox, unlike the Load
            ' handler, which uses ShowErrorMessage.
            MessageBox.Show(ex.Message.ToString())
        End Try
    End Sub
    Private Sub FillGrid_Device()
        Using TORMENEXDev As New TORMENEXDevice(G_ConString, 0, strDatabaseType)
            Try
                ' The DataSet must contain a table named "Device", which is used below. The "chk"
                ' column is added to it before binding, so the checkbox column has a data column
                ' behind it.
                objMasterDataSet = TORMENEXDev.GetDevice(strDatabaseType, "BIOMETRIC")
                objMasterDataSet.Tables("Device").Columns.Add("chk")
                dgv_Device.DataSource = Nothing
                ' Dt_Device refers to the same table as objMasterDataSet, not a copy, so checkbox
                ' state is held in that DataSet.
                Dt_Device = objMasterDataSet.Tables("Device")
                dgv_Device.DataSource = Dt_Device
                dgv_Device.GridDateFormat = "dd/MM/yyyy"
                dgv_Device.CreateCheckBox("chk", "", 30, False, True, False, False)
                dgv_Device.CreateTextBox("Dev_Id", "Dev Id", 120, True, False)
                dgv_Device.CreateTextBox("Dev_Code", "Code", 100, True, True)
                dgv_Device.CreateTextBox("Dev_Name", "Name", 150, True, True)
                dgv_Device.CreateTextBox("Dev_SortName", "Short Name", 100, True, True)
                dgv_Device.CreateTextBox("Dev_Location", "Location", 120, True, True)
                dgv_Device.CreateTextBox("Dev_Type", "Category", 100, True, True)
                dgv_Device.CreateTextBox("Product", "Model", 100, True, True)
                ' The connection details from Dev_Direction onward get width 0. They stay bound,
                ' so each row still carries them even though they are not displayed.
                dgv_Device.CreateTextBox("Dev_Direction", "Direction", 0, True, False)
                dgv_Device.CreateTextBox("Dev_ConType", "Connection Type", 0, True, False)
                dgv_Device.CreateTextBox("Dev_Ip", "IP Address", 0, True, False)
                dgv_Device.CreateTextBox("Dev_PortNum", "Port Number", 0, True, False)
                dgv_Device.CreateTextBox("Dev_BaudRate", "Baud Rate", 0, True, False)
                dgv_Device.CreateTextBox("Dev_Pwd", "Password", 0, True, False)
                dgv_Device.CreateTextBox("Dev_ComPort", "Comm. Port", 0, True, False)
                dgv_Device.CreateTextBox("Dev_LastLogDown", "Dev_LastLogDown", 0, True, False)
                dgv_Device.CreateTextBox("Dev_WorkingStat", "Status", 0, True, False)
                dgv_Device.CreateTextBox("server_ip", "server_ip", 0, True, False)
                dgv_Device.CreateTextBox("UniqueId", "Unique Id", 100, True, True)
                dgv_Device.CreateTextBox("dev_sno", "Serial No", 100, True, True)
                dgv_Device.CreateTextBox("dev_for", "dev_for", 0, True, False)
                dgv_Device.CreateTextBox("dev_location_id", "dev_location_id", 0, True, False)
                dgv_Device.CreateTextBox("row_num", "row_num", 0, True, False)
                Me.dgv_Device.AlternatingRowsDefaultCellStyle.BackColor = Color.Bisque
                ' Freezing chk keeps the selection checkbox in view when the grid scrolls
                ' sideways.
                Me.dgv_Device.Columns("chk").Frozen = True
            Catch ex As Exception
                ' The Try sits inside the Using, so the device object is still disposed after an
                ' error is shown.
                MessageBox.Show(ex.Message.ToString())
            End Try
        End Using
    End Sub

End Class
