Imports System.Data.SqlClient
Imports BCLEFM
Imports Ixdador

''' <summary>
''' Manual punches and attendance processing of employees and students, through the panels and forms the
''' Transaction menu opens, on a database made from the program's scripts: two employees of group Staff on
''' the General shift (10:00-18:30, 30 minutes' break), Sunday off; two students of session 1.
''' </summary>
<Collection("SqlServer")>
Public Class ProcessingTests
    Private ReadOnly fixture As SqlServerFixture

    Public Sub New(ByVal fixture As SqlServerFixture)
        Me.fixture = fixture
    End Sub

    Private Shared Sub Run(ByVal strCon As String, ByVal ParamArray arrSql() As String)
        Using con As New SqlConnection(strCon)
            con.Open()
            For Each strSql As String In arrSql
                Using cmd As New SqlCommand(strSql, con)
                    cmd.ExecuteNonQuery()
                End Using
            Next
        End Using
    End Sub

    Private Shared Function Rows(ByVal strCon As String, ByVal strSql As String) As DataTable
        Dim dt As New DataTable
        Using da As New SqlDataAdapter(strSql, strCon)
            da.Fill(dt)
        End Using
        Return dt
    End Function

    Private Shared Sub Punch(ByVal strCon As String, ByVal intId As Integer, ByVal strTime As String, Optional ByVal strTag As String = "EMPLOYEE")
        Run(strCon, "insert into Tran_DeviceAttRec (Punch_month,Emp_id,Card_Number,Att_PunchDownDate,Att_PunchRecDate,Dev_Id,Dev_Location,Dev_Direction,Punch_RawDate,Dev_Verify,Punch_Tag,Aprved_Tag,Apl_userid,comp_id,remarks,tag_type) " &
            "values ('2024-03-01'," & intId & ",'" & (100 + intId) & "','" & strTime & "','" & strTime & "','D1','1','IN/OUT','" & strTime & "','Fp','Device','A',0,1,'','" & strTag & "')")
    End Sub

    Private Function PunchDatabase() As String
        Dim strCon As String = fixture.NewDatabase()
        Run(strCon,
            "insert into school_master (id,code,school_nm) values (1,'C1','City College')",
            "insert into branch_master (id,name) values (1,'Delhi')",
            "insert into emp_common_master (id,name,tag_type,disp_name) values (1,'Accounts','DEPARTMENT','Acc')",
            "insert into emp_common_master (id,name,tag_type,disp_name) values (2,'Clerk','DESIGNATION','Clk')",
            "insert into emp_common_master (id,name,tag_type,disp_name) values (20,'Casual Leave','LEAVETYPE','CL')",
            "insert into emp_common_master (id,name,tag_type,disp_name) values (1003,'Holiday','DAYSTATUS','H')",
            "insert into emp_common_master (id,name,tag_type,disp_name) values (1004,'Absent','DAYSTATUS','A')",
            "insert into emp_common_master (id,name,tag_type,disp_name) values (1005,'Present','DAYSTATUS','P')",
            "insert into category_master_tra (id,name,applicable_date,rule_id,disp_pos,applied,rule_name,time_value,first_weekly_off,second_weekly_off,att_start_date) values (1,'Staff','2024-01-01',7,7,1,'Deduct Break Time from working Hours',0,'Sunday','None','1900-01-01')",
            "insert into shift_master (id,name,disp_name,shift_start,shift_end,shift_minute,expected_minute,totalbreak_no,shift_status) values (1,'General','General','1900-01-01 10:00','1900-01-01 18:30',510,510,1,'D')",
            "insert into shiftbreak_dtl (shift_id,name,start_time,end_time,total_minute) values (1,'BRK-1','1900-01-01 13:00','1900-01-01 13:30',30)",
            "insert into holiday_master (id,name,[date],category) values (1,'Holi','2024-03-08','Gazetted')",
            "insert into holidaygroup_master (id,holiday_id,group_name) values (1,1,'North')",
            "insert into employees (employee_id,employee_code,employee_fname,employee_lname,gender,comp_id,branch_id,department_id,designation_id,category_id,join_date,left_date,card_no,holiday_group,leave_group,shift_id,deleted) values (1,'E1','Asha','Rao','Female',1,1,1,2,1,'2024-01-01','1900-01-01','101',1,1,1,0)",
            "insert into employees (employee_id,employee_code,employee_fname,employee_lname,gender,comp_id,branch_id,department_id,designation_id,category_id,join_date,left_date,card_no,holiday_group,leave_group,shift_id,deleted) values (2,'E2','Ravi','Kumar','Male',1,1,1,2,1,'2024-01-01','1900-01-01','102',1,1,1,0)",
            "insert into Device_info (Dev_Id,Dev_Code,Dev_Name,Dev_Location,Dev_WorkingStat,Product,Comp_id,Dev_Direction,tag_type) values (1,'D1','Gate',1,'Active','S-B100',1,'IN/OUT','BIOMETRIC')",
            "insert into session_master (id,start_date,end_date,session_name,is_default) values (1,'2024-01-01','2024-12-31','2024',1)",
            "insert into studentgroup_master_tra (id,group_name,applicable_date,rule_id,disp_pos,applied,rule_name,time_value,first_weekly_off,second_weekly_off) values (1,'Primary','2024-01-01',3,3,1,'Mark day wise attendance (more than one punch)',0,'Sunday','None')",
            "insert into student_master (student_id,admin_no,Card_no,enroll_no,class_id,stu_Fname,stu_Lname,admin_date,left_date,school_id,session_id,stu_group_id,shift_id,Is_delete) values (11,'A11','111','EN11',1,'Mira','Das','2024-01-01','1900-01-01',1,1,1,1,'N')",
            "insert into student_master (student_id,admin_no,Card_no,enroll_no,class_id,stu_Fname,stu_Lname,admin_date,left_date,school_id,session_id,stu_group_id,shift_id,Is_delete) values (12,'A12','112','EN12',1,'Kabir','Sen','2024-01-01','1900-01-01',1,1,1,1,'N')")
        m_Variable.G_ConString = strCon
        m_Variable.intGlobalUserID = 1
        m_Variable.blnSqlServer = True
        m_Variable.blnAccess = False
        Return strCon
    End Function

    ' Runs action while a timer answers Yes (or dlgAnswer) to every message box and hands each other new form to onForm;
    ' returns the captions of the message boxes.
    Private Shared Function WithDialogs(ByVal action As Action, Optional ByVal onForm As Action(Of Form) = Nothing, Optional ByVal dlgAnswer As DialogResult = DialogResult.Yes) As List(Of String)
        Dim captions As New List(Of String)
        Dim seen As New HashSet(Of Form)(Application.OpenForms.Cast(Of Form)())
        Using tmr As New Timer()
            tmr.Interval = 50
            AddHandler tmr.Tick, Sub()
                                     For Each frm As Form In Application.OpenForms.Cast(Of Form)().ToList()
                                         If frm.GetType().Name = "MessageBoxForm" Then
                                             captions.Add(frm.Text)
                                             frm.DialogResult = dlgAnswer
                                         ElseIf onForm IsNot Nothing AndAlso frm.Visible AndAlso seen.Add(frm) Then
                                             ' Posted, so that this tick ends and the timer goes on answering the form's own message boxes.
                                             Dim frmNew As Form = frm
                                             frm.BeginInvoke(New Action(Sub() onForm(frmNew)))
                                         End If
                                     Next
                                 End Sub
            tmr.Start()
            action()
            tmr.Stop()
        End Using
        Return captions
    End Function

    Private Shared Sub SelectEmployees(ByVal ParamArray arrIds() As Integer)
        Dim dt As New DataTable
        dt.Columns.Add("employee_id", GetType(Integer))
        For Each intId As Integer In arrIds
            dt.Rows.Add(intId)
        Next
        ModGeneral.CraeteStaticBulk_EmpTable(dt, "SQL")
    End Sub

    ' Processes the employees over the range through the data layer, as the process forms do; returns their days by employee and date.
    Private Shared Function Process(ByVal dtFrom As Date, ByVal dtTo As Date, ByVal ParamArray arrIds() As Integer) As Dictionary(Of String, DataRow)
        SelectEmployees(arrIds)
        Dim days As New Dictionary(Of String, DataRow)
        Using objMaster As New TORMENEXCommonMaster(m_Variable.G_ConString, "ATTENDANCE_PROCESS_ALL", "SQL", 1)
            For Each drRow As DataRow In objMaster.Execute_StoredProcedure(m_Variable.strstaticTable, dtFrom, dtTo, 0, "SQL", 0, "").Tables("Attendance_info").Rows
                days(drRow("emp_id").ToString & " " & CDate(drRow("Att_month")).ToString("dd")) = drRow
            Next
        End Using
        Return days
    End Function

    <Fact>
    Public Sub Employee_wise_punch_lists_employees_and_saves_a_missing_out_punch()
        Dim strCon As String = PunchDatabase()
        Punch(strCon, 1, "2024-03-06 09:58")
        Using host As New Form()
            Dim panel As New UserControl_Attendance("PUNCH", "Attendance Log Details")
            host.Controls.Add(panel)
            host.Show()
            Application.DoEvents()
            Assert.Equal(2, panel.dgvMain.RowCount)
        End Using

        Dim frm As New frmPunch_Correction(1, "Asha", "MODIFY", #3/6/2024#, #3/6/2024#, "101", 1, 0, "PUNCH_CORRECTION", "SQL")
        frm.Show()
        Application.DoEvents()
        Assert.Equal(1, frm.dgv_Attendance.RowCount)
        Assert.Equal(0, CInt(frm.dgv_Attendance.Item("total_min", 0).Value))
        frm.dgv_Attendance.Item("out_time", 0).Value = #3/6/2024 6:35:00 PM#
        WithDialogs(Sub() frm.btn_Save.PerformClick(), Nothing, DialogResult.No)
        Assert.True(frm.Visible)

        Assert.Contains("Record Save", WithDialogs(Sub() frm.btn_Save.PerformClick()))

        Dim dt As DataTable = Rows(strCon, "select Att_PunchRecDate from Tran_DeviceAttRec where Emp_id=1 and tag_type='EMPLOYEE' order by Att_PunchRecDate")
        Assert.Equal({#3/6/2024 9:58:00 AM#, #3/6/2024 6:35:00 PM#}, dt.AsEnumerable().Select(Function(r) CDate(r(0))).ToArray())
    End Sub

    ' Auto Correct sets a missing out time to the chosen time on the in time's own day, whatever the machine's date format.
    <Fact>
    Public Sub Employee_wise_punch_auto_correct_sets_the_out_time_on_the_day_of_the_in_time()
        PunchDatabase()
        Punch(m_Variable.G_ConString, 1, "2024-03-06 09:58")
        Dim culture As Globalization.CultureInfo = Threading.Thread.CurrentThread.CurrentCulture
        Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("en-US")
        Try
            Dim frm As New frmPunch_Correction(1, "Asha", "MODIFY", #3/6/2024#, #3/6/2024#, "101", 1, 0, "PUNCH_CORRECTION", "SQL")
            frm.Show()
            Application.DoEvents()
            frm.dtp_AutoTime.Value = Date.Today.AddHours(18.5)
            Assert.Empty(WithDialogs(Sub() frm.btn_AutoCorrect.PerformClick()).Where(Function(c) c <> "Please Confirm"))
            Assert.Equal(#3/6/2024 6:30:00 PM#, CDate(frm.dgv_Attendance.Item("out_time", 0).Value))
            Assert.Equal(512, CInt(frm.dgv_Attendance.Item("total_minute", 0).Value))
        Finally
            Threading.Thread.CurrentThread.CurrentCulture = culture
        End Try
    End Sub

    ' A punch in the last minute of the day is listed, so Save (which clears the whole day) writes it back.
    <Fact>
    Public Sub Employee_wise_punch_keeps_a_punch_of_the_last_minute_of_the_day()
        Dim strCon As String = PunchDatabase()
        Punch(strCon, 1, "2024-03-06 09:58")
        Punch(strCon, 1, "2024-03-06 23:59:30")
        Dim frm As New frmPunch_Correction(1, "Asha", "MODIFY", #3/6/2024#, #3/6/2024#, "101", 1, 0, "PUNCH_CORRECTION", "SQL")
        frm.Show()
        Application.DoEvents()
        Assert.Equal(#3/6/2024 11:59:30 PM#, CDate(frm.dgv_Attendance.Item("out_time", 0).Value))
        Assert.Contains("Record Save", WithDialogs(Sub() frm.btn_Save.PerformClick()))

        Dim dt As DataTable = Rows(strCon, "select Att_PunchRecDate from Tran_DeviceAttRec where Emp_id=1 order by Att_PunchRecDate")
        Assert.Equal({#3/6/2024 9:58:00 AM#, #3/6/2024 11:59:30 PM#}, dt.AsEnumerable().Select(Function(r) CDate(r(0))).ToArray())
    End Sub

    ' F10 removes the chosen pair (not the last one shown), and Save leaves its punches out.
    <Fact>
    Public Sub Employee_wise_punch_F10_removes_the_chosen_punch_for_good()
        Dim strCon As String = PunchDatabase()
        For Each strTime As String In {"2024-03-06 09:00", "2024-03-06 13:00", "2024-03-06 14:00", "2024-03-06 18:30"}
            Punch(strCon, 1, strTime)
        Next
        Dim frm As New frmPunch_Correction(1, "Asha", "MODIFY", #3/6/2024#, #3/6/2024#, "101", 1, 0, "PUNCH_CORRECTION", "SQL")
        frm.Show()
        Application.DoEvents()
        frm.dgv_Attendance.Focus()
        frm.dgv_Attendance.CurrentCell = frm.dgv_Attendance.Item("enter_time", 0)

        WithDialogs(Sub() CustomGridViewTests.PressKey(frm, Keys.F10))
        Assert.Equal({#3/6/2024 2:00:00 PM#}, frm.dgv_Attendance.Rows.Cast(Of DataGridViewRow).Select(Function(r) CDate(r.Cells("enter_time").Value)).ToArray())
        Assert.Contains("Record Save", WithDialogs(Sub() frm.btn_Save.PerformClick()))

        Dim dt As DataTable = Rows(strCon, "select Att_PunchRecDate from Tran_DeviceAttRec where Emp_id=1 order by Att_PunchRecDate")
        Assert.Equal({#3/6/2024 2:00:00 PM#, #3/6/2024 6:30:00 PM#}, dt.AsEnumerable().Select(Function(r) CDate(r(0))).ToArray())
    End Sub

    ' Calculate shows the processed days; Save writes the grid's days back and reports their number
    ' (BulkInsert_tran's Boolean was once read as the count, so success was reported as failure).
    <Fact>
    Public Sub Employee_calculate_saves_the_processed_days()
        Dim strCon As String = PunchDatabase()
        Punch(strCon, 1, "2024-03-04 10:00")
        Punch(strCon, 1, "2024-03-04 18:30")
        Dim frm As New frmPunch_Correction(1, "Asha", "MODIFY", #3/4/2024#, #3/5/2024#, "101", 1, 0, "ATTENDANCE_PROCESS", "SQL")
        frm.Show()
        Application.DoEvents()
        Assert.Equal(2, frm.dgv_Attendance.RowCount)
        Assert.Equal(1005, CInt(frm.dgv_Attendance.Item("work_id", 0).Value))
        frm.dgv_Attendance.Item("work_id", 1).Value = 20

        Assert.Contains("Record Save", WithDialogs(Sub() frm.btn_Save.PerformClick()))

        Dim dt As DataTable = Rows(strCon, "select work_id from FinalDay_Attendance where Emp_id=1 order by Att_month")
        Assert.Equal({1005, 20}, dt.AsEnumerable().Select(Function(r) CInt(r(0))).ToArray())
    End Sub

    ' Changing the in time of an absent day (no in time) in its date editor shows no error.
    <Fact>
    Public Sub Employee_calculate_takes_an_in_time_on_an_absent_day()
        PunchDatabase()
        Dim frm As New frmPunch_Correction(1, "Asha", "MODIFY", #3/5/2024#, #3/5/2024#, "101", 1, 0, "ATTENDANCE_PROCESS", "SQL")
        frm.Show()
        Application.DoEvents()
        Assert.True(IsDBNull(frm.dgv_Attendance.Item("enter_time", 0).Value))
        Dim picker As DateTimePicker = Nothing
        AddHandler frm.dgv_Attendance.EditingControlShowing, Sub(sender, e) picker = CType(e.Control, DateTimePicker)
        frm.dgv_Attendance.CurrentCell = frm.dgv_Attendance.Item("enter_time", 0)
        Assert.Empty(WithDialogs(Sub()
                                     Assert.True(frm.dgv_Attendance.BeginEdit(True))
                                     picker.Value = #3/5/2024 10:00:00 AM#
                                 End Sub))
    End Sub

    <Fact>
    Public Sub Employee_datewise_punch_applies_in_and_out_to_the_selected_employees()
        Dim strCon As String = PunchDatabase()
        Punch(strCon, 2, "2024-03-04 10:05")
        Using host As New Form()
            Dim panel As New UserControl_Attendance("PUNCH_DAILY", "Date Wise Attendance Log Details")
            host.Controls.Add(panel)
            host.Show()
            Application.DoEvents()
            panel.dtp_To.Value = #3/4/2024#
            Application.DoEvents()
            Assert.Equal(2, panel.dgvMain.RowCount)
            Dim captions As List(Of String) = WithDialogs(Sub() panel.btn_Modify.PerformClick(),
                Sub(frm)
                    Dim punchForm As frmDateWisePunch = TryCast(frm, frmDateWisePunch)
                    If punchForm Is Nothing Then Return
                    Assert.Equal(2, punchForm.dgv_Attendance.RowCount)
                    punchForm.dtp_InTime.Value = #3/4/2024 9:30:00 AM#
                    punchForm.dtp_OutTime.Value = #3/4/2024 6:45:00 PM#
                    punchForm.btn_Apply.PerformClick()
                    punchForm.btn_Save.PerformClick()
                End Sub)
            Assert.Contains("Record Save", captions)
        End Using
        Dim dt As DataTable = Rows(strCon, "select Emp_id, convert(varchar(5),Att_PunchRecDate,108) as t from Tran_DeviceAttRec where tag_type='EMPLOYEE' order by Emp_id, Att_PunchRecDate")
        Assert.Equal({"1 09:30", "1 18:45", "2 09:30", "2 10:05", "2 18:45"}, dt.AsEnumerable().Select(Function(r) r(0).ToString & " " & r(1).ToString).ToArray())
    End Sub

    ' Modify lists only the employees whose processed day has no worked minutes; a No to the save prompt leaves the form open.
    <Fact>
    Public Sub Employee_datewise_punch_modify_leaves_out_a_worked_day_and_a_no_keeps_it_open()
        Dim strCon As String = PunchDatabase()
        Punch(strCon, 1, "2024-03-04 10:00")
        Punch(strCon, 1, "2024-03-04 18:30")
        Process(#3/4/2024#, #3/4/2024#, 1, 2)
        Using frm As New frmDateWisePunch("MODIFY", #3/4/2024#, New System.Text.StringBuilder, 0, "PUNCH_DAILY", 0, "SQL")
            frm.Show()
            Application.DoEvents()
            Assert.Equal({2}, frm.dgv_Attendance.Rows.Cast(Of DataGridViewRow).Select(Function(r) CInt(r.Cells("emp_id").Value)).ToArray())
            WithDialogs(Sub() frm.btn_Apply.PerformClick())
            WithDialogs(Sub() frm.btn_Save.PerformClick(), Nothing, DialogResult.No)
            Assert.True(frm.Visible)
        End Using
        Assert.Equal(2, Rows(strCon, "select * from Tran_DeviceAttRec").Rows.Count)
    End Sub

    <Fact>
    Public Sub Student_datewise_punch_lists_the_session_and_deletes_a_punch()
        Dim strCon As String = PunchDatabase()
        Punch(strCon, 11, "2024-03-04 09:50", "STUDENT")
        Punch(strCon, 12, "2024-03-04 10:30", "STUDENT")
        Using host As New Form()
            Dim panel As New UserControl_StudentAttendanceList("PUNCH_DAILY", "Date Wise Attendance Log Details")
            host.Controls.Add(panel)
            host.Show()
            Application.DoEvents()
            panel.dtp_To.Value = #3/4/2024#
            Application.DoEvents()
            Assert.Equal(2, panel.dgvMain.RowCount)
            Assert.Equal("Mira Das", panel.dgvMain.Item("Employee Name", 0).Value)
            panel.dgvMain.Item("chk", 1).Value = 1
            WithDialogs(Sub() panel.btn_Delete.PerformClick())
        End Using
        Dim dt As DataTable = Rows(strCon, "select Emp_id from Tran_DeviceAttRec where tag_type='STUDENT'")
        Assert.Equal({11}, dt.AsEnumerable().Select(Function(r) CInt(r(0))).ToArray())
    End Sub

    <Fact>
    Public Sub Student_datewise_present_absent_marks_a_student_present()
        Dim strCon As String = PunchDatabase()
        Run(strCon, "exec Attendance_Process_All_Stu_Adv '2024-03-04','2024-03-04 23:59',1")
        Using host As New Form()
            Dim panel As New UserControl_StudentAttendanceList("STU_ATTENDANCE", "Student Date Wise Attendance")
            host.Controls.Add(panel)
            host.Show()
            Application.DoEvents()
            panel.dtp_From.Value = #3/4/2024#
            panel.dtp_To.Value = #3/4/2024#
            Application.DoEvents()
            Assert.Equal({"A", "A"}, panel.dgvMain.Rows.Cast(Of DataGridViewRow)().Select(Function(r) r.Cells("Status").Value.ToString).ToArray())
            panel.dgvMain.Item("chk", 0).Value = 1
            WithDialogs(Sub() panel.btn_Modify.PerformClick())
            Assert.Equal({"P", "A"}, panel.dgvMain.Rows.Cast(Of DataGridViewRow)().Select(Function(r) r.Cells("Status").Value.ToString).ToArray())
        End Using
    End Sub

    <Fact>
    Public Sub Employee_attendance_process_totals_the_month_of_the_selected_employees()
        Dim strCon As String = PunchDatabase()
        Punch(strCon, 1, "2024-03-04 10:00")
        Punch(strCon, 1, "2024-03-04 19:30")
        Run(strCon, "insert into emp_leave_entry (id,employee_id,leave_group,leave_id,leave_from,leave_till,leave_status,taken,is_approved) values (1,1,1,20,'2024-03-05','2024-03-05','Full Day',1,'A')")
        SelectEmployees(1)
        Dim frm As New frmEmpMonthly_Working("MODIFY", #3/1/2024#, #3/31/2024#, New System.Text.StringBuilder, 0, "ATTENDANCE_PROCESS", "SQL")
        frm.Show()
        Application.DoEvents()
        Assert.Equal(0, frm.dgv_Working.RowCount)

        Assert.Equal({"Attendance Process"}, WithDialogs(Sub() frm.btn_Save.PerformClick()).ToArray())

        Assert.Equal(1, frm.dgv_Working.RowCount)
        Dim drRow As DataGridViewRow = frm.dgv_Working.Rows(0)
        ' March 2024: 5 Sundays, Holi on the 8th, present on the 4th, leave on the 5th, the other 23 days absent.
        Assert.Equal(1.0, CDbl(drRow.Cells("total_present").Value))
        Assert.Equal(1.0, CDbl(drRow.Cells("total_leave").Value))
        Assert.Equal(1.0, CDbl(drRow.Cells("total_holiday").Value))
        Assert.Equal(5.0, CDbl(drRow.Cells("total_weeklyoff").Value))
        Assert.Equal(23.0, CDbl(drRow.Cells("total_absent").Value))
        Assert.Equal(8.0, CDbl(drRow.Cells("total_days").Value))
        Assert.Equal("1:00", drRow.Cells("total_ot").Value)
        frm.Close()
    End Sub

    ' The month picked for a group whose period starts on the 31st starts it on a shorter month's last day.
    <Fact>
    Public Sub Employee_attendance_process_starts_a_31st_period_on_a_shorter_months_last_day()
        Dim strCon As String = PunchDatabase()
        Run(strCon, "update category_master_tra set att_start_date='2024-01-31'")
        Using host As New Form()
            Dim panel As New UserControl_Attendance("CALCULATE_DAYS", "Attendance Process")
            host.Controls.Add(panel)
            host.Show()
            Application.DoEvents()
            Assert.Empty(WithDialogs(Sub() panel.dtp_Month.Value = #2/10/2024#))
            Assert.Equal({#2/29/2024#, #3/28/2024#}, {panel.dtp_From.Value.Date, panel.dtp_To.Value.Date})
        End Using
    End Sub

    <Fact>
    Public Sub Student_attendance_process_marks_the_session_by_the_group_rules()
        Dim strCon As String = PunchDatabase()
        Punch(strCon, 11, "2024-03-04 09:50", "STUDENT")
        Punch(strCon, 11, "2024-03-04 15:00", "STUDENT")
        Punch(strCon, 12, "2024-03-04 10:30", "STUDENT")
        Dim frm As New frmCalCulateStuAtt("SQL")
        frm.Show()
        Application.DoEvents()
        Assert.Equal("2024", frm.txt_SessionName.Text)
        frm.dtp_CalcMonth.Value = #3/4/2024#

        Assert.Equal({"Attendance calculated"}, WithDialogs(Sub() frm.btn_CalculateAtt.PerformClick()).ToArray())

        ' Rule 3 wants two punches for a present day: Kabir's single punch leaves him absent.
        Dim dt As DataTable = Rows(strCon, "select stu_id, work_id from Student_Attendance where Att_month='2024-03-04' order by stu_id")
        Assert.Equal({"11 1005", "12 1004"}, dt.AsEnumerable().Select(Function(r) r(0).ToString & " " & r(1).ToString).ToArray())
        Assert.Equal(31, CInt(Rows(strCon, "select count(*) from Student_Attendance where stu_id=11").Rows(0)(0)))
        Assert.Equal(1001, CInt(Rows(strCon, "select work_id from Student_Attendance where stu_id=11 and Att_month='2024-03-03'").Rows(0)(0)))
    End Sub

    ' Late arrival, early departure, overtime, the missed out punch, absence, holiday and leave days.
    <Fact>
    Public Sub Processing_marks_late_missed_absent_holiday_and_leave_days()
        Dim strCon As String = PunchDatabase()
        Punch(strCon, 1, "2024-03-04 10:25")
        Punch(strCon, 1, "2024-03-04 18:10")
        Punch(strCon, 1, "2024-03-06 09:50")
        Punch(strCon, 1, "2024-03-08 10:00")
        Punch(strCon, 1, "2024-03-08 14:00")
        Run(strCon, "insert into emp_leave_entry (id,employee_id,leave_group,leave_id,leave_from,leave_till,leave_status,taken,is_approved) values (1,1,1,20,'2024-03-07','2024-03-07','Full Day',1,'A')",
            "insert into emp_leave_entry (id,employee_id,leave_group,leave_id,leave_from,leave_till,leave_status,taken,is_approved) values (2,1,1,1006,'2024-03-09','2024-03-09','Full Day',1,'A')")
        Dim days As Dictionary(Of String, DataRow) = Process(#3/3/2024#, #3/9/2024#, 1)

        Assert.Equal(1001, days("1 03")("work_id"))
        Assert.Equal(1005, days("1 04")("work_id"))
        Assert.Equal(25, days("1 04")("shift_late_minute"))
        Assert.Equal(20, days("1 04")("early_dep_minute"))
        ' 10:25-18:10 less the 30 minutes' break.
        Assert.Equal(435, days("1 04")("tot_min"))
        Assert.Equal(1004, days("1 05")("work_id"))
        Assert.Equal(1005, days("1 06")("work_id"))
        Assert.True(IsDBNull(days("1 06")("out_time")))
        Assert.Equal("Missed Out Punch", days("1 06")("Remarks"))
        Assert.Equal(20, days("1 07")("work_id"))
        ' Working on a holiday earns no overtime unless rule 27 applies.
        Assert.Equal(1003, days("1 08")("work_id"))
        Assert.Equal(0, days("1 08")("ot_minute"))
        Assert.Equal(1006, days("1 09")("work_id"))
    End Sub

    ' An employee on a roster works the shift the Scheduler gave him that day (emp_shift_schedule); the others, and he
    ' on days off the roster, work their own.
    <Fact>
    Public Sub Processing_takes_the_roster_shift_of_the_day()
        Dim strCon As String = PunchDatabase()
        Run(strCon, "insert into shift_master (id,name,disp_name,shift_start,shift_end,shift_minute,expected_minute,totalbreak_no,shift_status) values (2,'Morning','Morning','1900-01-01 07:00','1900-01-01 15:00',480,480,0,'D')",
            "insert into emp_shift_schedule (month_date,employee_id,roster_id,shift_id,curr_shift_id,pre_shift_id) values ('2024-03-04',1,1,2,2,2)")
        For intId As Integer = 1 To 2
            Punch(strCon, intId, "2024-03-04 07:20")
            Punch(strCon, intId, "2024-03-04 15:00")
        Next
        Dim days As Dictionary(Of String, DataRow) = Process(#3/4/2024#, #3/5/2024#, 1, 2)

        Assert.Equal({2, 20, 0}, {CInt(days("1 04")("shift_id")), CInt(days("1 04")("shift_late_minute")), CInt(days("1 04")("early_dep_minute"))})
        ' Ravi is on General (10:00-18:30): not late, but gone 210 minutes early.
        Assert.Equal({1, 0, 210}, {CInt(days("2 04")("shift_id")), CInt(days("2 04")("shift_late_minute")), CInt(days("2 04")("early_dep_minute"))})
        Assert.Equal(1, days("1 05")("shift_id"))
    End Sub

    ' The group's rules: a late allowance (12), half day for short work (8), half day after too many
    ' late days (10), a weekly off between absent days is absent (3), and a half-day leave.
    <Fact>
    Public Sub Processing_follows_the_group_rules()
        Dim strCon As String = PunchDatabase()
        Run(strCon,
            "insert into category_master_tra (id,name,applicable_date,rule_id,disp_pos,applied,rule_name,time_value,first_weekly_off,second_weekly_off,att_start_date) values (1,'Staff','2024-01-01',12,12,1,'Maximum Late Allowed (in Minute)',10,'Sunday','None','1900-01-01')",
            "insert into category_master_tra (id,name,applicable_date,rule_id,disp_pos,applied,rule_name,time_value,first_weekly_off,second_weekly_off,att_start_date) values (1,'Staff','2024-01-01',8,8,1,'Treat as Half Day, if work duration is less than (in Minute)',300,'Sunday','None','1900-01-01')",
            "insert into category_master_tra (id,name,applicable_date,rule_id,disp_pos,applied,rule_name,time_value,first_weekly_off,second_weekly_off,att_start_date) values (1,'Staff','2024-01-01',10,10,1,'Treat as HalfDay, If Person is Late in a month more than (in Days)',1,'Sunday','None','1900-01-01')",
            "insert into category_master_tra (id,name,applicable_date,rule_id,disp_pos,applied,rule_name,time_value,first_weekly_off,second_weekly_off,att_start_date) values (1,'Staff','2024-01-01',3,3,1,'Consider Weekly-Off as Absent, if Absent before and after Weekly-Off',0,'Sunday','None','1900-01-01')",
            "insert into emp_leave_entry (id,employee_id,leave_group,leave_id,leave_from,leave_till,leave_status,taken,is_approved) values (1,2,1,20,'2024-03-13','2024-03-13','Half Day',0.5,'A')")
        Punch(strCon, 1, "2024-03-11 10:08")
        Punch(strCon, 1, "2024-03-11 18:30")
        Punch(strCon, 1, "2024-03-12 10:20")
        Punch(strCon, 1, "2024-03-12 18:30")
        Punch(strCon, 1, "2024-03-13 10:30")
        Punch(strCon, 1, "2024-03-13 18:30")
        Punch(strCon, 1, "2024-03-14 10:00")
        Punch(strCon, 1, "2024-03-14 14:00")
        Dim days As Dictionary(Of String, DataRow) = Process(#3/9/2024#, #3/14/2024#, 1, 2)

        ' 8 minutes late is within the allowance; the first late day stays a full day, the second is a half day.
        Assert.Equal(0, days("1 11")("shift_late_minute"))
        Assert.Equal("Full Day", days("1 12")("day_status"))
        Assert.Equal(20, days("1 12")("shift_late_minute"))
        Assert.Equal("Half Day", days("1 13")("day_status"))
        Assert.Equal({1005, 1004}, {CInt(days("1 13")("I_Half")), CInt(days("1 13")("II_Half"))})
        ' 10:00-14:00 less the break is 210 minutes, under 300.
        Assert.Equal("Half Day", days("1 14")("day_status"))
        ' Ravi is absent on Saturday and Monday, so Sunday counts as absent; Asha came on Monday.
        Assert.Equal(1004, days("2 10")("work_id"))
        Assert.Equal(1004, days("1 09")("work_id"))
        Assert.Equal(1001, days("1 10")("work_id"))
        Assert.Equal("Half Day", days("2 13")("day_status"))
        Assert.Equal({20, 1004}, {CInt(days("2 13")("I_Half")), CInt(days("2 13")("II_Half"))})
    End Sub
End Class
