-- The employee master's procedures: SP_Add_Employees and SP_Update_Employees take the employee record
-- in the order DalCommonMaster.AddMaster / UpdateMaster pass it (tag EMPMST); Sp_Delete_Employee is
-- DeleteMaster's, with the employee id and the id of the user who deletes.
CREATE PROCEDURE SP_Add_Employees
    @employee_id int, @employee_code nvarchar(50), @employee_fname nvarchar(100),
    @employee_lname nvarchar(100), @gender nvarchar(10), @comp_id int, @branch_id int, @department_id int,
    @designation_id int, @grade_id int, @category_id int, @birth_date datetime, @join_date datetime,
    @confirm_date datetime, @resig_date datetime, @left_date datetime, @retire_date datetime,
    @birth_Place nvarchar(100), @card_no nvarchar(50), @EmployeeRFIDNumber nvarchar(100),
    @employment_type nvarchar(50), @EmployeeDevicePassword nvarchar(50), @EmployeeDeviceGroup nvarchar(100),
    @father_fname nvarchar(100), @father_lname nvarchar(100), @monther_fname nvarchar(100),
    @monther_lname nvarchar(100), @res_address1 nvarchar(200), @res_address2 nvarchar(200),
    @res_country_id int, @res_state_id int, @res_city_id int, @res_pincode nvarchar(20),
    @per_address1 nvarchar(200), @per_address2 nvarchar(200), @per_country_id int, @per_state_id int,
    @per_city_id int, @per_pincode nvarchar(20), @res_phone_no nvarchar(50), @res_mobile_no nvarchar(50),
    @email nvarchar(100), @bloodgroup int, @physical_status nvarchar(30), @extension_no nvarchar(20),
    @login_name nvarchar(50), @login_password nvarchar(50), @holiday_group int, @leave_group int,
    @paygroup_id int, @shift_groupid int, @ot_alwd nvarchar(3), @ot_grp_id int, @bonus_alwd nvarchar(3),
    @bonus_grp_id int, @shift_roasterid int, @marital_status nvarchar(30), @nationality int, @religion int,
    @Social_Status int, @machine_no nvarchar(50), @bank_account nvarchar(50), @bank_name nvarchar(50),
    @bank_branch_name nvarchar(100), @code_ifsc nvarchar(30), @reason_resign nvarchar(100),
    @pf_alwd nvarchar(3), @pf_no nvarchar(30), @esi_alwd nvarchar(3), @esi_no nvarchar(30),
    @Marriage_Date datetime, @Emergency_No nvarchar(50), @spouse_fname nvarchar(50),
    @spouse_Lname nvarchar(50), @passport_no nvarchar(30), @passport_valid_dt datetime,
    @drive_licence_no nvarchar(50), @drive_licence_date datetime, @drive_badge_Number nvarchar(50),
    @drive_badge_exp_date datetime, @Election_card_number nvarchar(50), @Emp_Height_cms decimal(10,2),
    @Emp_identy_mark nvarchar(50), @Emp_DoctorName nvarchar(50), @Emp_lwf_number nvarchar(30),
    @Total_child int, @Total_child_studying int, @shift_id int, @dev_admin nvarchar(10), @is_active int,
    @allowed_location nvarchar(300), @mode_of_payment nvarchar(20), @autoshift_alwd nvarchar(3),
    @Compoff_alwd nvarchar(3), @aadhar_no nvarchar(100)
AS
BEGIN
    INSERT INTO employees (
        employee_id, employee_code, employee_fname, employee_lname, gender, comp_id, branch_id, department_id,
        designation_id, grade_id, category_id, birth_date, join_date, confirm_date, resig_date, left_date,
        retire_date, birth_Place, card_no, EmployeeRFIDNumber, employment_type, EmployeeDevicePassword,
        EmployeeDeviceGroup, father_fname, father_lname, monther_fname, monther_lname, res_address1,
        res_address2, res_country_id, res_state_id, res_city_id, res_pincode, per_address1, per_address2,
        per_country_id, per_state_id, per_city_id, per_pincode, res_phone_no, res_mobile_no, email, bloodgroup,
        physical_status, extension_no, login_name, login_password, holiday_group, leave_group, paygroup_id,
        shift_groupid, ot_alwd, ot_grp_id, bonus_alwd, bonus_grp_id, shift_roasterid, marital_status,
        nationality, religion, Social_Status, machine_no, bank_account, bank_name, bank_branch_name, code_ifsc,
        reason_resign, pf_alwd, pf_no, esi_alwd, esi_no, Marriage_Date, Emergency_No, spouse_fname,
        spouse_Lname, passport_no, passport_valid_dt, drive_licence_no, drive_licence_date, drive_badge_Number,
        drive_badge_exp_date, Election_card_number, Emp_Height_cms, Emp_identy_mark, Emp_DoctorName,
        Emp_lwf_number, Total_child, Total_child_studying, shift_id, dev_admin, is_active, allowed_location,
        mode_of_payment, autoshift_alwd, Compoff_alwd, aadhar_no, deleted, del_time, del_by)
    VALUES (
        @employee_id, @employee_code, @employee_fname, @employee_lname, @gender, @comp_id, @branch_id,
        @department_id, @designation_id, @grade_id, @category_id, @birth_date, @join_date, @confirm_date,
        @resig_date, @left_date, @retire_date, @birth_Place, @card_no, @EmployeeRFIDNumber, @employment_type,
        @EmployeeDevicePassword, @EmployeeDeviceGroup, @father_fname, @father_lname, @monther_fname,
        @monther_lname, @res_address1, @res_address2, @res_country_id, @res_state_id, @res_city_id,
        @res_pincode, @per_address1, @per_address2, @per_country_id, @per_state_id, @per_city_id, @per_pincode,
        @res_phone_no, @res_mobile_no, @email, @bloodgroup, @physical_status, @extension_no, @login_name,
        @login_password, @holiday_group, @leave_group, @paygroup_id, @shift_groupid, @ot_alwd, @ot_grp_id,
        @bonus_alwd, @bonus_grp_id, @shift_roasterid, @marital_status, @nationality, @religion, @Social_Status,
        @machine_no, @bank_account, @bank_name, @bank_branch_name, @code_ifsc, @reason_resign, @pf_alwd,
        @pf_no, @esi_alwd, @esi_no, @Marriage_Date, @Emergency_No, @spouse_fname, @spouse_Lname, @passport_no,
        @passport_valid_dt, @drive_licence_no, @drive_licence_date, @drive_badge_Number, @drive_badge_exp_date,
        @Election_card_number, @Emp_Height_cms, @Emp_identy_mark, @Emp_DoctorName, @Emp_lwf_number,
        @Total_child, @Total_child_studying, @shift_id, @dev_admin, @is_active, @allowed_location,
        @mode_of_payment, @autoshift_alwd, @Compoff_alwd, @aadhar_no, 0, '1900-01-01', 0)
END
GO
-- A deleted employee comes back as a live one when his record is saved again.
CREATE PROCEDURE SP_Update_Employees
    @employee_id int, @employee_code nvarchar(50), @employee_fname nvarchar(100),
    @employee_lname nvarchar(100), @gender nvarchar(10), @comp_id int, @branch_id int, @department_id int,
    @designation_id int, @grade_id int, @category_id int, @birth_date datetime, @join_date datetime,
    @confirm_date datetime, @resig_date datetime, @left_date datetime, @retire_date datetime,
    @birth_Place nvarchar(100), @card_no nvarchar(50), @EmployeeRFIDNumber nvarchar(100),
    @employment_type nvarchar(50), @EmployeeDevicePassword nvarchar(50), @EmployeeDeviceGroup nvarchar(100),
    @father_fname nvarchar(100), @father_lname nvarchar(100), @monther_fname nvarchar(100),
    @monther_lname nvarchar(100), @res_address1 nvarchar(200), @res_address2 nvarchar(200),
    @res_country_id int, @res_state_id int, @res_city_id int, @res_pincode nvarchar(20),
    @per_address1 nvarchar(200), @per_address2 nvarchar(200), @per_country_id int, @per_state_id int,
    @per_city_id int, @per_pincode nvarchar(20), @res_phone_no nvarchar(50), @res_mobile_no nvarchar(50),
    @email nvarchar(100), @bloodgroup int, @physical_status nvarchar(30), @extension_no nvarchar(20),
    @login_name nvarchar(50), @login_password nvarchar(50), @holiday_group int, @leave_group int,
    @paygroup_id int, @shift_groupid int, @ot_alwd nvarchar(3), @ot_grp_id int, @bonus_alwd nvarchar(3),
    @bonus_grp_id int, @shift_roasterid int, @marital_status nvarchar(30), @nationality int, @religion int,
    @Social_Status int, @machine_no nvarchar(50), @bank_account nvarchar(50), @bank_name nvarchar(50),
    @bank_branch_name nvarchar(100), @code_ifsc nvarchar(30), @reason_resign nvarchar(100),
    @pf_alwd nvarchar(3), @pf_no nvarchar(30), @esi_alwd nvarchar(3), @esi_no nvarchar(30),
    @Marriage_Date datetime, @Emergency_No nvarchar(50), @spouse_fname nvarchar(50),
    @spouse_Lname nvarchar(50), @passport_no nvarchar(30), @passport_valid_dt datetime,
    @drive_licence_no nvarchar(50), @drive_licence_date datetime, @drive_badge_Number nvarchar(50),
    @drive_badge_exp_date datetime, @Election_card_number nvarchar(50), @Emp_Height_cms decimal(10,2),
    @Emp_identy_mark nvarchar(50), @Emp_DoctorName nvarchar(50), @Emp_lwf_number nvarchar(30),
    @Total_child int, @Total_child_studying int, @shift_id int, @dev_admin nvarchar(10), @is_active int,
    @allowed_location nvarchar(300), @mode_of_payment nvarchar(20), @autoshift_alwd nvarchar(3),
    @Compoff_alwd nvarchar(3), @aadhar_no nvarchar(100)
AS
BEGIN
    UPDATE employees SET
        employee_code=@employee_code, employee_fname=@employee_fname, employee_lname=@employee_lname,
        gender=@gender, comp_id=@comp_id, branch_id=@branch_id, department_id=@department_id,
        designation_id=@designation_id, grade_id=@grade_id, category_id=@category_id, birth_date=@birth_date,
        join_date=@join_date, confirm_date=@confirm_date, resig_date=@resig_date, left_date=@left_date,
        retire_date=@retire_date, birth_Place=@birth_Place, card_no=@card_no,
        EmployeeRFIDNumber=@EmployeeRFIDNumber, employment_type=@employment_type,
        EmployeeDevicePassword=@EmployeeDevicePassword, EmployeeDeviceGroup=@EmployeeDeviceGroup,
        father_fname=@father_fname, father_lname=@father_lname, monther_fname=@monther_fname,
        monther_lname=@monther_lname, res_address1=@res_address1, res_address2=@res_address2,
        res_country_id=@res_country_id, res_state_id=@res_state_id, res_city_id=@res_city_id,
        res_pincode=@res_pincode, per_address1=@per_address1, per_address2=@per_address2,
        per_country_id=@per_country_id, per_state_id=@per_state_id, per_city_id=@per_city_id,
        per_pincode=@per_pincode, res_phone_no=@res_phone_no, res_mobile_no=@res_mobile_no, email=@email,
        bloodgroup=@bloodgroup, physical_status=@physical_status, extension_no=@extension_no,
        login_name=@login_name, login_password=@login_password, holiday_group=@holiday_group,
        leave_group=@leave_group, paygroup_id=@paygroup_id, shift_groupid=@shift_groupid, ot_alwd=@ot_alwd,
        ot_grp_id=@ot_grp_id, bonus_alwd=@bonus_alwd, bonus_grp_id=@bonus_grp_id,
        shift_roasterid=@shift_roasterid, marital_status=@marital_status, nationality=@nationality,
        religion=@religion, Social_Status=@Social_Status, machine_no=@machine_no, bank_account=@bank_account,
        bank_name=@bank_name, bank_branch_name=@bank_branch_name, code_ifsc=@code_ifsc,
        reason_resign=@reason_resign, pf_alwd=@pf_alwd, pf_no=@pf_no, esi_alwd=@esi_alwd, esi_no=@esi_no,
        Marriage_Date=@Marriage_Date, Emergency_No=@Emergency_No, spouse_fname=@spouse_fname,
        spouse_Lname=@spouse_Lname, passport_no=@passport_no, passport_valid_dt=@passport_valid_dt,
        drive_licence_no=@drive_licence_no, drive_licence_date=@drive_licence_date,
        drive_badge_Number=@drive_badge_Number, drive_badge_exp_date=@drive_badge_exp_date,
        Election_card_number=@Election_card_number, Emp_Height_cms=@Emp_Height_cms,
        Emp_identy_mark=@Emp_identy_mark, Emp_DoctorName=@Emp_DoctorName, Emp_lwf_number=@Emp_lwf_number,
        Total_child=@Total_child, Total_child_studying=@Total_child_studying, shift_id=@shift_id,
        dev_admin=@dev_admin, is_active=@is_active, allowed_location=@allowed_location,
        mode_of_payment=@mode_of_payment, autoshift_alwd=@autoshift_alwd, Compoff_alwd=@Compoff_alwd,
        aadhar_no=@aadhar_no, deleted=0, del_time='1900-01-01', del_by=0
    WHERE employee_id=@employee_id
END
GO
-- The employee's own records go; the employee row stays, marked deleted, so lists leave it out.
CREATE PROCEDURE Sp_Delete_Employee
    @Master_Id int, @Master_Id2 int
AS
BEGIN
    DELETE FROM qualification WHERE employee_id=@Master_Id
    DELETE FROM experience WHERE employee_id=@Master_Id
    DELETE FROM emp_shift_schedule WHERE employee_id=@Master_Id
    DELETE FROM emp_leave_entry WHERE employee_id=@Master_Id
    DELETE FROM emp_leave WHERE employee_id=@Master_Id
    DELETE FROM emp_allowance_info WHERE employee_id=@Master_Id
    UPDATE employees SET deleted=1, del_time=getdate(), del_by=@Master_Id2 WHERE employee_id=@Master_Id
END
GO
