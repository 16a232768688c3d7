Imports System.Data.SqlClient
Imports System.Globalization
Imports System.Management
Imports System.Reflection
Imports Microsoft.Office.Interop
''' <summary>
''' Helpers shared by the forms and user controls: messages, field checks, grid search, the
''' selected-employee table, the audit log and the Excel export.
''' </summary>
Module ModGeneral

#Region "Messages"

    ''' <summary>
    ''' Shows the exception's message to the user; the caller carries on after it is closed.
    ''' </summary>
    Public Sub ShowErrorMessage(ByVal ex As Exception)
        MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
    End Sub

    Public Function GetCaption(ByVal enmCaption As Caption) As String
        Select Case enmCaption
            Case Caption.Save
                Return "Save"
            Case Caption.Update
                Return "Update"
            Case Caption.Delete
                Return "Delete"
            Case Caption.Close
                Return "Close"
            Case Else
                Return "Require"
        End Select
    End Function

    ''' <summary>
    ''' The question asked before the action; callers go on when the answer is Yes.
    ''' </summary>
    Public Function ConfirmationMessage(ByVal enmMessage As MessageBoxMessage) As String
        Select Case enmMessage
            Case MessageBoxMessage.Save
                Return "Do you want to save the record?"
            Case MessageBoxMessage.Update
                Return "Do you want to update the record?"
            Case MessageBoxMessage.Delete
                Return "Do you want to delete the record?"
            Case Else
                Return "Do you want to close?"
        End Select
    End Function

    Public Function ResultMessage(ByVal enmMessage As MessageBoxMessage) As String
        Select Case enmMessage
            Case MessageBoxMessage.Save
                Return "Record saved successfully."
            Case MessageBoxMessage.Update
                Return "Record updated successfully."
            Case MessageBoxMessage.Delete
                Return "Record deleted successfully."
            Case Else
                Return "Closed successfully."
        End Select
    End Function

#End Region

#Region "Field checks"

    ''' <summary>
    ''' Returns False for an empty field: the message is shown, set on the error provider and the
    ''' field gets the focus. A filled field clears its error and returns True.
    ''' </summary>
    Public Function IsFieldFilled(ByVal ctrlField As Control, ByVal ep As ErrorProvider, ByVal strMessage As String, ByVal strCaption As String) As Boolean
        If ctrlField.Text.Trim.Length = 0 Then
            ep.SetError(ctrlField, strMessage)
            MessageBox.Show(strMessage, strCaption, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            ctrlField.Focus()
            Return False
        End If
        ep.SetError(ctrlField, "")
        Return True
    End Function

    ''' <summary>
    ''' The address rule of frm_WeekWorkHrReportCaller.ValidateEmail. An invalid address shows
    ''' strMessage (a standard text when it is empty), focuses the field and returns False.
    ''' </summary>
    Public Function ValidateEmail(ByVal ctrlEmail As Control, ByVal strMessage As String) As Boolean
        Dim strPattern As String = "^[a-zA-Z][\w\.-]*[a-zA-Z0-9]@[a-zA-Z0-9][\w\.-]*[a-zA-Z0-9]\.[a-zA-Z][a-zA-Z\.]*[a-zA-Z]$"
        If System.Text.RegularExpressions.Regex.IsMatch(ctrlEmail.Text.Trim, strPattern) Then
            Return True
        End If
        If strMessage.Length = 0 Then strMessage = "Please enter a valid Email Id !"
        MessageBox.Show(strMessage, "Invalid Email", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        ctrlEmail.Focus()
        Return False
    End Function

#End Region

#Region "Form controls"

    ''' <summary>
    ''' Makes the form read-only: every text box, combo, date picker, check box and radio button
    ''' inside it, at any depth, is disabled. Buttons, labels and grids are left as they are.
    ''' </summary>
    Public Sub Enable_False(ByVal ctrlParent As Control)
        SetInputsEnabled(ctrlParent, False)
    End Sub

    Public Sub Enable_true(ByVal ctrlParent As Control)
        SetInputsEnabled(ctrlParent, True)
    End Sub

    Private Sub SetInputsEnabled(ByVal ctrlParent As Control, ByVal blnEnabled As Boolean)
        For Each ctrl As Control In ctrlParent.Controls
            If IsInputControl(ctrl) Then
                ctrl.Enabled = blnEnabled
            ElseIf ctrl.HasChildren And Not TypeOf ctrl Is DataGridView Then
                SetInputsEnabled(ctrl, blnEnabled)
            End If
        Next
    End Sub

    ''' <summary>
    ''' Empties the same input controls for a new record: text cleared, no combo item selected,
    ''' check boxes unticked.
    ''' </summary>
    Public Sub Clear_Control(ByVal ctrlParent As Control)
        For Each ctrl As Control In ctrlParent.Controls
            If TypeOf ctrl Is TextBoxBase Then
                ctrl.Text = ""
            ElseIf TypeOf ctrl Is ComboBox Then
                CType(ctrl, ComboBox).SelectedIndex = -1
            ElseIf TypeOf ctrl Is CheckBox Then
                CType(ctrl, CheckBox).Checked = False
            ElseIf ctrl.HasChildren And Not TypeOf ctrl Is DataGridView Then
                Clear_Control(ctrl)
            End If
        Next
    End Sub

    Private Function IsInputControl(ByVal ctrl As Control) As Boolean
        Return TypeOf ctrl Is TextBoxBase Or TypeOf ctrl Is ComboBox Or TypeOf ctrl Is DateTimePicker Or TypeOf ctrl Is CheckBox Or TypeOf ctrl Is RadioButton
    End Function

    ''' <summary>
    ''' Screens closing back to the home panel clear the flags of the menu screen that was open.
    ''' </summary>
    Public Sub Reset_MenuVariable(ByVal blnReset As Boolean)
        If blnReset Then
            blnHome = False
            blnAttProcess = False
            blnDownload = False
            blnEmpWisePunch = False
            blnDateWisePunch = False
            blnEmpMaster = False
            blnGroup = False
        End If
    End Sub

#End Region

#Region "Grid search"

    ''' <summary>
    ''' Narrows the rows of dtMaster (the table the grid shows) to those whose strFieldNm column
    ''' starts with the search text, as the forms' own search boxes do, within the filter the
    ''' screen has set on the table (branch, class...); an empty text gives the screen's filter
    ''' back. The rows stay in dtMaster, so ticks made in the grid survive a search. dtSearch is
    ''' the copy the form keeps of the loaded rows. Nothing is filtered until a cell has named the
    ''' column.
    ''' </summary>
    Public Sub Search_Master_TextChanged(ByVal dtMaster As DataTable, ByVal dgvMaster As DataGridView, ByVal strFieldNm As String, ByVal txtSearch As Control, ByVal dtSearch As DataTable)
        If dtMaster Is Nothing OrElse String.IsNullOrEmpty(strFieldNm) OrElse Not dtMaster.Columns.Contains(strFieldNm) Then
            Exit Sub
        End If
        ' The screen's own filter is what the view holds unless it is still the last search.
        Dim strBase As String = dtMaster.DefaultView.RowFilter
        If strBase = CStr(dtMaster.ExtendedProperties("SearchFilter")) Then
            strBase = CStr(dtMaster.ExtendedProperties("SearchBase"))
        End If
        Dim strFilter As String = strBase
        If txtSearch.Text.Trim.Length > 0 Then
            strFilter = "Convert([" & strFieldNm & "],'System.String') Like '" & EscapeLikeValue(Replace(txtSearch.Text.Trim, "'", " ")) & "%'"
            If Not String.IsNullOrEmpty(strBase) Then strFilter = "(" & strBase & ") and " & strFilter
        End If
        dtMaster.ExtendedProperties("SearchBase") = strBase
        dtMaster.ExtendedProperties("SearchFilter") = strFilter
        dtMaster.DefaultView.RowFilter = strFilter
    End Sub

    ''' <summary>
    ''' Typing in a grid edits its search box, whose TextChanged filters: Backspace drops the last
    ''' character; Tab, Escape and Enter add nothing.
    ''' </summary>
    Public Sub Data_Grid_KeyPress(ByVal txtSearch As Control, ByVal chrKey As Char)
        Dim intLen As Integer = txtSearch.Text.Length
        If chrKey = Chr(Keys.Tab) Or chrKey = Chr(Keys.Escape) Or chrKey = Chr(Keys.Enter) Then
            Exit Sub
        ElseIf chrKey = Chr(Keys.Back) Then
            If intLen > 0 Then
                txtSearch.Text = txtSearch.Text.Substring(0, intLen - 1)
            End If
        Else
            txtSearch.Text = txtSearch.Text & chrKey
        End If
    End Sub

    ''' <summary>
    ''' The arrow keys of a search box move the grid's current cell: Up and Down change the row,
    ''' Left and Right the visible column (and so, through CellEnter, the searched column). The
    ''' focus stays in the search box.
    ''' </summary>
    Public Sub GridCol_TextSerch(ByVal txtSearch As Control, ByVal dgvGrid As DataGridView, ByVal e As KeyEventArgs)
        If dgvGrid.CurrentCell Is Nothing Then Exit Sub
        Dim intRow As Integer = dgvGrid.CurrentCell.RowIndex
        Dim colCurrent As DataGridViewColumn = dgvGrid.Columns(dgvGrid.CurrentCell.ColumnIndex)
        Select Case e.KeyCode
            Case Keys.Up
                If intRow > 0 Then intRow -= 1
            Case Keys.Down
                If intRow < dgvGrid.RowCount - 1 Then intRow += 1
            Case Keys.Left
                Dim colPrev As DataGridViewColumn = dgvGrid.Columns.GetPreviousColumn(colCurrent, DataGridViewElementStates.Visible, DataGridViewElementStates.None)
                If colPrev IsNot Nothing Then colCurrent = colPrev
            Case Keys.Right
                Dim colNext As DataGridViewColumn = dgvGrid.Columns.GetNextColumn(colCurrent, DataGridViewElementStates.Visible, DataGridViewElementStates.None)
                If colNext IsNot Nothing Then colCurrent = colNext
        End Select
        dgvGrid.CurrentCell = dgvGrid(colCurrent.Index, intRow)
        txtSearch.Focus()
    End Sub

    ''' <summary>
    ''' Sorts the rows ascending on the column. The same table object is refilled, so a list bound
    ''' to it keeps its source; for example the "All" row with id 0 comes first.
    ''' </summary>
    Public Sub SortTable(ByRef mytable As DataTable, ByVal column As String)

        Dim i_DataRow As DataRow
        Dim i_Rows() As DataRow
        Dim i_NewTable As New DataTable

        i_NewTable = mytable.Copy
        mytable.Clear()

        i_Rows = i_NewTable.Select("", column & " asc")

        For Each i_DataRow In i_Rows
            mytable.ImportRow(i_DataRow)
        Next

        i_NewTable.Clear()

    End Sub

    ''' <summary>
    ''' Puts each *, %, [ and ] of a search text in brackets, so a Like filter matches it as itself.
    ''' </summary>
    Public Function EscapeLikeValue(ByVal strValue As String) As String
        Dim sb As New System.Text.StringBuilder
        For Each c As Char In strValue
            If c = "["c Or c = "]"c Or c = "*"c Or c = "%"c Then
                sb.Append("[").Append(c).Append("]")
            Else
                sb.Append(c)
            End If
        Next
        Return sb.ToString
    End Function

#End Region

#Region "Dates"

    ''' <summary>
    ''' With "M" and "F" the date is taken as the first day of a month and the last day of that
    ''' month is returned: 1 Feb 2024 gives 29 Feb 2024. Other codes return the date unchanged.
    ''' </summary>
    Public Function Custom_Date(ByVal dtDate As Date, ByVal strPeriod As String, ByVal strFrom As String) As Date
        If strPeriod.ToUpper = "M" And strFrom.ToUpper = "F" Then
            Return New Date(dtDate.Year, dtDate.Month, 1).AddMonths(1).AddDays(-1)
        End If
        Return dtDate
    End Function

    ''' <summary>
    ''' Reads a date written with the given format, for example "yyyy-MM-dd HH:mm:ss", whatever the
    ''' machine's culture.
    ''' </summary>
    Public Function stringToDate(ByVal strDate As String, ByVal strFormat As String) As Date
        Return Date.ParseExact(strDate.Trim, strFormat, CultureInfo.InvariantCulture)
    End Function

    Public Function GetDateSeparator() As String
        Return CultureInfo.CurrentCulture.DateTimeFormat.DateSeparator
    End Function

#End Region

#Region "Selected employees"

    ''' <summary>
    ''' Puts the ids of the selected rows (the table's first column: employee, student or batch
    ''' ids) into a new table of the database, column emp_id, and names it in
    ''' m_Variable.strstaticTable. The procedures the callers run next take that name and read
    ''' their list from it; sp_Drop_Emp_Selected_Random drops these tables at the next start. The
    ''' program works on SQL Server alone (Time.2.vb sets it), so strDbType is always "SQL".
    ''' </summary>
    Public Sub CraeteStaticBulk_EmpTable(ByVal dtSelected As DataTable, ByVal strDbType As String)
        Dim strTableName As String = Create_RandomTableName()
        Using objCon As New SqlConnection(G_ConString)
            objCon.Open()
            Using objCmd As New SqlCommand("if exists (select * from sysobjects where name=@name) begin drop table " & strTableName & " end create table " & strTableName & " (emp_id int)", objCon)
                objCmd.Parameters.AddWithValue("@name", strTableName)
                objCmd.ExecuteNonQuery()
            End Using
            Using objBulk As New SqlBulkCopy(objCon)
                objBulk.DestinationTableName = strTableName
                objBulk.ColumnMappings.Add(0, 0)
                objBulk.WriteToServer(dtSelected)
            End Using
        End Using
        strstaticTable = strTableName
    End Sub

    ''' <summary>
    ''' The same table, with the selected ids also handed back as a list. intListType is the
    ''' caller's kind of list (2 for students and batches); the table is built the same way.
    ''' </summary>
    Public Function CraeteStaticBulk_EmpTable(ByVal dtSelected As DataTable, ByVal intListType As Integer, ByVal strDbType As String) As ArrayList
        CraeteStaticBulk_EmpTable(dtSelected, strDbType)
        Dim lstIds As New ArrayList
        For Each drRow As DataRow In dtSelected.Rows
            lstIds.Add(drRow(0))
        Next
        Return lstIds
    End Function

#End Region

#Region "Audit log"

    ''' <summary>
    ''' Records a save, update or delete in tbl_log_detail (read by the Master/Transaction/User log
    ''' reports through sp_Log_Detail) with one tbl_log_detail_tran row per field of dtCurrent:
    ''' each field of a new record, and the fields whose value differs from the before image,
    ''' which is the same row of dtPrevious or, when that lacks the field, the first row of
    ''' dtSelected. A log that cannot be written is reported and the caller carries on.
    ''' </summary>
    Public Sub Transaction_log(ByVal intMasterId As Integer, ByVal strTranType As String, ByVal strButtonName As String, ByVal strFormName As String, ByVal strStatus As String, ByVal strException As String, ByVal dtCurrent As DataTable, ByVal dtPrevious As DataTable, ByVal dtSelected As DataTable, ByVal strDbType As String)
        Try
            Using objCon As New SqlConnection(G_ConString)
                objCon.Open()
                Using objTran As SqlTransaction = objCon.BeginTransaction()
                    Dim objCmd As New SqlCommand("select isnull(max(tran_id),0)+1 from tbl_log_detail", objCon, objTran)
                    Dim intTranId As Integer = CInt(objCmd.ExecuteScalar())

                    objCmd.CommandText = "insert into tbl_log_detail (tran_id,[user_id],tran_type,button_name,form_name,tran_date,status,exception,computer_name,cpu_id,master_id) values (@tran_id,@user_id,@tran_type,@button_name,@form_name,@tran_date,@status,@exception,@computer_name,@cpu_id,@master_id)"
                    objCmd.Parameters.AddWithValue("@tran_id", intTranId)
                    objCmd.Parameters.AddWithValue("@user_id", intGlobalUserID)
                    objCmd.Parameters.AddWithValue("@tran_type", If(strTranType, ""))
                    objCmd.Parameters.AddWithValue("@button_name", If(strButtonName, ""))
                    objCmd.Parameters.AddWithValue("@form_name", If(strFormName, ""))
                    objCmd.Parameters.AddWithValue("@tran_date", Date.Now)
                    objCmd.Parameters.AddWithValue("@status", If(strStatus, ""))
                    objCmd.Parameters.AddWithValue("@exception", If(strException, ""))
                    objCmd.Parameters.AddWithValue("@computer_name", Environment.MachineName)
                    objCmd.Parameters.AddWithValue("@cpu_id", If(strProcessorSerial, ""))
                    objCmd.Parameters.AddWithValue("@master_id", intMasterId)
                    objCmd.ExecuteNonQuery()

                    objCmd.CommandText = "insert into tbl_log_detail_tran (tran_id,field_set,curr_set_value,prev_set_value,sub_master_id) values (@tran_id,@field_set,@curr_set_value,@prev_set_value,@sub_master_id)"
                    If dtCurrent IsNot Nothing Then
                        For intRow As Integer = 0 To dtCurrent.Rows.Count - 1
                            For Each dcField As DataColumn In dtCurrent.Columns
                                Dim strCurrent As String = Convert.ToString(dtCurrent.Rows(intRow)(dcField))
                                Dim strPrevious As String = Nothing
                                If dtPrevious IsNot Nothing AndAlso intRow < dtPrevious.Rows.Count AndAlso dtPrevious.Columns.Contains(dcField.ColumnName) Then
                                    strPrevious = Convert.ToString(dtPrevious.Rows(intRow)(dcField.ColumnName))
                                ElseIf dtSelected IsNot Nothing AndAlso dtSelected.Rows.Count > 0 AndAlso dtSelected.Columns.Contains(dcField.ColumnName) Then
                                    strPrevious = Convert.ToString(dtSelected.Rows(0)(dcField.ColumnName))
                                End If
                                If strPrevious Is Nothing OrElse strPrevious <> strCurrent Then
                                    objCmd.Parameters.Clear()
                                    objCmd.Parameters.AddWithValue("@tran_id", intTranId)
                                    objCmd.Parameters.AddWithValue("@field_set", dcField.ColumnName)
                                    objCmd.Parameters.AddWithValue("@curr_set_value", strCurrent)
                                    objCmd.Parameters.AddWithValue("@prev_set_value", If(strPrevious, ""))
                                    objCmd.Parameters.AddWithValue("@sub_master_id", intRow + 1)
                                    objCmd.ExecuteNonQuery()
                                End If
                            Next
                        Next
                    End If
                    objTran.Commit()
                End Using
            End Using
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Logs one SMS or e-mail that went out (tbl_SMSEmail_Log, which the Email/SMS log and the home
    ''' counts read): the employee or student id and its user type (EMPLOYEE or STUDENT), the number
    ''' and text with the gateway's answer, or the address and text with the server's.
    ''' </summary>
    Public Sub SMSEmail_Log(ByVal intUserId As Integer, ByVal strUserType As String, ByVal strLogType As String, ByVal strMobile As String, ByVal strSMS As String, ByVal strSMSResponse As String, ByVal strEmailId As String, ByVal strEmail As String, ByVal strEmailResponse As String)
        Try
            Dim dsLog As New DataSet
            Dim dtLog As DataTable = dsLog.Tables.Add("Master_info")
            For Each strCol As String In {"userId", "user_type", "logtype", "mobileNo", "SMS", "SMSResponse", "emailId", "Email", "EmailResponse"}
                dtLog.Columns.Add(strCol)
            Next
            dtLog.Rows.Add(intUserId, strUserType, strLogType, strMobile, strSMS, strSMSResponse, strEmailId, strEmail, strEmailResponse)
            Using objMaster As New BCLEFM.TORMENEXCommonMaster(G_ConString, "SMSEMAIL_LOG", "SQL", intGlobalUserID)
                objMaster.AddMaster(dsLog, "SQL")
            End Using
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

#End Region

#Region "Machine"

    ''' <summary>
    ''' The MAC address of the first IP-enabled adapter without its colons, as the licence forms
    ''' read it (frmRegistration.GetMACAddress). A failed query shows its message and gives Nothing.
    ''' </summary>
    Public Function getMacAddress() As String
        Try
            Dim strMac As String = ""
            Dim mc As New ManagementClass("Win32_NetworkAdapterConfiguration")
            For Each mo As ManagementObject In mc.GetInstances()
                If strMac.Equals(String.Empty) Then
                    If CBool(mo("IPEnabled")) Then strMac = mo("MacAddress").ToString()
                End If
                mo.Dispose()
            Next
            Return strMac.Replace(":", "")
        Catch ex As Exception
            MessageBox.Show(ex.Message.ToString)
            Return Nothing
        End Try
    End Function

#End Region

#Region "Excel export"

    ''' <summary>
    ''' Writes the grid's visible columns and rows, as shown, to an Excel workbook the user names:
    ''' the title in row 1, the column headers in row 2, the rows below. pnlExport with its
    ''' progress bar and percent label shows the progress.
    ''' </summary>
    Public Sub ExportData_FromGrid(ByVal dgvGrid As DataGridView, ByVal strTitle As String, ByVal lblPercent As Label, ByVal proExport As ProgressBar, ByVal pnlExport As Panel)
        Dim strFileName As String = AskExcelFileName(strTitle)
        If strFileName Is Nothing Then Exit Sub
        Dim lstColumns As New List(Of DataGridViewColumn)
        For Each dgvCol As DataGridViewColumn In dgvGrid.Columns
            If dgvCol.Visible And dgvCol.Width > 0 Then lstColumns.Add(dgvCol)
        Next
        lstColumns.Sort(Function(a, b) a.DisplayIndex.CompareTo(b.DisplayIndex))

        pnlExport.Visible = True
        proExport.Minimum = 0
        proExport.Maximum = Math.Max(dgvGrid.RowCount, 1)
        proExport.Value = 0
        Try
            Dim xlApp As New Excel.Application
            Dim xlWorkBook As Excel.Workbook = xlApp.Workbooks.Add(Missing.Value)
            Dim xlWorkSheet As Excel.Worksheet = xlWorkBook.ActiveSheet
            xlWorkSheet.Cells(1, 1) = strTitle
            For intCol As Integer = 0 To lstColumns.Count - 1
                xlWorkSheet.Cells(2, intCol + 1) = lstColumns(intCol).HeaderText
            Next
            For intRow As Integer = 0 To dgvGrid.RowCount - 1
                For intCol As Integer = 0 To lstColumns.Count - 1
                    xlWorkSheet.Cells(intRow + 3, intCol + 1) = Convert.ToString(dgvGrid.Rows(intRow).Cells(lstColumns(intCol).Index).FormattedValue)
                Next
                proExport.Value = intRow + 1
                lblPercent.Text = ((intRow + 1) * 100 \ dgvGrid.RowCount).ToString & "%"
                pnlExport.Refresh()
            Next
            SaveWorkbook(xlWorkBook, strFileName)
        Finally
            pnlExport.Visible = False
        End Try
    End Sub

    ''' <summary>
    ''' Writes the report table to an Excel workbook the user names: strSubHeader in row 1, then,
    ''' when blnBatchHeader is set and there is one, the batch line, then the column names and the
    ''' rows.
    ''' </summary>
    Public Sub ExportDataTableToExcel(ByVal dtReport As DataTable, ByVal strSubHeader As String, ByVal blnBatchHeader As Boolean, ByVal strBatchHeader As String)
        Dim strFileName As String = AskExcelFileName(strSubHeader)
        If strFileName Is Nothing Then Exit Sub
        Dim xlApp As New Excel.Application
        Dim xlWorkBook As Excel.Workbook = xlApp.Workbooks.Add(Missing.Value)
        Dim xlWorkSheet As Excel.Worksheet = xlWorkBook.ActiveSheet
        Dim intRow As Integer = 1
        xlWorkSheet.Cells(intRow, 1) = strSubHeader
        If blnBatchHeader And Not String.IsNullOrEmpty(strBatchHeader) Then
            intRow += 1
            xlWorkSheet.Cells(intRow, 1) = strBatchHeader
        End If
        intRow += 1
        For intCol As Integer = 0 To dtReport.Columns.Count - 1
            xlWorkSheet.Cells(intRow, intCol + 1) = dtReport.Columns(intCol).ColumnName
        Next
        For Each drRow As DataRow In dtReport.Rows
            intRow += 1
            For intCol As Integer = 0 To dtReport.Columns.Count - 1
                xlWorkSheet.Cells(intRow, intCol + 1) = Convert.ToString(drRow(intCol))
            Next
        Next
        SaveWorkbook(xlWorkBook, strFileName)
    End Sub

    Private Function AskExcelFileName(ByVal strTitle As String) As String
        Using dlgSave As New SaveFileDialog
            dlgSave.Title = "Export " & strTitle
            dlgSave.Filter = "Excel files (*.xlsx)|*.xlsx"
            For Each chrBad As Char In IO.Path.GetInvalidFileNameChars()
                strTitle = strTitle.Replace(chrBad, "_"c)
            Next
            dlgSave.FileName = strTitle & ".xlsx"
            If dlgSave.ShowDialog() <> DialogResult.OK Then Return Nothing
            Return dlgSave.FileName
        End Using
    End Function

    Private Sub SaveWorkbook(ByVal xlWorkBook As Excel.Workbook, ByVal strFileName As String)
        If IO.File.Exists(strFileName) Then IO.File.Delete(strFileName)
        xlWorkBook.SaveAs(strFileName)
        xlWorkBook.Close()
        MessageBox.Show("Record Exported Successfully !!", "Export", MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub

#End Region

End Module
