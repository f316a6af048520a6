' Stand-in for the web servers ixmeLia reads (www.updates.example for updates, www.bnro.ro for exchange rates),
' which can't be had here. It serves the files of a folder, one subfolder per host (www/<host>/<path>), as an
' HTTP proxy on 127.0.0.1: the program is started with http_proxy=http://127.0.0.1:<port>, so its requests arrive
' as "GET http://host/path HTTP/1.1" and the URLs in its code stay as they are. A missing file answers 404.
' Start: dotnet stubs/Web/bin/Debug/net10.0/Web.dll [folder] [port]   (defaults: the www folder beside it, 8118)
Imports System.IO
Imports System.Net
Imports System.Net.Sockets
Imports System.Text
Imports System.Threading

Module Program

    Private sFolder As String

    Sub Main(args As String())
        sFolder = Path.GetFullPath(If(args.Length > 0, args(0), Path.Combine(AppContext.BaseDirectory, "..", "..", "..", "www")))
        Dim nPort As Integer = If(args.Length > 1, CInt(args(1)), 8118)
        Dim listener As New TcpListener(IPAddress.Loopback, nPort)
        listener.Start()
        Console.WriteLine("Web stand-in: " & sFolder & " on http://127.0.0.1:" & nPort)
        Do
            Dim client As TcpClient = listener.AcceptTcpClient()
            Dim t As New Thread(Sub() Serve(client)) With {.IsBackground = True}
            t.Start()
        Loop
    End Sub

    Private Sub Serve(client As TcpClient)
        Using client
            Dim stream As NetworkStream = client.GetStream()
            Dim sRequest As String = ReadLine(stream)
            Dim sHost As String = ""
            Dim sLine As String = ReadLine(stream)
            While sLine <> ""
                If sLine.StartsWith("Host:", StringComparison.OrdinalIgnoreCase) Then sHost = sLine.Substring(5).Trim()
                sLine = ReadLine(stream)
            End While

            Dim parts As String() = sRequest.Split(" "c)
            If parts.Length < 2 Then Return
            Dim uri As Uri = Nothing
            If Not Uri.TryCreate(parts(1), UriKind.Absolute, uri) Then Uri.TryCreate("http://" & sHost & parts(1), UriKind.Absolute, uri)

            Dim sStatus As String = "404 Not Found"
            Dim body As Byte() = Encoding.UTF8.GetBytes("Not found")
            If uri IsNot Nothing AndAlso (parts(0) = "GET" OrElse parts(0) = "HEAD") Then
                Dim sFile As String = Path.GetFullPath(Path.Combine(sFolder, uri.Host, Uri.UnescapeDataString(uri.AbsolutePath).TrimStart("/"c)))
                If sFile.StartsWith(sFolder & Path.DirectorySeparatorChar) AndAlso File.Exists(sFile) Then
                    sStatus = "200 OK"
                    body = File.ReadAllBytes(sFile)
                End If
            End If

            Dim head As String = "HTTP/1.1 " & sStatus & vbCrLf &
                                 "Content-Type: " & ContentType(uri) & vbCrLf &
                                 "Content-Length: " & body.Length & vbCrLf &
                                 "Connection: close" & vbCrLf & vbCrLf
            stream.Write(Encoding.ASCII.GetBytes(head))
            If parts(0) <> "HEAD" Then stream.Write(body)
            Console.WriteLine(sRequest & " -> " & sStatus)
        End Using
    End Sub

    Private Function ContentType(uri As Uri) As String
        Select Case If(uri Is Nothing, "", Path.GetExtension(uri.AbsolutePath).ToLowerInvariant())
            Case ".xml" : Return "text/xml; charset=utf-8"
            Case ".txt", ".sql" : Return "text/plain; charset=utf-8"
            Case Else : Return "application/octet-stream"
        End Select
    End Function

    'Citeste o linie a cererii, pana la CRLF
    Private Function ReadLine(stream As NetworkStream) As String
        Dim sb As New StringBuilder()
        Do
            Dim b As Integer = stream.ReadByte()
            If b < 0 OrElse b = 10 Then Exit Do
            If b <> 13 Then sb.Append(ChrW(b))
        Loop
        Return sb.ToString()
    End Function
End Module
