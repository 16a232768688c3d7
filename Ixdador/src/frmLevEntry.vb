' Runs a Windows form that enters, edits, views and deletes an employee's leave or on-duty
' records. The constructor's call type ("NEW", "MODIFY", "VIEW") and entry string decide which of
' these it does. Load fetches the join date, the leave balance grid, the taken-records grid and
' the combos, and a year and month filter then narrows the taken grid. Entering a row of the taken
' grid copies it into the editors and into shared fields (record id, previous taken days, a
' before-image table) that save, update and delete read later. Save runs Check_NegLeave before
' CheckControl, writes through BCLEFM.TORMENEXCommonMaster with one table key per operation, logs
' the outcome and calls DML_Punch for the employee.
Imports System.Runtime.InteropServices

Public Class frmLevEntry
    Dim objDataSet As DataSet
    ''' <summary>
    ''' blnDataLoad is True while grids or combos are being filled. CellEnter and the year and month
    ''' handlers exit early while it is set, so loading does not copy rows into the editors or
    ''' refilter the grid halfway through.
    ''' </summary>
    Dim blnNew, blnEdit, blnDataLoad As Boolean     'Check whether the call is for New/Edit Record, And to check whether to disable the code
    Dim strCallType, strFormHeader, strEmpName, strFormEntry As String '//Variable for Call Type ("NEW" / "MODIFY"),Header Name ,Employee Name,LeaveEntry Form Entry
    Dim _strDbType As String    'Database type
    ''' <summary>
    ''' Only row 0 is read, in the constructor: its "Employee Name" becomes the shown name and, for
    ''' the "LEAVE" entry, its "leave_group" selects which leave types Fill_All_Combo loads.
    ''' </summary>
    Dim Dt_SelectedMaster As New DataTable 'Holds the Selected record passed by the caller form
    Dim Dt_LeaveCombo As New DataTable 'Holds the Leave
    Dim Dt_ApprovalCombo As New DataTable 'Holds the Approval Name
    Dim Dt_EmpLeave_Dtl As New DataTable 'Holds the Leave Balance Detail
    Dim Dt_EmpLeave_Taken As New DataTable 'Holds the Leave / On Duty Taken
    Dim Dt_YearCombo As New DataTable 'Holds the Year
    Dim Dt_MonthCombo As New DataTable 'Holds the Month
    Dim Dt_PrvLeavetaken As New DataTable 'Holds the Previous Leave Entry Data
    Dim Dt_LeavBalance As New DataTable 'Holds the Leave Balance
    ''' <summary>
    ''' intMaxId holds the record being worked on. In new mode it is the next id from LoadMaxID,
    ''' otherwise the id of the taken-grid row last entered, and it is what IsAlreadyDate,
    ''' UpdateLeaveEntry, UpdateEmpLeave and the delete menu receive.
    ''' </summary>
    Dim intEmpID, intLeavGroup, intMaxId, intCount, i, i1 As Integer
    Dim intApproval_Id, intLeave_Id, intYear, intMonth As Integer
    ''' <summary>
    ''' Set from the "taken" cell of the entered row and zeroed by Check_NegLeave in new mode. It is
    ''' added back to the balance in the negative check and sent as pre_taken on update and after
    ''' delete.
    ''' </summary>
    Dim dec_pre_TakenLeav As Decimal 'Variable to track previous value of Taken
    Dim vDate As Date
    Dim Arr As ParamArrayAttribute
    ''' <summary>
    ''' Set only by Check_NegLeave and read by CheckControl, so Check_NegLeave must run first on
    ''' each save attempt for leave entries.
    ''' </summary>
    Dim blnNegativeBalance As Boolean

    Private Sub frmLevEntry_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' Raised for the whole load so events fired while controls are filled do nothing; it
            ' is cleared just before the final Fill_LeaveTaken.
            blnDataLoad = True
            Text = strFormHeader
            lbl_Header.Text = strFormHeader 'Set The Caption Of the Form With Selected Leave Group
            lbl_Header.Refresh()
            Lbl_EmpName.Text = strEmpName   'Setting the Employee name
            Lbl_EmpName.Refresh()

            Using Master As New BCLEFM.TORMENEXCommonMaster(G_ConString, "EMPJOINDATE", _strDbType, 1)
                Dim Dt_EmpDtl = Master.GetMasterById(intEmpID, Date.Now.Date, _strDbType).Tables("Master_info")
                ' The first column of the EMPJOINDATE row is the lower limit for both pickers, and
                ' a DBNull falls back to today. A DateTimePicker whose Value is below a new
                ' MinDate is moved up to it, so dates passed in by the constructor can be raised
                ' here.
                dtpFrom.MinDate = IIf(IsDBNull(Dt_EmpDtl.Rows(0).Item(0)), Date.Now, Dt_EmpDtl.Rows(0).Item(0)) 'No date before the Join Date of selected employee
                dtpTo.MinDate = dtpFrom.MinDate
            End Using

            ' Leave entry types show the balance grid and the leave type combo and load balances;
            ' on-duty types hide them. strBtnName names the operation in the transaction log
            ' either way.
            If strFormEntry.ToUpper = "LEAVE" Or strFormEntry.ToUpper = "LEAVEFROM_EMP" Or strFormEntry.ToUpper = "LEAVE_DELETE" Then
                dgv_LeaveBalance.Visible = True
                ddl_LeaveType.Visible = True
                lblLevType.Visible = True
                Fill_DataGrid()
                strBtnName = "Leave Entry"
            ElseIf strFormEntry.ToUpper = "ONDUTY" Or strFormEntry.ToUpper = "ONDUTYFROM_EMP" Or strFormEntry.ToUpper = "OD_DELETE" Then
                dgv_LeaveBalance.Visible = False
                ddl_LeaveType.Visible = False
                lblLevType.Visible = False
                Lbl_forPeriod.Visible = False
                strBtnName = "On Duty Entry"
            End If

            ' Loaded before the call-type branches because MODIFY and VIEW close the form when
            ' this table has no rows.
            FillGrid_LeaveTaken()   'Filling Leave Taken GridView

            If strCallType.ToUpper = "NEW" Then
                blnNew = True
                blnEdit = False

                intMaxId = LoadMaxID()      'Load New ID Number
                ' The form is cleared before Fill_All_Combo, so in new mode the combos are filled
                ' afterwards and each defaults to its first item.
                Clear_Control(Me)
                Fill_All_Combo()            'Fill Leave, Approval, Duration, Year and Month Combo
                ddl_Year.Enabled = False
                ddl_Duration.Focus()
                ' New mode has no selected record, so deleting from the right-click menu is turned
                ' off.
                DeleteToolStripMenuItem.Enabled = False    'Disable the Delete Option in Right Click

            ElseIf strCallType.ToUpper = "MODIFY" Then
                blnNew = False
                blnEdit = True
                If Dt_EmpLeave_Taken.Rows.Count = 0 And blnNew = False Then
                    MessageBox.Show("No Record Found for Selected Employee ", "Confirmation ", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    Me.Close()
                    Exit Sub
                End If

                Fill_All_Combo()            'Fill Leave, Approval, Duration, Year and Month Combo
                ' The leave type of an existing record is kept fixed while editing.
                ddl_LeaveType.Enabled = False
                dgv_LeaveTaken.Focus()
                ' The delete entry types open in MODIFY but clear blnEdit and lock the editors.
                ' btn_Save_Click then does nothing, and only the delete menu acts on the chosen
                ' row.
                If strFormEntry.ToUpper = "LEAVE_DELETE" Or strFormEntry.ToUpper = "OD_DELETE" Then
                    blnEdit = False
                    ddl_Duration.Enabled = False
                    dtpFrom.Enabled = False
                    dtpTo.Enabled = False
                    ddl_ApprovedBy.Enabled = False
                    txt_reason.Enabled = False
                    txtRemark.Enabled = False
                    btn_Save.Enabled = False
                End If
            ElseIf strCallType.ToUpper = "VIEW" Then
                If Dt_EmpLeave_Taken.Rows.Count = 0 And blnNew = False Then
                    MessageBox.Show("No Record Found for Selected Employee ", "Confirmation ", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    Me.Close()
                    Exit Sub
                End If
                Fill_All_Combo()                'Fill Leave, Approval, Duration, Year and Month Combo
                Enable_False(Me)
                ' In view mode Save stays off, while year and month stay on so the grid can still
                ' be filtered.
                btn_Save.Enabled = False
                ddl_Year.Enabled = True
                ddl_month.Enabled = True
                dgv_LeaveTaken.Focus()
                DeleteToolStripMenuItem.Enabled = False
            End If

            ' Cleared before Fill_LeaveTaken so later combo changes refilter the grid;
            ' Fill_LeaveTaken then applies the default year and month.
            blnDataLoad = False
            Fill_LeaveTaken()
            ' Paint draws the form border, and Resize invalidates the form so the border is
            ' redrawn at the new size.
            AddHandler Me.Paint, AddressOf BorderPaint
            AddHandler Me.Resize, AddressOf Invalidate

            ' The four combos switch to DropDownList style only here, after they have been filled
            ' and given their defaults.
            ddl_LeaveType.DropDownStyle = CustomComboBox.CustomDropDownStyle.DropDownList
            ddl_Year.DropDownStyle = CustomComboBox.CustomDropDownStyle.DropDownList
            ddl_month.DropDownStyle = CustomComboBox.CustomDropDownStyle.DropDownList
            ddl_Duration.DropDownStyle = CustomComboBox.CustomDropDownStyle.DropDownList

        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Returns the next id from GetMaxMasterID for the LEAVE_ENTRY key. If the call throws, the
    ''' message is shown and the function returns 0, the Integer default, because the result is
    ''' never assigned.
    ''' </summary>
    Public Function LoadMaxID() As Integer
        Using Master As New BCLEFM.TORMENEXCommonMaster(G_ConString, "LEAVE_ENTRY", _strDbType, 1)
            Try
                LoadMaxID = Master.GetMaxMasterID(_strDbType)
            Catch ex As Exception
                MessageBox.Show(ex.Message.ToString)
            End Try
        End Using
    End Function

    ''' <summary>
    ''' Loads the employee's leave balances under EMP_LEAVE_DTL and binds them to the balance grid.
    ''' CheckControl reads date_from and date_till of row 0 of this grid. Check_NegLeave reads
    ''' leave_type and balance from Dt_EmpLeave_Dtl.
    ''' </summary>
    Private Sub Fill_DataGrid()
        Try
            Using Master As New BCLEFM.TORMENEXCommonMaster(G_ConString, "EMP_LEAVE_DTL", _strDbType, 1)
                Dt_EmpLeave_Dtl = Master.GetMasterById(intEmpID, Date.Now.Date, _strDbType).Tables("Master_info")
            End Using

            ' The DataSource is cleared before the columns are created and set again afterwards,
            ' so the grid binds into the predefined columns.
            dgv_LeaveBalance.DataSource = Nothing
            dgv_LeaveBalance.CreateTextBox("leave_type", "Leave Type", 100, True, True)
            dgv_LeaveBalance.CreateTextBox("opening", "Opening", 60, True, True)
            dgv_LeaveBalance.CreateTextBox("taken", "Taken", 60, True, True)
            dgv_LeaveBalance.CreateTextBox("balance", "Balance", 60, True, True)
            dgv_LeaveBalance.CreateTextBox("date_from", "date_from", 0, True, False)
            dgv_LeaveBalance.CreateTextBox("date_till", "date_till", 0, True, False)
            dgv_LeaveBalance.CreateTextBox("for_period", "for_period", 0, True, False)

            dgv_LeaveBalance.Columns("leave_type").AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
            ' "0.00##" shows two to four decimals: 1.5 appears as 1.50 and 0.125 as 0.125.
            dgv_LeaveBalance.Columns("balance").DefaultCellStyle.Format = "0.00##"

            dgv_LeaveBalance.DataSource = Dt_EmpLeave_Dtl
            ' The period label uses for_period of row 0; with no balance rows it keeps its earlier
            ' text.
            If Dt_EmpLeave_Dtl.Rows.Count > 0 Then
                Lbl_forPeriod.Text = "Selected Period :  " + Dt_EmpLeave_Dtl.Rows(0).Item("for_period").ToString
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Reloads Dt_EmpLeave_Taken from EMP_LEAVE_TAKEN for leave types, or from EMP_ONDUTY_DTL for
    ''' on-duty types, and rebinds the taken grid. blnDataLoad is set so CellEnter raised during the
    ''' rebind is ignored. The reloaded table replaces the old one, so an earlier year or month
    ''' RowFilter is not carried over.
    ''' </summary>
    Private Sub FillGrid_LeaveTaken()
        Try
            blnDataLoad = True

            If strFormEntry.ToUpper = "LEAVE" Or strFormEntry = "LEAVEFROM_EMP" Or strFormEntry = "LEAVE_DELETE" Then
                Using Master As New BCLEFM.TORMENEXCommonMaster(G_ConString, "EMP_LEAVE_TAKEN", _strDbType, 1)
                    Dt_EmpLeave_Taken = Master.GetMasterById(intEmpID, Date.Now.Date, _strDbType).Tables("Master_info")
                End Using
            ElseIf strFormEntry.ToUpper = "ONDUTY" Or strFormEntry = "ONDUTYFROM_EMP" Or strFormEntry.ToUpper = "OD_DELETE" Then
                Using Master As New BCLEFM.TORMENEXCommonMaster(G_ConString, "EMP_ONDUTY_DTL", _strDbType, 1)
                    Dt_EmpLeave_Taken = Master.GetMasterById(intEmpID, Date.Now.Date, _strDbType).Tables("Master_info")
                End Using
            End If


            ' Cleared first so the grid drops its old binding before the reloaded table is
            ' attached.
            dgv_LeaveTaken.DataSource = Nothing
            dgv_LeaveTaken.DataSource = Dt_EmpLeave_Taken

            ' CellEnter reads back id, taken, leave_status, leave_from, leave_till, leave_type,
            ' approval, reason, remarks, start_time and end_time by name. These column names must
            ' therefore match the query results.
            dgv_LeaveTaken.CreateTextBox("id", "id", 0, True, False)
            If strFormEntry.ToUpper = "LEAVE" Or strFormEntry = "LEAVEFROM_EMP" Or strFormEntry = "LEAVE_DELETE" Then
                dgv_LeaveTaken.CreateTextBox("leave_type", "Leave Type", 100, True, True)
            ElseIf strFormEntry.ToUpper = "ONDUTY" Or strFormEntry = "ONDUTYFROM_EMP" Or strFormEntry = "OD_DELETE" Then
                dgv_LeaveTaken.CreateTextBox("leave_type", "Atten. Type", 100, True, True)
            End If
            ' Dates are shown day first as "dd/MM/yyyy"; the time columns use the 24-hour "HH:mm"
            ' format.
            dgv_LeaveTaken.CreateDatePicker("leave_from", "From Date", 100, True, True, "dd/MM/yyyy")
            dgv_LeaveTaken.CreateDatePicker("leave_till", "Till Date", 100, True, True, "dd/MM/yyyy")
            dgv_LeaveTaken.CreateTextBox("leave_status", "Duration", 100, True, True)
            dgv_LeaveTaken.CreateTextBox("reason", "reason", 0, True, False)
            dgv_LeaveTaken.CreateTextBox("remarks", "remarks", 0, True, False)
            dgv_LeaveTaken.CreateTextBox("approval", "Approved By", 150, True, True)
            dgv_LeaveTaken.CreateTextBox("lmonth", "lmonth", 0, True, False)
            dgv_LeaveTaken.CreateTextBox("lyear", "lyear", 0, True, False)
            dgv_LeaveTaken.CreateTextBox("taken", "No. of days", 100, True, True)
            dgv_LeaveTaken.CreateDatePicker("start_time", "Start Time", 0, True, False, "HH:mm")
            dgv_LeaveTaken.CreateDatePicker("end_time", "Start Time", 0, True, False, "HH:mm")

            dgv_LeaveTaken.Columns("leave_type").AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
            blnDataLoad = False
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Loads the leave types of the leave group, the approvers, the fixed durations, and the years
    ''' and months in which the employee has taken records. Each combo is reset with SelectedIndex
    ''' -1 and Items.Clear before its source is set. In new mode the first item is chosen; otherwise
    ''' the combos stay blank until a taken row is entered. blnDataLoad stays set so the year and
    ''' month handlers don't fire while sources change.
    ''' </summary>
    Private Sub Fill_All_Combo()
        Dim MyItem() As MTGCComboBoxItem
        Dim NewRow As DataRow
        Try
            blnDataLoad = True
            Dt_LeaveCombo = New DataTable
            Using Master As New BCLEFM.TORMENEXCommonMaster(G_ConString, "LEAVE_ENTRY", _strDbType, 1)
                'Leave Combo
                Dt_LeaveCombo = Master.GetMasterById(intLeavGroup, Date.Now.Date, _strDbType).Tables("Master_info")
            End Using
            ddl_LeaveType.SelectedIndex = -1
            ddl_LeaveType.Items.Clear()
            ddl_LeaveType.LoadingType = CustomComboBox.CaricamentoCombo.DataTable
            ddl_LeaveType.SourceDataString = New String(1) {"name", "id"}
            ddl_LeaveType.SourceDataTable = Dt_LeaveCombo
            If blnNew = True And ddl_LeaveType.Items.Count > 0 Then
                ddl_LeaveType.SelectedIndex = 0
            End If

            'Leave Approval Combo
            Dt_ApprovalCombo = New DataTable
            Using Master1 As New BCLEFM.TORMENEXCommonMaster(G_ConString, "LEAVE_APPROVAL", _strDbType, 1)
                Dt_ApprovalCombo = Master1.GetMaster(0, _strDbType).Tables("Master_info")
            End Using
            ddl_ApprovedBy.SelectedIndex = -1
            ddl_ApprovedBy.Items.Clear()
            ddl_ApprovedBy.LoadingType = CustomComboBox.CaricamentoCombo.DataTable
            ddl_ApprovedBy.SourceDataString = New String(1) {"name", "id"}
            ddl_ApprovedBy.SourceDataTable = Dt_ApprovalCombo
            If blnNew = True And ddl_ApprovedBy.Items.Count > 0 Then
                ddl_ApprovedBy.SelectedIndex = 0
            End If

            'Leave Duration Combo
            ReDim MyItem(3)
            ' Four duration items, indexes 0 to 3. Their texts must match the strings compared in
            ' AddLeaveEntry, UpdateLeaveEntry, Check_NegLeave and the duration and From-date
            ' handlers.
            MyItem(0) = New MTGCComboBoxItem("Full Day", "", "", "")
            MyItem(1) = New MTGCComboBoxItem("Half Day", "", "", "")
            MyItem(2) = New MTGCComboBoxItem("Qtr Day", "", "", "")
            MyItem(3) = New MTGCComboBoxItem("3/4 Day", "", "", "")

            ddl_Duration.SelectedIndex = -1
            ddl_Duration.Items.Clear()
            ddl_Duration.LoadingType = CustomComboBox.CaricamentoCombo.Manuale
            ddl_Duration.Items.AddRange(MyItem)
            If blnNew = True And ddl_Duration.Items.Count > 0 Then
                ddl_Duration.SelectedIndex = 0
            End If

            'Year Combo
            Dt_YearCombo = New DataTable
            Using Master3 As New BCLEFM.TORMENEXCommonMaster(G_ConString, "LEAVE_TAKEN_YEAR", _strDbType, 1)
                Dt_YearCombo = Master3.GetMasterById(intEmpID, Date.Now.Date, _strDbType).Tables("Master_info")
            End Using
            ddl_Year.SelectedIndex = -1
            ddl_Year.Items.Clear()
            ddl_Year.LoadingType = CustomComboBox.CaricamentoCombo.DataTable
            ddl_Year.SourceDataString = New String() {"LYear"}
            ddl_Year.SourceDataTable = Dt_YearCombo

            'Month Combo
            Dt_MonthCombo = New DataTable
            Using Master4 As New BCLEFM.TORMENEXCommonMaster(G_ConString, "LEAVE_TAKEN_MONTH", _strDbType, 1)
                Dt_MonthCombo = Master4.GetMasterById(intEmpID, Date.Now.Date, _strDbType).Tables("Master_info")
            End Using

            'To add all row
            NewRow = Dt_MonthCombo.NewRow
            ' The "All" row carries LMonth 0 and LYear 0. It survives the "or LYear=0" clause of
            ' Fill_LeaveMonth, and Fill_LeaveTaken treats month 0 as the whole year.
            NewRow("LYear") = 0
            NewRow("LMonth") = 0
            NewRow("MName") = "All"
            Dt_MonthCombo.Rows.Add(NewRow)
            SortTable(Dt_MonthCombo, "LMonth")

            ddl_month.SelectedIndex = -1
            ddl_month.Items.Clear()
            ddl_month.LoadingType = CustomComboBox.CaricamentoCombo.DataTable
            ddl_month.SourceDataString = New String() {"MName", "LMonth"}
            ddl_month.SourceDataTable = Dt_MonthCombo
            If ddl_month.Items.Count > 0 Then
                ddl_month.SelectedIndex = 0
            End If

            ' When the employee has taken records, the current year is selected, and
            ' Fill_LeaveMonth then limits the month list to that year.
            If ddl_Year.Items.Count > 0 Then
                ddl_Year.SelectedValue = Today.Date.Year
                Fill_LeaveMonth()
            End If


            blnDataLoad = False

        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub cboDuration_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ddl_Duration.SelectedIndexChanged
        'Enable/Disable date as per duration
        If blnNew Or blnEdit Then
            ' Runs only in new or edit mode. Full Day lets To differ from From, zeroes both times
            ' and locks them. Any partial day pins To to From and opens the time pickers with
            ' equal start and end, which still passes CheckControl's start-before-end test. The
            ' string literals are converted to Date by the language.
            If ddl_Duration.Text.Trim = "Full Day" Then
                dtpTo.Enabled = True
                dtp_StartTime.Value = "01/01/1900 00:00"
                dtp_EndTime.Value = "01/01/1900 00:00"
                dtp_StartTime.Enabled = False
                dtp_EndTime.Enabled = False
            Else
                dtpTo.Value = dtpFrom.Value
                dtpTo.Enabled = False
                dtp_StartTime.Enabled = True
                dtp_EndTime.Enabled = True
                dtp_StartTime.Value = "01/01/1900 10:30"
                dtp_EndTime.Value = "01/01/1900 10:30"
            End If

        End If
    End Sub

    ''' <summary>
    ''' Returns True only when every check passes. Each Exit Function leaves the result at its
    ''' default False, and an exception is shown and also yields False. Checks stop at the first
    ''' failure: required combos, date order, time order, four IsAlreadyDate calls with different
    ''' mode strings, then, for leave types, the balance period, the negative flag and
    ''' VALIDATE_WO_HO.
    ''' </summary>
    Public Function CheckControl() As Boolean
        Try
            ep.BlinkStyle = ErrorBlinkStyle.AlwaysBlink

            'Check first the control one by one upto the last
            'If false then show the error message with relative textbox and exit from the sub by making the focus on that particular control
            If IsFieldFilled(ddl_Duration, ep, "Duration is Required !", "Require!") = False Then Exit Function
            If IsFieldFilled(ddl_ApprovedBy, ep, "Approved by is Required!", "Require!") = False Then Exit Function
            ' Leave type is required only when the entry is exactly "LEAVE", not for the other
            ' leave entry strings.
            If strFormEntry.ToUpper = "LEAVE" Then
                If IsFieldFilled(ddl_LeaveType, ep, "Leave Type is Required !", "Require!") = False Then Exit Function
            End If
            ' Only the date parts are compared, so a single-day range passes.
            If dtpFrom.Value.Date > dtpTo.Value.Date Then
                MessageBox.Show("Sorry... Invalid date selection", "Verify date", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Function
            End If
            ' Only the time of day is compared; after Full Day both times are equal and the check
            ' passes.
            If dtp_StartTime.Value.TimeOfDay > dtp_EndTime.Value.TimeOfDay Then
                MessageBox.Show("Sorry... Start Time can't be greater than End time", "Verify date", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Function
            End If

            Using Master1 As New BCLEFM.TORMENEXCommonMaster(G_ConString, "LEAVE_ENTRY", _strDbType, 1)
                ' Each call passes intMaxId, the employee and the range. The first call passes
                ' date parts only, and the later calls pass the picker values including their
                ' time.
                If Master1.IsAlreadyDate(intMaxId, intEmpID, "leave_from", dtpFrom.Value.Date, dtpTo.Value.Date, _strDbType) = True Then
                    MessageBox.Show("Sorry... Employee Already Leave or On Duty have assigned in this date", "Duplicate Assignment", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Exit Function
                End If
            End Using

            Using Master1 As New BCLEFM.TORMENEXCommonMaster(G_ConString, "LEAVE_ENTRY", _strDbType, 1)
                If Master1.IsAlreadyDate(intMaxId, intEmpID, "leave_till", dtpFrom.Value, dtpTo.Value.Date, _strDbType) = True Then
                    MessageBox.Show("Sorry... Employee Already Leave or On Duty have assigned in this date", "Duplicate Assignment", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Exit Function
                End If
            End Using

            Using Master1 As New BCLEFM.TORMENEXCommonMaster(G_ConString, "LEAVE_ENTRY", _strDbType, 1)
                If Master1.IsAlreadyDate(intMaxId, intEmpID, "validate_from", dtpFrom.Value, dtpTo.Value, _strDbType) = True Then
                    MessageBox.Show("Sorry... Employee Already Leave or On Duty have assigned in this date", "Duplicate Assignment", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Exit Function
                End If
            End Using

            Using Master1 As New BCLEFM.TORMENEXCommonMaster(G_ConString, "LEAVE_ENTRY", _strDbType, 1)
                If Master1.IsAlreadyDate(intMaxId, intEmpID, "validate_till", dtpFrom.Value, dtpTo.Value, _strDbType) = True Then
                    MessageBox.Show("Sorry... Employee Already Leave or On Duty have assigned in this date", "Duplicate Assignment", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Exit Function
                End If
            End Using


            If strFormEntry.ToUpper = "LEAVE" Or strFormEntry.ToUpper = "LEAVEFROM_EMP" Or strFormEntry.ToUpper = "LEAVE_DELETE" Then
                ' The allowed period comes from row 0 of the balance grid; with no balance rows
                ' the cell access throws, and the catch turns that into False.
                Dim fromDate As Date = CDate(dgv_LeaveBalance.Item("date_from", 0).Value)
                Dim tillDate As Date = CDate(dgv_LeaveBalance.Item("date_till", 0).Value)
                If dtpFrom.Value.Date < fromDate Or dtpTo.Value.Date > tillDate Then
                    MessageBox.Show("Sorry... Leave date should be between selected period", "Verify date", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Exit Function
                End If

                ' The flag was set by Check_NegLeave just before btn_Save_Click called
                ' CheckControl.
                If blnNegativeBalance = True Then
                    MessageBox.Show("Sorry... Negative Leave not allowed", "Validation", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Exit Function
                End If

                Using Master1 As New BCLEFM.TORMENEXCommonMaster(G_ConString, "LEAVE_ENTRY", _strDbType, 1)
                    If Master1.IsAlreadyDate(intMaxId, intEmpID, "VALIDATE_WO_HO", dtpFrom.Value, dtpTo.Value, _strDbType) = True Then
                        MessageBox.Show("Sorry... Leave is not allowed on Weekly Off or Holiday", "Validation", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        Exit Function
                    End If
                End Using
            End If

            CheckControl = True
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Function

    ''' <summary>
    ''' Turns the texts shown in the approver and leave type combos into ids by matching the name
    ''' column of the combo tables. Single quotes are doubled for the Select expression, so text
    ''' ab'c becomes name='ab''c'.
    ''' </summary>
    Private Sub Get_Master_Id()
        Dim rowArray() As DataRow
        Try
            'To Get the Master Id of the Approval Name
            rowArray = Dt_ApprovalCombo.Select("name='" & ddl_ApprovedBy.Text.Trim.Replace("'", "''") & "'")
            ' When no row matches, intApproval_Id keeps its earlier value; with duplicate names
            ' the first row wins. The same holds for intLeave_Id below.
            If rowArray.Length > 0 Then
                intApproval_Id = Integer.Parse(rowArray(0).Item("id"))
            End If

            If strFormEntry.ToUpper = "LEAVE" Or strFormEntry.ToUpper = "LEAVEFROM_EMP" Or strFormEntry.ToUpper = "LEAVE_DELETE" Then
                'To Get the Master Id of the Leave
                rowArray = Dt_LeaveCombo.Select("name='" & ddl_LeaveType.Text.Trim.Replace("'", "''") & "'")
                If rowArray.Length > 0 Then
                    intLeave_Id = Integer.Parse(rowArray(0).Item("id"))
                End If
            End If

        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Builds one row in the empty dataset from GetNewMasterDS for LEAVE_ENTRY and inserts it with
    ''' AddMaster. It returns True only on success. A False from AddMaster is turned into an
    ''' exception, so the catch shows it, logs "Failed" and leaves the result False.
    ''' </summary>
    Public Function AddLeaveEntry() As Boolean
        Try
            ' Ids are resolved from the combo texts before the row is built.
            Get_Master_Id()
            Using Master As New BCLEFM.TORMENEXCommonMaster(G_ConString, "LEAVE_ENTRY", _strDbType, 1)
                objDataSet = Master.GetNewMasterDS
                Dim NewRow As DataRow
                NewRow = objDataSet.Tables("Master_info").NewRow
                ' The id is fetched again at save time rather than reused from load, and is kept
                ' in intMaxId.
                intMaxId = LoadMaxID()
                NewRow("id") = intMaxId
                NewRow("employee_id") = intEmpID
                If strFormEntry.ToUpper = "LEAVE" Or strFormEntry.ToUpper = "LEAVEFROM_EMP" Then
                    NewRow("leave_id") = intLeave_Id
                    NewRow("leave_group") = intLeavGroup
                ElseIf strFormEntry.ToUpper = "ONDUTY" Or strFormEntry.ToUpper = "ONDUTYFROM_EMP" Then
                    ' On-duty rows use a fixed leave_id and group 0 instead of the combo values.
                    NewRow("leave_id") = 1006
                    NewRow("leave_group") = 0
                End If

                NewRow("leave_status") = Trim(ddl_Duration.Text)
                If ddl_Duration.Text.Trim.ToUpper = "FULL DAY" Then
                    ' Full Day counts both end days: From on day 10 and To on day 12 gives
                    ' DateDiff from day 10 to day 13, which is 3. Partial days store a fixed
                    ' fraction with leave_till equal to leave_from, and an unknown duration text
                    ' stores 0.
                    NewRow("taken") = DateDiff(DateInterval.Day, dtpFrom.Value.Date, DateAdd(DateInterval.Day, 1, dtpTo.Value.Date))
                    NewRow("leave_till") = dtpTo.Value.Date
                ElseIf ddl_Duration.Text.Trim.ToUpper = "HALF DAY" Then
                    NewRow("taken") = 0.5
                    NewRow("leave_till") = dtpFrom.Value.Date
                ElseIf ddl_Duration.Text.Trim.ToUpper = "QTR DAY" Then
                    NewRow("taken") = 0.25
                    NewRow("leave_till") = dtpFrom.Value.Date
                ElseIf ddl_Duration.Text.Trim.ToUpper = "3/4 DAY" Then
                    NewRow("taken") = 0.75
                    NewRow("leave_till") = dtpFrom.Value.Date
                Else
                    NewRow("taken") = 0
                    NewRow("leave_till") = dtpFrom.Value.Date
                End If
                NewRow("leave_from") = dtpFrom.Value.Date
                ' Every entry saved here is marked "A", with the approver id from Get_Master_Id.
                NewRow("is_approved") = "A"

                NewRow("approval_id") = intApproval_Id
                NewRow("reason") = Trim(txt_reason.Text.Trim)
                NewRow("remarks") = Trim(txtRemark.Text.Trim)
                NewRow("start_time") = dtp_StartTime.Value
                NewRow("end_time") = dtp_EndTime.Value

                objDataSet.Tables("Master_info").Rows.Add(NewRow)

                ' On success the inserted table goes to Transaction_log; on failure the thrown
                ' message reaches the catch's "Failed" log.
                If Master.AddMaster(objDataSet, _strDbType) = False Then
                    If strFormEntry.ToUpper = "LEAVE" Or strFormEntry.ToUpper = "LEAVEFROM_EMP" Or strFormEntry.ToUpper = "LEAVE_DELETE" Then
                        Throw New Exception("Insert Leave Assignment Failed")
                    ElseIf strFormEntry.ToUpper = "ONDUTY" Or strFormEntry.ToUpper = "ONDUTYFROM_EMP" Or strFormEntry.ToUpper = "OD_DELETE" Then
                        Throw New Exception("Insert On Duty Assignment Failed")
                    End If
                Else
                    AddLeaveEntry = True
                    Transaction_log(intEmpID, strCallType, strBtnName, Me.Name.ToString, "Success", "", objDataSet.Tables("Master_info"), Nothing, Nothing, _strDbType)
                End If
            End Using
        Catch ex As Exception
            ShowErrorMessage(ex)
            Transaction_log(intEmpID, strCallType, strBtnName, Me.Name.ToString, "Failed", ex.Message.ToString, objDataSet.Tables("Master_info"), Nothing, Nothing, _strDbType)
        End Try
    End Function

    ''' <summary>
    ''' Uses the same row layout as AddLeaveEntry but is keyed by intMaxId from the entered row and
    ''' written with UpdateMaster. It also sends pre_taken and logs Dt_PrvLeavetaken as the
    ''' before-image next to the new row.
    ''' </summary>
    Public Function UpdateLeaveEntry() As Boolean
        Try
            Get_Master_Id()
            Using Master As New BCLEFM.TORMENEXCommonMaster(G_ConString, "LEAVE_ENTRY", _strDbType, 1)
                objDataSet = Master.GetNewMasterDS

                Dim NewRow As DataRow
                NewRow = objDataSet.Tables("Master_info").NewRow
                NewRow("id") = intMaxId
                NewRow("employee_id") = intEmpID

                ' leave_id and leave_group are set only for the exact "LEAVE" and "ONDUTY"
                ' entries.
                If strFormEntry.ToUpper = "LEAVE" Then
                    NewRow("leave_id") = intLeave_Id
                    NewRow("leave_group") = intLeavGroup
                ElseIf strFormEntry.ToUpper = "ONDUTY" Then
                    NewRow("leave_id") = 1006
                    NewRow("leave_group") = 0
                End If

                NewRow("leave_status") = Trim(ddl_Duration.Text)
                If ddl_Duration.Text.Trim.ToUpper = "FULL DAY" Then
                    NewRow("taken") = DateDiff(DateInterval.Day, dtpFrom.Value.Date, DateAdd(DateInterval.Day, 1, dtpTo.Value.Date))
                    NewRow("leave_till") = dtpTo.Value.Date
                ElseIf ddl_Duration.Text.Trim.ToUpper = "HALF DAY" Then
                    NewRow("taken") = 0.5
                    NewRow("leave_till") = dtpFrom.Value.Date
                ElseIf ddl_Duration.Text.Trim.ToUpper = "QTR DAY" Then
                    NewRow("taken") = 0.25
                    NewRow("leave_till") = dtpFrom.Value.Date
                ElseIf ddl_Duration.Text.Trim.ToUpper = "3/4 DAY" Then
                    NewRow("taken") = 0.75
                    NewRow("leave_till") = dtpFrom.Value.Date
                Else
                    NewRow("taken") = 0
                    NewRow("leave_till") = dtpFrom.Value.Date
                End If
                NewRow("leave_from") = dtpFrom.Value.Date
                NewRow("is_approved") = "A"

                NewRow("approval_id") = intApproval_Id
                NewRow("reason") = Trim(txt_reason.Text.Trim)
                NewRow("remarks") = Trim(txtRemark.Text.Trim)
                ' The taken value of the record before editing, captured by CellEnter.
                NewRow("pre_taken") = dec_pre_TakenLeav
                NewRow("start_time") = dtp_StartTime.Value
                NewRow("end_time") = dtp_EndTime.Value

                objDataSet.Tables("Master_info").Rows.Add(NewRow)
                If Master.UpdateMaster(objDataSet, _strDbType) = False Then
                    If strFormEntry.ToUpper = "LEAVE" Or strFormEntry.ToUpper = "LEAVEFROM_EMP" Or strFormEntry.ToUpper = "LEAVE_DELETE" Then
                        Throw New Exception("Update Leave Assignment Failed")
                    ElseIf strFormEntry.ToUpper = "ONDUTY" Or strFormEntry.ToUpper = "ONDUTYFROM_EMP" Or strFormEntry.ToUpper = "OD_DELETE" Then
                        Throw New Exception("Update On Duty Assignment Failed")
                    End If
                Else
                    UpdateLeaveEntry = True
                    Transaction_log(intEmpID, strCallType, strBtnName, Me.Name.ToString, "Success", "", objDataSet.Tables("Master_info"), Dt_PrvLeavetaken, Nothing, _strDbType)
                End If
            End Using
        Catch ex As Exception
            ShowErrorMessage(ex)
            Transaction_log(intEmpID, strCallType, strBtnName, Me.Name.ToString, "Failed", ex.Message.ToString, objDataSet.Tables("Master_info"), Dt_PrvLeavetaken, Nothing, _strDbType)
        End Try
    End Function

    ''' <summary>
    ''' Works out whether saving would take a leave balance below zero and stores the answer in
    ''' blnNegativeBalance. Example: balance 2, and an edited 1-day record becomes a 3-day Full Day,
    ''' giving 2 + 1 - 3 = 0, which is allowed; a 4-day range would give -1 and be refused.
    ''' </summary>
    Private Sub Check_NegLeave()
        Try
            Dim dleaveToTake, decCLeave As Decimal
            Dim dtLevBal, dtCopyTable As DataTable

            If ddl_Duration.Text.Trim.ToUpper = "FULL DAY" Then
                dleaveToTake = DateDiff(DateInterval.Day, dtpFrom.Value.Date, DateAdd(DateInterval.Day, 1, dtpTo.Value.Date))
            ElseIf ddl_Duration.Text.Trim.ToUpper = "HALF DAY" Then
                dleaveToTake = 0.5
            ElseIf ddl_Duration.Text.Trim.ToUpper = "QTR DAY" Then
                dleaveToTake = 0.25
            ElseIf ddl_Duration.Text.Trim.ToUpper = "3/4 DAY" Then
                dleaveToTake = 0.75
            Else
                dleaveToTake = 0
            End If

            ' A new entry has no earlier taken days to add back.
            If blnNew Then
                dec_pre_TakenLeav = 0
            End If

            ' The filter is set on a copy's DefaultView, so the view of Dt_EmpLeave_Dtl bound to
            ' the balance grid stays unfiltered. A leave type not found in the balances counts as
            ' balance 0.
            dtCopyTable = Dt_EmpLeave_Dtl.Copy
            dtCopyTable.DefaultView.RowFilter = "leave_type ='" & ddl_LeaveType.Text.Trim.Replace("'", "''") & "'"
            dtLevBal = dtCopyTable.DefaultView.ToTable
            If dtLevBal.Rows.Count > 0 Then
                decCLeave = dtLevBal.Rows(0).Item("balance")
            Else
                decCLeave = 0
            End If
            ' The old days of the record are added back so an edited record is not counted twice.
            decCLeave = decCLeave + dec_pre_TakenLeav
            Dim tempLeave As Decimal = decCLeave - dleaveToTake

            Dim blnCheck As Boolean

            ' Get_Master_Id runs first so intLeave_Id matches the current leave type text.
            Get_Master_Id()
            Using master As New BCLEFM.TORMENEXCommonMaster(G_ConString, "", _strDbType, 1)
                blnCheck = master.bln_Negative_Allowed(intLeavGroup, intLeave_Id, _strDbType)
            End Using

            ' When bln_Negative_Allowed returns False, a zero or positive remainder clears the
            ' flag and a negative one sets it; otherwise the balance is not checked.
            If blnCheck = False Then
                Select Case tempLeave
                    Case 0
                        blnNegativeBalance = False
                        Exit Sub
                    Case Is > 0
                        blnNegativeBalance = False
                        Exit Sub
                    Case Is < 0
                        blnNegativeBalance = True
                        Exit Sub
                End Select
            Else
                blnNegativeBalance = False
            End If

        Catch ex As Exception
            ' An error sets the flag, so a failed check blocks the save.
            blnNegativeBalance = True
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub btn_Save_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Save.Click
        Try
            ' Must run before CheckControl, which reads the flag it sets.
            If strFormEntry.ToUpper = "LEAVE" Or strFormEntry.ToUpper = "LEAVEFROM_EMP" Or strFormEntry.ToUpper = "LEAVE_DELETE" Then
                Check_NegLeave()
            End If

            If CheckControl() = False Then Exit Sub

            ' New mode confirms, inserts, reruns DML_Punch and closes. Edit mode requires taken
            ' rows, confirms, updates, refreshes the grids and closes. In the delete entry modes
            ' both flags are False and nothing happens.
            If blnNew = True Then
                If MessageBox.Show(ConfirmationMessage(MessageBoxMessage.Save), GetCaption(Caption.Save), MessageBoxButtons.YesNo, MessageBoxIcon.Question) = System.Windows.Forms.DialogResult.Yes Then
                    If AddLeaveEntry() = True Then
                        Try
                            Dim bln As Boolean
                            ' DML_Punch is called for the employee from the From date up to today.
                            ' A failure here is only shown, and the save is still reported as
                            ' done.
                            Using Master As New BCLEFM.TORMENEXCommonMaster(G_ConString, "ATTENDANCE_PROCESS_BYID", _strDbType, 1)
                                bln = Master.DML_Punch(intEmpID, dtpFrom.Value.Date, Now.Date, _strDbType, 0)
                            End Using
                        Catch ex As Exception
                            MsgBox(ex.Message)
                        End Try

                        MessageBox.Show(ResultMessage(MessageBoxMessage.Save), GetCaption(Caption.Save), MessageBoxButtons.OK, MessageBoxIcon.Information)
                        Me.Close()
                    Else
                        MessageBox.Show("Error during Save Process !", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    End If
                    Exit Sub
                End If
            ElseIf blnEdit Then
                ' Guards against updating when the employee has no taken rows to pick from.
                If Dt_EmpLeave_Taken.Rows.Count = 0 Then
                    MessageBox.Show("Sorry no record found to Save !", "Require", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    Exit Sub
                End If

                If MessageBox.Show(ConfirmationMessage(MessageBoxMessage.Update), GetCaption(Caption.Update), MessageBoxButtons.YesNo, MessageBoxIcon.Question) = System.Windows.Forms.DialogResult.Yes Then
                    If UpdateLeaveEntry() = True Then
                        Try
                            Dim bln As Boolean
                            Using Master As New BCLEFM.TORMENEXCommonMaster(G_ConString, "ATTENDANCE_PROCESS_BYID", _strDbType, 1)
                                bln = Master.DML_Punch(intEmpID, dtpFrom.Value.Date, Now.Date, _strDbType, 0)
                            End Using
                        Catch ex As Exception
                            MsgBox(ex.Message)
                        End Try

                        ' The balance grid is reloaded only for the exact "LEAVE" entry.
                        If strFormEntry.ToUpper = "LEAVE" Then
                            Fill_DataGrid()
                        End If
                        FillGrid_LeaveTaken()
                        MessageBox.Show(ResultMessage(MessageBoxMessage.Update), GetCaption(Caption.Update), MessageBoxButtons.OK, MessageBoxIcon.Information)
                        Me.Close()
                    Else
                        MessageBox.Show("Error during Update Process !", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    End If
                End If
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub btn_Exit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Exit.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' blnDataLoad is set before InitializeComponent so handlers raised while the designer builds
    ''' controls exit early.
    ''' </summary>
    Public Sub New()

        ' This call is required by the designer.
        blnDataLoad = True
        InitializeComponent()

    End Sub

    ''' <summary>
    ''' Stores the call parameters in the fields Load reads. Fields are assigned before
    ''' InitializeComponent and picker values only after it, because the controls exist only once it
    ''' has run. Setting dtpFrom here raises ValueChanged, but blnNew and blnEdit are still False,
    ''' so dtpTo is not overwritten.
    ''' </summary>
    Public Sub New(ByVal CallType As String, ByVal frmHeaderName As String, Optional ByVal intMst_Id As Integer = 0, _
                   Optional ByVal Dt_Selected_Record As DataTable = Nothing, Optional ByVal FORMENTRY As String = "LEAVE", _
                   Optional ByVal start_date As Date = Nothing, Optional ByVal End_date As Date = Nothing, Optional ByVal strSelectedEmpNm As String = "", _
                   Optional ByVal intLeaveGrp_Id As Integer = 0, Optional ByVal strDbType As String = "SQL")

        Me.strCallType = CallType
        Me.intEmpID = intMst_Id
        Me._strDbType = strDbType
        Me.Dt_SelectedMaster = Dt_Selected_Record
        Me.strFormEntry = FORMENTRY
        Me.strFormHeader = frmHeaderName

        ' A passed table with rows must have an "Employee Name" column, and also "leave_group"
        ' when the entry is "LEAVE".
        If Not Me.Dt_SelectedMaster Is Nothing Then ''//Checking whether Nothing is passed form caller form 
            If Dt_SelectedMaster.Rows.Count > 0 Then
                If strFormEntry.ToUpper = "LEAVE" Then
                    intLeavGroup = Dt_Selected_Record.Rows(0).Item("leave_group")
                End If
                strEmpName = Dt_Selected_Record.Rows(0).Item("Employee Name")
            End If
        End If
        blnDataLoad = True
        InitializeComponent()
        ' The "_EMP" entries take their dates, name and leave group from the arguments; the delete
        ' entries take only name and group.
        If strFormEntry.ToUpper = "LEAVEFROM_EMP" Or strFormEntry.ToUpper = "ONDUTYFROM_EMP" Then
            dtpFrom.Value = start_date
            dtpTo.Value = End_date
            strEmpName = strSelectedEmpNm
            intLeavGroup = intLeaveGrp_Id
        End If
        If strFormEntry.ToUpper = "LEAVE_DELETE" Or strFormEntry.ToUpper = "OD_DELETE" Then
            intLeavGroup = intLeaveGrp_Id
            strEmpName = strSelectedEmpNm
        End If
    End Sub

    ''' <summary>
    ''' Copies the entered row of the taken grid into the editors and into intMaxId,
    ''' dec_pre_TakenLeav and Dt_PrvLeavetaken. Update, delete and the negative check read these
    ''' fields.
    ''' </summary>
    Private Sub dgv_LeaveTaken_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) _
       Handles dgv_LeaveTaken.CellEnter
        Try
            ' Skipped while loading and in new mode, so moving through rows cannot overwrite an
            ' entry being created.
            If blnDataLoad Or blnNew Then
                Exit Sub
            End If
            ' DBNull cells fall back to id 0, taken 0, empty text or a fixed early date.
            intMaxId = IIf(IsDBNull(dgv_LeaveTaken.Item("id", e.RowIndex).Value), 0, dgv_LeaveTaken.Item("id", e.RowIndex).Value)
            dec_pre_TakenLeav = IIf(IsDBNull(dgv_LeaveTaken.Item("taken", e.RowIndex).Value), 0, dgv_LeaveTaken.Item("taken", e.RowIndex).Value)
            ddl_Duration.Text = IIf(IsDBNull(dgv_LeaveTaken.Item("leave_status", e.RowIndex).Value), "", dgv_LeaveTaken.Item("leave_status", e.RowIndex).Value)
            dtpFrom.Value = IIf(IsDBNull(dgv_LeaveTaken.Item("leave_from", e.RowIndex).Value), "01/01/1900", dgv_LeaveTaken.Item("leave_from", e.RowIndex).Value)
            dtpTo.Value = IIf(IsDBNull(dgv_LeaveTaken.Item("leave_till", e.RowIndex).Value), "01/01/1900", dgv_LeaveTaken.Item("leave_till", e.RowIndex).Value)
            ddl_LeaveType.Text = IIf(IsDBNull(dgv_LeaveTaken.Item("leave_type", e.RowIndex).Value), "", dgv_LeaveTaken.Item("leave_type", e.RowIndex).Value)
            ddl_ApprovedBy.Text = IIf(IsDBNull(dgv_LeaveTaken.Item("approval", e.RowIndex).Value), "", dgv_LeaveTaken.Item("approval", e.RowIndex).Value)
            txt_reason.Text = IIf(IsDBNull(dgv_LeaveTaken.Item("reason", e.RowIndex).Value), "", dgv_LeaveTaken.Item("reason", e.RowIndex).Value)
            txtRemark.Text = IIf(IsDBNull(dgv_LeaveTaken.Item("remarks", e.RowIndex).Value), "", dgv_LeaveTaken.Item("remarks", e.RowIndex).Value)
            dtp_StartTime.Value = CDate(IIf(IsDBNull(dgv_LeaveTaken.Item("start_time", e.RowIndex).Value), "01/01/1900", dgv_LeaveTaken.Item("start_time", e.RowIndex).Value))

            ' A grid cell can hold Nothing as well as DBNull, so end_time is tested for both.
            If dgv_LeaveTaken.Item("end_time", e.RowIndex).Value Is Nothing Then
                dtp_EndTime.Value = "1900-01-01 00:00"
            Else
                dtp_EndTime.Value = CDate(IIf(IsDBNull(dgv_LeaveTaken.Item("end_time", e.RowIndex).Value), "01/01/1900", dgv_LeaveTaken.Item("end_time", e.RowIndex).Value))
            End If


            'Creating the Temporary Table holding the selected record before the change
            Dim tblPrvLeaveTaken As New DataTable
            ' Copying and filtering by id gives a one-row table of the record as it was before
            ' editing, logged as the before-image by UpdateLeaveEntry.
            tblPrvLeaveTaken = Dt_EmpLeave_Taken.Copy
            tblPrvLeaveTaken.DefaultView.RowFilter = "id=" & intMaxId & ""
            Dt_PrvLeavetaken = tblPrvLeaveTaken.DefaultView.ToTable
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Restricts the month list to the year typed or selected, keeping "All" through its LYear 0,
    ''' then tries to select the current month by its full name.
    ''' </summary>
    Private Sub Fill_LeaveMonth()
        Try
            If Dt_MonthCombo.Rows.Count > 0 Then
                ddl_month.Items.Clear()
                ' Val yields 0 for non-numeric text, which leaves only the "All" row.
                intYear = Val(ddl_Year.Text.Trim)
                Dt_MonthCombo.DefaultView.RowFilter = "LYear=" & intYear.ToString & " or LYear=0 "
                ddl_month.SourceDataTable = Dt_MonthCombo.DefaultView.ToTable
                If ddl_month.Items.Count > 0 Then
                    ddl_month.SelectedValue = Date.Today.ToString("MMMM")
                End If
            End If

        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Filters the taken grid by the chosen year and month and rebinds it to the DefaultView so the
    ''' RowFilter applies. When the month table is empty the grid is left as it is.
    ''' </summary>
    Private Sub Fill_LeaveTaken()
        Dim rowArray() As DataRow
        Try
            ' "All" or an unknown month name leaves month 0, which filters by year alone; a blank
            ' year becomes 0.
            intMonth = 0
            If Dt_MonthCombo.Rows.Count > 0 Then
                rowArray = Dt_MonthCombo.Select("MName='" & ddl_month.Text.Trim & "'")
                If rowArray.Length > 0 Then
                    intMonth = Integer.Parse(rowArray(0).Item("LMonth"))
                End If

                intYear = Integer.Parse(IIf(ddl_Year.Text.Trim = "", "0", ddl_Year.Text.Trim))
                If intMonth = 0 Then
                    ' Example: with "All" every row of the year shows; with a month whose LMonth
                    ' is 3, only rows with LMonth 3 of that year show.
                    Dt_EmpLeave_Taken.DefaultView.RowFilter = "LYear=" & intYear.ToString & ""
                Else
                    Dt_EmpLeave_Taken.DefaultView.RowFilter = "LYear=" & intYear.ToString & " and LMonth=" & intMonth.ToString & " "
                End If

                dgv_LeaveTaken.DataSource = Dt_EmpLeave_Taken.DefaultView
            End If

        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Also handles TextChanged, so a typed year refilters too. Months are rebuilt before the grid
    ''' because Fill_LeaveTaken reads the month combo.
    ''' </summary>
    Private Sub ddl_Year_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ddl_Year.SelectedIndexChanged, ddl_Year.TextChanged
        Try
            If blnDataLoad Then Exit Sub
            Fill_LeaveMonth()
            Fill_LeaveTaken()
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Refilters the taken grid whenever the month changes after loading.
    ''' </summary>
    Private Sub ddl_month_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ddl_month.SelectedIndexChanged, ddl_month.TextChanged
        Try
            If blnDataLoad Then Exit Sub
            Fill_LeaveTaken()
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' After confirmation, deletes record intMaxId, the taken row last entered. DML_Punch is then
    ''' rerun from that record's From date, which CellEnter loaded, up to today.
    ''' </summary>
    Private Sub DeleteToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DeleteToolStripMenuItem.Click
        Try
            If dgv_LeaveTaken.Rows.Count = 0 Then Exit Sub
            If MessageBox.Show("Are you sure to delete selected record", "Delete Selected Record", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                Using Master As New BCLEFM.TORMENEXCommonMaster(G_ConString, "LEAVE_ENTRY", _strDbType, 1)
                    Master.DeleteMaster(intMaxId.ToString, Date.Now.Date, intMaxId.ToString, _strDbType)
                End Using

                ' For leave entries UpdateEmpLeave sends the record's old taken days and the
                ' balance grid is reloaded; on-duty entries are only logged.
                If strFormEntry.ToUpper = "LEAVE" Or strFormEntry.ToUpper = "LEAVEFROM_EMP" Or strFormEntry.ToUpper = "LEAVE_DELETE" Then
                    UpdateEmpLeave()
                    Fill_DataGrid()
                    Transaction_log(intMaxId, "DELETE", "Leave Entry", Me.Name.ToString, "Success", "", Nothing, Nothing, Nothing, _strDbType)
                ElseIf strFormEntry.ToUpper = "ONDUTY" Or strFormEntry.ToUpper = "ONDUTYFROM_EMP" Or strFormEntry.ToUpper = "OD_DELETE" Then
                    Transaction_log(intMaxId, "DELETE", "On Duty Entry", Me.Name.ToString, "Success", "", Nothing, Nothing, Nothing, _strDbType)
                End If

                Try
                    Dim bln As Boolean
                    Using Master As New BCLEFM.TORMENEXCommonMaster(G_ConString, "ATTENDANCE_PROCESS_BYID", _strDbType, 1)
                        bln = Master.DML_Punch(intEmpID, dtpFrom.Value.Date, Now.Date, _strDbType, 0)
                    End Using
                Catch ex As Exception
                    MsgBox(ex.Message)
                End Try

                ' The taken grid is reloaded from the database and its row states committed with
                ' AcceptChanges.
                FillGrid_LeaveTaken()
                Dt_EmpLeave_Taken.AcceptChanges()
                dgv_LeaveTaken.Focus()
                ' With no rows left there is nothing to update, so Save is turned off.
                If dgv_LeaveTaken.Rows.Count = 0 Then btn_Save.Enabled = False
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Sends one row to UPDATE_EMP_LEAVE with the record id, employee, leave id and
    ''' dec_pre_TakenLeav. Errors, including a False from UpdateMaster, are only shown.
    ''' </summary>
    Private Sub UpdateEmpLeave()
        Try
            ' Resolves intLeave_Id from the leave type text that CellEnter put in the combo.
            Get_Master_Id()
            Using Master As New BCLEFM.TORMENEXCommonMaster(G_ConString, "UPDATE_EMP_LEAVE", _strDbType, 1)
                objDataSet = Master.GetNewMasterDS

                Dim NewRow As DataRow
                NewRow = objDataSet.Tables("Master_info").NewRow
                NewRow("id") = intMaxId
                NewRow("employee_id") = intEmpID
                NewRow("leave_id") = intLeave_Id
                NewRow("pre_taken") = dec_pre_TakenLeav

                objDataSet.Tables("Master_info").Rows.Add(NewRow)
                If Master.UpdateMaster(objDataSet, _strDbType) = False Then
                    Throw New Exception("Update Emp Leave Failed")
                End If
            End Using
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Enter (character 13) moves focus to the next control by sending Tab.
    ''' </summary>
    Private Sub dtpFrom_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        If e.KeyChar = Chr(13) Then
            SendKeys.Send("{Tab}")
        End If
    End Sub

    ''' <summary>
    ''' Same Enter-to-Tab behaviour for the To picker.
    ''' </summary>
    Private Sub dtpTo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        If e.KeyChar = Chr(13) Then
            SendKeys.Send("{Tab}")
        End If
    End Sub

    ''' <summary>
    ''' Draws a one-pixel blue frame on the form edge, only when the sender is this form. Width and
    ''' height are reduced by 1 because DrawRectangle covers one pixel more than the size it is
    ''' given.
    ''' </summary>
    Private Sub BorderPaint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs)
        Dim CurrentForm As Windows.Forms.Control = CType(sender, Control)
        If CurrentForm.Name = Me.Name Then
            Using borderPen As New Pen(Color.Blue)
                e.Graphics.DrawRectangle(borderPen, New Rectangle(0, 0, (Me.Width - 1), (Me.Height - 1)))
            End Using
        End If
        GC.Collect()
    End Sub

    ''' <summary>
    ''' Resize handler that repaints the whole form so the border follows the new size.
    ''' </summary>
    Private Sub Invalidate(ByVal sender As System.Object, ByVal e As System.EventArgs)
        MyBase.Invalidate()
    End Sub

    ''' <summary>
    ''' Win32 SendMessage, used to post the caption-drag message to this form.
    ''' </summary>
    <DllImport("user32.dll", EntryPoint:="SendMessage")>
    Public Shared Function SendMessage(ByVal hWnd As IntPtr, ByVal Msg As Integer, ByVal wParam As Integer, ByVal lParam As Integer) As Integer
    End Function

    ''' <summary>
    ''' Win32 ReleaseCapture, which frees the mouse before the caption-drag message is sent.
    ''' </summary>
    <DllImport("user32.dll", EntryPoint:="ReleaseCapture")>
    Public Shared Function ReleaseCapture() As Boolean
    End Function

    ''' <summary>
    ''' Message and hit-test values passed to SendMessage for dragging.
    ''' </summary>
    Public Const WM_NCLBUTTONDOWN As Integer = &HA1
    Public Const HT_CAPTION As Integer = &H2

    ''' <summary>
    ''' Releasing capture and sending WM_NCLBUTTONDOWN with HT_CAPTION makes Windows treat a press
    ''' on the header label or panel as a press on the title bar, so the form can be dragged by
    ''' them.
    ''' </summary>
    Private Sub lbl_Header_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lbl_Header.MouseDown, pnl_Header.MouseDown
        ReleaseCapture()
        SendMessage(Me.Handle, WM_NCLBUTTONDOWN, HT_CAPTION, 0)
    End Sub

    ''' <summary>
    ''' For partial days To follows From, matching the duration handler; Full Day leaves To alone.
    ''' Nothing happens outside new and edit mode.
    ''' </summary>
    Private Sub dtpFrom_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtpFrom.ValueChanged
        Try
            If blnNew = True Or blnEdit = True Then
                If ddl_Duration.Text.Trim.ToUpper = "FULL DAY" Then
                Else
                    dtpTo.Value = dtpFrom.Value
                End If
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' When focus leaves the approver combo holding a name not found in Dt_ApprovalCombo, the user
    ''' may create that approver. Blank text passes without a prompt.
    ''' </summary>
    Private Sub ddl_ApprovedBy_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles ddl_ApprovedBy.Leave
        Dim rowArray() As DataRow
        Dim CntlID As Integer
        Dim objUserAccess As UserAccess
        Dim objMaster As frm_CommonMaster
        Try
            rowArray = Dt_ApprovalCombo.Select("name='" & ddl_ApprovedBy.Text.Trim.Replace("'", "''") & "'")
            ' UserAccess checks the master restriction for CntlID 7, and blnMasterCreationDisable
            ' is read afterwards to refuse creation.
            If rowArray.Length = 0 And ddl_ApprovedBy.Text.Trim <> "" Then
                CntlID = 7
                objUserAccess = New UserAccess(CntlID, intGlobalUserID, _strDbType)
                objUserAccess.Check_Master_Restriction(CntlID, intGlobalUserID)
                If blnMasterCreationDisable = True Then
                    MessageBox.Show("Sorry Leave Approver Creation is Denied...", "Access Denied", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    ddl_ApprovedBy.Text = ""
                    ddl_ApprovedBy.Focus()
                    Exit Sub
                End If
                ' If the user agrees, frm_CommonMaster opens modally for LEAVE_APPROVAL with the
                ' typed name; declining clears the text.
                If MessageBox.Show("Do You Wish To Create New Leave Approver ?", "Leave Approver Name Not Found", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = System.Windows.Forms.DialogResult.Yes Then
                    objMaster = New frm_CommonMaster("NEW", "Leave Approver Master (New)", "Name", "LEAVE_APPROVAL", 0, Nothing, ddl_ApprovedBy.Text, _strDbType)
                    objMaster.ShowInTaskbar = False
                    objMaster.ShowDialog()
                    ' The approver list is reloaded after the dialog, so Get_Master_Id can find
                    ' the new approver's id in Dt_ApprovalCombo.
                    Dt_ApprovalCombo = New DataTable
                    Using Master1 As New BCLEFM.TORMENEXCommonMaster(G_ConString, "LEAVE_APPROVAL", _strDbType, 1)
                        Dt_ApprovalCombo = Master1.GetMaster(0, _strDbType).Tables("Master_info")
                    End Using
                    ddl_ApprovedBy.SelectedIndex = -1
                    ddl_ApprovedBy.Items.Clear()
                    ddl_ApprovedBy.LoadingType = CustomComboBox.CaricamentoCombo.DataTable
                    ddl_ApprovedBy.SourceDataString = New String() {"name"}
                    ddl_ApprovedBy.SourceDataTable = Dt_ApprovalCombo
                    ddl_ApprovedBy.Focus()
                Else
                    ddl_ApprovedBy.Text = ""
                End If
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub
End Class
