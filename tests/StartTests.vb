Imports System.Data.SqlClient
Imports System.IO
Imports Microsoft.Win32
Imports Ixdador

''' <summary>
''' The start job on the SQL Server stand-in: first-run configuration and database creation, the
''' trial licence, the release check, login and the home screen's counts.
''' </summary>
<Collection("SqlServer")>
Public Class StartTests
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

    Private Shared Function Scalar(ByVal strConString As String, ByVal strSql As String) As Object
        Using con As New SqlConnection(strConString)
            con.Open()
            Using cmd As New SqlCommand(strSql, con)
                Return cmd.ExecuteScalar()
            End Using
        End Using
    End Function

    ''' <summary>
    ''' While a test's forms run, closes every other form that opens (message boxes) and keeps its
    ''' caption, so an unexpected message fails the test instead of waiting for a click. OnForm
    ''' takes the forms the test works itself (True: leave it open).
    ''' </summary>
    Private Class FormWatch
        Implements IDisposable
        Public ReadOnly Captions As New List(Of String)
        Public OnForm As Func(Of Form, Boolean) = Function(frm) False
        Private ReadOnly objTimer As New Timer With {.Interval = 200}

        Public Sub New(ByVal ParamArray arrOwn() As Form)
            ' Windows that an earlier test left open are not this watch's.
            Dim lstBefore As List(Of Form) = Application.OpenForms.Cast(Of Form)().ToList()
            AddHandler objTimer.Tick, Sub()
                                          For Each frm As Form In Application.OpenForms.Cast(Of Form)().ToList()
                                              If Array.IndexOf(arrOwn, frm) < 0 AndAlso Not lstBefore.Contains(frm) AndAlso frm.Visible AndAlso Not OnForm(frm) Then
                                                  Captions.Add(frm.Text)
                                                  frm.Close()
                                              End If
                                          Next
                                      End Sub
            objTimer.Start()
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            objTimer.Dispose()
        End Sub
    End Class

    ''' <summary>
    ''' The first start on a new machine: frmDdConfig(False) checks the server, creates
    ''' CalvitraCampusAtt and writes start_up.ini; Time's Load then reads it, takes the 7-day trial,
    ''' passes the release check and opens frmLogin, where a wrong password is refused and admin/admin
    ''' gets in; the selected-employee tables are dropped and the home screen is shown.
    ''' </summary>
    <Fact>
    Public Sub First_start_configures_the_database_takes_a_trial_and_logs_in()
        Dim strServer As String = New SqlConnectionStringBuilder(fixture.NewDatabase()).DataSource
        Dim strIni As String = Path.Combine(Application.StartupPath, "start_up.ini")
        Dim strWindowFile As String = Environment.GetFolderPath(Environment.SpecialFolder.System) & "\edmdsch.ini"
        Dim objSaved As New SavedLicence("SOFTWARE\EDU\SCA", strWindowFile)
        Try
            m_Variable.G_AplPath = AppDomain.CurrentDomain.BaseDirectory
            m_Variable.intGlobalAppType = 2
            m_Variable.intGlobalUserID = -1
            Using frm As New frmDdConfig(False), watch As New FormWatch(frm)
                frm.Show()
                frm.txt_ServerName.Text = strServer
                frm.txt_UserName.Text = "sa"
                frm.txt_Password.Text = "Campus#2024"
                frm.btn_Save.PerformClick()
                Assert.Empty(watch.Captions)
            End Using
            Assert.True(m_Variable.blnDbAppled)
            Assert.Equal("SQL^SQL^NO^" & strServer & "^sa^Campus#2024^Server", IOFunction.ReadDecriptFile(Path.Combine(m_Variable.G_AplPath, "start_up.ini")))
            If Path.GetFullPath(strIni) <> Path.GetFullPath(Path.Combine(m_Variable.G_AplPath, "start_up.ini")) Then File.Copy(Path.Combine(m_Variable.G_AplPath, "start_up.ini"), strIni, True)
            Exec(m_Variable.G_ConString, "create table Emp_Selected_Random77 (emp_id int)")

            ' The login is typed once the dialog is up: first a wrong password, then admin/admin.
            Dim intLogins As Integer = 0
            Dim blnTyping As Boolean = False
            Dim objSeen As frmLogin = Nothing
            Using objTime As New Time()
                ModMain.myStartupForm = objTime
                Using watch As New FormWatch(objTime)
                    watch.OnForm = Function(frm)
                                       Dim objLogin As frmLogin = TryCast(frm, frmLogin)
                                       If objLogin Is Nothing Then Return False
                                       objSeen = objLogin
                                       If Not blnTyping Then
                                           blnTyping = True
                                           intLogins += 1
                                           objLogin.txtUserName.Text = "admin"
                                           objLogin.txtPassword.Text = If(intLogins = 1, "wrong", "admin")
                                           objLogin.BeginInvoke(Sub()
                                                                    objLogin.btnOk.PerformClick()
                                                                    blnTyping = False
                                                                End Sub)
                                       End If
                                       Return True
                                   End Function
                    objTime.Show()
                    Assert.Equal({"Login Fail"}, watch.Captions.ToArray())
                End Using
                ' Time leaves the closed dialog to the collector, which would find its owner gone.
                objSeen.Dispose()
                Assert.Equal(2, intLogins)
                Assert.Equal(1, m_Variable.intGlobalUserID)
                Assert.IsType(Of UserControl_Home1)(objTime.pnlMain.Controls(0))
            End Using

            Assert.Equal("Trial", m_Variable.strProdSerial)
            Assert.Equal(Date.Today.AddDays(7).AddHours(23).AddMinutes(59).AddSeconds(59), m_Variable.dtValidity)
            Assert.Equal(4, m_Variable.intCurRelease_Id)
            Assert.Equal(0, CInt(Scalar(m_Variable.G_ConString, "select count(*) from sysobjects where name='Emp_Selected_Random77'")))
            ' The next start finds the same trial in the registry and the system folder.
            Assert.Equal("", LicRegConfig.ValidateActivatedLic())
        Finally
            File.Delete(strIni)
            File.Delete(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "start_up.ini"))
            objSaved.Restore()
        End Try
    End Sub

    ''' <summary>
    ''' The licence of the next start: a saved trial passes; a licence file that differs from the
    ''' registry, a machine that differs from the one the trial was taken on, an expired trial and a
    ''' registry key removed under the file are each refused with the code ValidateActivatedLic gives.
    ''' </summary>
    <Fact>
    Public Sub Saved_trial_passes_and_tampered_foreign_expired_or_removed_licences_are_refused()
        Dim strName As String = Guid.NewGuid().ToString("N")
        m_Variable.strRegPathG = "SOFTWARE\EDU\T" & strName
        m_Variable.strWindowPath = Path.Combine(Path.GetTempPath(), strName & "edmdsch.ini")
        m_Variable.G_AplPath = Path.GetTempPath()
        Try
            Assert.Equal("GETTRIAL", LicRegConfig.ValidateActivatedLic())
            Assert.True(LicRegConfig.Save_DemoLic())
            Assert.Equal("", LicRegConfig.ValidateActivatedLic())
            Dim arrTrial() As String = EncDec.DecryptString(LicRegConfig.ReadRegistry(m_Variable.strRegPathG)(7).Value).Split("^"c)

            ' Only the file copy changed.
            IOFunction.SaveEncriptFile(m_Variable.strWindowPath, EncDec.EncryptData(String.Join("^", arrTrial).Replace("^10^150^500^", "^10^150^900^")))
            Assert.Equal("REGWINFAIL", LicRegConfig.ValidateActivatedLic())

            ' Both copies carried to another machine.
            Dim arrOther() As String = CType(arrTrial.Clone(), String())
            arrOther(10) = "OTHER-HOST"
            Using watch As New FormWatch()
                SaveBoth(arrOther)
                Assert.Equal("SYSINFO", LicRegConfig.ValidateActivatedLic())
                Assert.Equal(1, watch.Captions.Count)
            End Using

            Dim arrOld() As String = CType(arrTrial.Clone(), String())
            arrOld(1) = Date.Today.AddDays(-9).ToString("yyyy-MM-dd")
            arrOld(2) = Date.Today.AddDays(-1).ToString("yyyy-MM-dd") & " 23:59:59"
            SaveBoth(arrOld)
            Assert.Equal("TRIALEXPIRED", LicRegConfig.ValidateActivatedLic())

            Registry.CurrentUser.DeleteSubKeyTree(m_Variable.strRegPathG)
            Assert.Equal("REGDEL", LicRegConfig.ValidateActivatedLic())
        Finally
            If Registry.CurrentUser.OpenSubKey(m_Variable.strRegPathG) IsNot Nothing Then Registry.CurrentUser.DeleteSubKeyTree(m_Variable.strRegPathG)
            File.Delete(m_Variable.strWindowPath)
        End Try
    End Sub

    Private Shared Sub SaveBoth(ByVal arrFields() As String)
        Dim strLic As String = EncDec.EncryptData(String.Join("^", arrFields))
        LicRegConfig.WriteRegistry(m_Variable.strRegPathG, "Trial", Date.Now, Date.Now, 10, 150, 500, "Trial", strLic)
        IOFunction.SaveEncriptFile(m_Variable.strWindowPath, strLic)
    End Sub

    ''' <summary>
    ''' A day with punches: two live employees punched today, one punched only yesterday and is on
    ''' approved leave, one has left; one student punched. The home screen counts them and the present
    ''' list shows first and last punch.
    ''' </summary>
    <Fact>
    Public Sub Home_counts_todays_present_and_absent_and_lists_the_present()
        Dim strCon As String = fixture.NewDatabase()
        Dim strToday As String = Date.Today.ToString("MM/dd/yyyy")
        Dim strYesterday As String = Date.Today.AddDays(-1).ToString("MM/dd/yyyy")
        Dim strPunch As String = "insert into Tran_DeviceAttRec (Punch_month,Emp_id,Card_Number,Att_PunchRecDate,Dev_Id,comp_id,tag_type) values ('{0}',{1},'{1}','{0} {2}','1',1,'{3}')"
        Exec(strCon,
             "insert into employees (employee_id,employee_code,employee_fname,employee_lname,birth_date,left_date,card_no) values (1,'E1','Asha','Rao','1990-05-04','1900-01-01','1')",
             "insert into employees (employee_id,employee_code,employee_fname,employee_lname,birth_date,left_date,card_no) values (2,'E2','Ravi','Das','1985-01-09','1900-01-01','2')",
             "insert into employees (employee_id,employee_code,employee_fname,employee_lname,birth_date,left_date,card_no) values (3,'E3','Mina','Sen','1988-03-02','1900-01-01','3')",
             "insert into employees (employee_id,employee_code,employee_fname,employee_lname,birth_date,left_date,card_no) values (4,'E4','Old','Hand','1970-07-07','2023-03-31','4')",
             "insert into student_master (student_id,admin_no,Card_no,stu_Fname,stu_Lname,left_date) values (1,'A1','101','Tara','Roy','1900-01-01')",
             "insert into emp_leave_entry (id,employee_id,leave_id,leave_from,leave_till,is_approved) values (1,3,20,'" & strYesterday & "','" & strToday & "','A')",
             String.Format(strPunch, strToday, 1, "09:00", "EMPLOYEE"),
             String.Format(strPunch, strToday, 1, "17:30", "EMPLOYEE"),
             String.Format(strPunch, strToday, 2, "09:10", "EMPLOYEE"),
             String.Format(strPunch, strYesterday, 3, "09:05", "EMPLOYEE"),
             String.Format(strPunch, strToday, 4, "09:20", "EMPLOYEE"),
             String.Format(strPunch, strToday, 1, "08:45", "STUDENT"))
        m_Variable.G_ConString = strCon
        m_Variable.blnSqlServer = True
        m_Variable.intGlobalUserID = 1
        m_Variable.intGlobalAppType = 2

        Using frm As New Form(), watch As New FormWatch(frm)
            Dim uc As New UserControl_Home1()
            frm.Controls.Add(uc)
            frm.Show()
            Application.DoEvents()
            Assert.Equal({"2", "1", "1", "3", "1", ""}, {uc.lbl_Emp_Present.Text, uc.lbl_Emp_Absent.Text, uc.lbl_Leave_Emp.Text, uc.lbl_Live_Emp.Text, uc.lbl_Stu_Present.Text, uc.lbl_Stu_Absent.Text})

            Using objList As New frm_EmpStuAttDetail("EMPLOYEE", "SQL", "Present Employee List", 1005)
                objList.Show()
                Dim dgv As DataGridView = objList.dgv_Main
                Assert.Equal(2, dgv.RowCount)
                Assert.Equal({"E1", "09:00:00", "17:30:00"}, {dgv("employee_code", 0).Value.ToString, dgv("in_time", 0).Value.ToString, dgv("Out_time", 0).Value.ToString})
                Assert.Equal({"E2", "09:10:00", ""}, {dgv("employee_code", 1).Value.ToString, dgv("in_time", 1).Value.ToString, dgv("Out_time", 1).Value.ToString})
            End Using
            Assert.Empty(watch.Captions)
        End Using
    End Sub

    ''' <summary>
    ''' This machine's own licence copies (registry key and system-folder file) are set aside while
    ''' a test takes a trial, and put back afterwards.
    ''' </summary>
    Private Class SavedLicence
        Private ReadOnly strKey, strFile As String
        Private ReadOnly dicValues As New Dictionary(Of String, Object)
        Private ReadOnly arrFile() As Byte

        Public Sub New(ByVal strRegPath As String, ByVal strFilePath As String)
            strKey = strRegPath
            strFile = strFilePath
            Using rk As RegistryKey = Registry.CurrentUser.OpenSubKey(strKey)
                If rk IsNot Nothing Then
                    For Each strName As String In rk.GetValueNames()
                        dicValues(strName) = rk.GetValue(strName)
                    Next
                    Registry.CurrentUser.DeleteSubKeyTree(strKey)
                End If
            End Using
            If File.Exists(strFile) Then
                arrFile = File.ReadAllBytes(strFile)
                File.Delete(strFile)
            End If
        End Sub

        Public Sub Restore()
            If Registry.CurrentUser.OpenSubKey(strKey) IsNot Nothing Then Registry.CurrentUser.DeleteSubKeyTree(strKey)
            If dicValues.Count > 0 Then
                Using rk As RegistryKey = Registry.CurrentUser.CreateSubKey(strKey)
                    For Each kv In dicValues
                        rk.SetValue(kv.Key, kv.Value)
                    Next
                End Using
            End If
            File.Delete(strFile)
            If arrFile IsNot Nothing Then File.WriteAllBytes(strFile, arrFile)
        End Sub
    End Class
End Class
