Imports System.Data.SqlClient
Imports System.IO
Imports System.Net
Imports System.Net.Sockets
Imports System.Text.RegularExpressions

''' <summary>
''' Starts the SQL Server stand-in once for the test run, on a free port with its own data folder,
''' and makes fresh databases that hold the program's tables, types, view and seed rows.
''' </summary>
Public Class SqlServerFixture
    Implements IDisposable

    Private ReadOnly objProcess As Process
    Private ReadOnly strDataDir As String
    Private ReadOnly intPort As Integer
    Private ReadOnly strBaseDir As String = AppDomain.CurrentDomain.BaseDirectory

    Public Sub New()
        Dim listener As New TcpListener(IPAddress.Loopback, 0)
        listener.Start()
        intPort = CType(listener.LocalEndpoint, IPEndPoint).Port
        listener.Stop()
        strDataDir = Path.Combine(Path.GetTempPath(), "sqlstandin-" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(strDataDir)

        Dim strExe As String = Path.GetFullPath(Path.Combine(strBaseDir, "..", "..", "..", "..", "stubs", "SqlServer", "bin", "Debug", "net48", "SqlServer.exe"))
        Dim info As New ProcessStartInfo("mono", """" & strExe & """ --port " & intPort & " --data """ & strDataDir & """")
        info.UseShellExecute = False
        info.RedirectStandardOutput = True
        info.RedirectStandardError = True
        Dim listening As New Threading.ManualResetEvent(False)
        objProcess = New Process()
        objProcess.StartInfo = info
        AddHandler objProcess.OutputDataReceived, Sub(s, e)
                                                      If e.Data IsNot Nothing AndAlso e.Data.IndexOf("listening", StringComparison.OrdinalIgnoreCase) >= 0 Then listening.Set()
                                                  End Sub
        objProcess.Start()
        objProcess.BeginOutputReadLine()
        objProcess.BeginErrorReadLine()
        If Not listening.WaitOne(60000) Then
            Dispose()
            Throw New InvalidOperationException("The SQL Server stand-in did not start: " & strExe)
        End If
    End Sub

    Private Function ConString(ByVal strDatabase As String) As String
        Return "server=127.0.0.1," & intPort & ";Initial Catalog=" & strDatabase & ";User ID=sa;Password=Campus#2024;Integrated Security=false;"
    End Function

    ''' <summary>
    ''' Creates a new database, runs the program's Database\*.sql scripts on it in name order,
    ''' one batch per GO line, and returns its connection string.
    ''' </summary>
    Public Function NewDatabase() As String
        Dim strName As String = "T" & Guid.NewGuid().ToString("N")
        Using con As New SqlConnection(ConString("master"))
            con.Open()
            Using cmd As New SqlCommand("CREATE DATABASE " & strName, con)
                cmd.ExecuteNonQuery()
            End Using
        End Using
        Dim strConString As String = ConString(strName)
        Using con As New SqlConnection(strConString)
            con.Open()
            For Each strFile As String In ScriptFiles()
                For Each strBatch As String In Regex.Split(File.ReadAllText(strFile), "^\s*GO\s*$", RegexOptions.Multiline Or RegexOptions.IgnoreCase)
                    If strBatch.Trim().Length = 0 Then Continue For
                    Using cmd As New SqlCommand(strBatch, con)
                        cmd.ExecuteNonQuery()
                    End Using
                Next
            Next
        End Using
        Return strConString
    End Function

    ' The scripts ship beside the program; a test build that references it has them beside itself.
    Private Function ScriptFiles() As String()
        Dim strDir As String = Path.Combine(strBaseDir, "Database")
        If Not Directory.Exists(strDir) Then
            strDir = Path.GetFullPath(Path.Combine(strBaseDir, "..", "..", "..", "..", "Ixdador", "src", "bin", "Debug", "net48", "Database"))
        End If
        Dim files As String() = Directory.GetFiles(strDir, "*.sql", SearchOption.AllDirectories)
        Array.Sort(files, StringComparer.Ordinal)
        Return files
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        Try
            If objProcess IsNot Nothing AndAlso Not objProcess.HasExited Then
                objProcess.Kill()
                objProcess.WaitForExit(5000)
            End If
        Catch ex As InvalidOperationException
        End Try
        Try
            Directory.Delete(strDataDir, True)
        Catch ex As IOException
        End Try
    End Sub
End Class

<CollectionDefinition("SqlServer")>
Public Class SqlServerCollection
    Implements ICollectionFixture(Of SqlServerFixture)
End Class
