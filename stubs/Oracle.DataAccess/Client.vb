' Oracle.DataAccess.Client: a plain stand-in for Oracle's ODP.NET client, with only the members
' this project calls. No Oracle server can be had on this machine, so OracleConnection.Open always
' fails with an OracleException that says so; commands, adapters and bulk copies need an open
' connection and so fail the way ODP.NET does on a closed one.
Namespace Client

    Public Enum OracleDbType
        Blob
        [Char]
        [Date]
        [Decimal]
        Int32
        NVarchar2
        RefCursor
        TimeStamp
        Varchar2
    End Enum

    Public Enum OracleBulkCopyOptions
        [Default]
    End Enum

    Public Class OracleException
        Inherits Exception
        Friend Sub New(ByVal message As String)
            MyBase.New(message)
        End Sub
    End Class

    Public Class OracleGlobalization
        <ThreadStatic> Private Shared threadInfo As OracleGlobalization
        Public Property DateFormat As String = "DD-MON-RR"

        Public Shared Function GetThreadInfo() As OracleGlobalization
            Return New OracleGlobalization With {.DateFormat = If(threadInfo Is Nothing, "DD-MON-RR", threadInfo.DateFormat)}
        End Function

        Public Shared Sub SetThreadInfo(ByVal info As OracleGlobalization)
            threadInfo = New OracleGlobalization With {.DateFormat = info.DateFormat}
        End Sub
    End Class

    Public Class OracleConnection
        Implements IDisposable
        Public Property ConnectionString As String
        Public ReadOnly Property State As ConnectionState = ConnectionState.Closed

        Public Sub New()
        End Sub

        Public Sub New(ByVal connectionString As String)
            Me.ConnectionString = connectionString
        End Sub

        Public Sub Open()
            Throw New OracleException("No Oracle server can be had on this machine: Oracle.DataAccess here is a stand-in that cannot connect.")
        End Sub

        Friend Shared Function NotOpen() As Exception
            Return New InvalidOperationException("Connection must be open for this operation")
        End Function

        Public Function BeginTransaction() As OracleTransaction
            Throw NotOpen()
        End Function

        Public Function GetSessionInfo() As OracleGlobalization
            Throw NotOpen()
        End Function

        Public Sub SetSessionInfo(ByVal info As OracleGlobalization)
            Throw NotOpen()
        End Sub

        Public Sub Close()
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
        End Sub
    End Class

    ''' <summary>Only BeginTransaction could make one, and it needs an open connection.</summary>
    Public Class OracleTransaction
        Private Sub New()
        End Sub

        Public Sub Commit()
        End Sub

        Public Sub Rollback()
        End Sub
    End Class

    Public Class OracleParameter
        Public Property ParameterName As String
        Public Property OracleDbType As OracleDbType
        Public Property Size As Integer
        Public Property Value As Object
        Public Property Direction As ParameterDirection = ParameterDirection.Input

        Public Sub New(ByVal name As String, ByVal type As OracleDbType)
            ParameterName = name
            OracleDbType = type
        End Sub

        Public Sub New(ByVal name As String, ByVal type As OracleDbType, ByVal direction As ParameterDirection)
            Me.New(name, type)
            Me.Direction = direction
        End Sub

        Public Sub New(ByVal name As String, ByVal type As OracleDbType, ByVal size As Integer, ByVal value As Object, ByVal direction As ParameterDirection)
            Me.New(name, type, direction)
            Me.Size = size
            Me.Value = value
        End Sub
    End Class

    Public Class OracleParameterCollection
        Inherits List(Of OracleParameter)

        Public Overloads Function Add(ByVal name As String, ByVal type As OracleDbType) As OracleParameter
            Dim p As New OracleParameter(name, type)
            Add(p)
            Return p
        End Function
    End Class

    Public Class OracleCommand
        Implements IDisposable
        Public Property CommandText As String
        Public Property CommandType As CommandType = CommandType.Text
        Public Property CommandTimeout As Integer = 30
        Public Property Connection As OracleConnection
        Public Property Transaction As OracleTransaction
        Public ReadOnly Property Parameters As New OracleParameterCollection

        Public Sub New()
        End Sub

        Public Sub New(ByVal commandText As String)
            Me.CommandText = commandText
        End Sub

        Public Sub New(ByVal commandText As String, ByVal connection As OracleConnection)
            Me.New(commandText)
            Me.Connection = connection
        End Sub

        Public Function ExecuteNonQuery() As Integer
            Throw OracleConnection.NotOpen()
        End Function

        Public Function ExecuteScalar() As Object
            Throw OracleConnection.NotOpen()
        End Function

        Public Sub Dispose() Implements IDisposable.Dispose
        End Sub
    End Class

    Public Class OracleDataAdapter
        Implements IDisposable
        Public Property SelectCommand As OracleCommand

        Public Sub New()
        End Sub

        Public Sub New(ByVal selectCommand As OracleCommand)
            Me.SelectCommand = selectCommand
        End Sub

        Public Sub New(ByVal selectCommandText As String, ByVal connection As OracleConnection)
            Me.New(New OracleCommand(selectCommandText, connection))
        End Sub

        ''' <summary>Like any adapter, opens its command's connection itself, which fails here.</summary>
        Public Function Fill(ByVal dataSet As DataSet) As Integer
            SelectCommand.Connection.Open()
            Return 0
        End Function

        Public Function Fill(ByVal dataSet As DataSet, ByVal srcTable As String) As Integer
            SelectCommand.Connection.Open()
            Return 0
        End Function

        Public Function Fill(ByVal dataTable As DataTable) As Integer
            SelectCommand.Connection.Open()
            Return 0
        End Function

        Public Sub Dispose() Implements IDisposable.Dispose
        End Sub
    End Class

    Public Class OracleBulkCopy
        Implements IDisposable
        Public Property DestinationTableName As String

        Public Sub New(ByVal connection As OracleConnection, ByVal options As OracleBulkCopyOptions)
        End Sub

        Public Sub WriteToServer(ByVal table As DataTable)
            Throw OracleConnection.NotOpen()
        End Sub

        Public Sub Close()
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
        End Sub
    End Class

End Namespace
