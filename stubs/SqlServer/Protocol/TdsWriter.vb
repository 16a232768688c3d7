' SQL Server stand-in: builds the tokens of a TDS response (little-endian, UCS-2 strings).
Imports System.IO
Imports System.Text
Imports SqlServer.Engine

Namespace Protocol
    Friend Class TdsWriter
        Inherits BinaryWriter

        Public Sub New()
            MyBase.New(New MemoryStream(), Encoding.Unicode)
        End Sub

        Public Function ToArray() As Byte()
            Flush()
            Return DirectCast(BaseStream, MemoryStream).ToArray()
        End Function

        Public Sub Unicode(s As String)
            Write(Encoding.Unicode.GetBytes(s))
        End Sub

        Public Sub BVarChar(s As String)
            s = If(s, "")
            Write(CByte(s.Length))
            Unicode(s)
        End Sub

        Public Sub UsVarChar(s As String)
            s = If(s, "")
            Write(CUShort(s.Length))
            Unicode(s)
        End Sub

        ' DONE (&HFD), DONEPROC (&HFE) or DONEINPROC (&HFF): status 1 more, 2 error, &H10 count, &H20
        ' attention; command &HC1 (SELECT) keeps a result set's rows out of the rows affected.
        Public Sub Done(token As Byte, status As Integer, count As Long, Optional command As Integer = 0)
            Write(token)
            Write(CUShort(status))
            Write(CUShort(command))
            Write(count)
        End Sub

        ' ERROR (severity 11 and above) or INFO token.
        Public Sub Message(e As ErrorItem)
            Dim body As New TdsWriter
            body.Write(e.Number)
            body.Write(e.State)
            body.Write(e.Severity)
            body.UsVarChar(e.Message)
            body.BVarChar("")
            body.BVarChar(e.Procedure)
            body.Write(e.LineNumber)
            Dim b = body.ToArray()
            Write(CByte(If(e.Severity >= 11, &HAA, &HAB)))
            Write(CUShort(b.Length))
            Write(b)
        End Sub

        Public Sub Message(number As Integer, severity As Byte, text As String)
            Message(New ErrorItem With {.Number = number, .Severity = severity, .State = 1, .Message = text})
        End Sub

        ' ENVCHANGE: a String value goes as B_VARCHAR, a Byte() value as B_VARBYTE.
        Public Sub EnvChange(type As Byte, newValue As Object, oldValue As Object)
            Dim body As New TdsWriter
            body.Write(type)
            For Each v In {newValue, oldValue}
                If TypeOf v Is String Then
                    body.BVarChar(CStr(v))
                Else
                    body.Write(CByte(DirectCast(v, Byte()).Length))
                    body.Write(DirectCast(v, Byte()))
                End If
            Next
            Dim b = body.ToArray()
            Write(CByte(&HE3))
            Write(CUShort(b.Length))
            Write(b)
        End Sub
    End Class
End Namespace
