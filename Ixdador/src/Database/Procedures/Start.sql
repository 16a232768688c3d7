-- Procedures of the start path: the clean-up after login and the home screen's counts, chart and lists.
-- Today's attendance is counted as frmGraphViewer's TODAY_PRESENT chart counts it: present = a punch today in
-- Tran_DeviceAttRec (tag_type EMPLOYEE or STUDENT), absent = no punch today, leave and on duty (leave_id 1006)
-- from approved emp_leave_entry rows that cover today; only people who have not left (left_date 01/01/1900) and
-- are not deleted count.

-- Drops the selected-employee tables ModGeneral.CraeteStaticBulk_EmpTable makes (Emp_Selected_Random<n>).
CREATE PROCEDURE sp_Drop_Emp_Selected_Random
AS
BEGIN
    DECLARE @name varchar(200)
    SELECT @name = min(name) FROM sysobjects WHERE xtype = 'U' AND name LIKE 'Emp_Selected_Random%'
    WHILE @name IS NOT NULL
    BEGIN
        EXEC ('drop table ' + @name)
        SELECT @name = min(name) FROM sysobjects WHERE xtype = 'U' AND name LIKE 'Emp_Selected_Random%'
    END
END
GO
-- One row: today's present, absent, birthday, on-duty and leave counts of employees and students.
CREATE PROCEDURE SP_EMP_STU_ATT_COUNT
AS
BEGIN
    DECLARE @today datetime
    SET @today = cast(convert(varchar(10), getdate(), 101) as datetime)
    SELECT employee_id, birth_date INTO #Emp FROM employees
        WHERE convert(varchar(10), left_date, 103) = '01/01/1900' AND isnull(deleted, 0) = 0
    SELECT student_id, birth_date INTO #Stu FROM student_master
        WHERE convert(varchar(10), left_date, 103) = '01/01/1900' AND isnull(Is_delete, 'N') <> 'Y'
    SELECT DISTINCT Emp_id INTO #EmpPunch FROM Tran_DeviceAttRec
        WHERE convert(varchar(10), Att_PunchRecDate, 103) = convert(varchar(10), @today, 103) AND tag_type = 'EMPLOYEE'
    SELECT DISTINCT Emp_id INTO #StuPunch FROM Tran_DeviceAttRec
        WHERE convert(varchar(10), Att_PunchRecDate, 103) = convert(varchar(10), @today, 103) AND tag_type = 'STUDENT'
    SELECT DISTINCT employee_id, leave_id INTO #LeaveOD FROM emp_leave_entry
        WHERE is_approved = 'A' AND leave_from <= @today AND leave_till >= @today
    SELECT
        (SELECT count(*) FROM #Emp WHERE employee_id IN (SELECT Emp_id FROM #EmpPunch)) AS Emp_Present,
        (SELECT count(*) FROM #Emp WHERE employee_id NOT IN (SELECT Emp_id FROM #EmpPunch)) AS Emp_Absent,
        (SELECT count(*) FROM #Stu WHERE student_id IN (SELECT Emp_id FROM #StuPunch)) AS Stu_Present,
        (SELECT count(*) FROM #Stu WHERE student_id NOT IN (SELECT Emp_id FROM #StuPunch)) AS Stu_Absent,
        (SELECT count(*) FROM #Emp WHERE day(birth_date) = day(@today) AND month(birth_date) = month(@today)) AS Emp_BDay,
        (SELECT count(*) FROM #Stu WHERE day(birth_date) = day(@today) AND month(birth_date) = month(@today)) AS Stu_Bday,
        (SELECT count(DISTINCT a.employee_id) FROM #Emp a INNER JOIN #LeaveOD b ON a.employee_id = b.employee_id WHERE b.leave_id = 1006) AS Emp_OD,
        (SELECT count(DISTINCT a.employee_id) FROM #Emp a INNER JOIN #LeaveOD b ON a.employee_id = b.employee_id WHERE b.leave_id <> 1006) AS Emp_Leave,
        (SELECT count(DISTINCT a.student_id) FROM #Stu a INNER JOIN Student_Attendance b ON a.student_id = b.stu_id
            INNER JOIN emp_common_master c ON b.work_id = c.id AND c.tag_type = 'LEAVETYPE'
            WHERE convert(varchar(10), b.Att_month, 103) = convert(varchar(10), @today, 103)) AS Stu_Leave
END
GO
-- One row: today's e-mails and SMS in the log, and the employees and students who have not left.
CREATE PROCEDURE SP_EMP_STU_SMS_EMAIL_COUNT
AS
BEGIN
    SELECT
        (SELECT count(*) FROM tbl_SMSEmail_Log WHERE isnull(Email, '') <> ''
            AND convert(varchar(10), TranactionTime, 103) = convert(varchar(10), getdate(), 103)) AS Email_Log,
        (SELECT count(*) FROM tbl_SMSEmail_Log WHERE isnull(SMS, '') <> ''
            AND convert(varchar(10), TranactionTime, 103) = convert(varchar(10), getdate(), 103)) AS SMS_Log,
        (SELECT count(*) FROM employees WHERE convert(varchar(10), left_date, 103) = '01/01/1900' AND isnull(deleted, 0) = 0) AS Tot_Emp,
        (SELECT count(*) FROM student_master WHERE convert(varchar(10), left_date, 103) = '01/01/1900' AND isnull(Is_delete, 'N') <> 'Y') AS Tot_Stu
END
GO
-- The home chart of @MasterName (EMPLOYEE or STUDENT): for each of the last seven days, oldest first, the day
-- (dd/mm) and how many of them punched.
CREATE PROCEDURE sp_getEmpStuAttDetail @MasterName nvarchar(100)
AS
BEGIN
    DECLARE @day datetime
    DECLARE @n int
    CREATE TABLE #Chart (sno int, Col_Date varchar(10), Emp_count int)
    SET @n = 6
    WHILE @n >= 0
    BEGIN
        SET @day = dateadd(dd, -@n, cast(convert(varchar(10), getdate(), 101) as datetime))
        INSERT INTO #Chart (sno, Col_Date, Emp_count)
            SELECT 7 - @n, convert(varchar(5), @day, 103), count(DISTINCT Emp_id) FROM Tran_DeviceAttRec
            WHERE tag_type = @MasterName AND convert(varchar(10), Att_PunchRecDate, 103) = convert(varchar(10), @day, 103)
        SET @n = @n - 1
    END
    SELECT Col_Date, Emp_count FROM #Chart ORDER BY sno
END
GO
-- The people behind a home count: @MasterName EMPLOYEE or STUDENT; @Master_Id 1005 present today (first and last
-- punch), 1004 absent today, 2 (employees) or 3 (students) birthday today.
CREATE PROCEDURE sp_EmpStu_Att_List @MasterName nvarchar(100), @Master_Id int
AS
BEGIN
    DECLARE @today datetime
    SET @today = cast(convert(varchar(10), getdate(), 101) as datetime)
    SELECT Emp_id, min(Att_PunchRecDate) AS in_time, CASE WHEN count(*) > 1 THEN max(Att_PunchRecDate) END AS out_time INTO #Punch
        FROM Tran_DeviceAttRec
        WHERE tag_type = @MasterName AND convert(varchar(10), Att_PunchRecDate, 103) = convert(varchar(10), @today, 103)
        GROUP BY Emp_id
    IF @MasterName = 'EMPLOYEE'
    BEGIN
        SELECT a.employee_code, a.card_no AS card_number, isnull(a.employee_fname, '') + ' ' + isnull(a.employee_lname, '') AS name,
            isnull(b.name, '') AS Branch, isnull(c.name, '') AS department,
            convert(varchar(8), p.in_time, 108) AS in_time, convert(varchar(8), p.out_time, 108) AS Out_time
        FROM employees a
            LEFT OUTER JOIN branch_master b ON a.branch_id = b.id
            LEFT OUTER JOIN emp_common_master c ON a.department_id = c.id AND c.tag_type = 'DEPARTMENT'
            LEFT OUTER JOIN #Punch p ON a.employee_id = p.Emp_id
        WHERE convert(varchar(10), a.left_date, 103) = '01/01/1900' AND isnull(a.deleted, 0) = 0
            AND ((@Master_Id = 1005 AND p.Emp_id IS NOT NULL) OR (@Master_Id = 1004 AND p.Emp_id IS NULL)
                OR (@Master_Id = 2 AND day(a.birth_date) = day(@today) AND month(a.birth_date) = month(@today)))
        ORDER BY a.employee_code
    END
    ELSE
    BEGIN
        SELECT a.Card_no AS card_number, a.admin_no, isnull(a.stu_Fname, '') + ' ' + isnull(a.stu_Lname, '') AS name,
            isnull(c.class_name, '') AS class_name,
            convert(varchar(8), p.in_time, 108) AS in_time, convert(varchar(8), p.out_time, 108) AS Out_time
        FROM student_master a
            LEFT OUTER JOIN class_master c ON a.class_id = c.id
            LEFT OUTER JOIN #Punch p ON a.student_id = p.Emp_id
        WHERE convert(varchar(10), a.left_date, 103) = '01/01/1900' AND isnull(a.Is_delete, 'N') <> 'Y'
            AND ((@Master_Id = 1005 AND p.Emp_id IS NOT NULL) OR (@Master_Id = 1004 AND p.Emp_id IS NULL)
                OR (@Master_Id = 3 AND day(a.birth_date) = day(@today) AND month(a.birth_date) = month(@today)))
        ORDER BY a.admin_no
    END
END
GO
-- Today's SMS (@MasterName SMS_LOG) or e-mails (EMAIL_LOG) of the log, one row per message with the person it went
-- to: code or admission number, card, name, department or class, and EMPLOYEE or STUDENT. TOT_EMP and TOT_STU list
-- the employees or students who have not left, as the home screen's totals count them.
CREATE PROCEDURE sp_getSMSEmail_StuEmp_List @MasterName nvarchar(100)
AS
BEGIN
    IF @MasterName = 'TOT_EMP'
    BEGIN
        SELECT a.employee_code, a.card_no, isnull(a.employee_fname, '') + ' ' + isnull(a.employee_lname, '') AS name,
            isnull(c.name, '') AS department
        FROM employees a
            LEFT OUTER JOIN emp_common_master c ON a.department_id = c.id AND c.tag_type = 'DEPARTMENT'
        WHERE convert(varchar(10), a.left_date, 103) = '01/01/1900' AND isnull(a.deleted, 0) = 0
        ORDER BY a.employee_code
        RETURN
    END
    IF @MasterName = 'TOT_STU'
    BEGIN
        SELECT a.admin_no AS employee_code, a.Card_no AS card_no, isnull(a.stu_Fname, '') + ' ' + isnull(a.stu_Lname, '') AS name,
            isnull(c.class_name, '') AS department
        FROM student_master a
            LEFT OUTER JOIN class_master c ON a.class_id = c.id
        WHERE convert(varchar(10), a.left_date, 103) = '01/01/1900' AND isnull(a.Is_delete, 'N') <> 'Y'
        ORDER BY a.admin_no
        RETURN
    END
    SELECT userId, user_type INTO #Log FROM tbl_SMSEmail_Log
        WHERE convert(varchar(10), TranactionTime, 103) = convert(varchar(10), getdate(), 103)
            AND ((@MasterName = 'SMS_LOG' AND isnull(SMS, '') <> '') OR (@MasterName = 'EMAIL_LOG' AND isnull(Email, '') <> ''))
    SELECT a.employee_code, a.card_no, isnull(a.employee_fname, '') + ' ' + isnull(a.employee_lname, '') AS name,
        isnull(c.name, '') AS department, l.user_type
    FROM #Log l
        INNER JOIN employees a ON l.userId = a.employee_id
        LEFT OUTER JOIN emp_common_master c ON a.department_id = c.id AND c.tag_type = 'DEPARTMENT'
    WHERE l.user_type = 'EMPLOYEE'
    UNION ALL
    SELECT a.admin_no, a.Card_no, isnull(a.stu_Fname, '') + ' ' + isnull(a.stu_Lname, '') AS name,
        isnull(c.class_name, ''), l.user_type
    FROM #Log l
        INNER JOIN student_master a ON l.userId = a.student_id
        LEFT OUTER JOIN class_master c ON a.class_id = c.id
    WHERE l.user_type = 'STUDENT'
END
GO
