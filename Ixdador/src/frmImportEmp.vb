Imports BCLEFM
Imports System.IO

''' <summary>
''' Imports employees from a file: the rows read are checked and shown, then saved as employees through
''' SP_Import_Employee; the rows refused stay in the list with the reason.
''' </summary>
Public Class frmImportEmp
#Region "Variable Declaration"
    Private strDatabaseType As String
    Private Dt_Import As DataTable
    ''' <summary>
    ''' The file's layout (ImportEmployeeType): a header line of these columns, in this order, then one
    ''' employee a line, comma separated, dates as yyyy-MM-dd. Failure_Reason follows in the list.
    ''' </summary>
    Private ReadOnly strColumns() As String = {"Company", "Employee_Code", "Card_No", "Machine_No", "First_Name", "Last_Name", "Birth_Date",
        "Join_Date", "Employment_Type", "Confirm_Date", "Branch", "Department", "Designation", "Grade", "Gender"}
    ''' <summary>
    ''' WM_NCLBUTTONDOWN with HT_CAPTION makes a press on the header drag the borderless form.
    ''' </summary>
    Public Const WM_NCLBUTTONDOWN As Int32 = &HA1
    Public Const HT_CAPTION As Int32 = &H2
    Declare Auto Function SendMessage Lib "user32.dll" Alias "SendMessage" (ByVal hWnd As IntPtr, ByVal Msg As Int32, ByVal wParam As Int32, ByVal lParam As Int32) As Int32
    Declare Function ReleaseCapture Lib "user32.dll" Alias "ReleaseCapture" () As Boolean
#End Region

    Public Sub New(Optional ByVal strDbType As String = "SQL")
        strDatabaseType = strDbType
        InitializeComponent()
    End Sub

    Private Sub frmImportEmp_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            AddHandler Me.Paint, AddressOf BorderPaint
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub btn_Browse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Browse.Click
        Try
            Using dlgOpen As New OpenFileDialog
                dlgOpen.Filter = "Employee files (*.csv)|*.csv"
                If dlgOpen.ShowDialog() <> Windows.Forms.DialogResult.OK Then Exit Sub
                txt_FilePath.Text = dlgOpen.FileName
            End Using
            Read_File(txt_FilePath.Text)
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Reads the file into the list; a row the import would refuse (no code or first name, a date that
    ''' is no yyyy-MM-dd, joining before birth) gets its reason at once.
    ''' </summary>
    Friend Sub Read_File(ByVal strFile As String)
        Dim strLines() As String = File.ReadAllLines(strFile)
        Dt_Import = Nothing
        Dim strHeader() As String = If(strLines.Length > 0, strLines(0).Split(","c), New String() {})
        For i As Integer = 0 To strHeader.Length - 1
            strHeader(i) = strHeader(i).Trim.Replace(" ", "_").Replace("*", "")
        Next
        If Not strHeader.SequenceEqual(strColumns, StringComparer.OrdinalIgnoreCase) Then
            dgv_Import.DataSource = Nothing
            MessageBox.Show("The file's first line must name the columns " & String.Join(", ", strColumns), "Invalid File", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If
        Dt_Import = New DataTable("Import")
        For Each strColumn As String In strColumns
            Dt_Import.Columns.Add(strColumn, GetType(String))
        Next
        Dt_Import.Columns.Add("Failure_Reason", GetType(String))
        For Each strLine As String In strLines.Skip(1)
            If strLine.Trim = "" Then Continue For
            Dim strValues() As String = strLine.Split(","c)
            Dim drEmp As DataRow = Dt_Import.NewRow
            For i As Integer = 0 To Math.Min(strValues.Length, strColumns.Length) - 1
                drEmp(i) = strValues(i).Trim
            Next
            Dim lstReason As New List(Of String)
            If strValues.Length <> strColumns.Length Then lstReason.Add("The line has " & strValues.Length & " columns")
            If drEmp("Employee_Code").ToString = "" Or drEmp("First_Name").ToString = "" Then lstReason.Add("Employee Code and First Name are required")
            For Each strDate As String In {"Birth_Date", "Join_Date", "Confirm_Date"}
                Dim dtValue As Date
                If drEmp(strDate).ToString = "" Then Continue For
                If Not Date.TryParseExact(drEmp(strDate).ToString, "yyyy-MM-dd", Nothing, Globalization.DateTimeStyles.None, dtValue) Then
                    lstReason.Add("Invalid " & strDate.Replace("_", " ") & " (yyyy-MM-dd)")
                End If
            Next
            If lstReason.Count = 0 AndAlso drEmp("Birth_Date").ToString <> "" AndAlso drEmp("Join_Date").ToString <> "" AndAlso drEmp("Join_Date").ToString <= drEmp("Birth_Date").ToString Then
                lstReason.Add("Join Date should be greater than Birth Date")
            End If
            If lstReason.Count > 0 Then drEmp("Failure_Reason") = String.Join("; ", lstReason)
            Dt_Import.Rows.Add(drEmp)
        Next
        Fill_Grid()
    End Sub

    Private Sub Fill_Grid()
        dgv_Import.DataSource = Dt_Import
        For Each strColumn As String In strColumns
            dgv_Import.CreateTextBox(strColumn, strColumn.Replace("_", " "), 90, True, True)
        Next
        dgv_Import.CreateTextBox("Failure_Reason", "Failure Reason", 220, True, True)
        lbl_Import.Text = "Employees : " & Dt_Import.Rows.Count
    End Sub

    ''' <summary>
    ''' Sends the rows without a reason, as many as the licence still allows, and keeps in the list the
    ''' rows refused, here or by the import, with the reason.
    ''' </summary>
    Private Sub btn_Import_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Import.Click
        Try
            If Dt_Import Is Nothing OrElse Dt_Import.Rows.Count = 0 Then
                MessageBox.Show("Please choose the file of employees to import", "Import Employee", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
                Exit Sub
            End If
            Dim intFree As Integer = Integer.MaxValue
            If m_Variable.intValid_Emp <> 0 Then
                Using objMaster As New TORMENEXCommonMaster(G_ConString, "EMPMST", strDatabaseType, 1)
                    intFree = m_Variable.intValid_Emp - objMaster.GetMaster(0, strDatabaseType).Tables("Master_info").Rows.Count
                End Using
            End If
            Dim dtSend As DataTable = Dt_Import.Clone
            Dim dtRefused As DataTable = Dt_Import.Clone
            For Each drEmp As DataRow In Dt_Import.Rows
                If IsDBNull(drEmp("Failure_Reason")) AndAlso dtSend.Rows.Count >= intFree Then drEmp("Failure_Reason") = "Please upgrade license to add more Employees."
                If IsDBNull(drEmp("Failure_Reason")) Then dtSend.ImportRow(drEmp) Else dtRefused.ImportRow(drEmp)
            Next
            ' The dates go on as yyyyMMdd, which SQL Server reads the same under any date format.
            For Each drEmp As DataRow In dtSend.Rows
                For Each strDate As String In {"Birth_Date", "Join_Date", "Confirm_Date"}
                    If drEmp(strDate).ToString <> "" Then drEmp(strDate) = Date.ParseExact(drEmp(strDate).ToString, "yyyy-MM-dd", Nothing).ToString("yyyyMMdd")
                Next
            Next
            Dim intImported As Integer = 0
            If dtSend.Rows.Count > 0 Then
                Using objMaster As New TORMENEXCommonMaster(G_ConString, "IMPORT_EMPLOYEE", strDatabaseType, intGlobalUserID)
                    Dim dtResult As DataTable = objMaster.InsertFromTableReturn(dtSend, strDatabaseType).Tables("Import")
                    intImported = dtSend.Rows.Count - dtResult.Rows.Count
                    dtRefused.Merge(dtResult)
                End Using
            End If
            Dt_Import = dtRefused
            Fill_Grid()
            MessageBox.Show(intImported & " employee(s) imported, " & dtRefused.Rows.Count & " refused", "Import Employee", MessageBoxButtons.OK, IIf(dtRefused.Rows.Count = 0, MessageBoxIcon.Information, MessageBoxIcon.Exclamation))
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub btn_Exit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Exit.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' The form has no border of its own, so a one-pixel blue frame is drawn inside its edges.
    ''' </summary>
    Private Sub BorderPaint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs)
        Using borderPen As New Pen(Color.Blue)
            e.Graphics.DrawRectangle(borderPen, New Rectangle(0, 0, Me.Width - 1, Me.Height - 1))
        End Using
    End Sub

    Private Sub pnl_Header_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles pnl_Header.MouseDown, lbl_Header.MouseDown
        ReleaseCapture()
        SendMessage(Me.Handle, WM_NCLBUTTONDOWN, HT_CAPTION, 0)
    End Sub
End Class
