' Narrows the form's employee list to the rows matching what the user has ticked in the company,
' department, designation, grade, shift group and shift grids, the branch chosen in the drop-down,
' and the From and Till dates. Each filter grid's checkbox handlers commit the click and rerun
' Filter_EmployeeList. That method rebuilds the shared id lists and applies them as a RowFilter on
' Dt_EmpList's default view. The shift group handlers then reuse the rebuilt group list to narrow
' the shift grid. blnLoad must be set while the grids are being filled, since every grid handler
' exits early on it.
#Region "Imports"
Imports System.Data
Imports System.Data.OleDb
Imports System.Text
Imports CRNow = CrystalDecisions.CrystalReports.Engine
Imports SBXLib
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports EDP_Common.clsCrysDecFml
Imports Microsoft.VisualBasic.PowerPacks
Imports Microsoft.Office.Interop
Imports Microsoft.Office.Interop.Excel
Imports System.Drawing.Printing
Imports System.Drawing
Imports System.CodeDom.Compiler
Imports System.Management
Imports CustomGridView
Imports PayRollModules.PRLRptProps
Imports miraDx
Imports System.Globalization.CultureInfo

#End Region

Partial Public Class frm_ReportCaller
    Inherits System.Windows.Forms.Form

#Region "Grid_Methods"

    ''' <summary>
    ''' Builds one DataView filter expression from all the filter controls and binds the filtered
    ''' view to dgv_EmpList. The id lists are form fields, not locals, so other handlers can read
    ''' them after this method has run.
    ''' </summary>
    Private Sub Filter_EmployeeList()
        Try
            ' With no employees loaded (Load fills the filter lists before the employees) there is
            ' nothing to filter, so the count label and the employee grid are left untouched.
            If Dt_EmpList Is Nothing OrElse Dt_EmpList.Rows.Count = 0 Then Exit Sub
            Dim strFilterCon As String
            Dim strTillDate As String
            Dim strLeftDate As String
            Dim drBranch As DataRow()
            ' A fresh builder on each run keeps ids from an earlier selection from lingering. Each
            ' list ends with a trailing comma, which is cut off when the expression is assembled.
            strDeptID = New StringBuilder
            strDesigId = New StringBuilder
            strGradId = New StringBuilder
            strCompID = New StringBuilder
            strShiftGrpID = New StringBuilder
            strShiftID = New StringBuilder
            strEmpGroupID = New StringBuilder

            ' Collects the id of each ticked company row. For example, ticking ids 3 and 7 leaves
            ' "3,7," here, which later becomes "comp_id in (3,7)".
            For intRow = 0 To dgv_Company.Rows.Count - 1
                ' IIf evaluates both of its branches, so the cell is read twice. A DBNull checkbox
                ' value counts as unticked (0).
                intRec = IIf(IsDBNull(dgv_Company.Item("chk", intRow).Value), 0, dgv_Company.Item("chk", intRow).Value)
                If intRec <> 0 Then
                    ' Only a value that compares equal to 1 adds the id; any other non-zero value
                    ' passes the first test but is skipped here.
                    If dgv_Company.Item("chk", intRow).Value = 1 Then
                        strCompID.Append(dgv_Company.Item("id", intRow).Value & ",")
                    End If
                End If
            Next

            ' The branch comes from the drop-down text rather than a grid. Its name is matched in
            ' Dt_Branch, with single quotes doubled so a name containing an apostrophe does not
            ' break the Select expression.
            drBranch = Dt_Branch.Select("name='" & ddl_Branch.Text.Trim.Replace("'", "''") & "'")
            If drBranch.Length > 0 Then
                intBranchID = drBranch(0).Item("id")
            Else
                ' With no matching name there is no branch, and the branch_id clause is then left
                ' out of the filter entirely.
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

            ' Unlike the grids, every row of Dt_EmpGroup is included without a tick check, so
            ' category_id is limited to all loaded groups.
            For intRow = 0 To Dt_EmpGroup.Rows.Count - 1
                strEmpGroupID.Append(Dt_EmpGroup.Rows(intRow).Item("id").ToString & ",")
            Next

            ' An empty list falls back to "0", so the expression stays valid as "in (0)". It then
            ' matches only rows whose id is 0, rather than ignoring that filter.
            If strDeptID.Length = 0 Then
                strDeptID.Append(0 & ",")
            End If

            If strCompID.Length = 0 Then
                strCompID.Append(0 & ",")
            End If

            If strDesigId.Length = 0 Then
                strDesigId.Append(0 & ",")
            End If

            If strGradId.Length = 0 Then
                strGradId.Append(0 & ",")
            End If

            If strShiftGrpID.Length = 0 Then
                strShiftGrpID.Append(0 & ",")
            End If

            If strShiftID.Length = 0 Then
                strShiftID.Append(0 & ",")
            End If

            If strEmpGroupID.Length = 0 Then
                strEmpGroupID.Append(0 & ",")
            End If

            ' The left-date clause is chosen by database type, but each version is still evaluated
            ' by the DataView, which reads #...# literals as dates. Rows with the 1900-01-01
            ' left_date are kept, along with those whose left_date is on or after the From date.
            Select Case strDbType.ToUpper
                Case "SQL"
                    strLeftDate = String.Format("(left_date= '01-01-1900 00:00:00' or left_date >= #{0:MM/dd/yyyy}#)", dtp_From.Value)
                Case "ACCESS"
                    strLeftDate = String.Format("(left_date= #01-01-1900# or left_date >= #{0:MM/dd/yyyy}#)", dtp_From.Value)
                Case "ORACLE"
                    strLeftDate = String.Format("(left_date= '01-01-1900 00:00:00' or left_date >= #{0:MM/dd/yyyy}#)", dtp_From.Value)
            End Select

            ' Keeps only rows whose join_date is on or before the Till date.
            strTillDate = String.Format("join_date <= #{0:MM/dd/yyyy}#", dtp_Till.Value)
            ' A positive branch id adds a "branch_id =" clause; otherwise the two branches build
            ' the same string. Mid(s, 1, Length - 1) drops each list's trailing comma, so "3,7,"
            ' becomes "3,7".
            If intBranchID > 0 Then
                strFilterCon = "comp_id in (" & Mid(strCompID.ToString, 1, strCompID.Length - 1) & ") and branch_id =" & intBranchID.ToString & " and department_id in (" & Mid(strDeptID.ToString, 1, strDeptID.Length - 1) & ") and designation_id in (" & Mid(strDesigId.ToString, 1, strDesigId.Length - 1) & ") and grade_id in (" & Mid(strGradId.ToString, 1, strGradId.Length - 1) & ") and shift_groupid in (" & Mid(strShiftGrpID.ToString, 1, strShiftGrpID.Length - 1) & ") and shift_id in (" & Mid(strShiftID.ToString, 1, strShiftID.Length - 1) & ") and category_id in (" & Mid(strEmpGroupID.ToString, 1, strEmpGroupID.Length - 1) & ") " & " and " & strLeftDate.Trim & " and " & strTillDate.Trim & " "
            Else
                strFilterCon = "comp_id in (" & Mid(strCompID.ToString, 1, strCompID.Length - 1) & ") " & " and department_id in (" & Mid(strDeptID.ToString, 1, strDeptID.Length - 1) & ") and designation_id in (" & Mid(strDesigId.ToString, 1, strDesigId.Length - 1) & ") and grade_id in (" & Mid(strGradId.ToString, 1, strGradId.Length - 1) & ") and shift_groupid in (" & Mid(strShiftGrpID.ToString, 1, strShiftGrpID.Length - 1) & ") and shift_id in (" & Mid(strShiftID.ToString, 1, strShiftID.Length - 1) & ") and category_id in (" & Mid(strEmpGroupID.ToString, 1, strEmpGroupID.Length - 1) & ") " & " and " & strLeftDate.Trim & " and " & strTillDate.Trim & " "
            End If
            ' Setting RowFilter changes only the view, not the rows of Dt_EmpList. The count label
            ' and the grid both read this filtered view.
            Dt_EmpList.DefaultView.RowFilter = strFilterCon
            lblNoOfEmp.Text = "No of Employees :  " & Dt_EmpList.DefaultView.Count.ToString
            ' Refresh repaints the label at once rather than waiting for the next paint.
            lblNoOfEmp.Refresh()
            dgv_EmpList.DataSource = Dt_EmpList.DefaultView
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Each filter grid's CellValueChanged and CurrentCellDirtyStateChanged handlers follow one
    ''' pattern. They skip during load, act only when the current cell is a checkbox, commit the
    ''' edit and then refilter.
    ''' </summary>
    Private Sub dgv_Company_CellValueChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv_Company.CellValueChanged
        Try
            If blnLoad = True Then Exit Sub
            If TypeOf (dgv_Company.CurrentCell) Is DataGridViewCheckBoxCell Then
                dgv_Company.CommitEdit(DataGridViewDataErrorContexts.Commit)
                Filter_EmployeeList()
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' A checkbox click only marks the cell dirty. CommitEdit writes the value so
    ''' Filter_EmployeeList reads the new tick, and the commit also raises CellValueChanged, so one
    ''' click can run the filter twice.
    ''' </summary>
    Private Sub dgv_Company_CurrentCellDirtyStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgv_Company.CurrentCellDirtyStateChanged
        Try
            If blnLoad = True Then Exit Sub
            If TypeOf (dgv_Company.CurrentCell) Is DataGridViewCheckBoxCell Then
                dgv_Company.CommitEdit(DataGridViewDataErrorContexts.Commit)
                Filter_EmployeeList()
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try

    End Sub

    ''' <summary>
    ''' The branch grid handlers refilter the same way, although the branch condition itself is read
    ''' from ddl_Branch, not from this grid's ticks.
    ''' </summary>
    Private Sub dgv_Branch_CellValueChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv_Branch.CellValueChanged
        Try
            If blnLoad = True Then Exit Sub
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
            If blnLoad = True Then Exit Sub
            If TypeOf (dgv_Branch.CurrentCell) Is DataGridViewCheckBoxCell Then
                dgv_Branch.CommitEdit(DataGridViewDataErrorContexts.Commit)
                Filter_EmployeeList()
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub dgv_Department_CurrentCellDirtyStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgv_Department.CurrentCellDirtyStateChanged
        Try
            If blnLoad = True Then Exit Sub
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
            If blnLoad = True Then Exit Sub
            If TypeOf (dgv_Department.CurrentCell) Is DataGridViewCheckBoxCell Then
                dgv_Department.CommitEdit(DataGridViewDataErrorContexts.Commit)
                Filter_EmployeeList()
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub dgv_Designation_CellValueChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv_Designation.CellValueChanged
        Try
            If blnLoad = True Then Exit Sub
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
            If blnLoad = True Then Exit Sub
            If TypeOf (dgv_Designation.CurrentCell) Is DataGridViewCheckBoxCell Then
                dgv_Designation.CommitEdit(DataGridViewDataErrorContexts.Commit)
                Filter_EmployeeList()
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub dgv_Grade_CellValueChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv_Grade.CellValueChanged
        Try
            If blnLoad = True Then Exit Sub
            If TypeOf (dgv_Grade.CurrentCell) Is DataGridViewCheckBoxCell Then
                dgv_Grade.CommitEdit(DataGridViewDataErrorContexts.Commit)
                Filter_EmployeeList()
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Runs the same commit-and-filter step when a grade column's width changes, provided the
    ''' current cell is a checkbox.
    ''' </summary>
    Private Sub dgv_Grade_ColumnWidthChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewColumnEventArgs) Handles dgv_Grade.ColumnWidthChanged
        Try
            If blnLoad = True Then Exit Sub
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
            If blnLoad = True Then Exit Sub
            If TypeOf (dgv_Grade.CurrentCell) Is DataGridViewCheckBoxCell Then
                dgv_Grade.CommitEdit(DataGridViewDataErrorContexts.Commit)
                Filter_EmployeeList()
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' After the refilter, the shift grid is narrowed to the shifts in the ticked groups.
    ''' </summary>
    Private Sub dgv_ShiftGroup_CellValueChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv_ShiftGroup.CellValueChanged
        Try
            If blnLoad = True Then Exit Sub
            If TypeOf (dgv_ShiftGroup.CurrentCell) Is DataGridViewCheckBoxCell Then
                dgv_ShiftGroup.CommitEdit(DataGridViewDataErrorContexts.Commit)
                Filter_EmployeeList()
                ' Relies on Filter_EmployeeList having just rebuilt strShiftGrpID, so the call
                ' order matters. With no groups ticked the list holds "0,", and only shifts with
                ' grp_id 0 show. If the employee list is empty, Filter_EmployeeList returns before
                ' rebuilding, and this line uses the last list built.
                Dt_ShiftMst.DefaultView.RowFilter = "grp_id in (" & Mid(strShiftGrpID.ToString, 1, strShiftGrpID.Length - 1) & ")"
                dgv_Shift.DataSource = Dt_ShiftMst.DefaultView
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Works like the CellValueChanged handler above, so the shift filter is reapplied after every
    ''' committed click.
    ''' </summary>
    Private Sub dgv_ShiftGroup_CurrentCellDirtyStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgv_ShiftGroup.CurrentCellDirtyStateChanged
        Try
            If blnLoad = True Then Exit Sub
            If TypeOf (dgv_ShiftGroup.CurrentCell) Is DataGridViewCheckBoxCell Then
                dgv_ShiftGroup.CommitEdit(DataGridViewDataErrorContexts.Commit)
                Filter_EmployeeList()
                Dt_ShiftMst.DefaultView.RowFilter = "grp_id in (" & Mid(strShiftGrpID.ToString, 1, strShiftGrpID.Length - 1) & ")"
                dgv_Shift.DataSource = Dt_ShiftMst.DefaultView
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub dgv_Shift_CellValueChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv_Shift.CellValueChanged
        Try
            If blnLoad = True Then Exit Sub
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
            If blnLoad = True Then Exit Sub
            If TypeOf (dgv_Shift.CurrentCell) Is DataGridViewCheckBoxCell Then
                dgv_Shift.CommitEdit(DataGridViewDataErrorContexts.Commit)
                Filter_EmployeeList()
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub


    ''' <summary>
    ''' Clears only txt_Search; the company, branch and department search boxes keep their text.
    ''' </summary>
    Private Sub btn_Clear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Clear.Click
        txt_Search.Text = String.Empty
    End Sub

    ' The column last entered in the company and branch grids, which its search box filters on.
    Private strFieldNmComp, strFieldNmBranch As String

    Private Sub txt_SearchComp_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_SearchComp.TextChanged
        Try
            ' strFieldNmComp holds the column last entered in the company grid. It names the field
            ' that Search_Master_TextChanged searches in.
            Search_Master_TextChanged(Dt_Company, dgv_Company, strFieldNmComp, txt_SearchComp, Dt_SearchCompany)
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Records which column the company search box filters on and shows its header in the search
    ''' label. It is ignored during load, so filling the grid does not set it.
    ''' </summary>
    Private Sub dgv_Company_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv_Company.CellEnter
        Try
            If blnLoad = True Then Exit Sub
            ' strFieldNm is shared by the grids. strFieldNmComp keeps the company grid's own
            ' column, so entering a cell in another grid does not change what the company search
            ' uses.
            strFieldNm = dgv_Company.Columns(e.ColumnIndex).Name
            strFieldNmComp = strFieldNm
            Lbl_SearchComp.Text = "Search " & dgv_Company.Columns(e.ColumnIndex).HeaderText
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Hands each key typed in the company grid to Data_Grid_KeyPress, together with the company
    ''' search box.
    ''' </summary>
    Private Sub dgv_Company_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles dgv_Company.KeyPress
        Try
            Data_Grid_KeyPress(txt_SearchComp, e.KeyChar)
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub


    ''' <summary>
    ''' Passes the branch table, grid, last-entered branch column, search box and Dt_SearchBranch,
    ''' in the same way the company search does.
    ''' </summary>
    Private Sub txt_SearchBranch_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_SearchBranch.TextChanged
        Try
            Search_Master_TextChanged(Dt_Branch, dgv_Branch, strFieldNmBranch, txt_SearchBranch, Dt_SearchBranch)
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Works like the company CellEnter handler, for the branch grid and its search label.
    ''' </summary>
    Private Sub dgv_Branch_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv_Branch.CellEnter
        Try
            If blnLoad = True Then Exit Sub
            strFieldNm = dgv_Branch.Columns(e.ColumnIndex).Name
            strFieldNmBranch = strFieldNm
            Lbl_SearchBranch.Text = "Search " & dgv_Branch.Columns(e.ColumnIndex).HeaderText
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Routes keys typed in the branch grid to Data_Grid_KeyPress, with the branch search box.
    ''' </summary>
    Private Sub dgv_Branch_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles dgv_Branch.KeyPress
        Try
            Data_Grid_KeyPress(txt_SearchBranch, e.KeyChar)
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Makes the same search call for departments, with the department table, grid, box and
    ''' Dt_SearchDepartment.
    ''' </summary>
    Private Sub txt_SearchDept_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_SearchDept.TextChanged
        Try
            ' strFieldNmDept holds the column last entered in the department grid.
            Search_Master_TextChanged(Dt_Department, dgv_Department, strFieldNmDept, txt_SearchDept, Dt_SearchDepartment)
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub
#End Region

End Class
