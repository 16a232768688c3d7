' Builds OleDb insert commands that add one master or transaction record, with the target table
' chosen by the shared strMasterTag value. Every value is read from the first row of the
' Master_info table in the DataSet passed in. Each branch first assigns the shared SQL text, then
' calls InitializeCommand with the database type, then adds one parameter per placeholder in
' placeholder order. Most branches leave a single command prepared. The leave-entry branch instead
' queues two commands in arrQuery: an insert followed by a balance update. Any failure is rethrown
' as a plain Exception that carries the same message.
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports Oracle.DataAccess.Types

Partial Public Class DalCommonMaster : Inherits DALBase

#Region "Common Master update"
    ''' <summary>
    ''' Picks a branch by comparing strMasterTag in upper case against fixed tag names, so "empmst"
    ''' and "EmpMst" both reach the employee insert. A tag that matches no branch leaves SQL and the
    ''' command untouched and returns without error. strDbtype is never inspected here; it is only
    ''' handed to InitializeCommand. Every value comes from Master.Tables("Master_info").Rows(0),
    ''' and any other rows are ignored. An empty table fails on Rows(0), a table name the DataSet
    ''' lacks yields Nothing and fails on .Rows, and a missing column fails when its name is looked
    ''' up. All of these failures land in the Catch at the end.
    ''' </summary>
    Private Sub AddMaster_Access(ByVal Master As DataSet, ByVal strDbtype As String)
        Try
            ' strMasterTag is upper-cased again for every ElseIf test, not once. If it is Nothing,
            ' the first ToUpper raises NullReferenceException, and the Catch below rewraps that
            ' error.
            If strMasterTag.ToUpper = "EMPMST" Then
                ' OleDb binds parameters by position, so the Nth AddParameter call fills the Nth
                ' placeholder whatever name either one carries. The column list, the values list
                ' and the calls below must therefore stay in the same order. Three values near the
                ' end are literals rather than placeholders: every new employee is written with
                ' deleted=0, del_time='1900-01-01' and del_by=0. No parameter is added for those
                ' three, so @aadhar_no follows @autoshift_alwd directly in the call list.
                SQL = "INSERT INTO employees (employee_id,employee_code,employee_fname,employee_lname " _
                 & ",gender,comp_id,branch_id,department_id,designation_id,grade_id,category_id,birth_date,join_date,confirm_date,resig_date,left_date  " _
                 & ",retire_date  ,birth_Place ,card_no ,EmployeeRFIDNumber  ,employment_type ,EmployeeDevicePassword,EmployeeDeviceGroup,father_fname " _
                 & ",father_lname,monther_fname ,monther_lname ,res_address1,res_address2,res_country_id,res_state_id,res_city_id, res_pincode" _
                 & ",per_address1,per_address2,per_country_id,per_state_id ,per_city_id ,per_pincode ,res_phone_no,res_mobile_no,email" _
                 & ",bloodgroup,physical_status,extension_no,login_name,login_password,holiday_group ,leave_group,paygroup_id" _
                 & ",shift_groupid,ot_alwd,ot_grp_id,bonus_alwd,bonus_grp_id,shift_roasterid,marital_status,nationality,religion,Social_Status" _
                 & ",machine_no,bank_account,bank_name,bank_branch_name,code_ifsc,reason_resign,pf_alwd,pf_no,esi_alwd,esi_no,Marriage_Date,Emergency_No" _
                 & ",spouse_fname,spouse_Lname,passport_no,passport_valid_dt,drive_licence_no, drive_licence_date,drive_badge_Number ,drive_badge_exp_date " _
                 & " ,Election_card_number ,Emp_Height_cms ,Emp_identy_mark ,Emp_DoctorName,Emp_lwf_number,Total_child" _
                 & " ,Total_child_studying,shift_id,mode_of_payment,autoshift_alwd,deleted,del_time,del_by,aadhar_no)" _
                 & " values (@employee_id,@employee_code,@employee_fname,@employee_lname " _
                 & ",@gender,@comp_id,@branch_id,@department_id,@designation_id,@grade_id,@category_id,@birth_date,@join_date,@confirm_date,@resig_date,@left_date" _
                 & ",@retire_date,@birth_Place ,@card_no ,@EmployeeRFIDNumber,@employment_type,@EmployeeDevicePassword,@EmployeeDeviceGroup,@father_fname " _
                 & ",@father_lname,@monther_fname ,@monther_lname ,@res_address1,@res_address2,@res_country_id,@res_state_id,@res_city_id,@res_pincode,@per_address1" _
                 & ",@per_address2,@per_country_id,@per_state_id ,@per_city_id ,@per_pincode ,@res_phone_no,@res_mobile_no,@email" _
                 & ",@bloodgroup,@physical_status,@extension_no,@login_name,@login_password,@holiday_group ,@leave_group,@paygroup_id" _
                 & ",@shift_groupid,@ot_alwd,@ot_grp_id,@bonus_alwd,@bonus_grp_id,@shift_roasterid,@marital_status,@nationality,@religion,@Social_Status" _
                 & ",@machine_no,@bank_account,@bank_name,@bank_branch_name,@code_ifsc,@reason_resign,@pf_alwd,@pf_no,@esi_alwd,@esi_no,@Marriage_Date,@Emergency_No" _
                 & ",@spouse_fname,@spouse_Lname,@passport_no,@passport_valid_dt,@drive_licence_no,@drive_licence_date,@drive_badge_Number ,@drive_badge_exp_date  " _
                 & ",@Election_card_number ,@Emp_Height_cms ,@Emp_identy_mark ,@Emp_DoctorName,@Emp_lwf_number,@Total_child " _
                 & ",@Total_child_studying,@shift_id,@mode_of_payment,@autoshift_alwd,0,'1900-01-01',0,@aadhar_no)"

                ' AddParameter takes no command argument, so the parameters added after this call
                ' belong to whatever command this call prepares from the SQL text just assigned.
                ' Calling it before SQL is set would prepare the wrong statement text.
                InitializeCommand(strDbtype)
                ' employee_id is not generated here. The caller must already have placed it in the
                ' row, and the same is true of the id column in every other branch of this method.
                AddParameter("@employee_id", OleDb.OleDbType.Integer, 32, Master.Tables("Master_info").Rows(0)("employee_id"))
                AddParameter("@employee_code", OleDb.OleDbType.Char, 50, Master.Tables("Master_info").Rows(0)("employee_code"))
                AddParameter("@employee_fname", OleDb.OleDbType.Char, 50, Master.Tables("Master_info").Rows(0)("employee_fname"))
                AddParameter("@employee_lname", OleDb.OleDbType.Char, 50, Master.Tables("Master_info").Rows(0)("employee_lname"))
                AddParameter("@gender", OleDb.OleDbType.Char, 10, Master.Tables("Master_info").Rows(0)("gender"))
                AddParameter("@comp_id", OleDb.OleDbType.Integer, 32, Master.Tables("Master_info").Rows(0)("comp_id"))
                AddParameter("@branch_id", OleDb.OleDbType.Integer, 32, Master.Tables("Master_info").Rows(0)("branch_id"))
                AddParameter("@department_id", OleDb.OleDbType.Integer, 32, Master.Tables("Master_info").Rows(0)("department_id"))
                AddParameter("@designation_id", OleDb.OleDbType.Integer, 32, Master.Tables("Master_info").Rows(0)("designation_id"))
                AddParameter("@grade_id", OleDb.OleDbType.Integer, 32, Master.Tables("Master_info").Rows(0)("grade_id"))
                AddParameter("@category_id", OleDb.OleDbType.Integer, 32, Master.Tables("Master_info").Rows(0)("category_id"))
                ' The six employment dates, birth through retirement, are consecutive in both SQL
                ' lists and in these calls. A new date column added to the statement must get its
                ' AddParameter at its matching position, not be grouped with these by type.
                AddParameter("@birth_date", OleDb.OleDbType.Date, 16, Master.Tables("Master_info").Rows(0)("birth_date"))
                AddParameter("@join_date", OleDb.OleDbType.Date, 16, Master.Tables("Master_info").Rows(0)("join_date"))
                AddParameter("@confirm_date", OleDb.OleDbType.Date, 16, Master.Tables("Master_info").Rows(0)("confirm_date"))
                AddParameter("@resig_date", OleDb.OleDbType.Date, 16, Master.Tables("Master_info").Rows(0)("resig_date"))
                AddParameter("@left_date", OleDb.OleDbType.Date, 16, Master.Tables("Master_info").Rows(0)("left_date"))
                AddParameter("@retire_date", OleDb.OleDbType.Date, 16, Master.Tables("Master_info").Rows(0)("retire_date"))
                ' After retire_date the order returns to text fields, birth_Place then card_no,
                ' exactly as the SQL lists them. Moving a call to sit beside similar fields would
                ' shift every value after it into the wrong column.
                AddParameter("@birth_Place", OleDb.OleDbType.Char, 50, Master.Tables("Master_info").Rows(0)("birth_Place"))
                AddParameter("@card_no", OleDb.OleDbType.Char, 50, Master.Tables("Master_info").Rows(0)("card_no"))
                AddParameter("@EmployeeRFIDNumber", OleDb.OleDbType.Char, 100, Master.Tables("Master_info").Rows(0)("EmployeeRFIDNumber"))
                AddParameter("@employment_type", OleDb.OleDbType.Char, 50, Master.Tables("Master_info").Rows(0)("employment_type"))
                AddParameter("@EmployeeDevicePassword", OleDb.OleDbType.Char, 50, Master.Tables("Master_info").Rows(0)("EmployeeDevicePassword"))
                AddParameter("@EmployeeDeviceGroup", OleDb.OleDbType.Char, 100, Master.Tables("Master_info").Rows(0)("EmployeeDeviceGroup"))
                AddParameter("@father_fname", OleDb.OleDbType.Char, 50, Master.Tables("Master_info").Rows(0)("father_fname"))
                AddParameter("@father_lname", OleDb.OleDbType.Char, 50, Master.Tables("Master_info").Rows(0)("father_lname"))
                ' The column, the placeholder and the row field are all spelled monther_fname and
                ' monther_lname. Renaming any one of the three without the others breaks either
                ' the row lookup or the insert.
                AddParameter("@monther_fname", OleDb.OleDbType.Char, 50, Master.Tables("Master_info").Rows(0)("monther_fname"))
                AddParameter("@monther_lname", OleDb.OleDbType.Char, 50, Master.Tables("Master_info").Rows(0)("monther_lname"))
                AddParameter("@res_address1", OleDb.OleDbType.Char, 100, Master.Tables("Master_info").Rows(0)("res_address1"))
                AddParameter("@res_address2", OleDb.OleDbType.Char, 100, Master.Tables("Master_info").Rows(0)("res_address2"))
                ' Residential country, state and city are stored as integer ids, while the pincode
                ' beside them is text.
                AddParameter("@res_country_id", OleDb.OleDbType.Integer, 32, Master.Tables("Master_info").Rows(0)("res_country_id"))
                AddParameter("@res_state_id", OleDb.OleDbType.Integer, 32, Master.Tables("Master_info").Rows(0)("res_state_id"))
                AddParameter("@res_city_id", OleDb.OleDbType.Integer, 32, Master.Tables("Master_info").Rows(0)("res_city_id"))
                ' The two pincode parameters are the only VarChar values in this branch; every
                ' other text field here is bound as Char.
                AddParameter("@res_pincode", OleDb.OleDbType.VarChar, 20, Master.Tables("Master_info").Rows(0)("res_pincode"))
                AddParameter("@per_address1", OleDb.OleDbType.Char, 100, Master.Tables("Master_info").Rows(0)("per_address1"))
                AddParameter("@per_address2", OleDb.OleDbType.Char, 100, Master.Tables("Master_info").Rows(0)("per_address2"))
                AddParameter("@per_country_id", OleDb.OleDbType.Integer, 32, Master.Tables("Master_info").Rows(0)("per_country_id"))
                AddParameter("@per_state_id", OleDb.OleDbType.Integer, 32, Master.Tables("Master_info").Rows(0)("per_state_id"))
                AddParameter("@per_city_id", OleDb.OleDbType.Integer, 32, Master.Tables("Master_info").Rows(0)("per_city_id"))
                AddParameter("@per_pincode", OleDb.OleDbType.VarChar, 20, Master.Tables("Master_info").Rows(0)("per_pincode"))
                AddParameter("@res_phone_no", OleDb.OleDbType.Char, 50, Master.Tables("Master_info").Rows(0)("res_phone_no"))
                AddParameter("@res_mobile_no", OleDb.OleDbType.Char, 50, Master.Tables("Master_info").Rows(0)("res_mobile_no"))
                AddParameter("@email", OleDb.OleDbType.Char, 100, Master.Tables("Master_info").Rows(0)("email"))
                ' bloodgroup, nationality, religion and Social_Status are bound as Integer. That
                ' is the same type as the id column the common-master branch writes for the
                ' BLOODGROUP, NATIONALITY, RELIGION and SOCIALSTATUS tags.
                AddParameter("@bloodgroup", OleDb.OleDbType.Integer, 32, Master.Tables("Master_info").Rows(0)("bloodgroup"))
                AddParameter("@physical_status", OleDb.OleDbType.Char, 30, Master.Tables("Master_info").Rows(0)("physical_status"))
                AddParameter("@extension_no", OleDb.OleDbType.Char, 20, Master.Tables("Master_info").Rows(0)("extension_no"))
                AddParameter("@login_name", OleDb.OleDbType.Char, 50, Master.Tables("Master_info").Rows(0)("login_name"))
                AddParameter("@login_password", OleDb.OleDbType.Char, 50, Master.Tables("Master_info").Rows(0)("login_password"))
                ' holiday_group, leave_group and paygroup_id are integer ids. This insert only
                ' stores them; it does not check that the groups exist.
                AddParameter("@holiday_group", OleDb.OleDbType.Integer, 32, Master.Tables("Master_info").Rows(0)("holiday_group"))
                AddParameter("@leave_group", OleDb.OleDbType.Integer, 32, Master.Tables("Master_info").Rows(0)("leave_group"))
                AddParameter("@paygroup_id", OleDb.OleDbType.Integer, 32, Master.Tables("Master_info").Rows(0)("paygroup_id"))
                AddParameter("@shift_groupid", OleDb.OleDbType.Integer, 32, Master.Tables("Master_info").Rows(0)("shift_groupid"))
                ' The ot_alwd, bonus_alwd, pf_alwd, esi_alwd and autoshift_alwd flags are
                ' three-character text values, not booleans. Whatever text the row holds is
                ' written unchanged.
                AddParameter("@ot_alwd", OleDb.OleDbType.Char, 3, Master.Tables("Master_info").Rows(0)("ot_alwd"))
                AddParameter("@ot_grp_id", OleDb.OleDbType.Integer, 32, Master.Tables("Master_info").Rows(0)("ot_grp_id"))
                AddParameter("@bonus_alwd", OleDb.OleDbType.Char, 3, Master.Tables("Master_info").Rows(0)("bonus_alwd"))
                AddParameter("@bonus_grp_id", OleDb.OleDbType.Integer, 32, Master.Tables("Master_info").Rows(0)("bonus_grp_id"))
                ' shift_roasterid is stored as given. This branch does not build an employee
                ' schedule from it; that is done separately by the SHIFT_SCHEDULE tag.
                AddParameter("@shift_roasterid", OleDb.OleDbType.Integer, 32, Master.Tables("Master_info").Rows(0)("shift_roasterid"))
                AddParameter("@marital_status", OleDb.OleDbType.Char, 30, Master.Tables("Master_info").Rows(0)("marital_status"))
                AddParameter("@nationality", OleDb.OleDbType.Integer, 32, Master.Tables("Master_info").Rows(0)("nationality"))
                AddParameter("@religion", OleDb.OleDbType.Integer, 32, Master.Tables("Master_info").Rows(0)("religion"))
                AddParameter("@Social_Status", OleDb.OleDbType.Integer, 32, Master.Tables("Master_info").Rows(0)("Social_Status"))
                AddParameter("@machine_no", OleDb.OleDbType.Char, 50, Master.Tables("Master_info").Rows(0)("machine_no"))
                AddParameter("@bank_account", OleDb.OleDbType.Char, 50, Master.Tables("Master_info").Rows(0)("bank_account"))
                AddParameter("@bank_name", OleDb.OleDbType.Char, 50, Master.Tables("Master_info").Rows(0)("bank_name"))
                AddParameter("@bank_branch_name", OleDb.OleDbType.Char, 100, Master.Tables("Master_info").Rows(0)("bank_branch_name"))
                AddParameter("@code_ifsc", OleDb.OleDbType.Char, 30, Master.Tables("Master_info").Rows(0)("code_ifsc"))
                AddParameter("@reason_resign", OleDb.OleDbType.Char, 100, Master.Tables("Master_info").Rows(0)("reason_resign"))
                AddParameter("@pf_alwd", OleDb.OleDbType.Char, 3, Master.Tables("Master_info").Rows(0)("pf_alwd"))
                AddParameter("@pf_no", OleDb.OleDbType.Char, 30, Master.Tables("Master_info").Rows(0)("pf_no"))
                AddParameter("@esi_alwd", OleDb.OleDbType.Char, 3, Master.Tables("Master_info").Rows(0)("esi_alwd"))
                AddParameter("@esi_no", OleDb.OleDbType.Char, 30, Master.Tables("Master_info").Rows(0)("esi_no"))
                AddParameter("@Marriage_Date", OleDb.OleDbType.Date, 16, Master.Tables("Master_info").Rows(0)("Marriage_Date"))
                AddParameter("@Emergency_No", OleDb.OleDbType.Char, 50, Master.Tables("Master_info").Rows(0)("Emergency_No"))
                AddParameter("@spouse_fname", OleDb.OleDbType.Char, 50, Master.Tables("Master_info").Rows(0)("spouse_fname"))
                AddParameter("@spouse_Lname", OleDb.OleDbType.Char, 50, Master.Tables("Master_info").Rows(0)("spouse_Lname"))
                AddParameter("@passport_no", OleDb.OleDbType.Char, 30, Master.Tables("Master_info").Rows(0)("passport_no"))
                AddParameter("@passport_valid_dt", OleDb.OleDbType.Date, 16, Master.Tables("Master_info").Rows(0)("passport_valid_dt"))
                AddParameter("@drive_licence_no", OleDb.OleDbType.Char, 50, Master.Tables("Master_info").Rows(0)("drive_licence_no"))
                AddParameter("@drive_licence_date", OleDb.OleDbType.Date, 16, Master.Tables("Master_info").Rows(0)("drive_licence_date"))
                AddParameter("@drive_badge_Number", OleDb.OleDbType.Char, 50, Master.Tables("Master_info").Rows(0)("drive_badge_Number"))
                AddParameter("@drive_badge_exp_date", OleDb.OleDbType.Date, 16, Master.Tables("Master_info").Rows(0)("drive_badge_exp_date"))
                AddParameter("@Election_card_number", OleDb.OleDbType.Char, 50, Master.Tables("Master_info").Rows(0)("Election_card_number"))
                ' Height is the only Decimal value in the employee insert, so a fractional
                ' centimetre value is not narrowed by the parameter type the way the Integer
                ' fields would be.
                AddParameter("@Emp_Height_cms", OleDb.OleDbType.Decimal, 12, Master.Tables("Master_info").Rows(0)("Emp_Height_cms"))
                AddParameter("@Emp_identy_mark", OleDb.OleDbType.Char, 50, Master.Tables("Master_info").Rows(0)("Emp_identy_mark"))
                AddParameter("@Emp_DoctorName", OleDb.OleDbType.Char, 50, Master.Tables("Master_info").Rows(0)("Emp_DoctorName"))
                AddParameter("@Emp_lwf_number", OleDb.OleDbType.Char, 30, Master.Tables("Master_info").Rows(0)("Emp_lwf_number"))
                AddParameter("@Total_child", OleDb.OleDbType.Integer, 32, Master.Tables("Master_info").Rows(0)("Total_child"))
                AddParameter("@Total_child_studying", OleDb.OleDbType.Integer, 32, Master.Tables("Master_info").Rows(0)("Total_child_studying"))
                ' shift_id and shift_groupid are both stored with the employee. Nothing here
                ' checks that the shift belongs to the group.
                AddParameter("@shift_id", OleDb.OleDbType.Integer, 32, Master.Tables("Master_info").Rows(0)("shift_id"))
                AddParameter("@mode_of_payment", OleDb.OleDbType.Char, 20, Master.Tables("Master_info").Rows(0)("mode_of_payment"))
                AddParameter("@autoshift_alwd", OleDb.OleDbType.Char, 3, Master.Tables("Master_info").Rows(0)("autoshift_alwd"))
                ' aadhar_no is the last parameter and fills the last placeholder, which sits after
                ' the three literal deletion values.
                AddParameter("@aadhar_no", OleDb.OleDbType.Char, 100, Master.Tables("Master_info").Rows(0)("aadhar_no"))

            ElseIf strMasterTag.ToUpper = "DEPARTMENT" Or strMasterTag.ToUpper = "DESIGNATION" Or strMasterTag.ToUpper = "GRADE" _
                   Or strMasterTag.ToUpper = "QUALIFICATION" Or strMasterTag.ToUpper = "BLOODGROUP" Or strMasterTag.ToUpper = "RELIGION" _
                   Or strMasterTag.ToUpper = "NATIONALITY" Or strMasterTag.ToUpper = "SOCIALSTATUS" Or strMasterTag.ToUpper = "LEAVETYPE" _
                   Or strMasterTag.ToUpper = "LEAVE_APPROVAL" Or strMasterTag.ToUpper = "ROLE" Then
                ' One table holds every tag in the condition above. The stored tag_type comes from
                ' the row's own tag_type column, not from strMasterTag, so the caller must fill it
                ' to keep DEPARTMENT rows apart from GRADE or ROLE rows. This branch uses ?
                ' markers, which carry no names and bind strictly in the order id, name, tag_type,
                ' remarks, disp_name.
                SQL = "insert into emp_common_master (id,name,tag_type,remarks,disp_name) " _
                    & "values (?,?,?,?,?)"

                InitializeCommand(strDbtype)
                ' The names passed to AddParameter here are only labels, because the ? markers
                ' take values purely by call order.
                AddParameter("@id", OleDb.OleDbType.Integer, 32, Master.Tables("Master_info").Rows(0)("id"))
                AddParameter("@name", OleDb.OleDbType.Char, 100, Master.Tables("Master_info").Rows(0)("name"))
                AddParameter("@tag_type", OleDb.OleDbType.Char, 20, Master.Tables("Master_info").Rows(0)("tag_type"))
                AddParameter("@remarks", OleDb.OleDbType.Char, 200, Master.Tables("Master_info").Rows(0)("remarks"))
                AddParameter("@disp_name", OleDb.OleDbType.Char, 100, Master.Tables("Master_info").Rows(0)("disp_name"))

            ElseIf strMasterTag.ToUpper = "BRANCH" Then
                ' Branch rows store their location as country, state and city ids. They also carry
                ' auto_series, prefix, suffix, start_no, numeric_width and pad_char, which this
                ' method only stores and does not apply to anything.
                SQL = "insert into branch_master (id,name,addressL1,addressL2,country_id" _
                & ",state_id,city_id,pin_code,branch_phoneno,branch_mobileno,branch_email" _
                & ",remarks,auto_series,prefix,suffix,start_no,numeric_width,pad_char) " _
                     & "values (@id,@name,@addressL1,@addressL2,@country_id,@state_id,@city_id" _
                     & ",@pin_code,@branch_phoneno,@branch_mobileno,@branch_email,@remarks" _
                     & ",@auto_series,@prefix,@suffix,@start_no,@numeric_width,@pad_char)"
                InitializeCommand(strDbtype)
                AddParameter("@id", OleDb.OleDbType.Integer, 32, Master.Tables("Master_info").Rows(0)("id"))
                AddParameter("@name", OleDb.OleDbType.Char, 100, Master.Tables("Master_info").Rows(0)("name"))
                AddParameter("@addressL1", OleDb.OleDbType.Char, 100, Master.Tables("Master_info").Rows(0)("addressL1"))
                AddParameter("@addressL2", OleDb.OleDbType.Char, 100, Master.Tables("Master_info").Rows(0)("addressL2"))
                AddParameter("@country_id", OleDb.OleDbType.Integer, 32, Master.Tables("Master_info").Rows(0)("country_id"))
                AddParameter("@state_id", OleDb.OleDbType.Integer, 32, Master.Tables("Master_info").Rows(0)("state_id"))
                AddParameter("@city_id", OleDb.OleDbType.Integer, 32, Master.Tables("Master_info").Rows(0)("city_id"))
                AddParameter("@pin_code", OleDb.OleDbType.Char, 20, Master.Tables("Master_info").Rows(0)("pin_code"))
                AddParameter("@branch_phoneno", OleDb.OleDbType.Char, 50, Master.Tables("Master_info").Rows(0)("branch_phoneno"))
                AddParameter("@branch_mobileno", OleDb.OleDbType.Char, 50, Master.Tables("Master_info").Rows(0)("branch_mobileno"))
                AddParameter("@branch_email", OleDb.OleDbType.Char, 100, Master.Tables("Master_info").Rows(0)("branch_email"))
                AddParameter("@remarks", OleDb.OleDbType.Char, 200, Master.Tables("Master_info").Rows(0)("remarks"))
                AddParameter("@auto_series", OleDb.OleDbType.Char, 3, Master.Tables("Master_info").Rows(0)("auto_series"))
                AddParameter("@prefix", OleDb.OleDbType.Char, 10, Master.Tables("Master_info").Rows(0)("prefix"))
                AddParameter("@suffix", OleDb.OleDbType.Char, 10, Master.Tables("Master_info").Rows(0)("suffix"))
                ' start_no and numeric_width are bound as Integer with a width argument of 16,
                ' unlike the 32 used for the ids.
                AddParameter("@start_no", OleDb.OleDbType.Integer, 16, Master.Tables("Master_info").Rows(0)("start_no"))
                AddParameter("@numeric_width", OleDb.OleDbType.Integer, 16, Master.Tables("Master_info").Rows(0)("numeric_width"))
                ' pad_char is bound with a width of 1, so the row should hold a single character.
                AddParameter("@pad_char", OleDb.OleDbType.Char, 1, Master.Tables("Master_info").Rows(0)("pad_char"))

            ElseIf strMasterTag.ToUpper = "COUNTRY" Or strMasterTag.ToUpper = "STATE" Or strMasterTag.ToUpper = "CITY" Then
                ' Countries, states and cities share one table. parent_id and tag_type are taken
                ' from the row as given. Nothing here checks that parent_id names an existing row
                ' or that tag_type agrees with strMasterTag.
                SQL = "insert into country_state_city (id,name,parent_id,tag_type,remarks, pin_code,std_code) " _
                & "values (@id,@name,@parent_id,@tag_type,@remarks, @pin_code,@std_code)"

                InitializeCommand(strDbtype)
                AddParameter("@id", OleDb.OleDbType.Integer, 32, Master.Tables("Master_info").Rows(0)("id"))
                AddParameter("@name", OleDb.OleDbType.Char, 100, Master.Tables("Master_info").Rows(0)("name"))
                AddParameter("@parent_id", OleDb.OleDbType.Integer, 32, Master.Tables("Master_info").Rows(0)("parent_id"))
                AddParameter("@tag_type", OleDb.OleDbType.Char, 20, Master.Tables("Master_info").Rows(0)("tag_type"))
                AddParameter("@remarks", OleDb.OleDbType.Char, 200, Master.Tables("Master_info").Rows(0)("remarks"))
                AddParameter("@pin_code", OleDb.OleDbType.Char, 20, Master.Tables("Master_info").Rows(0)("pin_code"))
                AddParameter("@std_code", OleDb.OleDbType.Char, 20, Master.Tables("Master_info").Rows(0)("std_code"))

            ElseIf strMasterTag.ToUpper = "SHIFTMASTER" Then
                ' Shift times are Date parameters, while lengths and grace periods are integer
                ' counts. Nothing here derives shift_minute or expected_minute from shift_start
                ' and shift_end, so the caller must supply values that agree with each other.
                SQL = "insert into shift_master (id,name,disp_name,shift_start,shift_end" _
                 & ",shift_minute,expected_minute,totalbreak_no,apply_month,shift_status,halfday_end" _
                 & ",halfday_minwork,grace_before,grace_after) " _
                 & "values (@id,@name,@disp_name,@shift_start,@shift_end,@shift_minute,@expected_minute" _
                 & ",@totalbreak_no,@apply_month,@shift_status,@halfday_end,@halfday_minwork" _
                 & ",@grace_before,@grace_after)"

                InitializeCommand(strDbtype)
                AddParameter("@id", OleDb.OleDbType.Integer, 32, Master.Tables("Master_info").Rows(0)("id"))
                AddParameter("@name", OleDb.OleDbType.Char, 50, Master.Tables("Master_info").Rows(0)("name"))
                AddParameter("@disp_name", OleDb.OleDbType.Char, 20, Master.Tables("Master_info").Rows(0)("disp_name"))
                AddParameter("@shift_start", OleDb.OleDbType.Date, 16, Master.Tables("Master_info").Rows(0)("shift_start"))
                AddParameter("@shift_end", OleDb.OleDbType.Date, 16, Master.Tables("Master_info").Rows(0)("shift_end"))
                AddParameter("@shift_minute", OleDb.OleDbType.Integer, 32, Master.Tables("Master_info").Rows(0)("shift_minute"))
                AddParameter("@expected_minute", OleDb.OleDbType.Integer, 32, Master.Tables("Master_info").Rows(0)("expected_minute"))
                AddParameter("@totalbreak_no", OleDb.OleDbType.Integer, 32, Master.Tables("Master_info").Rows(0)("totalbreak_no"))
                ' apply_month is a full Date value. The same field name appears as
                ' applicable_month in the break, group-detail and roster-related inserts.
                AddParameter("@apply_month", OleDb.OleDbType.Date, 16, Master.Tables("Master_info").Rows(0)("apply_month"))
                ' shift_status is bound with a width of 1, so it holds a single-character code.
                AddParameter("@shift_status", OleDb.OleDbType.Char, 1, Master.Tables("Master_info").Rows(0)("shift_status"))
                AddParameter("@halfday_end", OleDb.OleDbType.Date, 16, Master.Tables("Master_info").Rows(0)("halfday_end"))
                AddParameter("@halfday_minwork", OleDb.OleDbType.Integer, 32, Master.Tables("Master_info").Rows(0)("halfday_minwork"))
                AddParameter("@grace_before", OleDb.OleDbType.Integer, 32, Master.Tables("Master_info").Rows(0)("grace_before"))
                AddParameter("@grace_after", OleDb.OleDbType.Integer, 32, Master.Tables("Master_info").Rows(0)("grace_after"))

            ElseIf strMasterTag.ToUpper = "SHIFTBREAK" Then
                ' Each call adds one break for one shift. A shift with several breaks needs one
                ' call per break, each with its own Master_info first row. Total_minute is
                ' supplied by the caller and is not computed from start_time and end_time.
                SQL = "insert into shiftbreak_dtl (shift_id,name,start_time,end_time" _
                    & ",Total_minute,applicable_month) " _
                    & "values (@shift_id,@name,@start_time,@end_time,@Total_minute,@applicable_month)"

                InitializeCommand(strDbtype)
                AddParameter("@shift_id", OleDb.OleDbType.Integer, 32, Master.Tables("Master_info").Rows(0)("shift_id"))
                AddParameter("@name", OleDb.OleDbType.Char, 50, Master.Tables("Master_info").Rows(0)("name"))
                AddParameter("@start_time", OleDb.OleDbType.Date, 16, Master.Tables("Master_info").Rows(0)("start_time"))
                AddParameter("@end_time", OleDb.OleDbType.Date, 16, Master.Tables("Master_info").Rows(0)("end_time"))
                AddParameter("@Total_minute", OleDb.OleDbType.Integer, 32, Master.Tables("Master_info").Rows(0)("Total_minute"))
                AddParameter("@applicable_month", OleDb.OleDbType.Date, 16, Master.Tables("Master_info").Rows(0)("applicable_month"))

            ElseIf strMasterTag.ToUpper = "SHIFTGROUP" Then
                ' Writes to the same emp_common_master table as the common-master branch, but
                ' omits remarks and binds disp_name with a width of 20 instead of 100. As there,
                ' the stored tag_type comes from the row.
                SQL = "insert into emp_common_master (id,name,tag_type,disp_name) " _
                  & "values (@id,@name,@tag_type,@disp_name)"

                InitializeCommand(strDbtype)
                AddParameter("@id", OleDb.OleDbType.Integer, 32, Master.Tables("Master_info").Rows(0)("id"))
                AddParameter("@name", OleDb.OleDbType.Char, 100, Master.Tables("Master_info").Rows(0)("name"))
                AddParameter("@tag_type", OleDb.OleDbType.Char, 20, Master.Tables("Master_info").Rows(0)("tag_type"))
                AddParameter("@disp_name", OleDb.OleDbType.Char, 20, Master.Tables("Master_info").Rows(0)("disp_name"))

            ElseIf strMasterTag.ToUpper = "SHIFTGROUPDTL" Then
                ' Adds one link row that ties grp_id to master_id for a tag_type and
                ' applicable_month. Assigning several shifts to a group takes one call per shift.
                SQL = "insert into grp_master_assign (grp_id,master_id,tag_type,applicable_month) " _
                    & "values (@grp_id,@master_id,@tag_type,@applicable_month)"

                InitializeCommand(strDbtype)
                AddParameter("@grp_id", OleDb.OleDbType.Integer, 32, Master.Tables("Master_info").Rows(0)("grp_id"))
                AddParameter("@master_id", OleDb.OleDbType.Integer, 32, Master.Tables("Master_info").Rows(0)("master_id"))
                AddParameter("@tag_type", OleDb.OleDbType.Char, 20, Master.Tables("Master_info").Rows(0)("tag_type"))
                AddParameter("@applicable_month", OleDb.OleDbType.Date, 16, Master.Tables("Master_info").Rows(0)("applicable_month"))

            ElseIf strMasterTag.ToUpper = "EMP_Q" Then
                ' Adds one qualification row for employee_id. passing_year is text of up to 20
                ' characters, not a date, so it is stored exactly as the row holds it.
                SQL = "insert into qualification (employee_id,class_id,college_name,marks_obtained" _
                 & ",grade_obtained,passing_year) " _
                 & "values (@employee_id,@class_id,@college_name,@marks_obtained,@grade_obtained,@passing_year)"

                InitializeCommand(strDbtype)
                AddParameter("@employee_id", OleDb.OleDbType.Integer, 32, Master.Tables("Master_info").Rows(0)("employee_id"))
                AddParameter("@class_id", OleDb.OleDbType.Integer, 32, Master.Tables("Master_info").Rows(0)("class_id"))
                AddParameter("@college_name", OleDb.OleDbType.Char, 100, Master.Tables("Master_info").Rows(0)("college_name"))
                AddParameter("@marks_obtained", OleDb.OleDbType.Integer, 32, Master.Tables("Master_info").Rows(0)("marks_obtained"))
                AddParameter("@grade_obtained", OleDb.OleDbType.Char, 10, Master.Tables("Master_info").Rows(0)("grade_obtained"))
                AddParameter("@passing_year", OleDb.OleDbType.Char, 20, Master.Tables("Master_info").Rows(0)("passing_year"))

            ElseIf strMasterTag.ToUpper = "EMP_E" Then
                ' Adds one previous-employment row for employee_id. total_exp is Decimal and so
                ' keeps fractional values, while annual_salary is bound as Integer.
                SQL = "insert into experience (employee_id,previous_company,designation" _
                    & ",total_exp,annual_salary,reason_resign) " _
                    & "values (@employee_id,@previous_company,@designation,@total_exp,@annual_salary,@reason_resign)"

                InitializeCommand(strDbtype)
                AddParameter("@employee_id", OleDb.OleDbType.Integer, 32, Master.Tables("Master_info").Rows(0)("employee_id"))
                AddParameter("@previous_company", OleDb.OleDbType.Char, 100, Master.Tables("Master_info").Rows(0)("previous_company"))
                AddParameter("@designation", OleDb.OleDbType.Char, 100, Master.Tables("Master_info").Rows(0)("designation"))
                AddParameter("@total_exp", OleDb.OleDbType.Decimal, 5, Master.Tables("Master_info").Rows(0)("total_exp"))
                AddParameter("@annual_salary", OleDb.OleDbType.Integer, 32, Master.Tables("Master_info").Rows(0)("annual_salary"))
                AddParameter("@reason_resign", OleDb.OleDbType.Char, 100, Master.Tables("Master_info").Rows(0)("reason_resign"))

            ElseIf strMasterTag.ToUpper = "ROSTERMASTER" Then
                ' Roster rows hold the pattern settings, start_date to end_date, and the
                ' weekly-off choices. The per-day rows that SHIFT_SCHEDULE copies are written
                ' separately under the ROSTERDETAILS tag.
                SQL = "insert into roster_master(id,name,category_id,shift_grp_id,pattern_type" _
                       & ",start_date,end_date,first_weekly_off,second_weekly_off,on_days,days_status) " _
                       & "values(@id,@name,@category_id,@shift_grp_id,@pattern_type,@start_date" _
                       & ",@end_date,@first_weekly_off,@second_weekly_off,@on_days,@days_status)"

                InitializeCommand(strDbtype)
                AddParameter("@id", OleDb.OleDbType.Integer, 32, Master.Tables("Master_info").Rows(0)("id"))
                AddParameter("@name", OleDb.OleDbType.Char, 50, Master.Tables("Master_info").Rows(0)("name"))
                AddParameter("@category_id", OleDb.OleDbType.Integer, 32, Master.Tables("Master_info").Rows(0)("category_id"))
                AddParameter("@shift_grp_id", OleDb.OleDbType.Integer, 32, Master.Tables("Master_info").Rows(0)("shift_grp_id"))
                AddParameter("@pattern_type", OleDb.OleDbType.Char, 40, Master.Tables("Master_info").Rows(0)("pattern_type"))
                AddParameter("@start_date", OleDb.OleDbType.Date, 16, Master.Tables("Master_info").Rows(0)("start_date"))
                AddParameter("@end_date", OleDb.OleDbType.Date, 16, Master.Tables("Master_info").Rows(0)("end_date"))
                AddParameter("@first_weekly_off", OleDb.OleDbType.Char, 20, Master.Tables("Master_info").Rows(0)("first_weekly_off"))
                ' The capital S in "@Second_weekly_off" and in the row field differs from the SQL
                ' placeholder. Binding is by position, so what ties this value to
                ' second_weekly_off is that it is the ninth call. DataTable column lookup ignores
                ' case unless two columns differ only by case, so the row read also finds a column
                ' named second_weekly_off.
                AddParameter("@Second_weekly_off", OleDb.OleDbType.Char, 20, Master.Tables("Master_info").Rows(0)("Second_weekly_off"))
                AddParameter("@on_days", OleDb.OleDbType.Char, 20, Master.Tables("Master_info").Rows(0)("on_days"))
                AddParameter("@days_status", OleDb.OleDbType.Char, 100, Master.Tables("Master_info").Rows(0)("days_status"))

            ElseIf strMasterTag.ToUpper = "ROSTERDETAILS" Then
                ' Adds one day of a roster, keyed by roster_id and month_date. SHIFT_SCHEDULE
                ' later copies every roster_tra row of a roster, so a roster's details must be
                ' inserted before any schedule is made from it.
                SQL = "insert into roster_tra(shift_id,roster_id,month_date,day_status,work_status) " _
                    & "values(@shift_id,@roster_id,@month_date,@day_status,@work_status)"

                InitializeCommand(strDbtype)
                AddParameter("@shift_id", OleDb.OleDbType.Integer, 32, Master.Tables("Master_info").Rows(0)("shift_id"))
                AddParameter("@roster_id", OleDb.OleDbType.Integer, 32, Master.Tables("Master_info").Rows(0)("roster_id"))
                AddParameter("@month_date", OleDb.OleDbType.Date, 16, Master.Tables("Master_info").Rows(0)("month_date"))
                ' day_status is Integer in roster_tra, but the WO_II branch binds a field of the
                ' same name as Char.
                AddParameter("@day_status", OleDb.OleDbType.Integer, 32, Master.Tables("Master_info").Rows(0)("day_status"))
                AddParameter("@work_status", OleDb.OleDbType.Char, 40, Master.Tables("Master_info").Rows(0)("work_status"))

            ElseIf strMasterTag.ToUpper = "LEAVEGROUP" Then
                ' total_alwd and max_carry_forward are integers, and carry_forward_alwd and
                ' negative_alwd are three-character flags. This branch only stores them; nothing
                ' in this method applies them to the balances kept in emp_leave.
                SQL = "insert into leavegroup_master (id,leave_id,group_name,total_alwd,start_month" _
                     & ",carry_forward_alwd,max_carry_forward,negative_alwd,remarks" _
                     & ",leave_back_color,leave_fore_color) " _
                     & "values (@id,@leave_id,@group_name,@total_alwd,@start_month" _
                     & ",@carry_forward_alwd,@max_carry_forward,@negative_alwd,@remarks" _
                     & ",@leave_back_color,@leave_fore_color)"

                InitializeCommand(strDbtype)
                AddParameter("@id", OleDb.OleDbType.Integer, 32, Master.Tables("Master_info").Rows(0)("id"))
                AddParameter("@leave_id", OleDb.OleDbType.Integer, 32, Master.Tables("Master_info").Rows(0)("leave_id"))
                AddParameter("@group_name", OleDb.OleDbType.Char, 50, Master.Tables("Master_info").Rows(0)("group_name"))
                AddParameter("@total_alwd", OleDb.OleDbType.Integer, 32, Master.Tables("Master_info").Rows(0)("total_alwd"))
                ' start_month is a full Date value, read from the row as given.
                AddParameter("@start_month", OleDb.OleDbType.Date, 16, Master.Tables("Master_info").Rows(0)("start_month"))
                AddParameter("@carry_forward_alwd", OleDb.OleDbType.Char, 3, Master.Tables("Master_info").Rows(0)("carry_forward_alwd"))
                AddParameter("@max_carry_forward", OleDb.OleDbType.Integer, 32, Master.Tables("Master_info").Rows(0)("max_carry_forward"))
                AddParameter("@negative_alwd", OleDb.OleDbType.Char, 3, Master.Tables("Master_info").Rows(0)("negative_alwd"))
                AddParameter("@remarks", OleDb.OleDbType.Char, 200, Master.Tables("Master_info").Rows(0)("remarks"))
                ' The colour values are stored as plain text with widths of 100 and 200, in
                ' whatever form the row supplies them.
                AddParameter("@leave_back_color", OleDb.OleDbType.Char, 100, Master.Tables("Master_info").Rows(0)("leave_back_color"))
                AddParameter("@leave_fore_color", OleDb.OleDbType.Char, 200, Master.Tables("Master_info").Rows(0)("leave_fore_color"))

            ElseIf strMasterTag.ToUpper = "HOLIDAYMST" Then
                ' The @date placeholder fills the holiday_date column, but its value comes from
                ' the row column named date, not holiday_date. A caller's DataSet must use that
                ' column name.
                SQL = "insert into holiday_master (id,name,holiday_date,category,remarks) " _
                & "values (@id,@name,@date,@category,@remarks)"

                InitializeCommand(strDbtype)
                AddParameter("@id", OleDb.OleDbType.Integer, 32, Master.Tables("Master_info").Rows(0)("id"))
                AddParameter("@name", OleDb.OleDbType.Char, 50, Master.Tables("Master_info").Rows(0)("name"))
                AddParameter("@date", OleDb.OleDbType.Date, 16, Master.Tables("Master_info").Rows(0)("date"))
                AddParameter("@category", OleDb.OleDbType.Char, 30, Master.Tables("Master_info").Rows(0)("category"))
                AddParameter("@remarks", OleDb.OleDbType.Char, 200, Master.Tables("Master_info").Rows(0)("remarks"))


            ElseIf strMasterTag.ToUpper = "HOLIDAYGROUP" Then
                ' Adds one holiday to a named group. A group with several holidays takes one call
                ' per holiday.
                SQL = "insert into holidaygroup_master (id,holiday_id,group_name,remarks) " _
                    & "values (@id,@holiday_id,@group_name,@remarks)"

                InitializeCommand(strDbtype)
                AddParameter("@id", OleDb.OleDbType.Integer, 32, Master.Tables("Master_info").Rows(0)("id"))
                AddParameter("@holiday_id", OleDb.OleDbType.Integer, 32, Master.Tables("Master_info").Rows(0)("holiday_id"))
                AddParameter("@group_name", OleDb.OleDbType.Char, 50, Master.Tables("Master_info").Rows(0)("group_name"))
                AddParameter("@remarks", OleDb.OleDbType.Char, 200, Master.Tables("Master_info").Rows(0)("remarks"))

            ElseIf strMasterTag.ToUpper = "CATEGORY" Then
                ' The piece ending in ",@" and the next piece starting "first_weekly_off" join
                ' into the single placeholder @first_weekly_off when the strings are concatenated.
                ' The two halves must stay adjacent if the string is edited.
                SQL = "insert into category_master (id,name,applicable_date,rule_id,disp_pos" _
                     & ",applied,rule_name,time_value,deduct_value,remarks,first_weekly_off" _
                     & ",second_weekly_off) VALUES (@id,@name,@applicable_date,@rule_id" _
                     & ",@disp_pos,@applied,@rule_name,@time_value,@deduct_value,@remarks,@" _
                     & "first_weekly_off,@second_weekly_off)"

                InitializeCommand(strDbtype)
                AddParameter("@id", OleDb.OleDbType.Integer, 32, Master.Tables("Master_info").Rows(0)("id"))
                AddParameter("@name", OleDb.OleDbType.Char, 50, Master.Tables("Master_info").Rows(0)("name"))
                AddParameter("@applicable_date", OleDb.OleDbType.Date, 16, Master.Tables("Master_info").Rows(0)("applicable_date"))
                AddParameter("@rule_id", OleDb.OleDbType.Integer, 32, Master.Tables("Master_info").Rows(0)("rule_id"))
                AddParameter("@disp_pos", OleDb.OleDbType.Integer, 32, Master.Tables("Master_info").Rows(0)("disp_pos"))
                AddParameter("@applied", OleDb.OleDbType.Integer, 32, Master.Tables("Master_info").Rows(0)("applied"))
                ' rule_name is the widest text field in this branch at 300 characters. time_value
                ' is an integer, while deduct_value is text.
                AddParameter("@rule_name", OleDb.OleDbType.Char, 300, Master.Tables("Master_info").Rows(0)("rule_name"))
                AddParameter("@time_value", OleDb.OleDbType.Integer, 32, Master.Tables("Master_info").Rows(0)("time_value"))
                AddParameter("@deduct_value", OleDb.OleDbType.Char, 30, Master.Tables("Master_info").Rows(0)("deduct_value"))
                AddParameter("@remarks", OleDb.OleDbType.Char, 200, Master.Tables("Master_info").Rows(0)("remarks"))
                AddParameter("@first_weekly_off", OleDb.OleDbType.Char, 30, Master.Tables("Master_info").Rows(0)("first_weekly_off"))
                AddParameter("@second_weekly_off", OleDb.OleDbType.Char, 30, Master.Tables("Master_info").Rows(0)("second_weekly_off"))

            ElseIf strMasterTag.ToUpper = "CATEGORY_TRA" Then
                ' Same columns, widths, order and split placeholder as the CATEGORY branch,
                ' written to category_master_tra instead. Because the two branches are separate
                ' copies, a column change made to one is not applied to the other.
                SQL = "insert into category_master_tra (id,name,applicable_date,rule_id,disp_pos" _
                     & ",applied,rule_name,time_value,deduct_value,remarks,first_weekly_off" _
                     & ",second_weekly_off) VALUES (@id,@name,@applicable_date,@rule_id" _
                     & ",@disp_pos,@applied,@rule_name,@time_value,@deduct_value,@remarks,@" _
                     & "first_weekly_off,@second_weekly_off)"

                InitializeCommand(strDbtype)
                AddParameter("@id", OleDb.OleDbType.Integer, 32, Master.Tables("Master_info").Rows(0)("id"))
                AddParameter("@name", OleDb.OleDbType.Char, 50, Master.Tables("Master_info").Rows(0)("name"))
                AddParameter("@applicable_date", OleDb.OleDbType.Date, 16, Master.Tables("Master_info").Rows(0)("applicable_date"))
                AddParameter("@rule_id", OleDb.OleDbType.Integer, 32, Master.Tables("Master_info").Rows(0)("rule_id"))
                AddParameter("@disp_pos", OleDb.OleDbType.Integer, 32, Master.Tables("Master_info").Rows(0)("disp_pos"))
                AddParameter("@applied", OleDb.OleDbType.Integer, 32, Master.Tables("Master_info").Rows(0)("applied"))
                AddParameter("@rule_name", OleDb.OleDbType.Char, 300, Master.Tables("Master_info").Rows(0)("rule_name"))
                AddParameter("@time_value", OleDb.OleDbType.Integer, 32, Master.Tables("Master_info").Rows(0)("time_value"))
                AddParameter("@deduct_value", OleDb.OleDbType.Char, 30, Master.Tables("Master_info").Rows(0)("deduct_value"))
                AddParameter("@remarks", OleDb.OleDbType.Char, 200, Master.Tables("Master_info").Rows(0)("remarks"))
                AddParameter("@first_weekly_off", OleDb.OleDbType.Char, 30, Master.Tables("Master_info").Rows(0)("first_weekly_off"))
                AddParameter("@second_weekly_off", OleDb.OleDbType.Char, 30, Master.Tables("Master_info").Rows(0)("second_weekly_off"))

            ElseIf strMasterTag.ToUpper = "COMPMST" Then
                ' Unlike the branch insert, company rows store country, state and city as text
                ' names rather than ids. comp_tag is three characters and user_id is an integer
                ' taken from the row.
                SQL = "INSERT INTO company_Detail (id,code,company_nm,addressL1,addressL2" _
                     & ",country_nm,state_nm,city_nm,pin_code,phone_no,email_id,website" _
                     & ",tin_no,pan_no,comp_tag,user_id) values (@id,@code,@company_nm,@addressL1" _
                     & ",@addressL2,@country_nm,@state_nm,@city_nm,@pin_code,@phone_no" _
                     & ",@email_id,@website,@tin_no,@pan_no,@comp_tag,@user_id )"

                InitializeCommand(strDbtype)
                AddParameter("@id", OleDb.OleDbType.Integer, 32, Master.Tables("Master_info").Rows(0)("id"))
                AddParameter("@code", OleDb.OleDbType.Char, 15, Master.Tables("Master_info").Rows(0)("code"))
                AddParameter("@company_nm", OleDb.OleDbType.Char, 50, Master.Tables("Master_info").Rows(0)("company_nm"))
                AddParameter("@addressL1", OleDb.OleDbType.Char, 100, Master.Tables("Master_info").Rows(0)("addressL1"))
                AddParameter("@addressL2", OleDb.OleDbType.Char, 100, Master.Tables("Master_info").Rows(0)("addressL2"))
                AddParameter("@country_nm", OleDb.OleDbType.Char, 100, Master.Tables("Master_info").Rows(0)("country_nm"))
                AddParameter("@state_nm", OleDb.OleDbType.Char, 50, Master.Tables("Master_info").Rows(0)("state_nm"))
                AddParameter("@city_nm", OleDb.OleDbType.Char, 50, Master.Tables("Master_info").Rows(0)("city_nm"))
                AddParameter("@pin_code", OleDb.OleDbType.Char, 20, Master.Tables("Master_info").Rows(0)("pin_code"))
                AddParameter("@phone_no", OleDb.OleDbType.Char, 50, Master.Tables("Master_info").Rows(0)("phone_no"))
                AddParameter("@email_id", OleDb.OleDbType.Char, 100, Master.Tables("Master_info").Rows(0)("email_id"))
                AddParameter("@website", OleDb.OleDbType.Char, 100, Master.Tables("Master_info").Rows(0)("website"))
                AddParameter("@tin_no", OleDb.OleDbType.Char, 50, Master.Tables("Master_info").Rows(0)("tin_no"))
                AddParameter("@pan_no", OleDb.OleDbType.Char, 50, Master.Tables("Master_info").Rows(0)("pan_no"))
                AddParameter("@comp_tag", OleDb.OleDbType.Char, 3, Master.Tables("Master_info").Rows(0)("comp_tag"))
                AddParameter("@user_id", OleDb.OleDbType.Integer, 32, Master.Tables("Master_info").Rows(0)("user_id"))

            ElseIf strMasterTag.ToUpper = "WO_II" Then
                ' Adds one weekly-off entry for a category on date_apply. weekday_no is an
                ' integer, while weeklyoff_status and day_status are text.
                SQL = "insert into secondweeklyoff_tra (date_apply,category_id,weeklyoff_status" _
                          & ",day_status,weekday_no) " _
                          & "values (@date_apply,@category_id,@weeklyoff_status,@day_status,@weekday_no)"

                InitializeCommand(strDbtype)
                AddParameter("@date_apply", OleDb.OleDbType.Date, 16, Master.Tables("Master_info").Rows(0)("date_apply"))
                AddParameter("@category_id", OleDb.OleDbType.Integer, 32, Master.Tables("Master_info").Rows(0)("category_id"))
                AddParameter("@weeklyoff_status", OleDb.OleDbType.Char, 30, Master.Tables("Master_info").Rows(0)("weeklyoff_status"))
                AddParameter("@day_status", OleDb.OleDbType.Char, 20, Master.Tables("Master_info").Rows(0)("day_status"))
                AddParameter("@weekday_no", OleDb.OleDbType.Integer, 32, Master.Tables("Master_info").Rows(0)("weekday_no"))

            ElseIf strMasterTag.ToUpper = "LEAVE_ENTRY" Then
                ' Only this branch calls InitializeCommandArray, and only this branch queues into
                ' arrQuery. Both of its commands are added there in order, the leave record first
                ' and the balance deduction second.
                InitializeCommandArray()
                SQL = "insert into emp_leave_entry (id,employee_id,leave_group,leave_id,leave_from" _
                     & ",leave_till,leave_status,taken,is_approved, approval_id,reason" _
                     & ",remarks,start_time,end_time) " _
                     & "values (@id,@employee_id,@leave_group,@leave_id,@leave_from" _
                     & ",@leave_till,@leave_status,@taken,@is_approved, @approval_id,@reason" _
                     & ",@remarks,@start_time,@end_time)"

                ' The insert below uses named placeholders. Binding is still positional, so the
                ' calls follow the column order from id through end_time.
                InitializeCommand(strDbtype)
                AddParameter("@id", OleDb.OleDbType.Integer, 32, Master.Tables("Master_info").Rows(0)("id"))
                AddParameter("@employee_id", OleDb.OleDbType.Integer, 32, Master.Tables("Master_info").Rows(0)("employee_id"))
                AddParameter("@leave_group", OleDb.OleDbType.Integer, 32, Master.Tables("Master_info").Rows(0)("leave_group"))
                AddParameter("@leave_id", OleDb.OleDbType.Integer, 32, Master.Tables("Master_info").Rows(0)("leave_id"))
                AddParameter("@leave_from", OleDb.OleDbType.Date, 16, Master.Tables("Master_info").Rows(0)("leave_from"))
                AddParameter("@leave_till", OleDb.OleDbType.Date, 16, Master.Tables("Master_info").Rows(0)("leave_till"))
                AddParameter("@leave_status", OleDb.OleDbType.Char, 20, Master.Tables("Master_info").Rows(0)("leave_status"))
                ' taken is Decimal, so half days such as 0.5 keep their fraction. The same row
                ' value feeds the balance update below, so the amount recorded and the amount
                ' deducted come from one read of the row.
                AddParameter("@taken", OleDb.OleDbType.Decimal, 10, Master.Tables("Master_info").Rows(0)("taken"))
                AddParameter("@is_approved", OleDb.OleDbType.Char, 3, Master.Tables("Master_info").Rows(0)("is_approved"))
                AddParameter("@approval_id", OleDb.OleDbType.Integer, 32, Master.Tables("Master_info").Rows(0)("approval_id"))
                AddParameter("@reason", OleDb.OleDbType.Char, 100, Master.Tables("Master_info").Rows(0)("reason"))
                AddParameter("@remarks", OleDb.OleDbType.Char, 100, Master.Tables("Master_info").Rows(0)("remarks"))
                ' start_time and end_time are stored as full Date values beside leave_from and
                ' leave_till; nothing here checks that they fall inside that range.
                AddParameter("@start_time", OleDb.OleDbType.Date, 16, Master.Tables("Master_info").Rows(0)("start_time"))
                AddParameter("@end_time", OleDb.OleDbType.Date, 16, Master.Tables("Master_info").Rows(0)("end_time"))
                ' Queues the insert, then clears AccessCommand so this method's reference no
                ' longer points at the queued command before the update is built.
                arrQuery.Add(AccessCommand)
                AccessCommand = Nothing

                ' Subtracts the amount taken from the matching emp_leave row of the leave year
                ' (for_year to a year later) that holds leave_from. For example, a
                ' balance of 12 and taken of 1.5 leave 10.5. If no row matches, the
                ' update changes nothing and raises no error. Nothing in this statement stops the
                ' balance from going below zero.
                SQL = "update emp_leave set balance=(balance-?) where employee_id=? and leave_id=?" _
                    & " and leave_group=? and for_year<=? and dateadd('yyyy',1,for_year)>?"

                ' The ? markers bind in call order: taken, employee_id, leave_id, leave_group,
                ' then leave_from twice.
                ' This is not the column order of the insert above.
                InitializeCommand(strDbtype)
                AddParameter("@taken", OleDb.OleDbType.Decimal, 10, Master.Tables("Master_info").Rows(0)("taken"))
                AddParameter("@employee_id", OleDb.OleDbType.Integer, 32, Master.Tables("Master_info").Rows(0)("employee_id"))
                AddParameter("@leave_id", OleDb.OleDbType.Integer, 32, Master.Tables("Master_info").Rows(0)("leave_id"))
                AddParameter("@leave_group", OleDb.OleDbType.Integer, 32, Master.Tables("Master_info").Rows(0)("leave_group"))
                AddParameter("@leave_from", OleDb.OleDbType.Date, 16, Master.Tables("Master_info").Rows(0)("leave_from"))
                ' A ? marker takes one value each time it appears, so leave_from is added a second
                ' time under another name to fill the upper-bound test of the year window.
                AddParameter("@leave_from2", OleDb.OleDbType.Date, 16, Master.Tables("Master_info").Rows(0)("leave_from"))
                ' Queued second, after the leave insert, and the reference is cleared the same
                ' way.
                arrQuery.Add(AccessCommand)
                AccessCommand = Nothing

            ElseIf strMasterTag.ToUpper = "COMP_RULES" Then
                ' Adds one rule setting for one company. value is stored as text of up to 30
                ' characters whatever the rule is, and disp_pos and applied are integers.
                SQL = "insert into company_rules_tra (comp_id,rule_id,disp_pos,applied,value) " _
                    & "values (@comp_id,@rule_id,@disp_pos,@applied,@value)"

                InitializeCommand(strDbtype)
                AddParameter("@comp_id", OleDb.OleDbType.Integer, 32, Master.Tables("Master_info").Rows(0)("comp_id"))
                AddParameter("@rule_id", OleDb.OleDbType.Integer, 32, Master.Tables("Master_info").Rows(0)("rule_id"))
                AddParameter("@disp_pos", OleDb.OleDbType.Integer, 32, Master.Tables("Master_info").Rows(0)("disp_pos"))
                AddParameter("@applied", OleDb.OleDbType.Integer, 32, Master.Tables("Master_info").Rows(0)("applied"))
                AddParameter("@value", OleDb.OleDbType.Char, 30, Master.Tables("Master_info").Rows(0)("value"))

            ElseIf strMasterTag.ToUpper = "SHIFT_SCHEDULE" Then
                ' Copies every roster_tra row of the given roster into the employee's schedule,
                ' one row per roster day. shift_id is copied into both curr_shift_id and
                ' pre_shift_id, and cdate converts month_date to a date value. For example, roster
                ' 5 with 31 rows gives employee 7 thirty-one schedule rows. A roster with no rows
                ' inserts nothing and raises no error.
                SQL = "insert into emp_shift_schedule (month_date,employee_id,roster_id,shift_id,curr_shift_id,pre_shift_id) " _
                    & "select cdate(month_date),@employee_id, roster_id,shift_id, shift_id as curr_shift_id,shift_id " _
                    & "from roster_tra where roster_id=@roster_id"

                InitializeCommand(strDbtype)
                ' @employee_id appears in the SELECT list before @roster_id appears in the WHERE
                ' clause, which is why it is added first.
                AddParameter("@employee_id", OleDb.OleDbType.Integer, 32, Master.Tables("Master_info").Rows(0)("employee_id"))
                AddParameter("@roster_id", OleDb.OleDbType.Integer, 32, Master.Tables("Master_info").Rows(0)("roster_id"))

            ElseIf strMasterTag.ToUpper = "EMP_LEAVE" Then
                ' for_year marks the start of the leave year that the LEAVE_ENTRY update matches.
                ' For example, a row with for_year on 1 January is charged by leave entries whose
                ' leave_from falls on or after that day and before 1 January of the next year.
                ' balance is taken from the row as given and is not computed from opening and
                ' carry_forward here.
                SQL = "insert into emp_leave (employee_id,leave_group,leave_id,opening,balance" _
                & ",carry_forward,for_year) " _
                & "values (@employee_id,@leave_group,@leave_id,@opening,@balance" _
                & ",@carry_forward,@for_year)"

                InitializeCommand(strDbtype)
                AddParameter("@employee_id", OleDb.OleDbType.Integer, 32, Master.Tables("Master_info").Rows(0)("employee_id"))
                AddParameter("@leave_group", OleDb.OleDbType.Integer, 32, Master.Tables("Master_info").Rows(0)("leave_group"))
                AddParameter("@leave_id", OleDb.OleDbType.Integer, 32, Master.Tables("Master_info").Rows(0)("leave_id"))
                AddParameter("@opening", OleDb.OleDbType.Decimal, 12, Master.Tables("Master_info").Rows(0)("opening"))
                AddParameter("@balance", OleDb.OleDbType.Decimal, 12, Master.Tables("Master_info").Rows(0)("balance"))
                AddParameter("@carry_forward", OleDb.OleDbType.Decimal, 12, Master.Tables("Master_info").Rows(0)("carry_forward"))
                AddParameter("@for_year", OleDb.OleDbType.Date, 16, Master.Tables("Master_info").Rows(0)("for_year"))

            ElseIf strMasterTag.ToUpper = "TEMPLATE_MST" Then
                ' Column names are bracketed here. template_details is bound with a width of 1000,
                ' the widest text parameter in this method.
                SQL = "INSERT INTO template_master ([id],[name],[from_date],[to_date],[template_details],[remarks])" _
                   & "VALUES (@id,@name,@from_date,@to_date,@template_details,@remarks)"

                InitializeCommand(strDbtype)
                AddParameter("@id", OleDb.OleDbType.Integer, 32, Master.Tables("Master_info").Rows(0)("id"))
                AddParameter("@name", OleDb.OleDbType.Char, 50, Master.Tables("Master_info").Rows(0)("name"))
                AddParameter("@from_date", OleDb.OleDbType.Date, 16, Master.Tables("Master_info").Rows(0)("from_date"))
                AddParameter("@to_date", OleDb.OleDbType.Date, 16, Master.Tables("Master_info").Rows(0)("to_date"))
                AddParameter("@template_details", OleDb.OleDbType.Char, 1000, Master.Tables("Master_info").Rows(0)("template_details"))
                AddParameter("@remarks", OleDb.OleDbType.Char, 200, Master.Tables("Master_info").Rows(0)("remarks"))


            ElseIf strMasterTag.ToUpper = "EMAILCONFIQ" Then
                ' Unlike the other branches, SQL holds only a procedure name with no statement
                ' text. The values below reach that procedure as its parameters, in the order they
                ' are added.
                SQL = "sp_insert_emailsetup"

                InitializeCommand(strDbtype)
                ' The With block reads the same first row as the earlier branches; .Item("id") is
                ' equivalent to Rows(0)("id").
                With Master.Tables("Master_info").Rows(0)
                    AddParameter("@id", OleDb.OleDbType.Integer, 32, .Item("id"))
                    AddParameter("@sender", OleDb.OleDbType.Char, 40, .Item("sender"))
                    AddParameter("@mformat", OleDb.OleDbType.Char, 2, .Item("mformat"))
                    AddParameter("@host", OleDb.OleDbType.Char, 100, .Item("host"))
                    AddParameter("@username", OleDb.OleDbType.Char, 100, .Item("username"))
                    AddParameter("@password", OleDb.OleDbType.Char, 100, .Item("password"))
                    ' The row field and the parameter are both spelled fromAdress, so a DataSet
                    ' column spelled any other way fails the lookup.
                    AddParameter("@fromAdress", OleDb.OleDbType.Char, 125, .Item("fromAdress"))
                    AddParameter("@smtp_server", OleDb.OleDbType.Char, 200, .Item("smtp_server"))
                    AddParameter("@smtp_port", OleDb.OleDbType.Integer, 32, .Item("smtp_port"))
                    AddParameter("@is_default", OleDb.OleDbType.Char, 3, .Item("is_default"))
                End With

            ElseIf strMasterTag.ToUpper = "TEMPLATE" Then
                ' The parameter list must follow this column order: id, name, short_name,
                ' process_name, Template_tag, Process_Tag, mailheader, remarks.
                SQL = "INSERT INTO tbl_TemplateConfig (id,name,short_name,process_name,Template_tag,Process_Tag,mailheader,remarks)" _
                   & "VALUES (@id,@name,@short_name,@Process_name,@Template_tag,@Process_Tag,@mailheader,@remarks)"

                InitializeCommand(strDbtype)
                With Master.Tables("Master_info").Rows(0)
                    AddParameter("@id", OleDb.OleDbType.Integer, 32, .Item("id"))
                    AddParameter("@name", OleDb.OleDbType.Char, 40, .Item("name"))
                    AddParameter("@short_name", OleDb.OleDbType.Char, 40, .Item("short_name"))
                    AddParameter("@Process_name", OleDb.OleDbType.Char, 40, .Item("Process_name"))
                    AddParameter("@Template_tag", OleDb.OleDbType.Char, 40, .Item("Template_tag"))
                    ' The lower-case t in "@Process_tag" differs from the SQL placeholder. Only
                    ' this call's sixth position links the value to Process_Tag, and the row
                    ' lookup ignores case in the same way.
                    AddParameter("@Process_tag", OleDb.OleDbType.Char, 40, .Item("Process_tag"))
                    ' mailheader is bound with a width of 1000.
                    AddParameter("@mailheader", OleDb.OleDbType.Char, 1000, .Item("mailheader"))
                    AddParameter("@remarks", OleDb.OleDbType.Char, 200, .Item("remarks"))
                End With
            ElseIf strMasterTag.ToUpper = "SMSCONFIQ" Then
                ' Same naming pattern as the email template insert, plus Authentication_tag.
                ' sms_body is bound with a width of 160.
                SQL = "insert into tbl_SmsSetup (id,name,short_name,process_name,Template_tag,Process_Tag,Authentication_tag,sms_body,remarks) " _
                    & "values(@id,@name,@short_name,@process_name,@Template_tag,@Process_Tag,@Authentication_tag,@sms_body,@remarks)"

                InitializeCommand(strDbtype)
                With Master.Tables("Master_info").Rows(0)
                    AddParameter("@id", OleDb.OleDbType.Integer, 32, .Item("id"))
                    AddParameter("@name", OleDb.OleDbType.Char, 50, .Item("name"))
                    AddParameter("@short_name", OleDb.OleDbType.Char, 30, .Item("short_name"))
                    AddParameter("@Process_name", OleDb.OleDbType.Char, 40, .Item("Process_name"))
                    AddParameter("@Template_tag", OleDb.OleDbType.Char, 40, .Item("Template_tag"))
                    AddParameter("@Process_tag", OleDb.OleDbType.Char, 40, .Item("Process_tag"))
                    AddParameter("@Authentication_tag", OleDb.OleDbType.Char, 40, .Item("Authentication_tag"))
                    AddParameter("@sms_body", OleDb.OleDbType.Char, 160, .Item("sms_body"))
                    AddParameter("@remarks", OleDb.OleDbType.Char, 200, .Item("remarks"))
                End With

            ElseIf strMasterTag.ToUpper = "SMSAPI" Then
                ' api and message are each bound with a width of 500 and are stored as text
                ' exactly as the row holds them.
                SQL = "insert into tbl_sms_api (id,name,short_name,api,message,remarks) " _
                   & "values(@id,@name,@short_name,@api,@message,@remarks)"

                InitializeCommand(strDbtype)
                With Master.Tables("Master_info").Rows(0)
                    AddParameter("@id", OleDb.OleDbType.Integer, 32, .Item("id"))
                    AddParameter("@name", OleDb.OleDbType.Char, 50, .Item("name"))
                    AddParameter("@short_name", OleDb.OleDbType.Char, 30, .Item("short_name"))
                    AddParameter("@api", OleDb.OleDbType.Char, 500, .Item("api"))
                    AddParameter("@message", OleDb.OleDbType.Char, 500, .Item("message"))
                    AddParameter("@remarks", OleDb.OleDbType.Char, 200, .Item("remarks"))

                End With

            ElseIf strMasterTag.ToUpper = "REPORTTEMPLATE" Then
                ' Keyed by template_id rather than id, so the caller's row must carry a
                ' template_id column for this tag.
                SQL = "insert into tbl_ReportTemplate (template_id,Name,SortName,Report_type,Remarks,Header,Subheader) " _
                    & "values(@template_id,@Name,@SortName,@Report_type,@Remarks,@Header,@Subheader)"

                InitializeCommand(strDbtype)
                With Master.Tables("Master_info").Rows(0)
                    AddParameter("@template_id", OleDb.OleDbType.Integer, 32, .Item("template_id"))
                    AddParameter("@Name", OleDb.OleDbType.Char, 100, .Item("Name"))
                    AddParameter("@SortName", OleDb.OleDbType.Char, 50, .Item("SortName"))
                    AddParameter("@Report_type", OleDb.OleDbType.Char, 50, .Item("Report_type"))
                    AddParameter("@Remarks", OleDb.OleDbType.Char, 200, .Item("Remarks"))
                    AddParameter("@Header", OleDb.OleDbType.Char, 100, .Item("Header"))
                    AddParameter("@Subheader", OleDb.OleDbType.Char, 200, .Item("Subheader"))

                End With
            End If

        Catch ex As Exception
            ' Callers receive a plain Exception with the original message. Its inner exception is
            ' the caught exception's own InnerException, not the caught exception itself, so the
            ' original exception type is not attached.
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Sub

#End Region

End Class
