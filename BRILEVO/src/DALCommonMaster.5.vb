' Saves edits to one record of a master table, choosing the target and the statement from the tag
' held in strMasterTag and from the database kind passed in. For SQL Server, a branch sets SQL to
' an UPDATE statement or a stored-procedure call, then calls InitializeCommand, then adds one
' parameter for each value read from the first row of the DataSet's Master_info table. After the
' branch chain, ExecuteStoredProcedure runs what was prepared and its Boolean becomes the result.
' Access targets go to UpdateMaster_Access and to DalModuleFunction helpers that can return early;
' every other database kind goes to UpdateMaster_Oracle. The caller must set strMasterTag before
' the call and build Master_info with the column names that the chosen branch reads.
Option Strict Off
Imports System.Data
Imports System.Data.SqlTypes
Imports System.Data.Odbc
Imports System.Data.OleDb
Partial Public Class DalCommonMaster
    Inherits DALBase

    ''' <summary>
    ''' Master must hold a table named Master_info; every SQL branch reads only row 0 of it and
    ''' ignores any later rows. strDbType defaults to SQL. A tag that matches none of the SQL
    ''' branches adds no parameters and assigns nothing to SQL. Control still reaches
    ''' ExecuteStoredProcedure in that case, so SQL keeps whatever value it had before this call.
    ''' The same happens for ROSTERDETAILS, whose branch is empty.
    ''' </summary>
    Public Function UpdateMaster(ByVal Master As DataSet, Optional ByVal strDbType As String = "SQL") As Boolean
        ' Any exception raised below is caught and rethrown at the end. This includes a
        ' Master_info table that is absent (Tables returns Nothing by name, so .Rows fails), a
        ' table with no rows (Rows(0) is out of range) and a column name the row does not have.
        Try

            ' The SQL branches never set result themselves. It is assigned only by the Access
            ' helper calls or by the final ExecuteStoredProcedure call, and is returned from
            ' there.
            Dim result As Boolean
            ' Trim and ToUpper make this test ignore case and outer spaces, so 'sql', ' Sql ' and
            ' 'SQL' all take this path. A Nothing strDbType makes Trim throw, and the Catch turns
            ' that into a new Exception.
            If strDbType.Trim.ToUpper = "SQL" Then
                ' In this path every tag test except the EMAILSMS one upper-cases strMasterTag
                ' first, so 'empmst' and 'EmpMst' both land here. Tags are tried in order and the
                ' first match wins. Because no tag string appears in two tests, the order does not
                ' change which branch runs.
                If strMasterTag.ToUpper = "EMPMST" Then
                    ' The exec form passes the listed values to the procedure by position. So the
                    ' order of names in this text decides which procedure argument each value
                    ' fills, not the order of the AddParameter calls. A new employee field must be
                    ' added here at the position the procedure expects, as well as getting its own
                    ' AddParameter call below.
                    SQL = "exec [SP_Update_Employees] @employee_id,@employee_code,@employee_fname,@employee_lname,@gender,@comp_id,@branch_id,@department_id,@designation_id,@grade_id,@category_id,@birth_date,@join_date,@confirm_date,@resig_date,@left_date,@retire_date,@birth_Place,@card_no,@EmployeeRFIDNumber,@employment_type,@EmployeeDevicePassword,@EmployeeDeviceGroup,@father_fname,@father_lname,@monther_fname,@monther_lname,@res_address1,@res_address2,@res_country_id,@res_state_id,@res_city_id,@res_pincode,@per_address1,@per_address2,@per_country_id,@per_state_id,@per_city_id,@per_pincode,@res_phone_no,@res_mobile_no,@email,@bloodgroup,@physical_status,@extension_no,@login_name,@login_password,@holiday_group,@leave_group,@paygroup_id,@shift_groupid,@ot_alwd,@ot_grp_id,@bonus_alwd,@bonus_grp_id,@shift_roasterid,@marital_status,@nationality,@religion,@Social_Status,@machine_no,@bank_account,@bank_name,@bank_branch_name,@code_ifsc,@reason_resign,@pf_alwd,@pf_no,@esi_alwd,@esi_no,@Marriage_Date,@Emergency_No,@spouse_fname,@spouse_Lname,@passport_no,@passport_valid_dt,@drive_licence_no,@drive_licence_date,@drive_badge_Number,@drive_badge_exp_date,@Election_card_number,@Emp_Height_cms,@Emp_identy_mark,@Emp_DoctorName,@Emp_lwf_number,@Total_child,@Total_child_studying,@shift_id,@dev_admin,@is_active,@allowed_location,@mode_of_payment,@autoshift_alwd,@Compoff_alwd,@aadhar_no"
                    ' Every branch that builds a command follows the same order: assign SQL, call
                    ' InitializeCommand, then add parameters. A new branch should keep that order.
                    InitializeCommand(strDbType)
                    ' Values pass from the DataRow as they are, with no conversion; the only
                    ' exceptions are bank_branch_name and Compoff_alwd. A DBNull cell is therefore
                    ' passed on as DBNull, and a column name missing from Master_info throws
                    ' ArgumentException. The third argument is a size figure: Int values use 32
                    ' and DateTime values use 16 throughout this branch.
                    AddParameter("@employee_id", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0)("employee_id"))
                    AddParameter("@employee_code", SqlDbType.NVarChar, 50, Master.Tables("Master_info").Rows(0)("employee_code"))
                    AddParameter("@employee_fname", SqlDbType.NVarChar, 50, Master.Tables("Master_info").Rows(0)("employee_fname"))
                    AddParameter("@employee_lname", SqlDbType.NVarChar, 50, Master.Tables("Master_info").Rows(0)("employee_lname"))
                    AddParameter("@gender", SqlDbType.NVarChar, 10, Master.Tables("Master_info").Rows(0)("gender"))
                    AddParameter("@comp_id", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0)("comp_id"))
                    AddParameter("@branch_id", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0)("branch_id"))
                    AddParameter("@department_id", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0)("department_id"))
                    AddParameter("@designation_id", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0)("designation_id"))
                    AddParameter("@grade_id", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0)("grade_id"))
                    AddParameter("@category_id", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0)("category_id"))
                    ' The six dates from birth_date to retire_date go out as SqlDbType.DateTime,
                    ' so each cell must hold a Date or DBNull. Nothing here checks their order,
                    ' for example that join_date comes before left_date or retire_date.
                    AddParameter("@birth_date", SqlDbType.DateTime, 16, Master.Tables("Master_info").Rows(0)("birth_date"))
                    AddParameter("@join_date", SqlDbType.DateTime, 16, Master.Tables("Master_info").Rows(0)("join_date"))
                    AddParameter("@confirm_date", SqlDbType.DateTime, 16, Master.Tables("Master_info").Rows(0)("confirm_date"))
                    AddParameter("@resig_date", SqlDbType.DateTime, 16, Master.Tables("Master_info").Rows(0)("resig_date"))
                    AddParameter("@left_date", SqlDbType.DateTime, 16, Master.Tables("Master_info").Rows(0)("left_date"))
                    AddParameter("@retire_date", SqlDbType.DateTime, 16, Master.Tables("Master_info").Rows(0)("retire_date"))
                    AddParameter("@birth_Place", SqlDbType.NVarChar, 50, Master.Tables("Master_info").Rows(0)("birth_Place"))
                    AddParameter("@card_no", SqlDbType.NVarChar, 50, Master.Tables("Master_info").Rows(0)("card_no"))
                    ' EmployeeRFIDNumber, EmployeeDevicePassword and EmployeeDeviceGroup are
                    ' mixed-case names. They have to exist as Master_info columns, and they are
                    ' listed at the same spot in the exec text as here. Their sizes are 100, 50
                    ' and 100.
                    AddParameter("@EmployeeRFIDNumber", SqlDbType.NVarChar, 100, Master.Tables("Master_info").Rows(0)("EmployeeRFIDNumber"))
                    AddParameter("@employment_type", SqlDbType.NVarChar, 50, Master.Tables("Master_info").Rows(0)("employment_type"))
                    AddParameter("@EmployeeDevicePassword", SqlDbType.NVarChar, 50, Master.Tables("Master_info").Rows(0)("EmployeeDevicePassword"))
                    AddParameter("@EmployeeDeviceGroup", SqlDbType.NVarChar, 100, Master.Tables("Master_info").Rows(0)("EmployeeDeviceGroup"))
                    AddParameter("@father_fname", SqlDbType.NVarChar, 50, Master.Tables("Master_info").Rows(0)("father_fname"))
                    AddParameter("@father_lname", SqlDbType.NVarChar, 50, Master.Tables("Master_info").Rows(0)("father_lname"))
                    AddParameter("@monther_fname", SqlDbType.NVarChar, 50, Master.Tables("Master_info").Rows(0)("monther_fname"))
                    AddParameter("@monther_lname", SqlDbType.NVarChar, 50, Master.Tables("Master_info").Rows(0)("monther_lname"))
                    AddParameter("@res_address1", SqlDbType.NVarChar, 100, Master.Tables("Master_info").Rows(0)("res_address1"))
                    AddParameter("@res_address2", SqlDbType.NVarChar, 100, Master.Tables("Master_info").Rows(0)("res_address2"))
                    ' The residence address stores country, state and city as Int ids, while
                    ' res_pincode is VarChar 20 rather than NVarChar. The permanent address block
                    ' that follows repeats this layout with the per_ prefix.
                    AddParameter("@res_country_id", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0)("res_country_id"))
                    AddParameter("@res_state_id", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0)("res_state_id"))
                    AddParameter("@res_city_id", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0)("res_city_id"))
                    AddParameter("@res_pincode", SqlDbType.VarChar, 20, Master.Tables("Master_info").Rows(0)("res_pincode"))
                    AddParameter("@per_address1", SqlDbType.NVarChar, 100, Master.Tables("Master_info").Rows(0)("per_address1"))
                    AddParameter("@per_address2", SqlDbType.NVarChar, 100, Master.Tables("Master_info").Rows(0)("per_address2"))
                    AddParameter("@per_country_id", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0)("per_country_id"))
                    AddParameter("@per_state_id", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0)("per_state_id"))
                    AddParameter("@per_city_id", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0)("per_city_id"))
                    AddParameter("@per_pincode", SqlDbType.VarChar, 20, Master.Tables("Master_info").Rows(0)("per_pincode"))
                    AddParameter("@res_phone_no", SqlDbType.NVarChar, 50, Master.Tables("Master_info").Rows(0)("res_phone_no"))
                    AddParameter("@res_mobile_no", SqlDbType.NVarChar, 50, Master.Tables("Master_info").Rows(0)("res_mobile_no"))
                    AddParameter("@email", SqlDbType.NVarChar, 100, Master.Tables("Master_info").Rows(0)("email"))
                    ' bloodgroup, nationality, religion and Social_Status are sent as Int.
                    ' Master_info is therefore expected to carry numeric ids for them, not display
                    ' text.
                    AddParameter("@bloodgroup", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0)("bloodgroup"))
                    AddParameter("@physical_status", SqlDbType.NVarChar, 30, Master.Tables("Master_info").Rows(0)("physical_status"))
                    AddParameter("@extension_no", SqlDbType.NVarChar, 20, Master.Tables("Master_info").Rows(0)("extension_no"))
                    AddParameter("@login_name", SqlDbType.NVarChar, 50, Master.Tables("Master_info").Rows(0)("login_name"))
                    AddParameter("@login_password", SqlDbType.NVarChar, 50, Master.Tables("Master_info").Rows(0)("login_password"))
                    ' holiday_group, leave_group, paygroup_id and shift_groupid are Int ids, read
                    ' directly from the row without any lookup or check that they exist.
                    AddParameter("@holiday_group", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0)("holiday_group"))
                    AddParameter("@leave_group", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0)("leave_group"))
                    AddParameter("@paygroup_id", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0)("paygroup_id"))
                    AddParameter("@shift_groupid", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0)("shift_groupid"))
                    ' ot_alwd and bonus_alwd are 3-character text flags, not Bit values, and each
                    ' is followed by its own group id. pf_alwd, esi_alwd and autoshift_alwd
                    ' further down use the same 3-character form.
                    AddParameter("@ot_alwd", SqlDbType.NVarChar, 3, Master.Tables("Master_info").Rows(0)("ot_alwd"))
                    AddParameter("@ot_grp_id", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0)("ot_grp_id"))
                    AddParameter("@bonus_alwd", SqlDbType.NVarChar, 3, Master.Tables("Master_info").Rows(0)("bonus_alwd"))
                    AddParameter("@bonus_grp_id", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0)("bonus_grp_id"))
                    AddParameter("@shift_roasterid", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0)("shift_roasterid"))
                    AddParameter("@marital_status", SqlDbType.NVarChar, 30, Master.Tables("Master_info").Rows(0)("marital_status"))
                    AddParameter("@nationality", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0)("nationality"))
                    AddParameter("@religion", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0)("religion"))
                    AddParameter("@Social_Status", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0)("Social_Status"))
                    AddParameter("@machine_no", SqlDbType.NVarChar, 50, Master.Tables("Master_info").Rows(0)("machine_no"))
                    AddParameter("@bank_account", SqlDbType.NVarChar, 50, Master.Tables("Master_info").Rows(0)("bank_account"))
                    AddParameter("@bank_name", SqlDbType.NVarChar, 50, Master.Tables("Master_info").Rows(0)("bank_name"))
                    ' bank_branch_name is the only employee field converted before sending.
                    ' ToString turns DBNull into an empty string and Trim drops outer spaces, so '
                    ' City Branch ' is stored as 'City Branch', and a missing value becomes ''
                    ' instead of NULL.
                    AddParameter("@bank_branch_name", SqlDbType.NVarChar, 100, Master.Tables("Master_info").Rows(0)("bank_branch_name").ToString.Trim)
                    AddParameter("@code_ifsc", SqlDbType.NVarChar, 30, Master.Tables("Master_info").Rows(0)("code_ifsc"))
                    AddParameter("@reason_resign", SqlDbType.NVarChar, 100, Master.Tables("Master_info").Rows(0)("reason_resign"))
                    AddParameter("@pf_alwd", SqlDbType.NVarChar, 3, Master.Tables("Master_info").Rows(0)("pf_alwd"))
                    AddParameter("@pf_no", SqlDbType.NVarChar, 30, Master.Tables("Master_info").Rows(0)("pf_no"))
                    AddParameter("@esi_alwd", SqlDbType.NVarChar, 3, Master.Tables("Master_info").Rows(0)("esi_alwd"))
                    AddParameter("@esi_no", SqlDbType.NVarChar, 30, Master.Tables("Master_info").Rows(0)("esi_no"))
                    ' Marriage_Date, passport_valid_dt, drive_licence_date and
                    ' drive_badge_exp_date follow the same DateTime rule as the dates above: each
                    ' cell must be a Date or DBNull.
                    AddParameter("@Marriage_Date", SqlDbType.DateTime, 16, Master.Tables("Master_info").Rows(0)("Marriage_Date"))
                    AddParameter("@Emergency_No", SqlDbType.NVarChar, 50, Master.Tables("Master_info").Rows(0)("Emergency_No"))
                    AddParameter("@spouse_fname", SqlDbType.NVarChar, 50, Master.Tables("Master_info").Rows(0)("spouse_fname"))
                    AddParameter("@spouse_Lname", SqlDbType.NVarChar, 50, Master.Tables("Master_info").Rows(0)("spouse_Lname"))
                    AddParameter("@passport_no", SqlDbType.NVarChar, 30, Master.Tables("Master_info").Rows(0)("passport_no"))
                    AddParameter("@passport_valid_dt", SqlDbType.DateTime, 16, Master.Tables("Master_info").Rows(0)("passport_valid_dt"))
                    AddParameter("@drive_licence_no", SqlDbType.NVarChar, 50, Master.Tables("Master_info").Rows(0)("drive_licence_no"))
                    AddParameter("@drive_licence_date", SqlDbType.DateTime, 16, Master.Tables("Master_info").Rows(0)("drive_licence_date"))
                    AddParameter("@drive_badge_Number", SqlDbType.NVarChar, 50, Master.Tables("Master_info").Rows(0)("drive_badge_Number"))
                    AddParameter("@drive_badge_exp_date", SqlDbType.DateTime, 16, Master.Tables("Master_info").Rows(0)("drive_badge_exp_date"))
                    AddParameter("@Election_card_number", SqlDbType.NVarChar, 50, Master.Tables("Master_info").Rows(0)("Election_card_number"))
                    ' Emp_Height_cms is the only Decimal in the employee list. The 12 goes into
                    ' the same size slot that the other calls fill.
                    AddParameter("@Emp_Height_cms", SqlDbType.Decimal, 12, Master.Tables("Master_info").Rows(0)("Emp_Height_cms"))
                    AddParameter("@Emp_identy_mark", SqlDbType.NVarChar, 50, Master.Tables("Master_info").Rows(0)("Emp_identy_mark"))
                    AddParameter("@Emp_DoctorName", SqlDbType.NVarChar, 50, Master.Tables("Master_info").Rows(0)("Emp_DoctorName"))
                    AddParameter("@Emp_lwf_number", SqlDbType.NVarChar, 30, Master.Tables("Master_info").Rows(0)("Emp_lwf_number"))
                    ' Total_child and Total_child_studying are independent Int values. Nothing
                    ' here checks that the studying count stays within the total.
                    AddParameter("@Total_child", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0)("Total_child"))
                    AddParameter("@Total_child_studying", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0)("Total_child_studying"))
                    AddParameter("@shift_id", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0)("shift_id"))
                    AddParameter("@dev_admin", SqlDbType.NVarChar, 10, Master.Tables("Master_info").Rows(0)("dev_admin"))
                    ' is_active is sent as Int, while most yes/no style fields above are short
                    ' text, so the caller must put a number in this cell.
                    AddParameter("@is_active", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0)("is_active"))
                    ' allowed_location is VarChar 300, the widest text field in the employee list.
                    AddParameter("@allowed_location", SqlDbType.VarChar, 300, Master.Tables("Master_info").Rows(0)("allowed_location"))
                    AddParameter("@mode_of_payment", SqlDbType.NVarChar, 20, Master.Tables("Master_info").Rows(0)("mode_of_payment"))
                    AddParameter("@autoshift_alwd", SqlDbType.NVarChar, 3, Master.Tables("Master_info").Rows(0)("autoshift_alwd"))
                    ' Compoff_alwd ignores Master_info and sends the literal 'No'. Any comp-off
                    ' value in the row is never written by this path, and a Master_info table
                    ' without such a column still works here.
                    AddParameter("@Compoff_alwd", SqlDbType.NVarChar, 3, "No")
                    ' aadhar_no is last both in the exec list and among the calls, matching the
                    ' final position in the procedure's argument order.
                    AddParameter("@aadhar_no", SqlDbType.NVarChar, 100, Master.Tables("Master_info").Rows(0)("aadhar_no"))
                ElseIf strMasterTag.ToUpper = "DEPARTMENT" Or strMasterTag.ToUpper = "DESIGNATION" Or strMasterTag.ToUpper = "GRADE" Or strMasterTag.ToUpper = "QUALIFICATION" Or strMasterTag.ToUpper = "BLOODGROUP" Or strMasterTag.ToUpper = "RELIGION" Or strMasterTag.ToUpper = "NATIONALITY" Or strMasterTag.ToUpper = "SOCIALSTATUS" Or strMasterTag.ToUpper = "LEAVETYPE" Or strMasterTag.ToUpper = "LEAVE_APPROVAL" Or strMasterTag.ToUpper = "ROLE" Or strMasterTag.ToUpper = "REPORTGROUPMASTER" Or strMasterTag.ToUpper = "OCCUPATION" Then
                    ' Thirteen tags share emp_common_master and this one statement. The WHERE
                    ' clause tests id alone, not the tag, so the id must already identify the
                    ' intended row. without_pay and is_maternity are read for every one of these
                    ' tags, so even a DEPARTMENT edit needs those columns in Master_info.
                    SQL = "Update emp_common_master Set name=@name,remarks=@remarks, disp_name=@disp_name,without_pay=@without_pay,is_maternity=@is_maternity where id=@id"
                    InitializeCommand(strDbType)
                    AddParameter("@id", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0)("id"))
                    AddParameter("@name", SqlDbType.NVarChar, 100, Master.Tables("Master_info").Rows(0)("name"))
                    AddParameter("@remarks", SqlDbType.NVarChar, 200, Master.Tables("Master_info").Rows(0)("remarks"))
                    AddParameter("@disp_name", SqlDbType.NVarChar, 100, Master.Tables("Master_info").Rows(0)("disp_name"))
                    ' without_pay and is_maternity are 3-character text flags, matching the short
                    ' flag form used in the employee branch.
                    AddParameter("@without_pay", SqlDbType.NVarChar, 3, Master.Tables("Master_info").Rows(0)("without_pay"))
                    AddParameter("@is_maternity", SqlDbType.NVarChar, 3, Master.Tables("Master_info").Rows(0)("is_maternity"))
                ElseIf strMasterTag.ToUpper = "BRANCH" Then
                    ' Rewrites the whole branch row in one statement, including the numbering
                    ' settings auto_series, prefix, suffix, start_no, numeric_width and pad_char.
                    ' Every one of these is read from the row, so a Master_info table lacking any
                    ' of them aborts the save before anything is sent.
                    SQL = "update branch_master set name=@name,addressL1=@addressL1,addressL2=@addressL2,country_id=@country_id,state_id=@state_id,city_id=@city_id,pin_code=@pin_code,branch_phoneno=@branch_phoneno,branch_mobileno=@branch_mobileno,branch_email=@branch_email, remarks=@remarks,auto_series=@auto_series,prefix=@prefix,suffix=@suffix,start_no=@start_no,numeric_width=@numeric_width,pad_char=@pad_char  where id=@id "
                    InitializeCommand(strDbType)
                    AddParameter("@id", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0)("id"))
                    AddParameter("@name", SqlDbType.NVarChar, 100, Master.Tables("Master_info").Rows(0)("name"))
                    AddParameter("@addressL1", SqlDbType.NVarChar, 100, Master.Tables("Master_info").Rows(0)("addressL1"))
                    AddParameter("@addressL2", SqlDbType.NVarChar, 100, Master.Tables("Master_info").Rows(0)("addressL2"))
                    AddParameter("@country_id", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0)("country_id"))
                    AddParameter("@state_id", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0)("state_id"))
                    AddParameter("@city_id", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0)("city_id"))
                    AddParameter("@pin_code", SqlDbType.NVarChar, 20, Master.Tables("Master_info").Rows(0)("pin_code"))
                    AddParameter("@branch_phoneno", SqlDbType.NVarChar, 50, Master.Tables("Master_info").Rows(0)("branch_phoneno"))
                    AddParameter("@branch_mobileno", SqlDbType.NVarChar, 50, Master.Tables("Master_info").Rows(0)("branch_mobileno"))
                    AddParameter("@branch_email", SqlDbType.NVarChar, 100, Master.Tables("Master_info").Rows(0)("branch_email"))
                    AddParameter("@remarks", SqlDbType.NVarChar, 200, Master.Tables("Master_info").Rows(0)("remarks"))
                    AddParameter("@auto_series", SqlDbType.NVarChar, 3, Master.Tables("Master_info").Rows(0)("auto_series"))
                    AddParameter("@prefix", SqlDbType.NVarChar, 10, Master.Tables("Master_info").Rows(0)("prefix"))
                    AddParameter("@suffix", SqlDbType.NVarChar, 10, Master.Tables("Master_info").Rows(0)("suffix"))
                    AddParameter("@start_no", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0)("start_no"))
                    ' numeric_width carries 16 in the size slot, while the other Int values in
                    ' this branch use 32.
                    AddParameter("@numeric_width", SqlDbType.Int, 16, Master.Tables("Master_info").Rows(0)("numeric_width"))
                    ' pad_char is sized to a single character.
                    AddParameter("@pad_char", SqlDbType.NVarChar, 1, Master.Tables("Master_info").Rows(0)("pad_char"))
                ElseIf strMasterTag.ToUpper = "COUNTRY" Or strMasterTag.ToUpper = "STATE" Or strMasterTag.ToUpper = "CITY" Then
                    ' COUNTRY, STATE and CITY rows share one table, so tag_type and parent_id come
                    ' from the row, not from strMasterTag. A CITY edit writes whatever tag_type
                    ' and parent_id the caller placed in Master_info, with no check that they
                    ' agree with the tag.
                    SQL = "update country_state_city set name=@name,parent_id=@parent_id,tag_type=@tag_type,remarks=@remarks,pin_code=@pin_code,std_code=@std_code  where id=@id"
                    InitializeCommand(strDbType)
                    AddParameter("@id", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0)("id"))
                    AddParameter("@name", SqlDbType.NVarChar, 100, Master.Tables("Master_info").Rows(0)("name"))
                    AddParameter("@parent_id", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0)("parent_id"))
                    AddParameter("@tag_type", SqlDbType.NVarChar, 20, Master.Tables("Master_info").Rows(0)("tag_type"))
                    AddParameter("@remarks", SqlDbType.NVarChar, 200, Master.Tables("Master_info").Rows(0)("remarks"))
                    AddParameter("@pin_code", SqlDbType.NVarChar, 20, Master.Tables("Master_info").Rows(0)("pin_code"))
                    AddParameter("@std_code", SqlDbType.NVarChar, 20, Master.Tables("Master_info").Rows(0)("std_code"))
                ElseIf strMasterTag.ToUpper = "SHIFTMASTER" Then
                    ' shift_start, shift_end, halfday_end and apply_month go out as DateTime. The
                    ' minute counts (shift_minute, expected_minute, halfday_minwork, grace_before,
                    ' grace_after) go out as Int. Nothing here derives minutes from the start and
                    ' end times, so the caller must keep them consistent.
                    SQL = "update shift_master set name=@name,disp_name=@disp_name,shift_start=@shift_start,shift_end=@shift_end,shift_minute=@shift_minute,expected_minute=@expected_minute,totalbreak_no=@totalbreak_no,apply_month=@apply_month,shift_status=@shift_status,halfday_end=@halfday_end,halfday_minwork=@halfday_minwork,grace_before=@grace_before,grace_after=@grace_after where id=@id"
                    InitializeCommand(strDbType)
                    AddParameter("@id", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0)("id"))
                    AddParameter("@name", SqlDbType.NVarChar, 50, Master.Tables("Master_info").Rows(0)("name"))
                    AddParameter("@disp_name", SqlDbType.NVarChar, 20, Master.Tables("Master_info").Rows(0)("disp_name"))
                    AddParameter("@shift_start", SqlDbType.DateTime, 16, Master.Tables("Master_info").Rows(0)("shift_start"))
                    AddParameter("@shift_end", SqlDbType.DateTime, 16, Master.Tables("Master_info").Rows(0)("shift_end"))
                    AddParameter("@shift_minute", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0)("shift_minute"))
                    AddParameter("@expected_minute", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0)("expected_minute"))
                    AddParameter("@totalbreak_no", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0)("totalbreak_no"))
                    AddParameter("@apply_month", SqlDbType.DateTime, 16, Master.Tables("Master_info").Rows(0)("apply_month"))
                    ' shift_status is a single Char, unlike the NVarChar flags used by the other
                    ' branches.
                    AddParameter("@shift_status", SqlDbType.Char, 1, Master.Tables("Master_info").Rows(0)("shift_status"))
                    AddParameter("@halfday_end", SqlDbType.DateTime, 16, Master.Tables("Master_info").Rows(0)("halfday_end"))
                    AddParameter("@halfday_minwork", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0)("halfday_minwork"))
                    AddParameter("@grace_before", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0)("grace_before"))
                    AddParameter("@grace_after", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0)("grace_after"))
                ElseIf strMasterTag.ToUpper = "SHIFTGROUP" Then
                    ' Shift groups also live in emp_common_master, but this update sets only name
                    ' and disp_name. remarks, without_pay and is_maternity stay as they are, and
                    ' disp_name is sized 20 here against 100 in the common-master branch.
                    SQL = "Update emp_common_master Set name=@name,disp_name=@disp_name where id=@id"
                    InitializeCommand(strDbType)
                    AddParameter("@id", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0)("id"))
                    AddParameter("@name", SqlDbType.NVarChar, 100, Master.Tables("Master_info").Rows(0)("name"))
                    AddParameter("@disp_name", SqlDbType.NVarChar, 20, Master.Tables("Master_info").Rows(0)("disp_name"))
                ElseIf strMasterTag.ToUpper = "EMP_Q" Then
                    ' Qualification rows are keyed by sno, not id. marks_obtained is Int, while
                    ' passing_year is 20-character text, so a year such as '2010-11' fits.
                    SQL = "update qualification set class_id=@class_id,college_name=@college_name,marks_obtained=@marks_obtained,grade_obtained=@grade_obtained,passing_year=@passing_year where sno=@sno "
                    InitializeCommand(strDbType)
                    AddParameter("@sno", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0)("sno"))
                    AddParameter("@class_id", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0)("class_id"))
                    AddParameter("@college_name", SqlDbType.NVarChar, 100, Master.Tables("Master_info").Rows(0)("college_name"))
                    AddParameter("@marks_obtained", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0)("marks_obtained"))
                    AddParameter("@grade_obtained", SqlDbType.NVarChar, 10, Master.Tables("Master_info").Rows(0)("grade_obtained"))
                    AddParameter("@passing_year", SqlDbType.NVarChar, 20, Master.Tables("Master_info").Rows(0)("passing_year"))
                ElseIf strMasterTag.ToUpper = "EMP_E" Then
                    ' Experience rows are also keyed by sno.
                    SQL = "update experience set previous_company=@previous_company, designation= @designation, total_exp=@total_exp, annual_salary=@annual_salary, reason_resign=@reason_resign where sno=@sno "
                    InitializeCommand(strDbType)
                    AddParameter("@sno", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0)("sno"))
                    AddParameter("@previous_company", SqlDbType.NVarChar, 100, Master.Tables("Master_info").Rows(0)("previous_company"))
                    AddParameter("@designation", SqlDbType.NVarChar, 100, Master.Tables("Master_info").Rows(0)("designation"))
                    ' total_exp is Decimal, so fractional years fit; annual_salary is a
                    ' whole-number Int.
                    AddParameter("@total_exp", SqlDbType.Decimal, 5, Master.Tables("Master_info").Rows(0)("total_exp"))
                    AddParameter("@annual_salary", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0)("annual_salary"))
                    AddParameter("@reason_resign", SqlDbType.NVarChar, 100, Master.Tables("Master_info").Rows(0)("reason_resign"))
                ElseIf strMasterTag.ToUpper = "ROSTERMASTER" Then
                    ' The roster's pattern_type, on_days and days_status are stored as text
                    ' exactly as the caller built them. start_date and end_date bound the roster
                    ' as DateTime values.
                    SQL = "update  roster_master set name=@name,category_id=@category_id,shift_grp_id=@shift_grp_id,pattern_type=@pattern_type,start_date=@start_date,end_date=@end_date,on_days=@on_days,days_status=@days_status  where id=@id"
                    InitializeCommand(strDbType)
                    AddParameter("@id", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0)("id"))
                    AddParameter("@name", SqlDbType.NVarChar, 50, Master.Tables("Master_info").Rows(0)("name"))
                    AddParameter("@category_id", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0)("category_id"))
                    AddParameter("@shift_grp_id", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0)("shift_grp_id"))
                    AddParameter("@pattern_type", SqlDbType.NVarChar, 40, Master.Tables("Master_info").Rows(0)("pattern_type"))
                    AddParameter("@start_date", SqlDbType.DateTime, 16, Master.Tables("Master_info").Rows(0)("start_date"))
                    AddParameter("@end_date", SqlDbType.DateTime, 16, Master.Tables("Master_info").Rows(0)("end_date"))
                    AddParameter("@on_days", SqlDbType.NVarChar, 20, Master.Tables("Master_info").Rows(0)("on_days"))
                    AddParameter("@days_status", SqlDbType.NVarChar, 100, Master.Tables("Master_info").Rows(0)("days_status"))
                ElseIf strMasterTag.ToUpper = "ROSTERDETAILS" Then

                ElseIf strMasterTag.ToUpper = "HOLIDAYMST" Then
                    ' holiday_master has a column called date, which appears unbracketed in the
                    ' SET list. The record is found by id only.
                    SQL = "update holiday_master set name=@name,date=@date,category=@category,remarks=@remarks where id=@id "
                    InitializeCommand(strDbType)
                    AddParameter("@id", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0)("id"))
                    AddParameter("@name", SqlDbType.NVarChar, 50, Master.Tables("Master_info").Rows(0)("name"))
                    AddParameter("@date", SqlDbType.DateTime, 16, Master.Tables("Master_info").Rows(0)("date"))
                    AddParameter("@category", SqlDbType.NVarChar, 30, Master.Tables("Master_info").Rows(0)("category"))
                    AddParameter("@remarks", SqlDbType.NVarChar, 200, Master.Tables("Master_info").Rows(0)("remarks"))
                ElseIf strMasterTag.ToUpper = "COMPMST" Then
                    ' Company addresses are stored by name (country_nm, state_nm, city_nm), not by
                    ' the ids the branch and school updates use. user_id is also written from the
                    ' row.
                    SQL = "update company_Detail set code=@code,company_nm=@company_nm,addressL1=@addressL1,addressL2=@addressL2,country_nm=@country_nm,state_nm=@state_nm,city_nm=@city_nm,pin_code=@pin_code,phone_no=@phone_no,email_id=@email_id,website=@website,tin_no=@tin_no,pan_no=@pan_no,comp_tag=@comp_tag,user_id=@user_id where id=@id"
                    InitializeCommand(strDbType)
                    AddParameter("@id", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0)("id"))
                    AddParameter("@code", SqlDbType.NVarChar, 15, Master.Tables("Master_info").Rows(0)("code"))
                    AddParameter("@company_nm", SqlDbType.NVarChar, 50, Master.Tables("Master_info").Rows(0)("company_nm"))
                    AddParameter("@addressL1", SqlDbType.NVarChar, 100, Master.Tables("Master_info").Rows(0)("addressL1"))
                    AddParameter("@addressL2", SqlDbType.NVarChar, 100, Master.Tables("Master_info").Rows(0)("addressL2"))
                    AddParameter("@country_nm", SqlDbType.NVarChar, 100, Master.Tables("Master_info").Rows(0)("country_nm"))
                    AddParameter("@state_nm", SqlDbType.NVarChar, 50, Master.Tables("Master_info").Rows(0)("state_nm"))
                    AddParameter("@city_nm", SqlDbType.NVarChar, 50, Master.Tables("Master_info").Rows(0)("city_nm"))
                    AddParameter("@pin_code", SqlDbType.NVarChar, 20, Master.Tables("Master_info").Rows(0)("pin_code"))
                    AddParameter("@phone_no", SqlDbType.NVarChar, 50, Master.Tables("Master_info").Rows(0)("phone_no"))
                    AddParameter("@email_id", SqlDbType.NVarChar, 100, Master.Tables("Master_info").Rows(0)("email_id"))
                    AddParameter("@website", SqlDbType.NVarChar, 100, Master.Tables("Master_info").Rows(0)("website"))
                    AddParameter("@tin_no", SqlDbType.NVarChar, 50, Master.Tables("Master_info").Rows(0)("tin_no"))
                    AddParameter("@pan_no", SqlDbType.NVarChar, 50, Master.Tables("Master_info").Rows(0)("pan_no"))
                    ' comp_tag is a 3-character text value.
                    AddParameter("@comp_tag", SqlDbType.NVarChar, 3, Master.Tables("Master_info").Rows(0)("comp_tag"))
                    AddParameter("@user_id", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0)("user_id"))
                ElseIf strMasterTag.ToUpper = "LEAVE_ENTRY" Then
                    ' Sends two statements as one batch: the first rewrites the leave entry, the
                    ' second adjusts the matching emp_leave balance. The balance gets pre_taken
                    ' added back and taken subtracted; for example, balance 5, pre_taken 2 and
                    ' taken 3 give ((5 + 2) - 3) = 4. The balance row is found by employee_id,
                    ' leave_id and leave_group from the same Master_info row. If those change,
                    ' both the credit and the charge fall on the balance named by the new values.
                    SQL = "update emp_leave_entry set employee_id=@employee_id,leave_group=@leave_group,leave_id=@leave_id,leave_from=@leave_from,leave_till=@leave_till,leave_status=@leave_status,taken=@taken,is_approved=@is_approved, approval_id=@approval_id,reason=@reason,remarks=@remarks,start_time=@start_time,end_time=@end_time where id=@id " & _
                          " update emp_leave set balance=((balance + @pre_taken) - @taken) where employee_id=@employee_id and leave_id=@leave_id and leave_group=@leave_group"
                    InitializeCommand(strDbType)
                    AddParameter("@id", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0)("id"))
                    AddParameter("@employee_id", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0)("employee_id"))
                    AddParameter("@leave_group", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0)("leave_group"))
                    AddParameter("@leave_id", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0)("leave_id"))
                    AddParameter("@leave_from", SqlDbType.DateTime, 16, Master.Tables("Master_info").Rows(0)("leave_from"))
                    AddParameter("@leave_till", SqlDbType.DateTime, 16, Master.Tables("Master_info").Rows(0)("leave_till"))
                    AddParameter("@leave_status", SqlDbType.NVarChar, 20, Master.Tables("Master_info").Rows(0)("leave_status"))
                    ' taken is Decimal, so half days such as 0.5 can be charged.
                    AddParameter("@taken", SqlDbType.Decimal, 10, Master.Tables("Master_info").Rows(0)("taken"))
                    AddParameter("@is_approved", SqlDbType.NVarChar, 3, Master.Tables("Master_info").Rows(0)("is_approved"))
                    AddParameter("@approval_id", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0)("approval_id"))
                    AddParameter("@reason", SqlDbType.NVarChar, 100, Master.Tables("Master_info").Rows(0)("reason"))
                    AddParameter("@remarks", SqlDbType.NVarChar, 100, Master.Tables("Master_info").Rows(0)("remarks"))
                    ' pre_taken is not used by the leave-entry statement; only the emp_leave half
                    ' of the batch reads it. Omitting the column still fails the whole call,
                    ' because the cell is read here.
                    AddParameter("@pre_taken", SqlDbType.Decimal, 10, Master.Tables("Master_info").Rows(0)("pre_taken"))
                    AddParameter("@start_time", SqlDbType.DateTime, 16, Master.Tables("Master_info").Rows(0)("start_time"))
                    AddParameter("@end_time", SqlDbType.DateTime, 16, Master.Tables("Master_info").Rows(0)("end_time"))
                ElseIf strMasterTag.ToUpper = "UPDATE_EMP_LEAVE" Then
                    ' Credits pre_taken back to the balance without charging anything; for
                    ' example, balance 4 and pre_taken 2 give 6. The filter has no leave_group, so
                    ' every emp_leave row with this employee_id and leave_id is credited, whatever
                    ' its group.
                    SQL = "update emp_leave set balance=(balance + @pre_taken) where employee_id=@employee_id and leave_id=@leave_id"
                    InitializeCommand(strDbType)
                    AddParameter("@employee_id", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0)("employee_id"))
                    AddParameter("@leave_id", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0)("leave_id"))
                    AddParameter("@pre_taken", SqlDbType.Decimal, 10, Master.Tables("Master_info").Rows(0)("pre_taken"))
                ElseIf strMasterTag.ToUpper = "SHIFT_SCHEDULE_UPDATE" Then
                    ' convert(..., 101) renders month_date as a month/day/year string with no time
                    ' part, and the cast turns it back into a midnight datetime. This lets a row
                    ' stamped late on the end day still fall within BETWEEN @dt_start and @dt_end.
                    ' The cast reads that string under the session's date format, so it
                    ' round-trips under month-first settings.
                    SQL = "update emp_shift_schedule set curr_shift_id=@intShiftId where cast(convert(varchar(10),month_date,101) as datetime) between @dt_start and @dt_end and roster_id=@roster_id and employee_id=@employee_id"
                    InitializeCommand(strDbType)
                    AddParameter("@employee_id", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0)("employee_id"))
                    AddParameter("@intShiftId", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0)("intShiftId"))
                    AddParameter("@roster_id", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0)("roster_id"))
                    ' BETWEEN includes both ends, so schedule rows dated exactly dt_start or
                    ' dt_end are updated too. Only rows for the given roster_id and employee_id
                    ' are affected.
                    AddParameter("@dt_start", SqlDbType.DateTime, 16, Master.Tables("Master_info").Rows(0)("dt_start"))
                    AddParameter("@dt_end", SqlDbType.DateTime, 16, Master.Tables("Master_info").Rows(0)("dt_end"))
                ElseIf strMasterTag.ToUpper = "TEMPLATE_MST" Then
                    ' template_details is VarChar 1000 and is stored as one string. Its structure,
                    ' if any, is left to the caller.
                    SQL = "UPDATE template_master set name=@name,from_date=@from_date,to_date=@to_date,template_details=@template_details,remarks=@remarks where id=@id"
                    InitializeCommand(strDbType)
                    AddParameter("@id", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0)("id"))
                    AddParameter("@name", SqlDbType.VarChar, 50, Master.Tables("Master_info").Rows(0)("name"))
                    AddParameter("@from_date", SqlDbType.DateTime, 16, Master.Tables("Master_info").Rows(0)("from_date"))
                    AddParameter("@to_date", SqlDbType.DateTime, 16, Master.Tables("Master_info").Rows(0)("to_date"))
                    AddParameter("@template_details", SqlDbType.VarChar, 1000, Master.Tables("Master_info").Rows(0)("template_details"))
                    AddParameter("@remarks", SqlDbType.VarChar, 200, Master.Tables("Master_info").Rows(0)("remarks"))
                ElseIf strMasterTag.ToUpper = "EMAILCONFIQ" Then
                    ' SQL holds only a procedure name here, with no exec or argument list. The
                    ' parameter names below are the only link to the procedure's own arguments.
                    SQL = "sp_update_emailsetup"
                    InitializeCommand(strDbType)
                    ' With makes each .Item read below come from the same first row, like the
                    ' Rows(0)(name) form used in the other branches.
                    With Master.Tables("Master_info").Rows(0)
                        AddParameter("@id", SqlDbType.Int, 32, .Item("id"))
                        AddParameter("@sender", SqlDbType.VarChar, 40, .Item("sender"))
                        AddParameter("@mformat", SqlDbType.VarChar, 2, .Item("mformat"))
                        AddParameter("@host", SqlDbType.VarChar, 100, .Item("host"))
                        AddParameter("@username", SqlDbType.VarChar, 100, .Item("username"))
                        AddParameter("@password", SqlDbType.VarChar, 100, .Item("password"))
                        AddParameter("@fromAdress", SqlDbType.VarChar, 125, .Item("fromAdress"))
                        AddParameter("@smtp_server", SqlDbType.VarChar, 200, .Item("smtp_server"))
                        AddParameter("@smtp_port", SqlDbType.Int, 32, .Item("smtp_port"))
                        ' is_default is sent as VarChar 125 here, whereas the session branch sends
                        ' its is_default as Bit.
                        AddParameter("@is_default", SqlDbType.VarChar, 125, .Item("is_default"))
                    End With
                ElseIf strMasterTag.ToUpper = "APP_RULES" Then
                    ' App_Config rows are found by id. applied and disp_pos are Int, while name
                    ' and value are text of up to 300 characters.
                    SQL = "update App_Config set  disp_pos=@disp_pos, applied=@applied, name=@name, value=@value where id=@id"
                    InitializeCommand(strDbType)
                    AddParameter("@id", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0)("id"))
                    AddParameter("@disp_pos", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0)("disp_pos"))
                    AddParameter("@applied", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0)("applied"))
                    AddParameter("@name", SqlDbType.NVarChar, 300, Master.Tables("Master_info").Rows(0)("name"))
                    AddParameter("@value", SqlDbType.NVarChar, 300, Master.Tables("Master_info").Rows(0)("value"))

                ElseIf strMasterTag.ToUpper = "TEMPLATE" Then
                    ' The statement writes Template_tag from @Template_Tag while the parameter is
                    ' added as @Template_tag. The two names differ only in case.
                    SQL = "UPDATE tbl_TemplateConfig set name=@name,short_name=@short_name,Process_name=@Process_name,Template_tag=@Template_Tag,Process_tag=@Process_tag,mailheader=@mailheader,remarks=@remarks where id=@id"
                    InitializeCommand(strDbType)
                    With Master.Tables("Master_info").Rows(0)
                        AddParameter("@id", SqlDbType.Int, 32, .Item("id"))
                        AddParameter("@name", SqlDbType.VarChar, 40, .Item("name"))
                        AddParameter("@short_name", SqlDbType.VarChar, 40, .Item("short_name"))
                        AddParameter("@Process_name", SqlDbType.VarChar, 40, .Item("Process_name"))
                        AddParameter("@Template_tag", SqlDbType.VarChar, 40, .Item("Template_tag"))
                        AddParameter("@Process_tag", SqlDbType.VarChar, 40, .Item("Process_tag"))
                        AddParameter("@mailheader", SqlDbType.VarChar, 1000, .Item("mailheader"))
                        AddParameter("@remarks", SqlDbType.VarChar, 200, .Item("remarks"))
                    End With
                ElseIf strMasterTag.ToUpper = "SMSCONFIQ" Then
                    ' sms_body is capped at 160 characters by the size given below.
                    SQL = "update tbl_SmsSetup set name=@name,short_name=@short_name,process_name=@process_name,Template_tag=@Template_tag,Process_tag=@Process_tag,Authentication_tag=@Authentication_tag,sms_body=@sms_body,remarks=@remarks where id=@id"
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
                ElseIf strMasterTag.ToUpper = "SMSAPI" Then
                    ' api and message may each be up to 500 characters. They are stored as given,
                    ' with no parsing here.
                    SQL = "update tbl_sms_api set name=@name,short_name=@short_name,api=@api,message=@message,remarks=@remarks where id=@id"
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
                    ' Report templates are keyed by template_id, not id. Name and Remarks keep
                    ' their capitalised forms as Master_info column names.
                    SQL = "update tbl_ReportTemplate set Name=@Name, SortName=@SortName,Report_type=@Report_type,Remarks=@Remarks, Header=@Header,Subheader=@Subheader where template_id= @template_id"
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
                    ' Like the email setup branch, SQL is a bare procedure name, so the @ names
                    ' must match the procedure's argument names.
                    SQL = "sp_UpdateClassMaster"
                    InitializeCommand(strDbType)
                    AddParameter("@id", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0)("id"))
                    AddParameter("@class_name", SqlDbType.NVarChar, 100, Master.Tables("Master_info").Rows(0)("class_name"))
                    AddParameter("@disp_name", SqlDbType.NVarChar, 100, Master.Tables("Master_info").Rows(0)("disp_name"))
                    AddParameter("@tot_student", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0)("tot_student"))
                    AddParameter("@duration_type", SqlDbType.NVarChar, 100, Master.Tables("Master_info").Rows(0)("duration_type"))
                    AddParameter("@total_duration", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0)("total_duration"))
                    AddParameter("@room_no", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0)("room_no"))
                    AddParameter("@seniority", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0)("seniority"))
                ElseIf strMasterTag.ToUpper = "SESSION_MST" Then
                    ' Sessions are also updated through a bare procedure name, with start_date and
                    ' end_date as DateTime and the duration fields as Int.
                    SQL = "sp_UpdateSession"
                    InitializeCommand(strDbType)
                    AddParameter("@id", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0)("id"))
                    AddParameter("@start_date", SqlDbType.DateTime, 16, Master.Tables("Master_info").Rows(0)("start_date"))
                    AddParameter("@end_date", SqlDbType.DateTime, 16, Master.Tables("Master_info").Rows(0)("end_date"))
                    AddParameter("@session_name", SqlDbType.NVarChar, 50, Master.Tables("Master_info").Rows(0)("session_name"))
                    AddParameter("@total_duration", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0)("total_duration"))
                    AddParameter("@max_duration", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0)("max_duration"))
                    AddParameter("@remarks", SqlDbType.NVarChar, 200, Master.Tables("Master_info").Rows(0)("remarks"))
                    ' is_default is a Bit, so the row must hold a Boolean or DBNull. The 200 in
                    ' the size slot does not limit a Bit.
                    AddParameter("@is_default", SqlDbType.Bit, 200, Master.Tables("Master_info").Rows(0)("is_default"))
                ElseIf strMasterTag.ToUpper = "STUDENTMST" Then
                    ' The exec text fixes the argument order: student_id, struck_status, remarks,
                    ' struckby_id, rejoinby_id, session_id. The Master_info columns read for these
                    ' are named struckOff, Remarks, Struckby and Rejoinby, so they differ from the
                    ' parameter names.
                    SQL = "exec [sp_struckoff_student] @student_id,@struck_status,@remarks,@struckby_id,@rejoinby_id,@session_id"
                    InitializeCommand(strDbType)
                    AddParameter("@student_id", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0)("student_id"))
                    AddParameter("@struck_status", SqlDbType.NVarChar, 100, Master.Tables("Master_info").Rows(0)("struckOff"))
                    AddParameter("@remarks", SqlDbType.NVarChar, 100, Master.Tables("Master_info").Rows(0)("Remarks"))
                    AddParameter("@struckby_id", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0)("Struckby"))
                    AddParameter("@rejoinby_id", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0)("Rejoinby"))
                    AddParameter("@session_id", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0)("session_id"))
                ElseIf strMasterTag.ToUpper = "STUDENTMST_UPDATE" Then
                    ' The calls below add parameters in a different order from this exec list. For
                    ' example, @Registration_no sits after @stu_aadhar_no here, and @Sms_alert
                    ' comes before @Email_Alert. The text, not the call order, fixes which
                    ' procedure argument each value fills.
                    SQL = "exec [sp_update_student] @student_id,@admin_no , @Card_no ,@enroll_no,@class_id,@admin_Class_Id,@stu_Fname,@stu_Lname,@father_name,@mother_name,@guardian_name,@gender,@birth_date,@admin_date, @left_date,@branch_id,@session_id,@Admin_session_id,@stu_group_id,@shift_groupid,@shift_id,@holiday_groupid,@social_status,@blood_group,@physical_status,@nationality,@religion,@stu_aadhar_no,@Registration_no,@live_with,@emergency_contact_name,@emergency_ph,@emergency_mobile,@birth_place ,@family_name,@nickname,@struckoff,@Sms_alert,@Email_Alert,@School_Id "
                    InitializeCommand(strDbType)
                    AddParameter("@student_id", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0)("student_id"))
                    AddParameter("@admin_no", SqlDbType.NVarChar, 50, Master.Tables("Master_info").Rows(0)("admin_no"))
                    AddParameter("@Card_no", SqlDbType.NVarChar, 50, Master.Tables("Master_info").Rows(0)("Card_no"))
                    AddParameter("@enroll_no", SqlDbType.NVarChar, 50, Master.Tables("Master_info").Rows(0)("enroll_no"))
                    AddParameter("@class_id", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0)("class_id"))
                    ' @admin_Class_Id is filled from the Admin_class_id column, and @stu_Fname and
                    ' @stu_Lname from stu_fname and stu_lname.
                    AddParameter("@admin_Class_Id", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0)("Admin_class_id"))
                    AddParameter("@stu_Fname", SqlDbType.NVarChar, 100, Master.Tables("Master_info").Rows(0)("stu_fname"))
                    AddParameter("@stu_Lname", SqlDbType.NVarChar, 50, Master.Tables("Master_info").Rows(0)("stu_lname"))
                    AddParameter("@father_name", SqlDbType.NVarChar, 100, Master.Tables("Master_info").Rows(0)("father_name"))
                    AddParameter("@mother_name", SqlDbType.NVarChar, 100, Master.Tables("Master_info").Rows(0)("mother_name"))
                    AddParameter("@guardian_name", SqlDbType.NVarChar, 100, Master.Tables("Master_info").Rows(0)("guardian_name"))
                    AddParameter("@gender", SqlDbType.NVarChar, 20, Master.Tables("Master_info").Rows(0)("gender"))
                    AddParameter("@birth_date", SqlDbType.DateTime, 16, Master.Tables("Master_info").Rows(0)("birth_date"))
                    AddParameter("@admin_date", SqlDbType.DateTime, 16, Master.Tables("Master_info").Rows(0)("admin_date"))
                    AddParameter("@left_date", SqlDbType.DateTime, 16, Master.Tables("Master_info").Rows(0)("left_date"))
                    AddParameter("@branch_id", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0)("branch_id"))
                    AddParameter("@session_id", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0)("session_id"))
                    AddParameter("@Admin_session_id", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0)("Admin_session_id"))
                    AddParameter("@stu_group_id", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0)("stu_group_id"))
                    AddParameter("@shift_groupid", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0)("shift_groupid"))
                    AddParameter("@shift_id", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0)("shift_id"))
                    AddParameter("@holiday_groupid", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0)("holiday_groupid"))
                    AddParameter("@social_status", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0)("social_status"))
                    AddParameter("@blood_group", SqlDbType.NVarChar, 20, Master.Tables("Master_info").Rows(0)("blood_group"))
                    AddParameter("@nationality", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0)("nationality"))
                    AddParameter("@physical_status", SqlDbType.NVarChar, 50, Master.Tables("Master_info").Rows(0)("physical_status"))
                    AddParameter("@religion", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0)("religion"))
                    ' Several parameters read columns with other names. @stu_aadhar_no reads
                    ' Stu_aadhar, @live_with reads Live_with, @emergency_contact_name reads
                    ' Emergency_contactName and @birth_place reads birht_place. Likewise
                    ' @Registration_no reads Registration, @struckoff reads struckOff,
                    ' @Email_Alert reads EmailAlert and @Sms_alert reads SMSAlert, so Master_info
                    ' must use those column names.
                    AddParameter("@stu_aadhar_no", SqlDbType.NVarChar, 99, Master.Tables("Master_info").Rows(0)("Stu_aadhar"))
                    AddParameter("@live_with", SqlDbType.NVarChar, 20, Master.Tables("Master_info").Rows(0)("Live_with"))
                    AddParameter("@emergency_contact_name", SqlDbType.VarChar, 100, Master.Tables("Master_info").Rows(0)("Emergency_contactName"))
                    AddParameter("@emergency_ph", SqlDbType.NVarChar, 100, Master.Tables("Master_info").Rows(0)("emergency_ph"))
                    AddParameter("@emergency_mobile", SqlDbType.NVarChar, 100, Master.Tables("Master_info").Rows(0)("Emergency_mobile"))
                    AddParameter("@birth_place", SqlDbType.NVarChar, 100, Master.Tables("Master_info").Rows(0)("birht_place"))
                    AddParameter("@family_name", SqlDbType.NVarChar, 100, Master.Tables("Master_info").Rows(0)("family_name"))
                    AddParameter("@nickname", SqlDbType.NVarChar, 100, Master.Tables("Master_info").Rows(0)("nickname"))
                    AddParameter("@Registration_no", SqlDbType.NVarChar, 100, Master.Tables("Master_info").Rows(0)("Registration"))
                    AddParameter("@struckoff", SqlDbType.NVarChar, 100, Master.Tables("Master_info").Rows(0)("struckOff"))
                    ' Both alert values are single characters.
                    AddParameter("@Email_Alert", SqlDbType.NVarChar, 1, Master.Tables("Master_info").Rows(0)("EmailAlert"))
                    AddParameter("@Sms_alert", SqlDbType.NVarChar, 1, Master.Tables("Master_info").Rows(0)("SMSAlert"))
                    AddParameter("@School_Id", SqlDbType.Int, 1, Master.Tables("Master_info").Rows(0)("School_Id"))
                ElseIf strMasterTag.ToUpper = "PARENT_DETAIL" Then
                    ' Calls sp_insertParent with three blocks in the same layout, for father,
                    ' mother and guardian. Each block has 13 values: qualification, occupation,
                    ' department, designation, income, address, country, state, city, pincode,
                    ' phone, mobile and email. The three marital statuses come last, in the same
                    ' order as in the exec text.
                    SQL = "exec [sp_insertParent] @student_id,@f_Qualification,@f_Occupation,@f_Department,@f_Desigination,@f_income,@f_Address,@f_country,@f_state,@f_city,@f_pincode,@f_phone,@f_mobile,@f_email,@m_Qualification,@m_Occupation,@m_Department,@m_Desigination,@m_income,@m_Address,@m_country,@m_state,@m_city,@m_pincode,@m_phone,@m_mobile,@m_email,@g_Qualification,@g_Occupation,@g_Department,@g_Desigination,@g_income,@g_Address,@g_country,@g_state,@g_city,@g_pincode,@g_phone,@g_mobile,@g_email,@f_marital_status,@m_martial_status,@g_martial_status"
                    InitializeCommand(strDbType)
                    ' The student key is read from the StudentId column, not student_id as in the
                    ' other student branches.
                    AddParameter("@student_id", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0)("StudentId"))
                    'father info
                    AddParameter("@f_Qualification", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0)("FQualification"))
                    AddParameter("@f_Occupation", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0)("FOccuption"))
                    AddParameter("@f_Department", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0)("FDepartment"))
                    AddParameter("@f_Desigination", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0)("FDesignation"))
                    ' Income is Decimal, so non-integer amounts pass through unchanged.
                    AddParameter("@f_income", SqlDbType.Decimal, 32, Master.Tables("Master_info").Rows(0)("FAnnulaIncome"))
                    AddParameter("@f_Address", SqlDbType.NVarChar, 200, Master.Tables("Master_info").Rows(0)("Faddress"))
                    AddParameter("@f_country", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0)("Fcountry"))
                    AddParameter("@f_state", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0)("FState"))
                    AddParameter("@f_city", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0)("FCity"))
                    AddParameter("@f_pincode", SqlDbType.NVarChar, 20, Master.Tables("Master_info").Rows(0)("FPinCode"))
                    AddParameter("@f_phone", SqlDbType.NVarChar, 50, Master.Tables("Master_info").Rows(0)("FPhoneNo"))
                    AddParameter("@f_mobile", SqlDbType.NVarChar, 50, Master.Tables("Master_info").Rows(0)("FMobileNO"))
                    AddParameter("@f_email", SqlDbType.NVarChar, 100, Master.Tables("Master_info").Rows(0)("FEmail"))
                    'mother info
                    AddParameter("@m_Qualification", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0)("MQualification"))
                    AddParameter("@m_Occupation", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0)("MOccuption"))
                    AddParameter("@m_Department", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0)("MDepartment"))
                    AddParameter("@m_Desigination", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0)("MDesignation"))
                    AddParameter("@m_income", SqlDbType.Decimal, 32, Master.Tables("Master_info").Rows(0)("MAnnulaIncome"))
                    AddParameter("@m_Address", SqlDbType.NVarChar, 200, Master.Tables("Master_info").Rows(0)("Maddress"))
                    AddParameter("@m_country", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0)("Mcountry"))
                    AddParameter("@m_state", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0)("MState"))
                    AddParameter("@m_city", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0)("MCity"))
                    AddParameter("@m_pincode", SqlDbType.NVarChar, 20, Master.Tables("Master_info").Rows(0)("MPinCode"))
                    AddParameter("@m_phone", SqlDbType.NVarChar, 50, Master.Tables("Master_info").Rows(0)("MPhoneNo"))
                    AddParameter("@m_mobile", SqlDbType.NVarChar, 50, Master.Tables("Master_info").Rows(0)("MMobileNO"))
                    AddParameter("@m_email", SqlDbType.NVarChar, 100, Master.Tables("Master_info").Rows(0)("MEmail"))
                    'gardian info
                    AddParameter("@g_Qualification", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0)("GQualification"))
                    AddParameter("@g_Occupation", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0)("GOccuption"))
                    AddParameter("@g_Department", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0)("GDepartment"))
                    AddParameter("@g_Desigination", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0)("GDesignation"))
                    AddParameter("@g_income", SqlDbType.Decimal, 100, Master.Tables("Master_info").Rows(0)("GAnnulaIncome"))
                    AddParameter("@g_Address", SqlDbType.NVarChar, 200, Master.Tables("Master_info").Rows(0)("Gaddress"))
                    AddParameter("@g_country", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0)("Gcountry"))
                    AddParameter("@g_state", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0)("GState"))
                    AddParameter("@g_city", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0)("GCity"))
                    AddParameter("@g_pincode", SqlDbType.NVarChar, 20, Master.Tables("Master_info").Rows(0)("GPinCode"))
                    AddParameter("@g_phone", SqlDbType.NVarChar, 50, Master.Tables("Master_info").Rows(0)("GPhoneNo"))
                    AddParameter("@g_mobile", SqlDbType.NVarChar, 50, Master.Tables("Master_info").Rows(0)("GMobileNO"))
                    AddParameter("@g_email", SqlDbType.NVarChar, 100, Master.Tables("Master_info").Rows(0)("GEmail"))

                    ' The marital statuses are read from Fmarital, Mmarital and Gmarital. The
                    ' mother and guardian parameters are spelled @m_martial_status and
                    ' @g_martial_status, matching the exec text.
                    AddParameter("@f_marital_status", SqlDbType.NVarChar, 20, Master.Tables("Master_info").Rows(0)("Fmarital"))
                    AddParameter("@m_martial_status", SqlDbType.NVarChar, 20, Master.Tables("Master_info").Rows(0)("Mmarital"))
                    AddParameter("@g_martial_status", SqlDbType.NVarChar, 20, Master.Tables("Master_info").Rows(0)("Gmarital"))

                ElseIf strMasterTag.ToUpper = "SCHOOLMST" Then
                    ' The school row is rewritten by id, including its logo. Unlike the company
                    ' update, address parts are stored as country, state and city ids.
                    SQL = "update school_master set code=@code,school_nm=@school_nm,addressL1=@addressL1,addressL2=@addressL2,country_id=@country_id,state_id=@state_id,city_id=@city_id,pin_code=@pin_code,phone_no=@phone_no,email_id=@email_id,website=@website,principle_nm=@principle_nm,board_nm=@board_nm,school_tag=@school_tag,establish_date=@establish_date,reg_no=@reg_no,afl_validity=@afl_validity,school_category=@school_category,title=@title, School_Logo=@School_Logo where id=@id"
                    InitializeCommand(strDbType)
                    AddParameter("@id", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0)("id"))
                    AddParameter("@code", SqlDbType.NVarChar, 100, Master.Tables("Master_info").Rows(0)("code"))
                    AddParameter("@school_nm", SqlDbType.NVarChar, 100, Master.Tables("Master_info").Rows(0)("school_nm"))
                    AddParameter("@addressL1", SqlDbType.NVarChar, 100, Master.Tables("Master_info").Rows(0)("addressL1"))
                    AddParameter("@addressL2", SqlDbType.NVarChar, 100, Master.Tables("Master_info").Rows(0)("addressL2"))
                    AddParameter("@country_id", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0)("country_id"))
                    AddParameter("@state_id", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0)("state_id"))
                    AddParameter("@city_id", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0)("city_id"))
                    AddParameter("@pin_code", SqlDbType.NVarChar, 100, Master.Tables("Master_info").Rows(0)("pin_code"))
                    AddParameter("@phone_no", SqlDbType.NVarChar, 100, Master.Tables("Master_info").Rows(0)("phone_no"))
                    AddParameter("@email_id", SqlDbType.NVarChar, 100, Master.Tables("Master_info").Rows(0)("email_id"))
                    AddParameter("@website", SqlDbType.NVarChar, 100, Master.Tables("Master_info").Rows(0)("website"))
                    AddParameter("@principle_nm", SqlDbType.NVarChar, 100, Master.Tables("Master_info").Rows(0)("principle_nm"))
                    AddParameter("@board_nm", SqlDbType.NVarChar, 100, Master.Tables("Master_info").Rows(0)("board_nm"))
                    AddParameter("@school_tag", SqlDbType.NVarChar, 100, Master.Tables("Master_info").Rows(0)("school_tag"))
                    ' establish_date carries 12 in its size slot, while afl_validity uses 16. Both
                    ' are DateTime values.
                    AddParameter("@establish_date", SqlDbType.DateTime, 12, Master.Tables("Master_info").Rows(0)("establish_date"))
                    AddParameter("@reg_no", SqlDbType.NVarChar, 100, Master.Tables("Master_info").Rows(0)("reg_no"))
                    AddParameter("@afl_validity", SqlDbType.DateTime, 16, Master.Tables("Master_info").Rows(0)("afl_validity"))
                    AddParameter("@school_category", SqlDbType.NVarChar, 100, Master.Tables("Master_info").Rows(0)("school_category"))
                    AddParameter("@title", SqlDbType.NVarChar, 100, Master.Tables("Master_info").Rows(0)("title"))
                    ' school_logo is VarBinary, so the cell must hold a Byte array (the image
                    ' bytes) or DBNull. 8060 is given as its size.
                    AddParameter("@school_logo", SqlDbType.VarBinary, 8060, Master.Tables("Master_info").Rows(0)("school_logo"))
                    AddParameter("@viewtype", SqlDbType.NVarChar, 100, Master.Tables("Master_info").Rows(0)("viewtype"))
                ElseIf strMasterTag.ToUpper = "BATCHMST" Then
                    ' The batch procedure takes its ten arguments in the order shown. IsActive and
                    ' IsSmsRequired are Bit values, so the row needs Booleans or DBNull for them.
                    SQL = "exec sp_Update_batchmaster @id,@batch_Code,@batch_Name,@start_date,@end_date,@remarks,@start_time,@end_time,@IsActive,@IsSmsRequired"
                    InitializeCommand(strDbType)
                    AddParameter("@id", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0)("id"))
                    AddParameter("@batch_Code", SqlDbType.NVarChar, 30, Master.Tables("Master_info").Rows(0)("batch_Code"))
                    AddParameter("@batch_Name", SqlDbType.NVarChar, 100, Master.Tables("Master_info").Rows(0)("batch_name"))
                    AddParameter("@start_date", SqlDbType.DateTime, 16, Master.Tables("Master_info").Rows(0)("start_date"))
                    AddParameter("@end_date", SqlDbType.DateTime, 16, Master.Tables("Master_info").Rows(0)("end_date"))
                    AddParameter("@remarks", SqlDbType.NVarChar, 300, Master.Tables("Master_info").Rows(0)("remarks"))
                    AddParameter("@start_time", SqlDbType.DateTime, 16, Master.Tables("Master_info").Rows(0)("start_time"))
                    AddParameter("@end_time", SqlDbType.DateTime, 16, Master.Tables("Master_info").Rows(0)("end_time"))
                    AddParameter("@IsActive", SqlDbType.Bit, 16, Master.Tables("Master_info").Rows(0)("IsActive"))
                    AddParameter("@IsSmsRequired", SqlDbType.Bit, 16, Master.Tables("Master_info").Rows(0)("IsSmsRequired"))
                ElseIf strMasterTag.ToUpper = "BATCHSUB" Then
                    ' The exec list starts with @SNO, while the parameter for it is added last, as
                    ' @sno, from the SNO column. Batch-subject rows carry a modification date and
                    ' user, mdate and muser.
                    SQL = "exec sp_Update_Assignbatchsub @SNO, @sub_id,@batch_date,@mdate,@muser,@batch_id"
                    InitializeCommand(strDbType)
                    AddParameter("@sub_id", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0)("sub_id"))
                    AddParameter("@batch_id", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0)("batch_id"))
                    AddParameter("@batch_date", SqlDbType.DateTime, 16, Master.Tables("Master_info").Rows(0)("batch_date"))
                    AddParameter("@mdate", SqlDbType.DateTime, 16, Master.Tables("Master_info").Rows(0)("mdate"))
                    AddParameter("@muser", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0)("muser"))
                    AddParameter("@sno", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0)("SNO"))
                ElseIf strMasterTag.ToUpper = "BATCHINSERTSUB" Then
                    ' The insert variant takes creation fields, cdate and cuser, in place of mdate
                    ' and muser, and puts batch_id before them in its argument order.
                    SQL = "exec sp_insert_Assignbatchsub @sno,@sub_id,@batch_date,@batch_id,@cdate,@cuser"
                    InitializeCommand(strDbType)
                    AddParameter("@sub_id", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0)("sub_id"))
                    AddParameter("@batch_id", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0)("batch_id"))
                    AddParameter("@batch_date", SqlDbType.DateTime, 16, Master.Tables("Master_info").Rows(0)("batch_date"))
                    AddParameter("@cdate", SqlDbType.DateTime, 16, Master.Tables("Master_info").Rows(0)("cdate"))
                    AddParameter("@cuser", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0)("cuser"))
                    AddParameter("@sno", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0)("SNO"))
                ElseIf strMasterTag.ToUpper = "SUBJECTMST" Then
                    ' Subject updates use a bare procedure name. chkdes is sent as Int.
                    SQL = "sp_UpdateSUbject"
                    InitializeCommand(strDbType)
                    AddParameter("@id", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0)("id"))
                    AddParameter("@sub_name", SqlDbType.NVarChar, 50, Master.Tables("Master_info").Rows(0)("sub_name"))
                    AddParameter("@disp_name", SqlDbType.NVarChar, 50, Master.Tables("Master_info").Rows(0)("disp_name"))
                    AddParameter("@sub_type", SqlDbType.NVarChar, 50, Master.Tables("Master_info").Rows(0)("sub_type"))
                    AddParameter("@remarks", SqlDbType.NVarChar, 50, Master.Tables("Master_info").Rows(0)("remarks"))
                    AddParameter("@chkdes", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0)("chkdes"))
                ElseIf strMasterTag.ToUpper = "REPORTGROUPCONFIG" Or strMasterTag.ToUpper = "SCHEDULER" Then
                    ' A report group or the scheduler, found by its id; every other column is set.
                    Dim strTable As String = If(strMasterTag.ToUpper = "SCHEDULER", "scheduler_master", "ReportGroupMain")
                    ' The column list comes from Master_info itself, so the table shape decides
                    ' which columns are written. Only a column named exactly 'id' is excluded,
                    ' because the <> test is case-sensitive. For example, columns id, name and
                    ' remarks give lstCols = name, remarks.
                    Dim lstCols As List(Of String) = Master.Tables("Master_info").Columns.Cast(Of DataColumn)().Select(Function(c) c.ColumnName).Where(Function(c) c <> "id").ToList()
                    ' With those columns, SQL becomes 'update ReportGroupMain set
                    ' name=@name,remarks=@remarks where id=@id'. Column names are placed into the
                    ' text unbracketed, so each must be a plain column name of the target table; a
                    ' name containing a space breaks the statement.
                    SQL = "update " & strTable & " set " & String.Join(",", lstCols.Select(Function(c) c & "=@" & c)) & " where id=@id"
                    InitializeCommand(strDbType)
                    ' Concat appends id after the set columns, so the @id used in the WHERE clause
                    ' also gets a parameter.
                    For Each strCol As String In lstCols.Concat({"id"})
                        Dim tyCol As Type = Master.Tables("Master_info").Columns(strCol).DataType
                        ' The type is chosen from the DataColumn type: Integer maps to Int, Date
                        ' to DateTime, and any other type (String, Decimal, Boolean) to NVarChar.
                        ' The size slot is 0 for all of them, and the value is passed unconverted.
                        AddParameter("@" & strCol, If(tyCol Is GetType(Integer), SqlDbType.Int, If(tyCol Is GetType(Date), SqlDbType.DateTime, SqlDbType.NVarChar)), 0, Master.Tables("Master_info").Rows(0)(strCol))
                    Next
                ElseIf strMasterTag = "EMAILSMS" Then
                    ' This tag test does not upper-case strMasterTag, so only the exact upper-case
                    ' text 'EMAILSMS' selects it. The four punch-window times go out as DateTime,
                    ' and punch_interval and stu_group_id as Int.
                    SQL = "exec SP_UpdateEmailSmsInterval @in_start_time,@in_end_time,@out_start_time,@out_end_time,@punch_interval,@stu_group_id"
                    InitializeCommand(strDbType)
                    AddParameter("@in_start_time", SqlDbType.DateTime, 16, Master.Tables("Master_info").Rows(0)("in_start_time"))
                    AddParameter("@in_end_time", SqlDbType.DateTime, 16, Master.Tables("Master_info").Rows(0)("in_end_time"))
                    AddParameter("@out_start_time", SqlDbType.DateTime, 16, Master.Tables("Master_info").Rows(0)("out_start_time"))
                    AddParameter("@out_end_time", SqlDbType.DateTime, 16, Master.Tables("Master_info").Rows(0)("out_end_time"))
                    AddParameter("@punch_interval", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0)("punch_interval"))
                    AddParameter("@stu_group_id", SqlDbType.Int, 32, Master.Tables("Master_info").Rows(0)("stu_group_id"))
                End If
            ElseIf strDbType.ToUpper = "ACCESS" Then
                ' The Access path compares the tag upper-cased as well. strDbType is upper-cased
                ' but not trimmed here, so a padded value such as ' access ' skips this branch and
                ' falls to the final Else.
                If strMasterTag.ToUpper = "SHIFTBREAK" Then
                    ' Shift breaks skip the command-building path entirely. The helper receives
                    ' the shared connection string and the whole DataSet, and its result is
                    ' returned at once, without ExecuteStoredProcedure.
                    result = DalModuleFunction.InsertShiftBreak(DalModuleFunction.strConstring, Master, strDbType)
                    Return result
                Else
                    ' Every other Access tag first goes through UpdateMaster_Access with the same
                    ' DataSet and strDbType.
                    UpdateMaster_Access(Master, strDbType)
                    ' For LEAVE_ENTRY and EMPMST, arrQuery is handed to AddMaster_Multiple right
                    ' after UpdateMaster_Access, and that result is returned. So for these two
                    ' tags, UpdateMaster_Access runs first and ExecuteStoredProcedure is not
                    ' reached. Other Access tags fall through to ExecuteStoredProcedure.
                    If strMasterTag.ToUpper = "LEAVE_ENTRY" Or strMasterTag.ToUpper = "EMPMST" Then
                        result = DalModuleFunction.AddMaster_Multiple(DalModuleFunction.strConstring, arrQuery, strDbType)
                        Return result
                    End If
                End If
            Else
                ' Any strDbType that is neither SQL (after trimming) nor ACCESS (untrimmed) lands
                ' here, for example 'ORACLE' or ' access '. It then continues to
                ' ExecuteStoredProcedure like the SQL path.
                UpdateMaster_Oracle(Master, strDbType)
            End If
            ' Reached by every SQL tag, by Access tags other than SHIFTBREAK, LEAVE_ENTRY and
            ' EMPMST, and by the final Else. Its Boolean is the method's result in those cases.
            result = ExecuteStoredProcedure(strDbType)
            Return result
        Catch ex As Exception
            ' Callers receive a plain Exception carrying the original message and the original's
            ' InnerException. The caught exception object itself is not attached, so its type and
            ' stack trace are not kept on the new one.
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

End Class
