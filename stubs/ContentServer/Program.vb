' Stand-in for the vendor content service: the command line. "ContentServer.exe <port> <storeFolder>"
' serves http://127.0.0.1:<port>/ until the process is killed.
Imports System.Threading

Module Program

    Sub Main(args As String())
        If args.Length < 2 Then
            Console.WriteLine("usage: ContentServer.exe <port> <storeFolder>")
            Environment.Exit(2)
        End If
        Dim prefix As String = "http://127.0.0.1:" & args(0) & "/"
        Server.Start(prefix, args(1))
        Console.WriteLine("listening on " & prefix)
        Thread.Sleep(Timeout.Infinite)
    End Sub

End Module
