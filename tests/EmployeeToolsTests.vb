Imports System.IO
Imports Ixdador

''' <summary>
''' The utilities on employees: Import Employee (frmImportEmp), Bulk Update (frm_BulkUpdateEmp) and the punch copy
''' into tbl_espalier (frm_Espalier_DailyInOut).
''' </summary>
<Collection("SqlServer")>
Public Class EmployeeToolsTests
    Private ReadOnly fixture As SqlServerFixture

    Public Sub New(ByVal fixture As SqlServerFixture)
        Me.fixture = fixture
    End Sub

    <Fact>
    Public Sub Import_saves_the_good_rows_and_lists_the_refused_ones_with_the_reason()
        Dim strCon As String = EmployeeMasterTests.MasterDatabase(fixture)
        LeaveTests.Exec(strCon, EmployeeMasterTests.EmployeeSql(1, "Asha", 1, "1900-01-01"))
        Dim strFile As String = Path.GetTempFileName()
        File.WriteAllLines(strFile, {
            "Company,Employee Code,Card No,Machine No,First Name,Last Name,Birth Date,Join Date,Employment Type,Confirm Date,Branch,Department,Designation,Grade,Gender",
            "City College,E10,2010,1,Meena,Das,1991-02-03,2019-04-01,Permanent,,Delhi,Accounts,Clerk,A,Female",
            "City College,E11,2011,1,Karan,Das,1992-02-03,2019-04-01,,,Mumbai,Library,Librarian,B,Male",
            "City College,E12,2012,1,Sunil,Roy,,,,,Pune,Accounts,Clerk,A,Male",
            "City College,E1,2013,1,Tara,Roy,1993-02-03,2020-04-01,,,Delhi,Accounts,Clerk,A,Female",
            "City College,E14,2014,1,Hari,Roy,1993-02-30,2020-04-01,,,Delhi,Accounts,Clerk,A,Male"})
        Dim frm As New frmImportEmp("SQL")
        Dialogs.Open(frm)
        frm.Read_File(strFile)
        File.Delete(strFile)
        Assert.Equal(5, frm.dgv_Import.RowCount)
        Assert.Equal({"Import Employee"}, Dialogs.Answer(Sub() frm.btn_Import.PerformClick()).ToArray())
        Assert.Equal(2, frm.dgv_Import.RowCount)
        Assert.Equal("Employee Code already exists", frm.dgv_Import("Failure_Reason", 1).Value)
        Assert.Equal("Invalid Birth Date (yyyy-MM-dd)", frm.dgv_Import("Failure_Reason", 0).Value)
        frm.Dispose()

        Dim dtEmp As DataTable = LeaveTests.Query(strCon, "select a.employee_code, b.name, c.name, a.birth_date, a.gender from employees a inner join branch_master b on a.branch_id=b.id " &
                                                  "inner join emp_common_master c on a.department_id=c.id order by a.employee_code")
        Assert.Equal({"E1", "E10", "E11", "E12"}, dtEmp.AsEnumerable().Select(Function(r) r(0).ToString).ToArray())
        Assert.Equal({CObj("E10"), "Delhi", "Accounts", #2/3/1991#, "Female"}, dtEmp.Rows(1).ItemArray)
        Assert.Equal({CObj("E11"), "Mumbai", "Library"}, dtEmp.Rows(2).ItemArray.Take(3).ToArray())
        Assert.Equal({CObj("E12"), "Pune", "Accounts", #1/1/1900#, "Male"}, dtEmp.Rows(3).ItemArray)
    End Sub

    <Fact>
    Public Sub Bulk_update_sets_the_field_for_the_ticked_employees_of_the_filter()
        Dim strCon As String = EmployeeMasterTests.MasterDatabase(fixture)
        LeaveTests.Exec(strCon, EmployeeMasterTests.EmployeeSql(1, "Asha", 1, "1900-01-01"), EmployeeMasterTests.EmployeeSql(2, "Ravi", 2, "1900-01-01"),
                        EmployeeMasterTests.EmployeeSql(3, "Gita", 1, "1900-01-01"))
        Dim frm As New frm_BulkUpdateEmp("BULKUPDATE", "Bulk Update Employee's Information", "SQL")
        Dialogs.Open(frm)
        Assert.Equal(3, frm.dgv_Employee.RowCount)
        frm.ddl_Branch.SelectedValue = "Delhi"
        Assert.Equal(2, frm.dgv_Employee.RowCount)
        frm.chk_AllEmp.Checked = True
        frm.ddl_Field.SelectedValue = "Department"
        frm.ddl_Value.SelectedValue = "Sales"
        Assert.Equal({"Update", "Update"}, Dialogs.Answer(Sub() frm.btn_Update.PerformClick()).ToArray())
        Assert.Equal("Sales", frm.dgv_Employee("Department", 0).Value)
        frm.ddl_Field.SelectedValue = "Joining Date"
        frm.ddl_Value.Text = "31/02/2021"
        Assert.Equal({"Invalid Date"}, Dialogs.Answer(Sub() frm.btn_Update.PerformClick()).ToArray())
        frm.Dispose()
        Assert.Equal({"Sales", "Accounts", "Sales"}, LeaveTests.Query(strCon, "select c.name from employees a inner join emp_common_master c on a.department_id=c.id order by a.employee_id") _
                     .AsEnumerable().Select(Function(r) r(0).ToString).ToArray())
    End Sub

    <Fact>
    Public Sub Espalier_copies_the_ticked_employees_punches_of_the_range_once()
        Dim strCon As String = EmployeeMasterTests.MasterDatabase(fixture)
        Dim Punch = Function(intId As Integer, strTime As String) "insert into Tran_DeviceAttRec (Punch_month,Emp_id,Card_Number,Att_PunchDownDate,Att_PunchRecDate,Punch_RawDate,Dev_Id,comp_id,tag_type) " &
                                                                 "values ('2024-03-01'," & intId & ",'10" & intId & "','" & strTime & "','" & strTime & "','" & strTime & "','D1',1,'EMPLOYEE')"
        LeaveTests.Exec(strCon, EmployeeMasterTests.EmployeeSql(1, "Asha", 1, "1900-01-01"), EmployeeMasterTests.EmployeeSql(2, "Ravi", 1, "1900-01-01"),
                        Punch(1, "2024-03-04 09:00"), Punch(1, "2024-03-04 18:00"), Punch(1, "2024-04-02 09:00"), Punch(2, "2024-03-04 09:05"))
        Dim frm As New frm_Espalier_DailyInOut("ESPALIER", "Espalier Daily In Out", "SQL")
        Dialogs.Open(frm)
        frm.dtp_From.Value = #3/10/2024#
        frm.dtp_Till.Value = #3/5/2024#
        Assert.Equal({"Invalid Period Selection"}, Dialogs.Answer(Sub() frm.btn_Generate.PerformClick()).ToArray())
        frm.dtp_From.Value = #3/1/2024#
        frm.dtp_Till.Value = #3/31/2024#
        For intRow As Integer = 0 To frm.dgv_EmpList.RowCount - 1
            frm.dgv_EmpList("chk", intRow).Value = 0
        Next
        Assert.Equal({"Require"}, Dialogs.Answer(Sub() frm.btn_Generate.PerformClick()).ToArray())
        frm.dgv_EmpList("chk", frm.dgv_EmpList.Rows.Cast(Of DataGridViewRow)().First(Function(r) CInt(r.Cells("employee_id").Value) = 1).Index).Value = 1
        For intSave As Integer = 1 To 2
            Assert.Empty(Dialogs.Answer(Sub() frm.btn_Generate.PerformClick()))
            Assert.Equal({"101", "101"}, frm.dgv_spalier.Rows.Cast(Of DataGridViewRow)().Select(Function(r) r.Cells("UserId").Value.ToString).ToArray())
            Assert.True(frm.btn_Save.Enabled AndAlso Not frm.btn_Generate.Enabled AndAlso frm.btn_Exit.Text = "Cancel")
            Assert.Equal({"Save"}, Dialogs.Answer(Sub() frm.btn_Save.PerformClick()).ToArray())
            Assert.True(frm.btn_Generate.Enabled AndAlso Not frm.btn_Save.Enabled AndAlso frm.btn_Exit.Text = "Exit")
        Next
        frm.Dispose()
        Assert.Equal({"101 04/03/2024 09:00", "101 04/03/2024 18:00"}, LeaveTests.Query(strCon, "select UserId, LogDate from tbl_espalier order by LogDate") _
                     .AsEnumerable().Select(Function(r) r(0).ToString & " " & CDate(r(1)).ToString("dd/MM/yyyy HH:mm")).ToArray())
    End Sub
End Class
