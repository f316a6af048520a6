Imports System.IO
Imports System.Reflection
Imports System.Runtime.ExceptionServices
Imports ixmeLia.My

'Situatiile, graficele si cautarea avansata deschise din meniurile ferestrei principale, pe documentele din 2019 (SituatiiDate):
'filtrele si perioada se aleg ca de utilizator, apoi se citesc grila si totalurile, valorile graficului, rezultatele cautarii
<Collection("Database")>
Public Class SituatiiTests
    Implements IDisposable

    ''' <summary>
    ''' The collection's shared DatabaseFixture.
    ''' </summary>
    Private ReadOnly db As DatabaseFixture
    'setarile pe care fereastra de autentificare le salveaza; se refac dupa fiecare test
    Private ReadOnly setari As New SetariAutentificare

    Public Sub New(fixture As DatabaseFixture)
        ' xUnit constructs the class for every test, so this runs before each one. Umple guards
        ' itself, and the Situatii user is inserted only when missing so repeated constructions
        ' never duplicate it.
        db = fixture
        Ui.Reset()
        SituatiiDate.Umple(db)
        If CInt(db.Scalar("SELECT COUNT(*) FROM Utilizatori WHERE Utilizator='Situatii'")) = 0 Then
            ' The password is stored already passed through RC4.Encrypt, and Autentificare logs in
            ' as this user by name.
            db.Scalar("INSERT INTO Utilizatori (Utilizator, Parola, TipUtilizator, SchimbaParola) VALUES ('Situatii', @p0, N'Administrator', 0)", RC4.Encrypt("parola1", "RC4_KEY_PLACEHOLDER"))
        End If
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' Runs after each test, whatever its outcome.
        setari.Refa()
    End Sub

    'Autentificare, apoi forma cu numele dat se deschide din elementul de meniu al ferestrei principale; actiunea ruleaza cand
    'forma apare, apoi forma se inchide
    Private Sub Deschide(sMeniu As String, sForma As String, act As Action(Of Form))
        Ui.Reset()
        Dim main = db.Autentificare("Situatii")
        ' A failure inside act is captured instead of thrown, so the form still closes and the
        ' dialogs unwind. It is rethrown at the end with its original stack trace.
        Dim eroare As ExceptionDispatchInfo = Nothing
        Dim inchide As Action(Of Form) = Sub(f)
                                             Try
                                                 act(f)
                                             Catch ex As Exception
                                                 eroare = ExceptionDispatchInfo.Capture(ex)
                                             End Try
                                             f.Close()
                                         End Sub
        Try
            ' The form type is resolved by its name under the ixmeLia namespace. throwOnError True
            ' makes a misspelt name fail here with a TypeLoadException.
            Dim tip = GetType(frmMain).Assembly.GetType("ixmeLia." & sForma, True)
            ' WhenShown needs the form type as a type argument, but here the type is known only as
            ' a string. CandApare is closed over it with MakeGenericMethod and invoked, before the
            ' menu click that opens the form.
            GetType(SituatiiTests).GetMethod("CandApare", BindingFlags.NonPublic Or BindingFlags.Static).MakeGenericMethod(tip).Invoke(Nothing, {inchide})
            ' Menu items are read as properties, Friend ones included. A wrong name gives Nothing
            ' here and a NullReferenceException on the next line.
            Dim meniu = GetType(frmMain).GetProperty(sMeniu, BindingFlags.NonPublic Or BindingFlags.Public Or BindingFlags.Instance)
            CType(meniu.GetValue(main), ToolStripMenuItem).PerformClick()
        Finally
            ' The main window closes even when the click throws.
            main.Close()
        End Try
        ' Rethrown only after main is closed, so a failing callback does not leave the main window
        ' open.
        If eroare IsNot Nothing Then eroare.Throw()
    End Sub

    ''' <summary>
    ''' Adapts the untyped action to the typed callback. It is reached only through reflection by
    ''' its name "CandApare", so renaming it breaks Deschide and LaUltimaPagina.
    ''' </summary>
    Private Shared Sub CandApare(Of T As Form)(act As Action(Of Form))
        Ui.WhenShown(Of T)(Sub(f) act(f))
    End Sub

    Private Shared Function Control(Of T As Control)(f As Form, sNume As String) As T
        ' Find searches nested controls and takes the first match. Index (0) throws when nothing
        ' matches, and CType throws when the control is of another type.
        Return CType(f.Controls.Find(sNume, True)(0), T)
    End Function

    Private Shared Function Element(Of T As ToolStripItem)(f As Form, sNume As String) As T
        ' Single throws when ToolStrip1 has no item, or more than one item, of that type and name.
        Return Control(Of ToolStrip)(f, "ToolStrip1").Items.OfType(Of T)().Single(Function(i) i.Name = sNume)
    End Function

    'Perioada din cele doua campuri de data puse de forma in bara ei de unelte
    Private Shared Sub Perioada(f As Form, deLa As Date, panaLa As Date)
        ' The pickers are taken in toolbar order: the first is the start of the period and the
        ' second the end. Fewer than two makes the indexing below throw.
        Dim pickers = Control(Of ToolStrip)(f, "ToolStrip1").Items.OfType(Of ToolStripControlHost)().Select(Function(h) h.Control).OfType(Of DateTimePicker)().ToList()
        pickers(0).Value = deLa
        pickers(1).Value = panaLa
    End Sub

    ''' <summary>
    ''' Supplier rows in the data below are worked the same way: 975 = 500 + 475 (100 EUR × 4.75)
    ''' with 700 = 500 + 200 paid, and Omega's 800 = 500 + 300 with only the 500 paid.
    ''' </summary>
    <Theory>
    <InlineData("SituatieFacturiEmisePePerioadaToolStripMenuItem", "frmSituatieFacturiEmise", "", "", "1 2 3 5", "2.998,80 LEI / 1.178,30 LEI")>
    <InlineData("SituatieFacturiEmisePeStatusToolStripMenuItem", "frmSituatieFacturiEmisePerStatus", "Parțial încasate", "", "2", "1.130,50 LEI / 500,00 LEI")>
    <InlineData("SituatieFacturiEmisePerCumparatorToolStripMenuItem", "frmSituatieFacturiEmisePerCumparator", "Beta SRL", "", "2 5", "1.689,80 LEI / 1.059,30 LEI")>
    <InlineData("SituatieFacturiEmisePerCumparatorSiStatusToolStripMenuItem", "frmSituatieFacturiEmiseCumparatorStatus", "Alfa SRL", "Neîncasate", "3", "1.190,00 LEI / 0,00 LEI")>
    <InlineData("SituatieIncasariPePerioadaToolStripMenuItem", "frmSituatieIncasari", "", "", "1 2 5", "1.808,80 LEI / 1.178,30 LEI")>
    <InlineData("SituatieIncasariPerCumparatorToolStripMenuItem", "frmSituatieIncasariPerCumparator", "Beta SRL", "", "2 5", "1.689,80 LEI / 1.059,30 LEI")>
    <InlineData("SituatiePlatiPePerioadaToolStripMenuItem", "frmSituatiePlati", "", "", "11 12", "975,00 LEI / 700,00 LEI")>
    <InlineData("SituatiePlatiPerFurnizorToolStripMenuItem", "frmSituatiePlatiFurnizor", "Sigma SRL", "", "12", "475,00 LEI / 200,00 LEI")>
    <InlineData("SituatieFacturiFurnizoriPePerioadaToolStripMenuItem", "frmSituatieFacturiFurnizori", "", "", "11 12 13", "1.275,00 LEI / 700,00 LEI")>
    <InlineData("SituatieFacturiFurnizoriPerFurnizorToolStripMenuItem", "frmSituatieFacturiFurnizoriPerFurnizor", "Omega SA", "", "11 13", "800,00 LEI / 500,00 LEI")>
    <InlineData("SituatieFacturiFurnizoriPeStatusToolStripMenuItem", "frmSituatieFacturiFurnizoriStatus", "Neachitate", "", "13", "300,00 LEI / 0,00 LEI")>
    <InlineData("SituatieFacturiFurnizoriPerFurnizorSiStatusToolStripMenuItem", "frmSituatieFacturiFurnizorFurnizoriStatus", "Sigma SRL", "Parțial achitate", "12", "475,00 LEI / 200,00 LEI")>
    Public Sub StatementListsThePeriodsDocumentsWithTheirTotals(sMeniu As String, sForma As String, sFiltru1 As String, sFiltru2 As String,
                                                                 sNumere As String, sTotaluri As String)
        ' Written inside the callback and read only after Deschide returns, once the form is
        ' closed.
        Dim numere As String = Nothing, totaluri As String = Nothing, sTitlu As String = Nothing
        Deschide(sMeniu, sForma, Sub(f)
                                     ' SelectedItem is matched against the combo's items, so the
                                     ' filter text must equal an item exactly.
                                     If sFiltru1 <> "" Then Element(Of ToolStripComboBox)(f, "ToolStripComboBox1").SelectedItem = sFiltru1
                                     If sFiltru2 <> "" Then Element(Of ToolStripComboBox)(f, "ToolStripComboBox2").SelectedItem = sFiltru2
                                     Perioada(f, #1/1/2019#, #12/31/2019#)
                                     ' Column 1 holds the document number. Sorting by CInt makes
                                     ' the check independent of grid order, for example "1 2 3 5",
                                     ' with cancelled invoice 4 absent.
                                     numere = String.Join(" ", Control(Of DataGridView)(f, "DataGridView1").Rows.Cast(Of DataGridViewRow).Select(Function(r) CStr(r.Cells(1).Value)).OrderBy(Function(n) CInt(n)))
                                     Dim etichete = Control(Of StatusStrip)(f, "StatusStrip1").Items
                                     ' Label 6 carries the value of the listed documents and label
                                     ' 5 the amount collected or paid. For example, 2998.80 = 119
                                     ' + 1130.50 + 1190 + 559.30 and 1178.30 = 119 + 500 + 559.30.
                                     totaluri = etichete("ToolStripStatusLabel6").Text & " / " & etichete("ToolStripStatusLabel5").Text
                                     sTitlu = f.Text
                                 End Sub)
        ' The form title ends with the chosen period in dd.MM.yyyy form.
        Assert.EndsWith("(01.01.2019 - 31.12.2019)", sTitlu)
        Assert.Equal(sNumere, numere)
        Assert.Equal(sTotaluri, totaluri)
        Assert.Empty(Ui.Messages)
    End Sub

    'O factura din ultimul minut al zilei de sfarsit (30.06.2020 23:59:45) intra in situatie
    <Theory>
    <InlineData("SituatieFacturiEmisePePerioadaToolStripMenuItem", "frmSituatieFacturiEmise", "", "")>
    <InlineData("SituatieFacturiEmisePeStatusToolStripMenuItem", "frmSituatieFacturiEmisePerStatus", "Neîncasate", "")>
    <InlineData("SituatieFacturiEmisePerCumparatorToolStripMenuItem", "frmSituatieFacturiEmisePerCumparator", "Alfa SRL", "")>
    <InlineData("SituatieFacturiEmisePerCumparatorSiStatusToolStripMenuItem", "frmSituatieFacturiEmiseCumparatorStatus", "Alfa SRL", "Neîncasate")>
    Public Sub StatementTakesInTheWholeLastDay(sMeniu As String, sForma As String, sFiltru1 As String, sFiltru2 As String)
        ' The row goes straight into SituatieFacturi with series SUZ, only once per database. Its
        ' time is 15 seconds before the end of the last day of the period.
        If CInt(db.Scalar("SELECT COUNT(*) FROM SituatieFacturi WHERE Serie='SUZ'")) = 0 Then
            Import.InsertSituatieFacturi("SUZ", 2001, "30.06.2020 23:59:45", "30.07.2020", "Alfa SRL", "J22/1/2010", "RO1", 119, 0, 119, 0)
        End If
        Dim numere As String() = Nothing
        Deschide(sMeniu, sForma, Sub(f)
                                     If sFiltru1 <> "" Then Element(Of ToolStripComboBox)(f, "ToolStripComboBox1").SelectedItem = sFiltru1
                                     If sFiltru2 <> "" Then Element(Of ToolStripComboBox)(f, "ToolStripComboBox2").SelectedItem = sFiltru2
                                     ' The end picker is set to a date with no time of day, so the
                                     ' row above is listed only if the whole end day is taken into
                                     ' the period.
                                     Perioada(f, #6/1/2020#, #6/30/2020#)
                                     numere = Control(Of DataGridView)(f, "DataGridView1").Rows.Cast(Of DataGridViewRow).Select(Function(r) CStr(r.Cells(1).Value)).ToArray()
                                 End Sub)
        ' Contains is used because only row 2001 needs to be listed, whatever else the period
        ' shows.
        Assert.Contains("2001", numere)
    End Sub

    'a doua rata pe factura 2 si pe factura furnizorului 12: randul facturii apare de doua ori, valoarea ei se aduna o data
    <Theory>
    <InlineData("SituatieIncasariPePerioadaToolStripMenuItem", "frmSituatieIncasari", "", "1 2 2 5", "1.808,80 LEI / 1.278,30 LEI")>
    <InlineData("SituatieIncasariPerCumparatorToolStripMenuItem", "frmSituatieIncasariPerCumparator", "Beta SRL", "2 2 5", "1.689,80 LEI / 1.159,30 LEI")>
    <InlineData("SituatiePlatiPePerioadaToolStripMenuItem", "frmSituatiePlati", "", "11 12 12", "975,00 LEI / 800,00 LEI")>
    <InlineData("SituatiePlatiPerFurnizorToolStripMenuItem", "frmSituatiePlatiFurnizor", "Sigma SRL", "12 12", "475,00 LEI / 300,00 LEI")>
    Public Sub StatementCountsTheValueOfAnInvoicePaidInInstalmentsOnce(sMeniu As String, sForma As String, sFiltru As String, sNumere As String, sTotaluri As String)
        ' Copies invoice 2's collection, found by its remark, as a second instalment of 100 LEI
        ' with the remark "rata 2".
        db.Scalar("INSERT INTO Incasari (FacturaID, TipIncasare, Numar, Serie, Data, Valoare, Moneda, EchivalentaLei, Total, Observatii) " &
                  "SELECT FacturaID, TipIncasare, '9', Serie, '2019-03-01 10:00:00', 100, 'LEI', 1, 100, N'rata 2' FROM Incasari WHERE Observatii=N'factura 2'")
        ' Likewise adds a second payment of 100 LEI on supplier invoice 12.
        db.Scalar("INSERT INTO Plati (FacturaID, ModalitateDePlata, Data, Numar, Serie, Reprezentand, Valoare, Moneda, EchivalentaLei, Total, Observatii) " &
                  "SELECT FacturaID, ModalitateDePlata, '2019-04-01 10:00:00', '121', Serie, Reprezentand, 100, 'LEI', 1, 100, N'rata 2' FROM Plati WHERE Observatii=N'plata 12'")
        Try
            ' With the extra rows, number 2 (or 12) appears twice while the document value still
            ' counts once. Collections: 1808.80 stays, and 1178.30 + 100 = 1278.30. Payments: 975
            ' stays, and 700 + 100 = 800.
            StatementListsThePeriodsDocumentsWithTheirTotals(sMeniu, sForma, sFiltru, "", sNumere, sTotaluri)
        Finally
            ' Removed in Finally so later tests see the seeded amounts again.
            db.Scalar("DELETE FROM Incasari WHERE Observatii=N'rata 2'")
            db.Scalar("DELETE FROM Plati WHERE Observatii=N'rata 2'")
        End Try
    End Sub

    <Fact>
    Public Sub StatementOfAnEmptyPeriodIsEmptyAndItsExportHasNoRows()
        ' The GUID in "N" form keeps parallel or repeated runs from sharing an export file.
        Dim sFisier = Path.Combine(Path.GetTempPath(), "ixmeLia-" & Guid.NewGuid().ToString("N") & ".txt")
        ' -1 and Nothing stay in place if the callback never ran.
        Dim randuri As Integer = -1, sTotal As String = Nothing
        Try
            Deschide("SituatieFacturiEmisePePerioadaToolStripMenuItem", "frmSituatieFacturiEmise",
                     Sub(f)
                         ' The seed has no document in this month.
                         Perioada(f, #8/1/2019#, #8/31/2019#)
                         randuri = Control(Of DataGridView)(f, "DataGridView1").Rows.Count
                         sTotal = Control(Of StatusStrip)(f, "StatusStrip1").Items("ToolStripStatusLabel6").Text
                         Ui.WhenFileDialog(sFisier)
                         ' ToolStripButton1 exports the grid. The target path is handed to
                         ' WhenFileDialog before the click.
                         Element(Of ToolStripButton)(f, "ToolStripButton1").PerformClick()
                     End Sub)
            Assert.Equal(0, randuri)
            Assert.Equal("0,00 LEI", sTotal)
            Dim s = File.ReadAllText(sFisier)
            ' The export starts with the title and its period even when the grid is empty.
            Assert.StartsWith("Situație facturi emise (01.08.2019 - 31.08.2019)", s)
            ' "Număr factură:" comes with each exported row, so its absence means no row was
            ' written.
            Assert.DoesNotContain("Număr factură:", s)
        Finally
            File.Delete(sFisier)
        End Try
    End Sub

    <Fact>
    Public Sub StatementExportsItsGridToTheChosenFormat()
        ' No extension here: each format is written to this path plus its own extension.
        Dim sFisier = Path.Combine(Path.GetTempPath(), "ixmeLia-" & Guid.NewGuid().ToString("N"))
        Try
            Deschide("SituatieFacturiEmisePerCumparatorToolStripMenuItem", "frmSituatieFacturiEmisePerCumparator",
                     Sub(f)
                         Element(Of ToolStripComboBox)(f, "ToolStripComboBox1").SelectedItem = "Beta SRL"
                         Perioada(f, #1/1/2019#, #12/31/2019#)
                         ' The same export button is clicked once per extension, and the expected
                         ' content shows that the format follows the extension of the chosen file.
                         For Each sExt In {".txt", ".html", ".xml"}
                             Ui.WhenFileDialog(sFisier & sExt)
                             Element(Of ToolStripButton)(f, "ToolStripButton1").PerformClick()
                         Next
                     End Sub)
            Dim txt = File.ReadAllText(sFisier & ".txt")
            ' The text export writes one "field:value" per line, here invoice 5's number followed
            ' by its date.
            Assert.Contains("Număr factură:5" & Environment.NewLine & "Dată factură:05.07.2019", txt)
            ' 630,50 = 1130,50 − 500, what remains on invoice 2.
            Assert.Contains("Rest de încasat:630,50", txt)
            Assert.Contains("<td>Beta SRL</td>", File.ReadAllText(sFisier & ".html"))
            ' The XML export writes the value as a String cell, without thousands separator
            ' (1130,50).
            Assert.Contains("<Data ss:Type=""String"">1130,50</Data>", File.ReadAllText(sFisier & ".xml"))
            Assert.Empty(Ui.Messages)
        Finally
            For Each sExt In {".txt", ".html", ".xml"}
                File.Delete(sFisier & sExt)
            Next
        End Try
    End Sub

    ''' <summary>
    ''' Monthly LEI values: 119, 1130.5 (238 EUR × 4.75), 0, then 1190 in the fourth month, where
    ''' cancelled invoice 4 (59.5) stays out, and 559.3 in the seventh. The half-year total is 119 +
    ''' 1130.5 + 1190 = 2439.5. Net 950 = 200 × 4.75 and VAT 180.5 = 38 × 4.75. The receipt chart's
    ''' 476 = 100 EUR × 4.76, without cancelled receipt 3.
    ''' </summary>
    <Theory>
    <InlineData("GraficFacturiEmiseAnualToolStripMenuItem", "frmGraficValoareFacturiEmiseAnual", "", "119;1130,5;0;1190;0;0;559,3;0;0;0;0;0")>
    <InlineData("GraficFacturiEmiseAnualValutaToolStripMenuItem", "frmGraficValoareFacturiEmiseAnualValuta", "EUR", "0;238;0;0;0;0;119;0;0;0;0;0")>
    <InlineData("GraficFacturiEmiseSemestrialToolStripMenuItem", "frmGraficValoareFacturiEmiseSemestrial", "", "2439,5;559,3")>
    <InlineData("GraficFacturiEmiseCuaternarToolStripMenuItem", "frmGraficValoareFacturiEmiseCuaternar", "", "2439,5;559,3;0")>
    <InlineData("GraficFacturiEmiseTrimestrialToolStripMenuItem", "frmGraficValoareFacturiEmiseTrimestrial", "", "1249,5;1190;559,3;0")>
    <InlineData("GraficFacturiEmiseBimestrialToolStripMenuItem", "frmGraficValoareFacturiEmiseBimestrial", "", "1249,5;1190;0;559,3;0;0")>
    <InlineData("GraficFaraTVAFacturiEmiseAnualToolStripMenuItem", "frmGraficValoareFaraTVAFacturiEmiseAnual", "", "100;950;0;1000;0;0;470;0;0;0;0;0")>
    <InlineData("GraficTVAFacturiEmiseAnualToolStripMenuItem", "frmGraficValoareTVAFacturiEmiseAnual", "", "19;180,5;0;190;0;0;89,3;0;0;0;0;0")>
    <InlineData("GraficChitanteEmiseAnualToolStripMenuItem", "frmGraficValoareChitanteEmiseAnual", "", "119;0;476;0;0;0;0;0;0;0;0;0")>
    <InlineData("GraficChitanteEmiseAnualValutaToolStripMenuItem", "frmGraficValoareChitanteEmiseAnualValuta", "EUR", "0;0;100;0;0;0;0;0;0;0;0;0")>
    Public Sub ChartDrawsTheYearsValuesWithoutTheCancelledDocuments(sMeniu As String, sForma As String, sValuta As String, sValori As String)
        Dim valori As String = Nothing, sTitlu As String = Nothing
        Deschide(sMeniu, sForma, Sub(f)
                                     If sValuta <> "" Then Element(Of ToolStripComboBox)(f, "ToolStripComboBox1").SelectedItem = sValuta
                                     ' The year is chosen after the currency, as the same string
                                     ' the combo lists.
                                     Element(Of ToolStripComboBox)(f, "ToolStripComboBox2").SelectedItem = CStr(SituatiiDate.An)
                                     Dim pane = Control(Of ZedGraph.ZedGraphControl)(f, "ZedGraphControl1").GraphPane
                                     ' Only the first curve is read. Y values go through CStr with
                                     ' the current culture, hence decimal commas such as 1130,5.
                                     Dim puncte = pane.CurveList(0).Points
                                     valori = String.Join(";", Enumerable.Range(0, puncte.Count).Select(Function(i) CStr(puncte(i).Y)))
                                     sTitlu = pane.Title.Text
                                 End Sub)
        Assert.Equal(sValori, valori)
        ' Currency charts end their title with "(EUR) - 2019", the others with "- 2019".
        Assert.EndsWith(If(sValuta = "", "", "(" & sValuta & ") ") & "- 2019", sTitlu)
        ' Only receipt charts may mention receipts in their title.
        Assert.Equal(sForma.Contains("Chitante"), sTitlu.Contains("chitanțe"))
        Assert.Empty(Ui.Messages)
    End Sub

    <Fact>
    Public Sub ChartListsTheYearsInOrderAndOpensOnTheEarliest()
        'o factura dintr-un an dinaintea celorlalte, pusa ultima in baza de date
        Dim nFactura = CInt(db.Scalar("INSERT INTO Facturi (Serie, Numar, Data, Cumparator, Total, Moneda, EchivalentaLEI, Status) " &
                                      "VALUES ('SIV', 1, '2001-03-15 00:00:00', N'Client Vechi', 100, 'LEI', 1, 0); SELECT SCOPE_IDENTITY()"))
        ' The inserted invoice is removed in Finally by the id returned through SCOPE_IDENTITY.
        Try
            Dim ani As String() = Nothing, sTitlu As String = Nothing
            Deschide("GraficFacturiEmiseBimestrialToolStripMenuItem", "frmGraficValoareFacturiEmiseBimestrial",
                     Sub(f)
                         ani = Element(Of ToolStripComboBox)(f, "ToolStripComboBox2").Items.Cast(Of String)().ToArray()
                         sTitlu = Control(Of ZedGraph.ZedGraphControl)(f, "ZedGraphControl1").GraphPane.Title.Text
                     End Sub)
            ' The year list must already be in ascending order. Comparing as strings is enough for
            ' four-digit years.
            Assert.Equal(ani.OrderBy(Function(s) s).ToArray(), ani)
            Assert.Equal("2001", ani(0))
            ' The chart opens on the first year listed, 2001, rather than on the latest.
            Assert.EndsWith("- 2001", sTitlu)
        Finally
            db.Scalar("DELETE FROM Facturi WHERE FacturaID=" & nFactura)
        End Try
    End Sub

    'Textul PDF-ului nou scris de imprimanta PDF a CUPS (~/PDF) care contine toate textele date
    Private Shared Function Tiparit(inainte As String(), ParamArray texte() As String) As String
        ' The PDFs are looked for in the PDF folder under the user's profile.
        Dim dosar = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.UserProfile), "PDF")
        ' Up to 60 rounds with 500 ms pauses, about 30 seconds, to let the printer finish writing
        ' the file.
        For i = 1 To 60
            ' Only files absent from the earlier snapshot are read. A missing folder counts as
            ' empty.
            For Each pdf In If(Directory.Exists(dosar), Directory.GetFiles(dosar, "*.pdf"), {}).Except(inainte)
                ' With "-" as output, pdftotext writes the text to standard output. The path is
                ' quoted for names with spaces.
                Using p = Process.Start(New ProcessStartInfo("pdftotext", """" & pdf & """ -") With {.UseShellExecute = False, .RedirectStandardOutput = True})
                    Dim s = p.StandardOutput.ReadToEnd()
                    ' Output is read to the end before waiting, so the process cannot stall on a
                    ' full pipe.
                    p.WaitForExit()
                    ' A file missing any text is passed over and looked at again next round, since
                    ' it may still be half written.
                    If texte.All(Function(t) s.Contains(t)) Then Return s
                End Using
            Next
            Threading.Thread.Sleep(500)
        Next
        ' Nothing after the timeout makes the caller's NotNull assertion fail.
        Return Nothing
    End Function

    ''' <summary>
    ''' Called before printing, so Tiparit can tell new PDFs from old ones.
    ''' </summary>
    Private Shared Function PdfuriTiparite() As String()
        Dim dosar = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.UserProfile), "PDF")
        Return If(Directory.Exists(dosar), Directory.GetFiles(dosar, "*.pdf"), {})
    End Function

    <Fact>
    Public Sub StatementIsPrintedFromItsPreview()
        Dim inainte = PdfuriTiparite()
        Deschide("SituatiePlatiPerFurnizorToolStripMenuItem", "frmSituatiePlatiFurnizor",
                 Sub(f)
                     Element(Of ToolStripComboBox)(f, "ToolStripComboBox1").SelectedItem = "Sigma SRL"
                     Perioada(f, #1/1/2019#, #12/31/2019#)
                     ' The steps for the preview are registered before ToolStripButton3 opens it.
                     ' On the preview, ToolStripButton1 prints.
                     Ui.WhenShown(Of frmSituatiePlatiFurnizorTip)(Sub(t)
                                                                      Ui.WhenPrintDialog()
                                                                      t.ToolStripButton1.PerformClick()
                                                                      t.Close()
                                                                  End Sub)
                     Element(Of ToolStripButton)(f, "ToolStripButton3").PerformClick()
                 End Sub)
        Assert.Empty(Ui.Messages)
        ' 475,00 LEI is Sigma's invoice 12 (100 EUR × 4.75).
        Assert.NotNull(Tiparit(inainte, "Sigma SRL", "475,00 LEI", "(01.01.2019 - 31.12.2019)"))
    End Sub

    'Butonul ultimei pagini apasat cand previzualizarea sTip se deschide, inainte sa-si deseneze paginile (0 pagini numarate);
    'da eticheta paginii curente sau mesajul exceptiei
    Private Shared Sub LaUltimaPagina(sTip As String, rezultat As Action(Of String))
        ' Resolves the preview type by name and registers, through CandApare, the steps to run on
        ' it.
        Dim tip = GetType(frmMain).Assembly.GetType("ixmeLia." & sTip, True)
        GetType(SituatiiTests).GetMethod("CandApare", BindingFlags.NonPublic Or BindingFlags.Static).MakeGenericMethod(tip).Invoke(Nothing, {
            New Action(Of Form)(Sub(t)
                                    Try
                                        ' ToolStripButton5 is clicked as soon as the preview
                                        ' appears, before any page has been counted.
                                        Element(Of ToolStripButton)(t, "ToolStripButton5").PerformClick()
                                        rezultat(Control(Of StatusStrip)(t, "StatusStrip1").Items("ToolStripStatusLabel1").Text)
                                    Catch ex As Exception
                                        ' An exception's message is passed on instead of the page
                                        ' label, so the assertion shows the error text.
                                        rezultat(ex.Message)
                                    End Try
                                    t.Close()
                                End Sub)})
    End Sub

    'Ramane pe prima pagina, fara StartPage -1
    <Theory>
    <InlineData("SituatieFacturiFurnizoriPeStatusToolStripMenuItem", "frmSituatieFacturiFurnizoriStatus")>
    <InlineData("SituatieFacturiFurnizoriPerFurnizorToolStripMenuItem", "frmSituatieFacturiFurnizoriPerFurnizor")>
    <InlineData("SituatieFacturiFurnizoriPerFurnizorSiStatusToolStripMenuItem", "frmSituatieFacturiFurnizorFurnizoriStatus")>
    <InlineData("SituatieFacturiEmisePePerioadaToolStripMenuItem", "frmSituatieFacturiEmise")>
    <InlineData("SituatieFacturiEmisePeStatusToolStripMenuItem", "frmSituatieFacturiEmisePerStatus")>
    <InlineData("SituatieFacturiEmisePerCumparatorToolStripMenuItem", "frmSituatieFacturiEmisePerCumparator")>
    <InlineData("SituatieFacturiEmisePerCumparatorSiStatusToolStripMenuItem", "frmSituatieFacturiEmiseCumparatorStatus")>
    Public Sub StatementPreviewsLastPageButtonBeforeThePagesAreDrawnStaysOnTheFirstPage(sMeniu As String, sForma As String)
        Dim sPagina As String = Nothing
        Deschide(sMeniu, sForma, Sub(f)
                                     ' Each statement's preview form is named after the statement
                                     ' with "Tip" appended.
                                     LaUltimaPagina(sForma & "Tip", Sub(s) sPagina = s)
                                     ' ToolStripButton3 opens the preview from the statement.
                                     Element(Of ToolStripButton)(f, "ToolStripButton3").PerformClick()
                                 End Sub)
        ' The label must still name page 1 after the early last-page click.
        Assert.Equal("Pagina curentă: 1", sPagina)
    End Sub

    'La fel pentru previzualizarile listelor de facturi emise si de facturi de la furnizori din fereastra principala
    <Theory>
    <InlineData("ToolStripButton44", "frmSituatieFacturiTip")>
    <InlineData("ToolStripButton51", "frmSituatieFacturiFurnizoriTip")>
    Public Sub InvoiceListPreviewsLastPageButtonBeforeThePagesAreDrawnStaysOnTheFirstPage(sButon As String, sTip As String)
        Dim sPagina As String = Nothing
        Ui.Reset()
        ' No statement form is opened here: the preview comes straight from a button of the main
        ' window.
        Dim main = db.Autentificare("Situatii")
        Try
            LaUltimaPagina(sTip, Sub(s) sPagina = s)
            ' The main-window button is read as a property, Friend ones included, just as Deschide
            ' reads menu items.
            CType(GetType(frmMain).GetProperty(sButon, BindingFlags.NonPublic Or BindingFlags.Public Or BindingFlags.Instance).GetValue(main), ToolStripButton).PerformClick()
        Finally
            main.Close()
        End Try
        Assert.Equal("Pagina curentă: 1", sPagina)
    End Sub

    <Fact>
    Public Sub ChartIsPrintedFromItsPreview()
        Dim inainte = PdfuriTiparite()
        Deschide("GraficFacturiEmiseTrimestrialToolStripMenuItem", "frmGraficValoareFacturiEmiseTrimestrial",
                 Sub(f)
                     Element(Of ToolStripComboBox)(f, "ToolStripComboBox2").SelectedItem = CStr(SituatiiDate.An)
                     ' ToolStripButton2 opens the print preview.
                     Element(Of ToolStripButton)(f, "ToolStripButton2").PerformClick()
                     'butonul Print din bara de unelte a previzualizarii deschise de ZedGraph
                     Dim ppd = Application.OpenForms.OfType(Of PrintPreviewDialog)().Last()
                     Dim bara = ppd.Controls.OfType(Of ToolBar)().First()
                     Ui.WhenPrintDialog()
                     ' ToolBar has no public click for one of its buttons, so the protected
                     ' OnButtonClick is invoked with the first button.
                     GetType(ToolBar).GetMethod("OnButtonClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(bara, {New ToolBarButtonClickEventArgs(bara.Buttons(0))})
                     ' The preview is closed here so the chart form can close after it.
                     ppd.Close()
                 End Sub)
        Assert.Empty(Ui.Messages)
        'textele intregi: titlul si titlul axei Y ieseau taiate la margini ("c valoare facturi emise trimestrial", "Valoar")
        Assert.NotNull(Tiparit(inainte, "Grafic valoare facturi emise trimestrial (LEI) - 2019", "Valoare", "1250", "1190", "559"))
    End Sub

    ''' <summary>
    ''' "Factură" finds 1, 3 and 4: invoice 4 is cancelled but keeps its product line, while 2 and 5
    ''' hold toner. The number sits in column 1 for invoices and notes and in column 0 for the other
    ''' types.
    ''' </summary>
    <Theory>
    <InlineData("Factură", 1, "1 3 4")>
    <InlineData("Proformă", 0, "901")>
    <InlineData("Comandă client", 0, "902")>
    <InlineData("Aviz", 1, "903")>
    <InlineData("Invoice", 0, "904")>
    Public Sub AdvancedSearchFindsTheLinesOfAProduct(sTip As String, nColNumar As Integer, sNumere As String)
        Dim numere As String = Nothing, sStare As String = Nothing
        Deschide("CautareAvansataToolStripMenuItem", "frmCautareAvansata",
                 Sub(f)
                     Dim c = CType(f, frmCautareAvansata)
                     ' The document type is chosen first, then the product name, then
                     ' ToolStripButton195 runs the search.
                     c.ToolStripTextBox1.SelectedItem = sTip
                     c.ToolStripTextBox4.Text = "Hârtie A4"
                     c.ToolStripButton195.PerformClick()
                     ' The numbers are sorted numerically, so the check does not depend on the
                     ' order of the results.
                     numere = String.Join(" ", c.DataGridView1.Rows.Cast(Of DataGridViewRow).Select(Function(r) CStr(r.Cells(nColNumar).Value)).OrderBy(Function(n) CInt(n)))
                     sStare = c.ToolStripStatusLabel1.Text
                 End Sub)
        Assert.Equal(sNumere, numere)
        ' The status label shows the number of rows found, for example "3 rezultat(e)" for
        ' invoices 1, 3 and 4.
        Assert.Equal(sNumere.Split(" "c).Length & " rezultat(e)", sStare)
        Assert.Empty(Ui.Messages)
    End Sub
End Class
