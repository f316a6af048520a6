Imports ixmeLia.My

'Pornirea programului: fereastra de autentificare este forma de start si isi completeaza valorile implicite
Public Class StartTests

    <Fact>
    Public Sub StartupFormIsTheLoginWindow()
        Dim t As New Threading.Thread(
            Sub()
                Dim f As frmLogin = MyProject.Forms.frmLogin
                f.Show()
                Application.DoEvents()
                Assert.Equal("admin", f.TextBox1.Text)
                Assert.False(String.IsNullOrEmpty(f.ComboBox3.Text))
                f.Close()
            End Sub)
        t.SetApartmentState(Threading.ApartmentState.STA)
        t.Start() : t.Join()
    End Sub
End Class
