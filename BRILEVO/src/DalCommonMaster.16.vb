' Prepares, but does not run, a lookup query keyed by one integer id, written in Access SQL syntax
' with iif, isnull and format. The text of the shared strMasterTag field, compared
' case-insensitively, picks one query from a long branch chain, and the result is written into the
' shared SQL field. InitializeCommand and AddParameter are then called to bind @Master_Id and, for
' three tags, @Dt_Applicable_Month. The caller must set strMasterTag first, and the date
' argument's default is turned into 1900-01-01 so it can act as the "no month given" marker.
Partial Public Class DalCommonMaster
    Inherits DALBase

#Region "Access ModeIn/Oracle /postGre"

    ''' <summary>
    ''' The default is DateTime.MinValue, not the 1900-01-01 value tested below. It is replaced by
    ''' 1900-01-01 before the SQL text is built.
    ''' </summary>
    Private Sub GetMasterById_Access(ByVal Master_Id As Integer, Optional ByVal Dt_Applicable_Month As DateTime = #12:00:00 AM#, Optional ByVal strDbType As String = "ACCESS")
        Try
            Dim strFromDate, strtoDate, strDate As String
            Dim dtFrom, dtto, dtApplicable As Date
            Dim strfromdate1 As String
            Dim strtodate1 As String


            If Dt_Applicable_Month = Nothing Then
                ' Day and month are both 01, so this text yields the same date whichever day/month
                ' order the current culture reads first.
                Dt_Applicable_Month = CDate("01/01/1900")
            End If

            ' Every test uses ToUpper, so tags match regardless of case. If no branch matches, SQL
            ' keeps whatever value it already held.
            If strMasterTag.ToUpper = "EMPMST" Then ' CASE TO GET DETAILS IN EMPLOYEE MASTER 
                SQL = "Select * from employees where employee_id=@Master_Id"

            ElseIf strMasterTag.ToUpper = "SHIFTGROUPDTL" Then ' Case To Get Detail in Shift Group
                ' The 1900-01-01 marker selects the unfiltered join. Any real date, for example
                ' 2024-03-15, adds month=3 and year=2024 to the join condition, so only
                ' assignments for that month mark a shift as checked.
                If Dt_Applicable_Month.Date = CDate("01/01/1900") Then
                    ' The group and tag filters sit in the ON clause, so every shift is listed.
                    ' chk is 1 and grp_id is the group when an assignment exists; otherwise both
                    ' are 0. The tag text goes into the literal with its original casing.
                    SQL = "SELECT      distinct   iif(isnull(b.master_id), 0, 1) AS chk, a.id, iif(isnull(b.grp_id), 0, b.grp_id) AS grp_id,trim(a.name) as name,trim(a.disp_name) as disp_name , format(a.shift_start, 'short time') AS start_time, format(a.shift_end, 'short time') AS end_time FROM            (shift_master a LEFT   JOIN grp_master_assign b ON(a.id = b.master_id AND b.grp_id = " & Master_Id.ToString & " AND b.tag_type = '" & strMasterTag & "'))"
                Else
                    SQL = "SELECT      distinct   iif(isnull(b.master_id), 0, 1) AS chk, a.id, iif(isnull(b.grp_id), 0, b.grp_id) AS grp_id,trim(a.name) as name, trim(a.disp_name) as disp_name, format(a.shift_start, 'short time') AS start_time, format(a.shift_end, 'short time') AS end_time FROM            (shift_master a LEFT   JOIN grp_master_assign b ON(a.id = b.master_id AND b.grp_id = " & Master_Id.ToString & " AND b.tag_type = '" & strMasterTag & "' and  month(b.APPLICABLE_MONTH)=" & Dt_Applicable_Month.Month & " and year(b.APPLICABLE_MONTH)=" & Dt_Applicable_Month.Year & "))"
                End If
                ' Case To Get Detail in Shift Group

            ElseIf strMasterTag.ToUpper = "SHIFTBREAK" = True Then

                ' Lists the breaks of one shift, with null numbers turned into 0 and a null name
                ' into an empty string.
                SQL = "select iif(isnull(sno),0,sno) as sno , iif(isnull(shift_id),0,shift_id) as shift_id,iif(isnull(name),'',trim(name)) as name,start_time,end_time,iif(isnull(total_minute),0,total_minute) as total_minute,applicable_month from shiftbreak_dtl where shift_id =@Master_Id"

            ElseIf strMasterTag.ToUpper = "LEAVE_GROUP_ID" = True Then

                ' The group filter sits in the ON clause, so every leave type row of
                ' emp_common_master is still returned. chk marks rows that belong to the group. Missing colours fall
                ' back to white background and black text.
                SQL = "select iif( isnull(b.id),0,b.id) as id, iif(isnull(a.id),0,a.id) as leave_id,iif( isnull(b.id),0,1) as chk,iif( isnull(a.disp_name),'',trim(a.disp_name)) as leave_type,iif(isnull(b.total_alwd),0,b.total_alwd) as total_alwd,iif(isnull(b.negative_alwd),'',trim(b.negative_alwd)) as negative_alwd,iif(isnull(b.carry_forward_alwd),'',trim(b.carry_forward_alwd)) as carry_forward_alwd, iif(isnull(b.max_carry_forward),0,b.max_carry_forward)  as max_carry_forward, 'Choose' as back_color,'Choose' as fore_color, iif(isnull(b.leave_back_color),'#FFFFFF',b.leave_back_color) as leave_back_color, iif( isnull(b.leave_fore_color),'#000000',b.leave_fore_color) as leave_fore_color from emp_common_master a left  join leavegroup_master b on (a.id=b.leave_id and b.id=@Master_id) where a.tag_type='LEAVETYPE'"

            ElseIf strMasterTag.ToUpper = "HOLIDAY_GROUP_ID" = True Then

                ' The year comes from the month argument, so with the default marker only holidays
                ' dated 1900 qualify. Holidays assigned to the group sort first (chk 1 before 0),
                ' then by date.
                SQL = "select iif(isnull(b.id),0,b.id) as id,iif( isnull(a.id),0,a.id) as holiday_id, iif( isnull(b.id),0,1) as chk, iif(isnull(a.name),'',trim(a.name)) as name,iif(isnull(a.holiday_date),'01/01/1900',a.holiday_date) as holiday_date,format(a.holiday_date,'dddd') as holiday_day,iif( isnull(a.category),'',a.category) as category from holiday_master a left  join holidaygroup_master b on (a.id=b.holiday_id and b.id=@Master_id) where year(a.holiday_date)=" & Dt_Applicable_Month.Year & " order by iif(isnull(b.id),0,1) desc,a.holiday_date asc"

            ElseIf strMasterTag.ToUpper = "CATEGORY_ID" = True Then
                ' All category rules are returned through the left join. applied, time_value and
                ' deduct_value take defaults when the category has no row, and rules with a null
                ' disp_pos sort first as 0.
                SQL = "select distinct iif(isnull(b.id),0,b.id) as id,iif(isnull(a.disp_pos),0,a.disp_pos) as disp_pos, iif(isnull(a.disp_pos),0,a.disp_pos) as rule_id, iif( isnull(b.applied),0,b.applied) as applied, iif(isnull(a.name),'',trim(a.name)) as rule_name, iif(isnull(b.time_value),0,b.time_value) as time_value, iif(isnull(b.deduct_value),'',trim(b.deduct_value)) as  deduct_value from category_rules a left  join category_master_tra b on (a.id=b.rule_id and b.id=@Master_id) order by iif(isnull(a.disp_pos),0,a.disp_pos)"
            ElseIf strMasterTag.ToUpper = "WO_II" = True Then
                ' A stored weekday_no of 100 is shown as 'Last', and any other value shows as the
                ' number. With OleDb, parameters are matched by position, so @Master_id being
                ' bound before the date agrees with their order in this text.
                SQL = "select iif( str( iif(isnull(weekday_no),0,weekday_no) )=str('100'),'Last',iif(isnull(weekday_no),0,weekday_no)) as week_no,iif(isnull(day_status),'',day_status) as day_status  from secondweeklyoff_tra where category_id=@Master_id and date_apply=@Dt_Applicable_Month"
            ElseIf strMasterTag.ToUpper = "LEAVE_ENTRY" = True Then
                ' The inner join keeps only leave types that the given leave group contains,
                ' unlike the left join used for LEAVE_GROUP_ID.
                SQL = "SELECT a.disp_name as [name],a.ID  as ID FROM emp_common_master a inner join leavegroup_master b on (a.id=b.leave_id  )WHERE a.tag_type = 'Leavetype' and b.id=@Master_id"
            ElseIf strMasterTag.ToUpper = "EMP_LEAVE_DTL" = True Then
                strFromDate = String.Empty
                strtoDate = String.Empty
                ' strtoDate and strFromDate are passed to the helper for the current year and then
                ' handed to the procedure in that same order, strtoDate first. Master_Id stays a
                ' bound parameter.
                GetFirstandLastDateofYear(Date.Now.Year, strtoDate, strFromDate, "SQL")
                SQL = "exec sp_Get_All_Leave_Summary '" & strtoDate & "','" & strFromDate & "', @Master_id"

            ElseIf strMasterTag.ToUpper = "EMP_ONDUTY_DTL" = True Then
                ' Only entries with leave id 1006 are returned; the EMP_LEAVE_TAKEN branch takes
                ' every other id, so the two lists never overlap. Null dates become 1900-01-01,
                ' and LMonth/LYear come from leave_till.
                SQL = "select distinct a.id,iif(isnull(b.disp_name),'',trim(b.disp_name)) as  leave_type, iif(isnull(a.leave_from),'01/01/1900',a.leave_from ) as leave_from, iif(isnull(a.leave_till),'01/01/1900',a.leave_till) as leave_till,iif(isnull(a.leave_status),'',trim(a.leave_status)) as leave_status,iif(isnull(a.reason),'',trim(a.reason)) as reason,iif(isnull(a.remarks),'',trim(a.remarks))as remarks,iif(isnull(c.name),'',trim(c.name)) as approval, format(iif(isnull(a.leave_till),'01/01/1900',a.leave_till),'mm') as LMonth,format(iif(isnull(a.leave_till),'01/01/1900',a.leave_till),'yyyy') as LYear, iif(isnull(a.taken),0,a.taken) as taken,iif(isnull(a.start_time),'01/01/1900',a.start_time) as start_time,iif(isnull(a.end_time),'01/01/1900',a.end_time) as end_time from ((emp_leave_entry a left  join emp_common_master b on (a.leave_id=b.id and b.id=1006 )) left  join emp_common_master c on (a.approval_id=c.id and c.tag_type='leave_approval')) where a.employee_id=@Master_Id and a.leave_id=1006"

            ElseIf strMasterTag.ToUpper = "EMP_LEAVE_TAKEN" = True Then
                ' Same columns as the branch above, minus the times, for every leave id except
                ' 1006. The leave type join is restricted to 'leavetype' rows.
                SQL = "select distinct a.id,iif(isnull(b.disp_name),'',trim(b.disp_name)) as leave_type, iif(isnull(a.leave_from),'01/01/1900',a.leave_from) as leave_from, iif(isnull(a.leave_till),'01/01/1900',a.leave_till) as leave_till,iif(isnull(a.leave_status),'',a.leave_status) as leave_status,iif(isnull(a.reason),'',trim(a.reason)) as reason,iif(isnull(a.remarks),'',trim(a.remarks))as remarks,iif(isnull(c.name),'',trim(c.name)) as approval, format(iif(isnull(a.leave_till),'01/01/1900',a.leave_till),'mm' ) as LMonth,format(iif(isnull(a.leave_till),'01/01/1900',a.leave_till),'yyyy' ) as LYear, iif(isnull(a.taken),0,a.taken) as  taken from ((emp_leave_entry a left outer join emp_common_master b on (a.leave_id=b.id and b.tag_type='leavetype')) left outer join emp_common_master c on (a.approval_id=c.id and c.tag_type='leave_approval')) where a.employee_id=@Master_Id and a.leave_id<>1006"

            ElseIf strMasterTag.ToUpper = "LEAVE_TAKEN_YEAR" = True Then
                ' Gives one row per distinct year of leave_till, newest first. An entry without
                ' leave_till contributes the year 1900.
                SQL = "select distinct format(iif(isnull(leave_till),'01/01/1900',leave_till),'yyyy') as LYear from emp_leave_entry where employee_id=@Master_Id  order by format(iif(isnull(leave_till),'01/01/1900',leave_till),'yyyy') desc"
            ElseIf strMasterTag.ToUpper = "LEAVE_TAKEN_MONTH" = True Then
                ' The sort is year ascending and then month descending within each year. Entries
                ' in 2023-02, 2023-11 and 2024-05 come out as 2023 November, 2023 February, 2024
                ' May.
                SQL = "select distinct Year(iif(isnull(leave_till),'01/01/1900',leave_till)) as LYear, month(iif(isnull(leave_till),'01/01/1900',leave_till)) as LMonth, Format(iif(isnull(leave_till),'01/01/1900',leave_till),'mmmm') as MName from emp_leave_entry where employee_id=@Master_Id  order by Year(iif(isnull(leave_till),'01/01/1900',leave_till)) , month(iif(isnull(leave_till),'01/01/1900',leave_till)) desc"

            ElseIf strMasterTag.ToUpper = "COMP_RULES" = True Then
                ' Lists the company's rules in display order, with applied exposed as chk for a
                ' checkbox column.
                SQL = "select a.applied as chk,a.rule_id as id,a.disp_pos,b.name,a.value_data as [value] from company_rules_tra a left  join company_rules b on a.rule_id=b.id where comp_id=@Master_Id order by a.disp_pos"
            ElseIf strMasterTag.ToUpper = "SELECT_DEVICE" = True Then
                ' UNION removes duplicates, so the 'All' row with id 0 appears once even though it
                ' is produced for each device_info row. If device_info is empty, no 'All' row is
                ' returned.
                SQL = "select  'All' as dev_name, 0 as dev_id from device_info  UNION select iif( isnull(dev_name),'',trim(dev_name)) as dev_name, iif(isnull(dev_id),0,dev_id) as dev_id from device_info where comp_id=@Master_Id "
            ElseIf strMasterTag.ToUpper = "FILL_EMPALW" = True Then
                ' Only earnings rows ('E', trimmed) are returned. The month is the latest
                ' month_date in the whole table, so an employee with no rows in that month gets an
                ' empty result.
                SQL = "select distinct a.month_date,a.employee_id,a.alw_id,trim(a.alw_name) as alw_name ,trim(a.alw_nature) as alw_nature,trim(a.calc_type) as calc_type,alw_amount,alw_value from emp_allowance_tra a where trim(a.alw_nature)='E' and a.employee_id=@Master_Id and a.month_date=(select max(month_date) from emp_allowance_tra)"
            ElseIf strMasterTag.ToUpper = "FILL_EMPDED" = True Then
                ' The deduction counterpart of FILL_EMPALW, comparing alw_nature to 'D' without
                ' trimming it.
                SQL = "select distinct month_date,employee_id,alw_id,alw_name,alw_nature,calc_type,alw_amount,alw_value from emp_allowance_tra where alw_nature='D' and employee_id=@Master_Id and month_date=(select max(month_date) from emp_allowance_tra)"
            ElseIf strMasterTag.ToUpper = "OT_OPTION" = True Then
                ' Returns only rules 101, 102 and 103 of one category, with nulls read as 0.
                SQL = "select iif(isnull(rule_id),0,rule_id) as rule_id,iif(isnull(applied),0,applied) as applied from category_master_tra where rule_id in (101,102,103) and id=@Master_Id"
            ElseIf strMasterTag.ToUpper = "EMPJOINDATE" = True Then
                SQL = "select  format(join_date,'short date') as GetDate from Employees where employee_id =@Master_Id"

            ElseIf strMasterTag.ToUpper = "ROSTERMASTERBYDATE" = True Then
                ' Gives an unpadded year-month-day such as 2024-3-5, which cdate parses in the
                ' query. Only rosters ending today or later are kept.
                strDate = Date.Now.Year.ToString & "-" & Date.Now.Month.ToString & "-" & Date.Now.Day.ToString
                SQL = "select distinct (a.id) as id ,trim(a.name) as name,a.shift_grp_id as shift_grp_id ,trim(a.pattern_type) as pattern_type ,'From :  '+format(a.start_date,'short date')+' To :'+ format(a.end_date,'short date') as fromtodate,b.applicable_date as  applicable,iif(isnull(a.first_weekly_off),'',a.first_weekly_off) as first_weekly_off ,iif(isnull (a.second_weekly_off),'',a.second_weekly_off) as second_weekly_off,iif(isnull(a.on_days),'',a.on_days) as on_days,iif (isnull(a.days_status),'',a.days_status) as days_status from ((roster_master a inner join category_master_tra b on a.category_id=b.id ) inner join emp_common_master c on (c.tag_type='shiftgroup' and c.id=a.shift_grp_id )) where cdate(a.end_date) >=cdate('" & strDate & "')  and a.shift_grp_id=@Master_Id"
            ElseIf strMasterTag.ToUpper = "ROSTER_SCHEDULE" = True Then
                ' Both the month bounds and the year bounds use the same date, so the range
                ' narrows to exactly that month and year.
                SQL = "select distinct b.name as name, a.roster_id as roster_id ,format(b.start_date,'short date') as start_date,format(b.end_date,'short date') as end_date from emp_shift_schedule a inner join roster_master b on (b.id=a.roster_id and a.employee_id=@Master_id and  month(a.month_date) >=month(@Dt_Applicable_Month) and month(month_date)<=month(@Dt_Applicable_Month) and year(month_date)>=year(@Dt_Applicable_Month) and year(month_date)<=year(@Dt_Applicable_Month))"
            ElseIf strMasterTag.ToUpper = "USERPERMISSION" = True Then
                ' chk is always 1, because every returned row is an existing permission of the
                ' user.
                SQL = "select 1 as chk,iif( isnull(userid),'',userid)  as userid, iif(isnull(master_id),'',master_id) as  id, iif(isnull(master_tag),0,master_tag) as tag from user_app_permission where userid=@Master_Id"
            ElseIf strMasterTag.ToUpper = "AUTOSHIFT" = True Then
                SQL = "select iif(isnull(rule_id),0,rule_id) as rule_id ,iif(applied=1,'Yes','No') as applied,iif(isnull(time_value),0,time_value) as time_value from category_master_tra where rule_id in (104,105,106) and id=@Master_Id"
            ElseIf strMasterTag.ToUpper = "APPROVER" = True Then
                SQL = "select * from tbl_team where App_id=@Master_Id and User_Type='U'"
            ElseIf strMasterTag.ToUpper = "FIELDTYPE" = True Then
                SQL = "select fieldname from tbl_TemplateField_Master where tagtype=@MasterName or tagtype='ALL'"
            ElseIf strMasterTag.ToUpper = "SMSCONFIQ" = True Then
                ' Excluding the record's own id means any row returned is another setup already
                ' using that name, which serves as a duplicate check. The five branches that
                ' follow apply the same pattern to short names, email templates and SMS APIs.
                SQL = "select * from tbl_SmsSetup where name=@MasterName and id<>@Master_Id"
            ElseIf strMasterTag.ToUpper = "SMSCONFIQSNAME" = True Then
                SQL = "select * from tbl_SmsSetup where short_name=@MasterName and id<>@Master_Id"
            ElseIf strMasterTag.ToUpper = "TEMPLATE" = True Then
                SQL = "select * from tbl_EmailSetup where name=@MasterName and id<>@Master_Id"
            ElseIf strMasterTag.ToUpper = "TEMPLATESNAME" = True Then
                SQL = "select * from tbl_EmailSetup where short_name=@MasterName and id<>@Master_Id"
            ElseIf strMasterTag.ToUpper = "SMSAPI" = True Then
                SQL = "Select * from tbl_sms_api where name=@MasterName and id<>@Master_Id"
            ElseIf strMasterTag.ToUpper = "SMSAPISHORT" = True Then
                SQL = "Select * from tbl_sms_api where short_name=@MasterName and id<>@Master_Id"
            ElseIf strMasterTag.ToUpper = "GETEMPIDFROMUSERMASTER" Then
                ' Maps a login id to its employee id.
                SQL = "select emp_id from login_info where id=@Master_Id"
            ElseIf strMasterTag.ToUpper = "REPORT_TEMPLATE_TRA" = True Then
                SQL = "select sno,template_id,trim(fieldname) as fieldname,trim(display_name) as display_name  from tbl_ReportTemplateTransaction where template_id =@Master_Id"
            ElseIf strMasterTag.ToUpper = "LEAVEGROUP" = True Then
                ' Lists active employees (left_date at the 1900-01-01 marker) of the leave group
                ' who have no leave entries yet. Because of the inner joins, an employee lacking a
                ' branch, department, designation or category is dropped. Numeric codes are
                ' left-padded with zeros to 49 characters, so "7" sorts before "12", while
                ' non-numeric codes sort as trimmed text.
                SQL = "select distinct  1 as chk,a.employee_id,a.employee_code,clng(a.card_no) as  card_no, Trim(Trim(a.employee_fname)  & ' ' & iif(isnull(Trim(a.employee_lname)),'',Trim(a.employee_lname))) as Employee_Name,Trim(b.name) as  [Branch],Trim(c.name) as  [Department], Trim(d.name) as  [Designation], Trim(f.name) as  [Category],Format(a.join_date,'dd-MM-yyyy')  as join_date, trim(a.gender) as [Gender], clng(iif(isnull(is_active),0,is_active)) as is_active,a.comp_id,a.branch_id,a.department_id,a.designation_id,a.category_id,a.leave_group,iif(isnumeric(trim(a.employee_code))=True, right(String(49,'0') + a.employee_code,49),trim(a.employee_code)) as row_num  from ((((employees a inner join branch_master b on a.branch_id=b.id) inner join emp_common_master c on (a.department_id=c.id and c.tag_type='department')) inner join emp_common_master d on (a.designation_id=d.id and d.tag_type='designation')) inner join category_master_tra f on a.category_id=f.id) inner join leavegroup_master g on a.leave_group=g.id where cdate(left_date)=cdate('1900-01-01') and a.leave_group=@Master_Id and a.employee_id not in (select distinct employee_id from emp_leave_entry) order by iif(isnumeric(trim(a.employee_code))=True, right(String(49,'0') + a.employee_code,49),trim(a.employee_code))"
            ElseIf strMasterTag.ToUpper = "LEAVEGROUP_RULE" = True Then
                ' Requires an exact match on applicable_date, so the bound date must equal the
                ' stored one, not just fall in the same month.
                SQL = "select a.rule_id,iif(isnull(a.applied),0,a.applied) as  applied,a.leave_group,a.applicable_date,iif(isnull(a.leave_id),0,a.leave_id) as leave_id,trim(a.rule_name) as rule_name,iif(isnull(b.disp_name),'',trim(b.disp_name)) as leave_type from leavegroup_master_rules a left  join emp_common_master b on (a.leave_id=b.id and b.tag_type='leavetype') where (a.leave_group=@Master_Id and a.applicable_date=@Dt_Applicable_Month)  order by a.rule_id"
            ElseIf strMasterTag.ToUpper = "LEAVE_ENTRY_GROUP" = True Then
                ' The window runs from the first day of the given month for one year less one day.
                ' For example, 2024-03-17 gives 2024-3-1 to 2025-2-28, and the default marker
                ' gives 1900-1-1 to 1900-12-31.
                Dim DtFromdate, DtToDate As Date
                DtFromdate = New Date(Dt_Applicable_Month.Year, Dt_Applicable_Month.Month, 1)
                DtToDate = DtFromdate.AddYears(1).AddDays(-1)
                strFromDate = String.Empty
                strtoDate = String.Empty
                strFromDate = DtFromdate.Year.ToString & "-" & DtFromdate.Month.ToString & "-" & DtFromdate.Day.ToString
                strtoDate = DtToDate.Year.ToString & "-" & DtToDate.Month.ToString & "-" & DtToDate.Day.ToString
                SQL = "exec sp_Leave_Detail_Sum '" & strFromDate & "','" & strtoDate & "',@Master_Id"
            End If


            ' The same substitution is also made before the SQL text is built, so literals
            ' written above and the bound @Dt_Applicable_Month value agree.
            If Dt_Applicable_Month = Nothing Then
                Dt_Applicable_Month = CDate("01/01/1900")
            End If
            ' Runs only after SQL has been chosen, with strDbType defaulting to "ACCESS".
            ' Parameters are added after it.
            InitializeCommand(strDbType)
            ' @Master_Id is bound for every tag, including those whose text uses a concatenated id
            ' or none at all.
            AddParameter("@Master_Id", OleDb.OleDbType.Integer, 32, Master_Id)
            ' Only these three queries contain @Dt_Applicable_Month, so the date is bound just for
            ' them and always after the id.
            If strMasterTag.ToUpper = "WO_II" = True Or strMasterTag.ToUpper = "ROSTER_SCHEDULE" = True Or strMasterTag.ToUpper = "LEAVEGROUP_RULE" = True Then
                AddParameter("@Dt_Applicable_Month", OleDb.OleDbType.Date, 16, Dt_Applicable_Month)
            End If
        Catch ex As Exception
            ' Any failure while choosing the text or binding parameters reaches the caller as a
            ' plain Exception carrying the original message.
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Sub


#End Region
End Class
