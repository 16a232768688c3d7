' Imports student records from a CSV file into the database, through a borderless form that the
' user drags by its header panel. The caption of btnOperation holds the form's mode. In "&Browse"
' mode the user picks a file, which is copied next to the executable and parsed by csvToDatatable;
' ValidateData then splits the rows into DtDistinct_Result (accepted) and DtDuplicate_Result
' (rejected, with a reason). In "&Import" mode the accepted table goes to TORMENEXCommonMaster and
' the rows it returns are shown. In "Download" mode, set by btn_Template_Down, a header-only
' template is written. The template headers, once csvToDatatable cleans them, are the column names
' that validation, both grids and the 23-column check depend on, so a file must be browsed before
' Import can run.
Imports BCLEFM
Imports System.IO
Imports System.Data.SqlClient
Imports System.Runtime.InteropServices

Imports MSDATASRC
Public Class frm_ImportStudent
    ''' <summary>
    ''' Folder the chosen CSV is copied into before parsing; Load sets it to the application startup
    ''' folder with a trailing backslash.
    ''' </summary>
    Dim strFilepath As String
    Dim strFileNm As String
    Private strDatabaseType As String
    ''' <summary>
    ''' DtDistinct_Result holds the rows that passed ValidateData plus a Failure_Reason column, or,
    ''' after a fully rejected import, the table the database returned. DtDuplicate_Result holds
    ''' rejected rows plus a Result column with the reason.
    ''' </summary>
    Dim Dt_Record, Dt_Session, Dt_Student, Dt_Temp, DtDistinct_Result, DtDuplicate_Result As New DataTable
    ''' <summary>
    ''' Id of the session whose name is shown in ddlSession, or 0 when no session row matches; set
    ''' by Get_Master_Id.
    ''' </summary>
    Dim intSession_Id As Integer

    ''' <summary>
    ''' When True, the next Fill_Grid passes True as the last argument when creating the
    ''' Failure_Reason column. Fill_Grid sets it back to False, so it affects one refresh only.
    ''' </summary>
    Private blnImport As Boolean = False

#Region "to move form while click and drag "
    ''' <summary>
    ''' Windows message for a mouse press in a window's non-client area, and the hit-test code
    ''' meaning the press landed on the caption. Sent together, they make Windows move the form as
    ''' if its title bar were being dragged.
    ''' </summary>
    Public Const WM_NCLBUTTONDOWN As Integer = 161
    Public Const HT_CAPTION As Integer = 2

    ''' <summary>
    ''' Releases the mouse capture the header panel takes on mouse down, so Windows can run its own
    ''' move loop for the message sent afterwards.
    ''' </summary>
    Declare Function ReleaseCapture Lib "user32.dll" () As Boolean

    <DllImportAttribute("user32.dll")> _
    Public Shared Function SendMessage(ByVal hWnd As IntPtr, ByVal Msg As Integer, ByVal wParam As Integer, ByVal lParam As Integer) As Integer
    End Function
#End Region

    Private Sub frm_ImportStudent_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Call fill_Combo()
            strFilepath = ""

            ' The trailing backslash lets later code append a bare file name to build the copy
            ' target.
            strFilepath = Application.StartupPath & "\"

            ' The form paints its own border. Resize forces a full repaint so the rectangle is
            ' redrawn at the new size instead of staying at the old edges.
            AddHandler Me.Paint, AddressOf BorderPaint
            AddHandler Me.Resize, AddressOf Invalidate
        Catch ex As Exception
            MsgBox(ex.Message.ToString)
        End Try
    End Sub
    ''' <summary>
    ''' strDatabaseType is passed to every TORMENEXCommonMaster call. "SQL" is the default.
    ''' </summary>
    Public Sub New(Optional ByVal strDbtype As String = "SQL")
        strDatabaseType = strDbtype
        InitializeComponent()
    End Sub

    Private Sub fill_Combo()
        Try
            Dt_Session = New DataTable
            ' Reads the session master through the shared data class. The returned table, named
            ' Master_info, must hold session_name and id columns, which the combo binding and
            ' Get_Master_Id both use.
            Using objCommon As New TORMENEXCommonMaster(m_Variable.G_ConString, "SESSIONMASTER", strDatabaseType, m_Variable.intGlobalUserID)
                Dt_Session = objCommon.GetMaster(0, strDatabaseType).Tables("Master_info")
            End Using

            ' With at least one session, the combo is bound, the first session is preselected and
            ' the control is locked, so the user cannot pick another session. With no sessions,
            ' the combo is left as it was.
            If Dt_Session.Rows.Count > 0 Then
                ddlSession.Items.Clear()
                ddlSession.LoadingType = CustomComboBox.CaricamentoCombo.ArrayList
                ddlSession.SourceDataString = New String() {"session_name", "id"}
                ddlSession.SourceDataTable = Dt_Session
                ddlSession.SelectedValue = Dt_Session.Rows(0).Item("session_name").ToString
                ddlSession.Enabled = False
            End If
            If ddlSession.Items.Count > 0 Then
                ddlSession.SelectedIndex = 0
            End If

            ' The id is resolved after the selection is set, because Get_Master_Id reads the combo
            ' text.
            Call Get_Master_Id()
        Catch ex As Exception
            Call ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub btnExit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Me.Close()
    End Sub

    Private Sub btnOperation_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnOperation.Click
        Try
            ' The button caption is the form's mode; each branch below sets the caption that leads
            ' to the next step.
            If btnOperation.Text = "&Browse" Then
                btn_Template_Down.Enabled = False
                GC.Collect()
                GC.WaitForPendingFinalizers()
                Dim fdlg As New OpenFileDialog
                fdlg.Title = "Open File Dialog"
                fdlg.InitialDirectory = "C:\"
                fdlg.Filter = "Microsoft Excel files (*.csv)|*.csv"
                fdlg.FilterIndex = 2
                fdlg.RestoreDirectory = True
                If fdlg.ShowDialog() = Windows.Forms.DialogResult.OK Then
                    btnOperation.Text = "&Import"
                    strFileNm = fdlg.FileName
                    txtPath.Text = strFileNm
                    ' The file is copied into the startup folder unless the user picked a file
                    ' already there, since copying a file onto itself would fail. An older copy
                    ' with the same name is deleted first, because File.Copy without the overwrite
                    ' flag throws when the target exists.
                    If Not String.Equals(Path.GetFullPath(strFileNm), Path.GetFullPath(strFilepath & Path.GetFileName(strFileNm)), StringComparison.OrdinalIgnoreCase) Then
                        If File.Exists(strFilepath & Path.GetFileName(strFileNm)) Then
                            File.Delete(strFilepath & Path.GetFileName(strFileNm))
                        End If
                        File.Copy(strFileNm, strFilepath & Path.GetFileName(strFileNm))
                    End If
                    Call Get_Record(strFilepath, Path.GetFileName(strFileNm))
                    ' csvToDatatable returns Nothing when reading or parsing throws; an empty file
                    ' is one case, since its first ReadLine gives Nothing and Split then fails.
                    ' The form goes back to Browse mode without touching the grids.
                    If DtDistinct_Result Is Nothing Then
                        btnOperation.Text = "&Browse"
                        Exit Sub
                    End If
                    Call Fill_Grid()
                    Call Fill_Duplicategrid()
                End If
            ElseIf btnOperation.Text = "Download" Then
                Call DownloadTemplate()
            ElseIf btnOperation.Text = "&Import" Then
                btn_Template_Down.Enabled = False
                ' The template has 22 columns and ValidateData adds Failure_Reason, giving 23. A
                ' file with extra or missing columns is stopped here before anything reaches the
                ' database.
                If DtDistinct_Result.Columns.Count <> 23 Then
                    MessageBox.Show("Number of columns does not match with the Template", "Import Failed", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Exit Sub
                End If
                Dim dsMerge As New DataSet
                ' The validated rows go to the IMPORT_STUDENT_ADV target, and the returned IMPORT
                ' table is treated as the rows that were not accepted.
                Using objCommon As New TORMENEXCommonMaster(m_Variable.G_ConString, "IMPORT_STUDENT_ADV", strDatabaseType, m_Variable.intGlobalUserID)
                    dsMerge = objCommon.InsertFromTableReturn(DtDistinct_Result, strDatabaseType)
                End Using
                Dim dtMerge_Result As New DataTable
                dtMerge_Result = dsMerge.Tables("IMPORT")
                ' There are three outcomes. If every row comes back, nothing was imported, and the
                ' returned rows replace the main grid. If only some come back, they are added to
                ' the rejected grid. If none come back, the import succeeded and the button is
                ' disabled, so the same data cannot be sent twice. Example: 10 sent and 10
                ' returned is the first case; 10 sent and 3 returned is the second.
                If dtMerge_Result.Rows.Count = DtDistinct_Result.Rows.Count Then
                    MessageBox.Show("Please check invalid records...", "Import Failed", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    blnImport = True
                    DtDistinct_Result = dtMerge_Result
                    Call Fill_Grid()
                ElseIf dtMerge_Result.Rows.Count > 0 Then
                    MessageBox.Show("Import completed with Error", "Process completed", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Dim newRow As DataRow
                    For Each Row As DataRow In dtMerge_Result.Rows
                        newRow = DtDuplicate_Result.NewRow()
                        ' Values are copied by position, so the returned table's columns must line
                        ' up in order with those of DtDuplicate_Result.
                        newRow.ItemArray = Row.ItemArray
                        DtDuplicate_Result.Rows.Add(newRow)
                        DtDuplicate_Result.AcceptChanges()
                    Next
                    Call Fill_Duplicategrid()
                Else
                    MessageBox.Show("Total:" & DtDistinct_Result.Rows.Count & " record imported successfully", "Import Completed", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    btnOperation.Enabled = False
                End If
            End If
        Catch ex As Exception
            ' SQL Server raises this text when a string cannot be converted to a date, so it is
            ' reported as a date format problem. The template asks for yyyy-MM-dd in both date
            ' columns.
            If ex.Message.Contains("The conversion of a nvarchar data type to a datetime data type resulted in an out-of-range value") Then
                MessageBox.Show("Invalid date column's format !", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Else
                Call ShowErrorMessage(ex)
            End If
        End Try
    End Sub

    Private Sub Get_Record(ByVal strPath As String, ByVal strFilNm As String)
        Try
            ' ValidateData, reached through csvToDatatable, has already filled DtDuplicate_Result
            ' as a side effect; only the accepted-rows table is assigned here.
            DtDistinct_Result = csvToDatatable(strPath & "\" & strFilNm, ",")
        Catch ex As Exception
            MsgBox(ex.Message.ToString)
        End Try
    End Sub

    Public Function csvToDatatable(ByVal filename As String, ByVal separator As String) As DataTable
        Try
            Dim sReader As New StreamReader(filename)
            Dim iLine As Long = 0
            ' The first line is the header, and every later non-empty line is a data row.
            Dim sRow As String = sReader.ReadLine()

            Dim lineSplit As String() = sRow.Split(separator)

            Dim dataTable As New DataTable

            ' Headers are turned into the identifiers the rest of the form uses. Example: "*Birth
            ' Date(yyyy-MM-dd)" becomes "*Birth_Date(yyyy-MM-dd)", then "*Birth_Date", then
            ' "Birth_Date". Two headers that clean to the same name make Columns.Add throw, and
            ' the catch below reports it.
            For Each columnName As String In lineSplit
                'Remove hazardous characters from Columnname
                dataTable.Columns.Add(columnName.Trim.Replace(" ", "_").Replace("(yyyy-MM-dd)", "").Replace("*", ""), GetType(String))
            Next

            While True

                sRow = sReader.ReadLine()

                ' Reading stops at end of file or at the first empty line, so rows after a blank
                ' line are not loaded.
                If sRow Is Nothing Or sRow = String.Empty Then
                    Exit While
                End If


                Dim row As DataRow = dataTable.NewRow()
                ' Values fill the columns by position. A line with fewer fields leaves the
                ' remaining columns at their default, and a line with more fields than headers
                ' makes the assignment throw.
                row.ItemArray = sRow.Split(CChar(","))
                dataTable.Rows.Add(row)
            End While

            ' ValidateData fills both shared result tables, and the function returns the
            ' accepted-rows field rather than the table built here.
            ValidateData(dataTable)
            Return DtDistinct_Result
        Catch ex As Exception
            Call ShowErrorMessage(ex)
        End Try
    End Function

    Private Sub ValidateData(ByVal Dt_Temp As DataTable)
        Dim strERR As String
        Dim blnResult As Boolean = True
        ' Both result tables copy the parsed table's columns with no rows. Each then gets one
        ' extra text column so that rows can carry a reason.
        DtDuplicate_Result = Dt_Temp.Clone()
        DtDistinct_Result = Dt_Temp.Clone()
        DtDuplicate_Result.Columns.Add("Result", GetType(String))
        DtDistinct_Result.Columns.Add("Failure_Reason", GetType(String))

        Dim strCaption As String
        ' The caption is used only in the blank-name message; any other app type leaves it unset.
        If m_Variable.intGlobalAppType = 1 Then
            strCaption = "School"
        ElseIf m_Variable.intGlobalAppType = 2 Then
            strCaption = "College"
        ElseIf m_Variable.intGlobalAppType = 3 Then
            strCaption = "Institute"
        End If

        Try
            ' For each row, the columns are checked in header order. The first required column
            ' found blank records its message and ends the check for that row. blnResult is not
            ' reset at the start of a row; it becomes True again only when a column outside the
            ' required list is reached.
            For Each row As DataRow In Dt_Temp.Rows
                For Each column As DataColumn In Dt_Temp.Columns
                    Select Case column.ColumnName.ToString
                        ' Only the name column for the current app type exists in a file built
                        ' from the template, so one of these three headers applies.
                        Case "School_Name", "College_Name", "Institute_Name"
                            If row(column.ColumnName) = "" Then
                                blnResult = False
                                strERR = strCaption & " Name is blank"
                                Exit For
                            End If
                        Case "Branch"
                            If row(column.ColumnName) = "" Then
                                blnResult = False
                                strERR = "Branch is blank"
                                Exit For
                            End If
                        Case "Session"
                            If row(column.ColumnName) = "" Then
                                blnResult = False
                                strERR = "Session is blank"
                                Exit For
                            End If
                        Case "Class_Name"
                            If row(column.ColumnName) = "" Then
                                blnResult = False
                                strERR = "Class Name is blank"
                                Exit For
                            End If
                        Case "Card_No"
                            If row(column.ColumnName) = "" Then
                                blnResult = False
                                strERR = "Card no is blank"
                                Exit For
                            End If
                        Case "First_Name"
                            If row(column.ColumnName) = "" Then
                                blnResult = False
                                strERR = "First Name is blank"
                                Exit For
                            End If
                        Case "Father_Name"
                            If row(column.ColumnName) = "" Then
                                blnResult = False
                                strERR = "Father Name is blank"
                                Exit For
                            End If
                        Case "Mother_Name"
                            If row(column.ColumnName) = "" Then
                                blnResult = False
                                strERR = "Mother Name is blank"
                                Exit For
                            End If
                        Case "Section"
                            If row(column.ColumnName) = "" Then
                                blnResult = False
                                strERR = "Section Name is blank"
                                Exit For
                            End If
                        Case "Admission_No"
                            If row(column.ColumnName) = "" Then
                                blnResult = False
                                strERR = "Admission No is blank"
                                Exit For
                            End If
                        Case Else
                            blnResult = True
                    End Select
                Next
                ' A rejected row keeps all of its values, with the message stored in Result. An
                ' accepted row is copied with Failure_Reason left empty.
                If Not blnResult Then
                    Dim newRow As DataRow
                    newRow = DtDuplicate_Result.NewRow()
                    newRow.ItemArray = row.ItemArray
                    newRow.Item("Result") = strERR
                    DtDuplicate_Result.Rows.Add(newRow)
                    DtDuplicate_Result.AcceptChanges()
                Else
                    Dim newRow As DataRow
                    newRow = DtDistinct_Result.NewRow()
                    newRow.ItemArray = row.ItemArray
                    DtDistinct_Result.Rows.Add(newRow)
                    DtDistinct_Result.AcceptChanges()
                End If
            Next

        Catch ex As Exception
            MsgBox(ex.Message.ToString)
        End Try
    End Sub

    Private Sub Fill_Grid()
        Try
            ' This grid shows DtDistinct_Result, which holds either the parsed rows or the rows
            ' returned by a fully rejected import.
            dgvDisp.DataSource = Nothing
            dgvDisp.DataSource = DtDistinct_Result
            dgvDisp.GridDateFormat = "dd/MM/yyyy"
            If blnImport Then
                Call dgvDisp.CreateTextBox("Failure_Reason", "Failure_Reason", 150, True, True)
            Else
                Call dgvDisp.CreateTextBox("Failure_Reason", "Failure_Reason", 150, True, False)
            End If
            ' Only the name column for the current app type is set up; the rest of the list
            ' follows the template's column order.
            If m_Variable.intGlobalAppType = 1 Then
                dgvDisp.CreateTextBox("School_Name", "School Name", 150, True, True)
            ElseIf m_Variable.intGlobalAppType = 2 Then
                dgvDisp.CreateTextBox("College_Name", "College Name", 150, True, True)
            ElseIf m_Variable.intGlobalAppType = 3 Then
                dgvDisp.CreateTextBox("Institute_Name", "Institute Name", 200, True, True)
            End If
            dgvDisp.CreateTextBox("Session", "Session", 60, True, True)
            dgvDisp.CreateTextBox("Class_Name", "Class Name", 90, True, True)
            dgvDisp.CreateTextBox("Section", "Section", 60, True, True)
            dgvDisp.CreateTextBox("Semester", "Semester", 60, True, True)
            dgvDisp.CreateTextBox("Admission_No", "Admission No", 100, True, True)
            dgvDisp.CreateTextBox("Card_No", "Card No", 80, True, True)
            dgvDisp.CreateTextBox("Enroll_No", "Enroll No", 80, True, True)

            dgvDisp.CreateTextBox("First_Name", "First Name", 100, True, True)
            dgvDisp.CreateTextBox("Last_Name", "Last Name", 100, True, True)
            dgvDisp.CreateTextBox("Branch", "Branch", 100, True, True)
            dgvDisp.CreateTextBox("Gender", "Gender", 100, True, False)
            dgvDisp.CreateTextBox("Birth_Date", "Birth Date", 80, True, True)
            dgvDisp.CreateTextBox("Admission_Date", "Admission Date", 110, True, True)
            dgvDisp.CreateTextBox("Father_Name", "Father Name", 100, True, True)
            dgvDisp.CreateTextBox("Father_Mobile", "Father Mobile", 100, True, False)
            dgvDisp.CreateTextBox("Father_Email", "Father Email", 100, True, False)
            dgvDisp.CreateTextBox("Mother_Name", "Mother Name", 100, True, True)
            dgvDisp.CreateTextBox("Mother_Mobile", "Mother Mobile", 100, True, False)
            dgvDisp.CreateTextBox("Mother_Email", "Mother Email", 100, True, False)
            dgvDisp.CreateTextBox("Student_Aadhar_No", "Student Aadhar No", 100, True, False)
            dgvDisp.CreateTextBox("Address", "Address", 100, True, False)
            ' Reset here so that the Failure_Reason setting for a rejected import applies to this
            ' one refresh.
            blnImport = False
        Catch ex As Exception
            MsgBox(ex.Message.ToString)
        End Try
    End Sub

    Private Sub Fill_Duplicategrid()
        Try
            dgvDup.DataSource = Nothing
            dgvDup.DataSource = DtDuplicate_Result
            dgvDup.GridDateFormat = "dd/MM/yyyy"
            ' The setup mirrors Fill_Grid, except that Failure_Reason is replaced by Result, which
            ' holds each row's rejection message.
            If m_Variable.intGlobalAppType = 1 Then
                dgvDup.CreateTextBox("School_Name", "School Name", 150, True, True)
            ElseIf m_Variable.intGlobalAppType = 2 Then
                dgvDup.CreateTextBox("College_Name", "College Name", 150, True, True)
            ElseIf m_Variable.intGlobalAppType = 3 Then
                dgvDup.CreateTextBox("Institute_Name", "Institute Name", 200, True, True)
            End If
            dgvDup.CreateTextBox("Session", "Session", 60, True, True)
            dgvDup.CreateTextBox("Class_Name", "Class Name", 90, True, True)
            dgvDup.CreateTextBox("Section", "Section", 60, True, True)
            dgvDup.CreateTextBox("Semester", "Semester", 60, True, True)
            dgvDup.CreateTextBox("Admission_No", "Admission No", 100, True, True)
            dgvDup.CreateTextBox("Card_No", "Card No", 80, True, True)
            dgvDup.CreateTextBox("Enroll_No", "Enroll No", 80, True, True)

            dgvDup.CreateTextBox("First_Name", "First Name", 100, True, True)
            dgvDup.CreateTextBox("Last_Name", "Last Name", 100, True, True)
            dgvDup.CreateTextBox("Branch", "Branch", 100, True, True)
            dgvDup.CreateTextBox("Gender", "Gender", 100, True, False)
            dgvDup.CreateTextBox("Birth_Date", "Birth Date", 80, True, True)
            dgvDup.CreateTextBox("Admission_Date", "Admission Date", 110, True, True)
            dgvDup.CreateTextBox("Father_Name", "Father Name", 100, True, True)
            dgvDup.CreateTextBox("Father_Mobile", "Father Mobile", 100, True, False)
            dgvDup.CreateTextBox("Father_Email", "Father Email", 100, True, False)
            dgvDup.CreateTextBox("Mother_Name", "Mother Name", 100, True, True)
            dgvDup.CreateTextBox("Mother_Mobile", "Mother Mobile", 100, True, False)
            dgvDup.CreateTextBox("Mother_Email", "Mother Email", 100, True, False)
            dgvDup.CreateTextBox("Student_Aadhar_No", "Student Aadhar No", 100, True, False)
            dgvDup.CreateTextBox("Address", "Address", 100, True, False)
            dgvDup.CreateTextBox("Result", "Result", 150, True, True)
        Catch ex As Exception
            MsgBox(ex.Message.ToString)
        End Try
    End Sub

    Public Sub Get_Master_Id()
        Try
            ' With empty combo text, the previous id is kept.
            If ddlSession.Text.Length > 0 Then
                ' Single quotes in the name are replaced with spaces so they cannot close the
                ' quoted literal in the Select filter. A name that contained a quote then matches
                ' nothing, and the id becomes 0.
                Dim dr() As DataRow = Dt_Session.Select("session_name='" & ddlSession.Text.Trim.Replace("'", " ") & "'")
                If dr.Length > 0 Then
                    intSession_Id = CInt(dr(0).Item("id"))
                Else
                    intSession_Id = 0
                End If
            End If
        Catch ex As Exception
            Call ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub BorderPaint(ByVal sender As Object, ByVal e As PaintEventArgs)
        Dim pnl As Control = CType(sender, Control)
        ' Only the form itself gets the border. The rectangle is one pixel inside the width and
        ' height so that the right and bottom edges fall inside the drawable area.
        If pnl.Name = Me.Name Then e.Graphics.DrawRectangle(Pens.Blue, New Rectangle(0, 0, Me.Width - 1, Me.Height - 1))
        GC.Collect()
    End Sub
    ''' <summary>
    ''' Has the event handler signature so it can be attached to Resize; it repaints the whole form.
    ''' </summary>
    Private Sub Invalidate(ByVal sender As Object, ByVal e As EventArgs)
        MyBase.Invalidate()
    End Sub

    Private Sub lbl_Header_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles pnl_Header.MouseDown
        ' While the wizard flag is on, dragging is ignored and the form stays where it is.
        If m_Variable.blnWizardOn = True Then Exit Sub
        ReleaseCapture()
        SendMessage(Me.Handle, WM_NCLBUTTONDOWN, HT_CAPTION, 0)
    End Sub
    Private Sub btn_Template_Down_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btn_Template_Down.Click
        Try
            ' Choosing a template folder clears any loaded file path and both grids, so Download
            ' mode never runs with old rows on screen.
            If txtPath.Text <> "" Then
                txtPath.Text = ""
                dgvDup.DataSource = Nothing
                dgvDisp.DataSource = Nothing
            End If
            Dim fld As New FolderBrowserDialog
            If fld.ShowDialog = Windows.Forms.DialogResult.OK Then
                Dim FolderName As String = ""
                FolderName = fld.SelectedPath.Trim
                ' A separator is added only when the chosen folder does not already end with one.
                ' Example: a drive root such as D:\ gives D:\Student_Template.csv, while D:\Data
                ' gives D:\Data\Student_Template.csv.
                If FolderName.Substring(FolderName.Length - 1) = "\" Then
                    txtPath.Text = FolderName & "Student_Template.csv"
                    btnOperation.Text = "Download"
                Else
                    txtPath.Text = FolderName & "\Student_Template.csv"
                    btnOperation.Text = "Download"
                End If
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub
    Private Sub DownloadTemplate()
        Try
            Dim dt As New DataTable
            ' A leading asterisk marks each column that ValidateData rejects when blank, and the
            ' date headers show the expected format. csvToDatatable strips both marks and turns
            ' spaces into underscores when the file is read back.
            If m_Variable.intGlobalAppType = 1 Then
                dt.Columns.Add("*School Name", GetType(String))
            ElseIf m_Variable.intGlobalAppType = 2 Then
                dt.Columns.Add("*College Name", GetType(String))
            ElseIf m_Variable.intGlobalAppType = 3 Then
                dt.Columns.Add("*Institute Name", GetType(String))
            End If
            dt.Columns.Add("*Session", GetType(String))
            dt.Columns.Add("*Class Name", GetType(String))
            dt.Columns.Add("*Section", GetType(String))
            dt.Columns.Add("Semester", GetType(String))
            dt.Columns.Add("*Admission No", GetType(String))
            dt.Columns.Add("*Card No", GetType(String))
            dt.Columns.Add("Enroll No", GetType(String))

            dt.Columns.Add("*First Name", GetType(String))
            dt.Columns.Add("Last Name", GetType(String))
            dt.Columns.Add("*Branch", GetType(String))
            dt.Columns.Add("Gender", GetType(String))
            dt.Columns.Add("Birth Date(yyyy-MM-dd)", GetType(String))
            dt.Columns.Add("Admission Date(yyyy-MM-dd)", GetType(String))
            dt.Columns.Add("*Father Name", GetType(String))
            dt.Columns.Add("Father Mobile", GetType(String))
            dt.Columns.Add("Father Email", GetType(String))
            dt.Columns.Add("*Mother Name", GetType(String))
            dt.Columns.Add("Mother Mobile", GetType(String))
            dt.Columns.Add("Mother Email", GetType(String))
            dt.Columns.Add("Student Aadhar No", GetType(String))
            dt.Columns.Add("Address", GetType(String))

            Dim strHeader As String = String.Empty
            ' Builds a single comma-separated header line. A comma inside a name is replaced with
            ' a semicolon so the column count stays right, and the trailing comma is trimmed
            ' before the file is written.
            For Each dc As DataColumn In dt.Columns
                strHeader &= dc.ColumnName.ToString().Replace(",", ";") & ","
            Next
            Dim _FilePath As String = ""
            _FilePath = txtPath.Text.Trim
            If File.Exists(_FilePath) Then
                File.Delete(_FilePath)
            End If
            ' Only the header is written, so the template contains no data rows.
            IO.File.WriteAllText(_FilePath, strHeader.TrimEnd(","c))
            MessageBox.Show("Template has been downloaded", "Information", MessageBoxButtons.OK, MessageBoxIcon.Information)
            ' Clears the path and sets the button back to Browse mode, so the next click opens a
            ' CSV to import.
            txtPath.Text = ""
            btnOperation.Text = "&Browse"
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub
End Class
