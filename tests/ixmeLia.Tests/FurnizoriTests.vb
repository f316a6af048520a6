Imports ixmeLia.My

'Nomenclatorul de furnizori (frmFurnizori cu frmFurnizoriAdd, frmFurnizoriImp si frmFurnizoriTip), prin butoanele ferestrelor
<Collection("Database")>
Public Class FurnizoriTests

    ''' <summary>
    ''' Exercises the supplier catalogue window frmFurnizori through its toolbar buttons: adding and
    ''' editing through frmFurnizoriAdd, searching, deleting with confirmation, importing through
    ''' frmFurnizoriImp, exporting, and printing through frmFurnizoriTip. Tests seed rows with the
    ''' Furnizor helper and get the window from Deschide. They pick grid rows with Selecteaza and
    ''' read grid columns back with Valori. Each test checks both the recorded Ui.Messages and the
    ''' Furnizori table through the shared fixture. Dialog actions are always queued with
    ''' Ui.WhenShown before the click that opens the dialog.
    ''' </summary>
    Private ReadOnly db As DatabaseFixture

    Public Sub New(fixture As DatabaseFixture)
        db = fixture
        ' General.sUtilizatorCurent is shared state; setting it for each test makes ModificatDe
        ' predictable, and the add test expects "admin" there.
        General.sUtilizatorCurent = "admin"
    End Sub

    'Un furnizor asa cum il lasa fereastra de adaugare (campurile goale sunt texte goale)
    Private Sub Furnizor(sDenumire As String, sCod As String)
        ' Unused fields are stored as empty strings, not NULL; the tests' queries join columns
        ' with +, where a single NULL would make the whole SQL Server result NULL.
        db.Scalar("INSERT INTO Furnizori (Denumire, Cod, NrORC, CIF_CUI, Adresa, Telefon, Fax, Email, PersContact, ProduseServicii, Observatii, ModificatDe, DataOraModificare) " &
                   "VALUES (N'" & sDenumire & "', '" & sCod & "', 'J40/2/2021', 'RO555', N'Str. Morii 4', '021', '', '', 'Ana', N'hârtie', '', 'admin', '2024-05-31 10:20:00')")
    End Sub

    <Fact>
    Public Sub AddAsksForTheNameThenSavesTheSupplier()
        Ui.Reset()
        Dim f = Deschide(MyProject.Forms.frmFurnizori)
        Ui.WhenShown(Of frmFurnizoriAdd)(Sub(a)
                                               ' The first click, with an empty name, must be
                                               ' refused with the only message asserted below,
                                               ' leaving the dialog open for the real save.
                                               a.Button2.PerformClick()
                                               a.TextBox1.Text = "Hârtia Bună SA"
                                               a.TextBox2.Text = "F-ADD"
                                               a.TextBox5.Text = "Maria"
                                               a.TextBox9.Text = "Bd. Unirii 9"
                                               a.TextBox10.Text = "hârtie, toner"
                                               a.Button2.PerformClick()
                                           End Sub)
        f.ToolStripButton6.PerformClick()
        ' Exactly one message is expected: the name warning, while the successful save itself
        ' shows nothing.
        Assert.Equal({"Introduceţi denumirea furnizorului!"}, Ui.Messages)
        Assert.Contains("Hârtia Bună SA", Valori(f.DataGridView1, 1))
        ' Four columns are checked in one concatenated value; ModificatDe must hold the user set
        ' in the constructor.
        Assert.Equal("Maria|Bd. Unirii 9|hârtie, toner|admin", db.Scalar("SELECT PersContact + '|' + Adresa + '|' + ProduseServicii + '|' + ModificatDe FROM Furnizori WHERE Cod='F-ADD'"))
        f.Close()
    End Sub

    <Fact>
    Public Sub EditSavesTheChangedEmail()
        Ui.Reset()
        Furnizor("Furnizor de Modificat", "F-EDIT")
        Dim f = Deschide(MyProject.Forms.frmFurnizori)
        ' Column 2 of the grid holds the supplier code, so this selects the seeded row for the
        ' edit button to act on.
        Selecteaza(f.DataGridView1, 2, "F-EDIT")
        Ui.WhenShown(Of frmFurnizoriAdd)(Sub(a)
                                               ' The edit dialog must open already filled from the
                                               ' selected supplier.
                                               Assert.Equal("Furnizor de Modificat", a.TextBox1.Text)
                                               Scrie(a.TextBox8, "vanzari@furnizor.ro")
                                               a.Button2.PerformClick()
                                           End Sub)
        f.ToolStripButton7.PerformClick()
        ' A successful edit records no message at all.
        Assert.Empty(Ui.Messages)
        Assert.Equal("vanzari@furnizor.ro", db.Scalar("SELECT Email FROM Furnizori WHERE Cod='F-EDIT'"))
        f.Close()
    End Sub

    <Fact>
    Public Sub SearchShowsOnlyTheMatchingSuppliers()
        Ui.Reset()
        Furnizor("Furnizor Căutat", "F-CAUT")
        Furnizor("Alt Furnizor", "F-ALT")
        Dim f = Deschide(MyProject.Forms.frmFurnizori)
        f.ToolStripButton12.PerformClick()
        ' Lower-case "caut" must leave exactly F-CAUT in the grid; F-ALT and any rows left by
        ' other tests must not match.
        f.ToolStripTextBox2.Text = "caut"
        f.ToolStripButton70.PerformClick()
        Assert.Equal({"F-CAUT"}, Valori(f.DataGridView1, 2))
        f.Close()
    End Sub

    <Fact>
    Public Sub DeleteAsksThenRemovesTheSupplier()
        Ui.Reset()
        Furnizor("Furnizor de Şters", "F-STERS")
        Dim f = Deschide(MyProject.Forms.frmFurnizori)
        Selecteaza(f.DataGridView1, 2, "F-STERS")
        ' The confirmation answer is set before the delete click, so the prompt is answered Yes
        ' and the row is removed.
        Ui.MessageAnswer = DialogResult.Yes
        f.ToolStripButton8.PerformClick()
        ' The prompt quotes the name of the selected supplier, diacritics included.
        Assert.Equal({"Doriţi să ştergeţi furnizorul 'Furnizor de Şters'?"}, Ui.Messages)
        Assert.Equal(0, db.Scalar("SELECT COUNT(*) FROM Furnizori WHERE Cod='F-STERS'"))
        f.Close()
    End Sub

    <Fact>
    Public Sub ImportAddsTheRowsOfTheSpreadsheet()
        Ui.Reset()
        ' A header row followed by three data rows; "-" values are kept as literal text, as the
        ' checks on F-IMP3 show.
        Dim sFisier = FisierImport({"Denumire", "Cod", "Nr. ordine Registrul Comertului", "CIF/CUI", "Adresa", "Telefon", "Fax", "E-mail", "Persoana de contact", "Produse/servicii", "Observatii"},
                                   {"Furnizor Importat", "F-IMP", "J12/9/2018", "RO777", "Str. Nouă 5", "0259", "-", "fi@x.ro", "Dan", "cherestea", "-"},
                                   {"Furnizor Fără Fax", "F-IMP2", "J12/10/2018", "RO778", "Str. Veche 6", "", "(lipsa)", "f2@x.ro", "Ion", "lemn", "plată la 30 zile"},
                                   {"Furnizor Complet", "F-IMP3", "J12/11/2018", "RO779", "Str. Lungă 7", "0260", "0261", "f3@x.ro", "Eva", "sticlă", "-"})
        'al doilea furnizor nu are telefon (celula fara text) si nici fax (celula lipsa; cea de dupa ea are ss:Index, ca la Excel)
        IO.File.WriteAllText(sFisier, IO.File.ReadAllText(sFisier).Replace("<Cell><Data ss:Type=""String"">(lipsa)</Data></Cell><Cell>", "<Cell ss:Index=""8"">"))
        Dim f = Deschide(MyProject.Forms.frmFurnizori)
        Importa(Of frmFurnizoriImp)(Sub() f.ToolStripButton9.PerformClick(), sFisier)
        ' The first warning comes from an import attempt made before a file is chosen; the count
        ' of 3 includes the row with the missing cells.
        Assert.Equal({"Selectaţi fişierul de importat!", "Importul datelor a fost efectuat!" & vbCrLf & "Au fost adăugate 3 înregistrări!"}, Ui.Messages)
        Assert.Equal("RO777|Dan|cherestea", db.Scalar("SELECT CIF_CUI + '|' + PersContact + '|' + ProduseServicii FROM Furnizori WHERE Cod='F-IMP'"))
        ' The empty phone cell and the missing fax cell must both land as empty strings;
        ' ss:Index="8" on the next cell keeps E-mail in its own eighth column.
        Assert.Equal("||f2@x.ro|plată la 30 zile", db.Scalar("SELECT Telefon + '|' + Fax + '|' + Email + '|' + Observatii FROM Furnizori WHERE Cod='F-IMP2'"))
        ' A complete row serves as the control: its fax and the literal "-" in Observatii come
        ' through unchanged.
        Assert.Equal("0260|0261|f3@x.ro|-", db.Scalar("SELECT Telefon + '|' + Fax + '|' + Email + '|' + Observatii FROM Furnizori WHERE Cod='F-IMP3'"))
        Assert.Contains("Furnizor Importat", Valori(f.DataGridView1, 1))
        f.Close()
    End Sub

    <Fact>
    Public Sub ExportWritesTheSpreadsheet()
        Ui.Reset()
        Furnizor("Furnizor Exportat", "F-EXP")
        Dim f = Deschide(MyProject.Forms.frmFurnizori)
        ' The export is expected as an .xml spreadsheet, and its text is returned for checking.
        Dim x = Exporta(Sub() f.ToolStripButton2.PerformClick(), ".xml")
        ' Name and code must sit in adjacent cells, in the grid's column order.
        Assert.Contains("<Data ss:Type=""String"">Furnizor Exportat</Data></Cell><Cell><Data ss:Type=""String"">F-EXP</Data>", x)
        f.Close()
    End Sub

    <Fact>
    Public Sub PrintSendsTheListToThePrinter()
        Ui.Reset()
        Furnizor("Furnizor Tiparit", "F-TIP")
        Dim f = Deschide(MyProject.Forms.frmFurnizori)
        Dim sText = Tipareste(Of frmFurnizoriTip)(Sub() f.ToolStripButton11.PerformClick(), Sub(p) p.ToolStripButton1.PerformClick(), "Furnizor Tiparit")
        ' The CIF comes only from the seeding helper, so finding it shows that the printout
        ' carries the supplier's other columns, not just the name passed to Tipareste.
        Assert.Contains("RO555", sText)
        f.Close()
    End Sub
End Class
