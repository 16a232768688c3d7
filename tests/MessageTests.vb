Imports System.Data.SqlClient
Imports System.IO
Imports System.Net
Imports System.Net.Sockets
Imports BCLEFM
Imports Ixdador

''' <summary>
''' The mail server and SMS gateway stand-ins on free ports of their own, with folders of their own;
''' the test process trusts the mail server's certificate, as ./start makes Mono trust it.
''' </summary>
Public Class MessageStubs
    Implements IDisposable

    Public ReadOnly MailPort As Integer = FreePort()
    Public ReadOnly SmsPort As Integer = FreePort()
    Public ReadOnly MailDir As String = Path.Combine(Path.GetTempPath(), "mail-" & Guid.NewGuid().ToString("N"))
    Public ReadOnly SmsDir As String = Path.Combine(Path.GetTempPath(), "sms-" & Guid.NewGuid().ToString("N"))
    Private ReadOnly lstProcesses As New List(Of Process)

    Public Sub New()
        Dim strStubs As String = Path.GetFullPath(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "..", "..", "..", "..", "stubs"))
        Dim info As New ProcessStartInfo("dotnet", """" & Path.Combine(strStubs, "MailServer", "bin", "Debug", "net10.0", "MailServer.dll") & """ --port " & MailPort & " --data """ & MailDir & """")
        info.EnvironmentVariables("OPENSSL_CONF") = Path.Combine(strStubs, "MailServer", "openssl.cnf")
        Start(info)
        Start(New ProcessStartInfo("mono", """" & Path.Combine(strStubs, "SmsGateway", "bin", "Debug", "net48", "SmsGateway.exe") & """ --port " & SmsPort & " --data """ & SmsDir & """"))
        Dim cert As New System.Security.Cryptography.X509Certificates.X509Certificate2(Path.Combine(MailDir, "server.crt"))
        ServicePointManager.ServerCertificateValidationCallback = Function(s, c, ch, errors) c IsNot Nothing AndAlso c.GetCertHashString() = cert.GetCertHashString()
    End Sub

    Private Shared Function FreePort() As Integer
        Dim listener As New TcpListener(IPAddress.Loopback, 0)
        listener.Start()
        FreePort = CType(listener.LocalEndpoint, IPEndPoint).Port
        listener.Stop()
    End Function

    ' Starts a stand-in and waits for its "listening" line.
    Private Sub Start(ByVal info As ProcessStartInfo)
        info.UseShellExecute = False
        info.RedirectStandardOutput = True
        info.RedirectStandardError = True
        Dim listening As New Threading.ManualResetEvent(False)
        Dim objProcess As New Process()
        objProcess.StartInfo = info
        AddHandler objProcess.OutputDataReceived, Sub(s, e)
                                                      If e.Data IsNot Nothing AndAlso e.Data.StartsWith("listening") Then listening.Set()
                                                  End Sub
        objProcess.Start()
        objProcess.BeginOutputReadLine()
        objProcess.BeginErrorReadLine()
        lstProcesses.Add(objProcess)
        If Not listening.WaitOne(60000) Then Throw New InvalidOperationException("The stand-in did not start: " & info.Arguments)
    End Sub

    Public Function Mails() As String()
        Dim files As String() = Directory.GetFiles(MailDir, "*.eml")
        Array.Sort(files, StringComparer.Ordinal)
        ' The bodies come quoted-printable: soft line breaks and =XX bytes are undone.
        Return files.Select(Function(f) Text.RegularExpressions.Regex.Replace(Text.RegularExpressions.Regex.Replace(File.ReadAllText(f), "=\r?\n", ""),
                                                                              "=([0-9A-F]{2})", Function(m) ChrW(Convert.ToInt32(m.Groups(1).Value, 16)).ToString)).ToArray()
    End Function

    Public Function Sms() As String()
        Dim strFile As String = Path.Combine(SmsDir, "sms.txt")
        If Not File.Exists(strFile) Then Return New String() {}
        Return File.ReadAllLines(strFile)
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        For Each objProcess As Process In lstProcesses
            Try
                If Not objProcess.HasExited Then objProcess.Kill()
            Catch ex As InvalidOperationException
            End Try
        Next
    End Sub
End Class

''' <summary>
''' The Message Center: memo and e-mail/SMS templates, Email setup, SMS API, the e-mail/SMS intervals,
''' Bulk SMS/Email through the stand-ins, the SMS/e-mail log and the attendance log.
''' </summary>
<Collection("SqlServer")>
Public Class MessageTests
    Implements IClassFixture(Of MessageStubs)

    Private ReadOnly fixture As SqlServerFixture
    Private ReadOnly stubs As MessageStubs

    Public Sub New(ByVal fixture As SqlServerFixture, ByVal stubs As MessageStubs)
        Me.fixture = fixture
        Me.stubs = stubs
    End Sub

    Private Function NewDatabase(ParamArray strSql() As String) As String
        Dim strCon As String = fixture.NewDatabase()
        Exec(strCon, strSql)
        m_Variable.G_ConString = strCon
        m_Variable.blnSqlServer = True
        m_Variable.intGlobalUserID = 1
        m_Variable.intGlobalAppType = 2
        Return strCon
    End Function

    Private Shared Sub Exec(ByVal strCon As String, ByVal strSql() As String)
        Using con As New SqlConnection(strCon)
            con.Open()
            For Each strOne As String In strSql
                Using cmd As New SqlCommand(strOne, con)
                    cmd.ExecuteNonQuery()
                End Using
            Next
        End Using
    End Sub

    Private Shared Function Query(ByVal strCon As String, ByVal strSql As String) As DataTable
        Dim dt As New DataTable
        Using da As New SqlDataAdapter(strSql, strCon)
            da.Fill(dt)
        End Using
        Return dt
    End Function

    ' Runs the action, answering Yes to every message box it shows; returns their captions.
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

    <Fact>
    Public Sub Memo_template_is_saved_and_a_duplicate_name_or_reversed_dates_are_refused()
        Dim strCon As String = NewDatabase()
        Dim frm = Shown(New frm_TemplateMaster("NEW", "TEMPLATE_MST", "Template Master Setting"))
        frm.txt_Name.Text = "Late Warning"
        frm.dtp_FromDate.Value = #1/1/2024#
        frm.dtp_ToDate.Value = #1/31/2024#
        frm.txt_TemplateDetails.Text = "You came late on <<Date From>>."
        Assert.Equal({"Save", "Save"}, Answering(AddressOf frm.btn_Save.PerformClick).ToArray())
        Dim dt As DataTable = Query(strCon, "select id, name, template_details, convert(varchar(10),to_date,103) as to_date from Template_Master")
        Assert.Equal(1, dt.Rows.Count)
        Assert.Equal("Late Warning", dt.Rows(0)("name"))
        Assert.Equal("31/01/2024", dt.Rows(0)("to_date"))

        Dim frm2 = Shown(New frm_TemplateMaster("NEW", "TEMPLATE_MST", "Template Master Setting"))
        frm2.txt_Name.Text = "Late Warning"
        Assert.Equal({"Name Already Exist   "}, Answering(AddressOf frm2.btn_Save.PerformClick).ToArray())
        frm2.txt_Name.Text = "Absent Warning"
        frm2.dtp_FromDate.Value = #2/1/2024#
        frm2.dtp_ToDate.Value = #1/1/2024#
        Assert.Equal({"Invalid To Date"}, Answering(AddressOf frm2.btn_Save.PerformClick).ToArray())
        frm2.Dispose()
        Assert.Equal(1, Query(strCon, "select * from Template_Master").Rows.Count)
    End Sub

    <Fact>
    Public Sub Employee_template_is_changed_and_its_fields_are_offered()
        ' With no template to pick, Change on the Bulk SMS/Email screen shows an error box.
        NewDatabase()
        Using frmBulk As New Form()
            Dim uc As UserControl_EmailSms = BulkScreen(frmBulk, False)
            Assert.Equal({"Error"}, Answering(AddressOf uc.btn_Change.PerformClick).ToArray())
        End Using
        Dim strCon As String = NewDatabase(
            "insert into tbl_TemplateConfig (id,name,short_name,Process_name,Template_tag,Process_tag,mailheader,remarks,type) values (3,'Absent','abs','Attendance Details','Absent','Email','<<Employee Name>> is absent','','EMPLOYEE')",
            "insert into tbl_TemplateConfig (id,name,short_name,Process_name,Template_tag,Process_tag,mailheader,remarks,type) values (4,'Absent','abs','Attendance Details','Absent','Email','<<Student Name>> is absent','','STUDENT')")
        ' The Bulk SMS/Email screen's Change hands over only the id, name and text (MAIL_HEADER).
        Dim dtHeader As DataTable
        Using master As New TORMENEXCommonMaster(strCon, "MAIL_HEADER", "SQL", 1)
            dtHeader = master.GetMaster(3, "SQL").Tables("Master_info")
        End Using
        Dim frm = Shown(New frm_TemplateConfiq("Modify", "Template Master Setting", "Email/SMS Configuration Setting", 3, dtHeader, "", "SQL", "EMP_TEMPLATE"))
        Assert.Equal("Email", frm.ddl_Process.Text)
        Assert.Equal("Absent", frm.ddl_Type.Text)
        Assert.True(frm.dgv_Fields.RowCount > 0)
        Assert.Contains("Late Arrival Minute", frm.dgv_Fields.Rows.Cast(Of DataGridViewRow)().Select(Function(r) r.Cells(0).Value.ToString))
        frm.txt_Template.Text = "Dear <<Employee Name>>, you are absent"
        Assert.Equal({"Update", "Update"}, Answering(AddressOf frm.btn_Save.PerformClick).ToArray())
        Assert.Equal("Dear <<Employee Name>>, you are absent", Query(strCon, "select mailheader from tbl_TemplateConfig where id=3").Rows(0)(0))
        Assert.Equal("<<Student Name>> is absent", Query(strCon, "select mailheader from tbl_TemplateConfig where id=4").Rows(0)(0))
    End Sub

    <Fact>
    Public Sub Email_setup_is_saved_as_the_default_account_and_needs_an_address_as_user()
        Dim strCon As String = NewDatabase("insert into EmailSetup (id,sender,mformat,host,username,password,fromAdress,smtp_server,smtp_port,is_default) values (1,'SMTP','H','','example@example.com','example','','example.com',25,'Yes')")
        Dim frm = Shown(New frm_EmailSetup("NEW", "EMAILCONFIQ", "Email Confiquration Setting"))
        frm.txt_SmtpServer.Text = "localhost"
        frm.txt_SmtpPort.Text = "2525"
        frm.txt_UserName.Text = "mailer"
        frm.txt_Password.Text = "Mail#2024"
        frm.txt_Sender.Text = "Campus"
        frm.chk_IsDefault.Checked = True
        Assert.Equal({"Invalid Email"}, Answering(AddressOf frm.btn_Save.PerformClick).ToArray())
        frm.txt_UserName.Text = "mailer@campus.test"
        Assert.Equal({"Save", "Save"}, Answering(AddressOf frm.btn_Save.PerformClick).ToArray())
        ' EMAIL_SETUP, which the senders read, gives the default account first.
        Using master As New TORMENEXCommonMaster(strCon, "EMAIL_SETUP", "SQL", 1)
            Dim dt As DataTable = master.GetMaster(0, "SQL").Tables("Master_info")
            Assert.Equal(2, dt.Rows.Count)
            Assert.Equal("localhost", dt.Rows(0)("smtp_server"))
            Assert.Equal(2525, dt.Rows(0)("smtp_port"))
            Assert.Equal("No", dt.Rows(1)("is_default"))
        End Using
    End Sub

    <Fact>
    Public Sub Sms_api_is_saved_with_the_parts_the_senders_fill_and_needs_a_place_for_the_text()
        Dim strCon As String = NewDatabase()
        Dim frm = Shown(New frm_SmsApi("NEW", "SMSAPI", "SMS API Settings"))
        frm.txt_Name.Text = "Gateway"
        frm.txt_Api.Text = "http://127.0.0.1:8095/sms?user=campus&to=<<To>>"
        Assert.Equal({"API URL is Required"}, Answering(AddressOf frm.btn_Save.PerformClick).ToArray())
        frm.txt_Api.Text = "http://127.0.0.1:8095/sms?user=campus&to=<<To>>&text=<<Message>>"
        Assert.Equal({"Save", "Save"}, Answering(AddressOf frm.btn_Save.PerformClick).ToArray())
        Using master As New TORMENEXCommonMaster(strCon, "APIGRID", "SQL", 1)
            Dim dt As DataTable = master.GetMaster(1, "SQL").Tables("Master_info")
            Assert.Equal({"URL", "<<To>>", "<<Message>>"}, dt.AsEnumerable().Select(Function(r) r("field_name").ToString).ToArray())
            Assert.Equal({"URL", "To", "Message"}, dt.AsEnumerable().Select(Function(r) r("tag").ToString).ToArray())
        End Using
        Assert.Equal("http://127.0.0.1:8095/sms?user=campus&to=<<To>>&text=<<Message>>", Query(strCon, "select api from tbl_sms_api where id=1").Rows(0)(0))
    End Sub

    <Fact>
    Public Sub Email_sms_interval_of_a_student_group_is_saved_changed_and_deleted_and_reversed_times_are_refused()
        Dim strCon As String = NewDatabase("insert into studentgroup_master_tra (id,group_name,rule_id) values (5,'Day Scholars',1)")
        Dim frm = Shown(New frmEmailSMSInterval("NEW", "Email/Sms Interval ", 0, 0, Nothing, "SQL"))
        frm.dtp_InPunchStartTime.Value = #1/1/2024 8:00:00 AM#
        frm.dtp_InPunchEndTime.Value = #1/1/2024 9:00:00 AM#
        frm.dtp_OutPunch_startTime.Value = #1/1/2024 7:00:00 AM#
        frm.dtp_OutPunch_EndTime.Value = #1/1/2024 2:00:00 PM#
        frm.txt_Minute.Text = "5"
        Assert.Equal({"Invalid Out Punch Start Time"}, Answering(AddressOf frm.btn_Save.PerformClick).ToArray())
        frm.dtp_OutPunch_startTime.Value = #1/1/2024 1:00:00 PM#
        Assert.Equal({"Save", "Save"}, Answering(AddressOf frm.btn_Save.PerformClick).ToArray())

        Dim dt As DataTable
        Using master As New TORMENEXCommonMaster(strCon, "EMAILSMS", "SQL", 1)
            dt = master.GetMaster(0, "SQL").Tables("Master_info")
        End Using
        Assert.Equal(1, dt.Rows.Count)
        Assert.Equal("Day Scholars", dt.Rows(0)("group_name"))
        Assert.Equal(#1/1/2024 1:00:00 PM#, dt.Rows(0)("out_start_time"))

        Dim frmEdit = Shown(New frmEmailSMSInterval("MODIFY", "Email/Sms Interval Modification", CInt(dt.Rows(0)("id")), 5, dt, "SQL"))
        frmEdit.txt_Minute.Text = "10"
        Assert.Equal({"Update", "Update"}, Answering(AddressOf frmEdit.btn_Save.PerformClick).ToArray())
        Assert.Equal({10, 10}, Query(strCon, "select punch_interval from sms_email_interval order by id").AsEnumerable().Select(Function(r) CInt(r(0))).ToArray())

        Using master As New TORMENEXCommonMaster(strCon, "EMAILSMS", "SQL", 1)
            master.DeleteMaster(CInt(dt.Rows(0)("id")), Now.Date, 5, "SQL")
        End Using
        Assert.Equal(0, Query(strCon, "select * from sms_email_interval").Rows.Count)
    End Sub

    ' Two employees with addresses and numbers, an e-mail and an SMS template, the mail account of the
    ' stand-in and its SMS API.
    Private Function BulkDatabase(ByVal strPassword As String) As String
        Return NewDatabase(
            "insert into branch_master (id,name) values (1,'Delhi')",
            "insert into emp_common_master (id,name,tag_type,disp_name,remarks) values (1,'Accounts','DEPARTMENT','Acc','')",
            "insert into employees (employee_id,employee_code,employee_fname,employee_lname,branch_id,department_id,left_date,email,res_mobile_no) values (1,'E1','Asha','Rao',1,1,'1900-01-01','asha@campus.test','9800000001')",
            "insert into employees (employee_id,employee_code,employee_fname,employee_lname,branch_id,department_id,left_date,email,res_mobile_no) values (2,'E2','Ravi','Sen',1,1,'1900-01-01','ravi@campus.test','9800000002')",
            "insert into tbl_TemplateConfig (id,name,short_name,Process_name,Template_tag,Process_tag,mailheader,remarks,type) values (1,'Notice','N','Attendance Details','Present','Email','Dear <<Employee Name>>, your code is <<Employee Code>>.','','EMPLOYEE')",
            "insert into tbl_TemplateConfig (id,name,short_name,Process_name,Template_tag,Process_tag,mailheader,remarks,type) values (2,'Notice SMS','NS','Attendance Details','Present','SMS','Hello <<Employee Name>> & welcome','','EMPLOYEE')",
            "insert into EmailSetup (id,sender,mformat,host,username,password,fromAdress,smtp_server,smtp_port,is_default) values (1,'Campus','H','','mailer@campus.test','" & strPassword & "','','localhost'," & stubs.MailPort & ",'Yes')",
            "insert into tbl_sms_api (id,name,short_name,api,message,remarks) values (1,'Gateway','GW','http://127.0.0.1:" & stubs.SmsPort & "/sms?to=<<To>>&text=<<Message>>','','')",
            "insert into tbl_smsapi_tran (mst_id,field_name,field_value,is_fixed,tag) values (1,'URL','http://127.0.0.1:" & stubs.SmsPort & "/sms','Yes','URL')",
            "insert into tbl_smsapi_tran (mst_id,field_name,field_value,is_fixed,tag) values (1,'<<To>>','to','No','To')",
            "insert into tbl_smsapi_tran (mst_id,field_name,field_value,is_fixed,tag) values (1,'<<Message>>','text','No','Message')")
    End Function

    ' The Bulk SMS/Email screen with its employees, all ticked, and the template of the channel chosen.
    Private Shared Function BulkScreen(ByVal frm As Form, ByVal blnSms As Boolean) As UserControl_EmailSms
        Dim uc As New UserControl_EmailSms("BULK_EMAILSMS", "Bulk SMS/Email")
        frm.Controls.Add(uc)
        frm.Show()
        Application.DoEvents()
        uc.ddl_SelectUser.SelectedIndex = 1
        If blnSms Then uc.rb_sms.Checked = True
        uc.chk_All.Checked = False
        uc.chk_All.Checked = True
        Application.DoEvents()
        Return uc
    End Function

    <Fact>
    Public Sub Bulk_email_and_sms_reach_the_stand_ins_filled_for_each_employee_and_are_logged()
        Dim mailsBefore As Integer = stubs.Mails().Length
        Dim smsBefore As Integer = stubs.Sms().Length
        Dim strCon As String = BulkDatabase("Mail#2024")
        Using frm As New Form()
            Dim uc As UserControl_EmailSms = BulkScreen(frm, False)
            Assert.Equal(2, uc.DgvMain.RowCount)
            Assert.Equal("Notice", uc.ddl_template.Text)
            Assert.Equal({"Email", "Sent"}, Answering(AddressOf uc.btn_send.PerformClick).ToArray())
            uc.rb_sms.Checked = True
            Assert.Equal("Notice SMS", uc.ddl_template.Text)
            Assert.Equal({"SMS", "Sent"}, Answering(AddressOf uc.btn_send.PerformClick).ToArray())
        End Using

        Dim mails As String() = stubs.Mails().Skip(mailsBefore).ToArray()
        Assert.Equal(2, mails.Length)
        Assert.Contains("To: asha@campus.test", mails(0))
        Assert.Contains("Dear  Asha Rao , your code is  E1 .", mails(0))
        Assert.DoesNotContain("Ravi", mails(0))
        Assert.Contains("To: ravi@campus.test", mails(1))
        Assert.Contains("Dear  Ravi Sen , your code is  E2 .", mails(1))
        Dim sms As String() = stubs.Sms().Skip(smsBefore).ToArray()
        Assert.Equal(2, sms.Length)
        Assert.EndsWith(vbTab & "9800000001" & vbTab & "Hello  Asha Rao  & welcome", sms(0))
        Assert.EndsWith(vbTab & "9800000002" & vbTab & "Hello  Ravi Sen  & welcome", sms(1))

        ' The log: what the SMS/e-mail log screen and the home counts read.
        Dim dtLog As DataTable = Query(strCon, "select userId, user_type, mobileNo, SMS, SMSResponse, emailId, Email from tbl_SMSEmail_Log order by sno")
        Assert.Equal(4, dtLog.Rows.Count)
        Assert.Equal("asha@campus.test", dtLog.Rows(0)("emailId"))
        Assert.Equal("Dear  Asha Rao , your code is  E1 .", dtLog.Rows(0)("Email"))
        Assert.Equal("9800000002", dtLog.Rows(3)("mobileNo"))
        Assert.Equal("OK", dtLog.Rows(3)("SMSResponse").ToString.Split(" "c)(0))
        Dim dtCount As DataTable = Query(strCon, "exec SP_EMP_STU_SMS_EMAIL_COUNT")
        Assert.Equal(2, dtCount.Rows(0)("Email_Log"))
        Assert.Equal(2, dtCount.Rows(0)("SMS_Log"))

        ' The log screen lists them for the employees, newest first.
        Using frm As New Form()
            Dim uc As New UserControl_EmailSms("SMS_EMAIL_LOG_DET", "SMS/Email Log Details")
            frm.Controls.Add(uc)
            frm.Show()
            Application.DoEvents()
            uc.ddl_SelectUser.SelectedIndex = 1
            Application.DoEvents()
            Assert.Equal(4, uc.DgvMain.RowCount)
            Assert.Equal("E2", uc.DgvMain("employee_code", 0).Value)
            Assert.Equal("Hello  Ravi Sen  & welcome", uc.DgvMain("SMS", 0).Value)
        End Using

        ' The common SMS reaches the gateway as typed.
        Assert.Equal({"SMS", "Sent"}, CommonSms(strCon, "Fees & dues").ToArray())
        Assert.EndsWith(vbTab & "9800000001" & vbTab & "Fees & dues", stubs.Sms().Last())
    End Sub

    ' The common SMS to Asha, as btn_Common hands it the recipient, the SMS API and its parts.
    Private Shared Function CommonSms(ByVal strCon As String, ByVal strBody As String) As List(Of String)
        Dim dtRecord As New DataTable
        dtRecord.Columns.Add("Employee_id")
        dtRecord.Columns.Add("userid")
        dtRecord.Columns.Add("Mobile No")
        dtRecord.Rows.Add(1, 1, "9800000001")
        Dim dtTran As DataTable
        Using master As New TORMENEXCommonMaster(strCon, "APIGRID", "SQL", 1)
            dtTran = master.GetMaster(1, "SQL").Tables("Master_info")
        End Using
        Using frmBody = Shown(New frm_SmsEmailBody("SQL", "New", "", dtRecord, Query(strCon, "select api from tbl_sms_api").Rows(0)(0).ToString, "Notice SMS", dtTran, "SMS"))
            frmBody.rtxt_body.Text = strBody
            Return Answering(AddressOf frmBody.btn_Send.PerformClick)
        End Using
    End Function

    <Fact>
    Public Sub Bulk_email_with_a_wrong_password_or_sms_to_a_wrong_api_address_is_reported_not_sent_and_logs_nothing()
        Dim mailsBefore As Integer = stubs.Mails().Length
        Dim smsBefore As Integer = stubs.Sms().Length
        Dim strCon As String = BulkDatabase("wrong")
        Dim captions As List(Of String)
        Using frm As New Form()
            Dim uc As UserControl_EmailSms = BulkScreen(frm, False)
            captions = Answering(AddressOf uc.btn_send.PerformClick)
        End Using
        ' The common e-mail, to one of them, as btn_Common hands it the recipients.
        Dim dtRecord As New DataTable
        dtRecord.Columns.Add("Employee_id")
        dtRecord.Columns.Add("userid")
        dtRecord.Columns.Add("Email")
        dtRecord.Rows.Add(1, 1, "asha@campus.test")
        Using frmBody = Shown(New frm_SmsEmailBody("SQL", "New", "Hello", dtRecord, "", "Notice", Nothing, "Email"))
            frmBody.rtxt_body.Text = "Hello"
            captions.AddRange(Answering(AddressOf frmBody.btn_Send.PerformClick))
        End Using
        ' The SMS API's path mistyped: the gateway answers 404.
        Exec(strCon, {"update tbl_sms_api set api='http://127.0.0.1:" & stubs.SmsPort & "/send?to=<<To>>&text=<<Message>>'"})
        Using frm As New Form()
            Dim uc As UserControl_EmailSms = BulkScreen(frm, True)
            captions.AddRange(Answering(AddressOf uc.btn_send.PerformClick))
        End Using
        captions.AddRange(CommonSms(strCon, "Hello"))
        Assert.Equal({"Email", "Error", "Error", "Not Sent", "Email", "Error", "Not Sent", "SMS", "Error", "Error", "Not Sent", "SMS", "Not Sent"}, captions.ToArray())
        Assert.Equal(mailsBefore, stubs.Mails().Length)
        Assert.Equal(smsBefore, stubs.Sms().Length)
        Assert.Equal(0, Query(strCon, "select * from tbl_SMSEmail_Log").Rows.Count)
    End Sub

    <Fact>
    Public Sub Attendance_log_lists_the_days_punches_of_employees()
        Dim strToday As String = Date.Today.ToString("yyyy-MM-dd")
        Dim strCon As String = NewDatabase(
            "insert into employees (employee_id,employee_code,employee_fname,employee_lname,card_no,left_date) values (1,'E1','Asha','Rao','101','1900-01-01')",
            "insert into Device_info (Dev_Id,Dev_Code,Dev_Name,Dev_WorkingStat,Product,device_installed) values (1,'D1','Gate','Working','S-B100','Main Gate')",
            "insert into Tran_DeviceAttRec (Punch_month,Emp_id,Card_Number,Att_PunchRecDate,Att_PunchDownDate,Dev_Id,comp_id,tag_type,Punch_Tag) values ('" & strToday & "',1,'101','" & strToday & " 09:05:00','" & strToday & " 10:00:00','D1',1,'EMPLOYEE','Device')",
            "insert into Tran_DeviceAttRec (Punch_month,Emp_id,Card_Number,Att_PunchRecDate,Att_PunchDownDate,Dev_Id,comp_id,tag_type,Punch_Tag) values ('" & strToday & "',1,'101','" & strToday & " 17:30:00','" & strToday & " 18:00:00','D1',1,'EMPLOYEE','Device')",
            "insert into Tran_DeviceAttRec (Punch_month,Emp_id,Card_Number,Att_PunchRecDate,Att_PunchDownDate,Dev_Id,comp_id,tag_type,Punch_Tag) values ('2024-01-01',1,'101','2024-01-01 09:00:00','2024-01-01 10:00:00','D1',1,'EMPLOYEE','Device')")
        Using frm As New Form()
            Dim uc As New UserControl_EmailSms("ATT_LOG", "Attendance Log")
            frm.Controls.Add(uc)
            frm.Show()
            Application.DoEvents()
            Assert.Equal(0, uc.DgvMain.RowCount)
            uc.ddl_SelectUser.SelectedIndex = 1
            Application.DoEvents()
            Assert.Equal(2, uc.DgvMain.RowCount)
            Assert.Equal("Asha Rao", uc.DgvMain("Name", 0).Value)
            Assert.Equal(strToday & " 09:05:00", uc.DgvMain("punch_time", 0).Value)
            Assert.Equal("Main Gate", uc.DgvMain("device_installed", 1).Value)
        End Using
    End Sub
End Class
