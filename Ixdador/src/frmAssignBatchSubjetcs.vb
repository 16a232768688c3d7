' Lets a user assign subjects to the days of a batch period, and view or edit those assignments on
' a month calendar. In NEW mode, subjects ticked in dgv_subject fill the subject combo of a
' seven-row weekday grid. Saving spreads the ticked weekdays over every date from dtp_Start to
' dtp_End into dtdataAdd and bulk-inserts it. In MODIFY and VIEW modes the same grid shows one
' month at a time, paged by dtp_SubMonth. In MODIFY, a context menu turns the selected dates into
' dtdataAdd rows that are inserted, updated or deleted. The caller must set the public batch
' fields before Load copies them into the controls.
Imports BCLEFM

Public Class frmAssignBatchSubjetcs

    Dim Dt_batchgrp As New DataTable
    ''' <summary>
    ''' Items of the subject combo in dgv_daySub. Fill_Array rebuilds it with "None" first, then
    ''' each ticked subject name.
    ''' </summary>
    Dim ArrSub As New ArrayList

#Region "Veriable Declarations"
    Private strCallType As String
    Private strFormName As String
    Private strNewText As String
    Private strDatabaseType As String
    ''' <summary>
    ''' Set from the constructor's intMst_Id, and replaced by LoadMaxSno in NEW mode.
    ''' </summary>
    Private intMaxsno As Integer
    Private blnNew As Boolean
    Private blnEdit As Boolean
    ''' <summary>
    ''' True while Load sets up the grids. It makes the dgv_subject handlers return early and makes
    ''' Fill_daygrid add the "None" combo item.
    ''' </summary>
    Private blnLoad As Boolean
    Private blnSizeChange As Boolean
    Dim objDataSet As DataSet
    Dim Dt_SelectedMaster As New DataTable
    Dim Dt_grid As New DataTable
    Dim dtbatchgrid As New DataTable
    Dim dt_SelectedBatch As New DataTable
    Dim dt_subid As New DataTable
    ''' <summary>
    ''' Backing table of the weekday grid. CheckControl sums its chk column, so it must stay bound
    ''' to dgv_daySub.
    ''' </summary>
    Dim Dt_bat_sub_Detail As New DataTable
    Dim dt_subjectid As New DataTable
    ''' <summary>
    ''' Rows waiting to be written. The save, assign and modify paths each rebuild it with the
    ''' columns their writer reads.
    ''' </summary>
    Dim dtdataAdd As New DataTable
    Dim dt_cal As New DataTable
    Dim Dt_Calender As New DataTable
    Dim intRow As Integer
    Dim intRec As Integer
    ''' <summary>
    ''' Set by the caller before Load. Later the month picker replaces it with the first day of the
    ''' shown month, which Selected_Dates relies on.
    ''' </summary>
    Public dtStartDate As DateTime
    Public dt_start As DateTime
    Public dtEndDate As DateTime
    Public batchname As String
    Public strSubName As String
    Public strDay_val As String
    ''' <summary>
    ''' Serial number written to the sno column. The weekly save counts it up once per date of the
    ''' period; the assign path sets it once from LoadMaxSno.
    ''' </summary>
    Dim isno As Integer
    Dim intSelected As Integer
    ''' <summary>
    ''' Set by the caller. It keys the calendar query, the inserted rows and the deletes.
    ''' </summary>
    Public intBatchId As Integer
    Dim rowsel As DataGridViewSelectedCellCollection
    Dim intStart As Integer
    Dim strTo() As String
    Dim createddatetime As Date
#End Region

    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        AddHandler AssignSubToolStripMenuItem.Click, AddressOf AssignSubToolStripMenuItem_click
        AddHandler DeleteSubToolStripMenuItem.Click, AddressOf DeleteSubToolStripMenuItem_click
        AddHandler ModifyAssignToolStripMenuItem.Click, AddressOf ModifyAssignToolStripMenuItem_Click
    End Sub
    ''' <summary>
    ''' Stores the call type, header name, starting serial number, selected record and database type
    ''' before the designer code runs, so Load can choose its mode from strCallType.
    ''' </summary>
    Public Sub New(ByVal CallType As String, ByVal frmHeaderName As String, ByVal intMst_Id As Integer, ByVal Dt_Selected_Record As DataTable, Optional ByVal strDbType As String = "SQL")
        strCallType = CallType
        intMaxsno = intMst_Id
        Dt_SelectedMaster = Dt_Selected_Record
        strFormName = frmHeaderName
        strDatabaseType = strDbType

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        AddHandler AssignSubToolStripMenuItem.Click, AddressOf AssignSubToolStripMenuItem_click
        AddHandler DeleteSubToolStripMenuItem.Click, AddressOf DeleteSubToolStripMenuItem_click
        AddHandler ModifyAssignToolStripMenuItem.Click, AddressOf ModifyAssignToolStripMenuItem_Click
    End Sub

    ''' <summary>
    ''' Chooses the layout by call type. NEW shows the subject list beside a seven-day grid. MODIFY
    ''' and VIEW hide the subject list and widen the day grid to hold a calendar. Only MODIFY
    ''' attaches the context menu. Exceptions go to ShowErrorMessage.
    ''' </summary>
    Private Sub frmAssignBatchSubjetcs_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            blnLoad = True
            ' blnLoad stays True through this branch, so the "None" item that Fill_daygrid adds is
            ' the only combo item until the user ticks a subject.
            If strCallType.ToUpper = "NEW" Then
                blnNew = True
                blnEdit = False
                Clear_Control(Me)
                fill_Data()
                Fill_subgrid()
                Fill_daygrid()
                intMaxsno = LoadMaxSno()
                txt_batchName.Focus()
                GrpboxSubjects.Size = New Size(204, 300)
                GrpBpxAssignSub.Size = New Size(447, 300)
                dgv_subject.Size = New Size(198, 275)
                dgv_daySub.Size = New Size(441, 275)
                dgv_daySub.ContextMenuStrip = Nothing
            ElseIf strCallType.ToUpper = "MODIFY" Then
                ' blnLoad is cleared here before fill_Data, so the calendar is built with the
                ' subject-grid handlers already active.
                blnLoad = False
                btn_Save.Enabled = False
                fill_Data()
                blnNew = False
                blnEdit = True
                txt_batchName.Focus()
                dgv_subject.Visible = False
                GrpboxSubjects.Visible = False
                Me.ClientSize = New Size(884, 400)
                btn_Save.Location = New Point(714, 0)
                btn_Exit.Location = New Point(798, 0)
                GrpBpxAssignSub.Size = New Size(851, 279)
                dgv_daySub.Size = New Size(625, 257)

                GrpBpxAssignSub.Location = New Point(22, 98)
                dgv_daySub.Location = New Point(23, 97)
                dgv_daySub.ContextMenuStrip = ContextMenuStripSub
                ' Setting the picker from a "MMM/yyyy" string moves it to the start month. If the
                ' value changes, dtp_SubMonth_ValueChanged resets dtStartDate to the first of that
                ' month and reloads the calendar.
                dtp_SubMonth.Value = dtp_Start.Value.ToString("MMM/yyyy")

            ElseIf strCallType.ToUpper = "VIEW" Then
                fill_Data()
                Enable_False(Me)
                btn_Save.Enabled = False
                dgv_daySub.ReadOnly = True
                dgv_subject.Visible = False
                GrpboxSubjects.Visible = False
                Me.ClientSize = New Size(884, 400)
                btn_Save.Location = New Point(714, 0)
                btn_Exit.Location = New Point(798, 0)
                GrpBpxAssignSub.Size = New Size(851, 279)
                dgv_daySub.Size = New Size(625, 257)
                GrpBpxAssignSub.Location = New Point(22, 98)
                dgv_daySub.Location = New Point(23, 97)

                dtp_SubMonth.Value = dtp_Start.Value.ToString("MMM/yyyy")
            End If
            ' The border is painted on every Paint. Resize invalidates the form so the border is
            ' redrawn at the new size.
            AddHandler MyBase.Paint, AddressOf BorderPaint
            AddHandler MyBase.Resize, AddressOf Invalidate
            blnLoad = False
        Catch ex As Exception
            ShowErrorMessage(ex)

        End Try
    End Sub
    ''' <summary>
    ''' Copies the caller's dates and name into the pickers and locks the name box. For MODIFY and
    ''' VIEW it then shows the month controls and loads the calendar for dtStartDate to dtEndDate.
    ''' </summary>
    Private Sub fill_Data()
        dtp_Start.Value = dtStartDate
        dtp_End.Value = dtEndDate
        txt_batchName.Text = batchname
        txt_batchName.Enabled = False

        If strCallType.ToUpper = "MODIFY" Or strCallType.ToUpper = "VIEW" Then
            SetCalender()

            Using objTORMENEXSubject As New TORMENEXCommonMaster(G_ConString, "", strDatabaseType, 1)
                Dt_Calender = objTORMENEXSubject.GetCalender(dtStartDate, dtEndDate, strDatabaseType).Tables("Calender")

            End Using
            Fill_SubCalender()
        End If
    End Sub
    Private Sub SetCalender()
        lbl_Month.Visible = True
        dtp_SubMonth.Visible = True
        btn_SubMonthPre.Visible = True
        btn_SubMonthNext.Visible = True
    End Sub
    ''' <summary>
    ''' Asks the "BATCHSUB" master for its next serial number. If that call throws, the message is
    ''' shown and the function returns its default of 0.
    ''' </summary>
    Function LoadMaxSno() As Integer
        Using objTORMENEX As New TORMENEXCommonMaster(G_ConString, "BATCHSUB", strDatabaseType, 1)
            Try
                LoadMaxSno = objTORMENEX.GetMaxMasterID(strDatabaseType)
            Catch ex As Exception
                MessageBox.Show(ex.Message.ToString)
            End Try
        End Using
    End Function


    Private Sub dgv_subject_CurrentCellChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgv_subject.CurrentCellChanged
        If blnLoad Then Exit Sub
        ' Checkbox edits are committed before the lists are rebuilt, so Fill_Array reads the new
        ' tick state.
        If TypeOf dgv_subject.CurrentCell Is DataGridViewCheckBoxCell AndAlso dgv_subject.IsCurrentCellDirty Then
            dgv_subject.CommitEdit(DataGridViewDataErrorContexts.Commit)
            Fill_Array()
            Fill_daygrid()
        End If
    End Sub

    ''' <summary>
    ''' Fires as soon as a checkbox is clicked, before the cell loses focus. Committing here lets
    ''' the subject combo follow each tick right away.
    ''' </summary>
    Private Sub dgv_subject_CurrentCellDirtyStateChanged(sender As Object, e As EventArgs) Handles dgv_subject.CurrentCellDirtyStateChanged
        If blnLoad Then Exit Sub
        If TypeOf dgv_subject.CurrentCell Is DataGridViewCheckBoxCell Then
            dgv_subject.CommitEdit(DataGridViewDataErrorContexts.Commit)
            Fill_Array()
            ' Fill_daygrid builds a fresh table, so every tick in the subject list clears any days
            ' and subjects already chosen in the weekday grid.
            Fill_daygrid()
        End If
    End Sub
    ''' <summary>
    ''' Rebuilds the combo items. A row counts only when its chk value is 1; DBNull is read as 0.
    ''' With three subjects and the second ticked, ArrSub becomes "None" followed by that subject's
    ''' name.
    ''' </summary>
    Private Sub Fill_Array()
        ArrSub.Clear()
        ArrSub.Add("None")
        For intRow = 0 To dgv_subject.Rows.Count - 1
            intRec = IIf(IsDBNull(dgv_subject.Item("chk", intRow).Value), 0, dgv_subject.Item("chk", intRow).Value)
            If intRec <> 0 Then
                If intRec = 1 Then
                    ArrSub.Add(dgv_subject.Item("sub_name", intRow).Value)
                End If

            End If

        Next
    End Sub
    Private Sub Fill_subgrid() 'BATCH_SUB
        Try

            ' Row 0 of GetMaster's "Master_info" table is the subject list. AddAssignBatchMaster
            ' later looks up subject ids in this table by name.
            Using objTORMENEXSub As New TORMENEXCommonMaster(G_ConString, "BATCH_SUB", strDatabaseType, 1)
                Dt_grid = objTORMENEXSub.GetMaster(0, strDatabaseType).Tables("Master_info")
            End Using
            dgv_subject.DataSource = Dt_grid
            ' The id column is created with width 0, so it stays in the row for lookups but is not
            ' seen.
            dgv_subject.CreateCheckBox("chk", "Select", 50, False, True, False, False)
            dgv_subject.CreateTextBox("id", "id", 0, True, False)
            dgv_subject.CreateTextBox("sub_name", "Subjects", 165, True, True)
            dgv_subject.AllowUserToAddRows = False
            dgv_subject.SelectionMode = DataGridViewSelectionMode.CellSelect
            dgv_subject.MultiSelect = False
            dgv_subject.AllowUserToResizeRows = False
            dgv_subject.DefaultCellStyle.ForeColor = Color.Black
            dgv_subject.AlternatingRowsDefaultCellStyle.BackColor = Color.Bisque

        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Builds seven rows, all unticked and set to "None". month_date counts on from dtp_Start's
    ''' day, so a start on the 30th of a 31-day month gives 30, 31, 1, 2, 3, 4, 5. The day names
    ''' always run Monday to Sunday by row, whatever weekday the start date falls on.
    ''' </summary>
    Private Sub Fill_daygrid()

        Try
            If blnLoad Then ArrSub.Add("None")
            Dim intStartDate As Integer
            Dim intendDate As Integer
            Dim intcount As Integer
            Dim dtrow As DataRow

            intStartDate = 0
            intendDate = 7
            intcount = 0
            ' A new table each time drops the previous one's rows and columns, so rebuilding never
            ' stacks columns.
            Dt_bat_sub_Detail = New DataTable
            Dt_bat_sub_Detail.Clear()

            With Dt_bat_sub_Detail
                .Columns.Add("chk", GetType(System.Int32))
                .Columns.Add("month_date", GetType(System.Int32))
                .Columns.Add("days", GetType(System.String))
                .Columns.Add("subject", GetType(System.String))
            End With
            For intcount = intStartDate To intendDate - 1
                dtrow = Dt_bat_sub_Detail.NewRow
                dtrow.Item("chk") = 0

                dtrow.Item("month_date") = DateAdd(DateInterval.Day, intcount, dtp_Start.Value).Day
                dtrow.Item("days") = WeekdayName(intcount + 1, False, FirstDayOfWeek.Monday)
                dtrow.Item("subject") = "None"
                Dt_bat_sub_Detail.Rows.Add(dtrow)
            Next


            dgv_daySub.DataSource = Dt_bat_sub_Detail

            dgv_daySub.CreateCheckBox("chk", "Select", 50, False, True, False, False)
            dgv_daySub.CreateTextBox("month_date", "Month date", 0, True, False)

            dgv_daySub.CreateTextBox("days", "Day Name", 200, True, True)
            ' The combo draws its items from ArrSub, so Fill_Array must run before this call for
            ' ticked subjects to appear.
            dgv_daySub.CreateCombo("subject", "Subject", ArrSub, 185, False, True)

            dgv_daySub.AllowUserToAddRows = False
            dgv_daySub.SelectionMode = DataGridViewSelectionMode.CellSelect
            dgv_daySub.MultiSelect = False
            dgv_daySub.AllowUserToResizeRows = False
            dgv_daySub.DefaultCellStyle.ForeColor = Color.Black
            dgv_daySub.AlternatingRowsDefaultCellStyle.BackColor = Color.Bisque

        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Turns the weekday grid into dated rows in dtdataAdd. First each ticked weekday becomes a day
    ''' number and subject id in dtAssignSub. Then every date in the period takes the subject of its
    ''' weekday. It returns False when a ticked day still shows "None". On an exception it shows the
    ''' message and returns its default of False.
    ''' </summary>
    Public Function AddAssignBatchMaster()
        Try

            Dim dtAssignSub As New DataTable
            Dim intSelected As Integer
            Dim strDay_val As String
            Dim strSubName As String
            ' Taken once, so every row of this save carries the same creation time.
            createddatetime = Date.Now.ToString("yyyy/MM/dd HH:mm:ss")

            With dtAssignSub
                .Columns.Add("day", GetType(System.Int32))
                .Columns.Add("sub_id", GetType(System.Int32))
                .Columns.Add("status", GetType(System.Int32))
            End With

            dtdataAdd = New DataTable
            dtdataAdd.Clear()
            With dtdataAdd
                .Columns.Add("sno", GetType(System.Int32))
                .Columns.Add("batch_id", GetType(System.Int32))
                .Columns.Add("sub_id", GetType(System.Int32))
                .Columns.Add("batch_date", GetType(System.DateTime))
                .Columns.Add("cdate", GetType(System.DateTime))
                .Columns.Add("cuser", GetType(System.Int32))
            End With

            For intRec As Integer = 0 To dgv_daySub.Rows.Count - 1

                intSelected = IIf(IsDBNull(dgv_daySub.Item("chk", intRec).Value), 0, dgv_daySub.Item("chk", intRec).Value)
                strDay_val = IIf(IsDBNull(dgv_daySub.Item("days", intRec).Value), "", dgv_daySub.Item("days", intRec).Value)
                strSubName = IIf(IsDBNull(dgv_daySub.Item("subject", intRec).Value), "", dgv_daySub.Item("subject", intRec).Value)
                Dim intSubid As Integer
                If intSelected = 1 Then
                    If strSubName = "None" Then
                        MessageBox.Show("Please uncheck  the checkbox for day ' " & strDay_val & "'", "None is Selected in Subjects", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        Return False
                    End If
                    ' The subject's id is found by filtering a copy of the subject table on its
                    ' name, with single quotes doubled for the filter syntax. If no subject
                    ' matches, Rows(0) throws and the Catch reports it.
                    dt_subid = Dt_grid.Copy
                    Dim dt_sub As New DataTable
                    dt_subid.DefaultView.RowFilter = " sub_name = '" & strSubName.Replace("'", "''") & "'"
                    dt_sub = dt_subid.DefaultView.ToTable


                    intSubid = dt_sub.Rows(0).Item("id").ToString.Trim()

                    Dim dtrow As DataRow
                    dtrow = dtAssignSub.NewRow
                    ' Maps the grid's day name to DayOfWeek numbering, with Sunday as 0, so it can
                    ' be compared with Date.DayOfWeek below. A name that matches no case leaves
                    ' the day column empty.
                    Select Case strDay_val.ToUpper
                        Case DayOfWeek.Sunday.ToString.ToUpper
                            dtrow.Item("day") = 0
                        Case DayOfWeek.Monday.ToString.ToUpper
                            dtrow.Item("day") = 1
                        Case DayOfWeek.Tuesday.ToString.ToUpper
                            dtrow.Item("day") = 2
                        Case DayOfWeek.Wednesday.ToString.ToUpper
                            dtrow.Item("day") = 3
                        Case DayOfWeek.Thursday.ToString.ToUpper
                            dtrow.Item("day") = 4
                        Case DayOfWeek.Friday.ToString.ToUpper
                            dtrow.Item("day") = 5
                        Case DayOfWeek.Saturday.ToString.ToUpper
                            dtrow.Item("day") = 6
                    End Select

                    dtrow.Item("sub_id") = intSubid
                    dtrow.Item("status") = intSelected
                    dtAssignSub.Rows.Add(dtrow)

                End If
            Next

            dtStartDate = dtp_Start.Value.Date
            dtEndDate = dtp_End.Value.Date
            ' Goes through the period one date at a time. For example, ten days starting on a
            ' Monday with only Monday ticked give rows for day 1 and day 8. Because isno counts
            ' every date, starting from 0 those rows get sno 1 and 8.
            While dtStartDate <= dtEndDate
                isno += 1
                Dim dtnewrow = dtdataAdd.NewRow
                Dim intDay As Integer = Integer.Parse(CStr(dtStartDate.DayOfWeek))

                Dim filterassign() As DataRow = dtAssignSub.Select("day ='" & intDay.ToString & "'")
                If filterassign.Length > 0 Then
                    dtnewrow.Item("sno") = isno
                    dtnewrow.Item("batch_id") = intBatchId
                    ' Item(1) is sub_id. Only the first match is used, but dtAssignSub has at most
                    ' one row per weekday because the grid has one row per day name.
                    dtnewrow.Item("sub_id") = filterassign(0).Item(1)
                    dtnewrow.Item("batch_date") = dtStartDate.Date
                    dtnewrow.Item("cdate") = createddatetime
                    dtnewrow.Item("cuser") = intGlobalUserID
                    dtdataAdd.Rows.Add(dtnewrow)
                End If
                dtStartDate = dtStartDate.AddDays(1)
            End While
            ' dtStartDate and dtEndDate now both hold the end date plus one day, since the loop
            ' advanced the field itself.
            dtAssignSub.Clear()
            Return True
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Function
    ''' <summary>
    ''' Checks the weekday grid before saving. At least one day must be ticked, every ticked day
    ''' needs a subject other than "None", and every day with a subject must be ticked. An exception
    ''' is swallowed and the function returns its default of False.
    ''' </summary>
    Function CheckControl() As Boolean

        Try
            ep.BlinkStyle = ErrorBlinkStyle.AlwaysBlink
            Dim intsub As Integer
            ' Sums the bound table's chk column. Zero means no day is ticked.
            intsub = Dt_bat_sub_Detail.Compute("sum(chk)", "")
            If intsub = 0 Then
                MessageBox.Show("Please select day for assign subject....", "Insufficient Data", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Return False
            End If
            For intRow = 0 To dgv_daySub.Rows.Count - 1
                intSelected = IIf(IsDBNull(dgv_daySub.Item("chk", intRow).Value), 0, dgv_daySub.Item("chk", intRow).Value)
                strDay_val = IIf(IsDBNull(dgv_daySub.Item("days", intRow).Value), "", dgv_daySub.Item("days", intRow).Value)
                strSubName = IIf(IsDBNull(dgv_daySub.Item("subject", intRow).Value), "", dgv_daySub.Item("subject", intRow).Value)
                If intSelected = 1 Then
                    If strSubName = "None" Then
                        MessageBox.Show("No subject selected for the day' " & strDay_val & "'", "None is Selected in Subject", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        Return False
                    End If
                ElseIf strSubName <> "None" And intSelected = 0 Then
                    MessageBox.Show("Please select the checkbox for subject " & strSubName & " selected in Assign Subject", "Selection Required", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Return False
                End If

            Next

            Return True
        Catch ex As Exception

        End Try
    End Function

    ''' <summary>
    ''' Runs the steps in order: validate, confirm, build dtdataAdd, then bulk-insert it into
    ''' "assign_batch_subject". The form closes after a successful insert, or when the period holds
    ''' none of the ticked weekdays.
    ''' </summary>
    Private Sub btn_Save_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Save.Click
        Try
            If CheckControl() = False Then Exit Sub
            If MessageBox.Show(ConfirmationMessage(MessageBoxMessage.Save), GetCaption(Caption.Save), MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                If AddAssignBatchMaster() = True Then
                    Using objTORMENEXSubAdd As New TORMENEXDevice(G_ConString, 0, strDatabaseType)
                        ' An empty result means no date in the period falls on a ticked weekday,
                        ' for example only Saturday ticked for a Monday-to-Friday period.
                        If dtdataAdd.Rows.Count = 0 Then
                            MessageBox.Show("Please check, no data found for selected period ", "Data not found", MessageBoxButtons.OK, MessageBoxIcon.Information)
                            Me.Close()
                            Exit Sub
                        End If
                        Dim intSubAdd = objTORMENEXSubAdd.BulkRecordInsert(dtdataAdd, "assign_batch_subject", strDatabaseType)
                        ' BulkRecordInsert's count decides the outcome. Zero keeps the form open
                        ' so the user can try again.
                        If intSubAdd > 0 Then
                            MessageBox.Show("Insert Assign Batch Subjects Success", "Try again", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        Else
                            MessageBox.Show("Insert Assign Batch Subjects  Failed", "Try again", MessageBoxButtons.OK, MessageBoxIcon.Information)
                            Exit Sub
                        End If

                    End Using
                    MessageBox.Show(ResultMessage(MessageBoxMessage.Save), GetCaption(Caption.Save), MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Me.Close()

                Else
                    Exit Sub
                End If


            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Loads the "GridCalender" table for dtStartDate to dtEndDate and intBatchId, and shows it
    ''' read-only in dgv_daySub. It replaces the weekday-grid columns that Fill_daygrid created. The
    ''' context-menu handlers call it again after each change so the calendar shows the stored
    ''' state.
    ''' </summary>
    Private Sub Fill_SubCalender() 'BATCHSUB
        Try

            Using objTORMENEXSub As New TORMENEXCommonMaster(G_ConString, "BATCHSUB", strDatabaseType, 1)
                dt_cal = objTORMENEXSub.GetGridCalender(dtStartDate, dtEndDate, intBatchId, strDatabaseType).Tables("GridCalender")
            End Using
            ' Unbinding before clearing lets the old columns be removed before the new table
            ' generates its own.
            dgv_daySub.DataSource = Nothing
            ' The calendar shows the table's own columns (Monday to Sunday), which no Create… call
            ' makes: the grid generates them from the table, as a DataGridView does by default.
            dgv_daySub.Columns.Clear()
            dgv_daySub.AutoGenerateColumns = True
            dgv_daySub.DataSource = dt_cal

            dgv_daySub.MultiSelect = True
            dgv_daySub.SelectionMode = DataGridViewSelectionMode.CellSelect
            dgv_daySub.AllowUserToResizeRows = True
            dgv_daySub.EnableHeadersVisualStyles = False
            With dgv_daySub.ColumnHeadersDefaultCellStyle
                .Alignment = DataGridViewContentAlignment.MiddleCenter
                .BackColor = Color.Black
                .ForeColor = Color.White
                .Font = New Font(.Font.FontFamily, 8, .Font.Style Or FontStyle.Bold, GraphicsUnit.Point)
            End With
            dgv_daySub.DefaultCellStyle.BackColor = Color.Black

            dgv_daySub.DefaultCellStyle.ForeColor = Color.Green
            dgv_daySub.DefaultCellStyle.Font = New Font("Tahoma", 12, FontStyle.Regular)
            dgv_daySub.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter

            For Each column As DataGridViewColumn In dgv_daySub.Columns
                column.SortMode = DataGridViewColumnSortMode.NotSortable
                For intRow As Integer = 0 To dgv_daySub.RowCount - 1
                    ' Cells whose text contains "-" get the black and green colours as their own
                    ' cell style, so they keep those colours whatever the default style later
                    ' becomes.
                    If Me.dgv_daySub(column.Index, intRow).Value.ToString.Trim().Contains("-") Then
                        Me.dgv_daySub(column.Index, intRow).Style.BackColor = Color.Black
                        Me.dgv_daySub(column.Index, intRow).Style.ForeColor = Color.Green

                    End If
                Next
            Next
            ' The header height can only be set while resizing is enabled. Resizing is enabled,
            ' the height is set to 25, then resizing is disabled again to fix it.
            dgv_daySub.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.EnableResizing
            dgv_daySub.ColumnHeadersHeight = 25
            dgv_daySub.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.DisableResizing
            dgv_daySub.ReadOnly = True
            ' Sets row height 45, and every column ends 120 wide. With no rows the loop body never
            ' runs, so the columns keep their generated widths.
            For CellListrow As Integer = 0 To dgv_daySub.Rows.Count - 1 ' this loop is for setting rows dimensions
                dgv_daySub.Rows(CellListrow).Height = 45
                For cell As Integer = 0 To dgv_daySub.Columns.Count - 1 ' this loop is for setting colimn width.
                    dgv_daySub.Columns(dgv_daySub(cell, CellListrow).ColumnIndex).Width = 120
                Next
            Next
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Moves the calendar to the picked month. dtStartDate becomes the first day of that month and
    ''' dtEndDate comes from Custom_Date. Both bounds feed Fill_SubCalender, and Selected_Dates
    ''' builds dates in dtStartDate's month.
    ''' </summary>
    Private Sub dtp_SubMonth_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtp_SubMonth.ValueChanged

        dtStartDate = CDate(CStr(dtp_SubMonth.Value.Month) & "/" & "01" & "/" & CStr(dtp_SubMonth.Value.Year) & "").ToString("MM/dd/yyyy")

        dtEndDate = Custom_Date(dtStartDate, "M", "F")

        Fill_SubCalender()
    End Sub
    ''' <summary>
    ''' Writes each dtdataAdd row through its own "BATCHSUB" master: it takes an empty schema, adds
    ''' one row and calls UpdateMaster. The table must have the mdate and muser columns, which
    ''' Fill_SelectedDates adds for "m". The first failure stops the loop with earlier rows already
    ''' written, and the function returns its default of False.
    ''' </summary>
    Public Function Update_Subjects() As Boolean
        Try

            For intRec As Integer = 0 To dtdataAdd.Rows.Count - 1
                Using objTORMENEX As New TORMENEXCommonMaster(m_Variable.G_ConString, "BATCHSUB", strDatabaseType, 1)
                    objDataSet = objTORMENEX.GetNewMasterDS

                    Dim Dt_Upt_Row = objDataSet.Tables("Master_info").NewRow
                    Dt_Upt_Row.Item("sno") = isno
                    Dt_Upt_Row.Item("batch_id") = dtdataAdd.Rows(intRec).Item("batch_id")
                    Dt_Upt_Row.Item("sub_id") = dtdataAdd.Rows(intRec).Item("sub_id")
                    Dt_Upt_Row.Item("batch_date") = dtdataAdd.Rows(intRec).Item("batch_date")
                    Dt_Upt_Row.Item("mdate") = dtdataAdd.Rows(intRec).Item("mdate")
                    Dt_Upt_Row.Item("muser") = dtdataAdd.Rows(intRec).Item("muser")
                    objDataSet.Tables("Master_info").Rows.Add(Dt_Upt_Row)
                    If objTORMENEX.UpdateMaster(objDataSet, strDatabaseType) = False Then
                        MessageBox.Show("Update Assign Batch Subjects  Failed", "Try again", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        Exit Function
                    End If
                End Using
            Next
            Return True
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try


    End Function
    ''' <summary>
    ''' Draws a one-pixel blue frame just inside the form's edges, but only when the Paint came from
    ''' the form itself.
    ''' </summary>
    Private Sub BorderPaint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs)
        Dim oCorner As Control = sender
        If oCorner.Name = Me.Name Then
            Using borderPen As New Pen(Color.Blue)
                e.Graphics.DrawRectangle(borderPen, New Rectangle(0, 0, Me.Width - 1, Me.Height - 1))
            End Using
        End If
        GC.Collect()
    End Sub

    Private Sub Invalidate(ByVal sender As System.Object, ByVal e As System.EventArgs)
        MyBase.Invalidate()
    End Sub
    ''' <summary>
    ''' Win32 calls used to start a window drag from the header panel.
    ''' </summary>
    Public Declare Auto Function SendMessage Lib "user32.dll" (ByVal hWnd As IntPtr, ByVal Msg As Int32, ByVal wParam As Int32, ByVal lParam As Int32) As Int32
    Public Declare Function ReleaseCapture Lib "user32.dll" () As Boolean
    Public Const WM_NCLBUTTONDOWN As Integer = &HA1
    Public Const HT_CAPTION As Integer = &H2

    ''' <summary>
    ''' Releasing the mouse capture and sending WM_NCLBUTTONDOWN with HT_CAPTION makes Windows treat
    ''' a press on the header as a press on the title bar, so the user can drag the form. Nothing
    ''' happens while blnWizardOn is set.
    ''' </summary>
    Private Sub lbl_Header_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles pnl_Header.MouseDown
        If blnWizardOn Then Exit Sub
        ReleaseCapture()
        SendMessage(Me.Handle, WM_NCLBUTTONDOWN, HT_CAPTION, 0)
    End Sub
    Private Sub btn_Exit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Exit.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Moves the shown month forward only up to the end date's month. In the end year it stops at
    ''' the end month; in earlier years it always advances. Each change fires
    ''' dtp_SubMonth_ValueChanged, which reloads the calendar.
    ''' </summary>
    Private Sub btn_SubMonthNext_Click(sender As Object, e As EventArgs) Handles btn_SubMonthNext.Click
        Try
            If dtp_SubMonth.Value.Year = dtp_End.Value.Year Then
                If dtp_SubMonth.Value.Month < dtp_End.Value.Month Then
                    dtp_SubMonth.Value = dtp_SubMonth.Value.AddMonths(1)
                End If
            ElseIf dtp_SubMonth.Value.Year < dtp_End.Value.Year Then
                dtp_SubMonth.Value = dtp_SubMonth.Value.AddMonths(1)
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' The mirror of the next button. It moves back only as far as the start date's month, and each
    ''' change reloads the calendar through the ValueChanged handler.
    ''' </summary>
    Private Sub btn_SubMonthPre_Click(sender As Object, e As EventArgs) Handles btn_SubMonthPre.Click
        Try
            If dtp_SubMonth.Value.Year = dtp_Start.Value.Year Then
                If dtp_SubMonth.Value.Month > dtp_Start.Value.Month Then
                    dtp_SubMonth.Value = dtp_SubMonth.Value.AddMonths(-1)
                End If
            ElseIf dtp_SubMonth.Value.Year > dtp_Start.Value.Year Then
                dtp_SubMonth.Value = dtp_SubMonth.Value.AddMonths(-1)
            End If
        Catch ex As Exception

        End Try
    End Sub
#Region "Calendar Context Menu"
    ''' <summary>
    ''' Dates of the calendar cells selected in dgv_daySub. A dated cell starts with its day of the month
    ''' shown (dtStartDate's month); blank cells and days outside the batch period are skipped.
    ''' </summary>
    Private Function Selected_Dates() As List(Of Date)
        Dim lstDates As New List(Of Date)
        rowsel = dgv_daySub.SelectedCells
        For Each oCell As DataGridViewCell In rowsel
            ' Takes only the leading digits of the cell text. A cell without them yields "" and is
            ' skipped.
            Dim strDay As String = System.Text.RegularExpressions.Regex.Match(Convert.ToString(oCell.Value).Trim, "^\d+").Value
            ' The range test runs before the Date constructor, so a cell reading 31 in a 30-day
            ' month is skipped instead of throwing.
            If strDay = "" OrElse CInt(strDay) < 1 OrElse CInt(strDay) > Date.DaysInMonth(dtStartDate.Year, dtStartDate.Month) Then Continue For
            Dim dtDay As New Date(dtStartDate.Year, dtStartDate.Month, CInt(strDay))
            If dtDay >= dtp_Start.Value.Date AndAlso dtDay <= dtp_End.Value.Date AndAlso Not lstDates.Contains(dtDay) Then lstDates.Add(dtDay)
        Next
        If lstDates.Count = 0 Then
            MessageBox.Show("Please select date of the batch period...", "Require", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End If
        Return lstDates
    End Function

    ''' <summary>
    ''' Asks for the subject in frm_AssignSub, which leaves it in G_SubIdint, or sets blnGlobalIsCancel.
    ''' </summary>
    Private Function Pick_Subject() As Boolean
        ' Both globals are reset before the dialog opens, so values left from an earlier pick
        ' can't count as a choice.
        blnGlobalIsCancel = False
        G_SubIdint = 0
        Dim objSub As New frm_AssignSub(strDatabaseType)
        objSub.ShowInTaskbar = False
        objSub.ShowDialog()
        Return blnGlobalIsCancel = False AndAlso G_SubIdint > 0
    End Function

    ''' <summary>
    ''' One row per selected date for the chosen subject; strStamp names the date and user columns,
    ''' "c" for a new assignment and "m" for a change.
    ''' </summary>
    Private Sub Fill_SelectedDates(ByVal lstDates As List(Of Date), ByVal strStamp As String)
        dtdataAdd = New DataTable
        With dtdataAdd
            .Columns.Add("batch_id", GetType(System.Int32))
            .Columns.Add("sub_id", GetType(System.Int32))
            .Columns.Add("batch_date", GetType(System.DateTime))
            ' The stamp prefix decides which writer can read the table: "c" gives cdate and cuser
            ' for InsertNew_Subjects, and "m" gives mdate and muser for Update_Subjects.
            .Columns.Add(strStamp & "date", GetType(System.DateTime))
            .Columns.Add(strStamp & "user", GetType(System.Int32))
        End With
        For Each dtDay As Date In lstDates
            ' Values are given in column order. Each row gets the chosen subject from G_SubIdint
            ' and the current time.
            dtdataAdd.Rows.Add(intBatchId, G_SubIdint, dtDay, Date.Now, intGlobalUserID)
        Next
    End Sub

    ''' <summary>
    ''' Assigns one picked subject to the selected calendar dates. It stops silently if no date
    ''' qualifies or the dialog is cancelled. The calendar is reloaded whether or not the insert
    ''' succeeds.
    ''' </summary>
    Private Sub AssignSubToolStripMenuItem_click(ByVal sender As Object, ByVal e As System.EventArgs)
        Try
            Dim lstDates As List(Of Date) = Selected_Dates()
            If lstDates.Count = 0 OrElse Pick_Subject() = False Then Exit Sub
            Fill_SelectedDates(lstDates, "c")
            ' One serial number is fetched here, and InsertNew_Subjects writes it to every row, so
            ' three selected dates all get the same sno.
            isno = LoadMaxSno()
            If InsertNew_Subjects() Then
                MessageBox.Show(ResultMessage(MessageBoxMessage.Save), GetCaption(Caption.Save), MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
            Fill_SubCalender()
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Same flow as the assign handler, but it builds "m" stamp columns and calls Update_Subjects.
    ''' The calendar is reloaded afterwards.
    ''' </summary>
    Private Sub ModifyAssignToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Try
            Dim lstDates As List(Of Date) = Selected_Dates()
            If lstDates.Count = 0 OrElse Pick_Subject() = False Then Exit Sub
            Fill_SelectedDates(lstDates, "m")
            If Update_Subjects() Then
                MessageBox.Show(ResultMessage(MessageBoxMessage.Update), GetCaption(Caption.Update), MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
            Fill_SubCalender()
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Removes the batch's subject from each selected date ("BATCHSUB" deletes by batch and date).
    ''' </summary>
    Private Sub DeleteSubToolStripMenuItem_click(ByVal sender As Object, ByVal e As System.EventArgs)
        Try
            Dim lstDates As List(Of Date) = Selected_Dates()
            ' Selected_Dates has already told the user when the selection holds no date of the
            ' batch period.
            If lstDates.Count = 0 Then Exit Sub
            If MessageBox.Show(ConfirmationMessage(MessageBoxMessage.Delete), GetCaption(Caption.Delete), MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then Exit Sub
            Using objTORMENEX As New TORMENEXCommonMaster(G_ConString, "BATCHSUB", strDatabaseType, 1)
                For Each dtDay As Date In lstDates
                    ' One delete per date for this batch.
                    objTORMENEX.DeleteMaster(intBatchId, dtDay, 0, strDatabaseType)
                Next
            End Using
            MessageBox.Show(ResultMessage(MessageBoxMessage.Delete), GetCaption(Caption.Delete), MessageBoxButtons.OK, MessageBoxIcon.Information)
            Fill_SubCalender()
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub
#End Region

    ''' <summary>
    ''' Inserts each dtdataAdd row through its own "BATCHINSERTSUB" master: it takes an empty
    ''' schema, adds one row and calls UpdateMaster. Every row gets the current isno. The first
    ''' failure stops the loop with earlier rows already written, and the function returns its
    ''' default of False. An exception shows its message and also returns False.
    ''' </summary>
    Public Function InsertNew_Subjects() As Boolean
        Try

            For intRec As Integer = 0 To dtdataAdd.Rows.Count - 1
                Using objTORMENEX As New TORMENEXCommonMaster(m_Variable.G_ConString, "BATCHINSERTSUB", strDatabaseType, 1)
                    objDataSet = objTORMENEX.GetNewMasterDS

                    Dim Dt_Upt_Row = objDataSet.Tables("Master_info").NewRow
                    Dt_Upt_Row.Item("sno") = isno
                    Dt_Upt_Row.Item("batch_id") = dtdataAdd.Rows(intRec).Item("batch_id")
                    Dt_Upt_Row.Item("sub_id") = dtdataAdd.Rows(intRec).Item("sub_id")
                    Dt_Upt_Row.Item("batch_date") = dtdataAdd.Rows(intRec).Item("batch_date")
                    Dt_Upt_Row.Item("cdate") = dtdataAdd.Rows(intRec).Item("cdate")
                    Dt_Upt_Row.Item("cuser") = dtdataAdd.Rows(intRec).Item("cuser")
                    objDataSet.Tables("Master_info").Rows.Add(Dt_Upt_Row)
                    If objTORMENEX.UpdateMaster(objDataSet, strDatabaseType) = False Then
                        MessageBox.Show("Insert Assign Batch Subjects  Failed", "Try again", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        Exit Function
                    End If
                End Using
            Next
            Return True
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try


    End Function
End Class
