' Inserts one master or transaction record per call, choosing the target statement from the
' inherited strMasterTag and filling its parameters from the first row of the DataSet's
' Master_info table. For SQL Server, each tag branch sets SQL, calls InitializeCommand and then
' adds one parameter per value. The single ExecuteStoredProcedure call at the end runs whatever
' was prepared, and its Boolean becomes the result. Access and every other database type hand the
' same DataSet to AddMaster_Access or AddMaster_Oracle instead, and Access leave entries go
' through AddMaster_Multiple with arrQuery. strMasterTag must be set before the call, and
' Master_info's column names must match those read by the chosen branch.
Imports System.Data.SqlClient
Partial Public Class DalCommonMaster
    Inherits DALBase
    ''' <summary>
    ''' Returns True when ExecuteStoredProcedure reports success and False when it reports failure;
    ''' any other failure comes out as an exception. Only Rows(0) of Master_info is read. A table
    ''' with no rows throws IndexOutOfRangeException, which the Catch below rewraps, and any extra
    ''' rows are ignored. Inserting several shift breaks, roster days or group assignments therefore
    ''' takes one call per row. strDbType defaults to SQL when the argument is omitted.
    ''' </summary>
    Public Function AddMaster(ByVal Master As DataSet, Optional ByVal strDbType As String = "SQL") As Boolean
        Try
            ' Trim and ToUpper make " sql " and "Sql" both select SQL Server. The ACCESS test
            ' below upper-cases without trimming, so " Access " with spaces does not match it and
            ' falls to the Oracle branch. strMasterTag is upper-cased in every comparison, so the
            ' tag is case-insensitive. A Nothing tag throws NullReferenceException before any
            ' statement is built.
            If strDbType.Trim.ToUpper = "SQL" Then
                ' An employee is written through SP_Add_Employees rather than a plain insert. An
                ' exec text passes its arguments by position, so the order of names in this string
                ' must follow the procedure's own parameter order. Each @name in it must also
                ' match a parameter added below, so adding a field means extending both the string
                ' and the AddParameter calls.
                If strMasterTag.ToUpper = "EMPMST" Then
                    SQL = "exec [SP_Add_Employees] @employee_id,@employee_code,@employee_fname,@employee_lname,@gender," + _
                          "@comp_id,@branch_id,@department_id," + _
                          "@designation_id,@grade_id,@category_id,@birth_date,@join_date,@confirm_date,@resig_date,@left_date," + _
                          "@retire_date,@birth_Place,@card_no,@EmployeeRFIDNumber,@employment_type,@EmployeeDevicePassword,@EmployeeDeviceGroup,@father_fname,@father_lname,@monther_fname,@monther_lname," + _
                          "@res_address1,@res_address2,@res_country_id,@res_state_id,@res_city_id,@res_pincode,@per_address1,@per_address2,@per_country_id,@per_state_id,@per_city_id,@per_pincode,@res_phone_no,@res_mobile_no,@email," + _
                          "@bloodgroup,@physical_status,@extension_no,@login_name,@login_password,@holiday_group," + _
                          "@leave_group,@paygroup_id,@shift_groupid,@ot_alwd,@ot_grp_id,@bonus_alwd,@bonus_grp_id,@shift_roasterid,@marital_status," + _
                          "@nationality,@religion,@Social_Status,@machine_no,@bank_account,@bank_name,@bank_branch_name,@code_ifsc,@reason_resign," + _
                          "@pf_alwd,@pf_no,@esi_alwd,@esi_no,@Marriage_Date,@Emergency_No,@spouse_fname,@spouse_Lname,@passport_no,@passport_valid_dt,@drive_licence_no,@drive_licence_date,@drive_badge_Number,@drive_badge_exp_date,@Election_card_number,@Emp_Height_cms,@Emp_identy_mark,@Emp_DoctorName,@Emp_lwf_number,@Total_child,@Total_child_studying,@shift_id,@dev_admin,@is_active,@allowed_location,@mode_of_payment,@autoshift_alwd,@Compoff_alwd,@aadhar_no"

                    ' Every branch keeps the same order: assign SQL, call InitializeCommand with
                    ' the same strDbType, then add parameters. No AddParameter call anywhere comes
                    ' before its branch's InitializeCommand, and a new tag branch keeps that
                    ' sequence.
                    InitializeCommand(strDbType)
                    ' Each value is taken from the row as an Object and handed to AddParameter
                    ' unchanged, so an empty cell arrives as DBNull.Value. If a named column is
                    ' missing, DataRow.Item throws ArgumentException, which the Catch at the end
                    ' rewraps. Column lookup by name tries an exact match first and then falls
                    ' back to a case-insensitive one.
                    AddParameter("@employee_id", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0).Item("employee_id"))
                    AddParameter("@employee_code", SqlDbType.NVarChar, 50, Master.Tables("Master_info").Rows(0).Item("employee_code"))
                    AddParameter("@employee_fname", SqlDbType.NVarChar, 50, Master.Tables("Master_info").Rows(0).Item("employee_fname"))
                    AddParameter("@employee_lname", SqlDbType.NVarChar, 50, Master.Tables("Master_info").Rows(0).Item("employee_lname"))
                    AddParameter("@gender", SqlDbType.NVarChar, 10, Master.Tables("Master_info").Rows(0).Item("gender"))

                    ' Company, branch, department, designation, grade and category are passed as
                    ' integer ids. This branch does not look any of them up, so the procedure
                    ' receives whatever ids the row carries, including DBNull.
                    AddParameter("@comp_id", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0).Item("comp_id"))
                    AddParameter("@branch_id", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0).Item("branch_id"))
                    AddParameter("@department_id", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0).Item("department_id"))
                    AddParameter("@designation_id", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0).Item("designation_id"))
                    AddParameter("@grade_id", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0).Item("grade_id"))

                    AddParameter("@category_id", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0).Item("category_id"))
                    ' The seven dates from birth_date to retire_date are all typed DateTime. An
                    ' employee who has not resigned, left or retired can leave those cells as
                    ' DBNull, and they are sent that way without a placeholder date.
                    AddParameter("@birth_date", SqlDbType.DateTime, 16, Master.Tables("Master_info").Rows(0).Item("birth_date"))
                    AddParameter("@join_date", SqlDbType.DateTime, 16, Master.Tables("Master_info").Rows(0).Item("join_date"))
                    AddParameter("@confirm_date", SqlDbType.DateTime, 16, Master.Tables("Master_info").Rows(0).Item("confirm_date"))
                    AddParameter("@resig_date", SqlDbType.DateTime, 16, Master.Tables("Master_info").Rows(0).Item("resig_date"))

                    AddParameter("@left_date", SqlDbType.DateTime, 16, Master.Tables("Master_info").Rows(0).Item("left_date"))
                    AddParameter("@retire_date", SqlDbType.DateTime, 16, Master.Tables("Master_info").Rows(0).Item("retire_date"))
                    AddParameter("@birth_Place", SqlDbType.NVarChar, 50, Master.Tables("Master_info").Rows(0).Item("birth_Place"))
                    AddParameter("@card_no", SqlDbType.NVarChar, 50, Master.Tables("Master_info").Rows(0).Item("card_no"))
                    AddParameter("@EmployeeRFIDNumber", SqlDbType.NVarChar, 100, Master.Tables("Master_info").Rows(0).Item("EmployeeRFIDNumber"))
                    AddParameter("@employment_type", SqlDbType.NVarChar, 50, Master.Tables("Master_info").Rows(0).Item("employment_type"))
                    AddParameter("@EmployeeDevicePassword", SqlDbType.NVarChar, 50, Master.Tables("Master_info").Rows(0).Item("EmployeeDevicePassword"))
                    AddParameter("@EmployeeDeviceGroup", SqlDbType.NVarChar, 100, Master.Tables("Master_info").Rows(0).Item("EmployeeDeviceGroup"))

                    AddParameter("@father_fname", SqlDbType.NVarChar, 50, Master.Tables("Master_info").Rows(0).Item("father_fname"))
                    AddParameter("@father_lname", SqlDbType.NVarChar, 50, Master.Tables("Master_info").Rows(0).Item("father_lname"))
                    AddParameter("@monther_fname", SqlDbType.NVarChar, 50, Master.Tables("Master_info").Rows(0).Item("monther_fname"))
                    AddParameter("@monther_lname", SqlDbType.NVarChar, 50, Master.Tables("Master_info").Rows(0).Item("monther_lname"))

                    AddParameter("@res_address1", SqlDbType.NVarChar, 100, Master.Tables("Master_info").Rows(0).Item("res_address1"))
                    AddParameter("@res_address2", SqlDbType.NVarChar, 100, Master.Tables("Master_info").Rows(0).Item("res_address2"))

                    ' Residence and permanent addresses each carry country, state and city as
                    ' integer ids, unlike COMPMST further down, which stores those as names. The
                    ' two pincodes are VarChar of 20 rather than NVarChar.
                    AddParameter("@res_country_id", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0).Item("res_country_id"))
                    AddParameter("@res_state_id", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0).Item("res_state_id"))
                    AddParameter("@res_city_id", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0).Item("res_city_id"))
                    AddParameter("@res_pincode", SqlDbType.VarChar, 20, Master.Tables("Master_info").Rows(0).Item("res_pincode"))
                    AddParameter("@per_address1", SqlDbType.NVarChar, 100, Master.Tables("Master_info").Rows(0).Item("per_address1"))
                    AddParameter("@per_address2", SqlDbType.NVarChar, 100, Master.Tables("Master_info").Rows(0).Item("per_address2"))
                    AddParameter("@per_country_id", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0).Item("per_country_id"))
                    AddParameter("@per_state_id", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0).Item("per_state_id"))
                    AddParameter("@per_city_id", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0).Item("per_city_id"))
                    AddParameter("@per_pincode", SqlDbType.VarChar, 20, Master.Tables("Master_info").Rows(0).Item("per_pincode"))
                    AddParameter("@res_phone_no", SqlDbType.NVarChar, 50, Master.Tables("Master_info").Rows(0).Item("res_phone_no"))
                    AddParameter("@res_mobile_no", SqlDbType.NVarChar, 50, Master.Tables("Master_info").Rows(0).Item("res_mobile_no"))
                    AddParameter("@email", SqlDbType.NVarChar, 100, Master.Tables("Master_info").Rows(0).Item("email"))
                    ' For employees, blood group is sent as an integer id. STUDENTMST sends a
                    ' student's blood_group as NVarChar text of up to 20 characters, so values
                    ' from one form cannot be copied to the other as they are.
                    AddParameter("@bloodgroup", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0).Item("bloodgroup"))

                    AddParameter("@physical_status", SqlDbType.NVarChar, 30, Master.Tables("Master_info").Rows(0).Item("physical_status"))
                    AddParameter("@extension_no", SqlDbType.NVarChar, 20, Master.Tables("Master_info").Rows(0).Item("extension_no"))
                    AddParameter("@login_name", SqlDbType.NVarChar, 50, Master.Tables("Master_info").Rows(0).Item("login_name"))
                    AddParameter("@login_password", SqlDbType.NVarChar, 50, Master.Tables("Master_info").Rows(0).Item("login_password"))
                    ' The group ids follow. leave_group is also a key column of emp_leave and
                    ' emp_leave_entry in the EMP_LEAVE and LEAVE_ENTRY branches, which match on it
                    ' when charging leave against a balance.
                    AddParameter("@holiday_group", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0).Item("holiday_group"))
                    AddParameter("@leave_group", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0).Item("leave_group"))
                    AddParameter("@paygroup_id", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0).Item("paygroup_id"))
                    AddParameter("@shift_groupid", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0).Item("shift_groupid"))
                    ' ot_alwd, bonus_alwd, pf_alwd, esi_alwd and autoshift_alwd are
                    ' three-character NVarChar flags, wide enough for the "No" that @Compoff_alwd
                    ' sends below. Each allowance flag sits next to the group id or number that
                    ' goes with it.
                    AddParameter("@ot_alwd", SqlDbType.NVarChar, 3, Master.Tables("Master_info").Rows(0).Item("ot_alwd"))
                    AddParameter("@ot_grp_id", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0).Item("ot_grp_id"))
                    AddParameter("@bonus_alwd", SqlDbType.NVarChar, 3, Master.Tables("Master_info").Rows(0).Item("bonus_alwd"))
                    AddParameter("@bonus_grp_id", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0).Item("bonus_grp_id"))
                    AddParameter("@shift_roasterid", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0).Item("shift_roasterid"))

                    AddParameter("@marital_status", SqlDbType.NVarChar, 30, Master.Tables("Master_info").Rows(0).Item("marital_status"))
                    ' Nationality, religion and Social_Status go in as integer ids. They are the
                    ' same kind of key STUDENTMST sends as nationality, religion and
                    ' social_status.
                    AddParameter("@nationality", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0).Item("nationality"))
                    AddParameter("@religion", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0).Item("religion"))
                    AddParameter("@Social_Status", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0).Item("Social_Status"))
                    AddParameter("@machine_no", SqlDbType.NVarChar, 50, Master.Tables("Master_info").Rows(0).Item("machine_no"))
                    ' Bank details are plain text of 30 to 100 characters. They are stored as
                    ' given, with no check that the account, bank name and code_ifsc agree.
                    AddParameter("@bank_account", SqlDbType.NVarChar, 50, Master.Tables("Master_info").Rows(0).Item("bank_account"))

                    AddParameter("@bank_name", SqlDbType.NVarChar, 50, Master.Tables("Master_info").Rows(0).Item("bank_name"))
                    AddParameter("@bank_branch_name", SqlDbType.NVarChar, 100, Master.Tables("Master_info").Rows(0).Item("bank_branch_name"))
                    AddParameter("@code_ifsc", SqlDbType.NVarChar, 30, Master.Tables("Master_info").Rows(0).Item("code_ifsc"))
                    AddParameter("@reason_resign", SqlDbType.NVarChar, 100, Master.Tables("Master_info").Rows(0).Item("reason_resign"))
                    AddParameter("@pf_alwd", SqlDbType.NVarChar, 3, Master.Tables("Master_info").Rows(0).Item("pf_alwd"))
                    AddParameter("@pf_no", SqlDbType.NVarChar, 30, Master.Tables("Master_info").Rows(0).Item("pf_no"))
                    AddParameter("@esi_alwd", SqlDbType.NVarChar, 3, Master.Tables("Master_info").Rows(0).Item("esi_alwd"))
                    AddParameter("@esi_no", SqlDbType.NVarChar, 30, Master.Tables("Master_info").Rows(0).Item("esi_no"))

                    'Employee detail insert
                    AddParameter("@Marriage_Date", SqlDbType.DateTime, 16, Master.Tables("Master_info").Rows(0).Item("Marriage_Date"))
                    ' From here on come the detail fields of the employee record. All of them go
                    ' through the same procedure call as the fields above, so the employee and
                    ' detail fields reach the database together in one exec.
                    AddParameter("@Emergency_No", SqlDbType.NVarChar, 50, Master.Tables("Master_info").Rows(0).Item("Emergency_No"))
                    AddParameter("@spouse_fname", SqlDbType.NVarChar, 50, Master.Tables("Master_info").Rows(0).Item("spouse_fname"))
                    AddParameter("@spouse_Lname", SqlDbType.NVarChar, 50, Master.Tables("Master_info").Rows(0).Item("spouse_Lname"))
                    AddParameter("@passport_no", SqlDbType.NVarChar, 30, Master.Tables("Master_info").Rows(0).Item("passport_no"))
                    AddParameter("@passport_valid_dt", SqlDbType.DateTime, 16, Master.Tables("Master_info").Rows(0).Item("passport_valid_dt"))
                    AddParameter("@drive_licence_no", SqlDbType.NVarChar, 50, Master.Tables("Master_info").Rows(0).Item("drive_licence_no"))
                    AddParameter("@drive_licence_date", SqlDbType.DateTime, 16, Master.Tables("Master_info").Rows(0).Item("drive_licence_date"))
                    AddParameter("@drive_badge_Number", SqlDbType.NVarChar, 50, Master.Tables("Master_info").Rows(0).Item("drive_badge_Number"))
                    AddParameter("@drive_badge_exp_date", SqlDbType.DateTime, 16, Master.Tables("Master_info").Rows(0).Item("drive_badge_exp_date"))
                    AddParameter("@Election_card_number", SqlDbType.NVarChar, 50, Master.Tables("Master_info").Rows(0).Item("Election_card_number"))
                    ' Emp_Height_cms is the only Decimal among the employee's fields; Total_child
                    ' and Total_child_studying below are whole numbers sent as Int.
                    AddParameter("@Emp_Height_cms", SqlDbType.Decimal, 12, Master.Tables("Master_info").Rows(0).Item("Emp_Height_cms"))
                    AddParameter("@Emp_identy_mark", SqlDbType.NVarChar, 50, Master.Tables("Master_info").Rows(0).Item("Emp_identy_mark"))
                    AddParameter("@Emp_DoctorName", SqlDbType.NVarChar, 50, Master.Tables("Master_info").Rows(0).Item("Emp_DoctorName"))
                    AddParameter("@Emp_lwf_number", SqlDbType.NVarChar, 30, Master.Tables("Master_info").Rows(0).Item("Emp_lwf_number"))
                    AddParameter("@Total_child", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0).Item("Total_child"))
                    AddParameter("@Total_child_studying", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0).Item("Total_child_studying"))

                    AddParameter("@shift_id", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0).Item("shift_id"))
                    ' dev_admin is NVarChar of 10 and is_active is an integer, so the active state
                    ' travels as a number rather than a Yes/No flag like the allowance fields.
                    AddParameter("@dev_admin", SqlDbType.NVarChar, 10, Master.Tables("Master_info").Rows(0).Item("dev_admin"))
                    AddParameter("@is_active", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0).Item("is_active"))
                    ' allowed_location is the widest text in this branch at 300 VarChar
                    ' characters. mode_of_payment is VarChar of 20.
                    AddParameter("@allowed_location", SqlDbType.VarChar, 300, Master.Tables("Master_info").Rows(0).Item("allowed_location"))
                    AddParameter("@mode_of_payment", SqlDbType.VarChar, 20, Master.Tables("Master_info").Rows(0).Item("mode_of_payment"))
                    AddParameter("@autoshift_alwd", SqlDbType.NVarChar, 3, Master.Tables("Master_info").Rows(0).Item("autoshift_alwd"))
                    ' @Compoff_alwd is the only value here not read from the row. Every employee
                    ' added through this branch is sent "No" whatever Master_info holds, and the
                    ' row needs no Compoff_alwd column.
                    AddParameter("@Compoff_alwd", SqlDbType.NVarChar, 3, "No")
                    ' @aadhar_no closes the exec list above. It is NVarChar of 100 and is taken
                    ' from the aadhar_no column as it stands.
                    AddParameter("@aadhar_no", SqlDbType.NVarChar, 100, Master.Tables("Master_info").Rows(0).Item("aadhar_no"))
                ElseIf strMasterTag.ToUpper = "DEPARTMENT" Or _
                       strMasterTag.ToUpper = "DESIGNATION" Or _
                       strMasterTag.ToUpper = "GRADE" Or _
                       strMasterTag.ToUpper = "QUALIFICATION" Or _
                       strMasterTag.ToUpper = "BLOODGROUP" Or _
                       strMasterTag.ToUpper = "RELIGION" Or _
                       strMasterTag.ToUpper = "NATIONALITY" Or _
                       strMasterTag.ToUpper = "SOCIALSTATUS" Or _
                       strMasterTag.ToUpper = "LEAVETYPE" Or _
                       strMasterTag.ToUpper = "LEAVE_APPROVAL" Or _
                       strMasterTag.ToUpper = "ROLE" Or _
                       strMasterTag.ToUpper = "REPORTGROUPMASTER" Or _
                       strMasterTag.ToUpper = "OCCUPATION" Then

                    ' Thirteen tags share emp_common_master as one lookup table, told apart only
                    ' by the tag_type value the row supplies. Nothing here copies strMasterTag
                    ' into tag_type. without_pay and is_maternity are inserted for every one of
                    ' these tags, so the row must carry both columns, even for a department or
                    ' religion.
                    SQL = "insert into emp_common_master (id,name,tag_type,remarks,disp_name,without_pay,is_maternity) values (@id,@name,@tag_type,@remarks,@disp_name,@without_pay,@is_maternity)"

                    InitializeCommand(strDbType)
                    ' id comes from the row; nothing in this method generates or checks it. The
                    ' same holds for every branch that inserts an explicit id.
                    AddParameter("@id", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0).Item("id"))
                    AddParameter("@name", SqlDbType.NVarChar, 100, Master.Tables("Master_info").Rows(0).Item("name"))
                    AddParameter("@tag_type", SqlDbType.NVarChar, 20, Master.Tables("Master_info").Rows(0).Item("tag_type"))
                    AddParameter("@remarks", SqlDbType.NVarChar, 200, Master.Tables("Master_info").Rows(0).Item("remarks"))
                    AddParameter("@disp_name", SqlDbType.NVarChar, 100, Master.Tables("Master_info").Rows(0).Item("disp_name"))
                    AddParameter("@without_pay", SqlDbType.NVarChar, 3, Master.Tables("Master_info").Rows(0).Item("without_pay"))
                    AddParameter("@is_maternity", SqlDbType.NVarChar, 3, Master.Tables("Master_info").Rows(0).Item("is_maternity"))
                ElseIf strMasterTag.ToUpper = "BRANCH" Then

                    ' A branch row stores its address ids and its numbering settings side by side.
                    ' auto_series, prefix, suffix, start_no, numeric_width and pad_char are saved
                    ' as given, and nothing here combines them into a code.
                    SQL = "insert into branch_master (id,name,addressL1,addressL2,country_id,state_id,city_id,pin_code,branch_phoneno,branch_mobileno,branch_email,remarks,auto_series,prefix,suffix,start_no,numeric_width,pad_char) values (@id,@name,@addressL1,@addressL2,@country_id,@state_id,@city_id,@pin_code,@branch_phoneno,@branch_mobileno,@branch_email,@remarks,@auto_series,@prefix,@suffix,@start_no,@numeric_width,@pad_char)"

                    InitializeCommand(strDbType)
                    AddParameter("@id", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0).Item("id"))
                    AddParameter("@name", SqlDbType.NVarChar, 100, Master.Tables("Master_info").Rows(0).Item("name"))
                    AddParameter("@addressL1", SqlDbType.NVarChar, 100, Master.Tables("Master_info").Rows(0).Item("addressL1"))
                    AddParameter("@addressL2", SqlDbType.NVarChar, 100, Master.Tables("Master_info").Rows(0).Item("addressL2"))
                    AddParameter("@country_id", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0).Item("country_id"))
                    AddParameter("@state_id", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0).Item("state_id"))
                    AddParameter("@city_id", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0).Item("city_id"))
                    AddParameter("@pin_code", SqlDbType.NVarChar, 20, Master.Tables("Master_info").Rows(0).Item("pin_code"))
                    AddParameter("@branch_phoneno", SqlDbType.NVarChar, 50, Master.Tables("Master_info").Rows(0).Item("branch_phoneno"))
                    AddParameter("@branch_mobileno", SqlDbType.NVarChar, 50, Master.Tables("Master_info").Rows(0).Item("branch_mobileno"))
                    AddParameter("@branch_email", SqlDbType.NVarChar, 100, Master.Tables("Master_info").Rows(0).Item("branch_email"))
                    AddParameter("@remarks", SqlDbType.NVarChar, 200, Master.Tables("Master_info").Rows(0).Item("remarks"))
                    AddParameter("@auto_series", SqlDbType.NVarChar, 3, Master.Tables("Master_info").Rows(0).Item("auto_series"))
                    AddParameter("@prefix", SqlDbType.NVarChar, 10, Master.Tables("Master_info").Rows(0).Item("prefix"))
                    AddParameter("@suffix", SqlDbType.NVarChar, 10, Master.Tables("Master_info").Rows(0).Item("suffix"))
                    AddParameter("@start_no", SqlDbType.Int, 16, Master.Tables("Master_info").Rows(0).Item("start_no"))
                    AddParameter("@numeric_width", SqlDbType.Int, 16, Master.Tables("Master_info").Rows(0).Item("numeric_width"))
                    ' pad_char is a single NVarChar character. start_no and numeric_width above go
                    ' as Int, even though they are passed a size of 16 rather than the 32 used
                    ' elsewhere.
                    AddParameter("@pad_char", SqlDbType.NVarChar, 1, Master.Tables("Master_info").Rows(0).Item("pad_char"))
                ElseIf strMasterTag.ToUpper = "COUNTRY" Or _
                        strMasterTag.ToUpper = "STATE" Or _
                        strMasterTag.ToUpper = "CITY" Then
                    ' Countries, states and cities share one table. parent_id and tag_type both
                    ' come from the row, and this branch neither checks that a state's parent is a
                    ' country nor fills tag_type from strMasterTag. pin_code and std_code are
                    ' inserted at every level, so the row needs those columns even for a country.
                    SQL = "insert into country_state_city (id,name,parent_id,tag_type,remarks, pin_code,std_code) values (@id,@name,@parent_id,@tag_type,@remarks, @pin_code,@std_code)"

                    InitializeCommand(strDbType)
                    AddParameter("@id", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0).Item("id"))
                    AddParameter("@name", SqlDbType.NVarChar, 100, Master.Tables("Master_info").Rows(0).Item("name"))
                    AddParameter("@parent_id", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0).Item("parent_id"))
                    AddParameter("@tag_type", SqlDbType.NVarChar, 20, Master.Tables("Master_info").Rows(0).Item("tag_type"))
                    AddParameter("@remarks", SqlDbType.NVarChar, 200, Master.Tables("Master_info").Rows(0).Item("remarks"))
                    AddParameter("@pin_code", SqlDbType.NVarChar, 20, Master.Tables("Master_info").Rows(0).Item("pin_code"))
                    AddParameter("@std_code", SqlDbType.NVarChar, 20, Master.Tables("Master_info").Rows(0).Item("std_code"))

                ElseIf strMasterTag.ToUpper = "SHIFTMASTER" Then
                    ' Shift times are full DateTime values and every minute figure is an integer.
                    ' None is derived from another here, so the row must already be consistent.
                    ' For example, a shift from 09:00 to 17:30 needs the caller to send
                    ' shift_minute 510 (8.5 hours × 60).
                    SQL = "insert into shift_master (id,name,disp_name,shift_start,shift_end," & _
                    "shift_minute,expected_minute,totalbreak_no,apply_month," & _
                    "shift_status,halfday_end,halfday_minwork,grace_before,grace_after)" & _
                    " values (@id,@name,@disp_name,@shift_start,@shift_end," & _
                    "@shift_minute,@expected_minute,@totalbreak_no,@apply_month," & _
                    "@shift_status,@halfday_end,@halfday_minwork,@grace_before,@grace_after)"

                    InitializeCommand(strDbType)
                    AddParameter("@id", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0).Item("id"))
                    AddParameter("@name", SqlDbType.NVarChar, 50, Master.Tables("Master_info").Rows(0).Item("name"))
                    AddParameter("@disp_name", SqlDbType.NVarChar, 20, Master.Tables("Master_info").Rows(0).Item("disp_name"))
                    AddParameter("@shift_start", SqlDbType.DateTime, 16, Master.Tables("Master_info").Rows(0).Item("shift_start"))
                    AddParameter("@shift_end", SqlDbType.DateTime, 16, Master.Tables("Master_info").Rows(0).Item("shift_end"))
                    AddParameter("@shift_minute", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0).Item("shift_minute"))
                    AddParameter("@expected_minute", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0).Item("expected_minute"))
                    AddParameter("@totalbreak_no", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0).Item("totalbreak_no"))
                    AddParameter("@apply_month", SqlDbType.DateTime, 16, Master.Tables("Master_info").Rows(0).Item("apply_month"))
                    ' shift_status is a single Char, the only fixed-length character parameter in
                    ' the method.
                    AddParameter("@shift_status", SqlDbType.Char, 1, Master.Tables("Master_info").Rows(0).Item("shift_status"))
                    ' halfday_end is a time and halfday_minwork a count of minutes. grace_before
                    ' and grace_after are minutes too, stored as sent with no check against
                    ' shift_start or shift_end.
                    AddParameter("@halfday_end", SqlDbType.DateTime, 16, Master.Tables("Master_info").Rows(0).Item("halfday_end"))
                    AddParameter("@halfday_minwork", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0).Item("halfday_minwork"))
                    AddParameter("@grace_before", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0).Item("grace_before"))
                    AddParameter("@grace_after", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0).Item("grace_after"))

                ElseIf strMasterTag.ToUpper = "SHIFTBREAK" Then
                    ' One break of a shift per call, as on Access and Oracle.
                    SQL = "insert into shiftbreak_dtl (shift_id,name,start_time,end_time,total_minute,applicable_month) values (@shift_id,@name,@start_time,@end_time,@Total_minute,@applicable_month)"

                    InitializeCommand(strDbType)
                    ' A break names its shift only through shift_id. Total_minute is supplied
                    ' rather than derived, so a break from 13:00 to 13:45 must arrive as 45.
                    AddParameter("@shift_id", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0).Item("shift_id"))
                    AddParameter("@name", SqlDbType.NVarChar, 30, Master.Tables("Master_info").Rows(0).Item("name"))
                    AddParameter("@start_time", SqlDbType.DateTime, 16, Master.Tables("Master_info").Rows(0).Item("start_time"))
                    AddParameter("@end_time", SqlDbType.DateTime, 16, Master.Tables("Master_info").Rows(0).Item("end_time"))
                    AddParameter("@Total_minute", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0).Item("Total_minute"))
                    AddParameter("@applicable_month", SqlDbType.DateTime, 16, Master.Tables("Master_info").Rows(0).Item("applicable_month"))

                ElseIf strMasterTag.ToUpper = "SHIFTGROUP" Then
                    ' Shift groups share emp_common_master with the thirteen lookup tags above,
                    ' but insert only id, name, tag_type and disp_name. remarks, without_pay and
                    ' is_maternity are not part of this insert, and the row needs no such columns.
                    SQL = "insert into emp_common_master (id,name,tag_type,disp_name) values (@id,@name,@tag_type,@disp_name)"

                    InitializeCommand(strDbType)
                    AddParameter("@id", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0).Item("id"))
                    AddParameter("@name", SqlDbType.NVarChar, 100, Master.Tables("Master_info").Rows(0).Item("name"))
                    AddParameter("@tag_type", SqlDbType.NVarChar, 20, Master.Tables("Master_info").Rows(0).Item("tag_type"))
                    AddParameter("@disp_name", SqlDbType.NVarChar, 20, Master.Tables("Master_info").Rows(0).Item("disp_name"))

                ElseIf strMasterTag.ToUpper = "SHIFTGROUPDTL" Then
                    ' Each call assigns one master to one group. grp_id and master_id are
                    ' integers, tag_type names the kind of master, and applicable_month is the
                    ' effective date of the link. A group of three shifts therefore takes three
                    ' calls.
                    SQL = "insert into grp_master_assign (grp_id,master_id,tag_type,applicable_month) values (@grp_id,@master_id,@tag_type,@applicable_month)"

                    InitializeCommand(strDbType)
                    AddParameter("@grp_id", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0).Item("grp_id"))
                    AddParameter("@master_id", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0).Item("master_id"))
                    AddParameter("@tag_type", SqlDbType.NVarChar, 20, Master.Tables("Master_info").Rows(0).Item("tag_type"))
                    AddParameter("@applicable_month", SqlDbType.DateTime, 16, Master.Tables("Master_info").Rows(0).Item("applicable_month"))

                ElseIf strMasterTag.ToUpper = "EMP_Q" Then
                    ' Qualification rows carry no id of their own in the insert, only employee_id.
                    ' An employee with two degrees gets two calls with the same employee_id.
                    ' passing_year is text of up to 20 characters, not a number.
                    SQL = "insert into qualification (employee_id,class_id,college_name,marks_obtained,grade_obtained,passing_year)" & _
                    " values (@employee_id,@class_id,@college_name,@marks_obtained,@grade_obtained,@passing_year)"

                    InitializeCommand(strDbType)
                    AddParameter("@employee_id", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0).Item("employee_id"))
                    AddParameter("@class_id", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0).Item("class_id"))
                    AddParameter("@college_name", SqlDbType.NVarChar, 100, Master.Tables("Master_info").Rows(0).Item("college_name"))
                    AddParameter("@marks_obtained", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0).Item("marks_obtained"))
                    AddParameter("@grade_obtained", SqlDbType.NVarChar, 10, Master.Tables("Master_info").Rows(0).Item("grade_obtained"))
                    AddParameter("@passing_year", SqlDbType.NVarChar, 20, Master.Tables("Master_info").Rows(0).Item("passing_year"))

                ElseIf strMasterTag.ToUpper = "EMP_E" Then
                    ' Experience rows, like qualifications, are keyed only by employee_id.
                    ' total_exp is Decimal so fractional years can be sent, while annual_salary
                    ' goes as Int.
                    SQL = "insert into experience (employee_id,previous_company,designation,total_exp,annual_salary,reason_resign)" & _
                    " values (@employee_id,@previous_company,@designation,@total_exp,@annual_salary,@reason_resign)"

                    InitializeCommand(strDbType)
                    AddParameter("@employee_id", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0).Item("employee_id"))
                    AddParameter("@previous_company", SqlDbType.NVarChar, 100, Master.Tables("Master_info").Rows(0).Item("previous_company"))
                    AddParameter("@designation", SqlDbType.NVarChar, 100, Master.Tables("Master_info").Rows(0).Item("designation"))
                    AddParameter("@total_exp", SqlDbType.Decimal, 5, Master.Tables("Master_info").Rows(0).Item("total_exp"))
                    AddParameter("@annual_salary", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0).Item("annual_salary"))
                    AddParameter("@reason_resign", SqlDbType.NVarChar, 100, Master.Tables("Master_info").Rows(0).Item("reason_resign"))
                ElseIf strMasterTag.ToUpper = "ROSTERMASTER" Then
                    ' A roster row stores the pattern: shift group, date range, weekly offs,
                    ' on_days and days_status. The day-by-day rows are written separately through
                    ' ROSTERDETAILS, one roster_tra row per call, and SHIFT_SCHEDULE later copies
                    ' those rows for an employee.
                    SQL = "insert into roster_master(id,name,category_id,shift_grp_id,pattern_type,start_date,end_date,first_weekly_off,second_weekly_off,on_days,days_status) values(@id,@name,@category_id,@shift_grp_id,@pattern_type,@start_date,@end_date,@first_weekly_off,@second_weekly_off,@on_days,@days_status)"

                    InitializeCommand(strDbType)
                    AddParameter("@id", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0).Item("id"))
                    AddParameter("@name", SqlDbType.NVarChar, 50, Master.Tables("Master_info").Rows(0).Item("name"))
                    AddParameter("@category_id", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0).Item("category_id"))
                    AddParameter("@shift_grp_id", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0).Item("shift_grp_id"))
                    AddParameter("@pattern_type", SqlDbType.NVarChar, 40, Master.Tables("Master_info").Rows(0).Item("pattern_type"))
                    AddParameter("@start_date", SqlDbType.DateTime, 16, Master.Tables("Master_info").Rows(0).Item("start_date"))
                    AddParameter("@end_date", SqlDbType.DateTime, 16, Master.Tables("Master_info").Rows(0).Item("end_date"))
                    AddParameter("@first_weekly_off", SqlDbType.NVarChar, 20, Master.Tables("Master_info").Rows(0).Item("first_weekly_off"))
                    AddParameter("@Second_weekly_off", SqlDbType.NVarChar, 20, Master.Tables("Master_info").Rows(0).Item("Second_weekly_off"))
                    AddParameter("@on_days", SqlDbType.NVarChar, 20, Master.Tables("Master_info").Rows(0).Item("on_days"))
                    AddParameter("@days_status", SqlDbType.NVarChar, 100, Master.Tables("Master_info").Rows(0).Item("days_status"))

                ElseIf strMasterTag.ToUpper = "ROSTERDETAILS" Then
                    ' Each call adds one day of a roster. month_date keeps whatever time of day
                    ' the row carries, and SHIFT_SCHEDULE strips that time when it copies the day.
                    ' day_status is an integer here, while work_status is text of up to 40
                    ' characters.
                    SQL = "insert into roster_tra(shift_id,roster_id,month_date,day_status,work_status) values(@shift_id,@roster_id,@month_date,@day_status,@work_status)"

                    InitializeCommand(strDbType)
                    AddParameter("@shift_id", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0).Item("shift_id"))
                    AddParameter("@roster_id", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0).Item("roster_id"))
                    AddParameter("@month_date", SqlDbType.DateTime, 16, Master.Tables("Master_info").Rows(0).Item("month_date"))
                    AddParameter("@day_status", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0).Item("day_status"))
                    AddParameter("@work_status", SqlDbType.NVarChar, 40, Master.Tables("Master_info").Rows(0).Item("work_status"))

                ElseIf strMasterTag.ToUpper = "HOLIDAYMST" Then
                    ' One row per holiday. The date column is named date in holiday_master and is
                    ' filled from a Master_info column of the same name, while category is free
                    ' text of up to 30 characters.
                    SQL = "insert into holiday_master (id,name,date,category,remarks) values (@id,@name,@date,@category,@remarks)"

                    InitializeCommand(strDbType)
                    AddParameter("@id", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0).Item("id"))
                    AddParameter("@name", SqlDbType.NVarChar, 50, Master.Tables("Master_info").Rows(0).Item("name"))
                    AddParameter("@date", SqlDbType.DateTime, 16, Master.Tables("Master_info").Rows(0).Item("date"))
                    AddParameter("@category", SqlDbType.NVarChar, 30, Master.Tables("Master_info").Rows(0).Item("category"))
                    AddParameter("@remarks", SqlDbType.NVarChar, 200, Master.Tables("Master_info").Rows(0).Item("remarks"))
                ElseIf strMasterTag.ToUpper = "HOLIDAYGROUP" Then
                    ' Each call links one holiday_id to a group under the row's id and group_name.
                    ' A group holding five holidays therefore takes five calls.
                    SQL = "insert into holidaygroup_master (id,holiday_id,group_name,remarks) values (@id,@holiday_id,@group_name,@remarks)"

                    InitializeCommand(strDbType)
                    AddParameter("@id", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0).Item("id"))
                    AddParameter("@holiday_id", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0).Item("holiday_id"))
                    AddParameter("@group_name", SqlDbType.NVarChar, 50, Master.Tables("Master_info").Rows(0).Item("group_name"))
                    AddParameter("@remarks", SqlDbType.NVarChar, 200, Master.Tables("Master_info").Rows(0).Item("remarks"))
                ElseIf strMasterTag.ToUpper = "COMPMST" Then
                    ' Unlike the branch and school branches, the company keeps country, state and
                    ' city as names (country_nm, state_nm, city_nm) rather than ids. user_id is an
                    ' integer taken from the row.
                    SQL = "INSERT INTO company_Detail (" & _
                                                         "id," & _
                                                         "code," & _
                                                         "company_nm," & _
                                                         "addressL1," & _
                                                         "addressL2," & _
                                                         "country_nm," & _
                                                         "state_nm," & _
                                                         "city_nm," & _
                                                         "pin_code," & _
                                                         "phone_no," & _
                                                         "email_id," & _
                                                         "website," & _
                                                         "tin_no," & _
                                                         "pan_no," & _
                                                         "comp_tag," & _
                                                         "user_id) values " & _
                                                        "(@id," & _
                                                         "@code," & _
                                                         "@company_nm," & _
                                                         "@addressL1," & _
                                                         "@addressL2," & _
                                                         "@country_nm," & _
                                                         "@state_nm," & _
                                                         "@city_nm," & _
                                                         "@pin_code," & _
                                                         "@phone_no," & _
                                                         "@email_id," & _
                                                         "@website," & _
                                                         "@tin_no," & _
                                                         "@pan_no," & _
                                                         "@comp_tag," & _
                                                         "@user_id )"
                    InitializeCommand(strDbType)
                    AddParameter("@id", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0).Item("id"))
                    ' code is limited to 15 characters and company_nm to 50, the tightest text
                    ' sizes in this branch. comp_tag is a three-character flag like the Yes/No
                    ' fields elsewhere.
                    AddParameter("@code", SqlDbType.NVarChar, 15, Master.Tables("Master_info").Rows(0).Item("code"))
                    AddParameter("@company_nm", SqlDbType.NVarChar, 50, Master.Tables("Master_info").Rows(0).Item("company_nm"))
                    AddParameter("@addressL1", SqlDbType.NVarChar, 100, Master.Tables("Master_info").Rows(0).Item("addressL1"))
                    AddParameter("@addressL2", SqlDbType.NVarChar, 100, Master.Tables("Master_info").Rows(0).Item("addressL2"))
                    AddParameter("@country_nm", SqlDbType.NVarChar, 100, Master.Tables("Master_info").Rows(0).Item("country_nm"))
                    AddParameter("@state_nm", SqlDbType.NVarChar, 50, Master.Tables("Master_info").Rows(0).Item("state_nm"))
                    AddParameter("@city_nm", SqlDbType.NVarChar, 50, Master.Tables("Master_info").Rows(0).Item("city_nm"))
                    AddParameter("@pin_code", SqlDbType.NVarChar, 20, Master.Tables("Master_info").Rows(0).Item("pin_code"))
                    AddParameter("@phone_no", SqlDbType.NVarChar, 50, Master.Tables("Master_info").Rows(0).Item("phone_no"))
                    AddParameter("@email_id", SqlDbType.NVarChar, 100, Master.Tables("Master_info").Rows(0).Item("email_id"))
                    AddParameter("@website", SqlDbType.NVarChar, 100, Master.Tables("Master_info").Rows(0).Item("website"))
                    AddParameter("@tin_no", SqlDbType.NVarChar, 50, Master.Tables("Master_info").Rows(0).Item("tin_no"))
                    AddParameter("@pan_no", SqlDbType.NVarChar, 50, Master.Tables("Master_info").Rows(0).Item("pan_no"))
                    AddParameter("@comp_tag", SqlDbType.NVarChar, 3, Master.Tables("Master_info").Rows(0).Item("comp_tag"))
                    AddParameter("@user_id", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0).Item("user_id"))
                ElseIf strMasterTag.ToUpper = "WO_II" Then
                    ' A second-weekly-off rule for an employee category: the date it applies from,
                    ' a weeklyoff_status text, a day_status text and an integer weekday_no.
                    ' STU_WO_II below writes the same shape to the student table, keyed by
                    ' studentgroup_id instead of category_id.
                    SQL = "insert into secondweeklyoff_tra (date_apply,category_id,weeklyoff_status,day_status,weekday_no) values (@date_apply,@category_id,@weeklyoff_status,@day_status,@weekday_no)"
                    InitializeCommand(strDbType)
                    AddParameter("@date_apply", SqlDbType.DateTime, 16, Master.Tables("Master_info").Rows(0).Item("date_apply"))
                    AddParameter("@category_id", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0).Item("category_id"))
                    AddParameter("@weeklyoff_status", SqlDbType.NVarChar, 30, Master.Tables("Master_info").Rows(0).Item("weeklyoff_status"))
                    AddParameter("@day_status", SqlDbType.NVarChar, 20, Master.Tables("Master_info").Rows(0).Item("day_status"))
                    AddParameter("@weekday_no", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0).Item("weekday_no"))
                ElseIf strMasterTag.ToUpper = "STU_WO_II" Then
                    SQL = "insert into student_secondweeklyoff_tra (date_apply,studentgroup_id,weeklyoff_status,day_status,weekday_no) values (@date_apply,@studentgroup_id,@weeklyoff_status,@day_status,@weekday_no)"
                    InitializeCommand(strDbType)
                    ' The five columns match WO_II one for one except the group key, so a change
                    ' to the shape of one weekly-off table usually needs the same change in the
                    ' other branch.
                    AddParameter("@date_apply", SqlDbType.DateTime, 16, Master.Tables("Master_info").Rows(0).Item("date_apply"))
                    AddParameter("@studentgroup_id", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0).Item("studentgroup_id"))
                    AddParameter("@weeklyoff_status", SqlDbType.NVarChar, 30, Master.Tables("Master_info").Rows(0).Item("weeklyoff_status"))
                    AddParameter("@day_status", SqlDbType.NVarChar, 20, Master.Tables("Master_info").Rows(0).Item("day_status"))
                    AddParameter("@weekday_no", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0).Item("weekday_no"))
                ElseIf strMasterTag.ToUpper = "LEAVE_ENTRY" Then
                    ' The insert and the balance update run as one batch and share @taken,
                    ' @employee_id, @leave_id and @leave_group, so the entry and its deduction
                    ' must always be changed together. Nothing in this text wraps the two
                    ' statements in a transaction. The update matches every emp_leave row for that
                    ' employee, leave and group whose leave year (for_year to a year later) holds leave_from. If no row matches, the
                    ' entry is still inserted and no balance changes. No lower bound is applied: a
                    ' balance of 1 with 1.5 taken becomes -0.5, and a NULL balance stays NULL.
                    SQL = "insert into emp_leave_entry (id,employee_id,leave_group,leave_id,leave_from,leave_till,leave_status,taken,is_approved, approval_id," & _
                                                                    "reason,remarks,start_time,end_time) values (@id,@employee_id,@leave_group,@leave_id,@leave_from,@leave_till,@leave_status,@taken,@is_approved, @approval_id," & _
                                                                    "@reason,@remarks,@start_time,@end_time)" & _
                                    " update emp_leave set balance=(balance-@taken)" & _
                                    " where employee_id=@employee_id and leave_id=@leave_id and leave_group=@leave_group and for_year<=@leave_from and dateadd(year,1,for_year)>@leave_from"

                    InitializeCommand(strDbType)
                    AddParameter("@id", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0).Item("id"))
                    AddParameter("@employee_id", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0).Item("employee_id"))
                    AddParameter("@leave_group", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0).Item("leave_group"))
                    AddParameter("@leave_id", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0).Item("leave_id"))
                    ' @leave_from serves two purposes. It is stored as the entry's start, and it
                    ' also chooses the emp_leave year whose window contains it. An entry is
                    ' therefore charged to the year it starts in, even when leave_till falls in
                    ' the following year.
                    AddParameter("@leave_from", SqlDbType.DateTime, 16, Master.Tables("Master_info").Rows(0).Item("leave_from"))
                    AddParameter("@leave_till", SqlDbType.DateTime, 16, Master.Tables("Master_info").Rows(0).Item("leave_till"))
                    AddParameter("@leave_status", SqlDbType.NVarChar, 20, Master.Tables("Master_info").Rows(0).Item("leave_status"))
                    ' @taken is both the inserted value and the amount subtracted in the update.
                    ' It is Decimal, so a half-day entry of 0.5 lowers a balance of 3 to 2.5.
                    AddParameter("@taken", SqlDbType.Decimal, 10, Master.Tables("Master_info").Rows(0).Item("taken"))
                    ' is_approved is a three-character flag and approval_id an integer. Both are
                    ' stored as sent, and the balance is reduced in the same batch whatever their
                    ' values.
                    AddParameter("@is_approved", SqlDbType.NVarChar, 3, Master.Tables("Master_info").Rows(0).Item("is_approved"))
                    AddParameter("@approval_id", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0).Item("approval_id"))
                    AddParameter("@reason", SqlDbType.NVarChar, 100, Master.Tables("Master_info").Rows(0).Item("reason"))
                    AddParameter("@remarks", SqlDbType.NVarChar, 100, Master.Tables("Master_info").Rows(0).Item("remarks"))
                    ' start_time and end_time are separate DateTime parameters next to leave_from
                    ' and leave_till. They are stored as given and play no part in the balance
                    ' update.
                    AddParameter("@start_time", SqlDbType.DateTime, 16, Master.Tables("Master_info").Rows(0).Item("start_time"))
                    AddParameter("@end_time", SqlDbType.DateTime, 16, Master.Tables("Master_info").Rows(0).Item("end_time"))
                ElseIf strMasterTag.ToUpper = "COMP_RULES" Then
                    ' applied is an integer and value is text of up to 30 characters, so a numeric
                    ' rule setting travels as a string. disp_pos is stored as sent for ordering
                    ' the rule within its company.
                    SQL = "insert into company_rules_tra (comp_id,rule_id,disp_pos,applied,value) values (@comp_id,@rule_id,@disp_pos,@applied,@value)"

                    InitializeCommand(strDbType)
                    AddParameter("@comp_id", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0).Item("comp_id"))
                    AddParameter("@rule_id", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0).Item("rule_id"))
                    AddParameter("@disp_pos", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0).Item("disp_pos"))
                    AddParameter("@applied", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0).Item("applied"))
                    AddParameter("@value", SqlDbType.NVarChar, 30, Master.Tables("Master_info").Rows(0).Item("value"))

                ElseIf strMasterTag.ToUpper = "SHIFT_SCHEDULE" Then
                    ' This copies every roster_tra row of @roster_id into the employee's schedule
                    ' in a single statement, so the ROSTERDETAILS rows for that roster must
                    ' already exist; if there are none, nothing is inserted. Converting month_date
                    ' to text with style 112 (yyyymmdd) and casting it back drops the time
                    ' of day, so a month_date at 14:30 is stored as midnight of the same day. The
                    ' cast back reads that unseparated form the same way under any session date
                    ' format. The roster's shift_id is written
                    ' to shift_id, curr_shift_id and pre_shift_id alike, so all three start out
                    ' equal.
                    SQL = "insert into emp_shift_schedule (month_date,employee_id,roster_id,shift_id,curr_shift_id,pre_shift_id) select cast(convert(varchar(8),month_date,112) as datetime) as month_date,@employee_id, roster_id,shift_id, shift_id as curr_shift_id,shift_id from roster_tra where roster_id=@roster_id"
                    InitializeCommand(strDbType)
                    ' Only two parameters are needed because every other column comes from
                    ' roster_tra. @employee_id is the one value not found there, and @roster_id
                    ' picks which roster's days are copied.
                    AddParameter("@employee_id", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0).Item("employee_id"))
                    AddParameter("@roster_id", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0).Item("roster_id"))

                ElseIf strMasterTag.ToUpper = "EMP_LEAVE" Then
                    ' Creates the balance row that LEAVE_ENTRY later decrements. That update
                    ' matches employee_id, leave_id and leave_group exactly and needs leave_from
                    ' inside the year starting at for_year, so for_year fixes which entries this
                    ' row serves. balance is not computed from opening and carry_forward here; the
                    ' row's own figure is stored.
                    SQL = "insert into emp_leave (employee_id,leave_group,leave_id,opening,balance,carry_forward,for_year) values (@employee_id,@leave_group,@leave_id,@opening,@balance,@carry_forward,@for_year)"
                    InitializeCommand(strDbType)
                    AddParameter("@employee_id", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0).Item("employee_id"))
                    AddParameter("@leave_group", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0).Item("leave_group"))
                    AddParameter("@leave_id", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0).Item("leave_id"))
                    AddParameter("@opening", SqlDbType.Decimal, 12, Master.Tables("Master_info").Rows(0).Item("opening"))
                    AddParameter("@balance", SqlDbType.Decimal, 12, Master.Tables("Master_info").Rows(0).Item("balance"))
                    AddParameter("@carry_forward", SqlDbType.Decimal, 12, Master.Tables("Master_info").Rows(0).Item("carry_forward"))
                    AddParameter("@for_year", SqlDbType.DateTime, 16, Master.Tables("Master_info").Rows(0).Item("for_year"))

                ElseIf strMasterTag.ToUpper = "TEMPLATE_MST" Then
                    ' Column names are bracketed in this insert only. template_details is the
                    ' widest field at 1000 VarChar characters, and from_date and to_date are
                    ' stored as sent with no ordering check.
                    SQL = "INSERT INTO template_master ([id],[name],[from_date],[to_date],[template_details],[remarks])VALUES (@id,@name,@from_date,@to_date,@template_details,@remarks)"

                    InitializeCommand(strDbType)
                    AddParameter("@id", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0).Item("id"))
                    AddParameter("@name", SqlDbType.VarChar, 50, Master.Tables("Master_info").Rows(0).Item("name"))
                    AddParameter("@from_date", SqlDbType.DateTime, 16, Master.Tables("Master_info").Rows(0).Item("from_date"))
                    AddParameter("@to_date", SqlDbType.DateTime, 16, Master.Tables("Master_info").Rows(0).Item("to_date"))
                    AddParameter("@template_details", SqlDbType.VarChar, 1000, Master.Tables("Master_info").Rows(0).Item("template_details"))
                    AddParameter("@remarks", SqlDbType.VarChar, 200, Master.Tables("Master_info").Rows(0).Item("remarks"))

                ElseIf strMasterTag.ToUpper = "EMAILCONFIQ" Then
                    ' SQL holds only a procedure name with no parameter list, unlike the exec
                    ' texts of EMPMST, STUDENTMST and BATCHMST. The parameters added below are the
                    ' only link between the row and the procedure's arguments, so their names must
                    ' match the procedure's.
                    SQL = "sp_insert_emailsetup"
                    InitializeCommand(strDbType)
                    ' The With block evaluates Rows(0) once, and each .Item inside reads a column
                    ' of that same row. This gives the same values as the repeated
                    ' Master.Tables("Master_info").Rows(0) chains in other branches.
                    With Master.Tables("Master_info").Rows(0)
                        AddParameter("@id", SqlDbType.Int, 32, .Item("id"))
                        AddParameter("@sender", SqlDbType.VarChar, 40, .Item("sender"))
                        AddParameter("@mformat", SqlDbType.VarChar, 2, .Item("mformat"))
                        AddParameter("@host", SqlDbType.VarChar, 100, .Item("host"))
                        AddParameter("@username", SqlDbType.VarChar, 100, .Item("username"))
                        AddParameter("@password", SqlDbType.VarChar, 100, .Item("password"))
                        AddParameter("@fromAdress", SqlDbType.VarChar, 125, .Item("fromAdress"))
                        AddParameter("@smtp_server", SqlDbType.VarChar, 200, .Item("smtp_server"))
                        ' smtp_port is the only integer besides id. is_default is a
                        ' three-character flag like the Yes/No fields elsewhere, and mformat is
                        ' limited to two characters.
                        AddParameter("@smtp_port", SqlDbType.Int, 32, .Item("smtp_port"))
                        AddParameter("@is_default", SqlDbType.VarChar, 3, .Item("is_default"))
                    End With

                ElseIf strMasterTag.ToUpper = "TEMPLATE" Then
                    ' The two string pieces join as "...type)VALUES (..."; SQL Server needs no
                    ' space after a closing parenthesis, so the text parses as one insert.
                    SQL = "INSERT INTO tbl_TemplateConfig (id,name,short_name,process_name,Template_tag,Process_Tag,mailheader,remarks,type)" & _
                            "VALUES (@id,@name,@short_name,@Process_name,@Template_tag,@Process_Tag,@mailheader,@remarks,@type)"

                    InitializeCommand(strDbType)
                    With Master.Tables("Master_info").Rows(0)
                        AddParameter("@id", SqlDbType.Int, 32, .Item("id"))
                        AddParameter("@name", SqlDbType.VarChar, 40, .Item("name"))
                        AddParameter("@short_name", SqlDbType.VarChar, 40, .Item("short_name"))
                        AddParameter("@Process_name", SqlDbType.VarChar, 40, .Item("Process_name"))
                        AddParameter("@Template_tag", SqlDbType.VarChar, 40, .Item("Template_tag"))
                        AddParameter("@Process_tag", SqlDbType.VarChar, 40, .Item("Process_tag"))
                        ' mailheader is the widest column at 1000 VarChar characters. The other
                        ' name and tag fields are capped at 40 characters and remarks at 200.
                        AddParameter("@mailheader", SqlDbType.VarChar, 1000, .Item("mailheader"))
                        AddParameter("@remarks", SqlDbType.VarChar, 200, .Item("remarks"))
                        AddParameter("@type", SqlDbType.VarChar, 50, .Item("type"))
                    End With
                ElseIf strMasterTag.ToUpper = "SMSCONFIQ" Then
                    ' Same name, tag and remarks columns as TEMPLATE, plus Authentication_tag and
                    ' an sms_body of up to 160 characters. The row's Process_name and Process_tag
                    ' columns feed the process_name and Process_Tag placeholders.
                    SQL = "insert into tbl_SmsSetup (id,name,short_name,process_name,Template_tag,Process_Tag,Authentication_tag,sms_body,remarks) values(@id,@name,@short_name,@process_name,@Template_tag,@Process_Tag,@Authentication_tag,@sms_body,@remarks)"
                    InitializeCommand(strDbType)
                    With Master.Tables("Master_info").Rows(0)
                        AddParameter("@id", SqlDbType.Int, 32, .Item("id"))
                        AddParameter("@name", SqlDbType.VarChar, 50, .Item("name"))
                        AddParameter("@short_name", SqlDbType.VarChar, 30, .Item("short_name"))
                        AddParameter("@Process_name", SqlDbType.VarChar, 40, .Item("Process_name"))
                        AddParameter("@Template_tag", SqlDbType.VarChar, 40, .Item("Template_tag"))
                        AddParameter("@Process_tag", SqlDbType.VarChar, 40, .Item("Process_tag"))
                        AddParameter("@Authentication_tag", SqlDbType.VarChar, 40, .Item("Authentication_tag"))
                        AddParameter("@sms_body", SqlDbType.VarChar, 160, .Item("sms_body"))
                        AddParameter("@remarks", SqlDbType.VarChar, 200, .Item("remarks"))
                    End With
                ElseIf strMasterTag.ToUpper = "SMSEMAIL_LOG" Then
                    ' One SMS or e-mail that went out, stamped with the server's time.
                    SQL = "insert into tbl_SMSEmail_Log (userId,user_type,TranactionTime,logtype,mobileNo,SMS,SMSResponse,emailId,Email,EmailResponse) " & _
                        "values (@userId,@user_type,getdate(),@logtype,@mobileNo,@SMS,@SMSResponse,@emailId,@Email,@EmailResponse)"
                    InitializeCommand(strDbType)
                    With Master.Tables("Master_info").Rows(0)
                        ' userId is the only typed value. The eight text columns are added in a
                        ' loop with size -1, which SqlClient uses for nvarchar(max), so long
                        ' message bodies and provider responses are not cut to a fixed width.
                        AddParameter("@userId", SqlDbType.Int, 32, .Item("userId"))
                        ' Each name in the array is both the row's column and, with "@" in front,
                        ' a placeholder in the text above. Adding a logged field means extending
                        ' both the column list in SQL and this array.
                        For Each strCol As String In {"user_type", "logtype", "mobileNo", "SMS", "SMSResponse", "emailId", "Email", "EmailResponse"}
                            AddParameter("@" & strCol, SqlDbType.NVarChar, -1, .Item(strCol))
                        Next
                    End With
                ElseIf strMasterTag.ToUpper = "SMSAPI" Then
                    ' api and message are each VarChar of 500, the largest fields here. name and
                    ' short_name follow the same 50 and 30 sizes as SMSCONFIQ.
                    SQL = "insert into tbl_sms_api (id,name,short_name,api,message,remarks) values(@id,@name,@short_name,@api,@message,@remarks)"
                    InitializeCommand(strDbType)
                    With Master.Tables("Master_info").Rows(0)
                        AddParameter("@id", SqlDbType.Int, 32, .Item("id"))
                        AddParameter("@name", SqlDbType.VarChar, 50, .Item("name"))
                        AddParameter("@short_name", SqlDbType.VarChar, 30, .Item("short_name"))
                        AddParameter("@api", SqlDbType.VarChar, 500, .Item("api"))
                        AddParameter("@message", SqlDbType.VarChar, 500, .Item("message"))
                        AddParameter("@remarks", SqlDbType.VarChar, 200, .Item("remarks"))
                    End With
                ElseIf strMasterTag.ToUpper = "REPORTTEMPLATE" Then
                    ' Report templates key on template_id rather than id. Header and Subheader are
                    ' stored as given text of 100 and 200 characters.
                    SQL = "insert into tbl_ReportTemplate (template_id,Name,SortName,Report_type,Remarks,Header,Subheader) values(@template_id,@Name,@SortName,@Report_type,@Remarks,@Header,@Subheader)"
                    InitializeCommand(strDbType)
                    With Master.Tables("Master_info").Rows(0)
                        AddParameter("@template_id", SqlDbType.Int, 32, .Item("template_id"))
                        AddParameter("@Name", SqlDbType.VarChar, 100, .Item("Name"))
                        AddParameter("@SortName", SqlDbType.VarChar, 50, .Item("SortName"))
                        AddParameter("@Report_type", SqlDbType.VarChar, 50, .Item("Report_type"))
                        AddParameter("@Remarks", SqlDbType.VarChar, 200, .Item("Remarks"))
                        AddParameter("@Header", SqlDbType.VarChar, 100, .Item("Header"))
                        AddParameter("@Subheader", SqlDbType.VarChar, 200, .Item("Subheader"))
                    End With
                ElseIf strMasterTag.ToUpper = "CLASS_MST" Then
                    ' Like EMAILCONFIQ, SQL is a bare procedure name, so each parameter below must
                    ' match an argument of sp_AddClassMaster by name. min_age is the one Decimal,
                    ' and room_no, seniority and order_no are integers.
                    SQL = "sp_AddClassMaster"

                    InitializeCommand(strDbType)
                    AddParameter("@id", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0).Item("id"))
                    AddParameter("@class_name", SqlDbType.NVarChar, 100, Master.Tables("Master_info").Rows(0).Item("class_name"))
                    AddParameter("@disp_name", SqlDbType.NVarChar, 100, Master.Tables("Master_info").Rows(0).Item("disp_name"))
                    AddParameter("@section_name", SqlDbType.NVarChar, 100, Master.Tables("Master_info").Rows(0).Item("section_name"))
                    AddParameter("@tot_student", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0).Item("tot_student"))
                    AddParameter("@min_age", SqlDbType.Decimal, 12, Master.Tables("Master_info").Rows(0).Item("min_age"))
                    AddParameter("@duration_type", SqlDbType.NVarChar, 100, Master.Tables("Master_info").Rows(0).Item("duration_type"))
                    AddParameter("@total_duration", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0).Item("total_duration"))
                    AddParameter("@room_no", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0).Item("room_no"))
                    AddParameter("@seniority", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0).Item("seniority"))
                    AddParameter("@order_no", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0).Item("order_no"))
                    AddParameter("@parent_id", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0).Item("parent_id"))

                ElseIf strMasterTag.ToUpper = "CLASS_SECTION" Then

                    ' CLASS_SECTION and ADD_CLASS_SEC both call sp_insertClass_section. This
                    ' branch sends ten parameters, including @order_no; ADD_CLASS_SEC sends the
                    ' other nine and leaves @order_no out.
                    SQL = "sp_insertClass_section"

                    InitializeCommand(strDbType)
                    AddParameter("@id", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0).Item("id"))
                    AddParameter("@class_name", SqlDbType.NVarChar, 100, Master.Tables("Master_info").Rows(0).Item("class_name"))
                    AddParameter("@disp_name", SqlDbType.NVarChar, 100, Master.Tables("Master_info").Rows(0).Item("disp_name"))
                    AddParameter("@section_name", SqlDbType.NVarChar, 100, Master.Tables("Master_info").Rows(0).Item("section_name"))
                    AddParameter("@tot_student", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0).Item("tot_student"))
                    AddParameter("@parent_id", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0).Item("parent_id"))
                    AddParameter("@duration_type", SqlDbType.NVarChar, 100, Master.Tables("Master_info").Rows(0).Item("duration_type"))
                    AddParameter("@total_duration", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0).Item("total_duration"))
                    AddParameter("@order_no", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0).Item("order_no"))
                    AddParameter("@seniority", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0).Item("seniority"))


                ElseIf strMasterTag.ToUpper = "SESSION_MST" Then
                    ' A session is stored through sp_AddSession by name, with no parameter list in
                    ' SQL. is_default is typed Bit, so the row's value is expected to be a Boolean
                    ' or 0/1 rather than the Yes/No text used by is_default in EMAILCONFIQ.
                    SQL = "sp_AddSession"
                    InitializeCommand(strDbType)
                    AddParameter("@id", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0).Item("id"))
                    AddParameter("@start_date", SqlDbType.DateTime, 16, Master.Tables("Master_info").Rows(0).Item("start_date"))
                    AddParameter("@end_date", SqlDbType.DateTime, 16, Master.Tables("Master_info").Rows(0).Item("end_date"))
                    AddParameter("@session_name", SqlDbType.NVarChar, 50, Master.Tables("Master_info").Rows(0).Item("session_name"))
                    AddParameter("@total_duration", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0).Item("total_duration"))
                    AddParameter("@max_duration", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0).Item("max_duration"))
                    AddParameter("@remarks", SqlDbType.NVarChar, 200, Master.Tables("Master_info").Rows(0).Item("remarks"))
                    AddParameter("@is_default", SqlDbType.Bit, 200, Master.Tables("Master_info").Rows(0).Item("is_default"))
                ElseIf strMasterTag.ToUpper = "ADD_CLASS_SEC" Then

                    ' Same procedure as CLASS_SECTION, but @order_no is not added here and the
                    ' remaining nine parameters are added in a different sequence. Since they are
                    ' matched by name, the sequence has no effect.
                    SQL = "sp_insertClass_section"

                    InitializeCommand(strDbType)
                    AddParameter("@id", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0).Item("id"))
                    AddParameter("@class_name", SqlDbType.NVarChar, 100, Master.Tables("Master_info").Rows(0).Item("class_name"))
                    AddParameter("@disp_name", SqlDbType.NVarChar, 100, Master.Tables("Master_info").Rows(0).Item("disp_name"))
                    AddParameter("@section_name", SqlDbType.NVarChar, 100, Master.Tables("Master_info").Rows(0).Item("section_name"))
                    AddParameter("@tot_student", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0).Item("tot_student"))
                    AddParameter("@duration_type", SqlDbType.NVarChar, 100, Master.Tables("Master_info").Rows(0).Item("duration_type"))
                    AddParameter("@total_duration", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0).Item("total_duration"))
                    AddParameter("@seniority", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0).Item("seniority"))
                    AddParameter("@parent_id", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0).Item("parent_id"))

                ElseIf strMasterTag.ToUpper = "STUDENTMST" Then
                    ' A student is written through sp_insert_student by position, so the order of
                    ' names in this exec string follows the procedure. The AddParameter calls
                    ' below come in a different order (@school_id is added tenth but passed last).
                    ' That does not change anything, because the exec text alone decides which
                    ' value goes in which position.
                    SQL = "exec [sp_insert_student] @student_id,@admin_no,@Card_no,@enroll_no,@class_id, @admin_class_id,@stu_Fname,@stu_Lname,@father_name,@mother_name,@guardian_name,@gender,@birth_date,@admin_date,@left_date,@branch_id,@session_id,@Admin_session_id,@stu_group_id,@shift_groupid,@shift_id,@holiday_groupid,@social_status,@blood_group,@physical_status,@nationality,@religion,@stu_aadhar_no,@live_with,@emergency_contact_name,@emergency_ph,@emergency_mobile,@birth_place,@family_name,@nickname,@Registration,@Sms_alert,@Email_Alert,@School_Id"
                    InitializeCommand(strDbType)
                    AddParameter("@student_id", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0).Item("student_id"))
                    AddParameter("@admin_no", SqlDbType.NVarChar, 50, Master.Tables("Master_info").Rows(0).Item("admin_no"))
                    AddParameter("@Card_no", SqlDbType.NVarChar, 50, Master.Tables("Master_info").Rows(0).Item("Card_no"))
                    AddParameter("@enroll_no", SqlDbType.NVarChar, 50, Master.Tables("Master_info").Rows(0).Item("enroll_no"))
                    AddParameter("@class_id", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0).Item("class_id"))
                    ' The row column Admin_class_id feeds @admin_class_id, so the DataTable must
                    ' use that spelling, not admin_class_id with a lowercase first letter only by
                    ' coincidence of the fallback lookup.
                    AddParameter("@admin_class_id", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0).Item("Admin_class_id"))

                    AddParameter("@stu_Fname", SqlDbType.NVarChar, 100, Master.Tables("Master_info").Rows(0).Item("stu_fname"))
                    AddParameter("@stu_Lname", SqlDbType.NVarChar, 50, Master.Tables("Master_info").Rows(0).Item("stu_lname"))
                    AddParameter("@father_name", SqlDbType.NVarChar, 100, Master.Tables("Master_info").Rows(0).Item("father_name"))
                    AddParameter("@mother_name", SqlDbType.NVarChar, 100, Master.Tables("Master_info").Rows(0).Item("mother_name"))
                    AddParameter("@guardian_name", SqlDbType.NVarChar, 100, Master.Tables("Master_info").Rows(0).Item("guardian_name"))
                    AddParameter("@gender", SqlDbType.NVarChar, 20, Master.Tables("Master_info").Rows(0).Item("gender"))
                    AddParameter("@birth_date", SqlDbType.DateTime, 16, Master.Tables("Master_info").Rows(0).Item("birth_date"))
                    AddParameter("@admin_date", SqlDbType.DateTime, 16, Master.Tables("Master_info").Rows(0).Item("admin_date"))
                    AddParameter("@left_date", SqlDbType.DateTime, 16, Master.Tables("Master_info").Rows(0).Item("left_date"))
                    ' The row column is School_id while the exec text names @School_Id. This
                    ' parameter is added as @school_id, and the three spellings differ only in
                    ' letter case.
                    AddParameter("@school_id", SqlDbType.Int, 16, Master.Tables("Master_info").Rows(0).Item("School_id"))
                    AddParameter("@branch_id", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0).Item("branch_id"))
                    AddParameter("@session_id", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0).Item("session_id"))
                    AddParameter("@Admin_session_id", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0).Item("Admin_session_id"))
                    AddParameter("@stu_group_id", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0).Item("stu_group_id"))
                    AddParameter("@shift_groupid", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0).Item("shift_groupid"))
                    AddParameter("@shift_id", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0).Item("shift_id"))
                    AddParameter("@holiday_groupid", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0).Item("holiday_groupid"))
                    AddParameter("@social_status", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0).Item("social_status"))
                    AddParameter("@blood_group", SqlDbType.NVarChar, 20, Master.Tables("Master_info").Rows(0).Item("blood_group"))
                    AddParameter("@nationality", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0).Item("nationality"))
                    AddParameter("@physical_status", SqlDbType.NVarChar, 50, Master.Tables("Master_info").Rows(0).Item("physical_status"))
                    AddParameter("@religion", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0).Item("religion"))
                    ' Several row columns are named differently from the parameters they feed:
                    ' Stu_aadhar, Live_with, Emergency_contactName, Emergency_mobile and
                    ' birht_place here, and SMSAlert and EmailAlert below. The DataTable must
                    ' carry these names as written.
                    AddParameter("@stu_aadhar_no", SqlDbType.NVarChar, 99, Master.Tables("Master_info").Rows(0).Item("Stu_aadhar"))
                    AddParameter("@live_with", SqlDbType.NVarChar, 20, Master.Tables("Master_info").Rows(0).Item("Live_with"))
                    AddParameter("@emergency_contact_name", SqlDbType.VarChar, 100, Master.Tables("Master_info").Rows(0).Item("Emergency_contactName"))
                    AddParameter("@emergency_ph", SqlDbType.NVarChar, 100, Master.Tables("Master_info").Rows(0).Item("emergency_ph"))
                    AddParameter("@emergency_mobile", SqlDbType.NVarChar, 100, Master.Tables("Master_info").Rows(0).Item("Emergency_mobile"))
                    AddParameter("@birth_place", SqlDbType.NVarChar, 100, Master.Tables("Master_info").Rows(0).Item("birht_place"))
                    AddParameter("@family_name", SqlDbType.NVarChar, 100, Master.Tables("Master_info").Rows(0).Item("family_name"))
                    AddParameter("@nickname", SqlDbType.NVarChar, 100, Master.Tables("Master_info").Rows(0).Item("nickname"))
                    AddParameter("@Registration", SqlDbType.NVarChar, 100, Master.Tables("Master_info").Rows(0).Item("Registration"))
                    ' Sms_alert and Email_Alert are single-character NVarChar flags, unlike the
                    ' three-character Yes/No fields in the employee branch.
                    AddParameter("@Sms_alert", SqlDbType.NVarChar, 1, Master.Tables("Master_info").Rows(0).Item("SMSAlert"))
                    AddParameter("@Email_Alert", SqlDbType.NVarChar, 1, Master.Tables("Master_info").Rows(0).Item("EmailAlert"))
                ElseIf strMasterTag.ToUpper = "SCHOOLMST" Then
                    ' The parameters below are added in a different order from the column list
                    ' (principle_nm and board_nm come before school_tag). SQL Server matches each
                    ' @name in the text, so only the names matter. establish_date is passed a size
                    ' of 12, while afl_validity uses 16.
                    SQL = "insert into school_master (id,code,school_nm,addressL1,addressL2,country_id,state_id,city_id,pin_code,phone_no,email_id,website,school_tag,establish_date,principle_nm,board_nm,reg_no,afl_validity,school_category,title,viewtype,School_Logo) values (@id,@code,@school_nm,@addressL1,@addressL2,@country_id,@state_id,@city_id,@pin_code,@phone_no,@email_id,@website,@school_tag,@establish_date,@principle_nm,@board_nm,@reg_no,@afl_validity,@school_category,@title,@viewtype,@School_Logo)"
                    InitializeCommand(strDbType)
                    AddParameter("@id", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0).Item("id"))
                    AddParameter("@code", SqlDbType.NVarChar, 100, Master.Tables("Master_info").Rows(0).Item("code"))
                    AddParameter("@school_nm", SqlDbType.NVarChar, 100, Master.Tables("Master_info").Rows(0).Item("school_nm"))
                    AddParameter("@addressL1", SqlDbType.NVarChar, 100, Master.Tables("Master_info").Rows(0).Item("addressL1"))
                    AddParameter("@addressL2", SqlDbType.NVarChar, 100, Master.Tables("Master_info").Rows(0).Item("addressL2"))
                    AddParameter("@country_id", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0).Item("country_id"))
                    AddParameter("@state_id", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0).Item("state_id"))
                    AddParameter("@city_id", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0).Item("city_id"))
                    AddParameter("@pin_code", SqlDbType.NVarChar, 100, Master.Tables("Master_info").Rows(0).Item("pin_code"))
                    AddParameter("@phone_no", SqlDbType.NVarChar, 100, Master.Tables("Master_info").Rows(0).Item("phone_no"))
                    AddParameter("@email_id", SqlDbType.NVarChar, 100, Master.Tables("Master_info").Rows(0).Item("email_id"))
                    AddParameter("@website", SqlDbType.NVarChar, 100, Master.Tables("Master_info").Rows(0).Item("website"))
                    AddParameter("@principle_nm", SqlDbType.NVarChar, 100, Master.Tables("Master_info").Rows(0).Item("principle_nm"))
                    AddParameter("@board_nm", SqlDbType.NVarChar, 100, Master.Tables("Master_info").Rows(0).Item("board_nm"))
                    AddParameter("@school_tag", SqlDbType.NVarChar, 100, Master.Tables("Master_info").Rows(0).Item("school_tag"))
                    AddParameter("@establish_date", SqlDbType.DateTime, 12, Master.Tables("Master_info").Rows(0).Item("establish_date"))
                    AddParameter("@reg_no", SqlDbType.NVarChar, 100, Master.Tables("Master_info").Rows(0).Item("reg_no"))
                    AddParameter("@afl_validity", SqlDbType.DateTime, 16, Master.Tables("Master_info").Rows(0).Item("afl_validity"))
                    AddParameter("@school_category", SqlDbType.NVarChar, 100, Master.Tables("Master_info").Rows(0).Item("school_category"))
                    AddParameter("@title", SqlDbType.NVarChar, 100, Master.Tables("Master_info").Rows(0).Item("title"))
                    AddParameter("@viewtype", SqlDbType.NVarChar, 100, Master.Tables("Master_info").Rows(0).Item("viewtype"))
                    ' school_logo is sent as VarBinary of 8060, so the row's cell must hold a Byte
                    ' array or DBNull. The column is read as school_logo, while the insert names
                    ' it School_Logo.
                    AddParameter("@school_logo", SqlDbType.VarBinary, 8060, Master.Tables("Master_info").Rows(0).Item("school_logo"))

                ElseIf strMasterTag.ToUpper = "BATCHMST" Then
                    ' A batch is stored through sp_Insert_batchmaster by position, so the exec
                    ' order matters here too. IsActive and IsSmsRequired are Bit, and start_time
                    ' and end_time are full DateTime values.
                    SQL = "exec [sp_Insert_batchmaster] @Id,@batch_Code,@batch_Name,@start_date,@end_date,@remarks,@start_time,@end_time,@IsActive,@IsSmsRequired"
                    InitializeCommand(strDbType)
                    AddParameter("@Id", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0).Item("Id"))
                    AddParameter("@batch_Code", SqlDbType.NVarChar, 30, Master.Tables("Master_info").Rows(0).Item("batch_Code"))
                    AddParameter("@batch_Name", SqlDbType.NVarChar, 100, Master.Tables("Master_info").Rows(0).Item("batch_name"))
                    AddParameter("@start_date", SqlDbType.DateTime, 16, Master.Tables("Master_info").Rows(0).Item("start_date"))
                    AddParameter("@end_date", SqlDbType.DateTime, 16, Master.Tables("Master_info").Rows(0).Item("end_date"))
                    AddParameter("@remarks", SqlDbType.NVarChar, 300, Master.Tables("Master_info").Rows(0).Item("remarks"))
                    AddParameter("@start_time", SqlDbType.DateTime, 16, Master.Tables("Master_info").Rows(0).Item("start_time"))
                    AddParameter("@end_time", SqlDbType.DateTime, 16, Master.Tables("Master_info").Rows(0).Item("end_time"))
                    AddParameter("@IsActive", SqlDbType.Bit, 16, Master.Tables("Master_info").Rows(0).Item("IsActive"))
                    AddParameter("@IsSmsRequired", SqlDbType.Bit, 16, Master.Tables("Master_info").Rows(0).Item("IsSmsRequired"))
                ElseIf strMasterTag.ToUpper = "SUBJECTMST" Then
                    ' sp_AddSubject is named without a parameter list, so the six parameters match
                    ' it by name. chkdes is the only integer besides id.
                    SQL = "sp_AddSubject"
                    InitializeCommand(strDbType)
                    AddParameter("@id", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0).Item("id"))
                    AddParameter("@sub_name", SqlDbType.NVarChar, 50, Master.Tables("Master_info").Rows(0).Item("sub_name"))
                    AddParameter("@disp_name", SqlDbType.NVarChar, 50, Master.Tables("Master_info").Rows(0).Item("disp_name"))
                    AddParameter("@sub_type", SqlDbType.NVarChar, 50, Master.Tables("Master_info").Rows(0).Item("sub_type"))
                    AddParameter("@remarks", SqlDbType.NVarChar, 50, Master.Tables("Master_info").Rows(0).Item("remarks"))
                    AddParameter("@chkdes", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0).Item("chkdes"))
                ElseIf strMasterTag.ToUpper = "REPORTGROUPCONFIG" Or strMasterTag.ToUpper = "REPORTCONFIGTRA" Or strMasterTag.ToUpper = "REPORTGROUPEMP" Or strMasterTag.ToUpper = "SCHEDULER" Then
                    ' The report scheduler's rows, one per call: a report group, a report of a group, an
                    ' employee of a group, the scheduler. Every column of the row is a parameter.
                    Dim strTable As String = New Dictionary(Of String, String) From {{"REPORTGROUPCONFIG", "ReportGroupMain"}, {"REPORTCONFIGTRA", "Report_Group_Tra"},
                                                                                    {"REPORTGROUPEMP", "ReportGroupEmpRelation"}, {"SCHEDULER", "scheduler_master"}}(strMasterTag.ToUpper)
                    ' The column list is taken from the DataTable itself, so every column
                    ' Master_info carries, including id or any other key, is inserted. For a given
                    ' table, the caller's DataTable must therefore contain exactly the columns it
                    ' is meant to write.
                    Dim lstCols As List(Of String) = Master.Tables("Master_info").Columns.Cast(Of DataColumn)().Select(Function(c) c.ColumnName).ToList()
                    ' For example, a SCHEDULER row with columns id and name produces "insert into
                    ' scheduler_master (id,name) values (@id,@name)". Column names are
                    ' concatenated into the text, so they must be real columns of the target
                    ' table.
                    SQL = "insert into " & strTable & " (" & String.Join(",", lstCols) & ") values (@" & String.Join(",@", lstCols) & ")"
                    InitializeCommand(strDbType)
                    For Each strCol As String In lstCols
                        ' Each column's .NET type picks the parameter type: Integer becomes Int,
                        ' Date becomes DateTime, and everything else, including Decimal or Boolean
                        ' columns, is sent as NVarChar. Size 0 is passed for all of them.
                        Dim tyCol As Type = Master.Tables("Master_info").Columns(strCol).DataType
                        ' The value is read with Rows(0)(strCol), which is the same DataRow.Item
                        ' lookup the other branches use. A DBNull cell is handed over as DBNull.
                        AddParameter("@" & strCol, If(tyCol Is GetType(Integer), SqlDbType.Int, If(tyCol Is GetType(Date), SqlDbType.DateTime, SqlDbType.NVarChar)), 0, Master.Tables("Master_info").Rows(0)(strCol))
                    Next
                ElseIf strMasterTag.ToUpper = "EMAILSMS" Then
                    ' sp_InsertEmailSmsInterval is called by position with six arguments: four
                    ' DateTime window bounds for in and out punches, an integer punch_interval and
                    ' a stu_group_id.
                    SQL = "exec sp_InsertEmailSmsInterval  @in_start_time,@in_end_time,@out_start_time,@out_end_time,@punch_interval,@stu_group_id"
                    InitializeCommand(strDbType)
                    AddParameter("@in_start_time", SqlDbType.DateTime, 16, Master.Tables("Master_info").Rows(0).Item("in_start_time"))
                    AddParameter("@in_end_time", SqlDbType.DateTime, 16, Master.Tables("Master_info").Rows(0).Item("in_end_time"))
                    AddParameter("@out_start_time", SqlDbType.DateTime, 16, Master.Tables("Master_info").Rows(0).Item("out_start_time"))
                    AddParameter("@out_end_time", SqlDbType.DateTime, 16, Master.Tables("Master_info").Rows(0).Item("out_end_time"))
                    AddParameter("@punch_interval", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0).Item("punch_interval"))
                    AddParameter("@stu_group_id", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0).Item("stu_group_id"))
                End If

            ElseIf strDbType.ToUpper = "ACCESS" Then
                ' For Access, AddMaster_Access receives the DataSet and the tag-specific work. The
                ' SQL-branch statements above are not used on this path.
                AddMaster_Access(Master, strDbType)
                ' A leave entry on Access is the only case that returns early. The result of
                ' AddMaster_Multiple with arrQuery is returned directly and ExecuteStoredProcedure
                ' below does not run. Every other Access tag falls through to
                ' ExecuteStoredProcedure.
                If strMasterTag.ToUpper = "LEAVE_ENTRY" Then
                    Return DalModuleFunction.AddMaster_Multiple(DalModuleFunction.strConstring, arrQuery, strDbType)
                End If
            Else
                ' Any strDbType other than SQL or ACCESS, including " access " with surrounding
                ' spaces, is treated as Oracle.
                AddMaster_Oracle(Master, strDbType)
            End If

            ' ExecuteStoredProcedure runs for every path except the Access leave entry, with the
            ' same strDbType. Its result alone decides whether AddMaster returns True or False.
            If ExecuteStoredProcedure(strDbType) Then
                AddMaster = True
            Else
                AddMaster = False
                Exit Function
            End If
        Catch ex As Exception
            ' The rethrown Exception keeps the caught message and the caught exception's own
            ' InnerException, not the caught exception itself. Callers therefore see a plain
            ' Exception, and the original exception's type and stack trace are not reachable from
            ' it.
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function
End Class
