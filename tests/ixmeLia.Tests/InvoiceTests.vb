Imports System.Data.SqlClient
Imports ixmeLia.My

'Facturile din tabul lor al ferestrei principale: adaugarea cu linii si chitanta prin frmFacturaAdd si frmFacturaAddPS,
'modificarea, anularea, tiparirea in fiecare format, facturarea multipla si chitanta emisa din factura; se citesc baza
'de date, lista tabului si ce ajunge la imprimanta PDF a CUPS (~/PDF)
<Collection("Database")>
Public Class InvoiceTests
    Implements IDisposable

    ''' <summary>
    ''' Drives invoices end to end from the main window: adding through frmFacturaAdd and its line
    ''' dialog frmFacturaAddPS, editing, cancelling, issuing receipts, multiple billing and printing
    ''' in four layouts. Each dialog's actions are queued with Ui.WhenShown in the order the dialogs
    ''' will open, then one toolbar or menu click starts the chain. Results are read back with Rand
    ''' from the database, from the tab's grid and from printed PDFs through pdftotext. The
    ''' constructor ensures an active company with images, and Dispose restores the login settings.
    ''' </summary>
    Private ReadOnly db As DatabaseFixture
    ''' <summary>
    ''' The date in the dd.MM.yyyy form that the receipt's Reprezentand text uses for the invoice
    ''' date.
    ''' </summary>
    Private ReadOnly sAzi As String = Format(Today, "dd.MM.yyyy")
    'setarile pe care fereastra de autentificare le salveaza; se refac dupa fiecare test
    Private ReadOnly setari As New SetariAutentificare

    Public Sub New(fixture As DatabaseFixture)
        db = fixture
        'firma activa, cu sigla, fundal si semnatura/stampila pe care le deseneaza formularele de tiparire
        If CInt(db.Scalar("SELECT COUNT(*) FROM Firme WHERE Activ=1")) = 0 Then
            db.Scalar("INSERT INTO Firme (Activ, Denumire, PlatitorDeTVA, CodActivare) VALUES (1, N'Firma Facturi SRL', 1, '-')")
        End If
        ' A blank 40x20 bitmap saved as BMP supplies image bytes; the single @p0 parameter fills
        ' all three image columns.
        Using b As New Drawing.Bitmap(40, 20), ms As New IO.MemoryStream
            b.Save(ms, Drawing.Imaging.ImageFormat.Bmp)
            db.Scalar("UPDATE Firme SET Sigla=@p0, Fundal=@p0, SemnaturaStampila=@p0 WHERE Activ=1", ms.ToArray())
        End Using
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        setari.Refa()
    End Sub

    'Valorile primului rand al interogarii, ca text
    Private Function Rand(sql As String) As String()
        ' Opens its own connection from the fixture's connection string; both the reader and the
        ' connection are disposed on every exit path.
        Using conn As New SqlConnection(db.ConnectionString), cmd As New SqlCommand(sql, conn)
            conn.Open()
            Using r = cmd.ExecuteReader()
                ' Returns Nothing when no row matches; callers that index the result then fail
                ' with a NullReferenceException rather than a failed assertion.
                If Not r.Read() Then Return Nothing
                ' With the invariant culture, decimals use ".", so money reads as "357.00",
                ' quantities as "2.000" and bit columns as "True"; column 0 is often an ID that
                ' later queries reuse.
                Return Enumerable.Range(0, r.FieldCount).Select(Function(i) Convert.ToString(r(i), Globalization.CultureInfo.InvariantCulture)).ToArray()
            End Using
        End Using
    End Function

    'Autentificare ca administrator nou, prin fereastra de autentificare; intoarce fereastra principala
    Private Function Autentificare(sUtilizator As String) As frmMain
        ' Each test logs in with its own user name, which later appears in ModificatDe (for
        ' example "Facturist").
        db.Scalar("INSERT INTO Utilizatori (Utilizator, Parola, TipUtilizator, SchimbaParola) VALUES (@p0, @p1, N'Administrator', 0)",
               sUtilizator, RC4.Encrypt("parola1", "RC4_KEY_PLACEHOLDER"))
        ' Returns the main window that this user reaches; every test closes it in its Finally
        ' block.
        Return db.Autentificare(sUtilizator)
    End Function

    'O linie completata in urmatorul dialog de produse/servicii al facturii, cu cota 19%
    Private Sub Linie(sDenumire As String, nCantitate As Decimal, nPret As Decimal)
        ' Queued before the invoice dialog opens; tests call Linie once per line, in the order the
        ' lines are to be added.
        Ui.WhenShown(Of frmFacturaAddPS)(Sub(p)
                                             p.ComboBox3.Text = sDenumire
                                             p.ComboBox1.Text = "buc."
                                             ' With index 3 (19%), a 2 x 50 line gives 100 net and
                                             ' 19.00 VAT.
                                             p.ComboBox2.SelectedIndex = 3
                                             p.NumericUpDown1.Value = nCantitate
                                             p.NumericUpDown2.Value = nPret
                                             p.Button2.PerformClick()
                                         End Sub)
    End Sub

    'Cumparatorul facturii cu numarul dat
    Private Sub Cumparator(d As frmFacturaAdd, nNumar As Integer)
        ' Every field derives from the number, so assertions can rebuild the buyer: 9102 gives
        ' "Client 9102", "J40/9102" and "RO9102".
        d.ComboBox4.Text = "Client " & nNumar : d.TextBox6.Text = "J40/" & nNumar : d.TextBox7.Text = "RO" & nNumar
        d.TextBox8.Text = "Str. Lungă " & nNumar : d.ComboBox3.Text = "Cluj"
    End Sub

    'Adauga din tab factura TI/nNumar cu doua linii (2 x 50 si 1 x 200, cota 19%: total 357), cu sau fara chitanta TC/nNumar;
    'intoarce FacturaID, iar factura ramane selectata in lista
    Private Function AdaugaFactura(f As frmMain, nNumar As Integer, bChitanta As Boolean) As Integer
        ' Both line dialogs are queued first because the invoice dialog opens one per Button1
        ' click.
        Linie("Hartie " & nNumar, 2, 50)
        Linie("Transport " & nNumar, 1, 200)
        Ui.WhenShown(Of frmFacturaAdd)(Sub(d)
                                           d.TextBox1.Text = "TI" : d.NumericUpDown1.Value = nNumar
                                           Cumparator(d, nNumar)
                                           ' Two Button1 clicks, one for each queued Linie.
                                           d.Button1.PerformClick() : d.Button1.PerformClick()
                                           ' In a single-line If, every statement after Then,
                                           ' across the colons, runs only when bChitanta is True.
                                           If bChitanta Then d.CheckBox1.Checked = True : d.TextBox22.Text = "TC" : d.NumericUpDown3.Value = nNumar
                                           d.Button22.PerformClick()
                                       End Sub)
        f.ToolStripButton1.PerformClick()
        ' Net 2 x 50 + 1 x 200 = 300, VAT 19% = 57 and total 357; the invoice is looked up by
        ' series and number.
        Return CInt(db.Scalar("SELECT FacturaID FROM Facturi WHERE Serie='TI' AND Numar=" & nNumar))
    End Function

    <Fact>
    Public Sub InvoiceWithTwoLinesAndAReceiptIsAddedFromItsTab()
        Ui.Reset()
        ' Seeds TI/9101 dated today, so that trying 9101 later trips the same-year duplicate
        ' check.
        db.Scalar("INSERT INTO Facturi (Serie, Numar, Data, Cumparator, ValoareFaraTVA, ValoareTVA, Total, Moneda, EchivalentaLEI, Status) " &
               "VALUES ('TI', 9101, @p0, 'Client 9101', 100, 19, 119, 'LEI', 1, 0)", Today)
        Dim f = Autentificare("Facturist")
        Try
            Linie("Hartie 9102", 2, 50)
            Linie("Transport 9102", 1, 200)
            Ui.WhenShown(Of frmFacturaAdd)(Sub(d)
                                               'fara cumparator, apoi cu numarul unei facturi din acelasi an: formularul ramane deschis
                                               d.TextBox1.Text = "TI" : d.NumericUpDown1.Value = 9102
                                               ' Saving with no buyer must produce the first
                                               ' expected message and keep the form open.
                                               d.Button22.PerformClick()
                                               Cumparator(d, 9102)
                                               d.Button1.PerformClick() : d.Button1.PerformClick()
                                               d.NumericUpDown1.Value = 9101
                                               ' 9101 is already used this year, which produces the
                                               ' second message; switching back to 9102 then lets
                                               ' the save succeed.
                                               d.Button22.PerformClick()
                                               d.NumericUpDown1.Value = 9102
                                               d.CheckBox1.Checked = True : d.TextBox22.Text = "TC" : d.NumericUpDown3.Value = 9102
                                               d.Button22.PerformClick()
                                           End Sub)
            f.ToolStripButton1.PerformClick()
            Assert.Equal({"Introduceţi denumirea/numele cumpărătorului!", "Numărul şi seria facturii au mai fost folosite în anul " & Today.Year & "!"}, Ui.Messages)

            ' r(0) is FacturaID; Skip(1) compares the rest: 300 net, 57 VAT, 357 total, the
            ' receipt flag with TC/9102, and the logged-in user.
            Dim r = Rand("SELECT FacturaID, Cumparator, ValoareFaraTVA, ValoareTVA, Total, Chk_Chitanta, Numar_Chitanta, Serie_Chitanta, ModificatDe FROM Facturi WHERE Serie='TI' AND Numar=9102")
            Assert.Equal({"Client 9102", "300.00", "57.00", "357.00", "True", "9102", "TC", "Facturist"}, r.Skip(1))
            ' Per line: 2 x 50 = 100 net, and 19% of that gives 19.00; the quantity carries three
            ' decimals.
            Assert.Equal({"2.000", "50.00", "19%", "19.00"}, Rand("SELECT Cantitate, PretUnitarFaraTVA, CotaTVA, ValoareTVA FROM ProduseServiciiFactura WHERE Denumire='Hartie 9102' AND FacturaID=" & r(0)))
            Assert.Equal({"1.000", "200.00", "19%", "38.00"}, Rand("SELECT Cantitate, PretUnitarFaraTVA, CotaTVA, ValoareTVA FROM ProduseServiciiFactura WHERE Denumire='Transport 9102' AND FacturaID=" & r(0)))
            'chitanta, incasarea, registrul de casa, situatia (achitata) si clientul nou
            Assert.Equal({"Client 9102", "357.00", "0"}, Rand("SELECT Cumparator, Suma, Status FROM Chitante WHERE Serie='TC' AND Numar=9102"))
            ' Rest 0.00 is 357 minus the 357 collected through the receipt.
            Dim sit = Rand("SELECT FacturaID, Valoare, Achitat, Rest, Status FROM SituatieFacturi WHERE Serie='TI' AND Numar=9102")
            Assert.Equal({"357.00", "357.00", "0.00", "2"}, sit.Skip(1))
            ' The collection points at the SituatieFacturi ID, not the invoice's FacturaID, and
            ' its Numar is compared as text.
            Assert.Equal({sit(0), "357.00"}, Rand("SELECT FacturaID, Total FROM Incasari WHERE Serie='TC' AND Numar='9102'"))
            ' The cash-register row is keyed by series and number joined with a space, "TC 9102".
            Assert.Equal("357.00", Rand("SELECT Incasari FROM Casa WHERE NrAct='TC 9102'")(0))
            Assert.Equal("RO9102", Rand("SELECT CIF_CNP FROM Clienti WHERE Denumire='Client 9102'")(0))
            'factura noua e selectata in lista
            Assert.Equal(CInt(r(0)), CInt(f.DataGridView3.SelectedCells(37).Value))
        Finally
            ' The Finally block closes the main window even after a failed assertion, so the next
            ' test does not find it still open.
            f.Close()
        End Try
    End Sub

    'Ctrl+clic pe linia selectata o deselecteaza: stergerea intreaba de linia curenta si pe ea o scoate
    <Fact>
    Public Sub DeletingALineWithNoRowSelectedNamesAndRemovesTheCurrentLine()
        Ui.Reset()
        Dim f = Autentificare("Stergator")
        Try
            Linie("Hartie 9801", 2, 50)
            Linie("Transport 9801", 1, 200)
            ' Captured inside the dialog handler so that an exception from the delete click can be
            ' checked with Assert.Null once control is back in the test.
            Dim eroare As Exception = Nothing
            Ui.WhenShown(Of frmFacturaAdd)(Sub(d)
                                               d.TextBox1.Text = "TI" : d.NumericUpDown1.Value = 9801
                                               Cumparator(d, 9801)
                                               d.Button1.PerformClick() : d.Button1.PerformClick()
                                               ' Row 1 (Transport) becomes current, then
                                               ' ClearSelection leaves no row selected, so the
                                               ' delete must fall back to the current row.
                                               d.DataGridView3.CurrentCell = d.DataGridView3.Rows(1).Cells(2)
                                               d.DataGridView3.ClearSelection()
                                               ' Yes confirms the deletion prompt; the answer goes
                                               ' back to OK afterwards so that the save's message
                                               ' boxes get the default answer.
                                               Ui.MessageAnswer = DialogResult.Yes
                                               Try
                                                   d.Button3.PerformClick()
                                               Catch ex As Exception
                                                   eroare = ex
                                               End Try
                                               Ui.MessageAnswer = DialogResult.OK
                                               d.Button22.PerformClick()
                                           End Sub)
            f.ToolStripButton1.PerformClick()
            Assert.Null(eroare)
            Assert.Equal({"Doriţi să ştergeţi produsul/serviciul 'Transport 9801'?"}, Ui.Messages)
            ' Only Hartie remains: COUNT gives 1 and MIN(Denumire) gives "Hartie 9801".
            Assert.Equal({"1", "Hartie 9801"}, Rand("SELECT COUNT(*), MIN(Denumire) FROM ProduseServiciiFactura WHERE FacturaID=(SELECT FacturaID FROM Facturi WHERE Serie='TI' AND Numar=9801)"))
        Finally
            f.Close()
        End Try
    End Sub

    'O cantitate si un pret tastate dintr-o singura tasta peste valoarea afisata in dialogul liniei ajung in linia facturii
    <Fact>
    Public Sub OneKeystrokeQuantityAndPriceAreKeptByTheLineDialog()
        Ui.Reset()
        Dim f = Autentificare("Tastator")
        Try
            Ui.WhenShown(Of frmFacturaAddPS)(Sub(p)
                                                 p.ComboBox3.Text = "Hartie 9701" : p.ComboBox1.Text = "buc." : p.ComboBox2.SelectedIndex = 3
                                                 ' Focus then Text mimics a single keystroke over the
                                                 ' shown value, without going through Value; the
                                                 ' saved line must still hold 4 and 7.
                                                 p.NumericUpDown1.Focus() : p.NumericUpDown1.Text = "4"
                                                 p.NumericUpDown2.Focus() : p.NumericUpDown2.Text = "7"
                                                 p.Button2.Focus() : p.Button2.PerformClick()
                                                 If p.Visible Then p.Button1.PerformClick()   'linia refuzata: fara ea
                                             End Sub)
            Ui.WhenShown(Of frmFacturaAdd)(Sub(d)
                                               d.TextBox1.Text = "TI" : d.NumericUpDown1.Value = 9701
                                               Cumparator(d, 9701)
                                               d.Button1.PerformClick()
                                               d.Button22.PerformClick()
                                               If d.Visible Then d.Close()
                                           End Sub)
            f.ToolStripButton1.PerformClick()
            Assert.Empty(Ui.Messages)
            ' 4 x 7 = 28.00 shows that both typed values were kept.
            Assert.Equal({"4.000", "7.00", "28.00"}, Rand("SELECT Cantitate, PretUnitarFaraTVA, Valoare FROM ProduseServiciiFactura WHERE Denumire='Hartie 9701'"))
        Finally
            f.Close()
        End Try
    End Sub

    <Fact>
    Public Sub InvoiceIsEditedItsLinesReplaced()
        Ui.Reset()
        Dim f = Autentificare("Corector")
        Try
            ' TI/9201 has the standard two lines, Hartie 2 x 50 and Transport 1 x 200, and stays
            ' selected for the edit button.
            Dim id = AdaugaFactura(f, 9201, False)
            Dim liniiIncarcate As Integer
            'linia a doua primeste pretul 250, prima se sterge
            Ui.WhenShown(Of frmFacturaAddPS)(Sub(p)
                                                 p.NumericUpDown2.Value = 250
                                                 p.Button2.PerformClick()
                                             End Sub)
            ' Set before the dialogs open, so the deletion of Hartie is confirmed with Yes.
            Ui.MessageAnswer = DialogResult.Yes
            Ui.WhenShown(Of frmFacturaAdd)(Sub(d)
                                               ' The edit dialog must load both saved lines.
                                               liniiIncarcate = d.DataGridView3.Rows.Count
                                               ' Row 1 (Transport) is changed through Button2,
                                               ' which opens the queued line dialog; row 0 (Hartie)
                                               ' is then deleted with Button3.
                                               d.DataGridView3.CurrentCell = d.DataGridView3.Rows(1).Cells(0)
                                               d.Button2.PerformClick()
                                               d.DataGridView3.CurrentCell = d.DataGridView3.Rows(0).Cells(0)
                                               d.Button3.PerformClick()
                                               d.TextBox18.Text = "Livrare parţială"
                                               d.Button22.PerformClick()
                                           End Sub)
            f.ToolStripButton2.PerformClick()
            Assert.Equal(2, liniiIncarcate)
            Assert.Equal({"Doriţi să ştergeţi produsul/serviciul 'Hartie 9201'?"}, Ui.Messages)
            ' The remaining line is 1 x 250 = 250 net, 19% VAT = 47.50, total 297.50.
            Assert.Equal({"250.00", "47.50", "297.50", "Livrare parţială"}, Rand("SELECT ValoareFaraTVA, ValoareTVA, Total, Mentiuni FROM Facturi WHERE FacturaID=" & id))
            Assert.Equal(1, CInt(db.Scalar("SELECT COUNT(*) FROM ProduseServiciiFactura WHERE FacturaID=" & id)))
            Assert.Equal({"Transport 9201", "250.00"}, Rand("SELECT Denumire, Valoare FROM ProduseServiciiFactura WHERE FacturaID=" & id))
            ' The statement follows the new total and stays unpaid: Achitat 0.00, Rest 297.50.
            Assert.Equal({"297.50", "0.00", "297.50"}, Rand("SELECT Valoare, Achitat, Rest FROM SituatieFacturi WHERE Serie='TI' AND Numar=9201"))
        Finally
            f.Close()
        End Try
    End Sub

    'O chitanta bifata la modificare anuleaza chitantele incasarilor de pana atunci ale facturii si le inlocuieste
    <Fact>
    Public Sub ReceiptTickedOnEditCancelsTheEarlierCollections()
        Ui.Reset()
        Dim f = Autentificare("Casier2")
        Try
            Dim id = AdaugaFactura(f, 9301, False)
            ' Collections reference the statement's ID, which is fetched here for the seeded
            ' Incasari row.
            Dim nSituatie = db.Scalar("SELECT FacturaID FROM SituatieFacturi WHERE Serie='TI' AND Numar=9301")
            ' An earlier 100 LEI receipt TV/9301 with its collection: the state that the edit must
            ' replace.
            db.Scalar("INSERT INTO Chitante (Serie, Numar, Data, Cumparator, Suma, Moneda, EchivalentaLEI, Reprezentand, Status) VALUES ('TV', 9301, @p0, 'Client 9301', 100, 'LEI', 1, 'avans', 0)", Today)
            db.Scalar("INSERT INTO Incasari (FacturaID, TipIncasare, Numar, Serie, Data, Valoare, Moneda, EchivalentaLei, Total, Observatii) VALUES (@p0, N'Numerar cu chitanţă', '9301', 'TV', @p1, 100, 'LEI', 1, 100, 'avans')", nSituatie, Today)
            Ui.WhenShown(Of frmFacturaAdd)(Sub(d)
                                               ' Only the receipt is added on edit, as TC/9301.
                                               d.CheckBox1.Checked = True : d.TextBox22.Text = "TC" : d.NumericUpDown3.Value = 9301
                                               d.Button22.PerformClick()
                                           End Sub)
            f.ToolStripButton2.PerformClick()
            Assert.Empty(Ui.Messages)
            ' Status 1 on the old receipt, together with no TV collections left, shows that the
            ' old receipt was cancelled and its collection removed.
            Assert.Equal("1", Rand("SELECT Status FROM Chitante WHERE Serie='TV' AND Numar=9301")(0))
            Assert.Equal(0, CInt(db.Scalar("SELECT COUNT(*) FROM Incasari WHERE Serie='TV'")))
            ' The new receipt covers the full 357, not 357 minus the earlier 100.
            Assert.Equal({"357.00", "0"}, Rand("SELECT Suma, Status FROM Chitante WHERE Serie='TC' AND Numar=9301"))
            Dim sit = Rand("SELECT FacturaID, Achitat, Rest FROM SituatieFacturi WHERE Serie='TI' AND Numar=9301")
            ' Achitat 357.00 and Rest 0.00: only the new receipt counts toward the statement.
            Assert.Equal({"357.00", "0.00"}, sit.Skip(1))
            Assert.Equal({sit(0), "357.00"}, Rand("SELECT FacturaID, Total FROM Incasari WHERE Serie='TC' AND Numar='9301'"))
            Assert.Equal({"True", "9301"}, Rand("SELECT Chk_Chitanta, Numar_Chitanta FROM Facturi WHERE FacturaID=" & id))
        Finally
            f.Close()
        End Try
    End Sub

    <Fact>
    Public Sub InvoiceIsCancelledWithItsReceipt()
        Ui.Reset()
        Dim f = Autentificare("Anulator")
        Try
            ' Added with a receipt, so the cancellation must also reach TC/9501.
            Dim id = AdaugaFactura(f, 9501, True)
            Ui.MessageAnswer = DialogResult.Yes
            ' The confirmation is answered Yes, as set just above.
            f.ToolStripButton3.PerformClick()
            Assert.Equal("1", Rand("SELECT Status FROM Facturi WHERE FacturaID=" & id)(0))
            Assert.Equal("1", Rand("SELECT Status FROM Chitante WHERE Serie='TC' AND Numar=9501")(0))
            ' Cancelling removes the invoice's statement row entirely.
            Assert.Equal(0, CInt(db.Scalar("SELECT COUNT(*) FROM SituatieFacturi WHERE Serie='TI' AND Numar=9501")))
            f.ToolStripButton3.PerformClick()
            ' Only the last message is checked because the first cancellation recorded its own
            ' confirmation prompt before this one.
            Assert.Equal("Factura este deja anulată!", Ui.Messages.Last())
        Finally
            f.Close()
        End Try
    End Sub

    Private Shared Function Butoane(c As Control) As IEnumerable(Of Button)
        ' Recurses through every child control, so buttons nested inside containers at any depth
        ' are found as well.
        Return c.Controls.OfType(Of Button).Concat(c.Controls.Cast(Of Control).SelectMany(Function(x) Butoane(x)))
    End Function

    'Formularul de tiparire deschis din meniul dat: paginile previzualizarii, apoi tiparirea prin butonul lui, cu OK in
    'dialogul de tiparire
    Private Function Tipareste(Of T As Form)(meniu As ToolStripMenuItem, document As Func(Of T, Drawing.Printing.PrintDocument), buton As Func(Of T, ToolStripButton)) As Integer
        Dim nPagini As Integer
        Ui.WhenShown(Of T)(Sub(fTip)
                               ' A PreviewPrintController renders the pages in memory, so this
                               ' Print counts the pages without reaching a printer.
                               Dim pc As New Drawing.Printing.PreviewPrintController
                               ' document is called twice and must return the same PrintDocument
                               ' both times, or the page count would come from a document that did
                               ' not use this controller.
                               document(fTip).PrintController = pc
                               document(fTip).Print()
                               nPagini = pc.GetPreviewPageInfo().Length
                               ' The print button below opens a modal print dialog that blocks
                               ' this handler; a WinForms timer still fires on that dialog's
                               ' message loop and answers it.
                               Dim ok As New Timer() With {.Interval = 50}
                               AddHandler ok.Tick, Sub()
                                                       ' The dialog is matched by type name; while it is
                                                       ' not yet visible, d stays Nothing and the timer
                                                       ' tries again 50 ms later.
                                                       Dim d = Application.OpenForms.Cast(Of Form).FirstOrDefault(Function(x) x.Visible AndAlso x.GetType().FullName = "System.Windows.Forms.CommonDialog+DialogForm")
                                                       If d Is Nothing Then Return
                                                       ' Stopped before the click so that OK is pressed
                                                       ' only once.
                                                       ok.Stop()
                                                       Butoane(d).First(Function(b) b.Text = "OK").PerformClick()
                                                   End Sub
                               ok.Start()
                               ' The real print, made after the preview, goes through the dialog
                               ' that the timer confirms.
                               buton(fTip).PerformClick()
                               fTip.Close()
                           End Sub)
        ' nPagini is read right after this click, so the queued handler must have run before
        ' PerformClick returns.
        meniu.PerformClick()
        Return nPagini
    End Function

    <Fact>
    Public Sub InvoiceIsPreviewedAndPrintedInEachLayout()
        Ui.Reset()
        Dim dosar As String = IO.Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.UserProfile), "PDF")
        ' Files present before the test are excluded so that only this run's printouts count; the
        ' list is empty when the folder does not exist yet.
        Dim inainte = If(IO.Directory.Exists(dosar), IO.Directory.GetFiles(dosar, "*.pdf"), {})
        Dim f = Autentificare("Tipograf")
        Try
            AdaugaFactura(f, 9401, True)
            ' A4, A5 and A7 each fit the two lines on one page.
            Assert.Equal(1, Tipareste(Of frmFacturaTip)(f.FacturaA4ToolStripMenuItem, Function(t) t.PrintDocument1, Function(t) t.ToolStripButton1))
            Assert.Equal(1, Tipareste(Of frmFacturaTipA5)(f.FacturaA5ToolStripMenuItem, Function(t) t.PrintDocument1, Function(t) t.ToolStripButton1))
            Assert.Equal(1, Tipareste(Of frmFacturaTipA7)(f.FacturaA7ToolStripMenuItem, Function(t) t.PrintDocument1, Function(t) t.ToolStripButton1))
            'factura, apoi chitanta pe a doua pagina
            Assert.Equal(2, Tipareste(Of frmFacturaTipFC)(f.FacturaSiChitantaToolStripMenuItem, Function(t) t.PrintDocument1, Function(t) t.ToolStripButton1))
            Assert.Empty(Ui.Messages)
        Finally
            f.Close()
        End Try
        'cele patru tiparituri ajung la imprimanta, fiecare cu liniile facturii
        Dim tiparite As New HashSet(Of String)
        ' Polls up to 120 rounds, 500 ms apart (about a minute), because the PDFs appear only some
        ' time after printing.
        For i = 1 To 120
            For Each pdf In IO.Directory.GetFiles(dosar, "*.pdf").Except(inainte).Except(tiparite)
                ' pdftotext with "-" writes the text to standard output, which is read as UTF-8 so
                ' that diacritics survive.
                Using p = Process.Start(New ProcessStartInfo("pdftotext", """" & pdf & """ -") With {.UseShellExecute = False, .RedirectStandardOutput = True, .StandardOutputEncoding = Text.Encoding.UTF8})
                    Dim s = p.StandardOutput.ReadToEnd()
                    ' Standard output is read to the end before waiting, so a full output pipe
                    ' cannot block the process.
                    p.WaitForExit()
                    ' A file without both line names stays unmatched and is read again in the next
                    ' round, for example while it is still being written.
                    If s.Contains("Hartie 9401") AndAlso s.Contains("Transport 9401") Then tiparite.Add(pdf)
                End Using
            Next
            If tiparite.Count = 4 Then Exit For
            Threading.Thread.Sleep(500)
        Next
        ' Four layouts are expected to produce four PDFs, each containing the invoice lines.
        Assert.Equal(4, tiparite.Count)
    End Sub

    'O factura cu 20 de linii nu incape in caseta liniilor: A4 (cu chitanta jos) continua liniile pe a doua pagina, iar
    'factura si chitanta tipareste doua pagini de factura, apoi chitanta
    <Fact>
    Public Sub LongInvoiceContinuesOnASecondPage()
        Ui.Reset()
        Dim dosar As String = IO.Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.UserProfile), "PDF")
        Dim inainte = If(IO.Directory.Exists(dosar), IO.Directory.GetFiles(dosar, "*.pdf"), {})
        Dim f = Autentificare("Paginator")
        Try
            Dim id = AdaugaFactura(f, 9431, True)
            ' Rows 3 to 20 are inserted directly, 18 more lines for a total of 20.
            For n = 3 To 20
                db.Scalar("INSERT INTO ProduseServiciiFactura (FacturaID, Denumire, UM, Cantitate, PretUnitarFaraTVA, Valoare, CotaTVA, ValoareTVA) " &
                          "VALUES (@p0, @p1, 'buc.', 1, 10, 10, '19%', 1.9)", id, "Rand 9431/" & n)
            Next
            ' A4 needs 2 pages; invoice with receipt needs 3: two invoice pages, then the receipt.
            Assert.Equal(2, Tipareste(Of frmFacturaTip)(f.FacturaA4ToolStripMenuItem, Function(t) t.PrintDocument1, Function(t) t.ToolStripButton1))
            Assert.Equal(3, Tipareste(Of frmFacturaTipFC)(f.FacturaSiChitantaToolStripMenuItem, Function(t) t.PrintDocument1, Function(t) t.ToolStripButton1))
            Assert.Empty(Ui.Messages)
        Finally
            f.Close()
        End Try
        'in ambele tiparituri ultima linie e pe a doua pagina, nu peste semnatura primei
        Dim pagini As New Dictionary(Of String, String())
        For i = 1 To 120
            ' ToArray takes a snapshot because pagini is changed inside the loop and Except over
            ' pagini.Keys is lazy.
            For Each pdf In IO.Directory.GetFiles(dosar, "*.pdf").Except(inainte).Except(pagini.Keys).ToArray()
                Using p = Process.Start(New ProcessStartInfo("pdftotext", """" & pdf & """ -") With {.UseShellExecute = False, .RedirectStandardOutput = True, .StandardOutputEncoding = Text.Encoding.UTF8})
                    Dim s = p.StandardOutput.ReadToEnd()
                    p.WaitForExit()
                    ' pdftotext ends each page with a form feed (character 12), so Split yields
                    ' one piece per page plus a trailing piece.
                    If s.Contains("Rand 9431/20") Then pagini(pdf) = s.Split(ChrW(12))
                End Using
            Next
            If pagini.Count = 2 Then Exit For
            Threading.Thread.Sleep(500)
        Next
        ' Length - 1 drops the trailing piece: one PDF must have 2 pages and the other 3.
        Assert.Equal({2, 3}, pagini.Values.Select(Function(p) p.Length - 1).OrderBy(Function(n) n))
        ' In both PDFs the last line must be missing from page 1 and present on page 2.
        Assert.All(pagini.Values, Sub(p) Assert.Equal({False, True}, {p(0).Contains("Rand 9431/20"), p(1).Contains("Rand 9431/20")}))
    End Sub

    <Fact>
    Public Sub TwoBuyersAreBilledAtOnce()
        Ui.Reset()
        ' The delegate is searched below by part of its name, and its document and vehicle data
        ' must be copied onto each invoice.
        db.Scalar("INSERT INTO Delegati (Numele, SeriaBI_CI, NumarBI_CI, Eliberat, MijlocDeTransport, NumarMijlocDeTransport) VALUES (N'Delegat Facturare Multiplă', 'DM', '9701', N'SPCLEP', N'auto', 'AB-97-DMF')")
        Dim f = Autentificare("Facturist2")
        Try
            For Each n In {9701, 9702}
                ' A per-iteration copy of the loop value for the lambda that runs later.
                Dim nNumar = n
                Ui.WhenShown(Of frmFMAddCumparator)(Sub(c)
                                                        c.ComboBox4.Text = "Cumparator " & nNumar : c.TextBox6.Text = "J12/" & nNumar : c.TextBox7.Text = "RO" & nNumar
                                                        c.TextBox8.Text = "Str. Scurtă " & nNumar : c.ComboBox3.Text = "Alba"
                                                        c.Button2.PerformClick()
                                                    End Sub)
            Next
            Ui.WhenShown(Of frmFMAddPS)(Sub(p)
                                            p.ComboBox3.Text = "Abonament 97" : p.ComboBox1.Text = "buc." : p.ComboBox2.SelectedIndex = 3
                                            p.NumericUpDown2.Value = 80
                                            p.Button2.PerformClick()
                                        End Sub)
            Ui.WhenShown(Of frmFacturareMultipla)(Sub(m)
                                                      ' The empty-buyer warning is the only message
                                                      ' expected, so it must come from this first Button2
                                                      ' click, made before any buyer is added.
                                                      m.Button2.PerformClick()
                                                      ' Two clicks, one for each queued buyer dialog;
                                                      ' Button14 then opens the queued product dialog.
                                                      m.Button7.PerformClick() : m.Button7.PerformClick()
                                                      m.Button2.PerformClick()
                                                      m.Button14.PerformClick()
                                                      m.Button2.PerformClick()
                                                      ' Series TM for the invoices and TR for their
                                                      ' receipts, with the receipt box ticked.
                                                      m.TextBox1.Text = "TM" : m.CheckBox1.Checked = True : m.TextBox22.Text = "TR"
                                                      'delegatul cautat dupa o parte a numelui, apoi ales din lista
                                                      m.ComboBox6.Text = "Facturare Multipl" : m.Button3.PerformClick()
                                                      ' The drop-down opened by the search is closed
                                                      ' before the item is chosen.
                                                      m.ComboBox6.DroppedDown = False : m.ComboBox6.SelectedItem = "Delegat Facturare Multiplă"
                                                      m.Button2.PerformClick()
                                                  End Sub)
            f.FacturareMultiplaToolStripMenuItem.PerformClick()
            Assert.Equal({"Lista de cumpărători este goală!"}, Ui.Messages)
            For Each n In {9701, 9702}
                Dim r = Rand("SELECT FacturaID, Numar, Total, Chk_Chitanta, Numar_Chitanta FROM Facturi WHERE Serie='TM' AND Cumparator='Cumparator " & n & "'")
                ' 80 net + 19% VAT = 95.20 for each invoice, with the receipt flag set.
                Assert.Equal({"95.20", "True"}, r.Skip(2).Take(2))
                Assert.Equal({"Abonament 97", "80.00"}, Rand("SELECT Denumire, Valoare FROM ProduseServiciiFactura WHERE FacturaID=" & r(0)))
                ' Each receipt is found by the number stored on its own invoice.
                Assert.Equal({"Cumparator " & n, "95.20"}, Rand("SELECT Cumparator, Suma FROM Chitante WHERE Serie='TR' AND Numar=" & r(4)))
                Assert.Equal({"Delegat Facturare Multiplă", "DM", "9701", "AB-97-DMF"}, Rand("SELECT NumeDelegat, SeriaBI_CI, NumarBI_CI, NrMijlocDeTransport FROM Facturi WHERE FacturaID=" & r(0)))
                ' Each statement is paid in full by its receipt: Rest 0.00.
                Assert.Equal({"95.20", "0.00", "2"}, Rand("SELECT Achitat, Rest, Status FROM SituatieFacturi WHERE Serie='TM' AND Numar=" & r(1)))
            Next
            'lista tabului arata facturile noi
            Assert.Equal(2, f.DataGridView3.Rows.Cast(Of DataGridViewRow).Count(Function(x) CStr(x.Cells(0).Value) = "TM"))
        Finally
            f.Close()
        End Try
    End Sub

    <Fact>
    Public Sub ReceiptIsIssuedFromAnInvoice()
        Ui.Reset()
        Dim f = Autentificare("Casier3")
        Try
            AdaugaFactura(f, 9601, False)
            Ui.WhenShown(Of frmChitanteAdd)(Sub(c)
                                                ' Only the series is given; the buyer, amount and
                                                ' text come from the invoice that is still selected.
                                                c.TextBox1.Text = "TQ"
                                                c.Button22.PerformClick()
                                            End Sub)
            f.ToolStripButton6.PerformClick()
            Assert.Empty(Ui.Messages)
            ' Reprezentand is built from the invoice number, its date in dd.MM.yyyy and its
            ' series.
            Assert.Equal({"Client 9601", "J40/9601", "RO9601", "357.00", "LEI", "contravaloarea facturii numărul 9601/" & sAzi & " seria TI"},
                         Rand("SELECT Cumparator, NrRegCom, CIF_CNP, Suma, Moneda, Reprezentand FROM Chitante WHERE Serie='TQ'"))
            'chitanta incaseaza factura: situatia o arata achitata, cu incasarea chitantei
            Dim sit = Rand("SELECT FacturaID, Achitat, Rest, Status FROM SituatieFacturi WHERE Serie='TI' AND Numar=9601")
            Assert.Equal({"357.00", "0.00", "2"}, sit.Skip(1))
            ' The receipt's collection references the statement's ID.
            Assert.Equal({sit(0), "357.00"}, Rand("SELECT FacturaID, Total FROM Incasari WHERE Serie='TQ'"))
        Finally
            f.Close()
        End Try
    End Sub

    'O factura cu sase linii nu incape in caseta de produse a formatelor A5 (cinci randuri) si A7 (trei randuri): fiecare
    'o continua pe a doua pagina, in previzualizare si la imprimanta
    <Fact>
    Public Sub LongInvoiceContinuesOnASecondPageInA5AndA7()
        Ui.Reset()
        Dim dosar As String = IO.Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.UserProfile), "PDF")
        Dim inainte = If(IO.Directory.Exists(dosar), IO.Directory.GetFiles(dosar, "*.pdf"), {})
        Dim f = Autentificare("Paginator")
        Try
            ' Six lines of 1 x 10, queued before the invoice dialog that opens them with six
            ' Button1 clicks.
            For n = 1 To 6
                Linie("Articol " & n & " 9952", 1, 10)
            Next
            Ui.WhenShown(Of frmFacturaAdd)(Sub(d)
                                               d.TextBox1.Text = "TI" : d.NumericUpDown1.Value = 9952
                                               Cumparator(d, 9952)
                                               For n = 1 To 6 : d.Button1.PerformClick() : Next
                                               d.Button22.PerformClick()
                                           End Sub)
            f.ToolStripButton1.PerformClick()
            Assert.Equal(2, Tipareste(Of frmFacturaTipA5)(f.FacturaA5ToolStripMenuItem, Function(t) t.PrintDocument1, Function(t) t.ToolStripButton1))
            Assert.Equal(2, Tipareste(Of frmFacturaTipA7)(f.FacturaA7ToolStripMenuItem, Function(t) t.PrintDocument1, Function(t) t.ToolStripButton1))
            Assert.Empty(Ui.Messages)
        Finally
            f.Close()
        End Try
        'ambele tiparituri au ultima linie pe pagina a doua
        Dim tiparite As New HashSet(Of String)
        For i = 1 To 120
            For Each pdf In IO.Directory.GetFiles(dosar, "*.pdf").Except(inainte).Except(tiparite)
                ' "-f 2 -l 2" extracts page 2 only, so a match means that the last line was moved
                ' to the second page.
                Using p = Process.Start(New ProcessStartInfo("pdftotext", "-f 2 -l 2 """ & pdf & """ -") With {.UseShellExecute = False, .RedirectStandardOutput = True, .StandardOutputEncoding = Text.Encoding.UTF8})
                    Dim s = p.StandardOutput.ReadToEnd()
                    p.WaitForExit()
                    If s.Contains("Articol 6 9952") Then tiparite.Add(pdf)
                End Using
            Next
            If tiparite.Count = 2 Then Exit For
            Threading.Thread.Sleep(500)
        Next
        ' One PDF for A5 and one for A7, each with the last line on its second page.
        Assert.Equal(2, tiparite.Count)
    End Sub
End Class
