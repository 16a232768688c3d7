Partial Class Time
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Time))
        Me.selectAllToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.toolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator
        Me.toolStripSeparator = New System.Windows.Forms.ToolStripSeparator
        Me.toolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator
        Me.aboutToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.LinkLabel_newRelease = New System.Windows.Forms.LinkLabel
        Me.ProjectsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.GroupsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.GroupProjectsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.RolesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.UsersToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.pasteToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.copyToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.newToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.cutToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.undoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.AddToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.UpdateToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.DeleteToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.lblDaysLeft = New System.Windows.Forms.Label
        Me.LblSupportEmail = New System.Windows.Forms.Label
        Me.DeviceToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.BiometricToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ControllerToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.DeviceAdminToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.BackupUtilityToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.RestoreUtilityToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.MasterToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.SundryMasterToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.BloodGroupToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ReligionToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.NationalityToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.SocailStatusToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.CountryToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.StateToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.CityToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.OccupationToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.QualificationToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.LeaveHolidayToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ShiftSettingToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ShiftMasterToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ShiftGroupToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ShiftRosterToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.RosterSchedulerToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.SchoolMasterToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.BranchToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.EmpStuMgmtToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.DepartmentToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.DesignationToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.GradeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.EmployeeMasterToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.EmployeeGroupToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.StudentManagementToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.SessionMasterToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ClassMasterToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.StudentMasterToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.StudentGroupToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.TransactioToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.LeaveEntryToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.OnDutyEntryToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ManualPunchToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.EmployeeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.EmpWisePunchToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.EmpDatewisePunchToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.StudentToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.StuWsiePunchToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.StuDatewsiePunchToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.StuDatewisePAToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.AttendanceToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.EmpAttProcessToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.StuAttProcessToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.UserSettingToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.UserSettigsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.UserInfoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.RoleMasterToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.UserRightsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.AllowedMasterToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ApproverToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.TeamManagementToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.UtilityToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.DBUtilityToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.DBConfigurationToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.BackupDatabaseToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.RestoreDatabaseToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.ImportToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ImportEmployeeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ImportStudentToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.BulkUpdateToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.AppConfigurationToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ReportTemplateToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.AttendanceLogToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.SMSEmailLogToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.MessgaeCenterToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.MemoTemplateToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.EmployeeTemplateToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.StuTemplateToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.EmailSetupToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.SMSAPIToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.EmailSMSIntervalToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.BulkSMSEmailToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ReportToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.StudentAttReportToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.EmpDailyReportToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.EmpMonthlyReportToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.SalaryReportToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.EmployeeInfoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.EmployeeLeaveReportToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.EmployeeOnDutyReportToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.EmployeeShiftReportToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.MasterReportToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.EmployeeReportToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.GraphReportToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.MemoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.CustomRpeortToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.DeviceStatusToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.BatchRpeortToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.StudentInfoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ReportSchedulerToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ReportSchConfigToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.EmpSchConfigToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ReportGroupToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.SchedulerToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.SupportToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.HelpToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.CBTHelpToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ProductLicenseToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.UpdateLincenseToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.AboutToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.QueryAnalyzerToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.LogOutToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel
        Me.TableLayoutPanel2 = New System.Windows.Forms.TableLayoutPanel
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.TableLayoutPanel3 = New System.Windows.Forms.TableLayoutPanel
        Me.LblSupportCall = New System.Windows.Forms.Label
        Me.btn_VideoHelp = New System.Windows.Forms.Button
        Me.lbl_Login_Time = New System.Windows.Forms.Label
        Me.lbl_User_Name = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.lbl_Version = New System.Windows.Forms.Label
        Me.pnlMain = New System.Windows.Forms.Panel
        Me.MenuBar = New System.Windows.Forms.MenuStrip
        Me.DeviceMenu = New System.Windows.Forms.ToolStripMenuItem
        Me.DeviceBiometric = New System.Windows.Forms.ToolStripMenuItem
        Me.ControllerRFID = New System.Windows.Forms.ToolStripMenuItem
        Me.Device_Admin = New System.Windows.Forms.ToolStripMenuItem
        Me.BackupAndUtility = New System.Windows.Forms.ToolStripMenuItem
        Me.RestoreAndUtility = New System.Windows.Forms.ToolStripMenuItem
        Me.PunchDown = New System.Windows.Forms.ToolStripMenuItem
        Me.ImportAGLLog = New System.Windows.Forms.ToolStripMenuItem
        Me.MasterMenu = New System.Windows.Forms.ToolStripMenuItem
        Me.SundryMaster = New System.Windows.Forms.ToolStripMenuItem
        Me.BloodGroup = New System.Windows.Forms.ToolStripMenuItem
        Me.Religion = New System.Windows.Forms.ToolStripMenuItem
        Me.Nationality = New System.Windows.Forms.ToolStripMenuItem
        Me.SocialStatus = New System.Windows.Forms.ToolStripMenuItem
        Me.Country = New System.Windows.Forms.ToolStripMenuItem
        Me.State = New System.Windows.Forms.ToolStripMenuItem
        Me.City = New System.Windows.Forms.ToolStripMenuItem
        Me.Occupation = New System.Windows.Forms.ToolStripMenuItem
        Me.Qualification = New System.Windows.Forms.ToolStripMenuItem
        Me.ShiftMst = New System.Windows.Forms.ToolStripMenuItem
        Me.ShiftMaster = New System.Windows.Forms.ToolStripMenuItem
        Me.ShiftGroup = New System.Windows.Forms.ToolStripMenuItem
        Me.ShiftRoster = New System.Windows.Forms.ToolStripMenuItem
        Me.ShiftScheduler = New System.Windows.Forms.ToolStripMenuItem
        Me.LeaveandHoliday = New System.Windows.Forms.ToolStripMenuItem
        Me.LeaveType = New System.Windows.Forms.ToolStripMenuItem
        Me.LeaveGroup = New System.Windows.Forms.ToolStripMenuItem
        Me.LeaveApprover = New System.Windows.Forms.ToolStripMenuItem
        Me.HolidayType = New System.Windows.Forms.ToolStripMenuItem
        Me.HolidayGroup = New System.Windows.Forms.ToolStripMenuItem
        Me.SchoolMaster = New System.Windows.Forms.ToolStripMenuItem
        Me.Branch = New System.Windows.Forms.ToolStripMenuItem
        Me.EmployeeManagement = New System.Windows.Forms.ToolStripMenuItem
        Me.Department = New System.Windows.Forms.ToolStripMenuItem
        Me.Designation = New System.Windows.Forms.ToolStripMenuItem
        Me.Grad = New System.Windows.Forms.ToolStripMenuItem
        Me.EmployeeMaster = New System.Windows.Forms.ToolStripMenuItem
        Me.EmployeeGroup = New System.Windows.Forms.ToolStripMenuItem
        Me.StudentManagement = New System.Windows.Forms.ToolStripMenuItem
        Me.SessionMaster = New System.Windows.Forms.ToolStripMenuItem
        Me.ClassMaster = New System.Windows.Forms.ToolStripMenuItem
        Me.StudentMaster = New System.Windows.Forms.ToolStripMenuItem
        Me.StudentGroup = New System.Windows.Forms.ToolStripMenuItem
        Me.BatchManagement = New System.Windows.Forms.ToolStripMenuItem
        Me.SubjectMaster = New System.Windows.Forms.ToolStripMenuItem
        Me.BatchMgmt = New System.Windows.Forms.ToolStripMenuItem
        Me.TransactionMenu = New System.Windows.Forms.ToolStripMenuItem
        Me.LeaveEntry = New System.Windows.Forms.ToolStripMenuItem
        Me.OnDutyEntry = New System.Windows.Forms.ToolStripMenuItem
        Me.ManualPunch = New System.Windows.Forms.ToolStripMenuItem
        Me.EmployeeTool = New System.Windows.Forms.ToolStripMenuItem
        Me.EmployeeWisePunch = New System.Windows.Forms.ToolStripMenuItem
        Me.EmployeeDatewisePunch = New System.Windows.Forms.ToolStripMenuItem
        Me.StudentTool = New System.Windows.Forms.ToolStripMenuItem
        Me.StudentWisePunch = New System.Windows.Forms.ToolStripMenuItem
        Me.StudentDatewisePunch = New System.Windows.Forms.ToolStripMenuItem
        Me.StudentDatewisePA = New System.Windows.Forms.ToolStripMenuItem
        Me.AttendanceProcess = New System.Windows.Forms.ToolStripMenuItem
        Me.EmpAttPro = New System.Windows.Forms.ToolStripMenuItem
        Me.StuAttPro = New System.Windows.Forms.ToolStripMenuItem
        Me.SettingMenu = New System.Windows.Forms.ToolStripMenuItem
        Me.UserSetting = New System.Windows.Forms.ToolStripMenuItem
        Me.UserInfo = New System.Windows.Forms.ToolStripMenuItem
        Me.RoleMaster = New System.Windows.Forms.ToolStripMenuItem
        Me.UserRights = New System.Windows.Forms.ToolStripMenuItem
        Me.AllowedMaster = New System.Windows.Forms.ToolStripMenuItem
        Me.Approver = New System.Windows.Forms.ToolStripMenuItem
        Me.TeamManagement = New System.Windows.Forms.ToolStripMenuItem
        Me.UtilityMenu = New System.Windows.Forms.ToolStripMenuItem
        Me.DBUtiltiy = New System.Windows.Forms.ToolStripMenuItem
        Me.DBConfiguartion = New System.Windows.Forms.ToolStripMenuItem
        Me.BackupUtility = New System.Windows.Forms.ToolStripMenuItem
        Me.RestoreUtility = New System.Windows.Forms.ToolStripMenuItem
        Me.Import = New System.Windows.Forms.ToolStripMenuItem
        Me.ImportEmployee = New System.Windows.Forms.ToolStripMenuItem
        Me.ImportStudent = New System.Windows.Forms.ToolStripMenuItem
        Me.BulkUp = New System.Windows.Forms.ToolStripMenuItem
        Me.AppConfiguration = New System.Windows.Forms.ToolStripMenuItem
        Me.ReportTemplate = New System.Windows.Forms.ToolStripMenuItem
        Me.AttendanceLog = New System.Windows.Forms.ToolStripMenuItem
        Me.EmailSMSLog = New System.Windows.Forms.ToolStripMenuItem
        Me.MessageCenterMenu = New System.Windows.Forms.ToolStripMenuItem
        Me.MemoTemplate = New System.Windows.Forms.ToolStripMenuItem
        Me.EmployeeTemplate = New System.Windows.Forms.ToolStripMenuItem
        Me.StudentTemplate = New System.Windows.Forms.ToolStripMenuItem
        Me.EmailSetup = New System.Windows.Forms.ToolStripMenuItem
        Me.SMSAPI = New System.Windows.Forms.ToolStripMenuItem
        Me.EmailSMSInterval = New System.Windows.Forms.ToolStripMenuItem
        Me.BulkSMSEmail = New System.Windows.Forms.ToolStripMenuItem
        Me.ReportMenu = New System.Windows.Forms.ToolStripMenuItem
        Me.StudentAttRpeort = New System.Windows.Forms.ToolStripMenuItem
        Me.DailtyAttReport = New System.Windows.Forms.ToolStripMenuItem
        Me.EmployeeMonthlyReport = New System.Windows.Forms.ToolStripMenuItem
        Me.SalaryReport = New System.Windows.Forms.ToolStripMenuItem
        Me.EmployeeInfo = New System.Windows.Forms.ToolStripMenuItem
        Me.EmployeeLeaveReport = New System.Windows.Forms.ToolStripMenuItem
        Me.OnDutyReport = New System.Windows.Forms.ToolStripMenuItem
        Me.EmployeeShiftReport = New System.Windows.Forms.ToolStripMenuItem
        Me.MasterReport = New System.Windows.Forms.ToolStripMenuItem
        Me.EmployeeReport = New System.Windows.Forms.ToolStripMenuItem
        Me.GraphReport = New System.Windows.Forms.ToolStripMenuItem
        Me.Memo = New System.Windows.Forms.ToolStripMenuItem
        Me.CustomReport = New System.Windows.Forms.ToolStripMenuItem
        Me.DeviceStatus = New System.Windows.Forms.ToolStripMenuItem
        Me.BatchReport = New System.Windows.Forms.ToolStripMenuItem
        Me.BatchAttendance = New System.Windows.Forms.ToolStripMenuItem
        Me.StudentInfo = New System.Windows.Forms.ToolStripMenuItem
        Me.ReportSchedulerMenu = New System.Windows.Forms.ToolStripMenuItem
        Me.ReportSchConfig = New System.Windows.Forms.ToolStripMenuItem
        Me.EmpSchConfig = New System.Windows.Forms.ToolStripMenuItem
        Me.ReportGroup = New System.Windows.Forms.ToolStripMenuItem
        Me.Scheduler = New System.Windows.Forms.ToolStripMenuItem
        Me.SupportMenu = New System.Windows.Forms.ToolStripMenuItem
        Me.HelpTool = New System.Windows.Forms.ToolStripMenuItem
        Me.CBTTool = New System.Windows.Forms.ToolStripMenuItem
        Me.ProductLicense = New System.Windows.Forms.ToolStripMenuItem
        Me.UpdateLicense = New System.Windows.Forms.ToolStripMenuItem
        Me.AboutTool = New System.Windows.Forms.ToolStripMenuItem
        Me.QueryAnalyzer = New System.Windows.Forms.ToolStripMenuItem
        Me.LogoutMenu = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuIcon = New System.Windows.Forms.ToolStrip
        Me.EmpAttProcess = New System.Windows.Forms.ToolStripButton
        Me.ToolSep1 = New System.Windows.Forms.ToolStripSeparator
        Me.StuAttProcess = New System.Windows.Forms.ToolStripButton
        Me.ToolSep2 = New System.Windows.Forms.ToolStripSeparator
        Me.EmpMaster = New System.Windows.Forms.ToolStripButton
        Me.ToolSep3 = New System.Windows.Forms.ToolStripSeparator
        Me.StuMaster = New System.Windows.Forms.ToolStripButton
        Me.ToolSep4 = New System.Windows.Forms.ToolStripSeparator
        Me.PunchDownload = New System.Windows.Forms.ToolStripButton
        Me.ToolSep5 = New System.Windows.Forms.ToolStripSeparator
        Me.DeviceMaster = New System.Windows.Forms.ToolStripButton
        Me.ToolSep6 = New System.Windows.Forms.ToolStripSeparator
        Me.Controller = New System.Windows.Forms.ToolStripButton
        Me.ToolSep7 = New System.Windows.Forms.ToolStripSeparator
        Me.DBConfig = New System.Windows.Forms.ToolStripButton
        Me.ToolSep8 = New System.Windows.Forms.ToolStripSeparator
        Me.BackUpDB = New System.Windows.Forms.ToolStripButton
        Me.ToolSep9 = New System.Windows.Forms.ToolStripSeparator
        Me.RestoreDB = New System.Windows.Forms.ToolStripButton
        Me.ToolSep10 = New System.Windows.Forms.ToolStripSeparator
        Me.BulkUpdate = New System.Windows.Forms.ToolStripButton
        Me.ToolSep11 = New System.Windows.Forms.ToolStripSeparator
        Me.AttLog = New System.Windows.Forms.ToolStripButton
        Me.ToolSep12 = New System.Windows.Forms.ToolStripSeparator
        Me.Email_Log = New System.Windows.Forms.ToolStripButton
        Me.ToolSep13 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripSeparator27 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripSeparator28 = New System.Windows.Forms.ToolStripSeparator
        Me.Timer_VidoHelp = New System.Windows.Forms.Timer(Me.components)
        Me.BWLic = New System.ComponentModel.BackgroundWorker
        Me.PopupNotifier_release = New NotificationWindow.PopupNotifier
        Me.TableLayoutPanel1.SuspendLayout()
        Me.TableLayoutPanel2.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TableLayoutPanel3.SuspendLayout()
        Me.MenuBar.SuspendLayout()
        Me.MenuIcon.SuspendLayout()
        Me.SuspendLayout()
        '
        'selectAllToolStripMenuItem
        '
        Me.selectAllToolStripMenuItem.Name = "selectAllToolStripMenuItem"
        Me.selectAllToolStripMenuItem.Size = New System.Drawing.Size(150, 22)
        Me.selectAllToolStripMenuItem.Text = "Select &All"
        '
        'toolStripSeparator4
        '
        Me.toolStripSeparator4.Name = "toolStripSeparator4"
        Me.toolStripSeparator4.Size = New System.Drawing.Size(147, 6)
        '
        'toolStripSeparator
        '
        Me.toolStripSeparator.Name = "toolStripSeparator"
        Me.toolStripSeparator.Size = New System.Drawing.Size(142, 6)
        '
        'toolStripSeparator3
        '
        Me.toolStripSeparator3.Name = "toolStripSeparator3"
        Me.toolStripSeparator3.Size = New System.Drawing.Size(147, 6)
        '
        'aboutToolStripMenuItem
        '
        Me.aboutToolStripMenuItem.Name = "aboutToolStripMenuItem"
        Me.aboutToolStripMenuItem.Size = New System.Drawing.Size(126, 22)
        Me.aboutToolStripMenuItem.Text = "&About..."
        '
        'LinkLabel_newRelease
        '
        Me.LinkLabel_newRelease.ActiveLinkColor = System.Drawing.Color.DodgerBlue
        Me.LinkLabel_newRelease.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.LinkLabel_newRelease.AutoSize = True
        Me.LinkLabel_newRelease.BackColor = System.Drawing.Color.Transparent
        Me.LinkLabel_newRelease.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LinkLabel_newRelease.LinkColor = System.Drawing.SystemColors.Highlight
        Me.LinkLabel_newRelease.Location = New System.Drawing.Point(425, 3)
        Me.LinkLabel_newRelease.Name = "LinkLabel_newRelease"
        Me.LinkLabel_newRelease.Size = New System.Drawing.Size(160, 14)
        Me.LinkLabel_newRelease.TabIndex = 255
        Me.LinkLabel_newRelease.TabStop = True
        Me.LinkLabel_newRelease.Text = "Click here to update version"
        '
        'ProjectsToolStripMenuItem
        '
        Me.ProjectsToolStripMenuItem.Image = CType(resources.GetObject("ProjectsToolStripMenuItem.Image"), System.Drawing.Image)
        Me.ProjectsToolStripMenuItem.Name = "ProjectsToolStripMenuItem"
        Me.ProjectsToolStripMenuItem.Size = New System.Drawing.Size(156, 22)
        Me.ProjectsToolStripMenuItem.Text = "&Projects"
        '
        'GroupsToolStripMenuItem
        '
        Me.GroupsToolStripMenuItem.Image = CType(resources.GetObject("GroupsToolStripMenuItem.Image"), System.Drawing.Image)
        Me.GroupsToolStripMenuItem.Name = "GroupsToolStripMenuItem"
        Me.GroupsToolStripMenuItem.Size = New System.Drawing.Size(156, 22)
        Me.GroupsToolStripMenuItem.Text = "&Groups"
        '
        'GroupProjectsToolStripMenuItem
        '
        Me.GroupProjectsToolStripMenuItem.Image = CType(resources.GetObject("GroupProjectsToolStripMenuItem.Image"), System.Drawing.Image)
        Me.GroupProjectsToolStripMenuItem.Name = "GroupProjectsToolStripMenuItem"
        Me.GroupProjectsToolStripMenuItem.Size = New System.Drawing.Size(156, 22)
        Me.GroupProjectsToolStripMenuItem.Text = "Group Project&s"
        '
        'RolesToolStripMenuItem
        '
        Me.RolesToolStripMenuItem.Image = CType(resources.GetObject("RolesToolStripMenuItem.Image"), System.Drawing.Image)
        Me.RolesToolStripMenuItem.Name = "RolesToolStripMenuItem"
        Me.RolesToolStripMenuItem.Size = New System.Drawing.Size(156, 22)
        Me.RolesToolStripMenuItem.Text = "&Roles"
        '
        'UsersToolStripMenuItem
        '
        Me.UsersToolStripMenuItem.Image = CType(resources.GetObject("UsersToolStripMenuItem.Image"), System.Drawing.Image)
        Me.UsersToolStripMenuItem.Name = "UsersToolStripMenuItem"
        Me.UsersToolStripMenuItem.Size = New System.Drawing.Size(156, 22)
        Me.UsersToolStripMenuItem.Text = "&Users"
        '
        'pasteToolStripMenuItem
        '
        Me.pasteToolStripMenuItem.Image = CType(resources.GetObject("pasteToolStripMenuItem.Image"), System.Drawing.Image)
        Me.pasteToolStripMenuItem.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.pasteToolStripMenuItem.Name = "pasteToolStripMenuItem"
        Me.pasteToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.V), System.Windows.Forms.Keys)
        Me.pasteToolStripMenuItem.Size = New System.Drawing.Size(150, 22)
        Me.pasteToolStripMenuItem.Text = "&Paste"
        '
        'copyToolStripMenuItem
        '
        Me.copyToolStripMenuItem.Image = CType(resources.GetObject("copyToolStripMenuItem.Image"), System.Drawing.Image)
        Me.copyToolStripMenuItem.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.copyToolStripMenuItem.Name = "copyToolStripMenuItem"
        Me.copyToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.C), System.Windows.Forms.Keys)
        Me.copyToolStripMenuItem.Size = New System.Drawing.Size(150, 22)
        Me.copyToolStripMenuItem.Text = "&Copy"
        '
        'newToolStripMenuItem
        '
        Me.newToolStripMenuItem.Image = CType(resources.GetObject("newToolStripMenuItem.Image"), System.Drawing.Image)
        Me.newToolStripMenuItem.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.newToolStripMenuItem.Name = "newToolStripMenuItem"
        Me.newToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.N), System.Windows.Forms.Keys)
        Me.newToolStripMenuItem.Size = New System.Drawing.Size(145, 22)
        Me.newToolStripMenuItem.Text = "&New"
        '
        'cutToolStripMenuItem
        '
        Me.cutToolStripMenuItem.Image = CType(resources.GetObject("cutToolStripMenuItem.Image"), System.Drawing.Image)
        Me.cutToolStripMenuItem.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cutToolStripMenuItem.Name = "cutToolStripMenuItem"
        Me.cutToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.X), System.Windows.Forms.Keys)
        Me.cutToolStripMenuItem.Size = New System.Drawing.Size(150, 22)
        Me.cutToolStripMenuItem.Text = "Cu&t"
        '
        'undoToolStripMenuItem
        '
        Me.undoToolStripMenuItem.Image = CType(resources.GetObject("undoToolStripMenuItem.Image"), System.Drawing.Image)
        Me.undoToolStripMenuItem.Name = "undoToolStripMenuItem"
        Me.undoToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Z), System.Windows.Forms.Keys)
        Me.undoToolStripMenuItem.Size = New System.Drawing.Size(150, 22)
        Me.undoToolStripMenuItem.Text = "&Undo"
        '
        'AddToolStripMenuItem
        '
        Me.AddToolStripMenuItem.Image = CType(resources.GetObject("AddToolStripMenuItem.Image"), System.Drawing.Image)
        Me.AddToolStripMenuItem.Name = "AddToolStripMenuItem"
        Me.AddToolStripMenuItem.Size = New System.Drawing.Size(120, 22)
        Me.AddToolStripMenuItem.Text = "&Add"
        '
        'UpdateToolStripMenuItem
        '
        Me.UpdateToolStripMenuItem.Image = CType(resources.GetObject("UpdateToolStripMenuItem.Image"), System.Drawing.Image)
        Me.UpdateToolStripMenuItem.Name = "UpdateToolStripMenuItem"
        Me.UpdateToolStripMenuItem.Size = New System.Drawing.Size(120, 22)
        Me.UpdateToolStripMenuItem.Text = "&Update"
        '
        'DeleteToolStripMenuItem
        '
        Me.DeleteToolStripMenuItem.Image = CType(resources.GetObject("DeleteToolStripMenuItem.Image"), System.Drawing.Image)
        Me.DeleteToolStripMenuItem.Name = "DeleteToolStripMenuItem"
        Me.DeleteToolStripMenuItem.Size = New System.Drawing.Size(120, 22)
        Me.DeleteToolStripMenuItem.Text = "&Delete"
        '
        'lblDaysLeft
        '
        Me.lblDaysLeft.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lblDaysLeft.AutoSize = True
        Me.lblDaysLeft.BackColor = System.Drawing.Color.Transparent
        Me.lblDaysLeft.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDaysLeft.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblDaysLeft.Location = New System.Drawing.Point(4, 3)
        Me.lblDaysLeft.Name = "lblDaysLeft"
        Me.lblDaysLeft.Size = New System.Drawing.Size(262, 14)
        Me.lblDaysLeft.TabIndex = 244
        Me.lblDaysLeft.Text = "Product Id : S012354676 / 10 Days Remaining"
        Me.lblDaysLeft.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblDaysLeft.Visible = False
        '
        'LblSupportEmail
        '
        Me.LblSupportEmail.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.LblSupportEmail.AutoSize = True
        Me.LblSupportEmail.BackColor = System.Drawing.Color.Transparent
        Me.LblSupportEmail.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblSupportEmail.ForeColor = System.Drawing.Color.White
        Me.LblSupportEmail.Location = New System.Drawing.Point(412, 44)
        Me.LblSupportEmail.Name = "LblSupportEmail"
        Me.LblSupportEmail.Size = New System.Drawing.Size(173, 14)
        Me.LblSupportEmail.TabIndex = 253
        Me.LblSupportEmail.Text = "Email : support@vendor.example"
        Me.LblSupportEmail.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'DeviceToolStripMenuItem
        '
        Me.DeviceToolStripMenuItem.BackColor = System.Drawing.Color.Black
        Me.DeviceToolStripMenuItem.ForeColor = System.Drawing.Color.White
        Me.DeviceToolStripMenuItem.Name = "DeviceToolStripMenuItem"
        Me.DeviceToolStripMenuItem.Size = New System.Drawing.Size(57, 20)
        Me.DeviceToolStripMenuItem.Text = "Device"
        '
        'BiometricToolStripMenuItem
        '
        Me.BiometricToolStripMenuItem.BackColor = System.Drawing.SystemColors.Control
        Me.BiometricToolStripMenuItem.Name = "BiometricToolStripMenuItem"
        Me.BiometricToolStripMenuItem.Size = New System.Drawing.Size(180, 22)
        Me.BiometricToolStripMenuItem.Text = "Device(Biometric)"
        '
        'ControllerToolStripMenuItem
        '
        Me.ControllerToolStripMenuItem.BackColor = System.Drawing.SystemColors.Control
        Me.ControllerToolStripMenuItem.Name = "ControllerToolStripMenuItem"
        Me.ControllerToolStripMenuItem.Size = New System.Drawing.Size(180, 22)
        Me.ControllerToolStripMenuItem.Text = "Controller(RFID)"
        '
        'DeviceAdminToolStripMenuItem1
        '
        Me.DeviceAdminToolStripMenuItem1.BackColor = System.Drawing.SystemColors.Control
        Me.DeviceAdminToolStripMenuItem1.Name = "DeviceAdminToolStripMenuItem1"
        Me.DeviceAdminToolStripMenuItem1.Size = New System.Drawing.Size(180, 22)
        Me.DeviceAdminToolStripMenuItem1.Text = "Device Admin"
        '
        'BackupUtilityToolStripMenuItem1
        '
        Me.BackupUtilityToolStripMenuItem1.BackColor = System.Drawing.SystemColors.Control
        Me.BackupUtilityToolStripMenuItem1.Name = "BackupUtilityToolStripMenuItem1"
        Me.BackupUtilityToolStripMenuItem1.Size = New System.Drawing.Size(180, 22)
        Me.BackupUtilityToolStripMenuItem1.Text = "Backup and Utility"
        '
        'RestoreUtilityToolStripMenuItem1
        '
        Me.RestoreUtilityToolStripMenuItem1.BackColor = System.Drawing.SystemColors.Control
        Me.RestoreUtilityToolStripMenuItem1.Name = "RestoreUtilityToolStripMenuItem1"
        Me.RestoreUtilityToolStripMenuItem1.Size = New System.Drawing.Size(180, 22)
        Me.RestoreUtilityToolStripMenuItem1.Text = "Restore and Utility"
        '
        'MasterToolStripMenuItem
        '
        Me.MasterToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SundryMasterToolStripMenuItem, Me.LeaveHolidayToolStripMenuItem, Me.ShiftSettingToolStripMenuItem, Me.SchoolMasterToolStripMenuItem, Me.BranchToolStripMenuItem, Me.EmpStuMgmtToolStripMenuItem, Me.StudentManagementToolStripMenuItem})
        Me.MasterToolStripMenuItem.ForeColor = System.Drawing.Color.White
        Me.MasterToolStripMenuItem.Name = "MasterToolStripMenuItem"
        Me.MasterToolStripMenuItem.Size = New System.Drawing.Size(59, 20)
        Me.MasterToolStripMenuItem.Text = "Master"
        '
        'SundryMasterToolStripMenuItem
        '
        Me.SundryMasterToolStripMenuItem.BackColor = System.Drawing.Color.Transparent
        Me.SundryMasterToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BloodGroupToolStripMenuItem, Me.ReligionToolStripMenuItem, Me.NationalityToolStripMenuItem, Me.SocailStatusToolStripMenuItem, Me.CountryToolStripMenuItem, Me.StateToolStripMenuItem, Me.CityToolStripMenuItem, Me.OccupationToolStripMenuItem, Me.QualificationToolStripMenuItem1})
        Me.SundryMasterToolStripMenuItem.Name = "SundryMasterToolStripMenuItem"
        Me.SundryMasterToolStripMenuItem.Size = New System.Drawing.Size(200, 22)
        Me.SundryMasterToolStripMenuItem.Text = "Sundry Master"
        '
        'BloodGroupToolStripMenuItem
        '
        Me.BloodGroupToolStripMenuItem.Name = "BloodGroupToolStripMenuItem"
        Me.BloodGroupToolStripMenuItem.Size = New System.Drawing.Size(142, 22)
        Me.BloodGroupToolStripMenuItem.Text = "Blood Group"
        '
        'ReligionToolStripMenuItem
        '
        Me.ReligionToolStripMenuItem.Name = "ReligionToolStripMenuItem"
        Me.ReligionToolStripMenuItem.Size = New System.Drawing.Size(142, 22)
        Me.ReligionToolStripMenuItem.Text = "Religion"
        '
        'NationalityToolStripMenuItem
        '
        Me.NationalityToolStripMenuItem.Name = "NationalityToolStripMenuItem"
        Me.NationalityToolStripMenuItem.Size = New System.Drawing.Size(142, 22)
        Me.NationalityToolStripMenuItem.Text = "Nationality"
        '
        'SocailStatusToolStripMenuItem
        '
        Me.SocailStatusToolStripMenuItem.Name = "SocailStatusToolStripMenuItem"
        Me.SocailStatusToolStripMenuItem.Size = New System.Drawing.Size(142, 22)
        Me.SocailStatusToolStripMenuItem.Text = "Socail Status"
        '
        'CountryToolStripMenuItem
        '
        Me.CountryToolStripMenuItem.Name = "CountryToolStripMenuItem"
        Me.CountryToolStripMenuItem.Size = New System.Drawing.Size(142, 22)
        Me.CountryToolStripMenuItem.Text = "Country"
        '
        'StateToolStripMenuItem
        '
        Me.StateToolStripMenuItem.Name = "StateToolStripMenuItem"
        Me.StateToolStripMenuItem.Size = New System.Drawing.Size(142, 22)
        Me.StateToolStripMenuItem.Text = "State"
        '
        'CityToolStripMenuItem
        '
        Me.CityToolStripMenuItem.Name = "CityToolStripMenuItem"
        Me.CityToolStripMenuItem.Size = New System.Drawing.Size(142, 22)
        Me.CityToolStripMenuItem.Text = "City"
        '
        'OccupationToolStripMenuItem
        '
        Me.OccupationToolStripMenuItem.Name = "OccupationToolStripMenuItem"
        Me.OccupationToolStripMenuItem.Size = New System.Drawing.Size(142, 22)
        Me.OccupationToolStripMenuItem.Text = "Occupation"
        '
        'QualificationToolStripMenuItem1
        '
        Me.QualificationToolStripMenuItem1.Name = "QualificationToolStripMenuItem1"
        Me.QualificationToolStripMenuItem1.Size = New System.Drawing.Size(142, 22)
        Me.QualificationToolStripMenuItem1.Text = "Qualification"
        '
        'LeaveHolidayToolStripMenuItem
        '
        Me.LeaveHolidayToolStripMenuItem.Name = "LeaveHolidayToolStripMenuItem"
        Me.LeaveHolidayToolStripMenuItem.Size = New System.Drawing.Size(200, 22)
        '
        'ShiftSettingToolStripMenuItem
        '
        Me.ShiftSettingToolStripMenuItem.BackColor = System.Drawing.Color.Transparent
        Me.ShiftSettingToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ShiftMasterToolStripMenuItem, Me.ShiftGroupToolStripMenuItem, Me.ShiftRosterToolStripMenuItem, Me.RosterSchedulerToolStripMenuItem})
        Me.ShiftSettingToolStripMenuItem.Name = "ShiftSettingToolStripMenuItem"
        Me.ShiftSettingToolStripMenuItem.Size = New System.Drawing.Size(200, 22)
        Me.ShiftSettingToolStripMenuItem.Text = "Shift Setting"
        '
        'ShiftMasterToolStripMenuItem
        '
        Me.ShiftMasterToolStripMenuItem.Name = "ShiftMasterToolStripMenuItem"
        Me.ShiftMasterToolStripMenuItem.Size = New System.Drawing.Size(162, 22)
        Me.ShiftMasterToolStripMenuItem.Text = "Shift Master"
        '
        'ShiftGroupToolStripMenuItem
        '
        Me.ShiftGroupToolStripMenuItem.Name = "ShiftGroupToolStripMenuItem"
        Me.ShiftGroupToolStripMenuItem.Size = New System.Drawing.Size(162, 22)
        Me.ShiftGroupToolStripMenuItem.Text = "Shift Group"
        '
        'ShiftRosterToolStripMenuItem
        '
        Me.ShiftRosterToolStripMenuItem.Name = "ShiftRosterToolStripMenuItem"
        Me.ShiftRosterToolStripMenuItem.Size = New System.Drawing.Size(162, 22)
        Me.ShiftRosterToolStripMenuItem.Text = "Shift Roster"
        '
        'RosterSchedulerToolStripMenuItem
        '
        Me.RosterSchedulerToolStripMenuItem.Name = "RosterSchedulerToolStripMenuItem"
        Me.RosterSchedulerToolStripMenuItem.Size = New System.Drawing.Size(162, 22)
        Me.RosterSchedulerToolStripMenuItem.Text = "Roster Scheduler"
        '
        'SchoolMasterToolStripMenuItem
        '
        Me.SchoolMasterToolStripMenuItem.Name = "SchoolMasterToolStripMenuItem"
        Me.SchoolMasterToolStripMenuItem.Size = New System.Drawing.Size(200, 22)
        Me.SchoolMasterToolStripMenuItem.Text = "School Master"
        '
        'BranchToolStripMenuItem
        '
        Me.BranchToolStripMenuItem.Name = "BranchToolStripMenuItem"
        Me.BranchToolStripMenuItem.Size = New System.Drawing.Size(200, 22)
        Me.BranchToolStripMenuItem.Text = "Branch"
        '
        'EmpStuMgmtToolStripMenuItem
        '
        Me.EmpStuMgmtToolStripMenuItem.BackColor = System.Drawing.Color.Transparent
        Me.EmpStuMgmtToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.DepartmentToolStripMenuItem, Me.DesignationToolStripMenuItem, Me.GradeToolStripMenuItem, Me.EmployeeMasterToolStripMenuItem, Me.EmployeeGroupToolStripMenuItem})
        Me.EmpStuMgmtToolStripMenuItem.Name = "EmpStuMgmtToolStripMenuItem"
        Me.EmpStuMgmtToolStripMenuItem.Size = New System.Drawing.Size(200, 22)
        Me.EmpStuMgmtToolStripMenuItem.Text = "Employee Management"
        '
        'DepartmentToolStripMenuItem
        '
        Me.DepartmentToolStripMenuItem.Name = "DepartmentToolStripMenuItem"
        Me.DepartmentToolStripMenuItem.Size = New System.Drawing.Size(165, 22)
        Me.DepartmentToolStripMenuItem.Text = "Department"
        '
        'DesignationToolStripMenuItem
        '
        Me.DesignationToolStripMenuItem.Name = "DesignationToolStripMenuItem"
        Me.DesignationToolStripMenuItem.Size = New System.Drawing.Size(165, 22)
        Me.DesignationToolStripMenuItem.Text = "Designation"
        '
        'GradeToolStripMenuItem
        '
        Me.GradeToolStripMenuItem.Name = "GradeToolStripMenuItem"
        Me.GradeToolStripMenuItem.Size = New System.Drawing.Size(165, 22)
        Me.GradeToolStripMenuItem.Text = "Grade"
        '
        'EmployeeMasterToolStripMenuItem
        '
        Me.EmployeeMasterToolStripMenuItem.Name = "EmployeeMasterToolStripMenuItem"
        Me.EmployeeMasterToolStripMenuItem.Size = New System.Drawing.Size(165, 22)
        Me.EmployeeMasterToolStripMenuItem.Text = "Employee Master"
        '
        'EmployeeGroupToolStripMenuItem
        '
        Me.EmployeeGroupToolStripMenuItem.Name = "EmployeeGroupToolStripMenuItem"
        Me.EmployeeGroupToolStripMenuItem.Size = New System.Drawing.Size(165, 22)
        Me.EmployeeGroupToolStripMenuItem.Text = "Employee Group"
        '
        'StudentManagementToolStripMenuItem
        '
        Me.StudentManagementToolStripMenuItem.BackColor = System.Drawing.Color.Transparent
        Me.StudentManagementToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SessionMasterToolStripMenuItem, Me.ClassMasterToolStripMenuItem, Me.StudentMasterToolStripMenuItem, Me.StudentGroupToolStripMenuItem})
        Me.StudentManagementToolStripMenuItem.Name = "StudentManagementToolStripMenuItem"
        Me.StudentManagementToolStripMenuItem.Size = New System.Drawing.Size(200, 22)
        Me.StudentManagementToolStripMenuItem.Text = "Student Management"
        '
        'SessionMasterToolStripMenuItem
        '
        Me.SessionMasterToolStripMenuItem.Name = "SessionMasterToolStripMenuItem"
        Me.SessionMasterToolStripMenuItem.Size = New System.Drawing.Size(154, 22)
        Me.SessionMasterToolStripMenuItem.Text = "Session Master"
        '
        'ClassMasterToolStripMenuItem
        '
        Me.ClassMasterToolStripMenuItem.Name = "ClassMasterToolStripMenuItem"
        Me.ClassMasterToolStripMenuItem.Size = New System.Drawing.Size(154, 22)
        Me.ClassMasterToolStripMenuItem.Text = "Class Master"
        '
        'StudentMasterToolStripMenuItem
        '
        Me.StudentMasterToolStripMenuItem.Name = "StudentMasterToolStripMenuItem"
        Me.StudentMasterToolStripMenuItem.Size = New System.Drawing.Size(154, 22)
        Me.StudentMasterToolStripMenuItem.Text = "Student Master"
        '
        'StudentGroupToolStripMenuItem
        '
        Me.StudentGroupToolStripMenuItem.Name = "StudentGroupToolStripMenuItem"
        Me.StudentGroupToolStripMenuItem.Size = New System.Drawing.Size(154, 22)
        Me.StudentGroupToolStripMenuItem.Text = "Student Group"
        '
        'TransactioToolStripMenuItem
        '
        Me.TransactioToolStripMenuItem.ForeColor = System.Drawing.Color.White
        Me.TransactioToolStripMenuItem.Name = "TransactioToolStripMenuItem"
        Me.TransactioToolStripMenuItem.Size = New System.Drawing.Size(87, 20)
        Me.TransactioToolStripMenuItem.Text = "Transaction"
        '
        'LeaveEntryToolStripMenuItem
        '
        Me.LeaveEntryToolStripMenuItem.Name = "LeaveEntryToolStripMenuItem"
        Me.LeaveEntryToolStripMenuItem.Size = New System.Drawing.Size(155, 22)
        Me.LeaveEntryToolStripMenuItem.Text = "Leave entry"
        '
        'OnDutyEntryToolStripMenuItem
        '
        Me.OnDutyEntryToolStripMenuItem.Name = "OnDutyEntryToolStripMenuItem"
        Me.OnDutyEntryToolStripMenuItem.Size = New System.Drawing.Size(155, 22)
        Me.OnDutyEntryToolStripMenuItem.Text = "On Duty Entry"
        '
        'ManualPunchToolStripMenuItem
        '
        Me.ManualPunchToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.EmployeeToolStripMenuItem, Me.StudentToolStripMenuItem})
        Me.ManualPunchToolStripMenuItem.Name = "ManualPunchToolStripMenuItem"
        Me.ManualPunchToolStripMenuItem.Size = New System.Drawing.Size(155, 22)
        Me.ManualPunchToolStripMenuItem.Text = "Manual Punch"
        '
        'EmployeeToolStripMenuItem
        '
        Me.EmployeeToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.EmpWisePunchToolStripMenuItem, Me.EmpDatewisePunchToolStripMenuItem1})
        Me.EmployeeToolStripMenuItem.Name = "EmployeeToolStripMenuItem"
        Me.EmployeeToolStripMenuItem.Size = New System.Drawing.Size(126, 22)
        Me.EmployeeToolStripMenuItem.Text = "Employee"
        '
        'EmpWisePunchToolStripMenuItem
        '
        Me.EmpWisePunchToolStripMenuItem.Name = "EmpWisePunchToolStripMenuItem"
        Me.EmpWisePunchToolStripMenuItem.Size = New System.Drawing.Size(188, 22)
        Me.EmpWisePunchToolStripMenuItem.Text = "Emp. Wise Punch"
        '
        'EmpDatewisePunchToolStripMenuItem1
        '
        Me.EmpDatewisePunchToolStripMenuItem1.Name = "EmpDatewisePunchToolStripMenuItem1"
        Me.EmpDatewisePunchToolStripMenuItem1.Size = New System.Drawing.Size(188, 22)
        Me.EmpDatewisePunchToolStripMenuItem1.Text = "Emp. Datewise Punch"
        '
        'StudentToolStripMenuItem
        '
        Me.StudentToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.StuWsiePunchToolStripMenuItem, Me.StuDatewsiePunchToolStripMenuItem, Me.StuDatewisePAToolStripMenuItem})
        Me.StudentToolStripMenuItem.Name = "StudentToolStripMenuItem"
        Me.StudentToolStripMenuItem.Size = New System.Drawing.Size(126, 22)
        Me.StudentToolStripMenuItem.Text = "Student"
        '
        'StuWsiePunchToolStripMenuItem
        '
        Me.StuWsiePunchToolStripMenuItem.Name = "StuWsiePunchToolStripMenuItem"
        Me.StuWsiePunchToolStripMenuItem.Size = New System.Drawing.Size(181, 22)
        Me.StuWsiePunchToolStripMenuItem.Text = "Stu. Wsie Punch"
        '
        'StuDatewsiePunchToolStripMenuItem
        '
        Me.StuDatewsiePunchToolStripMenuItem.Name = "StuDatewsiePunchToolStripMenuItem"
        Me.StuDatewsiePunchToolStripMenuItem.Size = New System.Drawing.Size(181, 22)
        Me.StuDatewsiePunchToolStripMenuItem.Text = "Stu. Datewsie Punch"
        '
        'StuDatewisePAToolStripMenuItem
        '
        Me.StuDatewisePAToolStripMenuItem.Name = "StuDatewisePAToolStripMenuItem"
        Me.StuDatewisePAToolStripMenuItem.Size = New System.Drawing.Size(181, 22)
        Me.StuDatewisePAToolStripMenuItem.Text = "Stu. Datewise P/A"
        '
        'AttendanceToolStripMenuItem
        '
        Me.AttendanceToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.EmpAttProcessToolStripMenuItem, Me.StuAttProcessToolStripMenuItem})
        Me.AttendanceToolStripMenuItem.Name = "AttendanceToolStripMenuItem"
        Me.AttendanceToolStripMenuItem.Size = New System.Drawing.Size(155, 22)
        Me.AttendanceToolStripMenuItem.Text = "Attendance"
        '
        'EmpAttProcessToolStripMenuItem
        '
        Me.EmpAttProcessToolStripMenuItem.Name = "EmpAttProcessToolStripMenuItem"
        Me.EmpAttProcessToolStripMenuItem.Size = New System.Drawing.Size(166, 22)
        Me.EmpAttProcessToolStripMenuItem.Text = "Emp. Att. Process"
        '
        'StuAttProcessToolStripMenuItem
        '
        Me.StuAttProcessToolStripMenuItem.Name = "StuAttProcessToolStripMenuItem"
        Me.StuAttProcessToolStripMenuItem.Size = New System.Drawing.Size(166, 22)
        Me.StuAttProcessToolStripMenuItem.Text = "Stu. Att. Process"
        '
        'UserSettingToolStripMenuItem
        '
        Me.UserSettingToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.UserSettigsToolStripMenuItem, Me.TeamManagementToolStripMenuItem})
        Me.UserSettingToolStripMenuItem.ForeColor = System.Drawing.Color.White
        Me.UserSettingToolStripMenuItem.Name = "UserSettingToolStripMenuItem"
        Me.UserSettingToolStripMenuItem.Size = New System.Drawing.Size(60, 20)
        Me.UserSettingToolStripMenuItem.Text = "Setting"
        '
        'UserSettigsToolStripMenuItem
        '
        Me.UserSettigsToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.UserInfoToolStripMenuItem, Me.RoleMasterToolStripMenuItem, Me.UserRightsToolStripMenuItem, Me.AllowedMasterToolStripMenuItem, Me.ApproverToolStripMenuItem})
        Me.UserSettigsToolStripMenuItem.Name = "UserSettigsToolStripMenuItem"
        Me.UserSettigsToolStripMenuItem.Size = New System.Drawing.Size(178, 22)
        Me.UserSettigsToolStripMenuItem.Text = "User Settigs"
        '
        'UserInfoToolStripMenuItem
        '
        Me.UserInfoToolStripMenuItem.Name = "UserInfoToolStripMenuItem"
        Me.UserInfoToolStripMenuItem.Size = New System.Drawing.Size(156, 22)
        Me.UserInfoToolStripMenuItem.Text = "User Info"
        '
        'RoleMasterToolStripMenuItem
        '
        Me.RoleMasterToolStripMenuItem.Name = "RoleMasterToolStripMenuItem"
        Me.RoleMasterToolStripMenuItem.Size = New System.Drawing.Size(156, 22)
        Me.RoleMasterToolStripMenuItem.Text = "Role Master"
        '
        'UserRightsToolStripMenuItem
        '
        Me.UserRightsToolStripMenuItem.Name = "UserRightsToolStripMenuItem"
        Me.UserRightsToolStripMenuItem.Size = New System.Drawing.Size(156, 22)
        Me.UserRightsToolStripMenuItem.Text = "User Rights"
        '
        'AllowedMasterToolStripMenuItem
        '
        Me.AllowedMasterToolStripMenuItem.Name = "AllowedMasterToolStripMenuItem"
        Me.AllowedMasterToolStripMenuItem.Size = New System.Drawing.Size(156, 22)
        Me.AllowedMasterToolStripMenuItem.Text = "Allowed Master"
        '
        'ApproverToolStripMenuItem
        '
        Me.ApproverToolStripMenuItem.Name = "ApproverToolStripMenuItem"
        Me.ApproverToolStripMenuItem.Size = New System.Drawing.Size(156, 22)
        Me.ApproverToolStripMenuItem.Text = "Approver"
        '
        'TeamManagementToolStripMenuItem
        '
        Me.TeamManagementToolStripMenuItem.Name = "TeamManagementToolStripMenuItem"
        Me.TeamManagementToolStripMenuItem.Size = New System.Drawing.Size(178, 22)
        Me.TeamManagementToolStripMenuItem.Text = "Team Management"
        '
        'UtilityToolStripMenuItem
        '
        Me.UtilityToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.DBUtilityToolStripMenuItem1, Me.ImportToolStripMenuItem, Me.BulkUpdateToolStripMenuItem, Me.AppConfigurationToolStripMenuItem, Me.ReportTemplateToolStripMenuItem, Me.AttendanceLogToolStripMenuItem, Me.SMSEmailLogToolStripMenuItem})
        Me.UtilityToolStripMenuItem.ForeColor = System.Drawing.Color.White
        Me.UtilityToolStripMenuItem.Name = "UtilityToolStripMenuItem"
        Me.UtilityToolStripMenuItem.Size = New System.Drawing.Size(51, 20)
        Me.UtilityToolStripMenuItem.Text = "Utility"
        '
        'DBUtilityToolStripMenuItem1
        '
        Me.DBUtilityToolStripMenuItem1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.DBConfigurationToolStripMenuItem, Me.BackupDatabaseToolStripMenuItem, Me.RestoreDatabaseToolStripMenuItem1})
        Me.DBUtilityToolStripMenuItem1.Name = "DBUtilityToolStripMenuItem1"
        Me.DBUtilityToolStripMenuItem1.Size = New System.Drawing.Size(176, 22)
        Me.DBUtilityToolStripMenuItem1.Text = "DB Utility"
        '
        'DBConfigurationToolStripMenuItem
        '
        Me.DBConfigurationToolStripMenuItem.Name = "DBConfigurationToolStripMenuItem"
        Me.DBConfigurationToolStripMenuItem.Size = New System.Drawing.Size(166, 22)
        Me.DBConfigurationToolStripMenuItem.Text = "DB Configuration"
        '
        'BackupDatabaseToolStripMenuItem
        '
        Me.BackupDatabaseToolStripMenuItem.Name = "BackupDatabaseToolStripMenuItem"
        Me.BackupDatabaseToolStripMenuItem.Size = New System.Drawing.Size(166, 22)
        Me.BackupDatabaseToolStripMenuItem.Text = "Backup Database"
        '
        'RestoreDatabaseToolStripMenuItem1
        '
        Me.RestoreDatabaseToolStripMenuItem1.Name = "RestoreDatabaseToolStripMenuItem1"
        Me.RestoreDatabaseToolStripMenuItem1.Size = New System.Drawing.Size(166, 22)
        Me.RestoreDatabaseToolStripMenuItem1.Text = "Restore Database"
        '
        'ImportToolStripMenuItem
        '
        Me.ImportToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ImportEmployeeToolStripMenuItem, Me.ImportStudentToolStripMenuItem1})
        Me.ImportToolStripMenuItem.Name = "ImportToolStripMenuItem"
        Me.ImportToolStripMenuItem.Size = New System.Drawing.Size(176, 22)
        Me.ImportToolStripMenuItem.Text = "Import"
        '
        'ImportEmployeeToolStripMenuItem
        '
        Me.ImportEmployeeToolStripMenuItem.Name = "ImportEmployeeToolStripMenuItem"
        Me.ImportEmployeeToolStripMenuItem.Size = New System.Drawing.Size(165, 22)
        Me.ImportEmployeeToolStripMenuItem.Text = "Import Employee"
        '
        'ImportStudentToolStripMenuItem1
        '
        Me.ImportStudentToolStripMenuItem1.Name = "ImportStudentToolStripMenuItem1"
        Me.ImportStudentToolStripMenuItem1.Size = New System.Drawing.Size(165, 22)
        Me.ImportStudentToolStripMenuItem1.Text = "Import Student"
        '
        'BulkUpdateToolStripMenuItem
        '
        Me.BulkUpdateToolStripMenuItem.Name = "BulkUpdateToolStripMenuItem"
        Me.BulkUpdateToolStripMenuItem.Size = New System.Drawing.Size(176, 22)
        Me.BulkUpdateToolStripMenuItem.Text = "Bulk Update"
        '
        'AppConfigurationToolStripMenuItem
        '
        Me.AppConfigurationToolStripMenuItem.Name = "AppConfigurationToolStripMenuItem"
        Me.AppConfigurationToolStripMenuItem.Size = New System.Drawing.Size(176, 22)
        Me.AppConfigurationToolStripMenuItem.Text = "App. Configuration"
        '
        'ReportTemplateToolStripMenuItem
        '
        Me.ReportTemplateToolStripMenuItem.Name = "ReportTemplateToolStripMenuItem"
        Me.ReportTemplateToolStripMenuItem.Size = New System.Drawing.Size(176, 22)
        Me.ReportTemplateToolStripMenuItem.Text = "Report Template"
        '
        'AttendanceLogToolStripMenuItem
        '
        Me.AttendanceLogToolStripMenuItem.Name = "AttendanceLogToolStripMenuItem"
        Me.AttendanceLogToolStripMenuItem.Size = New System.Drawing.Size(176, 22)
        Me.AttendanceLogToolStripMenuItem.Text = "Attendance Log"
        '
        'SMSEmailLogToolStripMenuItem
        '
        Me.SMSEmailLogToolStripMenuItem.Name = "SMSEmailLogToolStripMenuItem"
        Me.SMSEmailLogToolStripMenuItem.Size = New System.Drawing.Size(176, 22)
        Me.SMSEmailLogToolStripMenuItem.Text = "SMS/Email Log"
        '
        'MessgaeCenterToolStripMenuItem
        '
        Me.MessgaeCenterToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MemoTemplateToolStripMenuItem, Me.EmployeeTemplateToolStripMenuItem, Me.StuTemplateToolStripMenuItem, Me.EmailSetupToolStripMenuItem, Me.SMSAPIToolStripMenuItem, Me.EmailSMSIntervalToolStripMenuItem, Me.BulkSMSEmailToolStripMenuItem})
        Me.MessgaeCenterToolStripMenuItem.ForeColor = System.Drawing.Color.White
        Me.MessgaeCenterToolStripMenuItem.Name = "MessgaeCenterToolStripMenuItem"
        Me.MessgaeCenterToolStripMenuItem.Size = New System.Drawing.Size(112, 20)
        Me.MessgaeCenterToolStripMenuItem.Text = "Messgae Center"
        '
        'MemoTemplateToolStripMenuItem
        '
        Me.MemoTemplateToolStripMenuItem.Name = "MemoTemplateToolStripMenuItem"
        Me.MemoTemplateToolStripMenuItem.Size = New System.Drawing.Size(179, 22)
        Me.MemoTemplateToolStripMenuItem.Text = "Memo Template"
        '
        'EmployeeTemplateToolStripMenuItem
        '
        Me.EmployeeTemplateToolStripMenuItem.Name = "EmployeeTemplateToolStripMenuItem"
        Me.EmployeeTemplateToolStripMenuItem.Size = New System.Drawing.Size(179, 22)
        Me.EmployeeTemplateToolStripMenuItem.Text = "Employee Template"
        '
        'StuTemplateToolStripMenuItem
        '
        Me.StuTemplateToolStripMenuItem.Name = "StuTemplateToolStripMenuItem"
        Me.StuTemplateToolStripMenuItem.Size = New System.Drawing.Size(179, 22)
        Me.StuTemplateToolStripMenuItem.Text = "Stu. Template"
        '
        'EmailSetupToolStripMenuItem
        '
        Me.EmailSetupToolStripMenuItem.Name = "EmailSetupToolStripMenuItem"
        Me.EmailSetupToolStripMenuItem.Size = New System.Drawing.Size(179, 22)
        Me.EmailSetupToolStripMenuItem.Text = "Email Setup"
        '
        'SMSAPIToolStripMenuItem
        '
        Me.SMSAPIToolStripMenuItem.Name = "SMSAPIToolStripMenuItem"
        Me.SMSAPIToolStripMenuItem.Size = New System.Drawing.Size(179, 22)
        Me.SMSAPIToolStripMenuItem.Text = "SMS API"
        '
        'EmailSMSIntervalToolStripMenuItem
        '
        Me.EmailSMSIntervalToolStripMenuItem.Name = "EmailSMSIntervalToolStripMenuItem"
        Me.EmailSMSIntervalToolStripMenuItem.Size = New System.Drawing.Size(179, 22)
        Me.EmailSMSIntervalToolStripMenuItem.Text = "Email/SMS Interval"
        '
        'BulkSMSEmailToolStripMenuItem
        '
        Me.BulkSMSEmailToolStripMenuItem.Name = "BulkSMSEmailToolStripMenuItem"
        Me.BulkSMSEmailToolStripMenuItem.Size = New System.Drawing.Size(179, 22)
        Me.BulkSMSEmailToolStripMenuItem.Text = "Bulk SMS/Email"
        '
        'ReportToolStripMenuItem
        '
        Me.ReportToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.StudentAttReportToolStripMenuItem, Me.EmpDailyReportToolStripMenuItem, Me.EmpMonthlyReportToolStripMenuItem, Me.SalaryReportToolStripMenuItem, Me.EmployeeInfoToolStripMenuItem, Me.EmployeeLeaveReportToolStripMenuItem, Me.EmployeeOnDutyReportToolStripMenuItem, Me.EmployeeShiftReportToolStripMenuItem, Me.MasterReportToolStripMenuItem, Me.EmployeeReportToolStripMenuItem, Me.GraphReportToolStripMenuItem, Me.MemoToolStripMenuItem, Me.CustomRpeortToolStripMenuItem, Me.DeviceStatusToolStripMenuItem, Me.BatchRpeortToolStripMenuItem, Me.StudentInfoToolStripMenuItem})
        Me.ReportToolStripMenuItem.ForeColor = System.Drawing.Color.White
        Me.ReportToolStripMenuItem.Name = "ReportToolStripMenuItem"
        Me.ReportToolStripMenuItem.Size = New System.Drawing.Size(58, 20)
        Me.ReportToolStripMenuItem.Text = "Report"
        '
        'StudentAttReportToolStripMenuItem
        '
        Me.StudentAttReportToolStripMenuItem.Name = "StudentAttReportToolStripMenuItem"
        Me.StudentAttReportToolStripMenuItem.Size = New System.Drawing.Size(208, 22)
        Me.StudentAttReportToolStripMenuItem.Text = "Student Att. Report"
        '
        'EmpDailyReportToolStripMenuItem
        '
        Me.EmpDailyReportToolStripMenuItem.Name = "EmpDailyReportToolStripMenuItem"
        Me.EmpDailyReportToolStripMenuItem.Size = New System.Drawing.Size(208, 22)
        Me.EmpDailyReportToolStripMenuItem.Text = "Emp. Daily Report"
        '
        'EmpMonthlyReportToolStripMenuItem
        '
        Me.EmpMonthlyReportToolStripMenuItem.Name = "EmpMonthlyReportToolStripMenuItem"
        Me.EmpMonthlyReportToolStripMenuItem.Size = New System.Drawing.Size(208, 22)
        Me.EmpMonthlyReportToolStripMenuItem.Text = "Emp. Monthly Report"
        '
        'SalaryReportToolStripMenuItem
        '
        Me.SalaryReportToolStripMenuItem.Name = "SalaryReportToolStripMenuItem"
        Me.SalaryReportToolStripMenuItem.Size = New System.Drawing.Size(208, 22)
        Me.SalaryReportToolStripMenuItem.Text = "Salary Report"
        '
        'EmployeeInfoToolStripMenuItem
        '
        Me.EmployeeInfoToolStripMenuItem.Name = "EmployeeInfoToolStripMenuItem"
        Me.EmployeeInfoToolStripMenuItem.Size = New System.Drawing.Size(208, 22)
        Me.EmployeeInfoToolStripMenuItem.Text = "Employee Info"
        '
        'EmployeeLeaveReportToolStripMenuItem
        '
        Me.EmployeeLeaveReportToolStripMenuItem.Name = "EmployeeLeaveReportToolStripMenuItem"
        Me.EmployeeLeaveReportToolStripMenuItem.Size = New System.Drawing.Size(208, 22)
        Me.EmployeeLeaveReportToolStripMenuItem.Text = "Employee Leave Report"
        '
        'EmployeeOnDutyReportToolStripMenuItem
        '
        Me.EmployeeOnDutyReportToolStripMenuItem.Name = "EmployeeOnDutyReportToolStripMenuItem"
        Me.EmployeeOnDutyReportToolStripMenuItem.Size = New System.Drawing.Size(208, 22)
        Me.EmployeeOnDutyReportToolStripMenuItem.Text = "Employee OnDuty Report"
        '
        'EmployeeShiftReportToolStripMenuItem
        '
        Me.EmployeeShiftReportToolStripMenuItem.Name = "EmployeeShiftReportToolStripMenuItem"
        Me.EmployeeShiftReportToolStripMenuItem.Size = New System.Drawing.Size(208, 22)
        Me.EmployeeShiftReportToolStripMenuItem.Text = "Employee Shift Report"
        '
        'MasterReportToolStripMenuItem
        '
        Me.MasterReportToolStripMenuItem.Name = "MasterReportToolStripMenuItem"
        Me.MasterReportToolStripMenuItem.Size = New System.Drawing.Size(208, 22)
        Me.MasterReportToolStripMenuItem.Text = "Master Report"
        '
        'EmployeeReportToolStripMenuItem
        '
        Me.EmployeeReportToolStripMenuItem.Name = "EmployeeReportToolStripMenuItem"
        Me.EmployeeReportToolStripMenuItem.Size = New System.Drawing.Size(208, 22)
        Me.EmployeeReportToolStripMenuItem.Text = "Employee Report"
        '
        'GraphReportToolStripMenuItem
        '
        Me.GraphReportToolStripMenuItem.Name = "GraphReportToolStripMenuItem"
        Me.GraphReportToolStripMenuItem.Size = New System.Drawing.Size(208, 22)
        Me.GraphReportToolStripMenuItem.Text = "Graph Report"
        '
        'MemoToolStripMenuItem
        '
        Me.MemoToolStripMenuItem.Name = "MemoToolStripMenuItem"
        Me.MemoToolStripMenuItem.Size = New System.Drawing.Size(208, 22)
        Me.MemoToolStripMenuItem.Text = "Memo "
        '
        'CustomRpeortToolStripMenuItem
        '
        Me.CustomRpeortToolStripMenuItem.Name = "CustomRpeortToolStripMenuItem"
        Me.CustomRpeortToolStripMenuItem.Size = New System.Drawing.Size(208, 22)
        Me.CustomRpeortToolStripMenuItem.Text = "Custom Report"
        '
        'DeviceStatusToolStripMenuItem
        '
        Me.DeviceStatusToolStripMenuItem.Name = "DeviceStatusToolStripMenuItem"
        Me.DeviceStatusToolStripMenuItem.Size = New System.Drawing.Size(208, 22)
        Me.DeviceStatusToolStripMenuItem.Text = "Device Status"
        '
        'BatchRpeortToolStripMenuItem
        '
        Me.BatchRpeortToolStripMenuItem.Name = "BatchRpeortToolStripMenuItem"
        Me.BatchRpeortToolStripMenuItem.Size = New System.Drawing.Size(208, 22)
        Me.BatchRpeortToolStripMenuItem.Text = "Batch Report"
        '
        'StudentInfoToolStripMenuItem
        '
        Me.StudentInfoToolStripMenuItem.Name = "StudentInfoToolStripMenuItem"
        Me.StudentInfoToolStripMenuItem.Size = New System.Drawing.Size(208, 22)
        Me.StudentInfoToolStripMenuItem.Text = "Student Info."
        '
        'ReportSchedulerToolStripMenuItem
        '
        Me.ReportSchedulerToolStripMenuItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ReportSchedulerToolStripMenuItem.ForeColor = System.Drawing.Color.White
        Me.ReportSchedulerToolStripMenuItem.Name = "ReportSchedulerToolStripMenuItem"
        Me.ReportSchedulerToolStripMenuItem.Size = New System.Drawing.Size(119, 20)
        Me.ReportSchedulerToolStripMenuItem.Text = "Report Scheduler"
        '
        'ReportSchConfigToolStripMenuItem
        '
        Me.ReportSchConfigToolStripMenuItem.Name = "ReportSchConfigToolStripMenuItem"
        Me.ReportSchConfigToolStripMenuItem.Size = New System.Drawing.Size(187, 22)
        Me.ReportSchConfigToolStripMenuItem.Text = "Report Sch. Config."
        '
        'EmpSchConfigToolStripMenuItem
        '
        Me.EmpSchConfigToolStripMenuItem.Name = "EmpSchConfigToolStripMenuItem"
        Me.EmpSchConfigToolStripMenuItem.Size = New System.Drawing.Size(187, 22)
        Me.EmpSchConfigToolStripMenuItem.Text = "Emp. Sch. Config."
        '
        'ReportGroupToolStripMenuItem
        '
        Me.ReportGroupToolStripMenuItem.Name = "ReportGroupToolStripMenuItem"
        Me.ReportGroupToolStripMenuItem.Size = New System.Drawing.Size(187, 22)
        Me.ReportGroupToolStripMenuItem.Text = "Report Group "
        '
        'SchedulerToolStripMenuItem
        '
        Me.SchedulerToolStripMenuItem.Name = "SchedulerToolStripMenuItem"
        Me.SchedulerToolStripMenuItem.Size = New System.Drawing.Size(187, 22)
        Me.SchedulerToolStripMenuItem.Text = "Scheduler"
        '
        'SupportToolStripMenuItem
        '
        Me.SupportToolStripMenuItem.ForeColor = System.Drawing.Color.White
        Me.SupportToolStripMenuItem.Name = "SupportToolStripMenuItem"
        Me.SupportToolStripMenuItem.Size = New System.Drawing.Size(65, 20)
        Me.SupportToolStripMenuItem.Text = "Support"
        '
        'HelpToolStripMenuItem
        '
        Me.HelpToolStripMenuItem.Name = "HelpToolStripMenuItem"
        Me.HelpToolStripMenuItem.Size = New System.Drawing.Size(165, 22)
        Me.HelpToolStripMenuItem.Text = "Help"
        '
        'CBTHelpToolStripMenuItem
        '
        Me.CBTHelpToolStripMenuItem.Name = "CBTHelpToolStripMenuItem"
        Me.CBTHelpToolStripMenuItem.Size = New System.Drawing.Size(165, 22)
        Me.CBTHelpToolStripMenuItem.Text = "CBT Help"
        '
        'ProductLicenseToolStripMenuItem
        '
        Me.ProductLicenseToolStripMenuItem.Name = "ProductLicenseToolStripMenuItem"
        Me.ProductLicenseToolStripMenuItem.Size = New System.Drawing.Size(165, 22)
        Me.ProductLicenseToolStripMenuItem.Text = "Product License"
        '
        'UpdateLincenseToolStripMenuItem
        '
        Me.UpdateLincenseToolStripMenuItem.Name = "UpdateLincenseToolStripMenuItem"
        Me.UpdateLincenseToolStripMenuItem.Size = New System.Drawing.Size(165, 22)
        Me.UpdateLincenseToolStripMenuItem.Text = "Update License"
        '
        'AboutToolStripMenuItem1
        '
        Me.AboutToolStripMenuItem1.Name = "AboutToolStripMenuItem1"
        Me.AboutToolStripMenuItem1.Size = New System.Drawing.Size(165, 22)
        Me.AboutToolStripMenuItem1.Text = "About"
        '
        'QueryAnalyzerToolStripMenuItem
        '
        Me.QueryAnalyzerToolStripMenuItem.Name = "QueryAnalyzerToolStripMenuItem"
        Me.QueryAnalyzerToolStripMenuItem.Size = New System.Drawing.Size(165, 22)
        Me.QueryAnalyzerToolStripMenuItem.Text = "Query Analyzer"
        '
        'LogOutToolStripMenuItem
        '
        Me.LogOutToolStripMenuItem.ForeColor = System.Drawing.Color.White
        Me.LogOutToolStripMenuItem.Name = "LogOutToolStripMenuItem"
        Me.LogOutToolStripMenuItem.Size = New System.Drawing.Size(60, 20)
        Me.LogOutToolStripMenuItem.Text = "LogOut"
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.BackColor = System.Drawing.Color.Black
        Me.TableLayoutPanel1.ColumnCount = 2
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 80.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.TableLayoutPanel2, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.TableLayoutPanel3, 1, 0)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(0, 604)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 1
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(994, 68)
        Me.TableLayoutPanel1.TabIndex = 259
        '
        'TableLayoutPanel2
        '
        Me.TableLayoutPanel2.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel2.BackColor = System.Drawing.Color.Yellow
        Me.TableLayoutPanel2.CellBorderStyle = System.Windows.Forms.TableLayoutPanelCellBorderStyle.[Single]
        Me.TableLayoutPanel2.ColumnCount = 1
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel2.Controls.Add(Me.PictureBox1, 0, 0)
        Me.TableLayoutPanel2.Location = New System.Drawing.Point(0, 2)
        Me.TableLayoutPanel2.Margin = New System.Windows.Forms.Padding(0)
        Me.TableLayoutPanel2.Name = "TableLayoutPanel2"
        Me.TableLayoutPanel2.RowCount = 1
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel2.Size = New System.Drawing.Size(198, 63)
        Me.TableLayoutPanel2.TabIndex = 0
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.Color.Yellow
        Me.PictureBox1.BackgroundImage = My.Resources.Resources.Ixdadorlogo
        Me.PictureBox1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PictureBox1.Location = New System.Drawing.Point(4, 4)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(190, 55)
        Me.PictureBox1.TabIndex = 1
        Me.PictureBox1.TabStop = False
        '
        'TableLayoutPanel3
        '
        Me.TableLayoutPanel3.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel3.CellBorderStyle = System.Windows.Forms.TableLayoutPanelCellBorderStyle.[Single]
        Me.TableLayoutPanel3.ColumnCount = 3
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 44.74018!))
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 29.78454!))
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 25.25253!))
        Me.TableLayoutPanel3.Controls.Add(Me.LblSupportCall, 1, 1)
        Me.TableLayoutPanel3.Controls.Add(Me.btn_VideoHelp, 2, 2)
        Me.TableLayoutPanel3.Controls.Add(Me.LinkLabel_newRelease, 1, 0)
        Me.TableLayoutPanel3.Controls.Add(Me.lbl_Login_Time, 2, 1)
        Me.TableLayoutPanel3.Controls.Add(Me.lbl_User_Name, 2, 0)
        Me.TableLayoutPanel3.Controls.Add(Me.LblSupportEmail, 1, 2)
        Me.TableLayoutPanel3.Controls.Add(Me.lblDaysLeft, 0, 0)
        Me.TableLayoutPanel3.Controls.Add(Me.Label6, 0, 2)
        Me.TableLayoutPanel3.Controls.Add(Me.lbl_Version, 0, 1)
        Me.TableLayoutPanel3.Location = New System.Drawing.Point(201, 3)
        Me.TableLayoutPanel3.Name = "TableLayoutPanel3"
        Me.TableLayoutPanel3.RowCount = 3
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel3.Size = New System.Drawing.Size(790, 62)
        Me.TableLayoutPanel3.TabIndex = 1
        '
        'LblSupportCall
        '
        Me.LblSupportCall.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.LblSupportCall.AutoSize = True
        Me.LblSupportCall.BackColor = System.Drawing.Color.Transparent
        Me.LblSupportCall.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblSupportCall.ForeColor = System.Drawing.Color.White
        Me.LblSupportCall.Location = New System.Drawing.Point(402, 23)
        Me.LblSupportCall.Name = "LblSupportCall"
        Me.LblSupportCall.Size = New System.Drawing.Size(183, 14)
        Me.LblSupportCall.TabIndex = 260
        Me.LblSupportCall.Text = "Support Call : 1800-555-0100"
        Me.LblSupportCall.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btn_VideoHelp
        '
        Me.btn_VideoHelp.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btn_VideoHelp.BackColor = System.Drawing.Color.Transparent
        Me.btn_VideoHelp.FlatAppearance.BorderSize = 0
        Me.btn_VideoHelp.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_VideoHelp.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_VideoHelp.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btn_VideoHelp.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_VideoHelp.Location = New System.Drawing.Point(589, 41)
        Me.btn_VideoHelp.Margin = New System.Windows.Forms.Padding(0)
        Me.btn_VideoHelp.Name = "btn_VideoHelp"
        Me.btn_VideoHelp.Size = New System.Drawing.Size(200, 20)
        Me.btn_VideoHelp.TabIndex = 259
        Me.btn_VideoHelp.Text = "Video Tutorial"
        Me.btn_VideoHelp.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_VideoHelp.UseVisualStyleBackColor = False
        Me.btn_VideoHelp.Visible = False
        '
        'lbl_Login_Time
        '
        Me.lbl_Login_Time.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.lbl_Login_Time.AutoSize = True
        Me.lbl_Login_Time.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Login_Time.ForeColor = System.Drawing.Color.White
        Me.lbl_Login_Time.Location = New System.Drawing.Point(655, 23)
        Me.lbl_Login_Time.Name = "lbl_Login_Time"
        Me.lbl_Login_Time.Size = New System.Drawing.Size(131, 14)
        Me.lbl_Login_Time.TabIndex = 1
        Me.lbl_Login_Time.Text = "Login Time : 12:16 PM"
        Me.lbl_Login_Time.Visible = False
        '
        'lbl_User_Name
        '
        Me.lbl_User_Name.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.lbl_User_Name.AutoSize = True
        Me.lbl_User_Name.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_User_Name.ForeColor = System.Drawing.Color.White
        Me.lbl_User_Name.Location = New System.Drawing.Point(674, 3)
        Me.lbl_User_Name.Name = "lbl_User_Name"
        Me.lbl_User_Name.Size = New System.Drawing.Size(112, 14)
        Me.lbl_User_Name.TabIndex = 0
        Me.lbl_User_Name.Text = "Welcome to Admin"
        Me.lbl_User_Name.Visible = False
        '
        'Label6
        '
        Me.Label6.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.White
        Me.Label6.Location = New System.Drawing.Point(4, 44)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(346, 14)
        Me.Label6.TabIndex = 257
        Me.Label6.Text = "© 2019-20 calviTra Innovations Pvt. Ltd., All rights reserved"
        '
        'lbl_Version
        '
        Me.lbl_Version.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lbl_Version.AutoSize = True
        Me.lbl_Version.BackColor = System.Drawing.Color.Transparent
        Me.lbl_Version.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Version.ForeColor = System.Drawing.Color.White
        Me.lbl_Version.Location = New System.Drawing.Point(4, 23)
        Me.lbl_Version.Name = "lbl_Version"
        Me.lbl_Version.Size = New System.Drawing.Size(122, 14)
        Me.lbl_Version.TabIndex = 244
        Me.lbl_Version.Text = "Current Version : 1.0"
        Me.lbl_Version.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'pnlMain
        '
        Me.pnlMain.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlMain.AutoSize = True
        Me.pnlMain.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.pnlMain.Location = New System.Drawing.Point(0, 60)
        Me.pnlMain.Name = "pnlMain"
        Me.pnlMain.Size = New System.Drawing.Size(994, 543)
        Me.pnlMain.TabIndex = 261
        '
        'MenuBar
        '
        Me.MenuBar.BackColor = System.Drawing.Color.Black
        Me.MenuBar.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.DeviceMenu, Me.MasterMenu, Me.TransactionMenu, Me.SettingMenu, Me.UtilityMenu, Me.MessageCenterMenu, Me.ReportMenu, Me.ReportSchedulerMenu, Me.SupportMenu, Me.LogoutMenu})
        Me.MenuBar.Location = New System.Drawing.Point(0, 0)
        Me.MenuBar.Name = "MenuBar"
        Me.MenuBar.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.MenuBar.Size = New System.Drawing.Size(994, 24)
        Me.MenuBar.TabIndex = 262
        Me.MenuBar.Text = "MenuStrip1"
        '
        'DeviceMenu
        '
        Me.DeviceMenu.BackColor = System.Drawing.Color.Transparent
        Me.DeviceMenu.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.DeviceBiometric, Me.ControllerRFID, Me.Device_Admin, Me.BackupAndUtility, Me.RestoreAndUtility, Me.PunchDown, Me.ImportAGLLog})
        Me.DeviceMenu.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DeviceMenu.ForeColor = System.Drawing.Color.White
        Me.DeviceMenu.Name = "DeviceMenu"
        Me.DeviceMenu.Size = New System.Drawing.Size(101, 20)
        Me.DeviceMenu.Text = "Device Setting"
        '
        'DeviceBiometric
        '
        Me.DeviceBiometric.Name = "DeviceBiometric"
        Me.DeviceBiometric.Size = New System.Drawing.Size(180, 22)
        Me.DeviceBiometric.Text = "Device (Biometric)"
        '
        'ControllerRFID
        '
        Me.ControllerRFID.Name = "ControllerRFID"
        Me.ControllerRFID.Size = New System.Drawing.Size(180, 22)
        Me.ControllerRFID.Text = "Controller (RFID)"
        '
        'Device_Admin
        '
        Me.Device_Admin.Name = "Device_Admin"
        Me.Device_Admin.Size = New System.Drawing.Size(180, 22)
        Me.Device_Admin.Text = "Device Admin"
        '
        'BackupAndUtility
        '
        Me.BackupAndUtility.Name = "BackupAndUtility"
        Me.BackupAndUtility.Size = New System.Drawing.Size(180, 22)
        Me.BackupAndUtility.Text = "Backup and Utility"
        '
        'RestoreAndUtility
        '
        Me.RestoreAndUtility.Name = "RestoreAndUtility"
        Me.RestoreAndUtility.Size = New System.Drawing.Size(180, 22)
        Me.RestoreAndUtility.Text = "Restore and Utility"
        '
        'PunchDown
        '
        Me.PunchDown.Name = "PunchDown"
        Me.PunchDown.Size = New System.Drawing.Size(180, 22)
        Me.PunchDown.Text = "Punch Download"
        '
        'ImportAGLLog
        '
        Me.ImportAGLLog.Name = "ImportAGLLog"
        Me.ImportAGLLog.Size = New System.Drawing.Size(180, 22)
        Me.ImportAGLLog.Text = "Import AGL Log"
        '
        'MasterMenu
        '
        Me.MasterMenu.BackColor = System.Drawing.Color.Transparent
        Me.MasterMenu.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SundryMaster, Me.ShiftMst, Me.LeaveandHoliday, Me.SchoolMaster, Me.Branch, Me.EmployeeManagement, Me.StudentManagement, Me.BatchManagement})
        Me.MasterMenu.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MasterMenu.ForeColor = System.Drawing.Color.White
        Me.MasterMenu.Name = "MasterMenu"
        Me.MasterMenu.Size = New System.Drawing.Size(59, 20)
        Me.MasterMenu.Text = "Master"
        '
        'SundryMaster
        '
        Me.SundryMaster.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BloodGroup, Me.Religion, Me.Nationality, Me.SocialStatus, Me.Country, Me.State, Me.City, Me.Occupation, Me.Qualification})
        Me.SundryMaster.Name = "SundryMaster"
        Me.SundryMaster.Size = New System.Drawing.Size(209, 22)
        Me.SundryMaster.Text = "Sundry Master"
        '
        'BloodGroup
        '
        Me.BloodGroup.Name = "BloodGroup"
        Me.BloodGroup.Size = New System.Drawing.Size(150, 22)
        Me.BloodGroup.Text = "Blood Group"
        '
        'Religion
        '
        Me.Religion.Name = "Religion"
        Me.Religion.Size = New System.Drawing.Size(150, 22)
        Me.Religion.Text = "Religion"
        '
        'Nationality
        '
        Me.Nationality.Name = "Nationality"
        Me.Nationality.Size = New System.Drawing.Size(150, 22)
        Me.Nationality.Text = "Nationality"
        '
        'SocialStatus
        '
        Me.SocialStatus.Name = "SocialStatus"
        Me.SocialStatus.Size = New System.Drawing.Size(150, 22)
        Me.SocialStatus.Text = "Social Status"
        '
        'Country
        '
        Me.Country.Name = "Country"
        Me.Country.Size = New System.Drawing.Size(150, 22)
        Me.Country.Text = "Country"
        '
        'State
        '
        Me.State.Name = "State"
        Me.State.Size = New System.Drawing.Size(150, 22)
        Me.State.Text = "State"
        '
        'City
        '
        Me.City.Name = "City"
        Me.City.Size = New System.Drawing.Size(150, 22)
        Me.City.Text = "City"
        '
        'Occupation
        '
        Me.Occupation.Name = "Occupation"
        Me.Occupation.Size = New System.Drawing.Size(150, 22)
        Me.Occupation.Text = "Occupation"
        '
        'Qualification
        '
        Me.Qualification.Name = "Qualification"
        Me.Qualification.Size = New System.Drawing.Size(150, 22)
        Me.Qualification.Text = "Qualification"
        '
        'ShiftMst
        '
        Me.ShiftMst.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ShiftMaster, Me.ShiftGroup, Me.ShiftRoster, Me.ShiftScheduler})
        Me.ShiftMst.Name = "ShiftMst"
        Me.ShiftMst.Size = New System.Drawing.Size(209, 22)
        Me.ShiftMst.Text = "Shift Master"
        '
        'ShiftMaster
        '
        Me.ShiftMaster.Name = "ShiftMaster"
        Me.ShiftMaster.Size = New System.Drawing.Size(163, 22)
        Me.ShiftMaster.Text = "Shift Master"
        '
        'ShiftGroup
        '
        Me.ShiftGroup.Name = "ShiftGroup"
        Me.ShiftGroup.Size = New System.Drawing.Size(163, 22)
        Me.ShiftGroup.Text = "Shift Group"
        '
        'ShiftRoster
        '
        Me.ShiftRoster.Name = "ShiftRoster"
        Me.ShiftRoster.Size = New System.Drawing.Size(163, 22)
        Me.ShiftRoster.Text = "Shift Roster"
        '
        'ShiftScheduler
        '
        Me.ShiftScheduler.Name = "ShiftScheduler"
        Me.ShiftScheduler.Size = New System.Drawing.Size(163, 22)
        Me.ShiftScheduler.Text = "Shift Scheduler"
        '
        'LeaveandHoliday
        '
        Me.LeaveandHoliday.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.LeaveType, Me.LeaveGroup, Me.LeaveApprover, Me.HolidayType, Me.HolidayGroup})
        Me.LeaveandHoliday.Name = "LeaveandHoliday"
        Me.LeaveandHoliday.Size = New System.Drawing.Size(209, 22)
        Me.LeaveandHoliday.Text = "Leave and Holiday"
        '
        'LeaveType
        '
        Me.LeaveType.Name = "LeaveType"
        Me.LeaveType.Size = New System.Drawing.Size(165, 22)
        Me.LeaveType.Text = "Leave Type"
        '
        'LeaveGroup
        '
        Me.LeaveGroup.Name = "LeaveGroup"
        Me.LeaveGroup.Size = New System.Drawing.Size(165, 22)
        Me.LeaveGroup.Text = "Leave Group"
        '
        'LeaveApprover
        '
        Me.LeaveApprover.Name = "LeaveApprover"
        Me.LeaveApprover.Size = New System.Drawing.Size(165, 22)
        Me.LeaveApprover.Text = "Leave Approver"
        '
        'HolidayType
        '
        Me.HolidayType.Name = "HolidayType"
        Me.HolidayType.Size = New System.Drawing.Size(165, 22)
        Me.HolidayType.Text = "Holiday Type"
        '
        'HolidayGroup
        '
        Me.HolidayGroup.Name = "HolidayGroup"
        Me.HolidayGroup.Size = New System.Drawing.Size(165, 22)
        Me.HolidayGroup.Text = "Holiday Group"
        '
        'SchoolMaster
        '
        Me.SchoolMaster.Name = "SchoolMaster"
        Me.SchoolMaster.Size = New System.Drawing.Size(209, 22)
        Me.SchoolMaster.Text = "School Master"
        '
        'Branch
        '
        Me.Branch.Name = "Branch"
        Me.Branch.Size = New System.Drawing.Size(209, 22)
        Me.Branch.Text = "Branch"
        '
        'EmployeeManagement
        '
        Me.EmployeeManagement.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Department, Me.Designation, Me.Grad, Me.EmployeeMaster, Me.EmployeeGroup})
        Me.EmployeeManagement.Name = "EmployeeManagement"
        Me.EmployeeManagement.Size = New System.Drawing.Size(209, 22)
        Me.EmployeeManagement.Text = "Employee Management"
        '
        'Department
        '
        Me.Department.Name = "Department"
        Me.Department.Size = New System.Drawing.Size(174, 22)
        Me.Department.Text = "Department"
        '
        'Designation
        '
        Me.Designation.Name = "Designation"
        Me.Designation.Size = New System.Drawing.Size(174, 22)
        Me.Designation.Text = "Designation"
        '
        'Grad
        '
        Me.Grad.Name = "Grad"
        Me.Grad.Size = New System.Drawing.Size(174, 22)
        Me.Grad.Text = "Grade"
        '
        'EmployeeMaster
        '
        Me.EmployeeMaster.Name = "EmployeeMaster"
        Me.EmployeeMaster.Size = New System.Drawing.Size(174, 22)
        Me.EmployeeMaster.Text = "Employee Master"
        '
        'EmployeeGroup
        '
        Me.EmployeeGroup.Name = "EmployeeGroup"
        Me.EmployeeGroup.Size = New System.Drawing.Size(174, 22)
        Me.EmployeeGroup.Text = "Employee Group"
        '
        'StudentManagement
        '
        Me.StudentManagement.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SessionMaster, Me.ClassMaster, Me.StudentMaster, Me.StudentGroup})
        Me.StudentManagement.Name = "StudentManagement"
        Me.StudentManagement.Size = New System.Drawing.Size(209, 22)
        Me.StudentManagement.Text = "Student Management"
        '
        'SessionMaster
        '
        Me.SessionMaster.Name = "SessionMaster"
        Me.SessionMaster.Size = New System.Drawing.Size(163, 22)
        Me.SessionMaster.Text = "Session Master"
        '
        'ClassMaster
        '
        Me.ClassMaster.Name = "ClassMaster"
        Me.ClassMaster.Size = New System.Drawing.Size(163, 22)
        Me.ClassMaster.Text = "Class Master"
        '
        'StudentMaster
        '
        Me.StudentMaster.Name = "StudentMaster"
        Me.StudentMaster.Size = New System.Drawing.Size(163, 22)
        Me.StudentMaster.Text = "Student Master"
        '
        'StudentGroup
        '
        Me.StudentGroup.Name = "StudentGroup"
        Me.StudentGroup.Size = New System.Drawing.Size(163, 22)
        Me.StudentGroup.Text = "Student Group"
        '
        'BatchManagement
        '
        Me.BatchManagement.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SubjectMaster, Me.BatchMgmt})
        Me.BatchManagement.Name = "BatchManagement"
        Me.BatchManagement.Size = New System.Drawing.Size(209, 22)
        Me.BatchManagement.Text = "Batch Management"
        Me.BatchManagement.Visible = False
        '
        'SubjectMaster
        '
        Me.SubjectMaster.Name = "SubjectMaster"
        Me.SubjectMaster.Size = New System.Drawing.Size(162, 22)
        Me.SubjectMaster.Text = "Subject Master"
        '
        'BatchMgmt
        '
        Me.BatchMgmt.Name = "BatchMgmt"
        Me.BatchMgmt.Size = New System.Drawing.Size(162, 22)
        Me.BatchMgmt.Text = "Batch Mgmt."
        '
        'TransactionMenu
        '
        Me.TransactionMenu.BackColor = System.Drawing.Color.Transparent
        Me.TransactionMenu.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.LeaveEntry, Me.OnDutyEntry, Me.ManualPunch, Me.AttendanceProcess})
        Me.TransactionMenu.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TransactionMenu.ForeColor = System.Drawing.Color.White
        Me.TransactionMenu.Name = "TransactionMenu"
        Me.TransactionMenu.Size = New System.Drawing.Size(87, 20)
        Me.TransactionMenu.Text = "Transaction"
        '
        'LeaveEntry
        '
        Me.LeaveEntry.Name = "LeaveEntry"
        Me.LeaveEntry.Size = New System.Drawing.Size(188, 22)
        Me.LeaveEntry.Text = "Leave Entry"
        '
        'OnDutyEntry
        '
        Me.OnDutyEntry.Name = "OnDutyEntry"
        Me.OnDutyEntry.Size = New System.Drawing.Size(188, 22)
        Me.OnDutyEntry.Text = "On Duty Entry"
        '
        'ManualPunch
        '
        Me.ManualPunch.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.EmployeeTool, Me.StudentTool})
        Me.ManualPunch.Name = "ManualPunch"
        Me.ManualPunch.Size = New System.Drawing.Size(188, 22)
        Me.ManualPunch.Text = "Manual Punch"
        '
        'EmployeeTool
        '
        Me.EmployeeTool.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.EmployeeWisePunch, Me.EmployeeDatewisePunch})
        Me.EmployeeTool.Name = "EmployeeTool"
        Me.EmployeeTool.Size = New System.Drawing.Size(131, 22)
        Me.EmployeeTool.Text = "Employee"
        '
        'EmployeeWisePunch
        '
        Me.EmployeeWisePunch.Name = "EmployeeWisePunch"
        Me.EmployeeWisePunch.Size = New System.Drawing.Size(225, 22)
        Me.EmployeeWisePunch.Text = "Employee Wise Punch"
        '
        'EmployeeDatewisePunch
        '
        Me.EmployeeDatewisePunch.Name = "EmployeeDatewisePunch"
        Me.EmployeeDatewisePunch.Size = New System.Drawing.Size(225, 22)
        Me.EmployeeDatewisePunch.Text = "Employee Datewise Punch"
        '
        'StudentTool
        '
        Me.StudentTool.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.StudentWisePunch, Me.StudentDatewisePunch, Me.StudentDatewisePA})
        Me.StudentTool.Name = "StudentTool"
        Me.StudentTool.Size = New System.Drawing.Size(131, 22)
        Me.StudentTool.Text = "Student"
        '
        'StudentWisePunch
        '
        Me.StudentWisePunch.Name = "StudentWisePunch"
        Me.StudentWisePunch.Size = New System.Drawing.Size(214, 22)
        Me.StudentWisePunch.Text = "Student Wise Punch"
        '
        'StudentDatewisePunch
        '
        Me.StudentDatewisePunch.Name = "StudentDatewisePunch"
        Me.StudentDatewisePunch.Size = New System.Drawing.Size(214, 22)
        Me.StudentDatewisePunch.Text = "Student Datewise Punch"
        '
        'StudentDatewisePA
        '
        Me.StudentDatewisePA.Name = "StudentDatewisePA"
        Me.StudentDatewisePA.Size = New System.Drawing.Size(214, 22)
        Me.StudentDatewisePA.Text = "Student Datewise P/A"
        '
        'AttendanceProcess
        '
        Me.AttendanceProcess.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.EmpAttPro, Me.StuAttPro})
        Me.AttendanceProcess.Name = "AttendanceProcess"
        Me.AttendanceProcess.Size = New System.Drawing.Size(188, 22)
        Me.AttendanceProcess.Text = "Attendance Process"
        '
        'EmpAttPro
        '
        Me.EmpAttPro.Name = "EmpAttPro"
        Me.EmpAttPro.Size = New System.Drawing.Size(177, 22)
        Me.EmpAttPro.Text = "Emp. Att. Process"
        '
        'StuAttPro
        '
        Me.StuAttPro.Name = "StuAttPro"
        Me.StuAttPro.Size = New System.Drawing.Size(177, 22)
        Me.StuAttPro.Text = "Stu. Att. Process"
        '
        'SettingMenu
        '
        Me.SettingMenu.BackColor = System.Drawing.Color.Transparent
        Me.SettingMenu.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.UserSetting, Me.TeamManagement})
        Me.SettingMenu.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SettingMenu.ForeColor = System.Drawing.Color.White
        Me.SettingMenu.Name = "SettingMenu"
        Me.SettingMenu.Size = New System.Drawing.Size(60, 20)
        Me.SettingMenu.Text = "Setting"
        '
        'UserSetting
        '
        Me.UserSetting.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.UserInfo, Me.RoleMaster, Me.UserRights, Me.AllowedMaster, Me.Approver})
        Me.UserSetting.Name = "UserSetting"
        Me.UserSetting.Size = New System.Drawing.Size(187, 22)
        Me.UserSetting.Text = "User Setting"
        '
        'UserInfo
        '
        Me.UserInfo.Name = "UserInfo"
        Me.UserInfo.Size = New System.Drawing.Size(164, 22)
        Me.UserInfo.Text = "User Info"
        '
        'RoleMaster
        '
        Me.RoleMaster.Name = "RoleMaster"
        Me.RoleMaster.Size = New System.Drawing.Size(164, 22)
        Me.RoleMaster.Text = "Role Master"
        '
        'UserRights
        '
        Me.UserRights.Name = "UserRights"
        Me.UserRights.Size = New System.Drawing.Size(164, 22)
        Me.UserRights.Text = "User Rights"
        '
        'AllowedMaster
        '
        Me.AllowedMaster.Name = "AllowedMaster"
        Me.AllowedMaster.Size = New System.Drawing.Size(164, 22)
        Me.AllowedMaster.Text = "Allowed Master"
        '
        'Approver
        '
        Me.Approver.Name = "Approver"
        Me.Approver.Size = New System.Drawing.Size(164, 22)
        Me.Approver.Text = "Approver"
        '
        'TeamManagement
        '
        Me.TeamManagement.Name = "TeamManagement"
        Me.TeamManagement.Size = New System.Drawing.Size(187, 22)
        Me.TeamManagement.Text = "Team Management"
        '
        'UtilityMenu
        '
        Me.UtilityMenu.BackColor = System.Drawing.Color.Transparent
        Me.UtilityMenu.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.DBUtiltiy, Me.Import, Me.BulkUp, Me.AppConfiguration, Me.ReportTemplate, Me.AttendanceLog, Me.EmailSMSLog})
        Me.UtilityMenu.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UtilityMenu.ForeColor = System.Drawing.Color.White
        Me.UtilityMenu.Name = "UtilityMenu"
        Me.UtilityMenu.Size = New System.Drawing.Size(51, 20)
        Me.UtilityMenu.Text = "Utility"
        '
        'DBUtiltiy
        '
        Me.DBUtiltiy.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.DBConfiguartion, Me.BackupUtility, Me.RestoreUtility})
        Me.DBUtiltiy.Name = "DBUtiltiy"
        Me.DBUtiltiy.Size = New System.Drawing.Size(178, 22)
        Me.DBUtiltiy.Text = "DB Utiltiy"
        '
        'DBConfiguartion
        '
        Me.DBConfiguartion.Name = "DBConfiguartion"
        Me.DBConfiguartion.Size = New System.Drawing.Size(171, 22)
        Me.DBConfiguartion.Text = "DB Configuration"
        '
        'BackupUtility
        '
        Me.BackupUtility.Name = "BackupUtility"
        Me.BackupUtility.Size = New System.Drawing.Size(171, 22)
        Me.BackupUtility.Text = "Backup Utility"
        '
        'RestoreUtility
        '
        Me.RestoreUtility.Name = "RestoreUtility"
        Me.RestoreUtility.Size = New System.Drawing.Size(171, 22)
        Me.RestoreUtility.Text = "Restore Utility"
        '
        'Import
        '
        Me.Import.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ImportEmployee, Me.ImportStudent})
        Me.Import.Name = "Import"
        Me.Import.Size = New System.Drawing.Size(178, 22)
        Me.Import.Text = "Import"
        '
        'ImportEmployee
        '
        Me.ImportEmployee.Name = "ImportEmployee"
        Me.ImportEmployee.Size = New System.Drawing.Size(173, 22)
        Me.ImportEmployee.Text = "Import Employee"
        '
        'ImportStudent
        '
        Me.ImportStudent.Name = "ImportStudent"
        Me.ImportStudent.Size = New System.Drawing.Size(173, 22)
        Me.ImportStudent.Text = "Import Student"
        '
        'BulkUp
        '
        Me.BulkUp.Name = "BulkUp"
        Me.BulkUp.Size = New System.Drawing.Size(178, 22)
        Me.BulkUp.Text = "Bulk Update"
        '
        'AppConfiguration
        '
        Me.AppConfiguration.Name = "AppConfiguration"
        Me.AppConfiguration.Size = New System.Drawing.Size(178, 22)
        Me.AppConfiguration.Text = "App Configuration"
        '
        'ReportTemplate
        '
        Me.ReportTemplate.Name = "ReportTemplate"
        Me.ReportTemplate.Size = New System.Drawing.Size(178, 22)
        Me.ReportTemplate.Text = "Report Template"
        '
        'AttendanceLog
        '
        Me.AttendanceLog.Name = "AttendanceLog"
        Me.AttendanceLog.Size = New System.Drawing.Size(178, 22)
        Me.AttendanceLog.Text = "Attendance Log"
        '
        'EmailSMSLog
        '
        Me.EmailSMSLog.Name = "EmailSMSLog"
        Me.EmailSMSLog.Size = New System.Drawing.Size(178, 22)
        Me.EmailSMSLog.Text = "Email/SMS Log"
        '
        'MessageCenterMenu
        '
        Me.MessageCenterMenu.BackColor = System.Drawing.Color.Transparent
        Me.MessageCenterMenu.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MemoTemplate, Me.EmployeeTemplate, Me.StudentTemplate, Me.EmailSetup, Me.SMSAPI, Me.EmailSMSInterval, Me.BulkSMSEmail})
        Me.MessageCenterMenu.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MessageCenterMenu.ForeColor = System.Drawing.Color.White
        Me.MessageCenterMenu.Name = "MessageCenterMenu"
        Me.MessageCenterMenu.Size = New System.Drawing.Size(112, 20)
        Me.MessageCenterMenu.Text = "Message Center"
        '
        'MemoTemplate
        '
        Me.MemoTemplate.Name = "MemoTemplate"
        Me.MemoTemplate.Size = New System.Drawing.Size(189, 22)
        Me.MemoTemplate.Text = "Memo Template"
        '
        'EmployeeTemplate
        '
        Me.EmployeeTemplate.Name = "EmployeeTemplate"
        Me.EmployeeTemplate.Size = New System.Drawing.Size(189, 22)
        Me.EmployeeTemplate.Text = "Employee Template"
        '
        'StudentTemplate
        '
        Me.StudentTemplate.Name = "StudentTemplate"
        Me.StudentTemplate.Size = New System.Drawing.Size(189, 22)
        Me.StudentTemplate.Text = "Student Template"
        '
        'EmailSetup
        '
        Me.EmailSetup.Name = "EmailSetup"
        Me.EmailSetup.Size = New System.Drawing.Size(189, 22)
        Me.EmailSetup.Text = "Email setup"
        '
        'SMSAPI
        '
        Me.SMSAPI.Name = "SMSAPI"
        Me.SMSAPI.Size = New System.Drawing.Size(189, 22)
        Me.SMSAPI.Text = "SMS API"
        '
        'EmailSMSInterval
        '
        Me.EmailSMSInterval.Name = "EmailSMSInterval"
        Me.EmailSMSInterval.Size = New System.Drawing.Size(189, 22)
        Me.EmailSMSInterval.Text = "Email/SMS Interval"
        '
        'BulkSMSEmail
        '
        Me.BulkSMSEmail.Name = "BulkSMSEmail"
        Me.BulkSMSEmail.Size = New System.Drawing.Size(189, 22)
        Me.BulkSMSEmail.Text = "Bulk SMS/Email"
        '
        'ReportMenu
        '
        Me.ReportMenu.BackColor = System.Drawing.Color.Transparent
        Me.ReportMenu.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.StudentAttRpeort, Me.DailtyAttReport, Me.EmployeeMonthlyReport, Me.SalaryReport, Me.EmployeeInfo, Me.EmployeeLeaveReport, Me.OnDutyReport, Me.EmployeeShiftReport, Me.MasterReport, Me.EmployeeReport, Me.GraphReport, Me.Memo, Me.CustomReport, Me.DeviceStatus, Me.BatchReport, Me.BatchAttendance, Me.StudentInfo})
        Me.ReportMenu.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ReportMenu.ForeColor = System.Drawing.Color.White
        Me.ReportMenu.Name = "ReportMenu"
        Me.ReportMenu.Size = New System.Drawing.Size(58, 20)
        Me.ReportMenu.Text = "Report"
        '
        'StudentAttRpeort
        '
        Me.StudentAttRpeort.Name = "StudentAttRpeort"
        Me.StudentAttRpeort.Size = New System.Drawing.Size(221, 22)
        Me.StudentAttRpeort.Text = "Student Att. Report"
        '
        'DailtyAttReport
        '
        Me.DailtyAttReport.Name = "DailtyAttReport"
        Me.DailtyAttReport.Size = New System.Drawing.Size(221, 22)
        Me.DailtyAttReport.Text = "Employee Daily Report"
        '
        'EmployeeMonthlyReport
        '
        Me.EmployeeMonthlyReport.Name = "EmployeeMonthlyReport"
        Me.EmployeeMonthlyReport.Size = New System.Drawing.Size(221, 22)
        Me.EmployeeMonthlyReport.Text = "Employee Monthly Report"
        '
        'SalaryReport
        '
        Me.SalaryReport.Name = "SalaryReport"
        Me.SalaryReport.Size = New System.Drawing.Size(221, 22)
        Me.SalaryReport.Text = "Salary Report"
        '
        'EmployeeInfo
        '
        Me.EmployeeInfo.Name = "EmployeeInfo"
        Me.EmployeeInfo.Size = New System.Drawing.Size(221, 22)
        Me.EmployeeInfo.Text = "Employee Info"
        '
        'EmployeeLeaveReport
        '
        Me.EmployeeLeaveReport.Name = "EmployeeLeaveReport"
        Me.EmployeeLeaveReport.Size = New System.Drawing.Size(221, 22)
        Me.EmployeeLeaveReport.Text = "Employee Leave Report"
        '
        'OnDutyReport
        '
        Me.OnDutyReport.Name = "OnDutyReport"
        Me.OnDutyReport.Size = New System.Drawing.Size(221, 22)
        Me.OnDutyReport.Text = "On-Duty Report"
        '
        'EmployeeShiftReport
        '
        Me.EmployeeShiftReport.Name = "EmployeeShiftReport"
        Me.EmployeeShiftReport.Size = New System.Drawing.Size(221, 22)
        Me.EmployeeShiftReport.Text = "Employee Shift Report"
        '
        'MasterReport
        '
        Me.MasterReport.Name = "MasterReport"
        Me.MasterReport.Size = New System.Drawing.Size(221, 22)
        Me.MasterReport.Text = "Master Report"
        '
        'EmployeeReport
        '
        Me.EmployeeReport.Name = "EmployeeReport"
        Me.EmployeeReport.Size = New System.Drawing.Size(221, 22)
        Me.EmployeeReport.Text = "Employee Report"
        '
        'GraphReport
        '
        Me.GraphReport.Name = "GraphReport"
        Me.GraphReport.Size = New System.Drawing.Size(221, 22)
        Me.GraphReport.Text = "Graph Report"
        '
        'Memo
        '
        Me.Memo.Name = "Memo"
        Me.Memo.Size = New System.Drawing.Size(221, 22)
        Me.Memo.Text = "Memo"
        '
        'CustomReport
        '
        Me.CustomReport.Name = "CustomReport"
        Me.CustomReport.Size = New System.Drawing.Size(221, 22)
        Me.CustomReport.Text = "Custom Report"
        '
        'DeviceStatus
        '
        Me.DeviceStatus.Name = "DeviceStatus"
        Me.DeviceStatus.Size = New System.Drawing.Size(221, 22)
        Me.DeviceStatus.Text = "Device Status"
        '
        'BatchReport
        '
        Me.BatchReport.Name = "BatchReport"
        Me.BatchReport.Size = New System.Drawing.Size(221, 22)
        Me.BatchReport.Text = "Batch Report"
        Me.BatchReport.Visible = False
        '
        'BatchAttendance
        '
        Me.BatchAttendance.Name = "BatchAttendance"
        Me.BatchAttendance.Size = New System.Drawing.Size(221, 22)
        Me.BatchAttendance.Text = "Batch Wise Attendance"
        Me.BatchAttendance.Visible = False
        '
        'StudentInfo
        '
        Me.StudentInfo.Name = "StudentInfo"
        Me.StudentInfo.Size = New System.Drawing.Size(221, 22)
        Me.StudentInfo.Text = "Student Info."
        '
        'ReportSchedulerMenu
        '
        Me.ReportSchedulerMenu.BackColor = System.Drawing.Color.Transparent
        Me.ReportSchedulerMenu.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ReportSchConfig, Me.EmpSchConfig, Me.ReportGroup, Me.Scheduler})
        Me.ReportSchedulerMenu.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ReportSchedulerMenu.ForeColor = System.Drawing.Color.White
        Me.ReportSchedulerMenu.Name = "ReportSchedulerMenu"
        Me.ReportSchedulerMenu.Size = New System.Drawing.Size(119, 20)
        Me.ReportSchedulerMenu.Text = "Report Scheduler"
        Me.ReportSchedulerMenu.Visible = False
        '
        'ReportSchConfig
        '
        Me.ReportSchConfig.Name = "ReportSchConfig"
        Me.ReportSchConfig.Size = New System.Drawing.Size(187, 22)
        Me.ReportSchConfig.Text = "Report Sch. Config."
        '
        'EmpSchConfig
        '
        Me.EmpSchConfig.Name = "EmpSchConfig"
        Me.EmpSchConfig.Size = New System.Drawing.Size(187, 22)
        Me.EmpSchConfig.Text = "Emp. Sch. Config."
        '
        'ReportGroup
        '
        Me.ReportGroup.Name = "ReportGroup"
        Me.ReportGroup.Size = New System.Drawing.Size(187, 22)
        Me.ReportGroup.Text = "Report Group"
        '
        'Scheduler
        '
        Me.Scheduler.Name = "Scheduler"
        Me.Scheduler.Size = New System.Drawing.Size(187, 22)
        Me.Scheduler.Text = "Scheduler"
        '
        'SupportMenu
        '
        Me.SupportMenu.BackColor = System.Drawing.Color.Transparent
        Me.SupportMenu.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.HelpTool, Me.CBTTool, Me.ProductLicense, Me.UpdateLicense, Me.AboutTool, Me.QueryAnalyzer})
        Me.SupportMenu.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SupportMenu.ForeColor = System.Drawing.Color.White
        Me.SupportMenu.Name = "SupportMenu"
        Me.SupportMenu.Size = New System.Drawing.Size(65, 20)
        Me.SupportMenu.Text = "Support"
        '
        'HelpTool
        '
        Me.HelpTool.Name = "HelpTool"
        Me.HelpTool.Size = New System.Drawing.Size(165, 22)
        Me.HelpTool.Text = "Help"
        '
        'CBTTool
        '
        Me.CBTTool.Name = "CBTTool"
        Me.CBTTool.Size = New System.Drawing.Size(165, 22)
        Me.CBTTool.Text = "CBT Help"
        '
        'ProductLicense
        '
        Me.ProductLicense.Name = "ProductLicense"
        Me.ProductLicense.Size = New System.Drawing.Size(165, 22)
        Me.ProductLicense.Text = "Product License"
        '
        'UpdateLicense
        '
        Me.UpdateLicense.Name = "UpdateLicense"
        Me.UpdateLicense.Size = New System.Drawing.Size(165, 22)
        Me.UpdateLicense.Text = "Update License"
        '
        'AboutTool
        '
        Me.AboutTool.Name = "AboutTool"
        Me.AboutTool.Size = New System.Drawing.Size(165, 22)
        Me.AboutTool.Text = "About"
        '
        'QueryAnalyzer
        '
        Me.QueryAnalyzer.Name = "QueryAnalyzer"
        Me.QueryAnalyzer.Size = New System.Drawing.Size(165, 22)
        Me.QueryAnalyzer.Text = "Query Analyzer"
        '
        'LogoutMenu
        '
        Me.LogoutMenu.BackColor = System.Drawing.Color.Transparent
        Me.LogoutMenu.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LogoutMenu.ForeColor = System.Drawing.Color.White
        Me.LogoutMenu.Name = "LogoutMenu"
        Me.LogoutMenu.Size = New System.Drawing.Size(58, 20)
        Me.LogoutMenu.Text = "Logout"
        '
        'MenuIcon
        '
        Me.MenuIcon.AutoSize = False
        Me.MenuIcon.BackColor = System.Drawing.Color.Black
        Me.MenuIcon.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.EmpAttProcess, Me.ToolSep1, Me.StuAttProcess, Me.ToolSep2, Me.EmpMaster, Me.ToolSep3, Me.StuMaster, Me.ToolSep4, Me.PunchDownload, Me.ToolSep5, Me.DeviceMaster, Me.ToolSep6, Me.Controller, Me.ToolSep7, Me.DBConfig, Me.ToolSep8, Me.BackUpDB, Me.ToolSep9, Me.RestoreDB, Me.ToolSep10, Me.BulkUpdate, Me.ToolSep11, Me.AttLog, Me.ToolSep12, Me.Email_Log, Me.ToolSep13})
        Me.MenuIcon.Location = New System.Drawing.Point(0, 24)
        Me.MenuIcon.Name = "MenuIcon"
        Me.MenuIcon.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.MenuIcon.Size = New System.Drawing.Size(994, 33)
        Me.MenuIcon.TabIndex = 263
        Me.MenuIcon.Text = "ToolStrip1"
        '
        'EmpAttProcess
        '
        Me.EmpAttProcess.AutoSize = False
        Me.EmpAttProcess.BackColor = System.Drawing.Color.Gray
        Me.EmpAttProcess.BackgroundImage = My.Resources.Resources.Employee_Attendance_Process
        Me.EmpAttProcess.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.EmpAttProcess.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.EmpAttProcess.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.EmpAttProcess.Name = "EmpAttProcess"
        Me.EmpAttProcess.Size = New System.Drawing.Size(35, 30)
        Me.EmpAttProcess.Text = "Employee Attendance Process"
        '
        'ToolSep1
        '
        Me.ToolSep1.Name = "ToolSep1"
        Me.ToolSep1.Size = New System.Drawing.Size(6, 33)
        '
        'StuAttProcess
        '
        Me.StuAttProcess.AutoSize = False
        Me.StuAttProcess.BackColor = System.Drawing.Color.Gray
        Me.StuAttProcess.BackgroundImage = My.Resources.Resources.student_Attendance_Process
        Me.StuAttProcess.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.StuAttProcess.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.StuAttProcess.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.StuAttProcess.Name = "StuAttProcess"
        Me.StuAttProcess.Size = New System.Drawing.Size(35, 30)
        Me.StuAttProcess.Text = "Student Attendance Process"
        '
        'ToolSep2
        '
        Me.ToolSep2.Name = "ToolSep2"
        Me.ToolSep2.Size = New System.Drawing.Size(6, 33)
        '
        'EmpMaster
        '
        Me.EmpMaster.AutoSize = False
        Me.EmpMaster.BackColor = System.Drawing.Color.Gray
        Me.EmpMaster.BackgroundImage = My.Resources.Resources.employee_master
        Me.EmpMaster.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.EmpMaster.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.EmpMaster.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.EmpMaster.Name = "EmpMaster"
        Me.EmpMaster.Size = New System.Drawing.Size(35, 30)
        Me.EmpMaster.Text = "Employee Master"
        '
        'ToolSep3
        '
        Me.ToolSep3.Name = "ToolSep3"
        Me.ToolSep3.Size = New System.Drawing.Size(6, 33)
        '
        'StuMaster
        '
        Me.StuMaster.AutoSize = False
        Me.StuMaster.BackColor = System.Drawing.Color.Gray
        Me.StuMaster.BackgroundImage = My.Resources.Resources.student_master_icon
        Me.StuMaster.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.StuMaster.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.StuMaster.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.StuMaster.Name = "StuMaster"
        Me.StuMaster.Size = New System.Drawing.Size(35, 30)
        Me.StuMaster.Text = "Student Master"
        '
        'ToolSep4
        '
        Me.ToolSep4.Name = "ToolSep4"
        Me.ToolSep4.Size = New System.Drawing.Size(6, 33)
        '
        'PunchDownload
        '
        Me.PunchDownload.AutoSize = False
        Me.PunchDownload.BackColor = System.Drawing.Color.Gray
        Me.PunchDownload.BackgroundImage = My.Resources.Resources.punch_download_icon
        Me.PunchDownload.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PunchDownload.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.PunchDownload.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.PunchDownload.Name = "PunchDownload"
        Me.PunchDownload.Size = New System.Drawing.Size(35, 30)
        Me.PunchDownload.Text = "Punch Download"
        '
        'ToolSep5
        '
        Me.ToolSep5.Name = "ToolSep5"
        Me.ToolSep5.Size = New System.Drawing.Size(6, 33)
        '
        'DeviceMaster
        '
        Me.DeviceMaster.AutoSize = False
        Me.DeviceMaster.BackColor = System.Drawing.Color.Gray
        Me.DeviceMaster.BackgroundImage = My.Resources.Resources.divice_master
        Me.DeviceMaster.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.DeviceMaster.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.DeviceMaster.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.DeviceMaster.Name = "DeviceMaster"
        Me.DeviceMaster.Size = New System.Drawing.Size(35, 30)
        Me.DeviceMaster.Text = "Device Master"
        '
        'ToolSep6
        '
        Me.ToolSep6.Name = "ToolSep6"
        Me.ToolSep6.Size = New System.Drawing.Size(6, 33)
        '
        'Controller
        '
        Me.Controller.AutoSize = False
        Me.Controller.BackColor = System.Drawing.Color.Gray
        Me.Controller.BackgroundImage = My.Resources.Resources.Controller
        Me.Controller.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.Controller.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.Controller.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Controller.Name = "Controller"
        Me.Controller.Size = New System.Drawing.Size(35, 30)
        Me.Controller.Text = "Controller"
        '
        'ToolSep7
        '
        Me.ToolSep7.Name = "ToolSep7"
        Me.ToolSep7.Size = New System.Drawing.Size(6, 33)
        '
        'DBConfig
        '
        Me.DBConfig.AutoSize = False
        Me.DBConfig.BackColor = System.Drawing.Color.Gray
        Me.DBConfig.BackgroundImage = My.Resources.Resources.DB_Configuration
        Me.DBConfig.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.DBConfig.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.DBConfig.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.DBConfig.Name = "DBConfig"
        Me.DBConfig.Size = New System.Drawing.Size(35, 30)
        Me.DBConfig.Text = "DB Configuration"
        '
        'ToolSep8
        '
        Me.ToolSep8.Name = "ToolSep8"
        Me.ToolSep8.Size = New System.Drawing.Size(6, 33)
        '
        'BackUpDB
        '
        Me.BackUpDB.AutoSize = False
        Me.BackUpDB.BackColor = System.Drawing.Color.Gray
        Me.BackUpDB.BackgroundImage = My.Resources.Resources.Backup_Database
        Me.BackUpDB.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.BackUpDB.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BackUpDB.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.BackUpDB.Name = "BackUpDB"
        Me.BackUpDB.Size = New System.Drawing.Size(35, 30)
        Me.BackUpDB.Text = "Backup Database"
        '
        'ToolSep9
        '
        Me.ToolSep9.Name = "ToolSep9"
        Me.ToolSep9.Size = New System.Drawing.Size(6, 33)
        '
        'RestoreDB
        '
        Me.RestoreDB.AutoSize = False
        Me.RestoreDB.BackColor = System.Drawing.Color.Gray
        Me.RestoreDB.BackgroundImage = My.Resources.Resources.Restore_Database
        Me.RestoreDB.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.RestoreDB.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.RestoreDB.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.RestoreDB.Name = "RestoreDB"
        Me.RestoreDB.Size = New System.Drawing.Size(35, 30)
        Me.RestoreDB.Text = "Restore Database"
        '
        'ToolSep10
        '
        Me.ToolSep10.Name = "ToolSep10"
        Me.ToolSep10.Size = New System.Drawing.Size(6, 33)
        '
        'BulkUpdate
        '
        Me.BulkUpdate.AutoSize = False
        Me.BulkUpdate.BackColor = System.Drawing.Color.Gray
        Me.BulkUpdate.BackgroundImage = My.Resources.Resources.Bulk_Update
        Me.BulkUpdate.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.BulkUpdate.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BulkUpdate.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.BulkUpdate.Name = "BulkUpdate"
        Me.BulkUpdate.Size = New System.Drawing.Size(35, 30)
        Me.BulkUpdate.Text = "Bulk Update"
        '
        'ToolSep11
        '
        Me.ToolSep11.Name = "ToolSep11"
        Me.ToolSep11.Size = New System.Drawing.Size(6, 33)
        '
        'AttLog
        '
        Me.AttLog.AutoSize = False
        Me.AttLog.BackColor = System.Drawing.Color.Gray
        Me.AttLog.BackgroundImage = My.Resources.Resources.Attendance_Log
        Me.AttLog.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.AttLog.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.AttLog.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.AttLog.Name = "AttLog"
        Me.AttLog.Size = New System.Drawing.Size(35, 30)
        Me.AttLog.Text = "Attendance Log"
        '
        'ToolSep12
        '
        Me.ToolSep12.Name = "ToolSep12"
        Me.ToolSep12.Size = New System.Drawing.Size(6, 33)
        '
        'Email_Log
        '
        Me.Email_Log.AutoSize = False
        Me.Email_Log.BackColor = System.Drawing.Color.Gray
        Me.Email_Log.BackgroundImage = My.Resources.Resources.Email_SMS_Log
        Me.Email_Log.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.Email_Log.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.Email_Log.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Email_Log.Name = "Email_Log"
        Me.Email_Log.Size = New System.Drawing.Size(35, 30)
        Me.Email_Log.Text = "Email/SMS Log"
        '
        'ToolSep13
        '
        Me.ToolSep13.Name = "ToolSep13"
        Me.ToolSep13.Size = New System.Drawing.Size(6, 33)
        '
        'ToolStripSeparator27
        '
        Me.ToolStripSeparator27.Name = "ToolStripSeparator27"
        Me.ToolStripSeparator27.Size = New System.Drawing.Size(6, 6)
        '
        'ToolStripSeparator28
        '
        Me.ToolStripSeparator28.Name = "ToolStripSeparator28"
        Me.ToolStripSeparator28.Size = New System.Drawing.Size(6, 6)
        '
        'Timer_VidoHelp
        '
        Me.Timer_VidoHelp.Enabled = True
        Me.Timer_VidoHelp.Interval = 700
        '
        'PopupNotifier_release
        '
        Me.PopupNotifier_release.BodyColor = System.Drawing.Color.Black
        Me.PopupNotifier_release.ContentColor = System.Drawing.Color.Green
        Me.PopupNotifier_release.ContentFont = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PopupNotifier_release.ContentText = Nothing
        Me.PopupNotifier_release.HeaderColor = System.Drawing.Color.Silver
        Me.PopupNotifier_release.HeaderHeight = 20
        Me.PopupNotifier_release.Image = My.Resources.Resources.Edu
        Me.PopupNotifier_release.OptionsMenu = Nothing
        Me.PopupNotifier_release.Size = New System.Drawing.Size(310, 120)
        Me.PopupNotifier_release.TitleFont = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.PopupNotifier_release.TitleText = "A new update is available for Ixdador’s which contained bug fixes and perfo" & _
            "rmance improvements and also new features functionality."
        '
        'Time
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Black
        Me.ClientSize = New System.Drawing.Size(994, 672)
        Me.Controls.Add(Me.MenuIcon)
        Me.Controls.Add(Me.MenuBar)
        Me.Controls.Add(Me.pnlMain)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MainMenuStrip = Me.MenuBar
        Me.Name = "Time"
        Me.Opacity = 0.97
        Me.Text = "calviTra Attendance"
        Me.TransparencyKey = System.Drawing.Color.WhiteSmoke
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel2.ResumeLayout(False)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TableLayoutPanel3.ResumeLayout(False)
        Me.TableLayoutPanel3.PerformLayout()
        Me.MenuBar.ResumeLayout(False)
        Me.MenuBar.PerformLayout()
        Me.MenuIcon.ResumeLayout(False)
        Me.MenuIcon.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
