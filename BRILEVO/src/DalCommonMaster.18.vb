' Deletes the rows behind one kind of master data, chosen by the class member strMasterTag, on SQL
' Server, Access or a third engine whose parameters use OracleDbType. For "SQL" and "ACCESS" the
' method builds statement text with "@" placeholders; for any other engine value it mostly names a
' stored procedure and binds ":" parameters. On Access, a tag that needs two deletes gets a
' two-element statement array, which goes to DeleteMaster_Multiple before the method returns
' early. Other tags leave their text in the SQL member. A missing date is then replaced, the
' command is initialized, parameters are bound by tag and engine, and ExecuteStoredProcedure
' supplies the Boolean result.
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports Oracle.DataAccess.Client
Imports [Error]
Imports VB = Microsoft.VisualBasic
Imports System


Partial Public Class DalCommonMaster
    Inherits BRILEVO.DALBase


    ''' <summary>
    ''' Master_Id is the main key. Master_Id2 is a second key for a few tags: the roster for
    ''' SHIFT_SCHEDULE, a year for EMP_LEAVE and DELETE_HOLIDAYGROUP, and the only value used by
    ''' EMAILSMS. Dt_Applicable_Month scopes date-bound tags. strMasterTag must be set before the
    ''' call, because every branch tests it upper-cased.
    ''' </summary>
    Public Function DeleteMaster(ByVal Master_Id As Integer, Optional ByVal Dt_Applicable_Month As DateTime = Nothing, Optional ByVal Master_Id2 As Integer = 0, Optional ByVal strDbType As String = "SQL") As Boolean
        ' Starts as False. That is what the method returns when no branch sets SQL, except for the
        ' Access employee path, which sets this value itself.
        Dim boolReturn As Boolean
        ' Set to "@" for SQL Server and Access and ":" otherwise, so each statement's placeholders
        ' match the names later given to AddParameter.
        Dim strParaChar As String
        Try
            ' These arrays are filled only in the Access branches. ReDim x(1) gives each one two
            ' slots, one per delete statement.
            Dim arrSQLQueries(), Delete_Answer(), Delete_AnswerGroup(), Delete_Exam(), delete_device() As String
            ' The engine test is trimmed and case-insensitive, so "sql", " Sql " and "ACCESS" all
            ' land here. Every other value goes to the ":" branch.
            If strDbType.Trim.ToUpper = "SQL" Or strDbType.Trim.ToUpper = "ACCESS" Then
                strParaChar = "@"
                ' Employees are deleted through a stored procedure on SQL Server, with both keys
                ' bound at the parameter step further down.
                If strMasterTag.ToUpper = "EMPMST" And strDbType.Trim.ToUpper = "SQL" Then
                    SQL = "exec Sp_Delete_Employee " & strParaChar & "Master_Id," & strParaChar & "Master_Id2 "
                ElseIf strMasterTag.ToUpper = "EMPMST" And strDbType.Trim.ToUpper = "ACCESS" Then
                    ' On Access, the employee delete is done by the Sp_Delete_Employee function
                    ' with the connection string, and its result is kept. SQL is not assigned in
                    ' this branch.
                    boolReturn = Sp_Delete_Employee(strConstring, Master_Id, Master_Id2)
                ElseIf strMasterTag.ToUpper = "DEPARTMENT" Or strMasterTag.ToUpper = "DESIGNATION" Or strMasterTag.ToUpper = _
                        "GRADE" Or strMasterTag.ToUpper = "QUALIFICATION" Or strMasterTag.ToUpper = "BLOODGROUP" Or strMasterTag.ToUpper = _
                        "RELIGION" Or strMasterTag.ToUpper = "NATIONALITY" Or strMasterTag.ToUpper = "SOCIALSTATUS" Or strMasterTag.ToUpper = _
                        "LEAVETYPE" Or strMasterTag.ToUpper = "LEAVE_APPROVAL" Or strMasterTag.ToUpper = "ROLE" Or strMasterTag.ToUpper = "OCCUPATION" Then
                    ' One table holds many simple lookups, told apart by tag_type. The tag is
                    ' written into the literal exactly as the caller gave it, not upper-cased, so
                    ' a caller passing "department" filters on 'department'.
                    SQL = "Delete  from emp_common_master where tag_type='" & strMasterTag & "' and id= " & strParaChar & "Master_Id"
                ElseIf strMasterTag.ToUpper = "BRANCH" Then
                    ' Branch rows live in their own table and are removed by id alone.
                    SQL = "Delete  from branch_master where id= " & strParaChar & "Master_Id"
                ElseIf strMasterTag.ToUpper = "COUNTRY" Or _
                        strMasterTag.ToUpper = "STATE" Or strMasterTag.ToUpper = "CITY" Then
                    ' Country, state and city share one table, so the id alone picks the row
                    ' whatever the tag.
                    SQL = "Delete  from country_state_city where id= " & strParaChar & "Master_Id"
                ElseIf strMasterTag.ToUpper = "SHIFTMASTER" Then
                    ' Unlike the outer test, this comparison is not trimmed. A padded value such
                    ' as " ACCESS" passes the outer test but takes the Else path here.
                    If strDbType.ToUpper = "ACCESS" Then
                        ReDim arrSQLQueries(1)
                        ' The Master_Id is an Integer, so its text is plain digits. For example,
                        ' 42 gives "Delete  from shiftbreak_dtl where shift_id= 42". The break
                        ' rows are removed before the shift row.
                        arrSQLQueries(0) = "Delete  from shiftbreak_dtl where shift_id= " & Master_Id.ToString() & ""
                        arrSQLQueries(1) = "Delete  from shift_master where id= " & Master_Id.ToString() & ""
                        ' Access runs one statement per command, so the two deletes go as an
                        ' array, and the method returns here without reaching the shared parameter
                        ' step.
                        boolReturn = DeleteMaster_Multiple(strConstring, arrSQLQueries, Master_Id, Nothing, Nothing, "ACCESS")
                        Return boolReturn
                    Else
                        ' On SQL Server the two deletes travel as one batch separated only by
                        ' spaces, with both using the same bound @Master_Id.
                        SQL = "Delete  from shiftbreak_dtl where shift_id=  " & strParaChar & "Master_Id" & "  Delete  from shift_master where id=  " & strParaChar & "Master_Id "
                    End If
                ElseIf strMasterTag.ToUpper = "SHIFTGROUP" Then
                    If strDbType.ToUpper = "ACCESS" Then
                        ReDim Delete_AnswerGroup(1)
                        ' The group row and its assignments are removed as two Access statements,
                        ' the group row first.
                        Delete_AnswerGroup(0) = "Delete  from emp_common_master where tag_type='" & strMasterTag & "' and id= " & Master_Id.ToString() & ""
                        Delete_AnswerGroup(1) = "Delete  from grp_master_assign where grp_id= " & Master_Id.ToString() & ""
                        boolReturn = DeleteMaster_Multiple(strConstring, Delete_AnswerGroup, Master_Id, Nothing, Nothing, "ACCESS")
                        Return boolReturn
                    Else
                        ' A single batch deletes the group row from the common master table and
                        ' then every assignment row carrying that group id.
                        SQL = "Delete  from emp_common_master where tag_type='" & strMasterTag & "' and id=" & strParaChar & "Master_Id" & "   Delete  from grp_master_assign where grp_id= " & strParaChar & "Master_Id "
                    End If

                ElseIf strMasterTag.ToUpper = "SHIFTGROUPDTL" Then
                    ' Only the assignment rows are removed; the group itself stays.
                    SQL = "Delete from grp_master_assign where grp_id= " & strParaChar & "Master_Id "
                ElseIf strMasterTag.ToUpper = "SHIFTBREAK" Then
                    ' The breaks of one shift, before its modified breaks are added again.
                    SQL = "Delete from shiftbreak_dtl where shift_id= " & strParaChar & "Master_Id "
                ElseIf strMasterTag.ToUpper = "ROSTERDETAILS" Then
                    ' The days of one roster, before its modified days are added again.
                    SQL = "Delete from roster_tra where roster_id= " & strParaChar & "Master_Id "
                ElseIf strMasterTag.ToUpper = "EMP_Q" Then
                    ' Qualification and experience rows are keyed by sno rather than id.
                    SQL = "delete from qualification where sno= " & strParaChar & "Master_Id"
                ElseIf strMasterTag.ToUpper = "EMP_E" Then
                    SQL = "delete from experience where sno= " & strParaChar & "Master_Id"
                ElseIf strMasterTag.ToUpper = "ROSTERMASTER" Then
                    If strDbType.ToUpper = "ACCESS" Then
                        ReDim Delete_AnswerGroup(1)
                        ' CLng converts the stored roster_id before comparing it with the numeric
                        ' key. The day rows go before the roster header.
                        Delete_AnswerGroup(0) = "Delete from roster_tra where clng(roster_id)= " & Master_Id.ToString() & ""
                        Delete_AnswerGroup(1) = "Delete from roster_master where id=" & Master_Id.ToString() & " "
                        boolReturn = DeleteMaster_Multiple(strConstring, Delete_AnswerGroup, Master_Id, Nothing, Nothing, "ACCESS")
                        Return boolReturn
                    Else
                        ' Same two deletes as the Access path, sent as one SQL Server batch, with
                        ' day rows first.
                        SQL = "Delete from roster_tra where roster_id= " & strParaChar & "Master_Id" & "  delete from roster_master where id= " & strParaChar & "Master_Id "
                    End If

                ElseIf strMasterTag.ToUpper = "LEAVEGROUP" Then
                    If strDbType.ToUpper = "ACCESS" Then
                        ReDim Delete_AnswerGroup(1)
                        Delete_AnswerGroup(0) = "delete from leavegroup_master where id= " & Master_Id.ToString() & ""
                        ' For leave groups the master row is deleted before its rules, in both the
                        ' Access array and the SQL Server batch.
                        Delete_AnswerGroup(1) = "delete from leavegroup_master_rules where leave_group= " & Master_Id.ToString() & ""
                        boolReturn = DeleteMaster_Multiple(strConstring, Delete_AnswerGroup, Master_Id, Nothing, Nothing, "ACCESS")
                        Return boolReturn
                    Else
                        ' Both statements use the same @Master_Id, bound once at the parameter
                        ' step.
                        SQL = "delete from leavegroup_master where id= " & strParaChar & "Master_Id" & "   delete from leavegroup_master_rules where leave_group= " & strParaChar & "Master_Id"
                    End If
                ElseIf strMasterTag.ToUpper = "HOLIDAYMST" Then
                    SQL = "delete from holiday_master where id= " & strParaChar & "Master_Id"
                ElseIf strMasterTag.ToUpper = "HOLIDAYGROUP" Then
                    SQL = "delete from holidaygroup_master where id= " & strParaChar & "Master_Id"
                ElseIf strMasterTag.ToUpper = "DELETE_HOLIDAYGROUP" Then
                    If strDbType.ToUpper = "SQL" Then
                        ' T-SQL form. Only group rows whose linked holiday falls in the year given
                        ' by Master_Id2 are deleted. For example, Master_Id 5 with a year value
                        ' removes group 5's holidays for that year only.
                        SQL = "delete  holidaygroup_master  from  holidaygroup_master a  inner join  holiday_master b on a.holiday_id =b.id and YEAR (b.date)=" & strParaChar & "Master_Id2  where a.id=" & strParaChar & "Master_Id"
                    Else
                        ' Access form of the same year-scoped delete. It uses DELETE table.*
                        ' syntax and reads the date from holiday_date rather than date.
                        SQL = "DELETE holidaygroup_master.* FROM holidaygroup_master INNER JOIN holiday_master  ON (holidaygroup_master.holiday_id = holiday_master.id)  where holidaygroup_master.id=" & strParaChar & "Master_Id and YEAR (holiday_master.holiday_date)=" & strParaChar & "Master_Id2"
                    End If
                ElseIf strMasterTag.ToUpper = "CATEGORY" Then
                    If strDbType.ToUpper = "ACCESS" Then
                        ReDim Delete_Answer(1)
                        Delete_Answer(0) = "delete from category_master_tra where id= " & Master_Id.ToString() & ""
                        ' The date is turned into text with .NET's default conversion and parsed
                        ' by Access CDate. This runs before the 1900 substitution further down, so
                        ' an omitted date appears here as DateTime's minimum value.
                        Delete_Answer(1) = "delete from category_master where id=" & Master_Id.ToString() & " and applicable_date= cdate('" & Dt_Applicable_Month & "')"
                        boolReturn = DeleteMaster_Multiple(strConstring, Delete_Answer, Master_Id, Nothing, Nothing, "ACCESS")
                        Return boolReturn
                    Else
                        ' Deletes the category detail rows, then the category row that matches
                        ' both the id and the applicable date.
                        SQL = "delete from category_master_tra where id= " & strParaChar & "Master_Id" & "  delete from category_master where id= " & strParaChar & "Master_Id" & " and applicable_date= " & strParaChar & "Dt_Applicable_Month"
                    End If

                ElseIf strMasterTag.ToUpper = "CATEGORY_ID" Then
                    SQL = "delete from category_master_tra where id= " & strParaChar & "Master_Id"
                ElseIf strMasterTag.ToUpper = "COMPMST" Then
                    If strDbType.ToUpper = "ACCESS" Then
                        ReDim Delete_Exam(1)
                        ' Company detail and its rules are removed by converted id, detail first.
                        Delete_Exam(0) = "delete from company_detail where clng(id)= " & Master_Id.ToString() & ""
                        Delete_Exam(1) = "delete from company_rules_tra where clng(comp_id)= " & Master_Id.ToString() & ""
                        boolReturn = DeleteMaster_Multiple(strConstring, Delete_Exam, Master_Id, Nothing, Nothing, "ACCESS")
                        Return boolReturn
                    Else
                        ' Here the two statements are separated by a semicolon.
                        SQL = "delete from company_detail where id= " & strParaChar & "Master_Id" & " ; delete from company_rules_tra where comp_id= " & strParaChar & "Master_Id"
                    End If

                ElseIf strMasterTag.ToUpper = "WO_II" Then
                    SQL = "delete from secondweeklyoff_tra where category_id= " & strParaChar & "Master_Id" & " and date_apply= " & strParaChar & "Dt_Applicable_Month"
                ElseIf strMasterTag.ToUpper = "LEAVE_ENTRY" Then
                    SQL = "delete from emp_leave_entry where id= " & strParaChar & "Master_Id"
                ElseIf strMasterTag.ToUpper = "COMP_RULES" Then
                    SQL = "delete from company_rules_tra where comp_id= " & strParaChar & "Master_Id"
                ElseIf strMasterTag.ToUpper = "SHIFT_SCHEDULE" Then
                    SQL = "delete from emp_shift_schedule where employee_id= " & strParaChar & "Master_Id" & " and roster_id= " & strParaChar & "Master_Id2"
                ElseIf strMasterTag.ToUpper = "EMP_LEAVE" Then
                    SQL = "delete from emp_leave where employee_id= " & strParaChar & "Master_Id" & " and year(for_year)= " & strParaChar & "Master_Id2"
                ElseIf strMasterTag.ToUpper = "DEVICE" Or strMasterTag.ToUpper = "CONTROLLER" Then

                    If strDbType.ToUpper = "ACCESS" Then
                        ReDim delete_device(1)
                        ' The device status rows are removed first. They are found through a
                        ' subquery that maps the numeric dev_id to dev_code, and this only works
                        ' while the Device_info row still exists.
                        delete_device(0) = "Delete from tbl_fkdevice_status where device_id in (select dev_code from Device_info where clng(dev_id)=" & Master_Id.ToString() & ")"
                        delete_device(1) = "Delete from Device_info where clng(dev_id)= " & Master_Id.ToString() & ""
                        boolReturn = DeleteMaster_Multiple(strConstring, delete_device, Master_Id, Nothing, Nothing, "ACCESS")
                        Return boolReturn
                    Else
                        ' SQL Server form: a joined delete clears the status rows linked by
                        ' Dev_Code, then the device row itself. DEVICE and CONTROLLER share this
                        ' path.
                        SQL = "delete tbl_fkdevice_status from tbl_fkdevice_status a inner join Device_info b on a.device_id=b.Dev_Code where b.Dev_Id= " & strParaChar & "Master_Id" & "; Delete from Device_info where dev_id= " & strParaChar & "Master_Id"


                    End If
                ElseIf strMasterTag.ToUpper = "USERACCESS" Then
                    ' Removes all access and permission rows for one user id rather than a single
                    ' row.
                    SQL = "delete from user_access_master where userid= " & strParaChar & "Master_Id"
                ElseIf strMasterTag.ToUpper = "USERPERMISSION" Then
                    SQL = "delete from user_app_permission where userid=" & strParaChar & "Master_Id"
                ElseIf strMasterTag.ToUpper = "TEMPLATE_MST" Then
                    SQL = "delete from template_master where id =" & strParaChar & "Master_Id"
                ElseIf strMasterTag.ToUpper = "EMAILCONFIQ" Then
                    SQL = "delete from EmailSetup where id =" & strParaChar & "Master_Id"
                    'Sub Module of HR Administartion
                ElseIf strMasterTag.ToUpper = "SCHEDULER" Then
                    SQL = "DELETE FROM scheduler_master WHERE id =" & strParaChar & "Master_Id"
                ElseIf strMasterTag.ToUpper = "SCHEDULERTIME" Then
                    SQL = "DELETE FROM scheduler_master WHERE sno =" & strParaChar & "Master_Id"
                ElseIf strMasterTag.ToUpper = "REPORTGROUPMASTER" Then
                    ' Deletes a report group from the common master table and all of its report
                    ' rows in one batch.
                    SQL = "Delete  from emp_common_master where tag_type='" & strMasterTag & "' and id=" & strParaChar & "Master_Id" & "   Delete from report_group_tra where report_groupid=" & strParaChar & "Master_Id"
                ElseIf strMasterTag.ToUpper = "REPORTCONFIGTRA" Then
                    SQL = "DELETE  from Report_Group_Tra where report_groupid=" & strParaChar & "Master_Id"
                ElseIf strMasterTag.ToUpper = "REPORTGROUPEMP" Then
                    SQL = "DELETE from ReportGroupEmpRelation where id=" & strParaChar & "Master_Id"
                ElseIf strMasterTag.ToUpper = "REPORTGROUPCONFIG" Then
                    ' The whole report group delete is left to a stored procedure that takes only
                    ' the group id.
                    SQL = "exec sp_delReportGroupMain " & strParaChar & "Master_Id"
                ElseIf strMasterTag.ToUpper = "APPROVER" Then
                    SQL = "delete from tbl_ApprovelMaster where emp_userid=" & strParaChar & "Master_Id"
                ElseIf strMasterTag.ToUpper = "EMP_TEMPLATE" Or strMasterTag.ToUpper = "STU_TEMPLATE" Then
                    SQL = "delete from tbl_EmailSetup where id =" & strParaChar & "Master_Id"
                ElseIf strMasterTag.ToUpper = "SMSCONFIQ" Then
                    SQL = "delete from tbl_SmsSetup where id=" & strParaChar & "Master_Id"
                ElseIf strMasterTag.ToUpper = "SMSAPI" Then
                    ' This comparison is trimmed and case-insensitive, so any form of
                    ' "ACCESS" takes the split-statement path here.
                    If strDbType.Trim.ToUpper = "ACCESS" Then
                        ReDim Delete_AnswerGroup(1)
                        Delete_AnswerGroup(0) = "delete from tbl_smsapi_tran where mst_id= " & Master_Id.ToString() & ""
                        Delete_AnswerGroup(1) = "delete from tbl_sms_api where id= " & Master_Id.ToString() & ""
                        boolReturn = DeleteMaster_Multiple(strConstring, Delete_AnswerGroup, Master_Id, Nothing, Nothing, "ACCESS")
                        Return boolReturn
                    Else
                        ' The SQL Server batch deletes the API row before its transaction rows,
                        ' the reverse of the Access order above.
                        SQL = "delete from tbl_sms_api where id=" & strParaChar & "Master_id;delete from tbl_smsapi_tran where mst_id=" & strParaChar & "Master_Id"
                    End If


                ElseIf strMasterTag.ToUpper = "REPORTTEMPLATE" Then
                    If strDbType.Trim.ToUpper = "ACCESS" Then
                        ReDim Delete_AnswerGroup(1)
                        Delete_AnswerGroup(0) = "delete from tbl_ReportTemplateTransaction where template_id= " & Master_Id.ToString() & ""
                        Delete_AnswerGroup(1) = "delete from tbl_ReportTemplate where template_id= " & Master_Id.ToString() & ""
                        boolReturn = DeleteMaster_Multiple(strConstring, Delete_AnswerGroup, Master_Id, Nothing, Nothing, "ACCESS")
                        Return boolReturn
                    Else
                        ' The template row is deleted before its transaction rows here, while the
                        ' Access array deletes the transaction rows first.
                        SQL = "delete from tbl_ReportTemplate where template_id=" & strParaChar & "Master_id;delete from tbl_ReportTemplateTransaction where template_id=" & strParaChar & "Master_Id"
                    End If
                ElseIf strMasterTag.ToUpper = "DELETREPORT" Then
                    SQL = "delete from tbl_ReportTemplate where template_id=" & strParaChar & "Master_id"
                ElseIf strMasterTag.ToUpper = "EMP_ESPALIER" Then
                    ' This batch moves the staged punches into a table called Emp by dynamic exec,
                    ' dropping the staging table. It copies them into the temp table #Emp and
                    ' drops Emp. It then deletes tbl_espalier rows that match on UserId and
                    ' LogDate and inserts every staged row, so matching punches are replaced.
                    ' Master_Id plays no part in the text.
                    SQL = "if exists (select * from sysobjects where name='Emp') begin drop table Emp end exec('select * into Emp from tmpEmpDaily_Punch drop table tmpEmpDaily_Punch') select * into #Emp from Emp drop table Emp begin delete tbl_espalier from tbl_espalier as a inner join #Emp as b on a.UserId=b.UserId and a.LogDate=b.LogDate; insert into tbl_espalier select * from #Emp  end"
                ElseIf strMasterTag.ToUpper = "CLASS_MST" Then
                    ' The placeholder is written out literally rather than built from strParaChar.
                    ' It still matches the parameter bound on SQL Server.
                    SQL = "exec [sp_DeleteClass] @Master_Id"
                    'Sub Modules of School MAnagement System Student Module
                ElseIf strMasterTag.ToUpper = "STU_WO_II" Then
                    SQL = "delete from student_secondweeklyoff_tra where studentgroup_id= " & strParaChar & "Master_Id" & " and date_apply= " & strParaChar & "Dt_Applicable_Month"
                ElseIf strMasterTag.ToUpper = "STUCATEGORY" Then
                    SQL = "delete from studentgroup_master_tra where id= " & strParaChar & "Master_Id;  delete from studentgroup_master where id= " & strParaChar & "Master_Id" & " and applicable_date= " & strParaChar & "Dt_Applicable_Month"
                ElseIf strMasterTag.ToUpper = "STUDENTMST" And strDbType.Trim.ToUpper = "SQL" Then
                    ' The student key is concatenated into the text. This tag is handled only when
                    ' the engine is SQL Server.
                    SQL = "exec sp_DeleteStudent " & Master_Id & ""
                ElseIf strMasterTag.ToUpper = "STUDENT_PHOTO" Or strMasterTag.ToUpper = "FATHER_PHOTO" Or strMasterTag.ToUpper = "MOTHER_PHOTO" Or strMasterTag.ToUpper = "GUARDIANS_PHOTO" Then
                    ' The four photo tags share tbl_image, told apart by img_tag. img_tag holds
                    ' the tag exactly as passed, and emp_id holds the owner's key.
                    SQL = "delete from tbl_image where emp_id=" & Master_Id & " and img_tag='" & strMasterTag & "'  "
                ElseIf strMasterTag.ToUpper = "SCHOOLMST" Then
                    SQL = "Delete from school_master where id=" & Master_Id & ""
                ElseIf strMasterTag.ToUpper = "SCHOOL_LOGO" Then
                    ' The logo is cleared by setting it to NULL; the school row itself stays.
                    SQL = "update school_master set School_Logo=NULL where id = " & Master_Id & ""
                ElseIf strMasterTag.ToUpper = "SUBJECTMST" Then
                    SQL = "exec sp_DeleteSubjectClass " + strParaChar + "Master_Id"
                ElseIf strMasterTag.ToUpper = "BATCHMST" Then
                    ' Subject assignments for the batch are deleted before the batch row.
                    SQL = "Delete  from assign_batch_subject where batch_id= " & strParaChar & "Master_Id;  Delete from BATCH_MASTER where id= " & strParaChar & "Master_Id"
                ElseIf strMasterTag.ToUpper = "BATCHSUB" Then
                    ' Only the assignments for the batch on the given date are removed. This is
                    ' one of the tags that get the date parameter.
                    SQL = "Delete  from assign_batch_subject where  batch_id=" & strParaChar & "Master_Id and batch_date=" & strParaChar & "Dt_Applicable_Month "
                ElseIf strMasterTag.ToUpper = "EMAILSMS" Then
                    ' Only Master_Id2 is used, concatenated as digits. The always-bound @Master_Id
                    ' is not referenced by this text.
                    SQL = "exec [SP_DeleteEmailSmsInterval] " & Master_Id2 & " "
                End If
            Else
                ' Any engine value other than SQL or ACCESS comes here. Most tags map to a
                ' procedure name, and the parameters are bound further down with OracleDbType.
                strParaChar = ":"
                If strMasterTag.ToUpper = "EMPMST" Then
                    ' Only the procedure name is stored. This engine takes the keys, plus the
                    ' month and year of the date for employees, as separate ":" parameters.
                    SQL = "Sp_Delete_Employee"
                ElseIf strMasterTag.ToUpper = "DEPARTMENT" Or strMasterTag.ToUpper = "DESIGNATION" Or strMasterTag.ToUpper = _
                         "GRADE" Or strMasterTag.ToUpper = "QUALIFICATION" Or strMasterTag.ToUpper = "BLOODGROUP" Or strMasterTag.ToUpper = _
                         "RELIGION" Or strMasterTag.ToUpper = "NATIONALITY" Or strMasterTag.ToUpper = "SOCIALSTATUS" Or strMasterTag.ToUpper = _
                         "LEAVETYPE" Or strMasterTag.ToUpper = "LEAVE_APPROVAL" Or strMasterTag.ToUpper = "ROLE" Then
                    ' One procedure serves the shared lookup tags. The tag itself is passed as
                    ' ":strMasterTag" so it can tell them apart.
                    SQL = "sp_Delete_emp_common_master"
                ElseIf strMasterTag.ToUpper = "BRANCH" Then
                    SQL = "sp_Delete_Branch_Master"
                ElseIf strMasterTag.ToUpper = "COUNTRY" Or strMasterTag.ToUpper = "STATE" Or strMasterTag.ToUpper = "CITY" Then
                    SQL = "sp_Delete_country_state_city"
                ElseIf strMasterTag.ToUpper = "SHIFTMASTER" Then
                    SQL = "sp_Delete_Shift_Master"
                ElseIf strMasterTag.ToUpper = "SHIFTGROUP" Then
                    SQL = "sp_Delete_SHIFT_GROUP"
                ElseIf strMasterTag.ToUpper = "SHIFTGROUPDTL" Then
                    SQL = "sp_Delete_SHIFT_GROUP_Detail"
                ElseIf strMasterTag.ToUpper = "EMP_Q" Then
                    SQL = "sp_Delete_Qualification"
                ElseIf strMasterTag.ToUpper = "EMP_E" Then
                    SQL = "sp_Delete_Experience"
                ElseIf strMasterTag.ToUpper = "ROSTERMASTER" Then
                    SQL = "sp_Delete_RosterMaster"
                ElseIf strMasterTag.ToUpper = "LEAVEGROUP" Then
                    SQL = "sp_Delete_leavegroup_master"
                ElseIf strMasterTag.ToUpper = "HOLIDAYMST" Then
                    SQL = "sp_Delete_Holiday_master"
                ElseIf strMasterTag.ToUpper = "HOLIDAYGROUP" Then
                    SQL = "sp_Delete_holidaygroup_master"
                ElseIf strMasterTag.ToUpper = "DELETE_HOLIDAYGROUP" Then
                    SQL = "sp_Del_holidygrp_mst_yrly"
                ElseIf strMasterTag.ToUpper = "CATEGORY" Then
                    SQL = "sp_Delete_category_master_tra"
                ElseIf strMasterTag.ToUpper = "CATEGORY_ID" Then
                    SQL = "sp_Delete_category_ById"
                ElseIf strMasterTag.ToUpper = "COMPMST" Then
                    SQL = "sp_Delete_company_detail"
                ElseIf strMasterTag.ToUpper = "WO_II" Then
                    SQL = "sp_Delete_secondweeklyoff_tra"
                ElseIf strMasterTag.ToUpper = "LEAVE_ENTRY" Then
                    SQL = "sp_Delete_emp_leave_entry"
                ElseIf strMasterTag.ToUpper = "COMP_RULES" Then
                    SQL = "sp_Delete_company_rules_tra"
                ElseIf strMasterTag.ToUpper = "SHIFT_SCHEDULE" Then
                    SQL = "sp_Delete_emp_shift_schedule"
                ElseIf strMasterTag.ToUpper = "EMP_LEAVE" Then
                    SQL = "sp_Delete_emp_leave"
                ElseIf strMasterTag.ToUpper = "DEVICE" Then
                    SQL = "sp_Delete_Device_info"
                ElseIf strMasterTag.ToUpper = "USERACCESS" Then
                    SQL = "sp_Delete_user_access_master"
                ElseIf strMasterTag.ToUpper = "USERPERMISSION" Then
                    ' A few tags use inline DELETE text with ":" binds instead of a procedure
                    ' name.
                    SQL = "delete from user_app_permission where userid=:Master_Id"
                ElseIf strMasterTag.ToUpper = "TEMPLATE_MST" Then
                    SQL = "delete from template_master where id=:Master_Id"
                ElseIf strMasterTag.ToUpper = "SMSAPI" Then
                    SQL = "sp_Delete_tbl_sms_api"
                ElseIf strMasterTag.ToUpper = "APPROVER" Then
                    SQL = "delete from tbl_ApprovelMaster where emp_userid=:Master_Id"
                ElseIf strMasterTag.ToUpper = "REPORTTEMPLATE" Then
                    SQL = "sp_Delete_tbl_ReportTemplate"
                ElseIf strMasterTag.ToUpper = "REPORTCONFIGTRA" Then
                    ' Same report-row delete as the "@" form, with the ":" placeholder.
                    SQL = "DELETE  from Report_Group_Tra where report_groupid=:Master_Id"
                ElseIf strMasterTag.ToUpper = "REPORTGROUPEMP" Then
                    SQL = "DELETE from ReportGroupEmpRelation where id=:Master_Id"
                ElseIf strMasterTag.ToUpper = "REPORTGROUPCONFIG" Then
                    SQL = "sp_delReportGroupMain"
                ElseIf strMasterTag.ToUpper = "SCHEDULER" Then
                    SQL = "DELETE FROM scheduler_master WHERE id=:Master_Id"
                End If
            End If
            ' When no branch set the text, nothing is bound or run, and the current boolReturn
            ' goes back to the caller.
            If SQL Is Nothing Then Return boolReturn

            ' A DateTime left as Nothing is its default value and is replaced with 1 January 1900.
            ' That string reads the same whether day or month comes first, so later month and year
            ' splits give 1 and 1900.
            If Dt_Applicable_Month = Nothing Then Dt_Applicable_Month = "01/01/1900"
            ' Runs only after the text is fixed. All AddParameter calls come after it, and
            ' ExecuteStoredProcedure comes last.
            InitializeCommand(strDbType)

            ' Parameters are bound per engine using that engine's type enum. The names mirror the
            ' placeholders built above.
            If strDbType.Trim().ToUpper() = "SQL" Then
                ' Every SQL Server command gets @Master_Id, even one whose text does not mention
                ' it.
                AddParameter("@Master_Id", SqlDbType.Int, 32, Master_Id)
                ' These tags use a second integer key: a roster id, a year, or the employee
                ' procedure's second argument.
                If strMasterTag.ToUpper = "SHIFT_SCHEDULE" Or strMasterTag.ToUpper = "EMP_LEAVE" Or strMasterTag.ToUpper = _
                "DELETE_HOLIDAYGROUP" Or strMasterTag.ToUpper = "EMPMST" Then
                    AddParameter("@Master_Id2", SqlDbType.Int, 32, Master_Id2)
                End If
                ' Date-scoped tags get the applicable date. When the caller passed none, this is
                ' the 1900 value set above.
                If strMasterTag.ToUpper = "SHIFTGROUP" Or strMasterTag.ToUpper = "SHIFTGROUPDTL" Or strMasterTag.ToUpper = _
                  "WO_II" Or strMasterTag.ToUpper = "CATEGORY" Or strMasterTag.ToUpper = "STU_WO_II" Or strMasterTag.ToUpper = _
                  "STUCATEGORY" Or strMasterTag.ToUpper = "BATCHSUB" Then
                    ' Bound as DateTime so date_apply, applicable_date and batch_date compare as
                    ' dates rather than text.
                    AddParameter("@Dt_Applicable_Month", SqlDbType.DateTime, 32, Dt_Applicable_Month)
                End If
            ElseIf strDbType.Trim().ToUpper() = "ACCESS" Then
                ' The OleDb provider binds by position, not by name, so parameters must be added
                ' in the order their placeholders appear. Master_Id always comes first, which fits
                ' every Access statement text above.
                AddParameter("@Master_Id", OleDbType.Integer, 32, Master_Id)
                ' For DELETE_HOLIDAYGROUP, the Access text uses Master_Id before Master_Id2, which
                ' matches this adding order.
                If strMasterTag.ToUpper = "SHIFT_SCHEDULE" Or strMasterTag.ToUpper = "EMP_LEAVE" Or strMasterTag.ToUpper = _
                "DELETE_HOLIDAYGROUP" Then
                    AddParameter("@Master_Id2", OleDbType.Integer, 32, Master_Id2)
                End If

                ' The date is bound for the same tags as on SQL Server.
                If strMasterTag.ToUpper = "SHIFTGROUP" Or strMasterTag.ToUpper = "SHIFTGROUPDTL" Or strMasterTag.ToUpper = _
                  "WO_II" Or strMasterTag.ToUpper = "CATEGORY" Or strMasterTag.ToUpper = "STU_WO_II" Or strMasterTag.ToUpper = _
                  "STUCATEGORY" Or strMasterTag.ToUpper = "BATCHSUB" Then
                    ' Added after the keys, which matches texts such as WO_II, where category_id
                    ' comes before date_apply.
                    AddParameter("@Dt_Applicable_Month", OleDbType.Date, 32, Dt_Applicable_Month)
                End If
            Else
                ' Bound with an explicit Input direction, matching the other ":" parameters added
                ' below.
                AddParameter(":Master_Id", OracleDbType.Int32, 32, Master_Id, ParameterDirection.Input)
                If strMasterTag.ToUpper = "SHIFT_SCHEDULE" Or strMasterTag.ToUpper = "EMP_LEAVE" Or strMasterTag.ToUpper = _
                "DELETE_HOLIDAYGROUP" Then
                    AddParameter(":Master_Id2", OracleDbType.Int32, 32, Master_Id2, ParameterDirection.Input)
                End If

                ' Only the shared lookup tags need the tag value passed to the procedure.
                If strMasterTag.ToUpper = "DEPARTMENT" Or strMasterTag.ToUpper = "DESIGNATION" Or strMasterTag.ToUpper = _
                "GRADE" Or strMasterTag.ToUpper = "QUALIFICATION" Or strMasterTag.ToUpper = "BLOODGROUP" Or strMasterTag.ToUpper = _
                "RELIGION" Or strMasterTag.ToUpper = "NATIONALITY" Or strMasterTag.ToUpper = "SOCIALSTATUS" Or strMasterTag.ToUpper = _
                "LEAVETYPE" Or strMasterTag.ToUpper = "LEAVE_APPROVAL" Or strMasterTag.ToUpper = "ROLE" Then
                    ' The tag is passed as given, in its original case.
                    AddParameter(":strMasterTag", OracleDbType.NVarchar2, 50, strMasterTag, ParameterDirection.Input)
                End If

                If strMasterTag.ToUpper = "SHIFTGROUPDTL" Or strMasterTag.ToUpper = "SHIFTGROUP" Then
                    AddParameter(":strMasterTag", OracleDbType.NVarchar2, 50, strMasterTag, ParameterDirection.Input)
                    ' The engine receives the month and the year as two integers. For example, a
                    ' date in March of some year gives 3 and that year, and an omitted date gives
                    ' 1 and 1900.
                    AddParameter(":Dt_Applicable_Month", OracleDbType.Int32, 32, Dt_Applicable_Month.Month, ParameterDirection.Input)
                    AddParameter(":Dt_Applicable_year", OracleDbType.Int32, 32, Dt_Applicable_Month.Year, ParameterDirection.Input)
                End If

                If strMasterTag.ToUpper = "CATEGORY" Or strMasterTag.ToUpper = "WO_II" Then
                    ' Category and second-weekly-off deletes take the whole date rather than its
                    ' parts.
                    AddParameter(":Dt_Applicable_Month", OracleDbType.Date, 32, Dt_Applicable_Month, ParameterDirection.Input)
                End If

                If strMasterTag.ToUpper = "EMPMST" Then
                    ' The employee procedure also receives the month and year of the date, split
                    ' the same way as for shift groups.
                    AddParameter(":Dt_Applicable_Month", OracleDbType.Int32, 32, Dt_Applicable_Month.Month, ParameterDirection.Input)
                    AddParameter(":Dt_Applicable_year", OracleDbType.Int32, 32, Dt_Applicable_Month.Year, ParameterDirection.Input)
                End If

            End If

            ' The Boolean from ExecuteStoredProcedure becomes the return value for every path that
            ' did not return early.
            boolReturn = ExecuteStoredProcedure(strDbType)
        Catch ex As Exception
            ' Callers get a plain Exception with the original message. Its inner exception is the
            ' caught exception's own inner one, not the caught exception itself.
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
        ' Reached after execution, or when the Access employee branch has set the value.
        Return boolReturn
    End Function


End Class
