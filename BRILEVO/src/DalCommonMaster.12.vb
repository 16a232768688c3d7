' Builds calendar DataSets for grid and report views across three database back ends, chosen by
' strDbType. The SQL branch runs a stored-procedure exec text with named parameters. The ACCESS
' branch hands the work to DalModuleFunction.GetCalender_Fun and returns its result directly. Any
' other value takes the Oracle path, which uses a procedure name and a ref cursor output. Both
' functions pick the command text first, then call InitializeCommand, add parameters and fill a
' new DataSet through FillDataSet, and GetGridCalender also reads the shared strMasterTag field to
' choose which calendar procedure runs.
Imports System
Imports Oracle.DataAccess.Types
Imports Oracle.DataAccess.Client
Partial Public Class DalCommonMaster
    Inherits DALBase

#Region "Grid  Here service implementation"
    ''' <summary>
    ''' Tag and database type matching ignores case because both values are upper-cased, and
    ''' strDbType is also trimmed, so " sql " selects the SQL branch.
    ''' </summary>
    Public Function GetGridCalender(ByVal start_date As DateTime, ByVal end_date As DateTime, ByVal intEmp_Id As Integer, Optional ByVal strDbType As String = "SQL") As DataSet
        Try
            Dim ds As New DataSet
            If strDbType.Trim.ToUpper = "SQL" Then
                If strMasterTag.ToUpper = "LEAVE_CALENDER" Then
                    SQL = "exec SP_Calender_Leave @start_date, @end_date,@intEmp_Id"
                ElseIf strMasterTag.ToUpper = "SHIFT_CALENDER" Then
                    SQL = "exec SP_Calender_Shift  @start_date, @end_date,@intEmp_Id"
                ElseIf strMasterTag.ToUpper = "ROSTER_DETAILS" Then
                    SQL = "exec [SP_Calender_RosterDetail]  @start_date, @end_date,@intEmp_Id"
                ElseIf strMasterTag.ToUpper = "BATCHSUB" Then
                    SQL = "exec SP_Calender_Batch  @start_date, @end_date,@intEmp_Id"
                ElseIf strMasterTag.ToUpper = "ASSIGN_BATCH_CLASS" Then
                    ' This tag writes the employee id and both dates straight into the exec text.
                    ' Dates use MM/dd/yyyy with the invariant culture, so the text does not change
                    ' with the thread culture; for example, day 5 of month 3 becomes "03/05/"
                    ' followed by the year. The three parameters below are still added for this
                    ' tag.
                    SQL = "exec [sp_getclasssession] " & intEmp_Id & ",'" & start_date.ToString("MM/dd/yyyy", System.Globalization.CultureInfo.InvariantCulture) & "','" & end_date.ToString("MM/dd/yyyy", System.Globalization.CultureInfo.InvariantCulture) & "'"
                End If

                InitializeCommand(strDbType)
                AddParameter("@intEmp_Id", SqlDbType.Int, 32, intEmp_Id)
                AddParameter("@start_date", SqlDbType.DateTime, 16, start_date)
                AddParameter("@end_date", SqlDbType.DateTime, 16, end_date)

            ElseIf strDbType.Trim.ToUpper = "ACCESS" Then
                If strMasterTag.ToUpper = "LEAVE_CALENDER" Then
                    Return DalModuleFunction.GetCalender_Fun(DalModuleFunction.strConstring, strMasterTag, start_date, end_date, strDbType, intEmp_Id)
                ElseIf strMasterTag.ToUpper = "SHIFT_CALENDER" Then
                    Return DalModuleFunction.GetCalender_Fun(DalModuleFunction.strConstring, strMasterTag, start_date, end_date, strDbType, intEmp_Id)
                ElseIf strMasterTag.ToUpper = "ROSTER_DETAILS" Then
                    Return DalModuleFunction.GetCalender_Fun(DalModuleFunction.strConstring, strMasterTag, start_date, end_date, strDbType, intEmp_Id)
                Else
                    ' The Access path has no batch or class calendars, so any other tag gets an
                    ' empty DataSet with no tables.
                    Return ds
                End If
            Else
                If strMasterTag.ToUpper = "LEAVE_CALENDER" Then
                    SQL = "SP_Calender_Leave"
                ElseIf strMasterTag.ToUpper = "SHIFT_CALENDER" Then
                    SQL = "SP_Calender_Shift"
                ElseIf strMasterTag.ToUpper = "ROSTER_DETAILS" Then
                    SQL = "SP_Calender_RosterDetail"
                End If
                InitializeCommand(strDbType)
                Dim strstartdate As String
                Dim strenddate As String
                ' Oracle receives the dates as day-month-year strings without zero padding, so day
                ' 5 of month 3 becomes "5-3-" followed by the year, and the time of day is
                ' dropped.
                strstartdate = start_date.Day.ToString & "-" & start_date.Month.ToString & "-" & start_date.Year.ToString
                strenddate = end_date.Day.ToString & "-" & end_date.Month.ToString & "-" & end_date.Year.ToString
                AddParameter("strStart", OracleDbType.Date, 16, strstartdate, ParameterDirection.Input)
                AddParameter("strEnd", OracleDbType.Date, 16, strenddate, ParameterDirection.Input)
                AddParameter("intEmp_Id", OracleDbType.Int32, 32, intEmp_Id, ParameterDirection.Input)
                ' The procedure's rows come back through this output ref cursor.
                AddParameter("strCur", OracleDbType.RefCursor, ParameterDirection.Output)

            End If
            ' The result table is named GridCalender, and callers use that name to find it in the
            ' DataSet.
            FillDataSet(ds, "GridCalender", strDbType)
            Return ds
        Catch EX As Exception

            ' Rethrows as a plain Exception that carries the original message and inner exception.
            Throw New Exception(EX.Message, EX.InnerException)

        End Try
    End Function
#End Region
#Region "Report Block Code"
#Region " Here service implementation  "
    Public Function GetCalender(ByVal dt_Start As DateTime, ByVal dt_End As DateTime, _
                                Optional ByVal strDbType As String = "SQL") As DataSet
        Try
            Dim dsCalender As New DataSet
            If strDbType.Trim.ToUpper = "SQL" Then
                SQL = "exec SP_Calender @dt_Start, @dt_End"
                InitializeCommand(strDbType)
                AddParameter("@dt_Start", SqlDbType.DateTime, 16, dt_Start)
                AddParameter("@dt_End", SqlDbType.DateTime, 16, dt_End)
            Else
                If strDbType.Trim.ToUpper = "ACCESS" Then
                    ' Access is given the fixed SP_CALENDER tag and employee id 0, because this
                    ' report takes no employee argument.
                    Return DalModuleFunction.GetCalender_Fun(DalModuleFunction.strConstring, "SP_CALENDER", dt_Start, dt_End, strDbType, 0)
                Else
                    SQL = "sp_Calender"
                    InitializeCommand(strDbType)
                    ' Unlike GetGridCalender, this Oracle branch binds the DateTime values
                    ' directly rather than as formatted strings.
                    AddParameter("dt_Start", OracleDbType.Date, 16, dt_Start, ParameterDirection.Input)
                    AddParameter("dt_End", OracleDbType.Date, 16, dt_End, ParameterDirection.Input)
                    AddParameter("strCur", OracleDbType.RefCursor, ParameterDirection.Output)
                End If
            End If
            FillDataSet(dsCalender, "Calender", strDbType)
            Return dsCalender
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function
#End Region
#End Region
End Class
