Imports System.IO
Imports ixmeLia.My

'Nomenclatorul de clienti (frmClienti cu frmClientiAdd, frmClientiImp si frmClientiTip), prin butoanele ferestrelor
<Collection("Database")>
Public Class ClientiTests

    ''' <summary>
    ''' Shared database fixture. Rows inserted here stay for later tests, so each test finds its own
    ''' rows by its own CIF value.
    ''' </summary>
    Private ReadOnly db As DatabaseFixture

    Public Sub New(fixture As DatabaseFixture)
        db = fixture
        ' A new instance is built for each test. admin is also the name that the tests later check
        ' in ModificatDe.
        General.sUtilizatorCurent = "admin"
    End Sub

    'Un client asa cum il lasa fereastra de adaugare (campurile goale sunt texte goale)
    Private Sub Client(sDenumire As String, sCIF As String)
        ' Values are pasted into quoted SQL literals, so sDenumire and sCIF must not contain a
        ' single quote. The CIF is what the tests look for in column 3 of the grid.
        db.Scalar("INSERT INTO Clienti (Denumire, NrRegCom, CIF_CNP, Sediul, Judetul, Contul, Banca, PersoanaDeContact, Telefon, Fax, Email, Observatii, ModificatDe, DataOraModificare) " &
                   "VALUES (N'" & sDenumire & "', 'J40/1/2020', '" & sCIF & "', N'Str. Lungă 1', N'Cluj', '', '', '', '0264', '', '', '', 'admin', '2024-05-31 10:20:00')")
    End Sub

    <Fact>
    Public Sub AddAsksForTheNameThenSavesTheClient()
        Ui.Reset()
        Dim f = Deschide(MyProject.Forms.frmClienti)
        ' Registered before ToolStripButton6 opens the add form. The first Save, with the name
        ' still empty, must only prompt. The second Save, after the fields are filled, stores the
        ' client.
        Ui.WhenShown(Of frmClientiAdd)(Sub(a)
                                             a.Button2.PerformClick()
                                             a.TextBox1.Text = "Ţesătoria Nouă SRL"
                                             a.TextBox3.Text = "RO1234567"
                                             a.ComboBox1.Text = "Cluj"
                                             a.TextBox10.Text = "Str. Fabricii 3"
                                             a.TextBox9.Text = "office@tesatoria.ro"
                                             a.Button2.PerformClick()
                                         End Sub)
        f.ToolStripButton6.PerformClick()
        ' A single prompt means the second Save passed validation.
        Assert.Equal({"Introduceţi denumirea clientului!"}, Ui.Messages)
        Assert.Contains("Ţesătoria Nouă SRL", Valori(f.DataGridView1, 1))
        ' In SQL Server, '+' yields NULL if any column is NULL. So this also checks that none of
        ' the four fields was stored as NULL.
        Assert.Equal("Cluj|Str. Fabricii 3|office@tesatoria.ro|admin", db.Scalar("SELECT Judetul + '|' + Sediul + '|' + Email + '|' + ModificatDe FROM Clienti WHERE CIF_CNP='RO1234567'"))
        f.Close()
    End Sub

    <Fact>
    Public Sub EditSavesTheChangedPhone()
        Ui.Reset()
        Client("Client de Modificat", "RO2000001")
        Dim f = Deschide(MyProject.Forms.frmClienti)
        ' The edit button works on the selected row, so the row is first chosen by its CIF in
        ' column 3.
        Selecteaza(f.DataGridView1, 3, "RO2000001")
        Ui.WhenShown(Of frmClientiAdd)(Sub(a)
                                             Assert.Equal("Client de Modificat", a.TextBox1.Text)
                                             Scrie(a.TextBox7, "0722 111 222")
                                             a.Button2.PerformClick()
                                         End Sub)
        ' ToolStripButton7 opens the add form prefilled with the selected client, as the name
        ' check inside the handler shows.
        f.ToolStripButton7.PerformClick()
        ' No prompt appears, because the prefilled name satisfies validation.
        Assert.Empty(Ui.Messages)
        Assert.Equal("0722 111 222", db.Scalar("SELECT Telefon FROM Clienti WHERE CIF_CNP='RO2000001'"))
        f.Close()
    End Sub

    <Fact>
    Public Sub SearchShowsOnlyTheMatchingClients()
        Ui.Reset()
        Client("Client Căutat", "RO2000002")
        Client("Alt Client", "RO2000003")
        Dim f = Deschide(MyProject.Forms.frmClienti)
        ' ToolStripButton12 shows the search bar and ToolStripButton70 runs the search. Lower-case
        ' "căutat" must still match "Client Căutat".
        f.ToolStripButton12.PerformClick()
        f.ToolStripTextBox1.Text = "căutat"
        f.ToolStripButton70.PerformClick()
        ' A single CIF is left, which proves "Alt Client" and the other clients were filtered out.
        Assert.Equal({"RO2000002"}, Valori(f.DataGridView1, 3))
        f.Close()
    End Sub

    <Fact>
    Public Sub DeleteAsksThenRemovesTheClient()
        Ui.Reset()
        Client("Client de Şters", "RO2000004")
        Dim f = Deschide(MyProject.Forms.frmClienti)
        Selecteaza(f.DataGridView1, 3, "RO2000004")
        ' Set before the click, so the confirmation returns Yes and the deletion goes ahead.
        Ui.MessageAnswer = DialogResult.Yes
        f.ToolStripButton8.PerformClick()
        Assert.Equal({"Doriţi să ştergeţi clientul 'Client de Şters'?"}, Ui.Messages)
        Assert.Equal(0, db.Scalar("SELECT COUNT(*) FROM Clienti WHERE CIF_CNP='RO2000004'"))
        ' The grid must be reloaded after deletion, not just the table.
        Assert.DoesNotContain("RO2000004", Valori(f.DataGridView1, 3))
        f.Close()
    End Sub

    <Fact>
    Public Sub ImportAddsTheRowsOfTheSpreadsheet()
        Ui.Reset()
        ' A header row plus three data rows: "-" cells in the first, empty cells in the second and
        ' every cell filled in the third. This checks that each kind of cell lands in its own
        ' column.
        Dim sFisier = FisierImport({"Denumire", "Nr. ordine Registrul Comertului", "CIF/CNP", "Sediul", "Judetul", "Contul", "Banca", "Persoana de contact", "Telefon", "Fax", "E-mail", "Observatii"},
                                   {"Client Importat", "J12/7/2019", "RO2000005", "Str. Mică 2", "Alba", "RO49AAAA1B31007593840000", "Banca X", "Ion", "0258", "-", "ci@x.ro", "-"},
                                   {"Client Fără Cont", "J12/8/2019", "RO2000013", "Str. Lată 3", "Alba", "", "", "Ana", "0259", "", "cf@x.ro", "-"},
                                   {"Client Complet", "J12/9/2019", "RO2000014", "Str. Îngustă 4", "Sibiu", "RO49AAAA1B31007593840001", "Banca Y", "Vlad", "0269", "0268", "cc@x.ro", "plată lunară"})
        Dim f = Deschide(MyProject.Forms.frmClienti)
        Importa(Of frmClientiImp)(Sub() f.ToolStripButton9.PerformClick(), sFisier)
        ' The expected texts are the import form's file prompt and then the summary. The count is
        ' 3 because the three data rows are counted and the header row is not.
        Assert.Equal({"Selectaţi fişierul de importat!", "Importul datelor a fost efectuat!" & vbCrLf & "Au fost adăugate 3 înregistrări!"}, Ui.Messages)
        Assert.Equal("Alba|ci@x.ro", db.Scalar("SELECT Judetul + '|' + Email FROM Clienti WHERE CIF_CNP='RO2000005'"))
        'contul, banca si faxul goale raman goale, iar randul de dupa ele isi pastreaza coloanele
        Assert.Equal("||Ana||cf@x.ro", db.Scalar("SELECT Contul + '|' + Banca + '|' + PersoanaDeContact + '|' + Fax + '|' + Email FROM Clienti WHERE CIF_CNP='RO2000013'"))
        ' The fully filled row checks that the last columns, such as Fax and Observatii, keep
        ' their own values.
        Assert.Equal("Sibiu|Banca Y|0268|plată lunară", db.Scalar("SELECT Judetul + '|' + Banca + '|' + Fax + '|' + Observatii FROM Clienti WHERE CIF_CNP='RO2000014'"))
        Assert.Contains("Client Importat", Valori(f.DataGridView1, 1))
        f.Close()
    End Sub

    <Fact>
    Public Sub ImportWithTheHeaderOptionOffKeepsTheFirstCell()
        Ui.Reset()
        ' There is no header row here. Passing False turns the header option off, so the first row
        ' is read as data and its first cell becomes Denumire.
        Dim sFisier = FisierImport({"Client Fără Cap", "J05/3/2021", "RO2000009", "Str. Mare 4", "Bihor", "-", "-", "-", "0259", "-", "fc@x.ro", "-"})
        Dim f = Deschide(MyProject.Forms.frmClienti)
        Importa(Of frmClientiImp)(Sub() f.ToolStripButton9.PerformClick(), sFisier, False)
        Assert.Equal({"Selectaţi fişierul de importat!", "Importul datelor a fost efectuat!" & vbCrLf & "Au fost adăugate 1 înregistrări!"}, Ui.Messages)
        Assert.Equal("Client Fără Cap|Bihor|fc@x.ro", db.Scalar("SELECT Denumire + '|' + Judetul + '|' + Email FROM Clienti WHERE CIF_CNP='RO2000009'"))
        f.Close()
    End Sub

    <Fact>
    Public Sub ImportTakesTheLastRowWhenNoTextFollowsIt()
        Ui.Reset()
        Dim sFisier = FisierImport({"Denumire", "Nr. ordine Registrul Comertului", "CIF/CNP", "Sediul", "Judetul", "Contul", "Banca", "Persoana de contact", "Telefon", "Fax", "E-mail", "Observatii"},
                                   {"Client Ultim", "J05/4/2021", "RO2000010", "Str. Mică 9", "Arad", "-", "-", "-", "0257", "-", "cu@x.ro", "-"})
        'foaia fara text dupa tabel (optiunile foii fara valori)
        File.WriteAllText(sFisier, File.ReadAllText(sFisier).Replace("<ProtectObjects>False</ProtectObjects>", "<Selected/>"))
        Dim f = Deschide(MyProject.Forms.frmClienti)
        Importa(Of frmClientiImp)(Sub() f.ToolStripButton9.PerformClick(), sFisier)
        ' One record is added, so the single data row is read even though the sheet options carry
        ' no values.
        Assert.Equal({"Selectaţi fişierul de importat!", "Importul datelor a fost efectuat!" & vbCrLf & "Au fost adăugate 1 înregistrări!"}, Ui.Messages)
        Assert.Equal("Client Ultim|Arad", db.Scalar("SELECT Denumire + '|' + Judetul FROM Clienti WHERE CIF_CNP='RO2000010'"))
        f.Close()
    End Sub

    <Fact>
    Public Sub ExportedSpreadsheetImportsBack()
        Ui.Reset()
        Client("Popescu & Fiul <Nord>", "RO2000011")
        Dim f = Deschide(MyProject.Forms.frmClienti)
        ' A GUID in "N" format gives each run its own export file in the temp folder.
        Dim sFisier = Path.Combine(Path.GetTempPath(), "ixmeLia-export-" & Guid.NewGuid().ToString("N") & ".xml")
        Ui.WhenFileDialog(sFisier)
        f.ToolStripButton2.PerformClick()
        ' Read after the export and before the import. Every client in the table at that point was
        ' exported, so the import must add nClienti rows, all with ClientID above nUltim. For
        ' example, 40 clients with a top ID of 120 mean 40 new rows, all above 120.
        Dim nUltim = CInt(db.Scalar("SELECT MAX(ClientID) FROM Clienti"))
        Dim nClienti = CInt(db.Scalar("SELECT COUNT(*) FROM Clienti"))
        ' Finally deletes the copies even when an assertion fails, so later tests see no doubled
        ' clients.
        Try
            Importa(Of frmClientiImp)(Sub() f.ToolStripButton9.PerformClick(), sFisier)
            Assert.Equal({"Selectaţi fişierul de importat!", "Importul datelor a fost efectuat!" & vbCrLf & "Au fost adăugate " & nClienti & " înregistrări!"}, Ui.Messages)
            ' The name holds & and <, which must survive the XML export and be read back intact.
            ' @p0 binds nUltim, so only the re-imported copy can match.
            Assert.Equal("RO2000011|Cluj", db.Scalar("SELECT CIF_CNP + '|' + Judetul FROM Clienti WHERE ClientID > @p0 AND Denumire = N'Popescu & Fiul <Nord>'", nUltim))
        Finally
            'clientii adaugati de import sunt copii ale celor exportati
            db.Scalar("DELETE FROM Clienti WHERE ClientID > @p0", nUltim)
            f.Close()
        End Try
    End Sub

    <Fact>
    Public Sub DeleteKeyKeepsTheClientWithoutTheDeleteRight()
        Ui.Reset()
        Client("Client Păstrat", "RO2000012")
        Dim f = Deschide(MyProject.Forms.frmClienti)
        'ca la incarcare pentru un utilizator normal fara dreptul "Sterge"
        f.ToolStripButton8.Enabled = False
        ' With the delete button disabled, the Delete key in the grid must not delete the client
        ' either.
        Try
            Selecteaza(f.DataGridView1, 3, "RO2000012")
            Ui.MessageAnswer = DialogResult.Yes
            'tasta Delete in grila
            GetType(Control).GetMethod("OnKeyDown", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(f.DataGridView1, {New KeyEventArgs(Keys.Delete)})
            ' OnKeyDown is protected, hence the call through reflection. DoEvents runs anything
            ' the key press queued before the row count is checked.
            Application.DoEvents()
            Assert.Empty(Ui.Messages)
            Assert.Equal(1, db.Scalar("SELECT COUNT(*) FROM Clienti WHERE CIF_CNP='RO2000012'"))
        Finally
            f.Close()
        End Try
    End Sub

    <Fact>
    Public Sub ExportWritesTheSpreadsheet()
        Ui.Reset()
        Client("Client Exportat", "RO2000006")
        Dim f = Deschide(MyProject.Forms.frmClienti)
        ' Exporta returns the written .xml text. The adjacent cells prove that Denumire, NrRegCom
        ' and CIF_CNP are exported in that order, each as a String cell.
        Dim x = Exporta(Sub() f.ToolStripButton2.PerformClick(), ".xml")
        Assert.Contains("<Data ss:Type=""String"">Client Exportat</Data></Cell><Cell><Data ss:Type=""String"">J40/1/2020</Data></Cell><Cell><Data ss:Type=""String"">RO2000006</Data>", x)
        f.Close()
    End Sub

    <Fact>
    Public Sub PrintSendsTheListToThePrinter()
        Ui.Reset()
        Client("Client Tiparit", "RO2000007")
        Dim f = Deschide(MyProject.Forms.frmClienti)
        ' ToolStripButton11 opens frmClientiTip, whose ToolStripButton1 prints. The third argument
        ' is this client's CIF, and the client's name must appear in the result.
        Dim sText = Tipareste(Of frmClientiTip)(Sub() f.ToolStripButton11.PerformClick(), Sub(p) p.ToolStripButton1.PerformClick(), "RO2000007")
        Assert.Contains("Client Tiparit", sText)
        f.Close()
    End Sub
End Class
