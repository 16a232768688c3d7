' Builds the Access SQL text for the application's master-data and lookup screens. The shared
' strMasterTag field picks one statement, and the result is stored in the shared SQL field. The
' shared intCurrent_User field controls visibility: user 1 gets plain queries, while any other
' user gets extra inner joins on user_app_permission. Those joins keep only the companies,
' branches, departments, designations or categories granted to that user. The optional intEmpId
' argument serves as whatever key a tag needs, such as an employee, branch, roster, group or year.
' For the two tags whose text names @intEmpId, InitializeCommand runs before AddParameter binds
' that value.
#Region " Namespaces "

Imports System.Data.OleDb
Imports Oracle.DataAccess.Client
#End Region

Partial Public Class DalCommonMaster
    Inherits DALBase

    ''' <summary>
    ''' Assigns SQL through a single If/ElseIf chain, so only the first matching tag takes effect. A
    ''' tag that matches nothing leaves SQL holding whatever it held before. Most tests call
    ''' ToUpper, so callers may pass any letter case, but a few SELECT_ tags are compared exactly.
    ''' intEmpId defaults to 0 and means something different for each tag. Apart from the two bound
    ''' cases, it is joined into the text as a number.
    ''' </summary>
    Private Sub ACCESS_Get_Master_info_Qry(Optional ByVal intEmpId As Integer = 0)


        ' The tag handed to InitializeCommand. Every statement below uses Access SQL functions
        ' (iif, isnull, trim, Format, clng, cdate, Switch, DateSerial) and Access's rule that each
        ' extra join sits in its own parentheses.
        Const tagDB = "ACCESS"

        ' Any failure in the branches below is caught and rethrown. This includes the
        ' NullReferenceException that ToUpper raises when strMasterTag is Nothing.
        Try

            ' EMPMST returns the employee grid in four variants. The first choice is whether
            ' intEmpId is 0 (every branch) or a branch id to filter on. The second is whether
            ' intCurrent_User is 1 (no permission joins) or another user (rows limited by
            ' user_app_permission). All four drop deleted employees through the branch join
            ' condition, where a null deleted counts as 0 and is kept.
            If strMasterTag.ToUpper() = "EMPMST" Then
                ' Zero means no branch filter. The two statements in this arm carry no
                ' placeholder, so no InitializeCommand or AddParameter call follows them.
                If intEmpId = 0 Then
                    ' User 1 sees every non-deleted employee whose branch, department, designation
                    ' and category rows exist. Every join here is inner, so an employee with a
                    ' missing lookup row is dropped rather than shown with blanks.
                    If intCurrent_User = 1 Then
                        ' Row_num and the ORDER BY both left-pad numeric codes with zeros to 49
                        ' characters, so text order matches numeric order. Code 9 becomes 48 zeros
                        ' then 9, and code 10 becomes 47 zeros then 10, so 9 sorts first. Plain
                        ' text order would put 10 before 9. Non-numeric codes are sorted as
                        ' trimmed text.
                        SQL = "select  distinct  trim(a.employee_code) as  [Employee Code],clng(a.card_no) as  [Card No], " & _
                            "(trim(a.employee_fname)  & ' ' & iif(isnull(a.employee_lname),' ',trim(a.employee_lname))) as  [Employee Name], " & _
                            "iif(isnull(a.father_fname),' ',trim(a.father_fname)) & ' ' & iif(isnull(a.father_lname),' ',trim(a.father_lname)) as  [Father Name], " & _
                            "trim(b.name) as  [Branch],trim(c.name) as  [Department], trim(d.name) as  [Designation], trim(f.name)  as [Category], " & _
                            "Format(a.birth_date,'Short Date')  as [Birth Date], Format(a.join_date,'Short Date') as  [Joining Date], " & _
                            "trim(a.gender) as [EMP Gender], iif(isnull(a.employment_type),' ',trim(a.employment_type))  as [Employment Type]," & _
                            "Format(a.left_date,'dd/MM/yyyy') as  [Left Date],clng(iif(isnull(a.is_active),0,a.is_active)) as is_active" & _
                            ",a.comp_id,a.employee_id ,iif(isnumeric(trim(a.employee_code))=True, right(String(49,'0') + Employee_Code,49),trim(a.employee_code))  " & _
                            " as Row_num  " & _
                            "From (((employees  a  inner join branch_master   b on  (a.branch_id = b.id and " & _
                            "iif(isnull(a.deleted),0,a.deleted)=0)) inner join emp_common_master   c on  (a.department_id = c.id and " & _
                            "c.tag_type = 'department' ))  inner join emp_common_master   d  on  " & _
                            "(a.designation_id = d.id and d.tag_type='designation') ) " & _
                            "inner join  category_master_tra   f  on  a.category_id=f.id " & _
                            " Order By  iif(isnumeric(trim(a.employee_code))=True, right(String(49,'0') + Employee_Code,49),trim(a.employee_code))   asc"
                    Else
                        ' For any other user, five inner joins on user_app_permission are added,
                        ' one for each master_tag: company, branch, department, designation and
                        ' CATEGORY. An employee is kept only when this user has a permission row
                        ' for all five of the employee's ids. The FROM clause opens with eight
                        ' parentheses for its nine joins, so adding or removing a join means
                        ' changing that count.
                        SQL = "select  distinct  trim(a.employee_code) as  [Employee Code],clng(a.card_no) as  [Card No], " & _
                            "(trim(a.employee_fname)  & ' ' & iif(isnull(a.employee_lname),' ',trim(a.employee_lname))) as  [Employee Name], " & _
                            "iif(isnull(a.father_fname),' ',trim(a.father_fname)) & ' ' & iif(isnull(a.father_lname),' ',trim(a.father_lname)) as  [Father Name], " & _
                            "trim(b.name) as  [Branch],trim(c.name) as  [Department], trim(d.name) as  [Designation], trim(f.name)  as [Category], " & _
                            "Format(a.birth_date,'Short Date')  as [Birth Date], Format(a.join_date,'Short Date') as  [Joining Date], " & _
                            "trim(a.gender) as [EMP Gender], iif(isnull(a.employment_type),' ',trim(a.employment_type))  as [Employment Type]," & _
                            "Format(a.left_date,'dd/MM/yyyy') as  [Left Date],clng(iif(isnull(a.is_active),0,a.is_active)) as is_active" & _
                            ",a.comp_id,a.employee_id ,iif(isnumeric(trim(a.employee_code))=True, right(String(49,'0') + Employee_Code,49),trim(a.employee_code))  " & _
                            " as Row_num  " & _
                            "From ((((((((employees  a  inner join branch_master   b on  (a.branch_id = b.id and " & _
                            "iif(isnull(a.deleted),0,a.deleted)=0)) inner join emp_common_master   c on  (a.department_id = c.id and " & _
                            "c.tag_type = 'department' ))  inner join emp_common_master   d  on  " & _
                            "(a.designation_id = d.id and d.tag_type='designation') ) " & _
                            "inner join  category_master_tra   f  on  a.category_id=f.id) " & _
                            "inner join user_app_permission g on (g.master_id = a.comp_id and g.userid = " & intCurrent_User.ToString & " and g.master_tag='company'))" & _
                            "inner join user_app_permission h on (h.master_id = a.branch_id and h.userid = " & intCurrent_User.ToString & " and h.master_tag='branch')) inner join user_app_permission i on (i.master_id = a.department_id and i.userid = " & intCurrent_User.ToString & " and i.master_tag='department' )) inner join user_app_permission j on (j.master_id = a.designation_id and j.userid = " & intCurrent_User.ToString & " and j.master_tag='designation' )) inner join user_app_permission k on (k.master_id = a.category_id and k.userid = " & intCurrent_User.ToString & " and k.master_tag='CATEGORY')" & _
                            " Order By  iif(isnumeric(trim(a.employee_code))=True, right(String(49,'0') + Employee_Code,49),trim(a.employee_code))   asc"
                    End If
                Else
                    ' With a non-zero intEmpId, the @intEmpId placeholder is compared with
                    ' a.branch_id inside the branch join. Only that branch's non-deleted employees
                    ' come back.
                    If intCurrent_User = 1 Then
                        ' Unlike the unfiltered user-1 text, gender is returned untrimmed and the
                        ' column is spelled Row_Num. The final ORDER BY has no asc, which still
                        ' sorts ascending.
                        SQL = "select distinct  trim(a.employee_code) as  [Employee Code],clng(a.card_no) as  [Card No], " & _
                            "(trim(a.employee_fname)  & ' ' & iif(isnull(a.employee_lname),' ',trim(a.employee_lname))) as  [Employee Name], " & _
                            "iif(isnull(a.father_fname),' ',trim(a.father_fname)) & ' ' & iif(isnull(a.father_lname),' ',trim(a.father_lname)) as  [Father Name], " & _
                            "trim(b.name) as  [Branch],trim(c.name) as  [Department], trim(d.name) as  [Designation], trim(f.name)  as [Category], " & _
                            "Format(a.birth_date,'Short Date')  as [Birth Date], Format(a.join_date,'Short Date') as  [Joining Date], " & _
                            "a.gender as [EMP Gender], iif(isnull(a.employment_type),' ',trim(a.employment_type))  as [Employment Type]," & _
                            "Format(a.left_date,'dd/MM/yyyy') as  [Left Date],clng(iif(isnull(a.is_active),0,a.is_active)) as is_active" & _
                            ",a.comp_id,a.employee_id ,iif(isnumeric(trim(a.employee_code))=True, right(String(49,'0') + Employee_Code,49),trim(a.employee_code))  " & _
                            "as Row_Num  " & _
                            "From (((employees  a  inner join branch_master   b on   (a.branch_id = b.id   and a.branch_id= @intEmpId and " & _
                            "iif(isnull(a.deleted),0,a.deleted)=0)) inner join emp_common_master   c on  (a.department_id = c.id and " & _
                            "c.tag_type = 'department' ))  inner join emp_common_master   d  on  " & _
                            "(a.designation_id = d.id and d.tag_type='designation') ) " & _
                            "inner join  category_master_tra   f  on  a.category_id=f.id " & _
                            "Order By iif(isnumeric(trim(a.employee_code))=True, right(String(49,'0') + Employee_Code,49),trim(a.employee_code)) "
                    Else
                        ' Combines the branch filter with the five permission joins. A row needs
                        ' the branch match, a zero or null deleted flag, and a permission row for
                        ' each of the employee's five ids.
                        SQL = "select distinct  trim(a.employee_code) as  [Employee Code],clng(a.card_no) as  [Card No], " & _
                            "(trim(a.employee_fname)  & ' ' & iif(isnull(a.employee_lname),' ',trim(a.employee_lname))) as  [Employee Name], " & _
                            "iif(isnull(a.father_fname),' ',trim(a.father_fname)) & ' ' & iif(isnull(a.father_lname),' ',trim(a.father_lname)) as  [Father Name], " & _
                            "trim(b.name) as  [Branch],trim(c.name) as  [Department], trim(d.name) as  [Designation], trim(f.name)  as [Category], " & _
                            "Format(a.birth_date,'Short Date')  as [Birth Date], Format(a.join_date,'Short Date') as  [Joining Date], " & _
                            "a.gender as [EMP Gender], iif(isnull(a.employment_type),' ',trim(a.employment_type))  as [Employment Type]," & _
                            "Format(a.left_date,'dd/MM/yyyy') as  [Left Date],clng(iif(isnull(a.is_active),0,a.is_active)) as is_active" & _
                            ",a.comp_id,a.employee_id ,iif(isnumeric(trim(a.employee_code))=True, right(String(49,'0') + Employee_Code,49),trim(a.employee_code))  " & _
                            "as Row_Num  " & _
                            "From (((((((( employees  a  inner join branch_master   b on   (a.branch_id = b.id   and a.branch_id= @intEmpId and " & _
                            "iif(isnull(a.deleted),0,a.deleted)=0)) inner join emp_common_master   c on  (a.department_id = c.id and " & _
                            "c.tag_type = 'department' ))  inner join emp_common_master   d  on  " & _
                            "(a.designation_id = d.id and d.tag_type='designation') ) " & _
                            "inner join  category_master_tra   f  on  a.category_id=f.id) " & _
                            "inner join user_app_permission g on (g.master_id = a.comp_id and g.userid = " & intCurrent_User.ToString & " and g.master_tag='company'))" & _
                            "inner join user_app_permission h on (h.master_id = a.branch_id and h.userid = " & intCurrent_User.ToString & " and h.master_tag='branch')) inner join user_app_permission i on (i.master_id = a.department_id and i.userid = " & intCurrent_User.ToString & " and i.master_tag='department' )) inner join user_app_permission j on (j.master_id = a.designation_id and j.userid = " & intCurrent_User.ToString & " and j.master_tag='designation' )) inner join user_app_permission k on (k.master_id = a.category_id and k.userid = " & intCurrent_User.ToString & " and k.master_tag='CATEGORY')" & _
                            " Order By  iif(isnumeric(trim(a.employee_code))=True, right(String(49,'0') + Employee_Code,49),trim(a.employee_code))   asc"
                    End If
                    ' Only the two filtered EMPMST statements reach this call. SQL is already
                    ' assigned when InitializeCommand is given the ACCESS tag, and AddParameter
                    ' follows it; EMPMST_SELECTED uses the same order.
                    InitializeCommand(tagDB)
                    ' Binds intEmpId as an OleDb Integer for the single @intEmpId placeholder.
                    ' OleDb parameters are matched by position, so the text must contain exactly
                    ' the placeholders added here, in this order.
                    AddParameter("@intEmpId", OleDbType.Integer, 32, intEmpId)
                End If
            ElseIf strMasterTag.ToUpper() = "EMPMST_SELECTED" Then
                ' EMPMST_SELECTED loads one full employee record by employee_id. Every lookup is a
                ' left join, so the row still returns when a branch, city, group, shift or other
                ' reference is missing. Most null text columns come back as a single space and
                ' counts such as total_child as 0. Exceptions: autoshift_alwd reads 'No',
                ' dev_admin reads 'USER', and aadhar_no reads an empty string. Raw foreign-key ids
                ' are returned beside the display names.
                SQL = "select distinct a.employee_code, a.employee_fname," & _
                     "iif(isnull(a.employee_lname),' ',a.employee_lname) as  employee_lname, " & _
                     "iif(isnull(a.father_fname),' ',a.father_fname) as father_fname, " & _
                     "iif(isnull(a.father_lname),' ',a.father_lname) as  father_lname," & _
                     "b.name as  [Branch], c.name  as [Department],d.name " & _
                     " as [Designation], f.name as  [Category], " & _
                     "a.birth_date,a.join_date, a.gender , iif(isnull(a.employment_type),' ',a.employment_type) as employment_type " & _
                     ", e.name  as [Grade],a.confirm_date, " & _
                     "a.resig_date,a.left_date, a.retire_date, a.card_no, " & _
                     "iif(isnull(a.monther_fname),' ',a.monther_fname) as  monther_fname, " & _
                     "iif(isnull(a.monther_lname),' ',a.monther_lname) as monther_lname, " & _
                     "iif(isnull(a.res_address1),' ',a.res_address1)  as res_address1," & _
                     "iif(isnull(a.res_address2),' ',a.res_address2)  as res_address2," & _
                     "iif(isnull(a.res_pincode), ' ',res_pincode) as res_pincode," & _
                     "iif(isnull(a.per_address1),' ',a.per_address1) as  per_address1," & _
                     "iif(isnull(a.per_address2),' ',a.per_address2) as per_address2," & _
                     "iif(isnull(a.per_pincode),' ',a.per_pincode)  as per_pincode,iif (isnull(a.res_phone_no),' ',a.res_phone_no)as " & _
                     " res_phone_no, iif(isnull(a.res_mobile_no),' ',a.res_mobile_no) as  res_mobile_no, " & _
                     "iif(isnull(a.email),' ',a.email) as email, " & _
                     "iif(isnull(a.extension_no),' ',a.extension_no) as extension_no," & _
                     "iif(isnull(a.physical_status),' ',a.physical_status) as physical_status, " & _
                     "iif(isnull(a.marital_status),' ',a.marital_status) as marital_status," & _
                     "iif(isnull(m.name),' ',m.name) as [Blood Group], iif(isnull(n.name),' ',n.name)" & _
                     "as  [EMP Nationality], iif(isnull(o.name), ' ',o.name) as  [EMP Religion], " & _
                     "iif(isnull(p.name),' ',p.name) as  [Social Status]," & _
                     "iif (isnull(a.machine_no),' ',a.machine_no) as  machine_no, " & _
                     "iif(isnull(a.bank_account),' ',a.bank_account)  as bank_account, " & _
                     "iif(isnull(a.bank_name),' ',a.bank_name) as  bank_name, " & _
                     "iif(isnull(a.bank_branch_name),' ',a.bank_branch_name)  as bank_branch_name, " & _
                     "iif(isnull(a.code_ifsc),' ',a.code_ifsc)  as code_ifsc, " & _
                     "iif(isnull(a.reason_resign),' ',a.reason_resign) as  reason_resign, " & _
                     "a.marriage_date, iif(isnull(a.emergency_no),' ',a.emergency_no) as  emergency_no, " & _
                     "iif(isnull(a.spouse_fname),' ',a.spouse_fname) as  spouse_fname," & _
                     "iif(isnull(a.spouse_lname),' ',a.spouse_lname)  as spouse_lname, " & _
                     "iif(isnull(a.passport_no),' ',a.passport_no) as passport_no,a.passport_valid_dt,a.drive_licence_date, " & _
                     "a.drive_badge_exp_date, iif(isnull(a.emp_height_cms),0.00,a.emp_height_cms) as emp_height_cms, " & _
                     "iif(isnull(a.emp_doctorname),' ',a.emp_doctorname) as emp_doctorname, iif(isnull(a.emp_identy_mark),' ',a.emp_identy_mark) as " & _
                     "emp_identy_mark,iif (isnull(a.emp_lwf_number),' ',a.emp_lwf_number) as emp_lwf_number, " & _
                     "iif(isnull(a.total_child),0,a.total_child) as total_child, iif(isnull(a.total_child_studying),0,a.total_child_studying) as total_child_studying, " & _
                     "iif(isnull(a.employeerfidnumber),' ',a.employeerfidnumber) as employeerfidnumber,iif(isnull(q.company_nm),' ',q.company_nm) as [Company Name]," & _
                     "iif(isnull(r.name),' ',r.name)as  [Shift Group],iif(isnull(s.group_name),' ',s.group_name)as [Holiday Group],iif(isnull(t.group_name),' ',t.group_name) as [Leave Group]," & _
                     "iif(isnull(u.name),' ',u.name) as [Roster Name],iif(isnull(v.name),' ',v.name) as  [Shift Name],iif(isnull(a.birth_Place),' ',a.birth_Place) as birth_Place,a.is_active,a.employee_id,a.ot_alwd,a.comp_id,a.branch_id,a.department_id,a.designation_id,a.grade_id,a.category_id," & _
                     "a.res_country_id,a.res_state_id,a.res_city_id,a.per_country_id,a.per_state_id,a.per_city_id,a.paygroup_id,a.shift_groupid,a.ot_grp_id,a.bonus_grp_id," & _
                     "iif(isnull(a.shift_roasterid),0,a.shift_roasterid)  as shift_roasterid ,a.shift_id,a.mode_of_payment,iif(ISNULL(a.autoshift_alwd),'No',a.autoshift_alwd) as autoshift_alwd" & _
                     ",iif(isnull(a.login_name),' ',a.login_name) as login_name,iif(isnull(a.login_password),' ',a.login_password) as login_password,iif(isnull(a.dev_admin),'USER',a.dev_admin) as dev_admin" & _
                     ",iif(isnull(a.aadhar_no),'',a.aadhar_no) as aadhar_no " & _
                     "from ((((((((((((((((((((employees a left  join branch_master b on a.branch_id=b.id) " & _
                     "left  join emp_common_master c on (a.department_id=c.id and c.tag_type='department')) " & _
                     "left  join emp_common_master d on (a.designation_id=d.id and d.tag_type='designation'))  " & _
                     "left  join emp_common_master e on (a.grade_id=e.id and e.tag_type='grade')) " & _
                     "left  join category_master_tra f on a.category_id=f.id) " & _
                     "left  join country_state_city g on (a.res_city_id=g.id and g.tag_type='city')) " & _
                     "left  join country_state_city h on (a.res_state_id=h.id and h.tag_type='state')) " & _
                     "left  join country_state_city i on (a.res_country_id=i.id and i.tag_type='country')) " & _
                     "left  join country_state_city j on (a.per_city_id=j.id and j.tag_type='city')) " & _
                     "left  join country_state_city k on (a.per_state_id=k.id and k.tag_type='state')) " & _
                     "left  join country_state_city l on( a.per_country_id=l.id and l.tag_type='country')) " & _
                     "left  join emp_common_master m on (a.bloodgroup=m.id and m.tag_type='bloodgroup')) " & _
                     "left   join emp_common_master n on (a.nationality=n.id and n.tag_type='nationality')) " & _
                     "left  join emp_common_master o on (a.religion=o.id and o.tag_type='religion')) " & _
                     "left  join emp_common_master p on (a.social_status=p.id and p.tag_type='socialstatus')) " & _
                     "left  join company_detail q on a.comp_id=q.id) " & _
                     "left  join emp_common_master r on (a.shift_groupid=r.id and r.tag_type='SHIFTGROUP')) " & _
                     "left  join holidaygroup_master s on a.holiday_group=s.id) " & _
                     "left  join leavegroup_master t on a.leave_group=t.id )" & _
                     "left  join Roster_master u on a.shift_roasterid=u.id) " & _
                     "left  join shift_master v on a.shift_id=v.id " & _
                     "where a.employee_id=@intEmpId "

                ' Same InitializeCommand-then-AddParameter order as EMPMST. Here @intEmpId is the
                ' employee id in the where clause, and an id with no matching row yields an empty
                ' result.
                InitializeCommand(tagDB)
                AddParameter("@intEmpId", OleDbType.Integer, 32, intEmpId)
            ElseIf strMasterTag.ToUpper() = "EMPMSTT" Then
                ' EMPMSTT lists employees together with their ids and photo. The where clause
                ' drops any employee_id found in Login_info.emp_id, where a null emp_id counts as
                ' 0. The photo joins only for img_tag Employee_Photo and when left_date,
                ' reformatted as a short date, equals cdate('01/01/1900'); otherwise img_data
                ' takes the iif fallback. No parameter is bound, so intEmpId has no effect.
                SQL = "select distinct  trim(a.employee_code) as  Employee_Code,clng(a.card_no) as  Card_No," & _
                            "(trim(a.employee_fname)  & ' ' & iif(isnull(a.employee_lname),' ',trim(a.employee_lname))) as  Employee_Name, " & _
                            "iif(isnull(a.father_fname),' ',trim(a.father_fname)) & ' ' & iif(isnull(a.father_lname),'',trim(a.father_lname)) as  Father_Name, " & _
                            "trim(b.name) as  Branch,trim(c.name) as  [Department], trim(d.name) as  [Designation]," & _
                            " trim(f.name)  as [Category],Format(a.birth_date,'Short Date')  as Birth_Date," & _
                            " Format(a.join_date,'Short Date') as  Join_Date, a.gender as  Gender,iif(isnull(a.per_address1),'',trim(a.per_address1) ) as Permanent," & _
                            "iif(isnull(a.res_mobile_no),'',trim(a.res_mobile_no)) as res_mobile_no,iif(isnull(a.email),'',email) as email,  " & _
                            " iif(isnull(q.company_nm),'',trim(q.company_nm)) as  company_name,a.employee_id,a.comp_id,a.branch_id,a.department_id,a.designation_id,a.grade_id,a.category_id,a.login_password ,a.login_name ,iif(isnull(x.img_data),0x,img_data) as img_data, iif(isnumeric(trim(a.employee_code))=True, right(String(49,'0') + Employee_Code,49),trim(a.employee_code))  " & _
                            "as Row_Num  " & _
                            " From ((((((employees  a  left join branch_master   b" & _
                            " on  a.branch_id = b.id) left join emp_common_master   c" & _
                            " on  (a.department_id = c.id and c.tag_type = 'department' ))  left" & _
                            " join emp_common_master   d  on  (a.designation_id = d.id and " & _
                            "d.tag_type='designation') ) left join  category_master_tra   f  on " & _
                            " a.category_id=f.id) left  join company_detail q on a.comp_id=q.id) left " & _
                            " join tbl_image x on (a.employee_id = x.emp_id and x.img_tag = 'Employee_Photo'" & _
                            " and  cdate( format(a.left_date,'Short Date'))=cdate('01/01/1900'))) where a.employee_id not in(select iif(isnull(emp_id),0,emp_id) as employee_id from Login_info)" & _
                            " Order By  iif(isnumeric(trim(a.employee_code))=True, right(String(49,'0') + Employee_Code,49),trim(a.employee_code))  "
            ElseIf strMasterTag.ToUpper() = "EMPLEAVEFORWARD" Then
                ' EMPLEAVEFORWARD requires three things of each employee. There must be an
                ' emp_leave row whose for_year is in the previous calendar year, no emp_leave row
                ' in the current year, and a left_date equal to cdate('01/01/1900'). If the
                ' current year is N, an employee with rows for N-1 only is listed, and one with
                ' rows for N as well is not. Distinct folds the several N-1 rows into one, and chk
                ' is 1 on every row.
                SQL = "select  distinct 1 as chk, a.employee_id, trim(a.employee_code) as  employee_code,clng(a.card_no) as  card_no, " & _
                    "(trim(a.employee_fname)  & ' ' & iif(isnull(a.employee_lname),' ',trim(a.employee_lname))) as  Employee_Name, " & _
                    "trim(b.name) as  [Branch],trim(c.name) as  [Department], trim(d.name) as  [Designation], trim(f.name)  as [Category], " & _
                    "Format(a.join_date,'Short Date') as join_date " & _
                    ", trim(a.gender) as [Gender],clng(iif(isnull(a.is_active),0,a.is_active)) as is_active" & _
                    ",a.comp_id,a.branch_id,a.department_id,a.designation_id,a.category_id,a.leave_group,iif(isnumeric(trim(a.employee_code))=True, right(String(49,'0') + Employee_Code,49),trim(a.employee_code))  " & _
                    " as Row_num  " & _
                    "From ((((employees  a  inner join branch_master   b on   a.branch_id = b.id ) " & _
                    "inner join emp_common_master   c on  (a.department_id = c.id and " & _
                    "c.tag_type = 'department' ))  inner join emp_common_master   d  on  " & _
                    "(a.designation_id = d.id and d.tag_type='designation') ) " & _
                    "inner join  category_master_tra   f  on  a.category_id=f.id) " & _
                    "inner join emp_leave g on (a.employee_id=g.employee_id and (year(g.for_year)=year(date())-1)) " & _
                    " where cdate(left_date)=cdate('01/01/1900') and g.employee_id not in (select employee_id from emp_leave where year(for_year)=year(date())) " & _
                    " Order By  iif(isnumeric(trim(a.employee_code))=True, right(String(49,'0') + Employee_Code,49),trim(a.employee_code))   asc"
            ElseIf strMasterTag.ToUpper() = "RELEASE" Then
                ' Returns only the release_info row with the highest rel_id.
                SQL = "select top 1 rel_id,rel_version,rel_date,remarks from release_info order by rel_id desc"
            ElseIf strMasterTag.ToUpper() = "ATTENDANCE_PROCESS" Then
                ' Composes an exec of the Attendance_Process procedure with no arguments, instead
                ' of a select.
                SQL = "exec Attendance_Process"
            ElseIf strMasterTag.ToUpper() = "ROLE" Then
                ' ROLE reads emp_common_master rows whose trimmed tag_type equals strMasterTag as
                ' passed. It adds the constant captions 'Assign' and 'View' as the assign and
                ' view_rights columns. A null id is returned as a single space, which makes id
                ' text on such rows.
                SQL = "select iif(isnull(a.id), ' ' ,a.id) as id, iif(isnull(a.name), ' ' , trim(a.name))" & _
                      " as name ,iif(isnull(a.disp_name), ' ' ,trim(a.disp_name)) as disp_name, " & _
                      "iif(isnull(a.remarks),' ',trim(a.remarks)) as remarks, 'Assign' as assign, 'View' as view_rights from emp_common_master a " & _
                      "where trim(a.tag_type)='" & strMasterTag & "'"
            ElseIf (strMasterTag.ToUpper() = "DEPARTMENT" Or strMasterTag.ToUpper() = "DESIGNATION" Or strMasterTag.ToUpper() = "GRADE" Or strMasterTag.ToUpper() = "QUALIFICATION" Or strMasterTag.ToUpper = "BLOODGROUP" Or strMasterTag.ToUpper = "RELIGION" Or strMasterTag.ToUpper = "NATIONALITY" Or strMasterTag.ToUpper = "SOCIALSTATUS" Or strMasterTag.ToUpper() = "LEAVETYPE" Or strMasterTag.ToUpper() = "LEAVE_APPROVAL") Then
                ' Only DEPARTMENT and DESIGNATION are restricted by user_app_permission, and only
                ' for users other than 1. The other tags in this group, and user 1 for every tag,
                ' read the whole list for that tag_type. strMasterTag is joined into the text as
                ' both tag_type and master_tag, so it must match the stored values apart from
                ' letter case.
                If (intCurrent_User > 1) And (strMasterTag.ToUpper() = "DEPARTMENT" Or strMasterTag.ToUpper() = "DESIGNATION") Then
                    SQL = "Select iif(isnull(a.id),' ',a.id) as id, iif(isnull(a.name),' ',trim(a.name)) as name, iif(isnull(a.disp_name),' ',trim(a.disp_name)) as disp_name, iif(isnull(a.remarks),' ',trim(a.remarks)) as remarks from emp_common_master a " & _
                    "  inner join user_app_permission c on (c.master_id = a.id and c.userid = " & intCurrent_User.ToString & " and c.master_tag='" & strMasterTag & "' ) where a.tag_type='" & strMasterTag & "' "
                Else
                    ' The unrestricted list: every emp_common_master row of this tag_type, with
                    ' null id, name, disp_name and remarks shown as a single space.
                    SQL = "Select iif(isnull(a.id),' ',a.id) as id, " & _
                        "iif(isnull(a.name),' ',trim(a.name)) as name, " & _
                        "iif(isnull(a.disp_name),' ',trim(a.disp_name)) as disp_name, " & _
                        "iif(isnull(a.remarks),' ',trim(a.remarks)) as remarks from " & _
                        "emp_common_master a where a.tag_type='" & strMasterTag & _
                        "'"
                End If
            ElseIf strMasterTag.ToUpper() = "USERACCESS" Then
                ' USERACCESS uses the same column layout but always reads tag_type ROLE, whatever
                ' strMasterTag holds.
                SQL = "Select iif(isnull(a.id),' ',a.id) as id, " & _
                        "iif(isnull(a.name),' ',trim(a.name)) as name, " & _
                        "iif(isnull(a.disp_name),' ',trim(a.disp_name)) as disp_name, " & _
                        "iif(isnull(a.remarks),' ',trim(a.remarks)) as remarks from " & _
                        "emp_common_master a where a.tag_type='ROLE' "
            ElseIf strMasterTag.ToUpper() = "BRANCH" Then
                ' BRANCH returns each branch with one address string built from two address lines,
                ' city, state, pin code and country. Each part becomes a space when null and is
                ' then trimmed. City, state and country come from left joins on country_state_city
                ' filtered by tag_type. The columns named country_id, state_id and city_id hold
                ' names, not ids.
                If intCurrent_User = 1 Then
                    ' User 1 gets every branch. A null start_no becomes 1, while the other
                    ' numbering fields (auto_series, prefix, suffix, numeric_width, pad_char)
                    ' become a space.
                    SQL = "select [a.id] as id,iif(isnull([a.name]),'',trim([a.name])) as name,iif(isnull(a.branch_phoneno),'',trim(a.branch_phoneno)) as branch_phoneno ,iif(isnull(a.branch_mobileno),' ',a.branch_mobileno) as branch_mobileno ,iif(isnull(a.branch_email),'',trim(a.branch_email)) as branch_email,trim(iif(isnull([a.addressL1]),'',[a.addressL1])) & ' '  &  trim(iif(isnull([a.addressL2]),' ',[a.addressL2])) & ' '  &   trim(iif(isnull([b.name]),' ',[b.name])) & ' '  &   trim(iif(isnull([c.name]),' ',[c.name]))  & ' '  &   trim(iif(isnull([a.pin_code]),' ',[a.pin_code]))  & ' '  &  trim(iif(isnull([d.name]),' ',[d.name])) as address,iif(isnull(a.remarks),' ',trim(a.remarks)) as remarks,iif(isnull(a.addressL1),' ',trim(a.addressL1)) as addressL1,iif(isnull(a.addressL2),' ',trim(a.addressL2)) as addressL2,iif(isnull(d.name),' ',trim(d.name)) as country_id,iif(isnull(c.name),' ',trim(c.name)) as state_id,iif(isnull(b.name),' ',trim(b.name)) as city_id,iif(isnull(a.pin_code),' ',trim(a.pin_code)) as pin_code,iif(isnull(a.auto_series),' ',a.auto_series) as auto_series,iif(isnull(a.prefix),' ',a.prefix) as prefix,iif(isnull(a.suffix),' ',a.suffix) as suffix,iif(isnull(a.start_no),1,a.start_no) as start_no,iif(isnull(a.numeric_width),' ',a.numeric_width) as numeric_width,iif(isnull(a.pad_char),' ',a.pad_char) as pad_char  from((( branch_master a left join country_state_city b on (a.city_id=b.id  and  b.tag_type='city') ) left join country_state_city c on (a.state_id=c.id and  c.tag_type='state')) left join country_state_city d on (a.country_id=d.id  and  d.tag_type='country'))"
                Else
                    ' Other users get only branches with a branch-tagged permission row for them.
                    ' This text puts a comma after the city in address, which the user-1 text does
                    ' not, and a null mobile number reads as an empty string rather than a space.
                    SQL = "select [a.id] as id,iif(isnull([a.name]),'',trim([a.name])) as name,iif(isnull(a.branch_phoneno),'',trim(a.branch_phoneno)) as branch_phoneno ,iif(isnull(a.branch_mobileno),'',a.branch_mobileno) as branch_mobileno ,iif(isnull(a.branch_email),'',trim(a.branch_email)) as branch_email,trim(iif(isnull([a.addressL1]),' ',[a.addressL1])) & ' '  &  trim(iif(isnull([a.addressL2]),' ',[a.addressL2])) & ' '  &   trim(iif(isnull([b.name]),' ',[b.name])) & ', '  &   trim(iif(isnull([c.name]),' ',[c.name]))  & ' '  &   trim(iif(isnull([a.pin_code]),' ',[a.pin_code]))  & ' '  &  trim(iif(isnull([d.name]),' ',[d.name])) as address,iif(isnull(a.remarks),' ',trim(a.remarks)) as remarks,iif(isnull(a.addressL1),' ',trim(a.addressL1)) as addressL1,iif(isnull(a.addressL2),' ',trim(a.addressL2)) as addressL2,iif(isnull(d.name),' ',trim(d.name)) as country_id,iif(isnull(c.name),' ',trim(c.name)) as state_id,iif(isnull(b.name),' ',trim(b.name)) as city_id,iif(isnull(a.pin_code),' ',trim(a.pin_code)) as pin_code,iif(isnull(a.auto_series),' ',a.auto_series) as auto_series,iif(isnull(a.prefix),' ',a.prefix) as prefix,iif(isnull(a.suffix),' ',a.suffix) as suffix,iif(isnull(a.start_no),1,a.start_no) as start_no,iif(isnull(a.numeric_width),' ',a.numeric_width) as numeric_width,iif(isnull(a.pad_char),' ',a.pad_char) as pad_char  from((( branch_master a left join country_state_city b on (a.city_id=b.id  and  b.tag_type='city') ) left join country_state_city c on (a.state_id=c.id and  c.tag_type='state')) left join country_state_city d on (a.country_id=d.id  and  d.tag_type='country'))  inner join user_app_permission e on (e.master_id = a.id and e.userid = " & intCurrent_User.ToString & " and e.master_tag='branch')"
                End If
            ElseIf (strMasterTag.ToUpper() = "CSC" Or strMasterTag.ToUpper() = "COUNTRY" Or strMasterTag.ToUpper() = "STATE" Or strMasterTag.ToUpper() = "CITY") Then
                ' CSC, COUNTRY, STATE and CITY all read the self-referencing country_state_city
                ' table. In it, parent_id links a city to its state and a state to its country.
                If strMasterTag.ToUpper() = "CSC" Then
                    ' CSC returns every row of every tag_type with its parent_id. Nulls become 0,
                    ' including in the text columns name and tag_type.
                    SQL = "Select iif( isnull(a.id),0,a.id) as id, " & _
                        "iif(isnull(a.name),0,a.name) as name, " & _
                        "iif( isnull(a.tag_type),0,a.tag_type) as tag_type  ,iif( isnull(a.parent_id),0,a.parent_id) as parent_id" & _
                        " from country_state_city a "
                ElseIf strMasterTag.ToUpper() = "COUNTRY" Then
                    ' COUNTRY filters tag_type by the tag as passed. A null name or remarks comes
                    ' back as 0 rather than a space.
                    SQL = "Select iif( isnull(a.id),0,a.id) as id, " & _
                        "iif(isnull(a.name),0,trim(a.name)) as name," & _
                        "iif(isnull(a.remarks),0,trim(a.remarks)) as remarks from " & _
                        "country_state_city a where a.tag_type='" & strMasterTag & _
                        "' "
                ElseIf strMasterTag.ToUpper() = "STATE" Then
                    ' STATE inner-joins each state to its parent row for the country name. A state
                    ' whose parent_id matches no row is left out.
                    SQL = "Select iif(isnull(a.id),0,a.id) as id , " & _
                        "iif(isnull(a.name),' ',trim(a.name)) as name , " & _
                        "iif(isnull(b.name),' ',trim(b.name)) as country, " & _
                        "iif(isnull(a.remarks), ' ', trim(a.remarks)) as remarks from country_state_city a " & _
                        "inner join country_state_city b on a.parent_id=b.id where a.tag_type='" & strMasterTag & _
                        "' "
                ElseIf strMasterTag.ToUpper() = "CITY" Then
                    ' CITY climbs two levels: city to state through a.parent_id, then state to
                    ' country through b.parent_id. Both joins are inner, so a city missing either
                    ' ancestor is not returned.
                    SQL = "select a.id, " & _
                        "iif(isnull(a.name),' ',trim(a.name)) as name," & _
                        "iif(isnull(a.pin_code),'',trim(a.pin_code)) as pin_code," & _
                        "iif(isnull(a.std_code),'',trim(a.std_code)) as std_code, " & _
                        "iif(isnull( b.name),'',trim( b.name)) as state," & _
                        "iif(isnull( c.name),'',trim(c.name)) as country," & _
                        "iif(isnull(a.remarks),'',trim(a.remarks)) as remarks from ((country_state_city a " & _
                        "inner join country_state_city b on a.parent_id=b.id) inner join country_state_city c " & _
                        "on b.parent_id=c.id ) where a.tag_type='" & _
                        strMasterTag & "' "
                End If

            ElseIf strMasterTag.ToUpper() = "SHIFTMASTER" Then
                ' SHIFTMASTER turns a null shift_start or shift_end into the text '1900-01-01 '
                ' before cdate, so those columns read as dates. A null halfday_end becomes the
                ' text '01/01/1900'. Switch maps shift_status N to Night Shift and D to Day Shift
                ' and yields Null for any other value. Rows with ids 101, 102 and 103 are left
                ' out.
                SQL = "Select iif(isnull(a.id),0, a.id) as id , " & _
                   "iif(isnull(a.name), ' ', trim(a.name)) as name, " & _
                   "iif(isnull(a.disp_name), ' ',trim(a.disp_name)) as disp_name, " & _
                   "cdate(iif(isnull(a.shift_start),'1900-01-01 ',trim(a.shift_start))) as shift_start," & _
                   "cdate( iif(isnull(a.shift_end), '1900-01-01 ',trim(a.shift_end)) ) as shift_end, " & _
                   "iif(isnull(a.shift_minute),0,trim(a.shift_minute)) as shift_minute, " & _
                   "iif(isnull(a.expected_minute), 0,a.expected_minute) as expected_minute, " & _
                   "iif(isnull(a.totalbreak_no),0,a.totalbreak_no) as totalbreak_no, " & _
                   "a.apply_month, " & _
                   "switch (a.shift_status='N' , 'Night Shift', a.shift_status='D', 'Day Shift') as shift_status," & _
                   "iif(isnull(a.halfday_end),'01/01/1900',a.halfday_end) as halfday_end," & _
                   "iif(isnull(a.halfday_minwork),0,a.halfday_minwork) as halfday_minwork," & _
                   "iif(isnull(a.grace_before),0,a.grace_before) as grace_before," & _
                   "iif(isnull(a.grace_after),0,a.grace_after) as grace_after from " & _
                   "shift_master a where a.id not in(101,102,103)"

            ElseIf strMasterTag.ToUpper() = "SHIFTGROUP" Then
                ' SHIFTGROUP returns one row per shift group, grouped by id, name and disp_name.
                ' applicable_month is the latest grp_master_assign month for the group, formatted
                ' as a short date. A group with no assignment row is not listed, because the join
                ' is inner.
                SQL = "select distinct iif(isnull(a.id),' ',a.id) as id ," & _
                     "iif(isnull(a.name),' ',trim(a.name)) as name, " & _
                     "iif(isnull(a.disp_name),' ',trim(a.disp_name)) as disp_name, " & _
                     "Format(max(b.applicable_month), 'Short Date') as applicable_month " & _
                     "from emp_common_master a inner join grp_master_assign b" & _
                     " on (a.id=b.grp_id and a.tag_type='" & strMasterTag & "') group by a.id,a.name,a.disp_name"

            ElseIf strMasterTag.ToUpper() = "SHIFTGROUPDTLNEW" Then
                ' SHIFTGROUPDTLNEW returns every shift with chk and grp_id fixed at 0, and start
                ' and end shown as short times.
                SQL = "select 0 as chk, iif(isnull(a.id),' ', a.id) as id, " & _
                    "0 as grp_id, iif(isnull(a.name),' ' ,trim(a.name)) as name," & _
                    "iif(isnull(a.disp_name),' ' ,trim(a.disp_name)) as disp_name," & _
                    " format(a.shift_start, 'Short Time') as start_time , " & _
                    "format(a.shift_end, 'Short Time') as end_time " & _
                    "from shift_master a"
            ElseIf strMasterTag.ToUpper() = "EMP_Q" Then
                ' EMP_Q returns qualification rows for all employees, with the class name taken
                ' from QUALIFICATION entries. The text has no employee filter, and each row
                ' carries employee_id and sno.
                SQL = "select iif(isnull(b.name),' ',trim(b.name)) as class_name," & _
                    " iif(isnull(a.college_name),' ',trim(a.college_name)) as college_name," & _
                    " iif(isnull(a.marks_obtained),0,a.marks_obtained) as marks_obtained, " & _
                    "iif(isnull(a.grade_obtained),' ', a.grade_obtained) as grade_obtained, iif(isnull(a.passing_year),0,a.passing_year) as passing_year," & _
                    " iif(isnull(a.employee_id),0,a.employee_id) as employee_id, a.sno from qualification a " & _
                    " inner join emp_common_master b on a.class_id=b.id where b.tag_type='QUALIFICATION'"
            ElseIf strMasterTag.ToUpper() = "EMP_E" Then
                ' EMP_E returns experience rows for all employees in the same way. Numeric nulls
                ' become 0 and text nulls become a space.
                SQL = "select iif(isnull(a.previous_company),' ',trim(a.previous_company)) as previous_company, " & _
                    "iif(isnull(a.designation),' ',trim(a.designation)) as designation, iif(isnull(a.total_exp),0,a.total_exp) as total_exp," & _
                    " iif(isnull(a.annual_salary),0,a.annual_salary) as annual_salary, iif(isnull(a.reason_resign),' ',trim(a.reason_resign)) as reason_resign," & _
                    " iif(isnull(a.employee_id),0,a.employee_id) as employee_id,a.sno" & _
                    " from experience a"
            ElseIf strMasterTag.ToUpper() = "ROSTERMASTER" Then
                ' ROSTERMASTER lists rosters with their category and shift group names. Both joins
                ' are inner, so a roster whose category or shift group row is missing does not
                ' appear.
                SQL = "select distinct a.id, a.name,trim(b.name) as category_name, trim(c.name)" & _
                            " as shift_grp_name, trim(a.pattern_type) as pattern_type  , a.start_date, a.end_date, b.applicable_date, " & _
                            "iif(isnull(a.first_weekly_off),' ',trim(a.first_weekly_off)) as first_weekly_off, " & _
                            "iif(isnull(a.second_weekly_off),' ',trim(a.second_weekly_off)) as second_weekly_off, " & _
                            "iif(isnull(a.on_days),' ',a.on_days) as on_days, " & _
                            "iif(isnull(a.days_status),' ',a.days_status) as days_status from " & _
                            "(roster_master a inner join category_master_tra b on a.category_id=b.id)" & _
                            " inner join emp_common_master c on (c.tag_type='shiftgroup' and c.id=a.shift_grp_id)"
            ElseIf strMasterTag.ToUpper() = "EMPCATEGORY_COMBO" Then
                ' EMPCATEGORY_COMBO reduces att_start_date to its day of month, and a null date
                ' gives day 1 through the '1900-01-01' fallback. date_count is the number of
                ' distinct att_start_date values across the whole table, repeated on every row.
                ' For example, categories starting on the 1st and the 21st give 2.
                If intCurrent_User = 1 Then
                    SQL = "select distinct a.id, trim(a.name) as name, iif(isnull(a.first_weekly_off),'None',trim(a.first_weekly_off)) as first_weekly_off, " & _
                       "iif(isnull(a.second_weekly_off),' ', trim(a.second_weekly_off)) " & _
                       "as second_weekly_off,day(cdate(iif(isnull(att_start_date),'1900-01-01',att_start_date))) as att_start_date,(SELECT COUNT(*) FROM (SELECT DISTINCT att_start_date FROM category_master_tra)) as date_count from category_master_tra a"
                Else
                    ' Other users see only categories with a CATEGORY permission row for them.
                    ' date_count is still counted over the whole category_master_tra table, not
                    ' just the permitted rows.
                    SQL = "select distinct a.id, trim(a.name) as name, iif(isnull(a.first_weekly_off),'None',trim(a.first_weekly_off)) as first_weekly_off, " & _
                        "iif(isnull(a.second_weekly_off),' ', trim(a.second_weekly_off)) " & _
                        "as second_weekly_off,day(cdate(iif(isnull(att_start_date),'1900-01-01',att_start_date))) as att_start_date,(SELECT COUNT(*) FROM (SELECT DISTINCT att_start_date FROM category_master_tra)) as date_count from category_master_tra a  " & _
                        " inner join user_app_permission c on (c.master_id = a.id and c.userid = " & intCurrent_User.ToString & " and c.master_tag='CATEGORY')"
                End If


            ElseIf strMasterTag.ToUpper() = "COMPMST" Then
                ' COMPMST builds address by prefixing city and state with two spaces and pin code
                ' with '- ', each only when non-empty. A pin of 123456 reads '- 123456'. user_name
                ' falls back to 'Any' when the company has no linked login, and user_id to 0.
                If intCurrent_User = 1 Then
                    SQL = "select a.id as id,iif(isnull(a.code),'',trim(a.code)) as  code," & _
                        "iif(isnull(a.company_nm),'',trim(a.company_nm)) as company_nm," & _
                        "(iif(isnull([a.addressL1]),'',trim([a.addressL1]))  + ' ' +  " & _
                        "iif(isnull([a.addressL2]),'',trim([a.addressL2]))  + ' ' +  " & _
                        "iif(len([city_nm])>0 ,'  ' & trim([a.city_nm]), trim([a.city_nm]))  + " & _
                        "' '  + iif(len([a.state_nm])>0 ,'  ' & trim([a.state_nm]) ,trim([a.state_nm])) " & _
                        "+ ' ' + iif(len(trim([a.pin_code]))>0 ,'- ' &  trim([a.pin_code]) ,trim([a.pin_code])) " & _
                        " + ' ' + iif(len(trim([a.country_nm]))>0,' ' & trim([a.country_nm]),trim([a.country_nm])) )" & _
                        " as address,iif(isnull(a.addressL1),'',trim(a.addressL1))  as  addressL1" & _
                        ",iif(isnull(a.addressL2),'',trim(a.addressL2))  as  addressL2,iif(isnull(a.country_nm),'',trim(a.country_nm)) as country_nm ,iif(isnull(a.state_nm),'',trim(a.state_nm)) as state_nm ,iif(isnull(a.city_nm),'',trim(a.city_nm)) as city_nm ,iif(isnull(a.pin_code),'',trim(a.pin_code)) as pin_code" & _
                        ",iif(isnull(a.phone_no),'',trim(a.phone_no)) as phone_no,iif(isnull(a.email_id),'',trim(a.email_id) ) as email_id ,iif(isnull(a.website),'',trim(a.website) ) as website,iif(isnull(a.tin_no),'',trim(a.tin_no)) as  tin_no,iif(isnull(a.pan_no),'',trim(a.pan_no)) as  pan_no,iif(isnull(a.comp_tag),'',trim(a.comp_tag)) as comp_tag,iif(isnull(a.user_id),0,a.user_id) as  user_id, iif(isnull(b.login_name),'Any',trim(b.login_name)) as  user_name  from company_detail a left " & _
                        " join login_info b on a.user_id=b.id"
                Else
                    ' Other users see only companies with a company permission row for them. The
                    ' left join to login_info is closed in its own parentheses before the inner
                    ' join is added.
                    SQL = "select a.id as id,iif(isnull(a.code),'',trim(a.code)) as  code," &
                        "iif(isnull(a.company_nm),'',trim(a.company_nm)) as company_nm," & _
                        "(iif(isnull([a.addressL1]),'',trim([a.addressL1]))  + ' ' +  " & _
                        "iif(isnull([a.addressL2]),'',trim([a.addressL2]))  + ' ' +  " & _
                        "iif(len([city_nm])>0 ,'  ' & trim([a.city_nm]), trim([a.city_nm]))  + " & _
                        "' '  + iif(len([a.state_nm])>0 ,'  ' & trim([a.state_nm]) ,trim([a.state_nm])) " & _
                        "+ ' ' + iif(len(trim([a.pin_code]))>0 ,'- ' &  trim([a.pin_code]) ,trim([a.pin_code])) " & _
                        " + ' ' + iif(len(trim([a.country_nm]))>0,' ' & trim([a.country_nm]),trim([a.country_nm])) )" & _
                        " as address,iif(isnull(a.addressL1),'',trim(a.addressL1))  as  addressL1" & _
                        ",iif(isnull(a.addressL2),'',trim(a.addressL2))  as  addressL2,iif(isnull(a.country_nm),'',trim(a.country_nm)) as country_nm ,iif(isnull(a.state_nm),'',trim(a.state_nm)) as state_nm ,iif(isnull(a.city_nm),'',trim(a.city_nm)) as city_nm ,iif(isnull(a.pin_code),'',trim(a.pin_code)) as pin_code" & _
                        ",iif(isnull(a.phone_no),'',trim(a.phone_no)) as phone_no,iif(isnull(a.email_id),'',trim(a.email_id) ) as email_id ,iif(isnull(a.website),'',trim(a.website) ) as website,iif(isnull(a.tin_no),'',trim(a.tin_no)) as  tin_no,iif(isnull(a.pan_no),'',trim(a.pan_no)) as  pan_no,iif(isnull(a.comp_tag),'',trim(a.comp_tag)) as comp_tag,iif(isnull(a.user_id),0,a.user_id) as  user_id, iif(isnull(b.login_name),'Any',trim(b.login_name)) as  user_name  from ( company_detail a left " & _
                        " join login_info b on a.user_id=b.id  ) " & _
                        "    inner join user_app_permission c on (c.master_id = a.id and c.userid = " & intCurrent_User.ToString & " and c.master_tag='company')"
                End If
            ElseIf strMasterTag.ToUpper() = "LEAVEGROUP" Then
                ' LEAVEGROUP converts a null start_month or year_start_month from the text
                ' '1900-01-01', so both columns read as dates.
                SQL = "select distinct iif(isnull(a.id), ' ' ,a.id) as id, iif(isnull(a.group_name), ' ',trim(a.group_name)) as group_name , iif(isnull(a.remarks),' ',trim(a.remarks)) as remarks,cdate(iif(isnull(a.start_month),'1900-01-01',a.start_month)) as start_month,cdate(iif(isnull(a.year_start_month),'1900-01-01',a.year_start_month)) as year_start_month from leavegroup_master a"
            ElseIf strMasterTag.ToUpper() = "LEAVE_GROUP_ID" Then
                ' LEAVE_GROUP_ID produces a blank template row per leave type. Only the leave type
                ' id and display name come from the table. Every other column is a constant
                ' default: zero allowances, Yes for negative and carry forward, and white and
                ' black colour codes. No leavegroup_master column is selected, and distinct folds
                ' the repeated rows its join can produce.
                SQL = "select distinct 0 as  id,iif( isnull(a.id),0,a.id) as  leave_id, 0 as chk,iif(isnull(a.disp_name), ' ',trim(a.disp_name)) as leave_type," & _
                    "0 as  total_alwd,'Yes' as  negative_alwd,'Yes' as  carry_forward_alwd, 0  as max_carry_forward, 'Choose' as back_color,'Choose' as fore_color, " & _
                    "'#FFFFFF' as  leave_back_color, '#000000' as  leave_fore_color from emp_common_master a left  join leavegroup_master b on a.id=b.leave_id where a.tag_type='LEAVETYPE'"

            ElseIf strMasterTag.ToUpper() = "HOLIDAYMST" Then
                ' HOLIDAYMST lists every holiday in date order. It adds the weekday name through
                ' format 'dddd' and the year as holiday_year.
                SQL = "select iif(isnull(a.id),' ',a.id) as id," & _
                    " iif(isnull(a.name),' ',trim(a.name)) as name, " & _
                    "format(a.holiday_date,'Short Date') as holiday_date," & _
                    " format(a.holiday_date,'dddd')  as holiday_day, " & _
                    "iif(isnull(a.category),' ',trim(a.category)) as category, " & _
                    "iif(isnull(a.remarks),' ',trim(a.remarks)) as remarks,year(a.holiday_date) as holiday_year from " & _
                    " holiday_master a order by a.holiday_date"
            ElseIf strMasterTag.ToUpper() = "HOLIDAYGROUP" Then
                ' Distinct collapses repeated rows with the same id, group name and remarks;
                ' holidaygroup_master is matched per holiday_id in HOLIDAY_GROUP_ID.
                SQL = "select distinct iif(isnull(a.id),' ',a.id) as id, " & _
                    "iif(isnull(a.group_name),' ',trim(a.group_name)) as group_name," & _
                    " iif(isnull(a.remarks), ' ', trim(a.remarks)) as remarks from" & _
                    " holidaygroup_master a"
            ElseIf strMasterTag.ToUpper() = "HOLIDAY_GROUP_ID" Then
                ' HOLIDAY_GROUP_ID reads intEmpId as a calendar year. Passing N returns the
                ' holidays dated in year N, in date order, with id and chk set to 0.
                SQL = "select 0 as id, iif(isnull(a.id),0,a.id) as holiday_id, " & _
                   "0 as chk, iif(isnull(a.name),' ',trim(a.name)) as name, iif(isnull(a.holiday_date),'01/01/1900', a.holiday_date) as holiday_date ,format(a.holiday_date,'dddd') as holiday_day, " & _
                   "iif(isnull(a.category),' ',a.category) as category from holiday_master a left join holidaygroup_master b on a.id = b.holiday_id where year(a.holiday_date)=" & intEmpId & " order by a.holiday_date"

            ElseIf strMasterTag.ToUpper() = "CATEGORY" Then
                ' CATEGORY turns a null applicable_date or att_start_date into a date through
                ' cdate of '1900-01-01'. Null weekly offs read None.
                SQL = "select distinct iif(isnull(a.id),0,a.id) as id," & _
                   " iif(isnull(a.name), ' ', trim(a.name)) as name," & _
                   " cdate(iif(isnull(a.applicable_date),'1900-01-01',a.applicable_date)) as applicable_date, iif(isnull(a.first_weekly_off),'None',trim(a.first_weekly_off)) as first_weekly_off," & _
                   " iif(isnull(a.second_weekly_off),'None',trim(a.second_weekly_off)) as second_weekly_off," & _
                   " iif(isnull(a.remarks),' ', trim(a.remarks)) as remarks,cdate(iif(isnull(a.att_start_date),'1900-01-01',a.att_start_date)) as att_start_date" & _
                   " from category_master_tra a"
            ElseIf strMasterTag.ToUpper() = "CATEGORY_ID" Then
                ' CATEGORY_ID lists category_rules in disp_pos order. disp_pos is returned twice,
                ' once under the name rule_id, so both columns hold the same number.
                SQL = "select iif(isnull(a.id),0,a.id) as id, " & _
                    "iif(isnull(a.disp_pos),0,a.disp_pos) as disp_pos, " & _
                    "iif(isnull(a.disp_pos),0,a.disp_pos) as rule_id, " & _
                    "iif(isnull(a.applied),0,a.applied) as applied, iif(isnull(a.name),' ',trim(a.name)) as rule_name, " & _
                    "iif(isnull(a.time_value),0,a.time_value) as time_value, iif(isnull(a.deduct_value),'',trim(a.deduct_value)) as deduct_value from " & _
                     "category_rules a order by disp_pos"
            ElseIf strMasterTag.ToUpper() = "USER" Then
                ' USER lists logins and unions in a row with id 0 and login_name Any. That row is
                ' selected once per login_info row, and UNION's duplicate removal collapses it to
                ' one. If login_info is empty, the Any row does not appear.
                SQL = "select iif(isnull(a.id),0,a.id) as id, iif(isnull(a.login_name),' ',a.login_name) as login_name, iif(isnull(a.user_password),' ',a.user_password) as user_password,trim(a.mobile_no) as mobile_no,a.user_emailid,a.login_type,a.permission_id,a.emp_id,a.address,a.remarks,a.is_active,a.tag_type from login_info a union select 0 as id, 'Any' as login_name, '' as user_password,'' as mobile_no,''  as user_emailid,'' as login_type,0 as permission_id,0 as emp_id,'' as address,'' as remarks,1 as is_active,'' as tag_type from login_info"
            ElseIf strMasterTag.ToUpper() = "LEAVE_ENTRY" Then
                ' LEAVE_ENTRY covers the current calendar year, January 1 to December 31 of
                ' DateTime.Now.Year, read from the local clock when the call is made.
                Dim firstDate As Date = New DateTime(DateTime.Now.Year, 1, 1)
                Dim lastDate As Date = New DateTime(DateTime.Now.Year, 12, 31)
                Dim strFromDt As String = String.Empty
                Dim strToDt As String = String.Empty
                ' Month and day are written with ToString and no padding, so for year N strFromDt
                ' is 'N-1-1' and strToDt is 'N-12-31'. Both are single-quoted into the exec of
                ' sp_Leave_Detail_Sum.
                strFromDt = firstDate.Year.ToString + "-" + firstDate.Month.ToString + "-" + firstDate.Day.ToString
                strToDt = lastDate.Year.ToString + "-" + lastDate.Month.ToString + "-" + lastDate.Day.ToString
                SQL = "exec sp_Leave_Detail_Sum '" + strFromDt + "','" + strToDt + "'"
            ElseIf strMasterTag.ToUpper() = "ONDUTY_ENTRY" Then
            ElseIf strMasterTag.ToUpper() = "COMP_RULES" Then
                ' COMP_RULES lists company_rules with id above 1, in disp_pos order. Each row has
                ' chk 0 and the text 'No' in value_data.
                SQL = "select 0 as chk, a.id, a.disp_pos, iif(isnull(a.name),' ',trim(a.name)) as name, " & _
                    "'No' as [value_data] from company_rules a where a.id>1 order by a.disp_pos"
            ElseIf strMasterTag.ToUpper() = "SELECT_COMPANY" Then
                ' SELECT_COMPANY returns companies with chk fixed at 1: all companies for user 1,
                ' and only permitted ones for other users. A null id becomes a space, so id may
                ' come back as text.
                If intCurrent_User = 1 Then
                    SQL = "select distinct 1 as chk, iif(isnull(a.company_nm),' ',trim(a.company_nm)) as company_nm, " & _
                        "iif(isnull(a.id),' ',a.id) as id from company_detail a"
                Else
                    SQL = "select distinct 1 as chk, iif(isnull(a.company_nm),' ',trim(a.company_nm)) as company_nm, " & _
                          "iif(isnull(a.id),' ',a.id) as id from company_detail a  inner join user_app_permission " & _
                          "c on (c.master_id = a.id and c.userid = " & intCurrent_User.ToString & " and c.master_tag='company')"
                End If

            ElseIf strMasterTag.ToUpper() = "SELECT_BRANCH" Then
                ' SELECT_BRANCH applies the same user-1 rule with branch permissions, but a null
                ' id becomes 0 here instead of a space.
                If intCurrent_User = 1 Then
                    SQL = "select 1 as chk, iif(isnull(a.name),' ',trim(a.name)) as name, " & _
                        "iif(isnull(a.id),0,a.id) as id from branch_master a"
                Else
                    SQL = "select 1 as chk, iif(isnull(a.name),' ',trim(a.name)) as name, " & _
                        "iif(isnull(a.id),0,a.id) as id from branch_master a  inner join user_app_permission " & _
                        "e on (e.master_id = a.id and e.userid = " & intCurrent_User.ToString & " and e.master_tag='branch')"

                End If

            ElseIf strMasterTag.ToUpper() = "SELECT_DEPARTMENT" Or strMasterTag.ToUpper() = "SELECT_SHIFTGROUP" Or strMasterTag.ToUpper() = "SELECT_DESIGNATION" Or strMasterTag.ToUpper = "SELECT_GRADE" Or strMasterTag.ToUpper() = "SELECT_BLOODGROUP" Or strMasterTag = "SELECT_NATIONALITY" Or strMasterTag = "SELECT_RELIGION" Or strMasterTag = "SELECT_SOCIALSTATUS" Then
                ' Each SELECT_ tag is rewritten in the shared strMasterTag field to its base tag;
                ' for example, SELECT_GRADE becomes GRADE. Any tag not named in this chain, which
                ' here is SELECT_DEPARTMENT, becomes DEPARTMENT. The rewrite persists after the
                ' call returns. SELECT_NATIONALITY, SELECT_RELIGION and SELECT_SOCIALSTATUS are
                ' matched in the outer test without ToUpper, so they must arrive in upper case.
                If strMasterTag.ToUpper() = "SELECT_SHIFTGROUP" Then
                    strMasterTag = "SHIFTGROUP"
                ElseIf strMasterTag.ToUpper() = "SELECT_DESIGNATION" Then
                    strMasterTag = "DESIGNATION"
                ElseIf strMasterTag.ToUpper = "SELECT_GRADE" Then
                    strMasterTag = "GRADE"
                ElseIf strMasterTag.ToUpper = "SELECT_BLOODGROUP" Then
                    strMasterTag = "BLOODGROUP"
                ElseIf strMasterTag.ToUpper = "SELECT_NATIONALITY" Then
                    strMasterTag = "NATIONALITY"
                ElseIf strMasterTag.ToUpper = "SELECT_RELIGION" Then
                    strMasterTag = "RELIGION"
                ElseIf strMasterTag.ToUpper = "SELECT_SOCIALSTATUS" Then
                    strMasterTag = "SOCIALSTATUS"
                Else
                    strMasterTag = "DEPARTMENT"
                End If

                ' After the rewrite, users other than 1 are limited by user_app_permission only
                ' for DEPARTMENT and DESIGNATION. Every other base tag lists all rows of that
                ' tag_type, with chk 1.
                If (intCurrent_User > 1) And (strMasterTag.ToUpper() = "DEPARTMENT" Or strMasterTag.ToUpper() = "DESIGNATION") Then
                    SQL = "select 1 as chk, iif(isnull(a.name),' ', trim(a.name))" & _
                    " as name, iif(isnull(a.id),0,a.id) as id from emp_common_master a " & _
                    "inner join user_app_permission c on (c.master_id = a.id and c.userid = " & intCurrent_User.ToString & " and c.master_tag='" & strMasterTag & "' ) where a.tag_type='" & strMasterTag & "'"

                Else
                    SQL = "select 1 as chk, iif(isnull(a.name),' ', trim(a.name))" & _
                           " as name, iif(isnull(a.id),0,a.id) as id from emp_common_master a " & _
                           "where tag_type='" & strMasterTag & "'"
                End If

            ElseIf strMasterTag.ToUpper() = "REP_EMP_LIST" Then
                ' REP_EMP_LIST reads employees directly, with no lookup joins and no deleted
                ' filter. left_date and join_date are returned both as short dates and as
                ' 'yyyy-mm-dd hh:mm:ss' text. Rows are sorted with the same 49-character zero
                ' padding as EMPMST.
                If intCurrent_User = 1 Then
                    SQL = "select distinct 1 as chk,trim(a.employee_code)  as [Employee Code],clng(a.card_no ) as [Card No]," & _
                                " trim(a.employee_fname) + ' ' + iif(isnull(a.employee_lname),'',trim(a.employee_lname)) as " & _
                                " [Employee Name], iif(isnull(a.father_fname),'',trim(a.father_fname)) + ' ' + iif(isnull(a.father_lname),'',trim(a.father_lname)) as " & _
                                " [Father Name], Format(a.birth_date,'Short Date')  as [Birth Date], Format(a.join_date,'Short Date') as " & _
                                " [Joining Date],iif(isnull(employment_type),'',trim(employment_type)) as " & _
                                " [Employment Type],a.employee_id,a.branch_id,a.department_id,Format(a.left_date,'Short Date')  as [left date], Format(a.left_date,'yyyy-mm-dd hh:mm:ss')  as left_date, Format(a.join_date,'yyyy-mm-dd hh:mm:ss')  as join_date,a.comp_id,a.shift_groupid,a.shift_id,a.designation_id,a.grade_id,a.category_id,iif(isnumeric(trim(a.employee_code))=True, right(String(49,'0') + Employee_Code,49),trim(a.employee_code))   as Row_Num  from employees a " & _
                                "           Order By  iif(isnumeric(trim(a.employee_code))=True, right(String(49,'0') + Employee_Code,49),trim(a.employee_code))   asc"
                Else
                    ' Other users are limited by four permission joins: branch, department,
                    ' designation and CATEGORY. Unlike EMPMST, this text has no company permission
                    ' join.
                    SQL = "select distinct 1 as chk,trim(a.employee_code)  as [Employee Code],clng(a.card_no ) as [Card No]," & _
                            " trim(a.employee_fname) + ' ' + iif(isnull(a.employee_lname),'',trim(a.employee_lname)) as " & _
                            " [Employee Name], iif(isnull(a.father_fname),'',trim(a.father_fname)) + ' ' + iif(isnull(a.father_lname),'',trim(a.father_lname)) as " & _
                            " [Father Name], Format(a.birth_date,'Short Date')  as [Birth Date], Format(a.join_date,'Short Date') as " & _
                            " [Joining Date],iif(isnull(employment_type),'',trim(employment_type)) as " & _
                            " [Employment Type],a.employee_id,a.branch_id,a.department_id,Format(a.left_date,'Short Date')  as [left date], Format(a.left_date,'yyyy-mm-dd hh:mm:ss')  as left_date, Format(a.join_date,'yyyy-mm-dd hh:mm:ss')  as join_date,a.comp_id,a.shift_groupid,a.shift_id,a.designation_id,a.grade_id,a.category_id,iif(isnumeric(trim(a.employee_code))=True, right(String(49,'0') + Employee_Code,49),trim(a.employee_code))   as Row_Num  from (((" & _
                            " employees a   inner join user_app_permission h on (h.master_id = a.branch_id and h.userid = " & intCurrent_User.ToString & " and h.master_tag='branch')) inner join user_app_permission i on (i.master_id = a.department_id and i.userid = " & intCurrent_User.ToString & " and i.master_tag='department' )) inner join user_app_permission j on (j.master_id = a.designation_id and j.userid = " & intCurrent_User.ToString & " and j.master_tag='designation' )) inner join user_app_permission k on (k.master_id = a.category_id and k.userid = " & intCurrent_User.ToString & " and k.master_tag='CATEGORY')" & _
                          "            Order By  iif(isnumeric(trim(a.employee_code))=True, right(String(49,'0') + Employee_Code,49),trim(a.employee_code))   asc"

                End If
            ElseIf strMasterTag.ToUpper() = "FILL_COMBO_ROSTER" Then
                ' FILL_COMBO_ROSTER inner-joins each roster to its category and shift group, so a
                ' roster missing either is dropped. Start and end dates come back as short dates.
                SQL = "select distinct a.id,trim(a.name) as name, iif(isnull(a.category_id),' ',a.category_id) as category_id, iif(isnull(a.shift_grp_id),0,a.shift_grp_id) as shift_grp_id, format(a.start_date,'Short Date') as start_date, format(a.end_date, 'Short Date') as end_date from (roster_master a inner  join category_master_tra b on a.category_id=b.id) inner join emp_common_master c on (c.tag_type='shiftgroup' and c.id=a.shift_grp_id)"

            ElseIf strMasterTag.ToUpper() = "FILL_EMPALW" Then
                ' FILL_EMPALW returns one row per earning allowance (tag_type E) for the employee
                ' in intEmpId, with both amounts at 0. month_date is the first day of the previous
                ' month. DateSerial rolls month 0 back to December of the prior year, so in
                ' January it gives December 1 of last year.
                SQL = "select DateSerial(Year(Date()), Month(Date())-1,1) as month_date," & intEmpId & "  as employee_id, a.id as alw_id, trim(a.name) as alw_name, trim(a.tag_type) as alw_nature, trim(a.calculation_base) as calc_type, 0 as alw_amount, 0 as alw_value from allowance_master a where trim(tag_type)='E'"

            ElseIf strMasterTag.ToUpper() = "FILL_EMPDED" Then
                ' FILL_EMPDED matches FILL_EMPALW except that it lists deduction allowances,
                ' tag_type D.
                SQL = "select DateSerial(Year(Date()), Month(Date())-1,1) as month_date," & intEmpId & " as employee_id, a.id as alw_id, trim(a.name) as alw_name, trim(a.tag_type) as alw_nature, trim(a.calculation_base) as calc_type, 0 as alw_amount, 0 as alw_value from allowance_master a where trim(tag_type)='D'"

            ElseIf strMasterTag.ToUpper() = "PRINT_OPTION" Then
                ' PRINT_OPTION builds a fixed list of printable field names with disp_pos values.
                ' Each union branch selects a constant from employees, yielding one row per
                ' employee, and UNION's duplicate removal leaves one row per field. With an empty
                ' employees table, the list is empty. The gaps in disp_pos (12 then 17, for
                ' example) only affect the order.
                SQL = "select m.* from (select 0 as chk, 'Employee Code' as field_name, 1 as disp_pos from employees " & _
                    "union select 0 as chk, 'Employee Name' as field_name, 2 as disp_pos from employees " & _
                    "union select 0 as chk, 'Father Name' as field_name, 3 as disp_pos from employees " & _
                    "union select 0 as chk, 'Branch' as field_name, 4 as disp_pos from employees " & _
                    "union select 0 as chk, 'Department' as field_name, 5 as disp_pos from employees " & _
                    "union select 0 as chk, 'Designation' as field_name, 6 as disp_pos from employees " & _
                    "union select 0 as chk, 'Category' as field_name, 7 as disp_pos from employees " & _
                    "union select 0 as chk, 'Birth Date' as field_name, 8 as disp_pos from employees " & _
                    "union select 0 as chk, 'Joining Date' as field_name, 9 as disp_pos from employees " & _
                    "union select 0 as chk, 'Emp Gender' as field_name, 10 as disp_pos from employees " & _
                    "union select 0 as chk, 'Employment Type' as field_name, 11 as disp_pos from employees " & _
                    "union select 0 as chk, 'Grade' as field_name, 12 as disp_pos from employees " & _
                    "union select 0 as chk, 'Card No' as field_name, 17 as disp_pos from employees " & _
                    "union select 0 as chk, 'Mother Name' as field_name, 18 as disp_pos from employees " & _
                    "union select 0 as chk, 'Residential Address' as field_name, 19 as disp_pos from employees " & _
                    "union select 0 as chk, 'Permanent Address' as field_name, 20 as disp_pos from employees " & _
                    "union select 0 as chk, 'Phone No' as field_name, 21 as disp_pos from employees " & _
                    "union select 0 as chk, 'Mobile No' as field_name, 22 as disp_pos from employees " & _
                    "union select 0 as chk, 'Email ID' as field_name, 23 as disp_pos from employees " & _
                    "union select 0 as chk, 'Extension No' as field_name, 24 as disp_pos from employees " & _
                    "union select 0 as chk, 'Marital Status' as field_name, 26 as disp_pos from employees " & _
                    "union select 0 as chk, 'Blood Group' as field_name, 27 as disp_pos from employees " & _
                    "union select 0 as chk, 'Machine No' as field_name, 31 as disp_pos from employees " & _
                    "union select 0 as chk, 'Bank A/C No' as field_name, 32 as disp_pos from employees " & _
                    "union select 0 as chk, 'Bank Name' as field_name, 33 as disp_pos from employees " & _
                    "union select 0 as chk, 'Branch Name' as field_name, 34 as disp_pos from employees " & _
                    "union select 0 as chk, 'IFSC Code' as field_name, 35 as disp_pos from employees " & _
                    "union select 0 as chk, 'Emergency No' as field_name, 38 as disp_pos from employees " & _
                    "union select 0 as chk, 'Spouse Name' as field_name, 39 as disp_pos from employees " & _
                    "union select 0 as chk, 'Shift Name' as field_name, 46 as disp_pos from employees " & _
                    "union select 0 as chk, 'Aadhar No' as field_name, 49 as disp_pos from employees " & _
                    ")m order by m.disp_pos"

            ElseIf strMasterTag.ToUpper() = "SELECT_SHIFT" Then
                ' SELECT_SHIFT lists shifts linked to a SHIFTGROUP through grp_master_assign rows
                ' tagged SHIFTGROUPDTL. A shift appears once per group it belongs to, and a shift
                ' with no such row is not listed.
                SQL = "select distinct 1 as chk, iif(isnull(a.name),' ',trim(a.name)) as shift_name, " & _
                        "format(a.shift_start, 'Short Time') as shift_start, format(a.shift_end,'Short Time') as " & _
                        "shift_end, iif(isnull(c.name),' ',trim(c.name)) as shift_group, a.id, iif(isnull(b.grp_id),0,b.grp_id) as grp_id from " & _
                        "(shift_master a inner join grp_master_assign b on (a.id=b.master_id and b.tag_type='SHIFTGROUPDTL')) inner join " & _
                        "emp_common_master c on (b.grp_id=c.id and c.tag_type='SHIFTGROUP')"

            ElseIf strMasterTag.ToUpper() = "SELECT_DEVICE" Then
                ' SELECT_DEVICE returns dev_code under the name dev_id, with a null code read as
                ' 0.
                SQL = "select iif(isnull(a.dev_name),' ',trim(a.dev_name)) as dev_name, " & _
                        "iif(isnull(a.dev_code),0,a.dev_code) as dev_id from " & _
                        "device_info a"

            ElseIf strMasterTag.ToUpper() = "LEAVEREP" Then
                ' LEAVEREP returns leave types ordered by trimmed display name.
                SQL = "select distinct trim(a.disp_name) as disp_name , a.id from emp_common_master a where a.tag_type='leavetype' order by trim(a.disp_name)"
            ElseIf strMasterTag.ToUpper() = "SHIFTGROUPBYDATE" Then
                ' SHIFTGROUPBYDATE returns a shift group row for each distinct applicable_month in
                ' grp_master_assign. Only groups referenced by at least one roster_master row
                ' through shift_grp_id are included.
                SQL = "select distinct iif(isnull(a.id),0,a.id) as id, iif(isnull(a.name),' ',trim(a.name)) as name, iif(isnull(a.disp_name),' ',trim(a.disp_name)) as disp_name, b.applicable_month as applicable_month from (emp_common_master a inner join  grp_master_assign b on (a.id=b.grp_id and a.tag_type='SHIFTGROUP'))  inner join roster_master c on (c.shift_grp_id = a.id)"
            ElseIf strMasterTag.ToUpper() = "EMPINROSTER" Then
                ' EMPINROSTER reads intEmpId as a roster id and lists employees with an
                ' emp_shift_schedule row for that roster. Distinct collapses an employee's many
                ' schedule rows into one.
                SQL = "select distinct 0 as chk, a.employee_id, trim(a.employee_code) as employee_code,clng(trim(a.card_no)) as card_no, " & _
                        "iif(isnull(a.employee_fname),' ',trim(a.employee_fname)) + ' ' + iif(isnull(a.employee_lname),' ', trim(a.employee_lname)) " & _
                        "as [Employee Name],trim(a.gender) as gender, format(a.join_date,'Short Date') as [Joining Date],format(a.left_date,'dd/MM/yyyy') as left_date, a.department_id, " & _
                        "a.designation_id, a.grade_id, a.branch_id, a.comp_id, a.shift_groupid,iif(isnumeric(trim(a.employee_code))=True, right(String(49,'0') + a.employee_code,49),trim(a.employee_code)) as row_num " & _
                        " from employees a inner join emp_shift_schedule b on (b.employee_id =  a.employee_id  and roster_id=" & intEmpId.ToString & ") order by iif(isnumeric(trim(a.employee_code))=True, right(String(49,'0') + a.employee_code,49),trim(a.employee_code))"
            ElseIf strMasterTag.ToUpper() = "NOTEMPINROSTER" Then
                ' NOTEMPINROSTER reads intEmpId as a roster id. It lists employees with the
                ' roster's category and shift group, a join_date before its end_date, and a
                ' left_date equal to cdate('1900-01-01'). An employee with any emp_shift_schedule
                ' row dated within the roster's start and end is excluded, whichever roster that
                ' row belongs to.
                SQL = "select 0 as chk, a.employee_id, trim(a.employee_code) as employee_code, clng(trim(a.card_no)) as card_no , " & _
                                "iif(isnull(a.employee_fname),' ',trim(a.employee_fname)) + ' ' + iif(isnull(a.employee_lname),' ',trim(a.employee_lname)) " & _
                                "as [Employee Name], a.gender, format(a.join_date,'Short Date') as [Joining Date]  ,format(a.left_date,'Short Date') as left_date, a.department_id, a.designation_id, " & _
                        "a.grade_id, a.branch_id, a.comp_id, a.shift_groupid,iif(isnumeric(trim(a.employee_code))=True, right(String(49,'0') + a.employee_code,49),trim(a.employee_code)) as row_num " & _
                        "from employees a inner join roster_master b on  (a.category_id=b.category_id and a.shift_groupid=b.shift_grp_id)  where b.id=" & intEmpId.ToString & " and (a.join_date<b.end_date and left_date=cdate('1900-01-01')) and  not exists (select distinct p.employee_id from emp_shift_schedule p where p.employee_id=a.employee_id and p.month_date between cdate(b.start_date) and cdate(b.end_date)  )  order by iif(isnumeric(trim(a.employee_code))=True, right(String(49,'0') + a.employee_code,49),trim(a.employee_code))"

            ElseIf strMasterTag.ToUpper() = "FRMBACKUPFINGRE" Then
                ' FRMBACKUPFINGRE joins each device to branch_master by converting Dev_Location
                ' with clng. A device whose branch row is missing is dropped. The raw Dev_Location
                ' is also returned as Branch_id, and rows are ordered by device name.
                SQL = "select 0 as chk, trim(a.Dev_Id) as Dev_id,trim(a.Dev_Code) as Dev_code,trim(a.Dev_Name) as Dev_Name,trim(a.Dev_SortName) as Dev_SortName,trim(b.name) as Dev_Location,trim(a.Dev_Direction) as Dev_Direction,trim(a.Dev_ConType) as Dev_ConType,trim(a.Dev_Type) as Dev_Type,trim(a.Dev_Ip) as Dev_Ip,trim(a.Dev_PortNum) as Dev_PortNum ,trim(a.Dev_BaudRate) as Dev_BaudRate ,trim(a.Dev_Pwd) as Dev_Pwd ,trim(a.Dev_ComPort) as Dev_ComPort ,trim(a.Dev_LastLogDown) as Dev_LastLogDown ,trim(a.Dev_WorkingStat) as Dev_WorkingStat,Dev_Location as Branch_id,Product,server_ip,UniqueId,dev_sno" & _
                    " from Device_info a inner join branch_master b on clng(a.Dev_Location)=b.id" & _
                    " Order by a.Dev_Name"
            ElseIf strMasterTag.ToUpper = "HOLIDAY_YEAR" Then
                ' HOLIDAY_YEAR lists each year that has at least one holiday, newest first.
                SQL = "select distinct year(a.holiday_date) as holiday_year from holiday_master a order by year(a.holiday_date)  desc"
            ElseIf strMasterTag.ToUpper = "SELECT_USER" Then
                ' SELECT_USER lists logins other than id 1 that have no user_app_permission rows.
                SQL = "select distinct 0 as chk, iif(isnull(a.login_name),' ',a.login_name) as name, iif(isnull(a.id), ' ',a.id) as id from Login_info a where a.id>1 and id not in (select distinct userid from user_app_permission)"
            ElseIf strMasterTag.ToUpper = "SELECT_CATEGORY" Then
                SQL = "select distinct 1 as chk, iif(isnull(a.name), ' ', a.name) as name, iif(isnull(a.id),' ',a.id) as id from category_master_tra a"
            ElseIf strMasterTag.ToUpper = "USERPERMISSION" Then
                ' USERPERMISSION returns each user that holds at least one permission row, once
                ' per user through distinct.
                SQL = "select distinct a.userid,b.login_name from user_app_permission a inner join login_info b on a.userid=b.id"
            ElseIf strMasterTag.ToUpper = "TEMPLATE_MST" Then

                ' TEMPLATE_MST returns every template with its from and to dates formatted as
                ' short dates.
                SQL = "select a.sno, a.id, a.name, format(a.from_date,'Short Date') as from_date, format(a.to_date,'Short Date') as to_date, " & _
                    "a.template_details, a.remarks from Template_Master a"

            ElseIf strMasterTag.ToUpper = "SELECT_MEMO" Then
                SQL = "select 1 as chk, iif(isnull(a.name),' ',a.name) as name, iif(isnull(a.id),' ',a.id) as id from Template_Master a"
            ElseIf strMasterTag.ToUpper = "BULK_UPDATE_EMP_LIST" Then
                ' BULK_UPDATE_EMP_LIST uses left joins throughout, so every employee row appears.
                ' Null ids and a null left_date are replaced by a space, so those columns can come
                ' back as text.
                SQL = "select distinct 1 as chk, iif(isnull(a.employee_code),' ',a.employee_code) as [Employee Code], iif(isnull(a.card_no),' ',a.card_no) as [Card No], iif(isnull(a.employee_fname),' ',a.employee_fname) + ' '+ iif(isnull(a.employee_lname),' ', a.employee_lname) as [Employee Name], iif(isnull(a.father_fname),' ',a.father_fname) + ' ' + iif(isnull(a.father_lname),' ', a.father_lname) as [Father Name], iif(isnull(b.name),' ', b.name) as [Branch], iif(isnull(c.name),' ',c.name) as [Department], iif(isnull(d.name),' ',d.name) as [Designation], iif(isnull(e.name),' ',e.name) as [Grade], format(a.birth_date,'Short Date') as [Birth Date], format(a.join_date,'Short Date') as [Joining Date], a.gender as [Gender], iif(isnull(a.employment_type),' ',a.employment_type) as [Employment Type], " & _
                 "iif(isnull(a.employee_id),' ',a.employee_id) as employee_id, iif(isnull(a.branch_id),' ',a.branch_id) as branch_id, iif(isnull(a.department_id),' ',a.department_id) as department_id, iif(isnull(a.left_date),' ',a.left_date) as [Left Date],iif(isnull(a.comp_id),' ',a.comp_id) as comp_id, iif(isnull(a.designation_id),' ',a.designation_id) as designation_id, iif(isnull(a.grade_id),' ',a.grade_id) as grade_id from (((((employees a left join branch_master b on a.branch_id = b.id) left join emp_common_master c on a.department_id = c.id) left join emp_common_master d on a.designation_id = d.id) left join emp_common_master e on a.grade_id=e.id) left join company_detail f on a.comp_id=f.id)"

            ElseIf strMasterTag.ToUpper = "SELECT_EMPLOYEE_GROUP" Then
                SQL = "select distinct iif(isnull(a.name),' ',a.name) as name, iif(isnull(a.id),' ',a.id) as id from category_master_tra a"
            ElseIf strMasterTag.ToUpper = "SELECT_HOLIDAYGROUP" Then
                ' SELECT_HOLIDAYGROUP groups by name and id to give one row per group, and the
                ' having clause keeps only ids above 0.
                SQL = "select iif(isnull(a.group_name),' ',trim(a.group_name)) as name, iif(isnull(a.id),' ',a.id) as id from holidaygroup_master a group by a.group_name, a.id having a.id>0"
            ElseIf strMasterTag.ToUpper = "CHECK_DATES" Then
                ' CHECK_DATES reads the date columns of the employee whose id is intEmpId.
                SQL = "select employee_code,birth_date ,join_date,confirm_date,resig_date,retire_date,Marriage_Date,left_date  from employees where employee_id = " & intEmpId
            ElseIf strMasterTag.ToUpper = "REPORTGROUPCONFIG" Then
                ' REPORTGROUPCONFIG lists ReportGroupMain rows ordered by name, with name,
                ' shortname and tag_type trimmed.
                SQL = "select id,trim(a.name) as name,trim(a.shortname) as shortname,a.reportconfig_id,a.empconfig_id,a.withdate,trim(a.tag_type) as tag_type from ReportGroupMain a order by a.name"
            ElseIf strMasterTag.ToUpper = "EMAILCONFIQ" Then
                ' EMAILCONFIQ returns every EmailSetup row with its text fields trimmed and a null
                ' host turned into an empty string.
                SQL = "select sno,id,trim(a.sender) as [sender],trim(a.mformat) as [mformat],trim(iif(isnull(a.host),'',a.host)) as [host],trim(a.username) as [username],trim(a.password) as [password],trim(a.fromadress) as fromadress,trim(a.smtp_server) as smtp_server,a.smtp_port,trim(a.is_default) as is_default  from EmailSetup a"
            ElseIf strMasterTag.ToUpper = "SCHEDULER" Then
                ' SCHEDULER shows the type SMSEMAIL as 'SMS & Email' and returns any other type
                ' trimmed.
                SQL = "SELECT distinct id,trim(a.short_name) as short_name ,trim(a.name) as name,iif(trim(a.type)='SMSEMAIL','SMS & Email',trim(a.type)) as type  FROM scheduler_master a"

            ElseIf strMasterTag.ToUpper = "REPORTCONFIGTRA" Then
                SQL = "select distinct report_groupid,name,shortname,weekdayno,tag_type,filterby,leavetype,groupby,attdevice,punchstatus,punchfrom from Report_Group_Tra order by name"
            ElseIf strMasterTag.ToUpper = "REPORTTRANS" Then
                ' REPORTTRANS and REPORTEMPTRANS add a constant chk of 0 to each distinct report
                ' group row.
                SQL = "select distinct report_groupid,name,shortname,0 as chk from Report_Group_Tra order by name"
            ElseIf strMasterTag.ToUpper = "REPORTEMPTRANS" Then
                SQL = "select distinct id,name,shortname,0 as chk from ReportGroupEmpRelation order by name"
            ElseIf strMasterTag.ToUpper = "REPORTGROUPEMP" Then
                ' REPORTGROUPEMP groups by id, name and shortname, giving one row per combination
                ' ordered by name.
                SQL = "select id,name,shortname from ReportGroupEmpRelation group by id,name,shortname  order by name"
            ElseIf strMasterTag.ToUpper = "APP_RULES" Then
                ' APP_RULES returns applied under the name chk and value_data under the name
                ' value, in disp_pos order.
                SQL = "select applied as chk,id,disp_pos,name,value_data as [value] from App_Config order by disp_pos"
            ElseIf strMasterTag.ToUpper = "USERAPPROVER" Then
                ' USERAPPROVER lists logins whose id does not yet appear as emp_userid in
                ' tbl_approvelmaster. The employee join is a left join, so a login without an
                ' employee still appears, with spaces for code and card number.
                SQL = "select a.id,iif(isnull(b.employee_code),' ',trim(b.employee_code)) as  employee_code," & _
                "iif(isnull(b.card_no),' ',trim(b.card_no)) as  card_no," & _
                "iif(isnull(a.login_name),' ',trim(a.login_name))  as login_name," & _
                "(trim(b.employee_fname)  & ' ' & iif(isnull(b.employee_lname),' ',trim(b.employee_lname))) as Employee_Name" & _
                "   from  Login_info a left  join employees b on a.emp_id =b.employee_id" & _
                " where a.id not in (select emp_userid from tbl_approvelmaster) order by a.login_name"
            ElseIf strMasterTag.ToUpper = "APPROVER" Then
                ' APPROVER decodes one-letter codes with Switch. Tag_Type L, o and A become Leave,
                ' On Duty and Attendance; User_Type U and E become User and Employee; Role_Type N
                ' and S become Normal and Super. Any other code yields Null, which trim leaves as
                ' Null.
                SQL = "select A.sno, A.emp_userid,trim(b.login_name) as userName,trim(switch (A.Tag_Type='L','Leave', A.Tag_Type='o','On Duty',A.Tag_Type='A', 'Attendance')) as ApprovelType,trim(switch (A.User_Type='U','User',A.User_Type='E','Employee')) as UserType,trim(switch (A.Role_Type='N','Normal',A.Role_Type='S','Super')) as RoleType from tbl_ApprovelMaster A inner join login_info b on a.emp_userid=b.id "
            ElseIf strMasterTag.ToUpper = "APPROVELMASTER_INFO" Then
                ' APPROVELMASTER_INFO produces the same text as APPROVER.
                SQL = "select A.sno, A.emp_userid,trim(b.login_name) as userName,trim(switch (A.Tag_Type='L','Leave', A.Tag_Type='o','On Duty',A.Tag_Type='A', 'Attendance')) as ApprovelType,trim(switch (A.User_Type='U','User',A.User_Type='E','Employee')) as UserType,trim(switch (A.Role_Type='N','Normal',A.Role_Type='S','Super')) as RoleType from tbl_ApprovelMaster A inner join login_info b on a.emp_userid=b.id "
            ElseIf strMasterTag.ToUpper = "GETEMPINFO" Then
                ' GETEMPINFO composes an exec of spp_Employeeinfo with no arguments.
                SQL = "exec spp_Employeeinfo"
            ElseIf strMasterTag.ToUpper = "SMSCONFIQ" Then
                ' SMSCONFIQ, TEMPLATE and SMSAPI each return their whole configuration table with
                ' no filter.
                SQL = "SELECT [id],[name],[short_name],[process_name],[Template_tag],[Process_tag],[Authentication_tag],[sms_body],[remarks] FROM tbl_SmsSetup"
            ElseIf strMasterTag.ToUpper = "TEMPLATE" Then
                SQL = "select id,trim(name) as name,trim(short_name) as short_name ,trim(Process_name) as Process_name,trim(Template_tag) as Template_tag,Process_tag,trim(mailheader) as  mailheader,trim(remarks) as remarks  from tbl_TemplateConfig"
            ElseIf strMasterTag.ToUpper = "SMSAPI" Then
                SQL = "select id,name,short_name,api,message,remarks from tbl_sms_api"
            ElseIf strMasterTag.ToUpper = "APIGRID" Then
                ' APIGRID returns the tbl_smsapi_tran rows whose mst_id equals intEmpId.
                SQL = "select mst_id,trim(a.field_name) as field_name ,trim(a.field_value) as field_value ,trim(a.is_fixed) as is_fixed,trim(a.tag) as tag from tbl_smsapi_tran a where a.mst_id= " & intEmpId & " "
            ElseIf strMasterTag.ToUpper = "FIELDSAMPLE" Then
                ' FIELDSAMPLE takes top 1 of a wide left-joined employee view with no order by, so
                ' the row is whichever the engine returns first. Hours are built as hours:minutes
                ' from minute counts. For example, 135 minutes gives 135\60 = 2 and 135 Mod 60 =
                ' 15 formatted '00', so '2:15'; 65 minutes gives '1:05'.
                SQL = "select  top 1 a.employee_code as [Employee Code],a.employee_fname+' '+a.employee_lname as [Employee Name]," & _
                    "a.card_no as [Card No],a.father_fname+' '+a.father_lname as [Father Name],a.email as [Email ID]," & _
                    "a.res_address1 as [Address],a.res_mobile_no as [Mobile No],format(a.birth_date,'Short Date') as [Birth Date]," & _
                    "format(a.join_date,'Short Date') as [Joining Date],a.bank_name as [Bank Name],a.bank_account as [Bank A/C No]," & _
                    "b.name as Department,c.name as Designation,d.name as Branch,e.Att_month as [Punch Month],e.In_Time as [In Time],e.Out_Time as [Out Time]," & _
                    "e.In_Time as [Punch Time],e.shift_late_minute as [Late Arrival Minute],e.shift_late_minute as [Early Arrival Minute]," & _
                    "e.early_dep_minute as [Early Departure Minute],e.early_dep_minute as [Late Departure Minute],e.break_minute as" & _
                    " [Break Minute],(iif(isnull(e.Tot_Min),0,e.Tot_min)\60 & ':'  & Format(iif(isnull(e.Tot_Min),0,e.Tot_min) Mod 60,'00')) as [Work Hrs]," & _
                    "f.leave_from as [Leave From],f.leave_till as [Leave To],f.reason as [Leave Reason],f.remarks as [Approver Remarks] ,g.balance as [Balance Leave],g.opening as [Opening Leave]," & _
                    "g.opening-g.balance as [Total Taken],format(e.Att_month,'Short Date') as [Date From],format(e.Att_month,'Short Date') as [Date To],e.remarks as Remarks," & _
                    "format(e.Att_month,'Short Date') as [Attendance Month],h.name as Shift,format(h.shift_start,'Short Time') as [Shift Start]," & _
                    "format(h.shift_end,'Short Time') as [Shift End],(iif(isnull(h.shift_minute),0,h.shift_minute)\60 & ':'  & Format(iif(isnull(h.shift_minute),0,h.shift_minute) Mod 60,'00'))   as [Shift Hrs],i.name as [Work Status]," & _
                    "(iif(isnull(e.ot_minute),0,e.ot_minute)\60 & ':'  & Format(iif(isnull(e.ot_minute),0,e.ot_minute) Mod 60,'00')) as [OT Hrs],j.company_nm as [Company Name],j.addressL1 as [Company Address]," & _
                    "k.tot_absent as [Total Absent],k.tot_present as [Total Present],k.tot_ot as [Total On Duty],k.tot_holiday as [Total Holiday]," & _
                    "k.tot_weeklyoff as [Total Weekly Off],k.tot_leave as [Total Leave],k.tot_att_days as [Total Attendance],e.Att_month as [Salary Month]," & _
                    "l.alw_value as [Total Earning],m.alw_value as [Total Deduction],l.alw_value-m.alw_value as [Net Paid]," & _
                    "p.employee_fname +' '+p.employee_lname as [Leave Approver],q.name as [Leave Type],format(f.leave_from,'Short Month') as [Leave Month] " & _
                    " From ((((((((((((((( employees a left  join emp_common_master b on (a.department_id=b.id and b.tag_type='DEPARTMENT')) " & _
                    " left  join emp_common_master c on (a.designation_id=c.id  and c.tag_type='DESIGNATION'))  left  join branch_master d on a.branch_id=d.id )  " & _
                    "left  join FinalDay_Attendance e on a.employee_id=e.Emp_id ) left  join emp_leave_entry f on a.employee_id =f.employee_id ) " & _
                    "left  join emp_leave g on a.employee_id=g.employee_id )  left  join shift_master h on a.shift_id=h.id )  left  join emp_common_master i" & _
                    " on i.id=e.work_id )  left  join company_detail j on j.id=a.comp_id)  left  join emp_working_tra k on k.employee_id=a.employee_id) " & _
                    " left  join emp_allowance_master l on (a.employee_id=l.employee_id  and l.alw_nature='E' )) " & _
                    " left outer join emp_allowance_master m on (a.employee_id=m.employee_id  and m.alw_nature='D')) " & _
                    " left outer join tbl_team o on o.emp_id=a.employee_id ) " & _
                    " left outer join employees p on o.App_id =p.employee_id ) " & _
                    " left outer join emp_common_master q on (q.id=f.leave_id and q.tag_type='LEAVETYPE')) "
            ElseIf strMasterTag.ToUpper = "CUSTOM_REPORT" Then
                ' CUSTOM_REPORT returns each distinct report_type, with a constant id of 0.
                SQL = "select distinct 0 as id, report_type from tbl_ReportTemplate"
            ElseIf strMasterTag.ToUpper = "REPORTTEMPLATE" Then
                SQL = "select * from tbl_ReportTemplate"
            ElseIf strMasterTag.ToUpper = "LEAVEREP" Then
                SQL = "select  distinct disp_name ,id from emp_common_master where tag_type='leavetype' order by disp_name"
            ElseIf strMasterTag.ToUpper = "TEAM_MEMBER_INFO" Then
                ' TEAM_MEMBER_INFO links each employee to its login through login_info, to
                ' tbl_ApprovelMaster rows with User_Type U, and to tbl_team. All three are left
                ' joins, so a missing link reads 0 or an empty string. An employee with several
                ' tbl_team rows appears once per row. A null is_active reads 1 here, where EMPMST
                ' reads 0.
                SQL = "select  distinct a.employee_id, trim(a.employee_code) as  [Employee_Code],clng(a.card_no) as  Card_No, (trim(a.employee_fname)  & ' ' & iif(isnull(a.employee_lname),' ',trim(a.employee_lname))) as  [Employee_Name], trim(b.name) as  [Branch],trim(c.name) as  [Department], trim(d.name) as  [Designation], trim(f.name)  as [Category],Format(a.join_date,'Short Date') as  [join_date], trim(a.gender) as [Gender], Format(a.left_date,'dd/MM/yyyy') as  [Left_Date],clng(iif(isnull(a.is_active),1,a.is_active)) as is_active,a.comp_id,a.branch_id ,a.department_id ,a.designation_id,a.category_id,iif(ISNULL(g.emp_id),0,g.emp_id)as Aasigned,iif(ISNULL(G.App_id),0,G.App_id)as Approvel_Id ,iif(isnull(g.Tag_Type),'',g.Tag_Type) as Tag_Type,iif(isnull(S.id),0,S.id) as Employee_userId  ,iif(isnull(h.emp_userid),0,h.emp_userid) as emp_userid,iif(isnull(h.Role_Type),'',trim(h.Role_Type)) as Role_Type,iif(isnumeric(trim(a.employee_code))=True, right(String(49,'0') + a.Employee_Code,49),trim(a.employee_code))   as Row_num  From ((((((employees  a  " & _
                          "inner join branch_master   b on   a.branch_id = b.id ) inner join emp_common_master   c on  (a.department_id = c.id and c.tag_type = 'department' ))  inner join emp_common_master   d  on  (a.designation_id = d.id and d.tag_type='designation') )" & _
                          " inner join  category_master_tra   f  on  a.category_id=f.id ) left join login_info S on A.employee_id=S.emp_id )" & _
                          " left join  tbl_ApprovelMaster h on (S.id=h.emp_userid and h.User_Type='U') )" & _
                          " left  join tbl_team G on A.employee_id=g.emp_id  order by   iif(isnumeric(trim(a.employee_code))=True, right(String(49,'0') + a.Employee_Code,49),trim(a.employee_code)) "
            ElseIf strMasterTag.ToUpper = "SELECT_LEAVEGROUP" Then
                ' SELECT_LEAVEGROUP returns leave group ids, trimmed names and start_month as
                ' stored.
                SQL = "select distinct  id,iif(isnull(a.group_name),'',trim(a.group_name)) as  group_name,start_month from leavegroup_master a"
            ElseIf strMasterTag.ToUpper = "MASTER_LOG" Then
                ' MASTER_LOG joins each log header to its field-level change rows and to the login
                ' that made it. A header with no change rows still appears once, with empty Field
                ' and value columns.
                SQL = "select iif(isnull(a.tran_date),'',trim(a.tran_date))  as [Transaction Date],iif(isnull(a.button_name),'',trim(a.button_name))  as [Master Name],iif(isnull(a.tran_type),'',trim(a.tran_type))  as [Action],iif(isnull(b.field_set),'',trim(b.field_set))   as [Field], iif(isnull(b.prev_set_value),'',trim(b.prev_set_value))  as [Previous Value],iif(isnull(b.curr_set_value),'',trim(b.curr_set_value))   as [Current Value],iif(isnull(c.login_name),'',trim(c.login_name))  as [Done By], iif(isnull(a.status),'',trim(a.status)) as [Status] from (( tbl_log_detail a left  join tbl_log_detail_tran b  on a.tran_id = b.tran_id) left  join login_info c on a.[user_id] = c.id)"
            ElseIf strMasterTag.ToUpper = "SELECT_MASTER" Then
                ' SELECT_MASTER adds an 'All' entry to the distinct trimmed button names. UNION
                ' folds the one 'All' row per log row into a single row, and an empty
                ' tbl_log_detail gives no rows at all.
                SQL = "select 'All' as Master from tbl_log_detail union Select distinct trim(button_name) as Master from tbl_log_detail"
            ElseIf strMasterTag.ToUpper = "SELECT_ALL_USERID" Then
                SQL = "select distinct [user_id] as id from tbl_log_detail"
            ElseIf strMasterTag.ToUpper = "LOG_USER" Then
                ' LOG_USER keeps only logins whose id appears in tbl_log_detail, once each through
                ' distinct.
                SQL = "select distinct  iif(isnull(a.login_name),'',trim(a.login_name)) as UserName, a.id from login_info a inner join tbl_log_detail b on a.id = b.[user_id]"
            ElseIf strMasterTag.ToUpper = "SELECT_USERID" Then
                SQL = "select distinct  id from tbl_log_detail"
            ElseIf strMasterTag.ToUpper() = "COUNT_IMPORT" Then
                ' COUNT_IMPORT returns two rows: the non-deleted employee count tagged EMP and the
                ' tmpImport row count tagged IMPORT. The tags differ, so UNION never merges the
                ' two counts, even when they are equal.
                SQL = "select count(*) as cnt, 'EMP' as tag from employees where iif(isnull(deleted)=true,0,deleted)=0 union select count(*), 'IMPORT' from tmpImport"
            ElseIf strMasterTag.ToUpper() = "COUNT_DEVIMPORT" Then
                ' COUNT_DEVIMPORT makes the same comparison against Dev_EmpTmp instead of
                ' tmpImport.
                SQL = "select count(*) as cnt, 'EMP' as tag from employees where iif(isnull(deleted)=true,0,deleted)=0 union select count(*), 'IMPORT' from Dev_EmpTmp"

            ElseIf strMasterTag.ToUpper() = "CATEGORY_PROCESS" Then
                ' CATEGORY_PROCESS lists the ids of employees whose category_id equals intEmpId.
                SQL = "select distinct employee_id from employees where category_id=" & intEmpId & "  "
            ElseIf strMasterTag.ToUpper() = "LEAVEGROUP_PROCESS" Then
                ' LEAVEGROUP_PROCESS reads intEmpId as a leave group id. For each employee in that
                ' group with at least one applied rule, it returns the category id and the day of
                ' month of att_start_date. Grouping by category and employee collapses the rows
                ' repeated across several applied rules.
                SQL = "select b.employee_id,a.id as category_id,max(day(a.att_start_date)) as start_day from ( category_master_tra a inner join employees b on a.id=b.category_id) inner join leavegroup_master_rules c on b.leave_group=c.leave_group where b.leave_group=" & intEmpId & " and c.applied=1 group by a.id,b.employee_id"
            ElseIf strMasterTag.ToUpper() = "EMP_SHIFTID" Then
                ' EMP_SHIFTID returns the shift_id of the employee whose id is intEmpId.
                SQL = "select shift_id from employees where employee_id=" & intEmpId & "  "
            ElseIf strMasterTag.ToUpper() = "POPUP" Then
                ' POPUP reads the Popup_Config row whose id is intEmpId.
                SQL = "select applied,msg_name,value_data from Popup_Config where id=" & intEmpId & " "
            ElseIf strMasterTag.ToUpper = "POPUP_RULES" Then
                ' POPUP_RULES lists all popup settings in disp_pos order, with null applied and
                ' null value_data read as 0.
                SQL = "select id,disp_pos,iif(isnull(applied),0,applied) as chk,msg_name,iif(isnull(value_data),0,value_data) as value_data from Popup_Config order by disp_pos"
            End If
        Catch ex As Exception
            ' Rethrown as a plain Exception built from the caught message and the caught
            ' exception's InnerException. Callers see the message text but not the original
            ' exception type.
            Throw New Exception(ex.Message, ex.InnerException)
        End Try

    End Sub


End Class
