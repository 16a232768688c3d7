' Narrows the employee list on this report form to the company, department, designation, grade,
' shift group and shift rows ticked in the grids, the branch picked in ddl_Branch and the
' From/Till date range. Each grid's checkbox handlers commit the edit and call
' Filter_EmployeeList. That method rebuilds comma-separated ID lists in shared StringBuilder
' fields, composes a DataView RowFilter on Dt_EmpList and rebinds dgv_EmpList. The shift group
' handlers then reuse strShiftGrpID to limit the shift grid, so they depend on the filter running
' first. blnLoad suppresses all of this while the form is loading, and the search boxes filter
' each grid on the column last entered.
Imports VB = Microsoft.VisualBasic
Imports System.Text

Partial Public Class frm_WeekWorkHrReportCaller
    Inherits System.Windows.Forms.Form

#Region " FUNCTIONS "

    ''' <summary>
    ''' Recomputes the visible employee rows from the current grid selections. The filtering is done
    ''' in memory on Dt_EmpList.DefaultView, not by querying the database, so it needs Dt_EmpList
    ''' and the grid tables to be filled beforehand.
    ''' </summary>
    Private Sub Filter_EmployeeList()

        Dim dr() As DataRow
        Dim strFilterCondn As String
        Dim Strcon_leftate, Strcon_JoinDate As String

        Try
            'To get The Total Employee List For "Employee"
            If Dt_EmpList.Rows.Count = 0 Then
                Exit Sub
            End If

            ' The builders are form fields, not locals, and are recreated on every pass so ticks
            ' from an earlier call never pile up. The shift group handlers read strShiftGrpID
            ' after this method returns.
            strDeptID = New StringBuilder
            strDesigId = New StringBuilder
            strGradId = New StringBuilder
            strShiftGrpID = New StringBuilder
            strShiftID = New StringBuilder
            strCompID = New StringBuilder
            strEmpGroupID = New StringBuilder


            For intRow = 0 To dgv_Company.Rows.Count - 1
                ' IIf evaluates both branches, and a DBNull checkbox value is treated as 0
                ' (unticked). Only a value equal to 1 is collected, and each id is followed by a
                ' comma, so ticking ids 3 and 7 gives "3,7,".
                intRec = IIf(IsDBNull(dgv_Company.Item("chk", intRow).Value) = True, 0, dgv_Company.Item("chk", intRow).Value)
                If intRec <> 0 Then
                    If dgv_Company.Item("chk", intRow).Value = 1 Then
                        strCompID.Append(dgv_Company.Item("id", intRow).Value & ",")
                    End If
                Else

                End If
            Next
            ' The branch is found by its displayed name, with apostrophes doubled so a name
            ' containing a quote still forms a valid Select expression. When no row matches, the
            ' ID becomes 0, which later drops the branch condition entirely.
            dr = Dt_Branch.Select("name='" & ddl_Branch.Text.Trim.Replace("'", "''") & "'")
            If dr.Length > 0 Then
                intBranchID = dr(0)("id")
            Else
                intBranchID = "0"
            End If

            For intRow = 0 To dgv_Department.Rows.Count - 1
                intRec = IIf(IsDBNull(dgv_Department.Item("chk", intRow).Value) = True, 0, dgv_Department.Item("chk", intRow).Value)
                If intRec <> 0 Then
                    If dgv_Department.Item("chk", intRow).Value = 1 Then
                        strDeptID.Append(dgv_Department.Item("id", intRow).Value & ",")
                    End If
                Else

                End If
            Next
            For intRow = 0 To dgv_Designation.Rows.Count - 1
                intRec = IIf(IsDBNull(dgv_Designation.Item("chk", intRow).Value) = True, 0, dgv_Designation.Item("chk", intRow).Value)
                If intRec <> 0 Then
                    If dgv_Designation.Item("chk", intRow).Value = 1 Then
                        strDesigId.Append(dgv_Designation.Item("id", intRow).Value & ",")
                    End If
                Else

                End If
            Next
            For intRow = 0 To dgv_Grade.Rows.Count - 1
                intRec = IIf(IsDBNull(dgv_Grade.Item("chk", intRow).Value) = True, 0, dgv_Grade.Item("chk", intRow).Value)
                If intRec <> 0 Then
                    If dgv_Grade.Item("chk", intRow).Value = 1 Then
                        strGradId.Append(dgv_Grade.Item("id", intRow).Value & ",")
                    End If
                Else

                End If
            Next

            For intRow = 0 To dgv_ShiftGroup.Rows.Count - 1
                intRec = IIf(IsDBNull(dgv_ShiftGroup.Item("chk", intRow).Value) = True, 0, dgv_ShiftGroup.Item("chk", intRow).Value)
                If intRec <> 0 Then
                    If dgv_ShiftGroup.Item("chk", intRow).Value = 1 Then
                        strShiftGrpID.Append(dgv_ShiftGroup.Item("id", intRow).Value & ",")
                    End If
                Else

                End If
            Next
            For intRow = 0 To dgv_Shift.Rows.Count - 1
                intRec = IIf(IsDBNull(dgv_Shift.Item("chk", intRow).Value) = True, 0, dgv_Shift.Item("chk", intRow).Value)
                If intRec <> 0 Then
                    If dgv_Shift.Item("chk", intRow).Value = 1 Then
                        strShiftID.Append(dgv_Shift.Item("id", intRow).Value & ",")
                    End If
                Else

                End If
            Next
            ' Employee groups take every row of Dt_EmpGroup with no checkbox test, unlike the
            ' grids above.
            For intRow = 0 To Dt_EmpGroup.Rows.Count - 1
                strEmpGroupID.Append(Dt_EmpGroup.Rows(intRow).Item("id").ToString & ",")
            Next

            ' A list with no ticked rows gets the placeholder "0," so the IN clause stays
            ' well-formed. For example, unticking every department yields "department_id in (0)",
            ' which matches only employees whose department id is 0.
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

            ' The left-date condition keeps employees whose left_date is the 1900-01-01
            ' placeholder or who leave on or after the From date. Only the three listed type names
            ' set it; with any other value it stays unset, the Trim call below raises an exception
            ' and the Catch reports it.
            Select Case strDbType.ToUpper
                Case "SQL"
                    ' The date sits inside # delimiters in MM/dd/yyyy form because that is how
                    ' DataColumn expressions read date literals, whatever backend strDbType names.
                    Strcon_leftate = String.Format("(left_date= '01-01-1900 00:00:00' or left_date >= #{0:MM/dd/yyyy}#)", dtp_From.Value)
                Case "ACCESS"
                    Strcon_leftate = String.Format("(left_date= #01-01-1900# or left_date >= #{0:MM/dd/yyyy}#)", dtp_From.Value)
                Case "ORACLE"
                    Strcon_leftate = String.Format("(left_date= '01-01-1900 00:00:00' or left_date >= #{0:MM/dd/yyyy}#)", dtp_From.Value)
            End Select

            ' Taken together with the left-date condition, this keeps anyone employed at some
            ' point in the range. With From 05/01 and Till 05/31, someone who joined 05/20 and
            ' left 05/03 fails the left-date test, while someone who joined 04/01 and has not left
            ' passes both.
            Strcon_JoinDate = String.Format("join_date <= #{0:MM/dd/yyyy}#", dtp_Till.Value)


            ' A positive branch ID adds a branch_id equality. Otherwise employees from all
            ' branches are kept, subject to the other conditions.
            If intBranchID > 0 Then
                ' Mid(s, 1, Length - 1) drops the trailing comma from each list, turning "3,7,"
                ' into "3,7". The placeholder step above guarantees Length is at least 2, so the
                ' cut never goes negative.
                strFilterCondn = "comp_id in (" & Mid(strCompID.ToString, 1, strCompID.Length - 1) & ") and branch_id =" & intBranchID.ToString & " and department_id in (" & Mid(strDeptID.ToString, 1, strDeptID.Length - 1) & ") and designation_id in (" & Mid(strDesigId.ToString, 1, strDesigId.Length - 1) & ") and grade_id in (" & Mid(strGradId.ToString, 1, strGradId.Length - 1) & ") and shift_groupid in (" & Mid(strShiftGrpID.ToString, 1, strShiftGrpID.Length - 1) & ") and shift_id in (" & Mid(strShiftID.ToString, 1, strShiftID.Length - 1) & ")  and " & Strcon_leftate.Trim & " and " & Strcon_JoinDate.Trim & " "
            Else
                strFilterCondn = "comp_id in (" & Mid(strCompID.ToString, 1, strCompID.Length - 1) & ")  and department_id in (" & Mid(strDeptID.ToString, 1, strDeptID.Length - 1) & ") and designation_id in (" & Mid(strDesigId.ToString, 1, strDesigId.Length - 1) & ") and grade_id in (" & Mid(strGradId.ToString, 1, strGradId.Length - 1) & ") and shift_groupid in (" & Mid(strShiftGrpID.ToString, 1, strShiftGrpID.Length - 1) & ") and shift_id in (" & Mid(strShiftID.ToString, 1, strShiftID.Length - 1) & ") and " & Strcon_leftate.Trim & " and " & Strcon_JoinDate.Trim & " "
            End If
            ' Assigning RowFilter re-evaluates the view immediately. The label is refreshed at
            ' once so the count shows before the grid repaints with the same view.
            Dt_EmpList.DefaultView.RowFilter = strFilterCondn
            lblNoOfEmp.Text = "No of Employees :  " & Dt_EmpList.DefaultView.Count.ToString
            lblNoOfEmp.Refresh()
            dgv_EmpList.DataSource = Dt_EmpList.DefaultView

        Catch ex As Exception
            ' Errors are reported to the user and not rethrown, so a bad filter leaves the
            ' previous view in place.
            ShowErrorMessage(ex)
        End Try

    End Sub

#End Region

#Region "COMPANY SELECTION DATA GRID"

    ''' <summary>
    ''' Reacts to a committed checkbox value in the company grid. This and the dirty-state handler
    ''' below can both run for one click, so the filter may be applied twice with the same result.
    ''' </summary>
    Private Sub dgv_Company_CellValueChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv_Company.CellValueChanged
        Try
            If blnLoad = True Then Exit Sub
            If TypeOf (dgv_Company.CurrentCell) Is DataGridViewCheckBoxCell Then
                dgv_Company.CommitEdit(DataGridViewDataErrorContexts.Commit)
            Else
                Exit Sub
            End If

            Filter_EmployeeList()
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Committing as soon as the checkbox cell turns dirty makes the tick take effect right away
    ''' instead of only when focus leaves the cell. The commit itself raises CellValueChanged above.
    ''' </summary>
    Private Sub dgv_Company_CurrentCellDirtyStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgv_Company.CurrentCellDirtyStateChanged
        Try
            ' While blnLoad is True the grids are being filled, and filtering then would run
            ' against partly loaded tables.
            If blnLoad = True Then Exit Sub
            ' Edits in non-checkbox cells (for example a name column) never change the selection,
            ' so they are ignored.
            If TypeOf (dgv_Company.CurrentCell) Is DataGridViewCheckBoxCell Then
                dgv_Company.CommitEdit(DataGridViewDataErrorContexts.Commit)
            Else
                Exit Sub
            End If

            Filter_EmployeeList()
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try

    End Sub

#End Region

#Region "DEPARTMENT SELECTION DATA GRID"

    ''' <summary>
    ''' The same commit-and-filter pattern as the company grid, applied to departments.
    ''' </summary>
    Private Sub dgv_Department_CurrentCellDirtyStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgv_Department.CurrentCellDirtyStateChanged
        Try
            If blnLoad = True Then Exit Sub
            If TypeOf (dgv_Department.CurrentCell) Is DataGridViewCheckBoxCell Then
                dgv_Department.CommitEdit(DataGridViewDataErrorContexts.Commit)
            Else
                Exit Sub
            End If

            Filter_EmployeeList()
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub dgv_Department_CellValueChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv_Department.CellValueChanged
        Try
            If blnLoad = True Then Exit Sub
            If TypeOf (dgv_Department.CurrentCell) Is DataGridViewCheckBoxCell Then
                dgv_Department.CommitEdit(DataGridViewDataErrorContexts.Commit)
            Else
                Exit Sub
            End If
            Filter_EmployeeList()
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try

    End Sub

#End Region


#Region "DESIGNATION SELECTION DATA GRID"

    ''' <summary>
    ''' The same pattern for designations; either event leads to one full rebuild of the employee
    ''' filter.
    ''' </summary>
    Private Sub dgv_Designation_CellValueChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv_Designation.CellValueChanged
        Try
            If blnLoad = True Then Exit Sub
            If TypeOf (dgv_Designation.CurrentCell) Is DataGridViewCheckBoxCell Then
                dgv_Designation.CommitEdit(DataGridViewDataErrorContexts.Commit)
            Else
                Exit Sub
            End If

            Filter_EmployeeList()
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try

    End Sub

    Private Sub dgv_Designation_CurrentCellDirtyStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgv_Designation.CurrentCellDirtyStateChanged
        Try
            If blnLoad = True Then Exit Sub
            If TypeOf (dgv_Designation.CurrentCell) Is DataGridViewCheckBoxCell Then
                dgv_Designation.CommitEdit(DataGridViewDataErrorContexts.Commit)
            Else
                Exit Sub
            End If

            Filter_EmployeeList()
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

#End Region

#Region "GRADE SELECTION DATA GRID"

    ''' <summary>
    ''' The same pattern for grades.
    ''' </summary>
    Private Sub dgv_Grade_CellValueChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv_Grade.CellValueChanged
        Try
            If blnLoad = True Then Exit Sub
            If TypeOf (dgv_Grade.CurrentCell) Is DataGridViewCheckBoxCell Then
                dgv_Grade.CommitEdit(DataGridViewDataErrorContexts.Commit)
            Else
                Exit Sub
            End If

            Filter_EmployeeList()
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub dgv_Grade_CurrentCellDirtyStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgv_Grade.CurrentCellDirtyStateChanged
        Try
            If blnLoad = True Then Exit Sub
            If TypeOf (dgv_Grade.CurrentCell) Is DataGridViewCheckBoxCell Then
                dgv_Grade.CommitEdit(DataGridViewDataErrorContexts.Commit)
            Else
                Exit Sub
            End If

            Filter_EmployeeList()
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try

    End Sub

#End Region

#Region "SHIFT GROUP DATA GRID"


    ''' <summary>
    ''' After the employee filter runs, the shift grid is narrowed to the shifts belonging to the
    ''' ticked groups. With no group ticked this becomes "grp_id in (0)".
    ''' </summary>
    Private Sub dgv_ShiftGroup_CellValueChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv_ShiftGroup.CellValueChanged
        Try
            If blnLoad = True Then Exit Sub
            If TypeOf (dgv_ShiftGroup.CurrentCell) Is DataGridViewCheckBoxCell Then
                dgv_ShiftGroup.CommitEdit(DataGridViewDataErrorContexts.Commit)
            Else
                Exit Sub
            End If

            Filter_EmployeeList()
            ' strShiftGrpID was just rebuilt by Filter_EmployeeList, so this call must stay after
            ' it; called earlier it would use the previous selection.
            Dt_ShiftMst.DefaultView.RowFilter = "grp_id in (" & Mid(strShiftGrpID.ToString, 1, strShiftGrpID.Length - 1) & ")"
            dgv_Shift.DataSource = Dt_ShiftMst.DefaultView
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' The dirty-state twin of the handler above. It also re-narrows the shift list.
    ''' </summary>
    Private Sub dgv_ShiftGroup_CurrentCellDirtyStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgv_ShiftGroup.CurrentCellDirtyStateChanged
        Try
            If blnLoad = True Then Exit Sub
            If TypeOf (dgv_ShiftGroup.CurrentCell) Is DataGridViewCheckBoxCell Then
                dgv_ShiftGroup.CommitEdit(DataGridViewDataErrorContexts.Commit)
            Else
                Exit Sub
            End If
            Filter_EmployeeList()
            Dt_ShiftMst.DefaultView.RowFilter = "grp_id in (" & Mid(strShiftGrpID.ToString, 1, strShiftGrpID.Length - 1) & ")"
            dgv_Shift.DataSource = Dt_ShiftMst.DefaultView
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

#End Region

#Region "SHIFT DATA GRID"


    ''' <summary>
    ''' Ticking a shift only refilters employees; it does not touch the shift group grid.
    ''' </summary>
    Private Sub dgv_Shift_CellValueChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv_Shift.CellValueChanged
        Try
            If blnLoad = True Then Exit Sub
            If TypeOf (dgv_Shift.CurrentCell) Is DataGridViewCheckBoxCell Then
                dgv_Shift.CommitEdit(DataGridViewDataErrorContexts.Commit)
            Else
                Exit Sub
            End If
            Filter_EmployeeList()
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try

    End Sub


    ''' <summary>
    ''' Commits the shift checkbox immediately so the employee count follows each click.
    ''' </summary>
    Private Sub dgv_Shift_CurrentCellDirtyStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgv_Shift.CurrentCellDirtyStateChanged
        Try
            If blnLoad = True Then Exit Sub
            If TypeOf (dgv_Shift.CurrentCell) Is DataGridViewCheckBoxCell Then
                dgv_Shift.CommitEdit(DataGridViewDataErrorContexts.Commit)
            Else
                Exit Sub
            End If

            Filter_EmployeeList()

        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

#End Region

    ''' <summary>
    ''' Clears only txt_Search; the per-grid search boxes keep their text.
    ''' </summary>
    Private Sub btn_Clear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Clear.Click
        txt_Search.Text = String.Empty
    End Sub

#Region "COMPANY DETAILS"
    ''' <summary>
    ''' Searches the company grid on the column named by strFieldNm. That field is shared by every
    ''' grid's CellEnter handler, so it holds the column last entered in whichever grid had focus
    ''' most recently.
    ''' </summary>
    Private Sub txt_SearchComp_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_SearchComp.TextChanged
        Try
            Search_Master_TextChanged(Dt_Company, dgv_Company, strFieldNm, txt_SearchComp, Dt_SearchCompany)
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Records which column the search applies to and updates the label to that column's header. It
    ''' is skipped during loading, like the checkbox handlers.
    ''' </summary>
    Private Sub dgv_Company_CellEnter(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv_Company.CellEnter
        Try
            If blnLoad = True Then Exit Sub
            strFieldNm = dgv_Company.Columns(e.ColumnIndex).Name
            Lbl_SearchComp.Text = "Search " & dgv_Company.Columns(e.ColumnIndex).HeaderText
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub dgv_Company_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles dgv_Company.KeyPress
        Try
            ' The extra parentheses make VB pass copies of the arguments, so Data_Grid_KeyPress
            ' cannot replace the text box reference or the character even if it declares them
            ' ByRef.
            Data_Grid_KeyPress((txt_SearchComp), (e.KeyChar))
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub
#End Region

#Region "DEPARTMENT DETAILS"
    ''' <summary>
    ''' The same search flow as the company grid, run against the department tables.
    ''' </summary>
    Private Sub txt_SearchDept_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_SearchDept.TextChanged
        Try
            Search_Master_TextChanged(Dt_Department, dgv_Department, strFieldNm, txt_SearchDept, Dt_SearchDepartment)
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Overwrites the shared strFieldNm with the department column, which also changes what the
    ''' other search boxes look up.
    ''' </summary>
    Private Sub dgv_Department_CellEnter(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv_Department.CellEnter
        Try
            If blnLoad = True Then Exit Sub
            strFieldNm = dgv_Department.Columns(e.ColumnIndex).Name
            Lbl_SearchDept.Text = "Search " & dgv_Department.Columns(e.ColumnIndex).HeaderText
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Forwards typed characters to the department search box, passing copies as in the company
    ''' grid.
    ''' </summary>
    Private Sub dgv_Department_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles dgv_Department.KeyPress
        Try
            Data_Grid_KeyPress((txt_SearchDept), (e.KeyChar))
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub
#End Region

#Region "DESIGNATION DETAILS"
    ''' <summary>
    ''' The same search flow for designations.
    ''' </summary>
    Private Sub txt_SearchDesig_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_SearchDesig.TextChanged
        Try
            Search_Master_TextChanged(Dt_Designation, dgv_Designation, strFieldNm, txt_SearchDesig, Dt_SearchDesignation)
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Sets the shared search column from the designation grid.
    ''' </summary>
    Private Sub dgv_Designation_CellEnter(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv_Designation.CellEnter
        Try
            If blnLoad = True Then Exit Sub
            strFieldNm = dgv_Designation.Columns(e.ColumnIndex).Name
            Lbl_SearchDesig.Text = "Search " & dgv_Designation.Columns(e.ColumnIndex).HeaderText
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Forwards typed characters to the designation search box.
    ''' </summary>
    Private Sub dgv_Designation_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles dgv_Designation.KeyPress
        Try
            Data_Grid_KeyPress((txt_SearchDesig), (e.KeyChar))
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

#End Region

#Region "GRADE DETAILS"

    ''' <summary>
    ''' Also wired to btn_ClearGrade.TextChanged, so a change to that button's caption reruns the
    ''' grade search with the current contents of txt_SearchGrade.
    ''' </summary>
    Private Sub txt_SearchGrade_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_ClearGrade.TextChanged, txt_SearchGrade.TextChanged

        Try
            Search_Master_TextChanged(Dt_Grade, dgv_Grade, strFieldNm, txt_SearchGrade, Dt_SearchGrade)
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub
#End Region




End Class
