' Builds an employee listing query in one of three SQL dialects and loads its rows into a DataSet.
' GetMaster_FldInfo picks the dialect from its database-type argument: SQL Server, Access, or
' Oracle for any other value. It then chooses columns from the class member strMasterTag. Most
' tags get a shared base set of employee, branch, department, designation and grade columns plus
' at most one extra column group, while "SHIFT GROUP" gets a shift-oriented variant. The finished
' text is assigned to SQL before InitializeCommand and FillDataSet run with the same database
' type, so strMasterTag must already be set when this is called.
Imports Oracle.DataAccess.Client

Partial Public Class DalCommonMaster
    Inherits DALBase
    ''' <summary>
    ''' Returns a newly created DataSet. strDbType is matched case-insensitively: "SQL" (the default
    ''' when omitted) and "ACCESS" select their own dialects, and every other value falls into the
    ''' branch written with Oracle functions such as nvl, to_char, || and Translate.
    ''' </summary>
    Public Function GetMaster_FldInfo(Optional ByVal strDbType As String = "SQL") As DataSet
        ' Any failure reaches the single Catch at the end, whether it comes from a Nothing
        ' strDbType or strMasterTag (ToUpper throws), the command setup or the fill.
        Try
            ' A fresh DataSet is created on each call, so rows from earlier calls are never
            ' carried into this result.
            Dim dsData = New DataSet
            ' Holds the optional extra column list and starts empty, so tags without their own
            ' column group add nothing. Every non-empty value begins with a comma because it is
            ' spliced directly after the last base column of the query.
            Dim strFldName As String = ""
            Dim strSql As String = ""

            ' ToUpper makes the comparison case-insensitive, so "sql" or "Sql" also choose this
            ' SQL Server branch.
            If strDbType.ToUpper = "SQL" Then

                ' Membership test for the tags that share the base employee query. Several listed
                ' tags, such as DESIGNATION, GRADE, GENDER and EMPLOYEE CODE, have no branch below
                ' and so get the base columns only. This SQL Server list names SCHOOL, COLLEGE and
                ' INSTITUTE, whereas the Access and Oracle lists name COMPANY instead. A tag that
                ' is neither in this list nor "SHIFT GROUP" assigns no text to SQL in this method.
                If strMasterTag.ToUpper = "EMPLOYEE NAME" Or strMasterTag.ToUpper = "FATHER NAME" Or strMasterTag.ToUpper = "MOTHER NAME" Or strMasterTag.ToUpper = "SPOUSE NAME" Or strMasterTag.ToUpper = "DESIGNATION" Or strMasterTag.ToUpper = "BRANCH / LOCATION" Or strMasterTag.ToUpper = "SCHOOL" Or strMasterTag.ToUpper = "COLLEGE" Or strMasterTag.ToUpper = "INSTITUTE" Or strMasterTag.ToUpper = "DEPARTMENT" Or strMasterTag.ToUpper = "GRADE" Or strMasterTag.ToUpper = "BLOOD GROUP" Or strMasterTag.ToUpper = "RELIGION" Or strMasterTag.ToUpper = "SOCIAL STATUS" Or strMasterTag.ToUpper = "NATIONALITY" Or strMasterTag.ToUpper = "GENDER" Or strMasterTag.ToUpper = "EMPLOYMENT TYPE" Or strMasterTag.ToUpper = "OT APPLICABLE" Or strMasterTag.ToUpper = "AUTOSHIFT APPLICABLE" Or strMasterTag.ToUpper = "EMPLOYEE CODE" Or strMasterTag.ToUpper = "CARD NUMBER" Or strMasterTag.ToUpper = "DATE OF BIRTH" Or strMasterTag.ToUpper = "JOINING DATE" Or strMasterTag.ToUpper = "LEFT DATE" Or strMasterTag.ToUpper = "MARITAL STATUS" Or strMasterTag.ToUpper = "PHYSICAL STATUS" Or strMasterTag.ToUpper = "CONFIRM DATE" Or strMasterTag.ToUpper = "RESIGNED DATE" Or strMasterTag.ToUpper = "MARRIAGE DATE" Or strMasterTag.ToUpper = "RETIRED DATE" Or strMasterTag.ToUpper = "EMPLOYEE CODE" Or strMasterTag.ToUpper = "CARD NUMBER" Or strMasterTag.ToUpper = "RESIGN REASON" Or strMasterTag.ToUpper = "BANK ACCOUNT NO" Or strMasterTag.ToUpper = "BANK NAME" Or strMasterTag.ToUpper = "BANK BRANCH" Or strMasterTag.ToUpper = "IFSC CODE" Or strMasterTag.ToUpper = "PHONE NO" Or strMasterTag.ToUpper = "MOBILE NO" Or strMasterTag.ToUpper = "EXTN NO" Or strMasterTag.ToUpper = "EMERGENCY NO" Or strMasterTag.ToUpper = "EMAIL" Or strMasterTag.ToUpper = "BIRTH PLACE" Or strMasterTag.ToUpper = "EMPLOYEE GROUP" Or strMasterTag.ToUpper = "HOLIDAY GROUP" Or strMasterTag.ToUpper = "BULK_UPDATE_EMP_LIST" Or strMasterTag.ToUpper = "UPDATE_BULK_EMP" Then

                    ' Each branch maps one tag to its extra columns. The four name tags add two
                    ' columns each (first and last name), and every other tag adds exactly one.
                    If strMasterTag.ToUpper = "EMPLOYEE NAME" Then
                        ' isnull with an empty string means employees with no stored name show
                        ' blank text rather than NULL in these columns.
                        strFldName = ",isnull(a.employee_fname,'') [First Name],isnull(a.employee_lname,'') [Last Name]"
                    ElseIf strMasterTag.ToUpper = "FATHER NAME" Then
                        strFldName = ",isnull(a.father_fname,'') [Father's First Name],isnull(a.father_lname,'') [Father's Last Name]"
                    ElseIf strMasterTag.ToUpper = "MOTHER NAME" Then
                        strFldName = ",isnull(a.monther_fname ,'') [Mother's First Name],isnull(a.monther_lname ,'') [Mother's Last Name]"
                    ElseIf strMasterTag.ToUpper = "SPOUSE NAME" Then
                        strFldName = ",isnull(a.spouse_fname  ,'') [Spouse's First Name],isnull(a.spouse_Lname  ,'') [Spouse's Last Name]"
                    ElseIf strMasterTag.ToUpper = "MARITAL STATUS" Then
                        strFldName = ",ISNULL(a.marital_status,'') [Marital Status]"
                    ElseIf strMasterTag.ToUpper = "PHYSICAL STATUS" Then
                        ' A NULL physical status is reported as 'Good' rather than blank, and the
                        ' Access and Oracle branches apply the same default.
                        strFldName = ",ISNULL(a.physical_status,'Good') [Physical Status]"
                    ElseIf strMasterTag.ToUpper = "BLOOD GROUP" Then
                        strFldName = ",ISNULL(a.bloodgroup,'') [Blood Group]"
                    ElseIf strMasterTag.ToUpper = "RELIGION" Then
                        strFldName = ",ISNULL(a.religion ,'') [Religion]"
                    ElseIf strMasterTag.ToUpper = "SOCIAL STATUS" Then
                        strFldName = ",ISNULL(a.Social_Status,'') [Social Status]"
                    ElseIf strMasterTag.ToUpper = "NATIONALITY" Then
                        strFldName = ",ISNULL(a.nationality,'') [Nationality]"
                    ElseIf strMasterTag.ToUpper = "OT APPLICABLE" Then
                        ' In this dialect a NULL OT flag shows as an empty string, whereas the
                        ' Access and Oracle branches show 'No' for the same case; the autoshift
                        ' flag below follows the same split.
                        strFldName = ",ISNULL(a.ot_alwd,'') [OT Applicable]"
                    ElseIf strMasterTag.ToUpper = "AUTOSHIFT APPLICABLE" Then
                        strFldName = ",ISNULL(a.autoshift_alwd,'') [Autoshift Applicable]"
                    ElseIf strMasterTag.ToUpper = "CONFIRM DATE" Then
                        ' CONVERT style 103 renders the date as day/month/four-digit year with
                        ' slashes, exactly ten characters, which is why varchar(10) is enough.
                        ' There is no isnull wrapper, so a missing date stays NULL.
                        strFldName = ",CONVERT (varchar(10),a.confirm_date,103) [Confirm Date]"
                    ElseIf strMasterTag.ToUpper = "RESIGNED DATE" Then
                        strFldName = ",CONVERT (varchar(10),resig_date,103) [Resign Date]"
                    ElseIf strMasterTag.ToUpper = "MARRIAGE DATE" Then
                        strFldName = ",CONVERT (varchar(10),marriage_date,103) [Marriage Date]"
                    ElseIf strMasterTag.ToUpper = "RETIRED DATE" Then
                        strFldName = ",CONVERT (varchar(10),retire_date,103) [Retire Date]"
                    ElseIf strMasterTag.ToUpper = "RESIGN REASON" Then
                        strFldName = ",ISNULL(reason_resign,'') [Resign Reason]"
                    ElseIf strMasterTag.ToUpper = "BANK ACCOUNT NO" Then
                        strFldName = ",ISNULL(bank_account ,'') [Bank Account No]"
                    ElseIf strMasterTag.ToUpper = "BANK NAME" Then
                        strFldName = ",ISNULL(bank_name ,'') [Bank Name]"
                    ElseIf strMasterTag.ToUpper = "BANK BRANCH" Then
                        strFldName = ",ISNULL(a.bank_branch_name ,'') [Bank Branch Name]"
                    ElseIf strMasterTag.ToUpper = "IFSC CODE" Then
                        strFldName = ",ISNULL(a.code_ifsc ,'') [IFSC Code]"
                    ElseIf strMasterTag.ToUpper = "PHONE NO" Then
                        strFldName = ",ISNULL(a.res_phone_no  ,'') [Phone No]"
                    ElseIf strMasterTag.ToUpper = "MOBILE NO" Then
                        strFldName = ",ISNULL(a.res_mobile_no ,'') [Mobile No]"
                    ElseIf strMasterTag.ToUpper = "EXTN NO" Then
                        strFldName = ",ISNULL(a.extension_no ,'') [Extension No]"
                    ElseIf strMasterTag.ToUpper = "EMERGENCY NO" Then
                        strFldName = ",ISNULL(a.Emergency_No ,'') [Emergency No]"
                    ElseIf strMasterTag.ToUpper = "EMAIL" Then
                        strFldName = ",ISNULL(a.email,'') [Email]"
                    ElseIf strMasterTag.ToUpper = "BIRTH PLACE" Then
                        strFldName = ",ISNULL(a.birth_Place,'') [Birth Place]"
                    ElseIf strMasterTag.ToUpper = "HOLIDAY GROUP" Then
                        ' Aliased as the plain identifier holiday_group rather than a bracketed
                        ' display label, matching the alias used in the Access and Oracle
                        ' branches.
                        strFldName = ",ISNULL(a.holiday_group ,'') holiday_group"
                    Else
                        strFldName = ""
                    End If

                    ' Every join is LEFT OUTER, so employees lacking a branch, department,
                    ' designation or grade still appear, with empty names for those columns.
                    ' emp_common_master supplies all three names under aliases c, d and e. row_num
                    ' drives the ORDER BY: codes that isnumeric accepts are left-padded with zeros
                    ' to 49 characters, so '9' becomes 48 zeros then 9 and '10' becomes 47 zeros
                    ' then 10, which sorts 9 before 10. Other codes are only cut to 49 characters,
                    ' since replicate of '' adds nothing, so 'A1' sorts after every padded number
                    ' because '0' precedes 'A'.
                    SQL = "select distinct 1 as chk, isnull(a.employee_code,'') [Employee Code],ISNULL(a.card_no,'')[Card No],isnull(a.employee_fname,'') + space(1) + isnull(a.employee_lname,'') [Employee Name], isnull(a.father_fname,'') + space(1) + isnull(a.father_lname,'') [Father Name], isnull(b.name,'') [Branch], isnull(c.name,'') [Department], isnull(d.name,'') [Designation],ISNULL(e.name,'') [Grade],  convert(varchar(10),a.birth_date,103) [Birth Date], convert(varchar(10),a.join_date,103) [Joining Date], a.gender as [Gender], isnull(employment_type,'') [Employment Type],ISNULL(a.employee_id,'') employee_id, ISNULL(a.branch_id,'') branch_id,ISNULL(a.department_id,'') department_id, convert(varchar(10),ISNULL(a.left_date,'01/01/1900'),103) as [Left Date],ISNULL(a.comp_id,'') comp_id,ISNULL(a.designation_id,'') designation_id,ISNULL(a.grade_id,'') grade_id,a.shift_id,a.shift_groupid,a.category_id " & strFldName & ",(case when isnumeric(a.employee_code)=1 then right(replicate('0',50)+a.employee_code,49) else left(a.employee_code+replicate('',50),49) end) as row_num  from employees a left outer join branch_master b on a.branch_id = b.id left outer join emp_common_master c on a.department_id = c.id left outer join emp_common_master d on a.designation_id = d.id left outer join emp_common_master e on a.grade_id=e.id left outer join school_master f on a.comp_id=f.id order by row_num"

                ElseIf strMasterTag.ToUpper = "SHIFT GROUP" Then
                    ' Shift-group variant. It has the same base columns, but the shift,
                    ' shift-group and category ids default to 0, and shift_master supplies the
                    ' shift name. Row_num is the constant 0 and there is no ORDER BY, so row order
                    ' is whatever the server returns. strFldName is not used in this query.
                    SQL = "select distinct 1 as chk, isnull(a.employee_code,'') [Employee Code],ISNULL(a.card_no,'')[Card No],isnull(a.employee_fname,'') + space(1) + isnull(a.employee_lname,'') [Employee Name], isnull(a.father_fname,'') + space(1) + isnull(a.father_lname,'') [Father Name], isnull(b.name,'') [Branch], isnull(c.name,'') [Department], isnull(d.name,'') [Designation],ISNULL(e.name,'') [Grade],  convert(varchar(10),a.birth_date,103) [Birth Date], convert(varchar(10),a.join_date,103) [Joining Date], a.gender as [Gender], isnull(employment_type,'') [Employment Type],ISNULL(a.employee_id,'') employee_id, ISNULL(a.branch_id,'') branch_id,ISNULL(a.department_id,'') department_id, convert(varchar(10),ISNULL(a.left_date,'01/01/1900'),103) as [Left Date],ISNULL(a.comp_id,'') comp_id,ISNULL(a.designation_id,'') designation_id,ISNULL(a.grade_id,'') grade_id, isnull(a.shift_groupid,0) shift_groupid,isnull(a.shift_id,0) shift_id,isnull(category_id,0) category_id,isnull(g.name,'') [Shift Name],0 as Row_num    from employees a left outer join branch_master b on a.branch_id = b.id left outer join emp_common_master c on a.department_id = c.id left outer join emp_common_master d on a.designation_id = d.id left outer join emp_common_master e on a.grade_id=e.id left outer join school_master f on a.comp_id=f.id left outer join shift_master g on a.shift_id=g.id"
                End If

            ElseIf strDbType.ToUpper = "ACCESS" Then
                ' The Access list mirrors the SQL Server one, except that COMPANY replaces SCHOOL,
                ' COLLEGE and INSTITUTE.
                If strMasterTag.ToUpper = "EMPLOYEE NAME" Or strMasterTag.ToUpper = "FATHER NAME" Or strMasterTag.ToUpper = "MOTHER NAME" Or strMasterTag.ToUpper = "SPOUSE NAME" Or strMasterTag.ToUpper = "DESIGNATION" Or strMasterTag.ToUpper = "BRANCH / LOCATION" Or strMasterTag.ToUpper = "COMPANY" Or strMasterTag.ToUpper = "DEPARTMENT" Or strMasterTag.ToUpper = "GRADE" Or strMasterTag.ToUpper = "BLOOD GROUP" Or strMasterTag.ToUpper = "RELIGION" Or strMasterTag.ToUpper = "SOCIAL STATUS" Or strMasterTag.ToUpper = "NATIONALITY" Or strMasterTag.ToUpper = "GENDER" Or strMasterTag.ToUpper = "EMPLOYMENT TYPE" Or strMasterTag.ToUpper = "OT APPLICABLE" Or strMasterTag.ToUpper = "AUTOSHIFT APPLICABLE" Or strMasterTag.ToUpper = "EMPLOYEE CODE" Or strMasterTag.ToUpper = "CARD NUMBER" Or strMasterTag.ToUpper = "DATE OF BIRTH" Or strMasterTag.ToUpper = "JOINING DATE" Or strMasterTag.ToUpper = "LEFT DATE" Or strMasterTag.ToUpper = "MARITAL STATUS" Or strMasterTag.ToUpper = "PHYSICAL STATUS" Or strMasterTag.ToUpper = "CONFIRM DATE" Or strMasterTag.ToUpper = "RESIGNED DATE" Or strMasterTag.ToUpper = "MARRIAGE DATE" Or strMasterTag.ToUpper = "RETIRED DATE" Or strMasterTag.ToUpper = "EMPLOYEE CODE" Or strMasterTag.ToUpper = "CARD NUMBER" Or strMasterTag.ToUpper = "RESIGN REASON" Or strMasterTag.ToUpper = "BANK ACCOUNT NO" Or strMasterTag.ToUpper = "BANK NAME" Or strMasterTag.ToUpper = "BANK BRANCH" Or strMasterTag.ToUpper = "IFSC CODE" Or strMasterTag.ToUpper = "PHONE NO" Or strMasterTag.ToUpper = "MOBILE NO" Or strMasterTag.ToUpper = "EXTN NO" Or strMasterTag.ToUpper = "EMERGENCY NO" Or strMasterTag.ToUpper = "EMAIL" Or strMasterTag.ToUpper = "BIRTH PLACE" Or strMasterTag.ToUpper = "EMPLOYEE GROUP" Or strMasterTag.ToUpper = "HOLIDAY GROUP" Or strMasterTag.ToUpper = "BULK_UPDATE_EMP_LIST" Or strMasterTag.ToUpper = "UPDATE_BULK_EMP" Then

                    If strMasterTag.ToUpper = "EMPLOYEE NAME" Then
                        ' Access SQL's isnull takes one argument and returns a boolean, so
                        ' iif(isnull(x),'',trim(x)) both replaces NULL with an empty string and
                        ' strips surrounding spaces, a trim that the SQL Server branch does not
                        ' apply.
                        strFldName = ",iif(isnull(a.employee_fname),'',trim(a.employee_fname)) as  [First Name],iif(isnull(a.employee_lname),'',trim(a.employee_lname)) as [Last Name]"
                    ElseIf strMasterTag.ToUpper = "FATHER NAME" Then
                        strFldName = ",iif(isnull(a.father_fname),'',trim(a.father_fname)) as  [Father's First Name],iif(isnull(a.father_lname),'',trim(a.father_lname)) as [Father's Last Name]"
                    ElseIf strMasterTag.ToUpper = "MOTHER NAME" Then
                        strFldName = ",iif(isnull(a.monther_fname) ,'',trim(a.monther_fname)) as [Mother's First Name],iif(isnull(a.monther_lname) ,'',trim(a.monther_lname)) as [Mother's Last Name]"
                    ElseIf strMasterTag.ToUpper = "SPOUSE NAME" Then
                        strFldName = ",iif(isnull(a.spouse_fname)  ,'',trim(a.spouse_fname)) as [Spouse's First Name],iif(isnull(a.spouse_Lname)  ,'',trim(a.spouse_Lname)) as [Spouse's Last Name]"
                    ElseIf strMasterTag.ToUpper = "MARITAL STATUS" Then
                        strFldName = ",iif(ISNULL(a.marital_status),'',trim(a.marital_status)) as  [Marital Status]"
                    ElseIf strMasterTag.ToUpper = "PHYSICAL STATUS" Then
                        strFldName = ",iif(ISNULL(a.physical_status),'Good',trim(a.physical_status)) as [Physical Status]"
                    ElseIf strMasterTag.ToUpper = "BLOOD GROUP" Then
                        strFldName = ",iif(ISNULL(a.bloodgroup),'',trim(a.bloodgroup)) as [Blood Group]"
                    ElseIf strMasterTag.ToUpper = "RELIGION" Then
                        strFldName = ",iif(ISNULL(a.religion) ,'',trim(a.religion)) as [Religion]"
                    ElseIf strMasterTag.ToUpper = "SOCIAL STATUS" Then
                        strFldName = ",iif(ISNULL(a.Social_Status),'',trim(a.Social_Status)) as  [Social Status]"
                    ElseIf strMasterTag.ToUpper = "NATIONALITY" Then
                        strFldName = ",iif(ISNULL(a.nationality),'',trim(a.nationality)) as [Nationality]"
                    ElseIf strMasterTag.ToUpper = "OT APPLICABLE" Then
                        ' A NULL flag reads 'No' here, the same as in the Oracle branch.
                        strFldName = ",iif(ISNULL(a.ot_alwd),'No',trim(a.ot_alwd)) as [OT Applicable]"
                    ElseIf strMasterTag.ToUpper = "AUTOSHIFT APPLICABLE" Then
                        strFldName = ",iif(ISNULL(a.autoshift_alwd),'No',trim(a.autoshift_alwd)) as [Autoshift Applicable]"
                    ElseIf strMasterTag.ToUpper = "CONFIRM DATE" Then
                        ' Format with 'dd/MM/yyyy' gives the same day/month/year layout as SQL
                        ' Server's style 103, so date columns look alike across dialects.
                        strFldName = ",format(a.confirm_date,'dd/MM/yyyy') as [Confirm Date]"
                    ElseIf strMasterTag.ToUpper = "RESIGNED DATE" Then
                        strFldName = ",format(a.resig_date,'dd/MM/yyyy') as  [Resign Date]"
                    ElseIf strMasterTag.ToUpper = "MARRIAGE DATE" Then
                        strFldName = ",format(a.marriage_date,'dd/MM/yyyy') as [Marriage Date]"
                    ElseIf strMasterTag.ToUpper = "RETIRED DATE" Then
                        strFldName = ",format(a.retire_date,'dd/MM/yyyy') as [Retire Date]"
                    ElseIf strMasterTag.ToUpper = "RESIGN REASON" Then
                        strFldName = ",iif(ISNULL(a.reason_resign),'',trim(reason_resign)) as [Resign Reason]"
                    ElseIf strMasterTag.ToUpper = "BANK ACCOUNT NO" Then
                        strFldName = ",iif(ISNULL(a.bank_account) ,'',trim(a.bank_account)) as [Bank Account No]"
                    ElseIf strMasterTag.ToUpper = "BANK NAME" Then
                        strFldName = ",iif(ISNULL(a.bank_name) ,'',trim(a.bank_name)) as  [Bank Name]"
                    ElseIf strMasterTag.ToUpper = "BANK BRANCH" Then
                        strFldName = ",iif(ISNULL(a.bank_branch_name) ,'',trim(a.bank_branch_name)) as [Bank Branch Name]"
                    ElseIf strMasterTag.ToUpper = "IFSC CODE" Then
                        strFldName = ",iif(ISNULL(a.code_ifsc) ,'',trim(a.code_ifsc)) as [IFSC Code]"
                    ElseIf strMasterTag.ToUpper = "PHONE NO" Then
                        strFldName = ",iif(ISNULL(a.res_phone_no)  ,'',trim(a.res_phone_no)) as [Phone No]"
                    ElseIf strMasterTag.ToUpper = "MOBILE NO" Then
                        strFldName = ",iif(ISNULL(a.res_mobile_no) ,'',trim(a.res_mobile_no)) as [Mobile No]"
                    ElseIf strMasterTag.ToUpper = "EXTN NO" Then
                        strFldName = ",iif(ISNULL(a.extension_no) ,'',trim(a.extension_no)) as [Extension No]"
                    ElseIf strMasterTag.ToUpper = "EMERGENCY NO" Then
                        strFldName = ",iif(ISNULL(a.Emergency_No) ,'',trim(a.Emergency_No)) as [Emergency No]"
                    ElseIf strMasterTag.ToUpper = "EMAIL" Then
                        strFldName = ",iif(ISNULL(a.email),'',trim(a.email)) as  [Email]"
                    ElseIf strMasterTag.ToUpper = "BIRTH PLACE" Then
                        strFldName = ",iif(ISNULL(a.birth_Place),'',trim(a.birth_Place)) as [Birth Place]"
                    ElseIf strMasterTag.ToUpper = "HOLIDAY GROUP" Then
                        strFldName = ",iif(ISNULL(a.holiday_group) ,'',trim(a.holiday_group)) as holiday_group"
                    Else
                        strFldName = ""
                    End If

                    ' Access variant. Each join is nested in parentheses, which Access SQL needs
                    ' when more than two tables are joined. The department and designation joins
                    ' also test tag_type, so a matching id under another tag_type yields no name;
                    ' the grade join has no such test. There is no chk column, clng turns card_no
                    ' into a long integer, and 'Short Date' follows the machine's regional
                    ' settings. The sort key prefixes String(49,'0') and keeps the right 49
                    ' characters, so '123' becomes 46 zeros then 123. Other codes are only
                    ' trimmed, and the whole expression is repeated in ORDER BY.
                    SQL = "select  distinct  trim(a.employee_code) as  [Employee Code],clng(a.card_no) as  [Card No], (trim(a.employee_fname)  & ' ' & iif(isnull(a.employee_lname),' ',trim(a.employee_lname))) as  [Employee Name], iif(isnull(a.father_fname),' ',trim(a.father_fname)) & ' ' & iif(isnull(a.father_lname),' ',trim(a.father_lname)) as  [Father Name], trim(b.name) as  [Branch],trim(c.name) as  [Department], trim(d.name) as  [Designation], trim(e.name)  as [Grade], Format(a.birth_date,'Short Date')  as [Birth Date], Format(a.join_date,'Short Date') as  [Joining Date], trim(a.gender) as [Gender], iif(isnull(a.employment_type),' ',trim(a.employment_type))  as [Employment Type],a.employee_id, a.branch_id,a.department_id, Format(a.left_date,'dd/MM/yyyy')  as [Left Date],a.comp_id,a.designation_id,a.grade_id,a.shift_id,a.shift_groupid,a.category_id " & strFldName & ",iif(isnumeric(trim(a.employee_code))=True, right(String(49,'0') + Employee_Code,49),trim(a.employee_code))   as Row_num  From (((((employees  a  left join branch_master   b on   a.branch_id = b.id ) left join emp_common_master   c on  (a.department_id = c.id and c.tag_type = 'department' ))  left join emp_common_master   d  on  (a.designation_id = d.id and d.tag_type='designation') )  left join emp_common_master e on a.grade_id=e.id) left  join company_detail f on a.comp_id=f.id) Order By  iif(isnumeric(trim(a.employee_code))=True, right(String(49,'0') + Employee_Code,49),trim(a.employee_code))   asc"
                ElseIf strMasterTag.ToUpper = "SHIFT GROUP" Then
                    ' Shift-group Access variant. It adds a sixth parenthesised join to
                    ' shift_master for the shift name and, unlike the SQL Server version, keeps
                    ' the padded Row_num ordering. strFldName is not used.
                    SQL = "select  distinct  trim(a.employee_code) as  [Employee Code],clng(a.card_no) as  [Card No], (trim(a.employee_fname)  & ' ' & iif(isnull(a.employee_lname),' ',trim(a.employee_lname))) as  [Employee Name], iif(isnull(a.father_fname),' ',trim(a.father_fname)) & ' ' & iif(isnull(a.father_lname),' ',trim(a.father_lname)) as  [Father Name], trim(b.name) as  [Branch],trim(c.name) as  [Department], trim(d.name) as  [Designation], trim(e.name)  as [Grade], Format(a.birth_date,'Short Date')  as [Birth Date], Format(a.join_date,'Short Date') as  [Joining Date], trim(a.gender) as [Gender], iif(isnull(a.employment_type),' ',trim(a.employment_type))  as [Employment Type],a.employee_id, a.branch_id,a.department_id, Format(a.left_date,'dd/MM/yyyy')  as [Left Date],a.comp_id,a.designation_id,a.grade_id,a.shift_groupid,a.shift_id,a.category_id,iif(isnull(g.name),'',trim(g.name))  as [Shift Name],iif(isnumeric(trim(a.employee_code))=True, right(String(49,'0') + Employee_Code,49),trim(a.employee_code))   as Row_num  From ((((((employees  a  left join branch_master   b on   a.branch_id = b.id ) left join emp_common_master   c on  (a.department_id = c.id and c.tag_type = 'department' ))  left join emp_common_master   d  on  (a.designation_id = d.id and d.tag_type='designation') )  left join emp_common_master e on a.grade_id=e.id) left  join company_detail f on a.comp_id=f.id) left  join shift_master g on a.shift_id=g.id) Order By  iif(isnumeric(trim(a.employee_code))=True, right(String(49,'0') + Employee_Code,49),trim(a.employee_code))   asc"

                End If

            Else
                ' Fallback for every strDbType other than SQL and ACCESS, written with Oracle
                ' functions. Its tag list matches the Access list.
                If strMasterTag.ToUpper = "EMPLOYEE NAME" Or strMasterTag.ToUpper = "FATHER NAME" Or strMasterTag.ToUpper = "MOTHER NAME" Or strMasterTag.ToUpper = "SPOUSE NAME" Or strMasterTag.ToUpper = "DESIGNATION" Or strMasterTag.ToUpper = "BRANCH / LOCATION" Or strMasterTag.ToUpper = "COMPANY" Or strMasterTag.ToUpper = "DEPARTMENT" Or strMasterTag.ToUpper = "GRADE" Or strMasterTag.ToUpper = "BLOOD GROUP" Or strMasterTag.ToUpper = "RELIGION" Or strMasterTag.ToUpper = "SOCIAL STATUS" Or strMasterTag.ToUpper = "NATIONALITY" Or strMasterTag.ToUpper = "GENDER" Or strMasterTag.ToUpper = "EMPLOYMENT TYPE" Or strMasterTag.ToUpper = "OT APPLICABLE" Or strMasterTag.ToUpper = "AUTOSHIFT APPLICABLE" Or strMasterTag.ToUpper = "EMPLOYEE CODE" Or strMasterTag.ToUpper = "CARD NUMBER" Or strMasterTag.ToUpper = "DATE OF BIRTH" Or strMasterTag.ToUpper = "JOINING DATE" Or strMasterTag.ToUpper = "LEFT DATE" Or strMasterTag.ToUpper = "MARITAL STATUS" Or strMasterTag.ToUpper = "PHYSICAL STATUS" Or strMasterTag.ToUpper = "CONFIRM DATE" Or strMasterTag.ToUpper = "RESIGNED DATE" Or strMasterTag.ToUpper = "MARRIAGE DATE" Or strMasterTag.ToUpper = "RETIRED DATE" Or strMasterTag.ToUpper = "EMPLOYEE CODE" Or strMasterTag.ToUpper = "CARD NUMBER" Or strMasterTag.ToUpper = "RESIGN REASON" Or strMasterTag.ToUpper = "BANK ACCOUNT NO" Or strMasterTag.ToUpper = "BANK NAME" Or strMasterTag.ToUpper = "BANK BRANCH" Or strMasterTag.ToUpper = "IFSC CODE" Or strMasterTag.ToUpper = "PHONE NO" Or strMasterTag.ToUpper = "MOBILE NO" Or strMasterTag.ToUpper = "EXTN NO" Or strMasterTag.ToUpper = "EMERGENCY NO" Or strMasterTag.ToUpper = "EMAIL" Or strMasterTag.ToUpper = "BIRTH PLACE" Or strMasterTag.ToUpper = "EMPLOYEE GROUP" Or strMasterTag.ToUpper = "HOLIDAY GROUP" Or strMasterTag.ToUpper = "BULK_UPDATE_EMP_LIST" Or strMasterTag.ToUpper = "UPDATE_BULK_EMP" Then

                    If strMasterTag.ToUpper = "EMPLOYEE NAME" Then
                        ' Doubled quotes in the VB literal emit single double-quote characters, so
                        ' Oracle keeps these aliases exactly as spelled, with their spaces and
                        ' case. Name columns default to a single space here rather than an empty
                        ' string.
                        strFldName = ",nvl(a.employee_fname,' ') as ""First Name"",nvl(a.employee_lname,' ') as ""Last Name"""
                    ElseIf strMasterTag.ToUpper = "FATHER NAME" Then
                        strFldName = ",nvl(a.father_fname,' ') as ""Father's First Name"",nvl(a.father_lname,' ') as ""Father's Last Name"""
                    ElseIf strMasterTag.ToUpper = "MOTHER NAME" Then
                        strFldName = ",nvl(a.monther_fname ,' ') as ""Mother's First Name"",nvl(a.monther_lname ,' ') as ""Mother's Last Name"""
                    ElseIf strMasterTag.ToUpper = "SPOUSE NAME" Then
                        strFldName = ",nvl(a.spouse_fname  ,' ') as ""Spouse's First Name"",nvl(a.spouse_Lname  ,' ') as ""Spouse's Last Name"""
                    ElseIf strMasterTag.ToUpper = "MARITAL STATUS" Then
                        ' Only this dialect reports a NULL marital status as 'Unmarried'; the SQL
                        ' Server and Access branches return an empty string.
                        strFldName = ",nvl(a.marital_status,'Unmarried') as ""Marital Status"""
                    ElseIf strMasterTag.ToUpper = "PHYSICAL STATUS" Then
                        strFldName = ",nvl(a.physical_status,'Good') as ""Physical Status"""
                    ElseIf strMasterTag.ToUpper = "BLOOD GROUP" Then
                        strFldName = ",nvl(a.bloodgroup,'') as ""Blood Group"""
                    ElseIf strMasterTag.ToUpper = "RELIGION" Then
                        strFldName = ",nvl(a.religion ,'') as ""Religion"""
                    ElseIf strMasterTag.ToUpper = "SOCIAL STATUS" Then
                        strFldName = ",nvl(a.Social_Status,'') as ""Social Status"""
                    ElseIf strMasterTag.ToUpper = "NATIONALITY" Then
                        strFldName = ",nvl(a.nationality,'') as ""Nationality"""
                    ElseIf strMasterTag.ToUpper = "OT APPLICABLE" Then
                        strFldName = ",nvl(a.ot_alwd,'No') as ""OT Applicable"""
                    ElseIf strMasterTag.ToUpper = "AUTOSHIFT APPLICABLE" Then
                        strFldName = ",nvl(a.autoshift_alwd,'No') as ""Autoshift Applicable"""
                    ElseIf strMasterTag.ToUpper = "CONFIRM DATE" Then
                        ' to_char with 'dd/mm/yyyy' matches the ten-character day/month/year
                        ' layout that the other dialects produce.
                        strFldName = ",to_char(a.confirm_date,'dd/mm/yyyy') as ""Confirm Date"""
                    ElseIf strMasterTag.ToUpper = "RESIGNED DATE" Then
                        strFldName = ",to_char(a.resig_date,'dd/mm/yyyy') as ""Resign Date"""
                    ElseIf strMasterTag.ToUpper = "MARRIAGE DATE" Then
                        strFldName = ",to_char(a.marriage_date,'dd/mm/yyyy') as ""Marriage Date"""
                    ElseIf strMasterTag.ToUpper = "RETIRED DATE" Then
                        strFldName = ",to_char(a.retire_date,'dd/mm/yyyy') as ""Retire Date"""
                    ElseIf strMasterTag.ToUpper = "RESIGN REASON" Then
                        strFldName = ",nvl(a.reason_resign,' ') as ""Resign Reason"""
                    ElseIf strMasterTag.ToUpper = "BANK ACCOUNT NO" Then
                        strFldName = ",nvl(a.bank_account ,' ') as ""Bank Account No"""
                    ElseIf strMasterTag.ToUpper = "BANK NAME" Then
                        strFldName = ",nvl(a.bank_name ,' ') as ""Bank Name"""
                    ElseIf strMasterTag.ToUpper = "BANK BRANCH" Then
                        strFldName = ",nvl(a.bank_branch_name ,' ') as ""Bank Branch Name"""
                    ElseIf strMasterTag.ToUpper = "IFSC CODE" Then
                        strFldName = ",nvl(a.code_ifsc ,' ') as ""IFSC Code"""
                    ElseIf strMasterTag.ToUpper = "PHONE NO" Then
                        strFldName = ",nvl(a.res_phone_no  ,' ') as ""PHONE NO"""
                    ElseIf strMasterTag.ToUpper = "MOBILE NO" Then
                        strFldName = ",nvl(a.res_mobile_no ,' ') as ""MOBILE NO"""
                    ElseIf strMasterTag.ToUpper = "EXTN NO" Then
                        strFldName = ",nvl(a.extension_no ,' ') as ""Extension No"""
                    ElseIf strMasterTag.ToUpper = "EMERGENCY NO" Then
                        strFldName = ",nvl(a.Emergency_No ,' ') as ""EMERGENCY NO"""
                    ElseIf strMasterTag.ToUpper = "EMAIL" Then
                        ' Email is not quoted, so Oracle folds this alias to upper case EMAIL. The
                        ' same holds for the unquoted Branch, Department, Designation, Grade and
                        ' Gender aliases in the base query.
                        strFldName = ",nvl(a.email,' ') as Email"
                    ElseIf strMasterTag.ToUpper = "BIRTH PLACE" Then
                        strFldName = ",nvl(a.birth_Place,' ') as ""Birth Place"""
                    ElseIf strMasterTag.ToUpper = "HOLIDAY GROUP" Then
                        strFldName = ",nvl(a.holiday_group ,'') as holiday_group"
                    Else
                        strFldName = ""
                    End If
                    ' Oracle base query. In Row_Num, Translate maps '+' to a space and deletes
                    ' '-', '.' and digits, and Trim then removes the spaces. For an all-numeric
                    ' code the result is empty, which Oracle treats as NULL, so LENGTH is NULL and
                    ' Lpad pads the code with '0' to 49 characters: '123' becomes 46 zeros then
                    ' 123. If any other character remains, the length is at least 1 and Rpad pads
                    ' on the right instead: 'A12' becomes A12 then 46 zeros. A NULL code reaches
                    ' ELSE and stays NULL.
                    SQL = "SELECT DISTINCT 1 AS chk, nvl(A.employee_code,'') as ""Employee Code"",nvl(A.card_no,'') as ""Card NO"",nvl(A.employee_fname,'') ||' '|| nvl(A.employee_lname,'') as ""Employee NAME"", nvl(A.father_fname,'') ||' '|| nvl(A.father_lname,'') as ""Father NAME"", nvl(b.NAME,'') as Branch, nvl(c.NAME,'') as Department, nvl(d.NAME,'') as Designation,nvl(e.NAME,'') as Grade, to_char(a.birth_date,'dd/mm/yyyy') as ""Birth DATE"", to_char(a.join_date,'dd/mm/yyyy') as ""Joining DATE"", a.gender AS Gender, nvl(employment_type,'') as ""Employment TYPE"",nvl(A.employee_id,0) as employee_id, nvl(A.branch_id,0) as branch_id,nvl(A.department_id,0) as department_id, to_char(nvl(a.left_date,'01/01/1900'),'dd/mm/yyyy') AS ""LEFT DATE"",nvl(A.comp_id,0) as comp_id,nvl(a.designation_id,0) as designation_id,nvl(A.grade_id,0) as grade_id,A.shift_id,A.shift_groupid,A.category_id" & strFldName & ",CASE WHEN LENGTH (Trim (Translate (a.Employee_Code, '+-.0123456789',' '))) IS NULL THEN Lpad(a.Employee_Code,49,'0') WHEN LENGTH (Trim (Translate (a.Employee_Code, '+-.0123456789',' ')))>=1 THEN Rpad(a.Employee_Code,49,'0') ELSE a.Employee_Code END AS Row_Num FROM employees A LEFT OUTER JOIN branch_master b ON A.branch_id = b.ID LEFT OUTER JOIN emp_common_master c ON A.department_id = c.ID LEFT OUTER JOIN emp_common_master d ON A.designation_id = d.ID LEFT OUTER JOIN emp_common_master e ON A.grade_id=e.ID LEFT OUTER JOIN company_detail f ON A.comp_id=f.ID order by Row_Num"
                ElseIf strMasterTag.ToUpper = "SHIFT GROUP" Then
                    ' Shift-group Oracle variant. It adds shift_master for "Shift Name", keeps the
                    ' same Row_Num ordering and does not use strFldName. Lpad and Rpad also cut
                    ' longer values to 49 characters, so codes that share their first 49
                    ' characters tie in the sort.
                    SQL = "SELECT DISTINCT 1 AS chk, nvl(A.employee_code,'') as ""Employee Code"",nvl(A.card_no,'') as ""Card NO"",nvl(A.employee_fname,'') ||' '|| nvl(A.employee_lname,'') as ""Employee NAME"", nvl(A.father_fname,'') ||' '|| nvl(A.father_lname,'') as ""Father NAME"", nvl(b.NAME,'') as Branch, nvl(c.NAME,'') as Department, nvl(d.NAME,'') as Designation,nvl(e.NAME,'') as Grade, to_char(a.birth_date,'dd/mm/yyyy') as ""Birth DATE"", to_char(a.join_date,'dd/mm/yyyy') as ""Joining DATE"", a.gender AS Gender, nvl(employment_type,'') as ""Employment TYPE"",nvl(A.employee_id,0) as employee_id, nvl(A.branch_id,0) as branch_id,nvl(A.department_id,0) as department_id, to_char(nvl(a.left_date,'01/01/1900'),'dd/mm/yyyy') AS ""LEFT DATE"",nvl(A.comp_id,0) as comp_id,nvl(a.designation_id,0) as designation_id,nvl(A.grade_id,0) as grade_id,A.shift_id,A.shift_groupid,A.category_id,nvl(g.name,'') as ""Shift Name"",CASE WHEN LENGTH (Trim (Translate (a.Employee_Code, '+-.0123456789',' '))) IS NULL THEN Lpad(a.Employee_Code,49,'0') WHEN LENGTH (Trim (Translate (a.Employee_Code, '+-.0123456789',' ')))>=1 THEN Rpad(a.Employee_Code,49,'0') ELSE a.Employee_Code END AS Row_Num from employees a left outer join branch_master b on a.branch_id = b.id left outer join emp_common_master c on a.department_id = c.id left outer join emp_common_master d on a.designation_id = d.id left outer join emp_common_master e on a.grade_id=e.id left outer join company_detail f on a.comp_id=f.id left outer join shift_master g on a.shift_id=g.id order by Row_Num"
                End If
            End If

            ' Runs only after the query text has been chosen above, and passes the same strDbType
            ' that selected the dialect.
            InitializeCommand(strDbType)
            ' Passes dsData, the table name "Master_info" and the same database type; dsData is
            ' then returned to the caller unchanged by this method.
            FillDataSet(dsData, "Master_info", strDbType)

            Return dsData

        Catch ex As Exception
            ' The new exception carries only the caught exception's message and that exception's
            ' own InnerException. The caught exception itself, with its type and stack trace, is
            ' not attached, so callers always receive a plain Exception.
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

End Class
