' Stand-in for Microsoft SQL Server: a TDS server on the loopback address that the program's SqlClient
' talks to, handing the work to MariaDB. This file starts it: sqlserver.exe [--port 1433]
' [--socket /run/elronix-mariadb/mysqld.sock] [--user root].
Module Program
    Public Port As Integer = 1433
    Public Socket As String = "/run/elronix-mariadb/mysqld.sock"
    Public User As String = "root"

    Sub Main(args As String())
        For i = 0 To args.Length - 2
            Select Case args(i)
                Case "--port" : Port = CInt(args(i + 1))
                Case "--socket" : Socket = args(i + 1)
                Case "--user" : User = args(i + 1)
            End Select
        Next
        Dim listeners As New List(Of TcpListener)
        ' Listens only on the loopback addresses, so unlike SQL Server with TCP/IP enabled it
        ' takes no connections from other machines.
        For Each ip In {IPAddress.Loopback, IPAddress.IPv6Loopback}
            Try
                Dim l As New TcpListener(ip, Port)
                l.Start()
                listeners.Add(l)
            Catch ex As SocketException
                If ip Is IPAddress.Loopback Then Throw
            End Try
        Next
        Console.WriteLine("SQL Server stand-in on port " & Port & ", MariaDB at " & Socket)
        For Each l In listeners.Skip(1)
            Dim t As New Thread(Sub() Accept(l)) With {.IsBackground = True}
            t.Start()
        Next
        Accept(listeners(0))
    End Sub

    Private Sub Accept(l As TcpListener)
        Do
            Dim c = l.AcceptTcpClient()
            Dim t As New Thread(Sub() RunSession(c)) With {.IsBackground = True}
            t.Start()
        Loop
    End Sub

    Private Sub RunSession(c As TcpClient)
        Try
            c.NoDelay = True
            Using s As New TdsSession(c.GetStream())
                s.Run()
            End Using
        Catch ex As Exception
            Console.Error.WriteLine(ex.ToString())
        Finally
            c.Close()
        End Try
    End Sub

    ''' <summary>The MariaDB connection string for a database.</summary>
    Public Function MariaDb(database As String) As String
        Return New MySqlConnectionStringBuilder With {.Server = Socket, .ConnectionProtocol = MySqlConnectionProtocol.UnixSocket,
            .UserID = User, .Database = database, .AllowUserVariables = True, .ConvertZeroDateTime = True,
            .Pooling = False, .NoBackslashEscapes = True, .CharacterSet = "utf8mb4", .DefaultCommandTimeout = 0}.ConnectionString
    End Function
End Module
