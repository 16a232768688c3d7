#Region " Imports "

Imports System.Data.OleDb


#End Region

Partial Public Class DalCommonMaster
    Inherits DALBase


    'Update Master info 
#Region " Private Sub UpdateMaster_Access(Master As System.Data.DataSet, strDbtype As String) "

    Private Sub UpdateMaster_Access(ByVal Master As System.Data.DataSet, ByVal strDbtype As String)
        Try


            If Me.strMasterTag.ToUpper = "EMPMST" Then
                InitializeCommandArray()
                SQL = "Update  employees Set employee_code=?,employee_fname=?,employee_lname=?,gender=?,comp_id=?,branch_id=?,department_id=?,designation_id=?,grade_id=?,category_id=?,birth_date=?,join_date=?,confirm_date=?,resig_date=?,left_date=? " & _
                        " ,retire_date=? " & _
                        " ,birth_Place=? ,card_no=? ,EmployeeRFIDNumber=? " & _
                        " ,employment_type=? ,EmployeeDevicePassword=?,EmployeeDeviceGroup=?,father_fname=? ,father_lname=?,monther_fname=? ,monther_lname=? ,res_address1=?,res_address2=?,res_country_id=?,res_state_id=?,res_city_id=?, res_pincode=?,per_address1=?,per_address2=?,per_country_id=?,per_state_id =?,per_city_id =?,per_pincode=? ,res_phone_no=?,res_mobile_no=?,email=?,bloodgroup=?,physical_status=?,extension_no=?,login_name=?,login_password=?,holiday_group=? ,leave_group=?,paygroup_id=?,shift_groupid=?,ot_alwd=?,ot_grp_id=?,bonus_alwd=?,bonus_grp_id=?,shift_roasterid=?,marital_status=?,nationality=?,religion=?,Social_Status=?,machine_no=?,bank_account=?,bank_name=?,bank_branch_name=?,code_ifsc=?,reason_resign=?,pf_alwd=?,pf_no=?,esi_alwd=?,esi_no=?" & _
                        ",Marriage_Date=?,Emergency_No=?,spouse_fname=?,spouse_Lname=?,passport_no=?,passport_valid_dt=?,drive_licence_no=?, drive_licence_date=?,drive_badge_Number=? ,drive_badge_exp_date=?  ,Election_card_number=? ,Emp_Height_cms=? ,Emp_identy_mark=? ,Emp_DoctorName=?,Emp_lwf_number=?,Total_child=? ,Total_child_studying=?,shift_id=?,mode_of_payment=?,autoshift_alwd=?,deleted=0,del_time='1900-01-01',del_by=0,aadhar_no=? " & _
                        " where  employee_id" & vbTab & "=?"
                InitializeCommand(strDbtype)
                Me.AddParameter("@employee_code", OleDbType.Char, 50, Master.Tables("Master_info").Rows(0).Item("employee_code"))
                Me.AddParameter("@employee_fname", OleDbType.Char, 50, Master.Tables("Master_info").Rows(0).Item("employee_fname"))
                Me.AddParameter("@employee_lname", OleDbType.Char, 50, Master.Tables("Master_info").Rows(0).Item("employee_lname"))
                Me.AddParameter("@gender", OleDbType.Char, 10, Master.Tables("Master_info").Rows(0).Item("gender"))
                Me.AddParameter("@comp_id", OleDbType.Integer, 32, Master.Tables("Master_info").Rows(0).Item("comp_id"))
                Me.AddParameter("@branch_id", OleDbType.Integer, 32, Master.Tables("Master_info").Rows(0).Item("branch_id"))
                Me.AddParameter("@department_id", OleDbType.Integer, 32, Master.Tables("Master_info").Rows(0).Item("department_id"))
                Me.AddParameter("@designation_id", OleDbType.Integer, 32, Master.Tables("Master_info").Rows(0).Item("designation_id"))
                Me.AddParameter("@grade_id", OleDbType.Integer, 32, Master.Tables("Master_info").Rows(0).Item("grade_id"))
                Me.AddParameter("@category_id", OleDbType.Integer, 32, Master.Tables("Master_info").Rows(0).Item("category_id"))
                Me.AddParameter("@birth_date", OleDbType.Date, 16, Master.Tables("Master_info").Rows(0).Item("birth_date"))
                Me.AddParameter("@join_date", OleDbType.Date, 16, Master.Tables("Master_info").Rows(0).Item("join_date"))
                Me.AddParameter("@confirm_date", OleDbType.Date, 16, Master.Tables("Master_info").Rows(0).Item("confirm_date"))
                Me.AddParameter("@resig_date", OleDbType.Date, 16, Master.Tables("Master_info").Rows(0).Item("resig_date"))
                Me.AddParameter("@left_date", OleDbType.Date, 16, Master.Tables("Master_info").Rows(0).Item("left_date"))
                Me.AddParameter("@retire_date", OleDbType.Date, 16, Master.Tables("Master_info").Rows(0).Item("retire_date"))
                Me.AddParameter("@birth_Place", OleDbType.Char, 50, Master.Tables("Master_info").Rows(0).Item("birth_Place"))
                Me.AddParameter("@card_no", OleDbType.Char, 50, Master.Tables("Master_info").Rows(0).Item("card_no"))
                Me.AddParameter("@EmployeeRFIDNumber", OleDbType.Char, 100, Master.Tables("Master_info").Rows(0).Item("EmployeeRFIDNumber"))
                Me.AddParameter("@employment_type", OleDbType.Char, 50, Master.Tables("Master_info").Rows(0).Item("employment_type"))
                Me.AddParameter("@EmployeeDevicePassword", OleDbType.Char, 50, Master.Tables("Master_info").Rows(0).Item("EmployeeDevicePassword"))

                Me.AddParameter("@EmployeeDeviceGroup", OleDbType.Char, 100, Master.Tables("Master_info").Rows(0).Item("EmployeeDeviceGroup"))
                Me.AddParameter("@father_fname", OleDbType.Char, 50, Master.Tables("Master_info").Rows(0).Item("father_fname"))
                Me.AddParameter("@father_lname", OleDbType.Char, 50, Master.Tables("Master_info").Rows(0).Item("father_lname"))
                Me.AddParameter("@monther_fname", OleDbType.Char, 50, Master.Tables("Master_info").Rows(0).Item("monther_fname"))

                Me.AddParameter("@monther_lname", OleDbType.Char, 50, Master.Tables("Master_info").Rows(0).Item("monther_lname"))
                Me.AddParameter("@res_address1", OleDbType.Char, 100, Master.Tables("Master_info").Rows(0).Item("res_address1"))
                Me.AddParameter("@res_address2", OleDbType.Char, 100, Master.Tables("Master_info").Rows(0).Item("res_address2"))
                Me.AddParameter("@res_country_id", OleDbType.Integer, 32, Master.Tables("Master_info").Rows(0).Item("res_country_id"))
                Me.AddParameter("@res_state_id", OleDbType.Integer, 32, Master.Tables("Master_info").Rows(0).Item("res_state_id"))
                Me.AddParameter("@res_city_id", OleDbType.Integer, 32, Master.Tables("Master_info").Rows(0).Item("res_city_id"))
                Me.AddParameter("@res_pincode", OleDbType.VarChar, 20, Master.Tables("Master_info").Rows(0).Item("res_pincode"))
                Me.AddParameter("@per_address1", OleDbType.Char, 100, Master.Tables("Master_info").Rows(0).Item("per_address1"))
                Me.AddParameter("@per_address2", OleDbType.Char, 100, Master.Tables("Master_info").Rows(0).Item("per_address2"))
                Me.AddParameter("@per_country_id", OleDbType.Integer, 32, Master.Tables("Master_info").Rows(0).Item("per_country_id"))
                Me.AddParameter("@per_state_id", OleDbType.Integer, 32, Master.Tables("Master_info").Rows(0).Item("per_state_id"))
                Me.AddParameter("@per_city_id", OleDbType.Integer, 32, Master.Tables("Master_info").Rows(0).Item("per_city_id"))
                Me.AddParameter("@per_pincode", OleDbType.VarChar, 20, Master.Tables("Master_info").Rows(0).Item("per_pincode"))
                Me.AddParameter("@res_phone_no", OleDbType.Char, 50, Master.Tables("Master_info").Rows(0).Item("res_phone_no"))
                Me.AddParameter("@res_mobile_no", OleDbType.Char, 50, Master.Tables("Master_info").Rows(0).Item("res_mobile_no"))
                Me.AddParameter("@email", OleDbType.Char, 100, Master.Tables("Master_info").Rows(0).Item("email"))
                Me.AddParameter("@bloodgroup", OleDbType.Integer, 32, Master.Tables("Master_info").Rows(0).Item("bloodgroup"))
                Me.AddParameter("@physical_status", OleDbType.Char, 30, Master.Tables("Master_info").Rows(0).Item("physical_status"))
                Me.AddParameter("@extension_no", OleDbType.Char, 20, Master.Tables("Master_info").Rows(0).Item("extension_no"))
                Me.AddParameter("@login_name", OleDbType.Char, 50, Master.Tables("Master_info").Rows(0).Item("login_name"))
                Me.AddParameter("@login_password", OleDbType.Char, 50, Master.Tables("Master_info").Rows(0).Item("login_password"))
                Me.AddParameter("@holiday_group", OleDbType.Integer, 32, Master.Tables("Master_info").Rows(0).Item("holiday_group"))
                Me.AddParameter("@leave_group", OleDbType.Integer, 32, Master.Tables("Master_info").Rows(0).Item("leave_group"))
                Me.AddParameter("@paygroup_id", OleDbType.Integer, 32, Master.Tables("Master_info").Rows(0).Item("paygroup_id"))
                Me.AddParameter("@shift_groupid", OleDbType.Integer, 32, Master.Tables("Master_info").Rows(0).Item("shift_groupid"))
                Me.AddParameter("@ot_alwd", OleDbType.Char, 3, Master.Tables("Master_info").Rows(0).Item("ot_alwd"))
                Me.AddParameter("@ot_grp_id", OleDbType.Integer, 32, Master.Tables("Master_info").Rows(0).Item("ot_grp_id"))
                Me.AddParameter("@bonus_alwd", OleDbType.Char, 3, Master.Tables("Master_info").Rows(0).Item("bonus_alwd"))
                Me.AddParameter("@bonus_grp_id", OleDbType.Integer, 32, Master.Tables("Master_info").Rows(0).Item("bonus_grp_id"))
                Me.AddParameter("@shift_roasterid", OleDbType.Integer, 32, Master.Tables("Master_info").Rows(0).Item("shift_roasterid"))
                Me.AddParameter("@marital_status", OleDbType.Char, 30, Master.Tables("Master_info").Rows(0).Item("marital_status"))
                Me.AddParameter("@nationality", OleDbType.Integer, 32, Master.Tables("Master_info").Rows(0).Item("nationality"))
                Me.AddParameter("@religion", OleDbType.Integer, 32, Master.Tables("Master_info").Rows(0).Item("religion"))
                Me.AddParameter("@Social_Status", OleDbType.Integer, 32, Master.Tables("Master_info").Rows(0).Item("Social_Status"))
                Me.AddParameter("@machine_no", OleDbType.Char, 50, Master.Tables("Master_info").Rows(0).Item("machine_no"))
                Me.AddParameter("@bank_account", OleDbType.Char, 50, Master.Tables("Master_info").Rows(0).Item("bank_account"))
                Me.AddParameter("@bank_name", OleDbType.Char, 50, Master.Tables("Master_info").Rows(0).Item("bank_name"))
                Me.AddParameter("@bank_branch_name", OleDbType.Char, 100, Master.Tables("Master_info").Rows(0).Item("bank_branch_name"))
                Me.AddParameter("@code_ifsc", OleDbType.Char, 30, Master.Tables("Master_info").Rows(0).Item("code_ifsc"))
                Me.AddParameter("@reason_resign", OleDbType.Char, 100, Master.Tables("Master_info").Rows(0).Item("reason_resign"))
                Me.AddParameter("@pf_alwd", OleDbType.Char, 3, Master.Tables("Master_info").Rows(0).Item("pf_alwd"))
                Me.AddParameter("@pf_no", OleDbType.Char, 30, Master.Tables("Master_info").Rows(0).Item("pf_no"))
                Me.AddParameter("@esi_alwd", OleDbType.Char, 3, Master.Tables("Master_info").Rows(0).Item("esi_alwd"))
                Me.AddParameter("@esi_no", OleDbType.Char, 30, Master.Tables("Master_info").Rows(0).Item("esi_no"))
                Me.AddParameter("@Marriage_Date", OleDbType.Date, 16, Master.Tables("Master_info").Rows(0).Item("Marriage_Date"))
                Me.AddParameter("@Emergency_No", OleDbType.Char, 50, Master.Tables("Master_info").Rows(0).Item("Emergency_No"))
                Me.AddParameter("@spouse_fname", OleDbType.Char, 50, Master.Tables("Master_info").Rows(0).Item("spouse_fname"))
                Me.AddParameter("@spouse_Lname", OleDbType.Char, 50, Master.Tables("Master_info").Rows(0).Item("spouse_Lname"))
                Me.AddParameter("@passport_no", OleDbType.Char, 30, Master.Tables("Master_info").Rows(0).Item("passport_no"))
                Me.AddParameter("@passport_valid_dt", OleDbType.Date, 16, Master.Tables("Master_info").Rows(0).Item("passport_valid_dt"))
                Me.AddParameter("@drive_licence_no", OleDbType.Char, 50, Master.Tables("Master_info").Rows(0).Item("drive_licence_no"))
                Me.AddParameter("@drive_licence_date", OleDbType.Date, 16, Master.Tables("Master_info").Rows(0).Item("drive_licence_date"))
                Me.AddParameter("@drive_badge_Number", OleDbType.Char, 50, Master.Tables("Master_info").Rows(0).Item("drive_badge_Number"))
                Me.AddParameter("@drive_badge_exp_date", OleDbType.Date, 16, Master.Tables("Master_info").Rows(0).Item("drive_badge_exp_date"))
                Me.AddParameter("@Election_card_number", OleDbType.Char, 50, Master.Tables("Master_info").Rows(0).Item("Election_card_number"))
                Me.AddParameter("@Emp_Height_cms", OleDbType.Decimal, 12, Master.Tables("Master_info").Rows(0).Item("Emp_Height_cms"))
                Me.AddParameter("@Emp_identy_mark", OleDbType.Char, 50, Master.Tables("Master_info").Rows(0).Item("Emp_identy_mark"))
                Me.AddParameter("@Emp_DoctorName", OleDbType.Char, 50, Master.Tables("Master_info").Rows(0).Item("Emp_DoctorName"))
                Me.AddParameter("@Emp_lwf_number", OleDbType.Char, 30, Master.Tables("Master_info").Rows(0).Item("Emp_lwf_number"))
                Me.AddParameter("@Total_child", OleDbType.Integer, 32, Master.Tables("Master_info").Rows(0).Item("Total_child"))
                Me.AddParameter("@Total_child_studying", OleDbType.Integer, 32, Master.Tables("Master_info").Rows(0).Item("Total_child_studying"))
                Me.AddParameter("@shift_id", OleDbType.Integer, 32, Master.Tables("Master_info").Rows(0).Item("shift_id"))
                Me.AddParameter("@mode_of_payment", OleDbType.Char, 20, Master.Tables("Master_info").Rows(0).Item("mode_of_payment"))
                Me.AddParameter("@autoshift_alwd", OleDbType.Char, 3, Master.Tables("Master_info").Rows(0).Item("autoshift_alwd"))
                Me.AddParameter("@aadhar_no", OleDbType.Char, 100, Master.Tables("Master_info").Rows(0).Item("aadhar_no"))
                Me.AddParameter("@employee_id", OleDbType.Integer, 32, Master.Tables("Master_info").Rows(0).Item("employee_id"))
                arrQuery.Add(AccessCommand) : AccessCommand = Nothing
                SQL = "Update tran_deviceattrec set Card_Number=? where Emp_id=?"
                InitializeCommand(strDbtype)
                Me.AddParameter("@Card_Number", OleDbType.Char, 50, Master.Tables("Master_info").Rows(0).Item("card_no"))
                Me.AddParameter("@Emp_id", OleDbType.Integer, 32, Master.Tables("Master_info").Rows(0).Item("employee_id"))
                arrQuery.Add(AccessCommand) : AccessCommand = Nothing
                SQL = "Update Mst_DeviceAttRec set Card_Number=? where Emp_id=?"
                InitializeCommand(strDbtype)
                Me.AddParameter("@Card_Number", OleDbType.Char, 50, Master.Tables("Master_info").Rows(0).Item("card_no"))
                Me.AddParameter("@Emp_id", OleDbType.Integer, 32, Master.Tables("Master_info").Rows(0).Item("employee_id"))
                arrQuery.Add(AccessCommand) : AccessCommand = Nothing

                SQL = "update finalday_attendance set Card_Number=? where Emp_id=?"
                InitializeCommand(strDbtype)
                Me.AddParameter("@Card_Number", OleDbType.Char, 50, Master.Tables("Master_info").Rows(0).Item("card_no"))
                Me.AddParameter("@Emp_id", OleDbType.Integer, 32, Master.Tables("Master_info").Rows(0).Item("employee_id"))
                arrQuery.Add(AccessCommand)

            ElseIf Me.strMasterTag.ToUpper = "DEPARTMENT" Or Me.strMasterTag.ToUpper = "DESIGNATION" Or Me.strMasterTag.ToUpper = "GRADE" Or Me.strMasterTag.ToUpper = "QUALIFICATION" Or Me.strMasterTag.ToUpper = "BLOODGROUP" Or Me.strMasterTag.ToUpper = "RELIGION" Or Me.strMasterTag.ToUpper = "NATIONALITY" Or Me.strMasterTag.ToUpper = "SOCIALSTATUS" Or Me.strMasterTag.ToUpper = "LEAVETYPE" Or Me.strMasterTag.ToUpper = "LEAVE_APPROVAL" Or Me.strMasterTag.ToUpper = "ROLE" Then

                SQL = "Update emp_common_master Set name=?,remarks=?, disp_name=? where id=?"
                InitializeCommand(strDbtype)
                Me.AddParameter("@name", OleDbType.Char, 100, Master.Tables("Master_info").Rows(0).Item("name"))
                Me.AddParameter("@remarks", OleDbType.Char, 200, Master.Tables("Master_info").Rows(0).Item("remarks"))
                Me.AddParameter("@disp_name", OleDbType.Char, 100, Master.Tables("Master_info").Rows(0).Item("disp_name"))
                Me.AddParameter("@id", OleDbType.Integer, 32, Master.Tables("Master_info").Rows(0).Item("id"))


            ElseIf Me.strMasterTag.ToUpper = "BRANCH" Then

                SQL = "update branch_master set name=?,addressL1=?,addressL2=?,country_id=?,state_id=?,city_id=?,pin_code=?,branch_phoneno=?,branch_mobileno=?,branch_email=?, remarks=?,auto_series=?,prefix=?,suffix=?,start_no=?,numeric_width=?,pad_char=?  where id=? "
                InitializeCommand(strDbtype)
                Me.AddParameter("@name", OleDbType.Char, 100, Master.Tables("Master_info").Rows(0).Item("name"))
                Me.AddParameter("@addressL1", OleDbType.Char, 100, Master.Tables("Master_info").Rows(0).Item("addressL1"))
                Me.AddParameter("@addressL2", OleDbType.Char, 100, Master.Tables("Master_info").Rows(0).Item("addressL2"))
                Me.AddParameter("@country_id", OleDbType.Integer, 32, Master.Tables("Master_info").Rows(0).Item("country_id"))
                Me.AddParameter("@state_id", OleDbType.Integer, 32, Master.Tables("Master_info").Rows(0).Item("state_id"))
                Me.AddParameter("@city_id", OleDbType.Integer, 32, Master.Tables("Master_info").Rows(0).Item("city_id"))
                Me.AddParameter("@pin_code", OleDbType.Char, 20, Master.Tables("Master_info").Rows(0).Item("pin_code"))
                Me.AddParameter("@branch_phoneno", OleDbType.Char, 50, Master.Tables("Master_info").Rows(0).Item("branch_phoneno"))
                Me.AddParameter("@branch_mobileno", OleDbType.Char, 50, Master.Tables("Master_info").Rows(0).Item("branch_mobileno"))
                Me.AddParameter("@branch_email", OleDbType.Char, 100, Master.Tables("Master_info").Rows(0).Item("branch_email"))
                Me.AddParameter("@remarks", OleDbType.Char, 200, Master.Tables("Master_info").Rows(0).Item("remarks"))
                Me.AddParameter("@auto_series", OleDbType.Char, 3, Master.Tables("Master_info").Rows(0).Item("auto_series"))
                Me.AddParameter("@prefix", OleDbType.Char, 10, Master.Tables("Master_info").Rows(0).Item("prefix"))
                Me.AddParameter("@suffix", OleDbType.Char, 10, Master.Tables("Master_info").Rows(0).Item("suffix"))
                Me.AddParameter("@start_no", OleDbType.Integer, 32, Master.Tables("Master_info").Rows(0).Item("start_no"))
                Me.AddParameter("@numeric_width", OleDbType.Integer, 16, Master.Tables("Master_info").Rows(0).Item("numeric_width"))
                Me.AddParameter("@pad_char", OleDbType.Char, 1, Master.Tables("Master_info").Rows(0).Item("pad_char"))

                Me.AddParameter("@id", OleDbType.Integer, 32, Master.Tables("Master_info").Rows(0).Item("id"))


            ElseIf Me.strMasterTag.ToUpper = "COUNTRY" Or Me.strMasterTag.ToUpper = "STATE" Or Me.strMasterTag.ToUpper = "CITY" Then

                SQL = "update country_state_city set name=@name,parent_id=?,tag_type=?,remarks=?,pin_code=?,std_code=?  where id=?"
                InitializeCommand(strDbtype)
                Me.AddParameter("@name", OleDbType.Char, 100, Master.Tables("Master_info").Rows(0).Item("name"))
                Me.AddParameter("@parent_id", OleDbType.Integer, 32, Master.Tables("Master_info").Rows(0).Item("parent_id"))
                Me.AddParameter("@tag_type", OleDbType.Char, 20, Master.Tables("Master_info").Rows(0).Item("tag_type"))
                Me.AddParameter("@remarks", OleDbType.Char, 200, Master.Tables("Master_info").Rows(0).Item("remarks"))
                Me.AddParameter("@pin_code", OleDbType.Char, 20, Master.Tables("Master_info").Rows(0).Item("pin_code"))
                Me.AddParameter("@std_code", OleDbType.Char, 20, Master.Tables("Master_info").Rows(0).Item("std_code"))
                Me.AddParameter("@id", OleDbType.Integer, 32, Master.Tables("Master_info").Rows(0).Item("id"))


            ElseIf Me.strMasterTag.ToUpper = "SHIFTMASTER" Then

                SQL = "update shift_master set name=?,disp_name=?,shift_start=?,shift_end=?,shift_minute=?,expected_minute=?,totalbreak_no=?,apply_month=?,shift_status=? " & _
                      ",    halfday_end=?,halfday_minwork=?,grace_before=?,grace_after=? where id=?"

                InitializeCommand(strDbtype)
                Me.AddParameter("@name", OleDbType.Char, 50, Master.Tables("Master_info").Rows(0).Item("name"))
                Me.AddParameter("@disp_name", OleDbType.Char, 20, Master.Tables("Master_info").Rows(0).Item("disp_name"))
                Me.AddParameter("@shift_start", OleDbType.Date, 16, Master.Tables("Master_info").Rows(0).Item("shift_start"))
                Me.AddParameter("@shift_end", OleDbType.Date, 16, Master.Tables("Master_info").Rows(0).Item("shift_end"))
                Me.AddParameter("@shift_minute", OleDbType.Integer, 32, Master.Tables("Master_info").Rows(0).Item("shift_minute"))
                Me.AddParameter("@expected_minute", OleDbType.Integer, 32, Master.Tables("Master_info").Rows(0).Item("expected_minute"))
                Me.AddParameter("@totalbreak_no", OleDbType.Integer, 32, Master.Tables("Master_info").Rows(0).Item("totalbreak_no"))
                Me.AddParameter("@apply_month", OleDbType.Date, 16, Master.Tables("Master_info").Rows(0).Item("apply_month"))
                Me.AddParameter("@shift_status", OleDbType.Char, 1, Master.Tables("Master_info").Rows(0).Item("shift_status"))
                Me.AddParameter("@halfday_end", OleDbType.Date, 16, Master.Tables("Master_info").Rows(0).Item("halfday_end"))
                Me.AddParameter("@halfday_minwork", OleDbType.Integer, 32, Master.Tables("Master_info").Rows(0).Item("halfday_minwork"))
                Me.AddParameter("@grace_before", OleDbType.Integer, 32, Master.Tables("Master_info").Rows(0).Item("grace_before"))
                Me.AddParameter("@grace_after", OleDbType.Integer, 32, Master.Tables("Master_info").Rows(0).Item("grace_after"))
                Me.AddParameter("@id", OleDbType.Integer, 32, Master.Tables("Master_info").Rows(0).Item("id"))

            ElseIf Me.strMasterTag.ToUpper = "SHIFTBREAK" Then

            ElseIf Me.strMasterTag.ToUpper = "SHIFTGROUP" Then

                SQL = "Update emp_common_master Set name=@name,disp_name=? where id=?"
                InitializeCommand(strDbtype)
                Me.AddParameter("@name", OleDbType.Char, 100, Master.Tables("Master_info").Rows(0).Item("name"))
                Me.AddParameter("@disp_name", OleDbType.Char, 20, Master.Tables("Master_info").Rows(0).Item("disp_name"))
                Me.AddParameter("@id", OleDbType.Integer, 32, Master.Tables("Master_info").Rows(0).Item("id"))


            ElseIf Me.strMasterTag.ToUpper = "EMP_Q" Then

                SQL = "update qualification set class_id=?,college_name=?,marks_obtained=?,grade_obtained=?,passing_year=? where sno=? "
                InitializeCommand(strDbtype)
                Me.AddParameter("@class_id", OleDbType.Integer, 32, Master.Tables("Master_info").Rows(0).Item("class_id"))
                Me.AddParameter("@college_name", OleDbType.Char, 100, Master.Tables("Master_info").Rows(0).Item("college_name"))
                Me.AddParameter("@marks_obtained", OleDbType.Integer, 32, Master.Tables("Master_info").Rows(0).Item("marks_obtained"))
                Me.AddParameter("@grade_obtained", OleDbType.Char, 10, Master.Tables("Master_info").Rows(0).Item("grade_obtained"))
                Me.AddParameter("@passing_year", OleDbType.Char, 20, Master.Tables("Master_info").Rows(0).Item("passing_year"))
                Me.AddParameter("@sno", OleDbType.Integer, 32, Master.Tables("Master_info").Rows(0).Item("sno"))

            ElseIf Me.strMasterTag.ToUpper = "EMP_E" Then

                SQL = "update experience set previous_company=?, designation=?, total_exp=?, annual_salary=?, reason_resign=? where sno=? "
                InitializeCommand(strDbtype)
                Me.AddParameter("@previous_company", OleDbType.Char, 100, Master.Tables("Master_info").Rows(0).Item("previous_company"))
                Me.AddParameter("@designation", OleDbType.Char, 100, Master.Tables("Master_info").Rows(0).Item("designation"))
                Me.AddParameter("@total_exp", OleDbType.Decimal, 5, Master.Tables("Master_info").Rows(0).Item("total_exp"))
                Me.AddParameter("@annual_salary", OleDbType.Integer, 32, Master.Tables("Master_info").Rows(0).Item("annual_salary"))
                Me.AddParameter("@reason_resign", OleDbType.Char, 100, Master.Tables("Master_info").Rows(0).Item("reason_resign"))
                Me.AddParameter("@sno", OleDbType.Integer, 32, Master.Tables("Master_info").Rows(0).Item("sno"))

            ElseIf Me.strMasterTag.ToUpper = "ROSTERMASTER" Then

                SQL = "update  roster_master set name=?,category_id=?,shift_grp_id=?,pattern_type=?,start_date=?,end_date=?,on_days=?,days_status=?  where id=?"
                InitializeCommand(strDbtype)
                Me.AddParameter("@name", OleDbType.Char, 50, Master.Tables("Master_info").Rows(0).Item("name"))
                Me.AddParameter("@category_id", OleDbType.Integer, 32, Master.Tables("Master_info").Rows(0).Item("category_id"))
                Me.AddParameter("@shift_grp_id", OleDbType.Integer, 32, Master.Tables("Master_info").Rows(0).Item("shift_grp_id"))
                Me.AddParameter("@pattern_type", OleDbType.Char, 40, Master.Tables("Master_info").Rows(0).Item("pattern_type"))
                Me.AddParameter("@start_date", OleDbType.Date, 16, Master.Tables("Master_info").Rows(0).Item("start_date"))
                Me.AddParameter("@end_date", OleDbType.Date, 16, Master.Tables("Master_info").Rows(0).Item("end_date"))
                Me.AddParameter("@on_days", OleDbType.Char, 20, Master.Tables("Master_info").Rows(0).Item("on_days"))
                Me.AddParameter("@days_status", OleDbType.Char, 100, Master.Tables("Master_info").Rows(0).Item("days_status"))
                Me.AddParameter("@id", OleDbType.Integer, 32, Master.Tables("Master_info").Rows(0).Item("id"))

            ElseIf Me.strMasterTag.ToUpper = "ROSTERDETAILS" Then


            ElseIf Me.strMasterTag.ToUpper = "HOLIDAYMST" Then

                SQL = "update holiday_master set name=?,holiday_date=?,category=?,remarks=? where id=?"
                InitializeCommand(strDbtype)
                Me.AddParameter("@name", OleDbType.Char, 50, Master.Tables("Master_info").Rows(0).Item("name"))
                Me.AddParameter("@date", OleDbType.Date, 16, Master.Tables("Master_info").Rows(0).Item("date"))
                Me.AddParameter("@category", OleDbType.Char, 30, Master.Tables("Master_info").Rows(0).Item("category"))
                Me.AddParameter("@remarks", OleDbType.Char, 200, Master.Tables("Master_info").Rows(0).Item("remarks"))
                Me.AddParameter("@id", OleDbType.Integer, 32, Master.Tables("Master_info").Rows(0).Item("id"))

            ElseIf Me.strMasterTag.ToUpper = "COMPMST" Then

                SQL = "update company_Detail set code=?,company_nm=?,addressL1=?,addressL2=?,country_nm=?,state_nm=?,city_nm=?,pin_code=?,phone_no=?,email_id=?,website=?,tin_no=?,pan_no=?,comp_tag=?,user_id=? where id=?"

                InitializeCommand(strDbtype)
                Me.AddParameter("@code", OleDbType.Char, 15, Master.Tables("Master_info").Rows(0).Item("code"))
                Me.AddParameter("@company_nm", OleDbType.Char, 50, Master.Tables("Master_info").Rows(0).Item("company_nm"))
                Me.AddParameter("@addressL1", OleDbType.Char, 100, Master.Tables("Master_info").Rows(0).Item("addressL1"))
                Me.AddParameter("@addressL2", OleDbType.Char, 100, Master.Tables("Master_info").Rows(0).Item("addressL2"))
                Me.AddParameter("@country_nm", OleDbType.Char, 100, Master.Tables("Master_info").Rows(0).Item("country_nm"))
                Me.AddParameter("@state_nm", OleDbType.Char, 50, Master.Tables("Master_info").Rows(0).Item("state_nm"))
                Me.AddParameter("@city_nm", OleDbType.Char, 50, Master.Tables("Master_info").Rows(0).Item("city_nm"))
                Me.AddParameter("@pin_code", OleDbType.Char, 20, Master.Tables("Master_info").Rows(0).Item("pin_code"))
                Me.AddParameter("@phone_no", OleDbType.Char, 50, Master.Tables("Master_info").Rows(0).Item("phone_no"))
                Me.AddParameter("@email_id", OleDbType.Char, 100, Master.Tables("Master_info").Rows(0).Item("email_id"))
                Me.AddParameter("@website", OleDbType.Char, 100, Master.Tables("Master_info").Rows(0).Item("website"))
                Me.AddParameter("@tin_no", OleDbType.Char, 50, Master.Tables("Master_info").Rows(0).Item("tin_no"))
                Me.AddParameter("@pan_no", OleDbType.Char, 50, Master.Tables("Master_info").Rows(0).Item("pan_no"))
                Me.AddParameter("@comp_tag", OleDbType.Char, 3, Master.Tables("Master_info").Rows(0).Item("comp_tag"))
                Me.AddParameter("@user_id", OleDbType.Integer, 32, Master.Tables("Master_info").Rows(0).Item("user_id"))
                Me.AddParameter("@id", OleDbType.Integer, 32, Master.Tables("Master_info").Rows(0).Item("id"))

            ElseIf Me.strMasterTag.ToUpper = "LEAVE_ENTRY" Then

                InitializeCommandArray()

                SQL = "update emp_leave_entry set employee_id=?,leave_group=?,leave_id=?,leave_from=?,leave_till=?,leave_status=?,taken=?,is_approved=?, " & _
                      "approval_id=?,reason=?,remarks=?,start_time=?,end_time=? where id=?"

                InitializeCommand(strDbtype)
                'update_emp_leave_entry_fields
                Me.AddParameter("@employee_id", OleDbType.Integer, 32, Master.Tables("Master_info").Rows(0).Item("employee_id"))
                Me.AddParameter("@leave_group", OleDbType.Integer, 32, Master.Tables("Master_info").Rows(0).Item("leave_group"))
                Me.AddParameter("@leave_id", OleDbType.Integer, 32, Master.Tables("Master_info").Rows(0).Item("leave_id"))
                Me.AddParameter("@leave_from", OleDbType.Date, 16, Master.Tables("Master_info").Rows(0).Item("leave_from"))
                Me.AddParameter("@leave_till", OleDbType.Date, 16, Master.Tables("Master_info").Rows(0).Item("leave_till"))
                Me.AddParameter("@leave_status", OleDbType.Char, 20, Master.Tables("Master_info").Rows(0).Item("leave_status"))
                Me.AddParameter("@taken", OleDbType.Decimal, 10, Master.Tables("Master_info").Rows(0).Item("taken"))
                Me.AddParameter("@is_approved", OleDbType.Char, 3, Master.Tables("Master_info").Rows(0).Item("is_approved"))
                Me.AddParameter("@approval_id", OleDbType.Integer, 32, Master.Tables("Master_info").Rows(0).Item("approval_id"))
                Me.AddParameter("@reason", OleDbType.Char, 100, Master.Tables("Master_info").Rows(0).Item("reason"))
                Me.AddParameter("@remarks", OleDbType.Char, 100, Master.Tables("Master_info").Rows(0).Item("remarks"))
                Me.AddParameter("@start_time", OleDbType.Date, 16, Master.Tables("Master_info").Rows(0).Item("start_time"))
                Me.AddParameter("@end_time", OleDbType.Date, 16, Master.Tables("Master_info").Rows(0).Item("end_time"))
                Me.AddParameter("@id", OleDbType.Integer, 32, Master.Tables("Master_info").Rows(0).Item("id"))
                arrQuery.Add(Me.AccessCommand)
                AccessCommand = Nothing
                SQL = "update emp_leave set balance=((balance + ?) - ?) where employee_id=? and leave_id=? and for_year<=? and dateadd('yyyy',1,for_year)>?"
                InitializeCommand(strDbtype)

                Me.AddParameter("@pre_taken", OleDbType.Decimal, 10, Master.Tables("Master_info").Rows(0).Item("pre_taken"))
                Me.AddParameter("@taken", OleDbType.Decimal, 10, Master.Tables("Master_info").Rows(0).Item("taken"))
                Me.AddParameter("@employee_id", OleDbType.Integer, 32, Master.Tables("Master_info").Rows(0).Item("employee_id"))
                Me.AddParameter("@leave_id", OleDbType.Integer, 32, Master.Tables("Master_info").Rows(0).Item("leave_id"))
                Me.AddParameter("@leave_from", OleDbType.Date, 16, Master.Tables("Master_info").Rows(0).Item("leave_from"))
                Me.AddParameter("@leave_from2", OleDbType.Date, 16, Master.Tables("Master_info").Rows(0).Item("leave_from"))
                arrQuery.Add(Me.AccessCommand)

            ElseIf Me.strMasterTag.ToUpper = "UPDATE_EMP_LEAVE" Then

                SQL = "update emp_leave set balance=(balance + @pre_taken) where employee_id=? and leave_id=?"

                InitializeCommand(strDbtype)

                Me.AddParameter("@pre_taken", OleDbType.Decimal, 10, Master.Tables("Master_info").Rows(0).Item("pre_taken"))
                Me.AddParameter("@employee_id", OleDbType.Integer, 32, Master.Tables("Master_info").Rows(0).Item("employee_id"))
                Me.AddParameter("@leave_id", OleDbType.Integer, 32, Master.Tables("Master_info").Rows(0).Item("leave_id"))
            ElseIf Me.strMasterTag.ToUpper = "SHIFT_SCHEDULE_UPDATE" Then

                SQL = "update emp_shift_schedule set curr_shift_id=? where cdate(month_date) between cdate(@dt_start) and cdate(@dt_end) and roster_id=? and employee_id=?"
                InitializeCommand(strDbtype)

                Me.AddParameter("@intShiftId", OleDbType.Integer, 32, Master.Tables("Master_info").Rows(0).Item("intShiftId"))
                Me.AddParameter("@dt_start", OleDbType.Date, 16, Master.Tables("Master_info").Rows(0).Item("dt_start"))
                Me.AddParameter("@dt_end", OleDbType.Date, 16, Master.Tables("Master_info").Rows(0).Item("dt_end"))
                Me.AddParameter("@roster_id", OleDbType.Integer, 32, Master.Tables("Master_info").Rows(0).Item("roster_id"))
                Me.AddParameter("@employee_id", OleDbType.Integer, 32, Master.Tables("Master_info").Rows(0).Item("employee_id"))

            ElseIf Me.strMasterTag.ToUpper = "TEMPLATE_MST" Then

                SQL = "UPDATE template_master set name=?,from_date=?,to_date=?,template_details=?,remarks=? where id=?"
                InitializeCommand(strDbtype)

                Me.AddParameter("@name", OleDbType.Char, 50, Master.Tables("Master_info").Rows(0).Item("name"))
                Me.AddParameter("@from_date", OleDbType.Date, 16, Master.Tables("Master_info").Rows(0).Item("from_date"))
                Me.AddParameter("@to_date", OleDbType.Date, 16, Master.Tables("Master_info").Rows(0).Item("to_date"))
                Me.AddParameter("@template_details", OleDbType.Char, 1000, Master.Tables("Master_info").Rows(0).Item("template_details"))
                Me.AddParameter("@remarks", OleDbType.Char, 200, Master.Tables("Master_info").Rows(0).Item("remarks"))
                Me.AddParameter("@id", OleDbType.Integer, 32, Master.Tables("Master_info").Rows(0).Item("id"))

            ElseIf Me.strMasterTag.ToUpper = "EMAILCONFIQ" Then

                SQL = "UPDATE EmailSetup set [sender]=?,[mformat]=?,[host]=?,[username]=?,[password]=?,[fromAdress]=?,[smtp_server]=?,[smtp_port]=?,[is_default]=? where id=?"
                InitializeCommand(strDbtype)
                With Master.Tables("Master_info").Rows(0)
                    Me.AddParameter("@sender", OleDbType.Char, 40, .Item("sender").ToString)
                    Me.AddParameter("@mformat", OleDbType.Char, 2, .Item("mformat").ToString)
                    Me.AddParameter("@host", OleDbType.Char, 100, .Item("host").ToString)
                    Me.AddParameter("@username", OleDbType.Char, 100, .Item("username").ToString)
                    Me.AddParameter("@password", OleDbType.Char, 100, .Item("password").ToString)
                    Me.AddParameter("@fromAdress", OleDbType.Char, 125, .Item("fromAdress").ToString)
                    Me.AddParameter("@smtp_server", OleDbType.Char, 200, .Item("smtp_server").ToString)
                    Me.AddParameter("@smtp_port", OleDbType.Integer, 32, .Item("smtp_port").ToString)
                    Me.AddParameter("@is_default", OleDbType.Char, 125, .Item("is_default").ToString)
                    Me.AddParameter("@id", OleDbType.Integer, 32, .Item("id"))
                End With

            ElseIf Me.strMasterTag.ToUpper = "APP_RULES" Then
                SQL = "update App_Config set  disp_pos=?, applied=?, name=?, value_data=? where id=?"

                InitializeCommand(strDbtype)

                Me.AddParameter("@disp_pos", OleDbType.Integer, 32, Master.Tables("Master_info").Rows(0).Item("disp_pos"))
                Me.AddParameter("@applied", OleDbType.Integer, 32, Master.Tables("Master_info").Rows(0).Item("applied"))
                Me.AddParameter("@name", OleDbType.Char, 300, Master.Tables("Master_info").Rows(0).Item("name"))
                Me.AddParameter("@value", OleDbType.Char, 300, Master.Tables("Master_info").Rows(0).Item("value"))
                Me.AddParameter("@id", OleDbType.Integer, 32, Master.Tables("Master_info").Rows(0).Item("id"))

            ElseIf Me.strMasterTag.ToUpper = "TEMPLATE" Then

                SQL = "UPDATE tbl_TemplateConfig set name=?,short_name=?,Process_name=?,Template_tag=?,Process_tag=?,mailheader=?,remarks=? where id=?"
                InitializeCommand(strDbtype)
                With Master.Tables("Master_info").Rows(0)
                    Me.AddParameter("@name", OleDbType.Char, 40, .Item("name"))
                    Me.AddParameter("@short_name", OleDbType.Char, 40, .Item("short_name"))
                    Me.AddParameter("@Process_name", OleDbType.Char, 40, .Item("Process_name"))
                    Me.AddParameter("@Template_tag", OleDbType.Char, 40, .Item("Template_tag"))
                    Me.AddParameter("@Process_tag", OleDbType.Char, 40, .Item("Process_tag"))
                    Me.AddParameter("@mailheader", OleDbType.Char, 1000, .Item("mailheader"))
                    Me.AddParameter("@remarks", OleDbType.Char, 200, .Item("remarks"))
                    Me.AddParameter("@id", OleDbType.Integer, 32, .Item("id"))
                End With

            ElseIf Me.strMasterTag.ToUpper = "SMSCONFIQ" Then

                SQL = "update tbl_SmsSetup set name=?,short_name=?,process_name=?,Template_tag=?,Process_tag=?,Authentication_tag=?,sms_body=?,remarks=? where id=?"
                InitializeCommand(strDbtype)
                With Master.Tables("Master_info").Rows(0)
                    Me.AddParameter("@name", OleDbType.Char, 50, .Item("name"))
                    Me.AddParameter("@short_name", OleDbType.Char, 30, .Item("short_name"))
                    Me.AddParameter("@Process_name", OleDbType.Char, 40, .Item("Process_name"))
                    Me.AddParameter("@Template_tag", OleDbType.Char, 40, .Item("Template_tag"))
                    Me.AddParameter("@Process_tag", OleDbType.Char, 40, .Item("Process_tag"))
                    Me.AddParameter("@Authentication_tag", OleDbType.Char, 40, .Item("Authentication_tag"))
                    Me.AddParameter("@sms_body", OleDbType.Char, 160, .Item("sms_body"))
                    Me.AddParameter("@remarks", OleDbType.Char, 200, .Item("remarks"))
                    Me.AddParameter("@id", OleDbType.Integer, 32, .Item("id"))
                End With

            ElseIf Me.strMasterTag.ToUpper = "SMSAPI" Then
                SQL = "update tbl_sms_api set name=?,short_name=?,api=?,message=?,remarks=? where id=?"
                InitializeCommand(strDbtype)
                With Master.Tables("Master_info").Rows(0)
                    Me.AddParameter("@name", OleDbType.Char, 50, .Item("name"))
                    Me.AddParameter("@short_name", OleDbType.Char, 30, .Item("short_name"))
                    Me.AddParameter("@api", OleDbType.Char, 500, .Item("api"))
                    Me.AddParameter("@message", OleDbType.Char, 500, .Item("message"))
                    Me.AddParameter("@remarks", OleDbType.Char, 200, .Item("remarks"))
                    Me.AddParameter("@id", OleDbType.Integer, 32, .Item("id"))
                End With
            ElseIf Me.strMasterTag.ToUpper = "REPORTTEMPLATE" Then

                SQL = "update tbl_ReportTemplate set Name=?, SortName=?,Report_type=?,Remarks=?, Header=?,Subheader=? where template_id= ?"
                InitializeCommand(strDbtype)
                With Master.Tables("Master_info").Rows(0)
                    Me.AddParameter("@Name", OleDbType.Char, 100, .Item("Name"))
                    Me.AddParameter("@SortName", OleDbType.Char, 50, .Item("SortName"))
                    Me.AddParameter("@Report_type", OleDbType.Char, 50, .Item("Report_type"))
                    Me.AddParameter("@Remarks", OleDbType.Char, 200, .Item("Remarks"))
                    Me.AddParameter("@Header", OleDbType.Char, 100, .Item("Header"))
                    Me.AddParameter("@Subheader", OleDbType.Char, 200, .Item("Subheader"))
                    Me.AddParameter("@template_id", OleDbType.Integer, 32, .Item("template_id"))

                End With


            End If

        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Sub
#End Region

End Class
