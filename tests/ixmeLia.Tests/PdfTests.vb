Imports System.Drawing
Imports System.IO
Imports System.Reflection
Imports ixmeLia.My

'Exporturile PDF din fereastra principala: documentul selectat in lista tabului, butonul "Exportă PDF", fisierul ales
'in dialog; se citeste ce tine PDF-ul (pdftotext, pdfimages)
<Collection("Database")>
Public Class PdfTests
    Implements IDisposable

    Private ReadOnly db As DatabaseFixture
    ''' <summary>
    ''' Unique for each test instance; every export within one test overwrites this same file, so
    ''' each check reads the latest export.
    ''' </summary>
    Private ReadOnly sFisier As String = Path.Combine(Path.GetTempPath(), "ixmeLia-" & Guid.NewGuid().ToString("N") & ".pdf")
    'setarile pe care fereastra de autentificare le salveaza; se refac dupa fiecare test
    Private ReadOnly setari As New SetariAutentificare

    ''' <summary>
    ''' Runs before every test. It calls the protected OnStartup of WindowsFormsApplicationBase
    ''' through reflection with an empty command line, makes sure an active company exists, attaches
    ''' images to it and creates the "Pdf" login once. The company insert comes before the UPDATE so
    ''' that the update always has a row.
    ''' </summary>
    Public Sub New(fixture As DatabaseFixture)
        db = fixture
        'fonturile PDF se dau la pornirea programului (evenimentul Startup)
        GetType(ApplicationServices.WindowsFormsApplicationBase).GetMethod("OnStartup", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(MyProject.Application,
            {New ApplicationServices.StartupEventArgs(New ObjectModel.ReadOnlyCollection(Of String)({}))})
        'firma activa cu sigla, fundal si semnatura/stampila
        If CInt(db.Scalar("SELECT COUNT(*) FROM Firme WHERE Activ=1")) = 0 Then
            ' Inserted only when no active company exists; otherwise the existing one is kept,
            ' which is why the assertions use General.sDenumireFirma instead of this name.
            db.Scalar("INSERT INTO Firme (Activ, Denumire, NrRegCom, CIF_CNP, Sediul, Judetul, Banca1, ContIBAN1, CapitalSocial, PlatitorDeTVA, CodActivare) " &
                   "VALUES (1, N'Firma PDF SRL', 'J22/1/2020', 'RO123', N'Str. Lungă 1', N'Iaşi', N'Banca Ţării', 'RO49AAAA', '200 lei', 1, '-')")
        End If
        ' Every active company gets the logo, background and signature/stamp images, with @p0 to
        ' @p2 bound in argument order; these are the images that Imagini counts.
        db.Scalar("UPDATE Firme SET Sigla=@p0, Fundal=@p1, SemnaturaStampila=@p2 WHERE Activ=1", Imagine(210, 80), Imagine(435, 130), Imagine(140, 136))
        ' Created only when missing, so later tests reuse the same user.
        If CInt(db.Scalar("SELECT COUNT(*) FROM Utilizatori WHERE Utilizator='Pdf'")) = 0 Then
            db.Scalar("INSERT INTO Utilizatori (Utilizator, Parola, TipUtilizator, SchimbaParola) VALUES ('Pdf', @p0, N'Administrator', 0)", RC4.Encrypt("parola1", "RC4_KEY_PLACEHOLDER"))
        End If
    End Sub

    ''' <summary>
    ''' File.Delete doesn't throw when the export never wrote the file.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        File.Delete(sFisier)
        setari.Refa()
    End Sub

    ''' <summary>
    ''' Returns a solid sky-blue bitmap of the given size, encoded as BMP bytes for the image
    ''' columns; ToArray runs before the Using block disposes the stream.
    ''' </summary>
    Private Shared Function Imagine(w As Integer, h As Integer) As Byte()
        Using b As New Bitmap(w, h), g = Graphics.FromImage(b), ms As New MemoryStream
            g.Clear(Color.SkyBlue)
            b.Save(ms, Imaging.ImageFormat.Bmp)
            Return ms.ToArray()
        End Using
    End Function

    ''' <summary>
    ''' Starts an external tool and returns its standard output decoded as UTF-8; the output is read
    ''' to the end before WaitForExit, so a full pipe cannot block the child process.
    ''' </summary>
    Private Shared Function Ruleaza(exe As String, args As String) As String
        Using p = Process.Start(New ProcessStartInfo(exe, args) With {.UseShellExecute = False, .RedirectStandardOutput = True, .StandardOutputEncoding = System.Text.Encoding.UTF8})
            Dim s = p.StandardOutput.ReadToEnd()
            p.WaitForExit()
            Return s
        End Using
    End Function

    'Autentificare, apoi documentul cu numarul dat (coloana nColNumar) se selecteaza in lista si se exporta prin butonul lui
    Private Function Exporta(grila As Func(Of frmMain, DataGridView), nColNumar As Integer, sNumar As String, buton As Func(Of frmMain, ToolStripButton),
                             Optional umple As Action(Of frmMain) = Nothing) As String
        ' Logs in as "Pdf" and lets umple change settings while the main window is open. It then
        ' selects the document by number, exports it to sFisier and returns the PDF's layout text.
        Ui.Reset()
        Dim f = db.Autentificare("Pdf")
        Try
            ' umple runs before the tab is selected, so any setting it changes is already in place
            ' for the export.
            If umple IsNot Nothing Then umple(f)
            Dim g = grila(f)
            ' Walks up from the grid to its TabPage; a grid outside any TabPage would leave c as
            ' Nothing and end in a NullReferenceException.
            Dim c As Control = g
            While Not TypeOf c Is TabPage
                c = c.Parent
            End While
            ' Selecting the tab shows the grid, as a user would, before its row is chosen.
            CType(c.Parent, TabControl).SelectedTab = CType(c, TabPage)
            ' Exactly one row must carry the number; Convert.ToString turns a null cell into an
            ' empty string instead of throwing.
            Dim rand = g.Rows.Cast(Of DataGridViewRow).Single(Function(r) Convert.ToString(r.Cells(nColNumar).Value) = sNumar)
            ' DataGridView refuses an invisible cell as CurrentCell, so the first visible cell is
            ' used and hidden columns are skipped.
            g.CurrentCell = rand.Cells.Cast(Of DataGridViewCell).First(Function(x) x.Visible)
            ' Queued before the click so that the save dialog the export opens receives this path.
            Ui.WhenFileDialog(sFisier)
            buton(f).PerformClick()
            ' Ten message-pump passes let work queued by the export finish before the window
            ' closes.
            For i = 1 To 10
                Application.DoEvents()
            Next
        Finally
            ' Closed in Finally so that a failing export doesn't leave the main window open for
            ' the next test.
            f.Close()
        End Try
        ' When no file was written, the assertion message lists the messages shown, to explain the
        ' failure.
        Assert.True(File.Exists(sFisier), String.Join(vbLf, Ui.Messages))
        ' -layout keeps table columns on one line, and the trailing "-" sends the text to standard
        ' output.
        Return Ruleaza("pdftotext", "-layout """ & sFisier & """ -")
    End Function

    'Optiunea "Tipăreşte datele privind expediţia" din fereastra de configurare
    Private Sub TiparesteInfoExpeditie(b As Boolean)
        ' Runs inside ShowDialog: it sets the option and clicks Button1, and the dialog must close
        ' for ShowDialog to return.
        Ui.WhenShown(Of frmConfigurare)(Sub(c)
                                            c.CheckBox5.Checked = b
                                            c.Button1.PerformClick()
                                        End Sub)
        MyProject.Forms.frmConfigurare.ShowDialog()
    End Sub

    ''' <summary>
    ''' pdfimages -list prints two header lines and then one line per image; for example, four
    ''' non-empty lines give 2 images.
    ''' </summary>
    Private Function Imagini() As Integer
        Return Ruleaza("pdfimages", "-list """ & sFisier & """").Split({vbLf}, StringSplitOptions.RemoveEmptyEntries).Length - 2
    End Function

    <Fact>
    Public Sub ReceiptPdfHoldsTheAmountInFiguresAndWords()
        ' A receipt of 1234.50 LEI; its number, 701, is what Exporta looks for in column 1 of the
        ' receipts grid.
        db.Scalar("INSERT INTO Chitante (Serie, Numar, Data, Cumparator, NrRegCom, CIF_CNP, Sediul, Judetul, Suma, Moneda, EchivalentaLEI, Reprezentand, Status) " &
               "VALUES ('PDFC', 701, '2024-05-10 00:00:00', N'Client Ţest SRL', 'J22/5/2019', 'RO999', N'Str. Florilor 2', N'Cluj', 1234.50, 'LEI', 1, N'contravaloare factura 5', 0)")
        Dim s = Exporta(Function(f) f.DataGridView4, 1, "701", Function(f) f.ToolStripButton16)
        Assert.Contains("CHITANŢĂ DEMO", s)
        Assert.Contains("Furnizor: " & General.sDenumireFirma & " DEMO", s)
        Assert.Contains("Am primit de la: Client Ţest SRL DEMO, CIF/CUI/CNP: RO999, Nr. ORC: J22/5/2019", s)
        ' Figures use a dot for thousands and a comma for decimals; in words, the 50 bani follow
        ' the lei.
        Assert.Contains("Suma de: 1.234,50 adică unamiedouăsutetreizecișipatru LEI si cincizeci bani", s)
        Assert.Contains("Reprezentând contravaloare factura 5", s)
        Assert.Equal(2, Imagini())   'semnatura si stampila, sigla
    End Sub

    'Aviz, invoice si comanda client cu 25 de linii, mai multe decat incap in chenarul produselor: liniile continua pe
    'pagina a doua, unde ajung si ultima linie si totalul
    <Fact>
    Public Sub LongDocumentPdfsContinueTheirLinesOnASecondPage()
        ' Builds the VALUES list for 25 lines in which line n has price and value n, so the lines
        ' add up to 1+2+…+25 = 325, the total stored on each document.
        Dim linii = Function(f As Func(Of Integer, String)) String.Join(", ", Enumerable.Range(1, 25).Select(f))
        ' pdfinfo reports the page count, and pagina2 extracts only page 2 through -f 2 -l 2.
        Dim pagini = Function() Ruleaza("pdfinfo", """" & sFisier & """")
        Dim pagina2 = Function() Ruleaza("pdftotext", "-f 2 -l 2 -layout """ & sFisier & """ -")
        db.Scalar("INSERT INTO Avize (Serie, Numar, Data, Cumparator, DataOraExpeditie, Total, Mentiuni, Status) VALUES ('PDFA', 5351, '2024-05-19 00:00:00', N'Client Aviz SRL', '2024-05-19 09:00:00', 325, N'', 0)")
        ' MAX picks the newest row with this number in case an earlier run left another one.
        Dim id = db.Scalar("SELECT MAX(AvizID) FROM Avize WHERE Numar=5351")
        ' Every tuple uses @p0, which is bound once to the id.
        db.Scalar("INSERT INTO ProduseServiciiAviz (AvizID, Denumire, UM, Cantitate, PretUnitarFaraTVA, Valoare) VALUES " & linii(Function(n) "(@p0, N'Produs " & n & "', 'buc', 1, " & n & ", " & n & ")"), id)
        Exporta(Function(f) f.DataGridView10, 1, "5351", Function(f) f.ToolStripButton21)
        ' The \n after the count stops 2 from matching a longer count such as 21.
        Assert.Matches("Pages:\s+2\n", pagini())
        ' The 25th line, with its line number, unit, quantity 1,000 and price and value 25,00,
        ' must be on page 2.
        Assert.Matches("Produs 25\s+25\s+buc\s+1,000\s+25,00\s+25,00", pagina2())
        ' [\s\S]* spans the line breaks between the total label and the amount.
        Assert.Matches("Total de plată[\s\S]*325,00", pagina2())

        db.Scalar("INSERT INTO Invoices (Status, Number, Date, Currency, BillingName, DateShipped, Subtotal, TaxRate, SalesTax, ShippingAndHandling, Total, Comments) " &
               "VALUES (0, 5352, '2024-05-19 00:00:00', 'EUR', N'Acme Ltd', '2024-05-19 00:00:00', 325, 0, 0, 0, 325, N'')")
        id = db.Scalar("SELECT MAX(InvoiceID) FROM Invoices WHERE Number=5352")
        db.Scalar("INSERT INTO ProduseServiciiInvoice (InvoiceID, Quantity, Description, UnitPrice, Total) VALUES " & linii(Function(n) "(@p0, 1, N'Item " & n & "', " & n & ", " & n & ")"), id)
        ' Invoices keep their number in column 2 of their grid.
        Exporta(Function(f) f.DataGridView11, 2, "5352", Function(f) f.ToolStripButton34)
        Assert.Matches("Pages:\s+2\n", pagini())
        Assert.Matches("Item 25\s+1,000\s+25,00\s+25,00", pagina2())
        Assert.Matches("TOTAL:\s+EUR 325,00", pagina2())

        db.Scalar("INSERT INTO ComenziClient (Status, Numar, Data, TermenDeLivrare_Chk, Cumparator, Total, Mentiuni) VALUES (N'Nelivrată', 5353, '2024-05-19 00:00:00', 0, N'Client Comanda SRL', 325, N'')")
        id = db.Scalar("SELECT MAX(ComandaClientID) FROM ComenziClient WHERE Numar=5353")
        ' Order lines also carry a code, P1 to P25, which is printed after the line number.
        db.Scalar("INSERT INTO ProduseCC (ComandaClientID, Cod, Denumire, UM, Cantitate, PretUnitar, Valoare) VALUES " & linii(Function(n) "(@p0, 'P" & n & "', N'Produs " & n & "', 'buc', 1, " & n & ", " & n & ")"), id)
        Exporta(Function(f) f.DataGridView17, 1, "5353", Function(f) f.ToolStripButton28)
        Assert.Matches("Pages:\s+2\n", pagini())
        Assert.Matches("Produs 25\s+25\s+P25\s+buc\s+1,000\s+25,00\s+25,00", pagina2())
        Assert.Matches("Total\s+325,00", pagina2())
    End Sub

    <Fact>
    Public Sub InvoicePdfWithReceiptHoldsLinesTotalsExpeditionAndTheReceiptPage()
        ' An invoice with a receipt (Chk_Chitanta 1, receipt 703) and full expedition data.
        db.Scalar("INSERT INTO Facturi (Serie, Numar, Data, Chk_DataScadenta, DataScadenta, Cumparator, NrRegCom, CIF_CNP, Sediul, Judetul, Contul, Banca, NumeDelegat, SeriaBI_CI, NumarBI_CI, EliberatDe, " &
               "MijlocDeTranport, NrMijlocDeTransport, DataOraExpeditie, ValoareFaraTVA, ValoareTVA, Total, Mentiuni, Chk_Chitanta, Numar_Chitanta, Serie_Chitanta, Data_Chitanta, Moneda, EchivalentaLEI, " &
               "IntocmitDeNumele, IntocmitDeTipAct, IntocmitDeActSeria, IntocmitDeActNumar, IntocmitDeCNP, Status) VALUES ('PDFF', 702, '2024-05-10 00:00:00', 1, '2024-06-10 00:00:00', N'Client Ţest SRL', " &
               "'J22/5/2019', 'RO999', N'Str. Florilor 2', N'Cluj', 'RO11BBBB', N'Banca Clientului', N'Ion Delegat', 'CJ', '123456', N'SPCLEP Cluj', N'auto', 'CJ-01-ABC', '2024-05-10 12:00:00', " &
               "1000, 190, 1190, N'mentiune de test', 1, 703, 'PDFC', '2024-05-10 00:00:00', 'LEI', 1, N'Maria Emitent', 'CI', 'IS', '654321', '2800101223344', 0)")
        Dim id = db.Scalar("SELECT MAX(FacturaID) FROM Facturi WHERE Serie='PDFF'")
        ' One line: 2 × 500 = 1000 net, 190 VAT at 19% and 1190 in total, matching the invoice
        ' header.
        db.Scalar("INSERT INTO ProduseServiciiFactura (FacturaID, Denumire, UM, Cantitate, PretUnitarFaraTVA, Valoare, CotaTVA, ValoareTVA) VALUES (@p0, N'Birou lemn', 'buc', 2, 500, 1000, '19%', 190)", id)
        Dim s = Exporta(Function(f) f.DataGridView3, 1, "702", Function(f) f.ToolStripButton4)
        Assert.Contains("FACTURĂ DEMO", s)
        Assert.Contains("Cumpărător: Client Ţest SRL DEMO", s)
        ' The columns in order are name, line number, unit, quantity, unit price, value and VAT.
        Assert.Matches("Birou lemn\s+1\s+buc\s+2,000\s+500,00\s+1.000,00\s+190,00", s)
        Assert.Contains("Numele delegatului Ion Delegat", s)   'setarea bTiparesteInfoExpeditie lipsa: datele expeditiei se tiparesc
        Assert.Contains("1.190,00", s)
        'pagina a doua: chitanta facturii
        Assert.Contains("CHITANŢĂ DEMO", s)
        ' The receipt repeats the invoice total, 1190, in figures and in words.
        Assert.Contains("Suma de: 1.190,00 adică unamieunasutanouăzeci LEI", s)
        Assert.Contains("Reprezentând contravaloarea facturii numărul 702/10.05.2024 seria PDFF", s)
        Assert.Equal(5, Imagini())   'sigla, fundal, stampila; stampila si sigla chitantei
    End Sub

    'Factura unui neplatitor de TVA in EUR, tiparita doar in lei, cu chitanta: fiecare linie si suma chitantei in lei
    <Fact>
    Public Sub NonVatInvoicePdfPrintedInLeiHoldsEveryLineAndTheReceiptSum()
        ' A EUR invoice with a rate of 5 lei per EUR and lines of 2 × 100 and 1 × 100 EUR, 300 EUR
        ' in all.
        db.Scalar("INSERT INTO Facturi (Serie, Numar, Data, Chk_DataScadenta, Cumparator, NrRegCom, CIF_CNP, Sediul, Judetul, DataOraExpeditie, ValoareFaraTVA, ValoareTVA, Total, Mentiuni, " &
               "Chk_Chitanta, Numar_Chitanta, Serie_Chitanta, Data_Chitanta, Moneda, EchivalentaLEI, IntocmitDeNumele, Status) VALUES ('PDFN', 710, '2024-05-18 00:00:00', 0, N'Client Neplatitor SRL', " &
               "'J4/4/4', 'RO666', N'Str. D 4', N'Dolj', '2024-05-18 10:00:00', 300, 0, 300, N'', 1, 711, 'PDFC', '2024-05-18 00:00:00', 'EUR', 5, N'Maria Emitent', 0)")
        Dim id = db.Scalar("SELECT MAX(FacturaID) FROM Facturi WHERE Serie='PDFN'")
        db.Scalar("INSERT INTO ProduseServiciiFactura (FacturaID, Denumire, UM, Cantitate, PretUnitarFaraTVA, Valoare, CotaTVA, ValoareTVA) VALUES " &
               "(@p0, N'Masă', 'buc', 2, 100, 200, N'Neplătitor T.V.A.', 0), (@p0, N'Raft', 'buc', 1, 100, 100, N'Neplătitor T.V.A.', 0)", id)
        ' Reads the private settings file and keeps the old value so it can be written back after
        ' the export.
        Dim config As New AppSettings(AppSettings.Config.PrivateFile)
        Dim sDoarInLei = config.GetSetting("bTiparesteDoarInLEI")
        config.SaveSetting("bTiparesteDoarInLEI", "True")
        Dim s As String
        Try
            s = Exporta(Function(f) f.DataGridView3, 1, "710", Function(f) f.ToolStripButton4)
        Finally
            ' Restored in Finally so that the setting gets its earlier value back even if the
            ' export fails.
            config.SaveSetting("bTiparesteDoarInLEI", sDoarInLei)
        End Try
        ' In lei each unit price becomes 100 × 5 = 500, so the first line is 2 × 500 = 1.000,00
        ' and the second is 1 × 500 = 500,00.
        Assert.Matches("Masă\s+1\s+buc\s+2,000\s+500,00\s+1.000,00", s)
        Assert.Matches("Raft\s+2\s+buc\s+1,000\s+500,00\s+500,00", s)
        ' The receipt sum converts the 300 EUR total: 300 × 5 = 1.500,00 lei.
        Assert.Contains("Suma de: 1.500,00 adică ", s)
    End Sub

    <Fact>
    Public Sub ProformaPdfNamesItsOwnNumberAndHoldsItsLines()
        ' Proforma 704 with one 19% line of 4 × 50 = 200 net, 38 VAT and 238 in total.
        db.Scalar("INSERT INTO Proforme (Numar, Data, Chk_DataScadenta, Cumparator, NrRegCom, CIF_CNP, Sediul, Judetul, Contul, Banca, NumeDelegat, SeriaBI_CI, NumarBI_CI, Eliberat, MijlocDeTranport, " &
               "NrMijlocDeTransport, DataOraExpeditie, ValoareFaraTVA, ValoareTVA, Total, Mentiuni, Moneda, EchivalentaLei, IntocmitDeNumele) VALUES (704, '2024-05-11 00:00:00', 0, N'Client Proforma SRL', " &
               "'J1/1/1', 'RO777', N'Str. A 1', N'Alba', 'RO22', N'Banca P', N'Dan', 'AB', '111', N'SPCLEP', N'tren', 'X1', '2024-05-11 10:00:00', 200, 38, 238, N'', 'LEI', 1, N'Maria Emitent')")
        Dim id = db.Scalar("SELECT MAX(ProformaID) FROM Proforme WHERE Numar=704")
        db.Scalar("INSERT INTO ProduseServiciiProforma (ProformaID, Denumire, UM, Cantitate, PretUnitarFaraTVA, Valoare, CotaTVA, ValoareTVA) VALUES (@p0, N'Scaun', 'buc', 4, 50, 200, '19%', 38)", id)
        ' Proformas keep their number in column 0 of their grid.
        Dim s = Exporta(Function(f) f.DataGridView2, 0, "704", Function(f) f.ToolStripButton10)
        Assert.Contains("FACTURĂ PROFORMĂ DEMO", s)
        Assert.Contains("Cumpărător: Client Proforma SRL DEMO", s)
        Assert.Matches("Scaun\s+1\s+buc\s+4,000\s+50,00\s+200,00\s+38,00", s)
        Assert.Contains("238,00", s)
        ' The PDF's Subject metadata, shown by pdfinfo, names the proforma and its number.
        Assert.Contains("Subject:         Factura proforma nr. 704/11.05.2024", Ruleaza("pdfinfo", """" & sFisier & """"))
    End Sub

    <Fact>
    Public Sub DeliveryNotePdfLeavesOutTheExpeditionWhenTheSettingSaysSo()
        ' A delivery note with delegate and transport data, which the export below must leave out.
        db.Scalar("INSERT INTO Avize (Serie, Numar, Data, Cumparator, NrRegCom, CIF_CNP, Sediul, Judetul, Contul, Banca, NumeDelegat, SeriaBI_CI, NumarBI_CI, EliberatDe, MijlocDeTranport, NrMijlocDeTransport, " &
               "DataOraExpeditie, Total, Mentiuni, IntocmitDeNumele, Status) VALUES ('PDFA', 705, '2024-05-12 00:00:00', N'Client Aviz SRL', 'J2/2/2', 'RO555', N'Str. B 2', N'Bihor', 'RO33', N'Banca A', " &
               "N'Vlad', 'BH', '222', N'SPCLEP BH', N'auto', 'BH-02-XYZ', '2024-05-12 09:00:00', 300, N'', N'Maria Emitent', 0)")
        Dim id = db.Scalar("SELECT MAX(AvizID) FROM Avize WHERE Serie='PDFA'")
        db.Scalar("INSERT INTO ProduseServiciiAviz (AvizID, Denumire, UM, Cantitate, PretUnitarFaraTVA, Valoare) VALUES (@p0, N'Masă', 'buc', 3, 100, 300)", id)
        Dim s As String
        Try
            ' umple turns the expedition option off after login and before the export reads it.
            s = Exporta(Function(f) f.DataGridView10, 1, "705", Function(f) f.ToolStripButton21, Sub(f) TiparesteInfoExpeditie(False))
        Finally
            ' Set back to True rather than to its earlier value; the invoice test expects the
            ' delegate's name to be printed.
            TiparesteInfoExpeditie(True)
        End Try
        Assert.Contains("A MĂRFII DEMO", s)
        Assert.Contains("Cumpărător: Client Aviz SRL DEMO", s)
        Assert.Matches("Masă\s+1\s+buc\s+3,000\s+100,00\s+300,00", s)
        ' The delegate's name from the insert must not appear anywhere in the text.
        Assert.DoesNotContain("Vlad", s)
        Assert.Equal(3, Imagini())   'sigla, fundal, stampila
    End Sub

    <Fact>
    Public Sub DeliveryNotePdfWithTwoLinesHoldsBoth()
        db.Scalar("INSERT INTO Avize (Serie, Numar, Data, Cumparator, DataOraExpeditie, Total, Mentiuni, Status) VALUES ('PDFA', 709, '2024-05-17 00:00:00', N'Client Aviz SRL', '2024-05-17 09:00:00', 500, N'', 0)")
        Dim id = db.Scalar("SELECT MAX(AvizID) FROM Avize WHERE Numar=709")
        ' Two lines, 3 × 100 and 2 × 100, add up to the stored total of 500.
        db.Scalar("INSERT INTO ProduseServiciiAviz (AvizID, Denumire, UM, Cantitate, PretUnitarFaraTVA, Valoare) VALUES (@p0, N'Masă', 'buc', 3, 100, 300), (@p0, N'Raft', 'buc', 2, 100, 200)", id)
        Dim s = Exporta(Function(f) f.DataGridView10, 1, "709", Function(f) f.ToolStripButton21)
        Assert.Matches("Masă\s+1\s+buc\s+3,000\s+100,00\s+300,00", s)
        Assert.Matches("Raft\s+2\s+buc\s+2,000\s+100,00\s+200,00", s)
    End Sub

    <Fact>
    Public Sub CustomerOrderPdfHoldsItsLinesTotalAndNotes()
        ' An order with a delivery term and a note; its status is Nelivrată.
        db.Scalar("INSERT INTO ComenziClient (Status, Numar, Data, TermenDeLivrare_Chk, TermenDeLivrare, Cumparator, NrRegCom, CIF_CNP, Sediul, Judetul, Contul, Banca, Total, Mentiuni) " &
               "VALUES (N'Nelivrată', 706, '2024-05-13 00:00:00', 1, '2024-05-20 00:00:00', N'Client Comanda SRL', 'J3/3/3', 'RO444', N'Str. C 3', N'Constanţa', 'RO44', N'Banca C', 450, N'urgent')")
        Dim id = db.Scalar("SELECT MAX(ComandaClientID) FROM ComenziClient WHERE Numar=706")
        db.Scalar("INSERT INTO ProduseCC (ComandaClientID, Cod, Denumire, UM, Cantitate, PretUnitar, Valoare) VALUES (@p0, 'P1', N'Dulap', 'buc', 1, 450, 450)", id)
        Dim s = Exporta(Function(f) f.DataGridView17, 1, "706", Function(f) f.ToolStripButton28)
        Assert.Contains("COMANDĂ DEMO CLIENT", s)
        Assert.Contains("Cumpărător: Client Comanda SRL DEMO", s)
        ' Order lines print name, line number, code, unit, quantity, unit price and value.
        Assert.Matches("Dulap\s+1\s+P1\s+buc\s+1,000\s+450,00\s+450,00", s)
        Assert.Matches("Total\s+450,00", s)
        Assert.Contains("urgent", s)
    End Sub

    <Fact>
    Public Sub EnglishInvoicePdfHoldsBothPartiesLinesAndTotals()
        ' Separate billing and shipping parties; the totals are 100 subtotal + 19 tax + 5 shipping
        ' = 124.
        db.Scalar("INSERT INTO Invoices (Status, Number, Date, Currency, BillingName, BillingVAT, BillingAddress, BillingCity, BillingState, BillingZip, BillingPhone, ShippingName, ShippingVAT, " &
               "ShippingAddress, ShippingCity, ShippingState, ShippingZip, ShippingPhone, SoldBy, OrderNo, DateShipped, FOB, ShippedVia, Terms, Subtotal, TaxRate, SalesTax, ShippingAndHandling, Total, Comments) " &
               "VALUES (0, 707, '2024-05-14 00:00:00', 'EUR', N'Acme Ltd', 'GB123', N'1 High St', N'London', N'LDN', 'N1', '+44 1', N'Acme Depot', 'GB124', N'2 Low St', N'Leeds', N'YK', 'L1', " &
               "'+44 2', N'Maria', 'PO-9', '2024-05-15 00:00:00', 'Cluj', N'DHL', N'30 days', 100, 19, 19, 5, 124, N'thanks')")
        Dim id = db.Scalar("SELECT MAX(InvoiceID) FROM Invoices WHERE Number=707")
        db.Scalar("INSERT INTO ProduseServiciiInvoice (InvoiceID, Quantity, Description, UnitPrice, Total) VALUES (@p0, 2, N'Widget', 50, 100)", id)
        Dim s = Exporta(Function(f) f.DataGridView11, 2, "707", Function(f) f.ToolStripButton34)
        Assert.Contains("INVOICE DEMO", s)
        Assert.Contains("Name: Acme Ltd DEMO", s)
        Assert.Contains("Acme Depot DEMO", s)
        ' Both phone numbers share one text line, with the billing phone first.
        Assert.Matches("Phone: \+44 1\s+Phone: \+44 2", s)
        Assert.Matches("Widget\s+2,000\s+50,00\s+100,00", s)
        Assert.Matches("TOTAL:\s+EUR 124,00", s)
        Assert.Equal(3, Imagini())   'sigla, fundal, stampila
    End Sub

    <Fact>
    Public Sub CashCountPdfHoldsEachDenominationAndTheTotal()
        ' Counts per denomination: 1 × 500 + 2 × 100 + 3 × 10 + 4 × 1 + 1 × 0.50 = 734.50, the
        ' stored total.
        db.Scalar("INSERT INTO Monetare (Status, Serie, Numar, Data, Magazin, Casa, Buc500LEI, Total500LEI, Buc200LEI, Total200LEI, Buc100LEI, Total100LEI, Buc50LEI, Total50LEI, Buc10LEI, Total10LEI, " &
               "Buc5LEI, Total5LEI, Buc1LEU, Total1LEU, Buc50Bani, Total50Bani, Buc10Bani, Total10Bani, Buc5Bani, Total5Bani, Buc1Ban, Total1Ban, Total) " &
               "VALUES (0, 'PDFM', 708, '2024-05-16 00:00:00', N'Magazin 1', N'Casa 1', 1, 500, 0, 0, 2, 200, 0, 0, 3, 30, 0, 0, 4, 4, 1, 0.5, 0, 0, 0, 0, 0, 0, 734.5)")
        ' Cash counts are listed in DataGridView1, with the number in column 1.
        Dim s = Exporta(Function(f) f.DataGridView1, 1, "708", Function(f) f.ToolStripButton40)
        Assert.Contains("MONETAR DEMO", s)
        Assert.Matches("Magazin: Magazin 1\s+Casa: Casa 1", s)
        Assert.Matches("2\s+buc. X 100 LEI\s+200", s)
        ' Fractional amounts print with a decimal comma, so 0.50 becomes 0,50.
        Assert.Matches("1\s+buc. X 50 bani\s+0,50", s)
        Assert.Contains("TOTAL: 734,50 LEI", s)
        Assert.Equal(2, Imagini())   'stampila, sigla
    End Sub

    'O proforma si o factura cu chitanta, cu cate 36 de linii: liniile care nu mai incap in chenar continua pe pagina a doua,
    'unde stau si ultima linie si totalurile; chitanta facturii vine dupa ele
    <Fact>
    Public Sub LongProformaAndInvoicePdfContinueTheirLinesOnTheNextPage()
        Dim linii = Function(sUltima As String) String.Join(", ", Enumerable.Range(1, 36).Select(Function(n) "(@p0, N'Articol " & n & "', 'buc', 1, 10, 10, " & If(n < 36, "'19%', 1.9)", sUltima)))
        db.Scalar("INSERT INTO Proforme (Numar, Data, Chk_DataScadenta, Cumparator, DataOraExpeditie, ValoareFaraTVA, ValoareTVA, Total, Mentiuni, Moneda, EchivalentaLei, IntocmitDeNumele) " &
               "VALUES (712, '2024-05-19 00:00:00', 0, N'Client Proforma SRL', '2024-05-19 10:00:00', 360, 68.4, 428.4, N'', 'LEI', 1, N'Maria Emitent')")
        ' The nested Scalar supplies the new proforma id as @p0.
        db.Scalar("INSERT INTO ProduseServiciiProforma (ProformaID, Denumire, UM, Cantitate, PretUnitarFaraTVA, Valoare, CotaTVA, ValoareTVA) VALUES " & linii("'19%', 1.9)"),
                  db.Scalar("SELECT MAX(ProformaID) FROM Proforme WHERE Numar=712"))
        db.Scalar("INSERT INTO Facturi (Serie, Numar, Data, Chk_DataScadenta, Cumparator, DataOraExpeditie, ValoareFaraTVA, ValoareTVA, Total, Mentiuni, Chk_Chitanta, Numar_Chitanta, Serie_Chitanta, " &
               "Data_Chitanta, Moneda, EchivalentaLEI, IntocmitDeNumele, Status) VALUES ('PDFL', 713, '2024-05-19 00:00:00', 0, N'Client Ţest SRL', '2024-05-19 10:00:00', 360, 67.4, 427.4, N'', " &
               "1, 714, 'PDFC', '2024-05-19 00:00:00', 'LEI', 1, N'Maria Emitent', 0)")
        db.Scalar("INSERT INTO ProduseServiciiFactura (FacturaID, Denumire, UM, Cantitate, PretUnitarFaraTVA, Valoare, CotaTVA, ValoareTVA) VALUES " & linii("'9%', 0.9)"),
                  db.Scalar("SELECT MAX(FacturaID) FROM Facturi WHERE Serie='PDFL'"))
        'proforma cu o singura cota: 19 linii in chenarul primei pagini, restul pe a doua
        Exporta(Function(f) f.DataGridView2, 0, "712", Function(f) f.ToolStripButton10)
        Assert.Matches("Pages:\s+2\n", Ruleaza("pdfinfo", """" & sFisier & """"))
        Dim s = Ruleaza("pdftotext", "-layout -f 2 -l 2 """ & sFisier & """ -")
        Assert.Matches("Articol 20\s+20\s+buc", s)
        Assert.Matches("Articol 36\s+36\s+buc\s+1,000\s+10,00\s+10,00\s+1,90", s)
        ' The net and VAT totals, 360,00 and 68,40, sit on page 2 together with the last line.
        Assert.Matches("360,00\s+68,40", s)
        Assert.Contains("428,40", s)
        'factura cu mai multe cote: pagina a doua a facturii, apoi chitanta pe a treia
        Exporta(Function(f) f.DataGridView3, 1, "713", Function(f) f.ToolStripButton4)
        ' Three pages: two for the invoice lines and a third for its receipt.
        Assert.Matches("Pages:\s+3\n", Ruleaza("pdfinfo", """" & sFisier & """"))
        s = Ruleaza("pdftotext", "-layout -f 2 -l 2 """ & sFisier & """ -")
        ' The last line shows its own rate, 9%, and its VAT of 0,90, unlike the 19% lines.
        Assert.Matches("Articol 36\s+36\s+buc\s+1,000\s+10,00\s+9%\s+10,00\s+0,90", s)
        Assert.Matches("360,00\s+67,40", s)
        Assert.Contains("427,40", s)
        ' Page 3 holds the receipt for the invoice total of 427,40.
        Assert.Contains("Suma de: 427,40", Ruleaza("pdftotext", "-layout -f 3 -l 3 """ & sFisier & """ -"))
    End Sub
End Class
