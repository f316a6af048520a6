Imports ixmeLia.My

'Nomenclatorul de conturi bancare (frmConturi cu frmConturiAdd, frmConturiImp si frmConturiTip), prin butoanele ferestrelor
<Collection("Database")>
Public Class ConturiTests

    Private ReadOnly db As DatabaseFixture

    Public Sub New(fixture As DatabaseFixture)
        db = fixture
        ' Set before any form is opened, so rows the forms save carry this user name and not one
        ' left behind by an earlier test.
        General.sUtilizatorCurent = "admin"
    End Sub

    ''' <summary>
    ''' Inserts an account straight into Conturi with currency EUR, an empty note and a fixed
    ''' timestamp. Both arguments are pasted inside quotes, so neither may contain an apostrophe.
    ''' The bank goes into an N'' literal so that letters such as Ţ or ă are kept.
    ''' </summary>
    Private Sub Cont(sIBAN As String, sBanca As String)
        db.Scalar("INSERT INTO Conturi (ContIBAN, Banca, Valuta, Observatii, ModificatDe, DataOraModificare) VALUES ('" & sIBAN & "', N'" & sBanca & "', 'EUR', '', 'admin', '2024-05-31 10:20:00')")
    End Sub

    <Fact>
    Public Sub AddChecksTheIBANThenSavesTheAccount()
        Ui.Reset()
        Dim f = Deschide(MyProject.Forms.frmConturi)
        ' The handler for frmConturiAdd is registered before ToolStripButton6 is clicked, because
        ' that click is what shows the dialog. It saves three times: first with no IBAN, then with
        ' an IBAN expected to be rejected, then with a spaced IBAN, a bank and a currency.
        Ui.WhenShown(Of frmConturiAdd)(Sub(a)
                                             a.Button2.PerformClick()
                                             a.TextBox1.Text = "RO49AAAA1B31007593840001"
                                             a.Button2.PerformClick()
                                             ' After the two rejected saves no USD row may exist
                                             ' yet. No other row these tests insert uses USD, so
                                             ' the currency singles out this account in the later
                                             ' query.
                                             Assert.Equal(0, db.Scalar("SELECT COUNT(*) FROM Conturi WHERE Valuta='USD'"))
                                             a.TextBox1.Text = "RO49 AAAA 1B31 0075 9384 0000"
                                             a.TextBox2.Text = "Banca Ţării"
                                             a.ComboBox1.Text = "USD"
                                             a.Button2.PerformClick()
                                         End Sub)
        f.ToolStripButton6.PerformClick()
        ' Exactly two texts are expected, in click order: the empty-IBAN complaint, then the
        ' invalid-IBAN one. The third save raises none.
        Assert.Equal({"Introduceţi contul IBAN!", "Contul IBAN introdus este invalid!"}, Ui.Messages)
        ' Column 1 of the grid shows the IBAN with its spaces, exactly as typed.
        Assert.Contains("RO49 AAAA 1B31 0075 9384 0000", Valori(f.DataGridView1, 1))
        Assert.Equal("Banca Ţării", db.Scalar("SELECT Banca FROM Conturi WHERE Valuta='USD'"))
        f.Close()
    End Sub

    <Fact>
    Public Sub EditSavesTheChangedBank()
        Ui.Reset()
        ' Inserted before the form opens, so the row is already in the grid when it is picked by
        ' its IBAN in column 1.
        Cont("RO09BCYP0000001234567890", "Banca Veche")
        Dim f = Deschide(MyProject.Forms.frmConturi)
        Selecteaza(f.DataGridView1, 1, "RO09BCYP0000001234567890")
        Ui.WhenShown(Of frmConturiAdd)(Sub(a)
                                             ' The dialog must open filled from the selected row,
                                             ' so the old bank name is checked before it is
                                             ' replaced.
                                             Assert.Equal("Banca Veche", a.TextBox2.Text)
                                             Scrie(a.TextBox2, "Banca Nouă")
                                             a.Button2.PerformClick()
                                         End Sub)
        f.ToolStripButton7.PerformClick()
        ' Saving the edit with the IBAN left unchanged raises no message at all.
        Assert.Empty(Ui.Messages)
        Assert.Equal("Banca Nouă", db.Scalar("SELECT Banca FROM Conturi WHERE ContIBAN='RO09BCYP0000001234567890'"))
        f.Close()
    End Sub

    <Fact>
    Public Sub SearchShowsOnlyTheMatchingAccounts()
        Ui.Reset()
        Cont("RO66BACX0000001234567890", "Banca Căutată")
        Dim f = Deschide(MyProject.Forms.frmConturi)
        ' ToolStripButton12 is clicked before the search box is filled. The lower-case "căutată"
        ' must still find "Banca Căutată", so the match ignores case.
        f.ToolStripButton12.PerformClick()
        f.ToolStripTextBox2.Text = "căutată"
        f.ToolStripButton70.PerformClick()
        ' Only the one matching IBAN remains in column 1, even though the accounts of every other
        ' test share this database.
        Assert.Equal({"RO66BACX0000001234567890"}, Valori(f.DataGridView1, 1))
        f.ToolStripButton72.PerformClick()
        ' ToolStripButton72 brings back the whole list, so the grid row count equals the table's
        ' row count.
        Assert.Equal(db.Scalar("SELECT COUNT(*) FROM Conturi"), f.DataGridView1.Rows.Count)
        f.Close()
    End Sub

    <Fact>
    Public Sub DeleteAsksThenRemovesTheAccount()
        Ui.Reset()
        Cont("RO02RZBR0000060007134800", "Banca de Şters")
        Dim f = Deschide(MyProject.Forms.frmConturi)
        Selecteaza(f.DataGridView1, 1, "RO02RZBR0000060007134800")
        ' The answer is set before ToolStripButton8 is clicked, because the deletion asks its
        ' question during that click. The expected question quotes the IBAN.
        Ui.MessageAnswer = DialogResult.Yes
        f.ToolStripButton8.PerformClick()
        Assert.Equal({"Doriţi să ştergeţi contul 'RO02RZBR0000060007134800'?"}, Ui.Messages)
        Assert.DoesNotContain("RO02RZBR0000060007134800", Valori(f.DataGridView1, 1))
        Assert.Equal(0, db.Scalar("SELECT COUNT(*) FROM Conturi WHERE ContIBAN='RO02RZBR0000060007134800'"))
        f.Close()
    End Sub

    <Fact>
    Public Sub DeleteAfterTheSearchBarRemovesThePickedAccount()
        Ui.Reset()
        Cont("RO31CAUT0000000000000001", "Banca Rămasă")
        Cont("RO31CAUT0000000000000002", "Banca Aleasă")
        Dim f = Deschide(MyProject.Forms.frmConturi)
        f.ToolStripButton12.PerformClick()
        Selecteaza(f.DataGridView1, 1, "RO31CAUT0000000000000002")
        Ui.MessageAnswer = DialogResult.Yes
        f.ToolStripButton8.PerformClick()
        ' Rows from other tests share the grid, so only the RO31CAUT rows are compared. Row -0002
        ' was picked while the search bar was open, and only -0001 may remain.
        Assert.Equal({"RO31CAUT0000000000000001"}, Valori(f.DataGridView1, 1).Where(Function(s) s.StartsWith("RO31CAUT")))
        Assert.Equal(0, db.Scalar("SELECT COUNT(*) FROM Conturi WHERE ContIBAN='RO31CAUT0000000000000002'"))
        f.Close()
    End Sub

    <Fact>
    Public Sub ImportAddsTheRowsOfTheSpreadsheet()
        Ui.Reset()
        ' The file has a header and four data rows. The third row has an empty bank, to show that
        ' the empty cell neither shifts nor fills the columns of the fourth row.
        Dim sFisier = FisierImport({"Cont IBAN", "Banca", "Valuta", "Observaţii"},
                                   {"RO12IMPO0000000000000001", "Banca Importată", "GBP", "-"},
                                   {"RO12IMPO0000000000000002", "Banca Importată", "GBP", "al doilea"},
                                   {"RO12IMPO0000000000000003", "", "GBP", "banca goală"},
                                   {"RO12IMPO0000000000000004", "Banca Completă", "GBP", "al patrulea"})
        Dim f = Deschide(MyProject.Forms.frmConturi)
        Importa(Of frmConturiImp)(Sub() f.ToolStripButton9.PerformClick(), sFisier)
        ' The summary counts 4 added records, one per data row with the header excluded. The
        ' file-selection text comes before it.
        Assert.Equal({"Selectaţi fişierul de importat!", "Importul datelor a fost efectuat!" & vbCrLf & "Au fost adăugate 4 înregistrări!"}, Ui.Messages)
        'banca goala ramane goala, iar randul de dupa ea isi pastreaza coloanele
        Assert.Equal("|banca goală", db.Scalar("SELECT Banca + '|' + Observatii FROM Conturi WHERE ContIBAN='RO12IMPO0000000000000003' AND Valuta='GBP'"))
        ' Banca and Observatii are joined with '|' so both can be compared at once. The leading
        ' '|' in the previous check needs Banca stored as an empty string, because a NULL in a +
        ' concatenation normally makes the whole result NULL.
        Assert.Equal("Banca Completă|al patrulea", db.Scalar("SELECT Banca + '|' + Observatii FROM Conturi WHERE ContIBAN='RO12IMPO0000000000000004' AND Valuta='GBP'"))
        ' Row 2's note is stored as written.
        Assert.Equal("al doilea", db.Scalar("SELECT Observatii FROM Conturi WHERE ContIBAN='RO12IMPO0000000000000002' AND Valuta='GBP'"))
        Assert.Contains("RO12IMPO0000000000000001", Valori(f.DataGridView1, 1))
        f.Close()
    End Sub

    <Fact>
    Public Sub ExportWritesTheSpreadsheet()
        Ui.Reset()
        Cont("RO77EXPO0000000000000001", "Banca Export")
        Dim f = Deschide(MyProject.Forms.frmConturi)
        Dim x = Exporta(Sub() f.ToolStripButton2.PerformClick(), ".xml")
        ' The export is SpreadsheetML: each cell holds a String Data element, and the bank cell
        ' directly follows the IBAN cell.
        Assert.Contains("<Data ss:Type=""String"">RO77EXPO0000000000000001</Data></Cell><Cell><Data ss:Type=""String"">Banca Export</Data>", x)
        f.Close()
    End Sub

    <Fact>
    Public Sub PrintSendsTheListToThePrinter()
        Ui.Reset()
        Cont("RO88TIPA0000000000000001", "Banca Tipărită")
        Dim f = Deschide(MyProject.Forms.frmConturi)
        Dim sText = Tipareste(Of frmConturiTip)(Sub() f.ToolStripButton11.PerformClick(), Sub(p) p.ToolStripButton1.PerformClick(), "RO88TIPA0000000000000001")
        ' The printed text must contain the IBAN of the inserted account.
        Assert.Contains("RO88TIPA0000000000000001", sText)
        f.Close()
    End Sub
End Class
