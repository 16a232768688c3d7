Imports System.Data.OleDb
Imports Oracle.DataAccess.Client

Partial Public Class DalCommonMaster
    Inherits DALBase

    ''' <summary>
    ''' Rows of table Master_info that stop leave entry Id of employee Emp_Id from dtFrom to dtTo.
    ''' leave_from / leave_till: the employee's other entries that hold dtFrom / dtTo; validate_from /
    ''' validate_till: other entries that start / end inside the range; VALIDATE_WO_HO: the days of
    ''' the range that are holidays of the employee's holiday group or the weekly off of the
    ''' employee's group. No row means no clash.
    ''' </summary>
    Public Function GetExistDt(ByVal Id As Integer, ByVal Emp_Id As Integer, ByVal ColumnNm As String, ByVal dtFrom As Date, ByVal dtTo As Date, Optional ByVal strDbType As String = "SQL") As DataSet
        Try
            Dim ds As New DataSet
            Dim dt1 As Date = dtFrom
            Dim dt2 As Date = dtFrom
            Dim strCond As String = "leave_from<=@dt1 and leave_till>=@dt2"
            Select Case ColumnNm.ToUpper
                Case "LEAVE_TILL"
                    dt1 = dtTo
                    dt2 = dtTo
                Case "VALIDATE_FROM"
                    strCond = "leave_from>=@dt1 and leave_from<=@dt2"
                    dt2 = dtTo
                Case "VALIDATE_TILL"
                    strCond = "leave_till>=@dt1 and leave_till<=@dt2"
                    dt2 = dtTo
                Case "VALIDATE_WO_HO"
                    dt1 = dtFrom.Date
                    dt2 = dtTo
            End Select
            If ColumnNm.ToUpper = "VALIDATE_WO_HO" Then
                ' The SQL Server table names its holiday column "date", Access and Oracle "holiday_date".
                Dim strDate As String = If(strDbType.Trim.ToUpper = "SQL", "h.[date]", "h.holiday_date")
                SQL = "select " & strDate & " as leave_from from (holiday_master h inner join holidaygroup_master g on h.id=g.holiday_id) inner join employees e on e.holiday_group=g.id where e.employee_id=@Emp_Id and " & strDate & ">=@dt1 and " & strDate & "<=@dt2"
                FillText(ds, "Master_info", strDbType, "@Emp_Id", Emp_Id, "@dt1", dt1, "@dt2", dt2)
                SQL = "select distinct c.first_weekly_off from employees e inner join category_master_tra c on e.category_id=c.id where e.employee_id=@Emp_Id"
                FillText(ds, "WeeklyOff", strDbType, "@Emp_Id", Emp_Id)
                For Each row As DataRow In ds.Tables("WeeklyOff").Rows
                    For intDay As Integer = 0 To (dtTo.Date - dtFrom.Date).Days
                        If String.Equals(dtFrom.Date.AddDays(intDay).DayOfWeek.ToString, row(0).ToString.Trim, StringComparison.OrdinalIgnoreCase) Then
                            ds.Tables("Master_info").Rows.Add(dtFrom.Date.AddDays(intDay))
                        End If
                    Next
                Next
            Else
                SQL = "select id, employee_id, leave_id, leave_from, leave_till, leave_status from emp_leave_entry where employee_id=@Emp_Id and id<>@Id and " & strCond
                FillText(ds, "Master_info", strDbType, "@Emp_Id", Emp_Id, "@Id", Id, "@dt1", dt1, "@dt2", dt2)
            End If
            Return ds
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    ''' <summary>
    ''' Prepares SQL with its @name markers bound to the name/value pairs given, in the order the
    ''' markers stand (Access binds by position; Oracle takes ":" markers). Integers go as Int, dates
    ''' as DateTime, anything else as text.
    ''' </summary>
    Private Sub PrepareText(ByVal strDbType As String, ByVal nameValues() As Object)
        Dim strKind As String = strDbType.Trim.ToUpper
        If strKind <> "SQL" AndAlso strKind <> "ACCESS" Then SQL = SQL.Replace("@", ":")
        InitializeCommand(strDbType)
        For i As Integer = 0 To nameValues.Length - 2 Step 2
            Dim strName As String = CStr(nameValues(i))
            Dim value As Object = nameValues(i + 1)
            Dim blnDate As Boolean = TypeOf value Is Date
            Dim blnInt As Boolean = TypeOf value Is Integer
            If strKind = "SQL" Then
                AddParameter(strName, If(blnDate, SqlDbType.DateTime, If(blnInt, SqlDbType.Int, SqlDbType.NVarChar)), 4000, value)
            ElseIf strKind = "ACCESS" Then
                AddParameter(strName, If(blnDate, OleDbType.Date, If(blnInt, OleDbType.Integer, OleDbType.VarWChar)), 4000, value)
            Else
                AddParameter(strName.Replace("@", ":"), If(blnDate, OracleDbType.Date, If(blnInt, OracleDbType.Int32, OracleDbType.NVarchar2)), 4000, value, ParameterDirection.Input)
            End If
        Next
    End Sub

    ''' <summary>Runs SQL, its markers bound to the name/value pairs, into table strTable of ds.</summary>
    Private Sub FillText(ByVal ds As DataSet, ByVal strTable As String, ByVal strDbType As String, ByVal ParamArray nameValues() As Object)
        PrepareText(strDbType, nameValues)
        FillDataSet(ds, strTable, strDbType)
    End Sub

    ''' <summary>Runs SQL, its markers bound to the name/value pairs, without reading rows.</summary>
    Private Sub ExecText(ByVal strDbType As String, ByVal ParamArray nameValues() As Object)
        PrepareText(strDbType, nameValues)
        ExecuteStoredProcedure(strDbType)
    End Sub
End Class
