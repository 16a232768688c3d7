Imports System.Data.SqlClient
Imports System.IO
Imports System.Text.RegularExpressions

''' <summary>
''' The database settings Time reads from start_up.ini: server type, authentication mode, instance
''' (NO for none), server name, user, password and application mode. Save checks the connection,
''' creates the program's database when the server does not have it yet, writes start_up.ini, sets
''' the settings globals and blnDbAppled; the callers go on with those globals. Opened with True
''' from the Utility menu, where the running program switches to the saved connection at once.
''' </summary>
Public Class frmDdConfig
    Dim blnFromUtility As Boolean
    Dim df As MyProgress

    Public Sub New(ByVal blnUtility As Boolean)
        InitializeComponent()
        blnFromUtility = blnUtility
    End Sub

    Private Sub frmDdConfig_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Stays False unless Save applies the settings; the callers exit on False.
        blnDbAppled = False
        ' The settings in use (read from start_up.ini) are shown; a first run starts with none.
        ddl_ServerType.SelectedIndex = 0
        ddl_AuthMode.SelectedIndex = Math.Max(0, ddl_AuthMode.Items.IndexOf(G_strAuthMode & ""))
        ddl_AppMode.SelectedIndex = Math.Max(0, ddl_AppMode.Items.IndexOf(G_strAppMode & ""))
        txt_Instance.Text = IIf(String.IsNullOrEmpty(G_strInstanceNm), "NO", G_strInstanceNm)
        txt_ServerName.Text = G_strServerNm
        txt_UserName.Text = G_strDbUserNm
        txt_Password.Text = G_strDbPassword
    End Sub

    ''' <summary>
    ''' The connection strings CheckSqlDatabaseConnection builds, for the database named.
    ''' </summary>
    Private Function ConString(ByVal strDatabase As String) As String
        Dim strServer As String = txt_ServerName.Text.Trim
        If txt_Instance.Text.Trim.ToUpper <> "NO" Then strServer = strServer & "\" & txt_Instance.Text.Trim
        If ddl_AuthMode.Text.ToUpper = "WINDOWS" Then
            Return "server=" & strServer & ";Trusted_Connection=true;Initial Catalog=" & strDatabase & ";"
        End If
        Return "server=" & strServer & ";Initial Catalog=" & strDatabase & ";User ID=" & txt_UserName.Text.Trim & ";Password=" & txt_Password.Text & ";Integrated Security=false;"
    End Function

    Private Function IsInvalidInput() As Boolean
        If txt_Instance.Text.Trim.Length = 0 Then txt_Instance.Text = "NO"
        If txt_ServerName.Text.Trim.Length = 0 Or (ddl_AuthMode.Text = "SQL" And txt_UserName.Text.Trim.Length = 0) Then
            MessageBox.Show("Please enter the server name and the user name.", "Require", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Return True
        End If
        Return False
    End Function

    ''' <summary>
    ''' Opens master with the settings typed in; a failure shows the server's message.
    ''' </summary>
    Private Function CanConnect() As Boolean
        Try
            Using cnn As New SqlConnection(ConString("master"))
                cnn.Open()
            End Using
            Return True
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Sql Server was not found or was not accessible", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End Try
    End Function

    Private Sub btn_Test_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Test.Click
        If IsInvalidInput() Then Exit Sub
        If CanConnect() Then
            MessageBox.Show("Connection succeeded.", "Database Configuration", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub

    Private Sub btn_Save_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Save.Click
        If IsInvalidInput() OrElse Not CanConnect() Then Exit Sub
        Try
            Me.Cursor = Cursors.WaitCursor
            ' The same settings Time.Admin_Load takes from start_up.ini; the database name comes
            ' from the app type.
            G_strDbServer = ddl_ServerType.Text
            G_strAuthMode = ddl_AuthMode.Text
            G_strInstanceNm = txt_Instance.Text.Trim
            G_strServerNm = txt_ServerName.Text.Trim
            G_strDbUserNm = txt_UserName.Text.Trim
            G_strDbPassword = txt_Password.Text
            G_strAppMode = ddl_AppMode.Text
            If intGlobalAppType = 3 Then
                G_strDatabaseNm = "CalvitraInstituteAtt"
            ElseIf intGlobalAppType = 2 Then
                G_strDatabaseNm = "CalvitraCampusAtt"
            Else
                G_strDatabaseNm = "CalvitraSchoolAtt"
            End If
            blnOracle = False
            blnSqlServer = True
            blnAccess = False
            G_ConString = ConString(G_strDatabaseNm)

            If Not DatabaseExists() Then CreateDatabase()

            If SaveEncriptFile(Path.Combine(G_AplPath, "start_up.ini"), String.Join("^", New String() {G_strDbServer, G_strAuthMode, G_strInstanceNm, G_strServerNm, G_strDbUserNm, G_strDbPassword, G_strAppMode})) = False Then
                MessageBox.Show("Database configuration not saved... Contact system administrator!", "Try again", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If
            blnDbAppled = True
            If blnFromUtility Then
                MessageBox.Show("Database configuration saved.", "Database Configuration", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
            Me.Close()
        Catch ex As Exception
            ShowErrorMessage(ex)
        Finally
            If df IsNot Nothing Then df.Dispose()
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Asked on master: a failed open of the database's own connection would be kept by the
    ''' connection pool and refuse the next opens for a while.
    ''' </summary>
    Private Function DatabaseExists() As Boolean
        Using cnn As New SqlConnection(ConString("master"))
            cnn.Open()
            Using cmd As New SqlCommand("select db_id(@name)", cnn)
                cmd.Parameters.AddWithValue("@name", G_strDatabaseNm)
                Return Not IsDBNull(cmd.ExecuteScalar())
            End Using
        End Using
    End Function

    ''' <summary>
    ''' CREATE DATABASE on master, then every script in Database beside the program in name order,
    ''' one batch per GO line, then the default rows (ModMain.Default_Data_Creation_SQL).
    ''' </summary>
    Private Sub CreateDatabase()
        df = New MyProgress
        df.show_data("Please Wait ...Creating Database")
        Using db_con As New BCLEFM.TORMENEXCreateDatabase(ConString("master"), "SQL")
            db_con.ExecuteQry("CREATE DATABASE " & G_strDatabaseNm, "SQL")
        End Using
        Dim arrFiles() As String = Directory.GetFiles(Path.Combine(G_AplPath, "Database"), "*.sql", SearchOption.AllDirectories)
        Array.Sort(arrFiles, StringComparer.Ordinal)
        Using db_con As New BCLEFM.TORMENEXCreateDatabase(G_ConString, "SQL")
            For Each strFile As String In arrFiles
                For Each strBatch As String In Regex.Split(File.ReadAllText(strFile), "^\s*GO\s*$", RegexOptions.Multiline Or RegexOptions.IgnoreCase)
                    If strBatch.Trim.Length > 0 Then db_con.ExecuteQry(strBatch, "SQL")
                Next
            Next
        End Using
        Default_Data_Creation_SQL("SQL")
    End Sub

End Class
