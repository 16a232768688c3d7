Imports System.Data.SqlClient
Imports System.IO
Imports BCLEFM
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports Ixdador

''' <summary>
''' The employee reports of the Report menu through frm_ReportCaller and frmReportsViewer, on a database
''' made from the program's scripts: employees E1 Asha and E2 Ravi of group Staff (Sunday off, break
''' deducted) on the General shift (10:00-18:30, 30 minutes' break), holiday 8 March, March 2024 processed.
''' E1: 4th on time, 5th 20 minutes late, 6th absent, 7th casual leave. E2: 4th an hour over, 5th half an
''' hour early, 6th one punch, 7th on duty. E1 has 12 casual leaves for 2024, rates Basic 31000 for March and Advance 500
''' from February (saved apart), and the Morning shift on the 12th by roster.
''' </summary>
<Collection("SqlServer")>
Public Class ReportTests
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

    Private Shared Sub Punch(ByVal strCon As String, ByVal intId As Integer, ByVal strTime As String)
        Run(strCon, "insert into Tran_DeviceAttRec (Punch_month,Emp_id,Card_Number,Att_PunchDownDate,Att_PunchRecDate,Dev_Id,Dev_Location,Dev_Direction,Punch_RawDate,Dev_Verify,Punch_Tag,Aprved_Tag,Apl_userid,comp_id,remarks,tag_type) " &
            "values ('2024-03-01'," & intId & ",'" & (100 + intId) & "','" & strTime & "','" & strTime & "','D1','1','IN/OUT','" & strTime & "','Fp','Device','A',0,1,'','EMPLOYEE')")
    End Sub

    Private Function ReportDatabase() As String
        Dim strCon As String = fixture.NewDatabase()
        Run(strCon,
            "insert into school_master (id,code,school_nm,addressL1) values (1,'C1','City College','Ring Road')",
            "insert into branch_master (id,name) values (1,'Delhi')",
            "insert into emp_common_master (id,name,tag_type,disp_name) values (1,'Accounts','DEPARTMENT','Acc')",
            "insert into emp_common_master (id,name,tag_type,disp_name) values (2,'Clerk','DESIGNATION','Clk')",
            "insert into emp_common_master (id,name,tag_type,disp_name) values (20,'Casual Leave','LEAVETYPE','CL')",
            "insert into emp_common_master (id,name,tag_type,disp_name) values (1001,'Weekly off-I','DAYSTATUS','WO-I')",
            "insert into emp_common_master (id,name,tag_type,disp_name) values (1003,'Holiday','DAYSTATUS','H')",
            "insert into emp_common_master (id,name,tag_type,disp_name) values (1004,'Absent','DAYSTATUS','A')",
            "insert into emp_common_master (id,name,tag_type,disp_name) values (1005,'Present','DAYSTATUS','P')",
            "insert into emp_common_master (id,name,tag_type,disp_name) values (1006,'On Duty','DAYSTATUS','OD')",
            "insert into category_master_tra (id,name,applicable_date,rule_id,disp_pos,applied,rule_name,time_value,first_weekly_off,second_weekly_off,att_start_date) values (1,'Staff','2024-01-01',7,7,1,'Deduct Break Time from working Hours',0,'Sunday','None','1900-01-01')",
            "insert into shift_master (id,name,disp_name,shift_start,shift_end,shift_minute,expected_minute,totalbreak_no,shift_status) values (1,'General','General','1900-01-01 10:00','1900-01-01 18:30',510,510,1,'D')",
            "insert into shift_master (id,name,disp_name,shift_start,shift_end,shift_minute,expected_minute,totalbreak_no,shift_status) values (2,'Morning','Morning','1900-01-01 06:00','1900-01-01 14:00',480,480,0,'D')",
            "insert into emp_common_master (id,name,tag_type,disp_name) values (10,'Day','SHIFTGROUP','Day')",
            "insert into grp_master_assign (grp_id,master_id,tag_type,applicable_month) values (10,1,'SHIFTGROUPDTL','2024-01-01')",
            "insert into grp_master_assign (grp_id,master_id,tag_type,applicable_month) values (10,2,'SHIFTGROUPDTL','2024-01-01')",
            "insert into shiftbreak_dtl (shift_id,name,start_time,end_time,total_minute) values (1,'BRK-1','1900-01-01 13:00','1900-01-01 13:30',30)",
            "insert into holiday_master (id,name,[date],category) values (1,'Holi','2024-03-08','Gazetted')",
            "insert into holidaygroup_master (id,holiday_id,group_name) values (1,1,'North')",
            "insert into employees (employee_id,employee_code,employee_fname,employee_lname,gender,comp_id,branch_id,department_id,designation_id,grade_id,category_id,join_date,left_date,card_no,holiday_group,leave_group,shift_groupid,shift_id,deleted) values (1,'E1','Asha','Rao','Female',1,1,1,2,0,1,'2024-01-01','1900-01-01','101',1,1,10,1,0)",
            "insert into employees (employee_id,employee_code,employee_fname,employee_lname,gender,comp_id,branch_id,department_id,designation_id,grade_id,category_id,join_date,left_date,card_no,holiday_group,leave_group,shift_groupid,shift_id,deleted) values (2,'E2','Ravi','Kumar','Male',1,1,1,2,0,1,'2024-01-01','1900-01-01','102',1,1,10,1,0)",
            "insert into Device_info (Dev_Id,Dev_Code,Dev_Name,Dev_Location,Dev_WorkingStat,Product,Comp_id,Dev_Direction,tag_type) values (1,'D1','Gate',1,'Active','S-B100',1,'IN/OUT','BIOMETRIC')")
        m_Variable.G_ConString = strCon
        m_Variable.intGlobalUserID = 1
        m_Variable.intGlobalAppType = 2
        m_Variable.blnSqlServer = True
        m_Variable.blnAccess = False
        Return strCon
    End Function

    ' Runs action while a timer answers every message box and hands each other new form to onForm;
    ' returns the captions of the message boxes.
    Private Shared Function WithDialogs(ByVal action As Action, Optional ByVal onForm As Action(Of Form) = Nothing) As List(Of String)
        Dim captions As New List(Of String)
        Dim seen As New HashSet(Of Form)(Application.OpenForms.Cast(Of Form)())
        Using tmr As New Timer()
            tmr.Interval = 50
            AddHandler tmr.Tick, Sub()
                                     For Each frm As Form In Application.OpenForms.Cast(Of Form)().ToList()
                                         If frm.GetType().Name = "MessageBoxForm" Then
                                             captions.Add(frm.Text)
                                             frm.DialogResult = DialogResult.Yes
                                         ElseIf onForm IsNot Nothing AndAlso frm.Visible AndAlso seen.Add(frm) Then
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

    ' The March data: punches, a leave and an on-duty entry, rates; then March processed and totalled.
    Private Function ProcessedDatabase() As String
        Dim strCon As String = ReportDatabase()
        For Each strPunch As String In {"1 2024-03-04 10:00", "1 2024-03-04 18:30", "1 2024-03-05 10:20", "1 2024-03-05 18:30",
                                         "2 2024-03-04 10:00", "2 2024-03-04 19:30", "2 2024-03-05 10:00", "2 2024-03-05 18:00", "2 2024-03-06 10:00"}
            Punch(strCon, CInt(strPunch.Substring(0, 1)), strPunch.Substring(2))
        Next
        Run(strCon,
            "insert into emp_leave_entry (id,employee_id,leave_group,leave_id,leave_from,leave_till,leave_status,taken,is_approved,reason) values (1,1,1,20,'2024-03-07','2024-03-07','Full Day',1,'A','Family')",
            "insert into emp_leave_entry (id,employee_id,leave_group,leave_id,leave_from,leave_till,leave_status,taken,is_approved,reason) values (2,2,1,1006,'2024-03-07','2024-03-07','Full Day',1,'A','Client visit')",
            "insert into emp_leave (employee_id,leave_group,leave_id,opening,balance,carry_forward,for_year) values (1,1,20,12,12,0,'2024-01-01')",
            "insert into emp_allowance_tra (month_date,employee_id,alw_id,alw_name,alw_nature,calc_type,alw_amount,alw_value) values ('2024-03-01',1,1,'Basic','E','Month',31000,0)",
            "insert into emp_allowance_tra (month_date,employee_id,alw_id,alw_name,alw_nature,calc_type,alw_amount,alw_value) values ('2024-02-01',1,6,'Advance','D','Month',500,0)",
            "insert into emp_shift_schedule (month_date,employee_id,roster_id,shift_id,curr_shift_id,pre_shift_id) values ('2024-03-12',1,0,2,2,0)")
        Dim dt As New DataTable
        dt.Columns.Add("employee_id", GetType(Integer))
        dt.Rows.Add(1)
        dt.Rows.Add(2)
        ModGeneral.CraeteStaticBulk_EmpTable(dt, "SQL")
        Using objMaster As New TORMENEXCommonMaster(strCon, "ATTENDANCE_PROCESS_ALL", "SQL", 1)
            objMaster.Execute_StoredProcedure(m_Variable.strstaticTable, #3/1/2024#, #3/31/2024#, 0, "SQL", 0, "")
        End Using
        Run(strCon, "exec Insert_All_AttendanceMaster '2024-03-01', '" & m_Variable.strstaticTable & "'")
        Return strCon
    End Function

    ' Shows the caller, lets setUp choose the report, presses Generate and exports the report the viewer shows
    ' (as Excel: tab-separated text) to a file, which it reads back; returns its lines, empty when no viewer
    ' came. captions gets the captions of the message boxes.
    Private Shared Function Generate(ByVal frm As frm_ReportCaller, ByVal setUp As Action, ByRef captions As List(Of String)) As String()
        Dim strFile As String = Path.GetTempFileName()
        Dim lines As String() = {}
        Dim viewerShown As frmReportsViewer = Nothing
        frm.Show()
        Application.DoEvents()
        setUp()
        Application.DoEvents()
        captions = WithDialogs(Sub() frm.btn_Generate.PerformClick(),
            Sub(frmNew)
                Dim viewer As frmReportsViewer = TryCast(frmNew, frmReportsViewer)
                If viewer Is Nothing Then Return
                viewerShown = viewer
                Dim rd As ReportDocument = CType(viewer.crReports.ReportSource, ReportDocument)
                rd.ExportOptions.ExportFormatType = ExportFormatType.Excel
                rd.ExportOptions.ExportDestinationType = ExportDestinationType.DiskFile
                rd.ExportOptions.DestinationOptions = New DiskFileDestinationOptions With {.DiskFileName = strFile}
                rd.Export()
                lines = File.ReadAllLines(strFile)
                viewer.btnExit.PerformClick()
            End Sub)
        frm.Close()
        If viewerShown IsNot Nothing Then viewerShown.Dispose()
        File.Delete(strFile)
        Return lines
    End Function

    ' The value in column strColumn of the first row of the exported table strTable whose cells hold all of
    ' arrKeys.
    Private Shared Function Cell(ByVal lines As String(), ByVal strTable As String, ByVal strColumn As String, ByVal ParamArray arrKeys() As String) As String
        Dim intStart As Integer = Array.IndexOf(lines, strTable)
        Assert.True(intStart >= 0, "No table " & strTable & " in the report: " & String.Join(" / ", lines))
        Dim arrHead As String() = lines(intStart + 1).Split(ControlChars.Tab)
        For Each strLine As String In lines.Skip(intStart + 2).TakeWhile(Function(l) l <> "")
            Dim arrCells As String() = strLine.Split(ControlChars.Tab)
            If arrKeys.All(Function(k) arrCells.Contains(k)) Then Return arrCells(Array.IndexOf(arrHead, strColumn))
        Next
        Throw New Xunit.Sdk.XunitException("No row with " & String.Join(", ", arrKeys) & " in " & strTable & ": " & String.Join(" / ", lines))
    End Function

    ' A click of the left mouse button in the middle of the cell, as the grid gets it from the window.
    Private Shared Sub Click(ByVal dgv As DataGridView, ByVal cell As DataGridViewCell)
        Dim rect As Rectangle = dgv.GetCellDisplayRectangle(cell.ColumnIndex, cell.RowIndex, False)
        Dim args As New MouseEventArgs(MouseButtons.Left, 1, rect.X + rect.Width \ 2, rect.Y + rect.Height \ 2, 0)
        For Each strEvent As String In {"OnMouseDown", "OnMouseUp", "OnMouseClick"}
            GetType(Control).Assembly.GetType("System.Windows.Forms.DataGridView").GetMethod(strEvent, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(dgv, {args})
        Next
        Application.DoEvents()
    End Sub

    <Fact>
    Public Sub Daily_late_arrival_report_shows_the_minutes_late()
        ProcessedDatabase()
        Dim frm As New frm_ReportCaller("DAILY", "Daily Attendance Report", 0, "SQL")
        Dim captions As List(Of String) = Nothing
        Dim lines As String() = Generate(frm, Sub()
                                                  frm.RadioButton4.Checked = True
                                                  frm.dtp_From.Value = #3/5/2024#
                                              End Sub, captions)
        Assert.Empty(captions)
        Assert.Equal("Late Arrival", frm.RadioButton4.Text)
        Assert.Equal("20", Cell(lines, "Daily_Attendance", "shift_late_minute", "E1"))
        Assert.DoesNotContain(lines, Function(l) l.StartsWith("E2" & ControlChars.Tab))
    End Sub

    <Fact>
    Public Sub Monthly_summary_counts_the_processed_days()
        ProcessedDatabase()
        Dim frm As New frm_ReportCaller("MONTHLY", "Monthly Attendance Report", 6, "SQL")
        Dim captions As List(Of String) = Nothing
        Dim lines As String() = Generate(frm, Sub() frm.dtp_From.Value = #3/12/2024#, captions)
        Assert.Empty(captions)
        Assert.Equal("Month Wise", frm.ddl_FilterBy.Text)
        ' 31 days: 5 Sundays off, the 8th a holiday, the 4th and 5th present, the 7th on leave.
        Assert.Equal("22", Cell(lines, "Salary_Report", "tot_absent", "E1"))
        Assert.Equal("2", Cell(lines, "Salary_Report", "tot_present", "E1"))
        Assert.Equal("1", Cell(lines, "Salary_Report", "tot_leave", "E1"))
        Assert.Equal("9", Cell(lines, "Salary_Report", "tot_att_days", "E1"))
    End Sub

    <Fact>
    Public Sub Pay_slip_pays_the_paid_days_of_the_month()
        ProcessedDatabase()
        Dim frm As New frm_ReportCaller("SALARY", "Monthly Salary Report", 0, "SQL")
        Dim captions As List(Of String) = Nothing
        Dim lines As String() = Generate(frm, Sub() frm.dtp_From.Value = #3/1/2024#, captions)
        Assert.Empty(captions)
        ' Basic 31000 for 9 paid days of 31, less the advance of 500.
        Assert.Equal("9000", Cell(lines, "Earning_Detail: Emp_Earning", "paid", "Basic"))
        Assert.Equal("8500", Cell(lines, "Emp_info_PaySlip", "paid", "E1"))
    End Sub

    <Fact>
    Public Sub Employee_info_lists_the_chosen_fields_in_their_order()
        ProcessedDatabase()
        Dim frm As New frm_ReportCaller("EMPMST", "Employee Information Report", 0, "SQL")
        Dim captions As List(Of String) = Nothing
        Dim lines As String() = Generate(frm, Sub() frm.chk_AllField.Checked = False, captions)
        Assert.Empty(lines)
        Assert.Equal({"Invalid Field Selection"}, captions.ToArray())

        ' Ticking a field adds it to the print sequence (committing the tick once: Mono's commit of an
        ' unchanged cell raised the change again, without end).
        frm = New frm_ReportCaller("EMPMST", "Employee Information Report", 0, "SQL")
        lines = Generate(frm, Sub()
                                  frm.chk_AllField.Checked = False
                                  For Each strField As String In {"Employee Name", "Department"}
                                      Dim row As DataGridViewRow = frm.dgv_PrintOption.Rows.Cast(Of DataGridViewRow)().First(Function(r) CStr(r.Cells("field_name").Value) = strField)
                                      Click(frm.dgv_PrintOption, row.Cells("chk"))
                                  Next
                              End Sub, captions)
        Assert.Empty(captions)
        Assert.Equal("Employee Code, Employee Name, Department", frm.txt_DispFields.Text)
        Assert.Equal("2", Cell(lines, "Salary_Report", "sno", "E1", "Department"))
        Assert.Equal("Accounts", Cell(lines, "Salary_Report", "Field_Value", "E1", "Department"))
        Assert.Equal("Ravi Kumar", Cell(lines, "Salary_Report", "Field_Value", "E2", "Employee Name"))
    End Sub

    <Fact>
    Public Sub Leave_card_shows_the_balance_after_the_leave_taken()
        ProcessedDatabase()
        Dim frm As New frm_ReportCaller("LEAVE", "Employee Leave Report", 8, "SQL")
        Dim captions As List(Of String) = Nothing
        Dim lines As String() = Generate(frm, Sub()
                                                  frm.dtp_From.Value = #3/1/2024#
                                                  frm.dtp_Till.Value = #3/31/2024#
                                              End Sub, captions)
        Assert.Empty(captions)
        Assert.Equal("Leave Card", frm.RadioButton1.Text)
        Assert.Equal("1", Cell(lines, "Emp_Leave", "taken", "E1", "CL"))
        Assert.Equal("11", Cell(lines, "Emp_Leave", "balance", "E1", "CL"))
    End Sub

    <Fact>
    Public Sub On_duty_summary_counts_the_days_on_duty_in_the_month()
        ProcessedDatabase()
        Dim frm As New frm_ReportCaller("ODLEAVE", "Employee On-Duty Report", 9, "SQL")
        Dim captions As List(Of String) = Nothing
        Dim lines As String() = Generate(frm, Sub()
                                                  frm.ddl_FilterBy.SelectedIndex = 2
                                                  frm.dtp_From.Value = #3/7/2024#
                                              End Sub, captions)
        Assert.Empty(captions)
        Assert.Equal("1", Cell(lines, "Emp_Leave", "taken", "E2", "March"))
    End Sub

    <Fact>
    Public Sub Shift_schedule_shows_the_roster_shift_else_the_employee_shift()
        ProcessedDatabase()
        Dim frm As New frm_ReportCaller("SHIFT", "Employee Scheduler Report", 10, "SQL")
        Dim captions As List(Of String) = Nothing
        Dim lines As String() = Generate(frm, Sub()
                                                  frm.ddl_FilterBy.SelectedIndex = 1
                                                  frm.dtp_From.Value = #3/11/2024#
                                                  frm.dtp_Till.Value = #3/12/2024#
                                              End Sub, captions)
        Assert.Empty(captions)
        Assert.Equal("General", Cell(lines, "Shift_Schedule", "ShiftName", "E1", "11"))
        Assert.Equal("Morning", Cell(lines, "Shift_Schedule", "ShiftName", "E1", "12"))
    End Sub

    <Fact>
    Public Sub Daily_report_is_refused_without_an_employee_or_for_a_reversed_period_and_says_when_it_finds_nothing()
        ProcessedDatabase()
        Dim frm As New frm_ReportCaller("DAILY", "Daily Attendance Report", 0, "SQL")
        Dim captions As List(Of String) = Nothing
        Dim lines As String() = Generate(frm, Sub()
                                                  frm.ddl_FilterBy.SelectedIndex = 1
                                                  frm.dtp_From.Value = #3/20/2024#
                                                  frm.dtp_Till.Value = #3/10/2024#
                                              End Sub, captions)
        Assert.Empty(lines)
        Assert.Equal({"Invalid Period Selection"}, captions.ToArray())

        frm = New frm_ReportCaller("DAILY", "Daily Attendance Report", 0, "SQL")
        lines = Generate(frm, Sub()
                                  For Each row As DataGridViewRow In frm.dgv_EmpList.Rows
                                      row.Cells("chk").Value = 0
                                  Next
                              End Sub, captions)
        Assert.Empty(lines)
        Assert.Equal({"Require"}, captions.ToArray())

        ' No half day in the month: the viewer says so and closes (disposed in its own Load, it failed to show).
        frm = New frm_ReportCaller("DAILY", "Daily Attendance Report", 0, "SQL")
        lines = Generate(frm, Sub()
                                  frm.RadioButton3.Checked = True
                                  frm.dtp_From.Value = #3/5/2024#
                              End Sub, captions)
        Assert.Empty(lines)
        Assert.Equal({"Record not Found"}, captions.ToArray())
    End Sub
End Class
