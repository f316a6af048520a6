Imports ixmeLia.My

'Nomenclatorul de produse si servicii (frmPS cu frmPSAdd, frmPSImp si frmPSTip), prin butoanele ferestrelor
<Collection("Database")>
Public Class PSTests

    Private ReadOnly db As DatabaseFixture

    ''' <summary>
    ''' Set before each test because a login in MainTests changes this shared global to another
    ''' user.
    ''' </summary>
    Public Sub New(fixture As DatabaseFixture)
        db = fixture
        General.sUtilizatorCurent = "admin"
    End Sub

    ''' <summary>
    ''' Inserts a product with unit buc and price 12.5; each test passes its own code, so lookups by
    ''' Cod and Selecteaza match only its row.
    ''' </summary>
    Private Sub Produs(sDenumire As String, sCod As String)
        db.Scalar("INSERT INTO ProduseServicii (Denumire, Cod, UnitateMasura, PretUnitar, Observatii, ModificatDe, DataOraModificare) " &
                   "VALUES (N'" & sDenumire & "', '" & sCod & "', 'buc', 12.5, '', 'admin', '2024-05-31 10:20:00')")
    End Sub

    <Fact>
    Public Sub AddAsksForTheNameThenSavesAndSelectsTheProduct()
        Ui.Reset()
        ' Deschide shows the list as a modeless window and pumps messages, so the grid has loaded
        ' before any button is clicked.
        Dim f = Deschide(MyProject.Forms.frmPS)
        ' Runs when the add dialog appears: the first Button2 click with an empty name must
        ' produce the validation message, then the fields are filled and Button2 saves.
        Ui.WhenShown(Of frmPSAdd)(Sub(a)
                                        a.Button2.PerformClick()
                                        a.TextBox1.Text = "Hârtie A4"
                                        a.TextBox3.Text = "P-ADD"
                                        a.ComboBox1.Text = "top"
                                        a.NumericUpDown2.Value = 23.75D
                                        a.Button2.PerformClick()
                                    End Sub)
        ' The assertions below rely on the dialog having been handled and closed before this click
        ' returns.
        f.ToolStripButton6.PerformClick()
        ' Exactly one message, the empty-name warning; the save itself shows nothing.
        Assert.Equal({"Introduceţi denumirea produsului/serviciului!"}, Ui.Messages)
        ' The list selects the newly saved product, and column 1 holds its name.
        Assert.Equal("Hârtie A4", f.DataGridView1.SelectedCells(1).Value)
        ' Reading 23.75 back from the database shows that the price was saved there, not only in
        ' the grid.
        Assert.Equal(23.75D, CDec(db.Scalar("SELECT PretUnitar FROM ProduseServicii WHERE Cod='P-ADD'")))
        f.Close()
    End Sub

    <Fact>
    Public Sub EditSavesTheChangedPrice()
        Ui.Reset()
        Produs("Produs de Modificat", "P-EDIT")
        Dim f = Deschide(MyProject.Forms.frmPS)
        ' Column 2 holds the code; the selected row decides which product the edit button opens.
        Selecteaza(f.DataGridView1, 2, "P-EDIT")
        ' The dialog must open already filled with the selected product before the new price,
        ' 99.9, is saved.
        Ui.WhenShown(Of frmPSAdd)(Sub(a)
                                        Assert.Equal("Produs de Modificat", a.TextBox1.Text)
                                        a.NumericUpDown2.Value = 99.9D
                                        a.Button2.PerformClick()
                                    End Sub)
        f.ToolStripButton7.PerformClick()
        Assert.Empty(Ui.Messages)
        Assert.Equal(99.9D, CDec(db.Scalar("SELECT PretUnitar FROM ProduseServicii WHERE Cod='P-EDIT'")))
        f.Close()
    End Sub

    <Fact>
    Public Sub SearchShowsOnlyTheMatchingProducts()
        Ui.Reset()
        Produs("Produs Căutat", "P-CAUT")
        Produs("Alt Produs", "P-ALT")
        Dim f = Deschide(MyProject.Forms.frmPS)
        f.ToolStripButton12.PerformClick()
        ' The search text is lower case while the product name starts with a capital letter, so
        ' the match must ignore case.
        f.ToolStripTextBox1.Text = "căutat"
        f.ToolStripButton70.PerformClick()
        ' Only the matching code remains; P-ALT, inserted above, must be filtered out.
        Assert.Equal({"P-CAUT"}, Valori(f.DataGridView1, 2))
        f.Close()
    End Sub

    <Fact>
    Public Sub DeleteAsksThenRemovesTheProduct()
        Ui.Reset()
        Produs("Produs de Şters", "P-STERS")
        Dim f = Deschide(MyProject.Forms.frmPS)
        Selecteaza(f.DataGridView1, 2, "P-STERS")
        ' Answers Yes to the confirmation so that the delete goes ahead.
        Ui.MessageAnswer = DialogResult.Yes
        f.ToolStripButton8.PerformClick()
        Assert.Equal({"Doriţi să ştergeţi produsul/serviciul 'Produs de Şters'?"}, Ui.Messages)
        ' A count of 0 confirms the row left the database, not only the grid.
        Assert.Equal(0, db.Scalar("SELECT COUNT(*) FROM ProduseServicii WHERE Cod='P-STERS'"))
        f.Close()
    End Sub

    <Fact>
    Public Sub ImportAddsTheRowsOfTheSpreadsheet()
        Ui.Reset()
        ' The first row is the header. Prices use a decimal comma, so "7,25" must import as 7.25,
        ' and the second data row has an empty unit and empty notes.
        Dim sFisier = FisierImport({"Denumire", "Cod", "Unitate de măsură", "Preţ unitar", "Observaţii"},
                                   {"Produs Importat", "P-IMP", "kg", "7,25", "-"},
                                   {"Serviciu Fără Unitate", "P-IMP2", "", "40", ""},
                                   {"Produs Complet", "P-IMP3", "buc", "3,5", "fragil"})
        Dim f = Deschide(MyProject.Forms.frmPS)
        ' The first Button2 click inside Importa, made with no file chosen, gives the first
        ' expected message; the header row is skipped because bCapDeTabel defaults to True.
        Importa(Of frmPSImp)(Sub() f.ToolStripButton9.PerformClick(), sFisier)
        ' 3 rows are reported as added, because the header row is not counted.
        Assert.Equal({"Selectaţi fişierul de importat!", "Importul datelor a fost efectuat!" & vbCrLf & "Au fost adăugate 3 înregistrări!"}, Ui.Messages)
        Assert.Equal(7.25D, CDec(db.Scalar("SELECT PretUnitar FROM ProduseServicii WHERE Cod='P-IMP'")))
        'unitatea de masura si observatiile goale raman goale, iar randul de dupa ele isi pastreaza coloanele
        Assert.Equal("|", db.Scalar("SELECT UnitateMasura + '|' + Observatii FROM ProduseServicii WHERE Cod='P-IMP2'"))
        Assert.Equal(40D, CDec(db.Scalar("SELECT PretUnitar FROM ProduseServicii WHERE Cod='P-IMP2'")))
        Assert.Equal("buc|fragil", db.Scalar("SELECT UnitateMasura + '|' + Observatii FROM ProduseServicii WHERE Cod='P-IMP3'"))
        Assert.Contains("Produs Importat", Valori(f.DataGridView1, 1))
        f.Close()
    End Sub

    <Fact>
    Public Sub ExportWritesTheSpreadsheet()
        Ui.Reset()
        Produs("Produs Exportat", "P-EXP")
        Dim f = Deschide(MyProject.Forms.frmPS)
        ' The save dialog is answered with a temporary .xml path, and the file's text is returned.
        Dim x = Exporta(Sub() f.ToolStripButton2.PerformClick(), ".xml")
        ' Name, code and unit must sit in adjacent cells of one row, in that order.
        Assert.Contains("<Data ss:Type=""String"">Produs Exportat</Data></Cell><Cell><Data ss:Type=""String"">P-EXP</Data></Cell><Cell><Data ss:Type=""String"">buc</Data>", x)
        f.Close()
    End Sub

    <Fact>
    Public Sub PrintSendsTheListToThePrinter()
        Ui.Reset()
        Produs("Produs Tiparit", "P-TIP")
        Dim f = Deschide(MyProject.Forms.frmPS)
        ' The preview's ToolStripButton1 prints; the returned text is that of the PDF whose text
        ' contains P-TIP, or empty if no such PDF arrived.
        Dim sText = Tipareste(Of frmPSTip)(Sub() f.ToolStripButton11.PerformClick(), Sub(p) p.ToolStripButton1.PerformClick(), "P-TIP")
        Assert.Contains("Produs Tiparit", sText)
        f.Close()
    End Sub
End Class
