Imports System.Data.SqlClient
Imports System.Reflection

'Baza de date pelvoDor prin codul programului: autentificarea, un TableAdapter, traducerile T-SQL de care depind
'lucrarile si calea de eroare
<Collection("Database")>
Public Class DatabaseTests

    Private ReadOnly db As DatabaseFixture

    Public Sub New(fixture As DatabaseFixture)
        db = fixture
    End Sub

    <Fact>
    Public Sub UsersAreCountedAndAuthenticated()
        Ui.Reset()
        ' The count is taken before and after one direct insert, so the check holds whatever users
        ' other tests add.
        Dim before = SQL.NumaraUtilizatori()
        db.Scalar("INSERT INTO Utilizatori (Utilizator, Parola, SchimbaParola) VALUES ('Ionescu', 'cheie', 0)")
        Assert.Equal(before + 1, SQL.NumaraUtilizatori())
        Assert.True(SQL.VerificaAutentificarea("Ionescu", "cheie"))
        ' The user name matches in any case, while the right name with a wrong password fails.
        Assert.True(SQL.VerificaAutentificarea("IONESCU", "cheie"))
        Assert.False(SQL.VerificaAutentificarea("Ionescu", "alta"))
        Assert.Empty(Ui.Messages)
    End Sub

    <Fact>
    Public Sub TableAdapterFillsInsertsAndUpdates()
        Dim adapter As New dsFurnizoriTableAdapters.FurnizoriTableAdapter
        Dim stamp = New DateTime(2024, 5, 31, 10, 20, 40)
        Dim table As New dsFurnizori.FurnizoriDataTable
        Dim before = adapter.Fill(table)
        ' The Nothing passed for Fax must come back as NULL.
        adapter.Insert("Furnizor Ţară SRL", "DB-F1", "J40/1/2020", "RO123", "Str. Lungă 1", "021", Nothing, "f@x.ro", "Ion", "hârtie", Nothing, "admin", stamp)
        adapter.Fill(table)
        Dim row = table.Cast(Of dsFurnizori.FurnizoriRow)().Single(Function(r) r.Cod = "DB-F1")
        Assert.Equal("Furnizor Ţară SRL", row.Denumire)
        Assert.True(row.IsFaxNull())
        Assert.Equal(New DateTime(2024, 5, 31, 10, 21, 0), row.DataOraModificare)  'smalldatetime: minute rotunjite

        'Update: WHERE-ul de concurenta optimista gaseste randul (NULL-uri, smalldatetime), apoi un rand nou primeste ID-ul
        row.Telefon = "0722"
        Dim added = table.AddFurnizoriRow("Al doilea", "DB-F2", "", "", "", "", "", "", "", "", "", "admin", stamp)
        ' Two rows are saved: the changed DB-F1 through UPDATE and the added DB-F2 through INSERT.
        Assert.Equal(2, adapter.Update(table))
        Assert.Equal(SQL.GetNextNumber("Furnizori", "FurnizorID"), added.FurnizorID)       'ISNULL(MAX(..), 0)
        Assert.Equal(General.GetLastAddedID("Furnizori"), added.FurnizorID)                 'IDENT_CURRENT
        ' The table is cleared so the refill reflects only the database: the first count plus
        ' DB-F1 and DB-F2.
        table.Clear()
        adapter.Fill(table)
        Assert.Equal("0722", table.Cast(Of dsFurnizori.FurnizoriRow)().Single(Function(r) r.Cod = "DB-F1").Telefon)
        Assert.Equal(before + 2, table.Count)
    End Sub

    <Fact>
    Public Sub SearchMatchesPartOfANameInAnyCase()
        Ui.Reset()
        ' The N'' literal keeps Ş and Ţ. The combo text is a lower-case fragment taken from the
        ' middle of the name.
        db.Scalar("INSERT INTO Clienti (Denumire) VALUES (N'Şantierul Naval Ţărmul Mării')")
        Dim cb As New ComboBox With {.Text = "ţărm"}
        SQL.PopuleazaComboBoxCuClienti_Cauta(cb)
        ' Exactly one item is expected, so the fill used the combo's text as its filter.
        Assert.Equal({"Şantierul Naval Ţărmul Mării"}, cb.Items.Cast(Of String)().ToArray())
        Assert.Empty(Ui.Messages)
    End Sub

    <Fact>
    Public Sub MonthlyTotalIsConvertedToTwoDecimals()
        db.Scalar("INSERT INTO Facturi (Numar, Data, Total, EchivalentaLEI, Status) VALUES (1, '2003-03-05 00:00:00', 100.5, 4.9751, 0)")
        db.Scalar("INSERT INTO Facturi (Numar, Data, Total, EchivalentaLEI, Status) VALUES (2, '2003-03-20 00:00:00', 10, 1, 0)")
        db.Scalar("INSERT INTO Facturi (Numar, Data, Total, EchivalentaLEI, Status) VALUES (3, '2003-03-21 00:00:00', 999, 1, 1)")
        Dim chart As New frmGraficValoareFacturiEmiseAnual
        ' GetTotalLunar is a non-public instance method, so it is reached through reflection, with
        ' the month and year passed as strings.
        Dim getTotal = GetType(frmGraficValoareFacturiEmiseAnual).GetMethod("GetTotalLunar", BindingFlags.NonPublic Or BindingFlags.Instance)
        Assert.Equal(510.0, CDbl(getTotal.Invoke(chart, {"03", "2003"})))    '100,5 x 4,9751 + 10 = 509,99755; factura anulata nu intra
        ' April 2003 has no invoices, so its total is zero.
        Assert.Equal(0.0, CDbl(getTotal.Invoke(chart, {"04", "2003"})))
        Dim total = db.Scalar("SELECT CONVERT(DECIMAL(10,2),SUM(Total*EchivalentaLEI)) FROM Facturi WHERE Status<>1 AND YEAR(Data)=2003")
        ' The same sum converted to DECIMAL(10,2) in SQL gives 510.00. The invariant culture keeps
        ' the point as the decimal separator.
        Assert.Equal("510.00", CDec(total).ToString(Globalization.CultureInfo.InvariantCulture))
        chart.Dispose()
    End Sub

    <Fact>
    Public Sub InvoiceIsFoundAndDeletedByADateWrittenAsText()
        Ui.Reset()
        ' The date goes in as text in dd.MM.yyyy HH:mm:ss form.
        Import.InsertSituatieFacturi("AB", 77, "31.05.2024 14:30:00", "", "Client", "J1", "RO1", 100, 0, 100, 0)
        ' The highest FacturaID is taken to be the row just inserted.
        Dim id = CInt(db.Scalar("SELECT ISNULL(MAX(FacturaID), 0) FROM SituatieFacturi"))
        Assert.Equal(id, General.Get_FacturaIDFromSituatii(77, "AB", "31.05.2024 14:30:00"))
        ' A different day with the same number and series finds nothing and yields 0.
        Assert.Equal(0, General.Get_FacturaIDFromSituatii(77, "AB", "30.05.2024 14:30:00"))
        'data ca parametru text "05.31.2024 14:30:00"
        Import.StergeSituatieFacturi(77, "AB", "31.05.2024 14:30:00")
        Assert.Equal(0, General.Get_FacturaIDFromSituatii(77, "AB", "31.05.2024 14:30:00"))
        Assert.Empty(Ui.Messages)
    End Sub

    <Fact>
    Public Sub StatementOnAMissingTableReachesTheCallerAsSqlException()
        Ui.Reset()
        ' On a missing table, GetNextNumber returns 0 and reports the provider name and the
        ' server's message instead of throwing.
        Assert.Equal(0, SQL.GetNextNumber("TabelaLipsa", "Numar"))
        Assert.Contains(Ui.Messages, Function(m) m.Contains(".Net SqlClient Data Provider") AndAlso m.Contains("Invalid object name 'TabelaLipsa'"))
        Dim ex = Assert.Throws(Of SqlException)(Function() db.Scalar("SELECT COUNT(*) FROM TabelaLipsa"))
        ' Run directly, the same error reaches the caller as SqlException number 208, the invalid
        ' object name error.
        Assert.Equal(208, ex.Number)
    End Sub
End Class
