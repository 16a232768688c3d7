' Narrows a student list from ticked selections in five grids of schools, branches, classes,
' batches and subjects, each with a check column. Ticking a box in the school, branch or class
' grid commits the edit at once and calls filter_List. filter_List gathers the checked ids, looks
' up the session chosen in ddl_Session and writes a RowFilter on the student table's default view
' that combines the ids with the From and Till dates. The school, branch, class and student grids
' each have a search box: entering a cell records that grid's column for its box, and typing in a
' grid forwards the key to the box. A check box placed over the student grid's first header cell
' ticks or clears every student row, counters track how many rows are ticked, and the shared flag
' blnLoad makes most handlers return at once while it is set.
Imports System.Text

Partial Public Class frm_BatchReportcaller
    Inherits System.Windows.Forms.Form

    ''' <summary>The column last entered in each grid, which that grid's search box filters on.</summary>
    Private strFieldNmSchool, strFieldNmBranch, strFieldNmClass, strFieldNmStudent As String

    ''' <summary>
    ''' Mouse clicks and Space key releases both go through HeaderCheckBoxClick, so the header box
    ''' acts the same from mouse and keyboard.
    ''' </summary>
    Private Sub HeaderCheckBox_MouseClick(sender As Object, e As MouseEventArgs)
        HeaderCheckBoxClick(CType(sender, CheckBox))
    End Sub
    Private Sub HeaderCheckBox_KeyUp(sender As Object, e As KeyEventArgs)
        If e.KeyCode = Keys.Space Then HeaderCheckBoxClick(CType(sender, CheckBox))
    End Sub
    Private Sub dgvSelectAll_CellPainting(sender As Object, e As DataGridViewCellPaintingEventArgs) Handles dgv_Student.CellPainting
        ' RowIndex -1 is the header row and column 0 is the check column, so the overlay box is
        ' moved whenever that header cell repaints and stays over it as the grid changes.
        If e.RowIndex = -1 AndAlso e.ColumnIndex = 0 Then ResetHeaderCheckBoxLocation(e.ColumnIndex, e.RowIndex)

    End Sub
    Private Sub ResetHeaderCheckBoxLocation(ColumnIndex As Integer, RowIndex As Integer)
        'Get the column header cell bounds
        Dim oRectangle As Rectangle =
            dgv_Student.GetCellDisplayRectangle(ColumnIndex, RowIndex, True)

        Dim oPoint As New Point()

        ' Integer division centres the box in the cell, plus one pixel. For example, a header cell
        ' 60 wide at X 10 with a box 15 wide gives (60 - 15) \ 2 = 22, plus 1, so X is 33.
        oPoint.X = oRectangle.Location.X +
            (oRectangle.Width - HeaderCheckBox.Width) \ 2 + 1
        oPoint.Y = oRectangle.Location.Y +
            (oRectangle.Height - HeaderCheckBox.Height) \ 2 + 1

        'Change the location of the CheckBox to make it stay on the header
        HeaderCheckBox.Location = oPoint

    End Sub
    Private Sub HeaderCheckBoxClick(HCheckBox As CheckBox)
        ' The flag is True only while every row is being set below and is cleared once the counter
        ' is updated.
        IsHeaderCheckBoxClicked = True
        For Each Row As DataGridViewRow In dgv_Student.Rows
            ' Each row's check cell takes the header's state, so one header click ticks or clears
            ' all students at once.
            CType(Row.Cells("chk"), DataGridViewCheckBoxCell).Value =
                HCheckBox.Checked
        Next
        ' RefreshEdit redraws the value of a cell still in edit mode, so a row being edited shows
        ' the new state as well.
        dgv_Student.RefreshEdit()

        ' Once the header is ticked, every box counts as checked; once it is cleared, none do.
        TotalCheckedCheckBoxes = CInt(IIf(HCheckBox.Checked,
                                           TotalCheckBoxes, 0))
        IsHeaderCheckBoxClicked = False
    End Sub
    Private Sub RowCheckBoxClick(RCheckBox As DataGridViewCheckBoxCell)
        ' A Nothing cell changes neither the counter nor the header.
        If RCheckBox IsNot Nothing Then

            'Modifiy Counter;
            If CInt(IIf(IsDBNull(RCheckBox.Value),
                         0, RCheckBox.Value)) <> 0 AndAlso
                         TotalCheckedCheckBoxes < TotalCheckBoxes Then
                TotalCheckedCheckBoxes += 1
            ElseIf TotalCheckedCheckBoxes > 0 Then
                TotalCheckedCheckBoxes -= 1
            End If

            'Change state of the header CheckBox.
            If TotalCheckedCheckBoxes < TotalCheckBoxes Then
                HeaderCheckBox.Checked = False
            ElseIf TotalCheckedCheckBoxes = TotalCheckBoxes Then
                HeaderCheckBox.Checked = True
            End If
        End If
    End Sub


    Private Sub btn_Exit_Click(sender As Object, e As EventArgs) Handles btn_Exit.Click
        ' The form is closed and then disposed, so it cannot be shown again afterwards.
        Me.Close()
        Me.Dispose()
    End Sub
    Private Sub filter_List()
        Try
            Dim strFilter As String
            Dim DR_Session As DataRow()
            Dim strHaving As String
            Dim strWhere As String
            ' With no student rows there is nothing to filter, so the grids are not read and the
            ' current view is left as it is.
            If Dt_student.Rows.Count = 0 Then Exit Sub

            ' New builders on every call keep ids from an earlier run from building up in the
            ' lists.
            strSchoolID = New StringBuilder
            strBranchID = New StringBuilder
            strClassID = New StringBuilder
            strBatchID = New StringBuilder
            strSubjectID = New StringBuilder


            'Loop for getting school status
            For intRow = 0 To dgv_school.Rows.Count - 1
                ' DBNull is read as 0 and such rows are skipped. Only a check value equal to 1
                ' adds the row's id with a trailing comma, so checked ids 3 and 7 give "3,7,".
                intrec = CInt(IIf(IsDBNull(dgv_school.Item("chk", intRow).Value), 0, dgv_school.Item("chk", intRow).Value))
                'If value of check column =0 then do nothing
                If intrec = 0 Then Continue For
                'If value of check column =1 then append
                If dgv_school.Item("chk", intRow).Value = 1 Then
                    strSchoolID.Append(dgv_school.Item("id", intRow).Value & ",")
                End If
            Next
            ' Apostrophes in the session name are doubled so the name stays inside the quoted
            ' literal of the Select expression.
            DR_Session = Dt_Session.Select("session_name='" & ddl_Session.Text.Trim.Replace("'", "''") & "'")
            ' If no session row matches the chosen text, the id is 0.
            intSessionID = If(DR_Session.Length > 0, CInt(DR_Session(0)("id")), 0)
            'Loop for getting branch status
            For intRow = 0 To dgv_Branch.Rows.Count - 1
                ' Branch rows are gathered the same way as schools: null or 0 is skipped and 1
                ' appends the id.
                intrec = CInt(IIf(IsDBNull(dgv_Branch.Item("chk", intRow).Value), 0, dgv_Branch.Item("chk", intRow).Value))
                'If value of check column =0 then do nothing
                If intrec = 0 Then Continue For
                'If value of check column =1 then append
                If dgv_Branch.Item("chk", intRow).Value = 1 Then
                    strBranchID.Append(dgv_Branch.Item("id", intRow).Value & ",")
                End If
            Next
            'Loop for getting class status
            For intRow = 0 To dgv_Class.Rows.Count - 1
                intrec = CInt(IIf(IsDBNull(dgv_Class.Item("chk", intRow).Value), 0, dgv_Class.Item("chk", intRow).Value))
                'If value of check column =0 then do nothing
                If intrec = 0 Then Continue For
                'If value of check column =1 then append
                If dgv_Class.Item("chk", intRow).Value = 1 Then
                    strClassID.Append(dgv_Class.Item("id", intRow).Value & ",")
                End If
            Next
            'Loop for getting batch status
            For intRow = 0 To dgv_Batch.Rows.Count - 1
                intrec = CInt(IIf(IsDBNull(dgv_Batch.Item("chk", intRow).Value), 0, dgv_Batch.Item("chk", intRow).Value))
                'If value of check column =0 then do nothing
                If intrec = 0 Then Continue For
                'If value of check column =1 then append
                If dgv_Batch.Item("chk", intRow).Value = 1 Then
                    strBatchID.Append(dgv_Batch.Item("id", intRow).Value & ",")
                End If
            Next
            'Loop for getting Subject status
            For intRow = 0 To dgv_Subject.Rows.Count - 1
                intrec = CInt(IIf(IsDBNull(dgv_Subject.Item("chk", intRow).Value), 0, dgv_Subject.Item("chk", intRow).Value))
                'If value of check column =0 then do nothing
                If intrec = 0 Then Continue For
                'If value of check column =1 then append
                If dgv_Subject.Item("chk", intRow).Value = 1 Then
                    strSubjectID.Append(dgv_Subject.Item("id", intRow).Value & ",")
                End If
            Next

            ' An empty list becomes "0," so each IN clause still has one item; with the trailing
            ' comma cut off it reads "in (0)".
            If strBranchID.Length = 0 Then strBranchID.Append(CStr(0) & ",")
            If strSchoolID.Length = 0 Then strSchoolID.Append(CStr(0) & ",")
            If strClassID.Length = 0 Then strClassID.Append(CStr(0) & ",")
            If strBatchID.Length = 0 Then strBatchID.Append(CStr(0) & ",")
            If strSubjectID.Length = 0 Then strSubjectID.Append(CStr(0) & ",")
            ' The Left Date condition keeps rows whose Left Date equals the fixed value in the
            ' literal or falls on or after the From date. DataView expressions take dates between
            ' # signs in month/day/year order.
            Select Case strDbType.ToUpper
                Case "SQL"
                    strWhere = String.Format("([Left Date]= '01-01-1900 00:00:00' or [Left Date] >= #{0:MM/dd/yyyy}#)", dtp_From.Value)
            End Select


            ' Only students admitted on or before the Till date pass. Together with the Left Date
            ' condition, this keeps students enrolled at some point between From and Till.
            strHaving = String.Format("[Admission Date] <= #{0:MM/dd/yyyy}#", dtp_Till.Value)


            ' The id filter is built only when a session was found.
            If intSessionID > 0 Then
                ' Mid from position 1 with length minus one cuts the trailing comma: "3,7," has
                ' length 4, so 3 characters remain, "3,7".
                strFilter = "school_id in (" & Mid(strSchoolID.ToString, 1, strSchoolID.Length - 1) & ") and  branch_id in (" & Mid(strBranchID.ToString, 1, strBranchID.Length - 1) & ") and class_id in (" & Mid(strClassID.ToString, 1, strClassID.Length - 1) & ") and " _
                & strWhere & " and " & strHaving & "    "
            End If

            ' Setting RowFilter on the default view narrows the rows without changing Dt_student
            ' itself.
            Dt_student.DefaultView.RowFilter = strFilter

            ' DefaultView.Count counts only the rows that pass the filter, and Refresh repaints
            ' the label at once.
            lblNoOfStudent.Text = "No of Student :  " + Dt_student.DefaultView.Count.ToString
            lblNoOfStudent.Refresh()
            ' The student grid is bound to the filtered view, so it shows the same rows as the
            ' count.
            dgv_Student.DataSource = Dt_student.DefaultView
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub
    Private Sub dgv_school_CellEnter(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv_school.CellEnter
        Try
            ' While blnLoad is set, moving between cells does not change the search column or its
            ' label.
            If blnLoad Then Exit Sub
            ' strFieldNm is shared by every grid, so each grid also keeps its own column for
            ' its search box.
            strFieldNm = dgv_school.Columns(e.ColumnIndex).Name
            strFieldNmSchool = strFieldNm
            Lbl_SearchSchool.Text = "Search " & dgv_school.Columns(e.ColumnIndex).HeaderText
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub dgv_school_CellValueChanged(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv_school.CellValueChanged
        Try
            If blnLoad Then Exit Sub
            ' Only check box cells refilter, so edits in other columns leave the student list
            ' alone.
            If TypeOf (dgv_school.CurrentCell) Is DataGridViewCheckBoxCell Then
                dgv_school.CommitEdit(DataGridViewDataErrorContexts.Commit)
                filter_List()
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub dgv_school_CurrentCellDirtyStateChanged(sender As Object, e As System.EventArgs) Handles dgv_school.CurrentCellDirtyStateChanged
        Try
            If blnLoad Then Exit Sub
            ' A check box cell becomes dirty on the click itself. Committing here raises
            ' CellValueChanged at once, so the list refilters when the box is toggled, not when
            ' focus leaves the cell.
            If TypeOf (dgv_school.CurrentCell) Is DataGridViewCheckBoxCell Then
                dgv_school.CommitEdit(DataGridViewDataErrorContexts.Commit)
                filter_List()
            End If

        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub dgv_school_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles dgv_school.KeyPress
        Try
            ' The typed character goes to Data_Grid_KeyPress together with this grid's own search
            ' box.
            Data_Grid_KeyPress(txt_SearchSchool, e.KeyChar)
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub btn_ClearSchool_Click(sender As Object, e As EventArgs) Handles btn_ClearSchool.Click
        ' Emptying the box raises TextChanged, which runs the search again with empty text.
        txt_SearchSchool.Text = String.Empty
    End Sub

    Private Sub txt_SearchSchool_TextChanged(sender As Object, e As EventArgs) Handles txt_SearchSchool.TextChanged
        Try
            ' The search uses strFieldNmSchool, the column last entered in the school grid, not
            ' the shared strFieldNm.
            Search_Master_TextChanged(Dt_School, dgv_school, strFieldNmSchool, txt_SearchSchool, Dt_SearchSchool)
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub btn_ClearBranch_Click(sender As Object, e As EventArgs) Handles btn_ClearBranch.Click
        txt_SearchBranch.Text = String.Empty
    End Sub

    Private Sub txt_SearchBranch_TextChanged(sender As Object, e As EventArgs) Handles txt_SearchBranch.TextChanged
        Try
            ' The branch search gets the branch table, grid, column and search table, so it never
            ' uses another grid's column.
            Search_Master_TextChanged(dt_Branch, dgv_Branch, strFieldNmBranch, txt_SearchBranch, Dt_Searchbranch)
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub dgv_Branch_CellEnter(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv_Branch.CellEnter
        Try
            If blnLoad Then Exit Sub
            strFieldNm = dgv_Branch.Columns(e.ColumnIndex).Name
            strFieldNmBranch = strFieldNm
            ' The label shows the header text, while the search uses the column's name.
            Lbl_SearchBranch.Text = "Search " & dgv_Branch.Columns(e.ColumnIndex).HeaderText
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub dgv_Branch_CellValueChanged(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv_Branch.CellValueChanged
        Try
            If blnLoad Then Exit Sub
            ' Branch ticks refilter the students the same way school ticks do.
            If TypeOf (dgv_Branch.CurrentCell) Is DataGridViewCheckBoxCell Then
                dgv_Branch.CommitEdit(DataGridViewDataErrorContexts.Commit)
                filter_List()
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub dgv_Branch_CurrentCellDirtyStateChanged(sender As Object, e As System.EventArgs) Handles dgv_Branch.CurrentCellDirtyStateChanged
        Try
            If blnLoad Then Exit Sub
            If TypeOf (dgv_Branch.CurrentCell) Is DataGridViewCheckBoxCell Then
                dgv_Branch.CommitEdit(DataGridViewDataErrorContexts.Commit)
                filter_List()
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub dgv_Branch_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles dgv_Branch.KeyPress
        Try
            Data_Grid_KeyPress(txt_SearchBranch, e.KeyChar)
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub btn_ClearClass_Click(sender As Object, e As EventArgs) Handles btn_ClearClass.Click
        txt_Searchclass.Text = String.Empty
    End Sub

    Private Sub txt_Searchclass_TextChanged(sender As Object, e As EventArgs) Handles txt_Searchclass.TextChanged
        Try
            ' The class search keeps its own column in strFieldNmClass.
            Search_Master_TextChanged(Dt_class, dgv_Class, strFieldNmClass, txt_Searchclass, Dt_Searchclass)
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub dgv_Class_CellEnter(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv_Class.CellEnter
        Try
            If blnLoad Then Exit Sub
            strFieldNm = dgv_Class.Columns(e.ColumnIndex).Name
            strFieldNmClass = strFieldNm
            Lbl_Searchclass.Text = "Search " & dgv_Class.Columns(e.ColumnIndex).HeaderText
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub dgv_Class_CellValueChanged(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv_Class.CellValueChanged
        Try
            If blnLoad Then Exit Sub
            If TypeOf (dgv_Class.CurrentCell) Is DataGridViewCheckBoxCell Then
                dgv_Class.CommitEdit(DataGridViewDataErrorContexts.Commit)
                filter_List()
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub


    Private Sub chk_AllSchool_CheckedChanged(sender As Object, e As EventArgs) Handles chk_AllSchool.CheckedChanged
        Try
            If blnLoad Then Exit Sub

            ' Each value written below can raise the grid's CellValueChanged, and that handler
            ' refilters only when the current cell is a check box cell.
            If chk_AllSchool.Checked Then

                For intRowCheck = 0 To dgv_school.Rows.Count - 1
                    dgv_school.Item("chk", intRowCheck).Value = 1
                Next
            Else
                For intRowCheck = 0 To dgv_school.Rows.Count - 1
                    dgv_school.Item("chk", intRowCheck).Value = 0
                Next
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub chk_AllBranch_CheckedChanged(sender As Object, e As EventArgs) Handles chk_AllBranch.CheckedChanged
        Try
            If blnLoad Then Exit Sub

            If chk_AllBranch.Checked Then

                ' Every branch row gets 1 or 0 to match the all-branches box; filter_List treats
                ' only 1 as checked.
                For intRowCheck = 0 To dgv_Branch.Rows.Count - 1
                    dgv_Branch.Item("chk", intRowCheck).Value = 1
                Next
            Else
                For intRowCheck = 0 To dgv_Branch.Rows.Count - 1
                    dgv_Branch.Item("chk", intRowCheck).Value = 0
                Next
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub chk_Allclass_CheckedChanged(sender As Object, e As EventArgs) Handles chk_Allclass.CheckedChanged
        Try
            If blnLoad Then Exit Sub

            If chk_Allclass.Checked Then

                ' Class rows are set to 1 or 0 in the same way.
                For intRowCheck = 0 To dgv_Class.Rows.Count - 1
                    dgv_Class.Item("chk", intRowCheck).Value = 1
                Next
            Else
                For intRowCheck = 0 To dgv_Class.Rows.Count - 1
                    dgv_Class.Item("chk", intRowCheck).Value = 0
                Next
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub dgv_Class_CurrentCellDirtyStateChanged(sender As Object, e As System.EventArgs) Handles dgv_Class.CurrentCellDirtyStateChanged
        Try
            If blnLoad Then Exit Sub
            If TypeOf (dgv_Class.CurrentCell) Is DataGridViewCheckBoxCell Then
                ' This commits the class check box on the click, as in the school and branch
                ' grids.
                dgv_Class.CommitEdit(DataGridViewDataErrorContexts.Commit)
                filter_List()
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub dgv_Class_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles dgv_Class.KeyPress
        Try
            Data_Grid_KeyPress(txt_Searchclass, e.KeyChar)
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub btn_ClearStudent_Click(sender As Object, e As EventArgs) Handles btn_ClearStudent.Click
        txt_SearchStudent.Text = String.Empty
    End Sub

    Private Sub txt_SearchStudent_TextChanged(sender As Object, e As EventArgs) Handles txt_SearchStudent.TextChanged
        Try
            ' The student search works on Dt_student, the table whose default view filter_List
            ' narrows.
            Search_Master_TextChanged(Dt_student, dgv_Student, strFieldNmStudent, txt_SearchStudent, Dt_SearchStudent)
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub dgv_Student_CellEnter(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv_Student.CellEnter
        Try
            If blnLoad Then Exit Sub
            strFieldNm = dgv_Student.Columns(e.ColumnIndex).Name
            ' The student grid keeps its own search column, separate from the shared strFieldNm.
            strFieldNmStudent = strFieldNm
            Lbl_SearchStudent.Text = "Search " & dgv_Student.Columns(e.ColumnIndex).HeaderText
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub dgv_Student_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles dgv_Student.KeyPress
        Try
            Data_Grid_KeyPress(txt_SearchStudent, e.KeyChar)
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub dtp_From_ValueChanged(sender As Object, e As EventArgs) Handles dtp_From.ValueChanged
        Try
            ' Changes made while blnDtp_To or blnLoad is set are ignored. Otherwise the
            ' ddl_FilterBy handler runs again with the new From date.
            If blnDtp_To Or blnLoad Then Exit Sub
            ddl_FilterBy_SelectedIndexChanged(sender, e)
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub ddl_Session_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ddl_Session.SelectedIndexChanged
        Try
            If blnLoad Then Exit Sub
            ' The class and student grids are reloaded for the new session before filtering, so
            ' the filter runs over that session's rows. The classes are read for the session id of
            ' the session now chosen.
            Get_ID()
            Fill_ClassGrid()
            Fill_StudentGrid()

            ' filter_List reads the session id again from ddl_Session's text, so the new session's
            ' students are filtered against the current checks and dates.
            filter_List()
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

End Class
