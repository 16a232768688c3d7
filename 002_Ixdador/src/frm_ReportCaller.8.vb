Imports BCLEFM.TORMENEXDevice
Imports Microsoft.Office.Interop
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared

Imports System.Drawing.Printing
Imports System.Net.Mail

Partial Public Class frm_ReportCaller
    Inherits System.Windows.Forms.Form

#Region "Variable Defination"
#End Region

#Region "User Defined Functions"
    Private Sub Fill_TextBox_PrintSeq()
        Try
            strFld = String.Empty
            intRow = dgv_PrintOption.CurrentCell.RowIndex
            ' A "chk" value of 1 means the row is ticked; DBNull counts as unticked, and DBNull
            ' field names become "".
            intRec = CInt(IIf(IsDBNull(dgv_PrintOption.Item("chk", intRow).Value), 0, dgv_PrintOption.Item("chk", intRow).Value))
            strFld = CStr(IIf(IsDBNull(dgv_PrintOption.Item("field_name", intRow).Value), "", dgv_PrintOption.Item("field_name", intRow).Value))
            If intRec = 1 Then
                If txt_DispFields.Text.Trim.Length = 0 Then
                    txt_DispFields.Text = strFld
                Else
                    ' A field is not appended when the list already ends with it, so ticking the
                    ' last field again adds no duplicate.
                    If Not txt_DispFields.Text.EndsWith(strFld) Then txt_DispFields.Text = txt_DispFields.Text & ", " & strFld
                End If
            Else
                If txt_DispFields.Text.Trim.Length = 0 Then
                    txt_DispFields.Text = txt_DispFields.Text.Replace(strFld, "")
                ElseIf strFld.ToUpper = "BRANCH" And txt_DispFields.Text.EndsWith(strFld) Then
                    ' 8 is the length of ", " plus the six letters of "Branch", so this strips ",
                    ' Branch" from the end of the list.
                    txt_DispFields.Text = txt_DispFields.Text.Remove(txt_DispFields.Text.Trim.Length - 8, 8)
                Else
                    ' A field at the end has only a leading ", " to remove. A field in the middle
                    ' has separators on both sides, which collapse to one ", ".
                    If txt_DispFields.Text.EndsWith(strFld) Then
                        txt_DispFields.Text = txt_DispFields.Text.Replace(", " & strFld, "")
                    Else
                        txt_DispFields.Text = txt_DispFields.Text.Replace(", " & strFld & ", ", ", ")
                    End If
                End If
            End If
            ' On ORACLE the date label shows the length of the field list instead of its usual
            ' text.
            If strDbType = "ORACLE" Then Lbl_DateTill.Text = "Textlength = " & txt_DispFields.Text.Length
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub FillDate(ByVal caller As Integer)
        ' The device is disposed once both bounds are read.
        Using c As New BCLEFM.TORMENEXDevice(G_ConString, caller, "SQL")
            Min_Date = c.GetMax_MinDate(caller, "MIN", "SQL")
            Max_Date = c.GetMax_MinDate(caller, "MAX", "SQL")
            ' The date pickers are limited to the span of stored records. DateTimePicker throws if
            ' MinDate is later than MaxDate, so Min_Date must not be after Max_Date. .Date drops
            ' the time of day so the bounds are whole days.
            dtp_From.MinDate = Min_Date.Date
            dtp_From.MaxDate = Max_Date.Date
            dtp_Till.MinDate = Min_Date.Date
            dtp_Till.MaxDate = Max_Date.Date
        End Using
    End Sub
#End Region

#Region " Reset Textbox_Controls"
    Private Sub btn_ClearComp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_ClearComp.Click
        txt_SearchComp.Text = String.Empty
    End Sub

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
#End Region

#Region "Filter dgv_EmpList"
    Private Sub ddl_Branch_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles ddl_Branch.SelectedIndexChanged
        Try
            ' blnLoad suppresses refiltering while the form fills its controls.
            If blnLoad = True Then Exit Sub
            Filter_EmployeeList()
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub
#End Region

#Region "DGV EMpList RelatedCode"
    Private Sub dgv_EmpList_CurrentCellDirtyStateChanged(ByVal sender As Object, ByVal e As EventArgs) Handles dgv_EmpList.CurrentCellDirtyStateChanged
        Try
            ' A checkbox edit is committed at once so CellValueChanged fires on the click rather
            ' than when the cell loses focus. It is skipped during load and bulk check-all.
            If blnLoad Or blnCheckAll = True Then Exit Sub
            If TypeOf (dgv_EmpList.CurrentCell) Is DataGridViewCheckBoxCell Then dgv_EmpList.CommitEdit(DataGridViewDataErrorContexts.Commit)
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub dgv_EmpList_CellValueChanged(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles dgv_EmpList.CellValueChanged
        Try
            If blnLoad Or blnCheckAll = True Then Exit Sub
            If TypeOf (dgv_EmpList.CurrentCell) Is DataGridViewCheckBoxCell Then dgv_EmpList.CommitEdit(DataGridViewDataErrorContexts.Commit)
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

#End Region

#Region "DGV EMpList Sorting"
    Private Sub dgv_EmpList_ColumnHeaderMouseClick(ByVal sender As Object, ByVal e As DataGridViewCellMouseEventArgs) Handles dgv_EmpList.ColumnHeaderMouseClick
        Try
            ' Only a click on column 1's header sorts, and it sorts by row_num. blnSort is True
            ' after a descending sort, so each click flips the direction.
            If e.ColumnIndex = 1 Then
                If blnSort = True Then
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
#End Region

End Class
