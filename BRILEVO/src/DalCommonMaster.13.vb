' Runs a duplicate or usage check against one master table and returns the matching rows as a
' DataSet, so an empty result means the value is free or the record is unused. The class-level
' strMasterTag, which this method reads but never assigns, picks the query, and the caller must
' set it before calling. MasterName and Master_Id are bound as parameters, and @PARENT_ID and
' @Date_App are added only for the tags that use them. The SQL Server path builds the command
' itself, the Access and Oracle paths hand off to their own helpers, and all three then share one
' FillDataSet call.
Imports System.Data.SqlClient
Imports Oracle.DataAccess.Client

Partial Public Class DalCommonMaster : Inherits DALBase

#Region "GET MASTER DATASET FOR VALIDATION"
    ''' <summary>
    ''' Rows found mean a conflict: another record already holds MasterName, or other rows reference
    ''' Master_Id. Most tags exclude the row whose id equals Master_Id, so passing 0 checks a new
    ''' record and passing the record's own id checks an edit. The #12:00:00 AM# default is
    ''' DateTime.MinValue (1 January 0001), which the SQL path swaps for 1900 before binding.
    ''' </summary>
    Public Function GetMasterByName(ByVal MasterName As String, ByVal Master_Id As Integer,
                                    Optional ByVal intParentId As Integer = 0,
                                    Optional ByVal strDbType As String = "SQL",
                                    Optional ByVal Date_App As DateTime = #12:00:00 AM#) As DataSet
        ' Any failure in building or running the query ends in the Catch below.
        Try
            ' One new DataSet is filled on every path and returned to the caller, so callers test
            ' its first table's row count.
            Dim ds As New DataSet
            ' Trim and ToUpper make " sql ", "Sql" and "SQL" all take this branch. Any value other
            ' than SQL or ACCESS falls to the Oracle helper.
            If strDbType.Trim.ToUpper = "SQL" Then

                ' Tags are compared after ToUpper, so "empmst" and "EMPMST" match the same branch.
                ' When no branch matches, SQL keeps whatever value it already held.
                If strMasterTag.ToUpper = "EMPMST" Then
                    SQL = "Select * from employees where employee_code =@MasterName and employee_id<>@Master_Id"
                ElseIf strMasterTag.ToUpper = "EMPMST_CARDNO" Then
                    ' This is a two-statement batch. It first copies current students (left_date
                    ' 1900-01-01, not struck off, not deleted, with a matching session) into a
                    ' temp table. It then unions employees and those students holding the same
                    ' card, so one card number cannot be shared between the two groups. Only the
                    ' employee half excludes Master_Id.
                    SQL = "select a.* into #student_master from student_master a inner join session_master b on a.session_id=b.id where a.left_date ='1900-01-01' and isnull(a.struck_off,'N') ='N' and a.Is_delete<>'Y'; " _
                    & "select Card_no,employee_id as Id from employees Where Card_no=@MasterName and employee_id <>@Master_Id union all select card_no,student_id as Id from #student_master where card_no=@MasterName"
                ElseIf strMasterTag.ToUpper = "DEPARTMENT" Or strMasterTag.ToUpper = "DESIGNATION" Or
                                                              strMasterTag.ToUpper = "GRADE" Or
                                                              strMasterTag.ToUpper = "QUALIFICATION" Or
                                                              strMasterTag.ToUpper = "BLOODGROUP" Or
                                                              strMasterTag.ToUpper = "RELIGION" Or
                                                              strMasterTag.ToUpper = "NATIONALITY" Or
                                                              strMasterTag.ToUpper = "SOCIALSTATUS" Or
                                                              strMasterTag.ToUpper = "SHIFTGROUP" Or
                                                              strMasterTag.ToUpper = "LEAVETYPE" Or
                                                              strMasterTag.ToUpper = "LEAVE_APPROVAL" Or
                                                              strMasterTag.ToUpper = "ROLE" Or
                                                              strMasterTag.ToUpper = "REPORTGROUPMASTER" Or
                                                              strMasterTag.ToUpper = "OCCUPATION" Then

                    ' For LEAVETYPE, an intParentId of 1 checks the display name instead of the
                    ' name. Every other tag in this group checks name within its own tag_type.
                    If intParentId = 1 And strMasterTag.ToUpper = "LEAVETYPE" Then
                        ' strMasterTag is inserted as passed, without ToUpper, so the tag_type
                        ' literal keeps the caller's casing.
                        SQL = "Select * from emp_common_master where disp_name =@MasterName and id<>@Master_Id and  tag_type='" & strMasterTag _
                                & "'"
                    Else
                        SQL = "Select * from emp_common_master where name =@MasterName and id<>@Master_Id and  tag_type='" & strMasterTag _
                                & "'"
                    End If
                ElseIf strMasterTag.ToUpper = "BRANCH" Then
                    SQL = "Select * from branch_master where name =@MasterName and id<>@Master_Id"
                ElseIf strMasterTag.ToUpper = "CITY" Then
                    ' City names only need to be unique under one parent, which is why this query
                    ' alone in this group also binds @PARENT_ID.
                    SQL = "Select * from country_state_city where tag_type='CITY' AND name =@MasterName and id<>@Master_Id AND PARENT_ID=@PARENT_ID"
                ElseIf strMasterTag.ToUpper = "COUNTRY" Then
                    SQL = "Select * from country_state_city where tag_type='COUNTRY' AND name =@MasterName and id<>@Master_Id"
                ElseIf strMasterTag.ToUpper = "STATE" Then
                    SQL = "Select * from country_state_city where tag_type='STATE' AND name =@MasterName and id<>@Master_Id"
                ElseIf strMasterTag.ToUpper = "SHIFTMASTER" Then
                    ' For SHIFTMASTER, intParentId 0 checks name and 1 checks display name. Any
                    ' other value matches neither branch.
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
                    ' Holiday names may repeat on different dates. A clash needs the same name on
                    ' the same date, taken from Date_App.
                    SQL = "Select * from holiday_master where name =@MasterName and date=@Date_App and id<>@Master_Id"
                ElseIf strMasterTag.ToUpper = "HOLIDAYGROUP" Then
                    SQL = "Select * from holidaygroup_master where group_name =@MasterName and id<>@Master_Id"
                ElseIf strMasterTag.ToUpper = "CATEGORY" Then
                    SQL = "Select * from category_master_tra where name =@MasterName and id<>@Master_Id"
                ElseIf strMasterTag.ToUpper = "COMPMST" Then
                    ' For COMPMST, intParentId 1 checks the company code and any other value
                    ' checks the company name.
                    If intParentId = 1 Then
                        SQL = "Select * from company_detail where code=@MasterName and id<>@Master_Id"
                    Else
                        SQL = "Select * from company_detail where company_nm=@MasterName and id<>@Master_Id"
                    End If
                ElseIf strMasterTag.ToUpper = "COMPMST_DEL" Then
                    ' This and the next several tags are usage checks keyed only on Master_Id. Any
                    ' row returned means the record is still referenced, for example by employees
                    ' of that company.
                    SQL = "Select * from employees where comp_id=@Master_Id"
                ElseIf strMasterTag.ToUpper = "EMP_LEAVE" Then
                    ' Leave entries with leave_id 1006 are left out of this count.
                    SQL = "Select * from emp_leave_entry where employee_id=@Master_Id and leave_id<>1006"
                ElseIf strMasterTag.ToUpper = "ROSTER_EXIST" Then
                    SQL = "Select * from roster_tra where shift_id=@Master_Id"
                ElseIf strMasterTag.ToUpper = "DEFAULT_SHIFT" Then
                    SQL = "Select * from employees where shift_id=@Master_Id"
                ElseIf strMasterTag.ToUpper = "ROSTER_SCHEDULE_EXIST" Then
                    SQL = "select * from emp_shift_schedule where roster_id=@Master_Id"
                ElseIf strMasterTag.ToUpper = "USERPERMISSION" Then
                    SQL = "select * from user_app_permission where userid=@Master_Id"
                ElseIf strMasterTag.ToUpper = "TEMPLATE_MST" Then
                    SQL = "select * from template_master where name=@MasterName and id<>@Master_Id"
                ElseIf strMasterTag.ToUpper = "EMAILCONFIQ" Then
                    SQL = "select * from EmailSetup where sender=@MasterName and id<>@Master_Id"
                ElseIf strMasterTag.ToUpper = "SCHEDULERCHECKCODE" Then
                    SQL = "select name from scheduler_master where id <> @Master_Id and short_name=@MasterName"
                ElseIf strMasterTag.ToUpper = "SCHEDULERCHECKNAME" Then
                    SQL = "select name from scheduler_master where id <> @Master_Id and name=@MasterName"
                ElseIf strMasterTag.ToUpper = "SCHEDULER" Then
                    ' Unlike the duplicate checks, this one matches the exact id together with a
                    ' type equal to MasterName.
                    SQL = "select * from scheduler_master where id =@Master_Id and type=@MasterName"
                ElseIf strMasterTag.ToUpper = "REPORTGROUPMAIN" Then
                    SQL = "select name from ReportGroupMain where id<>@Master_Id and name=@MasterName"
                ElseIf strMasterTag.ToUpper = "REPORTCONFIGTRA" Then
                    ' Rows belonging to report group Master_Id are excluded, so a name clashes
                    ' only with other groups.
                    SQL = "select distinct  name from Report_Group_Tra where report_groupid<>@Master_Id and name=@MasterName"
                ElseIf strMasterTag.ToUpper = "REPORTGROUPEMP" Then
                    SQL = "select distinct name from ReportGroupEmpRelation where id<>@Master_Id and name=@MasterName"
                ElseIf strMasterTag.ToUpper = "SMSCONFIQ" Then
                    SQL = "select * from tbl_SmsSetup where name=@MasterName and id<>@Master_Id"
                ElseIf strMasterTag.ToUpper = "SMSCONFIQSNAME" Then
                    SQL = "select * from tbl_SmsSetup where short_name=@MasterName and id<>@Master_Id"
                ElseIf strMasterTag.ToUpper = "EMP_TEMPLATE" Then
                    ' The channel follows intParentId: 0 selects SMS and any other value selects
                    ' Email. For example, intParentId 2 checks Email templates.
                    Dim ProcessTag As String
                    If intParentId = 0 Then
                        ProcessTag = "SMS"
                    Else
                        ProcessTag = "Email"
                    End If
                    ' These four template tags differ only in the column checked (name or
                    ' short_name) and the type (EMPLOYEE or STUDENT).
                    SQL = "select * from tbl_TemplateConfig where name=@MasterName and process_tag='" & ProcessTag _
                            & "' and id<>@Master_Id and type='EMPLOYEE'"
                ElseIf strMasterTag.ToUpper = "STU_TEMPLATE" Then
                    Dim ProcessTag As String
                    If intParentId = 0 Then
                        ProcessTag = "SMS"
                    Else
                        ProcessTag = "Email"
                    End If
                    SQL = "select * from tbl_TemplateConfig where name=@MasterName and process_tag='" & ProcessTag _
                            & "' and id<>@Master_Id and type='STUDENT'"
                ElseIf strMasterTag.ToUpper = "SSTU_TEMPLATE" Then
                    Dim ProcessTag As String
                    If intParentId = 0 Then
                        ProcessTag = "SMS"
                    Else
                        ProcessTag = "Email"
                    End If
                    SQL = "select * from tbl_TemplateConfig where short_name=@MasterName and process_tag='" & ProcessTag _
                            & "' and id<>@Master_Id and type='STUDENT'"
                ElseIf strMasterTag.ToUpper = "SEMP_TEMPLATE" Then
                    Dim ProcessTag As String
                    If intParentId = 0 Then
                        ProcessTag = "SMS"
                    Else
                        ProcessTag = "Email"
                    End If
                    SQL = "select * from tbl_TemplateConfig where short_name=@MasterName and process_tag='" & ProcessTag _
                            & "' and id<>@Master_Id and type='EMPLOYEE'"
                ElseIf strMasterTag.ToUpper = "SMSAPI" Then
                    SQL = "Select * from tbl_sms_api where name=@MasterName and id<>@Master_Id"
                ElseIf strMasterTag.ToUpper = "SMSAPISHORT" Then
                    SQL = "Select * from tbl_sms_api where short_name=@MasterName and id<>@Master_Id"
                ElseIf strMasterTag.ToUpper = "FIELDTYPE" Then
                    ' This branch lists template field names rather than checking for duplicates.
                    ' Master_Id 0 gives the student fields. A MasterName of REAL_TIME gives a
                    ' fixed list of eight field names. Any other combination gives the employee
                    ' fields.
                    If Master_Id = 0 Then
                        SQL = "select fieldname as [Field Name] from tbl_TemplateField_Master where tagtype=@MasterName or tagtype='ALL' and temptype='STUDENT'"
                    ElseIf MasterName.ToUpper = "REAL_TIME" Then
                        SQL = "select distinct fieldname as [Field Name] from tbl_TemplateField_Master where fieldname in ('Employee Name','Employee Code','Card No.','Branch','Department','Designation','Punch Time','Organization Name')"
                    Else
                        SQL = "select fieldname as [Field Name] from tbl_TemplateField_Master where tagtype=@MasterName or tagtype='ALL' and temptype='EMPLOYEE'"
                    End If
                ElseIf strMasterTag.ToUpper = "REPORT_TEMPLATE" Then
                    ' This also returns a list. Passing Master_Id 0 gives every template of the
                    ' report type whose id is above 0, with empty headers and subheaders blanked
                    ' by isnull.
                    SQL = "select template_id as id,name,isnull(Header,'') as Header,isnull(Subheader,'') as Subheader from tbl_ReportTemplate where Report_type =@MasterName and template_id>@Master_Id "
                ElseIf strMasterTag.ToUpper = "REPORTTEMPLATESHORT" Then
                    SQL = "Select * from tbl_ReportTemplate where SortName=@MasterName and template_id<>@Master_Id"
                ElseIf strMasterTag.ToUpper = "REPORTTEMPLATENAME" Then
                    SQL = "Select * from tbl_ReportTemplate where Name=@MasterName and template_id<>@Master_Id"
                ElseIf strMasterTag.ToUpper = "MASTER_LOG" Then
                    ' Reads the audit trail for one master screen named by MasterName. The left
                    ' outer joins keep log headers that have no field-level changes or no matching
                    ' login, and isnull turns their missing values into empty strings.
                    SQL = "select isnull(a.tran_date,'') as [Transaction Date], " & _
                            "isnull(a.button_name,'') as [Master Name], " & _
                            "isnull(a.tran_type,'') as [Action], " & _
                            "isnull(b.field_set,'') as [Field], " & _
                            "isnull(b.prev_set_value,'') as [Previous Value], " & _
                            "isnull(b.curr_set_value,'') as [Current Value], " & _
                            "isnull(c.login_name,'') as [Done By], " & _
                            "isnull(a.[status],'') as [Status] " & _
                            "from tbl_log_detail a left outer join tbl_log_detail_tran b  on a.tran_id = b.tran_id " & _
                            "left outer join login_info c on a.[user_id] = c.id " & _
                            "where a.button_name=@MasterName "
                ElseIf strMasterTag.ToUpper = "TRANSACTION_LOG" Then
                    ' This builds the same query as MASTER_LOG. Both tags return identical
                    ' columns.
                    SQL = "select isnull(a.tran_date,'') as [Transaction Date], " & _
                                                        "isnull(a.button_name,'') as [Master Name], " & _
                                                        "isnull(a.tran_type,'') as [Action], " & _
                                                        "isnull(b.field_set,'') as [Field], " & _
                                                        "isnull(b.prev_set_value,'') as [Previous Value], " & _
                                                        "isnull(b.curr_set_value,'') as [Current Value], " & _
                                                        "isnull(c.login_name,'') as [Done By], " & _
                                                        "isnull(a.[status],'') as [Status] " & _
                                                        "from tbl_log_detail a left outer join tbl_log_detail_tran b  on a.tran_id = b.tran_id " & _
                                                        "left outer join login_info c on a.[user_id] = c.id " & _
                                                        "where a.button_name=@MasterName "
                ElseIf strMasterTag.ToUpper = "SELECT_MASTER" Then

                    ' Lists each logged screen name once, with ampersands removed and leading
                    ' spaces trimmed. No parameter is used.
                    SQL = "Select distinct ltrim(replace(button_name,'&','')) as Master from tbl_log_detail"
                ElseIf strMasterTag.ToUpper = "DUP_NAME" Then
                    ' Only rows with parent_id 0 or -1 are compared, so display names are checked
                    ' among those rows alone.
                    SQL = "select * from class_master where disp_name=@MasterName and id <> @Master_Id and  parent_id in (0,-1)"
                ElseIf strMasterTag.ToUpper = "CLASS_MST" Then
                    SQL = "select * from class_master where class_name = @MasterName and id <> @Master_Id and  parent_id in (0,-1)"
                ElseIf strMasterTag.ToUpper = "STUCATEGORY" Then
                    SQL = "Select * from studentgroup_master_tra where group_name=@MasterName and id<>@Master_Id"
                ElseIf strMasterTag.ToUpper = "SCHOOL_MST" Then
                    SQL = "select * from school_master where code = @MasterName and id <> @Master_Id"
                ElseIf strMasterTag.ToUpper = "SCHOOLMST" Then
                    SQL = "select * from school_master where school_nm = @MasterName and id<>@Master_Id"
                ElseIf strMasterTag.ToUpper = "STU_ADMIN_NO" Then
                    SQL = "Select * from student_master where admin_no=@MasterName and student_id<>@Master_Id"
                ElseIf strMasterTag.ToUpper = "STU_CARDNO" Then
                    ' This mirrors EMPMST_CARDNO from the student side. Here Master_Id excludes
                    ' the student's own row, and the employee half is checked without exclusion.
                    SQL = "select a.* into #student_master from student_master a inner join session_master b on a.session_id=b.id where a.left_date ='1900-01-01' and isnull(a.struck_off,'N') ='N' and a.Is_delete<>'Y'; " _
                    & "select card_no,student_id as Id from #student_master where card_no=@MasterName and student_id<>@Master_Id union all select Card_no,employee_id as Id from employees Where Card_no=@MasterName"
                ElseIf strMasterTag.ToUpper = "STU_ROLL_NO" Then
                    ' Roll numbers only need to be unique within one class, so @PARENT_ID carries
                    ' the class id.
                    SQL = "Select * from student_master where enroll_no =@MasterName and student_id<>@Master_Id and class_id=@PARENT_ID"
                ElseIf strMasterTag.ToUpper = "STU_REGIS_NO" Then
                    SQL = "Select * from student_master where registration_no=@MasterName and student_id<>@Master_Id"
                ElseIf strMasterTag.ToUpper = "STU_AADHAR_NO" Then
                    SQL = "Select * from student_master where stu_aadhar_no=@MasterName and student_id<>@Master_Id"
                ElseIf strMasterTag.ToUpper = "SESSION_MST_WITH_USER" Then
                    ' The stored procedure gets MasterName as its request type, Master_Id as the
                    ' session, and the class-level intCurrent_User appended as a literal number.
                    SQL = "exec Get_Session_Edit @ReqType=@MasterName, @session_id=@Master_Id,@user_id=" & intCurrent_User
                ElseIf strMasterTag.ToUpper = "SESSION_MST" Then
                    SQL = "select * from session_master where session_name=@MasterName and id<>@Master_Id"
                ElseIf intParentId = 1 And strMasterTag.ToUpper = "BATCHMST" Then
                    SQL = "Select * from batch_master where batch_name =@MasterName and id<>@Master_Id"
                ElseIf intParentId = 2 And strMasterTag.ToUpper = "BATCHMST" Then
                    SQL = "Select * from batch_master where batch_code =@MasterName and id<>@Master_Id"
                ElseIf strMasterTag.ToUpper = "ASSIGN_BATCH_STU" Then
                    ' Master_Id is passed as the session and intParentId as the batch through
                    ' @PARENT_ID.
                    SQL = "exec sp_getBatchStudent @sessionid=@Master_Id,@batch_id=@PARENT_ID "
                ElseIf strMasterTag.ToUpper = "SUB_NAME" Then
                    SQL = "select * from subject_master where sub_name = @MasterName and id <> @Master_Id"
                ElseIf strMasterTag.ToUpper = "SUB_DISP_NAME" Then
                    SQL = "select * from subject_master where disp_name = @MasterName and id <> @Master_Id"
                ElseIf strMasterTag.ToUpper = "EMP_STU_ATT_LIST_DET" Then
                    SQL = "exec [sp_EmpStu_Att_List] @MasterName,@Master_Id"
                ElseIf strMasterTag.ToUpper = "EMP_STU_SMS_EMAIL_LOG" Then
                    SQL = "exec [sp_getSMSEmail_StuEmp_List] @MasterName"
                ElseIf strMasterTag.ToUpper = "EMP_STU_ATT_DETAIL" Then
                    SQL = "exec [sp_getEmpStuAttDetail] @MasterName"
                ElseIf strMasterTag.ToUpper = "GETSTUDENTBYBATCH" Then
                    ' MasterName is inserted directly, with each single quote doubled. For
                    ' example, a batch O'Neil becomes 'O''Neil', which keeps the literal intact.
                    SQL = "exec [sp_GetStudentByBatch] '" & Replace(MasterName, "'", "''") & "' "
                End If

                ' The 0001 default is below the range SQL Server's datetime type accepts, so it is
                ' replaced. The "01/01/1900" string has the same day and month, so it parses the
                ' same under any culture.
                If Date_App = #12:00:00 AM# Then
                    Date_App = CDate("01/01/1900")
                End If

                ' The command must be initialised before parameters are added, because
                ' AddParameter works on the command set up here.
                InitializeCommand(strDbType)
                ' @MasterName and @Master_Id are bound for every SQL tag, including queries that
                ' never reference them.
                AddParameter("@MasterName", SqlDbType.NVarChar, 100, MasterName)
                AddParameter("@Master_Id", SqlDbType.Int, 32, Master_Id)
                ' @PARENT_ID is added only for the three tags whose SQL references it.
                If strMasterTag.ToUpper = "CITY" Or strMasterTag.ToUpper = "STU_ROLL_NO" Or strMasterTag.ToUpper = "ASSIGN_BATCH_STU" Then
                    AddParameter("@PARENT_ID", SqlDbType.Int, 32, intParentId)
                End If

                ' @Date_App is needed only by the HOLIDAYMST query, which compares the holiday
                ' date.
                If strMasterTag.ToUpper = "HOLIDAYMST" Then
                    AddParameter("@Date_App", SqlDbType.DateTime, 16, Date_App)
                End If

            ElseIf strDbType.Trim.ToUpper = "ACCESS" Then
                ' The Access and Oracle helpers receive the same arguments. Unlike the SQL path,
                ' they do not have the date swapped first.
                GetMasterByName_Access(MasterName, Master_Id, intParentId, strDbType, Date_App)
            Else
                GetMasterByName_Oracle(MasterName, Master_Id, intParentId, strDbType, Date_App)
            End If
            ' This runs for all three database types, so each branch above must leave a command
            ' ready to execute. Results land in a table named Master_info.
            FillDataSet(ds, "Master_info", strDbType)
            Return ds
        Catch exp As Exception
            ' A new Exception carries the original message and the original's inner exception, so
            ' callers always see the base Exception type whatever the provider raised.
            Throw New Exception(exp.Message, exp.InnerException)
        End Try
    End Function
#End Region

End Class
