-- Procedures of the Message Center: the outgoing mail account, the e-mail/SMS intervals of the student groups,
-- the log of sent SMS and e-mails, and the attendance log (raw punches of a day).

-- A new mail account (Email setup); a default account makes the others not default.
CREATE PROCEDURE sp_insert_emailsetup @id int, @sender varchar(40), @mformat varchar(2), @host varchar(100), @username varchar(100),
    @password varchar(100), @fromAdress varchar(125), @smtp_server varchar(200), @smtp_port int, @is_default varchar(3)
AS
BEGIN
    IF @is_default = 'Yes'
        UPDATE EmailSetup SET is_default = 'No'
    INSERT INTO EmailSetup (id, sender, mformat, host, username, password, fromAdress, smtp_server, smtp_port, is_default)
        VALUES (@id, @sender, @mformat, @host, @username, @password, @fromAdress, @smtp_server, @smtp_port, @is_default)
END
GO
-- Changes the mail account @id; a default account makes the others not default.
CREATE PROCEDURE sp_update_emailsetup @id int, @sender varchar(40), @mformat varchar(2), @host varchar(100), @username varchar(100),
    @password varchar(100), @fromAdress varchar(125), @smtp_server varchar(200), @smtp_port int, @is_default varchar(125)
AS
BEGIN
    IF @is_default = 'Yes'
        UPDATE EmailSetup SET is_default = 'No' WHERE id <> @id
    UPDATE EmailSetup SET sender = @sender, mformat = @mformat, host = @host, username = @username, password = @password,
        fromAdress = @fromAdress, smtp_server = @smtp_server, smtp_port = @smtp_port, is_default = @is_default
        WHERE id = @id
END
GO
-- The in and out punch windows of a student group: an IN row and an OUT row of sms_email_interval.
CREATE PROCEDURE sp_InsertEmailSmsInterval @in_start_time datetime, @in_end_time datetime, @out_start_time datetime,
    @out_end_time datetime, @punch_interval int, @stu_group_id int
AS
BEGIN
    DECLARE @id int
    SELECT @id = isnull(max(id), 0) FROM sms_email_interval
    INSERT INTO sms_email_interval (id, start_time, end_time, punch_mode, punch_interval, stu_group_id)
        VALUES (@id + 1, @in_start_time, @in_end_time, 'IN', @punch_interval, @stu_group_id)
    INSERT INTO sms_email_interval (id, start_time, end_time, punch_mode, punch_interval, stu_group_id)
        VALUES (@id + 2, @out_start_time, @out_end_time, 'OUT', @punch_interval, @stu_group_id)
END
GO
CREATE PROCEDURE SP_UpdateEmailSmsInterval @in_start_time datetime, @in_end_time datetime, @out_start_time datetime,
    @out_end_time datetime, @punch_interval int, @stu_group_id int
AS
BEGIN
    UPDATE sms_email_interval SET start_time = @in_start_time, end_time = @in_end_time, punch_interval = @punch_interval
        WHERE stu_group_id = @stu_group_id AND punch_mode = 'IN'
    UPDATE sms_email_interval SET start_time = @out_start_time, end_time = @out_end_time, punch_interval = @punch_interval
        WHERE stu_group_id = @stu_group_id AND punch_mode = 'OUT'
END
GO
CREATE PROCEDURE SP_DeleteEmailSmsInterval @stu_group_id int
AS
BEGIN
    DELETE FROM sms_email_interval WHERE stu_group_id = @stu_group_id
END
GO
-- The SMS and e-mails sent from @dt_Start to the end of @dt_End to @user_type (STUDENT: students of session
-- @session, or of every session when it is 0; otherwise EMPLOYEE), newest first, with the person's code, card
-- and name, and the branch (and class) the log screen filters on.
CREATE PROCEDURE sp_GetSMSEmail_Log_Det @dt_Start datetime, @dt_End datetime, @user_type nvarchar(100), @session int
AS
BEGIN
    SELECT sno, userId, user_type, TranactionTime, logtype, mobileNo, SMS, SMSResponse, emailId, Email, EmailResponse,
        DeviceCode, SMSStatus INTO #Log FROM tbl_SMSEmail_Log
        WHERE TranactionTime >= @dt_Start AND TranactionTime < dateadd(dd, 1, @dt_End) AND user_type = @user_type
    IF @user_type = 'STUDENT'
        SELECT l.userId, l.user_type, a.admin_no, a.Card_no AS Cardno, isnull(a.stu_Fname, '') + ' ' + isnull(a.stu_Lname, '') AS StuEmpName,
            l.TranactionTime, l.logtype, l.mobileNo, l.SMS, l.SMSResponse, l.emailId, l.Email, l.EmailResponse, l.DeviceCode, l.SMSStatus,
            a.class_id, a.branch_id
        FROM #Log l INNER JOIN student_master a ON l.userId = a.student_id
        WHERE @session = 0 OR a.session_id = @session
        ORDER BY l.TranactionTime DESC, l.sno DESC
    ELSE
        SELECT l.userId, l.user_type, a.employee_code, a.card_no AS Cardno, isnull(a.employee_fname, '') + ' ' + isnull(a.employee_lname, '') AS StuEmpName,
            l.TranactionTime, l.logtype, l.mobileNo, l.SMS, l.SMSResponse, l.emailId, l.Email, l.EmailResponse, l.DeviceCode, l.SMSStatus,
            a.branch_id
        FROM #Log l INNER JOIN employees a ON l.userId = a.employee_id
        ORDER BY l.TranactionTime DESC, l.sno DESC
END
GO
-- The attendance log: every punch of @date by students of session @session (0: every session) or by employees
-- (@tag STUDENT or EMPLOYEE), in time order, with the device it came from.
CREATE PROCEDURE SP_PUNCH_REPORT @date datetime, @session int, @tag nvarchar(20)
AS
BEGIN
    SELECT Emp_id, Card_Number, Att_PunchRecDate, Att_PunchDownDate, Dev_Id, Punch_Tag INTO #Punch FROM Tran_DeviceAttRec
        WHERE tag_type = @tag AND convert(varchar(10), Att_PunchRecDate, 103) = convert(varchar(10), @date, 103)
    IF @tag = 'STUDENT'
        SELECT p.Emp_id AS Id, isnull(a.stu_Fname, '') + ' ' + isnull(a.stu_Lname, '') AS Name, a.admin_no AS Admission_No,
            isnull(p.Card_Number, a.Card_no) AS Card_no, isnull(c.class_name, '') AS class_name,
            convert(varchar(19), p.Att_PunchRecDate, 120) AS punch_time, p.Dev_Id AS dev_code, @tag AS user_type,
            isnull(d.device_installed, d.Dev_Name) AS device_installed, convert(varchar(19), p.Att_PunchDownDate, 120) AS punchdown_time,
            p.Punch_Tag AS punch_tag
        FROM #Punch p INNER JOIN student_master a ON p.Emp_id = a.student_id
            LEFT OUTER JOIN class_master c ON a.class_id = c.id
            LEFT OUTER JOIN Device_info d ON p.Dev_Id = d.Dev_Code
        WHERE @session = 0 OR a.session_id = @session
        ORDER BY p.Att_PunchRecDate
    ELSE
        SELECT p.Emp_id AS Id, isnull(a.employee_fname, '') + ' ' + isnull(a.employee_lname, '') AS Name, a.employee_code AS Admission_No,
            isnull(p.Card_Number, a.card_no) AS Card_no, isnull(c.name, '') AS class_name,
            convert(varchar(19), p.Att_PunchRecDate, 120) AS punch_time, p.Dev_Id AS dev_code, @tag AS user_type,
            isnull(d.device_installed, d.Dev_Name) AS device_installed, convert(varchar(19), p.Att_PunchDownDate, 120) AS punchdown_time,
            p.Punch_Tag AS punch_tag
        FROM #Punch p INNER JOIN employees a ON p.Emp_id = a.employee_id
            LEFT OUTER JOIN emp_common_master c ON a.department_id = c.id AND c.tag_type = 'DEPARTMENT'
            LEFT OUTER JOIN Device_info d ON p.Dev_Id = d.Dev_Code
        ORDER BY p.Att_PunchRecDate
END
GO
-- The report scheduler. A report group (ReportGroupMain) has its reports and how often each goes out
-- (Report_Group_Tra, by report_groupid) and the employees who get them (ReportGroupEmpRelation, by id); each day
-- the mailer lists those employees in ReportGroupEmpTra, mails them, and marks them sent (status 1).

-- Deletes a report group with its reports, employees and mailing days.
CREATE PROCEDURE sp_delReportGroupMain @id int
AS
BEGIN
    DELETE FROM Report_Group_Tra WHERE report_groupid = @id
    DELETE FROM ReportGroupEmpRelation WHERE id = @id
    DELETE FROM ReportGroupEmpTra WHERE report_groupid = @id
    DELETE FROM ReportGroupMain WHERE id = @id
END
GO
-- Lists the group's employees who are to get its reports of @withdate, once a day.
CREATE PROCEDURE sp_ReportGroupEmpTra @report_groupid int, @withdate datetime
AS
BEGIN
    DECLARE @day datetime
    SET @day = cast(convert(varchar(10), @withdate, 101) as datetime)
    INSERT INTO ReportGroupEmpTra (report_groupid, emp_id, fromdate, todate, tag, status)
        SELECT DISTINCT @report_groupid, r.emp_id, @day, @day, 'EMPLOYEE', 0 FROM ReportGroupEmpRelation r
        WHERE r.id = @report_groupid AND r.emp_id NOT IN
            (SELECT emp_id FROM ReportGroupEmpTra WHERE report_groupid = @report_groupid AND fromdate = @day)
END
GO
-- @caller reportgrouptra: the group's reports due on @withdate (daily ones every day, weekly ones on their
-- weekday, monthly ones on the 1st, yearly ones on 1 January; @tag ALL: all of them); getemp: the group's employees not yet mailed that
-- day, with their e-mail address.
CREATE PROCEDURE sp_AutoReportMailer @withdate datetime, @report_groupid int, @caller varchar(100), @tag varchar(100)
AS
BEGIN
    DECLARE @day datetime
    SET @day = cast(convert(varchar(10), @withdate, 101) as datetime)
    IF @caller = 'reportgrouptra'
        SELECT a.report_groupid, a.name, a.report_id, isnull(m.report_name, a.filterby) AS report_name, a.daily, a.weekly, a.monthly,
            a.yearly, a.weekdayno, a.caller
        FROM Report_Group_Tra a LEFT OUTER JOIN Report_Master m ON a.report_id = m.id
        WHERE a.report_groupid = @report_groupid
            AND (@tag = 'ALL' OR isnull(a.daily, 0) = 1 OR (isnull(a.weekly, 0) = 1 AND datepart(dw, @day) = isnull(a.weekdayno, 1))
                OR (isnull(a.monthly, 0) = 1 AND day(@day) = 1) OR (isnull(a.yearly, 0) = 1 AND day(@day) = 1 AND month(@day) = 1))
        ORDER BY a.sno
    ELSE
        SELECT t.emp_id, e.employee_code, isnull(e.employee_fname, '') + ' ' + isnull(e.employee_lname, '') AS employee_name, e.email
        FROM ReportGroupEmpTra t INNER JOIN employees e ON t.emp_id = e.employee_id
        WHERE t.report_groupid = @report_groupid AND t.fromdate = @day AND isnull(t.status, 0) = 0
        ORDER BY e.employee_code
END
GO
-- One report group (0: every group).
CREATE PROCEDURE sp_getReportGroup @reportgroupid int
AS
BEGIN
    SELECT id, name, shortname, reportconfig_id, empconfig_id, withdate, tag_type FROM ReportGroupMain
        WHERE @reportgroupid = 0 OR id = @reportgroupid ORDER BY name
END
GO
-- The reports a group can send.
CREATE PROCEDURE sp_getReportMaster
AS
BEGIN
    SELECT id AS report_id, header_id, report_name, header, caller_id, daily, weekly, monthly, yearly FROM Report_Master
        WHERE id > 0 ORDER BY id
END
GO
-- Marks the group's employees of @withdate mailed.
CREATE PROCEDURE sp_setstatus @report_groupid int, @withdate datetime
AS
BEGIN
    UPDATE ReportGroupEmpTra SET status = 1
        WHERE report_groupid = @report_groupid AND fromdate = cast(convert(varchar(10), @withdate, 101) as datetime)
END
GO
-- The scheduled report (caller 35, rptSchedulerReport): each working employee's first and last punch of each day
-- from @from to @to, and the minutes late against the shift, under the report's name @report.
CREATE PROCEDURE sp_mis_report @from datetime, @to datetime, @report varchar(200), @emp varchar(8000)
AS
BEGIN
    SELECT Emp_id, convert(varchar(10), Att_PunchRecDate, 103) AS att_date, min(Att_PunchRecDate) AS in_time, max(Att_PunchRecDate) AS out_time
        INTO #Punch FROM Tran_DeviceAttRec
        WHERE tag_type = 'EMPLOYEE' AND Att_PunchRecDate >= cast(convert(varchar(10), @from, 101) as datetime)
            AND Att_PunchRecDate < dateadd(dd, 1, cast(convert(varchar(10), @to, 101) as datetime))
        GROUP BY Emp_id, convert(varchar(10), Att_PunchRecDate, 103)
    SELECT @report AS report_name, e.employee_code AS [Employee Code], isnull(e.employee_fname, '') + ' ' + isnull(e.employee_lname, '') AS [Employee Name],
        p.att_date AS [Date], convert(varchar(5), p.in_time, 108) AS [In Time],
        CASE WHEN p.out_time > p.in_time THEN convert(varchar(5), p.out_time, 108) ELSE '' END AS [Out Time],
        CASE WHEN s.shift_start IS NOT NULL AND convert(varchar(5), p.in_time, 108) > convert(varchar(5), s.shift_start, 108)
            THEN datediff(mi, cast(convert(varchar(5), s.shift_start, 108) as datetime), cast(convert(varchar(5), p.in_time, 108) as datetime)) ELSE 0 END AS [Late Minute]
    FROM #Punch p INNER JOIN employees e ON p.Emp_id = e.employee_id
        LEFT OUTER JOIN shift_master s ON e.shift_id = s.id
    WHERE convert(varchar(10), e.left_date, 103) = '01/01/1900' AND (@emp = '' OR ',' + @emp + ',' LIKE '%,' + cast(e.employee_id as varchar(20)) + ',%')
    ORDER BY e.employee_code, p.in_time
END
GO
