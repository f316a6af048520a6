Imports ixmeLia.My

'Listele deschise pentru alegere (bSelectButt): butonul Selectează da randul ales formularului care a deschis lista
<Collection("Database")>
Public Class SelectieTests

    ''' <summary>
    ''' Holds the DatabaseFixture shared by the Database collection; here it is used only for direct
    ''' inserts through Scalar.
    ''' </summary>
    Private ReadOnly db As DatabaseFixture

    Public Sub New(fixture As DatabaseFixture)
        db = fixture
        ' xUnit builds a new instance for every test, so the current user is set to admin before
        ' each one.
        General.sUtilizatorCurent = "admin"
    End Sub

    'Lista aleasa se deschide ca la apelantii ei (bSelectButt, arr gol, ShowDialog); Selectează alege randul cu valoarea data
    Private Function Alege(Of T As Form)(lista As T, nColoana As Integer, sValoare As String) As String
        ' The steps are registered before ShowDialog because ShowDialog blocks until the list
        ' closes. Find with searchAll True also looks through nested containers, and indexing with
        ' (0) throws when the grid or button is missing.
        Ui.WhenShown(Of T)(Sub(p)
                               Selecteaza(CType(p.Controls.Find("DataGridView1", True)(0), DataGridView), nColoana, sValoare)
                               CType(p.Controls.Find("Button22", True)(0), Button).PerformClick()
                           End Sub)
        General.bSelectButt = True
        ' Emptied so that a value left over from an earlier pick cannot be taken as this pick's
        ' result.
        General.arr.Clear()
        lista.ShowDialog()
        ' Reset right after the dialog so the flag does not stay set for whatever form opens next.
        General.bSelectButt = False
        ' A pick that handed nothing back yields an empty string, so a failed pick shows up as an
        ' assertion mismatch instead of an index error.
        Return If(General.arr.Count > 0, CStr(General.arr(0)), "")
    End Function

    <Fact>
    Public Sub SelectButtonHandsTheChosenRowBack()
        Ui.Reset()
        ' Each kind of record gets one row with a distinctive name, and the picks below look for
        ' that name in column 1 of the matching list.
        Import.ImportaClienti("Client Ales SRL", "J5/5/2005", "RO505", "Str. Aleasă 5", "Arad", "", "", "", "", "", "", "")
        db.Scalar("INSERT INTO Furnizori (Denumire, Cod, NrORC, CIF_CUI, Adresa, Telefon, Fax, Email, PersContact, ProduseServicii, Observatii) VALUES (N'Furnizor Ales', 'FA', '', '', '', '', '', '', '', '', '')")
        db.Scalar("INSERT INTO Delegati (Numele, SeriaBI_CI, NumarBI_CI, Eliberat, MijlocDeTransport, NumarMijlocDeTransport) VALUES (N'Delegat Ales', 'AR', '1', '', '', '')")
        db.Scalar("INSERT INTO Angajati (NumePrenume, Functia, NrMarca, CIBI_Seria, CIBI_Numarul, CNP, Email, PC_Check) VALUES (N'Angajat Ales', '', '', '', '', '', '', 0)")
        db.Scalar("INSERT INTO ProduseServicii (Denumire, Cod, UnitateMasura, PretUnitar) VALUES (N'Produs Ales', 'PA', 'buc', 2)")
        db.Scalar("INSERT INTO Conturi (ContIBAN, Banca, Valuta) VALUES ('RO49ALES1B31007593840000', N'Banca Aleasă', 'RON')")

        'cumparatorul chitantei, ales din lista clientilor
        Dim sCumparator As String = ""
        ' The outer steps act on the receipt form. The inner steps for the client list are
        ' registered before Button7 is clicked, because the test relies on that click to open the
        ' client list.
        Ui.WhenShown(Of frmChitanteAdd)(Sub(d)
                                            Ui.WhenShown(Of frmClienti)(Sub(p)
                                                                            Selecteaza(p.DataGridView1, 1, "Client Ales SRL")
                                                                            p.Button22.PerformClick()
                                                                        End Sub)
                                            d.Button7.PerformClick()
                                            ' The buyer's name and its fiscal code (RO505, from
                                            ' the import above) are joined with "|" so one
                                            ' assertion checks both fields.
                                            sCumparator = d.ComboBox4.Text & "|" & d.TextBox8.Text
                                            d.Close()
                                        End Sub)
        Dim dlg As New frmChitanteAdd
        dlg.FormType = 0
        dlg.ShowDialog()
        Assert.Equal("Client Ales SRL|RO505", sCumparator)

        ' The same round trip through Alege for the other lists, each searched by the value in
        ' column 1.
        Assert.Equal("Furnizor Ales", Alege(MyProject.Forms.frmFurnizori, 1, "Furnizor Ales"))
        Assert.Equal("Delegat Ales", Alege(MyProject.Forms.frmDelegati, 1, "Delegat Ales"))
        Assert.Equal("Angajat Ales", Alege(MyProject.Forms.frmAngajati, 1, "Angajat Ales"))
        Assert.Equal("Produs Ales", Alege(MyProject.Forms.frmPS, 1, "Produs Ales"))
        Assert.Equal("RO49ALES1B31007593840000", Alege(MyProject.Forms.frmConturi, 1, "RO49ALES1B31007593840000"))
        Assert.Empty(Ui.Messages)
    End Sub
End Class
