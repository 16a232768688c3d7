' Startup and navigation for the main window, the partial Time form. On Load it requires Windows
' administrator rights and fixes the app type. It then reads or creates the encrypted connection
' settings, checks the SQL connection and validates the license. After that it applies any pending
' release, compares the assembly version with the database release, and shows the login dialog
' with the menus hidden. The other handlers answer menu clicks by putting one user control at a
' time into pnlMain, often through Common_Master_Call with a screen tag and a header, or by
' opening a dialog. State is shared through globals such as strDbtype, intGlobalUserID,
' intGlobalAppType and strBtnName, and several handlers go through myStartupForm instead of this
' instance.
Imports System.IO
Imports System.Security.Permissions
Imports BCLEFM

Partial Public Class Time
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Holds the RELEASE master table last read by LoadMaxRelease; only its first row is ever read.
    ''' </summary>
    Dim Dt_ReleaseInfo As New DataTable

    ''' <summary>
    ''' Runs the startup checks in a fixed order: rights, app type, connection settings, database
    ''' connection, license, release, version, then login. Each failing stage ends the application
    ''' before the next one runs. Any exception is passed to ShowErrorMessage instead of escaping
    ''' the Load event.
    ''' </summary>
    Private Sub Admin_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load

        Dim blnUserIsAdmin As Boolean
        Dim ADMS_Path As String

        Dim objPrincipal As Object
        Dim objIdentity As Object

        Try
            ' blnLoad stays True until the login labels are filled near the end, marking that
            ' startup is still in progress.
            blnLoad = True
            G_AplPath = Application.StartupPath

            ' IsInRole on a WindowsPrincipal built from the current token decides admin rights;
            ' under UAC an unelevated process reports False, so the program has to be run
            ' elevated.
            objIdentity = System.Security.Principal.WindowsIdentity.GetCurrent()
            objPrincipal = New System.Security.Principal.WindowsPrincipal(objIdentity)
            blnUserIsAdmin = objPrincipal.IsInRole(Security.Principal.WindowsBuiltInRole.Administrator)

            If blnUserIsAdmin = False Then
                MessageBox.Show("You must have administrative rights to use the application! application will now exit.", "Error: no administative rights", MessageBoxButtons.OK, MessageBoxIcon.Error)
                ' The form is disposed before Application.Exit so no main window remains when the
                ' message loop ends.
                Dispose()
                Application.Exit()
                Return
            End If

            ADMS_Path = Application.StartupPath & "\"

            ' The type is fixed at 2, so every later type branch takes the College path. For
            ' example, strAppTag becomes "SCA", strRegPathG becomes "SOFTWARE\EDU\SCA" and
            ' G_strDatabaseNm becomes "CalvitraCampusAtt".
            intGlobalAppType = 2 'App Type 3=Institute, 2=College, 1=School

            If intGlobalAppType = 3 Then

                Text = "Calvitra Coaching Institute Attendance"
                SchoolMaster.Text = "Institute Master"
                strAppTag = "SIA"

            ElseIf intGlobalAppType = 2 Then

                Text = "Calvitra Campus Attendance"
                SchoolMaster.Text = "College Master"
                strAppTag = "SCA"

            Else

                Text = "Calvitra School Attendance"
                SchoolMaster.Text = "School Master"
                strAppTag = "SSA"

            End If

            ' Type 1 hides all four batch menus. Other types show the batch report and management
            ' menus, while the report scheduler stays hidden for every type.
            If intGlobalAppType = 1 Then
                BatchReport.Visible = False
                BatchManagement.Visible = False
                ReportSchedulerMenu.Visible = False
                BatchAttendance.Visible = False
            Else
                BatchReport.Visible = True
                BatchManagement.Visible = True
                ReportSchedulerMenu.Visible = False

                ' BatchAttendance is shown for only two product serials; the same test is repeated
                ' at the end of Load, after license validation has run.
                If strProdSerial = "I081752170" Or strProdSerial = "I081752581" Then
                    BatchAttendance.Visible = True 'this option is only for selected institutes
                End If

            End If
            SetFileName()

            ' strAppTag must already be set by the type branch above, because the registry path
            ' and the license file name are built from it here.
            strRegPathG = "SOFTWARE\EDU\" & strAppTag
            strWindowPath = Environment.GetFolderPath(Environment.SpecialFolder.System) & "\" & strLicWinFilNm

            ' With no start_up.ini, the connection settings come from the frmDdConfig dialog;
            ' blnDbAppled tells whether that dialog applied them.
            If File.Exists(G_AplPath & "\start_up.ini") = False Then

                Dim frmDd As New frmDdConfig(False)
                frmDd.ShowDialog()
                ' Cancelled, the dialog leaves no settings to connect with.
                If Not blnDbAppled Then
                    Application.Exit()
                    Exit Sub
                End If

            Else
                ' The decrypted settings are one "^"-separated record. Its fields, in order, are
                ' database server, auth mode, instance, server name, user, password and app mode.
                strSplitData = (ReadDecriptFile((G_AplPath & "\start_up.ini"))).ToString.Split("^")

                ' Only SQL Server is supported on this path, so the other database flags are
                ' cleared.
                blnOracle = False
                blnSqlServer = True
                blnAccess = False

                strDbtype = "SQL"
                strDbtype = "SQL"

                If strSplitData.Length > 0 Then
                    G_strDbServer = strSplitData(0).ToString
                    G_strAuthMode = strSplitData(1).ToString
                    G_strInstanceNm = strSplitData(2).ToString
                    G_strServerNm = strSplitData(3).ToString
                    G_strDbUserNm = strSplitData(4).ToString
                    G_strDbPassword = strSplitData(5).ToString
                    ' G_strAppMode is later compared with "Server" to decide whether releases are
                    ' applied from this machine.
                    G_strAppMode = strSplitData(6).ToString
                    ' The database name comes from the app type, not from the settings file.
                    If intGlobalAppType = 3 Then
                        G_strDatabaseNm = "CalvitraInstituteAtt"
                    ElseIf intGlobalAppType = 2 Then
                        G_strDatabaseNm = "CalvitraCampusAtt"
                    Else
                        G_strDatabaseNm = "CalvitraSchoolAtt"
                    End If

                End If
            End If
            ' A Debug.txt file beside the executable turns on message boxes that report each
            ' startup stage.
            If File.Exists(G_AplPath & "\Debug.txt") = True Then :MsgBox("Startup success") : End If

            ' Without a working connection, the license and release checks below could not read
            ' the database, so startup stops here.
            If CheckSqlDatabaseConnection() = False Then
                MessageBox.Show("Please restart application....", "Restart Application", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Application.Exit()
                Exit Sub
            End If

            If File.Exists(G_AplPath & "\Debug.txt") = True Then :MsgBox("DbConnection success") : End If

            strDbtype = "SQL"

            strLicpath = G_AplPath

            Dim strActivate As String = ""
            Dim strDialogText As String = ""
            Dim strDialogTitle As String = ""


            ' ValidateActivatedLic returns a status code. The Select below only shows a message
            ' for it; the If after the Select decides whether startup goes on.
            strActivate = ValidateActivatedLic()

            Select Case (strActivate)

                Case "REGWINFAIL"
                    strDialogText = "License validation failed...Mismatched"
                    strDialogTitle = "Contact support team"
                    MessageBox.Show(strDialogText, strDialogTitle, MessageBoxButtons.OK, MessageBoxIcon.Error)

                Case "REGDBFAIL"
                    strDialogText = "Server License validation failed...Mismatched"
                    strDialogTitle = "Contact support team"
                    MessageBox.Show(strDialogText, strDialogTitle, MessageBoxButtons.OK, MessageBoxIcon.Error)

                Case "DEACTIVE"

                    strDialogText = "License is Deactive now..."
                    strDialogTitle = "Please activate"
                    MessageBox.Show(strDialogText, strDialogTitle, MessageBoxButtons.OK, MessageBoxIcon.Error)


                Case "TRIALEXPIRED"

                    strDialogText = "Application trial period expired..."
                    strDialogTitle = "Contact support team"
                    MessageBox.Show(strDialogText, strDialogTitle, MessageBoxButtons.OK, MessageBoxIcon.Error)

                ' A first start with no license gets a trial. On success the license is validated
                ' again so that startup continues with trial values.
                Case "GETTRIAL"

                    If Save_DemoLic() = False Then
                        strDialogText = "Unable to register as trial..."
                        strDialogTitle = "Contact System Administrator"
                        MessageBox.Show(strDialogText, strDialogTitle, MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Else
                        ' Read back as a later start reads it, so the serial ("Trial"), validity
                        ' and counts of the new trial are set.
                        ValidateActivatedLic()
                    End If

                Case "REGDEL"
                    strDialogText = "Invalid operation, Lic info changed..."
                    strDialogTitle = "Contact support team"
                    MessageBox.Show(strDialogText, strDialogTitle, MessageBoxButtons.OK, MessageBoxIcon.Error)

                Case "INVALIDDATE"
                    strDialogText = "Invalid System Date as per last activation date..."
                    strDialogTitle = "Contact support team"
                    MessageBox.Show(strDialogText, strDialogTitle, MessageBoxButtons.OK, MessageBoxIcon.Error)

                ' Expired licenses get a message here but are not in the exit lists below, so
                ' startup goes on for them.
                Case "LICEXPIRED", "EXPIRED"

                    strDialogText = "Application license validity period expired... Pleas Renew"
                    strDialogTitle = "Contact support team"
                    MessageBox.Show(strDialogText, strDialogTitle, MessageBoxButtons.OK, MessageBoxIcon.Error)


            End Select

            ' These codes send the user to registration and then end the app. MISMATCHCLIENTSERVER
            ' and SYSINFO get no message box above, and reach registration directly.
            If strActivate = "REGWINFAIL" Or strActivate = "MISMATCHCLIENTSERVER" Or strActivate = "REGDBFAIL" Or strActivate = "DEACTIVE" Or strActivate = "SYSINFO" Or strActivate = "TRIALEXPIRED" Or strActivate = "REGDEL" Then

                If File.Exists(G_AplPath & "\Debug.txt") = True Then :MsgBox(strActivate) : End If

                Dim actflow As New frmRegistration(strDbtype)
                actflow.ShowDialog()

                Dispose()
                Application.Exit()

                Exit Sub

            ElseIf strActivate = "INVALIDDATE" Then

                Dispose()
                Application.Exit()
                Exit Sub

            End If

            ' Loads intCurRelease_Id before the release check below.
            LoadMaxRelease()

            ' Releases are applied only from a Server-mode install with a non-trial serial. An id
            ' of 1 to 3 is applied; 0 or 4 and above are skipped. With an expired license, a
            ' release is still applied when dtValidity is on or after the fixed cutoff date.
            If G_strAppMode = "Server" And strProdSerial <> "Trial" Then

                If intCurRelease_Id < 4 And intCurRelease_Id > 0 Then

                    If blnValidLic = True Then
                        Release(intCurRelease_Id)
                    Else
                        If (blnValidLic = False And DateTime.Compare(dtValidity.Date, (stringToDate("2019-09-18", "yyyy-MM-dd")).Date) >= 0) Then
                            Release(intCurRelease_Id)
                        Else
                            MessageBox.Show("Dear customer your application license subscription period is expired, Please renew your license to avail this release", "Application subscription period expired", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)

                            Dim actflow As New frmRegistration("SQL")
                            actflow.ShowDialog()
                            Application.Exit()
                        End If
                    End If
                End If


            End If

            ' Read again so that intCurRelease_Id, strVersion and the version labels reflect the
            ' release row as it is after any Release call above.
            LoadMaxRelease()

            strAppVersion = My.Application.Info.Version.ToString().Trim()
            strVersion = strVersion & ".0"

            If strAppVersion <> strVersion Then
                MessageBox.Show("Application version is not compatible with current database", "Require", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Application.Exit()

            Else
                ' The menus stay hidden while the modal login dialog is open, and come back once
                ' it closes, whatever its outcome.
                ShowHideMenu(False)

                Dim objLogin As New frmLogin
                objLogin.ShowDialog()

                ShowHideMenu(True)

            End If


            ' Startup ends unless login left a positive id in intGlobalUserID.
            If intGlobalUserID <= 0 Then

                Application.Exit()

            End If

            ' The whole-day difference from today to the validity date decides visibility. For
            ' example, a validity 10 days ahead gives 10, and the label is shown; on or after
            ' expiry it is not made visible. Both branches set the same text.
            intDaysLeft = DateDiff(DateInterval.Day, Date.Now.Date, dtValidity.Date)
            If intDaysLeft > 0 Then
                lblDaysLeft.Visible = True
                lblDaysLeft.Text = "Product Id : " & strProdSerial
            Else
                lblDaysLeft.Text = "Product Id : " & strProdSerial
            End If
            ' Makes the form fully opaque once the checks and login are done.
            Opacity = 100


            lbl_User_Name.Visible = True
            lbl_User_Name.Text = "Login User : " & strLoginUser_Name
            lbl_User_Name.Refresh()

            lbl_Login_Time.Visible = True
            lbl_Login_Time.Text = "Login Time : " & Date.Now
            lbl_Login_Time.Refresh()
            ' Startup is finished from here on; blnLoad is cleared after the session labels are
            ' set.
            blnLoad = False

            LinkLabel_newRelease.Visible = True
            ' BWLic runs on a background thread, so the form stays responsive while it works.
            BWLic.RunWorkerAsync()


            ' Runs the DROP_EMP_SELECTED operation with an empty employee and fixed dates. The
            ' Using block disposes the command object even if DML_Punch throws.
            Using cmnLeave_Emp_Chk As New TORMENEXCommonMaster(G_ConString, "DROP_EMP_SELECTED", strDbtype, 1)
                cmnLeave_Emp_Chk.DML_Punch("", "01/01/1900", "01/01/1900", strDbtype, 0)
            End Using


            blnGlobalLicExpired = False

            ' For one serial, the product id text is replaced with "Unlimited".
            If strProdSerial = "S01443612" Then lblDaysLeft.Text = "Unlimited"

            ' Repeats the batch-attendance test now that license validation has set strProdSerial.
            If intGlobalAppType <> 1 And (strProdSerial = "I081752170" Or strProdSerial = "I081752581") Then
                BatchAttendance.Visible = True 'this option is only for selected institutes
            End If

        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try

    End Sub

    ''' <summary>
    ''' Shows or hides the menu bar, icon bar and layout panel together, so the user cannot navigate
    ''' while a startup dialog is open.
    ''' </summary>
    Private Sub ShowHideMenu(ByVal blnShow As Boolean)
        Try
            If blnShow = True Then
                MenuBar.Visible = True
                MenuIcon.Visible = True
                TableLayoutPanel1.Visible = True
            Else
                MenuBar.Visible = False
                MenuIcon.Visible = False
                TableLayoutPanel1.Visible = False
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Reads the RELEASE master and, when at least one row comes back, takes rel_id and rel_version
    ''' from the first row only. With no rows the globals and labels keep their previous values.
    ''' Errors appear in a message box instead of being thrown, and the callers in Load ignore the
    ''' return value.
    ''' </summary>
    Public Function LoadMaxRelease() As Integer
        Using tormenexReleaseInfo As New TORMENEXCommonMaster(G_ConString, "RELEASE", strDbtype, 1)
            Try

                Dt_ReleaseInfo = tormenexReleaseInfo.GetMaster(0, strDbtype).Tables("Master_info")
                If Dt_ReleaseInfo.Rows.Count > 0 Then
                    intCurRelease_Id = Dt_ReleaseInfo.Rows(0).Item("rel_id")
                    ' strVersion is overwritten on every call, so Load adds ".0" to a fresh value
                    ' each time.
                    strVersion = (Dt_ReleaseInfo.Rows(0).Item("rel_version").ToString.Trim)
                    lbl_Version.Text = "Current Version : " & strVersion
                    LinkLabel_newRelease.Text = "Click here to update version " & strVersion
                    lbl_Version.Refresh()

                End If

            Catch ex As Exception
                MessageBox.Show(ex.Message.ToString)

            End Try
        End Using
    End Function



    Dim df As New Ixdador.MyProgress()
    Public strActiveScreen As String = "Projects"

    Public Sub New()
        ' This call is required by the designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.
    End Sub

    ''' <summary>
    ''' pnlMain shows one screen at a time; clearing it first keeps the new control as its only
    ''' child, filling the panel.
    ''' </summary>
    Public Sub MYHOme()
        Dim obj As New UserControl_Home1
        obj.Dock = DockStyle.Fill
        pnlMain.Controls.Clear()
        pnlMain.Controls.Add(obj)

    End Sub

    ''' <summary>
    ''' Shows the team management control built from the tag and header.
    ''' </summary>
    Public Sub Common_TeamManagement_Call(ByVal strFrmTag As String, ByVal strFrmHeader As String, ByVal strTextShowDisplay As String)

        Dim ItemImportType As New UserControl_TeamManageMent(strFrmTag, strFrmHeader)

        pnlMain.Controls.Clear()
        pnlMain.Controls.Add(ItemImportType)
        pnlMain.Refresh()

    End Sub

    'Region DEVICE Configuration
    Private Sub DeviceBiometric_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DeviceBiometric.Click, DeviceMaster.Click

        strBtnName = DeviceBiometric.Text.Trim()
        Dim Devacc As New UserControlMain("DEVICE", "Device Configuration")
        If intGlobalUserID <> 1 Then
            Dim JobRolePr As New UserAccess(28, intGlobalUserID, strDbtype)

        End If

        pnlMain.Controls.Clear()
        pnlMain.Controls.Add(Devacc)
        pnlMain.Refresh()

    End Sub

    Private Sub ControllerRFID_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Controller.Click, ControllerRFID.Click
        strBtnName = ControllerRFID.Text.Trim()
        ' Goes through myStartupForm, so the controller screen opens in that form's pnlMain.
        myStartupForm.Controller_Master()
    End Sub

    '===========================================VIEW MENU STARTS===========================================

    Private Sub Device_Admin_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Device_Admin.Click
        ' Modal dialogs are disposed by hand once ShowDialog returns; the modeless Show forms
        ' below dispose themselves when closed.
        Dim ObjDevice As New frmDevAdmin(strDbtype)
        ObjDevice.ShowDialog()
        ObjDevice.Dispose()
    End Sub

    Private Sub BackupAndUtility_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BackupAndUtility.Click
        Dim BckFinger As New frmBackUpFingre(strDbtype)
        BckFinger.Show()
    End Sub

    Private Sub RestoreAndUtility_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RestoreAndUtility.Click
        Dim BckPunch As New frm_BackupRestorePunch(strDbtype)
        BckPunch.Show()
    End Sub

    ''' <summary>
    ''' One handler serves both punch download menu items.
    ''' </summary>
    Private Sub PunchDownload_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PunchDown.Click, PunchDownload.Click
        Dim frm_PunchDownload = New frmAutoDown(strDbtype)
        frm_PunchDownload.ShowDialog()
        frm_PunchDownload.Dispose()
    End Sub

    Private Sub ImportAGLLog_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ImportAGLLog.Click
        Dim frm_PunchDownload = New frmImportTxtNew(strDbtype)
        frm_PunchDownload.ShowDialog()
        frm_PunchDownload.Dispose()
        Exit Sub

    End Sub

    '===========================================VIEW MENU ENDS=============================================

    '===========================================MASTER MENU STARTS=========================================

    '==========================================PERSONAL DETAILS STARTS=========================================

    'Common call for master entry forms
    Public Sub Common_Master_Call(ByVal strFrmTag As String, ByVal strFrmHeader As String, ByVal strTextShowDisplay As String)

        Dim ItemImportType As New UserControlMain(strFrmTag, strFrmHeader)

        If intGlobalUserID <> 1 Then
            Dim JobRolePc1 As New UserAccess(34, intGlobalUserID, strDbtype)
        End If

        pnlMain.Controls.Clear()
        pnlMain.Controls.Add(ItemImportType)
        pnlMain.Refresh()

    End Sub


    ''' <summary>
    ''' Same panel swap as Common_Master_Call, but for users other than id 1 the screen is passed to
    ''' ApplyRestriction under access id 28 before it is shown.
    ''' </summary>
    Public Sub Controller_Master()

        Test = "Controller Master"
        Dim Dep_master As New UserControlMain("CONTROLLER", "Controller Master")

        If intGlobalUserID <> 1 Then
            Dim JobRolePc As New UserAccess(28, intGlobalUserID, strDbtype)
            JobRolePc.ApplyRestriction(Dep_master)
        End If

        pnlMain.Controls.Clear()
        pnlMain.Controls.Add(Dep_master)
        pnlMain.Refresh()

    End Sub


    ''' <summary>
    ''' Employee screen, restricted under access id 17 for users other than 1; afterwards the video
    ''' help is pointed at the EMPMST tag.
    ''' </summary>
    Public Sub EmpMst_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Test = "Employee"
        Dim Dep_master As New UserControlMain("EMPMST", "Employee Information")

        If intGlobalUserID <> 1 Then
            Dim JobRolePc As New UserAccess(17, intGlobalUserID, strDbtype)
            JobRolePc.ApplyRestriction(Dep_master)
        End If

        pnlMain.Controls.Clear()
        pnlMain.Controls.Add(Dep_master)
        pnlMain.Refresh()
        VideoHelp_Tag("EMPMST")

    End Sub

    ''' <summary>
    ''' Uses the student-specific control, restricted under access id 28 like the controller screen.
    ''' </summary>
    Public Sub Student_Matser()

        Dim Dep_master As New StudentUserControlMain("STUDENTMST", "Student Master")


        If intGlobalUserID <> 1 Then
            Dim JobRolePc As New UserAccess(28, intGlobalUserID, strDbtype)
            JobRolePc.ApplyRestriction(Dep_master)
        End If

        pnlMain.Controls.Clear()
        pnlMain.Controls.Add(Dep_master)
        pnlMain.Refresh()

    End Sub

    ''' <summary>
    ''' Each handler below passes a tag and a header to Common_Master_Call; the tag has to be one
    ''' that UserControlMain recognises.
    ''' </summary>
    Private Sub BloodGroup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BloodGroup.Click

        Common_Master_Call("BLOODGROUP", "Blood Group Information", "Blood Group Master")

    End Sub


    Private Sub Religion_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Religion.Click

        Common_Master_Call("RELIGION", "Religion Information", "Religion Master")

    End Sub


    Private Sub Nationality_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Nationality.Click

        Common_Master_Call("NATIONALITY", "Nationality Information", "Nationality Master")

    End Sub


    Private Sub SocialStatus_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SocialStatus.Click

        Common_Master_Call("SOCIALSTATUS", "Social Status Information", "Social Status Master")

    End Sub


    Private Sub Country_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Country.Click

        Common_Master_Call("COUNTRY", "Country Master Information", "Country Master")

    End Sub


    Private Sub State_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles State.Click

        Common_Master_Call("STATE", "State Master Information", "State Master")

    End Sub


    Private Sub City_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles City.Click

        Common_Master_Call("CITY", "City Master Information", "City Master")

    End Sub


    Private Sub Occupation_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Occupation.Click

        Common_Master_Call("OCCUPATION", "Occupation Information", "Occupation Master")

    End Sub


    Private Sub Qualification_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Qualification.Click

        Common_Master_Call("QUALIFICATION", "Qualification Information", "Qualification Master")

    End Sub


    '==========================================PERSONAL DETAILS ENDS===========================================

    '===========================================SHIFT DETAILS STARTS===========================================

    Private Sub ShiftMaster_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ShiftMaster.Click

        Dim Shiftmst As New UserControlMain("SHIFTMASTER", "Shift Details")

        pnlMain.Controls.Clear()
        pnlMain.Controls.Add(Shiftmst)

        pnlMain.Refresh()


    End Sub

    Private Sub ShiftGroup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ShiftGroup.Click

        Dim ShiftGrp As New UserControlMain("SHIFTGROUP", "Shift Group Details")

        pnlMain.Controls.Clear()
        pnlMain.Controls.Add(ShiftGrp)
        pnlMain.Refresh()

    End Sub

    Private Sub ShiftRoster_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ShiftRoster.Click

        Dim ShiftGrp As New UserControlMain("ROSTERMASTER", "Shift Roster Details")

        pnlMain.Controls.Clear()
        pnlMain.Controls.Add(ShiftGrp)
        pnlMain.Refresh()

    End Sub

    ''' <summary>
    ''' strBtnName is set before ShowDialog, which blocks until the scheduler dialog closes.
    ''' </summary>
    Private Sub ShiftScheduler_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ShiftScheduler.Click
        Dim frmSched As New frm_RosterAssign(strDbtype)
        strBtnName = ShiftScheduler.Text.Trim
        frmSched.ShowDialog()
    End Sub


    '===========================================SHIFT DETAILS ENDS=============================================

    '===========================================LEAVE DETAILS STARTS===========================================
    Private Sub LeaveType_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LeaveType.Click
        ' Goes through myStartupForm and then points the video help at the same tag as the screen.
        strBtnName = LeaveType.Text.Trim
        myStartupForm.Common_Master_Call("LEAVETYPE", "Leave Category Information", "Leave Category Master")
        myStartupForm.VideoHelp_Tag("LEAVETYPE")

    End Sub

    Private Sub LeaveGroup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LeaveGroup.Click

        Common_Master_Call("LEAVEGROUP", "Leave Group Information", "Leave Group Master")

    End Sub

    Private Sub LeaveApprover_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LeaveApprover.Click

        Common_Master_Call("LEAVE_APPROVAL", "Leave Approver Information", "Leave Approver Master")

    End Sub

    '===========================================LEAVE DETAILS ENDS===========================================

    '===========================================HOLIDAY DETAILS STARTS=========================================
    Private Sub HolidayType_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HolidayType.Click

        Common_Master_Call("HOLIDAYMST", "Holiday Master Information", "Holiday Master")

    End Sub
    Private Sub HolidayGroup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HolidayGroup.Click

        Common_Master_Call("HOLIDAYGROUP", "Holiday Group Information", "Holiday Group")

    End Sub
    '============================================HOLIDAY DETAILS ENDS============================================

    '============================================OFFICE STRUCTURE STARTS=========================================
    Private Sub SchoolMaster_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SchoolMaster.Click
        ' The header follows the app type; with the type fixed at 2 it is "College Details". A
        ' type outside 1 to 3 leaves strFormName as Nothing.
        strBtnName = SchoolMaster.Text.Trim()
        Dim strFormName As String

        If intGlobalAppType = 1 Then
            strFormName = "School Details"
        ElseIf intGlobalAppType = 2 Then
            strFormName = "College Details"
        ElseIf intGlobalAppType = 3 Then
            strFormName = "Institute Details"
        End If

        myStartupForm.Common_Master_Call("SCHOOLMST", strFormName, "School master")

    End Sub

    Private Sub BranchTool_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Branch.Click
        strBtnName = Branch.Text.Trim()
        myStartupForm.Common_Master_Call("BRANCH", "Branch Information", "Branch Master")
    End Sub

    Private Sub Department_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Department.Click

        Common_Master_Call("DEPARTMENT", "Department Information", "Department Master")

    End Sub

    Private Sub Designation_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Designation.Click

        Common_Master_Call("DESIGNATION", "Designation Information", "Designation Master")

    End Sub

    Private Sub Grad_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Grad.Click

        Common_Master_Call("GRADE", "Grade Information", "Grade Master")

    End Sub
    ''' <summary>
    ''' Serves both employee menu items. strBtnName takes the EmployeeMaster text, and VideoHelp_Tag
    ''' is set again after EmpMst_Click has already set it.
    ''' </summary>
    Private Sub EmployeeMaster_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EmployeeMaster.Click, EmpMaster.Click
        strBtnName = EmployeeMaster.Text.Trim
        myStartupForm.EmpMst_Click(sender, e)
        myStartupForm.VideoHelp_Tag("EMPMST")
    End Sub
    Private Sub EmployeeGroup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EmployeeGroup.Click
        strBtnName = EmployeeGroup.Text.Trim
        myStartupForm.Common_Master_Call("CATEGORY", "Employee Group Information", "Employee Group Master")
        myStartupForm.VideoHelp_Tag("CATEGORY")
    End Sub
    '==========================================OFFICE STRUCTURE ENDS=======================================================
    '=============================================STUDENT DETAILS STARTS=========================================================
    Private Sub SessionMaster_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SessionMaster.Click
        Dim sess_master As New UserControlMain("SESSION_MST", "Session Master")

        pnlMain.Controls.Clear()
        pnlMain.Controls.Add(sess_master)
        pnlMain.Refresh()
    End Sub

    Private Sub ClassMaster_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ClassMaster.Click
        Dim class_master As New UserControlMain("CLASS_MST", "Class Master")

        pnlMain.Controls.Clear()
        pnlMain.Controls.Add(class_master)
        pnlMain.Refresh()
    End Sub

    ''' <summary>
    ''' Serves both student menu items; strBtnName always takes the StudentMaster text.
    ''' </summary>
    Private Sub StudentMaster_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles StudentMaster.Click, StuMaster.Click
        strBtnName = StudentMaster.Text.Trim
        myStartupForm.Student_Matser()
    End Sub
    Private Sub StudentGroup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles StudentGroup.Click
        strBtnName = StudentGroup.Text.Trim
        myStartupForm.Common_Master_Call("STUCATEGORY", "Student Group Information", "Student Group Master")
    End Sub


    Private Sub LeaveEntry_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LeaveEntry.Click
        Common_Master_Call("LEAVE_ENTRY", "Employee Leave Information", "Employee Leave Summary")
    End Sub

    Private Sub OnDutyEntry_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OnDutyEntry.Click
        Common_Master_Call("ONDUTY_ENTRY", "Employee On Duty Information", "Employee On Duty Summary")
    End Sub


    ''' <summary>
    ''' Opens the employee-wise punch screen through myStartupForm and then sets its video help tag.
    ''' </summary>
    Private Sub EmployeeWisePunch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EmployeeWisePunch.Click
        strBtnName = EmployeeWisePunch.Text.Trim
        myStartupForm.EmployeeWisePunch_Call(sender, e)
        myStartupForm.VideoHelp_Tag("EMP_PUNCH")

    End Sub

End Class
