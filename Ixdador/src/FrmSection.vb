' A borderless WinForms dialog that lists, edits and saves section rows under the class master
' record passed in by the caller. The constructor stores the call type, class id, selected master
' table and database type. On load, an ASSIGN_SECTION call may fill a year/semester combo, and the
' grid is loaded through FillGrid. Changing the combo resolves intSectionId and reloads the grid
' under that id. Add and Save check the grid rows, and AddClassSection then writes every grid row
' through the BCLEFM master object, using intSectionId or the master's id as parent_id.
Imports BCLEFM

Public Class FrmSection
#Region "Variables"
    ''' <summary>
    ''' Data source of dgv_Semester. AddClassSection pairs its rows with grid rows by position, so
    ''' the grid and this table must stay in the same order.
    ''' </summary>
    Dim Dt_Year_Semester As New DataTable
    ''' <summary>
    ''' Caller's selected class record. Row 0 supplies duration, class name, seniority, disp_name
    ''' and id to Load and AddClassSection, so it must hold at least one row when those run.
    ''' </summary>
    Dim Dt_SelectedMaster As New DataTable
    Dim Dt_Section As New DataTable
    Dim Dt_Selected_Year_Sem As New DataTable
    ''' <summary>
    ''' Year/semester list for the class. A non-empty table means Add and Save refuse to run until a
    ''' combo entry is chosen.
    ''' </summary>
    Dim Dt_FillCombo As New DataTable
    Dim strCallType As String
    Dim strFormHeader As String
    Dim strNewText As String
    Dim strFormName As String
    Dim strTagType As String
    Dim strDatabaseType As String
    Dim strNm As String
    ''' <summary>
    ''' intSectionId is the id of the chosen year/semester and becomes parent_id on save. intIndex
    ''' is the grid row last right-clicked, which the delete handler removes.
    ''' </summary>
    Dim intClassID, intSectionId, intIndex As Integer
    Dim objDataSet As DataSet
    Dim TxtBox As TextBox
    ''' <summary>
    ''' Number of year/semester rows. The master's total duration is divided by it on save.
    ''' </summary>
    Dim intCountRow As Integer
    ''' <summary>
    ''' Windows message and hit-test values for a non-client left click on the caption. Sending them
    ''' lets the header panel drag the borderless form.
    ''' </summary>
    Public Const WM_NCLBUTTONDOWN As Integer = &HA1
    Public Const HT_CAPTION As Integer = &H2
    Declare Auto Function SendMessage Lib "user32.dll" _
    (ByVal hWnd As IntPtr, ByVal Msg As Integer, _
    ByVal wParam As Integer, ByVal lParam As Integer) As Integer
    Declare Function ReleaseCapture Lib "user32.dll" Alias "ReleaseCapture" () As Boolean
#End Region

#Region "Form Events"
    ''' <summary>
    ''' Chooses how the grid starts, then hooks up the border painting.
    ''' </summary>
    Private Sub FrmSection_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If strCallType.ToUpper() = "ASSIGN_SECTION" Then
            ' A duration over 12 under YEARLY, or over 6 under SEMESTER, means the class is split
            ' into years/semesters. For example, 24 YEARLY fills the combo and loads the grid with
            ' -2, while 12 YEARLY loads it directly with intClassID.
            If Dt_SelectedMaster.Rows(0)("total_duration") > 12 And Dt_SelectedMaster.Rows(0)("duration_type").ToString().ToUpper() = "YEARLY" = True Then
                Fill_Year_Semester()
                FillGrid(-2)
            ElseIf Dt_SelectedMaster.Rows(0)("total_duration") > 6 And Dt_SelectedMaster.Rows(0)("duration_type").ToString().ToUpper() = "SEMESTER" = True Then
                Fill_Year_Semester()
                FillGrid(-2)
            Else
                FillGrid(intClassID)
            End If
            lbl_Name.Text = Dt_SelectedMaster.Rows(0)("class_name").ToString()
        End If
        ' The Resize handler repaints the whole form, so the border drawn in BorderPaint follows
        ' the new size.
        AddHandler Me.Paint, AddressOf BorderPaint
        AddHandler Me.Resize, AddressOf Invalidate

        ' When year/semesters exist the first one is preselected, and the resulting selection
        ' change reloads the grid under its id.
        If Dt_FillCombo.Rows.Count > 0 Then
            ddl_Year_Semester.SelectedIndex = 0
        End If
    End Sub

    ''' <summary>
    ''' Loads the year/semester rows for intClassID with the GET_SEMYEAR query, records their count
    ''' in intCountRow, and binds the combo with disp_name shown and id as the value.
    ''' </summary>
    Public Sub Fill_Year_Semester()
        Try
            ' If GetMaster throws, this fresh empty table is what remains, so the combo stays
            ' hidden and the later checks treat the class as having no year/semesters.
            Dt_FillCombo = New DataTable
            Using objBLL As New BCLEFM.TORMENEXCommonMaster(G_ConString, "GET_SEMYEAR", strDatabaseType, intGlobalUserID)
                Dt_FillCombo = objBLL.GetMaster(intClassID, strDatabaseType).Tables("Master_info")
                intCountRow = Dt_FillCombo.Rows.Count
            End Using
            ' The combo and its label are only made visible when at least one row came back.
            If Dt_FillCombo.Rows.Count > 0 Then
                ddl_Year_Semester.Visible = True
                lbl_Year_Sem.Visible = True
                ddl_Year_Semester.SelectedIndex = -1
                ddl_Year_Semester.Items.Clear()
                ddl_Year_Semester.LoadingType = CustomComboBox.CaricamentoCombo.PienoAutomatico
                ddl_Year_Semester.SourceDataString = New String(1) {"disp_name", "id"}
                ddl_Year_Semester.SourceDataTable = Dt_FillCombo
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message.ToString())
        End Try
    End Sub
#End Region

    ''' <summary>
    ''' All caller values are stored before InitializeComponent. frmHeaderName becomes strFormName,
    ''' which is later the master name used for deletes. Dt_Selected_Record defaults to Nothing but
    ''' is indexed in Load and on save.
    ''' </summary>
    Public Sub New(ByVal CallType As String, ByVal strname As String, ByVal frmHeaderName As String, Optional ByVal intMst_Id As Integer = 0, Optional ByVal Dt_Selected_Record As DataTable = Nothing, Optional ByVal strAddText As String = "", Optional ByVal strDbtype As String = "SQL")
        ' This call is required by the designer.

        strCallType = CallType
        strNewText = strAddText
        intClassID = intMst_Id
        strNm = strname
        Dt_SelectedMaster = Dt_Selected_Record
        strFormName = frmHeaderName
        strDatabaseType = strDbtype
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub

#Region "Fill Grid Year/Semester"
    ''' <summary>
    ''' Reloads the section grid with the GET_SECTION query for the given id, replacing any unsaved
    ''' rows. The parameter shadows the field of the same name.
    ''' </summary>
    Private Sub FillGrid(ByVal intClassID As Integer)
        Dim Dt_Section As New DataTable
        Try
            Dt_Year_Semester = New DataTable
            Using objBLL As New BCLEFM.TORMENEXCommonMaster(G_ConString, "GET_SECTION", strDatabaseType, intGlobalUserID)
                Dt_Year_Semester = objBLL.GetMaster(intClassID, strDatabaseType).Tables("Master_info")
            End Using
            dgv_Semester.DataSource = Dt_Year_Semester

            ' Columns are defined after binding. Only section_name, tot_student and order_no get a
            ' nonzero width and the header texts "Section Name", "Total Student" and "Order No",
            ' which the editing handler matches on.
            dgv_Semester.CreateTextBox("id", "id", 0, True, False)
            dgv_Semester.CreateTextBox("class_name", "class_name", 0, True, False)
            dgv_Semester.CreateTextBox("disp_name", "disp_name", 0, True, False)
            dgv_Semester.CreateTextBox("section_name", "Section Name", 210, False, True)
            dgv_Semester.CreateTextBox("tot_student", "Total Student", 210, False, True)
            dgv_Semester.CreateTextBox("min_age", "min_age", 0, True, False)
            dgv_Semester.CreateTextBox("duration_type", "duration_type", 0, True, False)
            dgv_Semester.CreateTextBox("total_duration", "total_duration", 0, True, False)
            dgv_Semester.CreateTextBox("room_no", "room_no", 0, True, False)
            dgv_Semester.CreateTextBox("order_no", "Order No", 205, False, True)
            dgv_Semester.CreateTextBox("parent_id", "parent_id", 0, True, False)
            dgv_Semester.CreateTextBox("seniority", "seniority", 0, True, False)

            dgv_Semester.DefaultCellStyle.BackColor = System.Drawing.Color.White
            dgv_Semester.BackgroundColor = Color.SeaShell
            dgv_Semester.AlternatingRowsDefaultCellStyle.BackColor = Color.Bisque
            dgv_Semester.SelectionMode = DataGridViewSelectionMode.CellSelect
        Catch ex As Exception
            ' On failure the grid keeps whatever table was assigned before the error.
            ShowErrorMessage(ex)
        End Try
    End Sub
#End Region

#Region "Form Events"
    ''' <summary>
    ''' Draws a one-pixel blue border only when the sender is the form itself. Using Width-1 and
    ''' Height-1 keeps the right and bottom edges inside the drawable area.
    ''' </summary>
    Private Sub BorderPaint(ByVal sender As Object, ByVal e As PaintEventArgs)
        Dim c As Control = DirectCast(sender, Control)
        If c.Name = Me.Name Then
            Using borderPen As New Pen(Color.Blue)
                e.Graphics.DrawRectangle(borderPen, New Rectangle(0, 0, Me.Width - 1, Me.Height - 1))
            End Using
        End If
        ' Forces a full garbage collection after every paint of any control wired to this handler.
        System.GC.Collect()
    End Sub

    ''' <summary>
    ''' Has an event-handler signature so it can be attached to Resize, and calls the base
    ''' parameterless Invalidate to repaint the whole form.
    ''' </summary>
    Private Sub Invalidate(ByVal sender As Object, ByVal e As System.EventArgs)
        MyBase.Invalidate()
    End Sub

    ''' <summary>
    ''' Releasing mouse capture and posting a caption click makes Windows move the form as if its
    ''' title bar were dragged. The drag is skipped while blnWizardOn is True.
    ''' </summary>
    Private Sub lbl_Header_MouseDown(sender As Object, e As MouseEventArgs) Handles pnl_Header.MouseDown
        If blnWizardOn = True Then Exit Sub
        ReleaseCapture()
        SendMessage(Me.Handle, WM_NCLBUTTONDOWN, HT_CAPTION, 0)
    End Sub

    Private Sub btn_Exit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Exit.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Resolves the chosen entry's id first, because FillGrid uses intSectionId. Any unsaved grid
    ''' edits are replaced by the reload.
    ''' </summary>
    Private Sub ddl_Year_Semester_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ddl_Year_Semester.SelectedIndexChanged
        Get_Master_Id()
        FillGrid(intSectionId)
    End Sub

    ''' <summary>
    ''' Appends a blank row only after every existing row has a section name, student count and
    ''' order number, so at most one incomplete row exists at a time.
    ''' </summary>
    Private Sub btn_add_Click(sender As Object, e As EventArgs) Handles btn_add.Click
        Dim NewRow As DataRow
        Try
            If Dt_FillCombo.Rows.Count > 0 Then
                If ddl_Year_Semester.Text.Trim = "" Then
                    MessageBox.Show("Please Select Year/Semester", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Exit Sub
                End If
            End If
            Dim icount = 0
            For icount = 0 To dgv_Semester.Rows.Count - 1
                ' A DBNull cell gives an empty string here, so a freshly added blank row blocks
                ' the next Add.
                Dim strname As String = dgv_Semester.Rows(icount).Cells("section_name").Value.ToString().Trim()
                Dim strSchool As String = dgv_Semester.Rows(icount).Cells("tot_student").Value.ToString().Trim()
                Dim strOrder As String = dgv_Semester.Rows(icount).Cells("order_no").Value.ToString().Trim()
                If strname = "" Then
                    MessageBox.Show("Section Name Can't be blank !", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Exit Sub
                ElseIf strSchool = "" Then
                    MessageBox.Show("Please Enter No. of Students !", "Information", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    Exit Sub
                ElseIf strOrder = "" Then
                    MessageBox.Show("Please Enter Order No. !", "Information", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    Exit Sub
                End If
            Next

            ' The new row is added to the table, not the grid, and the grid is rebound so the row
            ' appears with a null id. That null id marks the row as new for delete and save.
            NewRow = Dt_Year_Semester.NewRow()
            Dt_Year_Semester.Rows.Add(NewRow)
            dgv_Semester.DataSource = Dt_Year_Semester

            ' Columns are redefined after rebinding. The three user columns keep the widths and
            ' header texts set in FillGrid.
            dgv_Semester.CreateTextBox("id", "Section Name", 0, False, False)
            dgv_Semester.CreateTextBox("class_name", "Section Name", 0, False, False)
            dgv_Semester.CreateTextBox("disp_name", "Section Name", 0, False, False)
            dgv_Semester.CreateTextBox("section_name", "Section Name", 210, False, True)
            dgv_Semester.CreateTextBox("tot_student", "Total Student", 210, False, True)
            dgv_Semester.CreateTextBox("min_age", "Section Name", 0, False, False)
            dgv_Semester.CreateTextBox("duration_type", "Section Name", 0, False, False)
            dgv_Semester.CreateTextBox("total_duration", "Section Name", 0, False, False)
            dgv_Semester.CreateTextBox("room_no", "Section Name", 0, False, False)
            dgv_Semester.CreateTextBox("seniority", "Section Name", 0, False, False)
            dgv_Semester.CreateTextBox("order_no", "Order No", 205, False, True)
            dgv_Semester.CreateTextBox("parent_id", "Section Name", 0, False, False)
            dgv_Semester.Focus()
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' A positive id means the row is stored, so it is deleted through DeleteMaster under
    ''' strFormName with today's date before leaving the grid. A null or zero id means an unsaved
    ''' row, which is only removed from the grid.
    ''' </summary>
    Private Sub DeleteAltDToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles DeleteAltDToolStripMenuItem.Click
        Dim blnCnt As Boolean
        Try
            CMS_Remove.Hide()
            If dgv_Semester.Rows.Count > 0 Then
                ' A DBNull id is treated as 0, meaning not yet saved.
                Dim intRowIndex As Integer = IIf(IsDBNull(dgv_Semester("id", dgv_Semester.CurrentRow.Index).Value) = True, 0, dgv_Semester("id", dgv_Semester.CurrentRow.Index).Value)
                If intRowIndex > 0 Then
                    If (MessageBox.Show("Are you sure to delete selected record", "Delete Selected Record", MessageBoxButtons.YesNo, MessageBoxIcon.Question)) = Windows.Forms.DialogResult.Yes Then
                        Using objBLL As New BCLEFM.TORMENEXCommonMaster(G_ConString, strFormName, strDatabaseType, 1)
                            blnCnt = objBLL.DeleteMaster(intRowIndex, Date.Now.Date, 0, strDatabaseType)
                        End Using
                        If blnCnt Then
                            ' Removes the row at intIndex, which the right-click handler set to
                            ' the same row it made current.
                            dgv_Semester.Rows.RemoveAt(intIndex)
                            Dt_SelectedMaster.AcceptChanges()
                        Else
                            ' A false result from DeleteMaster leaves the row in place and skips
                            ' the success message.
                            MessageBox.Show("Record Cannot be Deleted Used in Another Transaction..", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                            Exit Sub
                        End If
                        MessageBox.Show(ResultMessage(MessageBoxMessage.Delete), GetCaption(Caption.Delete), MessageBoxButtons.OK, MessageBoxIcon.Information)
                    End If
                Else
                    If (MessageBox.Show("Are you sure to delete selected record", "Delete Selected Record", MessageBoxButtons.YesNo, MessageBoxIcon.Question)) = Windows.Forms.DialogResult.Yes Then
                        dgv_Semester.Rows.RemoveAt(intIndex)
                        Dt_SelectedMaster.AcceptChanges()
                        MessageBox.Show(ResultMessage(MessageBoxMessage.Delete), GetCaption(Caption.Delete), MessageBoxButtons.OK, MessageBoxIcon.Information)
                    End If
                End If
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' A right click on a real cell selects its row, records intIndex and makes that cell current,
    ''' so the delete handler's CurrentRow and intIndex point at the same row. Clicks on headers
    ''' (negative indices) are ignored.
    ''' </summary>
    Private Sub dgv_Semester_CellMouseClick(sender As Object, e As DataGridViewCellMouseEventArgs) Handles dgv_Semester.CellMouseClick
        If e.Button = Windows.Forms.MouseButtons.Right Then
            If dgv_Semester.Rows.Count = 0 Or e.RowIndex < 0 Or e.ColumnIndex < 0 Then Exit Sub
            dgv_Semester.Rows(e.RowIndex).Selected = True
            intIndex = e.RowIndex
            dgv_Semester.CurrentCell = dgv_Semester.Rows(e.RowIndex).Cells(e.ColumnIndex)
            CMS_Remove.Show(dgv_Semester, e.Location)
            CMS_Remove.Show(Cursor.Position)
        End If
    End Sub

#End Region

#Region "Add Section"
    ''' <summary>
    ''' Each grid row is written with its own TORMENEXCommonMaster and its own AddMaster call. Grid
    ''' row i is paired with Dt_Year_Semester row i. Rows written before a failure remain
    ''' written.
    ''' </summary>
    Public Function AddClassSection() As Boolean
        Try
            For ICount As Integer = 0 To dgv_Semester.Rows.Count - 1
                ' Each row gets its own CLASS_SECTION master object and a fresh dataset from
                ' GetNewMasterDS holding a single new row.
                Using objBLL As New BCLEFM.TORMENEXCommonMaster(G_ConString, "CLASS_SECTION", strDatabaseType, 1)
                    objDataSet = objBLL.GetNewMasterDS()

                    Dim Newrow As DataRow
                    Newrow = objDataSet.Tables("Master_info").NewRow()
                    ' A DBNull id on a grid row, as on rows added by Add, becomes 0.
                    Dim intRowClassId As Integer = IIf(IsDBNull(dgv_Semester.Rows(ICount).Cells("id").Value), 0, dgv_Semester.Rows(ICount).Cells("id").Value)
                    Dt_Year_Semester.AcceptChanges()
                    If Dt_Year_Semester.Rows.Count > 0 Then
                        ' The id is kept only when the grid row and the table row at the same
                        ' index carry the same nonzero id. For example, 57 and 57 keeps 57, while
                        ' a new row with id 0 gets a fresh id from LoadMaxClassID.
                        Dim SeqID As Integer = Val(IIf(Dt_Year_Semester.Rows(ICount)("id").ToString() = "", 0, Dt_Year_Semester.Rows(ICount)("id")))
                        If (intRowClassId = SeqID) And intRowClassId <> 0 Then
                            Newrow("id") = SeqID
                        Else
                            Newrow("id") = LoadMaxClassID()
                        End If
                    ElseIf Dt_Year_Semester.Rows.Count = 0 Then
                        Newrow("id") = LoadMaxClassID()
                    End If
                    If Dt_FillCombo.Rows.Count > 0 Then
                        ' Seniority comes from the combo entry whose disp_name equals the combo
                        ' text. Rows(0) requires that text to match an entry, and the filter stays
                        ' set on the shared DefaultView.
                        Dt_FillCombo.DefaultView.RowFilter = "disp_name='" & ddl_Year_Semester.Text.Trim & "'"
                        Dim Dt_seniority As DataTable = Dt_FillCombo.DefaultView.ToTable()
                        Newrow("seniority") = Dt_seniority.Rows(0)("seniority").ToString()
                    Else
                        Newrow("seniority") = Dt_SelectedMaster.Rows(0)("seniority").ToString()
                    End If
                    Newrow("class_name") = Dt_SelectedMaster.Rows(0)("class_name").ToString
                    ' An empty combo text, meaning the class has no year/semesters, falls back to
                    ' the master's disp_name.
                    Newrow("disp_name") = IIf(ddl_Year_Semester.Text.Trim = "", Dt_SelectedMaster.Rows(0)("disp_name").ToString, ddl_Year_Semester.Text.Trim())
                    Newrow("section_name") = Dt_Year_Semester.Rows(ICount)("section_name").Trim
                    Newrow("tot_student") = Val(Dt_Year_Semester.Rows(ICount)("tot_student").ToString())
                    ' A blank order number becomes the row's position plus one. For example, the
                    ' third row (index 2) gets 3. Val keeps the leading numeric part of the text.
                    Newrow("order_no") = Val(IIf(Dt_Year_Semester.Rows(ICount)("order_no").ToString().Trim() = "", ICount + 1, Dt_Year_Semester.Rows(ICount)("order_no").ToString().Trim()))
                    Newrow("min_age") = 0
                    Newrow("room_no") = 0
                    Newrow("duration_type") = Dt_SelectedMaster.Rows(0)("duration_type").ToString()
                    Dim IntTotalDuration As Integer
                    ' The class duration is split evenly across year/semesters. For example, 24
                    ' over 2 entries gives 12. Assigning the quotient to an Integer rounds half to
                    ' even, so 10 over 4 (2.5) gives 2.
                    If intCountRow > 0 Then
                        IntTotalDuration = Dt_SelectedMaster.Rows(0)("total_duration").ToString() / intCountRow
                    Else
                        IntTotalDuration = Dt_SelectedMaster.Rows(0)("total_duration").ToString()
                    End If
                    Newrow("total_duration") = IntTotalDuration
                    Dim intParentId As Integer
                    ' Sections hang under the chosen year/semester when one is resolved, and
                    ' otherwise under the class master record itself.
                    If intSectionId > 0 Then
                        intParentId = intSectionId
                    Else
                        intParentId = Dt_SelectedMaster.Rows(0)("id")
                    End If
                    Newrow("parent_id") = intParentId
                    objDataSet.Tables("Master_info").Rows.Add(Newrow)
                    ' A false result becomes an exception, so the catch returns False and the loop
                    ' stops at that row.
                    If objBLL.AddMaster(objDataSet, strDatabaseType) = False Then
                        Throw New Exception("Insert Section Failed")
                    End If
                    AddClassSection = True
                End Using
            Next
        Catch ex As Exception
            AddClassSection = False
            ShowErrorMessage(ex)
        End Try
    End Function
#End Region

    ''' <summary>
    ''' Checks run in order: a year/semester is chosen when required, at least one row exists, no
    ''' section name is empty, and then no duplicates exist. AddClassSection runs only if every
    ''' check passes.
    ''' </summary>
    Private Sub btn_Save_Click(sender As Object, e As EventArgs) Handles btn_Save.Click
        If Dt_FillCombo.Rows.Count > 0 Then
            If ddl_Year_Semester.Text.Trim = "" Then
                MessageBox.Show("Please Select Year/Semester", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If
        End If
        If dgv_Semester.Rows.Count = 0 Then
            MessageBox.Show("Please Add row", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If
        For I = 0 To dgv_Semester.Rows.Count - 1
            If dgv_Semester.Rows(I).Cells("section_name").Value.ToString = "" Then
                MessageBox.Show("Section Name cannot be blank", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If
        Next

        ' Compares every pair of rows after trimming. Within a pair the section name is checked
        ' before the order number, so rows ("A",1) and ("A",2) report a duplicate section name.
        For Icount As Integer = 0 To dgv_Semester.Rows.Count - 1
            Dim SecName = dgv_Semester.Rows(Icount).Cells("section_name").Value.ToString.Trim
            Dim OrdNo = dgv_Semester.Rows(Icount).Cells("order_no").Value.ToString.Trim
            For I = Icount + 1 To dgv_Semester.Rows.Count - 1
                If SecName = dgv_Semester.Rows(I).Cells("section_name").Value.ToString.Trim Then
                    MessageBox.Show("Duplicate Section Name", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Exit Sub
                ElseIf OrdNo = dgv_Semester.Rows(I).Cells("order_no").Value.ToString.Trim Then
                    MessageBox.Show("Duplicate Order Number", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Exit Sub
                End If
            Next
        Next

        If AddClassSection() = True Then
            MessageBox.Show(ResultMessage(MessageBoxMessage.Save), GetCaption(Caption.Save), MessageBoxButtons.OK, MessageBoxIcon.Information)
            ' On success the form closes, so no further edits happen on this instance.
            Me.Close()
            Return
        Else
            MessageBox.Show("Error during Section Insert !", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return
        End If
    End Sub

    ''' <summary>
    ''' Maps the combo text back to its id through Dt_FillCombo. Text with no matching entry gives
    ''' 0, and empty text leaves intSectionId unchanged.
    ''' </summary>
    Private Sub Get_Master_Id()
        Try
            If ddl_Year_Semester.Text.Length > 0 Then
                Dim dr As DataRow() = Dt_FillCombo.Select("disp_name='" & ddl_Year_Semester.Text.Trim & "'")
                If dr.Length > 0 Then
                    intSectionId = dr(0)("id")
                Else
                    intSectionId = 0
                End If
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' The grid reuses one editing TextBox across cells, so the KeyPress handler is removed before
    ''' it is added to keep it attached only once. MaxLength is 50 for section names and 6 for order
    ''' numbers and student counts.
    ''' </summary>
    Private Sub dgv_Classtype_EditingControlShowing(sender As Object, e As DataGridViewEditingControlShowingEventArgs) Handles dgv_Semester.EditingControlShowing
        Try
            If dgv_Semester.Columns(dgv_Semester.CurrentCell.ColumnIndex).HeaderText = "Section Name" Then
                TxtBox = CType(e.Control, TextBox)
                RemoveHandler TxtBox.KeyPress, AddressOf TextBox_KeyPress
                AddHandler TxtBox.KeyPress, AddressOf TextBox_KeyPress
                TxtBox.MaxLength = 50
            ElseIf dgv_Semester.Columns(dgv_Semester.CurrentCell.ColumnIndex).HeaderText = "Order No" Then
                TxtBox = CType(e.Control, TextBox)
                RemoveHandler TxtBox.KeyPress, AddressOf TextBox_KeyPress
                AddHandler TxtBox.KeyPress, AddressOf TextBox_KeyPress
                TxtBox.MaxLength = 6
            ElseIf dgv_Semester.Columns(dgv_Semester.CurrentCell.ColumnIndex).HeaderText = "Total Student" Then
                TxtBox = CType(e.Control, TextBox)
                RemoveHandler TxtBox.KeyPress, AddressOf TextBox_KeyPress
                AddHandler TxtBox.KeyPress, AddressOf TextBox_KeyPress
                TxtBox.MaxLength = 6
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Applies only to columns at indices 4, 9 and 10. There it lets digits and control keys such
    ''' as Backspace through and swallows every other key. In any other column a key passes
    ''' unchanged.
    ''' </summary>
    Private Sub TextBox_KeyPress(sender As Object, e As KeyPressEventArgs)
        Try
            If dgv_Semester.CurrentCell.ColumnIndex = 9 Or dgv_Semester.CurrentCell.ColumnIndex = 4 Or dgv_Semester.CurrentCell.ColumnIndex = 10 Then
                If (Char.IsNumber(e.KeyChar) Or Char.IsControl(e.KeyChar)) = False Then
                    e.Handled = True
                Else
                    e.Handled = False
                End If
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Returns the value from GetMaxMasterID for CLASS_MST. If that call throws, the message is
    ''' shown and the function returns the Integer default of 0.
    ''' </summary>
    Public Function LoadMaxClassID() As Integer
        Using objBLL As New TORMENEXCommonMaster(G_ConString, "CLASS_MST", strDatabaseType, 1)
            Try
                Return objBLL.GetMaxMasterID(strDatabaseType)
            Catch ex As Exception
                MessageBox.Show(ex.Message.ToString())
            End Try
        End Using
    End Function

End Class
