Imports System.Net
Imports ixmeLia.My

'Actualizarea aplicatiei (frmActualizare) prin serverul de actualizari
Public Class ActualizareTests
    Implements IClassFixture(Of WebStandIn)

    Private ReadOnly web As WebStandIn

    Public Sub New(web As WebStandIn)
        Me.web = web
    End Sub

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
    Public Sub CheckWithTheServerStoppedShowsTheError()
        Ui.Reset()
        Dim proxy As IWebProxy = WebRequest.DefaultWebProxy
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
End Class
