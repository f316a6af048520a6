' Database for tests: put <Collection("Database")> on a test class; the SQL Server stand-in (stubs/SqlServer, built with the
' solution) then runs on a free port with a new data folder, and the program's connection string points at its database
' pelvoDor (made from src/pelvoDor.sql). All classes of the collection share that database; Fixture.Server is "localhost,port".
Imports System.IO
Imports System.Net
Imports System.Net.Sockets

<CollectionDefinition("Database")>
Public Class DatabaseCollection
    Implements ICollectionFixture(Of DatabaseFixture)
End Class

Public Class DatabaseFixture
    Implements IDisposable

    Public ReadOnly Server As String
    Public ReadOnly ConnectionString As String
    Private ReadOnly dataFolder As String
    Private ReadOnly standIn As Process

    Public Sub New()
        Ui.Messages.Clear() 'setarile utilizatorului in folderul rularii (Ui), inainte ca My.Settings sa le citeasca
        Dim probe As New TcpListener(IPAddress.Loopback, 0)
        probe.Start()
        Dim port = CType(probe.LocalEndpoint, IPEndPoint).Port
        probe.Stop()
        dataFolder = Path.Combine(Path.GetTempPath(), "ixmeLia-db-" & Guid.NewGuid().ToString("N"))

        ' tests/ixmeLia.Tests/bin/<Configuration>/net48 -> stubs/SqlServer/bin/<Configuration>/net10.0
        Dim here = New DirectoryInfo(AppDomain.CurrentDomain.BaseDirectory.TrimEnd(Path.DirectorySeparatorChar))
        Dim dll = Path.Combine(here.Parent.Parent.Parent.Parent.Parent.FullName, "stubs", "SqlServer", "bin", here.Parent.Name, "net10.0", "SqlServer.dll")
        standIn = Process.Start(New ProcessStartInfo("dotnet", """" & dll & """ --port " & port & " --data """ & dataFolder & """") With {
                                .UseShellExecute = False, .RedirectStandardOutput = True})
        Dim ready = standIn.StandardOutput.ReadLine()
        If ready Is Nothing Then Throw New InvalidOperationException("The SQL Server stand-in did not start: " & dll)

        Server = "localhost," & port
        ConnectionString = "Data Source=" & Server & ";Initial Catalog=pelvoDor;User Id=DB_USER_PLACEHOLDER;Password=DB_PASSWORD_PLACEHOLDER"
        ixmeLia.My.MySettings.Default.UserMyconnectionstring = ConnectionString
    End Sub

    'Prima valoare a interogarii; valorile date sunt parametrii @p0, @p1...
    Public Function Scalar(sql As String, ParamArray valori() As Object) As Object
        Using conn As New SqlClient.SqlConnection(ConnectionString), cmd As New SqlClient.SqlCommand(sql, conn)
            For i = 0 To valori.Length - 1
                cmd.Parameters.AddWithValue("@p" & i, valori(i))
            Next
            conn.Open()
            Return cmd.ExecuteScalar()
        End Using
    End Function

    'Autentificarea din fereastra de pornire cu serverul bazei de test si parola "parola1"; intoarce fereastra principala
    Public Function Autentificare(sUtilizator As String) As frmMain
        Dim login As frmLogin = ixmeLia.My.MyProject.Forms.frmLogin
        login.Show()
        Application.DoEvents()
        login.ComboBox4.Text = Server
        login.ComboBox3.Text = "pelvoDor"
        login.TextBox1.Text = sUtilizator
        login.TextBox2.Text = "parola1"
        login.Button1.PerformClick()
        For i = 1 To 20
            Application.DoEvents()
        Next
        Return ixmeLia.My.MyProject.Forms.frmMain
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        If Not standIn.HasExited Then standIn.Kill()
        standIn.WaitForExit()
        Try
            Directory.Delete(dataFolder, True)
        Catch ex As IOException
        End Try
    End Sub
End Class
