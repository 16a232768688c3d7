-- The master, employee status, memo, device, batch and student reports (TORMENEXDevice.GetReport_DataSet,
-- callers 11 to 39) and the lists their callers fill. Attendance comes from what processing wrote:
-- FinalDay_Attendance for employees and Student_Attendance for students, one row a day, work_id the day's
-- status (1001 and 1002 weekly offs, 1003 holiday, 1004 absent, 1005 present, 1006 on duty, 1007 not
-- applicable, else a leave type). A "no date" is 1 January 1900. The helpers sp_ReportIdList, sp_ReportStuDetail,
-- sp_MemoDays and sp_BatchSessions fill temporary tables their caller creates (#IdList, #RptStu, #MemoDay, #BatchSess),
-- as does Reports.sql's MySP_ReportEmployees (#RptEmp), since an INSERT ... EXEC can't be nested.

-- The ids a caller hands over in @strList into #IdList (id nvarchar(100)): the name of the selected-employee table
-- (ModGeneral.CraeteStaticBulk_EmpTable, column emp_id), the XML a DataTable writes (each <@strTag> element holds
-- an id), or ids separated by commas.
CREATE PROCEDURE sp_ReportIdList @strList nvarchar(max), @strTag varchar(50)
AS
BEGIN
    DECLARE @pos int, @end int, @item nvarchar(100)
    SET @strList = isnull(@strList, '')
    IF EXISTS (SELECT 1 FROM sysobjects WHERE name = @strList AND xtype = 'U')
        EXEC ('insert into #IdList select distinct emp_id from ' + @strList)
    ELSE IF charindex('<', @strList) > 0
    BEGIN
        SET @pos = charindex('<' + @strTag + '>', @strList)
        WHILE @pos > 0
        BEGIN
            SET @pos = @pos + len(@strTag) + 2
            SET @end = charindex('</' + @strTag + '>', @strList, @pos)
            IF @end = 0 BREAK
            SET @item = ltrim(rtrim(substring(@strList, @pos, @end - @pos)))
            IF @item <> '' INSERT INTO #IdList VALUES (@item)
            SET @pos = charindex('<' + @strTag + '>', @strList, @end)
        END
    END
    ELSE
    BEGIN
        SET @strList = @strList + ','
        WHILE charindex(',', @strList) > 0
        BEGIN
            SET @pos = charindex(',', @strList)
            SET @item = ltrim(rtrim(left(@strList, @pos - 1)))
            IF @item <> '' INSERT INTO #IdList VALUES (@item)
            SET @strList = substring(@strList, @pos + 1, len(@strList))
        END
    END
END
GO
-- Caller 11, the master lists the Master Report prints that GetReport_DataSet does not select itself: the
-- holidays, or the entries of one kind of emp_common_master (DEPARTMENT, DESIGNATION, GRADE, LEAVETYPE…).
CREATE PROCEDURE sp_Get_Master @Cond1 varchar(50)
AS
BEGIN
    IF @Cond1 = 'HOLIDAY'
        SELECT id, name, isnull(category, '') AS disp_name, convert(varchar(10), [date], 103) AS applicable_date, isnull(remarks, '') AS remarks
        FROM holiday_master ORDER BY [date]
    ELSE
        SELECT id, name, isnull(disp_name, '') AS disp_name, isnull(remarks, '') AS remarks
        FROM emp_common_master WHERE tag_type = @Cond1 ORDER BY name
END
GO
-- Caller 24: the employees of @strEmpId who joined (@Cond1 JOIN_DATE) or left (LEFT_DATE) from @dtFrom to
-- @dtTo, with their days of service (joining to leaving, or to @dtTo for those still working).
CREATE PROCEDURE sp_Employees_Left_Join @Cond1 varchar(30), @dtFrom datetime, @dtTo datetime, @strEmpId nvarchar(max)
AS
BEGIN
    DECLARE @dFrom datetime, @dTo datetime
    SET @dFrom = convert(varchar(10), @dtFrom, 101)
    SET @dTo = convert(varchar(10), @dtTo, 101)
    CREATE TABLE #RptEmp (employee_id int, [Employee Code] nvarchar(50), [Employee Name] nvarchar(210), card_no nvarchar(50),
        [Father Name] nvarchar(210), Branch nvarchar(100), Department nvarchar(100), Designation nvarchar(100), Grade nvarchar(100),
        [Machine No] nvarchar(50), [Company Name] nvarchar(100), Comp_Address nvarchar(210), shift_id int, join_date datetime,
        left_date datetime, row_num nvarchar(60))
    EXEC MySP_ReportEmployees @strEmpId
    SELECT employee_id, [Employee Code] AS Employee_Code, card_no AS [Card No], [Employee Name], [Father Name], Branch AS Location, Department,
        Designation, convert(varchar(10), join_date, 103) AS [Joining Date],
        CASE WHEN left_date > '1900-01-01' THEN convert(varchar(10), left_date, 103) ELSE '' END AS [Left Date],
        datediff(day, join_date, CASE WHEN left_date > '1900-01-01' THEN left_date ELSE @dTo END) + 1 AS days,
        [Company Name], Comp_Address, row_num
    FROM #RptEmp
    WHERE (@Cond1 = 'JOIN_DATE' AND join_date >= @dFrom AND join_date < dateadd(day, 1, @dTo))
        OR (@Cond1 = 'LEFT_DATE' AND left_date > '1900-01-01' AND left_date >= @dFrom AND left_date < dateadd(day, 1, @dTo))
    ORDER BY row_num
END
GO
-- Caller 26: the employees of @strEmpId on the rolls from @dtFrom to @dtTo, Working or Left (left in the
-- period), with the days present and the hours worked in the period; @Cond1 WORKING or LEFT keeps only those.
CREATE PROCEDURE sp_Emp_Working_Left @Cond1 varchar(30), @dtFrom datetime, @dtTo datetime, @strEmpId nvarchar(max)
AS
BEGIN
    DECLARE @dFrom datetime, @dTo datetime
    SET @dFrom = convert(varchar(10), @dtFrom, 101)
    SET @dTo = convert(varchar(10), @dtTo, 101)
    CREATE TABLE #RptEmp (employee_id int, [Employee Code] nvarchar(50), [Employee Name] nvarchar(210), card_no nvarchar(50),
        [Father Name] nvarchar(210), Branch nvarchar(100), Department nvarchar(100), Designation nvarchar(100), Grade nvarchar(100),
        [Machine No] nvarchar(50), [Company Name] nvarchar(100), Comp_Address nvarchar(210), shift_id int, join_date datetime,
        left_date datetime, row_num nvarchar(60))
    EXEC MySP_ReportEmployees @strEmpId
    SELECT e.employee_id, e.[Employee Code] AS Employee_Code, e.card_no AS [Card No], e.[Employee Name], e.[Father Name], e.Branch AS Location,
        e.Department, e.Designation, convert(varchar(10), e.join_date, 103) AS [Joining Date],
        CASE WHEN e.left_date > '1900-01-01' THEN convert(varchar(10), e.left_date, 103) ELSE '' END AS [Left Date],
        CASE WHEN e.left_date > '1900-01-01' AND e.left_date < dateadd(day, 1, @dTo) THEN 'Left' ELSE 'Working' END AS day_status,
        isnull((SELECT sum(CASE WHEN f.I_Half = 1005 THEN 0.5 ELSE 0 END + CASE WHEN f.II_Half = 1005 THEN 0.5 ELSE 0 END) FROM FinalDay_Attendance f
            WHERE f.Emp_id = e.employee_id AND f.Att_month >= @dFrom AND f.Att_month < dateadd(day, 1, @dTo)), 0) AS days,
        isnull((SELECT sum(isnull(f.Tot_Min, 0)) FROM FinalDay_Attendance f
            WHERE f.Emp_id = e.employee_id AND f.Att_month >= @dFrom AND f.Att_month < dateadd(day, 1, @dTo)), 0) AS tot_minute,
        e.[Company Name], e.Comp_Address, e.row_num
    INTO #WlRows
    FROM #RptEmp e
    WHERE e.join_date < dateadd(day, 1, @dTo) AND (e.left_date <= '1900-01-01' OR e.left_date >= @dFrom)
    SELECT employee_id, Employee_Code, [Card No], [Employee Name], [Father Name], Location, Department, Designation, [Joining Date], [Left Date],
        day_status, days, right('0' + cast(tot_minute / 60 AS varchar(10)), 2) + ':' + right('0' + cast(tot_minute % 60 AS varchar(2)), 2) AS tot_hour,
        [Company Name], Comp_Address, row_num
    FROM #WlRows
    WHERE @Cond1 NOT IN ('WORKING', 'LEFT') OR upper(day_status) = @Cond1
    ORDER BY row_num
END
GO
-- Caller 27: how many of the employees of @strEmpId still working each branch (@Cond1 BRANCH), department
-- (DEPARTMENT) or designation (DESIGNATION) has, by employment type.
CREATE PROCEDURE sp_Employee_Count @Cond1 varchar(30), @strEmpId nvarchar(max)
AS
BEGIN
    CREATE TABLE #RptEmp (employee_id int, [Employee Code] nvarchar(50), [Employee Name] nvarchar(210), card_no nvarchar(50),
        [Father Name] nvarchar(210), Branch nvarchar(100), Department nvarchar(100), Designation nvarchar(100), Grade nvarchar(100),
        [Machine No] nvarchar(50), [Company Name] nvarchar(100), Comp_Address nvarchar(210), shift_id int, join_date datetime,
        left_date datetime, row_num nvarchar(60))
    EXEC MySP_ReportEmployees @strEmpId
    SELECT CASE @Cond1 WHEN 'BRANCH' THEN e.Branch WHEN 'DESIGNATION' THEN e.Designation ELSE e.Department END AS grp_name,
        isnull(a.employment_type, '') AS employment_type, e.[Company Name], e.Comp_Address
    INTO #CntRows FROM #RptEmp e INNER JOIN employees a ON a.employee_id = e.employee_id WHERE e.left_date <= '1900-01-01'
    SELECT CASE WHEN @Cond1 = 'BRANCH' THEN grp_name ELSE '' END AS Location,
        CASE WHEN @Cond1 NOT IN ('BRANCH', 'DESIGNATION') THEN grp_name ELSE '' END AS Department,
        CASE WHEN @Cond1 = 'DESIGNATION' THEN grp_name ELSE '' END AS Designation,
        sum(CASE WHEN employment_type = 'Permanent' THEN 1 ELSE 0 END) AS Permanent,
        sum(CASE WHEN employment_type = 'Probation' THEN 1 ELSE 0 END) AS Probation,
        sum(CASE WHEN employment_type = 'Contract' THEN 1 ELSE 0 END) AS Contract,
        sum(CASE WHEN employment_type = 'Temporary' THEN 1 ELSE 0 END) AS Temporary,
        count(*) AS Total, max([Company Name]) AS [Company Name], max(Comp_Address) AS Comp_Address
    FROM #CntRows GROUP BY grp_name ORDER BY grp_name
END
GO
-- The memo days of the employees of @strEmpId from @dtFrom to @dtTo into #MemoDay: the days they came late
-- (@intKind 1), left early (2) or were absent (3), with the minutes late or early, and each day's run: the first day
-- of the unbroken row of such days it belongs to (weekly offs and holidays between them don't break a row).
CREATE PROCEDURE sp_MemoDays @strEmpId nvarchar(max), @dtFrom datetime, @dtTo datetime, @intKind int
AS
BEGIN
    CREATE TABLE #IdList (id nvarchar(100))
    EXEC sp_ReportIdList @strEmpId, 'employee_id'
    SELECT f.Emp_id, f.Att_month,
        CASE WHEN @intKind = 1 AND isnull(f.shift_late_minute, 0) > 0 THEN 1 WHEN @intKind = 2 AND isnull(f.early_dep_minute, 0) > 0 THEN 1
            WHEN @intKind = 3 AND f.work_id = 1004 THEN 1 WHEN f.work_id IN (1001, 1002, 1003) THEN 2 ELSE 0 END AS hit,
        CASE @intKind WHEN 1 THEN isnull(f.shift_late_minute, 0) WHEN 2 THEN isnull(f.early_dep_minute, 0) ELSE 0 END AS minutes
    INTO #MdDays
    FROM FinalDay_Attendance f WHERE f.Emp_id IN (SELECT id FROM #IdList)
        AND f.Att_month >= convert(varchar(10), @dtFrom, 101) AND f.Att_month <= @dtTo
    INSERT INTO #MemoDay (Emp_id, Att_month, minutes, run_start)
    SELECT d.Emp_id, d.Att_month, d.minutes,
        (SELECT min(s.Att_month) FROM #MdDays s WHERE s.Emp_id = d.Emp_id AND s.hit = 1 AND s.Att_month <= d.Att_month
            AND NOT EXISTS (SELECT 1 FROM #MdDays b WHERE b.Emp_id = d.Emp_id AND b.hit = 0 AND b.Att_month > s.Att_month AND b.Att_month < d.Att_month)) AS run_start
    FROM #MdDays d WHERE d.hit = 1
END
GO
-- Callers 12 to 14: a memo on template @intTemplate of Template_Master for each day on which an employee of
-- @strEmpId came late (caller 12), left early (13) or was absent (14) from @dtFrom to @dtTo: the template's
-- <From Date> becomes the day, <shift_late_minute> and <early_dep_minute> the minutes late or early.
CREATE PROCEDURE Sp_memo @strEmpId nvarchar(max), @intTemplate int, @dtFrom datetime, @dtTo datetime, @intCaller int
AS
BEGIN
    DECLARE @intKind int
    SET @intKind = @intCaller - 11
    CREATE TABLE #MemoDay (Emp_id int, Att_month datetime, minutes int, run_start datetime)
    EXEC sp_MemoDays @strEmpId, @dtFrom, @dtTo, @intKind
    CREATE TABLE #RptEmp (employee_id int, [Employee Code] nvarchar(50), [Employee Name] nvarchar(210), card_no nvarchar(50),
        [Father Name] nvarchar(210), Branch nvarchar(100), Department nvarchar(100), Designation nvarchar(100), Grade nvarchar(100),
        [Machine No] nvarchar(50), [Company Name] nvarchar(100), Comp_Address nvarchar(210), shift_id int, join_date datetime,
        left_date datetime, row_num nvarchar(60))
    EXEC MySP_ReportEmployees @strEmpId
    SELECT e.employee_id, e.[Employee Code] AS Employee_Code, e.[Employee Name], e.Branch AS Location, e.Department, e.Designation,
        convert(varchar(10), d.Att_month, 103) AS from_date, d.minutes, isnull(m.name, '') AS template_name,
        replace(replace(replace(isnull(m.template_details, ''), '<From Date>', convert(varchar(10), d.Att_month, 103)),
            '<shift_late_minute>', cast(d.minutes AS varchar(10))), '<early_dep_minute>', cast(d.minutes AS varchar(10))) AS template_details,
        e.[Company Name], e.Comp_Address, e.row_num
    FROM #MemoDay d INNER JOIN #RptEmp e ON e.employee_id = d.Emp_id
        LEFT OUTER JOIN Template_Master m ON m.id = @intTemplate
    ORDER BY e.row_num, d.Att_month
END
GO
-- The unbroken rows of memo days (see sp_MemoDays) of at least @intMinDays days, one line each, with the
-- template's <From Date> and <To Date> made the first and last day of the row.
CREATE PROCEDURE sp_MemoRuns @strEmpId nvarchar(max), @intTemplate int, @dtFrom datetime, @dtTo datetime, @intKind int, @intMinDays int
AS
BEGIN
    CREATE TABLE #MemoDay (Emp_id int, Att_month datetime, minutes int, run_start datetime)
    EXEC sp_MemoDays @strEmpId, @dtFrom, @dtTo, @intKind
    CREATE TABLE #RptEmp (employee_id int, [Employee Code] nvarchar(50), [Employee Name] nvarchar(210), card_no nvarchar(50),
        [Father Name] nvarchar(210), Branch nvarchar(100), Department nvarchar(100), Designation nvarchar(100), Grade nvarchar(100),
        [Machine No] nvarchar(50), [Company Name] nvarchar(100), Comp_Address nvarchar(210), shift_id int, join_date datetime,
        left_date datetime, row_num nvarchar(60))
    EXEC MySP_ReportEmployees @strEmpId
    SELECT Emp_id, run_start, max(Att_month) AS run_end, count(*) AS days, sum(minutes) AS minutes INTO #MrRuns
    FROM #MemoDay GROUP BY Emp_id, run_start HAVING count(*) >= @intMinDays
    SELECT e.employee_id, e.[Employee Code] AS Employee_Code, e.[Employee Name], e.Branch AS Location, e.Department, e.Designation,
        convert(varchar(10), r.run_start, 103) AS from_date, convert(varchar(10), r.run_end, 103) AS to_date, r.days, r.minutes,
        isnull(m.name, '') AS template_name,
        replace(replace(isnull(m.template_details, ''), '<From Date>', convert(varchar(10), r.run_start, 103)), '<To Date>', convert(varchar(10), r.run_end, 103)) AS template_details,
        e.[Company Name], e.Comp_Address, e.row_num
    FROM #MrRuns r INNER JOIN #RptEmp e ON e.employee_id = r.Emp_id
        LEFT OUTER JOIN Template_Master m ON m.id = @intTemplate
    ORDER BY e.row_num, r.run_start
END
GO
-- Callers 15 to 17: a memo to each employee of @strEmpId who came late (15), left early (16) or was absent
-- (17) at least @intDays days in a row, one for each such row of days.
CREATE PROCEDURE Sp_memoCon @strEmpId nvarchar(max), @intTemplate int, @dtFrom datetime, @dtTo datetime, @intCaller int, @intDays int
AS
BEGIN
    DECLARE @intKind int
    SET @intKind = @intCaller - 14
    EXEC sp_MemoRuns @strEmpId, @intTemplate, @dtFrom, @dtTo, @intKind, @intDays
END
GO
-- Callers 18 to 20: the rows of two or more days in a row on which the employees of @strEmpId came late (18),
-- left early (19) or were absent (20).
CREATE PROCEDURE Sp_ConReport @strEmpId nvarchar(max), @dtFrom datetime, @dtTo datetime, @intCaller int, @intTemplate int
AS
BEGIN
    DECLARE @intKind int
    SET @intKind = @intCaller - 17
    EXEC sp_MemoRuns @strEmpId, @intTemplate, @dtFrom, @dtTo, @intKind, 2
END
GO
-- Caller 36, the Device Status report: each day from @dtFrom to @dtTo, the terminals of @strDevXml (their codes)
-- that gave punches that day (@strType Dev_1), with how many punches of how many people and the first and
-- last, or those that gave none (Dev_2), with their last punch before it.
CREATE PROCEDURE sp_DeviceReport @dtFrom datetime, @dtTo datetime, @strType varchar(10), @strDevXml nvarchar(max)
AS
BEGIN
    DECLARE @d datetime
    CREATE TABLE #IdList (id nvarchar(100))
    EXEC sp_ReportIdList @strDevXml, 'dev_id'
    CREATE TABLE #DevDays (att_month datetime)
    SET @d = convert(varchar(10), @dtFrom, 101)
    WHILE @d <= @dtTo
    BEGIN
        INSERT INTO #DevDays VALUES (@d)
        SET @d = dateadd(day, 1, @d)
    END
    SELECT isnull(b.name, '') AS Branch, v.Dev_Id AS dev_id, v.Dev_Code AS [Machine No], v.Dev_Name AS dev_name, isnull(v.Dev_Ip, '') AS dev_ip,
        t.att_month, (SELECT count(*) FROM Tran_DeviceAttRec p WHERE p.Dev_Id = v.Dev_Code AND p.Punch_RawDate >= t.att_month
            AND p.Punch_RawDate < dateadd(day, 1, t.att_month)) AS punches,
        (SELECT count(DISTINCT p.Card_Number) FROM Tran_DeviceAttRec p WHERE p.Dev_Id = v.Dev_Code AND p.Punch_RawDate >= t.att_month
            AND p.Punch_RawDate < dateadd(day, 1, t.att_month)) AS persons,
        (SELECT min(p.Punch_RawDate) FROM Tran_DeviceAttRec p WHERE p.Dev_Id = v.Dev_Code AND p.Punch_RawDate >= t.att_month
            AND p.Punch_RawDate < dateadd(day, 1, t.att_month)) AS in_time,
        (SELECT max(p.Punch_RawDate) FROM Tran_DeviceAttRec p WHERE p.Dev_Id = v.Dev_Code AND p.Punch_RawDate < dateadd(day, 1, t.att_month)) AS out_time,
        v.Dev_LastLogDown AS last_download, isnull(v.Dev_WorkingStat, '') AS work_status
    INTO #DevRows
    FROM Device_info v INNER JOIN #IdList c ON c.id = v.Dev_Code CROSS JOIN #DevDays t
        LEFT OUTER JOIN branch_master b ON b.id = v.Dev_Location
    SELECT Branch, dev_id, [Machine No], dev_name, dev_ip, att_month, punches, persons,
        CASE WHEN punches > 0 THEN in_time END AS in_time, out_time, last_download, work_status
    FROM #DevRows
    WHERE (@strType = 'Dev_1' AND punches > 0) OR (@strType = 'Dev_2' AND punches = 0)
    ORDER BY Branch, att_month, dev_name
END
GO
-- The students of @strStuList (ids, or the XML of <@strTag> elements) into #RptStu with what the student reports
-- print of each: class (with its section), school, branch and shift.
CREATE PROCEDURE sp_ReportStuDetail @strStuList nvarchar(max), @strTag varchar(50)
AS
BEGIN
    CREATE TABLE #IdList (id nvarchar(100))
    EXEC sp_ReportIdList @strStuList, @strTag
    INSERT INTO #RptStu
    SELECT a.student_id, isnull(a.admin_no, '') AS admin_no, isnull(a.Card_no, '') AS card_no, isnull(a.enroll_no, '') AS enroll_no,
        ltrim(rtrim(isnull(a.stu_Fname, '') + ' ' + isnull(a.stu_Lname, ''))) AS stu_name,
        ltrim(rtrim(isnull(p.class_name, isnull(c.class_name, '')) + CASE WHEN isnull(c.section_name, '') <> '' THEN ' - ' + c.section_name ELSE '' END)) AS class_name,
        isnull(a.class_id, 0) AS class_id, isnull(s.school_nm, '') AS school_nm, isnull(b.name, '') AS branch_name,
        ltrim(rtrim(isnull(s.addressL1, '') + ' ' + isnull(s.addressL2, ''))) AS school_address, isnull(h.name, '') AS shift_name,
        isnull(convert(varchar(5), h.shift_start, 108), '') AS shift_start, isnull(convert(varchar(5), h.shift_end, 108), '') AS shift_end,
        isnull(a.session_id, 0) AS session_id, isnull(a.admin_no, '') AS row_num
    FROM student_master a
        LEFT OUTER JOIN class_master c ON a.class_id = c.id
        LEFT OUTER JOIN class_master p ON c.parent_id = p.id AND c.parent_id > 0
        LEFT OUTER JOIN school_master s ON a.school_id = s.id
        LEFT OUTER JOIN branch_master b ON a.branch_id = b.id
        LEFT OUTER JOIN shift_master h ON a.shift_id = h.id
    WHERE a.student_id IN (SELECT id FROM #IdList)
END
GO
-- Caller 37, STUDENT_WISEATT_PER: for each student of @strStuXml (of session @intSession) the working days
-- from @dtFrom to @dtTo (all but weekly offs, holidays and days before admission or after leaving) and the
-- share of them present and absent, in percent.
CREATE PROCEDURE sp_studentWiseAtt_per @strStuXml nvarchar(max), @dtFrom datetime, @dtTo datetime, @intSession int
AS
BEGIN
    CREATE TABLE #RptStu (student_id int, admin_no nvarchar(50), card_no nvarchar(50), enroll_no nvarchar(50), stu_name nvarchar(160), class_name nvarchar(210),
        class_id int, school_nm nvarchar(100), branch_name nvarchar(100), school_address nvarchar(210), shift_name nvarchar(50), shift_start varchar(5),
        shift_end varchar(5), session_id int, row_num nvarchar(50))
    EXEC sp_ReportStuDetail @strStuXml, 'student_id'
    SELECT s.student_id, sum(CASE WHEN a.work_id NOT IN (1001, 1002, 1003, 1007) THEN 1 ELSE 0 END) AS work_day,
        sum(CASE WHEN a.work_id = 1005 THEN 1 ELSE 0 END) AS present, sum(CASE WHEN a.work_id = 1004 THEN 1 ELSE 0 END) AS absent
    INTO #PerDays
    FROM #RptStu s INNER JOIN Student_Attendance a ON a.stu_id = s.student_id
    WHERE a.Att_month >= convert(varchar(10), @dtFrom, 101) AND a.Att_month <= @dtTo AND (@intSession = 0 OR a.session_id = @intSession)
    GROUP BY s.student_id
    SELECT cast(s.student_id AS varchar(20)) AS stu_id, d.work_day,
        cast(CASE WHEN d.work_day > 0 THEN 100.0 * d.present / d.work_day ELSE 0 END AS decimal(6, 2)) AS present_per,
        cast(CASE WHEN d.work_day > 0 THEN 100.0 * d.absent / d.work_day ELSE 0 END AS decimal(6, 2)) AS absent_per,
        s.admin_no, s.card_no, s.enroll_no, s.stu_name, s.class_name, s.school_nm, s.branch_name, s.school_address,
        (SELECT count(*) FROM #PerDays) AS total_stu
    FROM #RptStu s INNER JOIN #PerDays d ON d.student_id = s.student_id
    ORDER BY s.class_name, s.row_num
END
GO
-- Caller 37, PUNCH_DETAILS: each punch of the students of @strStuXml from @dtFrom to @dtTo, IN and OUT by turns
-- within a day.
CREATE PROCEDURE sp_stu_punchDetails @strStuXml nvarchar(max), @dtFrom datetime, @dtTo datetime, @intSession int
AS
BEGIN
    CREATE TABLE #RptStu (student_id int, admin_no nvarchar(50), card_no nvarchar(50), enroll_no nvarchar(50), stu_name nvarchar(160), class_name nvarchar(210),
        class_id int, school_nm nvarchar(100), branch_name nvarchar(100), school_address nvarchar(210), shift_name nvarchar(50), shift_start varchar(5),
        shift_end varchar(5), session_id int, row_num nvarchar(50))
    EXEC sp_ReportStuDetail @strStuXml, 'student_id'
    SELECT s.student_id, p.Att_PunchRecDate, isnull(p.Punch_Tag, '') AS punch_from,
        row_number() OVER (PARTITION BY s.student_id, convert(varchar(10), p.Att_PunchRecDate, 112) ORDER BY p.Att_PunchRecDate) AS seq
    INTO #PdPunch
    FROM #RptStu s INNER JOIN Tran_DeviceAttRec p ON p.Emp_id = s.student_id AND p.tag_type = 'STUDENT'
    WHERE p.Att_PunchRecDate >= convert(varchar(10), @dtFrom, 101) AND p.Att_PunchRecDate <= @dtTo
    SELECT s.admin_no, s.stu_name, s.card_no, convert(varchar(10), p.Att_PunchRecDate, 103) AS punch_date,
        convert(varchar(5), p.Att_PunchRecDate, 108) AS punch_time, CASE WHEN p.seq % 2 = 1 THEN 'IN' ELSE 'OUT' END AS punch_tag,
        s.school_nm, s.branch_name, p.punch_from AS remarks, s.shift_name AS shift, s.school_address, s.class_name
    FROM #PdPunch p INNER JOIN #RptStu s ON s.student_id = p.student_id
    ORDER BY s.class_name, s.row_num, p.Att_PunchRecDate
END
GO
-- Caller 37, STUDENTWISE_ATT: the processed days of the students of @strStuXml from @dtFrom to @dtTo with their
-- status, in and out; @strType P keeps the present days, A the absent ones, DETAILS and SUMMARY every day.
CREATE PROCEDURE sp_Stu_AttendanceReport @strStuXml nvarchar(max), @dtFrom datetime, @dtTo datetime, @strType varchar(20), @intSession int
AS
BEGIN
    CREATE TABLE #RptStu (student_id int, admin_no nvarchar(50), card_no nvarchar(50), enroll_no nvarchar(50), stu_name nvarchar(160), class_name nvarchar(210),
        class_id int, school_nm nvarchar(100), branch_name nvarchar(100), school_address nvarchar(210), shift_name nvarchar(50), shift_start varchar(5),
        shift_end varchar(5), session_id int, row_num nvarchar(50))
    EXEC sp_ReportStuDetail @strStuXml, 'student_id'
    SELECT s.admin_no, s.enroll_no, s.stu_name AS Stu_Name, s.card_no AS Card_no, cast(s.student_id AS varchar(20)) AS Emp_id, s.class_name AS Class_Name,
        s.school_nm, a.Att_month, CASE WHEN a.work_id = 1005 THEN 'P' ELSE isnull(m.disp_name, '') END AS Attendance,
        isnull(convert(varchar(5), a.In_Time, 108), '') AS in_time, isnull(convert(varchar(5), a.Out_Time, 108), '') AS out_time,
        s.branch_name, s.shift_start, s.shift_end, s.shift_name, cast(s.student_id AS varchar(20)) AS student_id, s.school_address
    FROM #RptStu s INNER JOIN Student_Attendance a ON a.stu_id = s.student_id
        LEFT OUTER JOIN emp_common_master m ON m.id = a.work_id
    WHERE a.Att_month >= convert(varchar(10), @dtFrom, 101) AND a.Att_month <= @dtTo AND (@intSession = 0 OR a.session_id = @intSession)
        AND (@strType NOT IN ('P', 'A') OR (@strType = 'P' AND a.work_id = 1005) OR (@strType = 'A' AND a.work_id = 1004))
    ORDER BY s.class_name, s.row_num, a.Att_month
END
GO
-- Caller 39: the fields @DispFields ([Student Name],[Class]…, of the Print Option list) of the students of
-- @EmpList, one line a field in the order given.
CREATE PROCEDURE MySP_StudentInfoList @EmpList nvarchar(max), @DispFields nvarchar(4000)
AS
BEGIN
    CREATE TABLE #RptStu (student_id int, admin_no nvarchar(50), card_no nvarchar(50), enroll_no nvarchar(50), stu_name nvarchar(160), class_name nvarchar(210),
        class_id int, school_nm nvarchar(100), branch_name nvarchar(100), school_address nvarchar(210), shift_name nvarchar(50), shift_start varchar(5),
        shift_end varchar(5), session_id int, row_num nvarchar(50))
    EXEC sp_ReportStuDetail @EmpList, 'student_id'
    SELECT s.student_id, s.row_num, s.card_no, s.school_nm,
        convert(nvarchar(500), s.admin_no) AS [Admission No], convert(nvarchar(500), s.card_no) AS [Card No],
        convert(nvarchar(500), s.enroll_no) AS [Enrollment No], convert(nvarchar(500), s.stu_name) AS [Student Name],
        convert(nvarchar(500), isnull(p.class_name, isnull(c.class_name, ''))) AS [Class], convert(nvarchar(500), isnull(c.section_name, '')) AS [Section],
        convert(nvarchar(500), isnull(a.father_name, '')) AS [Father Name], convert(nvarchar(500), isnull(a.mother_name, '')) AS [Mother Name],
        convert(nvarchar(500), isnull(a.gender, '')) AS [Gender], convert(nvarchar(500), isnull(convert(varchar(10), a.birth_date, 103), '')) AS [Birth Date],
        convert(nvarchar(500), isnull(convert(varchar(10), a.admin_date, 103), '')) AS [Admission Date], convert(nvarchar(500), s.branch_name) AS [Branch],
        convert(nvarchar(500), isnull(bg.name, '')) AS [Blood Group], convert(nvarchar(500), isnull(r.name, '')) AS [Religion],
        convert(nvarchar(500), isnull(n.name, '')) AS [Nationality], convert(nvarchar(500), isnull(ss.name, '')) AS [Social Status]
    INTO #SiInfo
    FROM #RptStu s INNER JOIN student_master a ON a.student_id = s.student_id
        LEFT OUTER JOIN class_master c ON a.class_id = c.id
        LEFT OUTER JOIN class_master p ON c.parent_id = p.id AND c.parent_id > 0
        LEFT OUTER JOIN emp_common_master r ON a.religion = r.id AND r.tag_type = 'RELIGION'
        LEFT OUTER JOIN emp_common_master n ON a.nationality = n.id AND n.tag_type = 'NATIONALITY'
        LEFT OUTER JOIN emp_common_master ss ON a.social_status = ss.id AND ss.tag_type = 'SOCIALSTATUS'
        LEFT OUTER JOIN emp_common_master bg ON a.blood_group = CAST(bg.id AS nvarchar(20)) AND bg.tag_type = 'BLOODGROUP'
    CREATE TABLE #SiFinal (sno int, Field_Name nvarchar(100), Field_Value nvarchar(500), stu_id int, row_num nvarchar(50), Card_No nvarchar(50), School_Name nvarchar(100))
    EXEC ('insert into #SiFinal select 0, Field_Name, Field_Value, student_id, row_num, card_no, school_nm from #SiInfo '
        + 'unpivot (Field_Value for Field_Name in (' + @DispFields + ')) as unpvt')
    UPDATE #SiFinal SET sno = 1 + len(left(@DispFields, charindex('[' + Field_Name + ']', @DispFields)))
        - len(replace(left(@DispFields, charindex('[' + Field_Name + ']', @DispFields)), ']', ''))
    SELECT sno, Field_Name, Field_Value, stu_id, row_num, Card_No, School_Name FROM #SiFinal ORDER BY row_num, sno
END
GO
-- The batch sessions from @dtFrom to @dtTo into #BatchSess (the dates assign_batch_subject gives an active batch, with their
-- subject) and the students of each: no form assigns students to a batch, so a batch's students on a date are
-- those who punched within its hours (start_time to end_time) that day, with their first and last punch there.
CREATE PROCEDURE sp_BatchSessions @dtFrom datetime, @dtTo datetime
AS
BEGIN
    SELECT b.id AS batch_id, b.batch_code, b.batch_name, a.batch_date, a.sub_id, isnull(s.sub_name, '') AS subject_name,
        dateadd(minute, datepart(hour, b.start_time) * 60 + datepart(minute, b.start_time), a.batch_date) AS start_time,
        dateadd(minute, datepart(hour, b.end_time) * 60 + datepart(minute, b.end_time), a.batch_date) AS end_time
    INTO #BsSession
    FROM batch_master b INNER JOIN assign_batch_subject a ON a.batch_id = b.id
        LEFT OUTER JOIN subject_master s ON s.id = a.sub_id
    WHERE isnull(b.IsActive, 1) = 1 AND a.batch_date >= convert(varchar(10), @dtFrom, 101) AND a.batch_date <= @dtTo
        AND a.batch_date >= convert(varchar(10), b.start_date, 101) AND a.batch_date <= b.end_date
    INSERT INTO #BatchSess
    SELECT x.batch_id, x.batch_code, x.batch_name, x.batch_date, x.sub_id, x.subject_name, x.start_time, x.end_time, p.Emp_id AS stu_id,
        min(p.Att_PunchRecDate) AS in_time, max(p.Att_PunchRecDate) AS out_time
    FROM #BsSession x LEFT OUTER JOIN Tran_DeviceAttRec p ON p.tag_type = 'STUDENT' AND p.Att_PunchRecDate >= x.start_time AND p.Att_PunchRecDate <= x.end_time
    GROUP BY x.batch_id, x.batch_code, x.batch_name, x.batch_date, x.sub_id, x.subject_name, x.start_time, x.end_time, p.Emp_id
END
GO
-- Caller 38, the Batch Report, for the batches, subjects, classes or students of @strXml (as @strType says) from
-- @dtFrom to @dtTo: each batch's sessions with their subject and how many students came (BATCH_WISE_SUB,
-- SUB_WISE_BATCH), the classes whose students came to each batch and how many (BATCH_WISE_CLASS,
-- CLASS_WISE_BATCH), or each student's sessions of each batch attended of those held (BATCH_WISE_STU,
-- STU_WISE_BATCH).
CREATE PROCEDURE sp_report_batch @strXml nvarchar(max), @dtFrom datetime, @dtTo datetime, @strType varchar(30)
AS
BEGIN
    DECLARE @strTag varchar(20)
    SET @strTag = CASE WHEN @strType = 'STU_WISE_BATCH' THEN 'student_id' ELSE 'id' END
    CREATE TABLE #IdList (id nvarchar(100))
    EXEC sp_ReportIdList @strXml, @strTag
    SELECT DISTINCT cast(id AS int) AS id INTO #RbIds FROM #IdList
    CREATE TABLE #BatchSess (batch_id int, batch_code nvarchar(30), batch_name nvarchar(100), batch_date datetime, sub_id int, subject_name nvarchar(50),
        start_time datetime, end_time datetime, stu_id int, in_time datetime, out_time datetime)
    EXEC sp_BatchSessions @dtFrom, @dtTo
    SELECT r.*, st.admin_no, st.enroll_no, ltrim(rtrim(isnull(st.stu_Fname, '') + ' ' + isnull(st.stu_Lname, ''))) AS stu_name, isnull(st.Card_no, '') AS card_no,
        isnull(st.class_id, 0) AS class_id, ltrim(rtrim(isnull(cp.class_name, isnull(c.class_name, '')) + CASE WHEN isnull(c.section_name, '') <> '' THEN ' - ' + c.section_name ELSE '' END)) AS class_name,
        isnull(sc.school_nm, '') AS school_nm
    INTO #RbRows
    FROM #BatchSess r LEFT OUTER JOIN student_master st ON st.student_id = r.stu_id
        LEFT OUTER JOIN class_master c ON st.class_id = c.id
        LEFT OUTER JOIN class_master cp ON c.parent_id = cp.id AND c.parent_id > 0
        LEFT OUTER JOIN school_master sc ON st.school_id = sc.id
    WHERE (@strType IN ('BATCH_WISE_SUB', 'BATCH_WISE_CLASS', 'BATCH_WISE_STU') AND r.batch_id IN (SELECT id FROM #RbIds))
        OR (@strType = 'SUB_WISE_BATCH' AND r.sub_id IN (SELECT id FROM #RbIds))
        OR (@strType = 'CLASS_WISE_BATCH' AND (c.id IN (SELECT id FROM #RbIds) OR c.parent_id IN (SELECT id FROM #RbIds)))
        OR (@strType = 'STU_WISE_BATCH' AND r.stu_id IN (SELECT id FROM #RbIds))
    IF @strType IN ('BATCH_WISE_SUB', 'SUB_WISE_BATCH')
        SELECT batch_code, batch_id, cast(row_number() OVER (ORDER BY batch_code, batch_date) AS varchar(10)) AS sno, subject_name, batch_date,
            start_time, end_time, datename(weekday, batch_date) AS batch_day, batch_name,
            dateadd(minute, datediff(minute, start_time, end_time), '1900-01-01') AS batch_duration, start_time AS batch_time, sub_id AS subject_id,
            count(stu_id) AS students, max(school_nm) AS School_Name
        FROM #RbRows GROUP BY batch_code, batch_id, subject_name, batch_date, start_time, end_time, batch_name, sub_id
        ORDER BY batch_code, batch_date
    ELSE IF @strType IN ('BATCH_WISE_CLASS', 'CLASS_WISE_BATCH')
        SELECT batch_code, batch_id, batch_name, class_name, class_id, count(DISTINCT stu_id) AS students, count(*) AS attendances, max(school_nm) AS School_Name
        FROM #RbRows WHERE stu_id IS NOT NULL GROUP BY batch_code, batch_id, batch_name, class_name, class_id
        ORDER BY batch_code, class_name
    ELSE
        SELECT r.batch_code, r.batch_id, r.batch_name, r.class_name, r.class_id, r.admin_no AS stu_admn_no, r.enroll_no AS stu_enroll, r.stu_name, r.stu_id,
            r.card_no AS Card_No, count(*) AS sessions_attended,
            (SELECT count(DISTINCT s.batch_date) FROM #BatchSess s WHERE s.batch_id = r.batch_id) AS sessions_held, max(r.school_nm) AS School_Name,
            r.admin_no AS row_num
        FROM #RbRows r WHERE r.stu_id IS NOT NULL
        GROUP BY r.batch_code, r.batch_id, r.batch_name, r.class_name, r.class_id, r.admin_no, r.enroll_no, r.stu_name, r.stu_id, r.card_no
        ORDER BY r.batch_code, r.admin_no
END
GO
-- Batch Wise Attendance (GETBATCH): the active batches running at some time from @dt_start to @dt_end.
CREATE PROCEDURE sp_GetBatch @dt_start datetime, @dt_end datetime
AS
BEGIN
    SELECT 0 AS chk, id, batch_code AS batch_Code, batch_name, start_date, end_date, start_time, end_time
    FROM batch_master
    WHERE isnull(IsActive, 1) = 1 AND start_date <= @dt_end AND end_date >= convert(varchar(10), @dt_start, 101)
    ORDER BY batch_code
END
GO
-- Batch Wise Attendance (GETSTUDENTBYBATCH): the students who came to the batches of @strBatchXml (<id>
-- elements) on some date, in the columns of the student list.
CREATE PROCEDURE sp_GetStudentByBatch @strBatchXml nvarchar(max)
AS
BEGIN
    CREATE TABLE #IdList (id nvarchar(100))
    EXEC sp_ReportIdList @strBatchXml, 'id'
    SELECT DISTINCT cast(id AS int) AS id INTO #GsIds FROM #IdList
    CREATE TABLE #BatchSess (batch_id int, batch_code nvarchar(30), batch_name nvarchar(100), batch_date datetime, sub_id int, subject_name nvarchar(50),
        start_time datetime, end_time datetime, stu_id int, in_time datetime, out_time datetime)
    EXEC sp_BatchSessions '1900-01-01', '9999-12-31'
    SELECT 1 AS chk, a.student_id, a.admin_no AS [Admission No], a.Card_no AS [Card No], a.enroll_no AS [Enrollment No],
        ltrim(rtrim(isnull(a.stu_Fname, '') + ' ' + isnull(a.stu_Lname, ''))) AS [Student Name], isnull(p.class_name, c.class_name) AS [Class], c.id AS Id,
        c.disp_name AS [Class Name], c.section_name AS [Section], a.father_name AS [Father Name], a.mother_name AS [Mother Name], a.gender AS [Gender],
        convert(varchar(10), a.birth_date, 103) AS [Birth Date], a.admin_date AS [Admission Date], isnull(a.left_date, '1900-01-01') AS [Left Date],
        a.class_id, a.branch_id, a.school_id, a.session_id
    FROM student_master a
        LEFT OUTER JOIN class_master c ON a.class_id = c.id
        LEFT OUTER JOIN class_master p ON c.parent_id = p.id AND c.parent_id > 0
    WHERE isnull(a.Is_delete, 'N') <> 'Y' AND a.student_id IN (SELECT s.stu_id FROM #BatchSess s INNER JOIN #GsIds i ON i.id = s.batch_id)
    ORDER BY a.admin_no
END
GO
-- Batch Wise Attendance, STUDENT_INOUT: each session of the batches of @xmlbatch_id from @dt_Start to @dt_end that
-- a student of @xmlemp_id came to, with the first and last punch within the batch's hours.
CREATE PROCEDURE MySP_InOutBatchWise @xmlemp_id nvarchar(max), @dt_Start datetime, @dt_end datetime, @xmlbatch_id nvarchar(max)
AS
BEGIN
    CREATE TABLE #IdList (id nvarchar(100))
    EXEC sp_ReportIdList @xmlemp_id, 'student_id'
    SELECT DISTINCT cast(id AS int) AS id INTO #IoStu FROM #IdList
    DELETE FROM #IdList
    EXEC sp_ReportIdList @xmlbatch_id, 'id'
    SELECT DISTINCT cast(id AS int) AS id INTO #IoBatch FROM #IdList
    CREATE TABLE #BatchSess (batch_id int, batch_code nvarchar(30), batch_name nvarchar(100), batch_date datetime, sub_id int, subject_name nvarchar(50),
        start_time datetime, end_time datetime, stu_id int, in_time datetime, out_time datetime)
    EXEC sp_BatchSessions @dt_Start, @dt_end
    SELECT a.admin_no AS [Admission No], ltrim(rtrim(isnull(a.stu_Fname, '') + ' ' + isnull(a.stu_Lname, ''))) AS [Student Name],
        s.batch_code AS [Batch], convert(varchar(10), s.batch_date, 103) AS [Date], s.subject_name AS [Subject],
        convert(varchar(5), s.in_time, 108) AS [In Time], convert(varchar(5), s.out_time, 108) AS [Out Time],
        datediff(minute, s.in_time, s.out_time) AS [Minutes], a.student_id, a.admin_no AS row_num
    FROM #BatchSess s INNER JOIN student_master a ON a.student_id = s.stu_id
    WHERE s.stu_id IN (SELECT id FROM #IoStu) AND s.batch_id IN (SELECT id FROM #IoBatch)
    ORDER BY s.batch_code, a.admin_no, s.batch_date
END
GO
-- Batch Wise Attendance, STUDENT_WISEINOUT: for each student of @xmlemp_id and batch of @xmlbatch_id a line with a
-- column for each session date from @dt_Start to @dt_end, P (came), A (didn't) or H (a holiday or weekly off
-- of the student), and the totals.
CREATE PROCEDURE MySP_AttBatchWise @xmlemp_id nvarchar(max), @dt_Start datetime, @dt_end datetime, @xmlbatch_id nvarchar(max)
AS
BEGIN
    DECLARE @d datetime, @sql nvarchar(max)
    CREATE TABLE #IdList (id nvarchar(100))
    EXEC sp_ReportIdList @xmlemp_id, 'student_id'
    SELECT DISTINCT cast(id AS int) AS id INTO #AbStu FROM #IdList
    DELETE FROM #IdList
    EXEC sp_ReportIdList @xmlbatch_id, 'id'
    SELECT DISTINCT cast(id AS int) AS id INTO #AbBatch FROM #IdList
    CREATE TABLE #BatchSess (batch_id int, batch_code nvarchar(30), batch_name nvarchar(100), batch_date datetime, sub_id int, subject_name nvarchar(50),
        start_time datetime, end_time datetime, stu_id int, in_time datetime, out_time datetime)
    EXEC sp_BatchSessions @dt_Start, @dt_end
    SELECT DISTINCT s.batch_id, s.batch_code, s.batch_name, s.batch_date, t.id AS stu_id INTO #AbGrid
    FROM #BatchSess s CROSS JOIN #AbStu t WHERE s.batch_id IN (SELECT id FROM #AbBatch)
    SELECT g.batch_id, g.batch_code, g.batch_name, g.batch_date, g.stu_id,
        CASE WHEN EXISTS (SELECT 1 FROM #BatchSess s WHERE s.batch_id = g.batch_id AND s.batch_date = g.batch_date AND s.stu_id = g.stu_id) THEN 'P'
            WHEN EXISTS (SELECT 1 FROM Student_Attendance a WHERE a.stu_id = g.stu_id AND a.Att_month = g.batch_date AND a.work_id IN (1001, 1002, 1003)) THEN 'H'
            ELSE 'A' END AS status
    INTO #AbMark FROM #AbGrid g
    SET @sql = 'select a.admin_no as [Admission No], ltrim(rtrim(isnull(a.stu_Fname,'''') + '' '' + isnull(a.stu_Lname,''''))) as [Student Name], '
        + 'isnull(p.f_mobile, '''') as [CONTACT NO], m.batch_code as [BATCH], m.batch_name, m.stu_id as student_id, a.admin_no as row_num'
    SET @d = (SELECT min(batch_date) FROM #AbMark)
    WHILE @d IS NOT NULL
    BEGIN
        SET @sql = @sql + ', max(case when m.batch_date = ''' + convert(varchar(10), @d, 112) + ''' then m.status else '''' end) as ['
            + convert(varchar(10), @d, 103) + ']'
        SET @d = (SELECT min(batch_date) FROM #AbMark WHERE batch_date > @d)
    END
    SET @sql = @sql + ', sum(case when m.status = ''P'' then 1 else 0 end) as [Total P], sum(case when m.status = ''A'' then 1 else 0 end) as [Total A], '
        + 'sum(case when m.status = ''H'' then 1 else 0 end) as [Total H] from #AbMark m inner join student_master a on a.student_id = m.stu_id '
        + 'left outer join parent_detail p on p.student_id = m.stu_id '
        + 'group by a.admin_no, a.stu_Fname, a.stu_Lname, p.f_mobile, m.batch_code, m.batch_name, m.stu_id order by m.batch_code, a.admin_no'
    EXEC (@sql)
END
GO
