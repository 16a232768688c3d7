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
-- Mst_DevBackup, replacing the earlier copy of each device's enrollment, and empties the load table.
CREATE PROCEDURE sp_InsertDeviceBackUP
AS
BEGIN
    DELETE FROM Mst_DevBackup WHERE EXISTS (SELECT 1 FROM Temp_Mst_DevBackup t WHERE t.Device_Id = Mst_DevBackup.Device_Id
        AND t.Enroll_No = Mst_DevBackup.Enroll_No AND t.Finger_No = Mst_DevBackup.Finger_No)
    INSERT INTO Mst_DevBackup SELECT * FROM Temp_Mst_DevBackup
    DELETE FROM Temp_Mst_DevBackup
END
GO
