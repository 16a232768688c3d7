Imports System.Data.SqlClient
Imports BCLEFM
Imports Ixdador

''' <summary>
''' Leave: the leave group, its processing (frmLeaveProcess), leave and on-duty entry, on a database made
''' from the program's scripts with a company, a branch, two leave types, an approver and two employees.
''' </summary>
<Collection("SqlServer")>
Public Class LeaveTests
    Private ReadOnly fixture As SqlServerFixture
    ' The leave year the tests work in: the current one, from 1 January.
    Private ReadOnly dtYear As New Date(Date.Today.Year, 1, 1)

    Public Sub New(ByVal fixture As SqlServerFixture)
        Me.fixture = fixture
    End Sub

    ' With blnGroup, leave group 1 "Teaching" (CL 10 days, 2 carried forward at most; EL 5) holds both employees.
    Private Function LeaveDatabase(ByVal blnGroup As Boolean) As String
        Dim strCon As String = fixture.NewDatabase()
        Dim lst As New List(Of String) From {
            "insert into school_master (id,code,school_nm) values (1,'C1','City College')",
            "insert into branch_master (id,name) values (1,'Delhi')",
            "insert into emp_common_master (id,name,tag_type,disp_name,remarks) values (1,'Accounts','DEPARTMENT','Acc','')",
            "insert into emp_common_master (id,name,tag_type,disp_name,remarks) values (2,'Clerk','DESIGNATION','Clk','')",
            "insert into emp_common_master (id,name,tag_type,disp_name,remarks) values (20,'Casual Leave','LEAVETYPE','CL','')",
            "insert into emp_common_master (id,name,tag_type,disp_name,remarks) values (21,'Earned Leave','LEAVETYPE','EL','')",
            "insert into emp_common_master (id,name,tag_type,disp_name,remarks) values (30,'Principal','LEAVE_APPROVAL','Principal','')",
            "insert into category_master_tra (id,name,applicable_date,rule_id,disp_pos,applied,rule_name,first_weekly_off) values (1,'Staff','2020-01-01',1,1,0,'Late Minute','Sunday')"}
        For intEmp As Integer = 1 To 2
            lst.Add("insert into employees (employee_id,employee_code,card_no,employee_fname,employee_lname,comp_id,branch_id,department_id,designation_id,grade_id,category_id," &
                    "gender,birth_date,join_date,left_date,leave_group,deleted) values (" & intEmp & ",'E" & intEmp & "','10" & intEmp & "','" & {"Asha", "Ravi"}(intEmp - 1) &
                    "','Rao',1,1,1,2,0,1,'Male','1990-01-01','2020-01-01','1900-01-01'," & If(blnGroup, 1, 0) & ",0)")
        Next
        If blnGroup Then
            lst.Add("insert into leavegroup_master (id,leave_id,group_name,total_alwd,start_month,carry_forward_alwd,max_carry_forward,negative_alwd,remarks,year_start_month) " &
                    "values (1,20,'Teaching',10,'" & dtYear.ToString("yyyyMMdd") & "','Yes',2,'No','','" & dtYear.ToString("yyyyMMdd") & "')")
            lst.Add("insert into leavegroup_master (id,leave_id,group_name,total_alwd,start_month,carry_forward_alwd,max_carry_forward,negative_alwd,remarks,year_start_month) " &
                    "values (1,21,'Teaching',5,'" & dtYear.ToString("yyyyMMdd") & "','No',0,'No','','" & dtYear.ToString("yyyyMMdd") & "')")
        End If
        Exec(strCon, lst.ToArray())
        m_Variable.G_ConString = strCon
        m_Variable.blnSqlServer = True
        m_Variable.intGlobalUserID = 1
        Return strCon
    End Function

    Friend Shared Sub Exec(ByVal strCon As String, ByVal ParamArray strSql() As String)
        Using con As New SqlConnection(strCon)
            con.Open()
            For Each strOne As String In strSql
                Using cmd As New SqlCommand(strOne, con)
                    cmd.ExecuteNonQuery()
                End Using
            Next
        End Using
    End Sub

    Friend Shared Function Query(ByVal strCon As String, ByVal strSql As String) As DataTable
        Dim dt As New DataTable
        Using da As New SqlDataAdapter(strSql, strCon)
            da.Fill(dt)
        End Using
        Return dt
    End Function

    ' Credits group 1 to both employees for this year, as the leave group's Apply does.
    Private Shared Sub ApplyGroup(ByVal dtStart As Date)
        Using master As New TORMENEXCommonMaster(m_Variable.G_ConString, "LEAVEGROUP", "SQL", 1)
            For intEmp As Integer = 1 To 2
                master.DML_Punch(intEmp.ToString, dtStart, dtStart.AddYears(1).AddDays(-1), "SQL", 1)
            Next
        End Using
    End Sub

    ' The employee's row of the Leave Entry list, as the list hands it to frmLevEntry.
    Private Shared Function LeaveEntryRow(ByVal intEmp As Integer) As DataTable
        Using master As New TORMENEXCommonMaster(m_Variable.G_ConString, "LEAVE_ENTRY_GROUP", "SQL", 1)
            Dim dt As DataTable = master.GetMasterById(1, New Date(Date.Today.Year, 1, 1), "SQL").Tables("Master_info")
            dt.DefaultView.RowFilter = "employee_id=" & intEmp
            Return dt.DefaultView.ToTable
        End Using
    End Function

    ' A working day (Monday) of this leave year, n weeks into it and before today where the year allows.
    Private Function Monday(ByVal intWeek As Integer) As Date
        Dim dt As Date = dtYear.AddDays(7 * intWeek)
        While dt.DayOfWeek <> DayOfWeek.Monday
            dt = dt.AddDays(1)
        End While
        Return dt
    End Function

    ' Fills and saves a leave (or on-duty) entry of employee 1, answering Yes to every message; returns the captions.
    Private Function SaveEntry(ByVal strKind As String, ByVal dtFrom As Date, ByVal dtTo As Date, ByVal strLeave As String) As List(Of String)
        Dim frm As New frmLevEntry("NEW", "Employee Leave Assignment", 1, LeaveEntryRow(1), strKind, Date.Now, Date.Now, "", 0, "SQL")
        Dialogs.Open(frm)
        frm.ddl_Duration.SelectedValue = "Full Day"
        frm.dtpFrom.Value = dtFrom
        frm.dtpTo.Value = dtTo
        If strLeave <> "" Then frm.ddl_LeaveType.SelectedValue = strLeave
        frm.ddl_ApprovedBy.SelectedValue = "Principal"
        Dim captions As List(Of String) = Dialogs.Answer(Sub() frm.btn_Save.PerformClick())
        If Not frm.IsDisposed Then frm.Dispose()
        Return captions
    End Function

    <Fact>
    Public Sub Leave_group_is_saved_and_its_Apply_credits_the_leaves_to_its_employees()
        Dim strCon As String = LeaveDatabase(False)
        Exec(strCon, "update employees set leave_group=1")
        Dim frm As New frm_LeaveGroup("NEW", "Leave Group Creation", 0, New DataTable, "", "SQL")
        Dialogs.Open(frm)
        frm.txt_LeaveGroup.Text = "Teaching"
        frm.dtp_YearFrom.Value = dtYear
        ' CL is ticked as a click does it under Mono (the tick is committed as the cell is left), which
        ' opens its row for the allowances.
        Dim dgv As DataGridView = frm.dgv_LeaveList
        Dim intRow As Integer = dgv.Rows.Cast(Of DataGridViewRow)().First(Function(r) r.Cells("leave_type").Value.ToString = "CL").Index
        dgv.CurrentCell = dgv("total_alwd", intRow)
        Assert.False(dgv.BeginEdit(True))
        dgv.CurrentCell = dgv("chk", intRow)
        GetType(DataGridViewCell).GetMethod("OnContentClick", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic) _
            .Invoke(dgv.CurrentCell, {New DataGridViewCellEventArgs(dgv.CurrentCell.ColumnIndex, intRow)})
        dgv.EndEdit()
        dgv.CurrentCell = dgv("total_alwd", intRow)
        Assert.True(dgv.BeginEdit(True))
        dgv.EndEdit()
        Dim dr As DataRow = CType(dgv.DataSource, DataTable).Rows(intRow)
        Assert.Equal(1, CInt(dr("chk")))
        dr("total_alwd") = 10 : dr("negative_alwd") = "No" : dr("carry_forward_alwd") = "Yes" : dr("max_carry_forward") = 2
        Assert.Equal({"Save", "Save"}, Dialogs.Answer(Sub() frm.btn_Save.PerformClick()).ToArray())
        Dim dtGroup As DataTable = Query(strCon, "select id, leave_id, group_name, total_alwd, start_month, carry_forward_alwd, max_carry_forward from leavegroup_master")
        Assert.Equal(1, dtGroup.Rows.Count)
        Assert.Equal({CObj(1), 20, "Teaching", 10.0, dtYear, "Yes", 2.0}, dtGroup.Rows(0).ItemArray)
        Assert.Equal(2, Query(strCon, "select * from leavegroup_master_rules where leave_group=1").Rows.Count)

        ' View, then Apply: both employees of the group get the leave for the year.
        Dim dtList As DataTable
        Using master As New TORMENEXCommonMaster(strCon, "LEAVEGROUP", "SQL", 1)
            dtList = master.GetMaster(0, "SQL").Tables("Master_info")
        End Using
        Dim frmView As New frm_LeaveGroup("VIEW", "Leave Group Master", 1, dtList, "", "SQL")
        Dialogs.Open(frmView)
        Dim captions As List(Of String) = Dialogs.Answer(Sub() frmView.btn_Apply.PerformClick(),
                                                         Function(f) Dialogs.Click(f, "frmLeaveProcess", "btn_Process"))
        frmView.Dispose()
        Assert.Equal({"Leave Process"}, captions.ToArray())
        Dim dtLeave As DataTable = Query(strCon, "select employee_id, leave_group, leave_id, opening, balance, for_year from emp_leave order by employee_id")
        Assert.Equal(2, dtLeave.Rows.Count)
        Assert.Equal({CObj(1), 1, 20, 10.0, 10.0, dtYear}, dtLeave.Rows(0).ItemArray)
        Assert.Equal(2, dtLeave.Rows(1)("employee_id"))
    End Sub

    ' Saving a group's month again, on a machine that writes dates day first, replaces its two rule rows; the
    ' recalculation asked for then takes the employees whose period starts on the 31st, whatever the month.
    <Fact>
    Public Sub Leave_group_saved_again_replaces_its_rules_and_recalculates_its_employees()
        Dim strCon As String = LeaveDatabase(False)
        Dim strMarch As String = dtYear.AddMonths(2).ToString("yyyyMMdd")
        Exec(strCon, "update employees set leave_group=1", "update category_master_tra set att_start_date='2020-01-31'",
             "insert into leavegroup_master (id,leave_id,group_name,total_alwd,start_month,carry_forward_alwd,max_carry_forward,negative_alwd,remarks,year_start_month) " &
             "values (1,20,'Teaching',10,'" & strMarch & "','No',0,'No','','" & dtYear.ToString("yyyyMMdd") & "')",
             "insert into leavegroup_master_rules (rule_id,applied,leave_group,applicable_date,leave_id,time_value,rule_name) values (1,1,1,'" & strMarch & "',20,0,'Late')",
             "insert into leavegroup_master_rules (rule_id,applied,leave_group,applicable_date,leave_id,time_value,rule_name) values (2,0,1,'" & strMarch & "',0,0,'Late')")
        Dim dtList As DataTable
        Using master As New TORMENEXCommonMaster(strCon, "LEAVEGROUP", "SQL", 1)
            dtList = master.GetMaster(0, "SQL").Tables("Master_info")
        End Using
        Dim culture As Globalization.CultureInfo = Threading.Thread.CurrentThread.CurrentCulture
        Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("en-GB")
        Try
            Dim frm As New frm_LeaveGroup("MODIFY", "Leave Group Master", 1, dtList, "", "SQL")
            Dialogs.Open(frm)
            Assert.Equal({"Update", "Update", "Update"}, Dialogs.Answer(Sub() frm.btn_Save.PerformClick()).ToArray())
        Finally
            Threading.Thread.CurrentThread.CurrentCulture = culture
        End Try
        Assert.Equal(2, Query(strCon, "select * from leavegroup_master_rules where leave_group=1").Rows.Count)
        Assert.NotEmpty(Query(strCon, "select * from FinalDay_Attendance where Emp_id=1").Rows)
    End Sub

    <Fact>
    Public Sub Leave_entry_lowers_the_balance_and_the_list_shows_it()
        Dim strCon As String = LeaveDatabase(True)
        ApplyGroup(dtYear)
        Using frm As New Form()
            Dim uc As New UserControlMain("LEAVE_ENTRY", "Leave Entry")
            frm.Controls.Add(uc)
            Dialogs.Open(frm)
            Assert.Equal("Teaching", uc.ddl_LeaveGroup.Text)
            Assert.Equal(2, uc.DgvMain.RowCount)
            Assert.Equal(15.0, CDbl(uc.DgvMain("balance", 0).Value))
        End Using

        Assert.Equal({"Save", "Save"}, SaveEntry("LEAVE", Monday(1), Monday(1).AddDays(1), "CL").ToArray())
        Dim dtEntry As DataTable = Query(strCon, "select employee_id, leave_id, leave_from, leave_till, taken, is_approved, approval_id from emp_leave_entry")
        Assert.Equal({CObj(1), 20, Monday(1), Monday(1).AddDays(1), 2.0, "A", 30}, dtEntry.Rows(0).ItemArray)
        Assert.Equal(8.0, Query(strCon, "select balance from emp_leave where employee_id=1 and leave_id=20").Rows(0)(0))
        Assert.Equal(13.0, CDbl(LeaveEntryRow(1).Rows(0)("balance")))
    End Sub

    ' A leave year from July: a January leave lowers the balance of the year it falls in, not the year before.
    <Fact>
    Public Sub Leave_entry_lowers_the_balance_of_its_own_leave_year_only()
        Dim strCon As String = LeaveDatabase(True)
        Dim dtStart As New Date(If(Date.Today.Month >= 7, Date.Today.Year, Date.Today.Year - 1), 7, 1)
        ApplyGroup(dtStart.AddYears(-1))
        ApplyGroup(dtStart)
        Dim dtLeave As New Date(dtStart.Year + 1, 1, 5)
        While dtLeave.DayOfWeek <> DayOfWeek.Monday
            dtLeave = dtLeave.AddDays(1)
        End While
        Assert.Equal({"Save", "Save"}, SaveEntry("LEAVE", dtLeave, dtLeave, "CL").ToArray())
        Dim dtLeaveRows As DataTable = Query(strCon, "select balance from emp_leave where employee_id=1 and leave_id=20 order by for_year")
        Assert.Equal({CObj(10.0), 9.0}, dtLeaveRows.Rows.Cast(Of DataRow)().Select(Function(r) r(0)).ToArray())
    End Sub

    ' Delete gives the deleted entry's days back once: a second Delete, on the grid it left empty, gives nothing.
    <Fact>
    Public Sub Leave_entry_delete_gives_the_days_back_once()
        Dim strCon As String = LeaveDatabase(True)
        ApplyGroup(dtYear)
        Assert.Equal({"Save", "Save"}, SaveEntry("LEAVE", Monday(1), Monday(1).AddDays(1), "CL").ToArray())
        Dim frm As New frmLevEntry("MODIFY", "Employee Leave Assignment", 1, LeaveEntryRow(1), "LEAVE", Date.Now, Date.Now, "", 0, "SQL")
        Dialogs.Open(frm)
        frm.ddl_month.SelectedValue = "All"
        frm.dgv_LeaveTaken.CurrentCell = frm.dgv_LeaveTaken("leave_type", 0)
        Dim delete As Action = Sub() frm.GetType().GetMethod("DeleteToolStripMenuItem_Click", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(frm, {frm.DeleteToolStripMenuItem, EventArgs.Empty})
        Dialogs.Answer(delete)
        Assert.Equal(0, Query(strCon, "select * from emp_leave_entry").Rows.Count)
        Assert.Equal(10.0, Query(strCon, "select balance from emp_leave where employee_id=1 and leave_id=20").Rows(0)(0))
        Assert.Empty(Dialogs.Answer(delete))
        Assert.Equal(10.0, Query(strCon, "select balance from emp_leave where employee_id=1 and leave_id=20").Rows(0)(0))
        frm.Dispose()
    End Sub

    <Fact>
    Public Sub Leave_entry_refuses_more_days_than_the_balance_an_overlap_and_a_weekly_off()
        Dim strCon As String = LeaveDatabase(True)
        ApplyGroup(dtYear)
        Assert.Equal({"Save", "Save"}, SaveEntry("LEAVE", Monday(1), Monday(1), "EL").ToArray())
        ' EL allows 5 days and no negative balance: 4 left, 5 asked.
        Assert.Equal({"Validation"}, SaveEntry("LEAVE", Monday(2), Monday(2).AddDays(4), "EL").ToArray())
        Assert.Equal({"Duplicate Assignment"}, SaveEntry("LEAVE", Monday(1), Monday(1), "CL").ToArray())
        Assert.Equal({"Validation"}, SaveEntry("LEAVE", Monday(3).AddDays(-1), Monday(3).AddDays(-1), "CL").ToArray())
        Assert.Equal(1, Query(strCon, "select * from emp_leave_entry").Rows.Count)
        Assert.Equal(4.0, Query(strCon, "select balance from emp_leave where employee_id=1 and leave_id=21").Rows(0)(0))
    End Sub

    <Fact>
    Public Sub On_duty_entry_is_saved_as_on_duty_without_touching_the_balance()
        Dim strCon As String = LeaveDatabase(True)
        ApplyGroup(dtYear)
        Assert.Equal({"Save", "Save"}, SaveEntry("ONDUTY", Monday(2), Monday(2), "").ToArray())
        Assert.Equal({CObj(1), 1006, 0, 1.0}, Query(strCon, "select employee_id, leave_id, leave_group, taken from emp_leave_entry").Rows(0).ItemArray)
        Assert.Equal(15.0, Query(strCon, "select sum(balance) from emp_leave where employee_id=1").Rows(0)(0))
        Using master As New TORMENEXCommonMaster(strCon, "EMP_ONDUTY_DTL", "SQL", 1)
            Assert.Equal(1, master.GetMasterById(1, Date.Today, "SQL").Tables("Master_info").Rows.Count)
        End Using
        ' Drawing on no balance, it leaves the employee among those the group's Apply credits.
        Using master As New TORMENEXCommonMaster(strCon, "LEAVEGROUP", "SQL", 1)
            Assert.Equal(2, master.GetMasterById(1, dtYear, "SQL").Tables("Master_info").Rows.Count)
        End Using
    End Sub

    ' A leave sheet as the import reads it (columns 1 to 8: code, leave, from, till, duration, approver, reason,
    ' remarks): the row of an employee code not on the rolls is not imported, and its error is reported.
    <Fact>
    Public Sub Leave_import_leaves_out_and_reports_the_row_of_an_unknown_employee()
        Dim strCon As String = LeaveDatabase(True)
        ApplyGroup(dtYear)
        Dim ds As New DataSet
        Dim dtSheet As DataTable = ds.Tables.Add()
        For intCol As Integer = 0 To 8
            dtSheet.Columns.Add()
        Next
        Dim strDay As String = Monday(1).ToString("dd/MM/yyyy", Globalization.CultureInfo.InvariantCulture)
        dtSheet.Rows.Add("1", "E1", "CL", strDay, strDay, "Full Day", "Principal", "", "")
        dtSheet.Rows.Add("2", "E9", "CL", strDay, strDay, "Full Day", "Principal", "", "")
        Dim dtIncorrect As DataTable = dtSheet.Copy()
        dtIncorrect.Columns.Add("Errors")
        dtIncorrect.Columns.Add("Error In Column")
        Dim strError As String = ""
        Using master As New TORMENEXCommonMaster(strCon, "LEAVE_ENTRY", "SQL", 1)
            Assert.False(master.func_SaveExlDataInDB(ds, "SQL", strError, dtIncorrect))
        End Using
        Assert.Equal({CObj(1), 20, Monday(1)}, Query(strCon, "select employee_id, leave_id, leave_from from emp_leave_entry").Rows.Cast(Of DataRow)().Single().ItemArray)
        Assert.Equal(9.0, Query(strCon, "select balance from emp_leave where employee_id=1 and leave_id=20").Rows(0)(0))
        Assert.NotEmpty(strError)
        Assert.Equal({"", strError}, dtIncorrect.Rows.Cast(Of DataRow)().Select(Function(r) r("Errors").ToString()).ToArray())
    End Sub

    ' An approver typed in that does not exist is made there, through the Leave Approver master (admin may create it).
    <Fact>
    Public Sub Leave_entry_creates_an_approver_typed_in()
        Dim strCon As String = LeaveDatabase(True)
        ApplyGroup(dtYear)
        Dim frm As New frmLevEntry("NEW", "Employee Leave Assignment", 1, LeaveEntryRow(1), "LEAVE", Date.Now, Date.Now, "", 0, "SQL")
        Dialogs.Open(frm)
        frm.ddl_ApprovedBy.Text = "Dean"
        Dim captions As List(Of String) = Dialogs.Answer(Sub() frm.GetType().GetMethod("ddl_ApprovedBy_Leave", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(frm, {frm.ddl_ApprovedBy, EventArgs.Empty}),
                                                         Function(f) Dialogs.Click(f, "frm_CommonMaster", "btn_Save"))
        frm.Dispose()
        Assert.Equal("Leave Approver Name Not Found", captions(0))
        Assert.Equal(1, Query(strCon, "select * from emp_common_master where tag_type='LEAVE_APPROVAL' and name='Dean'").Rows.Count)
    End Sub

    <Fact>
    Public Sub Leave_process_of_the_list_carries_forward_what_the_group_allows()
        Dim strCon As String = LeaveDatabase(True)
        Exec(strCon, "update leavegroup_master set start_month='" & dtYear.AddYears(-1).ToString("yyyyMMdd") & "'")
        ApplyGroup(dtYear.AddYears(-1))
        ' Last year: 7 CL days (2 carried at most) and 5 EL days (not carried) left.
        Exec(strCon, "update emp_leave set balance=7 where leave_id=20")
        Using frm As New Form()
            Dim uc As New UserControlMain("LEAVE_ENTRY", "Leave Entry")
            frm.Controls.Add(uc)
            Dialogs.Open(frm)
            Assert.True(uc.btn_LeaveProcess.Visible)
            Dim intListed As Integer = -1
            Assert.Equal({"Leave Process"}, Dialogs.Answer(Sub() uc.btn_LeaveProcess.PerformClick(),
                                                           Function(f)
                                                               If f.Name = "frmLeaveProcess" AndAlso f.Visible Then intListed = CType(f, frmLeaveProcess).dgv_Employee.RowCount
                                                               Return Dialogs.Click(f, "frmLeaveProcess", "btn_Process")
                                                           End Function).ToArray())
            Assert.Equal(2, intListed)
        End Using
        Dim dtLeave As DataTable = Query(strCon, "select leave_id, opening, balance, carry_forward from emp_leave where employee_id=1 and for_year='" & dtYear.ToString("yyyyMMdd") & "' order by leave_id")
        Assert.Equal({CObj(20), 12.0, 12.0, 2.0}, dtLeave.Rows(0).ItemArray)
        Assert.Equal({CObj(21), 5.0, 5.0, 0.0}, dtLeave.Rows(1).ItemArray)
    End Sub
End Class

''' <summary>
''' Runs an action while a timer answers the dialogs it opens: every message box with Yes (its caption
''' kept), and any other dialog through onForm, which says whether it dealt with it.
''' </summary>
Friend Module Dialogs
    Friend Function Answer(ByVal act As Action, Optional ByVal onForm As Func(Of Form, Boolean) = Nothing) As List(Of String)
        Dim captions As New List(Of String)
        Dim handled As New HashSet(Of Form)
        Using tmr As New Timer()
            tmr.Interval = 50
            AddHandler tmr.Tick, Sub()
                                     For Each f As Form In Application.OpenForms.Cast(Of Form)().ToList()
                                         If handled.Contains(f) Then
                                         ElseIf f.GetType().Name = "MessageBoxForm" Then
                                             captions.Add(f.Text)
                                             handled.Add(f)
                                             f.DialogResult = DialogResult.Yes
                                         ElseIf onForm IsNot Nothing AndAlso onForm(f) Then
                                             handled.Add(f)
                                         End If
                                     Next
                                 End Sub
            tmr.Start()
            act()
            tmr.Stop()
        End Using
        Return captions
    End Function

    ' Shows a form, which must open without a message.
    Friend Sub Open(ByVal frm As Form)
        Assert.Empty(Answer(Sub()
                                frm.Show()
                                Application.DoEvents()
                            End Sub))
    End Sub

    ' Clicks the named button of an open dialog of the named form, once the dialog's loop runs, and
    ' closes the dialog if the click left it open.
    Friend Function Click(ByVal f As Form, ByVal strForm As String, ByVal strButton As String) As Boolean
        If f.Name <> strForm OrElse Not f.Visible Then Return False
        Dim btn As Button = CType(f.Controls.Find(strButton, True)(0), Button)
        f.BeginInvoke(New Action(Sub()
                                     btn.PerformClick()
                                     If Not f.IsDisposed Then f.Close()
                                 End Sub))
        Return True
    End Function
End Module
