' Provides a dialog for creating, modifying or viewing a student group. A group has a name,
' remarks, an applicable date, two weekly-off choices, a grid of rules, and a six-row grid of
' weeks for the second weekly off. The constructor stores the call type, id, selected record and
' database type, and Load uses them to decide which grids to fill and what to lock. Save runs
' CheckControl first. It then writes in a fixed order: AddCategoryMaster builds the shared tempDt,
' AddCategoryMaster_Tra sends that same tempDt to a second table, and Add_WeeklyOff_II inserts one
' row per ticked week. The form also paints its own border and can be dragged by its header.
Imports BCLEFM
Public Class frm_StudentGroupMaster
    ''' <summary>
    ''' Receives the empty master dataset fetched for each second-weekly-off insert in
    ''' Add_WeeklyOff_II; it is replaced on every ticked week.
    ''' </summary>
    Private objDataSet As DataSet
    Private strCallType As String                                                                              'To Check the Call Type (New/Modify/View)
    ''' <summary>
    ''' strNewText pre-fills the group name in New mode; strDatabaseType ("SQL", "ACCESS" or
    ''' anything else) is passed to every data call and picks the date-literal format.
    ''' </summary>
    Private strFormHeader, strNewText, strDedValue, strDatabaseType As String
    ''' <summary>
    ''' blnDataLoad is True while Fill_DataGrid binds and styles the rules grid, so the grid's
    ''' value-change handlers ignore changes made by code.
    ''' </summary>
    Private blnNew, blnEdit, blnDataLoad As Boolean                                                  'Boolean Variable for New,Edit,DataLoad
    ''' <summary>
    ''' In New mode this is replaced by LoadMaxID at load and again at save; in Modify/View it is
    ''' the id passed to the constructor.
    ''' </summary>
    Private intCate_ID As Integer                                                                             'Interger Variable for Category Id
    ''' <summary>
    ''' intApplied and intRuleId are scratch values overwritten on every row of the grid loops.
    ''' </summary>
    Private i, intApplied, intRuleId, intTimeValue As Integer
    ''' <summary>
    ''' Fill_Data reads name, first_weekly_off, second_weekly_off, applicable_date and remarks from
    ''' its first row; it is also handed to Transaction_log as the earlier record.
    ''' </summary>
    Private Dt_SelectedMaster As New DataTable                                                          'Use For Edit/View Record
    ''' <summary>
    ''' Holds the rules as loaded; Dt_Rules_List is a copy, so grid edits never touch this table.
    ''' </summary>
    Private Dt_Fill_Rules As New DataTable
    ''' <summary>
    ''' Bound to dgv_RulesList; AddCategoryMaster copies it into tempDt, so grid edits reach the
    ''' database only through this table.
    ''' </summary>
    Private Dt_Rules_List As New DataTable
    ''' <summary>
    ''' Six in-memory rows (weeks 1 to 5 and "Last") bound to dgv_WeeklyII_Status; CheckControl sums
    ''' its chk column.
    ''' </summary>
    Private Dt_Weekly_Off As New DataTable
    ''' <summary>
    ''' Stored second-weekly-off rows for the group and date_Applicable, matched to grid rows by
    ''' week_no.
    ''' </summary>
    Private Dt_Fill_WO_II As New DataTable
    Private DT_OTOption As New DataTable
    Private DT_AutoShift As New DataTable
    ''' <summary>
    ''' Built by AddCategoryMaster and reused by AddCategoryMaster_Tra, so the second must run after
    ''' the first within the same save.
    ''' </summary>
    Private tempDt As New DataTable

    Private strQuery As String
    ''' <summary>
    ''' Items for the "Deduct As" combo column; it must be filled before Fill_DataGrid creates that
    ''' column.
    ''' </summary>
    Private Arr As New ArrayList
    ''' <summary>
    ''' Items for the "Status" combo in the weekly-off grid.
    ''' </summary>
    Private ArrDay_Status As New ArrayList
    ''' <summary>
    ''' Applicable date of the loaded record. It is used to fetch stored weekly offs, and
    ''' UpdateCategoryMaster compares it with the picker.
    ''' </summary>
    Private date_Applicable As Date
    ''' <summary>
    ''' Editing control of the numeric rule column, captured in EditingControlShowing so it can be
    ''' given a key filter.
    ''' </summary>
    Private TxtBox As New TextBox
    Private df As MyProgress
    Private dtp_DayFrom As String

    ''' <summary>
    ''' Sending WM_NCLBUTTONDOWN with HT_CAPTION after ReleaseCapture makes Windows treat a mouse
    ''' press as a press on the title bar, which lets the header move the form.
    ''' </summary>
    Public Const WM_NCLBUTTONDOWN As Integer = &HA1
    Public Const HT_CAPTION As Integer = &H2
    <Runtime.InteropServices.DllImport("user32.dll")> Public Shared Function SendMessage(ByVal hWnd As IntPtr, ByVal Msg As Integer, ByVal wParam As Integer, ByVal lParam As Integer) As Integer
    End Function
    <Runtime.InteropServices.DllImport("user32.dll")> Public Shared Function ReleaseCapture() As Boolean
    End Function
    ''' <summary>
    ''' Fill_ArrList runs first because Fill_DataGrid builds a combo from Arr. FillApply_WeeklyOff
    ''' runs after Fill_Weekly_OffGrid because it ticks rows in that grid. Fill_Data runs before the
    ''' grids in Modify and View so date_Applicable is set before FillApply_WeeklyOff uses it.
    ''' </summary>
    Private Sub frm_StudentMaster_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try

            Fill_ArrList()
            If strCallType.ToUpper = "NEW" Then
                blnNew = True
                blnEdit = False
                Clear_Control(Me)
                Fill_DataGrid()
                Fill_Weekly_OffGrid()
                intCate_ID = LoadMaxID()
                txt_CategoryName.Text = strNewText
                txt_CategoryName.Focus()
                ' A new group starts with the first combo at index 0 and the second at index 7.
                ' Index 7 on the second combo fires its SelectedIndexChanged handler, which
                ' disables and unticks the week grid.
                ddl_WeeklyOff_I.SelectedIndex = 0
                ddl_WeeklyOff_II.SelectedIndex = 7
            ElseIf strCallType.ToUpper = "MODIFY" Then
                Fill_Data()
                blnNew = False
                blnEdit = True
                Fill_DataGrid()
                Fill_Weekly_OffGrid()
                FillApply_WeeklyOff()
                txt_CategoryName.Focus()
            ElseIf strCallType.ToUpper = "VIEW" Then
                Fill_Data()
                Fill_DataGrid()
                Fill_Weekly_OffGrid()
                FillApply_WeeklyOff()
                ' Enable_False covers the form generally; the save button, week grid and both
                ' combos are then locked one by one.
                Enable_False(Me)
                btn_Save.Enabled = False
                dgv_WeeklyII_Status.ReadOnly = True
                ddl_WeeklyOff_I.Enabled = False
                ddl_WeeklyOff_II.Enabled = False
            End If

            ' Outside wizard mode the form draws its own border and redraws on resize; inside it
            ' the Save and Exit buttons are hidden.
            If m_Variable.blnWizardOn = False Then
                AddHandler Me.Paint, AddressOf BorderPaint
                AddHandler Me.Resize, AddressOf Invalidate
            Else
                btn_Save.Visible = False
                btn_Exit.Visible = False

            End If

        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Returns the next id from the STUCATEGORY master. If the call throws, the message is shown
    ''' and the function ends without a Return, giving 0, which btn_Save treats as "do not save".
    ''' </summary>
    Public Function LoadMaxID() As Integer
        Using BCLmodule As New TORMENEXCommonMaster(m_Variable.G_ConString, "STUCATEGORY", strDatabaseType, 1)
            Try
                Return BCLmodule.GetMaxMasterID(strDatabaseType)
            Catch ex As Exception
                MessageBox.Show(ex.Message.ToString)
            End Try
        End Using
    End Function
    ''' <summary>
    ''' Copies the first selected row into the controls. An empty table leaves the controls as they
    ''' are.
    ''' </summary>
    Private Sub Fill_Data() 'To Get Data from Data Base
        Try
            If Dt_SelectedMaster.Rows.Count > 0 Then
                txt_CategoryName.Text = Dt_SelectedMaster.Rows(0)("name")
                ddl_WeeklyOff_I.Text = Dt_SelectedMaster.Rows(0)("first_weekly_off")
                ddl_WeeklyOff_II.Text = Dt_SelectedMaster.Rows(0)("second_weekly_off")
                dtp_Applicable.Value = Dt_SelectedMaster.Rows(0)("applicable_date")
                txt_Remarks.Text = Dt_SelectedMaster.Rows(0)("remarks").ToString
                ' Kept apart from the picker so UpdateCategoryMaster can tell whether the user
                ' changed the applicable date.
                date_Applicable = Dt_SelectedMaster.Rows(0)("applicable_date")
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Cleared first so a repeated call does not duplicate the combo items.
    ''' </summary>
    Private Sub Fill_ArrList()
        Arr.Clear()
        Arr.Add("Full Day")
        Arr.Add("Half Day")
        Arr.Add("Absent")
        Arr.Add("Leave")
    End Sub
    ''' <summary>
    ''' New mode loads the rule template with GetMaster(0); Modify and View load the group's rules
    ''' with GetMasterById and a fixed date string. blnDataLoad guards the change handlers while the
    ''' grid is rebuilt.
    ''' </summary>
    Private Sub Fill_DataGrid()
        Try
            blnDataLoad = True
            ''Fill Datagrid with Data from Table
            If blnNew = True Then
                Using BCLmodule As New TORMENEXCommonMaster(m_Variable.G_ConString, "STUCATEGORY_ID", strDatabaseType, 1)
                    Me.Dt_Fill_Rules = BCLmodule.GetMaster(0, strDatabaseType).Tables("Master_info")
                    Dt_Rules_List = Dt_Fill_Rules.Copy
                End Using
            Else  ''Edit Time
                Using BCLmodule As New TORMENEXCommonMaster(m_Variable.G_ConString, "STUCATEGORY_ID", strDatabaseType, 1)
                    Me.Dt_Fill_Rules = BCLmodule.GetMasterById(intCate_ID, "01/01/1900", strDatabaseType).Tables("Master_info")
                    Dt_Rules_List = Dt_Fill_Rules.Copy
                End Using
            End If

            ' Clearing DataSource first drops the previous binding before the copy is bound again.
            dgv_RulesList.DataSource = Nothing
            dgv_RulesList.DataSource = Dt_Rules_List
            ' The id and rule_id columns are created with width 0; their values are still read by
            ' the row loops and by AddCategoryMaster.
            dgv_RulesList.CreateTextBox("id", "id", 0, True, False)
            dgv_RulesList.CreateTextBox("disp_pos", "Rule No.", 60, True, True)
            dgv_RulesList.CreateTextBox("rule_id", "rule_id", 0, True, False)
            dgv_RulesList.CreateCheckBox("applied", "Select", 50, False, True, False, False)
            dgv_RulesList.CreateTextBox("rule_name", "Rule Name", 110, True, True)
            dgv_RulesList.CreateTextBox("time_value", "Numeric", 60, False, True)
            dgv_RulesList.CreateCombo("deduct_value", "Deduct As", Arr, 80, False, True)

            Me.dgv_RulesList.Columns("rule_name").AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
            dgv_RulesList.AllowUserToAddRows = False
            dgv_RulesList.SelectionMode = DataGridViewSelectionMode.CellSelect
            dgv_RulesList.MultiSelect = False
            dgv_RulesList.AlternatingRowsDefaultCellStyle.BackColor = Color.Bisque

            ' In New or Edit, rows whose rule id is in the listed set get a grey read-only
            ' time_value. Every row then ends with an empty, grey, read-only deduct_value,
            ' whatever its id. View mode makes the whole grid read-only instead.
            If blnNew = True Or blnEdit = True Then
                For i = 0 To dgv_RulesList.Rows.Count - 1
                    ' A null rule_id gives 0, which matches no listed id. Otherwise the trimmed
                    ' text is converted implicitly to Integer.
                    intRuleId = IIf(IsDBNull(dgv_RulesList.Item("rule_id", i).Value), 0, dgv_RulesList.Item("rule_id", i).Value.ToString.Trim)

                    If intRuleId = 2 Or intRuleId = 3 Or intRuleId = 4 Or intRuleId = 7 Or intRuleId = 19 Or intRuleId = 20 Or intRuleId = 21 Or intRuleId = 25 Or intRuleId = 26 Or intRuleId = 27 Then
                        dgv_RulesList.Item("time_value", i).Style.ForeColor = Color.LightGray
                        dgv_RulesList.Item("time_value", i).Style.BackColor = Color.LightGray
                        dgv_RulesList.Rows(i).Cells("time_value").ReadOnly = True
                        dgv_RulesList.Item("time_value", i).Style.SelectionForeColor = Color.Transparent

                        dgv_RulesList.Item("deduct_value", i).Value = ""
                        dgv_RulesList.Item("deduct_value", i).Style.BackColor = Color.LightGray
                        dgv_RulesList.Rows(i).Cells("deduct_value").ReadOnly = True

                    End If
                    dgv_RulesList.Item("deduct_value", i).Value = ""
                    dgv_RulesList.Item("deduct_value", i).Style.BackColor = Color.LightGray
                    dgv_RulesList.Rows(i).Cells("deduct_value").ReadOnly = True

                Next
            Else
                Me.dgv_RulesList.ReadOnly = True
            End If

            ' Sorting is turned off, so row order stays the load order that the index-based loops
            ' walk.
            For Each col As DataGridViewColumn In dgv_RulesList.Columns
                col.SortMode = DataGridViewColumnSortMode.NotSortable
            Next
            blnDataLoad = False
        Catch ex As Exception

            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Builds the schema of Dt_Weekly_Off in code and adds six default rows, all unticked with
    ''' "Full Day".
    ''' </summary>
    Private Sub Fill_Weekly_OffGrid()

        Dim intweek As Integer

        Try
            ArrDay_Status.Add("Full Day")
            ArrDay_Status.Add("Half Day")
            ArrDay_Status.Add("Qtr Day")

            Dt_Weekly_Off.Clear()

            ' chk is typed Int32 so the "sum(chk)" expression in CheckControl adds numbers.
            Dim F_Check As New DataColumn("chk", Type.GetType("System.Int32"))
            F_Check.AllowDBNull = True
            Dt_Weekly_Off.Columns.Add(F_Check)

            F_Check = New DataColumn("week_no", Type.GetType("System.String"))
            F_Check.AllowDBNull = True
            F_Check.MaxLength = 10
            Dt_Weekly_Off.Columns.Add(F_Check)

            F_Check = New DataColumn("Day_status", Type.GetType("System.String"))
            F_Check.AllowDBNull = True
            F_Check.MaxLength = 20
            Dt_Weekly_Off.Columns.Add(F_Check)

            dgv_WeeklyII_Status.DataSource = Dt_Weekly_Off

            dgv_WeeklyII_Status.CreateCheckBox("chk", "Select", 45, False, True)
            dgv_WeeklyII_Status.CreateTextBox("week_no", "Week", 50, True, True)
            dgv_WeeklyII_Status.CreateCombo("Day_status", "Status", ArrDay_Status, 80, False, True)

            ' intweek 1 to 5 becomes "1" to "5" and 6 becomes "Last"; Add_WeeklyOff_II turns
            ' "Last" back into 100.
            For intweek = 1 To 6
                Dim row As DataRow = Dt_Weekly_Off.NewRow()
                row("chk") = 0
                If intweek = 6 Then
                    row("week_no") = "Last"
                Else
                    row("week_no") = intweek.ToString
                End If
                row("Day_status") = "Full Day"
                Dt_Weekly_Off.Rows.Add(row)
            Next
            ' Marks the default rows as unchanged once they are in place.
            Dt_Weekly_Off.AcceptChanges()
            dgv_WeeklyII_Status.Refresh()
            dgv_WeeklyII_Status.DefaultCellStyle.BackColor = Color.White
            dgv_WeeklyII_Status.AlternatingRowsDefaultCellStyle.BackColor = Color.Bisque
            dgv_WeeklyII_Status.Columns("Day_status").AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try

    End Sub
    ''' <summary>
    ''' Fetches the stored second weekly offs for intCate_ID and date_Applicable. Each stored row
    ''' ticks the grid row with the same week_no and copies its Day_status. The match ignores case
    ''' and spaces, so a stored "last" ticks the "Last" row, and a stored week with no grid row is
    ''' skipped.
    ''' </summary>
    Private Sub FillApply_WeeklyOff()
        Dim intRow As Integer
        Dim intMaster As Integer

        Try
            Using TORMENEXModule As New TORMENEXCommonMaster(m_Variable.G_ConString, "STU_WO_II", strDatabaseType, 1)
                Dt_Fill_WO_II = TORMENEXModule.GetMasterById(intCate_ID, date_Applicable, strDatabaseType).Tables("Master_info")
            End Using
            If dgv_WeeklyII_Status.Rows.Count > 0 Then
                For intMaster = 0 To Dt_Fill_WO_II.Rows.Count - 1
                    For intRow = 0 To dgv_WeeklyII_Status.Rows.Count - 1
                        If dgv_WeeklyII_Status.Item("week_no", intRow).Value.ToString.ToLower.Trim = Dt_Fill_WO_II.Rows(intMaster).Item("week_no").ToString.Trim.ToLower.Trim Then
                            dgv_WeeklyII_Status.Item("chk", intRow).Value = 1
                            dgv_WeeklyII_Status.Item("Day_status", intRow).Value = Dt_Fill_WO_II.Rows(intMaster).Item("Day_status").ToString
                        End If
                    Next
                Next
            End If
        Catch ex As Exception

            ShowErrorMessage(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Restores row states after a failed check or a declined confirmation. Rule ids 2, 3 and 4 get
    ''' a grey read-only time_value and a blank deduct_value. Id 2 is also greyed, ticked and
    ''' locked. Id 1 only has its deduct_value blanked.
    ''' </summary>
    Private Sub Disable_DataGrid()
        Try
            For i = 0 To dgv_RulesList.Rows.Count - 1
                intRuleId = IIf(IsDBNull(dgv_RulesList.Item("rule_id", i).Value), 0, dgv_RulesList.Item("rule_id", i).Value.ToString.Trim)

                If intRuleId = 2 Or intRuleId = 3 Or intRuleId = 4 Then
                    dgv_RulesList.Item("time_value", i).Style.ForeColor = Color.LightGray
                    dgv_RulesList.Item("time_value", i).Style.BackColor = Color.LightGray
                    dgv_RulesList.Rows(i).Cells("time_value").ReadOnly = True
                    dgv_RulesList.Item("time_value", i).Style.SelectionForeColor = Color.Transparent

                    dgv_RulesList.Item("deduct_value", i).Value = ""
                    dgv_RulesList.Item("deduct_value", i).Style.BackColor = Color.LightGray
                    dgv_RulesList.Rows(i).Cells("deduct_value").ReadOnly = False
                    If intRuleId = 2 Then
                        dgv_RulesList.Rows(i).DefaultCellStyle.BackColor = Color.LightGray
                        dgv_RulesList.Rows(i).Cells("applied").ReadOnly = True
                        dgv_RulesList.Item("applied", i).Value = 1
                    End If

                End If
                If intRuleId = 1 Then
                    dgv_RulesList.Item("deduct_value", i).Value = ""
                    dgv_RulesList.Item("deduct_value", i).Style.BackColor = Color.LightGray
                    dgv_RulesList.Rows(i).Cells("deduct_value").ReadOnly = False
                End If

            Next
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Runs the checks in order and stops at the first failure with a message and focus. The name
    ''' is required and must not already exist. The two weekly offs must differ unless either is at
    ''' index 7. If the second is not "NONE", at least one week must be ticked. An applied rule 1
    ''' needs a non-zero numeric value.
    ''' </summary>
    Public Function CheckControl() As Boolean
        Dim blnApplied As Boolean
        Try
            ep.BlinkStyle = ErrorBlinkStyle.AlwaysBlink

            If IsFieldFilled(txt_CategoryName, ep, "Please Enter Group Name !", "Group Name is Required") = False Then
                Return False
            End If
            If IsAlreadyExistCommonMaster(txt_CategoryName.Text.Trim, intCate_ID.ToString) Then
                MessageBox.Show("Please Check Group Name, Already Exist !", "Duplicate Group Name   ", MessageBoxButtons.OK, MessageBoxIcon.Error)
                txt_CategoryName.Focus()
                Return False
            End If

            ' Example: indexes 3 and 3 are rejected, while 3 and 7 skip the comparison.
            If ddl_WeeklyOff_I.SelectedIndex <> 7 And ddl_WeeklyOff_II.SelectedIndex <> 7 Then
                If ddl_WeeklyOff_I.SelectedIndex = ddl_WeeklyOff_II.SelectedIndex Then
                    MessageBox.Show("Please Check Weekly Off !", "Both Weekly off are same", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    ddl_WeeklyOff_I.Focus()
                    Return False
                End If
            End If

            If ddl_WeeklyOff_II.Text.Trim.ToUpper <> "NONE" Then
                ' Compute returns the total of chk; with every week unticked it is 0 and the check
                ' fails.
                Dim Chk As Integer = Dt_Weekly_Off.Compute("sum(chk)", "")
                If Chk = 0 Then
                    MessageBox.Show("Please Select second weekly off !", "Select ", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    dgv_WeeklyII_Status.Focus()
                    Return False
                End If
            End If

            Dt_Rules_List.AcceptChanges()

            blnApplied = False
            For i = 0 To dgv_RulesList.Rows.Count - 1
                ' The applied text ("True", "False", "1" or "0") is converted implicitly to
                ' Boolean; null counts as 0, which is False.
                blnApplied = IIf(IsDBNull(dgv_RulesList.Item("applied", i).Value), 0, dgv_RulesList.Item("applied", i).Value.ToString.Trim)
                intRuleId = IIf(IsDBNull(dgv_RulesList.Item("rule_id", i).Value), 0, dgv_RulesList.Item("rule_id", i).Value.ToString.Trim)

                If intRuleId = 1 And blnApplied Then
                    ' A null time_value counts as 0, so an applied rule 1 with an empty numeric
                    ' cell fails here.
                    If IIf(IsDBNull(dgv_RulesList.Item("time_value", i).Value), 0, dgv_RulesList.Item("time_value", i).Value.ToString.Trim) = 0 Then
                        MessageBox.Show("Please Enter Numeric Value....for Rule No :  " & intRuleId, "Require", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                        dgv_RulesList.Item("deduct_value", i).Selected = True
                        Return False
                    End If
                End If
            Next

            Return True

        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Function
    ''' <summary>
    ''' Calls IsAlreadyMasterName on the STUCATEGORY master with the current name text and
    ''' intCate_ID.
    ''' </summary>
    Public Function IsAlreadyExistCommonMaster(ByVal CompanyNm As String, ByVal strcompcode As String) As Boolean
        Using BCLmodule As New TORMENEXCommonMaster(m_Variable.G_ConString, "STUCATEGORY", strDatabaseType, 1)
            IsAlreadyExistCommonMaster = BCLmodule.IsAlreadyMasterName(txt_CategoryName.Text.Trim, intCate_ID.ToString, 0, strDatabaseType)
        End Using
    End Function
#Region "Button Events"
    ''' <summary>
    ''' New mode asks for confirmation, fetches a fresh id and writes the header rows. Only when the
    ''' id is non-zero and AddCategoryMaster succeeds does it write the second table and the weekly
    ''' offs, then close. Edit mode skips both message boxes in wizard mode. Any exception from
    ''' UpdateCategoryMaster is reported here and the form stays open.
    ''' </summary>
    Public Sub btn_Save_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Save.Click
        Dim dlgRes As DialogResult
        Try
            If Not CheckControl() Then
                ' A failed check leaves the rules grid styles to be reapplied before the user
                ' edits again.
                Disable_DataGrid()
                Exit Sub
            End If

            If blnNew Then
                dlgRes = MessageBox.Show(ConfirmationMessage(m_Variable.MessageBoxMessage.Save), GetCaption(m_Variable.Caption.Save), MessageBoxButtons.YesNo, MessageBoxIcon.Question)
                If dlgRes = Windows.Forms.DialogResult.Yes Then
                    ' The id is fetched again at the moment of saving, replacing the one shown
                    ' since load.
                    intCate_ID = LoadMaxID()
                    If intCate_ID <> 0 AndAlso AddCategoryMaster() Then
                        AddCategoryMaster_Tra()
                        Add_WeeklyOff_II()
                        MessageBox.Show(ResultMessage(m_Variable.MessageBoxMessage.Save), GetCaption(m_Variable.Caption.Save), MessageBoxButtons.OK, MessageBoxIcon.Information)
                        Me.Close()
                    End If
                Else
                    Disable_DataGrid()
                End If
            ElseIf blnEdit Then
                If Not m_Variable.blnWizardOn Then
                    dlgRes = MessageBox.Show(ConfirmationMessage(m_Variable.MessageBoxMessage.Update), GetCaption(m_Variable.Caption.Update), MessageBoxButtons.YesNo, MessageBoxIcon.Question)
                    If dlgRes = Windows.Forms.DialogResult.Yes Then
                        UpdateCategoryMaster()
                        If Not m_Variable.blnWizardOn Then
                            MessageBox.Show(ResultMessage(m_Variable.MessageBoxMessage.Update), GetCaption(m_Variable.Caption.Update), MessageBoxButtons.OK, MessageBoxIcon.Information)
                        End If
                        Me.Close()
                    Else
                        Disable_DataGrid()
                    End If
                Else
                    UpdateCategoryMaster()
                    Me.Close()
                End If

            End If

        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Passes tempDt to BulkInsert_tran for studentgroup_master_tra, together with a delete
    ''' statement keyed on intCate_ID, and logs success or failure. It returns True only when the
    ''' bulk call reports success.
    ''' </summary>
    Public Function AddCategoryMaster_Tra() As Boolean
        Try

            Using BCLmodule As New TORMENEXDevice(m_Variable.G_ConString, 0, strDatabaseType)
                Dim deleteQuery As String = "delete from studentgroup_master_tra where id=" & intCate_ID & " "
                If BCLmodule.BulkInsert_tran(tempDt, "studentgroup_master_tra", deleteQuery, strDatabaseType) Then
                    AddCategoryMaster_Tra = True
                    Transaction_log(intCate_ID, strCallType, m_Variable.strBtnName, Me.Name.ToString, "Success", "", tempDt, Dt_SelectedMaster, Nothing, strDatabaseType)
                Else
                    Throw New Exception("Insert Student Group Failed")
                End If
            End Using
        Catch ex As Exception
            Transaction_log(intCate_ID, strCallType, m_Variable.strBtnName, Me.Name.ToString, "Failed", ex.Message.ToString, tempDt, Nothing, Nothing, strDatabaseType)
            ShowErrorMessage(ex)
        End Try
    End Function
    ''' <summary>
    ''' Builds from and to date literals in one of three dialects: SQL quotes an MM/dd/yyyy string,
    ''' ACCESS wraps a yyyy/MM/dd string in cdate, and any other type wraps the date text in To_Date
    ''' with a dd/mm/yyyy mask. It then passes the AutoShift list to Insert_Multiple_Tran.
    ''' </summary>
    Public Function Add_OTOption() As Boolean
        Dim dtpFromDate, dtpToDate As Date
        Dim intID As Integer
        Dim DayFrom_Date, DayTo_Date As String
        Dim AutoShift As New ArrayList
        Dim dtp_string As String

        Try
            intID = 1
            dtpFromDate = New Date(dtp_Applicable.Value.Year, dtp_Applicable.Value.Month, dtp_Applicable.Value.Day)
            If strDatabaseType.Trim.ToUpper = "SQL" Then
                DayFrom_Date = "'" & dtpFromDate.ToString("MM/dd/yyyy") & "'"
                DayTo_Date = "'" & dtpToDate.ToString("MM/dd/yyyy") & "'"
            ElseIf strDatabaseType.Trim.ToUpper = "ACCESS" Then
                DayFrom_Date = " cdate('" & dtpFromDate.ToString("yyyy/MM/dd") & "')"
                DayTo_Date = " cdate('" & dtpToDate.ToString("yyyy/MM/dd") & "')"
            Else
                dtp_string = "'"
                DayFrom_Date = "To_Date(" & dtp_string & "" & dtpFromDate & "" & dtp_string & ",'dd/mm/yyyy')"
                DayTo_Date = "To_Date(" & dtp_string & "" & dtpToDate & "" & dtp_string & ",'dd/mm/yyyy')"

            End If

            Insert_Multiple_Tran(m_Variable.G_ConString, AutoShift, strDatabaseType)

        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Function
    ''' <summary>
    ''' Follows the same dialect branches as Add_OTOption and passes its own AutoShift list to
    ''' Insert_Multiple_Tran.
    ''' </summary>
    Public Function Add_AutoShift() As Boolean
        Dim dtpFromDate, dtpToDate As Date
        Dim intID As Integer
        Dim DayFrom_Date, DayTo_Date As String
        Dim AutoShift As New ArrayList
        Dim dtp_string As String

        Try
            intID = 1
            dtpFromDate = New Date(dtp_Applicable.Value.Year, dtp_Applicable.Value.Month, dtp_Applicable.Value.Day)
            If strDatabaseType.Trim.ToUpper = "SQL" Then
                DayFrom_Date = "'" & dtpFromDate.ToString("MM/dd/yyyy") & "'"
                DayTo_Date = "'" & dtpToDate.ToString("MM/dd/yyyy") & "'"
            ElseIf strDatabaseType.Trim.ToUpper = "ACCESS" Then
                DayFrom_Date = " cdate('" & dtpFromDate.ToString("yyyy/MM/dd") & "')"
                DayTo_Date = " cdate('" & dtpToDate.ToString("yyyy/MM/dd") & "')"
            Else
                dtp_string = "'"
                DayFrom_Date = "To_Date(" & dtp_string & "" & dtpFromDate & "" & dtp_string & ",'dd/mm/yyyy')"
                DayTo_Date = "To_Date(" & dtp_string & "" & dtpToDate & "" & dtp_string & ",'dd/mm/yyyy')"

            End If

            Insert_Multiple_Tran(m_Variable.G_ConString, AutoShift, strDatabaseType)

        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Function
    ''' <summary>
    ''' Inserts one STU_WO_II row for each ticked week, each with its own AddMaster call, using the
    ''' form's id and date, "Second" as status type and the row's Day_status. Example: weeks 2 and
    ''' Last ticked give two rows with weekday_no 2 and 100. It returns True once any row is saved,
    ''' and False when none is ticked.
    ''' </summary>
    Public Function Add_WeeklyOff_II() As Boolean
        Dim intweekday_no As Integer
        Dim strWeekLast As String

        Try
            For i = 0 To dgv_WeeklyII_Status.Rows.Count - 1
                ' The "0" fallback and the cell text are converted implicitly to Integer; only a
                ' non-zero value counts as ticked.
                intApplied = IIf(IsDBNull(dgv_WeeklyII_Status.Item("chk", i).Value), "0", dgv_WeeklyII_Status.Item("chk", i).Value.ToString.Trim)
                If intApplied <> 0 Then

                    strWeekLast = IIf(IsDBNull(dgv_WeeklyII_Status.Item("week_no", i).Value), "0", dgv_WeeklyII_Status.Item("week_no", i).Value.ToString.Trim)
                    If strWeekLast.ToUpper = "LAST" Then
                        intweekday_no = 100
                    Else
                        intweekday_no = Convert.ToInt32(strWeekLast)
                    End If

                    Using BCLmodule As New TORMENEXCommonMaster(m_Variable.G_ConString, "STU_WO_II", strDatabaseType, 1)
                        objDataSet = BCLmodule.GetNewMasterDS()

                        Dim rowNew As DataRow = objDataSet.Tables("Master_info").NewRow
                        rowNew("studentgroup_id") = intCate_ID
                        rowNew("date_apply") = dtp_Applicable.Value.Date
                        rowNew("weeklyoff_status") = "Second"
                        rowNew("day_status") = IIf(IsDBNull(dgv_WeeklyII_Status.Item("day_status", i).Value), "", dgv_WeeklyII_Status.Item("day_status", i).Value.ToString.Trim)
                        rowNew("weekday_no") = intweekday_no
                        objDataSet.Tables("Master_info").Rows.Add(rowNew)

                        ' A failed insert throws, so later ticked weeks are not attempted and the
                        ' Catch reports the error.
                        If Not BCLmodule.AddMaster(objDataSet, strDatabaseType) Then
                            Throw New Exception("Insert Second Weekly Master Failed")
                        Else
                            Add_WeeklyOff_II = True
                        End If
                    End Using
                End If
            Next
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Function
    ''' <summary>
    ''' Copies the rule rows into tempDt, adds the group header columns and fixes the first seven
    ''' column positions: sno, id, group_name, applicable_date, rule_id, disp_pos, applied. The
    ''' other columns keep their relative order after these. Every row gets the same header values,
    ''' so a group with 12 rules writes 12 rows.
    ''' </summary>
    Public Function AddCategoryMaster() As Boolean
        Dim AppliedVal, strComm_DelQry As String
        Dim blnApplied As Boolean
        Dim strBulkInsertQry As String
        Try
            Dt_Rules_List.AcceptChanges()
            tempDt = Dt_Rules_List.Copy
            tempDt.Columns.Add("sno")
            tempDt.Columns.Add("group_name")
            tempDt.Columns.Add("applicable_date")
            tempDt.Columns.Add("remarks")
            tempDt.Columns.Add("first_weekly_off")
            tempDt.Columns.Add("second_weekly_off")
            tempDt.Columns("sno").SetOrdinal(0)
            tempDt.Columns("id").SetOrdinal(1)
            tempDt.Columns("group_name").SetOrdinal(2)
            tempDt.Columns("applicable_date").SetOrdinal(3)
            tempDt.Columns("rule_id").SetOrdinal(4)
            tempDt.Columns("disp_pos").SetOrdinal(5)
            tempDt.Columns("applied").SetOrdinal(6)

            For i = 0 To tempDt.Rows.Count - 1
                tempDt.Rows(i)("id") = intCate_ID
                tempDt.Rows(i)("Group_name") = Trim(txt_CategoryName.Text)
                tempDt.Rows(i)("applicable_date") = dtp_Applicable.Value.Date
                tempDt.Rows(i)("remarks") = Trim(txt_Remarks.Text)
                tempDt.Rows(i)("first_weekly_off") = Trim(ddl_WeeklyOff_I.Text)
                tempDt.Rows(i)("second_weekly_off") = Trim(ddl_WeeklyOff_II.Text)
                AppliedVal = IIf(IsDBNull(tempDt.Rows(i)("applied").ToString), "0", tempDt.Rows(i)("applied").ToString)
                ' Checkbox values can arrive as Boolean text or as numbers, so "True", "1" and
                ' "-1" all become 1 and anything else, such as "False" or "", becomes 0.
                If AppliedVal = "True" Or AppliedVal = "1" Or AppliedVal = "-1" Then
                    tempDt.Rows(i)("applied") = 1

                Else
                    tempDt.Rows(i)("applied") = 0
                End If
            Next
            ' For ORACLE only, sno is numbered consecutively from the CATEGORY_SNO maximum. A
            ' maximum of 50 with three rows gives 50, 51 and 52. Other database types leave sno
            ' empty.
            If strDatabaseType = "ORACLE" Then
                Using objBC As New TORMENEXCommonMaster(m_Variable.G_ConString, "CATEGORY_SNO", strDatabaseType, 1)
                    Dim int_id As Long
                    int_id = objBC.GetMaxMasterID(strDatabaseType) - 1
                    For intRow As Integer = 0 To tempDt.Rows.Count - 1
                        int_id = int_id + 1
                        tempDt.Rows(intRow)("sno") = int_id
                    Next
                    tempDt.AcceptChanges()
                End Using
            End If

            m_Variable.strBtnName = ""

            Using TORMENEXDevice As New TORMENEXDevice(m_Variable.G_ConString, 0, strDatabaseType)
                ' The delete statement targets this id and the picker's date, formatted as a
                ' quoted MM/dd/yyyy string. It is handed to BulkInsert_tran with the rows.
                strBulkInsertQry = "delete from studentgroup_master where id=" & intCate_ID & " and applicable_date='" & dtp_Applicable.Value.Date.ToString("MM/dd/yyyy") & "'"
                If TORMENEXDevice.BulkInsert_tran(tempDt, "studentgroup_master", strBulkInsertQry, strDatabaseType) Then

                    AddCategoryMaster = True
                    Transaction_log(intCate_ID, strCallType, m_Variable.strBtnName, Me.Name.ToString, "Success", "", tempDt, Dt_SelectedMaster, Nothing, strDatabaseType)
                Else
                    Throw New Exception("Insert Student Group Failed")
                End If
            End Using

        Catch ex As Exception
            ShowErrorMessage(ex)
            Transaction_log(intCate_ID, strCallType, m_Variable.strBtnName, Me.Name.ToString, "Failed", ex.Message.ToString, tempDt, Nothing, Nothing, strDatabaseType)
        End Try
    End Function
    ''' <summary>
    ''' Compares the picker's date, with time removed, against the loaded date. When they are equal,
    ''' the stored second weekly offs for that date are deleted so the rows Add_WeeklyOff_II writes
    ''' replace them. A changed date keeps the old date's rows and adds rows for the new date.
    ''' Failures are rethrown to btn_Save.
    ''' </summary>
    Private Sub UpdateCategoryMaster()
        Dim dtp_xdate As Date

        Try
            dtp_xdate = New Date(dtp_Applicable.Value.Year, dtp_Applicable.Value.Month, dtp_Applicable.Value.Day)
            If date_Applicable = dtp_xdate Then
                Using BCLmodule As New TORMENEXCommonMaster(m_Variable.G_ConString, "STU_WO_II", strDatabaseType, 1)
                    BCLmodule.DeleteMaster(intCate_ID.ToString, date_Applicable, 0, strDatabaseType)
                End Using
            End If
            ' AddCategoryMaster catches its own errors and returns False, which this turns into an
            ' exception so the later writes are skipped.
            If Not AddCategoryMaster() Then
                Throw New Exception("Update Student Group Failed")
            End If
            AddCategoryMaster_Tra()
            Add_WeeklyOff_II()

        Catch ex As Exception
            Throw
        End Try
    End Sub
#End Region
    ''' <summary>
    ''' Designer constructor; none of the call settings are set here.
    ''' </summary>
    Public Sub New()
        ' This call is required by the win Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub
    ''' <summary>
    ''' Stores the call settings before InitializeComponent, because Load reads them. The database
    ''' type defaults to "SQL".
    ''' </summary>
    Public Sub New(ByVal CallType As String, ByVal frmHeaderName As String, Optional ByVal intMst_Id As Integer = 0, Optional ByVal Dt_Selected_Record As DataTable = Nothing, Optional ByVal strAddText As String = "", Optional ByVal strDbtype As String = "SQL")
        strCallType = CallType
        strNewText = strAddText
        intCate_ID = intMst_Id
        Dt_SelectedMaster = Dt_Selected_Record
        strFormHeader = frmHeaderName
        strDatabaseType = strDbtype
        InitializeComponent()
    End Sub
    ''' <summary>
    ''' Closes only after the user confirms.
    ''' </summary>
    Private Sub btn_Exit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Exit.Click
        Dim dlgRes As DialogResult
        dlgRes = MessageBox.Show(ConfirmationMessage(m_Variable.MessageBoxMessage.Close), GetCaption(m_Variable.Caption.Close), MessageBoxButtons.YesNo, MessageBoxIcon.Question)

        If dlgRes = Windows.Forms.DialogResult.Yes Then
            Me.Close()
        End If
    End Sub
    ''' <summary>
    ''' Attached to the numeric rule editor: digits and control keys such as Backspace pass through,
    ''' and every other key is swallowed.
    ''' </summary>
    Private Sub TextBox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        If Not (Char.IsNumber(e.KeyChar) Or Char.IsControl(e.KeyChar)) Then
            e.Handled = True
        Else
            e.Handled = False
        End If

    End Sub

    ''' <summary>
    ''' Ignored while the grid is loading. When a checkbox change leaves applied at 0, the row's
    ''' numeric value is reset to 0 and its deduct value to "". Example: unticking a row with value
    ''' 15 sets it to 0.
    ''' </summary>
    Private Sub dgv_RulesList_CellValueChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv_RulesList.CellValueChanged
        Try
            If blnDataLoad = True Then Exit Sub
            If TypeOf dgv_RulesList.CurrentCell Is DataGridViewCheckBoxCell Then
                dgv_RulesList.CommitEdit(DataGridViewDataErrorContexts.Commit)
                Dim intRowApplied As Integer = IIf(IsDBNull(dgv_RulesList.Item("applied", e.RowIndex).Value), 0, dgv_RulesList.Item("applied", e.RowIndex).Value)
                If intRowApplied = 0 Then
                    If dgv_RulesList.Item("time_value", e.RowIndex).Value > 0 Then
                        dgv_RulesList.Item("time_value", e.RowIndex).Value = 0
                    End If
                    If dgv_RulesList.Item("deduct_value", e.RowIndex).Value <> "" Then
                        dgv_RulesList.Item("deduct_value", e.RowIndex).Value = ""
                    End If
                End If
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Commits a checkbox edit as soon as it is clicked, so the value is stored without leaving the
    ''' cell. A null time_value is treated as 1 here so it is also reset to 0 when the row is
    ''' unticked.
    ''' </summary>
    Private Sub dgv_RulesList_CurrentCellDirtyStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgv_RulesList.CurrentCellDirtyStateChanged
        Try
            If blnDataLoad = True Then Exit Sub
            If TypeOf dgv_RulesList.CurrentCell Is DataGridViewCheckBoxCell Then
                dgv_RulesList.CommitEdit(DataGridViewDataErrorContexts.Commit)
                Dim intRowApplied As Integer = IIf(IsDBNull(dgv_RulesList.Item("applied", dgv_RulesList.CurrentRow.Index).Value), 0, dgv_RulesList.Item("applied", dgv_RulesList.CurrentRow.Index).Value)
                If intRowApplied = 0 And (IIf(IsDBNull(dgv_RulesList.Item("time_value", dgv_RulesList.CurrentRow.Index).Value), 1, dgv_RulesList.Item("time_value", dgv_RulesList.CurrentRow.Index).Value) > 0) Then
                    dgv_RulesList.Item("time_value", dgv_RulesList.CurrentRow.Index).Value = 0
                End If
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' In New or Edit, the editor for the column at index 5 is limited to four characters and given
    ''' the digit-only key filter.
    ''' </summary>
    Private Sub dgv_RulesList_EditingControlShowing(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewEditingControlShowingEventArgs) Handles dgv_RulesList.EditingControlShowing
        Try
            If blnNew = True Or blnEdit = True Then
                If dgv_RulesList.CurrentCell.ColumnIndex = 5 Then
                    TxtBox = CType(e.Control, TextBox)
                    TxtBox.MaxLength = 4
                    AddHandler TxtBox.KeyPress, AddressOf TextBox_KeyPress
                End If
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Index 7 disables the week grid and unticks every week; any other index enables the grid
    ''' again.
    ''' </summary>
    Private Sub ddl_WeeklyOff_II_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ddl_WeeklyOff_II.SelectedIndexChanged
        Try
            If ddl_WeeklyOff_II.SelectedIndex = 7 Then
                dgv_WeeklyII_Status.Enabled = False
                For i = 0 To dgv_WeeklyII_Status.Rows.Count - 1
                    dgv_WeeklyII_Status.Item("chk", i).Value = 0
                Next
            Else
                dgv_WeeklyII_Status.Enabled = True
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Enter moves focus to the next control as Tab would.
    ''' </summary>
    Private Sub dtp_Applicable_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles dtp_Applicable.KeyPress
        If e.KeyChar = Chr(13) Then
            SendKeys.Send("{Tab}")
        End If
    End Sub

    Private Sub ddl_WeeklyOff_I_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ddl_WeeklyOff_I.KeyPress
        If e.KeyChar = Chr(13) Then
            SendKeys.Send("{Tab}")
        End If
    End Sub

    Private Sub ddl_WeeklyOff_II_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ddl_WeeklyOff_II.KeyPress
        If e.KeyChar = Chr(13) Then
            SendKeys.Send("{Tab}")
        End If
    End Sub
    '==============================
    'This Procedure is for making border visible
    '==============================
    Private Sub BorderPaint(ByVal sender As Object, ByVal e As PaintEventArgs)
        ' Draws a one-pixel blue frame; the size is Width-1 by Height-1 so the right and bottom
        ' edges fall inside the drawable area.
        Dim ctrl As Control
        Dim Pen As Pen
        Dim rec As Rectangle

        'take the active control from sender
        ctrl = CType(sender, Control)

        If ctrl.Name = Me.Name Then
            Pen = New Pen(Color.Blue)
            rec = New Rectangle(0, 0, Me.Width - 1, Me.Height - 1)
            e.Graphics.DrawRectangle(Pen, rec)
            Pen.Dispose()
        End If

        GC.Collect()
    End Sub
    '==========================
    'This procedure is for adjusting the size of the rectangle
    'according to size of the form
    '==========================
    Private Sub Invalidate(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Hooked to Resize so the whole form repaints and the border follows the new size.
        MyBase.Invalidate()
    End Sub

    ''' <summary>
    ''' Lets the header label or panel drag the form, except in wizard mode.
    ''' </summary>
    Private Sub lbl_Header_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lbl_Header.MouseDown, pnl_Header.MouseDown
        If m_Variable.blnWizardOn = True Then Exit Sub
        ReleaseCapture()
        SendMessage(Me.Handle, WM_NCLBUTTONDOWN, HT_CAPTION, 0)
    End Sub

    ''' <summary>
    ''' In New or Edit, index 7 on the first combo forces the second to index 7, which in turn
    ''' disables the week grid through that combo's handler. Other indexes re-enable the second
    ''' combo.
    ''' </summary>
    Private Sub ddl_WeeklyOff_I_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ddl_WeeklyOff_I.SelectedIndexChanged
        Try
            If blnNew = True Or blnEdit = True Then
                If ddl_WeeklyOff_I.SelectedIndex = 7 Then
                    ddl_WeeklyOff_II.SelectedIndex = 7
                Else
                    ddl_WeeklyOff_II.Enabled = True
                End If

            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Loads the CATEGORY_PROCESS rows for the group and stops if there are none. Otherwise it
    ''' builds the static employee table, shows a progress window and runs ATTENDANCE_PROCESS_ALL
    ''' with DayToDate as the first date and DayFromDate as the second. The progress window is
    ''' disposed on both the normal and the error path.
    ''' </summary>
    Private Sub Attendance_Process_All()
        Dim DailyDate, DayFromDate, DayToDate As Date
        Dim Dt As New DataTable
        Dim atten As New DataTable
        Dim intday, intFromDay As Integer
        Try

            intday = DateTime.Now.Day
            DailyDate = DateTime.Now.Date
            DayFromDate = New Date(DailyDate.Year, DailyDate.Month, intFromDay)

            ' DayToDate becomes the start day in this month, or one month earlier when today is
            ' before intFromDay. DayFromDate then becomes the day before the same day one month
            ' later.
            If intday < intFromDay Then
                DayToDate = DayFromDate.AddMonths(-1)
            Else
                DayToDate = DayFromDate
            End If

            DayFromDate = DayToDate.AddMonths(1).AddDays(-1)

            Using objBC As New TORMENEXCommonMaster(m_Variable.G_ConString, "CATEGORY_PROCESS", strDatabaseType, 1)
                Dt = objBC.GetMaster(intCate_ID, strDatabaseType).Tables(0)
            End Using
            If Dt.Rows.Count = 0 Then
                Exit Sub
            End If
            Call CraeteStaticBulk_EmpTable(Dt, strDatabaseType)

            df = New MyProgress

            df.show_data("Please Wait ...Processing")
            Using objBC As New TORMENEXCommonMaster(m_Variable.G_ConString, "ATTENDANCE_PROCESS_ALL", strDatabaseType, 1)
                atten = objBC.Execute_StoredProcedure(m_Variable.strstaticTable, DayToDate, DayFromDate, 0, strDatabaseType).Tables("Attendance_info")
            End Using
            df.Dispose()
        Catch ex As Exception
            df.Dispose()
            ShowErrorMessage(ex)
        End Try
    End Sub


    ''' <summary>
    ''' Attaching a handler stops the grid from showing its default data-error dialog; the event is
    ''' otherwise ignored.
    ''' </summary>
    Private Sub dgv_RulesList_DataError(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles dgv_RulesList.DataError
        Try
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Sub
End Class
