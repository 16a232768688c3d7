' Returns a DataSet of master or lookup rows for one id, where the query to run is chosen by the
' inherited strMasterTag field and the database type passed in. For SQL, each recognised tag
' assigns the shared SQL text. The method then calls InitializeCommand, binds @Master_Id (and, for
' some tags, @Dt_Applicable_Month) with AddParameter, and fills a "Master_info" table through
' FillDataSet. For Access, a few tags return at once from helper methods; other tags go through
' GetMasterById_Access. Any database type other than SQL or Access goes through
' GetMasterById_Oracle. Callers must set strMasterTag before calling, and intCurrent_User and
' strConstring are read from inherited state.
Partial Public Class DalCommonMaster
    Inherits DALBase
    ''' <summary>
    ''' Master_Id means something different per tag: an employee, group, shift, category, company,
    ''' user or template id. The default Dt_Applicable_Month is the VB date literal for midnight of
    ''' 1 January year 1, which the code treats as "no month given". The default strDbType is "SQL".
    ''' </summary>
    Public Function GetMasterById(ByVal Master_Id As Integer, Optional ByVal Dt_Applicable_Month As Date = #12:00:00 AM#, Optional ByVal strDbType As String = "SQL") As DataSet
        Try

            Dim objDs As New DataSet
            Dim dtFrom As Date
            Dim dtTo As Date
            Dim dtStartMonth As Date
            Dim sdate As String
            Dim edate As String
            ' Case-insensitive and trimmed. A padded "sql" still takes the SQL branch. If no tag
            ' below matches, SQL is not assigned in this branch and keeps whatever text it last
            ' held.
            If strDbType.Trim().ToUpper = "SQL" Then
                'Added for Employee Master detial fill 
                If strMasterTag.ToUpper = "EMPMST" Then
                    SQL = "Select * from employees where employee_id=@Master_Id"

                ElseIf strMasterTag.ToUpper = "SHIFTGROUPDTL" Then
                    ' Either sentinel, 1900-01-01 or the default literal, means no month filter,
                    ' so the join matches assignments from any month.
                    If Dt_Applicable_Month.Date = "01/01/1900" OrElse Dt_Applicable_Month = #12:00:00 AM# Then
                        ' The left outer join keeps every shift. chk is 1 and grp_id is the group
                        ' only where this group has an assignment row for the current tag;
                        ' otherwise chk is 0 and grp_id is 0. The group id and tag are
                        ' concatenated into the text, not bound.
                        SQL = "select distinct case  when isnull(master_id,0)=0 then 0  " & _
                               "else 1 end as chk, id,isnull(grp_id,0) as grp_id,name," & _
                               "a.disp_name,convert(char(5),shift_start,108) as start_time," & _
                               "convert(char(5),shift_end,108) as end_time" & _
                               "  from shift_master a left outer join " & _
                               " grp_master_assign b  on a.id=b.master_id and b.grp_id=" & Master_Id.ToString & _
                               " and  b.tag_type='" & strMasterTag & "'"

                    Else
                        ' The month and year test sits inside the join condition, not in a WHERE
                        ' clause. Shifts without an assignment for that month still appear, with
                        ' chk 0. For example, a date in month 5 compares month(APPLICABLE_MONTH)=5
                        ' and that date's year.
                        SQL = "select distinct case  when isnull(master_id,0)=0 then 0  " & _
                              "else 1 end as chk, id,isnull(grp_id,0) as grp_id,name," & _
                              "a.disp_name,convert(char(5),shift_start,108) as start_time," & _
                              "convert(char(5),shift_end,108) as end_time" & _
                              "  from shift_master a left outer join " & _
                              " grp_master_assign b  on a.id=b.master_id and b.grp_id=" & Master_Id.ToString & _
                              " and  b.tag_type='" & strMasterTag & "' " & _
                              " and  month(b.APPLICABLE_MONTH)=" & Dt_Applicable_Month.Month & _
                              " and year(b.APPLICABLE_MONTH)=" & Dt_Applicable_Month.Year & ""
                    End If
                ElseIf strMasterTag.ToUpper = "SHIFTBREAK" Then
                    ' ISNULL turns missing values into 0 or an empty string, so callers get
                    ' defined values. start_time, end_time and applicable_month are passed through
                    ' as stored.
                    SQL = "Select isnull(sno,0) as sno,isnull(shift_id,0) as shift_id,isnull(name,'') as name,start_time,end_time,isnull(total_minute,0) as total_minute,applicable_month" & _
                    " from shiftbreak_dtl where shift_id=@Master_Id"
                ElseIf strMasterTag.ToUpper = "LEAVE_GROUP_ID" Then
                    ' Lists every leave type from emp_common_master. chk is 1 only where leave
                    ' group @Master_id has a row whose start_month equals @Dt_Applicable_Month,
                    ' which is bound below for this tag. back_color and fore_color are the
                    ' constant 'Choose'. Missing colours default to white and black hex codes.
                    SQL = "select isnull(b.id,0) id, isnull(a.id,0) leave_id,case when isnull(b.id,0)=0 then 0 else 1 end as chk, " & _
                          "isnull(a.disp_name,'') leave_type,isnull(b.total_alwd,0) total_alwd,isnull(b.negative_alwd,'') negative_alwd," & _
                          "isnull(b.carry_forward_alwd,'') carry_forward_alwd, isnull(b.max_carry_forward,0) max_carry_forward," & _
                          " 'Choose' as back_color,'Choose' as fore_color, isnull(b.leave_back_color,'#FFFFFF') leave_back_color," & _
                          " isnull(b.leave_fore_color,'#000000') leave_fore_color from emp_common_master a " & _
                          "left outer join leavegroup_master b on a.id=b.leave_id and b.id=@Master_id" & _
                          " and b.start_month=@Dt_Applicable_Month " & _
                          "where a.tag_type='LEAVETYPE'"
                ElseIf strMasterTag.ToUpper = "HOLIDAY_GROUP_ID" Then
                    ' The year is concatenated from Dt_Applicable_Month before the reset further
                    ' down. With the default date the filter becomes year(a.date)=1. Rows already
                    ' in the group sort first (chk desc), then by holiday date.
                    SQL = "select isnull(b.id,0) id, isnull(a.id,0) holiday_id, " & _
                          "case when isnull(b.id,0)=0 then 0 else 1 end as chk, isnull(a.name,'') name," & _
                          "isnull(a.date,'01/01/1900') holiday_date,datename(dw,a.date) holiday_day, isnull(a.category,'') category" & _
                          " from holiday_master a left outer join holidaygroup_master b on a.id=b.holiday_id and " & _
                          "b.id=@Master_id where year(a.date)=" & Dt_Applicable_Month.Year & " order by chk desc,a.date asc"
                ElseIf strMasterTag.ToUpper = "CATEGORY_ID" Then
                    ' rule_id is filled from a.disp_pos, not from a.id. applied is normalised to 0
                    ' or 1, so any non-zero stored value reads as 1.
                    SQL = "select distinct " & _
                        "isnull(b.id,0) id,isnull(a.disp_pos,0) disp_pos, isnull(a.disp_pos,0) rule_id, " & _
                    "case when isnull(b.applied,0)=0 then 0 else 1 end as applied, isnull(a.name,'') rule_name," & _
                    " isnull(b.time_value,0) time_value, isnull(b.deduct_value,'') deduct_value" & _
                    " from category_rules a left outer join category_master_tra b " & _
                    "on a.id=b.rule_id and b.id=@Master_id order by disp_pos"
                ElseIf strMasterTag.ToUpper = "WO_II" Then
                    ' A stored weekday_no of 100 is shown as 'Last'. Other numbers, including 0
                    ' for null, are shown as their text.
                    SQL = "select case cast(isnull(weekday_no,0) as varchar) when '100' then 'Last' else cast(isnull(weekday_no,0) as varchar) end as week_no, isnull(day_status,'') day_status from secondweeklyoff_tra " & _
                         " where category_id=@Master_id and date_apply=@Dt_Applicable_Month"

                ElseIf strMasterTag.ToUpper = "LEAVE_ENTRY" Then
                    ' Inner join, so only leave types that belong to the group are returned.
                    SQL = "SELECT distinct a.disp_name as [name],a.ID FROM emp_common_master a inner join leavegroup_master b on a.id=b.leave_id" & _
                          "  WHERE a.tag_type = 'Leavetype' and b.id=@Master_id"
                ElseIf strMasterTag.ToUpper = "EMP_LEAVE_DTL" Then
                    SQL = "exec sp_Get_All_Leave_Summary  @Master_id"
                ElseIf strMasterTag.ToUpper = "EMP_ONDUTY_DTL" Then
                    ' Leave id 1006 is fixed here, and EMP_LEAVE_TAKEN excludes it. Together the
                    ' two tags split an employee's leave entries by that id. Null dates fall back
                    ' to 1900-01-01, and LMonth and LYear are taken from leave_till.
                    SQL = "select distinct a.id,isnull(b.disp_name,'') leave_type, isnull(a.leave_from,'01/01/1900') as leave_from, isnull(a.leave_till,'01/01/1900') as leave_till,isnull(a.leave_status,'')" & _
                          " leave_status,isnull(a.reason,'') as reason,isnull(a.remarks,'')as remarks,isnull(c.name,'') as approval, month(isnull(a.leave_till,'01/01/1900')) as LMonth,Year(isnull(a.leave_till,'01/01/1900')) as LYear, isnull(a.taken,0) taken,isnull(a.start_time,'01/01/1900 00:00') start_time,isnull(a.end_time,'01/01/1900 00:00') end_time" & _
                          " from emp_leave_entry a left outer join emp_common_master b on a.leave_id=b.id and b.id=1006 left outer join emp_common_master c on a.approval_id=c.id and c.tag_type='leave_approval' where a.employee_id=@Master_Id and a.leave_id=1006"
                ElseIf strMasterTag.ToUpper = "EMP_LEAVE_TAKEN" Then
                    SQL = "select distinct a.id,isnull(b.disp_name,'') leave_type, isnull(a.leave_from,'01/01/1900') as leave_from, isnull(a.leave_till,'01/01/1900') as leave_till,isnull(a.leave_status,'') leave_status,isnull(a.reason,'') as reason,isnull(a.remarks,'')as remarks,isnull(c.name,'') as approval, month(isnull(a.leave_till,'01/01/1900')) as LMonth,Year(isnull(a.leave_till,'01/01/1900')) as LYear, isnull(a.taken,0) taken,isnull(a.start_time,'01/01/1900 00:00') start_time,isnull(a.end_time,'01/01/1900 00:00') end_time" & _
                          " from emp_leave_entry a left outer join emp_common_master b on a.leave_id=b.id and b.tag_type='leavetype' left outer join emp_common_master c on a.approval_id=c.id and c.tag_type='leave_approval' where a.employee_id=@Master_Id and a.leave_id<>1006"
                ElseIf strMasterTag.ToUpper = "LEAVE_TAKEN_YEAR" Then
                    ' A null leave_till counts as year 1900, so such entries add a 1900 row to the
                    ' list.
                    SQL = "select distinct Year(isnull(leave_till,'01/01/1900')) as LYear" & _
                          " from emp_leave_entry where employee_id=@Master_Id  order by Lyear desc"

                ElseIf strMasterTag.ToUpper = "LEAVE_TAKEN_MONTH" Then
                    ' Sorted by month number first and year second, so months of different years
                    ' are interleaved.
                    SQL = "select distinct Year(isnull(leave_till,'01/01/1900')) as LYear,month(isnull(leave_till,'01/01/1900')) as LMonth, datename(MM,isnull(leave_till,'01/01/1900')) as MName from emp_leave_entry where employee_id=@Master_Id  order by LMonth,Lyear desc"
                ElseIf strMasterTag.ToUpper = "COMP_RULES" Then
                    SQL = "select a.applied as chk,a.rule_id as id,a.disp_pos,b.name,a.value from company_rules_tra a left outer join company_rules b on a.rule_id=b.id where comp_id=@Master_Id order by disp_pos"
                ElseIf strMasterTag.ToUpper = "SELECT_DEVICE" Then
                    ' UNION adds a fixed 'All' row with dev_id 0 for callers to use as a choice
                    ' meaning every device. UNION also removes duplicate rows, and no ORDER BY
                    ' fixes where the 'All' row appears.
                    SQL = "select 'All' as dev_name, 0 as dev_id union select isnull(dev_name,'') dev_name, isnull(dev_id,0) dev_id from device_info where comp_id=@Master_Id "

                ElseIf strMasterTag.ToUpper = "FILL_EMP_LEAVE_ADD" Or strMasterTag.ToUpper = "FILL_EMP_LEAVE_MODIFY" Then
                    ' Both tags are handled in this one branch, and the tag only picks which
                    ' stored procedure is called.
                    If strMasterTag.ToUpper = "FILL_EMP_LEAVE_ADD" Then
                        SQL = "exec SP_AssignLeave_Add @Master_Id"
                    Else
                        SQL = "Exec SP_AssignLeave_Modify @Master_Id"
                    End If
                ElseIf strMasterTag.ToUpper = "FILL_EMPALW" Then
                    SQL = "select distinct month_date,employee_id,alw_id,alw_name,alw_nature," & _
                        "calc_type,alw_amount,alw_value from emp_allowance_tra" & _
                        " where alw_nature='E' and employee_id=@Master_Id"
                ElseIf strMasterTag.ToUpper = "FILL_EMPDED" Then
                    SQL = "select distinct month_date,employee_id,alw_id,alw_name,alw_nature," & _
                                            "calc_type,alw_amount,alw_value from emp_allowance_tra " & _
                                            "where alw_nature='D' and employee_id=@Master_Id"
                ElseIf strMasterTag.ToUpper = "OT_OPTION" Then
                    ' Only rule ids 101, 102 and 103 of the category are read. AUTOSHIFT below
                    ' reads 104 to 106 in the same table.
                    SQL = "select isnull(rule_id,0) as rule_id,isnull(applied,0) as applied from category_master_tra where rule_id in" & _
                        " (101,102,103) and id=@Master_Id"
                ElseIf strMasterTag.ToUpper = "EMPJOINDATE" Then
                    ' Style 102 formats the date as yyyy.mm.dd. Casting it back to datetime drops
                    ' the time of day from join_date.
                    SQL = "Select cast(convert(varchar(10),join_date,102) as datetime) as GetDate from Employees where employee_id =@Master_Id"
                ElseIf strMasterTag.ToUpper = "ROSTERMASTERBYDATE" Then
                    ' The date is built without zero padding. For example, day 7 of month 3 gives
                    ' "<year>-3-7". It is put into the text in quotes and compared with end_date,
                    ' so only rosters that have not ended before today are returned.
                    sdate = DateTime.Now.Year.ToString() + "-" + DateTime.Now.Month.ToString() + "-" + DateTime.Now.Day.ToString()
                    SQL = "select distinct a.id,a.name,a.shift_grp_id,pattern_type,'From : '+" + _
                         "convert(varchar ,start_date,103)+' To :'+ convert(varchar,end_date,103)fromtodate,b.applicable_date,isnull(a.first_weekly_off,'') as first_weekly_off ,isnull(a.second_weekly_off,'') as second_weekly_off,isnull(on_days,'') as on_days,isnull(days_status,'') as days_status  from roster_master a inner join category_master_tra b on a.category_id=b.id inner join emp_common_master c" + _
                         " on c.tag_type='shiftgroup' and c.id=a.shift_grp_id  where a.end_date >='" + sdate + "' and a.shift_grp_id=@Master_Id"
                ElseIf strMasterTag.ToUpper = "ROSTER_SCHEDULE" Then
                    ' Each bound is both >= and <= the same month and year, which restricts rows
                    ' to exactly the month and year of @Dt_Applicable_Month.
                    SQL = "select distinct b.name, a.roster_id,convert(varchar(10),b.start_date,103) as start_date,convert(varchar(10),b.end_date,103) as end_date from emp_shift_schedule a " & _
                        "inner join roster_master b on b.id=a.roster_id and a.employee_id=@Master_Id and  month(month_date)>=month(@Dt_Applicable_Month) and month(month_date)<=month(@Dt_Applicable_Month) and year(month_date)>=year(@Dt_Applicable_Month) and " & _
                        "year(month_date)<=year(@Dt_Applicable_Month)"
                ElseIf strMasterTag.ToUpper = "USERPERMISSION" Then
                    ' chk is always 1, so every permission row comes back already ticked.
                    SQL = "select 1 as chk, isnull(userid,'') userid, isnull(master_id,'') id, isnull(master_tag,0) tag from user_app_permission where userid=@Master_Id"
                ElseIf strMasterTag.ToUpper = "AUTOSHIFT" Then
                    ' Rules 104 to 106, with applied turned into 'Yes' for 1 and 'No' otherwise.
                    SQL = "select isnull(rule_id,0) as rule_id,case when isnull(applied,0)=1 then 'Yes' else 'No' end as applied,ISNULL(time_value,0) as time_value from category_master_tra where rule_id in" & _
                        " (104,105,106) and id=@Master_Id"
                ElseIf strMasterTag.ToUpper = "APPROVER" Then
                    SQL = "select * from tbl_team where App_id=@Master_Id and User_Type='U'"

                ElseIf strMasterTag.ToUpper = "FIELDTYPE" Then
                    ' Rows tagged 'ALL' are returned for every tag type, along with those matching
                    ' @MasterName.
                    SQL = "select fieldname from tbl_TemplateField_Master where tagtype=@MasterName or tagtype='ALL'"

                ElseIf strMasterTag.ToUpper = "SMSCONFIQ" Then
                    ' id<>@Master_Id leaves out the record itself, so a returned row means another
                    ' SMS setup already uses that name. The lookups below follow the same pattern
                    ' for short names, email templates and SMS APIs.
                    SQL = "select * from tbl_SmsSetup where name=@MasterName and id<>@Master_Id"

                ElseIf strMasterTag.ToUpper = "SMSCONFIQSNAME" Then
                    SQL = "select * from tbl_SmsSetup where short_name=@MasterName and id<>@Master_Id"

                ElseIf strMasterTag.ToUpper = "EMP_TEMPLATE" Or strMasterTag.ToUpper = "STU_TEMPLATE" Then
                    SQL = "select * from tbl_EmailSetup where name=@MasterName and id<>@Master_Id"
                ElseIf strMasterTag.ToUpper = "TEMPLATESNAME" Then
                    SQL = "select * from tbl_EmailSetup where short_name=@MasterName and id<>@Master_Id"
                ElseIf strMasterTag.ToUpper = "SMSAPI" Then
                    SQL = "Select * from tbl_sms_api where name=@MasterName and id<>@Master_Id"
                ElseIf strMasterTag.ToUpper = "SMSAPISHORT" Then
                    SQL = "Select * from tbl_sms_api where short_name=@MasterName and id<>@Master_Id"
                ElseIf strMasterTag.ToUpper = "GETEMPIDFROMUSERMASTER" Then
                    SQL = "select emp_id from login_info where id=@Master_Id"
                ElseIf strMasterTag.ToUpper = "REPORT_TEMPLATE_TRA" Then
                    SQL = "select * from tbl_ReportTemplateTransaction where template_id =@Master_Id"
                ElseIf strMasterTag.ToUpper = "LEAVEGROUP" Then
                    SQL = "Exec [SP_EmpForLeaveGroup] @Master_Id"
                ElseIf strMasterTag.ToUpper = "LEAVEGROUP_RULE" Then
                    SQL = "select a.rule_id,isnull(a.applied,0) applied,a.leave_group,a.applicable_date,isnull(a.leave_id,0)leave_id,a.rule_name,isnull(b.disp_name,'---Select---')leave_type from leavegroup_master_rules a left outer join emp_common_master b on a.leave_id=b.id and b.tag_type='leavetype' where a.leave_group=@Master_Id and a.applicable_date=@Dt_Applicable_Month  order by rule_id"
                ElseIf strMasterTag.ToUpper = "LEAVE_ENTRY_GROUP" Then
                    ' The period starts on the first day of the given month and ends one day short
                    ' of a year later. Note that dtTo holds the start and dtFrom the end. For
                    ' example, any day in month 4 gives day 1 of month 4, up to the last day of
                    ' month 3 in the following year.
                    dtStartMonth = New Date(Dt_Applicable_Month.Year, Dt_Applicable_Month.Month, 1)
                    dtTo = dtStartMonth
                    dtFrom = dtTo.AddYears(1).AddDays(-1)
                    sdate = String.Empty
                    edate = String.Empty
                    sdate = dtTo.Year.ToString + "-" + dtTo.Month.ToString + "-" + dtTo.Day.ToString
                    edate = dtFrom.Year.ToString + "-" + dtFrom.Month.ToString + "-" + dtFrom.Day.ToString
                    ' Both dates are unpadded year-month-day text in quotes. The current user id
                    ' is concatenated. Only @Master_Id is bound.
                    SQL = "exec sp_Leave_Detail_Sum '" + sdate + "','" + edate + "',@Master_Id, " + intCurrent_User.ToString + " "
                ElseIf strMasterTag.ToUpper = "COUNTGROUPYEAR" Then
                    ' Counts how many distinct start months the leave group has rows for.
                    SQL = "Select count(distinct start_month) as TotYear from leavegroup_master where id=@Master_Id"
                ElseIf strMasterTag.ToUpper = "STUCATEGORY_ID" Then
                    SQL = "select distinct " & _
                        "isnull(b.id,0) id,isnull(a.disp_pos,0) disp_pos, isnull(a.disp_pos,0) rule_id, " & _
                    "case when isnull(b.applied,0)=0 then 0 else 1 end as applied, isnull(a.rule_name,'') rule_name," & _
                    " isnull(b.time_value,0) time_value, isnull(b.deduct_value,'') deduct_value" & _
                    " from studentgroup_rules a left outer join studentgroup_master_tra b " & _
                    "on a.id=b.rule_id and b.id=@Master_id order by disp_pos"
                ElseIf strMasterTag.ToUpper = "STU_WO_II" Then
                    SQL = "select case cast(isnull(weekday_no,0) as varchar) when '100' then 'Last' else cast(isnull(weekday_no,0) as varchar) end as week_no, isnull(day_status,'') day_status from student_secondweeklyoff_tra" & _
                         " where studentgroup_id=@Master_id and date_apply=@Dt_Applicable_Month"
                ElseIf strMasterTag.ToUpper = "SESSION_MST_WITH_USER" Then
                    ' The session id and the current user are concatenated into the call. No
                    ' parameter placeholder is used.
                    SQL = "exec Get_Session_Edit @ReqType='View_Session_With_Assign_Class', @session_id=" & _
                    Master_Id & ",@user_id=" & Me.intCurrent_User & ""
                ElseIf strMasterTag.ToUpper = "CLASS_MST" Then
                    SQL = "exec sp_getClsMasterById " & Master_Id & ""
                ElseIf strMasterTag.ToUpper = "CLASS_SECTION" Then
                    SQL = "exec  sp_GetSection " & Master_Id & " "
                ElseIf strMasterTag.ToUpper = "STUDENT" Or strMasterTag.ToUpper = "EMPLOYEE" Then
                    ' STUDENT and EMPLOYEE share one procedure, and the upper-cased tag is passed
                    ' as its third argument to tell them apart.
                    SQL = "exec [SP_PUNCH_REPORT]@Dt_Applicable_Month ,@Master_Id,'" & Me.strMasterTag.ToUpper & "'"

                ElseIf strMasterTag.ToUpper = "EMP_MAXID" Then
                    SQL = "Select * from tbl_TemplateConfig where ID=@Master_Id"


                End If
                ' SQL Server datetime cannot hold year 1, so the default literal is swapped for
                ' 1900-01-01 before it is bound. This runs after the SQL text is built, so values
                ' already concatenated above still use the original date.
                If Dt_Applicable_Month = #12:00:00 AM# Then
                    Dt_Applicable_Month = #1/1/1900#
                End If
                InitializeCommand(strDbType)
                ' Bound for every SQL tag, even when the chosen query does not reference it.
                AddParameter("@Master_Id", SqlDbType.Int, 32, Master_Id)
                ' Only these tags get the date parameter. The other tags that use a date, such as
                ' SHIFTGROUPDTL and HOLIDAY_GROUP_ID, have it concatenated into the text instead.
                If (Me.strMasterTag.ToUpper = "WO_II") Or (Me.strMasterTag.ToUpper = "ROSTER_SCHEDULE") Or (Me.strMasterTag.ToUpper = "LEAVE_GROUP_ID") Or (Me.strMasterTag.ToUpper = "LEAVEGROUP_RULE") Or (Me.strMasterTag.ToUpper = "STU_WO_II") Or (Me.strMasterTag.ToUpper = "STUDENT") Or (Me.strMasterTag.ToUpper = "EMPLOYEE") Then
                    AddParameter("@Dt_Applicable_Month", SqlDbType.DateTime, 16, Dt_Applicable_Month)
                End If
            ElseIf strDbType.ToUpper = "ACCESS" Then
                ' These four tags return the helper's DataSet directly and skip FillDataSet below.
                ' Any other Access tag falls through to it.
                If strMasterTag.ToUpper = "LEAVE_ENTRY_GROUP" Then
                    Return sp_Leave_Detail_Sum(strConstring, Master_Id, intCurrent_User, strDbType)
                ElseIf strMasterTag.ToUpper = "EMP_LEAVE_DTL" Then
                    ' Today's date is passed as both dates of the period.
                    Return sp_Get_All_Leave_Summary(strConstring, Now.Date, Now.Date, Master_Id, strDbType)
                ElseIf strMasterTag.ToUpper = "EMP_LEAVE_TAKEN" Then
                    Return EMP_LEAVE_TAKEN(strConstring, Master_Id, strDbType)
                ElseIf strMasterTag.ToUpper = "FILL_EMP_LEAVE_ADD" Or strMasterTag.ToUpper = "FILL_EMP_LEAVE_MODIFY" Then
                    If strMasterTag.ToUpper = "FILL_EMP_LEAVE_ADD" Then
                        Return SP_AssignLeave_Add(strConstring, Master_Id, "ADD", strDbType)
                    Else
                        ' Both tags call the same helper, and "ADD" or "MODIFY" selects the mode.
                        Return SP_AssignLeave_Add(strConstring, Master_Id, "MODIFY", strDbType)
                    End If
                Else
                    ' Its return value is not used. Execution continues to FillDataSet, which
                    ' fills objDs.
                    GetMasterById_Access(Master_Id, Dt_Applicable_Month, strDbType)
                End If
            Else
                ' Any database type other than SQL or ACCESS ends up here.
                GetMasterById_Oracle(Master_Id, Dt_Applicable_Month, strDbType)
            End If
            ' The rows are always placed in a table named "Master_info", so callers read that
            ' table name whatever the tag.
            FillDataSet(objDs, "Master_info", strDbType)
            Return objDs

        Catch ex As Exception
            ' Callers receive a plain Exception carrying the original message and the original's
            ' inner exception. The original exception type and its stack trace are not kept.
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

End Class
