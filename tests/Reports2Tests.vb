Imports System.Data.SqlClient
Imports System.IO
Imports System.Reflection
Imports BCLEFM
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports Ixdador

''' <summary>
''' The master, employee status, graph, memo, custom, device, batch and student reports of the Report menu, on a
''' database made from the program's scripts. March 2024 (Sundays off): E1 Asha (Permanent, Accounts) late 25, 40
''' and 15 minutes on the 4th, 5th and 7th; E2 Ravi (Probation, Accounts) joined on the 6th, left 90 minutes early
''' that day and never came again; E3 Meena (Permanent, Sales) came on the 4th and 5th and left on the 13th. Students
''' A1 Kiran and A2 Lata of class I-A came to batch B1 (10:00-11:00, Maths on the 4th, Physics on the 5th): Kiran both
''' days, Lata on the 4th. Terminal D1 took every punch, D2 none. Days processed: 1 to 11 March.
''' </summary>
<Collection("SqlServer")>
Public Class Reports2Tests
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

    Private Shared Sub Punch(ByVal strCon As String, ByVal intId As Integer, ByVal strTag As String, ByVal dtTime As Date)
        Dim strTime As String = dtTime.ToString("yyyy-MM-dd HH:mm")
        Run(strCon, "insert into Tran_DeviceAttRec (Punch_month,Emp_id,Card_Number,Att_PunchDownDate,Att_PunchRecDate,Dev_Id,Dev_Location,Dev_Direction,Punch_RawDate,Dev_Verify,Punch_Tag,Aprved_Tag,Apl_userid,comp_id,remarks,tag_type) " &
            "values ('" & dtTime.ToString("yyyy-MM-01") & "'," & intId & ",'" & If(strTag = "EMPLOYEE", 100, 200) + intId & "','" & strTime & "','" & strTime & "','D1','1','IN/OUT','" & strTime & "','Fp','Device','A',0,1,'','" & strTag & "')")
    End Sub

    Private Function ReportDatabase() As String
        Dim strCon As String = fixture.NewDatabase()
        Run(strCon,
            "insert into country_state_city (id,name,parent_id,tag_type) values (1,'India',0,'COUNTRY')",
            "insert into country_state_city (id,name,parent_id,tag_type) values (2,'Delhi',1,'STATE')",
            "insert into country_state_city (id,name,parent_id,tag_type) values (3,'New Delhi',2,'CITY')",
            "insert into school_master (id,code,school_nm,addressL1) values (1,'C1','City College','Ring Road')",
            "insert into branch_master (id,name,addressL1,city_id,state_id,country_id,pin_code) values (1,'Delhi','Sector 5',3,2,1,'110001')",
            "insert into emp_common_master (id,name,tag_type,disp_name) values (1,'Accounts','DEPARTMENT','Acc')",
            "insert into emp_common_master (id,name,tag_type,disp_name) values (2,'Sales','DEPARTMENT','Sal')",
            "insert into emp_common_master (id,name,tag_type,disp_name) values (3,'Clerk','DESIGNATION','Clk')",
            "insert into emp_common_master (id,name,tag_type,disp_name) values (1001,'Weekly off-I','DAYSTATUS','WO-I')",
            "insert into emp_common_master (id,name,tag_type,disp_name) values (1004,'Absent','DAYSTATUS','A')",
            "insert into emp_common_master (id,name,tag_type,disp_name) values (1005,'Present','DAYSTATUS','P')",
            "insert into category_master_tra (id,name,applicable_date,rule_id,disp_pos,applied,rule_name,time_value,first_weekly_off,second_weekly_off,att_start_date) values (1,'Staff','2024-01-01',7,7,1,'Deduct Break Time from working Hours',0,'Sunday','None','1900-01-01')",
            "insert into shift_master (id,name,disp_name,shift_start,shift_end,shift_minute,expected_minute,totalbreak_no,shift_status) values (1,'General','General','1900-01-01 10:00','1900-01-01 18:30',510,510,0,'D')",
            "insert into emp_common_master (id,name,tag_type,disp_name) values (10,'Day','SHIFTGROUP','Day')",
            "insert into grp_master_assign (grp_id,master_id,tag_type,applicable_month) values (10,1,'SHIFTGROUPDTL','2024-01-01')",
            "insert into employees (employee_id,employee_code,employee_fname,employee_lname,gender,comp_id,branch_id,department_id,designation_id,grade_id,category_id,join_date,left_date,card_no,holiday_group,leave_group,shift_groupid,shift_id,deleted,employment_type) values (1,'E1','Asha','Rao','Female',1,1,1,3,0,1,'2024-01-01','1900-01-01','101',0,0,10,1,0,'Permanent')",
            "insert into employees (employee_id,employee_code,employee_fname,employee_lname,gender,comp_id,branch_id,department_id,designation_id,grade_id,category_id,join_date,left_date,card_no,holiday_group,leave_group,shift_groupid,shift_id,deleted,employment_type) values (2,'E2','Ravi','Kumar','Male',1,1,1,3,0,1,'2024-03-06','1900-01-01','102',0,0,10,1,0,'Probation')",
            "insert into employees (employee_id,employee_code,employee_fname,employee_lname,gender,comp_id,branch_id,department_id,designation_id,grade_id,category_id,join_date,left_date,card_no,holiday_group,leave_group,shift_groupid,shift_id,deleted,employment_type) values (3,'E3','Meena','Shah','Female',1,1,2,3,0,1,'2023-06-01','2024-03-13','103',0,0,10,1,0,'Permanent')",
            "insert into Device_info (Dev_Id,Dev_Code,Dev_Name,Dev_Location,Dev_WorkingStat,Product,Comp_id,Dev_Direction,tag_type) values (1,'D1','Gate',1,'Active','S-B100',1,'IN/OUT','BIOMETRIC')",
            "insert into Device_info (Dev_Id,Dev_Code,Dev_Name,Dev_Location,Dev_WorkingStat,Product,Comp_id,Dev_Direction,tag_type) values (2,'D2','Back Door',1,'Active','S-B100',1,'IN/OUT','BIOMETRIC')",
            "insert into Template_Master (id,name,from_date,to_date,template_details,remarks) values (1,'Late Arrival Datewise','2024-01-01','2024-01-01','You were late. Date : <From Date> Late Minute : <shift_late_minute>','')",
            "insert into Template_Master (id,name,from_date,to_date,template_details,remarks) values (6,'Absentees Continuous','2024-01-01','2024-01-01','You were absent. From Date : <From Date> To Date : <To Date>','')",
            "insert into session_master (id,start_date,end_date,session_name,is_default) values (1,'2023-04-01','2024-03-31','2023-24',1)",
            "insert into class_master (id,class_name,disp_name,section_name,tot_student,parent_id,seniority,order_no) values (1,'I','I','',40,0,1,0)",
            "insert into class_master (id,class_name,disp_name,section_name,tot_student,parent_id,seniority,order_no) values (2,'I','I','A',40,1,1,1)",
            "insert into session_master_tra (session_id,class_id) values (1,1)",
            "insert into studentgroup_master_tra (id,group_name,applicable_date,rule_id,disp_pos,applied,rule_name,first_weekly_off,second_weekly_off) values (1,'Primary','2023-04-01',1,1,1,'Present on one punch','Sunday','None')",
            "insert into student_master (student_id,admin_no,Card_no,enroll_no,class_id,stu_Fname,stu_Lname,father_name,gender,birth_date,admin_date,left_date,school_id,branch_id,session_id,stu_group_id,shift_id,holiday_groupid,Is_delete) values (1,'A1','201','R1',2,'Kiran','Das','Mohan','Male','2015-05-01','2023-04-01','1900-01-01',1,1,1,1,1,0,'N')",
            "insert into student_master (student_id,admin_no,Card_no,enroll_no,class_id,stu_Fname,stu_Lname,father_name,gender,birth_date,admin_date,left_date,school_id,branch_id,session_id,stu_group_id,shift_id,holiday_groupid,Is_delete) values (2,'A2','202','R2',2,'Lata','Iyer','Suresh','Female','2015-06-01','2023-04-01','1900-01-01',1,1,1,1,1,0,'N')",
            "insert into subject_master (id,sub_name,disp_name,sub_type,chkdes) values (1,'Maths','MAT','Theory',0)",
            "insert into subject_master (id,sub_name,disp_name,sub_type,chkdes) values (2,'Physics','PHY','Theory',0)",
            "insert into batch_master (id,batch_code,batch_name,start_date,end_date,remarks,start_time,end_time,IsActive,IsSmsRequired) values (1,'B1','Morning Batch','2024-03-01','2024-03-31','','1900-01-01 10:00','1900-01-01 11:00',1,0)",
            "insert into assign_batch_subject (sno,sub_id,batch_id,batch_date) values (1,1,1,'2024-03-04')",
            "insert into assign_batch_subject (sno,sub_id,batch_id,batch_date) values (2,2,1,'2024-03-05')")
        For Each strPunch As String In {"1 03-04 10:25", "1 03-04 18:30", "1 03-05 10:40", "1 03-05 18:30", "1 03-06 10:00", "1 03-06 18:30", "1 03-07 10:15", "1 03-07 18:30",
                                         "2 03-06 10:00", "2 03-06 17:00", "3 03-04 10:00", "3 03-04 18:30", "3 03-05 10:00", "3 03-05 18:30"}
            Punch(strCon, CInt(strPunch.Substring(0, 1)), "EMPLOYEE", Date.ParseExact("2024-" & strPunch.Substring(2), "yyyy-MM-dd HH:mm", Nothing))
        Next
        For Each strPunch As String In {"1 03-04 10:05", "1 03-04 10:55", "1 03-05 10:03", "1 03-05 10:58", "2 03-04 10:02", "2 03-04 10:57"}
            Punch(strCon, CInt(strPunch.Substring(0, 1)), "STUDENT", Date.ParseExact("2024-" & strPunch.Substring(2), "yyyy-MM-dd HH:mm", Nothing))
        Next
        m_Variable.G_ConString = strCon
        m_Variable.intGlobalUserID = 1
        m_Variable.intGlobalAppType = 2
        m_Variable.blnSqlServer = True
        m_Variable.blnAccess = False
        Dim dt As New DataTable
        dt.Columns.Add("employee_id", GetType(Integer))
        For intId As Integer = 1 To 3
            dt.Rows.Add(intId)
        Next
        ModGeneral.CraeteStaticBulk_EmpTable(dt, "SQL")
        Using objMaster As New TORMENEXCommonMaster(strCon, "ATTENDANCE_PROCESS_ALL", "SQL", 1)
            objMaster.Execute_StoredProcedure(m_Variable.strstaticTable, #3/1/2024#, #3/11/2024#, 0, "SQL", 0, "")
        End Using
        Run(strCon, "exec Attendance_Process_All_Stu_Adv '20240301', '20240311', 1")
        Return strCon
    End Function

    ''' <summary>
    ''' Runs action while a timer answers every message box (its caption kept in captions) and hands each other
    ''' form that shows to onForm: Mono's save dialog is given strSaveAs.
    ''' </summary>
    Private Shared Function WithDialogs(ByVal action As Action, Optional ByVal onForm As Action(Of Form) = Nothing, Optional ByVal strSaveAs As String = Nothing) As List(Of String)
        Dim captions As New List(Of String)
        Dim seen As New HashSet(Of Form)(Application.OpenForms.Cast(Of Form)())
        Using tmr As New Timer()
            tmr.Interval = 50
            AddHandler tmr.Tick, Sub()
                                     For Each frm As Form In Application.OpenForms.Cast(Of Form)().ToList()
                                         If frm.GetType().Name = "MessageBoxForm" Then
                                             If seen.Add(frm) Then captions.Add(frm.Text)
                                             frm.DialogResult = DialogResult.No
                                         ElseIf frm.Visible AndAlso Not TypeOf frm Is MyProgress AndAlso seen.Add(frm) Then
                                             Dim fi As FieldInfo = frm.GetType().GetField("owner", BindingFlags.NonPublic Or BindingFlags.Instance)
                                             Dim objDialog As Object = If(fi Is Nothing, Nothing, fi.GetValue(frm))
                                             If TypeOf objDialog Is SaveFileDialog Then
                                                 CType(GetType(FileDialog).GetField("fileNameComboBox", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(objDialog), ComboBox).Text = strSaveAs
                                                 Dim btn As Button = CType(GetType(FileDialog).GetField("openSaveButton", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(objDialog), Button)
                                                 frm.BeginInvoke(New Action(AddressOf btn.PerformClick))
                                             ElseIf onForm IsNot Nothing Then
                                                 Dim frmNew As Form = frm
                                                 frm.BeginInvoke(New Action(Sub() onForm(frmNew)))
                                             End If
                                         End If
                                     Next
                                 End Sub
            tmr.Start()
            action()
            tmr.Stop()
        End Using
        Return captions
    End Function

    ''' <summary>
    ''' Shows the caller, lets setUp choose the report, presses Generate and exports the report the viewer shows
    ''' (as Excel: tab-separated text); returns its lines, empty when no viewer came. captions gets the captions of
    ''' the message boxes.
    ''' </summary>
    Private Shared Function Generate(ByVal frm As Form, ByVal btnGenerate As Button, ByVal setUp As Action, ByRef captions As List(Of String)) As String()
        Dim strFile As String = Path.GetTempFileName()
        Dim lines As String() = {}
        frm.Show()
        Application.DoEvents()
        setUp()
        Application.DoEvents()
        captions = WithDialogs(Sub() btnGenerate.PerformClick(),
            Sub(frmNew)
                Dim viewer As frmReportsViewer = TryCast(frmNew, frmReportsViewer)
                If viewer Is Nothing Then Return
                Dim rd As ReportDocument = CType(viewer.crReports.ReportSource, ReportDocument)
                rd.ExportOptions.ExportFormatType = ExportFormatType.Excel
                rd.ExportOptions.ExportDestinationType = ExportDestinationType.DiskFile
                rd.ExportOptions.DestinationOptions = New DiskFileDestinationOptions With {.DiskFileName = strFile}
                rd.Export()
                lines = File.ReadAllLines(strFile)
                viewer.btnExit.PerformClick()
            End Sub)
        frm.Close()
        frm.Dispose()
        File.Delete(strFile)
        Return lines
    End Function

    ''' <summary>The value in column strColumn of the first row of table strTable whose cells hold all of arrKeys.</summary>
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

    ''' <summary>The main window, not shown, whose Report menu items are clicked.</summary>
    Private Shared Function MainWindow() As Time
        Dim objTime As New Time()
        GetType(Time).GetField("strDbtype", BindingFlags.NonPublic Or BindingFlags.Instance).SetValue(objTime, "SQL")
        Return objTime
    End Function

    <Fact>
    Public Sub Master_report_prints_the_branch_with_its_address_built_from_its_city_state_and_country()
        ReportDatabase()
        Dim frm As New frm_MasterReportCaller("MASTER", "Master Report", 11, "SQL")
        Dim captions As List(Of String) = Nothing
        Dim lines As String() = Generate(frm, frm.btn_Generate, Sub() frm.ddl_Master.Text = "Branch", captions)
        Assert.Empty(captions)
        Assert.Equal("Sector 5 , New Delhi, Delhi-110001, India", Cell(lines, "Master", "address", "Delhi"))
    End Sub

    <Fact>
    Public Sub Employee_report_shows_who_worked_or_left_in_the_period_with_their_days_present()
        ReportDatabase()
        Dim frm As New frm_ReportLeftJoin("EMP_STATUS", "Employee Information Report", 24, "SQL")
        Dim captions As List(Of String) = Nothing
        Dim lines As String() = Generate(frm, frm.btn_Generate, Sub()
                                                                     frm.ddl_ReportType.Text = "Working and Left Employees"
                                                                     frm.dtp_From.Value = #3/1/2024#
                                                                     frm.dtp_Till.Value = #3/15/2024#
                                                                 End Sub, captions)
        Assert.Empty(captions)
        Assert.Equal("4.0", Cell(lines, "Emp_Info_PaySlip", "days", "E1"))
        Assert.Equal("Working", Cell(lines, "Emp_Info_PaySlip", "day_status", "E1"))
        Assert.Equal("Left", Cell(lines, "Emp_Info_PaySlip", "day_status", "E3"))
        Assert.Equal("13/03/2024", Cell(lines, "Emp_Info_PaySlip", "Left Date", "E3"))
    End Sub

    <Fact>
    Public Sub Employee_report_counts_joiners_and_those_working_by_type_and_refuses_a_reversed_period_or_no_employee()
        ReportDatabase()
        Dim frm As New frm_ReportLeftJoin("EMP_STATUS", "Employee Information Report", 24, "SQL")
        Dim captions As List(Of String) = Nothing
        Dim lines As String() = Generate(frm, frm.btn_Generate, Sub()
                                                                     frm.dtp_From.Value = #3/1/2024#
                                                                     frm.dtp_Till.Value = #3/15/2024#
                                                                 End Sub, captions)
        ' Joined on the 6th: ten days of service to the 15th.
        Assert.Equal("10", Cell(lines, "Emp_Info_PaySlip", "days", "E2"))
        Assert.DoesNotContain(lines, Function(l) l.StartsWith("1" & ControlChars.Tab & "E1"))

        frm = New frm_ReportLeftJoin("EMP_STATUS", "Employee Information Report", 24, "SQL")
        lines = Generate(frm, frm.btn_Generate, Sub() frm.ddl_ReportType.Text = "Employee Count by Department", captions)
        Assert.Equal("1", Cell(lines, "Emp_Info_PaySlip", "Permanent", "Accounts"))
        Assert.Equal("1", Cell(lines, "Emp_Info_PaySlip", "Probation", "Accounts"))
        Assert.DoesNotContain(lines, Function(l) l.Contains("Sales"))

        frm = New frm_ReportLeftJoin("EMP_STATUS", "Employee Information Report", 24, "SQL")
        lines = Generate(frm, frm.btn_Generate, Sub()
                                                    frm.dtp_From.Value = #3/15/2024#
                                                    frm.dtp_Till.Value = #3/1/2024#
                                                End Sub, captions)
        Assert.Empty(lines)
        Assert.Equal({"Invalid Period Selection"}, captions.ToArray())

        frm = New frm_ReportLeftJoin("EMP_STATUS", "Employee Information Report", 24, "SQL")
        lines = Generate(frm, frm.btn_Generate, Sub() frm.chk_AllEmp.Checked = False, captions)
        Assert.Empty(lines)
        Assert.Equal({"Require"}, captions.ToArray())
    End Sub

    <Fact>
    Public Sub Graph_report_charts_todays_present_and_absent_employees_and_students()
        Dim strCon As String = ReportDatabase()
        Punch(strCon, 1, "EMPLOYEE", Now.Date.AddHours(9))
        Punch(strCon, 1, "STUDENT", Now.Date.AddHours(8))
        Dim values As New List(Of String)
        Using objTime As Time = MainWindow()
            WithDialogs(Sub() objTime.GraphReport.PerformClick(),
                Sub(frmNew)
                    Dim frmGraph As frmGraphViewer = TryCast(frmNew, frmGraphViewer)
                    If frmGraph Is Nothing Then Return
                    For intRow As Integer = 1 To 2
                        frmGraph.ChartShow2.Row = intRow
                        frmGraph.ChartShow2.Column = 1
                        values.Add(frmGraph.ChartShow2.RowLabel & " " & frmGraph.ChartShow2.Data)
                        frmGraph.ChartShow2.Column = 2
                        values.Add(frmGraph.ChartShow2.Data)
                    Next
                    frmGraph.btn_Exit.PerformClick()
                End Sub)
        End Using
        ' Live employees E1 (came) and E2 (didn't); E3 has left. Students A1 came, A2 didn't.
        Assert.Equal({"Absent 1", "1", "Present 1", "1"}, values.ToArray())
    End Sub

    <Fact>
    Public Sub Graph_report_refreshed_counts_only_todays_students_on_leave_or_on_duty()
        Dim strCon As String = ReportDatabase()
        ' Kiran's leave and Lata's day on duty were in February, not today.
        Run(strCon, "insert into emp_common_master (id,name,tag_type,disp_name) values (20,'Casual Leave','LEAVETYPE','CL')",
            "insert into Student_Attendance (Att_month,stu_id,Card_Number,work_id,day_status) values ('2024-02-28',1,'201',20,'Full Day')",
            "insert into Student_Attendance (Att_month,stu_id,Card_Number,work_id,day_status) values ('2024-02-28',2,'202',1006,'Full Day')")
        Dim values As New List(Of String)
        Dim captions As List(Of String)
        Using objTime As Time = MainWindow()
            captions = WithDialogs(Sub() objTime.GraphReport.PerformClick(),
                Sub(frmNew)
                    Dim frmGraph As frmGraphViewer = TryCast(frmNew, frmGraphViewer)
                    If frmGraph Is Nothing Then Return
                    frmGraph.btn_Refresh.PerformClick()
                    For intRow As Integer = 3 To 4
                        frmGraph.ChartShow2.Row = intRow
                        frmGraph.ChartShow2.Column = 1
                        values.Add(frmGraph.ChartShow2.RowLabel & " " & frmGraph.ChartShow2.Data)
                    Next
                    frmGraph.btn_Exit.PerformClick()
                End Sub)
        End Using
        Assert.Empty(captions)
        Assert.Equal({"Leave 0", "On Duty 0"}, values.ToArray())
    End Sub

    <Fact>
    Public Sub Late_arrival_memo_writes_each_late_day_and_its_minutes_into_the_template()
        ReportDatabase()
        Dim frm As New frm_ReportCallerMemo("MEMO", "Memo Report", 0, "SQL")
        Dim captions As List(Of String) = Nothing
        Dim lines As String() = Generate(frm, frm.btn_Generate, Sub()
                                                                     frm.dtp_From.Value = #3/1/2024#
                                                                     frm.dtp_Till.Value = #3/11/2024#
                                                                 End Sub, captions)
        Assert.Empty(captions)
        Assert.Equal("Late Arrival Datewise", frm.ddl_Template.Text)
        Assert.Equal("You were late. Date : 05/03/2024 Late Minute : 40", Cell(lines, "Template", "template_details", "E1", "05/03/2024"))
        Assert.Equal(3, lines.Count(Function(l) l.StartsWith("1" & ControlChars.Tab & "E1")))
    End Sub

    <Fact>
    Public Sub Continuous_absent_memo_takes_the_days_in_a_row_across_a_weekly_off_and_refuses_no_template()
        ReportDatabase()
        Dim frm As New frm_ReportCallerMemo("MEMO", "Memo Report", 0, "SQL")
        Dim captions As List(Of String) = Nothing
        Dim lines As String() = Generate(frm, frm.btn_Generate, Sub()
                                                                     frm.ddl_ReportType.Text = "Continuous Absent Memo"
                                                                     frm.nud_Days.Value = 4
                                                                     frm.dtp_From.Value = #3/1/2024#
                                                                     frm.dtp_Till.Value = #3/11/2024#
                                                                 End Sub, captions)
        Assert.Empty(captions)
        ' Ravi: absent 7, 8, 9 and 11 March, Sunday the 10th off between them.
        Assert.Equal("4", Cell(lines, "Template", "days", "E2"))
        Assert.Equal("You were absent. From Date : 07/03/2024 To Date : 11/03/2024", Cell(lines, "Template", "template_details", "E2"))

        frm = New frm_ReportCallerMemo("MEMO", "Memo Report", 0, "SQL")
        lines = Generate(frm, frm.btn_Generate, Sub()
                                                    frm.ddl_ReportType.Text = "Early Departure Memo"
                                                    frm.ddl_Template.SelectedIndex = -1
                                                End Sub, captions)
        Assert.Empty(lines)
        Assert.Equal({"Require"}, captions.ToArray())
    End Sub

    <Fact>
    Public Sub Custom_report_prints_the_template_columns_in_their_order_for_those_on_the_rolls()
        Dim strCon As String = ReportDatabase()
        Run(strCon, "insert into tbl_ReportTemplate (template_id,Name,SortName,Report_type,Remarks,Header,Subheader) values (1,'Staff List','STAFF','Employee','','Staff List','By Department')",
            "insert into tbl_ReportTemplateTransaction (template_id,FieldName,display_name) values (1,'Department','Dept')",
            "insert into tbl_ReportTemplateTransaction (template_id,FieldName,display_name) values (1,'Employee Name','Name')")
        Dim frm As New frm_CustomReport_Caller("SQL")
        Dim captions As List(Of String) = Nothing
        Dim lines As String() = Generate(frm, frm.btn_Generate, Sub()
                                                                     frm.dtp_From.Value = #3/14/2024#
                                                                     frm.dtp_Till.Value = #3/15/2024#
                                                                 End Sub, captions)
        Assert.Empty(captions)
        Assert.Contains("By Department  |  Staff List", lines)
        Assert.Equal("1", Cell(lines, "Salary_Report", "sno", "E2", "Department"))
        Assert.Equal("Ravi Kumar", Cell(lines, "Salary_Report", "Field_Value", "E2", "Employee Name"))
        ' Meena left on the 13th.
        Assert.DoesNotContain(lines, Function(l) l.Contains("E3"))
    End Sub

    <Fact>
    Public Sub Device_status_counts_each_terminals_punches_of_the_day_or_lists_those_without()
        ReportDatabase()
        Dim frm As New frm_DeviceListCaller("DEVICE", "Device Report", 0, "SQL")
        Dim captions As List(Of String) = Nothing
        Dim lines As String() = Generate(frm, frm.btn_Generate, Sub() frm.dtp_From.Value = #3/4/2024#, captions)
        Assert.Empty(captions)
        ' Asha, Meena, Kiran and Lata, two punches each.
        Assert.Equal("8", Cell(lines, "Daily_Attendance", "punches", "D1"))
        Assert.Equal("4", Cell(lines, "Daily_Attendance", "persons", "D1"))
        Assert.DoesNotContain(lines, Function(l) l.Contains("Back Door"))

        frm = New frm_DeviceListCaller("DEVICE", "Device Report", 0, "SQL")
        lines = Generate(frm, frm.btn_Generate, Sub()
                                                    frm.dtp_From.Value = #3/4/2024#
                                                    frm.rbtn2.Checked = True
                                                End Sub, captions)
        Assert.Equal("0", Cell(lines, "Daily_Attendance", "punches", "D2"))
        Assert.DoesNotContain(lines, Function(l) l.Contains("Gate"))
    End Sub

    <Fact>
    Public Sub Batch_report_counts_each_students_sessions_of_the_batch()
        ReportDatabase()
        Dim frm As New frm_BatchReportcaller("BATCH", "Batch Report", 38, "SQL")
        Dim captions As List(Of String) = Nothing
        Dim lines As String() = Generate(frm, frm.btn_Generate, Sub()
                                                                     frm.rbtn_batchwiseStu.Checked = True
                                                                     frm.ddl_FilterBy.Text = "Period Wise"
                                                                     frm.dtp_From.Value = #3/1/2024#
                                                                     frm.dtp_Till.Value = #3/31/2024#
                                                                 End Sub, captions)
        Assert.Empty(captions)
        Assert.Equal("2", Cell(lines, "Dt_Batch_Report", "sessions_attended", "A1"))
        Assert.Equal("1", Cell(lines, "Dt_Batch_Report", "sessions_attended", "A2"))
        Assert.Equal("2", Cell(lines, "Dt_Batch_Report", "sessions_held", "A2"))
    End Sub

    <Fact>
    Public Sub Batch_wise_attendance_marks_each_session_date_and_totals_them()
        ReportDatabase()
        Dim strFile As String = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString("N") & ".xlsx")
        Dim captions As List(Of String)
        Using objTime As Time = MainWindow()
            ' The menu item shows only for two customers' serials; its handler opens the form.
            captions = WithDialogs(Sub() objTime.BatchAttendance.PerformClick(),
                Sub(frmNew)
                    Dim frm As Frm_ReportCallerStudentWithBatch = TryCast(frmNew, Frm_ReportCallerStudentWithBatch)
                    If frm Is Nothing Then Return
                    frm.ddl_FilterBy.SelectedIndex = 0
                    frm.dtp_From.Value = #3/1/2024#
                    frm.dtp_Till.Value = #3/31/2024#
                    ' Ticked as a click does: the batch's row stays in edit when the Student tab opens.
                    frm.dgv_Batch.CurrentCell = frm.dgv_Batch.Rows(0).Cells("chk")
                    frm.dgv_Batch.CurrentCell.Value = 1
                    frm.TC_Filteration.SelectedIndex = 5
                    frm.rbtn_StudentWiseInOutPunch.Checked = True
                    frm.btn_Generate.PerformClick()
                    frm.Close()
                End Sub, strFile)
        End Using
        Assert.Equal({"Export"}, captions.ToArray())
        Dim lines As String() = File.ReadAllLines(strFile)
        File.Delete(strFile)
        Dim arrHead As String() = lines.First(Function(l) l.StartsWith("Admission No")).Split(","c)
        Dim arrLata As String() = lines.First(Function(l) l.StartsWith("A2,")).Split(","c)
        Assert.Equal("P", arrLata(Array.IndexOf(arrHead, "04/03/2024")))
        Assert.Equal("A", arrLata(Array.IndexOf(arrHead, "05/03/2024")))
        Assert.Equal("1", arrLata(Array.IndexOf(arrHead, "Total P")))
    End Sub

    <Fact>
    Public Sub Student_attendance_report_gives_each_students_share_of_working_days_present()
        ReportDatabase()
        Dim frm As New Frm_ReportCallerStudent("STUDENT", "Student Report", 37, "SQL")
        Dim captions As List(Of String) = Nothing
        Dim lines As String() = Generate(frm, frm.btn_Generate, Sub()
                                                                     frm.ddl_FilterBy.Text = "Period Wise"
                                                                     frm.dtp_From.Value = #3/4/2024#
                                                                     frm.dtp_Till.Value = #3/5/2024#
                                                                 End Sub, captions)
        Assert.Empty(captions)
        Assert.Equal("2", Cell(lines, "dt_stu_attper", "work_day", "A2"))
        Assert.Equal("50.00", Cell(lines, "dt_stu_attper", "present_per", "A2"))
        Assert.Equal("100.00", Cell(lines, "dt_stu_attper", "present_per", "A1"))
    End Sub

    <Fact>
    Public Sub Student_information_lists_the_chosen_fields_in_their_order()
        ReportDatabase()
        Dim frm As New frm_ReportcallerStudentInfo("STUDENTINFO", "Student Information", 39, "SQL")
        Dim captions As List(Of String) = Nothing
        Dim lines As String() = Generate(frm, frm.btn_Generate, Sub()
                                                                 End Sub, captions)
        Assert.Empty(captions)
        Assert.Equal("Lata Iyer", Cell(lines, "Dt_Batch_Report", "Field_Value", "A2", "Student Name"))
        Assert.Equal("A", Cell(lines, "Dt_Batch_Report", "Field_Value", "A1", "Section"))
        Assert.Equal("4", Cell(lines, "Dt_Batch_Report", "sno", "A1", "Class"))
    End Sub

    ' Card No is the first print option, locked and left ticked when all fields are cleared: the report
    ' prints it as each student's heading (Card_No), so Generate drops it from the field lines.
    <Fact>
    Public Sub Student_information_keeps_card_no_ticked_when_all_fields_are_cleared()
        ReportDatabase()
        Using frm As New frm_ReportcallerStudentInfo("STUDENTINFO", "Student Information", 39, "SQL")
            frm.Show()
            Application.DoEvents()
            frm.chk_AllField.Checked = False
            Dim ticked = From r As DataGridViewRow In frm.dgv_PrintOption.Rows Where CInt(r.Cells("chk").Value) = 1 Select CStr(r.Cells("field_name").Value)
            Assert.Equal({frm.txt_DispFields.Text}, ticked.ToArray())
        End Using
    End Sub
End Class
