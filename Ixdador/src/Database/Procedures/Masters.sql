-- Procedures of the masters: the list panel's check before a delete and the image store of the master forms.

-- One row, column Caption: empty when the master @Master_Id of kind @strMasterTag may be deleted, else why not.
-- A master is in use while a record still points at it (the same references as the Access path's check, with
-- the student and device columns that point at the same masters). @strTag is the device code for DEVICE.
CREATE PROCEDURE SP_Validate_AllMaster
    @strMasterTag varchar(50), @Master_Id int, @strTag varchar(100)
AS
BEGIN
    DECLARE @used int
    SET @used = 0
    IF @strMasterTag = 'DEPARTMENT'
        SELECT @used = (SELECT count(*) FROM employees WHERE department_id = @Master_Id)
            + (SELECT count(*) FROM parent_detail WHERE f_department = @Master_Id OR m_department = @Master_Id OR g_department = @Master_Id)
    ELSE IF @strMasterTag = 'DESIGNATION'
        SELECT @used = (SELECT count(*) FROM employees WHERE designation_id = @Master_Id)
            + (SELECT count(*) FROM parent_detail WHERE f_desigination = @Master_Id OR m_desigination = @Master_Id OR g_desigination = @Master_Id)
    ELSE IF @strMasterTag = 'GRADE'
        SELECT @used = count(*) FROM employees WHERE grade_id = @Master_Id
    ELSE IF @strMasterTag = 'BRANCH'
        SELECT @used = (SELECT count(*) FROM employees WHERE branch_id = @Master_Id)
            + (SELECT count(*) FROM student_master WHERE branch_id = @Master_Id)
            + (SELECT count(*) FROM Device_info WHERE Dev_Location = @Master_Id)
    ELSE IF @strMasterTag IN ('COMPMST', 'SCHOOLMST')
        SELECT @used = (SELECT count(*) FROM employees WHERE comp_id = @Master_Id)
            + (SELECT count(*) FROM student_master WHERE school_id = @Master_Id)
    ELSE IF @strMasterTag = 'CATEGORY'
        SELECT @used = (SELECT count(*) FROM employees WHERE category_id = @Master_Id)
            + (SELECT count(*) FROM roster_master WHERE category_id = @Master_Id)
    ELSE IF @strMasterTag = 'SHIFTMASTER'
        SELECT @used = (SELECT count(*) FROM employees WHERE shift_id = @Master_Id)
            + (SELECT count(*) FROM student_master WHERE shift_id = @Master_Id)
            + (SELECT count(*) FROM grp_master_assign WHERE master_id = @Master_Id AND tag_type = 'SHIFTGROUPDTL')
            + (SELECT count(*) FROM roster_tra WHERE shift_id = @Master_Id)
    ELSE IF @strMasterTag = 'SHIFTGROUP'
        SELECT @used = (SELECT count(*) FROM employees WHERE shift_groupid = @Master_Id)
            + (SELECT count(*) FROM student_master WHERE shift_groupid = @Master_Id)
            + (SELECT count(*) FROM roster_master WHERE shift_grp_id = @Master_Id)
    ELSE IF @strMasterTag = 'ROSTERMASTER'
        SELECT @used = count(*) FROM employees WHERE shift_roasterid = @Master_Id
    ELSE IF @strMasterTag = 'LEAVEGROUP'
        SELECT @used = count(*) FROM employees WHERE leave_group = @Master_Id
    ELSE IF @strMasterTag = 'HOLIDAYGROUP'
        SELECT @used = (SELECT count(*) FROM employees WHERE holiday_group = @Master_Id)
            + (SELECT count(*) FROM student_master WHERE holiday_groupid = @Master_Id)
    ELSE IF @strMasterTag = 'HOLIDAYMST'
        SELECT @used = count(*) FROM holidaygroup_master WHERE holiday_id = @Master_Id
    ELSE IF @strMasterTag = 'BLOODGROUP'
        SELECT @used = (SELECT count(*) FROM employees WHERE bloodgroup = @Master_Id)
            + (SELECT count(*) FROM student_master WHERE blood_group = CAST(@Master_Id AS nvarchar(20)))
    ELSE IF @strMasterTag = 'RELIGION'
        SELECT @used = (SELECT count(*) FROM employees WHERE religion = @Master_Id)
            + (SELECT count(*) FROM student_master WHERE religion = @Master_Id)
    ELSE IF @strMasterTag = 'NATIONALITY'
        SELECT @used = (SELECT count(*) FROM employees WHERE nationality = @Master_Id)
            + (SELECT count(*) FROM student_master WHERE nationality = @Master_Id)
    ELSE IF @strMasterTag = 'SOCIALSTATUS'
        SELECT @used = (SELECT count(*) FROM employees WHERE Social_Status = @Master_Id)
            + (SELECT count(*) FROM student_master WHERE social_status = @Master_Id)
    ELSE IF @strMasterTag = 'QUALIFICATION'
        SELECT @used = (SELECT count(*) FROM qualification WHERE class_id = @Master_Id)
            + (SELECT count(*) FROM parent_detail WHERE f_qualification = @Master_Id OR m_qualification = @Master_Id OR g_qualification = @Master_Id)
    ELSE IF @strMasterTag = 'OCCUPATION'
        SELECT @used = count(*) FROM parent_detail
            WHERE f_occupation = @Master_Id OR m_occupation = @Master_Id OR g_occupation = @Master_Id
    ELSE IF @strMasterTag = 'LEAVETYPE'
        SELECT @used = (SELECT count(*) FROM emp_leave_entry WHERE leave_id = @Master_Id)
            + (SELECT count(*) FROM leavegroup_master WHERE leave_id = @Master_Id)
    ELSE IF @strMasterTag = 'LEAVE_APPROVAL'
        SELECT @used = count(*) FROM emp_leave_entry WHERE approval_id = @Master_Id
    ELSE IF @strMasterTag IN ('COUNTRY', 'STATE', 'CITY')
        SELECT @used = (SELECT count(*) FROM country_state_city WHERE parent_id = @Master_Id)
            + (SELECT count(*) FROM branch_master WHERE country_id = @Master_Id OR state_id = @Master_Id OR city_id = @Master_Id)
            + (SELECT count(*) FROM school_master WHERE country_id = @Master_Id OR state_id = @Master_Id OR city_id = @Master_Id)
            + (SELECT count(*) FROM employees WHERE res_country_id = @Master_Id OR res_state_id = @Master_Id OR res_city_id = @Master_Id
                OR per_country_id = @Master_Id OR per_state_id = @Master_Id OR per_city_id = @Master_Id)
            + (SELECT count(*) FROM parent_detail WHERE f_country = @Master_Id OR f_state = @Master_Id OR f_city = @Master_Id
                OR m_country = @Master_Id OR m_state = @Master_Id OR m_city = @Master_Id OR g_country = @Master_Id OR g_state = @Master_Id OR g_city = @Master_Id)
    ELSE IF @strMasterTag = 'ROLE'
        SELECT @used = count(*) FROM role_user_relation WHERE roleid = @Master_Id
    ELSE IF @strMasterTag = 'STUCATEGORY'
        SELECT @used = (SELECT count(*) FROM student_master WHERE stu_group_id = @Master_Id)
            + (SELECT count(*) FROM sms_email_interval WHERE stu_group_id = @Master_Id)
    ELSE IF @strMasterTag = 'SUBJECTMST'
        SELECT @used = count(*) FROM assign_batch_subject WHERE sub_id = @Master_Id
    ELSE IF @strMasterTag = 'REPORTCONFIGTRA'
        SELECT @used = count(*) FROM ReportGroupMain WHERE reportconfig_id = @Master_Id
    ELSE IF @strMasterTag = 'REPORTGROUPEMP'
        SELECT @used = count(*) FROM ReportGroupMain WHERE empconfig_id = @Master_Id
    ELSE IF @strMasterTag = 'DEVICE'
        SELECT @used = count(*) FROM Tran_DeviceAttRec WHERE Dev_Id = @strTag
    SELECT CASE WHEN @used > 0 THEN 'This record is in use and can''t be deleted.' ELSE '' END AS Caption
END
GO
-- Keeps one image per owner and kind in tbl_image (a school's logo, a person's photo): an earlier image of
-- the same emp_id and img_tag is replaced.
CREATE PROCEDURE sp_addimage
    @intId int, @imageData varbinary(max), @strType varchar(20), @strRemarks varchar(100)
AS
BEGIN
    DELETE FROM tbl_image WHERE emp_id = @intId AND img_tag = @strType
    INSERT INTO tbl_image (emp_id, img_data, img_tag, Remarks) VALUES (@intId, @imageData, @strType, @strRemarks)
END
GO
