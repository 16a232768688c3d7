Imports System.Data.SqlClient
Imports System.Data.OleDb
Imports Oracle.DataAccess.Client

''' <summary>
''' The Access (and Oracle) stand-ins for the stored procedures that the SQL Server path runs: each
''' member does on an Access database, in plain Jet SQL, what the procedure of its name does on SQL
''' Server. Where a caller passes the employees to work on as strEmpId, it is the name of the static
''' employee table (column emp_id) that the program fills before the call, as in the Access branches
''' of DalCommonMaster. Insert_Multiple_Tran and sp_ImportUHF_Data serve every database type.
''' </summary>
Public Module DalModuleFunction
    ''' <summary>Set by the DalCommonMaster constructor; the data layer passes it to these members.</summary>
    Public strConstring As String

    Private Const NoDate As Date = #1/1/1900#
    Private Const EmpCols As String = "e.employee_id, e.employee_code as [Employee Code], trim(e.employee_fname & ' ' & e.employee_lname) as [Employee Name], e.card_no as [Card No]"

#Region " Helpers "
    ''' <summary>Brackets a table name for Jet SQL, doubling any "]" inside it.</summary>
    Private Function QuoteName(ByVal strName As String) As String
        Using builder As New OleDbCommandBuilder() With {.QuotePrefix = "[", .QuoteSuffix = "]"}
            Return builder.QuoteIdentifier(strName)
        End Using
    End Function

    ''' <summary>The employees listed in the static table strEmpTable, aliased e, as a join that further joins wrap.</summary>
    Private Function EmpIn(ByVal strEmpTable As String) As String
        Return "(employees e inner join " & QuoteName(strEmpTable) & " x on e.employee_id = x.emp_id)"
    End Function

    Private Function NewCommand(ByVal con As OleDbConnection, ByVal strSql As String, ByVal values() As Object) As OleDbCommand
        Dim cmd As New OleDbCommand(strSql, con)
        For Each value In values
            ' Jet takes dates as OleDbType.Date; "?" markers bind in order.
            Dim p = cmd.Parameters.AddWithValue("?", If(value, DBNull.Value))
            If TypeOf value Is Date Then p.OleDbType = OleDbType.Date
        Next
        Return cmd
    End Function

    ''' <summary>Runs one Jet query and returns its rows as table strTable.</summary>
    Private Function GetDs(ByVal conStr As String, ByVal strTable As String, ByVal strSql As String, ByVal ParamArray values() As Object) As DataSet
        Dim ds As New DataSet
        Using con As New OleDbConnection(conStr), da As New OleDbDataAdapter(NewCommand(con, strSql, values))
            da.Fill(ds, strTable)
        End Using
        Return ds
    End Function

    ''' <summary>Runs one Jet statement; returns the rows it touched.</summary>
    Private Function Exec(ByVal conStr As String, ByVal strSql As String, ByVal ParamArray values() As Object) As Integer
        Using con As New OleDbConnection(conStr)
            con.Open()
            Return NewCommand(con, strSql, values).ExecuteNonQuery()
        End Using
    End Function

    ''' <summary>Runs the commands in order in one transaction; any error rolls them all back and is passed on.</summary>
    Private Function RunTran(ByVal con As Common.DbConnection, ByVal commands As IEnumerable(Of Common.DbCommand)) As Boolean
        con.Open()
        Using tran = con.BeginTransaction()
            Try
                For Each cmd In commands
                    cmd.Connection = con
                    cmd.Transaction = tran
                    cmd.ExecuteNonQuery()
                Next
                tran.Commit()
            Catch
                tran.Rollback()
                Throw
            Finally
                con.Close()
            End Try
        End Using
        Return True
    End Function

    ''' <summary>Runs Jet statements, each with its own values (an Object() per statement), in one transaction.</summary>
    Private Function ExecTran(ByVal conStr As String, ByVal ParamArray statements()() As Object) As Boolean
        Using con As New OleDbConnection(conStr)
            Return RunTran(con, statements.Select(Function(s) CType(NewCommand(con, CStr(s(0)), s.Skip(1).ToArray()), Common.DbCommand)).ToList())
        End Using
    End Function
#End Region

#Region " Transactions and generic statements "
    ''' <summary>Runs every statement in one transaction on the database named by strDbType.</summary>
    Public Function Insert_Multiple_Tran(ByVal conStr As String, ByVal stQuery() As String, ByVal strDbType As String) As Boolean
        Select Case strDbType.Trim.ToUpper
            Case "SQL"
                Using con As New SqlConnection(conStr)
                    Return RunTran(con, stQuery.Select(Function(s) CType(New SqlCommand(s) With {.CommandTimeout = 3600}, Common.DbCommand)).ToList())
                End Using
            Case "ACCESS"
                Using con As New OleDbConnection(conStr)
                    Return RunTran(con, stQuery.Select(Function(s) CType(New OleDbCommand(s), Common.DbCommand)).ToList())
                End Using
            Case Else
                Using con As New OracleConnection(conStr)
                    con.Open()
                    Dim tran = con.BeginTransaction()
                    Try
                        For Each s In stQuery
                            Call New OracleCommand(s, con) With {.Transaction = tran}.ExecuteNonQuery()
                        Next
                        tran.Commit()
                    Catch
                        tran.Rollback()
                        Throw
                    End Try
                End Using
                Return True
        End Select
    End Function

    ''' <summary>Runs the Access commands that UpdateMaster/AddMaster queued in arrQuery, in one transaction.</summary>
    Public Function AddMaster_Multiple(ByVal conStr As String, ByVal arrQuery As ArrayList, ByVal strDbType As String) As Boolean
        Using con As New OleDbConnection(conStr)
            Return RunTran(con, arrQuery.Cast(Of Common.DbCommand)().ToList())
        End Using
    End Function

    ''' <summary>Runs the delete statements of one master (ids already in their text) in one transaction.</summary>
    Public Function DeleteMaster_Multiple(ByVal conStr As String, ByVal arrSql() As String, ByVal Master_Id As Integer, ByVal Master_Id2 As Object, ByVal Dt_Applicable_Month As Object, ByVal strDbType As String) As Boolean
        Return Insert_Multiple_Tran(conStr, arrSql, strDbType)
    End Function

    ''' <summary>Copies every row of dt into TableName after strQry (when given), in one transaction; -1 when it failed and was rolled back.</summary>
    Public Function Insert_Table_Tran(ByVal conStr As String, ByVal dt As DataTable, ByVal TableName As String, ByVal strQry As String, ByVal strDbType As String) As Integer
        Dim cols = dt.Columns.Cast(Of DataColumn)().Select(Function(c) QuoteName(c.ColumnName))
        Dim strInsert = "insert into " & QuoteName(TableName) & " (" & String.Join(",", cols) & ") values (" & String.Join(",", cols.Select(Function(c) "?")) & ")"
        Dim statements = dt.Rows.Cast(Of DataRow)().Select(Function(r) {CObj(strInsert)}.Concat(r.ItemArray).ToArray()).ToList()
        If strQry <> "" Then statements.Insert(0, {strQry})
        Try
            ExecTran(conStr, statements.ToArray())
            Return dt.Rows.Count
        Catch ex As Exception
            Return -1
        End Try
    End Function

    ''' <summary>Drops the employee selection tables (Emp_Selected_Random…) that report callers leave behind.</summary>
    Public Function Drop_Table(ByVal conStr As String) As Boolean
        Dim names As New List(Of String)
        Using con As New OleDbConnection(conStr)
            con.Open()
            For Each r As DataRow In con.GetOleDbSchemaTable(OleDbSchemaGuid.Tables, {Nothing, Nothing, Nothing, "TABLE"}).Rows
                If r("TABLE_NAME").ToString.StartsWith("Emp_Selected_Random", StringComparison.OrdinalIgnoreCase) Then names.Add("drop table " & QuoteName(r("TABLE_NAME").ToString))
            Next
        End Using
        Return Insert_Multiple_Tran(conStr, names.ToArray(), "ACCESS")
    End Function

    ''' <summary>Runs the procedure (Access: saved query) sp_ImportUHF_Data on the database named by strDbType.</summary>
    Public Function sp_ImportUHF_Data(ByVal conStr As String, ByVal strDbType As String) As Boolean
        Return Insert_Multiple_Tran(conStr, {If(strDbType.Trim.ToUpper = "SQL", "exec sp_ImportUHF_Data", "sp_ImportUHF_Data")}, strDbType)
    End Function
#End Region

#Region " Masters "
    Public Function InsertImage(ByVal conStr As String, ByVal intId As Integer, ByVal imageData As Byte(), ByVal strType As String, ByVal strRemarks As String, ByVal strDbType As String) As Boolean
        Return ExecTran(conStr, {"delete from tbl_image where emp_id=? and img_tag=?", intId, strType},
                        {"insert into tbl_image (emp_id,img_data,img_tag,Remarks) values (?,?,?,?)", intId, imageData, strType, strRemarks})
    End Function

    ''' <summary>Replaces the breaks of the shift (and month) in Master_info with its rows.</summary>
    Public Function InsertShiftBreak(ByVal conStr As String, ByVal Master As DataSet, ByVal strDbType As String) As Boolean
        Dim rows = Master.Tables("Master_info").Rows.Cast(Of DataRow)().ToList()
        Dim statements = rows.Select(Function(r) New Object() {"insert into shiftbreak_dtl (shift_id,name,start_time,end_time,total_minute,applicable_month) values (?,?,?,?,?,?)", r("shift_id"), r("name"), r("start_time"), r("end_time"), r("Total_minute"), r("applicable_month")}).ToList()
        statements.Insert(0, {"delete from shiftbreak_dtl where shift_id=? and applicable_month=?", rows(0)("shift_id"), rows(0)("applicable_month")})
        Return ExecTran(conStr, statements.ToArray())
    End Function

    ''' <summary>Marks the employee deleted (by user Master_Id2), as the SQL procedure does, keeping the row.</summary>
    Public Function Sp_Delete_Employee(ByVal conStr As String, ByVal Master_Id As Integer, ByVal Master_Id2 As Integer) As Boolean
        Return Exec(conStr, "update employees set deleted=1, del_time=?, del_by=? where employee_id=?", Now, Master_Id2, Master_Id) > 0
    End Function

    ''' <summary>Table Master_info, column Caption: empty when the master is free to delete, else why not.</summary>
    Public Function SP_Validate_AllMaster(ByVal conStr As String, ByVal strMasterTag As String, ByVal Master_Id As Integer, ByVal strTag As String, ByVal strDbType As String) As DataSet
        Dim strRef As String
        Select Case strMasterTag.ToUpper
            Case "DEPARTMENT" : strRef = "select count(*) from employees where department_id=?"
            Case "DESIGNATION" : strRef = "select count(*) from employees where designation_id=?"
            Case "GRADE" : strRef = "select count(*) from employees where grade_id=?"
            Case "BRANCH" : strRef = "select count(*) from employees where branch_id=?"
            Case "COMPMST" : strRef = "select count(*) from employees where comp_id=?"
            Case "CATEGORY" : strRef = "select count(*) from employees where category_id=?"
            Case "SHIFTMASTER" : strRef = "select count(*) from employees where shift_id=?"
            Case "SHIFTGROUP" : strRef = "select count(*) from employees where shift_groupid=?"
            Case "ROSTERMASTER" : strRef = "select count(*) from employees where shift_roasterid=?"
            Case "LEAVEGROUP" : strRef = "select count(*) from employees where leave_group=?"
            Case "HOLIDAYGROUP" : strRef = "select count(*) from employees where holiday_group=?"
            Case "BLOODGROUP" : strRef = "select count(*) from employees where bloodgroup=?"
            Case "RELIGION" : strRef = "select count(*) from employees where religion=?"
            Case "NATIONALITY" : strRef = "select count(*) from employees where nationality=?"
            Case "SOCIALSTATUS" : strRef = "select count(*) from employees where Social_Status=?"
            Case "QUALIFICATION" : strRef = "select count(*) from qualification where class_id=?"
            Case "LEAVETYPE" : strRef = "select count(*) from emp_leave_entry where leave_id=?"
            Case "LEAVE_APPROVAL" : strRef = "select count(*) from emp_leave_entry where approval_id=?"
            Case "HOLIDAYMST" : strRef = "select count(*) from holidaygroup_master where holiday_id=?"
            Case "COUNTRY", "STATE", "CITY" : strRef = "select count(*) from country_state_city where parent_id=?"
            Case "DEVICE" : strRef = "select count(*) from Tran_DeviceAttRec where Dev_Id=?"
            Case Else : strRef = Nothing
        End Select
        Dim blnUsed = strRef IsNot Nothing AndAlso Val(GetDs(conStr, "Used", strRef, If(strMasterTag.ToUpper = "DEVICE", CObj(strTag), Master_Id)).Tables(0).Rows(0)(0).ToString) > 0
        Dim result As New DataSet
        result.Tables.Add("Master_info").Columns.Add("Caption")
        result.Tables(0).Rows.Add(If(blnUsed, "This record is in use and can't be deleted.", ""))
        Return result
    End Function
#End Region

#Region " Devices and punches "
    Public Function sp_Update_Device_info(ByVal conStr As String, ByVal Device As DataSet, ByVal strDbType As String) As Boolean
        Dim r = Device.Tables("Device").Rows(0)
        Return ExecTran(conStr,
            {"update Device_info set Dev_Code=?,Dev_Name=?,Dev_SortName=?,Dev_Location=?,Dev_Direction=?,Dev_ConType=?,Dev_Type=?,Dev_Ip=?,Dev_PortNum=?,Dev_BaudRate=?,Dev_Pwd=?,Dev_ComPort=?,Dev_WorkingStat=?,Product=?,server_ip=?,UniqueId=?,dev_sno=?,dev_for=? where Dev_Id=?",
             r("Dev_Code"), r("Dev_Name"), r("Dev_SortName"), r("Dev_Location"), r("Dev_Direction"), r("Dev_ConType"), r("Dev_Type"), r("Dev_Ip"), r("Dev_PortNum"), r("Dev_BaudRate"), r("Dev_Pwd"), r("Dev_ComPort"), r("Dev_WorkingStat"), r("Product"), r("server_ip"), r("UniqueId"), r("dev_sno"), r("dev_for"), r("Dev_Id")},
            {"update tbl_fkdevice_status set device_id=?,device_name=?,device_info=?,dev_sno=? where device_id=?", r("Dev_Code"), r("Dev_Name"), r("Product"), r("dev_sno"), r("Dev_PrvsCode")})
    End Function

    ''' <summary>The finger templates backed up from the device, to load onto it again.</summary>
    Public Function sp_GetToDevice(ByVal conStr As String, ByVal deviceID As String, ByVal strDbType As String) As DataTable
        Return GetDs(conStr, "GET", "select a.*, e.employee_id, trim(e.employee_fname & ' ' & e.employee_lname) as Emp_Name from Mst_DevBackup a left join employees e on a.Enroll_No = e.card_no where a.Device_Id=? order by a.Enroll_No, a.Finger_No", deviceID).Tables(0)
    End Function

    ''' <summary>The backed-up users of a device to restore: faces for "restoreface", finger templates otherwise.</summary>
    Public Function sp_GetEmployee4Restore(ByVal conStr As String, ByVal deviceID As String, ByVal strTag As String, ByVal strDbType As String) As DataTable
        If strTag.ToUpper = "RESTOREFACE" Then Return GetDs(conStr, "GET", "select * from tbl_FaceBackup where Dev_Code=? order by Card_No", deviceID).Tables(0)
        Return GetDs(conStr, "GET", "select * from Mst_DevBackup where Device_Id=? order by Enroll_No, Finger_No", deviceID).Tables(0)
    End Function

    ''' <summary>Moves the templates loaded into Temp_Mst_DevBackup into Mst_DevBackup, replacing older copies.</summary>
    Public Function sp_InsertDeviceBackUP(ByVal conStr As String, ByVal strDbType As String) As Boolean
        Return ExecTran(conStr,
            {"delete from Mst_DevBackup where exists (select 1 from Temp_Mst_DevBackup t where t.Device_Id=Mst_DevBackup.Device_Id and t.Enroll_No=Mst_DevBackup.Enroll_No and t.Finger_No=Mst_DevBackup.Finger_No)"},
            {"insert into Mst_DevBackup select * from Temp_Mst_DevBackup"},
            {"delete from Temp_Mst_DevBackup"})
    End Function

    ''' <summary>Adds the punches held in strTableName to Tran_DeviceAttRec, leaving out those already there.</summary>
    Public Function InsertAttendance(ByVal conStr As String, ByVal strTableName As String, ByVal strDbType As String) As Boolean
        Exec(conStr, "insert into Tran_DeviceAttRec select t.* from " & QuoteName(strTableName) & " t where not exists (select 1 from Tran_DeviceAttRec a where a.Card_Number=t.Card_Number and a.Punch_RawDate=t.Punch_RawDate and a.Dev_Id=t.Dev_Id)")
        Return True
    End Function
#End Region

#Region " Attendance processing "
    ''' <summary>
    ''' Rebuilds one employee's FinalDay_Attendance row for one day from the raw punches: first
    ''' punch in, last punch out, minutes between; present (1005, "P") with punches, absent (1004, "A")
    ''' without, on leave ("L") over an approved leave entry.
    ''' </summary>
    Public Function Attendance_Process_ByTransaction(ByVal conStr As String, ByVal intEmpId As Integer, ByVal dtDay As Date) As Boolean
        Return ExecTran(conStr,
            {"delete from FinalDay_Attendance where Emp_id=? and Att_month=?", intEmpId, dtDay.Date},
            {"insert into FinalDay_Attendance (Att_month,Emp_id,Card_Number,In_Time,Out_Time,Tot_Min,Dev_Id,comp_id,shift_id,work_id,day_status,ot_minute,shift_late_minute,early_dep_minute) " &
             "select ?, e.employee_id, e.card_no, min(p.Punch_RawDate), max(p.Punch_RawDate), iif(count(p.Punch_RawDate)=0, 0, DateDiff('n', min(p.Punch_RawDate), max(p.Punch_RawDate))), iif(isnull(min(p.Dev_Id)),'',min(p.Dev_Id)), e.comp_id, e.shift_id, " &
             "iif(count(p.Punch_RawDate)>0, 1005, 1004), iif(count(p.Punch_RawDate)>0, 'P', 'A'), 0, 0, 0 " &
             "from employees e left join Tran_DeviceAttRec p on (p.Emp_id=e.employee_id and p.Punch_RawDate>=? and p.Punch_RawDate<?) where e.employee_id=? group by e.employee_id, e.card_no, e.comp_id, e.shift_id",
             dtDay.Date, dtDay.Date, dtDay.Date.AddDays(1), intEmpId},
            {"update FinalDay_Attendance set day_status='L' where Emp_id=? and Att_month=? and work_id=1004 and exists (select 1 from emp_leave_entry l where l.employee_id=? and l.leave_from<=? and l.leave_till>=?)",
             intEmpId, dtDay.Date, intEmpId, dtDay.Date, dtDay.Date})
    End Function

    ''' <summary>Processes every day of the range for the listed employees, then returns their days as Attendance_info.</summary>
    Public Function Attendance_Process_All(ByVal conStr As String, ByVal strEmpId As String, ByVal dt_Start As Date, ByVal dt_End As Date, ByVal blnProc As Boolean, ByVal strDbType As String) As DataSet
        For Each r As DataRow In GetDs(conStr, "Emp", "select emp_id from " & QuoteName(strEmpId)).Tables(0).Rows
            Dim d = dt_Start.Date
            While d <= dt_End.Date
                Attendance_Process_ByTransaction(conStr, CInt(r("emp_id")), d)
                d = d.AddDays(1)
            End While
        Next
        Return Attendance_Log_Daily_Attendance(conStr, strEmpId, dt_Start, dt_End, 0, strDbType)
    End Function

    ''' <summary>Totals the month of dt_Start into emp_working_tra for the listed employees (Attendance_info: the totals).</summary>
    Public Function Insert_All_AttendanceMaster_Process(ByVal conStr As String, ByVal dt_Start As Date, ByVal strEmpId As String, ByVal strDbType As String) As DataSet
        Dim dtMonth As New Date(dt_Start.Year, dt_Start.Month, 1)
        ExecTran(conStr,
            {"delete from emp_working_tra where month_date=? and employee_id in (select emp_id from " & QuoteName(strEmpId) & ")", dtMonth},
            {"insert into emp_working_tra (month_date,employee_id,tot_absent,tot_present,tot_leave,tot_holiday,tot_att_days,tot_weeklyoff,tot_ot,tot_minute,total_od) " &
             "select ?, f.Emp_id, sum(iif(f.work_id=1004,1,0)), sum(iif(f.work_id=1005,1,0)), sum(iif(f.day_status='L',1,0)), sum(iif(f.day_status='H',1,0)), count(*), sum(iif(f.day_status like 'WO%',1,0)), sum(f.ot_minute), sum(f.Tot_Min), sum(iif(f.work_id=1006,1,0)) " &
             "from FinalDay_Attendance f where f.Att_month>=? and f.Att_month<? and f.Emp_id in (select emp_id from " & QuoteName(strEmpId) & ") group by f.Emp_id",
             dtMonth, dtMonth, dtMonth.AddMonths(1)})
        Return GetDs(conStr, "Attendance_info", "select w.* from emp_working_tra w inner join " & QuoteName(strEmpId) & " x on w.employee_id=x.emp_id where w.month_date=?", dtMonth)
    End Function
#End Region

#Region " Leave "
    ''' <summary>Opens the leave year that starts on dt_Start: each leave of the employee's group starts at its allowance plus what may be carried forward.</summary>
    Public Function SP_LeaveCarryForward(ByVal conStr As String, ByVal strEmpId As String, ByVal dt_Start As Date, ByVal strDbType As String) As Boolean
        Dim intEmp = Convert.ToInt32(strEmpId)
        Return ExecTran(conStr,
            {"delete from emp_leave where employee_id=? and for_year=?", intEmp, dt_Start.Date},
            {"insert into emp_leave (employee_id,leave_id,opening,balance,carry_forward,for_year,leave_group) " &
             "select e.employee_id, g.leave_id, g.total_alwd + iif(g.carry_forward_alwd='Yes', iif(iif(isnull(l.balance),0,l.balance)<g.max_carry_forward, iif(isnull(l.balance),0,l.balance), g.max_carry_forward), 0), " &
             "g.total_alwd + iif(g.carry_forward_alwd='Yes', iif(iif(isnull(l.balance),0,l.balance)<g.max_carry_forward, iif(isnull(l.balance),0,l.balance), g.max_carry_forward), 0), " &
             "iif(g.carry_forward_alwd='Yes', iif(iif(isnull(l.balance),0,l.balance)<g.max_carry_forward, iif(isnull(l.balance),0,l.balance), g.max_carry_forward), 0), ?, g.id " &
             "from (employees e inner join leavegroup_master g on e.leave_group=g.id) left join emp_leave l on (l.employee_id=e.employee_id and l.leave_id=g.leave_id and l.for_year=?) where e.employee_id=?",
             dt_Start.Date, dt_Start.Date.AddYears(-1), intEmp})
    End Function

    ''' <summary>Puts the employee in leave group intGrpId and opens that group's leaves for the period.</summary>
    Public Function SP_ApplyLeaveGroup(ByVal conStr As String, ByVal strEmpId As String, ByVal intGrpId As Integer, ByVal dt_Start As Date, ByVal dt_End As Date, ByVal strDbType As String) As Boolean
        Dim intEmp = Convert.ToInt32(strEmpId)
        Return ExecTran(conStr,
            {"update employees set leave_group=? where employee_id=?", intGrpId, intEmp},
            {"delete from emp_leave where employee_id=? and for_year>=? and for_year<=?", intEmp, dt_Start, dt_End},
            {"insert into emp_leave (employee_id,leave_id,opening,balance,carry_forward,for_year,leave_group) select ?, leave_id, total_alwd, total_alwd, 0, ?, id from leavegroup_master where id=?", intEmp, dt_Start, intGrpId})
    End Function

    ''' <summary>Master_info: the rules of one leave group, with who is asking.</summary>
    Public Function sp_Leave_Detail_Sum(ByVal conStr As String, ByVal Master_Id As Integer, ByVal intCurrent_User As Integer, ByVal strDbType As String) As DataSet
        Return GetDs(conStr, "Master_info", "select g.*, c.name, c.disp_name, u.login_name from (leavegroup_master g left join emp_common_master c on g.leave_id=c.id) left join Login_info u on u.id=? where g.id=? order by g.leave_id", intCurrent_User, Master_Id)
    End Function

    ''' <summary>Master_info: the employee's leave balances (leave_type, balance, for_period) for the year holding the dates.</summary>
    Public Function sp_Get_All_Leave_Summary(ByVal conStr As String, ByVal dt_From As Date, ByVal dt_To As Date, ByVal Master_Id As Integer, ByVal strDbType As String) As DataSet
        Return GetDs(conStr, "Master_info", "select c.disp_name as leave_type, l.opening, l.balance, l.carry_forward, format(l.for_year,'mmm yyyy') as for_period from emp_leave l inner join emp_common_master c on l.leave_id=c.id where l.employee_id=? and l.for_year<=? and DateAdd('yyyy',1,l.for_year)>? order by c.disp_name", Master_Id, dt_To, dt_From)
    End Function

    ''' <summary>Master_info: the employee's leave entries, on-duty (1006) left out.</summary>
    Public Function EMP_LEAVE_TAKEN(ByVal conStr As String, ByVal Master_Id As Integer, ByVal strDbType As String) As DataSet
        Return GetDs(conStr, "Master_info", "select a.id, iif(isnull(b.disp_name),'',b.disp_name) as leave_type, a.leave_from, a.leave_till, a.leave_status, a.reason, a.remarks, iif(isnull(c.name),'',c.name) as approval, month(a.leave_till) as LMonth, year(a.leave_till) as LYear, a.taken, a.start_time, a.end_time " &
                     "from (emp_leave_entry a left join emp_common_master b on a.leave_id=b.id) left join emp_common_master c on a.approval_id=c.id where a.employee_id=? and a.leave_id<>1006", Master_Id)
    End Function

    ''' <summary>Master_info: the leaves of the employee's group, with the employee's balances when modifying.</summary>
    Public Function SP_AssignLeave_Add(ByVal conStr As String, ByVal Master_Id As Integer, ByVal strMode As String, ByVal strDbType As String) As DataSet
        If strMode.ToUpper = "MODIFY" Then
            Return GetDs(conStr, "Master_info", "select l.leave_id, c.disp_name as leave_type, l.opening, l.balance, l.carry_forward, l.for_year, l.leave_group from emp_leave l inner join emp_common_master c on l.leave_id=c.id where l.employee_id=? order by l.for_year desc, c.disp_name", Master_Id)
        End If
        Return GetDs(conStr, "Master_info", "select g.leave_id, c.disp_name as leave_type, g.total_alwd as opening, g.total_alwd as balance, 0 as carry_forward, g.start_month as for_year, g.id as leave_group from (employees e inner join leavegroup_master g on e.leave_group=g.id) inner join emp_common_master c on g.leave_id=c.id where e.employee_id=?", Master_Id)
    End Function

    Private Function LeaveEntries(ByVal conStr As String, ByVal strEmpTable As String, ByVal strWhere As String, ByVal ParamArray values() As Object) As DataSet
        Return GetDs(conStr, "Emp_Leave", "select " & EmpCols & ", c.disp_name as leave_type, l.leave_id, l.leave_from, l.leave_till, l.leave_status, l.taken, l.is_approved, l.reason, l.remarks from (" & EmpIn(strEmpTable) & " inner join emp_leave_entry l on e.employee_id=l.employee_id) left join emp_common_master c on l.leave_id=c.id where " & strWhere & " order by e.employee_code, l.leave_from", values)
    End Function

    Public Function sp_Leave_Detail(ByVal conStr As String, ByVal dtFrom As Date, ByVal dtTo As Date, ByVal strLeave As String, ByVal strEmpId As String, ByVal strIds As String, ByVal strDbType As String) As DataSet
        Return LeaveEntries(conStr, strEmpId, "l.leave_from<=? and l.leave_till>=?", dtTo, dtFrom)
    End Function

    Public Function sp_Leave_Previous(ByVal conStr As String, ByVal dtFrom As Date, ByVal dtTo As Date, ByVal strLeave As String, ByVal strEmpId As String, ByVal strIds As String, ByVal strDbType As String) As DataSet
        Return LeaveEntries(conStr, strEmpId, "l.leave_from<?", dtFrom)
    End Function

    Public Function sp_OD_Leave_Detail(ByVal conStr As String, ByVal strEmpId As String, ByVal dtFrom As Date, ByVal dtTo As Date, ByVal strDbType As String) As DataSet
        Return LeaveEntries(conStr, strEmpId, "l.leave_id=1006 and l.leave_from<=? and l.leave_till>=?", dtTo, dtFrom)
    End Function

    ''' <summary>Emp_Leave: days taken per employee and leave type in the range.</summary>
    Public Function sp_Leave_Detail_Matrix(ByVal conStr As String, ByVal dtFrom As Date, ByVal dtTo As Date, ByVal strLeave As String, ByVal strEmpId As String, ByVal strIds As String, ByVal strDbType As String) As DataSet
        Return GetDs(conStr, "Emp_Leave", "select " & EmpCols & ", c.disp_name as leave_type, sum(l.taken) as taken from (" & EmpIn(strEmpId) & " inner join emp_leave_entry l on e.employee_id=l.employee_id) left join emp_common_master c on l.leave_id=c.id where l.leave_from<=? and l.leave_till>=? group by e.employee_id, e.employee_code, e.employee_fname, e.employee_lname, e.card_no, c.disp_name", dtTo, dtFrom)
    End Function

    Public Function sp_OD_Leave_Summary(ByVal conStr As String, ByVal strEmpId As String, ByVal dtFrom As Date, ByVal dtTo As Date, ByVal strDbType As String) As DataSet
        Return GetDs(conStr, "Emp_Leave", "select " & EmpCols & ", count(*) as od_count, sum(l.taken) as taken from " & EmpIn(strEmpId) & " inner join emp_leave_entry l on e.employee_id=l.employee_id where l.leave_id=1006 and l.leave_from<=? and l.leave_till>=? group by e.employee_id, e.employee_code, e.employee_fname, e.employee_lname, e.card_no", dtTo, dtFrom)
    End Function

    ''' <summary>Emp_Leave: the leave card, opening, taken and balance per employee and leave for the year holding dtFrom.</summary>
    Public Function sp_Leave_Detail_Summary(ByVal conStr As String, ByVal dtFrom As Date, ByVal dtTo As Date, ByVal strLeave As String, ByVal strEmpId As String, ByVal strDbType As String) As DataSet
        Return GetDs(conStr, "Emp_Leave", "select " & EmpCols & ", c.disp_name as leave_type, b.opening, b.opening-b.balance as taken, b.balance, b.for_year from (" & EmpIn(strEmpId) & " inner join emp_leave b on e.employee_id=b.employee_id) left join emp_common_master c on b.leave_id=c.id where b.for_year<=? and DateAdd('yyyy',1,b.for_year)>? order by e.employee_code, c.disp_name", dtFrom, dtFrom)
    End Function
#End Region

#Region " Roster, shift and calendar "
    ''' <summary>Gives the listed employees the roster and its shift days.</summary>
    Public Function RosterAssignment_Data(ByVal conStr As String, ByVal iRosterID As Integer, ByVal strEmpID As String, ByVal strDbType As String) As DataSet
        ExecTran(conStr,
            {"update employees set shift_roasterid=? where employee_id in (select emp_id from " & QuoteName(strEmpID) & ")", iRosterID},
            {"delete from emp_shift_schedule where roster_id=? and employee_id in (select emp_id from " & QuoteName(strEmpID) & ")", iRosterID},
            {"insert into emp_shift_schedule (month_date,employee_id,roster_id,shift_id,curr_shift_id,pre_shift_id) select r.month_date, x.emp_id, r.roster_id, r.shift_id, r.shift_id, 0 from roster_tra r, " & QuoteName(strEmpID) & " x where r.roster_id=?", iRosterID})
        Return New DataSet
    End Function

    ''' <summary>The listed employees who already have a roster.</summary>
    Public Function CheckRosterAssignment_Data(ByVal conStr As String, ByVal iRosterID As Integer, ByVal strEmpID As String, ByVal strDbType As String) As DataTable
        Return GetDs(conStr, "Roster", "select " & EmpCols & ", r.id as roster_id, r.name as roster_name from " & EmpIn(strEmpID) & " inner join roster_master r on e.shift_roasterid=r.id").Tables(0)
    End Function

    ''' <summary>Attendance_info: the days of one roster.</summary>
    Public Function sp_TmpGetWeeklyorDailyRosterDetails(ByVal conStr As String, ByVal intRosterId As Integer, ByVal intRepType As Integer, ByVal strDbType As String) As DataSet
        Return GetDs(conStr, "Attendance_info", "select r.month_date, r.shift_id, s.name as shift_name, r.day_status, r.work_status from roster_tra r left join shift_master s on r.shift_id=s.id where r.roster_id=? order by r.month_date", intRosterId)
    End Function

    Public Function MySP_EmpShiftSchedule(ByVal conStr As String, ByVal strEmpId As String, ByVal dtFrom As Date, ByVal dtTo As Date, ByVal strDbType As String) As DataSet
        Return GetDs(conStr, "Shift_Schedule", "select " & EmpCols & ", s.month_date, h.name as shift_name, h.shift_start, h.shift_end from (" & EmpIn(strEmpId) & " inner join emp_shift_schedule s on e.employee_id=s.employee_id) left join shift_master h on s.shift_id=h.id where s.month_date>=? and s.month_date<? order by e.employee_code, s.month_date", dtFrom.Date, dtTo.Date.AddDays(1))
    End Function

    ''' <summary>
    ''' The calendar grids: LEAVE_CALENDER (leave entries), SHIFT_CALENDER (shift schedule) and
    ''' ROSTER_DETAILS (roster days) of one employee as GridCalender; SP_CALENDER the holidays as Calender.
    ''' </summary>
    Public Function GetCalender_Fun(ByVal conStr As String, ByVal strTag As String, ByVal dtFrom As Date, ByVal dtTo As Date, ByVal strDbType As String, ByVal intEmpId As Integer) As DataSet
        Select Case strTag.ToUpper
            Case "LEAVE_CALENDER"
                Return GetDs(conStr, "GridCalender", "select l.leave_from, l.leave_till, l.leave_status, l.taken, c.disp_name as leave_type, g.leave_back_color, g.leave_fore_color from (emp_leave_entry l left join emp_common_master c on l.leave_id=c.id) left join leavegroup_master g on (l.leave_group=g.id and l.leave_id=g.leave_id) where l.employee_id=? and l.leave_from<=? and l.leave_till>=?", intEmpId, dtTo, dtFrom)
            Case "SHIFT_CALENDER"
                Return GetDs(conStr, "GridCalender", "select s.month_date, s.shift_id, h.name as shift_name, h.disp_name from emp_shift_schedule s left join shift_master h on s.shift_id=h.id where s.employee_id=? and s.month_date>=? and s.month_date<=?", intEmpId, dtFrom, dtTo)
            Case "ROSTER_DETAILS"
                Return GetDs(conStr, "GridCalender", "select r.month_date, r.shift_id, h.name as shift_name, r.day_status, r.work_status from (employees e inner join roster_tra r on e.shift_roasterid=r.roster_id) left join shift_master h on r.shift_id=h.id where e.employee_id=? and r.month_date>=? and r.month_date<=?", intEmpId, dtFrom, dtTo)
            Case Else
                Return GetDs(conStr, "Calender", "select id, name, holiday_date, category, remarks from holiday_master where holiday_date>=? and holiday_date<=? order by holiday_date", dtFrom, dtTo)
        End Select
    End Function
#End Region

#Region " Employee and punch reads "
    ''' <summary>Punches of the listed employees in the range, into table strTable.</summary>
    Private Function Punches(ByVal conStr As String, ByVal strTable As String, ByVal strEmpTable As String, ByVal dtFrom As Date, ByVal dtTo As Date, Optional ByVal blnImage As Boolean = False, Optional ByVal strOrder As String = "e.employee_code, p.Punch_RawDate") As DataSet
        Return GetDs(conStr, strTable, "select " & EmpCols & ", p.Punch_RawDate, DateValue(p.Punch_RawDate) as Punch_Date, p.Dev_Id, p.Dev_Location, p.Dev_Direction, p.Punch_Tag, p.Aprved_Tag, p.remarks" & If(blnImage, ", p.punch_img", "") &
                     " from " & EmpIn(strEmpTable) & " inner join Tran_DeviceAttRec p on e.employee_id=p.Emp_id where p.Punch_RawDate>=? and p.Punch_RawDate<? order by " & strOrder, dtFrom.Date, dtTo.Date.AddDays(1))
    End Function

    ''' <summary>Processed days (FinalDay_Attendance) of the listed employees in the range, into table strTable.</summary>
    Private Function Days(ByVal conStr As String, ByVal strTable As String, ByVal strEmpTable As String, ByVal dtFrom As Date, ByVal dtTo As Date, Optional ByVal strWhere As String = "") As DataSet
        Return GetDs(conStr, strTable, "select " & EmpCols & ", f.Att_month as Att_Date, f.In_Time, f.Out_Time, f.Tot_Min, f.shift_id, s.name as shift, f.work_id, f.day_status, f.ot_minute, f.shift_late_minute, f.early_dep_minute, f.remarks" &
                     " from (" & EmpIn(strEmpTable) & " inner join FinalDay_Attendance f on e.employee_id=f.Emp_id) left join shift_master s on f.shift_id=s.id where f.Att_month>=? and f.Att_month<?" & strWhere & " order by e.employee_code, f.Att_month", dtFrom.Date, dtTo.Date.AddDays(1))
    End Function

    ''' <summary>Day totals per employee over the range, into table strTable.</summary>
    Private Function DayTotals(ByVal conStr As String, ByVal strTable As String, ByVal strEmpTable As String, ByVal dtFrom As Date, ByVal dtTo As Date) As DataSet
        Return GetDs(conStr, strTable, "select " & EmpCols & ", count(*) as tot_att_days, sum(iif(f.work_id=1005,1,0)) as tot_present, sum(iif(f.work_id=1004,1,0)) as tot_absent, sum(iif(f.work_id=1006,1,0)) as total_od, sum(iif(f.day_status='L',1,0)) as tot_leave, sum(iif(f.day_status='H',1,0)) as tot_holiday, sum(iif(f.day_status like 'WO%',1,0)) as tot_weeklyoff, " &
                     "sum(f.Tot_Min) as tot_minute, sum(f.ot_minute) as tot_ot, sum(f.shift_late_minute) as late_minute, sum(f.early_dep_minute) as early_minute, round(100*sum(iif(f.work_id=1005,1,0))/count(*),2) as presnt_per " &
                     "from " & EmpIn(strEmpTable) & " inner join FinalDay_Attendance f on e.employee_id=f.Emp_id where f.Att_month>=? and f.Att_month<? group by e.employee_id, e.employee_code, e.employee_fname, e.employee_lname, e.card_no", dtFrom.Date, dtTo.Date.AddDays(1))
    End Function

    Public Function EMPPUNCHDTL_Attendance(ByVal conStr As String, ByVal strEmpId As String, ByVal dt_Start As Date, ByVal dt_End As Date, ByVal intRepType As Integer, ByVal strDbType As String) As DataSet
        Return GetDs(conStr, "Attendance_info", "select p.* from Tran_DeviceAttRec p where p.Emp_id=? and p.Punch_RawDate>=? and p.Punch_RawDate<=? order by p.Punch_RawDate", CInt(Val(strEmpId)), dt_Start, dt_End)
    End Function

    Public Function Attendance_Log_Daily_Attendance(ByVal conStr As String, ByVal strEmpId As String, ByVal dt_Start As Date, ByVal dt_End As Date, ByVal intRepType As Integer, ByVal strDbType As String) As DataSet
        Return Days(conStr, "Attendance_info", strEmpId, dt_Start, dt_End)
    End Function

    ''' <summary>Attendance_info: the employees the user may see, with their punch count in the range (intRepType 1: only those who punched).</summary>
    Public Function Filter_Employee_Punch(ByVal conStr As String, ByVal intCurrent_User As Integer, ByVal dt_Start As Date, ByVal dt_End As Date, ByVal intRepType As Integer, ByVal strDbType As String) As DataSet
        Return GetDs(conStr, "Attendance_info", "select " & EmpCols & ", e.join_date as [Joining Date], count(p.Punch_RawDate) as punches from employees e left join Tran_DeviceAttRec p on (p.Emp_id=e.employee_id and p.Punch_RawDate>=? and p.Punch_RawDate<=?) " &
                     "where (?=1 or e.branch_id in (select master_id from user_app_permission where userid=? and master_tag='BRANCH')) group by e.employee_id, e.employee_code, e.employee_fname, e.employee_lname, e.card_no, e.join_date having ?<>1 or count(p.Punch_RawDate)>0", dt_Start, dt_End, intCurrent_User, intCurrent_User, intRepType)
    End Function

    ''' <summary>Attendance_info: users held by the devices (dev_emptmp) whose card no employee has yet.</summary>
    Public Function SP_ImpDevEmployee(ByVal conStr As String, ByVal strEmpId As String, ByVal strDbType As String) As DataSet
        Return GetDs(conStr, "Attendance_info", "select d.* from dev_emptmp d where not exists (select 1 from employees e where e.card_no=d.card_no)")
    End Function

    ''' <summary>Attendance_info: each punch of the listed employees in the range as UserId (card) and LogDate, the espalier export.</summary>
    Public Function mysp_espalier(ByVal conStr As String, ByVal strEmpId As String, ByVal dt_Start As Date, ByVal dt_End As Date, ByVal strDbType As String) As DataSet
        Return GetDs(conStr, "Attendance_info", "select e.card_no as UserId, p.Punch_RawDate as LogDate from " & EmpIn(strEmpId) & " inner join Tran_DeviceAttRec p on e.employee_id=p.Emp_id where p.Punch_RawDate>=? and p.Punch_RawDate<=? order by e.card_no, p.Punch_RawDate", dt_Start, dt_End)
    End Function

    ''' <summary>Present_Absent: the photos (IMAGEDATA: employees with one, WITHOUTIMAGE: without, ALL: everyone).</summary>
    Public Function GetImageData(ByVal conStr As String, ByVal Cond1 As String, ByVal strEmpId As String, ByVal strDbType As String) As DataSet
        Dim strWhere = If(Cond1 = "IMAGEDATA", " where not isnull(i.img_data)", If(Cond1 = "WITHOUTIMAGE", " where isnull(i.img_data)", ""))
        Return GetDs(conStr, "Present_Absent", "select " & EmpCols & ", i.img_data from " & EmpIn(strEmpId) & " left join tbl_image i on (e.employee_id=i.emp_id and i.img_tag='EMPLOYEE')" & strWhere & " order by e.employee_code")
    End Function

    ''' <summary>Salary_Report: the listed employees' details.</summary>
    Public Function MySP_EmployeeInfoList(ByVal conStr As String, ByVal strEmpId As String, ByVal strFields As String, ByVal strDbType As String) As DataSet
        Return GetDs(conStr, "Salary_Report", "select " & EmpCols & ", b.name as Branch, d.name as Department, g.name as Designation, e.gender, e.join_date, e.birth_date, e.res_mobile_no, e.email from ((" & EmpIn(strEmpId) & " left join branch_master b on e.branch_id=b.id) left join emp_common_master d on e.department_id=d.id) left join emp_common_master g on e.designation_id=g.id order by e.employee_code")
    End Function

    ''' <summary>Emp_Info_PaySlip: the listed employees working in the range (Cond1 "LEFT": those who left in it).</summary>
    Public Function sp_Emp_Working_Left(ByVal conStr As String, ByVal Cond1 As String, ByVal strEmpId As String, ByVal dtFrom As Date, ByVal dtTo As Date, ByVal strDbType As String) As DataSet
        If Cond1.ToUpper = "LEFT" Then Return sp_Employees_Left_Join(conStr, "LEFT_DATE", strEmpId, dtFrom, dtTo, strDbType)
        Return GetDs(conStr, "Emp_Info_PaySlip", "select " & EmpCols & ", e.join_date, e.left_date from " & EmpIn(strEmpId) & " where e.join_date<=? and (e.left_date=? or e.left_date>=?) order by e.employee_code", dtTo, NoDate, dtFrom)
    End Function

    ''' <summary>Emp_Info_PaySlip: the listed employees who joined (JOIN_DATE) or left (LEFT_DATE) in the range.</summary>
    Public Function sp_Employees_Left_Join(ByVal conStr As String, ByVal Cond1 As String, ByVal strEmpId As String, ByVal dtFrom As Date, ByVal dtTo As Date, ByVal strDbType As String) As DataSet
        Dim strCol = If(Cond1.ToUpper = "LEFT_DATE", "e.left_date", "e.join_date")
        Return GetDs(conStr, "Emp_Info_PaySlip", "select " & EmpCols & ", e.join_date, e.left_date from " & EmpIn(strEmpId) & " where " & strCol & ">=? and " & strCol & "<? order by " & strCol, dtFrom.Date, dtTo.Date.AddDays(1))
    End Function

    ''' <summary>Emp_Info_PaySlip: how many of the listed employees work in each department.</summary>
    Public Function sp_Employee_Count(ByVal conStr As String, ByVal Cond1 As String, ByVal strEmpId As String, ByVal strDbType As String) As DataSet
        Return GetDs(conStr, "Emp_Info_PaySlip", "select d.name as Department, count(*) as total_emp from " & EmpIn(strEmpId) & " left join emp_common_master d on e.department_id=d.id where e.left_date=? group by d.name", NoDate)
    End Function

    ''' <summary>Master: the entries of one kind of common master.</summary>
    Public Function sp_Get_Master(ByVal conStr As String, ByVal Cond1 As String, ByVal strDbType As String) As DataSet
        Return GetDs(conStr, "Master", "select id, name, disp_name, remarks from emp_common_master where tag_type=? order by name", Cond1)
    End Function
#End Region

#Region " Attendance reports (GetReport_DataSet) "
    ''' <summary>Present_Absent: the days marked PRESENT (1005), ONDUTY (1006) or otherwise absent (1004).</summary>
    Public Function MySP_PresentAbsent(ByVal conStr As String, ByVal strEmpId As String, ByVal dtFrom As Date, ByVal dtTo As Date, ByVal Cond1 As String, ByVal strDbType As String) As DataSet
        Dim intWork = If(Cond1.ToUpper = "PRESENT", 1005, If(Cond1.ToUpper = "ONDUTY", 1006, 1004))
        Return Days(conStr, "Present_Absent", strEmpId, dtFrom, dtTo, " and f.work_id=" & intWork)
    End Function

    Public Function MySP_PunchDetail(ByVal conStr As String, ByVal strEmpId As String, ByVal dtFrom As Date, ByVal dtTo As Date, ByVal Cond1 As String, ByVal Cond3 As String, ByVal Cond4 As String, ByVal strDbType As String) As DataSet
        Return Punches(conStr, "Present_Absent", strEmpId, dtFrom, dtTo)
    End Function

    Public Function MySP_PunchDetail_WithImage(ByVal conStr As String, ByVal strEmpId As String, ByVal dtFrom As Date, ByVal dtTo As Date, ByVal Cond1 As String, ByVal Cond3 As String, ByVal Cond4 As String, ByVal strDbType As String) As DataSet
        Return Punches(conStr, "Present_Absent", strEmpId, dtFrom, dtTo, True)
    End Function

    Public Function MySP_DevicewisePunch(ByVal conStr As String, ByVal strEmpId As String, ByVal dtFrom As Date, ByVal dtTo As Date, ByVal Cond1 As String, ByVal Cond3 As String, ByVal Cond4 As String, ByVal strDbType As String) As DataSet
        Return Punches(conStr, "Present_Absent", strEmpId, dtFrom, dtTo, False, "p.Dev_Id, p.Punch_RawDate")
    End Function

    ''' <summary>Present_Absent: every punch in the range, with the employee when the card is known.</summary>
    Public Function MySP_RawPunchDetail(ByVal conStr As String, ByVal strEmpId As String, ByVal dtFrom As Date, ByVal dtTo As Date, ByVal Cond1 As String, ByVal Cond3 As String, ByVal Cond4 As String, ByVal strDbType As String) As DataSet
        Return GetDs(conStr, "Present_Absent", "select p.Card_Number, p.Punch_RawDate, p.Dev_Id, p.Dev_Location, p.Dev_Direction, e.employee_code as [Employee Code], trim(e.employee_fname & ' ' & e.employee_lname) as [Employee Name] from Tran_DeviceAttRec p left join employees e on p.Emp_id=e.employee_id where p.Punch_RawDate>=? and p.Punch_RawDate<? order by p.Punch_RawDate", dtFrom.Date, dtTo.Date.AddDays(1))
    End Function

    ''' <summary>Present_Absent: per employee and day the first and last punch and how many (summary and matrix).</summary>
    Public Function MySP_PunchSummary(ByVal conStr As String, ByVal strEmpId As String, ByVal dtFrom As Date, ByVal dtTo As Date, ByVal Cond1 As String, ByVal Cond3 As String, ByVal Cond4 As String, ByVal strDbType As String) As DataSet
        Return GetDs(conStr, "Present_Absent", "select " & EmpCols & ", DateValue(p.Punch_RawDate) as Punch_Date, min(p.Punch_RawDate) as In_Time, max(p.Punch_RawDate) as Out_Time, count(*) as punches from " & EmpIn(strEmpId) & " inner join Tran_DeviceAttRec p on e.employee_id=p.Emp_id where p.Punch_RawDate>=? and p.Punch_RawDate<? " &
                     "group by e.employee_id, e.employee_code, e.employee_fname, e.employee_lname, e.card_no, DateValue(p.Punch_RawDate) order by e.employee_code, DateValue(p.Punch_RawDate)", dtFrom.Date, dtTo.Date.AddDays(1))
    End Function

    Public Function MySP_PunchMatrix(ByVal conStr As String, ByVal strEmpId As String, ByVal dtFrom As Date, ByVal dtTo As Date, ByVal Cond1 As String, ByVal Cond3 As String, ByVal Cond4 As String, ByVal strDbType As String) As DataSet
        Return MySP_PunchSummary(conStr, strEmpId, dtFrom, dtTo, Cond1, Cond3, Cond4, strDbType)
    End Function

    Public Function MySP_DailyAttendance(ByVal conStr As String, ByVal strEmpId As String, ByVal dtFrom As Date, ByVal dtTo As Date, ByVal Cond1 As String, ByVal Cond2 As String, ByVal Cond3 As String, ByVal Cond4 As String, ByVal strDbType As String) As DataSet
        Return Days(conStr, "Daily_Attendance", strEmpId, dtFrom, dtTo)
    End Function

    ''' <summary>Daily_Attendance with the two half-day sessions.</summary>
    Public Function MySP_DailyAttendance_Session(ByVal conStr As String, ByVal strEmpId As String, ByVal dtFrom As Date, ByVal dtTo As Date, ByVal Cond1 As String, ByVal Cond2 As String, ByVal Cond3 As String, ByVal Cond4 As String, ByVal strDbType As String) As DataSet
        Return GetDs(conStr, "Daily_Attendance", "select " & EmpCols & ", f.Att_month as Att_Date, f.In_Time, f.Out_Time, f.I_Half, f.II_Half, f.day_status from " & EmpIn(strEmpId) & " inner join FinalDay_Attendance f on e.employee_id=f.Emp_id where f.Att_month>=? and f.Att_month<? order by e.employee_code, f.Att_month", dtFrom.Date, dtTo.Date.AddDays(1))
    End Function

    ''' <summary>Days with overtime (Salary_Report), or the days that lost time (TimeLoss_Daily) for TOTAL_LOSS.</summary>
    Public Function MySP_OverTime_Register(ByVal conStr As String, ByVal strEmpId As String, ByVal dtFrom As Date, ByVal dtTo As Date, ByVal Cond2 As String, ByVal strDbType As String) As DataSet
        If Cond2.ToUpper = "TOTAL_LOSS" Then Return Days(conStr, "TimeLoss_Daily", strEmpId, dtFrom, dtTo, " and (f.shift_late_minute>0 or f.early_dep_minute>0)")
        Return Days(conStr, "Salary_Report", strEmpId, dtFrom, dtTo, " and f.ot_minute>0")
    End Function

    Public Function MySP_MonthlyDetail(ByVal conStr As String, ByVal strEmpId As String, ByVal dtFrom As Date, ByVal dtTo As Date, ByVal strDbType As String) As DataSet
        Return Days(conStr, "Salary_Report", strEmpId, dtFrom, dtTo)
    End Function

    Public Function MySP_MusterRoll(ByVal conStr As String, ByVal strEmpId As String, ByVal dtFrom As Date, ByVal dtTo As Date, ByVal strDbType As String) As DataSet
        Return Days(conStr, "Salary_Report", strEmpId, dtFrom, dtTo)
    End Function

    Public Function MySP_MusterForm_25(ByVal conStr As String, ByVal strEmpId As String, ByVal dtFrom As Date, ByVal dtTo As Date, ByVal strDbType As String) As DataSet
        Return Days(conStr, "Salary_Report", strEmpId, dtFrom, dtTo)
    End Function

    Public Function MySP_PerformanceReg(ByVal conStr As String, ByVal strEmpId As String, ByVal dtFrom As Date, ByVal dtTo As Date, ByVal strDbType As String) As DataSet
        Return Days(conStr, "Salary_Report", strEmpId, dtFrom, dtTo)
    End Function

    Public Function MySP_Form_12_Detail(ByVal conStr As String, ByVal strEmpId As String, ByVal dtFrom As Date, ByVal dtTo As Date, ByVal strDbType As String) As DataSet
        Return Days(conStr, "Salary_Report", strEmpId, dtFrom, dtTo)
    End Function

    Public Function MySP_MonthlySummary(ByVal conStr As String, ByVal strEmpId As String, ByVal dtFrom As Date, ByVal dtTo As Date, ByVal strDbType As String) As DataSet
        Return DayTotals(conStr, "Salary_Report", strEmpId, dtFrom, dtTo)
    End Function

    Public Function MySP_PerformanceReg_Summary(ByVal conStr As String, ByVal strEmpId As String, ByVal dtFrom As Date, ByVal dtTo As Date, ByVal strDbType As String) As DataSet
        Return DayTotals(conStr, "Salary_Report", strEmpId, dtFrom, dtTo)
    End Function

    Public Function MySP_Performance_Percentage(ByVal conStr As String, ByVal strEmpId As String, ByVal dtFrom As Date, ByVal dtTo As Date, ByVal Cond1 As String, ByVal strDbType As String) As DataSet
        Return DayTotals(conStr, "Dt_Percentage", strEmpId, dtFrom, dtTo)
    End Function

    Public Function MySP_Form_12_Summary(ByVal conStr As String, ByVal strEmpId As String, ByVal dtFrom As Date, ByVal dtTo As Date, ByVal strDbType As String) As DataSet
        Return DayTotals(conStr, "Dt_Percentage", strEmpId, dtFrom, dtTo)
    End Function

    ''' <summary>Dt_Percentage: days per shift.</summary>
    Public Function MySP_Performance_Shift(ByVal conStr As String, ByVal strEmpId As String, ByVal dtFrom As Date, ByVal dtTo As Date, ByVal strDbType As String) As DataSet
        Return GetDs(conStr, "Dt_Percentage", "select s.name as Shift, count(*) as tot_att_days, sum(iif(f.work_id=1005,1,0)) as tot_present, sum(iif(f.work_id=1004,1,0)) as tot_absent from (" & EmpIn(strEmpId) & " inner join FinalDay_Attendance f on e.employee_id=f.Emp_id) left join shift_master s on f.shift_id=s.id where f.Att_month>=? and f.Att_month<? group by s.name", dtFrom.Date, dtTo.Date.AddDays(1))
    End Function

    ''' <summary>Salary_Report: the days that arrived late, left early, stayed over or were absent, as Cond1 names.</summary>
    Public Function MySP_PerformanceReg_Timing(ByVal conStr As String, ByVal strEmpId As String, ByVal dtFrom As Date, ByVal dtTo As Date, ByVal Cond1 As String, ByVal strDbType As String) As DataSet
        Return Days(conStr, "Salary_Report", strEmpId, dtFrom, dtTo, " and " & TimingFilter(Cond1))
    End Function

    Private Function TimingFilter(ByVal Cond1 As String) As String
        Select Case Cond1.ToUpper.Replace("_SUMM", "")
            Case "LATE_ARR" : Return "f.shift_late_minute>0"
            Case "EARLY_DEP" : Return "f.early_dep_minute>0"
            Case "OVERTIME", "LATE_DEP", "LATE_OVERSTAY" : Return "f.ot_minute>0"
            Case "ABSENT" : Return "f.work_id=1004"
            Case "TOTAL_LOSS" : Return "(f.shift_late_minute>0 or f.early_dep_minute>0)"
            Case Else : Return "f.work_id=1005 and f.shift_late_minute=0"
        End Select
    End Function

    ''' <summary>Per employee the days and minutes of the Cond1 kind: Dt_Summery, or Dt_Late_Overstay for LATE_OVERSTAY and TOTAL_LOSS.</summary>
    Public Function MySP_PerformanceReg_TimingSummery(ByVal conStr As String, ByVal strEmpId As String, ByVal dtFrom As Date, ByVal dtTo As Date, ByVal Cond1 As String, ByVal strDbType As String) As DataSet
        Dim strTable = If(Cond1.ToUpper = "LATE_OVERSTAY" OrElse Cond1.ToUpper = "TOTAL_LOSS", "Dt_Late_Overstay", "Dt_Summery")
        Return GetDs(conStr, strTable, "select " & EmpCols & ", count(*) as days, sum(f.shift_late_minute) as late_minute, sum(f.early_dep_minute) as early_minute, sum(f.ot_minute) as ot_minute from " & EmpIn(strEmpId) & " inner join FinalDay_Attendance f on e.employee_id=f.Emp_id where f.Att_month>=? and f.Att_month<? and " & TimingFilter(Cond1) &
                     " group by e.employee_id, e.employee_code, e.employee_fname, e.employee_lname, e.card_no", dtFrom.Date, dtTo.Date.AddDays(1))
    End Function

    ''' <summary>DAILYPERFORMANCEGRAPH: per day how many employees had each status.</summary>
    Public Function SP_DailyAttendanceGraph(ByVal conStr As String, ByVal intGroup As Integer, ByVal Cond4 As String, ByVal dtFrom As Date, ByVal dtTo As Date, ByVal Cond1 As String, ByVal strDbType As String) As DataSet
        Return GetDs(conStr, "DAILYPERFORMANCEGRAPH", "select Att_month as Att_Date, day_status, count(*) as total from FinalDay_Attendance where Att_month>=? and Att_month<? group by Att_month, day_status order by Att_month", dtFrom.Date, dtTo.Date.AddDays(1))
    End Function

    ''' <summary>Template: one letter template (intTemplate) with, per listed employee, the days counted in the range.</summary>
    Public Function Sp_ConReport(ByVal conStr As String, ByVal strEmpId As String, ByVal dtFrom As Date, ByVal dtTo As Date, ByVal intCaller As Integer, ByVal intTemplate As Integer, ByVal strDbType As String) As DataSet
        Dim ds = DayTotals(conStr, "Template", strEmpId, dtFrom, dtTo)
        Dim tpl = GetDs(conStr, "T", "select name, template_details from Template_Master where id=?", intTemplate).Tables(0)
        ds.Tables(0).Columns.Add("template_name")
        ds.Tables(0).Columns.Add("template_details")
        For Each r As DataRow In ds.Tables(0).Rows
            If tpl.Rows.Count > 0 Then r("template_name") = tpl.Rows(0)("name") : r("template_details") = tpl.Rows(0)("template_details")
        Next
        Return ds
    End Function

    Public Function sp_memo(ByVal conStr As String, ByVal strEmpId As String, ByVal intTemplate As Integer, ByVal dtFrom As Date, ByVal dtTo As Date, ByVal intCaller As Integer, ByVal strDbType As String) As DataSet
        Return Sp_ConReport(conStr, strEmpId, dtFrom, dtTo, intCaller, intTemplate, strDbType)
    End Function

    Public Function sp_memoCon(ByVal conStr As String, ByVal strEmpId As String, ByVal intTemplate As Integer, ByVal dtFrom As Date, ByVal dtTo As Date, ByVal intCaller As Integer, ByVal intCond5 As Integer, ByVal strDbType As String) As DataSet
        Return Sp_ConReport(conStr, strEmpId, dtFrom, dtTo, intCaller, intTemplate, strDbType)
    End Function
#End Region

#Region " Salary "
    Private Function Allowances(ByVal conStr As String, ByVal strTable As String, ByVal intYear As Integer, ByVal intMonth As Integer, ByVal strEmpId As String) As DataSet
        Dim dtMonth As New Date(intYear, intMonth, 1)
        Return GetDs(conStr, strTable, "select " & EmpCols & ", a.month_date, a.alw_id, a.alw_name, a.alw_nature, a.alw_value as rate, a.alw_amount as paid, w.tot_present, w.tot_att_days from (" & EmpIn(strEmpId) & " inner join emp_allowance_tra a on e.employee_id=a.employee_id) left join emp_working_tra w on (w.employee_id=a.employee_id and w.month_date=a.month_date) where a.month_date>=? and a.month_date<? order by e.employee_code, a.alw_id", dtMonth, dtMonth.AddMonths(1))
    End Function

    Public Function MySP_PaySlip(ByVal conStr As String, ByVal strEmpId As String, ByVal intYear As Integer, ByVal intMonth As Integer, ByVal strDbType As String) As DataSet
        Return Allowances(conStr, "Emp_info_PaySlip", intYear, intMonth, strEmpId)
    End Function

    Public Function MySP_SalaryPaidMatrix(ByVal conStr As String, ByVal intYear As Integer, ByVal intMonth As Integer, ByVal strEmpId As String, ByVal strDbType As String) As DataSet
        Return Allowances(conStr, "Salary_Report", intYear, intMonth, strEmpId)
    End Function

    Public Function MySP_SalaryRateMatrix(ByVal conStr As String, ByVal intYear As Integer, ByVal intMonth As Integer, ByVal strEmpId As String, ByVal strDbType As String) As DataSet
        Return Allowances(conStr, "Salary_Report", intYear, intMonth, strEmpId)
    End Function

    ''' <summary>Salary_Report: per employee the month's earnings (nature E) and deductions (D).</summary>
    Public Function MySP_SalarySummary(ByVal conStr As String, ByVal intYear As Integer, ByVal intMonth As Integer, ByVal strEmpId As String, ByVal strDbType As String) As DataSet
        Dim dtMonth As New Date(intYear, intMonth, 1)
        Return GetDs(conStr, "Salary_Report", "select " & EmpCols & ", sum(iif(a.alw_nature='E',a.alw_amount,0)) as earning, sum(iif(a.alw_nature='D',a.alw_amount,0)) as deduction, sum(iif(a.alw_nature='E',a.alw_amount,-a.alw_amount)) as net_pay from " & EmpIn(strEmpId) & " inner join emp_allowance_tra a on e.employee_id=a.employee_id where a.month_date>=? and a.month_date<? group by e.employee_id, e.employee_code, e.employee_fname, e.employee_lname, e.card_no", dtMonth, dtMonth.AddMonths(1))
    End Function
#End Region

#Region " Auto reports "
    ''' <summary>ReportGroupTra&lt;id&gt;: the reports of one report group.</summary>
    Public Function sp_getReportGroup(ByVal conStr As String, ByVal intReportGroupID As Integer, ByVal dtApplyFrom As Date, ByVal strCaller As String, ByVal strTag As String, ByVal strDbType As String) As DataSet
        Return GetDs(conStr, "ReportGroupTra" & intReportGroupID.ToString, "select g.*, m.name as group_name from Report_Group_Tra g inner join ReportGroupMain m on g.report_groupid=m.id where g.report_groupid=?", intReportGroupID)
    End Function

    ''' <summary>Lists the working employees under the report group for the day; returns how many.</summary>
    Public Function sp_ReportGroupEmpTra(ByVal conStr As String, ByVal intReportID As Integer, ByVal dtApplyFrom As Date, ByVal strDbType As String) As Integer
        ExecTran(conStr, {"delete from ReportGroupEmpTra where report_groupid=? and fromdate=?", intReportID, dtApplyFrom.Date},
                 {"insert into ReportGroupEmpTra (report_groupid,emp_id,fromdate,todate,tag,status) select ?, employee_id, ?, ?, 'EMPLOYEE', 0 from employees where left_date=?", intReportID, dtApplyFrom.Date, dtApplyFrom.Date, NoDate})
        Return CInt(GetDs(conStr, "N", "select count(*) from ReportGroupEmpTra where report_groupid=? and fromdate=?", intReportID, dtApplyFrom.Date).Tables(0).Rows(0)(0))
    End Function
#End Region

End Module
