' Mail server stand-in: an SMTP server on 127.0.0.1 (the SmtpServer package) that offers STARTTLS
' with its own certificate, accepts AUTH only after TLS and only for its one user, and writes each
' message it receives to <folder>/<time>-<n>.eml. "--port N", "--data DIR", "--user U" and
' "--password P" set it up (defaults 2525, "mail", mailer@campus.test, Mail#2024). The certificate
' (CN localhost, for 127.0.0.1 and localhost) is made once and kept as server.pfx in the folder;
' its public part is server.crt, for the client's trust store. Prints "listening on 127.0.0.1:PORT".
Imports System.Buffers
Imports System.IO
Imports System.Net
Imports System.Security
Imports System.Security.Cryptography
Imports System.Security.Cryptography.X509Certificates
Imports System.Threading
Imports SmtpServer
Imports SmtpServer.Authentication
Imports SmtpServer.Protocol
Imports SmtpServer.Storage

Module Program
    Sub Main(args As String())
        Dim port = 2525, folder = "mail", user = "mailer@campus.test", password = "Mail#2024"
        For i = 0 To args.Length - 2
            If args(i) = "--port" Then port = CInt(args(i + 1))
            If args(i) = "--data" Then folder = args(i + 1)
            If args(i) = "--user" Then user = args(i + 1)
            If args(i) = "--password" Then password = args(i + 1)
        Next
        folder = Path.GetFullPath(folder)
        Directory.CreateDirectory(folder)
        Dim cert = ServerCertificate(folder)
        Dim options = New SmtpServerOptionsBuilder().ServerName("localhost").
            Endpoint(Sub(b) b.Endpoint(New IPEndPoint(IPAddress.Loopback, port)).Certificate(cert).SupportedSslProtocols(Authentication.SslProtocols.Tls Or Authentication.SslProtocols.Tls11 Or Authentication.SslProtocols.Tls12 Or Authentication.SslProtocols.Tls13).AllowUnsecureAuthentication(False).AuthenticationRequired(True)).
            Build()
        Dim services As New ComponentModel.ServiceProvider()
        services.Add(New FolderStore(folder))
        services.Add(New DelegatingUserAuthenticator(Function(u As String, p As String) u = user AndAlso p = password))
        Dim server As New SmtpServer.SmtpServer(options, services)
        Dim running = server.StartAsync(CancellationToken.None)
        Console.WriteLine("listening on 127.0.0.1:" & port)
        running.Wait()
    End Sub

    ' The server's certificate, kept in the folder so that a client that trusts it once keeps trusting it.
    Private Function ServerCertificate(folder As String) As X509Certificate2
        Dim pfx = Path.Combine(folder, "server.pfx")
        If Not File.Exists(pfx) Then
            Using key = RSA.Create(2048)
                Dim req As New CertificateRequest("CN=localhost", key, HashAlgorithmName.SHA256, RSASignaturePadding.Pkcs1)
                Dim san As New SubjectAlternativeNameBuilder()
                san.AddDnsName("localhost")
                san.AddIpAddress(IPAddress.Loopback)
                req.CertificateExtensions.Add(san.Build())
                req.CertificateExtensions.Add(New X509BasicConstraintsExtension(True, False, 0, True))
                Using made = req.CreateSelfSigned(DateTimeOffset.Now.AddDays(-1), DateTimeOffset.Now.AddYears(10))
                    File.WriteAllBytes(pfx, made.Export(X509ContentType.Pfx))
                    File.WriteAllText(Path.Combine(folder, "server.crt"), made.ExportCertificatePem() & vbLf)
                End Using
            End Using
        End If
        Return X509CertificateLoader.LoadPkcs12FromFile(pfx, Nothing)
    End Function

    ' Writes each message as received, numbered in arrival order.
    Private Class FolderStore
        Inherits MessageStore
        Private ReadOnly strFolder As String
        Private intCount As Integer

        Public Sub New(folder As String)
            strFolder = folder
        End Sub

        Public Overrides Function SaveAsync(context As ISessionContext, transaction As IMessageTransaction, buffer As ReadOnlySequence(Of Byte), cancellationToken As CancellationToken) As Task(Of SmtpResponse)
            Dim n = Interlocked.Increment(intCount)
            Dim strFile = Path.Combine(strFolder, Date.Now.ToString("yyyyMMdd-HHmmss-fff") & "-" & n & ".eml")
            System.IO.File.WriteAllBytes(strFile, buffer.ToArray())
            Console.WriteLine("message from " & Address(transaction.From) & " to " & String.Join(", ", transaction.To.Select(AddressOf Address)) & ": " & strFile)
            Return Task.FromResult(SmtpResponse.Ok)
        End Function

        Private Shared Function Address(box As Mail.IMailbox) As String
            Return box.User & "@" & box.Host
        End Function
    End Class
End Module
