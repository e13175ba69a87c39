' Stand-in for Microsoft SQL Server, which cannot be had here: a small TDS 7.4 server on
' 127.0.0.1:1433 that speaks enough of the protocol for Mono's managed SqlClient, and runs every SQL
' batch and sp_executesql call for real on MariaDB (127.0.0.1:3306), logging in there with the
' login's user and password to the database that Initial Catalog names.
Imports System.IO
Imports System.Net
Imports System.Net.Sockets
Imports System.Text
Imports System.Threading
Imports MySql.Data.MySqlClient

Module Program

    Sub Main(ByVal args As String())
        Dim port As Integer = If(args.Length > 0, CInt(args(0)), 1433)
        Dim listener As New TcpListener(IPAddress.Loopback, port)
        listener.Start()
        Console.WriteLine("SQL Server stand-in listening on 127.0.0.1:" & port)
        Do
            Dim client As TcpClient = listener.AcceptTcpClient()
            Dim session As New TdsSession(client)
            Dim t As New Thread(AddressOf session.Serve) With {.IsBackground = True}
            t.Start()
        Loop
    End Sub

End Module
