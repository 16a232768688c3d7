' Creates an Oracle user with a fixed set of privileges, and starts a named service if it is
' stopped. Create_Oracle_User checks both names, then runs a CREATE USER statement and then a
' GRANT statement against G_ConString. Start_Service points the shared serviceControl at the
' service and starts it only when it reads stopped. Errors are shown in a message box rather than
' raised.
Imports BCLEFM
Imports System.Text.RegularExpressions

Partial Module ModMain
    Private Function Create_Oracle_User(ByVal strUserNm As String, ByVal strUserPassword As String) As Boolean
        Try

            Dim rCnt As Integer
            Dim AryQry As ArrayList
            Dim Qry As String

            ' Both values are pasted directly into the SQL text. Each must start with a letter and
            ' hold only letters, digits, _, $ or #. For example, "App_1" passes, while "1app" and
            ' "a b" fail; Nothing is rejected before Regex runs.
            If strUserNm Is Nothing OrElse Not Regex.IsMatch(strUserNm, "^[A-Za-z][A-Za-z0-9_$#]*$") OrElse _
               strUserPassword Is Nothing OrElse Not Regex.IsMatch(strUserPassword, "^[A-Za-z][A-Za-z0-9_$#]*$") Then
                MsgBox("Invalid user name or password.")
                Return False
            End If

            AryQry = New ArrayList
            AryQry.Add("CREATE USER " & strUserNm & " IDENTIFIED BY " & strUserPassword & " DEFAULT TABLESPACE USERS TEMPORARY TABLESPACE TEMP")

            ' The GRANT must come second because it names the user that the first statement
            ' creates.
            AryQry.Add("GRANT CREATE SESSION, RESOURCE, CREATE VIEW, CREATE MATERIALIZED VIEW,create procedure ,CREATE SYNONYM,CREATE SEQUENCE,CREATE TRIGGER ,create table  TO " & strUserNm & "")

            For rCnt = 0 To AryQry.Count - 1
                Qry = AryQry(rCnt)
                ' Each statement gets its own connection. A failure is shown, the remaining
                ' statements are skipped, and False is returned.
                Dim Bcon As New TORMENEXCreateDatabase(G_ConString, "ORACLE")

                Try
                    Bcon.ExecuteQry(Qry, "ORACLE")
                Catch ex As Exception
                    MessageBox.Show(ex.Message.ToString)
                    Return False
                Finally
                    If IsNothing(Bcon) = False Then Bcon.Dispose()
                End Try
            Next
            Return True
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        Return False
    End Function

    Public Sub Start_Service(ByVal strServiceName As String)

        Try

            serviceControl.ServiceName = strServiceName
            ' Refresh reloads the status so the check below sees the current state.
            serviceControl.Refresh()

            Dim strStatus As String = serviceControl.Status.ToString 'Check the status operating.

            If strStatus.ToUpper = "STOPPED" Then
                serviceControl.Start() 'Start the service if it stopped.
            End If

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try


    End Sub

End Module
