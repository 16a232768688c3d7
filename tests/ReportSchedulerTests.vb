Imports System.Data.SqlClient
Imports BCLEFM
Imports Ixdador

''' <summary>
''' The Report Scheduler: report groups, their reports and employees, the scheduler, and the mailer
''' that sends the reports at the scheduled time through the mail server stand-in.
''' </summary>
<Collection("SqlServer")>
Public Class ReportSchedulerTests
    Implements IClassFixture(Of MessageStubs)

    Private ReadOnly fixture As SqlServerFixture
    Private ReadOnly stubs As MessageStubs

    Public Sub New(ByVal fixture As SqlServerFixture, ByVal stubs As MessageStubs)
        Me.fixture = fixture
        Me.stubs = stubs
    End Sub

    ' Two employees with addresses and one without, the reports a group can send, and the mail
    ' account of the stand-in.
    Private Function NewDatabase(ParamArray strSql() As String) As String
        Dim strCon As String = fixture.NewDatabase()
        Dim lst As New List(Of String) From {
            "insert into employees (employee_id,employee_code,employee_fname,employee_lname,left_date,email) values (1,'E1','Asha','Rao','1900-01-01','asha@campus.test')",
            "insert into employees (employee_id,employee_code,employee_fname,employee_lname,left_date,email) values (2,'E2','Ravi','Sen','1900-01-01','ravi@campus.test')",
            "insert into employees (employee_id,employee_code,employee_fname,employee_lname,left_date,email) values (3,'E3','Mira','Das','1900-01-01','')",
            "insert into EmailSetup (id,sender,mformat,host,username,password,fromAdress,smtp_server,smtp_port,is_default) values (1,'Campus','H','','mailer@campus.test','Mail#2024','','localhost'," & stubs.MailPort & ",'Yes')"}
        lst.AddRange(strSql)
        Using con As New SqlConnection(strCon)
            con.Open()
            For Each strOne As String In lst
                Using cmd As New SqlCommand(strOne, con)
                    cmd.ExecuteNonQuery()
                End Using
            Next
        End Using
        m_Variable.G_ConString = strCon
        m_Variable.blnSqlServer = True
        m_Variable.intGlobalUserID = 1
        Return strCon
    End Function

    Private Shared Function Query(ByVal strCon As String, ByVal strSql As String) As DataTable
        Dim dt As New DataTable
        Using da As New SqlDataAdapter(strSql, strCon)
            da.Fill(dt)
        End Using
        Return dt
    End Function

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

    Private Shared Sub Tick(ByVal dgv As DataGridView, ByVal strColumn As String, ByVal strValue As String)
        For Each row As DataGridViewRow In dgv.Rows
            If Convert.ToString(row.Cells(strColumn).Value) = strValue Then
                dgv.CurrentCell = row.Cells("chk")
                row.Cells("chk").Value = 1
            End If
        Next
    End Sub

    <Fact>
    Public Sub Report_group_is_saved_a_duplicate_name_refused_and_deleting_it_removes_its_reports_and_employees()
        Dim strCon As String = NewDatabase()
        Dim frm = Shown(New frmReportGroupSetTransaction("NEW", 0, Nothing, "SQL"))
        frm.txt_Name.Text = "Managers"
        Assert.Equal({"Save", "Save"}, Answering(AddressOf frm.btn_Save.PerformClick).ToArray())
        Dim frm2 = Shown(New frmReportGroupSetTransaction("NEW", 0, Nothing, "SQL"))
        frm2.txt_Name.Text = "Managers"
        Assert.Equal({"Name Already Exist   "}, Answering(AddressOf frm2.btn_Save.PerformClick).ToArray())
        frm2.Dispose()
        Dim dt As DataTable = Query(strCon, "select id, name, reportconfig_id, empconfig_id from ReportGroupMain")
        Assert.Equal(1, dt.Rows.Count)
        Assert.Equal(1, dt.Rows(0)("reportconfig_id"))

        Query(strCon, "insert into Report_Group_Tra (report_groupid,name,report_id,daily) values (1,'Managers',6,1); insert into ReportGroupEmpRelation (sno,id,name,emp_id) values (1,1,'Managers',1)")
        Using master As New TORMENEXCommonMaster(strCon, "REPORTGROUPCONFIG", "SQL", 1)
            master.DeleteMaster(1, Nothing, 0, "SQL")
        End Using
        Assert.Equal(0, Query(strCon, "select id from ReportGroupMain union all select report_groupid from Report_Group_Tra union all select id from ReportGroupEmpRelation").Rows.Count)

        ' With group 2 left after group 1's delete, the next group takes id 3, not 2 again.
        Query(strCon, "insert into ReportGroupMain (id,name,shortname,reportconfig_id,empconfig_id,tag_type) values (2,'Teachers','Teachers',2,2,'REPORT')")
        Dim frm3 = Shown(New frmReportGroupSetTransaction("NEW", 0, Nothing, "SQL"))
        frm3.txt_Name.Text = "Principals"
        Assert.Equal({"Save", "Save"}, Answering(AddressOf frm3.btn_Save.PerformClick).ToArray())
        Assert.Equal({2, 3}, Query(strCon, "select id from ReportGroupMain order by id").AsEnumerable().Select(Function(r) CInt(r(0))).ToArray())
    End Sub

    <Fact>
    Public Sub Report_sch_config_saves_the_ticked_reports_of_a_group_once_and_shows_them_again()
        Dim strCon As String = NewDatabase("insert into ReportGroupMain (id,name,shortname,reportconfig_id,empconfig_id,tag_type) values (1,'Managers','Managers',1,1,'REPORT')")
        Dim frm = Shown(New frmReportScheduler("NEW", 0, Nothing, "SQL"))
        Assert.Equal("Managers", frm.ddl_ReportGroup.Text)
        frm.ddl_Scheduler.SelectedIndex = 1
        Tick(frm.dgv_Report, "report_name", "Late Arrival")
        Tick(frm.dgv_Report, "report_name", "Absent")
        Assert.Equal({"Save", "Save"}, Answering(AddressOf frm.btn_Save.PerformClick).ToArray())
        Dim dt As DataTable = Query(strCon, "select report_id, weekly, daily, filterby from Report_Group_Tra where report_groupid=1 order by report_id")
        Assert.Equal({6, 10}, dt.AsEnumerable().Select(Function(r) CInt(r("report_id"))).ToArray())
        Assert.Equal(1, dt.Rows(0)("weekly"))
        Assert.Equal(0, dt.Rows(0)("daily"))
        ' Its list shows the group once.
        Using master As New TORMENEXCommonMaster(strCon, "REPORTCONFIGTRA", "SQL", 1)
            Assert.Equal(1, master.GetMaster(0, "SQL").Tables("Master_info").Rows.Count)
        End Using

        Dim frm2 = Shown(New frmReportScheduler("NEW", 0, Nothing, "SQL"))
        Tick(frm2.dgv_Report, "report_name", "Present")
        Assert.Equal({"Report Group Already Exist"}, Answering(AddressOf frm2.btn_Save.PerformClick).ToArray())
        frm2.Dispose()

        Dim frmEdit = Shown(New frmReportScheduler("MODIFY", 1, Nothing, "SQL"))
        Assert.Equal("Weekly", frmEdit.ddl_Scheduler.Text)
        Assert.Equal({"Late Arrival", "Absent"}, frmEdit.dgv_Report.Rows.Cast(Of DataGridViewRow)().Where(Function(r) Convert.ToString(r.Cells("chk").Value) = "1").Select(Function(r) r.Cells("report_name").Value.ToString).ToArray())
        frmEdit.Dispose()
    End Sub

    <Fact>
    Public Sub Emp_sch_config_saves_the_ticked_employees_and_refuses_one_without_an_address()
        Dim strCon As String = NewDatabase("insert into ReportGroupMain (id,name,shortname,reportconfig_id,empconfig_id,tag_type) values (1,'Managers','Managers',1,1,'REPORT')")
        Dim frm = Shown(New frmReportGroupApplied("NEW", 0, Nothing, "SQL"))
        Tick(frm.dgv_Employee, "Employee Code", "E1")
        Tick(frm.dgv_Employee, "Employee Code", "E3")
        Assert.Equal({"Require"}, Answering(AddressOf frm.btn_Save.PerformClick).ToArray())
        frm.dgv_Employee.CurrentCell = frm.dgv_Employee.Rows(2).Cells("chk")
        frm.dgv_Employee.Rows(2).Cells("chk").Value = 0
        Tick(frm.dgv_Employee, "Employee Code", "E2")
        Assert.Equal({"Save", "Save"}, Answering(AddressOf frm.btn_Save.PerformClick).ToArray())
        Assert.Equal({1, 2}, Query(strCon, "select emp_id from ReportGroupEmpRelation where id=1 order by emp_id").AsEnumerable().Select(Function(r) CInt(r(0))).ToArray())
        Using master As New TORMENEXCommonMaster(strCon, "REPORTGROUPEMP", "SQL", 1)
            Assert.Equal("Managers", master.GetMaster(0, "SQL").Tables("Master_info").Rows(0)("name"))
        End Using
    End Sub

    <Fact>
    Public Sub Scheduler_is_saved_once_with_its_time()
        Dim strCon As String = NewDatabase()
        Using master As New TORMENEXCommonMaster(strCon, "", "SQL", 1)
            Assert.False(master.IsExistsScheduler("Report", "SQL"))
        End Using
        Dim frm = Shown(New frmSchdeuler("NEW", "Scheduler Master Creation"))
        frm.txt_Name.Text = "Evening reports"
        Assert.Equal({"Name is Required"}, Answering(AddressOf frm.btn_Save.PerformClick).ToArray())
        frm.txt_ShortName.Text = "EVE"
        frm.dtp_Time.Value = #1/1/2024 6:30:00 PM#
        Assert.Equal({"Save", "Save"}, Answering(AddressOf frm.btn_Save.PerformClick).ToArray())
        Assert.Equal("18:30", Query(strCon, "select convert(varchar(5),time_,108) from scheduler_master where type='Report'").Rows(0)(0))
        Using master As New TORMENEXCommonMaster(strCon, "", "SQL", 1)
            Assert.True(master.IsExistsScheduler("Report", "SQL"))
        End Using
    End Sub

    <Fact>
    Public Sub Mailer_sends_the_groups_reports_to_its_employees_at_the_scheduled_time_once_a_day()
        Dim dtNow As Date = Date.Today.AddHours(18).AddMinutes(31)
        Dim strToday As String = Date.Today.ToString("yyyy-MM-dd")
        Dim strCon As String = NewDatabase(
            "insert into App_Config (id,disp_pos,applied,name,value) values (1,1,1,'Automatic Reporting System','Yes')",
            "insert into scheduler_master (id,short_name,name,type,time_) values (1,'EVE','Evening reports','Report','1900-01-01 18:30:00')",
            "insert into ReportGroupMain (id,name,shortname,reportconfig_id,empconfig_id,tag_type) values (1,'Managers','Managers',1,1,'REPORT')",
            "insert into Report_Group_Tra (report_groupid,name,shortname,report_id,daily,weekly,monthly,yearly,filterby,caller,tag_type) values (1,'Managers','Managers',6,1,0,0,0,'Late Arrival',3,'REPORT')",
            "insert into ReportGroupEmpRelation (sno,id,name,shortname,emp_id) values (1,1,'Managers','Managers',1)",
            "insert into ReportGroupEmpRelation (sno,id,name,shortname,emp_id) values (2,1,'Managers','Managers',2)",
            "insert into Tran_DeviceAttRec (Punch_month,Emp_id,Att_PunchRecDate,Dev_Id,comp_id,tag_type) values ('" & strToday & "',3,'" & strToday & " 09:40:00','D1',1,'EMPLOYEE')")
        Dim intBefore As Integer = stubs.Mails().Length

        Assert.Empty(Answering(Sub() ModReportScheduler.AutoReport_Mailer(Date.Today.AddHours(18).AddMinutes(29))))
        Assert.Equal(intBefore, stubs.Mails().Length)
        Assert.Empty(Answering(Sub() ModReportScheduler.AutoReport_Mailer(dtNow)))
        Dim mails As String() = stubs.Mails().Skip(intBefore).ToArray()
        Assert.Equal(2, mails.Length)
        Assert.Contains("To: asha@campus.test", mails(0))
        Assert.Contains("To: ravi@campus.test", mails(1))
        Assert.Contains("Subject: Managers : " & dtNow.ToString("dd/MM/yyyy"), mails(0))
        Assert.Contains("Late Arrival " & Date.Today.ToString("yyyyMMdd") & ".pdf", mails(0))
        Assert.Equal(2, Query(strCon, "select * from tbl_SMSEmail_Log where user_type='EMPLOYEE' and logtype='Report Scheduler'").Rows.Count)

        ' The report itself: the day's punches of the working employees.
        Dim strPdf As String = IO.Path.Combine(IO.Path.GetTempPath(), "Late Arrival " & Date.Today.ToString("yyyyMMdd") & ".pdf")
        Assert.Contains("Mira Das", IO.File.ReadAllText(strPdf))

        ' Mailed once a day.
        Assert.Empty(Answering(Sub() ModReportScheduler.AutoReport_Mailer(dtNow.AddMinutes(1))))
        Assert.Equal(intBefore + 2, stubs.Mails().Length)
    End Sub

    ' The sent mark is set by a SQL Server procedure, whatever database type the caller names.
    <Fact>
    Public Sub Sent_mark_is_set_whatever_database_type_the_caller_names()
        Dim strCon As String = NewDatabase("insert into ReportGroupEmpTra (report_groupid,fromdate,status) values (1,'" & Date.Today.ToString("yyyy-MM-dd") & "',0)")
        Using master As New TORMENEXCommonMaster(strCon, "REPORTGROUPCONFIG", "SQL", 1)
            master.Execute_SetStatus(1, Date.Today, "ACCESS")
        End Using
        Assert.Equal(1, Query(strCon, "select status from ReportGroupEmpTra").Rows(0)(0))
    End Sub
End Class
