' Windows form that lists the configured attendance devices in a tickable grid and runs bulk
' operations on the ticked ones: backing up user, card, finger and face enrollments to the
' database, setting the displayed name or the clock, deleting an admin card enrollment, refreshing
' stored serial numbers, and emptying attendance logs. Each device handler copies the grid's
' table, walks the ticked rows, and loads each row's connection settings into shared form fields.
' It then connects through the routine for that brand and product and colours the grid row by
' outcome. In the backup, name, time and admin-delete runs, devices that fail to connect are
' copied into DtBackupFailedDevice and shown in a second grid at the end. Data gathered in
' dbEnrollTble is bulk-inserted into staging or audit tables, and Btn_Status disables the action
' buttons while a run is in progress.
Imports BCLEFM
Imports zkemkeeper

Public Class frmBackUpFingre
    Inherits System.Windows.Forms.Form


    Dim strSplitData() As String

    Dim Dt_Grid As DataTable
    Dim Ds_GridRec As DataSet
    Dim Ds_Device As DataSet
    Dim Ds_Emp As DataSet
    Dim imgListStst As New ImageList
    ''' <summary>
    ''' Result table shared by the device runs. It is rebuilt with a different schema by CreateTable
    ''' (backup, name, time, admin delete), CreateTblDevSno (serial update) or Grid_DataTable (log
    ''' clearing) at the start of each run, so a schema change made for one run, such as the Access
    ''' column renames, never carries into the next.
    ''' </summary>
    Dim dbEnrollTble As DataTable
    'Device Properties
    Dim mytimer As Timer
    Dim myactionStatus As Boolean
    ''' <summary>
    ''' Database dialect taken from the constructor. It chooses the SQL text and procedure names
    ''' used for staging and bulk inserts; "SQL" and "ACCESS" are compared case-insensitively, and
    ''' any other value takes the fallback branches.
    ''' </summary>
    Dim strDatatbaseType As String
    Dim strEmpCode As String
    Dim strEmpCard As String
    Dim strEmpName As String
    Dim strEmpBranch As String
    Dim strEmpDept As String
    Dim strEmpDesig As String

    ''' <summary>
    ''' The per-device fields below are overwritten from the current grid row on every loop pass and
    ''' then read by the connect and backup calls for that device, so their values are only
    ''' meaningful inside a single pass.
    ''' </summary>
    Dim strDevCode As String
    Dim strDevSortNm As String
    Dim strDevNm As String
    Dim strDevLocation As String
    Dim strDevDirection As String
    Dim strDevCate As String

    Dim strConnType As String
    Dim strIpAddress As String
    Dim strDevVerifyMod As String

    Dim strCompNm As String
    Dim strProduct As String
    Dim strCommunication As String

    Dim strDevStatus As String
    Dim strBrand As String
    Dim strUniqueId As String
    Dim intPortNum As Integer
    Dim intCommPort As Integer
    Dim intbaudRate As Integer
    Dim IntCompId As Integer
    Dim intDevId As Integer
    'Dialogform
    Dim vCurCelId As Integer
    Dim m_intErrorCode As Integer
    Dim intDevLocation As Integer

    ''' <summary>
    ''' Declared Long so that the 4294967295 substituted for a zero password on S-B7C devices fits.
    ''' </summary>
    Dim intPassword As Long
    Dim strCompanyName As String
    ''' <summary>
    ''' Admin card number typed by the user in btnDeleteAdminPassword_Click and read by
    ''' DeleteAdminPassword, where it must parse as an Integer.
    ''' </summary>
    Dim strCardNo As String
    ''' <summary>
    ''' Name of the grid column last entered. txt_Search_TextChanged filters on this column.
    ''' </summary>
    Dim strFieldNm As String

    ''' <summary>
    ''' Devices that failed during the last run. It is cloned from the master table's schema in
    ''' Fill_grid, cleared at the start of each run, and bound to the second grid by
    ''' Fill_grid_back_Failed.
    ''' </summary>
    Dim DtBackupFailedDevice As New DataTable
    ''' <summary>
    ''' Busy indicator created by ShowWorking and disposed by HideWorking; every run pairs the two
    ''' calls on both the normal and the error path.
    ''' </summary>
    Dim objShow As MyProgress
    ''' <summary>
    ''' Face staging rows from S-F1K/S-F2K devices. It is reset to Nothing at the start of each
    ''' backup and created only when such a device connects, so the face stage is inserted only if
    ''' at least one did.
    ''' </summary>
    Dim dbFaceEnrollTble As DataTable
    ''' <summary>
    ''' Serial-number and attendance-count results read from the device. They are fields, so each
    ''' pass must overwrite or reset them before use, as the serial update and log-clearing loops
    ''' do.
    ''' </summary>
    Dim blnDevSr As Boolean
    Dim vRet As Boolean
    Dim strDevSerial As String
    Dim strDevSrGot As String
    Dim intAttCount As Long


#Region "Backup_newway"

    ''' <summary>
    ''' The dialect defaults to "SQL" and is stored before InitializeComponent, so it is set by the
    ''' time the Load handler fills the grid.
    ''' </summary>
    Public Sub New(Optional ByVal strDbtype As String = "SQL")
        strDatatbaseType = strDbtype
        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub


    ''' <summary>
    ''' Retitles the company-name button for app types 1 to 3 (other values keep the designer text),
    ''' clears the status line and loads the device grid.
    ''' </summary>
    Private Sub frmDownload_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Try
            If m_Variable.intGlobalAppType = 1 Then
                btnSetCompanyName.Text = "Set School Name"
            ElseIf m_Variable.intGlobalAppType = 2 Then
                btnSetCompanyName.Text = "Set College Name"
            ElseIf m_Variable.intGlobalAppType = 3 Then
                btnSetCompanyName.Text = "Set Institute Name"
            End If
            lblStatus.Text = ""
            Fill_grid()
        Catch ex As Exception
            MessageBox.Show(ex.Message.ToString())
        End Try
    End Sub
    ''' <summary>
    ''' Answers only whether the host replies to a ping through My.Computer.Network; no port is
    ''' opened.
    ''' </summary>
    Public Function CheckPortOpen1(ByVal hostname As String) As Boolean
        If My.Computer.Network.Ping(hostname) = True Then
            Return True
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' Loads the device master through TORMENEXCommonMaster, binds its first table to dgvDev and
    ''' defines the visible columns, with chk as the selection checkbox used by every device run.
    ''' </summary>
    Private Sub Fill_grid()
        Try
            Ds_Device = New DataSet
            Using objdevice As New TORMENEXCommonMaster(G_ConString, "FRMBACKUPFINGRE", strDatatbaseType, 1)
                Ds_Device = objdevice.GetMaster(0, strDatatbaseType)
                ' The failure table takes the Master_info schema with no rows, because failed rows
                ' are later copied in by assigning ItemArray, which needs the same column count
                ' and order as the grid's table.
                DtBackupFailedDevice = Ds_Device.Tables("Master_info").Clone()
            End Using

            dgvDev.DataSource = Nothing
            ' Setting DataSource to Nothing first forces the grid to rebind when Fill_grid runs
            ' again.
            dgvDev.DataSource = Ds_Device.Tables(0)
            dgvDev.GridDateFormat = "dd/MM/yyyy"
            dgvDev.CreateCheckBox("chk", "", 40, False, True, False, False)
            dgvDev.CreateTextBox("Dev_Id", "Dev Id", 120, True, False)
            dgvDev.CreateTextBox("Dev_Code", "Dev Code", 120, True, True)
            dgvDev.CreateTextBox("Dev_Name", "Device Name", 150, True, True)
            dgvDev.CreateTextBox("Dev_SortName", "Short Name", 105, True, True)
            dgvDev.CreateTextBox("Dev_Location", "Location", 150, True, True)
            dgvDev.CreateTextBox("Dev_Type", "Category", 100, True, True)
            dgvDev.CreateTextBox("Product", "Model", 100, True, True)
            dgvDev.CreateTextBox("Dev_Direction", "Direction", 80, True, True)
            dgvDev.CreateTextBox("Dev_ConType", "Connection Type", 130, True, True)
            dgvDev.CreateTextBox("Dev_Ip", "IP Address", 110, True, True)
            dgvDev.CreateTextBox("Dev_PortNum", "Port Number", 110, True, True)
            dgvDev.CreateTextBox("Dev_Pwd", "Password", 80, True, False)
            dgvDev.CreateTextBox("Dev_ComPort", "ComPort", 70, True, True)
            dgvDev.CreateTextBox("Dev_BaudRate", "Baud Rate", 80, True, True)
            dgvDev.CreateTextBox("Dev_LastLogDown", "Dev_LastLogDown", 80, True, False)
            dgvDev.CreateTextBox("Dev_WorkingStat", "Status", 70, True, True)
            dgvDev.CreateTextBox("Branch_id", "Branch_id", 80, True, False)
            dgvDev.CreateTextBox("server_ip", "server_ip", 0, True, False)
            dgvDev.CreateTextBox("UniqueId", "Unique Id", 100, True, True)
            dgvDev.CreateTextBox("dev_sno", "Serial No", 130, True, True)

            dgvDev.DefaultCellStyle.Font = New Font("Tahoma", 9.0!, FontStyle.Regular)
            dgvDev.AlternatingRowsDefaultCellStyle.BackColor = Color.Bisque

            ' Switching out of any auto-size mode lets the 25-pixel header height take effect; the
            ' final DisableResizing then stops the user from dragging the header height.
            dgvDev.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.EnableResizing 'Allow Control For Resize Header Text
            dgvDev.ColumnHeadersHeight = 25
            dgvDev.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.DisableResizing

            ' Freezing the checkbox column keeps it in view while the wide grid scrolls
            ' horizontally.
            dgvDev.Columns("chk").Frozen = True

        Catch ex As Exception
            MessageBox.Show(ex.Message.ToString())
        End Try
    End Sub
    ''' <summary>
    ''' Binds the failure list gathered by the last run to the second grid, using the same column
    ''' layout as dgvDev. It is called after each run, even when no device failed, so the previous
    ''' run's failures disappear.
    ''' </summary>
    Private Sub Fill_grid_back_Failed()
        Try
            dgvBackupFailedDevice.DataSource = Nothing
            dgvBackupFailedDevice.DataSource = DtBackupFailedDevice
            dgvBackupFailedDevice.GridDateFormat = "dd/MM/yyyy"

            dgvBackupFailedDevice.CreateCheckBox("chk", "", 40, False, False, False, False)
            dgvBackupFailedDevice.CreateTextBox("Dev_Id", "Dev Id", 120, True, False)
            dgvBackupFailedDevice.CreateTextBox("Dev_Code", "Dev Code", 100, True, True)
            dgvBackupFailedDevice.CreateTextBox("Dev_Name", "Device Name", 150, True, True)
            dgvBackupFailedDevice.CreateTextBox("Dev_SortName", "Short Name", 100, True, True)
            dgvBackupFailedDevice.CreateTextBox("Dev_Location", "Location", 150, True, True)
            dgvBackupFailedDevice.CreateTextBox("Dev_Type", "Category", 100, True, True)
            dgvBackupFailedDevice.CreateTextBox("Product", "Model", 100, True, True)

            dgvBackupFailedDevice.CreateTextBox("Dev_Direction", "Direction", 80, True, True)
            dgvBackupFailedDevice.CreateTextBox("Dev_ConType", "Connection Type", 130, True, True)
            dgvBackupFailedDevice.CreateTextBox("Dev_Ip", "IP Address", 110, True, True)
            dgvBackupFailedDevice.CreateTextBox("Dev_PortNum", "Port Number", 120, True, True)
            dgvBackupFailedDevice.CreateTextBox("Dev_Pwd", "Password", 80, True, False)
            dgvBackupFailedDevice.CreateTextBox("Dev_ComPort", "ComPort", 80, True, True)
            dgvBackupFailedDevice.CreateTextBox("Dev_BaudRate", "Baud Rate", 100, True, True)
            dgvBackupFailedDevice.CreateTextBox("Dev_LastLogDown", "Dev_LastLogDown", 80, True, False)
            dgvBackupFailedDevice.CreateTextBox("Dev_WorkingStat", "Status", 80, True, True)
            dgvBackupFailedDevice.CreateTextBox("Branch_id", "Branch_id", 80, True, False)
            dgvBackupFailedDevice.CreateTextBox("server_ip", "server_ip", 80, True, False)
            dgvBackupFailedDevice.CreateTextBox("UniqueId", "Unique Id", 100, True, True)
            dgvBackupFailedDevice.CreateTextBox("dev_sno", "Serial No", 130, True, True)

            dgvBackupFailedDevice.DefaultCellStyle.Font = New Font("Tahoma", 9.0!, FontStyle.Regular)

            dgvBackupFailedDevice.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.EnableResizing 'Allow Control For Resize Header Text
            dgvBackupFailedDevice.ColumnHeadersHeight = 25
            dgvBackupFailedDevice.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.DisableResizing

            dgvBackupFailedDevice.Columns("chk").Frozen = True

        Catch ex As Exception
            MessageBox.Show(ex.Message.ToString())
        End Try
    End Sub

    ''' <summary>
    ''' Builds an empty Emp_Punch table (employee identity columns plus Punch_Time) inside a new
    ''' Ds_GridRec.
    ''' </summary>
    Private Sub Grid_Dataset()
        Try
            Ds_GridRec = New DataSet
            Dim dbEmployeeTble As New DataTable("Emp_Punch")
            dbEmployeeTble.Columns.Add("Employee_Code", GetType(String))
            dbEmployeeTble.Columns.Add("Card_No", GetType(String))
            dbEmployeeTble.Columns.Add("Employee_Name", GetType(String))
            dbEmployeeTble.Columns.Add("Branch", GetType(String))
            dbEmployeeTble.Columns.Add("Department", GetType(String))
            dbEmployeeTble.Columns.Add("Designation", GetType(String))
            dbEmployeeTble.Columns.Add("Punch_Time", GetType(DateTime))
            Ds_GridRec.Tables.Add(dbEmployeeTble)
        Catch ex As Exception
            MessageBox.Show(ex.Message.ToString())
        End Try
    End Sub

    ''' <summary>
    ''' Disconnects the SDK control on the default frmDeviceSdk instance and then ends the whole
    ''' application, not only this form.
    ''' </summary>
    Private Sub btn_Exit_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        frmDeviceSdk.AxSBXPC.Disconnect()
        Application.Exit()
    End Sub

    ''' <summary>
    ''' Minimizing hides the form entirely; the reassignment of Minimized changes nothing in itself.
    ''' </summary>
    Private Sub Form1_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        Try
            If Me.WindowState = FormWindowState.Minimized Then
                Me.WindowState = FormWindowState.Minimized
                Me.Hide()
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Disposing the form closes it and releases its controls.
    ''' </summary>
    Private Sub btnClose_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Try
            Me.Dispose()
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Ticks or clears every row the grid currently shows; rows hidden by the search filter are not
    ''' touched.
    ''' </summary>
    Private Sub chkAll_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkAll.CheckedChanged
        Try
            Dim dRow As DataGridViewRow

            For Each dRow In dgvDev.Rows
                dRow.Cells("chk").Value = chkAll.Checked
            Next
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Backs up enrollments from every ticked device whose status is ONLINE, choosing the connect
    ''' and read routine by Dev_Type and Product, stages the rows, and then runs the backup
    ''' procedure that consumes the staging tables.
    ''' </summary>
    Private Sub cmdbackup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdBackUp.Click
        Dim blnExit As Boolean = True
        Dim succes As Boolean

        lblStatus.Text = ""
        lblStatus.Refresh()

        Try
            Btn_Status(False)
            DtBackupFailedDevice.Rows.Clear()
            ' Commits pending edits so every row is in the Unchanged state before the view is
            ' copied.
            Ds_Device.Tables(0).AcceptChanges()
            Dim DTC As New DataTable
            Dim drow As DataRow

            ' DefaultView.ToTable honours the search RowFilter, so only ticked rows that are
            ' currently visible are backed up. Because dgvDev is bound through the same view,
            ' index i in dtb also indexes dgvDev.Rows.
            DTC = Ds_Device.Tables(0).DefaultView.ToTable.Copy
            ' Selection check only. The loop below still walks every visible row and skips
            ' unticked ones itself.
            Dim dr() As DataRow = DTC.Select("chk = 1", "")
            If dr.Length = 0 Then
                MsgBox("Please select at least one device for backup")
                Btn_Status(True)
                Exit Sub
            End If
            Dim intLoopCounter As Integer


            Dim IsSelected As Integer = 0

            ' The busy indicator is shown only after the empty-selection exit, so that exit path
            ' has nothing to hide.
            ShowWorking()

            ' A fresh enrollment table per run, and the face table cleared, so no rows from an
            ' earlier run reach the staging insert.
            CreateTable()
            dbFaceEnrollTble = Nothing

            dbEnrollTble.Clear()
            Dim dtb As DataTable
            dtb = DTC.Copy

            'copy new table
            If dtb.Rows.Count <> 0 Then
                MyProgress.Visible = True
                ' The bar starts at 1 with a maximum of rows + 1, and each row adds exactly one
                ' step: failed rows step before Continue For and the others at the bottom of the
                ' loop. For example, 3 visible rows give a maximum of 4 and the bar ends at 4.
                MyProgress.Maximum = dtb.Rows.Count + 1
                MyProgress.Value = 1
                lblStatus.Text = ""
                For i As Integer = 0 To dtb.Rows.Count - 1
                    ' A DBNull checkbox counts as unticked; only the value 1 is processed.
                    IsSelected = IIf(IsDBNull(dtb.Rows(i).Item("chk")), 0, dtb.Rows(i).Item("chk"))

                    If IsSelected = 1 Then
                        'Fill the Variable
                        strDevCode = Trim(dtb.Rows(i).Item("Dev_Code").ToString)
                        strDevLocation = Trim(dtb.Rows(i).Item("Dev_Location").ToString)
                        intDevLocation = Trim(dtb.Rows(i).Item("Branch_id").ToString)
                        strDevDirection = Trim(dtb.Rows(i).Item("Dev_Direction").ToString)
                        strBrand = Trim(dtb.Rows(i).Item("Dev_Type").ToString)
                        strProduct = Trim(dtb.Rows(i).Item("Product").ToString)
                        strCommunication = Trim(dtb.Rows(i).Item("Dev_ConType").ToString)
                        strIpAddress = Trim(dtb.Rows(i).Item("Dev_Ip").ToString)
                        intPortNum = dtb.Rows(i).Item("Dev_PortNum")
                        intPassword = dtb.Rows(i).Item("Dev_Pwd")
                        intCommPort = dtb.Rows(i).Item("Dev_ComPort")
                        intbaudRate = dtb.Rows(i).Item("Dev_BaudRate")
                        strDevStatus = dtb.Rows(i).Item("Dev_WorkingStat").ToString
                        strUniqueId = dtb.Rows(i).Item("UniqueId").ToString

                        ' The status line names the device before connecting. Devices whose
                        ' Dev_WorkingStat is not ONLINE are never contacted and are painted yellow
                        ' further down.
                        lblStatus.Text = "Working For Device ID : " & strDevCode & ",  Location : " & strDevLocation & " , with IP Address : " & strIpAddress
                        lblStatus.Refresh()


                        'Check IP Connected or not
                        If strDevStatus.ToUpper = "ONLINE" Then
                            'GetBackup From The Selected Device

                            If strBrand = "Standard" Or strBrand = "Picture" Then

                                ' Standard and Picture devices: S-B7C goes through Backup_Hseries
                                ' with the numeric device code; every other product in these
                                ' brands connects with Connect_SecurEye on a per-device
                                ' frmDeviceSdk and reads through Backup_Employee.
                                If strProduct = "S-B7C" Then
                                    ' A zero password is replaced with 4294967295 only for the
                                    ' S-B7C path.
                                    If intPassword = 0 Then
                                        intPassword = 4294967295
                                    End If
                                    ' The code string is converted through Double to Long, so it
                                    ' must be numeric. The row turns green as soon as the call
                                    ' returns.
                                    dbEnrollTble = Backup_Hseries(dbEnrollTble, CLng(Convert.ToDouble(strDevCode)), strIpAddress, strCommunication, intPortNum, intPassword, intCommPort, intbaudRate, strBrand, strDatatbaseType)
                                    dgvDev.Rows(i).DefaultCellStyle.BackColor = Color.Green
                                    dgvDev.Refresh()

                                Else
                                    ' Each device gets its own SDK form. DotNET() is called on it
                                    ' before connecting, and the form is disposed after the device
                                    ' is done.
                                    Dim frmDev As New frmDeviceSdk
                                    frmDev.AxSBXPC.DotNET()

                                    'Connection of Device
                                    succes = Connect_SecurEye(frmDev.AxSBXPC, strDevCode, strIpAddress, strCommunication, intPortNum, intPassword, intCommPort, intbaudRate, strBrand)

                                    ' Connection failure: red row, status message, a copy of the
                                    ' row in the failure table, one progress step, and a skip to
                                    ' the next device without disposing frmDev.
                                    If succes = False Then
                                        lblStatus.Text = "Device ID :" & strDevCode & ", Location : " & strDevLocation & " ,with IP Address :" & strIpAddress & " is not connected"
                                        lblStatus.Refresh()
                                        dgvDev.Rows(i).DefaultCellStyle.BackColor = Color.Red
                                        dgvDev.Refresh()


                                        Dim dtRow1 As DataRow
                                        dtRow1 = DtBackupFailedDevice.NewRow
                                        ' Copies the values position by position, which relies on
                                        ' the failure table's clone having the same columns as the
                                        ' grid's table.
                                        dtRow1.ItemArray = dtb.Rows(i).ItemArray
                                        DtBackupFailedDevice.Rows.Add(dtRow1)

                                        MyProgress.Value = MyProgress.Value + 1
                                        Continue For
                                    ElseIf succes = True Then
                                        ' Backup_Employee returns the enrollment table with this
                                        ' device's rows included, so the result replaces
                                        ' dbEnrollTble. Integer.Parse requires a numeric Dev_Code.
                                        dbEnrollTble = Backup_Employee(frmDev.AxSBXPC, dbEnrollTble, Integer.Parse(strDevCode), "", False, "SQL")
                                        dgvDev.Rows(i).DefaultCellStyle.BackColor = Color.Green
                                        dgvDev.Refresh()
                                        frmDev.AxSBXPC.Disconnect()
                                    End If

                                    ' Reached only on the connected path, after the device is
                                    ' disconnected.
                                    frmDev.Dispose()

                                End If


                            ElseIf strBrand = "Cloud" Then

                                ' Cloud devices connect by UniqueId instead of Dev_Code, then read
                                ' with the module value intDeviceCode, passing strDevCode and True
                                ' to Backup_Employee.
                                Dim frmDev As New frmDeviceSdk
                                frmDev.AxSBXPC.DotNET()

                                'Connection of Device
                                succes = Connect_SecurEye(frmDev.AxSBXPC, strUniqueId, strIpAddress, strCommunication, intPortNum, intPassword, intCommPort, intbaudRate, strBrand)

                                If succes = False Then


                                    lblStatus.Text = "Device ID :" & strDevCode & ", Location : " & strDevLocation & " ,with IP Address :" & strIpAddress & " is not connected"
                                    lblStatus.Refresh()
                                    dgvDev.Rows(i).DefaultCellStyle.BackColor = Color.Red
                                    dgvDev.Refresh()


                                    Dim dtRow1 As DataRow
                                    dtRow1 = DtBackupFailedDevice.NewRow
                                    dtRow1.ItemArray = dtb.Rows(i).ItemArray
                                    DtBackupFailedDevice.Rows.Add(dtRow1)

                                    MyProgress.Value = MyProgress.Value + 1
                                    Continue For
                                ElseIf succes = True Then
                                    dbEnrollTble = Backup_Employee(frmDev.AxSBXPC, dbEnrollTble, intDeviceCode, strDevCode, True, "SQL")
                                    dgvDev.Rows(i).DefaultCellStyle.BackColor = Color.Green
                                    dgvDev.Refresh()
                                    frmDev.AxSBXPC.Disconnect()

                                End If
                                frmDev.Dispose()


                            ElseIf strBrand = "Face" And strCommunication = "NETWORK" Then
                                ' Face devices are handled only when Dev_ConType is "NETWORK".
                                ' S-FB5K goes through ModDev.Connect_Zkeeper and
                                ' Backup_FingerFace; S-F1K/S-F2K (compared case-insensitively) go
                                ' through the Hanvon routines. Any other face product is passed
                                ' over without a colour change.
                                If strProduct = "S-FB5K" Then

                                    'Connect with device
                                    succes = ModDev.Connect_Zkeeper(strCommunication, strIpAddress, intPortNum)
                                    ' when device is not connected
                                    If succes = False Then
                                        lblStatus.Text = "Device ID :" & strDevCode & ", Location : " & strDevLocation & " ,with IP Address :" & strIpAddress & " is not connected"
                                        lblStatus.Refresh()

                                        dgvDev.Rows(i).DefaultCellStyle.BackColor = Color.Red
                                        dgvDev.Refresh()

                                        Dim dtRow1 As DataRow
                                        dtRow1 = DtBackupFailedDevice.NewRow
                                        dtRow1.ItemArray = dtb.Rows(i).ItemArray

                                        DtBackupFailedDevice.Rows.Add(dtRow1)
                                        MyProgress.Value = MyProgress.Value + 1
                                        Continue For

                                    ElseIf succes = True Then

                                        ' when device is connected

                                        Backup_FingerFace(Integer.Parse(strDevCode))
                                        ' Backup_FingerFace appends its rows straight into
                                        ' dbEnrollTble and disconnects the device itself before
                                        ' the row turns green.
                                        dgvDev.Rows(i).DefaultCellStyle.BackColor = Color.Green
                                        dgvDev.Refresh()
                                    Else
                                        ' Reached only if the result is neither False nor True;
                                        ' the device then counts no progress step.
                                        Continue For
                                    End If
                                ElseIf strProduct.ToUpper = ("S-F1K").ToUpper Or strProduct.ToUpper = ("S-F2K").ToUpper Then


                                    'Connect with device
                                    succes = mHanFace.Connect_hanvon(strIpAddress, intPortNum, intPassword)
                                    ' when device is not connected
                                    If succes = False Then
                                        lblStatus.Text = "Device ID :" & strDevCode & ", Location : " & strDevLocation & " ,with IP Address :" & strIpAddress & " is not connected"
                                        lblStatus.Refresh()

                                        dgvDev.Rows(i).DefaultCellStyle.BackColor = Color.Red
                                        dgvDev.Refresh()

                                        Dim dtRow1 As DataRow
                                        dtRow1 = DtBackupFailedDevice.NewRow
                                        dtRow1.ItemArray = dtb.Rows(i).ItemArray

                                        DtBackupFailedDevice.Rows.Add(dtRow1)
                                        MyProgress.Value = MyProgress.Value + 1
                                        Continue For

                                    ElseIf succes = True Then

                                        ' when device is connected

                                        If dbFaceEnrollTble Is Nothing Then CreatefaceTable()
                                        ' Created on the first Hanvon device to connect, then
                                        ' shared by later ones. A False return is treated like a
                                        ' failed connection and recorded in the failure table.
                                        If Backup_HanvonFace(strDevCode, strIpAddress, intPortNum, intPassword, dbFaceEnrollTble) = True Then
                                            dgvDev.Rows(i).DefaultCellStyle.BackColor = Color.Green
                                            dgvDev.Refresh()
                                        Else
                                            lblStatus.Text = "Device ID :" & strDevCode & ", Location : " & strDevLocation & " ,with IP Address :" & strIpAddress & " is not connected"
                                            lblStatus.Refresh()

                                            dgvDev.Rows(i).DefaultCellStyle.BackColor = Color.Red
                                            dgvDev.Refresh()

                                            Dim dtRow1 As DataRow
                                            dtRow1 = DtBackupFailedDevice.NewRow
                                            dtRow1.ItemArray = dtb.Rows(i).ItemArray

                                            DtBackupFailedDevice.Rows.Add(dtRow1)
                                            MyProgress.Value = MyProgress.Value + 1
                                            Continue For

                                        End If

                                    End If

                                End If


                            ElseIf strBrand = "Face and Finger" Then


                                ' Only S-FB4K is handled under "Face and Finger". It follows the
                                ' same SecurEye connect and Backup_Employee steps as the Standard
                                ' path.
                                If strProduct = "S-FB4K" Then
                                    Dim frmDev As New frmDeviceSdk
                                    frmDev.AxSBXPC.DotNET()


                                    'Connection of Device
                                    succes = ModDev.Connect_SecurEye(frmDev.AxSBXPC, strDevCode, strIpAddress, strCommunication, intPortNum, intPassword, intCommPort, intbaudRate, strBrand)
                                    ' when device is not connected
                                    If succes = False Then
                                        lblStatus.Text = "Device ID :" & strDevCode & ", Location : " & strDevLocation & " ,with IP Address :" & strIpAddress & " is not connected"
                                        lblStatus.Refresh()

                                        dgvDev.Rows(i).DefaultCellStyle.BackColor = Color.Red
                                        dgvDev.Refresh()

                                        Dim dtRow1 As DataRow
                                        dtRow1 = DtBackupFailedDevice.NewRow
                                        dtRow1.ItemArray = dtb.Rows(i).ItemArray

                                        DtBackupFailedDevice.Rows.Add(dtRow1)
                                        MyProgress.Value = MyProgress.Value + 1
                                        Continue For

                                    ElseIf succes = True Then

                                        ' when device is connected
                                        dbEnrollTble = ModDev.Backup_Employee(frmDev.AxSBXPC, dbEnrollTble, Integer.Parse(strDevCode), "", False, "SQL")
                                        dgvDev.Rows(i).DefaultCellStyle.BackColor = Color.Green
                                        dgvDev.Refresh()
                                        frmDev.AxSBXPC.Disconnect()

                                    End If
                                    frmDev.Dispose()
                                End If
                            End If
                        Else
                            ' Not ONLINE: the row is painted yellow and no failure row is
                            ' recorded.
                            dgvDev.Rows(i).DefaultCellStyle.BackColor = Color.Yellow
                        End If
                    End If
                    ' Unticked rows and every device that did not fail also advance the bar by one
                    ' step.
                    MyProgress.Value = MyProgress.Value + 1
                Next
                ' On Access only, the Password and Privilige columns are renamed with a trailing
                ' underscore before the bulk insert. The next run rebuilds the table, so the
                ' renames never accumulate.
                If strDatatbaseType.ToUpper = "ACCESS" Then
                    dbEnrollTble.Columns("Password").ColumnName = "Password_"
                    dbEnrollTble.Columns("Privilige").ColumnName = "Privilige_"
                End If

                ' Both staging tables are emptied before the insert, even if no device returned
                ' data, so staging only ever holds this run's rows.
                Dim insArr As New ArrayList
                insArr.Add("delete from Temp_Mst_DevBackup")
                insArr.Add("delete from Temp_tbl_FaceBackup")
                Call Insert_Multiple_Tran(G_ConString, insArr, strDatatbaseType)
                Dim objDev As New TORMENEXDevice(G_ConString, 0, strDatatbaseType)
                Dim success As Integer
                Using objDev
                    ' success counts inserted rows summed across both stages. For example, 120
                    ' enrollment rows and 0 face rows give 120.
                    success = objDev.BulkRecordInsert(dbEnrollTble, "Temp_Mst_DevBackup", strDatatbaseType)
                    If dbFaceEnrollTble IsNot Nothing Then
                        success = success + objDev.BulkRecordInsert(dbFaceEnrollTble, "Temp_tbl_FaceBackup", strDatatbaseType)
                    End If
                    ' The staging-to-master step runs only when something was staged: "exec
                    ' sp_InsertDeviceBackUP" for SQL, InsertDeviceBackUP through
                    ' InsertDeviceBackUP() for Access, and the bare procedure name for any other
                    ' dialect.
                    If success > 0 Then
                        Using objDev1 As New TORMENEXDevice(G_ConString, 0, strDatatbaseType)
                            If strDatatbaseType.ToUpper = "SQL" Then
                                objDev1.DeleteBackup("exec sp_InsertDeviceBackUP", strDatatbaseType)
                            ElseIf strDatatbaseType.ToUpper = "ACCESS" Then
                                objDev1.InsertDeviceBackUP("InsertDeviceBackUP", strDatatbaseType, "")
                            Else
                                objDev1.DeleteBackup("sp_InsertDeviceBackUP", strDatatbaseType)
                            End If
                        End Using
                        lblStatus.Text = "Backup Successfully taken"
                        lblStatus.Refresh()
                    Else
                        ' No rows were staged, which is also the outcome when every ticked device
                        ' failed or was offline.
                        lblStatus.Text = "Sorry, Fingers data is not available"
                        lblStatus.Refresh()
                    End If
                End Using
            End If
            ' Runs after any backup that got past the selection check, so the failure grid always
            ' reflects this run.
            Fill_grid_back_Failed()
            HideWorking()

            MyProgress.Visible = False
            Btn_Status(True)
        Catch ex As Exception
            ' The Catch hides the busy indicator and re-enables the buttons, so an exception from
            ' any device ends the run without leaving the form locked.
            HideWorking()
            ShowErrorMessage(ex)
            Btn_Status(True)
        End Try

    End Sub

    ''' <summary>
    ''' Schema of the rows staged into Temp_Mst_DevBackup. Backup_FingerFace writes templates and
    ''' card numbers as strings into Face_Data and puts 0 in FP_Data.
    ''' </summary>
    Private Sub CreateTable()
        Try
            dbEnrollTble = New DataTable
            With dbEnrollTble
                .Columns.Add("Device_Id", GetType(String))
                .Columns.Add("Enroll_No", GetType(String))
                .Columns.Add("Finger_No", GetType(Integer))
                .Columns.Add("Privilige", GetType(Integer))
                .Columns.Add("Password", GetType(Integer))
                .Columns.Add("FP_Data", GetType(Byte()))
                .Columns.Add("Backup_Date", GetType(DateTime))
                .Columns.Add("comp_id", GetType(Integer))
                .Columns.Add("Face_Data", GetType(String))
                .Columns.Add("User_EnbStat", GetType(Boolean))
                .Columns.Add("User_Flag", GetType(Int32))
            End With
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Schema of the rows staged into Temp_tbl_FaceBackup, filled by Backup_HanvonFace.
    ''' </summary>
    Private Sub CreatefaceTable()
        Try
            dbFaceEnrollTble = New DataTable
            With dbFaceEnrollTble
                .Columns.Add("Dev_Id", GetType(String))
                .Columns.Add("Card_No", GetType(String))
                .Columns.Add("Face_Data", GetType(String))
                .Columns.Add("Backup_Date", GetType(DateTime))
            End With
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Reads every user from the zkemkeeper device connected by Connect_Zkeeper and adds rows to
    ''' dbEnrollTble, using Finger_No to tell the kinds apart: 52 for the user's privilege, password
    ''' and enabled flag, 51 for the card number, 0 to 9 for finger templates, and 50 for the face
    ''' template. Example: a user with card 12345, fingers 0 and 1 and a face produces 5 rows.
    ''' </summary>
    Private Sub Backup_FingerFace(ByVal intDevId As Integer)
        Dim Vfg, strEnrollNo, strName, strPass As String
        Dim bEnabled As Boolean
        Dim Employee_Row As DataRow
        Dim Finger_No As Integer
        Dim iPrivilege As Integer
        Dim iPassword As Integer
        Dim userFlag As Integer
        Dim strFace As String = ""
        Dim fpFinger As String = ""
        Dim iFlag, iLength As Integer
        bEnabled = False
        Dim strCardNo As String = ""
        Dim vMch As Integer
        vMch = intDevId
        ' The device is disabled while it is read and re-enabled after the loop. The machine
        ' number is the device code passed in.
        axCZKEM1.EnableDevice(vMch, False)
        Me.Cursor = Cursors.WaitCursor
        ' Loads all user IDs and templates into the SDK buffer before SSR_GetAllUserInfo walks the
        ' users.
        axCZKEM1.ReadAllUserID(vMch)
        axCZKEM1.ReadAllTemplate(vMch)

        ' Each successful call yields the next user; the loop ends when the SDK returns False.
        While axCZKEM1.SSR_GetAllUserInfo(vMch, strEnrollNo, strName, strPass, iPrivilege, bEnabled)
            ' An empty password is stored as 0. A non-numeric one makes Integer.Parse throw out of
            ' this method, and cmdbackup_Click's Catch ends the whole backup.
            If strPass = String.Empty Then
                iPassword = 0
            Else
                iPassword = Integer.Parse(strPass)
            End If
            Employee_Row = dbEnrollTble.NewRow()
            Employee_Row("Device_Id") = vMch
            Employee_Row("Enroll_No") = strEnrollNo
            ' Marker row for the user record. Privilege and password are kept here, while the
            ' other row kinds carry 99 in those columns.
            Employee_Row("Finger_No") = 52
            Employee_Row("Privilige") = iPrivilege
            Employee_Row("Password") = iPassword
            Employee_Row("FP_Data") = 0
            Employee_Row("Face_Data") = ""
            ' Today's date with the time part at midnight, the same value as Date.Today.
            Employee_Row("Backup_Date") = New Date(Date.Today.Year, Date.Today.Month, Date.Today.Day)
            Employee_Row("User_EnbStat") = bEnabled
            Employee_Row("User_Flag") = 99
            dbEnrollTble.Rows.Add(Employee_Row)
            ' Reads the card number of the user just fetched by SSR_GetAllUserInfo.
            axCZKEM1.GetStrCardNumber(strCardNo)

            ' A card row is added only when the card number is neither empty nor "0"; the card
            ' number is stored in Face_Data.
            If Not strCardNo = String.Empty And Not strCardNo = "0" Then
                Employee_Row = dbEnrollTble.NewRow()
                Employee_Row("Device_Id") = vMch
                Employee_Row("Enroll_No") = strEnrollNo
                Employee_Row("Finger_No") = 51
                Employee_Row("Privilige") = 99
                Employee_Row("Password") = 99
                Employee_Row("FP_Data") = 0
                Employee_Row("Face_Data") = strCardNo
                Employee_Row("Backup_Date") = New Date(Date.Today.Year, Date.Today.Month, Date.Today.Day)
                Employee_Row("User_EnbStat") = bEnabled
                Employee_Row("User_Flag") = 99
                dbEnrollTble.Rows.Add(Employee_Row)
            End If
            ' Tries finger slots 0 through 9. Each template found becomes a row with the template
            ' string in Face_Data and the SDK flag in User_Flag.
            For Finger_No = 0 To 9
                If axCZKEM1.GetUserTmpExStr(vMch, strEnrollNo, Finger_No, iFlag, fpFinger, iLength) = True Then
                    Employee_Row = dbEnrollTble.NewRow()
                    Employee_Row("Device_Id") = vMch
                    Employee_Row("Enroll_No") = strEnrollNo
                    Employee_Row("Finger_No") = Finger_No
                    Employee_Row("Privilige") = 99
                    Employee_Row("Password") = 99
                    Employee_Row("FP_Data") = 0
                    Employee_Row("Face_Data") = fpFinger
                    Employee_Row("Backup_Date") = New Date(Date.Today.Year, Date.Today.Month, Date.Today.Day)
                    Employee_Row("User_EnbStat") = bEnabled
                    Employee_Row("User_Flag") = iFlag
                    dbEnrollTble.Rows.Add(Employee_Row)
                End If
            Next

            ' The face template is requested with index 50, which also becomes the row's
            ' Finger_No.
            Finger_No = 50

            If axCZKEM1.GetUserFaceStr(vMch, strEnrollNo, Finger_No, strFace, iLength) = True Then

                Employee_Row = dbEnrollTble.NewRow()
                Employee_Row("Device_Id") = vMch
                Employee_Row("Enroll_No") = strEnrollNo
                Employee_Row("Finger_No") = Finger_No
                Employee_Row("Privilige") = 99
                Employee_Row("Password") = 99
                Employee_Row("FP_Data") = 0
                Employee_Row("Face_Data") = strFace
                Employee_Row("Backup_Date") = New Date(Date.Today.Year, Date.Today.Month, Date.Today.Day)
                Employee_Row("User_EnbStat") = bEnabled
                ' For face rows, User_Flag carries the template length returned by GetUserFaceStr,
                ' not a flag.
                Employee_Row("User_Flag") = iLength
                dbEnrollTble.Rows.Add(Employee_Row)
            End If
            ' Marks this user's rows as Unchanged before the next user is read.
            dbEnrollTble.AcceptChanges()
        End While
        ' The device is re-enabled and disconnected here, so the caller does not disconnect it.
        axCZKEM1.EnableDevice(vMch, True)
        Me.Cursor = Cursors.Default
        axCZKEM1.Disconnect()


    End Sub
    ''' <summary>
    ''' Maps SDK error codes 0 through 8 to their names; any other code gives an empty string.
    ''' </summary>
    Public Function ErrorPrint(ByRef aErrorCode As Integer) As String
        Dim strError As String
        Select Case aErrorCode
            Case 0
                strError = "SUCCESS"
            Case 1
                strError = "ERR_COMPORT_ERROR"
            Case 2
                strError = "ERR_WRITE_FAIL"
            Case 3
                strError = "ERR_READ_FAIL"
            Case 4
                strError = "ERR_INVALID_PARAM"
            Case 5
                strError = "ERR_NON_CARRYOUT"
            Case 6
                strError = "ERR_LOG_END"
            Case 7
                strError = "ERR_MEMORY"
            Case 8
                strError = "ERR_MULTIUSER"
            Case Else
                strError = ""
        End Select
        Return strError
    End Function

    ''' <summary>
    ''' Prompts for the name in wording that matches the app type. For types other than 1 to 3 there
    ''' is no prompt, the name stays empty and nothing is sent.
    ''' </summary>
    Private Sub btnSetCompanyName_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSetCompanyName.Click


        Try
            Btn_Status(False)
            lblStatus.Text = ""
            lblStatus.Refresh()
            strCompanyName = String.Empty

            If m_Variable.intGlobalAppType = 1 Then
                strCompanyName = InputBox("Set School Name", "Set School Name")
            ElseIf m_Variable.intGlobalAppType = 2 Then
                strCompanyName = InputBox("Set College Name", "Set College Name")
            ElseIf m_Variable.intGlobalAppType = 3 Then
                strCompanyName = InputBox("Set Institute Name", "Set Institute Name")
            End If

            ' InputBox returns an empty string on Cancel or blank input, and either one skips the
            ' write.
            If String.IsNullOrEmpty(strCompanyName) Then
            Else
                SetCompanyName()
            End If

            Btn_Status(True)
        Catch ex As Exception

            Btn_Status(True)
            MsgBox(ex.Message.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Writes strCompanyName to every ticked, visible device, whatever its status. Devices that
    ''' fail to connect are recorded in the failure table. The caller re-enables the buttons.
    ''' </summary>
    Private Sub SetCompanyName()
        Dim succes As Boolean = True

        Try
            DtBackupFailedDevice.Rows.Clear()
            Ds_Device.Tables(0).AcceptChanges()
            Dim GetDeviceDataTable As New DataTable
            GetDeviceDataTable = Ds_Device.Tables(0).DefaultView.ToTable().Copy()
            ' A RowFilter on the copy's own view selects the ticked rows, so the loop sees only
            ' them and must look up grid rows with DeviceRow instead of by index.
            GetDeviceDataTable.DefaultView.RowFilter = "chk = 1"
            Dim SelectedDeviceDataTable As New DataTable
            SelectedDeviceDataTable = GetDeviceDataTable.DefaultView.ToTable()

            ' Exits before ShowWorking, so no busy indicator is left open.
            If SelectedDeviceDataTable.Rows.Count = 0 Then
                MsgBox("Please select at least one device for Set Name", MsgBoxStyle.Exclamation)
                Exit Sub
            End If

            Dim intLoop As Integer

            ShowWorking()

            CreateTable()

            dbEnrollTble.Clear()
            Dim GetSelectedDevice As DataTable
            GetSelectedDevice = SelectedDeviceDataTable

            'copy new table
            If GetSelectedDevice.Rows.Count <> 0 Then
                MyProgress.Visible = True
                MyProgress.Maximum = GetSelectedDevice.Rows.Count + 1
                MyProgress.Value = 1

                For intLoop = 0 To GetSelectedDevice.Rows.Count - 1

                    'Fill the Variable
                    strDevCode = GetSelectedDevice.Rows(intLoop).Item("Dev_Code").ToString
                    strDevNm = GetSelectedDevice.Rows(intLoop).Item("Dev_Name").ToString
                    strDevSortNm = GetSelectedDevice.Rows(intLoop).Item("Dev_SortName").ToString
                    strDevLocation = GetSelectedDevice.Rows(intLoop).Item("Dev_Location").ToString
                    strDevDirection = GetSelectedDevice.Rows(intLoop).Item("Dev_Direction").ToString
                    strBrand = GetSelectedDevice.Rows(intLoop).Item("Dev_Type").ToString
                    strProduct = GetSelectedDevice.Rows(intLoop).Item("Product").ToString
                    strCommunication = GetSelectedDevice.Rows(intLoop).Item("Dev_ConType").ToString
                    strIpAddress = GetSelectedDevice.Rows(intLoop).Item("Dev_Ip").ToString
                    ' Convert.ToInt32 of the text, so an empty or non-numeric field throws and the
                    ' Catch ends the run.
                    intPortNum = Convert.ToInt32(GetSelectedDevice.Rows(intLoop).Item("Dev_PortNum").ToString)
                    intPassword = Convert.ToInt32(GetSelectedDevice.Rows(intLoop).Item("Dev_Pwd").ToString)
                    intCommPort = Convert.ToInt32(GetSelectedDevice.Rows(intLoop).Item("Dev_ComPort").ToString)
                    intbaudRate = Convert.ToInt32(GetSelectedDevice.Rows(intLoop).Item("Dev_BaudRate").ToString)
                    strDevStatus = GetSelectedDevice.Rows(intLoop).Item("Dev_WorkingStat").ToString

                    lblStatus.Text = "Working For Device ID :" & strDevCode & ", Location : " & strDevLocation & " ,with IP Address : " & strIpAddress
                    lblStatus.Refresh()

                    'Connection
                    Dim frmDev As New frmDeviceSdk
                    ' Each device gets its own SDK form, and the module's Connect takes the
                    ' product as well as the brand.
                    frmDev.AxSBXPC.DotNET()
                    'Connection of Device
                    succes = Connect(frmDev.AxSBXPC, strDevCode, strIpAddress, strCommunication, intPortNum, intPassword, intCommPort, intbaudRate, strBrand, strProduct)

                    ' Connection failure: red row, a failure record, and one progress step before
                    ' skipping to the next device.
                    If succes = False Then
                        lblStatus.Text = "Device ID :" & strDevCode & ", Location : " & strDevLocation & " ,with IP Address :" & strIpAddress & " is not connected"
                        lblStatus.Refresh()
                        DeviceRow(strDevCode).DefaultCellStyle.BackColor = Color.Red
                        dgvDev.Refresh()


                        Dim dtRow1 As DataRow
                        dtRow1 = DtBackupFailedDevice.NewRow
                        dtRow1.ItemArray = GetSelectedDevice.Rows(intLoop).ItemArray
                        DtBackupFailedDevice.Rows.Add(dtRow1)
                        MyProgress.Value = MyProgress.Value + 1
                        Continue For
                    ElseIf succes = True Then

                        ' Cloud devices are written through the module value intDeviceCode; the
                        ' others through their own Dev_Code.
                        If strBrand.ToUpper = "CLOUD" Then
                            Set_All_CompanyName(Convert.ToString(intDeviceCode), strCompanyName)
                        Else
                            Set_All_CompanyName(strDevCode, strCompanyName)
                        End If

                        frmDev.AxSBXPC.Disconnect()
                    End If

                    frmDev.Dispose()

                    ' Progress for connected devices. Failed ones stepped before Continue For, so
                    ' each device counts once.
                    MyProgress.Value = MyProgress.Value + 1
                Next

            End If

            ' Refreshes the failure grid before the status line reports "Finish Working".
            Fill_grid_back_Failed()

            lblStatus.Text = "Finish Working"
            lblStatus.Refresh()

            HideWorking()
        Catch ex As Exception

            HideWorking()
            ShowErrorMessage(ex)

        End Try
    End Sub

    ''' <summary>
    ''' Sets the clock on every ticked, visible device of brand Standard, Picture, Face and Finger
    ''' or Cloud, whatever its status. Devices of other brands advance the bar but are neither
    ''' contacted nor coloured.
    ''' </summary>
    Private Sub SetDeviceTime()
        Dim succes As Boolean = True

        Try

            DtBackupFailedDevice.Rows.Clear()

            Ds_Device.Tables(0).AcceptChanges()
            Dim GetDeviceDataTable As New DataTable
            GetDeviceDataTable = Ds_Device.Tables(0).DefaultView.ToTable().Copy()
            GetDeviceDataTable.DefaultView.RowFilter = "chk = 1"
            Dim SelectedDeviceDataTable As New DataTable
            SelectedDeviceDataTable = GetDeviceDataTable.DefaultView.ToTable()

            If SelectedDeviceDataTable.Rows.Count = 0 Then
                MsgBox("Please select at least one device for Set Device Time", MsgBoxStyle.Exclamation)
                Exit Sub
            End If
            Dim intLoop As Integer
            Dim strLocalLocation As String

            ShowWorking()

            CreateTable()
            dbEnrollTble.Clear()
            Dim GetSelectedDevice As DataTable
            GetSelectedDevice = SelectedDeviceDataTable

            'copy new table
            If GetSelectedDevice.Rows.Count <> 0 Then
                MyProgress.Visible = True
                MyProgress.Maximum = GetSelectedDevice.Rows.Count + 1
                MyProgress.Value = 1

                For intLoop = 0 To GetSelectedDevice.Rows.Count - 1

                    'Fill the Variable
                    strDevCode = Trim(GetSelectedDevice.Rows(intLoop).Item("Dev_Code").ToString)
                    strDevNm = Trim(GetSelectedDevice.Rows(intLoop).Item("Dev_Name").ToString)
                    strDevSortNm = Trim(GetSelectedDevice.Rows(intLoop).Item("Dev_SortName").ToString)
                    strDevLocation = Trim(GetSelectedDevice.Rows(intLoop).Item("Dev_Location").ToString)
                    strDevDirection = Trim(GetSelectedDevice.Rows(intLoop).Item("Dev_Direction").ToString)
                    strBrand = Trim(GetSelectedDevice.Rows(intLoop).Item("Dev_Type").ToString)
                    strProduct = Trim(GetSelectedDevice.Rows(intLoop).Item("Product").ToString)
                    strCommunication = Trim(GetSelectedDevice.Rows(intLoop).Item("Dev_ConType").ToString)
                    strIpAddress = Trim(GetSelectedDevice.Rows(intLoop).Item("Dev_Ip").ToString)
                    intPortNum = Convert.ToInt32(GetSelectedDevice.Rows(intLoop).Item("Dev_PortNum").ToString)
                    intPassword = Convert.ToInt32(GetSelectedDevice.Rows(intLoop).Item("Dev_Pwd").ToString)
                    intCommPort = Convert.ToInt32(GetSelectedDevice.Rows(intLoop).Item("Dev_ComPort").ToString)
                    intbaudRate = Convert.ToInt32(GetSelectedDevice.Rows(intLoop).Item("Dev_BaudRate").ToString)
                    strDevStatus = Trim(GetSelectedDevice.Rows(intLoop).Item("Dev_WorkingStat").ToString)
                    strUniqueId = Trim(GetSelectedDevice.Rows(intLoop).Item("UniqueId").ToString)
                    ' Untrimmed copy of the location, used only in this method's status messages.
                    strLocalLocation = GetSelectedDevice.Rows(intLoop).Item("Dev_Location").ToString

                    lblStatus.Text = "Working For Device ID :" & strDevCode & ", Location : " & strLocalLocation & " ,with IP Address : " & strIpAddress
                    lblStatus.Refresh()


                    ' These three brands connect by Dev_Code and set the time through that code.
                    If strBrand = "Standard" Or strBrand = "Picture" Or strBrand = "Face and Finger" Then

                        Dim frmDev As New frmDeviceSdk
                        frmDev.AxSBXPC.DotNET()
                        'Connection of Device
                        succes = Connect(frmDev.AxSBXPC, strDevCode, strIpAddress, strCommunication, intPortNum, intPassword, intCommPort, intbaudRate, strBrand, strProduct)

                        If succes = False Then
                            lblStatus.Text = "Device ID :" & strDevCode & ", Location : " & strLocalLocation & " ,with IP Address :" & strIpAddress & " is not connected"
                            lblStatus.Refresh()
                            DeviceRow(strDevCode).DefaultCellStyle.BackColor = Color.Red
                            dgvDev.Refresh()


                            Dim dtRow1 As DataRow
                            dtRow1 = DtBackupFailedDevice.NewRow
                            dtRow1.ItemArray = GetSelectedDevice.Rows(intLoop).ItemArray
                            DtBackupFailedDevice.Rows.Add(dtRow1)
                            MyProgress.Value = MyProgress.Value + 1
                            Continue For
                        ElseIf succes = True Then


                            ' Set_All_DeviceTime does the write, and the device is disconnected
                            ' here afterwards.
                            Set_All_DeviceTime(strDevCode)

                            frmDev.AxSBXPC.Disconnect()
                        End If
                        frmDev.Dispose()


                    ElseIf strBrand = "Cloud" Then

                        Dim frmDev As New frmDeviceSdk
                        frmDev.AxSBXPC.DotNET()
                        'Connection of Device
                        succes = Connect(frmDev.AxSBXPC, strUniqueId, strIpAddress, strCommunication, intPortNum, intPassword, intCommPort, intbaudRate, strBrand, strProduct)

                        If succes = False Then
                            lblStatus.Text = "Device ID :" & strDevCode & ", Location : " & strLocalLocation & " ,with IP Address :" & strIpAddress & " is not connected"
                            lblStatus.Refresh()
                            DeviceRow(strDevCode).DefaultCellStyle.BackColor = Color.Red
                            dgvDev.Refresh()


                            Dim dtRow1 As DataRow
                            dtRow1 = DtBackupFailedDevice.NewRow
                            dtRow1.ItemArray = GetSelectedDevice.Rows(intLoop).ItemArray
                            DtBackupFailedDevice.Rows.Add(dtRow1)
                            MyProgress.Value = MyProgress.Value + 1
                            Continue For
                        ElseIf succes = True Then


                            ' Cloud devices connect by UniqueId, and the time is written through
                            ' the module value intDeviceCode turned into text.
                            Set_All_DeviceTime(CStr(intDeviceCode))

                            frmDev.AxSBXPC.Disconnect()
                        End If
                        frmDev.Dispose()

                    End If
                    ' One step per device on every path that does not Continue For.
                    MyProgress.Value = MyProgress.Value + 1

                Next
            End If
            Fill_grid_back_Failed()

            lblStatus.Text = "Finish Working"
            lblStatus.Refresh()
            MyProgress.Visible = False

            HideWorking()
        Catch ex As Exception

            HideWorking()
            ShowErrorMessage(ex)
        End Try
    End Sub


    ''' <summary>
    ''' Disables the device, writes the name as entry 1 with SetCompanyName1, and re-enables it
    ''' whatever the write returned. If disabling fails, the method returns without writing.
    ''' strDevCode must parse as an Integer.
    ''' </summary>
    Private Sub Set_All_CompanyName(ByVal strDevCode As String, ByVal strCompanyNm As String)
        Dim frmDev As New frmDeviceSdk
        frmDev.AxSBXPC.DotNET()
        ' DoEvents lets pending UI messages run between the SDK calls, which keeps the form
        ' responsive.
        System.Windows.Forms.Application.DoEvents()
        Dim achar1 As String
        Dim result As Boolean

        ' EnableDevice with 0 disables the device before the write, and -1 below enables it again.
        result = frmDev.AxSBXPC.EnableDevice(Integer.Parse(strDevCode), 0)
        If result = False Then
            Exit Sub
        End If

        achar1 = strCompanyNm
        result = frmDev.AxSBXPC.SetCompanyName1(Integer.Parse(strDevCode), 1, achar1)
        If result = True Then
        End If

        frmDev.AxSBXPC.EnableDevice(Integer.Parse(strDevCode), -1)
        System.Windows.Forms.Application.DoEvents()
    End Sub

    ''' <summary>
    ''' Same disable, write, re-enable sequence as Set_All_CompanyName, but sends SetDeviceTime for
    ''' the device code. On failure it fetches the SDK's last error code.
    ''' </summary>
    Private Sub Set_All_DeviceTime(ByVal strDevCode As String)

        Dim frmDev As New frmDeviceSdk
        frmDev.AxSBXPC.DotNET()
        System.Windows.Forms.Application.DoEvents()
        ' This local shadows the field of the same name, so the error code read below never
        ' reaches the form's m_intErrorCode.
        Dim m_intErrorCode As Integer

        Dim result As Boolean


        result = frmDev.AxSBXPC.EnableDevice(Integer.Parse(strDevCode), 0)
        If result = False Then
            Exit Sub
        End If

        result = frmDev.AxSBXPC.SetDeviceTime(Integer.Parse(strDevCode))
        If result = True Then
        Else
            frmDev.AxSBXPC.GetLastError(m_intErrorCode)
        End If

        frmDev.AxSBXPC.EnableDevice(Integer.Parse(strDevCode), -1)
        System.Windows.Forms.Application.DoEvents()


    End Sub

    ''' <summary>
    ''' Disables the buttons for the run and re-enables them on both the normal and the error path.
    ''' </summary>
    Private Sub btnSetDeviceTime_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSetDeviceTime.Click
        Try
            Btn_Status(False)
            lblStatus.Text = ""
            lblStatus.Refresh()
            SetDeviceTime()
            Btn_Status(True)
        Catch ex As Exception
            ShowErrorMessage(ex)
            Btn_Status(True)
        End Try
    End Sub

    ''' <summary>
    ''' A new MyProgress window is created on every call, and HideWorking disposes it.
    ''' </summary>
    Private Sub ShowWorking()
        Try
            objShow = New MyProgress()
            objShow.show_data("Working in Progress.......")
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try

    End Sub
    ''' <summary>
    ''' Disposes the window from the last ShowWorking call. If none was created, the resulting error
    ''' is shown by the Catch.
    ''' </summary>
    Private Sub HideWorking()
        Try
            objShow.Dispose()
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try

    End Sub

    ''' <summary>
    ''' Removes the enrollment for the admin card number in strCardNo from every ticked device of
    ''' brand Standard, Picture, Face and Finger or Cloud, using DeleteEnrollData with 10 as the
    ''' last argument.
    ''' </summary>
    Private Sub DeleteAdminPassword()
        Dim succes As Boolean = True
        Dim bRet As Boolean
        Try
            DtBackupFailedDevice.Rows.Clear()
            Ds_Device.Tables(0).AcceptChanges()
            Dim GetDeviceDataTable As New DataTable
            ' Unlike the other runs, this copies the whole table rather than the filtered view, so
            ' ticked rows hidden by the search are included.
            GetDeviceDataTable = Ds_Device.Tables(0).Copy()
            GetDeviceDataTable.DefaultView.RowFilter = "chk = 1"
            Dim SelectedDeviceDataTable As New DataTable
            SelectedDeviceDataTable = GetDeviceDataTable.DefaultView.ToTable()

            If SelectedDeviceDataTable.Rows.Count = 0 Then
                MsgBox("Please select at least one device for Delete Admin Password")
                Exit Sub
            End If
            Dim intLoop As Integer

            ShowWorking()

            CreateTable()

            dbEnrollTble.Clear()
            Dim GetSelectedDevice As DataTable
            GetSelectedDevice = SelectedDeviceDataTable

            'copy new table
            If GetSelectedDevice.Rows.Count <> 0 Then
                MyProgress.Visible = True
                MyProgress.Maximum = GetSelectedDevice.Rows.Count + 1
                MyProgress.Value = 1

                For intLoop = 0 To GetSelectedDevice.Rows.Count - 1

                    'Fill the Variable
                    strDevCode = GetSelectedDevice.Rows(intLoop).Item("Dev_Code").ToString
                    strDevNm = GetSelectedDevice.Rows(intLoop).Item("Dev_Name").ToString
                    strDevSortNm = GetSelectedDevice.Rows(intLoop).Item("Dev_SortName").ToString
                    strDevLocation = GetSelectedDevice.Rows(intLoop).Item("Dev_Location").ToString
                    strDevDirection = GetSelectedDevice.Rows(intLoop).Item("Dev_Direction").ToString
                    strBrand = GetSelectedDevice.Rows(intLoop).Item("Dev_Type").ToString
                    strProduct = GetSelectedDevice.Rows(intLoop).Item("Product").ToString
                    strCommunication = GetSelectedDevice.Rows(intLoop).Item("Dev_ConType").ToString
                    strIpAddress = GetSelectedDevice.Rows(intLoop).Item("Dev_Ip").ToString
                    intPortNum = Convert.ToInt32(GetSelectedDevice.Rows(intLoop).Item("Dev_PortNum").ToString)
                    intPassword = Convert.ToInt32(GetSelectedDevice.Rows(intLoop).Item("Dev_Pwd").ToString)
                    intCommPort = Convert.ToInt32(GetSelectedDevice.Rows(intLoop).Item("Dev_ComPort").ToString)
                    intbaudRate = Convert.ToInt32(GetSelectedDevice.Rows(intLoop).Item("Dev_BaudRate").ToString)
                    strDevStatus = GetSelectedDevice.Rows(intLoop).Item("Dev_WorkingStat").ToString
                    strUniqueId = GetSelectedDevice.Rows(intLoop).Item("UniqueId").ToString

                    lblStatus.Text = "Working For Device ID :" & strDevCode & ", Location : " & strDevLocation & " ,with IP Address : " & strIpAddress
                    lblStatus.Refresh()

                    If strBrand = "Standard" Or strBrand = "Picture" Or strBrand = "Face and Finger" Then

                        Dim frmDev As New frmDeviceSdk
                        frmDev.AxSBXPC.DotNET()
                        'Connection of Device
                        succes = Connect(frmDev.AxSBXPC, strDevCode, strIpAddress, strCommunication, intPortNum, intPassword, intCommPort, intbaudRate, strBrand, strProduct)

                        If succes = False Then
                            lblStatus.Text = "Device ID :" & strDevCode & ", Location : " & strDevLocation & " ,with IP Address :" & strIpAddress & " is not connected"
                            lblStatus.Refresh()
                            DeviceRow(strDevCode).DefaultCellStyle.BackColor = Color.Red
                            dgvDev.Refresh()


                            Dim dtRow1 As DataRow
                            dtRow1 = DtBackupFailedDevice.NewRow
                            dtRow1.ItemArray = GetSelectedDevice.Rows(intLoop).ItemArray
                            DtBackupFailedDevice.Rows.Add(dtRow1)
                            MyProgress.Value = MyProgress.Value + 1
                            Continue For
                        ElseIf succes = True Then

                            ' Integer.Parse(strCardNo) throws for a non-numeric card number, and
                            ' the Catch then stops the remaining devices. The returned flag is
                            ' stored in bRet.
                            bRet = frmDev.AxSBXPC.DeleteEnrollData(Integer.Parse(strDevCode), Integer.Parse(strCardNo), Integer.Parse(strDevCode), 10)
                            frmDev.AxSBXPC.Disconnect()
                        End If

                        frmDev.Dispose()

                        ' In this method each brand branch steps the bar itself; devices of other
                        ' brands do not advance it.
                        MyProgress.Value = MyProgress.Value + 1

                    ElseIf strBrand = "Cloud" Then

                        Dim frmDev As New frmDeviceSdk
                        frmDev.AxSBXPC.DotNET()
                        'Connection of Device
                        succes = Connect(frmDev.AxSBXPC, strUniqueId, strIpAddress, strCommunication, intPortNum, intPassword, intCommPort, intbaudRate, strBrand, strProduct)

                        If succes = False Then
                            lblStatus.Text = "Device ID :" & strDevCode & ", Location : " & strDevLocation & " ,with IP Address :" & strIpAddress & " is not connected"
                            lblStatus.Refresh()
                            DeviceRow(strDevCode).DefaultCellStyle.BackColor = Color.Red
                            dgvDev.Refresh()


                            Dim dtRow1 As DataRow
                            dtRow1 = DtBackupFailedDevice.NewRow
                            dtRow1.ItemArray = GetSelectedDevice.Rows(intLoop).ItemArray
                            DtBackupFailedDevice.Rows.Add(dtRow1)
                            MyProgress.Value = MyProgress.Value + 1
                            Continue For
                        ElseIf succes = True Then

                            ' Cloud devices are addressed through the module value intDeviceCode
                            ' as the first argument, while the third argument is still the row's
                            ' Dev_Code.
                            bRet = frmDev.AxSBXPC.DeleteEnrollData(intDeviceCode, Integer.Parse(strCardNo), Integer.Parse(strDevCode), 10)
                            frmDev.AxSBXPC.Disconnect()
                        End If

                        frmDev.Dispose()

                        MyProgress.Value = MyProgress.Value + 1
                    End If

                Next
            End If

            Fill_grid_back_Failed()
            lblStatus.Text = "Finish Working"
            lblStatus.Refresh()

            HideWorking()
        Catch ex As Exception

            HideWorking()
            ShowErrorMessage(ex)
        End Try

    End Sub

    ''' <summary>
    ''' Asks for the admin card number and runs the delete only when something was entered.
    ''' </summary>
    Private Sub btnDeleteAdminPassword_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDeleteAdminPassword.Click
        Try
            lblStatus.Text = ""
            lblStatus.Refresh()

            Btn_Status(False)

            strCardNo = String.Empty
            ' The number goes into the strCardNo field because DeleteAdminPassword reads it from
            ' there.
            strCardNo = InputBox("Delete Admin Card No " & vbNewLine & vbNewLine & " Please enter Admin Card No ")

            If String.IsNullOrEmpty(strCardNo) Then
            Else
                DeleteAdminPassword()
            End If

            Btn_Status(True)
        Catch ex As Exception
            ShowErrorMessage(ex)
            Btn_Status(True)

        End Try
    End Sub

    ''' <summary>
    ''' Filters the device table to rows whose value in the last-entered column starts with the
    ''' search text, then puts the current cell on the first remaining row in the same column.
    ''' </summary>
    Private Sub txt_Search_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_Search.TextChanged
        Try
            ' Remembers the current column so the cursor can return to it after the filter changes
            ' the rows. With no rows the previous value is kept.
            If dgvDev.RowCount - 1 < 0 Then
                vCurCelId = vCurCelId
            ElseIf dgvDev.RowCount - 1 = 0 Then
                vCurCelId = dgvDev.CurrentCell.ColumnIndex
            Else
                vCurCelId = dgvDev.CurrentCell.ColumnIndex
            End If

            If txt_Search.Text.Trim.Length > 0 Then
                ' Quotes are replaced with spaces and the text is escaped for LIKE. Example:
                ' column Dev_Ip and text 192.168 give Convert([Dev_Ip],'System.String') Like
                ' '192.168%'. Before any cell is entered strFieldNm is Nothing, and the resulting
                ' error is shown by the Catch.
                Ds_Device.Tables(0).DefaultView.RowFilter = " Convert([" & strFieldNm & "],'System.String') Like '" & EscapeLikeValue(Microsoft.VisualBasic.Replace(txt_Search.Text.Trim, "'", " ")) & "%'  "
            Else
                Ds_Device.Tables(0).DefaultView.RowFilter = ""
            End If


            If dgvDev.RowCount - 1 < 0 Then
                Exit Sub
            End If
            ' Runs only when the filter left at least one row.
            dgvDev.CurrentCell = dgvDev.Item(vCurCelId, 0)

        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try

    End Sub

    ''' <summary>
    ''' Entering a cell picks that column as the search field and names it in the search label.
    ''' </summary>
    Private Sub dgvDev_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvDev.CellEnter
        strFieldNm = dgvDev.Columns(e.ColumnIndex).Name
        lbl_Search.Text = "Search On " & dgvDev.Columns(e.ColumnIndex).HeaderText
    End Sub

    ''' <summary>
    ''' Typing in the grid edits the search box, which triggers the filter. Tab, Escape and Enter
    ''' are ignored.
    ''' </summary>
    Private Sub dgvDev_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles dgvDev.KeyPress
        Try
            Dim intLen As Integer = txt_Search.Text.Length

            If e.KeyChar = Chr(Keys.Tab) Or e.KeyChar = Chr(Keys.Escape) Then
                Exit Sub
            ElseIf e.KeyChar = Chr(Keys.Enter) Then
                Exit Sub
            ElseIf e.KeyChar = Chr(Keys.Back) Then
                If intLen > 0 Then
                    ' Backspace drops the last character; on an empty box it does nothing.
                    txt_Search.Text = txt_Search.Text.Substring(0, intLen - 1)
                    Exit Sub
                End If
            Else
                ' Any other key is appended to the search text.
                txt_Search.Text = txt_Search.Text & e.KeyChar
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try


    End Sub

    ''' <summary>
    ''' The grid row of the device with this code: the utility loops walk the ticked devices only,
    ''' so their index is not the grid's.
    ''' </summary>
    Private Function DeviceRow(ByVal strCode As String) As DataGridViewRow
        For Each dgvRow As DataGridViewRow In dgvDev.Rows
            ' Compares the cell text with the code. Nothing is returned when no visible grid row
            ' carries it.
            If dgvRow.Cells("Dev_Code").Value.ToString = strCode Then Return dgvRow
        Next
        Return Nothing
    End Function

    ''' <summary>
    ''' Turns the action buttons on or off together. The device handlers call it with False at the
    ''' start and with True on both exit paths, so a new run cannot be started while one is in
    ''' progress.
    ''' </summary>
    Private Sub Btn_Status(ByVal blnEnb As Boolean)
        btnSetDeviceTime.Enabled = blnEnb
        btnSetCompanyName.Enabled = blnEnb
        cmdBackUp.Enabled = blnEnb

        btn_UpdateSNO.Enabled = blnEnb
        btn_ClearLog.Enabled = blnEnb

        btnExit.Enabled = blnEnb

    End Sub

#End Region

    ''' <summary>
    ''' Opens the help video for the DEVICE_BACKUP topic as a modal dialog.
    ''' </summary>
    Private Sub btn_VideoHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_VideoHelp.Click
        Dim ofrmVideo As New frmVideo("DEVICE_BACKUP")
        ofrmVideo.ShowInTaskbar = True
        ofrmVideo.ShowDialog()
    End Sub

    ''' <summary>
    ''' Clearing the box fires TextChanged, which removes the row filter.
    ''' </summary>
    Private Sub btn_Clear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Clear.Click
        txt_Search.Clear()
    End Sub

    ''' <summary>
    ''' Alternates the help button between yellow-on-black and red-on-white on each tick, so it
    ''' flashes.
    ''' </summary>
    Private Sub Timer_VidoHelp_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer_VidoHelp.Tick
        Try
            If btn_VideoHelp.BackColor = Color.Yellow Then
                btn_VideoHelp.BackColor = Color.Red
                btn_VideoHelp.ForeColor = Color.White
            Else
                btn_VideoHelp.BackColor = Color.Yellow
                btn_VideoHelp.ForeColor = Color.Black
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Reads the serial number from every ticked, visible ONLINE device and queues a row for each
    ''' one that differs from the stored dev_sno. It then stages the queued rows and updates
    ''' Device_info and tbl_fkdevice_status from them. Failed devices turn red but are not added to
    ''' the failure table.
    ''' </summary>
    Private Sub btn_UpdateSNO_Click(sender As Object, e As EventArgs) Handles btn_UpdateSNO.Click
        Dim blnExit As Boolean
        Dim strTempTable As String
        lblStatus.Text = ""
        lblStatus.Refresh()
        Try
            Btn_Status(False)
            DtBackupFailedDevice.Rows.Clear()
            Ds_Device.Tables(0).AcceptChanges()
            Dim DTC As New DataTable
            Dim drow As DataRow

            DTC = Ds_Device.Tables(0).DefaultView.ToTable.Copy
            Dim dr() As DataRow = DTC.Select("chk = 1", "")
            If dr.Length = 0 Then
                MsgBox("Please select at least one device for backup")
                Btn_Status(True)
                Exit Sub
            End If
            Dim intLoopCounter As Integer

            Dim IsSelected As Integer = 0

            ShowWorking()

            ' Replaces dbEnrollTble with the two-column Device_Id / dev_sno schema used only by
            ' this run.
            CreateTblDevSno()
            dbEnrollTble.Clear()
            Dim dtb As DataTable
            dtb = DTC.Copy

            'copy new table
            If dtb.Rows.Count <> 0 Then
                MyProgress.Visible = True
                MyProgress.Maximum = dtb.Rows.Count + 1
                MyProgress.Value = 1
                lblStatus.Text = ""

                For i As Integer = 0 To dtb.Rows.Count - 1
                    IsSelected = IIf(IsDBNull(dtb.Rows(i).Item("chk")), 0, dtb.Rows(i).Item("chk"))

                    If IsSelected = 1 Then
                        'Fill the Variable
                        strDevCode = Trim(dtb.Rows(i).Item("Dev_Code").ToString)
                        strDevLocation = Trim(dtb.Rows(i).Item("Dev_Location").ToString)
                        intDevLocation = Trim(dtb.Rows(i).Item("Branch_id").ToString)
                        strDevDirection = Trim(dtb.Rows(i).Item("Dev_Direction").ToString)
                        strBrand = Trim(dtb.Rows(i).Item("Dev_Type").ToString)
                        strProduct = Trim(dtb.Rows(i).Item("Product").ToString)
                        strCommunication = Trim(dtb.Rows(i).Item("Dev_ConType").ToString)
                        strIpAddress = Trim(dtb.Rows(i).Item("Dev_Ip").ToString)
                        intPortNum = dtb.Rows(i).Item("Dev_PortNum")
                        intPassword = dtb.Rows(i).Item("Dev_Pwd")
                        intCommPort = dtb.Rows(i).Item("Dev_ComPort")
                        intbaudRate = dtb.Rows(i).Item("Dev_BaudRate")
                        strDevStatus = dtb.Rows(i).Item("Dev_WorkingStat").ToString
                        strUniqueId = dtb.Rows(i).Item("UniqueId").ToString
                        ' The stored serial, compared below with the one read from the device.
                        strDevSrGot = dtb.Rows(i).Item("dev_sno").ToString

                        lblStatus.Text = "Working For Device ID : " & strDevCode & ",  Location : " & strDevLocation & " , with IP Address : " & strIpAddress
                        lblStatus.Refresh()

                        'Check IP Connected or not
                        If strDevStatus.ToUpper = "ONLINE" Then

                            Dim frmDev As New frmDeviceSdk
                            frmDev.AxSBXPC.DotNET()

                            ' Reset for each device, so a brand that matches neither branch stays
                            ' False and is painted red.
                            blnExit = False
                            ' The three local brands connect by Dev_Code, Cloud (any case) by
                            ' UniqueId.
                            If strBrand = "Standard" Or strBrand = "Picture" Or strBrand = "Face and Finger" Then
                                'Connection of Device
                                blnExit = ModDev.Connect_SecurEye(frmDev.AxSBXPC, strDevCode, strIpAddress, strCommunication, intPortNum, intPassword, intCommPort, intbaudRate, strBrand)
                            ElseIf strBrand.ToUpper = "Cloud".ToUpper Then
                                blnExit = ModDev.Connect_SecurEye(frmDev.AxSBXPC, strUniqueId, strIpAddress, strCommunication, intPortNum, intPassword, intCommPort, intbaudRate, strBrand)
                            End If

                            If blnExit = True Then

                                ' The device is disabled before reading. Cloud devices are
                                ' addressed by the module value intDeviceCode.
                                If strBrand.ToUpper = "CLOUD" Then
                                    vRet = frmDev.AxSBXPC.EnableDevice(intDeviceCode, 0)
                                Else
                                    vRet = frmDev.AxSBXPC.EnableDevice(Integer.Parse(strDevCode), 0)
                                End If

                                If strBrand = "Cloud" Then
                                    ' Here the Cloud test is case-sensitive, unlike the checks
                                    ' around it, so a Dev_Type such as "CLOUD" is read through its
                                    ' Dev_Code.
                                    blnDevSr = frmDev.AxSBXPC.GetSerialNumber(ModDev.intDeviceCode, strDevSerial)
                                Else
                                    blnDevSr = frmDev.AxSBXPC.GetSerialNumber(CInt(strDevCode), strDevSerial)
                                End If
                                ' A failed read leaves strDevSerial empty instead of holding the
                                ' previous device's serial.
                                If blnDevSr = False Then
                                    strDevSerial = ""
                                End If
                                ' Only changed serials are queued. Example: stored "A1", read "B2"
                                ' queues B2. A failed read against a non-empty stored serial
                                ' queues an empty serial.
                                If strDevSrGot <> strDevSerial Then
                                    Dim drow2 As DataRow
                                    drow2 = dbEnrollTble.NewRow
                                    drow2("device_id") = strDevCode
                                    drow2("dev_sno") = strDevSerial
                                    dbEnrollTble.Rows.Add(drow2)
                                    dbEnrollTble.AcceptChanges()
                                End If

                                dgvDev.Rows(i).DefaultCellStyle.BackColor = Color.Green
                                dgvDev.Refresh()

                            Else
                                lblStatus.Text = "Device ID :" & strDevCode & ", Location : " & strDevLocation & " ,with IP Address :" & strIpAddress & " is not connected"
                                lblStatus.Refresh()

                                dgvDev.Rows(i).DefaultCellStyle.BackColor = Color.Red
                                dgvDev.Refresh()
                            End If

                            ' Re-enable and disconnect run for every ONLINE device, including
                            ' those that did not connect.
                            If strBrand.ToUpper = "CLOUD" Then
                                vRet = frmDev.AxSBXPC.EnableDevice(intDeviceCode, -1)
                            Else
                                vRet = frmDev.AxSBXPC.EnableDevice(Integer.Parse(strDevCode), -1)
                            End If
                            frmDev.AxSBXPC.Disconnect()
                            frmDev.Dispose()

                        End If
                    End If
                    MyProgress.Value = MyProgress.Value + 1
                Next

                ' The staging table is built only when at least one serial changed.
                If dbEnrollTble.Rows.Count > 0 Then
                    Using objTORMENEXDevice = New TORMENEXDevice(G_ConString, 0, strDatatbaseType)
                        If strDatatbaseType.ToUpper = "SQL" Then
                            strTempTable = "tmp_devsno"
                            ' On SQL, the fixed-name staging table is dropped if it exists and
                            ' recreated empty with Device_info's dev_code and dev_sno columns,
                            ' because the WHERE 1=2 copies no rows.
                            objTORMENEXDevice.DeleteBackup("if exists (select * from sysobjects where name='" & strTempTable & "') begin drop table " & strTempTable & " end select dev_code,dev_sno into " & strTempTable & " from device_info where 1=2", strDatatbaseType)
                        ElseIf strDatatbaseType.ToUpper = "ACCESS" Then
                            ' On Access, a generated table name is dropped first and then created
                            ' the same empty way.
                            strTempTable = Create_RandomTableName()
                            Drop_Table(strTempTable, strDatatbaseType)
                            objTORMENEXDevice.DeleteBackup("select dev_code,dev_sno into " & strTempTable & " from device_info where 1=2", strDatatbaseType)
                        End If
                    End Using

                    Using objTORMENEXDevice = New TORMENEXDevice(G_ConString, 0, strDatatbaseType)
                        Dim success As Integer
                        ' Nonzero only when the queued rows reached the staging table; the updates
                        ' below run only in that case.
                        success = objTORMENEXDevice.BulkRecordInsert(dbEnrollTble, strTempTable, strDatatbaseType)
                        If success > 0 Then
                            Using objDev1 As New TORMENEXDevice(G_ConString, 0, strDatatbaseType)
                                If strDatatbaseType.ToUpper = "SQL" Then
                                    ' Two joined updates, one on Device_info by Dev_Code and one
                                    ' on tbl_fkdevice_status by device_id, sent as a single batch.
                                    Dim strQry As String = "update Device_info set dev_sno=a.dev_sno from " & strTempTable & " a inner join Device_info b on a.dev_code=b.Dev_Code;" _
                                                            & "update tbl_fkdevice_status set dev_sno=a.dev_sno from tmp_devsno a inner join tbl_fkdevice_status b on a.dev_code=b.device_id"
                                    objDev1.ExecuteProcedure(strQry, strDatatbaseType)
                                ElseIf strDatatbaseType.ToUpper = "ACCESS" Then
                                    Dim insArr As New ArrayList
                                    ' Access takes the two joined updates as separate statements
                                    ' through Insert_Multiple_Tran.
                                    insArr.Add("update Device_info a inner join " & strTempTable & " b ON a.dev_code=b.Dev_Code set a.dev_sno=b.dev_sno")
                                    insArr.Add("update tbl_fkdevice_status a inner join " & strTempTable & " b ON a.device_id=b.dev_code set a.dev_sno=b.dev_sno")
                                    Call Insert_Multiple_Tran(G_ConString, insArr, "ACCESS")
                                End If
                            End Using
                            lblStatus.Text = "Device serial no updated successfully"
                            lblStatus.Refresh()
                        Else
                            lblStatus.Text = "Sorry, Update serial no failed"
                            lblStatus.Refresh()
                        End If
                    End Using
                Else
                    ' Reached when no device was contacted or every serial already matched.
                    lblStatus.Text = "No valid device found to update serial number"
                    lblStatus.Refresh()
                End If
            End If
            HideWorking()
            MyProgress.Visible = False
            Btn_Status(True)
        Catch ex As Exception
            HideWorking()
            ShowErrorMessage(ex)
            Btn_Status(True)
        End Try
    End Sub
    ''' <summary>
    ''' Schema of the serial-update queue: the device code and the serial read from it.
    ''' </summary>
    Private Sub CreateTblDevSno()
        Try
            dbEnrollTble = New DataTable
            With dbEnrollTble
                .Columns.Add("Device_Id", GetType(String))
                .Columns.Add("dev_sno", GetType(String))
            End With
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' After confirmation, empties the attendance log of every ticked, visible ONLINE device. For
    ''' each device that held records it saves an audit row in devlog_deleted with the serial number
    ''' and record count.
    ''' </summary>
    Private Sub btn_ClearLog_Click(sender As Object, e As EventArgs) Handles btn_ClearLog.Click
        Dim blnExit As Boolean
        ' Answering No ends the method before any button is disabled or any device is contacted.
        If MessageBox.Show("Are you sure you want to Clear All Attendance Log..?", "Confirm", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then
            Exit Sub
        End If
        lblStatus.Text = ""
        lblStatus.Refresh()
        Try
            Btn_Status(False)
            DtBackupFailedDevice.Rows.Clear()
            Ds_Device.Tables(0).AcceptChanges()
            Dim DTC As New DataTable
            Dim drow As DataRow

            DTC = Ds_Device.Tables(0).DefaultView.ToTable.Copy
            Dim dr() As DataRow = DTC.Select("chk = 1", "")
            If dr.Length = 0 Then
                MsgBox("Please select at least one device for backup")
                Btn_Status(True)
                Exit Sub
            End If
            Dim intLoopCounter, IsSelected As Integer
            Dim strTempTable As String

            ShowWorking()

            ' Replaces dbEnrollTble with the devlog_deleted audit schema.
            Grid_DataTable()
            dbEnrollTble.Clear()
            Dim dtb As DataTable
            dtb = DTC.Copy

            'copy new table
            If dtb.Rows.Count <> 0 Then
                MyProgress.Visible = True
                MyProgress.Maximum = dtb.Rows.Count + 1
                MyProgress.Value = 1
                lblStatus.Text = ""

                For i As Integer = 0 To dtb.Rows.Count - 1
                    IsSelected = IIf(IsDBNull(dtb.Rows(i).Item("chk")), 0, dtb.Rows(i).Item("chk"))

                    If IsSelected = 1 Then
                        'Fill the Variable
                        intDevId = Trim(dtb.Rows(i).Item("Dev_Id").ToString)
                        ' intDevId on the previous line converts Dev_Id implicitly, so a
                        ' non-numeric value throws into the Catch.
                        strDevCode = Trim(dtb.Rows(i).Item("Dev_Code").ToString)
                        strDevLocation = Trim(dtb.Rows(i).Item("Dev_Location").ToString)
                        intDevLocation = Trim(dtb.Rows(i).Item("Branch_id").ToString)
                        strDevDirection = Trim(dtb.Rows(i).Item("Dev_Direction").ToString)
                        strBrand = Trim(dtb.Rows(i).Item("Dev_Type").ToString)
                        strProduct = Trim(dtb.Rows(i).Item("Product").ToString)
                        strCommunication = Trim(dtb.Rows(i).Item("Dev_ConType").ToString)
                        strIpAddress = Trim(dtb.Rows(i).Item("Dev_Ip").ToString)
                        intPortNum = dtb.Rows(i).Item("Dev_PortNum")
                        intPassword = dtb.Rows(i).Item("Dev_Pwd")
                        intCommPort = dtb.Rows(i).Item("Dev_ComPort")
                        intbaudRate = dtb.Rows(i).Item("Dev_BaudRate")
                        strDevStatus = dtb.Rows(i).Item("Dev_WorkingStat").ToString
                        strUniqueId = dtb.Rows(i).Item("UniqueId").ToString

                        lblStatus.Text = "Working For Device ID : " & strDevCode & ",  Location : " & strDevLocation & " , with IP Address : " & strIpAddress
                        lblStatus.Refresh()

                        'Check IP Connected or not
                        If strDevStatus.ToUpper = "ONLINE" Then
                            Dim frmDev As New frmDeviceSdk
                            frmDev.AxSBXPC.DotNET()
                            If strBrand = "Standard" Or strBrand = "Picture" Or strBrand = "Face and Finger" Then
                                'Connection of Device
                                blnExit = ModDev.Connect_SecurEye(frmDev.AxSBXPC, strDevCode, strIpAddress, strCommunication, intPortNum, intPassword, intCommPort, intbaudRate, strBrand)
                            ElseIf strBrand.ToUpper = "Cloud".ToUpper Then
                                blnExit = ModDev.Connect_SecurEye(frmDev.AxSBXPC, strUniqueId, strIpAddress, strCommunication, intPortNum, intPassword, intCommPort, intbaudRate, strBrand)
                            End If

                            If blnExit = True Then

                                If strBrand.ToUpper = "CLOUD" Then
                                    vRet = frmDev.AxSBXPC.EnableDevice(intDeviceCode, 0)
                                Else
                                    vRet = frmDev.AxSBXPC.EnableDevice(Integer.Parse(strDevCode), 0)
                                End If
                                ' Each step must succeed before the next runs: disable, read
                                ' serial, read the count, empty the log. Any False jumps to
                                ' ExitCode, which reports the device as not connected.
                                If vRet = False Then GoTo ExitCode
                                If strBrand = "Cloud" Then
                                    blnDevSr = frmDev.AxSBXPC.GetSerialNumber(ModDev.intDeviceCode, strDevSerial)
                                Else
                                    blnDevSr = frmDev.AxSBXPC.GetSerialNumber(CInt(strDevCode), strDevSerial)
                                End If
                                If blnDevSr = False Then GoTo ExitCode

                                If strBrand.ToUpper = "CLOUD" Then
                                    ' Reads the device status with selector 6 into intAttCount;
                                    ' the value is saved as rec_count in the audit row.
                                    vRet = frmDev.AxSBXPC.GetDeviceStatus(intDeviceCode, 6, intAttCount)
                                Else
                                    vRet = frmDev.AxSBXPC.GetDeviceStatus(Integer.Parse(strDevCode), 6, intAttCount)
                                End If
                                If vRet = False Then GoTo ExitCode

                                If strBrand.ToUpper = "CLOUD" Then
                                    ' Empties the log. Because the count was read first, the audit
                                    ' row records how many entries were deleted.
                                    vRet = frmDev.AxSBXPC.EmptyGeneralLogData(intDeviceCode)
                                Else
                                    vRet = frmDev.AxSBXPC.EmptyGeneralLogData(Integer.Parse(strDevCode))
                                End If
                                If vRet = False Then GoTo ExitCode

                                ' Devices whose count was 0 are emptied and painted green, but get
                                ' no audit row. Example: 250 records give one row with rec_count
                                ' 250.
                                If intAttCount > 0 Then
                                    drow = dbEnrollTble.NewRow
                                    drow("dev_id") = intDevId
                                    drow("dev_code") = strDevCode
                                    drow("dev_sno") = strDevSerial
                                    drow("rec_count") = intAttCount
                                    drow("del_by") = intGlobalUserID
                                    ' del_time is filled in only on Access and left null on other
                                    ' dialects.
                                    If strDatatbaseType.ToUpper = "ACCESS" Then
                                        drow("del_time") = Date.Now
                                    End If
                                    dbEnrollTble.Rows.Add(drow)
                                End If

                                dgvDev.Rows(i).DefaultCellStyle.BackColor = Color.Green
                                dgvDev.Refresh()

                            Else
' Jump target for step failures and the normal path when the connection fails; both paint the row
' red.
ExitCode:
                                lblStatus.Text = "Device ID :" & strDevCode & ", Location : " & strDevLocation & " ,with IP Address :" & strIpAddress & " is not connected"
                                lblStatus.Refresh()

                                dgvDev.Rows(i).DefaultCellStyle.BackColor = Color.Red
                                dgvDev.Refresh()
                            End If

                            ' Runs for every ONLINE device whatever happened above, so a disabled
                            ' device is always enabled again.
                            If strBrand.ToUpper = "CLOUD" Then
                                vRet = frmDev.AxSBXPC.EnableDevice(intDeviceCode, -1)
                            Else
                                vRet = frmDev.AxSBXPC.EnableDevice(Integer.Parse(strDevCode), -1)
                            End If
                            frmDev.AxSBXPC.Disconnect()
                            frmDev.Dispose()

                        End If

                    End If
                    MyProgress.Value = MyProgress.Value + 1
                Next

                ' The audit rows are inserted only when at least one device had records. A run
                ' that emptied only empty logs reports that no valid device was found.
                If dbEnrollTble.Rows.Count > 0 Then

                    Using objTORMENEXDevice = New TORMENEXDevice(G_ConString, 0, strDatatbaseType)
                        Dim success As Integer
                        success = objTORMENEXDevice.BulkRecordInsert(dbEnrollTble, "devlog_deleted", strDatatbaseType)

                        If success > 0 Then
                            lblStatus.Text = "Device attendance log deleted successfully"
                        Else
                            lblStatus.Text = "Sorry, attendance log deletion failed"
                        End If
                    End Using
                Else
                    lblStatus.Text = "No valid device found to clear attendance log"
                End If
            End If
            HideWorking()
            MyProgress.Visible = False
            Btn_Status(True)
        Catch ex As Exception

            HideWorking()
            ShowErrorMessage(ex)
            Btn_Status(True)
        End Try
    End Sub

    ''' <summary>
    ''' Schema of devlog_deleted audit rows. sno is never filled here, and del_time only on Access.
    ''' </summary>
    Private Sub Grid_DataTable()
        Try
            dbEnrollTble = New DataTable
            dbEnrollTble.Columns.Add("sno", GetType(Integer))
            dbEnrollTble.Columns.Add("dev_id", GetType(Integer))
            dbEnrollTble.Columns.Add("dev_code", GetType(String))
            dbEnrollTble.Columns.Add("dev_sno", GetType(String))
            dbEnrollTble.Columns.Add("rec_count", GetType(Int64))
            dbEnrollTble.Columns.Add("del_by", GetType(Integer))
            dbEnrollTble.Columns.Add("del_time", GetType(DateTime))
        Catch ex As Exception
            MessageBox.Show(ex.Message.ToString())
        End Try
    End Sub
End Class
