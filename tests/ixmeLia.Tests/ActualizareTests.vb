Imports System.Net
Imports ixmeLia.My

'Actualizarea aplicatiei (frmActualizare) prin serverul de actualizari: versiunea noua, scriptul .sql aplicat bazei de date
'si programul descarcat
<Collection("Database")>
Public Class ActualizareTests
    Implements IClassFixture(Of WebStandIn)

    ''' <summary>
    ''' Gives the root folder of the files the web server answers with. The download test reads the
    ''' expected executable size from there, and the failing-script test rewrites the update list
    ''' inside it.
    ''' </summary>
    Private ReadOnly web As WebStandIn
    Private ReadOnly db As DatabaseFixture

    Public Sub New(web As WebStandIn, db As DatabaseFixture)
        Me.web = web
        Me.db = db
    End Sub

    ''' <summary>
    ''' Counts journal rows that mention version 1.0.1.0. The download test compares this count
    ''' before and after, expecting exactly one more, so rows left by earlier tests in the shared
    ''' database do not matter.
    ''' </summary>
    Private Function Updates() As Integer
        Return CInt(db.Scalar("SELECT COUNT(*) FROM JurnalActivitate WHERE IdentificareDocument = 'Versiunea 1.0.1.0'"))
    End Function

    <Fact>
    Public Sub CheckShowsTheNewestVersionAndItsChanges()
        Ui.Reset()
        Dim f As frmActualizare = MyProject.Forms.frmActualizare
        f.Show()
        Application.DoEvents()
        Assert.Equal("1.0.0.0", f.Label3.Text)
        Assert.Equal("1.0.1.0", f.Label4.Text)
        Assert.Contains("jurnalul de activitate", f.TextBox1.Text)
        Assert.Empty(Ui.Messages)
        f.Close()
    End Sub

    <Fact>
    Public Sub DownloadAppliesTheScriptAndSavesTheProgramWithProgress()
        Ui.Reset()
        Dim before As Integer = Updates()
        Dim sDir As String = IO.Path.Combine(IO.Path.GetTempPath(), "ixmeLia-update-" & Guid.NewGuid().ToString("N"))
        IO.Directory.CreateDirectory(sDir)
        Dim f As frmActualizare = MyProject.Forms.frmActualizare
        f.Show()
        Application.DoEvents()
        ' The folder answer is queued before the click because Button3 opens its save dialog
        ' inside PerformClick.
        Ui.WhenFileDialog(sDir)
        f.Button3.PerformClick()
        ' The size of the served executable is the single expected number: the saved file, the
        ' progress bar's maximum value and both halves of the progress label must all equal it.
        Dim n As Long = New IO.FileInfo(IO.Path.Combine(web.Folder, "www.updates.example", "download", "pelvoDor PRO.exe")).Length
        Assert.Contains("Fişierul a fost descărcat cu succes!" & vbCrLf & "Închideţi pelvoDor PRO şi înlocuiţi executabilul aplicaţiei cu cel descărcat!", Ui.Messages)
        Assert.Equal(n, New IO.FileInfo(IO.Path.Combine(sDir, "pelvoDor PRO.exe")).Length)
        Assert.Equal(CInt(n), f.ProgBar.Value)
        Assert.Equal(WebFileDownloader.FormatFileSize(n) & " / " & WebFileDownloader.FormatFileSize(n), f.lblProgress.Text)
        ' The downloaded update script must be applied to the database and must not remain in the
        ' chosen folder.
        Assert.False(IO.File.Exists(IO.Path.Combine(sDir, "update_1.0.1.0.sql")))
        Assert.Equal(before + 1, Updates())
        f.Close()
        IO.Directory.Delete(sDir, True)
    End Sub

    <Fact>
    Public Sub CheckWithTheServerStoppedShowsTheError()
        Ui.Reset()
        Dim proxy As IWebProxy = WebRequest.DefaultWebProxy
        ' A proxy on the port from WebStandIn.FreePort makes the connection fail, as the asserted
        ' error message shows. The previous proxy is restored in Finally so later tests still
        ' reach the served files.
        WebRequest.DefaultWebProxy = New WebProxy("127.0.0.1", WebStandIn.FreePort())
        Try
            Dim f As frmActualizare = MyProject.Forms.frmActualizare
            f.Show()
            Application.DoEvents()
            f.Close()
        Finally
            WebRequest.DefaultWebProxy = proxy
        End Try
        Assert.Contains("A apărut o eroare în timpul conectării!", Ui.Messages)
    End Sub

    <Fact>
    Public Sub AScriptThatFailsShowsItsError()
        Ui.Reset()
        Dim sFolder As String = IO.Path.Combine(web.Folder, "www.updates.example", "download")
        Dim sLista As String = IO.Path.Combine(sFolder, "lista_update.txt")
        ' The original update list is kept and written back in Finally. It is replaced by one
        ' script that inserts into TabelaLipsa, so only that script runs.
        Dim sInainte As String = IO.File.ReadAllText(sLista)
        IO.File.WriteAllText(IO.Path.Combine(sFolder, "eroare.sql"), "INSERT INTO TabelaLipsa (X) VALUES (1)")
        IO.File.WriteAllText(sLista, "eroare.sql")
        Dim sDir As String = IO.Path.Combine(IO.Path.GetTempPath(), "ixmeLia-update-" & Guid.NewGuid().ToString("N"))
        IO.Directory.CreateDirectory(sDir)
        Try
            Dim f As frmActualizare = MyProject.Forms.frmActualizare
            f.Show()
            Application.DoEvents()
            Ui.WhenFileDialog(sDir)
            f.Button3.PerformClick()
            f.Close()
        Finally
            IO.File.WriteAllText(sLista, sInainte)
            IO.Directory.Delete(sDir, True)
        End Try
        ' The error message must name both the method that ran the script and the table from the
        ' script.
        Assert.Contains(Ui.Messages, Function(m) m.StartsWith("Eroare (ExecutaScriptUpdate)") AndAlso m.Contains("TabelaLipsa"))
    End Sub
End Class
