' Drives the report caller form's pick lists, report choice, attendance recalculation and print
' options. Each master grid records the column entered last, and its search box passes that column
' to Search_Master_TextChanged. Typing on a grid is passed on to that box through
' Data_Grid_KeyPress. The radio buttons set the shared Caller code from strCallType (DAILY,
' MONTHLY or SALARY) and show or hide the punch and machine filters. The recalculation button
' turns the filter choice into a date range and runs an attendance stored procedure. While blnLoad
' is set, the grid cell handlers do nothing, and while blnAllChecked is set, so do the print
' option handlers.
Imports BCLEFM
Imports System.Data.OleDb
Imports System.Drawing.Imaging
Imports System.Drawing.Printing
Imports CrystalDecisions.CrystalReports.Engine
Imports System.Data.SqlClient
Imports System.Management
Partial Public Class frm_ReportCaller
    Inherits System.Windows.Forms.Form

#Region "Default Data Grid Handlers"

    ' The column last entered in each of these grids, which that grid's search box filters on.
    Private strFieldNmDept, strFieldNmDesig, strFieldNmGrade, strFieldNmShiftGroup, strFieldNmShift, strFieldNmEmp As String

    ''' <summary>
    ''' Stores the name of the entered column in two places: the form-wide strFieldNm and
    ''' strFieldNmDept, which keeps this grid's search column even after another grid overwrites
    ''' strFieldNm.
    ''' </summary>
    Private Sub dgv_Department_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv_Department.CellEnter
        Try
            ' While blnLoad is True, the handler returns before either field or the label changes,
            ' so cell entries fired while blnLoad is set leave the search column as it was.
            If blnLoad Then Exit Sub
            ' strFieldNm is one field shared by every grid on the form, so each grid also keeps
            ' its own column for its search box.
            strFieldNm = dgv_Department.Columns(e.ColumnIndex).Name
            strFieldNmDept = strFieldNm
            ' The label uses the column's HeaderText for the user, while the stored value is the
            ' column's Name, which is the form that gets handed to the search routine.
            Lbl_SearchDept.Text = "Search " & dgv_Department.Columns(e.ColumnIndex).HeaderText
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Hands the typed character and the department search box to Data_Grid_KeyPress, so typing
    ''' while the grid has focus goes to that box instead of being lost on the grid.
    ''' </summary>
    Private Sub dgv_Department_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles dgv_Department.KeyPress
        Try
            Data_Grid_KeyPress(txt_SearchDept, e.KeyChar)
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub txt_SearchDesig_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_SearchDesig.TextChanged
        Try
            ' Passes the full designation table, its grid, the column last entered in that grid,
            ' the box and a separate search table. Until a designation cell has been entered,
            ' strFieldNmDesig has not been set by this code.
            Search_Master_TextChanged(Dt_Designation, dgv_Designation, strFieldNmDesig, txt_SearchDesig, Dt_SearchDesignation)
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Same pattern as the department grid: record the column's Name for the designation search and
    ''' show its HeaderText on the search label.
    ''' </summary>
    Private Sub dgv_Designation_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv_Designation.CellEnter
        Try
            If blnLoad Then Exit Sub
            strFieldNm = dgv_Designation.Columns(e.ColumnIndex).Name
            strFieldNmDesig = strFieldNm
            Lbl_SearchDesig.Text = "Search " & dgv_Designation.Columns(e.ColumnIndex).HeaderText
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Forwards keys typed on the designation grid to txt_SearchDesig by way of Data_Grid_KeyPress.
    ''' </summary>
    Private Sub dgv_Designation_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles dgv_Designation.KeyPress
        Try
            Data_Grid_KeyPress(txt_SearchDesig, e.KeyChar)
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Filters the grade grid on strFieldNmGrade, using Dt_Grade as the source and Dt_SearchGrade
    ''' as the search table.
    ''' </summary>
    Private Sub txt_SearchGrade_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_SearchGrade.TextChanged
        Try
            Search_Master_TextChanged(Dt_Grade, dgv_Grade, strFieldNmGrade, txt_SearchGrade, Dt_SearchGrade)
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Records the entered grade column for the grade search and relabels the search box with its
    ''' header.
    ''' </summary>
    Private Sub dgv_Grade_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv_Grade.CellEnter
        Try
            If blnLoad Then Exit Sub
            strFieldNm = dgv_Grade.Columns(e.ColumnIndex).Name
            strFieldNmGrade = strFieldNm
            Lbl_SearchGrade.Text = "Search " & dgv_Grade.Columns(e.ColumnIndex).HeaderText
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Forwards keys typed on the grade grid to txt_SearchGrade.
    ''' </summary>
    Private Sub dgv_Grade_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles dgv_Grade.KeyPress
        Try
            Data_Grid_KeyPress(txt_SearchGrade, e.KeyChar)
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Filters the shift group grid on the column stored in strFieldNmShiftGroup.
    ''' </summary>
    Private Sub txt_SearchShiftGroup_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_SearchShiftGroup.TextChanged
        Try
            Search_Master_TextChanged(Dt_ShiftGroup, dgv_ShiftGroup, strFieldNmShiftGroup, txt_SearchShiftGroup, Dt_SearchShiftGroup)
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Records the entered shift group column for searching. Unlike the department, designation and
    ''' grade grids, this handler leaves the search label text unchanged.
    ''' </summary>
    Private Sub dgv_ShiftGroup_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv_ShiftGroup.CellEnter
        Try
            If blnLoad Then Exit Sub
            strFieldNm = dgv_ShiftGroup.Columns(e.ColumnIndex).Name
            strFieldNmShiftGroup = strFieldNm
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Forwards keys typed on the shift group grid to txt_SearchShiftGroup.
    ''' </summary>
    Private Sub dgv_ShiftGroup_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles dgv_ShiftGroup.KeyPress
        Try
            Data_Grid_KeyPress(txt_SearchShiftGroup, e.KeyChar)
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Filters the shift grid using Dt_ShiftMst as the source and Dt_SearchShiftMst as the search
    ''' table.
    ''' </summary>
    Private Sub txt_SearchShift_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_SearchShift.TextChanged
        Try
            Search_Master_TextChanged(Dt_ShiftMst, dgv_Shift, strFieldNmShift, txt_SearchShift, Dt_SearchShiftMst)
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Records the entered shift column for the shift search; as with shift groups, no label is
    ''' updated.
    ''' </summary>
    Private Sub dgv_Shift_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv_Shift.CellEnter
        Try
            If blnLoad Then Exit Sub
            strFieldNm = dgv_Shift.Columns(e.ColumnIndex).Name
            strFieldNmShift = strFieldNm
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Forwards keys typed on the shift grid to txt_SearchShift.
    ''' </summary>
    Private Sub dgv_Shift_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles dgv_Shift.KeyPress
        Try
            Data_Grid_KeyPress(txt_SearchShift, e.KeyChar)
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub txt_Search_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_Search.TextChanged
        ' Text changes are ignored while the current cell is in the first column. Because AndAlso
        ' checks RowCount first, an empty grid never reads CurrentCell.
        Try
            'Calll data grid and search.....
            If dgv_EmpList.RowCount > 0 AndAlso dgv_EmpList.CurrentCell.ColumnIndex = 0 Then Exit Sub
            ' Unlike the master grids, the employee list passes Dt_EmpList as both the source
            ' table and the search table.
            Search_Master_TextChanged(Dt_EmpList, dgv_EmpList, strFieldNmEmp, Me.txt_Search, Dt_EmpList)
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Records the entered employee list column for txt_Search and shows its header on lbl_Search.
    ''' </summary>
    Private Sub dgv_EmpList_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv_EmpList.CellEnter
        Try
            If blnLoad Then Exit Sub
            strFieldNm = dgv_EmpList.Columns(e.ColumnIndex).Name
            strFieldNmEmp = strFieldNm
            lbl_Search.Text = "Search " & dgv_EmpList.Columns(e.ColumnIndex).HeaderText
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Applies the same first-column guard as txt_Search_TextChanged, so keys typed there are not
    ''' forwarded.
    ''' </summary>
    Private Sub dgv_EmpList_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles dgv_EmpList.KeyPress
        Try
            If dgv_EmpList.RowCount > 0 AndAlso dgv_EmpList.CurrentCell.ColumnIndex = 0 Then Exit Sub
            ' When the search box is still empty, a space is dropped, so the search text cannot
            ' start with a space typed from the grid.
            If Me.txt_Search.Text.Length = 0 And e.KeyChar = " "c Then Exit Sub
            Data_Grid_KeyPress(txt_Search, e.KeyChar)
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

#End Region

    ''' <summary>
    ''' CheckedChanged fires on both checking and unchecking, so only the button being checked acts.
    ''' RadioButton1 maps DAILY to Caller 3, MONTHLY to 6 and SALARY to 4; the other buttons use 5
    ''' for SALARY.
    ''' </summary>
    Private Sub RadioButton1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton1.CheckedChanged
        If RadioButton1.Checked Then
            ' The comparison uses ToUpper, so the case of strCallType doesn't matter. Any other
            ' value leaves Caller and every control unchanged.
            If strCallType.ToUpper = "DAILY" Then
                Caller = 3
                ' For a daily report, punch source and machine number are offered, but punch type
                ' stays hidden.
                Lbl_PunchFrom.Visible = True
                Lbl_PunchType.Visible = False
                Lbl_MachineNo.Visible = True
                ddl_PunchFrom.Visible = True
                ddl_PunchType.Visible = False
                ddl_MachineNo.Visible = True
            ElseIf strCallType.ToUpper = "MONTHLY" Then
                Caller = 6
                Lbl_PunchFrom.Visible = False
                Lbl_PunchType.Visible = False
                Lbl_MachineNo.Visible = False
                ddl_PunchFrom.Visible = False
                ddl_PunchType.Visible = False
                ddl_MachineNo.Visible = False
            ElseIf strCallType.ToUpper = "SALARY" Then
                Caller = 4
                ' Salary reports force ddl_FilterBy to its third entry and disable it, so the user
                ' can't pick a different filter for them.
                Me.ddl_FilterBy.SelectedIndex = 2
                Me.ddl_FilterBy.Enabled = False
                Lbl_PunchFrom.Visible = False
                Lbl_PunchType.Visible = False
                Lbl_MachineNo.Visible = False
                ddl_PunchFrom.Visible = False
                ddl_PunchType.Visible = False
                ddl_MachineNo.Visible = False
            End If
        End If
    End Sub

    ''' <summary>
    ''' Behaves like RadioButton1 except that DAILY re-enables ddl_FilterBy and SALARY sets Caller
    ''' to 5 instead of 4.
    ''' </summary>
    Private Sub RadioButton2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton2.CheckedChanged
        If RadioButton2.Checked Then
            If strCallType.ToUpper = "DAILY" Then
                Caller = 3
                ddl_FilterBy.Enabled = True
                Lbl_PunchFrom.Visible = True
                Lbl_PunchType.Visible = False
                Lbl_MachineNo.Visible = True
                ddl_PunchFrom.Visible = True
                ddl_PunchType.Visible = False
                ddl_MachineNo.Visible = True
            ElseIf strCallType.ToUpper = "MONTHLY" Then
                Caller = 6
                Lbl_PunchFrom.Visible = False
                Lbl_PunchType.Visible = False
                Lbl_MachineNo.Visible = False
                ddl_PunchFrom.Visible = False
                ddl_PunchType.Visible = False
                ddl_MachineNo.Visible = False
            ElseIf strCallType.ToUpper = "SALARY" Then
                Caller = 5
                Me.ddl_FilterBy.SelectedIndex = 2
                Me.ddl_FilterBy.Enabled = False
                Lbl_PunchFrom.Visible = False
                Lbl_PunchType.Visible = False
                Lbl_MachineNo.Visible = False
                ddl_PunchFrom.Visible = False
                ddl_PunchType.Visible = False
                ddl_MachineNo.Visible = False
            End If
        End If
    End Sub

    ''' <summary>
    ''' Identical in effect to RadioButton2: DAILY gives Caller 3, MONTHLY gives 6 and SALARY gives
    ''' 5 with the filter locked.
    ''' </summary>
    Private Sub RadioButton3_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton3.CheckedChanged
        If RadioButton3.Checked Then
            If strCallType.ToUpper = "DAILY" Then
                Caller = 3
                ddl_FilterBy.Enabled = True
                Lbl_PunchFrom.Visible = True
                Lbl_PunchType.Visible = False
                Lbl_MachineNo.Visible = True
                ddl_PunchFrom.Visible = True
                ddl_PunchType.Visible = False
                ddl_MachineNo.Visible = True
            ElseIf strCallType.ToUpper = "MONTHLY" Then
                Caller = 6
                Lbl_PunchFrom.Visible = False
                Lbl_PunchType.Visible = False
                Lbl_MachineNo.Visible = False
                ddl_PunchFrom.Visible = False
                ddl_PunchType.Visible = False
                ddl_MachineNo.Visible = False
            ElseIf strCallType.ToUpper = "SALARY" Then
                Caller = 5
                Me.ddl_FilterBy.SelectedIndex = 2
                Me.ddl_FilterBy.Enabled = False
                Lbl_PunchFrom.Visible = False
                Lbl_PunchType.Visible = False
                Lbl_MachineNo.Visible = False
                ddl_PunchFrom.Visible = False
                ddl_PunchType.Visible = False
                ddl_MachineNo.Visible = False
            End If
        End If
    End Sub

    ''' <summary>
    ''' Has no MONTHLY branch, so under a monthly call type checking this button changes nothing.
    ''' DAILY gives 3 and SALARY gives 5.
    ''' </summary>
    Private Sub RadioButton4_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton4.CheckedChanged
        If RadioButton4.Checked Then
            If strCallType.ToUpper = "DAILY" Then
                Caller = 3
                ddl_FilterBy.Enabled = True
                Lbl_PunchFrom.Visible = True
                Lbl_PunchType.Visible = False
                Lbl_MachineNo.Visible = True
                ddl_PunchFrom.Visible = True
                ddl_PunchType.Visible = False
                ddl_MachineNo.Visible = True
            ElseIf strCallType.ToUpper = "SALARY" Then
                Caller = 5
                Me.ddl_FilterBy.SelectedIndex = 2
                Me.ddl_FilterBy.Enabled = False
                Lbl_PunchFrom.Visible = False
                Lbl_PunchType.Visible = False
                Lbl_MachineNo.Visible = False
                ddl_PunchFrom.Visible = False
                ddl_PunchType.Visible = False
                ddl_MachineNo.Visible = False
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same as RadioButton4: acts only for DAILY (Caller 3) and SALARY (Caller 5).
    ''' </summary>
    Private Sub RadioButton5_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton5.CheckedChanged
        If RadioButton5.Checked Then
            If strCallType.ToUpper = "DAILY" Then
                Caller = 3
                ddl_FilterBy.Enabled = True
                Lbl_PunchFrom.Visible = True
                Lbl_PunchType.Visible = False
                Lbl_MachineNo.Visible = True
                ddl_PunchFrom.Visible = True
                ddl_PunchType.Visible = False
                ddl_MachineNo.Visible = True
            ElseIf strCallType.ToUpper = "SALARY" Then
                Caller = 5
                Me.ddl_FilterBy.SelectedIndex = 2
                Me.ddl_FilterBy.Enabled = False
                Lbl_PunchFrom.Visible = False
                Lbl_PunchType.Visible = False
                Lbl_MachineNo.Visible = False
                ddl_PunchFrom.Visible = False
                ddl_PunchType.Visible = False
                ddl_MachineNo.Visible = False
            End If
        End If
    End Sub

    ''' <summary>
    ''' Acts only for DAILY. It sets Caller 3, re-enables the filter and shows punch source and
    ''' machine but not punch type.
    ''' </summary>
    Private Sub RadioButton6_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton6.CheckedChanged
        If RadioButton6.Checked Then
            If strCallType.ToUpper = "DAILY" Then
                Caller = 3
                ddl_FilterBy.Enabled = True
                Lbl_PunchFrom.Visible = True
                Lbl_PunchType.Visible = False
                Lbl_MachineNo.Visible = True
                ddl_PunchFrom.Visible = True
                ddl_PunchType.Visible = False
                ddl_MachineNo.Visible = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same daily-only setup as RadioButton6, with Caller 3.
    ''' </summary>
    Private Sub RadioButton7_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton7.CheckedChanged
        If RadioButton7.Checked Then
            If strCallType.ToUpper = "DAILY" Then
                Caller = 3
                ddl_FilterBy.Enabled = True
                Lbl_PunchFrom.Visible = True
                Lbl_PunchType.Visible = False
                Lbl_MachineNo.Visible = True
                ddl_PunchFrom.Visible = True
                ddl_PunchType.Visible = False
                ddl_MachineNo.Visible = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same daily-only setup as RadioButton6, with Caller 3.
    ''' </summary>
    Private Sub RadioButton8_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton8.CheckedChanged
        If RadioButton8.Checked Then
            If strCallType.ToUpper = "DAILY" Then
                Caller = 3
                ddl_FilterBy.Enabled = True
                Lbl_PunchFrom.Visible = True
                Lbl_PunchType.Visible = False
                Lbl_MachineNo.Visible = True
                ddl_PunchFrom.Visible = True
                ddl_PunchType.Visible = False
                ddl_MachineNo.Visible = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' Daily only, with Caller 2. This is the group that shows all three filters, punch type
    ''' included.
    ''' </summary>
    Private Sub RadioButton11_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton11.CheckedChanged
        If RadioButton11.Checked Then
            If strCallType.ToUpper = "DAILY" Then
                Caller = 2
                ddl_FilterBy.Enabled = True
                Lbl_PunchFrom.Visible = True
                Lbl_PunchType.Visible = True
                Lbl_MachineNo.Visible = True
                ddl_PunchFrom.Visible = True
                ddl_PunchType.Visible = True
                ddl_MachineNo.Visible = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' Daily only, with Caller 1. All punch and machine filters are hidden.
    ''' </summary>
    Private Sub RadioButton9_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton9.CheckedChanged
        If RadioButton9.Checked Then
            If strCallType.ToUpper = "DAILY" Then
                Caller = 1
                ddl_FilterBy.Enabled = True
                Lbl_PunchFrom.Visible = False
                Lbl_PunchType.Visible = False
                Lbl_MachineNo.Visible = False
                ddl_PunchFrom.Visible = False
                ddl_PunchType.Visible = False
                ddl_MachineNo.Visible = False
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same as RadioButton9: Caller 1 with every punch and machine filter hidden.
    ''' </summary>
    Private Sub RadioButton10_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton10.CheckedChanged
        If RadioButton10.Checked Then
            If strCallType.ToUpper = "DAILY" Then
                Caller = 1
                ddl_FilterBy.Enabled = True
                Lbl_PunchFrom.Visible = False
                Lbl_PunchType.Visible = False
                Lbl_MachineNo.Visible = False
                ddl_PunchFrom.Visible = False
                ddl_PunchType.Visible = False
                ddl_MachineNo.Visible = False
            End If
        End If
    End Sub

    ''' <summary>
    ''' Handles two buttons, so either being checked is enough. When the selection moves between
    ''' them, the second event only reapplies the same Caller 2 state.
    ''' </summary>
    Private Sub RadioButton12_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton12.CheckedChanged, RadioButton15.CheckedChanged
        If RadioButton12.Checked Or RadioButton15.Checked Then
            If strCallType.ToUpper = "DAILY" Then
                Caller = 2
                ddl_FilterBy.Enabled = True
                Lbl_PunchFrom.Visible = True
                Lbl_PunchType.Visible = True
                Lbl_MachineNo.Visible = True
                ddl_PunchFrom.Visible = True
                ddl_PunchType.Visible = True
                ddl_MachineNo.Visible = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' Daily only: Caller 2 with punch source, punch type and machine number all shown.
    ''' </summary>
    Private Sub RadioButton13_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton13.CheckedChanged
        If RadioButton13.Checked Then
            If strCallType.ToUpper = "DAILY" Then
                Caller = 2
                ddl_FilterBy.Enabled = True
                Lbl_PunchFrom.Visible = True
                Lbl_PunchType.Visible = True
                Lbl_MachineNo.Visible = True
                ddl_PunchFrom.Visible = True
                ddl_PunchType.Visible = True
                ddl_MachineNo.Visible = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same as RadioButton13: Caller 2 with all three filters visible.
    ''' </summary>
    Private Sub RadioButton14_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton14.CheckedChanged
        If RadioButton14.Checked Then
            If strCallType.ToUpper = "DAILY" Then
                Caller = 2
                ddl_FilterBy.Enabled = True
                Lbl_PunchFrom.Visible = True
                Lbl_PunchType.Visible = True
                Lbl_MachineNo.Visible = True
                ddl_PunchFrom.Visible = True
                ddl_PunchType.Visible = True
                ddl_MachineNo.Visible = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' Recalculates attendance only after the user confirms. Any exception from building the list
    ''' or running the procedure skips the success message and goes to ShowErrorMessage.
    ''' </summary>
    Private Sub btn_CalculateAtt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_CalculateAtt.Click
        Try
            ' Attendence Re Calculation
            If MessageBox.Show("Do you wish to Re Calculate Employee Attendance", "Please Confirm", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                ' Runs before the procedure call, and strEmpID, which is passed to the procedure
                ' below, is read only after it.
                Get_EmployeeID_List()
                ' The filter text is trimmed and uppercased before comparing. Any value other than
                ' the two named ones falls through to the whole-month range.
                If Me.ddl_FilterBy.Text.Trim.ToUpper = "DATE WISE" Then
                    ' A date-wise run covers one day: start and end are both the date part of
                    ' dtp_From.
                    dt_Startval = dtp_From.Value.Date
                    dt_Endval = dtp_From.Value.Date
                ElseIf Me.ddl_FilterBy.Text.Trim.ToUpper = "PERIOD WISE" Then
                    ' A period-wise run spans dtp_From through dtp_Till, with the time of day
                    ' removed from each.
                    dt_Startval = dtp_From.Value.Date
                    dt_Endval = dtp_Till.Value.Date
                Else
                    ' Otherwise the start snaps to the first of dtp_From's month. For example, 17
                    ' March of a given year gives 1 March of that year.
                    dt_Startval = New Date(dtp_From.Value.Year, dtp_From.Value.Month, 1)
                    ' The end of the month range comes from Custom_Date applied to that first day.
                    dt_Endval = Custom_Date(dt_Startval, "M", "F")
                End If
                ' A MONTHLY call type runs ATTENDANCE_PROCESS_ALL, and every other call type runs
                ' ATTENDANCE_PROCESS_DAILY. Both get the same arguments.
                If strCallType.ToUpper = "MONTHLY" Then
                    ' Using disposes the procedure object once the call returns or throws.
                    Using objOBJ As New TORMENEXCommonMaster(G_ConString, "ATTENDANCE_PROCESS_ALL", strDbType, 1)
                        objOBJ.Execute_StoredProcedure(strEmpID, dt_Startval, dt_Endval, 0, strDbType, 0, "")
                    End Using
                    MessageBox.Show("Attendance Calculated Successfully !...", "Confirmation", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Else
                    ' Same call as the monthly branch, but naming ATTENDANCE_PROCESS_DAILY.
                    Using objOBJ As New TORMENEXCommonMaster(G_ConString, "ATTENDANCE_PROCESS_DAILY", strDbType, 1)
                        objOBJ.Execute_StoredProcedure(strEmpID, dt_Startval, dt_Endval, 0, strDbType, 0, "")
                    End Using
                    MessageBox.Show("Attendance Calculated Successfully !...", "Confirmation", MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If

            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

#Region "Print Data Grid Handlers"

    ''' <summary>
    ''' Whenever a cell is entered and the grid has two or more rows, the check box in the first row
    ''' is made read-only, so it can't be toggled from then on.
    ''' </summary>
    Private Sub dgv_PrintOption_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv_PrintOption.CellEnter
        Try
            If blnLoad Then Exit Sub
            If dgv_PrintOption.Rows.Count > 1 Then
                dgv_PrintOption.Item("chk", 0).ReadOnly = True
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Skipped while blnAllChecked is set. For a check box cell, the edit is committed and the
    ''' print sequence text is rebuilt by Fill_TextBox_PrintSeq.
    ''' </summary>
    Private Sub dgv_PrintOption_CellValueChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv_PrintOption.CellValueChanged
        Try
            If blnAllChecked Then Exit Sub
            If TypeOf dgv_PrintOption.CurrentCell Is DataGridViewCheckBoxCell Then
                dgv_PrintOption.CommitEdit(DataGridViewDataErrorContexts.Commit)
                Fill_TextBox_PrintSeq()
            Else
                Exit Sub
            End If
        Catch ex As Exception
            ' Errors here show only the exception message through MsgBox, not ShowErrorMessage.
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' A check box edit normally stays pending until the cell loses focus. Committing on the
    ''' dirty-state change makes a click take effect at once and raises CellValueChanged, so one
    ''' click can reach Fill_TextBox_PrintSeq through both handlers.
    ''' </summary>
    Private Sub dgv_PrintOption_CurrentCellDirtyStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgv_PrintOption.CurrentCellDirtyStateChanged
        Try
            ' Uses the same blnAllChecked guard as CellValueChanged, so while it is set neither
            ' handler commits or rebuilds the sequence.
            If blnAllChecked Then Exit Sub
            If TypeOf dgv_PrintOption.CurrentCell Is DataGridViewCheckBoxCell Then
                dgv_PrintOption.CommitEdit(DataGridViewDataErrorContexts.Commit)
                Fill_TextBox_PrintSeq()
            Else
                Exit Sub
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

#End Region

End Class
