' Maintains a leave group: a named set of leave types, each with its allowance, carry-forward and
' display colors, plus two late-attendance rules, keyed by group id and a start month. The
' constructor stores the call mode, group id, selected record and database type, and Load branches
' on "NEW", "MODIFY" or "VIEW" to fill the controls and the grid before loading the rule combos.
' Saving runs LeaveColor_Validation, Get_Leave_Id and CheckControl in that order, then
' AddLeaveGroup and AddLeaveRule each write their rows together with a delete for the same group
' and month. Grid state is shared through Dt_LeaveList, blnNew, blnEdit, intLeave_GrpID and
' date_Applicable, and blnDataLoad mutes the grid handlers while the grid is rebuilt.
Imports BCLEFM
Imports System.Data
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports System.Runtime.InteropServices

Public Class frm_LeaveGroup
    ''' <summary>
    ''' Holds "NEW", "MODIFY" or "VIEW", compared case-insensitively in Load, and is passed as-is to
    ''' Transaction_log.
    ''' </summary>
    Private strCallType As String
    Private strFormHeader As String
    ''' <summary>
    ''' Text placed in the group name box when a new group is opened.
    ''' </summary>
    Private strNewText As String
    ''' <summary>
    ''' Compared exactly with "ORACLE" and "SQL" but upper-cased before comparing with "ACCESS"; the
    ''' constructor defaults it to "SQL".
    ''' </summary>
    Private strDatabaseType As String
    ''' <summary>
    ''' Name and start-month text captured on MODIFY so CheckControl can reject a save that changes
    ''' both at once.
    ''' </summary>
    Private strLoadName As String
    Private strLoadYear As String

    Private objDataSet As DataSet
    ''' <summary>
    ''' blnNew and blnEdit are both False in VIEW mode, which makes the grid's check column, color
    ''' links and save path inert.
    ''' </summary>
    Private blnNew As Boolean
    Private blnEdit As Boolean
    ''' <summary>
    ''' True while Fill_DataGrid rebuilds the grid, so the editing and dirty-state handlers ignore
    ''' the events that binding raises.
    ''' </summary>
    Private blnDataLoad As Boolean
    Private blnChk As Boolean
    ''' <summary>
    ''' intLeave_GrpID is the group key for every load and write; intHalf_LeaveId and
    ''' intFull_LeaveId are the leave ids chosen for rule 1 (continuous late) and rule 2 (late in
    ''' month), where 0 means no leave.
    ''' </summary>
    Private intLeave_GrpID, i, intSno, intHalf_LeaveId, intFull_LeaveId, intChk_HalfLeave, intChk_FullLeave As Integer
    ''' <summary>
    ''' Dt_SelectedMaster is the record handed to the constructor; Dt_FillLeave keeps the grid data
    ''' as loaded and is passed to Transaction_log alongside the rows written.
    ''' </summary>
    Private Dt_SelectedMaster, Dt_FillLeave As New DataTable
    ''' <summary>
    ''' Dt_LeaveList is the grid's source; Dt_Rule holds the two rule rows from Fill_Rule, and its
    ''' schema is reused by AddLeaveRule when saving.
    ''' </summary>
    Private Dt_LeaveList, Dt_LeaveCombo, Dt_Rule As New DataTable
    ''' <summary>
    ''' Dt_CountYears receives CountGroupYear's result; Load reads only its first cell.
    ''' </summary>
    Private tempDt, Dt_CountYears As New DataTable
    Private strQuery As String
    ''' <summary>
    ''' The "Yes"/"No" choices shared by the negative-allowed and carry-forward combo columns.
    ''' </summary>
    Private Arr As New ArrayList
    Private TxtBox As TextBox
    ''' <summary>
    ''' date_Applicable is the first day of the setting's start month; it selects the rows to load
    ''' and the rows each save deletes.
    ''' </summary>
    Private date_Applicable, dt_apply_from As Date
    Private df As MyProgress
    ''' <summary>
    ''' intRow and intCol are shared loop counters, reused by several methods and handlers.
    ''' </summary>
    Private intRow, intCol, intTotalAlwd As Integer

    ''' <summary>
    ''' The order of calls matters: Arr must be filled before Fill_DataGrid builds its combo
    ''' columns, MODIFY must run Fill_Data before Fill_DataGrid because the grid query uses
    ''' date_Applicable, and Fill_LeaveCombo must follow Fill_DataGrid because it copies
    ''' Dt_LeaveList.
    ''' </summary>
    Private Sub frm_LeaveGroup_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Me.Text = strFormHeader
            Fill_ArrList()
            If strCallType.ToUpper = "NEW" Then
                blnNew = True
                blnEdit = False
                Clear_Control(Me)
                Fill_DataGrid()
                ' A new group gets its id before anything is saved, so AddLeaveGroup and
                ' AddLeaveRule can stamp it on every row.
                intLeave_GrpID = LoadMaxID()
                txt_LeaveGroup.Text = strNewText
                txt_LeaveGroup.Focus()
                ' A new group's setting starts in January of the current year; Fill_Rule, called
                ' below, queries rules for that date.
                date_Applicable = New Date(System.DateTime.Now.Year, 1, 1)
                dtp_Applicable.Value = date_Applicable
                ' Apply is enabled only in VIEW mode, where the setting is already stored.
                btn_Apply.Enabled = False
            ElseIf strCallType.ToUpper = "MODIFY" Then
                Fill_Data()
                blnNew = False
                blnEdit = True
                Fill_DataGrid()
                ' When the count in the first cell of Dt_CountYears is above 1, the group has
                ' settings for more than one year and its name box is disabled.
                CountGroupYear()
                ' Snapshots compared in CheckControl: changing the year and the name together is
                ' refused.
                strLoadName = txt_LeaveGroup.Text.Trim
                strLoadYear = dtp_Applicable.Text.Trim
                txt_LeaveGroup.Focus()
                btn_Apply.Enabled = False
                If Dt_CountYears.Rows(0)(0).ToString > 1 Then
                    txt_LeaveGroup.Enabled = False
                End If
            ElseIf strCallType.ToUpper = "VIEW" Then
                Fill_Data()
                Fill_DataGrid()
                Enable_False(Me)
                btn_Save.Enabled = False
                btn_Apply.Enabled = True
                chk_LeaveContinu.Enabled = False
                chk_LeaveMonthly.Enabled = False
            End If
            Fill_LeaveCombo()
            Fill_Rule()
            ddl_HalfLeave.DropDownStyle = CustomComboBox.CustomDropDownStyle.DropDownList
            ddl_FullLeave.DropDownStyle = CustomComboBox.CustomDropDownStyle.DropDownList
            ' Paint draws the blue border, and Resize invalidates the form so the border is
            ' redrawn at the new size.
            AddHandler Me.Paint, AddressOf BorderPaint
            AddHandler Me.Resize, AddressOf Invalidate
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Returns the id a new group is saved under; when GetMaxMasterID raises, the message is shown
    ''' and the function falls through, returning the Integer default 0.
    ''' </summary>
    Public Function LoadMaxID() As Integer
        Using clsMaster As New TORMENEXCommonMaster(G_ConString, "LEAVEGROUP", strDatabaseType, 1)
            Try
                Return clsMaster.GetMaxMasterID(strDatabaseType)
            Catch ex As Exception
                MessageBox.Show(ex.Message.ToString)
            End Try
        End Using
    End Function

    ''' <summary>
    ''' Leaves its result in Dt_CountYears rather than returning it, querying with the fixed date
    ''' "1900-01-01" as the date argument.
    ''' </summary>
    Public Function CountGroupYear() As Integer
        Try
            Using ClsMaster As New TORMENEXCommonMaster(G_ConString, "COUNTGROUPYEAR", strDatabaseType, 1)
                Dt_CountYears = ClsMaster.GetMasterById(intLeave_GrpID, "1900-01-01", strDatabaseType).Tables("Master_info")
            End Using
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Function
    ''' <summary>
    ''' Copies the first row of the record passed to the constructor into the controls; with no rows
    ''' the controls keep their defaults.
    ''' </summary>
    Private Sub Fill_Data()
        Try
            If Dt_SelectedMaster.Rows.Count > 0 Then
                '**************************Assign Leave Type***************************************
                txt_LeaveGroup.Text = Trim(Dt_SelectedMaster.Rows(0)("group_name"))
                txt_remarks.Text = Trim(Dt_SelectedMaster.Rows(0)("remarks"))
                dtp_Applicable.Value = Dt_SelectedMaster.Rows(0)("start_month")
                dtp_YearFrom.Value = Dt_SelectedMaster.Rows(0)("year_start_month")
                ' The year runs twelve months from its start month: a year starting in April ends
                ' in March of the next year, on the same day of the month.
                dtp_YearTill.Value = dtp_YearFrom.Value.Date.AddYears(1).AddMonths(-1)
                ' The stored start month becomes date_Applicable, the key Fill_DataGrid and
                ' Fill_Rule query with.
                date_Applicable = Dt_SelectedMaster.Rows(0)("start_month").ToString()
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Loads the two stored rules for this group and start month; row 0 is rule_id 1 (continuous
    ''' late) and row 1 is rule_id 2 (late in month), the order AddLeaveRule writes them in.
    ''' </summary>
    Private Sub Fill_Rule()
        Try
            Using clsMaster As New TORMENEXCommonMaster(G_ConString, "LEAVEGROUP_RULE", strDatabaseType, 1)
                Dt_Rule = clsMaster.GetMasterById(intLeave_GrpID, date_Applicable, strDatabaseType).Tables("Master_info")
                If Dt_Rule.Rows.Count > 0 Then
                    intChk_HalfLeave = Dt_Rule.Rows(0)("applied").ToString
                    ' Setting Checked fires the CheckedChanged handlers, so when both rules are
                    ' stored as applied, checking the monthly box below clears this one.
                    chk_LeaveContinu.Checked = intChk_HalfLeave <> 0
                    ddl_HalfLeave.Text = Dt_Rule.Rows(0)("leave_type").ToString

                    intChk_FullLeave = Dt_Rule.Rows(1)("applied").ToString
                    chk_LeaveMonthly.Checked = intChk_FullLeave <> 0
                    ddl_FullLeave.Text = Dt_Rule.Rows(1)("leave_type").ToString
                End If
            End Using
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Clearing first keeps repeated calls from duplicating the two choices.
    ''' </summary>
    Private Sub Fill_ArrList()
        Try
            Arr.Clear()
            Arr.Add("Yes")
            Arr.Add("No")

        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Builds the rule combos' list from the grid's leave types: the listed columns are dropped
    ''' from a copy, and each must exist because DataColumnCollection.Remove raises for a missing
    ''' name.
    ''' </summary>
    Private Sub Fill_LeaveCombo()
        Try
            Dt_LeaveCombo = New DataTable
            Dim Dt As New DataTable
            Dt = Dt_LeaveList.Copy
            Dt.Columns.Remove("id")
            Dt.Columns.Remove("chk")
            Dt.Columns.Remove("total_alwd")
            Dt.Columns.Remove("negative_alwd")
            Dt.Columns.Remove("carry_forward_alwd")
            Dt.Columns.Remove("max_carry_forward")
            Dt.Columns.Remove("back_color")
            Dt.Columns.Remove("fore_color")
            Dt.Columns.Remove("leave_back_color")
            Dt.Columns.Remove("leave_fore_color")

            Dt_LeaveCombo = Dt.Copy()

            ' The "---Select---" row carries leave_id 0, so choosing it makes Get_Leave_Id yield
            ' 0, which CheckControl treats as no leave chosen.
            Dim NewRow As DataRow = Dt_LeaveCombo.NewRow
            NewRow("leave_id") = 0
            NewRow("leave_type") = "---Select---"
            Dt_LeaveCombo.Rows.Add(NewRow)

            SortTable(Dt_LeaveCombo, "leave_id")

            ' The selection is reset and the items cleared before rebinding, so the combos never
            ' show leftovers from an earlier fill.
            ddl_HalfLeave.SelectedIndex = -1
            ddl_HalfLeave.Items.Clear()
            ddl_HalfLeave.LoadingType = CustomComboBox.CaricamentoCombo.DataTable
            ddl_HalfLeave.SourceDataString = New String() {"leave_type", "id"}
            ddl_HalfLeave.SourceDataTable = Dt_LeaveCombo
            If ddl_HalfLeave.Items.Count > 0 Then ddl_HalfLeave.SelectedIndex = 0

            ddl_FullLeave.SelectedIndex = -1
            ddl_FullLeave.Items.Clear()
            ddl_FullLeave.LoadingType = CustomComboBox.CaricamentoCombo.DataTable
            ddl_FullLeave.SourceDataString = New String() {"leave_type", "id"}
            ddl_FullLeave.SourceDataTable = Dt_LeaveCombo
            If ddl_FullLeave.Items.Count > 0 Then ddl_FullLeave.SelectedIndex = 0

        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub
    ''' <summary>
    ''' NEW lists every leave type; MODIFY loads the group's rows for date_Applicable; VIEW filters
    ''' the loaded rows to id equal to the group id, so only the group's leaves show.
    ''' </summary>
    Private Sub Fill_DataGrid()
        Try
            blnDataLoad = True
            If blnNew Then
                Using clsMaster As New TORMENEXCommonMaster(G_ConString, "LEAVE_GROUP_ID", strDatabaseType, 1)
                    Dt_FillLeave = clsMaster.GetMaster(0, strDatabaseType).Tables("Master_info")
                    Dt_LeaveList = Dt_FillLeave.Copy
                End Using
            Else
                Using ClsMaster As New TORMENEXCommonMaster(G_ConString, "LEAVE_GROUP_ID", strDatabaseType, 1)
                    Dt_FillLeave = ClsMaster.GetMasterById(intLeave_GrpID, date_Applicable, strDatabaseType).Tables("Master_info")

                    If blnEdit Then
                        Dt_LeaveList = Dt_FillLeave.Copy
                    Else
                        Dt_FillLeave.DefaultView.RowFilter = "id=" & intLeave_GrpID.ToString & " "
                        Dt_LeaveList = Dt_FillLeave.DefaultView.ToTable
                    End If
                End Using
            End If
            ' Clearing DataSource first makes the grid rebind from scratch before the columns are
            ' recreated.
            dgv_LeaveList.DataSource = Nothing
            dgv_LeaveList.DataSource = Dt_LeaveList
            ' Other handlers address columns by index, 4 and 7 for the numeric cells and 8 and 9
            ' for the color links, matching the order of the calls below; keep both in step when
            ' changing them.
            dgv_LeaveList.CreateTextBox("id", "id", 0, True, False)
            dgv_LeaveList.CreateTextBox("leave_id", "leave_id", 0, True, False)
            ' Only NEW and MODIFY get a visible, editable check column.
            If blnEdit Or blnNew Then
                dgv_LeaveList.CreateCheckBox("chk", "Select", 50, True, True, False, False)
            Else
                dgv_LeaveList.CreateCheckBox("chk", "Select", 0, True, False, False, False)
            End If
            dgv_LeaveList.CreateTextBox("leave_type", "Leave Category", 130, True, True)
            dgv_LeaveList.CreateTextBox("total_alwd", "Tot. Allow.", 95, True, True)
            dgv_LeaveList.CreateCombo("negative_alwd", "Allowed (-) ?", Arr, 100, True, True)
            dgv_LeaveList.CreateCombo("carry_forward_alwd", "Carry Fwd? ", Arr, 110, True, True)
            dgv_LeaveList.CreateTextBox("max_carry_forward", "Max. Carry Fwd", 120, True, True)
            dgv_LeaveList.CreateLinkButton("back_color", "Choose", "Back Color", 100, False, True, 3)
            dgv_LeaveList.CreateLinkButton("fore_color", "Choose", "Fore Color", 80, False, True, 3)
            dgv_LeaveList.CreateTextBox("leave_back_color", "Leave Back Color", 0, True, False)
            dgv_LeaveList.CreateTextBox("leave_fore_color", "Leave Fore Color", 0, True, False)
            dgv_LeaveList.Columns("leave_type").AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
            dgv_LeaveList.AllowUserToAddRows = False
            dgv_LeaveList.SelectionMode = DataGridViewSelectionMode.CellSelect
            dgv_LeaveList.MultiSelect = False
            dgv_LeaveList.AllowUserToResizeRows = False
            ' From index 4 on (allowances, carry-forward and colors), cells are editable only on
            ' checked rows; once any row is checked, those columns' default back color turns
            ' white.
            If blnNew Or blnEdit Then
                dgv_LeaveList.Columns("leave_type").ReadOnly = True
                dgv_LeaveList.Columns("leave_type").DefaultCellStyle.BackColor = Color.LightGray
                dgv_LeaveList.Columns("chk").ReadOnly = False
                dgv_LeaveList.Columns("chk").DefaultCellStyle.BackColor = Color.White
                ' Mono keeps every cell of a read-only column read-only; the rows below lock each cell.
                For intCol = 4 To dgv_LeaveList.Columns.Count - 1
                    dgv_LeaveList.Columns(intCol).ReadOnly = False
                Next
                For intRow = 0 To dgv_LeaveList.Rows.Count - 1
                    ' The check value is read as text, so both "True" and "1" style values count
                    ' as checked; a null counts as unchecked.
                    blnChk = IIf(IsDBNull(dgv_LeaveList("chk", intRow).Value), 0, dgv_LeaveList("chk", intRow).Value.ToString.Trim)
                    If blnChk = True Or blnChk = 1 Then
                        For intCol = 4 To dgv_LeaveList.Columns.Count - 1
                            dgv_LeaveList(intCol, intRow).ReadOnly = False
                            dgv_LeaveList.Columns(intCol).DefaultCellStyle.BackColor = Color.White
                        Next
                    Else
                        For intCol = 4 To dgv_LeaveList.Columns.Count - 1
                            dgv_LeaveList(intCol, intRow).ReadOnly = True
                        Next
                    End If
                Next
            End If
            SetLeave_Color()
            blnDataLoad = False
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Paints each row's leave_type cell with the colors stored as HTML strings in the hidden color
    ''' columns; a value FromHtml can't parse raises, and the Catch ends the loop, leaving later
    ''' rows in default colors.
    ''' </summary>
    Private Sub SetLeave_Color()

        Try
            For i = 0 To dgv_LeaveList.Rows.Count - 1
                Dim BackColor As Color = ColorTranslator.FromHtml(dgv_LeaveList("leave_back_color", i).Value.ToString())
                Dim ForeColor As Color = ColorTranslator.FromHtml(dgv_LeaveList("leave_fore_color", i).Value.ToString())
                dgv_LeaveList("leave_type", i).Style.BackColor = BackColor
                dgv_LeaveList("leave_type", i).Style.ForeColor = ForeColor
            Next
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try

    End Sub
    ''' <summary>
    ''' Returns True only when every check passes; each Exit Function returns the Boolean default
    ''' False, which btn_Save_Click treats as failure.
    ''' </summary>
    Public Function CheckControl() As Boolean
        ep.BlinkStyle = ErrorBlinkStyle.AlwaysBlink
        If IsFieldFilled(txt_LeaveGroup, ep, "Please Enter Leave Group Name !", "Leave Group Name is Required") = False Then Exit Function

        ' AcceptChanges ends pending row edits so Compute sums the current check values; three
        ' checked rows with chk 1 give 3, none give 0.
        Dt_LeaveList.AcceptChanges()
        i = Dt_LeaveList.Compute("sum(chk)", "")
        If i = 0 Then
            MessageBox.Show("Please Select one or more Leave to Assign in Leave Group", "No Leave Selected", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Function
        End If
        If IsAlreadyExistCommonMaster(txt_LeaveGroup.Text.Trim, intLeave_GrpID.ToString) = True Then
            MessageBox.Show("Please Check Leave Group Name, Already Exist !", "Duplicate Leave Group Name   ", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txt_LeaveGroup.Focus()
            Exit Function
        End If

        ' Only an edit is checked against the loaded start month: with a setting loaded for April
        ' of year Y, picking July of Y (or any month before it) is refused, April of Y keeps the
        ' same setting, and April of Y+1 or later is accepted as another year's setting.
        If blnEdit = True Then
            Dim strdate As Date = dtp_Applicable.Value
            ' The day is forced to 1 because date_Applicable always holds the first of a month.
            Dim selected_date As New DateTime(strdate.Year, dtp_Applicable.Value.Month, 1)

            If selected_date < date_Applicable.AddYears(1) And selected_date <> date_Applicable Then
                MessageBox.Show("Different leave setting is not allowed, for same year for single group !", "Validation   ", MessageBoxButtons.OK, MessageBoxIcon.Error)
                dtp_Applicable.Focus()
                Exit Function
            End If
            ' Changing only the year or only the name passes; changing both is refused.
            If strLoadYear <> dtp_Applicable.Text.Trim AndAlso strLoadName <> txt_LeaveGroup.Text.Trim Then
                MessageBox.Show("Group name can't be changed, for different year !", "Validation   ", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Function
            End If

        End If

        '*************************Check Leave Continuous********************
        If chk_LeaveContinu.Checked = True And intHalf_LeaveId = 0 Then
            MessageBox.Show("Please select Leave Type in rule setting for continue late !", "Require   ", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Function
        End If

        '*************************Check Leave Monthly********************
        If chk_LeaveMonthly.Checked = True And intFull_LeaveId = 0 Then
            MessageBox.Show("Please select Leave Type in rule setting for late in month !", "Require   ", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Function
        End If

        ' Get_Leave_Id runs before this method, so the two rule ids reflect the combos. A rule's
        ' leave must be one of the checked rows: with leave id 5 chosen but row 5 unchecked, the
        ' filter finds nothing and the save stops; an id of 0 skips the check.
        Dt_LeaveList.AcceptChanges()
        Dim Dt_HalfLeave As New DataTable
        Dim Dt_ChkHalf As New DataTable
        ' The filter is applied to a copy because Dt_LeaveList's DefaultView feeds the grid, and
        ' filtering it would hide rows on screen.
        Dt_HalfLeave = Dt_LeaveList.Copy
        Dt_HalfLeave.DefaultView.RowFilter = "chk=1 and leave_id=" & intHalf_LeaveId.ToString & " "
        Dt_ChkHalf = Dt_HalfLeave.DefaultView.ToTable
        '*************************If half Leave Id = 0 then Continuous Late is Off*********************
        If Dt_ChkHalf.Rows.Count = 0 And intHalf_LeaveId > 0 Then
            MessageBox.Show("Please select valid leave type in rule setting for continue late !", "Require   ", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Function
        End If
        Dim Dt_FullLeave As New DataTable
        Dim Dt_ChkFull As New DataTable
        Dt_FullLeave = Dt_LeaveList.Copy
        Dt_FullLeave.DefaultView.RowFilter = "chk=1 and leave_id=" & intFull_LeaveId.ToString & " "
        Dt_ChkFull = Dt_FullLeave.DefaultView.ToTable
        '*************************If Full Leave Id = 0 then Full Leave Late is Off********************
        If Dt_ChkFull.Rows.Count = 0 And intFull_LeaveId > 0 Then
            MessageBox.Show("Please select valid leave type in rule setting for late in month !", "Require   ", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Function
        End If

        ' Every checked row needs a nonzero total allowed; a null total counts as 0.
        For i = 0 To dgv_LeaveList.Rows.Count - 1
            intSno = IIf(IsDBNull(dgv_LeaveList("chk", i).Value), 0, dgv_LeaveList("chk", i).Value.ToString.Trim)
            intTotalAlwd = IIf(IsDBNull(dgv_LeaveList("total_alwd", i).Value), 0, dgv_LeaveList("total_alwd", i).Value.ToString.Trim)
            If intSno <> 0 AndAlso intSno > 0 And intTotalAlwd = 0 Then
                MessageBox.Show("Please check total allowed can't be zero for selected leave type", "Require   ", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Function
            End If

        Next
        Dim strCarray As String
        ' On every row, a carry-forward of "No" (or null, read as "No") must have a maximum
        ' carry-forward of 0.
        For intRow = 0 To dgv_LeaveList.Rows.Count - 1
            strCarray = IIf(IsDBNull(dgv_LeaveList("carry_forward_alwd", intRow).Value), "No", dgv_LeaveList("carry_forward_alwd", intRow).Value.ToString.Trim)
            intTotalAlwd = IIf(IsDBNull(dgv_LeaveList("max_carry_forward", intRow).Value), 0, dgv_LeaveList("max_carry_forward", intRow).Value.ToString.Trim)
            If strCarray = "No" And intTotalAlwd > 0 Then
                MessageBox.Show("Please check Carry Forward is not Allowed ", "Require   ", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Function
            End If
        Next
        Return True
    End Function
    ''' <summary>
    ''' Asks the LEAVEGROUP master whether the name is taken, passing the current group id, 0 and
    ''' Date.MinValue; True blocks the save in CheckControl.
    ''' </summary>
    Public Function IsAlreadyExistCommonMaster(ByVal CompanyNm As String, ByVal strcompcode As String) As Boolean
        Using clsMaster As New TORMENEXCommonMaster(G_ConString, "LEAVEGROUP", strDatabaseType, 1)
            Return clsMaster.IsAlreadyMasterName(CompanyNm, intLeave_GrpID.ToString, 0, strDatabaseType, Date.MinValue)
        End Using
    End Function
    ''' <summary>
    ''' Compares the leave_type column's default fore and back colors; if they match, the first
    ''' row's leave type is named and False returned. An exception also yields False after the
    ''' message, and an empty grid returns True.
    ''' </summary>
    Public Function LeaveColor_Validation() As Boolean
        Try
            Dim strLeaveName As String
            For i = 0 To dgv_LeaveList.RowCount - 1
                strLeaveName = IIf(IsDBNull(dgv_LeaveList.Rows(i).Cells("leave_type").Value), "", dgv_LeaveList.Rows(i).Cells("leave_type").Value.ToString)
                If dgv_LeaveList.Columns("leave_type").DefaultCellStyle.ForeColor = dgv_LeaveList.Columns("leave_type").DefaultCellStyle.BackColor Then
                    MessageBox.Show("Please Select differenct Back Color and Fore Color for Leave Type :  " & strLeaveName & " ", "Not a Valid Color Selection", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Exit Function
                End If

            Next
            Return True
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try

    End Function

    ''' <summary>
    ''' Maps each combo's text to its leave_id through Dt_LeaveCombo, doubling single quotes so the
    ''' filter expression stays valid; text not found gives 0, and empty text leaves the earlier id
    ''' unchanged.
    ''' </summary>
    Private Sub Get_Leave_Id()
        Try
            Dim Leave_Id As DataRow()
            If ddl_HalfLeave.Text.Length > 0 Then
                Leave_Id = Dt_LeaveCombo.Select("leave_type='" & ddl_HalfLeave.Text.Trim.Replace("'", "''") & "'")
                If Leave_Id.Length > 0 Then
                    intHalf_LeaveId = Leave_Id(0)("leave_id")
                Else
                    intHalf_LeaveId = 0
                End If
            End If

            If ddl_FullLeave.Text.Length > 0 Then
                Leave_Id = Dt_LeaveCombo.Select("leave_type='" & ddl_FullLeave.Text.Trim.Replace("'", "''") & "'")
                If Leave_Id.Length > 0 Then
                    intFull_LeaveId = Leave_Id(0)("leave_id")
                Else
                    intFull_LeaveId = 0
                End If
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Validation order matters: the rule ids must be read from the combos before CheckControl
    ''' tests them.
    ''' </summary>
    Private Sub btn_Save_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Save.Click
        Try
            If LeaveColor_Validation() = False Then Exit Sub

            Get_Leave_Id()

            If CheckControl() = False Then
                ' After a failed validation, reapplies Fill_DataGrid's pattern: leave_type locked
                ' and grey, check column editable, and later columns editable only on checked
                ' rows.
                dgv_LeaveList.Columns("leave_type").ReadOnly = True
                dgv_LeaveList.Columns("leave_type").DefaultCellStyle.BackColor = Color.LightGray
                dgv_LeaveList.Columns("chk").ReadOnly = False
                dgv_LeaveList.Columns("chk").DefaultCellStyle.BackColor = Color.White
                For intRow = 0 To dgv_LeaveList.Rows.Count - 1
                    blnChk = IIf(IsDBNull(dgv_LeaveList("chk", intRow).Value), 0, dgv_LeaveList("chk", intRow).Value.ToString.Trim)
                    If blnChk = True Or blnChk = 1 Then
                        For intCol = 4 To dgv_LeaveList.Columns.Count - 1
                            dgv_LeaveList(intCol, intRow).ReadOnly = False
                            dgv_LeaveList.Columns(intCol).DefaultCellStyle.BackColor = Color.White
                        Next
                    Else
                        For intCol = 4 To dgv_LeaveList.Columns.Count - 1
                            dgv_LeaveList(intCol, intRow).ReadOnly = True
                        Next
                    End If
                Next
                Exit Sub
            End If

            ' Saves always use the first of the selected month, the same value the delete queries
            ' in AddLeaveGroup and AddLeaveRule match on; this runs after CheckControl, which
            ' compares against the loaded month.
            date_Applicable = New DateTime(dtp_Applicable.Value.Year, dtp_Applicable.Value.Month, 1)
            If blnNew = True Then
                If MessageBox.Show(ConfirmationMessage(MessageBoxMessage.Save), GetCaption(Caption.Save), MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                    ' Rules are written only after the group rows were written; both paths close
                    ' the form only on that success.
                    If AddLeaveGroup() = True Then
                        AddLeaveRule()
                        MessageBox.Show(ResultMessage(MessageBoxMessage.Save), GetCaption(Caption.Save), MessageBoxButtons.OK, MessageBoxIcon.Information)
                        Me.Close()
                    End If
                End If
            ElseIf blnEdit = True Then
                If MessageBox.Show(ConfirmationMessage(MessageBoxMessage.Update), GetCaption(Caption.Update), MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                    If AddLeaveGroup() = True Then
                        AddLeaveRule()
                        If MessageBox.Show("Do you wish to calculate Attendance", GetCaption(Caption.Update), MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                            Attendance_Process_All()
                        End If
                        MessageBox.Show(ResultMessage(MessageBoxMessage.Update), GetCaption(Caption.Update), MessageBoxButtons.OK, MessageBoxIcon.Information)
                        Me.Close()
                    End If
                End If
            End If
            ' Resets the global flag that AddLeaveGroup sets.
            bln_GrpTranGlobal = False
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Writes the checked grid rows to leavegroup_master: UI-only columns are dropped, master
    ''' columns added, and SetOrdinal fixes their positions before BulkInsert_tran receives the
    ''' table. Returns True only when that call succeeds; any failure is logged and returns False.
    ''' </summary>
    Public Function AddLeaveGroup() As Boolean
        Try
            Dt_LeaveList.AcceptChanges()
            Dt_LeaveList.DefaultView.RowFilter = "chk=1"
            ' The hidden leave_back_color and leave_fore_color columns stay, so colors chosen in
            ' CellClick are saved; the back_color and fore_color link columns are dropped.
            tempDt = Dt_LeaveList.DefaultView.ToTable
            tempDt.Columns.Remove("chk")
            tempDt.Columns.Remove("leave_type")
            tempDt.Columns.Remove("back_color")
            tempDt.Columns.Remove("fore_color")
            tempDt.Columns.Add("sno")
            tempDt.Columns.Add("group_name")
            tempDt.Columns.Add("start_month")
            tempDt.Columns.Add("remarks")
            tempDt.Columns.Add("year_start_month")
            tempDt.Columns("sno").SetOrdinal(0)
            tempDt.Columns("group_name").SetOrdinal(3)
            tempDt.Columns("start_month").SetOrdinal(5)
            tempDt.Columns("remarks").SetOrdinal(9)
            tempDt.Columns("negative_alwd").SetOrdinal(8)
            ' This local intSno, a Long, shadows the field of the same name inside this method.
            Dim intSno As Long
            For i = 0 To tempDt.Rows.Count - 1
                tempDt.Rows(i)("id") = intLeave_GrpID
                tempDt.Rows(i)("group_name") = Trim(txt_LeaveGroup.Text.Trim)
                tempDt.Rows(i)("start_month") = date_Applicable
                tempDt.Rows(i)("remarks") = Trim(txt_remarks.Text.Trim)
                tempDt.Rows(i)("year_start_month") = dtp_YearFrom.Value.Date
            Next
            ' Only Oracle gets sno values, numbered from the value the LEAVEGROUP_SNO master
            ' returns.
            If strDatabaseType = "ORACLE" Then
                Using clsGetMaxSno As New TORMENEXCommonMaster(G_ConString, "LEAVEGROUP_SNO", strDatabaseType, 1)
                    intSno = clsGetMaxSno.GetMaxMasterID(strDatabaseType)
                    For intRow As Integer = 0 To tempDt.Rows.Count - 1
                        intSno = intSno + intRow
                        tempDt.Rows(intRow)("sno") = intSno
                    Next
                    tempDt.AcceptChanges()
                End Using
            End If

            ' Hands BulkInsert_tran the rows together with a delete for the same group id and
            ' start month; Access compares through cdate with yyyy/MM/dd, other databases compare
            ' a MM/dd/yyyy literal.
            Using clsDevice = New TORMENEXDevice(G_ConString, 0, strDatabaseType)
                Dim strDeleteQuery As String
                If strDatabaseType.ToUpper = "ACCESS" Then
                    strDeleteQuery = "delete from leavegroup_master where id=" & intLeave_GrpID & " and cdate(start_month)=cdate('" & date_Applicable.ToString("yyyy/MM/dd") & "')"
                Else
                    strDeleteQuery = "delete from leavegroup_master where id=" & intLeave_GrpID & " and start_month='" & date_Applicable.ToString("MM/dd/yyyy") & "'"
                End If
                If clsDevice.BulkInsert_tran(tempDt, "leavegroup_master", strDeleteQuery, strDatabaseType) = True Then
                    AddLeaveGroup = True
                    Transaction_log(intLeave_GrpID, strCallType, strBtnName, Me.Name.ToString, "Success", "", tempDt, Dt_FillLeave, Dt_SelectedMaster, strDatabaseType)
                    bln_GrpTranGlobal = True
                Else
                    ' Raising here routes the failure into the Catch, which logs it as "Failed"
                    ' with the rows that were meant to be written.
                    Throw New Exception("Insert Leave Group Rules Failed")
                End If

            End Using


        Catch ex As Exception
            ShowErrorMessage(ex)
            Transaction_log(intLeave_GrpID, strCallType, strBtnName, Me.Name.ToString, "Failed", ex.Message.ToString, tempDt, Dt_FillLeave, Nothing, strDatabaseType)
            bln_GrpTranGlobal = True
        End Try
    End Function
    ''' <summary>
    ''' Writes the two rule rows, reusing Dt_Rule's schema from Fill_Rule: rows are cleared,
    ''' leave_type dropped, sno added first, and for SQL a time_value column is placed at position 6
    ''' and set to 0. Returns True on success; failures are shown and return False.
    ''' </summary>
    Public Function AddLeaveRule() As Boolean
        Try
            Dt_Rule.Clear()
            Dt_Rule.Columns.Remove("leave_type")
            Dt_Rule.Columns.Add("sno")
            Dt_Rule.Columns("sno").SetOrdinal(0)
            If strDatabaseType = "SQL" Then
                Dt_Rule.Columns.Add("time_value")
                Dt_Rule.Columns("time_value").SetOrdinal(6)
            End If

            ' An unchecked rule is still stored, with applied 0 and its leave id forced to 0.
            If chk_LeaveContinu.Checked = True Then
                intChk_HalfLeave = 1
            Else
                intChk_HalfLeave = 0
                intHalf_LeaveId = 0
            End If

            Dim Rowhalf_Leave As DataRow = Dt_Rule.NewRow
            Rowhalf_Leave("rule_id") = 1
            Rowhalf_Leave("applied") = intChk_HalfLeave
            Rowhalf_Leave("leave_group") = intLeave_GrpID
            Rowhalf_Leave("applicable_date") = date_Applicable
            Rowhalf_Leave("leave_id") = intHalf_LeaveId
            If strDatabaseType = "SQL" Then
                Rowhalf_Leave("time_value") = 0
            End If
            Rowhalf_Leave("rule_name") = "If Person is continous late, Deduct Leave"
            Dt_Rule.Rows.Add(Rowhalf_Leave)

            If chk_LeaveMonthly.Checked = True Then
                intChk_FullLeave = 1
            Else
                intChk_FullLeave = 0
                intFull_LeaveId = 0
            End If
            Dim RowFull_leave As DataRow = Dt_Rule.NewRow
            RowFull_leave("rule_id") = 2
            RowFull_leave("applied") = intChk_FullLeave
            RowFull_leave("leave_group") = intLeave_GrpID
            RowFull_leave("applicable_date") = date_Applicable
            RowFull_leave("leave_id") = intFull_LeaveId
            If strDatabaseType = "SQL" Then
                RowFull_leave("time_value") = 0
            End If
            RowFull_leave("rule_name") = "If Person is late in a month, Deduct Leave"
            Dt_Rule.Rows.Add(RowFull_leave)

            ' As in AddLeaveGroup, sno is filled only for Oracle, from the LEAVERULE_SNO master.
            If strDatabaseType = "ORACLE" Then
                Using clsGetMaxSno As New TORMENEXCommonMaster(G_ConString, "LEAVERULE_SNO", strDatabaseType, 1)
                    Dim intSno As Long
                    intSno = clsGetMaxSno.GetMaxMasterID(strDatabaseType)
                    For intRow As Integer = 0 To Dt_Rule.Rows.Count - 1
                        intSno = intSno + intRow
                        Dt_Rule.Rows(intRow)("sno") = intSno
                    Next
                    Dt_Rule.AcceptChanges()
                End Using
            End If

            ' The delete keys on leave_group and applicable_date, with the same per-database date
            ' formats as AddLeaveGroup.
            Using clsDevice = New TORMENEXDevice(G_ConString, 0, strDatabaseType)
                Dim strDeleteQuery As String
                If strDatabaseType.ToUpper = "ACCESS" Then
                    strDeleteQuery = "delete from leavegroup_master_rules where leave_group=" & intLeave_GrpID & " and cdate(applicable_date)=cdate('" & date_Applicable.ToString("yyyy/MM/dd") & "')"
                Else
                    strDeleteQuery = "delete from leavegroup_master_rules where leave_group=" & intLeave_GrpID & " and applicable_date='" & date_Applicable.ToString("MM/dd/yyyy") & "'"
                End If
                If clsDevice.BulkInsert_tran(Dt_Rule, "leavegroup_master_rules", strDeleteQuery, strDatabaseType) = True Then
                    Return True
                Else
                    Throw New Exception("Insert Leave Group Rules Failed")
                End If
            End Using
        Catch ex As Exception
            If df IsNot Nothing Then df.Dispose()
            ShowErrorMessage(ex)
        End Try
    End Function

    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' The fields are set before InitializeComponent, so they are ready when Load reads them;
    ''' strDbtype defaults to "SQL".
    ''' </summary>
    Public Sub New(ByVal CallType As String, ByVal frmHeaderName As String, Optional ByVal intMst_Id As Integer = 0, Optional ByVal Dt_Selected_Record As DataTable = Nothing, Optional ByVal strAddText As String = "", Optional ByVal strDbtype As String = "SQL")
        strCallType = CallType
        strNewText = strAddText
        intLeave_GrpID = intMst_Id
        Dt_SelectedMaster = Dt_Selected_Record
        strFormHeader = frmHeaderName
        strDatabaseType = strDbtype
        InitializeComponent()
    End Sub

    Private Sub btn_Exit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Exit.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Lets through only characters Char.IsNumber accepts and control keys such as Backspace.
    ''' </summary>
    Private Sub TextBox_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs)
        If Char.IsNumber(e.KeyChar) = True Or Char.IsControl(e.KeyChar) = True Then
            e.Handled = False
        Else
            e.Handled = True
        End If
    End Sub
    ''' <summary>
    ''' Cells in columns 4 and 7 (total allowed and max carry-forward) take digits only, at most
    ''' two, so the values range from 0 to 99.
    ''' </summary>
    Private Sub dgv_LeaveList_EditingControlShowing(ByVal sender As Object, ByVal e As DataGridViewEditingControlShowingEventArgs) Handles dgv_LeaveList.EditingControlShowing
        Try
            If blnDataLoad = True Then Exit Sub
            If dgv_LeaveList.CurrentCell.ColumnIndex = 4 Or dgv_LeaveList.CurrentCell.ColumnIndex = 7 Then
                TxtBox = CType(e.Control, TextBox)
                AddHandler TxtBox.KeyPress, AddressOf TextBox_KeyPress
                TxtBox.MaxLength = 2
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Builds "#RRGGBB" from the red, green and blue bytes, padding each to two hex digits: (10,
    ''' 200, 255) gives "#0AC8FF".
    ''' </summary>
    Public Function GetHexColor(ByVal colorObj As System.Drawing.Color) As String
        Dim Color1 As String = "#" & Hex(colorObj.R).PadLeft(2, "0"c) & Hex(colorObj.G).PadLeft(2, "0"c) & Hex(colorObj.B).PadLeft(2, "0"c)
        Return "#" & Hex(colorObj.R).PadLeft(2, "0"c) & Hex(colorObj.G).PadLeft(2, "0"c) & Hex(colorObj.B).PadLeft(2, "0"c)
    End Function

    ''' <summary>
    ''' In NEW or MODIFY, clicking column 8 or 9 of a checked row opens a color dialog; the chosen
    ''' color paints that row's leave_type cell and is stored as hex in the hidden column that
    ''' AddLeaveGroup writes.
    ''' </summary>
    Private Sub dgv_LeaveList_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv_LeaveList.CellClick

        Try

            If blnNew = True Or blnEdit = True Then
                If e.ColumnIndex < 0 Or e.RowIndex < 0 Then Exit Sub
                Dim intChk As Integer = IIf(IsDBNull(dgv_LeaveList.Item("chk", e.RowIndex).Value), 0, dgv_LeaveList.Item("chk", e.RowIndex).Value).ToString
                If intChk = 0 Or intChk = 0 Then Exit Sub
                Dim colorDlg As ColorDialog = New ColorDialog()
                If e.ColumnIndex = 8 Then
                    If (colorDlg.ShowDialog() = DialogResult.OK) Then

                        Dim hexcolor As String = GetHexColor(colorDlg.Color)
                        dgv_LeaveList.Item("leave_type", e.RowIndex).Style.BackColor = colorDlg.Color
                        dgv_LeaveList.Item("leave_back_color", e.RowIndex).Value = hexcolor

                    End If
                    Exit Sub
                End If
                If e.ColumnIndex = 9 Then
                    If (colorDlg.ShowDialog() = DialogResult.OK) Then

                        Dim hexcolor As String = GetHexColor(colorDlg.Color)
                        dgv_LeaveList.Item("leave_type", e.RowIndex).Style.ForeColor = colorDlg.Color
                        dgv_LeaveList.Item("leave_fore_color", e.RowIndex).Value = hexcolor

                    End If

                End If
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try

    End Sub
    ''' <summary>
    ''' Draws a one-pixel blue frame; Width - 1 and Height - 1 keep the right and bottom edges
    ''' inside the form.
    ''' </summary>
    Private Sub BorderPaint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs)
        Dim frm As Control = CType(sender, Control)
        If frm.Name = Me.Name Then e.Graphics.DrawRectangle(Pens.Blue, New Rectangle(0, 0, Me.Width - 1, Me.Height - 1))
        GC.Collect()
    End Sub
    Private Sub Invalidate(ByVal sender As Object, ByVal e As System.EventArgs)
        MyBase.Invalidate()
    End Sub

    ''' <summary>
    ''' Releasing the mouse capture and sending WM_NCLBUTTONDOWN with HT_CAPTION makes Windows treat
    ''' a drag on the header as a drag on the title bar, moving the window.
    ''' </summary>
    Private Sub lbl_Header_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lbl_Header.MouseDown, pnl_Header.MouseDown
        ReleaseCapture()
        SendMessage(Me.Handle, WM_NCLBUTTONDOWN, HT_CAPTION, 0)
    End Sub
    Public Declare Auto Function SendMessage Lib "user32.dll" Alias "SendMessage" (ByVal hWnd As IntPtr, ByVal Msg As Integer, ByVal wParam As Integer, ByVal lParam As Integer) As Integer
    Public Declare Function ReleaseCapture Lib "user32.dll" Alias "ReleaseCapture" () As Boolean

    ''' <summary>
    ''' Standard Win32 values: the non-client left-button-down message and the caption hit-test
    ''' code.
    ''' </summary>
    Public Const WM_NCLBUTTONDOWN As Int32 = &HA1
    Public Const HT_CAPTION As Int32 = &H2
    ''' <summary>
    ''' Opens the leave process for this group using the stored start month and the year-start month
    ''' and day moved to the current year; a 29 February start in a non-leap current year raises,
    ''' and the Catch reports it.
    ''' </summary>
    Private Sub btn_Apply_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Apply.Click
        Try
            Dim strGroup_Name As String = txt_LeaveGroup.Text.Trim
            dt_apply_from = New Date(DateTime.Now.Year, dtp_YearFrom.Value.Month, dtp_YearFrom.Value.Day)
            Dim objDialog As New frmLeaveProcess("LEAVEGROUP", "All", "All", "All", "All", strGroup_Name, date_Applicable, dt_apply_from, strDatabaseType)
            objDialog.ShowInTaskbar = False
            objDialog.ShowDialog()
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Expanding the rule panel moves the grid down by 55 and shrinks it by 55 (139 to 194, 226 to
    ''' 171), so its bottom edge stays at 365 either way; the Created check ignores events raised
    ''' while the form is still being built.
    ''' </summary>
    Private Sub chk_Rules_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk_RulesOption.CheckedChanged
        Try
            If Me.Created = False Then Exit Sub
            Dim chkBox As CheckBox
            Dim CtrPanel As Control
            CtrPanel = CType(sender, Control).Parent
            chkBox = CType(sender, CheckBox)
            If chkBox.Checked = True Then
                CtrPanel.AutoSize = True
                chkBox.Text = "Rule Setting (If Applicable) (-)"
                dgv_LeaveList.Location = New Point(2, 194)
                dgv_LeaveList.Size = New Size(790, 171)
            Else
                CtrPanel.AutoSize = False
                CtrPanel.Height = chk_RulesOption.Height + 0.5
                chkBox.Text = "Rule Setting (If Applicable) (+)"
                dgv_LeaveList.Location = New Point(2, 139)
                dgv_LeaveList.Size = New Size(790, 226)
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Keeps the year end twelve months after the start, less one month: a start in July gives an
    ''' end in June of the next year.
    ''' </summary>
    Private Sub dtp_YearFrom_ValueChanged(sender As Object, e As EventArgs) Handles dtp_YearFrom.ValueChanged
        Try
            dtp_YearTill.Value = dtp_YearFrom.Value.Date.AddYears(1).AddMonths(-1)
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' The two rules exclude each other: checking one clears the other, and that inner change
    ''' re-enters the other handler but skips its If.
    ''' </summary>
    Private Sub chk_LeaveContinu_CheckedChanged(sender As Object, e As EventArgs) Handles chk_LeaveContinu.CheckedChanged
        Try
            If chk_LeaveContinu.Checked = True Then
                chk_LeaveContinu.Checked = True
                chk_LeaveMonthly.Checked = False
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Mirror of chk_LeaveContinu_CheckedChanged, clearing the continuous-late rule when this one
    ''' is checked.
    ''' </summary>
    Private Sub chk_LeaveMonthly_CheckedChanged(sender As Object, e As EventArgs) Handles chk_LeaveMonthly.CheckedChanged
        Try
            If chk_LeaveMonthly.Checked = True Then
                chk_LeaveMonthly.Checked = True
                chk_LeaveContinu.Checked = False
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Recalculates attendance for every employee in this group, one batch per distinct start_day.
    ''' Each batch covers the period that contains today. Example: today is 10 Mar and start_day is
    ''' 21, so the period is 21 Feb to 20 Mar. On 25 Mar it would be 21 Mar to 20 Apr. A start_day
    ''' past this month's end counts as its last day: on 10 Feb with 31, the period is 28 Jan to
    ''' 27 Feb.
    ''' </summary>
    Private Sub Attendance_Process_All()
        Try
            Dim Dt_StaticTable As New DataTable
            Dim Dt_emp_Attd As New DataTable
            Dim Emp_Table As New DataTable
            Dim Dt_process_data As New DataTable
            Dim Start_Date, End_Date As Date
            df = New MyProgress
            df.show_data("Please Wait ...Processing")
            ' The LEAVEGROUP_PROCESS master returns the group's employees with their start_day;
            ' with none, the progress display is disposed and nothing is processed.
            Using Clsmaster As New TORMENEXCommonMaster(G_ConString, "LEAVEGROUP_PROCESS", strDatabaseType, 1)
                Emp_Table = Clsmaster.GetMaster(intLeave_GrpID, strDatabaseType).Tables(0)
            End Using
            If Emp_Table.Rows.Count = 0 Then
                df.Dispose()
                Exit Sub
            End If

            Dim Dv_startday As DataView
            Dv_startday = Emp_Table.DefaultView
            ' One batch per distinct start_day value.
            Dt_process_data = Dv_startday.ToTable(True, "start_day")
            Dim Start_Month_Day, End_Month_Day As Integer
            Dim Today_Date, Full_Month_day As Date
            Start_Month_Day = Date.Now.Day
            Today_Date = Date.Now.Date

            For i As Integer = 0 To Dt_process_data.Rows.Count - 1

                End_Month_Day = Dt_process_data.Rows(i)(0)
                Full_Month_day = New Date(Today_Date.Year, Today_Date.Month, Math.Min(End_Month_Day, Date.DaysInMonth(Today_Date.Year, Today_Date.Month)))
                ' When today's day equals the clamped start day, the else branch applies: today
                ' the 21st with start_day 21 gives the 21st of this month to the 20th of next
                ' month.
                If Start_Month_Day < Full_Month_day.Day Then
                    Start_Date = Full_Month_day.AddMonths(-1)
                Else
                    Start_Date = Full_Month_day
                End If
                End_Date = Start_Date.AddMonths(1).AddDays(-1)

                ' Keeps only the employees whose start_day matches this batch, then takes their
                ' distinct ids.
                Emp_Table.DefaultView.RowFilter = "start_day=" & End_Month_Day & ""
                Dim Dv_emp As DataView
                Dv_emp = Emp_Table.DefaultView
                Dt_emp_Attd = Dv_emp.ToTable("", True, "employee_id")
                ' The ids are staged through CraeteStaticBulk_EmpTable, and strstaticTable is
                ' passed to the stored procedure with the batch's period.
                CraeteStaticBulk_EmpTable(Dt_emp_Attd, strDatabaseType)
                Using clsAttendance As New TORMENEXCommonMaster(G_ConString, "ATTENDANCE_PROCESS_ALL", strDatabaseType, 1)
                    Dt_StaticTable = clsAttendance.Execute_StoredProcedure(strstaticTable, Start_Date, End_Date, 0, strDatabaseType, 0, "").Tables("Attendance_info")
                End Using

            Next
            df.Dispose()
        Catch ex As Exception
            df.Dispose()
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Commits checkbox edits as soon as the value changes, so the bound table sees the new state.
    ''' </summary>
    Private Sub dgv_LeaveList_CellValueChanged(sender As Object, e As DataGridViewCellEventArgs) Handles dgv_LeaveList.CellValueChanged
        Try
            If blnDataLoad = True Then Exit Sub
            If TypeOf dgv_LeaveList.CurrentCell Is DataGridViewCheckBoxCell Then
                dgv_LeaveList.CommitEdit(DataGridViewDataErrorContexts.Commit)
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Commits the checkbox at once so the new value can be read here; unchecking resets the row's
    ''' allowance and carry-forward to 0 and "No" and locks its cells, which keeps CheckControl's
    ''' carry-forward rule met for unselected rows, while checking unlocks them.
    ''' </summary>
    Private Sub dgv_LeaveList_CurrentCellDirtyStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgv_LeaveList.CurrentCellDirtyStateChanged
        Try
            If blnDataLoad = True Then Exit Sub
            If TypeOf dgv_LeaveList.CurrentCell Is DataGridViewCheckBoxCell Then
                dgv_LeaveList.CommitEdit(DataGridViewDataErrorContexts.Commit)
                Dim intChk As Integer = IIf(IsDBNull(dgv_LeaveList.Item("chk", dgv_LeaveList.CurrentRow.Index).Value), 0, dgv_LeaveList.Item("chk", dgv_LeaveList.CurrentRow.Index).Value)
                intRow = dgv_LeaveList.CurrentCell.RowIndex
                If intChk = 0 Then
                    ' A null total is read as 1 so that it, too, is reset to 0.
                    If IIf(IsDBNull(dgv_LeaveList.Item("total_alwd", dgv_LeaveList.CurrentRow.Index).Value), 1, dgv_LeaveList.Item("total_alwd", dgv_LeaveList.CurrentRow.Index).Value) > 0 Then dgv_LeaveList.Item("total_alwd", dgv_LeaveList.CurrentRow.Index).Value = 0
                    If IIf(IsDBNull(dgv_LeaveList.Item("negative_alwd", dgv_LeaveList.CurrentRow.Index).Value), "No", dgv_LeaveList.Item("negative_alwd", dgv_LeaveList.CurrentRow.Index).Value) <> "No" Then dgv_LeaveList.Item("negative_alwd", dgv_LeaveList.CurrentRow.Index).Value = "No"
                    If IIf(IsDBNull(dgv_LeaveList.Item("carry_forward_alwd", dgv_LeaveList.CurrentRow.Index).Value), "No", dgv_LeaveList.Item("carry_forward_alwd", dgv_LeaveList.CurrentRow.Index).Value) <> "No" Then dgv_LeaveList.Item("carry_forward_alwd", dgv_LeaveList.CurrentRow.Index).Value = "No"
                    If IIf(IsDBNull(dgv_LeaveList.Item("max_carry_forward", dgv_LeaveList.CurrentRow.Index).Value), 1, dgv_LeaveList.Item("max_carry_forward", dgv_LeaveList.CurrentRow.Index).Value) > 0 Then dgv_LeaveList.Item("max_carry_forward", dgv_LeaveList.CurrentRow.Index).Value = 0
                    For intCol = 4 To dgv_LeaveList.Columns.Count - 1
                        dgv_LeaveList(intCol, intRow).ReadOnly = True
                    Next
                Else
                    For intCol = 4 To dgv_LeaveList.Columns.Count - 1
                        dgv_LeaveList(intCol, intRow).ReadOnly = False

                    Next
                End If
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub
End Class
