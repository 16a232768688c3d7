-- The program's tables. Column names and order follow the program's SQL, its typed DataSets
-- and the Access tables of ModMain.2.vb (bulk copies map columns by position).
-- Run the scripts of this folder in name order; GO lines separate the batches.

CREATE TABLE release_info (rel_id int NOT NULL PRIMARY KEY, rel_version nvarchar(100), rel_date datetime, remarks nvarchar(100))
GO
CREATE TABLE company_detail (id int NOT NULL PRIMARY KEY, code nvarchar(15) NOT NULL, company_nm nvarchar(100), addressL1 nvarchar(100), addressL2 nvarchar(100),
    country_nm nvarchar(100), state_nm nvarchar(50), city_nm nvarchar(50), pin_code nvarchar(20), phone_no nvarchar(50), email_id nvarchar(100), website nvarchar(100),
    company_logo varbinary(max), tin_no nvarchar(50), pan_no nvarchar(50), comp_tag nvarchar(3), user_id int)
GO
CREATE TABLE school_master (id int NOT NULL PRIMARY KEY, code nvarchar(100), school_nm nvarchar(100), addressL1 nvarchar(100), addressL2 nvarchar(100),
    country_id int, state_id int, city_id int, pin_code nvarchar(100), phone_no nvarchar(100), email_id nvarchar(100), website nvarchar(100),
    school_tag nvarchar(100), establish_date datetime, principle_nm nvarchar(100), board_nm nvarchar(100), reg_no nvarchar(100), afl_validity datetime,
    school_category nvarchar(100), title nvarchar(100), School_Logo varbinary(max), viewtype nvarchar(100), user_id int, Latitude nvarchar(50), Longitude nvarchar(50))
GO
CREATE TABLE login_info (id int NOT NULL PRIMARY KEY, login_name nvarchar(50) NOT NULL, user_password nvarchar(200) NOT NULL, login_type nvarchar(50), permission_id int,
    mobile_no nvarchar(100), user_emailid nvarchar(150), emp_id int, address nvarchar(max), remarks nvarchar(max), is_active int, tag_type nvarchar(20))
GO
CREATE TABLE country_state_city (id int NOT NULL PRIMARY KEY, name nvarchar(100) NOT NULL, parent_id int NOT NULL, tag_type nvarchar(20) NOT NULL,
    pin_code nvarchar(20), std_code nvarchar(20), remarks nvarchar(200))
GO
CREATE TABLE emp_common_master (id int NOT NULL PRIMARY KEY, name nvarchar(100) NOT NULL, tag_type nvarchar(20) NOT NULL, disp_name nvarchar(100),
    ot_apply int, comp_leave int, remarks nvarchar(200), without_pay nvarchar(3), is_maternity nvarchar(3))
GO
CREATE TABLE branch_master (id int NOT NULL PRIMARY KEY, name nvarchar(100) NOT NULL, addressL1 nvarchar(100), addressL2 nvarchar(100), country_id int, state_id int,
    city_id int, pin_code nvarchar(20), branch_phoneno nvarchar(50), branch_mobileno nvarchar(50), branch_email nvarchar(100), remarks nvarchar(200),
    auto_series nvarchar(3), prefix nvarchar(10), suffix nvarchar(10), start_no int, numeric_width int, pad_char nvarchar(1))
GO
CREATE TABLE category_rules (id int NOT NULL PRIMARY KEY, disp_pos int NOT NULL, applied int NOT NULL, name nvarchar(200) NOT NULL, time_value int, deduct_value nvarchar(30))
GO
CREATE TABLE category_master (sno int IDENTITY(1,1) NOT NULL PRIMARY KEY, id int NOT NULL, name nvarchar(50) NOT NULL, applicable_date datetime NOT NULL,
    rule_id int NOT NULL, disp_pos int NOT NULL, applied int NOT NULL, rule_name nvarchar(200) NOT NULL, time_value int, deduct_value nvarchar(30),
    remarks nvarchar(200), first_weekly_off nvarchar(30), second_weekly_off nvarchar(30), att_start_date datetime)
GO
CREATE TABLE category_master_tra (sno int IDENTITY(1,1) NOT NULL PRIMARY KEY, id int NOT NULL, name nvarchar(50), applicable_date datetime NOT NULL,
    rule_id int NOT NULL, disp_pos int NOT NULL, applied int NOT NULL, rule_name nvarchar(200) NOT NULL, time_value int, deduct_value nvarchar(30),
    remarks nvarchar(200), first_weekly_off nvarchar(30), second_weekly_off nvarchar(30), att_start_date datetime)
GO
CREATE TABLE employees (employee_id int NOT NULL PRIMARY KEY, employee_code nvarchar(50), employee_fname nvarchar(100), employee_lname nvarchar(100), gender nvarchar(10),
    comp_id int, branch_id int, department_id int, designation_id int, grade_id int, category_id int, birth_date datetime, join_date datetime,
    confirm_date datetime, resig_date datetime, left_date datetime, retire_date datetime, birth_Place nvarchar(100), card_no nvarchar(50),
    EmployeeRFIDNumber nvarchar(100), employment_type nvarchar(50), EmployeeDevicePassword nvarchar(50), EmployeeDeviceGroup nvarchar(100),
    father_fname nvarchar(100), father_lname nvarchar(100), monther_fname nvarchar(100), monther_lname nvarchar(100), res_address1 nvarchar(200),
    res_address2 nvarchar(200), res_country_id int, res_state_id int, res_city_id int, res_pincode nvarchar(20), per_address1 nvarchar(200),
    per_address2 nvarchar(200), per_country_id int, per_state_id int, per_city_id int, per_pincode nvarchar(20), res_phone_no nvarchar(50),
    res_mobile_no nvarchar(50), email nvarchar(100), bloodgroup int, physical_status nvarchar(30), extension_no nvarchar(20), login_name nvarchar(50),
    login_password nvarchar(50), holiday_group int, leave_group int, paygroup_id int, shift_groupid int, ot_alwd nvarchar(3), ot_grp_id int,
    bonus_alwd nvarchar(3), bonus_grp_id int, shift_roasterid int, marital_status nvarchar(30), nationality int, religion int, Social_Status int,
    machine_no nvarchar(50), bank_account nvarchar(50), bank_name nvarchar(50), bank_branch_name nvarchar(100), code_ifsc nvarchar(30),
    reason_resign nvarchar(100), pf_alwd nvarchar(3), pf_no nvarchar(30), esi_alwd nvarchar(3), esi_no nvarchar(30), Marriage_Date datetime,
    Emergency_No nvarchar(50), spouse_fname nvarchar(50), spouse_Lname nvarchar(50), passport_no nvarchar(30), passport_valid_dt datetime,
    drive_licence_no nvarchar(50), drive_licence_date datetime, drive_badge_Number nvarchar(50), drive_badge_exp_date datetime,
    Election_card_number nvarchar(50), Emp_Height_cms decimal(10,2), Emp_identy_mark nvarchar(50), Emp_DoctorName nvarchar(50), Emp_lwf_number nvarchar(30),
    Total_child int, Total_child_studying int, dev_admin nvarchar(10), shift_id int, is_active int, allowed_location nvarchar(300),
    mode_of_payment nvarchar(20), autoshift_alwd nvarchar(3), Compoff_alwd nvarchar(3), deleted int, del_time datetime, del_by int, aadhar_no nvarchar(100))
GO
CREATE TABLE qualification (sno int IDENTITY(1,1) NOT NULL PRIMARY KEY, employee_id int NOT NULL, class_id int, college_name nvarchar(100), marks_obtained int,
    grade_obtained nvarchar(10), passing_year nvarchar(20))
GO
CREATE TABLE experience (sno int IDENTITY(1,1) NOT NULL PRIMARY KEY, employee_id int NOT NULL, previous_company nvarchar(100), designation nvarchar(100),
    total_exp float, annual_salary int, reason_resign nvarchar(100))
GO
CREATE TABLE secondweeklyoff_tra (sno int IDENTITY(1,1) NOT NULL PRIMARY KEY, date_apply datetime, category_id int, weeklyoff_status nvarchar(30),
    day_status nvarchar(20), weekday_no int)
GO
CREATE TABLE shift_master (id int NOT NULL PRIMARY KEY, name nvarchar(50), disp_name nvarchar(20), shift_start datetime, shift_end datetime, shift_minute int,
    expected_minute int, totalbreak_no int, apply_month datetime, shift_status nvarchar(1), halfday_end datetime, halfday_minwork int,
    grace_before int, grace_after int)
GO
CREATE TABLE shiftbreak_dtl (sno int IDENTITY(1,1) NOT NULL PRIMARY KEY, shift_id int, name nvarchar(30), start_time datetime, end_time datetime,
    total_minute int, applicable_month datetime)
GO
CREATE TABLE grp_master_assign (grp_id int, master_id int, tag_type nvarchar(30), applicable_month datetime)
GO
CREATE TABLE roster_master (id int NOT NULL PRIMARY KEY, name nvarchar(30), category_id int, shift_grp_id int, pattern_type nvarchar(20),
    start_date datetime NOT NULL, end_date datetime NOT NULL, first_weekly_off nvarchar(20), second_weekly_off nvarchar(20), on_days nvarchar(20), days_status nvarchar(50))
GO
CREATE TABLE roster_tra (sno int IDENTITY(1,1) NOT NULL PRIMARY KEY, shift_id int, roster_id int, month_date datetime, day_status int, work_status nvarchar(20))
GO
CREATE TABLE emp_shift_schedule (sno int IDENTITY(1,1) NOT NULL PRIMARY KEY, month_date datetime, employee_id int, roster_id int, shift_id int,
    curr_shift_id int, pre_shift_id int)
GO
CREATE TABLE leavegroup_master (sno int IDENTITY(1,1) NOT NULL PRIMARY KEY, id int NOT NULL, leave_id int, group_name nvarchar(50) NOT NULL, total_alwd float,
    start_month datetime, carry_forward_alwd nvarchar(3), max_carry_forward float, negative_alwd nvarchar(3), remarks nvarchar(200),
    leave_back_color nvarchar(100), leave_fore_color nvarchar(100), year_start_month datetime)
GO
CREATE TABLE leavegroup_master_rules (sno int IDENTITY(1,1) NOT NULL PRIMARY KEY, rule_id int, applied int, leave_group int, applicable_date datetime,
    leave_id int, time_value int, rule_name nvarchar(max), leave_value float)
GO
CREATE TABLE holiday_master (id int NOT NULL PRIMARY KEY, name nvarchar(50) NOT NULL, [date] datetime, category nvarchar(30) NOT NULL, remarks nvarchar(max))
GO
CREATE TABLE holidaygroup_master (sno int IDENTITY(1,1) NOT NULL PRIMARY KEY, id int NOT NULL, holiday_id int, group_name nvarchar(50) NOT NULL, remarks nvarchar(200))
GO
CREATE TABLE emp_leave_entry (id int NOT NULL PRIMARY KEY, employee_id int NOT NULL, leave_group int, leave_id int NOT NULL, leave_from datetime, leave_till datetime,
    leave_status nvarchar(20), taken float, is_approved nvarchar(3), approval_id int, reason nvarchar(max), remarks nvarchar(max),
    start_time datetime, end_time datetime, tag_type nvarchar(30), for_month int, for_year int)
GO
CREATE TABLE emp_leave (employee_id int NOT NULL, leave_group int, leave_id int NOT NULL, opening float, balance float, carry_forward float, for_year datetime)
GO
CREATE TABLE Device_info (Dev_Id int NOT NULL PRIMARY KEY, Dev_Code nvarchar(50) NOT NULL, Dev_Name nvarchar(150) NOT NULL, Dev_SortName nvarchar(80),
    Dev_Location int, Dev_Direction nvarchar(100), Dev_ConType nvarchar(30), Dev_Type nvarchar(30), Dev_Ip nvarchar(30), Dev_PortNum int,
    Dev_BaudRate int, Dev_Pwd int, Dev_ComPort int, Dev_LastLogDown datetime, Dev_WorkingStat nvarchar(30) NOT NULL, Comp_id int,
    Product nvarchar(50) NOT NULL, server_ip nvarchar(30), UniqueId nvarchar(50), dev_sno nvarchar(50), dev_for nvarchar(50),
    device_installed nvarchar(30), tag_type nvarchar(30) DEFAULT 'BIOMETRIC')
GO
CREATE TABLE Device_Log (sno int NOT NULL PRIMARY KEY, Dev_Id int NOT NULL, Att_BeginDownRecDate datetime, Dev_LogDate datetime, Dev_LogDirection nvarchar(30),
    User_Operation nvarchar(50), Apl_userid int NOT NULL, Dev_serial nvarchar(100) NOT NULL, comp_id int)
GO
CREATE TABLE Mst_DailyAttRec (Punch_month datetime NOT NULL, Emp_id int NOT NULL, Card_Number nvarchar(50) NOT NULL, In_Time datetime, Out_Time datetime, Tot_Min int,
    Att_PunchDownDate datetime, Att_PunchRecDate datetime NOT NULL, Dev_Id nvarchar(50) NOT NULL, Dev_Location nvarchar(50), Dev_Direction nvarchar(30),
    Punch_RawDate datetime, Dev_Verify nvarchar(30), Punch_Tag nvarchar(30), Aprved_Tag nvarchar(1), Apl_userid int, comp_id int NOT NULL,
    I_half int, II_half int, total_minute int, work_status int, continu_work nvarchar(1), shiftgroup_id int, shift_id int, break_minute int,
    ot_minute int, shift_late_minute int, early_dep_minute int, apply_short_leave nvarchar(3), remarks nvarchar(max), work_id int, day_status nvarchar(30))
GO
CREATE TABLE Tran_DailyAttRec (Punch_month datetime NOT NULL, Emp_id int NOT NULL, Card_Number nvarchar(50) NOT NULL, In_Time datetime, Out_Time datetime, Tot_Min int,
    Att_PunchDownDate datetime, Att_PunchRecDate datetime NOT NULL, Dev_Id nvarchar(50) NOT NULL, Dev_Location nvarchar(50), Dev_Direction nvarchar(30),
    Punch_RawDate datetime, Dev_Verify nvarchar(30), Punch_Tag nvarchar(30), Aprved_Tag nvarchar(1), Apl_userid int, comp_id int NOT NULL,
    I_half int, II_half int, total_minute int, work_status int, continu_work nvarchar(1), shiftgroup_id int, shift_id int, break_minute int,
    ot_minute int, shift_late_minute int, early_dep_minute int, apply_short_leave nvarchar(3), remarks nvarchar(max), work_id int, day_status nvarchar(30),
    tran_id int, tag_type nvarchar(30))
GO
CREATE TABLE Mst_DevBackup (Device_Id nvarchar(50), Enroll_No nvarchar(20), Finger_No int, Privilige int, Password int, FP_Data varbinary(max),
    Backup_Date datetime, comp_id int, Face_Data nvarchar(max), User_EnbStat int, User_Flag int)
GO
CREATE TABLE Temp_Mst_DevBackup (Device_Id nvarchar(50), Enroll_No nvarchar(20), Finger_No int, Privilige int, Password int, FP_Data varbinary(max),
    Backup_Date datetime, comp_id int, Face_Data nvarchar(max), User_EnbStat int, User_Flag int)
GO
CREATE TABLE Mst_DeviceAttRec (Punch_month datetime NOT NULL, Emp_id int NOT NULL, Card_Number nvarchar(50) NOT NULL, Att_PunchDownDate datetime,
    Att_PunchRecDate datetime NOT NULL, Dev_Id nvarchar(50) NOT NULL, Dev_Location nvarchar(50), Dev_Direction nvarchar(30), Punch_RawDate datetime,
    Dev_Verify nvarchar(30), Punch_Tag nvarchar(30), Aprved_Tag nchar(1), Apl_userid int NOT NULL, comp_id int, punch_img varbinary(max),
    remarks nvarchar(max), tran_id int, shift_id int, dev_sno nvarchar(50), att_status nvarchar(50), antipass nvarchar(50), tag_type nvarchar(30))
GO
CREATE TABLE Tran_DeviceAttRec (Punch_month datetime NOT NULL, Emp_id int NOT NULL, Card_Number nvarchar(50), Att_PunchDownDate datetime,
    Att_PunchRecDate datetime NOT NULL, Dev_Id nvarchar(50) NOT NULL, Dev_Location nvarchar(50), Dev_Direction nvarchar(30), Punch_RawDate datetime,
    Dev_Verify nvarchar(30), Punch_Tag nvarchar(30), Aprved_Tag nvarchar(1), Apl_userid int, comp_id int NOT NULL, punch_img varbinary(max),
    remarks nvarchar(100), tran_id int, shift_id int, dev_sno nvarchar(50), att_status nvarchar(50), antipass nvarchar(50), tag_type nvarchar(30), in_time datetime)
GO
CREATE TABLE tmpTxtImport (line_no int, mchn nvarchar(50), card_no nvarchar(50), verify_mode nvarchar(10), punch_text nvarchar(50),
    punch_line nvarchar(400), punch_time datetime)
GO
CREATE TABLE Tran_DeviceAttRec_Denied (Punch_month datetime NOT NULL, Emp_id int NOT NULL, Card_Number nvarchar(50), Att_PunchDownDate datetime,
    Att_PunchRecDate datetime NOT NULL, Dev_Id nvarchar(50) NOT NULL, Dev_Location int NOT NULL, Dev_Direction nvarchar(30), Punch_RawDate datetime,
    Dev_Verify nvarchar(30), Punch_Tag nvarchar(30), Aprved_Tag nvarchar(1), Apl_userid int, comp_id int NOT NULL, Punch_Img varbinary(max),
    remarks nvarchar(200), tran_id int, shift_id int, dev_sno nvarchar(50), att_status nvarchar(50), antipass nvarchar(50))
GO
CREATE TABLE tblERPpunch (Punch_month datetime, Emp_id int, Card_Number nvarchar(50), Att_PunchDownDate datetime, Att_PunchRecDate datetime, Dev_Id nvarchar(50),
    Dev_Location nvarchar(50), Dev_Direction nvarchar(30), Punch_RawDate datetime, Dev_Verify nvarchar(30), Punch_Tag nvarchar(30), Aprved_Tag nvarchar(1),
    Apl_userid int, comp_id int, remarks nvarchar(100), tran_id int, shift_id int, tag_type nvarchar(30))
GO
CREATE TABLE company_rules (id int NOT NULL PRIMARY KEY, disp_pos int NOT NULL, name nvarchar(200) NOT NULL, value nvarchar(max))
GO
CREATE TABLE company_rules_tra (sno int IDENTITY(1,1) NOT NULL PRIMARY KEY, comp_id int NOT NULL, rule_id int NOT NULL, disp_pos int NOT NULL, applied int, value nvarchar(30))
GO
CREATE TABLE FinalDay_Attendance (Att_month datetime NOT NULL, Emp_id int NOT NULL, Card_Number nvarchar(50) NOT NULL, In_Time datetime, Out_Time datetime, Tot_Min int,
    Dev_Id nvarchar(50) NOT NULL, Punch_Tag nvarchar(30), Aprved_Tag nvarchar(1), Apl_userid int, comp_id int NOT NULL, work_status int,
    continu_work nvarchar(1), shiftgroup_id int, shift_id int, break_minute int, ot_minute int, shift_late_minute int, early_dep_minute int,
    apply_short_leave nvarchar(3), remarks nvarchar(max), work_id int, day_status nvarchar(30), I_Half int, II_Half int, leave_id int)
GO
CREATE TABLE Student_Attendance (Att_month datetime NOT NULL, stu_id int NOT NULL, Card_Number nvarchar(50), In_Time datetime, Out_Time datetime, Tot_Min int,
    Dev_Id nvarchar(50), Punch_Tag nvarchar(30), Aprved_Tag nvarchar(1), Apl_userid int, comp_id int, work_status int, shiftgroup_id int, shift_id int,
    shift_late_minute int, early_dep_minute int, remarks nvarchar(max), work_id int, day_status nvarchar(30), session_id int)
GO
CREATE TABLE allowance_master (id int NOT NULL PRIMARY KEY, disp_pos int NOT NULL, name nvarchar(50) NOT NULL, tag_type nvarchar(30) NOT NULL, calculation_base nvarchar(50),
    calculation_style nvarchar(20), on_heads nvarchar(50), percentage_value decimal(10,2), every_month nvarchar(3), mode_of_payment nvarchar(20),
    show_in_ctc nvarchar(3), round_off nvarchar(20), tds_applicable nvarchar(30), pf_applicable nvarchar(3), esic_applicable nvarchar(3),
    taxable_applicable nvarchar(3), bonus_applicable nvarchar(3), gratuity_applicable nvarchar(3))
GO
CREATE TABLE emp_allowance_info (employee_id int NOT NULL, alw_id int NOT NULL, alw_name nvarchar(50) NOT NULL, alw_nature nvarchar(1) NOT NULL, calc_type nvarchar(20), alw_amount float)
GO
CREATE TABLE emp_allowance_tra (month_date datetime, employee_id int NOT NULL, alw_id int NOT NULL, alw_name nvarchar(50) NOT NULL, alw_nature nvarchar(1) NOT NULL,
    calc_type nvarchar(20), alw_amount float, alw_value float)
GO
CREATE TABLE emp_allowance_master (month_date datetime, employee_id int NOT NULL, alw_id int NOT NULL, alw_name nvarchar(50) NOT NULL, alw_nature nvarchar(1) NOT NULL,
    calc_type nvarchar(20), alw_amount float, alw_value float)
GO
CREATE TABLE emp_working_tra (month_date datetime, employee_id int, tot_absent float, tot_present float, tot_leave float, tot_holiday float, tot_att_days float,
    tot_weeklyoff float, tot_ot float, tot_minute float, total_od float)
GO
CREATE TABLE emp_working_master (month_date datetime, employee_id int, tot_absent float, tot_present float, tot_leave float, tot_holiday float, tot_att_days float,
    tot_weeklyoff float, tot_ot float, tot_minute float, total_od float)
GO
CREATE TABLE tbl_image (img_sno int IDENTITY(1,1) NOT NULL PRIMARY KEY, emp_id int NOT NULL, img_data varbinary(max) NOT NULL, img_tag nvarchar(20) NOT NULL, Remarks nvarchar(100))
GO
CREATE TABLE Form_Master (sno int, id int, displayname nvarchar(100), frmName nvarchar(100), module_id int, moduletype nvarchar(50), modulectrname nvarchar(100),
    type nvarchar(50), childctrname nvarchar(100), remarks nvarchar(max))
GO
CREATE TABLE Form_Control_Master (sno int, formID int, controlID int, displayname nvarchar(50), ctrName nvarchar(50), ctrType nvarchar(50), actionon nvarchar(50), remarks nvarchar(max))
GO
CREATE TABLE user_access_master (sno int IDENTITY(1,1) NOT NULL PRIMARY KEY, id int, userid int, username nvarchar(50), formID int, controlID int, value int, remarks nvarchar(max))
GO
CREATE TABLE role_user_relation (sno int IDENTITY(1,1) NOT NULL PRIMARY KEY, roleid int, userid int)
GO
CREATE TABLE user_app_permission (sno int IDENTITY(1,1) NOT NULL PRIMARY KEY, userid int, master_id int, master_tag nvarchar(50))
GO
CREATE TABLE tbl_ApprovelMaster (sno int IDENTITY(1,1) NOT NULL PRIMARY KEY, emp_userid int NOT NULL, userName nvarchar(100), Tag_Type nvarchar(1), User_Type nvarchar(1), Role_Type nvarchar(1))
GO
CREATE TABLE ReportGroupEmpRelation (sno int, id int, name nvarchar(50), shortname nvarchar(50), emp_id int)
GO
CREATE TABLE tbl_team (sno int, emp_id int, App_id int, Tag_type nvarchar(10), User_Type nvarchar(10))
GO
CREATE TABLE Template_Master (sno int IDENTITY(1,1) NOT NULL, id int NOT NULL PRIMARY KEY, name nvarchar(50) NOT NULL, from_date datetime, to_date datetime,
    template_details nvarchar(max), remarks nvarchar(200))
GO
CREATE TABLE EmailSetup (sno int IDENTITY(1,1) NOT NULL, id int NOT NULL PRIMARY KEY, sender nvarchar(40), mformat nvarchar(2), host nvarchar(100), username nvarchar(100),
    password nvarchar(100), fromAdress nvarchar(125), smtp_server nvarchar(200), smtp_port int, is_default nvarchar(3))
GO
CREATE TABLE scheduler_master (sno int IDENTITY(1,1) NOT NULL PRIMARY KEY, id int NOT NULL, short_name nvarchar(50) NOT NULL, name nvarchar(100) NOT NULL,
    type nvarchar(50) NOT NULL, time_ datetime NOT NULL)
GO
CREATE TABLE ReportGroupMain (id int NOT NULL, name nvarchar(50), shortname nvarchar(50), reportconfig_id int, empconfig_id int, withdate datetime, tag_type nvarchar(50))
GO
CREATE TABLE ReportGroupEmpTra (sno int IDENTITY(1,1) NOT NULL PRIMARY KEY, report_groupid int NOT NULL, emp_id int, fromdate datetime, todate datetime, tag nvarchar(50), status int)
GO
CREATE TABLE Report_Group_Tra (sno int IDENTITY(1,1) NOT NULL PRIMARY KEY, report_groupid int NOT NULL, name nvarchar(50), shortname nvarchar(50), report_id int NOT NULL,
    daily int, weekly int, monthly int, yearly int, filterby nvarchar(max), leavetype nvarchar(max), groupby nvarchar(max), attdevice nvarchar(max),
    punchstatus nvarchar(max), punchfrom nvarchar(max), selectedemp nvarchar(max), weekdayno int, dtfilter nvarchar(max), caller int, tag_type nvarchar(50))
GO
CREATE TABLE Report_Master (sno int NOT NULL, id int NOT NULL PRIMARY KEY, header_id int, report_name nvarchar(200), header nvarchar(200), caller_id int,
    daily int, weekly int, monthly int, yearly int)
GO
CREATE TABLE tbl_TemplateConfig (sno int IDENTITY(1,1) NOT NULL, id int NOT NULL PRIMARY KEY, name nvarchar(40) NOT NULL, short_name nvarchar(40) NOT NULL,
    Process_name nvarchar(40), Template_tag nvarchar(40), Process_tag nvarchar(40), mailheader nvarchar(max), remarks nvarchar(200), type nvarchar(40))
GO
CREATE TABLE tbl_SmsSetup (id int NOT NULL PRIMARY KEY, name nvarchar(50), short_name nvarchar(30), process_name nvarchar(40), Template_tag nvarchar(40),
    Process_tag nvarchar(40), Authentication_tag nvarchar(40), sms_body nvarchar(160), remarks nvarchar(200))
GO
CREATE TABLE tbl_EmailSetup (id int NOT NULL PRIMARY KEY, name nvarchar(50), short_name nvarchar(30), process_name nvarchar(40), Template_tag nvarchar(40),
    Process_tag nvarchar(40), mailheader nvarchar(max), remarks nvarchar(200))
GO
CREATE TABLE tbl_sms_api (sno int IDENTITY(1,1) NOT NULL, id int NOT NULL PRIMARY KEY, name nvarchar(50), short_name nvarchar(30), api nvarchar(max), message nvarchar(max), remarks nvarchar(200))
GO
CREATE TABLE tbl_smsapi_tran (sno int IDENTITY(1,1) NOT NULL PRIMARY KEY, mst_id int NOT NULL, field_name nvarchar(50), field_value nvarchar(50), is_fixed nvarchar(3), tag nvarchar(50))
GO
CREATE TABLE tbl_TemplateField_Master (sno int IDENTITY(1,1) NOT NULL PRIMARY KEY, fieldname nvarchar(50), tagtype nvarchar(50), temptype nvarchar(50))
GO
CREATE TABLE tbl_ReportTemplate (sno int IDENTITY(1,1) NOT NULL, template_id int NOT NULL PRIMARY KEY, Name nvarchar(100), SortName nvarchar(50), Report_type nvarchar(50),
    Remarks nvarchar(200), Header nvarchar(100), Subheader nvarchar(200))
GO
CREATE TABLE tbl_ReportTemplateTransaction (sno int IDENTITY(1,1) NOT NULL PRIMARY KEY, template_id int NOT NULL, FieldName nvarchar(100), display_name nvarchar(100))
GO
CREATE TABLE tbl_log_detail (sno int IDENTITY(1,1) NOT NULL PRIMARY KEY, tran_id int NOT NULL, [user_id] int NOT NULL, tran_type nvarchar(100) NOT NULL,
    button_name nvarchar(50) NOT NULL, form_name nvarchar(100) NOT NULL, tran_date datetime NOT NULL, status nvarchar(100), exception nvarchar(max),
    computer_name nvarchar(100), cpu_id nvarchar(max), master_id int)
GO
CREATE TABLE tbl_log_detail_tran (sno int IDENTITY(1,1) NOT NULL PRIMARY KEY, tran_id int NOT NULL, field_set nvarchar(max), curr_set_value nvarchar(max),
    prev_set_value nvarchar(max), sub_master_id int)
GO
CREATE TABLE tbl_FaceBackup (Sno int IDENTITY(1,1) NOT NULL, id int NOT NULL PRIMARY KEY, Dev_Code nvarchar(50), Card_No nvarchar(50) NOT NULL, Face_Data nvarchar(max), Backup_Date datetime)
GO
CREATE TABLE Temp_tbl_FaceBackup (Dev_Code nvarchar(50), Card_No nvarchar(50), Face_Data nvarchar(max), Backup_Date datetime)
GO
CREATE TABLE App_Config (id int NOT NULL PRIMARY KEY, disp_pos int NOT NULL, applied int NOT NULL, name nvarchar(max) NOT NULL, value nvarchar(max))
GO
CREATE TABLE tbl_fkdevice_status (device_id nvarchar(50) NOT NULL PRIMARY KEY, device_name nvarchar(150), connected int, last_update_time datetime,
    last_update_fk_time datetime, device_info nvarchar(100), dev_sno nvarchar(50))
GO
CREATE TABLE devlog_deleted (sno int IDENTITY(1,1) NOT NULL PRIMARY KEY, dev_id int, dev_code nvarchar(50), dev_sno nvarchar(50), rec_count int, del_by int,
    del_time datetime DEFAULT GETDATE())
GO
CREATE TABLE Popup_Config (id int NOT NULL PRIMARY KEY, disp_pos int NOT NULL, applied int NOT NULL, msg_name nvarchar(200) NOT NULL, value_data int DEFAULT 0)
GO
CREATE TABLE tmp_devsno (dev_code nvarchar(50), dev_sno nvarchar(50))
GO
CREATE TABLE tmpImport (Comp_Nm nvarchar(100), Emp_Code nvarchar(50), Card_No nvarchar(50), Dev_Code nvarchar(50), Fst_Nm nvarchar(100), Lst_Nm nvarchar(100),
    Birth_Dt datetime, Join_Dt datetime, Emp_Type nvarchar(50), Conf_Dt datetime, Location nvarchar(100), Dept nvarchar(100), Desig nvarchar(100),
    Grade nvarchar(100), Gender nvarchar(10), comp_id int, loc_id int, Dept_id int, Desig_id int, Grade_id int)
GO
CREATE TABLE tmpDoorImport (sno int NOT NULL PRIMARY KEY)
GO
CREATE TABLE tbl_espalier (UserId nvarchar(50), LogDate datetime)
GO
CREATE TABLE tmpEmpDaily_Punch (UserId nvarchar(50), LogDate datetime)
GO
CREATE TABLE class_master (id int NOT NULL PRIMARY KEY, class_name nvarchar(100), disp_name nvarchar(100), section_name nvarchar(100), tot_student int,
    min_age decimal(10,2), duration_type nvarchar(100), total_duration int, room_no int, seniority int, order_no int, parent_id int)
GO
CREATE TABLE session_master (id int NOT NULL PRIMARY KEY, start_date datetime, end_date datetime, session_name nvarchar(50), total_duration int, max_duration int,
    remarks nvarchar(200), is_default bit)
GO
CREATE TABLE session_master_tra (sno int IDENTITY(1,1) NOT NULL PRIMARY KEY, session_id int, class_id int)
GO
CREATE TABLE student_master (student_id int NOT NULL PRIMARY KEY, admin_no nvarchar(50), Card_no nvarchar(50), enroll_no nvarchar(50), class_id int, admin_class_id int,
    stu_Fname nvarchar(100), stu_Lname nvarchar(50), father_name nvarchar(100), mother_name nvarchar(100), guardian_name nvarchar(100), gender nvarchar(20),
    birth_date datetime, admin_date datetime, left_date datetime, school_id int, branch_id int, session_id int, Admin_session_id int, stu_group_id int,
    shift_groupid int, shift_id int, holiday_groupid int, social_status int, blood_group nvarchar(20), nationality int, physical_status nvarchar(50),
    religion int, stu_aadhar_no nvarchar(99), live_with nvarchar(20), emergency_contact_name nvarchar(100), emergency_ph nvarchar(100),
    emergency_mobile nvarchar(100), birth_place nvarchar(100), family_name nvarchar(100), nickname nvarchar(100), Registration_no nvarchar(100),
    Sms_alert nvarchar(1), Email_Alert nvarchar(1), struck_off nvarchar(100), struck_remarks nvarchar(100), struckby_id int, rejoinby_id int,
    Is_delete nvarchar(1) DEFAULT 'N')
GO
CREATE TABLE parent_detail (student_id int NOT NULL PRIMARY KEY,
    f_qualification int, f_occupation int, f_department int, f_desigination int, f_income decimal(18,2), f_address nvarchar(200), f_country int, f_state int,
    f_city int, f_pincode nvarchar(20), f_phone nvarchar(50), f_mobile nvarchar(50), f_email nvarchar(100), f_marital_status nvarchar(20),
    m_qualification int, m_occupation int, m_department int, m_desigination int, m_income decimal(18,2), m_address nvarchar(200), m_country int, m_state int,
    m_city int, m_pincode nvarchar(20), m_phone nvarchar(50), m_mobile nvarchar(50), m_email nvarchar(100), m_marital_status nvarchar(20),
    g_qualification int, g_occupation int, g_department int, g_desigination int, g_income decimal(18,2), g_address nvarchar(200), g_country int, g_state int,
    g_city int, g_pincode nvarchar(20), g_phone nvarchar(50), g_mobile nvarchar(50), g_email nvarchar(100), g_marital_status nvarchar(20))
GO
CREATE TABLE studentgroup_rules (id int NOT NULL PRIMARY KEY, disp_pos int NOT NULL, applied int NOT NULL, rule_name nvarchar(200) NOT NULL, time_value int, deduct_value nvarchar(30))
GO
CREATE TABLE studentgroup_master (sno int IDENTITY(1,1) NOT NULL PRIMARY KEY, id int NOT NULL, group_name nvarchar(50) NOT NULL, applicable_date datetime,
    rule_id int, disp_pos int, applied int, rule_name nvarchar(200), time_value int, deduct_value nvarchar(30), remarks nvarchar(200),
    first_weekly_off nvarchar(30), second_weekly_off nvarchar(30))
GO
CREATE TABLE studentgroup_master_tra (sno int IDENTITY(1,1) NOT NULL PRIMARY KEY, id int NOT NULL, group_name nvarchar(50), applicable_date datetime,
    rule_id int, disp_pos int, applied int, rule_name nvarchar(200), time_value int, deduct_value nvarchar(30), remarks nvarchar(200),
    first_weekly_off nvarchar(30), second_weekly_off nvarchar(30))
GO
CREATE TABLE student_secondweeklyoff_tra (sno int IDENTITY(1,1) NOT NULL PRIMARY KEY, date_apply datetime, studentgroup_id int, weeklyoff_status nvarchar(30),
    day_status nvarchar(20), weekday_no int)
GO
CREATE TABLE sms_email_interval (id int NOT NULL PRIMARY KEY, start_time datetime, end_time datetime, punch_mode nvarchar(10), punch_interval int, stu_group_id int)
GO
CREATE TABLE batch_master (id int NOT NULL PRIMARY KEY, batch_code nvarchar(30), batch_name nvarchar(100), start_date datetime, end_date datetime, remarks nvarchar(300),
    start_time datetime, end_time datetime, IsActive bit, IsSmsRequired bit)
GO
CREATE TABLE subject_master (id int NOT NULL PRIMARY KEY, sub_name nvarchar(50), disp_name nvarchar(50), sub_type nvarchar(50), remarks nvarchar(50), chkdes int)
GO
CREATE TABLE assign_batch_subject (sno int NOT NULL, batch_id int, sub_id int, batch_date datetime, cdate datetime, cuser int, mdate datetime, muser int)
GO
-- The SMS and e-mail log that the home screen counts and lists and the log screen (UserControl_EmailSms) shows,
-- with its grid's columns. userId is the employee_id or
-- student_id of user_type EMPLOYEE or STUDENT; a row is an SMS when SMS is set, an e-mail when Email is set.
CREATE TABLE tbl_SMSEmail_Log (sno int IDENTITY(1,1) NOT NULL PRIMARY KEY, userId int NOT NULL, user_type nvarchar(20),
    TranactionTime datetime, logtype nvarchar(50), mobileNo nvarchar(100), SMS nvarchar(max), SMSResponse nvarchar(max),
    emailId nvarchar(150), Email nvarchar(max), EmailResponse nvarchar(max), DeviceCode nvarchar(50), SMSStatus nvarchar(50))
GO
