' SQL Server stand-in: the TDS listener on 127.0.0.1 (one thread per client connection) and the
' SQL Server Browser answer (SSRP, UDP 1434) that gives named-instance clients this listener's port.
Imports System.Net
Imports System.Net.Sockets
Imports System.Text
Imports System.Threading
Imports SqlServer.Engine

Namespace Protocol
    Friend Class TdsListener
        Public ReadOnly Engine As Server
        Public ReadOnly User As String
        Public ReadOnly Password As String
        Private ReadOnly Tcp As TcpListener

        Public Sub New(engine As Server, port As Integer, user As String, password As String)
            Me.Engine = engine
            Me.User = user
            Me.Password = password
            Tcp = New TcpListener(IPAddress.Loopback, port)
        End Sub

        Public ReadOnly Property Port As Integer
            Get
                Return DirectCast(Tcp.LocalEndpoint, IPEndPoint).Port
            End Get
        End Property

        Public Sub Start()
            Tcp.Start()
            Try
                Dim udp As New UdpClient(New IPEndPoint(IPAddress.Loopback, 1434))
                Dim t As New Thread(Sub() Browse(udp)) With {.IsBackground = True}
                t.Start()
            Catch ex As SocketException
                Console.Error.WriteLine("SQL Server Browser (UDP 1434) not started: " & ex.Message)
            End Try
        End Sub

        Public Sub Run()
            Do
                Dim connection As New TdsConnection(Me, Tcp.AcceptTcpClient())
                Dim t As New Thread(AddressOf connection.Run) With {.IsBackground = True}
                t.Start()
            Loop
        End Sub

        ' SSRP: a request for an instance (CLNT_UCAST_INST, 4) is answered (SVR_RESP, 5) with this
        ' listener's TCP port, whatever the instance name.
        Private Sub Browse(udp As UdpClient)
            Do
                Try
                    Dim from As IPEndPoint = Nothing
                    Dim request = udp.Receive(from)
                    If request.Length < 2 OrElse request(0) <> 4 Then Continue Do
                    Dim instance = Encoding.ASCII.GetString(request, 1, request.Length - 1).TrimEnd(ChrW(0))
                    Dim text = Encoding.ASCII.GetBytes("ServerName;" & Environment.MachineName & ";InstanceName;" & instance &
                                                       ";IsClustered;No;Version;11.0.2100.60;tcp;" & Port & ";;")
                    Dim answer = New Byte() {5, CByte(text.Length And 255), CByte(text.Length >> 8)}.Concat(text).ToArray()
                    udp.Send(answer, answer.Length, from)
                Catch ex As SocketException
                End Try
            Loop
        End Sub
    End Class
End Namespace
