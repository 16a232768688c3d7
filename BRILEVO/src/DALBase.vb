Imports System.Data.SqlClient
Imports System.Data.OleDb
Imports Oracle.DataAccess.Client

''' <summary>
''' Base of every DalCommonMaster and DALDevice piece. It holds the connection for the database type
''' given to the constructor ("SQL": SQL Server, "ACCESS": an Access file through OLE DB, any other
''' value: Oracle) and one command built from SQL by InitializeCommand. A bare procedure name in SQL
''' runs as a stored procedure, any other text as a command text.
''' </summary>
Public Class DALBase
    Implements IDisposable

    Private ReadOnly strConString As String
    Private SqlCmd As SqlCommand
    Private OraCmd As OracleCommand

    ''' <summary>The statement, exec text or bare procedure name the next command runs.</summary>
    Protected SQL As String
    Protected Connection As SqlConnection
    Protected AccessConnection As OleDbConnection
    Protected OraConnection As OracleConnection
    Protected AccessCommand As OleDbCommand
    ''' <summary>Access commands queued to run together (InitializeCommandArray starts the queue).</summary>
    Protected arrQuery As ArrayList

    Public Sub New(ByVal ConString As String, ByVal strDbType As String)
        strConString = ConString
        Select Case DbKind(strDbType)
            Case "SQL" : Connection = New SqlConnection(ConString)
            Case "ACCESS" : AccessConnection = New OleDbConnection(ConString)
            Case Else : OraConnection = New OracleConnection(ConString)
        End Select
    End Sub

    Private Shared Function DbKind(ByVal strDbType As String) As String
        Select Case strDbType.Trim.ToUpper
            Case "SQL", "ACCESS" : Return strDbType.Trim.ToUpper
            Case Else : Return "ORACLE"
        End Select
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        If SqlCmd IsNot Nothing Then SqlCmd.Dispose()
        If AccessCommand IsNot Nothing Then AccessCommand.Dispose()
        If Connection IsNot Nothing Then Connection.Dispose()
        If AccessConnection IsNot Nothing Then AccessConnection.Dispose()
        If OraConnection IsNot Nothing Then OraConnection.Dispose()
    End Sub

    ''' <summary>Builds a new command from SQL; the parameters of the previous one are not carried over.</summary>
    Protected Sub InitializeCommand(ByVal strDbType As String)
        Dim cmdType = If(SQL.Trim.IndexOfAny({" "c, ControlChars.Tab, ControlChars.Cr, ControlChars.Lf}) < 0, CommandType.StoredProcedure, CommandType.Text)
        Select Case DbKind(strDbType)
            Case "SQL" : SqlCmd = New SqlCommand(SQL.Trim, Connection) With {.CommandType = cmdType, .CommandTimeout = 3600}
            Case "ACCESS" : AccessCommand = New OleDbCommand(SQL.Trim, AccessConnection) With {.CommandType = cmdType}
            Case Else : OraCmd = New OracleCommand(SQL.Trim, OraConnection) With {.CommandType = cmdType}
        End Select
    End Sub

    Protected Sub InitializeCommandArray()
        arrQuery = New ArrayList
    End Sub

    ''' <summary>SQL Server takes each parameter's size from its value, so a long text or image is not cut.</summary>
    Protected Sub AddParameter(ByVal strName As String, ByVal dbType As SqlDbType, ByVal intSize As Integer, ByVal objValue As Object)
        SqlCmd.Parameters.Add(strName, dbType).Value = If(objValue, DBNull.Value)
    End Sub

    ''' <summary>A table-valued parameter (SqlDbType.Structured).</summary>
    Protected Sub AddParameter(ByVal strName As String, ByVal dbType As SqlDbType, ByVal dtValue As DataTable)
        SqlCmd.Parameters.Add(strName, dbType).Value = dtValue
    End Sub

    Protected Sub AddOutParameter(ByVal strName As String, ByVal dbType As SqlDbType, ByVal intSize As Integer)
        SqlCmd.Parameters.Add(strName, dbType, intSize).Direction = ParameterDirection.Output
    End Sub

    Protected Sub AddParameter(ByVal strName As String, ByVal dbType As OleDbType, ByVal intSize As Integer, ByVal objValue As Object)
        AccessCommand.Parameters.Add(strName, dbType, intSize).Value = If(objValue, DBNull.Value)
    End Sub

    Protected Sub AddParameter(ByVal strName As String, ByVal dbType As OracleDbType, ByVal intSize As Integer, ByVal objValue As Object, ByVal direction As ParameterDirection)
        OraCmd.Parameters.Add(New OracleParameter(strName, dbType, intSize, If(objValue, DBNull.Value), direction))
    End Sub

    Protected Sub AddParameter(ByVal strName As String, ByVal dbType As OracleDbType, ByVal direction As ParameterDirection)
        OraCmd.Parameters.Add(New OracleParameter(strName, dbType, direction))
    End Sub

    ''' <summary>
    ''' Runs the prepared command (procedure, exec text, DML or DDL) without reading rows. A failure
    ''' comes back as the exception; True means it ran.
    ''' </summary>
    Protected Function ExecuteStoredProcedure(ByVal strDbType As String) As Boolean
        Select Case DbKind(strDbType)
            Case "SQL" : RunOpen(Connection, Sub() SqlCmd.ExecuteNonQuery())
            Case "ACCESS" : RunOpen(AccessConnection, Sub() AccessCommand.ExecuteNonQuery())
            Case Else
                OraConnection.Open()
                Try
                    OraCmd.ExecuteNonQuery()
                Finally
                    OraConnection.Close()
                End Try
        End Select
        Return True
    End Function

    ''' <summary>Opens a closed connection for one call and closes it again; an open one stays open.</summary>
    Private Shared Sub RunOpen(ByVal con As Common.DbConnection, ByVal work As Action)
        Dim blnOpened = con.State = ConnectionState.Closed
        If blnOpened Then con.Open()
        Try
            work()
        Finally
            If blnOpened Then con.Close()
        End Try
    End Sub

    ''' <summary>Builds the command from SQL unless InitializeCommand already built it from the same text.</summary>
    Private Sub PrepareCommand(ByVal strDbType As String)
        Dim cmdText As String
        Select Case DbKind(strDbType)
            Case "SQL" : cmdText = If(SqlCmd Is Nothing, Nothing, SqlCmd.CommandText)
            Case "ACCESS" : cmdText = If(AccessCommand Is Nothing, Nothing, AccessCommand.CommandText)
            Case Else : cmdText = If(OraCmd Is Nothing, Nothing, OraCmd.CommandText)
        End Select
        If cmdText <> SQL.Trim Then InitializeCommand(strDbType)
    End Sub

    ''' <summary>Runs SQL and adds its rows to table strTableName of ds (a second result set goes to strTableName1…).</summary>
    Protected Sub FillDataSet(ByVal ds As DataSet, ByVal strTableName As String, ByVal strDbType As String)
        PrepareCommand(strDbType)
        Select Case DbKind(strDbType)
            Case "SQL"
                Using da As New SqlDataAdapter(SqlCmd)
                    da.Fill(ds, strTableName)
                End Using
            Case "ACCESS"
                Using da As New OleDbDataAdapter(AccessCommand)
                    da.Fill(ds, strTableName)
                End Using
            Case Else
                Using da As New OracleDataAdapter(OraCmd)
                    da.Fill(ds, strTableName)
                End Using
        End Select
    End Sub

    Protected Sub FillDataTable(ByVal dt As DataTable, ByVal strDbType As String)
        PrepareCommand(strDbType)
        Select Case DbKind(strDbType)
            Case "SQL"
                Using da As New SqlDataAdapter(SqlCmd)
                    da.Fill(dt)
                End Using
            Case "ACCESS"
                Using da As New OleDbDataAdapter(AccessCommand)
                    da.Fill(dt)
                End Using
            Case Else
                Using da As New OracleDataAdapter(OraCmd)
                    da.Fill(dt)
                End Using
        End Select
    End Sub

    ''' <summary>Fills dt from cmd, opening and closing cmd's own connection.</summary>
    Public Shared Sub ExecuteCommand(ByVal cmd As SqlCommand, ByVal dt As DataTable)
        Using da As New SqlDataAdapter(cmd)
            da.Fill(dt)
        End Using
    End Sub

    ''' <summary>
    ''' In one transaction runs strQry (usually the delete of the rows being replaced) and copies
    ''' every row of dt into TableName, identity values as given. On any error the transaction is
    ''' rolled back and False is returned.
    ''' </summary>
    Public Function BulkInsert_tran(ByVal dt As DataTable, ByVal TableName As String, ByVal strQry As String, Optional ByVal strDbType As String = "SQL") As Boolean
        If DbKind(strDbType) = "ACCESS" Then Return DalModuleFunction.Insert_Table_Tran(strConString, dt, TableName, strQry, strDbType) >= 0
        If DbKind(strDbType) = "ORACLE" Then
            ' ODP.NET's bulk copy joins no outside transaction: the statement and the copy run on their own.
            Try
                Return BlukInsert(dt, TableName, strDbType, strQry) >= 0
            Catch ex As Exception
                Return False
            End Try
        End If
        Using con As New SqlConnection(strConString)
            con.Open()
            Using tran = con.BeginTransaction()
                Try
                    If strQry <> "" Then
                        Using cmd As New SqlCommand(strQry, con, tran)
                            cmd.ExecuteNonQuery()
                        End Using
                    End If
                    Using bcp As New SqlBulkCopy(con, SqlBulkCopyOptions.KeepIdentity, tran)
                        bcp.DestinationTableName = TableName
                        bcp.WriteToServer(dt)
                    End Using
                    tran.Commit()
                    Return True
                Catch ex As Exception
                    tran.Rollback()
                    Return False
                End Try
            End Using
        End Using
    End Function

    ''' <summary>Copies every row of dt into TableName after strQry (when given); returns the rows copied.</summary>
    Protected Function BlukInsert(ByVal dt As DataTable, ByVal TableName As String, ByVal strDbType As String, ByVal strQry As String) As Integer
        If DbKind(strDbType) = "ACCESS" Then Return DalModuleFunction.Insert_Table_Tran(strConString, dt, TableName, strQry, strDbType)
        If DbKind(strDbType) = "ORACLE" Then
            Using con As New OracleConnection(strConString)
                con.Open()
                If strQry <> "" Then Call New OracleCommand(strQry, con).ExecuteNonQuery()
                Using bcp As New OracleBulkCopy(con, OracleBulkCopyOptions.Default)
                    bcp.DestinationTableName = TableName
                    bcp.WriteToServer(dt)
                End Using
            End Using
            Return dt.Rows.Count
        End If
        Using con As New SqlConnection(strConString)
            con.Open()
            If strQry <> "" Then
                Using cmd As New SqlCommand(strQry, con)
                    cmd.ExecuteNonQuery()
                End Using
            End If
            Using bcp As New SqlBulkCopy(con)
                bcp.DestinationTableName = TableName
                bcp.WriteToServer(dt)
            End Using
        End Using
        Return dt.Rows.Count
    End Function
End Class
