Imports System.Data.SqlClient
Imports BCLEFM
Imports Ixdador

''' <summary>
''' Master › Shift Master, Shift Group, Shift Roster and Shift Scheduler: the forms the list panel
''' (or the menu) opens, with the arguments it gives them, on a database made from the program's
''' scripts.
''' </summary>
<Collection("SqlServer")>
Public Class ShiftTests
    Private ReadOnly fixture As SqlServerFixture

    Public Sub New(ByVal fixture As SqlServerFixture)
        Me.fixture = fixture
    End Sub

    ' A new database holding the given rows, made the program's connection.
    Private Function Database(ByVal ParamArray strRows As String()) As String
        Dim strCon As String = fixture.NewDatabase()
        Using con As New SqlConnection(strCon)
            con.Open()
            For Each strSql As String In strRows
                Using cmd As New SqlCommand(strSql, con)
                    cmd.ExecuteNonQuery()
                End Using
            Next
        End Using
        m_Variable.G_ConString = strCon
        m_Variable.blnSqlServer = True
        m_Variable.intGlobalUserID = 1
        Return strCon
    End Function

    ' Two shifts (day and night), a shift group of both, an employee group and one employee in both groups.
    Private Shared ReadOnly strShiftRows As String() = {
        "insert into shift_master (id,name,disp_name,shift_start,shift_end,shift_minute,expected_minute,totalbreak_no,apply_month,shift_status) values (1,'General','GEN','1900-01-01 09:00','1900-01-01 18:00',540,540,0,'2024-01-01','D')",
        "insert into shift_master (id,name,disp_name,shift_start,shift_end,shift_minute,expected_minute,totalbreak_no,apply_month,shift_status) values (2,'Night','NGT','1900-01-01 22:00','1900-01-01 06:00',480,480,0,'2024-01-01','N')",
        "insert into emp_common_master (id,name,tag_type,disp_name) values (30,'Rotating','SHIFTGROUP','Rot')",
        "insert into grp_master_assign (grp_id,master_id,tag_type,applicable_month) values (30,1,'SHIFTGROUPDTL','2024-01-01')",
        "insert into grp_master_assign (grp_id,master_id,tag_type,applicable_month) values (30,2,'SHIFTGROUPDTL','2024-01-01')",
        "insert into category_master_tra (id,name,applicable_date,rule_id,disp_pos,applied,rule_name) values (1,'Staff','2024-01-01',1,1,0,'Late Minute')",
        "insert into employees (employee_id,employee_code,employee_fname,employee_lname,category_id,shift_groupid,join_date,left_date,branch_id,department_id,designation_id,grade_id,comp_id,card_no) values (7,'E7','Asha','Rao',1,30,'2020-01-01','1900-01-01',1,1,1,1,1,'1007')"}

    ' Clicks the button, answering Yes to every message box it shows; returns their captions.
    Private Shared Function Click(ByVal btn As Button) As List(Of String)
        Return Answering(AddressOf btn.PerformClick)
    End Function

    Private Shared Function Answering(ByVal action As Action) As List(Of String)
        Return InDialog(Of Form)(action, Nothing)
    End Function

    ' Runs open, answering Yes to every message box; when work is given, open shows a modal
    ' dialog of type T, and work gets it once it is up. Returns the message boxes' captions.
    Private Shared Function InDialog(Of T As Form)(ByVal open As Action, ByVal work As Action(Of T)) As List(Of String)
        Dim captions As New List(Of String)
        Using tmrBox As New Timer(), tmrDialog As New Timer()
            tmrBox.Interval = 50
            tmrDialog.Interval = 50
            AddHandler tmrBox.Tick, Sub()
                                        For Each box As Form In Application.OpenForms.Cast(Of Form)().ToList()
                                            If box.GetType().Name = "MessageBoxForm" Then
                                                captions.Add(box.Text)
                                                box.DialogResult = DialogResult.Yes
                                            End If
                                        Next
                                    End Sub
            AddHandler tmrDialog.Tick, Sub()
                                           Dim frm As T = Application.OpenForms.OfType(Of T)().FirstOrDefault(Function(f) f.Visible)
                                           If frm Is Nothing Then Exit Sub
                                           tmrDialog.Stop()
                                           work(frm)
                                       End Sub
            tmrBox.Start()
            If work IsNot Nothing Then tmrDialog.Start()
            open()
        End Using
        Return captions
    End Function

    Private Shared Function Shown(Of T As Form)(ByVal frm As T) As T
        frm.Show()
        Application.DoEvents()
        Return frm
    End Function

    ' The list's rows of a tag, as UserControlMain loads them.
    Private Shared Function List(ByVal strCon As String, ByVal strTag As String) As DataTable
        Using master As New TORMENEXCommonMaster(strCon, strTag, "SQL", 1)
            Return master.GetMaster(0, "SQL").Tables("Master_info")
        End Using
    End Function

    ' The rows strFilter keeps, as the list hands the selected row to a form.
    Private Shared Function Row(ByVal dt As DataTable, ByVal strFilter As String) As DataTable
        dt.DefaultView.RowFilter = strFilter
        Return dt.DefaultView.ToTable()
    End Function

    Private Shared Function Query(ByVal strCon As String, ByVal strSql As String) As DataTable
        Dim dt As New DataTable
        Using da As New SqlDataAdapter(strSql, strCon)
            da.Fill(dt)
        End Using
        Return dt
    End Function

    Private Shared Function At(ByVal dblHours As Double) As Date
        Return Date.Today.AddHours(dblHours)
    End Function

    <Fact>
    Public Sub Shift_master_list_adds_a_shift_with_its_breaks_and_modifies_it()
        Dim strCon As String = Database()
        Using host As New Form()
            Dim uc As New UserControlMain("SHIFTMASTER", "Shift Details")
            host.Controls.Add(uc)
            host.Show()
            Application.DoEvents()
            Assert.Equal({"Save", "Save"}, InDialog(Of frmShift_Master)(AddressOf uc.btn_New.PerformClick,
                Sub(frm)
                    frm.txt_Name.Text = "Morning"
                    frm.txt_DispName.Text = "MOR"
                    frm.dtp_ShiftStart.Value = At(6)
                    frm.dtp_ShiftEnd.Value = At(14)
                    frm.txt_GraceBefore.Text = "5"
                    frm.txt_GraceAfter.Text = "10"
                    frm.dtp_HalfDayEnd.Value = At(10)
                    frm.txt_HalfDayMinWork.Text = "240"
                    frm.txt_BreakName.Text = "Tea"
                    frm.dtp_BreakStart.Value = At(9)
                    frm.dtp_BreakEnd.Value = At(9.25)
                    frm.btn_AddBreak.PerformClick()
                    frm.btn_Save.PerformClick()
                End Sub).ToArray())

            Assert.Equal(1, uc.DgvMain.RowCount)
            Dim dt As DataTable = Row(List(strCon, "SHIFTMASTER"), "name='Morning'")
            Assert.Equal("MOR", dt.Rows(0)("disp_name"))
            Assert.Equal(#1/1/1900 6:00:00 AM#, dt.Rows(0)("shift_start"))
            Assert.Equal(#1/1/1900 2:00:00 PM#, dt.Rows(0)("shift_end"))
            Assert.Equal(480, dt.Rows(0)("shift_minute"))
            Assert.Equal("Day Shift", dt.Rows(0)("shift_status"))
            Assert.Equal(1, dt.Rows(0)("totalbreak_no"))
            Assert.Equal(5, dt.Rows(0)("grace_before"))
            Assert.Equal(10, dt.Rows(0)("grace_after"))
            Assert.Equal(#1/1/1900 10:00:00 AM#, dt.Rows(0)("halfday_end"))
            Assert.Equal(240, dt.Rows(0)("halfday_minwork"))
            Dim dtBreak As DataTable = Query(strCon, "select name, start_time, end_time, total_minute from shiftbreak_dtl")
            Assert.Equal(1, dtBreak.Rows.Count)
            Assert.Equal("Tea", dtBreak.Rows(0)("name"))
            Assert.Equal(15, dtBreak.Rows(0)("total_minute"))

            ' Modify the listed shift: it ends an hour later and loses its break.
            uc.DgvMain.CurrentCell = uc.DgvMain("disp_name", 0)
            Assert.Equal({"Update", "Update"}, InDialog(Of frmShift_Master)(AddressOf uc.btn_Modify.PerformClick,
                Sub(frm)
                    Assert.Equal("Morning", frm.txt_Name.Text)
                    Assert.Equal(1, frm.dgv_Break.RowCount)
                    frm.dtp_ShiftEnd.Value = At(15)
                    frm.dgv_Break.CurrentCell = frm.dgv_Break("name", 0)
                    frm.btn_RemoveBreak.PerformClick()
                    frm.btn_Save.PerformClick()
                End Sub).ToArray())
            dt = Row(List(strCon, "SHIFTMASTER"), "name='Morning'")
            Assert.Equal(540, dt.Rows(0)("shift_minute"))
            Assert.Equal(0, dt.Rows(0)("totalbreak_no"))
            Assert.Equal(0, Query(strCon, "select * from shiftbreak_dtl").Rows.Count)
        End Using
    End Sub

    <Fact>
    Public Sub Shift_master_refuses_an_empty_name_a_duplicate_code_and_times_its_rules_forbid()
        Dim strCon As String = Database(strShiftRows)
        Dim frm = Shown(New frmShift_Master("NEW", New DataTable, 0, "SQL"))
        frm.txt_DispName.Text = "EVE"
        Assert.Equal({"Shift Name is Required"}, Click(frm.btn_Save).ToArray())

        frm.txt_Name.Text = "Evening"
        frm.txt_DispName.Text = "GEN"
        Assert.Equal({"Display Name Already Exist"}, Click(frm.btn_Save).ToArray())

        ' A day shift that ends before it starts, and a night shift that does not reach the next day.
        frm.txt_DispName.Text = "EVE"
        frm.dtp_ShiftStart.Value = At(14)
        frm.dtp_ShiftEnd.Value = At(12)
        Assert.Equal({"Invalid Shift Timing"}, Click(frm.btn_Save).ToArray())
        frm.chk_NightShift.Checked = True
        frm.dtp_ShiftEnd.Value = At(23)
        Assert.Equal({"Invalid Shift Timing"}, Click(frm.btn_Save).ToArray())

        ' 14:00 to 02:00 is a night shift; the half day and a break after midnight lie inside it, one
        ' after it ends does not.
        frm.dtp_ShiftEnd.Value = At(2)
        frm.dtp_HalfDayEnd.Value = At(3)
        Assert.Equal({"Invalid Half Day End"}, Click(frm.btn_Save).ToArray())
        frm.dtp_HalfDayEnd.Value = At(20)
        frm.txt_BreakName.Text = "Late"
        frm.dtp_BreakStart.Value = At(1.5)
        frm.dtp_BreakEnd.Value = At(2.5)
        Assert.Equal({"Invalid Break"}, Click(frm.btn_AddBreak).ToArray())
        frm.dtp_BreakEnd.Value = At(1.75)
        frm.btn_AddBreak.PerformClick()
        Assert.Equal(0, Query(strCon, "select * from shift_master where name='Evening'").Rows.Count)

        Assert.Equal({"Save", "Save"}, Click(frm.btn_Save).ToArray())
        Dim dt As DataTable = Row(List(strCon, "SHIFTMASTER"), "name='Evening'")
        Assert.Equal(720, dt.Rows(0)("shift_minute"))
        Assert.Equal("Night Shift", dt.Rows(0)("shift_status"))
        Assert.Equal(15, Query(strCon, "select total_minute from shiftbreak_dtl").Rows(0)(0))
    End Sub

    <Fact>
    Public Sub Shift_group_saves_its_shifts_and_modifies_them()
        Dim strCon As String = Database(strShiftRows)
        Dim frm = Shown(New frmGroup_Assignment("NEW", New DataTable, 0, "Group Details", "SQL"))
        frm.txt_Name.Text = "Day Only"
        frm.txt_DispName.Text = "DAY"
        Assert.Equal({"Shift not selected"}, Click(frm.btn_Save).ToArray())
        frm.txt_Name.Text = "Rotating"
        frm.dgv_Shift("chk", 0).Value = True
        Assert.Equal({"Group Name Already Exist"}, Click(frm.btn_Save).ToArray())
        frm.txt_Name.Text = "Day Only"
        Assert.Equal({"Save", "Save"}, Click(frm.btn_Save).ToArray())

        Dim dt As DataTable = Row(List(strCon, "SHIFTGROUP"), "name='Day Only'")
        Assert.Equal(1, dt.Rows.Count)
        Assert.Equal("DAY", dt.Rows(0)("disp_name"))
        Dim intId As Integer = CInt(dt.Rows(0)("id"))
        Assert.Equal(New Integer() {1}, Query(strCon, "select master_id from grp_master_assign where grp_id=" & intId).Rows.Cast(Of DataRow).Select(Function(r) CInt(r(0))).ToArray())

        ' Modify: the night shift joins the group.
        frm = Shown(New frmGroup_Assignment("MODIFY", dt, 0, "Group Details", "SQL"))
        Assert.True(CBool(frm.dgv_Shift("chk", 0).Value))
        Assert.False(CBool(frm.dgv_Shift("chk", 1).Value))
        frm.dgv_Shift("chk", 1).Value = True
        Assert.Equal({"Update", "Update"}, Click(frm.btn_Save).ToArray())
        Assert.Equal(New Integer() {1, 2}, Query(strCon, "select master_id from grp_master_assign where grp_id=" & intId & " order by master_id").Rows.Cast(Of DataRow).Select(Function(r) CInt(r(0))).ToArray())
    End Sub

    <Fact>
    Public Sub Shift_roster_rotates_the_group_shifts_by_week_with_weekly_offs()
        Dim strCon As String = Database(strShiftRows)
        Dim dtMonday As Date = #1/6/2025#
        Dim frm = Shown(New frmRoster_Master("NEW", New DataTable, 0, "SQL"))
        frm.txt_Name.Text = "Two Weeks"
        frm.ddl_Category.SelectedValue = "Staff"
        frm.ddl_ShiftGroup.SelectedValue = "Rotating"
        frm.ddl_Pattern.SelectedValue = "Weekly"
        frm.dtp_StartDate.Value = dtMonday.AddDays(13)
        frm.dtp_EndDate.Value = dtMonday
        Assert.Equal({"Invalid Date"}, Click(frm.btn_Save).ToArray())
        frm.dtp_StartDate.Value = dtMonday
        frm.dtp_EndDate.Value = dtMonday.AddDays(13)
        frm.ddl_FirstWeeklyOff.SelectedValue = "Sunday"
        frm.ddl_SecondWeeklyOff.SelectedValue = "Saturday"
        frm.txt_OnDays.Text = "2"
        frm.ddl_DayStatus.SelectedValue = "Half Day"
        Assert.Equal({"Save", "Save"}, Click(frm.btn_Save).ToArray())

        Dim dt As DataTable = Row(List(strCon, "ROSTERMASTER"), "name='Two Weeks'")
        Assert.Equal("Staff", dt.Rows(0)("category_name"))
        Assert.Equal("Rotating", dt.Rows(0)("shift_grp_name"))
        Dim dtDays As DataTable = Query(strCon, "select month_date, shift_id, day_status, work_status from roster_tra order by month_date")
        Assert.Equal(14, dtDays.Rows.Count)
        ' Week one on the day shift, week two on the night shift.
        Assert.Equal(1, dtDays.Rows(0)("shift_id"))
        Assert.Equal(1, dtDays.Rows(6)("shift_id"))
        Assert.Equal(2, dtDays.Rows(7)("shift_id"))
        ' Sunday the 12th is WO-I; Saturday the 11th, the second Saturday, is a half-day WO-II; the 4th is not.
        Assert.Equal(1001, dtDays.Rows(6)("day_status"))
        Assert.Equal(1002, dtDays.Rows(5)("day_status"))
        Assert.Equal("Half Day", dtDays.Rows(5)("work_status"))
        Assert.Equal(0, dtDays.Rows(12)("day_status"))
        Assert.Equal(0, dtDays.Rows(0)("day_status"))

        ' Modify: a daily turn over one week.
        frm = Shown(New frmRoster_Master("MODIFY", dt, 0, "SQL"))
        Assert.Equal(14, frm.dgv_Roster.RowCount)
        frm.ddl_Pattern.SelectedValue = "Daily"
        frm.dtp_EndDate.Value = dtMonday.AddDays(6)
        Assert.Equal({"Update", "Update"}, Click(frm.btn_Save).ToArray())
        dtDays = Query(strCon, "select shift_id from roster_tra order by month_date")
        Assert.Equal(New Integer() {1, 2, 1, 2, 1, 2, 1}, dtDays.Rows.Cast(Of DataRow).Select(Function(r) CInt(r(0))).ToArray())
    End Sub

    <Fact>
    Public Sub Shift_scheduler_assigns_the_roster_days_to_an_employee_refuses_overlap_and_deletes()
        ' Two rosters of the group over the same fortnight from today; the roster form stored their days.
        Dim rows As New List(Of String)(strShiftRows)
        For intRoster As Integer = 1 To 2
            rows.Add("insert into roster_master (id,name,category_id,shift_grp_id,pattern_type,start_date,end_date,first_weekly_off,second_weekly_off,on_days,days_status) values (" &
                     intRoster & ",'R" & intRoster & "',1,30,'Daily','" & Date.Today.ToString("yyyy-MM-dd") & "','" & Date.Today.AddDays(13).ToString("yyyy-MM-dd") & "','Sunday','None','','Full Day')")
            For intDay As Integer = 0 To 13
                rows.Add("insert into roster_tra (shift_id,roster_id,month_date,day_status,work_status) values (" & (intDay Mod 2 + 1) & "," & intRoster & ",'" & Date.Today.AddDays(intDay).ToString("yyyy-MM-dd") & "',0,'Full Day')")
            Next
        Next
        Dim strCon As String = Database(rows.ToArray())

        ' With no roster the scheduler says so and closes.
        Database(strShiftRows)
        Dim frmNone As New frm_RosterAssign("SQL")
        Assert.Equal({"Require"}, Answering(AddressOf frmNone.Show).ToArray())
        Assert.False(frmNone.Visible)
        frmNone.Dispose()
        m_Variable.G_ConString = strCon

        Dim frm = Shown(New frm_RosterAssign("SQL"))
        Assert.Equal("R1", frm.ddl_Shift.SelectedValue)
        Assert.Equal(0, frm.dgv_EmployeeDetails.RowCount)
        frm.btnNew.PerformClick()
        Assert.Equal(1, frm.dgv_EmployeeDetails.RowCount)
        frm.dgv_EmployeeDetails.Item(0, 0).Value = True
        Assert.Equal({"Save", "Save"}, Click(frm.btn_Save).ToArray())

        Dim dt As DataTable = Query(strCon, "select month_date, shift_id, curr_shift_id, roster_id from emp_shift_schedule where employee_id=7 order by month_date")
        Assert.Equal(14, dt.Rows.Count)
        Assert.Equal(Date.Today, dt.Rows(0)("month_date"))
        Assert.Equal(1, dt.Rows(0)("shift_id"))
        Assert.Equal(2, dt.Rows(1)("curr_shift_id"))
        Assert.Equal(1, Query(strCon, "select shift_roasterid from employees where employee_id=7").Rows(0)(0))
        Assert.Equal(1, frm.dgv_EmployeeDetails.RowCount)

        ' A roster employees are on is not modified.
        Dim frmRoster = Shown(New frmRoster_Master("MODIFY", Row(List(strCon, "ROSTERMASTER"), "id=1"), 0, "SQL"))
        Assert.Equal({"Roster in Use"}, Click(frmRoster.btn_Save).ToArray())
        frmRoster.Close()

        ' The second roster covers the same days: the employee already has them.
        Using check As New TORMENEXCommonMaster(strCon, "", "SQL", 1)
            Dim dtEmp As New DataTable
            dtEmp.Columns.Add("employee_id", GetType(Integer))
            dtEmp.Rows.Add(7)
            ModGeneral.CraeteStaticBulk_EmpTable(dtEmp, "SQL")
            Assert.Equal(1, check.CheckRosterAssignment(2, m_Variable.strstaticTable, "SQL").Rows.Count)
        End Using

        ' Delete takes the ticked employee off the roster.
        Assert.Equal(2, Click(frm.btnDelete).Count)
        Assert.Equal(0, Query(strCon, "select * from emp_shift_schedule").Rows.Count)
        Assert.Equal(0, Query(strCon, "select shift_roasterid from employees where employee_id=7").Rows(0)(0))
        Assert.Equal(0, frm.dgv_EmployeeDetails.RowCount)
        frm.Close()
    End Sub

    ' Delete takes off the roster the ticked employees the search shows, not those it hides.
    <Fact>
    Public Sub Shift_scheduler_delete_takes_off_only_the_employees_the_search_shows()
        Dim rows As New List(Of String)(strShiftRows)
        rows.Add(strShiftRows.Last().Replace("(7,'E7','Asha'", "(8,'E8','Ravi'").Replace("'1007')", "'1008')"))
        rows.Add("insert into roster_master (id,name,category_id,shift_grp_id,pattern_type,start_date,end_date,first_weekly_off,second_weekly_off,on_days,days_status) values (1,'R1',1,30,'Daily','" &
                 Date.Today.ToString("yyyy-MM-dd") & "','" & Date.Today.AddDays(6).ToString("yyyy-MM-dd") & "','Sunday','None','','Full Day')")
        For intDay As Integer = 0 To 6
            rows.Add("insert into roster_tra (shift_id,roster_id,month_date,day_status,work_status) values (1,1,'" & Date.Today.AddDays(intDay).ToString("yyyy-MM-dd") & "',0,'Full Day')")
        Next
        Dim strCon As String = Database(rows.ToArray())
        Dim frm = Shown(New frm_RosterAssign("SQL"))
        frm.btnNew.PerformClick()
        Assert.Equal(2, frm.dgv_EmployeeDetails.RowCount)
        frm.dgv_EmployeeDetails.Item(0, 0).Value = True
        frm.dgv_EmployeeDetails.Item(0, 1).Value = True
        Assert.Equal({"Save", "Save"}, Click(frm.btn_Save).ToArray())
        Assert.Equal(2, frm.dgv_EmployeeDetails.RowCount)

        frm.dgv_EmployeeDetails.CurrentCell = frm.dgv_EmployeeDetails("employee_code", 0)
        frm.txtSearch.Text = "E8"
        Assert.Equal(1, frm.dgv_EmployeeDetails.RowCount)
        Assert.Equal(2, Click(frm.btnDelete).Count)
        Assert.Equal(7, Query(strCon, "select * from emp_shift_schedule where employee_id=7").Rows.Count)
        Assert.Equal(0, Query(strCon, "select * from emp_shift_schedule where employee_id=8").Rows.Count)
        frm.Close()
    End Sub
End Class
