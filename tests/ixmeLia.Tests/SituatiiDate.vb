'Documentele anului 2019 pentru situatii, grafice si cautarea avansata, puse in baza de date prin inserarile programului
'(adaptoarele, Import, Invoices), in LEI si EUR, unele anulate; o singura data pe baza de date
Public Module SituatiiDate

    ''' <summary>
    ''' The year of every seeded document. The chart tests select it in the year combo as the string
    ''' CStr(An).
    ''' </summary>
    Public Const An As Integer = 2019

    'Factura ca in frmFacturareMultipla, cu o linie; randul din SituatieFacturi daca nu e anulata; intoarce FacturaID
    Private Function Factura(nr As Integer, data As Date, sCumparator As String, sProdus As String, dFaraTVA As Double, sMoneda As String, dCurs As Double,
                             nStatus As Integer, dAchitat As Double) As Integer
        ' A Nothing typed as Object, passed for the adapter arguments that take an Object.
        Dim nimic As Object = Nothing
        ' For example, 100 LEI without VAT gives 19 VAT and 119 in total, and 200 EUR gives 38 and
        ' 238.
        Dim dTVA = dFaraTVA * 0.19, dTotal = dFaraTVA * 1.19
        Call New dsFacturiTableAdapters.FacturiTableAdapter().Insert("SIT", nr, data, True, data.AddDays(30), sCumparator, "J22/" & nr & "/2010", "RO" & nr,
            "Str. Mare 1", "Iaşi", "RO49AAAA", "Banca X", "", "", "", "", "", "", data, dFaraTVA, dTVA, dTotal, "", False, 0, "", nimic, sMoneda, dCurs,
            "Ion Pop", "CI", "IS", "123456", "1800101123456", nStatus, "admin", Now)
        ' The id is read right after the insert and becomes the invoice id of the single product
        ' line.
        Dim id = General.GetLastAddedID("Facturi")
        ' The line has 10 units at a tenth of the net value each, for example 10 × 10 = 100.
        Import.InsertProduseServiciiFactura(id, sProdus, "buc", 10, dFaraTVA / 10, dFaraTVA, "19%", dTVA)
        ' A status of 1 (invoice 4) gets no SituatieFacturi row, so statements and charts skip it.
        ' Its product line still exists, and advanced search still finds it.
        If nStatus <> 1 Then
            Dim dLei = Math.Round(dTotal * dCurs, 2)
            ' The payment state is 0 when nothing is paid, 1 when part is paid and 2 when all is
            ' paid. Invoice 2: 238 EUR × 4.75 = 1130.50 LEI, with 500 paid, leaving 630.50 and
            ' state 1. Invoice 5: 119 × 4.7 = 559.30, fully paid, state 2.
            Import.InsertSituatieFacturi("SIT", nr, data.ToString, data.AddDays(30).ToString, sCumparator, "J22/" & nr & "/2010", "RO" & nr, dLei, dAchitat,
                                         dLei - dAchitat, If(dAchitat = 0, 0, If(dAchitat < dLei, 1, 2)))
        End If
        Return id
    End Function

    'Incasarea legata de randul facturii din SituatieFacturi prin numar, serie si data, ca in frmFacturaAdd
    Private Sub Incasare(nFactura As Integer, dataFactura As Date, data As Date, sTip As String, nDoc As Integer, dValoare As Double, sMoneda As String, dCurs As Double)
        ' The row is found by number, series SIT and the date text. The date must be the one given
        ' to Factura so that both ToString calls produce the same text.
        Dim id = General.Get_FacturaIDIncasata(nFactura, "SIT", dataFactura.ToString)
        ' The LEI equivalent is rounded to two decimals, for example 119 EUR × 4.7 = 559.30. The
        ' remark "factura N" is what the instalment test uses to find invoice 2's collection.
        Import.InsertIncasare(id, sTip, nDoc.ToString, "INC", data.ToString, dValoare, sMoneda, dCurs, Math.Round(dValoare * dCurs, 2), "factura " & nFactura)
    End Sub

    Private Sub Chitanta(nr As Integer, data As Date, sCumparator As String, dSuma As Double, sMoneda As String, dCurs As Double, nStatus As Integer)
        ' Receipts use series CSIT. Receipt 3 has status 1 and is left out of the receipt charts,
        ' while receipt 2 counts as 100 × 4.76 = 476 LEI.
        Call New dsChitanteTableAdapters.ChitanteTableAdapter().Insert("CSIT", nr, data, sCumparator, "J22/1/2010", "RO1", "Str. Mare 1", "Iaşi", dSuma,
                                                                     sMoneda, dCurs, "avans", nStatus, "admin", Now)
    End Sub

    'Factura de la furnizor ca in frmFacturiFurnizoriAdd (neachitata), plata ei ca in frmPlataAdd, apoi achitat/rest/status
    'recalculate din plati, ca in frmMain
    Private Sub FacturaFurnizor(nr As Integer, data As Date, sFurnizor As String, dTotal As Double, sMoneda As String, dCurs As Double, dAchitat As Double,
                                dataPlata As Date)
        Dim adapter As New dsFacturiFurnizoriTableAdapters.FacturiFurnizoriTableAdapter
        ' For example, 100 EUR at 4.75 gives 475 LEI. The net value is round(100 / 1.19) = 84.03,
        ' and the VAT is taken as the remainder (15.97) so the two add up exactly to the total.
        Dim dLei = CDec(Math.Round(dTotal * dCurs, 2)), dFaraTVA = CDec(Math.Round(dTotal / 1.19, 2))
        adapter.Insert("FZ", nr, data, True, data.AddDays(15), sFurnizor, "J40/9/2000", "RO9" & sFurnizor, "Bucureşti", dFaraTVA, CDec(dTotal) - dFaraTVA,
                       CDec(dTotal), sMoneda, CDec(dCurs), dLei, 0, dLei, "", 0, "admin", data)
        Dim id = General.GetLastAddedID("FacturiFurnizori")
        If dAchitat > 0 Then
            ' The payment is always recorded in LEI at rate 1, whatever the invoice currency.
            ' Invoice 12 gets 200 LEI against 475 LEI. The remark "plata N" is what the instalment
            ' test copies from.
            Call New dsPlatiTableAdapters.PlatiTableAdapter().Insert(id, "Ordin de plată", dataPlata, CStr(nr * 10), "OP", "factura " & nr, CDec(dAchitat),
                                                                   "LEI", 1D, CDec(dAchitat), "plata " & nr)
        End If
        ' Runs even when no payment was added. Invoice 11 ends fully paid, 12 paid 200 of 475, and
        ' 13 paid nothing.
        adapter.RecalculeazaPlati(id)
    End Sub

    Public Sub Umple(db As DatabaseFixture)
        ' SituatiiTests calls Umple before every test. The count of SIT invoices makes the seeding
        ' happen only once per database.
        If CInt(db.Scalar("SELECT COUNT(*) FROM Facturi WHERE Serie='SIT'")) > 0 Then Exit Sub
        Factura(1, #1/15/2019 10:00#, "Alfa SRL", "Hârtie A4", 100, "LEI", 1, 0, 119)
        Factura(2, #2/20/2019 11:00#, "Beta SRL", "Toner negru", 200, "EUR", 4.75, 0, 500)
        Factura(3, #4/10/2019 12:00#, "Alfa SRL", "Hârtie A4", 1000, "LEI", 1, 0, 0)
        Factura(4, #4/12/2019 9:00#, "Beta SRL", "Hârtie A4", 50, "LEI", 1, 1, 0)
        Factura(5, #7/5/2019 9:30#, "Beta SRL", "Toner negru", 100, "EUR", 4.7, 0, 559.3)
        Incasare(1, #1/15/2019 10:00#, #1/20/2019 10:00#, "Numerar cu chitanţă", 1, 119, "LEI", 1)
        Incasare(2, #2/20/2019 11:00#, #2/25/2019 10:00#, "Ordin de plată", 7, 500, "LEI", 1)
        Incasare(5, #7/5/2019 9:30#, #7/10/2019 10:00#, "Ordin de plată", 8, 119, "EUR", 4.7)
        Chitanta(1, #1/20/2019 10:00#, "Alfa SRL", 119, "LEI", 1, 0)
        Chitanta(2, #3/25/2019 10:00#, "Beta SRL", 100, "EUR", 4.76, 0)
        Chitanta(3, #3/26/2019 10:00#, "Beta SRL", 50, "LEI", 1, 1)
        FacturaFurnizor(11, #1/8/2019#, "Omega SA", 500, "LEI", 1, 500, #1/10/2019#)
        FacturaFurnizor(12, #3/14/2019#, "Sigma SRL", 100, "EUR", 4.75, 200, #3/20/2019#)
        ' The payment date Nothing is never used, since nothing is paid on invoice 13.
        FacturaFurnizor(13, #6/20/2019#, "Omega SA", 300, "LEI", 1, 0, Nothing)

        'cate o linie cu "Hârtie A4" pe o proforma, o comanda client, un aviz si un invoice, pentru cautarea avansata
        Dim nimic As Object = Nothing
        ' Proforma 901 has one "Hârtie A4" line of 2 × 10. The numbers 901–904 are distinct, so
        ' each document type's search yields one recognisable number.
        Call New dsProformeTableAdapters.ProformeTableAdapter().Insert(901, #5/6/2019#, False, nimic, "Gama SRL", "J1", "RO3", "", "", "", "", "", "", "", "",
            "", "", nimic, 20, 3.8, 23.8, "", "LEI", 1, "", "", "", "", "", "admin", Now)
        Import.InsertProduseServiciiProforma(General.GetLastAddedID("Proforme"), "Hârtie A4", "top", 2, 10, 20, "19%", 3.8)
        Call New dsComenziClientTableAdapters.ComenziClientTableAdapter().Insert("Comandă nouă", 902, #5/7/2019#, False, nimic, "Gama SRL", "J1", "RO3", "",
            "", "", "", 30, "", "admin", Now)
        Import.InsertProduseCC(General.GetLastAddedID("ComenziClient"), "HA4", "Hârtie A4", "top", 3, 10, 30)
        Call New dsAvizeTableAdapters.AvizeTableAdapter().Insert("AV", 903, #5/8/2019#, "Gama SRL", "J1", "RO3", "", "", "", "", "", "", "", "", "", "",
            nimic, 40, "", "", "", "", "", "", 0, "admin", Now)
        Import.InsertProduseServiciiAviz(General.GetLastAddedID("Avize"), "Hârtie A4", "top", 4, 10, 40)
        ' The invoice is in EUR with one line of 5 × 10 = 50.
        Invoices.InsertInvoice(904, #5/9/2019#, "EUR", "Gama Ltd", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", #5/9/2019#, "", "", "",
                               50, 0, 0, 0, 50, "", 0)
        ' The line is attached by the id read right after InsertInvoice.
        Invoices.InsertProduseServiciiInvoice(General.GetLastAddedID("Invoices"), 5, "Hârtie A4", 10, 50)
    End Sub
End Module
