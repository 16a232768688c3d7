' Menu and toolbar handlers of the main form: each one either loads a user control into pnlMain in
' place of the current one, or opens a dialog, and many first record the menu caption in
' strBtnName and set a video-help tag. The screen loaders clear pnlMain, add the new control and
' refresh it, and some apply UserAccess restrictions for any user id other than 1. The backup and
' restore handlers refuse to run in client mode, set G_strDatabaseNm to master while they work
' with SQL Server, and pick the database and .bak file name from intGlobalAppType. A one-minute
' timer drives the scheduled report mailer, and VideoHelp_Tag with its blink timer sets which
' tutorial the help button opens.
Imports System.Data.OleDb
Imports System.Threading
Imports NotificationWindow
Imports System.IO
Imports BCLEFM

Partial Public Class Time
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Shows the employee punch log in the main panel; unlike the date-wise and monthly loaders, it
    ''' applies no UserAccess restriction.
    ''' </summary>
    Public Sub EmployeeWisePunch_Call(ByVal sender As Object, ByVal e As System.EventArgs)
        ' The first argument selects the mode of the shared attendance control and the second is
        ' the caption it shows; the constructor runs before the panel is cleared, so if it throws,
        ' the old screen stays in place.
        Dim objAttandence As New UserControl_Attendance("PUNCH", "Attendance Log Details")
        'Add the User Control to the main window
        pnlMain.Controls.Clear()
        ' Clearing first keeps a single screen in the panel at a time; Controls.Clear removes the
        ' old control without disposing it.
        pnlMain.Controls.Add(objAttandence)
        pnlMain.Refresh()
        ' Tags the screen so that the blinking help button opens the employee punch tutorials.
        VideoHelp_Tag("EMP_PUNCH")
    End Sub

    ''' <summary>
    ''' The trimmed menu caption is stored in strBtnName before the call. The work goes through
    ''' myStartupForm, so the panel that gets replaced is the one on that form, not necessarily on
    ''' Me.
    ''' </summary>
    Private Sub EmployeeDatewisePunch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EmployeeDatewisePunch.Click
        strBtnName = Me.EmployeeDatewisePunch.Text.Trim
        myStartupForm.DailyattLog(sender, e)
        'DAILY ATTD VIDEO
        myStartupForm.VideoHelp_Tag("DATE_PUNCH")
    End Sub

    ''' <summary>
    ''' Loads the date-wise punch log, the same control as EmployeeWisePunch_Call but in
    ''' "PUNCH_DAILY" mode.
    ''' </summary>
    Public Sub DailyattLog(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim objAttandence As New UserControl_Attendance("PUNCH_DAILY", "Date Wise Attendance Log Details ")
        ' User id 1 gets the screen unrestricted; any other user has the access rules for screen
        ' id 23 applied to the control before it is added to the panel.
        If intGlobalUserID <> 1 Then
            Dim obj As New UserAccess(23, intGlobalUserID, strDbtype)
            obj.ApplyRestriction(objAttandence)
        End If
        'Add the User Control to the main window
        pnlMain.Controls.Clear()
        pnlMain.Controls.Add(objAttandence)
        pnlMain.Refresh()
        VideoHelp_Tag("DATE_PUNCH")
    End Sub

    Private Sub StudentWisePunch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles StudentWisePunch.Click
        strBtnName = Me.StudentWisePunch.Text.Trim
        myStartupForm.Student_Wise_Punch(sender, e)
    End Sub
    ''' <summary>
    ''' Student punch list; any exception is shown as a message box instead of being raised. The
    ''' control is built before the panel is cleared, so a failing constructor leaves the previous
    ''' screen visible.
    ''' </summary>
    Public Sub Student_Wise_Punch(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try
            Dim objStudentAttandence As New UserControl_StudentAttendanceList("PUNCH", "Student Attendance Details")
            'Add the User Control to the main window
            pnlMain.Controls.Clear()
            pnlMain.Controls.Add(objStudentAttandence)
            pnlMain.Refresh()
        Catch ex As Exception
            MessageBox.Show(ex.Message.ToString)
        End Try
    End Sub

    Private Sub StudentDatewisePunch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles StudentDatewisePunch.Click
        strBtnName = Me.StudentDatewisePunch.Text.Trim
        myStartupForm.StudentDateWisePunch_Call(sender, e)
    End Sub
    ''' <summary>
    ''' Same as Student_Wise_Punch, but the control is created in "PUNCH_DAILY" mode for the
    ''' date-wise view.
    ''' </summary>
    Public Sub StudentDateWisePunch_Call(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try
            Dim objStudentAttandence As New UserControl_StudentAttendanceList("PUNCH_DAILY", "Date Wise Attendance Log Details ")
            'Add the User Control to the main window
            pnlMain.Controls.Clear()
            pnlMain.Controls.Add(objStudentAttandence)
            pnlMain.Refresh()
        Catch ex As Exception
            MessageBox.Show(ex.Message.ToString)
        End Try
    End Sub

    Private Sub StudentDatewisePA_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles StudentDatewisePA.Click
        strBtnName = Me.StudentDatewisePA.Text.Trim
        myStartupForm.StudentDateWisePresentAbsent()
    End Sub
    ''' <summary>
    ''' Takes no sender or arguments, so the menu handler calls it directly; the restriction uses
    ''' screen id 28 and is skipped for user 1.
    ''' </summary>
    Public Sub StudentDateWisePresentAbsent()
        Dim objStudentAttandence As New UserControl_StudentAttendanceList("STU_ATTENDANCE", "Student Date Wise Attendance")

        'check user access for Student Date Wise PunchList
        If intGlobalUserID <> 1 Then
            Dim obj As New UserAccess(28, intGlobalUserID, strDbtype)
            obj.ApplyRestriction(objStudentAttandence)
        End If
        'Add the User Control to the main window
        pnlMain.Controls.Clear()
        pnlMain.Controls.Add(objStudentAttandence)
        pnlMain.Refresh()
    End Sub

    ''' <summary>
    ''' One handler serves both the EmpAttPro and EmpAttProcess menu items. It sets no strBtnName,
    ''' unlike the other panel-loading handlers.
    ''' </summary>
    Private Sub EmpAttProcess_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EmpAttPro.Click, EmpAttProcess.Click
        myStartupForm.MonthlyAttendance(sender, e)
        'MONTHLYATT VIDEO
        myStartupForm.VideoHelp_Tag("SALARY_PROCESS")
    End Sub
    ''' <summary>
    ''' The monthly attendance calculation screen uses the attendance control in "CALCULATE_DAYS"
    ''' mode, with restriction id 29 for every user except 1.
    ''' </summary>
    Public Sub MonthlyAttendance(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim objAttandence As New UserControl_Attendance("CALCULATE_DAYS", "Calculate Monthly Attendance")
        If intGlobalUserID <> 1 Then
            Dim obj As New UserAccess(29, intGlobalUserID, strDbtype)
            obj.ApplyRestriction(objAttandence)
        End If
        'Add the User Control to the main window
        pnlMain.Controls.Clear()
        pnlMain.Controls.Add(objAttandence)
        pnlMain.Refresh()
        VideoHelp_Tag("SALARY_PROCESS")
    End Sub

    ''' <summary>
    ''' Student attendance calculation opens as a modal dialog instead of replacing the panel; the
    ''' call blocks until the dialog closes.
    ''' </summary>
    Private Sub StuAttProcess_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles StuAttPro.Click, StuAttProcess.Click
        Dim objCalCulateStuAtt As New frmCalCulateStuAtt(strDbtype)
        objCalCulateStuAtt.ShowDialog()
    End Sub
    Private Sub UserInfo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UserInfo.Click
        ' The user login master is opened through the shared master screen, selected by the key
        ' "USER".
        Common_Master_Call("USER", "User Login Information", "Login")
    End Sub
    Private Sub RoleMaster_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RoleMaster.Click
        Common_Master_Call("ROLE", "Access Role", "Role Master")
    End Sub

    ''' <summary>
    ''' Role assignment is a modal dialog that receives the current database type.
    ''' </summary>
    Private Sub UserRights_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UserRights.Click
        Dim objAssignRoleToUser As New frmAssignRoleToUser(strDbtype)
        objAssignRoleToUser.ShowDialog()
    End Sub

    Private Sub AllowedMaster_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AllowedMaster.Click
        Common_Master_Call("USERPERMISSION", "User Pemission Information", "User Permission Master")
    End Sub

    Private Sub Approver_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Approver.Click
        strBtnName = Me.Approver.Text.Trim
        myStartupForm.Common_Master_Call("APPROVER", "Approver Master Information", "Approver Master")
        'Approver VIDEO
        myStartupForm.VideoHelp_Tag("APPROVER")
    End Sub

    Private Sub TeamManagement_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TeamManagement.Click
        strBtnName = Me.TeamManagement.Text.Trim
        myStartupForm.Common_TeamManagement_Call("TEAM", "Team Management Information", "Team Management")
        'TEAM VIDEO
        myStartupForm.VideoHelp_Tag("TEAM")
    End Sub

    ''' <summary>
    ''' Both menu items open the database configuration dialog, and the constructor is passed True.
    ''' </summary>
    Private Sub DBConfiguartion_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DBConfiguartion.Click, DBConfig.Click
        Dim objDBconfig As New frmDdConfig(True)
        objDBconfig.ShowDialog()
    End Sub
    ''' <summary>
    ''' Writes a full SQL Server backup into a dated subfolder of a folder the user picks. Client
    ''' mode is refused, and only the "SQL" database type produces a file.
    ''' </summary>
    Private Sub BackupUtiltiy_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BackupUtility.Click, BackUpDB.Click
        ' The current database name and connection string are saved so the Finally block can put
        ' them back if the method leaves while G_strDatabaseNm is still "master".
        Dim strPrevDatabaseNm As String = G_strDatabaseNm
        Dim strPrevConString As String = G_ConString
        Try
            ' The comparison ignores case, so "client" and "Client" are both refused.
            If G_strAppMode.ToUpper = "CLIENT" Then
                MessageBox.Show("Could Not Backup Database When Application Mode is Client.", "Database Backup", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Exit Sub
            End If
            Dim dlgResult As DialogResult
            Dim FBD As New FolderBrowserDialog
            ' On Cancel the method ends. On OK the chosen folder is stored in the shared
            ' strBackupPath, and an empty selection is rejected.
            dlgResult = FBD.ShowDialog()
            If dlgResult = DialogResult.OK Then
                strBackupPath = FBD.SelectedPath
                If strBackupPath.Length = 0 Then
                    MessageBox.Show("Could not backup Database...!,Please select Path", "Information", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    Exit Sub
                End If
            ElseIf dlgResult = DialogResult.Cancel Then
                Exit Sub
            End If

            Dim strsql As String = ""
            Dim strDatabaseName As String = ""
            ' Picks the database by app type: 3 and 2 each have their own name, and any other
            ' value, including 0 or 1, falls to the school database.
            If intGlobalAppType = 3 Then
                strDatabaseName = "CalvitraInstituteAtt"
            ElseIf intGlobalAppType = 2 Then
                strDatabaseName = "CalvitraCampusAtt"
            Else
                strDatabaseName = "CalvitraSchoolAtt"
            End If

            ' The folder name uses the pattern dd-MMM-yyyy, so the fifth of March in a given year
            ' becomes "05-Mar-" followed by the four-digit year, under the chosen path.
            Dim BackupPathWithDate As String = strBackupPath & "\" & Date.Today.ToString("dd-MMM-yyyy")

            ' Only the "SQL" type is backed up here; for any other type, the method ends silently
            ' after the folder is chosen.
            If strDbtype = "SQL" Then

                Dim BackupFilePath As String = BackupPathWithDate & "\" & strDatabaseName & ".bak"
                If strBackupPath = String.Empty Then
                    MessageBox.Show("Please Select Folder to Save BackUp....!", "Backup Path not Specified.")
                    Exit Sub
                End If
                ' The progress window is created and shown before the directory work and the
                ' BACKUP statement, which run on the UI thread.
                df = New MyProgress
                df.show_data("Please Wait ...Processing")
                Me.Cursor = Cursors.Hand

                ' An existing folder for today is deleted with all its contents, so a second
                ' backup on the same day replaces the first one instead of adding to it.
                If My.Computer.FileSystem.DirectoryExists(BackupPathWithDate) Then
                    My.Computer.FileSystem.DeleteDirectory(BackupPathWithDate, FileIO.DeleteDirectoryOption.DeleteAllContents)
                End If

                If My.Computer.FileSystem.DirectoryExists(BackupPathWithDate) = False Then
                    My.Computer.FileSystem.CreateDirectory(BackupPathWithDate)
                End If

                'check sql server is connection
                G_strDatabaseNm = "master"
                ' CheckSqlDatabaseConnection runs right after G_strDatabaseNm is set to master;
                ' when it returns False, the user is told that the server is unreachable and
                ' nothing is written.
                If CheckSqlDatabaseConnection() Then
                    ' WITH FORMAT starts a new media set in the file. Single quotes in the path
                    ' are doubled for the T-SQL literal, so a folder named O'Neil becomes
                    ' 'O''Neil' inside the statement.
                    strsql = "BACKUP DATABASE " & strDatabaseName & " TO DISK = '" & BackupFilePath.Replace("'", "''") & "' WITH FORMAT,NAME = 'Full Backup of  " & strDatabaseName & "'"
                    ExecuteSQL(strsql, G_ConString)

                    ' Sets the name back to the application database and checks the connection
                    ' again, so later screens use that database; because the name is no longer
                    ' "master", the Finally block leaves it alone.
                    If intGlobalAppType = 3 Then
                        G_strDatabaseNm = "CalvitraInstituteAtt"
                    ElseIf intGlobalAppType = 2 Then
                        G_strDatabaseNm = "CalvitraCampusAtt"
                    Else
                        G_strDatabaseNm = "CalvitraSchoolAtt"
                    End If
                    ''check connection String.
                    CheckSqlDatabaseConnection()
                    Me.Cursor = Cursors.Default
                    df.Dispose()
                    MessageBox.Show("Database Backup Completed Successfully.", "File Saved to Path", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Else
                    Me.Cursor = Cursors.Default
                    df.Dispose()
                    MessageBox.Show("Sorry could not connect to sql server. Please try again...!", "Start Sql Server", MessageBoxButtons.OK, MessageBoxIcon.Stop)
                    Exit Sub
                End If
            End If
        Catch ex As Exception
            ' Any failure, including folder creation or the BACKUP statement itself, shows the
            ' exception text followed by the generic server message.
            Me.Cursor = Cursors.Default
            If df IsNot Nothing Then df.Dispose()
            MessageBox.Show(ex.Message.ToString)
            MessageBox.Show("Sorry could not connect to sql server. Please try again...!", "Start Sql Server", MessageBoxButtons.OK, MessageBoxIcon.Stop)
            Exit Sub
        Finally
            Me.Cursor = Cursors.Default
            If df IsNot Nothing Then df.Dispose()
            ' In a single-line If, every statement after the colon is part of the Then clause, so
            ' the database name and the connection string are restored together, and only when an
            ' early exit or an exception left the name set to "master".
            If G_strDatabaseNm = "master" Then G_strDatabaseNm = strPrevDatabaseNm : G_ConString = strPrevConString
        End Try
    End Sub

    ''' <summary>
    ''' Checks that the chosen folder holds the .bak file for the current app type, then hands off
    ''' to Restore_SQL_Database, which relies on strBackupPath set here.
    ''' </summary>
    Private Sub RestoreUtility_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RestoreUtility.Click, RestoreDB.Click
        Try
            If G_strAppMode.ToUpper = "CLIENT" Then
                MessageBox.Show("Could Not Restore Database When Application Mode is Client.", "Database Restore", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Exit Sub
            End If
            Dim dlgResult As DialogResult
            Dim FBD As New FolderBrowserDialog
            dlgResult = FBD.ShowDialog()
            If dlgResult = DialogResult.OK Then
                strBackupPath = FBD.SelectedPath
                If strBackupPath.Length = 0 Then
                    MessageBox.Show("Could not Restore Database...!,Please select Path", "Information", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    Exit Sub
                End If

                Dim strDatabaseName As String = ""
                If intGlobalAppType = 3 Then
                    ' The leading backslash is part of the file name, so it can be appended
                    ' directly to the folder path.
                    strDatabaseName = "\CalvitraInstituteAtt.bak"
                ElseIf intGlobalAppType = 2 Then
                    strDatabaseName = "\CalvitraCampusAtt.bak"
                Else
                    strDatabaseName = "\CalvitraSchoolAtt.bak"
                End If

                ' Because this uses And, not AndAlso, both sides are evaluated; a missing file
                ' only blocks the restore when the database type is "SQL".
                If File.Exists(strBackupPath & strDatabaseName) = False And strDbtype.ToUpper = "SQL" Then
                    MessageBox.Show("Could not Restore Database...!,(" & strDatabaseName & ") file not found at selected location", "Information", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    Exit Sub
                End If
            ElseIf dlgResult = DialogResult.Cancel Then
                Exit Sub
            End If
            ' Only the SQL database type is restored; for any other type, the method ends after
            ' the folder check.
            If strDbtype.ToUpper = "SQL" Then
                Restore_SQL_Database()
            End If
        Catch ex As Exception
            Me.Cursor = Cursors.Default
            df.Dispose()
            MessageBox.Show(ex.Message.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Replaces the application database with the .bak file in strBackupPath, using a stored
    ''' procedure run from master, and closes the application on success.
    ''' </summary>
    Private Sub Restore_SQL_Database()
        Try
            Dim strsql As String = ""
            Dim strDatabaseName As String = ""
            If intGlobalAppType = 3 Then
                strDatabaseName = "\CalvitraInstituteAtt.bak"
            ElseIf intGlobalAppType = 2 Then
                strDatabaseName = "\CalvitraCampusAtt.bak"
            Else
                strDatabaseName = "\CalvitraSchoolAtt.bak"
            End If
            ' The folder "D:\Bk" and the file name "\<database>.bak" combine to
            ' "D:\Bk\<database>.bak", the same path the restore handler checked.
            Dim BackupFilePath As String = strBackupPath & strDatabaseName
            ' The previous name is restored only on the user-cancel path below.
            Dim strPrevDatabaseNm As String = G_strDatabaseNm
            G_strDatabaseNm = "master"
            'check sql server is connection
            If CheckSqlDatabaseConnection() Then
                ' The progress window and the hand cursor appear only after the user confirms.
                If MessageBox.Show("Do you want replace dataBase..!", "Please Confirm", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = System.Windows.Forms.DialogResult.Yes Then
                    df = New MyProgress
                    df.show_data("Please Wait ...Processing")
                    Me.Cursor = Cursors.Hand
                    Dim dsKill_ConDb As New DataSet
                    ' Looks in sys.objects for a procedure named Kill_ConDb, of type P or PC.
                    strsql = "SELECT * FROM sys.objects WHERE object_id = OBJECT_ID(N'[dbo].[Kill_ConDb]') AND type in (N'P', N'PC')"
                    dsKill_ConDb = GetdataSet(strsql, G_ConString, "SQL")
                    ' Rows.Count - 1 < 0 is true only when no row came back, so the procedure is
                    ' created on the first restore and reused after that.
                    If dsKill_ConDb.Tables(0).Rows.Count - 1 < 0 Then
                        If intGlobalAppType = 3 Then
                            strDatabaseName = "CalvitraInstituteAtt"
                        ElseIf intGlobalAppType = 2 Then
                            strDatabaseName = "CalvitraCampusAtt"
                        Else
                            strDatabaseName = "CalvitraSchoolAtt"
                        End If
                        ' The procedure collects a "kill <spid>" command for each session on the
                        ' target database, skipping its own @@spid, and runs them. It then sets
                        ' the database to single-user with immediate rollback, restores it WITH
                        ' REPLACE from @FilePath, and sets it back to multi-user. The database
                        ' name is written into the body when the procedure is created.
                        strsql = "Create procedure Kill_ConDb (@FilePath" & vbTab & "varchar(800)) as " & _
                                "declare " &
                        "@execSql varchar(1000), " &
                        "@databaseName varchar(100) " &
                        "set @databaseName = '" & strDatabaseName & "' " &
                        "set @execSql = '' " &
                        "select  @execSql = @execSql + 'kill ' + convert(char(10), spid) + ' ' " &
                        "from    master.dbo.sysprocesses " &
                        "where   db_name(dbid) = @databaseName  and  DBID <> 0 and spid <> @@spid " &
                        "exec(@execSql) " &
                        "alter database " & strDatabaseName & "  " &
                        "set single_user with rollback immediate;" &
                        "restore database " & strDatabaseName & "  " &
                        "FROM DISK = @FilePath with replace;" &
                        "alter database " & strDatabaseName & "  " &
                        "set multi_user with rollback immediate;"
                        ExecuteSQL(strsql, G_ConString)
                    End If
                    ' The exec statement, with single quotes in the file path doubled, is passed
                    ' to DeleteBackup with "SQL", and Using disposes the device object afterwards.
                    Using obj As New BCLEFM.TORMENEXDevice(G_ConString, 0, "SQL")
                        strsql = "exec Kill_ConDb '" & BackupFilePath.Replace("'", "''") & "' "
                        obj.DeleteBackup(strsql, "SQL")
                    End Using

                    ' The name is set back to the application database before the success message,
                    ' so it no longer points at master.
                    If intGlobalAppType = 3 Then
                        G_strDatabaseNm = "CalvitraInstituteAtt"
                    ElseIf intGlobalAppType = 2 Then
                        G_strDatabaseNm = "CalvitraCampusAtt"
                    Else
                        G_strDatabaseNm = "CalvitraSchoolAtt"
                    End If
                    Me.Cursor = Cursors.Default
                    df.Dispose()
                    MessageBox.Show("DataBase Restored Successfully...!", "Restart Application", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    ' The application exits after a successful restore, and the user has to start
                    ' it again.
                    Application.Exit()
                Else
                    Me.Cursor = Cursors.Default
                    df.Dispose()
                    ' If the user declines, the previous database name is put back and the
                    ' connection is checked again before the cancel message.
                    G_strDatabaseNm = strPrevDatabaseNm
                    CheckSqlDatabaseConnection()
                    MessageBox.Show("Could not Restore Database...!", "Canceled by User")
                    Exit Sub
                End If
            Else
                MessageBox.Show("Sorry could not connect to sql server. Please try again...!", "Start Sql Server", MessageBoxButtons.OK, MessageBoxIcon.Stop)
                Exit Sub
            End If
        Catch ex As Exception
            Me.Cursor = Cursors.Default
            df.Dispose()
            MessageBox.Show(ex.Message.ToString)
        End Try
    End Sub

    Private Sub ImportEmployee1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ImportEmployee.Click
        Dim objImportEmp As New frmImportEmp(strDbtype)
        objImportEmp.ShowDialog()
    End Sub

    Private Sub ImportStudent_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ImportStudent.Click
        Dim objImportStudent As New frm_ImportStudent(strDbtype)
        objImportStudent.ShowDialog()
    End Sub

    ''' <summary>
    ''' Both bulk-update menu items open the same modal dialog in "BULKUPDATE" mode.
    ''' </summary>
    Private Sub BulkUpdate1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BulkUp.Click, BulkUpdate.Click
        Dim objBulkUpdateEmp As New frm_BulkUpdateEmp("BULKUPDATE", "Bulk Update Employee's Information", strDbtype)
        objBulkUpdateEmp.ShowDialog()
    End Sub

    Private Sub AppConfiguration_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AppConfiguration.Click
        Dim objAppSetting As New frmAppSettings(strDbtype)
        ' MyEvent is wired to MyFunction on each new dialog instance, so that the settings screen
        ' can show or hide the report scheduler menu while it is open.
        AddHandler objAppSetting.MyEvent, AddressOf Me.MyFunction
        objAppSetting.ShowDialog()
    End Sub
    ''' <summary>
    ''' The scheduled report mailer runs once a minute while the program is open.
    ''' </summary>
    Private WithEvents tmrReportScheduler As New System.Windows.Forms.Timer With {.Interval = 60000, .Enabled = True}

    ''' <summary>
    ''' Each tick passes the current time to AutoReport_Mailer. The timer is enabled when it is
    ''' declared, so ticks begin once the form's message loop runs.
    ''' </summary>
    Private Sub tmrReportScheduler_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles tmrReportScheduler.Tick
        AutoReport_Mailer(Date.Now)
    End Sub

    ''' <summary>
    ''' Disposing the timer together with the form stops further ticks from reaching
    ''' AutoReport_Mailer.
    ''' </summary>
    Private Sub Time_Disposed(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Disposed
        tmrReportScheduler.Dispose()
    End Sub

    'do not delete this function 
    Private Sub MyFunction(ByVal strValue As Object)
        ' The check ignores case: "yes" or "YES" shows the scheduler menu, and any other value
        ' hides it.
        If strValue.ToString.ToUpper = "YES" Then
            ReportSchedulerMenu.Visible = True
        Else
            ReportSchedulerMenu.Visible = False
        End If
    End Sub

    Private Sub ReportTemplate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ReportTemplate.Click
        strBtnName = Me.ReportTemplate.Text.Trim
        myStartupForm.Common_Master_Call("REPORTTEMPLATE", "Report Template Setup", "Report Template Setup")
        'Report template VIDEO
        myStartupForm.VideoHelp_Tag("REPORTTEMPLATE")
    End Sub

    ''' <summary>
    ''' Both menu items record the caption of AttendanceLog, whichever one was clicked.
    ''' </summary>
    Private Sub AttendanceLog_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AttendanceLog.Click, AttLog.Click
        strBtnName = Me.AttendanceLog.Text.Trim
        myStartupForm.Attendence_Log(sender, e)
    End Sub
    Public Sub Attendence_Log(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try
            ' The email/SMS control in "ATT_LOG" mode shows the attendance log.
            Dim objAttandenceLog As New UserControl_EmailSms("ATT_LOG", "Attendence Log")
            'Add the User Control to the main window
            pnlMain.Controls.Clear()
            pnlMain.Controls.Add(objAttandenceLog)
            pnlMain.Refresh()
        Catch ex As Exception
            MessageBox.Show(ex.Message.ToString)
        End Try
    End Sub

    Private Sub EmailSMSLog_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EmailSMSLog.Click, Email_Log.Click
        ' Loaded straight into this form's panel, without strBtnName, myStartupForm or an access
        ' restriction.
        Dim objAttandenceLog As New UserControl_EmailSms("SMS_EMAIL_LOG_DET", "SMS/Email Log Details")
        'Add the User Control to the main window
        pnlMain.Controls.Clear()
        pnlMain.Controls.Add(objAttandenceLog)
        pnlMain.Refresh()
    End Sub

    Private Sub MemoTemplate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MemoTemplate.Click
        strBtnName = Me.MemoTemplate.Text.Trim
        myStartupForm.Common_Master_Call("TEMPLATE_MST", "Template Master Creation", "Template Master")
    End Sub
    Private Sub EmployeeTemplate1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EmployeeTemplate.Click
        strBtnName = Me.EmployeeTemplate.Text.Trim
        myStartupForm.Common_Master_Call("EMP_TEMPLATE", "Email/SMS Configuration Setting", "Email Configuration Setting")
    End Sub
    Private Sub StudentTemplate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles StudentTemplate.Click
        strBtnName = Me.StudentTemplate.Text.Trim
        myStartupForm.Common_Master_Call("STU_TEMPLATE", "Email/SMS Configuration Setting", "Email Configuration Setting")
    End Sub

    Private Sub EmailSetup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EmailSetup.Click
        strBtnName = Me.EmailSetup.Text.Trim
        myStartupForm.Common_Master_Call("EMAILCONFIQ", "Email Setup Setting", "Email Setup Setting")
        myStartupForm.VideoHelp_Tag("EMAILCONFIQ")
    End Sub
    Private Sub SMSAPI_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SMSAPI.Click
        strBtnName = Me.SMSAPI.Text.Trim
        myStartupForm.Common_Master_Call("SMSAPI", "SMS API Setting", "SMS API Setting")
    End Sub
    Private Sub EmailSMSInterval_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EmailSMSInterval.Click
        myStartupForm.Common_Master_Call("EMAILSMS", "Email/SMS Interval", "Email/SMS Interval")
    End Sub

    Private Sub BulkSMSEmail_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BulkSMSEmail.Click
        strBtnName = Me.BulkSMSEmail.Text.Trim
        myStartupForm.Bulk_Email_Sms(sender, e)
    End Sub

    ''' <summary>
    ''' Bulk email/SMS screen, built on the same email/SMS control in "BULK_EMAILSMS" mode; a
    ''' constructor failure is reported and the old screen stays.
    ''' </summary>
    Public Sub Bulk_Email_Sms(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try
            Dim objBulkEmail As New UserControl_EmailSms("BULK_EMAILSMS", "Bulk Email/SMS")
            'Add the User Control to the main window
            pnlMain.Controls.Clear()
            pnlMain.Controls.Add(objBulkEmail)
            pnlMain.Refresh()
        Catch ex As Exception
            MessageBox.Show(ex.Message.ToString)
        End Try

    End Sub

    Private Sub StudentAttRpeort_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles StudentAttRpeort.Click
        ' Using disposes the report dialog as soon as ShowDialog returns.
        Using objReportCaller As New Frm_ReportCallerStudent("STUDENT", "Student Report", 37, strDbtype)
            objReportCaller.ShowDialog()
        End Using
    End Sub

    Private Sub DailtyAttReport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DailtyAttReport.Click
        ' Not wrapped in Using; the dialog object is dropped when the handler ends.
        Dim objDailyReportCaller As New frm_ReportCaller("DAILY", "Daily Attendance Report", 0, strDbtype)
        objDailyReportCaller.ShowDialog()
    End Sub

    Private Sub EmployeeMonthlyReport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EmployeeMonthlyReport.Click
        Dim objMonthlyReportCaller As New frm_ReportCaller("MONTHLY", "Monthly Attendance Report", 6, strDbtype)
        objMonthlyReportCaller.ShowDialog()
    End Sub

    Private Sub SalaryReport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SalaryReport.Click
        Dim objMonthlyReportCaller As New frm_ReportCaller("SALARY", "Monthly Salary Report", 0, strDbtype)
        objMonthlyReportCaller.ShowDialog()
    End Sub
    Private Sub EmployeeInfo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EmployeeInfo.Click
        Dim objMonthlyReportCaller As New frm_ReportCaller("EMPMST", "Employee Information Report", 0, strDbtype)
        objMonthlyReportCaller.ShowDialog()
    End Sub

    Private Sub EmployeeLeaveReport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EmployeeLeaveReport.Click
        Dim objMonthlyReportCaller As New frm_ReportCaller("LEAVE", "Employee Leave Report", 8, strDbtype)
        objMonthlyReportCaller.ShowDialog()
    End Sub

    Private Sub OnDutyReport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OnDutyReport.Click
        Dim objReportCaller As New frm_ReportCaller("ODLEAVE", "Employee On-Duty Report", 9, strDbtype)
        objReportCaller.ShowDialog()
    End Sub
    Private Sub EmployeeShiftReport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EmployeeShiftReport.Click
        Dim objsftmstReport As New frm_ReportCaller("SHIFT", "Employee Scheduler Report", 10, strDbtype)
        objsftmstReport.ShowDialog()
    End Sub
    Private Sub MasterReport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MasterReport.Click
        Using objsftmstReport As New frm_MasterReportCaller("MASTER", "Master Report", 11, strDbtype)
            objsftmstReport.ShowDialog()
        End Using
    End Sub

    Private Sub EmployeeReport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EmployeeReport.Click
        Using objReportCaller As New frm_ReportLeftJoin("EMP_STATUS", "Employee Information Report", 24, strDbtype)
            objReportCaller.ShowDialog()
        End Using
    End Sub

    Private Sub Gr_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GraphReport.Click
        ' Both True flags are passed to the graph viewer constructor together with the
        ' "TODAY_PRESENT" key.
        Using objReportcaller As New frmGraphViewer("TODAY_PRESENT", "Attendance Report With Graph", True, True, strDbtype)
            objReportcaller.ShowDialog()
        End Using
    End Sub
    Private Sub Memo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Memo.Click
        Using objMonthlyReportCaller As New frm_ReportCallerMemo("MEMO", "Memo Report", 0, strDbtype)
            objMonthlyReportCaller.ShowDialog()
        End Using
    End Sub

    Private Sub CustomReport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CustomReport.Click
        Using objCustomReport_Caller As New frm_CustomReport_Caller(strDbtype)
            objCustomReport_Caller.ShowDialog()
        End Using
    End Sub
    Private Sub DeviceStatus_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DeviceStatus.Click
        Using objMonthlyReportCaller As New frm_DeviceListCaller("DEVICE", "Device Report", 0, strDbtype)
            objMonthlyReportCaller.ShowDialog()
        End Using
    End Sub

    Private Sub BatchReport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BatchReport.Click
        Using objMonthlyReportCaller As New frm_BatchReportcaller("BATCH", "Batch Report", 38, strDbtype)
            objMonthlyReportCaller.ShowDialog()
        End Using
    End Sub

    Private Sub StudentInfo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles StudentInfo.Click
        Using objMonthlyReportCaller As New frm_ReportcallerStudentInfo("STUDENTINFO", "Student Information", 39, strDbtype)
            objMonthlyReportCaller.ShowDialog()
        End Using
    End Sub

    Private Sub ReportSchConfig_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ReportSchConfig.Click
        Common_Master_Call("REPORTCONFIGTRA", "Report Configuration Transaction", "Report Configuration Transaction")
    End Sub

    Private Sub EmpSchConfig_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EmpSchConfig.Click
        Common_Master_Call("REPORTGROUPEMP", "Report Group Employee Config.", "Report Group Employee Config.")
    End Sub

    Private Sub ReportGroup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ReportGroup.Click
        Common_Master_Call("REPORTGROUPCONFIG", "Report Group Master", "Report Group Master")
    End Sub

    Private Sub Scheduler_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Scheduler.Click
        Common_Master_Call("SCHEDULER", "Scheduler Master", "Scheduler Master")
    End Sub

    Private Sub Help_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HelpTool.Click
        Dim HelpName As String
        If intGlobalAppType = 3 Then
            HelpName = "EFMInstitute.chm"
        ElseIf intGlobalAppType = 2 Then
            HelpName = "EFMCampus.chm"
        Else
            HelpName = "EFMSchool.chm"
        End If
        ' The help file follows the same app type mapping as the database name and is passed as a
        ' bare file name. "Introduction" is a name, not a numeric topic id, so it is looked up as an
        ' index keyword.
        Help.ShowHelp(Me.ParentForm, HelpName, HelpNavigator.KeywordIndex, "Introduction")
    End Sub
    Private Sub CBT_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CBTTool.Click
        ' Created without a tag, unlike btn_VideoHelp_Click, which passes the current strVTag to
        ' frmVideo.
        Dim objfrm As New frmVideo
        objfrm.ShowInTaskbar = True
        objfrm.ShowDialog()
    End Sub

    Private Sub ProductLincense_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ProductLicense.Click
        Dim objfrmReg As New frmRegistration(strDbtype)
        objfrmReg.ShowDialog()
    End Sub

    Private Sub UpdateLicense_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UpdateLicense.Click
        Dim frm As New frmUpdateLic(strDbtype)
        frm.ShowDialog()
    End Sub

    Private Sub About_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AboutTool.Click
        ' Uses the form's default instance, so the same About form object is reused between calls.
        frmAbout.ShowDialog()
    End Sub

    Private Sub QueryAnalyzer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles QueryAnalyzer.Click
        Dim fobj As New frmQueryAnalyzer(strDbtype)
        ' Show is not modal, so the query window stays open beside the main form and this handler
        ' returns at once.
        fobj.Show()
    End Sub

    Private Sub Logout_Click(sender As System.Object, e As System.EventArgs) Handles LogoutMenu.Click
        ' After confirmation, the whole application exits; no return to a login screen happens
        ' here.
        If MessageBox.Show("Are You Sure To Logout....", "Please Confirm", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = System.Windows.Forms.DialogResult.Yes Then
            Application.Exit()
        End If
    End Sub

    ''' <summary>
    ''' Stores the tag that btn_VideoHelp_Click will use. "HIDE" hides the help button and stops its
    ''' blinking; any other tag shows it and starts the blink timer.
    ''' </summary>
    Public Sub VideoHelp_Tag(ByVal strVidTag As String)
        strVTag = strVidTag
        If strVTag = "HIDE" Then
            btn_VideoHelp.Visible = False
            Timer_VidoHelp.Enabled = False
        Else
            btn_VideoHelp.Visible = True
            Timer_VidoHelp.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Opens the tutorials of the screen last tagged by VideoHelp_Tag.
    ''' </summary>
    Private Sub btn_VideoHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_VideoHelp.Click
        ' Reads strVTag when the button is clicked, so the tutorials match the tag set most
        ' recently, whatever screen set it.
        Dim objVideo As New frmVideo(strVTag)
        objVideo.ShowInTaskbar = True
        objVideo.ShowDialog()
    End Sub

    Private Sub Timer_VidoHelp_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer_VidoHelp.Tick
        Try
            ' Alternates yellow-on-black and white-on-red on each tick; any starting color other
            ' than yellow goes to yellow first.
            If btn_VideoHelp.BackColor = Color.Yellow Then
                btn_VideoHelp.BackColor = Color.Red
                btn_VideoHelp.ForeColor = Color.White
            Else
                btn_VideoHelp.BackColor = Color.Yellow
                btn_VideoHelp.ForeColor = Color.Black
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

End Class
