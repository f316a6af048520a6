''' <summary>
''' Edits the program options kept in the private settings file, together with the list of
''' companies. On load it fills the company grid and saves the Denumire returned by Get_InfoFirma to
''' the settings; it then copies each stored option into its control, keeping the designer value
''' when a setting is absent. The save button writes every option control back as text (check boxes
''' as "True"/"False", colours as ARGB integers, numbers through CStr) and closes the form, while
''' the other button only closes it, so nothing is written. Adding or editing a company opens a
''' modal frmAddFirma and reloads the list only when the dialog returns OK.
''' </summary>
Public Class frmConfigurare

    Private Sub frmConfigurare_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Me.Dispose()
    End Sub

    Private Sub frmConfigurare_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        PreiaNumereleTastate(Me)
        ' A failure here, such as no connection to the server, is only reported, and the settings
        ' below still load.
        Try
            IncarcaFirme()
        Catch ex As Exception
            MsgBox("Eroare: " & ex.Message + vbNewLine + "A apărut o eroare în timpul conectării la server!", MsgBoxStyle.Exclamation, "pelvoDor PRO")
        End Try

        'citesc setarile din AppSettings; o setare lipsa ia valoarea implicita folosita de cei care o citesc
        Dim settings As New AppSettings(AppSettings.Config.PrivateFile)

        'TIPARIRE
        If settings.GetSetting("bLinieDespartitoare") <> "" Then CheckBox1.Checked = CBool(settings.GetSetting("bLinieDespartitoare"))
        If settings.GetSetting("bSpatiuDubluMentiuni") <> "" Then CheckBox2.Checked = CBool(settings.GetSetting("bSpatiuDubluMentiuni"))
        If settings.GetSetting("bTiparesteDoarInLEI") <> "" Then CheckBox3.Checked = CBool(settings.GetSetting("bTiparesteDoarInLEI"))
        If settings.GetSetting("bTiparesteEchivalentaLEI") <> "" Then CheckBox4.Checked = CBool(settings.GetSetting("bTiparesteEchivalentaLEI"))
        If settings.GetSetting("bTiparesteInfoExpeditie") <> "" Then CheckBox5.Checked = CBool(settings.GetSetting("bTiparesteInfoExpeditie"))
        ' Val reads the leading number of the stored text; e.g. "3" gives 3.
        If settings.GetSetting("nNumarLiniiText") <> "" Then NumericUpDown1.Value = CDec(Val(settings.GetSetting("nNumarLiniiText")))
        If settings.GetSetting("nNumarImplicitCopiiDocumente") <> "" Then NumericUpDown2.Value = CDec(Val(settings.GetSetting("nNumarImplicitCopiiDocumente")))
        ' Colours make the round trip through ToArgb and FromArgb as a signed integer; e.g. opaque
        ' black is stored as -16777216.
        If settings.GetSetting("nCuloareTextFactura") <> "" Then Panel1.BackColor = Color.FromArgb(CInt(settings.GetSetting("nCuloareTextFactura")))
        If settings.GetSetting("nCuloareLiniiFactura") <> "" Then Panel2.BackColor = Color.FromArgb(CInt(settings.GetSetting("nCuloareLiniiFactura")))

        'GENERAL
        NumericUpDown3.Value = GetNumarZecimale()
        If settings.GetSetting("bAdaugaAutomatDateInNomenclatorClienti") <> "" Then CheckBox6.Checked = CBool(settings.GetSetting("bAdaugaAutomatDateInNomenclatorClienti"))
        If settings.GetSetting("bAdaugaAutomatDateInNomenclatorDelegati") <> "" Then CheckBox7.Checked = CBool(settings.GetSetting("bAdaugaAutomatDateInNomenclatorDelegati"))
        If settings.GetSetting("bAdaugaAutomatDateInNomenclatorProduseServicii") <> "" Then CheckBox8.Checked = CBool(settings.GetSetting("bAdaugaAutomatDateInNomenclatorProduseServicii"))

        'FACTURARE MULTIPLA
        If settings.GetSetting("bBifDS") <> "" Then CheckBox9.Checked = CBool(settings.GetSetting("bBifDS"))
        ' This option is stored by presence rather than as a boolean: "True" when checked and ""
        ' when not, matching the save below.
        CheckBox10.Checked = (settings.GetSetting("bValDSCheck") <> "")
        If settings.GetSetting("bValDS") <> "" Then NumericUpDown4.Value = CDec(Val(settings.GetSetting("bValDS")))
        If settings.GetSetting("bBifCht") <> "" Then CheckBox11.Checked = CBool(settings.GetSetting("bBifCht"))
    End Sub

    'Incarca lista firmelor; denumirea firmei active merge in setari, de unde o iau antetele rapoartelor tiparite
    Private Sub IncarcaFirme()
        ' Called again after each add or edit, so the grid and the saved company name reflect the
        ' change.
        Me.FirmeTableAdapter.Fill(Me.DsFirme.Firme)
        Dim settings As New AppSettings(AppSettings.Config.PrivateFile)
        settings.SaveSetting("Denumire", Get_InfoFirma("Denumire"))
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim settings As New AppSettings(AppSettings.Config.PrivateFile)

        Me.Cursor = Cursors.WaitCursor

        'TIPARIRE
        settings.SaveSetting("bLinieDespartitoare", CStr(CheckBox1.Checked))
        settings.SaveSetting("bSpatiuDubluMentiuni", CStr(CheckBox2.Checked))
        settings.SaveSetting("bTiparesteDoarInLEI", CStr(CheckBox3.Checked))
        settings.SaveSetting("bTiparesteEchivalentaLEI", CStr(CheckBox4.Checked))
        settings.SaveSetting("bTiparesteInfoExpeditie", CStr(CheckBox5.Checked))
        settings.SaveSetting("nNumarLiniiText", CStr(NumericUpDown1.Value))
        settings.SaveSetting("nNumarImplicitCopiiDocumente", CStr(NumericUpDown2.Value))
        settings.SaveSetting("nCuloareTextFactura", CStr(Panel1.BackColor.ToArgb))
        settings.SaveSetting("nCuloareLiniiFactura", CStr(Panel2.BackColor.ToArgb))

        'GENERAL
        settings.SaveSetting("nNumarZecimale", CStr(NumericUpDown3.Value))
        ' The shared number format is rebuilt at once so that it follows the decimal count; e.g.
        ' if GetNumarZecimale returns 2, this gives "#,##0.00".
        sZecimale = "#,##0." & New String("0"c, GetNumarZecimale())
        settings.SaveSetting("bAdaugaAutomatDateInNomenclatorClienti", CStr(CheckBox6.Checked))
        settings.SaveSetting("bAdaugaAutomatDateInNomenclatorDelegati", CStr(CheckBox7.Checked))
        settings.SaveSetting("bAdaugaAutomatDateInNomenclatorProduseServicii", CStr(CheckBox8.Checked))

        'FACTURARE MULTIPLA (frmFacturareMultipla aplica zilele pana la scadenta cand bValDSCheck nu este gol)
        settings.SaveSetting("bBifDS", CStr(CheckBox9.Checked))
        ' Saved as "" when unchecked and never as "False", because readers test only for a
        ' non-empty value and would treat "False" as on.
        settings.SaveSetting("bValDSCheck", If(CheckBox10.Checked, CStr(True), ""))
        settings.SaveSetting("bValDS", CStr(NumericUpDown4.Value))
        settings.SaveSetting("bBifCht", CStr(CheckBox11.Checked))

        Me.Cursor = Cursors.Arrow

        Me.Close()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        ' Closes without writing any setting, so options changed on screen are discarded.
        Me.Close()
    End Sub

    'Adauga firma
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Dim dlgAddFirma As New frmAddFirma
        dlgAddFirma.FormType = 0
        If dlgAddFirma.ShowDialog = Windows.Forms.DialogResult.OK Then
            IncarcaFirme()
        End If
    End Sub

    'Modifica firma
    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        If DataGridView1.Rows.Count = 0 Then
            MsgBox("Lista este goală!", MsgBoxStyle.Exclamation, "Atenţie!")
            Exit Sub
        End If
        ' The position is saved before the refill and restored after it, so the edited company
        ' stays selected once the list is reloaded.
        Dim nInd As Integer = Me.FirmeBindingSource.Position
        Dim dlgAddFirma As New frmAddFirma
        dlgAddFirma.FormType = 1
        'fara Show(id): ShowDialog din Mono dezactiveaza orice forma afisata deja, chiar ascunsa
        dlgAddFirma.DataID = CInt(DataGridView1.SelectedCells(0).Value)
        If dlgAddFirma.ShowDialog = Windows.Forms.DialogResult.OK Then
            IncarcaFirme()
            Me.FirmeBindingSource.Position = nInd
        End If
    End Sub

    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        ' The dialog starts with the panel's current colour, so cancelling leaves the colour
        ' unchanged; nothing is saved until Button1.
        ColorDialog1.Color = Panel1.BackColor
        If ColorDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then Panel1.BackColor = ColorDialog1.Color
    End Sub

    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        ColorDialog1.Color = Panel2.BackColor
        If ColorDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then Panel2.BackColor = ColorDialog1.Color
    End Sub
End Class
