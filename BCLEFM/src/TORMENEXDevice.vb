Imports BRILEVO

''' <summary>
''' The device options a caller may name when it makes a TORMENEXDevice; the report screens pass
''' their caller number in the same place.
''' </summary>
Public Enum enumDeviceOptions
    NONE = 0
End Enum

''' <summary>
''' Business-layer entry point for devices, punches, device backups and reports. It owns one
''' DALDevice built from the connection string and database type and passes each call to it. Like
''' TORMENEXCommonMaster, a failure comes back as a new System.Exception that carries only the
''' message and the inner exception of the one caught.
''' </summary>
Public Class TORMENEXDevice : Implements IDisposable
    Dim objDALDevice As DALDevice
    Private ReadOnly strDbType As String
    Private disposedValue As Boolean = False        ' To detect redundant calls

    Public Sub New(ByVal Constring As String, ByVal DeviceOption As Integer, Optional ByVal strDbType As String = "SQL")
        Me.strDbType = strDbType
        objDALDevice = New DALDevice(Constring, strDbType)
    End Sub

    ' IDisposable
    Protected Overridable Sub Dispose(ByVal disposing As Boolean)
        If Not Me.disposedValue Then
            objDALDevice.Dispose()
            objDALDevice = Nothing
        End If
        Me.disposedValue = True
    End Sub

#Region " IDisposable Support "
    Public Sub Dispose() Implements IDisposable.Dispose
        Dispose(True)
        GC.SuppressFinalize(Me)
    End Sub
#End Region

    ''' <summary>Runs any statement or exec text (not only backup deletes) without reading rows.</summary>
    Public Function DeleteBackup(ByVal strQry As String, Optional ByVal strDbType As String = "SQL") As Boolean
        Try
            Return objDALDevice.DeleteBackup(strQry, strDbType)
        Catch ex As Exception
            Throw New System.Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    Public Function GetMax_MinDate(ByVal intCaller As Integer, ByVal strMaxMin As String, Optional ByVal strDbType As String = "SQL") As Date
        Try
            Return objDALDevice.GetMax_MinDate(intCaller, strMaxMin, strDbType)
        Catch ex As Exception
            Throw New System.Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    Public Function ExecuteProcedure(ByVal strQuery As String, ByVal strDbType As String) As DataTable
        Try
            Return objDALDevice.ExecuteProcedure(strQuery, strDbType)
        Catch ex As Exception
            Throw New System.Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    Public Function ExecuteProcedure(ByVal strQuery As String, ByVal strTagtype As String, ByVal strDbType As String, ByVal strpara_1 As String, ByVal strpara_2 As String, ByVal strpara_3 As String) As DataSet
        Try
            Return objDALDevice.ExecuteProcedure(strQuery, strTagtype, strDbType, strpara_1, strpara_2, strpara_3)
        Catch ex As Exception
            Throw New System.Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    ''' <summary>Runs strQry and copies the rows of dt into TableName in one transaction; False when it was rolled back.</summary>
    Public Function BulkInsert_tran(ByVal dt As DataTable, ByVal TableName As String, ByVal strQry As String, Optional ByVal strDbType As String = "SQL") As Boolean
        Try
            Return objDALDevice.BulkInsert_tran(dt, TableName, strQry, strDbType)
        Catch ex As Exception
            Throw New System.Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    ''' <summary>Copies the rows of dt into TableName; returns how many.</summary>
    Public Function BulkRecordInsert(ByVal dt As DataTable, ByVal TableName As String, Optional ByVal strDbType As String = "SQL") As Integer
        Try
            Return objDALDevice.ExecuteBulkInsert(dt, TableName, strDbType)
        Catch ex As Exception
            Throw New System.Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    ''' <summary>Table "Device": the devices of one kind (BIOMETRIC…) in code order.</summary>
    Public Function GetDevice(Optional ByVal strDbType As String = "SQL", Optional ByVal strDevTag As String = "BIOMETRIC") As DataSet
        Try
            Return objDALDevice.GetDevice_OrderByID(strDbType, strDevTag)
        Catch ex As Exception
            Throw New System.Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    ''' <summary>The employees to load onto devices.</summary>
    Public Function GetDeviceEmployee(Optional ByVal strDbType As String = "SQL") As DataSet
        Try
            Return objDALDevice.GetDeviceEmpMst(strDbType)
        Catch ex As Exception
            Throw New System.Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    Public Function GetEmployee4Restore(ByVal deviceID As String, ByVal strTag As String, Optional ByVal strDbType As String = "ACCESS") As DataTable
        Try
            Return objDALDevice.GetEmployee4Restore(deviceID, strTag, strDbType)
        Catch ex As Exception
            Throw New System.Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    ''' <summary>An empty "Device" table for a new device, on the database type given to the constructor.</summary>
    Public Function GetNewDeviceDS() As DataSet
        Try
            Return objDALDevice.GetNewDeviceDS(strDbType)
        Catch ex As Exception
            Throw New System.Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    Public Function AddDevice(ByVal Device As DataSet, Optional ByVal strDbType As String = "SQL") As Boolean
        Try
            Return objDALDevice.AddDevice(Device, strDbType)
        Catch ex As Exception
            Throw New System.Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    Public Function UpdateDevice(ByVal Device As DataSet, Optional ByVal strDbType As String = "SQL") As Boolean
        Try
            Return objDALDevice.UpdateDevice(Device, strDbType)
        Catch ex As Exception
            Throw New System.Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    Public Function GetDeviceBackupEmployee(ByVal Dev_Id As String, Optional ByVal strDbType As String = "SQL") As DataSet
        Try
            Return objDALDevice.GetDeviceBackupEmployee(Dev_Id, strDbType)
        Catch ex As Exception
            Throw New System.Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    Public Function GetEmpStuForPunchDown(ByVal strFrmTag As String, Optional ByVal strDbType As String = "SQL") As DataSet
        Try
            Return objDALDevice.GetEmpStuForPunchDown(strFrmTag, strDbType)
        Catch ex As Exception
            Throw New System.Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    Public Function GetMaxDeviceID(Optional ByVal strDbType As String = "SQL") As Integer
        Try
            Return objDALDevice.GetMaxDeviceId(strDbType)
        Catch ex As Exception
            Throw New System.Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    Public Function InsertDeviceBackUP(ByVal strTagType As String, Optional ByVal strDbType As String = "ACCESS", Optional ByVal strTableName As String = "") As Boolean
        Try
            Return objDALDevice.InsertDeviceBackUP(strTagType, strDbType, strTableName)
        Catch ex As Exception
            Throw New System.Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    ''' <summary>True when a device other than Dev_Id already has the name.</summary>
    Public Function IsAlreadyDevice(ByVal DeviceNm As String, ByVal Dev_Id As Integer, Optional ByVal strDbType As String = "SQL") As Boolean
        Try
            Return objDALDevice.GetDeviceByDeviceName(DeviceNm, Dev_Id, strDbType).Tables("Device").Rows.Count > 0
        Catch ex As Exception
            Throw New System.Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    ''' <summary>True when a device other than Dev_Id already has the code.</summary>
    Public Function IsAlreadyDevice_Code(ByVal DeviceCode As String, ByVal Dev_Id As Integer, Optional ByVal strDbType As String = "SQL") As Boolean
        Try
            Return objDALDevice.GetDeviceByDeviceCode(DeviceCode, Dev_Id, strDbType).Tables("Device").Rows.Count > 0
        Catch ex As Exception
            Throw New System.Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    Public Function GetReport_DataSet(ByVal intCaller As Integer, Optional ByVal strEmpID As String = "", Optional ByVal dtpFrom As Date = Nothing, Optional ByVal dtTo As Date = Nothing, Optional ByVal Cond1 As String = "", Optional ByVal Cond2 As String = "", Optional ByVal Cond3 As String = "", Optional ByVal Cond4 As String = "", Optional ByVal Cond5 As String = "", Optional ByVal strDbType As String = "SQL") As DataSet
        Try
            Return objDALDevice.GetReport_DataSet(intCaller, strEmpID, dtpFrom, dtTo, Cond1, Cond2, Cond3, Cond4, Cond5, strDbType)
        Catch ex As Exception
            Throw New System.Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    Public Function GetToDevice(ByVal deviceID As String, Optional ByVal strDbType As String = "ACCESS") As DataTable
        Try
            Return objDALDevice.GetToDevice(deviceID, strDbType)
        Catch ex As Exception
            Throw New System.Exception(ex.Message, ex.InnerException)
        End Try
    End Function
End Class
