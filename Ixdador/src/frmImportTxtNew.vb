Imports BCLEFM
Imports System.IO

''' <summary>
''' Imports punches from a terminal log written as a text file into the punch table.
''' </summary>
Public Class frmImportTxtNew
#Region "Variable Declaration"
    Private strDatabaseType As String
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

    Private Sub frmImportTxtNew_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            AddHandler Me.Paint, AddressOf BorderPaint
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub btn_Exit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Exit.Click
        Me.Close()
    End Sub

    Private Sub btn_Browse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Browse.Click
        Using dlgOpen As New OpenFileDialog()
            dlgOpen.Filter = "AGL Log (*.txt)|*.txt|All Files (*.*)|*.*"
            If dlgOpen.ShowDialog() = Windows.Forms.DialogResult.OK Then txt_FilePath.Text = dlgOpen.FileName
        End Using
    End Sub

    ''' <summary>
    ''' The log a terminal writes, one punch a line, tab-separated: No, Mchn (terminal number), EnNo
    ''' (enrol number), Name, Mode (verify mode), IOMd, DateTime (year first); a header line starts
    ''' with "No". The lines go to tmpTxtImport, SP_TmpTxtImport reads their dates and names the
    ''' first line that is not a punch (then nothing is imported), and sp_ImportPunchFromText adds
    ''' the punches to Tran_DeviceAttRec.
    ''' </summary>
    Private Sub btn_Import_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Import.Click
        Try
            If Not File.Exists(txt_FilePath.Text.Trim) Then
                MessageBox.Show("Please select the log file", "Require!", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Exit Sub
            End If
            Dim dtLines As New DataTable("tmpTxtImport")
            dtLines.Columns.Add("line_no", GetType(Integer))
            For Each strColumn As String In {"mchn", "card_no", "verify_mode", "punch_text", "punch_line"}
                dtLines.Columns.Add(strColumn, GetType(String))
            Next
            Dim arrLines() As String = File.ReadAllLines(txt_FilePath.Text.Trim)
            For intLine As Integer = 0 To arrLines.Length - 1
                Dim strLine As String = arrLines(intLine)
                If strLine.Trim = "" OrElse strLine.TrimStart.StartsWith("No", StringComparison.OrdinalIgnoreCase) Then Continue For
                Dim arrField() As String = strLine.Split(New Char() {ControlChars.Tab}, StringSplitOptions.RemoveEmptyEntries)
                Dim drLine As DataRow = dtLines.NewRow()
                drLine("line_no") = intLine + 1
                drLine("punch_line") = strLine.Trim
                ' The name may be blank, so Mode and DateTime are counted from the line's end.
                If arrField.Length >= 6 Then
                    drLine("mchn") = LogNumber(arrField(1))
                    drLine("card_no") = LogNumber(arrField(2))
                    drLine("verify_mode") = LogNumber(arrField(arrField.Length - 3))
                    drLine("punch_text") = arrField(arrField.Length - 1).Trim
                End If
                dtLines.Rows.Add(drLine)
            Next

            Dim strMessage As String
            Dim dtPunch As DataTable
            Using objDevice As New TORMENEXDevice(G_ConString, 0, strDatabaseType)
                If Not objDevice.BulkInsert_tran(dtLines, "tmpTxtImport", "delete from tmpTxtImport", strDatabaseType) Then
                    Throw New Exception("The log could not be loaded")
                End If
                Using objCommon As New TORMENEXCommonMaster(G_ConString, "SET_DATEFORMAT", strDatabaseType, intGlobalUserID)
                    strMessage = objCommon.Validate_Deletion(0, strDatabaseType, "ymd")
                End Using
                dtPunch = objDevice.ExecuteProcedure("select line_no, mchn, card_no, verify_mode, punch_time from tmpTxtImport order by line_no", strDatabaseType)
            End Using
            dgv_Punch.DataSource = dtPunch
            dgv_Punch.CreateTextBox("line_no", "Line", 60, True, True)
            dgv_Punch.CreateTextBox("mchn", "Device", 80, True, True)
            dgv_Punch.CreateTextBox("card_no", "Card No", 120, True, True)
            dgv_Punch.CreateTextBox("verify_mode", "Mode", 60, True, True)
            dgv_Punch.CreateTextBox("punch_time", "Punch Time", 180, True, True)
            If strMessage <> "" Then
                MessageBox.Show(strMessage, "Invalid Log File", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Exit Sub
            End If
            If dtPunch.Rows.Count = 0 Then
                MessageBox.Show("There is no punch in the log file", "Import AGL Log", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            Using objCommon As New TORMENEXCommonMaster(G_ConString, "PUNCH_FROM_TEXT", strDatabaseType, intGlobalUserID)
                objCommon.DML_Punch("", CDate(dtPunch.Compute("min(punch_time)", "")).Date, CDate(dtPunch.Compute("max(punch_time)", "")), strDatabaseType)
            End Using
            MessageBox.Show(dtPunch.Rows.Count & " punches read from the log, those not yet stored are imported", "Import AGL Log", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>The log writes numbers with leading zeros ("000001001"); the terminals and cards have none.</summary>
    Private Shared Function LogNumber(ByVal strField As String) As String
        Dim lngNumber As Long
        If Long.TryParse(strField.Trim, lngNumber) Then Return lngNumber.ToString
        Return strField.Trim
    End Function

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
