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
