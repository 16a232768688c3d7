Imports System.Data.SqlClient
Imports BCLEFM

''' <summary>
''' TORMENEXCommonMaster.GetMaster on a database made from the program's scripts.
''' </summary>
<Collection("SqlServer")>
Public Class GetMasterTests
    Private ReadOnly fixture As SqlServerFixture

    Public Sub New(ByVal fixture As SqlServerFixture)
        Me.fixture = fixture
    End Sub

    Private Shared Sub Exec(ByVal strConString As String, ByVal ParamArray statements() As String)
        Using con As New SqlConnection(strConString)
            con.Open()
            For Each strSql As String In statements
                Using cmd As New SqlCommand(strSql, con)
                    cmd.ExecuteNonQuery()
                End Using
            Next
        End Using
    End Sub

    Private Shared Function GetMaster(ByVal strConString As String, ByVal strTag As String, ByVal intId As Integer, Optional ByVal intUser As Integer = 1) As DataTable
        Using master As New TORMENEXCommonMaster(strConString, strTag, "SQL", intUser)
            Return master.GetMaster(intId, "SQL").Tables("Master_info")
        End Using
    End Function

    ' An employee in branch 1 and one in branch 2, with their lookups.
    Private Function EmployeeDatabase() As String
        Dim strCon As String = fixture.NewDatabase()
        Exec(strCon,
             "insert into branch_master (id,name) values (1,'Delhi')",
             "insert into branch_master (id,name) values (2,'Pune')",
             "insert into emp_common_master (id,name,tag_type,disp_name,remarks) values (1,'Accounts','DEPARTMENT','Acc','main')",
             "insert into emp_common_master (id,name,tag_type,disp_name,remarks) values (2,'Clerk','DESIGNATION','Clk','')",
             "insert into category_master_tra (id,name,applicable_date,rule_id,disp_pos,applied,rule_name) values (1,'Staff','2024-01-01',1,1,0,'Duplicate Check Minute')",
             "insert into category_master_tra (id,name,applicable_date,rule_id,disp_pos,applied,rule_name) values (1,'Staff','2024-01-01',2,2,0,'Late Minute')",
             "insert into employees (employee_id,employee_code,employee_fname,employee_lname,gender,comp_id,branch_id,department_id,designation_id,category_id,birth_date,join_date,left_date,card_no,is_active) " &
                 "values (7,'7','Asha','Rao','Female',1,1,1,2,1,'1990-05-04','2020-02-01','1900-01-01','1007',1)",
             "insert into employees (employee_id,employee_code,employee_fname,employee_lname,gender,comp_id,branch_id,department_id,designation_id,category_id,birth_date,join_date,left_date,card_no,is_active) " &
                 "values (12,'12','Ravi','Das','Male',1,2,1,2,1,'1985-01-09','2019-07-15','2023-03-31','1012',0)")
        Return strCon
    End Function

    <Fact>
    Public Sub Lookup_lists_the_rows_of_its_own_kind_only()
        Dim strCon As String = fixture.NewDatabase()
        Exec(strCon,
             "insert into emp_common_master (id,name,tag_type,disp_name,remarks) values (1,'Accounts','DEPARTMENT','Acc','main')",
             "insert into emp_common_master (id,name,tag_type,disp_name,remarks) values (2,'Clerk','DESIGNATION','Clk','')")

        Dim dt As DataTable = GetMaster(strCon, "DEPARTMENT", 0)

        Assert.Equal(1, dt.Rows.Count)
        Assert.Equal(1, CInt(dt.Rows(0)("id")))
        Assert.Equal("Accounts", dt.Rows(0)("name"))
        Assert.Equal("Acc", dt.Rows(0)("disp_name"))
        Assert.Equal("main", dt.Rows(0)("remarks"))
    End Sub

    <Fact>
    Public Sub Employee_list_joins_names_once_per_employee_and_the_id_narrows_it_to_a_branch()
        Dim strCon As String = EmployeeDatabase()

        Dim dt As DataTable = GetMaster(strCon, "EMPMST", 0)
        Assert.Equal(New Integer() {7, 12}, dt.AsEnumerable().Select(Function(r) CInt(r("employee_id"))).ToArray())
        Dim asha As DataRow = dt.Rows(0)
        Assert.Equal("Asha Rao", asha("Employee Name"))
        Assert.Equal("Delhi", asha("Branch"))
        Assert.Equal("Accounts", asha("Department"))
        Assert.Equal("Clerk", asha("Designation"))
        Assert.Equal("Staff", asha("Category"))
        Assert.Equal("04/05/1990", asha("Birth Date"))
        ' The screen's Working/Left filter compares this text.
        dt.DefaultView.RowFilter = "employee_id>0 and ([Left Date]='01/01/1900')"
        Assert.Equal(1, dt.DefaultView.Count)

        Dim dtPune As DataTable = GetMaster(strCon, "EMPMST", 2)
        Assert.Equal(1, dtPune.Rows.Count)
        Assert.Equal(12, CInt(dtPune.Rows(0)("employee_id")))
    End Sub

    <Fact>
    Public Sub Other_users_see_only_employees_of_every_master_they_are_granted()
        Dim strCon As String = EmployeeDatabase()
        Exec(strCon,
             "insert into user_app_permission (userid,master_id,master_tag) values (2,1,'company')",
             "insert into user_app_permission (userid,master_id,master_tag) values (2,1,'branch')",
             "insert into user_app_permission (userid,master_id,master_tag) values (2,1,'department')",
             "insert into user_app_permission (userid,master_id,master_tag) values (2,2,'designation')",
             "insert into user_app_permission (userid,master_id,master_tag) values (2,1,'CATEGORY')",
             "insert into user_app_permission (userid,master_id,master_tag) values (3,1,'branch')")

        Dim dt As DataTable = GetMaster(strCon, "EMPMST", 0, 2)
        Assert.Equal(1, dt.Rows.Count)
        Assert.Equal(7, CInt(dt.Rows(0)("employee_id")))
        ' A branch alone is not enough.
        Assert.Equal(0, GetMaster(strCon, "EMPMST", 0, 3).Rows.Count)
    End Sub

    <Fact>
    Public Sub Sections_are_the_rows_under_the_given_class()
        Dim strCon As String = fixture.NewDatabase()
        Exec(strCon,
             "insert into class_master (id,class_name,disp_name,section_name,tot_student,order_no,seniority,parent_id) values (1,'BSc','BSc','',60,0,1,0)",
             "insert into class_master (id,class_name,disp_name,section_name,tot_student,order_no,seniority,parent_id) values (2,'BSc','BSc-A','A',30,2,2,1)",
             "insert into class_master (id,class_name,disp_name,section_name,tot_student,order_no,seniority,parent_id) values (3,'BSc','BSc-B','B',30,1,3,1)",
             "insert into class_master (id,class_name,disp_name,section_name,tot_student,order_no,seniority,parent_id) values (4,'BA','BA-A','A',40,1,4,9)")

        Dim dt As DataTable = GetMaster(strCon, "GET_SECTION", 1)

        Assert.Equal(New String() {"B", "A"}, dt.AsEnumerable().Select(Function(r) CStr(r("section_name"))).ToArray())
        Assert.Equal(30, CInt(dt.Rows(0)("tot_student")))
        Assert.Equal(1, CInt(dt.Rows(0)("parent_id")))
    End Sub

    <Fact>
    Public Sub Seeded_release_matches_the_program_version_that_Time_checks()
        Dim dt As DataTable = GetMaster(fixture.NewDatabase(), "RELEASE", 0)

        Assert.Equal(1, dt.Rows.Count)
        Assert.True(CInt(dt.Rows(0)("rel_id")) >= 4)
        Assert.Equal("1.0.0.0", dt.Rows(0)("rel_version").ToString.Trim & ".0")
    End Sub
End Class
