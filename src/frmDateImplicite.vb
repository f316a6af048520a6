' Edits the default issuer identity and the standard document remarks, kept in the private
' settings file. Load copies each stored value into its control, and Button2 writes the same keys
' back before closing. The issuer's identity fields can also be filled from the Angajati table,
' either by choosing a name in ComboBox1 or through the frmAngajati picker. Button20 checks the
' entered CNP.
Imports System.Data.OleDb
Imports System.Data.SqlClient

Public Class frmDateImplicite

    Private Sub frmDateImplicite_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        Me.Dispose()

    End Sub

    ''' <summary>
    ''' Every key read here is written again by Button2_Click, so a key added or renamed in one
    ''' method must be changed in the other too.
    ''' </summary>
    Private Sub frmDateImplicite_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        Dim set1 As New AppSettings(AppSettings.Config.PrivateFile)


        Me.Cursor = Cursors.WaitCursor


        ComboBox1.Text = set1.GetSetting("sNumeElaborator")


        ComboBox5.Text = set1.GetSetting("sTipActIdentitateElaborator")
        TextBox25.Text = set1.GetSetting("sSeriaActIdentitateElaborator")
        TextBox24.Text = set1.GetSetting("sNrActIdentitateElaborator")
        TextBox26.Text = set1.GetSetting("sCNPElaborator")

        TextBox22.Text = set1.GetSetting("sMentiuniFactura")

        TextBox27.Text = set1.GetSetting("sMentiuniProforma")

        TextBox28.Text = set1.GetSetting("sMentiuniAvizDeInsotire")

        ' An empty or missing remark falls back to the prefix "Conform contract nr.", so the user
        ' only has to add the number. Saving then stores that text as a real value.
        If set1.GetSetting("sMentiuniEmitereConformContract") = "" Then
            TextBox1.Text = "Conform contract nr."
        Else
            TextBox1.Text = set1.GetSetting("sMentiuniEmitereConformContract")
        End If


        Me.Cursor = Cursors.Arrow


    End Sub

    ''' <summary>
    ''' Saves every field, even unchanged ones, then closes; Button1 closes without saving.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click

        Dim set1 As New AppSettings(AppSettings.Config.PrivateFile)

        Me.Cursor = Cursors.WaitCursor


        set1.SaveSetting("sNumeElaborator", ComboBox1.Text)

        set1.SaveSetting("sTipActIdentitateElaborator", ComboBox5.Text)
        set1.SaveSetting("sSeriaActIdentitateElaborator", TextBox25.Text)
        set1.SaveSetting("sNrActIdentitateElaborator", TextBox24.Text)
        set1.SaveSetting("sCNPElaborator", TextBox26.Text)

        set1.SaveSetting("sMentiuniFactura", TextBox22.Text)

        set1.SaveSetting("sMentiuniProforma", TextBox27.Text)

        set1.SaveSetting("sMentiuniAvizDeInsotire", TextBox28.Text)

        set1.SaveSetting("sMentiuniEmitereConformContract", TextBox1.Text)

        Me.Cursor = Cursors.Arrow


        Me.Close()

    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click

        Me.Close()

    End Sub

    Private Sub Button20_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button20.Click

        ' Only the character count is checked before ValidCNP is called. A 12-character entry
        ' shows the length message, then focuses and flashes the box.
        If TextBox26.Text.Length = 13 Then
            If ValidCNP(TextBox26.Text) = True Then
                MsgBox("CNP-ului introdus este valid!", MsgBoxStyle.Information, "autoMinder")
            Else
                MsgBox("CNP-ului introdus este invalid!", MsgBoxStyle.Exclamation, "autoMinder")
            End If
        Else
            MsgBox("Lungimea CNP-ului introdus trebuie să fie de 13 cifre!", MsgBoxStyle.Exclamation, "autoMinder")
            TextBox26.Focus()
            FlashTextBox(TextBox26)
        End If

    End Sub

    Private Sub frmDateImplicite_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown

        PopuleazaComboBoxCuAngajati(ComboBox1)

    End Sub

    ''' <summary>
    ''' Looks up the typed or selected name with a parameterized query. If no row matches, the
    ''' identity fields stay as they were. If several rows share the name, the loop overwrites the
    ''' fields each time, so the last row's values remain. ComboBox5 is set to "C.I." only when a
    ''' row is read.
    ''' </summary>
    Private Sub ComboBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox1.SelectedIndexChanged

        Dim connStr As String = My.Settings.pelvoDorConnectionString
        Dim cmd As New SqlCommand
        Dim dr As SqlDataReader

        Me.Cursor = Cursors.WaitCursor


        Dim cn As New SqlConnection(connStr)

        Try
            'Open connection
            cn.Open()
            cmd = cn.CreateCommand

            cmd.CommandText = "SELECT CIBI_Seria, CIBI_Numarul, CNP " & _
            "FROM Angajati WHERE NumePrenume=@NumePrenume"
            cmd.Parameters.AddWithValue("@NumePrenume", Me.ComboBox1.Text)

            dr = cmd.ExecuteReader()

            While dr.Read
                ComboBox5.Text = "C.I."
                TextBox25.Text = dr(0).ToString
                TextBox24.Text = dr(1).ToString
                TextBox26.Text = dr(2).ToString


            End While

            dr.Close()


            Me.Cursor = Cursors.Arrow

        Catch ex As Exception
            ' After an error the cursor is restored, and any fields already filled from the row
            ' keep their values.
            Me.Cursor = Cursors.Arrow
            MsgBox("Eroare (GetAngajatInfo): " & vbNewLine & "Sursă: " & ex.Source & vbNewLine & "Mesaj: " & ex.Message, MsgBoxStyle.Exclamation, "pelvoDor PRO")
        Finally

            'Close the connection
            cn.Close()
            ' The Finally block releases the connection and command whether or not the query
            ' succeeded.
            cn.Dispose()
            cmd.Dispose()


        End Try

    End Sub

    ''' <summary>
    ''' Works with the picker through the shared bSelectButt flag and the shared arr list. arr is
    ''' cleared before the dialog opens and is then read back as name, series, number and CNP.
    ''' </summary>
    Private Sub Button21_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button21.Click

        Dim strdata As String()

        bSelectButt = True
        arr.Clear()

        frmAngajati.ShowDialog()

        strdata = DirectCast(arr.ToArray(GetType(String)), String())

        ' An empty arr is treated as a closed picker with no selection, and every field is left
        ' untouched.
        If strdata.Length = 0 Then
        Else


            ComboBox1.Text = strdata(0)


            ComboBox5.Text = "C.I."
            TextBox25.Text = strdata(1)
            TextBox24.Text = strdata(2)
            TextBox26.Text = strdata(3)


        End If

        ' Clears the flag after either outcome, so later openings of frmAngajati are not treated
        ' as a selection.
        bSelectButt = False

    End Sub

End Class
