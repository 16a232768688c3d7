''' <summary>
''' Lets a user view and correct one employee's attendance over a date range in one of three grid
''' modes: paired in/out punches ("PUNCH_CORRECTION"), single raw punches ("RAWPUNCH"), or processed
''' daily rows ("ATTENDANCE_PROCESS"). The constructor stores the employee, range, call mode and
''' database type, and Load checks that a biometric device exists before one of the Fill_ methods
''' loads a DataTable through a stored-procedure wrapper and lays out the grid columns. Edits pass
''' through EditingControlShowing and DateTimePic_ValueChanged, which record the prior times, then
''' CellValueChanged, which marks the grid dirty, then CellEndEdit, which validates against the
''' range and recomputes minutes. F9/F10 and the menu items add or delete rows, and Save deletes the
''' employee's stored rows for the range and bulk-inserts the table, building SQL text per database
''' type (SQL, ACCESS, or a To_Date dialect for anything else). The blnload flag makes the handlers
''' ignore events raised while the grid is being built.
''' </summary>
Public Class frmPunch_Correction
    ''' <summary>
    ''' Table bound to the grid. Every Fill_ method replaces it, all edits land in it, and Save
    ''' writes its rows.
    ''' </summary>
    Dim Dt_EmpPunch As New DataTable
    ''' <summary>
    ''' Unfiltered stored-procedure result in the two punch modes. Its DefaultView filter selects
    ''' the rows copied into Dt_EmpPunch.
    ''' </summary>
    Dim Dt_EmpPunchAll As New DataTable
    ''' <summary>
    ''' Biometric devices from DeviceFound. Load closes the form when this is empty, and new rows
    ''' added to an empty grid take dev_code from its last row.
    ''' </summary>
    Dim Dt_Device As New DataTable
    ''' <summary>
    ''' True from the constructor until the end of Load. The grid and combo handlers return at once
    ''' while it is set, so building the grid does not count as an edit.
    ''' </summary>
    Dim blnload As Boolean
    ''' <summary>
    ''' In Save this first holds the delete statement handed to BulkInsert_tran, then in the SQL
    ''' path it is reused for the insert batch.
    ''' </summary>
    Dim strSql As String
    ''' <summary>
    ''' intPunchType is the ddl_punchType index and picks the row filter in Fill_Punch_Grid: 0 keeps
    ''' all of the employee's rows, 1 keeps total_min=0 and 2 keeps total_min&gt;0.
    ''' </summary>
    Dim intEmployee_id, intPunchType, intCompany_id As Integer
    Dim strSelectedEmployee As String
    ''' <summary>
    ''' "VIEW" (any case) makes Load set the form read-only. Any other value enables editing.
    ''' </summary>
    Dim strCallType As String
    ''' <summary>
    ''' Mode selector compared upper-cased throughout. It starts from the constructor argument and
    ''' ddl_EntryMode switches it between the two punch modes.
    ''' </summary>
    Dim strFormType As String
    Dim strcard_No As String
    Dim strDatabaseType As String
    ''' <summary>
    ''' Selection range. Edited times must fall on dates from dt_Startval to dt_Endval inclusive,
    ''' and Save's deletes run from 00:00:00 on the first day to 23:59:59 on the last.
    ''' </summary>
    Dim dt_Startval, dt_Endval As Date
    ''' <summary>
    ''' Editing picker of the time column, captured in EditingControlShowing so its ValueChanged can
    ''' be handled.
    ''' </summary>
    Dim DTPBox As DateTimePicker
    ''' <summary>
    ''' vLastInDt and vLastOutDt are recorded by DateTimePic_ValueChanged. CellEndEdit writes them
    ''' back when it rejects an edit.
    ''' </summary>
    Dim vLastInDt, vLastOutDt, vLastOut_Day As Date
    ''' <summary>
    ''' Set by CellValueChanged and by each add or delete. CellEndEdit validates and recomputes only
    ''' when it is set.
    ''' </summary>
    Dim blnValChange As Boolean
    ''' <summary>
    ''' blnView blocks the F9/F10 keys and the punch-mode New menu. blnAdd marks a freshly added
    ''' row, so the next CellEndEdit copies the in time to the out time and tags the row "A". It is
    ''' cleared when a CellEndEdit finishes without an early exit.
    ''' </summary>
    Dim blnView, blnEdit, blnAdd As Boolean
    ''' <summary>
    ''' Choices of the day_status combo in attendance mode. The rows added by F9 and New store "Full
    ''' Day", the first entry.
    ''' </summary>
    Dim ArrWorkDay As New ArrayList
    ''' <summary>
    ''' Progress window shown during Save and disposed in its Finally block.
    ''' </summary>
    Dim df As New MyProgress
#Region " Window Move "
    ''' <summary>
    ''' ReleaseCapture followed by WM_NCLBUTTONDOWN with HT_CAPTION makes Windows treat a mouse
    ''' press on the header as a press on the title bar, so dragging the header moves the window.
    ''' </summary>
    Public Declare Auto Function SendMessage Lib "user32.dll" Alias "SendMessage" (ByVal hWnd As IntPtr, ByVal Msg As Integer, ByVal wParam As Integer, ByVal lParam As Integer) As Integer
    Public Declare Function ReleaseCapture Lib "user32.dll" Alias "ReleaseCapture" () As Boolean
    Public Const WM_NCLBUTTONDOWN As Integer = &HA1
    Public Const HT_CAPTION As Integer = &H2

#End Region
#Region " Device Found "
    ''' <summary>
    ''' Loads the "BIOMETRIC" devices into Dt_Device. On any error the message is shown and
    ''' Dt_Device stays the empty table created first, so Load then reports that no device was found
    ''' and closes.
    ''' </summary>
    Private Sub DeviceFound()
        Try
            ' Reset before the query, so a failed call leaves an empty table rather than the rows
            ' of an earlier call.
            Dt_Device = New DataTable
            Using zkav As New BCLEFM.TORMENEXDevice(G_ConString, 0, strDatabaseType)
                ' The wrapper is disposed by Using once the "Device" table has been taken from its
                ' result.
                Dt_Device = zkav.GetDevice(strDatabaseType, "BIOMETRIC").Tables("Device")
            End Using
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try

    End Sub
#End Region

    ''' <summary>
    ''' Load runs the device check, picks the grid for the mode, applies view or edit mode, and only
    ''' then clears blnload and attaches the paint handlers. Moving these steps changes which
    ''' handlers react to the setup.
    ''' </summary>
    Private Sub frmPunch_Correction_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' Setting the combo indexes below raises their SelectedIndexChanged handlers. Those
            ' return early while blnload is True, so the grid is not filled twice.
            blnload = True
            DeviceFound()
            ' New rows on an empty grid read dev_code from the last device row, so the form does
            ' not open without at least one device.
            If Dt_Device.Rows.Count = 0 Then
                MessageBox.Show("Device Not Found....", "Confirmation", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                ' Close is followed by Exit Sub so that nothing below runs on a form that is
                ' closing.
                Me.Close()
                Exit Sub
            End If
            ' Restores the filter index passed to the constructor. Its handler ignores this change
            ' because blnload is set.
            ddl_punchType.SelectedIndex = intPunchType
            If strFormType.ToUpper = "PUNCH_CORRECTION" Then
                ' Index 0 of the entry-mode combo is the punch-correction mode;
                ' ddl_EntryMode_SelectedIndexChanged maps any other index to raw punches.
                ddl_EntryMode.SelectedIndex = 0
                Fill_Punch_Grid()

            Else
                ' Attendance mode hides the bottom panel and the punch-type filter and gives the
                ' grid the freed space.
                pnl_Bottom.Visible = False
                lbl_punchStatus.Visible = False
                ddl_punchType.Visible = False
                dgv_Attendance.Size = New Size(994, 418)
                Fill_AttendanceProcess_Grid()
            End If
            lbl_SelectedEmployee.Text = strSelectedEmployee
            ' View mode makes the grid read-only and disables Save and Auto Correct. Edit mode
            ' only sets blnEdit, leaving Save in whatever state the designer gave it until an edit
            ' enables it.
            If strCallType.ToUpper = "VIEW" Then
                blnView = True
                Me.dgv_Attendance.ReadOnly = True
                Me.btn_Save.Enabled = False
                Me.btn_AutoCorrect.Enabled = False
                Me.dtp_AutoTime.Enabled = False
                Me.Label3.Text = ""
            Else
                blnEdit = True
            End If
            ' Cleared only after the grid is built, so from here on, value changes count as user
            ' edits.
            blnload = False
            ' Attached after setup. Resize invalidates the whole form so BorderPaint redraws the
            ' border at the new size.
            AddHandler Me.Paint, AddressOf BorderPaint
            AddHandler Me.Resize, AddressOf Invalidate
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Loads EMPPUNCHDTL rows for the employee and range, filters them by intPunchType, copies the
    ''' visible rows into Dt_EmpPunch and lays out the paired in/out grid. It is called again by
    ''' both combos, and each call requeries the database, so unsaved grid edits are replaced.
    ''' </summary>
    Private Sub Fill_Punch_Grid()
        Try
            Using hrm As New BCLEFM.TORMENEXCommonMaster(G_ConString, "EMPPUNCHDTL", strDatabaseType, 1)
                Dt_EmpPunchAll = hrm.Execute_StoredProcedure(Me.intEmployee_id.ToString, dt_Startval, dt_Endval, 0, strDatabaseType, 0, "").Tables("Attendance_info")

            End Using
            ' Example: with intPunchType 2 and employee 15 the filter is "total_min>0 and
            ' emp_id=15", so only rows with recorded minutes remain.
            If intPunchType = 0 Then
                Dt_EmpPunchAll.DefaultView.RowFilter = "emp_id=" & Me.intEmployee_id.ToString & ""
            ElseIf intPunchType = 2 Then
                Dt_EmpPunchAll.DefaultView.RowFilter = "total_min>0 and emp_id=" & Me.intEmployee_id.ToString
            ElseIf intPunchType = 1 Then
                Dt_EmpPunchAll.DefaultView.RowFilter = "total_min=0  and emp_id=" & Me.intEmployee_id.ToString
            End If
            Dt_EmpPunch = Dt_EmpPunchAll.Clone
            Dt_EmpPunch.Columns("dev_id").DataType = GetType(String)
            ' ToTable copies the rows that pass the RowFilter into a new table, and that table
            ' becomes Dt_EmpPunch and the grid's source.
            Dt_EmpPunch = Dt_EmpPunchAll.DefaultView.ToTable

            ' Unbinding first makes the grid drop the old columns before binding the new table.
            dgv_Attendance.DataSource = Nothing
            dgv_Attendance.DataSource = Dt_EmpPunch

            ' Only enter_time, out_time, the Device combo, total_minute and Remarks receive a
            ' width and a final True argument; every other column here gets width 0. The handlers
            ' below treat column indexes 3 and 4 as the time pickers, so a change to the column
            ' layout affects them.
            dgv_Attendance.GridDateFormat = "dd/MM/yyyy"
            dgv_Attendance.CreateTextBox("punch_month", "punch_month", 0, True, False)
            dgv_Attendance.CreateTextBox("emp_id", "emp_id", 0, False, False)
            dgv_Attendance.CreateTextBox("card_no", "card_no", 0, True, False)
            dgv_Attendance.CreateDatePicker("enter_time", "In Time", 145, False, True, "dd/MM/yyyy HH:mm")
            dgv_Attendance.CreateDatePicker("out_time", "Out Time", 145, False, True, "dd/MM/yyyy HH:mm")
            dgv_Attendance.CreateTextBox("total_min", "total_min", 0, True, False)
            dgv_Attendance.CreateTextBox("att_punchdowndate", "att_punchdowndate", 0, True, False)
            dgv_Attendance.CreateTextBox("Att_PunchRecDate", "Att_PunchRecDate", 0, True, False)
            dgv_Attendance.CreateTextBox("dev_id", "dev_id", 0, True, False)
            ' Access gets trim(Dev_name) as the display expression, while other databases use the
            ' name as stored. The last argument passes the first letter of the database type.
            If strDatabaseType.ToUpper = "ACCESS" Then
                dgv_Attendance.CreateCombo("dev_id", "Device", "device_info", "trim(Dev_name)", "Dev_Code", G_ConString, "", 150, False, True, strDatabaseType.Substring(0, 1))
            Else
                dgv_Attendance.CreateCombo("dev_id", "Device", "device_info", "Dev_name", "Dev_Code", G_ConString, "", 150, False, True, strDatabaseType.Substring(0, 1))
            End If
            dgv_Attendance.CreateTextBox("dev_location", "dev_location", 0, True, False)
            dgv_Attendance.CreateTextBox("dev_direction", "dev_direction", 0, True, False)
            dgv_Attendance.CreateTextBox("punch_rawdate", "punch_rawdate", 0, True, False)
            dgv_Attendance.CreateTextBox("dev_verify", "dev_verify", 0, True, False)
            dgv_Attendance.CreateTextBox("punch_tag", "dev_id", 0, True, False)
            dgv_Attendance.CreateTextBox("aprved_tag", "dev_id", 0, True, False)
            dgv_Attendance.CreateTextBox("apl_userid", "apl_userid", 0, True, False)
            dgv_Attendance.CreateTextBox("comp_id", "comp_id", 0, True, False)
            dgv_Attendance.CreateTextBox("I_half", "I_half", 0, True, False)
            dgv_Attendance.CreateTextBox("II_half", "II_half", 0, True, False)
            dgv_Attendance.CreateTextBox("total_minute", "Total Minute", 100, True, True)
            dgv_Attendance.CreateTextBox("work_status", "work_status", 0, True, False)
            dgv_Attendance.CreateTextBox("continu_work", "work_status", 0, True, False)
            dgv_Attendance.CreateTextBox("shift_groupid", "shift_groupid", 0, True, False)
            dgv_Attendance.CreateTextBox("shift_id", "shift_id", 0, True, False)
            dgv_Attendance.CreateTextBox("break_minute", "break_minute", 0, True, False)
            dgv_Attendance.CreateTextBox("ot_minute", "ot_minute", 0, True, False)
            dgv_Attendance.CreateTextBox("shift_late_minute", "shift_late_minute", 0, True, False)
            dgv_Attendance.CreateTextBox("early_dep_minute", "early_dep_minute", 0, True, False)
            dgv_Attendance.CreateTextBox("apply_short_leave", "apply_short_leave", 0, True, False)
            dgv_Attendance.CreateTextBox("Remarks", "Remarks", 200, False, True)
            dgv_Attendance.CreateTextBox("sno", "sno", 0, True, False)
            dgv_Attendance.CreateTextBox("row_order", "row_order", 0, True, False)
            dgv_Attendance.CreateTextBox("holiday_group", "holiday_group", 0, True, False)
            dgv_Attendance.CreateTextBox("leave_group", "leave_group", 0, True, False)
            dgv_Attendance.CreateTextBox("work_id", "work_id", 0, True, False)
            dgv_Attendance.CreateTextBox("day_status", "day_status", 0, True, False)

            ' One selected row at a time, because the add, delete and edit handlers all act on
            ' CurrentRow.
            dgv_Attendance.MultiSelect = False
            dgv_Attendance.Columns("Remarks").AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
            dgv_Attendance.DefaultCellStyle.BackColor = Color.White
            dgv_Attendance.AlternatingRowsDefaultCellStyle.BackColor = Color.Bisque
            dgv_Attendance.AllowUserToResizeRows = False
            ' Header clicks never reorder the rows. Order changes only through the DefaultView
            ' sort set when a row is added.
            For Each col As DataGridViewColumn In dgv_Attendance.Columns
                col.SortMode = DataGridViewColumnSortMode.NotSortable
            Next

            ' Marks the loaded rows Unchanged, so Cancel's RejectChanges returns to exactly this
            ' state.
            Dt_EmpPunch.AcceptChanges()
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Raw-punch version of the grid: loads RAWPUNCH rows for the employee and range without a
    ''' punch-type filter. Each row is one punch whose editable time is att_punchrecdate.
    ''' </summary>
    Private Sub Fill_Grid_RawPunch()
        Try
            Using hrm As New BCLEFM.TORMENEXCommonMaster(G_ConString, "RAWPUNCH", strDatabaseType, 1)
                Dt_EmpPunchAll = hrm.Execute_StoredProcedure(Me.intEmployee_id.ToString, dt_Startval, dt_Endval, 0, strDatabaseType, 0, "").Tables("Attendance_info")

            End Using

            Dt_EmpPunch = Dt_EmpPunchAll.Clone
            Dt_EmpPunch.Columns("dev_id").DataType = GetType(String)
            ' Copies the table through its DefaultView, which has no row filter here, so every
            ' returned row becomes part of Dt_EmpPunch.
            Dt_EmpPunch = Dt_EmpPunchAll.DefaultView.ToTable

            dgv_Attendance.DataSource = Nothing
            dgv_Attendance.DataSource = Dt_EmpPunch

            dgv_Attendance.GridDateFormat = "dd/MM/yyyy"
            dgv_Attendance.CreateTextBox("punch_month", "punch_month", 0, True, False)
            dgv_Attendance.CreateTextBox("emp_id", "emp_id", 0, False, False)
            dgv_Attendance.CreateTextBox("card_number", "card_number", 0, True, False)
            dgv_Attendance.CreateTextBox("att_punchdowndate", "att_punchdowndate", 0, True, False)
            ' The only editable time in this mode. CellEndEdit checks it against the range and
            ' mirrors it into the download and raw dates.
            dgv_Attendance.CreateDatePicker("att_punchrecdate", "Punch Time", 160, False, True, "dd/MM/yyyy HH:mm")

            dgv_Attendance.CreateTextBox("dev_id", "dev_id", 0, True, False)
            If strDatabaseType.ToUpper = "ACCESS" Then
                dgv_Attendance.CreateCombo("dev_id", "Device", "device_info", "trim(Dev_name)", "Dev_Code", G_ConString, "", 200, False, True, strDatabaseType.Substring(0, 1))
            Else
                dgv_Attendance.CreateCombo("dev_id", "Device", "device_info", "Dev_name", "Dev_Code", G_ConString, "", 200, False, True, strDatabaseType.Substring(0, 1))
            End If

            dgv_Attendance.CreateTextBox("dev_location", "dev_location", 0, True, False)
            dgv_Attendance.CreateTextBox("dev_direction", "dev_direction", 0, True, False)
            dgv_Attendance.CreateTextBox("punch_rawdate", "punch_rawdate", 0, True, False)
            dgv_Attendance.CreateTextBox("dev_verify", "dev_verify", 0, True, False)
            dgv_Attendance.CreateTextBox("punch_tag", "dev_id", 0, True, False)
            dgv_Attendance.CreateTextBox("aprved_tag", "dev_id", 0, True, False)
            dgv_Attendance.CreateTextBox("apl_userid", "apl_userid", 0, True, False)
            dgv_Attendance.CreateTextBox("comp_id", "comp_id", 0, True, False)
            dgv_Attendance.CreateTextBox("punch_img", "punch_img", 0, True, False)
            dgv_Attendance.CreateTextBox("Remarks", "Remarks", 200, False, True)
            dgv_Attendance.CreateTextBox("tran_id", "", 0, True, False)
            dgv_Attendance.CreateTextBox("shift_id", "", 0, True, False)
            dgv_Attendance.CreateTextBox("dev_sno", "", 0, True, False)
            dgv_Attendance.CreateTextBox("att_status", "", 0, True, False)
            dgv_Attendance.CreateTextBox("antipass", "", 0, True, False)
            dgv_Attendance.CreateTextBox("tag_type", "tag_type", 0, True, False)

            dgv_Attendance.MultiSelect = False
            dgv_Attendance.Columns("Remarks").AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
            dgv_Attendance.DefaultCellStyle.BackColor = Color.White
            dgv_Attendance.AlternatingRowsDefaultCellStyle.BackColor = Color.Bisque
            dgv_Attendance.AllowUserToResizeRows = False
            For Each col As DataGridViewColumn In dgv_Attendance.Columns
                col.SortMode = DataGridViewColumnSortMode.NotSortable
            Next
            ' Accepted as loaded, so Cancel restores the fetched punches.
            Dt_EmpPunch.AcceptChanges()
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Loads processed daily rows from ATTENDANCE_PROCESS straight into Dt_EmpPunch and lays out
    ''' combos for work status, day status, device and shift. Save writes these rows to
    ''' finalday_attendance.
    ''' </summary>
    Private Sub Fill_AttendanceProcess_Grid()
        Try
            Using hrm As New BCLEFM.TORMENEXCommonMaster(G_ConString, "ATTENDANCE_PROCESS", strDatabaseType, 1)
                Dt_EmpPunch = hrm.Execute_StoredProcedure(Me.intEmployee_id.ToString, dt_Startval, dt_Endval, 0, strDatabaseType, 0, "").Tables("Attendance_info")

            End Using
            ' Cleared before adding so refilling never duplicates the day-status choices.
            ArrWorkDay.Clear()
            ArrWorkDay.Add("Full Day")
            ArrWorkDay.Add("Half Day")
            ArrWorkDay.Add("Qtr Day")

            dgv_Attendance.DataSource = Nothing
            dgv_Attendance.DataSource = Dt_EmpPunch

            dgv_Attendance.GridDateFormat = "dd/MM/yyyy"
            dgv_Attendance.CreateTextBox("Att_month", "punch_month", 0, True, False)
            dgv_Attendance.CreateTextBox("emp_id", "emp_id", 0, False, False)
            dgv_Attendance.CreateTextBox("card_number", "Card No", 50, True, False)
            dgv_Attendance.CreateDatePicker("enter_time", "Enter Time", 130, False, True, "dd/MM/yyyy HH:mm")
            dgv_Attendance.CreateDatePicker("out_time", "Out Time", 130, False, True, "dd/MM/yyyy HH:mm")
            ' Work-status choices come from emp_common_master rows tagged leavetype or daystatus,
            ' highest id first, and store the id in work_id.
            dgv_Attendance.CreateCombo("work_id", "Work Status", "emp_common_master", "disp_name", "id", G_ConString, "  where tag_type='leavetype' or  tag_type='daystatus' order by id desc", 100, False, True, strDatabaseType.Substring(0, 1))
            dgv_Attendance.CreateCombo("day_status", "Day Status", ArrWorkDay, 70, False, True)
            ' Unlike the punch grids, which key the device combo on Dev_Code, this one stores
            ' dev_id and leaves out devices with dev_id 0.
            dgv_Attendance.CreateCombo("dev_id", "Device", "device_info", "Dev_name", "dev_id", G_ConString, " where dev_id<>0", 100, False, True, strDatabaseType.Substring(0, 1))
            dgv_Attendance.CreateTextBox("tot_min", "Total Minute", 90, True, True)
            dgv_Attendance.CreateTextBox("punch_tag", "dev_id", 0, True, False)
            dgv_Attendance.CreateTextBox("aprved_tag", "dev_id", 0, True, False)
            dgv_Attendance.CreateTextBox("apl_userid", "apl_userid", 0, True, False)
            dgv_Attendance.CreateTextBox("comp_id", "comp_id", 0, True, False)
            dgv_Attendance.CreateTextBox("work_status", "work_status", 0, True, False)
            dgv_Attendance.CreateTextBox("continu_work", "work_status", 0, True, False)
            dgv_Attendance.CreateTextBox("shift_groupid", "shift_groupid", 0, True, False)
            ' Shift choices are limited to shift_master ids below 1000, highest first.
            dgv_Attendance.CreateCombo("shift_id", "Shift", "shift_master", "disp_name", "id", G_ConString, "  where id <1000 order by id desc", 100, True, True, strDatabaseType.Substring(0, 1))
            dgv_Attendance.CreateTextBox("break_minute", "break_minute", 0, True, False)
            dgv_Attendance.CreateTextBox("ot_minute", "OT", 70, True, True)
            dgv_Attendance.CreateTextBox("shift_late_minute", "Late Minute", 100, True, True)
            dgv_Attendance.CreateTextBox("early_dep_minute", "Early Depart.", 100, True, True)
            dgv_Attendance.CreateTextBox("apply_short_leave", "apply_short_leave", 0, True, False)
            dgv_Attendance.CreateTextBox("Remarks", "Remarks", 200, False, True)
            dgv_Attendance.CreateTextBox("row_order", "row_order", 0, False, False)

            dgv_Attendance.MultiSelect = False
            dgv_Attendance.DefaultCellStyle.BackColor = Color.White
            dgv_Attendance.AlternatingRowsDefaultCellStyle.BackColor = Color.Bisque
            For Each col As DataGridViewColumn In dgv_Attendance.Columns
                col.SortMode = DataGridViewColumnSortMode.NotSortable
            Next

            ' Accepted as loaded so Cancel can roll back to the processed values.
            Dt_EmpPunch.AcceptChanges()
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Stores the caller's employee, range, card, company and mode before InitializeComponent, so
    ''' the designer code runs with blnload already True. The defaults open punch correction with no
    ''' filter on SQL.
    ''' </summary>
    Public Sub New(ByVal intEmp_Id As Integer, ByVal strSelecteEmp As String, ByVal strCallMode As String, ByVal dt_start As Date, ByVal dt_end As Date, ByVal strCard As String, ByVal intcompId As Integer, Optional ByVal intPunch_Status As Integer = 0, Optional ByVal StrFrmType As String = "PUNCH_CORRECTION", Optional ByVal strDbType As String = "SQL")
        blnload = True
        intEmployee_id = intEmp_Id
        intCompany_id = intcompId
        strcard_No = strCard
        strSelectedEmployee = strSelecteEmp
        strCallType = strCallMode
        dt_Startval = dt_start
        dt_Endval = dt_end
        intPunchType = intPunch_Status
        strFormType = StrFrmType
        strDatabaseType = strDbType
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' The button doubles as Cancel. An edit or add relabels it "&amp;Cancel". Confirming Cancel
    ''' rolls the table back and relabels it "E&amp;xit", and the next click closes the form.
    ''' </summary>
    Private Sub btn_Exit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Exit.Click
        Try
            If btn_Exit.Text = "&Cancel" Then
                If MessageBox.Show("Are you sure to Cancel ?", "Please Confirm to Cancel.", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                    btn_Exit.Text = "E&xit"
                    ' RejectChanges drops added rows and restores deleted and edited rows to the
                    ' values accepted after the last fill.
                    Me.Dt_EmpPunch.RejectChanges()
                End If
            ElseIf btn_Exit.Text = "E&xit" Then
                Me.Close()
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Checks an edited time against the selection range and the row's other time. A rejected edit
    ''' writes back the value recorded in DateTimePic_ValueChanged and leaves at once. An accepted
    ''' edit copies the times into the punch date columns, recomputes the minutes and tags the row.
    ''' </summary>
    Private Sub dgv_Attendance_CellEndEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv_Attendance.CellEndEdit
        Try
            Dim InDt, OutDt As Date
            Dim w_in, w_out, w_tot As Integer
            ' Ignored while the grid is being built.
            If blnload = True Then Exit Sub
            ' Raw mode checks only att_punchrecdate against the range and does no minute
            ' calculation or tagging.
            If strFormType.ToUpper = "RAWPUNCH" Then
                If blnValChange = True Then
                    btn_Save.Enabled = True
                    InDt = Me.dgv_Attendance.Item("att_punchrecdate", e.RowIndex).Value
                    ' Example: with a range from the 1st to the 31st of a month, a punch on the
                    ' 1st of the next month is later than dt_Endval's date, so the recorded value
                    ' is written back.
                    If InDt.Date > dt_Endval.Date Then
                        MessageBox.Show("Enter Time can not be greater than Selection Date", "Please check...Invalid Enter Time Entry", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                        Me.dgv_Attendance.Item("att_punchrecdate", e.RowIndex).Value = vLastInDt
                        InDt = vLastInDt
                        Exit Sub
                    ElseIf InDt.Date < dt_Startval.Date Then
                        MessageBox.Show("Enter Time can not be less than Selection Date", "Please check...Invalid Enter Time Entry", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                        Me.dgv_Attendance.Item("att_punchrecdate", e.RowIndex).Value = vLastInDt
                        InDt = vLastInDt
                        Exit Sub
                    End If
                    ' When the cell at column index 4 is the one edited, the download and raw
                    ' dates are set to the new punch time so the three stay equal.
                    If Me.dgv_Attendance.CurrentCell.ColumnIndex = 4 Then

                        Me.dgv_Attendance.Item("att_punchdowndate", e.RowIndex).Value = Me.dgv_Attendance.Item("att_punchrecdate", e.RowIndex).Value
                        Me.dgv_Attendance.Item("punch_rawdate", e.RowIndex).Value = Me.dgv_Attendance.Item("att_punchrecdate", e.RowIndex).Value
                    End If
                End If
                ' Leaves before the paired-time logic and before blnAdd is cleared.
                Exit Sub
            Else
                If blnValChange = True Then
                    btn_Save.Enabled = True
                    ' A newly added row gets its out time set equal to the edited in time, so the
                    ' pair starts at zero length.
                    If Me.dgv_Attendance.CurrentCell.ColumnIndex = 3 And blnAdd = True Then
                        Me.dgv_Attendance.Item("out_time", e.RowIndex).Value = Me.dgv_Attendance.Item("enter_time", e.RowIndex).Value
                    End If
                    InDt = Me.dgv_Attendance.Item("enter_time", e.RowIndex).Value
                    OutDt = Me.dgv_Attendance.Item("out_time", e.RowIndex).Value
                    ' Range checks run in this order: in after end, out after end, in before
                    ' start, out before start. The first failure restores the recorded value and
                    ' returns.
                    If InDt.Date > dt_Endval.Date Then
                        MessageBox.Show("Enter Time can not be greater than Selection Date", "Please check...Invalid Enter Time Entry", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                        Me.dgv_Attendance.Item("enter_time", e.RowIndex).Value = vLastInDt
                        InDt = vLastInDt
                        Exit Sub
                    ElseIf OutDt.Date > dt_Endval.Date Then
                        MessageBox.Show("Out Time can not be greater than Selection Date", "Please check...Invalid Out Time Entry", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                        Me.dgv_Attendance.Item("out_time", e.RowIndex).Value = vLastOutDt
                        OutDt = vLastOutDt
                        Exit Sub

                    ElseIf InDt.Date < dt_Startval.Date Then
                        ' An in time before the range resets both in and out to the recorded in
                        ' time.
                        MessageBox.Show("Enter Time can not be less than Selection Date", "Please check...Invalid Enter Time Entry", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                        Me.dgv_Attendance.Item("enter_time", e.RowIndex).Value = vLastInDt
                        Me.dgv_Attendance.Item("out_time", e.RowIndex).Value = vLastInDt
                        InDt = vLastInDt
                        Exit Sub
                    ElseIf OutDt.Date < dt_Startval.Date Then
                        MessageBox.Show("Out Time can not be less than Selection Date", "Please check...Invalid Out Time Entry", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                        Me.dgv_Attendance.Item("out_time", e.RowIndex).Value = vLastOutDt
                        OutDt = vLastOutDt
                        Exit Sub
                    End If

                    ' On an in-time edit the download and raw dates follow the in time. If the out
                    ' time is now earlier, the in time and both dates go back to the recorded in
                    ' time. Example: in 09:00 and out 17:00, in changed to 18:00, so it is
                    ' reverted to 09:00.
                    If Me.dgv_Attendance.CurrentCell.ColumnIndex = 3 Then
                        Me.dgv_Attendance.Item("att_punchdowndate", e.RowIndex).Value = Me.dgv_Attendance.Item("enter_time", e.RowIndex).Value
                        Me.dgv_Attendance.Item("punch_rawdate", e.RowIndex).Value = Me.dgv_Attendance.Item("enter_time", e.RowIndex).Value
                        If OutDt < InDt Then
                            MessageBox.Show("Enter Time can not be greater than Out Time", "Please check...Invalid Enter Time Entry", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                            Me.dgv_Attendance.Item("enter_time", e.RowIndex).Value = vLastInDt
                            InDt = vLastInDt
                            Me.dgv_Attendance.Item("att_punchdowndate", e.RowIndex).Value = InDt
                            Me.dgv_Attendance.Item("punch_rawdate", e.RowIndex).Value = InDt
                            Exit Sub
                        End If
                    End If

                    Dim iRowInd As Integer = Me.dgv_Attendance.Item("row_order", e.RowIndex).Value
                    ' The checks below apply when either time column (index 3 or 4) was edited.
                    If Me.dgv_Attendance.CurrentCell.ColumnIndex = 4 Or Me.dgv_Attendance.CurrentCell.ColumnIndex = 3 Then


                        Dim strChk As Object
                        ' DateDiff by Day counts calendar-day boundaries crossed, not 24-hour
                        ' spans. In at 22:00 and out at 23:00 the next day gives 1 and passes; in
                        ' at 22:00 and out at 01:00 two days later gives 2, so the out time is set
                        ' back to the in time.
                        strChk = DateDiff(DateInterval.Day, InDt, OutDt)
                        If strChk > 1 Then
                            MessageBox.Show("Out Time can not be greater than 1 Day", "Please check...Invalid Out Time Entry", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                            Me.dgv_Attendance.Item("out_time", e.RowIndex).Value = Me.dgv_Attendance.Item("enter_time", e.RowIndex).Value
                        End If


                        ' Download, record and raw dates all take the out time after either time
                        ' edit.
                        Me.dgv_Attendance.Item("att_punchdowndate", e.RowIndex).Value = Me.dgv_Attendance.Item("out_time", e.RowIndex).Value
                        Me.dgv_Attendance.Item("att_punchrecdate", e.RowIndex).Value = Me.dgv_Attendance.Item("out_time", e.RowIndex).Value
                        Me.dgv_Attendance.Item("punch_rawdate", e.RowIndex).Value = Me.dgv_Attendance.Item("out_time", e.RowIndex).Value
                        ' An out time earlier than the in time is rejected unless its time of day
                        ' is exactly 00:00. Example: in 09:00 and out 08:30 on the same day is
                        ' reverted, while out 00:00 passes this check.
                        If OutDt < InDt And (OutDt.Hour <> 0 Or OutDt.Minute <> 0) Then
                            MessageBox.Show("Out Time can not be Less than Enter Time", "Please Check..Invalid Out Time Entry", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                            Me.dgv_Attendance.Item("out_time", e.RowIndex).Value = vLastOutDt
                            OutDt = vLastOutDt
                            Me.dgv_Attendance.Item("att_punchdowndate", e.RowIndex).Value = OutDt
                            Me.dgv_Attendance.Item("att_punchrecdate", e.RowIndex).Value = OutDt
                            Me.dgv_Attendance.Item("punch_rawdate", e.RowIndex).Value = OutDt
                            Exit Sub
                        ElseIf w_out > 0 Then
                            MessageBox.Show("Out Time can not be greater than Next Day Enter Time", "Please Check... Invalid Out Time Entry", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                            Me.dgv_Attendance.Item("out_time", e.RowIndex).Value = vLastOutDt
                            OutDt = vLastOutDt
                            Exit Sub
                        End If
                    End If

                    ' Both times are read again because the steps above may have rewritten the
                    ' cells.
                    InDt = Me.dgv_Attendance.Item("enter_time", e.RowIndex).Value
                    OutDt = Me.dgv_Attendance.Item("out_time", e.RowIndex).Value
                    ' Whole minutes between the two times. Example: in 09:00 and out 17:30 gives
                    ' 510.
                    Dim TotMin As Integer = DateDiff(DateInterval.Minute, InDt, OutDt)
                    ' Punch correction keeps the figure in two columns: total_minute, which the
                    ' grid shows, and total_min, which the punch-type filter tests. Attendance
                    ' mode uses tot_min.
                    If strFormType.ToUpper = "PUNCH_CORRECTION" Then
                        Me.dgv_Attendance.Item("Total_minute", e.RowIndex).Value = TotMin
                        Me.dgv_Attendance.Item("total_min", e.RowIndex).Value = TotMin
                    Else
                        Me.dgv_Attendance.Item("tot_min", e.RowIndex).Value = TotMin
                    End If

                    w_in = Me.dgv_Attendance.CurrentCell.ColumnIndex
                    w_tot = Me.dgv_Attendance.Item("Work_status", e.RowIndex).Value

                    ' A time edit tags the row "A" when it was just added and "U" when it was an
                    ' existing row.
                    If w_in = 3 Or w_in = 4 Then
                        If blnAdd = True Then
                            Me.dgv_Attendance.Rows(e.RowIndex).Cells("aprved_tag").Value = "A"
                        Else
                            Me.dgv_Attendance.Rows(e.RowIndex).Cells("aprved_tag").Value = "U"
                        End If
                    End If
                    ' Any accepted change turns the Exit button into Cancel.
                    btn_Exit.Text = "&Cancel"
                End If
            End If
            ' Reached only when no early Exit Sub was taken, so after a rejected edit blnAdd stays
            ' set for the next attempt.
            blnAdd = False
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Marks the grid dirty on any cell change once loading is over. CellEndEdit acts only after
    ''' this has been set.
    ''' </summary>
    Private Sub dgv_Attendance_CellValueChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv_Attendance.CellValueChanged
        If blnload = True Then Exit Sub
        blnValChange = True
    End Sub
    ''' <summary>
    ''' For column index 3 or 4 the editing control is taken as a DateTimePicker and its
    ''' ValueChanged is hooked, so the pre-edit times are recorded before CellEndEdit needs them. If
    ''' the control there is another type, the cast throws and the error is shown.
    ''' </summary>
    Private Sub dgv_Attendance_EditingControlShowing(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewEditingControlShowingEventArgs) Handles dgv_Attendance.EditingControlShowing
        Try
            If CInt(dgv_Attendance.CurrentCell.ColumnIndex) = 3 Or _
            CInt(dgv_Attendance.CurrentCell.ColumnIndex) = 4 Then
                DTPBox = CType(e.Control, DateTimePicker)
                AddHandler DTPBox.ValueChanged, AddressOf DateTimePic_ValueChanged
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Records the row's current in/out values, or att_punchrecdate in raw mode, as the values
    ''' CellEndEdit restores when it rejects an edit; an empty value is recorded as no date (Nothing).
    ''' </summary>
    Private Sub DateTimePic_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        Try
            If strFormType.ToUpper = "RAWPUNCH" Then
                ' The cell value passes through ToString and back into a Date, so it is parsed
                ' with the current culture. Nothing assigned to a Date gives the type's default,
                ' midnight on 01/01/0001.
                vLastInDt = IIf(IsDBNull(Me.dgv_Attendance.Item("att_punchrecdate", Me.dgv_Attendance.CurrentRow.Index).Value) = True, Nothing, Me.dgv_Attendance.Item("att_punchrecdate", Me.dgv_Attendance.CurrentRow.Index).Value.ToString())

            Else
                vLastInDt = IIf(IsDBNull(Me.dgv_Attendance.Item("enter_time", Me.dgv_Attendance.CurrentRow.Index).Value) = True, Nothing, Me.dgv_Attendance.Item("enter_time", Me.dgv_Attendance.CurrentRow.Index).Value.ToString())
                vLastOutDt = IIf(IsDBNull(Me.dgv_Attendance.Item("out_time", Me.dgv_Attendance.CurrentRow.Index).Value) = True, Nothing, Me.dgv_Attendance.Item("out_time", Me.dgv_Attendance.CurrentRow.Index).Value.ToString())

            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub
#Region "GRid Key Down & Delete Key EVENT"
    ''' <summary>
    ''' F9 adds a punch and F10 deletes the current one. Both are blocked in view mode. The
    ''' punch-correction branch builds a paired row; the other branch, taken for any other mode,
    ''' builds a raw punch row.
    ''' </summary>
    Private Sub dgv_Attendance_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dgv_Attendance.KeyDown
        Try
            If blnView = True Then Exit Sub
            If strFormType.ToUpper = "PUNCH_CORRECTION" Then
                If e.KeyCode = Windows.Forms.Keys.F9 Then
                    ' The new row copies the current row's out time into both enter_time and
                    ' out_time. Example: for a row with in 09:00 and out 13:00 the new row starts
                    ' as 13:00 to 13:00, ready for its out time to be edited.
                    Dim dnewrow As DataRow = Dt_EmpPunch.NewRow
                    ' With rows present the new row inherits employee, device, card, shift and
                    ' group values from the current row. An empty grid falls back to constructor
                    ' values and defaults.
                    If Me.dgv_Attendance.RowCount > 0 Then
                        Dim drow As DataGridViewRow = Me.dgv_Attendance.CurrentRow
                        dnewrow.Item("emp_id") = drow.Cells("emp_id").Value
                        dnewrow.Item("punch_month") = drow.Cells("punch_month").Value
                        dnewrow.Item("enter_time") = drow.Cells("out_time").Value
                        dnewrow.Item("out_time") = drow.Cells("out_time").Value
                        dnewrow.Item("dev_id") = drow.Cells("dev_id").Value
                        dnewrow.Item("punch_tag") = "Manual"
                        dnewrow.Item("aprved_tag") = "A"
                        dnewrow.Item("card_no") = drow.Cells("card_no").Value
                        dnewrow.Item("comp_id") = drow.Cells("comp_id").Value
                        dnewrow.Item("dev_location") = drow.Cells("dev_location").Value
                        dnewrow.Item("apl_userid") = drow.Cells("apl_userid").Value
                        dnewrow.Item("att_punchdowndate") = drow.Cells("att_punchdowndate").Value
                        dnewrow.Item("att_punchrecdate") = drow.Cells("enter_time").Value
                        dnewrow.Item("dev_direction") = drow.Cells("dev_direction").Value
                        dnewrow.Item("dev_verify") = drow.Cells("dev_verify").Value
                        dnewrow.Item("punch_rawdate") = drow.Cells("punch_rawdate").Value


                        ' sno is one past the table's row count, and row_order is one past the
                        ' current row's order.
                        dnewrow.Item("sno") = Dt_EmpPunch.Rows.Count + 1
                        dnewrow.Item("row_order") = drow.Cells("row_order").Value + 1
                        dnewrow.Item("total_minute") = 0
                        ' The halves, work status and work id are set to 1005, and the minute
                        ' counters start at zero.
                        dnewrow.Item("I_half") = 1005
                        dnewrow.Item("II_half") = 1005
                        dnewrow.Item("work_status") = 1005
                        dnewrow.Item("work_id") = 1005
                        dnewrow.Item("total_min") = 0
                        dnewrow.Item("shift_groupid") = drow.Cells("shift_groupid").Value
                        dnewrow.Item("holiday_group") = drow.Cells("holiday_group").Value
                        dnewrow.Item("leave_group") = drow.Cells("leave_group").Value
                        dnewrow.Item("shift_id") = drow.Cells("shift_id").Value
                        dnewrow.Item("Remarks") = drow.Cells("Remarks").Value
                        dnewrow.Item("continu_work") = drow.Cells("continu_work").Value
                        dnewrow.Item("break_minute") = drow.Cells("break_minute").Value
                        dnewrow.Item("ot_minute") = 0
                        dnewrow.Item("shift_late_minute") = 0
                        dnewrow.Item("early_dep_minute") = 0
                        dnewrow.Item("apply_short_leave") = drow.Cells("apply_short_leave").Value
                        dnewrow.Item("day_status") = "Full Day"

                    Else
                        ' Dt_Device is known to have rows because Load closes the form otherwise.
                        Dim strDevID As String = Dt_Device.Rows(Dt_Device.Rows.Count - 1)("dev_code")
                        Dim drow As DataGridViewRow = Me.dgv_Attendance.CurrentRow
                        dnewrow.Item("emp_id") = intEmployee_id
                        dnewrow.Item("punch_month") = dt_Startval
                        dnewrow.Item("enter_time") = dt_Startval
                        dnewrow.Item("out_time") = dt_Startval
                        dnewrow.Item("dev_id") = strDevID
                        dnewrow.Item("punch_tag") = "Manual"
                        dnewrow.Item("aprved_tag") = "A"
                        dnewrow.Item("card_no") = strcard_No
                        dnewrow.Item("comp_id") = intCompany_id
                        dnewrow.Item("dev_location") = 1
                        dnewrow.Item("apl_userid") = 0
                        dnewrow.Item("att_punchdowndate") = dt_Startval
                        dnewrow.Item("att_punchrecdate") = dt_Startval
                        dnewrow.Item("dev_direction") = "IN/OUT"
                        dnewrow.Item("dev_verify") = "Fp"
                        dnewrow.Item("punch_rawdate") = dt_Startval


                        dnewrow.Item("sno") = Dt_EmpPunch.Rows.Count + 1
                        dnewrow.Item("row_order") = Dt_EmpPunch.Rows.Count + 1
                        dnewrow.Item("total_minute") = 0
                        dnewrow.Item("I_half") = 1005
                        dnewrow.Item("II_half") = 1005
                        dnewrow.Item("work_status") = 1005
                        dnewrow.Item("work_id") = 1005
                        dnewrow.Item("total_min") = 0
                        dnewrow.Item("shift_groupid") = 0
                        dnewrow.Item("holiday_group") = 0
                        dnewrow.Item("leave_group") = 0
                        dnewrow.Item("shift_id") = 1
                        dnewrow.Item("Remarks") = ""
                        dnewrow.Item("continu_work") = ""
                        dnewrow.Item("break_minute") = 0
                        dnewrow.Item("ot_minute") = 0
                        dnewrow.Item("shift_late_minute") = 0
                        dnewrow.Item("early_dep_minute") = 0
                        dnewrow.Item("apply_short_leave") = ""
                        dnewrow.Item("day_status") = "Full Day"

                        ' Rows.Add appends the row. The grid is bound to the table's DefaultView,
                        ' so setting its sort to enter_time moves the new row into time order on
                        ' screen.
                        Dt_EmpPunch.Rows.Add(dnewrow)
                        Dt_EmpPunch.DefaultView.Sort = "enter_time"
                        btn_Save.Enabled = True
                        dgv_Attendance.Refresh()
                        dgv_Attendance.Focus()
                        Me.blnValChange = True
                        Me.blnAdd = True
                        btn_Exit.Text = "&Cancel"
                        ' Colours whichever row is current after the refresh, to mark the
                        ' addition.
                        Me.dgv_Attendance.Rows(Me.dgv_Attendance.CurrentRow.Index).DefaultCellStyle.BackColor = Color.LightBlue
                        Exit Sub
                    End If
                    ' Inserted into the table at the current grid row's index, then the view is
                    ' re-sorted by enter_time.
                    Me.Dt_EmpPunch.Rows.InsertAt(dnewrow, Me.dgv_Attendance.CurrentRow.Index)
                    Me.Dt_EmpPunch.DefaultView.Sort = "enter_time"
                    btn_Save.Enabled = True
                    dgv_Attendance.Refresh()
                    dgv_Attendance.Item("enter_time", Me.dgv_Attendance.CurrentRow.Index).Selected = True
                    dgv_Attendance.Focus()
                    Me.blnValChange = True
                    Me.blnAdd = True
                    btn_Exit.Text = "&Cancel"
                    Me.dgv_Attendance.Rows(Me.dgv_Attendance.CurrentRow.Index).DefaultCellStyle.BackColor = Color.LightBlue
                ElseIf e.KeyCode = Windows.Forms.Keys.F10 And Me.dgv_Attendance.Rows.Count > 0 Then
                    If MessageBox.Show("Do You Want to Remove Selected Punch", "", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                        CType(Me.dgv_Attendance.CurrentRow.DataBoundItem, DataRowView).Delete()
                        dgv_Attendance.Refresh()
                        Me.blnValChange = True
                    End If
                End If
            Else
                ' Raw-punch version of F9: the new row copies the current row's punch time and
                ' device fields, or uses the defaults and the last device when the grid is empty.
                ' It is sorted by att_punchrecdate.
                If e.KeyCode = Windows.Forms.Keys.F9 Then
                    Dim dnewrow As DataRow = Dt_EmpPunch.NewRow
                    If Me.dgv_Attendance.RowCount > 0 Then
                        Dim drow As DataGridViewRow = Me.dgv_Attendance.CurrentRow
                        dnewrow.Item("punch_month") = drow.Cells("punch_month").Value
                        dnewrow.Item("emp_id") = drow.Cells("emp_id").Value
                        dnewrow.Item("card_number") = drow.Cells("card_number").Value
                        dnewrow.Item("att_punchdowndate") = drow.Cells("att_punchdowndate").Value
                        dnewrow.Item("att_punchrecdate") = drow.Cells("att_punchrecdate").Value
                        dnewrow.Item("dev_id") = drow.Cells("dev_id").Value
                        dnewrow.Item("dev_location") = drow.Cells("dev_location").Value
                        dnewrow.Item("dev_direction") = drow.Cells("dev_direction").Value
                        dnewrow.Item("punch_rawdate") = drow.Cells("punch_rawdate").Value
                        dnewrow.Item("dev_verify") = drow.Cells("dev_verify").Value
                        dnewrow.Item("punch_tag") = "Manual"
                        dnewrow.Item("aprved_tag") = "A"
                        dnewrow.Item("apl_userid") = drow.Cells("apl_userid").Value
                        dnewrow.Item("comp_id") = drow.Cells("comp_id").Value
                        dnewrow.Item("punch_img") = drow.Cells("punch_img").Value
                        dnewrow.Item("Remarks") = drow.Cells("Remarks").Value
                        ' Rows added here always carry the tag_type "EMPLOYEE", the same tag
                        ' Save's deletes match.
                        dnewrow.Item("tag_type") = "EMPLOYEE"


                    Else
                        Dim strDevID As String = Dt_Device.Rows(Dt_Device.Rows.Count - 1)("dev_code")
                        Dim drow As DataGridViewRow = Me.dgv_Attendance.CurrentRow
                        dnewrow.Item("punch_month") = dt_Startval
                        dnewrow.Item("emp_id") = intEmployee_id
                        dnewrow.Item("card_number") = strcard_No
                        dnewrow.Item("att_punchdowndate") = dt_Startval
                        dnewrow.Item("att_punchrecdate") = dt_Startval
                        dnewrow.Item("dev_id") = strDevID
                        dnewrow.Item("dev_location") = 1
                        dnewrow.Item("dev_direction") = "IN/OUT"
                        dnewrow.Item("punch_rawdate") = dt_Startval
                        dnewrow.Item("dev_verify") = "Fp"
                        dnewrow.Item("punch_tag") = "Manual"
                        dnewrow.Item("aprved_tag") = "A"
                        dnewrow.Item("apl_userid") = 0
                        dnewrow.Item("comp_id") = intCompany_id
                        ' punch_img starts as a Single zero when there is no row to copy it from.
                        dnewrow.Item("punch_img") = Convert.ToSingle(0)
                        dnewrow.Item("Remarks") = ""
                        dnewrow.Item("tag_type") = "EMPLOYEE"
                        Dt_EmpPunch.Rows.Add(dnewrow)
                        Dt_EmpPunch.DefaultView.Sort = "att_punchrecdate"
                        btn_Save.Enabled = True
                        dgv_Attendance.Refresh()
                        dgv_Attendance.Focus()
                        Me.blnValChange = True
                        Me.blnAdd = True
                        btn_Exit.Text = "&Cancel"
                        Me.dgv_Attendance.Rows(Me.dgv_Attendance.CurrentRow.Index).DefaultCellStyle.BackColor = Color.LightBlue
                        Exit Sub
                    End If

                    Me.Dt_EmpPunch.Rows.InsertAt(dnewrow, Me.dgv_Attendance.CurrentRow.Index)
                    Me.Dt_EmpPunch.DefaultView.Sort = "att_punchrecdate"
                    btn_Save.Enabled = True
                    dgv_Attendance.Refresh()
                    dgv_Attendance.Item("att_punchrecdate", Me.dgv_Attendance.CurrentRow.Index).Selected = True
                    dgv_Attendance.Focus()
                    Me.blnValChange = True
                    Me.blnAdd = True
                    btn_Exit.Text = "&Cancel"

                    Me.dgv_Attendance.Rows(Me.dgv_Attendance.CurrentRow.Index).DefaultCellStyle.BackColor = Color.LightBlue
                ElseIf e.KeyCode = Windows.Forms.Keys.F10 And Me.dgv_Attendance.Rows.Count > 0 Then
                    If MessageBox.Show("Do You Want to Remove Selected Punch", "", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                        CType(Me.dgv_Attendance.CurrentRow.DataBoundItem, DataRowView).Delete()
                        dgv_Attendance.Refresh()
                        Me.blnValChange = True
                    End If
                End If
            End If

        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

#End Region


    ''' <summary>
    ''' Writes the grid back after confirmation. Each mode deletes the employee's stored rows for
    ''' the range and bulk-inserts the table, and the SQL text differs for SQL, ACCESS and any other
    ''' type. Whatever the outcome, the Finally block disposes the progress window and closes the
    ''' form once confirmed.
    ''' </summary>
    Private Sub btn_Save_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Save.Click
        ' Three statements (two inserts and the drop of the staging table) run together through
        ' Execute_Multiple_Tran in the Access and To_Date paths.
        Dim lstr(2) As String
        Dim tmp_str_Sql, vTmp_Name As String
        Dim blnConfirmed As Boolean
        Try
            If MessageBox.Show(ConfirmationMessage(MessageBoxMessage.Save), GetCaption(Caption.Save), MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                blnConfirmed = True
                df = New MyProgress
                df.show_data("Please Wait ...Record Saving")

                ' Staging table name for punch correction. The grid rows go there first, then get
                ' split into single punches in tran_deviceattrec.
                tmp_str_Sql = "" : vTmp_Name = Create_RandomTableName()
                If strFormType.ToUpper = "PUNCH_CORRECTION" Then
                    ' An empty grid means the employee keeps no punches in the range. Their
                    ' "EMPLOYEE" punches are deleted outright and the method leaves, and Finally
                    ' still closes the form.
                    If Me.dgv_Attendance.RowCount = 0 Then
                        ' The date text differs per dialect: SQL gets MM/dd/yyyy literals, Access
                        ' wraps yyyy/MM/dd text in cdate, and the remaining type uses To_Date with
                        ' an explicit DD-MM-YYYY HH24:MI:SS mask.
                        If strDatabaseType.ToUpper = "SQL" Then
                            strSql = "delete from tran_deviceattrec where emp_id=" & Me.intEmployee_id.ToString & " and  Att_PunchRecDate between '" & Me.dt_Startval.ToString("MM/dd/yyyy") & " 00:00:00'  and  '" & Me.dt_Endval.ToString("MM/dd/yyyy") & " 23:59:59' and tag_type='EMPLOYEE'"
                        ElseIf strDatabaseType.ToUpper = "ACCESS" Then
                            strSql = "delete from tran_deviceattrec where emp_id=" & Me.intEmployee_id.ToString & " and  cdate(Att_PunchRecDate) between  cdate('" & Me.dt_Startval.ToString("yyyy/MM/dd") & " 00:00:00')  and  cdate('" & Me.dt_Endval.ToString("yyyy/MM/dd") & " 23:59:59') and tag_type='EMPLOYEE'"
                        Else
                            strSql = "delete from tran_deviceattrec where emp_id=" & Me.intEmployee_id.ToString & " and  Att_PunchRecDate between  To_Date('" & Me.dt_Startval.ToString("dd-MM-yyyy") & " 00:00:00','DD-MM-YYYY HH24:MI:SS') and To_Date('" & Me.dt_Endval.ToString("dd-MM-yyyy") & " 23:59:59','DD-MM-YYYY HH24:MI:SS')  and tag_type='EMPLOYEE' "
                        End If
                        Using DBCreate As New BCLEFM.TORMENEXCreateDatabase(G_ConString, strDatabaseType)

                            Try
                                DBCreate.ExecuteQry(strSql, strDatabaseType)
                            Catch ex As Exception
                                MessageBox.Show(ex.Message.ToString())
                                Exit Try

                            End Try
                        End Using
                        Exit Sub
                    Else


                        ' These four columns are dropped from the table handed to BulkInsert_tran.
                        ' Removing them is permanent for this form instance, which closes after
                        ' the save.
                        Dt_EmpPunch.Columns.Remove("sno")
                        Dt_EmpPunch.Columns.Remove("row_order")
                        Dt_EmpPunch.Columns.Remove("holiday_group")
                        Dt_EmpPunch.Columns.Remove("leave_group")

                        ' AcceptChanges removes rows marked Deleted and marks the rest Unchanged,
                        ' so the table holds exactly the rows the grid shows.
                        Dt_EmpPunch.AcceptChanges()
                        If strDatabaseType.ToUpper = "SQL" Then

                            ' The delete text is stored for BulkInsert_tran. The staging table is
                            ' dropped if a table of that name exists, then recreated empty with
                            ' tran_dailyattrec's columns, because "where 1=2" matches no rows.
                            strSql = "delete from tran_deviceattrec where emp_id=" & Me.intEmployee_id.ToString & " and  Att_PunchRecDate between '" & Me.dt_Startval.ToString("MM/dd/yyyy") & " 00:00:00'  and  '" & Me.dt_Endval.ToString("MM/dd/yyyy") & " 23:59:59' and tag_type='EMPLOYEE'"
                            tmp_str_Sql = "if  exists (select * from sysobjects where name='" & vTmp_Name & "') begin drop table " & vTmp_Name & " end   select * into " & vTmp_Name & " from tran_dailyattrec where 1=2 "
                            Using DBCreate As New BCLEFM.TORMENEXCreateDatabase(G_ConString, strDatabaseType)

                                Try
                                    DBCreate.ExecuteQry(tmp_str_Sql, strDatabaseType)
                                Catch ex As Exception
                                    MessageBox.Show(ex.Message.ToString())
                                    Exit Try
                                End Try
                            End Using
                        ElseIf strDatabaseType.ToUpper = "ACCESS" Then
                            strSql = "delete from tran_deviceattrec where emp_id=" & Me.intEmployee_id.ToString & " and  cdate(Att_PunchRecDate) between  cdate('" & Me.dt_Startval.ToString("yyyy/MM/dd") & " 00:00:00')  and  cdate('" & Me.dt_Endval.ToString("yyyy/MM/dd") & " 23:59:59') and tag_type='EMPLOYEE'"
                            ' Access drops any table with that name, then builds the empty staging
                            ' copy in a separate statement.
                            If TableExist(vTmp_Name, G_ConString, "SQL") = True Then
                                Using DBCreate As New BCLEFM.TORMENEXCreateDatabase(G_ConString, strDatabaseType)
                                    Try
                                        DBCreate.ExecuteQry("DROP TABLE " & vTmp_Name & "", strDatabaseType)
                                    Catch ex As Exception
                                        MessageBox.Show(ex.Message.ToString())

                                    End Try
                                End Using
                            End If
                            tmp_str_Sql = "select * into " & vTmp_Name & " from tran_dailyattrec where 1=2"
                            Using DBCreate As New BCLEFM.TORMENEXCreateDatabase(G_ConString, strDatabaseType)
                                Try
                                    DBCreate.ExecuteQry(tmp_str_Sql, strDatabaseType)
                                Catch ex As Exception
                                    MessageBox.Show(ex.Message.ToString())
                                    Exit Try
                                End Try
                            End Using
                        Else
                            ' For the remaining type, DML_Punch is given the staging name and the
                            ' range dates in place of the statements built for the other two
                            ' types.
                            strSql = "delete from tran_deviceattrec where emp_id=" & Me.intEmployee_id.ToString & " and  Att_PunchRecDate between  To_Date('" & Me.dt_Startval.ToString("dd-MM-yyyy") & " 00:00:00','DD-MM-YYYY HH24:MI:SS') and To_Date('" & Me.dt_Endval.ToString("dd-MM-yyyy") & " 23:59:59','DD-MM-YYYY HH24:MI:SS') and tag_type='EMPLOYEE'"
                            Using Multi As New BCLEFM.TORMENEXCommonMaster(G_ConString, "PUNCH_CORRECTION", strDatabaseType, 1)
                                Multi.DML_Punch(vTmp_Name, dt_Startval.Date, dt_Endval.Date, strDatabaseType, 0)
                            End Using
                        End If

                        Using DBAgent As New BCLEFM.TORMENEXDevice(G_ConString, 0, strDatabaseType)
                            Dim int_Res As Integer
                            ' Loads the grid rows into the staging table, passing the delete
                            ' statement along. A positive result or -1 counts as success.
                            int_Res = DBAgent.BulkInsert_tran(Me.Dt_EmpPunch, vTmp_Name, strSql, strDatabaseType)
                            If int_Res > 0 Or int_Res = -1 Then
                                If strDatabaseType.ToUpper = "SQL" Then
                                    ' Each staged row becomes up to two punches: one from in_time,
                                    ' and one from out_time unless that time already exists for
                                    ' the employee in dt_Startval's month. Example: a row added by
                                    ' F9 as 13:00 to 13:00 gives one punch, because the out insert
                                    ' finds 13:00 already present. The batch ends by dropping the
                                    ' staging table.
                                    strSql = "insert into tran_deviceattrec (Punch_month,Emp_id,Card_Number,Att_PunchDownDate,Att_PunchRecDate,Dev_Id,Dev_Location,Dev_Direction,Punch_RawDate,Dev_Verify,Punch_Tag,Aprved_Tag,Apl_userid,comp_id,remarks,tag_type) " &
                                                       "select distinct  Punch_month,Emp_id,Card_Number,Att_PunchDownDate, in_time as Att_PunchRecDate,Dev_Id,Dev_Location,Dev_Direction,Punch_RawDate,Dev_Verify,Punch_Tag,Aprved_Tag,Apl_userid,comp_id,remarks,'EMPLOYEE' as tag_type from " & vTmp_Name & " where emp_id=" & Me.intEmployee_id.ToString & " and  Att_PunchRecDate between '" & dt_Startval.ToString("MM/dd/yyyy") & " 00:00:00'  and  '" & dt_Endval.ToString("MM/dd/yyyy") & " 23:59:59' " &
                                                       " insert into tran_deviceattrec (Punch_month,Emp_id,Card_Number,Att_PunchDownDate,Att_PunchRecDate,Dev_Id,Dev_Location,Dev_Direction,Punch_RawDate,Dev_Verify,Punch_Tag,Aprved_Tag,Apl_userid,comp_id,remarks,tag_type) " &
                                                       "select distinct  Punch_month,Emp_id,Card_Number,Att_PunchDownDate, out_time as Att_PunchRecDate,Dev_Id,Dev_Location,Dev_Direction,Punch_RawDate,Dev_Verify,Punch_Tag,Aprved_Tag,Apl_userid,comp_id,remarks,'EMPLOYEE' as tag_type from " & vTmp_Name & " a where a.emp_id=" & Me.intEmployee_id.ToString &
                                                       "   and  out_time not in (select Att_PunchRecDate from tran_deviceattrec b where b.emp_id=a.emp_id and month(Att_PunchRecDate)=" & Me.dt_Startval.Month.ToString & "  and  year(Att_PunchRecDate)=" & dt_Startval.Year.ToString() & "  and tag_type='EMPLOYEE'  )   drop table " & vTmp_Name & " "
                                    Using DBCreate As New BCLEFM.TORMENEXCreateDatabase(G_ConString, strDatabaseType)
                                        Try
                                            DBCreate.ExecuteQry(strSql, strDatabaseType)
                                            MessageBox.Show("Punch Updated For Selected Employee...!", "Record Save", MessageBoxButtons.OK, MessageBoxIcon.Information)
                                        Catch ex As Exception
                                            MessageBox.Show(ex.Message.ToString())
                                            Exit Try
                                        End Try
                                    End Using
                                ElseIf strDatabaseType.ToUpper = "ACCESS" Then
                                    ' Same split for Access with cdate comparisons. Unlike the SQL
                                    ' text, the duplicate check here does not filter on tag_type.
                                    lstr(0) = "insert into tran_deviceattrec (Punch_month,Emp_id,Card_Number,Att_PunchDownDate,Att_PunchRecDate,Dev_Id,Dev_Location,Dev_Direction,Punch_RawDate,Dev_Verify,Punch_Tag,Aprved_Tag,Apl_userid,comp_id,remarks,tag_type) " &
                                       "select distinct  Punch_month,Emp_id,Card_Number,Att_PunchDownDate, in_time as Att_PunchRecDate,Dev_Id,Dev_Location,Dev_Direction,Punch_RawDate,Dev_Verify,Punch_Tag,Aprved_Tag,Apl_userid,comp_id,remarks,'EMPLOYEE' as tag_type from " & vTmp_Name & " where emp_id=" & Me.intEmployee_id.ToString & " and  cdate(Att_PunchRecDate) between  cdate('" & dt_Startval.ToString("yyyy/MM/dd") & " 00:00:00')  and  cdate('" & dt_Endval.ToString("yyyy/MM/dd") & " 23:59:59') "
                                    lstr(1) = "insert into tran_deviceattrec (Punch_month,Emp_id,Card_Number,Att_PunchDownDate,Att_PunchRecDate,Dev_Id,Dev_Location,Dev_Direction,Punch_RawDate,Dev_Verify,Punch_Tag,Aprved_Tag,Apl_userid,comp_id,remarks,tag_type) " &
                                       "select distinct  Punch_month,Emp_id,Card_Number,Att_PunchDownDate, out_time as Att_PunchRecDate,Dev_Id,Dev_Location,Dev_Direction,Punch_RawDate,Dev_Verify,Punch_Tag,Aprved_Tag,Apl_userid,comp_id,remarks,'EMPLOYEE' as tag_type from " & vTmp_Name & " a where a.emp_id=" & Me.intEmployee_id.ToString &
                                       "   and  cdate(out_time) not in (select cdate(Att_PunchRecDate) from tran_deviceattrec b where b.emp_id=a.emp_id and month(b.Att_PunchRecDate)=" & Me.dt_Startval.Month.ToString & "  and  year(b.Att_PunchRecDate)=" & dt_Startval.Year.ToString() & ")  "
                                    lstr(2) = "drop table " & vTmp_Name & ""
                                    Using Multi As New BCLEFM.TORMENEXCommonMaster(G_ConString, "", strDatabaseType, 1)
                                        Try
                                            Multi.Execute_Multiple_Tran(lstr, strDatabaseType)
                                            df.Dispose()
                                            MessageBox.Show("Punch Updated For Selected Employee...!", "Record Save", MessageBoxButtons.OK, MessageBoxIcon.Information)
                                            Exit Try
                                        Catch ex As Exception
                                            MessageBox.Show(ex.Message.ToString())
                                            Exit Try
                                        End Try
                                    End Using
                                Else
                                    ' Same split for the To_Date dialect, with to_char giving the
                                    ' month and year for the duplicate check.
                                    lstr(0) = "insert into tran_deviceattrec (Punch_month,Emp_id,Card_Number,Att_PunchDownDate,Att_PunchRecDate,Dev_Id,Dev_Location,Dev_Direction,Punch_RawDate,Dev_Verify,Punch_Tag,Aprved_Tag,Apl_userid,comp_id,remarks,tag_type) " &
                                       "select distinct  Punch_month,Emp_id,Card_Number,Att_PunchDownDate, in_time as Att_PunchRecDate,Dev_Id,Dev_Location,Dev_Direction,Punch_RawDate,Dev_Verify,Punch_Tag,Aprved_Tag,Apl_userid,comp_id,remarks,'EMPLOYEE' as tag_type from " & vTmp_Name & " where emp_id=" & Me.intEmployee_id.ToString & " and  Att_PunchRecDate between  To_Date('" & dt_Startval.ToString("dd-MM-yyyy") & " 00:00:00','DD-MM-YYYY HH24:MI:SS') and To_Date('" & dt_Endval.ToString("dd-MM-yyyy") & " 23:59:59','DD-MM-YYYY HH24:MI:SS')"
                                    lstr(1) = "insert into tran_deviceattrec (Punch_month,Emp_id,Card_Number,Att_PunchDownDate,Att_PunchRecDate,Dev_Id,Dev_Location,Dev_Direction,Punch_RawDate,Dev_Verify,Punch_Tag,Aprved_Tag,Apl_userid,comp_id,remarks,tag_type) " &
                                       "select distinct  Punch_month,Emp_id,Card_Number,Att_PunchDownDate, out_time as Att_PunchRecDate,Dev_Id,Dev_Location,Dev_Direction,Punch_RawDate,Dev_Verify,Punch_Tag,Aprved_Tag,Apl_userid,comp_id,remarks,'EMPLOYEE' as tag_type from " & vTmp_Name & " a where a.emp_id=" & Me.intEmployee_id.ToString &
                                       "   and  out_time not in (select Att_PunchRecDate from tran_deviceattrec b where b.emp_id=a.emp_id and to_char(Att_PunchRecDate,'mm')=" & Me.dt_Startval.Month.ToString & "  and  to_char(Att_PunchRecDate,'yyyy')=" & dt_Startval.Year.ToString() & ")"
                                    lstr(2) = "drop table " & vTmp_Name & ""
                                    Using Multi As New BCLEFM.TORMENEXCommonMaster(G_ConString, "", strDatabaseType, 1)
                                        Try
                                            Multi.Execute_Multiple_Tran(lstr, strDatabaseType)
                                            df.Dispose()
                                            MessageBox.Show("Punch Updated For Selected Employee...!", "Record Save", MessageBoxButtons.OK, MessageBoxIcon.Information)
                                            Exit Try
                                        Catch ex As Exception
                                            MessageBox.Show(ex.Message.ToString())
                                            Exit Try
                                        End Try
                                    End Using
                                End If
                            Else
                                If Me.dgv_Attendance.RowCount = 0 Then
                                    Exit Sub
                                Else
                                    df.Dispose()
                                    MessageBox.Show("Insert Employee Punch Failed", "Try again", MessageBoxButtons.OK, MessageBoxIcon.Information)
                                End If
                            End If
                        End Using
                    End If

                ElseIf strFormType.ToUpper = "RAWPUNCH" Then
                    ' AcceptChanges drops deleted rows before the table is inserted directly into
                    ' tran_deviceattrec, with no staging table in this mode.
                    Dt_EmpPunch.AcceptChanges()
                    If strDatabaseType.ToUpper = "SQL" Then
                        strSql = "delete from tran_deviceattrec where emp_id=" & Me.intEmployee_id.ToString & " and  Att_PunchRecDate between '" & Me.dt_Startval.ToString("MM/dd/yyyy") & " 00:00:00'  and  '" & Me.dt_Endval.ToString("MM/dd/yyyy") & " 23:59:59' and tag_type='EMPLOYEE'"
                    ElseIf strDatabaseType.ToUpper = "ACCESS" Then
                        strSql = "delete from tran_deviceattrec where emp_id=" & Me.intEmployee_id.ToString & " and  cdate(Att_PunchRecDate) between cdate('" & Me.dt_Startval.ToString("yyyy/MM/dd") & " 00:00:00')  and  cdate('" & Me.dt_Endval.ToString("yyyy/MM/dd") & " 23:59:59') and tag_type='EMPLOYEE'"
                    Else
                        strSql = "delete from tran_deviceattrec where emp_id=" & Me.intEmployee_id.ToString & " and  Att_PunchRecDate between  To_Date('" & Me.dt_Startval.ToString("dd-MM-yyyy") & " 00:00:00','DD-MM-YYYY HH24:MI:SS') and To_Date('" & Me.dt_Endval.ToString("dd-MM-yyyy") & " 23:59:59','DD-MM-YYYY HH24:MI:SS') and tag_type='EMPLOYEE'"
                    End If


                    Using DBAgent As New BCLEFM.TORMENEXDevice(G_ConString, 0, strDatabaseType)
                        Dim bln_Res As Boolean
                        ' BulkInsert_tran's Integer result is turned into a Boolean, so 0 means
                        ' failure and any other value, -1 included, means success.
                        bln_Res = DBAgent.BulkInsert_tran(Me.Dt_EmpPunch, "tran_deviceattrec", strSql, strDatabaseType)
                        If bln_Res Then
                            df.Dispose()
                            MessageBox.Show("Punch Updated For Selected Employee...!", "Record Save", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        Else
                            If Me.dgv_Attendance.RowCount = 0 Then
                                Exit Sub
                            Else
                                df.Dispose()
                                MessageBox.Show("Insert Employee Punch Failed", "Try again", MessageBoxButtons.OK, MessageBoxIcon.Information)
                            End If
                        End If
                    End Using

                ElseIf strFormType.ToUpper = "ATTENDANCE_PROCESS" Then
                    ' Attendance rows are replaced in finalday_attendance. The SQL delete matches
                    ' on Att_month, while Access and the To_Date dialect match on in_time.
                    If strDatabaseType.ToUpper = "SQL" Then
                        strSql = "delete from finalday_attendance where emp_id=" & Me.intEmployee_id.ToString & " and  Att_month between '" & Me.dt_Startval.ToString("MM/dd/yyyy") & " 00:00:00'  and  '" & Me.dt_Endval.ToString("MM/dd/yyyy") & " 23:59:59'  "

                    ElseIf strDatabaseType.ToUpper = "ACCESS" Then
                        strSql = "delete from finalday_attendance where emp_id=" & Me.intEmployee_id.ToString & " and  cdate(in_time) between '" & Me.dt_Startval.ToString("yyyy/MM/dd") & " 00:00:00'  and  '" & Me.dt_Endval.ToString("yyyy/MM/dd") & " 23:59:59'  "

                    Else
                        strSql = "delete from finalday_attendance where emp_id=" & Me.intEmployee_id.ToString & " and  in_time between  To_Date('" & Me.dt_Startval.ToString("dd-MM-yyyy") & " 00:00:00','DD-MM-YYYY HH24:MI:SS') and To_Date('" & Me.dt_Endval.ToString("dd-MM-yyyy") & " 23:59:59','DD-MM-YYYY HH24:MI:SS')  "

                    End If

                    ' The column has to exist; otherwise Remove throws and the save ends in the
                    ' Catch, with Finally still closing the form.
                    Dt_EmpPunch.Columns.Remove("Employee Name")

                    Using DBAgent As New BCLEFM.TORMENEXDevice(G_ConString, 0, strDatabaseType)
                        ' BulkInsert_tran tells only success; the days written are the grid's rows.
                        If DBAgent.BulkInsert_tran(Me.Dt_EmpPunch, "finalday_attendance", strSql, strDatabaseType) Then
                            MessageBox.Show("Total " & Convert.ToUInt64(Me.Dt_EmpPunch.Rows.Count) & " Days Updated For Selected Employee...!", "Record Save", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        Else
                            MessageBox.Show("Insert Employee Attendance Failed", "Try again", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        End If
                    End Using

                End If


            End If
            ' Back to Exit after the save attempt. The confirmed save then closes the form in
            ' Finally.
            btn_Exit.Text = "E&xit"

        Catch ex As Exception
            ShowErrorMessage(ex)
        Finally
            ' Every path through this method ends here, the early Exit Sub for an empty grid and
            ' any exception too. The window closes once a confirmed save has run; answering No to
            ' the confirmation leaves it open with its edits.
            df.Dispose()
            If blnConfirmed Then Me.Close()
        End Try
    End Sub

    ''' <summary>
    ''' After confirmation, moves each row's out time to the Auto Correct picker's time on the out
    ''' date whenever the picker value is later than the row's in time placed on that date, then
    ''' recomputes total_minute. Example: picker 18:00, in 09:00, out 12:00 on day D, so out becomes
    ''' D 18:00 and total_minute 540.
    ''' </summary>
    Private Sub btn_AutoCorrect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_AutoCorrect.Click
        Dim vTime As Date
        Dim InDt, OutDt, StrLastDt As Date
        Dim i, w_tot As Integer
        Dim stroldTime, vDate As String
        Try
            If MessageBox.Show("Do You Wish To Auto Correct For Out Punch....?", "Please Confirm", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then Exit Sub
            ' vTime keeps the picker's full date as well as its time, and the comparison below
            ' uses that whole value.
            vTime = Me.dtp_AutoTime.Value
            Dim vTmpTime As Date
            For i = 0 To Me.dgv_Attendance.RowCount - 1
                vDate = ""
                w_tot = Me.dgv_Attendance.Item("total_minute", i).Value
                StrLastDt = Me.dgv_Attendance.Item("enter_time", i).Value
                ' The separating space plus the in time's HH:mm.
                stroldTime = StrLastDt.ToString(" HH:mm")
                vTmpTime = Me.dgv_Attendance.Item("out_time", i).Value
                ' The rebuilt text is parsed with CDate, which follows the current culture, so the
                ' date is written in that culture's short form.
                vDate = vTmpTime.Date.ToShortDateString()
                ' Joins the out date and the in time of day, so the test compares against the in
                ' time moved onto the out date.
                stroldTime = vDate & " " & stroldTime
                If vTime > CDate(stroldTime) Then
                    ' Hour and minute are not zero-padded, so 18:05 is written as "18:5:00". CDate
                    ' still parses it.
                    vDate = vDate & " " & vTime.Hour.ToString & ":" & vTime.Minute.ToString & ":00"
                    Me.dgv_Attendance.Item("out_time", i).Value = CDate(vDate)
                    InDt = Me.dgv_Attendance.Item("enter_time", i).Value
                    OutDt = Me.dgv_Attendance.Item("out_time", i).Value
                    ' Minutes are recomputed from the rewritten out time with the same DateDiff
                    ' rule CellEndEdit uses.
                    Me.dgv_Attendance.Item("total_minute", i).Value = DateDiff(DateInterval.Minute, InDt, OutDt)
                End If
            Next

        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Reapplies the punch filter by calling Fill_Punch_Grid, which requeries the database, so
    ''' unsaved edits in the grid are replaced. Only punch correction reacts, and not during Load.
    ''' </summary>
    Private Sub ddl_punchType_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ddl_punchType.SelectedIndexChanged
        Try
            If strFormType.ToUpper = "PUNCH_CORRECTION" Then
                If blnload = True Then Exit Sub
                intPunchType = ddl_punchType.SelectedIndex
                Fill_Punch_Grid()
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

#Region " Front End Design "
    ''' <summary>
    ''' Draws a one-pixel blue frame around the form. Width-1 and Height-1 keep the right and bottom
    ''' edges inside the drawable area.
    ''' </summary>
    Private Sub BorderPaint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs)
        Try
            Dim ctl As Control = DirectCast(sender, Control)
            If ctl.Name = Me.Name Then
                Using borderPen As New Pen(Color.Blue)
                    e.Graphics.DrawRectangle(borderPen, New Rectangle(0, 0, Me.Width - 1, Me.Height - 1))
                End Using
            End If
            GC.Collect()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Sub
    ''' <summary>
    ''' Attached to Resize in Load; it invalidates the whole form so the border is repainted at the
    ''' new size.
    ''' </summary>
    Private Sub Invalidate(ByVal sender As Object, ByVal e As System.EventArgs)
        MyBase.Invalidate()
    End Sub
    ''' <summary>
    ''' Pressing on the header label or panel starts a window drag through the title-bar messages
    ''' declared above.
    ''' </summary>
    Private Sub lbl_Header_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lbl_Header.MouseDown, pnl_Header.MouseDown
        ReleaseCapture()
        SendMessage(Handle, WM_NCLBUTTONDOWN, HT_CAPTION, 0)
    End Sub
#End Region
    ''' <summary>
    ''' Menu version of F9, with the same row building and placement. The view check is made only in
    ''' the punch-correction branch. Two defaults differ from F9 when the grid is empty:
    ''' dev_location is the text "1" and dev_verify is empty. The raw branch here sets no tag_type.
    ''' </summary>
    Private Sub NewAltNToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NewAltNToolStripMenuItem.Click
        Try
            If strFormType.ToUpper = "PUNCH_CORRECTION" Then
                If blnView = True Then Exit Sub
                Dim dnewrow As DataRow = Dt_EmpPunch.NewRow
                If Me.dgv_Attendance.RowCount > 0 Then
                    Dim drow As DataGridViewRow = Me.dgv_Attendance.CurrentRow
                    dnewrow.Item("emp_id") = drow.Cells("emp_id").Value
                    dnewrow.Item("punch_month") = drow.Cells("punch_month").Value
                    dnewrow.Item("enter_time") = drow.Cells("out_time").Value
                    dnewrow.Item("out_time") = drow.Cells("out_time").Value
                    dnewrow.Item("dev_id") = drow.Cells("dev_id").Value
                    dnewrow.Item("punch_tag") = "Manual"
                    dnewrow.Item("aprved_tag") = "A"
                    dnewrow.Item("card_no") = drow.Cells("card_no").Value
                    dnewrow.Item("comp_id") = drow.Cells("comp_id").Value
                    dnewrow.Item("dev_location") = drow.Cells("dev_location").Value
                    dnewrow.Item("apl_userid") = drow.Cells("apl_userid").Value
                    dnewrow.Item("att_punchdowndate") = drow.Cells("att_punchdowndate").Value
                    dnewrow.Item("att_punchrecdate") = drow.Cells("enter_time").Value
                    dnewrow.Item("dev_direction") = drow.Cells("dev_direction").Value
                    dnewrow.Item("dev_verify") = drow.Cells("dev_verify").Value
                    dnewrow.Item("punch_rawdate") = drow.Cells("punch_rawdate").Value


                    dnewrow.Item("sno") = Dt_EmpPunch.Rows.Count + 1
                    dnewrow.Item("row_order") = drow.Cells("row_order").Value + 1
                    dnewrow.Item("total_minute") = 0
                    dnewrow.Item("I_half") = 1005
                    dnewrow.Item("II_half") = 1005
                    dnewrow.Item("work_status") = 1005
                    dnewrow.Item("work_id") = 1005
                    dnewrow.Item("total_min") = 0
                    dnewrow.Item("shift_groupid") = drow.Cells("shift_groupid").Value
                    dnewrow.Item("holiday_group") = drow.Cells("holiday_group").Value
                    dnewrow.Item("leave_group") = drow.Cells("leave_group").Value
                    dnewrow.Item("shift_id") = drow.Cells("shift_id").Value
                    dnewrow.Item("Remarks") = drow.Cells("Remarks").Value
                    dnewrow.Item("continu_work") = drow.Cells("continu_work").Value
                    dnewrow.Item("break_minute") = drow.Cells("break_minute").Value
                    dnewrow.Item("ot_minute") = 0
                    dnewrow.Item("shift_late_minute") = 0
                    dnewrow.Item("early_dep_minute") = 0
                    dnewrow.Item("apply_short_leave") = drow.Cells("apply_short_leave").Value
                    dnewrow.Item("day_status") = "Full Day"
                Else
                    Dim strDevID As String = Dt_Device.Rows(Dt_Device.Rows.Count - 1)("dev_code")
                    Dim drow As DataGridViewRow = Me.dgv_Attendance.CurrentRow
                    dnewrow.Item("emp_id") = intEmployee_id
                    dnewrow.Item("punch_month") = dt_Startval
                    dnewrow.Item("enter_time") = dt_Startval
                    dnewrow.Item("out_time") = dt_Startval
                    dnewrow.Item("dev_id") = strDevID
                    dnewrow.Item("punch_tag") = "Manual"
                    dnewrow.Item("aprved_tag") = "A"
                    dnewrow.Item("card_no") = strcard_No
                    dnewrow.Item("comp_id") = intCompany_id
                    dnewrow.Item("dev_location") = "1"
                    dnewrow.Item("apl_userid") = 0
                    dnewrow.Item("att_punchdowndate") = dt_Startval
                    dnewrow.Item("att_punchrecdate") = dt_Startval
                    dnewrow.Item("dev_direction") = "IN/OUT"
                    dnewrow.Item("dev_verify") = ""
                    dnewrow.Item("punch_rawdate") = dt_Startval


                    dnewrow.Item("sno") = Dt_EmpPunch.Rows.Count + 1
                    dnewrow.Item("row_order") = Dt_EmpPunch.Rows.Count + 1
                    dnewrow.Item("total_minute") = 0
                    dnewrow.Item("I_half") = 1005
                    dnewrow.Item("II_half") = 1005
                    dnewrow.Item("work_status") = 1005
                    dnewrow.Item("work_id") = 1005
                    dnewrow.Item("total_min") = 0
                    dnewrow.Item("shift_groupid") = 0
                    dnewrow.Item("holiday_group") = 0
                    dnewrow.Item("leave_group") = 0
                    dnewrow.Item("shift_id") = 1
                    dnewrow.Item("Remarks") = ""
                    dnewrow.Item("continu_work") = ""
                    dnewrow.Item("break_minute") = 0
                    dnewrow.Item("ot_minute") = 0
                    dnewrow.Item("shift_late_minute") = 0
                    dnewrow.Item("early_dep_minute") = 0
                    dnewrow.Item("apply_short_leave") = ""
                    dnewrow.Item("day_status") = "Full Day"

                    Dt_EmpPunch.Rows.Add(dnewrow)
                    Dt_EmpPunch.DefaultView.Sort = "enter_time"
                    btn_Save.Enabled = True
                    dgv_Attendance.Refresh()
                    dgv_Attendance.Focus()
                    Me.blnValChange = True
                    Me.blnAdd = True
                    btn_Exit.Text = "&Cancel"
                    ' The colour is applied only when the grid shows a row to colour.
                    If dgv_Attendance.RowCount > 0 Then
                        Me.dgv_Attendance.Rows(Me.dgv_Attendance.CurrentRow.Index).DefaultCellStyle.BackColor = Color.LightBlue
                    End If
                    Exit Sub
                End If
                Me.Dt_EmpPunch.Rows.InsertAt(dnewrow, Me.dgv_Attendance.CurrentRow.Index)
                Me.Dt_EmpPunch.DefaultView.Sort = "enter_time"
                btn_Save.Enabled = True
                dgv_Attendance.Refresh()
                dgv_Attendance.Item("enter_time", Me.dgv_Attendance.CurrentRow.Index).Selected = True
                dgv_Attendance.Focus()
                Me.blnValChange = True
                Me.blnAdd = True
                btn_Exit.Text = "&Cancel"

                Me.dgv_Attendance.Rows(Me.dgv_Attendance.CurrentRow.Index).DefaultCellStyle.BackColor = Color.LightBlue
            Else
                Dim dnewrow As DataRow = Dt_EmpPunch.NewRow
                If Me.dgv_Attendance.RowCount > 0 Then
                    Dim drow As DataGridViewRow = Me.dgv_Attendance.CurrentRow
                    dnewrow.Item("punch_month") = drow.Cells("punch_month").Value
                    dnewrow.Item("emp_id") = drow.Cells("emp_id").Value
                    dnewrow.Item("card_number") = drow.Cells("card_number").Value
                    dnewrow.Item("att_punchdowndate") = drow.Cells("att_punchdowndate").Value
                    dnewrow.Item("att_punchrecdate") = drow.Cells("att_punchrecdate").Value
                    dnewrow.Item("dev_id") = drow.Cells("dev_id").Value
                    dnewrow.Item("dev_location") = drow.Cells("dev_location").Value
                    dnewrow.Item("dev_direction") = drow.Cells("dev_direction").Value
                    dnewrow.Item("punch_rawdate") = drow.Cells("punch_rawdate").Value
                    dnewrow.Item("dev_verify") = drow.Cells("dev_verify").Value
                    dnewrow.Item("punch_tag") = "Manual"
                    dnewrow.Item("aprved_tag") = "A"
                    dnewrow.Item("apl_userid") = drow.Cells("apl_userid").Value
                    dnewrow.Item("comp_id") = drow.Cells("comp_id").Value
                    dnewrow.Item("punch_img") = drow.Cells("punch_img").Value
                    dnewrow.Item("Remarks") = drow.Cells("Remarks").Value
                Else
                    Dim strDevID As String = Dt_Device.Rows(Dt_Device.Rows.Count - 1)("dev_code")
                    Dim drow As DataGridViewRow = Me.dgv_Attendance.CurrentRow
                    dnewrow.Item("punch_month") = dt_Startval
                    dnewrow.Item("emp_id") = intEmployee_id
                    dnewrow.Item("card_number") = strcard_No
                    dnewrow.Item("att_punchdowndate") = dt_Startval
                    dnewrow.Item("att_punchrecdate") = dt_Startval
                    dnewrow.Item("dev_id") = strDevID
                    dnewrow.Item("dev_location") = 1
                    dnewrow.Item("dev_direction") = "IN/OUT"
                    dnewrow.Item("punch_rawdate") = dt_Startval
                    dnewrow.Item("dev_verify") = "Fp"
                    dnewrow.Item("punch_tag") = "Manual"
                    dnewrow.Item("aprved_tag") = "A"
                    dnewrow.Item("apl_userid") = 0
                    dnewrow.Item("comp_id") = intCompany_id
                    dnewrow.Item("punch_img") = Convert.ToSingle(0)
                    dnewrow.Item("Remarks") = ""
                    Dt_EmpPunch.Rows.Add(dnewrow)
                    Dt_EmpPunch.DefaultView.Sort = "att_punchrecdate"
                    btn_Save.Enabled = True
                    dgv_Attendance.Refresh()
                    dgv_Attendance.Focus()
                    Me.blnValChange = True
                    Me.blnAdd = True
                    btn_Exit.Text = "&Cancel"
                    Me.dgv_Attendance.Rows(Me.dgv_Attendance.CurrentRow.Index).DefaultCellStyle.BackColor = Color.LightBlue
                    Exit Sub
                End If
                Me.Dt_EmpPunch.Rows.InsertAt(dnewrow, Me.dgv_Attendance.CurrentRow.Index)
                Me.Dt_EmpPunch.DefaultView.Sort = "att_punchrecdate"
                btn_Save.Enabled = True
                dgv_Attendance.Refresh()
                dgv_Attendance.Item("att_punchrecdate", Me.dgv_Attendance.CurrentRow.Index).Selected = True
                dgv_Attendance.Focus()
                Me.blnValChange = True
                Me.blnAdd = True
                btn_Exit.Text = "&Cancel"

                If Me.dgv_Attendance.RowCount > 0 Then
                    Me.dgv_Attendance.Rows(Me.dgv_Attendance.CurrentRow.Index).DefaultCellStyle.BackColor = Color.LightBlue
                End If
            End If

        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Menu version of F10: it confirms, then deletes the bound row of the current line. No mode or
    ''' view check is made here.
    ''' </summary>
    Private Sub DeleteAltDToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DeleteAltDToolStripMenuItem.Click
        Try
            If Me.dgv_Attendance.Rows.Count = 0 Then Exit Sub
            If MessageBox.Show("Do You Want to Remove Selected Punch", "Please Confirm", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                CType(Me.dgv_Attendance.CurrentRow.DataBoundItem, DataRowView).Delete()
                dgv_Attendance.Refresh()
                Me.blnValChange = True
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Exports the grid as displayed, using the form's progress label, bar and panel for feedback.
    ''' </summary>
    Private Sub btn_Export_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Export.Click
        Try
            ModGeneral.ExportData_FromGrid(Me.dgv_Attendance, "Employee Manual Punch", Me.lbl_proPer, Me.pro_Export, Me.pnl_Export)
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Switches between punch correction (index 0) and raw punches (any other index) and reloads
    ''' from the database, so Save follows the new mode and unsaved edits are replaced. It is
    ''' ignored during Load.
    ''' </summary>
    Private Sub ddl_EntryMode_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ddl_EntryMode.SelectedIndexChanged
        Try
            If Me.blnload = True Then Exit Sub
            If Me.ddl_EntryMode.SelectedIndex = 0 Then
                strFormType = "PUNCH_CORRECTION"
                Fill_Punch_Grid()

            Else
                strFormType = "RAWPUNCH"
                Fill_Grid_RawPunch()
            End If


        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub
End Class
