-- The device master's procedures: sp_Add_Device_info and sp_Update_Device_info take the device row
-- in the order DALDevice.AddDevice / UpdateDevice pass it; each keeps the terminal's row in
-- tbl_fkdevice_status in step with Device_info, as the Access path does.
CREATE PROCEDURE sp_Add_Device_info
    @Dev_Id int, @Dev_Code nvarchar(50), @Dev_Name nvarchar(150), @Dev_SortName nvarchar(80), @Dev_Location int,
    @Dev_Direction nvarchar(100), @Dev_ConType nvarchar(30), @Dev_Type nvarchar(30), @Dev_Ip nvarchar(30),
    @Dev_PortNum int, @Dev_BaudRate int, @Dev_Pwd int, @Dev_ComPort int, @Dev_LastLogDown datetime,
    @Dev_WorkingStat nvarchar(30), @Product nvarchar(50), @server_ip nvarchar(30), @UniqueId nvarchar(50),
    @dev_sno nvarchar(50), @dev_for nvarchar(50), @device_installed nvarchar(30), @tag_type nvarchar(30)
AS
BEGIN
    INSERT INTO tbl_fkdevice_status (device_id, device_name, connected, last_update_time, last_update_fk_time, device_info, dev_sno)
    VALUES (@Dev_Code, @Dev_Name, 0, '1900-01-01', '1900-01-01', @Product, @dev_sno)
    INSERT INTO Device_info (Dev_Id, Dev_Code, Dev_Name, Dev_SortName, Dev_Location, Dev_Direction, Dev_ConType, Dev_Type, Dev_Ip,
        Dev_PortNum, Dev_BaudRate, Dev_Pwd, Dev_ComPort, Dev_LastLogDown, Dev_WorkingStat, Product, server_ip, UniqueId, dev_sno,
        dev_for, device_installed, tag_type)
    VALUES (@Dev_Id, @Dev_Code, @Dev_Name, @Dev_SortName, @Dev_Location, @Dev_Direction, @Dev_ConType, @Dev_Type, @Dev_Ip,
        @Dev_PortNum, @Dev_BaudRate, @Dev_Pwd, @Dev_ComPort, @Dev_LastLogDown, @Dev_WorkingStat, @Product, @server_ip, @UniqueId,
        @dev_sno, @dev_for, @device_installed, @tag_type)
END
GO
CREATE PROCEDURE sp_Update_Device_info
    @Dev_Code nvarchar(50), @Dev_Name nvarchar(150), @Dev_SortName nvarchar(80), @Dev_Location int, @Dev_Direction nvarchar(100),
    @Dev_ConType nvarchar(30), @Dev_Type nvarchar(30), @Dev_Ip nvarchar(30), @Dev_PortNum int, @Dev_BaudRate int, @Dev_Pwd int,
    @Dev_ComPort int, @Dev_WorkingStat nvarchar(30), @Product nvarchar(50), @Dev_Id int, @Dev_PrvsCode nvarchar(50),
    @server_ip nvarchar(30), @UniqueId nvarchar(50), @dev_sno nvarchar(50), @dev_for nvarchar(50), @device_installed nvarchar(30),
    @tag_type nvarchar(30)
AS
BEGIN
    UPDATE Device_info SET Dev_Code = @Dev_Code, Dev_Name = @Dev_Name, Dev_SortName = @Dev_SortName, Dev_Location = @Dev_Location,
        Dev_Direction = @Dev_Direction, Dev_ConType = @Dev_ConType, Dev_Type = @Dev_Type, Dev_Ip = @Dev_Ip, Dev_PortNum = @Dev_PortNum,
        Dev_BaudRate = @Dev_BaudRate, Dev_Pwd = @Dev_Pwd, Dev_ComPort = @Dev_ComPort, Dev_WorkingStat = @Dev_WorkingStat,
        Product = @Product, server_ip = @server_ip, UniqueId = @UniqueId, dev_sno = @dev_sno, dev_for = @dev_for,
        device_installed = @device_installed, tag_type = @tag_type
    WHERE Dev_Id = @Dev_Id
    UPDATE tbl_fkdevice_status SET device_id = @Dev_Code, device_name = @Dev_Name, device_info = @Product, dev_sno = @dev_sno
    WHERE device_id = @Dev_PrvsCode
END
GO
-- The device backup's procedure: sp_InsertDeviceBackUP (no parameters) takes the users, cards and
-- templates frmBackUpFingre / frmEmpUpDown have just bulk-loaded into Temp_Mst_DevBackup into
-- Mst_DevBackup, replacing the earlier copy of each device's enrollment, and the faces loaded into
-- Temp_tbl_FaceBackup into tbl_FaceBackup (a new copy replaces the terminal's earlier one of that
-- card; id is no identity, so each row takes the next free id), and empties both load tables.
CREATE PROCEDURE sp_InsertDeviceBackUP
AS
BEGIN
    DELETE FROM Mst_DevBackup WHERE EXISTS (SELECT 1 FROM Temp_Mst_DevBackup t WHERE t.Device_Id = Mst_DevBackup.Device_Id
        AND t.Enroll_No = Mst_DevBackup.Enroll_No AND t.Finger_No = Mst_DevBackup.Finger_No)
    INSERT INTO Mst_DevBackup SELECT * FROM Temp_Mst_DevBackup
    DELETE FROM Temp_Mst_DevBackup
    DELETE FROM tbl_FaceBackup WHERE EXISTS (SELECT 1 FROM Temp_tbl_FaceBackup t WHERE t.Dev_Code = tbl_FaceBackup.Dev_Code AND t.Card_No = tbl_FaceBackup.Card_No)
    INSERT INTO tbl_FaceBackup (id, Dev_Code, Card_No, Face_Data, Backup_Date)
        SELECT (SELECT ISNULL(MAX(id), 0) FROM tbl_FaceBackup) + ROW_NUMBER() OVER (ORDER BY Dev_Code, Card_No), Dev_Code, Card_No, Face_Data, Backup_Date
        FROM Temp_tbl_FaceBackup
    DELETE FROM Temp_tbl_FaceBackup
END
GO
-- Restore and Utility (frm_BackupRestorePunch): sp_GetToDevice lists the biometric terminals a
-- backup can be copied to, every one but the backup terminal (@Dev_Code; '-1' gives them all), in
-- the columns FillGrid_ToDevice shows and btn_Save_Click reads (Branch_id is the location's id).
CREATE PROCEDURE sp_GetToDevice @Dev_Code nvarchar(50)
AS
BEGIN
    SELECT 0 AS chk, a.Dev_Id, a.Dev_Code, a.Dev_Name, a.Dev_SortName, b.name AS Dev_Location, a.Dev_Type, a.Product, a.Dev_Direction,
        a.Dev_ConType, a.Dev_Ip, a.Dev_PortNum, a.Dev_BaudRate, a.Dev_Pwd, a.Dev_ComPort, a.Dev_LastLogDown, a.Dev_WorkingStat,
        a.Dev_Location AS Branch_id, a.server_ip, a.UniqueId
    FROM Device_info a INNER JOIN branch_master b ON a.Dev_Location = b.id
    WHERE a.tag_type = 'BIOMETRIC' AND a.Dev_Code <> @Dev_Code
    ORDER BY a.Dev_Id
END
GO
-- sp_GetEmployeeForRestoreByDevIDandDate lists, for frm_BackupRestorePunch's employee grid (chk,
-- card_no, name, location, dev_admin, tag_type, row_num):
--   'restore' (or '')  the enrolments Mst_DevBackup holds for terminal @Dev_Id, with what
--                      Restore_Employee and Restore_FaceBackup write back;
--   'restoreface'      the faces tbl_FaceBackup holds for it;
--   'na'               the employees and students whose names go to the terminals;
--   'SA'               the employees who may be made terminal administrators.
CREATE PROCEDURE sp_GetEmployeeForRestoreByDevIDandDate @Dev_Id nvarchar(50), @strTag nvarchar(20)
AS
BEGIN
    IF @strTag = 'restoreface'
        SELECT 0 AS chk, f.Dev_Code AS Device_Id, f.Card_No AS Enroll_No, f.Card_No AS card_no,
            ISNULL(e.employee_fname, '') + ' ' + ISNULL(e.employee_lname, '') AS name, ISNULL(b.name, '') AS location,
            ISNULL(e.dev_admin, 'USER') AS dev_admin, 'EMPLOYEE' AS tag_type, f.Face_Data, f.Backup_Date, f.id AS row_num
        FROM tbl_FaceBackup f LEFT JOIN employees e ON e.card_no = f.Card_No LEFT JOIN branch_master b ON b.id = e.branch_id
        WHERE f.Dev_Code = @Dev_Id
        ORDER BY f.Card_No
    ELSE IF @strTag = 'na'
        SELECT 0 AS chk, e.card_no, ISNULL(e.employee_fname, '') + ' ' + ISNULL(e.employee_lname, '') AS name, b.name AS location,
            ISNULL(e.dev_admin, 'USER') AS dev_admin, 'EMPLOYEE' AS tag_type, e.employee_id AS row_num
        FROM employees e INNER JOIN branch_master b ON b.id = e.branch_id
        WHERE ISNULL(e.card_no, '') <> ''
        UNION ALL
        SELECT 0, s.Card_no, ISNULL(s.stu_Fname, '') + ' ' + ISNULL(s.stu_Lname, ''), b.name, 'USER', 'STUDENT', s.student_id
        FROM student_master s INNER JOIN branch_master b ON b.id = s.branch_id
        WHERE ISNULL(s.Card_no, '') <> ''
        ORDER BY card_no
    ELSE IF @strTag = 'SA'
        SELECT 0 AS chk, e.card_no, ISNULL(e.employee_fname, '') + ' ' + ISNULL(e.employee_lname, '') AS name, b.name AS location,
            ISNULL(e.dev_admin, 'USER') AS dev_admin, 'EMPLOYEE' AS tag_type, e.employee_id AS row_num
        FROM employees e INNER JOIN branch_master b ON b.id = e.branch_id
        WHERE ISNULL(e.card_no, '') <> ''
        ORDER BY e.card_no
    ELSE
        SELECT 0 AS chk, a.Device_Id, a.Enroll_No, a.Enroll_No AS card_no,
            ISNULL(e.employee_fname + ' ' + ISNULL(e.employee_lname, ''), ISNULL(s.stu_Fname + ' ' + ISNULL(s.stu_Lname, ''), 'NA')) AS name,
            ISNULL(b.name, '') AS location, ISNULL(e.dev_admin, 'USER') AS dev_admin,
            CASE WHEN e.employee_id IS NOT NULL THEN 'EMPLOYEE' WHEN s.student_id IS NOT NULL THEN 'STUDENT' ELSE '' END AS tag_type,
            a.Finger_No, ISNULL(a.Privilige, 0) AS Privilige, ISNULL(a.Password, 0) AS Password, a.FP_Data, a.Backup_Date,
            ISNULL(a.comp_id, 0) AS comp_id, ISNULL(a.Face_Data, '') AS Face_Data, ISNULL(a.User_EnbStat, 1) AS User_EnbStat,
            ISNULL(a.User_Flag, 0) AS User_Flag, 0 AS row_num
        FROM Mst_DevBackup a LEFT JOIN employees e ON e.card_no = a.Enroll_No LEFT JOIN student_master s ON s.Card_no = a.Enroll_No
            LEFT JOIN branch_master b ON b.id = ISNULL(e.branch_id, s.branch_id)
        WHERE a.Device_Id = @Dev_Id
        ORDER BY a.Enroll_No, a.Finger_No
END
GO
-- Import AGL Log (frmImportTxtNew) loads the log's lines into tmpTxtImport. SP_TmpTxtImport reads
-- their dates in the order @strTag names ('dmy', 'mdy', else 'ymd') and answers, as Caption, the
-- first line that is not a punch (terminal number, enrol number and date), or '' when all are.
CREATE PROCEDURE SP_TmpTxtImport @strTag nvarchar(10)
AS
BEGIN
    IF @strTag = 'dmy'
        SET DATEFORMAT dmy
    ELSE IF @strTag = 'mdy'
        SET DATEFORMAT mdy
    ELSE
        SET DATEFORMAT ymd
    UPDATE tmpTxtImport SET punch_time = CONVERT(datetime, punch_text)
    WHERE ISNUMERIC(mchn) = 1 AND ISNUMERIC(card_no) = 1 AND ISDATE(punch_text) = 1
    DECLARE @strCaption nvarchar(500)
    SET @strCaption = ''
    SELECT TOP 1 @strCaption = 'Line ' + CONVERT(nvarchar(10), line_no) + ' is not a punch: ' + ISNULL(punch_line, '')
    FROM tmpTxtImport WHERE punch_time IS NULL ORDER BY line_no
    SELECT @strCaption AS Caption
END
GO
-- sp_TagDevicePunch gives the terminals' punches (Punch_Tag 'Device') that Punch Download (frmAutoDown)
-- and Import AGL Log have stored without a tag_type the person their card names, as the readers want
-- them: EMPLOYEE where the employee was found (Emp_id), else STUDENT and the student's id where a
-- student has the card; a card that names nobody stays as stored (Emp_id 0, no tag).
CREATE PROCEDURE sp_TagDevicePunch
AS
BEGIN
    UPDATE Tran_DeviceAttRec SET tag_type = 'STUDENT', Emp_id = (SELECT max(s.student_id) FROM student_master s WHERE s.Card_no = Tran_DeviceAttRec.Card_Number)
    WHERE tag_type IS NULL AND Punch_Tag = 'Device' AND Emp_id = 0
        AND EXISTS (SELECT 1 FROM student_master s WHERE s.Card_no = Tran_DeviceAttRec.Card_Number)
    UPDATE Tran_DeviceAttRec SET tag_type = 'EMPLOYEE' WHERE tag_type IS NULL AND Punch_Tag = 'Device' AND Emp_id <> 0
END
GO
-- sp_ImportPunchFromText (PUNCH_FROM_TEXT) adds the loaded punches between @dt_Start and @dt_End to
-- Tran_DeviceAttRec as frmAutoDown stores a downloaded one: the employee by card (0 when none),
-- the terminal's location and direction by its code, the verify mode's name, then the tag and the
-- person by sp_TagDevicePunch. A punch already stored (same card, terminal and time) is not stored again.
CREATE PROCEDURE sp_ImportPunchFromText @dt_Start datetime, @dt_End datetime
AS
BEGIN
    INSERT INTO Tran_DeviceAttRec (Punch_month, Emp_id, Card_Number, Att_PunchDownDate, Att_PunchRecDate, Dev_Id, Dev_Location,
        Dev_Direction, Punch_RawDate, Dev_Verify, Punch_Tag, Aprved_Tag, Apl_userid, comp_id)
    SELECT DISTINCT CONVERT(datetime, CONVERT(varchar(10), GETDATE(), 102)), ISNULL(e.employee_id, 0), t.card_no, GETDATE(), t.punch_time,
        t.mchn, ISNULL(d.Dev_Location, 0), ISNULL(d.Dev_Direction, ''), t.punch_time,
        CASE t.verify_mode WHEN '1' THEN 'Fp' WHEN '2' THEN 'Password' WHEN '3' THEN 'Card' ELSE '--' END, 'Device', 'D', 0,
        ISNULL(e.comp_id, 0)
    FROM tmpTxtImport t LEFT JOIN employees e ON e.card_no = t.card_no
        LEFT JOIN Device_info d ON d.Dev_Code = t.mchn AND d.tag_type = 'BIOMETRIC'
    WHERE t.punch_time BETWEEN @dt_Start AND @dt_End
        AND NOT EXISTS (SELECT 1 FROM Tran_DeviceAttRec a WHERE a.Card_Number = t.card_no AND a.Dev_Id = t.mchn AND a.Punch_RawDate = t.punch_time)
    EXEC sp_TagDevicePunch
    DELETE FROM tmpTxtImport
END
GO
