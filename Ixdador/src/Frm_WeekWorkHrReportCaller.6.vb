' Event handlers and export routines for a form that picks employees and a date range for a
' work-hours report. Each master grid (grade, shift group, shift, employee) shares the single
' field strFieldNm: entering a cell stores its column name, and typing in that grid's search box
' or grid then filters on that column through Search_Master_TextChanged. FillDate must run before
' the date pickers are used, because dtp_From_ValueChanged clamps against the Max_Date it stores.
' The export routines write the passed DataTable to a CSV or an Excel file named after the From
' date, under a "Work Hrs" folder of the application path.
Imports BCLEFM
Imports m_Variable
Imports System.IO
Imports Microsoft.Office.Interop
Imports System.Reflection

Partial Public Class frm_WeekWorkHrReportCaller
    Inherits System.Windows.Forms.Form

#Region "EVENTS"

    Private Sub dgv_Grade_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv_Grade.CellEnter
        Try
            ' blnLoad suppresses the handler while the form is filling, when CellEnter fires
            ' before the grids are ready for searching.
            If blnLoad Then Exit Sub
            ' strFieldNm is shared by every grid, so the column last entered in any grid decides
            ' which field the next search uses.
            strFieldNm = dgv_Grade.Columns(e.ColumnIndex).Name
            Lbl_SearchGrade.Text = "Search " & dgv_Grade.Columns(e.ColumnIndex).HeaderText
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub dgv_Grade_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles dgv_Grade.KeyPress
        Try
            ' Typing into the grid is forwarded to the grade search box, so the user can search
            ' without first moving focus to the text box.
            Data_Grid_KeyPress(txt_SearchGrade, e.KeyChar)
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub txt_SearchShiftGroup_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_SearchShiftGroup.TextChanged
        Try
            ' The search uses whatever column strFieldNm holds, so the user is expected to have
            ' entered a cell of dgv_ShiftGroup first.
            Search_Master_TextChanged(Dt_ShiftGroup, dgv_ShiftGroup, strFieldNm, txt_SearchShiftGroup, Dt_SearchShiftGroup)
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub dgv_ShiftGroup_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv_ShiftGroup.CellEnter
        Try
            If blnLoad Then Exit Sub
            strFieldNm = dgv_ShiftGroup.Columns(e.ColumnIndex).Name
            Lbl_SearchShiftGrp.Text = "Search " & dgv_ShiftGroup.Columns(e.ColumnIndex).HeaderText
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub dgv_ShiftGroup_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles dgv_ShiftGroup.KeyPress
        Try
            Data_Grid_KeyPress(txt_SearchShiftGroup, e.KeyChar)
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub txt_SearchShift_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_SearchShift.TextChanged
        Try
            Search_Master_TextChanged(Dt_ShiftMst, dgv_Shift, strFieldNm, txt_SearchShift, Dt_SearchShiftMst)
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub dgv_Shift_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv_Shift.CellEnter
        Try
            If blnLoad Then Exit Sub
            strFieldNm = dgv_Shift.Columns(e.ColumnIndex).Name
            ' strFieldNm is updated for every column, but the search label changes only for column
            ' indexes 1 and 4, so on other columns the label still names the last of those two.
            If e.ColumnIndex = 1 Or e.ColumnIndex = 4 Then
                lbl_SearchShift.Text = "Search " & dgv_Shift.Columns(e.ColumnIndex).HeaderText
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub dgv_Shift_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles dgv_Shift.KeyPress
        Try
            Data_Grid_KeyPress(txt_SearchShift, e.KeyChar)
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub txt_Search_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_Search.TextChanged
        Try
            If dgv_EmpList.RowCount > 0 Then
                ' When the current cell is in the first column, text changes do not trigger a
                ' search.
                If dgv_EmpList.CurrentCell.ColumnIndex = 0 Then
                    Exit Sub
                End If
            End If

            ' Dt_EmpList is passed both as the source table and as the search result table, unlike
            ' the other grids, which use a separate Dt_Search table.
            Search_Master_TextChanged(Dt_EmpList, dgv_EmpList, strFieldNm, txt_Search, Dt_EmpList)
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub dgv_EmpList_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv_EmpList.CellEnter
        Try
            If blnLoad Then Exit Sub
            strFieldNm = dgv_EmpList.Columns(e.ColumnIndex).Name
            lbl_Search.Text = "Search " & dgv_EmpList.Columns(e.ColumnIndex).HeaderText
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub dgv_EmpList_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles dgv_EmpList.KeyPress
        Try
            If dgv_EmpList.RowCount > 0 Then
                ' Keys typed while the first column is current are not forwarded to the search
                ' box.
                If dgv_EmpList.CurrentCell.ColumnIndex = 0 Then
                    Exit Sub
                End If
            End If

            ' A space typed while the search box is empty is dropped, so a search never starts
            ' with a leading space.
            If txt_Search.Text.Length = 0 And e.KeyChar = Chr(Keys.Space) Then Exit Sub
            Data_Grid_KeyPress(txt_Search, e.KeyChar)

        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Reads the earliest and latest dates available for caller and keeps them in Min_Date and
    ''' Max_Date, which dtp_From_ValueChanged later uses to clamp the Till date.
    ''' </summary>
    Private Sub FillDate(ByVal caller As Integer)
        Using objDacess As New TORMENEXDevice(m_Variable.G_ConString, caller, "SQL")
            Min_Date = objDacess.GetMax_MinDate(caller, "MIN", "SQL")
            Max_Date = objDacess.GetMax_MinDate(caller, "MAX", "SQL")
            ' Only the date part is applied, so both pickers accept any day from Min_Date's day
            ' through Max_Date's day.
            dtp_From.MinDate = Min_Date.Date
            dtp_From.MaxDate = Max_Date.Date
            dtp_Till.MinDate = Min_Date.Date
            dtp_Till.MaxDate = Max_Date.Date
        End Using

    End Sub

    Private Sub btn_ClearComp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_ClearComp.Click
        txt_SearchComp.Text = String.Empty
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
            If blnLoad Then Exit Sub
            ' Changing the branch re-filters the employee list at once; during load this is
            ' skipped.
            Filter_EmployeeList()
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub dgv_EmpList_CurrentCellDirtyStateChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dgv_EmpList.CurrentCellDirtyStateChanged
        Try
            If blnLoad Or blnCheckAll Then Exit Sub

            If TypeOf dgv_EmpList.CurrentCell Is DataGridViewCheckBoxCell Then
                ' Committing the check box edit right away makes CellValueChanged fire as soon as
                ' the box is clicked instead of only after the cell loses focus.
                dgv_EmpList.CommitEdit(DataGridViewDataErrorContexts.Commit)
            End If

        Catch ex As Exception
            ShowErrorMessage(ex)

        End Try
    End Sub

    Private Sub dgv_EmpList_CellValueChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv_EmpList.CellValueChanged
        Try
            ' blnCheckAll skips this handler while the boxes are being changed in bulk, so each
            ' row does not commit separately.
            If blnLoad Or blnCheckAll Then Exit Sub

            If TypeOf dgv_EmpList.CurrentCell Is DataGridViewCheckBoxCell Then
                dgv_EmpList.CommitEdit(DataGridViewDataErrorContexts.Commit)
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)

        End Try
    End Sub

    Private Sub dgv_EmpList_ColumnHeaderMouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles dgv_EmpList.ColumnHeaderMouseClick
        Try
            ' Clicking the header of column 1 sorts by the row_num column; blnSort alternates the
            ' direction, so True gives ascending and then becomes False, giving descending on the
            ' next click.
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

    Private Sub chk_AllTabs_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk_AllTabs.CheckedChanged
        Try
            If blnLoad Then Exit Sub
            If chk_AllTabs.Checked = True Then
                ' The page list is cleared and rebuilt so the tabs always appear in this fixed
                ' order; removed pages remain in their fields, so they can be added back.
                TC_Filteration.TabPages.Clear()
                TC_Filteration.TabPages.Add(tp_Main)
                TC_Filteration.TabPages.Add(tp_Company)
                TC_Filteration.TabPages.Add(tp_Department)
                TC_Filteration.TabPages.Add(tp_Designation)
                TC_Filteration.TabPages.Add(tp_Grade)
                TC_Filteration.TabPages.Add(tp_Shift)
                TC_Filteration.TabPages.Add(tp_Employee)
            Else
                ' With the box unchecked, only the main and employee pages stay visible.
                TC_Filteration.TabPages.Clear()
                TC_Filteration.TabPages.Add(tp_Main)
                TC_Filteration.TabPages.Add(tp_Employee)
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Sub


    Private Sub dtp_From_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtp_From.ValueChanged
        Try
            ' The Till date follows From by four days, clamped to Max_Date; for example, a From on
            ' a Monday gives a Till on Friday, unless that Friday is later than Max_Date, in which
            ' case Till becomes Max_Date.
            If dtp_From.Value.AddDays(4) > Max_Date Then
                dtp_Till.Value = Max_Date
            Else
                dtp_Till.Value = dtp_From.Value.AddDays(4)
            End If
            ' Both labels are refreshed here, because setting dtp_Till above also fires
            ' dtp_Till_ValueChanged, yet the From label changes only in this handler.
            lbl_FrmDay.Text = dtp_From.Value.ToString("dddd")
            lbl_TillDay.Text = dtp_Till.Value.ToString("dddd")

        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try

    End Sub

    Private Sub dtp_Till_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtp_Till.ValueChanged
        Try
            lbl_TillDay.Text = dtp_Till.Value.ToString("dddd")
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

#End Region

#Region "PROCEDURES"
    Private Sub ExportErrorLog(ByVal strMsg As String)

        Try
            Dim s As Integer = 0
            Dim strLogFileName As String
            Dim objFSO As StreamWriter = Nothing
            ' The log is named after the From date and opened with append set to False, so a later
            ' log for the same From date replaces the earlier one.
            strLogFileName = m_Variable.G_AplPath & "\Work Hrs\Log" & Me.dtp_From.Value.Date.ToString("yyyyMMdd") & ".txt"
            objFSO = New StreamWriter(strLogFileName, False)
            objFSO.Write(strMsg)
            objFSO.Close()
        Catch ex As Exception
            ShowErrorMessage(ex)

        End Try
    End Sub

    ''' <summary>
    ''' Builds the whole CSV text in memory, then writes it in one go to WorkHr plus the From date
    ''' in yyyyMMdd form plus .csv, replacing any earlier file of that name; the path is also stored
    ''' in strFileName.
    ''' </summary>
    Public Sub ExportToCsv(ByVal dtEmpData As DataTable)
        Try
            Dim strFields As String = ""
            Dim strValues As String = ""
            Dim intCnt As Integer = 0
            Dim intVal As Integer = 0

            Dim dtCol As DataColumn
            Dim drRow As DataRow

            strFileName = m_Variable.G_AplPath & "\Work Hrs\WorkHr" & Me.dtp_From.Value.Date.ToString("yyyyMMdd") & ".csv"
            If Directory.Exists(m_Variable.G_AplPath & "\Work Hrs") = False Then
                Directory.CreateDirectory(m_Variable.G_AplPath & "\Work Hrs")
            End If
            Dim dt As DataTable

            Dim strFile As String
            strFile = strFileName
            ' The header is fixed at five names, so it lines up with the data only when dtEmpData
            ' has those five columns in this order.
            strFields = "Emp Code,Card No,Emp Name,Shift Hrs,Work Hrs"
            strFields += Environment.NewLine.ToString

            dt = dtEmpData
            intVal = 1
            For Each drRow In dt.Rows
                intVal += 1
                intCnt = 0
                For Each dtCol In dt.Columns
                    intCnt += 1
                    ' Every value gets a comma after it, so each data line ends with a trailing
                    ' comma; a row of E1, C1, Name, 8 and 7.5 becomes "E1,C1,Name,8,7.5,".
                    strFields += drRow.Item(dtCol.ColumnName) + ","
                Next
                strFields += Environment.NewLine.ToString
            Next
            ' An extra line break after the last row leaves a blank line at the end of the file.
            strFields += Environment.NewLine.ToString
            Dim writer As TextWriter = New StreamWriter(strFile)
            If IO.File.Exists(strFile) Then
                writer.Write(strFields)
            End If
            writer.Close()

        Catch ex As Exception
            ShowErrorMessage(ex)

        End Try

    End Sub


    ''' <summary>
    ''' Writes dtEmpData to a one-sheet Excel workbook: a merged title in row 1, fixed headers in
    ''' row 2 and the data from row 3, saved as WorkHr plus the From date plus .xlsx.
    ''' </summary>
    Private Sub EmportEsicReturn(ByVal dtEmpData As DataTable)

        Try
            If Directory.Exists(m_Variable.G_AplPath & "\Work Hrs") = False Then
                Directory.CreateDirectory(m_Variable.G_AplPath & "\Work Hrs")
            End If

            Me.strFileName = m_Variable.G_AplPath & "\Work Hrs\WorkHr" & Me.dtp_From.Value.Date.ToString("yyyyMMdd") & ".xlsx"

            Dim xlApp As New Excel.Application
            Dim xlWorkBook As Excel.Workbook
            Dim xlWorkSheet As Excel.Worksheet
            xlWorkBook = xlApp.Workbooks.Add(Missing.Value)
            xlWorkSheet = xlWorkBook.ActiveSheet
            Dim dt As DataTable

            ' Sheet 3 is deleted before sheet 2 so that index 2 still refers to the second sheet
            ' when it is removed, which leaves only the first sheet.
            CType(xlApp.Sheets(3), Excel.Worksheet).Delete()
            CType(xlApp.Sheets(2), Excel.Worksheet).Delete()

            Dim dtCol As DataColumn
            Dim drRow As DataRow
            dt = dtEmpData
            Dim intCnt As Integer = 0
            Dim intVal As Integer = 0
            xlApp.Cells(1, 1) = "Emp Working Hrs. Details"
            xlApp.Cells(2, 1) = "Emp Code"
            xlApp.Cells(2, 2) = "Card No"
            xlApp.Cells(2, 3) = "Emp Name"
            xlApp.Cells(2, 4) = "Shift Hrs"
            xlApp.Cells(2, 5) = "Work Hrs"
            ' The title is merged across as many columns as dtEmpData has, while the header row
            ' always has five labels.
            xlWorkSheet.Range(xlWorkSheet.Cells(1, 1), xlWorkSheet.Cells(1, dtEmpData.Columns.Count)).HorizontalAlignment = Excel.XlHAlign.xlHAlignCenter
            xlWorkSheet.Range(xlWorkSheet.Cells(1, 1), xlWorkSheet.Cells(1, dtEmpData.Columns.Count)).VerticalAlignment = Excel.XlVAlign.xlVAlignBottom
            xlWorkSheet.Range(xlWorkSheet.Cells(1, 1), xlWorkSheet.Cells(1, dtEmpData.Columns.Count)).Merge()

            ' Rows 1 and 2 swap font and fill color indexes 1 and 2, so the title and the header
            ' row show opposite colors; the width of 30 set here is later replaced by AutoFit.
            For i = 1 To 5
                For K = 1 To 2
                    xlApp.Cells(K, i).EntireRow.Font.Bold = True
                    xlApp.Cells(K, i).VerticalAlignment = 1
                    If K = 1 Then
                        xlApp.Cells(K, i).Font.colorindex = 1
                        xlApp.Cells(K, i).Interior.ColorIndex = 2
                    Else
                        xlApp.Cells(K, i).Font.colorindex = 2
                        xlApp.Cells(K, i).Interior.ColorIndex = 1
                    End If
                    xlApp.Cells(K, i).WrapText = True
                    xlApp.Cells(K, i).EntireColumn.ColumnWidth = 30
                Next
            Next
            ' intVal starts at 1 and is incremented before use, and cells are written at intVal +
            ' 1, so the first data row lands on sheet row 3, just under the headers.
            intVal = 1
            For Each drRow In dt.Rows
                intVal += 1
                intCnt = 0
                For Each dtCol In dt.Columns
                    intCnt += 1
                    xlApp.Cells(intVal + 1, intCnt) = drRow.Item(dtCol.ColumnName)
                    ' Each data cell gets its own thin border, so the table is outlined cell by
                    ' cell.
                    xlWorkSheet.Range(xlWorkSheet.Cells(intVal + 1, intCnt), xlWorkSheet.Cells(intVal + 1, intCnt)).BorderAround(Excel.XlLineStyle.xlContinuous, Excel.XlBorderWeight.xlThin, Excel.XlColorIndex.xlColorIndexAutomatic)
                Next
            Next

            xlWorkSheet.Columns.AutoFit()

            ' Any existing file at the path is deleted first, so SaveAs never finds a file already
            ' there.
            If (System.IO.File.Exists(strFileName)) Then
                System.IO.File.Delete(strFileName)
            End If
            xlWorkBook.SaveAs(strFileName, , , , , , Excel.XlSaveAsAccessMode.xlNoChange)
            xlWorkBook.Close()

            ' References are released from worksheet up to the application, children before the
            ' object that owns them.
            releaseObject(xlWorkSheet)
            releaseObject(xlWorkBook)
            releaseObject(xlApp)

        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try


    End Sub

    ''' <summary>
    ''' Releases one COM reference; GC.Collect in Finally runs whether or not the release throws.
    ''' </summary>
    Private Sub releaseObject(ByVal obj As Object)
        Try
            System.Runtime.InteropServices.Marshal.ReleaseComObject(obj)
            obj = Nothing
        Catch ex As Exception
            obj = Nothing
        Finally
            GC.Collect()
        End Try
    End Sub

#End Region

End Class
