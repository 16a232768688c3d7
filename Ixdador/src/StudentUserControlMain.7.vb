Partial Public Class StudentUserControlMain
    Inherits System.Windows.Forms.UserControl

#Region " Search "

    ''' <summary>
    ''' Narrows the grid to the rows whose column last entered (strFieldNm) starts with the text,
    ''' within the rows the filter combos leave; an empty text shows those rows again.
    ''' </summary>
    Private Sub txt_Search_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_Search.TextChanged
        Try
            ' Refiltering can move the current cell to the first column; it is put back on the
            ' searched column of the first row, which also selects that row's record.
            If DgvMain.CurrentCell IsNot Nothing Then vCurCelId = DgvMain.CurrentCell.ColumnIndex
            Search_Master_TextChanged(DgvMain.DataSource, DgvMain, strFieldNm, txt_Search, Dt_Record)
            If DgvMain.RowCount > 0 Then DgvMain.CurrentCell = DgvMain(vCurCelId, 0)
            lbl_TotalRecord.Text = CStr(DgvMain.RowCount)
            lbl_TotalRecord.Refresh()
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' The arrow keys move the grid's current cell, and so the searched column.
    ''' </summary>
    Private Sub txt_Search_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txt_Search.KeyDown
        Try
            If e.KeyCode = Keys.Up Or e.KeyCode = Keys.Down Or e.KeyCode = Keys.Left Or e.KeyCode = Keys.Right Then
                GridCol_TextSerch(txt_Search, DgvMain, e)
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub DgvMain_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles DgvMain.KeyPress
        Try
            Data_Grid_KeyPress(txt_Search, e.KeyChar)
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub btn_Clear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Clear.Click
        txt_Search.Text = String.Empty
    End Sub

#End Region

#Region " Grid "

    ''' <summary>
    ''' The Employee Code header sorts on row_num, which orders numeric codes as numbers; each
    ''' click turns the order round.
    ''' </summary>
    Private Sub DgvMain_ColumnHeaderMouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles DgvMain.ColumnHeaderMouseClick
        Try
            If DgvMain.Columns(e.ColumnIndex).HeaderText.ToUpper = "EMPLOYEE CODE" Then
                If blnSort Then
                    DgvMain.Sort(DgvMain.Columns("row_num"), System.ComponentModel.ListSortDirection.Ascending)
                    blnSort = False
                Else
                    DgvMain.Sort(DgvMain.Columns("row_num"), System.ComponentModel.ListSortDirection.Descending)
                    blnSort = True
                End If
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' The Batch list's subject links: Assign Subjects lays out the batch's subjects by weekday,
    ''' View Subjects shows them on the batch's calendar.
    ''' </summary>
    Private Sub DgvMain_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DgvMain.CellClick
        Try
            If strFrmTag.ToUpper <> "BATCHMST" Or e.RowIndex < 0 Or e.ColumnIndex < 0 Then Exit Sub
            Dim strColumn As String = DgvMain.Columns(e.ColumnIndex).Name
            If strColumn <> "assign" And strColumn <> "view_Subjects" Then Exit Sub
            Filter_Record()
            Dim objAssign As New frmAssignBatchSubjetcs(IIf(strColumn = "assign", "NEW", "MODIFY"), DgvMain.Columns(e.ColumnIndex).HeaderText, intMaster_Id, Dt_Filter_Record, strDbtype)
            objAssign.intBatchId = intMaster_Id
            objAssign.batchname = CStr(DgvMain("Batch_Name", e.RowIndex).Value)
            objAssign.dtStartDate = CDate(DgvMain("start_date", e.RowIndex).Value)
            objAssign.dtEndDate = CDate(DgvMain("end_date", e.RowIndex).Value)
            objAssign.ShowInTaskbar = False
            objAssign.ShowDialog()
            DgvMain.Focus()
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

#End Region

#Region " Buttons and Menu "

    Private Sub btn_Export_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Export.Click
        Try
            ExportData_FromGrid(DgvMain, strFrmHdr, lbl_proPer, pro_Export, pnl_Export)
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub ExportToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ExportToolStripMenuItem.Click
        btn_Export_Click(sender, e)
    End Sub

    Private Sub RefreshToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles RefreshToolStripMenuItem.Click
        Fill_MasterGrid()
        Filter_MasterGrid()
        DgvMain.Focus()
    End Sub

    ''' <summary>
    ''' Device list: ticks or clears every device.
    ''' </summary>
    Private Sub chk_AllDev_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk_AllDev.CheckedChanged
        Try
            For Each drDevice As DataRow In objMasterDataSet.Tables("Device").Rows
                drDevice("chk") = chk_AllDev.Checked
            Next
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

#End Region

End Class
