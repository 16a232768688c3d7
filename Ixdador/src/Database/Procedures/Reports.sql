-- The employee reports: daily and monthly attendance, punches, salary, employee information, leave, on duty and
-- shift schedule (TORMENEXDevice.GetReport_DataSet, callers 1 to 10). Each reads what attendance processing wrote:
-- FinalDay_Attendance, one row per employee per day (work_id the day's status, an emp_common_master id: 1001 and
-- 1002 weekly offs, 1003 holiday, 1004 absent, 1005 present, 1006 on duty, 1007 not applicable, else the leave
-- type of a leave day; I_Half and II_Half the status of each half), and emp_working_tra, the month's totals.
-- @strEmpId names the selected-employee table (ModGeneral.CraeteStaticBulk_EmpTable, column emp_id) or lists
-- employee ids separated by commas. Times of day are shown as hours:minutes. The helpers MySP_ReportEmployees,
-- MySP_ReportDays, MySP_ReportPunches, MySP_SalaryPaid and sp_Leave_Days fill temporary tables their caller creates
-- (#RptEmp, #RptDay, #RptPunch, #RptPay, #RptLeaveDay), as an INSERT ... EXEC can't be nested.

-- The employees of @strEmpId into #RptEmp with the columns the reports show of each; row_num orders them by code.
CREATE PROCEDURE MySP_ReportEmployees @strEmpId varchar(8000)
AS
BEGIN
    DECLARE @list varchar(8000), @pos int
    CREATE TABLE #RptList (emp_id int)
    IF EXISTS (SELECT 1 FROM sysobjects WHERE name = @strEmpId AND xtype = 'U')
        EXEC ('insert into #RptList select distinct emp_id from ' + @strEmpId)
    ELSE
    BEGIN
        SET @list = replace(isnull(@strEmpId, ''), ' ', '') + ','
        WHILE charindex(',', @list) > 0
        BEGIN
            SET @pos = charindex(',', @list)
            IF @pos > 1 AND isnumeric(left(@list, @pos - 1)) = 1
                INSERT INTO #RptList VALUES (cast(left(@list, @pos - 1) AS int))
            SET @list = substring(@list, @pos + 1, 8000)
        END
    END
    INSERT INTO #RptEmp SELECT a.employee_id, ltrim(rtrim(isnull(a.employee_code, ''))) AS [Employee Code],
        ltrim(rtrim(isnull(a.employee_fname, ''))) + ' ' + ltrim(rtrim(isnull(a.employee_lname, ''))) AS [Employee Name],
        isnull(a.card_no, '') AS card_no, ltrim(rtrim(isnull(a.father_fname, '') + ' ' + isnull(a.father_lname, ''))) AS [Father Name],
        isnull(b.name, '') AS Branch, isnull(c.name, '') AS Department, isnull(d.name, '') AS Designation, isnull(g.name, '') AS Grade,
        isnull(a.machine_no, '') AS [Machine No], isnull(s.school_nm, '') AS [Company Name],
        ltrim(isnull(s.addressL1, '') + ' ' + isnull(s.addressL2, '')) AS Comp_Address, isnull(a.shift_id, 0) AS shift_id,
        a.join_date, isnull(a.left_date, '1900-01-01') AS left_date,
        CASE WHEN isnumeric(a.employee_code) = 1 THEN right(replicate('0', 49) + ltrim(rtrim(a.employee_code)), 49) ELSE ltrim(rtrim(a.employee_code)) END AS row_num
    FROM employees a
        LEFT OUTER JOIN branch_master b ON a.branch_id = b.id
        LEFT OUTER JOIN emp_common_master c ON a.department_id = c.id AND c.tag_type = 'DEPARTMENT'
        LEFT OUTER JOIN emp_common_master d ON a.designation_id = d.id AND d.tag_type = 'DESIGNATION'
        LEFT OUTER JOIN emp_common_master g ON a.grade_id = g.id AND g.tag_type = 'GRADE'
        LEFT OUTER JOIN school_master s ON a.comp_id = s.id
    WHERE a.employee_id IN (SELECT emp_id FROM #RptList)
END
GO
-- The processed days of the employees of #RptEmp from @dtFrom to @dtTo into #RptDay, each half with its status, and each
-- day's counts (0.5 a half) of present, absent, leave, holiday, weekly off, on duty and paid days (all but absent
-- and not applicable); shift_start and shift_end are the day's shift placed on its date (the end on the next day
-- when it is not after the start).
CREATE PROCEDURE MySP_ReportDays @dtFrom datetime, @dtTo datetime
AS
BEGIN
    INSERT INTO #RptDay (employee_id, Att_month, In_Time, Out_Time, Tot_Min, ot_minute, late_minute, early_minute, work_id, I_Half, II_Half,
            shift_id, present, absent, on_leave, holiday, weeklyoff, on_duty, paid, status_name, status_code, half_code)
    SELECT f.Emp_id AS employee_id, f.Att_month, f.In_Time, f.Out_Time, isnull(f.Tot_Min, 0) AS Tot_Min, isnull(f.ot_minute, 0) AS ot_minute,
        isnull(f.shift_late_minute, 0) AS late_minute, isnull(f.early_dep_minute, 0) AS early_minute, f.work_id, f.I_Half, f.II_Half, f.shift_id,
        CASE WHEN f.I_Half = 1005 THEN 0.5 ELSE 0 END + CASE WHEN f.II_Half = 1005 THEN 0.5 ELSE 0 END AS present,
        CASE WHEN f.I_Half = 1004 THEN 0.5 ELSE 0 END + CASE WHEN f.II_Half = 1004 THEN 0.5 ELSE 0 END AS absent,
        CASE WHEN f.I_Half > 0 AND f.I_Half NOT BETWEEN 1001 AND 1007 THEN 0.5 ELSE 0 END
            + CASE WHEN f.II_Half > 0 AND f.II_Half NOT BETWEEN 1001 AND 1007 THEN 0.5 ELSE 0 END AS on_leave,
        CASE WHEN f.I_Half = 1003 THEN 0.5 ELSE 0 END + CASE WHEN f.II_Half = 1003 THEN 0.5 ELSE 0 END AS holiday,
        CASE WHEN f.I_Half IN (1001, 1002) THEN 0.5 ELSE 0 END + CASE WHEN f.II_Half IN (1001, 1002) THEN 0.5 ELSE 0 END AS weeklyoff,
        CASE WHEN f.I_Half = 1006 THEN 0.5 ELSE 0 END + CASE WHEN f.II_Half = 1006 THEN 0.5 ELSE 0 END AS on_duty,
        CASE WHEN f.I_Half > 0 AND f.I_Half NOT IN (1004, 1007) THEN 0.5 ELSE 0 END
            + CASE WHEN f.II_Half > 0 AND f.II_Half NOT IN (1004, 1007) THEN 0.5 ELSE 0 END AS paid,
        isnull(m.name, '') AS status_name, isnull(m.disp_name, '') AS status_code,
        CASE WHEN f.I_Half = f.II_Half THEN isnull(h1.disp_name, '') ELSE isnull(h1.disp_name, '') + '/' + isnull(h2.disp_name, '') END AS half_code
    FROM FinalDay_Attendance f
        INNER JOIN #RptEmp e ON e.employee_id = f.Emp_id
        LEFT OUTER JOIN emp_common_master m ON m.id = f.work_id
        LEFT OUTER JOIN emp_common_master h1 ON h1.id = f.I_Half
        LEFT OUTER JOIN emp_common_master h2 ON h2.id = f.II_Half
    WHERE f.Att_month >= convert(varchar(10), @dtFrom, 101) AND f.Att_month <= @dtTo
    UPDATE #RptDay SET
        shift_start = (SELECT dateadd(minute, datepart(hour, s.shift_start) * 60 + datepart(minute, s.shift_start), #RptDay.Att_month) FROM shift_master s WHERE s.id = #RptDay.shift_id),
        shift_end = (SELECT dateadd(minute, datepart(hour, s.shift_end) * 60 + datepart(minute, s.shift_end), #RptDay.Att_month) FROM shift_master s WHERE s.id = #RptDay.shift_id)
    UPDATE #RptDay SET shift_end = dateadd(day, 1, shift_end) WHERE shift_end <= shift_start
END
GO
-- Caller 1: the days of the range on which the employees were present (@intWorkId 1005), on duty (1006) or
-- absent (1004), for either half of the day.
CREATE PROCEDURE MySP_PresentAbsent @strEmpId varchar(8000), @dtFrom datetime, @dtTo datetime, @intWorkId int
AS
BEGIN
    CREATE TABLE #RptEmp (employee_id int, [Employee Code] nvarchar(50), [Employee Name] nvarchar(210), card_no nvarchar(50),
        [Father Name] nvarchar(210), Branch nvarchar(100), Department nvarchar(100), Designation nvarchar(100), Grade nvarchar(100),
        [Machine No] nvarchar(50), [Company Name] nvarchar(100), Comp_Address nvarchar(210), shift_id int, join_date datetime,
        left_date datetime, row_num nvarchar(60))
    EXEC MySP_ReportEmployees @strEmpId
    SELECT e.[Employee Code], e.[Employee Name], e.Branch, e.Department, e.Designation, e.Grade, e.card_no AS [Card No], e.[Machine No],
        isnull(f.In_Time, f.Att_month) AS att_punchrecdate, isnull(f.remarks, '') AS remarks, convert(varchar(10), f.Att_month, 103) AS Punch_Date,
        row_number() OVER (ORDER BY f.Att_month, e.row_num) AS Sr_NO, isnull(m.name, '') AS InOut, e.[Company Name], e.Comp_Address,
        isnull(f.Punch_Tag, '') AS punch_from, f.Aprved_Tag AS aprved_tag, isnull(s.name, '') AS shift,
        convert(varchar(5), f.In_Time, 108) AS in_time, convert(varchar(5), f.Out_Time, 108) AS out_time, e.row_num
    FROM FinalDay_Attendance f
        INNER JOIN #RptEmp e ON e.employee_id = f.Emp_id
        LEFT OUTER JOIN shift_master s ON s.id = f.shift_id
        LEFT OUTER JOIN emp_common_master m ON m.id = f.work_id
    WHERE f.Att_month >= convert(varchar(10), @dtFrom, 101) AND f.Att_month <= @dtTo AND (f.I_Half = @intWorkId OR f.II_Half = @intWorkId)
    ORDER BY f.Att_month, e.row_num
END
GO
-- The punches of the employees of #RptEmp in the range into #RptPunch, from the device @strDevId (Device_info.Dev_Id; 0 any) and of
-- @strPunchFrom ('Device', 'Manual'; 'All' any), numbered within each day; in_out is IN for the 1st, 3rd... punch
-- of a day and OUT for the others. @intPunchType keeps the days with an odd count of punches (1, a missed punch)
-- or an even one (2); 0 keeps all.
CREATE PROCEDURE MySP_ReportPunches @intPunchType int, @dtFrom datetime, @dtTo datetime, @strPunchFrom varchar(30), @strDevId varchar(30)
AS
BEGIN
    SELECT p.Emp_id AS employee_id, p.Att_PunchRecDate, convert(varchar(10), p.Att_PunchRecDate, 112) AS punch_day, isnull(p.Punch_Tag, '') AS punch_from,
        p.Aprved_Tag AS aprved_tag, isnull(p.remarks, '') AS remarks, p.punch_img, isnull(v.Dev_Name, p.Dev_Id) AS dev_name,
        row_number() OVER (PARTITION BY p.Emp_id, convert(varchar(10), p.Att_PunchRecDate, 112) ORDER BY p.Att_PunchRecDate) AS seq
        INTO #Punch
        FROM Tran_DeviceAttRec p
            INNER JOIN #RptEmp e ON e.employee_id = p.Emp_id
            LEFT OUTER JOIN Device_info v ON v.Dev_Code = p.Dev_Id
        WHERE p.Att_PunchRecDate BETWEEN @dtFrom AND @dtTo AND isnull(p.tag_type, 'EMPLOYEE') = 'EMPLOYEE'
            AND (isnull(@strPunchFrom, '') IN ('', 'All') OR p.Punch_Tag = @strPunchFrom)
            AND (isnull(@strDevId, '0') IN ('', '0') OR v.Dev_Id = cast(@strDevId AS int))
    SELECT employee_id, punch_day, count(*) AS punches INTO #PunchDay FROM #Punch GROUP BY employee_id, punch_day
    INSERT INTO #RptPunch SELECT e.*, p.Att_PunchRecDate, p.punch_day, p.punch_from, p.aprved_tag, p.remarks, p.punch_img, p.dev_name, p.seq, d.punches,
        CASE WHEN p.seq % 2 = 1 THEN 'IN' ELSE 'OUT' END AS in_out
    FROM #Punch p
        INNER JOIN #RptEmp e ON e.employee_id = p.employee_id
        INNER JOIN #PunchDay d ON d.employee_id = p.employee_id AND d.punch_day = p.punch_day
    WHERE isnull(@intPunchType, 0) = 0 OR (@intPunchType = 1 AND d.punches % 2 = 1) OR (@intPunchType = 2 AND d.punches % 2 = 0)
END
GO
-- Caller 2, GRPDETAIL: each punch.
CREATE PROCEDURE MySP_PunchDetail @intPunchType int, @dtFrom datetime, @dtTo datetime, @strEmpId varchar(8000), @strPunchFrom varchar(30), @strDevId varchar(30)
AS
BEGIN
    CREATE TABLE #RptEmp (employee_id int, [Employee Code] nvarchar(50), [Employee Name] nvarchar(210), card_no nvarchar(50),
        [Father Name] nvarchar(210), Branch nvarchar(100), Department nvarchar(100), Designation nvarchar(100), Grade nvarchar(100),
        [Machine No] nvarchar(50), [Company Name] nvarchar(100), Comp_Address nvarchar(210), shift_id int, join_date datetime,
        left_date datetime, row_num nvarchar(60))
    CREATE TABLE #RptPunch (employee_id int, [Employee Code] nvarchar(50), [Employee Name] nvarchar(210), card_no nvarchar(50), [Father Name] nvarchar(210),
        Branch nvarchar(100), Department nvarchar(100), Designation nvarchar(100), Grade nvarchar(100), [Machine No] nvarchar(50),
        [Company Name] nvarchar(100), Comp_Address nvarchar(210), shift_id int, join_date datetime, left_date datetime, row_num nvarchar(60),
        Att_PunchRecDate datetime, punch_day varchar(8), punch_from nvarchar(30), aprved_tag nvarchar(1), remarks nvarchar(100),
        punch_img varbinary(max), dev_name nvarchar(150), seq int, punches int, in_out varchar(3))
    EXEC MySP_ReportEmployees @strEmpId
    EXEC MySP_ReportPunches @intPunchType, @dtFrom, @dtTo, @strPunchFrom, @strDevId
    SELECT [Employee Code], [Employee Name], Branch, Department, Designation, Grade, card_no AS [Card No], [Machine No], Att_PunchRecDate AS att_punchrecdate,
        remarks, convert(varchar(10), Att_PunchRecDate, 103) AS Punch_Date, seq AS Sr_NO, in_out AS InOut, [Company Name], Comp_Address, punch_from, aprved_tag,
        dev_name AS shift, convert(varchar(5), Att_PunchRecDate, 108) AS in_time, '' AS out_time, row_num
    FROM #RptPunch ORDER BY row_num, Att_PunchRecDate
END
GO
-- Caller 2, PUNCH_IMAGE: each punch with the picture the terminal took and the employee's photo.
CREATE PROCEDURE MySP_PunchDetail_WithImage @intPunchType int, @dtFrom datetime, @dtTo datetime, @strEmpId varchar(8000), @strPunchFrom varchar(30), @strDevId varchar(30)
AS
BEGIN
    CREATE TABLE #RptEmp (employee_id int, [Employee Code] nvarchar(50), [Employee Name] nvarchar(210), card_no nvarchar(50),
        [Father Name] nvarchar(210), Branch nvarchar(100), Department nvarchar(100), Designation nvarchar(100), Grade nvarchar(100),
        [Machine No] nvarchar(50), [Company Name] nvarchar(100), Comp_Address nvarchar(210), shift_id int, join_date datetime,
        left_date datetime, row_num nvarchar(60))
    CREATE TABLE #RptPunch (employee_id int, [Employee Code] nvarchar(50), [Employee Name] nvarchar(210), card_no nvarchar(50), [Father Name] nvarchar(210),
        Branch nvarchar(100), Department nvarchar(100), Designation nvarchar(100), Grade nvarchar(100), [Machine No] nvarchar(50),
        [Company Name] nvarchar(100), Comp_Address nvarchar(210), shift_id int, join_date datetime, left_date datetime, row_num nvarchar(60),
        Att_PunchRecDate datetime, punch_day varchar(8), punch_from nvarchar(30), aprved_tag nvarchar(1), remarks nvarchar(100),
        punch_img varbinary(max), dev_name nvarchar(150), seq int, punches int, in_out varchar(3))
    EXEC MySP_ReportEmployees @strEmpId
    EXEC MySP_ReportPunches @intPunchType, @dtFrom, @dtTo, @strPunchFrom, @strDevId
    SELECT p.[Employee Code], p.[Employee Name], p.Branch, p.Department, p.Designation, p.Grade, p.card_no AS [Card No], p.[Machine No],
        p.Att_PunchRecDate AS att_punchrecdate, p.remarks, convert(varchar(10), p.Att_PunchRecDate, 103) AS Punch_Date, p.seq AS Sr_NO, p.in_out AS InOut,
        p.[Company Name], p.Comp_Address, p.punch_from, p.aprved_tag, p.dev_name AS shift, convert(varchar(5), p.Att_PunchRecDate, 108) AS in_time,
        '' AS out_time, p.punch_img, (SELECT max(i.img_data) FROM tbl_image i WHERE i.emp_id = p.employee_id AND i.img_tag = 'Employee_Photo') AS emp_img, p.row_num
    FROM #RptPunch p ORDER BY p.row_num, p.Att_PunchRecDate
END
GO
-- Caller 2, GRPSUMMARY: each day's first and last punch and how many there were.
CREATE PROCEDURE MySP_PunchSummary @intPunchType int, @dtFrom datetime, @dtTo datetime, @strEmpId varchar(8000), @strPunchFrom varchar(30), @strDevId varchar(30)
AS
BEGIN
    CREATE TABLE #RptEmp (employee_id int, [Employee Code] nvarchar(50), [Employee Name] nvarchar(210), card_no nvarchar(50),
        [Father Name] nvarchar(210), Branch nvarchar(100), Department nvarchar(100), Designation nvarchar(100), Grade nvarchar(100),
        [Machine No] nvarchar(50), [Company Name] nvarchar(100), Comp_Address nvarchar(210), shift_id int, join_date datetime,
        left_date datetime, row_num nvarchar(60))
    CREATE TABLE #RptPunch (employee_id int, [Employee Code] nvarchar(50), [Employee Name] nvarchar(210), card_no nvarchar(50), [Father Name] nvarchar(210),
        Branch nvarchar(100), Department nvarchar(100), Designation nvarchar(100), Grade nvarchar(100), [Machine No] nvarchar(50),
        [Company Name] nvarchar(100), Comp_Address nvarchar(210), shift_id int, join_date datetime, left_date datetime, row_num nvarchar(60),
        Att_PunchRecDate datetime, punch_day varchar(8), punch_from nvarchar(30), aprved_tag nvarchar(1), remarks nvarchar(100),
        punch_img varbinary(max), dev_name nvarchar(150), seq int, punches int, in_out varchar(3))
    EXEC MySP_ReportEmployees @strEmpId
    EXEC MySP_ReportPunches @intPunchType, @dtFrom, @dtTo, @strPunchFrom, @strDevId
    SELECT [Employee Code], [Employee Name], Branch, Department, Designation, Grade, card_no AS [Card No], [Machine No], min(Att_PunchRecDate) AS att_punchrecdate,
        CASE WHEN max(punches) % 2 = 1 THEN 'Missed Punch' ELSE '' END AS remarks, convert(varchar(10), min(Att_PunchRecDate), 103) AS Punch_Date,
        max(punches) AS Sr_NO, cast(max(punches) AS varchar(10)) + ' Punch(es)' AS InOut, [Company Name], Comp_Address,
        convert(varchar(5), min(Att_PunchRecDate), 108) AS in_time,
        CASE WHEN max(punches) > 1 THEN convert(varchar(5), max(Att_PunchRecDate), 108) ELSE '' END AS out_time, row_num
    FROM #RptPunch
    GROUP BY employee_id, punch_day, [Employee Code], [Employee Name], Branch, Department, Designation, Grade, card_no, [Machine No], [Company Name], Comp_Address, row_num
    ORDER BY row_num, punch_day
END
GO
-- Caller 2, MATRIX: each day's punches in one line.
CREATE PROCEDURE MySP_PunchMatrix @intPunchType int, @dtFrom datetime, @dtTo datetime, @strEmpId varchar(8000), @strPunchFrom varchar(30), @strDevId varchar(30)
AS
BEGIN
    DECLARE @intSeq int, @intMax int
    CREATE TABLE #RptEmp (employee_id int, [Employee Code] nvarchar(50), [Employee Name] nvarchar(210), card_no nvarchar(50),
        [Father Name] nvarchar(210), Branch nvarchar(100), Department nvarchar(100), Designation nvarchar(100), Grade nvarchar(100),
        [Machine No] nvarchar(50), [Company Name] nvarchar(100), Comp_Address nvarchar(210), shift_id int, join_date datetime,
        left_date datetime, row_num nvarchar(60))
    CREATE TABLE #RptPunch (employee_id int, [Employee Code] nvarchar(50), [Employee Name] nvarchar(210), card_no nvarchar(50), [Father Name] nvarchar(210),
        Branch nvarchar(100), Department nvarchar(100), Designation nvarchar(100), Grade nvarchar(100), [Machine No] nvarchar(50),
        [Company Name] nvarchar(100), Comp_Address nvarchar(210), shift_id int, join_date datetime, left_date datetime, row_num nvarchar(60),
        Att_PunchRecDate datetime, punch_day varchar(8), punch_from nvarchar(30), aprved_tag nvarchar(1), remarks nvarchar(100),
        punch_img varbinary(max), dev_name nvarchar(150), seq int, punches int, in_out varchar(3))
    EXEC MySP_ReportEmployees @strEmpId
    EXEC MySP_ReportPunches @intPunchType, @dtFrom, @dtTo, @strPunchFrom, @strDevId
    SELECT [Employee Code], [Employee Name], Branch, Department, Designation, Grade, card_no AS [Card No], [Machine No], Att_PunchRecDate AS att_punchrecdate,
        CASE WHEN punches % 2 = 1 THEN 'Missed Punch' ELSE '' END AS remarks, convert(varchar(10), Att_PunchRecDate, 103) AS Punch_Date, punches AS Sr_NO,
        cast(convert(varchar(5), Att_PunchRecDate, 108) AS nvarchar(400)) AS InOut, [Company Name], Comp_Address, row_num, employee_id, punch_day
        INTO #Matrix FROM #RptPunch WHERE seq = 1
    SET @intSeq = 2
    SELECT @intMax = isnull(max(seq), 0) FROM #RptPunch
    WHILE @intSeq <= @intMax
    BEGIN
        UPDATE #Matrix SET InOut = InOut + ', ' + (SELECT convert(varchar(5), p.Att_PunchRecDate, 108) FROM #RptPunch p
                WHERE p.employee_id = #Matrix.employee_id AND p.punch_day = #Matrix.punch_day AND p.seq = @intSeq)
            WHERE EXISTS (SELECT 1 FROM #RptPunch p WHERE p.employee_id = #Matrix.employee_id AND p.punch_day = #Matrix.punch_day AND p.seq = @intSeq)
        SET @intSeq = @intSeq + 1
    END
    SELECT [Employee Code], [Employee Name], Branch, Department, Designation, Grade, [Card No], [Machine No], att_punchrecdate, remarks, Punch_Date, Sr_NO,
        InOut, [Company Name], Comp_Address, row_num
    FROM #Matrix ORDER BY row_num, punch_day
END
GO
-- Caller 3: the processed days from @dtFrom to @dtTo, of the days punched in from @strPunchFrom ('Device',
-- 'Manual'; 'All' any) on device @strDevId (0 any), ordered by date (CARDWISE: by employee) within the grouping
-- @strGroupBy (A none, B location, C department, D designation, E machine code). @strRepType keeps DETAIL and
-- CARDWISE all days; LATE_ARR the late ones, EARLY_DEP those left early, OVERTIME those with overtime,
-- MISSED_PUNCH those without an out punch, TOTAL_LOSS those late or left early (total_loss their sum), HALFDAY
-- the half days (I_Half and II_Half show each half).
CREATE PROCEDURE MySP_DailyAttendance @strEmpId varchar(8000), @dtFrom datetime, @dtTo datetime, @strPunchFrom varchar(30), @strDevId varchar(30),
    @strGroupBy varchar(10), @strRepType varchar(30)
AS
BEGIN
    CREATE TABLE #RptEmp (employee_id int, [Employee Code] nvarchar(50), [Employee Name] nvarchar(210), card_no nvarchar(50),
        [Father Name] nvarchar(210), Branch nvarchar(100), Department nvarchar(100), Designation nvarchar(100), Grade nvarchar(100),
        [Machine No] nvarchar(50), [Company Name] nvarchar(100), Comp_Address nvarchar(210), shift_id int, join_date datetime,
        left_date datetime, row_num nvarchar(60))
    EXEC MySP_ReportEmployees @strEmpId
    SELECT e.[Employee Code], e.[Employee Name], e.Branch, e.Department, e.Designation, e.[Machine No], f.Att_month AS att_month, f.Emp_id AS emp_id,
        convert(varchar(5), f.In_Time, 108) AS in_time, convert(varchar(5), f.Out_Time, 108) AS out_time, isnull(f.Punch_Tag, '') AS punch_tag,
        f.Dev_Id AS dev_id, f.shiftgroup_id, f.shift_id, isnull(f.Tot_Min, 0) AS tot_min, isnull(f.ot_minute, 0) AS ot_minute,
        isnull(f.shift_late_minute, 0) AS shift_late_minute, isnull(f.early_dep_minute, 0) AS early_dep_minute, f.work_id, f.day_status,
        isnull(s.name, '') AS shift, convert(varchar(5), s.shift_start, 108) AS shift_start, convert(varchar(5), s.shift_end, 108) AS shift_end,
        isnull(m.name, '') AS work_status, isnull(g.name, '') AS Shift_Group, f.Card_Number AS card_number, convert(varchar(10), f.Att_month, 103) AS Att_Date,
        isnull(f.remarks, '') AS remarks,
        cast(isnull(f.Tot_Min, 0) / 60 AS varchar(10)) + ':' + right('0' + cast(isnull(f.Tot_Min, 0) % 60 AS varchar(2)), 2) AS tot_hrs,
        e.[Company Name], e.Comp_Address, isnull(f.Punch_Tag, '') AS punch_from, f.Aprved_Tag AS aprved_tag,
        isnull(h1.disp_name, '') AS I_Half, isnull(h2.disp_name, '') AS II_Half,
        isnull(f.shift_late_minute, 0) + isnull(f.early_dep_minute, 0) AS total_loss,
        CASE @strGroupBy WHEN 'B' THEN e.Branch WHEN 'C' THEN e.Department WHEN 'D' THEN e.Designation WHEN 'E' THEN e.[Machine No] ELSE '' END AS group_name,
        e.row_num
        INTO #Daily
    FROM FinalDay_Attendance f
        INNER JOIN #RptEmp e ON e.employee_id = f.Emp_id
        LEFT OUTER JOIN shift_master s ON s.id = f.shift_id
        LEFT OUTER JOIN emp_common_master m ON m.id = f.work_id
        LEFT OUTER JOIN emp_common_master g ON g.id = f.shiftgroup_id AND g.tag_type = 'SHIFTGROUP'
        LEFT OUTER JOIN emp_common_master h1 ON h1.id = f.I_Half
        LEFT OUTER JOIN emp_common_master h2 ON h2.id = f.II_Half
    WHERE f.Att_month >= convert(varchar(10), @dtFrom, 101) AND f.Att_month <= @dtTo
        AND (isnull(@strPunchFrom, '') IN ('', 'All') OR f.Punch_Tag = @strPunchFrom)
        AND (isnull(@strDevId, '0') IN ('', '0') OR f.Dev_Id = @strDevId)
        AND (@strRepType IN ('DETAIL', 'CARDWISE')
            OR (@strRepType = 'LATE_ARR' AND f.shift_late_minute > 0)
            OR (@strRepType = 'EARLY_DEP' AND f.early_dep_minute > 0)
            OR (@strRepType = 'OVERTIME' AND f.ot_minute > 0)
            OR (@strRepType = 'MISSED_PUNCH' AND f.In_Time IS NOT NULL AND f.Out_Time IS NULL)
            OR (@strRepType = 'TOTAL_LOSS' AND (f.shift_late_minute > 0 OR f.early_dep_minute > 0))
            OR (@strRepType = 'HALFDAY' AND f.day_status = 'Half Day'))
    IF @strRepType = 'CARDWISE'
        SELECT * FROM #Daily ORDER BY group_name, row_num, att_month
    ELSE
        SELECT * FROM #Daily ORDER BY att_month, group_name, row_num
END
GO
-- Caller 3, HALFDAY: the half days, with the status of each half.
CREATE PROCEDURE MySP_DailyAttendance_Session @strEmpId varchar(8000), @dtFrom datetime, @dtTo datetime, @strPunchFrom varchar(30), @strDevId varchar(30),
    @strGroupBy varchar(10)
AS
BEGIN
    EXEC MySP_DailyAttendance @strEmpId, @dtFrom, @dtTo, @strPunchFrom, @strDevId, @strGroupBy, 'HALFDAY'
END
GO
-- The salary of the month @intYear-@intMonth of the employees of #RptEmp into #RptPay: each allowance
-- (alw_nature E) and deduction (D) of the employee's latest rates of its nature in emp_allowance_tra up to
-- that month (alw_amount the monthly rate; the employee master saves earnings and deductions apart). An allowance is paid for the paid days of the processed month (emp_working_tra
-- tot_att_days) out of the days of the month; a deduction is taken whole.
CREATE PROCEDURE MySP_SalaryPaid @intYear int, @intMonth int
AS
BEGIN
    DECLARE @dMonth datetime, @intDays int
    SET @dMonth = cast(cast(@intYear AS varchar(4)) + right('0' + cast(@intMonth AS varchar(2)), 2) + '01' AS datetime)
    SET @intDays = datediff(day, @dMonth, dateadd(month, 1, @dMonth))
    SELECT a.employee_id, a.alw_nature, max(a.month_date) AS rate_month INTO #RateMonth
        FROM emp_allowance_tra a INNER JOIN #RptEmp e ON e.employee_id = a.employee_id
        WHERE a.month_date < dateadd(month, 1, @dMonth)
        GROUP BY a.employee_id, a.alw_nature
    INSERT INTO #RptPay SELECT @dMonth AS month_date, a.employee_id, a.alw_id, a.alw_name, a.alw_nature, isnull(a.alw_amount, 0) AS rate,
        CASE WHEN a.alw_nature = 'D' THEN isnull(a.alw_amount, 0)
            ELSE round(isnull(a.alw_amount, 0) * isnull(w.tot_att_days, 0) / @intDays, 2) END AS paid,
        isnull(w.tot_att_days, 0) AS days
    FROM emp_allowance_tra a
        INNER JOIN #RateMonth r ON r.employee_id = a.employee_id AND r.alw_nature = a.alw_nature AND r.rate_month = a.month_date
        LEFT OUTER JOIN emp_working_tra w ON w.employee_id = a.employee_id AND month(w.month_date) = @intMonth AND year(w.month_date) = @intYear
END
GO
-- Caller 4: the pay slip of each employee: his details, gross rate, deductions and net pay (paid) for the paid
-- days of the month.
CREATE PROCEDURE MySP_PaySlip @strEmpId varchar(8000), @intYear int, @intMonth int
AS
BEGIN
    CREATE TABLE #RptEmp (employee_id int, [Employee Code] nvarchar(50), [Employee Name] nvarchar(210), card_no nvarchar(50),
        [Father Name] nvarchar(210), Branch nvarchar(100), Department nvarchar(100), Designation nvarchar(100), Grade nvarchar(100),
        [Machine No] nvarchar(50), [Company Name] nvarchar(100), Comp_Address nvarchar(210), shift_id int, join_date datetime,
        left_date datetime, row_num nvarchar(60))
    CREATE TABLE #RptPay (month_date datetime, employee_id int, alw_id int, alw_name nvarchar(50), alw_nature nvarchar(1), rate float, paid float, days float)
    EXEC MySP_ReportEmployees @strEmpId
    EXEC MySP_SalaryPaid @intYear, @intMonth
    SELECT e.employee_id, e.[Employee Code] AS Employee_Code, e.card_no AS [Card No], e.[Employee Name], e.[Father Name], e.Branch AS Location, e.Department,
        e.Designation, convert(varchar(10), e.join_date, 103) AS [Joining Date], isnull(a.bank_account, '') AS bank_account,
        ltrim(isnull(a.res_address1, '') + ' ' + isnull(a.res_address2, '')) AS Address, isnull(a.res_mobile_no, '') AS [Mobile No],
        cast(cast(isnull(w.tot_minute, 0) AS int) / 60 AS varchar(10)) + ':' + right('0' + cast(cast(isnull(w.tot_minute, 0) AS int) % 60 AS varchar(2)), 2) AS tot_hour,
        sum(CASE WHEN p.alw_nature = 'D' THEN -p.paid ELSE p.paid END) AS paid, 1 AS sno, 'Paid Days' AS day_status, max(p.days) AS days,
        convert(varchar(10), a.birth_date, 103) AS dob, isnull(a.email, '') AS email, a.comp_id AS Comp_ID, e.[Company Name], e.Comp_Address,
        sum(CASE WHEN p.alw_nature = 'D' THEN 0 ELSE p.rate END) AS alw_rate, sum(CASE WHEN p.alw_nature = 'D' THEN p.rate ELSE 0 END) AS ded_rate,
        sum(CASE WHEN p.alw_nature = 'D' THEN p.paid ELSE 0 END) AS ded_amt, isnull(a.gender, '') AS gender, e.Grade, e.row_num
    FROM #RptEmp e
        INNER JOIN employees a ON a.employee_id = e.employee_id
        INNER JOIN #RptPay p ON p.employee_id = e.employee_id
        LEFT OUTER JOIN emp_working_tra w ON w.employee_id = e.employee_id AND month(w.month_date) = @intMonth AND year(w.month_date) = @intYear
    GROUP BY e.employee_id, e.[Employee Code], e.card_no, e.[Employee Name], e.[Father Name], e.Branch, e.Department, e.Designation, e.join_date,
        a.bank_account, a.res_address1, a.res_address2, a.res_mobile_no, w.tot_minute, a.birth_date, a.email, a.comp_id, e.[Company Name], e.Comp_Address,
        a.gender, e.Grade, e.row_num
    ORDER BY e.row_num
END
GO
-- The pay slip's earnings (caller 4): each allowance of each employee for the month.
CREATE PROCEDURE MySP_EmpEarningPaySlip @intYear int, @intMonth int
AS
BEGIN
    CREATE TABLE #RptEmp (employee_id int, [Employee Code] nvarchar(50), [Employee Name] nvarchar(210), card_no nvarchar(50),
        [Father Name] nvarchar(210), Branch nvarchar(100), Department nvarchar(100), Designation nvarchar(100), Grade nvarchar(100),
        [Machine No] nvarchar(50), [Company Name] nvarchar(100), Comp_Address nvarchar(210), shift_id int, join_date datetime,
        left_date datetime, row_num nvarchar(60))
    CREATE TABLE #RptPay (month_date datetime, employee_id int, alw_id int, alw_name nvarchar(50), alw_nature nvarchar(1), rate float, paid float, days float)
    INSERT INTO #RptEmp (employee_id) SELECT DISTINCT employee_id FROM emp_allowance_tra
    EXEC MySP_SalaryPaid @intYear, @intMonth
    SELECT month_date, employee_id, alw_id, alw_name, rate, paid FROM #RptPay WHERE alw_nature = 'E' ORDER BY employee_id, alw_id
END
GO
-- The pay slip's deductions (caller 4).
CREATE PROCEDURE MySP_EmpDedPaySlip @intYear int, @intMonth int
AS
BEGIN
    CREATE TABLE #RptEmp (employee_id int, [Employee Code] nvarchar(50), [Employee Name] nvarchar(210), card_no nvarchar(50),
        [Father Name] nvarchar(210), Branch nvarchar(100), Department nvarchar(100), Designation nvarchar(100), Grade nvarchar(100),
        [Machine No] nvarchar(50), [Company Name] nvarchar(100), Comp_Address nvarchar(210), shift_id int, join_date datetime,
        left_date datetime, row_num nvarchar(60))
    CREATE TABLE #RptPay (month_date datetime, employee_id int, alw_id int, alw_name nvarchar(50), alw_nature nvarchar(1), rate float, paid float, days float)
    INSERT INTO #RptEmp (employee_id) SELECT DISTINCT employee_id FROM emp_allowance_tra
    EXEC MySP_SalaryPaid @intYear, @intMonth
    SELECT month_date, employee_id, alw_id, alw_name, rate, paid FROM #RptPay WHERE alw_nature = 'D' ORDER BY employee_id, alw_id
END
GO
-- Caller 5, SUMMARY: each employee's days of the month (emp_working_tra), earnings, deductions and net pay (paid).
CREATE PROCEDURE MySP_SalarySummary @strEmpId varchar(8000), @intYear int, @intMonth int
AS
BEGIN
    CREATE TABLE #RptEmp (employee_id int, [Employee Code] nvarchar(50), [Employee Name] nvarchar(210), card_no nvarchar(50),
        [Father Name] nvarchar(210), Branch nvarchar(100), Department nvarchar(100), Designation nvarchar(100), Grade nvarchar(100),
        [Machine No] nvarchar(50), [Company Name] nvarchar(100), Comp_Address nvarchar(210), shift_id int, join_date datetime,
        left_date datetime, row_num nvarchar(60))
    CREATE TABLE #RptPay (month_date datetime, employee_id int, alw_id int, alw_name nvarchar(50), alw_nature nvarchar(1), rate float, paid float, days float)
    EXEC MySP_ReportEmployees @strEmpId
    EXEC MySP_SalaryPaid @intYear, @intMonth
    SELECT max(p.month_date) AS month_date, e.employee_id, isnull(w.tot_absent, 0) AS tot_absent, isnull(w.tot_present, 0) AS tot_present,
        isnull(w.tot_leave, 0) AS tot_leave, isnull(w.tot_holiday, 0) AS tot_holiday, isnull(w.tot_att_days, 0) AS tot_att_days,
        isnull(w.tot_weeklyoff, 0) AS tot_weeklyoff, isnull(w.tot_ot, 0) AS tot_ot, isnull(w.total_od, 0) AS total_od,
        sum(CASE WHEN p.alw_nature = 'E' THEN p.paid ELSE 0 END) AS earning, sum(CASE WHEN p.alw_nature = 'D' THEN p.paid ELSE 0 END) AS deduction,
        sum(CASE WHEN p.alw_nature = 'D' THEN -p.paid ELSE p.paid END) AS paid, e.[Employee Code] AS employee_code, e.[Employee Name], e.Branch,
        e.Department, e.Designation, e.[Machine No], e.[Company Name], e.Comp_Address, e.card_no, e.row_num
    FROM #RptEmp e
        INNER JOIN #RptPay p ON p.employee_id = e.employee_id
        LEFT OUTER JOIN emp_working_tra w ON w.employee_id = e.employee_id AND month(w.month_date) = @intMonth AND year(w.month_date) = @intYear
    GROUP BY e.employee_id, w.tot_absent, w.tot_present, w.tot_leave, w.tot_holiday, w.tot_att_days, w.tot_weeklyoff, w.tot_ot, w.total_od,
        e.[Employee Code], e.[Employee Name], e.Branch, e.Department, e.Designation, e.[Machine No], e.[Company Name], e.Comp_Address, e.card_no, e.row_num
    ORDER BY e.row_num
END
GO
-- Caller 5, PAIDMATRIX: each employee's amount paid of each allowance and deduction (Field_Name, Field_Value).
CREATE PROCEDURE MySP_SalaryPaidMatrix @strEmpId varchar(8000), @intYear int, @intMonth int
AS
BEGIN
    CREATE TABLE #RptEmp (employee_id int, [Employee Code] nvarchar(50), [Employee Name] nvarchar(210), card_no nvarchar(50),
        [Father Name] nvarchar(210), Branch nvarchar(100), Department nvarchar(100), Designation nvarchar(100), Grade nvarchar(100),
        [Machine No] nvarchar(50), [Company Name] nvarchar(100), Comp_Address nvarchar(210), shift_id int, join_date datetime,
        left_date datetime, row_num nvarchar(60))
    CREATE TABLE #RptPay (month_date datetime, employee_id int, alw_id int, alw_name nvarchar(50), alw_nature nvarchar(1), rate float, paid float, days float)
    EXEC MySP_ReportEmployees @strEmpId
    EXEC MySP_SalaryPaid @intYear, @intMonth
    SELECT p.month_date, e.employee_id, p.alw_id, p.alw_name, p.alw_nature, p.paid, p.alw_name AS Field_Name, cast(p.paid AS varchar(30)) AS Field_Value,
        e.[Employee Code] AS employee_code, e.[Employee Name], e.Branch, e.Department, e.Designation, e.[Machine No], e.[Company Name], e.card_no, e.row_num
    FROM #RptEmp e INNER JOIN #RptPay p ON p.employee_id = e.employee_id
    ORDER BY e.row_num, p.alw_nature DESC, p.alw_id
END
GO
-- Caller 5, RATEMATRIX: each employee's monthly rate of each allowance and deduction (Field_Name, Field_Value).
CREATE PROCEDURE MySP_SalaryRateMatrix @strEmpId varchar(8000), @intYear int, @intMonth int
AS
BEGIN
    CREATE TABLE #RptEmp (employee_id int, [Employee Code] nvarchar(50), [Employee Name] nvarchar(210), card_no nvarchar(50),
        [Father Name] nvarchar(210), Branch nvarchar(100), Department nvarchar(100), Designation nvarchar(100), Grade nvarchar(100),
        [Machine No] nvarchar(50), [Company Name] nvarchar(100), Comp_Address nvarchar(210), shift_id int, join_date datetime,
        left_date datetime, row_num nvarchar(60))
    CREATE TABLE #RptPay (month_date datetime, employee_id int, alw_id int, alw_name nvarchar(50), alw_nature nvarchar(1), rate float, paid float, days float)
    EXEC MySP_ReportEmployees @strEmpId
    EXEC MySP_SalaryPaid @intYear, @intMonth
    SELECT p.month_date, e.employee_id, p.alw_id, p.alw_name, p.alw_nature, p.rate AS paid, p.alw_name AS Field_Name, cast(p.rate AS varchar(30)) AS Field_Value,
        e.[Employee Code] AS employee_code, e.[Employee Name], e.Branch, e.Department, e.Designation, e.[Machine No], e.[Company Name], e.card_no, e.row_num
    FROM #RptEmp e INNER JOIN #RptPay p ON p.employee_id = e.employee_id
    ORDER BY e.row_num, p.alw_nature DESC, p.alw_id
END
GO
-- Caller 6, SUMMARY: each employee's days of the range (a half day counts 0.5), paid days (tot_att_days), hours
-- worked (tot_minute, tot_hour) and overtime (tot_ot, total_ot).
CREATE PROCEDURE MySP_MonthlySummary @strEmpId varchar(8000), @dtFrom datetime, @dtTo datetime
AS
BEGIN
    CREATE TABLE #RptEmp (employee_id int, [Employee Code] nvarchar(50), [Employee Name] nvarchar(210), card_no nvarchar(50),
        [Father Name] nvarchar(210), Branch nvarchar(100), Department nvarchar(100), Designation nvarchar(100), Grade nvarchar(100),
        [Machine No] nvarchar(50), [Company Name] nvarchar(100), Comp_Address nvarchar(210), shift_id int, join_date datetime,
        left_date datetime, row_num nvarchar(60))
    CREATE TABLE #RptDay (employee_id int, Att_month datetime, In_Time datetime, Out_Time datetime, Tot_Min int, ot_minute int, late_minute int,
        early_minute int, work_id int, I_Half int, II_Half int, shift_id int, present float, absent float, on_leave float, holiday float,
        weeklyoff float, on_duty float, paid float, status_name nvarchar(100), status_code nvarchar(100), half_code nvarchar(210),
        shift_start datetime, shift_end datetime)
    EXEC MySP_ReportEmployees @strEmpId
    EXEC MySP_ReportDays @dtFrom, @dtTo
    SELECT min(d.Att_month) AS month_date, e.employee_id, sum(d.absent) AS tot_absent, sum(d.present) AS tot_present, sum(d.on_leave) AS tot_leave,
        sum(d.holiday) AS tot_holiday, sum(d.paid) AS tot_att_days, sum(d.weeklyoff) AS tot_weeklyoff, sum(d.ot_minute) AS tot_ot,
        sum(d.Tot_Min) AS tot_minute, sum(d.on_duty) AS total_od,
        cast(sum(d.Tot_Min) / 60 AS varchar(10)) + ':' + right('0' + cast(sum(d.Tot_Min) % 60 AS varchar(2)), 2) AS tot_hour,
        cast(sum(d.ot_minute) / 60 AS varchar(10)) + ':' + right('0' + cast(sum(d.ot_minute) % 60 AS varchar(2)), 2) AS total_ot,
        e.[Employee Code] AS employee_code, e.[Employee Name], e.Branch, e.Department, e.Designation, e.[Machine No], e.[Company Name],
        e.Comp_Address, e.card_no, e.[Father Name] AS father_name, e.row_num
    FROM #RptEmp e INNER JOIN #RptDay d ON d.employee_id = e.employee_id
    GROUP BY e.employee_id, e.[Employee Code], e.[Employee Name], e.Branch, e.Department, e.Designation, e.[Machine No], e.[Company Name],
        e.Comp_Address, e.card_no, e.[Father Name], e.row_num
    ORDER BY e.row_num
END
GO
-- The days of the range, one row each per employee and day (sno the day of the month), with Field_Name the
-- date and Field_Value as @strKind asks: DETAIL the in and out time (the status on a day without punches),
-- MROLL the status code of the day (of each half, as P/A, when they differ), FORM12 the hours worked. Each row
-- also carries the employee's totals of the range.
CREATE PROCEDURE MySP_ReportDayRows @strEmpId varchar(8000), @dtFrom datetime, @dtTo datetime, @strKind varchar(30)
AS
BEGIN
    CREATE TABLE #RptEmp (employee_id int, [Employee Code] nvarchar(50), [Employee Name] nvarchar(210), card_no nvarchar(50),
        [Father Name] nvarchar(210), Branch nvarchar(100), Department nvarchar(100), Designation nvarchar(100), Grade nvarchar(100),
        [Machine No] nvarchar(50), [Company Name] nvarchar(100), Comp_Address nvarchar(210), shift_id int, join_date datetime,
        left_date datetime, row_num nvarchar(60))
    CREATE TABLE #RptDay (employee_id int, Att_month datetime, In_Time datetime, Out_Time datetime, Tot_Min int, ot_minute int, late_minute int,
        early_minute int, work_id int, I_Half int, II_Half int, shift_id int, present float, absent float, on_leave float, holiday float,
        weeklyoff float, on_duty float, paid float, status_name nvarchar(100), status_code nvarchar(100), half_code nvarchar(210),
        shift_start datetime, shift_end datetime)
    EXEC MySP_ReportEmployees @strEmpId
    EXEC MySP_ReportDays @dtFrom, @dtTo
    SELECT employee_id, sum(absent) AS tot_absent, sum(present) AS tot_present, sum(on_leave) AS tot_leave, sum(holiday) AS tot_holiday,
        sum(paid) AS tot_att_days, sum(weeklyoff) AS tot_weeklyoff, sum(ot_minute) AS tot_ot, sum(Tot_Min) AS tot_minute, sum(on_duty) AS total_od
        INTO #Total FROM #RptDay GROUP BY employee_id
    SELECT d.Att_month AS month_date, e.employee_id, t.tot_absent, t.tot_present, t.tot_leave, t.tot_holiday, t.tot_att_days, t.tot_weeklyoff,
        t.tot_ot, t.tot_minute, t.total_od,
        cast(t.tot_minute / 60 AS varchar(10)) + ':' + right('0' + cast(cast(t.tot_minute AS int) % 60 AS varchar(2)), 2) AS tot_hour,
        e.[Employee Code] AS employee_code, e.[Employee Name], e.Branch, e.Department, e.Designation, e.[Machine No], d.status_name AS day_status,
        day(d.Att_month) AS sno, convert(varchar(10), d.Att_month, 103) AS Field_Name,
        CASE @strKind
            WHEN 'MROLL' THEN d.half_code
            WHEN 'FORM12' THEN cast(d.Tot_Min / 60 AS varchar(10)) + ':' + right('0' + cast(d.Tot_Min % 60 AS varchar(2)), 2)
            ELSE CASE WHEN d.In_Time IS NULL THEN d.status_code
                ELSE convert(varchar(5), d.In_Time, 108) + '-' + isnull(convert(varchar(5), d.Out_Time, 108), '') END
        END AS Field_Value,
        e.[Company Name], e.Comp_Address, e.card_no, e.[Father Name] AS father_name, d.half_code AS I_II_half, e.row_num
    FROM #RptEmp e
        INNER JOIN #RptDay d ON d.employee_id = e.employee_id
        INNER JOIN #Total t ON t.employee_id = e.employee_id
    ORDER BY e.row_num, d.Att_month
END
GO
-- Caller 6, DETAIL: each day's in and out time.
CREATE PROCEDURE MySP_MonthlyDetail @strEmpId varchar(8000), @dtFrom datetime, @dtTo datetime
AS
BEGIN
    EXEC MySP_ReportDayRows @strEmpId, @dtFrom, @dtTo, 'DETAIL'
END
GO
-- Caller 6, MROLL: the muster roll, each day's status code.
CREATE PROCEDURE MySP_MusterRoll @strEmpId varchar(8000), @dtFrom datetime, @dtTo datetime
AS
BEGIN
    EXEC MySP_ReportDayRows @strEmpId, @dtFrom, @dtTo, 'MROLL'
END
GO
-- Caller 6, FORM12 (Emp_Info_PaySlip): the register of adult workers, each employee with his days worked (present
-- and on duty) and hours of the range.
CREATE PROCEDURE MySP_Form_12_Summary @strEmpId varchar(8000), @dtFrom datetime, @dtTo datetime
AS
BEGIN
    CREATE TABLE #RptEmp (employee_id int, [Employee Code] nvarchar(50), [Employee Name] nvarchar(210), card_no nvarchar(50),
        [Father Name] nvarchar(210), Branch nvarchar(100), Department nvarchar(100), Designation nvarchar(100), Grade nvarchar(100),
        [Machine No] nvarchar(50), [Company Name] nvarchar(100), Comp_Address nvarchar(210), shift_id int, join_date datetime,
        left_date datetime, row_num nvarchar(60))
    CREATE TABLE #RptDay (employee_id int, Att_month datetime, In_Time datetime, Out_Time datetime, Tot_Min int, ot_minute int, late_minute int,
        early_minute int, work_id int, I_Half int, II_Half int, shift_id int, present float, absent float, on_leave float, holiday float,
        weeklyoff float, on_duty float, paid float, status_name nvarchar(100), status_code nvarchar(100), half_code nvarchar(210),
        shift_start datetime, shift_end datetime)
    EXEC MySP_ReportEmployees @strEmpId
    EXEC MySP_ReportDays @dtFrom, @dtTo
    SELECT e.employee_id, e.[Employee Code] AS Employee_Code, e.card_no AS [Card No], e.[Employee Name], e.[Father Name], e.Branch AS Location,
        e.Department, e.Designation, convert(varchar(10), e.join_date, 103) AS [Joining Date],
        cast(sum(d.Tot_Min) / 60 AS varchar(10)) + ':' + right('0' + cast(sum(d.Tot_Min) % 60 AS varchar(2)), 2) AS tot_hour,
        1 AS sno, 'Days Worked' AS day_status, sum(d.present) + sum(d.on_duty) AS days, e.[Company Name], e.Comp_Address, e.Grade,
        CASE WHEN convert(varchar(10), e.left_date, 112) = '19000101' THEN '' ELSE convert(varchar(10), e.left_date, 103) END AS [Left Date], e.row_num
    FROM #RptEmp e INNER JOIN #RptDay d ON d.employee_id = e.employee_id
    GROUP BY e.employee_id, e.[Employee Code], e.card_no, e.[Employee Name], e.[Father Name], e.Branch, e.Department, e.Designation, e.join_date,
        e.[Company Name], e.Comp_Address, e.Grade, e.left_date, e.row_num
    ORDER BY e.row_num
END
GO
-- Caller 6, FORM12 (Salary_Report): the hours worked on each day.
CREATE PROCEDURE MySP_Form_12_Detail @strEmpId varchar(8000), @dtFrom datetime, @dtTo datetime
AS
BEGIN
    EXEC MySP_ReportDayRows @strEmpId, @dtFrom, @dtTo, 'FORM12'
END
GO
-- Caller 6, PR: the performance register, one row per employee, day and figure (Field_Name In, Out, Work, Late,
-- Early, OT, Status in that order as sno 1 to 7; month_date the day).
CREATE PROCEDURE MySP_PerformanceReg @strEmpId varchar(8000), @dtFrom datetime, @dtTo datetime
AS
BEGIN
    CREATE TABLE #RptEmp (employee_id int, [Employee Code] nvarchar(50), [Employee Name] nvarchar(210), card_no nvarchar(50),
        [Father Name] nvarchar(210), Branch nvarchar(100), Department nvarchar(100), Designation nvarchar(100), Grade nvarchar(100),
        [Machine No] nvarchar(50), [Company Name] nvarchar(100), Comp_Address nvarchar(210), shift_id int, join_date datetime,
        left_date datetime, row_num nvarchar(60))
    CREATE TABLE #RptDay (employee_id int, Att_month datetime, In_Time datetime, Out_Time datetime, Tot_Min int, ot_minute int, late_minute int,
        early_minute int, work_id int, I_Half int, II_Half int, shift_id int, present float, absent float, on_leave float, holiday float,
        weeklyoff float, on_duty float, paid float, status_name nvarchar(100), status_code nvarchar(100), half_code nvarchar(210),
        shift_start datetime, shift_end datetime)
    CREATE TABLE #Figure (sno int, Field_Name varchar(10))
    INSERT INTO #Figure VALUES (1, 'In')
    INSERT INTO #Figure VALUES (2, 'Out')
    INSERT INTO #Figure VALUES (3, 'Work')
    INSERT INTO #Figure VALUES (4, 'Late')
    INSERT INTO #Figure VALUES (5, 'Early')
    INSERT INTO #Figure VALUES (6, 'OT')
    INSERT INTO #Figure VALUES (7, 'Status')
    EXEC MySP_ReportEmployees @strEmpId
    EXEC MySP_ReportDays @dtFrom, @dtTo
    SELECT d.Att_month AS month_date, e.employee_id, d.Tot_Min AS tot_minute, d.ot_minute AS tot_ot, d.status_name AS day_status,
        e.[Employee Code] AS employee_code, e.[Employee Name], e.Branch, e.Department, e.Designation, e.[Machine No], g.sno, g.Field_Name,
        CASE g.sno
            WHEN 1 THEN isnull(convert(varchar(5), d.In_Time, 108), '')
            WHEN 2 THEN isnull(convert(varchar(5), d.Out_Time, 108), '')
            WHEN 3 THEN cast(d.Tot_Min / 60 AS varchar(10)) + ':' + right('0' + cast(d.Tot_Min % 60 AS varchar(2)), 2)
            WHEN 4 THEN cast(d.late_minute / 60 AS varchar(10)) + ':' + right('0' + cast(d.late_minute % 60 AS varchar(2)), 2)
            WHEN 5 THEN cast(d.early_minute / 60 AS varchar(10)) + ':' + right('0' + cast(d.early_minute % 60 AS varchar(2)), 2)
            WHEN 6 THEN cast(d.ot_minute / 60 AS varchar(10)) + ':' + right('0' + cast(d.ot_minute % 60 AS varchar(2)), 2)
            ELSE d.half_code
        END AS Field_Value,
        e.[Company Name], e.Comp_Address, e.card_no, e.row_num
    FROM #RptEmp e
        INNER JOIN #RptDay d ON d.employee_id = e.employee_id
        CROSS JOIN #Figure g
    ORDER BY e.row_num, d.Att_month, g.sno
END
GO
-- Caller 6, LATE_ARR, EARLY_ARR, EARLY_DEP, LATE_DEP, OVERTIME, ABSENT: the days the employee came late, came
-- before the shift's start, left early, left after the shift's end, worked overtime, or was absent (either half),
-- with those minutes (Field_Value, tot_ot) and the hours worked.
CREATE PROCEDURE MySP_PerformanceReg_Timing @strEmpId varchar(8000), @dtFrom datetime, @dtTo datetime, @strType varchar(30)
AS
BEGIN
    CREATE TABLE #RptEmp (employee_id int, [Employee Code] nvarchar(50), [Employee Name] nvarchar(210), card_no nvarchar(50),
        [Father Name] nvarchar(210), Branch nvarchar(100), Department nvarchar(100), Designation nvarchar(100), Grade nvarchar(100),
        [Machine No] nvarchar(50), [Company Name] nvarchar(100), Comp_Address nvarchar(210), shift_id int, join_date datetime,
        left_date datetime, row_num nvarchar(60))
    CREATE TABLE #RptDay (employee_id int, Att_month datetime, In_Time datetime, Out_Time datetime, Tot_Min int, ot_minute int, late_minute int,
        early_minute int, work_id int, I_Half int, II_Half int, shift_id int, present float, absent float, on_leave float, holiday float,
        weeklyoff float, on_duty float, paid float, status_name nvarchar(100), status_code nvarchar(100), half_code nvarchar(210),
        shift_start datetime, shift_end datetime)
    EXEC MySP_ReportEmployees @strEmpId
    EXEC MySP_ReportDays @dtFrom, @dtTo
    SELECT t.*, CASE @strType
            WHEN 'LATE_ARR' THEN t.late_minute
            WHEN 'EARLY_DEP' THEN t.early_minute
            WHEN 'OVERTIME' THEN t.ot_minute
            WHEN 'EARLY_ARR' THEN CASE WHEN t.In_Time < t.shift_start THEN datediff(minute, t.In_Time, t.shift_start) ELSE 0 END
            WHEN 'LATE_DEP' THEN CASE WHEN t.Out_Time > t.shift_end THEN datediff(minute, t.shift_end, t.Out_Time) ELSE 0 END
            ELSE 0 END AS minutes
        INTO #Kept FROM #RptDay t
    DELETE FROM #Kept WHERE (@strType = 'ABSENT' AND absent = 0) OR (@strType <> 'ABSENT' AND minutes <= 0)
    SELECT k.Att_month AS month_date, e.employee_id, k.Tot_Min AS tot_minute, k.minutes AS tot_ot, k.absent AS tot_absent,
        cast(k.Tot_Min / 60 AS varchar(10)) + ':' + right('0' + cast(k.Tot_Min % 60 AS varchar(2)), 2) AS tot_hour,
        e.[Employee Code] AS employee_code, e.[Employee Name], e.Branch, e.Department, e.Designation, e.[Machine No], k.status_name AS day_status,
        day(k.Att_month) AS sno, convert(varchar(10), k.Att_month, 103) AS Field_Name,
        CASE WHEN @strType = 'ABSENT' THEN k.half_code
            ELSE cast(k.minutes / 60 AS varchar(10)) + ':' + right('0' + cast(k.minutes % 60 AS varchar(2)), 2) END AS Field_Value,
        isnull(convert(varchar(5), k.In_Time, 108), '') + '-' + isnull(convert(varchar(5), k.Out_Time, 108), '') AS I_II_half,
        e.[Company Name], e.Comp_Address, e.card_no, e.row_num
    FROM #Kept k INNER JOIN #RptEmp e ON e.employee_id = k.employee_id
    ORDER BY e.row_num, k.Att_month
END
GO
-- Caller 6, E (each employee) and D (each department): days present, absent, on leave, holidays, weekly offs, on
-- duty and paid days of the range, each also as a percentage of the days, with hours worked and overtime.
CREATE PROCEDURE MySP_Performance_Percentage @strEmpId varchar(8000), @dtFrom datetime, @dtTo datetime, @strType varchar(10)
AS
BEGIN
    CREATE TABLE #RptEmp (employee_id int, [Employee Code] nvarchar(50), [Employee Name] nvarchar(210), card_no nvarchar(50),
        [Father Name] nvarchar(210), Branch nvarchar(100), Department nvarchar(100), Designation nvarchar(100), Grade nvarchar(100),
        [Machine No] nvarchar(50), [Company Name] nvarchar(100), Comp_Address nvarchar(210), shift_id int, join_date datetime,
        left_date datetime, row_num nvarchar(60))
    CREATE TABLE #RptDay (employee_id int, Att_month datetime, In_Time datetime, Out_Time datetime, Tot_Min int, ot_minute int, late_minute int,
        early_minute int, work_id int, I_Half int, II_Half int, shift_id int, present float, absent float, on_leave float, holiday float,
        weeklyoff float, on_duty float, paid float, status_name nvarchar(100), status_code nvarchar(100), half_code nvarchar(210),
        shift_start datetime, shift_end datetime)
    EXEC MySP_ReportEmployees @strEmpId
    EXEC MySP_ReportDays @dtFrom, @dtTo
    SELECT CASE WHEN @strType = 'D' THEN 0 ELSE e.employee_id END AS employee_id,
        CASE WHEN @strType = 'D' THEN '' ELSE e.[Employee Code] END AS Employee_Code, CASE WHEN @strType = 'D' THEN '' ELSE e.card_no END AS Card_no,
        CASE WHEN @strType = 'D' THEN '' ELSE e.[Employee Name] END AS [Employee Name], CASE WHEN @strType = 'D' THEN '' ELSE e.Branch END AS Branch,
        e.Department, CASE WHEN @strType = 'D' THEN '' ELSE e.Designation END AS Designation,
        CASE WHEN @strType = 'D' THEN '' ELSE e.[Machine No] END AS [Machine No], e.[Company Name], CASE WHEN @strType = 'D' THEN '' ELSE e.row_num END AS row_num,
        sum(d.present) AS tot_present, sum(d.absent) AS tot_absent, sum(d.on_leave) AS tot_leave, sum(d.holiday) AS tot_holiday,
        sum(d.weeklyoff) AS tot_weeklyoff, sum(d.ot_minute) AS tot_ot, sum(d.on_duty) AS total_od, sum(d.paid) AS tot_att_days,
        sum(d.Tot_Min) AS tot_minute, count(*) AS days, count(DISTINCT e.employee_id) AS total_emp
        INTO #Total
    FROM #RptEmp e INNER JOIN #RptDay d ON d.employee_id = e.employee_id
    GROUP BY CASE WHEN @strType = 'D' THEN 0 ELSE e.employee_id END, CASE WHEN @strType = 'D' THEN '' ELSE e.[Employee Code] END,
        CASE WHEN @strType = 'D' THEN '' ELSE e.card_no END, CASE WHEN @strType = 'D' THEN '' ELSE e.[Employee Name] END,
        CASE WHEN @strType = 'D' THEN '' ELSE e.Branch END, e.Department, CASE WHEN @strType = 'D' THEN '' ELSE e.Designation END,
        CASE WHEN @strType = 'D' THEN '' ELSE e.[Machine No] END, e.[Company Name], CASE WHEN @strType = 'D' THEN '' ELSE e.row_num END
    SELECT employee_id, Employee_Code, Card_no, [Employee Name], Branch, Department, Designation, [Machine No], [Company Name],
        tot_present, round(100.0 * tot_present / days, 2) AS presnt_per, tot_absent, round(100.0 * tot_absent / days, 2) AS absnt_per,
        tot_leave, round(100.0 * tot_leave / days, 2) AS leave_per, tot_holiday, round(100.0 * tot_holiday / days, 2) AS holiday_per,
        tot_weeklyoff, round(100.0 * tot_weeklyoff / days, 2) AS weeklyoff_per, tot_ot, total_od, round(100.0 * total_od / days, 2) AS Od_per,
        tot_att_days, round(100.0 * tot_att_days / days, 2) AS totalDay_per,
        cast(tot_minute / 60 AS varchar(10)) + ':' + right('0' + cast(tot_minute % 60 AS varchar(2)), 2) AS tot_hour, total_emp
    FROM #Total ORDER BY Department, row_num
END
GO
-- Caller 6, summaries of the range per employee: EARLY_DEP_SUMM, EARLY_ARR_SUMM, OVERTIME_SUMM (Dt_Summery) the
-- days (No_Days) and time ([Total Hrs]) left early, came before the shift or worked overtime; LATE_OVERSTAY and
-- TOTAL_LOSS (Dt_Late_Overstay) the days and time late (No_Days, ExcessHour), left early (EarlyDep_Days,
-- Early_Hour) and stayed past the shift (LateDep_Days, OverStay), total_loss the time late and early together.
CREATE PROCEDURE MySP_PerformanceReg_TimingSummery @strEmpId varchar(8000), @dtFrom datetime, @dtTo datetime, @strType varchar(30)
AS
BEGIN
    CREATE TABLE #RptEmp (employee_id int, [Employee Code] nvarchar(50), [Employee Name] nvarchar(210), card_no nvarchar(50),
        [Father Name] nvarchar(210), Branch nvarchar(100), Department nvarchar(100), Designation nvarchar(100), Grade nvarchar(100),
        [Machine No] nvarchar(50), [Company Name] nvarchar(100), Comp_Address nvarchar(210), shift_id int, join_date datetime,
        left_date datetime, row_num nvarchar(60))
    CREATE TABLE #RptDay (employee_id int, Att_month datetime, In_Time datetime, Out_Time datetime, Tot_Min int, ot_minute int, late_minute int,
        early_minute int, work_id int, I_Half int, II_Half int, shift_id int, present float, absent float, on_leave float, holiday float,
        weeklyoff float, on_duty float, paid float, status_name nvarchar(100), status_code nvarchar(100), half_code nvarchar(210),
        shift_start datetime, shift_end datetime)
    EXEC MySP_ReportEmployees @strEmpId
    EXEC MySP_ReportDays @dtFrom, @dtTo
    SELECT employee_id, late_minute, early_minute, ot_minute,
        CASE WHEN In_Time < shift_start THEN datediff(minute, In_Time, shift_start) ELSE 0 END AS early_arr,
        CASE WHEN Out_Time > shift_end THEN datediff(minute, shift_end, Out_Time) ELSE 0 END AS late_dep
        INTO #Minute FROM #RptDay
    SELECT employee_id,
        sum(CASE WHEN late_minute > 0 THEN 1 ELSE 0 END) AS late_days, sum(late_minute) AS late_min,
        sum(CASE WHEN early_minute > 0 THEN 1 ELSE 0 END) AS early_days, sum(early_minute) AS early_min,
        sum(CASE WHEN late_dep > 0 THEN 1 ELSE 0 END) AS stay_days, sum(late_dep) AS stay_min,
        sum(CASE WHEN early_arr > 0 THEN 1 ELSE 0 END) AS arr_days, sum(early_arr) AS arr_min,
        sum(CASE WHEN ot_minute > 0 THEN 1 ELSE 0 END) AS ot_days, sum(ot_minute) AS ot_min
        INTO #Sum FROM #Minute GROUP BY employee_id
    IF @strType IN ('LATE_OVERSTAY', 'TOTAL_LOSS')
        SELECT row_number() OVER (ORDER BY e.row_num) AS sno, s.stay_days AS LateDep_Days, 'Late and Over Stay' AS day_status, s.late_days AS No_Days,
            e.[Employee Code] AS Employee_code, e.[Employee Name], e.Branch, e.Department, e.Designation, e.[Machine No], e.[Company Name], e.card_no,
            cast(s.stay_min / 60 AS varchar(10)) + ':' + right('0' + cast(s.stay_min % 60 AS varchar(2)), 2) AS OverStay,
            cast(s.early_min / 60 AS varchar(10)) + ':' + right('0' + cast(s.early_min % 60 AS varchar(2)), 2) AS Early_Hour,
            s.early_days AS EarlyDep_Days,
            cast(s.late_min / 60 AS varchar(10)) + ':' + right('0' + cast(s.late_min % 60 AS varchar(2)), 2) AS ExcessHour,
            cast((s.late_min + s.early_min) / 60 AS varchar(10)) + ':' + right('0' + cast((s.late_min + s.early_min) % 60 AS varchar(2)), 2) AS total_loss
        FROM #Sum s INNER JOIN #RptEmp e ON e.employee_id = s.employee_id
        WHERE @strType = 'LATE_OVERSTAY' OR s.late_min + s.early_min > 0
        ORDER BY e.row_num
    ELSE
        SELECT e.employee_id, row_number() OVER (ORDER BY e.row_num) AS sno,
            CASE @strType WHEN 'EARLY_DEP_SUMM' THEN 'Early Departure' WHEN 'EARLY_ARR_SUMM' THEN 'Early Arrival' ELSE 'Over Time' END AS day_status,
            CASE @strType WHEN 'EARLY_DEP_SUMM' THEN s.early_days WHEN 'EARLY_ARR_SUMM' THEN s.arr_days ELSE s.ot_days END AS No_Days,
            cast((CASE @strType WHEN 'EARLY_DEP_SUMM' THEN s.early_min WHEN 'EARLY_ARR_SUMM' THEN s.arr_min ELSE s.ot_min END) / 60 AS varchar(10)) + ':'
                + right('0' + cast((CASE @strType WHEN 'EARLY_DEP_SUMM' THEN s.early_min WHEN 'EARLY_ARR_SUMM' THEN s.arr_min ELSE s.ot_min END) % 60 AS varchar(2)), 2) AS [Total Hrs],
            e.[Employee Code] AS Employee_code, e.[Employee Name], e.Branch, e.Department, e.Designation, e.[Machine No], e.[Company Name], e.card_no
        FROM #Sum s INNER JOIN #RptEmp e ON e.employee_id = s.employee_id
        WHERE CASE @strType WHEN 'EARLY_DEP_SUMM' THEN s.early_days WHEN 'EARLY_ARR_SUMM' THEN s.arr_days ELSE s.ot_days END > 0
        ORDER BY e.row_num
END
GO
-- Caller 7: the chosen fields (@DispFields, "[Field],[Field]" of View_Employees) of the employees of @EmpList, one
-- row per employee and field (Field_Name, Field_Value), sno the field's place in the list.
CREATE PROCEDURE MySP_EmployeeInfoList @EmpList varchar(8000), @DispFields varchar(8000)
AS
BEGIN
    CREATE TABLE #RptEmp (employee_id int, [Employee Code] nvarchar(50), [Employee Name] nvarchar(210), card_no nvarchar(50),
        [Father Name] nvarchar(210), Branch nvarchar(100), Department nvarchar(100), Designation nvarchar(100), Grade nvarchar(100),
        [Machine No] nvarchar(50), [Company Name] nvarchar(100), Comp_Address nvarchar(210), shift_id int, join_date datetime,
        left_date datetime, row_num nvarchar(60))
    EXEC MySP_ReportEmployees @EmpList
    SELECT CONVERT(NVARCHAR(500), [Employee Code]) AS [Employee Code], CONVERT(NVARCHAR(500), [Employee Name]) AS [Employee Name],
        CONVERT(NVARCHAR(500), [Father Name]) AS [Father Name], CONVERT(NVARCHAR(500), [Branch]) AS [Branch], CONVERT(NVARCHAR(500), [Department]) AS [Department],
        CONVERT(NVARCHAR(500), [Designation]) AS [Designation], CONVERT(NVARCHAR(500), [Category]) AS [Category], CONVERT(NVARCHAR(500), [Birth Date]) AS [Birth Date],
        CONVERT(NVARCHAR(500), [Joining Date]) AS [Joining Date], CONVERT(NVARCHAR(500), [EMP Gender]) AS [EMP Gender],
        CONVERT(NVARCHAR(500), [Employment Type]) AS [Employment Type], CONVERT(NVARCHAR(500), [Grade]) AS [Grade], CONVERT(NVARCHAR(500), [Card No]) AS [Card No],
        CONVERT(NVARCHAR(500), [Mother Name]) AS [Mother Name], CONVERT(NVARCHAR(500), [Residencial Address]) AS [Residencial Address],
        CONVERT(NVARCHAR(500), [Permanent Address]) AS [Permanent Address], CONVERT(NVARCHAR(500), [Phone No]) AS [Phone No],
        CONVERT(NVARCHAR(500), [Mobile No]) AS [Mobile No], CONVERT(NVARCHAR(500), [Email ID]) AS [Email ID], CONVERT(NVARCHAR(500), [Extension No]) AS [Extension No],
        CONVERT(NVARCHAR(500), [Marital Status]) AS [Marital Status], CONVERT(NVARCHAR(500), [Blood Group]) AS [Blood Group],
        CONVERT(NVARCHAR(500), [Machine No]) AS [Machine No], CONVERT(NVARCHAR(500), [Bank A/C No]) AS [Bank A/C No], CONVERT(NVARCHAR(500), [Bank Name]) AS [Bank Name],
        CONVERT(NVARCHAR(500), [Branch Name]) AS [Branch Name], CONVERT(NVARCHAR(500), [IFSC Code]) AS [IFSC Code],
        CONVERT(NVARCHAR(500), [Emergency No]) AS [Emergency No], CONVERT(NVARCHAR(500), [Spouse Name]) AS [Spouse Name],
        CONVERT(NVARCHAR(500), [Shift Name]) AS [Shift Name], CONVERT(NVARCHAR(500), [Branch]) AS [VBranch], CONVERT(NVARCHAR(500), [Department]) AS [VDepartment],
        CONVERT(NVARCHAR(500), [Designation]) AS [VDesignation], [employee_id], CONVERT(NVARCHAR(500), [Machine No]) AS [VMachine No]
        INTO #EmpInfo FROM View_Employees WHERE employee_id IN (SELECT employee_id FROM #RptEmp)
    CREATE TABLE #EmpInfoFinal (sno int, Field_Name nvarchar(100), Field_Value nvarchar(500), employee_id int, [Employee Code] nvarchar(500),
        VBranch nvarchar(500), VDepartment nvarchar(500), VDesignation nvarchar(500), [VMachine No] nvarchar(500))
    EXEC ('insert into #EmpInfoFinal select 0, Field_Name, Field_Value, employee_id, [Employee Code], VBranch, VDepartment, VDesignation, [VMachine No] '
        + 'from #EmpInfo unpivot (Field_Value for Field_Name in (' + @DispFields + ')) as unpvt')
    UPDATE #EmpInfoFinal SET sno = 1 + len(left(@DispFields, charindex('[' + Field_Name + ']', @DispFields)))
        - len(replace(left(@DispFields, charindex('[' + Field_Name + ']', @DispFields)), ']', ''))
    SELECT f.sno, f.Field_Name, f.Field_Value, f.employee_id, f.[Employee Code], f.VBranch, f.VDepartment, f.VDesignation, f.[VMachine No], e.row_num
    FROM #EmpInfoFinal f INNER JOIN #RptEmp e ON e.employee_id = f.employee_id
    ORDER BY e.row_num, f.sno
END
GO
-- The approved leave of the employees of #RptEmp into #RptLeaveDay, on each day from @dtFrom to @dtTo, of leave type @strLeave
-- (-999 every leave type but on duty, 1006): a Full Day entry counts 1 a day, a Half Day entry 0.5.
CREATE PROCEDURE sp_Leave_Days @dtFrom datetime, @dtTo datetime, @strLeave varchar(30)
AS
BEGIN
    DECLARE @d datetime, @dEnd datetime
    CREATE TABLE #Dates (att_date datetime)
    SET @d = convert(varchar(10), @dtFrom, 101)
    SET @dEnd = convert(varchar(10), @dtTo, 101)
    WHILE @d <= @dEnd
    BEGIN
        INSERT INTO #Dates VALUES (@d)
        SET @d = dateadd(day, 1, @d)
    END
    INSERT INTO #RptLeaveDay SELECT l.id AS entry_id, l.employee_id, l.leave_id, t.att_date, CASE WHEN l.leave_status = 'Half Day' THEN 0.5 ELSE 1 END AS days
    FROM emp_leave_entry l
        INNER JOIN #RptEmp e ON e.employee_id = l.employee_id
        INNER JOIN #Dates t ON t.att_date BETWEEN convert(varchar(10), l.leave_from, 101) AND l.leave_till
    WHERE isnull(l.is_approved, 'A') = 'A'
        AND ((isnull(@strLeave, '-999') IN ('-999', '') AND l.leave_id <> 1006) OR cast(l.leave_id AS varchar(30)) = @strLeave)
END
GO
-- Caller 8, DETAIL (and the entries of LEAVEREGISTER): each approved leave entry in the range, taken the days of
-- it inside the range. @strStatus is the approval kept ('A').
CREATE PROCEDURE sp_Leave_Detail @dtFrom datetime, @dtTo datetime, @strLeave varchar(30), @strEmpId varchar(8000), @strStatus varchar(10)
AS
BEGIN
    CREATE TABLE #RptEmp (employee_id int, [Employee Code] nvarchar(50), [Employee Name] nvarchar(210), card_no nvarchar(50),
        [Father Name] nvarchar(210), Branch nvarchar(100), Department nvarchar(100), Designation nvarchar(100), Grade nvarchar(100),
        [Machine No] nvarchar(50), [Company Name] nvarchar(100), Comp_Address nvarchar(210), shift_id int, join_date datetime,
        left_date datetime, row_num nvarchar(60))
    CREATE TABLE #RptLeaveDay (entry_id int, employee_id int, leave_id int, att_date datetime, days float)
    EXEC MySP_ReportEmployees @strEmpId
    EXEC sp_Leave_Days @dtFrom, @dtTo, @strLeave
    SELECT e.[Employee Code], e.[Employee Name], e.Branch, e.Department, e.Designation, e.[Machine No], e.employee_id, isnull(c.name, '') AS leave_type,
        sum(d.days) AS taken, year(l.leave_from) AS [year], e.[Company Name], e.Comp_Address, isnull(c.disp_name, '') AS disp_name,
        convert(varchar(10), l.leave_from, 103) AS FromDate, convert(varchar(10), l.leave_till, 103) AS ToDate, l.leave_status,
        datename(month, l.leave_from) AS MonthName, month(l.leave_from) AS [Month], isnull(l.reason, '') AS reason, e.row_num, l.leave_id
    FROM #RptLeaveDay d
        INNER JOIN emp_leave_entry l ON l.id = d.entry_id
        INNER JOIN #RptEmp e ON e.employee_id = d.employee_id
        LEFT OUTER JOIN emp_common_master c ON c.id = l.leave_id
    WHERE isnull(@strStatus, '') IN ('', isnull(l.is_approved, 'A'))
    GROUP BY e.[Employee Code], e.[Employee Name], e.Branch, e.Department, e.Designation, e.[Machine No], e.employee_id, c.name, e.[Company Name],
        e.Comp_Address, c.disp_name, l.leave_from, l.leave_till, l.leave_status, l.reason, e.row_num, l.leave_id
    ORDER BY e.row_num, l.leave_from
END
GO
-- The leave balances of the employees at @dtFrom to @dtTo, per leave type: opening the employee's opening of the
-- leave year (emp_leave, the latest for_year not after @dtFrom), Previous Taken the approved leave of that year
-- before @dtFrom, taken that of the range, balance what is left after both.
CREATE PROCEDURE sp_Leave_Balance @dtFrom datetime, @dtTo datetime, @strLeave varchar(30), @strEmpId varchar(8000)
AS
BEGIN
    DECLARE @dYear datetime
    CREATE TABLE #RptEmp (employee_id int, [Employee Code] nvarchar(50), [Employee Name] nvarchar(210), card_no nvarchar(50),
        [Father Name] nvarchar(210), Branch nvarchar(100), Department nvarchar(100), Designation nvarchar(100), Grade nvarchar(100),
        [Machine No] nvarchar(50), [Company Name] nvarchar(100), Comp_Address nvarchar(210), shift_id int, join_date datetime,
        left_date datetime, row_num nvarchar(60))
    CREATE TABLE #RptLeaveDay (entry_id int, employee_id int, leave_id int, att_date datetime, days float)
    EXEC MySP_ReportEmployees @strEmpId
    SELECT b.employee_id, b.leave_id, b.opening, b.for_year INTO #Opening FROM emp_leave b
        INNER JOIN #RptEmp e ON e.employee_id = b.employee_id
        WHERE b.for_year = (SELECT max(x.for_year) FROM emp_leave x WHERE x.employee_id = b.employee_id AND x.leave_id = b.leave_id
            AND x.for_year <= @dtFrom)
            AND ((isnull(@strLeave, '-999') IN ('-999', '') AND b.leave_id <> 1006) OR cast(b.leave_id AS varchar(30)) = @strLeave)
    SELECT @dYear = isnull(min(for_year), cast(cast(year(@dtFrom) AS varchar(4)) + '0101' AS datetime)) FROM #Opening
    EXEC sp_Leave_Days @dtFrom, @dtTo, @strLeave
    SELECT * INTO #Taken FROM #RptLeaveDay
    DELETE FROM #RptLeaveDay
    IF @dYear < convert(varchar(10), @dtFrom, 101)
    BEGIN
        SET @dtTo = dateadd(day, -1, convert(varchar(10), @dtFrom, 101))
        EXEC sp_Leave_Days @dYear, @dtTo, @strLeave
    END
    SELECT employee_id, leave_id INTO #Kind FROM #Opening UNION SELECT employee_id, leave_id FROM #Taken
    SELECT e.[Employee Code], e.[Employee Name], e.Branch, e.Department, e.Designation, e.[Machine No], e.employee_id, isnull(c.name, '') AS leave_type,
        isnull(o.opening, 0) AS opening, isnull((SELECT sum(t.days) FROM #Taken t WHERE t.employee_id = k.employee_id AND t.leave_id = k.leave_id), 0) AS taken,
        year(@dtFrom) AS [year], e.[Company Name], e.Comp_Address, isnull(c.disp_name, '') AS disp_name,
        isnull((SELECT sum(t.days) FROM #RptLeaveDay t WHERE t.employee_id = k.employee_id AND t.leave_id = k.leave_id), 0) AS [Previous Taken], e.row_num, k.leave_id
        INTO #Balance
    FROM #Kind k
        INNER JOIN #RptEmp e ON e.employee_id = k.employee_id
        LEFT OUTER JOIN #Opening o ON o.employee_id = k.employee_id AND o.leave_id = k.leave_id
        LEFT OUTER JOIN emp_common_master c ON c.id = k.leave_id
    SELECT [Employee Code], [Employee Name], Branch, Department, Designation, [Machine No], employee_id, leave_type, opening, taken, [year],
        opening - [Previous Taken] - taken AS balance, [Company Name], Comp_Address, disp_name, [Previous Taken], row_num, leave_id
    FROM #Balance ORDER BY row_num, disp_name
END
GO
-- Caller 8, LEAVECARD: each employee's leave card of the range, per leave type.
CREATE PROCEDURE sp_Leave_Detail_Summary @dtFrom datetime, @dtTo datetime, @strLeave varchar(30), @strEmpId varchar(8000)
AS
BEGIN
    EXEC sp_Leave_Balance @dtFrom, @dtTo, @strLeave, @strEmpId
END
GO
-- Caller 8, PREVIOUSTAKEN (and the totals of LEAVEREGISTER): the leave taken before the range in the leave year,
-- in it, and the balance. @strStatus is the approval kept ('A'; only approved leave counts).
CREATE PROCEDURE sp_Leave_Previous @dtFrom datetime, @dtTo datetime, @strLeave varchar(30), @strEmpId varchar(8000), @strStatus varchar(10)
AS
BEGIN
    EXEC sp_Leave_Balance @dtFrom, @dtTo, @strLeave, @strEmpId
END
GO
-- Caller 8, MATRIX: the leave each employee took of each leave type in the range; YEARLYMATRIX the same in each
-- month (Month, MonthName, year).
CREATE PROCEDURE sp_Leave_Detail_Matrix @dtFrom datetime, @dtTo datetime, @strLeave varchar(30), @strEmpId varchar(8000), @strKind varchar(30)
AS
BEGIN
    CREATE TABLE #RptEmp (employee_id int, [Employee Code] nvarchar(50), [Employee Name] nvarchar(210), card_no nvarchar(50),
        [Father Name] nvarchar(210), Branch nvarchar(100), Department nvarchar(100), Designation nvarchar(100), Grade nvarchar(100),
        [Machine No] nvarchar(50), [Company Name] nvarchar(100), Comp_Address nvarchar(210), shift_id int, join_date datetime,
        left_date datetime, row_num nvarchar(60))
    CREATE TABLE #RptLeaveDay (entry_id int, employee_id int, leave_id int, att_date datetime, days float)
    EXEC MySP_ReportEmployees @strEmpId
    EXEC sp_Leave_Days @dtFrom, @dtTo, @strLeave
    SELECT e.[Employee Code], e.[Employee Name], e.Branch, e.Department, e.Designation, e.[Machine No], e.employee_id, isnull(c.name, '') AS leave_type,
        sum(d.days) AS taken, CASE WHEN @strKind = 'YEARLYMATRIX' THEN year(d.att_date) ELSE year(@dtFrom) END AS [year], e.[Company Name], e.Comp_Address,
        isnull(c.disp_name, '') AS disp_name, CASE WHEN @strKind = 'YEARLYMATRIX' THEN datename(month, d.att_date) ELSE '' END AS MonthName,
        CASE WHEN @strKind = 'YEARLYMATRIX' THEN month(d.att_date) ELSE 0 END AS [Month], e.row_num, d.leave_id
    FROM #RptLeaveDay d
        INNER JOIN #RptEmp e ON e.employee_id = d.employee_id
        LEFT OUTER JOIN emp_common_master c ON c.id = d.leave_id
    GROUP BY e.[Employee Code], e.[Employee Name], e.Branch, e.Department, e.Designation, e.[Machine No], e.employee_id, c.name, e.[Company Name],
        e.Comp_Address, c.disp_name, e.row_num, d.leave_id,
        CASE WHEN @strKind = 'YEARLYMATRIX' THEN year(d.att_date) ELSE year(@dtFrom) END,
        CASE WHEN @strKind = 'YEARLYMATRIX' THEN datename(month, d.att_date) ELSE '' END,
        CASE WHEN @strKind = 'YEARLYMATRIX' THEN month(d.att_date) ELSE 0 END
    ORDER BY e.row_num, [year], [Month], disp_name
END
GO
-- Caller 9, YEARLYMATRIX: the days each employee was on duty (leave type 1006) in each month of the range.
CREATE PROCEDURE sp_OD_Leave_Summary @dtFrom datetime, @dtTo datetime, @strEmpId varchar(8000)
AS
BEGIN
    EXEC sp_Leave_Detail_Matrix @dtFrom, @dtTo, '1006', @strEmpId, 'YEARLYMATRIX'
END
GO
-- Caller 9, OD_DETAIL: each on-duty entry in the range, with its days in the range.
CREATE PROCEDURE sp_OD_Leave_Detail @dtFrom datetime, @dtTo datetime, @strEmpId varchar(8000)
AS
BEGIN
    EXEC sp_Leave_Detail @dtFrom, @dtTo, '1006', @strEmpId, 'A'
END
GO
-- Caller 10: each employee's shift on each day of the range: his current shift of the day in his schedule
-- (emp_shift_schedule), else his own shift; Curr_Shift is his own shift.
CREATE PROCEDURE MySP_EmpShiftSchedule @strEmpId varchar(8000), @dtFrom datetime, @dtTo datetime
AS
BEGIN
    DECLARE @d datetime, @dEnd datetime
    CREATE TABLE #RptEmp (employee_id int, [Employee Code] nvarchar(50), [Employee Name] nvarchar(210), card_no nvarchar(50),
        [Father Name] nvarchar(210), Branch nvarchar(100), Department nvarchar(100), Designation nvarchar(100), Grade nvarchar(100),
        [Machine No] nvarchar(50), [Company Name] nvarchar(100), Comp_Address nvarchar(210), shift_id int, join_date datetime,
        left_date datetime, row_num nvarchar(60))
    EXEC MySP_ReportEmployees @strEmpId
    CREATE TABLE #Dates (att_date datetime)
    SET @d = convert(varchar(10), @dtFrom, 101)
    SET @dEnd = convert(varchar(10), @dtTo, 101)
    WHILE @d <= @dEnd
    BEGIN
        INSERT INTO #Dates VALUES (@d)
        SET @d = dateadd(day, 1, @d)
    END
    SELECT e.employee_id, t.att_date, isnull((SELECT max(s.curr_shift_id) FROM emp_shift_schedule s WHERE s.employee_id = e.employee_id
            AND convert(varchar(10), s.month_date, 112) = convert(varchar(10), t.att_date, 112) AND s.curr_shift_id > 0), e.shift_id) AS shift_id
        INTO #Shift FROM #RptEmp e CROSS JOIN #Dates t
    SELECT year(x.att_date) AS ShiftYear, month(x.att_date) AS ShiftMonth, datename(month, x.att_date) AS month_name, day(x.att_date) AS month_day,
        datename(weekday, x.att_date) AS week_name, x.att_date AS month_date, e.employee_id, x.shift_id, isnull(s.name, '') AS ShiftName,
        convert(varchar(5), s.shift_start, 108) AS shift_start, convert(varchar(5), s.shift_end, 108) AS shift_end, isnull(c.name, '') AS Curr_Shift,
        e.[Employee Code], e.[Employee Name], e.Branch, e.Department, e.Designation, e.[Machine No], e.[Company Name], e.Comp_Address, e.row_num
    FROM #Shift x
        INNER JOIN #RptEmp e ON e.employee_id = x.employee_id
        LEFT OUTER JOIN shift_master s ON s.id = x.shift_id
        LEFT OUTER JOIN shift_master c ON c.id = e.shift_id
    ORDER BY e.row_num, x.att_date
END
GO
