' SMS gateway stand-in: an HTTP listener on 127.0.0.1. "GET /sms?to=NUMBER&text=MESSAGE" (other
' parameters, such as a user name, are taken and ignored) appends one line "time<TAB>NUMBER<TAB>MESSAGE"
' to <folder>/sms.txt and answers "OK <n>"; a request without a number or a text gets 400 and is not
' recorded. "--port N" and "--data DIR" set it up (defaults 8095 and "sms"). Prints
' "listening on 127.0.0.1:PORT" once ready.
Imports System.IO
Imports System.Net
Imports System.Text

Module Program
    Sub Main(args As String())
        Dim port = 8095, folder = "sms"
        For i = 0 To args.Length - 2
            If args(i) = "--port" Then port = CInt(args(i + 1))
            If args(i) = "--data" Then folder = args(i + 1)
        Next
        Directory.CreateDirectory(folder)
        Dim strLog = Path.Combine(Path.GetFullPath(folder), "sms.txt")
        Dim listener As New HttpListener()
        listener.Prefixes.Add("http://127.0.0.1:" & port & "/")
        listener.Start()
        Console.WriteLine("listening on 127.0.0.1:" & port)
        Dim intCount = 0
        Do
            Dim ctx = listener.GetContext()
            Dim strTo = ctx.Request.QueryString("to"), strText = ctx.Request.QueryString("text")
            Dim strAnswer As String
            If ctx.Request.Url.AbsolutePath.TrimEnd("/"c) <> "/sms" Then
                ctx.Response.StatusCode = 404
                strAnswer = "ERROR unknown path"
            ElseIf String.IsNullOrEmpty(strTo) OrElse String.IsNullOrEmpty(strText) Then
                ctx.Response.StatusCode = 400
                strAnswer = "ERROR to and text are required"
            Else
                intCount += 1
                File.AppendAllText(strLog, Date.Now.ToString("yyyy-MM-dd HH:mm:ss") & vbTab & strTo & vbTab & strText.Replace(vbCr, " ").Replace(vbLf, " ") & vbLf)
                strAnswer = "OK " & intCount
                Console.WriteLine("sms to " & strTo & ": " & strText)
            End If
            Dim bytes = Encoding.UTF8.GetBytes(strAnswer)
            ctx.Response.ContentType = "text/plain"
            ctx.Response.OutputStream.Write(bytes, 0, bytes.Length)
            ctx.Response.Close()
        Loop
    End Sub
End Module
