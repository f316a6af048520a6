' SQL Server stand-in for ixmeLia (stubs/SqlServer): the entry point.
' It listens for SqlClient on localhost (TDS over TCP), answers the SQL Server Browser's question for the
' instance SQLEXPRESS on UDP 1434 when it runs on the default port, and keeps each database in a SQLite file
' of the data folder, made from pelvoDor.sql on first use.
'   dotnet SqlServer.dll [--port 1433] [--data ./data] [--trace]
Imports System.IO
Imports System.Net
Imports System.Net.Sockets
Imports System.Text
Imports System.Threading

Module Program

    Function Main(args As String()) As Integer
        Dim port As Integer = 1433
        Dim dataFolder As String = "data"
        For i As Integer = 0 To args.Length - 2
            If args(i) = "--port" Then port = CInt(args(i + 1))
            If args(i) = "--data" Then dataFolder = args(i + 1)
        Next
        Database.Trace = args.Contains("--trace")
        Dim store As New Store(Path.GetFullPath(dataFolder), Path.Combine(AppContext.BaseDirectory, "pelvoDor.sql"))

        Dim listeners As New List(Of TcpListener)
        For Each address In {IPAddress.Loopback, IPAddress.IPv6Loopback}
            Try
                Dim l As New TcpListener(address, port)
                l.Start()
                listeners.Add(l)
            Catch ex As SocketException
                If address Is IPAddress.Loopback Then Console.Error.WriteLine("port " & port & ": " & ex.Message) : Return 1
            End Try
        Next
        If port = 1433 Then StartBrowser("SQLEXPRESS", port)
        Console.WriteLine("SQL Server stand-in listening on localhost," & port & ", data in " & store.Folder)

        For Each l In listeners.Skip(1)
            Dim other = l
            Dim t As New Thread(Sub() AcceptLoop(other, store)) With {.IsBackground = True}
            t.Start()
        Next
        AcceptLoop(listeners(0), store)
        Return 0
    End Function

    Private Sub AcceptLoop(listener As TcpListener, store As Store)
        Do
            Dim client = listener.AcceptTcpClient()
            Dim t As New Thread(Sub() Call New TdsSession(client, store).Run()) With {.IsBackground = True}
            t.Start()
        Loop
    End Sub

    ' SQL Server Browser: to CLNT_UCAST_INST (0x04 + instance name) it answers SVR_RESP (0x05, length, text) with the TCP port
    Private Sub StartBrowser(instance As String, port As Integer)
        Dim udp As UdpClient
        Try
            udp = New UdpClient(New IPEndPoint(IPAddress.Loopback, 1434))
        Catch ex As SocketException
            Console.Error.WriteLine("UDP 1434 (SQL Server Browser): " & ex.Message)
            Return
        End Try
        Dim t As New Thread(Sub()
                                Do
                                    Dim from As New IPEndPoint(IPAddress.Any, 0)
                                    Dim request = udp.Receive(from)
                                    If request.Length < 1 OrElse (request(0) <> 3 AndAlso request(0) <> 4) Then Continue Do
                                    Dim asked = Encoding.ASCII.GetString(request, 1, request.Length - 1).TrimEnd(ChrW(0))
                                    If request(0) = 4 AndAlso Not asked.Equals(instance, StringComparison.OrdinalIgnoreCase) Then Continue Do
                                    Dim text = "ServerName;" & Environment.MachineName & ";InstanceName;" & instance &
                                               ";IsClustered;No;Version;16.0.1000.6;tcp;" & port & ";;"
                                    Dim body = Encoding.ASCII.GetBytes(text)
                                    Dim answer(body.Length + 2) As Byte
                                    answer(0) = 5
                                    BitConverter.GetBytes(CUShort(body.Length)).CopyTo(answer, 1)
                                    body.CopyTo(answer, 3)
                                    udp.Send(answer, answer.Length, from)
                                Loop
                            End Sub) With {.IsBackground = True}
        t.Start()
    End Sub
End Module
