-- The Shift Scheduler's procedures (frm_RosterAssign, through DalCommonMaster.RosterAssignment,
-- CheckRosterAssignment and DeleteRosterAssignment). @Emp_ID names the table that
-- ModGeneral.CraeteStaticBulk_EmpTable filled with the chosen employees (column emp_id).
-- An employee on a roster has one emp_shift_schedule row per day of it (roster_tra), whose shift_id,
-- curr_shift_id and pre_shift_id all start as the roster's shift of that day, and the roster's id in
-- employees.shift_roasterid.

-- Puts the chosen employees on the roster: its days become their schedule, replacing any they had
-- from this roster.
CREATE PROCEDURE sp_Insert_Roster_Assign @RosterID int, @Emp_ID varchar(8000)
AS
BEGIN
    CREATE TABLE #Emp (emp_id int)
    EXEC ('insert into #Emp (emp_id) select distinct emp_id from ' + QUOTENAME(@Emp_ID))
    DELETE FROM emp_shift_schedule WHERE roster_id = @RosterID AND employee_id IN (SELECT emp_id FROM #Emp)
    INSERT INTO emp_shift_schedule (month_date, employee_id, roster_id, shift_id, curr_shift_id, pre_shift_id)
        SELECT r.month_date, e.emp_id, r.roster_id, r.shift_id, r.shift_id, r.shift_id
        FROM roster_tra r CROSS JOIN #Emp e
        WHERE r.roster_id = @RosterID
    UPDATE employees SET shift_roasterid = @RosterID WHERE employee_id IN (SELECT emp_id FROM #Emp)
END
GO
-- The chosen employees who already have a schedule on some day of the roster's dates (any roster),
-- with the roster they have it from; no rows when all of them are free.
CREATE PROCEDURE sp_CheckRosterAssignment @RosterID int, @Emp_ID varchar(8000)
AS
BEGIN
    CREATE TABLE #Emp (emp_id int)
    EXEC ('insert into #Emp (emp_id) select distinct emp_id from ' + QUOTENAME(@Emp_ID))
    SELECT DISTINCT a.employee_id, ltrim(rtrim(a.employee_code)) AS employee_code,
        ltrim(rtrim(isnull(a.employee_fname, '') + ' ' + isnull(a.employee_lname, ''))) AS [Employee Name],
        s.roster_id, m.name AS roster_name
    FROM #Emp e
        INNER JOIN employees a ON a.employee_id = e.emp_id
        INNER JOIN emp_shift_schedule s ON s.employee_id = a.employee_id
        INNER JOIN roster_master r ON r.id = @RosterID
        INNER JOIN roster_master m ON m.id = s.roster_id
    WHERE s.month_date BETWEEN r.start_date AND r.end_date
END
GO
-- Takes the chosen employees off the roster: its days leave their schedule.
CREATE PROCEDURE sp_DeleteRoster @RosterID int, @Emp_ID varchar(8000)
AS
BEGIN
    CREATE TABLE #Emp (emp_id int)
    EXEC ('insert into #Emp (emp_id) select distinct emp_id from ' + QUOTENAME(@Emp_ID))
    DELETE FROM emp_shift_schedule WHERE roster_id = @RosterID AND employee_id IN (SELECT emp_id FROM #Emp)
    UPDATE employees SET shift_roasterid = 0 WHERE shift_roasterid = @RosterID AND employee_id IN (SELECT emp_id FROM #Emp)
END
GO
