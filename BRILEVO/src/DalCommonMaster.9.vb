' Runs one attendance, punch, roster, permission or employee-info query and returns its rows in a
' DataSet. The public method picks its work from two strings. strDbType chooses SQL Server,
' Access, or, for any other value, Oracle parameter types. The inherited strMasterTag chooses the
' query. Most branches set the shared SQL text, call InitializeCommand, add values through
' AddParameter and fall through to FillDataSet, while some Access branches return a DataSet built
' by a separate helper that is given strConstring. The end date is widened before any branch runs,
' and QuoteAccessName brackets the table name that some Access queries join on.
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports OracleClient = Oracle.DataAccess.Client

Partial Public Class DalCommonMaster
    Inherits DALBase

#Region "Process Attendance"

    'for execute stored procedure
    Public Function Execute_StoredProcedure(ByVal strEmpId As String, ByVal dt_Start As Date, ByVal dt_End As Date, Optional ByVal intRepType As Integer = 0, Optional ByVal strDbType As String = "SQL", Optional ByVal intSessionId As Integer = 0, Optional ByVal strBatchId As String = "") As DataSet
        ' strEmpId carries different things depending on the branch: an employee id turned into a
        ' number by Val, a string passed as varchar text, XML text, a permission tag type, or, in
        ' some Access branches, the name of a table holding emp_id values. intRepType likewise
        ' serves as report type, user id, session number or minute count. The DataSet created
        ' below is the one FillDataSet fills unless a branch returns a helper's DataSet first.
        Dim ds_AttendanceInfo As DataSet
        Dim empid As Integer
        Dim RepEmp_Id As Integer
        Dim sql_emp_id As Integer
        Dim sql_re_emp_id As Integer

        Dim start_date1 As String
        Dim end_date1 As String

        Dim Current_Month As Integer
        Dim Current_Year As Integer

        Dim strRawStart As String
        Dim strRawEnd As String

        Dim strPunchStart As String
        Dim strPunchEnd As String

        Dim strProcess As String

        ' strmonth1 and strmonth2 are scratch strings for the Oracle date text, and the branches
        ' that build them copy them straight into their own pair of locals before binding.
        Dim strmonth1 As String
        Dim strmonth2 As String

        Try
            ' A fresh DataSet is created on every call, so no rows from an earlier call are
            ' carried over; branches that return early discard it.
            ds_AttendanceInfo = New DataSet

            ' Adding zero hours, minutes and seconds leaves dt_Start unchanged, so any time of day
            ' the caller put on it stays as the lower bound, and a midnight start begins the range
            ' at the start of that day.
            dt_Start = dt_Start.AddHours(0)
            dt_Start = dt_Start.AddMinutes(0)
            dt_Start = dt_Start.AddSeconds(0)

            ' A midnight dt_End becomes 23:59:59.997 of the same day, so the range covers whole days.
            ' A dt_End that already carries a time is pushed later by the same amount. The bound
            ' stops at 23:59:59.997, the last instant a SQL Server datetime can hold in the day.
            dt_End = dt_End.AddHours(23)
            dt_End = dt_End.AddMinutes(59)
            ' Worked example: a dt_End of 10:30 becomes 10:29:59.997 on the following day, since
            ' 23 h 59 min 59.997 s is added to whatever time is already present.
            dt_End = dt_End.AddSeconds(59).AddMilliseconds(997)

            ' strDbType is compared after ToUpper, so sql or Sql match as well, and the default
            ' SQL takes this branch; each tag here builds exec text whose named placeholders match
            ' the AddParameter names.
            If strDbType.ToUpper = "SQL" Then

                ' strMasterTag is read but never assigned in this method, so it must be set before
                ' the call; the two process tags share one parameter set and differ only in the
                ' procedure they name.
                If strMasterTag.ToUpper = "ATTENDANCE_PROCESS_ALL" Or strMasterTag.ToUpper = "ATTENDANCE_PROCESS" Then

                    If strMasterTag.ToUpper = "ATTENDANCE_PROCESS_ALL" Then
                        SQL = "exec Attendance_Process_All @dt_Start,@dt_End,@strEmpId"
                    ElseIf strMasterTag.ToUpper = "ATTENDANCE_PROCESS" Then
                        SQL = "exec Attendance_Process  @dt_Start,@dt_End,@strEmpId"
                    End If

                    ' Every branch that builds a command keeps the same order: SQL is assigned
                    ' first, InitializeCommand follows, and the AddParameter calls come last.
                    InitializeCommand(strDbType)
                    ' The exec text names each placeholder, and SqlClient binds named parameters
                    ' by name, so these calls need not follow the placeholder order in the text,
                    ' which is start, end, employee.
                    AddParameter("@strEmpId", SqlDbType.VarChar, 8000, strEmpId)
                    AddParameter("@dt_Start", SqlDbType.DateTime, 16, dt_Start)
                    AddParameter("@dt_End", SqlDbType.DateTime, 16, dt_End)

                ElseIf strMasterTag.ToUpper = "EMPPUNCHDTL" Then
                    ' Val reads the leading number and stops at the first character it cannot
                    ' parse: 42 gives 42, " 7x" gives 7, and text with no leading digits gives 0.
                    ' CInt then rounds to an integer, so a non-numeric id is sent as employee 0.
                    empid = CInt(Val(strEmpId))
                    SQL = "exec Attendance_Log @dt_Start,@dt_End,@intEmpId"

                    InitializeCommand(strDbType)
                    AddParameter("@intEmpId", SqlDbType.Int, 32, empid)
                    AddParameter("@dt_Start", SqlDbType.DateTime, 16, dt_Start)
                    AddParameter("@dt_End", SqlDbType.DateTime, 16, dt_End)


                ElseIf strMasterTag.ToUpper = "RAWPUNCH" Then
                    ' Same Val conversion as EMPPUNCHDTL, kept in a separate local, and intRepType
                    ' is passed on unchanged as @RepType.
                    RepEmp_Id = CInt(Val(strEmpId))
                    SQL = "exec Attendance_RawPunch @dt_Start,@dt_End,@intEmpId,@RepType"

                    InitializeCommand(strDbType)
                    AddParameter("@intEmpId", SqlDbType.Int, 32, RepEmp_Id)
                    AddParameter("@dt_Start", SqlDbType.DateTime, 16, dt_Start)
                    AddParameter("@dt_End", SqlDbType.DateTime, 16, dt_End)
                    AddParameter("@RepType", SqlDbType.Int, 32, intRepType)
                ElseIf strMasterTag.ToUpper = "PUNCH_DAILY" Then

                    ' Here the employee value stays a string of up to 8000 characters instead of
                    ' being turned into an integer, and intRepType is the first argument of the
                    ' procedure.
                    SQL = "exec Attendance_Log_Daily @intRepType,@dt_Start,@dt_End,@strEmpId "

                    InitializeCommand(strDbType)
                    AddParameter("@intRepType", SqlDbType.Int, 32, intRepType)
                    AddParameter("@strEmpId", SqlDbType.VarChar, 8000, strEmpId)
                    AddParameter("@dt_Start", SqlDbType.DateTime, 16, dt_Start)
                    AddParameter("@dt_End", SqlDbType.DateTime, 16, dt_End)

                ElseIf strMasterTag.ToUpper = "GET_EMPWORKING" Then

                    ' Only the month and year of dt_Start reach the procedure, and the widened
                    ' dt_End is not used. A range that spans two months therefore reports only the
                    ' starting month; for example, a dt_Start in month 3 sends @intMonth 3 with
                    ' its year.
                    Current_Month = CInt(dt_Start.Month)
                    Current_Year = CInt(dt_Start.Year)

                    SQL = "exec Get_Emp_emp_working_tra @intMonth,@intYear, @strEmpId"
                    InitializeCommand(strDbType)
                    AddParameter("@strEmpId", SqlDbType.VarChar, 8000, strEmpId)
                    AddParameter("@intMonth", SqlDbType.Int, 32, Current_Month)
                    AddParameter("@intYear", SqlDbType.Int, 32, Current_Year)

                ElseIf strMasterTag.ToUpper = "MONTH_CHANGE_PROCESS" Then

                    ' Only dt_Start and the employee string are sent, so the end date has no
                    ' effect on this tag.
                    SQL = "exec Insert_All_AttendanceMaster @dt_Start,@strEmpId"
                    InitializeCommand(strDbType)
                    AddParameter("@dt_Start", SqlDbType.DateTime, 16, dt_Start)
                    AddParameter("@strEmpId", SqlDbType.VarChar, 8000, strEmpId)

                ElseIf strMasterTag.ToUpper = "EMPPUNCH" Then

                    ' intCurrent_User is a member of the class, not an argument of this method, so
                    ' the user value comes from object state while strEmpId is not sent at all.
                    SQL = "exec Filter_Employee_Punch  @intRepType,@dt_Start,@dt_End,@intCurrent_User"

                    InitializeCommand(strDbType)
                    AddParameter("@intRepType", SqlDbType.Int, 32, intRepType)
                    AddParameter("@dt_Start", SqlDbType.DateTime, 16, dt_Start)
                    AddParameter("@dt_End", SqlDbType.DateTime, 16, dt_End)
                    AddParameter("@intCurrent_User", SqlDbType.Int, 32, intCurrent_User)

                ElseIf strMasterTag.ToUpper = "ROSTER_DETAILS" Then

                    ' Rep types 1 and 2 use the weekly-or-daily procedure, which also takes the
                    ' rep type; every other value, including the default 0, uses the monthly
                    ' procedure with the master id alone. The same four parameters are added
                    ' either way.
                    If intRepType = 1 Or intRepType = 2 Then
                        SQL = "exec sp_TmpGetWeeklyorDailyRosterDetails @intMasterId ,@intRepType"
                    Else
                        SQL = "exec [sp_GetMonthlyRosterDetails] @intMasterId"
                    End If
                    InitializeCommand(strDbType)
                    ' Val returns a Double, which is sent as an Int parameter holding the roster
                    ' master id carried in strEmpId.
                    AddParameter("@intMasterId", SqlDbType.Int, 32, Val(strEmpId))
                    AddParameter("@dt_Start", SqlDbType.DateTime, 16, dt_Start)
                    AddParameter("@dt_End", SqlDbType.DateTime, 16, dt_End)
                    AddParameter("@intRepType", SqlDbType.Int, 32, intRepType)
                ElseIf strMasterTag.ToUpper = "ATTENDANCE_PROCESS_DAILY" Then
                    SQL = "exec Attendance_Process_Daily  @dt_Start,@dt_End,@strEmpId"
                    InitializeCommand(strDbType)
                    AddParameter("@strEmpId", SqlDbType.VarChar, 8000, strEmpId)
                    AddParameter("@dt_Start", SqlDbType.DateTime, 16, dt_Start)
                    AddParameter("@dt_End", SqlDbType.DateTime, 16, dt_End)

                ElseIf strMasterTag.ToUpper = "USERPERMISSION" Then
                    SQL = "exec spp_FillPermissionOnEditMode @userid,@Tag_type"
                    InitializeCommand(strDbType)
                    ' The roles swap in this tag: intRepType carries the user id and strEmpId
                    ' carries the tag type name.
                    AddParameter("@userid", SqlDbType.Int, 32, intRepType)
                    AddParameter("@Tag_type", SqlDbType.VarChar, 8000, strEmpId)
                ElseIf strMasterTag.ToUpper = "EMP_INFO" Then
                    SQL = "exec SP_GetEmployee_Info @strEmpId"
                    InitializeCommand(strDbType)
                    AddParameter("@strEmpId", SqlDbType.VarChar, 100, strEmpId)
                ElseIf strMasterTag.ToUpper = "EMP_WRK_DATA" Then

                    ' intRepType is reused as @intMin, a minute count handed to the weekly working
                    ' report procedure.
                    SQL = "exec SP_WeeklyWorkingRpt @dt_Start,@dt_End,@strEmpId,@intMin "

                    InitializeCommand(strDbType)
                    AddParameter("@dt_Start", SqlDbType.DateTime, 16, dt_Start)
                    AddParameter("@dt_End", SqlDbType.DateTime, 16, dt_End)
                    AddParameter("@strEmpId", SqlDbType.VarChar, 100, strEmpId)
                    AddParameter("@intMin", SqlDbType.Int, 32, intRepType)

                ElseIf strMasterTag.ToUpper = "MELMEVO" Then

                    ' This tag and the tags that follow it up to STUPUNCHDTL each run one
                    ' procedure with start, end and employee-string parameters; only the procedure
                    ' name, the argument order and the declared string length of 100 or 8000
                    ' change.
                    SQL = "exec sp_PunchLoadMelmevo @dt_Start,@dt_End,@strEmpId"

                    InitializeCommand(strDbType)
                    AddParameter("@dt_Start", SqlDbType.DateTime, 16, dt_Start)
                    AddParameter("@dt_End", SqlDbType.DateTime, 16, dt_End)
                    AddParameter("@strEmpId", SqlDbType.VarChar, 100, strEmpId)
                ElseIf strMasterTag.ToUpper = "BRAROTEC" Then

                    SQL = "exec sp_DailyAttBraroTec @dt_Start,@dt_End,@strEmpId"

                    InitializeCommand(strDbType)
                    AddParameter("@dt_Start", SqlDbType.DateTime, 16, dt_Start)
                    AddParameter("@dt_End", SqlDbType.DateTime, 16, dt_End)
                    AddParameter("@strEmpId", SqlDbType.VarChar, 8000, strEmpId)
                ElseIf strMasterTag.ToUpper = "BRARIRIO" Then
                    SQL = "exec sp_PunchLoadBraririo @dt_Start,@dt_End,@strEmpId"
                    InitializeCommand(strDbType)
                    AddParameter("@dt_Start", SqlDbType.DateTime, 16, dt_Start)
                    AddParameter("@dt_End", SqlDbType.DateTime, 16, dt_End)
                    AddParameter("@strEmpId", SqlDbType.VarChar, 100, strEmpId)
                ElseIf strMasterTag.ToUpper = "MELBENIA_ATT" Then
                    SQL = "exec [Sp_DailyAttMelbenia] @dt_Start,@dt_End,@strEmpId"
                    InitializeCommand(strDbType)
                    AddParameter("@dt_Start", SqlDbType.DateTime, 16, dt_Start)
                    AddParameter("@dt_End", SqlDbType.DateTime, 16, dt_End)
                    AddParameter("@strEmpId", SqlDbType.VarChar, 100, strEmpId)
                ElseIf strMasterTag.ToUpper = "ATT_SUMMARY" Then
                    SQL = "exec [sp_AttCustomSummary]  @strEmpId, @dt_Start,@dt_End"
                    ' The literal SQL is passed instead of strDbType; inside this branch strDbType
                    ' already equals SQL ignoring case, so only the letter case sent can differ.
                    InitializeCommand("SQL")
                    AddParameter("@strEmpId", SqlDbType.VarChar, 8000, strEmpId)
                    AddParameter("@dt_Start", SqlDbType.DateTime, 16, dt_Start)
                    AddParameter("@dt_End", SqlDbType.DateTime, 16, dt_End)
                ElseIf strMasterTag.ToUpper = "DALLAREN" Then

                    ' No space follows the closing bracket; T-SQL ends the procedure name at the
                    ' bracket, so the placeholders after it still parse.
                    SQL = "exec [Sp_PunchloadJalsaRix]@dt_Start,@dt_End,@strEmpId"
                    InitializeCommand(strDbType)
                    AddParameter("@dt_Start", SqlDbType.DateTime, 16, dt_Start)
                    AddParameter("@dt_End", SqlDbType.DateTime, 16, dt_End)
                    AddParameter("@strEmpId", SqlDbType.VarChar, 100, strEmpId)
                ElseIf strMasterTag.ToUpper = "PUNCH_BELNETOR" Then
                    SQL = "exec [Sp_PunchloadCust]@dt_Start,@dt_End,@strEmpId"
                    InitializeCommand(strDbType)
                    AddParameter("@dt_Start", SqlDbType.DateTime, 16, dt_Start)
                    AddParameter("@dt_End", SqlDbType.DateTime, 16, dt_End)
                    AddParameter("@strEmpId", SqlDbType.VarChar, 100, strEmpId)
                ElseIf strMasterTag.ToUpper = "DRAVIRIA" Then
                    SQL = "exec [Sp_PunchloadDraviRia]@dt_Start,@dt_End,@strEmpId"
                    InitializeCommand(strDbType)
                    AddParameter("@dt_Start", SqlDbType.DateTime, 16, dt_Start)
                    AddParameter("@dt_End", SqlDbType.DateTime, 16, dt_End)
                    AddParameter("@strEmpId", SqlDbType.VarChar, 100, strEmpId)
                ElseIf strMasterTag.ToUpper = "DALRIDEX" Then
                    SQL = "exec [Sp_PunchloadDalridex]@dt_Start,@dt_End,@strEmpId"
                    InitializeCommand(strDbType)
                    AddParameter("@dt_Start", SqlDbType.DateTime, 16, dt_Start)
                    AddParameter("@dt_End", SqlDbType.DateTime, 16, dt_End)
                    AddParameter("@strEmpId", SqlDbType.VarChar, 100, strEmpId)

                ElseIf strMasterTag.ToUpper = "STUPUNCHDTL" Then
                    ' Same integer conversion through Val as EMPPUNCHDTL, feeding the student log
                    ' procedure instead of the employee one.
                    empid = CInt(Val(strEmpId))
                    SQL = "exec Attendance_Log_Stu @dt_Start,@dt_End,@intEmpId"

                    InitializeCommand(strDbType)
                    AddParameter("@intEmpId", SqlDbType.Int, 32, empid)
                    AddParameter("@dt_Start", SqlDbType.DateTime, 16, dt_Start)
                    AddParameter("@dt_End", SqlDbType.DateTime, 16, dt_End)
                ElseIf strMasterTag.ToUpper = "PUNCH_DAILY_STU" Then
                    ' intSessionId is passed as @session_id, so with the default of 0 a session of
                    ' 0 is sent.
                    SQL = "exec Attendance_Log_Daily_stu @intRepType,@dt_Start,@dt_End,@strEmpId,@session_id"
                    InitializeCommand(strDbType)
                    AddParameter("@intRepType", SqlDbType.Int, 32, intRepType)
                    AddParameter("@strEmpId", SqlDbType.VarChar, 8000, strEmpId)
                    AddParameter("@dt_Start", SqlDbType.DateTime, 16, dt_Start)
                    AddParameter("@dt_End", SqlDbType.DateTime, 16, dt_End)
                    AddParameter("@session_id", SqlDbType.Int, 32, intSessionId)
                ElseIf strMasterTag.ToUpper = "STU_ATTENDANCE" Then
                    ' This call passes both dates as typed parameters, so neither the client
                    ' culture nor the server's date-order setting changes how they are read.
                    SQL = "exec [SP_Stu_Attendance_Matrix] @strEmpId, @dt_Start, @dt_End"
                    InitializeCommand(strDbType)
                    AddParameter("@strEmpId", SqlDbType.VarChar, 8000, strEmpId)
                    AddParameter("@dt_Start", SqlDbType.DateTime, 16, dt_Start)
                    AddParameter("@dt_End", SqlDbType.DateTime, 16, dt_End)
                ElseIf strMasterTag.ToUpper = "STU_ATTENDANCE_ADD" Then
                    ' Here intRepType carries the session number, and the employee string goes as
                    ' NVarChar rather than VarChar.
                    SQL = "exec [sp_StuAttendance_Matrix_add] @dt_Start,@dt_End,@strEmpId,@session"
                    InitializeCommand(strDbType)
                    AddParameter("@dt_Start", SqlDbType.DateTime, 16, dt_Start)
                    AddParameter("@dt_End", SqlDbType.DateTime, 16, dt_End)
                    AddParameter("@strEmpId", SqlDbType.NVarChar, 100, strEmpId)
                    AddParameter("@session", SqlDbType.Int, 32, intRepType)

                ElseIf strMasterTag.ToUpper = "SMS_EMAIL_LOG_DET" Then
                    ' strEmpId carries a user type in this tag, and the session comes from
                    ' intSessionId rather than intRepType.
                    SQL = "exec [sp_GetSMSEmail_Log_Det] @dt_Start,@dt_End,@user_type,@session"
                    InitializeCommand(strDbType)
                    AddParameter("@dt_Start", SqlDbType.DateTime, 16, dt_Start)
                    AddParameter("@dt_End", SqlDbType.DateTime, 16, dt_End)
                    AddParameter("@user_type", SqlDbType.NVarChar, 100, strEmpId)
                    AddParameter("@session", SqlDbType.Int, 32, intSessionId)
                ElseIf strMasterTag.ToUpper = "STUDENT_INOUT" Then
                    ' Both strEmpId and strBatchId are sent as Xml parameters, so the server
                    ' parses each of them as XML.
                    SQL = "exec [MySP_InOutBatchWise] @xmlemp_id,@dt_Start,@dt_end,@xmlbatch_id"
                    InitializeCommand(strDbType)
                    AddParameter("@xmlemp_id", SqlDbType.Xml, 0, strEmpId)
                    AddParameter("@dt_Start", SqlDbType.DateTime, 16, dt_Start)
                    AddParameter("@dt_end", SqlDbType.DateTime, 16, dt_End)
                    AddParameter("@xmlbatch_id", SqlDbType.Xml, 0, strBatchId)
                ElseIf strMasterTag.ToUpper = "STUDENT_WISEINOUT" Then
                    ' Takes the same four inputs as STUDENT_INOUT but feeds the batch-wise
                    ' attendance procedure.
                    SQL = "exec [MySP_AttBatchWise] @xmlemp_id,@dt_Start,@dt_end,@xmlbatch_id"
                    InitializeCommand(strDbType)
                    AddParameter("@xmlemp_id", SqlDbType.Xml, 0, strEmpId)
                    AddParameter("@dt_Start", SqlDbType.DateTime, 16, dt_Start)
                    AddParameter("@dt_end", SqlDbType.DateTime, 16, dt_End)
                    AddParameter("@xmlbatch_id", SqlDbType.Xml, 0, strBatchId)
                ElseIf strMasterTag.ToUpper = "GETBATCH" Then
                    ' The text is the bare procedure name with no exec keyword or placeholders,
                    ' unlike the branches above; only the two dates are added.
                    SQL = "sp_GetBatch"
                    InitializeCommand(strDbType)
                    AddParameter("@dt_start", SqlDbType.DateTime, 16, dt_Start)
                    AddParameter("@dt_end", SqlDbType.DateTime, 16, dt_End)
                ElseIf strMasterTag.ToUpper = "ESPALIER" Then
                    ' The employee string comes first in this procedure's argument list, ahead of
                    ' the two dates.
                    SQL = "exec mysp_espalier @strEmpId,@dt_Start,@dt_End"
                    InitializeCommand(strDbType)
                    AddParameter("@strEmpId", SqlDbType.VarChar, 8000, strEmpId)
                    AddParameter("@dt_Start", SqlDbType.DateTime, 16, dt_Start)
                    AddParameter("@dt_End", SqlDbType.DateTime, 16, dt_End)
                End If


            ElseIf strDbType.ToUpper = "ACCESS" Then

                ' Access branches either hand off to a helper that is given strConstring and
                ' returns its own DataSet, or build Access SQL or exec text for FillDataSet below.
                If strMasterTag.ToUpper = "ATTENDANCE_PROCESS_ALL" Or strMasterTag.ToUpper = "ATTENDANCE_PROCESS" Then

                    If strMasterTag.ToUpper = "ATTENDANCE_PROCESS_ALL" Then

                        ' Returning here skips FillDataSet; the True argument and strDbType are
                        ' passed to the helper as they are.
                        ds_AttendanceInfo = Attendance_Process_All(strConstring, strEmpId, dt_Start, dt_End, True, strDbType)  'for stored procedure

                        Return ds_AttendanceInfo
                    ElseIf strMasterTag.ToUpper = "ATTENDANCE_PROCESS" Then
                        ' ATTENDANCE_PROCESS under Access keeps the SQL Server exec text and
                        ' SqlDbType parameters of the branch above.
                        SQL = "exec Attendance_Process  @dt_Start,@dt_End,@strEmpId"
                    End If

                    InitializeCommand(strDbType)
                    AddParameter("@strEmpId", SqlDbType.VarChar, 8000, strEmpId)
                    AddParameter("@dt_Start", SqlDbType.DateTime, 16, dt_Start)
                    AddParameter("@dt_End", SqlDbType.DateTime, 16, dt_End)


                ElseIf strMasterTag.ToUpper = "EMPPUNCHDTL" Then

                    ' The helper also receives intRepType and strDbType, and the dt_End it gets is
                    ' the already widened one.
                    ds_AttendanceInfo = EMPPUNCHDTL_Attendance(strConstring, strEmpId, dt_Start, dt_End, intRepType, strDbType)

                    Return ds_AttendanceInfo

                ElseIf strMasterTag.ToUpper = "PUNCH_DAILY" Then

                    ds_AttendanceInfo = Attendance_Log_Daily_Attendance(strConstring, strEmpId, dt_Start, dt_End, intRepType, strDbType)

                    Return ds_AttendanceInfo

                ElseIf strMasterTag.ToUpper = "GET_EMPWORKING" Then
                    ' As in the SQL Server branch, only the month and year of dt_Start are used.
                    Current_Month = CInt(dt_Start.Month)
                    Current_Year = CInt(dt_Start.Year)
                    ' Month and year are spliced in as integer text, and strEmpId is the name of a
                    ' table whose emp_id column limits the employees, bracketed by
                    ' QuoteAccessName. Overtime and worked minutes become h:mm text: 125 minutes
                    ' gives 125\60 = 2 and 125 Mod 60 = 5, formatted as 2:05, and a null total
                    ' gives 0:00.
                    SQL = "select  a.month_date as att_month,a.employee_id as emp_id,clng(b.card_no) as card_number,iif(isnull(b.employee_code),'',b.employee_code) as [Employee Code],iif(isnull(b.employee_fname),'',trim(b.employee_fname)) & ' ' & iif(isnull(b.employee_lname),'',trim(b.employee_lname)) as [Employee Name],a.tot_absent as total_absent,tot_present as total_present,tot_leave as total_leave,tot_holiday as total_holiday,tot_att_days as total_days,tot_weeklyoff as total_weeklyoff,(iif(isnull(a.tot_ot),0,a.tot_ot)\60 & ':'  & Format(iif(isnull(a.tot_ot),0,a.tot_ot) Mod 60,'00'))   as total_ot,(iif(isnull(a.tot_minute),0,a.tot_minute)\60 & ':'  & Format(iif(isnull(a.tot_minute),0,a.tot_minute) Mod 60,'00'))   as total_minute,total_od,iif(isnumeric(trim(b.employee_code))=True, right(String(49,'0') + Employee_Code,49),trim(b.employee_code))   as Row_num  " _
                    & "  from ( emp_working_tra a inner join employees b on (a.employee_id=b.employee_id and month(a.month_date)= " & Current_Month.ToString & " and year(month_date)= " & Current_Year.ToString & " ))" _
                    & " inner join  " & QuoteAccessName(strEmpId) & " c on " _
                    & " a.employee_id=c.emp_id " _
                     & " order by iif(isnumeric(trim(b.employee_code))=True, right(String(49,'0') + Employee_Code,49),trim(b.employee_code)) "
                    ' No parameters are added because every value this query needs is already in
                    ' the text.
                    InitializeCommand(strDbType)
                ElseIf strMasterTag.ToUpper = "MONTH_CHANGE_PROCESS" Then

                    ' Only dt_Start and the employee string go to the helper, matching the inputs
                    ' of the SQL Server procedure.
                    ds_AttendanceInfo = Insert_All_AttendanceMaster_Process(strConstring, dt_Start, strEmpId, strDbType)

                    Return ds_AttendanceInfo

                ElseIf strMasterTag.ToUpper = "EMPPUNCH" Then

                    ' intCurrent_User from object state is handed to the helper along with the
                    ' dates, rep type and strDbType.
                    ds_AttendanceInfo = Filter_Employee_Punch(strConstring, intCurrent_User, dt_Start, dt_End, intRepType, strDbType)

                    Return ds_AttendanceInfo

                ElseIf strMasterTag.ToUpper = "ROSTER_DETAILS" Then
                    ' Only rep types 1 and 2 go to a helper, which receives strEmpId through CInt;
                    ' CInt throws on text that is not a number, where Val elsewhere would give 0.
                    If intRepType = 1 Or intRepType = 2 Then

                        ds_AttendanceInfo = sp_TmpGetWeeklyorDailyRosterDetails(strConstring, CInt(strEmpId), intRepType, strDbType)

                        Return ds_AttendanceInfo
                    Else
                        ' Other rep types fall back to the SQL Server exec text and SqlDbType
                        ' parameters used in the branch above.
                        SQL = "exec [sp_GetMonthlyRosterDetails] @intMasterId"
                        InitializeCommand(strDbType)
                        AddParameter("@intMasterId", SqlDbType.Int, 32, Val(strEmpId))
                        AddParameter("@dt_Start", SqlDbType.DateTime, 16, dt_Start)
                        AddParameter("@dt_End", SqlDbType.DateTime, 16, dt_End)
                        AddParameter("@intRepType", SqlDbType.Int, 32, intRepType)
                    End If
                ElseIf strMasterTag.ToUpper = "ATTENDANCE_PROCESS_DAILY" Then
                    ' Text and parameters are identical to the SQL Server branch for this tag.
                    SQL = "exec Attendance_Process_Daily  @dt_Start,@dt_End,@strEmpId"
                    InitializeCommand(strDbType)
                    AddParameter("@strEmpId", SqlDbType.VarChar, 8000, strEmpId)
                    AddParameter("@dt_Start", SqlDbType.DateTime, 16, dt_Start)
                    AddParameter("@dt_End", SqlDbType.DateTime, 16, dt_End)

                ElseIf strMasterTag.ToUpper = "USERPERMISSION" Then

                    ' strEmpId names which master list to show. Each query unions the entries
                    ' already granted to @userid under @Tag_type, flagged chk 1, with the
                    ' remaining entries, flagged chk 0, so every entry comes back with a flag.
                    If strEmpId.ToUpper() = "COMPANY" Then

                        SQL = "select 1 as chk , b.master_id as id,trim(a.company_nm) as company_nm " _
                                 & " from company_detail a left  join user_app_permission b " _
                                 & " on a.id=b.master_id where b.userid=@userid and master_tag=@Tag_type union all  " _
                                 & " select 0 as chk, a.id,a.company_nm from company_detail a where a.id not in(select master_id from user_app_permission where userid=@userid and master_tag=@Tag_type)  "

                    ElseIf strEmpId.ToUpper() = "DEPARTMENT" Or strEmpId.ToUpper() = "DESIGNATION" Then

                        ' Department and designation share emp_common_master and are told apart by
                        ' tag_type, which is compared with the same @Tag_type value as master_tag.
                        SQL = "select 1 as chk ,b.master_id as id,trim(a.name) as name from emp_common_master a left join user_app_permission b on a.id=b.master_id where b.userid=@userid and a.tag_type= @Tag_type and b.master_tag=@Tag_type " _
                         & " union all" _
                         & " select 0 as chk,a.id,trim(a.name) as name from emp_common_master a where  a.id not in(select master_id from user_app_permission where userid=@userid and master_tag=@Tag_type) and tag_type=@Tag_type"

                    ElseIf strEmpId = "BRANCH" Then

                        ' The test above compares strEmpId without ToUpper, so only the exact
                        ' upper-case BRANCH selects this branch_master query.
                        SQL = "select 1 as chk ,b.master_id as id,trim(a.name) as name from branch_master a left  join user_app_permission b on a.id=b.master_id where b.userid=@userid and b.master_tag=@Tag_type union all select 0 as chk,a.id,trim(a.name) as name from branch_master a where  a.id not in(select master_id from user_app_permission where userid=@userid and master_tag=@Tag_type) "


                    ElseIf strEmpId.ToUpper() = "CATEGORY" Then

                        ' distinct collapses repeated chk, id and name rows within each half of
                        ' the union.
                        SQL = "select distinct 1 as chk, a.id,trim(a.name) as name from category_master_tra a left  join " _
                            & "user_app_permission b on b.master_id=a.id where b.userid=@userid and master_tag=@Tag_type " _
                                & " union all" _
                                & " select distinct 0 as chk, a.id,trim(a.name) as name from category_master_tra a where a.id not in(select master_id from user_app_permission where userid=@userid and master_tag=@Tag_type ) "

                    ElseIf strEmpId.ToUpper() = "USER" Then
                        ' USER returns just the login row for @userid, always flagged 1.
                        SQL = "select 1 as chk , id,trim(login_name) as name from Login_info where id=@userid "

                    End If

                    ' Both parameters are added after whichever text was chosen, with intRepType
                    ' as the user id and strEmpId as the tag type, as in the SQL Server branch.
                    InitializeCommand(strDbType)
                    AddParameter("@userid", OleDbType.Integer, 32, intRepType)
                    AddParameter("@Tag_type", OleDbType.Char, 8000, strEmpId)

                ElseIf strMasterTag.ToUpper = "RAWPUNCH" Then
                    ' Punches are kept when their receive date, converted with cdate, lies between
                    ' the two bounds inclusive, and are ordered by that date; a null tran_id is
                    ' returned as 0.
                    SQL = "select a.Punch_month,a.Emp_id,trim(a.Card_Number) as Card_Number,a.Att_PunchDownDate,a.Att_PunchRecDate,trim(a.Dev_Id) as Dev_id,trim(a.Dev_Location) as Dev_Location ,trim(a.Dev_Direction) as Dev_Direction ,a.Punch_RawDate,a.Dev_Verify,a.Punch_Tag,a.Aprved_Tag,a.Apl_userid,a.comp_id,a.Punch_Img,a.remarks,iif(isnull(a.tran_id),0,a.tran_id) as tran_id,b.shift_id from Tran_DeviceAttRec a inner join employees b on a.emp_id=b.employee_id where a.Emp_id=@Emp_Id and cdate(a.Att_PunchRecDate) between cdate(@dt_start) and cdate(@dt_end) order by a.Att_PunchRecDate"
                    InitializeCommand(strDbType)
                    AddParameter("@strEmpId", OleDbType.Char, 8000, strEmpId)
                    AddParameter("@dt_Start", OleDbType.Date, 16, dt_Start)
                    AddParameter("@dt_End", OleDbType.Date, 16, dt_End)

                ElseIf strMasterTag.ToUpper = "IMPDEVEMP" Then

                    ' IMPDEVEMP is handled only in the Access branch, and its helper receives just
                    ' the connection string, the employee string and strDbType.
                    ds_AttendanceInfo = SP_ImpDevEmployee(strConstring, strEmpId, strDbType)

                    Return ds_AttendanceInfo
                ElseIf strMasterTag.ToUpper = "EMP_INFO" Then

                    ' Access accepts only one join per parenthesised pair, hence the run of
                    ' opening parentheses before the first table. Inner joins to branch,
                    ' department, designation and category drop employees missing any of those;
                    ' the left joins keep them. Row_num pads numeric codes to 49 characters with
                    ' leading zeros, so 7 sorts before 12 as text, while non-numeric codes sort as
                    ' trimmed text.
                    SQL = "select  distinct  trim(a.employee_code) as  [Employee Code],clng(a.card_no) as  [Card No], " _
                                    & "(trim(a.employee_fname)  & ' ' & iif(isnull(a.employee_lname),' ',trim(a.employee_lname))) as  [Employee Name], " _
                                    & "iif(isnull(a.father_fname),' ',trim(a.father_fname)) & ' ' & iif(isnull(a.father_lname),' ',trim(a.father_lname)) as  [Father Name], " _
                                    & "trim(b.name) as  [Branch],trim(c.name) as  [Department], trim(d.name) as  [Designation], trim(f.name)  as [Category], " _
                                    & "Format(a.birth_date,'Short Date')  as [Birth Date], Format(a.join_date,'Short Date') as  [Joining Date], trim(a.gender) as [Gender], " _
                                    & "iif(isnull(a.employment_type),' ',trim(a.employment_type))  as [Employment Type],Format(a.left_date,'dd/MM/yyyy') as  [Left Date],format(a.confirm_date,'dd/MM/yyyy') as [Confirm Date],format(a.resig_date,'dd/MM/yyyy') as [Resign Date], format(a.retire_date,'dd/MM/yyyy') as [Retire Date],(trim(a.monther_fname)  & ' ' & iif(isnull(a.monther_lname),' ',trim(a.monther_lname))) as  [Mother Name], (iif(isnull(a.res_address1),'',trim(a.res_address1)) + ' ' + iif(isnull(a.res_address2),'',trim(a.res_address2)) ) as [Residetial Address],iif(isnull(a.res_pincode),'',trim(a.res_pincode)) as [Res Pincode],(iif(isnull(a.per_address1),'',trim(a.per_address1)) + ' ' + iif(isnull(a.per_address2),'',trim(a.per_address2)) ) as [Permanent Address] ,iif(isnull(a.per_pincode),'',trim(a.per_pincode)) as [Permanent Pincode], " _
                                    & "iif(isnull(a.res_phone_no),'',trim(a.res_phone_no)) as [Phone No], iif(isnull(a.res_mobile_no),'',trim(a.res_mobile_no)) as [Mobile No], " _
                                    & "iif(isnull(a.email),'',trim(a.email)) as Email, iif(isnull(a.extension_no),'',trim(a.extension_no)) as [Extension No],iif(isnull(a.physical_status),'',trim(a.physical_status)) as [Physical Status], iif(isnull(a.marital_status),'',trim(a.marital_status))  as [Marital Status],iif(isnull(m.name),'',trim(m.name)) as [Blood Group], " _
                                    & "iif(isnull(n.name),'',trim(n.name)) as [Nationality], iif(isnull(o.name),'',trim(o.name)) as [Religion], iif(isnull(p.name),'',trim(p.name)) as [Social Status], iif(isnull(a.bank_account),'',trim(a.bank_account)) as [Bank Account No], iif(isnull(a.bank_name),'',trim(a.bank_name)) as [Bank Name],iif(isnull(a.bank_branch_name),'',trim(a.bank_branch_name)) as [Bank Branch Name], iif(isnull(a.code_ifsc),'',trim(a.code_ifsc)) as [IFSC Code], a.marriage_date as [Marriage Date] , iif(isnull(a.emergency_no),'',trim(a.emergency_no)) as [Emergency No], (trim(a.spouse_fname)  & ' ' & iif(isnull(a.spouse_lname),' ',trim(a.spouse_lname))) as [Spouse Name],iif(isnull(q.company_nm),'',trim(q.company_nm)) as [Company Name],iif(isnull(r.name),'',trim(r.name)) as [Shift Group],iif(isnull(s.group_name),'',trim(s.group_name)) as [Holiday Group],iif(isnull(t.group_name),'',trim(t.group_name)) as [Leave Group],iif(isnull(v.name),'',trim(v.name)) as [Shift Name],iif(isnumeric(trim(a.employee_code))=True, right(String(49,'0') + Employee_Code,49),trim(a.employee_code))   as Row_num  " _
                                    & "From((((((((((((((( ((((( " + QuoteAccessName(strEmpId) + " x inner join   " _
                                    & " employees  a on a.employee_id=x.emp_id) " _
                                    & " inner join branch_master   b on   a.branch_id = b.id ) " _
                                    & "inner join emp_common_master   c on  (a.department_id = c.id and c.tag_type = 'department' ))  " _
                                    & "inner join emp_common_master   d  on  (a.designation_id = d.id and d.tag_type='designation') ) " _
                                    & "inner join  category_master_tra   f  on  a.category_id=f.id) " _
                                    & "left  join country_state_city g on (a.res_city_id=g.id and g.tag_type='city')) " _
                                    & "left  join country_state_city h on (a.res_state_id=h.id and h.tag_type='state')) " _
                                    & "left  join country_state_city i on (a.res_country_id=i.id and i.tag_type='country'))" _
                                    & "left  join country_state_city j on (a.per_city_id=j.id and j.tag_type='city')) " _
                                    & "left  join country_state_city k on (a.per_state_id=k.id and k.tag_type='state')) " _
                                    & "left  join country_state_city l on (a.per_country_id=l.id and l.tag_type='country')) " _
                                    & "left  join emp_common_master m on (a.bloodgroup=m.id and m.tag_type='bloodgroup')) " _
                                    & "left  join emp_common_master n on (a.nationality=n.id and n.tag_type='nationality')) " _
                                    & "left  join emp_common_master o on (a.religion=o.id and o.tag_type='religion')) " _
                                    & "left  join emp_common_master p on (a.social_status=p.id and p.tag_type='socialstatus')) " _
                                    & "left  join company_detail q on a.comp_id=q.id) " _
                                    & "left  join emp_common_master r on (a.shift_groupid=r.id and r.tag_type='SHIFTGROUP')) " _
                                    & "left  join holidaygroup_master s on a.holiday_group=s.id ) " _
                                    & "left  join leavegroup_master t on a.leave_group=t.id) " _
                                    & "left outer join shift_master v on a.shift_id=v.id ) " _
                                    & " Order By  iif(isnumeric(trim(a.employee_code))=True, right(String(49,'0') + Employee_Code,49),trim(a.employee_code))   asc"

                    ' The query needs no parameters, because the employee scope comes from the
                    ' bracketed table name.
                    InitializeCommand(strDbType)
                ElseIf strMasterTag.ToUpper = "ESPALIER" Then
                    ' The literal ACCESS is passed rather than strDbType, so the helper sees upper
                    ' case whatever case the caller used.
                    ds_AttendanceInfo = mysp_espalier(strConstring, strEmpId, dt_Start, dt_End, "ACCESS")
                    Return ds_AttendanceInfo
                End If


            Else

                ' Every strDbType other than SQL or ACCESS lands here and binds Oracle parameter
                ' types; most branches return rows through a RefCursor output parameter.
                If strMasterTag.ToUpper = "ATTENDANCE_PROCESS_ALL" Or strMasterTag.ToUpper = "ATTENDANCE_PROCESS" Then

                    If strMasterTag.ToUpper = "ATTENDANCE_PROCESS_ALL" Then
                        ' The ALL tag names only the procedure, while ATTENDANCE_PROCESS keeps its
                        ' placeholders in the text; both get the same four parameters below.
                        SQL = "Sp_Attendance_Process_All"
                    ElseIf strMasterTag.ToUpper = "ATTENDANCE_PROCESS" Then
                        SQL = "Attendance_Process  @dt_Start,@dt_End,@strEmpId"
                    End If

                    InitializeCommand(strDbType)

                    ' Oracle dates go out as unpadded day-month-year text with no time part: day 5
                    ' of month 3 gives "5-3-" followed by the year. Because the time is dropped,
                    ' the time added to dt_End above never reaches these procedures.
                    strmonth1 = dt_Start.Day.ToString & "-" & dt_Start.Month.ToString & "-" & dt_Start.Year.ToString & ""
                    start_date1 = strmonth1

                    strmonth2 = dt_End.Day.ToString & "-" & dt_End.Month.ToString & "-" & dt_End.Year.ToString & ""

                    end_date1 = strmonth2

                    AddParameter(":dt_Start", OracleClient.OracleDbType.Date, 16, start_date1, ParameterDirection.Input)
                    AddParameter(":dt_End", OracleClient.OracleDbType.Date, 16, end_date1, ParameterDirection.Input)
                    AddParameter(":strEmpId", OracleClient.OracleDbType.Varchar2, 30, strEmpId, ParameterDirection.Input)
                    ' strCur is the output cursor, so it carries a type and a direction but no
                    ' size or value.
                    AddParameter(":strCur", OracleClient.OracleDbType.RefCursor, ParameterDirection.Output)
                ElseIf strMasterTag.ToUpper = "EMPPUNCHDTL" Then


                    ' Val and CInt turn the id into an integer, as in the SQL Server branch, and
                    ' the result is bound as Int32.
                    sql_emp_id = CInt(Val(strEmpId))
                    SQL = "sp_AttendanceLog"
                    InitializeCommand(strDbType)

                    strmonth1 = dt_Start.Day.ToString & "-" & dt_Start.Month.ToString & "-" & dt_Start.Year.ToString

                    strPunchStart = strmonth1

                    strmonth2 = dt_End.Day.ToString & "-" & dt_End.Month.ToString & "-" & dt_End.Year.ToString

                    strPunchEnd = strmonth2

                    AddParameter("strStart", OracleClient.OracleDbType.Date, 16, strPunchStart, ParameterDirection.Input)
                    AddParameter("strEnd", OracleClient.OracleDbType.Date, 16, strPunchEnd, ParameterDirection.Input)
                    AddParameter("intEmpId", OracleClient.OracleDbType.Int32, 32, sql_emp_id, ParameterDirection.Input)
                    AddParameter("strCur", OracleClient.OracleDbType.RefCursor, ParameterDirection.Output)

                ElseIf strMasterTag.ToUpper = "RAWPUNCH" Then

                    ' Same conversion as EMPPUNCHDTL, kept in its own local.
                    sql_re_emp_id = CInt(Val(strEmpId))

                    SQL = "Attendance_RawPunch"
                    InitializeCommand(strDbType)

                    strmonth1 = dt_Start.Day.ToString & "-" & dt_Start.Month.ToString & "-" & dt_Start.Year.ToString

                    strRawStart = strmonth1

                    strmonth2 = dt_End.Day.ToString & "-" & dt_End.Month.ToString & "-" & dt_End.Year.ToString

                    strRawEnd = strmonth2

                    AddParameter("strStart", OracleClient.OracleDbType.Date, 16, strRawStart, ParameterDirection.Input)
                    AddParameter("strEnd", OracleClient.OracleDbType.Date, 16, strRawEnd, ParameterDirection.Input)
                    AddParameter("intEmpId", OracleClient.OracleDbType.Int32, 32, sql_re_emp_id, ParameterDirection.Input)
                    AddParameter("strCur", OracleClient.OracleDbType.RefCursor, ParameterDirection.Output)

                ElseIf strMasterTag.ToUpper = "PUNCH_DAILY" Then

                    ' SQL is set before the date text is built, and InitializeCommand still comes
                    ' before the first AddParameter.
                    SQL = "Attendance_Log_Daily"

                    strmonth1 = dt_Start.Day.ToString & "-" & dt_Start.Month.ToString & "-" & dt_Start.Year.ToString

                    strPunchStart = strmonth1

                    strmonth2 = dt_End.Day.ToString & "-" & dt_End.Month.ToString & "-" & dt_End.Year.ToString

                    strPunchEnd = strmonth2

                    InitializeCommand(strDbType)
                    AddParameter(":intRepType", OracleClient.OracleDbType.Int32, 32, intRepType, ParameterDirection.Input)
                    AddParameter(":strStart", OracleClient.OracleDbType.Date, 16, strPunchStart, ParameterDirection.Input)
                    AddParameter(":strEnd", OracleClient.OracleDbType.Date, 16, strPunchEnd, ParameterDirection.Input)
                    AddParameter(":strEmpId", OracleClient.OracleDbType.Varchar2, 30, strEmpId, ParameterDirection.Input)
                    AddParameter(":strCur", OracleClient.OracleDbType.RefCursor, ParameterDirection.Output)
                ElseIf strMasterTag.ToUpper = "GET_EMPWORKING" Then

                    ' Month and year come from dt_Start only, as in the other two database
                    ' branches.
                    Current_Month = CInt(dt_Start.Month)
                    Current_Year = CInt(dt_Start.Year)

                    SQL = "Get_Emp_working_tra"
                    InitializeCommand(strDbType)
                    AddParameter("@intMonth", OracleClient.OracleDbType.Int32, 32, Current_Month, ParameterDirection.Input)
                    AddParameter("@intYear", OracleClient.OracleDbType.Int32, 32, Current_Year, ParameterDirection.Input)
                    AddParameter("@strEmpId", OracleClient.OracleDbType.Varchar2, 30, strEmpId, ParameterDirection.Input)
                    AddParameter("@strCur", OracleClient.OracleDbType.RefCursor, ParameterDirection.Output)

                ElseIf strMasterTag.ToUpper = "MONTH_CHANGE_PROCESS" Then
                    SQL = "Insert_All_AttendanceMaster"
                    InitializeCommand(strDbType)

                    ' Only the start date is formatted here, and unlike the neighbouring branches
                    ' no RefCursor output is added.
                    strProcess = dt_Start.Day.ToString & "-" & dt_Start.Month.ToString & "-" & dt_Start.Year.ToString & ""

                    AddParameter("@strStart", OracleClient.OracleDbType.Date, 16, strProcess, ParameterDirection.Input)
                    AddParameter("@strEmpId", OracleClient.OracleDbType.Varchar2, 30, strEmpId, ParameterDirection.Input)

                ElseIf strMasterTag.ToUpper = "EMPPUNCH" Then

                    strmonth1 = dt_Start.Day.ToString & "-" & dt_Start.Month.ToString & "-" & dt_Start.Year.ToString

                    strPunchStart = strmonth1

                    strmonth2 = dt_End.Day.ToString & "-" & dt_End.Month.ToString & "-" & dt_End.Year.ToString

                    strPunchEnd = strmonth2

                    SQL = "Filter_Employee_Punch"
                    InitializeCommand(strDbType)

                    ' intCurrent_User again comes from object state rather than from the method's
                    ' arguments.
                    AddParameter(":intRepType", OracleClient.OracleDbType.Int32, 32, intRepType, ParameterDirection.Input)
                    AddParameter(":strStart", OracleClient.OracleDbType.Date, 16, strPunchStart, ParameterDirection.Input)
                    AddParameter(":strEnd", OracleClient.OracleDbType.Date, 16, strPunchEnd, ParameterDirection.Input)
                    AddParameter(":intCurrent_User", OracleClient.OracleDbType.Int32, 16, intCurrent_User, ParameterDirection.Input)
                    AddParameter(":strCur", OracleClient.OracleDbType.RefCursor, ParameterDirection.Output)

                ElseIf strMasterTag.ToUpper = "ROSTER_DETAILS" Then

                    ' Only rep types 1 and 2 assign a procedure name in this branch.
                    If intRepType = 1 Or intRepType = 2 Then
                        SQL = "sp_WeeklyorDailyRsterDtails"
                    End If

                    InitializeCommand(strDbType)
                    ' The Double returned by Val is bound as Int32 for the master id.
                    AddParameter(":intMasterId", OracleClient.OracleDbType.Int32, 32, Val(strEmpId), ParameterDirection.Input)
                    AddParameter(":intRepType", OracleClient.OracleDbType.Int32, 32, intRepType, ParameterDirection.Input)
                    AddParameter(":strCur", OracleClient.OracleDbType.RefCursor, ParameterDirection.Output)

                ElseIf strMasterTag.ToUpper = "ATTENDANCE_PROCESS_DAILY" Then
                    SQL = "exec Attendance_Process_Daily"
                    InitializeCommand(strDbType)
                    AddParameter("@strEmpId", SqlDbType.VarChar, 8000, strEmpId)
                    AddParameter("@dt_Start", SqlDbType.DateTime, 16, dt_Start)
                    AddParameter("@dt_End", SqlDbType.DateTime, 16, dt_End)
                ElseIf strMasterTag.ToUpper = "USERPERMISSION" Then
                    SQL = "spp_FillPermissionOnEditMode"
                    InitializeCommand(strDbType)
                    ' As elsewhere, intRepType is the user id and strEmpId is the tag type, here
                    ' bound as Varchar2.
                    AddParameter(":intRepType", OracleClient.OracleDbType.Int32, 32, intRepType, ParameterDirection.Input)
                    AddParameter(":Tag_type", OracleClient.OracleDbType.Varchar2, 8000, strEmpId, ParameterDirection.Input)
                    AddParameter(":strCur", OracleClient.OracleDbType.RefCursor, ParameterDirection.Output)
                ElseIf strMasterTag.ToUpper = "EMP_INFO" Then
                    SQL = "SP_GetEmployee_Info"
                    InitializeCommand(strDbType)
                    ' The employee string goes in as a Varchar2 of 100, and the cursor returns the
                    ' result rows.
                    AddParameter(":strEmpId", OracleClient.OracleDbType.Varchar2, 100, strEmpId, ParameterDirection.Input)
                    AddParameter(":strCur", OracleClient.OracleDbType.RefCursor, ParameterDirection.Output)
                End If

            End If

            ' Every branch that does not return early ends here, and FillDataSet is asked to fill
            ' a table named Attendance_info in the DataSet created at the top, using the command
            ' prepared above.
            FillDataSet(ds_AttendanceInfo, "Attendance_info", strDbType)

            Return ds_AttendanceInfo

        Catch ex As Exception
            ' Callers get a plain Exception with the caught message. Its inner exception is the
            ' caught exception's own InnerException, not the caught exception itself, so the
            ' original exception type does not appear in the chain.
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    ''' <summary>
    ''' Returns strName wrapped in square brackets, the Access quoting for identifiers, so a table
    ''' name such as tmp emp becomes [tmp emp] and may contain spaces. The builder is used only for
    ''' quoting and is disposed by Using, and the method is Shared because it reads no instance
    ''' state.
    ''' </summary>
    Private Shared Function QuoteAccessName(ByVal strName As String) As String
        Using builder As New OleDbCommandBuilder()
            builder.QuotePrefix = "["
            builder.QuoteSuffix = "]"
            Return builder.QuoteIdentifier(strName)
        End Using
    End Function

#End Region

End Class
