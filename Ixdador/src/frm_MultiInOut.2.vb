' Sets up a multi-employee report form: the load handler bounds the date pickers by the earliest
' and latest dates from the data source, fills the grids and combos, and wires up a custom border
' paint and a select-all checkbox floated over the employee grid's first header cell. Header and
' row checkboxes stay in step through a shared count of checked rows against the row total. The
' IsHeaderCheckBoxClicked flag stops per-row handling while the header sets every row at once.
' Dragging the header panel moves the window.
Imports System.Windows.Forms.DataGridViewColumn
Imports System.Drawing.Drawing2D
Imports System.Drawing.Printing

Partial Public Class frm_MultiInOut
    Inherits System.Windows.Forms.Form

    Private WithEvents ShapeContainer1 As Microsoft.VisualBasic.PowerPacks.ShapeContainer
    Private WithEvents LineShape1 As Microsoft.VisualBasic.PowerPacks.LineShape
    Private WithEvents ShapeContainer2 As Microsoft.VisualBasic.PowerPacks.ShapeContainer
    Private WithEvents Line_Rect1 As Microsoft.VisualBasic.PowerPacks.LineShape
    Private WithEvents Rectangle_1 As Microsoft.VisualBasic.PowerPacks.RectangleShape
    Private WithEvents RectangleShape1 As Microsoft.VisualBasic.PowerPacks.RectangleShape

    ''' <summary>
    ''' Adding the box to the grid's Controls puts its position in grid coordinates and draws it
    ''' over the header; Load attaches its handlers only after this runs.
    ''' </summary>
    Private Sub AddHeaderCheckBox()
        HeaderCheckBox = New CheckBox()
        HeaderCheckBox.Size = New Size(15, 15)
        dgv_EmpList.Controls.Add(HeaderCheckBox)
        HeaderCheckBox.Checked = True
    End Sub

    Private Sub dgvSelectAll_CellValueChanged(ByVal sender As Object, _
ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) _
Handles dgv_EmpList.CellValueChanged
        ' While HeaderCheckBoxClick writes every row, the flag skips this so the count it sets at
        ' the end is not also changed once per row.
        If Not IsHeaderCheckBoxClicked Then RowCheckBoxClick(DirectCast(dgv_EmpList.Item(e.ColumnIndex, e.RowIndex), DataGridViewCheckBoxCell))
    End Sub

    ''' <summary>
    ''' A checkbox edit otherwise stays pending until the cell loses focus; committing at once makes
    ''' CellValueChanged fire on each click, so the count updates immediately.
    ''' </summary>
    Private Sub dgvSelectAll_CurrentCellDirtyStateChanged(ByVal sender As Object, _
            ByVal e As System.EventArgs) Handles dgv_EmpList.CurrentCellDirtyStateChanged
        '// End of the current cell edit and commiting the changes
        If TypeOf dgv_EmpList.CurrentCell Is DataGridViewCheckBoxCell Then _
        dgv_EmpList.CommitEdit(DataGridViewDataErrorContexts.Commit)
    End Sub

    Private Sub HeaderCheckBox_MouseClick(ByVal sender As Object, _
ByVal e As System.Windows.Forms.MouseEventArgs)
        HeaderCheckBoxClick(DirectCast(sender, CheckBox))
    End Sub

    Private Sub HeaderCheckBox_KeyUp(ByVal sender As Object, _
   ByVal e As System.Windows.Forms.KeyEventArgs)
        If e.KeyCode = Keys.Space Then HeaderCheckBoxClick(DirectCast(sender, CheckBox))
    End Sub

    Private Sub dgvSelectAll_CellPainting(ByVal sender As Object, _
    ByVal e As System.Windows.Forms.DataGridViewCellPaintingEventArgs) Handles dgv_EmpList.CellPainting
        ' Row index -1 is the header row; re-placing the box on each paint of that cell keeps it
        ' aligned after column resizing or scrolling.
        If e.RowIndex = -1 AndAlso e.ColumnIndex = 0 Then ResetHeaderCheckBoxLocation(e.ColumnIndex, e.RowIndex)
    End Sub

    Private Sub ResetHeaderCheckBoxLocation(ByVal ColumnIndex As Integer, ByVal RowIndex As Integer)
        '// Getting the location of header cell
        Dim oRectangle As Rectangle = dgv_EmpList.GetCellDisplayRectangle(ColumnIndex, RowIndex, True)

        '// Setting the location of check box
        Dim oPoint As New Point()
        ' Integer division centres the box, e.g. a 60-pixel-wide cell and 15-pixel box give
        ' (60-15)\2+1 = 23 pixels from the cell's left edge.
        oPoint.X = oRectangle.Location.X + (oRectangle.Width - HeaderCheckBox.Width) \ 2 + 1
        oPoint.Y = oRectangle.Location.Y + (oRectangle.Height - HeaderCheckBox.Height) \ 2 + 1
        HeaderCheckBox.Location = oPoint
    End Sub

    Private Sub HeaderCheckBoxClick(ByVal HCheckBox As CheckBox)
        IsHeaderCheckBoxClicked = True

        For Each Row As DataGridViewRow In dgv_EmpList.Rows
            DirectCast(Row.Cells("chk"), DataGridViewCheckBoxCell).Value = HCheckBox.Checked
        Next

        dgv_EmpList.RefreshEdit()                             '// Refresh CheckBoxes value
        ' The count is set outright to the total or zero because the row handler was skipped for
        ' each row changed above.
        TotalCheckedCheckBoxes = CInt(IIf(HCheckBox.Checked, TotalCheckBoxes, 0))
        IsHeaderCheckBoxClicked = False
    End Sub

    Private Sub RowCheckBoxClick(ByVal RCheckBox As DataGridViewCheckBoxCell)
        If RCheckBox IsNot Nothing Then
            ' DBNull reads as unchecked and any non-zero value as checked; the guards keep the
            ' count between 0 and TotalCheckBoxes. With 5 rows all checked, unchecking one gives 4
            ' and clears the header; rechecking gives 5 and sets it again.
            Dim Checked As Integer = CInt(IIf(IsDBNull(RCheckBox.Value), 0, RCheckBox.Value))
            '// Logic to identify the current status of the selected checkbox of Row
            If Checked <> 0 AndAlso TotalCheckedCheckBoxes < TotalCheckBoxes Then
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

    Private Sub BorderPaint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs)
        Dim cntrl As Control = DirectCast(sender, Control)
        ' Only the form's own paint draws the outline, at Width-1 and Height-1 so the one-pixel
        ' right and bottom edges fall inside the drawn area.
        If cntrl.Name = Me.Name Then
            Using borderPen As New Pen(Color.Blue)
                e.Graphics.DrawRectangle(borderPen, New Rectangle(0, 0, Me.Width - 1, Me.Height - 1))
            End Using
        End If
        GC.Collect()
    End Sub

    ''' <summary>
    ''' Hooked to Resize so the whole form repaints and the border is drawn at the new size.
    ''' </summary>
    Private Sub Invalidate(ByVal sender As Object, ByVal e As System.EventArgs)
        MyBase.Invalidate()
    End Sub

    Private Sub pnl_Header_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles pnl_Header.MouseDown
        ' Releasing capture and sending a non-client button-down with the caption hit code lets
        ' Windows drag the form as if by its title bar.
        ReleaseCapture()
        SendMessage(Me.Handle, WM_NCLBUTTONDOWN, HT_CAPTION, 0)
        Return
    End Sub

    Private Sub frm_ReportCaller_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Dim TempDt As Date
            blnLoad = True
            Lbl_Header.Text = strHeaderName
            ddl_Branch.DropDownStyle = CustomComboBox.CustomDropDownStyle.DropDownList
            ' Pages are cleared and re-added so their order is fixed here.
            TC_Filteration.TabPages.Clear()
            TC_Filteration.TabPages.Add(tp_Main)
            TC_Filteration.TabPages.Add(tp_Company)
            TC_Filteration.TabPages.Add(tp_Department)
            TC_Filteration.TabPages.Add(tp_Designation)
            TC_Filteration.TabPages.Add(tp_Grade)
            TC_Filteration.TabPages.Add(tp_Shift)
            TC_Filteration.TabPages.Add(tp_Employee)
            Using objDevice As New BCLEFM.TORMENEXDevice(m_Variable.G_ConString, Caller, strDbType)
                Min_Date = objDevice.GetMax_MinDate(26, "MIN", strDbType)
                Max_Date = objDevice.GetMax_MinDate(26, "MAX", strDbType)
                ' Both bounds snap to the first of their month, keeping hour and minute and
                ' dropping seconds, e.g. 17th at 10:45:30 becomes the 1st at 10:45:00.
                TempDt = New Date(Min_Date.Year, Min_Date.Month, 1, Min_Date.Hour, Min_Date.Minute, 0)
                Min_Date = TempDt
                TempDt = New Date(Max_Date.Year, Max_Date.Month, 1, Max_Date.Hour, Max_Date.Minute, 0)
                Max_Date = TempDt
                Max_Date = Custom_Date(Max_Date, "M", "F")
                ' The pickers are bounded only when the earliest date is after 1 Jan 1900; their
                ' maximum runs to 23:59 so the whole last day can be chosen.
                If Min_Date.Date > "01/01/1900" Then
                    dtp_From.MinDate = Min_Date
                    dtp_From.MaxDate = Max_Date.Date.AddHours(23).AddMinutes(59).AddSeconds(0)
                    dtp_Till.MinDate = Min_Date
                    dtp_Till.MaxDate = Max_Date.Date.AddHours(23).AddMinutes(59).AddSeconds(0)
                End If
            End Using
            Call Fill_AllGrid()
            Call Fill_AllCombo()
            Fill_GridEmployee()
            Rectangle_1.Visible = True
            Lbl_Rect1.Visible = True
            Lbl_Rect1.Text = "Punch Report"
            Line_Rect1.Visible = True
            ' Default range runs from 09:00 on the From date to 23:59 on the Till date.
            dtp_From.Value = dtp_From.Value.Date.AddHours(9).AddMinutes(0).AddSeconds(0)
            dtp_Till.Value = dtp_Till.Value.Date.AddHours(23).AddMinutes(59).AddSeconds(0)
            AddHandler Me.Paint, New Windows.Forms.PaintEventHandler(AddressOf BorderPaint)
            AddHandler Me.Resize, New System.EventHandler(AddressOf Invalidate)
            AddHeaderCheckBox()
            AddHandler HeaderCheckBox.KeyUp, New KeyEventHandler(AddressOf HeaderCheckBox_KeyUp)
            AddHandler HeaderCheckBox.MouseClick, New MouseEventHandler(AddressOf HeaderCheckBox_MouseClick)

            blnLoad = False
            chk_AllEmp.Checked = False
            ' The total is read after Fill_GridEmployee so it matches the rows just loaded, and
            ' the checked count starts at zero.
            TotalCheckBoxes = dgv_EmpList.RowCount
            TotalCheckedCheckBoxes = 0

            ' Setting False first makes this a real change to True even if the box was already
            ' checked.
            chk_AllEmp.Checked = True
            chk_AllEmp.Visible = False
        Catch ex As Exception
            ' Any failure skips the remaining load steps and is only reported.
            ShowErrorMessage(ex)
        End Try
    End Sub
End Class
