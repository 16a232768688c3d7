' Part of the SQL Server stand-in: the engine's public face (the API the TDS layer calls) and the
' data folder, where each database is one SQLite file.
Imports System.IO
Imports Mono.Data.Sqlite

Namespace Engine

    Public Class Parameter
        Public Name As String          ' "@x"; empty for positional RPC arguments
        Public Value As Object         ' DBNull.Value for NULL; a DataTable for a table-valued parameter
        Public TypeName As String      ' T-SQL type: "int", "nvarchar", "datetime"...; the table type's name for a TVP
        Public IsOutput As Boolean
    End Class

    Public Class ColumnInfo
        Public Name As String
        Public TypeName As String
        Public MaxLength As Integer    ' characters for (n)(var)char, bytes for varbinary; -1 = max
        Public Precision As Byte
        Public Scale As Byte
        Public Nullable As Boolean = True
        Public IsIdentity As Boolean
    End Class

    Public MustInherit Class ResultItem
    End Class

    Public Class ResultSet : Inherits ResultItem
        Public Columns As New List(Of ColumnInfo)
        Public Rows As New List(Of Object())
    End Class

    Public Class RowCount : Inherits ResultItem
        Public Count As Integer
    End Class

    Public Class ErrorItem : Inherits ResultItem
        Public Number As Integer
        Public Severity As Byte
        Public State As Byte
        Public Message As String
        Public Procedure As String
        Public LineNumber As Integer
    End Class

    Public Class BatchResult
        Public Items As New List(Of ResultItem)
        Public ReturnValue As Integer? = Nothing
        Public OutputValues As New Dictionary(Of String, Object)(StringComparer.OrdinalIgnoreCase)
        Public DatabaseChanged As String = Nothing
    End Class

    Public Class EngineException : Inherits Exception
        Public Number As Integer
        Public Sub New(number As Integer, message As String)
            MyBase.New(message)
            Me.Number = number
        End Sub
    End Class

    ' One per process: the data folder and the databases in it.
    Public Class Server
        Private ReadOnly folder As String
        Private ReadOnly gate As New Object
        Private ReadOnly generations As New Dictionary(Of String, Integer)(StringComparer.OrdinalIgnoreCase)
        Friend ReadOnly Sessions As New List(Of Session)
        Private nextSpid As Integer = 51
        Private Shared registered As Boolean

        Public Sub New(dataFolder As String)
            folder = Path.GetFullPath(dataFolder)
            Directory.CreateDirectory(folder)
            SyncLock GetType(Server)
                If Not registered Then
                    SqliteFunction.RegisterFunction(GetType(TsqlFunction))
                    SqliteFunction.RegisterFunction(GetType(TsqlCollation))
                    registered = True
                End If
            End SyncLock
            If Not DatabaseExists("master") Then CreateDatabase("master")
        End Sub

        Public Function DatabaseExists(name As String) As Boolean
            Return FilePath(name) IsNot Nothing
        End Function

        Public Function CreateSession(database As String) As Session
            If String.IsNullOrEmpty(database) Then database = "master"
            Dim file = FilePath(database)
            If file Is Nothing Then
                Throw New EngineException(4060, "Cannot open database """ & database & """ requested by the login. The login failed.")
            End If
            Dim s As Session
            SyncLock gate
                s = New Session(Me, nextSpid)
                nextSpid += 1
                Sessions.Add(s)
            End SyncLock
            s.Open(NameOf_(file))
            Return s
        End Function

        Friend Sub Remove(s As Session)
            SyncLock gate
                Sessions.Remove(s)
            End SyncLock
        End Sub

        Friend Function SessionList() As List(Of Session)
            SyncLock gate
                Return New List(Of Session)(Sessions)
            End SyncLock
        End Function

        ' the database file for a name (case-insensitive), or Nothing
        Friend Function FilePath(name As String) As String
            If String.IsNullOrEmpty(name) Then Return Nothing
            For Each f In Directory.GetFiles(folder, "*.sqlite")
                If String.Equals(Path.GetFileNameWithoutExtension(f), name, StringComparison.OrdinalIgnoreCase) Then Return f
            Next
            Return Nothing
        End Function

        Friend Shared Function NameOf_(file As String) As String
            Return Path.GetFileNameWithoutExtension(file)
        End Function

        Friend Function DatabaseNames() As List(Of String)
            Dim names = Directory.GetFiles(folder, "*.sqlite").Select(AddressOf NameOf_).ToList()
            names.Sort(StringComparer.OrdinalIgnoreCase)
            Return names
        End Function

        Friend Function DatabaseId(name As String) As Integer
            If String.Equals(name, "master", StringComparison.OrdinalIgnoreCase) Then Return 1
            If String.Equals(name, "tempdb", StringComparison.OrdinalIgnoreCase) Then Return 2
            Dim names = DatabaseNames().Where(Function(n) Not String.Equals(n, "master", StringComparison.OrdinalIgnoreCase)).ToList()
            Dim i = names.FindIndex(Function(n) String.Equals(n, name, StringComparison.OrdinalIgnoreCase))
            Return If(i < 0, 0, i + 5)
        End Function

        Friend Sub CreateDatabase(name As String)
            SyncLock gate
                If DatabaseExists(name) OrElse String.Equals(name, "tempdb", StringComparison.OrdinalIgnoreCase) Then
                    Throw New TsqlError(1801, "Database '" & name & "' already exists. Choose a different database name.", False)
                End If
                If name.IndexOfAny(Path.GetInvalidFileNameChars()) >= 0 OrElse name.Trim() = "" Then
                    Throw New TsqlError(102, "Incorrect syntax near '" & name & "'.")
                End If
                Dim f = Path.Combine(folder, name & ".sqlite")
                Using c As New SqliteConnection("Data Source=" & f & ";Version=3;")
                    c.Open()
                    Session.InitDatabase(c)
                End Using
            End SyncLock
        End Sub

        Friend Sub DropDatabase(name As String)
            SyncLock gate
                Dim f = FilePath(name)
                If f Is Nothing Then Throw New TsqlError(3701, "Cannot drop the database '" & name & "', because it does not exist or you do not have permission.", False)
                If String.Equals(name, "master", StringComparison.OrdinalIgnoreCase) Then Throw New TsqlError(3708, "Cannot drop the database 'master' because it is a system database.", False)
                File.Delete(f)
                BumpLocked(name)
            End SyncLock
        End Sub

        ' BACKUP DATABASE: a copy of the file, taken while no one writes
        Friend Sub Backup(name As String, target As String)
            Dim f = FilePath(name)
            If f Is Nothing Then Throw New TsqlError(911, "Database '" & name & "' does not exist. Make sure that the name is entered correctly.", False)
            Using c As New SqliteConnection("Data Source=" & f & ";Version=3;")
                c.Open()
                Session.Run(c, "PRAGMA busy_timeout=30000")
                Session.Run(c, "BEGIN IMMEDIATE")
                Try
                    File.Copy(f, target, True)
                Finally
                    Session.Run(c, "ROLLBACK")
                End Try
            End Using
        End Sub

        ' RESTORE DATABASE: the backup file replaces the database file; every session reopens it
        Friend Sub Restore(name As String, source As String)
            Dim header(15) As Byte
            Using fs = File.OpenRead(source)
                fs.Read(header, 0, 16)
            End Using
            If Text.Encoding.ASCII.GetString(header, 0, 15) <> "SQLite format 3" Then
                Throw New TsqlError(3241, "The media family on device '" & source & "' is incorrectly formed. SQL Server cannot process this media family.", False)
            End If
            SyncLock gate
                Dim f = If(FilePath(name), Path.Combine(folder, name & ".sqlite"))
                Dim tmp = f & ".restore"
                File.Copy(source, tmp, True)
                If File.Exists(f & "-journal") Then File.Delete(f & "-journal")
                If File.Exists(f) Then File.Delete(f)
                File.Move(tmp, f)
                BumpLocked(name)
            End SyncLock
        End Sub

        Friend Function Generation(name As String) As Integer
            SyncLock gate
                Dim g As Integer
                generations.TryGetValue(name, g)
                Return g
            End SyncLock
        End Function

        Friend Sub Bump(name As String)
            SyncLock gate
                BumpLocked(name)
            End SyncLock
        End Sub

        ' counts schema changes, so that sessions drop what they know of tables and views
        Friend Function SchemaVersion(name As String) As Integer
            Return Generation(name & "#schema")
        End Function

        Private Sub BumpLocked(name As String)
            Dim g As Integer
            generations.TryGetValue(name, g)
            generations(name) = g + 1
        End Sub
    End Class

End Namespace
