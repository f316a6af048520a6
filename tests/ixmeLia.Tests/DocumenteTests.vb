Imports System.Drawing
Imports System.IO
Imports System.Reflection
Imports ixmeLia.My

'Proformele, avizele si invoice-urile din tabul lor al ferestrei principale: editorul se deschide din butonul tabului, liniile
'se adauga prin dialogul lor, verificarile editorului isi dau mesajele; se citesc baza de date, lista tabului si tiparirea
<Collection("Database")>
Public Class DocumenteTests
    Implements IDisposable

    ''' <summary>
    ''' The shared database fixture, which xUnit injects through the "Database" collection. It
    ''' provides SQL helpers and the login.
    ''' </summary>
    Private ReadOnly db As DatabaseFixture
    ''' <summary>
    ''' Today's date at midnight as SQL literal text. Documents seeded with it fall in the current
    ''' year, which is the year the duplicate-number checks compare against.
    ''' </summary>
    Private ReadOnly sAzi As String = Format(Now, "yyyy-MM-dd") & " 00:00:00"
    'setarile pe care fereastra de autentificare le salveaza; se refac dupa fiecare test
    Private ReadOnly setari As New SetariAutentificare

    ''' <summary>
    ''' xUnit creates a new instance for each test, so every test gets fresh settings and the same
    ''' fixture.
    ''' </summary>
    Public Sub New(fixture As DatabaseFixture)
        db = fixture
    End Sub

    ''' <summary>
    ''' Dispose runs after each test and restores the login settings that the login window saved.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        setari.Refa()
    End Sub

    'Autentificare ca administrator nou, prin fereastra de autentificare; intoarce fereastra principala
    Private Function Autentificare() As frmMain
        ' A user name with eight hex characters from a new Guid, so repeated tests and runs never
        ' insert the same user twice.
        Dim sUtilizator As String = "doc" & Guid.NewGuid().ToString("N").Substring(0, 8)
        ' The user row is written directly with the password passed through RC4.Encrypt, and is
        ' then used to log in through the real login window.
        db.Scalar("INSERT INTO Utilizatori (Utilizator, Parola, TipUtilizator, SchimbaParola) VALUES (@p0, @p1, N'Administrator', 0)",
               sUtilizator, RC4.Encrypt("parola1", "RC4_KEY_PLACEHOLDER"))
        Return db.Autentificare(sUtilizator)
    End Function

    'Raspunsul dialogului de linie: denumire, U.M., cantitate si pret (T pentru dialogul proformei sau al avizului)
    Private Sub Linie(Of T As Form)(sDenumire As String, dCantitate As Decimal, dPret As Decimal)
        ' The answer is registered before the click that shows the line dialog. It fills the
        ' dialog's fields and confirms with Button2.
        Ui.WhenShown(Of T)(Sub(p)
                               ' The helper searches the dialog's controls recursively by name and
                               ' takes the first match. It throws if the name is missing.
                               Dim c = Function(s As String) p.Controls.Find(s, True)(0)
                               c("ComboBox3").Text = sDenumire
                               c("ComboBox1").Text = "buc"
                               ' Quantity and price go through NumericUpDown controls, so the
                               ' values must lie within those controls' ranges.
                               CType(c("NumericUpDown1"), NumericUpDown).Value = dCantitate
                               CType(c("NumericUpDown2"), NumericUpDown).Value = dPret
                               CType(c("Button2"), Button).PerformClick()
                           End Sub)
    End Sub

    'Cumparatorul din editorul proformei sau al avizului (ComboBox4, CIF TextBox7, sediul TextBox8, judetul ComboBox3)
    Private Shared Sub Cumparator(d As Form, sNume As String)
        ' The helper uses the same lookup by name, because the proforma and delivery-note editors
        ' share these control names.
        Dim c = Function(s As String) d.Controls.Find(s, True)(0)
        c("ComboBox4").Text = sNume
        ' The CIF is built from the name's length. For example, "Client Proforma SRL" has 19
        ' characters and gives "RO19".
        c("TextBox7").Text = "RO" & sNume.Length
        c("TextBox8").Text = "Str. Unu 1"
        c("ComboBox3").Text = "Cluj"
    End Sub

    <Fact>
    Public Sub ProformaIsAddedEditedAndDeletedFromItsTab()
        Ui.Reset()
        ' Proforma 9002 is seeded in the current year, so it can later be used to trigger the
        ' duplicate-number refusal.
        db.Scalar("INSERT INTO Proforme (Numar, Data) VALUES (9002, '" & sAzi & "')")
        Dim f = Autentificare()
        Try
            'cumparatorul gol e refuzat; apoi doua linii
            Linie(Of frmProformaAddProdus)("Produs A", 2, 10)
            Linie(Of frmProformaAddProdus)("Serviciu B", 3, 25.5D)
            ' The first save, before any buyer is set, must give the single expected message. The
            ' second save, after Cumparator fills the fields, stores the proforma.
            Ui.WhenShown(Of frmProformaAdd)(Sub(d)
                                                ' Each Button1 click opens the line dialog and is
                                                ' answered by one of the two Linie registrations
                                                ' above, in the order they were registered.
                                                d.NumericUpDown1.Value = 9001
                                                d.Button1.PerformClick()
                                                d.Button1.PerformClick()
                                                d.Button22.PerformClick()
                                                Cumparator(d, "Client Proforma SRL")
                                                d.Button22.PerformClick()
                                            End Sub)
            f.ToolStripButton7.PerformClick()
            Assert.Equal({"Introduceţi denumirea/numele cumpărătorului!"}, Ui.Messages)
            Dim id = CInt(db.Scalar("SELECT ProformaID FROM Proforme WHERE Numar=9001"))
            ' The line values add up to 2 × 10 + 3 × 25.5 = 20 + 76.5 = 96.5.
            Assert.Equal(96.5D, CDec(db.Scalar("SELECT SUM(Valoare) FROM ProduseServiciiProforma WHERE ProformaID=" & id)))
            ' The header total must equal the sum of the line values plus the VAT on the lines, so
            ' the editor has to recompute it from the lines.
            Assert.Equal(CDec(db.Scalar("SELECT SUM(Valoare + ValoareTVA) FROM ProduseServiciiProforma WHERE ProformaID=" & id)), CDec(db.Scalar("SELECT Total FROM Proforme WHERE ProformaID=" & id)))
            ' After saving, the main grid's selected row holds the new proforma, whose ID is in
            ' column 31.
            Assert.Equal(id, CInt(f.DataGridView2.SelectedCells(31).Value))

            'numarul altei proforme din acelasi an e refuzat; apoi prima linie cu 4 bucati si alt cumparator
            Ui.Reset()
            ' During the edit the registered line answer changes the first line, which is the
            ' current row when Button2 is clicked, to 4 pieces.
            Linie(Of frmProformaAddProdus)("Produs A", 4, 10)
            Ui.WhenShown(Of frmProformaAdd)(Sub(d)
                                                ' Number 9002 is already used this year and is
                                                ' refused. Switching back to 9001 lets the edited
                                                ' proforma keep its own number.
                                                d.NumericUpDown1.Value = 9002
                                                d.Button22.PerformClick()
                                                d.NumericUpDown1.Value = 9001
                                                d.ComboBox4.Text = "Client Proforma Doi SRL"
                                                d.Button2.PerformClick()
                                                d.Button22.PerformClick()
                                            End Sub)
            f.ToolStripButton8.PerformClick()
            Assert.Equal({"Numărul proformei a mai fost folosit în anul " & Now.Year & "!"}, Ui.Messages)
            Assert.Equal("Client Proforma Doi SRL", db.Scalar("SELECT Cumparator FROM Proforme WHERE ProformaID=" & id))
            ' The first line becomes 4 × 10 = 40 and the second stays at 76.5, so the sum becomes
            ' 116.5.
            Assert.Equal(116.5D, CDec(db.Scalar("SELECT SUM(Valoare) FROM ProduseServiciiProforma WHERE ProformaID=" & id)))

            ' The confirmation answer is set to Yes so that the delete question is accepted
            ' without a user.
            Ui.Reset() : Ui.MessageAnswer = DialogResult.Yes
            f.ToolStripButton9.PerformClick()
            Assert.Equal(0, CInt(db.Scalar("SELECT COUNT(*) FROM Proforme WHERE ProformaID=" & id)))
            ' Deleting the proforma also removes its lines. No line is left for that ID.
            Assert.Equal(0, CInt(db.Scalar("SELECT COUNT(*) FROM ProduseServiciiProforma WHERE ProformaID=" & id)))
        Finally
            f.Close()
        End Try
    End Sub

    <Fact>
    Public Sub ProformaLineOfANonVatPayerCarriesTheNonPayerRate()
        Ui.Reset()
        Dim f = Autentificare()
        Try
            'firma nu e platitoare de T.V.A.: dialogul de linie propune cota ei, fara alegere
            General.bPlatitorTVA = False
            Linie(Of frmProformaAddProdus)("Produs Neplatitor", 2, 10)
            Ui.WhenShown(Of frmProformaAdd)(Sub(d)
                                                d.NumericUpDown1.Value = 9111
                                                d.Button1.PerformClick()
                                                Cumparator(d, "Client Neplatitor SRL")
                                                d.Button22.PerformClick()
                                            End Sub)
            f.ToolStripButton7.PerformClick()
            Assert.Empty(Ui.Messages)
            Dim id = CInt(db.Scalar("SELECT ProformaID FROM Proforme WHERE Numar=9111"))
            ' Because the company is not a VAT payer, the line is stored with the non-payer text
            ' instead of a percentage rate.
            Assert.Equal("Neplătitor T.V.A.", db.Scalar("SELECT CotaTVA FROM ProduseServiciiProforma WHERE ProformaID=" & id))
        Finally
            General.bPlatitorTVA = True
            f.Close()
        End Try
    End Sub

    <Fact>
    Public Sub DeliveryNoteIsAddedEditedAndCancelledFromItsTab()
        Ui.Reset()
        ' Delivery note TA 802 in the current year provides the duplicate series and number for
        ' the edit further down.
        db.Scalar("INSERT INTO Avize (Serie, Numar, Data, Status) VALUES ('TA', 802, '" & sAzi & "', 0)")
        Dim f = Autentificare()
        Try
            'seria goala e refuzata; apoi doua linii
            Linie(Of frmAvizePSAdd)("Produs A", 5, 12)
            Linie(Of frmAvizePSAdd)("Serviciu B", 2, 30)
            Ui.WhenShown(Of frmAvizeAdd)(Sub(d)
                                             ' The series is cleared first, so the first save is
                                             ' refused with the series message. Setting "TA"
                                             ' afterwards lets the second save go through.
                                             d.TextBox1.Text = ""
                                             d.NumericUpDown1.Value = 801
                                             Cumparator(d, "Client Aviz SRL")
                                             d.Button1.PerformClick()
                                             d.Button1.PerformClick()
                                             d.Button22.PerformClick()
                                             d.TextBox1.Text = "TA"
                                             d.Button22.PerformClick()
                                         End Sub)
            f.ToolStripButton18.PerformClick()
            Assert.Equal({"Introduceţi seria avizului!"}, Ui.Messages)
            Dim id = CInt(db.Scalar("SELECT AvizID FROM Avize WHERE Serie='TA' AND Numar=801"))
            ' The total is 5 × 12 + 2 × 30 = 60 + 60 = 120.
            Assert.Equal(120D, CDec(db.Scalar("SELECT Total FROM Avize WHERE AvizID=" & id)))
            Assert.Equal(2, CInt(db.Scalar("SELECT COUNT(*) FROM ProduseServiciiAviz WHERE AvizID=" & id)))
            ' After saving, the delivery-note grid's selected row carries the new AvizID in column
            ' 27.
            Assert.Equal(id, CInt(f.DataGridView10.SelectedCells(27).Value))

            'numarul si seria altui aviz din acelasi an sunt refuzate; apoi a doua linie cu 3 bucati
            Ui.Reset()
            Linie(Of frmAvizePSAdd)("Serviciu B", 3, 30)
            Ui.WhenShown(Of frmAvizeAdd)(Sub(d)
                                             d.NumericUpDown1.Value = 802
                                             d.Button22.PerformClick()
                                             d.NumericUpDown1.Value = 801
                                             ' Row 1 is made current, so Button2 edits the
                                             ' "Serviciu B" line instead of the first line.
                                             d.DataGridView3.CurrentCell = d.DataGridView3.Rows(1).Cells(0)
                                             d.Button2.PerformClick()
                                             d.Button22.PerformClick()
                                         End Sub)
            f.ToolStripButton19.PerformClick()
            Assert.Equal({"Numărul şi seria avizului au mai fost folosite în anul " & Now.Year & "!"}, Ui.Messages)
            Assert.Equal(150D, CDec(db.Scalar("SELECT Total FROM Avize WHERE AvizID=" & id)))
            ' The edited line is 3 × 30 = 90, which raises the total to 60 + 90 = 150.
            Assert.Equal(90D, CDec(db.Scalar("SELECT Valoare FROM ProduseServiciiAviz WHERE AvizID=" & id & " AND Denumire='Serviciu B'")))

            'anularea, apoi a doua anulare a aceluiasi aviz
            Ui.Reset() : Ui.MessageAnswer = DialogResult.Yes
            ' Cancelling sets Status to 1 and keeps the delivery note. A second cancel of the same
            ' note is refused with its own message.
            f.ToolStripButton20.PerformClick()
            Assert.Equal(1, CInt(db.Scalar("SELECT Status FROM Avize WHERE AvizID=" & id)))
            f.ToolStripButton20.PerformClick()
            Assert.Equal("Avizul este deja anulat!", Ui.Messages.Last())
        Finally
            f.Close()
        End Try
    End Sub

    <Fact>
    Public Sub EnglishInvoiceIsAddedEditedAndCancelledFromItsTab()
        Ui.Reset()
        db.Scalar("INSERT INTO Invoices (Number, Date, Status) VALUES (702, '" & sAzi & "', 0)")
        Dim f = Autentificare()
        ' A local lambda shadows the Linie method for this test only. The invoice line dialog
        ' exposes its controls directly, and its quantity is set before its description.
        Dim Linie = Sub(sDescriere As String, dCantitate As Decimal, dPret As Decimal)
                        Ui.WhenShown(Of frmInvoiceAddPS)(Sub(p)
                                                             p.NumericUpDown1.Value = dCantitate
                                                             p.ComboBox3.Text = sDescriere
                                                             p.NumericUpDown2.Value = dPret
                                                             p.Button2.PerformClick()
                                                         End Sub)
                    End Sub
        Try
            'numele de facturare gol e refuzat; apoi doua linii, taxa 10% si transport 15
            Linie("Consulting hours", 4, 50)
            Linie("Travel", 1, 120)
            Ui.WhenShown(Of frmInvoice)(Sub(d)
                                            d.NumericUpDown1.Value = 701
                                            ' Two Button1 clicks consume the two line answers. The
                                            ' tax rate and shipping are set through NumericUpDown2
                                            ' and NumericUpDown3 before the first save, which is
                                            ' refused for the empty billing name.
                                            d.Button1.PerformClick()
                                            d.Button1.PerformClick()
                                            d.NumericUpDown2.Value = 10
                                            d.NumericUpDown3.Value = 15
                                            d.Button22.PerformClick()
                                            d.TextBox1.Text = "Acme Ltd"
                                            d.Button22.PerformClick()
                                        End Sub)
            f.ToolStripButton30.PerformClick()
            Assert.Equal({"Enter the billing name!"}, Ui.Messages)
            Dim id = CInt(db.Scalar("SELECT InvoiceID FROM Invoices WHERE Number=701"))
            ' The subtotal is 4 × 50 + 1 × 120 = 320. Tax is 10% of 320, which is 32. The total is
            ' 320 + 32 + 15 shipping = 367.
            Assert.Equal({320D, 32D, 367D}, {"Subtotal", "SalesTax", "Total"}.Select(Function(c) CDec(db.Scalar("SELECT " & c & " FROM Invoices WHERE InvoiceID=" & id))))
            Assert.Equal(2, CInt(db.Scalar("SELECT COUNT(*) FROM ProduseServiciiInvoice WHERE InvoiceID=" & id)))
            Assert.Equal(id, CInt(f.DataGridView11.SelectedCells(0).Value))

            'numarul altui invoice din acelasi an e refuzat; apoi prima linie cu 5 ore si alt nume
            Ui.Reset()
            ' The new answer changes the first line to 5 hours, because that line is current when
            ' Button2 is clicked.
            Linie("Consulting hours", 5, 50)
            Ui.WhenShown(Of frmInvoice)(Sub(d)
                                            d.NumericUpDown1.Value = 702
                                            d.Button22.PerformClick()
                                            d.NumericUpDown1.Value = 701
                                            d.TextBox1.Text = "Acme Limited"
                                            d.Button2.PerformClick()
                                            d.Button22.PerformClick()
                                        End Sub)
            f.ToolStripButton31.PerformClick()
            Assert.Equal({"The invoice number has already been used in " & Now.Year & "!"}, Ui.Messages)
            Assert.Equal("Acme Limited", db.Scalar("SELECT BillingName FROM Invoices WHERE InvoiceID=" & id))
            ' The subtotal becomes 250 + 120 = 370 and the tax becomes 37, so the total is 370 +
            ' 37 + 15 = 422. The line totals alone still sum to 370.
            Assert.Equal(422D, CDec(db.Scalar("SELECT Total FROM Invoices WHERE InvoiceID=" & id)))
            Assert.Equal(370D, CDec(db.Scalar("SELECT SUM(Total) FROM ProduseServiciiInvoice WHERE InvoiceID=" & id)))

            Ui.Reset() : Ui.MessageAnswer = DialogResult.Yes
            f.ToolStripButton32.PerformClick()
            ' Cancelling the invoice keeps its row and sets its Status to 1.
            Assert.Equal(1, CInt(db.Scalar("SELECT Status FROM Invoices WHERE InvoiceID=" & id)))
        Finally
            f.Close()
        End Try
    End Sub

    'Lista invoice-urilor, aratata de utilizator: InvoiceID si Status ascunse, cel anulat colorat; bara ei de cautare filtreaza;
    'Trimite e-mail trimite lista tabului
    <Fact>
    Public Sub InvoicesTabShowsItsListAndSendsItByEMail()
        Ui.Reset()
        ' Invoice 9301 is seeded as cancelled (Status 1) and 9302 as active, so the list has one
        ' row of each kind to check.
        db.Scalar("INSERT INTO Invoices (Number, Date, BillingName, BillingAddress, ShippingName, ShippingAddress, Status) VALUES (9301, '" & sAzi & "', 'Listed Ltd', '-', '-', '-', 1)")
        db.Scalar("INSERT INTO Invoices (Number, Date, BillingName, BillingAddress, ShippingName, ShippingAddress, Status) VALUES (9302, '" & sAzi & "', 'Other Ltd', '-', '-', '-', 0)")
        ' The outbox folder comes from the OutlookOutbox app setting, falling back to "Outbox",
        ' under the test's base directory. It is deleted first so that exactly one message folder
        ' exists after sending.
        Dim outbox = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, If(System.Configuration.ConfigurationManager.AppSettings("OutlookOutbox"), "Outbox"))
        If Directory.Exists(outbox) Then Directory.Delete(outbox, True)
        Dim f = Autentificare()
        Try
            f.TabControl1.SelectedTab = f.TabPage6
            ' Pending window messages are processed so that the tab switch has finished before the
            ' grid is inspected.
            Application.DoEvents()
            Assert.False(f.DataGridView11.Columns(0).Visible Or f.DataGridView11.Columns(1).Visible)
            ' The row is found by the invoice number in column 2. Single fails if 9301 is missing
            ' or listed twice.
            Dim anulat = f.DataGridView11.Rows.Cast(Of DataGridViewRow).Single(Function(r) CInt(r.Cells(2).Value) = 9301)
            Assert.Equal(Color.LightPink, anulat.DefaultCellStyle.BackColor)
            Assert.True(f.ToolStripTextBox62.Width >= 40)
            f.ToolStripTextBox62.Text = "Listed"
            ' Filtering by "Listed" must leave only invoice 9301, whose billing name contains that
            ' word.
            f.ToolStripButton65.PerformClick()
            Assert.Equal({9301}, f.DataGridView11.Rows.Cast(Of DataGridViewRow).Select(Function(r) CInt(r.Cells(2).Value)))
            Ui.WhenShown(Of frmEMail)(Sub(m)
                                          m.TextBox1.Text = "invoices@firma.example"
                                          m.Button1.PerformClick()
                                      End Sub)
            f.ToolStripButton35.PerformClick()
            Assert.Equal({"Mesajul a fost expediat!"}, Ui.Messages)
            ' The send writes one folder into the outbox, containing the message text and the
            ' invoice list as HTML.
            Dim folder = Directory.GetDirectories(outbox).Single()
            Assert.Contains("Subject: Invoices", File.ReadAllText(Path.Combine(folder, "mesaj.txt")))
            Assert.Contains("<td>Listed Ltd</td>", File.ReadAllText(Path.Combine(folder, "Invoices.html")))
        Finally
            f.Close()
        End Try
    End Sub

    <Fact>
    Public Sub CustomerOrderBecomesAnInvoice()
        Ui.Reset()
        ' The INSERT is followed by SELECT SCOPE_IDENTITY(), so the same call returns the new
        ' order's ID.
        Dim nComanda = CInt(db.Scalar("INSERT INTO ComenziClient (Status, Numar, Data, Cumparator, NrRegCom, CIF_CNP, Sediul, Judetul, Total) " &
                                   "VALUES (N'În lucru', 9401, '" & sAzi & "', N'Client Comanda SRL', 'J2/94', 'RO9401', N'Str. Trei 3', N'Cluj', 75); SELECT SCOPE_IDENTITY()"))
        Import.InsertProduseCC(nComanda, "P1", "Produs A", "buc", 5, 9, 45)
        ' The order lines add up to 5 × 9 + 1 × 30 = 45 + 30 = 75.
        Import.InsertProduseCC(nComanda, "S1", "Serviciu B", "ora", 1, 30, 30)
        Dim f = Autentificare()
        Try
            ' The order is selected in its grid, using column 16 for the ID, so that the
            ' conversion button acts on this order.
            General.SelecteazaInregistrareaCurenta(nComanda, 16, f.DataGridView17)
            Ui.WhenShown(Of frmFacturaAdd)(Sub(d)
                                               d.TextBox1.Text = "TC"
                                               d.NumericUpDown1.Value = 9401
                                               d.Button22.PerformClick()
                                           End Sub)
            f.ToolStripButton68.PerformClick()
            Assert.Empty(Ui.Messages)
            Dim nFactura = CInt(db.Scalar("SELECT FacturaID FROM Facturi WHERE Serie='TC' AND Numar=9401"))
            Assert.Equal("Client Comanda SRL|RO9401|Cluj", db.Scalar("SELECT Cumparator + '|' + CIF_CNP + '|' + Judetul FROM Facturi WHERE FacturaID=" & nFactura))
            Assert.Equal(75D, CDec(db.Scalar("SELECT SUM(Valoare) FROM ProduseServiciiFactura WHERE FacturaID=" & nFactura)))
            ' nOperatie is expected back at 0 once the conversion has finished.
            Assert.Equal(0, nOperatie)
        Finally
            f.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Returns a solid sky-blue bitmap of the given size as BMP bytes. It fills the image columns
    ''' that the print forms draw.
    ''' </summary>
    Private Shared Function Imagine(w As Integer, h As Integer) As Byte()
        Using b As New Bitmap(w, h), g = Graphics.FromImage(b), ms As New MemoryStream
            g.Clear(Color.SkyBlue)
            b.Save(ms, Imaging.ImageFormat.Bmp)
            Return ms.ToArray()
        End Using
    End Function

    'Fereastra de tiparire T deschisa de deschide: documentul ei se tipareste in previzualizare; intoarce numarul de pagini
    Private Function Pagini(Of T As Form)(deschide As Action) As Integer
        ' n starts at -1, so if the print form never appears the page-count assert fails instead
        ' of passing by accident.
        Dim n As Integer = -1
        Ui.WhenShown(Of T)(Sub(p)
                               Try
                                   ' PrintDocument1 is read through reflection as a non-public
                                   ' instance property, because the test cannot reach it directly.
                                   Dim doc = CType(GetType(T).GetProperty("PrintDocument1", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(p), Printing.PrintDocument)
                                   Dim previzualizare As New Printing.PreviewPrintController
                                   ' A PreviewPrintController renders the pages in memory without
                                   ' a printer, and its page list gives the page count.
                                   doc.PrintController = previzualizare
                                   doc.Print()
                                   n = previzualizare.GetPreviewPageInfo().Length
                               Finally
                                   ' The form is closed in Finally, so the click that opened it
                                   ' can return even if printing throws.
                                   p.Close()
                               End Try
                           End Sub)
        ' The handler is registered first, and then the action shows the form, which triggers the
        ' handler.
        deschide()
        Return n
    End Function

    <Fact>
    Public Sub PrintFormsPrintTheSelectedDocument()
        Ui.Reset()
        'firma activa cu sigla, fundal si semnatura/stampila; cate un document cu o linie in fiecare lista
        If CInt(db.Scalar("SELECT COUNT(*) FROM Firme WHERE Activ=1")) = 0 Then
            db.Scalar("INSERT INTO Firme (Activ, Denumire, PlatitorDeTVA, CodActivare) VALUES (1, N'Firma Tipar SRL', 1, '-')")
        End If
        ' The logo, background and signature images are set on every active company, so the print
        ' forms draw all of them.
        db.Scalar("UPDATE Firme SET Sigla=@p0, Fundal=@p1, SemnaturaStampila=@p2 WHERE Activ=1", Imagine(210, 80), Imagine(435, 130), Imagine(140, 136))
        Dim nProforma = CInt(db.Scalar("INSERT INTO Proforme (Numar, Data, Chk_DataScadenta, Cumparator, DataOraExpeditie, ValoareFaraTVA, ValoareTVA, Total, Moneda, EchivalentaLei) " &
                                    "VALUES (9101, '" & sAzi & "', 0, N'Client Tipar', '" & sAzi & "', 10, 1.9, 11.9, 'LEI', 1); SELECT SCOPE_IDENTITY()"))
        Import.InsertProduseServiciiProforma(nProforma, "Produs P", "buc", 1, 10, 10, "19%", 1.9)
        Dim nAviz = CInt(db.Scalar("INSERT INTO Avize (Serie, Numar, Data, Cumparator, DataOraExpeditie, Total, Status) " &
                                "VALUES ('TP', 9102, '" & sAzi & "', N'Client Tipar', '" & sAzi & "', 10, 0); SELECT SCOPE_IDENTITY()"))
        Import.InsertProduseServiciiAviz(nAviz, "Produs A", "buc", 1, 10, 10)
        ' The invoice is inserted with a subtotal and total of 10 and one line of 1 × 10.
        Invoices.InsertInvoice(9103, Now.Date, "EUR", "Print Ltd", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", Now.Date, "", "", "", 10, 0, 0, 0, 10, "", 0)
        Invoices.InsertProduseServiciiInvoice(CInt(db.Scalar("SELECT InvoiceID FROM Invoices WHERE Number=9103")), 1, "Item", 10, 10)
        Dim f = Autentificare()
        Try
            General.SelecteazaInregistrareaCurenta(nProforma, 31, f.DataGridView2)
            ' Each of the three proforma formats fits the single line on one page.
            Assert.Equal(1, Pagini(Of frmProformaTipA4)(Sub() f.ProformaA4ToolStripMenuItem.PerformClick()))
            Assert.Equal(1, Pagini(Of frmProformaTipA5)(Sub() f.ProformaA5ToolStripMenuItem.PerformClick()))
            Assert.Equal(1, Pagini(Of frmProformaTipA7)(Sub() f.ProformaA7ToolStripMenuItem.PerformClick()))
            General.SelecteazaInregistrareaCurenta(nAviz, 27, f.DataGridView10)
            Assert.Equal(1, Pagini(Of frmAvizeTipA4)(Sub() f.AvizA4ToolStripMenuItem.PerformClick()))
            Assert.Equal(1, Pagini(Of frmAvizeTipA5)(Sub() f.AvizA5ToolStripMenuItem.PerformClick()))
            Assert.Equal(1, Pagini(Of frmAvizeTipA7)(Sub() f.AvizA7ToolStripMenuItem.PerformClick()))
            General.SelecteazaInregistrareaCurenta(CInt(db.Scalar("SELECT InvoiceID FROM Invoices WHERE Number=9103")), 0, f.DataGridView11)
            Assert.Equal(1, Pagini(Of frmInvoiceTipA4)(Sub() f.ToolStripButton33.PerformClick()))
            Assert.Empty(Ui.Messages)
        Finally
            f.Close()
        End Try
    End Sub

    <Fact>
    Public Sub LongProformaAndInvoiceContinueOnASecondPage()
        Ui.Reset()
        'randurile care nu incap in tabel trec pe pagina urmatoare: proforma A5 tine 5 randuri, A7 3, A4 19; invoice-ul 14
        If CInt(db.Scalar("SELECT COUNT(*) FROM Firme WHERE Activ=1")) = 0 Then
            db.Scalar("INSERT INTO Firme (Activ, Denumire, PlatitorDeTVA, CodActivare) VALUES (1, N'Firma Tipar SRL', 1, '-')")
        End If
        db.Scalar("UPDATE Firme SET Sigla=@p0, Fundal=@p1, SemnaturaStampila=@p2 WHERE Activ=1", Imagine(210, 80), Imagine(435, 130), Imagine(140, 136))
        Dim nProforma = CInt(db.Scalar("INSERT INTO Proforme (Numar, Data, Chk_DataScadenta, Cumparator, DataOraExpeditie, ValoareFaraTVA, ValoareTVA, Total, Moneda, EchivalentaLei) " &
                                    "VALUES (9361, '" & sAzi & "', 0, N'Client Lung', '" & sAzi & "', 60, 11.4, 71.4, 'LEI', 1); SELECT SCOPE_IDENTITY()"))
        For k = 1 To 6
            Import.InsertProduseServiciiProforma(nProforma, "Produs " & k, "buc", 1, 10, 10, "19%", 1.9)
        Next
        Invoices.InsertInvoice(9362, Now.Date, "EUR", "Long Ltd", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", Now.Date, "", "", "", 150, 0, 0, 0, 150, "", 0)
        Dim nInvoice = CInt(db.Scalar("SELECT InvoiceID FROM Invoices WHERE Number=9362"))
        For k = 1 To 15
            Invoices.InsertProduseServiciiInvoice(nInvoice, 1, "Item " & k, 10, 10)
        Next
        Dim f = Autentificare()
        Try
            General.SelecteazaInregistrareaCurenta(nProforma, 31, f.DataGridView2)
            ' Six lines exceed the 5 rows that A5 holds and the 3 rows that A7 holds, so each
            ' format prints 2 pages.
            Assert.Equal(2, Pagini(Of frmProformaTipA5)(Sub() f.ProformaA5ToolStripMenuItem.PerformClick()))
            Assert.Equal(2, Pagini(Of frmProformaTipA7)(Sub() f.ProformaA7ToolStripMenuItem.PerformClick()))
            ' Fourteen more lines make 20, which is one more than the 19 rows of A4, so A4 also
            ' needs a second page.
            For k = 7 To 20
                Import.InsertProduseServiciiProforma(nProforma, "Produs " & k, "buc", 1, 10, 10, "19%", 1.9)
            Next
            Assert.Equal(2, Pagini(Of frmProformaTipA4)(Sub() f.ProformaA4ToolStripMenuItem.PerformClick()))
            General.SelecteazaInregistrareaCurenta(nInvoice, 0, f.DataGridView11)
            ' Fifteen invoice lines exceed its 14 rows by one, which gives 2 pages.
            Assert.Equal(2, Pagini(Of frmInvoiceTipA4)(Sub() f.ToolStripButton33.PerformClick()))
            Assert.Empty(Ui.Messages)
        Finally
            f.Close()
        End Try
    End Sub

    <Fact>
    Public Sub DeliveryNoteWithoutLinesPrintsItsPage()
        Ui.Reset()
        'un aviz fara nicio linie de produs: tabelul ramane gol, pagina A4 si A7 se tipareste
        If CInt(db.Scalar("SELECT COUNT(*) FROM Firme WHERE Activ=1")) = 0 Then
            db.Scalar("INSERT INTO Firme (Activ, Denumire, PlatitorDeTVA, CodActivare) VALUES (1, N'Firma Tipar SRL', 1, '-')")
        End If
        db.Scalar("UPDATE Firme SET Sigla=@p0, Fundal=@p1, SemnaturaStampila=@p2 WHERE Activ=1", Imagine(210, 80), Imagine(435, 130), Imagine(140, 136))
        ' The delivery note has no lines, so the item table stays empty but the page is still
        ' expected to print.
        Dim nAviz = CInt(db.Scalar("INSERT INTO Avize (Serie, Numar, Data, Cumparator, DataOraExpeditie, Total, Status) " &
                                "VALUES ('TG', 9104, '" & sAzi & "', N'Client Gol', '" & sAzi & "', 0, 0); SELECT SCOPE_IDENTITY()"))
        Dim f = Autentificare()
        Try
            General.SelecteazaInregistrareaCurenta(nAviz, 27, f.DataGridView10)
            Assert.Equal(1, Pagini(Of frmAvizeTipA4)(Sub() f.AvizA4ToolStripMenuItem.PerformClick()))
            Assert.Equal(1, Pagini(Of frmAvizeTipA7)(Sub() f.AvizA7ToolStripMenuItem.PerformClick()))
            Assert.Empty(Ui.Messages)
        Finally
            f.Close()
        End Try
    End Sub

    <Fact>
    Public Sub LongDeliveryNoteAndCustomerOrderPrintOnMorePages()
        Ui.Reset()
        'un aviz si o comanda client cu cate 20 de linii: randurile care nu incap in tabel trec pe paginile urmatoare
        '(la inaltimea implicita: 19 pe pagina A4 si pe comanda, 5 pe A5, 3 pe A7)
        If CInt(db.Scalar("SELECT COUNT(*) FROM Firme WHERE Activ=1")) = 0 Then
            db.Scalar("INSERT INTO Firme (Activ, Denumire, PlatitorDeTVA, CodActivare) VALUES (1, N'Firma Tipar SRL', 1, '-')")
        End If
        db.Scalar("UPDATE Firme SET Sigla=@p0, Fundal=@p1, SemnaturaStampila=@p2 WHERE Activ=1", Imagine(210, 80), Imagine(435, 130), Imagine(140, 136))
        Dim nAviz = CInt(db.Scalar("INSERT INTO Avize (Serie, Numar, Data, Cumparator, DataOraExpeditie, Total, Status) " &
                                "VALUES ('TL', 9105, '" & sAzi & "', N'Client Lung', '" & sAzi & "', 200, 0); SELECT SCOPE_IDENTITY()"))
        Dim nComanda = CInt(db.Scalar("INSERT INTO ComenziClient (Status, Numar, Data, Cumparator, Total) " &
                                   "VALUES (N'În lucru', 9402, '" & sAzi & "', N'Client Lung', 200); SELECT SCOPE_IDENTITY()"))
        For i = 1 To 20
            Import.InsertProduseServiciiAviz(nAviz, "Produs " & i, "buc", 1, 10, 10)
            Import.InsertProduseCC(nComanda, "P" & i, "Produs " & i, "buc", 1, 10, 10)
        Next
        Dim f = Autentificare()
        Try
            General.SelecteazaInregistrareaCurenta(nAviz, 27, f.DataGridView10)
            ' For 20 lines, A4 at 19 rows needs 2 pages, A5 at 5 rows needs 4, and A7 at 3 rows
            ' needs 7, since 20 divided by 3 rounds up to 7.
            Assert.Equal(2, Pagini(Of frmAvizeTipA4)(Sub() f.AvizA4ToolStripMenuItem.PerformClick()))
            Assert.Equal(4, Pagini(Of frmAvizeTipA5)(Sub() f.AvizA5ToolStripMenuItem.PerformClick()))
            Assert.Equal(7, Pagini(Of frmAvizeTipA7)(Sub() f.AvizA7ToolStripMenuItem.PerformClick()))
            General.SelecteazaInregistrareaCurenta(nComanda, 16, f.DataGridView17)
            ' The order form also holds 19 rows, so 20 lines take 2 pages.
            Assert.Equal(2, Pagini(Of frmCCTip)(Sub() f.ToolStripButton27.PerformClick()))
            Assert.Empty(Ui.Messages)
        Finally
            f.Close()
        End Try
    End Sub

    <Fact>
    Public Sub DeliveryNoteBecomesAnInvoice()
        Ui.Reset()
        ' The buyer and delegate fields are seeded so that the test can check they are copied onto
        ' the invoice.
        Dim nAviz = CInt(db.Scalar("INSERT INTO Avize (Serie, Numar, Data, Cumparator, NrRegCom, CIF_CNP, Sediul, Judetul, NumeDelegat, SeriaBI_CI, NumarBI_CI, DataOraExpeditie, Total, Status) " &
                                "VALUES ('TF', 9201, '" & sAzi & "', N'Client Factura SRL', 'J1/9', 'RO9201', N'Str. Doi 2', N'Iaşi', N'Ion Delegat', 'IS', '112233', '" & sAzi & "', 90, 0); SELECT SCOPE_IDENTITY()"))
        Import.InsertProduseServiciiAviz(nAviz, "Produs A", "buc", 5, 12, 60)
        ' The lines add up to 5 × 12 + 1 × 30 = 60 + 30 = 90.
        Import.InsertProduseServiciiAviz(nAviz, "Serviciu B", "ora", 1, 30, 30)
        Dim f = Autentificare()
        Try
            General.SelecteazaInregistrareaCurenta(nAviz, 27, f.DataGridView10)
            Ui.WhenShown(Of frmFacturaAdd)(Sub(d)
                                               d.TextBox1.Text = "TF"
                                               d.NumericUpDown1.Value = 9201
                                               d.Button22.PerformClick()
                                           End Sub)
            f.ToolStripButton67.PerformClick()
            Assert.Empty(Ui.Messages)
            Dim nFactura = CInt(db.Scalar("SELECT FacturaID FROM Facturi WHERE Serie='TF' AND Numar=9201"))
            ' The buyer, CIF, delegate and ID number must reach the invoice unchanged from the
            ' delivery note.
            Assert.Equal("Client Factura SRL|RO9201|Ion Delegat|112233", db.Scalar("SELECT Cumparator + '|' + CIF_CNP + '|' + NumeDelegat + '|' + NumarBI_CI FROM Facturi WHERE FacturaID=" & nFactura))
            Assert.Equal(2, CInt(db.Scalar("SELECT COUNT(*) FROM ProduseServiciiFactura WHERE FacturaID=" & nFactura)))
            Assert.Equal(90D, CDec(db.Scalar("SELECT SUM(Valoare) FROM ProduseServiciiFactura WHERE FacturaID=" & nFactura)))
            ' As with the order conversion, nOperatie must be back at 0 after the invoice is
            ' saved.
            Assert.Equal(0, nOperatie)
        Finally
            f.Close()
        End Try
    End Sub
End Class
