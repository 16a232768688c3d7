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
-- Imports the employees of @Import_Employee (InsertFromTableReturn IMPORT_EMPLOYEE): a row whose code or card
-- an employee (or a student, the card) already has, or which repeats a code or card of the file, is refused and
-- returned with the reason; the others become employees, the companies, branches, departments, designations
-- and grades they name are made where missing, and what a row leaves empty takes the employee master's
-- defaults. @CountRecord tells how many were imported and refused.
CREATE PROCEDURE SP_Import_Employee @Import_Employee ImportEmployeeType READONLY, @CountRecord nvarchar(2000) OUTPUT
AS
BEGIN
    SELECT ltrim(rtrim(isnull(Company, ''))) AS Company, ltrim(rtrim(isnull(Employee_Code, ''))) AS Employee_Code,
        ltrim(rtrim(isnull(Card_No, ''))) AS Card_No, ltrim(rtrim(isnull(Machine_No, ''))) AS Machine_No,
        ltrim(rtrim(isnull(First_Name, ''))) AS First_Name, ltrim(rtrim(isnull(Last_Name, ''))) AS Last_Name,
        Birth_Date, Join_Date, ltrim(rtrim(isnull(Employment_Type, ''))) AS Employment_Type, Confirm_Date,
        ltrim(rtrim(isnull(Branch, ''))) AS Branch, ltrim(rtrim(isnull(Department, ''))) AS Department,
        ltrim(rtrim(isnull(Designation, ''))) AS Designation, ltrim(rtrim(isnull(Grade, ''))) AS Grade,
        ltrim(rtrim(isnull(Gender, ''))) AS Gender, Failure_Reason
    INTO #Emp FROM @Import_Employee
    UPDATE #Emp SET Card_No = Employee_Code WHERE Card_No = ''
    UPDATE #Emp SET Failure_Reason = 'Employee Code and First Name are required'
        WHERE Failure_Reason IS NULL AND (Employee_Code = '' OR First_Name = '')
    UPDATE #Emp SET Failure_Reason = 'Employee Code already exists'
        WHERE Failure_Reason IS NULL AND Employee_Code IN (SELECT ltrim(rtrim(employee_code)) FROM employees)
    UPDATE #Emp SET Failure_Reason = 'Card No already exists'
        WHERE Failure_Reason IS NULL AND (Card_No IN (SELECT ltrim(rtrim(card_no)) FROM employees)
            OR Card_No IN (SELECT ltrim(rtrim(Card_no)) FROM student_master WHERE isnull(Is_delete, 'N') <> 'Y'))
    UPDATE #Emp SET Failure_Reason = 'Employee Code repeated in the file'
        WHERE Failure_Reason IS NULL AND Employee_Code IN (SELECT Employee_Code FROM #Emp GROUP BY Employee_Code HAVING count(*) > 1)
    UPDATE #Emp SET Failure_Reason = 'Card No repeated in the file'
        WHERE Failure_Reason IS NULL AND Card_No IN (SELECT Card_No FROM #Emp GROUP BY Card_No HAVING count(*) > 1)

    INSERT INTO school_master (id, code, school_nm, addressL1, addressL2, phone_no, email_id, school_tag)
        SELECT (SELECT isnull(max(id), 0) FROM school_master) + row_number() OVER (ORDER BY Company), 'Import', Company, '', '', '', '', 'YES'
        FROM (SELECT DISTINCT Company FROM #Emp WHERE Failure_Reason IS NULL AND Company <> '') n
        WHERE Company NOT IN (SELECT school_nm FROM school_master)
    INSERT INTO branch_master (id, name)
        SELECT (SELECT isnull(max(id), 0) FROM branch_master) + row_number() OVER (ORDER BY Branch), Branch
        FROM (SELECT DISTINCT Branch FROM #Emp WHERE Failure_Reason IS NULL AND Branch <> '') n
        WHERE Branch NOT IN (SELECT name FROM branch_master)
    INSERT INTO emp_common_master (id, name, tag_type, disp_name, remarks)
        SELECT (SELECT isnull(max(id), 0) FROM emp_common_master WHERE id < 1000) + row_number() OVER (ORDER BY Department), Department, 'DEPARTMENT', Department, ''
        FROM (SELECT DISTINCT Department FROM #Emp WHERE Failure_Reason IS NULL AND Department <> '') n
        WHERE Department NOT IN (SELECT name FROM emp_common_master WHERE tag_type = 'DEPARTMENT')
    INSERT INTO emp_common_master (id, name, tag_type, disp_name, remarks)
        SELECT (SELECT isnull(max(id), 0) FROM emp_common_master WHERE id < 1000) + row_number() OVER (ORDER BY Designation), Designation, 'DESIGNATION', Designation, ''
        FROM (SELECT DISTINCT Designation FROM #Emp WHERE Failure_Reason IS NULL AND Designation <> '') n
        WHERE Designation NOT IN (SELECT name FROM emp_common_master WHERE tag_type = 'DESIGNATION')
    INSERT INTO emp_common_master (id, name, tag_type, disp_name, remarks)
        SELECT (SELECT isnull(max(id), 0) FROM emp_common_master WHERE id < 1000) + row_number() OVER (ORDER BY Grade), Grade, 'GRADE', Grade, ''
        FROM (SELECT DISTINCT Grade FROM #Emp WHERE Failure_Reason IS NULL AND Grade <> '') n
        WHERE Grade NOT IN (SELECT name FROM emp_common_master WHERE tag_type = 'GRADE')

    INSERT INTO employees (employee_id, employee_code, employee_fname, employee_lname, gender, comp_id, branch_id, department_id,
        designation_id, grade_id, category_id, birth_date, join_date, confirm_date, resig_date, left_date, retire_date, Marriage_Date,
        card_no, machine_no, employment_type, holiday_group, leave_group, shift_groupid, shift_id, ot_alwd, autoshift_alwd,
        marital_status, dev_admin, is_active, deleted, del_time, del_by)
    SELECT (SELECT isnull(max(employee_id), 0) FROM employees) + row_number() OVER (ORDER BY e.Employee_Code), e.Employee_Code,
        e.First_Name, e.Last_Name, CASE WHEN e.Gender IN ('Male', 'Female') THEN e.Gender ELSE 'Male' END,
        isnull((SELECT min(id) FROM school_master WHERE school_nm = e.Company), (SELECT min(id) FROM school_master)),
        isnull((SELECT min(id) FROM branch_master WHERE name = e.Branch), (SELECT min(id) FROM branch_master)),
        isnull((SELECT min(id) FROM emp_common_master WHERE name = e.Department AND tag_type = 'DEPARTMENT'),
            (SELECT min(id) FROM emp_common_master WHERE tag_type = 'DEPARTMENT')),
        isnull((SELECT min(id) FROM emp_common_master WHERE name = e.Designation AND tag_type = 'DESIGNATION'),
            (SELECT min(id) FROM emp_common_master WHERE tag_type = 'DESIGNATION')),
        isnull((SELECT min(id) FROM emp_common_master WHERE name = e.Grade AND tag_type = 'GRADE'),
            (SELECT min(id) FROM emp_common_master WHERE tag_type = 'GRADE')),
        (SELECT min(id) FROM category_master_tra),
        isnull(convert(datetime, nullif(e.Birth_Date, '')), '19000101'), isnull(convert(datetime, nullif(e.Join_Date, '')), '19000101'),
        isnull(convert(datetime, nullif(e.Confirm_Date, '')), '19000101'), '19000101', '19000101', '19000101', '19000101',
        e.Card_No, e.Machine_No, CASE WHEN e.Employment_Type = '' THEN 'Permanent' ELSE e.Employment_Type END,
        (SELECT min(id) FROM holidaygroup_master), (SELECT min(id) FROM leavegroup_master),
        (SELECT min(grp_id) FROM grp_master_assign),
        (SELECT min(master_id) FROM grp_master_assign WHERE grp_id = (SELECT min(grp_id) FROM grp_master_assign)),
        'No', 'No', 'Unmarried', 'USER', 1, 0, '19000101', 0
    FROM #Emp e WHERE e.Failure_Reason IS NULL

    SELECT @CountRecord = cast(sum(CASE WHEN Failure_Reason IS NULL THEN 1 ELSE 0 END) AS varchar(10)) + ' imported, '
        + cast(sum(CASE WHEN Failure_Reason IS NULL THEN 0 ELSE 1 END) AS varchar(10)) + ' refused' FROM #Emp
    SELECT Company, Employee_Code, Card_No, Machine_No, First_Name, Last_Name, Birth_Date, Join_Date, Employment_Type, Confirm_Date,
        Branch, Department, Designation, Grade, Gender, Failure_Reason
    FROM #Emp WHERE Failure_Reason IS NOT NULL
END
GO
-- The image of kind @strTag_Type (an employee's photo...) kept for @intMasterId in tbl_image (GetImage).
CREATE PROCEDURE sp_GetImageByID @intMasterId int, @strTag_Type varchar(20)
AS
BEGIN
    SELECT img_data FROM tbl_image WHERE emp_id = @intMasterId AND img_tag = @strTag_Type
END
GO
-- Takes away the employee's earnings (@strTag E) or deductions (D) of emp_allowance_tra, before the
-- employee master saves them again (DalCommonMaster.Delete_Allowance).
CREATE PROCEDURE sp_Delete_Allowance @intEmp_Id int, @strTag nvarchar(1)
AS
BEGIN
    DELETE FROM emp_allowance_tra WHERE employee_id = @intEmp_Id AND alw_nature = @strTag
END
GO
-- The calendars of the employee master's Leave Detail and Shift Detail and of a batch's subjects: the month
-- of @start_date, a row per week, a column per day from Monday; each cell is the day of the month, followed
-- by -text where a row of the caller's #CalSpan (date_from, date_till, txt) covers that day.
CREATE PROCEDURE SP_Calender_Month @start_date datetime
AS
BEGIN
    DECLARE @day datetime, @last datetime, @week int, @wd int, @txt nvarchar(100)
    CREATE TABLE #cal (week_no int, Monday nvarchar(100), Tuesday nvarchar(100), Wednesday nvarchar(100), Thursday nvarchar(100),
        Friday nvarchar(100), Saturday nvarchar(100), Sunday nvarchar(100))
    SET @day = dateadd(day, 1 - day(@start_date), cast(convert(varchar(10), @start_date, 101) as datetime))
    SET @last = dateadd(day, -1, dateadd(month, 1, @day))
    SET @week = 0
    WHILE @day <= @last
    BEGIN
        SET @wd = datediff(day, '19000101', @day) % 7
        IF @wd = 0 OR day(@day) = 1
        BEGIN
            SET @week = @week + 1
            INSERT INTO #cal (week_no, Monday, Tuesday, Wednesday, Thursday, Friday, Saturday, Sunday) VALUES (@week, '', '', '', '', '', '', '')
        END
        SET @txt = cast(day(@day) as varchar(2))
        SELECT @txt = @txt + '-' + max(txt) FROM #CalSpan WHERE @day BETWEEN date_from AND date_till HAVING count(*) > 0
        UPDATE #cal SET Monday=CASE WHEN @wd=0 THEN @txt ELSE Monday END, Tuesday=CASE WHEN @wd=1 THEN @txt ELSE Tuesday END,
            Wednesday=CASE WHEN @wd=2 THEN @txt ELSE Wednesday END, Thursday=CASE WHEN @wd=3 THEN @txt ELSE Thursday END,
            Friday=CASE WHEN @wd=4 THEN @txt ELSE Friday END, Saturday=CASE WHEN @wd=5 THEN @txt ELSE Saturday END,
            Sunday=CASE WHEN @wd=6 THEN @txt ELSE Sunday END
        WHERE week_no=@week
        SET @day = dateadd(day, 1, @day)
    END
    SELECT Monday, Tuesday, Wednesday, Thursday, Friday, Saturday, Sunday FROM #cal ORDER BY week_no
END
GO
-- The month's leaves and on-duty days of employee @intEmp_Id (emp_leave_entry), each day by its leave type's
-- short name (GetGridCalender LEAVE_CALENDER).
CREATE PROCEDURE SP_Calender_Leave @start_date datetime, @end_date datetime, @intEmp_Id int
AS
BEGIN
    CREATE TABLE #CalSpan (date_from datetime, date_till datetime, txt nvarchar(100))
    INSERT INTO #CalSpan (date_from, date_till, txt)
        SELECT cast(convert(varchar(10), l.leave_from, 101) as datetime), l.leave_till, isnull(c.disp_name, '')
        FROM emp_leave_entry l LEFT OUTER JOIN emp_common_master c ON c.id = l.leave_id
        WHERE l.employee_id = @intEmp_Id AND l.leave_from <= @end_date AND l.leave_till >= @start_date
    EXEC SP_Calender_Month @start_date
END
GO
-- The month's scheduled shifts of employee @intEmp_Id (emp_shift_schedule), each day by its current shift's
-- short name (GetGridCalender SHIFT_CALENDER); Change Shift sets that one.
CREATE PROCEDURE SP_Calender_Shift @start_date datetime, @end_date datetime, @intEmp_Id int
AS
BEGIN
    CREATE TABLE #CalSpan (date_from datetime, date_till datetime, txt nvarchar(100))
    INSERT INTO #CalSpan (date_from, date_till, txt)
        SELECT s.month_date, s.month_date, isnull(nullif(h.disp_name, ''), isnull(h.name, ''))
        FROM emp_shift_schedule s LEFT OUTER JOIN shift_master h ON h.id = s.curr_shift_id
        WHERE s.employee_id = @intEmp_Id AND s.month_date BETWEEN @start_date AND @end_date
    EXEC SP_Calender_Month @start_date
END
GO
-- The employee master's Leave Detail Modify (GetMasterById FILL_EMP_LEAVE_MODIFY): employee @Master_Id's
-- leaves of his current leave year, as sp_Get_All_Leave_Summary finds it, with what Save writes back to
-- emp_leave (EMP_LEAVE).
CREATE PROCEDURE SP_AssignLeave_Modify @Master_Id int
AS
BEGIN
    DECLARE @dtYear datetime
    SELECT @dtYear = max(for_year) FROM emp_leave WHERE employee_id = @Master_Id AND for_year <= getdate()
    IF @dtYear IS NULL SELECT @dtYear = min(for_year) FROM emp_leave WHERE employee_id = @Master_Id
    SELECT c.disp_name AS leave_type, l.leave_id, l.leave_group, l.opening, l.opening - l.balance AS taken, l.balance,
        l.carry_forward, l.for_year,
        convert(varchar(10), l.for_year, 103) + ' - ' + convert(varchar(10), dateadd(day, -1, dateadd(year, 1, l.for_year)), 103) AS for_period
    FROM emp_leave l INNER JOIN emp_common_master c ON l.leave_id = c.id
    WHERE l.employee_id = @Master_Id AND l.for_year = @dtYear
    ORDER BY c.disp_name
END
GO
