Public Class frmMain

    Private Sub frmMain_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        'fereastra de autentificare ramane ascunsa cat timp lucreaza aplicatia
        frmLogin.Hide()
    End Sub

    Private Sub frmMain_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        frmLogin.Close()
    End Sub
End Class
