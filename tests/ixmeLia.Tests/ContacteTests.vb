Imports ixmeLia.My

'Nomenclatorul de contacte (frmContacte cu frmContacteAdd, frmContacteImp si frmContacteTip), prin butoanele ferestrelor
<Collection("Database")>
Public Class ContacteTests

    Private ReadOnly db As DatabaseFixture

    Public Sub New(fixture As DatabaseFixture)
        db = fixture
        General.sUtilizatorCurent = "admin"
    End Sub

    ''' <summary>
    ''' Values go into quoted SQL literals, so names and firms must not contain a single quote.
    ''' Firma is the key that the tests later select by, both in grid column 3 and in SQL.
    ''' </summary>
    Private Sub Contact(sNume As String, sFirma As String)
        db.Scalar("INSERT INTO Contacte (NumePrenume, Functia, Firma, Telefon_Firma, Telefon_Acasa, Telefon_Mobil, Fax, Email, Adresa, Observatii, ModificatDe, DataOraModificare) " &
                   "VALUES (N'" & sNume & "', N'director', N'" & sFirma & "', '021', '', '0744', '', 'c@x.ro', N'Iaşi', '', 'admin', '2024-05-31 10:20:00')")
    End Sub

    <Fact>
    Public Sub AddAsksForTheNameThenSavesTheContactWithItsPhoto()
        Ui.Reset()
        Dim f = Deschide(MyProject.Forms.frmContacte)
        ' The first Save, with the name empty, gives only the prompt. The second Save stores the
        ' contact.
        Ui.WhenShown(Of frmContacteAdd)(Sub(a)
                                              a.Button2.PerformClick()
                                              a.TextBox1.Text = "Ionescu Maria"
                                              a.TextBox3.Text = "Firma Adăugată"
                                              a.TextBox8.Text = "maria@firma.ro"
                                              a.Button2.PerformClick()
                                          End Sub)
        f.ToolStripButton6.PerformClick()
        Assert.Equal({"Introduceţi numele și prenumele contactului!"}, Ui.Messages)
        Assert.Contains("Ionescu Maria", Valori(f.DataGridView1, 1))
        Assert.Equal("maria@firma.ro|admin", db.Scalar("SELECT Email + '|' + ModificatDe FROM Contacte WHERE Firma=N'Firma Adăugată'"))
        ' No photo is chosen in the form, yet a non-empty Poza must still be saved.
        Assert.True(CInt(db.Scalar("SELECT DATALENGTH(Poza) FROM Contacte WHERE Firma=N'Firma Adăugată'")) > 0)
        f.Close()
    End Sub

    <Fact>
    Public Sub AddStoresThePhotoWithoutTrailingBytes()
        Ui.Reset()
        Dim f = Deschide(MyProject.Forms.frmContacte)
        ' The name is filled before the first Save, so no prompt is expected here.
        Ui.WhenShown(Of frmContacteAdd)(Sub(a)
                                              a.TextBox1.Text = "Pop Dan"
                                              a.TextBox3.Text = "Firma cu Poza"
                                              a.Button2.PerformClick()
                                          End Sub)
        f.ToolStripButton6.PerformClick()
        f.Close()
        'poza e un BMP: lungimea salvata e cea scrisa in antetul lui (octetii 2-5)
        Dim poza = CType(db.Scalar("SELECT Poza FROM Contacte WHERE Firma=N'Firma cu Poza'"), Byte())
        ' BitConverter.ToInt32 reads the four bytes from index 2 in machine byte order, which is
        ' little-endian on x86 and x64 hosts. For example, a stored array of 3126 bytes must
        ' declare 3126 there; any bytes after the image make Length larger and fail the check.
        Assert.Equal(BitConverter.ToInt32(poza, 2), poza.Length)
    End Sub

    <Fact>
    Public Sub EditSavesTheChangedFunction()
        Ui.Reset()
        Contact("Popescu Ion", "Firma de Modificat")
        Dim f = Deschide(MyProject.Forms.frmContacte)
        ' Column 3 of the grid holds the firm.
        Selecteaza(f.DataGridView1, 3, "Firma de Modificat")
        Ui.WhenShown(Of frmContacteAdd)(Sub(a)
                                              Assert.Equal("Popescu Ion", a.TextBox1.Text)
                                              Scrie(a.TextBox2, "contabil")
                                              a.Button2.PerformClick()
                                          End Sub)
        ' ToolStripButton7 opens the add form prefilled with the selected contact.
        f.ToolStripButton7.PerformClick()
        Assert.Empty(Ui.Messages)
        Assert.Equal("contabil", db.Scalar("SELECT Functia FROM Contacte WHERE Firma='Firma de Modificat'"))
        f.Close()
    End Sub

    <Fact>
    Public Sub SearchShowsOnlyTheMatchingContacts()
        Ui.Reset()
        Contact("Contact Căutat", "Firma Căutată")
        Contact("Alt Contact", "Altă Firmă")
        Dim f = Deschide(MyProject.Forms.frmContacte)
        f.ToolStripButton12.PerformClick()
        ' The search text goes into ToolStripTextBox3 and matches the firm, while the result is
        ' checked by the name in column 1.
        f.ToolStripTextBox3.Text = "căutată"
        f.ToolStripButton70.PerformClick()
        Assert.Equal({"Contact Căutat"}, Valori(f.DataGridView1, 1))
        f.Close()
    End Sub

    <Fact>
    Public Sub DeleteAsksThenRemovesTheContact()
        Ui.Reset()
        Contact("Contact de Şters", "Firma de Şters")
        Dim f = Deschide(MyProject.Forms.frmContacte)
        Selecteaza(f.DataGridView1, 3, "Firma de Şters")
        Ui.MessageAnswer = DialogResult.Yes
        f.ToolStripButton8.PerformClick()
        ' The confirmation quotes the contact's name, not its firm.
        Assert.Equal({"Doriţi să ştergeţi contactul 'Contact de Şters'?"}, Ui.Messages)
        Assert.Equal(0, db.Scalar("SELECT COUNT(*) FROM Contacte WHERE Firma=N'Firma de Şters'"))
        f.Close()
    End Sub

    <Fact>
    Public Sub ImportAddsTheRowsOfTheSpreadsheet()
        Ui.Reset()
        ' Ten columns. As for clients, the three rows hold "-" cells, empty cells and all cells
        ' filled.
        Dim sFisier = FisierImport({"Numele si prenumele", "Functia", "Firma", "Telefon firma", "Telefon acasa", "Telefon mobil", "Fax", "E-mail", "Adresa", "Observatii"},
                                   {"Contact Importat", "inginer", "Firma Importată", "0231", "-", "0755", "-", "ci@x.ro", "Suceava", "-"},
                                   {"Contact Fără Fax", "contabil", "Firma Fără Fax", "0232", "", "0756", "", "cf@x.ro", "Iaşi", "-"},
                                   {"Contact Complet", "director", "Firma Completă", "0233", "0234", "0757", "0235", "cc@x.ro", "Vaslui", "vineri"})
        Dim f = Deschide(MyProject.Forms.frmContacte)
        Importa(Of frmContacteImp)(Sub() f.ToolStripButton9.PerformClick(), sFisier)
        ' The count of 3 covers the data rows, not the header row.
        Assert.Equal({"Selectaţi fişierul de importat!", "Importul datelor a fost efectuat!" & vbCrLf & "Au fost adăugate 3 înregistrări!"}, Ui.Messages)
        Assert.Equal("inginer|Suceava", db.Scalar("SELECT Functia + '|' + Adresa FROM Contacte WHERE Firma=N'Firma Importată'"))
        'telefonul de acasa si faxul goale raman goale, iar randul de dupa ele isi pastreaza coloanele
        Assert.Equal("|0756||cf@x.ro|Iaşi", db.Scalar("SELECT Telefon_Acasa + '|' + Telefon_Mobil + '|' + Fax + '|' + Email + '|' + Adresa FROM Contacte WHERE Firma=N'Firma Fără Fax'"))
        ' The full row checks that the last three columns are not shifted.
        Assert.Equal("0235|Vaslui|vineri", db.Scalar("SELECT Fax + '|' + Adresa + '|' + Observatii FROM Contacte WHERE Firma=N'Firma Completă'"))
        Assert.Contains("Contact Importat", Valori(f.DataGridView1, 1))
        f.Close()
    End Sub

    <Fact>
    Public Sub ExportWritesTheSpreadsheet()
        Ui.Reset()
        Contact("Contact Exportat", "Firma Exportată")
        Dim f = Deschide(MyProject.Forms.frmContacte)
        Dim x = Exporta(Sub() f.ToolStripButton2.PerformClick(), ".xml")
        ' The cells for name, function and firm must appear side by side, in that order.
        Assert.Contains("<Data ss:Type=""String"">Contact Exportat</Data></Cell><Cell><Data ss:Type=""String"">director</Data></Cell><Cell><Data ss:Type=""String"">Firma Exportată</Data>", x)
        f.Close()
    End Sub

    <Fact>
    Public Sub PrintSendsTheListToThePrinter()
        Ui.Reset()
        Contact("Contact Tiparit", "Firma Tiparita")
        Dim f = Deschide(MyProject.Forms.frmContacte)
        Dim sText = Tipareste(Of frmContacteTip)(Sub() f.ToolStripButton11.PerformClick(), Sub(p) p.ToolStripButton1.PerformClick(), "Contact Tiparit")
        ' The print is filtered by the contact name, and the firm must be in the printed text.
        Assert.Contains("Firma Tiparita", sText)
        f.Close()
    End Sub
End Class
