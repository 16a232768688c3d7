' Reads and updates devices and builds the employee list, for three back ends chosen per call by a
' strDbType string: "SQL" for SQL Server, "ACCESS" for an OLE DB database, and in most methods any
' other value for Oracle. Each method puts its statement in the inherited SQL member, calls
' InitializeCommand for the chosen type, adds typed values with AddParameter, and then fills a
' DataSet through FillDataSet or runs ExecuteStoredProcedure. These calls act on state held by the
' instance, so within a call they run in that order. Several Access paths instead pass
' strConstring to sp_-named helpers and return what those give back. Every method catches failures
' and throws a new Exception built from the caught one's message and inner exception.
Imports System.Data.OleDb
Imports System
Imports System.Data
Imports System.Data.SqlClient
Imports Oracle.DataAccess.Client


Partial Public Class DALDevice
    Inherits DALBase

    ''' <summary>
    ''' Sends the first row of the "Device" table in the given DataSet to the update procedure of
    ''' the chosen back end. It returns ExecuteStoredProcedure's result, or the Access helper's
    ''' result. A missing "Device" table, an empty table or a missing column fails while the
    ''' parameters are being built, before anything runs. Any value other than "SQL" or "ACCESS",
    ''' after trimming and upper-casing, takes the Oracle path.
    ''' </summary>
    Public Function UpdateDevice(ByVal Device As System.Data.DataSet, Optional ByVal strDbType As String = "SQL") As Boolean

        Try
            If strDbType.Trim.ToUpper = "SQL" Then
                ' SqlClient binds parameters by name, so the AddParameter calls below can come in
                ' a different order from the exec list.
                SQL = "exec sp_Update_Device_info @Dev_Code,@Dev_Name,@Dev_SortName,@Dev_Location,@Dev_Direction ,@Dev_ConType,@Dev_Type,@Dev_Ip,@Dev_PortNum,@Dev_BaudRate,@Dev_Pwd ,@Dev_ComPort,@Dev_WorkingStat,@Product ,@Dev_Id ,@Dev_PrvsCode,@server_ip,@UniqueId,@dev_sno,@dev_for,@device_installed,@tag_type"
                Call InitializeCommand(strDbType)

                ' Every value comes from Rows(0), and any further rows are ignored. A DBNull cell
                ' is passed to AddParameter as it stands.
                AddParameter("@Dev_Id", SqlDbType.Int, 32, Device.Tables("Device").Rows(0)("Dev_Id"))
                AddParameter("@Dev_Code", SqlDbType.NVarChar, 50, Device.Tables("Device").Rows(0)("Dev_Code"))
                AddParameter("@Dev_Name", SqlDbType.NVarChar, 150, Device.Tables("Device").Rows(0)("Dev_Name"))
                AddParameter("@Dev_SortName", SqlDbType.NVarChar, 80, Device.Tables("Device").Rows(0)("Dev_SortName"))
                AddParameter("@Dev_Location", SqlDbType.Int, 32, Device.Tables("Device").Rows(0)("Dev_Location"))
                AddParameter("@Dev_Direction", SqlDbType.NVarChar, 100, Device.Tables("Device").Rows(0)("Dev_Direction"))
                AddParameter("@Dev_ConType", SqlDbType.NVarChar, 20, Device.Tables("Device").Rows(0)("Dev_ConType"))
                AddParameter("@Dev_Type", SqlDbType.NVarChar, 30, Device.Tables("Device").Rows(0)("Dev_Type"))
                AddParameter("@Dev_Ip", SqlDbType.NVarChar, 30, Device.Tables("Device").Rows(0)("Dev_Ip"))
                AddParameter("@Dev_PortNum", SqlDbType.Int, 32, Device.Tables("Device").Rows(0)("Dev_PortNum"))
                AddParameter("@Dev_BaudRate", SqlDbType.Int, 32, Device.Tables("Device").Rows(0)("Dev_BaudRate"))
                AddParameter("@Dev_Pwd", SqlDbType.Int, 32, Device.Tables("Device").Rows(0)("Dev_Pwd"))
                AddParameter("@Dev_ComPort", SqlDbType.Int, 32, Device.Tables("Device").Rows(0)("Dev_ComPort"))
                AddParameter("@Dev_WorkingStat", SqlDbType.NVarChar, 30, Device.Tables("Device").Rows(0)("Dev_WorkingStat"))
                AddParameter("@Dev_PrvsCode", SqlDbType.NVarChar, 50, Device.Tables("Device").Rows(0)("Dev_PrvsCode"))
                AddParameter("@Product", SqlDbType.NVarChar, 50, Device.Tables("Device").Rows(0)("Product"))
                AddParameter("@server_ip", SqlDbType.NVarChar, 30, Device.Tables("Device").Rows(0)("server_ip"))
                AddParameter("@UniqueId", SqlDbType.NVarChar, 50, Device.Tables("Device").Rows(0)("UniqueId"))
                AddParameter("@dev_sno", SqlDbType.NVarChar, 50, Device.Tables("Device").Rows(0)("dev_sno"))
                AddParameter("@dev_for", SqlDbType.NVarChar, 50, Device.Tables("Device").Rows(0)("dev_for"))
                AddParameter("@Device_installed", SqlDbType.NVarChar, 30, Device.Tables("Device").Rows(0)("Device_installed"))
                AddParameter("@tag_type", SqlDbType.NVarChar, 30, Device.Tables("Device").Rows(0)("tag_type"))
               
               
            ElseIf strDbType.Trim.ToUpper = "ACCESS" Then

                ' Access skips the command setup entirely. The whole DataSet and the connection
                ' string go to the sp_Update_Device_info helper, its Boolean is returned at once,
                ' and ExecuteStoredProcedure is not reached.
                Return sp_Update_Device_info(strConstring, Device, strDbType)

            Else
                ' Oracle gets the bare procedure name rather than an exec statement. Its parameter
                ' names take a colon prefix, and each one is given an explicit Input direction.
                SQL = "sp_Update_device_info"
                Call InitializeCommand(strDbType)

                ' Eighteen values are added on this path. dev_sno, dev_for, Device_installed and
                ' tag_type, which the SQL Server call passes, are not among them.
                AddParameter(":Dev_Id", OracleDbType.Int32, 32, Device.Tables("Device").Rows(0)("Dev_Id"), ParameterDirection.Input)
                AddParameter(":Dev_Code", OracleDbType.NVarchar2, 50, Device.Tables("Device").Rows(0)("Dev_Code"), ParameterDirection.Input)
                AddParameter(":Dev_Name", OracleDbType.NVarchar2, 150, Device.Tables("Device").Rows(0)("Dev_Name"), ParameterDirection.Input)
                AddParameter(":Dev_SortName", OracleDbType.NVarchar2, 80, Device.Tables("Device").Rows(0)("Dev_SortName"), ParameterDirection.Input)
                AddParameter(":Dev_Location", OracleDbType.Int32, 32, Device.Tables("Device").Rows(0)("Dev_Location"), ParameterDirection.Input)
                AddParameter(":Dev_Direction", OracleDbType.NVarchar2, 100, Device.Tables("Device").Rows(0)("Dev_Direction"), ParameterDirection.Input)
                AddParameter(":Dev_ConType", OracleDbType.NVarchar2, 20, Device.Tables("Device").Rows(0)("Dev_ConType"), ParameterDirection.Input)
                AddParameter(":Dev_Type", OracleDbType.NVarchar2, 30, Device.Tables("Device").Rows(0)("Dev_Type"), ParameterDirection.Input)
                AddParameter(":Dev_Ip", OracleDbType.NVarchar2, 30, Device.Tables("Device").Rows(0)("Dev_Ip"), ParameterDirection.Input)
                AddParameter(":Dev_PortNum", OracleDbType.Int32, 32, Device.Tables("Device").Rows(0)("Dev_PortNum"), ParameterDirection.Input)
                AddParameter(":Dev_BaudRate", OracleDbType.Int32, 32, Device.Tables("Device").Rows(0)("Dev_BaudRate"), ParameterDirection.Input)
                AddParameter(":Dev_Pwd", OracleDbType.Int32, 32, Device.Tables("Device").Rows(0)("Dev_Pwd"), ParameterDirection.Input)
                AddParameter(":Dev_ComPort", OracleDbType.Int32, 32, Device.Tables("Device").Rows(0)("Dev_ComPort"), ParameterDirection.Input)
                AddParameter(":Dev_WorkingStat", OracleDbType.NVarchar2, 30, Device.Tables("Device").Rows(0)("Dev_WorkingStat"), ParameterDirection.Input)
                AddParameter(":Product", OracleDbType.NVarchar2, 50, Device.Tables("Device").Rows(0)("Product"), ParameterDirection.Input)
                AddParameter(":Dev_PrvsCode", OracleDbType.NVarchar2, 50, Device.Tables("Device").Rows(0)("Dev_PrvsCode"), ParameterDirection.Input)
                AddParameter(":server_ip", OracleDbType.NVarchar2, 30, Device.Tables("Device").Rows(0)("server_ip"), ParameterDirection.Input)
                AddParameter(":UniqueId", OracleDbType.NVarchar2, 50, Device.Tables("Device").Rows(0)("UniqueId"), ParameterDirection.Input)

            End If
            ' Only the SQL Server and Oracle paths reach this line, after their parameters are in
            ' place.
            Return ExecuteStoredProcedure(strDbType)

        Catch ex As Exception
            ' Callers get a plain Exception whatever failed. Its inner exception is the caught
            ' exception's own inner exception, not the caught exception itself.
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function


    ''' <summary>
    ''' Lists every device with its branch name in place of the location id, sorted by Dev_Name. The
    ''' text uses T-SQL isnull, and FillDataSet is always told "SQL", so strDbType reaches only
    ''' InitializeCommand. The inner join leaves out devices whose Dev_Location matches no
    ''' branch_master id, and isnull turns a NULL server_ip into empty text.
    ''' </summary>
    Public Function GetDevice_OrderByName(Optional ByVal strDbType As String = "SQL") As DataSet

        Try

            Dim Device As New DataSet

            SQL = "select Dev_Id,Dev_Code,Dev_Name,Dev_SortName,b.name as Dev_Location,Dev_Direction,Dev_ConType" & _
                  ",Dev_Type,Dev_Ip,Dev_PortNum,Dev_BaudRate,Dev_Pwd,Dev_ComPort,Dev_LastLogDown" & _
                  ",Dev_WorkingStat,Product,isnull(server_ip,'') server_ip from Device_info a inner join branch_master b on a.Dev_Location=b.id Order by Dev_Name"

            InitializeCommand(strDbType)
            FillDataSet(Device, "Device", "SQL")

            Return Device
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try

    End Function


    ''' <summary>
    ''' Lists devices with branch names, ordered by a computed Row_num so that numeric device codes
    ''' sort by value rather than as text. Only the SQL Server query filters on strDevTag (tag_type,
    ''' default "BIOMETRIC") and only it returns company_nm. The Access and Oracle queries return
    ''' devices of every tag.
    ''' </summary>
    Public Function GetDevice_OrderByID(Optional ByVal strDbType As String = "SQL", Optional ByVal strDevTag As String = "BIOMETRIC") As DataSet

        Try

            Dim Device As New DataSet
            If strDbType.ToUpper = "SQL" Then
                ' For numeric codes, 50 zeros are put in front and the rightmost 49 characters are
                ' kept. So '7' becomes 48 zeros then 7, '12' becomes 47 zeros then 12, and the
                ' text sort puts 7 before 12. The left join keeps devices with no matching
                ' school_master row.
                SQL = "select Dev_Id,Dev_Code,Dev_Name,Dev_SortName,b.name as Dev_Location,Dev_Type,a.Product,Dev_Direction" & _
                        ",Dev_ConType,Dev_Ip,Dev_PortNum,Dev_BaudRate,Dev_Pwd,Dev_ComPort" & _
                      ",Dev_LastLogDown,Dev_WorkingStat,server_ip,UniqueId,dev_sno,dev_for,a.dev_location as dev_location_id,isnull(c.school_nm,'') as company_nm" & _
                      ",(Case When IsNumeric(Dev_Code)=1 then Right(Replicate('0',50)+Dev_Code,49) else Left(Dev_Code + Replicate('',50),49) end) as row_num " & _
                      "from Device_info a inner join branch_master b on a.Dev_Location=b.id left outer join school_master c on a.Comp_id=c.id where a.tag_type=@tag_type Order by row_num"
            ElseIf strDbType.ToUpper = "ACCESS" Then
                ' The Access form builds the same padded key with String(49,'0') and Right. It
                ' trims the text columns and applies clng to both sides of the branch join. Its
                ' ORDER BY repeats the whole iif expression rather than naming Row_num.
                SQL = "select a.Dev_Id,trim(a.Dev_Code) as Dev_Code,trim(a.Dev_Name) as Dev_Name,trim(a.Dev_SortName) as Dev_SortName,trim(iif(isnull(b.name),'',b.name)) as Dev_Location,trim(a.Dev_Type) as Dev_Type ,trim(a.Product) as Product ,trim(a.Dev_Direction) as Dev_Direction ,trim(a.Dev_ConType) as Dev_ConType ,trim(a.Dev_Ip) as Dev_Ip ,trim(a.Dev_PortNum) as Dev_PortNum ,trim(a.Dev_BaudRate) as Dev_BaudRate ,trim(a.Dev_Pwd) as Dev_Pwd,trim(a.Dev_ComPort) as Dev_ComPort ,trim(a.Dev_LastLogDown) as Dev_LastLogDown ,trim(a.Dev_WorkingStat) as Dev_WorkingStat ,a.server_ip,a.UniqueId,a.dev_sno,a.dev_for,trim(a.dev_location) as dev_location_id,iif(isnumeric(trim(a.Dev_Code))=True, right(String(49,'0') + a.Dev_Code,49),trim(a.Dev_Code))  as Row_num from Device_info a inner join branch_master b on clng(a.dev_location)=clng(b.id) Order by iif(isnumeric(trim(a.Dev_Code))=True, right(String(49,'0') + a.Dev_Code,49),trim(a.Dev_Code))"

            Else
                ' Translate drops digits, '-' and '.' and turns '+' into a space. After Trim, a
                ' code made only of those characters leaves NULL, so LENGTH is NULL and Lpad pads
                ' it to 49 with leading zeros; for example '42' becomes 47 zeros then 42. Any
                ' other character leaves a length of 1 or more, and the code is right-padded with
                ' zeros instead. Both functions cut longer codes to 49 characters.
                SQL = "SELECT Dev_Id,Dev_Code,Dev_Name,Dev_SortName,b.NAME AS Dev_Location,Dev_Type,A.Product,Dev_Direction,Dev_ConType,Dev_Ip,Dev_PortNum,Dev_BaudRate,Dev_Pwd,Dev_ComPort,Dev_LastLogDown,Dev_WorkingStat,server_ip,UniqueId,A.dev_location AS dev_location_id,CASE WHEN  LENGTH (Trim (Translate (a.Dev_Code, '+-.0123456789',' '))) IS NULL" & _
                      " THEN  Lpad(a.Dev_Code,49,'0') WHEN LENGTH (Trim (Translate (a.Dev_Code, '+-.0123456789',' ')))>=1 THEN  Rpad(a.Dev_Code,49,'0') ELSE a.Dev_Code END" & _
                     " AS Row_Num  from Device_info a inner join branch_master b on a.Dev_Location=b.id Order by row_num"

            End If

            ' The command is initialised after the query text is chosen and before the tag value
            ' is added.
            InitializeCommand(strDbType)
            If strDbType.ToUpper = "SQL" Then
                ' Only the SQL Server text contains @tag_type, so the value is added for that type
                ' alone.
                AddParameter("@tag_type", SqlDbType.NVarChar, 30, strDevTag)
            End If
            FillDataSet(Device, "Device", strDbType)

            Return Device
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    ''' <summary>
    ''' For "ACCESS", the default, this returns the table that sp_GetToDevice produces for the
    ''' device id. For any other type it returns a new DataTable with no columns or rows, without
    ''' touching the database.
    ''' </summary>
    Function GetToDevice(ByVal deviceID As String, Optional ByVal strDbType As String = "ACCESS") As DataTable

        Try
            Dim dtEmployee As New DataTable

            If strDbType.ToUpper = "ACCESS" Then

                dtEmployee = sp_GetToDevice(strConstring, deviceID, strDbType)
                Return dtEmployee
            Else
                Return dtEmployee
            End If

        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)

        End Try
    End Function

    ''' <summary>
    ''' Works like GetToDevice, and also passes strTag on to sp_GetEmployee4Restore. Types other
    ''' than Access get an empty DataTable.
    ''' </summary>
    Function GetEmployee4Restore(ByVal deviceID As String, ByVal strTag As String, Optional ByVal strDbType As String = "ACCESS") As DataTable

        Try
            Dim dtEmployee As New DataTable

            If strDbType.ToUpper = "ACCESS" Then

                dtEmployee = sp_GetEmployee4Restore(strConstring, deviceID, strTag, strDbType)
                Return dtEmployee
            Else
                Return dtEmployee
            End If

        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)

        End Try
    End Function

    ''' <summary>
    ''' Loads the rows whose Dev_Id equals the given id, with the branch name as Dev_Location. An id
    ''' with no row, or a device whose location has no branch, yields an empty "Device" table rather
    ''' than an error.
    ''' </summary>
    Public Function GetDeviceOrderByID(ByVal Dev_Id As Integer, Optional ByVal strDbType As String = "SQL") As DataSet

        Try

            Dim Device As New DataSet
            If strDbType.Trim.ToUpper = "SQL" Then
                SQL = "select Dev_Id,Dev_Code,Dev_Name,Dev_SortName,b.name as Dev_Location,Dev_Direction,Dev_ConType,Dev_Type" & _
                      ",Dev_Ip,Dev_PortNum,Dev_BaudRate,Dev_Pwd,Dev_ComPort,Dev_LastLogDown" & _
                      ",Dev_WorkingStat,Product,server_ip from Device_info a inner join branch_master b on a.Dev_Location=b.id where a.Dev_Id=@Dev_Id Order by Dev_Id"

                InitializeCommand(strDbType)
                AddParameter("@Dev_Id", SqlDbType.Int, 32, Dev_Id)

            ElseIf strDbType.Trim.ToUpper = "ACCESS" Then

                SQL = "select Dev_Id,Dev_Code,Dev_Name,Dev_SortName,b.name as Dev_Location,Dev_Direction,Dev_ConType,Dev_Type" & _
                      ",Dev_Ip,Dev_PortNum,Dev_BaudRate,Dev_Pwd,Dev_ComPort,Dev_LastLogDown" & _
                      ",Dev_WorkingStat,Product,server_ip from Device_info a inner join branch_master b on a.Dev_Location=b.id where a.Dev_Id=@Dev_Id Order by Dev_Id"

                InitializeCommand(strDbType)
                ' The Access path declares the id as OleDbType.Char. OLE DB binds parameters by
                ' position, so @Dev_Id in the text serves only as a placeholder.
                AddParameter("@Dev_Id", OleDbType.Char, 32, Dev_Id)
            Else
                SQL = "select Dev_Id,Dev_Code,Dev_Name,Dev_SortName,b.name as Dev_Location,Dev_Direction,Dev_ConType,Dev_Type" & _
                      ",Dev_Ip,Dev_PortNum,Dev_BaudRate,Dev_Pwd,Dev_ComPort,Dev_LastLogDown" & _
                      ",Dev_WorkingStat,Product,server_ip from Device_info a inner join branch_master b on a.Dev_Location=b.id where a.Dev_Id=:Dev_Id Order by Dev_Id"

                InitializeCommand(strDbType)
                AddParameter(":Dev_Id", OracleDbType.Int32, 32, Dev_Id, ParameterDirection.Input)

            End If
            FillDataSet(Device, "Device", strDbType)

            Return Device
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    ''' <summary>
    ''' Loads the devices whose Dev_Name equals DevName exactly. The SQL Server and Access queries
    ''' join branch_master and return the branch name as Dev_Location, plus Product and server_ip.
    ''' The Oracle query reads Device_info alone, so there Dev_Location holds the stored value and
    ''' those two columns are absent.
    ''' </summary>
    Public Function GetDeviceOrderByName(ByVal DevName As String, Optional ByVal strDbType As String = "SQL") As DataSet

        Try

            Dim Device As New DataSet
            If strDbType.Trim.ToUpper = "SQL" Then
                SQL = "select Dev_Id,Dev_Code,Dev_Name,Dev_SortName,b.name as Dev_Location,Dev_Direction,Dev_ConType,Dev_Type" & _
                      ",Dev_Ip,Dev_PortNum,Dev_BaudRate,Dev_Pwd,Dev_ComPort,Dev_LastLogDown" & _
                      ",Dev_WorkingStat,Product,server_ip from Device_info a inner join branch_master b on a.Dev_Location=b.id where a.Dev_Name=@DevName Order by Dev_Name"

                InitializeCommand(strDbType)
                AddParameter("@DevName", SqlDbType.NVarChar, 100, DevName)

            ElseIf strDbType.Trim.ToUpper = "ACCESS" Then
                SQL = "select Dev_Id,Dev_Code,Dev_Name,Dev_SortName,b.name as Dev_Location,Dev_Direction,Dev_ConType,Dev_Type" & _
                      ",Dev_Ip,Dev_PortNum,Dev_BaudRate,Dev_Pwd,Dev_ComPort,Dev_LastLogDown" & _
                      ",Dev_WorkingStat,Product,server_ip from Device_info a inner join branch_master b on a.Dev_Location=b.id where a.Dev_Name=@DevName Order by a.Dev_Name"

                InitializeCommand(strDbType)
                AddParameter("@DevName", OleDbType.Char, 100, DevName)
            Else
                SQL = "select Dev_Id,Dev_Code,Dev_Name,Dev_SortName,Dev_Location,Dev_Direction,Dev_ConType,Dev_Type" & _
                      ",Dev_Ip,Dev_PortNum,Dev_BaudRate,Dev_Pwd,Dev_ComPort,Dev_LastLogDown" & _
                      ",Dev_WorkingStat from Device_info where Dev_Name=:DevName Order by Dev_Name"

                InitializeCommand(strDbType)
                AddParameter(":DevName", OracleDbType.NVarchar2, 100, DevName, ParameterDirection.Input)

            End If
            FillDataSet(Device, "Device", strDbType)

            Return Device
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    ''' <summary>
    ''' Runs the statement text the caller passes, unchanged and with no parameters, through
    ''' ExecuteStoredProcedure and returns its result. Nothing here limits that text to deletes.
    ''' </summary>
    Public Function DeleteBackup(ByVal strQry As String, Optional ByVal strDbType As String = "SQL") As Boolean

        Try
            SQL = strQry

            InitializeCommand(strDbType)

            Return ExecuteStoredProcedure(strDbType)
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    ''' <summary>
    ''' An empty "Device" table shaped like Device_info, for a new device's row.
    ''' </summary>
    Public Function GetNewDeviceDS(Optional ByVal strDbType As String = "SQL") As DataSet
        Try
            Dim Device As New DataSet
            ' 1=2 is false for every row, so the fill brings back the table's columns with zero
            ' rows.
            SQL = "select * from Device_info where 1=2"
            FillDataSet(Device, "Device", strDbType)
            Return Device
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    ''' <summary>
    ''' Returns the Dev_Name of each device that uses DevName, apart from the row whose id is
    ''' dev_id. An empty table means no other device holds the name. For example, with devices 3 and
    ''' 5 both named Gate, ("Gate", 3) returns the row for 5 and ("Gate", 5) returns the row for 3.
    ''' </summary>
    Public Function GetDeviceByDeviceName(ByVal DevName As String, ByVal dev_id As Integer, Optional ByVal strDbType As String = "SQL") As DataSet

        Dim Device As New DataSet

        Try

            If strDbType.Trim.ToUpper = "SQL" Then

                SQL = "Select Dev_Name from Device_info where Dev_Name=@DevName and dev_id <> @dev_id"
                InitializeCommand(strDbType)
                AddParameter("@DevName", SqlDbType.NVarChar, 150, DevName)
                AddParameter("@dev_id", SqlDbType.Int, 32, dev_id)
            ElseIf strDbType.Trim.ToUpper = "ACCESS" Then

                SQL = "Select Dev_Name from Device_info where Dev_Name=@DevName and dev_id <> @dev_id"

                InitializeCommand(strDbType)
                ' OLE DB binds by position, so @DevName must be added before @dev_id to match
                ' their order in the text.
                AddParameter("@DevName", OleDbType.Char, 150, DevName)
                AddParameter("@dev_id", OleDbType.Integer, 32, dev_id)
            Else
                SQL = "Select Dev_Name from Device_info where Dev_Name=:DevName and dev_id <> :dev_id"
                InitializeCommand(strDbType)
                AddParameter(":DevName", OracleDbType.NVarchar2, 150, DevName, ParameterDirection.Input)
                AddParameter(":dev_id", OracleDbType.Int32, 32, dev_id, ParameterDirection.Input)
            End If
            FillDataSet(Device, "Device", strDbType)
            Return Device

        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)

        End Try

    End Function


    ''' <summary>
    ''' Returns one more than the highest Dev_Id, for example 15 when the largest is 14. On an empty
    ''' table MAX gives NULL, which Val reads as 0, so the result is 1. Val yields a Double, which
    ''' CInt converts back to an integer. The number is only computed here; no row is inserted.
    ''' </summary>
    Public Function GetMaxDeviceId(Optional ByVal strDbType As String = "SQL") As Integer
        Dim MyDs As New DataSet
        Dim MyMaxID As Integer

        Try
            SQL = "Select Max(Dev_Id) as MaxID from Device_info"
            FillDataSet(MyDs, "Device", strDbType)
            MyMaxID = CInt(Val(MyDs.Tables("Device").Rows(0).Item("MaxID").ToString) + 1)
            Return MyMaxID
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try

    End Function

    ''' <summary>
    ''' Uses the same calculation over tmpDoorImport.sno, loaded into a table that is also named
    ''' "Device".
    ''' </summary>
    Public Function GetMaxImportID(Optional ByVal strDbType As String = "SQL") As Integer
        Dim MyDs As New DataSet
        Dim MyMaxID As Integer

        Try
            SQL = "Select Max(sno) as MaxID from tmpDoorImport"
            FillDataSet(MyDs, "Device", strDbType)
            MyMaxID = CInt(Val(MyDs.Tables("Device").Rows(0).Item("MaxID").ToString) + 1)
            Return MyMaxID
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try

    End Function


    ''' <summary>
    ''' Runs the given query against the "SQL" back end and returns the first column of the first
    ''' row as text. A NULL cell comes back as String.Empty. A result with no rows fails on Rows(0),
    ''' and that error is rethrown.
    ''' </summary>
    Function GetSingle_Value(ByVal strQry As String) As String
        Dim MyDs As New DataSet
        Dim ret As String
        Try
            SQL = strQry
            FillDataSet(MyDs, "GET", "SQL")
            ret = MyDs.Tables("GET").Rows(0).Item(0).ToString
            Return ret
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try

    End Function

    ''' <summary>
    ''' Hands the whole import to sp_ImportUHF_Data along with the connection string. The initial
    ''' False is overwritten by the helper's Boolean. If the helper throws, the wrapped exception
    ''' propagates and nothing is returned.
    ''' </summary>
    Function ImportUHF_Data(ByVal strDbType As String) As Boolean
        Dim blnRet As New Boolean
        blnRet = False
        Try
            blnRet = sp_ImportUHF_Data(strConstring, strDbType)
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
        Return blnRet
    End Function


    ''' <summary>
    ''' Builds the employee list into a table named "EmpMst", with sel set to 0 on each row. Rows
    ''' carry names, branch, department, designation, employee and company ids, dev_admin, and the
    ''' day of the month of the category's att_start_date. The three back ends differ in which
    ''' employees appear and in how rows are ordered.
    ''' </summary>
    Public Function GetDeviceEmpMst(Optional ByVal strDbType As String = "SQL") As DataSet

        Dim MyDs As New DataSet

        Try
            If strDbType.ToUpper = "SQL" Then
                ' Department and designation are left joins with tag_type in the ON clause, so
                ' employees lacking either still appear, with empty names. dev_admin defaults to
                ' USER, start_day defaults to 1, and Row_num is a constant 0. Rows sort by CardNo,
                ' then by employee code.
                SQL = "select distinct 0 as sel,isnull(a.employee_code,'') [Employee Code],a.card_no as CardNo, isnull(a.employee_fname,'') + ' ' + isnull(a.employee_lname,'') " & _
                    "[Employee Name], isnull(a.father_fname,'') + ' ' + isnull(a.father_lname,'') [Father Name],isnull(b.name,'') [Branch], " & _
                    "isnull(c.name,'') [Department], isnull(d.name,'') [Designation],a.employee_id,a.comp_id,isnull(a.dev_admin,'USER') as dev_admin,isnull(day(e.att_start_date),1) as start_day,0 as Row_num," & _
                    "a.shift_id " & _
                    "from  employees a inner join branch_master b on a.branch_id=b.id left outer join emp_common_master c on a.department_id=c.id " & _
                    "and c.tag_type='department' left outer join emp_common_master d on a.designation_id=d.id and d.tag_type='designation' " & _
                    "left outer join category_master_tra e on a.category_id=e.id order by CardNo,[Employee Code]"
            ElseIf strDbType.ToUpper = "ACCESS" Then
                ' Department and designation are inner joins here, so an employee missing either
                ' is dropped; the nested parentheses are the form Access needs for several joins.
                ' No defaults are applied to dev_admin or start_day. Row_num pads numeric employee
                ' codes to 49 characters, as in GetDevice_OrderByID, and sets the order.
                SQL = "select distinct  0 as sel, trim(a.employee_code) as  [Employee Code],clng(a.card_no) as  CardNo, (trim(a.employee_fname)  & ' ' & " & _
                   "iif(isnull(a.employee_lname),' ',trim(a.employee_lname))) as  [Employee Name], " & _
                   "iif(isnull(a.father_fname),' ',trim(a.father_fname)) & ' ' & " & _
                   "iif(isnull(a.father_lname),' ',trim(a.father_lname)) as  [Father Name], " & _
                   "trim(b.name) as  [Branch],trim(c.name) as  [Department], trim(d.name) as  [Designation]," & _
                   "a.employee_id , a.comp_id,a.dev_admin,day(e.att_start_date) as start_day, iif(isnumeric(trim(a.employee_code))=True, right(String(49,'0') + Employee_Code,49),trim(a.employee_code))   as Row_num," & _
                   "a.shift_id  " & _
                   "from ((((employees  a  inner join branch_master   b on   a.branch_id = b.id ) inner join emp_common_master " & _
                   "  c on  (a.department_id = c.id and c.tag_type = 'department' ))  inner join emp_common_master   d  on  " & _
                   "(a.designation_id = d.id and d.tag_type='designation') ) left  join category_master_tra e on a.category_id=e.id ) " & _
                   " Order By   iif(isnumeric(trim(a.employee_code))=True, right(String(49,'0') + Employee_Code,49),trim(a.employee_code))   asc"
            Else
                ' The Oracle query compares upper-cased tag_type values and takes start_day as a
                ' two-digit day string from To_Char. It has no shift_id column and sorts by CardNo
                ' alone.
                SQL = "select distinct 0 as sel,NVL(a.employee_code,'') ""Employee Code"",cast(a.card_no as int) as CardNo, NVL(a.employee_fname,'') || ' ' || NVL(a.employee_lname,'')" & _
                    """Employee Name"", NVL(a.father_fname,'') || ' ' || NVL(a.father_lname,'')" & _
                    """Father Name"",NVL(b.name,'') Branch, NVL(c.name,'') Department, NVL(d.name,'') Designation,a.employee_id,a.comp_id,nvl(a.dev_admin,'USER') as dev_admin,To_Char(e.att_start_date,'dd') as start_day,0 as Row_num" &
                    " from  employees a inner join branch_master b on a.branch_id=b.id left outer join emp_common_master c on a.department_id=c.id " & _
                    "and upper(c.tag_type)='DEPARTMENT' left outer join emp_common_master d on a.designation_id=d.id and upper(d.tag_type)='DESIGNATION' " & _
                    "left outer join category_master_tra e on a.category_id=e.id  " & _
                    " order by CardNo "
            End If
            ' No parameters follow, since none of the three queries uses any.
            InitializeCommand(strDbType)
            FillDataSet(MyDs, "EmpMst", strDbType)

            Return MyDs
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try

    End Function

End Class
