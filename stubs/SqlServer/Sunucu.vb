' Stand-in for SQL Server, which can't be had here. It speaks TDS 7.4 on 127.0.0.1 to Mono's
' System.Data.SqlClient: prelogin without encryption and without MARS, a login checked against the
' login it was started with, SQL batches and parameterised RPCs (sp_executesql). The SQL goes to
' SQLite (Microsoft.Data.Sqlite) with the few rewrites the program's T-SQL needs; each catalog is one
' SQLite file, created from the schema script when it does not exist.
' Usage: SqlServer <port> <user> <password> <data folder> <schema script>
Imports System.IO
Imports System.Net
Imports System.Net.Sockets

Module Sunucu
    Friend Kullanici As String
    Friend Sifre As String
    Friend VeriKlasoru As String
    Friend Sema As String

    Sub Main(ByVal args As String())
        Kullanici = args(1)
        Sifre = args(2)
        VeriKlasoru = args(3)
        Sema = args(4)
        Directory.CreateDirectory(VeriKlasoru)
        Dim listener As New TcpListener(IPAddress.Loopback, Integer.Parse(args(0)))
        listener.Start()
        Console.WriteLine("SQL Server stand-in on 127.0.0.1:" & args(0) & ", data in " & VeriKlasoru)
        Do
            Dim client As TcpClient = listener.AcceptTcpClient()
            Dim t As New Threading.Thread(AddressOf New Oturum(client).Calis) With {.IsBackground = True}
            t.Start()
        Loop
    End Sub
End Module
