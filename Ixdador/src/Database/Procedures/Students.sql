-- Procedures of the student screens: sessions and the classes assigned to them, classes with their
-- years/semesters and sections, students with their parents, subjects, batches with their subjects
-- by date, and the student import. Each takes its values in the order its caller in the data layer
-- passes them (DalCommonMaster AddMaster / UpdateMaster / DeleteMaster / GetMasterById /
-- GetMasterByName / Validate_Deletion / InsertFromTableReturn).

-- Sessions: a session is refused for delete while a student belongs to it; its class links go with it.
CREATE PROCEDURE sp_AddSession
    @id int, @start_date datetime, @end_date datetime, @session_name nvarchar(50), @total_duration int,
    @max_duration int, @remarks nvarchar(200), @is_default bit
AS
BEGIN
    INSERT INTO session_master (id, start_date, end_date, session_name, total_duration, max_duration, remarks, is_default)
    VALUES (@id, @start_date, @end_date, @session_name, @total_duration, @max_duration, @remarks, @is_default)
END
GO
CREATE PROCEDURE sp_UpdateSession
    @id int, @start_date datetime, @end_date datetime, @session_name nvarchar(50), @total_duration int,
    @max_duration int, @remarks nvarchar(200), @is_default bit
AS
BEGIN
    UPDATE session_master SET start_date=@start_date, end_date=@end_date, session_name=@session_name,
        total_duration=@total_duration, max_duration=@max_duration, remarks=@remarks, is_default=@is_default
    WHERE id=@id
END
GO
-- Edit_Session_With_User: the session, then the classes assigned to it (while there are any, the
-- edit screen keeps the dates). View_Session_With_Assign_Class: the session, then every class with
-- chk 1 where it is assigned and Enablecheck the number of the session's students in it or in its
-- sections (such a class can't be unassigned).
CREATE PROCEDURE Get_Session_Edit
    @ReqType nvarchar(100), @session_id int, @user_id int = 1
AS
BEGIN
    SELECT id, start_date, end_date, session_name, total_duration, max_duration, isnull(remarks,'') AS remarks, is_default
    FROM session_master WHERE id=@session_id
    IF @ReqType = 'Edit_Session_With_User'
        SELECT b.sno, b.session_id, b.class_id, a.class_name FROM session_master_tra b
        INNER JOIN class_master a ON a.id=b.class_id WHERE b.session_id=@session_id
    ELSE
        SELECT CASE WHEN EXISTS (SELECT 1 FROM session_master_tra t WHERE t.session_id=@session_id AND t.class_id=a.id) THEN 1 ELSE 0 END AS chk,
            a.id, a.class_name, a.disp_name, a.total_duration,
            (SELECT count(*) FROM class_master p WHERE p.parent_id=a.id AND isnull(p.section_name,'')='') AS total_semester,
            a.seniority, a.parent_id,
            (SELECT count(*) FROM student_master s WHERE s.session_id=@session_id AND isnull(s.Is_delete,'N')<>'Y'
                AND (s.class_id=a.id OR s.class_id IN (SELECT c.id FROM class_master c WHERE c.parent_id=a.id
                    OR c.parent_id IN (SELECT d.id FROM class_master d WHERE d.parent_id=a.id)))) AS Enablecheck
        FROM class_master a WHERE a.parent_id IN (0,-1) ORDER BY a.seniority
END
GO
-- One row, column Caption: empty when the session was deleted, else why it was not.
CREATE PROCEDURE sp_DeleteSession
    @id int
AS
BEGIN
    IF EXISTS (SELECT 1 FROM student_master WHERE session_id=@id AND isnull(Is_delete,'N')<>'Y')
        SELECT 'Session is in use by students and can''t be deleted.' AS Caption
    ELSE IF EXISTS (SELECT 1 FROM session_master WHERE id=@id AND is_default=1)
        SELECT 'The default session can''t be deleted.' AS Caption
    ELSE
    BEGIN
        DELETE FROM session_master_tra WHERE session_id=@id
        DELETE FROM session_master WHERE id=@id
        SELECT '' AS Caption
    END
END
GO
-- Classes: a top-level class (parent_id 0, or -1 when it runs over several years or semesters) holds
-- its years/semesters (rows with no section name) or its sections; a year or semester holds sections.
CREATE PROCEDURE sp_AddClassMaster
    @id int, @class_name nvarchar(100), @disp_name nvarchar(100), @section_name nvarchar(100), @tot_student int,
    @min_age decimal(10,2), @duration_type nvarchar(100), @total_duration int, @room_no int, @seniority int,
    @order_no int, @parent_id int
AS
BEGIN
    INSERT INTO class_master (id, class_name, disp_name, section_name, tot_student, min_age, duration_type, total_duration,
        room_no, seniority, order_no, parent_id)
    VALUES (@id, @class_name, @disp_name, @section_name, @tot_student, @min_age, @duration_type, @total_duration,
        @room_no, @seniority, @order_no, @parent_id)
END
GO
-- A renamed class passes its name and seniority on to its sections.
CREATE PROCEDURE sp_UpdateClassMaster
    @id int, @class_name nvarchar(100), @disp_name nvarchar(100), @tot_student int, @duration_type nvarchar(100),
    @total_duration int, @room_no int, @seniority int
AS
BEGIN
    UPDATE class_master SET class_name=@class_name, disp_name=@disp_name, tot_student=@tot_student,
        duration_type=@duration_type, total_duration=@total_duration, room_no=@room_no, seniority=@seniority
    WHERE id=@id
    UPDATE class_master SET class_name=@class_name, seniority=@seniority WHERE parent_id=@id AND isnull(section_name,'')<>''
END
GO
-- The class first, then the rows under it.
CREATE PROCEDURE sp_getClsMasterById
    @id int
AS
BEGIN
    SELECT id, class_name, disp_name, section_name, tot_student, min_age, duration_type, total_duration, room_no, seniority,
        order_no, parent_id, 0 AS row_order
    FROM class_master WHERE id=@id
    UNION ALL
    SELECT id, class_name, disp_name, section_name, tot_student, min_age, duration_type, total_duration, room_no, seniority,
        order_no, parent_id, 1 FROM class_master WHERE parent_id=@id
    ORDER BY row_order, order_no
END
GO
-- Validate: column Validate_Result, empty or why the class can't be saved (a name, display name or
-- seniority another class has). Update_Semester_Year_section: the sections of a year/semester follow
-- its new name. Remove_Sme_Year: a class saved with a single year or monthly loses its
-- years/semesters and their sections (its own sections stay).
CREATE PROCEDURE Sp_ClassMst_Validate
    @ReqType nvarchar(100), @ClassName nvarchar(100) = '', @DispName nvarchar(100) = '', @Seniority int = 0, @Class_id int = 0
AS
BEGIN
    IF @ReqType = 'Validate'
    BEGIN
        DECLARE @msg nvarchar(200)
        SET @msg = ''
        IF EXISTS (SELECT 1 FROM class_master WHERE parent_id IN (0,-1) AND id<>@Class_id AND ltrim(rtrim(class_name))=ltrim(rtrim(@ClassName)))
            SET @msg = 'Class Name already exists !'
        ELSE IF EXISTS (SELECT 1 FROM class_master WHERE parent_id IN (0,-1) AND id<>@Class_id AND ltrim(rtrim(disp_name))=ltrim(rtrim(@DispName)))
            SET @msg = 'Display Name already exists !'
        ELSE IF EXISTS (SELECT 1 FROM class_master WHERE parent_id IN (0,-1) AND id<>@Class_id AND seniority=@Seniority)
            SET @msg = 'Seniority already given to another class !'
        SELECT @msg AS Validate_Result
    END
    ELSE IF @ReqType = 'Update_Semester_Year_section'
        UPDATE class_master SET class_name=@ClassName, disp_name=@DispName, seniority=@Seniority
        WHERE parent_id=@Class_id AND isnull(section_name,'')<>''
    ELSE IF @ReqType = 'Remove_Sme_Year'
    BEGIN
        DELETE FROM class_master WHERE parent_id IN (SELECT id FROM class_master WHERE parent_id=@Class_id AND isnull(section_name,'')='')
        DELETE FROM class_master WHERE parent_id=@Class_id AND isnull(section_name,'')=''
    END
END
GO
-- A section (or year/semester) row of a class: added, or changed when its id is there already.
CREATE PROCEDURE sp_insertClass_section
    @id int, @class_name nvarchar(100), @disp_name nvarchar(100), @section_name nvarchar(100), @tot_student int,
    @parent_id int, @duration_type nvarchar(100), @total_duration int, @order_no int = 0, @seniority int
AS
BEGIN
    IF EXISTS (SELECT 1 FROM class_master WHERE id=@id)
        UPDATE class_master SET class_name=@class_name, disp_name=@disp_name, section_name=@section_name, tot_student=@tot_student,
            parent_id=@parent_id, duration_type=@duration_type, total_duration=@total_duration, order_no=@order_no, seniority=@seniority
        WHERE id=@id
    ELSE
        INSERT INTO class_master (id, class_name, disp_name, section_name, tot_student, min_age, duration_type, total_duration,
            room_no, seniority, order_no, parent_id)
        VALUES (@id, @class_name, @disp_name, @section_name, @tot_student, 0, @duration_type, @total_duration, 0, @seniority,
            @order_no, @parent_id)
END
GO
-- The report callers' class list (CLASS_SECTION, by session id): the classes given to session @id
-- and the years/semesters and sections under them, each ticked.
CREATE PROCEDURE sp_GetSection
    @id int
AS
BEGIN
    SELECT 1 AS chk, c.id, c.class_name, c.disp_name, c.section_name, c.tot_student, c.min_age, c.duration_type, c.total_duration, c.room_no,
        c.order_no, c.parent_id, c.seniority
    FROM class_master c
    WHERE c.id IN (SELECT class_id FROM session_master_tra WHERE session_id=@id)
        OR c.parent_id IN (SELECT class_id FROM session_master_tra WHERE session_id=@id)
        OR c.parent_id IN (SELECT y.id FROM class_master y INNER JOIN session_master_tra t ON t.class_id=y.parent_id WHERE t.session_id=@id)
    ORDER BY c.seniority, c.order_no
END
GO
-- One row, column Caption: empty when the class (or section) and the rows under it were deleted,
-- else why not: a student of it, of its sections or of its years' sections keeps it.
CREATE PROCEDURE sp_DeleteClass
    @id int
AS
BEGIN
    IF EXISTS (SELECT 1 FROM student_master WHERE isnull(Is_delete,'N')<>'Y' AND (class_id=@id
        OR class_id IN (SELECT id FROM class_master WHERE parent_id=@id)
        OR class_id IN (SELECT id FROM class_master WHERE parent_id IN (SELECT id FROM class_master WHERE parent_id=@id))))
        SELECT 'Class is in use by students and can''t be deleted.' AS Caption
    ELSE
    BEGIN
        DELETE FROM session_master_tra WHERE class_id=@id
        DELETE FROM class_master WHERE parent_id IN (SELECT id FROM class_master WHERE parent_id=@id)
        DELETE FROM class_master WHERE parent_id=@id
        DELETE FROM class_master WHERE id=@id
        SELECT '' AS Caption
    END
END
GO
-- Students. New students come from frmStudentMaster (sp_insert_student) or the import; a save of the
-- edit screen runs sp_struckoff_student, then sp_update_student, then sp_insertParent.
CREATE PROCEDURE sp_insert_student
    @student_id int, @admin_no nvarchar(50), @Card_no nvarchar(50), @enroll_no nvarchar(50), @class_id int, @admin_class_id int,
    @stu_Fname nvarchar(100), @stu_Lname nvarchar(50), @father_name nvarchar(100), @mother_name nvarchar(100), @guardian_name nvarchar(100),
    @gender nvarchar(20), @birth_date datetime, @admin_date datetime, @left_date datetime, @branch_id int, @session_id int,
    @Admin_session_id int, @stu_group_id int, @shift_groupid int, @shift_id int, @holiday_groupid int, @social_status int,
    @blood_group nvarchar(20), @physical_status nvarchar(50), @nationality int, @religion int, @stu_aadhar_no nvarchar(99),
    @live_with nvarchar(20), @emergency_contact_name nvarchar(100), @emergency_ph nvarchar(100), @emergency_mobile nvarchar(100),
    @birth_place nvarchar(100), @family_name nvarchar(100), @nickname nvarchar(100), @Registration nvarchar(100), @Sms_alert nvarchar(1),
    @Email_Alert nvarchar(1), @School_Id int
AS
BEGIN
    INSERT INTO student_master (student_id, admin_no, Card_no, enroll_no, class_id, admin_class_id, stu_Fname, stu_Lname, father_name,
        mother_name, guardian_name, gender, birth_date, admin_date, left_date, school_id, branch_id, session_id, Admin_session_id,
        stu_group_id, shift_groupid, shift_id, holiday_groupid, social_status, blood_group, nationality, physical_status, religion,
        stu_aadhar_no, live_with, emergency_contact_name, emergency_ph, emergency_mobile, birth_place, family_name, nickname,
        Registration_no, Sms_alert, Email_Alert, struck_off, Is_delete)
    VALUES (@student_id, @admin_no, @Card_no, @enroll_no, @class_id, @admin_class_id, @stu_Fname, @stu_Lname, @father_name,
        @mother_name, @guardian_name, @gender, @birth_date, @admin_date, @left_date, @School_Id, @branch_id, @session_id, @Admin_session_id,
        @stu_group_id, @shift_groupid, @shift_id, @holiday_groupid, @social_status, @blood_group, @nationality, @physical_status, @religion,
        @stu_aadhar_no, @live_with, @emergency_contact_name, @emergency_ph, @emergency_mobile, @birth_place, @family_name, @nickname,
        @Registration, @Sms_alert, @Email_Alert, 'N', 'N')
END
GO
CREATE PROCEDURE sp_update_student
    @student_id int, @admin_no nvarchar(50), @Card_no nvarchar(50), @enroll_no nvarchar(50), @class_id int, @admin_Class_Id int,
    @stu_Fname nvarchar(100), @stu_Lname nvarchar(50), @father_name nvarchar(100), @mother_name nvarchar(100), @guardian_name nvarchar(100),
    @gender nvarchar(20), @birth_date datetime, @admin_date datetime, @left_date datetime, @branch_id int, @session_id int,
    @Admin_session_id int, @stu_group_id int, @shift_groupid int, @shift_id int, @holiday_groupid int, @social_status int,
    @blood_group nvarchar(20), @physical_status nvarchar(50), @nationality int, @religion int, @stu_aadhar_no nvarchar(99),
    @Registration_no nvarchar(100), @live_with nvarchar(20), @emergency_contact_name nvarchar(100), @emergency_ph nvarchar(100),
    @emergency_mobile nvarchar(100), @birth_place nvarchar(100), @family_name nvarchar(100), @nickname nvarchar(100),
    @struckoff nvarchar(100), @Sms_alert nvarchar(1), @Email_Alert nvarchar(1), @School_Id int
AS
BEGIN
    UPDATE student_master SET admin_no=@admin_no, Card_no=@Card_no, enroll_no=@enroll_no, class_id=@class_id, stu_Fname=@stu_Fname,
        stu_Lname=@stu_Lname, father_name=@father_name, mother_name=@mother_name, guardian_name=@guardian_name, gender=@gender,
        birth_date=@birth_date, admin_date=@admin_date, left_date=@left_date, school_id=@School_Id, branch_id=@branch_id,
        session_id=@session_id, stu_group_id=@stu_group_id, shift_groupid=@shift_groupid, shift_id=@shift_id,
        holiday_groupid=@holiday_groupid, social_status=@social_status, blood_group=@blood_group, nationality=@nationality,
        physical_status=@physical_status, religion=@religion, stu_aadhar_no=@stu_aadhar_no, Registration_no=@Registration_no,
        live_with=@live_with, emergency_contact_name=@emergency_contact_name, emergency_ph=@emergency_ph,
        emergency_mobile=@emergency_mobile, birth_place=@birth_place, family_name=@family_name, nickname=@nickname,
        struck_off=@struckoff, Sms_alert=@Sms_alert, Email_Alert=@Email_Alert
    WHERE student_id=@student_id
END
GO
-- Struck off (Y) with the remarks and who did it, or back on the rolls (N) with who rejoined him.
CREATE PROCEDURE sp_struckoff_student
    @student_id int, @struck_status nvarchar(100), @remarks nvarchar(100), @struckby_id int, @rejoinby_id int, @session_id int
AS
BEGIN
    IF @struck_status = 'Y'
        UPDATE student_master SET struck_remarks=@remarks,
            struckby_id=CASE WHEN isnull(struck_off,'N')='Y' THEN struckby_id ELSE @struckby_id END, struck_off='Y'
        WHERE student_id=@student_id
    ELSE
        UPDATE student_master SET struck_remarks=@remarks,
            rejoinby_id=CASE WHEN isnull(struck_off,'N')='Y' THEN @rejoinby_id ELSE rejoinby_id END, struck_off='N'
        WHERE student_id=@student_id
END
GO
-- The student's one parent_detail row, written afresh.
CREATE PROCEDURE sp_insertParent
    @student_id int, @f_Qualification int, @f_Occupation int, @f_Department int, @f_Desigination int, @f_income decimal(18,2),
    @f_Address nvarchar(200), @f_country int, @f_state int, @f_city int, @f_pincode nvarchar(20), @f_phone nvarchar(50),
    @f_mobile nvarchar(50), @f_email nvarchar(100), @m_Qualification int, @m_Occupation int, @m_Department int, @m_Desigination int,
    @m_income decimal(18,2), @m_Address nvarchar(200), @m_country int, @m_state int, @m_city int, @m_pincode nvarchar(20),
    @m_phone nvarchar(50), @m_mobile nvarchar(50), @m_email nvarchar(100), @g_Qualification int, @g_Occupation int, @g_Department int,
    @g_Desigination int, @g_income decimal(18,2), @g_Address nvarchar(200), @g_country int, @g_state int, @g_city int,
    @g_pincode nvarchar(20), @g_phone nvarchar(50), @g_mobile nvarchar(50), @g_email nvarchar(100), @f_marital_status nvarchar(20),
    @m_martial_status nvarchar(20), @g_martial_status nvarchar(20)
AS
BEGIN
    DELETE FROM parent_detail WHERE student_id=@student_id
    INSERT INTO parent_detail (student_id, f_qualification, f_occupation, f_department, f_desigination, f_income, f_address, f_country,
        f_state, f_city, f_pincode, f_phone, f_mobile, f_email, f_marital_status, m_qualification, m_occupation, m_department,
        m_desigination, m_income, m_address, m_country, m_state, m_city, m_pincode, m_phone, m_mobile, m_email, m_marital_status,
        g_qualification, g_occupation, g_department, g_desigination, g_income, g_address, g_country, g_state, g_city, g_pincode,
        g_phone, g_mobile, g_email, g_marital_status)
    VALUES (@student_id, @f_Qualification, @f_Occupation, @f_Department, @f_Desigination, @f_income, @f_Address, @f_country,
        @f_state, @f_city, @f_pincode, @f_phone, @f_mobile, @f_email, @f_marital_status, @m_Qualification, @m_Occupation, @m_Department,
        @m_Desigination, @m_income, @m_Address, @m_country, @m_state, @m_city, @m_pincode, @m_phone, @m_mobile, @m_email, @m_martial_status,
        @g_Qualification, @g_Occupation, @g_Department, @g_Desigination, @g_income, @g_Address, @g_country, @g_state, @g_city, @g_pincode,
        @g_phone, @g_mobile, @g_email, @g_martial_status)
END
GO
-- The student stays, marked deleted, so the lists and the licence count leave him out.
CREATE PROCEDURE sp_DeleteStudent
    @id int
AS
BEGIN
    UPDATE student_master SET Is_delete='Y' WHERE student_id=@id
END
GO
-- Subjects.
CREATE PROCEDURE sp_AddSubject
    @id int, @sub_name nvarchar(50), @disp_name nvarchar(50), @sub_type nvarchar(50), @remarks nvarchar(50), @chkdes int
AS
BEGIN
    INSERT INTO subject_master (id, sub_name, disp_name, sub_type, remarks, chkdes)
    VALUES (@id, @sub_name, @disp_name, @sub_type, @remarks, @chkdes)
END
GO
CREATE PROCEDURE sp_UpdateSUbject
    @id int, @sub_name nvarchar(50), @disp_name nvarchar(50), @sub_type nvarchar(50), @remarks nvarchar(50), @chkdes int
AS
BEGIN
    UPDATE subject_master SET sub_name=@sub_name, disp_name=@disp_name, sub_type=@sub_type, remarks=@remarks, chkdes=@chkdes
    WHERE id=@id
END
GO
CREATE PROCEDURE sp_DeleteSubjectClass
    @Master_Id int
AS
BEGIN
    DELETE FROM subject_master WHERE id=@Master_Id
END
GO
-- Batches and the subject each of their dates is given.
CREATE PROCEDURE sp_Insert_batchmaster
    @Id int, @batch_Code nvarchar(30), @batch_Name nvarchar(100), @start_date datetime, @end_date datetime, @remarks nvarchar(300),
    @start_time datetime, @end_time datetime, @IsActive bit, @IsSmsRequired bit
AS
BEGIN
    INSERT INTO batch_master (id, batch_code, batch_name, start_date, end_date, remarks, start_time, end_time, IsActive, IsSmsRequired)
    VALUES (@Id, @batch_Code, @batch_Name, @start_date, @end_date, @remarks, @start_time, @end_time, @IsActive, @IsSmsRequired)
END
GO
CREATE PROCEDURE sp_Update_batchmaster
    @id int, @batch_Code nvarchar(30), @batch_Name nvarchar(100), @start_date datetime, @end_date datetime, @remarks nvarchar(300),
    @start_time datetime, @end_time datetime, @IsActive bit, @IsSmsRequired bit
AS
BEGIN
    UPDATE batch_master SET batch_code=@batch_Code, batch_name=@batch_Name, start_date=@start_date, end_date=@end_date,
        remarks=@remarks, start_time=@start_time, end_time=@end_time, IsActive=@IsActive, IsSmsRequired=@IsSmsRequired
    WHERE id=@id
END
GO
-- A date of a batch has one subject: assigning replaces what the date had.
CREATE PROCEDURE sp_insert_Assignbatchsub
    @sno int, @sub_id int, @batch_date datetime, @batch_id int, @cdate datetime, @cuser int
AS
BEGIN
    DELETE FROM assign_batch_subject WHERE batch_id=@batch_id AND batch_date=@batch_date
    INSERT INTO assign_batch_subject (sno, sub_id, batch_id, batch_date, cdate, cuser) VALUES (@sno, @sub_id, @batch_id, @batch_date, @cdate, @cuser)
END
GO
-- A changed date keeps its row; a date with none yet gets one.
CREATE PROCEDURE sp_Update_Assignbatchsub
    @SNO int, @sub_id int, @batch_date datetime, @mdate datetime, @muser int, @batch_id int
AS
BEGIN
    IF EXISTS (SELECT 1 FROM assign_batch_subject WHERE batch_id=@batch_id AND batch_date=@batch_date)
        UPDATE assign_batch_subject SET sub_id=@sub_id, mdate=@mdate, muser=@muser WHERE batch_id=@batch_id AND batch_date=@batch_date
    ELSE
        INSERT INTO assign_batch_subject (sno, sub_id, batch_id, batch_date, cdate, cuser, mdate, muser)
        SELECT isnull(max(sno),0)+1, @sub_id, @batch_id, @batch_date, @mdate, @muser, @mdate, @muser FROM assign_batch_subject
END
GO
-- The holidays of a period.
CREATE PROCEDURE SP_Calender
    @dt_Start datetime, @dt_End datetime
AS
BEGIN
    SELECT id, name, [date] AS holiday_date, category, remarks FROM holiday_master
    WHERE [date] >= @dt_Start AND [date] <= @dt_End ORDER BY [date]
END
GO
-- The month of @start_date as a calendar (SP_Calender_Month): each cell is the day of the month, followed by
-- -subject where the batch has one that day.
CREATE PROCEDURE SP_Calender_Batch
    @start_date datetime, @end_date datetime, @intEmp_Id int
AS
BEGIN
    CREATE TABLE #CalSpan (date_from datetime, date_till datetime, txt nvarchar(100))
    INSERT INTO #CalSpan (date_from, date_till, txt)
        SELECT a.batch_date, a.batch_date, isnull(s.disp_name, s.sub_name) FROM assign_batch_subject a INNER JOIN subject_master s ON a.sub_id=s.id
        WHERE a.batch_id=@intEmp_Id
    EXEC SP_Calender_Month @start_date
END
GO
-- The student import (frm_ImportStudent): each row names its school, session, class, section (under
-- the year/semester named Semester, if any) and branch; a row whose names don't resolve, whose
-- admission or card number is taken (or repeated in the sheet) or whose dates (yyyy-MM-dd) don't read
-- is left out and comes back with its Failure_Reason. The other rows become students of the default
-- student group, with a parent_detail row for the parents' mobiles, e-mails and address.
CREATE PROCEDURE ImportStudent_Adv
    @ImportStudent ImportStudentType READONLY, @strMessage nvarchar(2000) OUTPUT
AS
BEGIN
    DECLARE @max int, @group int, @good int
    CREATE TABLE #imp (rn int IDENTITY(1,1), School_Name nvarchar(200), Session nvarchar(100), Class_Name nvarchar(100), Section nvarchar(100),
        Semester nvarchar(100), Admission_No nvarchar(50), Card_No nvarchar(50), Enroll_No nvarchar(50), First_Name nvarchar(100),
        Last_Name nvarchar(100), Branch nvarchar(100), Gender nvarchar(20), Birth_Date nvarchar(30), Admission_Date nvarchar(30),
        Father_Name nvarchar(100), Father_Mobile nvarchar(100), Father_Email nvarchar(100), Mother_Name nvarchar(100),
        Mother_Mobile nvarchar(100), Mother_Email nvarchar(100), Student_Aadhar_No nvarchar(99), Address nvarchar(500),
        Failure_Reason nvarchar(max), school_id int, session_id int, top_id int, parent_id int, class_id int, branch_id int)
    INSERT INTO #imp (School_Name, Session, Class_Name, Section, Semester, Admission_No, Card_No, Enroll_No, First_Name, Last_Name, Branch,
        Gender, Birth_Date, Admission_Date, Father_Name, Father_Mobile, Father_Email, Mother_Name, Mother_Mobile, Mother_Email,
        Student_Aadhar_No, Address)
    SELECT ltrim(rtrim(School_Name)), ltrim(rtrim(Session)), ltrim(rtrim(Class_Name)), ltrim(rtrim(Section)), ltrim(rtrim(isnull(Semester,''))),
        ltrim(rtrim(Admission_No)), ltrim(rtrim(Card_No)), ltrim(rtrim(isnull(Enroll_No,''))), ltrim(rtrim(First_Name)),
        ltrim(rtrim(isnull(Last_Name,''))), ltrim(rtrim(Branch)), ltrim(rtrim(isnull(Gender,''))), ltrim(rtrim(isnull(Birth_Date,''))),
        ltrim(rtrim(isnull(Admission_Date,''))), Father_Name, isnull(Father_Mobile,''), isnull(Father_Email,''), Mother_Name,
        isnull(Mother_Mobile,''), isnull(Mother_Email,''), isnull(Student_Aadhar_No,''), isnull(Address,'')
    FROM @ImportStudent

    UPDATE #imp SET school_id=(SELECT min(id) FROM school_master s WHERE ltrim(rtrim(s.school_nm))=#imp.School_Name),
        session_id=(SELECT min(id) FROM session_master s WHERE ltrim(rtrim(s.session_name))=#imp.Session),
        top_id=(SELECT min(id) FROM class_master c WHERE c.parent_id IN (0,-1) AND ltrim(rtrim(c.class_name))=#imp.Class_Name),
        branch_id=(SELECT min(id) FROM branch_master b WHERE ltrim(rtrim(b.name))=#imp.Branch)
    UPDATE #imp SET parent_id=CASE WHEN Semester='' THEN top_id
        ELSE (SELECT min(id) FROM class_master c WHERE c.parent_id=#imp.top_id AND isnull(c.section_name,'')='' AND ltrim(rtrim(c.disp_name))=#imp.Semester) END
    UPDATE #imp SET class_id=(SELECT min(id) FROM class_master c WHERE c.parent_id=#imp.parent_id AND ltrim(rtrim(c.section_name))=#imp.Section)

    UPDATE #imp SET Failure_Reason='School/College name not found' WHERE school_id IS NULL
    UPDATE #imp SET Failure_Reason='Session not found' WHERE Failure_Reason IS NULL AND session_id IS NULL
    UPDATE #imp SET Failure_Reason='Class not found' WHERE Failure_Reason IS NULL AND top_id IS NULL
    UPDATE #imp SET Failure_Reason='Semester not found' WHERE Failure_Reason IS NULL AND parent_id IS NULL
    UPDATE #imp SET Failure_Reason='Section not found' WHERE Failure_Reason IS NULL AND class_id IS NULL
    UPDATE #imp SET Failure_Reason='Branch not found' WHERE Failure_Reason IS NULL AND branch_id IS NULL
    UPDATE #imp SET Failure_Reason='Invalid Birth Date' WHERE Failure_Reason IS NULL AND Birth_Date<>'' AND isdate(Birth_Date)=0
    UPDATE #imp SET Failure_Reason='Invalid Admission Date' WHERE Failure_Reason IS NULL AND Admission_Date<>'' AND isdate(Admission_Date)=0
    UPDATE #imp SET Failure_Reason='Admission No already exists' WHERE Failure_Reason IS NULL
        AND EXISTS (SELECT 1 FROM student_master s WHERE s.admin_no=#imp.Admission_No AND isnull(s.Is_delete,'N')<>'Y')
    UPDATE #imp SET Failure_Reason='Card No already exists' WHERE Failure_Reason IS NULL
        AND (EXISTS (SELECT 1 FROM student_master s WHERE s.Card_no=#imp.Card_No AND isnull(s.Is_delete,'N')<>'Y')
            OR EXISTS (SELECT 1 FROM employees e WHERE e.card_no=#imp.Card_No AND isnull(e.deleted,0)=0))
    UPDATE #imp SET Failure_Reason='Admission No repeated in the file' WHERE Failure_Reason IS NULL
        AND EXISTS (SELECT 1 FROM #imp i WHERE i.Admission_No=#imp.Admission_No AND i.rn<#imp.rn)
    UPDATE #imp SET Failure_Reason='Card No repeated in the file' WHERE Failure_Reason IS NULL
        AND EXISTS (SELECT 1 FROM #imp i WHERE i.Card_No=#imp.Card_No AND i.rn<#imp.rn)

    SELECT @max=isnull(max(student_id),0) FROM student_master
    SELECT @group=min(id) FROM studentgroup_master_tra
    INSERT INTO student_master (student_id, admin_no, Card_no, enroll_no, class_id, admin_class_id, stu_Fname, stu_Lname, father_name,
        mother_name, guardian_name, gender, birth_date, admin_date, left_date, school_id, branch_id, session_id, Admin_session_id,
        stu_group_id, stu_aadhar_no, Sms_alert, Email_Alert, struck_off, Is_delete)
    SELECT @max + rn, Admission_No, Card_No, Enroll_No, class_id, class_id, First_Name, Last_Name, Father_Name, Mother_Name, '',
        CASE WHEN Gender='' THEN 'Male' ELSE Gender END,
        CASE WHEN Birth_Date='' THEN '1900-01-01' ELSE Birth_Date END, CASE WHEN Admission_Date='' THEN getdate() ELSE Admission_Date END,
        '1900-01-01', school_id, branch_id, session_id, session_id, isnull(@group,0), Student_Aadhar_No, 'N', 'N', 'N', 'N'
    FROM #imp WHERE Failure_Reason IS NULL
    INSERT INTO parent_detail (student_id, f_mobile, f_email, f_address, m_mobile, m_email, m_address)
    SELECT @max + rn, Father_Mobile, Father_Email, Address, Mother_Mobile, Mother_Email, Address FROM #imp WHERE Failure_Reason IS NULL

    SELECT @good=count(*) FROM #imp WHERE Failure_Reason IS NULL
    SET @strMessage = cast(@good as varchar(10)) + ' record(s) imported'
    SELECT School_Name, Session, Class_Name, Section, Semester, Admission_No, Card_No, Enroll_No, First_Name, Last_Name, Branch, Gender,
        Birth_Date, Admission_Date, Father_Name, Father_Mobile, Father_Email, Mother_Name, Mother_Mobile, Mother_Email, Student_Aadhar_No,
        Address, Failure_Reason
    FROM #imp WHERE Failure_Reason IS NOT NULL ORDER BY rn
END
GO
