''' <summary>
''' Runs the main window of an invoicing program. On load it reads the session user, rights and firm
''' settings into shared variables, fills the document lists, then enables toolbar buttons according
''' to the user's stored rights. Most tabs follow one pattern: Add or Edit opens a dialog with
''' FormType 0 or 1 and a DataID. On OK the list is refilled and the record is reselected by the
''' index of its ID column. Values pass between this form and the dialogs through the shared list
''' arr and the mode number nOperatie, which callers set back to 0 afterwards. Cancels and deletes
''' are logged with SQL.InsertOperatiune, and the grids are read by position through SelectedCells,
''' so the handlers depend on the designer's column order.
''' </summary>
Public Class frmMain

#Region "Sesiune"
    ''' <summary>
    ''' Order matters here: the session variables (user, ID, user type, VAT flag, firm name, number
    ''' format) are set before IncarcaListele and AplicaDrepturile run, because AplicaDrepturile
    ''' reads nUserID and sTipUtilizator through Drept and AltDrept.
    ''' </summary>
    Private Sub frmMain_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        'datele sesiunii curente
        sUtilizatorCurent = frmLogin.TextBox1.Text
        ' Both the user ID and the user type are looked up from the typed name, so the rights
        ' applied later belong to whatever name was entered at login.
        nUserID = GetUtilizatorIDByName(sUtilizatorCurent)
        sTipUtilizator = GetTipUtilizator(sUtilizatorCurent)
        bPlatitorTVA = Get_PlatitorTVA()
        sDenumireFirma = Get_InfoFirma("Denumire")
        ' Builds a number format with as many decimal zeros as GetNumarZecimale returns: 2 gives
        ' "#,##0.00" and 3 gives "#,##0.000", while 0 leaves the pattern ending in a bare decimal
        ' point.
        sZecimale = "#,##0." & New String("0"c, GetNumarZecimale())
        'nu exista un cod de activare verificat, programul ruleaza ca versiune DEMO
        bDemoVersion = True

        ' Mono sizes a toolbar text box by its text: the empty filter boxes of the invoices tab keep their designer width as a minimum size.
        For Each t As ToolStripTextBox In ToolStrip1.Items.OfType(Of ToolStripTextBox)() : t.TextBox.MinimumSize = New Size(80, 0) : Next
        ' Mono binds a grid again when its handle is made (when its tab is first shown), which drops the hidden columns and
        ' row colours of LoadData_Invoices: the Invoices tab is shown once, so its grid has a handle before it is filled.
        TabControl1.SelectedTab = TabPage6 : TabControl1.SelectedIndex = 0
        IncarcaListele()
        ' Runs last so the rights query uses the nUserID set above; it only changes Enabled
        ' states, so the lists filled just before are not affected.
        AplicaDrepturile()
    End Sub

    Private Sub frmMain_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        'fereastra de autentificare ramane ascunsa cat timp lucreaza aplicatia
        frmLogin.Hide()
    End Sub

    Private Sub frmMain_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' The login form was only hidden when this window appeared, so closing it here means
        ' neither window stays open once the main window is closed.
        frmLogin.Close()
    End Sub

    Private Sub IesireToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles IesireToolStripMenuItem.Click
        ' Me.Close raises FormClosed, which then closes the hidden login form as well.
        Me.Close()
    End Sub
#End Region

#Region "Liste"
    ''' <summary>
    ''' Refills the lists in two Try groups. An exception in one Fill skips the Fills after it in
    ''' the same group but not the other group. The three grids loaded between the groups go through
    ''' IncarcaLista, which catches its own errors, while Invoices.LoadData_Invoices sits outside
    ''' both Try blocks.
    ''' </summary>
    Private Sub IncarcaListele()
        Try
            ' Callers reselect the record by ID with SelecteazaInregistrareaCurenta after calling
            ' this, because the refill resets what each grid shows and where its selection is.
            Me.FacturiTableAdapter.Fill(Me.DsFacturi.Facturi)
            Me.ChitanteTableAdapter.Fill(Me.DsChitante.Chitante)
            Me.ComenziClientTableAdapter.Fill(Me.DsComenziClient.ComenziClient)
            ' The situation table fills DataGridView5, whose SelectionChanged handler loads the
            ' collections of the selected invoice.
            Me.SituatieFacturiTableAdapter.Fill(Me.DsSituatieFacturi.SituatieFacturi)
        Catch ex As Exception
            MsgBox("Eroare: " & ex.Message + vbNewLine + "A apărut o eroare în timpul conectării la server!", MsgBoxStyle.Exclamation, "pelvoDor PRO")
        End Try
        Invoices.LoadData_Invoices()
        IncarcaRegistruDeCasa()
        IncarcaContracteBeneficiari()
        IncarcaContracteFurnizori()
        Try
            ' The second group holds proformas, avize, monetare and supplier invoices; an error in
            ' it leaves the first group's lists as they were already filled.
            Me.ProformeTableAdapter.Fill(Me.DsProforme.Proforme)
            Me.AvizeTableAdapter.Fill(Me.DsAvize.Avize)
            Me.MonetareTableAdapter.Fill(Me.DsMonetare.Monetare)
            Me.FacturiFurnizoriTableAdapter.Fill(Me.DsFacturiFurnizori.FacturiFurnizori)
        Catch ex As Exception
            MsgBox("Eroare: " & ex.Message + vbNewLine + "A apărut o eroare în timpul conectării la server!", MsgBoxStyle.Exclamation, "pelvoDor PRO")
        End Try
    End Sub

    'Umple lista dgvLista cu rezultatul comenzii sSelect; coloanele listei sunt cele din designer
    Private Sub IncarcaLista(ByVal dgvLista As DataGridView, ByVal sSelect As String)
        ' Each call builds its own adapter from the connection string in the application settings;
        ' SqlDataAdapter.Fill opens and closes the connection itself, so no connection object is
        ' kept between loads.
        Dim sConn As String = My.Settings.pelvoDorConnectionString
        ' The wait cursor is set back to the arrow on both the success and the error path, so a
        ' failed query does not leave it spinning.
        Me.Cursor = Cursors.WaitCursor
        Try
            Dim daLista As New SqlClient.SqlDataAdapter(sSelect, sConn)
            Dim dtLista As New DataTable
            daLista.Fill(dtLista)
            ' AutoGenerateColumns is turned off before DataSource is set, so only the designer
            ' columns appear and they bind to the SELECT's column names through their
            ' DataPropertyName; a column renamed in a query leaves its grid column empty.
            dgvLista.AutoGenerateColumns = False
            ' A new DataTable replaces the previous one on every call, so the grid loses its
            ' earlier selection and the callers reselect by ID where they need to.
            dgvLista.DataSource = dtLista
            Me.Cursor = Cursors.Arrow
        Catch ex As Exception
            Me.Cursor = Cursors.Arrow
            MsgBox("Eroare: " & ex.Message + vbNewLine + "A apărut o eroare în timpul conectării la server!", MsgBoxStyle.Exclamation, "pelvoDor PRO")
        End Try
    End Sub

    Private Sub IncarcaRegistruDeCasa()
        ' Rows are ordered by Data only, so entries sharing a date keep whatever order the server
        ' returns them in.
        IncarcaLista(DataGridView13, "SELECT TipAct, NrAct, Data, Explicatii, Incasari, Plati FROM Casa ORDER BY Data")
    End Sub

    Private Sub IncarcaContracteBeneficiari()
        ' The column order in this SELECT does not set the grid order; StergeContract and the edit
        ' button read ContractID as SelectedCells(0), which depends on the designer grid's first
        ' column.
        IncarcaLista(DataGridView8, "SELECT ContractID, Numar, Data, Beneficiar, TermenDePlata, Descriere, DataExpirarii, NotificareInAvans, Locatie, ContractInDerulare, ContractDerulat, Observatii, ModificatDe, DataOraModificare FROM ContracteBeneficiari ORDER BY ContractID")
    End Sub

    Private Sub IncarcaContracteFurnizori()
        ' Uses the same column list as the beneficiary contracts, with Furnizor in place of
        ' Beneficiar, so both lists can share StergeContract and the same cell positions.
        IncarcaLista(DataGridView16, "SELECT ContractID, Numar, Data, Furnizor, TermenDePlata, Descriere, DataExpirarii, NotificareInAvans, Locatie, ContractInDerulare, ContractDerulat, Observatii, ModificatDe, DataOraModificare FROM ContracteFurnizori ORDER BY ContractID")
    End Sub

    'True (cu mesaj) daca lista nu are nicio inregistrare selectata
    Private Function ListaGoala(ByVal dgvLista As DataGridView) As Boolean
        ' Guards the actions that read the selection. A grid with rows but no selected cell also
        ' counts as empty, because the handlers then index SelectedCells by position and would
        ' fail on an empty selection.
        If dgvLista.Rows.Count = 0 OrElse dgvLista.SelectedCells.Count = 0 Then
            MsgBox("Lista este goală!", MsgBoxStyle.Exclamation, "Atenţie!")
            ' Returns True only after showing the message, so callers need nothing more than Exit
            ' Sub.
            Return True
        End If
        Return False
    End Function

    'Exporta documentul selectat in lista dgvLista intr-un fisier PDF ales de utilizator
    Private Sub ExportaPDF(ByVal dgvLista As DataGridView, ByVal ExportaDocument As Action(Of String))
        ' The export routine is one of the PDF module's methods passed with AddressOf; it receives
        ' only the chosen file path.
        If ListaGoala(dgvLista) Then Exit Sub
        SaveFileDialog1.FileName = "document"
        ' The dialog starts in the program folder with the name "document", and RestoreDirectory
        ' puts the process's working directory back after the dialog closes.
        SaveFileDialog1.InitialDirectory = Application.StartupPath
        SaveFileDialog1.FilterIndex = 1
        SaveFileDialog1.RestoreDirectory = True
        If SaveFileDialog1.ShowDialog() = DialogResult.OK Then
            Try
                ' Only a name ending in .pdf, in any letter case, is exported. For "raport.PDF",
                ' LCase of the last four characters is ".pdf", so it passes; "raport.txt" or a
                ' name with no extension gets the error box and nothing is written.
                If LCase(Microsoft.VisualBasic.Right(SaveFileDialog1.FileName, 4)) = ".pdf" Then
                    ExportaDocument(SaveFileDialog1.FileName)
                    ' Process.Start on the path opens the new PDF with whatever program the system
                    ' associates with that file type.
                    Process.Start(SaveFileDialog1.FileName)
                Else
                    MessageBox.Show("A apărut o eroare în timp ce încercam să export fişierul.", "Eroare la export", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
                End If
            Catch exp As Exception
                ' Catches any exception from the export routine or from opening the file; the
                ' inner exception's text is shown before the main message when there is one.
                MessageBox.Show("A apărut o eroare în timp ce încercam să export fişierul." + vbCrLf + If(exp.InnerException IsNot Nothing, exp.InnerException.ToString(), "") + vbCrLf + exp.Message, "Eroare la export", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
            End Try
        End If
    End Sub

    'Trimite e-mail: frmEMail trimite lista filei curente (un numar de raport pe care tabela lui nu il numeste)
    Private Sub ToolStripButton5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton5.Click, ToolStripButton11.Click, ToolStripButton17.Click, ToolStripButton22.Click, ToolStripButton29.Click, ToolStripButton35.Click
        ' nRapNum is set back to 0 before the e-mail dialog opens, for each of the six toolbar
        ' buttons wired to this handler.
        General.nRapNum = 0
        frmEMail.ShowDialog()
    End Sub
#End Region

#Region "Drepturi"
    'Pentru un "Utilizator normal" drepturile din Drepturi si AlteDrepturi hotarasc ce actiuni sunt active
    Private Sub AplicaDrepturile()
        ' Any user type other than "Utilizator normal" keeps the Enabled states set in the
        ' designer. For a normal user, each control below follows a stored right, or copies a
        ' state computed just before it.
        If sTipUtilizator <> "Utilizator normal" Then Exit Sub

        'Facturi
        ToolStripButton1.Enabled = Drept("Facturi", "Adauga")
        ToolStripButton2.Enabled = Drept("Facturi", "Modifica")
        ToolStripButton3.Enabled = Drept("Facturi", "Anuleaza")
        ToolStripDropDownButton1.Enabled = Drept("Facturi", "Tipareste")
        ToolStripButton4.Enabled = Drept("Facturi", "Exporta")
        ToolStripButton5.Enabled = Drept("Facturi", "Expediaza")
        ' Issuing a receipt from an invoice needs the Chitante add right, the same as
        ' ToolStripButton12 and ToolStripButton45, not a right of the invoice menu.
        ToolStripButton6.Enabled = Drept("Chitante", "Adauga")
        'Proforme
        ToolStripButton7.Enabled = Drept("Proforme", "Adauga")
        ToolStripButton8.Enabled = Drept("Proforme", "Modifica")
        ToolStripButton9.Enabled = Drept("Proforme", "Sterge")
        ToolStripDropDownButton2.Enabled = Drept("Proforme", "Tipareste")
        ToolStripButton10.Enabled = Drept("Proforme", "Exporta")
        ToolStripButton11.Enabled = Drept("Proforme", "Expediaza")
        'Chitante
        ToolStripButton12.Enabled = Drept("Chitante", "Adauga")
        ToolStripButton13.Enabled = Drept("Chitante", "Modifica")
        ToolStripButton14.Enabled = Drept("Chitante", "Anuleaza")
        ToolStripButton15.Enabled = Drept("Chitante", "Tipareste")
        ToolStripButton16.Enabled = Drept("Chitante", "Exporta")
        ToolStripButton17.Enabled = Drept("Chitante", "Expediaza")
        'Avize
        ToolStripButton18.Enabled = Drept("Avize", "Adauga")
        ToolStripButton19.Enabled = Drept("Avize", "Modifica")
        ToolStripButton20.Enabled = Drept("Avize", "Anuleaza")
        ToolStripDropDownButton3.Enabled = Drept("Avize", "Tipareste")
        ToolStripButton21.Enabled = Drept("Avize", "Exporta")
        ToolStripButton22.Enabled = Drept("Avize", "Expediaza")
        'Comenzi client
        ToolStripButton23.Enabled = Drept("Comenzi client", "Adauga")
        ToolStripButton24.Enabled = Drept("Comenzi client", "Modifica")
        ' The re-issue button copies the Add state already computed, so this line must stay after
        ' the Adauga line above it.
        ToolStripButton25.Enabled = ToolStripButton23.Enabled
        ToolStripButton26.Enabled = Drept("Comenzi client", "Sterge")
        ToolStripButton27.Enabled = Drept("Comenzi client", "Tipareste")
        ToolStripButton28.Enabled = Drept("Comenzi client", "Exporta")
        ToolStripButton29.Enabled = Drept("Comenzi client", "Expediaza")
        'Invoices
        ToolStripButton30.Enabled = Drept("Invoices", "Adauga")
        ToolStripButton31.Enabled = Drept("Invoices", "Modifica")
        ToolStripButton32.Enabled = Drept("Invoices", "Anuleaza")
        ToolStripButton33.Enabled = Drept("Invoices", "Tipareste")
        ToolStripButton34.Enabled = Drept("Invoices", "Exporta")
        ToolStripButton35.Enabled = Drept("Invoices", "Expediaza")
        'Monetare
        ToolStripButton36.Enabled = Drept("Monetare", "Adauga")
        ToolStripButton37.Enabled = Drept("Monetare", "Modifica")
        ToolStripButton38.Enabled = Drept("Monetare", "Anuleaza")
        ToolStripButton39.Enabled = Drept("Monetare", "Tipareste")
        ToolStripButton40.Enabled = Drept("Monetare", "Exporta")
        'Registru de casa
        ToolStripButton41.Enabled = AltDrept("Dispozitie de incasare")
        ToolStripButton42.Enabled = AltDrept("Dispozitie de plata")
        ToolStripButton43.Enabled = Drept("Registru de casa", "Tipareste")
        'Situatie facturi emise si evidenta incasarilor
        ToolStripButton44.Enabled = Drept("Situatie facturi emise", "Tipareste")
        ' This button issues a receipt from the situation list, so it follows the Chitante add
        ' right instead of a right of its own tab.
        ToolStripButton45.Enabled = Drept("Chitante", "Adauga")
        ToolStripButton46.Enabled = Drept("Evidenta incasari", "Tipareste")
        ToolStripButton47.Enabled = Drept("Evidenta incasari", "Sterge")
        'Situatie facturi furnizori si evidenta platilor
        ToolStripButton48.Enabled = Drept("Situatie facturi furnizori", "Adauga")
        ToolStripButton49.Enabled = Drept("Situatie facturi furnizori", "Modifica")
        ToolStripButton50.Enabled = Drept("Situatie facturi furnizori", "Sterge")
        ToolStripButton51.Enabled = Drept("Situatie facturi furnizori", "Tipareste")
        ToolStripButton52.Enabled = Drept("Evidenta plati", "Adauga")
        ToolStripButton53.Enabled = Drept("Evidenta plati", "Modifica")
        ToolStripButton54.Enabled = Drept("Evidenta plati", "Sterge")
        'Contracte
        ToolStrip12.Enabled = AltDrept("Contracte")
        ' The supplier contracts toolbar copies the state set on the line above, so this line has
        ' to run after it.
        ToolStrip13.Enabled = ToolStrip12.Enabled
        'Meniuri
        ConfigurareToolStripMenuItem.Enabled = AltDrept("Configurare")
        UtilizatoriToolStripMenuItem.Enabled = AltDrept("Administrate utilizatori")
        FacturareMultiplaToolStripMenuItem.Enabled = AltDrept("Facturare multipla")
        JurnalActivitateToolStripMenuItem.Enabled = AltDrept("Jurnal activitate")
        CautareAvansataToolStripMenuItem.Enabled = AltDrept("Cautare avansata")
        ActualizareAplicatieToolStripMenuItem.Enabled = AltDrept("Actualizare aplicatie")
        RapoarteToolStripMenuItem.Enabled = AltDrept("Rapoarte")
        ' The situations and charts menus share the Rapoarte flag, so they are assigned only after
        ' it has been set.
        SituatiiToolStripMenuItem.Enabled = RapoarteToolStripMenuItem.Enabled
        GraficeToolStripMenuItem.Enabled = RapoarteToolStripMenuItem.Enabled
    End Sub

    ''' <summary>
    ''' Reads the right sCamp under menu sMeniu for the current user from table Drepturi;
    ''' Drept("Facturi", "Adauga"), for example, asks whether nUserID may add invoices.
    ''' </summary>
    Private Function Drept(ByVal sMeniu As String, ByVal sCamp As String) As Boolean
        Return GetUserRightValue("Drepturi", nUserID, sMeniu, sCamp)
    End Function

    Private Function AltDrept(ByVal sMeniu As String) As Boolean
        ' AlteDrepturi keeps a single field, "Drept", per menu name, so only the menu name varies
        ' between calls.
        Return GetUserRightValue("AlteDrepturi", nUserID, sMeniu, "Drept")
    End Function
#End Region

#Region "Facturi"
    Private Sub ToolStripButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton3.Click
        ' Invoice grid DataGridView3 positions used here: 0 series, 1 number, 2 date, 23 receipt
        ' flag, 24 to 26 receipt number, series and date, 34 status, 37 FacturaID.
        If ListaGoala(DataGridView3) Then Exit Sub
        With DataGridView3
            ' A status of 1 marks a cancelled invoice; cancelling one again is refused before any
            ' confirmation is asked.
            If CInt(.SelectedCells(34).Value) = 1 Then
                MsgBox("Factura este deja anulată!", MsgBoxStyle.Exclamation, "Atenţie!")
                Exit Sub
            End If
            ' The label is number/date - series. It serves both as the confirmation text and as
            ' the description logged by InsertOperatiune, so both show the same form.
            Dim sFactura As String = .SelectedCells(1).Value.ToString & "/" & Format(.SelectedCells(2).Value, "dd.MM.yyyy") & " - " & .SelectedCells(0).Value.ToString
            If MsgBox("Doriţi să anulaţi factura '" & sFactura & "'?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Anulează") = MsgBoxResult.Yes Then
                Dim nFacturaID As Integer = CInt(.SelectedCells(37).Value)
                ' Cancelling only sets the status to 1; the invoice row and its products stay in
                ' the database.
                SQL.ModificaStatusInregistrare("Facturi", "FacturaID", nFacturaID, 1)
                'chitanta emisa odata cu factura se anuleaza si ea
                If CBool(.SelectedCells(23).Value) Then
                    ' The receipt ID is looked up by the receipt's number, series and date held in
                    ' the invoice row, then that receipt is cancelled.
                    SQL.AnuleazaChitanta(General.Get_ChitantaID(CInt(.SelectedCells(24).Value), .SelectedCells(25).Value.ToString, .SelectedCells(26).Value.ToString))
                End If
                ' If the invoice already has collection records, its entry in the invoice
                ' situation is removed, keyed by invoice number, series and date. The date here is
                ' passed as the cell's ToString text.
                If General.FacturaEsteLegataDeIncasari(.SelectedCells(1).Value.ToString, .SelectedCells(0).Value.ToString, .SelectedCells(2).Value.ToString) Then
                    Import.StergeSituatieFacturi(CInt(.SelectedCells(1).Value), .SelectedCells(0).Value.ToString, .SelectedCells(2).Value.ToString)
                End If
                SQL.InsertOperatiune("Anulare factură", "factură", sFactura)
                ' All lists are refilled because a cancellation can touch receipts and the
                ' situation as well as invoices; the invoice is then reselected by its FacturaID
                ' in column 37.
                IncarcaListele()
                General.SelecteazaInregistrareaCurenta(nFacturaID, 37, DataGridView3)
            End If
        End With
    End Sub

    'Emite chitanta pentru factura selectata
    Private Sub ToolStripButton6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton6.Click
        If ListaGoala(DataGridView3) Then Exit Sub
        With DataGridView3
            ' arr is cleared and filled with nine values in a fixed order: buyer, registry number,
            ' tax code, address, county, total, currency, rate and the receipt text.
            ' ToolStripButton45 builds the same nine-slot layout from the situation list.
            arr.Clear()
            arr.Add(.SelectedCells(5).Value.ToString)   'cumparator
            arr.Add(.SelectedCells(6).Value.ToString)   'nr. reg. com.
            arr.Add(.SelectedCells(7).Value.ToString)   'CIF/CNP
            arr.Add(.SelectedCells(8).Value.ToString)   'sediul
            arr.Add(.SelectedCells(9).Value.ToString)   'judetul
            arr.Add(.SelectedCells(21).Value.ToString)  'total
            arr.Add(.SelectedCells(27).Value.ToString)  'moneda
            arr.Add(.SelectedCells(28).Value.ToString)  'curs
            arr.Add("contravaloarea facturii numărul " & .SelectedCells(1).Value.ToString & "/" & Format(.SelectedCells(2).Value, "dd.MM.yyyy") & " seria " & .SelectedCells(0).Value.ToString)
        End With
        ' nOperatie 1 marks a receipt issued from the invoices list; AdaugaChitanta sets it back
        ' to 0 once the dialog closes.
        nOperatie = 1
        AdaugaChitanta()
    End Sub

    Private Sub FacturaSiChitantaToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FacturaSiChitantaToolStripMenuItem.Click
        If ListaGoala(DataGridView3) Then Exit Sub
        ' The combined invoice-and-receipt print needs the receipt flag in column 23, so an
        ' invoice without a receipt is refused here.
        If Not CBool(DataGridView3.SelectedCells(23).Value) Then
            MsgBox("Factura nu are chitanţă!", MsgBoxStyle.Exclamation, "Atenţie!")
            Exit Sub
        End If
        frmFacturaTipFC.ShowDialog()
    End Sub

    Private Sub ToolStripButton4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton4.Click
        ' The export for invoices uses the combined invoice-and-receipt routine of the PDF module.
        ExportaPDF(DataGridView3, AddressOf PDF.ExportaPDF_FacturaChitanta)
    End Sub

    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        ' FormType 0 with DataID 0 opens the dialog for a new invoice. The same handler runs when
        ' ToolStripButton67 or ToolStripButton68 call PerformClick with nOperatie 2 or 3 already
        ' set.
        Dim dlgFacturaAdd As New frmFacturaAdd
        dlgFacturaAdd.FormType = 0
        dlgFacturaAdd.DataID = 0
        If dlgFacturaAdd.ShowDialog() = Windows.Forms.DialogResult.OK Then
            ' The dialog returns the product lines in arr rather than saving them here, so the new
            ' invoice's ID is taken with GetLastAddedID and the lines are written under it.
            Dim nFacturaID As Integer = GetLastAddedID("Facturi")
            SalveazaProduseFactura(nFacturaID)
            IncarcaListele()
            ' Reselecting by ID after the full reload puts the new invoice back under the cursor,
            ' wherever the sort places it.
            General.SelecteazaInregistrareaCurenta(nFacturaID, 37, DataGridView3)
        End If
    End Sub

    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        If ListaGoala(DataGridView3) Then Exit Sub
        ' The ID is read before the dialog opens, because IncarcaListele later rebuilds the grid
        ' and the selection no longer points at the same row.
        Dim nFacturaID As Integer = CInt(DataGridView3.SelectedCells(37).Value)
        Dim dlgFacturaAdd As New frmFacturaAdd
        dlgFacturaAdd.FormType = 1
        dlgFacturaAdd.DataID = nFacturaID
        If dlgFacturaAdd.ShowDialog() = Windows.Forms.DialogResult.OK Then
            'produsele vechi ale facturii se inlocuiesc cu cele din formular
            SQL.StergeDetaliiTabela("ProduseServiciiFactura", "FacturaID", nFacturaID)
            ' After the old lines are deleted, the new set from arr is written under the same
            ' FacturaID, so editing replaces the product lines rather than merging them.
            SalveazaProduseFactura(nFacturaID)
            IncarcaListele()
            General.SelecteazaInregistrareaCurenta(nFacturaID, 37, DataGridView3)
        End If
    End Sub

    'frmFacturaAdd da inapoi produsele facturii salvate in arr, cate 7 valori pe linie: denumire, U.M., cantitate, pret unitar, valoare, cota T.V.A., valoare T.V.A.
    Private Sub SalveazaProduseFactura(ByVal nFacturaID As Integer)
        ' arr is copied into a string array. Every seven entries form one product line, so 14
        ' entries give two lines, read at i = 0 and i = 7.
        Dim s2() As String = CType(arr.ToArray(GetType(String)), String())
        For i As Integer = 0 To s2.Length - 1 Step 7
            ' Quantity, unit price, value and VAT value are converted with CDbl, which follows the
            ' current culture's decimal separator; the VAT rate is passed on as text.
            Import.InsertProduseServiciiFactura(nFacturaID, s2(i), s2(i + 1), CDbl(s2(i + 2)), CDbl(s2(i + 3)), CDbl(s2(i + 4)), s2(i + 5), CDbl(s2(i + 6)))
        Next
    End Sub

    Private Sub FacturaA4ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FacturaA4ToolStripMenuItem.Click
        ' The A4, A5 and A7 print dialogs open only when an invoice is selected; the dialog itself
        ' is chosen by the menu item.
        If ListaGoala(DataGridView3) Then Exit Sub
        frmFacturaTip.ShowDialog()
    End Sub

    Private Sub FacturaA5ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FacturaA5ToolStripMenuItem.Click
        If ListaGoala(DataGridView3) Then Exit Sub
        frmFacturaTipA5.ShowDialog()
    End Sub

    Private Sub FacturaA7ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FacturaA7ToolStripMenuItem.Click
        If ListaGoala(DataGridView3) Then Exit Sub
        frmFacturaTipA7.ShowDialog()
    End Sub
#End Region

#Region "Proforme"
    Private Sub ToolStripButton7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton7.Click
        Dim dlgProformaAdd As New frmProformaAdd
        dlgProformaAdd.FormType = 0
        dlgProformaAdd.DataID = 0
        If dlgProformaAdd.ShowDialog() = Windows.Forms.DialogResult.OK Then
            ' Only the proforma table is refilled here, unlike invoices, which refill every list;
            ' the new proforma is found with GetLastAddedID and selected through column 31.
            Me.ProformeTableAdapter.Fill(Me.DsProforme.Proforme)
            General.SelecteazaInregistrareaCurenta(GetLastAddedID("Proforme"), 31, DataGridView2)
        End If
    End Sub

    Private Sub ToolStripButton8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton8.Click
        If ListaGoala(DataGridView2) Then Exit Sub
        ' Proforma grid DataGridView2 positions used here: 0 number, 1 date and 31 ProformaID.
        Dim nProformaID As Integer = CInt(DataGridView2.SelectedCells(31).Value)
        Dim dlgProformaAdd As New frmProformaAdd
        dlgProformaAdd.FormType = 1
        dlgProformaAdd.DataID = nProformaID
        If dlgProformaAdd.ShowDialog() = Windows.Forms.DialogResult.OK Then
            Me.ProformeTableAdapter.Fill(Me.DsProforme.Proforme)
            General.SelecteazaInregistrareaCurenta(nProformaID, 31, DataGridView2)
        End If
    End Sub

    Private Sub ToolStripButton9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton9.Click
        If ListaGoala(DataGridView2) Then Exit Sub
        ' The proforma label is number/date with no series, and it is used for both the question
        ' and the log entry.
        Dim sProforma As String = DataGridView2.SelectedCells(0).Value.ToString & "/" & Format(DataGridView2.SelectedCells(1).Value, "dd.MM.yyyy")
        If MsgBox("Doriţi să ştergeţi proforma '" & sProforma & "'?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Şterge") = MsgBoxResult.Yes Then
            Dim nProformaID As Integer = CInt(DataGridView2.SelectedCells(31).Value)
            ' Product lines are deleted before the header row, so no ProduseServiciiProforma rows
            ' are left pointing at a missing proforma.
            SQL.StergeDetaliiTabela("ProduseServiciiProforma", "ProformaID", nProformaID)
            ' Proformas are deleted outright, not given a cancelled status like invoices, and the
            ' list is refilled without reselecting anything.
            SQL.StergeDetaliiTabela("Proforme", "ProformaID", nProformaID)
            SQL.InsertOperatiune("Ştergere proformă", "proformă", sProforma)
            Me.ProformeTableAdapter.Fill(Me.DsProforme.Proforme)
        End If
    End Sub

    Private Sub ProformaA4ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ProformaA4ToolStripMenuItem.Click
        If ListaGoala(DataGridView2) Then Exit Sub
        frmProformaTipA4.ShowDialog()
    End Sub

    Private Sub ProformaA5ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ProformaA5ToolStripMenuItem.Click
        If ListaGoala(DataGridView2) Then Exit Sub
        frmProformaTipA5.ShowDialog()
    End Sub

    Private Sub ProformaA7ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ProformaA7ToolStripMenuItem.Click
        If ListaGoala(DataGridView2) Then Exit Sub
        frmProformaTipA7.ShowDialog()
    End Sub

    Private Sub ToolStripButton10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton10.Click
        ExportaPDF(DataGridView2, AddressOf PDF.ExportaPDF_Proforma)
    End Sub
#End Region

#Region "Chitante"
    ''' <summary>
    ''' Shared by the plain add button and by the issue-from-invoice and issue-from-situation
    ''' buttons, which fill arr and nOperatie first; the dialog is opened in add mode each time.
    ''' </summary>
    Private Sub AdaugaChitanta()
        Dim dlgChitanteAdd As New frmChitanteAdd
        dlgChitanteAdd.FormType = 0
        dlgChitanteAdd.DataID = 0
        If dlgChitanteAdd.ShowDialog() = Windows.Forms.DialogResult.OK Then
            'chitanta intra si in registrul de casa, iar cea emisa din situatie sau din lista facturilor si in incasarile facturii
            IncarcaListele()
            ' The receipt grid DataGridView4 keeps ChitantaID in column 15, which is where the new
            ' receipt is looked for after the reload.
            General.SelecteazaInregistrareaCurenta(GetLastAddedID("Chitante"), 15, DataGridView4)
        End If
        ' Reset even when the dialog is cancelled, so the next plain add does not inherit a
        ' prefill mode.
        nOperatie = 0
    End Sub

    Private Sub ToolStripButton12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton12.Click
        ' Mode 0 is set explicitly before the shared add routine, so a value left by another path
        ' does not reach the dialog.
        nOperatie = 0
        AdaugaChitanta()
    End Sub

    Private Sub ToolStripButton13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton13.Click
        If ListaGoala(DataGridView4) Then Exit Sub
        ' The ID is read before the dialog opens, because the full reload afterwards rebuilds the
        ' receipt grid.
        Dim nChitantaID As Integer = CInt(DataGridView4.SelectedCells(15).Value)
        Dim dlgChitanteAdd As New frmChitanteAdd
        dlgChitanteAdd.FormType = 1
        dlgChitanteAdd.DataID = nChitantaID
        If dlgChitanteAdd.ShowDialog() = Windows.Forms.DialogResult.OK Then
            IncarcaListele()
            General.SelecteazaInregistrareaCurenta(nChitantaID, 15, DataGridView4)
        End If
    End Sub

    Private Sub ToolStripButton14_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton14.Click
        If ListaGoala(DataGridView4) Then Exit Sub
        With DataGridView4
            ' Receipt grid positions: 0 series, 1 number, 2 date, 8 and 10 the two amounts
            ' multiplied below, 12 status and 15 ChitantaID; a status of 1 means the receipt is
            ' already cancelled.
            If CInt(.SelectedCells(12).Value) = 1 Then
                MsgBox("Chitanţa este deja anulată!", MsgBoxStyle.Exclamation, "Atenţie!")
                Exit Sub
            End If
            Dim sNumar As String = .SelectedCells(1).Value.ToString
            Dim sSerie As String = .SelectedCells(0).Value.ToString
            'data ca text ISO, citit la fel de server (oricare ii e limba) si de CDate
            Dim sData As String = Format(.SelectedCells(2).Value, "yyyy-MM-ddTHH:mm:ss")
            ' The label is number/date - series, shown in the question and logged unchanged after
            ' the cancellation.
            Dim sChitanta As String = sNumar & "/" & Format(.SelectedCells(2).Value, "dd.MM.yyyy") & " - " & sSerie
            If MsgBox("Doriţi să anulaţi chitanţa '" & sChitanta & "'?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Anulează") = MsgBoxResult.Yes Then
                Dim nChitantaID As Integer = CInt(.SelectedCells(15).Value)
                ' The receipt is cancelled first, then its links are undone in turn: first the
                ' invoice's receipt data, then any collection made with it.
                SQL.AnuleazaChitanta(nChitantaID)
                'factura pe care a fost emisa chitanta ramane fara chitanta
                If General.ChitantaEsteLegataDeFactura(sNumar, sSerie, sData) Then
                    SQL.StergeChitantaDinDateFactura(General.GetFacturaIDDinDateChitanta(sNumar, sSerie, sData))
                End If
                'incasarea facuta cu chitanta se scade din situatia facturii si se sterge
                If General.ChitantaEsteLegataDeIncasari(sNumar, sSerie, Format(.SelectedCells(2).Value, "dd.MM.yyyy")) Then
                    ' The amount taken off the invoice's collections is cell 8 times cell 10, so
                    ' 100 and 4.9 give 490. The recalculation runs before the collection row is
                    ' deleted, and sNumar must be numeric text for CInt.
                    Import.RecalculeazaIncasariFactura(CInt(sNumar), sSerie, sData, CDbl(.SelectedCells(8).Value) * CDbl(.SelectedCells(10).Value))
                    SQL.StergeIncasareLegataDeChitanta(sNumar, sSerie, sData)
                End If
                SQL.InsertOperatiune("Anulare chitanţă", "chitanţă", sChitanta)
                IncarcaListele()
                ' All lists are refilled because the cancellation may change the invoice list, the
                ' situation and the cash register; the receipt is then reselected by its ID.
                General.SelecteazaInregistrareaCurenta(nChitantaID, 15, DataGridView4)
            End If
        End With
    End Sub

    Private Sub ToolStripButton15_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton15.Click
        If ListaGoala(DataGridView4) Then Exit Sub
        ' The receipt print dialog opens only when a receipt is selected.
        frmChitanteTip.ShowDialog()
    End Sub

    Private Sub ToolStripButton16_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton16.Click
        ExportaPDF(DataGridView4, AddressOf PDF.ExportaPDF_Chitanta)
    End Sub
#End Region

#Region "Avize"
    Private Sub ToolStripButton18_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton18.Click
        Dim dlgAvizeAdd As New frmAvizeAdd
        dlgAvizeAdd.FormType = 0
        dlgAvizeAdd.DataID = 0
        If dlgAvizeAdd.ShowDialog() = Windows.Forms.DialogResult.OK Then
            Me.AvizeTableAdapter.Fill(Me.DsAvize.Avize)
            ' The aviz list alone is refilled, and the new aviz is found with GetLastAddedID and
            ' selected through column 27.
            General.SelecteazaInregistrareaCurenta(GetLastAddedID("Avize"), 27, DataGridView10)
        End If
    End Sub

    Private Sub ToolStripButton19_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton19.Click
        If ListaGoala(DataGridView10) Then Exit Sub
        ' Aviz grid DataGridView10 positions: 0 series, 1 number, 2 date, 3 to 15 buyer and
        ' delegate fields, 24 status and 27 AvizID.
        Dim nAvizID As Integer = CInt(DataGridView10.SelectedCells(27).Value)
        Dim dlgAvizeAdd As New frmAvizeAdd
        dlgAvizeAdd.FormType = 1
        dlgAvizeAdd.DataID = nAvizID
        If dlgAvizeAdd.ShowDialog() = Windows.Forms.DialogResult.OK Then
            Me.AvizeTableAdapter.Fill(Me.DsAvize.Avize)
            General.SelecteazaInregistrareaCurenta(nAvizID, 27, DataGridView10)
        End If
    End Sub

    Private Sub ToolStripButton20_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton20.Click
        If ListaGoala(DataGridView10) Then Exit Sub
        ' A status of 1 marks an aviz as already cancelled, and the action stops before asking.
        If CInt(DataGridView10.SelectedCells(24).Value) = 1 Then
            MsgBox("Avizul este deja anulat!", MsgBoxStyle.Exclamation, "Atenţie!")
            Exit Sub
        End If
        Dim sAviz As String = DataGridView10.SelectedCells(1).Value.ToString & "/" & Format(DataGridView10.SelectedCells(2).Value, "dd.MM.yyyy") & " - " & DataGridView10.SelectedCells(0).Value.ToString
        If MsgBox("Doriţi să anulaţi avizul '" & sAviz & "'?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Anulează") = MsgBoxResult.Yes Then
            Dim nAvizID As Integer = CInt(DataGridView10.SelectedCells(27).Value)
            ' Like invoices, a cancelled aviz keeps its row and only gets status 1.
            SQL.ModificaStatusInregistrare("Avize", "AvizID", nAvizID, 1)
            SQL.InsertOperatiune("Anulare aviz", "aviz", sAviz)
            Me.AvizeTableAdapter.Fill(Me.DsAvize.Avize)
            General.SelecteazaInregistrareaCurenta(nAvizID, 27, DataGridView10)
        End If
    End Sub

    Private Sub AvizA4ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AvizA4ToolStripMenuItem.Click
        If ListaGoala(DataGridView10) Then Exit Sub
        ' The A4, A5 and A7 aviz print dialogs each require an aviz to be selected.
        frmAvizeTipA4.ShowDialog()
    End Sub

    Private Sub AvizA5ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AvizA5ToolStripMenuItem.Click
        If ListaGoala(DataGridView10) Then Exit Sub
        frmAvizeTipA5.ShowDialog()
    End Sub

    Private Sub AvizA7ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AvizA7ToolStripMenuItem.Click
        If ListaGoala(DataGridView10) Then Exit Sub
        frmAvizeTipA7.ShowDialog()
    End Sub

    Private Sub ToolStripButton21_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton21.Click
        ExportaPDF(DataGridView10, AddressOf PDF.ExportaPDF_Aviz)
    End Sub

    'Emite factura din avizul selectat: frmFacturaAdd (prin butonul Adauga al facturilor) preia cumparatorul, delegatul si produsele avizului
    Private Sub ToolStripButton67_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton67.Click
        If ListaGoala(DataGridView10) Then Exit Sub
        ' arr gets 14 values: the 13 cells from 3 to 15, then the AvizID. ToolStripButton68 builds
        ' the same 14-slot layout, so the invoice dialog receives the same positions from either
        ' source.
        arr.Clear()
        For i As Integer = 3 To 15  'cumparatorul (3-9) si delegatul cu mijlocul de transport (10-15)
            arr.Add(DataGridView10.SelectedCells(i).Value.ToString)
        Next
        arr.Add(DataGridView10.SelectedCells(27).Value.ToString)  'AvizID
        ' PerformClick runs the invoice Add handler at once, so nOperatie 2 stays in force while
        ' that dialog is open and is set back to 0 only after it closes.
        nOperatie = 2
        ToolStripButton1.PerformClick()
        nOperatie = 0
    End Sub
#End Region

#Region "Comenzi client"
    ''' <summary>
    ''' Used by both the add and the re-issue buttons. As with invoices, the dialog leaves the
    ''' product lines in arr, and this method saves them under the new ComandaClientID.
    ''' </summary>
    Private Sub AdaugaComandaClient()
        Dim dlgCCAdd As New frmCCAdd
        dlgCCAdd.FormType = 0
        dlgCCAdd.DataID = 0
        If dlgCCAdd.ShowDialog() = Windows.Forms.DialogResult.OK Then
            Dim nComandaID As Integer = GetLastAddedID("ComenziClient")
            SalveazaProduseComandaClient(nComandaID)
            Me.ComenziClientTableAdapter.Fill(Me.DsComenziClient.ComenziClient)
            ' Order grid DataGridView17 keeps ComandaClientID in column 16, which is where the new
            ' order is selected after the refill.
            General.SelecteazaInregistrareaCurenta(nComandaID, 16, DataGridView17)
        End If
        ' Reset whether or not the order was saved, so a later plain add does not take the
        ' re-issue path.
        nOperatie = 0
    End Sub

    'frmCCAdd da inapoi produsele comenzii salvate in arr, cate 6 valori pe linie: cod, denumire, U.M., cantitate, pret unitar, valoare
    Private Sub SalveazaProduseComandaClient(ByVal nComandaID As Integer)
        ' Each product line takes six entries. The loop stops at Length - 6, so 12 entries give
        ' lines at i = 0 and 6, and with 14 entries the last two are not read.
        Dim s() As String = CType(arr.ToArray(GetType(String)), String())
        For i As Integer = 0 To s.Length - 6 Step 6
            ' Code, name and unit stay text, while quantity, unit price and value go through CDbl
            ' with the current culture's decimal separator.
            Import.InsertProduseCC(nComandaID, s(i), s(i + 1), s(i + 2), CDbl(s(i + 3)), CDbl(s(i + 4)), CDbl(s(i + 5)))
        Next
    End Sub

    Private Sub ToolStripButton23_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton23.Click
        ' Mode 0 is used here, against 1 in the re-issue button, before the shared add routine
        ' opens the dialog.
        nOperatie = 0
        AdaugaComandaClient()
    End Sub

    Private Sub ToolStripButton24_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton24.Click
        If ListaGoala(DataGridView17) Then Exit Sub
        ' The ID is read before the dialog opens and is used both to replace the product lines and
        ' to reselect the order.
        Dim nComandaID As Integer = CInt(DataGridView17.SelectedCells(16).Value)
        Dim dlgCCAdd As New frmCCAdd
        dlgCCAdd.FormType = 1
        dlgCCAdd.DataID = nComandaID
        If dlgCCAdd.ShowDialog() = Windows.Forms.DialogResult.OK Then
            'produsele vechi ale comenzii se inlocuiesc cu cele din formular
            SQL.StergeDetaliiTabela("ProduseCC", "ComandaClientID", nComandaID)
            ' The new line set from arr replaces the deleted one under the same order ID.
            SalveazaProduseComandaClient(nComandaID)
            Me.ComenziClientTableAdapter.Fill(Me.DsComenziClient.ComenziClient)
            General.SelecteazaInregistrareaCurenta(nComandaID, 16, DataGridView17)
        End If
    End Sub

    'Emite din nou comanda selectata
    Private Sub ToolStripButton25_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton25.Click
        If ListaGoala(DataGridView17) Then Exit Sub
        ' arr gets 15 values: cells 0 to 13 of the selected order, then its ComandaClientID from
        ' cell 16. The add dialog receives them with nOperatie 1, and what it saves becomes a new
        ' order with its own ID.
        arr.Clear()
        For i As Integer = 0 To 13
            arr.Add(DataGridView17.SelectedCells(i).Value.ToString)
        Next
        arr.Add(DataGridView17.SelectedCells(16).Value.ToString)
        nOperatie = 1
        AdaugaComandaClient()
    End Sub

    Private Sub ToolStripButton26_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton26.Click
        If ListaGoala(DataGridView17) Then Exit Sub
        ' The order label is number/date with no series; it is used in the question and the log
        ' entry.
        Dim sComanda As String = DataGridView17.SelectedCells(1).Value.ToString & "/" & Format(DataGridView17.SelectedCells(2).Value, "dd.MM.yyyy")
        If MsgBox("Doriţi să ştergeţi comanda client '" & sComanda & "'?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Şterge") = MsgBoxResult.Yes Then
            Dim nComandaID As Integer = CInt(DataGridView17.SelectedCells(16).Value)
            ' Product lines are deleted before the order header, as with proformas, and the order
            ' is not kept with a cancelled status.
            SQL.StergeDetaliiTabela("ProduseCC", "ComandaClientID", nComandaID)
            SQL.StergeDetaliiTabela("ComenziClient", "ComandaClientID", nComandaID)
            SQL.InsertOperatiune("Ştergere comandă client", "comandă client", sComanda)
            Me.ComenziClientTableAdapter.Fill(Me.DsComenziClient.ComenziClient)
        End If
    End Sub

    Private Sub ToolStripButton27_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton27.Click
        If ListaGoala(DataGridView17) Then Exit Sub
        frmCCTip.ShowDialog()
    End Sub

    Private Sub ToolStripButton28_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton28.Click
        ExportaPDF(DataGridView17, AddressOf PDF.ExportaPDF_ComandaClient)
    End Sub

    'Emite factura din comanda selectata: frmFacturaAdd (prin butonul Adauga al facturilor) preia cumparatorul si produsele comenzii
    Private Sub ToolStripButton68_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton68.Click
        If ListaGoala(DataGridView17) Then Exit Sub
        arr.Clear()
        ' Only the seven buyer cells, 5 to 11, are copied. Six empty strings then fill the
        ' delegate slots and the ID goes last, giving the same 14 positions as the aviz path.
        For i As Integer = 5 To 11  'cumparatorul
            arr.Add(DataGridView17.SelectedCells(i).Value.ToString)
        Next
        For i As Integer = 1 To 6  'comanda nu are delegat
            arr.Add("")
        Next
        arr.Add(DataGridView17.SelectedCells(16).Value.ToString)  'ComandaClientID
        ' nOperatie 3 tells an order source apart from an aviz source (2); both reach the invoice
        ' dialog through the Add button and are reset to 0 after it closes.
        nOperatie = 3
        ToolStripButton1.PerformClick()
        nOperatie = 0
    End Sub
#End Region

#Region "Invoices"
    Private Sub ToolStripButton30_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton30.Click
        ' Invoices are loaded by Invoices.LoadData_Invoices instead of a TableAdapter, and their
        ' ID sits in column 0 of DataGridView11.
        Dim dlgInvoice As New frmInvoice
        dlgInvoice.FormType = 0
        dlgInvoice.DataID = 0
        If dlgInvoice.ShowDialog() = Windows.Forms.DialogResult.OK Then
            Invoices.LoadData_Invoices()
            General.SelecteazaInregistrareaCurenta(GetLastAddedID("Invoices"), 0, DataGridView11)
        End If
    End Sub

    Private Sub ToolStripButton31_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton31.Click
        If ListaGoala(DataGridView11) Then Exit Sub
        ' The ID is taken from column 0 before the dialog opens and used to reselect the invoice
        ' after the reload.
        Dim nInvoiceID As Integer = CInt(DataGridView11.SelectedCells(0).Value)
        Dim dlgInvoice As New frmInvoice
        dlgInvoice.FormType = 1
        dlgInvoice.DataID = nInvoiceID
        If dlgInvoice.ShowDialog() = Windows.Forms.DialogResult.OK Then
            Invoices.LoadData_Invoices()
            General.SelecteazaInregistrareaCurenta(nInvoiceID, 0, DataGridView11)
        End If
    End Sub

    Private Sub ToolStripButton32_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton32.Click
        If ListaGoala(DataGridView11) Then Exit Sub
        ' Invoice grid positions here: 0 InvoiceID, 2 number and 3 date. The question names only
        ' the number, while the log entry uses number/date.
        If MsgBox("Doriţi să anulaţi invoice-ul numărul " & DataGridView11.SelectedCells(2).Value.ToString & "?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Anulează") = MsgBoxResult.Yes Then
            ' Status 1 marks the invoice as cancelled. No reselection follows, so the grid's
            ' selection is whatever the reload leaves.
            SQL.ModificaStatusInregistrare("Invoices", "InvoiceID", CInt(DataGridView11.SelectedCells(0).Value), 1)
            SQL.InsertOperatiune("Anulare invoice", "invoice", DataGridView11.SelectedCells(2).Value.ToString & "/" & Format(DataGridView11.SelectedCells(3).Value, "dd.MM.yyyy"))
            Invoices.LoadData_Invoices()
        End If
    End Sub

    Private Sub ToolStripButton33_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton33.Click
        If ListaGoala(DataGridView11) Then Exit Sub
        frmInvoiceTipA4.ShowDialog()
    End Sub

    Private Sub ToolStripButton34_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton34.Click
        ExportaPDF(DataGridView11, AddressOf PDF.ExportaPDF_Invoice)
    End Sub

    'Cauta
    Private Sub ToolStripButton65_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton65.Click
        ' The search reads the six toolbar filter boxes, and pressing Enter in any of them runs
        ' the same search.
        Invoices.Cauta_Invoices()
    End Sub

    'Toate
    Private Sub ToolStripButton66_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton66.Click
        ' All six filter boxes are cleared before the full reload, so the boxes match the
        ' unfiltered list shown afterwards.
        ToolStripTextBox60.Text = "" : ToolStripTextBox61.Text = "" : ToolStripTextBox62.Text = ""
        ToolStripTextBox63.Text = "" : ToolStripTextBox64.Text = "" : ToolStripTextBox65.Text = ""
        Invoices.LoadData_Invoices()
    End Sub

    Private Sub ToolStripTextBox60_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ToolStripTextBox60.KeyDown, ToolStripTextBox61.KeyDown, ToolStripTextBox62.KeyDown, ToolStripTextBox63.KeyDown, ToolStripTextBox64.KeyDown, ToolStripTextBox65.KeyDown
        ' Only Enter starts a search; any other key just edits the filter text.
        If e.KeyCode = Keys.Enter Then Invoices.Cauta_Invoices()
    End Sub
#End Region

#Region "Monetare"
    Private Sub ToolStripButton36_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton36.Click
        Dim dlgMonetarAdd As New frmMonetarAdd
        dlgMonetarAdd.FormType = 0
        If dlgMonetarAdd.ShowDialog() = Windows.Forms.DialogResult.OK Then
            Me.MonetareTableAdapter.Fill(Me.DsMonetare.Monetare)
            ' The new monetar is found by GetLastAddedID and selected through column 28 of
            ' DataGridView1.
            General.SelecteazaInregistrareaCurenta(GetLastAddedID("Monetare"), 28, DataGridView1)
        End If
    End Sub

    Private Sub ToolStripButton37_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton37.Click
        If ListaGoala(DataGridView1) Then Exit Sub
        ' Monetar grid DataGridView1 positions: 0 series, 1 number, 2 date, 28 MonetarID and 29
        ' status.
        Dim nMonetarID As Integer = CInt(DataGridView1.SelectedCells(28).Value)
        Dim dlgMonetarAdd As New frmMonetarAdd
        dlgMonetarAdd.FormType = 1
        dlgMonetarAdd.DataID = nMonetarID
        If dlgMonetarAdd.ShowDialog() = Windows.Forms.DialogResult.OK Then
            Me.MonetareTableAdapter.Fill(Me.DsMonetare.Monetare)
            General.SelecteazaInregistrareaCurenta(nMonetarID, 28, DataGridView1)
        End If
    End Sub

    Private Sub ToolStripButton38_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton38.Click
        If ListaGoala(DataGridView1) Then Exit Sub
        With DataGridView1
            ' A status of 1 means the monetar is already cancelled, so no question is asked.
            If CInt(.SelectedCells(29).Value) = 1 Then
                MsgBox("Monetarul este deja anulat!", MsgBoxStyle.Exclamation, "Atenţie!")
                Exit Sub
            End If
            Dim sMonetar As String = .SelectedCells(1).Value.ToString & "/" & Format(.SelectedCells(2).Value, "dd.MM.yyyy") & " - " & .SelectedCells(0).Value.ToString
            If MsgBox("Doriţi să anulaţi monetarul '" & sMonetar & "'?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Anulează") = MsgBoxResult.Yes Then
                Dim nMonetarID As Integer = CInt(.SelectedCells(28).Value)
                ' Cancelling only sets status 1; the monetar row stays and is reselected after the
                ' refill.
                SQL.ModificaStatusInregistrare("Monetare", "MonetarID", nMonetarID, 1)
                SQL.InsertOperatiune("Anulare monetar", "monetar", sMonetar)
                Me.MonetareTableAdapter.Fill(Me.DsMonetare.Monetare)
                General.SelecteazaInregistrareaCurenta(nMonetarID, 28, DataGridView1)
            End If
        End With
    End Sub

    Private Sub ToolStripButton39_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton39.Click
        If ListaGoala(DataGridView1) Then Exit Sub
        frmMonetarTip.ShowDialog()
    End Sub

    Private Sub ToolStripButton40_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton40.Click
        ExportaPDF(DataGridView1, AddressOf PDF.ExportaPDF_Monetar)
    End Sub
#End Region

#Region "Registru de casa"
    Private Sub ToolStripButton41_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton41.Click
        ' The two cash documents need a register row selected before their dialogs open, while
        ' printing the register needs no selection.
        If ListaGoala(DataGridView13) Then Exit Sub
        frmDispozitieDeIncasare.ShowDialog()
    End Sub

    Private Sub ToolStripButton42_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton42.Click
        If ListaGoala(DataGridView13) Then Exit Sub
        frmDispozitieDePlata.ShowDialog()
    End Sub

    Private Sub ToolStripButton43_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton43.Click
        frmRegistruDeCasaTip.ShowDialog()
    End Sub
#End Region

#Region "Situatie facturi emise"
    'Lista incasarilor urmeaza factura selectata in situatie
    Private Sub DataGridView5_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles DataGridView5.SelectionChanged
        ' With no selection the collections table is emptied; otherwise it is refilled from the
        ' FacturaID in column 11, so the collections grid follows the selected invoice.
        If DataGridView5.SelectedCells.Count = 0 Then
            Me.DsIncasari.Incasari.Clear()
        Else
            Me.IncasariTableAdapter.FillByFacturaID(Me.DsIncasari.Incasari, CInt(DataGridView5.SelectedCells(11).Value))
        End If
    End Sub

    'Emite chitanta pentru restul de plata al facturii selectate
    Private Sub ToolStripButton45_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton45.Click
        ' Situation grid DataGridView5 positions: 0 series, 1 number, 2 date, 4 to 6 buyer fields,
        ' 9 remaining balance and 11 FacturaID. Address and county are not in this grid, so they
        ' are looked up from the invoice.
        If ListaGoala(DataGridView5) Then Exit Sub
        With DataGridView5
            Dim sNumar As String = .SelectedCells(1).Value.ToString
            Dim sSerie As String = .SelectedCells(0).Value.ToString
            Dim sData As String = .SelectedCells(2).Value.ToString
            arr.Clear()
            arr.Add(.SelectedCells(4).Value.ToString)   'cumparator
            arr.Add(.SelectedCells(5).Value.ToString)   'nr. reg. com.
            arr.Add(.SelectedCells(6).Value.ToString)   'CIF/CNP
            arr.Add(General.Get_SediuFactura(sNumar, sSerie, sData))
            arr.Add(General.Get_JudetFactura(sNumar, sSerie, sData))
            ' The receipt amount is the remaining balance, in "LEI" at rate "1", which keeps the
            ' nine values in the same order as the invoice-list layout.
            arr.Add(.SelectedCells(9).Value.ToString)   'rest de plata
            arr.Add("LEI")
            arr.Add("1")
            arr.Add("contravaloarea facturii numărul " & sNumar & "/" & Format(.SelectedCells(2).Value, "dd.MM.yyyy") & " seria " & sSerie)
        End With
        ' nOperatie 2 marks a receipt issued from the situation, and AdaugaChitanta sets it back
        ' to 0 afterwards.
        nOperatie = 2
        ' The ID is saved before AdaugaChitanta, whose reload rebuilds this grid. The invoice is
        ' reselected whether or not a receipt was saved, which also refills its collections.
        Dim nFacturaID As Integer = CInt(DataGridView5.SelectedCells(11).Value)
        AdaugaChitanta()
        General.SelecteazaInregistrareaCurenta(nFacturaID, 11, DataGridView5)
    End Sub

    Private Sub ToolStripButton47_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton47.Click
        If ListaGoala(DataGridView14) Then Exit Sub
        With DataGridView14
            ' Collections grid DataGridView14 positions: 1 number, 2 series, 3 date and 7 amount;
            ' the parent invoice's ID comes from column 11 of the situation grid.
            Dim sNumar As String = .SelectedCells(1).Value.ToString
            Dim sSerie As String = .SelectedCells(2).Value.ToString
            'data ca text ISO, citit la fel de server (oricare ii e limba) si de CDate
            Dim sData As String = Format(.SelectedCells(3).Value, "yyyy-MM-ddTHH:mm:ss")
            Dim sIncasare As String = sNumar & "/" & Format(.SelectedCells(3).Value, "dd.MM.yyyy") & " - " & sSerie
            If MsgBox("Doriţi să ştergeţi încasarea '" & sIncasare & "'?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Şterge") = MsgBoxResult.Yes Then
                Dim nFacturaID As Integer = CInt(DataGridView5.SelectedCells(11).Value)
                ' The invoice's totals are adjusted by the collection's amount before the
                ' collection is deleted, and a receipt linked to that collection is cancelled in
                ' between.
                Import.RecalculeazaIncasariFactura(CInt(sNumar), sSerie, sData, CDbl(.SelectedCells(7).Value))
                'chitanta cu care s-a facut incasarea se anuleaza
                If General.IncasareaEsteLegataDeChitanta(sNumar, sSerie, sData) Then
                    SQL.AnuleazaChitanta(General.Get_ChitantaID(CInt(sNumar), sSerie, sData))
                End If
                Import.StergeIncasare(CInt(sNumar), sSerie, sData)
                SQL.InsertOperatiune("Ştergere încasare", "încasare", sIncasare)
                ' Reselecting the invoice after the reload fires SelectionChanged, which refills
                ' its collections without the deleted row.
                IncarcaListele()
                General.SelecteazaInregistrareaCurenta(nFacturaID, 11, DataGridView5)
            End If
        End With
    End Sub

    Private Sub ToolStripButton44_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton44.Click
        If ListaGoala(DataGridView5) Then Exit Sub
        ' The situation print dialog needs an invoice selected, and the collections print needs a
        ' collection selected.
        frmSituatieFacturiTip.ShowDialog()
    End Sub

    Private Sub ToolStripButton46_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton46.Click
        If ListaGoala(DataGridView14) Then Exit Sub
        frmIncasariTip.ShowDialog()
    End Sub
#End Region

#Region "Situatie facturi furnizori"
    'Lista platilor urmeaza factura furnizorului selectata
    Private Sub DataGridView7_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles DataGridView7.SelectionChanged
        ' Follows the same pattern as the issued-invoice situation: the payments table is cleared
        ' when nothing is selected, otherwise it is filled by the FacturaID in column 21.
        If DataGridView7.SelectedCells.Count = 0 Then
            Me.DsPlati.Plati.Clear()
        Else
            Me.PlatiTableAdapter.FillByFacturaID(Me.DsPlati.Plati, CInt(DataGridView7.SelectedCells(21).Value))
        End If
    End Sub

    Private Sub ToolStripButton48_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton48.Click
        Dim dlgFacturaFurnizorAdd As New frmFacturiFurnizoriAdd
        dlgFacturaFurnizorAdd.FormType = 0
        If dlgFacturaFurnizorAdd.ShowDialog() = Windows.Forms.DialogResult.OK Then
            Me.FacturiFurnizoriTableAdapter.Fill(Me.DsFacturiFurnizori.FacturiFurnizori)
            ' The new supplier invoice is found with GetLastAddedID and selected through column 21
            ' of DataGridView7.
            General.SelecteazaInregistrareaCurenta(GetLastAddedID("FacturiFurnizori"), 21, DataGridView7)
        End If
    End Sub

    Private Sub ToolStripButton49_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton49.Click
        If ListaGoala(DataGridView7) Then Exit Sub
        ' Supplier invoice grid DataGridView7 positions: 0 series, 1 number, 2 date and 21
        ' FacturaID.
        Dim nFacturaID As Integer = CInt(DataGridView7.SelectedCells(21).Value)
        Dim dlgFacturaFurnizorAdd As New frmFacturiFurnizoriAdd
        dlgFacturaFurnizorAdd.FormType = 1
        dlgFacturaFurnizorAdd.DataID = nFacturaID
        If dlgFacturaFurnizorAdd.ShowDialog() = Windows.Forms.DialogResult.OK Then
            Me.FacturiFurnizoriTableAdapter.Fill(Me.DsFacturiFurnizori.FacturiFurnizori)
            General.SelecteazaInregistrareaCurenta(nFacturaID, 21, DataGridView7)
        End If
    End Sub

    Private Sub ToolStripButton50_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton50.Click
        If ListaGoala(DataGridView7) Then Exit Sub
        Dim sFactura As String = DataGridView7.SelectedCells(1).Value.ToString & "/" & Format(DataGridView7.SelectedCells(2).Value, "dd.MM.yyyy") & " - " & DataGridView7.SelectedCells(0).Value.ToString
        ' The question warns that the invoice's payments go too, since both are deleted below.
        If MsgBox("Doriţi să ştergeţi factura furnizorului '" & sFactura & "' şi plăţile ei?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Şterge") = MsgBoxResult.Yes Then
            Dim nFacturaID As Integer = CInt(DataGridView7.SelectedCells(21).Value)
            ' Payments are deleted before the invoice they belong to, and the supplier invoice is
            ' removed outright rather than cancelled.
            SQL.StergeDetaliiTabela("Plati", "FacturaID", nFacturaID)
            SQL.StergeDetaliiTabela("FacturiFurnizori", "FacturaID", nFacturaID)
            SQL.InsertOperatiune("Ştergere factură furnizor", "factură furnizor", sFactura)
            Me.FacturiFurnizoriTableAdapter.Fill(Me.DsFacturiFurnizori.FacturiFurnizori)
        End If
    End Sub

    'Achitat, restul de plata si statusul facturii selectate urmeaza platile ei
    Private Sub RecalculeazaPlatiFactura()
        ' Reads the supplier invoice from DataGridView7's selection, so callers must have one
        ' selected. RecalculeazaPlati updates that invoice on the server; the list is then
        ' refilled and the invoice reselected, which reloads its payments.
        Dim nFacturaID As Integer = CInt(DataGridView7.SelectedCells(21).Value)
        Me.FacturiFurnizoriTableAdapter.RecalculeazaPlati(nFacturaID)
        Me.FacturiFurnizoriTableAdapter.Fill(Me.DsFacturiFurnizori.FacturiFurnizori)
        General.SelecteazaInregistrareaCurenta(nFacturaID, 21, DataGridView7)
    End Sub

    Private Sub ToolStripButton52_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton52.Click
        ' A new payment needs a supplier invoice selected, because the recalculation afterwards
        ' reads it from that grid.
        If ListaGoala(DataGridView7) Then Exit Sub
        Dim dlgPlataAdd As New frmPlataAdd
        dlgPlataAdd.FormType = 0
        dlgPlataAdd.DataID = 0
        If dlgPlataAdd.ShowDialog() = Windows.Forms.DialogResult.OK Then
            ' The new payment is not reselected; only its invoice is, through the recalculation
            ' routine.
            RecalculeazaPlatiFactura()
            'plata in numerar intra in registrul de casa
            IncarcaRegistruDeCasa()
        End If
    End Sub

    Private Sub ToolStripButton53_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton53.Click
        ' Payment grid DataGridView6 positions: 1 date, 2 number and 10 PlataID. Editing needs a
        ' payment selected there, while the recalculation reads the invoice selected in
        ' DataGridView7.
        If ListaGoala(DataGridView6) Then Exit Sub
        Dim nPlataID As Integer = CInt(DataGridView6.SelectedCells(10).Value)
        Dim dlgPlataAdd As New frmPlataAdd
        dlgPlataAdd.FormType = 1
        dlgPlataAdd.DataID = nPlataID
        If dlgPlataAdd.ShowDialog() = Windows.Forms.DialogResult.OK Then
            RecalculeazaPlatiFactura()
            ' The payment is reselected after the recalculation, because reselecting the invoice
            ' has just refilled the payments grid.
            General.SelecteazaInregistrareaCurenta(nPlataID, 10, DataGridView6)
        End If
    End Sub

    Private Sub ToolStripButton54_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton54.Click
        If ListaGoala(DataGridView6) Then Exit Sub
        Dim sPlata As String = DataGridView6.SelectedCells(2).Value.ToString & "/" & Format(DataGridView6.SelectedCells(1).Value, "dd.MM.yyyy")
        If MsgBox("Doriţi să ştergeţi plata '" & sPlata & "'?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Şterge") = MsgBoxResult.Yes Then
            ' The payment row is deleted first, so the recalculation that follows sees only the
            ' remaining payments.
            SQL.StergeDetaliiTabela("Plati", "PlataID", CInt(DataGridView6.SelectedCells(10).Value))
            SQL.InsertOperatiune("Ştergere plată", "plată", sPlata)
            RecalculeazaPlatiFactura()
        End If
    End Sub

    Private Sub ToolStripButton51_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton51.Click
        If ListaGoala(DataGridView7) Then Exit Sub
        frmSituatieFacturiFurnizoriTip.ShowDialog()
    End Sub
#End Region

#Region "Contracte"
    ''' <summary>
    ''' Shared by both contract tabs. The grid gives ContractID in column 0, number in 1 and date in
    ''' 2, while the table name and the log label come from the caller.
    ''' </summary>
    Private Sub StergeContract(ByVal dgvLista As DataGridView, ByVal sTabel As String, ByVal sTip As String)
        If ListaGoala(dgvLista) Then Exit Sub
        If MsgBox("Doriţi să ştergeţi contractul numărul " & dgvLista.SelectedCells(1).Value.ToString & " din " & Format(dgvLista.SelectedCells(2).Value, "dd.MM.yyyy") & "?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Şterge") = MsgBoxResult.Yes Then
            ' Contracts are deleted outright, with no cancelled status.
            SQL.StergeDetaliiTabela(sTabel, "ContractID", CInt(dgvLista.SelectedCells(0).Value))
            SQL.InsertOperatiune("Ştergere contract", sTip, dgvLista.SelectedCells(1).Value.ToString & "/" & Format(dgvLista.SelectedCells(2).Value, "dd.MM.yyyy"))
        End If
    End Sub

    Private Sub ToolStripButton55_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton55.Click
        ' Contract dialogs are followed by a reload whatever the dialog result, unlike the
        ' document tabs, which check for OK first.
        Dim dlgContract As New frmContracteBeneficiariAdd
        dlgContract.FormType = 0
        dlgContract.ShowDialog()
        IncarcaContracteBeneficiari()
    End Sub

    Private Sub ToolStripButton56_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton56.Click
        If ListaGoala(DataGridView8) Then Exit Sub
        ' The selected ContractID is read before the dialog opens, because the reload after it
        ' replaces the grid's table and its selection.
        Dim nContractID As Integer = CInt(DataGridView8.SelectedCells(0).Value)
        Dim dlgContract As New frmContracteBeneficiariAdd
        dlgContract.FormType = 1
        dlgContract.ShowDialog()
        IncarcaContracteBeneficiari()
        General.SelecteazaInregistrareaCurenta(nContractID, 0, DataGridView8)
    End Sub

    Private Sub ToolStripButton57_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton57.Click
        ' The list is reloaded after the call even if the user declined or the list was empty.
        StergeContract(DataGridView8, "ContracteBeneficiari", "contract beneficiar")
        IncarcaContracteBeneficiari()
    End Sub

    Private Sub ToolStripButton58_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton58.Click
        ' The import dialog is followed by a reload of the beneficiary contracts when it closes.
        frmContracteBeneficiariImp.ShowDialog()
        IncarcaContracteBeneficiari()
    End Sub

    Private Sub ToolStripButton59_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton59.Click
        If ListaGoala(DataGridView8) Then Exit Sub
        frmContracteBeneficiariTip.ShowDialog()
    End Sub

    Private Sub ToolStripButton60_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton60.Click
        Dim dlgContract As New frmContracteFurnizoriAdd
        ' Adds a supplier contract and reloads that list when the dialog closes, whatever its
        ' result.
        dlgContract.FormType = 0
        dlgContract.ShowDialog()
        IncarcaContracteFurnizori()
    End Sub

    Private Sub ToolStripButton61_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton61.Click
        If ListaGoala(DataGridView16) Then Exit Sub
        Dim nContractID As Integer = CInt(DataGridView16.SelectedCells(0).Value)
        Dim dlgContract As New frmContracteFurnizoriAdd
        dlgContract.FormType = 1
        dlgContract.ShowDialog()
        IncarcaContracteFurnizori()
        General.SelecteazaInregistrareaCurenta(nContractID, 0, DataGridView16)
    End Sub

    Private Sub ToolStripButton62_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton62.Click
        ' Uses the shared delete routine with the supplier table and its log label, then reloads
        ' the list in every case.
        StergeContract(DataGridView16, "ContracteFurnizori", "contract furnizor")
        IncarcaContracteFurnizori()
    End Sub

    Private Sub ToolStripButton63_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton63.Click
        frmContracteFurnizoriImp.ShowDialog()
        IncarcaContracteFurnizori()
    End Sub

    Private Sub ToolStripButton64_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton64.Click
        If ListaGoala(DataGridView16) Then Exit Sub
        frmContracteFurnizoriTip.ShowDialog()
    End Sub
#End Region

#Region "Meniuri"
    Private Sub ConfigurareToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ConfigurareToolStripMenuItem.Click
        frmConfigurare.ShowDialog()
        ' The firm name and the VAT flag are read again after configuration closes, because they
        ' are kept in the shared variables first set at load.
        sDenumireFirma = Get_InfoFirma("Denumire")
        bPlatitorTVA = Get_PlatitorTVA()
    End Sub

    Private Sub DateImpliciteToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DateImpliciteToolStripMenuItem.Click
        frmDateImplicite.ShowDialog()
    End Sub

    Private Sub ClientiToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ClientiToolStripMenuItem.Click
        ' Each list dialog opened from this menu first has the shared flag bSelectButt cleared, so
        ' a value left by another caller does not carry into this opening.
        bSelectButt = False
        frmClienti.ShowDialog()
    End Sub

    Private Sub FurnizoriToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FurnizoriToolStripMenuItem.Click
        bSelectButt = False
        frmFurnizori.ShowDialog()
    End Sub

    Private Sub PersoaneDeContactToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PersoaneDeContactToolStripMenuItem.Click
        bSelectButt = False
        frmContacte.ShowDialog()
    End Sub

    Private Sub DelegatiToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DelegatiToolStripMenuItem.Click
        bSelectButt = False
        frmDelegati.ShowDialog()
    End Sub

    Private Sub AngajatiToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AngajatiToolStripMenuItem.Click
        bSelectButt = False
        frmAngajati.ShowDialog()
    End Sub

    Private Sub ProduseServiciiToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ProduseServiciiToolStripMenuItem.Click
        bSelectButt = False
        frmPS.ShowDialog()
    End Sub

    Private Sub ConturiBancareToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ConturiBancareToolStripMenuItem.Click
        bSelectButt = False
        frmConturi.ShowDialog()
    End Sub

    Private Sub FacturareMultiplaToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FacturareMultiplaToolStripMenuItem.Click
        ' Every list is refilled when the multiple-invoicing dialog closes, the same way as at
        ' load.
        frmFacturareMultipla.ShowDialog()
        IncarcaListele()
    End Sub

    Private Sub UtilizatoriToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UtilizatoriToolStripMenuItem.Click
        frmUtilizatori.ShowDialog()
    End Sub

    Private Sub CautareAvansataToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CautareAvansataToolStripMenuItem.Click
        frmCautareAvansata.ShowDialog()
    End Sub

    Private Sub FacturiEmiseToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FacturiEmiseToolStripMenuItem.Click
        ' The report items below open their dialogs with no list check, unlike the print buttons
        ' on the tabs, which need a selection.
        frmRaportFacturiEmise.ShowDialog()
    End Sub

    Private Sub FacturiEmisePerCumparatorToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FacturiEmisePerCumparatorToolStripMenuItem.Click
        frmRaportFacturiEmisePerCumparator.ShowDialog()
    End Sub

    Private Sub FacturiEmisePerJudetToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FacturiEmisePerJudetToolStripMenuItem.Click
        frmRaportFacturiEmisePerJudet.ShowDialog()
    End Sub

    Private Sub FacturiEmisePeValutaToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FacturiEmisePeValutaToolStripMenuItem.Click
        frmRaportFacturiEmiseValuta.ShowDialog()
    End Sub

    Private Sub FacturiEmisePerCumparatorSiValutaToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FacturiEmisePerCumparatorSiValutaToolStripMenuItem.Click
        frmRaportFacturiEmiseCumparatorValuta.ShowDialog()
    End Sub

    Private Sub FacturiAnulateToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FacturiAnulateToolStripMenuItem.Click
        frmRaportFacturiAnulate.ShowDialog()
    End Sub

    Private Sub FacturiAnulatePerCumparatorToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FacturiAnulatePerCumparatorToolStripMenuItem.Click
        frmRaportFacturiAnulatePerCumparator.ShowDialog()
    End Sub

    Private Sub FacturiSiProformeEmisePerCumparatorToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FacturiSiProformeEmisePerCumparatorToolStripMenuItem.Click
        frmRaportFacturiProformeEmisePerCumparator.ShowDialog()
    End Sub

    Private Sub ProformeEmiseToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ProformeEmiseToolStripMenuItem.Click
        frmRaportProformeEmise.ShowDialog()
    End Sub

    Private Sub ChitanteEmiseToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChitanteEmiseToolStripMenuItem.Click
        frmRaportChitanteEmise.ShowDialog()
    End Sub

    Private Sub ChitanteEmisePerCumparatorToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChitanteEmisePerCumparatorToolStripMenuItem.Click
        frmRaportChitanteEmisePerCumparator.ShowDialog()
    End Sub

    Private Sub ChitanteEmisePeValutaToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChitanteEmisePeValutaToolStripMenuItem.Click
        frmRaportChitanteEmiseValuta.ShowDialog()
    End Sub

    Private Sub ChitanteEmisePerCumparatorSiValutaToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChitanteEmisePerCumparatorSiValutaToolStripMenuItem.Click
        frmRaportChitanteEmiseCumparatorValuta.ShowDialog()
    End Sub

    Private Sub ChitanteAnulateToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChitanteAnulateToolStripMenuItem.Click
        frmRaportChitanteAnulate.ShowDialog()
    End Sub

    Private Sub ChitanteAnulatePerCumparatorToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChitanteAnulatePerCumparatorToolStripMenuItem.Click
        frmRaportChitanteAnulatePerCumparator.ShowDialog()
    End Sub

    Private Sub AvizeEmiseToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AvizeEmiseToolStripMenuItem.Click
        frmRaportAvizeEmise.ShowDialog()
    End Sub

    Private Sub AvizeEmisePerCumparatorToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AvizeEmisePerCumparatorToolStripMenuItem.Click
        frmRaportAvizeEmisePerCumparator.ShowDialog()
    End Sub

    Private Sub AvizeAnulateToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AvizeAnulateToolStripMenuItem.Click
        frmRaportAvizeAnulate.ShowDialog()
    End Sub

    Private Sub AvizeAnulatePerCumparatorToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AvizeAnulatePerCumparatorToolStripMenuItem.Click
        frmRaportAvizeAnulatePerCumparator.ShowDialog()
    End Sub

    Private Sub ComenziClientEmiseToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComenziClientEmiseToolStripMenuItem.Click
        frmRaportComenziClient.ShowDialog()
    End Sub

    Private Sub ComenziClientPerCumparatorToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComenziClientPerCumparatorToolStripMenuItem.Click
        frmRaportComenziClientPerCumparator.ShowDialog()
    End Sub

    Private Sub ComenziClientPeStatusToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComenziClientPeStatusToolStripMenuItem.Click
        frmRaportComenziClientStatus.ShowDialog()
    End Sub

    Private Sub ComenziClientPerCumparatorSiStatusToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComenziClientPerCumparatorSiStatusToolStripMenuItem.Click
        frmRaportComenziClientCumparatorStatus.ShowDialog()
    End Sub

    Private Sub InvoicesPeValutaToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles InvoicesPeValutaToolStripMenuItem.Click
        ' The Invoices reports have their own dialogs, separate from the invoice reports above.
        frmInvoicesReportCurrency.ShowDialog()
    End Sub

    Private Sub InvoicesPerClientSiValutaToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles InvoicesPerClientSiValutaToolStripMenuItem.Click
        frmInvoicesReportBillingNameCurrency.ShowDialog()
    End Sub

    Private Sub ProduseSiServiciiFacturateToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ProduseSiServiciiFacturateToolStripMenuItem.Click
        frmRaportProduseServicii.ShowDialog()
    End Sub

    Private Sub SituatieFacturiEmisePePerioadaToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SituatieFacturiEmisePePerioadaToolStripMenuItem.Click
        ' The situation dialogs for issued invoices, supplier invoices, collections and payments
        ' are opened the same way, with no selection needed.
        frmSituatieFacturiEmise.ShowDialog()
    End Sub

    Private Sub SituatieFacturiEmisePerCumparatorToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SituatieFacturiEmisePerCumparatorToolStripMenuItem.Click
        frmSituatieFacturiEmisePerCumparator.ShowDialog()
    End Sub

    Private Sub SituatieFacturiEmisePeStatusToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SituatieFacturiEmisePeStatusToolStripMenuItem.Click
        frmSituatieFacturiEmisePerStatus.ShowDialog()
    End Sub

    Private Sub SituatieFacturiEmisePerCumparatorSiStatusToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SituatieFacturiEmisePerCumparatorSiStatusToolStripMenuItem.Click
        frmSituatieFacturiEmiseCumparatorStatus.ShowDialog()
    End Sub

    Private Sub SituatieFacturiFurnizoriPePerioadaToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SituatieFacturiFurnizoriPePerioadaToolStripMenuItem.Click
        frmSituatieFacturiFurnizori.ShowDialog()
    End Sub

    Private Sub SituatieFacturiFurnizoriPerFurnizorToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SituatieFacturiFurnizoriPerFurnizorToolStripMenuItem.Click
        frmSituatieFacturiFurnizoriPerFurnizor.ShowDialog()
    End Sub

    Private Sub SituatieFacturiFurnizoriPeStatusToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SituatieFacturiFurnizoriPeStatusToolStripMenuItem.Click
        frmSituatieFacturiFurnizoriStatus.ShowDialog()
    End Sub

    Private Sub SituatieFacturiFurnizoriPerFurnizorSiStatusToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SituatieFacturiFurnizoriPerFurnizorSiStatusToolStripMenuItem.Click
        frmSituatieFacturiFurnizorFurnizoriStatus.ShowDialog()
    End Sub

    Private Sub SituatieIncasariPePerioadaToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SituatieIncasariPePerioadaToolStripMenuItem.Click
        frmSituatieIncasari.ShowDialog()
    End Sub

    Private Sub SituatieIncasariPerCumparatorToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SituatieIncasariPerCumparatorToolStripMenuItem.Click
        frmSituatieIncasariPerCumparator.ShowDialog()
    End Sub

    Private Sub SituatiePlatiPePerioadaToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SituatiePlatiPePerioadaToolStripMenuItem.Click
        frmSituatiePlati.ShowDialog()
    End Sub

    Private Sub SituatiePlatiPerFurnizorToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SituatiePlatiPerFurnizorToolStripMenuItem.Click
        frmSituatiePlatiFurnizor.ShowDialog()
    End Sub

    Private Sub JurnalActivitateToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles JurnalActivitateToolStripMenuItem.Click
        ' The activity log and the update dialog are governed by AlteDrepturi flags, so for a
        ' normal user these items may already be disabled.
        frmJurnalActivitate.ShowDialog()
    End Sub

    Private Sub ActualizareAplicatieToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ActualizareAplicatieToolStripMenuItem.Click
        frmActualizare.ShowDialog()
    End Sub

    Private Sub GraficFacturiEmiseAnualToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GraficFacturiEmiseAnualToolStripMenuItem.Click
        ' The chart dialogs, like the reports, need no selection, and their menu follows the
        ' Rapoarte flag.
        frmGraficValoareFacturiEmiseAnual.ShowDialog()
    End Sub

    Private Sub GraficFacturiEmiseAnualValutaToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GraficFacturiEmiseAnualValutaToolStripMenuItem.Click
        frmGraficValoareFacturiEmiseAnualValuta.ShowDialog()
    End Sub

    Private Sub GraficFacturiEmiseSemestrialToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GraficFacturiEmiseSemestrialToolStripMenuItem.Click
        frmGraficValoareFacturiEmiseSemestrial.ShowDialog()
    End Sub

    Private Sub GraficFacturiEmiseCuaternarToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GraficFacturiEmiseCuaternarToolStripMenuItem.Click
        frmGraficValoareFacturiEmiseCuaternar.ShowDialog()
    End Sub

    Private Sub GraficFacturiEmiseTrimestrialToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GraficFacturiEmiseTrimestrialToolStripMenuItem.Click
        frmGraficValoareFacturiEmiseTrimestrial.ShowDialog()
    End Sub

    Private Sub GraficFacturiEmiseBimestrialToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GraficFacturiEmiseBimestrialToolStripMenuItem.Click
        frmGraficValoareFacturiEmiseBimestrial.ShowDialog()
    End Sub

    Private Sub GraficFaraTVAFacturiEmiseAnualToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GraficFaraTVAFacturiEmiseAnualToolStripMenuItem.Click
        frmGraficValoareFaraTVAFacturiEmiseAnual.ShowDialog()
    End Sub

    Private Sub GraficTVAFacturiEmiseAnualToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GraficTVAFacturiEmiseAnualToolStripMenuItem.Click
        frmGraficValoareTVAFacturiEmiseAnual.ShowDialog()
    End Sub

    Private Sub GraficChitanteEmiseAnualToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GraficChitanteEmiseAnualToolStripMenuItem.Click
        ' The receipt charts follow the same pattern as the invoice charts above.
        frmGraficValoareChitanteEmiseAnual.ShowDialog()
    End Sub

    Private Sub GraficChitanteEmiseAnualValutaToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GraficChitanteEmiseAnualValutaToolStripMenuItem.Click
        frmGraficValoareChitanteEmiseAnualValuta.ShowDialog()
    End Sub
#End Region
End Class
