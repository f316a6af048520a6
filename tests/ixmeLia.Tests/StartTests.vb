Imports ixmeLia.My

'Pornirea programului: fereastra de autentificare este forma de start si isi completeaza valorile implicite
Public Class StartTests

    <Fact>
    Public Sub StartupFormIsTheLoginWindow()
        Ui.Reset()
        'la prima pornire nu exista utilizator salvat (alte teste se autentifica si il salveaza)
        Call New AppSettings(AppSettings.Config.PrivateFile).SaveSetting("Utilizator", "")
        Dim f As frmLogin = MyProject.Forms.frmLogin
        f.Show()
        Application.DoEvents()
        Assert.Equal("admin", f.TextBox1.Text)
        Assert.False(String.IsNullOrEmpty(f.ComboBox3.Text))
        f.TextBox1.Text = ""
        Ui.WhenShown(Of frmParola)(Sub(p) p.Button1.PerformClick())
        Ui.WhenShown(Of frmParola)(Sub(p) p.Close())
        f.Button3.PerformClick()
        Assert.Contains("Introduceţi utilizatorul!", Ui.Messages)
        f.Close()
    End Sub
End Class
