' Brings an Access attendance database's schema up to the latest release and compacts the database
' file. It also provides helpers that run SQL against SQL Server, Access or Oracle, and keeps a
' single shared Time instance. Release_Access takes the release number already recorded and runs
' every later upgrade step in ascending order. Each step sends its statements as one batch to
' Insert_Multiple_Tran over G_ConString. Compress_AccessDB rebuilds G_ConString for the local mdb
' file, which the upgrade steps then rely on, so it must have set that string before they run. The
' ModSql functions each open their own connection from the string they are given and show any
' error in a message box rather than throwing it.
Imports System.Security
Imports System.Security.Cryptography
Imports System.Threading
Imports System.Reflection
Imports System.Management
Imports System.ServiceProcess

Partial Module ModMain

    ''' <summary>
    ''' intRel is the highest rel_id already present in release_info. Each block runs only for
    ''' releases above it, so for intRel = 12 only the steps for releases 13, 14 and 15 run.
    ''' Releases 4 and 5 share one threshold: intRel = 5 skips the first block and starts at release
    ''' 6. The blocks are ordered so that later steps build on the columns and tables that earlier
    ''' ones add.
    ''' </summary>
    Public Sub Release_Access(ByVal intRel As Integer)
        Try
            Dim ab As Boolean
            Dim SqlArr As New ArrayList
            ' The first block also seeds rule 28 and the two Real Time Punch templates (SMS id 13,
            ' Email id 14). It records release 4 (version 3.3) in release_info.
            If intRel < 4 Then
                Try
                    SqlArr.Add("insert into category_rules (id,disp_pos,applied,name,time_value,deduct_value) values (28,28,0,'Maximum punches allowed in a Shift (if Autoshift applicable)',0,'')")
                    SqlArr.Add("INSERT INTO [tbl_TemplateConfig]([id],[name],[short_name],[process_name],[Template_tag],[Process_tag],[mailheader],[remarks]) VALUES (13,'Real Time Punch','Real Time Punch','Real Time Punch','Real Time Punch','SMS','Dear Sir, <<Employee Name>> - <<Employee Code>> is present on time : <<Punch Time>> Company Name.','')")
                    SqlArr.Add("INSERT INTO [tbl_TemplateConfig]([id],[name],[short_name],[process_name],[Template_tag],[Process_tag],[mailheader],[remarks]) VALUES (14,'Real Time Punch','Real Time Punch','Real Time Punch','Real Time Punch','Email','Mr. <<Employee Name>> - <<Employee Code>> is reached at office on time : <<Punch Time>>  at Company Name.','')")

                    SqlArr.Add("insert into release_info(rel_id,rel_version,rel_date,remarks) values(4,'3.3','10/01/2014','Version 3.3') ")
                    ' The release_info insert is the last statement of every batch, so the
                    ' recorded release follows that step's schema changes. A False result stops
                    ' the whole upgrade at this step, leaving the later steps for the next call.
                    ab = Insert_Multiple_Tran(G_ConString, SqlArr, "ACCESS")
                    If ab = False Then
                        MessageBox.Show("An error occurred, update version 3.3 ", "Software update failed", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        Exit Sub
                    End If
                Catch ex As Exception
                    ShowErrorMessage(ex)
                End Try
            End If
            If intRel < 6 Then
                SqlArr = New ArrayList
                Try
                    ' Jet SQL's WITH COMPRESSION stores the new text column with Unicode
                    ' compression.
                    SqlArr.Add("Alter table Device_info add UniqueId text(50) with compression")
                    SqlArr.Add("insert into release_info(rel_id,rel_version,rel_date,remarks) values(6,'3.3.2','01/09/2015','Version 3.3.2') ")
                    ab = Insert_Multiple_Tran(G_ConString, SqlArr, "ACCESS")
                    If ab = False Then
                        MessageBox.Show("An error occurred, update version 3.3.2 ", "Software update failed", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        Exit Sub
                    End If
                Catch ex As Exception
                    ShowErrorMessage(ex)
                End Try
            End If
            ' These four steps add no schema changes. They only record releases 7 to 10, so a
            ' later run sees intRel at least 10 and skips them.
            If intRel < 7 Then
                SqlArr = New ArrayList
                Try
                    SqlArr.Add("insert into release_info(rel_id,rel_version,rel_date,remarks) values(7,'3.3.3','02/02/2015','Version 3.3.3') ")
                    ab = Insert_Multiple_Tran(G_ConString, SqlArr, "ACCESS")
                    If ab = False Then
                        MessageBox.Show("An error occurred, update version 3.3.3 ", "Software update failed", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        Exit Sub
                    End If
                Catch ex As Exception
                    ShowErrorMessage(ex)
                End Try
            End If
            If intRel < 8 Then
                SqlArr = New ArrayList
                Try
                    SqlArr.Add("insert into release_info(rel_id,rel_version,rel_date,remarks) values(8,'3.3.4','04/09/2015','Version 3.3.4') ")
                    ab = Insert_Multiple_Tran(G_ConString, SqlArr, "ACCESS")
                    If ab = False Then
                        MessageBox.Show("An error occurred, update version 3.3.4 ", "Software update failed", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        Exit Sub
                    End If
                Catch ex As Exception
                    ShowErrorMessage(ex)
                End Try
            End If
            If intRel < 9 Then
                SqlArr = New ArrayList
                Try
                    SqlArr.Add("insert into release_info(rel_id,rel_version,rel_date,remarks) values(9,'3.3.5','05/02/2015','Version 3.3.5') ")
                    ab = Insert_Multiple_Tran(G_ConString, SqlArr, "ACCESS")
                    If ab = False Then
                        MessageBox.Show("An error occurred, update version 3.3.5 ", "Software update failed", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        Exit Sub
                    End If
                Catch ex As Exception
                    ShowErrorMessage(ex)
                End Try
            End If
            If intRel < 10 Then
                SqlArr = New ArrayList
                Try
                    SqlArr.Add("insert into release_info(rel_id,rel_version,rel_date,remarks) values(10,'3.3.6','05/09/2015','Version 3.3.6') ")
                    ab = Insert_Multiple_Tran(G_ConString, SqlArr, "ACCESS")
                    If ab = False Then
                        MessageBox.Show("An error occurred, update version 3.3.6 ", "Software update failed", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        Exit Sub
                    End If
                Catch ex As Exception
                    ShowErrorMessage(ex)
                End Try
            End If

            If intRel < 11 Then
                SqlArr = New ArrayList
                Try
                    ' Renames two existing rules in place. Rule 28 was inserted by the release-4
                    ' step, so only databases with that row get the new name.
                    SqlArr.Add("update category_rules set name='Treat as Out-Time,if Person goes after Shift Out-Time(in Hrs)' where id=18")
                    SqlArr.Add("update category_rules set name='Maximum punches allowed in a Shift (if Autoshift applicable)' where id=28")
                    SqlArr.Add("insert into release_info(rel_id,rel_version,rel_date,remarks) values(11,'3.3.7','08/01/2015','Version 3.3.7') ")
                    ab = Insert_Multiple_Tran(G_ConString, SqlArr, "ACCESS")
                    If ab = False Then
                        MessageBox.Show("An error occurred, update version 3.3.7 ", "Software update failed", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        Exit Sub
                    End If
                Catch ex As Exception
                    ShowErrorMessage(ex)
                End Try
            End If
            If intRel < 12 Then
                SqlArr = New ArrayList
                Try
                    ' The new columns are added to tran_deviceattrec and mst_deviceattrec alike.
                    ' Both tables therefore keep the same punch columns.
                    SqlArr.Add("ALTER TABLE tran_deviceattrec ADD COLUMN tran_id NUMBER")
                    SqlArr.Add("ALTER TABLE tran_deviceattrec ADD COLUMN shift_id NUMBER")
                    SqlArr.Add("ALTER TABLE mst_deviceattrec ADD COLUMN tran_id NUMBER")
                    SqlArr.Add("ALTER TABLE mst_deviceattrec ADD COLUMN shift_id NUMBER")

                    ' The four employee columns (compoff_alwd, deleted, del_time, del_by) arrive
                    ' together. Existing rows get Null in each of them.
                    SqlArr.Add("ALTER TABLE employees ADD COLUMN compoff_alwd text(3)")
                    SqlArr.Add("ALTER TABLE employees ADD COLUMN deleted number")
                    SqlArr.Add("ALTER TABLE employees ADD COLUMN del_time datetime")
                    SqlArr.Add("ALTER TABLE employees ADD COLUMN del_by number")

                    SqlArr.Add("insert into release_info(rel_id,rel_version,rel_date,remarks) values(12,'3.3.8','09/04/2015','Version 3.3.8') ")
                    ab = Insert_Multiple_Tran(G_ConString, SqlArr, "ACCESS")
                    If ab = False Then
                        MessageBox.Show("An error occurred, update version 3.3.8 ", "Software update failed", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        Exit Sub
                    End If
                Catch ex As Exception
                    ShowErrorMessage(ex)
                End Try
            End If
            If intRel < 13 Then
                SqlArr = New ArrayList
                Try
                    SqlArr.Add("ALTER TABLE device_info ADD COLUMN dev_sno text(50)")
                    SqlArr.Add("ALTER TABLE tran_deviceattrec ADD COLUMN dev_sno text(50)")
                    SqlArr.Add("ALTER TABLE tran_deviceattrec ADD COLUMN att_status text(50)")
                    SqlArr.Add("ALTER TABLE tran_deviceattrec ADD COLUMN antipass text(50)")
                    SqlArr.Add("ALTER TABLE mst_deviceattrec ADD COLUMN dev_sno text(50)")
                    SqlArr.Add("ALTER TABLE mst_deviceattrec ADD COLUMN att_status text(50)")
                    SqlArr.Add("ALTER TABLE mst_deviceattrec ADD COLUMN antipass text(50)")

                    ' tbl_fkdevice_status holds one row per device code, with device_id as primary
                    ' key. It tracks the connection state and the last update times for each
                    ' device.
                    SqlArr.Add("CREATE TABLE tbl_fkdevice_status(device_id text(50) primary key,device_name text(150),connected number,last_update_time datetime,last_update_fk_time datetime,device_info text(100),dev_sno text(50))")
                    ' Tran_DeviceAttRec_Denied carries the same punch columns as
                    ' tran_deviceattrec, including those added in releases 12 and 13. The vbTab
                    ' pieces are only whitespace inside the DDL text.
                    SqlArr.Add("CREATE TABLE Tran_DeviceAttRec_Denied (Punch_month datetime NOT NULL, Emp_id number NOT NULL, Card_Number text (50), Att_PunchDownDate datetime , Att_PunchRecDate datetime NOT NULL, Dev_Id text (50) NOT NULL, Dev_Location number NOT NULL, Dev_Direction text (30), Punch_RawDate datetime , Dev_Verify text (30), Punch_Tag text (30), Aprved_Tag text (1), Apl_userid number ," & vbTab & " comp_id number NOT NULL," & vbTab & " Punch_Img OLEObject," & vbTab & " remarks text (200), tran_id number , shift_id number , dev_sno text (50), att_status text (50), antipass text (50))")
                    ' devlog_deleted numbers its rows with an AutoNumber (counter). del_time
                    ' defaults to Now() at insert.
                    SqlArr.Add("CREATE TABLE devlog_deleted(sno counter Not Null,dev_id Number,dev_code text(50),dev_sno text(50),rec_count Number,del_by Number,del_time datetime default now() )")
                    ' Every device already in Device_info gets one status row: connected set to 0,
                    ' both times set to 1900-01-01, and device_info filled from product. The NOT
                    ' IN filter skips device codes already present, so no duplicate primary keys
                    ' are inserted.
                    SqlArr.Add("insert into tbl_fkdevice_status (device_id,device_name,connected,last_update_time,last_update_fk_time,device_info,dev_sno) select Dev_Code,Dev_Name,0,'1900-01-01','1900-01-01',product,dev_sno from Device_info where Dev_Code not in (select device_id from tbl_fkdevice_status)")
                    SqlArr.Add("insert into release_info(rel_id,rel_version,rel_date,remarks) values(13,'3.3.9','02/10/2016','Version 3.3.9') ")
                    ab = Insert_Multiple_Tran(G_ConString, SqlArr, "ACCESS")
                    If ab = False Then
                        MessageBox.Show("An error occurred, update version 3.3.9 ", "Software update failed", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        Exit Sub
                    End If
                Catch ex As Exception
                    ShowErrorMessage(ex)
                End Try
            End If
            If intRel < 14 Then
                SqlArr = New ArrayList
                Try
                    SqlArr.Add("ALTER TABLE employees ADD COLUMN aadhar_no text(100)")
                    ' Popup_Config is created and seeded with row 1 in the same batch. The insert
                    ' therefore depends on the CREATE running first.
                    SqlArr.Add("CREATE TABLE Popup_Config (id number primary key NOT NULL,disp_pos number NOT NULL,applied number NOT NULL,msg_name text(200) NOT NULL,value_data number default 0)")
                    SqlArr.Add("INSERT into Popup_Config(id,disp_pos,applied,msg_name,value_data) VALUES (1,1,1,'Show License Registration Process',0)")


                    SqlArr.Add("insert into release_info(rel_id,rel_version,rel_date,remarks) values(14,'3.3.10','07/11/2016','Version 3.3.10') ")
                    ab = Insert_Multiple_Tran(G_ConString, SqlArr, "ACCESS")
                    If ab = False Then
                        MessageBox.Show("An error occurred, update version 3.3.10 ", "Software update failed", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        Exit Sub
                    End If
                Catch ex As Exception
                    ShowErrorMessage(ex)
                End Try
            End If
            If intRel < 15 Then
                SqlArr = New ArrayList
                Try
                    SqlArr.Add("Alter table Device_info add dev_for text(50) with compression")
                    ' With no WHERE clause, every existing device is marked 'Attendance'. Only
                    ' devices added later can carry another dev_for value.
                    SqlArr.Add("Update device_info set dev_for='Attendance'")
                    SqlArr.Add("insert into release_info(rel_id,rel_version,rel_date,remarks) values(15,'3.3.11','2016-10-03','Version 3.3.11') ")
                    ab = Insert_Multiple_Tran(G_ConString, SqlArr, "ACCESS")
                    If ab = False Then
                        MessageBox.Show("An error occurred, update version 3.3.11 ", "Software update failed", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        Exit Sub
                    End If
                Catch ex As Exception
                    ShowErrorMessage(ex)
                End Try
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Compacts ontime_att.mdb under G_strDbPath. Along the way it sets the G_strDbPassword and
    ''' G_ConString globals that the rest of the module uses for the Access database.
    ''' </summary>
    Public Sub Compress_AccessDB()
        Dim objJRO As JRO.JetEngine
        Try
            G_strDbPassword = "<db-password>"
            objJRO = New JRO.JetEngine
            ' Engine Type=5 selects the Jet 4.0 file format. The same provider, format and
            ' password are repeated for the destination, so the compacted file opens with the
            ' existing connection string.
            G_ConString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & G_strDbPath & _
            "\ontime_att.mdb;Jet OLEDB:Engine Type=5;  Jet OLEDB:Database Password=" & G_strDbPassword & ";"
            ' Jet compaction writes a compacted copy, with the same database password, beside the
            ' live mdb file, which the copy then replaces.
            Dim strCompacted As String = G_strDbPath & "\ontime_att_compact.mdb"
            ' JRO's CompactDatabase fails when the destination file already exists. Any copy left
            ' by an earlier interrupted run is therefore removed first.
            If IO.File.Exists(strCompacted) Then IO.File.Delete(strCompacted)
            objJRO.CompactDatabase(G_ConString, _
            "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & strCompacted & ";Jet OLEDB:Engine Type=5;Jet OLEDB:Database Password=" & G_strDbPassword & ";")
            ' Overwriting the live mdb needs no other connection to have it open. Otherwise the
            ' copy throws and the message below reports it, and the compacted file stays beside
            ' the original.
            IO.File.Copy(strCompacted, G_strDbPath & "\ontime_att.mdb", True)
            ' The temporary copy is deleted only after the overwrite succeeds. On failure it stays
            ' until the check above removes it on the next run.
            IO.File.Delete(strCompacted)
            MsgBox("Finished Compacting Database!")
        Catch ex As Exception
            ' Any failure in opening, compacting or copying ends here with just the exception
            ' message. The original file is left in place.
            MsgBox(ex.Message)
        End Try
    End Sub
    
End Module

Module ModSql
    ''' <summary>
    ''' On any failure this shows the message and returns Nothing. The reader is loaded in full into
    ''' a new DataTable; the connection, and with it the reader, is closed on every path.
    ''' </summary>
    Public Function GetDataTable(ByVal strSql As String, ByVal strConStr As String) As DataTable
        Try

            Using SqlConnection As New SqlClient.SqlConnection(strConStr)
                Dim SqlCommand As New SqlClient.SqlCommand(strSql, SqlConnection)
                ' The connection was just created, so it is always closed here and is always
                ' opened.
                If SqlConnection.State = ConnectionState.Closed Then SqlConnection.Open()
                Dim SqlReader As SqlClient.SqlDataReader = SqlCommand.ExecuteReader
                Dim dt As New DataTable
                dt.Load(SqlReader)
                GetDataTable = dt
            End Using
        Catch ex As Exception
            MessageBox.Show(ex.Message.ToString)
        End Try
    End Function
    ''' <summary>
    ''' Returns Nothing when any exception is caught, so callers must check the result before
    ''' reading tables. With several result sets in strSql, Fill adds one table for each.
    ''' </summary>
    Public Function GetdataSet(ByVal strSql As String, ByVal strConStr As String, Optional ByVal strDbtype As String = "SQL") As DataSet
        Try
            ' Set first so that every caught exception leaves Nothing as the return value.
            GetdataSet = Nothing
            ' The type check trims and upper-cases strDbtype. For example, " access " selects the
            ' OleDb branch, and any value other than SQL or ACCESS goes to the Oracle branch.
            If strDbtype.Trim.ToUpper = "SQL" Then
                Dim SqlConnection As New SqlClient.SqlConnection(strConStr)
                Dim SqlCommand As New SqlClient.SqlCommand(strSql, SqlConnection)
                ' 30 seconds is the command timeout in all three branches.
                SqlCommand.CommandTimeout = 30
                Dim SqlDataAdapter As New SqlClient.SqlDataAdapter
                SqlDataAdapter.SelectCommand = SqlCommand
                If SqlConnection.State = ConnectionState.Closed Then SqlConnection.Open()
                GetdataSet = New DataSet
                SqlDataAdapter.Fill(GetdataSet)
                SqlConnection.Close()
            ElseIf strDbtype.Trim.ToUpper = "ACCESS" Then
                Dim DBConnection As New OleDb.OleDbConnection(strConStr)
                Dim DBCommand As New OleDb.OleDbCommand(strSql, DBConnection)
                DBCommand.CommandTimeout = 30
                Dim DbDataAdapter As New OleDb.OleDbDataAdapter
                DbDataAdapter.SelectCommand = DBCommand
                If DBConnection.State = ConnectionState.Closed Then DBConnection.Open()
                GetdataSet = New DataSet
                DbDataAdapter.Fill(GetdataSet)
                DBConnection.Close()
            Else
                Dim DBConnection As New Oracle.DataAccess.Client.OracleConnection(strConStr)
                Dim DBCommand As New Oracle.DataAccess.Client.OracleCommand(strSql, DBConnection)
                DBCommand.CommandTimeout = 30
                Dim DbDataAdapter As New Oracle.DataAccess.Client.OracleDataAdapter
                DbDataAdapter.SelectCommand = DBCommand
                If DBConnection.State = ConnectionState.Closed Then DBConnection.Open()
                GetdataSet = New DataSet
                DbDataAdapter.Fill(GetdataSet)
                DBConnection.Close()
            End If

            GetdataSet = GetdataSet
        Catch ex As Exception When Err.Number = 53 Or Err.Number = 5
            MessageBox.Show("Unable to connet with License Server, Try again later...", "Contact with ixdador support team", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Catch ex As Exception
            MessageBox.Show(ex.Message.ToString)
        End Try
    End Function
    ''' <summary>
    ''' Returns the affected row count from ExecuteNonQuery, which is -1 for statements that touch
    ''' no rows, such as DDL. Returns 0 when an exception is caught and shown. The connection is
    ''' closed on every path.
    ''' </summary>
    Public Function ExecuteSQL(ByVal strSql As String, ByVal strConStr As String) As Long
        Dim SqlConnection As New SqlClient.SqlConnection(strConStr)
        ExecuteSQL = 0
        Try
            Dim SqlCommand As New SqlClient.SqlCommand(strSql, SqlConnection)
            If (SqlConnection.State = ConnectionState.Closed) Then SqlConnection.Open()
            SqlCommand.CommandText = strSql
            ' The timeout is 3600 seconds (one hour), far longer than GetdataSet's 30, to let long
            ' statements finish.
            SqlCommand.CommandTimeout = 3600
            ExecuteSQL = SqlCommand.ExecuteNonQuery()
            ' Disposed only on success. On an exception the command is left to the garbage
            ' collector, while the Finally block still disposes the connection.
            SqlCommand.Dispose()
        Catch ex As Exception
            MessageBox.Show(ex.Message.ToString)
        Finally
            SqlConnection.Dispose()
        End Try
    End Function
End Module

''' <summary>
''' Holds process-wide shared state so the application works with a single Time object.
''' </summary>
Public Class MyApplication
    ''' <summary>
    ''' TimeMain is declared without a type and holds the one Time instance once getTimeMain first
    ''' creates it.
    ''' </summary>
    Private Shared TimeMain
    Private Shared MyHome
    ''' <summary>
    ''' The first call creates the Time object and caches it in TimeMain. Every later call returns
    ''' that same instance, so state on it persists across callers.
    ''' </summary>
    Public Shared Function getTimeMain() As Time
        If (TimeMain Is Nothing) Then
            TimeMain = New Time
            Return TimeMain
        Else
            Return TimeMain
        End If
    End Function
End Class
