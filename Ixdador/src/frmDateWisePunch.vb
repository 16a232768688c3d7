' Loads one day's attendance rows for a set of people into a grid, stamps one in/out pair and
' device onto all of them, and writes the result as device punch records, with separate SQL for
' the SQL setting, for Access and for a To_Date dialect. The constructor fixes the call mode, form
' type, people and database type before InitializeComponent. Load then sets both ends of the date
' range to the selected day, fills the device list and fills the grid from stored procedures.
' Outside VIEW, Save stays disabled until Apply has run, so rows reach Save with the applied
' times. Dt_Attendance, Dt_Device, strDev_Code and the dt_Startval/dt_Endval pair are shared
' between these steps, and Save reuses the date pair for each person's times.
Imports System.Runtime.InteropServices

''' <summary>
''' Adds manual punches for one date. Apply copies one in time, out time and device to every listed
''' student (form type PUNCH_DAILY_STU) or employee (PUNCH_DAILY; ATTENDANCE_PROCESS processes their day
''' first). Save bulk-loads the rows into a scratch copy of tran_dailyattrec, moves them into
''' tran_deviceattrec one person at a time, and then drops the scratch table.
''' </summary>
Public Class frmDateWisePunch

#Region " Variable Declaration "
    ''' <summary>
    ''' blnNew and blnEdit follow the NEW and MODIFY call modes and blnView follows VIEW; blnNew or
    ''' blnEdit turns on the total_minute filter, and CellEnter syncs the pickers only in edit or
    ''' view mode.
    ''' </summary>
    Private blnLoad, blnNew, blnEdit, blnView As Boolean
    ''' <summary>
    ''' Bound the range passed to the stored procedures, and both hold the selected day after Load;
    ''' Save later overwrites them with each grid row's in and out time.
    ''' </summary>
    Private dt_Startval, dt_Endval As Date
    ''' <summary>
    ''' Biometric devices from GetDevice; source of the combo items and of the dev_location_id
    ''' lookup in Save.
    ''' </summary>
    Private Dt_Device As New DataTable
    ''' <summary>
    ''' Grid source. AcceptChanges after filling makes Cancel's RejectChanges return to the loaded
    ''' rows.
    ''' </summary>
    Private Dt_Attendance As New DataTable
    ''' <summary>
    ''' Reused: first the scratch-table delete handed to the bulk load, then each person's statement
    ''' batch in the SQL branch.
    ''' </summary>
    Private strSql As String
    Private strCallType As String
    Private strFormType As String
    Private strDatabaseType As String
    ''' <summary>
    ''' Passed as the first argument of both stored procedures to choose the people.
    ''' </summary>
    Private strStudent_Id As String
    ''' <summary>STUDENT for PUNCH_DAILY_STU, EMPLOYEE for the employees' form types: the punches' tag_type.</summary>
    Private strTagType As String
    ''' <summary>
    ''' Device code taken from the combo's Col4, set by Apply and set again by Save.
    ''' </summary>
    Private strDev_Code As String
    ''' <summary>
    ''' Scratch table name, fresh from Create_RandomTableName on each save.
    ''' </summary>
    Private strTableName As String
    ''' <summary>
    ''' Report type for the punch procedure, set from the call mode in Fill_Punch_Grid.
    ''' </summary>
    Private strRepType As String
    Private intReportType As Integer
    Private intRow As Integer
    ''' <summary>
    ''' Passed only to the punch procedure; ATTENDANCE_PROCESS_ALL gets 0 instead.
    ''' </summary>
    Private intSessionID As Integer
    Private vLastInDt, vLastOutDt As Date
    ''' <summary>
    ''' Progress window; Save replaces it with a new one and disposes it after success or an
    ''' exception.
    ''' </summary>
    Private df As New MyProgress
    ''' <summary>
    ''' Holds the scratch table's create statement and later its drop statement.
    ''' </summary>
    Private strSqlCreate As String
#End Region
#Region " Methods "

    Private Sub frmDateWisePunch_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' Start and end become the same day, so the stored procedures get a one-day range and
            ' both pickers start at that day.
            dt_Startval = dt_Endval
            dtp_InTime.Value = dt_Endval
            dtp_OutTime.Value = dt_Endval

            lbl_SelectedDate.Text = "Selected Date : " & dtp_OutTime.Value.Date
            ' The device list is loaded before the grid: with no device nothing can be applied or
            ' saved, so the form closes before any punch query runs.
            Fill_DeviceCombo_DataTable()
            If cboDeviceName.Items.Count = 0 Then
                MessageBox.Show("Device Not Found....", "Confirmation", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Me.Close()
                Return
            End If
            ' The grid is filled, and Save writes, for the students' and the employees' form types.
            ' With the default PUNCH_CORRECTION the grid stays empty.
            If strFormType.ToUpper <> "PUNCH_CORRECTION" Then
                Fill_Punch_Grid()
            End If
            If strCallType.ToUpper = "VIEW" Then
                blnView = True
                dgv_Attendance.ReadOnly = True
                btn_Save.Enabled = False
                btn_Apply.Enabled = False
                dtp_InTime.Enabled = False
                dtp_OutTime.Enabled = False
            Else
                btn_Save.Enabled = False
                btn_Export.Enabled = False
            End If
            blnLoad = False
            ' Resize invalidates the whole form so the frame drawn by BorderPaint follows the new
            ' edges.
            AddHandler Me.Paint, AddressOf BorderPaint
            AddHandler Me.Resize, AddressOf Invalidate
        Catch ex As Exception
            MsgBox(ex.Message)

        End Try
    End Sub

    Private Sub Fill_DeviceCombo_DataTable()
        Try
            Dt_Device = New DataTable
            ' Only BIOMETRIC devices are offered; the result's Device table replaces Dt_Device.
            Using Bclass As New BCLEFM.TORMENEXDevice(m_Variable.G_ConString, 0, strDatabaseType)

                Dt_Device = Bclass.GetDevice(strDatabaseType, "BIOMETRIC").Tables("Device")

            End Using
            cboDeviceName.Items.Clear()
            cboDeviceName.LoadingType = Ixdador.CustomComboBox.CaricamentoCombo.AutoDal_DB
            ' Dev_Code is the last source column and has zero width in ColumnWidth, so it is
            ' hidden in the drop-down. Save looks the selected Col4 value up in Dt_Device by
            ' dev_code.
            cboDeviceName.SourceDataString = New String() {"Dev_Name", "Dev_Location", "company_nm", "Dev_Code"}
            cboDeviceName.SourceDataTable = Dt_Device
            ' With the first item selected, Apply and Save have a device whenever the list has
            ' any; an empty list makes Load close the form.
            If cboDeviceName.Items.Count > 0 Then cboDeviceName.SelectedIndex = 0

        Catch ex As Exception

            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Only stores values; all queries run in Load. intRep_Type is kept in intReportType, while the
    ''' report type actually sent to the punch procedure comes from the call mode.
    ''' </summary>
    Public Sub New(ByVal strCallMode As String, ByVal dt_SelecteDate As Date, ByVal strBuild_Stu_id As System.Text.StringBuilder, Optional ByVal intRep_Type As Integer = 0, Optional ByVal strFrmType As String = "PUNCH_CORRECTION", Optional ByVal SessionId As Integer = 0, Optional ByVal strDbtype As String = "SQL")
        intSessionID = SessionId
        strCallType = strCallMode
        dt_Endval = dt_SelecteDate
        ' The people passed to the stored procedure come from m_Variable.strstaticTable; the
        ' employees' Calculate passes them as the list of ids it built.
        strStudent_Id = If(strFrmType.ToUpper = "ATTENDANCE_PROCESS", strBuild_Stu_id.ToString, m_Variable.strstaticTable)
        strTagType = If(strFrmType.ToUpper = "PUNCH_DAILY_STU", "STUDENT", "EMPLOYEE")
        intReportType = intRep_Type
        strFormType = strFrmType
        strDatabaseType = strDbtype
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Loads the Attendance_info table of the punch procedure for the one-day range, keeps only
    ''' unworked rows in new or modify mode, defines the grid's columns and locks in times that
    ''' already carry a time of day.
    ''' </summary>
    Private Sub Fill_Punch_Grid()
        Try

            If strCallType.ToUpper = "NEW" Or strCallType.ToUpper = "MODIFY" Then
                ' strRepType is a String. A call mode other than these leaves it Nothing, and
                ' CInt(Nothing) sends 0.
                strRepType = 0
                blnNew = strCallType.ToUpper = "NEW"
                blnEdit = strCallType.ToUpper = "MODIFY"
            ElseIf strCallType.ToUpper = "VIEW" Then
                strRepType = 3
            End If
            Dim Dt_Punch As New DataTable
            ' For ATTENDANCE_PROCESS the range is processed first with report type 0 and session 0
            ' and its result is discarded, so the read below sees the processed day.
            If strFormType.ToUpper = "ATTENDANCE_PROCESS" Then
                Using bclass As New BCLEFM.TORMENEXCommonMaster(m_Variable.G_ConString, "ATTENDANCE_PROCESS_ALL", strDatabaseType, 1)
                    bclass.Execute_StoredProcedure(strStudent_Id, dt_Startval, dt_Endval, 0, strDatabaseType, 0, "")
                End Using
            End If
            ' Students read PUNCH_DAILY_STU and everyone else PUNCH_DAILY, whatever the form type.
            Using bclass As New BCLEFM.TORMENEXCommonMaster(m_Variable.G_ConString, If(strTagType = "STUDENT", "PUNCH_DAILY_STU", "PUNCH_DAILY"), strDatabaseType, 1)
                Dt_Punch = bclass.Execute_StoredProcedure(strStudent_Id, dt_Startval, dt_Endval, CInt(strRepType), strDatabaseType, intSessionID, "").Tables("Attendance_info")
            End Using
            If blnNew Or blnEdit Then
                ' Only rows whose total_minute is 0 are kept, so Apply and Save touch just the
                ' people with no minutes counted for the day; VIEW shows every row.
                Dt_Punch.DefaultView.RowFilter = "total_minute=0"
            End If
            ' ToTable copies the filtered rows, so Dt_Attendance holds just those rows with no
            ' filter attached; clearing DataSource first makes the grid rebind to the new table.
            Dt_Attendance = Dt_Punch.DefaultView.ToTable
            dgv_Attendance.DataSource = Nothing
            dgv_Attendance.DataSource = Dt_Attendance
            dgv_Attendance.GridDateFormat = "dd/MM/yyyy"
            ' Columns given width 0 still belong to Dt_Attendance, so Save carries their values
            ' into the scratch table.
            dgv_Attendance.CreateTextBox("punch_month", "punch_month", 0, True, False)
            dgv_Attendance.CreateTextBox("emp_id", "emp_id", 0, True, False)
            ' The data columns keep their employee names for students; only the headers change.
            dgv_Attendance.CreateTextBox("Employee Code", If(strTagType = "STUDENT", "Enrollment No", "Employee Code"), 80, True, True)
            dgv_Attendance.CreateTextBox("Card_No", "Card No", 80, True, True)
            dgv_Attendance.CreateTextBox("Employee Name", If(strTagType = "STUDENT", "Student Name", "Employee Name"), 250, True, True)
            dgv_Attendance.CreateDatePicker("enter_time", "In Time", 120, False, True, "dd/MM/yyyy HH:mm")
            dgv_Attendance.CreateDatePicker("out_time", "Out Time", 120, False, True, "dd/MM/yyyy HH:mm")
            dgv_Attendance.CreateTextBox("total_min", "Total Minute", 90, True, True)
            dgv_Attendance.CreateTextBox("att_punchdowndate", "att_punchdowndate", 0, True, False)
            dgv_Attendance.CreateTextBox("Att_PunchRecDate", "Att_PunchRecDate", 0, True, False)
            dgv_Attendance.CreateTextBox("dev_id", "dev_id", 0, True, False)
            dgv_Attendance.CreateTextBox("dev_location", "dev_location", 0, True, False)
            dgv_Attendance.CreateTextBox("dev_direction", "dev_direction", 0, True, False)
            dgv_Attendance.CreateTextBox("punch_rawdate", "punch_rawdate", 0, True, False)
            dgv_Attendance.CreateTextBox("dev_verify", "dev_verify", 0, True, False)
            dgv_Attendance.CreateTextBox("punch_tag", "dev_id", 0, True, False)
            dgv_Attendance.CreateTextBox("aprved_tag", "dev_id", 0, True, False)
            dgv_Attendance.CreateTextBox("apl_userid", "apl_userid", 0, True, False)
            dgv_Attendance.CreateTextBox("comp_id", "comp_id", 0, True, False)
            dgv_Attendance.CreateTextBox("I_half", "I_half", 100, True, False)
            dgv_Attendance.CreateTextBox("II_half", "II_half", 100, True, False)
            dgv_Attendance.CreateTextBox("work_status", "work_status", 0, True, False)
            dgv_Attendance.CreateTextBox("continu_work", "work_status", 0, True, False)
            dgv_Attendance.CreateTextBox("shift_groupid", "shift_groupid", 0, True, False)
            dgv_Attendance.CreateTextBox("shift_name", "Shift", 80, True, True)
            dgv_Attendance.CreateTextBox("shift_id", "shift_id", 0, True, False)
            dgv_Attendance.CreateTextBox("break_minute", "break_minute", 0, True, False)
            dgv_Attendance.CreateTextBox("ot_minute", "ot_minute", 0, True, False)
            dgv_Attendance.CreateTextBox("shift_late_minute", "shift_late_minute", 0, True, False)
            dgv_Attendance.CreateTextBox("early_dep_minute", "early_dep_minute", 0, True, False)
            dgv_Attendance.CreateTextBox("apply_short_leave", "apply_short_leave", 0, True, False)
            dgv_Attendance.CreateTextBox("Remarks", "Remarks", 200, False, True)
            dgv_Attendance.CreateTextBox("total_minute", "Total Minute", 0, True, False)
            dgv_Attendance.CreateTextBox("holiday_group", "holiday_group", 0, True, False)
            dgv_Attendance.CreateTextBox("leave_group", "leave_group", 0, True, False)
            dgv_Attendance.CreateTextBox("work_id", "work_id", 0, True, False)
            dgv_Attendance.CreateTextBox("day_status", "day_status", 0, True, False)
            dgv_Attendance.CreateTextBox("tag_type", "tag_type", 0, True, False)
            Dim dt As Date
            For intRow = 0 To (dgv_Attendance.Rows.Count - 1)
                ' A row with no in time counts as midnight, so its cell stays open.
                dt = If(IsDBNull(dgv_Attendance.Item("enter_time", intRow).Value), Date.MinValue, CDate(dgv_Attendance.Item("enter_time", intRow).Value))
                If (dt.Hour Or dt.Minute > 0) Then
                    dgv_Attendance.Rows(intRow).Cells("enter_time").ReadOnly = True
                End If
            Next
            dgv_Attendance.MultiSelect = False
            dgv_Attendance.Columns("Remarks").AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
            dgv_Attendance.DefaultCellStyle.BackColor = Color.White
            dgv_Attendance.AlternatingRowsDefaultCellStyle.BackColor = Color.Bisque
            For Each column As DataGridViewColumn In dgv_Attendance.Columns
                column.SortMode = DataGridViewColumnSortMode.NotSortable
            Next
            ' Marks the loaded rows unchanged, so Cancel's RejectChanges undoes only what Apply
            ' and grid edits did afterwards.
            Dt_Attendance.AcceptChanges()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Writes the same values to every grid row; nothing reaches the database until Save.
    ''' </summary>
    Private Sub btn_Apply_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Apply.Click
        Try
            If cboDeviceName.Text.Trim = "" Then
                MessageBox.Show("Please select device", "Device not selected", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Return
            End If
            If MessageBox.Show("Are You Sure To Apply For All Student....?", "Please Confirm", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                ' Save and Export become available only after the user confirms Apply.
                btn_Save.Enabled = True
                btn_Export.Enabled = True
                ' Apply and Save both read the device code from the selected item's Col4.
                strDev_Code = Me.cboDeviceName.SelectedItem.Col4
                Dim dtFirstDay As Date
                Dim value As Integer
                Dim intstart As Integer
                For intstart = 0 To (dgv_Attendance.RowCount - 1)
                    ' punch_month is midnight on the first of the in time's month, e.g. an in time
                    ' at 09:00 on the 14th gives 00:00 on the 1st of that month.
                    dtFirstDay = New DateTime(dtp_InTime.Value.Year, dtp_InTime.Value.Month, 1)
                    dgv_Attendance.Item("punch_month", intstart).Value = dtFirstDay
                    ' Picker values are whole DateTimes, so both the date and the time are copied
                    ' into the row.
                    dgv_Attendance.Item("enter_time", intstart).Value = dtp_InTime.Value
                    dgv_Attendance.Item("out_time", intstart).Value = dtp_OutTime.Value
                    dgv_Attendance.Item("punch_rawdate", intstart).Value = dtp_OutTime.Value
                    ' DateDiff counts minute boundaries from in to out: in 09:00 and out 17:30
                    ' give 510, and an out time before the in time gives a negative count.
                    value = DateDiff(DateInterval.Minute, dtp_InTime.Value, dtp_OutTime.Value)
                    dgv_Attendance.Item("total_min", intstart).Value = value
                    dgv_Attendance.Item("total_minute", intstart).Value = value
                    ' Save overwrites dev_id again with the device selected when Save runs.
                    dgv_Attendance.Item("dev_id", intstart).Value = strDev_Code
                    dgv_Attendance.Item("work_id", intstart).Value = 1005
                    dgv_Attendance.Item("day_status", intstart).Value = "Full Day"

                Next intstart
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' With the caption &amp;Cancel, a Yes rolls Dt_Attendance back to its last AcceptChanges and
    ''' restores the Exit caption; otherwise a Yes closes the form.
    ''' </summary>
    Private Sub btn_Exit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Exit.Click
        If btn_Exit.Text.Trim.ToUpper = "&CANCEL" Then
            If MessageBox.Show("Are you sure to Cancel ?", "Please Confirm to Cancel.", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                Me.Dt_Attendance.RejectChanges()
                Me.btn_Exit.Text = "E&xit"
            End If
        Else
            If System.Windows.Forms.MessageBox.Show(ConfirmationMessage(m_Variable.MessageBoxMessage.Close), GetCaption(m_Variable.Caption.Close), System.Windows.Forms.MessageBoxButtons.YesNo, System.Windows.Forms.MessageBoxIcon.Question) = System.Windows.Forms.DialogResult.Yes Then
                Me.Close()
            End If
        End If
    End Sub

    ''' <summary>
    ''' In edit and view mode the pickers show the entered row's times, so a later Apply starts from
    ''' that row's values. A DBNull time makes CDate throw, and the catch shows the message.
    ''' </summary>
    Private Sub dgv_Attendance_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv_Attendance.CellEnter
        Try
            If blnLoad Then Exit Sub
            If blnEdit Or blnView Then
                dtp_InTime.Value = CDate(dgv_Attendance.Item("enter_time", e.RowIndex).Value)
                dtp_OutTime.Value = CDate(dgv_Attendance.Item("out_time", e.RowIndex).Value)
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub dgv_Attendance_EditingControlShowing(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewEditingControlShowingEventArgs) Handles dgv_Attendance.EditingControlShowing
        Try
            ' Column indexes 4 and 5 are treated as date editors; if that column's editor is
            ' another control the cast throws and the catch reports it.
            If dgv_Attendance.CurrentCell.ColumnIndex = 4 Or dgv_Attendance.CurrentCell.ColumnIndex = 5 Then
                Me.DTPBox = CType(e.Control, System.Windows.Forms.DateTimePicker)
                AddHandler DTPBox.KeyPress, AddressOf DateTimePic_KeyPress
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub DateTimePic_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        Try
            ' This records the current row's in and out times as they stand when a key is pressed
            ' in the date editor; an empty time is recorded as no date (Nothing).
            vLastInDt = IIf(IsDBNull(Me.dgv_Attendance.Item("enter_time", Me.dgv_Attendance.CurrentRow.Index).Value), Nothing, Me.dgv_Attendance.Item("enter_time", Me.dgv_Attendance.CurrentRow.Index).Value.ToString)
            vLastOutDt = IIf(IsDBNull(Me.dgv_Attendance.Item("out_time", Me.dgv_Attendance.CurrentRow.Index).Value), Nothing, Me.dgv_Attendance.Item("out_time", Me.dgv_Attendance.CurrentRow.Index).Value.ToString)
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Draws a one-pixel blue frame on the form's outer edge; Width - 1 and Height - 1 put the
    ''' right and bottom lines on the last pixel inside the form.
    ''' </summary>
    Private Sub BorderPaint(ByVal sender As Object, ByVal e As PaintEventArgs)
        Dim ctl As Control = CType(sender, Control)
        ' Only paint raised by the form itself draws the frame.
        If ctl.Name = Me.Name Then
            Dim borderColor As Color = Color.Blue
            Dim ControlPaint As Graphics = e.Graphics
            Dim rectBorder As New Rectangle(0, 0, Me.Width - 1, Me.Height - 1)
            Dim penBorder As New Pen(borderColor)
            ControlPaint.DrawRectangle(penBorder, rectBorder)
        End If
        GC.Collect()
    End Sub

    Private Sub Invalidate(ByVal sender As Object, ByVal e As System.EventArgs)
        MyBase.Invalidate()
    End Sub
#End Region
    Private DTPBox As DateTimePicker

#Region " Event Handler "
    ''' <summary>
    ''' WM_NCLBUTTONDOWN with HT_CAPTION tells Windows the left button went down on the caption,
    ''' which starts the system's window drag.
    ''' </summary>
    Public Const WM_NCLBUTTONDOWN As Integer = &HA1
    Public Const HT_CAPTION As Integer = &H2

    <DllImportAttribute("user32.dll")> _
    Public Shared Function SendMessage(ByVal hWnd As IntPtr, ByVal Msg As Integer, ByVal wParam As Integer, ByVal lParam As Integer) As Integer
    End Function
    <DllImportAttribute("user32.dll")> _
    Public Shared Function ReleaseCapture() As Boolean
    End Function

    Private Sub lbl_Header_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles pnl_Header.MouseDown
        If m_Variable.blnWizardOn = True Then Exit Sub
        ' Mouse capture is released first so the caption message starts a drag; pressing on the
        ' header panel thus moves the form, except while the wizard is on.
        ReleaseCapture()
        SendMessage(Me.Handle, WM_NCLBUTTONDOWN, HT_CAPTION, 0)
    End Sub

    ''' <summary>
    ''' Builds an empty scratch table shaped like tran_dailyattrec, bulk-loads the grid's rows into
    ''' it, then for each grid row replaces that person's device records at the in and out times
    ''' with fresh ones from the scratch table, and finally drops the scratch table.
    ''' </summary>
    Private Sub btn_Save_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Save.Click
        Dim blnConfirmed As Boolean
        Try
            If cboDeviceName.Text.Trim = "" Then
                MessageBox.Show("Please select device", "Device not selected", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Return
            End If
            If System.Windows.Forms.MessageBox.Show(ConfirmationMessage(m_Variable.MessageBoxMessage.Save), GetCaption(m_Variable.Caption.Save), System.Windows.Forms.MessageBoxButtons.YesNo, System.Windows.Forms.MessageBoxIcon.Question) = System.Windows.Forms.DialogResult.Yes Then
                ' blnConfirmed is set before any work, so the Finally also closes the form when
                ' creating, loading or moving the rows fails.
                blnConfirmed = True
                df = New MyProgress()
                df.show_data("Please Wait ...Record Saving")
                strTableName = Create_RandomTableName()
                ' Three slots, 0 to 2: the delete, the in-time insert and the out-time insert of
                ' the Access and To_Date branches.
                Dim arrsqry(2) As String
                Dim rowDevice As DataRow()
                Dim intLocationId As Integer
                strDev_Code = Me.cboDeviceName.SelectedItem.Col4
                ' If no device row matches the code, intLocationId stays 0 and is written as the
                ' location for every row.
                rowDevice = Dt_Device.Select("dev_code='" & strDev_Code & "'")
                If rowDevice.Length > 0 Then
                    intLocationId = CInt(rowDevice(0).Item("dev_location_id"))
                End If
                If strFormType.ToUpper <> "PUNCH_CORRECTION" Then

                    Dim intStu As Integer
                    If strDatabaseType.ToUpper = "SQL" Then
                        ' Drops any table left under that name, then SELECT INTO with a false
                        ' condition copies tran_dailyattrec's columns and no rows.
                        strSqlCreate = "if  exists (select * from sysobjects where name='" + strTableName + "') begin drop table " & strTableName & " end   select * into " & strTableName & " from tran_dailyattrec where 1=2 "
                        Using bclass As New BCLEFM.TORMENEXCreateDatabase(m_Variable.G_ConString, strDatabaseType)
                            Try
                                bclass.ExecuteQry(strSqlCreate, strDatabaseType)
                            Catch ex As Exception
                                ' A failure here is only shown; the save goes on to the bulk load.
                                MessageBox.Show(ex.Message.ToString)
                            End Try

                        End Using
                    ElseIf strDatabaseType.ToUpper = "ACCESS" Then
                        Drop_Table(strTableName, strDatabaseType)
                        strSqlCreate = "select * into " & strTableName & " from tran_dailyattrec where 1=2"

                        Using bclass As New BCLEFM.TORMENEXCreateDatabase(m_Variable.G_ConString, strDatabaseType)
                            Try
                                bclass.ExecuteQry(strSqlCreate, strDatabaseType)
                            Catch ex As Exception
                                MessageBox.Show(ex.Message.ToString)
                            End Try
                        End Using
                    Else
                        ' Other database types hand the scratch table name and the day to
                        ' DML_Punch instead of running a create statement here.
                        Using bclass As New BCLEFM.TORMENEXCommonMaster(m_Variable.G_ConString, "PUNCH_CORRECTION", strDatabaseType, 1)
                            ' Only the date part is handed on.
                            bclass.DML_Punch(strTableName, dt_Startval.Date, dt_Endval.Date, strDatabaseType, 0)
                        End Using
                    End If
                    Dim DtTran As New DataTable
                    ' DtTran is a copy of Dt_Attendance (with the current row's edit committed first):
                    ' under Mono the grid bound to Dt_Attendance fails to paint once columns of its
                    ' table are removed.
                    Me.BindingContext(Dt_Attendance).EndCurrentEdit()
                    DtTran = Dt_Attendance.Copy
                    ' Six columns of the grid's table are removed; the rest are what
                    ' BulkInsert_tran loads into the scratch table.
                    DtTran.Columns.Remove("holiday_group")
                    DtTran.Columns.Remove("leave_group")
                    DtTran.Columns.Remove("Employee Code")
                    DtTran.Columns.Remove("Employee Name")
                    DtTran.Columns.Remove("shift_name")
                    DtTran.Columns.Remove("tag_type")
                    Dim i As Integer
                    For i = 0 To DtTran.Rows.Count - 1
                        ' These values come from Save, not Apply: the device selected now, the out
                        ' picker as raw date, Full Day and the looked-up location, so a device
                        ' changed after Apply wins here.
                        DtTran.Rows(i).Item("dev_id") = strDev_Code
                        DtTran.Rows(i).Item("punch_rawdate") = dtp_OutTime.Value
                        DtTran.Rows(i).Item("day_status") = "Full Day"
                        DtTran.Rows(i).Item("dev_location") = intLocationId
                    Next
                    Using bclass As New BCLEFM.TORMENEXDevice(m_Variable.G_ConString, 0, strDatabaseType)
                        ' The delete of the scratch table is handed to BulkInsert_tran together
                        ' with the rows.
                        strSql = "delete from  " & strTableName & ""
                        Dim intgrity As Integer
                        intgrity = CInt(bclass.BulkInsert_tran(DtTran, strTableName, strSql, strDatabaseType))
                        ' A positive count or -1 is treated as success; any other result skips the
                        ' per-person moves, the drop and the success message, though the form
                        ' still closes.
                        If intgrity > 0 Or intgrity = -1 Then
                            Dim intStuId As Integer
                            ' Each person's id and times are read from the grid again, not from
                            ' DtTran, and the times are stored in dt_Startval and dt_Endval for
                            ' the statements below.
                            For intStu = 0 To (dgv_Attendance.RowCount - 1)
                                intStuId = CInt(dgv_Attendance.Item("emp_id", intStu).Value)
                                dt_Startval = CDate(dgv_Attendance.Item("enter_time", intStu).Value)
                                dt_Endval = CDate(dgv_Attendance.Item("out_time", intStu).Value)

                                If strDatabaseType.ToUpper = "SQL" Then
                                    ' Removing both times first means saving the same pair twice
                                    ' leaves one in and one out record. Times are formatted to the
                                    ' minute, so seconds are not compared.
                                    strSql = "delete from tran_deviceattrec where Att_PunchRecDate in( '" & dt_Startval.ToString("MM/dd/yyyy HH:mm") & "','" & dt_Endval.ToString("MM/dd/yyyy HH:mm") & "')  and emp_id =" & intStuId.ToString & "  "

                                    ' The in record takes in_time as both record and raw date. The
                                    ' out insert is skipped when that out time already has a
                                    ' record for the person in the month of Punch_month, so an out
                                    ' time equal to the in time yields only the in record. tran_id
                                    ' and shift_id stay NULL.
                                    strSql = strSql + " insert into tran_deviceattrec (Punch_month,Emp_id,Card_Number,Att_PunchDownDate,Att_PunchRecDate,Dev_Id,Dev_Location,Dev_Direction,Punch_RawDate,Dev_Verify,Punch_Tag,Aprved_Tag,Apl_userid,comp_id,remarks,tran_id,shift_id,tag_type) select distinct  Punch_month,Emp_id,Card_Number,Att_PunchDownDate, in_time as Att_PunchRecDate,Dev_Id,Dev_Location,Dev_Direction,in_time as Punch_RawDate,Dev_Verify,Punch_Tag,Aprved_Tag,Apl_userid,comp_id,remarks,NULL,NULL,'" & strTagType & "' as tag_type" &
                                                    " from " & strTableName & " where  in_time = '" & dt_Startval.ToString("MM/dd/yyyy HH:mm") & "'  and  emp_id =" & intStuId.ToString & "  insert into tran_deviceattrec (Punch_month,Emp_id,Card_Number,Att_PunchDownDate,Att_PunchRecDate,Dev_Id,Dev_Location,Dev_Direction,Punch_RawDate,Dev_Verify,Punch_Tag,Aprved_Tag,Apl_userid,comp_id,remarks,tran_id,shift_id,tag_type) select distinct  Punch_month,Emp_id,Card_Number,Att_PunchDownDate, out_time as Att_PunchRecDate,Dev_Id,Dev_Location,Dev_Direction,out_time as Punch_RawDate,Dev_Verify,Punch_Tag,Aprved_Tag,Apl_userid,comp_id,remarks,NULL,NULL,'" & strTagType & "' as tag_type" &
                                                    " from " & strTableName & " a where  out_time = '" & dt_Endval.ToString("MM/dd/yyyy HH:mm") &
                                                    "' and emp_id =" & intStuId.ToString & "   and  out_time not in (select Att_PunchRecDate from tran_deviceattrec b where b.emp_id=a.emp_id and month(b.Punch_month)=" & dt_Endval.Month & " and year(b.Punch_month)=" & dt_Endval.Year & ")  "

                                    Using bclass1 As New BCLEFM.TORMENEXCreateDatabase(m_Variable.G_ConString, strDatabaseType)
                                        Try
                                            ' All three statements go as one batch; an error is
                                            ' shown and the loop moves on to the next person.
                                            bclass1.ExecuteQry(strSql, strDatabaseType)
                                        Catch ex As Exception
                                            MessageBox.Show(ex.Message.ToString)
                                        End Try
                                    End Using
                                ElseIf strDatabaseType.ToUpper = "ACCESS" Then
                                    ' Access compares through cdate on yyyy/MM/dd strings, so the
                                    ' delete matches the in and out times to the minute.
                                    arrsqry(0) = "delete from tran_deviceattrec where cdate(Att_PunchRecDate) in( cdate('" & dt_Startval.ToString("yyyy/MM/dd HH:mm") & "'),cdate('" & dt_Endval.ToString("yyyy/MM/dd HH:mm") & "'))  and emp_id =" & intStuId.ToString & "  "
                                    ' Unlike the SQL branch, this insert takes the person's
                                    ' scratch rows whose Att_PunchRecDate falls anywhere from the
                                    ' start of the in date to the end of the out date, keeps
                                    ' Punch_RawDate as Save set it, and turns a null remark into
                                    ' an empty string.
                                    arrsqry(1) = "insert into tran_deviceattrec (Punch_month,Emp_id,Card_Number,Att_PunchDownDate,Att_PunchRecDate,Dev_Id,Dev_Location,Dev_Direction,Punch_RawDate,Dev_Verify,Punch_Tag,Aprved_Tag,Apl_userid,comp_id,remarks,tran_id,shift_id,tag_type) select distinct  Punch_month,Emp_id,Card_Number,Att_PunchDownDate, in_time as Att_PunchRecDate,Dev_Id,Dev_Location,Dev_Direction,Punch_RawDate,Dev_Verify,Punch_Tag,Aprved_Tag,Apl_userid,comp_id,iif(isnull(remarks),'',remarks),NULL,NULL,'" & strTagType & "' as tag_type" &
                                                    " from " & strTableName & " where emp_id=" & intStuId.ToString & " and  cdate(Att_PunchRecDate) between  cdate('" & dt_Startval.ToString("yyyy/MM/dd") & " 00:00:00')  and  cdate('" & dt_Endval.ToString("yyyy/MM/dd") & " 23:59:59') "
                                    ' The out insert has no time filter of its own; it is skipped
                                    ' when the out time already exists for the person in the month
                                    ' and year of the in time, which includes a record just
                                    ' written by the in insert.
                                    arrsqry(2) = "insert into tran_deviceattrec (Punch_month,Emp_id,Card_Number,Att_PunchDownDate,Att_PunchRecDate,Dev_Id,Dev_Location,Dev_Direction,Punch_RawDate,Dev_Verify,Punch_Tag,Aprved_Tag,Apl_userid,comp_id,remarks,tran_id,shift_id,tag_type) select distinct  Punch_month,Emp_id,Card_Number,Att_PunchDownDate, out_time as Att_PunchRecDate,Dev_Id,Dev_Location,Dev_Direction,Punch_RawDate,Dev_Verify,Punch_Tag,Aprved_Tag,Apl_userid,comp_id,iif(isnull(remarks),'',remarks),NULL,NULL,'" & strTagType & "' as tag_type" &
                                                    " from " & strTableName & " a where a.emp_id=" & intStuId.ToString & "   and  cdate(out_time) not in (select cdate(Att_PunchRecDate) from tran_deviceattrec b where b.emp_id=a.emp_id and month(b.Att_PunchRecDate)=" & dt_Startval.Month.ToString & "  and  year(b.Att_PunchRecDate)=" & dt_Startval.Year.ToString & ")  "

                                    Using bclass1 As New BCLEFM.TORMENEXCommonMaster(m_Variable.G_ConString, "", strDatabaseType, 1)
                                        Try
                                            ' The three statements are passed together in array
                                            ' order: delete, in insert, out insert.
                                            bclass1.Execute_Multiple_Tran(arrsqry, strDatabaseType)
                                        Catch ex As Exception
                                            MessageBox.Show(ex.Message.ToString)
                                        End Try
                                    End Using
                                Else
                                    ' Same three steps as the Access branch, with To_Date literals
                                    ' in day-month-year order and to_char for the month test;
                                    ' tran_id and shift_id are not listed, and remarks are copied
                                    ' as they are.
                                    arrsqry(0) = "delete from tran_deviceattrec where Att_PunchRecDate in ( To_Date('" & dt_Startval.ToString("dd-MM-yyyy HH:mm:ss") & "','DD-MM-YYYY HH24:MI:SS'),To_Date('" & dt_Endval.ToString("dd-MM-yyyy HH:mm:ss") & "','DD-MM-YYYY HH24:MI:SS') )  and emp_id =" & intStuId.ToString & "  "
                                    arrsqry(1) = "insert into tran_deviceattrec (Punch_month,Emp_id,Card_Number,Att_PunchDownDate,Att_PunchRecDate,Dev_Id,Dev_Location,Dev_Direction,Punch_RawDate,Dev_Verify,Punch_Tag,Aprved_Tag,Apl_userid,comp_id,remarks,tag_type) select distinct  Punch_month,Emp_id,Card_Number,Att_PunchDownDate, in_time as Att_PunchRecDate,Dev_Id,Dev_Location,Dev_Direction,Punch_RawDate,Dev_Verify,Punch_Tag,Aprved_Tag,Apl_userid,comp_id,remarks,'" & strTagType & "' as tag_type" &
                                                    " from " & strTableName & " where emp_id=" & intStuId.ToString & " and  Att_PunchRecDate between  To_Date('" & dt_Startval.ToString("dd-MM-yyyy") & " 00:00:00','DD-MM-YYYY HH24:MI:SS') and To_Date('" & dt_Endval.ToString("dd-MM-yyyy") & " 23:59:59','DD-MM-YYYY HH24:MI:SS')"
                                    arrsqry(2) = "insert into tran_deviceattrec (Punch_month,Emp_id,Card_Number,Att_PunchDownDate,Att_PunchRecDate,Dev_Id,Dev_Location,Dev_Direction,Punch_RawDate,Dev_Verify,Punch_Tag,Aprved_Tag,Apl_userid,comp_id,remarks,tag_type) select distinct  Punch_month,Emp_id,Card_Number,Att_PunchDownDate, out_time as Att_PunchRecDate,Dev_Id,Dev_Location,Dev_Direction,Punch_RawDate,Dev_Verify,Punch_Tag,Aprved_Tag,Apl_userid,comp_id,remarks,'" & strTagType & "' as tag_type" &
                                                    " from " & strTableName & " a where a.emp_id=" & intStuId.ToString & "   and  out_time not in (select Att_PunchRecDate from tran_deviceattrec b where b.emp_id=a.emp_id and to_char(Att_PunchRecDate,'mm')=" & dt_Startval.Month.ToString & "  and  to_char(Att_PunchRecDate,'yyyy')=" & dt_Startval.Year.ToString & ")"
                                    Using bclass1 As New BCLEFM.TORMENEXCommonMaster(m_Variable.G_ConString, "", strDatabaseType, 1)
                                        Try
                                            bclass1.Execute_Multiple_Tran(arrsqry, strDatabaseType)
                                        Catch ex As Exception
                                            MessageBox.Show(ex.Message.ToString)
                                        End Try
                                    End Using
                                End If

                            Next
                            ' The scratch table is dropped only on the bulk-load success path,
                            ' after every person has been processed.
                            strSqlCreate = "drop table " & strTableName & ""
                            Using bclass2 As New BCLEFM.TORMENEXCreateDatabase(m_Variable.G_ConString, strDatabaseType)
                                Try
                                    bclass2.ExecuteQry(strSqlCreate, strDatabaseType)
                                Catch ex As Exception
                                    MessageBox.Show(ex.Message.ToString)
                                End Try
                            End Using
                            df.Dispose()
                            System.Windows.Forms.MessageBox.Show("Punch Updated For Selected Student...!", "Record Save", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Information)
                        End If
                    End Using
                End If

            End If
        Catch ex As Exception
            ' An exception anywhere above closes the progress window and shows the message; the
            ' Finally then closes the form.
            df.Dispose()
            MsgBox(ex.Message)
        Finally
            ' The form closes once a confirmed save has run; a missing device or a No answer to
            ' the save prompt leaves it open with its applied rows.
            If blnConfirmed Then Me.Close()
        End Try
    End Sub

#End Region

End Class
