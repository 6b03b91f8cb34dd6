' Stand-in for SQL Server (a replacement, not the real product): a small TDS 7.4 server for the
' SqlClient of Mono, handing the SQL on to MariaDB through MySqlConnector.
' Usage: SqlServer.exe [port] [MariaDB connection string without user, password and database]

Module Program

    Sub Main(ByVal args() As String)
        Dim port As Integer = If(args.Length > 0, CInt(args(0)), 1433)
        Dim mariaDb As String = If(args.Length > 1, args(1), "Server=127.0.0.1;Port=3306")
        Dim listener As New TcpListener(IPAddress.Loopback, port)
        listener.Start()
        Do
            Dim session As New TdsSession(listener.AcceptTcpClient(), mariaDb)
            Dim worker As New Thread(AddressOf session.Run) With {.IsBackground = True}
            worker.Start()
        Loop
    End Sub

End Module
