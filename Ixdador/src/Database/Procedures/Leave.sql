-- Leave: a leave group's leaves are credited to its employees in emp_leave, one row per employee, leave and
-- leave year (for_year, the year's first day); a leave entry (emp_leave_entry) lowers the balance there.
-- The employees a leave group is applied to (GetMasterById LEAVEGROUP, frmLeaveProcess): the group's working
-- employees that have no leave entry yet (an on-duty entry, 1006, draws on no balance), so that a balance
-- already drawn on is never credited again.
CREATE PROCEDURE SP_EmpForLeaveGroup @Master_Id int
AS
BEGIN
    SELECT DISTINCT 1 AS chk, a.employee_id, ltrim(rtrim(a.employee_code)) AS employee_code, a.card_no,
        ltrim(rtrim(isnull(a.employee_fname, ''))) + ' ' + ltrim(rtrim(isnull(a.employee_lname, ''))) AS Employee_Name,
        b.name AS Branch, c.name AS Department, d.name AS Designation, f.name AS Category,
        convert(varchar(10), a.join_date, 103) AS join_date, a.gender AS Gender, isnull(a.is_active, 0) AS is_active,
        a.comp_id, a.branch_id, a.department_id, a.designation_id, a.category_id, a.leave_group,
        CASE WHEN isnumeric(a.employee_code) = 1 THEN right(replicate('0', 49) + ltrim(rtrim(a.employee_code)), 49)
            ELSE ltrim(rtrim(a.employee_code)) END AS row_num
    FROM employees a INNER JOIN branch_master b ON a.branch_id = b.id
        INNER JOIN emp_common_master c ON a.department_id = c.id AND c.tag_type = 'DEPARTMENT'
        INNER JOIN emp_common_master d ON a.designation_id = d.id AND d.tag_type = 'DESIGNATION'
        INNER JOIN (SELECT DISTINCT id, name FROM category_master_tra) f ON a.category_id = f.id
    WHERE isnull(a.deleted, 0) = 0 AND convert(varchar(10), isnull(a.left_date, '01/01/1900'), 103) = '01/01/1900'
        AND a.leave_group = @Master_Id AND a.employee_id NOT IN (SELECT employee_id FROM emp_leave_entry WHERE leave_id <> 1006)
    ORDER BY row_num
END
GO
-- Puts the employee in leave group @intGrpId and credits the group's leaves for the leave year starting
-- @dt_Start (DML_Punch LEAVEGROUP): what the employee held for that year is replaced. The group's setting
-- is the one applicable on @dt_Start, else its first.
CREATE PROCEDURE SP_ApplyLeaveGroup @intEmpId bigint, @intGrpId int, @dt_Start datetime, @dt_End datetime
AS
BEGIN
    DECLARE @dtSetting datetime
    SELECT @dtSetting = max(start_month) FROM leavegroup_master WHERE id = @intGrpId AND start_month <= @dt_Start
    IF @dtSetting IS NULL SELECT @dtSetting = min(start_month) FROM leavegroup_master WHERE id = @intGrpId
    UPDATE employees SET leave_group = @intGrpId WHERE employee_id = @intEmpId
    DELETE FROM emp_leave WHERE employee_id = @intEmpId AND for_year >= @dt_Start AND for_year <= @dt_End
    INSERT INTO emp_leave (employee_id, leave_group, leave_id, opening, balance, carry_forward, for_year)
        SELECT @intEmpId, id, leave_id, isnull(total_alwd, 0), isnull(total_alwd, 0), 0, @dt_Start
        FROM leavegroup_master WHERE id = @intGrpId AND start_month = @dtSetting
END
GO
-- Opens the leave year starting @dt_Start for the employee (DML_Punch LEAVEPROCESS): each leave of the
-- employee's group is credited its allowance plus, where the group carries it forward, what is left of the
-- year before, up to its maximum.
CREATE PROCEDURE SP_LeaveCarryForward @intEmpId bigint, @dt_Start datetime
AS
BEGIN
    DECLARE @intGrpId int, @dtSetting datetime, @dtPrevious datetime
    SELECT @intGrpId = leave_group FROM employees WHERE employee_id = @intEmpId
    SELECT @dtSetting = max(start_month) FROM leavegroup_master WHERE id = @intGrpId AND start_month <= @dt_Start
    IF @dtSetting IS NULL SELECT @dtSetting = min(start_month) FROM leavegroup_master WHERE id = @intGrpId
    SELECT @dtPrevious = max(for_year) FROM emp_leave WHERE employee_id = @intEmpId AND for_year < @dt_Start
    DELETE FROM emp_leave WHERE employee_id = @intEmpId AND for_year = @dt_Start
    INSERT INTO emp_leave (employee_id, leave_group, leave_id, opening, balance, carry_forward, for_year)
        SELECT @intEmpId, g.id, g.leave_id, isnull(g.total_alwd, 0) + x.carry, isnull(g.total_alwd, 0) + x.carry, x.carry, @dt_Start
        FROM leavegroup_master g INNER JOIN (
            SELECT g2.leave_id, CASE WHEN g2.carry_forward_alwd = 'Yes' AND isnull(p.balance, 0) > 0
                THEN CASE WHEN p.balance < isnull(g2.max_carry_forward, 0) THEN p.balance ELSE isnull(g2.max_carry_forward, 0) END
                ELSE 0 END AS carry
            FROM leavegroup_master g2 LEFT OUTER JOIN emp_leave p ON p.employee_id = @intEmpId AND p.leave_id = g2.leave_id
                AND p.for_year = @dtPrevious
            WHERE g2.id = @intGrpId AND g2.start_month = @dtSetting) x ON x.leave_id = g.leave_id
        WHERE g.id = @intGrpId AND g.start_month = @dtSetting
END
GO
-- The Leave Entry list (GetMasterById LEAVE_ENTRY_GROUP) for the leave year @dtFrom..@dtTo of group
-- @intGroup: the employees of the group and those with none, each with the opening, taken and balance of
-- their leave year that falls in it; assigned is 1 where the group's leaves are credited to them. Users
-- other than 1 see only what user_app_permission grants them.
CREATE PROCEDURE sp_Leave_Detail_Sum @dtFrom datetime, @dtTo datetime, @intGroup int, @intCurrent_User int
AS
BEGIN
    SELECT a.employee_id, max(l.for_year) AS for_year INTO #Year
    FROM employees a INNER JOIN emp_leave l ON l.employee_id = a.employee_id AND l.leave_group = @intGroup
    WHERE a.leave_group = @intGroup AND l.for_year <= @dtTo AND dateadd(year, 1, l.for_year) > @dtFrom
    GROUP BY a.employee_id

    SELECT ltrim(rtrim(a.employee_code)) AS [Employee Code], isnull(a.card_no, '') AS card_no,
        ltrim(rtrim(isnull(a.employee_fname, ''))) + ' ' + ltrim(rtrim(isnull(a.employee_lname, ''))) AS [Employee Name],
        isnull(a.father_fname, '') + ' ' + isnull(a.father_lname, '') AS [Father Name], b.name AS Branch, c.name AS Department,
        d.name AS Designation, f.name AS category, a.gender AS Gender, convert(varchar(10), a.birth_date, 103) AS [Birth Date],
        convert(varchar(10), a.join_date, 103) AS [Joining Date],
        isnull((SELECT sum(l.opening) FROM emp_leave l WHERE l.employee_id = a.employee_id AND l.leave_group = @intGroup AND l.for_year = y.for_year), 0) AS opening,
        isnull((SELECT sum(l.opening - l.balance) FROM emp_leave l WHERE l.employee_id = a.employee_id AND l.leave_group = @intGroup AND l.for_year = y.for_year), 0) AS taken,
        isnull((SELECT sum(l.balance) FROM emp_leave l WHERE l.employee_id = a.employee_id AND l.leave_group = @intGroup AND l.for_year = y.for_year), 0) AS balance,
        @intGroup AS leave_group, a.comp_id, CASE WHEN y.employee_id IS NULL THEN 0 ELSE 1 END AS assigned,
        convert(varchar(10), isnull(a.left_date, '01/01/1900'), 103) AS [Left Date], a.employee_id AS Employee_id,
        CASE WHEN isnumeric(a.employee_code) = 1 THEN right(replicate('0', 49) + ltrim(rtrim(a.employee_code)), 49)
            ELSE ltrim(rtrim(a.employee_code)) END AS row_num
    FROM employees a INNER JOIN branch_master b ON a.branch_id = b.id
        INNER JOIN emp_common_master c ON a.department_id = c.id AND c.tag_type = 'DEPARTMENT'
        INNER JOIN emp_common_master d ON a.designation_id = d.id AND d.tag_type = 'DESIGNATION'
        INNER JOIN (SELECT DISTINCT id, name FROM category_master_tra) f ON a.category_id = f.id
        LEFT OUTER JOIN #Year y ON y.employee_id = a.employee_id
    WHERE isnull(a.deleted, 0) = 0 AND (a.leave_group = @intGroup OR isnull(a.leave_group, 0) = 0)
        AND (@intCurrent_User = 1 OR (
            EXISTS (SELECT 1 FROM user_app_permission u WHERE u.userid = @intCurrent_User AND u.master_tag = 'company' AND u.master_id = a.comp_id)
            AND EXISTS (SELECT 1 FROM user_app_permission u WHERE u.userid = @intCurrent_User AND u.master_tag = 'branch' AND u.master_id = a.branch_id)
            AND EXISTS (SELECT 1 FROM user_app_permission u WHERE u.userid = @intCurrent_User AND u.master_tag = 'department' AND u.master_id = a.department_id)
            AND EXISTS (SELECT 1 FROM user_app_permission u WHERE u.userid = @intCurrent_User AND u.master_tag = 'designation' AND u.master_id = a.designation_id)
            AND EXISTS (SELECT 1 FROM user_app_permission u WHERE u.userid = @intCurrent_User AND u.master_tag = 'CATEGORY' AND u.master_id = a.category_id)))
    ORDER BY row_num
END
GO
-- The employee's leave balances (GetMasterById EMP_LEAVE_DTL, frmLevEntry) for his current leave year: the
-- latest one begun by today, else his first. date_from and date_till bound the dates a leave may take.
CREATE PROCEDURE sp_Get_All_Leave_Summary @intEmpId int
AS
BEGIN
    DECLARE @dtYear datetime
    SELECT @dtYear = max(for_year) FROM emp_leave WHERE employee_id = @intEmpId AND for_year <= getdate()
    IF @dtYear IS NULL SELECT @dtYear = min(for_year) FROM emp_leave WHERE employee_id = @intEmpId
    SELECT c.disp_name AS leave_type, l.leave_id, l.opening, l.opening - l.balance AS taken, l.balance, l.carry_forward,
        l.for_year AS date_from, dateadd(day, -1, dateadd(year, 1, l.for_year)) AS date_till,
        convert(varchar(10), l.for_year, 103) + ' - ' + convert(varchar(10), dateadd(day, -1, dateadd(year, 1, l.for_year)), 103) AS for_period
    FROM emp_leave l INNER JOIN emp_common_master c ON l.leave_id = c.id
    WHERE l.employee_id = @intEmpId AND l.for_year = @dtYear
    ORDER BY c.disp_name
END
GO
