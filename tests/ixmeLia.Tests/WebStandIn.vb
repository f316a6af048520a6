Imports System.IO
Imports System.Net
Imports System.Net.Sockets

'Porneste stubs/Web pe o copie a folderului www (cu programul construit ca "pelvoDor PRO.exe") si trimite
'cererile web ale programului prin el, cum face http_proxy la pornirea programului
Public Class WebStandIn
    Implements IDisposable

    Public ReadOnly Folder As String = Path.Combine(Path.GetTempPath(), "ixmeLia-www-" & Guid.NewGuid().ToString("N"))
    Private ReadOnly proc As Process

    Public Sub New()
        Dim root As String = AppDomain.CurrentDomain.BaseDirectory
        While Not File.Exists(Path.Combine(root, "ixmeLia.sln"))
            root = Path.GetDirectoryName(root.TrimEnd(Path.DirectorySeparatorChar))
        End While
        My.Computer.FileSystem.CopyDirectory(Path.Combine(root, "stubs", "Web", "www"), Folder)
        File.Copy(GetType(ixmeLia.frmEMail).Assembly.Location, Path.Combine(Folder, "www.updates.example", "download", "pelvoDor PRO.exe"), True)

        Dim port As Integer = FreePort()
        Dim dll As String = Directory.GetFiles(Path.Combine(root, "stubs", "Web", "bin"), "Web.dll", SearchOption.AllDirectories).First()
        proc = Process.Start(New ProcessStartInfo("dotnet", """" & dll & """ """ & Folder & """ " & port) With {.UseShellExecute = False, .RedirectStandardOutput = True})
        proc.BeginOutputReadLine()
        For i As Integer = 1 To 100
            Try
                Using c As New TcpClient("127.0.0.1", port)
                End Using
                Exit For
            Catch ex As SocketException
                Threading.Thread.Sleep(100)
            End Try
        Next
        WebRequest.DefaultWebProxy = New WebProxy("127.0.0.1", port)
    End Sub

    'Un port pe care nu asculta nimeni: cererile prin el gasesc serverul oprit
    Public Shared Function FreePort() As Integer
        Dim l As New TcpListener(IPAddress.Loopback, 0)
        l.Start()
        FreePort = CType(l.LocalEndpoint, IPEndPoint).Port
        l.Stop()
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        proc.Kill()
        Directory.Delete(Folder, True)
    End Sub
End Class
