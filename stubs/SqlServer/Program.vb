' Stand-in for SQL Server, which can't be had here. A TDS listener on 127.0.0.1 that Mono's
' System.Data.SqlClient connects to; every request is translated a little (see Translate.vb) and
' run on MariaDB, logged in with the login the client gave, so every result comes from MariaDB.
'
'   dotnet SqlServer.dll [--port 14330] [--mariadb-host 127.0.0.1] [--mariadb-port 33306] [--trace]
'
' The same settings can come from ZALVOVAN_SQL_PORT, ZALVOVAN_MARIADB_HOST, ZALVOVAN_MARIADB_PORT
' and ZALVOVAN_SQL_TRACE=1 (prints each batch and its MariaDB statements).
Imports System.Net
Imports System.Net.Sockets
Imports System.Threading

Namespace SqlServerStandIn

    Public Class ServerOptions
        Public Port As Integer = 14330
        Public MariaDbHost As String = "127.0.0.1"
        Public MariaDbPort As Integer = 33306
        Public Trace As Boolean
    End Class

    Public Module Program
        Public Function Main(args As String()) As Integer
            Dim o As New ServerOptions()
            Dim env = Function(name As String, fallback As String) If(Environment.GetEnvironmentVariable(name), fallback)
            o.Port = Integer.Parse(env("ZALVOVAN_SQL_PORT", o.Port.ToString()))
            o.MariaDbHost = env("ZALVOVAN_MARIADB_HOST", o.MariaDbHost)
            o.MariaDbPort = Integer.Parse(env("ZALVOVAN_MARIADB_PORT", o.MariaDbPort.ToString()))
            o.Trace = env("ZALVOVAN_SQL_TRACE", "") = "1"
            Dim i = 0
            While i < args.Length
                Select Case args(i)
                    Case "--port" : i += 1 : o.Port = Integer.Parse(args(i))
                    Case "--mariadb-host" : i += 1 : o.MariaDbHost = args(i)
                    Case "--mariadb-port" : i += 1 : o.MariaDbPort = Integer.Parse(args(i))
                    Case "--trace" : o.Trace = True
                    Case Else
                        Console.Error.WriteLine("usage: SqlServer [--port N] [--mariadb-host H] [--mariadb-port N] [--trace]")
                        Return 2
                End Select
                i += 1
            End While

            Dim listener As New TcpListener(IPAddress.Loopback, o.Port)
            listener.Start()
            Console.WriteLine($"SQL Server stand-in: TDS on 127.0.0.1:{o.Port}, MariaDB at {o.MariaDbHost}:{o.MariaDbPort}")
            Do
                Dim client = listener.AcceptTcpClient()
                client.NoDelay = True
                Dim session As New Session(client, o)
                Dim t As New Thread(AddressOf session.Run) With {.IsBackground = True}
                t.Start()
            Loop
        End Function
    End Module

End Namespace
