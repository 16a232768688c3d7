' Handles searching, print-field selection and employee selection on the form. Each master grid
' (branch, department, designation, grade, shift group, shift) and the employee grid has three
' handlers. A CellEnter handler records the entered column name in the shared strFieldNm. A
' KeyPress handler passes the typed character and the grid's search box to Data_Grid_KeyPress. A
' TextChanged handler filters the grid through Search_Master_TextChanged on the recorded column.
' The blnLoad flag stops most handlers, and blnCheckAll and blnAllChecked stop the checkbox
' handlers during bulk changes. Ticking print options keeps a ", "-separated list of field names
' in txt_DispFields.
Partial Public Class frm_MultiInOut
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Stays Nothing until dgv_Branch_CellEnter runs with blnLoad False. No other grid sets it, so
    ''' the branch search keeps its own column after another grid overwrites strFieldNm.
    ''' </summary>
    Private strBranchFieldNm As String


#Region " Search Control "

    Private Sub txt_SearchBranch_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_SearchBranch.TextChanged
        Try
            ' strBranchFieldNm holds the column last entered in the branch grid, so the search runs
            ' on that column. Until a branch cell is entered, the shared strFieldNm is used.
            Search_Master_TextChanged(Dt_Branch, dgv_Branch, If(strBranchFieldNm, strFieldNm), txt_SearchBranch, Dt_SearchBranch)
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub
    Private Sub dgv_Branch_CellEnter(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv_Branch.CellEnter
        Try
            ' While blnLoad is True, cell entry is ignored, so strFieldNm, strBranchFieldNm and
            ' the search label keep their earlier values.
            If blnLoad = True Then Exit Sub
            ' strFieldNm is shared by every grid. It is also written here so that the other
            ' searches see the branch column as the last one entered.
            strFieldNm = dgv_Branch.Columns(e.ColumnIndex).Name
            strBranchFieldNm = strFieldNm
            Lbl_SearchBranch.Text = "Search " & dgv_Branch.Columns(e.ColumnIndex).HeaderText
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub
    Private Sub dgv_Branch_KeyPress(sender As Object, e As KeyPressEventArgs) Handles dgv_Branch.KeyPress
        Try
            Data_Grid_KeyPress(txt_SearchBranch, e.KeyChar)
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub
    Private Sub txt_SearchDept_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_SearchDept.TextChanged
        Try
            ' Uses the shared strFieldNm, which belongs to whichever grid last had a cell entered.
            ' For example, entering a designation cell and then typing in txt_SearchDept searches
            ' the department data on the designation column's name.
            Search_Master_TextChanged(Dt_Department, dgv_Department, strFieldNm, txt_SearchDept, Dt_SearchDepartment)
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub
    Private Sub dgv_Department_CellEnter(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv_Department.CellEnter
        Try
            If blnLoad = True Then Exit Sub
            strFieldNm = dgv_Department.Columns(e.ColumnIndex).Name
            Lbl_SearchDept.Text = "Search " & dgv_Department.Columns(e.ColumnIndex).HeaderText
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub
    Private Sub dgv_Department_KeyPress(sender As Object, e As KeyPressEventArgs) Handles dgv_Department.KeyPress
        Try
            Data_Grid_KeyPress(txt_SearchDept, e.KeyChar)
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub
    Private Sub txt_SearchDesig_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_SearchDesig.TextChanged
        Try
            Search_Master_TextChanged(Dt_Designation, dgv_Designation, strFieldNm, txt_SearchDesig, Dt_SearchDesignation)
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub
    Private Sub dgv_Designation_CellEnter(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv_Designation.CellEnter
        Try
            If blnLoad = True Then Exit Sub
            strFieldNm = dgv_Designation.Columns(e.ColumnIndex).Name
            Lbl_SearchDesig.Text = "Search " & dgv_Designation.Columns(e.ColumnIndex).HeaderText
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub
    Private Sub dgv_Designation_KeyPress(sender As Object, e As KeyPressEventArgs) Handles dgv_Designation.KeyPress
        Try
            Data_Grid_KeyPress(txt_SearchDesig, e.KeyChar)
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub
    Private Sub txt_SearchGrade_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_SearchGrade.TextChanged
        Try
            Search_Master_TextChanged(Dt_Grade, dgv_Grade, strFieldNm, txt_SearchGrade, Dt_SearchGrade)
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub
    Private Sub dgv_Grade_CellEnter(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv_Grade.CellEnter
        Try
            If blnLoad = True Then Exit Sub
            strFieldNm = dgv_Grade.Columns(e.ColumnIndex).Name
            Lbl_SearchGrade.Text = "Search " & dgv_Grade.Columns(e.ColumnIndex).HeaderText
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub
    Private Sub dgv_Grade_KeyPress(sender As Object, e As KeyPressEventArgs) Handles dgv_Grade.KeyPress
        Try
            Data_Grid_KeyPress(txt_SearchGrade, e.KeyChar)
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub
    Private Sub txt_SearchShiftGroup_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_SearchShiftGroup.TextChanged
        Try
            Search_Master_TextChanged(Dt_ShiftGroup, dgv_ShiftGroup, strFieldNm, txt_SearchShiftGroup, Dt_SearchShiftGroup)
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub
    Private Sub dgv_ShiftGroup_CellEnter(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv_ShiftGroup.CellEnter
        Try
            If blnLoad = True Then Exit Sub
            ' Unlike the branch, department, designation and grade grids, the shift-group grid
            ' updates no search label when a cell is entered.
            strFieldNm = dgv_ShiftGroup.Columns(e.ColumnIndex).Name
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub
    Private Sub dgv_ShiftGroup_KeyPress(sender As Object, e As KeyPressEventArgs) Handles dgv_ShiftGroup.KeyPress
        Try
            Data_Grid_KeyPress(txt_SearchShiftGroup, e.KeyChar)
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub
    Private Sub txt_SearchShift_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_SearchShift.TextChanged
        Try
            Search_Master_TextChanged(Dt_ShiftMst, dgv_Shift, strFieldNm, txt_SearchShift, Dt_SearchShiftMst)
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub
    Private Sub dgv_Shift_CellEnter(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv_Shift.CellEnter
        Try
            If blnLoad = True Then Exit Sub
            ' The shift grid likewise updates only strFieldNm and no label.
            strFieldNm = dgv_Shift.Columns(e.ColumnIndex).Name
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub
    Private Sub dgv_Shift_KeyPress(sender As Object, e As KeyPressEventArgs) Handles dgv_Shift.KeyPress
        Try
            Data_Grid_KeyPress(txt_SearchShift, e.KeyChar)
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub
    Private Sub txt_Search_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_Search.TextChanged
        Try
            ' When the grid has rows and the current cell is in column 0, the text change is
            ' ignored and the list stays unfiltered. When the grid is empty, the search still
            ' runs.
            If dgv_EmpList.RowCount > 0 AndAlso dgv_EmpList.CurrentCell.ColumnIndex = 0 Then Exit Sub
            ' Dt_EmpList is passed both as the source table and as the search table, whereas each
            ' master grid has its own separate Dt_Search table.
            Search_Master_TextChanged(Dt_EmpList, dgv_EmpList, strFieldNm, txt_Search, Dt_EmpList)
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub
    Private Sub dgv_EmpList_CellEnter(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv_EmpList.CellEnter
        Try
            If blnLoad = True Then Exit Sub
            strFieldNm = dgv_EmpList.Columns(e.ColumnIndex).Name
            lbl_Search.Text = "Search " & dgv_EmpList.Columns(e.ColumnIndex).HeaderText
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub
    Private Sub dgv_EmpList_KeyPress(sender As Object, e As KeyPressEventArgs) Handles dgv_EmpList.KeyPress
        Try
            ' Keys typed in column 0 are not forwarded to the search box, which matches the
            ' column-0 check in txt_Search_TextChanged.
            If dgv_EmpList.RowCount > 0 AndAlso dgv_EmpList.CurrentCell.ColumnIndex = 0 Then Exit Sub
            ' A space is not forwarded while the search box is empty, so a search never starts
            ' with a space.
            If txt_Search.Text.Length = 0 And e.KeyChar = " "c Then Exit Sub
            Data_Grid_KeyPress(txt_Search, e.KeyChar)
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

#End Region

#Region " Print Option "

    Private Sub dgv_PrintOption_CellEnter(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv_PrintOption.CellEnter
        Try
            If blnLoad = True Then Exit Sub
            ' With more than one print-option row, the first row's chk cell becomes read-only, so
            ' its tick can't be changed. With a single row it stays editable.
            If dgv_PrintOption.Rows.Count > 1 Then
                dgv_PrintOption.Item("chk", 0).ReadOnly = True
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub
    Private Sub dgv_PrintOption_CellValueChanged(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv_PrintOption.CellValueChanged
        Try
            ' blnAllChecked skips this handler while checks are set in bulk, so txt_DispFields is
            ' not rebuilt row by row.
            If blnAllChecked = True Then Exit Sub
            If TypeOf dgv_PrintOption.CurrentCell Is DataGridViewCheckBoxCell Then
                dgv_PrintOption.CommitEdit(DataGridViewDataErrorContexts.Commit)
                Call Fill_TextBox_PrintSeq()
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    Private Sub dgv_PrintOption_CurrentCellDirtyStateChanged(sender As Object, e As System.EventArgs) Handles dgv_PrintOption.CurrentCellDirtyStateChanged
        Try
            If blnAllChecked = True Then Exit Sub
            If TypeOf dgv_PrintOption.CurrentCell Is DataGridViewCheckBoxCell Then
                ' Committing the edit as soon as the cell turns dirty puts the new tick into the
                ' cell at once. Both this handler and CellValueChanged call Fill_TextBox_PrintSeq,
                ' so one click can run it twice; the EndsWith check on the add path stops a second
                ' append.
                dgv_PrintOption.CommitEdit(DataGridViewDataErrorContexts.Commit)
                Call Fill_TextBox_PrintSeq()
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Adds or removes the current row's field_name in txt_DispFields, depending on whether its chk
    ''' value is 1. DBNull in either cell is treated as 0 or "". For example, "Name, Dept, Grade"
    ''' becomes "Name, Grade" when Dept is unticked and "Dept, Grade" when Name is unticked.
    ''' </summary>
    Private Sub Fill_TextBox_PrintSeq()
        Try
            strFld = String.Empty
            intRow = dgv_PrintOption.CurrentCell.RowIndex
            intRec = IIf(IsDBNull(dgv_PrintOption.Item("chk", intRow).Value) = True, 0, dgv_PrintOption.Item("chk", intRow).Value)
            strFld = IIf(IsDBNull(dgv_PrintOption.Item("field_name", intRow).Value) = True, "", dgv_PrintOption.Item("field_name", intRow).Value)
            ' Only a chk value of 1 takes the add path. Any other value takes the removal path.
            If intRec = 1 Then
                ' An empty box takes the field as its whole text, with no leading separator.
                If txt_DispFields.Text.Trim.Length = 0 Then txt_DispFields.Text = strFld : Exit Sub
                ' A field already at the end is not appended again, which absorbs the repeated
                ' call from the two checkbox handlers.
                If txt_DispFields.Text.EndsWith(strFld) Then Exit Sub
                txt_DispFields.Text = txt_DispFields.Text & ", " & strFld
            Else
                ' When the box is empty, there is nothing to remove.
                If txt_DispFields.Text.Trim.Length = 0 Then txt_DispFields.Text = txt_DispFields.Text.Replace(strFld, "") : Exit Sub
                ' The only field in the list is removed by clearing the box.
                If txt_DispFields.Text.Trim = strFld Then txt_DispFields.Text = "" : Exit Sub
                ' The "BRANCH" match ignores case. Removing 8 characters drops ", " plus the 6
                ' letters of the field. For example, "Name, Branch" (trimmed length 12) becomes
                ' Remove(4, 8), which gives "Name".
                If strFld.ToUpper = "BRANCH" And txt_DispFields.Text.EndsWith(strFld) Then
                    txt_DispFields.Text = txt_DispFields.Text.Remove(txt_DispFields.Text.Trim.Length - 8, 8)
                ElseIf txt_DispFields.Text.EndsWith(strFld) Then
                    ' Removes every ", field" occurrence. For example, "Name, Dept" becomes
                    ' "Name".
                    txt_DispFields.Text = txt_DispFields.Text.Replace(", " & strFld, "")
                Else
                    ' A field at the start is dropped together with its following ", ". For
                    ' example, "Dept, Grade" becomes Substring(6), which gives "Grade".
                    If txt_DispFields.Text.StartsWith(strFld & ", ") Then txt_DispFields.Text = txt_DispFields.Text.Substring(strFld.Length + 2) : Exit Sub
                    ' A field in the middle collapses its two separators into one. For example,
                    ' "Name, Dept, Grade" becomes "Name, Grade".
                    txt_DispFields.Text = txt_DispFields.Text.Replace(", " & strFld & ", ", ", ")
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

#End Region

#Region " User Defined Function "

    ''' <summary>
    ''' Opens a TORMENEXDevice for the given caller on G_ConString and reads the "MIN" and "MAX"
    ''' dates into Min_Date and Max_Date. The Using block disposes the device afterwards.
    ''' </summary>
    Private Sub FillDate(ByVal caller As Integer)
        Using ObjDev As New BCLEFM.TORMENEXDevice(G_ConString, caller, "SQL")
            Min_Date = ObjDev.GetMax_MinDate(caller, "MIN", "SQL")
            Max_Date = ObjDev.GetMax_MinDate(caller, "MAX", "SQL")
        End Using
    End Sub

#End Region

#Region " Control Event "

    Private Sub btn_ClearComp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_ClearComp.Click
        txt_SearchComp.Text = String.Empty
    End Sub
    ''' <summary>
    ''' Setting the text to empty raises TextChanged when the box held text, which reruns that
    ''' grid's search with an empty filter. The clear buttons below use the same path.
    ''' </summary>
    Private Sub btn_ClearBranch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_ClearBranch.Click
        txt_SearchBranch.Text = String.Empty
    End Sub
    Private Sub btn_ClarDept_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_ClarDept.Click
        txt_SearchDept.Text = String.Empty
    End Sub
    Private Sub btn_ClearDesig_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_ClearDesig.Click
        txt_SearchDesig.Text = String.Empty
    End Sub
    Private Sub btn_ClearGrade_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_ClearGrade.Click
        txt_SearchGrade.Text = String.Empty
    End Sub
    Private Sub btn_ClearShiftGroup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_ClearShiftGroup.Click
        txt_SearchShiftGroup.Text = String.Empty
    End Sub
    Private Sub btn_ClearShift_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_ClearShift.Click
        txt_SearchShift.Text = String.Empty
    End Sub
    Private Sub ddl_Branch_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ddl_Branch.SelectedIndexChanged
        Try
            If blnLoad = True Then Exit Sub
            ' A branch selection refilters the employee list unless the form is in its blnLoad
            ' state.
            Call Filter_EmployeeList()
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub
    Private Sub dgv_EmpList_CurrentCellDirtyStateChanged(sender As Object, e As System.EventArgs) Handles dgv_EmpList.CurrentCellDirtyStateChanged
        Try
            If blnLoad = True Or blnCheckAll = True Then Exit Sub
            ' Commits a checkbox edit as soon as the cell turns dirty, so the tick reaches the
            ' cell value without the user leaving the cell. blnCheckAll skips this during bulk
            ' checking.
            If TypeOf dgv_EmpList.CurrentCell Is DataGridViewCheckBoxCell Then dgv_EmpList.CommitEdit(DataGridViewDataErrorContexts.Commit)
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub
    Private Sub dgv_EmpList_CellValueChanged(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv_EmpList.CellValueChanged
        Try
            If blnLoad = True Or blnCheckAll = True Then Exit Sub
            If TypeOf dgv_EmpList.CurrentCell Is DataGridViewCheckBoxCell Then dgv_EmpList.CommitEdit(DataGridViewDataErrorContexts.Commit)
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub
    Private Sub dgv_EmpList_ColumnHeaderMouseClick(sender As Object, e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles dgv_EmpList.ColumnHeaderMouseClick
        Try
            ' Only the header of column 1 is handled. It sorts by the row_num column instead of
            ' the clicked column.
            If e.ColumnIndex = 1 Then
                ' blnSort holds the direction for the next click. While it is False, a click sorts
                ' descending and sets it True; the next click sorts ascending and sets it False.
                If blnSort Then
                    dgv_EmpList.Sort(dgv_EmpList.Columns("row_num"), System.ComponentModel.ListSortDirection.Ascending)
                    blnSort = False
                Else
                    dgv_EmpList.Sort(dgv_EmpList.Columns("row_num"), System.ComponentModel.ListSortDirection.Descending)
                    blnSort = True
                End If
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub
    Private Sub chk_AllEmp_CheckedChanged_1(sender As System.Object, e As System.EventArgs) Handles chk_AllEmp.CheckedChanged
        Try
            If blnLoad = True Then Exit Sub
            ' Writes 1 or 0 into the chk cell of every row in the grid, then repaints the grid.
            ' Nothing happens while blnLoad is True.
            If chk_AllEmp.Checked = True Then
                Dim i As Integer
                For i = 0 To dgv_EmpList.Rows.Count - 1
                    dgv_EmpList.Item("chk", i).Value = 1
                Next
            Else
                For j As Integer = 0 To dgv_EmpList.Rows.Count - 1
                    dgv_EmpList.Item("chk", j).Value = 0
                Next
            End If
            dgv_EmpList.Refresh()
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

#End Region

End Class
