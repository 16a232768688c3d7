Partial Public Class DalCommonMaster
    Inherits DALBase

    ' Numeric employee codes are padded with zeros so that a text sort follows number order;
    ' other codes sort as they are, after the numeric ones.
    Private Const strEmpRowNum As String = "case when isnumeric(a.employee_code)=1 then right(replicate('0',49)+ltrim(rtrim(a.employee_code)),49) else ltrim(rtrim(a.employee_code)) end"

    ''' <summary>
    ''' Returns the table "Master_info" for the list, grid or combo named by strMasterTag.
    ''' intEmpId means what the tag needs: a branch id for EMPMST, an employee id for
    ''' EMPMST_SELECTED, a session, class, roster, template or group id elsewhere; most lists
    ''' ignore it. Users other than 1 see only the companies, branches, departments,
    ''' designations and employee groups user_app_permission grants them.
    ''' </summary>
    Public Function GetMaster_Info(Optional ByVal intEmpId As Integer = 0, Optional ByVal strDbType As String = "SQL") As DataSet
        Try
            Dim ds As New DataSet
            If strDbType.Trim.ToUpper = "SQL" Then
                Dim strTag As String = strMasterTag.ToUpper
                Select Case strTag
                    Case "EMPMST"
                        SQL = "select distinct ltrim(rtrim(a.employee_code)) as [Employee Code], isnull(a.card_no,'') as [Card No], " & _
                            "ltrim(rtrim(isnull(a.employee_fname,''))) + ' ' + ltrim(rtrim(isnull(a.employee_lname,''))) as [Employee Name], " & _
                            "isnull(a.father_fname,'') + ' ' + isnull(a.father_lname,'') as [Father Name], b.name as [Branch], c.name as [Department], " & _
                            "d.name as [Designation], f.name as [Category], convert(varchar(10),a.birth_date,103) as [Birth Date], " & _
                            "convert(varchar(10),a.join_date,103) as [Joining Date], a.gender as [EMP Gender], isnull(a.employment_type,'') as [Employment Type], " & _
                            "convert(varchar(10),isnull(a.left_date,'01/01/1900'),103) as [Left Date], isnull(a.is_active,0) as is_active, a.comp_id, a.employee_id, " & _
                            strEmpRowNum & " as row_num from employees a inner join branch_master b on a.branch_id=b.id " & _
                            "inner join emp_common_master c on a.department_id=c.id and c.tag_type='DEPARTMENT' " & _
                            "inner join emp_common_master d on a.designation_id=d.id and d.tag_type='DESIGNATION' " & _
                            "inner join (select distinct id, name from category_master_tra) f on a.category_id=f.id " & _
                            "where isnull(a.deleted,0)=0 and (@intEmpId=0 or a.branch_id=@intEmpId)" & _
                            UserPermission("company", "a.comp_id", "branch", "a.branch_id", "department", "a.department_id", "designation", "a.designation_id", "CATEGORY", "a.category_id") & _
                            " order by row_num"
                    Case "EMPMST_SELECTED"
                        SQL = "select a.employee_code, a.employee_fname, isnull(a.employee_lname,' ') as employee_lname, isnull(a.father_fname,' ') as father_fname, " & _
                            "isnull(a.father_lname,' ') as father_lname, b.name as [Branch], c.name as [Department], d.name as [Designation], f.name as [Category], " & _
                            "a.birth_date, a.join_date, a.gender, isnull(a.employment_type,' ') as employment_type, e.name as [Grade], a.confirm_date, a.resig_date, " & _
                            "a.left_date, a.retire_date, a.card_no, isnull(a.monther_fname,' ') as monther_fname, isnull(a.monther_lname,' ') as monther_lname, " & _
                            "isnull(a.res_address1,' ') as res_address1, isnull(a.res_address2,' ') as res_address2, isnull(a.res_pincode,' ') as res_pincode, " & _
                            "isnull(a.per_address1,' ') as per_address1, isnull(a.per_address2,' ') as per_address2, isnull(a.per_pincode,' ') as per_pincode, " & _
                            "isnull(a.res_phone_no,' ') as res_phone_no, isnull(a.res_mobile_no,' ') as res_mobile_no, isnull(a.email,' ') as email, " & _
                            "isnull(a.extension_no,' ') as extension_no, isnull(a.physical_status,' ') as physical_status, isnull(a.marital_status,' ') as marital_status, " & _
                            "isnull(m.name,' ') as [Blood Group], isnull(n.name,' ') as [EMP Nationality], isnull(o.name,' ') as [EMP Religion], isnull(p.name,' ') as [Social Status], " & _
                            "isnull(a.machine_no,' ') as machine_no, isnull(a.bank_account,' ') as bank_account, isnull(a.bank_name,' ') as bank_name, " & _
                            "isnull(a.bank_branch_name,' ') as bank_branch_name, isnull(a.code_ifsc,' ') as code_ifsc, isnull(a.reason_resign,' ') as reason_resign, " & _
                            "a.marriage_date, isnull(a.emergency_no,' ') as emergency_no, isnull(a.spouse_fname,' ') as spouse_fname, isnull(a.spouse_lname,' ') as spouse_lname, " & _
                            "isnull(a.passport_no,' ') as passport_no, a.passport_valid_dt, a.drive_licence_date, a.drive_badge_exp_date, " & _
                            "isnull(a.emp_height_cms,0.00) as emp_height_cms, isnull(a.emp_doctorname,' ') as emp_doctorname, isnull(a.emp_identy_mark,' ') as emp_identy_mark, " & _
                            "isnull(a.emp_lwf_number,' ') as emp_lwf_number, isnull(a.total_child,0) as total_child, isnull(a.total_child_studying,0) as total_child_studying, " & _
                            "isnull(a.employeerfidnumber,' ') as employeerfidnumber, isnull(q.school_nm,' ') as [Company Name], isnull(r.name,' ') as [Shift Group], " & _
                            "isnull(s.group_name,' ') as [Holiday Group], isnull(t.group_name,' ') as [Leave Group], isnull(u.name,' ') as [Roster Name], " & _
                            "isnull(v.name,' ') as [Shift Name], isnull(a.birth_Place,' ') as birth_Place, a.is_active, a.employee_id, a.ot_alwd, a.comp_id, a.branch_id, " & _
                            "a.department_id, a.designation_id, a.grade_id, a.category_id, a.res_country_id, a.res_state_id, a.res_city_id, a.per_country_id, " & _
                            "a.per_state_id, a.per_city_id, a.paygroup_id, a.shift_groupid, a.ot_grp_id, a.bonus_grp_id, isnull(a.shift_roasterid,0) as shift_roasterid, " & _
                            "a.shift_id, a.mode_of_payment, isnull(a.autoshift_alwd,'No') as autoshift_alwd, isnull(a.login_name,' ') as login_name, " & _
                            "isnull(a.login_password,' ') as login_password, isnull(a.dev_admin,'USER') as dev_admin, isnull(a.aadhar_no,'') as aadhar_no " & _
                            "from employees a left outer join branch_master b on a.branch_id=b.id " & _
                            "left outer join emp_common_master c on a.department_id=c.id and c.tag_type='DEPARTMENT' " & _
                            "left outer join emp_common_master d on a.designation_id=d.id and d.tag_type='DESIGNATION' " & _
                            "left outer join emp_common_master e on a.grade_id=e.id and e.tag_type='GRADE' " & _
                            "left outer join (select distinct id, name from category_master_tra) f on a.category_id=f.id " & _
                            "left outer join emp_common_master m on a.bloodgroup=m.id and m.tag_type='BLOODGROUP' " & _
                            "left outer join emp_common_master n on a.nationality=n.id and n.tag_type='NATIONALITY' " & _
                            "left outer join emp_common_master o on a.religion=o.id and o.tag_type='RELIGION' " & _
                            "left outer join emp_common_master p on a.Social_Status=p.id and p.tag_type='SOCIALSTATUS' " & _
                            "left outer join school_master q on a.comp_id=q.id " & _
                            "left outer join emp_common_master r on a.shift_groupid=r.id and r.tag_type='SHIFTGROUP' " & _
                            "left outer join (select distinct id, group_name from holidaygroup_master) s on a.holiday_group=s.id " & _
                            "left outer join (select distinct id, group_name from leavegroup_master) t on a.leave_group=t.id " & _
                            "left outer join roster_master u on a.shift_roasterid=u.id left outer join shift_master v on a.shift_id=v.id " & _
                            "where a.employee_id=@intEmpId"
                    Case "ONDUTY_ENTRY"
                        ' One row per employee; the on-duty screen filters them like the employee list.
                        SQL = "select distinct ltrim(rtrim(a.employee_code)) as [Employee Code], isnull(a.card_no,'') as card_no, " & _
                            "ltrim(rtrim(isnull(a.employee_fname,''))) + ' ' + ltrim(rtrim(isnull(a.employee_lname,''))) as [Employee Name], " & _
                            "isnull(a.father_fname,'') + ' ' + isnull(a.father_lname,'') as [Father Name], b.name as [Branch], c.name as [Department], " & _
                            "d.name as [Designation], f.name as [Category], a.gender as [Gender], convert(varchar(10),a.birth_date,103) as [Birth Date], " & _
                            "convert(varchar(10),a.join_date,103) as [Joining Date], " & _
                            "convert(varchar(10),isnull(a.left_date,'01/01/1900'),103) as [Left Date], a.comp_id, a.employee_id, a.leave_group, " & _
                            strEmpRowNum & " as row_num from employees a inner join branch_master b on a.branch_id=b.id " & _
                            "inner join emp_common_master c on a.department_id=c.id and c.tag_type='DEPARTMENT' " & _
                            "inner join emp_common_master d on a.designation_id=d.id and d.tag_type='DESIGNATION' " & _
                            "inner join (select distinct id, name from category_master_tra) f on a.category_id=f.id where isnull(a.deleted,0)=0" & _
                            UserPermission("company", "a.comp_id", "branch", "a.branch_id", "department", "a.department_id", "designation", "a.designation_id", "CATEGORY", "a.category_id") & _
                            " order by row_num"
                    Case "REP_EMP_LIST"
                        SQL = "select distinct 1 as chk, ltrim(rtrim(a.employee_code)) as [Employee Code], isnull(a.card_no,'') as [Card No], " & _
                            "ltrim(rtrim(isnull(a.employee_fname,''))) + ' ' + ltrim(rtrim(isnull(a.employee_lname,''))) as [Employee Name], " & _
                            "isnull(a.father_fname,'') + ' ' + isnull(a.father_lname,'') as [Father Name], convert(varchar(10),a.birth_date,103) as [Birth Date], " & _
                            "convert(varchar(10),a.join_date,103) as [Joining Date], isnull(a.employment_type,'') as [Employment Type], a.employee_id, a.branch_id, " & _
                            "a.department_id, convert(varchar(10),a.left_date,103) as [left date], a.left_date, " & _
                            "a.join_date, a.comp_id, a.shift_groupid, a.shift_id, a.designation_id, a.grade_id, a.category_id, " & _
                            "a.paygroup_id, " & strEmpRowNum & " as row_num from employees a where 1=1" & _
                            UserPermission("branch", "a.branch_id", "department", "a.department_id", "designation", "a.designation_id", "CATEGORY", "a.category_id") & _
                            " order by row_num"
                    Case "EMPLOYEE"
                        ' Employees with today's attendance, for filling e-mail and SMS templates.
                        SQL = "select 0 as chk, " & strEmpRowNum & " as row_num, a.employee_id, a.employee_id as userid, a.employee_code as [Employee Code], " & _
                            "isnull(a.employee_fname,'') + ' ' + isnull(a.employee_lname,'') as [Employee Name], a.card_no as [Card No.], " & _
                            "isnull(a.father_fname,'') + ' ' + isnull(a.father_lname,'') as [Father Name], isnull(a.monther_fname,'') + ' ' + isnull(a.monther_lname,'') as [Mother Name], " & _
                            "c.name as [Department], a.gender as [Gender], convert(varchar(10),a.birth_date,103) as [Birth Date], a.email as [Email], " & _
                            "a.res_mobile_no as [Mobile No], convert(varchar(10),a.join_date,103) as [Joining Date], isnull(a.res_address1,'') + ' ' + isnull(a.res_address2,'') as [Address], " & _
                            "a.bank_name as [Bank Name], a.bank_account as [Bank A/C No], d.name as [Designation], b.name as [Branch], " & _
                            "convert(varchar(10),g.Att_month,103) as [Punch Month], convert(char(5),g.In_Time,108) as [In Time], convert(char(5),g.Out_Time,108) as [Out Time], " & _
                            "convert(char(5),g.In_Time,108) as [Punch Time], g.shift_late_minute as [Late Arrival Minute], g.shift_late_minute as [Early Arrival Minute], " & _
                            "g.early_dep_minute as [Early Departure Minute], g.early_dep_minute as [Late Departure Minute], " & _
                            "cast(isnull(g.Tot_Min,0)/60 as varchar(10)) + ':' + right('0'+cast(isnull(g.Tot_Min,0)%60 as varchar(2)),2) as [Work Hrs], " & _
                            "convert(varchar(10),g.Att_month,103) as [Date From], convert(varchar(10),g.Att_month,103) as [Date To], convert(varchar(10),g.Att_month,103) as [Attendance Month], " & _
                            "h.name as [Shift], convert(char(5),h.shift_start,108) as [Shift Start], convert(char(5),h.shift_end,108) as [Shift End], " & _
                            "cast(isnull(h.shift_minute,0)/60 as varchar(10)) + ':' + right('0'+cast(isnull(h.shift_minute,0)%60 as varchar(2)),2) as [Shift Hrs], " & _
                            "w.name as [Work Status], cast(isnull(g.ot_minute,0)/60 as varchar(10)) + ':' + right('0'+cast(isnull(g.ot_minute,0)%60 as varchar(2)),2) as [OT Hrs], " & _
                            "s.school_nm as [Organization Name], isnull(s.addressL1,'') + ' ' + isnull(s.addressL2,'') as [Organization Address] " & _
                            "from employees a left outer join branch_master b on a.branch_id=b.id " & _
                            "left outer join emp_common_master c on a.department_id=c.id and c.tag_type='DEPARTMENT' " & _
                            "left outer join emp_common_master d on a.designation_id=d.id and d.tag_type='DESIGNATION' " & _
                            "left outer join FinalDay_Attendance g on g.Emp_id=a.employee_id and convert(varchar(10),g.Att_month,103)=convert(varchar(10),getdate(),103) " & _
                            "left outer join shift_master h on a.shift_id=h.id left outer join emp_common_master w on g.work_id=w.id " & _
                            "left outer join school_master s on a.comp_id=s.id " & _
                            "where convert(varchar(10),isnull(a.left_date,'01/01/1900'),103)='01/01/1900'" & _
                            UserPermission("branch", "a.branch_id", "department", "a.department_id") & " order by row_num"
                    Case "EMPINROSTER", "NOTEMPINROSTER"
                        ' intEmpId is a roster id. NOTEMPINROSTER lists the working employees of the
                        ' roster's group and shift group who have no schedule inside its dates.
                        SQL = "select distinct 0 as chk, a.employee_id, ltrim(rtrim(a.employee_code)) as employee_code, a.card_no, " & _
                            "isnull(a.employee_fname,'') + ' ' + isnull(a.employee_lname,'') as [Employee Name], a.gender, " & _
                            "convert(varchar(10),a.join_date,103) as [Joining Date], convert(varchar(10),a.left_date,103) as [Left Date], a.department_id, " & _
                            "a.designation_id, a.grade_id, a.branch_id, a.comp_id, a.shift_groupid, " & strEmpRowNum & " as row_num from employees a "
                        If strTag = "EMPINROSTER" Then
                            SQL = SQL & "inner join emp_shift_schedule b on b.employee_id=a.employee_id and b.roster_id=@intEmpId order by row_num"
                        Else
                            SQL = SQL & "inner join roster_master b on a.category_id=b.category_id and a.shift_groupid=b.shift_grp_id " & _
                                "where b.id=@intEmpId and a.join_date<b.end_date and convert(varchar(10),isnull(a.left_date,'01/01/1900'),103)='01/01/1900' " & _
                                "and not exists (select p.employee_id from emp_shift_schedule p where p.employee_id=a.employee_id " & _
                                "and p.month_date between b.start_date and b.end_date) order by row_num"
                        End If
                    Case "EMP_Q"
                        ' The qualifications of employee intEmpId (frm_EmployeeMaster's Qualification page).
                        SQL = "select isnull(b.name,'') as class_name, a.class_id, isnull(a.college_name,'') as college_name, isnull(a.marks_obtained,0) as marks_obtained, " & _
                            "isnull(a.grade_obtained,'') as grade_obtained, isnull(a.passing_year,'') as passing_year, a.employee_id, a.sno from qualification a " & _
                            "inner join emp_common_master b on a.class_id=b.id and b.tag_type='QUALIFICATION' where a.employee_id=@intEmpId order by a.sno"
                    Case "EMP_E"
                        SQL = "select isnull(previous_company,'') as previous_company, isnull(designation,'') as designation, isnull(total_exp,0) as total_exp, " & _
                            "isnull(annual_salary,0) as annual_salary, isnull(reason_resign,'') as reason_resign, employee_id, sno from experience where employee_id=@intEmpId order by sno"
                    Case "FILL_EMPALW", "FILL_EMPDED"
                        ' Every earning (E) or deduction (D) head of allowance_master at nought for employee intEmpId,
                        ' from the first of the month before this one.
                        SQL = "select dateadd(month, datediff(month, 0, getdate()) - 1, 0) as month_date, @intEmpId as employee_id, a.id as alw_id, " & _
                            "ltrim(rtrim(a.name)) as alw_name, ltrim(rtrim(a.tag_type)) as alw_nature, ltrim(rtrim(isnull(a.calculation_base,''))) as calc_type, " & _
                            "cast(0 as float) as alw_amount, cast(0 as float) as alw_value from allowance_master a " & _
                            "where ltrim(rtrim(a.tag_type))=case @tag_type when 'FILL_EMPALW' then 'E' else 'D' end order by a.disp_pos"
                    Case "CATEGORY_PROCESS"
                        SQL = "select distinct employee_id from employees where category_id=@intEmpId"
                    Case "LEAVEGROUP_PROCESS"
                        SQL = "select b.employee_id, a.id as category_id, max(day(a.att_start_date)) as start_day from category_master_tra a " & _
                            "inner join employees b on a.id=b.category_id inner join leavegroup_master_rules c on b.leave_group=c.leave_group " & _
                            "where b.leave_group=@intEmpId and c.applied=1 group by a.id, b.employee_id"
                    Case "RELEASE"
                        SQL = "select top 1 rel_id, rel_version, rel_date, remarks from release_info order by rel_id desc"
                    Case "ROLE"
                        SQL = "select id, isnull(name,'') as name, isnull(disp_name,'') as disp_name, isnull(remarks,'') as remarks, " & _
                            "'Assign' as assign, 'View' as view_rights from emp_common_master where tag_type='ROLE'"
                    Case "DEPARTMENT", "DESIGNATION", "GRADE", "QUALIFICATION", "BLOODGROUP", "RELIGION", "NATIONALITY", "SOCIALSTATUS", "LEAVETYPE", "LEAVE_APPROVAL", "OCCUPATION"
                        ' Only departments and designations are limited by user_app_permission.
                        SQL = "select a.id, isnull(a.name,'') as name, isnull(a.disp_name,'') as disp_name, isnull(a.remarks,'') as remarks, " & _
                            "a.without_pay, a.is_maternity from emp_common_master a where a.tag_type=@tag_type"
                        If strTag = "DEPARTMENT" Or strTag = "DESIGNATION" Then SQL = SQL & UserPermission(strTag, "a.id")
                        SQL = SQL & " order by a.name"
                    Case "SELECT_DEPARTMENT", "SELECT_DESIGNATION", "SELECT_GRADE", "SELECT_SHIFTGROUP"
                        strTag = strTag.Substring(7)
                        SQL = "select 1 as chk, isnull(a.name,'') as name, a.id, isnull(a.disp_name,'') as disp_name, isnull(a.remarks,'') as remarks " & _
                            "from emp_common_master a where a.tag_type=@tag_type"
                        If strTag = "DEPARTMENT" Or strTag = "DESIGNATION" Then SQL = SQL & UserPermission(strTag, "a.id")
                    Case "LEAVEREP"
                        SQL = "select distinct disp_name, id from emp_common_master where tag_type='LEAVETYPE' order by disp_name"
                    Case "COUNTRY"
                        SQL = "select id, isnull(name,'') as name, isnull(remarks,'') as remarks from country_state_city where tag_type='COUNTRY'"
                    Case "STATE"
                        SQL = "select a.id, isnull(a.name,'') as name, isnull(b.name,'') as country, isnull(a.remarks,'') as remarks " & _
                            "from country_state_city a inner join country_state_city b on a.parent_id=b.id where a.tag_type='STATE'"
                    Case "CITY"
                        SQL = "select a.id, isnull(a.name,'') as name, isnull(a.pin_code,'') as pin_code, isnull(a.std_code,'') as std_code, " & _
                            "isnull(b.name,'') as state, isnull(c.name,'') as country, isnull(a.remarks,'') as remarks from country_state_city a " & _
                            "inner join country_state_city b on a.parent_id=b.id inner join country_state_city c on b.parent_id=c.id where a.tag_type='CITY'"
                    Case "CSC"
                        SQL = "select id, name, tag_type, parent_id from country_state_city"
                    Case "BRANCH", "BRANCH_REP"
                        ' country_id, state_id and city_id carry the names, as the edit screen shows them.
                        SQL = "select 1 as chk, a.id, isnull(a.name,'') as name, isnull(a.branch_phoneno,'') as branch_phoneno, " & _
                            "isnull(a.branch_mobileno,'') as branch_mobileno, isnull(a.branch_email,'') as branch_email, " & _
                            "ltrim(isnull(a.addressL1,'') + ' ' + isnull(a.addressL2,'') + ' ' + isnull(b.name,'') + ' ' + isnull(c.name,'') + ' ' + " & _
                            "isnull(a.pin_code,'') + ' ' + isnull(d.name,'')) as address, isnull(a.remarks,'') as remarks, isnull(a.addressL1,'') as addressL1, " & _
                            "isnull(a.addressL2,'') as addressL2, isnull(d.name,'') as country_id, isnull(c.name,'') as state_id, isnull(b.name,'') as city_id, " & _
                            "isnull(a.pin_code,'') as pin_code, isnull(a.auto_series,'') as auto_series, isnull(a.prefix,'') as prefix, isnull(a.suffix,'') as suffix, " & _
                            "isnull(a.start_no,1) as start_no, a.numeric_width, isnull(a.pad_char,'') as pad_char from branch_master a " & _
                            "left outer join country_state_city b on a.city_id=b.id and b.tag_type='CITY' " & _
                            "left outer join country_state_city c on a.state_id=c.id and c.tag_type='STATE' " & _
                            "left outer join country_state_city d on a.country_id=d.id and d.tag_type='COUNTRY' where 1=1" & _
                            UserPermission("branch", "a.id") & " order by a.name"
                    Case "SELECT_BRANCH"
                        SQL = "select 1 as chk, isnull(a.name,'') as name, a.id from branch_master a where 1=1" & UserPermission("branch", "a.id")
                    Case "SCHOOL", "SELECT_COMPANY"
                        SQL = "select 1 as chk, a.id, a.code, isnull(a.school_nm,'') as school_nm, isnull(a.school_nm,'') as company_nm " & _
                            "from school_master a where 1=1" & UserPermission("company", "a.id")
                    Case "SCHOOLMST"
                        SQL = "select a.id, a.code, a.school_nm, ltrim(isnull(a.addressL1,'') + ' ' + isnull(a.addressL2,'') + ' ' + isnull(e.name,'') + ' ' + " & _
                            "isnull(d.name,'') + ' ' + isnull(a.pin_code,'') + ' ' + isnull(c.name,'')) as address, a.addressL1, a.addressL2, " & _
                            "c.name as country_nm, d.name as state_nm, e.name as city_nm, a.pin_code, a.phone_no, a.email_id, a.website, a.school_tag, " & _
                            "a.establish_date, a.principle_nm, a.board_nm, a.reg_no, a.afl_validity, a.school_category, a.title, a.School_Logo, a.viewtype, " & _
                            "a.Latitude, a.Longitude from school_master a left outer join country_state_city c on a.country_id=c.id " & _
                            "left outer join country_state_city d on a.state_id=d.id left outer join country_state_city e on a.city_id=e.id"
                    Case "SHIFTMASTER"
                        SQL = "select id, isnull(name,'') as name, isnull(disp_name,'') as disp_name, isnull(shift_start,'1900-01-01') as shift_start, " & _
                            "isnull(shift_end,'1900-01-01') as shift_end, isnull(shift_minute,0) as shift_minute, isnull(expected_minute,0) as expected_minute, " & _
                            "isnull(totalbreak_no,0) as totalbreak_no, apply_month, case shift_status when 'N' then 'Night Shift' when 'D' then 'Day Shift' end as shift_status, " & _
                            "isnull(halfday_end,'1900-01-01') as halfday_end, isnull(halfday_minwork,0) as halfday_minwork, isnull(grace_before,0) as grace_before, " & _
                            "isnull(grace_after,0) as grace_after from shift_master where id not in (101,102,103)"
                    Case "SHIFTGROUP"
                        SQL = "select a.id, isnull(a.name,'') as name, isnull(a.disp_name,'') as disp_name, max(b.applicable_month) as applicable_month " & _
                            "from emp_common_master a inner join grp_master_assign b on a.id=b.grp_id where a.tag_type='SHIFTGROUP' group by a.id, a.name, a.disp_name"
                    Case "SHIFTGROUPBYDATE"
                        SQL = "select distinct a.id, isnull(a.name,'') as name, isnull(a.disp_name,'') as disp_name, b.applicable_month from emp_common_master a " & _
                            "inner join grp_master_assign b on a.id=b.grp_id and a.tag_type='SHIFTGROUP' inner join roster_master c on c.shift_grp_id=a.id"
                    Case "SELECT_SHIFT"
                        SQL = "select distinct 1 as chk, isnull(a.name,'') as shift_name, convert(char(5),a.shift_start,108) as shift_start, " & _
                            "convert(char(5),a.shift_end,108) as shift_end, isnull(c.name,'') as shift_group, a.id, isnull(b.grp_id,0) as grp_id from shift_master a " & _
                            "inner join grp_master_assign b on a.id=b.master_id and b.tag_type='SHIFTGROUPDTL' " & _
                            "inner join emp_common_master c on b.grp_id=c.id and c.tag_type='SHIFTGROUP'"
                    Case "ROSTERMASTER"
                        SQL = "select distinct a.id, a.name, b.name as category_name, c.name as shift_grp_name, a.pattern_type, a.start_date, a.end_date, " & _
                            "b.applicable_date, isnull(a.first_weekly_off,'') as first_weekly_off, isnull(a.second_weekly_off,'') as second_weekly_off, " & _
                            "isnull(a.on_days,'') as on_days, isnull(a.days_status,'') as days_status from roster_master a " & _
                            "inner join category_master_tra b on a.category_id=b.id inner join emp_common_master c on c.tag_type='SHIFTGROUP' and c.id=a.shift_grp_id"
                    Case "EMPCATEGORY_COMBO"
                        SQL = "select distinct a.id, a.name, isnull(a.first_weekly_off,'None') as first_weekly_off, isnull(a.second_weekly_off,'') as second_weekly_off, " & _
                            "day(isnull(a.att_start_date,'1900-01-01')) as att_start_date, (select count(distinct att_start_date) from category_master_tra) as date_count " & _
                            "from category_master_tra a where 1=1" & UserPermission("CATEGORY", "a.id")
                    Case "CATEGORY"
                        SQL = "select distinct id, name, isnull(applicable_date,'1900-01-01') as applicable_date, isnull(first_weekly_off,'None') as first_weekly_off, " & _
                            "isnull(second_weekly_off,'None') as second_weekly_off, isnull(remarks,'') as remarks, isnull(att_start_date,'1900-01-01') as att_start_date " & _
                            "from category_master_tra"
                    Case "STUCATEGORY"
                        SQL = "select distinct id, group_name as name, isnull(applicable_date,'1900-01-01') as applicable_date, isnull(first_weekly_off,'None') as first_weekly_off, " & _
                            "isnull(second_weekly_off,'None') as second_weekly_off, isnull(remarks,'') as remarks from studentgroup_master_tra"
                    Case "STUCATEGORY_ID"
                        SQL = "select id, disp_pos, disp_pos as rule_id, isnull(applied,0) as applied, isnull(rule_name,'') as rule_name, isnull(time_value,0) as time_value, " & _
                            "isnull(deduct_value,'') as deduct_value from studentgroup_rules order by disp_pos"
                    Case "FILLSTUGROUP"
                        ' The first table lists the student groups that have no interval yet, the second
                        ' (Master_info1) every student group.
                        SQL = "select distinct id, group_name from studentgroup_master_tra where id not in (select stu_group_id from sms_email_interval); " & _
                            "select distinct id, group_name from studentgroup_master_tra"
                    Case "EMAILSMS"
                        ' sms_email_interval keeps an IN row and an OUT row per student group.
                        SQL = "select min(a.id) as id, a.stu_group_id, isnull(b.group_name,'All') as group_name, " & _
                            "max(case when a.punch_mode='IN' then a.start_time end) as in_start_time, max(case when a.punch_mode='IN' then a.end_time end) as in_end_time, " & _
                            "max(case when a.punch_mode='OUT' then a.start_time end) as out_start_time, max(case when a.punch_mode='OUT' then a.end_time end) as out_end_time, " & _
                            "max(a.punch_interval) as in_interval from sms_email_interval a " & _
                            "left outer join (select distinct id, group_name from studentgroup_master_tra) b on a.stu_group_id=b.id group by a.stu_group_id, b.group_name"
                    Case "LEAVEGROUP"
                        SQL = "select distinct id, group_name, isnull(remarks,'') as remarks, isnull(start_month,'1900-01-01') as start_month, " & _
                            "isnull(year_start_month,'1900-01-01') as year_start_month from leavegroup_master"
                    Case "SELECT_LEAVEGROUP"
                        SQL = "select distinct id, isnull(group_name,'') as group_name, start_month from leavegroup_master"
                    Case "LEAVE_GROUP_ID"
                        SQL = "select distinct 0 as id, a.id as leave_id, 0 as chk, isnull(a.disp_name,'') as leave_type, 0 as total_alwd, 'Yes' as negative_alwd, " & _
                            "'Yes' as carry_forward_alwd, 0 as max_carry_forward, 'Choose' as back_color, 'Choose' as fore_color, '#FFFFFF' as leave_back_color, " & _
                            "'#000000' as leave_fore_color from emp_common_master a where a.tag_type='LEAVETYPE'"
                    Case "HOLIDAYMST"
                        SQL = "select id, isnull(name,'') as name, convert(varchar(10),[date],103) as holiday_date, datename(dw,[date]) as holiday_day, " & _
                            "isnull(category,'') as category, isnull(remarks,'') as remarks, year([date]) as holiday_year from holiday_master order by [date]"
                    Case "HOLIDAY_YEAR"
                        SQL = "select distinct year([date]) as holiday_year from holiday_master order by holiday_year desc"
                    Case "HOLIDAYGROUP"
                        SQL = "select distinct id, isnull(group_name,'') as group_name, isnull(remarks,'') as remarks from holidaygroup_master"
                    Case "COMP_RULES"
                        ' Rule 1 holds the licence and is never offered.
                        SQL = "select 0 as chk, id, disp_pos, isnull(name,'') as name, 'No' as value from company_rules where id>1 order by disp_pos"
                    Case "APP_RULES"
                        SQL = "select applied as chk, id, disp_pos, name, value from App_Config order by disp_pos"
                    Case "POPUP_RULES"
                        SQL = "select id, disp_pos, isnull(applied,0) as chk, msg_name, isnull(value_data,0) as value_data from Popup_Config order by disp_pos"
                    Case "USER"
                        SQL = "select id, login_name, user_password, mobile_no, user_emailid, login_type, permission_id, emp_id, address, remarks, is_active, tag_type " & _
                            "from login_info union select 0, 'Any', '', '', '', '', 0, 0, '', '', 1, '' from login_info"
                    Case "USERPERMISSION"
                        SQL = "select distinct a.userid, b.login_name from user_app_permission a inner join login_info b on a.userid=b.id"
                    Case "APPROVER"
                        SQL = "select a.sno, a.emp_userid, b.login_name as UserName, " & _
                            "case upper(a.Tag_Type) when 'L' then 'Leave' when 'O' then 'On Duty' when 'A' then 'Attendance' end as ApprovelType, " & _
                            "case upper(a.User_Type) when 'U' then 'User' when 'E' then 'Employee' end as UserType, " & _
                            "case upper(a.Role_Type) when 'N' then 'Normal' when 'S' then 'Super' end as RoleType " & _
                            "from tbl_ApprovelMaster a inner join login_info b on a.emp_userid=b.id"
                    Case "EMPMSTT"
                        ' Employees no other login is linked to; intEmpId is the login being edited (0 new).
                        SQL = "select a.employee_id, ltrim(rtrim(a.employee_code)) as Employee_Code, ltrim(rtrim(isnull(a.employee_fname,''))) + ' ' + ltrim(rtrim(isnull(a.employee_lname,''))) as Employee_Name " & _
                            "from employees a where a.employee_id not in (select isnull(emp_id,0) from login_info where id<>@intEmpId) order by a.employee_code"
                    Case "SELECT_USER"
                        ' Logins other than the administrator that hold no allowed masters yet.
                        SQL = "select distinct 0 as chk, login_name as name, id from login_info where id>1 and id not in (select distinct userid from user_app_permission)"
                    Case "USERAPPROVER"
                        ' Logins that are not approvers yet.
                        SQL = "select a.id, isnull(ltrim(rtrim(b.employee_code)),'') as employee_code, isnull(b.card_no,'') as card_no, ltrim(rtrim(a.login_name)) as login_name, " & _
                            "isnull(b.employee_fname,'') + ' ' + isnull(b.employee_lname,'') as Employee_Name from login_info a left join employees b on a.emp_id=b.employee_id " & _
                            "where a.id not in (select emp_userid from tbl_ApprovelMaster) order by a.login_name"
                    Case "TEAM_MEMBER_INFO"
                        ' Live employees with the approver whose team each is in (Approvel_Id, 0 for none).
                        SQL = "select distinct a.employee_id, ltrim(rtrim(a.employee_code)) as Employee_Code, a.card_no as Card_No, " & _
                            "ltrim(rtrim(isnull(a.employee_fname,''))) + ' ' + ltrim(rtrim(isnull(a.employee_lname,''))) as Employee_Name, b.name as Branch, c.name as Department, " & _
                            "d.name as Designation, isnull(g.emp_id,0) as Aasigned, isnull(g.App_id,0) as Approvel_Id, isnull(g.Tag_type,'') as Tag_Type, " & _
                            strEmpRowNum & " as Row_num from employees a left join branch_master b on a.branch_id=b.id " & _
                            "left join emp_common_master c on a.department_id=c.id and c.tag_type='DEPARTMENT' " & _
                            "left join emp_common_master d on a.designation_id=d.id and d.tag_type='DESIGNATION' left join tbl_team g on a.employee_id=g.emp_id " & _
                            "where convert(varchar(10),isnull(a.left_date,'01/01/1900'),103)='01/01/1900'" & UserPermission("branch", "a.branch_id") & " order by Row_num"
                    Case "FRMBACKUPFINGRE"
                        SQL = "select 0 as chk, a.Dev_Id, a.Dev_Code, a.Dev_Name, a.Dev_SortName, b.name as Dev_Location, a.Dev_Direction, a.Dev_ConType, a.Dev_Type, " & _
                            "a.Dev_Ip, a.Dev_PortNum, a.Dev_BaudRate, a.Dev_Pwd, a.Dev_ComPort, a.Dev_LastLogDown, a.Dev_WorkingStat, a.Dev_Location as Branch_id, " & _
                            "a.Product, a.server_ip, a.UniqueId, a.dev_sno from Device_info a inner join branch_master b on a.Dev_Location=b.id order by a.Dev_Name"
                    Case "SELECT_DEVICE"
                        ' As GetMasterById gives it: an "All" row (id 0) first, then each terminal by its id.
                        SQL = "select 'All' as dev_name, 0 as dev_id union select isnull(dev_name,'') as dev_name, isnull(dev_id,0) as dev_id from Device_info order by dev_id"
                    Case "SELECT_DEV"
                        SQL = "select 1 as chk, dev_code as dev_id, dev_name, Dev_Location as dev_Location from Device_info order by dev_name"
                    Case "SELECT_DEV_LOC"
                        SQL = "select dev_name as name, dev_code as id from Device_info order by dev_name"
                    Case "PRINT_OPTION"
                        ' The names are the columns of View_Employees that MySP_EmployeeInfoList shows.
                        SQL = "select 0 as chk, 'Employee Code' as field_name, 1 as disp_pos union select 0, 'Employee Name', 2 union select 0, 'Father Name', 3 " & _
                            "union select 0, 'Branch', 4 union select 0, 'Department', 5 union select 0, 'Designation', 6 union select 0, 'Category', 7 " & _
                            "union select 0, 'Birth Date', 8 union select 0, 'Joining Date', 9 union select 0, 'Emp Gender', 10 union select 0, 'Employment Type', 11 " & _
                            "union select 0, 'Grade', 12 union select 0, 'Card No', 17 union select 0, 'Mother Name', 18 union select 0, 'Residencial Address', 19 " & _
                            "union select 0, 'Permanent Address', 20 union select 0, 'Phone No', 21 union select 0, 'Mobile No', 22 union select 0, 'Email ID', 23 " & _
                            "union select 0, 'Extension No', 24 union select 0, 'Marital Status', 26 union select 0, 'Blood Group', 27 union select 0, 'Machine No', 31 " & _
                            "union select 0, 'Bank A/C No', 32 union select 0, 'Bank Name', 33 union select 0, 'Branch Name', 34 union select 0, 'IFSC Code', 35 " & _
                            "union select 0, 'Emergency No', 38 union select 0, 'Spouse Name', 39 union select 0, 'Shift Name', 46 order by disp_pos"
                    Case "PRINTOPTION"
                        SQL = "select 0 as chk, 'Card No' as field_name, 1 as disp_pos union select 0, 'Admission No', 2 union select 0, 'Enrollment No', 3 " & _
                            "union select 0, 'Student Name', 4 union select 0, 'Class', 5 union select 0, 'Section', 6 union select 0, 'Father Name', 7 " & _
                            "union select 0, 'Mother Name', 8 union select 0, 'Gender', 9 union select 0, 'Birth Date', 10 union select 0, 'Admission Date', 11 " & _
                            "union select 0, 'Branch', 12 union select 0, 'Blood Group', 13 union select 0, 'Religion', 14 union select 0, 'Nationality', 15 " & _
                            "union select 0, 'Social Status', 16 order by disp_pos"
                    Case "TEMPLATE_MST"
                        SQL = "select sno, id, name, convert(varchar(10),from_date,103) as from_date, convert(varchar(10),to_date,103) as to_date, template_details, remarks " & _
                            "from Template_Master"
                    Case "EMP_TEMPLATE", "STU_TEMPLATE", "EMP_EMAIL", "EMP_SMS", "STU_EMAIL", "STU_SMS"
                        ' tbl_TemplateConfig.type tells employee templates from student ones, Process_tag
                        ' e-mail from SMS.
                        SQL = "select id, isnull(name,'') as name, isnull(short_name,'') as short_name, Process_name, Template_tag, Process_tag, mailheader, " & _
                            "isnull(remarks,'') as remarks from tbl_TemplateConfig where type=@type"
                        If strTag.EndsWith("_EMAIL") Then SQL = SQL & " and Process_tag='Email'"
                        If strTag.EndsWith("_SMS") Then SQL = SQL & " and Process_tag='SMS'"
                    Case "MAIL_HEADER"
                        SQL = "select id, name, mailheader from tbl_TemplateConfig where id=@intEmpId"
                    Case "EMAILCONFIQ", "EMAIL_SETUP"
                        ' EMAIL_SETUP takes the default account first.
                        SQL = "select sno, id, sender, mformat, isnull(host,'') as host, username, password, fromAdress, smtp_server, smtp_port, is_default " & _
                            "from EmailSetup order by case when is_default='Yes' then 0 else 1 end, id"
                    Case "SMSAPI"
                        SQL = "select id, name, short_name, api, message, remarks from tbl_sms_api"
                    Case "APIGRID"
                        SQL = "select mst_id, field_name, field_value, is_fixed, tag from tbl_smsapi_tran where mst_id=@intEmpId order by sno"
                    Case "REPORTTEMPLATE"
                        SQL = "select sno, template_id, Name, SortName, Report_type, Remarks, Header, Subheader from tbl_ReportTemplate"
                    Case "REPORTGROUPCONFIG"
                        SQL = "select id, name, shortname, reportconfig_id, empconfig_id, withdate, tag_type from ReportGroupMain order by name"
                    Case "REPORTCONFIGTRA"
                        SQL = "select distinct report_groupid, name, shortname, weekdayno, tag_type, filterby, leavetype, groupby, attdevice, punchstatus, punchfrom " & _
                            "from Report_Group_Tra order by name"
                    Case "REPORTGROUPEMP_ID"
                        SQL = "select emp_id from ReportGroupEmpRelation where id=@intEmpId"
                    Case "REPORTGROUPEMP"
                        SQL = "select id, name, shortname from ReportGroupEmpRelation group by id, name, shortname order by name"
                    Case "SCHEDULER"
                        SQL = "select distinct id, short_name, name, case when type='SMSEMAIL' then 'SMS & Email' else type end as type from scheduler_master"
                    Case "SESSIONMASTER", "SESSION_MST", "DEFAULT_SESSION"
                        ' The default session comes first; DEFAULT_SESSION returns only that one.
                        SQL = "select id, session_name, start_date, end_date, total_duration, max_duration, remarks, is_default from session_master"
                        If strTag = "DEFAULT_SESSION" Then SQL = SQL & " where is_default=1"
                        SQL = SQL & " order by is_default desc, start_date desc"
                    Case "CLASS_MST"
                        SQL = "select id, class_name, disp_name, section_name, tot_student, min_age, duration_type, total_duration, room_no, seniority, order_no, " & _
                            "parent_id from class_master where parent_id in (0,-1) order by seniority"
                    Case "CLASS"
                        ' The classes a student is put in (the student list finds a section by the
                        ' student's class id): a class's sections, or the class, year or semester
                        ' itself where it has none, each named with what it lies in ("I A").
                        SQL = "select c.id, " & StudentClassName() & " as class_name, c.disp_name, c.section_name, c.parent_id from class_master c " & _
                            "left outer join class_master p on c.parent_id=p.id and c.parent_id>0 " & _
                            "where not exists (select 1 from class_master k where k.parent_id=c.id) order by c.seniority, c.parent_id, c.order_no"
                    Case "GET_SEMYEAR", "GET_SECTION"
                        ' The periods of a class, or the sections of a period: the rows under intEmpId.
                        SQL = "select id, class_name, disp_name, section_name, tot_student, min_age, duration_type, total_duration, room_no, order_no, " & _
                            "parent_id, seniority from class_master where parent_id=@intEmpId order by order_no"
                    Case "CLASSSECTION"
                        ' The sections of one class; "All" classes (0) have none, so the list offers "All".
                        SQL = "select id, isnull(section_name,disp_name) as Name, parent_id from class_master " & _
                            "where @intEmpId>0 and parent_id=@intEmpId order by order_no"
                    Case "CLASS_FOR_SESSION", "CLASS_FORSTUDENTLISTFORM"
                        ' With no session given, the classes of the default session.
                        SQL = "select distinct a.id, a.class_name, a.class_name as [Class Name] from class_master a " & _
                            "inner join session_master_tra b on a.id=b.class_id inner join session_master c on b.session_id=c.id " & _
                            "where (@intEmpId=0 and c.is_default=1) or b.session_id=@intEmpId"
                    Case "SUBJECTMST", "SELECT_SUBJECT", "SUBJECTS_COMBO", "BATCH_SUB"
                        SQL = "select 0 as chk, id, sub_name, disp_name, sub_type, remarks, sub_name as name, chkdes as IsDiscriptiveAllow from subject_master order by sub_name"
                        If strTag = "SELECT_SUBJECT" Then SQL = SQL.Replace("0 as chk", "1 as chk")
                    Case "BATCHMST", "SELECT_BATCH"
                        SQL = "select 1 as chk, id, batch_code as Batch_Code, batch_name as Batch_Name, start_date, end_date, start_time, end_time, remarks, " & _
                            "IsActive, IsSmsRequired from batch_master"
                        If strTag = "SELECT_BATCH" Then SQL = SQL & " where IsActive=1"
                    Case "STUDENTMST", "REP_STU_LIST"
                        ' intEmpId is a session id; 0 lists every session's students.
                        SQL = "select 1 as chk, a.student_id, a.admin_no as [Admission No], a.Card_no as [Card No], a.enroll_no as [Enrollment No], " & _
                            "isnull(a.stu_Fname,'') + ' ' + isnull(a.stu_Lname,'') as [Student Name], isnull(p.class_name,c.class_name) as [Class], c.id as Id, " & _
                            "c.disp_name as [Class Name], c.section_name as [Section], a.father_name as [Father Name], a.mother_name as [Mother Name], a.gender as [Gender], " & _
                            "convert(varchar(10),a.birth_date,103) as [Birth Date], convert(varchar(10),a.admin_date,103) as [Admission Date], " & _
                            "convert(varchar(10),isnull(a.left_date,'01/01/1900'),103) as [Left Date], s.code as [School Code], s.school_nm as [School], b.name as [Branch], " & _
                            "'' as [Department], 0 as Department_Id, ss.name as [Social Status], a.blood_group as [Blood Group], n.name as [Nationality], " & _
                            "'' as [School Status], r.name as [Religion], '' as [Medium], a.class_id as Class_Id, a.branch_id as Branch_Id, a.school_id as School_Id, " & _
                            "a.stu_group_id as stu_Group_Id, a.session_id, '' as Sibling, '' as FeeStatus, isnull(a.struck_off,'N') as struck_off, a.struck_remarks, " & _
                            "a.Sms_alert as sms_alert, a.Email_Alert as email_alert from student_master a " & _
                            "left outer join class_master c on a.class_id=c.id left outer join class_master p on c.parent_id=p.id and c.parent_id>0 " & _
                            "left outer join school_master s on a.school_id=s.id left outer join branch_master b on a.branch_id=b.id " & _
                            "left outer join emp_common_master ss on a.social_status=ss.id and ss.tag_type='SOCIALSTATUS' " & _
                            "left outer join emp_common_master n on a.nationality=n.id and n.tag_type='NATIONALITY' " & _
                            "left outer join emp_common_master r on a.religion=r.id and r.tag_type='RELIGION' " & _
                            "where isnull(a.Is_delete,'N')<>'Y' and (@intEmpId=0 or a.session_id=@intEmpId) order by a.admin_no"
                        ' The report callers filter their list on these two dates as dates.
                        If strTag = "REP_STU_LIST" Then SQL = SQL.Replace("convert(varchar(10),a.admin_date,103) as [Admission Date]", "a.admin_date as [Admission Date]") _
                            .Replace("convert(varchar(10),isnull(a.left_date,'01/01/1900'),103) as [Left Date]", "isnull(a.left_date,'01/01/1900') as [Left Date]")
                    Case "STUDENT"
                        ' Students of a session with today's attendance, for e-mail and SMS templates.
                        SQL = "select 0 as chk, a.student_id as id, a.student_id as userid, a.admin_no as row_num, a.admin_no as [Admission Code], a.Card_no as [Card No.], " & _
                            "a.enroll_no as [Enrollment No], isnull(a.stu_Fname,'') + ' ' + isnull(a.stu_Lname,'') as [Student Name], c.section_name as [Section], " & _
                            "c.disp_name as [Class Name], isnull(p.class_name,c.class_name) as [Class], a.father_name as [Father Name], a.mother_name as [Mother Name], " & _
                            "a.gender as [Gender], convert(varchar(10),a.birth_date,103) as [Birth Date], convert(varchar(10),isnull(a.left_date,'01/01/1900'),103) as [Left Date], " & _
                            "convert(varchar(10),getdate(),103) as [Date], s.code as [School Code], s.school_nm as [Organization Name], b.name as [Branch], " & _
                            "'' as [Department], 0 as Department_id, ss.name as [Social Status], a.blood_group as [Blood Group], n.name as [Nationality], '' as [Medium], " & _
                            "r.name as [Religion], a.class_id as Class_Id, c.id as section_id, a.class_id, a.branch_id as Branch_id, a.school_id as School_id, a.stu_group_id, " & _
                            "'' as sibling, f.f_email as [Email], f.f_mobile as [Mobile No], " & _
                            "case when isnull(a.struck_off,'N')='Y' then 'Struck off' when convert(varchar(10),isnull(a.left_date,'01/01/1900'),103)<>'01/01/1900' then 'Left' else 'Live' end as [Status], " & _
                            "convert(char(5),t.In_Time,108) as [In Time], convert(char(5),t.Out_Time,108) as [Out Time], " & _
                            "case when t.stu_id is null then 'Absent' when isnull(t.shift_late_minute,0)>0 then 'Late Arrival' else 'Present' end as WorkStatus " & _
                            "from student_master a left outer join class_master c on a.class_id=c.id left outer join class_master p on c.parent_id=p.id and c.parent_id>0 " & _
                            "left outer join school_master s on a.school_id=s.id left outer join branch_master b on a.branch_id=b.id " & _
                            "left outer join emp_common_master ss on a.social_status=ss.id and ss.tag_type='SOCIALSTATUS' " & _
                            "left outer join emp_common_master n on a.nationality=n.id and n.tag_type='NATIONALITY' " & _
                            "left outer join emp_common_master r on a.religion=r.id and r.tag_type='RELIGION' " & _
                            "left outer join parent_detail f on a.student_id=f.student_id " & _
                            "left outer join Student_Attendance t on t.stu_id=a.student_id and convert(varchar(10),t.Att_month,103)=convert(varchar(10),getdate(),103) " & _
                            "where isnull(a.Is_delete,'N')<>'Y' and (@intEmpId=0 or a.session_id=@intEmpId) order by a.admin_no"
                    Case "STUDENTMST_SELECTED"
                        ' One student's record as frmStudentMaster shows it, with names for the ids its combos list.
                        SQL = "select a.student_id, isnull(a.admin_no,'') as admin_no, isnull(a.Card_no,'') as card_no, isnull(a.enroll_no,'') as enroll_no, " & _
                            "isnull(b.name,'') as Branch, isnull(se.session_name,'') as session_name, " & StudentClassName() & " as class_name, " & _
                            "isnull(a.stu_Fname,'') as stu_Fname, isnull(a.stu_Lname,'') as stu_Lname, isnull(a.father_name,'') as Father_Name, " & _
                            "isnull(a.mother_name,'') as Mother_Name, isnull(a.guardian_name,'') as Guardian_name, r.name as Religion, ss.name as Socialstatus, " & _
                            "n.name as nationality, bg.name as BloodGroup, isnull(a.gender,'') as gender, isnull(a.birth_date,'01/01/1900') as birth_date, " & _
                            "isnull(s.school_nm,'') as school, isnull(a.admin_date,'01/01/1900') as Admin_date, " & _
                            "isnull(a.left_date,'01/01/1900') as Left_date, a.physical_status as Physical_status, isnull(a.stu_aadhar_no,'') as Stu_aadhar_no, " & _
                            "a.emergency_contact_name, a.emergency_ph, a.emergency_mobile, g.group_name as studentGroup, sh.name as shift, h.group_name as holidays, " & _
                            "sg.name as shiftgroup, a.live_with, a.birth_place as Birth_place, a.family_name as Family_name, a.nickname, isnull(a.Sms_alert,'N') as sms_alert, " & _
                            "isnull(a.Email_Alert,'N') as email_alert, a.struck_remarks, a.struck_off, a.Registration_no, a.class_id, a.session_id, a.branch_id, a.school_id " & _
                            "from student_master a left outer join branch_master b on a.branch_id=b.id left outer join session_master se on a.session_id=se.id " & _
                            "left outer join class_master c on a.class_id=c.id left outer join class_master p on c.parent_id=p.id and c.parent_id>0 " & _
                            "left outer join school_master s on a.school_id=s.id " & _
                            "left outer join emp_common_master r on a.religion=r.id and r.tag_type='RELIGION' " & _
                            "left outer join emp_common_master ss on a.social_status=ss.id and ss.tag_type='SOCIALSTATUS' " & _
                            "left outer join emp_common_master n on a.nationality=n.id and n.tag_type='NATIONALITY' " & _
                            "left outer join emp_common_master bg on a.blood_group=cast(bg.id as nvarchar(20)) and bg.tag_type='BLOODGROUP' " & _
                            "left outer join (select distinct id, group_name from studentgroup_master_tra) g on a.stu_group_id=g.id " & _
                            "left outer join shift_master sh on a.shift_id=sh.id left outer join emp_common_master sg on a.shift_groupid=sg.id and sg.tag_type='SHIFTGROUP' " & _
                            "left outer join (select distinct id, group_name from holidaygroup_master) h on a.holiday_groupid=h.id where a.student_id=@intEmpId"
                    Case "PARENT_DETAIL"
                        ' The student's parents as frmStudentMaster shows them: names for the ids its combos list.
                        SQL = "select a.student_id, " & ParentColumns("f") & ", " & ParentColumns("m") & ", " & ParentColumns("g") & " from parent_detail a " & _
                            ParentJoins("f") & ParentJoins("m") & ParentJoins("g") & "where a.student_id=@intEmpId"
                    Case "EMP_STU_ATT_COUNT"
                        SQL = "exec SP_EMP_STU_ATT_COUNT"
                    Case "EMP_STU_SMS_EMAIL_COUNT"
                        SQL = "exec SP_EMP_STU_SMS_EMAIL_COUNT"
                    Case "FILL_GRAPH"
                        ' intEmpId picks the chart: 1 today's attendance, 2 today's attendance by status,
                        ' 3 live and left employees. Column 0 labels the rows, the others are the series.
                        If intEmpId = 3 Then
                            SQL = "select 'Left Employee' as ObjName, count(employee_id) as Employee from employees where convert(varchar(10),left_date,103)<>'01/01/1900' " & _
                                "union select 'Live Employee', count(employee_id) from employees where convert(varchar(10),left_date,103)='01/01/1900'"
                        Else
                            SQL = "select distinct Emp_id into #EmpPunch from Tran_DeviceAttRec where convert(varchar(10),Att_PunchRecDate,103)=convert(varchar(10),getdate(),103) and tag_type='EMPLOYEE'; " & _
                                "select distinct Emp_id as stu_id into #StuPunch from Tran_DeviceAttRec where convert(varchar(10),Att_PunchRecDate,103)=convert(varchar(10),getdate(),103) and tag_type='STUDENT'; " & _
                                "select distinct employee_id, leave_id into #LeaveOD from emp_leave_entry where is_approved='A' " & _
                                "and leave_from<=cast(convert(varchar(10),getdate(),101) as datetime) and leave_till>=cast(convert(varchar(10),getdate(),101) as datetime); " & _
                                "create table #work_status (ObjName varchar(20), Student int, Employee int); " & _
                                "insert into #work_status select 'Absent', (select count(student_id) from student_master where convert(varchar(10),left_date,103)='01/01/1900' and student_id not in (select stu_id from #StuPunch)), " & _
                                "(select count(employee_id) from employees where convert(varchar(10),left_date,103)='01/01/1900' and employee_id not in (select Emp_id from #EmpPunch)); " & _
                                "insert into #work_status select 'Present', (select count(a.student_id) from student_master a inner join #StuPunch b on a.student_id=b.stu_id where convert(varchar(10),a.left_date,103)='01/01/1900'), " & _
                                "(select count(a.employee_id) from employees a inner join #EmpPunch b on a.employee_id=b.Emp_id where convert(varchar(10),a.left_date,103)='01/01/1900'); "
                            If intEmpId = 2 Then
                                SQL = SQL & "insert into #work_status select 'Leave', (select count(a.student_id) from student_master a inner join Student_Attendance b on a.student_id=b.stu_id " & _
                                    "inner join emp_common_master c on b.work_id=c.id and c.tag_type='LEAVETYPE' where convert(varchar(10),b.Att_month,103)=convert(varchar(10),getdate(),103)), " & _
                                    "(select count(distinct employee_id) from #LeaveOD where leave_id<>1006); " & _
                                    "insert into #work_status select 'On Duty', (select count(a.student_id) from student_master a inner join Student_Attendance b on a.student_id=b.stu_id " & _
                                    "where b.work_id=1006 and convert(varchar(10),b.Att_month,103)=convert(varchar(10),getdate(),103)), (select count(distinct employee_id) from #LeaveOD where leave_id=1006); " & _
                                    "insert into #work_status select 'WOH', (select count(a.student_id) from student_master a inner join Student_Attendance b on a.student_id=b.stu_id " & _
                                    "where b.work_id in (1001,1002,1003) and convert(varchar(10),b.Att_month,103)=convert(varchar(10),getdate(),103)), " & _
                                    "(select count(distinct a.employee_id) from employees a inner join FinalDay_Attendance b on a.employee_id=b.Emp_id " & _
                                    "where b.work_id in (1001,1002,1003) and convert(varchar(10),b.Att_month,103)=convert(varchar(10),getdate(),103)); "
                            End If
                            SQL = SQL & "select ObjName, Student, Employee from #work_status"
                        End If
                End Select
                InitializeCommand(strDbType)
                AddParameter("@intEmpId", SqlDbType.Int, 32, intEmpId)
                AddParameter("@intCurrent_User", SqlDbType.Int, 32, intCurrent_User)
                AddParameter("@tag_type", SqlDbType.NVarChar, 20, strTag)
                AddParameter("@type", SqlDbType.NVarChar, 40, If(strTag.StartsWith("STU"), "STUDENT", "EMPLOYEE"))
            Else
                ACCESS_Get_Master_info_Qry(intEmpId)
            End If
            FillDataSet(ds, "Master_info", strDbType)
            Return ds
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    ''' <summary>
    ''' The name frmStudentMaster gives the class row c (its parent row p joined where c.parent_id&gt;0):
    ''' the class name, then the year or semester and the section it stands for ("I A",
    ''' "Diploma DIP-Year1 A").
    ''' </summary>
    Private Shared Function StudentClassName() As String
        Return "rtrim(isnull(c.class_name,'')) + case when isnull(c.section_name,'')<>'' then " & _
            "case when p.parent_id>0 then ' ' + rtrim(p.disp_name) else '' end + ' ' + rtrim(c.section_name) " & _
            "when c.parent_id>0 then ' ' + rtrim(c.disp_name) else '' end"
    End Function

    ''' <summary>The PARENT_DETAIL columns of one parent (prefix f, m or g), texts never null.</summary>
    Private Shared Function ParentColumns(ByVal p As String) As String
        Dim strCols As String = ""
        For Each strName As String In {"qualification", "occupation", "department", "desigination", "country", "state", "city"}
            strCols = strCols & "isnull(" & p & strName & ".name,'') as " & p & "_" & strName & ", "
        Next
        For Each strName As String In {"address", "pincode", "phone", "mobile", "email", "marital_status"}
            strCols = strCols & "isnull(a." & p & "_" & strName & ",'') as " & p & "_" & strName & ", "
        Next
        Return strCols & "isnull(a." & p & "_income,0) as " & p & "_income"
    End Function

    Private Shared Function ParentJoins(ByVal p As String) As String
        Dim strJoins As String = ""
        For Each strTag As String() In {New String() {"qualification", "QUALIFICATION"}, New String() {"occupation", "OCCUPATION"}, New String() {"department", "DEPARTMENT"}, New String() {"desigination", "DESIGNATION"}}
            strJoins = strJoins & "left outer join emp_common_master " & p & strTag(0) & " on a." & p & "_" & strTag(0) & "=" & p & strTag(0) & ".id and " & p & strTag(0) & ".tag_type='" & strTag(1) & "' "
        Next
        For Each strName As String In {"country", "state", "city"}
            strJoins = strJoins & "left outer join country_state_city " & p & strName & " on a." & p & "_" & strName & "=" & p & strName & ".id "
        Next
        Return strJoins
    End Function

    ''' <summary>
    ''' For users other than 1: one "and exists" test per pair of master_tag and column, so a row
    ''' is kept only when user_app_permission grants every one of them.
    ''' </summary>
    Private Function UserPermission(ByVal ParamArray TagColumn() As String) As String
        Dim strWhere As String = ""
        If intCurrent_User = 1 Then Return strWhere
        For i As Integer = 0 To TagColumn.Length - 2 Step 2
            strWhere = strWhere & " and exists (select 1 from user_app_permission u where u.userid=@intCurrent_User and u.master_tag='" & _
                TagColumn(i) & "' and u.master_id=" & TagColumn(i + 1) & ")"
        Next
        Return strWhere
    End Function

End Class
