' Part of the SQL Server stand-in: one client connection. Runs T-SQL batches and procedures
' statement by statement over the database's SQLite file: control flow, variables and
' transactions here, each query or DML statement translated to SQLite SQL.
Imports System.Text.RegularExpressions
Imports System.IO
Imports System.Text
Imports Mono.Data.Sqlite

Namespace Engine

    Friend Class Variable
        Public Name As String
        Public Type As TType
        Public Value As Object = DBNull.Value
        Public TableName As String              ' table variable / table-valued parameter
    End Class

    Friend Class Frame
        Public Vars As New Dictionary(Of String, Variable)(StringComparer.OrdinalIgnoreCase)
        Public TempTables As New List(Of String)
        Public ProcName As String
        Public ReturnValue As Integer
        Public IsTop As Boolean
    End Class

    Friend Class TableInfo
        Public Name As String
        Public IsTemp As Boolean
        Public IsView As Boolean
        Public Columns As New List(Of ColInfo)
        Public Identity As ColInfo
        Public ReadOnly Property SqlName As String
            Get
                Return If(IsTemp, "temp.", "") & Translator.QuoteName(Name)
            End Get
        End Property
    End Class

    Friend Class SourceResolution
        Public Sql As String
        Public Alias_ As String
        Public Columns As List(Of ColInfo)
        Public TableName As String
    End Class

    Friend Enum Flow
        Normal
        Break_
        Continue_
        Return_
    End Enum

    Public Class Session
        Implements IDisposable

        Friend ReadOnly Srv As Server
        Friend ReadOnly Spid As Integer
        Private conn As SqliteConnection
        Private dbName As String
        Private generation As Integer
        Private schemaVersion As Integer
        Private tranCount As Integer
        Private ReadOnly savepoints As New List(Of String)
        Private noCount As Boolean
        Private fmtOnly As Boolean
        Private dateFormat As String = "mdy"
        Private identityInsert As String
        Private lastError As Integer
        Private lastRowCount As Integer
        Friend LastIdentity As Object = DBNull.Value
        Private frames As New List(Of Frame)
        Private results As List(Of ResultItem)
        Private batch As BatchResult
        Private ReadOnly tables As New Dictionary(Of String, TableInfo)(StringComparer.OrdinalIgnoreCase)
        Private ReadOnly systemCreated As New HashSet(Of String)(StringComparer.OrdinalIgnoreCase)
        Private tvCounter As Integer
        Private nestLevel As Integer
        Private Shared ReadOnly procCache As New Dictionary(Of String, CreateProcStmt)

        Friend Sub New(srv As Server, spid As Integer)
            Me.Srv = srv
            Me.Spid = spid
        End Sub

        Public ReadOnly Property Database As String
            Get
                Return dbName
            End Get
        End Property

        Public ReadOnly Property TransactionDepth As Integer
            Get
                Return tranCount
            End Get
        End Property

        ' ================= connection =================
        Friend Sub Open(name As String)
            CloseConn()
            Dim f = Srv.FilePath(name)
            If f Is Nothing Then Throw New TsqlError(911, "Database '" & name & "' does not exist. Make sure that the name is entered correctly.")
            dbName = Server.NameOf_(f)
            generation = Srv.Generation(dbName)
            schemaVersion = Srv.SchemaVersion(dbName)
            conn = New SqliteConnection("Data Source=" & f & ";Version=3;")
            conn.Open()
            Run(conn, "PRAGMA busy_timeout=30000")
            Run(conn, "PRAGMA synchronous=OFF")
            InitDatabase(conn)
            Run(conn, "CREATE TEMP TABLE IF NOT EXISTS __tsql_tmpidentity (tbl TEXT PRIMARY KEY COLLATE NOCASE, col TEXT, seed INTEGER, incr INTEGER, cur INTEGER)")
            tables.Clear()
            systemCreated.Clear()
            tranCount = 0
            savepoints.Clear()
            identityInsert = Nothing
        End Sub

        Friend Shared Sub InitDatabase(c As SqliteConnection)
            Run(c, "CREATE TABLE IF NOT EXISTS __tsql_objects (name TEXT PRIMARY KEY COLLATE NOCASE, type TEXT, definition TEXT)")
            Run(c, "CREATE TABLE IF NOT EXISTS __tsql_identity (tbl TEXT PRIMARY KEY COLLATE NOCASE, col TEXT, seed INTEGER, incr INTEGER, cur INTEGER)")
        End Sub

        Private Sub CloseConn()
            If conn IsNot Nothing Then
                Try
                    conn.Close()
                    conn.Dispose()
                Catch
                End Try
                conn = Nothing
            End If
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            CloseConn()
            Srv.Remove(Me)
        End Sub

        ' reopens when another session restored or dropped the database, or changed its schema
        Private Sub CheckGeneration()
            If Srv.Generation(dbName) <> generation Then
                If Srv.FilePath(dbName) Is Nothing Then
                    Open("master")
                Else
                    Open(dbName)
                End If
            End If
            SyncSchema()
        End Sub

        Private Sub SyncSchema()
            Dim v = Srv.SchemaVersion(dbName)
            If v <> schemaVersion Then
                tables.Clear()
                schemaVersion = v
            End If
        End Sub

        Private Sub SchemaChanged(isTemp As Boolean)
            tables.Clear()
            If Not isTemp Then
                Srv.Bump(dbName & "#schema")
                schemaVersion = Srv.SchemaVersion(dbName)
            End If
        End Sub

        ' ================= SQLite access =================
        Friend Shared Sub Run(c As SqliteConnection, sql As String)
            Using cmd = c.CreateCommand()
                cmd.CommandText = sql
                cmd.ExecuteNonQuery()
            End Using
        End Sub

        Private Function NewCommand(sql As String, params As Dictionary(Of String, Object)) As SqliteCommand
            Dim cmd = conn.CreateCommand()
            cmd.CommandText = sql
            If params IsNot Nothing Then
                For Each kv In params
                    cmd.Parameters.Add(New SqliteParameter(kv.Key, kv.Value))
                Next
            End If
            Return cmd
        End Function

        Friend Function Exec(sql As String, Optional params As Dictionary(Of String, Object) = Nothing) As Integer
            TsqlFunction.Pending = Nothing
            Dim n As Integer
            Try
                Using cmd = NewCommand(sql, params)
                    n = cmd.ExecuteNonQuery()
                End Using
            Catch ex As SqliteException
                Throw MapError(ex)
            End Try
            CheckPending()
            Return n
        End Function

        Friend Function Query(sql As String, Optional params As Dictionary(Of String, Object) = Nothing) As List(Of Object())
            TsqlFunction.Pending = Nothing
            Dim rows As New List(Of Object())
            Try
                Using cmd = NewCommand(sql, params)
                    Using r = cmd.ExecuteReader()
                        While r.Read()
                            Dim row(r.FieldCount - 1) As Object
                            For i = 0 To r.FieldCount - 1
                                row(i) = r.GetValue(i)
                            Next
                            rows.Add(row)
                        End While
                    End Using
                End Using
            Catch ex As SqliteException
                Throw MapError(ex)
            End Try
            CheckPending()
            Return rows
        End Function

        Private Sub CheckPending()
            Dim p = TsqlFunction.Pending
            If p IsNot Nothing Then
                TsqlFunction.Pending = Nothing
                Throw p
            End If
        End Sub

        ' SQLite's message -> SQL Server's error
        Private Function MapError(ex As SqliteException) As TsqlError
            Dim pending = TsqlFunction.Pending
            If pending IsNot Nothing Then
                TsqlFunction.Pending = Nothing
                Return pending
            End If
            Dim m = ex.Message
            Dim nl = m.LastIndexOf(vbLf)
            Dim detail = If(nl >= 0, m.Substring(nl + 1), m).Trim()
            Dim after As Func(Of String, String) = Function(key) detail.Substring(detail.IndexOf(key) + key.Length).Trim()
            If detail.Contains("UNIQUE constraint failed:") OrElse detail.Contains("PRIMARY KEY must be unique") Then
                Dim cols = after("UNIQUE constraint failed:")
                Dim tbl = cols.Split("."c)(0)
                Return New TsqlError(2627, "Violation of PRIMARY KEY constraint 'PK_" & tbl & "'. Cannot insert duplicate key in object 'dbo." & tbl & "'.", False)
            End If
            If detail.Contains("NOT NULL constraint failed:") Then
                Dim col = after("NOT NULL constraint failed:")
                Dim parts = col.Split("."c)
                Return New TsqlError(515, "Cannot insert the value NULL into column '" & parts(parts.Length - 1) & "', table '" & dbName & ".dbo." & parts(0) & "'; column does not allow nulls. INSERT fails.", False)
            End If
            If detail.Contains("no such table:") Then Return New TsqlError(208, "Invalid object name '" & after("no such table:").Replace("main.", "").Replace("temp.", "") & "'.")
            If detail.Contains("no such column:") Then Return New TsqlError(207, "Invalid column name '" & after("no such column:") & "'.")
            If detail.Contains("ambiguous column name:") Then Return New TsqlError(209, "Ambiguous column name '" & after("ambiguous column name:") & "'.")
            If detail.Contains("already exists") Then Return New TsqlError(2714, "There is already an object named '" & detail & "' in the database.", False)
            If detail.Contains("values were supplied") OrElse detail.Contains("values for") Then Return New TsqlError(213, "Column name or number of supplied values does not match table definition.")
            If detail.Contains("database is locked") OrElse detail.Contains("busy") Then Return New TsqlError(1222, "Lock request time out period exceeded.")
            If detail.Contains("no such function:") Then Return New TsqlError(195, "'" & after("no such function:") & "' is not a recognized built-in function name.")
            If detail.Contains("misuse of aggregate") Then Return New TsqlError(147, "An aggregate may not appear in the WHERE clause unless it is in a subquery contained in a HAVING clause or a select list, and the column being aggregated is an outer reference.")
            Return New TsqlError(50001, "SQLite: " & detail)
        End Function

        ' ================= catalog =================
        Friend Function FindTable(name As ObjName) As TableInfo
            Dim n = name.Name
            If n.StartsWith("#") Then Return TableOf(n, True)
            Return TableOf(n, False)
        End Function

        Friend Function TableOf(name As String, isTemp As Boolean) As TableInfo
            Dim key = If(isTemp, "temp.", "main.") & name
            Dim ti As TableInfo = Nothing
            If tables.TryGetValue(key, ti) Then Return ti
            Dim schema = If(isTemp, "temp", "main")
            Dim rows = Query("SELECT name, type FROM " & schema & ".sqlite_master WHERE type IN ('table','view') AND name = @n COLLATE NOCASE", New Dictionary(Of String, Object) From {{"@n", name}})
            If rows.Count = 0 Then Return Nothing
            ti = New TableInfo With {.Name = CStr(rows(0)(0)), .IsTemp = isTemp, .IsView = CStr(rows(0)(1)) = "view"}
            For Each r In Query("PRAGMA " & schema & ".table_info(" & Translator.QuoteName(ti.Name) & ")")
                ti.Columns.Add(New ColInfo With {.Name = CStr(r(1)), .Type = TType.Parse(CStr(If(Conv.IsNull(r(2)), "", r(2)))), .NotNull = Convert.ToInt64(r(3)) <> 0, .DefaultSql = If(Conv.IsNull(r(4)), Nothing, CStr(r(4)))})
            Next
            Dim idRows = Query("SELECT col FROM " & If(isTemp, "temp.__tsql_tmpidentity", "main.__tsql_identity") & " WHERE tbl = @n", New Dictionary(Of String, Object) From {{"@n", ti.Name}})
            If idRows.Count > 0 Then
                ti.Identity = ti.Columns.FirstOrDefault(Function(c) String.Equals(c.Name, CStr(idRows(0)(0)), StringComparison.OrdinalIgnoreCase))
                If ti.Identity IsNot Nothing Then ti.Identity.IsIdentity = True
            End If
            If ti.IsView Then
                ' the types of a view's columns come from its T-SQL definition
                Dim def = ObjectDef(ti.Name, "V")
                If def IsNot Nothing Then
                    Try
                        Dim cv = CType(Parser.ParseBatch(def)(0), CreateViewStmt)
                        Dim qo = New Translator(Me).Query(cv.Query, Nothing)
                        For i = 0 To Math.Min(qo.Columns.Count, ti.Columns.Count) - 1
                            ti.Columns(i).Type = qo.Columns(i).Type
                        Next
                    Catch ex As TsqlError
                    End Try
                End If
            End If
            tables(key) = ti
            Return ti
        End Function

        Friend Function ObjectDef(name As String, type As String) As String
            Dim rows = Query("SELECT definition FROM main.__tsql_objects WHERE name = @n AND type = @t", New Dictionary(Of String, Object) From {{"@n", name}, {"@t", type}})
            If rows.Count = 0 Then Return Nothing
            Return CStr(rows(0)(0))
        End Function

        Friend Function TableTypeDef(name As String) As CreateTableStmt
            Dim def = ObjectDef(Translator.ObjNameOf(name).Name, "TT")
            If def Is Nothing Then Return Nothing
            Return CType(Parser.ParseBatch(def)(0), CreateTypeStmt).Table
        End Function

        ' OBJECT_ID: the id of a table, view, procedure or temp table ('tempdb..#x'), or Nothing
        Friend Function ObjectIdOf(text As String) As Long?
            Dim o = Translator.ObjNameOf(text)
            Dim n = o.Name
            If n.StartsWith("#") Then
                If TableOf(n, True) Is Nothing Then Return Nothing
            ElseIf TableOf(n, False) Is Nothing AndAlso ObjectDef(n, "P") Is Nothing Then
                Return Nothing
            End If
            Return TsqlFunction.ObjectId(n)
        End Function

        Private Shared ReadOnly SystemDefs As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase) From {
            {"sysobjects", "name nvarchar(128), id int, xtype char(2), type char(2), uid smallint, parent_obj int, crdate datetime"},
            {"sys.objects", "name nvarchar(128), object_id int, type char(2), type_desc nvarchar(60), schema_id int, parent_object_id int, create_date datetime, modify_date datetime, is_ms_shipped bit"},
            {"sys.tables", "name nvarchar(128), object_id int, schema_id int, type char(2), type_desc nvarchar(60), create_date datetime"},
            {"sys.views", "name nvarchar(128), object_id int, schema_id int, type char(2), type_desc nvarchar(60), create_date datetime"},
            {"sys.procedures", "name nvarchar(128), object_id int, schema_id int, type char(2), type_desc nvarchar(60), create_date datetime"},
            {"sys.types", "name nvarchar(128), system_type_id int, user_type_id int, schema_id int, is_user_defined bit, is_table_type bit"},
            {"sys.table_types", "name nvarchar(128), system_type_id int, user_type_id int, schema_id int, is_user_defined bit, is_table_type bit, type_table_object_id int"},
            {"sys.columns", "object_id int, name nvarchar(128), column_id int, max_length smallint, is_nullable bit, is_identity bit"},
            {"syscolumns", "id int, name nvarchar(128), colid smallint, length smallint, isnullable int"},
            {"information_schema.tables", "TABLE_CATALOG nvarchar(128), TABLE_SCHEMA nvarchar(128), TABLE_NAME nvarchar(128), TABLE_TYPE varchar(10)"},
            {"information_schema.columns", "TABLE_CATALOG nvarchar(128), TABLE_SCHEMA nvarchar(128), TABLE_NAME nvarchar(128), COLUMN_NAME nvarchar(128), ORDINAL_POSITION int, COLUMN_DEFAULT nvarchar(4000), IS_NULLABLE varchar(3), DATA_TYPE nvarchar(128), CHARACTER_MAXIMUM_LENGTH int"},
            {"information_schema.routines", "ROUTINE_CATALOG nvarchar(128), ROUTINE_SCHEMA nvarchar(128), ROUTINE_NAME nvarchar(128), ROUTINE_TYPE nvarchar(20)"},
            {"sysprocesses", "spid smallint, dbid smallint, loginame nvarchar(128), hostname nvarchar(128), program_name nvarchar(128), status nvarchar(30), cmd nvarchar(16)"},
            {"sysdatabases", "name nvarchar(128), dbid smallint, crdate datetime, filename nvarchar(260)"},
            {"sys.databases", "name nvarchar(128), database_id int, state tinyint, state_desc nvarchar(60), user_access_desc nvarchar(60)"}}

        Private Shared Function SystemName(o As ObjName) As String
            Dim n = o.Name.ToLowerInvariant()
            Dim schema = If(o.Schema, "").ToLowerInvariant()
            If schema = "sys" OrElse schema = "information_schema" Then
                Dim key = schema & "." & n
                If key = "sys.sysprocesses" Then Return "sysprocesses"
                If key = "sys.sysobjects" Then Return "sysobjects"
                If key = "sys.sysdatabases" Then Return "sysdatabases"
                If SystemDefs.ContainsKey(key) Then Return key
                Return Nothing
            End If
            If n = "sysobjects" OrElse n = "syscolumns" OrElse n = "sysprocesses" OrElse n = "sysdatabases" Then Return n
            Return Nothing
        End Function

        ' fills the temp tables that stand for SQL Server's system views
        Friend Sub RefreshSystemTables(names As IEnumerable(Of String))
            For Each n In names
                If Not systemCreated.Contains(n) Then
                    Exec("CREATE TEMP TABLE IF NOT EXISTS " & Translator.QuoteName(n) & " (" & SystemDefs(n).Replace("nvarchar", "nvarchar").Replace(")", ") COLLATE TSQL").Replace("char(2)", "char(2) COLLATE TSQL") & ")")
                    systemCreated.Add(n)
                End If
                Dim t = "temp." & Translator.QuoteName(n)
                Exec("DELETE FROM " & t)
                Const objs = "SELECT name, CASE type WHEN 'table' THEN 'U' ELSE 'V' END AS t FROM main.sqlite_master WHERE type IN ('table','view') AND name NOT LIKE '\_\_tsql%' ESCAPE '\' AND name NOT LIKE 'sqlite%' UNION ALL SELECT name, type FROM main.__tsql_objects WHERE type = 'P'"
                Const now = "'1900-01-01 00:00:00.000'"
                Select Case n.ToLowerInvariant()
                    Case "sysobjects"
                        Exec("INSERT INTO " & t & " SELECT name, tsql('objid',name), t, t, 1, 0, " & now & " FROM (" & objs & ")")
                    Case "sys.objects"
                        Exec("INSERT INTO " & t & " SELECT name, tsql('objid',name), t, CASE t WHEN 'U' THEN 'USER_TABLE' WHEN 'V' THEN 'VIEW' ELSE 'SQL_STORED_PROCEDURE' END, 1, 0, " & now & ", " & now & ", 0 FROM (" & objs & ")")
                    Case "sys.tables", "sys.views", "sys.procedures"
                        Dim want = If(n.EndsWith("tables"), "U", If(n.EndsWith("views"), "V", "P"))
                        Exec("INSERT INTO " & t & " SELECT name, tsql('objid',name), 1, t, '', " & now & " FROM (" & objs & ") WHERE t = '" & want & "'")
                    Case "sys.types", "sys.table_types"
                        Exec("INSERT INTO " & t & " SELECT name, 243, tsql('objid',name), 1, 1, 1" & If(n.EndsWith("table_types"), ", tsql('objid',name)", "") & " FROM main.__tsql_objects WHERE type = 'TT'")
                    Case "sys.columns", "syscolumns", "information_schema.columns"
                        For Each tb In Query("SELECT name FROM main.sqlite_master WHERE type IN ('table','view') AND name NOT LIKE '\_\_tsql%' ESCAPE '\' AND name NOT LIKE 'sqlite%'")
                            Dim ti = TableOf(CStr(tb(0)), False)
                            For i = 0 To ti.Columns.Count - 1
                                Dim c = ti.Columns(i)
                                Dim p As New Dictionary(Of String, Object) From {{"@t", ti.Name}, {"@c", c.Name}, {"@i", i + 1}, {"@l", c.Type.Length}, {"@n", If(c.NotNull, 0, 1)}, {"@d", c.Type.Name}, {"@id", If(c.IsIdentity, 1, 0)}}
                                Select Case n.ToLowerInvariant()
                                    Case "sys.columns" : Exec("INSERT INTO " & t & " VALUES (tsql('objid',@t), @c, @i, @l, @n, @id)", p)
                                    Case "syscolumns" : Exec("INSERT INTO " & t & " VALUES (tsql('objid',@t), @c, @i, @l, @n)", p)
                                    Case Else : Exec("INSERT INTO " & t & " VALUES (" & Translator.Lit(dbName) & ", 'dbo', @t, @c, @i, NULL, CASE @n WHEN 1 THEN 'YES' ELSE 'NO' END, @d, CASE WHEN @l = 0 THEN NULL ELSE @l END)", p)
                                End Select
                            Next
                        Next
                    Case "information_schema.tables"
                        Exec("INSERT INTO " & t & " SELECT " & Translator.Lit(dbName) & ", 'dbo', name, CASE t WHEN 'U' THEN 'BASE TABLE' ELSE 'VIEW' END FROM (" & objs & ") WHERE t <> 'P'")
                    Case "information_schema.routines"
                        Exec("INSERT INTO " & t & " SELECT " & Translator.Lit(dbName) & ", 'dbo', name, 'PROCEDURE' FROM main.__tsql_objects WHERE type = 'P'")
                    Case "sysprocesses"
                        For Each s In Srv.SessionList()
                            Exec("INSERT INTO " & t & " VALUES (@s, @d, 'sa', '', '', 'sleeping', 'AWAITING COMMAND')", New Dictionary(Of String, Object) From {{"@s", s.Spid}, {"@d", Srv.DatabaseId(s.Database)}})
                        Next
                    Case "sysdatabases", "sys.databases"
                        For Each d In Srv.DatabaseNames()
                            Dim p As New Dictionary(Of String, Object) From {{"@n", d}, {"@i", Srv.DatabaseId(d)}}
                            If n.ToLowerInvariant() = "sysdatabases" Then
                                Exec("INSERT INTO " & t & " VALUES (@n, @i, " & now & ", @n)", p)
                            Else
                                Exec("INSERT INTO " & t & " VALUES (@n, @i, 0, 'ONLINE', 'MULTI_USER')", p)
                            End If
                        Next
                End Select
            Next
        End Sub

        Friend Function ResolveSource(name As ObjName, tr As Translator) As SourceResolution
            Dim n = name.Name
            If n.StartsWith("@") Then
                Dim v = FindVar(n)
                If v Is Nothing OrElse v.TableName Is Nothing Then Throw New TsqlError(1087, "Must declare the table variable """ & n & """.")
                Dim tv = TableOf(v.TableName, True)
                Return New SourceResolution With {.Sql = tv.SqlName, .Alias_ = n, .Columns = tv.Columns, .TableName = tv.Name}
            End If
            Dim sys = SystemName(name)
            If sys IsNot Nothing Then
                tr.SystemTables.Add(sys)
                If Not systemCreated.Contains(sys) Then RefreshSystemTables({sys})
                Dim st = TableOf(sys, True)
                Return New SourceResolution With {.Sql = st.SqlName, .Alias_ = n, .Columns = st.Columns}
            End If
            Dim ti = FindTable(name)
            If ti Is Nothing Then Throw New TsqlError(208, "Invalid object name '" & name.ToString().TrimStart("."c) & "'.")
            Return New SourceResolution With {.Sql = ti.SqlName, .Alias_ = n, .Columns = ti.Columns, .TableName = If(ti.IsView, Nothing, ti.Name)}
        End Function

        ' the table an INSERT/UPDATE/DELETE writes to
        Private Function TargetTable(name As ObjName) As TableInfo
            Dim n = name.Name
            If n.StartsWith("@") Then
                Dim v = FindVar(n)
                If v Is Nothing OrElse v.TableName Is Nothing Then Throw New TsqlError(1087, "Must declare the table variable """ & n & """.")
                Return TableOf(v.TableName, True)
            End If
            Dim ti = FindTable(name)
            If ti Is Nothing Then Throw New TsqlError(208, "Invalid object name '" & name.ToString().TrimStart("."c) & "'.")
            If ti.IsView Then Throw New TsqlError(4405, "View or function '" & ti.Name & "' is not updatable because the modification affects multiple base tables.")
            Return ti
        End Function

        ' ================= variables =================
        Private ReadOnly Property Top As Frame
            Get
                Return frames(frames.Count - 1)
            End Get
        End Property

        Friend Function FindVar(name As String) As Variable
            Dim v As Variable = Nothing
            If frames.Count > 0 AndAlso Top.Vars.TryGetValue(name, v) Then Return v
            Return Nothing
        End Function

        Friend Function GetVar(name As String) As Variable
            Dim v = FindVar(name)
            If v Is Nothing Then Throw New TsqlError(137, "Must declare the scalar variable """ & name & """.")
            Return v
        End Function

        Private Sub Assign(name As String, value As Object, srcType As TType)
            Dim v = GetVar(name)
            v.Value = Conv.ToType(value, v.Type, srcType)
        End Sub

        Friend Function GlobalVar(name As String) As Tuple(Of Object, TType)
            Select Case name.ToLowerInvariant()
                Case "@@error" : Return Tuple.Create(Of Object, TType)(CLng(lastError), TType.Int)
                Case "@@rowcount" : Return Tuple.Create(Of Object, TType)(CLng(lastRowCount), TType.Int)
                Case "@@trancount" : Return Tuple.Create(Of Object, TType)(CLng(tranCount), TType.Int)
                Case "@@spid" : Return Tuple.Create(Of Object, TType)(CLng(Spid), New TType With {.Name = "smallint"})
                Case "@@identity" : Return Tuple.Create(Of Object, TType)(LastIdentity, TType.Dec(38, 0))
                Case "@@version" : Return Tuple.Create(Of Object, TType)(CObj("Microsoft SQL Server 2014 - 12.0.2000.8 (X64) (SQLite stand-in)"), TType.Str(300))
                Case "@@servername" : Return Tuple.Create(Of Object, TType)(CObj(Environment.MachineName), TType.SysName)
                Case "@@language" : Return Tuple.Create(Of Object, TType)(CObj("us_english"), TType.SysName)
                Case "@@datefirst" : Return Tuple.Create(Of Object, TType)(7L, New TType With {.Name = "tinyint"})
                Case "@@nestlevel" : Return Tuple.Create(Of Object, TType)(CLng(nestLevel), TType.Int)
                Case "@@max_connections" : Return Tuple.Create(Of Object, TType)(32767L, TType.Int)
                Case "@@procid" : Return Tuple.Create(Of Object, TType)(0L, TType.Int)
            End Select
            Throw New TsqlError(137, "Must declare the scalar variable """ & name & """.")
        End Function

        ' ================= public API =================
        Public Function ExecuteBatch(sql As String, parameters As IList(Of Parameter)) As BatchResult
            Return RunTop(Function(res)
                              Dim stmts = Parser.ParseBatch(sql)
                              Dim f = Top
                              If parameters IsNot Nothing Then
                                  For Each p In parameters
                                      DeclareParam(f, p.Name, ClientType(p), p.Value)
                                  Next
                              End If
                              RunList(stmts)
                              If parameters IsNot Nothing Then
                                  For Each p In parameters
                                      If p.IsOutput Then
                                          Dim v = FindVar(p.Name)
                                          If v IsNot Nothing Then res.OutputValues(p.Name) = Conv.ToClr(v.Value, v.Type)
                                      End If
                                  Next
                              End If
                          End Function)
        End Function

        Public Function ExecuteProcedure(name As String, parameters As IList(Of Parameter)) As BatchResult
            Return RunTop(Function(res)
                              Dim o = Translator.ObjNameOf(name)
                              If String.Equals(o.Name, "sp_executesql", StringComparison.OrdinalIgnoreCase) AndAlso parameters IsNot Nothing AndAlso parameters.Count > 0 Then
                                  Dim f = Top
                                  For Each p In parameters.Skip(2)
                                      DeclareParam(f, p.Name, ClientType(p), p.Value)
                                  Next
                                  RunList(Parser.ParseBatch(CStr(parameters(0).Value)))
                                  For Each p In parameters.Skip(2)
                                      If p.IsOutput Then
                                          Dim v = FindVar(p.Name)
                                          res.OutputValues(p.Name) = Conv.ToClr(v.Value, v.Type)
                                      End If
                                  Next
                                  Return Nothing
                              End If
                              Dim args As New List(Of Tuple(Of String, Object, TType, Boolean))
                              If parameters IsNot Nothing Then
                                  For Each p In parameters
                                      args.Add(Tuple.Create(If(String.IsNullOrEmpty(p.Name), Nothing, p.Name), p.Value, ClientType(p), p.IsOutput))
                                  Next
                              End If
                              Dim outs As New Dictionary(Of String, Tuple(Of Object, TType))(StringComparer.OrdinalIgnoreCase)
                              Dim rv = CallProc(o, args, outs, True)
                              res.ReturnValue = rv
                              For Each kv In outs
                                  res.OutputValues(kv.Key) = Conv.ToClr(kv.Value.Item1, kv.Value.Item2)
                              Next
                              Return Nothing
                          End Function)
        End Function

        Private Function ClientType(p As Parameter) As TType
            If TypeOf p.Value Is DataTable Then Return New TType With {.Name = "table:" & Translator.ObjNameOf(If(p.TypeName, "")).Name}
            If String.IsNullOrEmpty(p.TypeName) Then Return If(Conv.IsNull(p.Value), TType.NVarChar, Conv.TypeOfClr(p.Value))
            Dim t = TType.Parse(p.TypeName)
            If t.IsString AndAlso (p.TypeName.IndexOf("("c) < 0) Then t.Length = If(t.Name.StartsWith("n"), 4000, 8000)
            If t.Rank = 0 Then Return Conv.TypeOfClr(p.Value)
            Return t
        End Function

        ' declares a variable holding a client value (a DataTable becomes a table variable)
        Private Sub DeclareParam(f As Frame, name As String, t As TType, value As Object)
            Dim v As New Variable With {.Name = name, .Type = t}
            If t.Name.StartsWith("table:") Then
                Dim def = TableTypeDef(t.Name.Substring(6))
                If def Is Nothing Then Throw New TsqlError(2715, "Column, parameter, or variable " & name & ": Cannot find data type " & t.Name.Substring(6) & ".")
                v.TableName = CreateTableVar(def, f)
                Dim dt = TryCast(value, DataTable)
                If dt IsNot Nothing Then
                    Dim cols = dt.Columns.Cast(Of DataColumn)().Select(Function(c) c.ColumnName).ToList()
                    ' a DataTable's columns go to the type's columns by position, as SqlClient sends them
                    Dim ti = TableOf(v.TableName, True)
                    Dim names = ti.Columns.Take(cols.Count).Select(Function(c) c.Name).ToList()
                    InsertRows(ti, names, dt.Rows.Cast(Of DataRow)().Select(Function(r) r.ItemArray).ToList(), True)
                End If
            Else
                v.Value = Conv.FromClr(value, t)
            End If
            f.Vars(name) = v
        End Sub

        Public Sub BeginTransaction()
            Guarded(Sub() BeginTran())
        End Sub

        Public Sub CommitTransaction()
            Guarded(Sub() CommitTran())
        End Sub

        Public Sub RollbackTransaction(savepoint As String)
            Guarded(Sub() RollbackTran(savepoint))
        End Sub

        Public Sub SaveTransaction(savepoint As String)
            Guarded(Sub() SaveTran(savepoint))
        End Sub

        ' SqlClient sends identity columns (flagged in the table's metadata) with KeepIdentity only: their values are kept
        Public Function BulkInsert(table As String, columns As IList(Of String), rows As IList(Of Object())) As Integer
            Dim n = 0
            Guarded(Sub()
                        Dim ti = TargetTable(Translator.ObjNameOf(table))
                        Dim names = columns.Select(Function(c) c.Trim().TrimStart("["c).TrimEnd("]"c)).ToList()
                        n = InsertRows(ti, names, rows, True)
                    End Sub)
            Return n
        End Function

        Private Sub Guarded(a As Action)
            SyncLock Me
                Conv.DateFormatSetting = dateFormat
                Try
                    CheckGeneration()
                    a()
                Catch ex As TsqlError
                    Throw New EngineException(ex.Number, ex.Message)
                End Try
            End SyncLock
        End Sub

        ' inserts client values (CLR) into a table, statement by statement in one savepoint
        Private Function InsertRows(ti As TableInfo, names As List(Of String), rows As IEnumerable(Of Object()), keepIdentity As Boolean) As Integer
            Dim cols As New List(Of ColInfo)
            Dim idx As New List(Of Integer)
            For i = 0 To names.Count - 1
                Dim nm = names(i)
                Dim c = ti.Columns.FirstOrDefault(Function(x) String.Equals(x.Name, nm, StringComparison.OrdinalIgnoreCase))
                If c Is Nothing Then Throw New TsqlError(207, "Invalid column name '" & nm & "'.")
                If c.IsIdentity AndAlso Not keepIdentity Then Continue For
                cols.Add(c) : idx.Add(i)
            Next
            Dim sql = "INSERT INTO " & ti.SqlName & " (" & String.Join(",", cols.Select(Function(c) Translator.QuoteName(c.Name))) & ") VALUES (" & String.Join(",", Enumerable.Range(0, cols.Count).Select(Function(k) "@v" & k)) & ")"
            If cols.Count = 0 Then sql = "INSERT INTO " & ti.SqlName & " DEFAULT VALUES"
            Dim n = 0
            InSavepoint(Sub()
                            Using cmd = conn.CreateCommand()
                                cmd.CommandText = sql
                                Dim ps As New List(Of SqliteParameter)
                                For k = 0 To cols.Count - 1
                                    Dim p As New SqliteParameter("@v" & k)
                                    cmd.Parameters.Add(p) : ps.Add(p)
                                Next
                                For Each r In rows
                                    For k = 0 To cols.Count - 1
                                        ps(k).Value = Conv.FromClr(If(idx(k) < r.Length, r(idx(k)), DBNull.Value), cols(k).Type)
                                    Next
                                    TsqlFunction.Pending = Nothing
                                    Try
                                        n += cmd.ExecuteNonQuery()
                                    Catch ex As SqliteException
                                        Throw MapError(ex)
                                    End Try
                                    CheckPending()
                                Next
                            End Using
                        End Sub)
            Return n
        End Function

        ' runs a statement inside a savepoint, so that a failing statement leaves nothing behind
        Private Sub InSavepoint(a As Action)
            Exec("SAVEPOINT __stmt")
            Try
                a()
            Catch
                Exec("ROLLBACK TO __stmt")
                Exec("RELEASE __stmt")
                Throw
            End Try
            Exec("RELEASE __stmt")
        End Sub

        Private Function RunTop(body As Func(Of BatchResult, Object)) As BatchResult
            Dim res As New BatchResult
            SyncLock Me
                Dim prevDb = dbName
                batch = res
                results = res.Items
                Conv.DateFormatSetting = dateFormat
                frames = New List(Of Frame) From {New Frame With {.IsTop = True}}
                Try
                    CheckGeneration()
                    body(res)
                Catch ex As TsqlError
                    AddError(ex)
                Catch ex As ReturnSignal
                Catch ex As Exception
                    AddError(New TsqlError(50002, "Internal error: " & ex.Message))
                End Try
                ' variables end with the batch; table variables too
                Try
                    DropFrameTables(frames(0))
                Catch
                End Try
                frames.Clear()
                If Not String.Equals(prevDb, dbName, StringComparison.Ordinal) Then res.DatabaseChanged = dbName
            End SyncLock
            Return res
        End Function

        Private Class ReturnSignal : Inherits Exception
        End Class

        Private Sub AddError(ex As TsqlError)
            lastError = ex.Number
            results.Add(New ErrorItem With {.Number = ex.Number, .Severity = ex.Severity, .State = ex.State, .Message = ex.Message,
                                            .Procedure = If(ex.Procedure, ""), .LineNumber = Math.Max(1, ex.LineNumber)})
        End Sub

        ' ================= interpreter =================
        Private Function RunList(stmts As List(Of Stmt)) As Flow
            For Each s In stmts
                Dim f = RunOne(s)
                If f <> Flow.Normal Then Return f
            Next
            Return Flow.Normal
        End Function

        Private Function RunOne(s As Stmt) As Flow
            Try
                Return RunStmt(s)
            Catch ex As TsqlError
                If ex.LineNumber = 0 Then ex.LineNumber = s.Line
                If ex.Procedure Is Nothing AndAlso Top.ProcName IsNot Nothing Then ex.Procedure = Top.ProcName
                If ex.AbortsBatch Then Throw
                AddError(ex)
                Return Flow.Normal
            End Try
        End Function

        Private Function RunStmt(s As Stmt) As Flow
            Select Case True
                Case TypeOf s Is SelectStmt : ExecSelect(DirectCast(s, SelectStmt)) : lastError = 0
                Case TypeOf s Is InsertStmt : ExecInsert(DirectCast(s, InsertStmt)) : lastError = 0
                Case TypeOf s Is UpdateStmt : ExecUpdate(DirectCast(s, UpdateStmt)) : lastError = 0
                Case TypeOf s Is DeleteStmt : ExecDelete(DirectCast(s, DeleteStmt)) : lastError = 0
                Case TypeOf s Is BlockStmt
                    Return RunList(DirectCast(s, BlockStmt).Body)
                Case TypeOf s Is IfStmt
                    Dim st = DirectCast(s, IfStmt)
                    Dim c = Condition(st.Cond)
                    lastError = 0
                    If c Then Return RunOne(st.ThenStmt)
                    If st.ElseStmt IsNot Nothing Then Return RunOne(st.ElseStmt)
                Case TypeOf s Is WhileStmt
                    Dim st = DirectCast(s, WhileStmt)
                    While Condition(st.Cond)
                        Dim f = RunOne(st.Body)
                        If f = Flow.Break_ Then Exit While
                        If f = Flow.Return_ Then Return f
                    End While
                Case TypeOf s Is SimpleStmt
                    Select Case DirectCast(s, SimpleStmt).Kind
                        Case "BREAK" : Return Flow.Break_
                        Case "CONTINUE" : Return Flow.Continue_
                    End Select
                    lastError = 0
                Case TypeOf s Is DeclareStmt
                    For Each dv In DirectCast(s, DeclareStmt).Vars
                        Dim v As New Variable With {.Name = dv.Name, .Type = dv.Type}
                        If dv.Table IsNot Nothing Then
                            v.TableName = CreateTableVar(dv.Table, Top)
                        ElseIf dv.Type.Name.StartsWith("table:") Then
                            Dim def = TableTypeDef(dv.Type.Name.Substring(6))
                            If def Is Nothing Then Throw New TsqlError(2715, "Column, parameter, or variable " & dv.Name & ": Cannot find data type " & dv.Type.Name.Substring(6) & ".")
                            v.TableName = CreateTableVar(def, Top)
                        End If
                        Top.Vars(dv.Name) = v
                        If dv.Init IsNot Nothing Then
                            Dim r = Eval(dv.Init)
                            Assign(dv.Name, r.Item1, r.Item2)
                        End If
                    Next
                Case TypeOf s Is SetVarStmt
                    Dim st = DirectCast(s, SetVarStmt)
                    Dim e = st.Value
                    If st.Op <> "=" Then e = New BinaryExpr With {.Op = st.Op.Substring(0, 1), .Left = New VarExpr With {.Name = st.Name}, .Right = st.Value}
                    Dim r = Eval(e)
                    Assign(st.Name, r.Item1, r.Item2)
                    lastRowCount = 1
                    lastError = 0
                Case TypeOf s Is SetOptionStmt : ExecSetOption(DirectCast(s, SetOptionStmt)) : lastError = 0
                Case TypeOf s Is ReturnStmt
                    Dim st = DirectCast(s, ReturnStmt)
                    If st.Value IsNot Nothing Then
                        Dim r = Eval(st.Value)
                        Top.ReturnValue = CInt(Conv.ToType(r.Item1, TType.Int, r.Item2))
                    End If
                    If Top.IsTop AndAlso Top.ProcName Is Nothing Then Throw New ReturnSignal
                    Return Flow.Return_
                Case TypeOf s Is PrintStmt
                    Dim r = Eval(DirectCast(s, PrintStmt).Value)
                    Dim text = If(Conv.IsNull(r.Item1), "", CStr(Conv.ToType(r.Item1, TType.Str(8000), r.Item2)))
                    results.Add(New ErrorItem With {.Number = 0, .Severity = 0, .State = 1, .Message = text, .Procedure = If(Top.ProcName, ""), .LineNumber = s.Line})
                    lastError = 0
                Case TypeOf s Is RaiserrorStmt : ExecRaiserror(DirectCast(s, RaiserrorStmt))
                Case TypeOf s Is ExecStmt : ExecExec(DirectCast(s, ExecStmt)) : lastError = 0
                Case TypeOf s Is TranStmt
                    Dim st = DirectCast(s, TranStmt)
                    Select Case st.Kind
                        Case "BEGIN" : BeginTran()
                        Case "COMMIT" : CommitTran()
                        Case "ROLLBACK" : RollbackTran(st.Name)
                        Case "SAVE" : SaveTran(st.Name)
                    End Select
                    lastError = 0
                Case TypeOf s Is CreateTableStmt : ExecCreateTable(DirectCast(s, CreateTableStmt)) : lastError = 0
                Case TypeOf s Is AlterTableStmt : ExecAlterTable(DirectCast(s, AlterTableStmt)) : lastError = 0
                Case TypeOf s Is CreateIndexStmt
                    Dim ci = DirectCast(s, CreateIndexStmt)
                    Dim ti = TargetTable(ci.Table)
                    Exec("CREATE " & If(ci.Unique, "UNIQUE ", "") & "INDEX " & If(ti.IsTemp, "temp.", "") & Translator.QuoteName(ti.Name & "__" & ci.Name) & " ON " & Translator.QuoteName(ti.Name) & " (" & String.Join(",", ci.Columns.Select(AddressOf Translator.QuoteName)) & ")")
                    lastError = 0
                Case TypeOf s Is CreateViewStmt : ExecCreateView(DirectCast(s, CreateViewStmt)) : lastError = 0
                Case TypeOf s Is CreateProcStmt : ExecCreateProc(DirectCast(s, CreateProcStmt)) : lastError = 0
                Case TypeOf s Is CreateTypeStmt
                    Dim ct = DirectCast(s, CreateTypeStmt)
                    If ObjectDef(ct.Name.Name, "TT") IsNot Nothing Then Throw New TsqlError(219, "The type '" & ct.Name.Name & "' already exists, or you do not have permission to create it.", False)
                    Exec("INSERT INTO main.__tsql_objects VALUES (@n, 'TT', @d)", New Dictionary(Of String, Object) From {{"@n", ct.Name.Name}, {"@d", ct.Text}})
                    SchemaChanged(False)
                    lastError = 0
                Case TypeOf s Is DropStmt : ExecDrop(DirectCast(s, DropStmt)) : lastError = 0
                Case TypeOf s Is TruncateStmt
                    Dim ti = TargetTable(DirectCast(s, TruncateStmt).Name)
                    Exec("DELETE FROM " & ti.SqlName)
                    Exec("UPDATE " & If(ti.IsTemp, "temp.__tsql_tmpidentity", "main.__tsql_identity") & " SET cur = NULL WHERE tbl = @n", New Dictionary(Of String, Object) From {{"@n", ti.Name}})
                    lastError = 0
                Case TypeOf s Is UseStmt
                    Dim db = DirectCast(s, UseStmt).Database
                    If Not Srv.DatabaseExists(db) Then Throw New TsqlError(911, "Database '" & db & "' does not exist. Make sure that the name is entered correctly.")
                    If tranCount > 0 Then Exec("ROLLBACK")
                    Open(db)
                    lastError = 0
                Case TypeOf s Is DatabaseStmt : ExecDatabase(DirectCast(s, DatabaseStmt)) : lastError = 0
                Case TypeOf s Is KillStmt
                    Dim r = Eval(DirectCast(s, KillStmt).Spid)
                    Dim target = CInt(Conv.ToType(r.Item1, TType.Int, r.Item2))
                    If target = Spid Then Throw New TsqlError(6104, "Cannot use KILL to kill your own process.", False)
                    If Not Srv.SessionList().Any(Function(x) x.Spid = target) Then Throw New TsqlError(6106, "Process ID " & target & " is not an active process ID.", False)
                    lastError = 0
                Case Else
                    Throw New TsqlError(102, "Unsupported statement.")
            End Select
            Return Flow.Normal
        End Function

        ' evaluates an expression outside any query
        Private Function Eval(e As Expr) As Tuple(Of Object, TType)
            If TypeOf e Is LiteralExpr Then
                Dim l = DirectCast(e, LiteralExpr)
                Dim v As Object = l.Value
                If TypeOf v Is Decimal Then
                    Dim d = CDec(v)
                    v = If(d = Math.Truncate(d) AndAlso Math.Abs(d) < 9.0E+18D, CObj(CLng(d)), CObj(CDbl(d)))
                End If
                Return Tuple.Create(If(v, DBNull.Value), l.Type)
            End If
            If TypeOf e Is VarExpr AndAlso Not DirectCast(e, VarExpr).Name.StartsWith("@@") Then
                Dim v = GetVar(DirectCast(e, VarExpr).Name)
                Return Tuple.Create(v.Value, v.Type)
            End If
            Dim tr As New Translator(Me)
            Dim te = tr.Expr(e, Nothing)
            If tr.SystemTables.Count > 0 Then RefreshSystemTables(tr.SystemTables)
            Dim rows = Query("SELECT +(" & te.Sql & ")", tr.Params)
            Return Tuple.Create(rows(0)(0), te.Type)
        End Function

        Private Function Condition(e As Expr) As Boolean
            Dim tr As New Translator(Me)
            Dim te = tr.Expr(e, Nothing)
            If tr.SystemTables.Count > 0 Then RefreshSystemTables(tr.SystemTables)
            Dim rows = Query("SELECT CASE WHEN " & te.Sql & " THEN 1 ELSE 0 END", tr.Params)
            Return Conv.IsTrue(rows(0)(0))
        End Function

        Private Sub AddRowCount(n As Integer)
            lastRowCount = n
            If Not noCount Then results.Add(New RowCount With {.Count = n})
        End Sub

        ' ---------- SELECT ----------
        Private Sub ExecSelect(s As SelectStmt)
            If s.First.Into IsNot Nothing Then
                ExecSelectInto(s)
                Return
            End If
            If s.First.Items.Any(Function(i) i.AssignVar IsNot Nothing) Then
                ExecSelectAssign(s)
                Return
            End If
            Dim tr As New Translator(Me)
            Dim qo = tr.Query(s, Nothing, True)
            If tr.SystemTables.Count > 0 Then RefreshSystemTables(tr.SystemTables)
            Dim rows = Query(qo.Sql, tr.Params)
            Dim rs = MakeResultSet(qo.Columns, rows)
            lastRowCount = rows.Count
            If fmtOnly Then rs.Rows.Clear()
            results.Add(rs)
        End Sub

        Private Function MakeResultSet(cols As List(Of ColInfo), rows As List(Of Object())) As ResultSet
            Dim rs As New ResultSet
            For i = 0 To cols.Count - 1
                Dim t = cols(i).Type
                If t.IsUnknown Then t = GuessType(rows, i)
                If t.Name = "sysname" Then t = TType.Str(128)
                ' converts the column; a value the inferred type cannot hold widens the column
                Dim vals(rows.Count - 1) As Object
                Try
                    For r = 0 To rows.Count - 1
                        vals(r) = Conv.ToClr(rows(r)(i), t)
                    Next
                Catch ex As Exception
                    t = If(t.IsInteger, GuessType(rows, i), TType.Str(-1))
                    For r = 0 To rows.Count - 1
                        Try
                            vals(r) = Conv.ToClr(rows(r)(i), t)
                        Catch
                            t = TType.Str(-1)
                            r = -1
                        End Try
                    Next
                End Try
                For r = 0 To rows.Count - 1
                    rows(r)(i) = vals(r)
                Next
                rs.Columns.Add(ToColumnInfo(cols(i).Name, t, rows, i, cols(i).NotNull))
                rs.Columns(i).IsIdentity = cols(i).IsIdentity
            Next
            rs.Rows = rows
            Return rs
        End Function

        Private Shared Function GuessType(rows As List(Of Object()), i As Integer) As TType
            Dim t As TType = Nothing
            For Each r In rows
                Dim v = r(i)
                If Conv.IsNull(v) Then Continue For
                Dim vt As TType
                If TypeOf v Is Long Then
                    vt = If(CLng(v) > Integer.MaxValue OrElse CLng(v) < Integer.MinValue, TType.BigInt, TType.Int)
                ElseIf TypeOf v Is Double Then
                    vt = TType.Float
                ElseIf TypeOf v Is Byte() Then
                    vt = New TType With {.Name = "varbinary", .Length = -1}
                Else
                    vt = TType.NVarChar
                End If
                If t Is Nothing Then
                    t = vt
                ElseIf t.Name <> vt.Name Then
                    If t.IsString OrElse vt.IsString Then Return TType.NVarChar
                    t = TType.Higher(t, vt)
                End If
            Next
            Return If(t, TType.Int)
        End Function

        Private Shared Function ToColumnInfo(name As String, t As TType, rows As List(Of Object()), i As Integer, notNull As Boolean) As ColumnInfo
            Dim ci As New ColumnInfo With {.Name = name, .Nullable = Not notNull OrElse True}
            Dim typeName = t.Name
            Select Case typeName
                Case "datetime2", "time" : typeName = "datetime"
                Case "sql_variant", "" : typeName = "nvarchar"
            End Select
            ci.TypeName = typeName
            If t.IsString OrElse t.IsBinary Then
                Dim len = t.Length
                If typeName = "ntext" OrElse typeName = "text" OrElse typeName = "image" OrElse typeName = "xml" Then len = -1
                If len = 0 Then len = If(t.IsBinary, 8000, 4000)
                If len > 0 Then
                    Dim maxActual = 0
                    For Each r In rows
                        Dim v = r(i)
                        If TypeOf v Is String Then maxActual = Math.Max(maxActual, CStr(v).Length)
                        If TypeOf v Is Byte() Then maxActual = Math.Max(maxActual, DirectCast(v, Byte()).Length)
                    Next
                    Dim limit = If(t.IsBinary OrElse typeName = "varchar" OrElse typeName = "char", 8000, 4000)
                    If maxActual > len Then len = If(maxActual > limit, -1, limit)
                    If len > limit Then len = -1
                End If
                ci.MaxLength = len
            ElseIf t.IsExact Then
                ci.Precision = CByte(Math.Max(1, Math.Min(38, If(t.Precision = 0, 18, t.Precision))))
                ci.Scale = CByte(Math.Min(ci.Precision, t.Scale))
                If typeName = "money" OrElse typeName = "smallmoney" Then ci.TypeName = "decimal"
            End If
            Return ci
        End Function

        ' SELECT @a = x, @b = y ...: values of the last row
        Private Sub ExecSelectAssign(s As SelectStmt)
            Dim core = s.First
            If core.Items.Any(Function(i) i.AssignVar Is Nothing) Then
                Throw New TsqlError(141, "A SELECT statement that assigns a value to a variable must not be combined with data-retrieval operations.")
            End If
            Dim targets = core.Items.Select(Function(i) i.AssignVar).ToList()
            ' an assignment that reads its own target (@s = @s + col) runs row by row
            Dim selfRef = core.From.Count > 0 AndAlso core.GroupBy.Count = 0 AndAlso core.Items.Any(Function(i) ReadsVar(i.Expr, targets))
            Dim tr As New Translator(Me)
            If Not selfRef Then
                Dim qo = tr.Query(s, Nothing, True)
                If tr.SystemTables.Count > 0 Then RefreshSystemTables(tr.SystemTables)
                Dim rows = Query(qo.Sql, tr.Params)
                lastRowCount = rows.Count
                If rows.Count = 0 Then Return
                Dim last = rows(rows.Count - 1)
                For k = 0 To targets.Count - 1
                    Assign(targets(k), last(k), qo.Columns(k).Type)
                Next
                Return
            End If
            ' row by row: fetch every source column, then evaluate the assignments for each row
            Dim star As New SelectStmt
            Dim sc As New SelectCore With {.From = core.From, .Where = core.Where, .Top = core.Top}
            sc.Items.Add(New SelectItem With {.IsStar = True, .StarQualifier = ""})
            star.Cores.Add(sc)
            star.OrderBy = s.OrderBy
            Dim qs = tr.Query(star, Nothing, True)
            If tr.SystemTables.Count > 0 Then RefreshSystemTables(tr.SystemTables)
            Dim data = Query(qs.Sql, tr.Params)
            lastRowCount = data.Count
            For Each row In data
                Dim rowScope As New Scope(Nothing)
                Dim k = 0
                For Each src In qs.Scope.Sources
                    Dim si As New SourceInfo With {.Alias_ = src.Alias_, .Columns = src.Columns, .IsRowScope = True}
                    si.RowValues = row.Skip(k).Take(src.Columns.Count).ToArray()
                    k += src.Columns.Count
                    rowScope.Sources.Add(si)
                Next
                For Each it In core.Items
                    Dim t2 As New Translator(Me)
                    Dim te = t2.Expr(it.Expr, rowScope)
                    Dim v = Query("SELECT +(" & te.Sql & ")", t2.Params)(0)(0)
                    Assign(it.AssignVar, v, te.Type)
                Next
            Next
        End Sub

        Private Shared Function ReadsVar(e As Expr, names As List(Of String)) As Boolean
            If e Is Nothing Then Return False
            Dim v = TryCast(e, VarExpr)
            If v IsNot Nothing Then Return names.Contains(v.Name, StringComparer.OrdinalIgnoreCase)
            Dim b = TryCast(e, BinaryExpr)
            If b IsNot Nothing Then Return ReadsVar(b.Left, names) OrElse ReadsVar(b.Right, names)
            Dim f = TryCast(e, FuncExpr)
            If f IsNot Nothing Then Return f.Args.Any(Function(a) ReadsVar(a, names))
            Dim c = TryCast(e, CastExpr)
            If c IsNot Nothing Then Return ReadsVar(c.Operand, names)
            Dim u = TryCast(e, UnaryExpr)
            If u IsNot Nothing Then Return ReadsVar(u.Operand, names)
            Dim ce = TryCast(e, CaseExpr)
            If ce IsNot Nothing Then Return ce.Thens.Any(Function(x) ReadsVar(x, names)) OrElse ReadsVar(ce.ElseExpr, names)
            Return False
        End Function

        Private Sub ExecSelectInto(s As SelectStmt)
            Dim target = s.First.Into
            Dim tr As New Translator(Me)
            Dim qo = tr.Query(s, Nothing)
            If tr.SystemTables.Count > 0 Then RefreshSystemTables(tr.SystemTables)
            Dim isTemp = target.Name.StartsWith("#")
            Dim specs As New List(Of ColumnDef)
            Dim seen As New HashSet(Of String)(StringComparer.OrdinalIgnoreCase)
            Dim identityDone = False
            For Each c In qo.Columns
                If c.Name = "" Then Throw New TsqlError(1038, "An object or column name is missing or empty. For SELECT INTO statements, verify each column has a name.")
                If Not seen.Add(c.Name) Then Throw New TsqlError(2705, "Column names in each table must be unique. Column name '" & c.Name & "' in table '" & target.Name & "' is specified more than once.")
                Dim t = If(c.Type.IsUnknown, TType.Int, c.Type)
                Dim cd As New ColumnDef With {.Name = c.Name, .Type = t}
                If c.IsIdentity AndAlso Not identityDone Then
                    Dim srcId = qo.Scope.Sources(0)
                    Dim idRow = Query("SELECT seed, incr FROM " & If(srcId.TableName.StartsWith("#") OrElse srcId.TableName.StartsWith("__tv_"), "temp.__tsql_tmpidentity", "main.__tsql_identity") & " WHERE tbl = @n", New Dictionary(Of String, Object) From {{"@n", srcId.TableName}})
                    If idRow.Count > 0 Then
                        cd.IdentitySeed = CLng(idRow(0)(0)) : cd.IdentityIncr = CLng(idRow(0)(1))
                        identityDone = True
                    End If
                End If
                specs.Add(cd)
            Next
            Dim n = 0
            InSavepoint(Sub()
                            CreateTable(target.Name, specs, New List(Of TableConstraint), isTemp)
                            n = Exec("INSERT INTO " & If(isTemp, "temp.", "") & Translator.QuoteName(target.Name) & " (" & String.Join(",", specs.Select(Function(c) Translator.QuoteName(c.Name))) & ") " & qo.Sql, tr.Params)
                        End Sub)
            If isTemp Then Top.TempTables.Add(target.Name)
            AddRowCount(n)
        End Sub

        ' ---------- INSERT / UPDATE / DELETE ----------
        Private Function IdentityInsertOn(ti As TableInfo) As Boolean
            Return String.Equals(identityInsert, ti.Name, StringComparison.OrdinalIgnoreCase)
        End Function

        Private Sub ExecInsert(s As InsertStmt)
            Dim ti = TargetTable(s.Target)
            Dim cols As List(Of ColInfo)
            If s.Columns Is Nothing Then
                cols = ti.Columns.Where(Function(c) Not c.IsIdentity).ToList()
            Else
                cols = New List(Of ColInfo)
                For Each nm In s.Columns
                    Dim c = ti.Columns.FirstOrDefault(Function(x) String.Equals(x.Name, nm, StringComparison.OrdinalIgnoreCase))
                    If c Is Nothing Then Throw New TsqlError(207, "Invalid column name '" & nm & "'.")
                    cols.Add(c)
                Next
                If cols.Any(Function(c) c.IsIdentity) AndAlso Not IdentityInsertOn(ti) Then
                    Throw New TsqlError(544, "Cannot insert explicit value for identity column in table '" & ti.Name & "' when IDENTITY_INSERT is set to OFF.", False)
                End If
            End If
            Dim head = "INSERT INTO " & ti.SqlName & " (" & String.Join(",", cols.Select(Function(c) Translator.QuoteName(c.Name))) & ") "
            Dim n = 0
            If s.DefaultValues Then
                n = Exec("INSERT INTO " & ti.SqlName & " DEFAULT VALUES")
            ElseIf s.Rows IsNot Nothing Then
                Dim tr As New Translator(Me)
                Dim rowSql As New List(Of String)
                For Each row In s.Rows
                    If row.Count <> cols.Count Then
                        Throw New TsqlError(If(row.Count > cols.Count, 110, 109), If(row.Count > cols.Count, "There are fewer columns in the INSERT statement than values specified in the VALUES clause. The number of values in the VALUES clause must match the number of columns specified in the INSERT statement.", "There are more columns in the INSERT statement than values specified in the VALUES clause. The number of values in the VALUES clause must match the number of columns specified in the INSERT statement."))
                    End If
                    Dim vals As New List(Of String)
                    For k = 0 To cols.Count - 1
                        If TypeOf row(k) Is DefaultExpr Then
                            vals.Add(If(cols(k).DefaultSql, "NULL"))
                        Else
                            vals.Add(tr.ConvertTo(tr.Expr(row(k), Nothing), cols(k).Type).Sql)
                        End If
                    Next
                    rowSql.Add("(" & String.Join(",", vals) & ")")
                Next
                If tr.SystemTables.Count > 0 Then RefreshSystemTables(tr.SystemTables)
                InSavepoint(Sub()
                                For i = 0 To rowSql.Count - 1 Step 400
                                    n += Exec(head & "VALUES " & String.Join(",", rowSql.Skip(i).Take(400)), tr.Params)
                                Next
                            End Sub)
            ElseIf s.Query IsNot Nothing Then
                Dim tr As New Translator(Me)
                Dim qo = tr.Query(s.Query, Nothing)
                If qo.Columns.Count <> cols.Count Then
                    Throw New TsqlError(If(qo.Columns.Count > cols.Count, 121, 120), "The select list for the INSERT statement contains " & If(qo.Columns.Count > cols.Count, "more", "fewer") & " items than the insert list. The number of SELECT values must match the number of INSERT columns.")
                End If
                If tr.SystemTables.Count > 0 Then RefreshSystemTables(tr.SystemTables)
                Dim convs As New List(Of String)
                Dim anyConv = False
                For k = 0 To cols.Count - 1
                    Dim src As New TExpr("__i" & k, qo.Columns(k).Type)
                    Dim c = tr.ConvertTo(src, cols(k).Type)
                    If c.Sql <> src.Sql Then anyConv = True
                    convs.Add(c.Sql)
                Next
                Dim sql As String
                If anyConv Then
                    sql = "WITH __src(" & String.Join(",", Enumerable.Range(0, cols.Count).Select(Function(k) "__i" & k)) & ") AS (" & qo.Sql & ") " & head & "SELECT " & String.Join(",", convs) & " FROM __src"
                Else
                    sql = head & qo.Sql
                End If
                InSavepoint(Sub() n = Exec(sql, tr.Params))
            Else
                ' INSERT ... EXEC: the procedure's rows
                Dim captured As New List(Of ResultItem)
                Dim saved = results
                results = captured
                Try
                    ExecExec(s.ExecSource)
                Finally
                    results = saved
                End Try
                For Each it In captured
                    Dim rs = TryCast(it, ResultSet)
                    If rs Is Nothing Then
                        If TypeOf it Is ErrorItem Then results.Add(it)
                        Continue For
                    End If
                    If rs.Columns.Count <> cols.Count Then Throw New TsqlError(213, "Column name or number of supplied values does not match table definition.")
                    n += InsertRows(ti, cols.Select(Function(c) c.Name).ToList(), rs.Rows, True)
                Next
            End If
            If ti.Identity IsNot Nothing AndAlso n > 0 Then
                LastIdentity = Query("SELECT " & Translator.QuoteName(ti.Identity.Name) & " FROM " & ti.SqlName & " WHERE rowid = last_insert_rowid()")(0)(0)
            End If
            AddRowCount(n)
        End Sub

        ' which FROM source an UPDATE/DELETE target names (alias or table), or Nothing
        Private Shared Function TargetSource(target As ObjName, sc As Scope) As SourceInfo
            Dim n = target.Name
            Dim byAlias = sc.Sources.FirstOrDefault(Function(x) String.Equals(x.Alias_, n, StringComparison.OrdinalIgnoreCase))
            If byAlias IsNot Nothing Then Return byAlias
            Dim byTable = sc.Sources.Where(Function(x) x.TableName IsNot Nothing AndAlso String.Equals(x.TableName, n, StringComparison.OrdinalIgnoreCase)).ToList()
            If byTable.Count = 1 Then Return byTable(0)
            Return Nothing
        End Function

        Private Sub ExecUpdate(u As UpdateStmt)
            Dim tr As New Translator(Me)
            Dim sc As New Scope(Nothing)
            Dim ti As TableInfo
            Dim sql As String
            If u.Sets.Any(Function(x) x.Var IsNot Nothing) Then Throw New TsqlError(102, "Variable assignment in UPDATE is not supported by this server.")
            If u.From.Count = 0 Then
                ti = TargetTable(u.Target)
                Dim aliasName = u.Target.Name
                sc.Sources.Add(New SourceInfo With {.Alias_ = aliasName, .Columns = ti.Columns, .TableName = ti.Name})
                Dim sets = SetList(u, ti, tr, sc)
                Dim where = If(u.Where Is Nothing, "", " WHERE " & tr.Expr(u.Where, sc).Sql)
                If u.Top IsNot Nothing Then
                    where = " WHERE rowid IN (SELECT rowid FROM " & ti.SqlName & " AS " & Translator.QuoteName(aliasName) & where & " LIMIT " & tr.Expr(u.Top, Nothing).Sql & ")"
                End If
                sql = "UPDATE " & ti.SqlName & " AS " & Translator.QuoteName(aliasName) & " SET " & String.Join(", ", sets.Select(Function(x) Translator.QuoteName(x.Item1) & " = " & x.Item2)) & where
            Else
                Dim fromSql = String.Join(", ", u.From.Select(Function(f) tr.Source(f, sc)))
                Dim tsrc = TargetSource(u.Target, sc)
                If tsrc Is Nothing Then
                    ' the target joins the FROM list implicitly
                    ti = TargetTable(u.Target)
                    Dim aliasName = u.Target.Name
                    Dim inner As New Scope(Nothing)
                    inner.Sources.Add(New SourceInfo With {.Alias_ = aliasName, .Columns = ti.Columns, .TableName = ti.Name})
                    inner.Sources.AddRange(sc.Sources)
                    sc = inner
                    fromSql = ti.SqlName & " AS " & Translator.QuoteName(aliasName) & ", " & fromSql
                    tsrc = sc.Sources(0)
                End If
                If tsrc.TableName Is Nothing Then Throw New TsqlError(4405, "View or function '" & tsrc.Alias_ & "' is not updatable.")
                ti = TableOf(tsrc.TableName, tsrc.TableName.StartsWith("#") OrElse tsrc.TableName.StartsWith("__tv_"))
                Dim sets = SetList(u, ti, tr, sc)
                Dim inner2 = "SELECT " & Translator.QuoteName(tsrc.Alias_) & ".rowid AS __rid" & String.Concat(sets.Select(Function(x, k) ", " & x.Item2 & " AS __v" & k)) &
                    " FROM " & fromSql & If(u.Where Is Nothing, "", " WHERE " & tr.Expr(u.Where, sc).Sql) &
                    If(u.Top Is Nothing, "", " LIMIT " & tr.Expr(u.Top, Nothing).Sql)
                sql = "UPDATE " & ti.SqlName & " AS __u SET " & String.Join(", ", sets.Select(Function(x, k) Translator.QuoteName(x.Item1) & " = __s.__v" & k)) &
                    " FROM (" & inner2 & ") AS __s WHERE __u.rowid = __s.__rid"
            End If
            If tr.SystemTables.Count > 0 Then RefreshSystemTables(tr.SystemTables)
            Dim n = 0
            InSavepoint(Sub() n = Exec(sql, tr.Params))
            AddRowCount(n)
        End Sub

        Private Function SetList(u As UpdateStmt, ti As TableInfo, tr As Translator, sc As Scope) As List(Of Tuple(Of String, String))
            Dim list As New List(Of Tuple(Of String, String))
            For Each st In u.Sets
                Dim c = ti.Columns.FirstOrDefault(Function(x) String.Equals(x.Name, st.Column, StringComparison.OrdinalIgnoreCase))
                If c Is Nothing Then Throw New TsqlError(207, "Invalid column name '" & st.Column & "'.")
                If c.IsIdentity Then Throw New TsqlError(8102, "Cannot update identity column '" & c.Name & "'.")
                Dim v As String
                If TypeOf st.Value Is DefaultExpr Then
                    v = If(c.DefaultSql, "NULL")
                Else
                    v = tr.ConvertTo(tr.Expr(st.Value, sc), c.Type).Sql
                End If
                list.Add(Tuple.Create(c.Name, v))
            Next
            Return list
        End Function

        Private Sub ExecDelete(d As DeleteStmt)
            Dim tr As New Translator(Me)
            Dim sc As New Scope(Nothing)
            Dim ti As TableInfo
            Dim sql As String
            If d.From.Count = 0 Then
                ti = TargetTable(d.Target)
                Dim aliasName = d.Target.Name
                sc.Sources.Add(New SourceInfo With {.Alias_ = aliasName, .Columns = ti.Columns, .TableName = ti.Name})
                Dim where = If(d.Where Is Nothing, "", " WHERE " & tr.Expr(d.Where, sc).Sql)
                If d.Top IsNot Nothing Then
                    where = " WHERE rowid IN (SELECT rowid FROM " & ti.SqlName & " AS " & Translator.QuoteName(aliasName) & where & " LIMIT " & tr.Expr(d.Top, Nothing).Sql & ")"
                End If
                sql = "DELETE FROM " & ti.SqlName & " AS " & Translator.QuoteName(aliasName) & where
            Else
                Dim fromSql = String.Join(", ", d.From.Select(Function(f) tr.Source(f, sc)))
                Dim tsrc = TargetSource(d.Target, sc)
                If tsrc Is Nothing Then
                    ti = TargetTable(d.Target)
                    Dim inner As New Scope(Nothing)
                    inner.Sources.Add(New SourceInfo With {.Alias_ = d.Target.Name, .Columns = ti.Columns, .TableName = ti.Name})
                    inner.Sources.AddRange(sc.Sources)
                    sc = inner
                    fromSql = ti.SqlName & " AS " & Translator.QuoteName(d.Target.Name) & ", " & fromSql
                    tsrc = sc.Sources(0)
                End If
                If tsrc.TableName Is Nothing Then Throw New TsqlError(4405, "View or function '" & tsrc.Alias_ & "' is not updatable.")
                ti = TableOf(tsrc.TableName, tsrc.TableName.StartsWith("#") OrElse tsrc.TableName.StartsWith("__tv_"))
                sql = "DELETE FROM " & ti.SqlName & " WHERE rowid IN (SELECT " & Translator.QuoteName(tsrc.Alias_) & ".rowid FROM " & fromSql &
                    If(d.Where Is Nothing, "", " WHERE " & tr.Expr(d.Where, sc).Sql) & If(d.Top Is Nothing, "", " LIMIT " & tr.Expr(d.Top, Nothing).Sql) & ")"
            End If
            If tr.SystemTables.Count > 0 Then RefreshSystemTables(tr.SystemTables)
            Dim n = 0
            InSavepoint(Sub() n = Exec(sql, tr.Params))
            AddRowCount(n)
        End Sub

        ' ---------- SET, RAISERROR ----------
        Private Sub ExecSetOption(s As SetOptionStmt)
            Select Case s.Options(0)
                Case "NOCOUNT" : noCount = s.Value = "ON"
                Case "FMTONLY" : fmtOnly = s.Value = "ON"
                Case "DATEFORMAT"
                    Dim v = s.Value.ToLowerInvariant()
                    If v.Length <> 3 OrElse Not (v.Contains("d") AndAlso v.Contains("m") AndAlso v.Contains("y")) Then Throw New TsqlError(2741, "SET DATEFORMAT date order '" & s.Value & "' is invalid.", False)
                    dateFormat = v
                    Conv.DateFormatSetting = v
                Case "IDENTITY_INSERT"
                    Dim ti = TargetTable(s.Target)
                    If ti.Identity Is Nothing Then Throw New TsqlError(8106, "Table '" & ti.Name & "' does not have the identity property. Cannot perform SET operation.", False)
                    If s.Value = "ON" Then
                        If identityInsert IsNot Nothing AndAlso Not IdentityInsertOn(ti) Then
                            Throw New TsqlError(8107, "IDENTITY_INSERT is already ON for table '" & identityInsert & "'. Cannot perform SET operation for table '" & ti.Name & "'.", False)
                        End If
                        identityInsert = ti.Name
                    ElseIf IdentityInsertOn(ti) Then
                        identityInsert = Nothing
                    End If
            End Select
        End Sub

        Private Sub ExecRaiserror(s As RaiserrorStmt)
            Dim vals = s.Args.Select(Function(a) Eval(a)).ToList()
            Dim sev = If(vals.Count > 1, CInt(Conv.ToType(vals(1).Item1, TType.Int, vals(1).Item2)), 16)
            Dim state = If(vals.Count > 2, CInt(Conv.ToType(vals(2).Item1, TType.Int, vals(2).Item2)), 1)
            Dim number = 50000
            Dim msg As String
            If vals(0).Item2.IsInteger Then
                number = CInt(vals(0).Item1)
                msg = "Error " & number & ", severity " & sev & ", state " & state & " was raised, but no message with that error number was found in sys.messages."
            Else
                msg = FormatMessage(CStr(Conv.ToType(vals(0).Item1, TType.Str(-1), vals(0).Item2)), vals.Skip(3).ToList())
            End If
            Dim item As New ErrorItem With {.Number = number, .Severity = CByte(Math.Max(0, Math.Min(25, sev))), .State = CByte(Math.Max(0, Math.Min(255, state))), .Message = msg, .Procedure = If(Top.ProcName, ""), .LineNumber = s.Line}
            results.Add(item)
            lastError = If(sev >= 11, number, 0)
        End Sub

        ' RAISERROR's printf-style message: %s %d %i %u %x %%
        Private Shared Function FormatMessage(fmt As String, args As List(Of Tuple(Of Object, TType))) As String
            Dim sb As New StringBuilder
            Dim ai = 0
            Dim i = 0
            While i < fmt.Length
                Dim c = fmt(i)
                If c = "%"c AndAlso i + 1 < fmt.Length Then
                    Dim j = i + 1
                    While j < fmt.Length AndAlso "-+ #0123456789.*".IndexOf(fmt(j)) >= 0 : j += 1 : End While
                    If j < fmt.Length Then
                        Dim spec = Char.ToLowerInvariant(fmt(j))
                        If spec = "%"c Then
                            sb.Append("%"c)
                        ElseIf "sdiux".IndexOf(spec) >= 0 Then
                            Dim v = If(ai < args.Count, args(ai).Item1, Nothing)
                            ai += 1
                            If Conv.IsNull(v) Then
                                sb.Append("(null)")
                            ElseIf spec = "x"c Then
                                sb.Append(Convert.ToInt64(v).ToString("x"))
                            Else
                                sb.Append(Convert.ToString(v, Globalization.CultureInfo.InvariantCulture))
                            End If
                        Else
                            sb.Append(fmt, i, j - i + 1)
                        End If
                        i = j + 1
                        Continue While
                    End If
                End If
                sb.Append(c)
                i += 1
            End While
            Return sb.ToString()
        End Function

        ' ---------- transactions ----------
        Private Sub BeginTran()
            If tranCount = 0 Then Exec("BEGIN")
            tranCount += 1
        End Sub

        Private Sub CommitTran()
            If tranCount = 0 Then Throw New TsqlError(3902, "The COMMIT TRANSACTION request has no corresponding BEGIN TRANSACTION.", False)
            tranCount -= 1
            If tranCount = 0 Then
                Exec("COMMIT")
                savepoints.Clear()
            End If
        End Sub

        Private Sub RollbackTran(name As String)
            If tranCount = 0 Then Throw New TsqlError(3903, "The ROLLBACK TRANSACTION request has no corresponding BEGIN TRANSACTION.", False)
            If name IsNot Nothing AndAlso savepoints.Contains(name, StringComparer.OrdinalIgnoreCase) Then
                Exec("ROLLBACK TO " & Translator.QuoteName(name))
                Return
            End If
            Exec("ROLLBACK")
            tranCount = 0
            savepoints.Clear()
            tables.Clear()
            systemCreated.Clear()
        End Sub

        Private Sub SaveTran(name As String)
            If tranCount = 0 Then Throw New TsqlError(628, "Cannot issue SAVE TRANSACTION when there is no active transaction.", False)
            Exec("SAVEPOINT " & Translator.QuoteName(name))
            savepoints.Add(name)
        End Sub

        ' ---------- EXEC ----------
        Private Sub ExecExec(s As ExecStmt)
            If s.Dynamic IsNot Nothing Then
                Dim r = Eval(s.Dynamic)
                Dim text = CStr(Conv.ToType(r.Item1, TType.Str(-1), r.Item2))
                Dim stmts = Parser.ParseBatch(text)
                RunScope(New Frame With {.ProcName = Top.ProcName}, stmts)
                Return
            End If
            Dim procName As ObjName = s.Proc
            If s.ProcVar IsNot Nothing Then
                procName = Translator.ObjNameOf(CStr(GetVar(s.ProcVar).Value))
            End If
            Dim pname = procName.Name.ToLowerInvariant()
            If pname = "sp_executesql" Then
                ExecSpExecuteSql(s)
                Return
            End If
            If pname = "sp_tablecollations_100" OrElse pname = "sp_tablecollations_90" Then
                Dim tname = CStr(Eval(s.Args(0).Value).Item1)
                Dim ti = TargetTable(Translator.ObjNameOf(tname))
                Dim rs As New ResultSet
                rs.Columns.Add(New ColumnInfo With {.Name = "colid", .TypeName = "int"})
                rs.Columns.Add(New ColumnInfo With {.Name = "name", .TypeName = "nvarchar", .MaxLength = 128})
                rs.Columns.Add(New ColumnInfo With {.Name = "tds_collation_" & If(pname.EndsWith("100"), "100", "90"), .TypeName = "binary", .MaxLength = 5})
                rs.Columns.Add(New ColumnInfo With {.Name = "collation_name", .TypeName = "nvarchar", .MaxLength = 128})
                For i = 0 To ti.Columns.Count - 1
                    Dim isStr = ti.Columns(i).Type.IsString
                    rs.Rows.Add(New Object() {i + 1, ti.Columns(i).Name, If(isStr, CObj(New Byte() {&H9, &H4, &HD0, &H0, &H34}), DBNull.Value), If(isStr, CObj("SQL_Latin1_General_CP1_CI_AS"), DBNull.Value)})
                Next
                results.Add(rs)
                Return
            End If
            Dim args As New List(Of Tuple(Of String, Object, TType, Boolean))
            For Each a In s.Args
                If TypeOf a.Value Is DefaultExpr Then
                    args.Add(Tuple.Create(a.Name, CObj(Nothing), TType.Unknown, a.IsOutput))
                Else
                    Dim r = Eval(a.Value)
                    args.Add(Tuple.Create(a.Name, r.Item1, r.Item2, a.IsOutput))
                End If
            Next
            Dim outs As New Dictionary(Of String, Tuple(Of Object, TType))(StringComparer.OrdinalIgnoreCase)
            Dim rv = CallProc(procName, args, outs, False)
            ' OUTPUT arguments flow back into the caller's variables
            For i = 0 To s.Args.Count - 1
                Dim a = s.Args(i)
                Dim v = TryCast(a.Value, VarExpr)
                If a.IsOutput AndAlso v IsNot Nothing Then
                    Dim key = If(a.Name, "#" & i)
                    Dim ov As Tuple(Of Object, TType) = Nothing
                    If outs.TryGetValue(key, ov) Then Assign(v.Name, ov.Item1, ov.Item2)
                End If
            Next
            If s.ReturnVar IsNot Nothing Then Assign(s.ReturnVar, CLng(rv), TType.Int)
        End Sub

        Private Sub ExecSpExecuteSql(s As ExecStmt)
            Dim text = CStr(Eval(s.Args(0).Value).Item1)
            Dim f As New Frame With {.ProcName = Top.ProcName}
            If s.Args.Count > 1 Then
                Dim decl = CStr(Eval(s.Args(1).Value).Item1)
                Dim dstmt = CType(Parser.ParseBatch("DECLARE " & Regex.Replace(decl, "\b(output|out)\b", "", RegexOptions.IgnoreCase))(0), DeclareStmt)
                For i = 0 To dstmt.Vars.Count - 1
                    Dim dv = dstmt.Vars(i)
                    Dim arg = s.Args.Skip(2).FirstOrDefault(Function(a) String.Equals(a.Name, dv.Name, StringComparison.OrdinalIgnoreCase))
                    If arg Is Nothing AndAlso i + 2 < s.Args.Count AndAlso s.Args(i + 2).Name Is Nothing Then arg = s.Args(i + 2)
                    Dim v As New Variable With {.Name = dv.Name, .Type = dv.Type}
                    If arg IsNot Nothing Then
                        Dim r = Eval(arg.Value)
                        v.Value = Conv.ToType(r.Item1, dv.Type, r.Item2)
                    End If
                    f.Vars(dv.Name) = v
                Next
            End If
            RunScope(f, Parser.ParseBatch(text))
        End Sub

        ' runs statements in a new frame (procedure body or dynamic SQL); its temp tables end with it
        Private Function RunScope(f As Frame, stmts As List(Of Stmt)) As Integer
            nestLevel += 1
            If nestLevel > 32 Then
                nestLevel -= 1
                Throw New TsqlError(217, "Maximum stored procedure, function, trigger, or view nesting level exceeded (limit 32).")
            End If
            frames.Add(f)
            Try
                RunList(stmts)
            Finally
                frames.RemoveAt(frames.Count - 1)
                nestLevel -= 1
                Try
                    DropFrameTables(f)
                Catch
                End Try
            End Try
            Return f.ReturnValue
        End Function

        Private Sub DropFrameTables(f As Frame)
            For Each t In f.TempTables
                Exec("DROP TABLE IF EXISTS temp." & Translator.QuoteName(t))
                Exec("DELETE FROM temp.__tsql_tmpidentity WHERE tbl = @n", New Dictionary(Of String, Object) From {{"@n", t}})
            Next
            If f.TempTables.Count > 0 Then tables.Clear()
        End Sub

        Private Function GetProc(name As ObjName) As CreateProcStmt
            Dim def = ObjectDef(name.Name, "P")
            If def Is Nothing Then Throw New TsqlError(2812, "Could not find stored procedure '" & name.Name & "'.")
            SyncLock procCache
                Dim cp As CreateProcStmt = Nothing
                If Not procCache.TryGetValue(def, cp) Then
                    cp = CType(Parser.ParseBatch(def)(0), CreateProcStmt)
                    procCache(def) = cp
                End If
                Return cp
            End SyncLock
        End Function

        ' calls a stored procedure; args are (name or Nothing, value, type, isOutput); values are
        ' CLR values when fromClient, else storage values
        Private Function CallProc(name As ObjName, args As List(Of Tuple(Of String, Object, TType, Boolean)), outs As Dictionary(Of String, Tuple(Of Object, TType)), fromClient As Boolean) As Integer
            Dim cp = GetProc(name)
            Dim f As New Frame With {.ProcName = cp.Name.Name}
            Dim supplied As New HashSet(Of String)(StringComparer.OrdinalIgnoreCase)
            Dim positional = 0
            Dim bound As New List(Of Tuple(Of ParamDef, Integer))
            For i = 0 To args.Count - 1
                Dim a = args(i)
                If a.Item1 IsNot Nothing AndAlso Not a.Item1.StartsWith("@") Then a = Tuple.Create("@" & a.Item1, a.Item2, a.Item3, a.Item4)
                Dim pd As ParamDef
                If a.Item1 Is Nothing Then
                    If positional >= cp.Params.Count Then Throw New TsqlError(8144, "Procedure or function " & cp.Name.Name & " has too many arguments specified.")
                    pd = cp.Params(positional)
                    positional += 1
                Else
                    pd = cp.Params.FirstOrDefault(Function(x) String.Equals(x.Name, a.Item1, StringComparison.OrdinalIgnoreCase))
                    If pd Is Nothing Then Throw New TsqlError(8145, a.Item1 & " is not a parameter for procedure " & cp.Name.Name & ".")
                End If
                supplied.Add(pd.Name)
                bound.Add(Tuple.Create(pd, i))
                If a.Item2 Is Nothing AndAlso Not fromClient Then
                    ' DEFAULT keyword: falls through to the declared default below
                    supplied.Remove(pd.Name)
                    Continue For
                End If
                If pd.Type.Name.StartsWith("table:") Then
                    DeclareParam(f, pd.Name, pd.Type, a.Item2)
                ElseIf fromClient Then
                    DeclareParam(f, pd.Name, pd.Type, a.Item2)
                Else
                    f.Vars(pd.Name) = New Variable With {.Name = pd.Name, .Type = pd.Type, .Value = Conv.ToType(a.Item2, pd.Type, a.Item3)}
                End If
            Next
            For Each pd In cp.Params
                If supplied.Contains(pd.Name) Then Continue For
                If pd.Type.Name.StartsWith("table:") Then
                    DeclareParam(f, pd.Name, pd.Type, Nothing)
                    Continue For
                End If
                If pd.DefaultValue Is Nothing AndAlso Not pd.IsOutput Then
                    Throw New TsqlError(201, "Procedure or function '" & cp.Name.Name & "' expects parameter '" & pd.Name & "', which was not supplied.")
                End If
                Dim v As New Variable With {.Name = pd.Name, .Type = pd.Type}
                If pd.DefaultValue IsNot Nothing Then
                    Dim l = TryCast(pd.DefaultValue, LiteralExpr)
                    If l IsNot Nothing Then v.Value = Conv.ToType(Eval(l).Item1, pd.Type, l.Type)
                End If
                f.Vars(pd.Name) = v
            Next
            ' SET options made inside a procedure end with it
            Dim savedNoCount = noCount, savedDateFormat = dateFormat
            Dim rv As Integer
            Try
                rv = RunScope(f, cp.Body)
            Finally
                noCount = savedNoCount
                dateFormat = savedDateFormat
                Conv.DateFormatSetting = dateFormat
            End Try
            For Each b In bound
                If b.Item1.IsOutput AndAlso args(b.Item2).Item4 Then
                    Dim v = f.Vars(b.Item1.Name)
                    outs(If(args(b.Item2).Item1, If(fromClient, b.Item1.Name, "#" & b.Item2))) = Tuple.Create(v.Value, v.Type)
                End If
            Next
            Return rv
        End Function

        ' ---------- DDL ----------
        Private Function CreateTableVar(def As CreateTableStmt, f As Frame) As String
            tvCounter += 1
            Dim name = "__tv_" & Spid & "_" & tvCounter
            CreateTable(name, def.Columns, def.Constraints, True)
            f.TempTables.Add(name)
            Return name
        End Function

        Private Sub ExecCreateTable(s As CreateTableStmt)
            Dim isTemp = s.Name.Name.StartsWith("#")
            If (isTemp AndAlso TableOf(s.Name.Name, True) IsNot Nothing) OrElse (Not isTemp AndAlso (TableOf(s.Name.Name, False) IsNot Nothing OrElse ObjectDef(s.Name.Name, "P") IsNot Nothing)) Then
                Throw New TsqlError(2714, "There is already an object named '" & s.Name.Name & "' in the database.", False)
            End If
            InSavepoint(Sub() CreateTable(s.Name.Name, s.Columns, s.Constraints, isTemp))
            If isTemp Then Top.TempTables.Add(s.Name.Name)
        End Sub

        Private Sub CreateTable(name As String, cols As List(Of ColumnDef), constraints As List(Of TableConstraint), isTemp As Boolean)
            Dim parts As New List(Of String)
            Dim identity As ColumnDef = Nothing
            For Each c In cols
                parts.Add(ColumnSql(c))
                If c.IdentitySeed.HasValue AndAlso identity Is Nothing Then identity = c
            Next
            Dim pk = cols.Where(Function(c) c.PrimaryKey).Select(Function(c) c.Name).ToList()
            If pk.Count > 0 Then parts.Add("PRIMARY KEY (" & String.Join(",", pk.Select(AddressOf Translator.QuoteName)) & ")")
            For Each c In cols.Where(Function(x) x.Unique)
                parts.Add("UNIQUE (" & Translator.QuoteName(c.Name) & ")")
            Next
            For Each k In constraints
                parts.Add(If(k.Kind = "PRIMARY", "PRIMARY KEY", "UNIQUE") & " (" & String.Join(",", k.Columns.Select(AddressOf Translator.QuoteName)) & ")")
            Next
            Exec("CREATE " & If(isTemp, "TEMP ", "") & "TABLE " & Translator.QuoteName(name) & " (" & String.Join(", ", parts) & ")")
            If identity IsNot Nothing Then AddIdentity(name, identity.Name, identity.IdentitySeed.Value, identity.IdentityIncr, isTemp)
            SchemaChanged(isTemp)
        End Sub

        Private Sub AddIdentity(table As String, col As String, seed As Long, incr As Long, isTemp As Boolean)
            Dim idt = If(isTemp, "__tsql_tmpidentity", "__tsql_identity")
            Exec("INSERT OR REPLACE INTO " & If(isTemp, "temp.", "main.") & idt & " VALUES (@t, @c, @s, @i, NULL)", New Dictionary(Of String, Object) From {{"@t", table}, {"@c", col}, {"@s", seed}, {"@i", incr}})
            Dim qc = Translator.QuoteName(col), qt = Translator.QuoteName(table), lt = Translator.Lit(table)
            Exec("CREATE " & If(isTemp, "TEMP ", "") & "TRIGGER " & Translator.QuoteName("__ident_" & table) & " AFTER INSERT ON " & qt & " FOR EACH ROW BEGIN " &
                 "UPDATE " & idt & " SET cur = CASE WHEN NEW." & qc & " IS NULL THEN CASE WHEN cur IS NULL THEN seed ELSE cur + incr END " &
                 "WHEN cur IS NULL OR (incr > 0 AND NEW." & qc & " > cur) OR (incr < 0 AND NEW." & qc & " < cur) THEN NEW." & qc & " ELSE cur END WHERE tbl = " & lt & "; " &
                 "UPDATE " & qt & " SET " & qc & " = (SELECT cur FROM " & idt & " WHERE tbl = " & lt & ") WHERE rowid = NEW.rowid AND NEW." & qc & " IS NULL; END")
        End Sub

        Private Function ColumnSql(c As ColumnDef) As String
            Dim sb As New StringBuilder(Translator.QuoteName(c.Name) & " " & c.Type.Decl())
            If c.NotNull AndAlso Not c.IdentitySeed.HasValue Then sb.Append(" NOT NULL")
            If c.DefaultValue IsNot Nothing Then
                Dim d = DefaultSql(c.DefaultValue, c.Type)
                If d IsNot Nothing Then sb.Append(" DEFAULT ").Append(d)
            End If
            If c.Type.IsString Then sb.Append(" COLLATE TSQL")
            Return sb.ToString()
        End Function

        ' a column default as SQLite accepts it (a constant, or now for getdate())
        Private Function DefaultSql(e As Expr, t As TType) As String
            Dim l = TryCast(e, LiteralExpr)
            If l IsNot Nothing Then
                If l.Value Is Nothing Then Return "NULL"
                Return "(" & Translator.ValueSql(Conv.ToType(Eval(l).Item1, t, l.Type)) & ")"
            End If
            Dim f = TryCast(e, FuncExpr)
            If f IsNot Nothing Then
                Select Case f.Name
                    Case "getdate", "sysdatetime", "current_timestamp"
                        Return "(strftime('%Y-%m-%d %H:%M:%f','now','localtime'))"
                    Case "getutcdate"
                        Return "(strftime('%Y-%m-%d %H:%M:%f','now'))"
                    Case "newid"
                        Return "(upper(hex(randomblob(16))))"
                End Select
            End If
            Dim tr As New Translator(Me)
            Dim te = tr.ConvertTo(tr.Expr(e, Nothing), t)
            If tr.Params.Count > 0 Then Return Nothing
            Return "(" & te.Sql & ")"
        End Function

        Private Sub ExecAlterTable(a As AlterTableStmt)
            Dim ti = TargetTable(a.Name)
            Select Case a.Action
                Case "ADD"
                    For Each c In a.Columns
                        If ti.Columns.Any(Function(x) String.Equals(x.Name, c.Name, StringComparison.OrdinalIgnoreCase)) Then
                            Throw New TsqlError(2705, "Column names in each table must be unique. Column name '" & c.Name & "' in table '" & ti.Name & "' is specified more than once.", False)
                        End If
                        Dim sql = ColumnSql(c)
                        If c.NotNull AndAlso c.DefaultValue Is Nothing Then sql = sql.Replace(" NOT NULL", "")
                        Exec("ALTER TABLE " & ti.SqlName & " ADD COLUMN " & sql)
                        If c.IdentitySeed.HasValue Then AddIdentity(ti.Name, c.Name, c.IdentitySeed.Value, c.IdentityIncr, ti.IsTemp)
                    Next
                Case "DROPCOLUMN"
                    For Each n In a.Names
                        Exec("ALTER TABLE " & ti.SqlName & " DROP COLUMN " & Translator.QuoteName(n))
                    Next
                Case "ALTERCOLUMN", "ADDDEFAULT"
                    RebuildTable(ti, a)
                Case "ADDCONSTRAINT"
                    If a.Constraint.Kind = "UNIQUE" OrElse a.Constraint.Kind = "PRIMARY" Then
                        Exec("CREATE UNIQUE INDEX " & If(ti.IsTemp, "temp.", "") & Translator.QuoteName(ti.Name & "__" & If(a.Constraint.Name, "pk")) & " ON " & Translator.QuoteName(ti.Name) & " (" & String.Join(",", a.Constraint.Columns.Select(AddressOf Translator.QuoteName)) & ")")
                    End If
            End Select
            SchemaChanged(ti.IsTemp)
        End Sub

        ' ALTER COLUMN / ADD DEFAULT ... FOR: SQLite cannot change a column, so the table is rebuilt
        Private Sub RebuildTable(ti As TableInfo, a As AlterTableStmt)
            Dim sqlRow = Query("SELECT sql FROM " & If(ti.IsTemp, "temp", "main") & ".sqlite_master WHERE type = 'table' AND name = @n", New Dictionary(Of String, Object) From {{"@n", ti.Name}})
            Dim createSql = CStr(sqlRow(0)(0))
            Dim target = If(a.Action = "ADDDEFAULT", a.DefaultColumn, a.Columns(0).Name)
            Dim col = ti.Columns.FirstOrDefault(Function(x) String.Equals(x.Name, target, StringComparison.OrdinalIgnoreCase))
            If col Is Nothing Then Throw New TsqlError(4924, "ALTER TABLE ALTER COLUMN failed because column '" & target & "' does not exist in table '" & ti.Name & "'.")
            ' column definitions of the stored CREATE TABLE, one per column, in order
            Dim defs As New List(Of String)
            For Each c In ti.Columns
                Dim cd As New ColumnDef With {.Name = c.Name, .Type = c.Type, .NotNull = c.NotNull}
                Dim dflt = c.DefaultSql
                If String.Equals(c.Name, target, StringComparison.OrdinalIgnoreCase) Then
                    If a.Action = "ADDDEFAULT" Then
                        dflt = DefaultSql(a.DefaultValue, c.Type)
                    Else
                        cd.Type = a.Columns(0).Type : cd.NotNull = a.Columns(0).NotNull
                    End If
                End If
                Dim s = Translator.QuoteName(cd.Name) & " " & cd.Type.Decl() & If(cd.NotNull AndAlso Not c.IsIdentity, " NOT NULL", "") & If(dflt IsNot Nothing, " DEFAULT " & dflt, "") & If(cd.Type.IsString, " COLLATE TSQL", "")
                defs.Add(s)
            Next
            Dim pkCols = Query("SELECT name FROM pragma_table_info(@n" & If(ti.IsTemp, ", 'temp'", "") & ") WHERE pk > 0 ORDER BY pk", New Dictionary(Of String, Object) From {{"@n", ti.Name}}).Select(Function(r) Translator.QuoteName(CStr(r(0)))).ToList()
            If pkCols.Count > 0 Then defs.Add("PRIMARY KEY (" & String.Join(",", pkCols) & ")")
            Dim tmp = "__rebuild_" & ti.Name
            Dim colList = String.Join(",", ti.Columns.Select(Function(c) Translator.QuoteName(c.Name)))
            Dim idRow = Query("SELECT col, seed, incr, cur FROM " & If(ti.IsTemp, "temp.__tsql_tmpidentity", "main.__tsql_identity") & " WHERE tbl = @n", New Dictionary(Of String, Object) From {{"@n", ti.Name}})
            InSavepoint(Sub()
                            Exec("CREATE " & If(ti.IsTemp, "TEMP ", "") & "TABLE " & Translator.QuoteName(tmp) & " (" & String.Join(", ", defs) & ")")
                            Dim tc = If(ti.IsTemp, "temp.", "") & Translator.QuoteName(tmp)
                            Exec("INSERT INTO " & tc & " (" & colList & ") SELECT " & colList & " FROM " & ti.SqlName)
                            Exec("DROP TABLE " & ti.SqlName)
                            Exec("ALTER TABLE " & tc & " RENAME TO " & Translator.QuoteName(ti.Name))
                            If idRow.Count > 0 Then
                                AddIdentity(ti.Name, CStr(idRow(0)(0)), CLng(idRow(0)(1)), CLng(idRow(0)(2)), ti.IsTemp)
                                Exec("UPDATE " & If(ti.IsTemp, "temp.__tsql_tmpidentity", "main.__tsql_identity") & " SET cur = @c WHERE tbl = @n", New Dictionary(Of String, Object) From {{"@c", idRow(0)(3)}, {"@n", ti.Name}})
                            End If
                        End Sub)
            If createSql Is Nothing Then Return
        End Sub

        Private Sub ExecCreateView(s As CreateViewStmt)
            Dim n = s.Name.Name
            Dim existing = TableOf(n, False)
            If s.IsAlter Then
                If existing Is Nothing OrElse Not existing.IsView Then Throw New TsqlError(208, "Invalid object name '" & n & "'.")
            ElseIf existing IsNot Nothing OrElse ObjectDef(n, "P") IsNot Nothing Then
                Throw New TsqlError(2714, "There is already an object named '" & n & "' in the database.", False)
            End If
            Dim tr As New Translator(Me)
            Dim qo = tr.Query(s.Query, Nothing)
            If tr.Params.Count > 0 Then Throw New TsqlError(4104, "A view cannot refer to variables.")
            Dim names As New HashSet(Of String)(StringComparer.OrdinalIgnoreCase)
            For Each c In qo.Columns
                If c.Name = "" Then Throw New TsqlError(4511, "Create View or Function failed because no column name was specified for column " & (qo.Columns.IndexOf(c) + 1) & ".")
                If Not names.Add(c.Name) Then Throw New TsqlError(4506, "Column names in each view or function must be unique. Column name '" & c.Name & "' in view or function '" & n & "' is specified more than once.")
            Next
            InSavepoint(Sub()
                            If existing IsNot Nothing Then Exec("DROP VIEW " & Translator.QuoteName(existing.Name))
                            Exec("CREATE VIEW " & Translator.QuoteName(n) & " AS " & qo.Sql)
                            Exec("INSERT OR REPLACE INTO main.__tsql_objects VALUES (@n, 'V', @d)", New Dictionary(Of String, Object) From {{"@n", n}, {"@d", If(s.IsAlter, "CREATE" & s.Text.Substring(5), s.Text)}})
                        End Sub)
            SchemaChanged(False)
        End Sub

        Private Sub ExecCreateProc(s As CreateProcStmt)
            Dim n = s.Name.Name
            Dim exists = ObjectDef(n, "P") IsNot Nothing
            If s.IsAlter AndAlso Not exists Then Throw New TsqlError(208, "Invalid object name '" & n & "'.")
            If Not s.IsAlter AndAlso (exists OrElse TableOf(n, False) IsNot Nothing) Then
                Throw New TsqlError(2714, "There is already an object named '" & n & "' in the database.", False)
            End If
            Dim text = If(s.IsAlter, "CREATE" & s.Text.Substring(5), s.Text)
            Exec("INSERT OR REPLACE INTO main.__tsql_objects VALUES (@n, 'P', @d)", New Dictionary(Of String, Object) From {{"@n", n}, {"@d", text}})
            SchemaChanged(False)
        End Sub

        Private Sub ExecDrop(d As DropStmt)
            For Each o In d.Names
                Dim n = o.Name
                Select Case d.Kind
                    Case "TABLE", "VIEW"
                        Dim ti = FindTable(o)
                        If ti Is Nothing OrElse ti.IsView <> (d.Kind = "VIEW") Then
                            If d.IfExists Then Continue For
                            Throw New TsqlError(3701, "Cannot drop the " & d.Kind.ToLowerInvariant() & " '" & o.ToString().TrimStart("."c) & "', because it does not exist or you do not have permission.", False)
                        End If
                        Exec("DROP " & d.Kind & " " & ti.SqlName)
                        If ti.IsView Then
                            Exec("DELETE FROM main.__tsql_objects WHERE name = @n AND type = 'V'", New Dictionary(Of String, Object) From {{"@n", ti.Name}})
                        Else
                            Exec("DELETE FROM " & If(ti.IsTemp, "temp.__tsql_tmpidentity", "main.__tsql_identity") & " WHERE tbl = @n", New Dictionary(Of String, Object) From {{"@n", ti.Name}})
                        End If
                        For Each f In frames : f.TempTables.RemoveAll(Function(x) String.Equals(x, ti.Name, StringComparison.OrdinalIgnoreCase)) : Next
                        SchemaChanged(ti.IsTemp)
                    Case "PROCEDURE", "TYPE"
                        Dim type = If(d.Kind = "TYPE", "TT", "P")
                        If ObjectDef(n, type) Is Nothing Then
                            If d.IfExists Then Continue For
                            Throw New TsqlError(3701, "Cannot drop the " & d.Kind.ToLowerInvariant() & " '" & n & "', because it does not exist or you do not have permission.", False)
                        End If
                        Exec("DELETE FROM main.__tsql_objects WHERE name = @n AND type = '" & type & "'", New Dictionary(Of String, Object) From {{"@n", n}})
                        SchemaChanged(False)
                    Case "DATABASE"
                        If String.Equals(n, dbName, StringComparison.OrdinalIgnoreCase) Then Throw New TsqlError(3702, "Cannot drop database """ & n & """ because it is currently in use.", False)
                        If Not Srv.DatabaseExists(n) Then
                            If d.IfExists Then Continue For
                        End If
                        Srv.DropDatabase(n)
                    Case "INDEX"
                        Dim tbl = If(o.Parts.Count >= 2, o.Parts(o.Parts.Count - 2), "")
                        Exec("DROP INDEX IF EXISTS " & If(tbl.StartsWith("#"), "temp.", "") & Translator.QuoteName(tbl & "__" & n))
                    Case Else
                        Throw New TsqlError(102, "Incorrect syntax near '" & d.Kind & "'.")
                End Select
            Next
        End Sub

        Private Sub ExecDatabase(s As DatabaseStmt)
            Select Case s.Kind
                Case "CREATE" : Srv.CreateDatabase(s.Database)
                Case "ALTER", "BACKUPLOG"
                    If Not Srv.DatabaseExists(s.Database) Then Throw New TsqlError(911, "Database '" & s.Database & "' does not exist. Make sure that the name is entered correctly.")
                Case "BACKUP", "RESTORE"
                    Dim r = Eval(s.Disk)
                    Dim path = LocalPath(CStr(r.Item1))
                    Dim verb = If(s.Kind = "BACKUP", "BACKUP DATABASE", "RESTORE DATABASE")
                    Try
                        If s.Kind = "BACKUP" Then
                            Srv.Backup(s.Database, path)
                        Else
                            If Not File.Exists(path) Then Throw New IOException()
                            If String.Equals(s.Database, dbName, StringComparison.OrdinalIgnoreCase) Then Throw New TsqlError(3101, "Exclusive access could not be obtained because the database is in use.", False)
                            Srv.Restore(s.Database, path)
                        End If
                    Catch ex As IOException
                        results.Add(New ErrorItem With {.Number = 3201, .Severity = 16, .State = 1, .Message = "Cannot open backup device '" & CStr(r.Item1) & "'. Operating system error 2(The system cannot find the file specified.).", .Procedure = If(Top.ProcName, ""), .LineNumber = s.Line})
                        Throw New TsqlError(3013, verb & " is terminating abnormally.", False)
                    Catch ex As UnauthorizedAccessException
                        results.Add(New ErrorItem With {.Number = 3201, .Severity = 16, .State = 1, .Message = "Cannot open backup device '" & CStr(r.Item1) & "'. Operating system error 5(Access is denied.).", .Procedure = If(Top.ProcName, ""), .LineNumber = s.Line})
                        Throw New TsqlError(3013, verb & " is terminating abnormally.", False)
                    End Try
                    If s.Kind = "RESTORE" Then
                        results.Add(New ErrorItem With {.Number = 3014, .Severity = 0, .State = 1, .Message = "RESTORE DATABASE successfully processed.", .Procedure = If(Top.ProcName, ""), .LineNumber = s.Line})
                    Else
                        results.Add(New ErrorItem With {.Number = 3014, .Severity = 0, .State = 1, .Message = "BACKUP DATABASE successfully processed.", .Procedure = If(Top.ProcName, ""), .LineNumber = s.Line})
                    End If
            End Select
        End Sub

        ' a backup path as the client wrote it (Windows separators allowed)
        Private Shared Function LocalPath(p As String) As String
            Return p.Replace("\"c, Path.DirectorySeparatorChar)
        End Function
    End Class

End Namespace
