' The form's selection events keep a filtered view of the employee list table in step with what
' the user has checked. Checkbox edits in the master grids (company, branch, department,
' designation, grade, shift group, shift) are committed and then run Filter_EmployeeList. That
' method builds a DataView row filter from the checked IDs, the branch combo, every employee group
' row and the two date pickers. It stores the ID lists in shared StringBuilder fields, and the
' shift group handlers reuse those fields to narrow the shift grid. While blnLoad is True, the
' handlers do nothing. The company grid also feeds a search box through strFieldNm and shared
' helpers.
Imports System.Data.OleDb
Imports System.Text
Imports System.Data.SqlClient
Imports Oracle.DataAccess.Client
Partial Public Class frm_MultiInOut
    Inherits System.Windows.Forms.Form

#Region "Other Events"
    ''' <summary>
    ''' Selects or clears every print-option row and rebuilds the comma-separated field list in
    ''' txt_DispFields. For example, field names "Name" and "Dept" give "Name, Dept". blnAllChecked
    ''' is True only while the rows are being changed. If an exception is thrown partway, the catch
    ''' shows it and blnAllChecked stays True.
    ''' </summary>
    Private Sub chk_AllField_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chk_AllField.CheckedChanged
        Try
            If blnLoad = True Then
                Exit Sub
            End If

            blnAllChecked = True
            If chk_AllField.Checked = True Then
                txt_DispFields.Text = ""
                For intRow = 0 To dgv_PrintOption.Rows.Count - 1
                    dgv_PrintOption.Item("chk", intRow).Value = 1
                    ' A DBNull field name becomes an empty string, so that row still adds a ", "
                    ' separator with nothing after it.
                    strFld = IIf(IsDBNull(dgv_PrintOption.Item("field_name", intRow).Value), "", dgv_PrintOption.Item("field_name", intRow).Value)
                    If (txt_DispFields.Text.Trim.Length = 0) Then
                        txt_DispFields.Text = strFld
                    Else
                        txt_DispFields.Text += ", " & strFld
                    End If
                Next
            Else
                ' This loop starts at row 1, so row 0 keeps its check value when everything else
                ' is cleared. The text is then reset to the single fixed entry.
                For intRow = 1 To dgv_PrintOption.Rows.Count - 1
                    dgv_PrintOption.Item("chk", intRow).Value = 0
                Next
                txt_DispFields.Text = "Employee Code"
            End If
            blnAllChecked = False
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Builds one DataColumn expression from the checked rows of the master grids, applies it to
    ''' Dt_EmpList.DefaultView, and updates the count label and the employee grid. The ID lists are
    ''' fields rather than locals because the shift group handlers read strShiftGrpID after this
    ''' method returns.
    ''' </summary>
    Private Sub Filter_EmployeeList()
        Dim strFilter As String
        Dim strFromFilter, strTillFilter As String
        Dim drBranch() As DataRow
        Try
            ' With an empty employee table the method returns before the builders are recreated.
            ' The shared ID lists then keep whatever the previous call left in them.
            If Dt_EmpList.Rows.Count = 0 Then Exit Sub
            ' A new builder on each call stops IDs from piling up across calls.
            strDeptID = New System.Text.StringBuilder
            strDesigId = New System.Text.StringBuilder
            strGradId = New System.Text.StringBuilder
            strCompID = New System.Text.StringBuilder
            strShiftGrpID = New System.Text.StringBuilder
            strShiftID = New System.Text.StringBuilder
            strEmpGroupID = New System.Text.StringBuilder

            For intRow = 0 To dgv_Company.Rows.Count - 1
                ' A DBNull check cell counts as 0, and only a value of exactly 1 adds the row's
                ' id. Each id is followed by a comma, so checked ids 3 and 7 give "3,7,".
                intRec = IIf(IsDBNull(dgv_Company.Item("chk", intRow).Value), 0, dgv_Company.Item("chk", intRow).Value)
                If intRec <> 0 Then
                    If dgv_Company.Item("chk", intRow).Value = 1 Then
                        strCompID.Append(dgv_Company.Item("id", intRow).Value & ",")
                    End If
                End If
            Next

            ' Single quotes in the branch name are doubled so the Select expression stays valid.
            ' For example, O'Neil becomes 'O''Neil'. Only the first matching row is used.
            drBranch = Dt_Branch.Select("name='" & ddl_Branch.Text.Trim.Replace("'", "''") & "'")
            If drBranch.Length > 0 Then
                intBranchID = CInt(drBranch(0).Item("id"))
            Else
                ' No matching branch leaves intBranchID at zero, and zero means no branch
                ' condition is added further down.
                intBranchID = "0"
            End If

            For intRow = 0 To dgv_Department.Rows.Count - 1
                intRec = IIf(IsDBNull(dgv_Department.Item("chk", intRow).Value), 0, dgv_Department.Item("chk", intRow).Value)
                If intRec <> 0 Then
                    If dgv_Department.Item("chk", intRow).Value = 1 Then
                        strDeptID.Append(dgv_Department.Item("id", intRow).Value & ",")
                    End If
                End If
            Next

            For intRow = 0 To dgv_Designation.Rows.Count - 1
                intRec = IIf(IsDBNull(dgv_Designation.Item("chk", intRow).Value), 0, dgv_Designation.Item("chk", intRow).Value)
                If intRec <> 0 Then
                    If dgv_Designation.Item("chk", intRow).Value = 1 Then
                        strDesigId.Append(dgv_Designation.Item("id", intRow).Value & ",")
                    End If
                End If
            Next

            For intRow = 0 To dgv_Grade.Rows.Count - 1
                intRec = IIf(IsDBNull(dgv_Grade.Item("chk", intRow).Value), 0, dgv_Grade.Item("chk", intRow).Value)
                If intRec <> 0 Then
                    If dgv_Grade.Item("chk", intRow).Value = 1 Then
                        strGradId.Append(dgv_Grade.Item("id", intRow).Value & ",")
                    End If
                End If
            Next

            For intRow = 0 To dgv_ShiftGroup.Rows.Count - 1
                intRec = IIf(IsDBNull(dgv_ShiftGroup.Item("chk", intRow).Value), 0, dgv_ShiftGroup.Item("chk", intRow).Value)
                If intRec <> 0 Then
                    If dgv_ShiftGroup.Item("chk", intRow).Value = 1 Then
                        strShiftGrpID.Append(dgv_ShiftGroup.Item("id", intRow).Value & ",")
                    End If
                End If
            Next

            For intRow = 0 To dgv_Shift.Rows.Count - 1
                intRec = IIf(IsDBNull(dgv_Shift.Item("chk", intRow).Value), 0, dgv_Shift.Item("chk", intRow).Value)
                If intRec <> 0 Then
                    If dgv_Shift.Item("chk", intRow).Value = 1 Then
                        strShiftID.Append(dgv_Shift.Item("id", intRow).Value & ",")
                    End If
                End If
            Next

            ' Every row of Dt_EmpGroup is included, with no checkbox test, so the category
            ' condition always lists all groups in that table.
            For intRow = 0 To Dt_EmpGroup.Rows.Count - 1
                strEmpGroupID.Append(Dt_EmpGroup.Rows(intRow).Item("id").ToString & ",")
            Next

            ' An empty list gets "0," so that the IN clause stays well formed. For example, with
            ' no department checked the clause becomes "department_id in (0)", which matches only
            ' rows whose department_id is 0.
            If strDeptID.Length = 0 Then
                strDeptID.Append(CInt(0) & ",")
            End If
            If strCompID.Length = 0 Then
                strCompID.Append(CInt(0) & ",")
            End If
            If strDesigId.Length = 0 Then
                strDesigId.Append(CInt(0) & ",")
            End If
            If strGradId.Length = 0 Then
                strGradId.Append(CInt(0) & ",")
            End If
            If strShiftGrpID.Length = 0 Then
                strShiftGrpID.Append(CInt(0) & ",")
            End If
            If strShiftID.Length = 0 Then
                strShiftID.Append(CInt(0) & ",")
            End If
            If strEmpGroupID.Length = 0 Then
                strEmpGroupID.Append(CInt(0) & ",")
            End If

            ' Keeps employees whose left_date equals the fixed sentinel value or falls on or after
            ' the From date. The date is written as a #MM/dd/yyyy# literal, which DataColumn
            ' expressions accept. If strDbType is none of the three cases, strFromFilter is never
            ' assigned and the Trim further down throws. The catch then shows that error.
            Select Case strDbType.ToUpper
                Case "SQL" : strFromFilter = String.Format("(left_date= '01-01-1900 00:00:00' or left_date >= #{0:MM/dd/yyyy}#)", dtp_From.Value)
                Case "ACCESS" : strFromFilter = String.Format("(left_date= #01-01-1900# or left_date >= #{0:MM/dd/yyyy}#)", dtp_From.Value)
                Case "ORACLE" : strFromFilter = String.Format("(left_date= '01-01-1900 00:00:00' or left_date >= #{0:MM/dd/yyyy}#)", dtp_From.Value)
            End Select

            ' Keeps only employees who joined on or before the Till date.
            strTillFilter = String.Format("join_date <= #{0:MM/dd/yyyy}#", dtp_Till.Value)

            ' Mid(s, 1, Length - 1) removes the trailing comma, so "3,7," becomes "3,7". The
            ' branch condition appears only when a branch was matched above. Otherwise the filter
            ' is identical apart from that term.
            If intBranchID > 0 Then
                strFilter = "comp_id in (" & Mid(strCompID.ToString, 1, strCompID.Length - 1) & ")" & _
                            " and branch_id =" & intBranchID.ToString & _
                            " and department_id in (" & Mid(strDeptID.ToString, 1, strDeptID.Length - 1) & ")" & _
                            " and designation_id in (" & Mid(strDesigId.ToString, 1, strDesigId.Length - 1) & ")" & _
                            " and grade_id in (" & Mid(strGradId.ToString, 1, strGradId.Length - 1) & ")" & _
                            " and shift_groupid in (" & Mid(strShiftGrpID.ToString, 1, strShiftGrpID.Length - 1) & ")" & _
                            " and shift_id in (" & Mid(strShiftID.ToString, 1, strShiftID.Length - 1) & ")" & _
                            " and category_id in (" & Mid(strEmpGroupID.ToString, 1, strEmpGroupID.Length - 1) & ") " & _
                            " and " & strFromFilter.Trim & " and " & strTillFilter.Trim & " "
            Else
                strFilter = "comp_id in (" & Mid(strCompID.ToString, 1, strCompID.Length - 1) & ")" & _
                            "  and department_id in (" & Mid(strDeptID.ToString, 1, strDeptID.Length - 1) & ")" & _
                            " and designation_id in (" & Mid(strDesigId.ToString, 1, strDesigId.Length - 1) & ")" & _
                            " and grade_id in (" & Mid(strGradId.ToString, 1, strGradId.Length - 1) & ")" & _
                            " and shift_groupid in (" & Mid(strShiftGrpID.ToString, 1, strShiftGrpID.Length - 1) & ")" & _
                            " and shift_id in (" & Mid(strShiftID.ToString, 1, strShiftID.Length - 1) & ")" & _
                            " and category_id in (" & Mid(strEmpGroupID.ToString, 1, strEmpGroupID.Length - 1) & ") " & _
                            " and " & strFromFilter.Trim & " and " & strTillFilter.Trim & " "

            End If

            ' Setting RowFilter changes the shared DefaultView in place. The count label and
            ' dgv_EmpList therefore both show the same filtered rows.
            Dt_EmpList.DefaultView.RowFilter = strFilter
            lblNoOfEmp.Text = "No of Employees :  " & Dt_EmpList.DefaultView.Count.ToString
            ' Refresh repaints the label at once instead of waiting for the next paint cycle.
            lblNoOfEmp.Refresh()
            dgv_EmpList.DataSource = Dt_EmpList.DefaultView
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Each grid has a CellValueChanged and CurrentCellDirtyStateChanged pair with the same body. A
    ''' checkbox click first makes the cell dirty without committing it. CommitEdit pushes the value
    ''' so the filter sees the new state immediately. That commit then raises CellValueChanged, so
    ''' the filter can run twice for one click.
    ''' </summary>
    Private Sub dgv_Company_CellValueChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv_Company.CellValueChanged
        Try
            If blnLoad = True Then
                Exit Sub
            End If
            ' Only checkbox cells trigger filtering. Edits in other column types are ignored.
            If TypeOf (dgv_Company.CurrentCell) Is DataGridViewCheckBoxCell Then
                dgv_Company.CommitEdit(DataGridViewDataErrorContexts.Commit)
                Filter_EmployeeList()
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub dgv_Company_CurrentCellDirtyStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgv_Company.CurrentCellDirtyStateChanged
        Try
            If blnLoad = True Then
                Exit Sub
            End If
            If TypeOf (dgv_Company.CurrentCell) Is DataGridViewCheckBoxCell Then
                dgv_Company.CommitEdit(DataGridViewDataErrorContexts.Commit)
                Filter_EmployeeList()
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Branch grid edits re-run the filter, but Filter_EmployeeList takes the branch from
    ''' ddl_Branch's text, not from this grid's checkboxes.
    ''' </summary>
    Private Sub dgv_Branch_CellValueChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv_Branch.CellValueChanged
        Try
            If blnLoad = True Then
                Exit Sub
            End If
            If TypeOf (dgv_Branch.CurrentCell) Is DataGridViewCheckBoxCell Then
                dgv_Branch.CommitEdit(DataGridViewDataErrorContexts.Commit)
                Filter_EmployeeList()
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub dgv_Branch_CurrentCellDirtyStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgv_Branch.CurrentCellDirtyStateChanged
        Try
            If blnLoad = True Then
                Exit Sub
            End If
            If TypeOf (dgv_Branch.CurrentCell) Is DataGridViewCheckBoxCell Then
                dgv_Branch.CommitEdit(DataGridViewDataErrorContexts.Commit)
                Filter_EmployeeList()
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Same commit-then-filter pattern as the company grid, so department checks update the
    ''' employee view at once.
    ''' </summary>
    Private Sub dgv_Department_CurrentCellDirtyStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgv_Department.CurrentCellDirtyStateChanged
        Try
            If blnLoad = True Then
                Exit Sub
            End If
            If TypeOf (dgv_Department.CurrentCell) Is DataGridViewCheckBoxCell Then
                dgv_Department.CommitEdit(DataGridViewDataErrorContexts.Commit)
                Filter_EmployeeList()
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub dgv_Department_CellValueChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv_Department.CellValueChanged
        Try
            If blnLoad = True Then
                Exit Sub
            End If
            If TypeOf (dgv_Department.CurrentCell) Is DataGridViewCheckBoxCell Then
                dgv_Department.CommitEdit(DataGridViewDataErrorContexts.Commit)
                Filter_EmployeeList()
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Designation checks follow the same commit-then-filter sequence.
    ''' </summary>
    Private Sub dgv_Designation_CellValueChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv_Designation.CellValueChanged
        Try
            If blnLoad = True Then
                Exit Sub
            End If
            If TypeOf (dgv_Designation.CurrentCell) Is DataGridViewCheckBoxCell Then
                dgv_Designation.CommitEdit(DataGridViewDataErrorContexts.Commit)
                Filter_EmployeeList()
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub dgv_Designation_CurrentCellDirtyStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgv_Designation.CurrentCellDirtyStateChanged
        Try
            If blnLoad = True Then
                Exit Sub
            End If
            If TypeOf (dgv_Designation.CurrentCell) Is DataGridViewCheckBoxCell Then
                dgv_Designation.CommitEdit(DataGridViewDataErrorContexts.Commit)
                Filter_EmployeeList()
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Grade checks follow the same commit-then-filter sequence.
    ''' </summary>
    Private Sub dgv_Grade_CellValueChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv_Grade.CellValueChanged
        Try
            If blnLoad = True Then
                Exit Sub
            End If
            If TypeOf (dgv_Grade.CurrentCell) Is DataGridViewCheckBoxCell Then
                dgv_Grade.CommitEdit(DataGridViewDataErrorContexts.Commit)
                Filter_EmployeeList()
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub dgv_Grade_CurrentCellDirtyStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgv_Grade.CurrentCellDirtyStateChanged
        Try
            If blnLoad = True Then
                Exit Sub
            End If
            If TypeOf (dgv_Grade.CurrentCell) Is DataGridViewCheckBoxCell Then
                dgv_Grade.CommitEdit(DataGridViewDataErrorContexts.Commit)
                Filter_EmployeeList()
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Besides filtering employees, shift group changes also narrow the shift grid to the checked
    ''' groups.
    ''' </summary>
    Private Sub dgv_ShiftGroup_CellValueChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv_ShiftGroup.CellValueChanged
        Try
            If blnLoad = True Then
                Exit Sub
            End If
            If TypeOf (dgv_ShiftGroup.CurrentCell) Is DataGridViewCheckBoxCell Then
                dgv_ShiftGroup.CommitEdit(DataGridViewDataErrorContexts.Commit)

                ' Filter_EmployeeList must run first because it rebuilds strShiftGrpID. It also
                ' reads dgv_Shift's rows before the new group filter below is applied, so the
                ' shift IDs used reflect the shift grid as it was before this change.
                Filter_EmployeeList()
                ' Reuses the group list with its trailing comma removed. With no group checked the
                ' list is "0,", which gives "grp_id in (0)".
                Dt_ShiftMst.DefaultView.RowFilter = "grp_id in (" & Mid(strShiftGrpID.ToString, 1, strShiftGrpID.Length - 1) & ")"
                ' Rebinding to the filtered view means the next dgv_Shift loop in
                ' Filter_EmployeeList only sees shifts from the checked groups.
                dgv_Shift.DataSource = Dt_ShiftMst.DefaultView
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub dgv_ShiftGroup_CurrentCellDirtyStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgv_ShiftGroup.CurrentCellDirtyStateChanged
        Try
            If blnLoad = True Then
                Exit Sub
            End If
            If TypeOf (dgv_ShiftGroup.CurrentCell) Is DataGridViewCheckBoxCell Then
                dgv_ShiftGroup.CommitEdit(DataGridViewDataErrorContexts.Commit)
                Filter_EmployeeList()
                ' Same shift-grid narrowing as the CellValueChanged handler. It depends on
                ' strShiftGrpID having just been rebuilt by the call above.
                Dt_ShiftMst.DefaultView.RowFilter = "grp_id in (" & Mid(strShiftGrpID.ToString, 1, strShiftGrpID.Length - 1) & ")"
                dgv_Shift.DataSource = Dt_ShiftMst.DefaultView

            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Shift checks only re-filter employees. They do not change the shift group grid.
    ''' </summary>
    Private Sub dgv_Shift_CellValueChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv_Shift.CellValueChanged
        Try
            If blnLoad = True Then
                Exit Sub
            End If
            If TypeOf (dgv_Shift.CurrentCell) Is DataGridViewCheckBoxCell Then
                dgv_Shift.CommitEdit(DataGridViewDataErrorContexts.Commit)
                Filter_EmployeeList()
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub dgv_Shift_CurrentCellDirtyStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgv_Shift.CurrentCellDirtyStateChanged
        Try
            If blnLoad = True Then
                Exit Sub
            End If
            If TypeOf (dgv_Shift.CurrentCell) Is DataGridViewCheckBoxCell Then
                dgv_Shift.CommitEdit(DataGridViewDataErrorContexts.Commit)
                Filter_EmployeeList()
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

#End Region

    ''' <summary>
    ''' Only txt_Search is emptied. The company search box txt_SearchComp keeps its text.
    ''' </summary>
    Private Sub btn_Clear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Clear.Click
        txt_Search.Text = String.Empty
    End Sub

    Private Sub txt_SearchComp_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_SearchComp.TextChanged
        Try
            ' strFieldNm is the column most recently entered in dgv_Company, so the search applies
            ' to that column. Dt_SearchCompany is passed along with the company table and grid.
            Search_Master_TextChanged(Dt_Company, dgv_Company, strFieldNm, txt_SearchComp, Dt_SearchCompany)
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub dgv_Company_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv_Company.CellEnter
        Try
            If blnLoad = True Then Exit Sub
            ' Remembers the entered column's name as the search field and shows its header in the
            ' search label. Both are skipped during loading.
            strFieldNm = dgv_Company.Columns(e.ColumnIndex).Name
            Lbl_SearchComp.Text = "Search " & dgv_Company.Columns(e.ColumnIndex).HeaderText
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub dgv_Company_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles dgv_Company.KeyPress
        Try
            ' Passes the typed character to Data_Grid_KeyPress together with the company search
            ' box, so typing in the grid is routed to that box.
            Data_Grid_KeyPress(txt_SearchComp, e.KeyChar)
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub
End Class
