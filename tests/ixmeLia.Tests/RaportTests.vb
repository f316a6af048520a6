Imports System.Reflection
Imports ixmeLia.My

'Rapoartele din meniul Rapoarte al ferestrei principale: perioada si filtrele alese in bara raportului, apoi ce arata
'grila (numerele documentelor) si totalurile din bara de stare. Documentele intra prin inserarile programului, in martie 2023.
<Collection("Database")>
Public Class RaportTests
    Implements IDisposable

    ''' <summary>
    ''' Shared fixture from the "Database" collection. Every insert below goes through it, and so
    ''' does each login.
    ''' </summary>
    Private ReadOnly db As DatabaseFixture
    ''' <summary>
    ''' Shared, so the March documents are inserted once per test process. xUnit builds a new
    ''' RaportTests for each test, so an instance field would add duplicate rows on every test.
    ''' </summary>
    Private Shared bDocumente As Boolean
    'setarile pe care fereastra de autentificare le salveaza; se refac dupa fiecare test
    Private ReadOnly setari As New SetariAutentificare

    Public Sub New(fixture As DatabaseFixture)
        db = fixture
        ' The flag is set only after AdaugaDocumente returns. If an insert throws, the next test's
        ' constructor tries the whole set again.
        If Not bDocumente Then AdaugaDocumente() : bDocumente = True
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' Runs after every test, including failed ones, because xUnit disposes each test-class
        ' instance.
        setari.Refa()
    End Sub

    'Facturi (una in EUR, una anulata, una in aprilie), proforme, chitante, avize, comenzi client si invoices in doua monede
    Private Sub AdaugaDocumente()
        ' Adds an active firm only when the table has none, so an existing active firm is left as
        ' it is.
        If CInt(db.Scalar("SELECT COUNT(*) FROM Firme WHERE Activ=1")) = 0 Then
            db.Scalar("INSERT INTO Firme (Activ, Denumire, PlatitorDeTVA, CodActivare) VALUES (1, N'Firma Rapoarte SRL', 1, '-')")
        End If
        ' Parola is stored as the output of RC4.Encrypt, not as plain text. The login done through
        ' db.Autentificare("Rapoarte") depends on this user row.
        db.Scalar("INSERT INTO Utilizatori (Utilizator, Parola, TipUtilizator, SchimbaParola) VALUES ('Rapoarte', @p0, N'Administrator', 0)", RC4.Encrypt("parola1", "RC4_KEY_PLACEHOLDER"))

        ' One adapter is captured by the factura lambda, so all four invoices go through the same
        ' instance.
        Dim facturi As New dsFacturiTableAdapters.FacturiTableAdapter()
        ' Builds each invoice from its net value: TVA is always 19% of v, the total is 1.19·v, and
        ' the due date is 30 days after d. For example, v = 200 gives 38 TVA and 238 total.
        ' nStatus 1 is the cancelled invoice that only the cancelled-invoice reports show.
        Dim factura = Sub(n As Integer, d As Date, sCumparator As String, sJudet As String, v As Decimal, sMoneda As String, curs As Decimal, nStatus As Integer)
                          facturi.Insert("RP", n, d, False, d.AddDays(30), sCumparator, "J12/" & n & "/2020", "RO" & n, "Str. Mare " & n, sJudet, "", "", "", "", "", "", "", "", Nothing,
                                         v, v * 0.19D, v * 1.19D, "", False, Nothing, "", Nothing, sMoneda, curs, "", "", "", "", "", nStatus, "admin", Now)
                      End Sub
        factura(1, #3/2/2023 9:15:00 AM#, "Alfa SRL", "Cluj", 100, "LEI", 1, 0)
        ' GetLastAddedID reads the last invoice id, so each product line must be inserted right
        ' after its own invoice and before the next factura call.
        Import.InsertProduseServiciiFactura(General.GetLastAddedID("Facturi"), "Consultanţă", "ore", 2, 50, 100, "19%", 19)
        ' 200 EUR at rate 4.9. Reports totalled in LEI count it as 980 net and 186,20 TVA, while
        ' the EUR report shows the raw 200 / 38 / 238.
        factura(2, #3/31/2023 2:30:00 PM#, "Beta SA", "Iaşi", 200, "EUR", 4.9D, 0)
        Import.InsertProduseServiciiFactura(General.GetLastAddedID("Facturi"), "Consultanţă", "ore", 4, 50, 200, "19%", 38)
        ' Status 1 inside the period: it is left out of issued-invoice totals and is the only row
        ' in the cancelled-invoice reports, with 50 / 9,50 / 59,50.
        factura(3, #3/20/2023#, "Alfa SRL", "Cluj", 50, "LEI", 1, 1)
        ' Dated after the period end, so no March report may show invoice 4.
        factura(4, #4/3/2023#, "Alfa SRL", "Cluj", 10, "LEI", 1, 0)

        Dim proforme As New dsProformeTableAdapters.ProformeTableAdapter()
        ' Proforma totals are given directly, not derived. Proforma 1 adds 300 / 57 / 357 LEI.
        proforme.Insert(1, #3/5/2023#, False, Nothing, "Alfa SRL", "", "", "", "Cluj", "", "", "", "", "", "", "", "", Nothing, 300, 57, 357, "", "LEI", 1, "", "", "", "", "", "admin", Now)
        ' 100 EUR at 4.9 adds 490 net and 93,10 TVA in LEI. With proforma 1 this gives the 790 /
        ' 150,10 / 940,10 expected from the proforma report.
        proforme.Insert(2, #3/10/2023#, False, Nothing, "Beta SA", "", "", "", "Iaşi", "", "", "", "", "", "", "", "", Nothing, 100, 19, 119, "", "EUR", 4.9D, "", "", "", "", "", "admin", Now)

        ' Dates are passed as dd.MM.yyyy text here, unlike the Date values given to the table
        ' adapters.
        Import.InsertChitanta("CH", 1, "02.03.2023", "Alfa SRL", "", "", "", "Cluj", 119, "LEI", 1, "factura 1", 0)
        ' Has a time late on the last day of the period, so receipt reports must include it. 238
        ' EUR at 4.9 is 1.166,20 LEI; with receipt 1's 119 LEI this makes the 1.285,20 LEI total.
        Import.InsertChitanta("CH", 2, "31.03.2023 16:00", "Beta SA", "", "", "", "Iaşi", 238, "EUR", 4.9, "factura 2", 0)
        ' Status 1 makes this the only cancelled receipt, with total 59,50 LEI.
        Import.InsertChitanta("CH", 3, "20.03.2023", "Alfa SRL", "", "", "", "Cluj", 59.5, "LEI", 1, "factura 3", 1)

        Dim avize As New dsAvizeTableAdapters.AvizeTableAdapter()
        ' Aviz 1 is the only issued aviz, totalling 500 LEI.
        avize.Insert("AV", 1, #3/3/2023#, "Alfa SRL", "", "", "", "Cluj", "", "", "", "", "", "", "", "", Nothing, 500, "", "", "", "", "", "", 0, "admin", Now)
        ' Aviz 2 has status 1, so it appears only in the cancelled-aviz reports, with 70 LEI.
        avize.Insert("AV", 2, #3/25/2023#, "Beta SA", "", "", "", "Iaşi", "", "", "", "", "", "", "", "", Nothing, 70, "", "", "", "", "", "", 1, "admin", Now)

        ' The first argument is the status text that the status report's combo box offers.
        ' "Comandă nouă" with 1000 LEI is the only match for that filter.
        Import.InsertComenziClient("Comandă nouă", 1, "06.03.2023", True, "20.03.2023", "Alfa SRL", "", "", "", "Cluj", "", "", 1000, "")
        Import.InsertComenziClient("Comandă procesată", 2, "16.03.2023", False, "", "Beta SA", "", "", "", "Iaşi", "", "", 400, "")
        ' Although named cancelled, order 3 still appears in the issued-orders report: 1000 + 400
        ' + 250 = 1.650 LEI.
        Import.InsertComenziClient("Comandă anulată", 3, "21.03.2023", False, "", "Alfa SRL", "", "", "", "Cluj", "", "", 250, "")

        ' Sales tax is subtotal·cota/100, and the total adds the transport. For invoice 1 that is
        ' 1000·19/100 = 190 tax and 1000 + 190 + 10 = 1200 total.
        Dim invoice = Sub(n As Integer, d As Date, sMoneda As String, sClient As String, subtotal As Decimal, cota As Decimal, transport As Decimal, nStatus As Integer)
                          Invoices.InsertInvoice(n, d, sMoneda, sClient, "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", d, "", "", "",
                                                 subtotal, cota, subtotal * cota / 100, transport, subtotal * (1 + cota / 100) + transport, "", nStatus)
                      End Sub
        ' In the EUR report, invoices 1 and 3 give subtotal 1100, tax 190 + 19 = 209, shipping 10
        ' and total 1200 + 119 = 1319.
        invoice(1, #3/7/2023#, "EUR", "Gamma Ltd", 1000, 19, 10, 0)
        ' Zero tax and zero shipping, so the USD filter totals equal the 500 subtotal.
        invoice(2, #3/12/2023#, "USD", "Gamma Ltd", 500, 0, 0, 0)
        ' Status 1, yet the expected EUR report lists it ("1,3"), so the invoices reports do not
        ' filter on status.
        invoice(3, #3/22/2023#, "EUR", "Delta GmbH", 100, 19, 0, 1)

        '61 de chitante in mai, pentru previzualizarea pe mai multe pagini
        For n = 1 To 61
            ' Plain SQL with series RPG and a May date, so none of these rows enter the March
            ' reports. The 61 rows feed the page-count tests of the receipt preview.
            db.Scalar("INSERT INTO Chitante (Serie, Numar, Data, Cumparator, NrRegCom, CIF_CNP, Sediul, Judetul, Suma, Moneda, EchivalentaLEI, Reprezentand, Status) " &
                      "VALUES ('RPG', @p0, '2023-05-10 00:00:00', N'Alfa SRL', '', '', '', N'Cluj', 10, 'LEI', 1, N'avans', 0)", n)
        Next
    End Sub

    'Autentificare ca utilizatorul Rapoarte; intoarce fereastra principala
    Private Function Autentificare() As frmMain
        ' Runs before every login, so each helper starts with a freshly reset Ui, including the
        ' messages checked later.
        Ui.Reset()
        Return db.Autentificare("Rapoarte")
    End Function

    'Raportul deschis din meniul Rapoarte, perioada si filtrele (textele listelor, in ordinea lor) alese in bara lui;
    'intoarce numerele documentelor din grila, textul barei de stare si titlul
    Private Function Raport(sMeniu As String, sForm As String, deLa As Date, panaLa As Date, alegeri() As String) As String()
        ' Only the report form is driven here. The callback registered through Cand fills rezultat
        ' while the form is open, before PerformClick returns.
        Dim main = Autentificare()
        ' Stays Nothing if the form named by sForm never shows. The caller's r(0) then fails
        ' instead of checking stale values.
        Dim rezultat() As String = Nothing
        Dim act As Action(Of Form) =
            Sub(f)
                ' The bar and grid are read through reflection because the form type is only known
                ' at run time.
                Dim bara As ToolStrip = Membru(f, "ToolStrip1")
                ' Pickers are taken in the order of the bar's items: the first is the period
                ' start, the second the period end.
                Dim pickers = bara.Items.OfType(Of ToolStripControlHost).Select(Function(h) h.Control).OfType(Of DateTimePicker).ToArray()
                pickers(0).Value = deLa
                pickers(1).Value = panaLa
                ' Combo boxes are also used in bar order, so alegeri(i) goes to the i-th list.
                ' Supplying more choices than lists throws IndexOutOfRangeException.
                Dim liste = bara.Items.OfType(Of ToolStripComboBox).ToArray()
                For i = 0 To alegeri.Length - 1
                    liste(i).SelectedItem = alegeri(i)
                Next
                Dim grila As DataGridView = Membru(f, "DataGridView1")
                ' The number column is found by its name prefix; First throws if no column name
                ' starts with "Num".
                Dim col = grila.Columns.Cast(Of DataGridViewColumn).First(Function(c) c.Name.StartsWith("Num"))
                ' Three values: the grid numbers joined by commas with no spaces (for example
                ' "1,2"), every status-bar item's text joined by single spaces, and the form title
                ' that carries the period.
                rezultat = {String.Join(",", grila.Rows.Cast(Of DataGridViewRow).Select(Function(r) CStr(r.Cells(col.Index).Value))),
                            String.Join(" ", CType(Membru(f, "StatusStrip1"), StatusStrip).Items.Cast(Of ToolStripItem).Select(Function(s) s.Text)),
                            f.Text}
                ' Closing here ends the report, so control returns from the menu click below.
                f.Close()
            End Sub
        ' Cand is generic in the form type, which exists only as a name here. The type is looked
        ' up in the application's assembly under "ixmeLia." + sForm; a wrong name makes GetType
        ' return Nothing, and MakeGenericMethod then throws.
        GetType(RaportTests).GetMethod("Cand", BindingFlags.NonPublic Or BindingFlags.Static).MakeGenericMethod(GetType(frmMain).Assembly.GetType("ixmeLia." & sForm)).Invoke(Nothing, {act})
        ' The menu item is found by property name on frmMain, so sMeniu must match a property of
        ' that form.
        CType(Membru(main, sMeniu), ToolStripMenuItem).PerformClick()
        main.Close()
        ' Any message the Ui collected while the report was open fails the test, even when the
        ' grid and totals match.
        Assert.Empty(Ui.Messages)
        Return rezultat
    End Function

    'Raportul de facturi emise din martie, cu actiunea data (butoanele lui) cat e deschis
    Private Sub FacturiEmise(act As Action(Of frmRaportFacturiEmise))
        ' Like Raport, but typed to the issued-invoice report with a fixed March period, so
        ' callers can reach its buttons directly.
        Dim main = Autentificare()
        Ui.WhenShown(Of frmRaportFacturiEmise)(Sub(f)
                                                   Dim pickers = f.ToolStrip1.Items.OfType(Of ToolStripControlHost).Select(Function(h) h.Control).OfType(Of DateTimePicker).ToArray()
                                                   pickers(0).Value = #3/1/2023#
                                                   pickers(1).Value = #3/31/2023#
                                                   ' The caller's action runs after the period is set,
                                                   ' so exports and previews cover the March data.
                                                   act(f)
                                                   f.Close()
                                               End Sub)
        main.FacturiEmiseToolStripMenuItem.PerformClick()
        main.Close()
    End Sub

    'Exportul grilei: extensia aleasa in dialog decide formatul fisierului
    <Fact>
    Public Sub ReportIsExportedInTheFormatOfTheFileChosen()
        ' A unique base name in the temp folder; each format appends its own extension to it.
        Dim sFisier As String = IO.Path.Combine(IO.Path.GetTempPath(), "ixmeLia-raport-" & Guid.NewGuid().ToString("N"))
        FacturiEmise(Sub(f)
                         ' Each loop queues the next file-dialog answer before the export click,
                         ' so three files come from the same open report.
                         For Each ext In {".html", ".txt", ".xml"}
                             Ui.WhenFileDialog(sFisier & ext)
                             f.ToolStripButton1.PerformClick()
                         Next
                     End Sub)
        Assert.Empty(Ui.Messages)
        ' All three files are read before any is deleted, and the asserts run after the delete, so
        ' a failing assert leaves no files behind.
        Dim html = IO.File.ReadAllText(sFisier & ".html"), txt = IO.File.ReadAllText(sFisier & ".txt"), xml = IO.File.ReadAllText(sFisier & ".xml")
        For Each ext In {".html", ".txt", ".xml"}
            IO.File.Delete(sFisier & ext)
        Next
        ' The HTML title repeats the report name and the period in dd.MM.yyyy form.
        Assert.Contains("<title>Raport facturi emise (01.03.2023 - 31.03.2023)</title>", html)
        Assert.Contains("<td>Beta SA</td>", html)
        Assert.Contains("Cumpărător:Beta SA", txt)
        ' The .xml output is checked as an Excel XML spreadsheet cell, not as plain XML text.
        Assert.Contains("<Data ss:Type=""String"">Beta SA</Data>", xml)
    End Sub

    'Tiparirea din previzualizarea raportului ajunge la imprimanta (imprimanta PDF a CUPS scrie in ~/PDF)
    <Fact>
    Public Sub ReportIsPrintedFromItsPreview()
        ' The folder where the PDF printer writes, as the comment above says.
        Dim dosar As String = IO.Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.UserProfile), "PDF")
        ' Files already present are remembered, so only PDFs created by this test are read.
        Dim inainte = If(IO.Directory.Exists(dosar), IO.Directory.GetFiles(dosar, "*.pdf"), {})
        FacturiEmise(Sub(f)
                         Ui.WhenShown(Of frmRaportFacturiEmiseTip)(Sub(t)
                                                                       'dialogul de tiparire se inchide cu butonul lui OK
                                                                       Dim ok As New Timer() With {.Interval = 50}
                                                                       AddHandler ok.Tick, Sub()
                                                                                               ' The dialog is found among the open forms by the
                                                                                               ' full type name of its hosting form, and only once
                                                                                               ' it is visible. Until then the tick returns and
                                                                                               ' tries again 50 ms later.
                                                                                               Dim d = Application.OpenForms.Cast(Of Form).FirstOrDefault(Function(x) x.Visible AndAlso x.GetType().FullName = "System.Windows.Forms.CommonDialog+DialogForm")
                                                                                               If d Is Nothing Then Return
                                                                                               ' The timer stops before the click, so a later tick
                                                                                               ' cannot press OK on another dialog.
                                                                                               ok.Stop()
                                                                                               ' Butoane searches nested containers too, so OK is
                                                                                               ' found wherever it sits in the dialog.
                                                                                               Butoane(d).First(Function(b) b.Text = "OK").PerformClick()
                                                                                           End Sub
                                                                       ok.Start()
                                                                       t.ToolStripButton1.PerformClick()
                                                                       t.Close()
                                                                   End Sub)
                         ' Opens the preview. The handler registered above runs there and prints.
                         f.ToolStripButton3.PerformClick()
                     End Sub)
        Assert.Empty(Ui.Messages)
        Dim sText As String = Nothing
        ' The PDF is written after the dialog closes. The test polls up to 120 times with 500 ms
        ' pauses, about a minute, before giving up.
        For i = 1 To 120
            For Each pdf In IO.Directory.GetFiles(dosar, "*.pdf").Except(inainte)
                ' pdftotext with "-" writes the text to standard output, which is read here as
                ' UTF-8 so the Romanian letters and number formats survive.
                Using p = Process.Start(New ProcessStartInfo("pdftotext", """" & pdf & """ -") With {.UseShellExecute = False, .RedirectStandardOutput = True, .StandardOutputEncoding = Text.Encoding.UTF8})
                    Dim s = p.StandardOutput.ReadToEnd()
                    p.WaitForExit()
                    ' Only a PDF containing this report's title counts, so other new PDFs in the
                    ' folder are ignored.
                    If s.Contains("Raport facturi emise (01.03.2023 - 31.03.2023)") Then sText = s
                End Using
            Next
            If sText IsNot Nothing Then Exit For
            Threading.Thread.Sleep(500)
        Next
        Assert.NotNull(sText)
        ' 1.080,00 LEI is the March net total: 100 LEI from invoice 1 plus 200 EUR × 4.9 from
        ' invoice 2.
        Assert.Contains("1.080,00 LEI", sText)
    End Sub

    'Previzualizarea raportului de chitante emise din luna data, cu actiunea data cat e deschisa; intoarce ce intoarce actiunea
    'sau, daca arunca, mesajul exceptiei
    Private Function PrevizualizareChitante(luna As Date, act As Func(Of frmRaportChitanteEmiseTip, String)) As String
        ' Works like FacturiEmise, but for receipts, with a whole-month period and a nested
        ' handler for the preview form.
        Dim main = Autentificare()
        Dim rezultat As String = Nothing
        Ui.WhenShown(Of frmRaportChitanteEmise)(
            Sub(f)
                Dim pickers = f.ToolStrip1.Items.OfType(Of ToolStripControlHost).Select(Function(h) h.Control).OfType(Of DateTimePicker).ToArray()
                pickers(0).Value = luna
                ' The period end is the month's last day: the first of May gives the 31st of May,
                ' and the first of June gives the 30th.
                pickers(1).Value = luna.AddMonths(1).AddDays(-1)
                ' Registered before the preview button is clicked, so it is waiting when the
                ' preview opens.
                Ui.WhenShown(Of frmRaportChitanteEmiseTip)(
                    Sub(t)
                        Try
                            rezultat = act(t)
                        Catch ex As Exception
                            ' The exception text becomes the result, so the caller's Assert.Equal
                            ' reports it instead of the exception escaping the form callback.
                            rezultat = ex.Message
                        End Try
                        ' Closed in both cases, so the preview never stays open after a failure.
                        t.Close()
                    End Sub)
                f.ToolStripButton3.PerformClick()
                f.Close()
            End Sub)
        main.ChitanteEmiseToolStripMenuItem.PerformClick()
        main.Close()
        Assert.Empty(Ui.Messages)
        Return rezultat
    End Function

    'Paginile desenate de o trecere prin document (ca a previzualizarii)
    Private Shared Function Pagini(t As frmRaportChitanteEmiseTip) As Integer
        ' A PreviewPrintController renders pages in memory instead of sending them to a printer.
        ' Its page list after Print() is the number of pages the PrintPage passes drew.
        Dim previzualizare As New Drawing.Printing.PreviewPrintController()
        t.PrintDocument1.PrintController = previzualizare
        t.PrintDocument1.Print()
        ' Counts only this pass. Each call installs a new controller, so repeated calls do not add
        ' up.
        Return previzualizare.GetPreviewPageInfo().Length
    End Function

    'O pagina are 31 de randuri si totalul ia locul de dupa ultimul rand: cele 61 de chitante din mai incap in 2 pagini, iar
    'iunie, fara chitante, are o pagina cu totalul; bara de stare numara paginile desenate, iar butonul ultimei pagini duce
    'la ultima pagina desenata
    <Theory>
    <InlineData(5, "2 pagini; Număr de pagini: 2; Pagina curentă: 2")>
    <InlineData(6, "1 pagini; Număr de pagini: 1; Pagina curentă: 1")>
    Public Sub ReceiptsPreviewCountsThePagesItDraws(nLuna As Integer, sAsteptat As String)
        ' Month 5 holds the 61 RPG receipts: 31 rows on page 1, then 30 rows plus the total on
        ' page 2. Month 6 has no receipts but still draws one page for the total.
        Assert.Equal(sAsteptat, PrevizualizareChitante(New Date(2023, nLuna, 1),
                                                       Function(t)
                                                           Dim n = Pagini(t)
                                                           ' Pressed after the pages are drawn, so the current
                                                           ' page must become the last drawn page, 2 or 1.
                                                           t.ToolStripButton5.PerformClick()
                                                           Return n & " pagini; " & t.ToolStripStatusLabel2.Text & "; " & t.ToolStripStatusLabel1.Text
                                                       End Function))
    End Sub

    'Butonul ultimei pagini apasat inainte ca previzualizarea sa-si deseneze paginile (0 pagini numarate) ramane pe prima
    'pagina, fara StartPage -1
    <Fact>
    Public Sub ReceiptsPreviewsLastPageButtonBeforeThePagesAreDrawnStaysOnTheFirstPage()
        Assert.Equal("Pagina curentă: 1", PrevizualizareChitante(#5/1/2023#,
                                                                 Function(t)
                                                                     ' Pressed with no drawing pass done, so the page
                                                                     ' count is still 0; the label must still read page
                                                                     ' 1.
                                                                     t.ToolStripButton5.PerformClick()
                                                                     Return t.ToolStripStatusLabel1.Text
                                                                 End Function))
    End Sub

    'O tiparire oprita dupa prima pagina (Cancel, ca din dialogul de stare al tiparirii) nu lasa trecerea urmatoare sa
    'inceapa de la a doua pagina
    <Fact>
    Public Sub ReceiptsPreviewStartsAgainAfterACancelledPrint()
        Assert.Equal("1, 2", PrevizualizareChitante(#5/1/2023#,
                                                    Function(t)
                                                        ' Setting Cancel in the first PrintPage event stops
                                                        ' the pass after one page, so the first count is 1.
                                                        Dim opreste As Drawing.Printing.PrintPageEventHandler = Sub(s, e) e.Cancel = True
                                                        AddHandler t.PrintDocument1.PrintPage, opreste
                                                        Dim nOprita = Pagini(t)
                                                        ' The handler is removed before the second pass, so
                                                        ' that pass runs fully. It must draw both pages from
                                                        ' the first one, giving 2.
                                                        RemoveHandler t.PrintDocument1.PrintPage, opreste
                                                        Return nOprita & ", " & Pagini(t)
                                                    End Function))
    End Sub

    'Numarul de pagini al previzualizarii: 43 de facturi umplu o pagina de 22 de randuri, iar a doua ia 21 de randuri si
    'randul totalurilor, deci 2 pagini (bara de stare si antetul "din N" aratau 3)
    <Fact>
    Public Sub ReportPreviewCountsThePagesItDraws()
        Dim facturi As New dsFacturiTableAdapters.FacturiTableAdapter()
        ' A separate series in an otherwise empty month, so only these 43 invoices fall in the
        ' preview's period.
        For n = 1 To 43
            facturi.Insert("PG", n, #1/10/2011#, False, #2/9/2011#, "Pagini SRL", "", "", "", "Cluj", "", "", "", "", "", "", "", "", Nothing,
                           10, 1.9D, 11.9D, "", False, Nothing, "", Nothing, "LEI", 1, "", "", "", "", "", 0, "admin", Now)
        Next
        Dim nPagini As Integer = -1, sPagini As String = Nothing
        Dim main = Autentificare()
        Ui.WhenShown(Of frmRaportFacturiEmise)(Sub(f)
                                                   Dim pickers = f.ToolStrip1.Items.OfType(Of ToolStripControlHost).Select(Function(h) h.Control).OfType(Of DateTimePicker).ToArray()
                                                   pickers(0).Value = #1/1/2011#
                                                   pickers(1).Value = #1/31/2011#
                                                   Ui.WhenShown(Of frmRaportFacturiEmiseTip)(Sub(t)
                                                                                                 ' Counts pages the same way as Pagini, which takes
                                                                                                 ' only the receipt preview form.
                                                                                                 Dim c As New Drawing.Printing.PreviewPrintController()
                                                                                                 t.PrintDocument1.PrintController = c
                                                                                                 t.PrintDocument1.Print()
                                                                                                 nPagini = c.GetPreviewPageInfo().Length
                                                                                                 ' Read after the drawing pass, so the status bar
                                                                                                 ' must agree with the pages actually drawn.
                                                                                                 sPagini = t.ToolStripStatusLabel2.Text
                                                                                                 t.Close()
                                                                                             End Sub)
                                                   f.ToolStripButton3.PerformClick()
                                                   f.Close()
                                               End Sub)
        main.FacturiEmiseToolStripMenuItem.PerformClick()
        main.Close()
        Assert.Empty(Ui.Messages)
        Assert.Equal(2, nPagini)
        Assert.Equal("Număr de pagini: 2", sPagini)
    End Sub

    'Extensia scrisa cu majuscule in dialog alege si ea formatul
    <Fact>
    Public Sub ReportIsExportedWhenTheExtensionIsInUpperCase()
        ' The extension is in upper case in the path itself, so the export must recognise ".TXT"
        ' without regard to case.
        Dim sFisier As String = IO.Path.Combine(IO.Path.GetTempPath(), "ixmeLia-raport-" & Guid.NewGuid().ToString("N") & ".TXT")
        FacturiEmise(Sub(f)
                         Ui.WhenFileDialog(sFisier)
                         f.ToolStripButton1.PerformClick()
                     End Sub)
        Assert.Empty(Ui.Messages)
        ' Checks that the file exists under the exact name chosen in the dialog before its text is
        ' read.
        Assert.True(IO.File.Exists(sFisier))
        Dim txt = IO.File.ReadAllText(sFisier)
        IO.File.Delete(sFisier)
        Assert.Contains("Cumpărător:Beta SA", txt)
    End Sub

    ''' <summary>
    ''' Returns a control's direct buttons first, then the buttons of every nested control, found by
    ''' recursion down the whole control tree.
    ''' </summary>
    Private Shared Function Butoane(c As Control) As IEnumerable(Of Button)
        Return c.Controls.OfType(Of Button).Concat(c.Controls.Cast(Of Control).SelectMany(Function(x) Butoane(x)))
    End Function

    ''' <summary>
    ''' Turns an action that takes a plain Form into Ui.WhenShown's typed callback, so Raport can
    ''' register it for a form type known only by name, through MakeGenericMethod.
    ''' </summary>
    Private Shared Sub Cand(Of T As Form)(act As Action(Of Form))
        Ui.WhenShown(Of T)(Sub(f) act(f))
    End Sub

    ''' <summary>
    ''' Reads an instance property by name, public or not. A name that is not a property makes
    ''' GetProperty return Nothing, and the call then throws.
    ''' </summary>
    Private Shared Function Membru(o As Object, sNume As String) As Object
        Return o.GetType().GetProperty(sNume, BindingFlags.NonPublic Or BindingFlags.Public Or BindingFlags.Instance).GetValue(o)
    End Function

    ''' <summary>
    ''' Each row gives the menu item, the form, the filters separated by "|", the expected grid
    ''' numbers and the expected status-bar text. The "&amp;&amp;" in the invoices rows is the raw
    ''' item Text, which the status bar displays as a single "&amp;".
    ''' </summary>
    <Theory>
    <InlineData("FacturiEmiseToolStripMenuItem", "frmRaportFacturiEmise", "", "1,2", "Valoare fără TVA: 1.080,00 LEI Valoare TVA: 205,20 LEI Total: 1.285,20 LEI")>
    <InlineData("FacturiEmisePerCumparatorToolStripMenuItem", "frmRaportFacturiEmisePerCumparator", "Alfa SRL", "1", "Valoare fără TVA: 100,00 LEI Valoare TVA: 19,00 LEI Total: 119,00 LEI")>
    <InlineData("FacturiEmisePerJudetToolStripMenuItem", "frmRaportFacturiEmisePerJudet", "Iaşi", "2", "Valoare fără TVA: 980,00 LEI Valoare TVA: 186,20 LEI Total: 1.166,20 LEI")>
    <InlineData("FacturiEmisePeValutaToolStripMenuItem", "frmRaportFacturiEmiseValuta", "EUR", "2", "Valoare fără TVA: 200,00 EUR Valoare TVA: 38,00 EUR Total: 238,00 EUR")>
    <InlineData("FacturiEmisePerCumparatorSiValutaToolStripMenuItem", "frmRaportFacturiEmiseCumparatorValuta", "Beta SA|EUR", "2", "Valoare fără TVA: 980,00 LEI Valoare TVA: 186,20 LEI Total: 1.166,20 LEI")>
    <InlineData("FacturiAnulateToolStripMenuItem", "frmRaportFacturiAnulate", "", "3", "Valoare fără TVA: 50,00 LEI Valoare TVA: 9,50 LEI Total: 59,50 LEI")>
    <InlineData("FacturiAnulatePerCumparatorToolStripMenuItem", "frmRaportFacturiAnulatePerCumparator", "Alfa SRL", "3", "Valoare fără TVA: 50,00 LEI Valoare TVA: 9,50 LEI Total: 59,50 LEI")>
    <InlineData("FacturiSiProformeEmisePerCumparatorToolStripMenuItem", "frmRaportFacturiProformeEmisePerCumparator", "Alfa SRL", "1", "Valoare fără TVA: 300,00 LEI Valoare TVA: 57,00 LEI Total: 357,00 LEI")>
    <InlineData("ProformeEmiseToolStripMenuItem", "frmRaportProformeEmise", "", "1,2", "Valoare fără TVA: 790,00 LEI Valoare TVA: 150,10 LEI Total: 940,10 LEI")>
    <InlineData("ChitanteEmiseToolStripMenuItem", "frmRaportChitanteEmise", "", "1,2", "Total: 1.285,20 LEI")>
    <InlineData("ChitanteEmisePerCumparatorToolStripMenuItem", "frmRaportChitanteEmisePerCumparator", "Alfa SRL", "1", "Total: 119,00 LEI")>
    <InlineData("ChitanteEmisePeValutaToolStripMenuItem", "frmRaportChitanteEmiseValuta", "EUR", "2", "Total: 238,00 EUR")>
    <InlineData("ChitanteEmisePerCumparatorSiValutaToolStripMenuItem", "frmRaportChitanteEmiseCumparatorValuta", "Beta SA|EUR", "2", "Total: 238,00 EUR")>
    <InlineData("ChitanteAnulateToolStripMenuItem", "frmRaportChitanteAnulate", "", "3", "Total: 59,50 LEI")>
    <InlineData("ChitanteAnulatePerCumparatorToolStripMenuItem", "frmRaportChitanteAnulatePerCumparator", "Alfa SRL", "3", "Total: 59,50 LEI")>
    <InlineData("AvizeEmiseToolStripMenuItem", "frmRaportAvizeEmise", "", "1", "Total: 500,00 LEI")>
    <InlineData("AvizeEmisePerCumparatorToolStripMenuItem", "frmRaportAvizeEmisePerCumparator", "Alfa SRL", "1", "Total: 500,00 LEI")>
    <InlineData("AvizeAnulateToolStripMenuItem", "frmRaportAvizeAnulate", "", "2", "Total: 70,00 LEI")>
    <InlineData("AvizeAnulatePerCumparatorToolStripMenuItem", "frmRaportAvizeAnulatePerCumparator", "Beta SA", "2", "Total: 70,00 LEI")>
    <InlineData("ComenziClientEmiseToolStripMenuItem", "frmRaportComenziClient", "", "1,2,3", "Total: 1.650,00 LEI")>
    <InlineData("ComenziClientPerCumparatorToolStripMenuItem", "frmRaportComenziClientPerCumparator", "Alfa SRL", "1,3", "Total: 1.250,00 LEI")>
    <InlineData("ComenziClientPeStatusToolStripMenuItem", "frmRaportComenziClientStatus", "Comandă nouă", "1", "Total: 1.000,00 LEI")>
    <InlineData("ComenziClientPerCumparatorSiStatusToolStripMenuItem", "frmRaportComenziClientCumparatorStatus", "Alfa SRL|Comandă anulată", "3", "Total: 250,00 LEI")>
    <InlineData("InvoicesPeValutaToolStripMenuItem", "frmInvoicesReportCurrency", "EUR", "1,3", "Subtotal: 1.100,00 EUR Sales Tax: 209,00 EUR Shipping && handling: 10,00 EUR Total: 1.319,00 EUR")>
    <InlineData("InvoicesPerClientSiValutaToolStripMenuItem", "frmInvoicesReportBillingNameCurrency", "Gamma Ltd|USD", "2", "Subtotal: 500,00 USD Sales Tax: 0,00 USD Shipping && handling: 0,00 USD Total: 500,00 USD")>
    <InlineData("ProduseSiServiciiFacturateToolStripMenuItem", "frmRaportProduseServicii", "Consultanţă", "1,2", "Valoare fără TVA: 1.080,00 LEI Valoare TVA: 205,20 LEI")>
    Public Sub ReportShowsTheDocumentsOfThePeriod(sMeniu As String, sForm As String, sAlegeri As String, sNumere As String, sTotaluri As String)
        ' An empty filter string becomes no choices, not a single empty choice that would be put
        ' in the first combo box.
        Dim r = Raport(sMeniu, sForm, #3/1/2023#, #3/31/2023#, If(sAlegeri = "", {}, sAlegeri.Split("|"c)))
        Assert.Equal(sNumere, r(0))
        ' The buyer-and-currency rows show LEI totals (980 / 186,20 / 1.166,20 for 200 EUR at
        ' 4.9), while the currency-only rows show the raw EUR amounts.
        Assert.Equal(sTotaluri, r(1))
        Assert.EndsWith(" (01.03.2023 - 31.03.2023)", r(2))
    End Sub
    ''' <summary>
    ''' Shared like bDocumente, so the three cases of ReportTakesInTheWholeLastDay insert their
    ''' invoice and receipt once.
    ''' </summary>
    Private Shared bUltimaZi As Boolean

    'Un document din ultimul minut al zilei de sfarsit (31.05.2021 23:59:45) intra in raportul perioadei
    <Theory>
    <InlineData("FacturiEmiseToolStripMenuItem", "frmRaportFacturiEmise", "")>
    <InlineData("FacturiEmisePerJudetToolStripMenuItem", "frmRaportFacturiEmisePerJudet", "Vaslui")>
    <InlineData("ChitanteEmisePerCumparatorToolStripMenuItem", "frmRaportChitanteEmisePerCumparator", "Zeta SRL")>
    Public Sub ReportTakesInTheWholeLastDay(sMeniu As String, sForm As String, sAlegeri As String)
        If Not bUltimaZi Then
            ' Fifteen seconds before midnight on the day the period ends, so it is included only
            ' if the end date covers the whole day.
            Dim d = #5/31/2021 11:59:45 PM#
            Dim facturi As New dsFacturiTableAdapters.FacturiTableAdapter()
            ' Has its own series, buyer and county, and a month without other documents, so 2101
            ' is the only number each of the three reports can show.
            facturi.Insert("RZ", 2101, d, False, d.AddDays(30), "Zeta SRL", "", "", "", "Vaslui", "", "", "", "", "", "", "", "", Nothing,
                           10, 1.9D, 11.9D, "", False, Nothing, "", Nothing, "LEI", 1, "", "", "", "", "", 0, "admin", Now)
            ' The receipt gets the same number, so the buyer-filtered receipt report must also
            ' show exactly "2101".
            Import.InsertChitanta("CZ", 2101, "31.05.2021 23:59:45", "Zeta SRL", "", "", "", "Vaslui", 11.9, "LEI", 1, "factura 2101", 0)
            bUltimaZi = True
        End If
        Dim r = Raport(sMeniu, sForm, #5/1/2021#, #5/31/2021#, If(sAlegeri = "", {}, sAlegeri.Split("|"c)))
        Assert.Equal("2101", r(0))
    End Sub
End Class
