Imports System.Data.OleDb
Imports System.Drawing.Printing
Imports Microsoft
Imports Excel = Microsoft.Office.Interop.Excel
Imports System.Runtime.InteropServices
Imports System.Drawing

Partial Public Class frm_ReportCaller
    Inherits System.Windows.Forms.Form

#Region "Select All"

    '**** This method will add checkbox in header of gridView
    Private Sub AddHeaderCheckBox()

        HeaderCheckBox = New CheckBox()
        ' The centring in ResetHeaderCheckBoxLocation uses this size.
        HeaderCheckBox.Size = New Size(15, 15)
        ' As a child of the grid, its Location uses grid client coordinates, the same ones
        ' GetCellDisplayRectangle returns.
        dgv_EmpList.Controls.Add(HeaderCheckBox)
        ' The header starts out checked.
        HeaderCheckBox.Checked = True

    End Sub

    '**** This method represents the CellValueChanged Events of the grid.
    '**** As soon as row level checkbox is checked / unchecked, event will fire
    Private Sub dgvSelectAll_CellValueChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv_EmpList.CellValueChanged
        ' While this flag is set, row value changes are not passed to RowCheckBoxClick. This keeps
        ' a header-driven change to many rows from being handled again row by row.
        If Not IsHeaderCheckBoxClicked Then

            ' This assumes the changed cell is a checkbox cell. A value change in any other column
            ' type would fail this cast.
            RowCheckBoxClick(CType(dgv_EmpList(e.ColumnIndex, e.RowIndex), DataGridViewCheckBoxCell))

        End If
    End Sub

    '**** This method is to handle the current cell dirty state in a Checkbox column
    '**** To fire the CellValue Changed event soon as the check box is checked / unchecked
    '**** Otherwise cellValuechanged event wont fire as the checkbox state is changed
    Private Sub dgvSelectAll_CurrentCellDirtyStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgv_EmpList.CurrentCellDirtyStateChanged
        If TypeOf dgv_EmpList.CurrentCell Is DataGridViewCheckBoxCell Then
            ' A checkbox cell keeps its new state as an uncommitted edit until the cell loses
            ' focus, so the change is committed here to make CellValueChanged fire on the click
            ' itself. Other cell types are left to commit normally.
            dgv_EmpList.CommitEdit(DataGridViewDataErrorContexts.Commit)
        End If

    End Sub

    '**** This method handles the click event on the Header check box
    Private Sub HeaderCheckBox_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        HeaderCheckBoxClick(DirectCast(sender, CheckBox))

    End Sub

    'Below method is added into an event, which will trigger if we press space key after tabbing to header checkbox
    '*** Else if we use above method for both MouseClick and Key press events then the header checkbox click event is triggering twice.
    Private Sub HeaderCheckBox_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        If e.KeyCode = Keys.Space Then
            HeaderCheckBoxClick(DirectCast(sender, CheckBox))
        End If

    End Sub

    '** This method will be triggered when gridview is painted
    '** So depending on the column and location of the header and the header box will be set
    Private Sub dgvSelectAll_CellPainting(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellPaintingEventArgs) Handles dgv_EmpList.CellPainting
        ' RowIndex -1 is the header row. The box is repositioned on every repaint of the first
        ' column's header, so it follows scrolling and column resizing.
        If e.RowIndex = -1 AndAlso e.ColumnIndex = 0 Then
            ResetHeaderCheckBoxLocation(e.ColumnIndex, e.RowIndex)
        End If

    End Sub


    '*****This Method sets the location of the Header Checkbox

    Private Sub ResetHeaderCheckBoxLocation(ByVal ColumnIndex As Integer, ByVal RowIndex As Integer)
        ' Passing True returns only the visible part of the cell. When the first column is partly
        ' scrolled out, the box is centred in what remains visible.
        Dim oRectangle As Rectangle = dgv_EmpList.GetCellDisplayRectangle(ColumnIndex, RowIndex, True)

        'Setting the location of the CheckBox Inside the Header Cell
        Dim oPoint As Point = New Point()
        ' Integer division centres the box, then one pixel is added. For a header cell at X=0, 40
        ' wide and 24 high, X = 0 + (40-15)\2 + 1 = 13 and Y = (24-15)\2 + 1 = 5.
        oPoint.X = oRectangle.Location.X + (oRectangle.Width - HeaderCheckBox.Width) \ 2 + 1
        oPoint.Y = oRectangle.Location.Y + (oRectangle.Height - HeaderCheckBox.Height) \ 2 + 1

        HeaderCheckBox.Location = oPoint
    End Sub


#End Region

End Class
