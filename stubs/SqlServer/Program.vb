' SQL Server stand-in: a TDS listener on 127.0.0.1 that keeps each database as a SQLite file and
' runs the T-SQL the program sends. Settings in App.config (Port, User, Password, DataFolder);
' "--port N" and "--data DIR" override them. Prints "listening on 127.0.0.1:PORT" once ready.
Imports System.Configuration
Imports System.IO

Module Program
    Sub Main(args As String())
        Dim settings = ConfigurationManager.AppSettings
        Dim port = CInt(If(settings("Port"), "1433"))
        Dim folder = If(settings("DataFolder"), "data")
        For i = 0 To args.Length - 2
            If args(i) = "--port" Then port = CInt(args(i + 1))
            If args(i) = "--data" Then folder = args(i + 1)
        Next
        Dim listener As New Protocol.TdsListener(New Engine.Server(Path.GetFullPath(folder)), port,
                                                 If(settings("User"), "sa"), If(settings("Password"), ""))
        listener.Start()
        Console.WriteLine("listening on 127.0.0.1:" & listener.Port)
        listener.Run()
    End Sub
End Module
