Imports System.Data.SqlClient
Imports System.IO
Imports System.Reflection
Imports Microsoft.Win32
Imports Ixdador

''' <summary>
''' The start path's leftovers and the utilities, licence and support jobs: image-only controls on
''' their placeholders, the home screen's lists and charts, the video help button, Logout, DB
''' Configuration, backup and restore, the licence forms, About, Help and CBT Help.
''' </summary>
<Collection("SqlServer")>
Public Class StartPathTests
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
    ''' While a test runs, answers the windows that open: OnForm takes the ones the test works
    ''' itself (True), every other one (message boxes) is closed; each caption is kept.
    ''' </summary>
    Private Class Dialogs
        Implements IDisposable
        Public ReadOnly Captions As New List(Of String)
        Public OnForm As Func(Of Form, Boolean) = Function(frm) False
        Private ReadOnly lstSeen As New List(Of Form)
        Private ReadOnly arrOwn() As Form
        Private ReadOnly objTimer As New Timer With {.Interval = 150}

        Public Sub New(ByVal ParamArray arrOwn() As Form)
            Me.arrOwn = arrOwn
            ' Windows that an earlier test left open are not this watch's dialogs.
            lstSeen.AddRange(Application.OpenForms.Cast(Of Form)())
            AddHandler objTimer.Tick, Sub()
                                          For Each frm As Form In Application.OpenForms.Cast(Of Form)().ToList()
                                              If Array.IndexOf(arrOwn, frm) >= 0 OrElse Not frm.Visible OrElse lstSeen.Contains(frm) OrElse TypeOf frm Is MyProgress Then Continue For
                                              lstSeen.Add(frm)
                                              Captions.Add(frm.Text)
                                              If Not OnForm(frm) Then frm.BeginInvoke(New Action(AddressOf frm.Close))
                                          Next
                                      End Sub
            objTimer.Start()
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            objTimer.Dispose()
        End Sub
    End Class

    ''' <summary>A message box's button, pressed as a user would.</summary>
    Private Shared Sub Press(ByVal frm As Form, ByVal strButton As String)
        Dim btn As Button = frm.Controls.OfType(Of Button)().First(Function(b) b.Text.Replace("&", "") = strButton)
        frm.BeginInvoke(New Action(AddressOf btn.PerformClick))
    End Sub

    ''' <summary>The common dialog (folder browser, save dialog) a window of Mono's belongs to, or Nothing.</summary>
    Private Shared Function DialogOf(ByVal frm As Form) As Object
        Dim fi As FieldInfo = frm.GetType().GetField("owner", BindingFlags.NonPublic Or BindingFlags.Instance)
        Return If(fi Is Nothing, Nothing, fi.GetValue(frm))
    End Function

    ''' <summary>The folder a user picks in Mono's folder browser.</summary>
    Private Shared Sub PickFolder(ByVal frm As Form, ByVal strPath As String)
        Dim objDialog As Object = DialogOf(frm)
        GetType(FolderBrowserDialog).GetField("selectedPath", BindingFlags.NonPublic Or BindingFlags.Instance).SetValue(objDialog, strPath)
        frm.DialogResult = DialogResult.OK
    End Sub

    ''' <summary>The file name a user types in Mono's save dialog, then Save.</summary>
    Private Shared Sub SaveAs(ByVal frm As Form, ByVal strPath As String)
        Dim objDialog As Object = DialogOf(frm)
        CType(GetType(FileDialog).GetField("fileNameComboBox", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(objDialog), ComboBox).Text = strPath
        Dim btn As Button = CType(GetType(FileDialog).GetField("openSaveButton", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(objDialog), Button)
        frm.BeginInvoke(New Action(AddressOf btn.PerformClick))
    End Sub

    ''' <summary>A click on a control that has no PerformClick (labels).</summary>
    Private Shared Sub RaiseClick(ByVal ctrl As Object)
        ctrl.GetType().GetMethod("OnClick", BindingFlags.NonPublic Or BindingFlags.Instance, Nothing, {GetType(EventArgs)}, Nothing).Invoke(ctrl, {EventArgs.Empty})
    End Sub

    Private Shared Function ServerOf(ByVal strConString As String) As String
        Return New SqlConnectionStringBuilder(strConString).DataSource
    End Function

    Private Shared Sub UseServer(ByVal strServer As String, ByVal strAppMode As String, ByVal intAppType As Integer)
        m_Variable.G_strDbServer = "SQL"
        m_Variable.G_strAuthMode = "SQL"
        m_Variable.G_strInstanceNm = "NO"
        m_Variable.G_strServerNm = strServer
        m_Variable.G_strDbUserNm = "sa"
        m_Variable.G_strDbPassword = "Campus#2024"
        m_Variable.G_strAppMode = strAppMode
        m_Variable.intGlobalAppType = intAppType
        m_Variable.blnSqlServer = True
    End Sub

    ''' <summary>
    ''' The login buttons, the home screen's count tiles and the toolbar show nothing but their
    ''' images: on the placeholders each face is an opaque plain fill unlike the surface behind it
    ''' and the counts on it, and each toolbar button tells its name.
    ''' </summary>
    <Fact>
    Public Sub Image_only_controls_stand_out_from_the_surface_behind_them()
        Using frm As New frmLogin()
            For Each btn As Button In {frm.btnOk, frm.Button2}
                Dim clr As Color = CType(btn.BackgroundImage, Bitmap).GetPixel(8, 8)
                Assert.Equal(255, clr.A)
                Assert.NotEqual(frm.BackColor.ToArgb(), clr.ToArgb())
            Next
        End Using
        Using uc As New UserControl_Home1()
            For Each pnl As Panel In {uc.Panel12, uc.Panel10, uc.Panel13, uc.Panel11, uc.Panel9}
                Dim clr As Color = CType(pnl.BackgroundImage, Bitmap).GetPixel(8, 8)
                Assert.Equal(255, clr.A)
                Assert.NotEqual(uc.BackColor.ToArgb(), clr.ToArgb())
                For Each lbl As Label In pnl.Controls.OfType(Of Label)()
                    Assert.NotEqual(lbl.ForeColor.ToArgb(), clr.ToArgb())
                Next
            Next
        End Using
        Using objTime As New Time()
            Assert.True(objTime.MenuIcon.ShowItemToolTips)
            For Each btn As ToolStripButton In objTime.MenuIcon.Items.OfType(Of ToolStripButton)()
                Assert.True(btn.AutoToolTip)
                Assert.NotEqual(objTime.MenuIcon.BackColor.ToArgb(), btn.BackColor.ToArgb())
                Assert.NotEqual("", btn.Text)
            Next
        End Using
    End Sub

    ''' <summary>
    ''' The home screen's totals, SMS/e-mail and birthday counts, each opening its list (the live
    ''' employees and students, today's SMS and e-mail log, the absent, the birthdays), a list's
    ''' export writing its rows to the file named, and the week's charts.
    ''' </summary>
    <Fact>
    Public Sub Home_counts_open_their_lists_export_them_and_chart_the_week()
        Dim strCon As String = fixture.NewDatabase()
        Dim strToday As String = Date.Today.ToString("MM/dd/yyyy")
        Dim strYesterday As String = Date.Today.AddDays(-1).ToString("MM/dd/yyyy")
        Dim strBirthday As String = "2000-" & Date.Today.ToString("MM-dd")
        Dim strPunch As String = "insert into Tran_DeviceAttRec (Punch_month,Emp_id,Card_Number,Att_PunchRecDate,Dev_Id,comp_id,tag_type) values ('{0}',{1},'{1}','{0} 09:00','1',1,'{2}')"
        Dim strLog As String = "insert into tbl_SMSEmail_Log (userId,user_type,TranactionTime,SMS,Email) values ({0},'{1}','{2} 10:00','{3}','{4}')"
        Exec(strCon,
             "insert into employees (employee_id,employee_code,employee_fname,employee_lname,birth_date,left_date,card_no) values (1,'E1','Asha','Rao','" & strBirthday & "','1900-01-01','1')",
             "insert into employees (employee_id,employee_code,employee_fname,employee_lname,birth_date,left_date,card_no) values (2,'E2','Ravi','Das','1985-01-09','1900-01-01','2')",
             "insert into employees (employee_id,employee_code,employee_fname,employee_lname,birth_date,left_date,card_no) values (3,'E3','Old','Hand','1970-07-07','2023-03-31','3')",
             "insert into student_master (student_id,admin_no,Card_no,stu_Fname,stu_Lname,birth_date,left_date) values (1,'A1','101','Tara','Roy','2010-05-05','1900-01-01')",
             "insert into student_master (student_id,admin_no,Card_no,stu_Fname,stu_Lname,birth_date,left_date) values (2,'A2','102','Dev','Sen','" & strBirthday & "','1900-01-01')",
             String.Format(strPunch, strToday, 1, "EMPLOYEE"),
             String.Format(strPunch, strToday, 1, "STUDENT"),
             String.Format(strPunch, strYesterday, 2, "EMPLOYEE"),
             String.Format(strLog, 1, "EMPLOYEE", strToday, "Present", ""),
             String.Format(strLog, 2, "STUDENT", strToday, "Absent", "Absent"),
             String.Format(strLog, 2, "EMPLOYEE", strYesterday, "Absent", ""))
        m_Variable.G_ConString = strCon
        m_Variable.blnSqlServer = True
        m_Variable.intGlobalUserID = 1
        m_Variable.intGlobalAppType = 2
        Dim strFile As String = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString("N") & ".xlsx")

        Dim lstLists As New List(Of String)
        Try
            Using frm As New Form(), watch As New Dialogs(frm)
                watch.OnForm = Function(frmOpen)
                                   If TypeOf DialogOf(frmOpen) Is SaveFileDialog Then
                                       SaveAs(frmOpen, strFile)
                                       Return True
                                   End If
                                   Dim dgv As DataGridView, lblHeader As Label, btnExport As Button
                                   If TypeOf frmOpen Is Frm_SMSEmail_List Then
                                       Dim objList As Frm_SMSEmail_List = CType(frmOpen, Frm_SMSEmail_List)
                                       dgv = objList.dgv_Main : lblHeader = objList.lbl_Header : btnExport = objList.btn_Export
                                   ElseIf TypeOf frmOpen Is frm_EmpStuAttDetail Then
                                       Dim objList As frm_EmpStuAttDetail = CType(frmOpen, frm_EmpStuAttDetail)
                                       dgv = objList.dgv_Main : lblHeader = objList.lbl_Header : btnExport = objList.btn_Export
                                   Else
                                       Return False
                                   End If
                                   Dim strCol As String = If(dgv.Columns.Contains("employee_code"), "employee_code", "admin_no")
                                   lstLists.Add(lblHeader.Text & ": " & String.Join(",", dgv.Rows.Cast(Of DataGridViewRow)().Select(Function(r) r.Cells(strCol).Value.ToString())))
                                   frmOpen.BeginInvoke(Sub()
                                                           If lstLists.Count = 1 Then btnExport.PerformClick()
                                                           frmOpen.Close()
                                                       End Sub)
                                   Return True
                               End Function
                Dim uc As New UserControl_Home1()
                frm.Controls.Add(uc)
                frm.Show()
                Application.DoEvents()
                Assert.Equal({"2", "2", "2", "1", "1", "1"}, {uc.lbl_Live_Emp.Text, uc.lbl_Live_Stu.Text, uc.SMS_Log.Text, uc.Email_Log.Text, uc.lbl_Emp_BDay.Text, uc.lbl_Stu_BDay.Text})

                For Each lbl As Label In {uc.lbl_Live_Emp, uc.lbl_Live_Stu, uc.SMS_Log, uc.Email_Log, uc.lbl_Emp_Absent, uc.lbl_Stu_BDay}
                    RaiseClick(lbl)
                Next
                Assert.Equal({"Total Employee List: E1,E2", "Total Student List: A1,A2", "SMS Log: E1,A2", "Email Log: A2",
                              "Absent Employee List: E2", "Student Birthday List: A2"}, lstLists.ToArray())
                Assert.Contains("Export", watch.Captions)
                Assert.Contains("Export SMS/Email Details", watch.Captions)

                ' Seven days, oldest first, ending today.
                For Each objChart As AxMSChart20Lib.AxMSChart In {uc.EmpChart, uc.StuChart}
                    Assert.Equal(7, objChart.RowCount)
                    objChart.Row = 7
                    objChart.Column = 1
                    Assert.Equal(Date.Today.ToString("dd/MM"), objChart.RowLabel)
                    Assert.Equal("1", objChart.Data)
                Next
                uc.EmpChart.Row = 6
                Assert.Equal("1", uc.EmpChart.Data)
            End Using
            Dim strExported As String = File.ReadAllText(strFile)
            Assert.Contains("E1", strExported)
            Assert.Contains("Ravi Das", strExported)
        Finally
            File.Delete(strFile)
        End Try
    End Sub

    ''' <summary>
    ''' A screen that tags its tutorials shows the main window's Video Tutorial button, which opens
    ''' that screen's tutorials and blinks with its timer.
    ''' </summary>
    <Fact>
    Public Sub Video_tutorial_button_opens_the_tagged_screens_tutorials_and_blinks()
        Using objTime As New Time(), watch As New Dialogs(objTime)
            Dim strModule As String = Nothing
            Dim intRows As Integer
            watch.OnForm = Function(frm)
                               Dim objVideo As frmVideo = TryCast(frm, frmVideo)
                               If objVideo Is Nothing Then Return False
                               strModule = objVideo.ddl_ModuleType.Text
                               intRows = objVideo.dgv_disp.RowCount
                               objVideo.BeginInvoke(New Action(AddressOf objVideo.btn_Exit.PerformClick))
                               Return True
                           End Function
            objTime.VideoHelp_Tag("EMPMST")
            Assert.True(objTime.Timer_VidoHelp.Enabled)
            RaiseClick(objTime.btn_VideoHelp)
            Assert.Equal("Employee Management", strModule)
            Assert.Equal(16, intRows)

            objTime.btn_VideoHelp.BackColor = Color.Transparent
            Dim onTick As MethodInfo = GetType(Timer).GetMethod("OnTick", BindingFlags.NonPublic Or BindingFlags.Instance)
            onTick.Invoke(objTime.Timer_VidoHelp, {EventArgs.Empty})
            Assert.Equal(Color.Yellow, objTime.btn_VideoHelp.BackColor)
            onTick.Invoke(objTime.Timer_VidoHelp, {EventArgs.Empty})
            Assert.Equal(Color.Red, objTime.btn_VideoHelp.BackColor)
        End Using
    End Sub

    ''' <summary>
    ''' Logout asks first: No keeps the program running, Yes ends it (Application.Exit, which a
    ''' window of the test refuses so that the test run goes on).
    ''' </summary>
    <Fact>
    Public Sub Logout_asks_and_ends_the_program_only_on_yes()
        Dim intExits As Integer = 0
        Using frmGuard As New Form()
            AddHandler frmGuard.FormClosing, Sub(s, e)
                                                 If e.CloseReason = CloseReason.ApplicationExitCall Then
                                                     intExits += 1
                                                     e.Cancel = True
                                                 End If
                                             End Sub
            frmGuard.Show()
            Using objTime As New Time(), watch As New Dialogs(frmGuard, objTime)
                Dim strAnswer As String = "No"
                watch.OnForm = Function(frm)
                                   Press(frm, strAnswer)
                                   Return True
                               End Function
                objTime.LogoutMenu.PerformClick()
                Assert.Equal(0, intExits)
                strAnswer = "Yes"
                objTime.LogoutMenu.PerformClick()
                Assert.Equal(1, intExits)
                Assert.Equal({"Please Confirm", "Please Confirm"}, watch.Captions.ToArray())
            End Using
        End Using
    End Sub

    ''' <summary>
    ''' Utility › DB Configuration shows the settings in use; a wrong password fails the test with
    ''' the connection error; Save writes start_up.ini with the new settings and switches to them.
    ''' </summary>
    <Fact>
    Public Sub DB_configuration_shows_tests_and_saves_the_settings()
        Dim strServer As String = ServerOf(fixture.NewDatabase())
        UseServer(strServer, "Server", 1)
        Exec("server=" & strServer & ";Initial Catalog=master;User ID=sa;Password=Campus#2024;", "CREATE DATABASE CalvitraSchoolAtt")
        m_Variable.G_AplPath = AppDomain.CurrentDomain.BaseDirectory
        Dim strIni As String = Path.Combine(m_Variable.G_AplPath, "start_up.ini")
        Try
            Using frm As New frmDdConfig(True), watch As New Dialogs(frm)
                frm.Show()
                Assert.Equal({strServer, "sa", "Campus#2024", "Server", "NO"}, {frm.txt_ServerName.Text, frm.txt_UserName.Text, frm.txt_Password.Text, frm.ddl_AppMode.Text, frm.txt_Instance.Text})
                frm.txt_Password.Text = "wrong"
                frm.btn_Test.PerformClick()
                Assert.Equal({"Sql Server was not found or was not accessible"}, watch.Captions.ToArray())

                frm.txt_Password.Text = "Campus#2024"
                frm.ddl_AppMode.SelectedItem = "Client"
                frm.btn_Save.PerformClick()
                Assert.Equal("Database Configuration", watch.Captions.Last())
            End Using
            Assert.Equal("SQL^SQL^NO^" & strServer & "^sa^Campus#2024^Client", IOFunction.ReadDecriptFile(strIni))
            Assert.Equal("Client", m_Variable.G_strAppMode)
            Assert.Contains("Initial Catalog=CalvitraSchoolAtt", m_Variable.G_ConString)
        Finally
            File.Delete(strIni)
            m_Variable.intGlobalAppType = 2
        End Try
    End Sub

    ''' <summary>
    ''' Backup is refused in Client mode; in Server mode it writes the database to the dated folder
    ''' under the one picked; Restore of that backup, after a row was added, brings back the database
    ''' as it was (through Kill_ConDb on master) and ends the program.
    ''' </summary>
    <Fact>
    Public Sub Backup_and_restore_bring_back_the_database_as_it_was()
        Dim strServer As String = ServerOf(fixture.NewDatabase())
        Dim strDb As String = "server=" & strServer & ";Initial Catalog=CalvitraInstituteAtt;User ID=sa;Password=Campus#2024;"
        Exec("server=" & strServer & ";Initial Catalog=master;User ID=sa;Password=Campus#2024;", "CREATE DATABASE CalvitraInstituteAtt")
        Exec(strDb, "create table branch_master (id int, name nvarchar(50))", "insert into branch_master values (1,'Delhi')")
        Dim strFolder As String = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString("N"))
        Dim strDated As String = Path.Combine(strFolder, Date.Today.ToString("dd-MMM-yyyy"))
        Directory.CreateDirectory(strFolder)
        Dim intExits As Integer = 0
        Try
            Using frmGuard As New Form()
                AddHandler frmGuard.FormClosing, Sub(s, e)
                                                     If e.CloseReason = CloseReason.ApplicationExitCall Then
                                                         intExits += 1
                                                         e.Cancel = True
                                                     End If
                                                 End Sub
                frmGuard.Show()
                Using objTime As New Time(), watch As New Dialogs(frmGuard, objTime)
                    GetType(Time).GetField("strDbtype", BindingFlags.NonPublic Or BindingFlags.Instance).SetValue(objTime, "SQL")
                    Dim strPick As String = strFolder
                    watch.OnForm = Function(frm)
                                       If TypeOf DialogOf(frm) Is FolderBrowserDialog Then
                                           PickFolder(frm, strPick)
                                       ElseIf frm.Text = "Please Confirm" Then
                                           Press(frm, "Yes")
                                       Else
                                           Return False
                                       End If
                                       Return True
                                   End Function

                    UseServer(strServer, "Client", 3)
                    objTime.BackupUtility.PerformClick()
                    Assert.Equal({"Database Backup"}, watch.Captions.ToArray())

                    UseServer(strServer, "Server", 3)
                    objTime.BackupUtility.PerformClick()
                    Assert.Equal("File Saved to Path", watch.Captions.Last())
                    Assert.True(File.Exists(Path.Combine(strDated, "CalvitraInstituteAtt.bak")))

                    Exec(strDb, "insert into branch_master values (2,'Pune')")
                    strPick = strDated
                    objTime.RestoreUtility.PerformClick()
                    Assert.Equal({"Browse For Folder", "Please Confirm", "Restart Application"}, watch.Captions.Skip(3).ToArray())
                    Assert.Equal(1, intExits)
                End Using
            End Using
            Assert.Equal(1, CInt(Scalar("server=" & strServer & ";Initial Catalog=master;User ID=sa;Password=Campus#2024;", "select count(*) from sys.objects where name = 'Kill_ConDb'")))
            SqlConnection.ClearAllPools()
            Assert.Equal(1, CInt(Scalar(strDb, "select count(*) from branch_master")))
        Finally
            Directory.Delete(strFolder, True)
            m_Variable.intGlobalAppType = 2
            m_Variable.G_strAppMode = "Server"
        End Try
    End Sub

    ''' <summary>
    ''' ExecuteSQL (the backup's statement runner) and GetDataTable give their connection back: on a
    ''' pool of one connection, each next call still gets it.
    ''' </summary>
    <Fact>
    Public Sub ExecuteSQL_and_GetDataTable_give_their_connection_back()
        Dim strCon As String = New SqlConnectionStringBuilder(fixture.NewDatabase()) With {.MaxPoolSize = 1, .ConnectTimeout = 3}.ConnectionString
        Using watch As New Dialogs()
            For intRow As Integer = 1 To 2
                Assert.Equal(1L, ModSql.ExecuteSQL("insert into branch_master (id,name) values (" & intRow & ",'Delhi')", strCon))
                Assert.Equal(intRow, ModSql.GetDataTable("select * from branch_master", strCon).Rows.Count)
            Next
            Assert.Empty(watch.Captions)
        End Using
    End Sub

    ''' <summary>A restore answered No leaves the program on its own database, not on master.</summary>
    <Fact>
    Public Sub A_restore_answered_No_leaves_the_program_on_its_own_database()
        Dim strCon As String = fixture.NewDatabase()
        Dim strDatabase As String = New SqlConnectionStringBuilder(strCon).InitialCatalog
        Dim strFolder As String = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(strFolder)
        File.WriteAllText(Path.Combine(strFolder, "CalvitraInstituteAtt.bak"), "")
        Dim strPrevDatabaseNm As String = m_Variable.G_strDatabaseNm, strPrevConString As String = m_Variable.G_ConString
        Try
            UseServer(ServerOf(strCon), "Server", 3)
            m_Variable.G_strDatabaseNm = strDatabase
            Using objTime As New Time(), watch As New Dialogs(objTime)
                GetType(Time).GetField("strDbtype", BindingFlags.NonPublic Or BindingFlags.Instance).SetValue(objTime, "SQL")
                watch.OnForm = Function(frm)
                                   If TypeOf DialogOf(frm) Is FolderBrowserDialog Then
                                       PickFolder(frm, strFolder)
                                   ElseIf frm.Text = "Please Confirm" Then
                                       Press(frm, "No")
                                   Else
                                       Return False
                                   End If
                                   Return True
                               End Function
                objTime.RestoreUtility.PerformClick()
                Assert.Equal("Canceled by User", watch.Captions.Last())
            End Using
            Assert.Equal(strDatabase, m_Variable.G_strDatabaseNm)
            Assert.Contains("Initial Catalog=" & strDatabase & ";", m_Variable.G_ConString)
        Finally
            Directory.Delete(strFolder, True)
            m_Variable.intGlobalAppType = 2
            m_Variable.G_strDatabaseNm = strPrevDatabaseNm
            m_Variable.G_ConString = strPrevConString
        End Try
    End Sub

    ''' <summary>
    ''' The trial's registry values and licence file (the test's own) and the company_rules licence
    ''' row, joined, to compare before and after.
    ''' </summary>
    Private Shared Function TrialState(ByVal strCon As String) As String
        Return String.Join("|", LicRegConfig.ReadRegistry(m_Variable.strRegPathG).Select(Function(kv) kv.Value)) & "|" &
            If(File.Exists(m_Variable.strWindowPath), File.ReadAllText(m_Variable.strWindowPath), "-") & "|" &
            Convert.ToString(Scalar(strCon, "select value from company_rules where id=1"))
    End Function

    ''' <summary>
    ''' Support › Product License with the LicServer setting on this machine, where the licence
    ''' database is refused: Verify, Activate and De-activate each end in the code's own failure
    ''' message, Activate stays disabled, and the registry, the licence file and company_rules keep
    ''' the trial.
    ''' </summary>
    <Fact>
    Public Sub Product_license_against_a_refusing_server_writes_nothing()
        Dim strCon As String = fixture.NewDatabase()
        Dim strName As String = Guid.NewGuid().ToString("N")
        Dim strLicSaved As String = m_Variable.strLicConString
        m_Variable.strRegPathG = "SOFTWARE\EDU\T" & strName
        m_Variable.strWindowPath = Path.Combine(Path.GetTempPath(), strName & "edmdsch.ini")
        m_Variable.G_AplPath = Path.GetTempPath()
        m_Variable.G_ConString = strCon
        m_Variable.strLicConString = strLicSaved.Replace(Ixdador.My.MySettings.Default.LicServer, ServerOf(strCon))
        Exec(strCon, "insert into company_rules (id,disp_pos,name,value) values (1,1,'Licence','')")
        Try
            Assert.True(LicRegConfig.Save_DemoLic())
            Dim strBefore As String = TrialState(strCon)
            Using frm As New frmRegistration("SQL"), watch As New Dialogs(frm)
                frm.Show()
                Application.DoEvents()
                frm.txtKey.Text = "ABCD-EFGH-IJKL-MNOP"
                frm.btnVerify.PerformClick()
                ' The licence server refused (or, on a machine without a network, the code's own check).
                Assert.Contains(watch.Captions(0), {"Contact with ixdador support team", "Internet connection not detected"})
                Assert.False(frm.btnAct.Enabled)

                Dim intShown As Integer = watch.Captions.Count
                frm.ActivateLicense()
                Assert.Equal("Error", watch.Captions(intShown))

                intShown = watch.Captions.Count
                frm.txtOrg.Text = "Test College"
                frm.txtContPerson.Text = "Asha Rao"
                frm.txtContEmail.Text = "asha@example.com"
                frm.txtContMobile.Text = "9800000000"
                frm.btnAct.Text = "&De-Activate"
                frm.btnAct.Enabled = True
                frm.btnAct.PerformClick()
                Assert.Contains(watch.Captions(intShown), {"Contact with ixdador support team", "Internet connection not detected"})
            End Using
            Assert.Equal(strBefore, TrialState(strCon))
        Finally
            m_Variable.strLicConString = strLicSaved
            If Registry.CurrentUser.OpenSubKey(m_Variable.strRegPathG) IsNot Nothing Then Registry.CurrentUser.DeleteSubKeyTree(m_Variable.strRegPathG)
            File.Delete(m_Variable.strWindowPath)
        End Try
    End Sub

    ''' <summary>
    ''' Support › Update License without LicServer.ini, then with it but without Lic.ini: each shows
    ''' the code's own message, the form closes or keeps Update disabled, and no licence file is
    ''' written.
    ''' </summary>
    <Fact>
    Public Sub Update_license_without_its_files_says_so_and_changes_nothing()
        Dim strDir As String = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(strDir)
        m_Variable.G_AplPath = strDir
        m_Variable.blnSqlServer = True
        m_Variable.strWindowPath = Path.Combine(strDir, "edmdsch.ini")
        Try
            Using frm As New frmUpdateLic("SQL"), watch As New Dialogs(frm)
                frm.ShowDialog()
                Assert.Equal({"configure file is missing"}, watch.Captions.ToArray())
            End Using

            IOFunction.SaveEncriptFile(Path.Combine(strDir, "LicServer.ini"), "127.0.0.1^1^sa^x")
            Using frm As New frmUpdateLic("SQL"), watch As New Dialogs()
                Dim blnUpdate As Boolean = True
                watch.OnForm = Function(frmOpen)
                                   If frmOpen IsNot frm Then Return False
                                   ' Exit once the message shown from Load is gone and the form takes clicks again.
                                   Dim objWait As New Timer With {.Interval = 100}
                                   AddHandler objWait.Tick, Sub()
                                                                If Not frm.btnExit.CanSelect Then Return
                                                                objWait.Dispose()
                                                                blnUpdate = frm.btnAct.Enabled
                                                                frm.btnExit.PerformClick()
                                                            End Sub
                                   objWait.Start()
                                   Return True
                               End Function
                frm.ShowDialog()
                Assert.Contains("License file missing", watch.Captions)
                Assert.False(blnUpdate)
            End Using
            Assert.Equal({"LicServer.ini"}, Directory.GetFiles(strDir).Select(Function(f) Path.GetFileName(f)).ToArray())
        Finally
            Directory.Delete(strDir, True)
        End Try
    End Sub

    ''' <summary>
    ''' Support › About shows the serial, the days left and the version, and closes.
    ''' </summary>
    <Fact>
    Public Sub About_shows_the_serial_days_left_and_version()
        m_Variable.strProdSerial = "Trial"
        m_Variable.dtValidity = Date.Today.AddDays(7).AddHours(23)
        m_Variable.strVersion = "1.0.0.0"
        Using objTime As New Time(), watch As New Dialogs(objTime)
            Dim arrShown() As String = Nothing
            watch.OnForm = Function(frm)
                               Dim objAbout As frmAbout = TryCast(frm, frmAbout)
                               If objAbout Is Nothing Then Return False
                               arrShown = {objAbout.lbl_SerialNo.Text, objAbout.lblDaysLeft.Text, objAbout.lbl_Version.Text}
                               objAbout.BeginInvoke(New Action(AddressOf objAbout.btn_close.PerformClick))
                               Return True
                           End Function
            objTime.AboutTool.PerformClick()
            Assert.Equal({"Trial", "7 Days Remaining", "1.0.0.0"}, arrShown)
        End Using
    End Sub

    ''' <summary>
    ''' Support › Help with no help file beside the program opens nothing and raises no error;
    ''' Support › CBT Help lists every tutorial of the first module and plays the one chosen from
    ''' its folder under Video.
    ''' </summary>
    <Fact>
    Public Sub Help_without_its_file_does_nothing_and_CBT_help_plays_a_tutorial()
        Using objTime As New Time(), watch As New Dialogs(objTime)
            m_Variable.intGlobalAppType = 2
            objTime.HelpTool.PerformClick()
            Application.DoEvents()
            Assert.Empty(watch.Captions)

            Dim strPlayed As String = Nothing
            Dim intRows As Integer
            watch.OnForm = Function(frm)
                               Dim objVideo As frmVideo = TryCast(frm, frmVideo)
                               If objVideo Is Nothing Then Return False
                               intRows = objVideo.dgv_disp.RowCount
                               objVideo.dgv_disp.CurrentCell = objVideo.dgv_disp(2, 1)
                               objVideo.dgv_disp.GetType().GetMethod("OnCellClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(objVideo.dgv_disp, {New DataGridViewCellEventArgs(2, 1)})
                               strPlayed = objVideo.VPlayer.URL
                               objVideo.BeginInvoke(New Action(AddressOf objVideo.btn_Exit.PerformClick))
                               Return True
                           End Function
            objTime.CBTTool.PerformClick()
            Assert.Equal(10, intRows)
            Assert.Equal(Application.StartupPath & "\Video\Device Management\2 Device Setting.mp4", strPlayed)
        End Using
    End Sub
End Class
