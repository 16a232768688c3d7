' Shows a list of tutorial videos grouped by program module and plays the chosen one in an
' embedded media player, inside a borderless window that draws its own blue frame and can be
' dragged by its header panel. The tag passed to the constructor is read in Form1_Load, which
' picks the module in ddl_ModuleType and a comma list of Sno values in strSno. Changing the module
' rebuilds Dt_Video with fixed rows, binds it through Fill_Grid and narrows it with Filter_Data.
' Clicking a Play cell joins the row's Path to a module folder under the startup directory and
' hands it to VPlayer. Keys typed in the Sno or Name column are copied into txt_Search, whose
' TextChanged handler applies a prefix RowFilter on the column named in strFieldNm and keeps the
' strSno limit.
Imports BL
Imports CustomTextBox

Public Class frmVideo

#Region "NonDeclaration  Regions"
    ''' <summary>
    ''' Paint handler, attached at the end of Form1_Load, that draws a one-pixel blue frame around
    ''' the form. The name check restricts drawing to paints raised by the form itself.
    ''' </summary>
    Private Sub BorderPaint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs)
        Dim objCtrl As Control = CType(sender, Control)
        If objCtrl.Name = Me.Name Then
            Using objPen As New Pen(Color.Blue)
                ' DrawRectangle covers width plus one pixels, so Width - 1 and Height - 1 keep the
                ' right and bottom edges of the frame inside the client area.
                e.Graphics.DrawRectangle(objPen, New Rectangle(0, 0, Me.Width - 1, Me.Height - 1))
            End Using
        End If
        System.GC.Collect()
    End Sub
#End Region

#Region "Constants must be Declared.."
    ''' <summary>
    ''' Sending WM_NCLBUTTONDOWN with HT_CAPTION tells Windows the mouse went down on a title bar,
    ''' so the system runs its own drag-move loop for this borderless form.
    ''' </summary>
    Public Const WM_NCLBUTTONDOWN As Integer = &HA1
    Public Const HT_CAPTION As Integer = 2

    'DLL libraries used for manually moving and sizing the form...
    <System.Runtime.InteropServices.DllImport("user32.dll")> _
    Public Shared Function SendMessage(ByVal hWnd As IntPtr, ByVal Msg As Integer, ByVal wParam As Integer, ByVal lParam As Integer) As Integer
    End Function
    ''' <summary>
    ''' Releases the mouse capture the header panel takes on mouse down; without it the caption
    ''' message would not start the system move.
    ''' </summary>
    <System.Runtime.InteropServices.DllImport("user32.dll")> _
    Public Shared Function ReleaseCapture() As Boolean
    End Function
#End Region

#Region "Variables to be declarad.."

    ''' <summary>
    ''' Startup directory of the application, the root under which every video folder is looked up
    ''' in dgv_disp_CellClick.
    ''' </summary>
    Private G_AplPath As String
    ''' <summary>
    ''' Name of the grid column the user last entered, set in dgv_disp_CellEnter and used as the
    ''' field in the search RowFilter.
    ''' </summary>
    Private strFieldNm As String
    ''' <summary>
    ''' Tag given to the constructor; it chooses the module and the visible rows, and any non-empty
    ''' value locks the module drop-down.
    ''' </summary>
    Private strVTag As String
    ''' <summary>
    ''' Comma-separated Sno numbers placed inside an "in (...)" RowFilter clause; an empty value
    ''' means the whole module list is shown.
    ''' </summary>
    Private strSno As String
    ''' <summary>
    ''' True while the grid is being rebound, so dgv_disp_CellEnter does not overwrite strFieldNm
    ''' with columns entered during binding.
    ''' </summary>
    Private blnLoad As Boolean
    ''' <summary>
    ''' True while the maximize or minimize buttons change WindowState, so the Resize handler skips
    ''' its repaint during that change.
    ''' </summary>
    Private blnWindowStatus As Boolean
    ''' <summary>
    ''' Rebuilt from scratch on every module change, so no RowFilter from an earlier module carries
    ''' over.
    ''' </summary>
    Private Dt_Video As DataTable
    ''' <summary>
    ''' Column index of the current cell, kept across filtering so the same column can be
    ''' re-selected on the first remaining row.
    ''' </summary>
    Private vCurCelId As Integer
#End Region

#Region "Window Move.."
    ''' <summary>
    ''' Resize handler that repaints the whole form so the hand-drawn border follows the new size;
    ''' this two-argument overload sits beside the inherited Invalidate and calls it through MyBase.
    ''' </summary>
    Private Sub Invalidate(ByVal sender As Object, ByVal e As System.EventArgs)
        If blnWindowStatus Then Exit Sub
        MyBase.Invalidate()
    End Sub
    ''' <summary>
    ''' Dragging the header panel moves the window. Nothing happens while blnWizardOn is set.
    ''' </summary>
    Private Sub lbl_Header_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles pnl_Header.MouseDown
        If blnWizardOn Then Exit Sub
        ' Capture must be released before the message is sent, or the move loop does not begin.
        Me.ReleaseCapture()
        Me.SendMessage(Me.Handle, WM_NCLBUTTONDOWN, HT_CAPTION, 0)
    End Sub
#End Region

#Region "Form Load..."
    ''' <summary>
    ''' Fills the module drop-down, then turns strVTag into a module index and an Sno list. Each
    ''' branch sets strSno before SelectedIndex, so the list built for the new selection is filtered
    ''' by the right numbers.
    ''' </summary>
    Private Sub Form1_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Try
            ' Captured once here; every video path is built from it when a Play cell is clicked.
            G_AplPath = Application.StartupPath

            ' The array positions fix the SelectedIndex values used below; for example, index 2 is
            ' "Attendance Management" and index 14 is "Email Setup".
            Dim Module_Items() As MTGCComboBoxItem
            ' ReDim to 14 gives 15 slots, 0 to 14, one for each caption assigned below.
            ReDim Module_Items(14) 'compulsory 

            ' Captions must match the Case strings in ddl_ModuleType_SelectedIndexChanged and
            ' dgv_disp_CellClick exactly, since both branch on the combo text.
            Module_Items(0) = New MTGCComboBoxItem("Device Management", "", "", "")
            Module_Items(1) = New MTGCComboBoxItem("Employee Management", "", "", "")
            Module_Items(2) = New MTGCComboBoxItem("Attendance Management", "", "", "")
            Module_Items(3) = New MTGCComboBoxItem("Salary Management", "", "", "")
            Module_Items(4) = New MTGCComboBoxItem("User Management", "", "", "")
            Module_Items(5) = New MTGCComboBoxItem("Team Management", "", "", "")
            Module_Items(6) = New MTGCComboBoxItem("Custom Reports", "", "", "")
            Module_Items(7) = New MTGCComboBoxItem("Report Scheduler", "", "", "")
            Module_Items(8) = New MTGCComboBoxItem("Bulk Update", "", "", "")
            Module_Items(9) = New MTGCComboBoxItem("Database Configuration", "", "", "")
            Module_Items(10) = New MTGCComboBoxItem("License Activation", "", "", "")
            Module_Items(11) = New MTGCComboBoxItem("Migrate DB (Access to SQL)", "", "", "")
            Module_Items(12) = New MTGCComboBoxItem("Import UHF Data", "", "", "")
            Module_Items(13) = New MTGCComboBoxItem("Required Reports to Email/SMS", "", "", "")
            Module_Items(14) = New MTGCComboBoxItem("Email Setup", "", "", "")



            ddl_ModuleType.SelectedIndex = -1 'to avoid calling selectedIndexchanged 
            ddl_ModuleType.Items.Clear()
            ddl_ModuleType.LoadingType = CustomComboBox.CaricamentoCombo.Manuale
            ddl_ModuleType.Items.AddRange(Module_Items)

            ' With the parameterless constructor strVTag is Nothing, which VB compares equal to
            ' "", so this branch applies: no Sno limit and the first module is selected. A tag
            ' that matches no branch leaves both strSno and the selection untouched.
            If strVTag = "" Then
                strSno = ""
                ddl_ModuleType.SelectedIndex = 0
            ElseIf strVTag = "DEVICE" Then
                ' Sno values refer to rows built for the selected module. "DEVICE" keeps rows 1 to
                ' 4 of Device Management: creation, modification, configuration text and status.
                strSno = "1,2,3,4"
                ddl_ModuleType.SelectedIndex = 0
            ElseIf strVTag = "DEVICE_ADMIN" Then
                strSno = "5,6"
                ddl_ModuleType.SelectedIndex = 0
            ElseIf strVTag = "DEVICE_BACKUP" Then
                strSno = "7"
                ddl_ModuleType.SelectedIndex = 0
            ElseIf strVTag = "DEVICE_RESTORE" Then
                strSno = "8"
                ddl_ModuleType.SelectedIndex = 0
            ElseIf strVTag = "DEVICE_PUNCHDOWN" Then
                strSno = "9"
                ddl_ModuleType.SelectedIndex = 0
            ElseIf strVTag = "DEVICE_PUNCHTEXT" Then
                strSno = "10"
                ddl_ModuleType.SelectedIndex = 0
            ElseIf strVTag = "COMPMST" Then
                strSno = "1,2,3"
                ddl_ModuleType.SelectedIndex = 1
            ElseIf strVTag = "SHIFTMASTER" Then
                strSno = "4,5"
                ddl_ModuleType.SelectedIndex = 1
            ElseIf strVTag = "SHIFTGROUP" Then
                strSno = "6,7"
                ddl_ModuleType.SelectedIndex = 1
            ElseIf strVTag = "SHIFTROSTER" Then
                strSno = "8,9"
                ddl_ModuleType.SelectedIndex = 1
            ElseIf strVTag = "ROSTERSCHEDULER" Then
                strSno = "10"
                ddl_ModuleType.SelectedIndex = 1
            ElseIf strVTag = "LEAVETYPE" Then
                strSno = "11,12,13"
                ddl_ModuleType.SelectedIndex = 1
            ElseIf strVTag = "LEAVEGROUP" Then
                strSno = "14,15,16"
                ddl_ModuleType.SelectedIndex = 1
            ElseIf strVTag = "HOLIDAYMST" Then
                strSno = "17,18"
                ddl_ModuleType.SelectedIndex = 1
            ElseIf strVTag = "HOLIDAYGROUP" Then
                strSno = "19,20"
                ddl_ModuleType.SelectedIndex = 1
            ElseIf strVTag = "CATEGORY" Then
                strSno = "21,22,23"
                ddl_ModuleType.SelectedIndex = 1
            ElseIf strVTag = "EMPMST" Then
                ' "EMPMST" keeps the 16 rows 27 to 42 of Employee Management, the Employee Master
                ' videos.
                strSno = "27,28,29,30,31,32,33,34,35,36,37,38,39,40,41,42"
                ddl_ModuleType.SelectedIndex = 1
            ElseIf strVTag = "EMPDEVICE" Then
                strSno = "43,44"
                ddl_ModuleType.SelectedIndex = 1
            ElseIf strVTag = "EMPFILE" Then
                strSno = "45,46"
                ddl_ModuleType.SelectedIndex = 1
            ElseIf strVTag = "EMP_PUNCH" Then
                ' Attendance rows start at 1, so "EMP_PUNCH" with "2,3" shows the Employee Wise
                ' Punch video and its text version.
                strSno = "2,3"
                ddl_ModuleType.SelectedIndex = 2
            ElseIf strVTag = "DATE_PUNCH" Then
                strSno = "4,5"
                ddl_ModuleType.SelectedIndex = 2
            ElseIf strVTag = "LEAVE_ENTRY" Then
                strSno = "6,7"
                ddl_ModuleType.SelectedIndex = 2
            ElseIf strVTag = "ONDUTY_ENTRY" Then
                strSno = "8,9"
                ddl_ModuleType.SelectedIndex = 2
            ElseIf strVTag = "SALARY_PROCESS" Then
                strSno = "1,2"
                ddl_ModuleType.SelectedIndex = 3
            ElseIf strVTag = "USER" Then
                strSno = "1,2,3,4"
                ddl_ModuleType.SelectedIndex = 4
            ElseIf strVTag = "ROLE" Then
                strSno = "5,6"
                ddl_ModuleType.SelectedIndex = 4
            ElseIf strVTag = "USER_RIGHTS" Then
                strSno = "7"
                ddl_ModuleType.SelectedIndex = 4
            ElseIf strVTag = "USERPERMISSION" Then
                strSno = "8"
                ddl_ModuleType.SelectedIndex = 4
            ElseIf strVTag = "APPROVER" Then
                strSno = "1"
                ddl_ModuleType.SelectedIndex = 5
            ElseIf strVTag = "TEAM" Then
                strSno = "2"
                ddl_ModuleType.SelectedIndex = 5
            ElseIf strVTag = "REPORTTEMPLATE" Then
                strSno = "1"
                ddl_ModuleType.SelectedIndex = 6
            ElseIf strVTag = "CUSTREP" Then
                strSno = "2"
                ddl_ModuleType.SelectedIndex = 6
            ElseIf strVTag = "REPORTCONFIGTRA" Then
                strSno = "1"
                ddl_ModuleType.SelectedIndex = 7
            ElseIf strVTag = "REPORTGROUPEMP" Then
                strSno = "2"
                ddl_ModuleType.SelectedIndex = 7
            ElseIf strVTag = "REPORTGROUPCONFIG" Then
                strSno = "3"
                ddl_ModuleType.SelectedIndex = 7
            ElseIf strVTag = "SCHEDULER" Then
                strSno = "4"
                ddl_ModuleType.SelectedIndex = 7
            ElseIf strVTag = "BULK_UPDATE" Then
                strSno = "1"
                ddl_ModuleType.SelectedIndex = 8
            ElseIf strVTag = "DBCONFIG" Then
                strSno = "1"
                ddl_ModuleType.SelectedIndex = 9
            ElseIf strVTag = "PRODUCTLIC" Then
                strSno = "1"
                ddl_ModuleType.SelectedIndex = 10
            ElseIf strVTag = "MIGRATEDATA" Then
                strSno = "1"
                ddl_ModuleType.SelectedIndex = 11
            ElseIf strVTag = "IMPORTUHF" Then
                strSno = "1"
                ddl_ModuleType.SelectedIndex = 12
            ElseIf strVTag = "APPCONFIG" Then
                strSno = "1"
                ddl_ModuleType.SelectedIndex = 13
            ElseIf strVTag = "EMAILCONFIQ" Then
                strSno = "1"
                ddl_ModuleType.SelectedIndex = 14

            End If

            ' Any tag locks the module, so the viewer stays on the topic that opened the form.
            If strVTag <> "" Then ddl_ModuleType.Enabled = False


            ddl_ModuleType.DropDownStyle = CustomComboBox.CustomDropDownStyle.TextList
            ' The handlers are added only after loading succeeds. Invalidate here is the form's
            ' own two-argument overload.
            AddHandler Me.Paint, AddressOf BorderPaint
            AddHandler Me.Resize, AddressOf Invalidate
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub
#End Region

    ''' <summary>
    ''' Rebuilds the video list for the module named in the combo text, binds it and applies the
    ''' strSno limit. The search box also calls it when emptied, to restore the full list.
    ''' </summary>
    Private Sub ddl_ModuleType_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ddl_ModuleType.SelectedIndexChanged
        Try
            If dgv_disp.Rows.Count > 0 Then
                'clearing the grid
                dgv_disp.DataSource = Nothing
                dgv_disp.Refresh()
            End If

            ' Sno is typed Int32, so the string values passed to Rows.Add are converted when
            ' stored. That lets the "Sno in (...)" filter compare numbers.
            Dt_Video = New DataTable
            Dt_Video.Columns.Add("Sno", GetType(Int32))
            Dt_Video.Columns.Add("DisplayName", GetType(System.String))
            Dt_Video.Columns.Add("Play", GetType(System.String))
            ' Path holds only the file name; the folder is chosen from the module at click time.
            Dt_Video.Columns.Add("Path", GetType(System.String))

            lbl_Header.Text = ddl_ModuleType.Text.ToString.Trim

            ' Text that matches no Case leaves the table with columns but no rows, and Filter_Data
            ' then leaves the grid as Fill_Grid bound it.
            Select Case (ddl_ModuleType.Text.ToString.Trim)

                Case "Attendance Management"
                    ' Sno is the list key and need not match the number prefix in the file name;
                    ' for example, Salary Management row 1 plays "10 Attendance and Salary
                    ' Process.mp4".
                    Dt_Video.Rows.Add("1", "Attandence Management", "Play", "1 Attendance Management.mp4")
                    Dt_Video.Rows.Add("2", "Employee Wise Punch", "Play", "2 Employee Wise Punch.mp4")
                    Dt_Video.Rows.Add("3", "Employee Wise Punch Text", "Play", "3 Emp Wise Punch text.mp4")
                    Dt_Video.Rows.Add("4", "Date Wise Punch", "Play", "4 Date wise punch.mp4")
                    Dt_Video.Rows.Add("5", "Date Wise Punch Text", "Play", "5 Date Wise Punch text.mp4")
                    Dt_Video.Rows.Add("6", "Leave Entry", "Play", "6 Leave Entry.mp4")
                    Dt_Video.Rows.Add("7", "Leave Entry Text", "Play", "7 Leave Entry text.mp4")
                    Dt_Video.Rows.Add("8", "On-Duty Entry", "Play", "8 On Duty entry.mp4")
                    Dt_Video.Rows.Add("9", "On-Duty Entry Text", "Play", "9 On Duty Entry text.mp4")

                Case "Salary Management"
                    Dt_Video.Rows.Add("1", "Attendance and Salary Process", "Play", "10 Attendance and Salary Process.mp4")
                    Dt_Video.Rows.Add("2", "Attendance and Salary Process Text", "Play", "11 Attendance and Salary Process text.mp4")

                Case "Device Management"
                    Dt_Video.Rows.Add("1", "Device Creation", "Play", "1 Device Setting New.mp4")
                    Dt_Video.Rows.Add("2", "Device Modification", "Play", "2 Device Setting.mp4")
                    Dt_Video.Rows.Add("3", "Device Configuration Text", "Play", "3 Device Configuration.mp4")
                    Dt_Video.Rows.Add("4", "Device Status", "Play", "4 Device Status.mp4")
                    Dt_Video.Rows.Add("5", "Device Admin", "Play", "5 Device Admin.mp4")
                    Dt_Video.Rows.Add("6", "Device Admin Text", "Play", "6 Device Management text.mp4")
                    Dt_Video.Rows.Add("7", "Backup & Utility", "Play", "7 Backup and Utility.mp4")
                    Dt_Video.Rows.Add("8", "Restore & Utility", "Play", "8 Restore and Utility-new.mp4")
                    Dt_Video.Rows.Add("9", "Punch Download from Device", "Play", "9 Devise punch down-new.mp4")
                    Dt_Video.Rows.Add("10", "Punch Download from File", "Play", "10 Devise punch from file.mp4")

                Case "Employee Management"
                    Dt_Video.Rows.Add("1", "Company Create", "Play", "1 Company Create.mp4")
                    Dt_Video.Rows.Add("2", "Company Modify", "Play", "2 Company Modify.mp4")
                    Dt_Video.Rows.Add("3", "Company Text", "Play", "3 Company text.mp4")
                    Dt_Video.Rows.Add("4", "Shift Master", "Play", "4 Shift Master.mp4")
                    Dt_Video.Rows.Add("5", "Shift Master Text", "Play", "5 Shift Master text.mp4")
                    Dt_Video.Rows.Add("6", "Shift Group", "Play", "6 Shift Group.mp4")
                    Dt_Video.Rows.Add("7", "Shift Group Text", "Play", "7 Shift Group text.mp4")
                    Dt_Video.Rows.Add("8", "Shift Roster", "Play", "8 Shift Roster.mp4")
                    Dt_Video.Rows.Add("9", "Shift Roster Text", "Play", "9 Shift Roster text.mp4")
                    Dt_Video.Rows.Add("10", "Roster Scheduler", "Play", "10 Roster Scheduler.mp4")
                    Dt_Video.Rows.Add("11", "Leave Type", "Play", "11 Leave Type.mp4")
                    Dt_Video.Rows.Add("12", "Leave Type Modify", "Play", "12 Leave type modify.mp4")
                    Dt_Video.Rows.Add("13", "Leave Type Text", "Play", "13 Leave Type text.mp4")
                    Dt_Video.Rows.Add("14", "Leave Group", "Play", "14 Leave Group.mp4")
                    Dt_Video.Rows.Add("15", "Leave Group Options and Rules", "Play", "15 Leave Group Information text.mp4")
                    Dt_Video.Rows.Add("16", "Leave Group Text", "Play", "16 Leave Group text.mp4")
                    Dt_Video.Rows.Add("17", "Holiday", "Play", "17 Holiday.mp4")
                    Dt_Video.Rows.Add("18", "Holiday Text", "Play", "18 Holiday text.mp4")
                    Dt_Video.Rows.Add("19", "Holiday Group", "Play", "19 Holiday Group.mp4")
                    Dt_Video.Rows.Add("20", "Holiday Group Text", "Play", "20 Holiday Group text.mp4")
                    Dt_Video.Rows.Add("21", "Employee Group", "Play", "21 Employee Group.mp4")
                    Dt_Video.Rows.Add("22", "Employee Group Text", "Play", "22 Employee Group text.mp4")
                    Dt_Video.Rows.Add("23", "Employee Group Rule Text", "Play", "23 Employee Group Rule text.mp4")
                    Dt_Video.Rows.Add("24", "Device", "Play", "24 Device.mp4")
                    Dt_Video.Rows.Add("25", "Device Status", "Play", "25 Device Status.mp4")
                    Dt_Video.Rows.Add("26", "Device Configuration", "Play", "26 Device Configuration.mp4")
                    ' From here the file names restart at 1, while Sno continues from 27, so the
                    ' tag lists refer to the Sno values, not to the file prefixes.
                    Dt_Video.Rows.Add("27", "Employee Master", "Play", "1 Employee Master.mp4")
                    Dt_Video.Rows.Add("28", "Employee Master Text", "Play", "2 Employee Master text.mp4")
                    Dt_Video.Rows.Add("29", "Employee Master Tab", "Play", "3 Employee Master tab.mp4")
                    Dt_Video.Rows.Add("30", "Family and Misc. Details", "Play", "4 Family Misc Details Tab.mp4")
                    Dt_Video.Rows.Add("31", "Family and Misc. Details Text", "Play", "5 Employee Master-Family Misc Details Tab.mp4")
                    Dt_Video.Rows.Add("32", "Earning & Deduction", "Play", "6 Earning and Deduction Tab.mp4")
                    Dt_Video.Rows.Add("33", "Earning & Deduction Text", "Play", "7 Employee Master Earning and Deduction text.mp4")
                    Dt_Video.Rows.Add("34", "Leave On Duty Tab", "Play", "8 Leave On Duty Tab.mp4")
                    Dt_Video.Rows.Add("35", "Shift Detail", "Play", "9 Shift Detail Tab.mp4")
                    Dt_Video.Rows.Add("36", "Qualification & Experience", "Play", "10 Qualification and Experience Tab.mp4")
                    Dt_Video.Rows.Add("37", "Qualification & Experience Text", "Play", "11 Employee Master Qualification and Experience text.mp4")
                    Dt_Video.Rows.Add("38", "Communication Details", "Play", "12 Communication Details Tab.mp4")
                    Dt_Video.Rows.Add("39", "Communication Details Text", "Play", "13 Employee Master Communication Details text.mp4")
                    Dt_Video.Rows.Add("40", "Employee Master in View Mode Text", "Play", "14 Employee Master on View Mode.mp4")
                    Dt_Video.Rows.Add("41", "Employee Master in View Mode", "Play", "15 Employee Master View Mode.mp4")
                    Dt_Video.Rows.Add("42", "Employee Master Points Text", "Play", "16 Employee Master points.mp4")
                    Dt_Video.Rows.Add("43", "Import Employee from Device", "Play", "17 Import Employee from Device.mp4")
                    Dt_Video.Rows.Add("44", "Import Employee from Device Text", "Play", "18 Import Employee from Device text.mp4")
                    Dt_Video.Rows.Add("45", "Import Employee from File", "Play", "19 Import Employee from File.mp4")
                    Dt_Video.Rows.Add("46", "Import Employee from File Text", "Play", "20 Import Employee from File text.mp4")

                Case "User Management"
                    Dt_Video.Rows.Add("1", "User Info New", "Play", "1 User Info New.mp4")
                    Dt_Video.Rows.Add("2", "User Info Modify", "Play", "2 User Info Modify.mp4")
                    Dt_Video.Rows.Add("3", "User Info Change Password", "Play", "3 User Info change password new.mp4")
                    Dt_Video.Rows.Add("4", "User Info Text", "Play", "4 User Info.mp4")
                    Dt_Video.Rows.Add("5", "Role Master", "Play", "5 Role Master.mp4")
                    Dt_Video.Rows.Add("6", "Assign Rights to Role", "Play", "6 Assign Right.mp4")
                    Dt_Video.Rows.Add("7", "User Rights", "Play", "7 user rights.mp4")
                    Dt_Video.Rows.Add("8", "Allowed Master", "Play", "8 Allowed Master.mp4")

                Case "Team Management"
                    Dt_Video.Rows.Add("1", "Approver Creation", "Play", "1Create Approver.mp4")
                    Dt_Video.Rows.Add("2", "Team Creation", "Play", "2Team Management.mp4")

                Case "Custom Reports"
                    Dt_Video.Rows.Add("1", "Report Template Setup", "Play", "1For Report Template.mp4")
                    Dt_Video.Rows.Add("2", "Generate Report", "Play", "2For Generating Report Template.mp4")

                Case "Report Scheduler"
                    Dt_Video.Rows.Add("1", "Report Scheduler Configuration", "Play", "1Report scheduler.mp4")
                    Dt_Video.Rows.Add("2", "Emp Scheduler Configuration", "Play", "2Emp Sche Config.mp4")
                    Dt_Video.Rows.Add("3", "Report Group", "Play", "3Report Group.mp4")
                    Dt_Video.Rows.Add("4", "Scheduler", "Play", "4Scheduler.mp4")

                Case "Bulk Update"
                    Dt_Video.Rows.Add("1", "Bulk Update", "Play", "Bulk Update.mp4")

                Case "Database Configuration"
                    Dt_Video.Rows.Add("1", "Database Configuration", "Play", "Database Configuration.mp4")

                Case "License Activation"
                    Dt_Video.Rows.Add("1", "License Activation", "Play", "ForLicenseActivation.mp4")

                Case "Migrate DB (Access to SQL)"
                    Dt_Video.Rows.Add("1", "Migrate DB (Access to SQL)", "Play", "MigrationDatabaseAccessSql.mp4")

                Case "Import UHF Data"
                    Dt_Video.Rows.Add("1", "Import UHF Data", "Play", "For Import UHF Data.mp4")

                Case "Required Reports to Email/SMS"
                    Dt_Video.Rows.Add("1", "Report Required", "Play", "Report Required.mp4")

                Case "Email Setup"
                    Dt_Video.Rows.Add("1", "Email Setup", "Play", "Email Setup.mp4")

            End Select

            ' Fill_Grid binds the full table and creates the columns first; Filter_Data then
            ' narrows the rows.
            Fill_Grid()
            Filter_Data()
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Binds Dt_Video to dgv_disp and sets up its columns. blnLoad is held true for the whole
    ''' rebind so CellEnter events raised meanwhile are ignored.
    ''' </summary>
    Private Sub Fill_Grid()
        Try
            blnLoad = True
            ' Setting the source to Nothing first forces a full rebind even when the same table
            ' object is assigned again.
            dgv_disp.DataSource = Nothing
            dgv_disp.DataSource = Dt_Video

            ' Column order is Sno, DisplayName, Play, Path. CellClick treats index 2 as the Play
            ' link, and the search handlers accept only indexes 0 and 1, so this order must be
            ' kept.
            dgv_disp.CreateTextBox("Sno", "S.No", 35, True, True)
            dgv_disp.CreateTextBox("DisplayName", "Name", 200, True, True)
            dgv_disp.CreateLinkButton("Play", "Play", "Play", 35, True, True, 3)
            ' Path is created with width 0 but stays in the grid, because the click handler reads
            ' the file name from it.
            dgv_disp.CreateTextBox("Path", "Path", 0, True, False)

            dgv_disp.Columns("DisplayName").AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
            dgv_disp.Columns("Sno").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

            dgv_disp.SelectionMode = DataGridViewSelectionMode.CellSelect
            dgv_disp.DefaultCellStyle.BackColor = Color.White
            dgv_disp.AlternatingRowsDefaultCellStyle.BackColor = Color.Bisque
            dgv_disp.DefaultCellStyle.Font = New Font("Tahoma", 8)
            dgv_disp.MultiSelect = False
            ' Clearing the search box starts each new module list unfiltered by text.
            txt_Search.Clear()
            blnLoad = False
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Limits the bound rows to the Sno numbers in strSno. For example, strSno "7" gives the filter
    ''' "Sno in (7)" and leaves only the Backup &amp; Utility row of Device Management.
    ''' </summary>
    Private Sub Filter_Data()
        Try
            blnLoad = True
            ' An empty table needs no filter, so the handler returns before touching the binding.
            If Dt_Video.Rows.Count = 0 Then Exit Sub
            If strSno.Trim.Length > 0 Then
                Dt_Video.DefaultView.RowFilter = "Sno in (" & strSno & ")"
                ' Binding the filtered DefaultView shows only the listed rows.
                dgv_disp.DataSource = Dt_Video.DefaultView
            Else
                dgv_disp.DataSource = Dt_Video
            End If
            blnLoad = False
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Plays the video of the clicked row when the click lands in the Play column, and shows its
    ''' name in the header label.
    ''' </summary>
    Private Sub dgv_disp_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv_disp.CellClick
        Try
            If dgv_disp.CurrentCell.ColumnIndex <> 2 Then Exit Sub 'leave link column click

            Dim vId As String
            Dim vHead As String
            ' Both values come from the current row of the grid, so they follow any filter or
            ' search applied to the view.
            vId = dgv_disp.Item("Path", dgv_disp.CurrentCell.RowIndex).Value.ToString
            vHead = dgv_disp.Item("DisplayName", dgv_disp.CurrentCell.RowIndex).Value.ToString
            lbl_Header.Text = vHead
            ' Each module has its own folder under Video. For example, Sno 27 of Employee
            ' Management plays StartupPath & "\Video\Employee management\1 Employee Master.mp4".
            Select Case ddl_ModuleType.Text.Trim.ToString
                Case "Attendance Management"
                    VPlayer.URL = G_AplPath & "\Video\Attendance and Salary Management\" + vId
                    ' autoStart makes the player begin as soon as the new URL is loaded, without a
                    ' second click.
                    VPlayer.settings.autoStart = True
                Case "Salary Management"
                    VPlayer.URL = G_AplPath & "\Video\Attendance and Salary Management\" + vId
                    VPlayer.settings.autoStart = True
                Case "Device Management"
                    VPlayer.URL = G_AplPath & "\Video\Device Management\" + vId
                    VPlayer.settings.autoStart = True
                Case "Employee Management"
                    VPlayer.URL = G_AplPath & "\Video\Employee management\" + vId
                    VPlayer.settings.autoStart = True
                Case "User Management"
                    VPlayer.URL = G_AplPath & "\Video\user management\" + vId
                    VPlayer.settings.autoStart = True
                Case "Team Management"
                    VPlayer.URL = G_AplPath & "\Video\TeamManagement\" + vId
                    VPlayer.settings.autoStart = True
                Case "Custom Reports"
                    VPlayer.URL = G_AplPath & "\Video\Custom Reports\" + vId
                    VPlayer.settings.autoStart = True
                Case "Report Scheduler"
                    VPlayer.URL = G_AplPath & "\Video\ReportScheduler\" + vId
                    VPlayer.settings.autoStart = True
                ' These seven modules keep their single video directly in the Video folder, with
                ' no subfolder.
                Case "Bulk Update", "Database Configuration", "License Activation", "Migrate DB (Access to SQL)", "Import UHF Data", "Required Reports to Email/SMS", "Email Setup"
                    VPlayer.URL = G_AplPath & "\Video\" + vId
                    VPlayer.settings.autoStart = True
                Case Else
                    ' An unknown module clears the player instead of building a path.
                    VPlayer.URL = ""
                    VPlayer.settings.autoStart = False
            End Select
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Copies typed characters from the grid into txt_Search so the user can search without leaving
    ''' the grid. This works only in the Sno and Name columns, indexes 0 and 1.
    ''' </summary>
    Private Sub dgv_disp_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles dgv_disp.KeyPress
        'this code is built to send back the key stokes to text box
        'these key strokes which is passed to the textbox gets filtered according to character 
        Try
            If dgv_disp.CurrentCell Is Nothing Then Exit Sub
            If dgv_disp.CurrentCell.ColumnIndex > 1 Then Exit Sub
            Dim iTextLen As Integer = txt_Search.Text.Length

            ' Tab, Escape (Chr 27) and Enter are not added to the search, so they keep their usual
            ' navigation and closing meaning.
            If e.KeyChar = vbTab Or e.KeyChar = Chr(27) Then Exit Sub
            If e.KeyChar = vbCr Then Exit Sub

            If e.KeyChar = vbBack Then
                ' Backspace removes the last character; on an empty box it does nothing, so
                ' Substring is never called with a negative length.
                If iTextLen > 0 Then txt_Search.Text = txt_Search.Text.Substring(0, iTextLen - 1)
            Else
                ' For example, typing S then h in the Name column makes the text "Sh". Each change
                ' raises TextChanged, which filters the list.
                txt_Search.Text &= e.KeyChar  '// passing keystoke to the textbox
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Only the four arrow keys are passed on to GridCol_TextSerch, together with the grid. Every
    ''' other key just edits the text.
    ''' </summary>
    Private Sub txt_Search_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txt_Search.KeyDown
        Try
            If e.KeyCode <> Keys.Right Then
                If e.KeyCode <> Keys.Left Then
                    If e.KeyCode <> Keys.Up Then
                        If e.KeyCode <> Keys.Down Then
                            Exit Sub
                        End If
                    End If
                End If
            End If
            GridCol_TextSerch(sender, dgv_disp, e)
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Filters the list by prefix on the column the user is in, keeping the strSno limit, then puts
    ''' the current cell back on the first remaining row.
    ''' </summary>
    Private Sub txt_Search_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_Search.TextChanged
        Try

            ' Dt_Video is Nothing until a module has been selected once, so text typed before that
            ' is ignored.
            If Dt_Video Is Nothing Then Exit Sub
            'to get the current cell
            If dgv_disp.RowCount - 1 < 0 Then
                vCurCelId = vCurCelId
            ElseIf dgv_disp.RowCount - 1 = 0 Then
                vCurCelId = dgv_disp.CurrentCell.ColumnIndex
            Else
                vCurCelId = dgv_disp.CurrentCell.ColumnIndex
            End If

            ' Only the Sno and Name columns are searched; text entered while the Play or Path
            ' column is current changes nothing.
            If vCurCelId > 1 Then Exit Sub 'only for Sno,Name column [0,1]

            If Dt_Video.Rows.Count <= 0 Then Exit Sub
            If txt_Search.Text.Trim.Length > 0 Then
                If strSno.Trim.Length > 0 Then
                    ' Convert to string lets LIKE work on the Int32 Sno column as well as on
                    ' names. Apostrophes become spaces so they cannot end the quoted literal, and
                    ' the trailing % makes a prefix match. For example, "Shift" in the Name column
                    ' under tag "SHIFTGROUP" gives Convert([DisplayName],'System.String') Like
                    ' 'Shift%' and Sno in (6,7).
                    Dt_Video.DefaultView.RowFilter = "Convert([" & strFieldNm & "],'System.String') Like '" & EscapeLikeValue(Replace(txt_Search.Text.Trim, "'", " ")) & "%' and Sno in (" & strSno & ") "
                Else
                    ' When strSno is empty the grid is bound to Dt_Video itself. A bound DataTable
                    ' shows its DefaultView, so this filter still takes effect.
                    Dt_Video.DefaultView.RowFilter = "Convert([" & strFieldNm & "],'System.String') Like '" & EscapeLikeValue(Replace(txt_Search.Text.Trim, "'", " ")) & "%'"
                End If
            Else
                ' Empty search text rebuilds the module list from scratch, which also restores the
                ' strSno limit.
                Call ddl_ModuleType_SelectedIndexChanged(sender, e)
            End If

            If dgv_disp.RowCount - 1 < 0 Then
                ' With no match, focus goes back to the search box so the user can correct the
                ' text.
                txt_Search.Focus()
            Else
                ' Moving the current cell back into the grid lets further keystrokes reach
                ' dgv_disp_KeyPress and keep extending the search.
                dgv_disp.CurrentCell = dgv_disp.Item(vCurCelId, 0)
            End If

        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Emptying the text raises TextChanged, which restores the full module list.
    ''' </summary>
    Private Sub btn_Clear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Clear.Click
        txt_Search.Text = String.Empty
    End Sub
    ''' <summary>
    ''' Records the name of the entered column as the search field; for example, entering the Name
    ''' column sets strFieldNm to "DisplayName".
    ''' </summary>
    Private Sub dgv_disp_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv_disp.CellEnter
        'for Searching Purpose
        Try
            ' Skipped while the grid is being bound or filtered, so cells entered during binding
            ' do not change the search field.
            If blnLoad Then Exit Sub
            strFieldNm = dgv_disp.Columns(e.ColumnIndex).Name
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub btn_Exit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Exit.Click
        ' Close, not Dispose: under Mono a modal form disposed from its own handler leaves every
        ' other window refusing input.
        Me.Close()
    End Sub

    ''' <summary>
    ''' Toggles between normal and maximized. blnWindowStatus is raised around the change so the
    ''' Resize handler does not repaint during it.
    ''' </summary>
    Private Sub btn_Maximize_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btn_Maximize.Click
        Try
            blnWindowStatus = True
            If Me.WindowState = FormWindowState.Normal Then
                Me.WindowState = FormWindowState.Maximized
            Else
                Me.WindowState = FormWindowState.Normal
            End If
            blnWindowStatus = False
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Minimizes with the same blnWindowStatus guard as the maximize button.
    ''' </summary>
    Private Sub btn_Minimize_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btn_Minimize.Click
        Try
            blnWindowStatus = True
            Me.WindowState = FormWindowState.Minimized
            blnWindowStatus = False
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' strVTag stays Nothing, which Form1_Load treats as no tag: all videos are shown and the
    ''' module can be changed freely.
    ''' </summary>
    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub
    ''' <summary>
    ''' The tag is stored before InitializeComponent and read later in Form1_Load. For example,
    ''' "ROLE" selects User Management and shows only rows 5 and 6.
    ''' </summary>
    Public Sub New(ByVal strVidTag As Object)

        ' This call is required by the designer.
        strVTag = strVidTag
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub

End Class
