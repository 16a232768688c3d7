Imports Oracle.DataAccess.Client

Partial Public Class DALDevice
    Inherits DALBase

    ''' <summary>
    ''' Builds one report as a DataSet of named tables. intCaller picks the report family, and Cond1
    ''' to Cond5 pick the variant and carry extra arguments whose meaning changes from case to case.
    ''' strDbtype picks one of three paths. "SQL", the default, builds Exec text for SQL Server.
    ''' "ACCESS" mostly hands off to helper methods named after the procedures and taking
    ''' strConstring. Any other value builds Oracle stored procedure calls with bound parameters. An
    ''' intCaller that no Case matches returns the empty DataSet created below instead of failing.
    ''' </summary>
    Public Function GetReport_DataSet(ByVal intCaller As Integer, Optional ByVal strEmpID As String = "", Optional ByVal dtpFrom As Date = Nothing, Optional ByVal dtTo As Date = Nothing, Optional ByVal Cond1 As String = "", Optional ByVal Cond2 As String = "", Optional ByVal Cond3 As String = "", Optional ByVal Cond4 As String = "", Optional ByVal Cond5 As String = "", Optional ByVal strDbtype As String = "SQL") As DataSet
        ' Any exception raised below is caught at the end and rethrown as a plain Exception. That
        ' includes exceptions from the helper methods, from Split indexing and from
        ' Convert.ToInt32.
        Try
            ' Each fill adds a table under a fixed name such as Present_Absent or Salary_Report.
            ' For the same report, the SQL and Oracle paths mostly use the same names. Form 12,
            ' for example, yields Emp_Info_PaySlip and Salary_Report on every path.
            Dim dstReport As New DataSet
            ' intPresentAbsent and intWork hold the same status code, one for the SQL path and one
            ' for the Oracle path. strCond receives the two split ids for the SQL-path leave
            ' register.
            Dim intPresentAbsent As Integer
            Dim strCond As String()
            Dim intWork As Integer
            ' Cond2 is the only condition changed from Nothing to an empty string, because it is
            ' read with ToUpper before any case is chosen. The other conditions are passed on as
            ' the caller gave them.
            If Cond2 Is Nothing Then Cond2 = ""
            ' Only an IN_OUT request keeps the caller's clock time on both ends. Every other
            ' request is widened toward whole days.
            If Cond2.ToUpper.Trim = "IN_OUT" Then
                ' Rebuilding the value from Date plus hours and minutes drops seconds and
                ' milliseconds. A start at 08:15:42.5 becomes 08:15:00, which suits the
                ' minute-level format used when the value is sent.
                dtpFrom = dtpFrom.Date.AddHours(dtpFrom.Hour).AddMinutes(dtpFrom.Minute).AddSeconds(0)
                dtTo = dtTo.Date.AddHours(dtTo.Hour).AddMinutes(dtTo.Minute).AddSeconds(0)
            Else
                ' Adding zero leaves dtpFrom as it was, so a start at midnight stays at midnight
                ' and any other time is kept.
                dtpFrom = dtpFrom.AddHours(0).AddMinutes(0).AddSeconds(0)
                ' The end moves forward 23 hours 59 minutes from its current time. An end at 00:00
                ' becomes 23:59 on the same day, so the last day is covered. The end is therefore
                ' expected at midnight. A time already on it is added to, so 10:30 becomes 10:29
                ' on the following day.
                dtTo = dtTo.AddHours(23).AddMinutes(59).AddSeconds(0)
            End If
            ' Path choice ignores letter case for SQL and ACCESS. A Nothing strDbtype throws here
            ' and leaves through the Catch.
            If strDbtype.ToUpper = "SQL" Then
                ' Each Case on this path follows the same order: assign the shared SQL text, call
                ' InitializeCommand, then call FillDataSet with a table name. Cases that fill
                ' several tables repeat all three steps per table, so SQL is reassigned before
                ' each InitializeCommand.
                Select Case intCaller
                    Case 1
                        ' Cond1 is matched ignoring case. PRESENT gives 1005, ONDUTY gives 1006,
                        ' and any other value, the empty string included, gives 1004. The code
                        ' goes out as the fourth, unquoted argument.
                        If Cond1.ToUpper = "PRESENT" Then
                            intPresentAbsent = 1005
                        ElseIf Cond1.ToUpper = "ONDUTY" Then
                            intPresentAbsent = 1006
                        Else
                            intPresentAbsent = 1004
                        End If
                        ' Dates go out as month/day/year with hours and minutes. In a .NET custom
                        ' format the slash stands for the current culture's date separator, so the
                        ' exact text follows the thread culture.
                        SQL = "Exec [MySP_PresentAbsent]  '" & strEmpID & "','" & dtpFrom.ToString("MM/dd/yyyy HH:mm") & "','" & dtTo.ToString("MM/dd/yyyy HH:mm") & "', " & intPresentAbsent.ToString & "  "
                        InitializeCommand(strDbtype)
                        Call FillDataSet(dstReport, "Present_Absent", "SQL")
                    ' Punch reports: Cond2 picks the procedure. Cond1 is inserted without quotes;
                    ' the Oracle path converts it with Convert.ToInt32, so it is numeric text.
                    ' Cond3 and Cond4 follow the employee id as quoted strings.
                    Case 2
                        '----------------------------------------------Raw Punch -----------------------------------------'
                        If Cond2.ToUpper.Trim = "SUMMARY" Or Cond2.ToUpper.Trim = "GRPSUMMARY" Then
                            ' In each branch the two accepted Cond2 spellings produce identical
                            ' text. The procedure therefore cannot tell SUMMARY from GRPSUMMARY
                            ' through the call itself.
                            SQL = "Exec MySP_PunchSummary  " & Cond1 & ",'" & dtpFrom.ToString("MM/dd/yyyy HH:mm") & "','" & dtTo.ToString("MM/dd/yyyy HH:mm") & "','" & strEmpID & "','" & Cond3 & "','" & Cond4 & "'  "
                        ElseIf Cond2.ToUpper.Trim = "DETAIL" Or Cond2.ToUpper.Trim = "GRPDETAIL" Then
                            SQL = "Exec MySP_PunchDetail  " & Cond1 & ",'" & dtpFrom.ToString("MM/dd/yyyy HH:mm") & "','" & dtTo.ToString("MM/dd/yyyy HH:mm") & "','" & strEmpID & "','" & Cond3 & "','" & Cond4 & "'  "
                        ElseIf Cond2.ToUpper.Trim = "MATRIX" Or Cond2.ToUpper.Trim = "GRPBYDATE" Then
                            SQL = "Exec MySP_PunchMatrix  " & Cond1 & ",'" & dtpFrom.ToString("MM/dd/yyyy HH:mm") & "','" & dtTo.ToString("MM/dd/yyyy HH:mm") & "','" & strEmpID & "','" & Cond3 & "','" & Cond4 & "'  "
                        ElseIf Cond2.ToUpper.Trim = "PUNCH_IMAGE" Then
                            ' PUNCH_IMAGE calls the _WithImage procedure with exactly the argument
                            ' list used for DETAIL.
                            SQL = "Exec MySP_PunchDetail_WithImage  " & Cond1 & ",'" & dtpFrom.ToString("MM/dd/yyyy HH:mm") & "','" & dtTo.ToString("MM/dd/yyyy HH:mm") & "','" & strEmpID & "','" & Cond3 & "','" & Cond4 & "'  "
                        ElseIf Cond2.ToUpper.Trim = "RAW_PUNCH" Then
                            ' RAW_PUNCH and DEVICE_PUNCH drop Cond1 and start with the date range,
                            ' then send the employee id, Cond3 and Cond4.
                            SQL = "Exec MySP_RawPunchDetail '" & dtpFrom.ToString("MM/dd/yyyy HH:mm") & "','" & dtTo.ToString("MM/dd/yyyy HH:mm") & "','" & strEmpID & "','" & Cond3 & "','" & Cond4 & "'  "
                        ElseIf Cond2.ToUpper.Trim = "DEVICE_PUNCH" Then
                            SQL = "Exec MySP_DevicewisePunch '" & dtpFrom.ToString("MM/dd/yyyy HH:mm") & "','" & dtTo.ToString("MM/dd/yyyy HH:mm") & "','" & strEmpID & "','" & Cond3 & "','" & Cond4 & "'  "
                        ElseIf Cond2.ToUpper.Trim = "IN_OUT" Then
                            ' IN_OUT is the one variant whose clock times were kept at the top of
                            ' the method. It sends only the range, the employee id and Cond4,
                            ' leaving out Cond1 and Cond3.
                            SQL = "Exec MySP_MultiInOut '" & dtpFrom.ToString("MM/dd/yyyy HH:mm") & "','" & dtTo.ToString("MM/dd/yyyy HH:mm") & "','" & strEmpID & "','" & Cond4 & "' "
                        ElseIf Cond2.ToUpper.Trim = "GOLDEN" Then
                            ' GOLDEN formats the start as a bare date but the end with hours and
                            ' minutes, so the end still carries the 23:59 added earlier.
                            SQL = "exec sp_EmpLocationGolden '" & strEmpID & "', '" & dtpFrom.ToString("MM/dd/yyyy") & "', '" & dtTo.ToString("MM/dd/yyyy HH:mm") & "'"
                        End If
                        ' One fill serves every punch variant and always writes to Present_Absent,
                        ' whichever procedure was chosen. Here the fill passes strDbtype, where
                        ' case 1 passes "SQL" literally.
                        InitializeCommand(strDbtype)
                        Call FillDataSet(dstReport, "Present_Absent", strDbtype)
                    ' Daily attendance: Cond4 picks the procedure and the seventh argument, while
                    ' Cond1 to Cond3 go through as quoted strings. Times are sent with seconds
                    ' here, unlike the punch reports.
                    Case 3
                        If System.Convert.ToString(Cond4).ToUpper = "HALFDAY" Then
                            ' HALFDAY calls the session procedure with six arguments and no
                            ' seventh.
                            SQL = "Exec MySP_DailyAttendance_Session '" & strEmpID & "','" & dtpFrom.ToString("MM/dd/yyyy HH:mm:ss") & "','" & dtTo.ToString("MM/dd/yyyy HH:mm:ss") & "','" & Cond1 & "','" & Cond2 & "','" & Cond3 & "' "
                        ElseIf System.Convert.ToString(Cond4).ToUpper = "CARDWISE" Then
                            SQL = "Exec MySP_DailyAttendance '" & strEmpID & "','" & dtpFrom.ToString("MM/dd/yyyy HH:mm:ss") & "','" & dtTo.ToString("MM/dd/yyyy HH:mm:ss") & "','" & Cond1 & "','" & Cond2 & "','" & Cond3 & "','CARDWISE' "
                        Else
                            SQL = "Exec MySP_DailyAttendance '" & strEmpID & "','" & dtpFrom.ToString("MM/dd/yyyy HH:mm:ss") & "','" & dtTo.ToString("MM/dd/yyyy HH:mm:ss") & "','" & Cond1 & "','" & Cond2 & "','" & Cond3 & "','" & Cond4 & "' "
                        End If
                        ' From here on, SQL is often passed literally instead of strDbtype. On
                        ' this path the two differ at most in letter case.
                        InitializeCommand("SQL")
                        Call FillDataSet(dstReport, "Daily_Attendance", "SQL")
                    ' Salary reports use only the year and month of dtpFrom, sent unquoted, and
                    ' dtTo is ignored. Cond1 is matched ignoring case. PAID_DTL exists only on
                    ' this path.
                    Case 5
                        If Cond1.ToUpper = "SUMMARY" Then
                            SQL = "Exec [MySP_SalarySummary]  '" & strEmpID & "'," & dtpFrom.Date.Year & "," & dtpFrom.Date.Month & " "
                        ElseIf Cond1.ToUpper = "PAIDMATRIX" Then
                            SQL = "Exec [MySP_SalaryPaidMatrix]  '" & strEmpID & "'," & dtpFrom.Date.Year & "," & dtpFrom.Date.Month & " "
                        ElseIf Cond1.ToUpper = "RATEMATRIX" Then
                            SQL = "Exec [MySP_SalaryRateMatrix]  '" & strEmpID & "'," & dtpFrom.Date.Year & "," & dtpFrom.Date.Month & " "
                        ElseIf Cond1.ToUpper = "PAID_DTL" Then
                            SQL = "Exec [MySP_SalaryPaidMatrix_Dtl]  '" & strEmpID & "'," & dtpFrom.Date.Year & "," & dtpFrom.Date.Month & " "
                        End If
                        InitializeCommand("SQL")
                        Call FillDataSet(dstReport, "Salary_Report", strDbtype)
                    ' Pay slip: four separate fills go into one DataSet, giving Emp_info_PaySlip,
                    ' Emp_att_summary, Emp_Earning and Emp_Deduction. Each table needs its own SQL
                    ' assignment and InitializeCommand before its fill, so that order must be kept
                    ' for every table.
                    Case 4
                        ' The employee id is quoted. Year and month go out as plain numbers from
                        ' dtpFrom, so a start in March sends 3 as the month.
                        SQL = "exec MySP_PaySlip '" & strEmpID & "', " & dtpFrom.Date.Year & "," & dtpFrom.Date.Month & " "
                        InitializeCommand(strDbtype)
                        Call FillDataSet(dstReport, "Emp_info_PaySlip", strDbtype)
                        ' Each emp_working_tra row's seven monthly totals become seven rows, one
                        ' per status. sno 1 to 7 sets the order within an employee: Working, On
                        ' Duty, Holidays, Weekly Off, Leave, Absent, Total Attendance. An employee
                        ' with tot_present 22 and tot_absent 2 yields a Working row with days 22
                        ' and an Absent row with days 2. UNION removes only exact duplicate rows,
                        ' and each part carries a different status text, so no category is lost.
                        SQL = "select month_date,employee_id,tot_present as days,'Working' as day_status,1 as sno from emp_working_tra where year(month_date)=" & dtpFrom.Year & " and month(month_date)=" & dtpFrom.Month & " union select month_date,employee_id,total_od as days,'On Duty' as day_status,2 as sno from emp_working_tra where year(month_date)=" & dtpFrom.Year & " and month(month_date)=" & dtpFrom.Month & " union select month_date,employee_id,tot_holiday as days,'Holidays' as day_status,3 as sno from emp_working_tra where year(month_date)=" & dtpFrom.Year & " and month(month_date)=" & dtpFrom.Month & " union select month_date,employee_id,tot_weeklyoff as days,'Weekly Off' as day_status,4 as sno from emp_working_tra where year(month_date)=" & dtpFrom.Year & " and month(month_date)=" & dtpFrom.Month & " union select month_date,employee_id,tot_leave as days,'Leave' as day_status,5 as sno from emp_working_tra where year(month_date)=" & dtpFrom.Year & " and month(month_date)=" & dtpFrom.Month & " union select month_date,employee_id,tot_absent as days,'Absent' as day_status,6 as sno from emp_working_tra where year(month_date)=" & dtpFrom.Year & " and month(month_date)=" & dtpFrom.Month & " union select month_date,employee_id,tot_att_days as days,'Total Attendance' as day_status,7 as sno from emp_working_tra where year(month_date)=" & dtpFrom.Year & " and month(month_date)=" & dtpFrom.Month & " order by employee_id,sno"
                        InitializeCommand("SQL")
                        Call FillDataSet(dstReport, "Emp_att_summary", strDbtype)
                        ' On this path earnings and deductions are requested for the whole month
                        ' with no employee id. The Oracle path binds strEmpID as a third
                        ' parameter.
                        SQL = "Exec [MySP_EmpEarningPaySlip]  " & dtpFrom.Date.Year & "," & dtpFrom.Date.Month & "  "
                        InitializeCommand(strDbtype)
                        Call FillDataSet(dstReport, "Emp_Earning", strDbtype)
                        SQL = "Exec [MySP_EmpDedPaySlip]  " & dtpFrom.Date.Year & "," & dtpFrom.Date.Month & "  "
                        InitializeCommand(strDbtype)
                        Call FillDataSet(dstReport, "Emp_Deduction", strDbtype)
                    ' Monthly and performance reports: Cond1 is compared with exact spelling here,
                    ' unlike the salary case. Every branch sends the employee id and the range
                    ' with seconds. The timing, percentage and timing-summary procedures also
                    ' receive Cond1 as a fourth argument, so one procedure serves several report
                    ' codes.
                    Case 6
                        If (Cond1 = "SUMMARY") Then
                            ' SUMMARY, DETAIL, MROLL, FORM25, PR and PRS each call their own
                            ' procedure with only the employee id and the range.
                            SQL = "exec [MySP_MonthlySummary] '" & strEmpID & "', '" & dtpFrom.ToString("MM/dd/yyyy HH:mm:ss") & "','" & dtTo.ToString("MM/dd/yyyy HH:mm:ss") & "' "
                        ElseIf (Cond1 = "DETAIL") Then
                            SQL = "exec [MySP_MonthlyDetail] '" & strEmpID & "', '" & dtpFrom.ToString("MM/dd/yyyy HH:mm:ss") & "','" & dtTo.ToString("MM/dd/yyyy HH:mm:ss") & "' "
                        ElseIf Cond1 = "MROLL" Then
                            SQL = "exec MySP_MusterRoll '" & strEmpID & "', '" & dtpFrom.ToString("MM/dd/yyyy HH:mm:ss") & "','" & dtTo.ToString("MM/dd/yyyy HH:mm:ss") & "' "
                        ElseIf Cond1 = "FORM25" Then
                            SQL = "exec [MySP_MusterForm_25] '" & strEmpID & "', '" & dtpFrom.ToString("MM/dd/yyyy HH:mm:ss") & "','" & dtTo.ToString("MM/dd/yyyy HH:mm:ss") & "' "
                        ElseIf Cond1 = "PR" Then
                            SQL = "exec [MySP_PerformanceReg]  '" & strEmpID & "', '" & dtpFrom.ToString("MM/dd/yyyy HH:mm:ss") & "','" & dtTo.ToString("MM/dd/yyyy HH:mm:ss") & "' "
                        ElseIf Cond1 = "PRS" Then
                            SQL = "exec [MySP_PerformanceReg_Summary]  '" & strEmpID & "', '" & dtpFrom.ToString("MM/dd/yyyy HH:mm:ss") & "','" & dtTo.ToString("MM/dd/yyyy HH:mm:ss") & "' "
                        ElseIf Cond1 = "EARLY_ARR" Then
                            ' EARLY_ARR through ABSENT build the same call to one procedure. They
                            ' differ only in the Cond1 value passed as the last argument.
                            SQL = "exec [MySP_PerformanceReg_Timing]  '" & strEmpID & "', '" & dtpFrom.ToString("MM/dd/yyyy HH:mm:ss") & "','" & dtTo.ToString("MM/dd/yyyy HH:mm:ss") & "' ,'" & Cond1 & "' "
                        ElseIf Cond1 = "LATE_ARR" Then
                            SQL = "exec [MySP_PerformanceReg_Timing]  '" & strEmpID & "', '" & dtpFrom.ToString("MM/dd/yyyy HH:mm:ss") & "','" & dtTo.ToString("MM/dd/yyyy HH:mm:ss") & "' ,'" & Cond1 & "' "
                        ElseIf Cond1 = "EARLY_DEP" Then
                            SQL = "exec [MySP_PerformanceReg_Timing]  '" & strEmpID & "', '" & dtpFrom.ToString("MM/dd/yyyy HH:mm:ss") & "','" & dtTo.ToString("MM/dd/yyyy HH:mm:ss") & "' ,'" & Cond1 & "' "
                        ElseIf Cond1 = "LATE_DEP" Then
                            SQL = "exec [MySP_PerformanceReg_Timing]  '" & strEmpID & "', '" & dtpFrom.ToString("MM/dd/yyyy HH:mm:ss") & "','" & dtTo.ToString("MM/dd/yyyy HH:mm:ss") & "' ,'" & Cond1 & "' "
                        ElseIf Cond1 = "OVERTIME" Then
                            SQL = "exec [MySP_PerformanceReg_Timing]  '" & strEmpID & "', '" & dtpFrom.ToString("MM/dd/yyyy HH:mm:ss") & "','" & dtTo.ToString("MM/dd/yyyy HH:mm:ss") & "' ,'" & Cond1 & "' "
                        ElseIf Cond1 = "ABSENT" Then
                            SQL = "exec [MySP_PerformanceReg_Timing]  '" & strEmpID & "', '" & dtpFrom.ToString("MM/dd/yyyy HH:mm:ss") & "','" & dtTo.ToString("MM/dd/yyyy HH:mm:ss") & "' ,'" & Cond1 & "' "
                        ElseIf Cond1 = "E" Then
                            ' E and D share the percentage procedure and are again told apart by
                            ' the Cond1 value they pass.
                            SQL = "exec [MySP_Performance_Percentage]  '" & strEmpID & "', '" & dtpFrom.ToString("MM/dd/yyyy HH:mm:ss") & "','" & dtTo.ToString("MM/dd/yyyy HH:mm:ss") & "' ,'" & Cond1 & "' "
                        ElseIf Cond1 = "D" Then
                            SQL = "exec [MySP_Performance_Percentage]  '" & strEmpID & "', '" & dtpFrom.ToString("MM/dd/yyyy HH:mm:ss") & "','" & dtTo.ToString("MM/dd/yyyy HH:mm:ss") & "' ,'" & Cond1 & "' "
                        ElseIf Cond1 = "EARLY_DEP_SUMM" Then
                            ' EARLY_DEP_SUMM, OVERTIME_SUMM, EARLY_ARR_SUMM, LATE_OVERSTAY and
                            ' TOTAL_LOSS all call the timing-summary procedure with their own code
                            ' as the fourth argument.
                            SQL = "exec [MySP_PerformanceReg_TimingSummery]  '" & strEmpID & "', '" & dtpFrom.ToString("MM/dd/yyyy HH:mm:ss") & "','" & dtTo.ToString("MM/dd/yyyy HH:mm:ss") & "' ,'" & Cond1 & "' "
                        ElseIf Cond1 = "OVERTIME_SUMM" Then
                            SQL = "exec [MySP_PerformanceReg_TimingSummery]  '" & strEmpID & "', '" & dtpFrom.ToString("MM/dd/yyyy HH:mm:ss") & "','" & dtTo.ToString("MM/dd/yyyy HH:mm:ss") & "' ,'" & Cond1 & "' "
                        ElseIf Cond1 = "EARLY_ARR_SUMM" Then
                            SQL = "exec [MySP_PerformanceReg_TimingSummery]  '" & strEmpID & "', '" & dtpFrom.ToString("MM/dd/yyyy HH:mm:ss") & "','" & dtTo.ToString("MM/dd/yyyy HH:mm:ss") & "' ,'" & Cond1 & "' "
                        ElseIf Cond1 = "LATE_OVERSTAY" Then
                            SQL = "exec [MySP_PerformanceReg_TimingSummery]  '" & strEmpID & "', '" & dtpFrom.ToString("MM/dd/yyyy HH:mm:ss") & "','" & dtTo.ToString("MM/dd/yyyy HH:mm:ss") & "' ,'" & Cond1 & "' "
                        ElseIf Cond1 = "SHIFTWISEATT" Then
                            ' SHIFTWISEATT sends no fourth argument, yet its rows go to
                            ' Dt_Percentage along with E and D.
                            SQL = "exec [MySP_Performance_Shift]  '" & strEmpID & "', '" & dtpFrom.ToString("MM/dd/yyyy HH:mm:ss") & "','" & dtTo.ToString("MM/dd/yyyy HH:mm:ss") & "'"
                        ElseIf Cond1 = "TOTAL_LOSS" Then
                            SQL = "exec [MySP_PerformanceReg_TimingSummery]  '" & strEmpID & "', '" & dtpFrom.ToString("MM/dd/yyyy HH:mm:ss") & "','" & dtTo.ToString("MM/dd/yyyy HH:mm:ss") & "' ,'" & Cond1 & "' "
                        ElseIf Cond1 = "FORM12" Then
                            ' FORM12 fills two tables itself: Emp_Info_PaySlip from the summary
                            ' and Salary_Report from the detail. It then uses Exit Select, so the
                            ' shared fill block after the chain does not run.
                            SQL = "exec [MySP_Form_12_Summary]  '" & strEmpID & "', '" & dtpFrom.ToString("MM/dd/yyyy HH:mm:ss") & "','" & dtTo.ToString("MM/dd/yyyy HH:mm:ss") & "' "
                            InitializeCommand("SQL")
                            Call FillDataSet(dstReport, "Emp_Info_PaySlip", "SQL")
                            SQL = "exec [MySP_Form_12_Detail]  '" & strEmpID & "', '" & dtpFrom.ToString("MM/dd/yyyy HH:mm:ss") & "','" & dtTo.ToString("MM/dd/yyyy HH:mm:ss") & "' "
                            InitializeCommand("SQL")
                            Call FillDataSet(dstReport, "Salary_Report", "SQL")
                            Exit Select
                    Else
                        If Cond1 = "SUMMARY_FORMAT" Then
                            ' SUMMARY_FORMAT, RALBENIX, BRASARO and DAILY_WORKHRS take the same
                            ' three arguments, and the first list below sends them to
                            ' Salary_Report.
                            SQL = "exec [MySP_MonthlySummary_cust] '" & strEmpID & "', '" & dtpFrom.ToString("MM/dd/yyyy HH:mm:ss") & "','" & dtTo.ToString("MM/dd/yyyy HH:mm:ss") & "' "
                        ElseIf Cond1 = "RALBENIX" Then
                            SQL = "exec MySP_BrinoTroEduSociety '" & strEmpID & "', '" & dtpFrom.ToString("MM/dd/yyyy HH:mm:ss") & "','" & dtTo.ToString("MM/dd/yyyy HH:mm:ss") & "' "
                        ElseIf Cond1 = "BRASARO" Then
                            SQL = "exec MySP_PerformanceReg_Brasaro '" & strEmpID & "', '" & dtpFrom.ToString("MM/dd/yyyy HH:mm:ss") & "','" & dtTo.ToString("MM/dd/yyyy HH:mm:ss") & "' "
                        ElseIf Cond1 = "DAILY_WORKHRS" Then
                            SQL = "exec sp_InOutWorkHrs_Cust '" & strEmpID & "', '" & dtpFrom.ToString("MM/dd/yyyy HH:mm:ss") & "','" & dtTo.ToString("MM/dd/yyyy HH:mm:ss") & "' "
                        ElseIf (Cond1 = "SUNSHINE" Or Cond1 = "SUNSHINE_E" Or Cond1 = "SUNSHINE_L") Then
                            ' The three SUNSHINE codes share one procedure and pass Cond1 so it
                            ' can tell them apart. PELDERIO calls a separate procedure, and all
                            ' four fill Daily_Attendance.
                            SQL = "exec [sp_DailyAttSunshine]  '" & strEmpID & "', '" & dtpFrom.ToString("MM/dd/yyyy HH:mm:ss") & "','" & dtTo.ToString("MM/dd/yyyy HH:mm:ss") & "' ,'" & Cond1 & "' "
                        ElseIf (Cond1 = "PELDERIO") Then
                            SQL = "exec [SP_DailyAtt3MIndia]  '" & strEmpID & "', '" & dtpFrom.ToString("MM/dd/yyyy HH:mm:ss") & "','" & dtTo.ToString("MM/dd/yyyy HH:mm:ss") & "' "
                        ElseIf (Cond1 = "ITI") Then
                            ' ITI and OBLATOR insert strEmpID without quotes and send times to the
                            ' minute. GOLDEN sends the start as a bare date, as the punch GOLDEN
                            ' variant does.
                            SQL = "Exec [sp_AttRepITI] " & strEmpID & ", '" & dtpFrom.ToString("MM/dd/yyyy HH:mm") & "', '" & dtTo.ToString("MM/dd/yyyy HH:mm") & "' "
                        ElseIf (Cond1.ToUpper.Trim = "GOLDEN") Then
                            SQL = "exec MySp_PerformanceGolden '" & strEmpID & "', '" & dtpFrom.ToString("MM/dd/yyyy") & "', '" & dtTo.ToString("MM/dd/yyyy HH:mm") & "'"
                        ElseIf Cond1.ToUpper.Trim = "OBLATOR" Then
                            SQL = "Exec sp_PerformanceRegOblator " & strEmpID & ", '" & dtpFrom.ToString("MM/dd/yyyy HH:mm") & "', '" & dtTo.ToString("MM/dd/yyyy HH:mm") & "' "
                        End If
                    End If
                        ' One InitializeCommand serves the whole chain above. The If blocks below
                        ' then pick the target table from Cond1. A Cond1 listed in none of them
                        ' leaves the DataSet with no table.
                        InitializeCommand("SQL")
                        ' This list compares exact spellings. GOLDEN reaches Salary_Report only
                        ' when Cond1 is exactly GOLDEN, even though the branch above also accepted
                        ' other letter cases and padding.
                        If (Cond1 = "SUMMARY" Or Cond1 = "DETAIL" Or Cond1 = "MROLL" Or Cond1 = "FORM25" Or Cond1 = "PR" Or Cond1 = "EARLY_ARR" Or Cond1 = "LATE_ARR" Or Cond1 = "EARLY_DEP" Or Cond1 = "LATE_DEP" Or Cond1 = "OVERTIME" Or Cond1 = "ABSENT" Or Cond1 = "PRS" Or Cond1 = "SUMMARY_FORMAT" Or Cond1 = "RALBENIX" Or Cond1 = "BRASARO" Or Cond1 = "DAILY_WORKHRS" Or Cond1 = "ITI" Or Cond1 = "GOLDEN") Then
                            Call FillDataSet(dstReport, "Salary_Report", "SQL")
                        End If

                        ' Percentage and shift-wise results go to Dt_Percentage. The three timing
                        ' summaries below go to Dt_Summery, spelled the same way as on the other
                        ' paths.
                        If (Cond1 = "E" Or Cond1 = "D" Or Cond1 = "SHIFTWISEATT") Then
                            Call FillDataSet(dstReport, "Dt_Percentage", "SQL")
                        End If
                        If (Cond1 = "EARLY_DEP_SUMM" Or Cond1 = "OVERTIME_SUMM" Or Cond1 = "EARLY_ARR_SUMM") Then
                            Call FillDataSet(dstReport, "Dt_Summery", "SQL")
                        End If
                        ' LATE_OVERSTAY and TOTAL_LOSS use the timing-summary procedure but write
                        ' to their own table, Dt_Late_Overstay.
                        If (Cond1 = "LATE_OVERSTAY" Or Cond1 = "TOTAL_LOSS") Then
                            Call FillDataSet(dstReport, "Dt_Late_Overstay", "SQL")
                        End If

                        If (Cond1 = "SUNSHINE" Or Cond1 = "SUNSHINE_E" Or Cond1 = "SUNSHINE_L" Or Cond1 = "PELDERIO") Then
                            Call FillDataSet(dstReport, "Daily_Attendance", "SQL")
                        End If

                        ' OBLATOR is matched trimmed and uppercased here, just as in its branch
                        ' above, so any spelling that built the call also fills Dt_Emp_Status.
                        If Cond1.ToUpper.Trim = "OBLATOR" Then
                            Call FillDataSet(dstReport, "Dt_Emp_Status", "SQL")
                        End If
                    ' Employee list: Cond1 goes through as the second argument and the rows land
                    ' in Salary_Report.
                    Case 7
                        SQL = "exec MySP_EmployeeInfoList '" & strEmpID & "','" & Cond1 & "' "
                        InitializeCommand(strDbtype)
                        Call FillDataSet(dstReport, "Salary_Report", strDbtype)
                    ' Leave reports build dates by hand as year-month-day, with no zero padding
                    ' and no time. Month 3, day 5 ends in -3-5, and the 23:59 added to dtTo does
                    ' not reach these procedures. Cond2 is always the third argument.
                    Case 8
                        If Cond1 = "LEAVECARD" Then
                            ' LEAVECARD sends four arguments. PREVIOUSTAKEN and DETAIL add Cond4,
                            ' and the two matrix variants add Cond3.
                            SQL = "exec sp_Leave_Detail_Summary '" & dtpFrom.Year.ToString & "-" & dtpFrom.Month.ToString & "-" & dtpFrom.Day.ToString & "','" & dtTo.Year.ToString & "-" & dtTo.Month & "-" & dtTo.Day & "','" & Cond2 & "','" & strEmpID & "'"
                        ElseIf Cond1 = "PREVIOUSTAKEN" Then
                            SQL = "exec sp_Leave_Previous '" & dtpFrom.Year.ToString & "-" & dtpFrom.Month.ToString & "-" & dtpFrom.Day.ToString & "','" & dtTo.Year.ToString & "-" & dtTo.Month & "-" & dtTo.Day & "','" & Cond2 & "','" & strEmpID & "','" & Cond4 & "'"
                        ElseIf Cond1 = "DETAIL" Then
                            SQL = "exec sp_Leave_Detail '" & dtpFrom.Year.ToString & "-" & dtpFrom.Month.ToString & "-" & dtpFrom.Day.ToString & "','" & dtTo.Year.ToString & "-" & dtTo.Month & "-" & dtTo.Day & "','" & Cond2 & "','" & strEmpID & "','" & Cond4 & "'"
                        ElseIf Cond1 = "YEARLYMATRIX" Then
                            SQL = "exec sp_Leave_Detail_Matrix '" & dtpFrom.Year.ToString & "-" & dtpFrom.Month.ToString & "-" & dtpFrom.Day.ToString & "','" & dtTo.Year.ToString & "-" & dtTo.Month & "-" & dtTo.Day & "','" & Cond2 & "','" & strEmpID & "','" & Cond3 & "'"
                        ElseIf Cond1 = "MATRIX" Then
                            SQL = "exec sp_Leave_Detail_Matrix '" & dtpFrom.Year.ToString & "-" & dtpFrom.Month.ToString & "-" & dtpFrom.Day.ToString & "','" & dtTo.Year.ToString & "-" & dtTo.Month & "-" & dtTo.Day & "','" & Cond2 & "','" & strEmpID & "','" & Cond3 & "'"
                        ElseIf Cond1 = "LEAVEREGISTER" Then
                            ' LEAVEREGISTER expects Cond3 to hold two ids separated by a comma.
                            ' The first goes to the detail call and the second to the
                            ' previous-taken call. With fewer than two parts, strCond(1) raises
                            ' IndexOutOfRangeException, which the Catch rethrows.
                            strCond = Cond3.Split(",")
                            SQL = "exec sp_Leave_Detail '" & dtpFrom.Year.ToString & "-" & dtpFrom.Month.ToString & "-" & dtpFrom.Day.ToString & "','" & dtTo.Year.ToString & "-" & dtTo.Month & "-" & dtTo.Day & "','" & Cond2 & "','" & strCond(0) & "','" & Cond4 & "'"
                            InitializeCommand("SQL")
                            ' Detail rows go to Emp_Leave_Detail and previous-taken rows to
                            ' Emp_Leave. Exit Select then skips the shared fill below, which would
                            ' otherwise run a second Emp_Leave fill.
                            Call FillDataSet(dstReport, "Emp_Leave_Detail", "SQL")
                            SQL = "exec sp_Leave_Previous '" & dtpFrom.Year.ToString & "-" & dtpFrom.Month.ToString & "-" & dtpFrom.Day.ToString & "','" & dtTo.Year.ToString & "-" & dtTo.Month & "-" & dtTo.Day & "','" & Cond2 & "','" & strCond(1) & "','" & Cond4 & "'"
                            InitializeCommand("SQL")
                            Call FillDataSet(dstReport, "Emp_Leave", "SQL")
                            Exit Select
                        End If
                        ' All other leave codes share this single fill into Emp_Leave.
                        InitializeCommand("SQL")
                        Call FillDataSet(dstReport, "Emp_Leave", "SQL")
                    ' OD reports: YEARLYMATRIX calls the summary procedure and OD_DETAIL the
                    ' detail one. Both use the hand-built dates with the employee id last.
                    Case 9
                        If Cond1 = "YEARLYMATRIX" Then
                            SQL = "exec sp_OD_Leave_Summary '" & dtpFrom.Year.ToString & "-" & dtpFrom.Month.ToString & "-" & dtpFrom.Day.ToString & "','" & dtTo.Year.ToString & "-" & dtTo.Month & "-" & dtTo.Day & "','" & strEmpID & "'"
                        ElseIf Cond1 = "OD_DETAIL" Then
                            SQL = "exec sp_OD_Leave_Detail '" & dtpFrom.Year.ToString & "-" & dtpFrom.Month.ToString & "-" & dtpFrom.Day.ToString & "','" & dtTo.Year.ToString & "-" & dtTo.Month & "-" & dtTo.Day & "','" & strEmpID & "'"
                        End If
                        InitializeCommand(strDbtype)
                        Call FillDataSet(dstReport, "Emp_Leave", strDbtype)
                    ' Shift schedule: dates only, with no time, and the rows go into
                    ' Shift_Schedule.
                    Case 10
                        SQL = "Exec MySP_EmpShiftSchedule '" & strEmpID & "','" & dtpFrom.ToString("MM/dd/yyyy") & "','" & dtTo.ToString("MM/dd/yyyy") & "'"
                        InitializeCommand(strDbtype)
                        Call FillDataSet(dstReport, "Shift_Schedule", strDbtype)
                    ' Master lists: a fixed set of Cond1 names map to inline queries, and any
                    ' other name goes to sp_Get_Master. Every variant writes to the Master table.
                    Case 11
                        If Cond1 = "BRANCH" Then
                            ' Builds a one-line branch address. Each part after the address lines
                            ' gets a leading separator, a comma or a dash before the pin code,
                            ' when something precedes it. When everything before it is empty, the
                            ' part is emitted bare. With addressL1 A, empty addressL2, city X, no
                            ' state, pin 123 and country Y, the result is "A , X-123, Y". A NULL
                            ' part makes datalength NULL, so its tests are not true and it adds
                            ' nothing.
                            SQL = "select isnull(a.id,0) id,isnull(a.name,'') name, isnull(a.branch_phoneno,'') branch_phoneno,isnull(a.branch_mobileno,'') branch_mobileno,isnull(a.branch_email,'') branch_email, isnull(a.addressL1,'') + space(1) + isnull(a.addressL2,'') + case when (datalength(a.addressL1)=0 and datalength(a.addressL2)= 0) then isnull(b.name,'') when datalength(b.name)>0 then ', ' + isnull(b.name,'') else '' end + case when (datalength(a.addressL1)=0 and datalength(a.addressL2)= 0 and datalength(b.name)=0) then isnull(c.name,'') when datalength(c.name)>0 then ', ' + isnull(c.name,'') else '' end + case when (datalength(a.addressL1)=0 and datalength(a.addressL2)= 0 and datalength(b.name)=0 and datalength(c.name)=0) then isnull(a.pin_code,'') when datalength(a.pin_code)>0 then '-' + isnull(a.pin_code,'') else '' end + case when (datalength(a.addressL1)=0 and datalength(a.addressL2)= 0 and datalength(b.name)=0 and datalength(c.name)=0 and datalength(a.pin_code)=0) then isnull(d.name,'') when datalength(d.name)>0 then ', ' + isnull(d.name,'') else '' end address, isnull(a.remarks,'') remarks,isnull(a.addressL1,'') addressL1, isnull(a.addressL2,'') addressL2, isnull(d.name,'') country_id,isnull(c.name,'') state_id,isnull(b.name,'') city_id,isnull(a.pin_code,'') pin_code from branch_master a left outer join country_state_city b on a.city_id=b.id and b.tag_type='city' left outer join country_state_city c on a.state_id=c.id and c.tag_type='state' left outer join country_state_city d on a.country_id=d.id and d.tag_type='country' order by name"
                        ElseIf Cond1 = "SHIFTMASTER" Then
                            ' Shift list: start and end use style 108 (hh:mi:ss), and NULL counts
                            ' become 0. Status N reads Night Shift; any other value, NULL
                            ' included, reads Day Shift. Ids 101, 102 and 103 are left out.
                            SQL = "Select isnull(id,0) as id,isnull(name,'') as name,isnull(disp_name,'') as disp_name ,convert(varchar,shift_start,108)as shift_start,convert(varchar,shift_end,108)as shift_end,isnull(shift_minute,0) as shift_minute ,isnull(expected_minute,0) as expected_minute,isnull(totalbreak_no,0) as totalbreak_no ,apply_month,case shift_status when 'N' then 'Night Shift' else 'Day Shift' end as shift_status from shift_master where id not in(101,102,103) order by name"
                        ElseIf Cond1 = "SHIFTGROUP" Then
                            ' Shift groups come from emp_common_master rows tagged SHIFTGROUP that
                            ' have at least one grp_master_assign row. DISTINCT collapses the
                            ' duplicates the join creates, and datename shows the applicable month
                            ' by name.
                            SQL = "Select distinct isnull(id,0) as id, isnull(name,'') as name, isnull(disp_name,'') as disp_name,datename(mm,applicable_month)as applicable_month from emp_common_master a inner join  grp_master_assign b on a.id=b.grp_id and a.tag_type='SHIFTGROUP' order by  name"
                        ElseIf Cond1 = "ROSTERMASTER" Then
                            ' Rosters are joined to their category and shift group, with start and
                            ' end dates in style 103 (dd/mm/yyyy).
                            SQL = "select distinct a.id,a.name,b.name as category_name,c.name as shift_grp_name,pattern_type,convert(varchar,start_date,103)start_date,convert(varchar,end_date,103)end_date,b.applicable_date,isnull(a.first_weekly_off,'') as first_weekly_off ,isnull(a.second_weekly_off,'') as second_weekly_off,isnull(on_days,'') as on_days,isnull(days_status,'') as days_status  from roster_master a inner join category_master_tra b on a.category_id=b.id inner join emp_common_master c on c.tag_type='shiftgroup' and c.id=a.shift_grp_id order by name"

                        ElseIf Cond1 = "COUNTRY" Then
                            SQL = "Select isnull(id,0) as id, isnull(name,'') as name,isnull(remarks,'') remarks from country_state_city where tag_type='COUNTRY' order by  name"
                        ElseIf Cond1 = "STATE" Then
                            ' Country, state and city share one table that refers to itself. A
                            ' state's parent_id points at its country and a city's at its state,
                            ' so the city query walks two levels. The inner joins drop rows whose
                            ' parent is missing.
                            SQL = "Select isnull(a.id,0) as id, isnull(a.name,'') as name, isnull(b.name,'') country, isnull(a.remarks,'') remarks from country_state_city a inner join country_state_city b on a.parent_id=b.id where a.tag_type='STATE' order by name"
                        ElseIf Cond1 = "CITY" Then
                            SQL = "Select isnull(a.id,0) as id, isnull(a.name,'') as name, isnull(a.pin_code,'') pin_code,isnull(a.std_code,'') std_code, isnull(b.name,'') state, isnull(c.name,'') country, isnull(a.remarks,'') remarks from country_state_city a inner join country_state_city b on a.parent_id=b.id inner join country_state_city c on b.parent_id=c.id where a.tag_type='CITY' order by name"
                        ElseIf Cond1 = "EMPGROUP" Then
                            ' A NULL applicable date is shown as a fixed early default in
                            ' dd/mm/yyyy form, and a missing weekly off as None.
                            SQL = "select distinct isnull(id,0) id,isnull(name,'') name, convert(varchar, isnull(applicable_date,'01/01/1900'),103) applicable_date, isnull(first_weekly_off,'None') first_weekly_off, isnull(second_weekly_off,'None') second_weekly_off, isnull(remarks,'') remarks from category_master_tra order by name"
                        ElseIf Cond1 = "COMPANY" Then
                            ' On this path company details come from school_master, with city,
                            ' state and country names looked up in emp_common_master. The Access
                            ' and Oracle paths read company_detail instead. A space precedes each
                            ' separator, and user_name falls back to Any when no login matches.
                            SQL = "select a.id,isnull(code,'') code, isnull(school_nm,'')name,isnull(addressL1,'') + space(1) + isnull(addressL2,'') + space(1) + case when datalength(c.name )>0 then ', ' + isnull(c.name,'') else '' end + space(1) + case when datalength(d.name)>0 then ', ' + isnull(d.name,'') else '' end + space(1) + case when datalength(pin_code)>0 then '- ' + isnull(pin_code,'') else '' end + space(1) + case when datalength(e.name )>0 then ', ' + isnull(e.name,'') else '' end as address, isnull(addressL1,'') addressL1,isnull(addressL2,'') addressL2,isnull(e.name ,'') country_nm,isnull(d.name,'')state_nm,isnull(c.name,'')city_nm,isnull(pin_code,'') pin_code, isnull(phone_no,'')branch_phoneno ,isnull(email_id,'')branch_email,isnull(website,'')website,isnull(tin_no,'') tin_no, isnull(pan_no,'') pan_no, isnull(school_tag ,'') comp_tag, isnull(user_id,0) user_id, isnull(b.login_name,'Any') user_name  from school_master  a left outer join login_info b on a.user_id=b.id left outer join emp_common_master c  on a.city_id=c.id and c.tag_type= 'CITY' left outer join emp_common_master d on a.state_id=d.id and d.tag_type ='STATE' left outer join  emp_common_master e on a.country_id = e.id and e.tag_type = 'COUNTRY' order by code"

                        ElseIf Cond1 = "EMPGROUPWITHRULE" Then
                            ' Only groups with applied = 1 appear, one row per group and rule,
                            ' ordered by name and then rule id.
                            SQL = "select distinct isnull(a.id,0) group_id,isnull(a.name,'')name,convert(varchar, isnull(a.applicable_date,'01/01/1900'),103) applicable_date, isnull(a.first_weekly_off,'None') first_weekly_off, isnull(a.second_weekly_off,'None') second_weekly_off, isnull(a.remarks,'') remarks,a.rule_name as [rules],isnull(a.time_value,0)timevalue,isnull(a.deduct_value,0) deductvalue,a.rule_id as ID from category_master_tra a where a.applied=1 order by name,id"
                        ElseIf Cond1 = "RULES" Then
                            SQL = "select  isnull(name,'')name,isnull(time_value,0) as timevalue,isnull(deduct_value,0) as deductvalue,id from category_rules order by id"
                        Else
                            ' Any other Cond1 is handed to sp_Get_Master as a quoted name.
                            SQL = "exec sp_Get_Master '" & Cond1 & "'"
                        End If
                        InitializeCommand(strDbtype)
                        Call FillDataSet(dstReport, "Master", strDbtype)
                    ' Memo templates: Cond2 must hold integer text, because Convert.ToInt32 throws
                    ' FormatException on empty or non-numeric input. A Cond2 passed as Nothing was
                    ' already turned into an empty string at the top. intCaller goes out as the
                    ' fifth argument, so one procedure serves all three callers.
                    Case 12, 13, 14
                        SQL = "Exec Sp_memo '" & strEmpID & "','" & Convert.ToInt32(Cond2) & "','" & dtpFrom.ToString("MM/dd/yyyy") & "','" & dtTo.ToString("MM/dd/yyyy") & "','" & intCaller & "'"
                        InitializeCommand("SQL")
                        Call FillDataSet(dstReport, "Template", "SQL")
                    ' Same call shape as the memo procedure, plus Cond5 as a sixth argument, which
                    ' is also converted to an integer first.
                    Case 15, 16, 17
                        SQL = "Exec Sp_memoCon '" & strEmpID & "','" & Convert.ToInt32(Cond2) & "','" & dtpFrom.ToString("MM/dd/yyyy") & "','" & dtTo.ToString("MM/dd/yyyy") & "','" & intCaller & "','" & Convert.ToInt32(Cond5) & "'"
                        InitializeCommand("SQL")
                        Call FillDataSet(dstReport, "Template", "SQL")
                    ' Here the caller number comes before Cond2, unlike the two memo procedures
                    ' above.
                    Case 18, 19, 20
                        SQL = "Exec Sp_ConReport '" & strEmpID & "','" & dtpFrom.ToString("MM/dd/yyyy") & "','" & dtTo.ToString("MM/dd/yyyy") & "','" & intCaller & "','" & Convert.ToInt32(Cond2) & "'"
                        InitializeCommand("SQL")
                        Call FillDataSet(dstReport, "Template", "SQL")
                    ' Overtime register for callers 21 and 22: both ends are formatted as bare
                    ' dates, and Cond2 is the last argument. Cond2 also chooses the table:
                    ' TOTAL_LOSS fills TimeLoss_Daily and anything else fills Salary_Report.
                    Case 21, 22
                        SQL = "exec [MySP_OverTime_Register]  '" & strEmpID & "', '" & dtpFrom.ToString("MM/dd/yyyy") & "','" & dtTo.ToString("MM/dd/yyyy") & "','" & Cond2 & "'"
                        InitializeCommand("SQL")
                        If Cond2 = "TOTAL_LOSS" Then
                            Call FillDataSet(dstReport, "TimeLoss_Daily", "SQL")
                        Else
                            Call FillDataSet(dstReport, "Salary_Report", "SQL")
                        End If
                    ' Attendance graph: Cond2 goes in unquoted as the first argument, Cond4
                    ' second, then the dates, and Cond1 last.
                    Case 23
                        SQL = "Exec SP_DailyAttendanceGraph " & Cond2 & ",'" & Cond4 & "','" & dtpFrom.ToString("MM/dd/yyyy") & "','" & dtTo.ToString("MM/dd/yyyy") & "','" & Cond1 & "' "
                        InitializeCommand("SQL")
                        Call FillDataSet(dstReport, "DAILYPERFORMANCEGRAPH", "SQL")
                    ' Only LEFT_DATE or JOIN_DATE, in any letter case, build a call. Cond1 is sent
                    ' as given and comes before the range and employee id.
                    Case 24
                        If (Cond1.ToUpper = "LEFT_DATE") Or (Cond1.ToUpper = "JOIN_DATE") Then
                            SQL = "exec sp_Employees_Left_Join '" & Cond1 & "','" & dtpFrom.ToString("MM/dd/yyyy HH:mm:ss") & "','" & dtTo.ToString("MM/dd/yyyy HH:mm:ss") & "','" & strEmpID & "' "
                        End If
                        InitializeCommand("SQL")
                        Call FillDataSet(dstReport, "Emp_Info_PaySlip", "SQL")
                    ' Image data: only the three listed Cond1 values build a call, with the
                    ' employee id first. The rows go to Present_Absent.
                    Case 25
                        If Cond1 = "IMAGEDATA" Or Cond1 = "ALL" Or Cond1 = "WITHOUTIMAGE" Then
                            SQL = "exec [GetImageData]  '" & strEmpID & "', '" & Cond1 & "' "
                        End If
                        InitializeCommand("SQL")
                        Call FillDataSet(dstReport, "Present_Absent", "SQL")
                    ' Cases 26, 27 and 35 all write to Emp_Info_PaySlip, the same table name the
                    ' pay slip and Form 12 reports use, each from a different procedure.
                    Case 26
                        SQL = "exec sp_Emp_Working_Left '" & Cond1 & "','" & dtpFrom.ToString("MM/dd/yyyy HH:mm:ss") & "','" & dtTo.ToString("MM/dd/yyyy HH:mm:ss") & "','" & strEmpID & "' "
                        InitializeCommand("SQL")
                        Call FillDataSet(dstReport, "Emp_Info_PaySlip", "SQL")
                    Case 27
                        ' Employee count takes no dates, only Cond1 and the employee id.
                        SQL = "exec sp_Employee_Count '" & Cond1 & "','" & strEmpID & "' "
                        InitializeCommand("SQL")
                        Call FillDataSet(dstReport, "Emp_Info_PaySlip", "SQL")
                    Case 35
                        ' The MIS report puts the date range first, then Cond1, with strEmpID
                        ' last.
                        SQL = "exec sp_mis_report '" & dtpFrom.ToString("MM/dd/yyyy HH:mm:ss") & "','" & dtTo.ToString("MM/dd/yyyy HH:mm:ss") & "','" & Cond1 & "','" & strEmpID & "' "
                        InitializeCommand("SQL")
                        Call FillDataSet(dstReport, "Emp_Info_PaySlip", "SQL")
                    ' Device report: only Dev_1 and Dev_2 build a call, with Cond2 passed through.
                    ' The rows go to Daily_Attendance.
                    Case 36
                        If (Cond2 = "Dev_1" Or Cond2 = "Dev_2") Then
                            SQL = "exec sp_DeviceReport '" & dtpFrom.ToString("MM/dd/yyyy HH:mm:ss") & "','" & dtTo.ToString("MM/dd/yyyy HH:mm:ss") & "','" & Cond2 & "','" & strEmpID & "' "
                        End If
                        InitializeCommand("SQL")
                        Call FillDataSet(dstReport, "Daily_Attendance", "SQL")
                    ' Student reports: each variant fills its own table and runs its own
                    ' InitializeCommand inside its branch, so a Cond2 outside the three names runs
                    ' nothing. Cond1 is appended without quotes as the last argument.
                    Case 37
                        If (Cond2 = "STUDENT_WISEATT_PER") Then
                            SQL = "exec sp_studentWiseAtt_per '" & strEmpID & "', '" & dtpFrom.ToString("MM/dd/yyyy HH:mm") & "' , '" & dtTo.ToString("MM/dd/yyyy HH:mm") & "', " & Cond1 & ""
                            InitializeCommand(strDbtype)
                            Call FillDataSet(dstReport, "dt_stu_attper", strDbtype)
                        ElseIf Cond2 = "PUNCH_DETAILS" Then
                            SQL = "exec sp_stu_punchDetails '" & strEmpID & "', '" & dtpFrom.ToString("MM/dd/yyyy HH:mm") & "' , '" & dtTo.ToString("MM/dd/yyyy HH:mm") & "'," & Cond1 & ""
                            InitializeCommand(strDbtype)
                            Call FillDataSet(dstReport, "dt_studentpunch", strDbtype)
                        ElseIf Cond2 = "STUDENTWISE_ATT" Then
                            ' STUDENTWISE_ATT adds Cond4 as a quoted argument before the unquoted
                            ' Cond1.
                            SQL = "exec sp_Stu_AttendanceReport '" & strEmpID & "', '" & dtpFrom.ToString("MM/dd/yyyy HH:mm") & "' , '" & dtTo.ToString("MM/dd/yyyy HH:mm") & "','" & Cond4 & "'," & Cond1 & ""
                            InitializeCommand(strDbtype)
                            Call FillDataSet(dstReport, "DT_Stu_Attendance", strDbtype)
                        End If
                    ' Batch reports: the six Cond2 names share one procedure, which receives Cond2
                    ' to choose the grouping. Any other Cond2 runs nothing.
                    Case 38
                        If (Cond2 = "BATCH_WISE_SUB") Or (Cond2 = "SUB_WISE_BATCH") Or (Cond2 = "BATCH_WISE_CLASS") Or (Cond2 = "CLASS_WISE_BATCH") Or (Cond2 = "BATCH_WISE_STU") Or (Cond2 = "STU_WISE_BATCH") Then
                            SQL = "exec [sp_report_batch] '" & strEmpID & "', '" & dtpFrom.ToString("MM/dd/yyyy HH:mm") & "' , '" & dtTo.ToString("MM/dd/yyyy HH:mm") & "', '" & Cond2 & "'"
                            InitializeCommand(strDbtype)
                            Call FillDataSet(dstReport, "Dt_Batch_Report", strDbtype)
                        End If
                    ' Student list: Cond2 is the second argument, and the rows share the
                    ' Dt_Batch_Report table name with the batch reports.
                    Case 39
                        SQL = "exec [MySP_StudentInfoList] '" & strEmpID & "','" & Cond2 & "' "
                        InitializeCommand(strDbtype)
                        Call FillDataSet(dstReport, "Dt_Batch_Report", strDbtype)
                End Select
            ElseIf strDbtype.ToUpper = "ACCESS" Then
                ' Access path: most cases call a helper with strConstring and replace dstReport
                ' with the DataSet it returns. Cases 1, 2, 3, 8, 18 to 20 and 21 to 22 pass
                ' dtpFrom.Date and dtTo.Date, which drops every time, the 23:59 included. Most of
                ' the others pass the full values.
                Select Case intCaller
                    Case 1
                        ' The PRESENT/ONDUTY code mapping used on the SQL and Oracle paths is not
                        ' done here. Cond1 reaches the helper as text.
                        dstReport = MySP_PresentAbsent(strConstring, strEmpID, dtpFrom.Date, dtTo.Date, Cond1, strDbtype)
                        dstReport = dstReport
                    Case 2
                        ' The punch variants mirror the SQL path without IN_OUT or GOLDEN, so
                        ' those two Cond2 values return an empty DataSet.
                        If Cond2.ToUpper.Trim = "SUMMARY" Or Cond2.ToUpper.Trim = "GRPSUMMARY" Then
                            dstReport = MySP_PunchSummary(strConstring, strEmpID, dtpFrom.Date, dtTo.Date, Cond1, Cond3, Cond4, strDbtype)
                        ElseIf Cond2.ToUpper.Trim = "DETAIL" Or Cond2.ToUpper.Trim = "GRPDETAIL" Then
                            dstReport = MySP_PunchDetail(strConstring, strEmpID, dtpFrom.Date, dtTo.Date, Cond1, Cond3, Cond4, strDbtype)
                        ElseIf Cond2.ToUpper.Trim = "MATRIX" Or Cond2.ToUpper.Trim = "GRPBYDATE" Then
                            dstReport = MySP_PunchMatrix(strConstring, strEmpID, dtpFrom.Date, dtTo.Date, Cond1, Cond3, Cond4, strDbtype)
                        ElseIf Cond2.ToUpper.Trim = "PUNCH_IMAGE" Then
                            dstReport = MySP_PunchDetail_WithImage(strConstring, strEmpID, dtpFrom.Date, dtTo.Date, Cond1, Cond3, Cond4, strDbtype)
                        ElseIf Cond2.ToUpper.Trim = "RAW_PUNCH" Then
                            dstReport = MySP_RawPunchDetail(strConstring, strEmpID, dtpFrom.Date, dtTo.Date, Cond1, Cond3, Cond4, strDbtype)
                        ElseIf Cond2.ToUpper.Trim = "DEVICE_PUNCH" Then
                            dstReport = MySP_DevicewisePunch(strConstring, strEmpID, dtpFrom.Date, dtTo.Date, Cond1, Cond3, Cond4, strDbtype)
                        End If
                        dstReport = dstReport
                    Case 3
                        ' On this path Cond4 is read with ToUpper directly. HALFDAY picks the
                        ' session helper; everything else, CARDWISE included, goes to the standard
                        ' one.
                        If Cond4.ToUpper = "HALFDAY" Then
                            dstReport = MySP_DailyAttendance_Session(strConstring, strEmpID, dtpFrom.Date, dtTo.Date, Cond1, Cond2, Cond3, Cond4, strDbtype)
                            dstReport = dstReport
                        Else
                            dstReport = MySP_DailyAttendance(strConstring, strEmpID, dtpFrom.Date, dtTo.Date, Cond1, Cond2, Cond3, Cond4, strDbtype)
                            dstReport = dstReport
                        End If
                    Case 21, 22
                        ' Callers 21 and 22 both reach the overtime helper with Cond2, and the
                        ' dates have their time removed.
                        dstReport = MySP_OverTime_Register(strConstring, strEmpID, dtpFrom.Date, dtTo.Date, Cond2, strDbtype)
                        dstReport = dstReport
                    Case 18, 19, 20
                        ' Cond2 must be integer text here, as on the SQL path, or Convert.ToInt32
                        ' throws before the helper runs.
                        dstReport = Sp_ConReport(strConstring, strEmpID, dtpFrom.Date, dtTo.Date, intCaller, Convert.ToInt32(Cond2), strDbtype)
                        dstReport = dstReport
                    Case 26
                        ' The working/left and employee count helpers take Cond1 before strEmpID.
                        dstReport = sp_Emp_Working_Left(strConstring, Cond1, strEmpID, dtpFrom, dtTo, strDbtype)
                        dstReport = dstReport
                    Case 27
                        dstReport = sp_Employee_Count(strConstring, Cond1, strEmpID, strDbtype)
                        dstReport = dstReport
                    Case 24
                        If (Cond1.ToUpper = "LEFT_DATE") Or (Cond1.ToUpper = "JOIN_DATE") Then
                            dstReport = sp_Employees_Left_Join(strConstring, Cond1, strEmpID, dtpFrom, dtTo, strDbtype)
                            dstReport = dstReport
                        End If
                    Case 12, 13, 14
                        dstReport = sp_memo(strConstring, strEmpID, Convert.ToInt32(Cond2), dtpFrom, dtTo, intCaller, strDbtype)
                        dstReport = dstReport
                    Case 15, 16, 17
                        dstReport = sp_memoCon(strConstring, strEmpID, Convert.ToInt32(Cond2), dtpFrom, dtTo, intCaller, Convert.ToInt32(Cond5), strDbtype)
                        dstReport = dstReport
                    Case 23
                        dstReport = SP_DailyAttendanceGraph(strConstring, Convert.ToInt32(Cond2), Cond4, dtpFrom, dtTo, Cond1, strDbtype)
                        dstReport = dstReport
                    Case 25
                        If Cond1 = "IMAGEDATA" Or Cond1 = "ALL" Or Cond1 = "WITHOUTIMAGE" Then
                            ' Only the three listed values reach the helper. Any other Cond1
                            ' leaves the empty DataSet.
                            dstReport = GetImageData(strConstring, Cond1, strEmpID, strDbtype)
                            dstReport = dstReport
                        End If
                    Case 4
                        ' The pay slip helper gets only year and month as integers taken from
                        ' dtpFrom, plus the employee id.
                        dstReport = MySP_PaySlip(strConstring, strEmpID, dtpFrom.Date.Year, dtpFrom.Date.Month, strDbtype)
                        dstReport = dstReport
                    Case 7
                        dstReport = MySP_EmployeeInfoList(strConstring, strEmpID, Cond1, strDbtype)
                        dstReport = dstReport
                    Case 10
                        dstReport = MySP_EmpShiftSchedule(strConstring, strEmpID, dtpFrom, dtTo, strDbtype)
                        dstReport = dstReport
                    Case 11
                        ' Master lists use Access SQL. iif(isnull(x), d, x) plays the role of
                        ' isnull or nvl, switch(cond, value, ..., true, default) that of CASE, and
                        ' format handles date text. The address logic matches the SQL Server
                        ' version, but uses len instead of datalength and trims the whole result.
                        If Cond1 = "BRANCH" Then
                            SQL = "select iif(isnull(a.id),0,a.id) as id,trim(iif(isnull(a.name),'',a.name)) as name,trim (iif(isnull(a.branch_phoneno),'',a.branch_phoneno) )as branch_phoneno,trim(iif(isnull(a.branch_mobileno),'',a.branch_mobileno)) as branch_mobileno,trim(iif(isnull(a.branch_email),'',a.branch_email)) as branch_email,trim(iif( isnull(a.addressL1),'',a.addressL1) + space(1) +iif( isnull(a.addressL2),'',a.addressL2) + switch ((len(a.addressL1)=0 and len(a.addressL2)= 0) ,iif(isnull(b.name),'',b.name) , len(b.name)>0 ,', ' + iif(isnull(b.name),'',b.name),true,'')  + switch ( (len(a.addressL1)=0 and (len(a.addressL2)= 0) and (len(b.name)=0)) ,iif( isnull(c.name),'',c.name) , len(c.name)>0 , ', ' + iif(isnull(c.name),'',c.name) ,true, '')+ switch ((len(a.addressL1)=0 and len(a.addressL2)= 0 and len(b.name)=0 and len(c.name)=0) ,iif(isnull(a.pin_code),'',a.pin_code) , len(a.pin_code)>0 , '-' + iif(isnull(a.pin_code),'',a.pin_code) , true,'') + switch ((len(a.addressL1)=0 and len(a.addressL2)= 0 and len(b.name)=0 and len(c.name)=0 and len(a.pin_code)=0) ,iif(isnull(d.name),'',d.name) ,len(d.name)>0 , ', ' + iif(isnull(d.name),'',d.name) ,true,'')) as address, trim(iif(isnull(a.remarks),'',a.remarks)) as remarks,trim(iif(isnull(a.addressL1),'',a.addressL1)) as  addressL1,trim( iif(isnull(a.addressL2),'',a.addressL2)) as  addressL2,trim(iif( isnull(d.name),'',d.name)) as  country_id,trim(iif(isnull(c.name),'',c.name)) as  state_id,trim(iif(isnull(b.name),'',b.name)) as city_id,trim(iif(isnull(a.pin_code),'',a.pin_code) )as pin_code from(( branch_master a left  join country_state_city b on (a.city_id=b.id and b.tag_type='city')) left  join country_state_city c on (a.state_id=c.id and c.tag_type='state')) left  join country_state_city d on (a.country_id=d.id and d.tag_type='country') order by trim(iif(isnull(a.name),'',a.name))"
                        ElseIf Cond1 = "SHIFTMASTER" Then
                            ' Shift start and end are formatted with the short date named format
                            ' here. The SQL Server path returns hh:mi:ss text instead.
                            SQL = "Select iif(isnull(id),0,id) as id,trim( iif(isnull(name),'',name)) as name,trim(iif( isnull(disp_name),'',disp_name)) as disp_name ,format(shift_start,'short date') as shift_start,format(shift_end,'short date')as shift_end,iif(isnull(shift_minute),0,shift_minute) as shift_minute ,iif(isnull(expected_minute),0,expected_minute) as expected_minute,iif(isnull(totalbreak_no),0,totalbreak_no) as totalbreak_no ,apply_month,switch( shift_status = 'N' , 'Night Shift' ,true ,'Day Shift' ) as shift_status from shift_master where id not in(101,102,103) order by trim( iif(isnull(name),'',name) )"
                        ElseIf Cond1 = "SHIFTGROUP" Then
                            SQL = "Select distinct iif(isnull(id),0,id) as id, trim( iif(isnull(name),'',name)) as name,trim( iif(isnull(disp_name),'',disp_name)) as disp_name,format(applicable_month,'mmmm')as applicable_month from emp_common_master a inner join  grp_master_assign b on (a.id=b.grp_id and a.tag_type='SHIFTGROUP' ) order by trim( iif(isnull(name),'',name) )"
                        ElseIf Cond1 = "ROSTERMASTER" Then
                            SQL = "select distinct a.id,trim(a.name) as name,trim(b.name) as category_name,trim(c.name) as shift_grp_name,trim(pattern_type),format(start_date,'short date') as start_date,format(end_date,'short date') as end_date,b.applicable_date,trim(iif(isnull(a.first_weekly_off),'',a.first_weekly_off) ) as first_weekly_off ,trim(iif(isnull(a.second_weekly_off),'',a.second_weekly_off)) as second_weekly_off,iif(isnull(on_days),'',on_days) as on_days,trim(iif(isnull(days_status),'',days_status) )as days_status  from (roster_master a inner join category_master_tra b on a.category_id=b.id )inner join emp_common_master c on (c.tag_type='shiftgroup' and c.id=a.shift_grp_id ) order by trim(a.name)"
                        ElseIf Cond1 = "COUNTRY" Then
                            SQL = "Select iif(isnull(id),0,id) as id, trim(iif(isnull(name),'',name)) as name, trim( iif(isnull(remarks),'',remarks) ) as remarks from country_state_city where tag_type='COUNTRY' order by trim(iif(isnull(name),'',name))"
                        ElseIf Cond1 = "STATE" Then
                            SQL = "Select iif(isnull(a.id),0,a.id) as id, trim( iif( isnull(a.name),'',a.name)) as name,  trim(iif( isnull(b.name),'',b.name) )as country, trim( iif( isnull(a.remarks),'',a.remarks)) as remarks from country_state_city a inner join country_state_city b on a.parent_id=b.id where a.tag_type='STATE' order by trim(iif(isnull(a.name),'',a.name))"
                        ElseIf Cond1 = "CITY" Then
                            SQL = "Select iif(isnull(a.id),0,a.id) as id, trim( iif( isnull(a.name),'',a.name) ) as name, trim(iif( isnull(a.pin_code),'',a.pin_code) ) as pin_code, trim (iif( isnull(a.std_code),'',a.std_code)) as std_code, trim( iif(isnull(b.name),'',b.name)) as state, trim( iif( isnull(c.name),'',c.name) ) as country ,trim( iif( isnull(a.remarks),'',a.remarks) ) as remarks from ( country_state_city a inner join country_state_city b on a.parent_id=b.id ) inner join country_state_city c on b.parent_id=c.id where a.tag_type='CITY' order by trim(iif(isnull(a.name),'',a.name))"
                        ElseIf Cond1 = "EMPGROUP" Then
                            ' A missing applicable date becomes a fixed early default formatted as
                            ' a short date, and a missing weekly off becomes None.
                            SQL = "select distinct iif(isnull(id),0,id) as id, trim( iif( isnull(name),'',name)) as name, format( iif(isnull(applicable_date),'1900-01-01',applicable_date),'short date') as  applicable_date, trim( iif( isnull(first_weekly_off),'None',first_weekly_off) ) as first_weekly_off,     trim(iif(isnull(second_weekly_off),'None',second_weekly_off) ) as second_weekly_off, trim( iif( isnull(remarks),'',remarks) ) as remarks from category_master_tra"
                        ElseIf Cond1 = "COMPANY" Then
                            ' Company details come from company_detail, with city, state and
                            ' country names stored on the row itself. The address parts are
                            ' separated by single spaces and the whole value is trimmed.
                            SQL = "select a.id, trim( iif( isnull(code),'',code)) as code, trim( iif(isnull(company_nm),'',company_nm)  ) as name, trim( iif( isnull(addressL1),'',addressL1) + space(1) + iif( isnull(addressL2),'',addressL2) + space(1) + switch ( len(city_nm)>0 , ', ' +  iif( isnull(city_nm),'',city_nm) ,true, '' ) + space(1) + switch( len(state_nm)>0 , ', ' + iif( isnull(state_nm),'',state_nm) ,true, '' ) + space(1) + switch( len(pin_code)>0 , '- ' + iif( isnull(pin_code),'',pin_code) ,true ,'' ) + space(1) + switch ( len(country_nm)>0 , ', ' + iif( isnull(country_nm),'',country_nm) ,true, '' ) ) as address, trim( iif( isnull(addressL1),'',addressL1) ) as addressL1, trim( iif( isnull(addressL2),'',addressL2) ) as addressL2, trim( iif( isnull(country_nm),'',country_nm)) as country_nm, trim( iif( isnull(state_nm),'',state_nm ) )as state_nm, trim (iif( isnull(city_nm),'',city_nm) )as city_nm, trim( iif( isnull(pin_code),'',pin_code) ) as pin_code, trim (iif( isnull(phone_no),'',phone_no)) as branch_phoneno ,trim( iif( isnull(email_id),'',email_id) ) as branch_email,trim(  iif(isnull(website),'',website) ) as  website,trim(iif(isnull(tin_no),'',tin_no)) as tin_no,trim( iif(isnull(pan_no),'',pan_no) )as pan_no,trim( iif(isnull(comp_tag),'',comp_tag) ) as comp_tag, iif( isnull(user_id),0,user_id) as user_id,trim( iif(isnull(b.login_name),'Any',b.login_name)) as user_name  from company_detail a left  join login_info b on a.user_id=b.id order by trim( iif( isnull(code),'',code))"
                        ElseIf Cond1 = "EMPGROUPWITHRULE" Then
                            SQL = "select distinct a.id as group_id, trim( iif(isnull(a.name),'',a.name) ) as name, format( iif(isnull(a.applicable_date),'1900-01-01',a.applicable_date),'short date') as  applicable_date, trim( iif( isnull(a.first_weekly_off),'None',a.first_weekly_off) )as first_weekly_off, trim( iif(isnull(a.second_weekly_off),'None',a.second_weekly_off) )as  second_weekly_off,trim( iif(isnull(a.remarks),'',a.remarks) ) as remarks, trim(a.rule_name) as rules, iif(isnull(a.time_value),0,a.time_value) as timevalue,trim( iif(isnull(a.deduct_value),0,a.deduct_value) ) as deductvalue,a.rule_id as ID from category_master_tra a where a.applied=1 order by trim( iif(isnull(a.name),'',a.name) ),a.rule_id"
                        ElseIf Cond1 = "RULES" Then
                            ' Rule ids are converted with cint both for output and for ordering,
                            ' so they sort as numbers.
                            SQL = "select cint(ID) as ID,trim( iif( isnull(name),'',name) ) as name,iif(isnull(time_value),0,time_value) as timevalue, trim( iif( isnull(deduct_value),0,deduct_value) ) as deductvalue from category_rules order by cint(ID)"
                        Else
                            ' Other master names go to the sp_Get_Master helper. Exit Select skips
                            ' the shared fill below, which serves only the inline queries above.
                            dstReport = sp_Get_Master(strConstring, Cond1, strDbtype)
                            dstReport = dstReport
                            Exit Select
                        End If
                        ' All inline Access master queries share this fill into Master.
                        InitializeCommand(strDbtype)
                        Call FillDataSet(dstReport, "Master", strDbtype)
                    Case 9
                        If Cond1 = "YEARLYMATRIX" Then
                            ' YEARLYMATRIX and OD_DETAIL call their helpers with the full dtpFrom
                            ' and dtTo.
                            dstReport = sp_OD_Leave_Summary(strConstring, strEmpID, dtpFrom, dtTo, strDbtype)
                            dstReport = dstReport
                        ElseIf Cond1 = "OD_DETAIL" Then
                            dstReport = sp_OD_Leave_Detail(strConstring, strEmpID, dtpFrom, dtTo, strDbtype)
                            dstReport = dstReport
                        Else
                            InitializeCommand(strDbtype)
                            Call FillDataSet(dstReport, "Emp_Leave", strDbtype)
                        End If
                    Case 5
                        If Cond1.ToUpper = "SUMMARY" Then
                            ' Salary reports use the year and month of dtpFrom. PAID_DTL has no
                            ' branch here and returns an empty DataSet.
                            dstReport = MySP_SalarySummary(strConstring, dtpFrom.Date.Year, dtpFrom.Date.Month, strEmpID, strDbtype)
                            dstReport = dstReport
                        ElseIf Cond1.ToUpper = "PAIDMATRIX" Then
                            dstReport = MySP_SalaryPaidMatrix(strConstring, dtpFrom.Date.Year, dtpFrom.Date.Month, strEmpID, strDbtype)
                            dstReport = dstReport
                        ElseIf Cond1.ToUpper = "RATEMATRIX" Then
                            dstReport = MySP_SalaryRateMatrix(strConstring, dtpFrom.Date.Year, dtpFrom.Date.Month, strEmpID, strDbtype)
                            dstReport = dstReport
                        End If
                    ' Monthly and performance reports call one helper per code with the full
                    ' dtpFrom and dtTo. The timing, percentage and timing-summary helpers also
                    ' receive Cond1.
                    Case 6 ' Report
                        If Cond1 = "SUMMARY" Then
                            dstReport = MySP_MonthlySummary(strConstring, strEmpID, dtpFrom, dtTo, strDbtype)
                            dstReport = dstReport
                        ElseIf Cond1 = "DETAIL" Then
                            dstReport = MySP_MonthlyDetail(strConstring, strEmpID, dtpFrom, dtTo, strDbtype)
                            dstReport = dstReport
                        ElseIf Cond1 = "MROLL" Then
                            dstReport = MySP_MusterRoll(strConstring, strEmpID, dtpFrom, dtTo, strDbtype)
                            dstReport = dstReport
                        ElseIf Cond1 = "FORM25" Then
                            dstReport = MySP_MusterForm_25(strConstring, strEmpID, dtpFrom, dtTo, strDbtype)
                            dstReport = dstReport
                        ElseIf Cond1 = "PR" Then
                            dstReport = MySP_PerformanceReg(strConstring, strEmpID, dtpFrom, dtTo, strDbtype)
                            dstReport = dstReport
                        ElseIf Cond1 = "PRS" Then
                            dstReport = MySP_PerformanceReg_Summary(strConstring, strEmpID, dtpFrom, dtTo, strDbtype)
                            dstReport = dstReport
                        ElseIf Cond1 = "EARLY_ARR" Then
                            dstReport = MySP_PerformanceReg_Timing(strConstring, strEmpID, dtpFrom, dtTo, Cond1, strDbtype)
                            dstReport = dstReport
                        ElseIf Cond1 = "LATE_ARR" Then
                            dstReport = MySP_PerformanceReg_Timing(strConstring, strEmpID, dtpFrom, dtTo, Cond1, strDbtype)
                            dstReport = dstReport
                        ElseIf Cond1 = "EARLY_DEP" Then
                            dstReport = MySP_PerformanceReg_Timing(strConstring, strEmpID, dtpFrom, dtTo, Cond1, strDbtype)
                            dstReport = dstReport
                        ElseIf Cond1 = "LATE_DEP" Then
                            dstReport = MySP_PerformanceReg_Timing(strConstring, strEmpID, dtpFrom, dtTo, Cond1, strDbtype)
                            dstReport = dstReport
                        ElseIf Cond1 = "OVERTIME" Then
                            dstReport = MySP_PerformanceReg_Timing(strConstring, strEmpID, dtpFrom, dtTo, Cond1, strDbtype)
                            dstReport = dstReport
                        ElseIf Cond1 = "ABSENT" Then
                            dstReport = MySP_PerformanceReg_Timing(strConstring, strEmpID, dtpFrom, dtTo, Cond1, strDbtype)
                            dstReport = dstReport
                        ElseIf Cond1 = "E" Then
                            dstReport = MySP_Performance_Percentage(strConstring, strEmpID, dtpFrom, dtTo, Cond1, strDbtype)
                            dstReport = dstReport
                        ElseIf Cond1 = "D" Then
                            dstReport = MySP_Performance_Percentage(strConstring, strEmpID, dtpFrom, dtTo, Cond1, strDbtype)
                            dstReport = dstReport
                        ElseIf Cond1 = "EARLY_DEP_SUMM" Then
                            dstReport = MySP_PerformanceReg_TimingSummery(strConstring, strEmpID, dtpFrom, dtTo, Cond1, strDbtype)
                            dstReport = dstReport
                        ElseIf Cond1 = "OVERTIME_SUMM" Then
                            dstReport = MySP_PerformanceReg_TimingSummery(strConstring, strEmpID, dtpFrom, dtTo, Cond1, strDbtype)
                            dstReport = dstReport
                        ElseIf Cond1 = "EARLY_ARR_SUMM" Then
                            dstReport = MySP_PerformanceReg_TimingSummery(strConstring, strEmpID, dtpFrom, dtTo, Cond1, strDbtype)
                            dstReport = dstReport
                        ElseIf Cond1 = "LATE_OVERSTAY" Then
                            dstReport = MySP_PerformanceReg_TimingSummery(strConstring, strEmpID, dtpFrom, dtTo, Cond1, strDbtype)
                            dstReport = dstReport
                        ElseIf Cond1 = "SHIFTWISEATT" Then
                            dstReport = MySP_Performance_Shift(strConstring, strEmpID, dtpFrom, dtTo, strDbtype)
                            dstReport = dstReport
                        ElseIf Cond1 = "TOTAL_LOSS" Then
                            dstReport = MySP_PerformanceReg_TimingSummery(strConstring, strEmpID, dtpFrom, dtTo, Cond1, strDbtype)
                            dstReport = dstReport
                        ElseIf Cond1 = "FORM12" Then
                            ' On this path FORM12 expects Cond2 to hold two ids separated by a
                            ' comma: the first for the summary helper, the second for the detail
                            ' helper. With fewer parts, strID(1) throws.
                            Dim strID = Cond2.Split(",")
                            Dim dtSum As New DataSet
                            dtSum = MySP_Form_12_Summary(strConstring, strID(0), dtpFrom, dtTo, strDbtype)
                            ' Copy is needed because a DataTable can belong to only one DataSet.
                            ' The summary arrives as Dt_Percentage and is renamed
                            ' Emp_Info_PaySlip, so the result carries the same two table names as
                            ' the other paths.
                            dstReport.Tables.Add(dtSum.Tables("Dt_Percentage").Copy())
                            dstReport.Tables("Dt_Percentage").TableName = "Emp_Info_PaySlip"
                            ' Only the detail helper's Salary_Report table is used, copied in
                            ' under its own name.
                            dstReport.Tables.Add(MySP_Form_12_Detail(strConstring, strID(1), dtpFrom, dtTo, strDbtype).Tables("Salary_Report").Copy())
                            dstReport = dstReport
                        Else
                            InitializeCommand("SQL")
                            If (Cond1 = "SUMMARY" Or Cond1 = "DETAIL" Or Cond1 = "MROLL" Or Cond1 = "FORM25" Or Cond1 = "PR" Or Cond1 = "EARLY_ARR" Or Cond1 = "LATE_ARR" Or Cond1 = "EARLY_DEP" Or Cond1 = "LATE_DEP" Or Cond1 = "OVERTIME" Or Cond1 = "ABSENT" Or Cond1 = "PRS") Then
                                Call FillDataSet(dstReport, "Salary_Report", "SQL")
                            End If

                            If (Cond1 = "E" Or Cond1 = "D" Or Cond1 = "SHIFTWISEATT") Then
                                Call FillDataSet(dstReport, "Dt_Percentage", "SQL")
                            End If
                            If (Cond1 = "EARLY_DEP_SUMM" Or Cond1 = "OVERTIME_SUMM" Or Cond1 = "EARLY_ARR_SUMM") Then
                                Call FillDataSet(dstReport, "Dt_Summery", "SQL")
                            End If
                            If (Cond1 = "LATE_OVERSTAY" Or Cond1 = "TOTAL_LOSS") Then
                                Call FillDataSet(dstReport, "Dt_Late_Overstay", "SQL")
                            End If
                        End If

                    ' The leave helpers get dates stripped to midnight. For PREVIOUSTAKEN and
                    ' DETAIL they receive Cond3 as the last argument, where the SQL path sends
                    ' Cond4.
                    Case 8
                        If Cond1 = "LEAVECARD" Then
                            ' LEAVECARD passes Cond2 and strEmpID after the dates, with no
                            ' trailing condition.
                            dstReport = sp_Leave_Detail_Summary(strConstring, dtpFrom.Date, dtTo.Date, Cond2, strEmpID, strDbtype)
                            dstReport = dstReport
                        ElseIf Cond1 = "PREVIOUSTAKEN" Then
                            dstReport = sp_Leave_Previous(strConstring, dtpFrom.Date, dtTo.Date, Cond2, strEmpID, Cond3, "ACCESS")
                            dstReport = dstReport
                        ElseIf Cond1 = "DETAIL" Then
                            dstReport = sp_Leave_Detail(strConstring, dtpFrom.Date, dtTo.Date, Cond2, strEmpID, Cond3, strDbtype)
                            dstReport = dstReport
                        ElseIf Cond1 = "YEARLYMATRIX" Then
                            dstReport = sp_Leave_Detail_Matrix(strConstring, dtpFrom.Date, dtTo.Date, Cond2, strEmpID, Cond3, strDbtype)
                            dstReport = dstReport
                        ElseIf Cond1 = "MATRIX" Then
                            dstReport = sp_Leave_Detail_Matrix(strConstring, dtpFrom.Date, dtTo.Date, Cond2, strEmpID, Cond3, strDbtype)
                            dstReport = dstReport
                        ElseIf Cond1 = "LEAVEREGISTER" Then
                            ' LEAVEREGISTER splits Cond3 into two ids, as on the SQL path, but
                            ' still passes the whole Cond3 to both helpers as the last argument.
                            Dim strIDs = Cond3.Split(",")
                            Dim DSLeaveDetail As New DataSet
                            DSLeaveDetail = sp_Leave_Detail(strConstring, dtpFrom.Date, dtTo.Date, Cond2, strIDs(0), Cond3, strDbtype)
                            ' The first table must be renamed from Emp_Leave to Emp_Leave_Detail
                            ' before the second Emp_Leave table is added, because a DataSet cannot
                            ' hold two tables with the same name.
                            dstReport.Tables.Add(DSLeaveDetail.Tables("Emp_Leave").Copy())
                            dstReport.Tables("Emp_Leave").TableName = "Emp_Leave_Detail"
                            dstReport.Tables.Add(sp_Leave_Previous(strConstring, dtpFrom.Date, dtTo.Date, Cond2, strIDs(1), Cond3, strDbtype).Tables("Emp_Leave").Copy())
                            dstReport = dstReport
                        Else
                            InitializeCommand("SQL")
                            Call FillDataSet(dstReport, "Emp_Leave", "SQL")
                        End If
                End Select
            Else
                ' Oracle path: dates go out as day-month-year text with no padding and no time.
                ' Day 5 of month 3 starts 5-3-, so times, the 23:59 on dtTo included, do not reach
                ' the procedures. Each case sets SQL to a procedure name, adds parameters ending
                ' with an output RefCursor, then calls FillDataSet.
                Dim strDayFrom, strDayTo As String
                strDayFrom = dtpFrom.Day.ToString + "-" + dtpFrom.Month.ToString + "-" + dtpFrom.Year.ToString
                strDayTo = dtTo.Day.ToString + "-" + dtTo.Month.ToString + "-" + dtTo.Year.ToString
                ' ODP.NET binds parameters by position unless BindByName is set on the command, so
                ' keep the AddParameter calls in each case in the order written.
                Select Case intCaller
                    Case 1
                        ' Same mapping as the SQL path: PRESENT gives 1005, ONDUTY 1006 and
                        ' anything else 1004, bound as Int32.
                        If Cond1.ToUpper = "PRESENT" Then
                            intWork = 1005
                        ElseIf Cond1.ToUpper = "ONDUTY" Then
                            intWork = 1006
                        Else
                            intWork = 1004
                        End If
                        SQL = "MySP_PresentAbsent"
                        InitializeCommand(strDbtype)
                        ' These date parameters are typed OracleDbType.Date but are given the
                        ' day-month-year strings built above.
                        AddParameter(":strEmpID", OracleDbType.Varchar2, 30, strEmpID, ParameterDirection.Input)
                        AddParameter(":strFrom", OracleDbType.Date, 16, strDayFrom, ParameterDirection.Input)
                        AddParameter(":strTo", OracleDbType.Date, 16, strDayTo, ParameterDirection.Input)
                        AddParameter(":intWork_id", OracleDbType.Int32, 32, intWork, ParameterDirection.Input)
                        ' The output RefCursor is the last parameter in every case on this path.
                        AddParameter(":strCur", OracleDbType.RefCursor, ParameterDirection.Output)
                        Call FillDataSet(dstReport, "Present_Absent", strDbtype)
                    Case 2
                        ' Procedure choice mirrors the SQL path without IN_OUT or GOLDEN.
                        If Cond2.ToUpper.Trim = "SUMMARY" Or Cond2.ToUpper.Trim = "GRPSUMMARY" Then
                            SQL = "MySP_PunchSummary"
                        ElseIf Cond2.ToUpper.Trim = "DETAIL" Or Cond2.ToUpper.Trim = "GRPDETAIL" Then
                            SQL = "MySP_PunchDetail"
                        ElseIf Cond2.ToUpper.Trim = "MATRIX" Or Cond2.ToUpper.Trim = "GRPBYDATE" Then
                            SQL = "MySP_PunchMatrix "
                        ElseIf Cond2.ToUpper.Trim = "PUNCH_IMAGE" Then
                            SQL = "MySP_PunchDetail_WithImage"
                        ElseIf Cond2.ToUpper.Trim = "RAW_PUNCH" Then
                            SQL = "MySP_RawPunchDetail"
                        ElseIf Cond2.ToUpper.Trim = "DEVICE_PUNCH" Then
                            SQL = "MySP_DevicewisePunch"
                        End If
                        InitializeCommand(strDbtype)
                        ' Cond1 is bound first as Int32. An empty or non-numeric Cond1 makes
                        ' Convert.ToInt32 throw before any call is made.
                        AddParameter(":Cond1", OracleDbType.Int32, 32, Convert.ToInt32(Cond1), ParameterDirection.Input)
                        AddParameter(":strFrom", OracleDbType.Date, 16, strDayFrom, ParameterDirection.Input)
                        AddParameter(":strTo", OracleDbType.Date, 16, strDayTo, ParameterDirection.Input)
                        AddParameter(":strEmpID", OracleDbType.Varchar2, 30, strEmpID, ParameterDirection.Input)
                        AddParameter(":Cond3", OracleDbType.Varchar2, 20, Cond3, ParameterDirection.Input)
                        AddParameter(":Cond4", OracleDbType.Varchar2, 32, Cond4, ParameterDirection.Input)
                        AddParameter(":strCur", OracleDbType.RefCursor, ParameterDirection.Output)
                        Call FillDataSet(dstReport, "Present_Absent", strDbtype)
                    Case 3
                        ' HALFDAY binds only Cond1 and Cond2 after the range. The standard
                        ' procedure also gets Cond3 and Cond4.
                        If Convert.ToString(Cond4).ToUpper = "HALFDAY" Then
                            SQL = "MySP_DailyAttendance_Session"
                            InitializeCommand(strDbtype)
                            AddParameter(":strEmpID", OracleDbType.Varchar2, 30, strEmpID, ParameterDirection.Input)
                            AddParameter(":strFrom", OracleDbType.Date, 16, strDayFrom, ParameterDirection.Input)
                            AddParameter(":strTo", OracleDbType.Date, 16, strDayTo, ParameterDirection.Input)
                            AddParameter(":Cond1", OracleDbType.Varchar2, 20, Cond1, ParameterDirection.Input)
                            AddParameter(":Cond2", OracleDbType.Varchar2, 32, Cond2, ParameterDirection.Input)
                            AddParameter(":strCur", OracleDbType.RefCursor, ParameterDirection.Output)
                            Call FillDataSet(dstReport, "Daily_Attendance", strDbtype)
                        Else
                            SQL = "MySP_DailyAttendance"
                            InitializeCommand(strDbtype)
                            AddParameter(":strEmpID", OracleDbType.Varchar2, 30, strEmpID, ParameterDirection.Input)
                            AddParameter(":strFrom", OracleDbType.Date, 16, strDayFrom, ParameterDirection.Input)
                            AddParameter(":strTo", OracleDbType.Date, 16, strDayTo, ParameterDirection.Input)
                            AddParameter(":Cond1", OracleDbType.Varchar2, 20, Cond1, ParameterDirection.Input)
                            AddParameter(":Cond2", OracleDbType.Varchar2, 32, Cond2, ParameterDirection.Input)
                            AddParameter(":Cond3", OracleDbType.Varchar2, 32, Cond3, ParameterDirection.Input)
                            AddParameter(":Cond4", OracleDbType.Varchar2, 32, Cond4, ParameterDirection.Input)
                            AddParameter(":strCur", OracleDbType.RefCursor, ParameterDirection.Output)
                            Call FillDataSet(dstReport, "Daily_Attendance", strDbtype)
                        End If
                    ' Year and month are bound first and the employee id last, the reverse of the
                    ' SQL Server argument order.
                    Case 5
                        If Cond1.ToUpper = "SUMMARY" Then
                            SQL = "MySP_SalarySummary"
                        ElseIf Cond1.ToUpper = "PAIDMATRIX" Then
                            SQL = "MySP_SalaryPaidMatrix"
                        ElseIf Cond1.ToUpper = "RATEMATRIX" Then
                            SQL = "MySP_SalaryRateMatrix"
                        End If
                        InitializeCommand(strDbtype)
                        AddParameter(":year", OracleDbType.Int32, 30, dtpFrom.Date.Year, ParameterDirection.Input)
                        AddParameter(":month", OracleDbType.Int32, 30, dtpFrom.Date.Month, ParameterDirection.Input)
                        AddParameter(":strEmpID", OracleDbType.Varchar2, 30, strEmpID, ParameterDirection.Input)
                        AddParameter(":strCur", OracleDbType.RefCursor, ParameterDirection.Output)
                        Call FillDataSet(dstReport, "Salary_Report", strDbtype)
                    ' Builds the same four pay slip tables as the SQL path. The attendance summary
                    ' is inline SQL with no parameters, so its InitializeCommand goes straight to
                    ' the fill.
                    Case 4
                        SQL = "MySP_PaySlip"
                        InitializeCommand(strDbtype)
                        AddParameter(":strEmpID", OracleDbType.Varchar2, 30, strEmpID, ParameterDirection.Input)
                        AddParameter(":year", OracleDbType.Int32, 30, dtpFrom.Date.Year, ParameterDirection.Input)
                        AddParameter(":month", OracleDbType.Int32, 30, dtpFrom.Date.Month, ParameterDirection.Input)
                        AddParameter(":strCur", OracleDbType.RefCursor, ParameterDirection.Output)
                        Call FillDataSet(dstReport, "Emp_info_PaySlip", strDbtype)
                        ' to_char(month_date,'MM') yields zero-padded text such as 03. Oracle
                        ' converts it to a number when comparing it with the unquoted 3 from
                        ' dtpFrom.Month, so the padding does not matter.
                        SQL = "select month_date,employee_id,tot_present as days,'Working' as day_status,1 as sno from emp_working_tra where to_char(month_date,'yyyy')=" & dtpFrom.Year & " and to_char(month_date,'MM')=" & dtpFrom.Month & " union select month_date,employee_id,total_od as days,'On Duty' as day_status,2 as sno from emp_working_tra where to_char(month_date,'yyyy')=" & dtpFrom.Year & " and to_char(month_date,'mm')=" & dtpFrom.Month & " union select month_date,employee_id,tot_holiday as days,'Holidays' as day_status,3 as sno from emp_working_tra where to_char(month_date,'yyyy')=" & dtpFrom.Year & " and to_char(month_date,'mm')=" & dtpFrom.Month & " union select month_date,employee_id,tot_weeklyoff as days,'Weekly Off' as day_status,4 as sno from emp_working_tra where to_char(month_date,'yyyy')=" & dtpFrom.Year & " and to_char(month_date,'mm')=" & dtpFrom.Month & " union select month_date,employee_id,tot_leave as days,'Leave' as day_status,5 as sno from emp_working_tra where to_char(month_date,'yyyy')=" & dtpFrom.Year & " and to_char(month_date,'mm')=" & dtpFrom.Month & " union select month_date,employee_id,tot_absent as days,'Absent' as day_status,6 as sno from emp_working_tra where to_char(month_date,'yyyy')=" & dtpFrom.Year & " and to_char(month_date,'mm')=" & dtpFrom.Month & " union select month_date,employee_id,tot_att_days as days,'Total Attendance' as day_status,7 as sno from emp_working_tra where to_char(month_date,'yyyy')=" & dtpFrom.Year & " and to_char(month_date,'mm')=" & dtpFrom.Month & " order by employee_id,sno"
                        InitializeCommand(strDbtype)
                        Call FillDataSet(dstReport, "Emp_att_summary", strDbtype)
                        ' On this path earnings and deductions also bind the employee id after
                        ' year and month.
                        SQL = "MySP_EmpEarningPaySlip"
                        InitializeCommand(strDbtype)
                        AddParameter(":year", OracleDbType.Int32, 30, dtpFrom.Date.Year, ParameterDirection.Input)
                        AddParameter(":month", OracleDbType.Int32, 30, dtpFrom.Date.Month, ParameterDirection.Input)
                        AddParameter(":strEmpID", OracleDbType.Varchar2, 30, strEmpID, ParameterDirection.Input)
                        AddParameter(":strCur", OracleDbType.RefCursor, ParameterDirection.Output)
                        Call FillDataSet(dstReport, "Emp_Earning", strDbtype)
                        SQL = "MySP_EmpDedPaySlip"
                        InitializeCommand(strDbtype)
                        AddParameter(":year", OracleDbType.Int32, 30, dtpFrom.Date.Year, ParameterDirection.Input)
                        AddParameter(":month", OracleDbType.Int32, 30, dtpFrom.Date.Month, ParameterDirection.Input)
                        AddParameter(":strEmpID", OracleDbType.Varchar2, 30, strEmpID, ParameterDirection.Input)
                        AddParameter(":strCur", OracleDbType.RefCursor, ParameterDirection.Output)
                        Call FillDataSet(dstReport, "Emp_Deduction", strDbtype)
                    ' FORM12 fills Emp_Info_PaySlip and Salary_Report from two procedures that
                    ' take the same three inputs.
                    Case 6
                        If Cond1 = "FORM12" Then
                            SQL = "MySP_Form_12_Summary"
                            InitializeCommand(strDbtype)
                            AddParameter(":strFrom", OracleDbType.Date, 16, strDayFrom, ParameterDirection.Input)
                            AddParameter(":strTo", OracleDbType.Date, 16, strDayTo, ParameterDirection.Input)
                            AddParameter(":strEmpID", OracleDbType.Varchar2, 30, strEmpID, ParameterDirection.Input)
                            AddParameter(":strCur", OracleDbType.RefCursor, ParameterDirection.Output)
                            Call FillDataSet(dstReport, "Emp_Info_PaySlip", strDbtype)
                            SQL = "MySP_Form_12_Detail"
                            InitializeCommand(strDbtype)
                            AddParameter(":strFrom", OracleDbType.Date, 16, strDayFrom, ParameterDirection.Input)
                            AddParameter(":strTo", OracleDbType.Date, 16, strDayTo, ParameterDirection.Input)
                            AddParameter(":strEmpID", OracleDbType.Varchar2, 30, strEmpID, ParameterDirection.Input)
                            AddParameter(":strCur", OracleDbType.RefCursor, ParameterDirection.Output)
                            Call FillDataSet(dstReport, "Salary_Report", strDbtype)
                        Else
                            If Cond1 = "SUMMARY" Then
                                SQL = "MySP_MonthlySummary"
                            ElseIf Cond1 = "DETAIL" Then
                                SQL = "MySP_MonthlyDetail"
                            ElseIf Cond1 = "MROLL" Then
                                SQL = "MySP_MusterRoll"
                            ElseIf Cond1 = "FORM25" Then
                                SQL = "MySP_MusterForm_25"
                            ElseIf Cond1 = "PR" Then
                                SQL = "MySP_PerformanceReg"
                            ElseIf Cond1 = "PRS" Then
                                SQL = "MySP_PerformanceReg_Summary"
                            ElseIf (Cond1 = "EARLY_ARR" Or Cond1 = "LATE_ARR" Or Cond1 = "EARLY_DEP" Or Cond1 = "LATE_DEP" Or Cond1 = "OVERTIME" Or Cond1 = "ABSENT") Then
                                SQL = "MySP_PerformanceReg_Timing"
                            ElseIf (Cond1 = "E" Or Cond1 = "D") Then
                                SQL = "MySP_Performance_Percentage"
                            ElseIf (Cond1 = "EARLY_DEP_SUMM" Or Cond1 = "OVERTIME_SUMM" Or Cond1 = "EARLY_ARR_SUMM" Or Cond1 = "LATE_OVERSTAY" Or Cond1 = "TOTAL_LOSS") Then
                                SQL = "MySP_PrformnceRg_TimngSmry"
                            ElseIf Cond1 = "SHIFTWISEATT" Then
                                SQL = "MySP_Performance_Shift"
                            End If
                            InitializeCommand(strDbtype)
                            AddParameter(":strFrom", OracleDbType.Date, 16, strDayFrom, ParameterDirection.Input)
                            AddParameter(":strTo", OracleDbType.Date, 16, strDayTo, ParameterDirection.Input)
                            AddParameter(":strEmpID", OracleDbType.Varchar2, 30, strEmpID, ParameterDirection.Input)
                            ' :Cond1 is bound only for the codes whose procedure takes it. The
                            ' monthly, muster, performance register and shift procedures receive
                            ' just the range and employee id.
                            If (Cond1 = "EARLY_ARR" Or Cond1 = "LATE_ARR" Or Cond1 = "EARLY_DEP" Or Cond1 = "LATE_DEP" Or Cond1 = "OVERTIME" Or Cond1 = "ABSENT" Or Cond1 = "E" Or Cond1 = "D" Or Cond1 = "EARLY_DEP_SUMM" Or Cond1 = "OVERTIME_SUMM" Or Cond1 = "EARLY_ARR_SUMM" Or Cond1 = "LATE_OVERSTAY" Or Cond1 = "TOTAL_LOSS") Then
                                AddParameter(":Cond1", OracleDbType.Varchar2, 30, Cond1, ParameterDirection.Input)
                            End If
                            AddParameter(":strCur", OracleDbType.RefCursor, ParameterDirection.Output)
                            ' Table choice here is an ElseIf chain, so each code fills exactly one
                            ' table, and a code that matches none fills nothing.
                            If (Cond1 = "SUMMARY" Or Cond1 = "DETAIL" Or Cond1 = "MROLL" Or Cond1 = "FORM25" Or Cond1 = "PR" Or Cond1 = "PRS" Or Cond1 = "EARLY_ARR" Or Cond1 = "LATE_ARR" Or Cond1 = "EARLY_DEP" Or Cond1 = "LATE_DEP" Or Cond1 = "OVERTIME" Or Cond1 = "ABSENT") Then
                                Call FillDataSet(dstReport, "Salary_Report", strDbtype)
                            ElseIf (Cond1 = "E" Or Cond1 = "D" Or Cond1 = "SHIFTWISEATT") Then
                                Call FillDataSet(dstReport, "Dt_Percentage", strDbtype)
                            ElseIf (Cond1 = "EARLY_DEP_SUMM" Or Cond1 = "OVERTIME_SUMM" Or Cond1 = "EARLY_ARR_SUMM") Then
                                Call FillDataSet(dstReport, "Dt_Summery", strDbtype)
                            ElseIf (Cond1 = "LATE_OVERSTAY" Or Cond1 = "TOTAL_LOSS") Then
                                Call FillDataSet(dstReport, "Dt_Late_Overstay", strDbtype)
                            End If
                        End If
                    Case 7
                        SQL = "MySP_EmployeeInfoList"
                        InitializeCommand(strDbtype)
                        AddParameter(":strEmpID", OracleDbType.Varchar2, 30, strEmpID, ParameterDirection.Input)
                        AddParameter(":Cond1", OracleDbType.Varchar2, 300, Cond1, ParameterDirection.Input)
                        AddParameter(":strCur", OracleDbType.RefCursor, ParameterDirection.Output)
                        Call FillDataSet(dstReport, "Salary_Report", strDbtype)
                    Case 8
                        ' LEAVEREGISTER splits Cond3 into two employee ids and runs two calls with
                        ' otherwise identical parameters. It then leaves through Exit Select, so
                        ' the shared block below does not run.
                        If Cond1 = "LEAVEREGISTER" Then
                            Dim strIDs = Cond3.Split(",")
                            SQL = "sp_Leave_Detail"
                            InitializeCommand(strDbtype)
                            AddParameter(":strFrom", OracleDbType.Date, 30, strDayFrom, ParameterDirection.Input)
                            AddParameter(":strTo", OracleDbType.Date, 30, strDayTo, ParameterDirection.Input)
                            AddParameter(":Cond2", OracleDbType.Varchar2, 300, Cond2, ParameterDirection.Input) 'Leave Id
                            AddParameter(":strEmpID", OracleDbType.Varchar2, 30, strIDs(0), ParameterDirection.Input) 'Emp ID
                            AddParameter(":Cond4", OracleDbType.Varchar2, 300, Cond4, ParameterDirection.Input) ' Year Month
                            AddParameter(":strCur", OracleDbType.RefCursor, ParameterDirection.Output)
                            Call FillDataSet(dstReport, "Emp_Leave_Detail", strDbtype)
                            SQL = "sp_Leave_Previous"
                            InitializeCommand(strDbtype)
                            AddParameter(":strFrom", OracleDbType.Date, 30, strDayFrom, ParameterDirection.Input)
                            AddParameter(":strTo", OracleDbType.Date, 30, strDayTo, ParameterDirection.Input)
                            AddParameter(":Cond2", OracleDbType.Varchar2, 300, Cond2, ParameterDirection.Input) 'Leave Id
                            AddParameter(":strEmpID", OracleDbType.Varchar2, 30, strIDs(1), ParameterDirection.Input) 'Emp ID
                            AddParameter(":Cond4", OracleDbType.Varchar2, 300, Cond4, ParameterDirection.Input) ' Year Month
                            AddParameter(":strCur", OracleDbType.RefCursor, ParameterDirection.Output)
                            Call FillDataSet(dstReport, "Emp_Leave", strDbtype)
                            Exit Select
                        ElseIf (Cond1 = "LEAVECARD") Then
                            ' The single-procedure leave codes below only pick the name; binding
                            ' happens once after the chain.
                            SQL = "sp_Leave_Detail_Summary"
                        ElseIf Cond1 = "PREVIOUSTAKEN" Then
                            SQL = "sp_Leave_Previous"
                        ElseIf Cond1 = "DETAIL" Then
                            SQL = "sp_Leave_Detail "
                        ElseIf (Cond1 = "YEARLYMATRIX" Or Cond1 = "MATRIX") Then
                            SQL = "sp_Leave_Detail_Matrix"
                            Cond4 = Cond3
                        End If
                        InitializeCommand(strDbtype)
                        AddParameter(":strFrom", OracleDbType.Date, 30, strDayFrom, ParameterDirection.Input)
                        AddParameter(":strTo", OracleDbType.Date, 30, strDayTo, ParameterDirection.Input)
                        AddParameter(":Cond2", OracleDbType.Varchar2, 300, Cond2, ParameterDirection.Input) 'Leave Id
                        AddParameter(":strEmpID", OracleDbType.Varchar2, 30, strEmpID, ParameterDirection.Input) 'Emp ID
                        ' LEAVECARD is the only variant without :Cond4, matching its four-argument
                        ' SQL Server call.
                        If Cond1 = "PREVIOUSTAKEN" Or Cond1 = "DETAIL" Or Cond1 = "YEARLYMATRIX" Or Cond1 = "MATRIX" Then
                            AddParameter(":Cond4", OracleDbType.Varchar2, 300, Cond4, ParameterDirection.Input) ' Year Month
                        End If
                        AddParameter(":strCur", OracleDbType.RefCursor, ParameterDirection.Output)
                        Call FillDataSet(dstReport, "Emp_Leave", strDbtype)
                    Case 9
                        ' OD reports bind only the range and the employee id.
                        If Cond1 = "YEARLYMATRIX" Then
                            SQL = "sp_OD_Leave_Summary"
                        ElseIf Cond1 = "OD_DETAIL" Then
                            SQL = "sp_OD_Leave_Detail "
                        End If
                        InitializeCommand(strDbtype)
                        AddParameter(":strFrom", OracleDbType.Date, 30, strDayFrom, ParameterDirection.Input)
                        AddParameter(":strTo", OracleDbType.Date, 30, strDayTo, ParameterDirection.Input)
                        AddParameter(":strEmpID", OracleDbType.Varchar2, 30, strEmpID, ParameterDirection.Input)
                        AddParameter(":strCur", OracleDbType.RefCursor, ParameterDirection.Output)
                        Call FillDataSet(dstReport, "Emp_Leave", strDbtype)
                    Case 10
                        SQL = "MySP_EmpShiftSchedule"
                        InitializeCommand(strDbtype)
                        AddParameter(":strEmpID", OracleDbType.Varchar2, 30, strEmpID, ParameterDirection.Input)
                        AddParameter(":strFrom", OracleDbType.Date, 16, strDayFrom, ParameterDirection.Input)
                        AddParameter(":dtTo", OracleDbType.Date, 16, strDayTo, ParameterDirection.Input)
                        AddParameter(":strCur", OracleDbType.RefCursor, ParameterDirection.Output)
                        Call FillDataSet(dstReport, "Shift_Schedule", strDbtype)
                    ' Oracle master queries: nvl replaces NULLs, || joins text and initcap affects
                    ' only the ordering. Oracle's || treats a NULL operand as empty, so a missing
                    ' address part drops out instead of making the whole address NULL. Tag
                    ' comparisons go through upper() everywhere except the COUNTRY query.
                    Case 11
                        If Cond1 = "BRANCH" Then
                            SQL = "select nvl(a.id,0) id,nvl(a.name,'') name, nvl(a.branch_phoneno,'') branch_phoneno,nvl(a.branch_mobileno,'') branch_mobileno,nvl(a.branch_email,'') branch_email, nvl(a.addressL1,'') || ' ' || nvl(a.addressL2,'') || case when (length(a.addressL1)=0 and length(a.addressL2)= 0) then nvl(b.name,'') when length(b.name)>0 then ', ' || nvl(b.name,'') else null end || case when (length(a.addressL1)=0 and length(a.addressL2)= 0 and length(b.name)=0) then nvl(c.name,'') when length(c.name)>0 then ', ' || nvl(c.name,'') else null end || case when (length(a.addressL1)=0 and length(a.addressL2)= 0 and length(b.name)=0 and length(c.name)=0) then nvl(a.pin_code,'') when length(a.pin_code)>0 then '-' || nvl(a.pin_code,'') else null end || case when (length(a.addressL1)=0 and length(a.addressL2)= 0 and length(b.name)=0 and length(c.name)=0 and length(a.pin_code)=0) then nvl(d.name,'') when length(d.name)>0 then ', ' || nvl(d.name,'') else null end address, nvl(a.remarks,'') remarks,nvl(a.addressL1,'') addressL1, nvl(a.addressL2,'') addressL2, nvl(d.name,'') country_id,nvl(c.name,'') state_id,nvl(b.name,'') city_id,nvl(a.pin_code,'') pin_code from branch_master a left outer join country_state_city b on a.city_id=b.id and upper(b.tag_type)='CITY' left outer join country_state_city c on a.state_id=c.id and upper(c.tag_type)='STATE' left outer join country_state_city d on a.country_id=d.id and upper(d.tag_type)='COUNTRY' order by initcap(a.name)"
                        ElseIf Cond1 = "SHIFTMASTER" Then
                            ' Shift times come back as hh24:mi text, without the seconds that SQL
                            ' Server style 108 includes.
                            SQL = "Select nvl(id,0) as id,nvl(name,'') as name,nvl(disp_name,'') as disp_name ,to_char(shift_start,'hh24:mi')as shift_start,to_char(shift_end,'hh24:mi')as shift_end,nvl(shift_minute,0) as shift_minute ,nvl(expected_minute,0) as expected_minute,nvl(totalbreak_no,0) as totalbreak_no ,apply_month,case shift_status when 'N' then 'Night Shift' else 'Day Shift' end as shift_status from shift_master where id not in(101,102,103) order by initcap(name)"
                        ElseIf Cond1 = "SHIFTGROUP" Then
                            ' The Month format gives the month's name, which Oracle pads with
                            ' blanks to a fixed width.
                            SQL = "Select distinct nvl(id,0) as id, nvl(name,'') as name, nvl(disp_name,'') as disp_name,to_char(applicable_month,'Month')as applicable_month from emp_common_master a inner join  grp_master_assign b on a.id=b.grp_id and upper(a.tag_type)='SHIFTGROUP' order by initcap(name)"
                        ElseIf Cond1 = "ROSTERMASTER" Then
                            ' On this path roster dates are formatted dd-mm-yyyy.
                            SQL = "select distinct a.id,a.name,b.name as category_name,c.name as shift_grp_name,pattern_type,to_char(start_date,'dd-mm-yyyy')start_date,to_char(end_date,'dd-mm-yyyy')end_date,b.applicable_date,nvl(a.first_weekly_off,'') as first_weekly_off ,nvl(a.second_weekly_off,'') as second_weekly_off,nvl(on_days,'') as on_days,nvl(days_status,'') as days_status  from roster_master a inner join category_master_tra b on a.category_id=b.id inner join emp_common_master c on upper(c.tag_type)='SHIFTGROUP' and c.id=a.shift_grp_id order by initcap(a.name)"

                        ElseIf Cond1 = "COUNTRY" Then
                            SQL = "Select nvl(id,0) as id, nvl(name,'') as name,nvl(remarks,'') remarks from country_state_city where tag_type='COUNTRY' order by initcap(name)"
                        ElseIf Cond1 = "STATE" Then
                            SQL = "Select nvl(a.id,0) as id, nvl(a.name,'') as name, nvl(b.name,'') country, nvl(a.remarks,'') remarks from country_state_city a inner join country_state_city b on a.parent_id=b.id where upper(a.tag_type)='STATE' order by initcap(a.name)"
                        ElseIf Cond1 = "CITY" Then
                            SQL = "Select nvl(a.id,0) as id, nvl(a.name,'') as name, nvl(a.pin_code,'') pin_code,nvl(a.std_code,'') std_code, nvl(b.name,'') state, nvl(c.name,'') country, nvl(a.remarks,'') remarks from country_state_city a inner join country_state_city b on a.parent_id=b.id inner join country_state_city c on b.parent_id=c.id where upper(a.tag_type)='CITY' order by initcap(a.name)"
                        ElseIf Cond1 = "EMPGROUP" Then
                            SQL = "select distinct nvl(id,0) id,nvl(name,'') name, to_char(applicable_date,'dd-mm-yyyy') applicable_date, nvl(first_weekly_off,'None') first_weekly_off, nvl(second_weekly_off,'None') second_weekly_off, nvl(remarks,'') remarks from category_master_tra"
                        ElseIf Cond1 = "COMPANY" Then
                            ' Company address pieces are joined with a blank between each one, so
                            ' a missing piece still leaves its blank.
                            SQL = "select a.id,nvl(code,'') code, nvl(company_nm,'')name,nvl(addressL1,'') || ' ' || nvl(addressL2,'') || ' ' || case when length(city_nm)>0 then ', ' || nvl(city_nm,'') else null end || ' ' || case when length(state_nm)>0 then ', ' || nvl(state_nm,'') else null end || ' ' || case when length(pin_code)>0 then '- ' || nvl(pin_code,'') else null end || ' ' || case when length(country_nm)>0 then ', ' || nvl(country_nm,'') else null end as address, nvl(addressL1,'') addressL1,nvl(addressL2,'') addressL2,nvl(country_nm,'') country_nm,nvl(state_nm,'')state_nm,nvl(city_nm,'')city_nm,nvl(pin_code,'') pin_code, nvl(phone_no,'')branch_phoneno ,nvl(email_id,'')branch_email,nvl(website,'')website,nvl(tin_no,'') tin_no, nvl(pan_no,'') pan_no, nvl(comp_tag,'') comp_tag, nvl(user_id,0) user_id, nvl(b.login_name,'Any') user_name  from company_detail a left outer join login_info b on a.user_id=b.id order by initcap(code)"
                        ElseIf Cond1 = "EMPGROUPWITHRULE" Then
                            SQL = "SELECT DISTINCT nvl(A.ID,0) group_id,nvl(A.NAME,'')NAME, to_char(A.applicable_date,'dd-mm-yyyy') applicable_date, nvl(A.first_weekly_off,'None') first_weekly_off, nvl(A.second_weekly_off,'None') second_weekly_off, nvl(A.remarks,'') remarks,a.rule_name AS RULES,nvl(a.time_value,0)timevalue,nvl(a.deduct_value,0) deductvalue,a.rule_id as id from category_master_tra a where a.applied=1 order by initcap(nvl(A.NAME,'')),id"
                        ElseIf Cond1 = "RULES" Then
                            SQL = "select  nvl(name,'') as name,nvl(time_value,0) as timevalue,nvl(deduct_value,0) as deductvalue,id from category_rules order by id"
                        Else
                            ' Other names go to sp_Get_Master with Cond1 bound as input.
                            SQL = "sp_Get_Master"
                            InitializeCommand(strDbtype)
                            AddParameter(":Cond1", OracleDbType.Varchar2, 300, Cond1, ParameterDirection.Input)
                            AddParameter(":strCur", OracleDbType.RefCursor, ParameterDirection.Output)
                        End If
                        InitializeCommand(strDbtype)
                        Call FillDataSet(dstReport, "Master", strDbtype)
                    ' Memo procedures bind the range first, then the employee id, the caller
                    ' number and Cond2 as Int32. Cond2, and Cond5 in the next case, must be
                    ' integer text.
                    Case 12, 13, 14
                        SQL = "Sp_Memo"
                        InitializeCommand(strDbtype)
                        AddParameter(":strFrom", OracleDbType.Date, 16, strDayFrom, ParameterDirection.Input)
                        AddParameter(":dtTo", OracleDbType.Date, 16, strDayTo, ParameterDirection.Input)
                        AddParameter(":strEmpID", OracleDbType.Varchar2, 30, strEmpID, ParameterDirection.Input)
                        AddParameter(":intCaller", OracleDbType.Int32, 32, intCaller, ParameterDirection.Input)
                        AddParameter(":Cond2", OracleDbType.Int32, 32, Convert.ToInt32(Cond2), ParameterDirection.Input)
                        AddParameter(":strCur", OracleDbType.RefCursor, ParameterDirection.Output)
                        Call FillDataSet(dstReport, "Template", strDbtype)
                    Case 15, 16, 17
                        SQL = "Sp_MemoCon"
                        InitializeCommand(strDbtype)
                        AddParameter(":strFrom", OracleDbType.Date, 16, strDayFrom, ParameterDirection.Input)
                        AddParameter(":dtTo", OracleDbType.Date, 16, strDayTo, ParameterDirection.Input)
                        AddParameter(":strEmpID", OracleDbType.Varchar2, 30, strEmpID, ParameterDirection.Input)
                        AddParameter(":intCaller", OracleDbType.Int32, 32, intCaller, ParameterDirection.Input)
                        AddParameter(":Cond2", OracleDbType.Int32, 32, Convert.ToInt32(Cond2), ParameterDirection.Input)
                        AddParameter(":Cond5", OracleDbType.Int32, 32, Convert.ToInt32(Cond5), ParameterDirection.Input)
                        AddParameter(":strCur", OracleDbType.RefCursor, ParameterDirection.Output)
                        Call FillDataSet(dstReport, "Template", strDbtype)
                    Case 18, 19, 20
                        SQL = "Sp_ConReport"
                        InitializeCommand(strDbtype)
                        AddParameter(":strFrom", OracleDbType.Date, 16, strDayFrom, ParameterDirection.Input)
                        AddParameter(":dtTo", OracleDbType.Date, 16, strDayTo, ParameterDirection.Input)
                        AddParameter(":strEmpID", OracleDbType.Varchar2, 30, strEmpID, ParameterDirection.Input)
                        AddParameter(":intCaller", OracleDbType.Int32, 32, intCaller, ParameterDirection.Input)
                        AddParameter(":Cond2", OracleDbType.Int32, 32, Convert.ToInt32(Cond2), ParameterDirection.Input)
                        AddParameter(":strCur", OracleDbType.RefCursor, ParameterDirection.Output)
                        Call FillDataSet(dstReport, "Template", strDbtype)
                    ' Only caller 21 is handled here. An intCaller of 22 matches no Case on this
                    ' path and returns an empty DataSet.
                    Case 21
                        SQL = "MySP_OverTime_Register"
                        InitializeCommand(strDbtype)
                        AddParameter(":strFrom", OracleDbType.Date, 16, strDayFrom, ParameterDirection.Input)
                        AddParameter(":dtTo", OracleDbType.Date, 16, strDayTo, ParameterDirection.Input)
                        AddParameter(":strEmpID", OracleDbType.Varchar2, 30, strEmpID, ParameterDirection.Input)
                        AddParameter(":Cond2", OracleDbType.Varchar2, 32, Cond2, ParameterDirection.Input)
                        AddParameter(":strCur", OracleDbType.RefCursor, ParameterDirection.Output)
                        If Cond2 = "TOTAL_LOSS" Then
                            Call FillDataSet(dstReport, "TimeLoss_Daily", strDbtype)
                        Else
                            Call FillDataSet(dstReport, "Salary_Report", strDbtype)
                        End If
                    Case 23
                        ' Cond4 is bound under the :strEmpID name, matching its second position in
                        ' the SQL Server call.
                        SQL = "SP_DAILYATTENDANCEGRAPH"
                        InitializeCommand(strDbtype)
                        AddParameter(":Cond2", OracleDbType.Int32, 32, Convert.ToInt32(Cond2), ParameterDirection.Input)
                        AddParameter(":strEmpID", OracleDbType.Varchar2, 30, Cond4, ParameterDirection.Input)
                        AddParameter(":strFrom", OracleDbType.Date, 16, strDayFrom, ParameterDirection.Input)
                        AddParameter(":dtTo", OracleDbType.Date, 16, strDayTo, ParameterDirection.Input)
                        AddParameter(":Cond1", OracleDbType.Varchar2, 32, Cond1, ParameterDirection.Input)
                        AddParameter(":strCur", OracleDbType.RefCursor, ParameterDirection.Output)
                        Call FillDataSet(dstReport, "DAILYPERFORMANCEGRAPH", strDbtype)
                    Case 24
                        ' Unlike the SQL path, this call runs for any Cond1, which is bound as
                        ' given.
                        SQL = "sp_Employees_Left_Join"
                        InitializeCommand(strDbtype)
                        AddParameter(":strFrom", OracleDbType.Date, 16, strDayFrom, ParameterDirection.Input)
                        AddParameter(":dtTo", OracleDbType.Date, 16, strDayTo, ParameterDirection.Input)
                        AddParameter(":strEmpID", OracleDbType.Varchar2, 30, strEmpID, ParameterDirection.Input)
                        AddParameter(":Cond1", OracleDbType.Varchar2, 32, Cond1, ParameterDirection.Input)
                        AddParameter(":strCur", OracleDbType.RefCursor, ParameterDirection.Output)
                        Call FillDataSet(dstReport, "Emp_Info_PaySlip", strDbtype)
                    Case 25
                        ' Unlike the SQL path, any Cond1 is bound here, not only the three listed
                        ' values.
                        SQL = "GetImageData"
                        InitializeCommand(strDbtype)
                        AddParameter(":strEmpID", OracleDbType.Varchar2, 30, strEmpID, ParameterDirection.Input)
                        AddParameter(":Cond1", OracleDbType.Varchar2, 32, Cond1, ParameterDirection.Input)
                        AddParameter(":strCur", OracleDbType.RefCursor, ParameterDirection.Output)
                        Call FillDataSet(dstReport, "Present_Absent", strDbtype)
                    Case 26
                        ' Working/left and employee count bind Cond1 after strEmpID. With
                        ' positional binding, that order is what the procedure receives.
                        SQL = "sp_Emp_Working_Left"
                        InitializeCommand(strDbtype)
                        AddParameter(":strFrom", OracleDbType.Date, 16, strDayFrom, ParameterDirection.Input)
                        AddParameter(":dtTo", OracleDbType.Date, 16, strDayTo, ParameterDirection.Input)
                        AddParameter(":strEmpID", OracleDbType.Varchar2, 30, strEmpID, ParameterDirection.Input)
                        AddParameter(":Cond1", OracleDbType.Varchar2, 32, Cond1, ParameterDirection.Input)
                        AddParameter(":strCur", OracleDbType.RefCursor, ParameterDirection.Output)
                        Call FillDataSet(dstReport, "Emp_Info_PaySlip", strDbtype)
                    Case 27
                        SQL = "sp_Employee_Count"
                        InitializeCommand(strDbtype)
                        AddParameter(":strEmpID", OracleDbType.Varchar2, 30, strEmpID, ParameterDirection.Input)
                        AddParameter(":Cond1", OracleDbType.Varchar2, 32, Cond1, ParameterDirection.Input)
                        AddParameter(":strCur", OracleDbType.RefCursor, ParameterDirection.Output)
                        Call FillDataSet(dstReport, "Emp_Info_PaySlip", strDbtype)

                End Select
            End If
            ' Returns the result. On the Access path this may be the DataSet a helper returned
            ' rather than the one created at the start.
            Return dstReport

        Catch ex As Exception
            ' The new Exception carries only the original message and the original InnerException.
            ' The caught exception's own type and stack trace are not passed on.
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

End Class
