Imports ixmeLia.My

'Nomenclatorul de angajati (frmAngajati cu frmAngajatiAdd, frmAngajatiImp, frmAngajatiTip si frmStatTip pentru actele
'scanate), prin butoanele ferestrelor
<Collection("Database")>
Public Class AngajatiTests

    Private ReadOnly db As DatabaseFixture

    ''' <summary>
    ''' The current user set here is what the add test later reads back as ModificatDe.
    ''' </summary>
    Public Sub New(fixture As DatabaseFixture)
        db = fixture
        General.sUtilizatorCurent = "admin"
    End Sub

    'Un angajat ca dupa import: pozele sunt siruri goale
    Private Sub Angajat(sNume As String, sMarca As String)
        ' Inserts the employee straight into the table, bypassing the forms, with empty varbinary
        ' pictures as an import leaves them. Each test uses its own NrMarca, so its queries find
        ' only its row.
        db.Scalar("INSERT INTO Angajati (NumePrenume, Functia, NrMarca, CIBI_Seria, CIBI_Numarul, CNP, Adresa, TelefonFix, TelefonMobil, Email, PC_Check, PC_Seria, PC_Categoria, Mentiuni, Poza, ImagineCI, ImaginePC, ModificatDe, DataOraModificare) " &
                   "VALUES (N'" & sNume & "', N'şofer', '" & sMarca & "', 'IS', '123456', '1800101223344', N'Iaşi', '', '0744', '', 0, '', '', '', CAST('' AS varbinary(max)), CAST('' AS varbinary(max)), CAST('' AS varbinary(max)), 'admin', '2024-05-31 10:20:00')")
    End Sub

    <Fact>
    Public Sub AddChecksNameAndLicenceThenSavesTheEmployee()
        Ui.Reset()
        Dim f = Deschide(MyProject.Forms.frmAngajati)
        ' The handler runs when the add window opens. The first Save click has no name, which
        ' gives the first message. The second has CheckBox1 checked but no licence series, which
        ' gives the second. The third saves.
        Ui.WhenShown(Of frmAngajatiAdd)(Sub(a)
                                              a.Button2.PerformClick()
                                              a.TextBox1.Text = "Angajat Adăugat"
                                              a.TextBox3.Text = "M-ADD"
                                              a.CheckBox1.Checked = True
                                              a.Button2.PerformClick()
                                              a.TextBox14.Text = "B"
                                              a.TextBox13.Text = "B, C"
                                              a.Button2.PerformClick()
                                          End Sub)
        f.ToolStripButton6.PerformClick()
        ' Exactly these two messages in this order, so the third, complete click raised none.
        Assert.Equal({"Introduceţi numele și prenumele angajatului!", "Introduceţi seria permisului de conducere!"}, Ui.Messages)
        Assert.Contains("Angajat Adăugat", Valori(f.DataGridView1, 1))
        ' PC_Categoria comes from TextBox13 and ModificatDe from the current user, joined as "B,
        ' C|admin".
        Assert.Equal("B, C|admin", db.Scalar("SELECT PC_Categoria + '|' + ModificatDe FROM Angajati WHERE NrMarca='M-ADD'"))
        f.Close()
    End Sub

    <Fact>
    Public Sub EditOfAnImportedEmployeeSavesTheChangedFunction()
        Ui.Reset()
        Angajat("Angajat de Modificat", "M-EDIT")
        Dim f = Deschide(MyProject.Forms.frmAngajati)
        ' Selects the row whose column 3 (the NrMarca) is M-EDIT, so the edit button opens that
        ' employee.
        Selecteaza(f.DataGridView1, 3, "M-EDIT")
        Ui.WhenShown(Of frmAngajatiAdd)(Sub(a)
                                              Assert.Equal("Angajat de Modificat", a.TextBox1.Text)
                                              Scrie(a.TextBox2, "dispecer")
                                              a.Button2.PerformClick()
                                          End Sub)
        f.ToolStripButton7.PerformClick()
        Assert.Empty(Ui.Messages)
        Assert.Equal("dispecer", db.Scalar("SELECT Functia FROM Angajati WHERE NrMarca='M-EDIT'"))
        f.Close()
    End Sub

    <Fact>
    Public Sub SearchShowsOnlyTheMatchingEmployees()
        Ui.Reset()
        Angajat("Angajat Căutat", "M-CAUT")
        Angajat("Alt Angajat", "M-ALT")
        Dim f = Deschide(MyProject.Forms.frmAngajati)
        ' The exact comparison means "căutat" must match only Angajat Căutat, and no employee left
        ' by other tests, such as Alt Angajat.
        f.ToolStripButton12.PerformClick()
        f.ToolStripTextBox1.Text = "căutat"
        f.ToolStripButton70.PerformClick()
        Assert.Equal({"M-CAUT"}, Valori(f.DataGridView1, 3))
        f.Close()
    End Sub

    <Fact>
    Public Sub DeleteAsksThenRemovesTheEmployee()
        Ui.Reset()
        Angajat("Angajat de Şters", "M-STERS")
        Dim f = Deschide(MyProject.Forms.frmAngajati)
        Selecteaza(f.DataGridView1, 3, "M-STERS")
        ' The Yes answer confirms the deletion, and the confirmation question must be the only
        ' message.
        Ui.MessageAnswer = DialogResult.Yes
        f.ToolStripButton8.PerformClick()
        Assert.Equal({"Doriţi să ştergeţi angajatul 'Angajat de Şters'?"}, Ui.Messages)
        Assert.Equal(0, db.Scalar("SELECT COUNT(*) FROM Angajati WHERE NrMarca='M-STERS'"))
        f.Close()
    End Sub

    <Fact>
    Public Sub ImportAddsTheRowsOfTheSpreadsheet()
        Ui.Reset()
        ' Header row plus three rows. The second row has an empty function and an empty licence
        ' date, so a shifted column would show in the row after it.
        Dim sFisier = FisierImport({"Numele și prenumele", "Funcția", "Nr. marcă", "C.I. / B.I. seria", "C.I. / B.I. numărul", "CNP", "Adresă", "Telefon fix", "Telefon mobil", "E-mail", "Permis de conducere", "Permis de conducere - seria", "Permis de conducere - categoria", "Permis de conducere - data eliberării", "Mențiuni"},
                                   {"Angajat Importat", "mecanic", "M-IMP", "CJ", "654321", "1900202334455", "Cluj", "-", "0755", "-", "True", "B1", "B", "15.03.2010", "-"},
                                   {"Angajat Fără Funcţie", "", "M-IMP2", "CJ", "111222", "1900202334466", "Dej", "-", "0756", "-", "False", "-", "-", "", "-"},
                                   {"Angajat Complet", "şofer", "M-IMP3", "CJ", "333444", "1900202334477", "Turda", "0264", "0757", "a3@x.ro", "True", "C3", "C", "20.06.2015", "tura 2"})
        Dim f = Deschide(MyProject.Forms.frmAngajati)
        ' The import must first report that no file was selected, then report 3 added rows.
        Importa(Of frmAngajatiImp)(Sub() f.ToolStripButton9.PerformClick(), sFisier)
        Assert.Equal({"Selectaţi fişierul de importat!", "Importul datelor a fost efectuat!" & vbCrLf & "Au fost adăugate 3 înregistrări!"}, Ui.Messages)
        Assert.Equal("mecanic|B1", db.Scalar("SELECT Functia + '|' + PC_Seria FROM Angajati WHERE NrMarca='M-IMP'"))
        'functia si data permisului goale raman goale, iar randul de dupa ele isi pastreaza coloanele
        Assert.Equal("|111222|0756|1", db.Scalar("SELECT Functia + '|' + CIBI_Numarul + '|' + TelefonMobil + '|' + CAST(COUNT(*) AS varchar) FROM Angajati WHERE NrMarca='M-IMP2' AND PC_DataElib IS NULL GROUP BY Functia, CIBI_Numarul, TelefonMobil"))
        ' The third row checks columns both before and after the second row's empty cells.
        Assert.Equal("şofer|C3|tura 2", db.Scalar("SELECT Functia + '|' + PC_Seria + '|' + Mentiuni FROM Angajati WHERE NrMarca='M-IMP3'"))
        Assert.Contains("Angajat Importat", Valori(f.DataGridView1, 1))
        f.Close()
    End Sub

    <Fact>
    Public Sub ExportWritesTheSpreadsheet()
        Ui.Reset()
        Angajat("Angajat Exportat", "M-EXP")
        Dim f = Deschide(MyProject.Forms.frmAngajati)
        ' The export is checked as the file text written with the .xml extension. Name, function
        ' and NrMarca must sit in three adjacent String cells in that order.
        Dim x = Exporta(Sub() f.ToolStripButton2.PerformClick(), ".xml")
        Assert.Contains("<Data ss:Type=""String"">Angajat Exportat</Data></Cell><Cell><Data ss:Type=""String"">şofer</Data></Cell><Cell><Data ss:Type=""String"">M-EXP</Data>", x)
        f.Close()
    End Sub

    <Fact>
    Public Sub PrintSendsTheListToThePrinter()
        Ui.Reset()
        Angajat("Angajat Tiparit", "M-TIP")
        Dim f = Deschide(MyProject.Forms.frmAngajati)
        ' The printed text must contain the CNP of the employee seeded for this test.
        Dim sText = Tipareste(Of frmAngajatiTip)(Sub() f.ToolStripButton11.PerformClick(), Sub(p) p.ToolStripButton1.PerformClick(), "M-TIP")
        Assert.Contains("1800101223344", sText)
        f.Close()
    End Sub
End Class
