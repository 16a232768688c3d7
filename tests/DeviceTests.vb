Imports BCLEFM

''' <summary>
''' TORMENEXDevice as the device screens use it, against the SQL Server stand-in with the program's
''' scripts applied.
''' </summary>
<Collection("SqlServer")>
Public Class DeviceTests
    Private ReadOnly strConString As String

    Public Sub New(ByVal fixture As SqlServerFixture)
        strConString = fixture.NewDatabase()
    End Sub

    <Fact>
    Public Sub AddDevice_ThenGetDevice_ReturnsIt()
        Using objDb As New TORMENEXCreateDatabase(strConString, "SQL")
            objDb.ExecuteQry("insert into branch_master (id,name) values (31,'Head Office')", "SQL")
        End Using
        Using objDevice As New TORMENEXDevice(strConString, enumDeviceOptions.NONE, "SQL")
            Dim ds As DataSet = objDevice.GetNewDeviceDS()
            Dim dr As DataRow = ds.Tables("Device").NewRow()
            Dim intId As Integer = objDevice.GetMaxDeviceID("SQL")
            dr("Dev_Id") = intId
            dr("Dev_Code") = "77"
            dr("Dev_Name") = "Main Gate"
            dr("Dev_SortName") = "Gate"
            dr("Dev_Location") = 31
            dr("Dev_Direction") = "IN/OUT"
            dr("Dev_ConType") = "LAN"
            dr("Dev_Type") = "Attendance"
            dr("Dev_Ip") = "127.0.0.1"
            dr("Dev_PortNum") = 4370
            dr("Dev_BaudRate") = 0
            dr("Dev_Pwd") = 0
            dr("Dev_ComPort") = 0
            dr("Dev_LastLogDown") = #1/1/1900#
            dr("Dev_WorkingStat") = "Active"
            dr("Product") = "S-B100"
            dr("server_ip") = ""
            dr("UniqueId") = ""
            dr("dev_sno") = "SN77"
            dr("dev_for") = "Attendance"
            dr("device_installed") = "SCHOOL"
            dr("tag_type") = "BIOMETRIC"
            ds.Tables("Device").Rows.Add(dr)
            Assert.True(objDevice.AddDevice(ds, "SQL"))

            Dim rows As DataRow() = objDevice.GetDevice("SQL", "BIOMETRIC").Tables("Device").Select("Dev_Code='77'")
            Assert.Single(rows)
            Assert.Equal("Main Gate", rows(0)("Dev_Name").ToString())
            Assert.True(objDevice.IsAlreadyDevice_Code("77", intId + 1, "SQL"))
        End Using
    End Sub
End Class
