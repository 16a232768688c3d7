Imports System.Data.SqlClient
Imports BCLEFM
Imports Ixdador

''' <summary>
''' Users, roles and rights, allowed masters, approvers and teams, app configuration, report
''' templates and the query analyzer, on databases made from the program's scripts.
''' </summary>
<Collection("SqlServer")>
Public Class UserTests
    Private ReadOnly fixture As SqlServerFixture

    Public Sub New(ByVal fixture As SqlServerFixture)
        Me.fixture = fixture
    End Sub

    ' Two employees, two roles (10 Clerk, 11 Manager), the logged-in user given.
    Private Function NewDatabase(ByVal intUser As Integer, ParamArray strSql() As String) As String
        Dim strCon As String = fixture.NewDatabase()
        Dim lst As New List(Of String) From {
            "insert into employees (employee_id,employee_code,employee_fname,employee_lname,branch_id,department_id,designation_id,left_date) values (1,'E1','Asha','Rao',1,1,5,'1900-01-01')",
            "insert into employees (employee_id,employee_code,employee_fname,employee_lname,branch_id,department_id,designation_id,left_date) values (2,'E2','Ravi','Sen',1,2,5,'1900-01-01')",
            "insert into emp_common_master (id,name,tag_type,disp_name,remarks) values (10,'Clerk','ROLE','','')",
            "insert into emp_common_master (id,name,tag_type,disp_name,remarks) values (11,'Manager','ROLE','','')"}
        lst.AddRange(strSql)
        Query(strCon, String.Join("; ", lst))
        m_Variable.G_ConString = strCon
        m_Variable.blnSqlServer = True
        m_Variable.intGlobalUserID = intUser
        Return strCon
    End Function

    Private Shared Function Query(ByVal strCon As String, ByVal strSql As String) As DataTable
        Dim dt As New DataTable
        Using da As New SqlDataAdapter(strSql, strCon)
            da.Fill(dt)
        End Using
        Return dt
    End Function

    ' Answers every message box with Yes and returns their captions.
    Private Shared Function Answering(ByVal act As Action) As List(Of String)
        Dim captions As New List(Of String)
        Using tmr As New Timer()
            tmr.Interval = 50
            AddHandler tmr.Tick, Sub()
                                     For Each box As Form In Application.OpenForms.Cast(Of Form)().ToList()
                                         If box.GetType().Name = "MessageBoxForm" Then
                                             captions.Add(box.Text)
                                             box.DialogResult = DialogResult.Yes
                                         End If
                                     Next
                                 End Sub
            tmr.Start()
            act()
            tmr.Stop()
        End Using
        Return captions
    End Function

    Private Shared Function Shown(Of T As Form)(ByVal frm As T) As T
        frm.Show()
        Application.DoEvents()
        Return frm
    End Function

    Private Shared Function ListPanel(ByVal strTag As String) As UserControlMain
        Dim frm As New Form()
        Dim uc As New UserControlMain(strTag, strTag)
        frm.Controls.Add(uc)
        frm.Show()
        Application.DoEvents()
        Return uc
    End Function

    Private Shared Function CanLogIn(ByVal strCon As String, ByVal strName As String, ByVal strPassword As String) As Integer
        Dim intId As Integer = -1
        Using objUser As New TORMENEXUser(strCon, "SQL")
            If Not objUser.CanLogIn(strName, EncryptData(strPassword), intId, "SQL") Then Return -1
        End Using
        Return intId
    End Function

    <Fact>
    Public Sub User_info_saves_a_login_that_then_logs_in_with_its_role_and_checks_name_and_password()
        Dim strCon As String = NewDatabase(1)
        Dim frm = Shown(New frmUserMst("NEW", Nothing, 0, "SQL"))
        Assert.Equal({"Login Name is Required"}, Answering(AddressOf frm.btn_Save.PerformClick).ToArray())
        frm.txt_LoginName.Text = "asha"
        frm.txt_Password.Text = "pw1"
        frm.txt_ConfirmPassword.Text = "pw2"
        Assert.Equal({"Confirm Password"}, Answering(AddressOf frm.btn_Save.PerformClick).ToArray())
        frm.txt_ConfirmPassword.Text = "pw1"
        frm.ddl_Employee.Text = "Asha Rao"
        frm.ddl_Role.Text = "Clerk"
        Assert.Equal({"Save", "Save"}, Answering(AddressOf frm.btn_Save.PerformClick).ToArray())
        Assert.Equal(2, CanLogIn(strCon, "asha", "pw1"))
        Assert.Equal(-1, CanLogIn(strCon, "asha", "pw2"))
        Dim dt As DataTable = Query(strCon, "select a.emp_id, r.roleid from login_info a inner join role_user_relation r on r.userid=a.id where a.id=2")
        Assert.Equal(1, dt.Rows(0)("emp_id"))
        Assert.Equal(10, dt.Rows(0)("roleid"))

        ' A second login may not take the same name; the employee already linked is not offered.
        Dim frm2 = Shown(New frmUserMst("NEW", Nothing, 0, "SQL"))
        Assert.Equal({"Ravi Sen"}, frm2.ddl_Employee.Items.Cast(Of Object).Select(Function(o) o.ToString).ToArray())
        frm2.txt_LoginName.Text = "ASHA"
        frm2.txt_Password.Text = "x"
        frm2.txt_ConfirmPassword.Text = "x"
        Assert.Equal({"Name Already Exist   "}, Answering(AddressOf frm2.btn_Save.PerformClick).ToArray())
        frm2.Dispose()

        ' Modify with the password boxes empty keeps the password; the role changes.
        Dim uc = ListPanel("USER")
        uc.DgvMain.CurrentCell = uc.DgvMain.Rows.Cast(Of DataGridViewRow).First(Function(r) r.Cells("login_name").Value.ToString = "asha").Cells("login_name")
        Dim dtRow As DataTable = Query(strCon, "select id, login_name, emp_id from login_info where id=2")
        Dim frmEdit = Shown(New frmUserMst("MODIFY", dtRow, 2, "SQL"))
        Assert.Equal("Asha Rao", frmEdit.ddl_Employee.Text)
        Assert.Equal("Clerk", frmEdit.ddl_Role.Text)
        frmEdit.txt_LoginName.Text = "asha.rao"
        frmEdit.ddl_Role.Text = "Manager"
        Assert.Equal({"Update", "Update"}, Answering(AddressOf frmEdit.btn_Save.PerformClick).ToArray())
        Assert.Equal(2, CanLogIn(strCon, "asha.rao", "pw1"))
        Assert.Equal(11, Query(strCon, "select roleid from role_user_relation where userid=2").Rows(0)(0))
    End Sub

    <Fact>
    Public Sub Rights_set_on_a_role_and_the_role_given_to_a_user_open_one_list_and_refuse_another()
        Dim strCon As String = NewDatabase(1, "insert into login_info (id,login_name,user_password,is_active) values (2,'ravi','" & EncryptData("pw") & "',1)")

        ' Role Master's Assign Rights: the Master module's Department Master ticked for Clerk.
        Dim frm = Shown(New frmUserAccess("NEW", "Assign Rights", 10, Nothing, "SQL") With {.intUserid = 10, .strLoginName = "Clerk"})
        Dim ctlMaster As ctrMasterForm = frm.pnl_Access.Controls.Cast(Of ctrMasterForm).First(Function(c) c.lblMasterName.Text = "Master")
        ctlMaster.cmdExpand.PerformClick()
        Dim row As DataGridViewRow = ctlMaster.dgvForm.Rows.Cast(Of DataGridViewRow).First(Function(r) r.Cells("displayname").Value.ToString = "Department Master")
        ctlMaster.dgvForm.CurrentCell = row.Cells("chk")
        row.Cells("chk").Value = 1
        Assert.Equal({"Save", "Save"}, Answering(AddressOf frm.btn_Save.PerformClick).ToArray())
        Assert.Equal(5, Query(strCon, "select * from user_access_master where userid=10 and formID=8 and [value]=1").Rows.Count)
        Assert.Equal(0, Query(strCon, "select * from user_access_master where userid=10 and formID<>8 and [value]=1").Rows.Count)

        ' User Rights gives the role to ravi; admin's own row refuses the whole change.
        Dim frmRole = Shown(New frmAssignRoleToUser("SQL"))
        frmRole.ddl_RoleList.Text = "Clerk"
        Assert.NotEqual(frmRole.dgvUser.DefaultCellStyle.BackColor, frmRole.dgvUser.DefaultCellStyle.ForeColor)
        For Each r As DataGridViewRow In frmRole.dgvUser.Rows
            r.Cells("chk").Value = 1
        Next
        Assert.Equal({"Validation"}, Answering(AddressOf frmRole.btn_Assign.PerformClick).ToArray())
        frmRole.dgvUser.Rows.Cast(Of DataGridViewRow).First(Function(r) r.Cells("login_name").Value.ToString = "admin").Cells("chk").Value = 0
        Assert.Equal({"Role Applied"}, Answering(AddressOf frmRole.btn_Assign.PerformClick).ToArray())
        Assert.Equal(10, Query(strCon, "select roleid from role_user_relation where userid=2").Rows(0)(0))
        frmRole.Close()

        ' Logged in as ravi: Department opens with its buttons, Designation refuses them.
        m_Variable.intGlobalUserID = 2
        Dim ucDept = ListPanel("DEPARTMENT")
        Assert.True(ucDept.btn_New.Enabled And ucDept.btn_Modify.Enabled And ucDept.btn_Delete.Enabled)
        Dim ucDesig = ListPanel("DESIGNATION")
        Assert.False(ucDesig.btn_New.Enabled Or ucDesig.btn_Modify.Enabled Or ucDesig.btn_View.Enabled Or ucDesig.btn_Delete.Enabled Or ucDesig.btn_Export.Enabled)

        ' The rights show again on View Rights.
        Dim frmView = Shown(New frmUserAccess("VIEW", "View Rights", 10, Nothing, "SQL") With {.intUserid = 10, .strLoginName = "Clerk"})
        Dim dtShown As DataTable = CType(frmView.pnl_Access.Controls.Cast(Of ctrMasterForm).First(Function(c) c.lblMasterName.Text = "Master").dgvForm.DataSource, DataTable)
        Assert.Equal({"Department Master"}, dtShown.Select("chk=1").Select(Function(r) r("displayname").ToString).ToArray())
        Assert.False(frmView.btn_Save.Enabled)
    End Sub

    <Fact>
    Public Sub User_list_refuses_to_delete_the_administrator_and_the_logged_in_user_and_deletes_another()
        Dim strCon As String = NewDatabase(2, "insert into login_info (id,login_name,user_password,is_active) values (2,'ravi','x',1)",
                                           "insert into login_info (id,login_name,user_password,is_active) values (3,'mira','x',1)",
                                           "insert into role_user_relation (roleid,userid) values (10,3)",
                                           "insert into role_user_relation (roleid,userid) values (11,2)",
                                           "insert into user_access_master (id,userid,formID,controlID,[value]) select 11,11,formID,controlID,1 from form_control_master where formID=47")
        ' ravi, logged in, holds the rights of User Info through his role.
        Dim uc = ListPanel("USER")
        Dim del = Function(strName As String) As String()
                      Dim row As DataGridViewRow = uc.DgvMain.Rows.Cast(Of DataGridViewRow).First(Function(r) r.Cells("login_name").Value.ToString = strName)
                      uc.DgvMain.CurrentCell = row.Cells("mobile_no")
                      uc.DgvMain.CurrentCell = row.Cells("login_name")
                      Return Answering(AddressOf uc.btn_Delete.PerformClick).ToArray()
                  End Function
        Assert.Equal({"Delete  "}, del("admin"))
        Assert.Equal({"Delete Not Completed  "}, del("ravi"))
        Using objUser As New TORMENEXUser(strCon, "SQL")
            objUser.DeleteUser(3, "SQL", "")
        End Using
        Assert.Equal(0, Query(strCon, "select * from login_info where id=3 union all select userid,0,'','',0,'','',0,'','',0,'' from role_user_relation where userid=3").Rows.Count)
    End Sub

    <Fact>
    Public Sub Allowed_master_keeps_the_ticked_departments_and_the_users_lists_show_only_them()
        Dim strCon As String = NewDatabase(1, "insert into login_info (id,login_name,user_password,is_active) values (2,'ravi','x',1)",
                                           "insert into emp_common_master (id,name,tag_type) values (1,'Accounts','DEPARTMENT')",
                                           "insert into emp_common_master (id,name,tag_type) values (2,'Sales','DEPARTMENT')")
        Dim frm = Shown(New frm_UserPemission("USERPERMISSION", "NEW", "User Permission Creation", 0, Nothing, "SQL"))
        Assert.Equal({"Master is Required"}, Answering(Sub()
                                                              frm.ddl_User.Text = "ravi"
                                                              frm.btn_Save.PerformClick()
                                                          End Sub).ToArray())
        frm.ddl_MasterType.SelectedIndex = 2
        ' One click ticks the box of the current row (the first, Accounts), and Save counts it.
        CustomGridViewTests.ClickCell(frm.dgv_Permission, frm.dgv_Permission.Columns("chk").Index, 0)
        Assert.Equal({"Save", "Save"}, Answering(AddressOf frm.btn_Save.PerformClick).ToArray())
        Using objMaster As New TORMENEXCommonMaster(strCon, "DEPARTMENT", "SQL", 2)
            Assert.Equal({"Accounts"}, objMaster.GetMaster(0, "SQL").Tables("Master_info").AsEnumerable().Select(Function(r) r("name").ToString).ToArray())
        End Using
        Using objMaster As New TORMENEXCommonMaster(strCon, "DEPARTMENT", "SQL", 1)
            Assert.Equal(2, objMaster.GetMaster(0, "SQL").Tables("Master_info").Rows.Count)
        End Using

        ' Modify shows the ticks again (spp_FillPermissionOnEditMode).
        Dim frmEdit = Shown(New frm_UserPemission("USERPERMISSION", "MODIFY", "", 2, Query(strCon, "select 2 as userid, 'ravi' as login_name"), "SQL"))
        frmEdit.ddl_MasterType.SelectedIndex = 2
        Assert.Equal({"Accounts"}, CType(frmEdit.dgv_Permission.DataSource, DataTable).Select("chk=1").Select(Function(r) r("name").ToString).ToArray())
        frmEdit.Dispose()
    End Sub

    <Fact>
    Public Sub Approver_is_saved_and_team_management_puts_employees_in_its_team()
        Dim strCon As String = NewDatabase(1, "insert into login_info (id,login_name,user_password,emp_id,is_active) values (2,'ravi','x',2,1)")
        Dim frm = Shown(New frmApproverMaster("NEW", "Approver Master", 0, Nothing, "", "SQL"))
        frm.ddl_Approver.Text = "ravi"
        Assert.Equal({"Approver Type is Required"}, Answering(AddressOf frm.btn_Save.PerformClick).ToArray())
        frm.ddl_UserType.SelectedIndex = 0
        Assert.Equal({"Save", "Save"}, Answering(AddressOf frm.btn_Save.PerformClick).ToArray())
        Dim dt As DataTable = Query(strCon, "select emp_userid, Tag_Type, User_Type, Role_Type from tbl_ApprovelMaster")
        Assert.Equal(1, dt.Rows.Count)
        Assert.Equal({"2", "L", "U", "N"}, dt.Rows(0).ItemArray.Select(Function(o) o.ToString).ToArray())
        Dim uc = ListPanel("APPROVER")
        Assert.Equal("Leave", uc.DgvMain("ApprovelType", 0).Value)

        Dim team As New UserControl_TeamManageMent("TEAM", "Team Management")
        Dim host As New Form()
        host.Controls.Add(team)
        host.Show()
        Application.DoEvents()
        Assert.Equal("ravi", team.ddl_Approver.Text)
        Dim row As DataGridViewRow = team.dgvMain.Rows.Cast(Of DataGridViewRow).First(Function(r) r.Cells("Employee_Code").Value.ToString = "E1")
        team.dgvMain.CurrentCell = row.Cells("chk")
        row.Cells("chk").Value = 1
        Assert.Equal({"Save", "Save"}, Answering(AddressOf team.btn_Save.PerformClick).ToArray())
        Assert.Equal({"1", "2", "L", "U"}, Query(strCon, "select emp_id, App_id, Tag_type, User_Type from tbl_team").Rows(0).ItemArray.Select(Function(o) o.ToString).ToArray())
        Assert.Equal("ravi", team.dgvMain.Rows.Cast(Of DataGridViewRow).First(Function(r) r.Cells("Employee_Code").Value.ToString = "E1").Cells("Team").Value)
    End Sub

    <Fact>
    Public Sub App_configuration_saves_the_rules_and_its_exit_tells_whether_the_report_scheduler_shows()
        Dim strCon As String = NewDatabase(1, "insert into App_Config (id,disp_pos,applied,name,value) values (1,1,0,'Automatic Reporting System','No')",
                                           "insert into App_Config (id,disp_pos,applied,name,value) values (2,2,0,'Automatic SMS on Real Time Attendance','No')")
        Dim frm = Shown(New frmAppSettings("SQL"))
        frm.dgv_AppRules.CurrentCell = frm.dgv_AppRules("value", 0)
        frm.dgv_AppRules("value", 0).Value = "Yes"
        frm.dgv_AppRules.CurrentCell = frm.dgv_AppRules("name", 1)
        Assert.Equal({"Save", "Save"}, Answering(AddressOf frm.btnSave.PerformClick).ToArray())
        Assert.Equal({"Yes", "No"}, Query(strCon, "select value from App_Config order by id").AsEnumerable().Select(Function(r) r(0).ToString).ToArray())
        Assert.Equal(1, Query(strCon, "select applied from App_Config where id=1").Rows(0)(0))
        Dim strShown As String = ""
        AddHandler frm.MyEvent, Sub(v) strShown = v.ToString
        frm.btnExit.PerformClick()
        Assert.Equal("YES", strShown)
    End Sub

    <Fact>
    Public Sub Report_template_saves_its_ticked_columns_and_refuses_a_name_in_use()
        Dim strCon As String = NewDatabase(1)
        Dim frm = Shown(New frmReportTemplate("NEW", "REPORTTEMPLATE", "Report Template Setting", 0, Nothing, "", "SQL"))
        frm.txt_Name.Text = "Staff list"
        frm.txt_SortName.Text = "STAFF"
        Assert.Equal({"Column is Required"}, Answering(AddressOf frm.btn_Save.PerformClick).ToArray())
        For Each strField As String In {"Employee Code", "Department"}
            Dim row As DataGridViewRow = frm.dgv_Fields.Rows.Cast(Of DataGridViewRow).First(Function(r) r.Cells("field_name").Value.ToString = strField)
            frm.dgv_Fields.CurrentCell = row.Cells("chk")
            row.Cells("chk").Value = 1
        Next
        frm.dgv_Fields.Rows.Cast(Of DataGridViewRow).First(Function(r) r.Cells("field_name").Value.ToString = "Department").Cells("display_name").Value = "Dept"
        frm.dgv_Fields.CurrentCell = frm.dgv_Fields("field_name", 0)
        Assert.Equal({"Save", "Save"}, Answering(AddressOf frm.btn_Save.PerformClick).ToArray())
        Dim dt As DataTable = Query(strCon, "select b.Report_type, a.FieldName, a.display_name from tbl_ReportTemplateTransaction a inner join tbl_ReportTemplate b on a.template_id=b.template_id order by a.sno")
        Assert.Equal({"Employee Code", "Department"}, dt.AsEnumerable().Select(Function(r) r("FieldName").ToString).ToArray())
        Assert.Equal("Dept", dt.Rows(1)("display_name"))
        Assert.Equal("Employee", dt.Rows(0)("Report_type"))

        Dim frm2 = Shown(New frmReportTemplate("NEW", "REPORTTEMPLATE", "Report Template Setting", 0, Nothing, "", "SQL"))
        frm2.txt_Name.Text = "Staff list"
        frm2.txt_SortName.Text = "S2"
        Assert.Equal({"Name Already Exist   "}, Answering(AddressOf frm2.btn_Save.PerformClick).ToArray())
        frm2.Dispose()
    End Sub

    <Fact>
    Public Sub Query_analyzer_asks_the_password_then_shows_the_rows_or_the_servers_error()
        Dim strCon As String = NewDatabase(1)
        Dim frm = Shown(New frmQueryAnalyzer("SQL"))
        frm.txt_Query.Text = "select employee_code, employee_fname from employees order by employee_code"
        frm.txt_Password.Text = "wrong"
        Assert.Equal({"Wrong Password"}, Answering(AddressOf frm.btn_Execute.PerformClick).ToArray())
        frm.txt_Password.Text = m_Variable.strQueryAnalyzerPassword
        Assert.Empty(Answering(AddressOf frm.btn_Execute.PerformClick))
        Assert.Equal(2, frm.dgv_Result.RowCount)
        Assert.Equal("Asha", frm.dgv_Result("employee_fname", 0).Value)
        frm.txt_Query.Text = "select * from no_such_table"
        Assert.Equal({"Query Failed"}, Answering(AddressOf frm.btn_Execute.PerformClick).ToArray())
        frm.Close()
    End Sub
End Class
