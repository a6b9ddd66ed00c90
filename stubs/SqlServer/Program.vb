' SQL Server stand-in for YDERPSYS: a small TDS server that System.Data.SqlClient talks to as to SQL
' Server, handing every statement (translated from T-SQL) on to one SQLite database file.
' Usage: dotnet SqlServer.dll <port> <sqlite-db-file> <schema.sql>
' A new database file (absent, empty or without tables) first gets the tables and start data of schema.sql.

Module Program
    Function Main(args As String()) As Integer
        If args.Length < 3 Then
            Console.Error.WriteLine("usage: SqlServer <port> <sqlite-db-file> <schema.sql>")
            Return 2
        End If
        Dim port = Integer.Parse(args(0))
        Dim db As New Database(args(1))
        db.LoadMap()
        If db.IsEmpty Then
            Try
                db.RunScript(args(2))
            Catch ex As Exception
                Console.Error.WriteLine("schema: " & ex.Message)
                Return 1
            End Try
        End If
        Dim listener As New TcpListener(IPAddress.Loopback, port)
        listener.Start()
        Console.WriteLine("listening on 127.0.0.1:" & port)
        Console.Out.Flush()
        Do
            Dim client = listener.AcceptTcpClient()
            client.NoDelay = True
            Dim session As New TdsSession(client, db)
            Dim t As New Thread(AddressOf session.Run) With {.IsBackground = True}
            t.Start()
        Loop
    End Function
End Module
