' Works out the next id or serial number for many master and transaction tables. GetMaxMasterId
' chooses an aggregate query from the class's strMasterTag field and writes it into the SQL field.
' It then calls FillDataSet to run the query into table "Ds_Max" and returns the single MaxID
' value plus one. strMasterTag must be set before the call, and so must intCurrent_User for the
' roll-number case. strDbType picks the SQL dialect for the few tags whose syntax differs between
' databases.
Imports Oracle.DataAccess.Types
Imports Oracle.DataAccess.Client
Imports System.Data.SqlClient

Partial Public Class DalCommonMaster
    Inherits DALBase

    ''' <summary>
    ''' Tags are compared after ToUpper, so "empmst" and "EMPMST" behave the same. Most tags take
    ''' max(id) or max(sno), so the result is one past the highest value. A few take count or min,
    ''' so there the result is a count plus one or the lowest id plus one. On an empty table max
    ''' returns NULL. The value is then an empty string, which Val reads as 0, so the method returns
    ''' 1.
    ''' </summary>
    Public Function GetMaxMasterId(Optional ByVal strDbType As String = "SQL") As Integer
        Try
            Dim dsCM As New DataSet
            If strMasterTag.ToUpper = "EMPMST" Then
                SQL = "Select Max(employee_id) as MaxID from employees"
            ElseIf strMasterTag.ToUpper = "DEPARTMENT" Or strMasterTag.ToUpper = "DESIGNATION" Or strMasterTag.ToUpper = "GRADE" Or strMasterTag.ToUpper = "QUALIFICATION" Or strMasterTag.ToUpper = "BLOODGROUP" Or strMasterTag.ToUpper = "RELIGION" Or strMasterTag.ToUpper = "NATIONALITY" Or strMasterTag.ToUpper = "SOCIALSTATUS" Or strMasterTag.ToUpper = "SHIFTGROUP" Or strMasterTag.ToUpper = "LEAVETYPE" Or strMasterTag.ToUpper = "LEAVE_APPROVAL" Or strMasterTag.ToUpper = "ROLE" Or strMasterTag.ToUpper = "REPORTGROUPMASTER" Or strMasterTag.ToUpper = "OCCUPATION" Or strMasterTag.ToUpper = "OCCUPATION" Then
                ' All of these tags share emp_common_master, so they draw ids from one sequence.
                ' Ids 1001 to 1099 are left out of the max.
                If strDbType.ToUpper = "ACCESS" Then
                    ' Access has no CASE expression, so Switch gives the same mapping.
                    SQL = "Select switch(max(id)=1000,1100,True,max(id)) as MaxID from emp_common_master where id<=1000 or id>=1100"
                Else
                    ' If the highest id outside the excluded band is exactly 1000, the query
                    ' reports 1100 and the method returns 1101, so the next id skips the band. For
                    ' example, a max of 1000 gives 1101, while a max of 1205 gives 1206.
                    SQL = "Select case when max(id)=1000 then 1100 else max(id) end as MaxID from emp_common_master where id<=1000 or id>=1100"
                End If
            ElseIf strMasterTag.ToUpper = "BRANCH" Then
                SQL = "Select max(id) as MaxID from branch_master "
            ElseIf strMasterTag.ToUpper = "COUNTRY" Or strMasterTag.ToUpper = "STATE" Or strMasterTag.ToUpper = "CITY" Then
                SQL = "Select max(id) as MaxID from country_state_city "
            ElseIf strMasterTag.ToUpper = "SHIFTMASTER" Then
                SQL = "Select max(id) as MaxID from shift_master "
            ElseIf strMasterTag.ToUpper = "ROSTERMASTER" Then
                SQL = "Select max(id) as MaxID from roster_master "
            ElseIf strMasterTag.ToUpper = "LEAVEGROUP" Then
                SQL = "select max(id) as MaxID from leavegroup_master"
            ElseIf strMasterTag.ToUpper = "HOLIDAYMST" Then
                SQL = "select max(id) as MaxID from holiday_master"
            ElseIf strMasterTag.ToUpper = "HOLIDAYGROUP" Then
                SQL = "select max(id) as MaxID from holidaygroup_master"
            ElseIf strMasterTag.ToUpper = "CATEGORY" Then
                SQL = "select max(id) as MaxID from category_master_tra"
            ElseIf strMasterTag.ToUpper = "COMPMST" Then
                SQL = "select max(id) as MaxID from company_detail"
            ElseIf strMasterTag.ToUpper = "LEAVE_ENTRY" Then
                SQL = "select max(id) as MaxID from emp_leave_entry"
            ElseIf strMasterTag.ToUpper = "CATE_RULES" Then
                SQL = "select max(id) as MaxID from category_rules"
            ElseIf strMasterTag.ToUpper = "COMP_RULES" Then
                SQL = "select max(id) as MaxID from company_rules"

                'User Permission Tag Code
            ElseIf strMasterTag.ToUpper = "USERPERMISSION" Then
                ' The permission table is keyed by sno rather than id.
                SQL = "select max(sno) as MaxID from user_app_permission"

            ElseIf strMasterTag.ToUpper = "TEMPLATE_MST" Then
                SQL = "select max(id) as MaxID from Template_Master"
            ElseIf strMasterTag.ToUpper = "EMAILCONFIQ" Then
                SQL = "select max(id) as MaxID from EmailSetup"
            ElseIf strMasterTag.ToUpper = "SCHEDULER" Then
                ' Uses count rather than max, so 4 scheduler rows give a result of 5 whatever
                ' their ids are.
                SQL = "select count(id) as MaxID from scheduler_master"

            ElseIf strMasterTag.ToUpper = "DEF_SHIFTGROUP" Or strMasterTag.ToUpper = "DEF_BLOODGROUP" Or strMasterTag.ToUpper = "DEF_NATIONALITY" Or strMasterTag.ToUpper = "DEF_RELIGION" Or strMasterTag.ToUpper = "DEF_SOCIALSTATUS" Then
                ' Substring(4) drops the "DEF_" prefix while keeping the tag's original casing.
                ' For example, "DEF_RELIGION" becomes "RELIGION" and is matched against tag_type.
                Dim str As String = strMasterTag.Substring(4).ToString
                ' The result is the lowest id of that tag type plus one. For example, a smallest
                ' id of 7 gives 8.
                SQL = "select min(id) as MaxID from emp_common_master where tag_type='" & str & "' "

            ElseIf strMasterTag.ToUpper = "DEF_HOLIDAY" Then
                SQL = "select min(id) as MaxID from holidaygroup_master"

            ElseIf strMasterTag.ToUpper = "REPORTGROUPTRA" Then
                If strDbType.ToUpper = "ACCESS" Then
                    ' The Access form counts a DISTINCT subquery instead of using count(distinct).
                    ' Both forms skip NULL group ids, so they return the same number.
                    SQL = "select count(*) as MaxID from (select distinct report_groupid from Report_Group_Tra where report_groupid is not null) as t"
                Else
                    SQL = "select count(distinct report_groupid) as MaxID from Report_Group_Tra"
                End If
                'For Auto-increment id in [Report Group Emp Allocation] Form
            ElseIf strMasterTag.ToUpper = "REPORTGROUPEMP" Then
                If strDbType.ToUpper = "ACCESS" Then
                    SQL = "select distinctrow count(id) as MaxID from ReportGroupEmpRelation"
                Else
                    SQL = "select count(distinct id) as MaxID from ReportGroupEmpRelation"
                End If
                'For Auto-increment id in [Report Group Main] Form
            ElseIf strMasterTag.ToUpper = "REPORTGROUPMAIN" Then
                If strDbType.ToUpper = "ACCESS" Then
                    SQL = "select max(id) as MaxID from ReportGroupMain"
                Else
                    SQL = "select max(id) as MaxID from ReportGroupMain"
                End If
            ElseIf strMasterTag.ToUpper = "MAX_TEAM_SNO" Then
                SQL = "select max(sno)  as MaxID from tbl_team"
            ElseIf strMasterTag.ToUpper = "SMSCONFIQ" Then
                SQL = "Select max(id) as MaxID From tbl_SmsSetup"
            ElseIf strMasterTag.ToUpper = "SMSAPI" Then
                SQL = "select max(id) as MaxID from tbl_sms_api"
            ElseIf strMasterTag.ToUpper = "APITRAN" Then
                SQL = "select max(id) as MaxID from tbl_smsapi_tran"
            ElseIf strMasterTag.ToUpper = "TRANSACTION_LOG" Then
                SQL = "select max(tran_id) as MaxID from tbl_log_detail"

            ElseIf strMasterTag.ToUpper = "REPORTTEMPLATE" Then
                SQL = "select max(template_id) as MaxID from tbl_ReportTemplate"

            ElseIf strMasterTag.ToUpper = "ISLEAVEASSIGN" Then
                ' Only the exact values "SQL" and "ACCESS" get their own syntax. Any other
                ' strDbType value gets the nvl, sysdate and to_char form.
                If strDbType.ToUpper = "SQL" Then
                    ' The query counts leave rows from last year whose month is no later than the
                    ' current month, then subtracts one. The +1 on return cancels that, so the
                    ' method returns the plain count. For example, 3 rows give 2 here and then 3,
                    ' and no rows give -1 and then 0.
                    SQL = "select isnull(count(*),0) - 1 as MaxID from emp_leave where year(for_year)=year(getdate())-1 and month(for_year)<=month(getdate())"
                ElseIf strDbType.ToUpper = "ACCESS" Then
                    SQL = "select iif(isnull(count(*)),0,count(*)) - 1 as MaxID from emp_leave where year(for_year)=year(date())-1 and month(for_year)<=month(date())"
                Else
                    ' to_char(sysdate,'yyyy')-1 relies on the year text being converted implicitly
                    ' to a number before the subtraction.
                    SQL = "select nvl(count(*),0) - 1 as MaxID from emp_leave where to_char(for_year,'yyyy')=to_char(sysdate,'yyyy')-1 and to_char(for_year,'mm')<=to_char(sysdate,'mm')"
                End If

            ElseIf strMasterTag.ToUpper = "BREAK_SNO" Then
                SQL = "select max(sno) as MaxID from shiftbreak_dtl"
            ElseIf strMasterTag.ToUpper = "CATEGORY_SNO" Then
                SQL = "select max(sno) as MaxID from category_master"
            ElseIf strMasterTag.ToUpper = "LEAVEGROUP_SNO" Then
                SQL = "select max(sno) as MaxID from leavegroup_master"
            ElseIf strMasterTag.ToUpper = "LEAVERULE_SNO" Then
                SQL = "select max(sno) as MaxID from leavegroup_master_rules"
            ElseIf strMasterTag.ToUpper = "SMSAPI_SNO" Then
                SQL = "select max(sno) as MaxID from tbl_smsapi_tran"
            ElseIf strMasterTag.ToUpper = "TEMPLATE_SNO" Then
                SQL = "select max(sno) as MaxID from tbl_ReportTemplateTransaction"
            ElseIf strMasterTag.ToUpper = "REPGROUP_SNO" Then
                SQL = "select max(sno) as MaxID from ReportGroupEmpRelation"
            ElseIf strMasterTag.ToUpper = "SCHEDULER_SNO" Then
                SQL = "select max(sno) as MaxID from scheduler_master"

            ElseIf strMasterTag.ToUpper = "EMPCOUNT" Then
                ' The -1 here and the +1 on return cancel each other, so the result is the number
                ' of non-null employee_id values.
                SQL = "Select count(employee_id)-1 as MaxID from employees"
            ElseIf strMasterTag.ToUpper = "STUCATEGORY" Then
                SQL = "select max(id) as MaxID from studentgroup_master_tra"
            ElseIf strMasterTag.ToUpper = "SCHOOLMST" Then
                SQL = "select max(id) as MaxId from school_master"
            ElseIf strMasterTag.ToUpper = "STU_MST" Then
                SQL = "Select max(student_id) as MaxID from student_master"
            ElseIf strMasterTag.ToUpper = "STU_ROLL_NO" Then
                ' The next enrolment number is computed within one class, with class_id taken from
                ' intCurrent_User.
                SQL = "Select max(enroll_no) as MaxID from student_master where class_id=" & intCurrent_User.ToString & " "
            ElseIf strMasterTag.ToUpper = "CLASS_SENIORITY" Then
                SQL = "select max(seniority) as MaxID from class_master"
            ElseIf strMasterTag.ToUpper = "CLASS_MST" Then
                SQL = "select max(id) as MaxID from class_master"
            ElseIf strMasterTag.ToUpper = "SESSION_MST" Then
                SQL = "select max(id) as MaxID from session_master"
            ElseIf strMasterTag.ToUpper = "BATCHMST" Then
                SQL = "Select max(id) as MaxID from batch_master "
            ElseIf strMasterTag.ToUpper = "BATCHSUB" Then
                SQL = "select max(sno) as MaxID from ASSIGN_BATCH_SUBJECT"
            ElseIf strMasterTag.ToUpper = "SUBJECTMST" Then
                SQL = "select max(id) as MaxId from subject_master"

            ElseIf strMasterTag.ToUpper = "EMP_MAXID" Then
                SQL = "select max(id) as MaxID from tbl_TemplateConfig"
            ElseIf strMasterTag.ToUpper = "EMP_TEMPLATE" Then
                ' Only EMPLOYEE-type templates count here, while EMP_MAXID above takes the max
                ' over every template type.
                SQL = "select max(id) as MaxID from tbl_TemplateConfig where type='EMPLOYEE'"
            ElseIf strMasterTag.ToUpper = "STU_TEMPLATE" Then
                SQL = "select max(id) as MaxID from tbl_TemplateConfig where type='STUDENT'"


            End If
            ' The query held in the SQL field fills table "Ds_Max" of dsCM. Every query above is
            ' an aggregate without GROUP BY, so the next line can read row 0.
            FillDataSet(dsCM, "Ds_Max", strDbType)
            ' Val reads the leading number of the text and yields a Double, which is then
            ' converted to the Integer return type. For example, "42" gives 43, and an empty value
            ' gives 1.
            Return Val(dsCM.Tables("Ds_Max").Rows(0).Item("MaxID").ToString) + 1
        Catch ex As Exception
            ' Callers receive a plain Exception with the same message and the original's inner
            ' exception, not the original exception object itself.
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function
End Class
