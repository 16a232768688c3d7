Imports System.Data.SqlClient
Imports BCLEFM
Imports Ixdador

''' <summary>
''' The employee master: its list (UserControlMain "EMPMST") and frm_EmployeeMaster, on a database made from
''' the program's scripts with the masters an employee points at.
''' </summary>
<Collection("SqlServer")>
Public Class EmployeeMasterTests
    Private ReadOnly fixture As SqlServerFixture

    Public Sub New(ByVal fixture As SqlServerFixture)
        Me.fixture = fixture
    End Sub

    ' Two branches, a department, designation, grade, employee group, shift and shift group, holiday and leave
    ' group, the personal masters and a country with a state and a city.
    Friend Shared Function MasterDatabase(ByVal fixture As SqlServerFixture) As String
        Dim strCon As String = fixture.NewDatabase()
        Dim lst As New List(Of String) From {
            "insert into school_master (id,code,school_nm) values (1,'C1','City College')",
            "insert into branch_master (id,name) values (1,'Delhi')",
            "insert into branch_master (id,name) values (2,'Pune')",
            "insert into category_master_tra (id,name,applicable_date,rule_id,disp_pos,applied,rule_name,first_weekly_off) values (1,'Staff','2020-01-01',1,1,0,'Late Minute','Sunday')",
            "insert into shift_master (id,name,disp_name) values (1,'General','GEN')",
            "insert into grp_master_assign (grp_id,master_id,tag_type,applicable_month) values (5,1,'SHIFTGROUPDTL','2020-01-01')",
            "insert into holidaygroup_master (id,holiday_id,group_name,remarks) values (1,0,'National','')",
            "insert into leavegroup_master (id,leave_id,group_name,total_alwd,start_month,carry_forward_alwd,max_carry_forward,negative_alwd,remarks) values (1,20,'Teaching',10,'" &
                New Date(Date.Today.Year, 1, 1).ToString("yyyyMMdd") & "','No',0,'No','')",
            "insert into country_state_city (id,name,parent_id,tag_type) values (1,'India',0,'COUNTRY')",
            "insert into country_state_city (id,name,parent_id,tag_type) values (2,'Delhi',1,'STATE')",
            "insert into country_state_city (id,name,parent_id,tag_type) values (3,'New Delhi',2,'CITY')"}
        For Each strMaster As String In {"1,Accounts,DEPARTMENT", "2,Clerk,DESIGNATION", "3,A,GRADE", "5,Day,SHIFTGROUP", "20,Casual Leave,LEAVETYPE",
                                         "6,O+,BLOODGROUP", "7,Indian,NATIONALITY", "8,Hindu,RELIGION", "9,General,SOCIALSTATUS", "10,Sales,DEPARTMENT"}
            Dim s() As String = strMaster.Split(","c)
            lst.Add("insert into emp_common_master (id,name,tag_type,disp_name,remarks) values (" & s(0) & ",'" & s(1) & "','" & s(2) & "','" & s(1) & "','')")
        Next
        LeaveTests.Exec(strCon, lst.ToArray())
        m_Variable.G_ConString = strCon
        m_Variable.blnSqlServer = True
        m_Variable.intGlobalUserID = 1
        Return strCon
    End Function

    ' An employee as the program's import and the master form leave one.
    Friend Shared Function EmployeeSql(ByVal intId As Integer, ByVal strName As String, ByVal intBranch As Integer, ByVal strLeft As String) As String
        Return "insert into employees (employee_id,employee_code,card_no,employee_fname,employee_lname,comp_id,branch_id,department_id,designation_id,grade_id,category_id," &
               "gender,birth_date,join_date,left_date,leave_group,deleted) values (" & intId & ",'E" & intId & "','10" & intId & "','" & strName & "','Rao',1," & intBranch &
               ",1,2,3,1,'Male','1990-01-01','2020-01-01','" & strLeft & "',1,0)"
    End Function

    Private Shared Function Control(ByVal frm As Form, ByVal strName As String) As Control
        Return CType(frm.GetType().GetProperty(strName, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Public).GetValue(frm), Control)
    End Function

    ' The form with "Show All Tabs" ticked and tbPage in front, whose buttons then take a click.
    Private Shared Function Page(ByVal strCall As String, ByVal intEmp As Integer, ByVal strPage As String) As frm_EmployeeMaster
        Dim frm As frm_EmployeeMaster = Form(strCall, intEmp)
        frm.chk_AllTabs.Checked = True
        frm.tc_EmpDetails.SelectedTab = frm.tc_EmpDetails.TabPages(strPage)
        Return frm
    End Function

    Private Shared Function Form(ByVal strCall As String, ByVal intEmp As Integer) As frm_EmployeeMaster
        Dim dt As New DataTable
        If intEmp > 0 Then
            Using master As New TORMENEXCommonMaster(m_Variable.G_ConString, "EMPMST_SELECTED", "SQL", 1)
                dt = master.GetMaster(intEmp, "SQL").Tables(0)
            End Using
        End If
        Dim frm As New frm_EmployeeMaster(strCall, dt, intEmp, "Asha Rao", "SQL")
        Dialogs.Open(frm)
        Return frm
    End Function

    <Fact>
    Public Sub List_filters_by_status_branch_and_department_and_searches()
        Dim strCon As String = MasterDatabase(fixture)
        LeaveTests.Exec(strCon, EmployeeSql(1, "Asha", 1, "1900-01-01"), EmployeeSql(2, "Ravi", 2, "1900-01-01"), EmployeeSql(3, "Gita", 1, "2023-03-31"),
                        "update employees set department_id=10 where employee_id=2")
        Using frm As New Form()
            Dim uc As New UserControlMain("EMPMST", "Employee Master")
            frm.Controls.Add(uc)
            Dialogs.Open(frm)
            Dim Names = Function() String.Join(",", uc.DgvMain.Rows.Cast(Of DataGridViewRow)().Select(Function(r) r.Cells("Employee Name").Value.ToString))
            Assert.Equal("Asha Rao,Ravi Rao", Names())
            uc.ddl_EmpStatus.SelectedValue = "Left"
            Assert.Equal("Gita Rao", Names())
            uc.ddl_EmpStatus.SelectedValue = "All"
            Assert.Equal("3", uc.lbl_TotalRecord.Text)
            uc.ddl_Department.SelectedValue = "Sales"
            Assert.Equal("Ravi Rao", Names())
            uc.ddl_Department.SelectedValue = "All"
            Assert.Empty(Dialogs.Answer(Sub() uc.ddl_Location.SelectedValue = "Delhi"))
            Assert.Equal("Asha Rao", Names())
            uc.ddl_EmpStatus.SelectedValue = "All"
            uc.DgvMain.CurrentCell = uc.DgvMain("Employee Name", 0)
            uc.txt_Search.Text = "G"
            Assert.Equal("Gita Rao", Names())
        End Using
    End Sub

    ' A department whose name holds an apostrophe lists its own employees.
    <Fact>
    Public Sub List_filters_by_a_department_named_with_an_apostrophe()
        Dim strCon As String = MasterDatabase(fixture)
        LeaveTests.Exec(strCon, EmployeeSql(1, "Asha", 1, "1900-01-01"), EmployeeSql(2, "Ravi", 1, "1900-01-01"),
                        "update employees set department_id=10 where employee_id=2", "update emp_common_master set name='Director''s Office' where id=10")
        Using frm As New Form()
            Dim uc As New UserControlMain("EMPMST", "Employee Master")
            frm.Controls.Add(uc)
            Dialogs.Open(frm)
            uc.ddl_Department.SelectedValue = "Director's Office"
            Assert.Equal({"Ravi Rao"}, uc.DgvMain.Rows.Cast(Of DataGridViewRow)().Select(Function(r) r.Cells("Employee Name").Value.ToString).ToArray())
        End Using
    End Sub

    <Fact>
    Public Sub Every_field_saved_by_New_reads_back_in_Modify_and_an_update_keeps_the_others()
        Dim strCon As String = MasterDatabase(fixture)
        Dim texts As New Dictionary(Of String, String) From {
            {"txt_EmpId", "E7"}, {"txt_CardNo", "1007"}, {"txt_EmpFName", "Asha"}, {"txt_EmpLName", "Rao"}, {"txt_MachineCode", "3"},
            {"txt_FathFName", "Mohan"}, {"txt_FathLName", "Rao"}, {"txt_MothFName", "Sita"}, {"txt_MothLName", "Devi"}, {"txt_SpouFName", "Ravi"},
            {"txt_SpouLName", "Iyer"}, {"txt_BankAC", "12345"}, {"txt_BankName", "SBI"}, {"txt_BankBranch", "Saket"}, {"txt_IfscCode", "SBIN0001"},
            {"txt_AadharNo", "9999"}, {"txt_BirthPlace", "Agra"}, {"txt_ResAdd1", "1 Main Road"}, {"txt_ResAdd2", "Saket"}, {"txt_ResPincode", "110017"},
            {"txt_PerAdd1", "2 Mall Road"}, {"txt_PerAdd2", "Agra"}, {"txt_PerPincode", "282001"}, {"txt_Phone", "011222"}, {"txt_MobileNo", "98100"},
            {"txt_Email", "asha@example.com"}, {"txt_ExtensionNo", "12"}, {"txt_EmergencyNo", "98111"}}
        Dim combos As New Dictionary(Of String, String) From {
            {"ddl_Designation", "Clerk"}, {"ddl_Department", "Accounts"}, {"ddl_Grade", "A"}, {"ddl_Gender", "Female"}, {"ddl_EmploymentType", "Contract"},
            {"ddl_MaritalStatus", "Married"}, {"ddl_PhysicalStatus", "Good"}, {"ddl_PayType", "Cheque"}, {"ddl_OTApply", "Yes"}, {"ddl_AutoShift", "Yes"},
            {"ddl_Blood_Grp", "O+"}, {"ddl_Natinality", "Indian"}, {"ddl_Religion", "Hindu"}, {"ddl_Social_Status", "General"}, {"ddl_HolidayGroup", "National"},
            {"ddl_LeaveGroup", "Teaching"}, {"ddl_ShiftEmp", "General"}, {"ddl_ShiftGroup", "Day"}, {"ddl_Branch", "Pune"},
            {"ddl_Country_Res", "India"}, {"ddl_State_Res", "Delhi"}, {"ddl_City_Res", "New Delhi"}, {"ddl_Country_Per", "India"}, {"ddl_State_Per", "Delhi"}, {"ddl_City_Per", "New Delhi"}}
        Dim dates As New Dictionary(Of String, Date) From {{"dtp_DOB", #5/4/1990#}, {"dtp_DOJ", #6/1/2015#}, {"dtp_DOC", #6/1/2016#}, {"dtp_Marriage", #2/3/2018#}}

        Dim frm As frm_EmployeeMaster = Form("NEW", 0)
        For Each kv In texts : Control(frm, kv.Key).Text = kv.Value : Next
        For Each kv In combos : CType(Control(frm, kv.Key), CustomComboBox).SelectedValue = kv.Value : Next
        For Each kv In dates : CType(Control(frm, kv.Key), DateTimePicker).Value = kv.Value : Next
        frm.chk_EmpActive.Checked = False
        Assert.Equal({"Save", "Save"}, Dialogs.Answer(Sub() frm.btn_Save.PerformClick()).ToArray())

        frm = Form("MODIFY", 1)
        For Each kv In texts : Assert.Equal(kv.Value, Control(frm, kv.Key).Text) : Next
        For Each kv In combos : Assert.Equal(kv.Value, Control(frm, kv.Key).Text) : Next
        For Each kv In dates : Assert.Equal(kv.Value, CType(Control(frm, kv.Key), DateTimePicker).Value.Date) : Next
        Assert.False(frm.chk_EmpActive.Checked)
        frm.txt_EmpLName.Text = "Sharma"
        Assert.Equal({"Update", "Update"}, Dialogs.Answer(Sub() frm.btn_Save.PerformClick()).ToArray())
        Assert.Equal({CObj("Sharma"), "asha@example.com", 2, 1, 0}, LeaveTests.Query(strCon, "select employee_lname, email, branch_id, leave_group, is_active from employees").Rows(0).ItemArray)
    End Sub

    <Fact>
    Public Sub Save_is_refused_without_a_first_name_for_a_code_in_use_and_for_joining_before_birth()
        Dim strCon As String = MasterDatabase(fixture)
        LeaveTests.Exec(strCon, EmployeeSql(1, "Asha", 1, "1900-01-01"))
        Dim Refused = Function(strCode As String, strName As String, dtBirth As Date) As String()
                          Dim frm As frm_EmployeeMaster = Form("NEW", 0)
                          frm.txt_EmpId.Text = strCode
                          frm.txt_CardNo.Text = "2002"
                          frm.txt_EmpFName.Text = strName
                          frm.ddl_Designation.SelectedValue = "Clerk"
                          frm.ddl_Department.SelectedValue = "Accounts"
                          frm.ddl_Grade.SelectedValue = "A"
                          frm.dtp_DOB.Value = dtBirth
                          frm.dtp_DOJ.Value = #6/1/2015#
                          Dim captions As List(Of String) = Dialogs.Answer(Sub() frm.btn_Save.PerformClick())
                          Assert.False(frm.IsDisposed)
                          frm.Dispose()
                          Return captions.ToArray()
                      End Function
        Assert.Equal({"First Name is Required"}, Refused("E2", "", #1/1/1900#))
        Assert.Equal({"Duplicate Employee Code"}, Refused("E1", "Ravi", #1/1/1900#))
        Assert.Equal({"Invalid Date of Joining"}, Refused("E2", "Ravi", #7/1/2015#))
        Assert.Equal(1, LeaveTests.Query(strCon, "select * from employees").Rows.Count)
    End Sub

    <Fact>
    Public Sub New_stops_at_the_licences_employee_count()
        Dim strCon As String = MasterDatabase(fixture)
        LeaveTests.Exec(strCon, EmployeeSql(1, "Asha", 1, "1900-01-01"))
        Dim intValid As Integer = m_Variable.intValid_Emp
        Try
            m_Variable.intValid_Emp = 1
            Using frm As New Form()
                Dim uc As New UserControlMain("EMPMST", "Employee Master")
                frm.Controls.Add(uc)
                Dialogs.Open(frm)
                Dim blnOpened As Boolean = False
                Assert.Equal({"Upgrade License"}, Dialogs.Answer(Sub() uc.btn_New.PerformClick(),
                                                                 Function(f)
                                                                     blnOpened = blnOpened Or (f.Name = "frm_EmployeeMaster" And f.Modal)
                                                                     Return False
                                                                 End Function).ToArray())
                Assert.False(blnOpened)
            End Using
        Finally
            m_Variable.intValid_Emp = intValid
        End Try
    End Sub

    <Fact>
    Public Sub Assign_gives_the_employee_a_leave_group_and_credits_its_leaves()
        Dim strCon As String = MasterDatabase(fixture)
        LeaveTests.Exec(strCon, EmployeeSql(1, "Asha", 1, "1900-01-01"), "update employees set leave_group=0")
        Dim frm As frm_EmployeeMaster = Form("ASSIGN", 1)
        Assert.False(frm.btn_Save.Enabled)
        frm.ddl_LeaveGroup.SelectedValue = "Teaching"
        Assert.Equal(New Date(Date.Today.Year, 1, 1), frm.dtp_ForYear.Value.Date)
        Assert.Equal({"Save"}, Dialogs.Answer(Sub() frm.btn_SaveLeave.PerformClick()).ToArray())
        Assert.Equal(1, CType(frm.dgv_LeaveDetail.DataSource, DataTable).Rows.Count)
        Assert.Equal(10.0, CDbl(frm.dgv_LeaveDetail("balance", 0).Value))
        frm.Dispose()
        Assert.Equal(1, LeaveTests.Query(strCon, "select leave_group from employees").Rows(0)(0))
        Assert.Equal({CObj(20), 10.0, 10.0}, LeaveTests.Query(strCon, "select leave_id, opening, balance from emp_leave where employee_id=1 and leave_group=1").Rows(0).ItemArray)
    End Sub

    ' A file dialog, once shown, given strFile and its Open clicked, again each second while it stays
    ' open; after 10 seconds Cancel, so the test fails rather than waits.
    Friend Shared Function Picking(ByVal strFile As String) As Func(Of Form, Boolean)
        Dim intTicks As Integer
        Return Function(f)
                   If f.GetType().Name <> "DialogForm" OrElse Not f.Visible Then Return False
                   intTicks += 1
                   If intTicks Mod 20 <> 1 AndAlso intTicks < 200 Then Return False
                   Dim cboName As ComboBox = f.Controls.OfType(Of ComboBox)().First(Function(c) c.DropDownStyle = ComboBoxStyle.DropDown)
                   Dim btnOk As Button = f.Controls.OfType(Of Button)().First(Function(c) c.Text = If(intTicks < 200, "Open", "Cancel"))
                   f.BeginInvoke(Sub()
                                     cboName.Text = strFile
                                     btnOk.PerformClick()
                                 End Sub)
                   Return intTicks >= 200
               End Function
    End Function

    ' A small picture file, and the link that asks for one clicked with it.
    Friend Shared Function Photo() As String
        Dim strFile As String = IO.Path.Combine(IO.Path.GetTempPath(), "photo-" & Guid.NewGuid().ToString("N") & ".png")
        Using bmp As New Bitmap(8, 8)
            bmp.SetPixel(1, 1, Color.Red)
            bmp.Save(strFile, Imaging.ImageFormat.Png)
        End Using
        Return strFile
    End Function

    Friend Shared Sub ClickLink(ByVal lnk As LinkLabel, ByVal strFile As String)
        Assert.Empty(Dialogs.Answer(Sub() GetType(LinkLabel).GetMethod("OnLinkClicked", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(lnk, {New LinkLabelLinkClickedEventArgs(lnk.Links(0))}),
                                    Picking(strFile)))
    End Sub

    <Fact>
    Public Sub Photo_chosen_in_Modify_is_kept_in_tbl_image_and_shown_again()
        Dim strCon As String = MasterDatabase(fixture)
        LeaveTests.Exec(strCon, EmployeeSql(1, "Asha", 1, "1900-01-01"))
        Dim strPhoto As String = Photo()
        Dim frm As frm_EmployeeMaster = Form("MODIFY", 1)
        Assert.Null(frm.pic_EmpImage.Image)
        ClickLink(frm.LinkLbl_EMPImage, strPhoto)
        Assert.NotNull(frm.pic_EmpImage.Image)
        Assert.Equal({"Update", "Update"}, Dialogs.Answer(Sub() frm.btn_Save.PerformClick()).ToArray())
        Assert.Equal(IO.File.ReadAllBytes(strPhoto), CType(LeaveTests.Query(strCon, "select img_data from tbl_image where emp_id=1 and img_tag='Employee_Photo'").Rows(0)(0), Byte()))
        frm = Form("VIEW", 1)
        Assert.NotNull(frm.pic_EmpImage.Image)
        frm.Dispose()
        IO.File.Delete(strPhoto)
    End Sub

    <Fact>
    Public Sub Delete_from_the_list_marks_the_employee_deleted_after_the_warning_and_the_list_drops_it()
        Dim strCon As String = MasterDatabase(fixture)
        LeaveTests.Exec(strCon, EmployeeSql(1, "Asha", 1, "1900-01-01"), EmployeeSql(2, "Ravi", 1, "1900-01-01"))
        Using frm As New Form()
            Dim uc As New UserControlMain("EMPMST", "Employee Master")
            frm.Controls.Add(uc)
            Dialogs.Open(frm)
            uc.DgvMain.CurrentCell = uc.DgvMain("Employee Name", 1)
            uc.DgvMain.CurrentCell = uc.DgvMain("Employee Name", 0)
            Assert.Equal("Asha Rao", uc.DgvMain.CurrentCell.Value.ToString)
            Assert.Equal({"Do you wish to proceed", "Delete"}, Dialogs.Answer(Sub() uc.btn_Delete.PerformClick()).ToArray())
            Assert.Equal(1, uc.DgvMain.RowCount)
            Assert.Equal("Ravi Rao", uc.DgvMain("Employee Name", 0).Value.ToString)
        End Using
        Assert.Equal({CObj(1), 1}, LeaveTests.Query(strCon, "select employee_id, del_by from employees where deleted=1").Rows(0).ItemArray)
    End Sub

    <Fact>
    Public Sub Qualifications_and_experience_are_added_kept_and_removed()
        Dim strCon As String = MasterDatabase(fixture)
        LeaveTests.Exec(strCon, EmployeeSql(1, "Asha", 1, "1900-01-01"),
                        "insert into emp_common_master (id,name,tag_type,disp_name,remarks) values (11,'B.Com','QUALIFICATION','B.Com','')",
                        "insert into emp_common_master (id,name,tag_type,disp_name,remarks) values (12,'M.Com','QUALIFICATION','M.Com','')")
        Dim frm As frm_EmployeeMaster = Page("MODIFY", 1, "tb_QualificationNExperience")
        For Each arrRow As Object() In {New Object() {11, "Delhi University"}, New Object() {12, "Pune University"}}
            frm.btn_NewQ.PerformClick()
            frm.dgv_Qualification.CurrentCell.Value = arrRow(0)
            frm.dgv_Qualification("college_name", frm.dgv_Qualification.CurrentRow.Index).Value = arrRow(1)
        Next
        frm.btn_NewQ.PerformClick()
        Assert.Equal({"Qualification is Required"}, Dialogs.Answer(Sub() frm.btn_SaveQ.PerformClick()).ToArray())
        Assert.Empty(Dialogs.Answer(Sub() frm.btn_RemoveQ.PerformClick()))
        Assert.Equal({"Save", "Save"}, Dialogs.Answer(Sub() frm.btn_SaveQ.PerformClick()).ToArray())
        For Each arrRow As Object() In {New Object() {"Infosys", 2.5}, New Object() {"Wipro", 1}}
            frm.btn_NewE.PerformClick()
            frm.dgv_Experience.CurrentCell.Value = arrRow(0)
            frm.dgv_Experience("total_exp", frm.dgv_Experience.CurrentRow.Index).Value = arrRow(1)
        Next
        Assert.Equal({"Save", "Save"}, Dialogs.Answer(Sub() frm.btn_SaveE.PerformClick()).ToArray())
        frm.Dispose()

        frm = Page("MODIFY", 1, "tb_QualificationNExperience")
        Assert.Equal({"B.Com", "M.Com"}, frm.dgv_Qualification.Rows.Cast(Of DataGridViewRow)().Select(Function(r) r.Cells("class_id").FormattedValue.ToString).ToArray())
        Assert.Equal(2.5, CDbl(frm.dgv_Experience("total_exp", 0).Value))
        frm.dgv_Experience.CurrentCell = frm.dgv_Experience("previous_company", 1)
        frm.dgv_Experience.CurrentCell = frm.dgv_Experience("previous_company", 0)
        Assert.Equal({"Delete", "Delete"}, Dialogs.Answer(Sub() frm.btn_RemoveE.PerformClick()).ToArray())
        Assert.Equal("Wipro", frm.dgv_Experience("previous_company", 0).Value.ToString)
        frm.Dispose()
        Assert.Equal({CObj(11), "Delhi University"}, LeaveTests.Query(strCon, "select class_id, college_name from qualification where employee_id=1 order by sno").Rows(0).ItemArray)
        Assert.Equal("Wipro", LeaveTests.Query(strCon, "select previous_company from experience").Rows.Cast(Of DataRow)().Single()(0))
    End Sub

    <Fact>
    Public Sub Earnings_and_deductions_entered_in_Modify_are_kept_as_the_monthly_rates()
        Dim strCon As String = MasterDatabase(fixture)
        LeaveTests.Exec(strCon, EmployeeSql(1, "Asha", 1, "1900-01-01"),
                        "insert into allowance_master (id,disp_pos,name,tag_type,calculation_base) values (1,1,'Basic','E','Month')",
                        "insert into allowance_master (id,disp_pos,name,tag_type,calculation_base) values (2,2,'Hra','E','Month')",
                        "insert into allowance_master (id,disp_pos,name,tag_type,calculation_base) values (6,6,'Advance','D','Month')")
        Dim frm As frm_EmployeeMaster = Page("MODIFY", 1, "tb_AlwDed")
        Assert.Equal(0, frm.dgv_Earning.RowCount)
        frm.btn_AlwModify.PerformClick()
        Assert.Equal({"Basic", "Hra"}, frm.dgv_Earning.Rows.Cast(Of DataGridViewRow)().Select(Function(r) r.Cells("alw_name").Value.ToString).ToArray())
        frm.dgv_Earning("alw_amount", 0).Value = 30000
        Assert.Equal({"Save", "Save"}, Dialogs.Answer(Sub() frm.btn_AlwSave.PerformClick()).ToArray())
        frm.btn_DedModify.PerformClick()
        frm.dgv_Deduction("alw_amount", 0).Value = 500
        Assert.Equal({"Save", "Save"}, Dialogs.Answer(Sub() frm.btnDedSave.PerformClick()).ToArray())
        frm.Dispose()

        frm = Page("MODIFY", 1, "tb_AlwDed")
        Assert.Equal(1, frm.dgv_Earning.RowCount)
        frm.btn_AlwModify.PerformClick()
        Assert.Equal({30000.0, 0.0}, frm.dgv_Earning.Rows.Cast(Of DataGridViewRow)().Select(Function(r) CDbl(r.Cells("alw_amount").Value)).ToArray())
        frm.Dispose()
        Dim dtMonth As Date = New Date(Date.Today.Year, Date.Today.Month, 1).AddMonths(-1)
        Dim dtRates As DataTable = LeaveTests.Query(strCon, "select month_date, employee_id, alw_id, alw_name, alw_nature, alw_amount from emp_allowance_tra order by alw_id")
        Assert.Equal({CObj(dtMonth), 1, 1, "Basic", "E", 30000.0}, dtRates.Rows(0).ItemArray)
        Assert.Equal({CObj(dtMonth), 1, 6, "Advance", "D", 500.0}, dtRates.Rows(1).ItemArray)
        Assert.Equal(2, dtRates.Rows.Count)
    End Sub

    <Fact>
    Public Sub Leave_calendar_shows_the_leaves_month_by_month()
        Dim strCon As String = MasterDatabase(fixture)
        LeaveTests.Exec(strCon, EmployeeSql(1, "Asha", 1, "1900-01-01"),
                        "insert into emp_leave_entry (id,employee_id,leave_group,leave_id,leave_from,leave_till,leave_status,taken,is_approved) values (1,1,1,20,'2024-03-04','2024-03-05','Full Day',2,'A')",
                        "insert into emp_leave_entry (id,employee_id,leave_group,leave_id,leave_from,leave_till,leave_status,taken,is_approved) values (2,1,1,20,'2024-04-02','2024-04-02','Full Day',1,'A')")
        Dim frm As frm_EmployeeMaster = Page("VIEW", 1, "tb_Leave")
        Assert.Null(frm.dgv_LeaveCalender.ContextMenuStrip)
        Dim Marked = Function() frm.dgv_LeaveCalender.Rows.Cast(Of DataGridViewRow)().SelectMany(Function(r) r.Cells.Cast(Of DataGridViewCell)()).
                         Select(Function(c) c.Value.ToString).Where(Function(s) s.Contains("-")).ToArray()
        frm.dtp_CalenderMonth.Value = #3/15/2024#
        Assert.Equal("4-Casual Leave", frm.dgv_LeaveCalender("Monday", 1).Value)
        Assert.Equal({"4-Casual Leave", "5-Casual Leave"}, Marked())
        frm.btn_NextMonth.PerformClick()
        Assert.Equal("2-Casual Leave", frm.dgv_LeaveCalender("Tuesday", 0).Value)
        Assert.Single(Marked())
        frm.btn_PreMonth.PerformClick()
        frm.btn_PreMonth.PerformClick()
        Assert.Empty(Marked())
        Assert.Equal("1", frm.dgv_LeaveCalender("Thursday", 0).Value)
        frm.Dispose()
    End Sub

    ' Leave Entry opened by a right-click on a day, its Save clicked, or its first entry of the year deleted.
    Private Shared Function LeaveEntry(ByVal blnDelete As Boolean) As Func(Of Form, Boolean)
        Return Function(f)
                   If Not blnDelete Then Return Dialogs.Click(f, "frmLevEntry", "btn_Save")
                   If f.Name <> "frmLevEntry" OrElse Not f.Visible Then Return False
                   Dim lev As frmLevEntry = CType(f, frmLevEntry)
                   f.BeginInvoke(New Action(Sub()
                                                lev.ddl_month.SelectedValue = "All"
                                                lev.dgv_LeaveTaken.CurrentCell = lev.dgv_LeaveTaken("leave_from", 0)
                                                lev.DeleteToolStripMenuItem.PerformClick()
                                                f.Close()
                                            End Sub))
                   Return True
               End Function
    End Function

    <Fact>
    Public Sub Leave_calendars_right_click_assigns_and_deletes_a_leave_or_on_duty_on_the_day_through_Leave_Entry()
        Dim strCon As String = MasterDatabase(fixture)
        LeaveTests.Exec(strCon, EmployeeSql(1, "Asha", 1, "1900-01-01"),
                        "insert into emp_common_master (id,name,tag_type,disp_name,remarks) values (30,'Principal','LEAVE_APPROVAL','Principal','')",
                        "insert into emp_common_master (id,name,tag_type,disp_name,remarks) values (1006,'On Duty','DAYSTATUS','OD','')")
        Dim frm As frm_EmployeeMaster = Page("MODIFY", 1, "tb_Leave")
        Assert.Equal({"Save"}, Dialogs.Answer(Sub() frm.btn_SaveLeave.PerformClick()).ToArray())
        frm.dtp_CalenderMonth.Value = New Date(Date.Today.Year, 1, 1)
        Dim dgv As CustomGridView.CustomGridView.CustomGridView = frm.dgv_LeaveCalender
        Dim strMonday As String = dgv("Monday", 1).Value.ToString
        dgv.CurrentCell = dgv("Monday", 1)
        Assert.Equal({"Save", "Save"}, Dialogs.Answer(Sub() frm.AssignShiftToolStripMenuItem.PerformClick(), LeaveEntry(False)).ToArray())
        dgv.CurrentCell = dgv("Tuesday", 1)
        Assert.Equal({"Save", "Save"}, Dialogs.Answer(Sub() frm.AssignOnDutyToolStripMenuItem.PerformClick(), LeaveEntry(False)).ToArray())
        Assert.Equal({strMonday & "-Casual Leave", (CInt(strMonday) + 1) & "-OD"}, {dgv("Monday", 1).Value, dgv("Tuesday", 1).Value})
        Assert.Equal(9.0, CDbl(frm.dgv_LeaveDetail("balance", 0).Value))
        dgv.CurrentCell = dgv("Monday", 1)
        Assert.Equal({"Delete Selected Record"}, Dialogs.Answer(Sub() frm.DeleteShiftToolStripMenuItem.PerformClick(), LeaveEntry(True)).ToArray())
        Assert.Equal(10.0, CDbl(frm.dgv_LeaveDetail("balance", 0).Value))
        dgv.CurrentCell = dgv("Tuesday", 1)
        Assert.Equal({"Delete Selected Record"}, Dialogs.Answer(Sub() frm.DeleteODToolStripMenuItem.PerformClick(), LeaveEntry(True)).ToArray())
        Assert.Equal({strMonday, CStr(CInt(strMonday) + 1)}, {dgv("Monday", 1).Value, dgv("Tuesday", 1).Value})
        frm.Dispose()
        Assert.Equal(0, LeaveTests.Query(strCon, "select * from emp_leave_entry").Rows.Count)
    End Sub

    <Fact>
    Public Sub Leave_Details_Modify_changes_the_openings_and_Save_keeps_them_less_what_was_taken()
        Dim strCon As String = MasterDatabase(fixture)
        LeaveTests.Exec(strCon, EmployeeSql(1, "Asha", 1, "1900-01-01"))
        Dim frm As frm_EmployeeMaster = Page("MODIFY", 1, "tb_Leave")
        Assert.Equal({"Save"}, Dialogs.Answer(Sub() frm.btn_SaveLeave.PerformClick()).ToArray())
        LeaveTests.Exec(strCon, "update emp_leave set balance=8")
        frm.btn_ModifyLeave.PerformClick()
        frm.dgv_LeaveDetail.CurrentCell = frm.dgv_LeaveDetail("opening", 0)
        Assert.True(frm.dgv_LeaveDetail.BeginEdit(True))
        frm.dgv_LeaveDetail.EditingControl.Text = "12"
        Assert.Equal({"Save", "Save"}, Dialogs.Answer(Sub() frm.btn_SaveLeave.PerformClick()).ToArray())
        Assert.Equal({10.0, 2.0}, {CDbl(frm.dgv_LeaveDetail("balance", 0).Value), CDbl(frm.dgv_LeaveDetail("taken", 0).Value)})
        Assert.True(frm.dgv_LeaveDetail.Columns("opening").ReadOnly)
        frm.Dispose()
        Assert.Equal({CObj(1), 20, 12.0, 10.0, New Date(Date.Today.Year, 1, 1)}, LeaveTests.Query(strCon, "select leave_group, leave_id, opening, balance, for_year from emp_leave").Rows.Cast(Of DataRow)().Single().ItemArray)
    End Sub

    <Fact>
    Public Sub Apply_Roster_puts_the_employee_on_the_roster_and_the_calendar_shows_its_shifts()
        Dim strCon As String = MasterDatabase(fixture)
        LeaveTests.Exec(strCon, EmployeeSql(1, "Asha", 1, "1900-01-01"),
                        "insert into roster_master (id,name,category_id,shift_grp_id,pattern_type,start_date,end_date) values (1,'March',1,5,'Daily','2024-03-01','2024-03-02')",
                        "insert into roster_tra (shift_id,roster_id,month_date,day_status,work_status) values (1,1,'2024-03-01',0,'Full Day')",
                        "insert into roster_tra (shift_id,roster_id,month_date,day_status,work_status) values (1,1,'2024-03-02',0,'Full Day')")
        Dim frm As frm_EmployeeMaster = Page("MODIFY", 1, "tb_Shift")
        frm.dtp_ShiftMonth.Value = #3/1/2024#
        Assert.Equal("1", frm.dgv_ShiftCalender("Friday", 0).Value)
        Assert.Equal({"Shift Roster is Required"}, Dialogs.Answer(Sub() frm.btn_Roster.PerformClick()).ToArray())
        frm.ddl_ShiftRoster.SelectedValue = "March"
        Assert.Equal({"Save", "Save"}, Dialogs.Answer(Sub() frm.btn_Roster.PerformClick()).ToArray())
        Assert.Equal({"1-GEN", "2-GEN"}, {frm.dgv_ShiftCalender("Friday", 0).Value, frm.dgv_ShiftCalender("Saturday", 0).Value})
        Assert.Equal({"Save", "Shift Roster"}, Dialogs.Answer(Sub() frm.btn_Roster.PerformClick()).ToArray())
        frm.btn_ShiftMonthNext.PerformClick()
        Assert.Equal("1", frm.dgv_ShiftCalender("Monday", 0).Value)
        frm.btn_ShiftMonthPre.PerformClick()
        Assert.Equal("1-GEN", frm.dgv_ShiftCalender("Friday", 0).Value)
        frm.Dispose()
        Assert.Equal(2, LeaveTests.Query(strCon, "select * from emp_shift_schedule where employee_id=1 and roster_id=1 and shift_id=1").Rows.Count)
        Assert.Equal(1, LeaveTests.Query(strCon, "select shift_roasterid from employees").Rows(0)(0))
    End Sub

    <Fact>
    Public Sub Change_Shift_puts_the_shift_picked_on_the_day_of_the_employees_schedule()
        Dim strCon As String = MasterDatabase(fixture)
        LeaveTests.Exec(strCon, EmployeeSql(1, "Asha", 1, "1900-01-01"),
                        "insert into shift_master (id,name,disp_name) values (2,'Night','NGT')",
                        "insert into roster_master (id,name,category_id,shift_grp_id,pattern_type,start_date,end_date) values (1,'March',1,5,'Daily','2024-03-01','2024-03-02')",
                        "insert into emp_shift_schedule (month_date,employee_id,roster_id,shift_id,curr_shift_id,pre_shift_id) values ('2024-03-01',1,1,1,1,1)",
                        "insert into emp_shift_schedule (month_date,employee_id,roster_id,shift_id,curr_shift_id,pre_shift_id) values ('2024-03-02',1,1,1,1,1)")
        Dim frm As frm_EmployeeMaster = Page("MODIFY", 1, "tb_Shift")
        frm.dtp_ShiftMonth.Value = #3/1/2024#
        frm.dgv_ShiftCalender.CurrentCell = frm.dgv_ShiftCalender("Saturday", 0)
        Dim Night As ToolStripItem = frm.ToolStripMenuItem1.DropDownItems.Cast(Of ToolStripItem)().Single(Function(i) i.Text = "Night")
        Assert.Equal({"Update"}, Dialogs.Answer(Sub() Night.PerformClick()).ToArray())
        Assert.Equal({"1-GEN", "2-NGT"}, {frm.dgv_ShiftCalender("Friday", 0).Value, frm.dgv_ShiftCalender("Saturday", 0).Value})
        frm.Dispose()
        Assert.Equal({CObj(1), 2}, LeaveTests.Query(strCon, "select curr_shift_id from emp_shift_schedule order by month_date").Rows.Cast(Of DataRow)().Select(Function(r) r(0)).ToArray())
        ' Processing gives him that shift on that day.
        Dim dtEmp As New DataTable
        dtEmp.Columns.Add("employee_id", GetType(Integer))
        dtEmp.Rows.Add(1)
        ModGeneral.CraeteStaticBulk_EmpTable(dtEmp, "SQL")
        Using master As New TORMENEXCommonMaster(strCon, "ATTENDANCE_PROCESS_ALL", "SQL", 1)
            Dim dtDays As DataTable = master.Execute_StoredProcedure(m_Variable.strstaticTable, #3/1/2024#, #3/2/2024#, 0, "SQL", 0, "").Tables("Attendance_info")
            Assert.Equal({1, 2}, dtDays.Select("", "Att_month").Select(Function(r) CInt(r("shift_id"))).ToArray())
        End Using
    End Sub
End Class
