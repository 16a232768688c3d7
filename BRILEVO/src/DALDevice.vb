' Writes and reads device records, choosing the SQL text and provider-specific parameter types
' from a database-type string: "SQL", "ACCESS", or any other value, which is handled as Oracle.
' Every method works against state inherited from DALBase in a fixed order: assign the shared SQL
' field, call InitializeCommand for the chosen provider, add parameters, then execute or fill.
' Because the SQL text and command live on the instance, calls on one object must not overlap.
' Caught errors are rethrown as a new Exception built from the original's message and the
' original's InnerException, so the caught exception's own stack trace is not carried along.
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports Oracle.DataAccess.Client
Imports System.Data
Partial Public Class DALDevice
    Inherits DALBase
    ''' <summary>
    ''' Passes the connection string and database type to DALBase, with "SQL" as the default type;
    ''' AddDevice and the other methods still take their own type argument on each call.
    ''' </summary>
    Public Sub New(ByVal ConString As String, Optional ByVal strDbType As String = "SQL")
        MyBase.New(ConString, strDbType)
    End Sub
    ''' <summary>
    ''' Only forwards to DALBase.Dispose.
    ''' </summary>
    Public Overloads Sub Dispose()
        MyBase.Dispose()
    End Sub
    ''' <summary>
    ''' Reads only row 0 of the table named "Device", so a missing table or an empty table throws,
    ''' and that error surfaces through the Catch as a plain Exception. Column values are passed as
    ''' they are, so DBNull in a column reaches the provider unchanged. The Boolean returned is
    ''' whatever ExecuteStoredProcedure reports for the last statement run.
    ''' </summary>
    Public Function AddDevice(ByVal Device As DataSet, Optional ByVal strDbType As String = "SQL") As Boolean
        Dim result As Boolean
        Try
            ' The type is trimmed and upper-cased here, so " sql " or "Access" match. The Oracle
            ' check in ExecuteProcedure compares exactly instead.
            If strDbType.Trim.ToUpper = "SQL" Then
                ' Calls the procedure through an exec statement with 22 placeholders. Each
                ' placeholder needs a matching AddParameter below with the same name.
                SQL = "exec [sp_Add_Device_info] @Dev_Id,@Dev_Code,@Dev_Name,@Dev_SortName,@Dev_Location,@Dev_Direction,@Dev_ConType,@Dev_Type,@Dev_Ip,@Dev_PortNum,@Dev_BaudRate,@Dev_Pwd,@Dev_ComPort,@Dev_LastLogDown,@Dev_WorkingStat,@Product,@server_ip,@UniqueId,@dev_sno,@dev_for,@device_installed,@tag_type"
                InitializeCommand(strDbType)
                AddParameter("@Dev_Id", SqlDbType.Int, 32, Device.Tables("Device").Rows(0).Item("Dev_Id"))
                AddParameter("@Dev_Code", SqlDbType.NVarChar, 50, Device.Tables("Device").Rows(0).Item("Dev_Code"))
                AddParameter("@Dev_Name", SqlDbType.NVarChar, 150, Device.Tables("Device").Rows(0).Item("Dev_Name"))
                AddParameter("@Dev_SortName", SqlDbType.NVarChar, 80, Device.Tables("Device").Rows(0).Item("Dev_SortName"))
                AddParameter("@Dev_Location", SqlDbType.Int, 32, Device.Tables("Device").Rows(0).Item("Dev_Location"))
                AddParameter("@Dev_Direction", SqlDbType.NVarChar, 100, Device.Tables("Device").Rows(0).Item("Dev_Direction"))
                AddParameter("@Dev_ConType", SqlDbType.NVarChar, 20, Device.Tables("Device").Rows(0).Item("Dev_ConType"))
                AddParameter("@Dev_Type", SqlDbType.NVarChar, 30, Device.Tables("Device").Rows(0).Item("Dev_Type"))
                AddParameter("@Dev_Ip", SqlDbType.NVarChar, 30, Device.Tables("Device").Rows(0).Item("Dev_Ip"))
                AddParameter("@Dev_PortNum", SqlDbType.Int, 32, Device.Tables("Device").Rows(0).Item("Dev_PortNum"))
                AddParameter("@Dev_BaudRate", SqlDbType.Int, 32, Device.Tables("Device").Rows(0).Item("Dev_BaudRate"))
                AddParameter("@Dev_Pwd", SqlDbType.Int, 32, Device.Tables("Device").Rows(0).Item("Dev_Pwd"))
                AddParameter("@Dev_ComPort", SqlDbType.Int, 32, Device.Tables("Device").Rows(0).Item("Dev_ComPort"))
                AddParameter("@Dev_LastLogDown", SqlDbType.DateTime, 8, Device.Tables("Device").Rows(0).Item("Dev_LastLogDown"))
                AddParameter("@Dev_WorkingStat", SqlDbType.NVarChar, 30, Device.Tables("Device").Rows(0).Item("Dev_WorkingStat"))
                AddParameter("@Product", SqlDbType.NVarChar, 50, Device.Tables("Device").Rows(0).Item("Product"))
                AddParameter("@server_ip", SqlDbType.NVarChar, 30, Device.Tables("Device").Rows(0).Item("server_ip"))
                AddParameter("@UniqueId", SqlDbType.NVarChar, 50, Device.Tables("Device").Rows(0).Item("UniqueId"))
                AddParameter("@dev_sno", SqlDbType.NVarChar, 50, Device.Tables("Device").Rows(0).Item("dev_sno"))
                AddParameter("@dev_for", SqlDbType.NVarChar, 50, Device.Tables("Device").Rows(0).Item("dev_for"))
                AddParameter("@device_installed", SqlDbType.NVarChar, 30, Device.Tables("Device").Rows(0).Item("device_installed"))
                AddParameter("@tag_type", SqlDbType.NVarChar, 30, Device.Tables("Device").Rows(0).Item("tag_type"))
            ElseIf strDbType.Trim.ToUpper = "ACCESS" Then
                ' The Access path runs two inserts. This first one writes a status row with
                ' connected set to 0 and fixed placeholder timestamps for both time columns. OleDb
                ' binds parameters to Access SQL by position, not by name, so the AddParameter
                ' calls must follow the placeholder order of the statement.
                SQL = "insert into tbl_fkdevice_status (device_id,device_name,connected,last_update_time,last_update_fk_time,device_info,dev_sno) values (@Dev_Code,@Dev_Name,0,'1900-01-01','1900-01-01',@Product,@dev_sno)"
                InitializeCommand(strDbType)
                AddParameter("@Dev_Code", OleDbType.Char, 50, Device.Tables("Device").Rows(0).Item("Dev_Code"))
                AddParameter("@Dev_Name", OleDbType.Char, 150, Device.Tables("Device").Rows(0).Item("Dev_Name"))
                AddParameter("@Product", OleDbType.Char, 50, Device.Tables("Device").Rows(0).Item("Product"))
                AddParameter("@dev_sno", OleDbType.Char, 50, Device.Tables("Device").Rows(0).Item("dev_sno"))
                ' The result of the status-row insert is stored here but replaced by the execute
                ' after the If block. The method's return value therefore reflects only the
                ' Device_info insert.
                result = ExecuteStoredProcedure(strDbType)
                ' Drops the first command before InitializeCommand builds the one for the second
                ' insert.
                AccessCommand = Nothing
                ' Writes 20 columns. device_installed and tag_type, which the SQL Server path
                ' sends, are not stored on Access.
                SQL = "INSERT INTO Device_info (Dev_Id,Dev_Code,Dev_Name,Dev_SortName,Dev_Location,Dev_Direction,Dev_ConType,Dev_Type,Dev_Ip,Dev_PortNum,Dev_BaudRate,Dev_Pwd,Dev_ComPort,Dev_LastLogDown,Dev_WorkingStat,Product,server_ip,UniqueId,dev_sno,dev_for) values (@Dev_Id,@Dev_Code,@Dev_Name,@Dev_SortName,@Dev_Location,@Dev_Direction,@Dev_ConType,@Dev_Type,@Dev_Ip,@Dev_PortNum,@Dev_BaudRate,@Dev_Pwd,@Dev_ComPort,@Dev_LastLogDown,@Dev_WorkingStat,@Product,@server_ip,@UniqueId,@dev_sno,@dev_for)"
                InitializeCommand(strDbType)
                AddParameter("@Dev_Id", OleDbType.Integer, 32, Device.Tables("Device").Rows(0).Item("Dev_Id"))
                AddParameter("@Dev_Code", OleDbType.Char, 50, Device.Tables("Device").Rows(0).Item("Dev_Code"))
                AddParameter("@Dev_Name", OleDbType.Char, 150, Device.Tables("Device").Rows(0).Item("Dev_Name"))
                AddParameter("@Dev_SortName", OleDbType.Char, 80, Device.Tables("Device").Rows(0).Item("Dev_SortName"))
                AddParameter("@Dev_Location", OleDbType.Integer, 32, Device.Tables("Device").Rows(0).Item("Dev_Location"))
                AddParameter("@Dev_Direction", OleDbType.Char, 100, Device.Tables("Device").Rows(0).Item("Dev_Direction"))
                AddParameter("@Dev_ConType", OleDbType.Char, 20, Device.Tables("Device").Rows(0).Item("Dev_ConType"))
                AddParameter("@Dev_Type", OleDbType.Char, 30, Device.Tables("Device").Rows(0).Item("Dev_Type"))
                AddParameter("@Dev_Ip", OleDbType.Char, 30, Device.Tables("Device").Rows(0).Item("Dev_Ip"))
                AddParameter("@Dev_PortNum", OleDbType.Integer, 32, Device.Tables("Device").Rows(0).Item("Dev_PortNum"))
                AddParameter("@Dev_BaudRate", OleDbType.Integer, 32, Device.Tables("Device").Rows(0).Item("Dev_BaudRate"))
                AddParameter("@Dev_Pwd", OleDbType.Integer, 32, Device.Tables("Device").Rows(0).Item("Dev_Pwd"))
                AddParameter("@Dev_ComPort", OleDbType.Integer, 32, Device.Tables("Device").Rows(0).Item("Dev_ComPort"))
                AddParameter("@Dev_LastLogDown", OleDbType.Date, 16, Device.Tables("Device").Rows(0).Item("Dev_LastLogDown"))
                AddParameter("@Dev_WorkingStat", OleDbType.Char, 30, Device.Tables("Device").Rows(0).Item("Dev_WorkingStat"))
                AddParameter("@Product", OleDbType.Char, 50, Device.Tables("Device").Rows(0).Item("Product"))
                AddParameter("@server_ip", OleDbType.Char, 30, Device.Tables("Device").Rows(0).Item("server_ip"))
                AddParameter("@UniqueId", OleDbType.Char, 50, Device.Tables("Device").Rows(0).Item("UniqueId"))
                AddParameter("@dev_sno", OleDbType.Char, 50, Device.Tables("Device").Rows(0).Item("dev_sno"))
                AddParameter("@dev_for", OleDbType.Char, 50, Device.Tables("Device").Rows(0).Item("dev_for"))
            Else
                ' Any type other than SQL or ACCESS ends here. SQL holds only the procedure name,
                ' and its 18 parameters use the ":" prefix with explicit Input direction. dev_sno,
                ' dev_for, device_installed and tag_type are not sent on this path.
                SQL = "sp_Add_Device_info"
                InitializeCommand(strDbType)
                AddParameter(":Dev_Id", OracleDbType.Int32, 32, Device.Tables("Device").Rows(0).Item("Dev_Id"), ParameterDirection.Input)
                AddParameter(":Dev_Code", OracleDbType.NVarchar2, 50, Device.Tables("Device").Rows(0).Item("Dev_Code"), ParameterDirection.Input)
                AddParameter(":Dev_Name", OracleDbType.NVarchar2, 150, Device.Tables("Device").Rows(0).Item("Dev_Name"), ParameterDirection.Input)
                AddParameter(":Dev_SortName", OracleDbType.NVarchar2, 80, Device.Tables("Device").Rows(0).Item("Dev_SortName"), ParameterDirection.Input)
                AddParameter(":Dev_Location", OracleDbType.Int32, 32, Device.Tables("Device").Rows(0).Item("Dev_Location"), ParameterDirection.Input)
                AddParameter(":Dev_Direction", OracleDbType.NVarchar2, 100, Device.Tables("Device").Rows(0).Item("Dev_Direction"), ParameterDirection.Input)
                AddParameter(":Dev_ConType", OracleDbType.NVarchar2, 20, Device.Tables("Device").Rows(0).Item("Dev_ConType"), ParameterDirection.Input)
                AddParameter(":Dev_Type", OracleDbType.NVarchar2, 30, Device.Tables("Device").Rows(0).Item("Dev_Type"), ParameterDirection.Input)
                AddParameter(":Dev_Ip", OracleDbType.NVarchar2, 30, Device.Tables("Device").Rows(0).Item("Dev_Ip"), ParameterDirection.Input)
                AddParameter(":Dev_PortNum", OracleDbType.Int32, 32, Device.Tables("Device").Rows(0).Item("Dev_PortNum"), ParameterDirection.Input)
                AddParameter(":Dev_BaudRate", OracleDbType.Int32, 32, Device.Tables("Device").Rows(0).Item("Dev_BaudRate"), ParameterDirection.Input)
                AddParameter(":Dev_Pwd", OracleDbType.Int32, 32, Device.Tables("Device").Rows(0).Item("Dev_Pwd"), ParameterDirection.Input)
                AddParameter(":Dev_ComPort", OracleDbType.Int32, 32, Device.Tables("Device").Rows(0).Item("Dev_ComPort"), ParameterDirection.Input)
                AddParameter(":Dev_LastLogDown", OracleDbType.Date, 8, Device.Tables("Device").Rows(0).Item("Dev_LastLogDown"), ParameterDirection.Input)
                AddParameter(":Dev_WorkingStat", OracleDbType.NVarchar2, 30, Device.Tables("Device").Rows(0).Item("Dev_WorkingStat"), ParameterDirection.Input)
                AddParameter(":Product", OracleDbType.NVarchar2, 50, Device.Tables("Device").Rows(0).Item("Product"), ParameterDirection.Input)
                AddParameter(":server_ip", OracleDbType.NVarchar2, 30, Device.Tables("Device").Rows(0).Item("server_ip"), ParameterDirection.Input)
                AddParameter(":UniqueId", OracleDbType.NVarchar2, 50, Device.Tables("Device").Rows(0).Item("UniqueId"), ParameterDirection.Input)
            End If
            ' Runs the one pending command for whichever branch was taken. On Access that is the
            ' Device_info insert.
            result = ExecuteStoredProcedure(strDbType)
        Catch ex As Exception
            ' Keeps the message and the inner exception, but the caught exception itself is not
            ' attached.
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
        Return result
    End Function

    ''' <summary>
    ''' Runs the given query text with no parameters and returns a new DataTable filled by
    ''' FillDataTable.
    ''' </summary>
    Overloads Function ExecuteProcedure(ByVal strQuery As String, ByVal strDbtype As String) As DataTable
        Dim dt As New DataTable
        Try
            SQL = strQuery
            InitializeCommand(strDbtype)
            FillDataTable(dt, strDbtype)
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
        Return dt
    End Function
    ''' <summary>
    ''' Only when strDbtype is exactly "ORACLE" (case-sensitive, untrimmed) are parameters added,
    ''' chosen by strTagtype. For any other type, FillDataSet runs the query text with nothing
    ''' added. strpara_3 is accepted but not read.
    ''' </summary>
    Overloads Function ExecuteProcedure(ByVal strQuery As String, ByVal strTagtype As String, ByVal strDbtype As String, Optional ByVal strpara_1 As String = "", Optional ByVal strpara_2 As String = "", Optional ByVal strpara_3 As String = "") As DataSet
        Dim ds As New DataSet
        Try
            SQL = strQuery
            If strDbtype = "ORACLE" Then
                InitializeCommand(strDbtype)
                ' The tag is upper-cased for matching only. For example, "deleteAdmin" matches the
                ' third branch, and ":strTagtype" is then sent in its original case as
                ' "deleteAdmin".
                If strTagtype.ToUpper = "GET_TO_DEVICE" Then
                    ' "GET_TO_DEVICE" binds only the output ref cursor that FillDataSet reads the
                    ' rows from.
                    AddParameter("strCur", OracleDbType.RefCursor, ParameterDirection.Output)
                ElseIf strTagtype.ToUpper = "RESTORE_DEVICE" Then
                    ' "RESTORE_DEVICE" sends one input value, then the cursor.
                    AddParameter(":strpara_1", OracleDbType.Varchar2, 30, strpara_1, ParameterDirection.Input)
                    AddParameter(":strCur", OracleDbType.RefCursor, ParameterDirection.Output)
                ElseIf strTagtype.ToUpper = "RESTORE" Or strTagtype.ToUpper = "RESTORE" Or strTagtype.ToUpper = "DELETEADMIN" Or strTagtype.ToUpper = "NA" Or strTagtype.ToUpper = "BLANK" Then
                    AddParameter(":strpara_1", OracleDbType.Varchar2, 30, strpara_1, ParameterDirection.Input)
                    AddParameter(":strTagtype", OracleDbType.Varchar2, 30, strTagtype, ParameterDirection.Input)
                    AddParameter(":strCur", OracleDbType.RefCursor, ParameterDirection.Output)
                Else
                    ' Any other tag, including an empty one, sends two inputs, each defaulting to
                    ' "", followed by the cursor.
                    AddParameter("strpara_1", OracleDbType.Varchar2, 30, strpara_1, ParameterDirection.Input)
                    AddParameter("strpara_2", OracleDbType.Varchar2, 30, strpara_2, ParameterDirection.Input)
                    AddParameter("strCur", OracleDbType.RefCursor, ParameterDirection.Output)
                End If

            End If
            FillDataSet(ds, "GET", strDbtype)
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
        Return ds
    End Function

    ''' <summary>
    ''' Does work only for Access. It delegates to DalModuleFunction with that module's own
    ''' connection string, not the one this instance was built with. It returns False for any other
    ''' database type or an unknown tag. The default type here is "ACCESS", unlike the "SQL" default
    ''' elsewhere.
    ''' </summary>
    Function InsertDeviceBackUP(ByVal strTagType As String, Optional ByVal strDbtype As String = "ACCESS", Optional ByVal strTableName As String = "") As Boolean
        Try
            Dim addstatus As Boolean = False
            ' Assigning the function name first makes every unmatched path return False, because
            ' VB returns the last value assigned to it.
            InsertDeviceBackUP = addstatus
            If strDbtype.ToUpper = "ACCESS" Then
                ' Both sides are upper-cased, so tag matching ignores case.
                If strTagType.ToUpper = "InsertDeviceBackUP".ToUpper Then
                    InsertDeviceBackUP = DalModuleFunction.sp_InsertDeviceBackUP(DalModuleFunction.strConstring, strDbtype)
                ElseIf strTagType.ToUpper = "InsertAttendance".ToUpper Then
                    ' strTableName is passed through as given, and is "" when the caller omits it.
                    InsertDeviceBackUP = DalModuleFunction.InsertAttendance(DalModuleFunction.strConstring, strTableName, strDbtype)

                End If
            End If
        Catch ex As Exception
            ' Wraps failures from either DalModuleFunction call in the same way as the other
            ' methods.
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

End Class
