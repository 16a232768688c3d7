Partial Public Class Time
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Names the licence copy kept in the Windows system folder; strWindowPath is built from it
    ''' right after this call.
    ''' </summary>
    Private Sub SetFileName()
        strLicWinFilNm = "edmdsch.ini"
    End Sub

    ''' <summary>
    ''' The SQL Server twin of ModMain.Release_Access: applies, in rel_id order, every upgrade step
    ''' above intRel, each in one Insert_Multiple_Tran call that ends with the step's release_info
    ''' row. A failed step stops the upgrade, so no later step runs on top of it.
    ''' </summary>
    Public Sub Release(ByVal intRel As Integer)
        ' rel_id, version, then the step's statements, the last recording the release.
        Dim arrSteps()() As String = {
            New String() {"4", "3.3",
                "insert into category_rules (id,disp_pos,applied,name,time_value,deduct_value) values (28,28,0,'Maximum punches allowed in a Shift (if Autoshift applicable)',0,'')",
                "INSERT INTO [tbl_TemplateConfig]([id],[name],[short_name],[process_name],[Template_tag],[Process_tag],[mailheader],[remarks]) VALUES (13,'Real Time Punch','Real Time Punch','Real Time Punch','Real Time Punch','SMS','Dear Sir, <<Employee Name>> - <<Employee Code>> is present on time : <<Punch Time>> Company Name.','')",
                "INSERT INTO [tbl_TemplateConfig]([id],[name],[short_name],[process_name],[Template_tag],[Process_tag],[mailheader],[remarks]) VALUES (14,'Real Time Punch','Real Time Punch','Real Time Punch','Real Time Punch','Email','Mr. <<Employee Name>> - <<Employee Code>> is reached at office on time : <<Punch Time>>  at Company Name.','')",
                "insert into release_info(rel_id,rel_version,rel_date,remarks) values(4,'3.3','10/01/2014','Version 3.3')"},
            New String() {"6", "3.3.2",
                "alter table Device_info add UniqueId nvarchar(50)",
                "insert into release_info(rel_id,rel_version,rel_date,remarks) values(6,'3.3.2','01/09/2015','Version 3.3.2')"},
            New String() {"7", "3.3.3",
                "insert into release_info(rel_id,rel_version,rel_date,remarks) values(7,'3.3.3','02/02/2015','Version 3.3.3')"},
            New String() {"8", "3.3.4",
                "insert into release_info(rel_id,rel_version,rel_date,remarks) values(8,'3.3.4','04/09/2015','Version 3.3.4')"},
            New String() {"9", "3.3.5",
                "insert into release_info(rel_id,rel_version,rel_date,remarks) values(9,'3.3.5','05/02/2015','Version 3.3.5')"},
            New String() {"10", "3.3.6",
                "insert into release_info(rel_id,rel_version,rel_date,remarks) values(10,'3.3.6','05/09/2015','Version 3.3.6')"},
            New String() {"11", "3.3.7",
                "update category_rules set name='Treat as Out-Time,if Person goes after Shift Out-Time(in Hrs)' where id=18",
                "update category_rules set name='Maximum punches allowed in a Shift (if Autoshift applicable)' where id=28",
                "insert into release_info(rel_id,rel_version,rel_date,remarks) values(11,'3.3.7','08/01/2015','Version 3.3.7')"},
            New String() {"12", "3.3.8",
                "alter table tran_deviceattrec add tran_id int, shift_id int",
                "alter table mst_deviceattrec add tran_id int, shift_id int",
                "alter table employees add compoff_alwd nvarchar(3), deleted int, del_time datetime, del_by int",
                "insert into release_info(rel_id,rel_version,rel_date,remarks) values(12,'3.3.8','09/04/2015','Version 3.3.8')"},
            New String() {"13", "3.3.9",
                "alter table device_info add dev_sno nvarchar(50)",
                "alter table tran_deviceattrec add dev_sno nvarchar(50), att_status nvarchar(50), antipass nvarchar(50)",
                "alter table mst_deviceattrec add dev_sno nvarchar(50), att_status nvarchar(50), antipass nvarchar(50)",
                "create table tbl_fkdevice_status (device_id nvarchar(50) not null primary key, device_name nvarchar(150), connected int, last_update_time datetime, last_update_fk_time datetime, device_info nvarchar(100), dev_sno nvarchar(50))",
                "create table Tran_DeviceAttRec_Denied (Punch_month datetime not null, Emp_id int not null, Card_Number nvarchar(50), Att_PunchDownDate datetime, Att_PunchRecDate datetime not null, Dev_Id nvarchar(50) not null, Dev_Location int not null, Dev_Direction nvarchar(30), Punch_RawDate datetime, Dev_Verify nvarchar(30), Punch_Tag nvarchar(30), Aprved_Tag nvarchar(1), Apl_userid int, comp_id int not null, Punch_Img varbinary(max), remarks nvarchar(200), tran_id int, shift_id int, dev_sno nvarchar(50), att_status nvarchar(50), antipass nvarchar(50))",
                "create table devlog_deleted (sno int identity(1,1) not null, dev_id int, dev_code nvarchar(50), dev_sno nvarchar(50), rec_count int, del_by int, del_time datetime default getdate())",
                "insert into tbl_fkdevice_status (device_id,device_name,connected,last_update_time,last_update_fk_time,device_info,dev_sno) select Dev_Code,Dev_Name,0,'1900-01-01','1900-01-01',product,dev_sno from Device_info where Dev_Code not in (select device_id from tbl_fkdevice_status)",
                "insert into release_info(rel_id,rel_version,rel_date,remarks) values(13,'3.3.9','02/10/2016','Version 3.3.9')"},
            New String() {"14", "3.3.10",
                "alter table employees add aadhar_no nvarchar(100)",
                "create table Popup_Config (id int not null primary key, disp_pos int not null, applied int not null, msg_name nvarchar(200) not null, value_data int default 0)",
                "insert into Popup_Config (id,disp_pos,applied,msg_name,value_data) values (1,1,1,'Show License Registration Process',0)",
                "insert into release_info(rel_id,rel_version,rel_date,remarks) values(14,'3.3.10','07/11/2016','Version 3.3.10')"},
            New String() {"15", "3.3.11",
                "alter table Device_info add dev_for nvarchar(50)",
                "update device_info set dev_for='Attendance'",
                "insert into release_info(rel_id,rel_version,rel_date,remarks) values(15,'3.3.11','2016-10-03','Version 3.3.11')"}}
        Try
            For Each arrStep As String() In arrSteps
                If intRel < CInt(arrStep(0)) Then
                    Dim strQry As New ArrayList
                    For intQry As Integer = 2 To arrStep.Length - 1
                        strQry.Add(arrStep(intQry))
                    Next
                    If Insert_Multiple_Tran(G_ConString, strQry, "SQL") = False Then
                        MessageBox.Show("An error occurred, update version " & arrStep(1) & " ", "Software update failed", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        Exit Sub
                    End If
                End If
            Next
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

End Class
