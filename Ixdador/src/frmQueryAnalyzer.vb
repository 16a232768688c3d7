''' <summary>
''' Runs a query typed by the support staff against the database and shows its result.
''' </summary>
Public Class frmQueryAnalyzer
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

    Private Sub frmQueryAnalyzer_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            AddHandler Me.Paint, AddressOf BorderPaint
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Runs the query typed on the program's database once the password of the setting
    ''' QueryAnalyzerPassword (strQueryAnalyzerPassword) is typed as it is, and shows the rows it
    ''' returns or the server's error.
    ''' </summary>
    Private Sub btn_Execute_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Execute.Click
        If txt_Password.Text <> strQueryAnalyzerPassword Then
            MessageBox.Show("Please Enter the Query Analyzer Password !", "Wrong Password", MessageBoxButtons.OK, MessageBoxIcon.Stop)
            txt_Password.Focus()
            Exit Sub
        End If
        If txt_Query.Text.Trim = "" Then
            MessageBox.Show("Please Enter a Query !", "Query is Required", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            txt_Query.Focus()
            Exit Sub
        End If
        Try
            Using objDevice As New BCLEFM.TORMENEXDevice(G_ConString, 0, strDatabaseType)
                dgv_Result.AutoGenerateColumns = True
                dgv_Result.DataSource = objDevice.ExecuteProcedure(txt_Query.Text, strDatabaseType)
            End Using
            lbl_Result.Text = "Result : " & dgv_Result.RowCount & " row(s)"
        Catch ex As Exception
            dgv_Result.DataSource = Nothing
            lbl_Result.Text = "Result"
            MessageBox.Show(ex.Message, "Query Failed", MessageBoxButtons.OK, MessageBoxIcon.Error)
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
