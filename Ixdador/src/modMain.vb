' Starts the Windows Forms application with a Time form as its main window, and sends unhandled
' exceptions from the UI thread and from the app domain to a modal debug dialog. It also runs a
' list of SQL statements as one transaction against an OLE DB, SQL Server or Oracle connection,
' chosen by a type string. Main registers both exception handlers before Application.Run. The
' UI-thread handler marshals onto myStartupForm's thread before showing the dialog, so that form
' is assigned before the message loop starts.
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports System.Threading
Imports Oracle.DataAccess.Client

Partial Module ModMain
    Private strSplitData() As String
    Private serviceControl As ServiceProcess.ServiceController = New ServiceProcess.ServiceController
    Public oraglob As OracleGlobalization
    Public blnRestart As Boolean
    ''' <summary>
    ''' Target of Invoke in SafeApplication_ThreadException, so errors raised on other threads are
    ''' shown on this form's thread.
    ''' </summary>
    Public myStartupForm As Time

    <STAThread()>
    Sub Main()
        G_AplPath = Application.StartupPath
        Dim currentDomain = System.AppDomain.CurrentDomain
        AddHandler Application.ThreadException, AddressOf Application_ThreadException
        ' CatchException sends UI-thread exceptions to the ThreadException handler instead of
        ' ending the process. The mode has to be set before any form or control is created,
        ' otherwise the call throws.
        Application.SetUnhandledExceptionMode(UnhandledExceptionMode.CatchException)
        ' Catches exceptions from threads outside the message loop. The runtime still ends the
        ' process after this handler returns.
        AddHandler currentDomain.UnhandledException, AddressOf AppDomain_UnhandledException
        Try
            myStartupForm = New Time
            ' Blocks until myStartupForm closes.
            Application.Run(myStartupForm)
        Catch ex As Exception
            ShowDebugOutput(ex)
        End Try
    End Sub

#Region "Exception Handler"

    Private Sub Application_ThreadException(ByVal sender As Object, ByVal e As ThreadExceptionEventArgs)
        SafeApplication_ThreadException(sender, e)
    End Sub

    Private Delegate Sub SafeApplicationThreadException(ByVal sender As Object, ByVal e As ThreadExceptionEventArgs)

    Private Sub SafeApplication_ThreadException(ByVal sender As Object, ByVal e As ThreadExceptionEventArgs)
        If myStartupForm.InvokeRequired Then
            ' Re-enters this same method on the form's thread, where InvokeRequired is False, so
            ' the Else branch shows the dialog there.
            myStartupForm.Invoke(New SafeApplicationThreadException(AddressOf SafeApplication_ThreadException), New Object() {sender, e})
        Else
            ShowDebugOutput(e.Exception)
        End If
    End Sub

    Private Sub AppDomain_UnhandledException(ByVal sender As Object, ByVal e As UnhandledExceptionEventArgs)
        ShowDebugOutput(CType(e.ExceptionObject, Exception))
    End Sub

    Private Sub ShowDebugOutput(ByVal ex As System.Exception)
        Dim errstr As String

        ' Builds one text block from the exception's message, stack trace and source, each on its
        ' own line.
        errstr = "Application Error Exception Message : " & ex.Message.ToString &
                 vbCrLf & " StackTrace : " & ex.StackTrace.ToString &
                 vbCrLf & " Data : " & ex.Message.ToString &
                 vbCrLf & "' Source : " & ex.Source.ToString & ""

        Dim frmError As frmDebug = New frmDebug
        frmError.rtfError.AppendText(errstr)

        ' Modal, so the thread that raised the error waits until the dialog is closed.
        frmError.ShowDialog()
    End Sub

#End Region

    ''' <summary>
    ''' Runs each list item's ToString in list order on one connection and one transaction. If every
    ''' statement succeeds it commits and returns True. On the first exception it rolls back, shows
    ''' the message and falls through to return False. An empty list commits an empty transaction
    ''' and returns True. strDbType is compared in upper case: "access" picks OleDb, "Sql" picks
    ''' SqlClient, and any other value picks Oracle.
    ''' </summary>
    Public Function Insert_Multiple_Tran(ByVal connectionString As String, ByVal stQuery As ArrayList, Optional ByVal strDbType As String = "ACCESS") As Boolean
        If strDbType.ToUpper = "ACCESS" Then
            Using dbCon As New OleDbConnection(connectionString)
                Dim dbCmd As New OleDbCommand
                Dim dbTran As OleDbTransaction = Nothing
                Try
                    dbCon.Open()
                    dbTran = dbCon.BeginTransaction()
                    dbCmd.Connection = dbCon
                    dbCmd.Transaction = dbTran
                    For i As Integer = 0 To stQuery.Count - 1
                        dbCmd.CommandText = stQuery(i).ToString
                        dbCmd.ExecuteNonQuery()
                    Next
                    dbTran.Commit()
                    Return True
                Catch ex As Exception
                    ' dbTran is still Nothing when Open or BeginTransaction failed, so there is
                    ' nothing to roll back.
                    If dbTran IsNot Nothing Then dbTran.Rollback()
                    MsgBox(ex.Message, MsgBoxStyle.Exclamation)
                End Try
            End Using
        ElseIf strDbType.ToUpper = "SQL" Then
            Using dbCon As New SqlConnection(connectionString)
                Dim dbCmd As New SqlCommand
                Dim dbTran As SqlTransaction = Nothing
                Try
                    dbCon.Open()
                    dbTran = dbCon.BeginTransaction()
                    dbCmd.Connection = dbCon
                    dbCmd.Transaction = dbTran
                    For i As Integer = 0 To stQuery.Count - 1
                        dbCmd.CommandText = stQuery(i).ToString
                        dbCmd.ExecuteNonQuery()
                    Next
                    dbTran.Commit()
                    Return True
                Catch ex As Exception
                    If dbTran IsNot Nothing Then dbTran.Rollback()
                    MsgBox(ex.Message, MsgBoxStyle.Exclamation)
                End Try
            End Using
        Else
            ' Any type string other than ACCESS or SQL ends up here, including an empty string.
            Using dbCon As New OracleConnection(connectionString)
                Dim dbCmd As New OracleCommand
                Dim dbTran As OracleTransaction = Nothing
                Try
                    dbCon.Open()
                    dbTran = dbCon.BeginTransaction()
                    dbCmd.Connection = dbCon
                    dbCmd.Transaction = dbTran
                    For i As Integer = 0 To stQuery.Count - 1
                        dbCmd.CommandText = stQuery(i).ToString
                        ' Text that, once trimmed and upper-cased, starts with none of these
                        ' keywords followed by a space is run as a stored procedure named by the
                        ' whole text. For example, "pkg_refresh" becomes a StoredProcedure call,
                        ' while " insert into t values (1)" runs as Text.
                        If dbCmd.CommandText.Trim.ToUpper.StartsWith("SELECT ") = False And
                        dbCmd.CommandText.Trim.ToUpper.StartsWith("INSERT ") = False And
                        dbCmd.CommandText.Trim.ToUpper.StartsWith("UPDATE ") = False And
                        dbCmd.CommandText.Trim.ToUpper.StartsWith("CREATE ") = False And
                        dbCmd.CommandText.Trim.ToUpper.StartsWith("DECLARE ") = False And
                        dbCmd.CommandText.Trim.ToUpper.StartsWith("IF NOT ") = False And
                        dbCmd.CommandText.Trim.ToUpper.StartsWith("IF ") = False And
                        dbCmd.CommandText.Trim.ToUpper.StartsWith("ALTER ") = False And
                        dbCmd.CommandText.Trim.ToUpper.StartsWith("EXEC ") = False And
                        dbCmd.CommandText.Trim.ToUpper.StartsWith("IF OBJECT_ID ") = False And
                        dbCmd.CommandText.Trim.ToUpper.StartsWith("COMMIT ") = False And
                        dbCmd.CommandText.Trim.ToUpper.StartsWith("CONNECT ") = False And
                        dbCmd.CommandText.Trim.ToUpper.StartsWith("GRANT ") = False And
                        dbCmd.CommandText.Trim.ToUpper.StartsWith("SHUTDOWN ") = False And
                        dbCmd.CommandText.Trim.ToUpper.StartsWith("DELETE ") = False And
                        dbCmd.CommandText.Trim.ToUpper.StartsWith("DROP ") = False Then

                            ' Set on every pass, because the command object is reused and would
                            ' otherwise keep the previous statement's type.
                            dbCmd.CommandType = CommandType.StoredProcedure
                        Else
                            dbCmd.CommandType = CommandType.Text
                        End If
                        dbCmd.ExecuteNonQuery()
                    Next
                    dbTran.Commit()
                    Return True
                Catch ex As Exception
                    If dbTran IsNot Nothing Then dbTran.Rollback()
                    MsgBox(ex.Message, MsgBoxStyle.Exclamation)
                End Try
            End Using
        End If
    End Function

End Module
