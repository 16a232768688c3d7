Imports System.Data.SqlClient
Imports BCLEFM
Imports Ixdador

''' <summary>
''' The employee master in New mode, on a database made from the program's scripts.
''' </summary>
<Collection("SqlServer")>
Public Class EmployeeMasterTests
    Private ReadOnly fixture As SqlServerFixture

    Public Sub New(ByVal fixture As SqlServerFixture)
        Me.fixture = fixture
    End Sub

    ' A company, branch, department, designation, grade and employee group to choose from.
    Private Function MasterDatabase() As String
        Dim strCon As String = fixture.NewDatabase()
        Using con As New SqlConnection(strCon)
            con.Open()
            For Each strSql As String In {
                    "insert into school_master (id,code,school_nm) values (1,'C1','City College')",
                    "insert into branch_master (id,name) values (1,'Delhi')",
                    "insert into emp_common_master (id,name,tag_type,disp_name,remarks) values (1,'Accounts','DEPARTMENT','Acc','')",
                    "insert into emp_common_master (id,name,tag_type,disp_name,remarks) values (2,'Clerk','DESIGNATION','Clk','')",
                    "insert into emp_common_master (id,name,tag_type,disp_name,remarks) values (3,'A','GRADE','A','')",
                    "insert into category_master_tra (id,name,applicable_date,rule_id,disp_pos,applied,rule_name) values (1,'Staff','2024-01-01',1,1,0,'Late Minute')"}
                Using cmd As New SqlCommand(strSql, con)
                    cmd.ExecuteNonQuery()
                End Using
            Next
        End Using
        m_Variable.G_ConString = strCon
        m_Variable.intGlobalUserID = 1
        Return strCon
    End Function

    ' Fills the record a new employee needs; company, branch, gender and group start on their first entry.
    Private Shared Sub FillRecord(ByVal frm As frm_EmployeeMaster, ByVal strFirstName As String)
        frm.txt_EmpId.Text = "E7"
        frm.txt_CardNo.Text = "1007"
        frm.txt_EmpFName.Text = strFirstName
        frm.txt_EmpLName.Text = "Rao"
        frm.ddl_Designation.SelectedValue = "Clerk"
        frm.ddl_Department.SelectedValue = "Accounts"
        frm.ddl_Grade.SelectedValue = "A"
    End Sub

    ' Clicks Save, answering Yes to every message box it shows; returns their captions.
    Private Shared Function ClickSave(ByVal frm As frm_EmployeeMaster) As List(Of String)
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
            frm.btn_Save.PerformClick()
            tmr.Stop()
        End Using
        Return captions
    End Function

    Private Shared Function Employees(ByVal strCon As String) As DataTable
        Using master As New TORMENEXCommonMaster(strCon, "EMPMST", "SQL", 1)
            Return master.GetMaster(0, "SQL").Tables("Master_info")
        End Using
    End Function

    <Fact>
    Public Sub New_employee_is_saved_and_listed_by_GetMaster()
        Dim strCon As String = MasterDatabase()
        Dim frm As New frm_EmployeeMaster("NEW", New DataTable, 0, "", "SQL")
        frm.Show()
        Application.DoEvents()
        FillRecord(frm, "Asha")

        Assert.Equal({"Save", "Save"}, ClickSave(frm).ToArray())

        Assert.True(frm.IsDisposed)
        Dim dt As DataTable = Employees(strCon)
        Assert.Equal(1, dt.Rows.Count)
        Assert.Equal("E7", dt.Rows(0)("Employee Code"))
        Assert.Equal("1007", dt.Rows(0)("Card No"))
        Assert.Equal("Asha Rao", dt.Rows(0)("Employee Name"))
        Assert.Equal("Delhi", dt.Rows(0)("Branch"))
        Assert.Equal("Accounts", dt.Rows(0)("Department"))
        Assert.Equal("Clerk", dt.Rows(0)("Designation"))
        Assert.Equal("Staff", dt.Rows(0)("Category"))
        Assert.Equal("Male", dt.Rows(0)("EMP Gender"))
        Assert.Equal("01/01/1900", dt.Rows(0)("Left Date"))
    End Sub

    <Fact>
    Public Sub New_employee_without_first_name_is_refused()
        Dim strCon As String = MasterDatabase()
        Dim frm As New frm_EmployeeMaster("NEW", New DataTable, 0, "", "SQL")
        frm.Show()
        Application.DoEvents()
        FillRecord(frm, "")

        Assert.Equal({"First Name is Required"}, ClickSave(frm).ToArray())

        Assert.False(frm.IsDisposed)
        Assert.Equal(0, Employees(strCon).Rows.Count)
        frm.Dispose()
    End Sub
End Class
