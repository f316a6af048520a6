Imports ixmeLia.My

'Contractele cu beneficiarii si cu furnizorii, din tabele ferestrei principale: adaugare cu partenerul ales din
'nomenclator (frmClienti / frmFurnizori ca liste de selectie), modificare, stergere, import si tiparire
<Collection("Database")>
Public Class ContracteTests

    ''' <summary>
    ''' Shared fixture. Contract numbers such as CB-EDIT or CF-STERS keep each test's rows apart in
    ''' the shared tables.
    ''' </summary>
    Private ReadOnly db As DatabaseFixture

    Public Sub New(fixture As DatabaseFixture)
        db = fixture
        ' The constructor runs for every test, so the 'Contracte' user is inserted only when it is
        ' missing. The tests then log in with it through Autentificare.
        If CInt(db.Scalar("SELECT COUNT(*) FROM Utilizatori WHERE Utilizator='Contracte'")) = 0 Then
            db.Scalar("INSERT INTO Utilizatori (Utilizator, Parola, TipUtilizator, SchimbaParola) VALUES ('Contracte', '" & RC4.Encrypt("parola1", "RC4_KEY_PLACEHOLDER") & "', 'Administrator', 0)")
        End If
    End Sub

    ''' <summary>
    ''' sTabel and sPartener choose the table and its partner column: ContracteBeneficiari with
    ''' Beneficiar, or ContracteFurnizori with Furnizor. All values are pasted into the SQL, so they
    ''' must not contain a single quote. The fixed Data of 2024-03-01 is what the delete prompt
    ''' later shows as 01.03.2024.
    ''' </summary>
    Private Sub Contract(sTabel As String, sPartener As String, sNumar As String, sNume As String)
        db.Scalar("INSERT INTO " & sTabel & " (Numar, Data, " & sPartener & ", TermenDePlata, Descriere, DataExpirarii, NotificareInAvans, Locatie, ContractInDerulare, ContractDerulat, Observatii, ModificatDe, DataOraModificare) " &
                   "VALUES ('" & sNumar & "', '2024-03-01 00:00:00', N'" & sNume & "', 30, N'servicii', '2024-09-01 00:00:00', 10, N'dosar 1', 1, 0, '', 'Contracte', '2024-03-01 10:00:00')")
    End Sub

    <Fact>
    Public Sub CustomerContractChecksItsFieldsAndTakesTheClientPickedFromTheList()
        Ui.Reset()
        ' A client with CIF RO3000001, to be picked from the list below. Its Denumire must end up
        ' as the contract's Beneficiar.
        db.Scalar("INSERT INTO Clienti (Denumire, NrRegCom, CIF_CNP, Sediul, Judetul, Contul, Banca, PersoanaDeContact, Telefon, Fax, Email, Observatii, ModificatDe, DataOraModificare) " &
                   "VALUES (N'Beneficiarul Ales SRL', 'J1', 'RO3000001', 'Str. 1', 'Cluj', '', '', '', '', '', '', '', 'admin', '2024-05-31 10:20:00')")
        ' Autentificare returns the main window logged in as 'Contracte'. Finally closes it even
        ' after a failed assertion.
        Dim f = db.Autentificare("Contracte")
        Try
            ' TabPage11 holds the customer contracts, listed in DataGridView8 and added with
            ' ToolStripButton55.
            f.TabControl1.SelectedTab = f.TabPage11
            ' Two failing Saves come first: with nothing filled the number is missing, then with
            ' only the number the beneficiary is missing. The frmClienti handler is set before
            ' Button1 opens the list, where Button22 sends the selected client into ComboBox4. The
            ' third Save then stores the contract.
            Ui.WhenShown(Of frmContracteBeneficiariAdd)(Sub(c)
                                                           c.Button2.PerformClick()
                                                           c.TextBox7.Text = "CB-100"
                                                           c.Button2.PerformClick()
                                                           Ui.WhenShown(Of frmClienti)(Sub(l)
                                                                                           Selecteaza(l.DataGridView1, 3, "RO3000001")
                                                                                           l.Button22.PerformClick()
                                                                                       End Sub)
                                                           c.Button1.PerformClick()
                                                           Assert.Equal("Beneficiarul Ales SRL", c.ComboBox4.Text)
                                                           c.Button2.PerformClick()
                                                       End Sub)
            f.ToolStripButton55.PerformClick()
            ' Exactly these two prompts, in the order the two failing Saves produced them.
            Assert.Equal({"Introduceţi numărul contractului!", "Introduceţi beneficiarul contractului!"}, Ui.Messages)
            Assert.Equal("Beneficiarul Ales SRL", db.Scalar("SELECT Beneficiar FROM ContracteBeneficiari WHERE Numar='CB-100'"))
            Assert.Contains("CB-100", Valori(f.DataGridView8, 1))
        Finally
            f.Close()
        End Try
    End Sub

    <Fact>
    Public Sub SupplierContractTakesTheSupplierPickedFromTheList()
        Ui.Reset()
        db.Scalar("INSERT INTO Furnizori (Denumire, Cod, NrORC, CIF_CUI, Adresa, Telefon, Fax, Email, PersContact, ProduseServicii, Observatii, ModificatDe, DataOraModificare) " &
                   "VALUES (N'Furnizorul Ales SA', 'F-CONTR', '', '', '', '', '', '', '', '', '', 'admin', '2024-05-31 10:20:00')")
        Dim f = db.Autentificare("Contracte")
        Try
            ' TabPage12 holds the supplier contracts, listed in DataGridView16 and added with
            ' ToolStripButton60.
            f.TabControl1.SelectedTab = f.TabPage12
            ' Here the number is set first, and Button5 opens frmFurnizori, whose column 2 holds
            ' the Cod. A single Save is enough.
            Ui.WhenShown(Of frmContracteFurnizoriAdd)(Sub(c)
                                                         c.TextBox7.Text = "CF-100"
                                                         Ui.WhenShown(Of frmFurnizori)(Sub(l)
                                                                                           Selecteaza(l.DataGridView1, 2, "F-CONTR")
                                                                                           l.Button22.PerformClick()
                                                                                       End Sub)
                                                         c.Button5.PerformClick()
                                                         c.Button2.PerformClick()
                                                     End Sub)
            f.ToolStripButton60.PerformClick()
            ' No prompt appears, so the supplier taken from the list passed validation.
            Assert.Empty(Ui.Messages)
            Assert.Equal("Furnizorul Ales SA", db.Scalar("SELECT Furnizor FROM ContracteFurnizori WHERE Numar='CF-100'"))
            Assert.Contains("CF-100", Valori(f.DataGridView16, 1))
        Finally
            f.Close()
        End Try
    End Sub

    <Fact>
    Public Sub FailedInsertKeepsTheContractOpenAndLogsNothing()
        Ui.Reset()
        ' Existing contracts, used by the edit part of this test.
        Contract("ContracteBeneficiari", "Beneficiar", "CB-ESEC-M", "Client Contract")
        Contract("ContracteFurnizori", "Furnizor", "CF-ESEC-M", "Furnizor Contract")
        Dim f = db.Autentificare("Contracte")
        Try
            f.TabControl1.SelectedTab = f.TabPage11
            Dim rezultat As DialogResult
            ' DialogResult is read right after Save; None means the form did not close. Button3 is
            ' clicked afterwards so the test can go on.
            Ui.WhenShown(Of frmContracteBeneficiariAdd)(Sub(c)
                                                           c.TextBox7.Text = "CB-ESEC"
                                                           c.ComboBox4.Text = "Client Contract"
                                                           'atasamentul ales nu mai exista la salvare, asa ca inserarea da eroare
                                                           c.TextBox5.Text = "lipsa.pdf"
                                                           ' The path lies inside a GUID-named folder that is
                                                           ' never created, so the attachment file cannot
                                                           ' exist.
                                                           c.TextBox6.Text = IO.Path.Combine(IO.Path.GetTempPath(), Guid.NewGuid().ToString("N"), "lipsa.pdf")
                                                           c.Button2.PerformClick()
                                                           rezultat = c.DialogResult
                                                           c.Button3.PerformClick()
                                                       End Sub)
            f.ToolStripButton55.PerformClick()
            ' Assert.Single checks that the insert error is the one and only message, with no
            ' success text after it.
            Assert.StartsWith("Eroare (ImportContractBeneficiar)", Assert.Single(Ui.Messages))
            Assert.Equal(DialogResult.None, rezultat)
            ' Journal rows are identified as number followed by "/", so no row starting with
            ' 'CB-ESEC/' means the failed insert wrote no activity entry.
            Assert.Equal(0, CInt(db.Scalar("SELECT COUNT(*) FROM JurnalActivitate WHERE IdentificareDocument LIKE 'CB-ESEC/%'")))

            'la modificare, atasamentul ales e sters inainte de salvare, asa ca scrierea lui da eroare
            For Each t In {New With {.Pagina = f.TabPage11, .Lista = f.DataGridView8, .Numar = "CB-ESEC-M", .Buton = f.ToolStripButton56},
                           New With {.Pagina = f.TabPage12, .Lista = f.DataGridView16, .Numar = "CF-ESEC-M", .Buton = f.ToolStripButton61}}
                ' Cleared on each round so that Assert.Single sees only this contract's messages.
                Ui.Messages.Clear()
                f.TabControl1.SelectedTab = t.Pagina
                Selecteaza(t.Lista, 1, t.Numar)
                ' A real file, so the chooser returns an existing path. salveaza deletes it after
                ' Button7 picks it and before Save, which makes the scan write fail.
                Dim sFisier = IO.Path.Combine(IO.Path.GetTempPath(), "ixmeLia-scan-" & Guid.NewGuid().ToString("N") & ".pdf")
                IO.File.WriteAllText(sFisier, "scan")
                ' Both add forms use Button7, Button2 and Button3 in the same roles, so one lambda
                ' serves both. It captures this round's sFisier and rezultat.
                Dim salveaza = Sub(c As Form, alege As Button, ok As Button, renunta As Button)
                                   Ui.WhenFileDialog(sFisier)
                                   alege.PerformClick()
                                   IO.File.Delete(sFisier)
                                   ok.PerformClick()
                                   rezultat = c.DialogResult
                                   renunta.PerformClick()
                               End Sub
                If t.Numar.StartsWith("CB") Then
                    Ui.WhenShown(Of frmContracteBeneficiariAdd)(Sub(c) salveaza(c, c.Button7, c.Button2, c.Button3))
                Else
                    Ui.WhenShown(Of frmContracteFurnizoriAdd)(Sub(c) salveaza(c, c.Button7, c.Button2, c.Button3))
                End If
                ' ToolStripButton56 or ToolStripButton61 opens the selected contract for editing.
                t.Buton.PerformClick()
                Assert.StartsWith("Eroare (UpdateScan)", Assert.Single(Ui.Messages))
                Assert.Equal(DialogResult.None, rezultat)
                ' The check is keyed on the contract number, for example 'CF-ESEC-M/%'.
                Assert.Equal(0, CInt(db.Scalar("SELECT COUNT(*) FROM JurnalActivitate WHERE IdentificareDocument LIKE '" & t.Numar & "/%'")))
            Next
        Finally
            f.Close()
        End Try
    End Sub

    <Fact>
    Public Sub EditSavesTheChangedDescription()
        Ui.Reset()
        Contract("ContracteBeneficiari", "Beneficiar", "CB-EDIT", "Client Contract")
        Contract("ContracteFurnizori", "Furnizor", "CF-EDIT", "Furnizor Contract")
        Dim f = db.Autentificare("Contracte")
        Try
            ' Each entry bundles a tab, its grid, a contract number, an edit button and a table,
            ' so one loop covers both customers and suppliers.
            For Each t In {New With {.Pagina = f.TabPage11, .Lista = f.DataGridView8, .Numar = "CB-EDIT", .Buton = f.ToolStripButton56, .Tabel = "ContracteBeneficiari"},
                           New With {.Pagina = f.TabPage12, .Lista = f.DataGridView16, .Numar = "CF-EDIT", .Buton = f.ToolStripButton61, .Tabel = "ContracteFurnizori"}}
                f.TabControl1.SelectedTab = t.Pagina
                Selecteaza(t.Lista, 1, t.Numar)
                ' TextBox4 is the description box on both forms.
                Dim modifica = Sub(c As Form, descriere As TextBox, salveaza As Button)
                                   descriere.Text = "servicii de curăţenie"
                                   salveaza.PerformClick()
                               End Sub
                If t.Tabel = "ContracteBeneficiari" Then
                    Ui.WhenShown(Of frmContracteBeneficiariAdd)(Sub(c) modifica(c, c.TextBox4, c.Button2))
                Else
                    Ui.WhenShown(Of frmContracteFurnizoriAdd)(Sub(c) modifica(c, c.TextBox4, c.Button2))
                End If
                t.Buton.PerformClick()
                ' The table name from the entry picks ContracteBeneficiari or ContracteFurnizori.
                Assert.Equal("servicii de curăţenie", db.Scalar("SELECT Descriere FROM " & t.Tabel & " WHERE Numar='" & t.Numar & "'"))
            Next
            ' Checked after both rounds: neither save produced a prompt.
            Assert.Empty(Ui.Messages)
        Finally
            f.Close()
        End Try
    End Sub

    <Fact>
    Public Sub DeleteAsksThenRemovesTheContract()
        Ui.Reset()
        Contract("ContracteBeneficiari", "Beneficiar", "CB-STERS", "Client Contract")
        Contract("ContracteFurnizori", "Furnizor", "CF-STERS", "Furnizor Contract")
        Dim f = db.Autentificare("Contracte")
        Try
            ' Set once, it answers Yes to both confirmations.
            Ui.MessageAnswer = DialogResult.Yes
            f.TabControl1.SelectedTab = f.TabPage11
            Selecteaza(f.DataGridView8, 1, "CB-STERS")
            f.ToolStripButton57.PerformClick()
            f.TabControl1.SelectedTab = f.TabPage12
            Selecteaza(f.DataGridView16, 1, "CF-STERS")
            f.ToolStripButton62.PerformClick()
            ' Each prompt shows the contract number and the helper's 2024-03-01 as 01.03.2024, in
            ' the order the buttons were pressed.
            Assert.Equal({"Doriţi să ştergeţi contractul numărul CB-STERS din 01.03.2024?", "Doriţi să ştergeţi contractul numărul CF-STERS din 01.03.2024?"}, Ui.Messages)
            Assert.Equal(0, db.Scalar("SELECT COUNT(*) FROM ContracteBeneficiari WHERE Numar='CB-STERS'"))
            Assert.Equal(0, db.Scalar("SELECT COUNT(*) FROM ContracteFurnizori WHERE Numar='CF-STERS'"))
            ' The supplier grid must be refreshed after the deletion.
            Assert.DoesNotContain("CF-STERS", Valori(f.DataGridView16, 1))
        Finally
            f.Close()
        End Try
    End Sub

    <Fact>
    Public Sub ImportAddsTheContractsOfTheSpreadsheet()
        Ui.Reset()
        ' One header is reused for both imports; the third column is the partner, whichever table
        ' the rows go to.
        Dim cap = {"Numar", "Data", "Partener", "Termen de plata", "Descriere", "Data expirarii", "Notificare", "Locatie", "In derulare", "Derulat", "Observatii"}
        Dim f = db.Autentificare("Contracte")
        Try
            f.TabControl1.SelectedTab = f.TabPage11
            ' Dates are written as dd.MM.yyyy and the two status columns as True or False. Row 2
            ' leaves Descriere and Observatii empty, and row 3 fills every cell.
            Importa(Of frmContracteBeneficiariImp)(Sub() f.ToolStripButton58.PerformClick(),
                FisierImport(cap, {"CB-IMP", "01.04.2024", "Client Importat", "15", "mentenanţă", "01.04.2025", "30", "dosar 2", "True", "False", "-"},
                                  {"CB-IMP2", "03.04.2024", "Client Fără Note", "20", "", "03.04.2025", "10", "dosar 5", "True", "False", ""},
                                  {"CB-IMP3", "04.04.2024", "Client Complet", "25", "curăţenie", "04.04.2025", "5", "dosar 6", "False", "False", "urgent"}))
            f.TabControl1.SelectedTab = f.TabPage12
            Importa(Of frmContracteFurnizoriImp)(Sub() f.ToolStripButton63.PerformClick(),
                FisierImport(cap, {"CF-IMP", "02.04.2024", "Furnizor Importat", "45", "materiale", "02.04.2025", "15", "dosar 3", "False", "True", "-"},
                                  {"CF-IMP2", "05.04.2024", "Furnizor Fără Note", "30", "", "05.04.2025", "10", "dosar 7", "True", "False", ""},
                                  {"CF-IMP3", "06.04.2024", "Furnizor Complet", "35", "transport", "06.04.2025", "5", "dosar 8", "False", "False", "urgent"}))
            ' TermenDePlata is cast to varchar because '+' with a number would try to add rather
            ' than concatenate.
            Assert.Equal("Client Importat|15", db.Scalar("SELECT Beneficiar + '|' + CAST(TermenDePlata AS varchar) FROM ContracteBeneficiari WHERE Numar='CB-IMP'"))
            Assert.Equal("Furnizor Importat|45", db.Scalar("SELECT Furnizor + '|' + CAST(TermenDePlata AS varchar) FROM ContracteFurnizori WHERE Numar='CF-IMP'"))
            'descrierea si observatiile goale raman goale, iar randul de dupa ele isi pastreaza coloanele
            Assert.Equal("Client Fără Note|20||dosar 5|", db.Scalar("SELECT Beneficiar + '|' + CAST(TermenDePlata AS varchar) + '|' + Descriere + '|' + Locatie + '|' + Observatii FROM ContracteBeneficiari WHERE Numar='CB-IMP2'"))
            ' Row 3, filled in full, checks that the last column, Observatii, still holds its own
            ' value.
            Assert.Equal("Client Complet|25|curăţenie|dosar 6|urgent", db.Scalar("SELECT Beneficiar + '|' + CAST(TermenDePlata AS varchar) + '|' + Descriere + '|' + Locatie + '|' + Observatii FROM ContracteBeneficiari WHERE Numar='CB-IMP3'"))
            Assert.Equal("Furnizor Fără Note|30||dosar 7|", db.Scalar("SELECT Furnizor + '|' + CAST(TermenDePlata AS varchar) + '|' + Descriere + '|' + Locatie + '|' + Observatii FROM ContracteFurnizori WHERE Numar='CF-IMP2'"))
            Assert.Equal("Furnizor Complet|35|transport|dosar 8|urgent", db.Scalar("SELECT Furnizor + '|' + CAST(TermenDePlata AS varchar) + '|' + Descriere + '|' + Locatie + '|' + Observatii FROM ContracteFurnizori WHERE Numar='CF-IMP3'"))
            Assert.Contains("CB-IMP", Valori(f.DataGridView8, 1))
            Assert.Contains("CF-IMP", Valori(f.DataGridView16, 1))
        Finally
            f.Close()
        End Try
    End Sub

    <Fact>
    Public Sub ImportCountsOnlyTheContractsAdded()
        Ui.Reset()
        Dim cap = {"Numar", "Data", "Partener", "Termen de plata", "Descriere", "Data expirarii", "Notificare", "Locatie", "In derulare", "Derulat", "Observatii"}
        Dim f = db.Autentificare("Contracte")
        Try
            f.TabControl1.SelectedTab = f.TabPage11
            'al doilea rand are o data care nu exista, deci nu se adauga
            Importa(Of frmContracteBeneficiariImp)(Sub() f.ToolStripButton58.PerformClick(),
                FisierImport(cap, {"CB-NUM1", "01.05.2024", "Client Numărat", "15", "pază", "01.05.2025", "30", "dosar 4", "True", "False", "-"},
                                  {"CB-NUM2", "31.02.2024", "Client Numărat", "15", "pază", "01.05.2025", "30", "dosar 4", "True", "False", "-"}))
            ' Index 1 is the second message. 31.02.2024 is not a real date, so row 2 fails with
            ' the import error.
            Assert.StartsWith("Eroare (ImportContractBeneficiar)", Ui.Messages(1))
            ' The summary comes last and reports 1: two rows were read and one failed.
            Assert.Equal("Importul datelor a fost efectuat!" & vbCrLf & "Au fost adăugate 1 înregistrări!", Ui.Messages.Last())
            ' Only CB-NUM1 reached the table.
            Assert.Equal(1, db.Scalar("SELECT COUNT(*) FROM ContracteBeneficiari WHERE Numar LIKE 'CB-NUM%'"))
        Finally
            f.Close()
        End Try
    End Sub

    <Fact>
    Public Sub PrintSendsTheContractListsToThePrinter()
        Ui.Reset()
        Contract("ContracteBeneficiari", "Beneficiar", "CB-TIP", "Client Contract Tiparit")
        Contract("ContracteFurnizori", "Furnizor", "CF-TIP", "Furnizor Contract Tiparit")
        Dim f = db.Autentificare("Contracte")
        Try
            f.TabControl1.SelectedTab = f.TabPage11
            ' Each print is filtered by its own contract number, and the word Client or Furnizor
            ' must appear in the printed text.
            Assert.Contains("Client", Tipareste(Of frmContracteBeneficiariTip)(Sub() f.ToolStripButton59.PerformClick(), Sub(p) p.ToolStripButton1.PerformClick(), "CB-TIP"))
            f.TabControl1.SelectedTab = f.TabPage12
            Assert.Contains("Furnizor", Tipareste(Of frmContracteFurnizoriTip)(Sub() f.ToolStripButton64.PerformClick(), Sub(p) p.ToolStripButton1.PerformClick(), "CF-TIP"))
        Finally
            f.Close()
        End Try
    End Sub
End Class
