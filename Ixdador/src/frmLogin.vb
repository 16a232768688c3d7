' A login dialog that also offers database backup and restore. The database kind is chosen from
' the global flags blnSqlServer, then blnAccess, falling back to Oracle, and is kept in strDbtype
' for the other handlers. On a successful login the dialog closes and a home control fills the
' startup form's main panel. On SQL Server, backup and restore point G_strDatabaseNm at master,
' run their statements, then point it back at ONtimeSchool and reconnect. On any other kind, they
' start the Oracle exp or imp tool through Shell. strBackupPath is shared by both handlers and is
' set again from a folder picker each time.
Imports System.Environment
Imports System.Data.OleDb
Imports System.IO
Imports BCLEFM

Public Class frmLogin
    Private objDataSet As DataSet
    Private objUserDataSet As DataSet
    Private objUser As TORMENEXUser
    Private strBackupPath As String
    Private output As String = Nothing
    ''' <summary>
    ''' Holds "SQL", "ACCESS" or "ORACLE". Backup and restore test only for "SQL", so both "ACCESS"
    ''' and "ORACLE" take their Oracle branch.
    ''' </summary>
    Private strDbtype As String
    ''' <summary>
    ''' The database kind is worked out again here, so a change to the global flags after the form
    ''' has loaded still reaches CanLogIn.
    ''' </summary>
    Private Sub btnOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOk.Click
        If blnSqlServer Then
            strDbtype = "SQL"
        ElseIf blnAccess Then
            strDbtype = "ACCESS"
        Else
            strDbtype = "ORACLE"
        End If

      
        Using objUser = New TORMENEXUser(G_ConString, strDbtype)
            ' Both fields are trimmed, so leading and trailing spaces never count. The password
            ' goes through EncryptData before it is handed to CanLogIn.
            If objUser.CanLogIn(txtUserName.Text.Trim(), EncryptData(Me.txtPassword.Text.Trim()), intGlobalUserID, strDbtype) = True Then
                ' The user name is copied before the dialog closes. Close, not Dispose: under Mono a
                ' modal form disposed from its own handler leaves every other window refusing input.
                strLoginUser_Name = txtUserName.Text.Trim()
                Me.Close()
                Dim obj As New UserControl_Home1()
                obj.Dock = DockStyle.Fill
                ' The panel is cleared before the home control is added, so it shows only that
                ' view.
                myStartupForm.pnlMain.Controls.Clear()
                myStartupForm.pnlMain.Controls.Add(obj)
            Else
                MessageBox.Show("Invalid User or password!", "Login Fail", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                ' The typed text is left in place after a failed login, and focus goes back to the
                ' user name.
                txtUserName.Focus()
            End If
        End Using

    End Sub
    ''' <summary>
    ''' Setting strDbtype on load gives the backup and restore handlers a value even if no login has
    ''' been tried yet.
    ''' </summary>
    Private Sub LoginForm1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If blnSqlServer Then
            strDbtype = "SQL"
        ElseIf blnAccess Then
            strDbtype = "ACCESS"
        Else
            strDbtype = "ORACLE"
        End If

    End Sub
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Dispose()


    End Sub

    Private Sub lbl_Setting_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs)
        ' Opens the configuration dialog modally, with False as its argument.
        Dim obj1 As New frmDdConfig(False)
        obj1.ShowDialog()
    End Sub

    Private Sub LinkLabel1_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs)
        Try

            Dim fdlg As New FolderBrowserDialog()
            ' If the picker is cancelled, strBackupPath is empty and the handler stops at the
            ' check below. The folder and file paths are built from it before that check.
            If fdlg.ShowDialog() = Windows.Forms.DialogResult.OK Then
                strBackupPath = fdlg.SelectedPath
            Else
                strBackupPath = ""
            End If

            Dim strCmnd As String = ""
            Dim strDbNm As String = "ONtimeSchool"
            ' A chosen folder C:\Bk gives C:\Bk\<dd-MMM-yyyy>\ONtimeSchool.bak, so each day's
            ' backup gets its own subfolder.
            Dim strNewFolder As String = strBackupPath + "\" + Date.Today.ToString("dd-MMM-yyyy")
            Dim strDBBackupPath As String = strNewFolder + "\" + strDbNm + ".bak"

            If strBackupPath = String.Empty Then
                MessageBox.Show("Please Select Folder to Save BackUp....!", "Backup Path not Specified.")
                Exit Sub
            End If

            If strDbtype.Trim().ToUpper() = "SQL" Then
                'SQL Server
                If My.Computer.FileSystem.DirectoryExists(strNewFolder) = True Then
                    ' An existing folder for today is deleted with all its contents and then
                    ' created again. A second backup on the same day therefore replaces the first,
                    ' and the folder exists before BACKUP writes to it.
                    My.Computer.FileSystem.DeleteDirectory(strNewFolder, FileIO.DeleteDirectoryOption.DeleteAllContents)
                End If

                If My.Computer.FileSystem.DirectoryExists(strNewFolder) = False Then
                    My.Computer.FileSystem.CreateDirectory(strNewFolder)
                End If

                ' The global database name is switched to master for the connection check and the
                ' statements that follow, then set back after the backup.
                G_strDatabaseNm = "master"

                If CheckSqlDatabaseConnection() = True Then
                    ' The log is truncated, then the database is shrunk, then a full backup is
                    ' taken. WITH FORMAT overwrites any existing media set in the target file.
                    ExecuteSQL("backup log " + strDbNm + " with truncate_only", G_ConString)
                    ExecuteSQL("DBCC SHRINKDATABASE (" + strDbNm + ")", G_ConString)
                    ' Single quotes in the path are doubled to keep it a valid T-SQL literal:
                    ' C:\Bob's becomes 'C:\Bob''s\...'.
                    strCmnd = "BACKUP DATABASE " + strDbNm + " TO DISK = '" + strDBBackupPath.Replace("'", "''") + "' WITH FORMAT,NAME = 'Full Backup of  " + strDbNm + "'"

                    ExecuteSQL(strCmnd, G_ConString)
                    G_strDatabaseNm = "ONtimeSchool"
                    CheckSqlDatabaseConnection()
                    MessageBox.Show("Database Backup Completed Successfully.", "File Saved to Path", MessageBoxButtons.OK, MessageBoxIcon.Information)

                Else
                    MessageBox.Show("Sorry could not connect to sql server. Please try again...!", "Start Sql Server", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End If

            Else

                'Use windows solution for Oracle Database
                Dim strCommand As String = "exp " + G_strDbUserNm.Trim() + "/" + G_strDbPassword + "@" + G_strServerNm + " buffer=4096 grants=Y file=" + strBackupPath

                ' Shell returns once the process has started, without waiting for exp to finish,
                ' so the message that follows appears right away.
                Shell(strCommand, AppWinStyle.NormalFocus)
                MessageBox.Show("Database Backup Completed Successfully.", "File Saved to Path", MessageBoxButtons.OK, MessageBoxIcon.Information)

            End If

        Catch ex As Exception
            ' Any exception is shown as its message only and is not rethrown.
            MessageBox.Show(ex.Message.ToString())

        End Try
    End Sub

    Private Sub lklRestore_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs)
        Try

            Dim fdlg As New FolderBrowserDialog()
            ' There is no early exit on a cancelled picker here. With an empty folder the SQL
            ' Server path becomes \ONtime_Att.bak.
            If fdlg.ShowDialog() = Windows.Forms.DialogResult.OK Then
                strBackupPath = fdlg.SelectedPath
            Else
                strBackupPath = ""
            End If

            If strDbtype.ToUpper() = "SQL" Then
                'SQL Server Database
                Dim strDbBackupPath As String = strBackupPath + "\ONtime_Att.bak"
                G_strDatabaseNm = "master"

                If CheckSqlDatabaseConnection() = True Then
                    If MessageBox.Show("Do you want replace dataBase..!", "Please Confirm", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = System.Windows.Forms.DialogResult.Yes Then
                        Dim objDs As New DataSet
                        Dim strQuery As String = "SELECT * FROM sys.objects WHERE object_id = OBJECT_ID(N'[dbo].[Kill_ConDb]') AND type in (N'P', N'PC')"
                        objDs = GetdataSet(strQuery, G_ConString, "SQL")

                        ' A count of zero gives -1 < 0, so the procedure is created only when
                        ' sys.objects has no Kill_ConDb of type P or PC.
                        If objDs.Tables(0).Rows.Count - 1 < 0 Then
                            ' The procedure kills every other session on ONtime_Att, sets the
                            ' database to single user with rollback immediate, restores it from
                            ' @FilePath with replace, and sets it back to multi user.
                            strQuery = "Create procedure Kill_ConDb (@FilePath" + vbTab + "varchar(800)) as declare @execSql varchar(1000), @databaseName varchar(100) set @databaseName = 'ONtime_Att' set @execSql = '' select  @execSql = @execSql + 'kill ' + convert(char(10), spid) + ' ' from    master.dbo.sysprocesses where   db_name(dbid) = @databaseName  and  DBID <> 0 and spid <> @@spid exec(@execSql) alter database ONtime_Att set single_user with rollback immediate;restore database ONtime_Att FROM DISK = @FilePath with replace;alter database ONtime_Att set multi_user with rollback immediate;"
                            ExecuteSQL(strQuery, G_ConString)
                        End If

                        Dim strRestoreCommand As String = "restore database ONtime_Att FROM DISK = '" + strDbBackupPath + "'with replace"

                        Using objDevice As New TORMENEXDevice(G_ConString, enumDeviceOptions.NONE, "SQL")
                            ' The backup path is quote-doubled inside the exec literal and passed
                            ' as the procedure's @FilePath argument.
                            Dim strSpCommand As String = "exec Kill_ConDb '" + strDbBackupPath.Replace("'", "''") + "' "
                            objDevice.DeleteBackup(strSpCommand, "SQL")
                        End Using

                        G_strDatabaseNm = "ONtimeSchool"
                        ' The database name is set back and the connection checked again; the
                        ' result of that check is not used.
                        CheckSqlDatabaseConnection()
                        MessageBox.Show("DataBase Restored Successfully...!", "Done", MessageBoxButtons.OK, MessageBoxIcon.Information)

                    Else
                        MessageBox.Show("Could not Restore Database...!", "Canceled by User")
                    End If

                Else
                    MessageBox.Show("Sorry could not connect to sql server. Please try again...!", "Start Sql Server", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End If

            Else
                'Oracle Database
                If CheckOracleConnection() = True Then
                    If MessageBox.Show("Do you want replace dataBase..!", "Please Confirm", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = System.Windows.Forms.DialogResult.Yes Then
                        ' Uses the same argument pattern as the backup's exp. Nothing is shown if
                        ' the Oracle connection check fails.
                        Dim strCommand As String = "imp " + G_strDbUserNm.Trim() + "/" + G_strDbPassword + "@" + G_strServerNm + " buffer=4096 grants=Y file=" + strBackupPath
                        Shell(strCommand, AppWinStyle.NormalFocus)
                    End If
                End If

            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message.ToString())

        End Try
    End Sub

    Private Sub chk_Utility_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs)

    End Sub
End Class
