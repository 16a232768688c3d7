' Looks up the earliest or latest date in one of several tables, picked by a caller code and a
' "MIN"/"MAX" keyword, and writes the query in one of three dialects: SQL Server, Access, or
' otherwise the nvl/To_Char/dual syntax. It also counts the rows in Device_info. Both methods put
' their query text in the inherited SQL field and then call FillDataSet, so the text must be set
' just before each fill. Any error is rethrown as a new exception that carries the caught message
' and the caught inner exception.
Partial Public Class DALDevice : Inherits DALBase

#Region "Getting Date Functions"
    ''' <summary>
    ''' strDbtype and strMaxMin are matched case-insensitively through ToUpper. A keyword other than
    ''' MIN or MAX, or a caller code that has no case in the chosen dialect, sets no query, so
    ''' FillDataSet runs whatever SQL already held.
    ''' </summary>
    Public Function GetMax_MinDate(ByVal intCaller As Integer, ByVal strMaxMin As String, Optional ByVal strDbtype As String = "SQL") As Date
        Try
            Dim objDs As New DataSet
            If strDbtype.ToUpper = "SQL" Then
                Select Case intCaller
                    Case 0, 1, 2, 3, 6                     ' Device Reading
                        If strMaxMin.ToUpper = "MIN" Then
                            ' Style 102 turns the value into a yyyy.mm.dd string, and varchar(10)
                            ' keeps just that, so the time is dropped. For example, a punch at
                            ' 14:32 becomes midnight of the same day once it is cast back to
                            ' datetime. isnull turns the NULL aggregate of an empty table into
                            ' 01/01/1900.
                            SQL = "Select isnull(cast(min(convert(varchar(10),Punch_RawDate,102)) as datetime),'01/01/1900') as GetDate from Tran_DeviceAttRec"
                        ElseIf strMaxMin.ToUpper = "MAX" Then
                            SQL = "Select isnull(cast(max(convert(varchar(10),Punch_RawDate,102)) as datetime),'01/01/1900') as GetDate from Tran_DeviceAttRec"
                        End If
                    Case 8, 9                   'Emp_Leave_entry 
                        ' MIN reads leave_from and MAX reads leave_till, so the two calls together
                        ' span from the earliest leave start to the latest leave end. This case
                        ' has no isnull, so an empty table gives NULL, which the DBNull check
                        ' further down replaces.
                        If strMaxMin.ToUpper = "MIN" Then
                            SQL = "Select cast(min(convert(varchar(10),leave_from,102)) as datetime) as GetDate from emp_leave_entry"
                        ElseIf strMaxMin.ToUpper = "MAX" Then
                            SQL = "Select cast(max(convert(varchar(10),leave_till,102)) as datetime) as GetDate from emp_leave_entry"
                        End If
                    Case 10
                        If strMaxMin.ToUpper = "MIN" Then
                            SQL = "Select isnull(cast(min(convert(varchar(10),month_date,102)) as datetime),'01/01/1900') as GetDate from emp_shift_schedule"
                        ElseIf strMaxMin.ToUpper = "MAX" Then
                            SQL = "Select isnull(cast(max(convert(varchar(10),month_date,102)) as datetime),'01/01/1900') as GetDate from emp_shift_schedule"
                        End If
                    Case 24
                        If strMaxMin.ToUpper = "MIN" Then
                            SQL = "Select isnull(cast(min(convert(varchar(10),join_date ,102)) as datetime),'01/01/1900') as GetDate from employees"
                        ElseIf strMaxMin.ToUpper = "MAX" Then
                            ' For caller 24, MAX is today's server date with the time removed, not
                            ' a value read from employees.
                            SQL = "Select isnull(cast(convert(varchar(10),GetDate(),102) as datetime),'01/01/1900') as GetDate"
                        End If
                    Case 25
                        If strMaxMin.ToUpper = "MIN" Then
                            SQL = "Select isnull(cast(min(convert(varchar(10),tran_date,102)) as datetime),'01/01/1900') as GetDate from tbl_log_detail"
                        ElseIf strMaxMin.ToUpper = "MAX" Then
                            SQL = "Select isnull(cast(max(convert(varchar(10),tran_date,102)) as datetime),'01/01/1900') as GetDate from tbl_log_detail"
                        End If
                    Case 26
                        If strMaxMin.ToUpper = "MIN" Then
                            ' Caller 26 reads att_punchrecdate without the varchar conversion, so
                            ' the time of day is kept in the result.
                            SQL = "Select isnull(min(att_punchrecdate),'01/01/1900') as GetDate from Tran_DeviceAttRec"
                        ElseIf strMaxMin.ToUpper = "MAX" Then
                            SQL = "Select isnull(max(att_punchrecdate),'01/01/1900') as GetDate from Tran_DeviceAttRec"
                        End If
                End Select

            ElseIf strDbtype.ToUpper = "ACCESS" Then
                ' Each case here uses iif(count(...)=0, ...) to give 1900-01-01 when no rows
                ' exist. Otherwise format(..., 'short date') returns text, which becomes a Date
                ' only when it is assigned to the function result. This branch has no case for
                ' callers 6, 25 or 26.
                Select Case intCaller
                    Case 0, 1, 2, 3                        ' Device Reading
                        If strMaxMin.ToUpper = "MIN" Then
                            SQL = "Select iif(count(Punch_RawDate)=0,cdate('1900-01-01'),format(min(Punch_RawDate),'short date')) as GetDate from Tran_DeviceAttRec"
                        ElseIf strMaxMin.ToUpper = "MAX" Then
                            SQL = "Select iif(count(Punch_RawDate)=0,cdate('1900-01-01'),format(max(Punch_RawDate),'short date'))   as GetDate from Tran_DeviceAttRec"
                        End If
                    Case 8, 9                   'Emp_Leave_entry 
                        If strMaxMin.ToUpper = "MIN" Then
                            SQL = "Select iif(count(leave_from)=0,cdate('1900-01-01'),format(min(leave_from),'short date'))  as GetDate from emp_leave_entry"
                        ElseIf strMaxMin.ToUpper = "MAX" Then
                            SQL = "Select iif(count(leave_till)=0,cdate('1900-01-01'),format(max(leave_till),'short date'))  as GetDate from emp_leave_entry"
                        End If
                    Case 10
                        If strMaxMin.ToUpper = "MIN" Then
                            SQL = "select iif(count(month_date)=0,cdate('1900-01-01'),format(min(month_date),'short date')) as GetDate  from emp_shift_schedule"
                        ElseIf strMaxMin.ToUpper = "MAX" Then
                            SQL = "select iif(count(month_date)=0,cdate('1900-01-01'),format(max(month_date),'short date')) as GetDate  from emp_shift_schedule"
                        End If
                    Case 24
                        If strMaxMin.ToUpper = "MIN" Then
                            SQL = "Select iif(count(join_date)=0,cdate('1900-01-01'),format(min(join_date),'short date')) as GetDate from employees"
                        ElseIf strMaxMin.ToUpper = "MAX" Then
                            ' Access date() gives the current date, matching the SQL Server
                            ' branch's MAX for caller 24.
                            SQL = "Select format(date(),'short date') as GetDate"
                        End If
                End Select
            Else
                Select Case intCaller
                    ' Callers 25 and 26 are handled only by the SQL branch.
                    Case 0, 1, 2, 3, 6                       ' Device Reading
                        If strMaxMin.ToUpper = "MIN" Then
                            ' Unlike the other two branches, device reading here queries
                            ' att_punchrecdate, not Punch_RawDate. To_Char with 'dd-mm-yyyy'
                            ' followed by the cast back to Date drops the time part.
                            SQL = "Select nvl(cast(To_Char(min(att_punchrecdate),'dd-mm-yyyy') as Date),'01-01-1900') as GetDate from Tran_DeviceAttRec"
                        ElseIf strMaxMin.ToUpper = "MAX" Then
                            SQL = "Select nvl(cast(To_Char(Max(att_punchrecdate),'dd-mm-yyyy') as Date),'01-01-1900') as GetDate from Tran_DeviceAttRec"
                        End If
                    Case 8, 9  'Emp_Leave_entry 
                        If strMaxMin.ToUpper = "MIN" Then
                            SQL = "Select  nvl(cast(To_Char(min(leave_from),'dd-mm-yyyy') as Date),'01-01-1900') as GetDate from emp_leave_entry"
                        ElseIf strMaxMin.ToUpper = "MAX" Then
                            SQL = "Select  nvl(cast(To_Char(max(leave_till),'dd-mm-yyyy') as Date),'01-01-1900') as GetDate from emp_leave_entry"
                        End If
                    Case 10
                        If strMaxMin.ToUpper = "MIN" Then
                            SQL = "Select  nvl(cast(To_Char(min(month_date),'dd-mm-yyyy') as Date),'01-01-1900')  as GetDate from emp_shift_schedule"
                        ElseIf strMaxMin.ToUpper = "MAX" Then
                            SQL = "Select nvl(cast(To_Char(max(month_date),'dd-mm-yyyy') as Date),'01-01-1900')  as GetDate from emp_shift_schedule"
                        End If
                    Case 24
                        If strMaxMin.ToUpper = "MIN" Then
                            SQL = "Select nvl(cast(To_Char(min(join_date),'dd-mm-yyyy') as Date),'01/01/1900') as GetDate from employees"
                        ElseIf strMaxMin.ToUpper = "MAX" Then
                            SQL = "Select nvl(cast(To_Char(sysdate,'dd-mm-yyyy') as Date),'01/01/1900') as GetDate from dual"
                        End If
                End Select
            End If

            ' FillDataSet stores the result as "Date_Info", and the next lines ask for
            ' "Date_info". The DataTableCollection indexer ignores case when only one table
            ' matches, so the lookup still finds it.
            FillDataSet(objDs, "Date_Info", strDbtype)
            If objDs.Tables("Date_info").Rows.Count > 0 Then
                ' A DBNull result is replaced by the string "01/01/1900". That string, or a text
                ' result from Access, is converted to Date implicitly under the current culture.
                ' When the table has no rows, nothing is assigned and the function returns Date's
                ' default value.
                GetMax_MinDate = IIf(IsDBNull(objDs.Tables("Date_info").Rows(0).Item("GetDate")), "01/01/1900", objDs.Tables("Date_info").Rows(0).Item("GetDate"))
            End If

        Catch Ex As Exception
            ' The new exception is given the caught exception's InnerException, not the caught
            ' exception itself.
            Throw New System.Exception(Ex.Message, Ex.InnerException)
        End Try
    End Function
#End Region

#Region "Getting count of device"
    ''' <summary>
    ''' Always queries with the "SQL" dialect, whatever database the date method is given. count()
    ''' returns exactly one row, even for an empty table, so Rows(0) is present, and Val turns its
    ''' text into a number, giving 0 for no devices.
    ''' </summary>
    Public Function Device_Count() As Integer
        Try
            Dim objDs As New DataSet
            SQL = "Select count(Dev_Id) as Dev_Count from Device_info"
            FillDataSet(objDs, "Device", "SQL")
            Device_Count = Val(objDs.Tables("Device").Rows(0).Item("Dev_Count").ToString)
        Catch ex As Exception
            Throw New System.Exception(ex.Message, ex.InnerException)
        End Try
    End Function
#End Region

End Class
