Imports ixmeLia.My

'Nomenclatorul de delegati (frmDelegati cu frmDelegatiAdd, frmDelegatiImp si frmDelegatiTip), prin butoanele ferestrelor
<Collection("Database")>
Public Class DelegatiTests

    Private ReadOnly db As DatabaseFixture

    Public Sub New(fixture As DatabaseFixture)
        db = fixture
        ' Set before any form opens. The add test reads it back from ModificatDe as "admin".
        General.sUtilizatorCurent = "admin"
    End Sub

    ''' <summary>
    ''' Inserts a delegate straight into Delegati with series AB, an issuer, vehicle 'auto', vehicle
    ''' number IS-01-ABC and a fixed timestamp. Both arguments sit inside quotes, so neither may
    ''' contain an apostrophe. The name is an N'' literal so its diacritics survive.
    ''' </summary>
    Private Sub Delegat(sNume As String, sNumar As String)
        db.Scalar("INSERT INTO Delegati (Numele, SeriaBI_CI, NumarBI_CI, Eliberat, MijlocDeTransport, NumarMijlocDeTransport, ModificatDe, DataOraModificare) " &
                   "VALUES (N'" & sNume & "', 'AB', '" & sNumar & "', N'SPCLEP Iaşi', 'auto', 'IS-01-ABC', 'admin', '2024-05-31 10:20:00')")
    End Sub

    <Fact>
    Public Sub AddAsksForTheNameThenSavesTheDelegate()
        Ui.Reset()
        Dim f = Deschide(MyProject.Forms.frmDelegati)
        ' Registered before ToolStripButton6 is clicked, because that click shows frmDelegatiAdd.
        ' The first save has no name; the second fills only the name, the card number and the
        ' vehicle.
        Ui.WhenShown(Of frmDelegatiAdd)(Sub(a)
                                              a.Button2.PerformClick()
                                              a.TextBox1.Text = "Delegat Adăugat"
                                              a.TextBox3.Text = "300001"
                                              a.TextBox5.Text = "camion"
                                              a.Button2.PerformClick()
                                          End Sub)
        f.ToolStripButton6.PerformClick()
        ' Only one text is expected: the empty name is refused, while the empty series, issuer and
        ' vehicle number do not stop the second save.
        Assert.Equal({"Introduceţi numele delegatului!"}, Ui.Messages)
        Assert.Contains("Delegat Adăugat", Valori(f.DataGridView1, 1))
        ' Vehicle and modifying user are joined by '|' to check both in one query; the user is the
        ' one set in the constructor.
        Assert.Equal("camion|admin", db.Scalar("SELECT MijlocDeTransport + '|' + ModificatDe FROM Delegati WHERE NumarBI_CI='300001'"))
        f.Close()
    End Sub

    <Fact>
    Public Sub EditSavesTheChangedVehicle()
        Ui.Reset()
        Delegat("Delegat de Modificat", "300002")
        Dim f = Deschide(MyProject.Forms.frmDelegati)
        ' Column 3 holds the ID card number, which is unique per delegate here, so the row is
        ' picked by it.
        Selecteaza(f.DataGridView1, 3, "300002")
        Ui.WhenShown(Of frmDelegatiAdd)(Sub(a)
                                              Assert.Equal("Delegat de Modificat", a.TextBox1.Text)
                                              ' TextBox6 holds the vehicle number, and it is the
                                              ' only field changed before saving.
                                              Scrie(a.TextBox6, "B-99-XYZ")
                                              a.Button2.PerformClick()
                                          End Sub)
        f.ToolStripButton7.PerformClick()
        Assert.Empty(Ui.Messages)
        Assert.Equal("B-99-XYZ", db.Scalar("SELECT NumarMijlocDeTransport FROM Delegati WHERE NumarBI_CI='300002'"))
        f.Close()
    End Sub

    <Fact>
    Public Sub SearchShowsOnlyTheMatchingDelegates()
        Ui.Reset()
        Delegat("Delegat Căutat", "300003")
        Delegat("Alt Delegat", "300004")
        Dim f = Deschide(MyProject.Forms.frmDelegati)
        f.ToolStripButton12.PerformClick()
        ' Here ToolStripTextBox1 is the name filter. The lower-case "căutat" matches "Delegat
        ' Căutat" but not "Alt Delegat".
        f.ToolStripTextBox1.Text = "căutat"
        f.ToolStripButton70.PerformClick()
        ' Compared by number in column 3, the single row left is 300003.
        Assert.Equal({"300003"}, Valori(f.DataGridView1, 3))
        f.Close()
    End Sub

    <Fact>
    Public Sub DeleteAsksThenRemovesTheDelegate()
        Ui.Reset()
        Delegat("Delegat de Şters", "300005")
        Dim f = Deschide(MyProject.Forms.frmDelegati)
        Selecteaza(f.DataGridView1, 3, "300005")
        Ui.MessageAnswer = DialogResult.Yes
        f.ToolStripButton8.PerformClick()
        ' The question quotes the delegate's name, not the card number used to select the row.
        Assert.Equal({"Doriţi să ştergeţi delegatul 'Delegat de Şters'?"}, Ui.Messages)
        Assert.Equal(0, db.Scalar("SELECT COUNT(*) FROM Delegati WHERE NumarBI_CI='300005'"))
        f.Close()
    End Sub

    <Fact>
    Public Sub ImportAddsTheRowsOfTheSpreadsheet()
        Ui.Reset()
        ' Four data rows sit under a header. The third leaves the vehicle and vehicle number
        ' empty; the fourth leaves the issuer empty.
        Dim sFisier = FisierImport({"Numele", "Seria BI/CI", "Număr BI/CI", "Eliberat", "Mijloc de transport", "Număr mijloc de transport"},
                                   {"Delegat Importat", "CJ", "300006", "SPCLEP Cluj", "duba", "CJ-10-IMP"},
                                   {"Al Doilea Importat", "CJ", "300007", "SPCLEP Cluj", "duba", "CJ-11-IMP"},
                                   {"Delegat Pe Jos", "CJ", "300018", "SPCLEP Cluj", "", ""},
                                   {"Delegat Cu Maşina", "CJ", "300019", "", "autoturism", "CJ-12-IMP"})
        Dim f = Deschide(MyProject.Forms.frmDelegati)
        Importa(Of frmDelegatiImp)(Sub() f.ToolStripButton9.PerformClick(), sFisier)
        ' Four records are added, one per data row.
        Assert.Equal({"Selectaţi fişierul de importat!", "Importul datelor a fost efectuat!" & vbCrLf & "Au fost adăugate 4 înregistrări!"}, Ui.Messages)
        Assert.Equal("CJ-11-IMP", db.Scalar("SELECT NumarMijlocDeTransport FROM Delegati WHERE NumarBI_CI='300007'"))
        'celulele goale raman goale, iar randul de dupa ele isi pastreaza coloanele
        Assert.Equal("SPCLEP Cluj||", db.Scalar("SELECT Eliberat + '|' + MijlocDeTransport + '|' + NumarMijlocDeTransport FROM Delegati WHERE NumarBI_CI='300018'"))
        ' The leading '|' needs Eliberat stored as an empty string, because a NULL in a +
        ' concatenation normally nulls the whole result. The later cells must also stay in their
        ' own columns.
        Assert.Equal("|autoturism|CJ-12-IMP", db.Scalar("SELECT Eliberat + '|' + MijlocDeTransport + '|' + NumarMijlocDeTransport FROM Delegati WHERE NumarBI_CI='300019'"))
        Assert.Contains("Delegat Importat", Valori(f.DataGridView1, 1))
        f.Close()
    End Sub

    <Fact>
    Public Sub ExportWritesTheSpreadsheet()
        Ui.Reset()
        Delegat("Delegat Exportat", "300008")
        Dim f = Deschide(MyProject.Forms.frmDelegati)
        Dim x = Exporta(Sub() f.ToolStripButton2.PerformClick(), ".xml")
        ' The name, series and number cells follow one another directly in the export.
        Assert.Contains("<Data ss:Type=""String"">Delegat Exportat</Data></Cell><Cell><Data ss:Type=""String"">AB</Data></Cell><Cell><Data ss:Type=""String"">300008</Data>", x)
        f.Close()
    End Sub

    <Fact>
    Public Sub PrintSendsTheListToThePrinter()
        Ui.Reset()
        Delegat("Delegat Tiparit", "300009")
        Dim f = Deschide(MyProject.Forms.frmDelegati)
        Dim sText = Tipareste(Of frmDelegatiTip)(Sub() f.ToolStripButton11.PerformClick(), Sub(p) p.ToolStripButton1.PerformClick(), "Delegat Tiparit")
        ' The vehicle number inserted by Delegat must appear in the printed text.
        Assert.Contains("IS-01-ABC", sText)
        f.Close()
    End Sub

    <Fact>
    Public Sub PrintCountsThirtyOneDelegatesToAPage()
        Ui.Reset()
        'o pagina tine 31 de delegati: cu un numar de delegati multiplu de 31 nu urmeaza nicio pagina goala
        Dim n = CInt(db.Scalar("SELECT COUNT(*) FROM Delegati"))
        ' Adds 31 - n Mod 31 delegates, between 1 and 31, so the total becomes a multiple of 31.
        ' With n = 40, 40 Mod 31 = 9, so 22 are added, giving 62. With n = 62, another 31 are
        ' added.
        For i = 1 To 31 - n Mod 31
            ' The numbers start at 310001, which keeps them apart from the 300xxx numbers of the
            ' other tests.
            Delegat("Delegat Pagina " & i, "31" & i.ToString("0000"))
        Next
        ' The division is exact because the count is a multiple of 31; for example, 62 gives 2
        ' pages.
        Dim nPagini = CInt(db.Scalar("SELECT COUNT(*) FROM Delegati")) \ 31
        Dim f = Deschide(MyProject.Forms.frmDelegati)
        Dim sText = Tipareste(Of frmDelegatiTip)(Sub() f.ToolStripButton11.PerformClick(), Sub(p) p.ToolStripButton1.PerformClick(), "Delegat Pagina")
        ' The form is closed before the assertions, so a failing check does not leave it open.
        f.Close()
        ' The last page's label must show the page count as both the page number and the total.
        Assert.Contains("Pagina " & nPagini & " din " & nPagini, sText)
        ' There must be one label per page, so no blank extra page follows.
        Assert.Equal(nPagini, Text.RegularExpressions.Regex.Matches(sText, "Pagina \d+ din").Count)
    End Sub
End Class
