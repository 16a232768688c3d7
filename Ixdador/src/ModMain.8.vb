' Builds a connection string for Access, SQL Server or Oracle from shared module settings, stores
' it in G_ConString, and tests it by opening a connection. For SQL Server and Oracle, a failed
' test opens frmDdConfig and resets blnDbAppled first. If the dialog sets that flag the check is
' retried recursively with the new settings; otherwise the application exits. Save_Image,
' Fill_Image and Drop_Table read G_ConString, so a connection check must run before them. Images
' are stored as byte arrays: ReadImageFile loads a file for Save_Image, and Fill_Image turns
' stored bytes back into a Bitmap.
Option Strict Off
Option Explicit On

Imports System.Data.SqlClient
Imports System.IO
Imports BCLEFM
Imports Oracle.DataAccess.Client

Partial Module ModMain

    ''Function is to check connection validity of MS Access and Sql Server database 
    ''Return true if connected and false if failed
    Public Function CheckDatabaseConnection() As Boolean
        Dim strCnn As String
        strCnn = "Data Source=" & G_strServerNm & ";Initial Catalog=" & G_strDatabaseNm & ";;Persist Security Info=False;User ID=" & G_strDbUserNm & ";;Password=" & G_strDbPassword & ";"
        ' Overwrites the shared G_ConString with this provider-less text as a side effect, so any
        ' later reader sees this form.
        G_ConString = strCnn.ToCharArray
        Dim cnn As New OleDb.OleDbConnection("Provider=SQLOLEDB;" & G_ConString)
        Try
            cnn.Open()
            Return True
        Catch ex As Exception
            Return False
        Finally
            cnn.Close()
        End Try
    End Function

    Public Function CheckSqlDatabaseConnection() As Boolean
        Dim objconfig As frmDdConfig
        ' Access is chosen when the server type is "ACCESS" in any case or is blank. The database
        ' file is ontime_att.mdb inside G_strDbPath.
        If UCase(G_strDbServer) = "ACCESS" Or G_strDbServer = String.Empty Then
            G_strDbPassword = [String].Concat("YOUR_DB_PASSWORD")
            G_ConString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & G_strDbPath & "\ontime_att.mdb;Jet OLEDB:Engine Type=5;  Jet OLEDB:Database Password=" & G_strDbPassword & ";"
            Using cnn As New OleDb.OleDbConnection(G_ConString)

                Try
                    cnn.Open()
                    Return True
                Catch ocx As OleDb.OleDbException
                    MessageBox.Show("Sorry...! Could not connect to Database path", "Try Again", MessageBoxButtons.OK)
                    objconfig = New frmDdConfig(False)
                    objconfig.ShowDialog()
                    ' Returns False after the dialog. Unlike the SQL Server and Oracle paths, the
                    ' Access path does not retry.
                    Exit Function
                Finally
                End Try
            End Using
        End If

        If UCase(G_strDbServer) = "SQL" Then
            ' An instance name of "NO" in any case means the server name alone is used. Otherwise
            ' the target is server\instance, for example HOST and SQLEXPRESS give
            ' "server=HOST\SQLEXPRESS".
            If Not G_strInstanceNm.ToUpper = "NO" Then
                ' Windows authentication uses Trusted_Connection and sends no credentials. Any
                ' other mode sends G_strDbUserNm and G_strDbPassword.
                If G_strAuthMode.ToUpper = "WINDOWS" Then
                    G_ConString = "server=" & G_strServerNm.ToString & "\" & G_strInstanceNm.ToString & ";Trusted_Connection=true;Initial Catalog=" & G_strDatabaseNm & ";"
                Else
                    G_ConString = "server=" & G_strServerNm & "\" & (G_strInstanceNm.ToString().ToString) & ";Initial Catalog=" & G_strDatabaseNm & ";User ID=" & G_strDbUserNm & ";Password=" & G_strDbPassword & ";Integrated Security=false;"
                End If
            Else
                If G_strAuthMode.ToUpper = "WINDOWS" Then
                    G_ConString = "server=" & G_strServerNm & ";Trusted_Connection=true;Initial Catalog=" & G_strDatabaseNm & ";"
                Else
                    G_ConString = "server=" & G_strServerNm & ";Initial Catalog=" & G_strDatabaseNm & ";User ID=" & G_strDbUserNm & ";Password=" & G_strDbPassword & ";Integrated Security=false;"
                End If
            End If
        Else
            ' Any server type other than ACCESS, blank or SQL is treated as Oracle. Oracle
            ' failures are handled inside CheckOracleConnection, and this branch returns True.
            CheckOracleConnection()

            Return True
        End If


        Dim sqlCnn As New SqlConnection(G_ConString)
        Try
            sqlCnn.Open()
            ' Assigning to the function name sets the result to True. The function then closes the
            ' connection and falls through to return it.
            CheckSqlDatabaseConnection = True
            sqlCnn.Close()
        Catch ex As Exception When Err.Number = 53 Or Err.Number = 5
            blnDbAppled = CBool(0)
            MessageBox.Show("A network-related or instance-specific error occurred while establishing a connection to SQL Server", "Sql Server was not found or was not accessible", MessageBoxButtons.OK, MessageBoxIcon.Error)
            objconfig = New frmDdConfig(False)
            objconfig.ShowDialog()
            If Not blnDbAppled Then
                Application.Exit()
            Else
                ' Recursion re-reads the settings the dialog may have changed. If that retry
                ' fails, this call returns False.
                If CheckSqlDatabaseConnection() Then
                    Return True
                End If
            End If
        Finally

        End Try
    End Function

    Public Function CheckOracleConnection() As Boolean
        Dim objconfig As frmDdConfig

        ' Builds a full connect descriptor over TCP using G_strServerNm as host and strOracle_Port
        ' as port. G_strInstanceNm is used as the service name.
        G_ConString = "Data Source=(DESCRIPTION=(ADDRESS_LIST=(ADDRESS=(PROTOCOL=TCP)(HOST=" & G_strServerNm & ")(PORT=" & strOracle_Port & ")))(CONNECT_DATA=(SERVER=DEDICATED)(SERVICE_NAME=" & G_strInstanceNm & ")));User Id=" & G_strDbUserNm & ";Password=" & G_strDbPassword & ";"




        Dim objCnn As New OracleConnection(G_ConString)
        Try
            objCnn.Open()
            objCnn.GetSessionInfo()

            objCnn.GetSessionInfo()

            ' The date format is applied to both the session and the thread globalization. Date
            ' text then uses day-month-year with 24-hour time, e.g. 05-03-2024 14:30:00.
            oraglob = OracleGlobalization.GetThreadInfo()

            oraglob.DateFormat = "dd-mm-yyyy hh24:mi:ss"

            objCnn.SetSessionInfo(oraglob)
            OracleGlobalization.SetThreadInfo(oraglob)


            Return True
        Catch ex As OracleException
            blnDbAppled = CBool(0)
            If ex.Message.Trim.ToUpper = "ORA-1017: invalid username/password; logon denied".ToUpper Then
                MessageBox.Show("Sorry...! Database not found...", "Database Not Created ", MessageBoxButtons.OK, MessageBoxIcon.Error)
            ElseIf ex.Message.Trim.ToUpper = "ORA-12545: Connect failed because target host or object does not exist".ToUpper Then
                MessageBox.Show("Sorry...! Could Connect not to server...", "Network related issue ", MessageBoxButtons.OK, MessageBoxIcon.Error)
            ElseIf ex.Message.Trim.ToUpper = "ORA-12541: TNS:no listener".ToUpper Then
                MessageBox.Show("Please start service OracleXETNSListener...", "Server Service Stopped ", MessageBoxButtons.OK, MessageBoxIcon.Error)
            ElseIf ex.Message.Trim.ToUpper = "ORA-12514: TNS:listener does not currently know of service requested in connect descriptor".ToUpper Then
                MessageBox.Show("Please start service OracleServiceXE...", "Server Service Stopped ", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Else
                MessageBox.Show(ex.Message.ToString())
            End If
            objconfig = New frmDdConfig(False)
            objconfig.ShowDialog()
            If CBool(blnDbAppled) = False Then
                Application.Exit()
            Else
                ' On a successful retry the login form is shown modally. This outer call still
                ' ends without a Return and so yields False.
                If CheckOracleConnection() = True Then
                    Dim strAplPath As String
                    strAplPath = G_AplPath
                    frmLogin.ShowDialog()
                End If
            End If
        Catch ex As Exception
            ' Non-Oracle exceptions only show their message, and the function returns False.
            MessageBox.Show(ex.Message.ToString())

        Finally
            If objCnn IsNot Nothing Then objCnn.Dispose()
        End Try

    End Function

    ''' <summary>
    ''' Save_Image returns nothing. Failures surface only as message boxes.
    ''' </summary>
    Public Sub Save_Image(ByVal imgpath As String, ByVal vEmpId As Integer, ByVal vImgType As String, ByVal strremarks As String, Optional ByVal strDbtype As String = "SQL")

        Try

            Dim imf() As Byte

            imf = ReadImageFile(imgpath)

            ' ReadImageFile returns Nothing after showing its own message, so a missing or
            ' unreadable file exits here silently.
            If imf Is Nothing Then
                Exit Sub
            End If


            ' The caller's remarks are replaced by the image type. Because the parameter is ByVal,
            ' the caller's variable is unchanged.
            strremarks = vImgType

            Using objCommon As New TORMENEXCommonMaster(G_ConString, "A", strDbtype, 1)

                If Not objCommon.AddImage(vEmpId, imf, vImgType, strremarks, strDbtype) Then


                    ' A False result from AddImage is turned into an exception so the same
                    ' message-box handler reports it.
                    Throw New Exception("Insert Image Failed")
                End If

            End Using

        Catch ex As Exception

            MsgBox(ex.Message)
        End Try

    End Sub

    Public Function ReadImageFile(ByVal sPath As String) As Byte()
        Try

            Dim bytes() As Byte = Nothing
            Dim oFileInfo As New System.IO.FileInfo(sPath)
            ' The byte count comes from the file length. CInt throws for files larger than
            ' Integer.MaxValue bytes, which the Catch reports, and the function returns Nothing.
            Dim lLen As Long = CLng(oFileInfo.Length)
            Dim oFileStream As New System.IO.FileStream(sPath, IO.FileMode.Open, IO.FileAccess.Read)

            Dim oBinReader As New System.IO.BinaryReader(oFileStream)
            bytes = oBinReader.ReadBytes(CInt(lLen))

            oFileStream.Flush()
            oFileStream.Dispose()

            Return bytes
        Catch ex As Exception

            MsgBox(ex.Message)
        End Try

    End Function

    Public Function Fill_Image(ByVal tag_type As String, ByVal emp_id As Integer, Optional ByVal strDbtype As String = "SQL") As Image
        Try
            Dim imf() As Byte
            Using objintr As New TORMENEXCommonMaster(G_ConString, "", strDbtype, 1)
                ' GetImage is called once to test for rows and again to fetch the bytes. The image
                ' is column 0 of row 0 of the "Image" table.
                If objintr.GetImage(emp_id, tag_type, strDbtype).Tables("Image").Rows.Count > 0 Then
                    imf = objintr.GetImage(emp_id, tag_type, strDbtype).Tables("Image").Rows(0).Item(0)
                    Using mymem As New System.IO.MemoryStream(imf, 0, imf.Length)
                        mymem.Write(imf, 0, imf.Length)
                        Using img As System.Drawing.Image = System.Drawing.Image.FromStream(mymem, True)
                            ' Copies into a new Bitmap so the returned image does not depend on
                            ' the stream, which the Using blocks dispose. With no rows or on error
                            ' the function returns Nothing.
                            Return New System.Drawing.Bitmap(img)
                        End Using
                    End Using

                End If
            End Using
        Catch ex As Exception

            MsgBox(ex.Message)
        End Try
    End Function

    Public Function TableExist(ByVal tblName As String, ByVal cnnStr As String, Optional ByVal strDbType As String = "SQL") As Boolean
        Try
            Dim dt As New DataTable
            ' Only Access is checked here. Any other type falls through and returns False.
            If strDbType.ToUpper = "ACCESS" Then
                Dim objCon As New OleDb.OleDbConnection(cnnStr)
                objCon.Open()
                ' The restriction array is catalog, schema, table name and table type, so only the
                ' table name filters the rows.
                dt = objCon.GetSchema("Tables", New String() {Nothing, Nothing, tblName, Nothing})
                dt.Dispose()
                objCon.Close()
                objCon.Dispose()
                If dt.Rows.Count = 0 Then
                    Return False
                Else
                    Return True
                End If

            End If

        Catch ex As Exception

            MsgBox(ex.Message)
        End Try
    End Function

    ''' <summary>
    ''' Exceptions are not caught here and reach the caller. Any type other than ACCESS or SQL takes
    ''' the Oracle branch.
    ''' </summary>
    Public Function RecordExist(ByVal tblName As String, ByVal cnnStr As String, Optional ByVal strDbType As String = "ACCESS", Optional ByVal strWhereClause As String = "") As Boolean

        Dim dt As New DataTable
        If strDbType.ToUpper = "ACCESS" Then
            Dim objCon As New OleDb.OleDbConnection(cnnStr)
            Dim dad As OleDb.OleDbDataAdapter
            objCon.Open()
            Dim strSql As String
            ' strWhereClause is appended verbatim, so the caller supplies the WHERE keyword. Table
            ' "Emp" with "where id=5" gives "Select TOP 1 * from Emp where id=5 ".
            strSql = "Select TOP 1 * from " & tblName & " " & strWhereClause & ""
            dad = New OleDb.OleDbDataAdapter(strSql, objCon)
            dad.Fill(dt)
            objCon.Close()
            objCon.Dispose()

        ElseIf strDbType.ToUpper = "SQL" Then
            Dim objCon As New SqlClient.SqlConnection(cnnStr)
            Dim dad As SqlClient.SqlDataAdapter
            objCon.Open()
            Dim strSql As String

            strSql = "Select TOP 1 * from " & tblName & " " & strWhereClause & ""
            dad = New SqlClient.SqlDataAdapter(strSql, objCon)
            dad.Fill(dt)
            objCon.Close()
            objCon.Dispose()
        Else
            Dim objCon As New Oracle.DataAccess.Client.OracleConnection(cnnStr)
            Dim dad As Oracle.DataAccess.Client.OracleDataAdapter
            objCon.Open()
            Dim strSql As String
            strSql = "Select TOP 1 * from " & tblName & " " & strWhereClause & ""
            dad = New Oracle.DataAccess.Client.OracleDataAdapter(strSql, objCon)
            dad.Fill(dt)
            objCon.Close()
            objCon.Dispose()
        End If

        ' True when at least one row was returned.
        If dt.Rows.Count > 0 Then
            RecordExist = True
        Else
            RecordExist = False
        End If
        dt.Dispose()
    End Function

    Public Function FieldExist(ByVal tblName As String, ByVal fldName As String, ByVal cnnStr As String) As Boolean
        Dim objCon As New OleDb.OleDbConnection(cnnStr)
        Dim dad As OleDb.OleDbDataAdapter
        objCon.Open()

        Dim strSql As String
        Dim dt As New DataTable
        Dim index As Integer
        ' One row is enough because the adapter builds the table's columns from the query result.
        ' Only those column names are inspected.
        strSql = "Select TOP 1 * from " & tblName
        dad = New OleDb.OleDbDataAdapter(strSql, objCon)
        dad.Fill(dt)

        Dim col_a_name As String
        col_a_name = fldName

        ' IndexOf returns -1 when no column has that name, which gives False.
        index = dt.Columns.IndexOf(col_a_name)
        If index = -1 Then
            FieldExist = False
        Else
            FieldExist = True
        End If

        dt.Dispose()
        objCon.Close()
        objCon.Dispose()
    End Function

    Public Function Create_RandomTableName() As String
        Try
            Create_RandomTableName = ""
            Dim TempStr As String = ""
            ' Each pass reseeds from the timer and overwrites TempStr, so only the last pass's
            ' value is used.
            For intCount As Integer = 1 To 1000
                Randomize()
                ' Rnd lies in [0,1), so the value lies in [1,1001) and rounds through format "0"
                ' to 1–1001. For example, 0.4567 gives 457.7, which becomes "458" and the name
                ' "Emp_Selected_Random458".
                TempStr = Format((Rnd(intCount) * 1000) + 1, "0")
            Next
            Create_RandomTableName = "Emp_Selected_Random" & TempStr.ToString
        Catch ex As Exception
            Create_RandomTableName = CStr(Create_RandomTableName = "")
        End Try
    End Function

    Public Function Drop_Table(ByVal strTableName As String, Optional ByVal strDbType As String = "ACCESS") As Boolean
        Try

            ' Only Access tables are dropped, and only after TableExist confirms the table. Every
            ' other case returns False.
            If strDbType.ToUpper = "ACCESS" Then
                If TableExist(strTableName, G_ConString, strDbType) = True Then
                    Using objDatabase As New TORMENEXCreateDatabase(G_ConString, strDbType)

                        Try

                            Dim strQry As Object = "drop table " & strTableName & ""

                            objDatabase.ExecuteQry(strQry, strDbType)

                            Return True
                        Catch ex As Exception

                            ' A failed drop is shown to the user and the function returns False
                            ' rather than throwing.
                            MessageBox.Show(ex.Message.ToString())

                        End Try
                    End Using
                End If
            End If
        Catch ex As Exception
            ' Rethrows with the original message, passing the original's inner exception rather
            ' than the exception itself.
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function
End Module
