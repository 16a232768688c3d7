' Builds the SELECT text in SQL and binds its parameters for one master or lookup tag held in
' strMasterTag, in two variants: one for Access through OleDb with @ placeholders and one for
' Oracle with : placeholders. Most tags are duplicate checks that find rows whose name or code
' equals MasterName while the id differs from Master_Id, so saving record 7 under a name only row
' 7 holds returns no rows. Other tags look for rows that still reference an id, or list template
' fields, report templates and log entries. Each method sets SQL, replaces a default Date_App,
' calls InitializeCommand(strDbtype), then calls AddParameter in the order the placeholders appear
' in the text, since OleDb binds by position. Neither method runs the query, and both read
' strMasterTag, which must be set before the call.
Imports System
Imports System.Data
Imports System.Data.SqlClient
Imports System.Data.Common
Imports Oracle.DataAccess.Client

Partial Public Class DalCommonMaster
    Inherits DALBase
    ''' <summary>
    ''' Access variant: Master_Id is the row to leave out of a duplicate check, or the id to look up
    ''' for reference checks; intParentId picks a column variant or the CITY parent; Date_App
    ''' matters only for HOLIDAYMST.
    ''' </summary>
    Private Sub GetMasterByName_Access(ByVal MasterName As String, ByVal Master_Id As Integer, Optional ByVal intParentId As Integer = 0, Optional ByVal strDbtype As String = "ACCESS", Optional ByVal Date_App As Date = Nothing)
        Try
            ' Every comparison upper-cases strMasterTag, so tag matching ignores case; a tag that
            ' matches no branch leaves SQL holding whatever it held before the call.
            If strMasterTag.ToUpper = "EMPMST" Then
                SQL = "Select * from employees where employee_code =@MasterName and employee_id<>@Master_Id"
            ElseIf strMasterTag.ToUpper = "EMPMST_CARDNO" Then
                SQL = "Select * from employees where card_no =@MasterName and employee_id<>@Master_Id"
            ElseIf strMasterTag.ToUpper = "DEPARTMENT" Or strMasterTag.ToUpper = "DESIGNATION" Or strMasterTag.ToUpper = "GRADE" Or strMasterTag.ToUpper = "QUALIFICATION" Or strMasterTag.ToUpper = "BLOODGROUP" Or strMasterTag.ToUpper = "RELIGION" Or strMasterTag.ToUpper = "NATIONALITY" Or strMasterTag.ToUpper = "SOCIALSTATUS" Or strMasterTag.ToUpper = "SHIFTGROUP" Or strMasterTag.ToUpper = "LEAVETYPE" Or strMasterTag.ToUpper = "LEAVE_APPROVAL" Or strMasterTag.ToUpper = "ROLE" Then
                ' Only LEAVETYPE reads intParentId here: 1 checks disp_name instead of name.
                If intParentId = 1 And strMasterTag.ToUpper = "LEAVETYPE" Then
                    ' The tag_type literal is strMasterTag as passed, not its upper-cased form.
                    SQL = "Select * from emp_common_master where disp_name =@MasterName and id<>@Master_Id" & " and  tag_type='" & strMasterTag & "'"
                Else
                    SQL = "Select * from emp_common_master where name =@MasterName and id<>@Master_Id" & " and  tag_type='" & strMasterTag & "'"
                End If
            ElseIf strMasterTag.ToUpper = "BRANCH" Then
                SQL = "Select * from branch_master where name =@MasterName and id<>@Master_Id"
            ElseIf strMasterTag.ToUpper = "CITY" Then
                ' The PARENT_ID filter lets the same city name exist under different parents; its
                ' value comes from intParentId.
                SQL = "Select * from country_state_city where tag_type='CITY' AND name =@MasterName and id<>@Master_Id AND PARENT_ID=@PARENT_ID"
            ElseIf strMasterTag.ToUpper = "COUNTRY" Then
                SQL = "Select * from country_state_city where tag_type='COUNTRY' AND name =@MasterName and id<>@Master_Id"
            ElseIf strMasterTag.ToUpper = "STATE" Then
                SQL = "Select * from country_state_city where tag_type='STATE' AND name =@MasterName and id<>@Master_Id"
            ElseIf strMasterTag.ToUpper = "SHIFTMASTER" Then
                ' intParentId 0 checks name and 1 checks disp_name; any other value assigns no SQL
                ' in this branch.
                If intParentId = 0 Then
                    SQL = "Select * from shift_master where name=@MasterName and id<>@Master_Id"
                ElseIf intParentId = 1 Then
                    SQL = "Select * from shift_master where disp_name=@MasterName and id<>@Master_Id"
                End If

            ElseIf strMasterTag.ToUpper = "ROSTERMASTER" Then
                SQL = "Select * from roster_master where name=@MasterName and id<>@Master_Id"
            ElseIf strMasterTag.ToUpper = "LEAVEGROUP" Then
                SQL = "Select * from leavegroup_master where group_name =@MasterName and id<>@Master_Id"
            ElseIf strMasterTag.ToUpper = "HOLIDAYMST" Then
                ' A holiday counts as a duplicate only when both name and date match, so the same
                ' name on another date passes; CDate on both sides compares them as dates.
                SQL = "Select * from holiday_master where name =@MasterName " _
                & " and id<>@Master_Id  and cdate(holiday_date)=cdate(@Date_App)"
            ElseIf strMasterTag.ToUpper = "HOLIDAYGROUP" Then
                SQL = "Select * from holidaygroup_master where group_name =@MasterName and id<>@Master_Id"
            ElseIf strMasterTag.ToUpper = "CATEGORY" Then
                SQL = "Select * from category_master_tra where name =@MasterName and id<>@Master_Id"

            ElseIf strMasterTag.ToUpper = "COMPMST" Then
                ' intParentId 1 checks the company code; any other value checks the company name.
                If intParentId = 1 Then
                    SQL = "Select * from company_detail where code=@MasterName and id<>@Master_Id"
                Else
                    SQL = "Select * from company_detail where company_nm=@MasterName and id<>@Master_Id"
                End If

            ElseIf strMasterTag.ToUpper = "COMPMST_DEL" Then
                ' This tag and the next several reference checks use only Master_Id and find rows
                ' that point at that id; CLng turns the stored column into a Long to compare with
                ' the integer parameter.
                SQL = "Select * from employees where clng(comp_id)=@Master_Id"
            ElseIf strMasterTag.ToUpper = "EMP_LEAVE" Then
                ' Master_Id goes into the text through ToString rather than a placeholder, and
                ' rows with leave_id 1006 are left out.
                SQL = "Select * from emp_leave_entry where clng(employee_id)=" & Master_Id.ToString & " and clng(leave_id)<>1006"
            ElseIf strMasterTag.ToUpper = "ROSTER_EXIST" Then
                SQL = "Select * from roster_tra where shift_id=@Master_Id"
            ElseIf strMasterTag.ToUpper = "DEFAULT_SHIFT" Then
                SQL = "Select * from employees where shift_id=@Master_Id"
            ElseIf strMasterTag.ToUpper = "ROSTER_SCHEDULE_EXIST" Then
                SQL = "select * from emp_shift_schedule where roster_id=@Master_Id"
            ElseIf strMasterTag.ToUpper = "SHIFTGROUP_USED" Then
                SQL = "select * from employees where shift_groupid=@Master_Id"
            ElseIf strMasterTag.ToUpper = "USERPERMISSION" Then
                SQL = "select * from user_app_permission where clng(userid)=@Master_Id"
            ElseIf strMasterTag.ToUpper = "TEMPLATE_MST" Then
                SQL = "select * from template_master where name=@MasterName and id<>@Master_Id"
            ElseIf strMasterTag.ToUpper = "EMAILCONFIQ" Then
                SQL = "select * from EmailSetup where sender=@MasterName and id<>@Master_Id"
            ElseIf strMasterTag.ToUpper = "SCHEDULERCHECKCODE" Then
                ' Both scheduler checks return only the trimmed name, enough to tell whether
                ' another row has the code or name.
                SQL = "select trim(a.name) as name from scheduler_master a where a.short_name=@MasterName and  a.id <> @Master_Id"
            ElseIf strMasterTag.ToUpper = "SCHEDULERCHECKNAME" Then
                SQL = "select trim(a.name) as name from scheduler_master a where  a.name=@MasterName and a.id <> @Master_Id "
            ElseIf strMasterTag.ToUpper = "SCHEDULER" Then
                ' Unlike the duplicate checks, this uses equality on id, fetching the one
                ' scheduler row with that id and type.
                SQL = "select * from scheduler_master where type=@MasterName and id =@Master_Id"
            ElseIf strMasterTag.ToUpper = "REPORTGROUPMAIN" Then
                SQL = "select trim(a.name) as name from ReportGroupMain a where a.name=@MasterName and a.id<>@Master_Id"
            ElseIf strMasterTag.ToUpper = "REPORTCONFIGTRA" Then
                ' Rows are excluded by report_groupid, so names within the same group are ignored;
                ' DISTINCT folds repeated names to one row.
                SQL = "select distinct  trim(a.name) as name from Report_Group_Tra a where a.name=@MasterName and a.report_groupid<>@Master_Id  "
            ElseIf strMasterTag.ToUpper = "REPORTGROUPEMP" Then
                SQL = "select distinct trim(a.name) as name from ReportGroupEmpRelation a where a.name=@MasterName and  a.id<>@Master_Id  "
            ElseIf strMasterTag.ToUpper = "SMSCONFIQ" Then
                SQL = "select * from tbl_SmsSetup where name=@MasterName and id<>@Master_Id"
            ElseIf strMasterTag.ToUpper = "SMSCONFIQSNAME" Then
                SQL = "select * from tbl_SmsSetup where short_name=@MasterName and id<>@Master_Id"
            ElseIf strMasterTag.ToUpper = "TEMPLATE" Then
                Dim processTag As String
                ' intParentId 0 selects SMS templates and any other value selects Email, so names
                ' only clash within one process tag.
                If intParentId = 0 Then
                    processTag = "SMS"
                Else
                    processTag = "Email"
                End If
                SQL = "select * from tbl_TemplateConfig where name=@MasterName and process_tag='" & processTag & "' and id<>@Master_Id"
            ElseIf strMasterTag.ToUpper = "TEMPLATESNAME" Then
                ' Same SMS/Email choice as TEMPLATE, checked against short_name.
                Dim processTag As String
                If intParentId = 0 Then
                    processTag = "SMS"
                Else
                    processTag = "Email"
                End If
                SQL = "select * from tbl_TemplateConfig where short_name=@MasterName and process_tag='" & processTag & "' and id<>@Master_Id"
            ElseIf strMasterTag.ToUpper = "SMSAPI" Then
                SQL = "Select * from tbl_sms_api where name=@MasterName and id<>@Master_Id"
            ElseIf strMasterTag.ToUpper = "SMSAPISHORT" Then
                SQL = "Select * from tbl_sms_api where short_name=@MasterName and id<>@Master_Id"
            ElseIf strMasterTag.ToUpper = "FIELDTYPE" Then
                ' MasterName REAL_TIME, in any case, returns a fixed list of seven field names;
                ' any other value returns fields tagged with it or with ALL.
                If MasterName.ToUpper = "REAL_TIME" Then
                    SQL = "select distinct fieldname as [Field Name] from tbl_TemplateField_Master" & _
                            " where fieldname in ('Employee Name','Employee Code','Card No.','Branch','Department','Designation','Punch Time')"
                Else
                    SQL = "select trim(fieldname) as [Field Name] from tbl_TemplateField_Master where tagtype=@MasterName or tagtype='ALL'"
                End If

            ElseIf strMasterTag.ToUpper = "REPORT_TEMPLATE" Then
                ' template_id > Master_Id makes Master_Id a lower bound, so 0 returns every
                ' template of that report type with a positive id; null header and subheader come
                ' back as empty strings.
                SQL = "select template_id as id,trim(a.name) as name,iif(isnull(a.Header),'',trim(a.Header)) as Header,iif(isnull(a.Subheader),'',trim(a.Subheader))  as Subheader from tbl_ReportTemplate a where a.Report_type =@MasterName and a.template_id>@Master_Id "
            ElseIf strMasterTag.ToUpper = "REPORTTEMPLATESHORT" Then
                SQL = "Select * from tbl_ReportTemplate where SortName=@MasterName and template_id<>@Master_Id"
            ElseIf strMasterTag.ToUpper = "REPORTTEMPLATENAME" Then
                SQL = "Select * from tbl_ReportTemplate where Name=@MasterName and template_id<>@Master_Id"
            ElseIf strMasterTag.ToUpper = "MASTER_LOG" Then
                ' The left joins keep log rows with no detail row or no matching login, and
                ' IIf(IsNull) turns their missing values into empty strings; a log row appears
                ' once per matching detail row.
                SQL = "select  iif(isnull(a.tran_date),'',trim(a.tran_date)) as  [Transaction Date],iif(isnull(a.button_name),'',trim(a.button_name))  as [Master Name],iif(isnull(a.tran_type),'',trim(a.tran_type))  as [Action],iif(isnull(a.field_set),'',trim(a.field_set)) as [Field],iif(isnull(b.prev_set_value),'',trim(b.prev_set_value)) as [Previous Value],iif(isnull(b.curr_set_value),'',trim(b.curr_set_value))  as [Current Value],iif(isnull(c.login_name),'',trim(c.login_name)) as [Done By],iif(isnull(a.status),'',trim(a.status))  as [Status] from (( tbl_log_detail a left  join tbl_log_detail_tran b  on a.tran_id = b.tran_id) left  join login_info c on a.[user_id] = c.id) where a.button_name=@MasterName "
            ElseIf strMasterTag.ToUpper = "TRANSACTION_LOG" Then
                ' Same text as MASTER_LOG; both filter on button_name.
                SQL = "select  iif(isnull(a.tran_date),'',trim(a.tran_date)) as  [Transaction Date],iif(isnull(a.button_name),'',trim(a.button_name))  as [Master Name],iif(isnull(a.tran_type),'',trim(a.tran_type))  as [Action],iif(isnull(a.field_set),'',trim(a.field_set)) as [Field],iif(isnull(b.prev_set_value),'',trim(b.prev_set_value)) as [Previous Value],iif(isnull(b.curr_set_value),'',trim(b.curr_set_value))  as [Current Value],iif(isnull(c.login_name),'',trim(c.login_name)) as [Done By],iif(isnull(a.status),'',trim(a.status))  as [Status] from (( tbl_log_detail a left  join tbl_log_detail_tran b  on a.tran_id = b.tran_id) left  join login_info c on a.[user_id] = c.id) where a.button_name=@MasterName "
            ElseIf strMasterTag.ToUpper = "SELECT_MASTER" Then
                ' Lists each distinct button name with ampersands removed; the text uses no
                ' placeholders.
                SQL = "Select distinct trim(replace(button_name,'&','')) as Master from tbl_log_detail"
            End If
            ' An omitted Date_App is Nothing, which for Date is midnight of 1 January 0001 and
            ' equals this literal.
            If Date_App = #12:00:00 AM# Then
                ' The string converts implicitly to a Date; 01/01/1900 reads the same whether the
                ' culture puts day or month first.
                Date_App = "01/01/1900"
            End If
            ' SQL is chosen before the command is initialized for strDbtype, and parameters are
            ' added only after it.
            InitializeCommand(strDbtype)
            ' These six tags compare only @Master_Id, so @MasterName is left out.
            If strMasterTag.ToUpper <> "COMPMST_DEL" And strMasterTag.ToUpper <> "ROSTER_EXIST" And strMasterTag.ToUpper <> "DEFAULT_SHIFT" And strMasterTag.ToUpper <> "ROSTER_SCHEDULE_EXIST" And strMasterTag.ToUpper <> "SHIFTGROUP_USED" And strMasterTag.ToUpper <> "USERPERMISSION" Then
                AddParameter("@MasterName", OleDb.OleDbType.Char, 100, MasterName)
            End If
            ' Added after @MasterName, matching the order of the two placeholders in the
            ' duplicate-check queries.
            AddParameter("@Master_Id", OleDb.OleDbType.Integer, 32, Master_Id)
            If strMasterTag.ToUpper = "CITY" Then
                ' Bound last because PARENT_ID is the last placeholder in the CITY query.
                AddParameter("@PARENT_ID", OleDb.OleDbType.Integer, 32, intParentId)
            End If
            If strMasterTag.ToUpper = "HOLIDAYMST" Then
                ' Bound after the name and id, matching the HOLIDAYMST text where @Date_App comes
                ' third.
                AddParameter("@Date_App", OleDb.OleDbType.Date, 16, Date_App)
            End If

        Catch exp As Exception
            ' The new exception keeps the message and the caught exception's own InnerException,
            ' not the caught exception itself.
            Throw New Exception(exp.Message, exp.InnerException)
        End Try
    End Sub


    ''' <summary>
    ''' Oracle variant with the same contract; blnAddPara records whether the chosen query contains
    ''' :MasterName.
    ''' </summary>
    Private Sub GetMasterByName_Oracle(ByVal MasterName As String, ByVal Master_Id As Integer, Optional ByVal intParentId As Integer = 0, Optional ByVal strDbtype As String = "ORACLE", Optional ByVal Date_App As Date = Nothing)
        Try
            ' Starts true; branches whose query lacks :MasterName set it false so that parameter
            ' and :Date_App are skipped.
            Dim blnAddPara As Boolean = True
            If strMasterTag.ToUpper = "EMPMST" Then
                SQL = "Select * from employees where employee_code =:MasterName and employee_id<>:Master_Id"
            ElseIf strMasterTag.ToUpper = "EMPMST_CARDNO" Then
                SQL = "Select * from employees where card_no =:MasterName and employee_id<>:Master_Id"
            ElseIf strMasterTag.ToUpper = "DEPARTMENT" Or strMasterTag.ToUpper = "DESIGNATION" Or strMasterTag.ToUpper = "GRADE" Or strMasterTag.ToUpper = "QUALIFICATION" Or strMasterTag.ToUpper = "BLOODGROUP" Or strMasterTag.ToUpper = "RELIGION" Or strMasterTag.ToUpper = "NATIONALITY" Or strMasterTag.ToUpper = "SOCIALSTATUS" Or strMasterTag.ToUpper = "SHIFTGROUP" Or strMasterTag.ToUpper = "LEAVETYPE" Or strMasterTag.ToUpper = "LEAVE_APPROVAL" Or strMasterTag.ToUpper = "ROLE" Then
                If intParentId = 1 And strMasterTag.ToUpper = "LEAVETYPE" Then
                    SQL = "Select * from emp_common_master where disp_name =:MasterName and id<>:Master_Id" & " and  tag_type='" & strMasterTag & "'"
                Else
                    SQL = "Select * from emp_common_master where name =:MasterName and id<>:Master_Id" & " and  tag_type='" & strMasterTag & "'"
                End If
            ElseIf strMasterTag.ToUpper = "BRANCH" Then
                SQL = "Select * from branch_master where name =:MasterName and id<>:Master_Id"
            ElseIf strMasterTag.ToUpper = "CITY" Then
                SQL = "Select * from country_state_city where tag_type='CITY' AND name =:MasterName and id<>:Master_Id AND PARENT_ID=:PARENT_ID"
            ElseIf strMasterTag.ToUpper = "COUNTRY" Then
                SQL = "Select * from country_state_city where tag_type='COUNTRY' AND name =:MasterName and id<>:Master_Id"
            ElseIf strMasterTag.ToUpper = "STATE" Then
                SQL = "Select * from country_state_city where tag_type='STATE' AND name =:MasterName and id<>:Master_Id"
            ElseIf strMasterTag.ToUpper = "SHIFTMASTER" Then
                If intParentId = 0 Then
                    SQL = "Select * from shift_master where name=:MasterName and id<>:Master_Id"
                ElseIf intParentId = 1 Then
                    SQL = "Select * from shift_master where disp_name=:MasterName and id<>:Master_Id"
                End If

            ElseIf strMasterTag.ToUpper = "ROSTERMASTER" Then
                SQL = "Select * from roster_master where name=:MasterName and id<>:Master_Id"
            ElseIf strMasterTag.ToUpper = "LEAVEGROUP" Then
                SQL = "Select * from leavegroup_master where group_name =:MasterName and id<>:Master_Id"
            ElseIf strMasterTag.ToUpper = "HOLIDAYMST" Then
                ' Compares holiday_date directly, so Oracle DATE equality includes the time of
                ' day; the placeholders run name, date, id, the same order as the binds below.
                SQL = "Select * from holiday_master where name =:MasterName and holiday_date=:Date_App and id<>:Master_Id"
            ElseIf strMasterTag.ToUpper = "HOLIDAYGROUP" Then
                SQL = "Select * from holidaygroup_master where group_name =:MasterName and id<>:Master_Id"
            ElseIf strMasterTag.ToUpper = "CATEGORY" Then
                SQL = "Select * from category_master_tra where name =:MasterName and id<>:Master_Id"
            ElseIf strMasterTag.ToUpper = "COMPMST" Then
                If intParentId = 1 Then
                    SQL = "Select * from company_detail where code=:MasterName and id<>:Master_Id"
                Else
                    SQL = "Select * from company_detail where company_nm=:MasterName and id<>:Master_Id"
                End If
            ElseIf strMasterTag.ToUpper = "COMPMST_DEL" Then
                ' Reference checks like this one need only :Master_Id; the column is compared
                ' without the CLng used in the Access text.
                SQL = "Select * from employees where comp_id=:Master_Id"
                blnAddPara = False
            ElseIf strMasterTag.ToUpper = "EMP_LEAVE" Then
                ' Here the employee id is bound as :Master_Id rather than written into the text.
                SQL = "Select * from emp_leave_entry where employee_id=:Master_Id and leave_id<>1006"
                blnAddPara = False
            ElseIf strMasterTag.ToUpper = "ROSTER_EXIST" Then
                SQL = "Select * from roster_tra where shift_id=:Master_Id"
                blnAddPara = False
            ElseIf strMasterTag.ToUpper = "DEFAULT_SHIFT" Then
                SQL = "Select * from employees where shift_id=:Master_Id"
                blnAddPara = False
            ElseIf strMasterTag.ToUpper = "ROSTER_SCHEDULE_EXIST" Then
                SQL = "select * from emp_shift_schedule where roster_id=:Master_Id"
                blnAddPara = False
            ElseIf strMasterTag.ToUpper = "SHIFTGROUP_USED" Then
                SQL = "select * from employees where shift_groupid=:Master_Id"
                blnAddPara = False
            ElseIf strMasterTag.ToUpper = "USERPERMISSION" Then
                SQL = "select * from user_app_permission where userid=:Master_Id"
                blnAddPara = False
            ElseIf strMasterTag.ToUpper = "TEMPLATE_MST" Then
                SQL = "select * from template_master where name=:MasterName and id<>:Master_Id"
            ElseIf strMasterTag.ToUpper = "FIELDTYPE" Then
                If MasterName.ToUpper = "REAL_TIME" Then
                    ' This text has no placeholders, so :MasterName is skipped here and :Master_Id
                    ' is skipped by the check before its bind.
                    SQL = "select distinct fieldname as ""Field Name"" from tbl_TemplateField_Master" & _
                            " where fieldname in ('Employee Name','Employee Code','Card No.','Branch','Department','Designation','Punch Time')"
                    blnAddPara = False
                Else
                    ' sno > :Master_Id makes Master_Id a lower bound on field serial numbers, a
                    ' filter the Access text does not have.
                    SQL = "select fieldname as ""Field Name"" from tbl_TemplateField_Master where (tagtype=:MasterName or tagtype='ALL') and sno>:Master_Id"
                End If

            ElseIf strMasterTag.ToUpper = "TEMPLATE" Then
                Dim processTag As String
                If intParentId = 0 Then
                    processTag = "SMS"
                Else
                    processTag = "Email"
                End If
                SQL = "select * from tbl_TemplateConfig where name=:MasterName and process_tag='" & processTag & "' and id<>:Master_Id"
            ElseIf strMasterTag.ToUpper = "TEMPLATESNAME" Then
                Dim processTag As String
                If intParentId = 0 Then
                    processTag = "SMS"
                Else
                    processTag = "Email"
                End If
                SQL = "select * from tbl_TemplateConfig where short_name=:MasterName and process_tag='" & processTag & "' and id<>:Master_Id"
            ElseIf strMasterTag.ToUpper = "SMSAPI" Then
                SQL = "Select * from tbl_sms_api where name=:MasterName and id<>:Master_Id"
            ElseIf strMasterTag.ToUpper = "SMSAPISHORT" Then
                SQL = "Select * from tbl_sms_api where short_name=:MasterName and id<>:Master_Id"

            ElseIf strMasterTag.ToUpper = "REPORT_TEMPLATE" Then
                ' Name is returned as stored, without the trim the Access text applies.
                SQL = "select template_id as id,name,nvl(Header,'') as Header,nvl(Subheader,'') as Subheader from tbl_ReportTemplate where Report_type=:MasterName and template_id>:Master_Id "
            ElseIf strMasterTag.ToUpper = "REPORTTEMPLATESHORT" Then
                SQL = "Select * from tbl_ReportTemplate where SortName=:MasterName and template_id<>:Master_Id"
            ElseIf strMasterTag.ToUpper = "REPORTTEMPLATENAME" Then
                SQL = "Select * from tbl_ReportTemplate where Name=:MasterName and template_id<>:Master_Id"

            ElseIf strMasterTag.ToUpper = "REPORTCONFIGTRA" Then
                SQL = "select distinct name from Report_Group_Tra where name=:MasterName and report_groupid<>:Master_Id"
            ElseIf strMasterTag.ToUpper = "REPORTGROUPEMP" Then
                SQL = "select distinct name from ReportGroupEmpRelation where name=:MasterName and id<>:Master_Id"
            ElseIf strMasterTag.ToUpper = "REPORTGROUPMAIN" Then
                SQL = "select name from ReportGroupMain where name=:MasterName and id<>:Master_Id"
            ElseIf strMasterTag.ToUpper = "SCHEDULER" Then
                ' Equality on id, as in the Access SCHEDULER branch, returns that one row only if
                ' its type matches.
                SQL = "select * from scheduler_master where type=:MasterName and id=:Master_Id"
            ElseIf strMasterTag.ToUpper = "SCHEDULERCHECKCODE" Then
                SQL = "select name from scheduler_master where short_name=:MasterName and id<>:Master_Id"
            ElseIf strMasterTag.ToUpper = "SCHEDULERCHECKNAME" Then
                SQL = "select name from scheduler_master where name=:MasterName and id<>:Master_Id"
            End If
            ' Same replacement of the default date as in the Access variant.
            If Date_App = #12:00:00 AM# Then
                Date_App = "01/01/1900"
            End If
            InitializeCommand(strDbtype)
            If blnAddPara = True Then
                AddParameter(":MasterName", OracleDbType.NVarchar2, 100, MasterName, ParameterDirection.Input)
                If strMasterTag.ToUpper = "HOLIDAYMST" Then
                    ' Only HOLIDAYMST uses a date; binding it here puts it between the name and
                    ' the id.
                    AddParameter(":Date_App", OracleDbType.Date, 16, Date_App, ParameterDirection.Input)
                End If
            End If
            ' Added for every query in this method that uses parameters, since each contains
            ' :Master_Id.
            If Not (strMasterTag.ToUpper = "FIELDTYPE" And MasterName.ToUpper = "REAL_TIME") Then
                AddParameter(":Master_Id", OracleDbType.Int32, 32, Master_Id, ParameterDirection.Input)
            End If
            ' Bound last, matching PARENT_ID as the final placeholder in the CITY query.
            If strMasterTag.ToUpper = "CITY" Then
                AddParameter(":PARENT_ID", OracleDbType.Int32, 32, intParentId, ParameterDirection.Input)
            End If

        Catch exp As Exception
            ' Wraps failures the same way as the Access variant.
            Throw New Exception(exp.Message, exp.InnerException)
        End Try
    End Sub

End Class
