' Runs punch, leave and attendance maintenance jobs against one of three database kinds and
' reports whether the job succeeded. DML_Punch reads the strMasterTag member to pick the job, then
' either builds a command in SQL and the class parameter list or calls a DalModuleFunction helper
' directly. Callers must set strMasterTag before calling. The date range is widened first, so
' every branch sees the same start and end values.
Imports Oracle.DataAccess.Client

Partial Public Class DalCommonMaster
    Inherits DALBase

    ''' <summary>
    ''' Returns True for tags with no work to do, the helper's result on the ACCESS path, and
    ''' otherwise the result of ExecuteStoredProcedure. strEmpId holds either a single numeric id or
    ''' free text, depending on the tag.
    ''' </summary>
    Public Function DML_Punch(ByVal strEmpId As String, ByVal dt_Start As Date, ByVal dt_End As Date, Optional ByVal strDbType As String = "SQL", Optional ByVal intGrpId As Integer = 0) As Boolean
        Dim sdt_Start As String
        Dim sdt_End As String
        Try
            ' Any time part of dt_Start is dropped, so the start is midnight of that day.
            dt_Start = dt_Start.Date
            ' dt_End keeps its own time, and 23 hours and 59 minutes are added to it. A midnight
            ' end date becomes 23:59:00 of that day, so that day is included in the range.
            dt_End = dt_End.AddHours(23)
            dt_End = dt_End.AddMinutes(59)
            dt_End = dt_End.AddSeconds(0)
            ' strDbType is upper-cased before comparison, so "sql" and "Sql" both match. Any value
            ' other than SQL or ACCESS goes to the final branch, which builds Oracle-typed
            ' parameters.
            If strDbType.ToUpper = "SQL" Then
                ' A tag that matches no branch leaves SQL as it was and falls through to
                ' ExecuteStoredProcedure.
                If Me.strMasterTag.ToUpper = "DELETE_DUPLICATE_PUNCH" Then
                    ' strEmpId is placed inside a quoted literal, so each single quote in it is
                    ' doubled to keep the literal closed. The numeric first argument is 0 and the
                    ' text goes in the fourth argument.
                    SQL = "exec SP_Delete_Duplicate_Punch 0, '" & dt_Start.ToString("MM/dd/yyyy HH:mm") & "','" & dt_End.ToString("MM/dd/yyyy HH:mm") & "','" & strEmpId.Replace("'", "''") & "'"
                    Me.InitializeCommand("SQL")
                ElseIf Me.strMasterTag.ToUpper = "DELETE_DUPLICATE_PUNCH_EMPWISE" Then
                    ' This variant puts the id into the numeric first argument, and the fourth
                    ' argument is an empty literal. Convert.ToInt64 throws on non-numeric text,
                    ' which ends up in the Catch block.
                    SQL = "exec SP_Delete_Duplicate_Punch " & Convert.ToInt64(strEmpId).ToString & ",'" & dt_Start.ToString("MM/dd/yyyy HH:mm") & "','" & dt_End.ToString("MM/dd/yyyy HH:mm") & "',''"
                    Me.InitializeCommand("SQL")
                ElseIf Me.strMasterTag.ToUpper = "DROP_EMP_SELECTED" Then
                    SQL = "exec sp_Drop_Emp_Selected_Random"
                    Me.InitializeCommand("SQL")
                ElseIf Me.strMasterTag.ToUpper = "LEAVEPROCESS" Then
                    ' Only the date part of dt_Start is sent, because the format has no time.
                    SQL = "exec SP_LeaveCarryForward  " & Convert.ToInt64(strEmpId).ToString & ",'" & dt_Start.ToString("MM/dd/yyyy") & "' "
                    Me.InitializeCommand("SQL")
                ElseIf Me.strMasterTag.ToUpper = "LEAVEGROUP" Then
                    ' intGrpId defaults to 0 when the caller omits it, and it is concatenated as a
                    ' plain number.
                    SQL = "exec [SP_ApplyLeaveGroup] " & Convert.ToInt64(strEmpId).ToString & ", " & intGrpId & ",'" & dt_Start.ToString("MM/dd/yyyy") & "','" & dt_End.ToString("MM/dd/yyyy") & "' "
                    Me.InitializeCommand("SQL")
                ElseIf Me.strMasterTag.ToUpper = "ATTENDANCE_PROCESS_BYID" Then
                    ' No command is built, and the method reports success straight away.
                    Return True
                ElseIf Me.strMasterTag.ToUpper = "CALCULATE_STU_ATT" Then
                    ' The argument order differs from the duplicate-punch calls: both dates come
                    ' first and the id comes last. The id is converted with Convert.ToInt32 rather
                    ' than Int64.
                    SQL = "exec Attendance_Process_All_Stu_Adv '" & dt_Start.ToString("MM/dd/yyyy HH:mm") & "','" & dt_End.ToString("MM/dd/yyyy HH:mm") & "'," & Convert.ToInt32(strEmpId).ToString & ""
                    Me.InitializeCommand("SQL")
                ElseIf Me.strMasterTag.ToUpper = "PUNCH_FROM_TEXT" Then
                    ' Unlike the other SQL tags, this one sends bare procedure text with typed
                    ' DateTime parameters instead of an exec string.
                    SQL = "sp_ImportPunchFromText"
                    Me.InitializeCommand("SQL")
                    Me.AddParameter("@dt_Start", SqlDbType.DateTime, 16, dt_Start)
                    Me.AddParameter("@dt_End", SqlDbType.DateTime, 16, dt_End)
                ElseIf Me.strMasterTag.ToUpper = "DELETE_DUPLICATE_PUNCH_STU" Then
                    ' This is the student version of the duplicate-punch call, with the same
                    ' argument layout as the employee version above.
                    SQL = "exec SP_Delete_Duplicate_Punch_stu 0, '" & dt_Start.ToString("MM/dd/yyyy HH:mm") & "','" & dt_End.ToString("MM/dd/yyyy HH:mm") & "','" & strEmpId.Replace("'", "''") & "'"
                    Me.InitializeCommand("SQL")
                ElseIf Me.strMasterTag.ToUpper = "DELETE_DUPLICATE_PUNCH_STUWISE" Then
                    SQL = "exec SP_Delete_Duplicate_Punch_Stu " & Convert.ToInt64(strEmpId).ToString & ",'" & dt_Start.ToString("MM/dd/yyyy HH:mm") & "','" & dt_End.ToString("MM/dd/yyyy HH:mm") & "',''"
                    Me.InitializeCommand("SQL")
                End If
            ElseIf strDbType.ToUpper = "ACCESS" Then
                ' On ACCESS, both duplicate-punch tags finish at once and report success without
                ' touching the data.
                If Me.strMasterTag.ToUpper = "DELETE_DUPLICATE_PUNCH" Then
                    Return True
                ElseIf Me.strMasterTag.ToUpper = "DELETE_DUPLICATE_PUNCH_EMPWISE" Then
                    Return True
                ElseIf Me.strMasterTag.ToUpper = "DROP_EMP_SELECTED" Then
                    ' The ACCESS tags return the helper's Boolean directly, so
                    ' ExecuteStoredProcedure is never reached for them.
                    Return DalModuleFunction.Drop_Table(DalModuleFunction.strConstring)
                ElseIf Me.strMasterTag.ToUpper = "LEAVEPROCESS" Then
                    Return DalModuleFunction.SP_LeaveCarryForward(DalModuleFunction.strConstring, strEmpId, dt_Start, strDbType)
                ElseIf Me.strMasterTag.ToUpper = "LEAVEGROUP" Then
                    Return DalModuleFunction.SP_ApplyLeaveGroup(DalModuleFunction.strConstring, strEmpId, intGrpId, dt_Start.Date, dt_End.Date, strDbType)
                ElseIf Me.strMasterTag.ToUpper = "ATTENDANCE_PROCESS_BYID" Then
                    ' Only dt_Start's date is passed, so this helper works on a single day rather
                    ' than the range.
                    Return DalModuleFunction.Attendance_Process_ByTransaction(DalModuleFunction.strConstring, Convert.ToInt32(strEmpId), dt_Start.Date)
                End If
            Else
                ' The parts are joined without zero padding, so day 5, month 3 at midnight gives
                ' "5-3-yyyy 0:0:0" with the year in place of yyyy. This string, not a Date, is
                ' what the parameters below receive.
                sdt_Start = dt_Start.Day.ToString & "-" & dt_Start.Month.ToString & "-" & dt_Start.Year.ToString & " " & dt_Start.Hour.ToString & ":" & dt_Start.Minute.ToString & ":" & dt_Start.Second.ToString
                sdt_End = dt_End.Day.ToString & "-" & dt_End.Month.ToString & "-" & dt_End.Year.ToString & " " & dt_End.Hour.ToString & ":" & dt_End.Minute.ToString & ":" & dt_End.Second.ToString
                Dim Emp_Id As Integer
                If Me.strMasterTag.ToUpper = "DELETEPUNCH_EMPWISE" Then
                    ' CInt throws on non-numeric strEmpId, and the error reaches the Catch block.
                    Emp_Id = CInt(strEmpId)
                    Me.SQL = "sp_Delete_Punch_EmpWise"
                    Me.InitializeCommand(strDbType)
                    Me.AddParameter("@intEmpId", OracleDbType.Int32, 32, Emp_Id, ParameterDirection.Input)
                    Me.AddParameter("@dt_Start", OracleDbType.TimeStamp, 16, sdt_Start, ParameterDirection.Input)
                    Me.AddParameter("@dt_End", OracleDbType.TimeStamp, 16, sdt_End, ParameterDirection.Input)
                ElseIf Me.strMasterTag.ToUpper = "INSERTPUNCH_EMPWISE" Then
                    Emp_Id = CInt(strEmpId)
                    Me.SQL = "sp_Insert_Punch_EmpWise"
                    Me.InitializeCommand(strDbType)
                    Me.AddParameter("@intEmpId", OracleDbType.Int32, 32, Emp_Id, ParameterDirection.Input)
                    Me.AddParameter("@dt_Start", OracleDbType.TimeStamp, 16, sdt_Start, ParameterDirection.Input)
                    Me.AddParameter("@dt_End", OracleDbType.TimeStamp, 16, sdt_End, ParameterDirection.Input)
                ElseIf Me.strMasterTag.ToUpper = "PUNCH_FROM_TEXT" Then
                    Me.SQL = "sp_ImportPunchFromText"
                    Me.InitializeCommand(strDbType)
                    ' PUNCH_FROM_TEXT declares its dates as OracleDbType.Date, while the other
                    ' tags in this branch use TimeStamp.
                    Me.AddParameter("@dt_Start", OracleDbType.Date, 16, sdt_Start, ParameterDirection.Input)
                    Me.AddParameter("@dt_End", OracleDbType.Date, 16, sdt_End, ParameterDirection.Input)
                ElseIf Me.strMasterTag.ToUpper = "CALCULATE_SALARY" Then
                    Me.SQL = "sp_Calculate_Salary"
                    Me.InitializeCommand(strDbType)
                    ' Parameters from here on use a colon prefix, while the three tags above use
                    ' an at-sign.
                    Me.AddParameter(":strStart", OracleDbType.Date, 16, sdt_Start, ParameterDirection.Input)
                    Me.AddParameter(":strEmpId", OracleDbType.Varchar2, 30, strEmpId, ParameterDirection.Input)
                ElseIf Me.strMasterTag.ToUpper = "DELETE_DUPLICATE_PUNCH" Then
                    Me.SQL = "SP_Delete_Duplicate_Punch"

                    Me.InitializeCommand(strDbType)

                    Me.AddParameter(":dt_Start", OracleDbType.TimeStamp, 16, sdt_Start, ParameterDirection.Input)
                    Me.AddParameter(":dt_End", OracleDbType.TimeStamp, 16, sdt_End, ParameterDirection.Input)
                    ' The numeric id is fixed at 0 and the caller's text goes into strEmpId, the
                    ' same layout as the SQL-path call with this tag.
                    Me.AddParameter(":Emp_Id", OracleDbType.Int32, 30, 0, ParameterDirection.Input)
                    Me.AddParameter(":strEmpId", OracleDbType.Varchar2, 30, strEmpId, ParameterDirection.Input)
                ElseIf Me.strMasterTag.ToUpper = "DELETE_DUPLICATE_PUNCH_EMPWISE" Then
                    Me.SQL = "SP_Delete_Duplicate_Punch"

                    Me.InitializeCommand(strDbType)

                    Me.AddParameter(":dt_Start", OracleDbType.TimeStamp, 16, sdt_Start, ParameterDirection.Input)
                    Me.AddParameter(":dt_End", OracleDbType.TimeStamp, 16, sdt_End, ParameterDirection.Input)
                    ' This reverses the tag above: the id goes into the numeric Emp_Id parameter
                    ' and the text parameter is left blank.
                    Me.AddParameter(":Emp_Id", OracleDbType.Int32, 30, strEmpId, ParameterDirection.Input)
                    Me.AddParameter(":strEmpId", OracleDbType.Varchar2, 30, "", ParameterDirection.Input)
                ElseIf Me.strMasterTag.ToUpper = "DROP_ALL_TEMP_TABLE" Then
                    ' No parameters are added, so the procedure runs with whatever
                    ' InitializeCommand prepares.
                    Me.SQL = "sp_Drop_TempTable"

                    Me.InitializeCommand(strDbType)
                ElseIf Me.strMasterTag.ToUpper = "LEAVEPROCESS" Then
                    Me.SQL = "SP_LeaveCarryForward"
                    Me.InitializeCommand(strDbType)
                    Me.AddParameter(":dt_Start", OracleDbType.TimeStamp, 16, sdt_Start, ParameterDirection.Input)
                    Me.AddParameter(":Emp_Id", OracleDbType.Varchar2, 100, strEmpId, ParameterDirection.Input)
                ElseIf Me.strMasterTag.ToUpper = "LEAVEGROUP" Then
                    Me.SQL = "SP_ApplyLeaveGroup"
                    Me.InitializeCommand(strDbType)
                    Me.AddParameter(":Emp_Id", OracleDbType.Varchar2, 100, strEmpId, ParameterDirection.Input)
                    Me.AddParameter(":intGrpId", OracleDbType.Int32, 100, intGrpId, ParameterDirection.Input)
                    Me.AddParameter(":dt_Start", OracleDbType.TimeStamp, 16, sdt_Start, ParameterDirection.Input)
                    Me.AddParameter(":dt_End", OracleDbType.TimeStamp, 16, sdt_End, ParameterDirection.Input)
                ElseIf Me.strMasterTag.ToUpper = "PUNCH_CORRECTION" Or Me.strMasterTag.ToUpper = "TEMP_USER_ACCESS" Then
                    ' Both tags share one procedure and are told apart by the tag value sent
                    ' below.
                    Me.SQL = "SP_CreateTable"
                    Me.InitializeCommand(strDbType)
                    ' The tag is sent in its original case, not upper-cased as in the comparisons.
                    Me.AddParameter(":strMasterTag", OracleDbType.Varchar2, 100, strMasterTag, ParameterDirection.Input)
                    Me.AddParameter(":Emp_Id", OracleDbType.Varchar2, 100, strEmpId, ParameterDirection.Input)
                ElseIf Me.strMasterTag.ToUpper = "ATTENDANCE_PROCESS_BYID" Then
                    Return True
                End If
            End If
            ' Every path that reaches here has built its command, or left SQL unchanged for an
            ' unmatched tag, in the class state that ExecuteStoredProcedure reads.
            Return Me.ExecuteStoredProcedure(strDbType)
        Catch EX As Exception
            ' The new exception carries the original message and the original's own inner
            ' exception, not the caught exception itself.
            Throw New Exception(EX.Message, EX.InnerException)
        End Try
    End Function
End Class
