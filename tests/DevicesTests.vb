Imports System.IO
Imports System.Reflection
Imports Ixdador

Friend Module DeviceDialogs
    ''' <summary>Runs the action, answering Yes to every message box it shows; returns their captions.</summary>
    Function AnsweringYes(ByVal act As Action) As List(Of String)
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

    ''' <summary>A click on the grid's cell as the user makes it: the cell's content click, then the grid's event.</summary>
    Sub ClickCell(ByVal dgv As DataGridView, ByVal strColumn As String, ByVal intRow As Integer)
        dgv.CurrentCell = dgv(strColumn, intRow)
        GetType(DataGridView).GetMethod("OnCellContentClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(dgv, {New DataGridViewCellEventArgs(dgv.Columns(strColumn).Index, intRow)})
    End Sub
End Module

''' <summary>Terminals and controllers registered in Device_info, on a database made from the program's scripts.</summary>
Public MustInherit Class DeviceTestBase
    Inherits TerminalTestBase

    Protected Sub New(ByVal fixture As SqlServerFixture)
        MyBase.New(fixture)
        m_Variable.intGlobalUserID = 1
    End Sub

    ''' <summary>A terminal at 127.0.0.1:intPort through sp_Add_Device_info, as frmDevice saves it.</summary>
    Protected Sub AddTerminalRow(ByVal intId As Integer, ByVal intPort As Integer, Optional ByVal strType As String = "Standard", Optional ByVal strProduct As String = "S-B300", Optional ByVal strTag As String = "BIOMETRIC")
        Exec("exec sp_Add_Device_info " & intId & ",'" & intId & "','Gate " & intId & "','G" & intId & "',1,'IN/OUT','NETWORK','" & strType & "','127.0.0.1'," & intPort &
             ",0,0,0,'1900-01-01','ONLINE','" & strProduct & "','','','','Attendance','SCHOOL','" & strTag & "'")
    End Sub

    Protected Function TerminalFile(ByVal intPort As Integer, ByVal strFile As String) As String
        Return Path.Combine(strRoot, "127.0.0.1_" & intPort, strFile)
    End Function
End Class

''' <summary>Device (Biometric): UserControlMain("DEVICE") and frmDevice.</summary>
<Collection("SqlServer")>
Public Class DeviceMasterTests
    Inherits DeviceTestBase

    Public Sub New(ByVal fixture As SqlServerFixture)
        MyBase.New(fixture)
    End Sub

    <Fact>
    Public Sub A_terminal_saved_from_the_device_form_is_listed_and_Status_colours_it_by_whether_it_answers()
        AddTerminal(5005, {"users.txt"})
        AddTerminalRow(1, 5006)
        Using frmDev As New frmDevice("NEW", 0, New DataTable, "SQL")
            frmDev.Show()
            frmDev.txtCode.Text = "2"
            frmDev.txtName.Text = "Main Gate"
            frmDev.txtSortNm.Text = "MG"
            frmDev.txtIp.Text = "127.0.0.1"
            frmDev.txtPortNum.Text = "5005"
            Assert.Equal({"Save", "Save"}, AnsweringYes(AddressOf frmDev.btnSave.PerformClick).ToArray())
        End Using
        Assert.Equal({"2", "BIOMETRIC", "NETWORK"}, Rows("select Dev_Code,tag_type,Dev_ConType from Device_info where Dev_Name='Main Gate'").Rows(0).ItemArray)
        Assert.Equal(1, Rows("select * from tbl_fkdevice_status where device_id='2'").Rows.Count)

        Using frm As New Form()
            Dim uc As New UserControlMain("DEVICE", "Device Configuration")
            frm.Controls.Add(uc)
            frm.Show()
            Application.DoEvents()
            Assert.Equal({"1", "2"}, uc.DgvMain.Rows.Cast(Of DataGridViewRow).Select(Function(r) CStr(r.Cells("Dev_Code").Value)).ToArray())
            uc.chk_AllDev.Checked = True
            Assert.Empty(ClosingMessageBoxes(AddressOf uc.btn_Status.PerformClick))
            Assert.Equal(Color.Red, uc.DgvMain.Rows(0).DefaultCellStyle.BackColor)
            Assert.Equal(Color.Green, uc.DgvMain.Rows(1).DefaultCellStyle.BackColor)
        End Using
    End Sub

    <Fact>
    Public Sub Modify_shows_the_terminal_as_saved_and_a_taken_code_is_refused()
        AddTerminalRow(1, 5006)
        AddTerminalRow(2, 5007)
        Dim dtRecord As DataTable
        Using objDevice As New BCLEFM.TORMENEXDevice(strCon, 0, "SQL")
            dtRecord = objDevice.GetDevice("SQL", "BIOMETRIC").Tables("Device")
        End Using
        dtRecord.DefaultView.RowFilter = "Dev_Id=2"
        Using frmDev As New frmDevice("MODIFY", 2, dtRecord.DefaultView.ToTable(), "SQL")
            frmDev.Show()
            Assert.Equal({"NETWORK", "127.0.0.1", "5007"}, {frmDev.cboConnectionType.Text, frmDev.txtIp.Text, frmDev.txtPortNum.Text})
            frmDev.txtCode.Text = "1"
            Assert.Equal({"Duplicate Device/Controller Code"}, ClosingMessageBoxes(AddressOf frmDev.btnSave.PerformClick).ToArray())
        End Using
        Assert.Equal("2", Rows("select Dev_Code from Device_info where Dev_Id=2").Rows(0)(0))
    End Sub

    <Fact>
    Public Sub Delete_refuses_a_terminal_whose_punches_are_stored_and_deletes_one_without()
        AddTerminalRow(1, 5006)
        AddTerminalRow(2, 5007)
        Exec("insert into Tran_DeviceAttRec (Punch_month, Emp_id, Card_Number, Att_PunchRecDate, Dev_Id, Punch_RawDate, Punch_Tag, comp_id) values ('2026-01-01', 1, '101', '2026-01-05 09:00', '1', '2026-01-05 09:00', 'Device', 1)")
        Using frm As New Form()
            Dim uc As New UserControlMain("DEVICE", "Device Configuration")
            frm.Controls.Add(uc)
            frm.Show()
            Application.DoEvents()
            uc.DgvMain.CurrentCell = uc.DgvMain("Dev_Name", 0)
            Assert.Equal({"Delete not completed  "}, AnsweringYes(AddressOf uc.btn_Delete.PerformClick).ToArray())
            uc.DgvMain.CurrentCell = uc.DgvMain("Dev_Name", 1)
            AnsweringYes(AddressOf uc.btn_Delete.PerformClick)
        End Using
        Assert.Equal({"1"}, Rows("select Dev_Code from Device_info").Rows.Cast(Of DataRow)().Select(Function(r) CStr(r(0))).ToArray())
    End Sub

    <Fact>
    Public Sub A_terminal_past_the_licence_machine_count_is_refused()
        AddTerminalRow(1, 5006)
        Dim intValid As Integer = m_Variable.intValid_Machine
        m_Variable.intValid_Machine = 1
        Try
            Using frm As New Form()
                Dim uc As New UserControlMain("DEVICE", "Device Configuration")
                frm.Controls.Add(uc)
                frm.Show()
                Application.DoEvents()
                Assert.Equal({"Upgrade License"}, ClosingMessageBoxes(AddressOf uc.btn_New.PerformClick).ToArray())
            End Using
        Finally
            m_Variable.intValid_Machine = intValid
        End Try
        Assert.Equal(1, Rows("select * from Device_info").Rows.Count)
    End Sub
End Class

''' <summary>Controller (RFID): frmController and UserControlMain("CONTROLLER").</summary>
<Collection("SqlServer")>
Public Class ControllerMasterTests
    Inherits DeviceTestBase

    Public Sub New(ByVal fixture As SqlServerFixture)
        MyBase.New(fixture)
    End Sub

    <Fact>
    Public Sub A_controller_is_saved_as_RFID_and_listed_apart_from_the_terminals()
        AddTerminalRow(1, 5006)
        Using frmCtl As New frmController("NEW", 0, New DataTable, "SQL")
            frmCtl.Show()
            frmCtl.txtCode.Text = "11"
            frmCtl.txtName.Text = "Library Door"
            frmCtl.txtSortNm.Text = "LD"
            frmCtl.txtIp.Text = "127.0.0.1"
            frmCtl.txtPortNum.Text = "4001"
            AnsweringYes(AddressOf frmCtl.btnSave.PerformClick)
        End Using
        Assert.Equal({"11", "RFID", 4001}, Rows("select Dev_Code,tag_type,Dev_PortNum from Device_info where Dev_Id=2").Rows(0).ItemArray)

        For Each strTag As String In {"CONTROLLER", "DEVICE"}
            Using frm As New Form()
                Dim uc As New UserControlMain(strTag, strTag)
                frm.Controls.Add(uc)
                frm.Show()
                Application.DoEvents()
                Assert.Equal(If(strTag = "CONTROLLER", "11", "1"), CStr(uc.DgvMain.Rows.Cast(Of DataGridViewRow).Single().Cells("Dev_Code").Value))
            End Using
        Next
    End Sub
End Class

''' <summary>Device Admin: frmDevAdmin and the frmEmpUpDown it opens.</summary>
<Collection("SqlServer")>
Public Class DeviceAdminTests
    Inherits DeviceTestBase

    Public Sub New(ByVal fixture As SqlServerFixture)
        MyBase.New(fixture)
    End Sub

    <Fact>
    Public Sub Device_admin_connects_reads_and_sets_the_terminal_clock_and_sets_its_company_name()
        AddTerminalRow(1, 5005)
        AddTerminal(5005, {"clock.txt", "2020-01-01 08:00:00"}, {"info.txt", "CompanyName=Old Co"})
        Using frm As New frmDevAdmin("SQL")
            frm.Show()
            frm.cboDeviceName.SelectedIndex = 0
            Assert.Empty(ClosingMessageBoxes(AddressOf frm.btnConnect.PerformClick))
            Assert.Equal("Device connected successfully", frm.lblMessage.Text)
            ClosingMessageBoxes(AddressOf frm.btnGetDevTime.PerformClick)
            Assert.Equal("Current Day = Wednesday", frm.lblCurDay.Text)
            ClosingMessageBoxes(AddressOf frm.btnUpdateDevTime.PerformClick)
            frm.txtComp.Text = "Campus"
            ClosingMessageBoxes(AddressOf frm.btnSetCompany.PerformClick)
        End Using
        Assert.True(Math.Abs((CDate(File.ReadAllLines(TerminalFile(5005, "clock.txt"))(0)) - DateTime.Now).TotalMinutes) < 1)
        Assert.Contains("CompanyName=Campus", File.ReadAllLines(TerminalFile(5005, "info.txt")))
    End Sub

    <Fact>
    Public Sub Fingerprints_backed_up_from_a_terminal_go_back_onto_it()
        AddTerminalRow(1, 5005)
        AddTerminal(5005, {"users.txt", "1007" & vbTab & "Asha" & vbTab & "1" & vbTab & "" & vbTab & "1007"},
                    {"templates.txt", "1007" & vbTab & "3" & vbTab & "0" & vbTab & "-300 22 1 70000"})
        For Each strOperation As String In {"BACKUP", "RESTORE"}
            Using frm As New frmEmpUpDown("1", "NETWORK", "127.0.0.1", 5005, 0, 0, 0, "ONLINE", "Standard", "S-B300", strOperation, "", "SQL")
                frm.Show()
                frm.chk_All.Checked = True
                AnsweringYes(AddressOf frm.btnOperation.PerformClick)
            End Using
            If strOperation = "BACKUP" Then
                Assert.Equal({"1", "1007", 3, 1}, Rows("select Device_Id,Enroll_No,Finger_No,Privilige from Mst_DevBackup where Finger_No=3").Rows(0).ItemArray)
                Assert.Equal(1007, Rows("select Password from Mst_DevBackup where Finger_No=11").Rows(0)(0))
                File.WriteAllText(TerminalFile(5005, "users.txt"), "")
                File.WriteAllText(TerminalFile(5005, "templates.txt"), "")
            End If
        Next
        Assert.Equal("1007" & vbTab & "3" & vbTab & "0" & vbTab & "-300 22 1 70000", File.ReadAllLines(TerminalFile(5005, "templates.txt"))(1))
        Assert.StartsWith("1007" & vbTab & vbTab & "1" & vbTab & vbTab & "1007", File.ReadAllLines(TerminalFile(5005, "users.txt"))(1))
    End Sub

    <Fact>
    Public Sub Upload_name_opens_with_only_the_terminal_s_users_to_tick_and_adds_none()
        AddTerminal(5005, {"users.txt", "1007" & vbTab & "Old" & vbTab & "0" & vbTab & vbTab & "1007"})
        Exec("insert into emp_common_master (id,name,tag_type) values (1,'Sales','department')", "insert into emp_common_master (id,name,tag_type) values (2,'Clerk','designation')",
             "update employees set department_id=1,designation_id=2",
             "insert into employees (employee_id,employee_code,employee_fname,employee_lname,comp_id,branch_id,department_id,designation_id,card_no) values (8,'E8','Ravi','Das',1,1,1,2,'1008')")
        Using frm As New frmEmpUpDown("1", "NETWORK", "127.0.0.1", 5005, 0, 0, 0, "ONLINE", "Standard", "S-B300", "UPLOAD", "", "SQL")
            frm.Show()
            Assert.Equal({False, True}, frm.dgvDisp.Rows.Cast(Of DataGridViewRow).Select(Function(r) r.ReadOnly).ToArray())
        End Using
        Assert.Equal({"1007" & vbTab & "Asha Rao" & vbTab & "0" & vbTab & vbTab & "1007" & vbTab & "1"}, File.ReadAllLines(TerminalFile(5005, "users.txt")).Skip(1).ToArray())
    End Sub

    ' No terminal answers at 5005.
    <Fact>
    Public Sub Backup_Save_on_a_terminal_that_does_not_answer_warns()
        Using frm As New frmEmpUpDown("1", "NETWORK", "127.0.0.1", 5005, 0, 0, 0, "ONLINE", "Standard", "S-B300", "BACKUP", "", "SQL")
            frm.Show()
            Assert.Equal({"Require"}, ClosingMessageBoxes(AddressOf frm.btnOperation.PerformClick).ToArray())
        End Using
    End Sub

    ' The backup is in Mst_DevBackup, but no terminal answers at 5005.
    <Fact>
    Public Sub Restore_on_a_terminal_that_does_not_answer_is_not_reported_as_done()
        Exec("insert into Mst_DevBackup (Device_Id,Enroll_No,Finger_No,Privilige,Password,comp_id) values ('1','1007',11,0,1007,1)",
             "insert into Mst_DevBackup (Device_Id,Enroll_No,Finger_No,Privilige,Password,comp_id) values ('1','2002',11,0,2002,1)")
        Using frm As New frmEmpUpDown("1", "NETWORK", "127.0.0.1", 5005, 0, 0, 0, "ONLINE", "Standard", "S-B300", "RESTORE", "", "SQL")
            frm.Show()
            frm.chk_All.Checked = True
            Assert.Equal({"Confirm", "Restore"}, AnsweringYes(AddressOf frm.btnOperation.PerformClick).ToArray())
        End Using
    End Sub
End Class

''' <summary>Backup and Utility: frmBackUpFingre on several ticked terminals.</summary>
<Collection("SqlServer")>
Public Class BackupUtilityTests
    Inherits DeviceTestBase

    Public Sub New(ByVal fixture As SqlServerFixture)
        MyBase.New(fixture)
    End Sub

    ' The unticked terminal 1 stands first, so the ticked ones are not at their grid index.
    <Fact>
    Public Sub Set_time_marks_the_terminal_that_does_not_answer_and_backup_takes_the_one_that_does()
        AddTerminalRow(1, 5005)
        AddTerminalRow(2, 5006)
        AddTerminalRow(3, 5007)
        AddTerminal(5006, {"users.txt", "1007" & vbTab & "Asha" & vbTab & "0" & vbTab & "4321"}, {"clock.txt", "2020-01-01 08:00:00"})
        Using frm As New frmBackUpFingre("SQL")
            frm.Show()
            Application.DoEvents()
            Dim dtDevice As DataTable = CType(frm.dgvDev.DataSource, DataTable)
            dtDevice.Rows(1)("chk") = 1
            dtDevice.Rows(2)("chk") = 1

            ClosingMessageBoxes(AddressOf frm.btnSetDeviceTime.PerformClick)
            Assert.Equal({Color.Empty, Color.Empty, Color.Red}, frm.dgvDev.Rows.Cast(Of DataGridViewRow).Select(Function(r) r.DefaultCellStyle.BackColor).ToArray())
            Assert.True(Math.Abs((CDate(File.ReadAllLines(TerminalFile(5006, "clock.txt"))(0)) - DateTime.Now).TotalMinutes) < 1)

            ClosingMessageBoxes(AddressOf frm.cmdBackUp.PerformClick)
        End Using
        Assert.Equal({"2", "1007", 10, 4321}, Rows("select Device_Id,Enroll_No,Finger_No,Password from Mst_DevBackup").Rows.Cast(Of DataRow).Single().ItemArray)
    End Sub

    ' An S-B7C terminal is read through H_Bio (Backup_Hseries): its card, password and template rows.
    <Fact>
    Public Sub Backup_takes_the_card_password_and_template_of_an_S_B7C_terminal()
        AddTerminalRow(1, 5005, "Standard", "S-B7C")
        AddTerminal(5005, {"users.txt", "1007" & vbTab & "Asha" & vbTab & "0" & vbTab & "4321" & vbTab & "1007"}, {"templates.txt", "1007" & vbTab & "1" & vbTab & "0" & vbTab & "A1B2C3"})
        Using frm As New frmBackUpFingre("SQL")
            frm.Show()
            Application.DoEvents()
            CType(frm.dgvDev.DataSource, DataTable).Rows(0)("chk") = 1
            ClosingMessageBoxes(AddressOf frm.cmdBackUp.PerformClick)
            Assert.Equal("Backup Successfully taken", frm.lblStatus.Text)
        End Using
        Assert.Equal({"0:0", "10:4321", "11:1007"}, Rows("select Finger_No,Password from Mst_DevBackup where Device_Id='1' and Enroll_No='1007' order by Finger_No").Rows.Cast(Of DataRow).Select(Function(r) r(0) & ":" & r(1)).ToArray())
    End Sub

    ' Terminal 2 is a face terminal, which the serial update does not connect to: after terminal 1,
    ' it is marked red and keeps its stored serial.
    <Fact>
    Public Sub Update_serial_takes_the_terminal_s_serial_and_leaves_a_face_terminal_s_after_it()
        AddTerminalRow(1, 5005)
        AddTerminalRow(2, 5006, "Face", "S-FB5K")
        AddTerminal(5005, {"info.txt", "SerialNumber=SN-1"})
        Exec("update Device_info set dev_sno='FB-2' where Dev_Code='2'")
        Using frm As New frmBackUpFingre("SQL")
            frm.Show()
            Application.DoEvents()
            CType(frm.dgvDev.DataSource, DataTable).Rows(0)("chk") = 1
            CType(frm.dgvDev.DataSource, DataTable).Rows(1)("chk") = 1
            ClosingMessageBoxes(AddressOf frm.btn_UpdateSNO.PerformClick)
            Assert.Equal({Color.Green, Color.Red}, frm.dgvDev.Rows.Cast(Of DataGridViewRow).Select(Function(r) r.DefaultCellStyle.BackColor).ToArray())
        End Using
        Assert.Equal({"SN-1", "FB-2"}, Rows("select dev_sno from Device_info order by Dev_Code").Rows.Cast(Of DataRow).Select(Function(r) CStr(r(0))).ToArray())
    End Sub
End Class

''' <summary>Backup and Utility: a face terminal's faces, loaded as frmBackUpFingre loads them, reach tbl_FaceBackup.</summary>
<Collection("SqlServer")>
Public Class FaceBackupTests
    Inherits DeviceTestBase

    Public Sub New(ByVal fixture As SqlServerFixture)
        MyBase.New(fixture)
    End Sub

    ''' <summary>One backup run as frmBackUpFingre makes it: rows shaped by CreatefaceTable, then the procedure.</summary>
    Private Sub BackUp(ByVal ParamArray arrFaces()() As String)
        Dim dt As New DataTable
        dt.Columns.Add("Dev_Id", GetType(String))
        dt.Columns.Add("Card_No", GetType(String))
        dt.Columns.Add("Face_Data", GetType(String))
        dt.Columns.Add("Backup_Date", GetType(DateTime))
        For Each arrFace In arrFaces
            dt.Rows.Add(arrFace(0), arrFace(1), arrFace(2), DateTime.Now)
        Next
        Exec("delete from Temp_tbl_FaceBackup")
        Using objDev As New BCLEFM.TORMENEXDevice(strCon, 0, "SQL")
            Assert.Equal(arrFaces.Length, objDev.BulkRecordInsert(dt, "Temp_tbl_FaceBackup", "SQL"))
            objDev.DeleteBackup("exec sp_InsertDeviceBackUP", "SQL")
        End Using
    End Sub

    <Fact>
    Public Sub A_second_backup_of_a_card_replaces_its_face()
        BackUp({"4", "1007", "FACE-A"}, {"4", "2002", "FACE-B"}, {"5", "1007", "FACE-C"})
        BackUp({"4", "1007", "FACE-A2"})
        Dim dt As DataTable
        Using objDev As New BCLEFM.TORMENEXDevice(strCon, 0, "SQL")
            dt = objDev.ExecuteProcedure("exec sp_GetEmployeeForRestoreByDevIDandDate '4','restoreface'", "SQL")
        End Using
        Assert.Equal({"1007|FACE-A2|Asha Rao", "2002|FACE-B| "}, dt.Rows.Cast(Of DataRow).Select(Function(r) r("card_no") & "|" & r("Face_Data") & "|" & r("name")).ToArray())
        Assert.Equal({2, 3, 4}, Rows("select id from tbl_FaceBackup order by id").Rows.Cast(Of DataRow).Select(Function(r) CInt(r(0))).ToArray())
        Assert.Equal(0, Rows("select * from Temp_tbl_FaceBackup").Rows.Count)
    End Sub
End Class

''' <summary>Restore and Utility: frm_BackupRestorePunch copies a terminal's backup onto another.</summary>
<Collection("SqlServer")>
Public Class RestoreUtilityTests
    Inherits DeviceTestBase

    Public Sub New(ByVal fixture As SqlServerFixture)
        MyBase.New(fixture)
    End Sub

    ' Terminal 3 does not answer: its row alone turns red.
    <Fact>
    Public Sub The_backup_of_the_clicked_terminal_goes_onto_the_ticked_ones()
        AddTerminalRow(1, 5005)
        AddTerminalRow(2, 5006)
        AddTerminalRow(3, 5007)
        AddTerminal(5006, {"users.txt"})
        Exec("insert into Mst_DevBackup (Device_Id,Enroll_No,Finger_No,Privilige,Password,comp_id) values ('1','1007',11,0,1007,1)",
             "insert into Mst_DevBackup (Device_Id,Enroll_No,Finger_No,Privilige,Password,comp_id) values ('2','2002',11,0,2002,1)")
        Using frm As New frm_BackupRestorePunch("SQL")
            frm.Show()
            frm.btnLoadData.PerformClick()
            ClickCell(frm.dgv_Device, "chk", 0)

            Dim dtEmployee As DataTable = CType(frm.dgv_Employee.DataSource, DataTable)
            Assert.Equal({"1007", "Asha Rao", "EMPLOYEE"}, {dtEmployee.Rows(0)("card_no"), dtEmployee.Rows(0)("name"), dtEmployee.Rows(0)("tag_type")})
            dtEmployee.Rows(0)("chk") = 1
            Dim dtTarget As DataTable = CType(frm.dgv_ToDevice.DataSource, DataTable)
            Assert.Equal({"2", "3"}, dtTarget.Rows.Cast(Of DataRow).Select(Function(r) CStr(r("Dev_Code"))).ToArray())
            dtTarget.Rows(0)("chk") = 1
            dtTarget.Rows(1)("chk") = 1
            Assert.Empty(ClosingMessageBoxes(AddressOf frm.btn_Save.PerformClick))
            Assert.Equal("Finish Working", frm.lblStatus.Text)
            Assert.Equal({Color.Empty, Color.Red}, frm.dgv_ToDevice.Rows.Cast(Of DataGridViewRow).Select(Function(r) r.DefaultCellStyle.BackColor).ToArray())
        End Using
        Assert.StartsWith("1007" & vbTab & vbTab & "0" & vbTab & vbTab & "1007", File.ReadAllLines(TerminalFile(5006, "users.txt"))(1))
    End Sub

    ' An S-B7C terminal is written through H_Bio (Restore_Hseries): each user keeps its own
    ' privilege, password and card.
    <Fact>
    Public Sub The_backup_goes_onto_an_S_B7C_terminal_with_each_user_s_privilege_password_and_card()
        AddTerminalRow(1, 5005)
        AddTerminalRow(2, 5006, "Standard", "S-B7C")
        AddTerminal(5006, {"users.txt"})
        Exec("insert into Mst_DevBackup (Device_Id,Enroll_No,Finger_No,Privilige,Password,comp_id) values ('1','1007',10,1,4321,1)",
             "insert into Mst_DevBackup (Device_Id,Enroll_No,Finger_No,Privilige,Password,comp_id) values ('1','1007',11,1,1007,1)",
             "insert into Mst_DevBackup (Device_Id,Enroll_No,Finger_No,Privilige,Password,comp_id) values ('1','2002',11,0,2002,1)")
        Using frm As New frm_BackupRestorePunch("SQL")
            frm.Show()
            frm.btnLoadData.PerformClick()
            ClickCell(frm.dgv_Device, "chk", 0)
            For Each row As DataRow In CType(frm.dgv_Employee.DataSource, DataTable).Rows
                row("chk") = 1
            Next
            CType(frm.dgv_ToDevice.DataSource, DataTable).Rows(0)("chk") = 1
            Assert.Empty(ClosingMessageBoxes(AddressOf frm.btn_Save.PerformClick))
            Assert.Equal("Finish Working", frm.lblStatus.Text)
        End Using
        Assert.Equal({"1007" & vbTab & "Asha Rao" & vbTab & "1" & vbTab & "4321" & vbTab & "1007", "2002" & vbTab & "NA" & vbTab & "0" & vbTab & vbTab & "2002"},
                     File.ReadAllLines(TerminalFile(5006, "users.txt")).Skip(1).Select(Function(l) String.Join(vbTab, l.Split(ChrW(9)).Take(5))).ToArray())
    End Sub

    ' The restore list is searched down to terminal 3, which does not answer: its row, the only one shown, turns red.
    <Fact>
    Public Sub A_terminal_that_does_not_answer_is_marked_in_the_searched_restore_list()
        AddTerminalRow(1, 5005)
        AddTerminalRow(2, 5006)
        AddTerminalRow(3, 5007)
        Exec("insert into Mst_DevBackup (Device_Id,Enroll_No,Finger_No,Privilige,Password,comp_id) values ('1','1007',11,0,1007,1)")
        Using frm As New frm_BackupRestorePunch("SQL")
            frm.Show()
            frm.btnLoadData.PerformClick()
            ClickCell(frm.dgv_Device, "chk", 0)
            CType(frm.dgv_Employee.DataSource, DataTable).Rows(0)("chk") = 1
            frm.dgv_ToDevice.CurrentCell = frm.dgv_ToDevice("Dev_Code", 0)
            frm.txt_restoredev.Text = "3"
            Assert.Equal({"3"}, frm.dgv_ToDevice.Rows.Cast(Of DataGridViewRow).Select(Function(r) CStr(r.Cells("Dev_Code").Value)).ToArray())
            CType(frm.dgv_ToDevice.DataSource, DataTable).Rows(1)("chk") = 1
            Assert.Empty(ClosingMessageBoxes(AddressOf frm.btn_Save.PerformClick))
            Assert.Equal(Color.Red, frm.dgv_ToDevice.Rows(0).DefaultCellStyle.BackColor)
        End Using
    End Sub
End Class

''' <summary>Punch Download (frmAutoDown) and Import AGL Log (frmImportTxtNew) keep each punch once.</summary>
<Collection("SqlServer")>
Public Class PunchIntakeTests
    Inherits DeviceTestBase

    Public Sub New(ByVal fixture As SqlServerFixture)
        MyBase.New(fixture)
    End Sub

    <Fact>
    Public Sub A_punch_downloaded_again_is_stored_once()
        AddTerminalRow(1, 5005)
        AddTerminal(5005, {"log.txt", "1007" & vbTab & "2024-03-04 09:02:05"})
        ClosingMessageBoxes(Sub() Call New frmAutoDown("SQL").Show())
        File.AppendAllLines(TerminalFile(5005, "log.txt"), {"1007" & vbTab & "2024-03-04 17:30:00"})
        ClosingMessageBoxes(Sub() Call New frmAutoDown("SQL").Show())

        Assert.Equal({#3/4/2024 9:02:05 AM#, #3/4/2024 5:30:00 PM#}, Rows("select Punch_RawDate from Tran_DeviceAttRec order by Punch_RawDate").Rows.Cast(Of DataRow).Select(Function(r) CDate(r(0))).ToArray())
    End Sub

    ''' <summary>Imports the log file of these lines through frmImportTxtNew; returns the message captions.</summary>
    Private Function Import(ByVal ParamArray arrLines() As String) As List(Of String)
        Dim strFile As String = Path.Combine(strRoot, "AGL_001.txt")
        Directory.CreateDirectory(strRoot)
        File.WriteAllLines(strFile, {"No" & vbTab & "Mchn" & vbTab & "EnNo" & vbTab & vbTab & "Name" & vbTab & vbTab & "Mode" & vbTab & "IOMd" & vbTab & "DateTime"}.Concat(arrLines).ToArray())
        Using frm As New frmImportTxtNew("SQL")
            frm.Show()
            frm.txt_FilePath.Text = strFile
            Return ClosingMessageBoxes(AddressOf frm.btn_Import.PerformClick)
        End Using
    End Function

    <Fact>
    Public Sub The_log_file_punches_are_imported_once_and_a_malformed_line_stops_the_import()
        AddTerminalRow(1, 5005)
        Dim strLine1 As String = "000001" & vbTab & "1" & vbTab & "000001007" & vbTab & vbTab & "Asha" & vbTab & vbTab & "3" & vbTab & "0" & vbTab & "2024/03/04  09:02:05"
        Dim strLine2 As String = "000002" & vbTab & "1" & vbTab & "000009999" & vbTab & vbTab & vbTab & vbTab & "1" & vbTab & "1" & vbTab & "2024/03/04  18:10:00"

        Assert.Equal({"Invalid Log File"}, Import(strLine1, "000002" & vbTab & "1" & vbTab & "000001007" & vbTab & "2024/13/45 09:00:00").ToArray())
        Assert.Equal(0, Rows("select * from Tran_DeviceAttRec").Rows.Count)

        Assert.Equal({"Import AGL Log"}, Import(strLine1, strLine2).ToArray())
        Import(strLine1)
        Dim dt As DataTable = Rows("select Emp_id,Card_Number,Punch_RawDate,Dev_Id,Dev_Location,Dev_Direction,Dev_Verify,Punch_Tag,comp_id from Tran_DeviceAttRec order by Punch_RawDate")
        Assert.Equal(2, dt.Rows.Count)
        Assert.Equal({7, "1007", #3/4/2024 9:02:05 AM#, "1", "1", "IN/OUT", "Card", "Device", 1}, dt.Rows(0).ItemArray)
        Assert.Equal({0, "9999", "Fp", 0}, {dt.Rows(1)("Emp_id"), dt.Rows(1)("Card_Number"), dt.Rows(1)("Dev_Verify"), dt.Rows(1)("comp_id")})
    End Sub
End Class
