#Region "Imports"

Imports System
Imports Oracle.DataAccess.Client
Imports Oracle.DataAccess.Types
Imports System.Data.SqlClient
Imports System.Data
#End Region
Partial Public Class DalCommonMaster : Inherits DALBase

#Region "Update Master Oracle"
    ''' <summary>
    ''' Chooses an update procedure from strMasterTag and binds the fields of the first row of the
    ''' "Master_info" table in Master. Only Rows(0) is read, so one call updates one record and any
    ''' further rows are ignored. Master must not be Nothing. If the table is absent, the lookup
    ''' yields Nothing and the next access throws. If the table has no rows, Rows(0) throws
    ''' IndexOutOfRangeException. A missing column makes Item throw ArgumentException. All of these
    ''' reach the Catch below. This method never executes the command: it only sets SQL, calls
    ''' InitializeCommand and adds parameters. A tag that matches no branch leaves SQL and the
    ''' parameters as they were.
    ''' </summary>
    Private Sub UpdateMaster_Oracle(ByVal Master As DataSet, ByVal strDbtype As String)
        ' Tags are tested from the top and the first match wins. Each literal appears in just one
        ' condition, so reordering the branches changes no outcome. ToUpper follows the current
        ' culture, so under a culture with its own casing rule for the letter i, a lower-case tag
        ' containing i may not upper-case to the literal written here.
        Try
            ' The tag is upper-cased before each comparison and every literal below is upper case,
            ' so matching ignores the caller's casing. If strMasterTag is Nothing, ToUpper throws
            ' and the Catch rethrows it.
            If strMasterTag.ToUpper = "EMPMST" Then

                ' Every branch assigns SQL, then calls InitializeCommand with strDbtype, then adds
                ' parameters. New branches should keep that order.
                SQL = "sp_Update_Employee"
                ' strDbtype is read nowhere in this method except in these InitializeCommand
                ' calls. Every branch passes the same value, so whatever it selects cannot depend
                ' on which tag matched.
                InitializeCommand(strDbtype)

                ' This branch always sends all 93 employee fields, so the Master_info row must
                ' have every one of these columns, changed or not. Values go from the row as they
                ' are, so an empty field must hold DBNull.Value, which ODP.NET sends as NULL.
                Me.AddParameter(":employee_code", OracleDbType.NVarchar2, 50, Master.Tables("Master_info").Rows(0).Item("employee_code"), ParameterDirection.Input)
                ' employee_fname and employee_lname are arguments 2 and 3 of the 93, right after
                ' employee_code at 1. The same first-then-last pairing, 50 wide each, comes back
                ' for the father (23, 24), the mother (25, 26) and the spouse (72, 73).
                Me.AddParameter(":employee_fname", OracleDbType.NVarchar2, 50, Master.Tables("Master_info").Rows(0).Item("employee_fname"), ParameterDirection.Input)
                Me.AddParameter(":employee_lname", OracleDbType.NVarchar2, 50, Master.Tables("Master_info").Rows(0).Item("employee_lname"), ParameterDirection.Input)
                ' gender is argument 4 and is only 10 wide. It is text, so the row must hold a
                ' string here and not a numeric code.
                Me.AddParameter(":gender", OracleDbType.NVarchar2, 10, Master.Tables("Master_info").Rows(0).Item("gender"), ParameterDirection.Input)
                ' comp_id through category_id fill arguments 5 to 10 as a run of six Int32 keys.
                ' ROSTERMASTER below binds a category_id with the same type and size, read from
                ' its own row.
                Me.AddParameter(":comp_id", OracleDbType.Int32, 32, Master.Tables("Master_info").Rows(0).Item("comp_id"), ParameterDirection.Input)
                Me.AddParameter(":branch_id", OracleDbType.Int32, 32, Master.Tables("Master_info").Rows(0).Item("branch_id"), ParameterDirection.Input)
                Me.AddParameter(":department_id", OracleDbType.Int32, 32, Master.Tables("Master_info").Rows(0).Item("department_id"), ParameterDirection.Input)
                Me.AddParameter(":designation_id", OracleDbType.Int32, 32, Master.Tables("Master_info").Rows(0).Item("designation_id"), ParameterDirection.Input)
                Me.AddParameter(":grade_id", OracleDbType.Int32, 32, Master.Tables("Master_info").Rows(0).Item("grade_id"), ParameterDirection.Input)
                Me.AddParameter(":category_id", OracleDbType.Int32, 32, Master.Tables("Master_info").Rows(0).Item("category_id"), ParameterDirection.Input)
                ' birth_date through retire_date fill arguments 11 to 16 as six Date values.
                ' Nothing here compares them, so a join_date later than left_date is bound exactly
                ' as given.
                Me.AddParameter(":birth_date", OracleDbType.Date, 16, Master.Tables("Master_info").Rows(0).Item("birth_date"), ParameterDirection.Input)
                Me.AddParameter(":join_date", OracleDbType.Date, 16, Master.Tables("Master_info").Rows(0).Item("join_date"), ParameterDirection.Input)
                Me.AddParameter(":confirm_date", OracleDbType.Date, 16, Master.Tables("Master_info").Rows(0).Item("confirm_date"), ParameterDirection.Input)
                Me.AddParameter(":resig_date", OracleDbType.Date, 16, Master.Tables("Master_info").Rows(0).Item("resig_date"), ParameterDirection.Input)
                Me.AddParameter(":left_date", OracleDbType.Date, 16, Master.Tables("Master_info").Rows(0).Item("left_date"), ParameterDirection.Input)
                Me.AddParameter(":retire_date", OracleDbType.Date, 16, Master.Tables("Master_info").Rows(0).Item("retire_date"), ParameterDirection.Input)
                ' birth_Place, argument 17, is looked up with a capital P. It falls under the same
                ' column-name rule as the capitalised lookups in REPORTTEMPLATE, so a column
                ' spelled birth_place is found as well.
                Me.AddParameter(":birth_Place", OracleDbType.NVarchar2, 50, Master.Tables("Master_info").Rows(0).Item("birth_Place"), ParameterDirection.Input)
                ' card_no, argument 18, is text 50 wide. A value with leading zeros, such as
                ' 00042, keeps them because it is never bound as a number.
                Me.AddParameter(":card_no", OracleDbType.NVarchar2, 50, Master.Tables("Master_info").Rows(0).Item("card_no"), ParameterDirection.Input)
                ' EmployeeRFIDNumber is argument 19 and 100 wide, twice the width of card_no. The
                ' two are separate arguments and each one reads its own column.
                Me.AddParameter(":EmployeeRFIDNumber", OracleDbType.NVarchar2, 100, Master.Tables("Master_info").Rows(0).Item("EmployeeRFIDNumber"), ParameterDirection.Input)
                ' employment_type, argument 20, is sent as text, while the organisational fields
                ' before it are sent as Int32 ids.
                Me.AddParameter(":employment_type", OracleDbType.NVarchar2, 50, Master.Tables("Master_info").Rows(0).Item("employment_type"), ParameterDirection.Input)
                ' EmployeeDevicePassword and EmployeeDeviceGroup are arguments 21 and 22. The
                ' group is 100 wide against the password's 50, and both are bound as NVarchar2
                ' like the other text fields.
                Me.AddParameter(":EmployeeDevicePassword", OracleDbType.NVarchar2, 50, Master.Tables("Master_info").Rows(0).Item("EmployeeDevicePassword"), ParameterDirection.Input)
                Me.AddParameter(":EmployeeDeviceGroup", OracleDbType.NVarchar2, 100, Master.Tables("Master_info").Rows(0).Item("EmployeeDeviceGroup"), ParameterDirection.Input)
                Me.AddParameter(":father_fname", OracleDbType.NVarchar2, 50, Master.Tables("Master_info").Rows(0).Item("father_fname"), ParameterDirection.Input)
                Me.AddParameter(":father_lname", OracleDbType.NVarchar2, 50, Master.Tables("Master_info").Rows(0).Item("father_lname"), ParameterDirection.Input)
                ' The lookups monther_fname and monther_lname must match the row's column names
                ' apart from case. Renaming the column or the string on one side only makes Item
                ' throw ArgumentException.
                Me.AddParameter(":monther_fname", OracleDbType.NVarchar2, 50, Master.Tables("Master_info").Rows(0).Item("monther_fname"), ParameterDirection.Input)
                Me.AddParameter(":monther_lname", OracleDbType.NVarchar2, 50, Master.Tables("Master_info").Rows(0).Item("monther_lname"), ParameterDirection.Input)
                ' The residential block res_address1 to res_pincode (27 to 32) and the permanent
                ' block per_address1 to per_pincode (33 to 38) hold the same six fields, with the
                ' same types and widths, in the same order.
                Me.AddParameter(":res_address1", OracleDbType.NVarchar2, 100, Master.Tables("Master_info").Rows(0).Item("res_address1"), ParameterDirection.Input)
                Me.AddParameter(":res_address2", OracleDbType.NVarchar2, 100, Master.Tables("Master_info").Rows(0).Item("res_address2"), ParameterDirection.Input)
                ' The residential place is sent as three Int32 ids, country then state then city.
                ' BRANCH binds its country_id, state_id and city_id in the same order.
                Me.AddParameter(":res_country_id", OracleDbType.Int32, 32, Master.Tables("Master_info").Rows(0).Item("res_country_id"), ParameterDirection.Input)
                Me.AddParameter(":res_state_id", OracleDbType.Int32, 32, Master.Tables("Master_info").Rows(0).Item("res_state_id"), ParameterDirection.Input)
                Me.AddParameter(":res_city_id", OracleDbType.Int32, 32, Master.Tables("Master_info").Rows(0).Item("res_city_id"), ParameterDirection.Input)
                ' res_pincode and per_pincode are Varchar2, while the other text fields in this
                ' list are NVarchar2.
                Me.AddParameter(":res_pincode", OracleDbType.Varchar2, 20, Master.Tables("Master_info").Rows(0).Item("res_pincode"), ParameterDirection.Input)
                ' per_address1 opens the permanent block at argument 33. Its address lines are 100
                ' wide, the same as the residential ones.
                Me.AddParameter(":per_address1", OracleDbType.NVarchar2, 100, Master.Tables("Master_info").Rows(0).Item("per_address1"), ParameterDirection.Input)
                Me.AddParameter(":per_address2", OracleDbType.NVarchar2, 100, Master.Tables("Master_info").Rows(0).Item("per_address2"), ParameterDirection.Input)
                ' per_country_id, per_state_id and per_city_id are arguments 35 to 37. They are
                ' Int32 like their residential twins at 29 to 31.
                Me.AddParameter(":per_country_id", OracleDbType.Int32, 32, Master.Tables("Master_info").Rows(0).Item("per_country_id"), ParameterDirection.Input)
                Me.AddParameter(":per_state_id", OracleDbType.Int32, 32, Master.Tables("Master_info").Rows(0).Item("per_state_id"), ParameterDirection.Input)
                Me.AddParameter(":per_city_id", OracleDbType.Int32, 32, Master.Tables("Master_info").Rows(0).Item("per_city_id"), ParameterDirection.Input)
                Me.AddParameter(":per_pincode", OracleDbType.Varchar2, 20, Master.Tables("Master_info").Rows(0).Item("per_pincode"), ParameterDirection.Input)
                ' res_phone_no and res_mobile_no, arguments 39 and 40, are text 50 wide. A value
                ' such as +91 0123 keeps its plus sign, spaces and leading zero.
                Me.AddParameter(":res_phone_no", OracleDbType.NVarchar2, 50, Master.Tables("Master_info").Rows(0).Item("res_phone_no"), ParameterDirection.Input)
                Me.AddParameter(":res_mobile_no", OracleDbType.NVarchar2, 50, Master.Tables("Master_info").Rows(0).Item("res_mobile_no"), ParameterDirection.Input)
                ' email is argument 41 and 100 wide, as wide as branch_email in BRANCH and twice
                ' the email_id width in COMPMST.
                Me.AddParameter(":email", OracleDbType.NVarchar2, 100, Master.Tables("Master_info").Rows(0).Item("email"), ParameterDirection.Input)
                ' bloodgroup (42), nationality (57), religion (58) and Social_Status (59) are each
                ' Int32 here. That is the same type the common-master branch uses for the id of
                ' the BLOODGROUP, NATIONALITY, RELIGION and SOCIALSTATUS tags.
                Me.AddParameter(":bloodgroup", OracleDbType.Int32, 32, Master.Tables("Master_info").Rows(0).Item("bloodgroup"), ParameterDirection.Input)
                ' physical_status, argument 43, is text 30 wide, the same width as marital_status
                ' at 56.
                Me.AddParameter(":physical_status", OracleDbType.NVarchar2, 30, Master.Tables("Master_info").Rows(0).Item("physical_status"), ParameterDirection.Input)
                ' extension_no, argument 44, is text 20 wide and not a number.
                Me.AddParameter(":extension_no", OracleDbType.NVarchar2, 20, Master.Tables("Master_info").Rows(0).Item("extension_no"), ParameterDirection.Input)
                ' login_name and login_password are arguments 45 and 46, both NVarchar2 50 wide.
                ' This method does nothing to either value before binding it.
                Me.AddParameter(":login_name", OracleDbType.NVarchar2, 50, Master.Tables("Master_info").Rows(0).Item("login_name"), ParameterDirection.Input)
                Me.AddParameter(":login_password", OracleDbType.NVarchar2, 50, Master.Tables("Master_info").Rows(0).Item("login_password"), ParameterDirection.Input)
                ' holiday_group, leave_group, paygroup_id and shift_groupid fill arguments 47 to
                ' 50 as four Int32 group ids. LEAVE_ENTRY also binds a leave_group as Int32, from
                ' its own row.
                Me.AddParameter(":holiday_group", OracleDbType.Int32, 32, Master.Tables("Master_info").Rows(0).Item("holiday_group"), ParameterDirection.Input)
                Me.AddParameter(":leave_group", OracleDbType.Int32, 32, Master.Tables("Master_info").Rows(0).Item("leave_group"), ParameterDirection.Input)
                Me.AddParameter(":paygroup_id", OracleDbType.Int32, 32, Master.Tables("Master_info").Rows(0).Item("paygroup_id"), ParameterDirection.Input)
                Me.AddParameter(":shift_groupid", OracleDbType.Int32, 32, Master.Tables("Master_info").Rows(0).Item("shift_groupid"), ParameterDirection.Input)
                ' ot_alwd (51) is a three-character text flag followed by its Int32 group id
                ' ot_grp_id (52). bonus_alwd and bonus_grp_id repeat that flag-then-id pattern at
                ' 53 and 54.
                Me.AddParameter(":ot_alwd", OracleDbType.NVarchar2, 3, Master.Tables("Master_info").Rows(0).Item("ot_alwd"), ParameterDirection.Input)
                Me.AddParameter(":ot_grp_id", OracleDbType.Int32, 32, Master.Tables("Master_info").Rows(0).Item("ot_grp_id"), ParameterDirection.Input)
                Me.AddParameter(":bonus_alwd", OracleDbType.NVarchar2, 3, Master.Tables("Master_info").Rows(0).Item("bonus_alwd"), ParameterDirection.Input)
                Me.AddParameter(":bonus_grp_id", OracleDbType.Int32, 32, Master.Tables("Master_info").Rows(0).Item("bonus_grp_id"), ParameterDirection.Input)
                ' shift_roasterid is argument 55. SHIFT_SCHEDULE_UPDATE reads a column named
                ' roster_id instead, so each tag's row must use its own spelling.
                Me.AddParameter(":shift_roasterid", OracleDbType.Int32, 32, Master.Tables("Master_info").Rows(0).Item("shift_roasterid"), ParameterDirection.Input)
                ' marital_status, argument 56, is text 30 wide and not an Int32 id like
                ' nationality and religion after it.
                Me.AddParameter(":marital_status", OracleDbType.NVarchar2, 30, Master.Tables("Master_info").Rows(0).Item("marital_status"), ParameterDirection.Input)
                Me.AddParameter(":nationality", OracleDbType.Int32, 32, Master.Tables("Master_info").Rows(0).Item("nationality"), ParameterDirection.Input)
                Me.AddParameter(":religion", OracleDbType.Int32, 32, Master.Tables("Master_info").Rows(0).Item("religion"), ParameterDirection.Input)
                Me.AddParameter(":Social_Status", OracleDbType.Int32, 32, Master.Tables("Master_info").Rows(0).Item("Social_Status"), ParameterDirection.Input)
                ' machine_no, argument 60, is text 50 wide. A value such as 007 is sent with its
                ' zeros rather than as 7.
                Me.AddParameter(":machine_no", OracleDbType.NVarchar2, 50, Master.Tables("Master_info").Rows(0).Item("machine_no"), ParameterDirection.Input)
                ' bank_account (61) is text for the same reason as machine_no. bank_name (62),
                ' bank_branch_name (63, 100 wide) and code_ifsc (64, 30 wide) follow it.
                Me.AddParameter(":bank_account", OracleDbType.NVarchar2, 50, Master.Tables("Master_info").Rows(0).Item("bank_account"), ParameterDirection.Input)
                Me.AddParameter(":bank_name", OracleDbType.NVarchar2, 50, Master.Tables("Master_info").Rows(0).Item("bank_name"), ParameterDirection.Input)
                Me.AddParameter(":bank_branch_name", OracleDbType.NVarchar2, 100, Master.Tables("Master_info").Rows(0).Item("bank_branch_name"), ParameterDirection.Input)
                Me.AddParameter(":code_ifsc", OracleDbType.NVarchar2, 30, Master.Tables("Master_info").Rows(0).Item("code_ifsc"), ParameterDirection.Input)
                ' reason_resign is argument 65 and 100 wide. EMP_E binds a column of the same name
                ' and width from its own row.
                Me.AddParameter(":reason_resign", OracleDbType.NVarchar2, 100, Master.Tables("Master_info").Rows(0).Item("reason_resign"), ParameterDirection.Input)
                ' pf_alwd and pf_no (66, 67) and esi_alwd and esi_no (68, 69) each pair a
                ' three-character flag with a 30-wide text number. The flag is bound whatever the
                ' number holds, and the number whatever the flag holds.
                Me.AddParameter(":pf_alwd", OracleDbType.NVarchar2, 3, Master.Tables("Master_info").Rows(0).Item("pf_alwd"), ParameterDirection.Input)
                Me.AddParameter(":pf_no", OracleDbType.NVarchar2, 30, Master.Tables("Master_info").Rows(0).Item("pf_no"), ParameterDirection.Input)
                Me.AddParameter(":esi_alwd", OracleDbType.NVarchar2, 3, Master.Tables("Master_info").Rows(0).Item("esi_alwd"), ParameterDirection.Input)
                Me.AddParameter(":esi_no", OracleDbType.NVarchar2, 30, Master.Tables("Master_info").Rows(0).Item("esi_no"), ParameterDirection.Input)
                ' Marriage_Date, argument 70, is another Date value. Its capitalised column name
                ' falls under the same case rule as birth_Place.
                Me.AddParameter(":Marriage_Date", OracleDbType.Date, 16, Master.Tables("Master_info").Rows(0).Item("Marriage_Date"), ParameterDirection.Input)
                ' Emergency_No, argument 71, is text 50 wide, like the residential phone fields.
                Me.AddParameter(":Emergency_No", OracleDbType.NVarchar2, 50, Master.Tables("Master_info").Rows(0).Item("Emergency_No"), ParameterDirection.Input)
                Me.AddParameter(":spouse_fname", OracleDbType.NVarchar2, 50, Master.Tables("Master_info").Rows(0).Item("spouse_fname"), ParameterDirection.Input)
                Me.AddParameter(":spouse_Lname", OracleDbType.NVarchar2, 50, Master.Tables("Master_info").Rows(0).Item("spouse_Lname"), ParameterDirection.Input)
                ' passport_no and passport_valid_dt (74, 75) are a number followed by its date.
                ' The driving licence (76, 77) and the badge (78, 79) repeat this number-then-date
                ' order, with each number as text and each date as Date.
                Me.AddParameter(":passport_no", OracleDbType.NVarchar2, 30, Master.Tables("Master_info").Rows(0).Item("passport_no"), ParameterDirection.Input)
                Me.AddParameter(":passport_valid_dt", OracleDbType.Date, 16, Master.Tables("Master_info").Rows(0).Item("passport_valid_dt"), ParameterDirection.Input)
                Me.AddParameter(":drive_licence_no", OracleDbType.NVarchar2, 50, Master.Tables("Master_info").Rows(0).Item("drive_licence_no"), ParameterDirection.Input)
                Me.AddParameter(":drive_licence_date", OracleDbType.Date, 16, Master.Tables("Master_info").Rows(0).Item("drive_licence_date"), ParameterDirection.Input)
                Me.AddParameter(":drive_badge_Number", OracleDbType.NVarchar2, 50, Master.Tables("Master_info").Rows(0).Item("drive_badge_Number"), ParameterDirection.Input)
                Me.AddParameter(":drive_badge_exp_date", OracleDbType.Date, 16, Master.Tables("Master_info").Rows(0).Item("drive_badge_exp_date"), ParameterDirection.Input)
                ' Election_card_number is argument 80 and 50 wide. It comes just before
                ' Emp_Height_cms, the one Decimal in the list.
                Me.AddParameter(":Election_card_number", OracleDbType.NVarchar2, 50, Master.Tables("Master_info").Rows(0).Item("Election_card_number"), ParameterDirection.Input)
                ' Emp_Height_cms is the only Decimal in the employee list. The other numeric
                ' fields here are Int32, so they must hold whole numbers within the 32-bit range.
                Me.AddParameter(":Emp_Height_cms", OracleDbType.Decimal, 12, Master.Tables("Master_info").Rows(0).Item("Emp_Height_cms"), ParameterDirection.Input)
                ' Emp_identy_mark (82) and Emp_DoctorName (83) are 50 wide and Emp_lwf_number (84)
                ' is 30. All three are text.
                Me.AddParameter(":Emp_identy_mark", OracleDbType.NVarchar2, 50, Master.Tables("Master_info").Rows(0).Item("Emp_identy_mark"), ParameterDirection.Input)
                Me.AddParameter(":Emp_DoctorName", OracleDbType.NVarchar2, 50, Master.Tables("Master_info").Rows(0).Item("Emp_DoctorName"), ParameterDirection.Input)
                Me.AddParameter(":Emp_lwf_number", OracleDbType.NVarchar2, 30, Master.Tables("Master_info").Rows(0).Item("Emp_lwf_number"), ParameterDirection.Input)
                ' Total_child (85) and Total_child_studying (86) are separate Int32 values.
                ' Nothing compares them here, so a row with 2 and 3 is bound exactly as given.
                Me.AddParameter(":Total_child", OracleDbType.Int32, 32, Master.Tables("Master_info").Rows(0).Item("Total_child"), ParameterDirection.Input)
                Me.AddParameter(":Total_child_studying", OracleDbType.Int32, 32, Master.Tables("Master_info").Rows(0).Item("Total_child_studying"), ParameterDirection.Input)
                ' shift_id, argument 87, is a third shift-related value after shift_groupid at 50
                ' and shift_roasterid at 55. Each one is read from its own column.
                Me.AddParameter(":shift_id", OracleDbType.Int32, 32, Master.Tables("Master_info").Rows(0).Item("shift_id"), ParameterDirection.Input)
                ' dev_admin, argument 88, is text 10 wide, wider than the three-character _alwd
                ' flags.
                Me.AddParameter(":dev_admin", OracleDbType.NVarchar2, 10, Master.Tables("Master_info").Rows(0).Item("dev_admin"), ParameterDirection.Input)
                ' is_active, argument 89, is Int32 while the _alwd flags are text. The row must
                ' hold a whole number here and a string in those.
                Me.AddParameter(":is_active", OracleDbType.Int32, 32, Master.Tables("Master_info").Rows(0).Item("is_active"), ParameterDirection.Input)
                ' allowed_location can be up to 2000 characters, the widest parameter in the
                ' employee list.
                Me.AddParameter(":allowed_location", OracleDbType.NVarchar2, 2000, Master.Tables("Master_info").Rows(0).Item("allowed_location"), ParameterDirection.Input)
                ' mode_of_payment (91) is text 20 wide. autoshift_alwd (92) is 5 wide, unlike the
                ' width-3 _alwd fields before it.
                Me.AddParameter(":mode_of_payment", OracleDbType.NVarchar2, 20, Master.Tables("Master_info").Rows(0).Item("mode_of_payment"), ParameterDirection.Input)
                Me.AddParameter(":autoshift_alwd", OracleDbType.NVarchar2, 5, Master.Tables("Master_info").Rows(0).Item("autoshift_alwd"), ParameterDirection.Input)
                ' employee_id is bound last here, while the other branches bind their key first.
                ' ODP.NET binds by position unless the command's BindByName is set. Moving this
                ' call, or any call above it, would then shift every later value onto the wrong
                ' procedure argument.
                Me.AddParameter(":employee_id", OracleDbType.Int32, 32, Master.Tables("Master_info").Rows(0).Item("employee_id"), ParameterDirection.Input)

            ElseIf strMasterTag.ToUpper = "DEPARTMENT" Or strMasterTag.ToUpper = "DESIGNATION" Or strMasterTag.ToUpper = "GRADE" Or strMasterTag.ToUpper = "QUALIFICATION" Or strMasterTag.ToUpper = "BLOODGROUP" Or strMasterTag.ToUpper = "RELIGION" Or strMasterTag.ToUpper = "NATIONALITY" Or strMasterTag.ToUpper = "SOCIALSTATUS" Or strMasterTag.ToUpper = "LEAVETYPE" Or strMasterTag.ToUpper = "LEAVE_APPROVAL" Or strMasterTag.ToUpper = "ROLE" Then
                ' The condition above joins its eleven tests with Or rather than OrElse, so all
                ' eleven ToUpper calls and comparisons run even after one has matched. The branch
                ' chosen is the same, since the comparisons change nothing.
                SQL = "sp_Update_emp_common_master"
                ' A row for any of these eleven tags must carry the columns id, name, remarks and
                ' disp_name. Any other columns it holds are not read.
                InitializeCommand(strDbtype)

                ' One procedure serves all eleven tags of this branch. strMasterTag is not one of
                ' the parameters, so the procedure gets the same four values whichever of these
                ' tags matched.
                Me.AddParameter(":id", OracleDbType.Int32, 32, Master.Tables("Master_info").Rows(0).Item("id"), ParameterDirection.Input)
                ' name and disp_name are both 100 wide here, while SHIFTMASTER and SHIFTGROUP bind
                ' disp_name only 20 wide. The same column name therefore has different widths
                ' depending on the tag.
                Me.AddParameter(":name", OracleDbType.NVarchar2, 100, Master.Tables("Master_info").Rows(0).Item("name"), ParameterDirection.Input)
                ' remarks is 200 wide, as in most branches. LEAVE_ENTRY is the exception and binds
                ' its remarks 100 wide.
                Me.AddParameter(":remarks", OracleDbType.NVarchar2, 200, Master.Tables("Master_info").Rows(0).Item("remarks"), ParameterDirection.Input)
                Me.AddParameter(":disp_name", OracleDbType.NVarchar2, 100, Master.Tables("Master_info").Rows(0).Item("disp_name"), ParameterDirection.Input)

            ElseIf strMasterTag.ToUpper = "BRANCH" Then
                ' Besides the address and contact fields, the branch row carries the numbering
                ' settings auto_series, prefix, suffix, start_no, numeric_width and pad_char. All
                ' of them must exist as columns even when auto_series is not set.
                SQL = "sp_Update_Branch"
                InitializeCommand(strDbtype)
                ' BRANCH sends eighteen values, from id to pad_char, with id first as in most
                ' branches other than EMPMST.
                Me.AddParameter(":id", OracleDbType.Int32, 32, Master.Tables("Master_info").Rows(0).Item("id"), ParameterDirection.Input)
                Me.AddParameter(":name", OracleDbType.NVarchar2, 100, Master.Tables("Master_info").Rows(0).Item("name"), ParameterDirection.Input)
                ' addressL1 and addressL2 are 100 wide each, the same column names and widths that
                ' COMPMST reads from its own row.
                Me.AddParameter(":addressL1", OracleDbType.NVarchar2, 100, Master.Tables("Master_info").Rows(0).Item("addressL1"), ParameterDirection.Input)
                Me.AddParameter(":addressL2", OracleDbType.NVarchar2, 100, Master.Tables("Master_info").Rows(0).Item("addressL2"), ParameterDirection.Input)
                Me.AddParameter(":country_id", OracleDbType.Int32, 32, Master.Tables("Master_info").Rows(0).Item("country_id"), ParameterDirection.Input)
                Me.AddParameter(":state_id", OracleDbType.Int32, 32, Master.Tables("Master_info").Rows(0).Item("state_id"), ParameterDirection.Input)
                Me.AddParameter(":city_id", OracleDbType.Int32, 32, Master.Tables("Master_info").Rows(0).Item("city_id"), ParameterDirection.Input)
                ' pin_code is NVarchar2 20 wide here. The employee pincodes have the same width
                ' but are Varchar2.
                Me.AddParameter(":pin_code", OracleDbType.NVarchar2, 20, Master.Tables("Master_info").Rows(0).Item("pin_code"), ParameterDirection.Input)
                ' branch_phoneno and branch_mobileno are text 50 wide, so symbols and leading
                ' zeros are kept.
                Me.AddParameter(":branch_phoneno", OracleDbType.NVarchar2, 50, Master.Tables("Master_info").Rows(0).Item("branch_phoneno"), ParameterDirection.Input)
                Me.AddParameter(":branch_mobileno", OracleDbType.NVarchar2, 50, Master.Tables("Master_info").Rows(0).Item("branch_mobileno"), ParameterDirection.Input)
                Me.AddParameter(":branch_email", OracleDbType.NVarchar2, 100, Master.Tables("Master_info").Rows(0).Item("branch_email"), ParameterDirection.Input)
                Me.AddParameter(":remarks", OracleDbType.NVarchar2, 200, Master.Tables("Master_info").Rows(0).Item("remarks"), ParameterDirection.Input)
                ' auto_series is a three-character text flag, the same width as the _alwd flags in
                ' the employee list.
                Me.AddParameter(":auto_series", OracleDbType.NVarchar2, 3, Master.Tables("Master_info").Rows(0).Item("auto_series"), ParameterDirection.Input)
                ' prefix and suffix, 10 wide each, are bound as separate values. This method
                ' combines none of the numbering settings into a single string.
                Me.AddParameter(":prefix", OracleDbType.NVarchar2, 10, Master.Tables("Master_info").Rows(0).Item("prefix"), ParameterDirection.Input)
                Me.AddParameter(":suffix", OracleDbType.NVarchar2, 10, Master.Tables("Master_info").Rows(0).Item("suffix"), ParameterDirection.Input)
                ' start_no is Int32, so a start value has to fit the 32-bit range, for example 1
                ' or 1000.
                Me.AddParameter(":start_no", OracleDbType.Int32, 32, Master.Tables("Master_info").Rows(0).Item("start_no"), ParameterDirection.Input)
                ' numeric_width is bound with size 16 where the other Int32 values use 32. Its
                ' value is still an Int32.
                Me.AddParameter(":numeric_width", OracleDbType.Int32, 16, Master.Tables("Master_info").Rows(0).Item("numeric_width"), ParameterDirection.Input)
                ' pad_char is bound with width 1, so it holds a single character.
                Me.AddParameter(":pad_char", OracleDbType.NVarchar2, 1, Master.Tables("Master_info").Rows(0).Item("pad_char"), ParameterDirection.Input)

            ElseIf strMasterTag.ToUpper = "COUNTRY" Or strMasterTag.ToUpper = "STATE" Or strMasterTag.ToUpper = "CITY" Then
                ' One procedure serves the three tags, and the tag itself is not among the values
                ' sent. The procedure therefore cannot tell COUNTRY, STATE and CITY apart from
                ' anything bound here.
                SQL = "sp_update_Country_State_City"
                InitializeCommand(strDbtype)

                ' COUNTRY, STATE and CITY all send this one shape. The pin_code and std_code
                ' columns must therefore exist in the row even when the tag is COUNTRY, or Item
                ' throws.
                Me.AddParameter("id", OracleDbType.Int32, 32, Master.Tables("Master_info").Rows(0).Item("id"), ParameterDirection.Input)
                ' Every parameter name in this branch is written without the leading colon that
                ' the other branches use. Code that looks up these parameters by name has to use
                ' the bare names.
                Me.AddParameter("name", OracleDbType.NVarchar2, 100, Master.Tables("Master_info").Rows(0).Item("name"), ParameterDirection.Input)
                Me.AddParameter("remarks", OracleDbType.NVarchar2, 200, Master.Tables("Master_info").Rows(0).Item("remarks"), ParameterDirection.Input)
                ' pin_code and std_code are both NVarchar2 20 wide, so both are sent as text.
                Me.AddParameter("pin_code", OracleDbType.NVarchar2, 20, Master.Tables("Master_info").Rows(0).Item("pin_code"), ParameterDirection.Input)
                Me.AddParameter("std_code", OracleDbType.NVarchar2, 20, Master.Tables("Master_info").Rows(0).Item("std_code"), ParameterDirection.Input)

            ElseIf strMasterTag.ToUpper = "SHIFTMASTER" Then
                ' The shift row must carry all fourteen columns bound below, including the
                ' half-day and grace values, even when they are unchanged.
                SQL = "sp_Update_Shift"
                InitializeCommand(strDbtype)
                ' SHIFTMASTER binds id first, then name and disp_name, then the times and minute
                ' counts.
                Me.AddParameter(":id", OracleDbType.Int32, 32, Master.Tables("Master_info").Rows(0).Item("id"), ParameterDirection.Input)
                ' name is 50 wide here, half the 100 used in the common-master, BRANCH and
                ' SHIFTGROUP branches.
                Me.AddParameter(":name", OracleDbType.NVarchar2, 50, Master.Tables("Master_info").Rows(0).Item("name"), ParameterDirection.Input)
                Me.AddParameter(":disp_name", OracleDbType.NVarchar2, 20, Master.Tables("Master_info").Rows(0).Item("disp_name"), ParameterDirection.Input)
                ' shift_start and shift_end are bound as Oracle DATE, which holds a date and a
                ' time to the second with no fraction. A time of day therefore has to arrive as a
                ' full DateTime, and any fraction of a second is not kept.
                Me.AddParameter(":shift_start", OracleDbType.Date, 16, Master.Tables("Master_info").Rows(0).Item("shift_start"), ParameterDirection.Input)
                ' Nothing here compares shift_end with shift_start. An end earlier in the day than
                ' the start, such as 22:00 to 06:00, is bound exactly as given.
                Me.AddParameter(":shift_end", OracleDbType.Date, 16, Master.Tables("Master_info").Rows(0).Item("shift_end"), ParameterDirection.Input)
                ' shift_minute and expected_minute are not computed from shift_start and
                ' shift_end. If the times change, the row's minute columns are still sent as they
                ' stand.
                Me.AddParameter(":shift_minute", OracleDbType.Int32, 32, Master.Tables("Master_info").Rows(0).Item("shift_minute"), ParameterDirection.Input)
                Me.AddParameter(":expected_minute", OracleDbType.Int32, 32, Master.Tables("Master_info").Rows(0).Item("expected_minute"), ParameterDirection.Input)
                ' totalbreak_no is an Int32 count sent as it stands. The breaks themselves go
                ' through the SHIFTBREAK tag, one row per call, and this value is not checked
                ' against them.
                Me.AddParameter(":totalbreak_no", OracleDbType.Int32, 32, Master.Tables("Master_info").Rows(0).Item("totalbreak_no"), ParameterDirection.Input)
                ' apply_month is bound as a full Oracle DATE, so the row has to hold a DateTime
                ' here, not a month number.
                Me.AddParameter(":apply_month", OracleDbType.Date, 16, Master.Tables("Master_info").Rows(0).Item("apply_month"), ParameterDirection.Input)
                ' shift_status is a one-character Char parameter, unlike the NVarchar2 flags
                ' elsewhere in this method.
                Me.AddParameter(":shift_status", OracleDbType.Char, 1, Master.Tables("Master_info").Rows(0).Item("shift_status"), ParameterDirection.Input)
                ' halfday_end is another full DATE. halfday_minwork and the two grace values after
                ' it are Int32.
                Me.AddParameter(":halfday_end", OracleDbType.Date, 16, Master.Tables("Master_info").Rows(0).Item("halfday_end"), ParameterDirection.Input)
                Me.AddParameter(":halfday_minwork", OracleDbType.Int32, 32, Master.Tables("Master_info").Rows(0).Item("halfday_minwork"), ParameterDirection.Input)
                ' grace_before and grace_after are Int32 and have no range check here. A value of
                ' -5 or 600 is bound as given.
                Me.AddParameter(":grace_before", OracleDbType.Int32, 32, Master.Tables("Master_info").Rows(0).Item("grace_before"), ParameterDirection.Input)
                Me.AddParameter(":grace_after", OracleDbType.Int32, 32, Master.Tables("Master_info").Rows(0).Item("grace_after"), ParameterDirection.Input)

            ElseIf strMasterTag.ToUpper = "SHIFTBREAK" Then
                ' SHIFTBREAK sends seven values: shift_id, name, start_time, end_time,
                ' Total_minute, applicable_month and sno.
                SQL = "sp_Update_shiftbreak_dtl "
                InitializeCommand(strDbtype)

                ' shift_id leads this list and sno closes it. The row needs both columns, or Item
                ' throws.
                Me.AddParameter(":shift_id", OracleDbType.Int32, 32, Master.Tables("Master_info").Rows(0).Item("shift_id"), ParameterDirection.Input)
                Me.AddParameter(":name", OracleDbType.NVarchar2, 50, Master.Tables("Master_info").Rows(0).Item("name"), ParameterDirection.Input)
                ' start_time and end_time are Oracle DATE as well, so each break time is carried
                ' as a full DateTime.
                Me.AddParameter(":start_time", OracleDbType.Date, 16, Master.Tables("Master_info").Rows(0).Item("start_time"), ParameterDirection.Input)
                Me.AddParameter(":end_time", OracleDbType.Date, 16, Master.Tables("Master_info").Rows(0).Item("end_time"), ParameterDirection.Input)
                ' Total_minute is not derived from start_time and end_time. For a break from 12:30
                ' to 13:00, the row itself must hold 30 if that is the value to send.
                Me.AddParameter(":Total_minute", OracleDbType.Int32, 32, Master.Tables("Master_info").Rows(0).Item("Total_minute"), ParameterDirection.Input)
                ' This column is named applicable_month, while SHIFTMASTER reads apply_month. Both
                ' are Date, but each tag's row must use its own name.
                Me.AddParameter(":applicable_month", OracleDbType.Date, 16, Master.Tables("Master_info").Rows(0).Item("applicable_month"), ParameterDirection.Input)
                ' sno is bound last here but first in the EMP_Q and EMP_E branches. Each list
                ' follows the argument order of its own procedure, so keep each one separate when
                ' editing.
                Me.AddParameter(":sno", OracleDbType.Int32, 32, Master.Tables("Master_info").Rows(0).Item("sno"), ParameterDirection.Input)

            ElseIf strMasterTag.ToUpper = "SHIFTGROUP" Then
                ' SHIFTGROUP sends only id, name and disp_name. It has no remarks, unlike the
                ' common-master branch.
                SQL = "sp_Update_shift_Group "
                InitializeCommand(strDbtype)

                ' name here is 100 wide and disp_name 20, the same widths as in SHIFTMASTER's
                ' disp_name but a wider name.
                Me.AddParameter(":id", OracleDbType.Int32, 32, Master.Tables("Master_info").Rows(0).Item("id"), ParameterDirection.Input)
                Me.AddParameter(":name", OracleDbType.NVarchar2, 100, Master.Tables("Master_info").Rows(0).Item("name"), ParameterDirection.Input)
                Me.AddParameter(":disp_name", OracleDbType.NVarchar2, 20, Master.Tables("Master_info").Rows(0).Item("disp_name"), ParameterDirection.Input)
            ElseIf strMasterTag.ToUpper = "EMP_Q" Then
                ''sp_Update_Qualification
                SQL = "sp_Update_Qualification"
                ' EMP_Q sends six values, with sno first and passing_year last.
                InitializeCommand(strDbtype)
                Me.AddParameter(":sno", OracleDbType.Int32, 32, Master.Tables("Master_info").Rows(0).Item("sno"), ParameterDirection.Input)
                ' class_id is an Int32 id. college_name after it is 100 wide text.
                Me.AddParameter(":class_id", OracleDbType.Int32, 32, Master.Tables("Master_info").Rows(0).Item("class_id"), ParameterDirection.Input)
                Me.AddParameter(":college_name", OracleDbType.NVarchar2, 100, Master.Tables("Master_info").Rows(0).Item("college_name"), ParameterDirection.Input)
                ' marks_obtained is Int32, so a mark such as 78.5 cannot be expressed.
                ' grade_obtained after it is text 10 wide.
                Me.AddParameter(":marks_obtained", OracleDbType.Int32, 32, Master.Tables("Master_info").Rows(0).Item("marks_obtained"), ParameterDirection.Input)
                Me.AddParameter(":grade_obtained", OracleDbType.NVarchar2, 10, Master.Tables("Master_info").Rows(0).Item("grade_obtained"), ParameterDirection.Input)
                ' passing_year is text 20 wide, not a number and not a Date.
                Me.AddParameter(":passing_year", OracleDbType.NVarchar2, 20, Master.Tables("Master_info").Rows(0).Item("passing_year"), ParameterDirection.Input)
            ElseIf strMasterTag.ToUpper = "EMP_E" Then
                ''sp_Update_Experience
                SQL = "sp_Update_Experience"
                ' EMP_E sends six values, with sno first and reason_resign last.
                InitializeCommand(strDbtype)
                Me.AddParameter(":sno", OracleDbType.Int32, 32, Master.Tables("Master_info").Rows(0).Item("sno"), ParameterDirection.Input)
                Me.AddParameter(":previous_company", OracleDbType.NVarchar2, 100, Master.Tables("Master_info").Rows(0).Item("previous_company"), ParameterDirection.Input)
                ' designation is text 100 wide here, while the employee list binds designation_id
                ' as an Int32.
                Me.AddParameter(":designation", OracleDbType.NVarchar2, 100, Master.Tables("Master_info").Rows(0).Item("designation"), ParameterDirection.Input)
                ' total_exp is Decimal rather than Int32, so fractional values such as 2.5 pass
                ' through. annual_salary below is Int32 and must be a whole number within the
                ' 32-bit range.
                Me.AddParameter(":total_exp", OracleDbType.Decimal, 5, Master.Tables("Master_info").Rows(0).Item("total_exp"), ParameterDirection.Input)
                Me.AddParameter(":annual_salary", OracleDbType.Int32, 32, Master.Tables("Master_info").Rows(0).Item("annual_salary"), ParameterDirection.Input)
                ' reason_resign is 100 wide here, the same as in the employee list.
                Me.AddParameter(":reason_resign", OracleDbType.NVarchar2, 100, Master.Tables("Master_info").Rows(0).Item("reason_resign"), ParameterDirection.Input)


            ElseIf strMasterTag.ToUpper = "ROSTERMASTER" Then
                ' on_days and days_status are passed as text of up to 20 and 100 characters. The
                ' row supplies them already formatted.
                SQL = "sp_Update_roster_master"
                ' ROSTERMASTER sends nine values, from id to days_status.
                InitializeCommand(strDbtype)
                Me.AddParameter(":id", OracleDbType.Int32, 32, Master.Tables("Master_info").Rows(0).Item("id"), ParameterDirection.Input)
                Me.AddParameter(":name", OracleDbType.NVarchar2, 50, Master.Tables("Master_info").Rows(0).Item("name"), ParameterDirection.Input)
                ' This branch reads shift_grp_id, while the employee list reads shift_groupid.
                ' Each tag's row must carry its own spelling.
                Me.AddParameter(":category_id", OracleDbType.Int32, 32, Master.Tables("Master_info").Rows(0).Item("category_id"), ParameterDirection.Input)
                Me.AddParameter(":shift_grp_id", OracleDbType.Int32, 32, Master.Tables("Master_info").Rows(0).Item("shift_grp_id"), ParameterDirection.Input)
                ' pattern_type is text 40 wide and is bound as given.
                Me.AddParameter(":pattern_type", OracleDbType.NVarchar2, 40, Master.Tables("Master_info").Rows(0).Item("pattern_type"), ParameterDirection.Input)
                ' start_date and end_date are not compared here. An end_date before start_date is
                ' bound unchanged.
                Me.AddParameter(":start_date", OracleDbType.Date, 16, Master.Tables("Master_info").Rows(0).Item("start_date"), ParameterDirection.Input)
                Me.AddParameter(":end_date", OracleDbType.Date, 16, Master.Tables("Master_info").Rows(0).Item("end_date"), ParameterDirection.Input)
                Me.AddParameter(":on_days", OracleDbType.NVarchar2, 20, Master.Tables("Master_info").Rows(0).Item("on_days"), ParameterDirection.Input)
                Me.AddParameter(":days_status", OracleDbType.NVarchar2, 100, Master.Tables("Master_info").Rows(0).Item("days_status"), ParameterDirection.Input)


            ElseIf strMasterTag.ToUpper = "ROSTERDETAILS" Then

            ElseIf strMasterTag.ToUpper = "HOLIDAYMST" Then
                ' HOLIDAYMST sends five values: id, name, date, category and remarks.
                SQL = "sp_Update_holiday_master"
                InitializeCommand(strDbtype)
                Me.AddParameter(":id", OracleDbType.Int32, 32, Master.Tables("Master_info").Rows(0).Item("id"), ParameterDirection.Input)
                Me.AddParameter(":name", OracleDbType.NVarchar2, 50, Master.Tables("Master_info").Rows(0).Item("name"), ParameterDirection.Input)
                ' The column read here is literally named date, and the parameter is :date.
                Me.AddParameter(":date", OracleDbType.Date, 16, Master.Tables("Master_info").Rows(0).Item("date"), ParameterDirection.Input)
                ' category is text 30 wide here, unlike the Int32 category_id in the employee and
                ' roster branches.
                Me.AddParameter(":category", OracleDbType.NVarchar2, 30, Master.Tables("Master_info").Rows(0).Item("category"), ParameterDirection.Input)
                Me.AddParameter(":remarks", OracleDbType.NVarchar2, 200, Master.Tables("Master_info").Rows(0).Item("remarks"), ParameterDirection.Input)


            ElseIf strMasterTag.ToUpper = "COMPMST" Then
                ' Company location is sent as names (country_nm, state_nm, city_nm) as text.
                ' BRANCH and the employee record send numeric ids for the same places.
                SQL = "sp_Update_company_Detail"
                ' COMPMST sends sixteen values, from id to user_id.
                InitializeCommand(strDbtype)
                Me.AddParameter(":id", OracleDbType.Int32, 32, Master.Tables("Master_info").Rows(0).Item("id"), ParameterDirection.Input)
                ' code is 15 wide and company_nm is 50 wide.
                Me.AddParameter(":code", OracleDbType.NVarchar2, 15, Master.Tables("Master_info").Rows(0).Item("code"), ParameterDirection.Input)
                Me.AddParameter(":company_nm", OracleDbType.NVarchar2, 50, Master.Tables("Master_info").Rows(0).Item("company_nm"), ParameterDirection.Input)
                Me.AddParameter(":addressL1", OracleDbType.NVarchar2, 100, Master.Tables("Master_info").Rows(0).Item("addressL1"), ParameterDirection.Input)
                Me.AddParameter(":addressL2", OracleDbType.NVarchar2, 100, Master.Tables("Master_info").Rows(0).Item("addressL2"), ParameterDirection.Input)
                ' country_nm is 100 wide, while state_nm and city_nm are 50 wide each.
                Me.AddParameter(":country_nm", OracleDbType.NVarchar2, 100, Master.Tables("Master_info").Rows(0).Item("country_nm"), ParameterDirection.Input)
                Me.AddParameter(":state_nm", OracleDbType.NVarchar2, 50, Master.Tables("Master_info").Rows(0).Item("state_nm"), ParameterDirection.Input)
                Me.AddParameter(":city_nm", OracleDbType.NVarchar2, 50, Master.Tables("Master_info").Rows(0).Item("city_nm"), ParameterDirection.Input)
                Me.AddParameter(":pin_code", OracleDbType.NVarchar2, 20, Master.Tables("Master_info").Rows(0).Item("pin_code"), ParameterDirection.Input)
                ' phone_no and email_id are 50 wide here, while branch_email and the employee
                ' email are 100 wide.
                Me.AddParameter(":phone_no", OracleDbType.NVarchar2, 50, Master.Tables("Master_info").Rows(0).Item("phone_no"), ParameterDirection.Input)
                Me.AddParameter(":email_id", OracleDbType.NVarchar2, 50, Master.Tables("Master_info").Rows(0).Item("email_id"), ParameterDirection.Input)
                ' website is text 100 wide and is sent as written.
                Me.AddParameter(":website", OracleDbType.NVarchar2, 100, Master.Tables("Master_info").Rows(0).Item("website"), ParameterDirection.Input)
                ' tin_no and pan_no are text 50 wide, so letters in them are kept.
                Me.AddParameter(":tin_no", OracleDbType.NVarchar2, 50, Master.Tables("Master_info").Rows(0).Item("tin_no"), ParameterDirection.Input)
                Me.AddParameter(":pan_no", OracleDbType.NVarchar2, 50, Master.Tables("Master_info").Rows(0).Item("pan_no"), ParameterDirection.Input)
                ' comp_tag is a three-character text field.
                Me.AddParameter(":comp_tag", OracleDbType.NVarchar2, 3, Master.Tables("Master_info").Rows(0).Item("comp_tag"), ParameterDirection.Input)
                ' user_id is read from the company row itself, so the caller has to fill that
                ' column before the call.
                Me.AddParameter(":user_id", OracleDbType.Int32, 32, Master.Tables("Master_info").Rows(0).Item("user_id"), ParameterDirection.Input)

            ElseIf strMasterTag.ToUpper = "LEAVE_ENTRY" Then
                ' The leave entry sends fifteen values with id first. leave_from and leave_till
                ' are dates, while start_time and end_time below are full DATE values.
                SQL = "sp_Update_emp_leave_entry"
                InitializeCommand(strDbtype)

                ' id leads the leave-entry list. employee_id comes second here, but it is first in
                ' UPDATE_EMP_LEAVE and last in EMPMST and SHIFT_SCHEDULE_UPDATE.
                Me.AddParameter(":id", OracleDbType.Int32, 32, Master.Tables("Master_info").Rows(0).Item("id"), ParameterDirection.Input)
                Me.AddParameter(":employee_id", OracleDbType.Int32, 32, Master.Tables("Master_info").Rows(0).Item("employee_id"), ParameterDirection.Input)
                Me.AddParameter(":leave_group", OracleDbType.Int32, 32, Master.Tables("Master_info").Rows(0).Item("leave_group"), ParameterDirection.Input)
                Me.AddParameter(":leave_id", OracleDbType.Int32, 32, Master.Tables("Master_info").Rows(0).Item("leave_id"), ParameterDirection.Input)
                ' leave_from and leave_till are not compared here, and taken is not derived from
                ' them. A three-day range with taken set to 2.5 is bound unchanged.
                Me.AddParameter(":leave_from", OracleDbType.Date, 16, Master.Tables("Master_info").Rows(0).Item("leave_from"), ParameterDirection.Input)
                Me.AddParameter(":leave_till", OracleDbType.Date, 16, Master.Tables("Master_info").Rows(0).Item("leave_till"), ParameterDirection.Input)
                ' leave_status is text 20 wide, not a numeric code.
                Me.AddParameter(":leave_status", OracleDbType.NVarchar2, 20, Master.Tables("Master_info").Rows(0).Item("leave_status"), ParameterDirection.Input)
                ' taken and pre_taken are Decimal, so fractional counts such as 0.5 reach the
                ' procedure unrounded.
                Me.AddParameter(":taken", OracleDbType.Decimal, 10, Master.Tables("Master_info").Rows(0).Item("taken"), ParameterDirection.Input)
                ' is_approved is a three-character text flag, and approval_id after it is an
                ' Int32.
                Me.AddParameter(":is_approved", OracleDbType.NVarchar2, 3, Master.Tables("Master_info").Rows(0).Item("is_approved"), ParameterDirection.Input)
                Me.AddParameter(":approval_id", OracleDbType.Int32, 32, Master.Tables("Master_info").Rows(0).Item("approval_id"), ParameterDirection.Input)
                ' reason and remarks are both 100 wide here.
                Me.AddParameter(":reason", OracleDbType.NVarchar2, 100, Master.Tables("Master_info").Rows(0).Item("reason"), ParameterDirection.Input)
                Me.AddParameter(":remarks", OracleDbType.NVarchar2, 100, Master.Tables("Master_info").Rows(0).Item("remarks"), ParameterDirection.Input)
                ' pre_taken is Decimal size 10, the same as taken. It is also read by
                ' UPDATE_EMP_LEAVE.
                Me.AddParameter(":pre_taken", OracleDbType.Decimal, 10, Master.Tables("Master_info").Rows(0).Item("pre_taken"), ParameterDirection.Input)
                Me.AddParameter(":start_time", OracleDbType.Date, 16, Master.Tables("Master_info").Rows(0).Item("start_time"), ParameterDirection.Input)
                Me.AddParameter(":end_time", OracleDbType.Date, 16, Master.Tables("Master_info").Rows(0).Item("end_time"), ParameterDirection.Input)
            ElseIf strMasterTag.ToUpper = "UPDATE_EMP_LEAVE" Then
                ' UPDATE_EMP_LEAVE sends just employee_id, leave_id and pre_taken, in that order.
                SQL = "sp_update_emp_leave"
                InitializeCommand(strDbtype)

                ' employee_id leads this list, followed by leave_id.
                Me.AddParameter(":employee_id", OracleDbType.Int32, 32, Master.Tables("Master_info").Rows(0).Item("employee_id"), ParameterDirection.Input)
                Me.AddParameter(":leave_id", OracleDbType.Int32, 32, Master.Tables("Master_info").Rows(0).Item("leave_id"), ParameterDirection.Input)
                ' Only three values are sent. A row built for LEAVE_ENTRY has these three columns
                ' too, under the same names.
                Me.AddParameter(":pre_taken", OracleDbType.Decimal, 10, Master.Tables("Master_info").Rows(0).Item("pre_taken"), ParameterDirection.Input)

            ElseIf strMasterTag.ToUpper = "SHIFT_SCHEDULE_UPDATE" Then
                ' SHIFT_SCHEDULE_UPDATE sends five values: intShiftId, dt_start, dt_end, roster_id
                ' and employee_id.
                SQL = "sp_update_emp_shift_schedule"
                InitializeCommand(strDbtype)
                ' The row for this tag uses its own column names (intShiftId, dt_start, dt_end),
                ' and they must be spelled exactly as here. roster_id and employee_id are bound
                ' after the dates.
                Me.AddParameter(":intShiftId", OracleDbType.Int32, 32, Master.Tables("Master_info").Rows(0).Item("intShiftId"), ParameterDirection.Input)
                ' dt_start and dt_end are both Date and are not compared. A range whose end comes
                ' before its start is bound as given.
                Me.AddParameter(":dt_start", OracleDbType.Date, 16, Master.Tables("Master_info").Rows(0).Item("dt_start"), ParameterDirection.Input)
                Me.AddParameter(":dt_end", OracleDbType.Date, 16, Master.Tables("Master_info").Rows(0).Item("dt_end"), ParameterDirection.Input)
                ' roster_id is an Int32 read from this tag's own column, not from shift_roasterid.
                Me.AddParameter(":roster_id", OracleDbType.Int32, 32, Master.Tables("Master_info").Rows(0).Item("roster_id"), ParameterDirection.Input)
                Me.AddParameter(":employee_id", OracleDbType.Int32, 32, Master.Tables("Master_info").Rows(0).Item("employee_id"), ParameterDirection.Input)

            ElseIf strMasterTag.ToUpper = "APP_RULES" Then
                ' disp_pos and applied are Int32. name and value are text of up to 300 characters
                ' each.
                SQL = "sp_Update_app_config"
                ' APP_RULES sends five values, with the three Int32 values first and the two texts
                ' last.
                InitializeCommand(strDbtype)
                ' disp_pos and applied are Int32, so the row must hold whole numbers for them
                ' rather than text.
                Me.AddParameter(":id", OracleDbType.Int32, 32, Master.Tables("Master_info").Rows(0).Item("id"), ParameterDirection.Input)
                Me.AddParameter(":disp_pos", OracleDbType.Int32, 32, Master.Tables("Master_info").Rows(0).Item("disp_pos"), ParameterDirection.Input)
                Me.AddParameter(":applied", OracleDbType.Int32, 32, Master.Tables("Master_info").Rows(0).Item("applied"), ParameterDirection.Input)
                Me.AddParameter(":name", OracleDbType.NVarchar2, 300, Master.Tables("Master_info").Rows(0).Item("name"), ParameterDirection.Input)
                Me.AddParameter(":value", OracleDbType.NVarchar2, 300, Master.Tables("Master_info").Rows(0).Item("value"), ParameterDirection.Input)

            ElseIf strMasterTag.ToUpper = "TEMPLATE_MST" Then
                ' TEMPLATE_MST sends six values: id, name, from_date, to_date, template_details
                ' and remarks.
                SQL = "sp_update_template_master"
                InitializeCommand(strDbtype)
                Me.AddParameter(":id", OracleDbType.Int32, 32, Master.Tables("Master_info").Rows(0).Item("id"), ParameterDirection.Input)
                Me.AddParameter(":name", OracleDbType.NVarchar2, 50, Master.Tables("Master_info").Rows(0).Item("name"), ParameterDirection.Input)
                ' from_date and to_date are Date and are not compared here.
                Me.AddParameter(":from_date", OracleDbType.Date, 16, Master.Tables("Master_info").Rows(0).Item("from_date"), ParameterDirection.Input)
                Me.AddParameter(":to_date", OracleDbType.Date, 16, Master.Tables("Master_info").Rows(0).Item("to_date"), ParameterDirection.Input)
                ' template_details can be up to 1000 characters, the widest text in this branch.
                Me.AddParameter(":template_details", OracleDbType.NVarchar2, 1000, Master.Tables("Master_info").Rows(0).Item("template_details"), ParameterDirection.Input)
                Me.AddParameter(":remarks", OracleDbType.NVarchar2, 200, Master.Tables("Master_info").Rows(0).Item("remarks"), ParameterDirection.Input)

            ElseIf strMasterTag.ToUpper = "TEMPLATE" Then
                ' TEMPLATE sends eight values, from id to remarks.
                SQL = "sp_update_tbl_TemplateConfig"
                InitializeCommand(strDbtype)
                ' name, short_name, Process_name, Template_tag and Process_tag are all text 40
                ' wide.
                Me.AddParameter(":id", OracleDbType.Int32, 32, Master.Tables("Master_info").Rows(0).Item("id"), ParameterDirection.Input)
                Me.AddParameter(":name", OracleDbType.NVarchar2, 40, Master.Tables("Master_info").Rows(0).Item("name"), ParameterDirection.Input)
                Me.AddParameter(":short_name", OracleDbType.NVarchar2, 40, Master.Tables("Master_info").Rows(0).Item("short_name"), ParameterDirection.Input)
                Me.AddParameter(":Process_name", OracleDbType.NVarchar2, 40, Master.Tables("Master_info").Rows(0).Item("Process_name"), ParameterDirection.Input)
                Me.AddParameter(":Template_tag", OracleDbType.NVarchar2, 40, Master.Tables("Master_info").Rows(0).Item("Template_tag"), ParameterDirection.Input)
                Me.AddParameter(":Process_tag", OracleDbType.NVarchar2, 40, Master.Tables("Master_info").Rows(0).Item("Process_tag"), ParameterDirection.Input)
                ' mailheader can be up to 1000 characters. The other text fields of this template
                ' are 40 or 200.
                Me.AddParameter(":mailheader", OracleDbType.NVarchar2, 1000, Master.Tables("Master_info").Rows(0).Item("mailheader"), ParameterDirection.Input)
                Me.AddParameter(":remarks", OracleDbType.NVarchar2, 200, Master.Tables("Master_info").Rows(0).Item("remarks"), ParameterDirection.Input)

            ElseIf strMasterTag.ToUpper = "EMAILCONFIQ" Then
                ' EMAILCONFIQ sends ten values, from id to is_default.
                SQL = "sp_update_emailsetup"
                InitializeCommand(strDbtype)
                Me.AddParameter(":id", OracleDbType.Int32, 32, Master.Tables("Master_info").Rows(0).Item("id"), ParameterDirection.Input)
                Me.AddParameter(":sender", OracleDbType.NVarchar2, 40, Master.Tables("Master_info").Rows(0).Item("sender"), ParameterDirection.Input)
                ' mformat is bound only 2 wide, the narrowest text in this branch.
                Me.AddParameter(":mformat", OracleDbType.NVarchar2, 2, Master.Tables("Master_info").Rows(0).Item("mformat"), ParameterDirection.Input)
                ' host is 100 wide and smtp_server is 200 wide. They are separate values read from
                ' separate columns.
                Me.AddParameter(":host", OracleDbType.NVarchar2, 100, Master.Tables("Master_info").Rows(0).Item("host"), ParameterDirection.Input)
                ' username and password are NVarchar2 100 wide each and are bound like any other
                ' text.
                Me.AddParameter(":username", OracleDbType.NVarchar2, 100, Master.Tables("Master_info").Rows(0).Item("username"), ParameterDirection.Input)
                Me.AddParameter(":password", OracleDbType.NVarchar2, 100, Master.Tables("Master_info").Rows(0).Item("password"), ParameterDirection.Input)
                ' fromAdress is 125 wide, a width used nowhere else in this method. The column
                ' must be spelled as written here.
                Me.AddParameter(":fromAdress", OracleDbType.NVarchar2, 125, Master.Tables("Master_info").Rows(0).Item("fromAdress"), ParameterDirection.Input)
                Me.AddParameter(":smtp_server", OracleDbType.NVarchar2, 200, Master.Tables("Master_info").Rows(0).Item("smtp_server"), ParameterDirection.Input)
                ' smtp_port is bound as Int32, so the row must hold a whole number, not text.
                Me.AddParameter(":smtp_port", OracleDbType.Int32, 32, Master.Tables("Master_info").Rows(0).Item("smtp_port"), ParameterDirection.Input)
                ' is_default is a three-character text flag.
                Me.AddParameter(":is_default", OracleDbType.NVarchar2, 3, Master.Tables("Master_info").Rows(0).Item("is_default"), ParameterDirection.Input)
            ElseIf strMasterTag.ToUpper = "SMSAPI" Then
                ' SMSAPI sends six values: id, name, short_name, api, message and remarks.
                SQL = "sp_update_tbl_sms_api"
                InitializeCommand(strDbtype)
                Me.AddParameter(":id", OracleDbType.Int32, 32, Master.Tables("Master_info").Rows(0).Item("id"), ParameterDirection.Input)
                Me.AddParameter(":name", OracleDbType.NVarchar2, 50, Master.Tables("Master_info").Rows(0).Item("name"), ParameterDirection.Input)
                ' short_name is 30 wide here, while TEMPLATE binds its short_name 40 wide.
                Me.AddParameter(":short_name", OracleDbType.NVarchar2, 30, Master.Tables("Master_info").Rows(0).Item("short_name"), ParameterDirection.Input)
                ' api and message can each be up to 500 characters.
                Me.AddParameter(":api", OracleDbType.NVarchar2, 500, Master.Tables("Master_info").Rows(0).Item("api"), ParameterDirection.Input)
                Me.AddParameter(":message", OracleDbType.NVarchar2, 500, Master.Tables("Master_info").Rows(0).Item("message"), ParameterDirection.Input)
                Me.AddParameter(":remarks", OracleDbType.NVarchar2, 200, Master.Tables("Master_info").Rows(0).Item("remarks"), ParameterDirection.Input)


            ElseIf strMasterTag.ToUpper = "REPORTTEMPLATE" Then
                ' REPORTTEMPLATE sends seven values. Its key column is template_id rather than id.
                SQL = "sp_update_tbl_ReportTemplate"
                InitializeCommand(strDbtype)
                Me.AddParameter(":template_id", OracleDbType.Int32, 32, Master.Tables("Master_info").Rows(0).Item("template_id"), ParameterDirection.Input)
                ' The column names here are capitalised ("Name", "SortName", "Report_type") while
                ' the parameter names are lower case. DataRow lookup by name tries an exact match
                ' first and then a case-insensitive one, so a column named "name" is still found.
                Me.AddParameter(":name", OracleDbType.NVarchar2, 100, Master.Tables("Master_info").Rows(0).Item("Name"), ParameterDirection.Input)
                Me.AddParameter(":sortname", OracleDbType.NVarchar2, 50, Master.Tables("Master_info").Rows(0).Item("SortName"), ParameterDirection.Input)
                Me.AddParameter(":report_type", OracleDbType.NVarchar2, 50, Master.Tables("Master_info").Rows(0).Item("Report_type"), ParameterDirection.Input)
                Me.AddParameter(":remarks", OracleDbType.NVarchar2, 200, Master.Tables("Master_info").Rows(0).Item("Remarks"), ParameterDirection.Input)
                ' Header is 100 wide and Subheader is 200 wide.
                Me.AddParameter(":header", OracleDbType.NVarchar2, 100, Master.Tables("Master_info").Rows(0).Item("Header"), ParameterDirection.Input)
                Me.AddParameter(":subheader", OracleDbType.NVarchar2, 200, Master.Tables("Master_info").Rows(0).Item("Subheader"), ParameterDirection.Input)

            End If

        Catch ex As Exception
            ' Every failure above leaves this method as a System.Exception with ex's message. The
            ' inner exception passed on is ex's own InnerException, which may be Nothing.
            Throw New System.Exception(ex.Message, ex.InnerException)
        End Try
    End Sub
#End Region

End Class
