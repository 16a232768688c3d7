' SQL Server stand-in: one client connection speaking TDS 7.4 (PRELOGIN, LOGIN7, SQL batch, RPC,
' transaction manager requests, bulk load, attention), with its own engine session.
Imports System.IO
Imports System.Net.Sockets
Imports System.Text
Imports System.Text.RegularExpressions
Imports SqlServer.Engine

Namespace Protocol
    Friend Class TdsConnection
        Private ReadOnly Listener As TdsListener
        Private ReadOnly Client As TcpClient
        Private ReadOnly Stream As NetworkStream
        Private Session As Session
        Private LoginDatabase As String
        Private PacketSize As Integer = 4096
        Private Descriptor As Long      ' the open transaction's descriptor (ENVCHANGE 8)
        Private BulkTable As String     ' table of the last "insert bulk"

        Public Sub New(listener As TdsListener, client As TcpClient)
            Me.Listener = listener
            Me.Client = client
            client.NoDelay = True
            Stream = client.GetStream()
        End Sub

        Public Sub Run()
            Try
                Dim type As Byte, status As Byte
                Dim m = ReadMessage(type, status)
                If m IsNot Nothing AndAlso type = &H12 Then
                    Send(PreLoginResponse())
                    m = ReadMessage(type, status)
                End If
                If m Is Nothing OrElse type <> &H10 OrElse Not Login(m) Then Return
                Do
                    m = ReadMessage(type, status)
                    If m Is Nothing Then Return
                    ' SqlClient sends an attention (6) once the response is in: it is acknowledged.
                    If type = 6 Then
                        Dim w As New TdsWriter
                        w.Done(&HFD, &H20, 0)
                        Send(w.ToArray())
                    ElseIf type <> 0 Then
                        Send(Execute(type, status, m).ToArray())
                    End If
                Loop
            Catch ex As IOException
            Catch ex As Exception
                Console.Error.WriteLine(ex)
            Finally
                If Session IsNot Nothing Then Session.Dispose()
                Client.Close()
            End Try
        End Sub

        Private Function Execute(type As Byte, status As Byte, m As Byte()) As TdsWriter
            Dim w As New TdsWriter
            Try
                If (status And &H18) <> 0 Then
                    ' Reset of a pooled connection: a fresh session in the login's database.
                    Session.Dispose()
                    Session = Listener.Engine.CreateSession(LoginDatabase)
                    Descriptor = 0
                    w.EnvChange(18, New Byte() {}, New Byte() {})
                End If
                Select Case type
                    Case 1 : Batch(m, w)
                    Case 3 : Rpc(m, w)
                    Case 7 : BulkLoad(m, w)
                    Case 14 : TransactionRequest(m, w)
                End Select
            Catch ex As Exception
                Console.Error.WriteLine(ex)
                w = New TdsWriter
                w.Message(If(TypeOf ex Is EngineException, DirectCast(ex, EngineException).Number, 50000), 16, ex.Message)
                w.Done(&HFD, 2, 0)
            End Try
            Return w
        End Function

        ' One message, all its packets; Nothing when the client has gone. A message the client
        ' marked to be ignored comes back with type 0.
        Private Function ReadMessage(ByRef type As Byte, ByRef status As Byte) As Byte()
            Dim body As New MemoryStream, header(7) As Byte, first = True
            Do
                If Not Fill(header) Then Return Nothing
                If first Then type = header(0) : status = header(1) : first = False
                Dim data((CInt(header(2)) << 8 Or header(3)) - 9) As Byte
                If Not Fill(data) Then Return Nothing
                body.Write(data, 0, data.Length)
                If (header(1) And 1) <> 0 Then
                    If (header(1) And 2) <> 0 Then type = 0
                    Return body.ToArray()
                End If
            Loop
        End Function

        Private Function Fill(buffer As Byte()) As Boolean
            Dim done = 0
            While done < buffer.Length
                Dim n = Stream.Read(buffer, done, buffer.Length - done)
                If n = 0 Then Return False
                done += n
            End While
            Return True
        End Function

        ' A response (packet type 4) in packets of the negotiated size.
        Private Sub Send(payload As Byte())
            Dim out As New MemoryStream, pos = 0, id = 1
            Do
                Dim n = Math.Min(PacketSize - 8, payload.Length - pos)
                Dim last = pos + n >= payload.Length
                out.Write(New Byte() {4, CByte(If(last, 1, 0)), CByte((n + 8) >> 8), CByte((n + 8) And 255), 0, 0, CByte(id And 255), 0}, 0, 8)
                out.Write(payload, pos, n)
                pos += n
                id += 1
                If last Then Exit Do
            Loop
            Stream.Write(out.GetBuffer(), 0, CInt(out.Length))
        End Sub

        ' VERSION 11.0.2100, ENCRYPTION not supported, INSTOPT matched, THREADID, MARS off.
        Private Shared Function PreLoginResponse() As Byte()
            Dim options As Byte()() = {New Byte() {11, 0, 8, 52, 0, 0}, New Byte() {2}, New Byte() {0}, New Byte() {0, 0, 0, 0}, New Byte() {0}}
            Dim w As New TdsWriter, offset = options.Length * 5 + 1
            For i = 0 To options.Length - 1
                w.Write(CByte(i))
                w.Write(CByte(offset >> 8)) : w.Write(CByte(offset And 255))
                w.Write(CByte(0)) : w.Write(CByte(options(i).Length))
                offset += options(i).Length
            Next
            w.Write(CByte(&HFF))
            For Each o In options
                w.Write(o)
            Next
            Return w.ToArray()
        End Function

        ' LOGIN7: SQL login against the settings, and a database that exists.
        Private Function Login(m As Byte()) As Boolean
            Dim field = Function(at As Integer) Encoding.Unicode.GetString(m, BitConverter.ToUInt16(m, at), BitConverter.ToUInt16(m, at + 2) * 2)
            Dim secret = m.Skip(BitConverter.ToUInt16(m, 44)).Take(BitConverter.ToUInt16(m, 46) * 2).Select(Function(x) CByte(((x Xor &HA5) >> 4) Or (((x Xor &HA5) And 15) << 4))).ToArray()
            Dim user = field(40), database = field(68)
            If database = "" Then database = "master"
            Dim w As New TdsWriter
            If Not String.Equals(user, Listener.User, StringComparison.OrdinalIgnoreCase) OrElse Encoding.Unicode.GetString(secret) <> Listener.Password Then
                w.Message(18456, 14, "Login failed for user '" & user & "'.")
            ElseIf Not Listener.Engine.DatabaseExists(database) Then
                w.Message(4060, 11, "Cannot open database """ & database & """ requested by the login. The login failed.")
                w.Message(18456, 14, "Login failed for user '" & user & "'.")
            Else
                Try
                    Session = Listener.Engine.CreateSession(database)
                Catch ex As EngineException
                    w.Message(ex.Number, 11, ex.Message)
                    w.Message(18456, 14, "Login failed for user '" & user & "'.")
                End Try
            End If
            If Session Is Nothing Then
                w.Done(&HFD, 2, 0)
                Send(w.ToArray())
                Return False
            End If
            LoginDatabase = database
            Dim ack As New TdsWriter
            ack.Write(CByte(1))
            ack.Write(New Byte() {&H74, 0, 0, 4})
            ack.BVarChar("Microsoft SQL Server")
            ack.Write(New Byte() {11, 0, 8, 52})
            Dim b = ack.ToArray()
            w.Write(CByte(&HAD))
            w.Write(CUShort(b.Length))
            w.Write(b)
            Dim size = Math.Max(512, Math.Min(32767, BitConverter.ToInt32(m, 8)))
            w.EnvChange(1, database, "master")
            w.EnvChange(7, TdsType.Collation, New Byte() {})
            w.EnvChange(4, CStr(size), CStr(PacketSize))
            w.Done(&HFD, 0, 0)
            Send(w.ToArray())
            PacketSize = size
            Return True
        End Function

        Private Sub Batch(m As Byte(), w As TdsWriter)
            Dim r As New TdsReader(m)
            r.SkipAllHeaders()
            Dim sql = r.ReadUnicode((m.Length - r.Position) \ 2)
            Dim bulk = Regex.Match(sql, "^\s*insert\s+bulk\s+([^\s(]+)", RegexOptions.IgnoreCase)
            If bulk.Success Then
                ' SqlBulkCopy: the rows follow in a bulk load message.
                BulkTable = bulk.Groups(1).Value.Split("."c).Last().Trim("["c, "]"c)
                w.Done(&HFD, 0, 0)
                Return
            End If
            Dim depth = Session.TransactionDepth
            Dim failed = WriteItems(w, Session.ExecuteBatch(sql, New List(Of Parameter)), &HFD)
            TransactionChanged(w, depth, False)
            w.Done(&HFD, If(failed, 2, 0), 0)
        End Sub

        ' RPC: sp_executesql (by name or ProcID 10) or a procedure by name; output parameters come
        ' back as RETURNVALUE tokens after the RETURNSTATUS.
        Private Sub Rpc(m As Byte(), w As TdsWriter)
            Dim r As New TdsReader(m)
            r.SkipAllHeaders()
            Do
                Dim name As String, n = r.ReadUInt16()
                If n = &HFFFF Then
                    name = If(r.ReadUInt16() = 10, "sp_executesql", "")
                Else
                    name = r.ReadUnicode(n)
                End If
                r.ReadUInt16()
                Dim ps As New List(Of Parameter), types As New List(Of TdsType)
                While Not r.AtEnd AndAlso r.Peek() <> &H80 AndAlso r.Peek() <> &HFF
                    Dim p As New Parameter With {.Name = r.ReadBVarChar(), .IsOutput = (r.ReadByte() And 1) <> 0}
                    Dim t = TdsType.ReadInfo(r)
                    p.TypeName = t.Declaration
                    p.Value = t.ReadValue(r)
                    ps.Add(p)
                    types.Add(t)
                End While
                Dim last = r.AtEnd
                Dim depth = Session.TransactionDepth, result As BatchResult
                If name.EndsWith("sp_executesql", StringComparison.OrdinalIgnoreCase) Then
                    result = Session.ExecuteBatch(CStr(ps(0).Value), ps.Skip(2).ToList())
                Else
                    result = Session.ExecuteProcedure(name, ps)
                End If
                Dim failed = WriteItems(w, result, &HFF)
                w.Write(CByte(&H79))
                w.Write(If(result.ReturnValue, 0))
                For i = 0 To ps.Count - 1
                    If Not ps(i).IsOutput Then Continue For
                    Dim v As Object = Nothing
                    If Not result.OutputValues.TryGetValue(ps(i).Name, v) Then v = ps(i).Value
                    Dim t = TdsType.ForColumn(New ColumnInfo With {.TypeName = types(i).Name, .MaxLength = types(i).Length, .Precision = types(i).Precision, .Scale = types(i).Scale}, {v})
                    w.Write(CByte(&HAC))
                    w.Write(CUShort(i))
                    w.BVarChar(ps(i).Name)
                    w.Write(CByte(1))
                    w.Write(0)
                    w.Write(CUShort(9))
                    t.WriteInfo(w)
                    t.WriteValue(w, v)
                Next
                TransactionChanged(w, depth, False)
                w.Done(&HFE, If(failed, 2, 0) Or If(last, 0, 1), 0)
                If last Then Exit Do
                r.ReadByte()
            Loop
        End Sub

        ' A batch's items in order: result sets, row counts, errors and messages. True if one failed.
        Private Function WriteItems(w As TdsWriter, result As BatchResult, doneToken As Byte) As Boolean
            Dim failed = False
            For Each item In result.Items
                If TypeOf item Is ResultSet Then
                    Dim rs = DirectCast(item, ResultSet)
                    If rs.Columns.Count = 0 Then Continue For
                    Dim types = rs.Columns.Select(Function(c, i) TdsType.ForColumn(c, rs.Rows.Select(Function(row) row(i)))).ToList()
                    w.Write(CByte(&H81))
                    w.Write(CUShort(types.Count))
                    For i = 0 To types.Count - 1
                        w.Write(0)
                        w.Write(CUShort(If(rs.Columns(i).Nullable, 9, 8) Or If(rs.Columns(i).IsIdentity, &H10, 0)))
                        types(i).WriteInfo(w)
                        w.BVarChar(rs.Columns(i).Name)
                    Next
                    For Each row In rs.Rows
                        w.Write(CByte(&HD1))
                        For i = 0 To types.Count - 1
                            types(i).WriteValue(w, row(i))
                        Next
                    Next
                    w.Done(doneToken, &H11, rs.Rows.Count, &HC1)
                ElseIf TypeOf item Is RowCount Then
                    w.Done(doneToken, &H11, DirectCast(item, RowCount).Count)
                Else
                    Dim e = DirectCast(item, ErrorItem)
                    w.Message(e)
                    If e.Severity >= 11 Then
                        failed = True
                        w.Done(doneToken, 3, 0)
                    End If
                End If
            Next
            If result.DatabaseChanged IsNot Nothing Then w.EnvChange(1, result.DatabaseChanged, "")
            Return failed
        End Function

        ' Transaction manager requests of SqlTransaction: begin (5), commit (7), rollback (8), save (9);
        ' SqlClient gives a savepoint name's length in bytes.
        Private Sub TransactionRequest(m As Byte(), w As TdsWriter)
            Dim r As New TdsReader(m)
            r.SkipAllHeaders()
            Dim depth = Session.TransactionDepth, kind = r.ReadUInt16()
            Select Case kind
                Case 5 : Session.BeginTransaction()
                Case 7 : Session.CommitTransaction()
                Case 8
                    Dim name = r.ReadUnicode(r.ReadByte() \ 2)
                    Session.RollbackTransaction(If(name = "", Nothing, name))
                Case 9 : Session.SaveTransaction(r.ReadUnicode(r.ReadByte() \ 2))
            End Select
            TransactionChanged(w, depth, kind = 8)
            w.Done(&HFD, 0, 0)
        End Sub

        ' ENVCHANGE when a transaction began (8) or ended (9 commit, 10 rollback).
        Private Sub TransactionChanged(w As TdsWriter, depth As Integer, rolledBack As Boolean)
            If depth = 0 AndAlso Session.TransactionDepth > 0 Then
                Descriptor += 1
                w.EnvChange(8, BitConverter.GetBytes(Descriptor), New Byte() {})
            ElseIf depth > 0 AndAlso Session.TransactionDepth = 0 Then
                w.EnvChange(CByte(If(rolledBack, 10, 9)), New Byte() {}, BitConverter.GetBytes(Descriptor))
            End If
        End Sub

        ' Bulk load: COLMETADATA, ROW tokens, DONE, into the table of the "insert bulk" before it.
        Private Sub BulkLoad(m As Byte(), w As TdsWriter)
            Dim r As New TdsReader(m)
            r.ReadByte()
            Dim types As New List(Of TdsType), names As New List(Of String), rows As New List(Of Object())
            For i = 1 To r.ReadUInt16()
                r.ReadInt32()
                r.ReadUInt16()
                types.Add(TdsType.ReadInfo(r))
                names.Add(r.ReadBVarChar())
            Next
            While r.ReadByte() = &HD1
                Dim row(types.Count - 1) As Object
                For i = 0 To types.Count - 1
                    row(i) = types(i).ReadValue(r)
                Next
                rows.Add(row)
            End While
            w.Done(&HFD, &H10, Session.BulkInsert(BulkTable, names, rows))
        End Sub
    End Class
End Namespace
