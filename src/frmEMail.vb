Imports Outlook = Microsoft.Office.Interop.Outlook

Public Class frmEMail

    'Lista sau raportul deschis care se trimite prin e-mail, si numele lui
    Private dgvSursa As DataGridView
    Private sTitlu As String

    ''' <summary>
    ''' Disposing on close means the next message needs a new instance, whose Load sets dgvSursa and
    ''' sTitlu again.
    ''' </summary>
    Private Sub frmEMail_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Me.Dispose()
    End Sub

    Private Sub frmEMail_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' When no source form is found, both fields stay Nothing and TextBox2 stays empty. Sending
        ' then fails when the file name is built from sTitlu, and the error is shown.
        Dim frmSursa As Form = GetFormaSursa()
        If TypeOf frmSursa Is frmMain Then
            'din fereastra principala pleaca lista filei curente, cu numele filei
            Dim tpFila As TabPage = CType(frmSursa, frmMain).TabControl1.SelectedTab
            ' First throws when the selected tab has no grid placed directly on it.
            dgvSursa = tpFila.Controls.OfType(Of DataGridView)().First()
            sTitlu = tpFila.Text
        ElseIf frmSursa IsNot Nothing Then
            ' Find searches nested controls too, and indexing fails if no control named
            ' DataGridView1 exists.
            dgvSursa = CType(frmSursa.Controls.Find("DataGridView1", True)(0), DataGridView)
            sTitlu = frmSursa.Text
        End If
        TextBox2.Text = sTitlu
        ' Index 0 is the first format, which Button1 exports as HTML.
        ComboBox1.SelectedIndex = 0
    End Sub

    'Forma care a setat nRapNum; cand acelasi numar vine din mai multe forme, decide forma care a deschis fereastra,
    'cea a carei metoda a apelat ShowDialog
    Private Function GetFormaSursa() As Form
        Dim sForme As String()
        Select Case nRapNum
            Case 1 : sForme = {"frmPS"}
            Case 4 : sForme = {"frmDelegati"}
            Case 9 : sForme = {"frmConturi"}
            Case 18 : sForme = {"frmRaportFacturiEmise", "frmRaportProformeEmise"}
            Case 19 : sForme = {"frmRaportFacturiEmisePerCumparator", "frmRaportFacturiProformeEmisePerCumparator", "frmRaportFacturiEmisePerJudet", "frmRaportProduseServicii"}
            Case 20 : sForme = {"frmRaportFacturiEmiseValuta"}
            Case 21 : sForme = {"frmRaportFacturiEmiseCumparatorValuta"}
            Case 22 : sForme = {"frmRaportFacturiAnulate"}
            Case 23 : sForme = {"frmRaportFacturiAnulatePerCumparator"}
            Case 24 : sForme = {"frmRaportChitanteEmise"}
            Case 26 : sForme = {"frmRaportChitanteEmisePerCumparator"}
            Case 27 : sForme = {"frmRaportChitanteEmiseValuta"}
            Case 28 : sForme = {"frmRaportChitanteEmiseCumparatorValuta"}
            Case 29 : sForme = {"frmRaportChitanteAnulate"}
            Case 30 : sForme = {"frmRaportChitanteAnulatePerCumparator"}
            Case 31 : sForme = {"frmRaportAvizeEmise"}
            Case 32 : sForme = {"frmRaportAvizeEmisePerCumparator"}
            Case 33 : sForme = {"frmRaportAvizeAnulate"}
            Case 34 : sForme = {"frmRaportAvizeAnulatePerCumparator"}
            Case 35 : sForme = {"frmInvoicesReportCurrency"}
            Case 36 : sForme = {"frmInvoicesReportBillingNameCurrency"}
            Case 37 : sForme = {"frmRaportComenziClient"}
            Case 38 : sForme = {"frmRaportComenziClientStatus"}
            Case 39 : sForme = {"frmRaportComenziClientPerCumparator"}
            Case 40 : sForme = {"frmRaportComenziClientCumparatorStatus"}
            Case 41 : sForme = {"frmSituatieFacturiEmise"}
            Case 42 : sForme = {"frmSituatieFacturiEmisePerStatus"}
            Case 43 : sForme = {"frmSituatieFacturiEmisePerCumparator"}
            Case 44 : sForme = {"frmSituatieFacturiEmiseCumparatorStatus"}
            Case 45 : sForme = {"frmSituatieIncasari"}
            Case 46 : sForme = {"frmSituatieIncasariPerCumparator"}
            Case 47 : sForme = {"frmSituatieFacturiFurnizori"}
            Case 48 : sForme = {"frmSituatieFacturiFurnizoriStatus"}
            Case 49 : sForme = {"frmSituatieFacturiFurnizoriPerFurnizor", "frmUtilizatori"}
            Case 50 : sForme = {"frmSituatieFacturiFurnizorFurnizoriStatus"}
            Case 51 : sForme = {"frmSituatiePlati"}
            Case 52 : sForme = {"frmSituatiePlatiFurnizor"}
            Case 53 : sForme = {"frmJurnalActivitate"}
            Case 54 : sForme = {"frmClienti"}
            Case 55 : sForme = {"frmFurnizori"}
            Case 56 : sForme = {"frmAngajati"}
            Case 57 : sForme = {"frmContacte"}
            Case Else : sForme = {"frmMain"}   'celelalte numere: listele filelor ferestrei principale
        End Select

        ' Frames go from this method outward, so the nearest caller of a listed type decides.
        ' Example: nRapNum 18 with a frmRaportProformeEmise handler calling ShowDialog matches at
        ' that frame, not at frmRaportFacturiEmise, even if both forms are open.
        For Each sf As StackFrame In New StackTrace().GetFrames()
            Dim t As Type = sf.GetMethod().DeclaringType
            ' Type names are compared whole, case-sensitively and without namespace.
            If t IsNot Nothing AndAlso Array.IndexOf(sForme, t.Name) >= 0 Then
                ' When several instances of the type are open, the last one in OpenForms wins.
                ' When none is open, the function returns Nothing.
                For Each f As Form In Application.OpenForms
                    If f.GetType() Is t Then GetFormaSursa = f
                Next
                Return GetFormaSursa
            End If
        Next
        Return Nothing
    End Function

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        If TextBox1.Text = "" Then
            MsgBox("Introduceţi adresa de e-mail a destinatarului!", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "pelvoDor")
            TextBox1.Focus()
            General.FlashTextBox(TextBox1)
            Exit Sub
        End If

        Try
            ' The wait cursor is put back in both the success path and the error path.
            Me.Cursor = Cursors.WaitCursor
            'Exportam lista in fisierul atasat, cu numele ei
            Dim sFisier As String = sTitlu
            ' Invalid file-name characters become underscores, so a title "A/B: C" gives "A_B_ C".
            For Each c As Char In IO.Path.GetInvalidFileNameChars()
                sFisier = sFisier.Replace(c, "_"c)
            Next
            ' Choose is 1-based, so indexes 0, 1 and 2 give .html, .txt and .xml, matching the
            ' export calls below.
            sFisier = IO.Path.Combine(IO.Path.GetTempPath(), sFisier & Choose(ComboBox1.SelectedIndex + 1, ".html", ".txt", ".xml"))
            Select Case ComboBox1.SelectedIndex
                Case 0 : ExportaHTML(sFisier, dgvSursa, sTitlu)
                Case 1 : ExportaTXT(sFisier, dgvSursa, sTitlu)
                Case 2 : ExportXML(sFisier, dgvSursa)
            End Select

            'Trimitem mesajul prin Outlook
            Dim oApp As New Outlook.Application
            Dim oMsg As Outlook.MailItem = CType(oApp.CreateItem(Outlook.OlItemType.olMailItem), Outlook.MailItem)
            oMsg.To = TextBox1.Text
            oMsg.Subject = TextBox2.Text
            oMsg.Body = TextBox3.Text
            oMsg.Attachments.Add(sFisier)
            oMsg.Send()
            ' The temporary file is deleted only after Send returns. If any step before that
            ' throws, the file stays in the temp folder and the form remains open for another try.
            IO.File.Delete(sFisier)

            Me.Cursor = Cursors.Arrow
            MsgBox("Mesajul a fost expediat!", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "pelvoDor")
            Me.Close()
        Catch ex As Exception
            Me.Cursor = Cursors.Arrow
            MsgBox("A apărut o eroare la expedierea mesajului: " & ex.Message, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "pelvoDor")
        End Try
    End Sub
End Class
