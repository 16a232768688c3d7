' Loads the lookup combos and data grids of a partial UserControl that works with SMS and email
' records for students or employees. Three of the fill methods first call Get_Master_Id and then
' branch on intuser_Id: 0 takes the student variant and any other value takes the employee
' variant. The form tag, fixed in the constructor, decides which combos get loaded at all. Data
' comes through a TORMENEXCommonMaster opened for each call with a tag naming the master, and the
' Using block disposes it. The results land in the DataTable fields below, which DgvMain or a
' CustomComboBox then binds to. Every public method here catches its own exceptions and passes
' them to ShowErrorMessage, so nothing reaches the caller.
Imports BCLEFM
Imports System.Drawing
Imports System.Windows.Forms
Imports System.Data
Imports System.Data.OleDb
Imports System.Net.Mail
Imports Microsoft.Office.Interop

Partial Public Class UserControl_EmailSms
    Inherits System.Windows.Forms.UserControl

    ''' <summary>
    ''' Rebuilds DgvMain from the SMS/email log for the date range in dtp_From and dtp_To, using the
    ''' student or employee layout. Both branches bind and style the grid the same way and differ
    ''' only in the procedure argument and a few columns.
    ''' </summary>
    Public Sub Fill_SMS_Email_Log_Det()
        Try
            ' Get_Master_Id runs before the test below so that the branch reads intuser_Id as it
            ' stands for this call.
            Get_Master_Id()
            If intuser_Id = 0 Then
                ' Clearing the columns first keeps columns from the previous layout, such as
                ' class_id or admin_no, from lingering when the view switches between student and
                ' employee.
                DgvMain.Columns.Clear()
                Using Branch As New TORMENEXCommonMaster(G_ConString, "SMS_EMAIL_LOG_DET", strDatabaseType, intGlobalUserID)
                    Dt_empRecord = New DataTable
                    ' Only the date parts of the pickers are passed, so any time of day on either
                    ' picker is dropped. intSession_Id is passed twice, once after the dates and
                    ' once after strDatabaseType. Only the first table of the returned set is
                    ' used.
                    Dt_empRecord = Branch.Execute_StoredProcedure("STUDENT", dtp_From.Value.Date, dtp_To.Value.Date, intSession_Id, strDatabaseType, intSession_Id, "").Tables(0)
                    ' This is a reference assignment, so Dt_FilterStudent and Dt_empRecord now
                    ' point to the same DataTable. A change made through either name shows in
                    ' both.
                    Dt_FilterStudent = Dt_empRecord
                    ' Setting DataSource to Nothing first makes the grid let go of its current
                    ' binding before it takes the new table, even when the object is the same one.
                    DgvMain.DataSource = Nothing
                    DgvMain.DataSource = Dt_FilterStudent
                    DgvMain.GridDateFormat = "dd/MM/yyyy"
                    ' Key and type columns such as userId and user_type are created with width 0
                    ' and the last flag False, unlike the visible columns, which get a width and
                    ' True.
                    DgvMain.CreateTextBox("userId", "", 0, True, False)
                    DgvMain.CreateTextBox("user_type", "", 0, True, False)
                    ' admin_no is the student identifier. The employee branch puts employee_code
                    ' in this slot instead.
                    DgvMain.CreateTextBox("admin_no", "Admin No", 80, True, True)
                    DgvMain.CreateTextBox("Cardno", "Card No", 80, True, True)
                    DgvMain.CreateTextBox("StuEmpName", "Name", 100, True, True)
                    DgvMain.CreateTextBox("TranactionTime", "Transaction Time", 120, True, True)
                    DgvMain.CreateTextBox("logtype", "Log Type", 120, True, True)
                    DgvMain.CreateTextBox("mobileNo", "Mobile No", 100, True, True)
                    DgvMain.CreateTextBox("SMS", "SMS", 150, True, True)
                    DgvMain.CreateTextBox("SMSResponse", "SMS Response", 110, True, True)
                    DgvMain.CreateTextBox("emailId", "Email Id", 100, True, True)
                    DgvMain.CreateTextBox("Email", "Email", 100, True, True)
                    DgvMain.CreateTextBox("EmailResponse", "Email Response", 110, True, True)
                    DgvMain.CreateTextBox("DeviceCode", "Device Code", 100, True, True)
                    DgvMain.CreateTextBox("SMSStatus", "SMS Status", 0, True, False)
                    ' class_id exists only in the student layout. The employee layout ends at
                    ' branch_id.
                    DgvMain.CreateTextBox("class_id", "", 0, True, False)
                    DgvMain.CreateTextBox("branch_id", "", 0, True, False)
                    DgvMain.MultiSelect = False
                    DgvMain.DefaultCellStyle.BackColor = System.Drawing.Color.White
                    ' Turning off header visual styles is what lets the black and white header
                    ' colours below take effect.
                    DgvMain.EnableHeadersVisualStyles = False
                    With DgvMain.ColumnHeadersDefaultCellStyle
                        .Alignment = DataGridViewContentAlignment.MiddleLeft
                        .BackColor = System.Drawing.Color.Black
                        .ForeColor = System.Drawing.Color.White
                        ' The header font keeps the current family and style, adds bold and fixes
                        ' the size at 8 points.
                        .Font = New Drawing.Font(.Font.FontFamily, 8, .Font.Style Or FontStyle.Bold, GraphicsUnit.Point)
                    End With
                    ' The height mode is set to EnableResizing so the fixed height of 25 can be
                    ' applied. It is then switched to DisableResizing so the user cannot drag the
                    ' header to another size.
                    DgvMain.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.EnableResizing
                    DgvMain.ColumnHeadersHeight = 25
                    ' Freezes column 0 so it stays in view while the user scrolls sideways.
                    DgvMain.Columns(0).Frozen = True
                    DgvMain.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.DisableResizing
                    DgvMain.AlternatingRowsDefaultCellStyle.BackColor = Drawing.Color.Bisque
                    DgvMain.Focus()
                    ' RowCount is an Integer put into the Text property by implicit conversion.
                    ' The Refresh call repaints the label at once instead of waiting for the next
                    ' paint.
                    lbl_TotalRecord.Text = DgvMain.RowCount
                    lbl_TotalRecord.Refresh()
                End Using
            Else
                DgvMain.Columns.Clear()
                Using Branch As New TORMENEXCommonMaster(G_ConString, "SMS_EMAIL_LOG_DET", strDatabaseType, intGlobalUserID)
                    Dt_empRecord = New DataTable
                    ' This is the same call as the student branch with "EMPLOYEE" as the first
                    ' argument. The result goes to Dt_empRecord again.
                    Dt_empRecord = Branch.Execute_StoredProcedure("EMPLOYEE", dtp_From.Value.Date, dtp_To.Value.Date, intSession_Id, strDatabaseType, intSession_Id, "").Tables(0)
                    ' Aliases the same table as Dt_empRecord, just as Dt_FilterStudent does in the
                    ' student branch.
                    Dt_filterEmployee = Dt_empRecord
                    DgvMain.DataSource = Nothing
                    DgvMain.DataSource = Dt_filterEmployee
                    DgvMain.GridDateFormat = "dd/MM/yyyy"
                    DgvMain.CreateTextBox("userId", "", 0, True, False)
                    DgvMain.CreateTextBox("user_type", "", 0, True, False)
                    DgvMain.CreateTextBox("employee_code", "Employee Code", 120, True, True)
                    DgvMain.CreateTextBox("Cardno", "Card No", 80, True, True)
                    DgvMain.CreateTextBox("StuEmpName", "Name", 100, True, True)
                    DgvMain.CreateTextBox("TranactionTime", "Transaction Time", 120, True, True)
                    DgvMain.CreateTextBox("logtype", "Log Type", 120, True, True)
                    DgvMain.CreateTextBox("mobileNo", "Mobile No", 100, True, True)
                    DgvMain.CreateTextBox("SMS", "SMS", 150, True, True)
                    DgvMain.CreateTextBox("SMSResponse", "SMS Response", 110, True, True)
                    DgvMain.CreateTextBox("emailId", "Email Id", 105, True, True)
                    DgvMain.CreateTextBox("Email", "Email", 100, True, True)
                    DgvMain.CreateTextBox("EmailResponse", "Email Response", 110, True, True)
                    DgvMain.CreateTextBox("DeviceCode", "Device Code", 100, True, True)
                    DgvMain.CreateTextBox("SMSStatus", "SMS Status", 0, True, False)
                    ' The employee layout has no class_id column, so any code that reads that cell
                    ' must first check which layout is loaded.
                    DgvMain.CreateTextBox("branch_id", "", 0, True, False)
                    DgvMain.MultiSelect = False
                    DgvMain.DefaultCellStyle.BackColor = System.Drawing.Color.White
                    DgvMain.EnableHeadersVisualStyles = False
                    With DgvMain.ColumnHeadersDefaultCellStyle
                        .Alignment = DataGridViewContentAlignment.MiddleLeft
                        .BackColor = System.Drawing.Color.Black
                        .ForeColor = System.Drawing.Color.White
                        .Font = New Drawing.Font(.Font.FontFamily, 8, .Font.Style Or FontStyle.Bold, GraphicsUnit.Point)
                    End With
                    DgvMain.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.EnableResizing
                    DgvMain.ColumnHeadersHeight = 25
                    DgvMain.Columns(0).Frozen = True
                    DgvMain.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.DisableResizing
                    DgvMain.AlternatingRowsDefaultCellStyle.BackColor = Drawing.Color.Bisque
                    DgvMain.Focus()
                    lbl_TotalRecord.Text = DgvMain.RowCount
                    lbl_TotalRecord.Refresh()
                End Using
            End If
        Catch ex As Exception
            ' Any failure, from the database call or the grid setup, ends up here. The grid can
            ' then be left with its columns already cleared and nothing rebound.
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' FormTag decides which combos and grids the other methods load. FormHeader is the title shown
    ''' on the control.
    ''' </summary>
    Public Sub New(ByVal FormTag As String, ByVal FormHeader As String)
        Try
            ' The tag is stored in upper case, so later comparisons such as "ATT_LOG" and
            ' "SMS_EMAIL_LOG_DET" do not depend on the caller's casing. A Nothing tag throws here,
            ' the exception goes to ShowErrorMessage, and InitializeComponent is then skipped.
            strFrmTag = FormTag.ToUpper
            strFrmHdr = FormHeader
            ' blnload is set before InitializeComponent, so it is already True while the designer
            ' code creates the controls.
            blnload = True
            InitializeComponent()
            ' The header label only exists after InitializeComponent has run, so this line has to
            ' stay after that call.
            lblFrmHeader.Text = FormHeader
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

#Region "intit"
    ''' <summary>
    ''' Each field starts as an empty table when the control is built. Most fill methods replace
    ''' them with new instances and do not clear them in place.
    ''' </summary>
    Dim Dt_Branch As New DataTable
    Dim Dt_status As New DataTable
    Dim dt_user As New DataTable
    Dim Dt_SelectedStud As New DataTable
    Dim Dt_SMS_tran As New System.Data.DataTable
    Dim dt_mailheader As New DataTable
    Dim Dt_SMSSetup As New DataTable
    Dim Dt_template As New DataTable
    Dim Dt_Session As New DataTable
    Dim Dt_Class As New DataTable
    Dim Dt_dept As New DataTable
    Dim Dt_FilterStudent As New DataTable
    Dim Dt_Record As New DataTable
    Dim Dt_filterEmployee As New DataTable
    Dim Dt_studRecord As New DataTable
    Dim Dt_empRecord As New DataTable
    Dim Dt_FilterRecord As New DataTable
    Dim Dt_Filter_Record As New DataTable
    Dim Dt_StuRecord As New DataTable
    Dim dt_SelectedRecord As New DataTable
    Dim Ds_EmailConfig As New DataTable
    Dim dt_StuTemplate As New DataTable
    Dim Dt_filter_AttendenceLog As New DataTable
    Dim dt_templaterecord As New DataTable
    Dim dt As New DataTable
    Dim Dt_SelectedEmp As New DataTable
    Dim Dt_AttLog As New DataTable
    ''' <summary>
    ''' These hold the header checkbox state and the counts of checkboxes and checked checkboxes.
    ''' Nothing in the methods shown here updates them.
    ''' </summary>
    Private IsHeaderCheckBoxClicked As [Boolean] = False
    Private TotalCheckBoxes As Integer = 0
    Private TotalCheckedCheckBoxes As Integer = 0
    ''' <summary>
    ''' One MailMessage is created for each instance of the control and kept as a field.
    ''' </summary>
    Dim myMailMessage As New MailMessage()
    Dim df As New MyProgress

#End Region

    ''' <summary>
    ''' Loads ddl_template with the templates for the selected channel and user kind. It does
    ''' nothing unless rb_Email or rb_sms is checked.
    ''' </summary>
    Public Sub FILL_TEMPLATE()
        Try
            If rb_Email.Checked = True Or rb_sms.Checked = True Then
                Get_Master_Id()
                If rb_Email.Checked = True Then
                    If intuser_Id = 0 Then
                        ' The tag is built from two choices. For example, with rb_sms checked and
                        ' intuser_Id = 1 the Else branches give "EMP_SMS". With rb_Email checked
                        ' and intuser_Id = 0 the tag is "STU_EMAIL".
                        strtagtype = "STU_EMAIL"
                    Else
                        strtagtype = "EMP_EMAIL"
                    End If
                Else
                    If intuser_Id = 0 Then
                        strtagtype = "STU_SMS"
                    Else
                        strtagtype = "EMP_SMS"
                    End If
                End If
                Dt_template = New DataTable
                Using objCommon As New TORMENEXCommonMaster(G_ConString, strtagtype, strDatabaseType, intGlobalUserID)
                    ' Templates are fetched with 0 as the first GetMaster argument and read from
                    ' the table named "Master_info".
                    Dt_template = objCommon.GetMaster(0, strDatabaseType).Tables("Master_info")
                End Using
                ' If no templates come back, ddl_template keeps whatever items it had before, so
                ' the previous channel's templates can stay on screen.
                If Dt_template.Rows.Count > 0 Then
                    SortTable(Dt_template, "id")
                    ' The selection is reset to -1 before the items are cleared and the table is
                    ' rebound. The first item is then selected only if the rebind produced any.
                    ddl_template.SelectedIndex = -1
                    ddl_template.Items.Clear()
                    ddl_template.LoadingType = CustomComboBox.CaricamentoCombo.DaDatasource
                    ddl_template.SourceDataString = New String(1) {"name", "id"}
                    ddl_template.SourceDataTable = Dt_template
                    If ddl_template.Items.Count > 0 Then ddl_template.SelectedIndex = 0
                End If
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' For students, fills ddl_class with the current session's classes. For employees, fills
    ''' ddl_dept with departments, unless the control was opened with the SMS_EMAIL_LOG_DET tag.
    ''' </summary>
    Public Sub FILL_CLASS_COMBO()
        Dim dr As DataRow
        Dim dr1 As DataRow
        Try
            Get_Master_Id()
            If intuser_Id = 0 Then
                Dt_Class = New DataTable
                Using objCommon As New TORMENEXCommonMaster(G_ConString, "CLASS_FORSTUDENTLISTFORM", strDatabaseType, intGlobalUserID)
                    ' The class master is filtered by intSession_Id. The department master further
                    ' down is fetched with 0.
                    Dt_Class = objCommon.GetMaster(intSession_Id, strDatabaseType).Tables("Master_info")
                End Using
                If Dt_Class.Rows.Count > 0 Then
                    ' A row with id 0 named "All" is appended. It is added only when real classes
                    ' came back, so an empty result leaves the combo untouched and without an
                    ' "All" entry.
                    dr = Dt_Class.NewRow
                    dr("id") = 0
                    dr("Class Name") = "All"
                    Dt_Class.Rows.Add(dr)
                    SortTable(Dt_Class, "id")
                    ddl_class.SelectedIndex = -1
                    ddl_class.Items.Clear()
                    ddl_class.LoadingType = CustomComboBox.CaricamentoCombo.DaDatasource
                    ' The class table's display column is "Class Name", with a space. The other
                    ' combos in this file use "name" or "status".
                    ddl_class.SourceDataString = New String(1) {"Class Name", "id"}
                    ddl_class.SourceDataTable = Dt_Class
                    If ddl_class.Items.Count > 0 Then ddl_class.SelectedIndex = 0
                End If
            Else
                ' The log view has no department filter, so employees get no ddl_dept load when
                ' the tag is SMS_EMAIL_LOG_DET.
                If strFrmTag.ToUpper <> "SMS_EMAIL_LOG_DET" Then
                    Dt_dept = New DataTable
                    Using objCommon As New TORMENEXCommonMaster(G_ConString, "DEPARTMENT", strDatabaseType, intGlobalUserID)
                        Dt_dept = objCommon.GetMaster(0, strDatabaseType).Tables("Master_info")
                    End Using
                    If Dt_dept.Rows.Count > 0 Then
                        dr1 = Dt_dept.NewRow
                        ' As with classes, id 0 marks the "All" department, and it is added only
                        ' when the department table has rows.
                        dr1("id") = 0
                        dr1("name") = "All"
                        Dt_dept.Rows.Add(dr1)
                        SortTable(Dt_dept, "id")
                        ddl_dept.SelectedIndex = -1
                        ddl_dept.Items.Clear()
                        ddl_dept.LoadingType = CustomComboBox.CaricamentoCombo.DaDatasource
                        ddl_dept.SourceDataString = New String(1) {"name", "id"}
                        ddl_dept.SourceDataTable = Dt_dept
                        If ddl_dept.Items.Count > 0 Then ddl_dept.SelectedIndex = 0
                    End If
                End If
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Fills the session, user-kind, status and branch combos. The form tag decides which of the
    ''' last two are loaded.
    ''' </summary>
    Public Sub FILL_ALL_COMBO()
        Try
            Dt_Session = New DataTable
            Using objCommon As New TORMENEXCommonMaster(G_ConString, "SESSIONMASTER", strDatabaseType, intGlobalUserID)
                Dt_Session = objCommon.GetMaster(0, strDatabaseType).Tables("Master_info")
            End Using
            If Dt_Session.Rows.Count > 0 Then
                ddlSession.Items.Clear()
                ddlSession.LoadingType = CustomComboBox.CaricamentoCombo.DaDatasource
                ddlSession.SourceDataString = New String(1) {"session_name", "id"}
                ddlSession.SourceDataTable = Dt_Session
                ' The first session row returned is selected, and ddl_session is then disabled, so
                ' the user cannot pick another session here.
                ddlSession.SelectedValue = Dt_Session.Rows(0)("session_name").ToString
                ddlSession.Enabled = False
            End If

            ' The user-kind list is built in memory rather than fetched. Student gets id 0, the
            ' same value the other methods test intuser_Id against to pick their student paths.
            dt_user = New DataTable
            Dim dr As DataRow
            Dim dr1 As DataRow

            dt_user.Clear()
            With dt_user
                .Columns.Add("id", GetType(Integer))
                .Columns.Add("User", GetType(String))
            End With
            dr = dt_user.NewRow
            dr("id") = 0
            dr("User") = "Student"
            dt_user.Rows.Add(dr)
            dr = dt_user.NewRow
            dr("id") = 1
            dr("User") = "Employee"
            dt_user.Rows.Add(dr)

            ' The rows are already added in id order, 0 then 1, before this sort runs.
            SortTable(dt_user, "id")
            ddl_SelectUser.SelectedIndex = -1
            ddl_SelectUser.Items.Clear()
            ddl_SelectUser.LoadingType = CustomComboBox.CaricamentoCombo.DaDatasource
            ddl_SelectUser.SourceDataString = New String(1) {"User", "id"}
            ddl_SelectUser.SourceDataTable = dt_user
            If ddl_SelectUser.Items.Count > 0 Then ddl_SelectUser.SelectedIndex = 0
            ' Tag gating example: "ATT_LOG" skips both the status and branch combos.
            ' "SMS_EMAIL_LOG_DET" skips only the status combo and still loads branches. Any other
            ' tag loads both.
            If strFrmTag.ToUpper <> "ATT_LOG" Then
                If strFrmTag.ToUpper <> "SMS_EMAIL_LOG_DET" Then

                    Dt_status = New DataTable
                    Dt_status.Clear()
                    With Dt_status
                        .Columns.Add("id", GetType(Integer))
                        .Columns.Add("status", GetType(String))
                    End With
                    ' The status ids are fixed: 0 All, 1 Struck off, 2 Left, 3 Live. Any code that
                    ' reads ddl_StuStatus's value depends on this mapping.
                    dr = Dt_status.NewRow
                    dr("id") = 0
                    dr("status") = "All"
                    Dt_status.Rows.Add(dr)
                    dr = Dt_status.NewRow
                    dr("id") = 1
                    dr("status") = "Struck off"
                    Dt_status.Rows.Add(dr)
                    dr = Dt_status.NewRow
                    dr("id") = 2
                    dr("status") = "Left"
                    Dt_status.Rows.Add(dr)
                    dr = Dt_status.NewRow
                    dr("id") = 3
                    dr("status") = "Live"
                    Dt_status.Rows.Add(dr)

                    SortTable(Dt_status, "id")
                    ddl_StuStatus.SelectedIndex = -1
                    ddl_StuStatus.Items.Clear()
                    ddl_StuStatus.LoadingType = CustomComboBox.CaricamentoCombo.DaDatasource
                    ddl_StuStatus.SourceDataString = New String(1) {"status", "id"}
                    ddl_StuStatus.SourceDataTable = Dt_status
                    If ddl_StuStatus.Items.Count > 0 Then ddl_StuStatus.SelectedIndex = 0

                End If
                ' Branches come from the SELECT_BRANCH master. As with classes and departments,
                ' the id 0 "All" row is appended only when at least one branch comes back.
                Dt_Branch = New DataTable
                Using objCommon As New TORMENEXCommonMaster(G_ConString, "SELECT_BRANCH", strDatabaseType, intGlobalUserID)
                    Dt_Branch = objCommon.GetMaster(0, strDatabaseType).Tables("Master_info")
                End Using
                If Dt_Branch.Rows.Count > 0 Then
                    dr1 = Dt_Branch.NewRow
                    dr1("id") = 0
                    dr1("name") = "All"
                    Dt_Branch.Rows.Add(dr1)
                    SortTable(Dt_Branch, "id")
                    ddl_branch.SelectedIndex = -1
                    ddl_branch.Items.Clear()
                    ddl_branch.LoadingType = CustomComboBox.CaricamentoCombo.DaDatasource
                    ddl_branch.SourceDataString = New String(1) {"name", "id"}
                    ddl_branch.SourceDataTable = Dt_Branch
                    If ddl_branch.Items.Count > 0 Then ddl_branch.SelectedIndex = 0
                End If
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Loads DgvMain with the full employee master, adds a checkbox column "chk", and keeps a
    ''' separate copy of the same data in Dt_Record.
    ''' </summary>
    Public Sub Fill_GridEmployee()
        Try
            DgvMain.Columns.Clear()
            Using Employee As New TORMENEXCommonMaster(G_ConString, "EMPLOYEE", strDatabaseType, intGlobalUserID)
                Dt_empRecord = New DataTable
                ' Dt_empRecord is replaced by the "Master_info" table of the employee master,
                ' fetched with 0 as the first argument.
                Dt_empRecord = Employee.GetMaster(0, strDatabaseType).Tables("Master_info")
                ' Dt_filterEmployee becomes another reference to the table bound to the grid, not
                ' a copy.
                Dt_filterEmployee = Dt_empRecord
                DgvMain.DataSource = Nothing
                DgvMain.DataSource = Dt_filterEmployee
                DgvMain.GridDateFormat = "dd/MM/yyyy"
                ' AutoGenerateColumns is turned off after DataSource has already been set, and the
                ' Create calls below set up the columns themselves.
                DgvMain.AutoGenerateColumns = False
                ' The checkbox column "chk" is created before the text columns.
                DgvMain.CreateCheckBox("chk", "", 50, False, True, False, False)
                DgvMain.CreateTextBox("row_num", "", 0, True, False)
                DgvMain.CreateTextBox("employee_id", "Employee id", 0, True, False)
                DgvMain.CreateTextBox("Employee Code", "Employee Code", 100, True, True)
                DgvMain.CreateTextBox("Employee Name", "Employee Name", 150, True, True)
                DgvMain.CreateTextBox("Card No.", "Card No", 100, True, True)
                DgvMain.CreateTextBox("Father Name", "Father Name", 150, True, True)
                DgvMain.CreateTextBox("Mother Name", "Mother Name", 150, True, True)
                DgvMain.CreateTextBox("Department", "Department", 150, True, True)
                DgvMain.CreateTextBox("Gender", "Gender", 100, True, True)
                DgvMain.CreateTextBox("Birth Date", "Birth Date", 80, True, True)
                DgvMain.CreateTextBox("Email", "Email", 100, True, True)
                DgvMain.CreateTextBox("Mobile No", "Mobile No", 100, True, True)
                DgvMain.CreateTextBox("Joining Date", "Joining Date", 100, True, True)
                ' Address, bank, shift, punch and organisation fields are all created with width 0
                ' and the last flag False, the same pattern used for the key columns in the log
                ' grids.
                DgvMain.CreateTextBox("Address", "Address", 0, True, False)
                DgvMain.CreateTextBox("Bank Name", "Bank Name", 0, True, False)
                DgvMain.CreateTextBox("Bank A/C No", "Bank A/C No", 0, True, False)
                DgvMain.CreateTextBox("Department", "Department", 0, True, False)
                DgvMain.CreateTextBox("Designation", "Designation", 0, True, False)
                DgvMain.CreateTextBox("Branch", "Branch", 0, True, False)
                DgvMain.CreateTextBox("Punch Month", "Punch Month", 0, True, False)
                DgvMain.CreateTextBox("In Time", "In Time", 0, True, False)
                DgvMain.CreateTextBox("Out Time", "Out Time", 0, True, False)
                DgvMain.CreateTextBox("Punch Time", "Punch Time", 0, True, False)
                DgvMain.CreateTextBox("Late Arrival Minute", "Late Arrival Minute", 0, True, False)
                DgvMain.CreateTextBox("Early Arrival Minute", "Early Arrival Minute", 0, True, False)
                DgvMain.CreateTextBox("Early Departure Minute", "Early Departure Minute", 0, True, False)
                DgvMain.CreateTextBox("Late Departure Minute", "Late Departure Minute", 0, True, False)
                DgvMain.CreateTextBox("Work Hrs", "Work Hrs", 0, True, False)
                DgvMain.CreateTextBox("Date From", "Date From", 0, True, False)
                DgvMain.CreateTextBox("Date To", "Date To", 0, True, False)
                DgvMain.CreateTextBox("Attendance Month", "Attendance Month", 0, True, False)
                DgvMain.CreateTextBox("Shift", "Shift", 0, True, False)
                DgvMain.CreateTextBox("Shift Start", "Shift Start", 0, True, False)
                DgvMain.CreateTextBox("Shift End", "Shift End", 0, True, False)
                DgvMain.CreateTextBox("Shift Hrs", "Shift Hrs", 0, True, False)
                DgvMain.CreateTextBox("Work Status", "Work Status", 0, True, False)
                DgvMain.CreateTextBox("OT Hrs", "OT Hrs", 0, True, False)
                DgvMain.CreateTextBox("Organization Name", "Organization Name", 0, True, False)
                DgvMain.CreateTextBox("Organization Address", "Organization Address", 0, True, False)
                DgvMain.MultiSelect = False
                DgvMain.DefaultCellStyle.BackColor = System.Drawing.Color.White
                DgvMain.EnableHeadersVisualStyles = False
                ' GetMaster is called a second time and the result is copied, so Dt_Record is a
                ' separate table holding the same rows. Edits to the grid-bound Dt_filterEmployee
                ' do not reach it.
                Dt_Record = Employee.GetMaster(0, strDatabaseType).Tables("Master_info").Copy
                With DgvMain.ColumnHeadersDefaultCellStyle
                    .Alignment = DataGridViewContentAlignment.MiddleLeft
                    .BackColor = System.Drawing.Color.Black
                    .ForeColor = System.Drawing.Color.White
                    .Font = New Drawing.Font(.Font.FontFamily, 8, .Font.Style Or FontStyle.Bold, GraphicsUnit.Point)
                End With
                DgvMain.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.EnableResizing
                DgvMain.ColumnHeadersHeight = 25
                ' Freezes column 0 so it stays in view while the wide employee grid scrolls
                ' sideways.
                DgvMain.Columns(0).Frozen = True
                DgvMain.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.DisableResizing
                DgvMain.AlternatingRowsDefaultCellStyle.BackColor = Drawing.Color.Bisque
                DgvMain.Focus()
                ' The total label is set from DgvMain.RowCount after binding, the same way the log
                ' grid sets it.
                lbl_TotalRecord.Text = DgvMain.RowCount
                lbl_TotalRecord.Refresh()
            End Using
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

End Class
