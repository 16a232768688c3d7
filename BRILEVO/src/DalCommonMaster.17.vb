' Builds, but does not run, the Oracle command for one lookup, chosen by the class-level
' strMasterTag and keyed by Master_Id. Master_Id is an employee, group, category, company, login
' or template id depending on the tag. Each tag puts either a SELECT text or a stored-procedure
' name into SQL. Procedure tags initialise the command inside their own branch and add their
' inputs plus a ref-cursor output named strCur. Every other tag falls through to a shared step
' that initialises the command and binds :Master_Id, and four tags also bind :Dt_Applicable_Month;
' the prepared command stays in the object's state.
Imports Oracle.DataAccess.Client

Partial Public Class DalCommonMaster : Inherits DALBase

    ''' <summary>
    ''' When omitted, Dt_Applicable_Month is Date.MinValue, and it is only replaced by 1 Jan 1900
    ''' after the branch chain. So SHIFTGROUPDTL, HOLIDAY_GROUP_ID and LEAVE_ENTRY_GROUP, which read
    ''' it inside their branches, still see MinValue. Tags are matched case-insensitively through
    ''' ToUpper.
    ''' </summary>
    Private Sub GetMasterById_Oracle(ByVal Master_Id As Integer, Optional ByVal Dt_Applicable_Month As Date = Nothing, Optional ByVal strDbType As String = "SQL")
        Try
            ' A tag that matches no branch leaves SQL unchanged, yet the shared step below still
            ' initialises a command and binds :Master_Id.
            If strMasterTag.ToUpper = "EMPMST" Then
                SQL = "Select * from employees where employee_id=:Master_Id"
            ElseIf strMasterTag.ToUpper = "SHIFTGROUPDTL" Then
                ' Either sentinel selects the unfiltered form, which lists every shift with chk =
                ' 1 where it is assigned to group Master_Id under this tag. The group and tag
                ' conditions sit in the ON clause, so unassigned shifts still appear with chk = 0.
                If Dt_Applicable_Month.Date = "01/01/1900" Or Dt_Applicable_Month = Date.MinValue Then
                    SQL = "select distinct case " & _
                            " when NVL(master_id,0)=0 then 0 " & _
                            " else 1 end as chk, id,NVL(grp_id,0) as grp_id,name,a.disp_name,to_char(shift_start,'HH24:mi') as start_time," & _
                            "to_char(shift_end,'HH24:mi') as end_time  from shift_master a left outer join  grp_master_assign b " & _
                            " on a.id=b.master_id and b.grp_id=" & Master_Id.ToString & _
                            " and  upper(b.tag_type)='" + strMasterTag.Trim().ToUpper() + "' "
                Else
                    ' Month and year are appended as unpadded numbers, so March 2024 gives
                    ' "='3'"-free text "=3" and "=2024". Oracle converts to_char's '03' to a
                    ' number for the comparison, so the row matches.
                    SQL = "select distinct case " & _
                            " when NVL(master_id,0)=0 then 0 " & _
                            " else 1 end as chk, id,NVL(grp_id,0) as grp_id,name,a.disp_name,to_char(shift_start,'HH24:mi') as start_time," & _
                            "to_char(shift_end,'HH24:mi') as end_time  from shift_master a left outer join  grp_master_assign b " & _
                            " on a.id=b.master_id and b.grp_id=" & Master_Id.ToString & _
                            " and  upper(b.tag_type)='" + strMasterTag.Trim().ToUpper() + "' and  to_char(b.APPLICABLE_MONTH,'MM')=" & Dt_Applicable_Month.Month & " and to_char(b.APPLICABLE_MONTH,'YYYY')=" & Dt_Applicable_Month.Year & " "
                End If

            ElseIf strMasterTag.ToUpper = "SHIFTBREAK" Then
                ' NVL turns missing sequence, shift, name and minute values into 0 or '' so the
                ' caller gets no nulls in those columns.
                SQL = "Select NVL(sno,0) as sno,NVL(shift_id,0) as shift_id,NVL(name,'') as name,start_time,end_time,NVL(total_minute,0) as total_minute,applicable_month from shiftbreak_dtl where shift_id=:Master_Id"

            ElseIf strMasterTag.ToUpper = "LEAVE_GROUP_ID" Then
                ' Starts from every LEAVETYPE row so each leave type is listed; chk is 1 only
                ' where group Master_Id has a row for that start month. Missing settings default
                ' to 0, 'No', white background and black foreground.
                SQL = "select NVL(b.id,0) id, NVL(a.id,0) leave_id,case when NVL(b.id,0)=0 then 0 else 1 end as chk, NVL(a.disp_name,'') leave_type," & _
                       "NVL(b.total_alwd,0) total_alwd,NVL(b.negative_alwd,'No') negative_alwd," & _
                       "NVL(b.carry_forward_alwd,'No') carry_forward_alwd, NVL(b.max_carry_forward,0) max_carry_forward, 'Choose' as back_color,'Choose' as fore_color, " & _
                       "NVL(b.leave_back_color,'#FFFFFF') leave_back_color, NVL(b.leave_fore_color,'#000000') leave_fore_color from emp_common_master a left outer join leavegroup_master b" & _
                       " on a.id=b.leave_id and b.id=:Master_id and b.start_month=:Dt_Applicable_Month " & _
                       " where upper(a.tag_type)='LEAVETYPE' order by leave_id"

            ElseIf strMasterTag.ToUpper = "HOLIDAY_GROUP_ID" Then

                ' The year is concatenated rather than bound; with no date passed it is still year
                ' 1 at this point. Ordering by chk desc puts holidays already in the group ahead
                ' of the rest, each set by date.
                SQL = "select NVL(b.id,0) id, NVL(a.id,0) holiday_id, case when NVL(b.id,0)=0 then 0 else 1 end as chk, NVL(a.name,'') name,cast(a.holiday_date as date) as holiday_date,to_char(a.holiday_date,'Day') holiday_day, NVL(a.category,'') category " & _
                      "from holiday_master a left outer join holidaygroup_master b" & _
                      " on a.id=b.holiday_id and b.id=:Master_id  where cast(to_char(a.holiday_date,'yyyy') as int)=" & Dt_Applicable_Month.Year & " ORDER BY chk desc,holiday_date asc"

            ElseIf strMasterTag.ToUpper = "CATEGORY_ID" Then

                ' The rule_id column is filled from disp_pos, not from a.id, so callers receive
                ' the display position under both names.
                SQL = "select distinct NVL(b.id,0) id,NVL(a.disp_pos,0) disp_pos, NVL(a.disp_pos,0) rule_id, case when NVL(b.applied,0)=0 then 0 else 1 end as applied, " & _
                      "NVL(a.name,'') rule_name, NVL(b.time_value,0) time_value, NVL(b.deduct_value,'') deduct_value from category_rules a left outer join category_master_tra b" & _
                      " on a.id=b.rule_id and b.id=:Master_id order by disp_pos"

            ElseIf strMasterTag.ToUpper = "WO_II" Then
                ' A weekday_no of 100 is returned as 'Last'; any other number is returned as its
                ' text.
                SQL = "select case cast(weekday_no as varchar2(10)) " & _
                      " when '100' then 'Last' else cast(weekday_no as varchar2(10))  end as week_no, NVL(day_status,'') as day_status" & _
                      " from secondweeklyoff_tra  where category_id=:Master_id  and date_apply=:Dt_Applicable_Month"

            ElseIf strMasterTag.ToUpper = "LEAVE_ENTRY" Then

                ' The inner join limits the result to leave types actually configured for group
                ' Master_Id.
                SQL = "SELECT a.disp_name as name,a.ID FROM emp_common_master a inner join leavegroup_master b on a.id=b.leave_id " & _
                      " WHERE upper(a.tag_type) = 'LEAVETYPE' and b.id=:Master_id"

            ElseIf strMasterTag.ToUpper = "LEAVE_ENTRY_GROUP" Then
                'Start Date: first day of the applicable month
                Dim dtFromDate As Date = New Date(Dt_Applicable_Month.Year, Dt_Applicable_Month.Month, 1)
                'End Date: one day before the same date of the next year
                Dim dtToDate As Date
                ' For 15 Apr 2024 the range is 1 Apr 2024 to 31 Mar 2025. With no date passed it
                ' becomes 1 Jan 0001 to 31 Dec 0001, since the 1900 substitution happens later.
                dtToDate = dtFromDate.AddYears(1).AddDays(-1)
                SQL = "sp_Leave_Detail_Sum"
                InitializeCommand(strDbType)
                AddParameter(":strdtStart", OracleDbType.Date, 16, dtFromDate, ParameterDirection.Input)
                AddParameter(":strdtEnd", OracleDbType.Date, 16, dtToDate, ParameterDirection.Input)
                AddParameter(":intCurrent_User", OracleDbType.Int32, 32, intCurrent_User, ParameterDirection.Input)
                AddParameter(":Master_id", OracleDbType.Int32, 32, Master_Id, ParameterDirection.Input)
                ' The procedure's rows come back through this ref-cursor output, so the command is
                ' read like a query.
                AddParameter("strCur", OracleDbType.RefCursor, ParameterDirection.Output)

            ElseIf strMasterTag.ToUpper = "EMP_LEAVE_DTL" Then
                SQL = "sp_Get_All_Leave_Summary"
                InitializeCommand(strDbType)
                AddParameter(":Master_id", OracleDbType.Int32, 32, Master_Id, ParameterDirection.Input)
                ' Only Master_Id is passed; the procedure supplies the rest of the summary itself.
                AddParameter("strCur", OracleDbType.RefCursor, ParameterDirection.Output)

            ElseIf strMasterTag.ToUpper = "EMP_ONDUTY_DTL" Then
                ' Takes only entries with leave_id 1006, which EMP_LEAVE_TAKEN excludes, so the
                ' two tags split an employee's entries between them. Here a null leave_till gives
                ' null LMonth and LYear.
                SQL = "select distinct a.id,NVL(b.disp_name,'') leave_type, " & _
                           "NVL(a.leave_from,'01/01/1900') as leave_from, NVL(a.leave_till,'01/01/1900')" & _
                           " as leave_till,NVL(a.leave_status,'') leave_status,NVL(a.reason,'') as reason,NVL(a.remarks,'')" & _
                           "as remarks,NVL(c.name,'') as approval, to_char(a.leave_till,'MM') as LMonth,to_char(a.leave_till,'yyyy') as LYear, NVL(a.taken,0) taken,to_char(start_time,'dd/mm/yyyy HH24:mi') as start_time," & _
                           "to_char(end_time,'dd/mm/yyyy HH24:mi') as end_time from emp_leave_entry" & _
                           " a left outer join emp_common_master b on a.leave_id=b.id and b.id=1006 left outer join emp_common_master c" & _
                           " on a.approval_id=c.id and upper(c.tag_type)='LEAVE_APPROVAL' where " & _
                           "a.employee_id=:Master_Id and a.leave_id=1006"

            ElseIf strMasterTag.ToUpper = "EMP_LEAVE_TAKEN" Then
                ' Unlike EMP_ONDUTY_DTL, LMonth and LYear apply NVL first, so a null leave_till
                ' yields '01' and '1900'.
                SQL = "select distinct a.id,NVL(b.disp_name,'') leave_type, " & _
                     "NVL(a.leave_from,'01/01/1900') as leave_from, NVL(a.leave_till,'01/01/1900')" & _
                     " as leave_till,NVL(a.leave_status,'') leave_status,NVL(a.reason,'') as reason,NVL(a.remarks,'')" & _
                     "as remarks,NVL(c.name,'') as approval, To_char(NVL(a.leave_till,'01/01/1900'),'mm') as LMonth,To_char(NVL(a.leave_till,'01/01/1900'),'yyyy') as LYear, NVL(a.taken,0) taken,to_char(start_time,'dd/mm/yyyy HH24:mi') as start_time," & _
                     "to_char(end_time,'dd/mm/yyyy HH24:mi') as end_time from emp_leave_entry" & _
                     " a left outer join emp_common_master b on a.leave_id=b.id and upper(b.tag_type)='LEAVETYPE' left outer join emp_common_master c" & _
                     " on a.approval_id=c.id and upper(c.tag_type)='LEAVE_APPROVAL' where " & _
                     "a.employee_id=:Master_Id and a.leave_id<>1006"

            ElseIf strMasterTag.ToUpper = "LEAVE_TAKEN_YEAR" Then

                ' Gives each distinct year of leave_till once, newest first, for this employee.
                SQL = "select distinct cast(to_char(leave_till,'yyyy') as INT) as LYear from emp_leave_entry" & _
                      " where employee_id=:Master_Id order by Lyear desc"

            ElseIf strMasterTag.ToUpper = "LEAVE_TAKEN_MONTH" Then

                ' Sorts by month number first and only then by year descending, so January of
                ' every year precedes February.
                SQL = "select distinct cast(to_char(leave_till,'yyyy') as int) as LYear,cast(to_char(leave_till,'MM') as int) as LMonth, to_char(leave_till,'MONTH') as MName" & _
                      " from emp_leave_entry where employee_id=:Master_Id order by LMonth,Lyear desc"

            ElseIf strMasterTag.ToUpper = "COMP_RULES" Then
                SQL = "select a.applied as chk,a.rule_id as id,a.disp_pos,b.name,a.value " & _
                        "from company_rules_tra a left outer join company_rules b" & _
                        " on a.rule_id=b.id where comp_id=:Master_Id order by disp_pos"

            ElseIf strMasterTag.ToUpper = "SELECT_DEVICE" Then
                SQL = "select NVL(dev_name,'') dev_name, NVL(dev_code,'') dev_id from device_info where comp_id=:Master_Id "

            ElseIf strMasterTag.ToUpper = "FILL_EMP_LEAVE_ADD" Or strMasterTag.ToUpper = "FILL_EMP_LEAVE_MODIFY" Then
                ' Add and Modify differ only in the procedure name; both take the same Master_Id
                ' input and cursor output.
                If strMasterTag.ToUpper = "FILL_EMP_LEAVE_ADD" Then
                    SQL = "SP_AssignLeave_Add"
                Else
                    SQL = "SP_AssignLeave_Modify"
                End If
                InitializeCommand(strDbType)
                AddParameter(":Master_id", OracleDbType.Int32, 32, Master_Id, ParameterDirection.Input)
                AddParameter("strCur", OracleDbType.RefCursor, ParameterDirection.Output)

            ElseIf strMasterTag.ToUpper = "FILL_EMPALW" Then
                ' Rows with alw_nature 'E' are read here and 'D' in FILL_EMPDED, both from the
                ' same table.
                SQL = "select distinct month_date,employee_id,alw_id,alw_name,alw_nature,calc_type,alw_amount,alw_value from emp_allowance_tra where alw_nature='E' and employee_id=:Master_Id order by alw_id"
            ElseIf strMasterTag.ToUpper = "FILL_EMPDED" Then
                SQL = "select distinct month_date,employee_id,alw_id,alw_name,alw_nature,calc_type,alw_amount,alw_value from emp_allowance_tra where alw_nature='D' and employee_id=:Master_Id order by alw_id"
            ElseIf strMasterTag.ToUpper = "OT_OPTION" Then
                ' Restricted to rule ids 101, 102 and 103 of category Master_Id; AUTOSHIFT reads
                ' 104 to 106 from the same table.
                SQL = "select NVL(rule_id,0) as rule_id,NVL(applied,0) as applied from category_master_tra where rule_id in (101,102,103) and id=:Master_Id"
            ElseIf strMasterTag.ToUpper = "EMPJOINDATE" Then
                SQL = "Select To_char(join_date,'dd-mm-yyyy') as GetDate from Employees where employee_id =:Master_Id"

            ElseIf strMasterTag.ToUpper = "ROSTERMASTERBYDATE" Then
                ' Builds today's date without zero padding, for example 5-3-2024 for 5 March 2024.
                ' The query then keeps rosters whose end_date is today or later.
                Dim strCurrentDate = Date.Now.Day.ToString() & "-" & _
                Date.Now.Month.ToString() & "-" & Date.Now.Year.ToString()
                SQL = "select distinct a.id,a.name,a.shift_grp_id,pattern_type,'From : '||to_char(start_date,'dd/mm/yyyy')||" & _
                        "' To :'|| to_char(end_date,'dd/mm/yyyy') fromtodate,b.applicable_date,NVL(a.first_weekly_off,'') as" & _
                        " first_weekly_off ,NVL(a.second_weekly_off,'') as second_weekly_off,NVL(on_days,'') as on_days,NVL(days_status,'') as days_status " & _
                        " from roster_master a inner join category_master_tra b on a.category_id=b.id inner join emp_common_master c on upper(c.tag_type)='SHIFTGROUP' and " & _
                        "c.id=a.shift_grp_id  where a.end_date >=to_date('" + strCurrentDate + "','dd/mm/yyyy') and a.shift_grp_id=:Master_Id"

            ElseIf strMasterTag.ToUpper = "ROSTER_SCHEDULE" Then
                ' Each bound below is both >= and <= the same month and year, so only schedule
                ' rows in exactly the month and year of Dt_Applicable_Month match.
                SQL = "select distinct b.name, a.roster_id,To_char(start_date,'DD/MM/YYYY') as start_date," & _
                   "To_char(b.end_date,'DD/MM/YYYY')  as end_date from emp_shift_schedule a" & _
                   " inner join roster_master b on b.id=a.roster_id and a.employee_id=:Master_Id" & _
                   " and  to_char(month_date,'MM')>=to_char(:Dt_Applicable_Month,'MM') and to_char(month_date,'MM')<=to_char(:Dt_Applicable_Month,'MM')" & _
                   " and to_char(month_date,'YYYY')>=to_char(:Dt_Applicable_Month,'YYYY') and to_char(month_date,'YYYY')<=To_char(:Dt_Applicable_Month,'YYYY')"
            ElseIf strMasterTag.ToUpper = "AUTOSHIFT" Then
                ' applied is turned into the text 'Yes' or 'No' rather than 0 or 1.
                SQL = "select NVL(rule_id,0) as rule_id,case when NVL(applied,0)=1 then 'Yes' else 'No' end as applied," & _
                        "NVL(time_value,0) as time_value from category_master_tra where rule_id in (104,105,106)" & _
                        " and id=:Master_Id order by rule_id"

            ElseIf strMasterTag.ToUpper = "LEAVEGROUP_RULE" Then
                ' A rule with no matching leave type shows '---Select---' as its leave_type.
                SQL = "select a.rule_id,NVL(a.applied,0) applied,a.leave_group,a.applicable_date,NVL(a.leave_id,0)leave_id,a.rule_name," & _
                        "NVL(b.disp_name,'---Select---') leave_type  from leavegroup_master_rules a left outer join emp_common_master b" & _
                        " on a.leave_id=b.id and upper(b.tag_type)='LEAVETYPE' " & _
                        " where a.leave_group=:Master_Id and a.applicable_date=:Dt_Applicable_Month  order by rule_id"
            ElseIf strMasterTag.ToUpper = "GETEMPIDFROMUSERMASTER" Then
                ' Maps a login_info id to its emp_id.
                SQL = "select emp_id from login_info where id=:Master_Id"

            ElseIf strMasterTag.ToUpper = "APPROVER" Then
                ' Returns team rows whose App_id is Master_Id and whose User_Type is 'U' in any
                ' case.
                SQL = "select * from tbl_team where App_id=:Master_Id and upper(User_Type)='U'"
            ElseIf strMasterTag.ToUpper = "REPORT_TEMPLATE_TRA" Then
                SQL = "select * from tbl_ReportTemplateTransaction where template_id =:Master_Id"
            ElseIf strMasterTag.ToUpper = "LEAVEGROUP" Then
                SQL = "SP_EmpForLeaveGroup"
                InitializeCommand(strDbType)
                AddParameter(":Master_id", OracleDbType.Int32, 32, Master_Id, ParameterDirection.Input)
                AddParameter("strCur", OracleDbType.RefCursor, ParameterDirection.Output)
            End If

            ' The literal has 01 for both day and month, so it means 1 Jan 1900 whichever order
            ' the conversion uses. It keeps MinValue out of the date parameter bound below.
            If Dt_Applicable_Month = Date.MinValue Then
                Dt_Applicable_Month = "01/01/1900"
            End If

            ' These five tags already initialised the command and added their own parameters in
            ' their branches, so they skip the generic :Master_Id setup.
            If strMasterTag.ToUpper = "EMP_LEAVE_DTL" Or strMasterTag.ToUpper = "LEAVE_ENTRY_GROUP" Or strMasterTag.ToUpper = "FILL_EMP_LEAVE_ADD" Or strMasterTag.ToUpper = "FILL_EMP_LEAVE_MODIFY" Or strMasterTag.ToUpper = "LEAVEGROUP" Then

            Else
                InitializeCommand(strDbType)
                AddParameter(":Master_Id", OracleDbType.Int32, 32, Master_Id, ParameterDirection.Input)
            End If

            ' Only these four tags' SQL texts contain the :Dt_Applicable_Month placeholder; the
            ' other date-dependent tags concatenate the value instead.
            If strMasterTag.ToUpper = "WO_II" Or strMasterTag.ToUpper = "ROSTER_SCHEDULE" Or strMasterTag.ToUpper = "LEAVEGROUP_RULE" Or strMasterTag.ToUpper = "LEAVE_GROUP_ID" Then
                AddParameter(":Dt_Applicable_Month", OracleDbType.Date, 16, Dt_Applicable_Month, ParameterDirection.Input)
            End If

        Catch ex As Exception
            ' Callers get a plain Exception with the original message. Its inner exception is the
            ' caught exception's InnerException, not the caught exception itself.
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Sub

End Class
