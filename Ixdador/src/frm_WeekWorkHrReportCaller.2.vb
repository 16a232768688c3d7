' Keeps a select-all checkbox, laid over the first header cell of the employee grid, in step with
' the "chk" cell of each row. Clicking it or pressing Space on it writes its state into every row
' and sets the checked count to zero or to TotalCheckBoxes. Toggling a row cell commits at once
' and moves the running count up or down, which then unchecks or rechecks the header. The shared
' flag IsHeaderCheckBoxClicked stops the bulk update from being counted again row by row.
Partial Public Class frm_WeekWorkHrReportCaller
    Inherits System.Windows.Forms.Form

    'Method for adding checkbox to header of grid 
    Private Sub AddHeaderCheckBox()

        HeaderCheckBox = New CheckBox()
        HeaderCheckBox.Size = New Size(15, 15)

        'Add the CheckBox into the DataGridView.
        Me.dgv_EmpList.Controls.Add(HeaderCheckBox)
        HeaderCheckBox.Checked = True

    End Sub

    Private Sub dgvSelectAll_CellValueChanged(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv_EmpList.CellValueChanged
        'Check to ensure that the row CheckBox is clicked.
        If IsHeaderCheckBoxClicked = False Then
            RowCheckBoxClick(dgv_EmpList.Item(e.ColumnIndex, e.RowIndex))
        End If
    End Sub

    'CurrentCellDirtyStateChanged event 
    Private Sub dgvSelectAll_CurrentCellDirtyStateChanged(sender As Object, e As System.EventArgs) Handles dgv_EmpList.CurrentCellDirtyStateChanged
        If TypeOf Me.dgv_EmpList.CurrentCell Is DataGridViewCheckBoxCell Then
            ' Committing on the dirty state makes CellValueChanged fire as soon as a checkbox is
            ' toggled, not only after the cell loses focus.
            Me.dgv_EmpList.CommitEdit(DataGridViewDataErrorContexts.Commit)
        End If
    End Sub

    Private Sub HeaderCheckBox_MouseClick(sender As Object, e As MouseEventArgs)
        HeaderCheckBoxClick(CType(sender, CheckBox))
    End Sub

    'KeyUp event for CheckBox control to implement when user press Space bar Key Checked or Unchecked CheckBoxes
    Private Sub HeaderCheckBox_KeyUp(sender As Object, e As KeyEventArgs)
        If e.KeyCode = System.Windows.Forms.Keys.Space Then
            HeaderCheckBoxClick(DirectCast(sender, CheckBox))
        End If
    End Sub

    'CellPainting event to locate position of checkbox in header cell
    Private Sub dgvSelectAll_CellPainting(sender As Object, e As DataGridViewCellPaintingEventArgs) Handles dgv_EmpList.CellPainting
        ' Row -1 is the header row, so the checkbox is moved back over column 0 each time that
        ' header cell is painted.
        If e.RowIndex = -1 AndAlso e.ColumnIndex = 0 Then
            ResetHeaderCheckBoxLocation(e.ColumnIndex, e.RowIndex)
        End If
    End Sub

    'Method for Reset the HeaderCheckBox Location .
    Private Sub ResetHeaderCheckBoxLocation(ColumnIndex As Integer, RowIndex As Integer)
        Dim oRectangle As System.Drawing.Rectangle = Me.dgv_EmpList.GetCellDisplayRectangle(ColumnIndex, RowIndex, True)

        Dim oPoint As New System.Drawing.Point()
        ' Integer division centres the box. For example, a cell 60 pixels wide at X 40 gives 40 +
        ' (60 - 15) \ 2 + 1 = 63.
        oPoint.X = oRectangle.Location.X + (oRectangle.Width - HeaderCheckBox.Width) \ 2 + 1
        oPoint.Y = oRectangle.Location.Y + (oRectangle.Height - HeaderCheckBox.Height) \ 2 + 1

        HeaderCheckBox.Location = oPoint
    End Sub

    Private Sub HeaderCheckBoxClick(HCheckBox As CheckBox)
        ' This is set before the loop, so the CellValueChanged events raised by the loop are
        ' ignored.
        IsHeaderCheckBoxClicked = True

        For Each Row As DataGridViewRow In dgv_EmpList.Rows
            DirectCast(Row.Cells("chk"), DataGridViewCheckBoxCell).Value = HCheckBox.Checked
        Next

        ' RefreshEdit shows the new value in a cell that is being edited.
        Me.dgv_EmpList.RefreshEdit()
        TotalCheckedCheckBoxes = IIf(HCheckBox.Checked, TotalCheckBoxes, 0)

        IsHeaderCheckBoxClicked = False
    End Sub

    Private Sub RowCheckBoxClick(RCheckBox As DataGridViewCheckBoxCell)
        If RCheckBox IsNot Nothing Then
            ' DBNull counts as unchecked. True converts to -1, which is non-zero.
            Dim IsChecked As Integer = IIf(IsDBNull(RCheckBox.Value), 0, RCheckBox.Value)
            '0 unchecked, otherwise checked
            If IsChecked <> 0 AndAlso TotalCheckedCheckBoxes < TotalCheckBoxes Then
                TotalCheckedCheckBoxes += 1
            ElseIf TotalCheckedCheckBoxes > 0 Then
                TotalCheckedCheckBoxes -= 1
            End If

            If TotalCheckedCheckBoxes < TotalCheckBoxes Then
                HeaderCheckBox.Checked = False
            ElseIf TotalCheckedCheckBoxes = TotalCheckBoxes Then
                HeaderCheckBox.Checked = True
            End If
        End If
    End Sub

End Class
