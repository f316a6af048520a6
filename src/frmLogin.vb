Imports Microsoft.Win32
Imports System.Data.SqlClient

''' <summary>
''' Login form that checks the chosen server and database, then validates the user against the
''' database and, on success, stores the entered values in AppSettings and shows frmMain. The login
''' form itself is not closed or hidden when frmMain is shown.
''' </summary>
Public Class frmLogin

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Disposes the form as soon as it starts closing, whether it was closed by Button2 or by any
    ''' other means.
    ''' </summary>
    Private Sub frmLogin_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        MyBase.Dispose()
    End Sub

    ''' <summary>
    ''' Fills every field from AppSettings and falls back to a default when a setting is missing or
    ''' empty. After a successful login, Button1_Click writes the same keys back, so the next start
    ''' shows the last values used.
    ''' </summary>
    Private Sub frmLogin_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'citesc setarile din AppSettings
        Dim settings As New AppSettings(AppSettings.Config.PrivateFile)

        'SERVER
        If settings.GetSetting("Server") = "" Then
            ' The dot means the local machine, so with no saved server the form suggests the local
            ' SQLEXPRESS named instance.
            ComboBox4.Text = ".\SQLEXPRESS"
        Else
            ComboBox4.Text = settings.GetSetting("Server")
        End If

        'BAZA DE DATE
        If settings.GetSetting("BazaDeDate") = "" Then
            ComboBox3.Text = "pelvoDor"
        Else
            ComboBox3.Text = settings.GetSetting("BazaDeDate")
        End If

        'SALVEAZA PAROLA
        If settings.GetSetting("SalveazaParola") = "" Then
            CheckBox1.Checked = True
        Else
            ' SalveazaParola holds the numeric CheckState saved by Button1_Click ("1" when
            ' checked, "0" when unchecked), and CBool turns those into True and False.
            CheckBox1.Checked = CBool(settings.GetSetting("SalveazaParola"))
        End If

        'UTILIZATOR
        If settings.GetSetting("Utilizator") <> "" Then
            TextBox1.Text = settings.GetSetting("Utilizator")
        Else
            TextBox1.Text = "admin"
        End If

        'PAROLA
        If settings.GetSetting("Parola") <> "" Then
            ' The stored password is encrypted with the same key that Button1_Click uses to save
            ' it, so decrypting it gives back the text that was typed.
            TextBox2.Text = RC4.Decrypt(settings.GetSetting("Parola"), "RC4_KEY_PLACEHOLDER")
        Else
            TextBox2.Text = "admin"
        End If
    End Sub

    ''' <summary>
    ''' Runs the checks in a fixed order: non-empty server and database, a test connection, then the
    ''' user checks, and finally saving settings and opening frmMain. Each failure restores the
    ''' cursor, shows a message, focuses the field at fault and leaves the method, so nothing is
    ''' saved unless every check passes.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Cursor = Cursors.WaitCursor
        ' An empty server or database switches to the second tab, where these combo boxes sit,
        ' before the field is flashed.
        If ComboBox4.Text = "" Then
            TabControl1.SelectTab(1)
            Me.Cursor = Cursors.Arrow
            MsgBox("Introduceţi serverul pe care se află baza de date!", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "pelvoDor")
            ComboBox4.Focus()
            General.FlashComboBox(ComboBox4)
            Exit Sub
        ElseIf ComboBox3.Text = "" Then
            TabControl1.SelectTab(1)
            Me.Cursor = Cursors.Arrow
            MsgBox("Introduceţi denumirea bazei de date!", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "pelvoDor")
            ComboBox3.Focus()
            General.FlashComboBox(ComboBox3)
            Exit Sub
        End If

        'salvez stringul de connectare
        Dim strConnectString As String = ""
        'conectare SQL
        strConnectString = "Data Source=" + ComboBox4.Text + ";Initial Catalog=" + ComboBox3.Text + ";User Id=DB_USER_PLACEHOLDER;Password=DB_PASSWORD_PLACEHOLDER"
        ' The connection string is stored in My.Settings before the test connection is tried, so
        ' it is saved even when the server cannot be reached.
        My.Settings.UserMyconnectionstring = strConnectString
        My.Settings.Save()

        Dim conn As New SqlConnection(strConnectString)
        ' The connection is opened only to prove that the server and database are reachable, and
        ' Finally closes it on both paths. Only a SqlException is caught here, so any other
        ' exception thrown by Open is not handled by this block.
        Try
            conn.Open()
        Catch ex As SqlException
            Me.Cursor = Cursors.Arrow
            MsgBox("Conectarea la server a eşuat!", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "pelvoDor")
            Exit Sub
        Finally
            conn.Close()
        End Try

        ' When the database has no users yet, the exact pair admin/admin skips every user check
        ' and goes straight to saving. Any other pair goes through the same checks as the Else
        ' branch.
        If SQL.NumaraUtilizatori() = 0 Then
            If TextBox1.Text <> "admin" Or TextBox2.Text <> "admin" Then
                If TextBox1.Text = "" Then
                    TabControl1.SelectTab(0)
                    Me.Cursor = Cursors.Arrow
                    MsgBox("Introduceţi utilizatorul!", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "pelvoDor")
                    TextBox1.Focus()
                    General.FlashTextBox(TextBox1)
                    Exit Sub
                ElseIf SQL.ExistaUtilizator(TextBox1.Text) = False Then
                    TabControl1.SelectTab(0)
                    Me.Cursor = Cursors.Arrow
                    MsgBox("Utilizatorul nu există în baza de date!", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "pelvoDor")
                    TextBox1.Focus()
                    General.FlashTextBox(TextBox1)
                    Exit Sub
                ElseIf TextBox2.Text = "" Then
                    TabControl1.SelectTab(0)
                    Me.Cursor = Cursors.Arrow
                    MsgBox("Introduceţi parola!", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "pelvoDor")
                    TextBox2.Focus()
                    General.FlashTextBox(TextBox2)
                    Exit Sub
                ElseIf SQL.VerificaAutentificarea(TextBox1.Text, RC4.Encrypt(TextBox2.Text, "RC4_KEY_PLACEHOLDER")) = False Then
                    TabControl1.SelectTab(0)
                    Me.Cursor = Cursors.Arrow
                    MsgBox("Parola este incorectă!", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "pelvoDor")
                    TextBox2.Focus()
                    General.FlashTextBox(TextBox2)
                    Exit Sub
                ElseIf SQL.VerificaExpirareParola(TextBox1.Text) = True Then
                    Me.Cursor = Cursors.Arrow
                    MsgBox("Parola trebuie schimbată!", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "pelvoDor")
                    frmParola.ShowDialog()
                    Exit Sub
                End If
            End If
        Else
            ' Checks run in this order: user entered, user exists, password entered, password
            ' matches, password not expired. The typed password is encrypted before the
            ' comparison, so it is checked in the same encrypted form as the stored value.
            If TextBox1.Text = "" Then
                TabControl1.SelectTab(0)
                Me.Cursor = Cursors.Arrow
                MsgBox("Introduceţi utilizatorul!", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "pelvoDor")
                TextBox1.Focus()
                General.FlashTextBox(TextBox1)
                Exit Sub
            ElseIf SQL.ExistaUtilizator(TextBox1.Text) = False Then
                TabControl1.SelectTab(0)
                Me.Cursor = Cursors.Arrow
                MsgBox("Utilizatorul nu există în baza de date!", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "pelvoDor")
                TextBox1.Focus()
                General.FlashTextBox(TextBox1)
                Exit Sub
            ElseIf TextBox2.Text = "" Then
                TabControl1.SelectTab(0)
                Me.Cursor = Cursors.Arrow
                MsgBox("Introduceţi parola!", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "pelvoDor")
                TextBox2.Focus()
                General.FlashTextBox(TextBox2)
                Exit Sub
            ElseIf SQL.VerificaAutentificarea(TextBox1.Text, RC4.Encrypt(TextBox2.Text, "RC4_KEY_PLACEHOLDER")) = False Then
                TabControl1.SelectTab(0)
                Me.Cursor = Cursors.Arrow
                MsgBox("Parola este incorectă!", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "pelvoDor")
                TextBox2.Focus()
                General.FlashTextBox(TextBox2)
                Exit Sub
            ElseIf SQL.VerificaExpirareParola(TextBox1.Text) = True Then
                Me.Cursor = Cursors.Arrow
                MsgBox("Parola trebuie schimbată!", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "pelvoDor")
                frmParola.ShowDialog()
                Exit Sub
            End If
        End If

        'salvez setarile in AppSettings
        Dim settings As New AppSettings(AppSettings.Config.PrivateFile)
        ' CStr on the CheckState enum stores its number, for example "1" for Checked, which
        ' frmLogin_Load reads back with CBool.
        settings.SaveSetting("SalveazaParola", CStr(CheckBox1.CheckState))
        settings.SaveSetting("Server", ComboBox4.Text)
        settings.SaveSetting("BazaDeDate", ComboBox3.Text)
        settings.SaveSetting("Utilizator", TextBox1.Text)
        ' When the password is not to be remembered, an encrypted empty string replaces any
        ' password saved earlier.
        If CheckBox1.Checked = True Then
            settings.SaveSetting("Parola", RC4.Encrypt(TextBox2.Text, "RC4_KEY_PLACEHOLDER"))
        Else
            settings.SaveSetting("Parola", RC4.Encrypt("", "RC4_KEY_PLACEHOLDER"))
        End If
        ' The connection string is also kept in AppSettings, encrypted with the same key as the
        ' password.
        settings.SaveSetting("StringConnectare", RC4.Encrypt(strConnectString, "RC4_KEY_PLACEHOLDER"))

        ' frmMain is shown without a modal dialog, so this handler returns at once and the login
        ' form stays open behind it.
        Me.Cursor = Cursors.Arrow
        'pornesc frmMain
        frmMain.Show()
    End Sub

    ''' <summary>
    ''' Lists the SQL Server instances installed on this machine, as read from the registry, in the
    ''' server combo box.
    ''' </summary>
    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        Me.Cursor = Cursors.WaitCursor
        ComboBox4.Items.Clear()
        Dim subKey As String = "SOFTWARE\Microsoft\Microsoft SQL Server"
        ' A size of 8 means a 64-bit process. If the native key is missing there, the key under
        ' Wow6432Node, where 32-bit installs register, is used instead.
        If IntPtr.Size = 8 AndAlso Registry.LocalMachine.OpenSubKey(subKey) Is Nothing Then
            subKey = "SOFTWARE\Wow6432Node\Microsoft\Microsoft SQL Server"
        End If
        Dim regKey As RegistryKey
        regKey = Registry.LocalMachine.OpenSubKey(subKey)
        Dim instances() As String = Nothing
        If regKey IsNot Nothing Then
            ' InstalledInstances is a multi-string value. TryCast leaves instances as Nothing if
            ' the value is missing or of another type, and the loop below is then skipped.
            instances = TryCast(regKey.GetValue("InstalledInstances"), String())
        End If
        If instances IsNot Nothing AndAlso instances.GetUpperBound(0) >= 0 Then
            Dim instance As String
            For Each instance In instances
                ' MSSQLSERVER is the default instance, which is reached by the machine name alone.
                ' A named instance gets a backslash and its name, for example machine PC1 with
                ' instance SQLEXPRESS gives "PC1\SQLEXPRESS".
                If instance = "MSSQLSERVER" Then
                    ComboBox4.Items.Add(System.Environment.MachineName)
                Else
                    ComboBox4.Items.Add(System.Environment.MachineName + "\" + instance)
                End If
            Next
        End If
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Connects to the server in ComboBox4 with no initial catalog and loads its user databases
    ''' into ComboBox3. Any exception is shown as a message box and the cursor is restored.
    ''' </summary>
    Private Sub Button15_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button15.Click
        Dim connection As SqlConnection = Nothing
        Dim strConn As String = "Data Source=" + ComboBox4.Text + ";Initial Catalog=;User Id=DB_USER_PLACEHOLDER;Password=DB_PASSWORD_PLACEHOLDER"

        Try
            Me.Cursor = Cursors.WaitCursor

            connection = New SqlConnection(strConn)
            connection.Open()
            ' Ids 1 to 4 are the system databases (master, tempdb, model, msdb), so only user
            ' databases are listed.
            Dim strSql As String = "SELECT name FROM master..sysdatabases WHERE dbid>4"
            Dim command As SqlCommand = New SqlCommand(strSql, connection)
            Dim da As New SqlDataAdapter(command)
            Dim dv As DataView
            Dim dt As New DataTable
            da.Fill(dt)
            ' The view applies no filter, sorts by name in ascending order and shows the rows as
            ' they were loaded, so ComboBox3 lists the databases alphabetically.
            dv = New DataView(dt, "", "name ASC", DataViewRowState.OriginalRows)
            With ComboBox3
                .DataSource = dv
                .DisplayMember = "name"
            End With
            connection.Close()

            Me.Cursor = Cursors.Arrow
        Catch ex As Exception
            Me.Cursor = Cursors.Arrow
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Does the same work as Button15_Click, so choosing a server in the list fills the database
    ''' list right away.
    ''' </summary>
    Private Sub ComboBox4_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBox4.SelectedIndexChanged
        Dim connection As SqlConnection = Nothing
        Dim strConn As String = "Data Source=" + ComboBox4.Text + ";Initial Catalog=;User Id=DB_USER_PLACEHOLDER;Password=DB_PASSWORD_PLACEHOLDER"

        Try
            Me.Cursor = Cursors.WaitCursor

            connection = New SqlConnection(strConn)
            connection.Open()
            Dim strSql As String = "SELECT name FROM master..sysdatabases WHERE dbid>4"
            Dim command As SqlCommand = New SqlCommand(strSql, connection)
            Dim da As New SqlDataAdapter(command)
            Dim dv As DataView
            Dim dt As New DataTable
            da.Fill(dt)
            dv = New DataView(dt, "", "name ASC", DataViewRowState.OriginalRows)
            With ComboBox3
                .DataSource = dv
                .DisplayMember = "name"
            End With
            connection.Close()

            Me.Cursor = Cursors.Arrow
        Catch ex As Exception
            Me.Cursor = Cursors.Arrow
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Focus is set in Shown rather than Load because a control can only take focus once the form
    ''' is visible.
    ''' </summary>
    Private Sub frmLogin_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        TextBox1.Focus()
    End Sub

    ''' <summary>
    ''' Opens frmParola as a modal dialog on demand, the same dialog the login shows when a password
    ''' has expired.
    ''' </summary>
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        frmParola.ShowDialog()
    End Sub
End Class
