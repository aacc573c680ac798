' Stand-in for a DX cluster node: starts the cluster server on 127.0.0.1.
' Usage: ClusterServer.exe [port] [users file]; the port defaults to 7300 (the shipped "Local"
' cluster row) and the users file to users.txt beside the program.
Imports System.IO
Imports System.Threading

Module Program

    Sub Main(ByVal args() As String)
        Dim port As Integer = If(args.Length > 0, CInt(args(0)), 7300)
        Dim users As String = If(args.Length > 1, args(1), Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "users.txt"))
        Dim srv As New Server(port, users)
        srv.Start()
        Console.WriteLine("Cluster " & Server.NodeCall & " listening on 127.0.0.1:" & srv.Port.ToString & " (Ctrl+C ends it)")
        Thread.Sleep(Timeout.Infinite)
    End Sub

End Module
