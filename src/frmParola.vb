''' <summary>
''' Changes the password of the user named on the login form. The old password, RC4-encrypted with
''' the same key, must pass SQL.VerificaAutentificarea before SQL.SchimbaParola stores the encrypted
''' new one. Checks run in order (user, old password, new password, confirmation) and stop at the
''' first failure, focusing that box. On success the login form's password box gets the new plain
''' password and the dialog returns OK.
''' </summary>
Public Class frmParola

    Private Sub frmParola_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        TextBox1.Text = frmLogin.TextBox1.Text
        TextBox2.Text = ""
        TextBox3.Text = ""
        TextBox4.Text = ""
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        If TextBox1.Text = "" Then
            MsgBox("Introduceţi utilizatorul!", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "pelvoDor")
            Exit Sub
        ElseIf SQL.VerificaAutentificarea(TextBox1.Text, RC4.Encrypt(TextBox2.Text, "RC4_KEY_PLACEHOLDER")) = False Then
            MsgBox("Parola veche este incorectă!", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "pelvoDor")
            TextBox2.Focus()
            General.FlashTextBox(TextBox2)
            Exit Sub
        ElseIf TextBox3.Text = "" Then
            MsgBox("Introduceţi parola nouă!", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "pelvoDor")
            TextBox3.Focus()
            General.FlashTextBox(TextBox3)
            Exit Sub
        ElseIf TextBox3.Text <> TextBox4.Text Then
            MsgBox("Parola introdusă pentru confirmare nu corespunde cu cea introdusă!", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "pelvoDor")
            TextBox4.Focus()
            General.FlashTextBox(TextBox4)
            Exit Sub
        End If

        SQL.SchimbaParola(TextBox1.Text, RC4.Encrypt(TextBox2.Text, "RC4_KEY_PLACEHOLDER"), RC4.Encrypt(TextBox3.Text, "RC4_KEY_PLACEHOLDER"))
        ' The login form now holds the new password, so a login right after the change uses it.
        frmLogin.TextBox2.Text = TextBox3.Text
        MsgBox("Parola a fost schimbată!", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "pelvoDor")
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub
End Class
