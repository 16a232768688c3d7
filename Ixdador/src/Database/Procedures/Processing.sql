-- Punches and attendance processing (employees and students).
-- A punch is a Tran_DeviceAttRec row (tag_type EMPLOYEE or STUDENT, none counts as EMPLOYEE); its time is
-- Att_PunchRecDate, which punch correction rewrites. Processing turns the punches of a day into one
-- FinalDay_Attendance row per employee (Student_Attendance per student). work_id is the day's status, an
-- emp_common_master id: 1001 first weekly off, 1002 second weekly off, 1003 holiday, 1004 absent, 1005 present,
-- 1006 on duty, 1007 not applicable (before joining, after leaving), or the leave type of a leave day.
-- day_status is 'Full Day' or 'Half Day'; I_Half and II_Half hold the status of each half of the day.
-- Where a caller passes the employees as @strEmpId it is either the name of the selected-employee table
-- (ModGeneral.CraeteStaticBulk_EmpTable, column emp_id) or a list of ids separated by commas.

-- The employees the user may see (user 1: all), with their master names, for the punch and processing lists.
-- @intRepType is the punch type of the list: 0 all, 1 those with a day of missed punches (an odd count),
-- 2 those with punches and no such day.
CREATE PROCEDURE Filter_Employee_Punch @intRepType int, @dt_Start datetime, @dt_End datetime, @intCurrent_User int
AS
BEGIN
    SELECT Emp_id, convert(varchar(10), Att_PunchRecDate, 112) AS punch_day, count(*) AS punches INTO #DayPunch
        FROM Tran_DeviceAttRec WHERE Att_PunchRecDate BETWEEN @dt_Start AND @dt_End AND isnull(tag_type, 'EMPLOYEE') = 'EMPLOYEE'
        GROUP BY Emp_id, convert(varchar(10), Att_PunchRecDate, 112)
    SELECT ltrim(rtrim(a.employee_code)) AS [Employee Code], isnull(a.card_no, '') AS card_no,
        ltrim(rtrim(isnull(a.employee_fname, ''))) + ' ' + ltrim(rtrim(isnull(a.employee_lname, ''))) AS [Employee Name],
        isnull(a.gender, '') AS [EMP Gender], isnull(b.name, '') AS Branch, isnull(c.name, '') AS Department, isnull(d.name, '') AS Designation,
        isnull(g.name, '') AS Grade, isnull(f.name, '') AS Category, convert(varchar(10), a.join_date, 103) AS [Joining Date],
        convert(varchar(10), isnull(a.left_date, '01/01/1900'), 103) AS [Left Date], isnull(a.machine_no, '') AS machine_no, a.employee_id,
        isnull(a.branch_id, 0) AS branch_id, isnull(a.department_id, 0) AS department_id, isnull(a.comp_id, 0) AS comp_id,
        CASE WHEN isnumeric(a.employee_code) = 1 THEN right(replicate('0', 49) + ltrim(rtrim(a.employee_code)), 49) ELSE ltrim(rtrim(a.employee_code)) END AS row_num
    FROM employees a
        LEFT OUTER JOIN branch_master b ON a.branch_id = b.id
        LEFT OUTER JOIN emp_common_master c ON a.department_id = c.id AND c.tag_type = 'DEPARTMENT'
        LEFT OUTER JOIN emp_common_master d ON a.designation_id = d.id AND d.tag_type = 'DESIGNATION'
        LEFT OUTER JOIN emp_common_master g ON a.grade_id = g.id AND g.tag_type = 'GRADE'
        LEFT OUTER JOIN (SELECT DISTINCT id, name FROM category_master_tra) f ON a.category_id = f.id
    WHERE isnull(a.deleted, 0) = 0
        AND (convert(varchar(10), isnull(a.left_date, '01/01/1900'), 103) = '01/01/1900' OR a.left_date >= @dt_Start)
        AND (@intCurrent_User = 1 OR EXISTS (SELECT 1 FROM user_app_permission u WHERE u.userid = @intCurrent_User AND u.master_tag = 'branch' AND u.master_id = a.branch_id))
        AND (@intRepType = 0
            OR (@intRepType = 1 AND EXISTS (SELECT 1 FROM #DayPunch p WHERE p.Emp_id = a.employee_id AND p.punches % 2 = 1))
            OR (@intRepType = 2 AND EXISTS (SELECT 1 FROM #DayPunch p WHERE p.Emp_id = a.employee_id)
                AND NOT EXISTS (SELECT 1 FROM #DayPunch p WHERE p.Emp_id = a.employee_id AND p.punches % 2 = 1)))
    ORDER BY row_num
END
GO
-- One employee's punches as in/out pairs, for punch correction: on each day the 1st and 2nd punch make a pair,
-- the 3rd and 4th the next, and so on; a punch without a partner is a pair of one (out = in, total_min 0, a
-- missed punch). Columns up to day_status, less sno, row_order, holiday_group and leave_group, are those of
-- Tran_DailyAttRec in its order: the form stages the pairs there by bulk copy.
CREATE PROCEDURE Attendance_Log @dt_Start datetime, @dt_End datetime, @intEmpId int
AS
BEGIN
    SELECT p.*, convert(varchar(10), p.Att_PunchRecDate, 112) AS punch_day,
        row_number() OVER (PARTITION BY convert(varchar(10), p.Att_PunchRecDate, 112) ORDER BY p.Att_PunchRecDate) AS seq
        INTO #Punch FROM Tran_DeviceAttRec p
        WHERE p.Emp_id = @intEmpId AND p.Att_PunchRecDate BETWEEN @dt_Start AND @dt_End AND isnull(p.tag_type, 'EMPLOYEE') = 'EMPLOYEE'
    SELECT a.Punch_month AS punch_month, a.Emp_id AS emp_id, isnull(a.Card_Number, e.card_no) AS card_no, a.Att_PunchRecDate AS enter_time,
        isnull(b.Att_PunchRecDate, a.Att_PunchRecDate) AS out_time, isnull(datediff(minute, a.Att_PunchRecDate, b.Att_PunchRecDate), 0) AS total_min,
        a.Att_PunchDownDate AS att_punchdowndate, isnull(b.Att_PunchRecDate, a.Att_PunchRecDate) AS Att_PunchRecDate, a.Dev_Id AS dev_id,
        a.Dev_Location AS dev_location, a.Dev_Direction AS dev_direction, a.Punch_RawDate AS punch_rawdate, a.Dev_Verify AS dev_verify,
        a.Punch_Tag AS punch_tag, a.Aprved_Tag AS aprved_tag, isnull(a.Apl_userid, 0) AS apl_userid, a.comp_id, 1005 AS I_half, 1005 AS II_half,
        isnull(datediff(minute, a.Att_PunchRecDate, b.Att_PunchRecDate), 0) AS total_minute, 1005 AS work_status, 'N' AS continu_work,
        isnull(e.shift_groupid, 0) AS shift_groupid, isnull(e.shift_id, 0) AS shift_id, 0 AS break_minute, 0 AS ot_minute, 0 AS shift_late_minute,
        0 AS early_dep_minute, 'No' AS apply_short_leave, isnull(a.remarks, '') AS Remarks,
        row_number() OVER (ORDER BY a.Att_PunchRecDate) AS sno, row_number() OVER (ORDER BY a.Att_PunchRecDate) AS row_order,
        isnull(e.holiday_group, 0) AS holiday_group, isnull(e.leave_group, 0) AS leave_group, 1005 AS work_id, 'Full Day' AS day_status
    FROM #Punch a
        INNER JOIN employees e ON e.employee_id = a.Emp_id
        LEFT OUTER JOIN #Punch b ON b.punch_day = a.punch_day AND b.seq = a.seq + 1
    WHERE a.seq % 2 = 1
    ORDER BY a.Att_PunchRecDate
END
GO
-- One employee's punches one by one, with Tran_DeviceAttRec's columns in its order (the form writes them back
-- by bulk copy).
CREATE PROCEDURE Attendance_RawPunch @dt_Start datetime, @dt_End datetime, @intEmpId int, @RepType int
AS
BEGIN
    SELECT Punch_month, Emp_id, Card_Number, Att_PunchDownDate, Att_PunchRecDate, Dev_Id, Dev_Location, Dev_Direction, Punch_RawDate, Dev_Verify,
        Punch_Tag, Aprved_Tag, Apl_userid, comp_id, punch_img, remarks, tran_id, shift_id, dev_sno, att_status, antipass, tag_type, in_time
    FROM Tran_DeviceAttRec
    WHERE Emp_id = @intEmpId AND Att_PunchRecDate BETWEEN @dt_Start AND @dt_End AND isnull(tag_type, 'EMPLOYEE') = 'EMPLOYEE'
    ORDER BY Att_PunchRecDate
END
GO
-- Each punch of the employees listed in @strEmpId (ids separated by commas) in the range, as the card (UserId)
-- and the time the terminal gave (LogDate), for frm_Espalier_DailyInOut, which copies them into tbl_espalier.
CREATE PROCEDURE mysp_espalier @strEmpId varchar(8000), @dt_Start datetime, @dt_End datetime
AS
BEGIN
    SELECT e.card_no AS UserId, p.Punch_RawDate AS LogDate
    FROM employees e INNER JOIN Tran_DeviceAttRec p ON e.employee_id = p.Emp_id AND isnull(p.tag_type, 'EMPLOYEE') = 'EMPLOYEE'
    WHERE ',' + @strEmpId + ',' LIKE '%,' + cast(e.employee_id AS varchar(20)) + ',%' AND p.Punch_RawDate BETWEEN @dt_Start AND @dt_End
    ORDER BY e.card_no, p.Punch_RawDate
END
GO
-- Removes repeated punches in the range for one employee (@intEmpId) or the employees of the selected-employee
-- table @strEmpId: of punches at the same minute the first stays, and where the employee group applies rule 1
-- (Duplicate Check Minute) a punch within that many minutes after the one before it goes too.
CREATE PROCEDURE SP_Delete_Duplicate_Punch @intEmpId int, @dt_Start datetime, @dt_End datetime, @strEmpId varchar(200)
AS
BEGIN
    CREATE TABLE #Emp (emp_id int)
    IF @intEmpId > 0
        INSERT INTO #Emp VALUES (@intEmpId)
    ELSE IF EXISTS (SELECT 1 FROM sysobjects WHERE name = @strEmpId AND xtype = 'U')
        EXEC ('insert into #Emp select distinct emp_id from ' + @strEmpId)
    SELECT p.*, row_number() OVER (PARTITION BY p.Emp_id, convert(varchar(16), p.Att_PunchRecDate, 120) ORDER BY p.Att_PunchRecDate) AS seq
        INTO #Dup FROM Tran_DeviceAttRec p
        WHERE p.Emp_id IN (SELECT emp_id FROM #Emp) AND p.Att_PunchRecDate BETWEEN @dt_Start AND @dt_End AND isnull(p.tag_type, 'EMPLOYEE') = 'EMPLOYEE'
    DELETE FROM #Dup WHERE NOT EXISTS (SELECT 1 FROM #Dup d WHERE d.Emp_id = #Dup.Emp_id AND d.seq > 1
        AND convert(varchar(16), d.Att_PunchRecDate, 120) = convert(varchar(16), #Dup.Att_PunchRecDate, 120))
    DELETE FROM Tran_DeviceAttRec WHERE isnull(tag_type, 'EMPLOYEE') = 'EMPLOYEE' AND Att_PunchRecDate BETWEEN @dt_Start AND @dt_End
        AND EXISTS (SELECT 1 FROM #Dup d WHERE d.Emp_id = Tran_DeviceAttRec.Emp_id
            AND convert(varchar(16), d.Att_PunchRecDate, 120) = convert(varchar(16), Tran_DeviceAttRec.Att_PunchRecDate, 120))
    INSERT INTO Tran_DeviceAttRec (Punch_month, Emp_id, Card_Number, Att_PunchDownDate, Att_PunchRecDate, Dev_Id, Dev_Location, Dev_Direction,
            Punch_RawDate, Dev_Verify, Punch_Tag, Aprved_Tag, Apl_userid, comp_id, punch_img, remarks, tran_id, shift_id, dev_sno, att_status,
            antipass, tag_type, in_time)
        SELECT Punch_month, Emp_id, Card_Number, Att_PunchDownDate, Att_PunchRecDate, Dev_Id, Dev_Location, Dev_Direction, Punch_RawDate,
            Dev_Verify, Punch_Tag, Aprved_Tag, Apl_userid, comp_id, punch_img, remarks, tran_id, shift_id, dev_sno, att_status, antipass, tag_type, in_time
        FROM #Dup WHERE seq = 1
    DELETE FROM Tran_DeviceAttRec WHERE Emp_id IN (SELECT emp_id FROM #Emp) AND isnull(tag_type, 'EMPLOYEE') = 'EMPLOYEE'
        AND Att_PunchRecDate BETWEEN @dt_Start AND @dt_End
        AND EXISTS (SELECT 1 FROM employees e INNER JOIN category_master_tra r ON r.id = e.category_id AND r.rule_id = 1 AND r.applied = 1
            WHERE e.employee_id = Tran_DeviceAttRec.Emp_id AND r.time_value > 0
            AND EXISTS (SELECT 1 FROM Tran_DeviceAttRec b WHERE b.Emp_id = Tran_DeviceAttRec.Emp_id AND isnull(b.tag_type, 'EMPLOYEE') = 'EMPLOYEE'
                AND b.Att_PunchRecDate < Tran_DeviceAttRec.Att_PunchRecDate
                AND b.Att_PunchRecDate >= dateadd(minute, -r.time_value, Tran_DeviceAttRec.Att_PunchRecDate)))
END
GO
-- Deletes the punches of the employees of the selected-employee table in the range.
CREATE PROCEDURE sp_delete_punch @dt_Start datetime, @dt_End datetime, @strEmpId varchar(100)
AS
BEGIN
    CREATE TABLE #Emp (emp_id int)
    IF EXISTS (SELECT 1 FROM sysobjects WHERE name = @strEmpId AND xtype = 'U')
        EXEC ('insert into #Emp select distinct emp_id from ' + @strEmpId)
    DELETE FROM Tran_DeviceAttRec WHERE Emp_id IN (SELECT emp_id FROM #Emp) AND isnull(tag_type, 'EMPLOYEE') = 'EMPLOYEE'
        AND Att_PunchRecDate >= convert(varchar(10), @dt_Start, 101) AND Att_PunchRecDate < dateadd(day, 1, convert(varchar(10), @dt_End, 101))
END
GO
-- Processes every day from @dt_Start to @dt_End of the employees in @strEmpId into FinalDay_Attendance and
-- returns those days. A day's shift is the employee's current shift of that day in his schedule
-- (emp_shift_schedule.curr_shift_id, which Change Shift sets), else his shift. The punches of a day are those
-- of its date; for a night shift (shift_status N, or an end before the start) those from the start less the
-- hours of rule 17 to the end plus the hours of rule 18 of his employee group (category_master_tra, applied
-- rules only). The first punch is the in time and the last the out time;
-- a single punch (or, under rule 2, an odd count) is a missed out punch. Under company rule 2 (Separate In-Out
-- Machine, company_rules_tra.applied) the in time is the first punch on a device whose direction is not OUT
-- and the out time the last on one whose direction is not IN.
-- The day is, in this order: not applicable before joining or after leaving; leave or on duty where an approved
-- leave entry covers it (a weekly off or holiday inside a leave stays one unless rule 25 or 26 applies);
-- holiday (holiday group); first or second weekly off (the group's days; the second only in the weeks that
-- secondweeklyoff_tra lists for the group, if it lists any); present with punches (or without under rule 19),
-- else absent. Worked minutes are in to out, less the shift's breaks under rule 7 or 20; late minutes are
-- those after the shift start beyond the allowance of rule 12, early departure those before the shift end
-- beyond rule 13; overtime is worked time past the shift's minutes (at least rule 4's, if applied), or all
-- worked time on a weekly off or holiday under rule 27. Under rule 9 a present day with less work than its
-- minutes is absent; under rule 8 one with less than its minutes is a half day (second half absent), and so
-- is a half-day leave's other half without punches. Rule 10 makes each late day of a month past its count a
-- half day. Rules 3 and 21 make a weekly off or holiday absent when the days on both sides are absent.
CREATE PROCEDURE Attendance_Process_All @dt_Start datetime, @dt_End datetime, @strEmpId varchar(8000)
AS
BEGIN
    DECLARE @dFrom datetime, @dTo datetime, @d datetime, @list varchar(8000), @pos int
    SET @dFrom = convert(varchar(10), @dt_Start, 101)
    SET @dTo = convert(varchar(10), @dt_End, 101)
    CREATE TABLE #Emp (emp_id int)
    IF EXISTS (SELECT 1 FROM sysobjects WHERE name = @strEmpId AND xtype = 'U')
        EXEC ('insert into #Emp select distinct emp_id from ' + @strEmpId)
    ELSE
    BEGIN
        SET @list = replace(isnull(@strEmpId, ''), ' ', '') + ','
        WHILE charindex(',', @list) > 0
        BEGIN
            SET @pos = charindex(',', @list)
            IF @pos > 1 AND isnumeric(left(@list, @pos - 1)) = 1
                INSERT INTO #Emp VALUES (cast(left(@list, @pos - 1) AS int))
            SET @list = substring(@list, @pos + 1, 8000)
        END
    END
    CREATE TABLE #Dates (att_date datetime)
    SET @d = @dFrom
    WHILE @d <= @dTo
    BEGIN
        INSERT INTO #Dates VALUES (@d)
        SET @d = dateadd(day, 1, @d)
    END
    -- The applied rules of each employee group, from its latest rule rows.
    SELECT r.id AS category_id, r.rule_id, max(isnull(r.time_value, 0)) AS time_value INTO #Rule
        FROM category_master_tra r
        WHERE r.applied = 1 AND r.applicable_date = (SELECT max(c.applicable_date) FROM category_master_tra c WHERE c.id = r.id)
        GROUP BY r.id, r.rule_id
    CREATE TABLE #Day (emp_id int, att_date datetime, card_no nvarchar(50), comp_id int, category_id int, holiday_group int, shiftgroup_id int,
        shift_id int, join_date datetime, left_date datetime, night int, shift_start datetime, shift_end datetime, shift_minute int,
        shift_break int, win_start datetime, win_end datetime, in_time datetime, out_time datetime, punches int, in_dev nvarchar(50),
        punch_tag nvarchar(30), aprved_tag nvarchar(1), tot_min int, break_minute int, late_min int, early_min int, ot_min int,
        work_id int, day_status nvarchar(30), I_half int, II_half int, leave_id int, leave_status nvarchar(20), remarks nvarchar(200))
    INSERT INTO #Day (emp_id, att_date, card_no, comp_id, category_id, holiday_group, shiftgroup_id, shift_id, join_date, left_date, night,
            shift_minute, shift_break, punches, tot_min, break_minute, late_min, early_min, ot_min, work_id, day_status, I_half, II_half, leave_id,
            leave_status, remarks)
        SELECT e.employee_id, t.att_date, isnull(e.card_no, ''), isnull(e.comp_id, 0), isnull(e.category_id, 0), isnull(e.holiday_group, 0),
            isnull(e.shift_groupid, 0), isnull(e.shift_id, 0), isnull(e.join_date, '1900-01-01'), isnull(e.left_date, '1900-01-01'), 0, 0, 0, 0, 0,
            0, 0, 0, 0, 0, 'Full Day', 0, 0, 0, '', ''
        FROM #Emp x INNER JOIN employees e ON e.employee_id = x.emp_id CROSS JOIN #Dates t
    UPDATE #Day SET shift_id = (SELECT max(s.curr_shift_id) FROM emp_shift_schedule s WHERE s.employee_id = #Day.emp_id
            AND convert(varchar(10), s.month_date, 112) = convert(varchar(10), #Day.att_date, 112) AND s.curr_shift_id > 0)
        WHERE EXISTS (SELECT 1 FROM emp_shift_schedule s WHERE s.employee_id = #Day.emp_id
            AND convert(varchar(10), s.month_date, 112) = convert(varchar(10), #Day.att_date, 112) AND s.curr_shift_id > 0)
    -- Shift times on the day: the clock times of shift_master placed on the date, the end on the next day for a night shift.
    UPDATE #Day SET
        shift_start = (SELECT dateadd(minute, datepart(hour, s.shift_start) * 60 + datepart(minute, s.shift_start), #Day.att_date) FROM shift_master s WHERE s.id = #Day.shift_id),
        shift_end = (SELECT dateadd(minute, datepart(hour, s.shift_end) * 60 + datepart(minute, s.shift_end), #Day.att_date) FROM shift_master s WHERE s.id = #Day.shift_id),
        shift_minute = isnull((SELECT s.shift_minute FROM shift_master s WHERE s.id = #Day.shift_id), 0),
        night = isnull((SELECT CASE WHEN s.shift_status = 'N' OR datepart(hour, s.shift_end) * 60 + datepart(minute, s.shift_end)
            <= datepart(hour, s.shift_start) * 60 + datepart(minute, s.shift_start) THEN 1 ELSE 0 END FROM shift_master s WHERE s.id = #Day.shift_id), 0),
        shift_break = isnull((SELECT sum(isnull(b.total_minute, 0)) FROM shiftbreak_dtl b WHERE b.shift_id = #Day.shift_id), 0)
    UPDATE #Day SET shift_end = dateadd(day, 1, shift_end) WHERE night = 1
    UPDATE #Day SET shift_minute = datediff(minute, shift_start, shift_end) WHERE shift_minute = 0 AND shift_start IS NOT NULL
    UPDATE #Day SET win_start = att_date, win_end = dateadd(second, -1, dateadd(day, 1, att_date))
    UPDATE #Day SET
        win_start = dateadd(hour, -isnull((SELECT r.time_value FROM #Rule r WHERE r.category_id = #Day.category_id AND r.rule_id = 17), 0), shift_start),
        win_end = dateadd(hour, isnull((SELECT r.time_value FROM #Rule r WHERE r.category_id = #Day.category_id AND r.rule_id = 18), 0), shift_end)
        WHERE night = 1
    -- The punches of each day.
    SELECT d.emp_id, d.att_date, p.Att_PunchRecDate AS punch_time, p.Dev_Id, isnull(v.Dev_Direction, '') AS direction, p.Punch_Tag, p.Aprved_Tag
        INTO #Punch
        FROM #Day d INNER JOIN Tran_DeviceAttRec p ON p.Emp_id = d.emp_id AND p.Att_PunchRecDate BETWEEN d.win_start AND d.win_end
            AND isnull(p.tag_type, 'EMPLOYEE') = 'EMPLOYEE'
            LEFT OUTER JOIN Device_info v ON v.Dev_Code = p.Dev_Id
    SELECT DISTINCT comp_id INTO #InOut FROM company_rules_tra WHERE rule_id = 2 AND applied = 1
    UPDATE #Day SET
        punches = (SELECT count(*) FROM #Punch p WHERE p.emp_id = #Day.emp_id AND p.att_date = #Day.att_date),
        in_time = (SELECT min(p.punch_time) FROM #Punch p WHERE p.emp_id = #Day.emp_id AND p.att_date = #Day.att_date),
        out_time = (SELECT max(p.punch_time) FROM #Punch p WHERE p.emp_id = #Day.emp_id AND p.att_date = #Day.att_date)
    UPDATE #Day SET
        in_time = (SELECT min(p.punch_time) FROM #Punch p WHERE p.emp_id = #Day.emp_id AND p.att_date = #Day.att_date AND upper(p.direction) <> 'OUT'),
        out_time = (SELECT max(p.punch_time) FROM #Punch p WHERE p.emp_id = #Day.emp_id AND p.att_date = #Day.att_date AND upper(p.direction) <> 'IN')
        WHERE comp_id IN (SELECT comp_id FROM #InOut)
    UPDATE #Day SET out_time = NULL WHERE punches = 1 OR out_time <= in_time
        OR (punches % 2 = 1 AND EXISTS (SELECT 1 FROM #Rule r WHERE r.category_id = #Day.category_id AND r.rule_id = 2))
    UPDATE #Day SET
        in_dev = (SELECT max(p.Dev_Id) FROM #Punch p WHERE p.emp_id = #Day.emp_id AND p.att_date = #Day.att_date AND p.punch_time = #Day.in_time),
        punch_tag = (SELECT max(p.Punch_Tag) FROM #Punch p WHERE p.emp_id = #Day.emp_id AND p.att_date = #Day.att_date AND p.punch_time = #Day.in_time),
        aprved_tag = (SELECT max(p.Aprved_Tag) FROM #Punch p WHERE p.emp_id = #Day.emp_id AND p.att_date = #Day.att_date AND p.punch_time = #Day.in_time),
        remarks = CASE WHEN in_time IS NOT NULL AND out_time IS NULL THEN 'Missed Out Punch' ELSE '' END
    -- Worked, late, early and overtime minutes.
    UPDATE #Day SET tot_min = datediff(minute, in_time, out_time) WHERE in_time IS NOT NULL AND out_time IS NOT NULL
    UPDATE #Day SET break_minute = shift_break, tot_min = tot_min - shift_break
        WHERE tot_min > shift_break AND shift_break > 0
            AND EXISTS (SELECT 1 FROM #Rule r WHERE r.category_id = #Day.category_id AND r.rule_id IN (7, 20))
    UPDATE #Day SET late_min = datediff(minute, shift_start, in_time) WHERE in_time > shift_start
    UPDATE #Day SET late_min = 0 WHERE late_min > 0
        AND late_min <= isnull((SELECT r.time_value FROM #Rule r WHERE r.category_id = #Day.category_id AND r.rule_id = 12), 0)
    UPDATE #Day SET early_min = datediff(minute, out_time, shift_end) WHERE out_time < shift_end
    UPDATE #Day SET early_min = 0 WHERE early_min > 0
        AND early_min <= isnull((SELECT r.time_value FROM #Rule r WHERE r.category_id = #Day.category_id AND r.rule_id = 13), 0)
    UPDATE #Day SET ot_min = tot_min - (shift_minute - break_minute) WHERE shift_minute > 0 AND tot_min > shift_minute - break_minute
    UPDATE #Day SET ot_min = 0 WHERE ot_min > 0
        AND ot_min < isnull((SELECT r.time_value FROM #Rule r WHERE r.category_id = #Day.category_id AND r.rule_id = 4), 0)
    -- The status of the day.
    UPDATE #Day SET
        leave_id = (SELECT max(l.leave_id) FROM emp_leave_entry l WHERE l.employee_id = #Day.emp_id AND isnull(l.is_approved, 'A') = 'A'
            AND #Day.att_date BETWEEN convert(varchar(10), l.leave_from, 101) AND l.leave_till),
        leave_status = isnull((SELECT max(l.leave_status) FROM emp_leave_entry l WHERE l.employee_id = #Day.emp_id AND isnull(l.is_approved, 'A') = 'A'
            AND #Day.att_date BETWEEN convert(varchar(10), l.leave_from, 101) AND l.leave_till), '')
    UPDATE #Day SET work_id = 1003 WHERE EXISTS (SELECT 1 FROM holidaygroup_master g INNER JOIN holiday_master h ON h.id = g.holiday_id
        WHERE g.id = #Day.holiday_group AND convert(varchar(10), h.[date], 112) = convert(varchar(10), #Day.att_date, 112))
    UPDATE #Day SET work_id = 1001 WHERE work_id = 0 AND EXISTS (SELECT 1 FROM category_master_tra c WHERE c.id = #Day.category_id
        AND c.first_weekly_off = datename(weekday, #Day.att_date))
    UPDATE #Day SET work_id = 1002 WHERE work_id = 0 AND EXISTS (SELECT 1 FROM category_master_tra c WHERE c.id = #Day.category_id
        AND c.second_weekly_off = datename(weekday, #Day.att_date))
        AND (NOT EXISTS (SELECT 1 FROM secondweeklyoff_tra w WHERE w.category_id = #Day.category_id)
            OR EXISTS (SELECT 1 FROM secondweeklyoff_tra w WHERE w.category_id = #Day.category_id AND w.weekday_no = (day(#Day.att_date) + 6) / 7))
    UPDATE #Day SET work_id = isnull(leave_id, 0) WHERE isnull(leave_id, 0) > 0
        AND (work_id = 0
            OR (work_id IN (1001, 1002) AND EXISTS (SELECT 1 FROM #Rule r WHERE r.category_id = #Day.category_id AND r.rule_id = 25))
            OR (work_id = 1003 AND EXISTS (SELECT 1 FROM #Rule r WHERE r.category_id = #Day.category_id AND r.rule_id = 26)))
    UPDATE #Day SET work_id = 1005 WHERE work_id = 0 AND (in_time IS NOT NULL
        OR EXISTS (SELECT 1 FROM #Rule r WHERE r.category_id = #Day.category_id AND r.rule_id = 19))
    UPDATE #Day SET work_id = 1004 WHERE work_id = 0
    UPDATE #Day SET work_id = 1004, remarks = 'Short Work' WHERE work_id = 1005 AND in_time IS NOT NULL
        AND tot_min < isnull((SELECT r.time_value FROM #Rule r WHERE r.category_id = #Day.category_id AND r.rule_id = 9), 0)
    UPDATE #Day SET day_status = 'Half Day', remarks = 'Short Work' WHERE work_id = 1005 AND in_time IS NOT NULL
        AND tot_min < isnull((SELECT r.time_value FROM #Rule r WHERE r.category_id = #Day.category_id AND r.rule_id = 8), 0)
    UPDATE #Day SET day_status = 'Half Day', remarks = 'Late' WHERE work_id = 1005 AND late_min > 0
        AND EXISTS (SELECT 1 FROM #Rule r WHERE r.category_id = #Day.category_id AND r.rule_id = 10 AND r.time_value <=
            (SELECT count(*) FROM #Day b WHERE b.emp_id = #Day.emp_id AND b.late_min > 0 AND b.work_id = 1005 AND b.att_date < #Day.att_date
                AND month(b.att_date) = month(#Day.att_date) AND year(b.att_date) = year(#Day.att_date)))
    UPDATE #Day SET work_id = 1004 WHERE work_id IN (1001, 1002)
        AND EXISTS (SELECT 1 FROM #Rule r WHERE r.category_id = #Day.category_id AND r.rule_id = 3)
        AND EXISTS (SELECT 1 FROM #Day b WHERE b.emp_id = #Day.emp_id AND b.att_date = dateadd(day, -1, #Day.att_date) AND b.work_id = 1004)
        AND EXISTS (SELECT 1 FROM #Day b WHERE b.emp_id = #Day.emp_id AND b.att_date = dateadd(day, 1, #Day.att_date) AND b.work_id = 1004)
    UPDATE #Day SET work_id = 1004 WHERE work_id = 1003
        AND EXISTS (SELECT 1 FROM #Rule r WHERE r.category_id = #Day.category_id AND r.rule_id = 21)
        AND EXISTS (SELECT 1 FROM #Day b WHERE b.emp_id = #Day.emp_id AND b.att_date = dateadd(day, -1, #Day.att_date) AND b.work_id = 1004)
        AND EXISTS (SELECT 1 FROM #Day b WHERE b.emp_id = #Day.emp_id AND b.att_date = dateadd(day, 1, #Day.att_date) AND b.work_id = 1004)
    UPDATE #Day SET ot_min = tot_min WHERE work_id IN (1001, 1002, 1003) AND tot_min > 0
        AND EXISTS (SELECT 1 FROM #Rule r WHERE r.category_id = #Day.category_id AND r.rule_id = 27)
    UPDATE #Day SET ot_min = 0 WHERE work_id IN (1001, 1002, 1003)
        AND NOT EXISTS (SELECT 1 FROM #Rule r WHERE r.category_id = #Day.category_id AND r.rule_id = 27)
    UPDATE #Day SET work_id = 1007, remarks = '' WHERE att_date < convert(varchar(10), join_date, 101)
        OR (convert(varchar(10), left_date, 103) <> '01/01/1900' AND att_date > left_date)
    UPDATE #Day SET I_half = work_id, II_half = work_id
    UPDATE #Day SET II_half = 1004 WHERE day_status = 'Half Day' AND work_id = 1005
    UPDATE #Day SET day_status = 'Half Day', II_half = CASE WHEN in_time IS NULL THEN 1004 ELSE 1005 END
        WHERE work_id = leave_id AND leave_id > 0 AND leave_status = 'Half Day'
    UPDATE #Day SET late_min = 0, early_min = 0 WHERE work_id <> 1005
    -- The days replace those processed before.
    DELETE FROM FinalDay_Attendance WHERE Emp_id IN (SELECT emp_id FROM #Emp) AND Att_month >= @dFrom AND Att_month < dateadd(day, 1, @dTo)
    INSERT INTO FinalDay_Attendance (Att_month, Emp_id, Card_Number, In_Time, Out_Time, Tot_Min, Dev_Id, Punch_Tag, Aprved_Tag, Apl_userid, comp_id,
            work_status, continu_work, shiftgroup_id, shift_id, break_minute, ot_minute, shift_late_minute, early_dep_minute, apply_short_leave,
            remarks, work_id, day_status, I_Half, II_Half, leave_id)
        SELECT d.att_date, d.emp_id, d.card_no, d.in_time, d.out_time, d.tot_min, cast(isnull(v.Dev_Id, 0) AS nvarchar(50)), d.punch_tag, d.aprved_tag, 0,
            d.comp_id, d.work_id, 'N', d.shiftgroup_id, d.shift_id, d.break_minute, d.ot_min, d.late_min, d.early_min, 'No', d.remarks, d.work_id,
            d.day_status, d.I_half, d.II_half, d.leave_id
        FROM #Day d LEFT OUTER JOIN Device_info v ON v.Dev_Code = d.in_dev
    -- The days as Attendance_Process shows them: FinalDay_Attendance's columns in its order (the form saves them
    -- back by bulk copy), then the employee's name.
    SELECT f.Att_month, f.Emp_id AS emp_id, f.Card_Number AS card_number, f.In_Time AS enter_time, f.Out_Time AS out_time, f.Tot_Min AS tot_min,
        cast(f.Dev_Id AS int) AS dev_id, f.Punch_Tag AS punch_tag, f.Aprved_Tag AS aprved_tag, f.Apl_userid AS apl_userid, f.comp_id, f.work_status,
        f.continu_work, f.shiftgroup_id, f.shift_id, f.break_minute, f.ot_minute, f.shift_late_minute, f.early_dep_minute, f.apply_short_leave,
        f.remarks AS Remarks, f.work_id, f.day_status, f.I_Half, f.II_Half, f.leave_id,
        ltrim(rtrim(isnull(e.employee_fname, ''))) + ' ' + ltrim(rtrim(isnull(e.employee_lname, ''))) AS [Employee Name]
    FROM FinalDay_Attendance f INNER JOIN employees e ON e.employee_id = f.Emp_id
    WHERE f.Emp_id IN (SELECT emp_id FROM #Emp) AND f.Att_month >= @dFrom AND f.Att_month < dateadd(day, 1, @dTo)
    ORDER BY e.employee_code, f.Att_month
END
GO
-- One employee's days: processed, then returned (punch correction's Calculate).
CREATE PROCEDURE Attendance_Process @dt_Start datetime, @dt_End datetime, @strEmpId varchar(8000)
AS
BEGIN
    EXEC Attendance_Process_All @dt_Start, @dt_End, @strEmpId
END
GO
-- Same as Attendance_Process_All (the report caller's daily recalculation).
CREATE PROCEDURE Attendance_Process_Daily @dt_Start datetime, @dt_End datetime, @strEmpId varchar(8000)
AS
BEGIN
    EXEC Attendance_Process_All @dt_Start, @dt_End, @strEmpId
END
GO
-- The month's totals of each employee as Get_Emp_emp_working_tra lists them (minutes as hours:minutes).
CREATE PROCEDURE Get_Emp_emp_working_tra @intMonth int, @intYear int, @strEmpId varchar(8000)
AS
BEGIN
    DECLARE @list varchar(8000), @pos int
    CREATE TABLE #EmpMonth (emp_id int)
    IF EXISTS (SELECT 1 FROM sysobjects WHERE name = @strEmpId AND xtype = 'U')
        EXEC ('insert into #EmpMonth select distinct emp_id from ' + @strEmpId)
    ELSE
    BEGIN
        SET @list = replace(isnull(@strEmpId, ''), ' ', '') + ','
        WHILE charindex(',', @list) > 0
        BEGIN
            SET @pos = charindex(',', @list)
            IF @pos > 1 AND isnumeric(left(@list, @pos - 1)) = 1
                INSERT INTO #EmpMonth VALUES (cast(left(@list, @pos - 1) AS int))
            SET @list = substring(@list, @pos + 1, 8000)
        END
    END
    SELECT a.month_date AS att_month, a.employee_id AS emp_id, isnull(b.card_no, '') AS card_number, isnull(b.employee_code, '') AS [Employee Code],
        ltrim(rtrim(isnull(b.employee_fname, ''))) + ' ' + ltrim(rtrim(isnull(b.employee_lname, ''))) AS [Employee Name],
        a.tot_absent AS total_absent, a.tot_present AS total_present, a.tot_leave AS total_leave, a.tot_holiday AS total_holiday,
        a.tot_att_days AS total_days, a.tot_weeklyoff AS total_weeklyoff,
        cast(cast(isnull(a.tot_ot, 0) AS int) / 60 AS varchar(10)) + ':' + right('0' + cast(cast(isnull(a.tot_ot, 0) AS int) % 60 AS varchar(2)), 2) AS total_ot,
        cast(cast(isnull(a.tot_minute, 0) AS int) / 60 AS varchar(10)) + ':' + right('0' + cast(cast(isnull(a.tot_minute, 0) AS int) % 60 AS varchar(2)), 2) AS total_minute,
        a.total_od,
        CASE WHEN isnumeric(b.employee_code) = 1 THEN right(replicate('0', 49) + ltrim(rtrim(b.employee_code)), 49) ELSE ltrim(rtrim(b.employee_code)) END AS Row_num
    FROM emp_working_tra a INNER JOIN employees b ON a.employee_id = b.employee_id
    WHERE month(a.month_date) = @intMonth AND year(a.month_date) = @intYear AND a.employee_id IN (SELECT emp_id FROM #EmpMonth)
    ORDER BY Row_num
END
GO
-- Totals the processed days of the month that starts on @dt_Start (to the day before the same date of the next
-- month) into emp_working_tra for the employees in @strEmpId, and returns them as Get_Emp_emp_working_tra does.
-- Each half of a day counts half a day of its status (I_Half, II_Half); attendance days are the paid ones:
-- present, leave, on duty, holidays and weekly offs.
CREATE PROCEDURE Insert_All_AttendanceMaster @dt_Start datetime, @strEmpId varchar(8000)
AS
BEGIN
    DECLARE @dFrom datetime, @dTo datetime, @list varchar(8000), @pos int, @intMonth int, @intYear int
    SET @dFrom = convert(varchar(10), @dt_Start, 101)
    SET @dTo = dateadd(month, 1, @dFrom)
    SET @intMonth = month(@dFrom)
    SET @intYear = year(@dFrom)
    CREATE TABLE #Emp (emp_id int)
    IF EXISTS (SELECT 1 FROM sysobjects WHERE name = @strEmpId AND xtype = 'U')
        EXEC ('insert into #Emp select distinct emp_id from ' + @strEmpId)
    ELSE
    BEGIN
        SET @list = replace(isnull(@strEmpId, ''), ' ', '') + ','
        WHILE charindex(',', @list) > 0
        BEGIN
            SET @pos = charindex(',', @list)
            IF @pos > 1 AND isnumeric(left(@list, @pos - 1)) = 1
                INSERT INTO #Emp VALUES (cast(left(@list, @pos - 1) AS int))
            SET @list = substring(@list, @pos + 1, 8000)
        END
    END
    SELECT f.Emp_id,
        sum(CASE WHEN f.I_Half = 1005 THEN 0.5 ELSE 0 END + CASE WHEN f.II_Half = 1005 THEN 0.5 ELSE 0 END) AS present,
        sum(CASE WHEN f.I_Half = 1004 THEN 0.5 ELSE 0 END + CASE WHEN f.II_Half = 1004 THEN 0.5 ELSE 0 END) AS absent,
        sum(CASE WHEN f.I_Half > 0 AND f.I_Half NOT BETWEEN 1001 AND 1007 THEN 0.5 ELSE 0 END
            + CASE WHEN f.II_Half > 0 AND f.II_Half NOT BETWEEN 1001 AND 1007 THEN 0.5 ELSE 0 END) AS on_leave,
        sum(CASE WHEN f.I_Half = 1003 THEN 0.5 ELSE 0 END + CASE WHEN f.II_Half = 1003 THEN 0.5 ELSE 0 END) AS holiday,
        sum(CASE WHEN f.I_Half IN (1001, 1002) THEN 0.5 ELSE 0 END + CASE WHEN f.II_Half IN (1001, 1002) THEN 0.5 ELSE 0 END) AS weeklyoff,
        sum(CASE WHEN f.I_Half = 1006 THEN 0.5 ELSE 0 END + CASE WHEN f.II_Half = 1006 THEN 0.5 ELSE 0 END) AS on_duty,
        sum(isnull(f.ot_minute, 0)) AS ot, sum(isnull(f.Tot_Min, 0)) AS worked
        INTO #Total
        FROM FinalDay_Attendance f
        WHERE f.Emp_id IN (SELECT emp_id FROM #Emp) AND f.Att_month >= @dFrom AND f.Att_month < @dTo
        GROUP BY f.Emp_id
    DELETE FROM emp_working_tra WHERE month(month_date) = @intMonth AND year(month_date) = @intYear AND employee_id IN (SELECT emp_id FROM #Emp)
    INSERT INTO emp_working_tra (month_date, employee_id, tot_absent, tot_present, tot_leave, tot_holiday, tot_att_days, tot_weeklyoff, tot_ot,
            tot_minute, total_od)
        SELECT @dFrom, Emp_id, absent, present, on_leave, holiday, present + on_leave + holiday + weeklyoff + on_duty, weeklyoff, ot, worked, on_duty
        FROM #Total
    EXEC Get_Emp_emp_working_tra @intMonth, @intYear, @strEmpId
END
GO
-- The selected people of one day as the date-wise punch form edits them: first punch in, last punch out (both the
-- day at 00:00 without punches), with the day's processed status where there is one. After the form drops
-- Employee Code, Employee Name, shift_name, holiday_group, leave_group and tag_type, the columns are those of
-- Tran_DailyAttRec in its order (the form stages them there by bulk copy). @intRepType 1 keeps those without a
-- complete pair, 2 those with one. @strEmpId is the selected table (or list); @intSession, for students, the
-- session whose students count when none are selected.
CREATE PROCEDURE Attendance_Log_Daily_People @intRepType int, @dt_Start datetime, @dt_End datetime, @strEmpId varchar(8000), @strTagType varchar(10), @intSession int
AS
BEGIN
    DECLARE @dDay datetime, @list varchar(8000), @pos int
    SET @dDay = convert(varchar(10), @dt_End, 101)
    CREATE TABLE #People (emp_id int)
    IF EXISTS (SELECT 1 FROM sysobjects WHERE name = @strEmpId AND xtype = 'U')
        EXEC ('insert into #People select distinct emp_id from ' + @strEmpId)
    ELSE
    BEGIN
        SET @list = replace(isnull(@strEmpId, ''), ' ', '') + ','
        WHILE charindex(',', @list) > 0
        BEGIN
            SET @pos = charindex(',', @list)
            IF @pos > 1 AND isnumeric(left(@list, @pos - 1)) = 1
                INSERT INTO #People VALUES (cast(left(@list, @pos - 1) AS int))
            SET @list = substring(@list, @pos + 1, 8000)
        END
    END
    IF @strTagType = 'STUDENT' AND NOT EXISTS (SELECT 1 FROM #People)
        INSERT INTO #People SELECT student_id FROM student_master WHERE session_id = @intSession AND isnull(Is_delete, 'N') <> 'Y'
    CREATE TABLE #Person (emp_id int, code nvarchar(50), card_no nvarchar(50), name nvarchar(200), comp_id int, shift_groupid int, shift_id int,
        holiday_group int, leave_group int)
    IF @strTagType = 'STUDENT'
        INSERT INTO #Person SELECT s.student_id, isnull(s.enroll_no, isnull(s.admin_no, '')), isnull(s.Card_no, ''),
                ltrim(rtrim(isnull(s.stu_Fname, ''))) + ' ' + ltrim(rtrim(isnull(s.stu_Lname, ''))), isnull(s.school_id, 0), isnull(s.shift_groupid, 0),
                isnull(s.shift_id, 0), isnull(s.holiday_groupid, 0), 0
            FROM student_master s WHERE s.student_id IN (SELECT emp_id FROM #People)
    ELSE
        INSERT INTO #Person SELECT e.employee_id, ltrim(rtrim(isnull(e.employee_code, ''))), isnull(e.card_no, ''),
                ltrim(rtrim(isnull(e.employee_fname, ''))) + ' ' + ltrim(rtrim(isnull(e.employee_lname, ''))), isnull(e.comp_id, 0),
                isnull(e.shift_groupid, 0), isnull(e.shift_id, 0), isnull(e.holiday_group, 0), isnull(e.leave_group, 0)
            FROM employees e WHERE e.employee_id IN (SELECT emp_id FROM #People)
    SELECT p.Emp_id, min(p.Att_PunchRecDate) AS in_time, max(p.Att_PunchRecDate) AS out_time, count(*) AS punches INTO #DayPunch
        FROM Tran_DeviceAttRec p
        WHERE p.Emp_id IN (SELECT emp_id FROM #People) AND isnull(p.tag_type, 'EMPLOYEE') = @strTagType
            AND p.Att_PunchRecDate >= @dDay AND p.Att_PunchRecDate < dateadd(day, 1, @dDay)
        GROUP BY p.Emp_id
    SELECT dateadd(day, 1 - day(@dDay), @dDay) AS punch_month, a.emp_id, a.code AS [Employee Code], a.card_no AS Card_No, a.name AS [Employee Name],
        isnull(b.in_time, @dDay) AS enter_time, CASE WHEN b.punches > 1 THEN b.out_time ELSE isnull(b.in_time, @dDay) END AS out_time,
        CASE WHEN b.punches > 1 THEN datediff(minute, b.in_time, b.out_time) ELSE 0 END AS total_min, isnull(b.in_time, @dDay) AS att_punchdowndate,
        isnull(b.out_time, @dDay) AS Att_PunchRecDate, cast(isnull((SELECT max(t.Dev_Id) FROM Tran_DeviceAttRec t WHERE t.Emp_id = a.emp_id
            AND t.Att_PunchRecDate = b.in_time), '') AS nvarchar(50)) AS dev_id, cast('1' AS nvarchar(50)) AS dev_location,
        cast('IN/OUT' AS nvarchar(30)) AS dev_direction, isnull(b.in_time, @dDay) AS punch_rawdate, cast('Fp' AS nvarchar(30)) AS dev_verify,
        cast('Manual' AS nvarchar(30)) AS punch_tag, cast('A' AS nvarchar(1)) AS aprved_tag, 0 AS apl_userid, a.comp_id,
        isnull(f.I_Half, 0) AS I_half, isnull(f.II_Half, 0) AS II_half, isnull(f.Tot_Min, 0) AS total_minute, isnull(f.work_status, 0) AS work_status,
        cast('N' AS nvarchar(1)) AS continu_work, a.shift_groupid, isnull(s.name, '') AS shift_name, a.shift_id, isnull(f.break_minute, 0) AS break_minute,
        isnull(f.ot_minute, 0) AS ot_minute, isnull(f.shift_late_minute, 0) AS shift_late_minute, isnull(f.early_dep_minute, 0) AS early_dep_minute,
        cast('No' AS nvarchar(3)) AS apply_short_leave, cast(isnull(f.remarks, '') AS nvarchar(200)) AS Remarks, a.holiday_group, a.leave_group,
        isnull(f.work_id, 0) AS work_id, cast(isnull(f.day_status, '') AS nvarchar(30)) AS day_status, cast(@strTagType AS nvarchar(30)) AS tag_type
    FROM #Person a
        LEFT OUTER JOIN #DayPunch b ON b.Emp_id = a.emp_id
        LEFT OUTER JOIN shift_master s ON s.id = a.shift_id
        LEFT OUTER JOIN (SELECT Emp_id, Att_month, I_Half, II_Half, Tot_Min, work_status, break_minute, ot_minute, shift_late_minute, early_dep_minute,
                remarks, work_id, day_status FROM FinalDay_Attendance WHERE @strTagType = 'EMPLOYEE'
            UNION ALL SELECT stu_id, Att_month, work_id, work_id, Tot_Min, work_status, 0, 0, shift_late_minute, early_dep_minute, remarks, work_id,
                day_status FROM Student_Attendance WHERE @strTagType = 'STUDENT') f ON f.Emp_id = a.emp_id AND f.Att_month = @dDay
    WHERE @intRepType NOT IN (1, 2) OR (@intRepType = 1 AND isnull(b.punches, 0) < 2) OR (@intRepType = 2 AND b.punches > 1)
    ORDER BY a.code
END
GO
CREATE PROCEDURE Attendance_Log_Daily @intRepType int, @dt_Start datetime, @dt_End datetime, @strEmpId varchar(8000)
AS
BEGIN
    EXEC Attendance_Log_Daily_People @intRepType, @dt_Start, @dt_End, @strEmpId, 'EMPLOYEE', 0
END
GO
CREATE PROCEDURE Attendance_Log_Daily_stu @intRepType int, @dt_Start datetime, @dt_End datetime, @strEmpId varchar(8000), @session_id int
AS
BEGIN
    EXEC Attendance_Log_Daily_People @intRepType, @dt_Start, @dt_End, @strEmpId, 'STUDENT', @session_id
END
GO
-- Processes the students of session @session_id from @dt_Start to @dt_End into Student_Attendance by the rules of
-- their student group (studentgroup_master_tra, applied rules only): a day with punches is present (under rule 3,
-- Mark day wise attendance, only with two punches or more; under rule 2 one punch is enough), late minutes are
-- those after the start of the student's shift; days of the group's weekly offs (the second only in the weeks
-- student_secondweeklyoff_tra lists for the group, if it lists any) and of his holiday group are weekly off and
-- holiday; before admission or after leaving not applicable; otherwise absent. Days marked by hand (remarks
-- 'Manual') stay as they are.
CREATE PROCEDURE Attendance_Process_All_Stu_Adv @dt_Start datetime, @dt_End datetime, @session_id int
AS
BEGIN
    DECLARE @dFrom datetime, @dTo datetime, @d datetime
    SET @dFrom = convert(varchar(10), @dt_Start, 101)
    SET @dTo = convert(varchar(10), @dt_End, 101)
    CREATE TABLE #Dates (att_date datetime)
    SET @d = @dFrom
    WHILE @d <= @dTo
    BEGIN
        INSERT INTO #Dates VALUES (@d)
        SET @d = dateadd(day, 1, @d)
    END
    SELECT r.id AS group_id, r.rule_id INTO #Rule FROM studentgroup_master_tra r
        WHERE r.applied = 1 AND isnull(r.applicable_date, '1900-01-01') = (SELECT max(isnull(c.applicable_date, '1900-01-01')) FROM studentgroup_master_tra c WHERE c.id = r.id)
    CREATE TABLE #Day (stu_id int, att_date datetime, card_no nvarchar(50), comp_id int, group_id int, holiday_group int, shiftgroup_id int, shift_id int,
        admin_date datetime, left_date datetime, shift_start datetime, in_time datetime, out_time datetime, punches int, in_dev nvarchar(50),
        tot_min int, late_min int, work_id int)
    INSERT INTO #Day SELECT s.student_id, t.att_date, isnull(s.Card_no, ''), isnull(s.school_id, 0), isnull(s.stu_group_id, 0), isnull(s.holiday_groupid, 0),
            isnull(s.shift_groupid, 0), isnull(s.shift_id, 0), isnull(s.admin_date, '1900-01-01'), isnull(s.left_date, '1900-01-01'), NULL, NULL, NULL, 0, NULL,
            0, 0, 0
        FROM student_master s CROSS JOIN #Dates t WHERE s.session_id = @session_id AND isnull(s.Is_delete, 'N') <> 'Y'
    UPDATE #Day SET shift_start = (SELECT dateadd(minute, datepart(hour, m.shift_start) * 60 + datepart(minute, m.shift_start), #Day.att_date)
        FROM shift_master m WHERE m.id = #Day.shift_id)
    SELECT d.stu_id, d.att_date, p.Att_PunchRecDate AS punch_time, p.Dev_Id INTO #Punch
        FROM #Day d INNER JOIN Tran_DeviceAttRec p ON p.Emp_id = d.stu_id AND p.tag_type = 'STUDENT'
            AND p.Att_PunchRecDate >= d.att_date AND p.Att_PunchRecDate < dateadd(day, 1, d.att_date)
    UPDATE #Day SET
        punches = (SELECT count(*) FROM #Punch p WHERE p.stu_id = #Day.stu_id AND p.att_date = #Day.att_date),
        in_time = (SELECT min(p.punch_time) FROM #Punch p WHERE p.stu_id = #Day.stu_id AND p.att_date = #Day.att_date),
        out_time = (SELECT max(p.punch_time) FROM #Punch p WHERE p.stu_id = #Day.stu_id AND p.att_date = #Day.att_date)
    UPDATE #Day SET out_time = NULL WHERE punches < 2
    UPDATE #Day SET in_dev = (SELECT max(p.Dev_Id) FROM #Punch p WHERE p.stu_id = #Day.stu_id AND p.att_date = #Day.att_date AND p.punch_time = #Day.in_time),
        tot_min = isnull(datediff(minute, in_time, out_time), 0)
    UPDATE #Day SET late_min = datediff(minute, shift_start, in_time) WHERE in_time > shift_start
    UPDATE #Day SET work_id = 1003 WHERE EXISTS (SELECT 1 FROM holidaygroup_master g INNER JOIN holiday_master h ON h.id = g.holiday_id
        WHERE g.id = #Day.holiday_group AND convert(varchar(10), h.[date], 112) = convert(varchar(10), #Day.att_date, 112))
    UPDATE #Day SET work_id = 1001 WHERE work_id = 0 AND EXISTS (SELECT 1 FROM studentgroup_master_tra c WHERE c.id = #Day.group_id
        AND c.first_weekly_off = datename(weekday, #Day.att_date))
    UPDATE #Day SET work_id = 1002 WHERE work_id = 0 AND EXISTS (SELECT 1 FROM studentgroup_master_tra c WHERE c.id = #Day.group_id
        AND c.second_weekly_off = datename(weekday, #Day.att_date))
        AND (NOT EXISTS (SELECT 1 FROM student_secondweeklyoff_tra w WHERE w.studentgroup_id = #Day.group_id)
            OR EXISTS (SELECT 1 FROM student_secondweeklyoff_tra w WHERE w.studentgroup_id = #Day.group_id AND w.weekday_no = (day(#Day.att_date) + 6) / 7))
    UPDATE #Day SET work_id = 1005 WHERE work_id = 0 AND punches > 0
        AND (punches > 1 OR EXISTS (SELECT 1 FROM #Rule r WHERE r.group_id = #Day.group_id AND r.rule_id = 2)
            OR NOT EXISTS (SELECT 1 FROM #Rule r WHERE r.group_id = #Day.group_id AND r.rule_id = 3))
    UPDATE #Day SET work_id = 1004 WHERE work_id = 0
    UPDATE #Day SET work_id = 1007 WHERE att_date < convert(varchar(10), admin_date, 101)
        OR (convert(varchar(10), left_date, 103) <> '01/01/1900' AND att_date > left_date)
    UPDATE #Day SET late_min = 0 WHERE work_id <> 1005 OR late_min < 0
    DELETE FROM #Day WHERE EXISTS (SELECT 1 FROM Student_Attendance a WHERE a.stu_id = #Day.stu_id AND a.Att_month = #Day.att_date AND a.remarks = 'Manual')
    DELETE FROM Student_Attendance WHERE EXISTS (SELECT 1 FROM #Day d WHERE d.stu_id = Student_Attendance.stu_id AND d.att_date = Student_Attendance.Att_month)
    INSERT INTO Student_Attendance (Att_month, stu_id, Card_Number, In_Time, Out_Time, Tot_Min, Dev_Id, Punch_Tag, Aprved_Tag, Apl_userid, comp_id,
            work_status, shiftgroup_id, shift_id, shift_late_minute, early_dep_minute, remarks, work_id, day_status, session_id)
        SELECT d.att_date, d.stu_id, d.card_no, d.in_time, d.out_time, d.tot_min, isnull(d.in_dev, ''), '', 'A', 0, d.comp_id, d.work_id, d.shiftgroup_id,
            d.shift_id, d.late_min, 0, '', d.work_id, 'Full Day', @session_id
        FROM #Day d
END
GO
-- One student's punches (all students' with @intEmpId 0) in the range as in/out pairs of each day.
CREATE PROCEDURE Attendance_Log_Stu @dt_Start datetime, @dt_End datetime, @intEmpId int
AS
BEGIN
    SELECT p.Emp_id, p.Att_PunchRecDate, p.Dev_Id, convert(varchar(10), p.Att_PunchRecDate, 112) AS punch_day,
        row_number() OVER (PARTITION BY p.Emp_id, convert(varchar(10), p.Att_PunchRecDate, 112) ORDER BY p.Att_PunchRecDate) AS seq
        INTO #Punch FROM Tran_DeviceAttRec p
        WHERE (@intEmpId = 0 OR p.Emp_id = @intEmpId) AND p.Att_PunchRecDate BETWEEN @dt_Start AND @dt_End AND p.tag_type = 'STUDENT'
    SELECT a.Emp_id AS emp_id, isnull(s.enroll_no, isnull(s.admin_no, '')) AS [Enrollment No], isnull(s.Card_no, '') AS card_no,
        ltrim(rtrim(isnull(s.stu_Fname, ''))) + ' ' + ltrim(rtrim(isnull(s.stu_Lname, ''))) AS [Student Name],
        convert(varchar(10), a.Att_PunchRecDate, 101) AS punch_date, a.Att_PunchRecDate AS enter_time, isnull(b.Att_PunchRecDate, a.Att_PunchRecDate) AS out_time,
        isnull(datediff(minute, a.Att_PunchRecDate, b.Att_PunchRecDate), 0) AS total_min, a.Dev_Id AS dev_id, isnull(s.session_id, 0) AS session_id
    FROM #Punch a
        INNER JOIN student_master s ON s.student_id = a.Emp_id
        LEFT OUTER JOIN #Punch b ON b.Emp_id = a.Emp_id AND b.punch_day = a.punch_day AND b.seq = a.seq + 1
    WHERE a.seq % 2 = 1
    ORDER BY a.Att_PunchRecDate
END
GO
-- Deletes the punches of the students of the selected table in the range.
CREATE PROCEDURE sp_delete_punch_stu @dt_Start datetime, @dt_End datetime, @strEmpId varchar(100)
AS
BEGIN
    CREATE TABLE #Stu (emp_id int)
    IF EXISTS (SELECT 1 FROM sysobjects WHERE name = @strEmpId AND xtype = 'U')
        EXEC ('insert into #Stu select distinct emp_id from ' + @strEmpId)
    DELETE FROM Tran_DeviceAttRec WHERE Emp_id IN (SELECT emp_id FROM #Stu) AND tag_type = 'STUDENT'
        AND Att_PunchRecDate >= convert(varchar(10), @dt_Start, 101) AND Att_PunchRecDate < dateadd(day, 1, convert(varchar(10), @dt_End, 101))
END
GO
-- Each student of the selected table (all students of the session where it names none) with his status on each
-- day of the range: P present, A absent, H holiday, WO weekly off, NA not applicable (no processed day: A).
CREATE PROCEDURE SP_Stu_Attendance_Matrix @strEmpId varchar(8000), @dt_Start datetime, @dt_End datetime
AS
BEGIN
    CREATE TABLE #Stu (emp_id int)
    IF EXISTS (SELECT 1 FROM sysobjects WHERE name = @strEmpId AND xtype = 'U')
        EXEC ('insert into #Stu select distinct emp_id from ' + @strEmpId)
    IF NOT EXISTS (SELECT 1 FROM #Stu)
        INSERT INTO #Stu SELECT student_id FROM student_master WHERE isnull(Is_delete, 'N') <> 'Y'
            AND (isnumeric(@strEmpId) = 0 OR session_id = cast(@strEmpId AS int))
    SELECT s.student_id, isnull(s.enroll_no, isnull(s.admin_no, '')) AS [Enrollment No], isnull(s.Card_no, '') AS [Card No],
        ltrim(rtrim(isnull(s.stu_Fname, ''))) + ' ' + ltrim(rtrim(isnull(s.stu_Lname, ''))) AS [Student Name], isnull(c.class_name, '') AS Class,
        a.Att_month AS [Date], a.In_Time AS [In Time], a.Out_Time AS [Out Time], isnull(m.disp_name, 'A') AS Status, isnull(a.remarks, '') AS Remarks
    FROM #Stu x
        INNER JOIN student_master s ON s.student_id = x.emp_id
        INNER JOIN Student_Attendance a ON a.stu_id = s.student_id AND a.Att_month BETWEEN convert(varchar(10), @dt_Start, 101) AND @dt_End
        LEFT OUTER JOIN class_master c ON c.id = s.class_id
        LEFT OUTER JOIN emp_common_master m ON m.id = a.work_id
    ORDER BY a.Att_month, [Enrollment No]
END
GO
-- Marks the students of the selected table present on each day of the range by hand (remarks 'Manual', which the
-- processing leaves alone).
CREATE PROCEDURE sp_StuAttendance_Matrix_add @dt_Start datetime, @dt_End datetime, @strEmpId nvarchar(100), @session int
AS
BEGIN
    DECLARE @d datetime, @dTo datetime
    CREATE TABLE #Stu (emp_id int)
    IF EXISTS (SELECT 1 FROM sysobjects WHERE name = @strEmpId AND xtype = 'U')
        EXEC ('insert into #Stu select distinct emp_id from ' + @strEmpId)
    SET @d = convert(varchar(10), @dt_Start, 101)
    SET @dTo = convert(varchar(10), @dt_End, 101)
    WHILE @d <= @dTo
    BEGIN
        DELETE FROM Student_Attendance WHERE Att_month = @d AND stu_id IN (SELECT emp_id FROM #Stu)
        INSERT INTO Student_Attendance (Att_month, stu_id, Card_Number, Tot_Min, Dev_Id, Punch_Tag, Aprved_Tag, Apl_userid, comp_id, work_status,
                shiftgroup_id, shift_id, shift_late_minute, early_dep_minute, remarks, work_id, day_status, session_id)
            SELECT @d, s.student_id, isnull(s.Card_no, ''), 0, '', 'Manual', 'A', 0, isnull(s.school_id, 0), 1005, isnull(s.shift_groupid, 0),
                isnull(s.shift_id, 0), 0, 0, 'Manual', 1005, 'Full Day', @session
            FROM student_master s WHERE s.student_id IN (SELECT emp_id FROM #Stu)
        SET @d = dateadd(day, 1, @d)
    END
END
GO
-- Marks the students of the selected table absent on each day of the range by hand.
CREATE PROCEDURE sp_DeleteStu_Attendance @dt_Start datetime, @dt_End datetime, @strEmpId varchar(100)
AS
BEGIN
    CREATE TABLE #Stu (emp_id int)
    IF EXISTS (SELECT 1 FROM sysobjects WHERE name = @strEmpId AND xtype = 'U')
        EXEC ('insert into #Stu select distinct emp_id from ' + @strEmpId)
    UPDATE Student_Attendance SET work_id = 1004, work_status = 1004, remarks = 'Manual', In_Time = NULL, Out_Time = NULL, Tot_Min = 0
        WHERE stu_id IN (SELECT emp_id FROM #Stu) AND Att_month BETWEEN convert(varchar(10), @dt_Start, 101) AND @dt_End
END
GO
