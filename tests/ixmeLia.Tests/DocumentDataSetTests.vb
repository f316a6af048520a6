Imports System.Data

'Seturile de date ale facturilor, chitantelor, incasarilor si comenzilor prin adaptoarele programului, pe baza de date pelvoDor
<Collection("Database")>
Public Class DocumentDataSetTests

    <Fact>
    Public Sub InvoiceInsertedAsMultipleInvoicingDoesIsReadBackWithItsNumber()
        'ca frmFacturareMultipla: numarul urmator din maxNr, fara data scadenta si fara chitanta (Object Nothing), cursul ca Double
        Ui.Reset()
        Dim adapter As New dsFacturiTableAdapters.FacturiTableAdapter
        ' The next number is maxNr plus one, so the test works whatever invoices earlier tests
        ' left in the shared database.
        Dim nrFact As Integer = adapter.maxNr + 1
        ' The due date is held in an Object set to Nothing, so the adapter receives Nothing for
        ' that parameter rather than a default DateTime, and the column is stored as null.
        Dim dFact As Object = Nothing
        Dim dCht As Object = Nothing
        ' The amounts are parsed from text with a comma decimal separator, so "100,50" becomes
        ' 100.5 only under a culture that uses the comma for decimals. The exchange rate is
        ' converted from Decimal to Double, as the Insert signature requires.
        adapter.Insert("FM", nrFact, New DateTime(2024, 6, 3, 9, 15, 0), False, dFact, "Alfa SRL", "J12/1/2020", "RO100", "Str. Mare 2", "Cluj",
                       "RO49AAAA", "Banca X", "Pop Ion", "CJ", "123456", "SPCLEP", "auto", "CJ01ABC", New DateTime(2024, 6, 3, 9, 15, 0),
                       CDbl("100,50"), CDbl("19,10"), CDbl("119,60"), "", False, 0, "", dCht, "EUR", CType(4.9751D, Double),
                       "Ion Pop", "CI", "CJ", "654321", "1800101123456", 0, "admin", Now)
        ' maxNr now equals the inserted number, which shows the row was written under the number
        ' computed above.
        Assert.Equal(nrFact, adapter.maxNr)

        Dim ds As New dsFacturi
        adapter.Fill(ds.Facturi)
        ' Row 0 is the new invoice only because its number is the highest, which is what the maxNr
        ' plus one rule guarantees.
        Dim row = ds.Facturi(0)                                     'ORDER BY Numar DESC: cea noua e prima
        Assert.Equal(nrFact, row.Numar)
        Assert.True(row.FacturaID > 0)
        Assert.True(row.IsDataScadentaNull())
        Assert.True(row.IsData_ChitantaNull())
        ' Total and the exchange value were inserted as Double but are read back and compared as
        ' Decimal, so 119.6 and 4.9751 have to round-trip through the stored columns unchanged.
        Assert.Equal(119.6D, row.Total)
        Assert.Equal(4.9751D, row.EchivalentaLEI)
        Assert.Equal("Alfa SRL", row.Cumparator)
        Assert.Empty(Ui.Messages)
    End Sub

    <Fact>
    Public Sub CollectionsOfAnInvoiceAreListedWithItsSituation()
        'ca frmFacturareMultipla cu chitanta: randul din SituatieFacturi, apoi incasarea legata de el prin numar, serie si data
        Ui.Reset()
        Dim data = New DateTime(2024, 6, 4, 11, 30, 40)
        ' Both situations share the series and the timestamp. Judging by the Rest values asserted
        ' below, invoice 501 ends with nothing left to collect and 502 ends with 300.
        Import.InsertSituatieFacturi("INC", 501, data, "", "Beta SRL", "J1", "RO2", 200, 200, 0, 0)
        Import.InsertSituatieFacturi("INC", 502, data, "", "Gama SRL", "J2", "RO3", 300, 0, 300, 0)
        ' The ID is looked up by number, series and date text. The same data.ToString is passed to
        ' InsertIncasare, so the lookup and the collection format the date identically.
        Dim id501 = General.Get_FacturaIDIncasata(501, "INC", data.ToString)
        Dim id502 = General.Get_FacturaIDIncasata(502, "INC", data.ToString)
        Assert.NotEqual(0, id501)
        Import.InsertIncasare(id501, "Numerar cu chitanţă", "7", "CH", data.ToString, 200, "LEI", 1, 200, "contravaloarea facturii 501")

        Dim situatie As New dsSituatieFacturi
        Dim sfAdapter As New dsSituatieFacturiTableAdapters.SituatieFacturiTableAdapter
        sfAdapter.Fill(situatie.SituatieFacturi)
        ' FindByFacturaID relies on FacturaID being the key of the typed SituatieFacturi table.
        Assert.Equal(0D, situatie.SituatieFacturi.FindByFacturaID(id501).Rest)
        Assert.Equal(300D, situatie.SituatieFacturi.FindByFacturaID(id502).Rest)

        Dim incasari As New dsIncasari
        Dim adapter As New dsIncasariTableAdapters.IncasariTableAdapter
        adapter.FillByFacturaID(incasari.Incasari, id501)
        Assert.Equal(1, incasari.Incasari.Count)
        Assert.Equal("Numerar cu chitanţă", incasari.Incasari(0).TipIncasare)
        Assert.Equal("7", incasari.Incasari(0).Numar)
        ' Refilling the same table for 502 gives a count of 0. This shows both that 502 has no
        ' collection and that the fill does not keep the rows loaded for 501.
        adapter.FillByFacturaID(incasari.Incasari, id502)
        Assert.Equal(0, incasari.Incasari.Count)
        Assert.Empty(Ui.Messages)
    End Sub

    <Fact>
    Public Sub ReceiptChangedByAnotherUserMeanwhileIsNotOverwritten()
        'ca frmChitanteAdd: Insert cu numarul Decimal, suma Double si data modificarii ca text; editarea salveaza prin Update
        Dim adapter As New dsChitanteTableAdapters.ChitanteTableAdapter
        Dim nr As Integer = adapter.maxNr + 1
        ' The modification time goes in as text in day.month.year form and is read back as a
        ' DateTime in the assert below.
        adapter.Insert("CC", CDec(nr), New DateTime(2024, 6, 5, 8, 0, 0), "Delta SRL", "J3", "RO4", "Str. Mica 1", "Iasi", CDbl(250),
                       "LEI", CDbl(1), "avans", 0, "admin", "05.06.2024 08:00:00")
        Dim all As New dsChitante
        adapter.Fill(all.Chitante)
        ' Insert returns no ID, so the new receipt is found among all receipts by its series and
        ' number. Single throws if that pair is missing or duplicated.
        Dim id = all.Chitante.Cast(Of dsChitante.ChitanteRow)().Single(Function(r) r.Serie = "CC" AndAlso r.Numar = nr).ChitantaID

        ' Two separate datasets loaded with the same receipt play two users editing it at the same
        ' time.
        Dim mine As New dsChitante, theirs As New dsChitante
        adapter.FillByChitantaID(mine.Chitante, id)
        adapter.FillByChitantaID(theirs.Chitante, id)
        Assert.Equal(New DateTime(2024, 6, 5, 8, 0, 0), mine.Chitante(0).DataOraModificare)
        theirs.Chitante(0).Suma = 300
        ' The first save succeeds and affects exactly one row, so the stored receipt no longer
        ' matches the values that the other copy was loaded with.
        Assert.Equal(1, adapter.Update(theirs.Chitante))

        mine.Chitante(0).Reprezentand = "rest de plata"
        ' Update on the stale copy matches no row, and the adapter reports this as a
        ' DBConcurrencyException instead of overwriting the newer sum.
        Assert.Throws(Of DBConcurrencyException)(Sub() adapter.Update(mine.Chitante))
        ' After reloading, the stored row shows the other user's sum of 300 and the original
        ' "avans" text, because the failed edit left no trace.
        adapter.FillByChitantaID(mine.Chitante, id)
        Assert.Equal(300D, mine.Chitante(0).Suma)
        Assert.Equal("avans", mine.Chitante(0).Reprezentand)
    End Sub

    <Fact>
    Public Sub ClientOrderIsInsertedThenUpdatedWithItsDeliveryDate()
        'ca frmCCAdd: fara termen de livrare (Object Nothing) la adaugare, cu termen la modificare; ID-ul e ultimul argument
        Dim adapter As New dsComenziClientTableAdapters.ComenziClientTableAdapter
        Dim nr As Integer = adapter.maxNr + 1
        Dim termen As Object = Nothing
        ' CDbl("1.234,50") gives 1234.5 only under a culture where the dot groups thousands and
        ' the comma marks decimals, and the assert below checks that value as 1234.5.
        adapter.Insert("Comandă nouă", nr, New DateTime(2024, 6, 6), False, termen, "Epsilon SRL", "J4", "RO5", "Str. 1", "Alba",
                       "RO11", "Banca Y", CDbl("1.234,50"), "urgent", "admin", CDate("06.06.2024 12:00:00"))
        Assert.Equal(nr, adapter.maxNr)
        Dim ds As New dsComenziClient
        adapter.Fill(ds.ComenziClient)
        ' The test relies on Fill returning the newly added order as the first row.
        Dim id = ds.ComenziClient(0).ComandaClientID
        Assert.True(ds.ComenziClient(0).IsTermenDeLivrareNull())
        Assert.Equal(1234.5D, ds.ComenziClient(0).Total)

        ' The same Object variable now holds a real date, so the update writes a delivery term
        ' into the column that the insert left null.
        termen = New DateTime(2024, 6, 20)
        adapter.UpdateComandaClient("Comandă procesată", nr, New DateTime(2024, 6, 6), True, termen, "Epsilon SRL", "J4", "RO5", "Str. 1",
                                    "Alba", "RO11", "Banca Y", 1300.0, "urgent", "admin", Now, id)
        adapter.FillByComandaClientID(ds.ComenziClient, id)
        Assert.Equal(1, ds.ComenziClient.Count)
        Assert.Equal("Comandă procesată", ds.ComenziClient(0).Status)
        ' Reading the row back by its ID confirms that the update changed the status, the term and
        ' its check flag on that same record.
        Assert.Equal(New DateTime(2024, 6, 20), ds.ComenziClient(0).TermenDeLivrare)
        Assert.True(ds.ComenziClient(0).TermenDeLivrare_Chk)
    End Sub
End Class
