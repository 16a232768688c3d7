Imports System.Data.SqlClient
Imports System.IO
Imports Ixdador

''' <summary>Terminals kept as folders under a fresh DEVICE_ROOT, on a database made from the program's scripts.</summary>
Public MustInherit Class TerminalTestBase
    Implements IDisposable
    Protected ReadOnly strCon As String
    Protected ReadOnly strRoot As String = Path.Combine(Path.GetTempPath(), "devices-" & Guid.NewGuid().ToString("N"))

    Protected Sub New(ByVal fixture As SqlServerFixture)
        Environment.SetEnvironmentVariable("DEVICE_ROOT", strRoot)
        strCon = fixture.NewDatabase()
        m_Variable.G_ConString = strCon
        m_Variable.blnSqlServer = True
        Exec("insert into branch_master (id,name) values (1,'Delhi')",
             "insert into employees (employee_id,employee_code,employee_fname,employee_lname,comp_id,branch_id,card_no) values (7,'E7','Asha','Rao',1,1,'1007')")
    End Sub

    Protected Sub Exec(ByVal ParamArray arrSql() As String)
        Using con As New SqlConnection(strCon)
            con.Open()
            For Each strSql As String In arrSql
                Using cmd As New SqlCommand(strSql, con)
                    cmd.ExecuteNonQuery()
                End Using
            Next
        End Using
    End Sub

    Protected Function Rows(ByVal strSql As String) As DataTable
        Dim dt As New DataTable
        Using da As New SqlDataAdapter(strSql, strCon)
            da.Fill(dt)
        End Using
        Return dt
    End Function

    ''' <summary>The device row at 127.0.0.1:intPort, code 1, branch 1.</summary>
    Protected Sub AddDevice(ByVal intPort As Integer, ByVal strType As String, ByVal strProduct As String)
        Exec("insert into Device_info (Dev_Id,Dev_Code,Dev_Name,Dev_Location,Dev_Direction,Dev_ConType,Dev_Type,Dev_Ip,Dev_PortNum,Dev_BaudRate,Dev_Pwd,Dev_ComPort,Dev_WorkingStat,Product,tag_type) " &
             "values (1,'1','Gate',1,'IN','NETWORK','" & strType & "','127.0.0.1'," & intPort & ",0,0,0,'Online','" & strProduct & "','BIOMETRIC')")
    End Sub

    ''' <summary>Writes the terminal 127.0.0.1_intPort's files (name, lines).</summary>
    Protected Sub AddTerminal(ByVal intPort As Integer, ByVal ParamArray arrFiles()() As String)
        Dim strFolder As String = Path.Combine(strRoot, "127.0.0.1_" & intPort)
        Directory.CreateDirectory(strFolder)
        For Each arrFile In arrFiles
            File.WriteAllLines(Path.Combine(strFolder, arrFile(0)), arrFile.Skip(1).ToArray())
        Next
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Environment.SetEnvironmentVariable("DEVICE_ROOT", Nothing)
        If Directory.Exists(strRoot) Then Directory.Delete(strRoot, True)
    End Sub
End Class

''' <summary>frmAutoDown downloads the punch log of each biometric device into Tran_DeviceAttRec.</summary>
<Collection("SqlServer")>
Public Class PunchDownloadTests
    Inherits TerminalTestBase

    Public Sub New(ByVal fixture As SqlServerFixture)
        MyBase.New(fixture)
    End Sub

    Private Shared Sub Download()
        Dim frm As New frmAutoDown("SQL")
        Assert.Empty(ClosingMessageBoxes(AddressOf frm.Show))
        Assert.True(frm.IsDisposed)
    End Sub

    ' A punch of an unknown card is kept with employee id 0 and no tag; a student's card gives the student.
    <Fact>
    Public Sub Punches_of_the_terminal_log_land_in_Tran_DeviceAttRec()
        Exec("insert into student_master (student_id,Card_no,stu_Fname,branch_id) values (21,'2001','Mira',1)")
        AddDevice(5005, "Standard", "S-B5C")
        AddTerminal(5005, {"log.txt", "1007" & vbTab & "2024-03-04 09:02:05" & vbTab & "1", "1007" & vbTab & "2024-03-04 17:31:00" & vbTab & "3", "9999" & vbTab & "2024-03-04 10:00:00", "2001" & vbTab & "2024-03-04 12:00:00"})

        Download()

        Dim dt As DataTable = Rows("select Emp_id,Card_Number,Punch_RawDate,Att_PunchRecDate,Dev_Id,Dev_Location,Dev_Direction,Dev_Verify,Punch_Tag,comp_id,tag_type from Tran_DeviceAttRec order by Punch_RawDate")
        Assert.Equal(4, dt.Rows.Count)
        Assert.Equal({7, "1007", #3/4/2024 9:02:05 AM#, #3/4/2024 9:02:05 AM#, "1", "1", "IN", "Fp", "Device", 1, "EMPLOYEE"}, dt.Rows(0).ItemArray)
        Assert.Equal({0, "9999", "Fp", 0, DBNull.Value}, {dt.Rows(1)("Emp_id"), dt.Rows(1)("Card_Number"), dt.Rows(1)("Dev_Verify"), dt.Rows(1)("comp_id"), dt.Rows(1)("tag_type")})
        Assert.Equal({21, "STUDENT"}, {dt.Rows(2)("Emp_id"), dt.Rows(2)("tag_type")})
        Assert.Equal({7, #3/4/2024 5:31:00 PM#, "Card"}, {dt.Rows(3)("Emp_id"), dt.Rows(3)("Punch_RawDate"), dt.Rows(3)("Dev_Verify")})
    End Sub

    <Fact>
    Public Sub A_terminal_without_folder_inserts_nothing()
        AddDevice(5006, "Standard", "S-B5C")

        Download()

        Assert.Equal(0, Rows("select * from Tran_DeviceAttRec").Rows.Count)
    End Sub
End Class

''' <summary>Import AGL Log (frmImportTxtNew) stores each punch with the person its card names.</summary>
<Collection("SqlServer")>
Public Class PunchTagTests
    Inherits TerminalTestBase

    Public Sub New(ByVal fixture As SqlServerFixture)
        MyBase.New(fixture)
    End Sub

    <Fact>
    Public Sub An_imported_punch_carries_the_tag_and_id_of_the_employee_or_student_of_its_card()
        Exec("insert into student_master (student_id,Card_no,stu_Fname,branch_id) values (21,'2001','Mira',1)")
        Dim strFile As String = Path.Combine(Path.GetTempPath(), "AGL-" & Guid.NewGuid().ToString("N") & ".txt")
        File.WriteAllLines(strFile, {"No" & vbTab & "Mchn" & vbTab & "EnNo" & vbTab & "Name" & vbTab & "Mode" & vbTab & "IOMd" & vbTab & "DateTime",
            "1" & vbTab & "1" & vbTab & "000001007" & vbTab & "Asha" & vbTab & "1" & vbTab & "0" & vbTab & "2024/03/04 09:02:05",
            "2" & vbTab & "1" & vbTab & "000002001" & vbTab & "Mira" & vbTab & "3" & vbTab & "0" & vbTab & "2024/03/04 09:05:00",
            "3" & vbTab & "1" & vbTab & "000009999" & vbTab & "-" & vbTab & "1" & vbTab & "0" & vbTab & "2024/03/04 09:10:00"})
        Using frm As New frmImportTxtNew("SQL")
            frm.Show()
            frm.txt_FilePath.Text = strFile
            Assert.Equal({"Import AGL Log"}, ClosingMessageBoxes(AddressOf frm.btn_Import.PerformClick).ToArray())
        End Using
        File.Delete(strFile)

        Dim dt As DataTable = Rows("select Card_Number,tag_type,Emp_id from Tran_DeviceAttRec order by Punch_RawDate")
        Assert.Equal({"1007", "EMPLOYEE", 7}, dt.Rows(0).ItemArray)
        Assert.Equal({"2001", "STUDENT", 21}, dt.Rows(1).ItemArray)
        Assert.Equal({"9999", DBNull.Value, 0}, dt.Rows(2).ItemArray)
    End Sub
End Class

''' <summary>frmBackUpFingre backs up the users, card, finger and face templates of a zkemkeeper terminal.</summary>
<Collection("SqlServer")>
Public Class ZkemkeeperBackupTests
    Inherits TerminalTestBase

    Public Sub New(ByVal fixture As SqlServerFixture)
        MyBase.New(fixture)
    End Sub

    <Fact>
    Public Sub Users_and_templates_of_the_terminal_land_in_Mst_DevBackup()
        AddDevice(4370, "Face", "S-FB5K")
        AddTerminal(4370, {"users.txt", "1007" & vbTab & "Asha" & vbTab & "0" & vbTab & "" & vbTab & "1007"},
                    {"templates.txt", "1007" & vbTab & "0" & vbTab & "1" & vbTab & "FINGER0", "1007" & vbTab & "50" & vbTab & "0" & vbTab & "FACE50"})
        Dim frm As New frmBackUpFingre("SQL")
        frm.Show()
        Application.DoEvents()
        CType(frm.dgvDev.DataSource, DataTable).Rows(0)("chk") = 1

        Assert.Empty(ClosingMessageBoxes(AddressOf frm.cmdBackUp.PerformClick))

        Assert.Equal("Backup Successfully taken", frm.lblStatus.Text)
        Dim dt As DataTable = Rows("select Device_Id,Enroll_No,Finger_No,Face_Data,User_Flag from Mst_DevBackup order by Finger_No")
        Assert.Equal({"1", "1007", 0, "FINGER0", 1}, dt.Rows(0).ItemArray)
        Assert.Equal({"1", "1007", 50, "FACE50", 6}, dt.Rows(1).ItemArray)
        Assert.Equal({"1", "1007", 51, "1007", 99}, dt.Rows(2).ItemArray)
        Assert.Equal({"1", "1007", 52, "", 99}, dt.Rows(3).ItemArray)
        Assert.Equal(4, dt.Rows.Count)
        frm.Dispose()
    End Sub
End Class
