' Turns the first row of a caller-filled DataSet into a stored-procedure call for an Oracle
' database. It picks the procedure and its parameters from the shared strMasterTag value. For each
' recognised tag it assigns a procedure name to SQL, calls InitializeCommand with the database
' type, and binds named input parameters through AddParameter, each reading one column of
' Master.Tables("Master_info").Rows(0). The method prepares the command but does not run it, so
' anything that executes it must come after this call and use the state left in SQL and the
' command. Any failure while reading the row or adding parameters leaves as a plain Exception.
Imports System.Data.SqlClient
Imports System.Data.Common
Imports Oracle.DataAccess.Client
Imports Oracle.DataAccess.Types
Partial Public Class DalCommonMaster
    Inherits DALBase
    ''' <summary>
    ''' Chooses one sp_Add procedure by the upper-case form of strMasterTag and binds the fields
    ''' that procedure takes from row 0 of the Master_info table. Only row 0 is read, so any further
    ''' rows are ignored, and saving several rows takes one call per row. strDbtype is used only as
    ''' the argument to InitializeCommand. When no branch matches the tag, the method returns
    ''' without setting SQL, without calling InitializeCommand and without raising an error, so an
    ''' unknown or misspelled tag passes silently.
    ''' </summary>
    Private Sub AddMaster_Oracle(ByVal Master As DataSet, ByVal strDbtype As String)


        ' The Try covers the whole dispatch, so data errors end in the Catch below. A missing
        ' Master_info table makes Tables return Nothing and gives a NullReferenceException. An
        ' empty table throws on Rows(0). A column name that the table lacks throws an
        ' ArgumentException. Errors raised inside InitializeCommand or AddParameter end up there
        ' as well.
        Try
            ' Each test upper-cases strMasterTag and compares it with an upper-case literal, so
            ' matching ignores case. For example, "EmpMst", "empmst" and "EMPMST" all take this
            ' branch. The tests run top to bottom, the comparison is exact equality and no two
            ' literals are equal, so at most one branch applies. SHIFTGROUP, for instance, never
            ' matches SHIFTGROUPDTL. A Nothing tag fails right here with a NullReferenceException,
            ' which the Catch rethrows.
            If strMasterTag.ToUpper = "EMPMST" Then
                ' Every branch follows the same three steps: set SQL to the procedure name, call
                ' InitializeCommand with strDbtype, then add that branch's parameters. In every
                ' branch the AddParameter calls come only after InitializeCommand, so a new branch
                ' should keep this order.
                SQL = "sp_Add_employees"
                ' InitializeCommand runs once per branch, immediately after SQL is set. The
                ' database type given by the caller reaches it unchanged.
                InitializeCommand(strDbtype)
                ' Ninety-three parameters follow for the employee row, each with an Oracle-style
                ' colon bind name and the matching row column name. ODP.NET binds by position
                ' unless BindByName is turned on. Under positional binding, the order of these
                ' calls must match the procedure's parameter order, and inserting one in the
                ' middle shifts every later value onto the wrong parameter.
                AddParameter(":employee_id", OracleDbType.Int32, 32, Master.Tables("Master_info").Rows(0)("employee_id"), ParameterDirection.Input)
                ' Text columns are bound as NVarchar2 with the size given in the call, 50 for the
                ' code here. The figure goes to AddParameter as written, so keep it in step with
                ' the procedure's parameter length when either one changes.
                AddParameter(":employee_code", OracleDbType.NVarchar2, 50, Master.Tables("Master_info").Rows(0)("employee_code"), ParameterDirection.Input)
                AddParameter(":employee_fname", OracleDbType.NVarchar2, 50, Master.Tables("Master_info").Rows(0)("employee_fname"), ParameterDirection.Input)
                AddParameter(":employee_lname", OracleDbType.NVarchar2, 50, Master.Tables("Master_info").Rows(0)("employee_lname"), ParameterDirection.Input)
                AddParameter(":gender", OracleDbType.NVarchar2, 10, Master.Tables("Master_info").Rows(0)("gender"), ParameterDirection.Input)
                ' comp_id, branch_id, department_id, designation_id, grade_id and category_id are
                ' all bound as Int32. Each row cell must therefore hold a value that converts to a
                ' 32-bit integer, or a DBNull.
                AddParameter(":comp_id", OracleDbType.Int32, 32, Master.Tables("Master_info").Rows(0)("comp_id"), ParameterDirection.Input)
                AddParameter(":branch_id", OracleDbType.Int32, 32, Master.Tables("Master_info").Rows(0)("branch_id"), ParameterDirection.Input)
                AddParameter(":department_id", OracleDbType.Int32, 32, Master.Tables("Master_info").Rows(0)("department_id"), ParameterDirection.Input)
                AddParameter(":designation_id", OracleDbType.Int32, 32, Master.Tables("Master_info").Rows(0)("designation_id"), ParameterDirection.Input)
                AddParameter(":grade_id", OracleDbType.Int32, 32, Master.Tables("Master_info").Rows(0)("grade_id"), ParameterDirection.Input)
                AddParameter(":category_id", OracleDbType.Int32, 32, Master.Tables("Master_info").Rows(0)("category_id"), ParameterDirection.Input)
                ' Dates are bound as OracleDbType.Date with size 16. An Oracle DATE keeps both the
                ' calendar day and the time of day down to seconds, so any time part in the
                ' DataRow value goes along with it. A DBNull cell, such as an unset resig_date or
                ' left_date, is read out as DBNull.Value and handed to AddParameter like any other
                ' value.
                AddParameter(":birth_date", OracleDbType.Date, 16, Master.Tables("Master_info").Rows(0)("birth_date"), ParameterDirection.Input)
                AddParameter(":join_date", OracleDbType.Date, 16, Master.Tables("Master_info").Rows(0)("join_date"), ParameterDirection.Input)
                AddParameter(":confirm_date", OracleDbType.Date, 16, Master.Tables("Master_info").Rows(0)("confirm_date"), ParameterDirection.Input)
                AddParameter(":resig_date", OracleDbType.Date, 16, Master.Tables("Master_info").Rows(0)("resig_date"), ParameterDirection.Input)
                AddParameter(":left_date", OracleDbType.Date, 16, Master.Tables("Master_info").Rows(0)("left_date"), ParameterDirection.Input)
                AddParameter(":retire_date", OracleDbType.Date, 16, Master.Tables("Master_info").Rows(0)("retire_date"), ParameterDirection.Input)
                AddParameter(":birth_Place", OracleDbType.NVarchar2, 50, Master.Tables("Master_info").Rows(0)("birth_Place"), ParameterDirection.Input)
                AddParameter(":card_no", OracleDbType.NVarchar2, 50, Master.Tables("Master_info").Rows(0)("card_no"), ParameterDirection.Input)
                ' When a DataRow column is looked up by name and no exact match exists, the lookup
                ' falls back to a case-insensitive match. So a mixed-case name like
                ' EmployeeRFIDNumber still finds a column spelled in another case, provided only
                ' one such column exists.
                AddParameter(":EmployeeRFIDNumber", OracleDbType.NVarchar2, 100, Master.Tables("Master_info").Rows(0)("EmployeeRFIDNumber"), ParameterDirection.Input)
                AddParameter(":employment_type", OracleDbType.NVarchar2, 50, Master.Tables("Master_info").Rows(0)("employment_type"), ParameterDirection.Input)
                AddParameter(":EmployeeDevicePassword", OracleDbType.NVarchar2, 50, Master.Tables("Master_info").Rows(0)("EmployeeDevicePassword"), ParameterDirection.Input)
                AddParameter(":EmployeeDeviceGroup", OracleDbType.NVarchar2, 100, Master.Tables("Master_info").Rows(0)("EmployeeDeviceGroup"), ParameterDirection.Input)
                AddParameter(":father_fname", OracleDbType.NVarchar2, 50, Master.Tables("Master_info").Rows(0)("father_fname"), ParameterDirection.Input)
                AddParameter(":father_lname", OracleDbType.NVarchar2, 50, Master.Tables("Master_info").Rows(0)("father_lname"), ParameterDirection.Input)
                AddParameter(":monther_fname", OracleDbType.NVarchar2, 50, Master.Tables("Master_info").Rows(0)("monther_fname"), ParameterDirection.Input)
                AddParameter(":monther_lname", OracleDbType.NVarchar2, 50, Master.Tables("Master_info").Rows(0)("monther_lname"), ParameterDirection.Input)
                AddParameter(":res_address1", OracleDbType.NVarchar2, 100, Master.Tables("Master_info").Rows(0)("res_address1"), ParameterDirection.Input)
                AddParameter(":res_address2", OracleDbType.NVarchar2, 100, Master.Tables("Master_info").Rows(0)("res_address2"), ParameterDirection.Input)
                ' The residential and permanent addresses each bind three Int32 location values
                ' plus text lines and a pincode. The two address blocks are independent
                ' parameters, so copying one address to the other is left to whoever fills the
                ' row.
                AddParameter(":res_country_id", OracleDbType.Int32, 32, Master.Tables("Master_info").Rows(0)("res_country_id"), ParameterDirection.Input)
                AddParameter(":res_state_id", OracleDbType.Int32, 32, Master.Tables("Master_info").Rows(0)("res_state_id"), ParameterDirection.Input)
                AddParameter(":res_city_id", OracleDbType.Int32, 32, Master.Tables("Master_info").Rows(0)("res_city_id"), ParameterDirection.Input)
                ' res_pincode and per_pincode are the only Varchar2 parameters in this branch;
                ' every other text value uses NVarchar2. Oracle stores Varchar2 in the database
                ' character set and NVarchar2 in the national character set, so characters outside
                ' the database set may not survive in these two fields.
                AddParameter(":res_pincode", OracleDbType.Varchar2, 20, Master.Tables("Master_info").Rows(0)("res_pincode"), ParameterDirection.Input)
                AddParameter(":per_address1", OracleDbType.NVarchar2, 100, Master.Tables("Master_info").Rows(0)("per_address1"), ParameterDirection.Input)
                AddParameter(":per_address2", OracleDbType.NVarchar2, 100, Master.Tables("Master_info").Rows(0)("per_address2"), ParameterDirection.Input)
                AddParameter(":per_country_id", OracleDbType.Int32, 32, Master.Tables("Master_info").Rows(0)("per_country_id"), ParameterDirection.Input)
                AddParameter(":per_state_id", OracleDbType.Int32, 32, Master.Tables("Master_info").Rows(0)("per_state_id"), ParameterDirection.Input)
                AddParameter(":per_city_id", OracleDbType.Int32, 32, Master.Tables("Master_info").Rows(0)("per_city_id"), ParameterDirection.Input)
                AddParameter(":per_pincode", OracleDbType.Varchar2, 20, Master.Tables("Master_info").Rows(0)("per_pincode"), ParameterDirection.Input)
                AddParameter(":res_phone_no", OracleDbType.NVarchar2, 50, Master.Tables("Master_info").Rows(0)("res_phone_no"), ParameterDirection.Input)
                AddParameter(":res_mobile_no", OracleDbType.NVarchar2, 50, Master.Tables("Master_info").Rows(0)("res_mobile_no"), ParameterDirection.Input)
                AddParameter(":email", OracleDbType.NVarchar2, 100, Master.Tables("Master_info").Rows(0)("email"), ParameterDirection.Input)
                ' bloodgroup, nationality, religion and Social_Status are bound as Int32, not as
                ' text. The row must hold numeric values for them, and a descriptive string in any
                ' of these cells will not convert.
                AddParameter(":bloodgroup", OracleDbType.Int32, 32, Master.Tables("Master_info").Rows(0)("bloodgroup"), ParameterDirection.Input)
                AddParameter(":physical_status", OracleDbType.NVarchar2, 30, Master.Tables("Master_info").Rows(0)("physical_status"), ParameterDirection.Input)
                AddParameter(":extension_no", OracleDbType.NVarchar2, 20, Master.Tables("Master_info").Rows(0)("extension_no"), ParameterDirection.Input)
                AddParameter(":login_name", OracleDbType.NVarchar2, 50, Master.Tables("Master_info").Rows(0)("login_name"), ParameterDirection.Input)
                AddParameter(":login_password", OracleDbType.NVarchar2, 50, Master.Tables("Master_info").Rows(0)("login_password"), ParameterDirection.Input)
                ' holiday_group, leave_group, paygroup_id, shift_groupid, ot_grp_id, bonus_grp_id
                ' and shift_roasterid are integer values bound as Int32. A DBNull cell reaches
                ' AddParameter as DBNull.Value.
                AddParameter(":holiday_group", OracleDbType.Int32, 32, Master.Tables("Master_info").Rows(0)("holiday_group"), ParameterDirection.Input)
                AddParameter(":leave_group", OracleDbType.Int32, 32, Master.Tables("Master_info").Rows(0)("leave_group"), ParameterDirection.Input)
                AddParameter(":paygroup_id", OracleDbType.Int32, 32, Master.Tables("Master_info").Rows(0)("paygroup_id"), ParameterDirection.Input)
                AddParameter(":shift_groupid", OracleDbType.Int32, 32, Master.Tables("Master_info").Rows(0)("shift_groupid"), ParameterDirection.Input)
                ' The fields ending in _alwd (ot_alwd, bonus_alwd, pf_alwd, esi_alwd,
                ' autoshift_alwd) are NVarchar2 values limited to three characters. Where one
                ' exists, a companion value is bound right after the flag: ot_grp_id,
                ' bonus_grp_id, pf_no or esi_no.
                AddParameter(":ot_alwd", OracleDbType.NVarchar2, 3, Master.Tables("Master_info").Rows(0)("ot_alwd"), ParameterDirection.Input)
                AddParameter(":ot_grp_id", OracleDbType.Int32, 32, Master.Tables("Master_info").Rows(0)("ot_grp_id"), ParameterDirection.Input)
                AddParameter(":bonus_alwd", OracleDbType.NVarchar2, 3, Master.Tables("Master_info").Rows(0)("bonus_alwd"), ParameterDirection.Input)
                AddParameter(":bonus_grp_id", OracleDbType.Int32, 32, Master.Tables("Master_info").Rows(0)("bonus_grp_id"), ParameterDirection.Input)
                AddParameter(":shift_roasterid", OracleDbType.Int32, 32, Master.Tables("Master_info").Rows(0)("shift_roasterid"), ParameterDirection.Input)
                AddParameter(":marital_status", OracleDbType.NVarchar2, 30, Master.Tables("Master_info").Rows(0)("marital_status"), ParameterDirection.Input)
                AddParameter(":nationality", OracleDbType.Int32, 32, Master.Tables("Master_info").Rows(0)("nationality"), ParameterDirection.Input)
                AddParameter(":religion", OracleDbType.Int32, 32, Master.Tables("Master_info").Rows(0)("religion"), ParameterDirection.Input)
                AddParameter(":Social_Status", OracleDbType.Int32, 32, Master.Tables("Master_info").Rows(0)("Social_Status"), ParameterDirection.Input)
                AddParameter(":machine_no", OracleDbType.NVarchar2, 50, Master.Tables("Master_info").Rows(0)("machine_no"), ParameterDirection.Input)
                AddParameter(":bank_account", OracleDbType.NVarchar2, 50, Master.Tables("Master_info").Rows(0)("bank_account"), ParameterDirection.Input)
                AddParameter(":bank_name", OracleDbType.NVarchar2, 50, Master.Tables("Master_info").Rows(0)("bank_name"), ParameterDirection.Input)
                AddParameter(":bank_branch_name", OracleDbType.NVarchar2, 100, Master.Tables("Master_info").Rows(0)("bank_branch_name"), ParameterDirection.Input)
                AddParameter(":code_ifsc", OracleDbType.NVarchar2, 30, Master.Tables("Master_info").Rows(0)("code_ifsc"), ParameterDirection.Input)
                AddParameter(":reason_resign", OracleDbType.NVarchar2, 100, Master.Tables("Master_info").Rows(0)("reason_resign"), ParameterDirection.Input)
                AddParameter(":pf_alwd", OracleDbType.NVarchar2, 3, Master.Tables("Master_info").Rows(0)("pf_alwd"), ParameterDirection.Input)
                AddParameter(":pf_no", OracleDbType.NVarchar2, 30, Master.Tables("Master_info").Rows(0)("pf_no"), ParameterDirection.Input)
                AddParameter(":esi_alwd", OracleDbType.NVarchar2, 3, Master.Tables("Master_info").Rows(0)("esi_alwd"), ParameterDirection.Input)
                AddParameter(":esi_no", OracleDbType.NVarchar2, 30, Master.Tables("Master_info").Rows(0)("esi_no"), ParameterDirection.Input)
                ' Marriage_Date, passport_valid_dt, drive_licence_date and drive_badge_exp_date
                ' follow the same Date binding as the other dates in this branch. A DBNull in any
                ' of them leaves that value empty, without an error at this point.
                AddParameter(":Marriage_Date", OracleDbType.Date, 16, Master.Tables("Master_info").Rows(0)("Marriage_Date"), ParameterDirection.Input)
                AddParameter(":Emergency_No", OracleDbType.NVarchar2, 50, Master.Tables("Master_info").Rows(0)("Emergency_No"), ParameterDirection.Input)
                AddParameter(":spouse_fname", OracleDbType.NVarchar2, 50, Master.Tables("Master_info").Rows(0)("spouse_fname"), ParameterDirection.Input)
                AddParameter(":spouse_Lname", OracleDbType.NVarchar2, 50, Master.Tables("Master_info").Rows(0)("spouse_Lname"), ParameterDirection.Input)
                AddParameter(":passport_no", OracleDbType.NVarchar2, 30, Master.Tables("Master_info").Rows(0)("passport_no"), ParameterDirection.Input)
                AddParameter(":passport_valid_dt", OracleDbType.Date, 16, Master.Tables("Master_info").Rows(0)("passport_valid_dt"), ParameterDirection.Input)
                AddParameter(":drive_licence_no", OracleDbType.NVarchar2, 50, Master.Tables("Master_info").Rows(0)("drive_licence_no"), ParameterDirection.Input)
                AddParameter(":drive_licence_date", OracleDbType.Date, 16, Master.Tables("Master_info").Rows(0)("drive_licence_date"), ParameterDirection.Input)
                AddParameter(":drive_badge_Number", OracleDbType.NVarchar2, 50, Master.Tables("Master_info").Rows(0)("drive_badge_Number"), ParameterDirection.Input)
                AddParameter(":drive_badge_exp_date", OracleDbType.Date, 16, Master.Tables("Master_info").Rows(0)("drive_badge_exp_date"), ParameterDirection.Input)
                AddParameter(":Election_card_number", OracleDbType.NVarchar2, 50, Master.Tables("Master_info").Rows(0)("Election_card_number"), ParameterDirection.Input)
                ' Emp_Height_cms is the only Decimal in this branch. A value such as 172.5 keeps
                ' its fraction, while every Int32 field here carries whole numbers only.
                AddParameter(":Emp_Height_cms", OracleDbType.Decimal, 12, Master.Tables("Master_info").Rows(0)("Emp_Height_cms"), ParameterDirection.Input)
                AddParameter(":Emp_identy_mark", OracleDbType.NVarchar2, 50, Master.Tables("Master_info").Rows(0)("Emp_identy_mark"), ParameterDirection.Input)
                AddParameter(":Emp_DoctorName", OracleDbType.NVarchar2, 50, Master.Tables("Master_info").Rows(0)("Emp_DoctorName"), ParameterDirection.Input)
                AddParameter(":Emp_lwf_number", OracleDbType.NVarchar2, 30, Master.Tables("Master_info").Rows(0)("Emp_lwf_number"), ParameterDirection.Input)
                AddParameter(":Total_child", OracleDbType.Int32, 32, Master.Tables("Master_info").Rows(0)("Total_child"), ParameterDirection.Input)
                AddParameter(":Total_child_studying", OracleDbType.Int32, 32, Master.Tables("Master_info").Rows(0)("Total_child_studying"), ParameterDirection.Input)
                ' The employee row binds its own shift_id alongside shift_groupid and
                ' shift_roasterid. All three are passed independently, and nothing in this method
                ' checks them against one another.
                AddParameter(":shift_id", OracleDbType.Int32, 32, Master.Tables("Master_info").Rows(0)("shift_id"), ParameterDirection.Input)
                AddParameter(":dev_admin", OracleDbType.NVarchar2, 10, Master.Tables("Master_info").Rows(0)("dev_admin"), ParameterDirection.Input)
                ' is_active is bound as an Int32, unlike the _alwd values, which are text. A
                ' boolean cell in the row would have to convert to an integer here.
                AddParameter(":is_active", OracleDbType.Int32, 32, Master.Tables("Master_info").Rows(0)("is_active"), ParameterDirection.Input)
                ' allowed_location is given a size of 2000, the largest size used anywhere in this
                ' method.
                AddParameter(":allowed_location", OracleDbType.NVarchar2, 2000, Master.Tables("Master_info").Rows(0)("allowed_location"), ParameterDirection.Input)
                AddParameter(":mode_of_payment", OracleDbType.NVarchar2, 20, Master.Tables("Master_info").Rows(0)("mode_of_payment"), ParameterDirection.Input)
                AddParameter(":autoshift_alwd", OracleDbType.NVarchar2, 3, Master.Tables("Master_info").Rows(0)("autoshift_alwd"), ParameterDirection.Input)
            ElseIf strMasterTag.ToUpper = "DEPARTMENT" Or strMasterTag.ToUpper = "DESIGNATION" Or strMasterTag.ToUpper = "GRADE" Or strMasterTag.ToUpper = "QUALIFICATION" Or strMasterTag.ToUpper = "BLOODGROUP" Or strMasterTag.ToUpper = "RELIGION" Or strMasterTag.ToUpper = "NATIONALITY" Or strMasterTag.ToUpper = "SOCIALSTATUS" Or strMasterTag.ToUpper = "LEAVETYPE" Or strMasterTag.ToUpper = "LEAVE_APPROVAL" Or strMasterTag.ToUpper = "ROLE" Then

                ' The eleven tags in the condition above all share sp_Add_emp_common_master, and
                ' SHIFTGROUP further down uses it too. strMasterTag itself is not bound. The only
                ' kind marker this call carries is the row's tag_type column, so the caller must
                ' put the right value there. For example, a DEPARTMENT save sends whatever text is
                ' in tag_type, not the word DEPARTMENT.
                SQL = "sp_Add_emp_common_master"
                InitializeCommand(strDbtype)
                ' id is read from the row like every other value. This method does not create it
                ' or check it, so whatever the row holds is passed on.
                AddParameter(":id", OracleDbType.Int32, 32, Master.Tables("Master_info").Rows(0)("id"), ParameterDirection.Input)
                AddParameter(":name", OracleDbType.NVarchar2, 100, Master.Tables("Master_info").Rows(0)("name"), ParameterDirection.Input)
                AddParameter(":tag_type", OracleDbType.NVarchar2, 20, Master.Tables("Master_info").Rows(0)("tag_type"), ParameterDirection.Input)
                AddParameter(":remarks", OracleDbType.NVarchar2, 200, Master.Tables("Master_info").Rows(0)("remarks"), ParameterDirection.Input)
                AddParameter(":disp_name", OracleDbType.NVarchar2, 100, Master.Tables("Master_info").Rows(0)("disp_name"), ParameterDirection.Input)
            ElseIf strMasterTag.ToUpper = "BRANCH" Then
                ' A branch record binds its location as three Int32 values (country_id, state_id,
                ' city_id), together with contact text and a set of numbering settings. The
                ' numbering settings are auto_series, prefix, suffix, start_no, numeric_width and
                ' pad_char.
                SQL = "sp_Add_branch_master"
                InitializeCommand(strDbtype)
                AddParameter(":id", OracleDbType.Int32, 32, Master.Tables("Master_info").Rows(0)("id"), ParameterDirection.Input)
                AddParameter(":name", OracleDbType.NVarchar2, 100, Master.Tables("Master_info").Rows(0)("name"), ParameterDirection.Input)
                AddParameter(":addressL1", OracleDbType.NVarchar2, 100, Master.Tables("Master_info").Rows(0)("addressL1"), ParameterDirection.Input)
                AddParameter(":addressL2", OracleDbType.NVarchar2, 100, Master.Tables("Master_info").Rows(0)("addressL2"), ParameterDirection.Input)
                AddParameter(":country_id", OracleDbType.Int32, 32, Master.Tables("Master_info").Rows(0)("country_id"), ParameterDirection.Input)
                AddParameter(":state_id", OracleDbType.Int32, 32, Master.Tables("Master_info").Rows(0)("state_id"), ParameterDirection.Input)
                AddParameter(":city_id", OracleDbType.Int32, 32, Master.Tables("Master_info").Rows(0)("city_id"), ParameterDirection.Input)
                AddParameter(":pin_code", OracleDbType.NVarchar2, 20, Master.Tables("Master_info").Rows(0)("pin_code"), ParameterDirection.Input)
                AddParameter(":branch_phoneno", OracleDbType.NVarchar2, 50, Master.Tables("Master_info").Rows(0)("branch_phoneno"), ParameterDirection.Input)
                AddParameter(":branch_mobileno", OracleDbType.NVarchar2, 50, Master.Tables("Master_info").Rows(0)("branch_mobileno"), ParameterDirection.Input)
                AddParameter(":branch_email", OracleDbType.NVarchar2, 100, Master.Tables("Master_info").Rows(0)("branch_email"), ParameterDirection.Input)
                AddParameter(":remarks", OracleDbType.NVarchar2, 200, Master.Tables("Master_info").Rows(0)("remarks"), ParameterDirection.Input)
                AddParameter(":auto_series", OracleDbType.NVarchar2, 3, Master.Tables("Master_info").Rows(0)("auto_series"), ParameterDirection.Input)
                AddParameter(":prefix", OracleDbType.NVarchar2, 10, Master.Tables("Master_info").Rows(0)("prefix"), ParameterDirection.Input)
                AddParameter(":suffix", OracleDbType.NVarchar2, 10, Master.Tables("Master_info").Rows(0)("suffix"), ParameterDirection.Input)
                ' start_no and numeric_width use size 16, where other Int32 parameters in this
                ' method use 32. pad_char is limited to a single character. The values are passed
                ' as separate parameters and are not combined into a code here.
                AddParameter(":start_no", OracleDbType.Int32, 16, Master.Tables("Master_info").Rows(0)("start_no"), ParameterDirection.Input)
                AddParameter(":numeric_width", OracleDbType.Int32, 16, Master.Tables("Master_info").Rows(0)("numeric_width"), ParameterDirection.Input)
                AddParameter(":pad_char", OracleDbType.NVarchar2, 1, Master.Tables("Master_info").Rows(0)("pad_char"), ParameterDirection.Input)

            ElseIf strMasterTag.ToUpper = "COUNTRY" Or strMasterTag.ToUpper = "STATE" Or strMasterTag.ToUpper = "CITY" Then
                ' COUNTRY, STATE and CITY share one procedure, and the level the row describes
                ' travels only in tag_type, with parent_id as an integer reference. All seven
                ' parameters are bound for all three tags, so the row needs pin_code and std_code
                ' columns even when it describes a country.
                SQL = "sp_Add_country_state_city"
                InitializeCommand(strDbtype)
                AddParameter(":id", OracleDbType.Int32, 32, Master.Tables("Master_info").Rows(0)("id"), ParameterDirection.Input)
                AddParameter(":name", OracleDbType.NVarchar2, 100, Master.Tables("Master_info").Rows(0)("name"), ParameterDirection.Input)
                AddParameter(":parent_id", OracleDbType.Int32, 32, Master.Tables("Master_info").Rows(0)("parent_id"), ParameterDirection.Input)
                AddParameter(":tag_type", OracleDbType.NVarchar2, 20, Master.Tables("Master_info").Rows(0)("tag_type"), ParameterDirection.Input)
                AddParameter(":remarks", OracleDbType.NVarchar2, 200, Master.Tables("Master_info").Rows(0)("remarks"), ParameterDirection.Input)
                AddParameter(":pin_code", OracleDbType.NVarchar2, 20, Master.Tables("Master_info").Rows(0)("pin_code"), ParameterDirection.Input)
                AddParameter(":std_code", OracleDbType.NVarchar2, 20, Master.Tables("Master_info").Rows(0)("std_code"), ParameterDirection.Input)
            ElseIf strMasterTag.ToUpper = "SHIFTMASTER" Then
                ' shift_start, shift_end and halfday_end are times of day bound as Oracle DATE
                ' values. The DataRow cells therefore need a full date-time, and the date part is
                ' sent along with the time. shift_minute, expected_minute, totalbreak_no,
                ' halfday_minwork, grace_before and grace_after are whole-number Int32 values.
                SQL = "sp_Add_shift_master"
                InitializeCommand(strDbtype)
                AddParameter(":id", OracleDbType.Int32, 32, Master.Tables("Master_info").Rows(0)("id"), ParameterDirection.Input)
                AddParameter(":name", OracleDbType.NVarchar2, 50, Master.Tables("Master_info").Rows(0)("name"), ParameterDirection.Input)
                AddParameter(":disp_name", OracleDbType.NVarchar2, 20, Master.Tables("Master_info").Rows(0)("disp_name"), ParameterDirection.Input)
                AddParameter(":shift_start", OracleDbType.Date, 16, Master.Tables("Master_info").Rows(0)("shift_start"), ParameterDirection.Input)
                AddParameter(":shift_end", OracleDbType.Date, 16, Master.Tables("Master_info").Rows(0)("shift_end"), ParameterDirection.Input)
                ' shift_minute and expected_minute are taken from the row as given and are not
                ' derived here from shift_start and shift_end. For example, a 09:00 to 18:00 shift
                ' needs 540 already in shift_minute.
                AddParameter(":shift_minute", OracleDbType.Int32, 32, Master.Tables("Master_info").Rows(0)("shift_minute"), ParameterDirection.Input)
                AddParameter(":expected_minute", OracleDbType.Int32, 32, Master.Tables("Master_info").Rows(0)("expected_minute"), ParameterDirection.Input)
                AddParameter(":totalbreak_no", OracleDbType.Int32, 32, Master.Tables("Master_info").Rows(0)("totalbreak_no"), ParameterDirection.Input)
                ' apply_month is bound as a full DATE. A month therefore has to be expressed as a
                ' date value, with its day and time parts sent as well.
                AddParameter(":apply_month", OracleDbType.Date, 16, Master.Tables("Master_info").Rows(0)("apply_month"), ParameterDirection.Input)
                ' shift_status is the only parameter in this method bound as OracleDbType.Char,
                ' which is a fixed-length single character.
                AddParameter(":shift_status", OracleDbType.Char, 1, Master.Tables("Master_info").Rows(0)("shift_status"), ParameterDirection.Input)
                AddParameter(":halfday_end", OracleDbType.Date, 16, Master.Tables("Master_info").Rows(0)("halfday_end"), ParameterDirection.Input)
                AddParameter(":halfday_minwork", OracleDbType.Int32, 32, Master.Tables("Master_info").Rows(0)("halfday_minwork"), ParameterDirection.Input)
                AddParameter(":grace_before", OracleDbType.Int32, 32, Master.Tables("Master_info").Rows(0)("grace_before"), ParameterDirection.Input)
                AddParameter(":grace_after", OracleDbType.Int32, 32, Master.Tables("Master_info").Rows(0)("grace_after"), ParameterDirection.Input)
            ElseIf strMasterTag.ToUpper = "SHIFTBREAK" Then
                ' No id is bound for a break. The break is tied to its shift through shift_id, and
                ' each call adds one break, since only row 0 is read. Total_minute is not computed
                ' from start_time and end_time: a break from 13:00 to 13:30 needs 30 already in
                ' the row.
                SQL = "sp_Add_shiftbreak_dtl"
                InitializeCommand(strDbtype)
                AddParameter(":shift_id", OracleDbType.Int32, 32, Master.Tables("Master_info").Rows(0)("shift_id"), ParameterDirection.Input)
                AddParameter(":name", OracleDbType.NVarchar2, 50, Master.Tables("Master_info").Rows(0)("name"), ParameterDirection.Input)
                AddParameter(":start_time", OracleDbType.Date, 16, Master.Tables("Master_info").Rows(0)("start_time"), ParameterDirection.Input)
                AddParameter(":end_time", OracleDbType.Date, 16, Master.Tables("Master_info").Rows(0)("end_time"), ParameterDirection.Input)
                AddParameter(":Total_minute", OracleDbType.Int32, 32, Master.Tables("Master_info").Rows(0)("Total_minute"), ParameterDirection.Input)
                AddParameter(":applicable_month", OracleDbType.Date, 16, Master.Tables("Master_info").Rows(0)("applicable_month"), ParameterDirection.Input)
            ElseIf strMasterTag.ToUpper = "SHIFTGROUP" Then
                ' Uses the same procedure and bind names as the eleven-tag branch above, with
                ' three differences. The remarks value comes from a literal instead of the row, so
                ' the row needs no remarks column. remarks and disp_name are sized 20 here,
                ' against 200 and 100 there. Under positional binding, the parameter order still
                ' matches the earlier branch.
                SQL = "sp_Add_emp_common_master"
                InitializeCommand(strDbtype)
                AddParameter(":id", OracleDbType.Int32, 32, Master.Tables("Master_info").Rows(0)("id"), ParameterDirection.Input)
                AddParameter(":name", OracleDbType.NVarchar2, 100, Master.Tables("Master_info").Rows(0)("name"), ParameterDirection.Input)
                AddParameter(":tag_type", OracleDbType.NVarchar2, 20, Master.Tables("Master_info").Rows(0)("tag_type"), ParameterDirection.Input)
                AddParameter(":remarks", OracleDbType.NVarchar2, 20, "", ParameterDirection.Input)
                AddParameter(":disp_name", OracleDbType.NVarchar2, 20, Master.Tables("Master_info").Rows(0)("disp_name"), ParameterDirection.Input)
            ElseIf strMasterTag.ToUpper = "SHIFTGROUPDTL" Then
                ' Binds grp_id and master_id as integer keys, with tag_type from the row and
                ' applicable_month as a DATE. There is no id of its own, so each call links one
                ' master_id to one grp_id.
                SQL = "sp_Add_grp_master_assign"
                InitializeCommand(strDbtype)
                AddParameter(":grp_id", OracleDbType.Int32, 32, Master.Tables("Master_info").Rows(0)("grp_id"), ParameterDirection.Input)
                AddParameter(":master_id", OracleDbType.Int32, 32, Master.Tables("Master_info").Rows(0)("master_id"), ParameterDirection.Input)
                AddParameter(":tag_type", OracleDbType.NVarchar2, 20, Master.Tables("Master_info").Rows(0)("tag_type"), ParameterDirection.Input)
                AddParameter(":applicable_month", OracleDbType.Date, 16, Master.Tables("Master_info").Rows(0)("applicable_month"), ParameterDirection.Input)
            ElseIf strMasterTag.ToUpper = "EMP_Q" Then
                ' Qualification rows are keyed only by employee_id and class_id here, and no row
                ' id is bound. passing_year is text (NVarchar2, 20) rather than a number or date,
                ' while marks_obtained is bound as Int32.
                SQL = "sp_Add_qualification"
                InitializeCommand(strDbtype)
                AddParameter(":employee_id", OracleDbType.Int32, 32, Master.Tables("Master_info").Rows(0)("employee_id"), ParameterDirection.Input)
                AddParameter(":class_id", OracleDbType.Int32, 32, Master.Tables("Master_info").Rows(0)("class_id"), ParameterDirection.Input)
                AddParameter(":college_name", OracleDbType.NVarchar2, 100, Master.Tables("Master_info").Rows(0)("college_name"), ParameterDirection.Input)
                AddParameter(":marks_obtained", OracleDbType.Int32, 32, Master.Tables("Master_info").Rows(0)("marks_obtained"), ParameterDirection.Input)
                AddParameter(":grade_obtained", OracleDbType.NVarchar2, 10, Master.Tables("Master_info").Rows(0)("grade_obtained"), ParameterDirection.Input)
                AddParameter(":passing_year", OracleDbType.NVarchar2, 20, Master.Tables("Master_info").Rows(0)("passing_year"), ParameterDirection.Input)
            ElseIf strMasterTag.ToUpper = "EMP_E" Then
                ' total_exp is a Decimal with size 5, so a fractional value such as 3.5 keeps its
                ' fraction. annual_salary is bound as Int32, so it must stay within the 32-bit
                ' range, which tops out at 2,147,483,647.
                SQL = "sp_Add_experience"
                InitializeCommand(strDbtype)
                AddParameter(":employee_id", OracleDbType.Int32, 32, Master.Tables("Master_info").Rows(0)("employee_id"), ParameterDirection.Input)
                AddParameter(":previous_company", OracleDbType.NVarchar2, 100, Master.Tables("Master_info").Rows(0)("previous_company"), ParameterDirection.Input)
                AddParameter(":designation", OracleDbType.NVarchar2, 100, Master.Tables("Master_info").Rows(0)("designation"), ParameterDirection.Input)
                AddParameter(":total_exp", OracleDbType.Decimal, 5, Master.Tables("Master_info").Rows(0)("total_exp"), ParameterDirection.Input)
                AddParameter(":annual_salary", OracleDbType.Int32, 32, Master.Tables("Master_info").Rows(0)("annual_salary"), ParameterDirection.Input)
                AddParameter(":reason_resign", OracleDbType.NVarchar2, 100, Master.Tables("Master_info").Rows(0)("reason_resign"), ParameterDirection.Input)
            ElseIf strMasterTag.ToUpper = "ROSTERMASTER" Then
                ' Roster definitions carry their weekly offs, on_days and days_status as free text
                ' (20, 20 and 100 characters). start_date and end_date are DATE values.
                ' category_id and shift_grp_id are Int32 references.
                SQL = "sp_Add_roster_master"
                InitializeCommand(strDbtype)
                AddParameter(":id", OracleDbType.Int32, 32, Master.Tables("Master_info").Rows(0)("id"), ParameterDirection.Input)
                AddParameter(":name", OracleDbType.NVarchar2, 50, Master.Tables("Master_info").Rows(0)("name"), ParameterDirection.Input)
                AddParameter(":category_id", OracleDbType.Int32, 32, Master.Tables("Master_info").Rows(0)("category_id"), ParameterDirection.Input)
                AddParameter(":shift_grp_id", OracleDbType.Int32, 32, Master.Tables("Master_info").Rows(0)("shift_grp_id"), ParameterDirection.Input)
                AddParameter(":pattern_type", OracleDbType.NVarchar2, 40, Master.Tables("Master_info").Rows(0)("pattern_type"), ParameterDirection.Input)
                AddParameter(":start_date", OracleDbType.Date, 16, Master.Tables("Master_info").Rows(0)("start_date"), ParameterDirection.Input)
                AddParameter(":end_date", OracleDbType.Date, 16, Master.Tables("Master_info").Rows(0)("end_date"), ParameterDirection.Input)
                AddParameter(":first_weekly_off", OracleDbType.NVarchar2, 20, Master.Tables("Master_info").Rows(0)("first_weekly_off"), ParameterDirection.Input)
                AddParameter(":Second_weekly_off", OracleDbType.NVarchar2, 20, Master.Tables("Master_info").Rows(0)("Second_weekly_off"), ParameterDirection.Input)
                AddParameter(":on_days", OracleDbType.NVarchar2, 20, Master.Tables("Master_info").Rows(0)("on_days"), ParameterDirection.Input)
                AddParameter(":days_status", OracleDbType.NVarchar2, 100, Master.Tables("Master_info").Rows(0)("days_status"), ParameterDirection.Input)

            ElseIf strMasterTag.ToUpper = "ROSTERDETAILS" Then
                ' day_status is bound as Int32 here, while the WO_II branch binds a parameter of
                ' the same name as NVarchar2. Types are fixed per branch, not per column name, so
                ' the same row column must suit whichever branch it passes through.
                SQL = "sp_Add_roster_tra"
                InitializeCommand(strDbtype)
                AddParameter(":shift_id", OracleDbType.Int32, 32, Master.Tables("Master_info").Rows(0)("shift_id"), ParameterDirection.Input)
                AddParameter(":roster_id", OracleDbType.Int32, 32, Master.Tables("Master_info").Rows(0)("roster_id"), ParameterDirection.Input)
                ' month_date is a single DATE, so each call records one day of one roster. Filling
                ' a whole month takes one call per day.
                AddParameter(":month_date", OracleDbType.Date, 16, Master.Tables("Master_info").Rows(0)("month_date"), ParameterDirection.Input)
                AddParameter(":day_status", OracleDbType.Int32, 32, Master.Tables("Master_info").Rows(0)("day_status"), ParameterDirection.Input)
                AddParameter(":work_status", OracleDbType.NVarchar2, 40, Master.Tables("Master_info").Rows(0)("work_status"), ParameterDirection.Input)
            ElseIf strMasterTag.ToUpper = "LEAVEGROUP" Then
                ' Leave group rows bind one leave_id per call alongside group_name. total_alwd and
                ' max_carry_forward are Int32. carry_forward_alwd and negative_alwd are
                ' three-character text. The two colour values are plain text, limited to 100 and
                ' 200 characters.
                SQL = "sp_Add_leavegroup_master"
                InitializeCommand(strDbtype)
                AddParameter(":id", OracleDbType.Int32, 32, Master.Tables("Master_info").Rows(0)("id"), ParameterDirection.Input)
                AddParameter(":leave_id", OracleDbType.Int32, 32, Master.Tables("Master_info").Rows(0)("leave_id"), ParameterDirection.Input)
                AddParameter(":group_name", OracleDbType.NVarchar2, 50, Master.Tables("Master_info").Rows(0)("group_name"), ParameterDirection.Input)
                AddParameter(":total_alwd", OracleDbType.Int32, 32, Master.Tables("Master_info").Rows(0)("total_alwd"), ParameterDirection.Input)
                ' start_month is bound as a full DATE, the same way apply_month and
                ' applicable_month are handled in the shift branches.
                AddParameter(":start_month", OracleDbType.Date, 16, Master.Tables("Master_info").Rows(0)("start_month"), ParameterDirection.Input)
                AddParameter(":carry_forward_alwd", OracleDbType.NVarchar2, 3, Master.Tables("Master_info").Rows(0)("carry_forward_alwd"), ParameterDirection.Input)
                AddParameter(":max_carry_forward", OracleDbType.Int32, 32, Master.Tables("Master_info").Rows(0)("max_carry_forward"), ParameterDirection.Input)
                AddParameter(":negative_alwd", OracleDbType.NVarchar2, 3, Master.Tables("Master_info").Rows(0)("negative_alwd"), ParameterDirection.Input)
                AddParameter(":remarks", OracleDbType.NVarchar2, 200, Master.Tables("Master_info").Rows(0)("remarks"), ParameterDirection.Input)
                AddParameter(":leave_back_color", OracleDbType.NVarchar2, 100, Master.Tables("Master_info").Rows(0)("leave_back_color"), ParameterDirection.Input)
                AddParameter(":leave_fore_color", OracleDbType.NVarchar2, 200, Master.Tables("Master_info").Rows(0)("leave_fore_color"), ParameterDirection.Input)

            ElseIf strMasterTag.ToUpper = "HOLIDAYMST" Then
                ' A holiday is bound as an id, a name, a DATE, a text category and remarks. The
                ' DATE type means any time part in the row's date cell goes to the database as
                ' well.
                SQL = "sp_Add_holiday_master"
                InitializeCommand(strDbtype)
                AddParameter(":id", OracleDbType.Int32, 32, Master.Tables("Master_info").Rows(0)("id"), ParameterDirection.Input)
                AddParameter(":name", OracleDbType.NVarchar2, 50, Master.Tables("Master_info").Rows(0)("name"), ParameterDirection.Input)
                AddParameter(":date", OracleDbType.Date, 16, Master.Tables("Master_info").Rows(0)("date"), ParameterDirection.Input)
                AddParameter(":category", OracleDbType.NVarchar2, 30, Master.Tables("Master_info").Rows(0)("category"), ParameterDirection.Input)
                AddParameter(":remarks", OracleDbType.NVarchar2, 200, Master.Tables("Master_info").Rows(0)("remarks"), ParameterDirection.Input)

            ElseIf strMasterTag.ToUpper = "HOLIDAYGROUP" Then
                ' Each call binds one holiday_id to a group. Because only row 0 is read, a group
                ' that holds several holidays needs one call per holiday row.
                SQL = "sp_Add_holidaygroup_master"
                InitializeCommand(strDbtype)
                AddParameter(":id", OracleDbType.Int32, 32, Master.Tables("Master_info").Rows(0)("id"), ParameterDirection.Input)
                AddParameter(":holiday_id", OracleDbType.Int32, 32, Master.Tables("Master_info").Rows(0)("holiday_id"), ParameterDirection.Input)
                AddParameter(":group_name", OracleDbType.NVarchar2, 50, Master.Tables("Master_info").Rows(0)("group_name"), ParameterDirection.Input)
                AddParameter(":remarks", OracleDbType.NVarchar2, 200, Master.Tables("Master_info").Rows(0)("remarks"), ParameterDirection.Input)


            ElseIf strMasterTag.ToUpper = "CATEGORY" Then
                ' CATEGORY and CATEGORY_TRA below bind the same twelve parameters in the same
                ' order and differ only in the procedure name. A change to one list normally has
                ' to be made to the other as well.
                SQL = "sp_Add_category_master"
                InitializeCommand(strDbtype)
                AddParameter(":id", OracleDbType.Int32, 32, Master.Tables("Master_info").Rows(0)("id"), ParameterDirection.Input)
                AddParameter(":name", OracleDbType.NVarchar2, 50, Master.Tables("Master_info").Rows(0)("name"), ParameterDirection.Input)
                AddParameter(":applicable_date", OracleDbType.Date, 16, Master.Tables("Master_info").Rows(0)("applicable_date"), ParameterDirection.Input)
                AddParameter(":rule_id", OracleDbType.Int32, 32, Master.Tables("Master_info").Rows(0)("rule_id"), ParameterDirection.Input)
                AddParameter(":disp_pos", OracleDbType.Int32, 32, Master.Tables("Master_info").Rows(0)("disp_pos"), ParameterDirection.Input)
                AddParameter(":applied", OracleDbType.Int32, 32, Master.Tables("Master_info").Rows(0)("applied"), ParameterDirection.Input)
                AddParameter(":rule_name", OracleDbType.NVarchar2, 300, Master.Tables("Master_info").Rows(0)("rule_name"), ParameterDirection.Input)
                ' time_value is Int32 while deduct_value is text of up to 30 characters. A numeric
                ' deduct_value in the row is therefore passed as text.
                AddParameter(":time_value", OracleDbType.Int32, 32, Master.Tables("Master_info").Rows(0)("time_value"), ParameterDirection.Input)
                AddParameter(":deduct_value", OracleDbType.NVarchar2, 30, Master.Tables("Master_info").Rows(0)("deduct_value"), ParameterDirection.Input)
                AddParameter(":remarks", OracleDbType.NVarchar2, 200, Master.Tables("Master_info").Rows(0)("remarks"), ParameterDirection.Input)

                ' The two weekly-off values are sized 30 here, against 20 in the ROSTERMASTER
                ' branch, though both are NVarchar2 text.
                AddParameter(":first_weekly_off", OracleDbType.NVarchar2, 30, Master.Tables("Master_info").Rows(0)("first_weekly_off"), ParameterDirection.Input)
                AddParameter(":second_weekly_off", OracleDbType.NVarchar2, 30, Master.Tables("Master_info").Rows(0)("second_weekly_off"), ParameterDirection.Input)

            ElseIf strMasterTag.ToUpper = "CATEGORY_TRA" Then
                ' Same twelve parameters as CATEGORY, sent to the _tra procedure. Keep the two
                ' lists in step, including the order.
                SQL = "sp_Add_category_master_tra"
                InitializeCommand(strDbtype)
                AddParameter(":id", OracleDbType.Int32, 32, Master.Tables("Master_info").Rows(0)("id"), ParameterDirection.Input)
                AddParameter(":name", OracleDbType.NVarchar2, 50, Master.Tables("Master_info").Rows(0)("name"), ParameterDirection.Input)
                AddParameter(":applicable_date", OracleDbType.Date, 16, Master.Tables("Master_info").Rows(0)("applicable_date"), ParameterDirection.Input)
                AddParameter(":rule_id", OracleDbType.Int32, 32, Master.Tables("Master_info").Rows(0)("rule_id"), ParameterDirection.Input)
                AddParameter(":disp_pos", OracleDbType.Int32, 32, Master.Tables("Master_info").Rows(0)("disp_pos"), ParameterDirection.Input)
                AddParameter(":applied", OracleDbType.Int32, 32, Master.Tables("Master_info").Rows(0)("applied"), ParameterDirection.Input)
                AddParameter(":rule_name", OracleDbType.NVarchar2, 300, Master.Tables("Master_info").Rows(0)("rule_name"), ParameterDirection.Input)
                AddParameter(":time_value", OracleDbType.Int32, 32, Master.Tables("Master_info").Rows(0)("time_value"), ParameterDirection.Input)
                AddParameter(":deduct_value", OracleDbType.NVarchar2, 30, Master.Tables("Master_info").Rows(0)("deduct_value"), ParameterDirection.Input)
                AddParameter(":remarks", OracleDbType.NVarchar2, 200, Master.Tables("Master_info").Rows(0)("remarks"), ParameterDirection.Input)
                AddParameter(":first_weekly_off", OracleDbType.NVarchar2, 30, Master.Tables("Master_info").Rows(0)("first_weekly_off"), ParameterDirection.Input)
                AddParameter(":second_weekly_off", OracleDbType.NVarchar2, 30, Master.Tables("Master_info").Rows(0)("second_weekly_off"), ParameterDirection.Input)

            ElseIf strMasterTag.ToUpper = "COMPMST" Then
                ' Unlike BRANCH, which binds country, state and city as Int32 ids, the company
                ' record binds them as text names (country_nm, state_nm, city_nm). code is limited
                ' to 15 characters and comp_tag to 3. user_id is an Int32 read from the row.
                SQL = "sp_Add_company_Detail"
                InitializeCommand(strDbtype)
                AddParameter(":id", OracleDbType.Int32, 32, Master.Tables("Master_info").Rows(0)("id"), ParameterDirection.Input)
                AddParameter(":code", OracleDbType.NVarchar2, 15, Master.Tables("Master_info").Rows(0)("code"), ParameterDirection.Input)
                AddParameter(":company_nm", OracleDbType.NVarchar2, 50, Master.Tables("Master_info").Rows(0)("company_nm"), ParameterDirection.Input)
                AddParameter(":addressL1", OracleDbType.NVarchar2, 100, Master.Tables("Master_info").Rows(0)("addressL1"), ParameterDirection.Input)
                AddParameter(":addressL2", OracleDbType.NVarchar2, 100, Master.Tables("Master_info").Rows(0)("addressL2"), ParameterDirection.Input)
                AddParameter(":country_nm", OracleDbType.NVarchar2, 100, Master.Tables("Master_info").Rows(0)("country_nm"), ParameterDirection.Input)
                AddParameter(":state_nm", OracleDbType.NVarchar2, 50, Master.Tables("Master_info").Rows(0)("state_nm"), ParameterDirection.Input)
                AddParameter(":city_nm", OracleDbType.NVarchar2, 50, Master.Tables("Master_info").Rows(0)("city_nm"), ParameterDirection.Input)
                AddParameter(":pin_code", OracleDbType.NVarchar2, 20, Master.Tables("Master_info").Rows(0)("pin_code"), ParameterDirection.Input)
                AddParameter(":phone_no", OracleDbType.NVarchar2, 50, Master.Tables("Master_info").Rows(0)("phone_no"), ParameterDirection.Input)
                AddParameter(":email_id", OracleDbType.NVarchar2, 50, Master.Tables("Master_info").Rows(0)("email_id"), ParameterDirection.Input)
                AddParameter(":website", OracleDbType.NVarchar2, 100, Master.Tables("Master_info").Rows(0)("website"), ParameterDirection.Input)
                AddParameter(":tin_no", OracleDbType.NVarchar2, 50, Master.Tables("Master_info").Rows(0)("tin_no"), ParameterDirection.Input)
                AddParameter(":pan_no", OracleDbType.NVarchar2, 50, Master.Tables("Master_info").Rows(0)("pan_no"), ParameterDirection.Input)
                AddParameter(":comp_tag", OracleDbType.NVarchar2, 3, Master.Tables("Master_info").Rows(0)("comp_tag"), ParameterDirection.Input)
                AddParameter(":user_id", OracleDbType.Int32, 32, Master.Tables("Master_info").Rows(0)("user_id"), ParameterDirection.Input)
            ElseIf strMasterTag.ToUpper = "WO_II" Then
                ' Second weekly-off rows have no id parameter. They are identified by date_apply,
                ' category_id and weekday_no. day_status is text in this branch.
                SQL = "sp_Add_secondweeklyoff_tra"
                InitializeCommand(strDbtype)
                AddParameter(":date_apply", OracleDbType.Date, 16, Master.Tables("Master_info").Rows(0)("date_apply"), ParameterDirection.Input)
                AddParameter(":category_id", OracleDbType.Int32, 32, Master.Tables("Master_info").Rows(0)("category_id"), ParameterDirection.Input)
                AddParameter(":weeklyoff_status", OracleDbType.NVarchar2, 30, Master.Tables("Master_info").Rows(0)("weeklyoff_status"), ParameterDirection.Input)
                AddParameter(":day_status", OracleDbType.NVarchar2, 20, Master.Tables("Master_info").Rows(0)("day_status"), ParameterDirection.Input)
                AddParameter(":weekday_no", OracleDbType.Int32, 32, Master.Tables("Master_info").Rows(0)("weekday_no"), ParameterDirection.Input)
            ElseIf strMasterTag.ToUpper = "LEAVE_ENTRY" Then
                ' The leave entry binds its dates as DATE values and taken as a Decimal of size
                ' 10, so fractional amounts such as 0.5 are carried. start_time and end_time are
                ' DATE values as well, so any date part in those cells goes along with the time.
                SQL = "sp_Add_emp_leave_entry"
                InitializeCommand(strDbtype)
                AddParameter(":id", OracleDbType.Int32, 32, Master.Tables("Master_info").Rows(0)("id"), ParameterDirection.Input)
                AddParameter(":employee_id", OracleDbType.Int32, 32, Master.Tables("Master_info").Rows(0)("employee_id"), ParameterDirection.Input)
                AddParameter(":leave_group", OracleDbType.Int32, 32, Master.Tables("Master_info").Rows(0)("leave_group"), ParameterDirection.Input)
                AddParameter(":leave_id", OracleDbType.Int32, 32, Master.Tables("Master_info").Rows(0)("leave_id"), ParameterDirection.Input)
                AddParameter(":leave_from", OracleDbType.Date, 16, Master.Tables("Master_info").Rows(0)("leave_from"), ParameterDirection.Input)
                AddParameter(":leave_till", OracleDbType.Date, 16, Master.Tables("Master_info").Rows(0)("leave_till"), ParameterDirection.Input)
                AddParameter(":leave_status", OracleDbType.NVarchar2, 20, Master.Tables("Master_info").Rows(0)("leave_status"), ParameterDirection.Input)
                AddParameter(":taken", OracleDbType.Decimal, 10, Master.Tables("Master_info").Rows(0)("taken"), ParameterDirection.Input)
                ' is_approved is three-character text and approval_id is an Int32. Both are taken
                ' from the row as they stand, and no approval logic runs here.
                AddParameter(":is_approved", OracleDbType.NVarchar2, 3, Master.Tables("Master_info").Rows(0)("is_approved"), ParameterDirection.Input)
                AddParameter(":approval_id", OracleDbType.Int32, 32, Master.Tables("Master_info").Rows(0)("approval_id"), ParameterDirection.Input)
                AddParameter(":reason", OracleDbType.NVarchar2, 100, Master.Tables("Master_info").Rows(0)("reason"), ParameterDirection.Input)
                AddParameter(":remarks", OracleDbType.NVarchar2, 100, Master.Tables("Master_info").Rows(0)("remarks"), ParameterDirection.Input)
                AddParameter(":start_time", OracleDbType.Date, 16, Master.Tables("Master_info").Rows(0)("start_time"), ParameterDirection.Input)
                AddParameter(":end_time", OracleDbType.Date, 16, Master.Tables("Master_info").Rows(0)("end_time"), ParameterDirection.Input)
            ElseIf strMasterTag.ToUpper = "COMP_RULES" Then
                ' Company rules bind rule_id, disp_pos and applied in the same Int32 form as the
                ' category branches, plus value as text of up to 30 characters, matching
                ' deduct_value there.
                SQL = "sp_Add_company_rules_tra"
                InitializeCommand(strDbtype)
                AddParameter(":comp_id", OracleDbType.Int32, 32, Master.Tables("Master_info").Rows(0)("comp_id"), ParameterDirection.Input)
                AddParameter(":rule_id", OracleDbType.Int32, 32, Master.Tables("Master_info").Rows(0)("rule_id"), ParameterDirection.Input)
                AddParameter(":disp_pos", OracleDbType.Int32, 32, Master.Tables("Master_info").Rows(0)("disp_pos"), ParameterDirection.Input)
                AddParameter(":applied", OracleDbType.Int32, 32, Master.Tables("Master_info").Rows(0)("applied"), ParameterDirection.Input)
                AddParameter(":value", OracleDbType.NVarchar2, 30, Master.Tables("Master_info").Rows(0)("value"), ParameterDirection.Input)
            ElseIf strMasterTag.ToUpper = "SHIFT_SCHEDULE" Then
                ' Assigns a roster to an employee with just two integer parameters, employee_id
                ' and roster_id. Only these two columns of the row are read.
                SQL = "sp_Add_emp_shift_schedule"
                InitializeCommand(strDbtype)
                AddParameter(":employee_id", OracleDbType.Int32, 32, Master.Tables("Master_info").Rows(0)("employee_id"), ParameterDirection.Input)
                AddParameter(":roster_id", OracleDbType.Int32, 32, Master.Tables("Master_info").Rows(0)("roster_id"), ParameterDirection.Input)
            ElseIf strMasterTag.ToUpper = "EMP_LEAVE" Then
                ' Leave balances use Decimals with size 12 for opening, balance and carry_forward,
                ' so fractional days are kept. for_year is a full DATE, so a year is sent as a
                ' date value.
                SQL = "sp_Add_emp_leave"
                InitializeCommand(strDbtype)
                AddParameter(":employee_id", OracleDbType.Int32, 32, Master.Tables("Master_info").Rows(0)("employee_id"), ParameterDirection.Input)
                AddParameter(":leave_group", OracleDbType.Int32, 32, Master.Tables("Master_info").Rows(0)("leave_group"), ParameterDirection.Input)
                AddParameter(":leave_id", OracleDbType.Int32, 32, Master.Tables("Master_info").Rows(0)("leave_id"), ParameterDirection.Input)
                AddParameter(":opening", OracleDbType.Decimal, 12, Master.Tables("Master_info").Rows(0)("opening"), ParameterDirection.Input)
                AddParameter(":balance", OracleDbType.Decimal, 12, Master.Tables("Master_info").Rows(0)("balance"), ParameterDirection.Input)
                AddParameter(":carry_forward", OracleDbType.Decimal, 12, Master.Tables("Master_info").Rows(0)("carry_forward"), ParameterDirection.Input)
                AddParameter(":for_year", OracleDbType.Date, 16, Master.Tables("Master_info").Rows(0)("for_year"), ParameterDirection.Input)
            ElseIf strMasterTag.ToUpper = "TEMPLATE_MST" Then
                ' Template records bind a name, a DATE range, a details text of up to 1000
                ' characters and remarks. The details are passed as one text value, and this
                ' method does not interpret them.
                SQL = "sp_add_template_master"
                InitializeCommand(strDbtype)
                AddParameter(":id", OracleDbType.Int32, 32, Master.Tables("Master_info").Rows(0)("id"), ParameterDirection.Input)
                AddParameter(":name", OracleDbType.NVarchar2, 50, Master.Tables("Master_info").Rows(0)("name"), ParameterDirection.Input)
                AddParameter(":from_date", OracleDbType.Date, 16, Master.Tables("Master_info").Rows(0)("from_date"), ParameterDirection.Input)
                AddParameter(":to_date", OracleDbType.Date, 16, Master.Tables("Master_info").Rows(0)("to_date"), ParameterDirection.Input)
                AddParameter(":template_details", OracleDbType.NVarchar2, 1000, Master.Tables("Master_info").Rows(0)("template_details"), ParameterDirection.Input)
                AddParameter(":remarks", OracleDbType.NVarchar2, 200, Master.Tables("Master_info").Rows(0)("remarks"), ParameterDirection.Input)

            ElseIf strMasterTag.ToUpper = "SMSAPI" Then
                ' SMS API rows bind api and message as text of up to 500 characters each, together
                ' with id, name, short_name and remarks.
                SQL = "sp_Add_tbl_sms_api"
                InitializeCommand(strDbtype)
                AddParameter(":id", OracleDbType.Int32, 32, Master.Tables("Master_info").Rows(0)("id"), ParameterDirection.Input)
                AddParameter(":name", OracleDbType.NVarchar2, 50, Master.Tables("Master_info").Rows(0)("name"), ParameterDirection.Input)
                AddParameter(":short_name", OracleDbType.NVarchar2, 30, Master.Tables("Master_info").Rows(0)("short_name"), ParameterDirection.Input)
                AddParameter(":api", OracleDbType.NVarchar2, 500, Master.Tables("Master_info").Rows(0)("api"), ParameterDirection.Input)
                AddParameter(":message", OracleDbType.NVarchar2, 500, Master.Tables("Master_info").Rows(0)("message"), ParameterDirection.Input)
                AddParameter(":remarks", OracleDbType.NVarchar2, 200, Master.Tables("Master_info").Rows(0)("remarks"), ParameterDirection.Input)
            ElseIf strMasterTag.ToUpper = "REPORTTEMPLATE" Then
                ' The report template uses Varchar2 for all its text parameters instead of
                ' NVarchar2, so Oracle stores them in the database character set. Its column names
                ' are written with capitals (Name, Remarks, Header). The DataRow lookup falls back
                ' to a case-insensitive match, so a lower-case name column in the table is still
                ' found.
                SQL = "sp_Add_tbl_ReportTemplate"
                InitializeCommand(strDbtype)
                AddParameter(":template_id", OracleDbType.Int32, 32, Master.Tables("Master_info").Rows(0)("template_id"), ParameterDirection.Input)
                AddParameter(":Name", OracleDbType.Varchar2, 100, Master.Tables("Master_info").Rows(0)("Name"), ParameterDirection.Input)
                AddParameter(":SortName", OracleDbType.Varchar2, 50, Master.Tables("Master_info").Rows(0)("SortName"), ParameterDirection.Input)
                AddParameter(":Report_type", OracleDbType.Varchar2, 50, Master.Tables("Master_info").Rows(0)("Report_type"), ParameterDirection.Input)
                AddParameter(":Remarks", OracleDbType.Varchar2, 200, Master.Tables("Master_info").Rows(0)("Remarks"), ParameterDirection.Input)
                AddParameter(":Header", OracleDbType.Varchar2, 100, Master.Tables("Master_info").Rows(0)("Header"), ParameterDirection.Input)
                AddParameter(":Subheader", OracleDbType.Varchar2, 200, Master.Tables("Master_info").Rows(0)("Subheader"), ParameterDirection.Input)

            End If
        Catch ex As Exception
            ' The rethrown exception is always a plain System.Exception. It carries the caught
            ' message, and its InnerException is the caught exception's own inner exception, not
            ' the caught exception itself. A missing column (ArgumentException) or an empty table
            ' therefore reaches callers only through the message text.
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Sub
End Class
