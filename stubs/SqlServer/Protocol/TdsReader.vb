' SQL Server stand-in: reads the little-endian fields of a TDS message received whole.
Imports System.Text

Namespace Protocol
    Friend Class TdsReader
        Private ReadOnly Data As Byte()
        Public Position As Integer

        Public Sub New(data As Byte())
            Me.Data = data
        End Sub

        Public ReadOnly Property AtEnd As Boolean
            Get
                Return Position >= Data.Length
            End Get
        End Property

        Public Function Peek() As Byte
            Return Data(Position)
        End Function

        Public Function ReadByte() As Byte
            Position += 1
            Return Data(Position - 1)
        End Function

        Public Function ReadBytes(count As Integer) As Byte()
            Dim b(count - 1) As Byte
            Array.Copy(Data, Position, b, 0, count)
            Position += count
            Return b
        End Function

        Public Function ReadUInt16() As Integer
            Position += 2
            Return BitConverter.ToUInt16(Data, Position - 2)
        End Function

        Public Function ReadInt32() As Integer
            Position += 4
            Return BitConverter.ToInt32(Data, Position - 4)
        End Function

        Public Function ReadInt64() As Long
            Position += 8
            Return BitConverter.ToInt64(Data, Position - 8)
        End Function

        Public Function ReadUnicode(chars As Integer) As String
            Position += chars * 2
            Return Encoding.Unicode.GetString(Data, Position - chars * 2, chars * 2)
        End Function

        Public Function ReadBVarChar() As String
            Return ReadUnicode(ReadByte())
        End Function

        Public Function ReadUsVarChar() As String
            Return ReadUnicode(ReadUInt16())
        End Function

        ' ALL_HEADERS before a batch, an RPC or a transaction request: their total length comes first.
        Public Sub SkipAllHeaders()
            Position += BitConverter.ToInt32(Data, Position)
        End Sub
    End Class
End Namespace
