' Renders the invoice for the row selected in frmMain.DataGridView3 into a PdfSharp document, adds
' a receipt page when the receipt cell is set, and saves the file. Options come from the XML
' settings and supplier text and images from InfoFirma. Invoice, client and signer fields are read
' from SelectedCells by fixed index, and product lines come from arr after Get_PS_Factura has run
' for the invoice key. The invoice status picks one of three table layouts; each draws rows over
' as many pages as needed and adds up totals in the invoice currency and in lei. The footer and
' the receipt read those totals, so they are drawn only after the row loop ends.
Partial Module PDF

    ''' <summary>
    ''' Builds the whole document in one pass and writes it to sFileName only at the end, so nothing
    ''' is written if any earlier step throws. The selection must hold at least 38 cells, because
    ''' indexes 0 to 37 are read, and the cells must come in the order these indexes expect: 0 to 2
    ''' series, number and date; 5 to 11 client; 12 to 18 shipping; 24 to 26 receipt; 27 currency;
    ''' 28 exchange rate; 29 to 33 signer; 34 cancel flag; 37 invoice key.
    ''' </summary>
    Public Sub ExportaPDF_FacturaChitanta(ByVal sFileName As String)
        ' Every option is read as text through GetSetting, and an empty result means the default:
        ' False for the Boolean options and 30 points for the row height. bLinieDespartitoare and
        ' bSpatiuDubluMentiuni are read again at each use instead of being kept in a variable.
        Dim mySettingsXML As New AppSettings(AppSettings.Config.PrivateFile) 'fisierul cu setări al aplicației - XML
        ' dgv and frmMain.DataGridView3 name the same grid, and both are read only through
        ' SelectedCells, so the data printed is whatever cells are selected when the export runs.
        Dim dgv As DataGridView = frmMain.DataGridView3

        Dim sTmp As String = ""
        Dim i, j, k, r, n, m As Integer
        Dim nPozitieLinie As Integer
        Dim nCel, nIndexCol As Integer
        Dim nValoareCurs As Double

        ' Set to k at each page break, so the first row on a new page gets offset zero while the
        ' printed row number keeps counting. All three layouts use it, but only one layout runs
        ' per call.
        Dim iLinieIncepere As Integer = 1 'primul produs de pe pagina curentă a facturii

        Dim mydoc As New PdfSharp.Pdf.PdfDocument
        Dim mypage As PdfSharp.Pdf.PdfPage
        Dim gfx As PdfSharp.Drawing.XGraphics
        Dim renderer As PdfSharp.Drawing.Layout.XTextFormatter
        ' A single 1-point black pen draws every frame, cell box and separator line, on the
        ' invoice pages and on the receipt page.
        Dim PenSubtire As New PdfSharp.Drawing.XPen(PdfSharp.Drawing.XColors.Black, 1)
        Dim options As New PdfSharp.Drawing.XPdfFontOptions(PdfSharp.Pdf.PdfFontEncoding.Unicode, PdfSharp.Pdf.PdfFontEmbedding.Always) 'ptr diacritice ==> font Arial - încorporat în PDF (încarcă fontul din sistem)
        ' Four sizes share the Unicode, always-embedded options: 24 bold for the invoice and
        ' receipt titles, 14 bold for the amount to pay, 12 regular for all table and header text,
        ' and 11 regular for the prepared-by block and the closing credit line.
        Dim fontTitlu As New PdfSharp.Drawing.XFont("Arial", 24, PdfSharp.Drawing.XFontStyleEx.Bold, options)
        Dim fontTitluMic As New PdfSharp.Drawing.XFont("Arial", 14, PdfSharp.Drawing.XFontStyleEx.Bold, options)
        Dim fontTabel As New PdfSharp.Drawing.XFont("Arial", 12, PdfSharp.Drawing.XFontStyleEx.Regular, options)
        Dim fontMediuScrisoare As New PdfSharp.Drawing.XFont("Arial", 11, PdfSharp.Drawing.XFontStyleEx.Regular, options)

        Dim nInaltimeLinie As Byte 'variabila controleaza numărul de linii imprimate de produsele vandute
        ' An empty nNumarLiniiText keeps rows at 30 points, the same as the value 2. Every row
        ' position, the page-break test and the number of rows per page depend on this height.
        If mySettingsXML.GetSetting("nNumarLiniiText") = "" Then
            nInaltimeLinie = 30
        Else
            ' The setting gives 15 points per text line of a product row: "2" gives 30, "3"
            ' gives 45, and an empty setting gives 30. nInaltimeLinie is a Byte, so the product
            ' must stay within 0 to 255, which means a setting of 0 to 17. Larger or negative
            ' values throw OverflowException. Text that is not a number gives 0 and stacks
            ' every row on the first line.
            nInaltimeLinie = Val(mySettingsXML.GetSetting("nNumarLiniiText")) * 15
        End If

        Dim bTiparesteDoarInLEI As Boolean 'true - se tipareste doar valoarea in LEI
        ' When this is unset, the table shows the invoice currency. When it is set, the currency
        ' label reads LEI and prices, values and totals are multiplied by the exchange rate in
        ' cell 28, but only where that rate is not 1.
        If mySettingsXML.GetSetting("bTiparesteDoarInLEI") = "" Then
            bTiparesteDoarInLEI = False
        Else
            ' The setting text is converted to Boolean implicitly. "True", "False" and numeric
            ' text work, and any non-zero number gives True. Other text throws
            ' InvalidCastException, and it does so before the first page is added.
            bTiparesteDoarInLEI = mySettingsXML.GetSetting("bTiparesteDoarInLEI")
        End If
        ' Read only when bTiparesteDoarInLEI is False, because every branch below tests
        ' bTiparesteDoarInLEI first; with both set, the lei-only output wins. When it applies, a
        ' cell shows the invoice-currency amount, then the lei amount in brackets on a second
        ' line.
        Dim bTiparesteEchivalentaLEI As Boolean 'true - tipareste in LEI valoarea pe langa cea scrisa in moneda straina
        If mySettingsXML.GetSetting("bTiparesteEchivalentaLEI") = "" Then
            bTiparesteEchivalentaLEI = False
        Else
            bTiparesteEchivalentaLEI = mySettingsXML.GetSetting("bTiparesteEchivalentaLEI")
        End If

        ' In the document metadata, the subject repeats the number, date and series from cells 1,
        ' 2 and 0, the same three values printed on the invoice and quoted in the receipt text.
        ' The author is the current user name.
        mydoc.Info.Title = "Factura"
        mydoc.Info.Subject = "Factura nr. " & frmMain.DataGridView3.SelectedCells(1).Value.ToString & "/" & Format(frmMain.DataGridView3.SelectedCells(2).Value, "dd.MM.yyyy") & " seria " & frmMain.DataGridView3.SelectedCells(0).Value.ToString
        mydoc.Info.Creator = "pelvoDor PRO"
        mydoc.Info.Author = sUtilizatorCurent
        mydoc.Info.CreationDate = Format(Now, "dd.MM.yyyy HH:mm:ss")

        ' Runs before any drawing. The three footers later test bTiparesteInfoExpeditieValue to
        ' decide whether the shipping box gets its text, and no line of this method assigns that
        ' value.
        GetTiparesteInfoExpeditie()


        ' The first page gets the header, the start of the table and, if the products fit, the
        ' footer as well. Later pages are added only by the row loop and by the receipt. Every
        ' page is set to 820 by 1070 points.
        mypage = mydoc.AddPage
        ' x and y stay 35 for the whole method, and every element is placed as an offset from
        ' them. The 750-point frame width plus the two 35-point margins fills the page width
        ' exactly: 35 + 750 + 35 = 820.
        Dim x As Single = 35
        Dim y As Single = 35

        ' Format
        mypage.Width = 820
        mypage.Height = 1070

        ' Get an XGraphics object for drawing
        gfx = PdfSharp.Drawing.XGraphics.FromPdfPage(mypage)

        ' Create a string formatting object
        renderer = New PdfSharp.Drawing.Layout.XTextFormatter(gfx)

        ''''''''''''''''''''''''''''''''''''''''''''
        ' Dreptunghi exterior - cadru factura fiscala (fara antet - partea 1 din pagina)
        ''''''''''''''''''''''''''''''''''''''''''''
        gfx.DrawRectangle(PenSubtire, x, y, 750, 220)

        ''''''''''''''''''''''''''''''''''''''''''''
        ' Antet factura fiscala - stanga 
        ''''''''''''''''''''''''''''''''''''''''''''
        Dim myInfoFirma As String = ""
        ' Builds the supplier block for the top left of the invoice. The demo build prints the
        ' InfoFirma name with DEMO appended, while the normal build uses sDenumireFirma instead of
        ' the stored name.
        If bDemoVersion Then
            myInfoFirma = "Furnizor: " & InfoFirma.Get_InfoFirma("Denumire") & " DEMO"
        Else
            myInfoFirma = "Furnizor: " & sDenumireFirma
        End If
        ' Registration number, tax code, address and county are always added, even when empty, so
        ' an empty value leaves its label with nothing after it. The receipt version of this block
        ' skips empty fields instead.
        myInfoFirma = myInfoFirma & vbCrLf & "Nr. Reg. Com.: " & InfoFirma.Get_InfoFirma("NrRegCom")
        myInfoFirma = myInfoFirma & vbCrLf & "C.I.F. / C.N.P.: " & InfoFirma.Get_InfoFirma("CIF_CNP")
        myInfoFirma = myInfoFirma & vbCrLf & "Sediul: " & InfoFirma.Get_InfoFirma("Sediul")
        myInfoFirma = myInfoFirma & vbCrLf & "Judeţul: " & InfoFirma.Get_InfoFirma("Judetul")
        ' The first account label carries its currency in brackets when Valuta1 is set, for
        ' example IBAN (EUR): followed by the account. With no currency it reads IBAN: alone. The
        ' first account and bank lines are always present.
        If InfoFirma.Get_InfoFirma("Valuta1") <> "" Then
            myInfoFirma = myInfoFirma & vbCrLf & "IBAN (" & InfoFirma.Get_InfoFirma("Valuta1") & "): " & InfoFirma.Get_InfoFirma("ContIBAN1")
        Else
            myInfoFirma = myInfoFirma & vbCrLf & "IBAN: " & InfoFirma.Get_InfoFirma("ContIBAN1")
        End If
        myInfoFirma = myInfoFirma & vbCrLf & "Banca: " & InfoFirma.Get_InfoFirma("Banca1")
        ' The second and third accounts are added only when their IBAN is set, and their currency
        ' label follows the same rule as the first. Each added account brings its own bank line.
        If InfoFirma.Get_InfoFirma("ContIBAN2") <> "" Then
            If InfoFirma.Get_InfoFirma("Valuta2") <> "" Then
                myInfoFirma = myInfoFirma & vbCrLf & "IBAN (" & InfoFirma.Get_InfoFirma("Valuta2") & "): " & InfoFirma.Get_InfoFirma("ContIBAN2")
            Else
                myInfoFirma = myInfoFirma & vbCrLf & "IBAN: " & InfoFirma.Get_InfoFirma("ContIBAN2")
            End If
            myInfoFirma = myInfoFirma & vbCrLf & "Banca: " & InfoFirma.Get_InfoFirma("Banca2")
        End If
        If InfoFirma.Get_InfoFirma("ContIBAN3") <> "" Then
            If InfoFirma.Get_InfoFirma("Valuta3") <> "" Then
                myInfoFirma = myInfoFirma & vbCrLf & "IBAN (" & InfoFirma.Get_InfoFirma("Valuta3") & "): " & InfoFirma.Get_InfoFirma("ContIBAN3")
            Else
                myInfoFirma = myInfoFirma & vbCrLf & "IBAN: " & InfoFirma.Get_InfoFirma("ContIBAN3")
            End If
            myInfoFirma = myInfoFirma & vbCrLf & "Banca: " & InfoFirma.Get_InfoFirma("Banca3")
        End If
        myInfoFirma = myInfoFirma & vbCrLf & "Capital social: " & InfoFirma.Get_InfoFirma("CapitalSocial")
        If InfoFirma.Get_InfoFirma("PunctDeLucru") <> "" Then
            myInfoFirma = myInfoFirma & vbCrLf & "Punct de lucru: " & InfoFirma.Get_InfoFirma("PunctDeLucru")
        End If
        ' AlteInformatii is appended last on its own line even when empty. The block therefore has
        ' at least nine lines, and at most fourteen before any wrapping when all three accounts
        ' and the work point are present.
        myInfoFirma = myInfoFirma & vbCrLf & InfoFirma.Get_InfoFirma("AlteInformatii")

        Dim rect As PdfSharp.Drawing.XRect
        ' The text starts 2 points inside the header frame and wraps within a 270-point width. The
        ' logo column begins at x + 270, so a wider box would run under the logo.
        rect = New PdfSharp.Drawing.XRect(x + 2, y + 2, 270, 220)
        renderer.DrawString(myInfoFirma, fontTabel, PdfSharp.Drawing.XBrushes.Black, rect, PdfSharp.Drawing.XStringFormats.TopLeft)

        ''''''''''''''''''''''''''''''''''''''''''''
        ' Antet factura fiscala - dreapta
        ''''''''''''''''''''''''''''''''''''''''''''       
        ' Desenare sigla firmei
        gfx.DrawImage(FromGdiPlusImage(InfoFirma.GetImageFromDatabase("Sigla")), x + 270, y + 5, 210, 80)

        ' Desenare fundal firmei
        If CBool(dgv.SelectedCells(24).Value) Then 'chitanta înseamna că se tipareste fundalul deasupra factura
            ' Both branches draw the background on the first invoice page, because gfx still
            ' targets it. The receipt cell only moves the image down from y + 359 to y + 470 when
            ' no receipt is issued. Both positions fall inside the product table body, which
            ' begins at y + 276, so rows are drawn over the image.
            gfx.DrawImage(FromGdiPlusImage(InfoFirma.GetImageFromDatabase("Fundal")), x + 158, y + 359, 435, 130)
        Else 'factura neînsoțita de chitanta înseamna că se tipareste fundalul deasupra chitanta
            gfx.DrawImage(FromGdiPlusImage(InfoFirma.GetImageFromDatabase("Fundal")), x + 158, y + 470, 435, 130)
        End If

        '''''''''''''''''''''''''''''
        'Imprimare factura in format A4 (prima jumatate) - facturi normale
        '''''''''''''''''''''''''''''
        Dim nPozitieLinieGreutate As Integer
        Dim sMentiuni, sCodExtra As String
        Dim nInaltimeCadru As Integer
        Dim nTotalCol2, nTotalCol3, nTotalCol4, nTotalCol5, nTotalCol6, nTotalCol7 As Double

        ' Cell 34 is compared with 1 at run time. On a match, a 72-point pink ANULAT is drawn in a
        ' 210 by 60 box at y + 300, over the top of the product body on the first page. The
        ' receipt page repeats the mark when a receipt is issued.
        If frmMain.DataGridView3.SelectedCells(34).Value = 1 Then
            'daca in @nFactAnulata se intoarce numărul 1 atunci factura a fost stornată
            Dim fontStornat As New PdfSharp.Drawing.XFont("Arial", 72, PdfSharp.Drawing.XFontStyleEx.Bold, options)
            gfx.DrawString("ANULAT", fontStornat, PdfSharp.Drawing.XBrushes.Pink, New PdfSharp.Drawing.XRect(x + 270, y + 300, 210, 60), PdfSharp.Drawing.XStringFormats.Center)
        End If

        ' The demo title box starts 20 points higher, at y + 90 instead of y + 110. Both boxes are
        ' 210 wide in the middle column, above the invoice data box.
        If bDemoVersion Then
            gfx.DrawString("FACTURĂ DEMO", fontTitlu, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(x + 270, y + 90, 210, 55), PdfSharp.Drawing.XStringFormats.Center)
        Else
            gfx.DrawString("FACTURĂ", fontTitlu, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(x + 270, y + 110, 210, 55), PdfSharp.Drawing.XStringFormats.Center)
        End If

        ''''''''''''''''''''''''''''''
        ' Datele facturii
        ''''''''''''''''''''''''''''''
        gfx.DrawRectangle(PenSubtire, x + 270, y + 155, 210, 45)
        ' Series, number and date sit in a 210 by 45 box at y + 155 in the middle column, and the
        ' text box starts 3 points inside its frame.
        rect = New PdfSharp.Drawing.XRect(x + 273, y + 158, 210, 45)
        ' Cells 0, 1 and 2 supply series, number and date. The date goes through Format with
        ' dd.MM.yyyy, which gives a two-digit day and month and a four-digit year, separated by
        ' dots.
        Dim sDateFactura As String = "Seria: " & dgv.SelectedCells(0).Value.ToString & vbCrLf & "Nr. facturii: " & dgv.SelectedCells(1).Value.ToString & vbCrLf & "Data (ziua, luna, anul): " & Format(dgv.SelectedCells(2).Value, "dd.MM.yyyy")
        renderer.DrawString(sDateFactura, fontTabel, PdfSharp.Drawing.XBrushes.Black, rect, PdfSharp.Drawing.XStringFormats.TopLeft)

        ''''''''''''''''''''''''''''''
        ' Date client
        ''''''''''''''''''''''''''''''
        rect = New PdfSharp.Drawing.XRect(x + 480, y, 250, 200)
        ' The client block sits in the right column from x + 480, 250 points wide and 200 high. It
        ' is built from cells 5 to 11 in a fixed order: name, registration number, tax code,
        ' address, county, IBAN and bank. Each value goes through ToString, so a DBNull cell
        ' prints as empty text, while a cell holding Nothing throws.
        Dim sDateClient As String = ""
        If bDemoVersion Then
            ' The demo text differs only by DEMO after the client name.
            sDateClient = "Cumpărător: " & dgv.SelectedCells(5).Value.ToString & " DEMO" & vbCrLf & "Nr. Reg. Com.: " & dgv.SelectedCells(6).Value.ToString & vbCrLf & "C.I.F./C.N.P.: " & dgv.SelectedCells(7).Value.ToString & vbCrLf & "Sediul: " & dgv.SelectedCells(8).Value.ToString & vbCrLf & "Judeţul: " & dgv.SelectedCells(9).Value.ToString & vbCrLf & "IBAN: " & dgv.SelectedCells(10).Value.ToString & vbCrLf & "Banca: " & dgv.SelectedCells(11).Value.ToString
        Else
            sDateClient = "Cumpărător: " & dgv.SelectedCells(5).Value.ToString & vbCrLf & "Nr. Reg. Com.: " & dgv.SelectedCells(6).Value.ToString & vbCrLf & "C.I.F./C.N.P.: " & dgv.SelectedCells(7).Value.ToString & vbCrLf & "Sediul: " & dgv.SelectedCells(8).Value.ToString & vbCrLf & "Judeţul: " & dgv.SelectedCells(9).Value.ToString & vbCrLf & "IBAN: " & dgv.SelectedCells(10).Value.ToString & vbCrLf & "Banca: " & dgv.SelectedCells(11).Value.ToString
        End If
        renderer.DrawString(sDateClient, fontTabel, PdfSharp.Drawing.XBrushes.Black, rect, PdfSharp.Drawing.XStringFormats.TopLeft)

        ''''''''''''''''''''''''''''''''''''
        ' Valuta facturarii
        ''''''''''''''''''''''''''''''''''''
        Dim sCursValutar As String
        ' Draws the currency label under the client block at y + 200. With lei-only output it
        ' reads LEI whatever cell 27 holds.
        If bTiparesteDoarInLEI Then
            gfx.DrawString("Monedă: LEI", fontTabel, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(x + 585, y + 200, 240, 20), PdfSharp.Drawing.XStringFormats.Center)
        Else 'straniera
            sCursValutar = ""
            ' Cell 28 is text compared with the number 1, so Visual Basic converts the text to a
            ' Double for the test. A rate that reads as 1 in the current culture takes the plain
            ' currency path, and text that is not a number throws InvalidCastException. The same
            ' test repeats in every price, value, total and receipt branch below.
            If dgv.SelectedCells(28).Value.ToString <> 1 Then 'curs diferit de 1
                If bTiparesteEchivalentaLEI Then
                    ' With EUR in cell 27 and 4.97 in cell 28, this gives Monedă: EUR (1 EUR =
                    ' 4.97 LEI). The box starts at x + 530, 55 points further left than the other
                    ' currency labels, which moves the centre of this longer text left by the same
                    ' amount.
                    sCursValutar = "Monedă: " & dgv.SelectedCells(27).Value.ToString & " (1 " & dgv.SelectedCells(27).Value.ToString & " = " & dgv.SelectedCells(28).Value.ToString & " LEI)"
                    gfx.DrawString(sCursValutar, fontTabel, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(x + 530, y + 200, 240, 20), PdfSharp.Drawing.XStringFormats.Center)
                Else 'doar valuta, fara echivalenta in LEI
                    sCursValutar = "Monedă: " & dgv.SelectedCells(27).Value.ToString
                    gfx.DrawString(sCursValutar, fontTabel, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(x + 585, y + 200, 240, 20), PdfSharp.Drawing.XStringFormats.Center)
                End If
            Else 'curs identic cu 1
                sCursValutar = "Monedă: " & dgv.SelectedCells(27).Value.ToString
                gfx.DrawString(sCursValutar, fontTabel, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(x + 585, y + 200, 240, 20), PdfSharp.Drawing.XStringFormats.Center)
            End If
        End If
        ''''''''''''''''''''
        ' Precizari suplimentare - text liber
        ''''''''''''''''''''
        sMentiuni = ""
        ' Cell 3 decides whether the due date from cell 4 is printed; cell 22 is free text.
        ' sMentiuni collects these remarks. An empty result drops the remarks box and gives
        ' the product table its full height.
        If dgv.SelectedCells(3).Value Then
            ' The due date comes from cell 4 and ends with a line break, so the free text from
            ' cell 22, when present, starts on the next line of the remarks box.
            sMentiuni = "Data scadentă: " & Format(dgv.SelectedCells(4).Value, "dd.MM.yyyy") & vbCrLf
        End If
        ' Cell 22 is appended as it stands, after the due-date line when both are present.
        If dgv.SelectedCells(22).Value.ToString <> "" Then
            sMentiuni = sMentiuni & dgv.SelectedCells(22).Value.ToString
        End If

        'tipareste factura / factura tert
        '''''''''''''''''''''''
        nTotalCol2 = 0
        ' Six running totals. nTotalCol2 sums row values in the invoice currency, and nTotalCol4
        ' sums the same values converted to lei. nTotalCol5 sums the stored VAT amounts, and
        ' nTotalCol6 sums VAT recomputed in lei from the rate text. nTotalCol7 is the grand total
        ' in the invoice currency and nTotalCol3 the grand total in lei. nTotalCol4 grows only
        ' while cell 28 differs from 1. nTotalCol6 also needs lei-only output or the equivalence
        ' option, so otherwise both stay 0.
        nTotalCol3 = 0
        nTotalCol4 = 0
        nTotalCol5 = 0
        nTotalCol6 = 0
        nTotalCol7 = 0
        ' Cell 37 is the key passed to the three status helpers and to Get_PS_Factura. A
        ' non-VAT-payer invoice gets a six-column table with no VAT. Otherwise the single-rate
        ' check chooses between an eight-column table with a rate column and a seven-column table
        ' with the rate printed once in the header.
        If IsNeplatitorTVA_Factura(dgv.SelectedCells(37).Value.ToString) = False Then 'NU e neplatitor TVA
            ' Sets the top of the footer as an offset from y. The footer spans 849 to 985, so on
            ' the page it runs from 884 to 1020, and the closing credit line sits just below it
            ' inside the 1070-point page. The non-payer branch sets the same value.
            nInaltimeCadru = 849

            ' A single-rate invoice drops the per-row rate column and widens the name column by
            ' that column's 112 points, from 142 to 254.
            If IsCotaUnicaTVA_Factura(dgv.SelectedCells(37).Value.ToString) = False Then 'NU are cota unica TVA
                '''''''''''
                ' ANTET TVA
                '''''''''''
                gfx.DrawRectangle(PenSubtire, x, y + 220, 40, 40)
                ' Column edges, left to right, are x, +40, +182, +222, +302, +414, +526, +638 and
                ' +750. The widths 40, 142, 40, 80 and four of 112 add up to the 750-point frame.
                ' The title row is 40 points tall from y + 220, directly under the header frame.
                ' The body boxes further down reuse the same edges, so a width change must be made
                ' in the title row, the numbering row, the body and the page-break copy.
                gfx.DrawString("Nr. crt.", fontTabel, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(x, y + 220, 40, 40), PdfSharp.Drawing.XStringFormats.Center)
                gfx.DrawRectangle(PenSubtire, x + 40, y + 220, 142, 40)
                gfx.DrawString("Denumirea produselor", fontTabel, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(x + 40, y + 220, 142, 20), PdfSharp.Drawing.XStringFormats.Center)
                gfx.DrawString("sau a serviciilor", fontTabel, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(x + 40, y + 240, 142, 20), PdfSharp.Drawing.XStringFormats.Center)
                gfx.DrawRectangle(PenSubtire, x + 182, y + 220, 40, 40)
                gfx.DrawString("U.M.", fontTabel, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(x + 182, y + 220, 40, 40), PdfSharp.Drawing.XStringFormats.Center)
                gfx.DrawRectangle(PenSubtire, x + 222, y + 220, 80, 40)
                gfx.DrawString("Cantitatea", fontTabel, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(x + 222, y + 220, 80, 40), PdfSharp.Drawing.XStringFormats.Center)
                gfx.DrawRectangle(PenSubtire, x + 302, y + 220, 112, 40)
                gfx.DrawString("Preţ unitar", fontTabel, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(x + 302, y + 220, 112, 20), PdfSharp.Drawing.XStringFormats.Center)
                gfx.DrawString("(fără T.V.A.)", fontTabel, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(x + 302, y + 240, 112, 20), PdfSharp.Drawing.XStringFormats.Center)
                gfx.DrawRectangle(PenSubtire, x + 414, y + 220, 112, 40)
                gfx.DrawString("Cota T.V.A.", fontTabel, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(x + 414, y + 220, 112, 40), PdfSharp.Drawing.XStringFormats.Center)
                gfx.DrawRectangle(PenSubtire, x + 526, y + 220, 112, 40)
                gfx.DrawString("Valoarea", fontTabel, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(x + 526, y + 220, 112, 40), PdfSharp.Drawing.XStringFormats.Center)
                gfx.DrawRectangle(PenSubtire, x + 638, y + 220, 112, 40)
                gfx.DrawString("Valoarea T.V.A.", fontTabel, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(x + 638, y + 220, 112, 40), PdfSharp.Drawing.XStringFormats.Center)

                '''''''''''''''''''''
                ' ANTET - numerotare
                '''''''''''''''''''''
                gfx.DrawRectangle(PenSubtire, x, y + 260, 40, 16)
                ' The column numbering row is 16 points tall from y + 260, so the body starts at y
                ' + 276. Column 0 is the row number, and column 6 is labelled as 3 times 4,
                ' quantity times unit price.
                gfx.DrawString("0", fontTabel, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(x, y + 260, 40, 16), PdfSharp.Drawing.XStringFormats.Center)

                gfx.DrawRectangle(PenSubtire, x + 40, y + 260, 142, 16)
                gfx.DrawString("1", fontTabel, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(x + 40, y + 260, 142, 16), PdfSharp.Drawing.XStringFormats.Center)

                gfx.DrawRectangle(PenSubtire, x + 182, y + 260, 40, 16)
                gfx.DrawString("2", fontTabel, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(x + 182, y + 260, 40, 16), PdfSharp.Drawing.XStringFormats.Center)

                gfx.DrawRectangle(PenSubtire, x + 222, y + 260, 80, 16)
                gfx.DrawString("3", fontTabel, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(x + 222, y + 260, 80, 16), PdfSharp.Drawing.XStringFormats.Center)

                gfx.DrawRectangle(PenSubtire, x + 302, y + 260, 112, 16)
                gfx.DrawString("4", fontTabel, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(x + 302, y + 260, 112, 16), PdfSharp.Drawing.XStringFormats.Center)

                gfx.DrawRectangle(PenSubtire, x + 414, y + 260, 112, 16)
                gfx.DrawString("5", fontTabel, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(x + 414, y + 260, 112, 16), PdfSharp.Drawing.XStringFormats.Center)

                gfx.DrawRectangle(PenSubtire, x + 526, y + 260, 112, 16)
                gfx.DrawString("6 (3x4)", fontTabel, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(x + 526, y + 260, 112, 16), PdfSharp.Drawing.XStringFormats.Center)

                gfx.DrawRectangle(PenSubtire, x + 638, y + 260, 112, 16)
                gfx.DrawString("7", fontTabel, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(x + 638, y + 260, 112, 16), PdfSharp.Drawing.XStringFormats.Center)

                '''''''''''''
                ' BODY TVA
                '''''''''''''
                Dim nInaltimeChenare As Integer
                ' The body columns end exactly where the remarks box or the footer begins.
                ' With no remarks, 276 + 573 = 849 = nInaltimeCadru. 528 leaves 45 points and
                ' 483 leaves 90 for the remarks box drawn at y + 849 - 45 or y + 849 - 90.
                ' These numbers must change together with nInaltimeCadru and
                ' nInaltimeMentiuni.
                If sMentiuni <> "" Then
                    ' bSpatiuDubluMentiuni is converted from text to Boolean implicitly here and
                    ' through CBool in the footer. The two readings must agree, because the body
                    ' height and the remarks height are chosen separately from the same setting.
                    If mySettingsXML.GetSetting("bSpatiuDubluMentiuni") <> "" Then
                        If mySettingsXML.GetSetting("bSpatiuDubluMentiuni") Then
                            nInaltimeChenare = 483
                        Else
                            nInaltimeChenare = 528
                        End If
                    Else
                        nInaltimeChenare = 528
                    End If
                Else
                    nInaltimeChenare = 573
                End If
                ' Each column is one tall rectangle, so the vertical rules and the bottom edge
                ' come from the boxes. Rows get no horizontal rules unless bLinieDespartitoare is
                ' on.
                gfx.DrawRectangle(PenSubtire, x, y + 276, 40, nInaltimeChenare)
                gfx.DrawRectangle(PenSubtire, x + 40, y + 276, 142, nInaltimeChenare)
                gfx.DrawRectangle(PenSubtire, x + 182, y + 276, 40, nInaltimeChenare)
                gfx.DrawRectangle(PenSubtire, x + 222, y + 276, 80, nInaltimeChenare)
                gfx.DrawRectangle(PenSubtire, x + 302, y + 276, 112, nInaltimeChenare)
                gfx.DrawRectangle(PenSubtire, x + 414, y + 276, 112, nInaltimeChenare)
                gfx.DrawRectangle(PenSubtire, x + 526, y + 276, 112, nInaltimeChenare)
                gfx.DrawRectangle(PenSubtire, x + 638, y + 276, 112, nInaltimeChenare)

                ' Must run before arr is copied into v, so the products read belong to the invoice
                ' key in cell 37.
                Get_PS_Factura(dgv.SelectedCells(37).Value.ToString)
                ' Index into v. Each product takes seven strings at offsets 0 to 6: name, unit,
                ' quantity, unit price, value, rate text and VAT amount. The loop reads them out
                ' of order, stepping forward and back, and leaves nIndexCol at 7 times k after row
                ' k, which is the start of the next product.
                nIndexCol = 0

                ''''''''''''''
                'tipareste produsele
                ''''''''''''''
                Dim v() As String = arr.ToArray(GetType(String))

                ' The bound v.Length / 7 is a Double that is rounded when it becomes the Integer
                ' bound, so v must hold whole groups of seven strings; 14 strings give two rows.
                ' An empty v runs no row and leaves every total at 0, but the empty table and the
                ' footer are still drawn.
                For k = 1 To v.Length / 7
                    ' Row k starts at y + 276 + (k - iLinieIncepere) * nInaltimeLinie, so with
                    ' 30-point rows row 3 of the first page starts at y + 336. With 30-point rows,
                    ' 19 rows fit the 573-point body, 17 fit 528 and 16 fit 483. A row that would
                    ' cross the bottom of the body starts a new invoice page of the same size, with
                    ' the column boxes drawn again, as its first row; the remarks, signatures and
                    ' totals after the loop land on the last invoice page, and the receipt follows.
                    If y + 276 + (k - iLinieIncepere) * nInaltimeLinie + nInaltimeLinie > y + 276 + nInaltimeChenare Then
                        ' The new page replaces mypage, gfx and renderer. Only the body columns
                        ' are redrawn on it. The supplier and client header, the column titles and
                        ' the numbering row appear on the first page only.
                        mypage = mydoc.AddPage
                        mypage.Width = 820
                        mypage.Height = 1070
                        gfx = PdfSharp.Drawing.XGraphics.FromPdfPage(mypage)
                        renderer = New PdfSharp.Drawing.Layout.XTextFormatter(gfx)
                        gfx.DrawRectangle(PenSubtire, x, y + 276, 40, nInaltimeChenare)
                        gfx.DrawRectangle(PenSubtire, x + 40, y + 276, 142, nInaltimeChenare)
                        gfx.DrawRectangle(PenSubtire, x + 182, y + 276, 40, nInaltimeChenare)
                        gfx.DrawRectangle(PenSubtire, x + 222, y + 276, 80, nInaltimeChenare)
                        gfx.DrawRectangle(PenSubtire, x + 302, y + 276, 112, nInaltimeChenare)
                        gfx.DrawRectangle(PenSubtire, x + 414, y + 276, 112, nInaltimeChenare)
                        gfx.DrawRectangle(PenSubtire, x + 526, y + 276, 112, nInaltimeChenare)
                        gfx.DrawRectangle(PenSubtire, x + 638, y + 276, 112, nInaltimeChenare)
                        ' From here on, row k is drawn at the body top, because k - iLinieIncepere
                        ' is 0.
                        iLinieIncepere = k
                    End If
                    ' The printed row number is k itself, so numbering continues across pages.
                    ' With 30-point rows and a 573-point body, the second page starts at row 20.
                    gfx.DrawString(k.ToString, fontTabel, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(x, y + 276 + (k - iLinieIncepere) * nInaltimeLinie, 40, nInaltimeLinie), PdfSharp.Drawing.XStringFormats.Center)
                    rect = New PdfSharp.Drawing.XRect(x + 40, y + 276 + (k - iLinieIncepere) * nInaltimeLinie, 142, nInaltimeLinie)
                    ' Only the product name goes through XTextFormatter, which wraps it within the
                    ' 142-point column and the row height. The other cells use single-line
                    ' DrawString centred in their box, so a taller row setting gives long names
                    ' more lines.
                    renderer.DrawString(v(nIndexCol), fontTabel, PdfSharp.Drawing.XBrushes.Black, rect, PdfSharp.Drawing.XStringFormats.TopLeft)
                    nIndexCol = nIndexCol + 1

                    'UM
                    gfx.DrawString(v(nIndexCol), fontTabel, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(x + 182, y + 276 + (k - iLinieIncepere) * nInaltimeLinie, 40, nInaltimeLinie), PdfSharp.Drawing.XStringFormats.Center)
                    ' Unit, and then quantity at offset 2, are printed exactly as stored in v.
                    ' Only price, value and VAT go through CDbl and sZecimale formatting.
                    nIndexCol = nIndexCol + 1

                    'cantitate
                    gfx.DrawString(v(nIndexCol), fontTabel, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(x + 222, y + 276 + (k - iLinieIncepere) * nInaltimeLinie, 80, nInaltimeLinie), PdfSharp.Drawing.XStringFormats.Center)
                    nIndexCol = nIndexCol + 1

                    'pret unitar
                    If dgv.SelectedCells(28).Value.ToString <> 1 Then 'curs diferit de 1
                        ' The unit price has three outputs. Lei-only multiplies it by the rate in
                        ' cell 28, the equivalence option prints both amounts on two lines, and
                        ' otherwise the invoice-currency price is printed. At rate 1 the stored
                        ' price is printed whatever the options say. sZecimale is the number
                        ' format for all row amounts, while totals use #,##0.00.
                        If bTiparesteDoarInLEI Then
                            ' A stored price of 10 at a rate of 4.9 shows 49, formatted with
                            ' sZecimale. v holds text, so CDbl reads it under the current culture.
                            gfx.DrawString((CDbl(v(nIndexCol)) * CDbl(dgv.SelectedCells(28).Value.ToString)).ToString(sZecimale), fontTabel, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(x + 302, y + 276 + (k - iLinieIncepere) * nInaltimeLinie, 112, nInaltimeLinie), PdfSharp.Drawing.XStringFormats.Center)
                        Else 'in LEI daca mai si in valuta
                            If bTiparesteEchivalentaLEI Then
                                rect = New PdfSharp.Drawing.XRect(x + 302, y + 276 + (k - iLinieIncepere) * nInaltimeLinie, 112, nInaltimeLinie)
                                ' Two lines in one box: the invoice-currency price with its code
                                ' from cell 27, then the lei price in brackets. XTextFormatter is
                                ' used so the line break takes effect, which makes the text
                                ' top-left aligned rather than centred.
                                renderer.DrawString((CDbl(v(nIndexCol)).ToString(sZecimale) & " " & dgv.SelectedCells(27).Value.ToString & vbCrLf & "[" & (CDbl(v(nIndexCol)) * CDbl(dgv.SelectedCells(28).Value.ToString)).ToString(sZecimale) & " LEI" & "]"), fontTabel, PdfSharp.Drawing.XBrushes.Black, rect, PdfSharp.Drawing.XStringFormats.TopLeft)
                            Else
                                gfx.DrawString(CDbl(v(nIndexCol)).ToString(sZecimale), fontTabel, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(x + 302, y + 276 + (k - iLinieIncepere) * nInaltimeLinie, 112, nInaltimeLinie), PdfSharp.Drawing.XStringFormats.Center)
                            End If
                        End If
                    Else
                        gfx.DrawString(CDbl(v(nIndexCol)).ToString(sZecimale), fontTabel, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(x + 302, y + 276 + (k - iLinieIncepere) * nInaltimeLinie, 112, nInaltimeLinie), PdfSharp.Drawing.XStringFormats.Center)
                    End If

                    'cota TVA
                    nIndexCol = nIndexCol + 2
                    ' The rate text, for example 19%, is printed as stored. The same text picks
                    ' the VAT multiplier below, so it must match one of the listed percentages
                    ' exactly for the lei VAT to be recomputed.
                    gfx.DrawString(v(nIndexCol), fontTabel, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(x + 414, y + 276 + (k - iLinieIncepere) * nInaltimeLinie, 112, nInaltimeLinie), PdfSharp.Drawing.XStringFormats.Center)
                    ' Steps back from the rate at offset 5 to the value at offset 4.
                    nIndexCol = nIndexCol - 1

                    'valoarea fara TVA
                    If dgv.SelectedCells(28).Value.ToString <> 1 Then 'curs diferit de 1
                        If bTiparesteDoarInLEI Then
                            ' nIndexCol is at the value here, so nIndexCol - 1 is the unit price
                            ' and nIndexCol - 2 the quantity. The lei value is the unit price
                            ' times the rate, formatted with sZecimale, then times the quantity. A
                            ' price of 10.123 at rate 4.9 gives 49.6027; a two-decimal sZecimale
                            ' turns that into 49.60, and 3 units print 148.80. The multiplication
                            ' converts the formatted text back to a number.
                            gfx.DrawString(((CDbl(v(nIndexCol - 1)) * CDbl(dgv.SelectedCells(28).Value.ToString)).ToString(sZecimale) * CDbl(v(nIndexCol - 2))).ToString(sZecimale), fontTabel, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(x + 526, y + 276 + (k - iLinieIncepere) * nInaltimeLinie, 112, nInaltimeLinie), PdfSharp.Drawing.XStringFormats.Center)
                        Else 'in LEI daca mai si in valuta
                            If bTiparesteEchivalentaLEI Then
                                rect = New PdfSharp.Drawing.XRect(x + 526, y + 276 + (k - iLinieIncepere) * nInaltimeLinie, 112, nInaltimeLinie)
                                ' Both lines come from the stored value at offset 4; the bracketed
                                ' lei line multiplies it by the rate.
                                renderer.DrawString((CDbl(v(nIndexCol)).ToString(sZecimale) & " " & dgv.SelectedCells(27).Value.ToString & vbCrLf & "[" & (CDbl(v(nIndexCol)) * CDbl(dgv.SelectedCells(28).Value.ToString)).ToString(sZecimale) & " LEI" & "]"), fontTabel, PdfSharp.Drawing.XBrushes.Black, rect, PdfSharp.Drawing.XStringFormats.TopLeft)
                            Else
                                gfx.DrawString(CDbl(v(nIndexCol)).ToString(sZecimale), fontTabel, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(x + 526, y + 276 + (k - iLinieIncepere) * nInaltimeLinie, 112, nInaltimeLinie), PdfSharp.Drawing.XStringFormats.Center)
                            End If
                        End If
                    Else
                        gfx.DrawString(CDbl(v(nIndexCol)).ToString(sZecimale), fontTabel, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(x + 526, y + 276 + (k - iLinieIncepere) * nInaltimeLinie, 112, nInaltimeLinie), PdfSharp.Drawing.XStringFormats.Center)

                    End If

                    ''''''''''''''
                    ' Calcul totale valoare
                    ''''''''''''''
                    If dgv.SelectedCells(28).Value.ToString <> 1 Then 'curs diferit de 1
                        ' The lei subtotal adds each row's value times the rate after it has been
                        ' formatted with sZecimale and read back, so it is a sum of rounded row
                        ' amounts. If sZecimale keeps two decimals, rows of 100 and 50.5 at rate
                        ' 4.9 add 490 and 247.45. It is computed from the stored value at offset
                        ' 4.
                        nTotalCol4 = nTotalCol4 + CDbl((CDbl(v(nIndexCol)) * CDbl(dgv.SelectedCells(28).Value.ToString)).ToString(sZecimale))
                    End If
                    ' nTotalCol2 always adds the stored value, whatever the rate or options, so it
                    ' is the invoice-currency subtotal in every case.
                    nTotalCol2 = nTotalCol2 + CDbl(v(nIndexCol))
                    'end calcul totale

                    nIndexCol = nIndexCol + 2
                    ' nIndexCol is now at the VAT amount, offset 6, with the rate text at
                    ' nIndexCol - 1 and the value at nIndexCol - 2.
                    If dgv.SelectedCells(28).Value.ToString <> 1 Then 'curs diferit de 1
                        If bTiparesteDoarInLEI Then
                            ' Calcul valoare TVA pe baza cotei aplicate
                            Select Case v(nIndexCol - 1) 'In pozitia nIndexCol - 1 este cota TVA aplicata in fapt pe factura
                                ' Only these five exact strings recompute VAT from the value: a
                                ' value of 100 at rate 4.9 with 19% gives 100 * 4.9 * 0.19 = 93.1.
                                ' The unrounded product goes into nTotalCol6, while the cell shows
                                ' it formatted with sZecimale.
                                Case "5%"
                                    gfx.DrawString((CDbl(v(nIndexCol - 2)) * CDbl(dgv.SelectedCells(28).Value.ToString) * 0.05).ToString(sZecimale), fontTabel, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(x + 638, y + 276 + (k - iLinieIncepere) * nInaltimeLinie, 112, nInaltimeLinie), PdfSharp.Drawing.XStringFormats.Center)
                                    nTotalCol6 = nTotalCol6 + (CDbl(v(nIndexCol - 2)) * CDbl(dgv.SelectedCells(28).Value.ToString) * 0.05)
                                Case "9%"
                                    gfx.DrawString((CDbl(v(nIndexCol - 2)) * CDbl(dgv.SelectedCells(28).Value.ToString) * 0.09).ToString(sZecimale), fontTabel, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(x + 638, y + 276 + (k - iLinieIncepere) * nInaltimeLinie, 112, nInaltimeLinie), PdfSharp.Drawing.XStringFormats.Center)
                                    nTotalCol6 = nTotalCol6 + (CDbl(v(nIndexCol - 2)) * CDbl(dgv.SelectedCells(28).Value.ToString) * 0.09)
                                Case "19%"
                                    gfx.DrawString((CDbl(v(nIndexCol - 2)) * CDbl(dgv.SelectedCells(28).Value.ToString) * 0.19).ToString(sZecimale), fontTabel, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(x + 638, y + 276 + (k - iLinieIncepere) * nInaltimeLinie, 112, nInaltimeLinie), PdfSharp.Drawing.XStringFormats.Center)
                                    nTotalCol6 = nTotalCol6 + (CDbl(v(nIndexCol - 2)) * CDbl(dgv.SelectedCells(28).Value.ToString) * 0.19)
                                Case "20%"
                                    gfx.DrawString((CDbl(v(nIndexCol - 2)) * CDbl(dgv.SelectedCells(28).Value.ToString) * 0.2).ToString(sZecimale), fontTabel, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(x + 638, y + 276 + (k - iLinieIncepere) * nInaltimeLinie, 112, nInaltimeLinie), PdfSharp.Drawing.XStringFormats.Center)
                                    nTotalCol6 = nTotalCol6 + (CDbl(v(nIndexCol - 2)) * CDbl(dgv.SelectedCells(28).Value.ToString) * 0.2)
                                Case "24%"
                                    gfx.DrawString((CDbl(v(nIndexCol - 2)) * CDbl(dgv.SelectedCells(28).Value.ToString) * 0.24).ToString(sZecimale), fontTabel, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(x + 638, y + 276 + (k - iLinieIncepere) * nInaltimeLinie, 112, nInaltimeLinie), PdfSharp.Drawing.XStringFormats.Center)
                                    nTotalCol6 = nTotalCol6 + (CDbl(v(nIndexCol - 2)) * CDbl(dgv.SelectedCells(28).Value.ToString) * 0.24)

                                ' Any other rate text, such as 0% or a percentage written with a
                                ' space, multiplies the stored VAT amount by the rate instead: a
                                ' stored 19 at rate 4.9 gives 93.1.
                                Case Else
                                    gfx.DrawString((CDbl(v(nIndexCol)) * CDbl(dgv.SelectedCells(28).Value.ToString)).ToString(sZecimale), fontTabel, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(x + 638, y + 276 + (k - iLinieIncepere) * nInaltimeLinie, 112, nInaltimeLinie), PdfSharp.Drawing.XStringFormats.Center)
                                    nTotalCol6 = nTotalCol6 + (CDbl(v(nIndexCol)) * CDbl(dgv.SelectedCells(28).Value.ToString))

                            End Select
                        Else 'in LEI daca mai si in valuta  
                            If bTiparesteEchivalentaLEI Then
                                ' Uses the same rate table as the lei-only branch, but each cell
                                ' shows the stored VAT in the invoice currency first and the
                                ' recomputed lei VAT in brackets below. nTotalCol6 gets the lei
                                ' figure, so the bracketed grand total later sums these recomputed
                                ' amounts.
                                Dim sValoareTVA As String = ""
                                Select Case v(nIndexCol - 1) 'In pozitia nIndexCol - 1 este cota TVA aplicata in fapt pe factura
                                    Case "5%"
                                        sValoareTVA = (CDbl(v(nIndexCol)).ToString(sZecimale) & " " & dgv.SelectedCells(27).Value.ToString & vbCrLf & "[" & (CDbl(v(nIndexCol - 2)) * CDbl(dgv.SelectedCells(28).Value.ToString) * 0.05).ToString(sZecimale) & " LEI" & "]")
                                        rect = New PdfSharp.Drawing.XRect(x + 638, y + 276 + (k - iLinieIncepere) * nInaltimeLinie, 112, nInaltimeLinie)
                                        renderer.DrawString(sValoareTVA, fontTabel, PdfSharp.Drawing.XBrushes.Black, rect, PdfSharp.Drawing.XStringFormats.TopLeft)
                                        nTotalCol6 = nTotalCol6 + (CDbl(v(nIndexCol - 2)) * CDbl(dgv.SelectedCells(28).Value.ToString) * 0.05)
                                    Case "9%"
                                        sValoareTVA = (CDbl(v(nIndexCol)).ToString(sZecimale) & " " & dgv.SelectedCells(27).Value.ToString & vbCrLf & "[" & (CDbl(v(nIndexCol - 2)) * CDbl(dgv.SelectedCells(28).Value.ToString) * 0.09).ToString(sZecimale) & " LEI" & "]")
                                        rect = New PdfSharp.Drawing.XRect(x + 638, y + 276 + (k - iLinieIncepere) * nInaltimeLinie, 112, nInaltimeLinie)
                                        renderer.DrawString(sValoareTVA, fontTabel, PdfSharp.Drawing.XBrushes.Black, rect, PdfSharp.Drawing.XStringFormats.TopLeft)
                                        nTotalCol6 = nTotalCol6 + (CDbl(v(nIndexCol - 2)) * CDbl(dgv.SelectedCells(28).Value.ToString) * 0.09)
                                    Case "19%"
                                        sValoareTVA = (CDbl(v(nIndexCol)).ToString(sZecimale) & " " & dgv.SelectedCells(27).Value.ToString & vbCrLf & "[" & (CDbl(v(nIndexCol - 2)) * CDbl(dgv.SelectedCells(28).Value.ToString) * 0.19).ToString(sZecimale) & " LEI" & "]")
                                        rect = New PdfSharp.Drawing.XRect(x + 638, y + 276 + (k - iLinieIncepere) * nInaltimeLinie, 112, nInaltimeLinie)
                                        renderer.DrawString(sValoareTVA, fontTabel, PdfSharp.Drawing.XBrushes.Black, rect, PdfSharp.Drawing.XStringFormats.TopLeft)
                                        nTotalCol6 = nTotalCol6 + (CDbl(v(nIndexCol - 2)) * CDbl(dgv.SelectedCells(28).Value.ToString) * 0.19)
                                    Case "20%"
                                        sValoareTVA = (CDbl(v(nIndexCol)).ToString(sZecimale) & " " & dgv.SelectedCells(27).Value.ToString & vbCrLf & "[" & (CDbl(v(nIndexCol - 2)) * CDbl(dgv.SelectedCells(28).Value.ToString) * 0.2).ToString(sZecimale) & " LEI" & "]")
                                        rect = New PdfSharp.Drawing.XRect(x + 638, y + 276 + (k - iLinieIncepere) * nInaltimeLinie, 112, nInaltimeLinie)
                                        renderer.DrawString(sValoareTVA, fontTabel, PdfSharp.Drawing.XBrushes.Black, rect, PdfSharp.Drawing.XStringFormats.TopLeft)
                                        nTotalCol6 = nTotalCol6 + (CDbl(v(nIndexCol - 2)) * CDbl(dgv.SelectedCells(28).Value.ToString) * 0.2)
                                    Case "24%"
                                        sValoareTVA = (CDbl(v(nIndexCol)).ToString(sZecimale) & " " & dgv.SelectedCells(27).Value.ToString & vbCrLf & "[" & (CDbl(v(nIndexCol - 2)) * CDbl(dgv.SelectedCells(28).Value.ToString) * 0.24).ToString(sZecimale) & " LEI" & "]")
                                        rect = New PdfSharp.Drawing.XRect(x + 638, y + 276 + (k - iLinieIncepere) * nInaltimeLinie, 112, nInaltimeLinie)
                                        renderer.DrawString(sValoareTVA, fontTabel, PdfSharp.Drawing.XBrushes.Black, rect, PdfSharp.Drawing.XStringFormats.TopLeft)
                                        nTotalCol6 = nTotalCol6 + (CDbl(v(nIndexCol - 2)) * CDbl(dgv.SelectedCells(28).Value.ToString) * 0.24)
                                    Case Else
                                        sValoareTVA = (CDbl(v(nIndexCol)).ToString(sZecimale) & " " & dgv.SelectedCells(27).Value.ToString & vbCrLf & "[" & (CDbl(v(nIndexCol)) * CDbl(dgv.SelectedCells(28).Value.ToString)).ToString(sZecimale) & " LEI" & "]")
                                        rect = New PdfSharp.Drawing.XRect(x + 638, y + 276 + (k - iLinieIncepere) * nInaltimeLinie, 112, nInaltimeLinie)
                                        renderer.DrawString(sValoareTVA, fontTabel, PdfSharp.Drawing.XBrushes.Black, rect, PdfSharp.Drawing.XStringFormats.TopLeft)
                                        nTotalCol6 = nTotalCol6 + (CDbl(v(nIndexCol)) * CDbl(dgv.SelectedCells(28).Value.ToString))
                                End Select
                            Else
                                ' Invoice currency only: the stored VAT amount is printed and
                                ' nTotalCol6 does not grow, so nTotalCol3 ends up holding only the
                                ' lei values.
                                gfx.DrawString(CDbl(v(nIndexCol)).ToString(sZecimale), fontTabel, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(x + 638, y + 276 + (k - iLinieIncepere) * nInaltimeLinie, 112, nInaltimeLinie), PdfSharp.Drawing.XStringFormats.Center)
                            End If
                        End If
                    Else 'curs identic cu 1
                        ' At rate 1 the stored VAT is printed, and the lei totals nTotalCol4 and
                        ' nTotalCol6 stay 0. The footer then prints the invoice-currency totals.
                        gfx.DrawString(CDbl(v(nIndexCol)).ToString(sZecimale), fontTabel, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(x + 638, y + 276 + (k - iLinieIncepere) * nInaltimeLinie, 112, nInaltimeLinie), PdfSharp.Drawing.XStringFormats.Center)
                    End If
                    ' The stored VAT amount is added for every row under every option, which gives
                    ' the invoice-currency VAT total.
                    nTotalCol5 = nTotalCol5 + CDbl(v(nIndexCol))
                    'end calcul totale

                    nIndexCol = nIndexCol + 1

                    'tiparește linia de delimitare
                    If mySettingsXML.GetSetting("bLinieDespartitoare") <> "" Then
                        ' Applies CBool to the setting text. An empty setting is skipped by the
                        ' outer test, so it means no separators.
                        If CBool(mySettingsXML.GetSetting("bLinieDespartitoare")) Then
                            ' The separator is drawn along the top edge of the current row. The
                            ' first row on each page therefore gets a line over the top border of
                            ' the body, and the last row gets none under it.
                            gfx.DrawLine(PenSubtire, x, y + 276 + (k - iLinieIncepere) * nInaltimeLinie, x + 750, y + 276 + (k - iLinieIncepere) * nInaltimeLinie)
                        End If
                    End If
                Next

                ' Grand totals, computed once all rows are in. nTotalCol7 is the invoice-currency
                ' value plus VAT, and nTotalCol3 is the lei value plus the recomputed lei VAT. For
                ' one row with value 100, VAT 19, rate 4.9 and lei-only output, nTotalCol7 = 119
                ' and nTotalCol3 = 490 + 93.1 = 583.1.
                nTotalCol7 = nTotalCol2 + nTotalCol5
                nTotalCol3 = nTotalCol4 + nTotalCol6

                '''''''''''
                ' FOOTER factura
                '''''''''''
                If sMentiuni <> "" Then
                    ' Remarks get 45 points, or 90 with bSpatiuDubluMentiuni. The body height
                    ' chosen before the loop reserved exactly this space above y + 849.
                    Dim nInaltimeMentiuni As Integer = 45
                    If mySettingsXML.GetSetting("bSpatiuDubluMentiuni") <> "" Then
                        If CBool(mySettingsXML.GetSetting("bSpatiuDubluMentiuni")) Then
                            nInaltimeMentiuni = 90
                        End If
                    End If

                    ' The box runs from y + 804 to y + 849, or from y + 759 with double spacing,
                    ' across the full frame width on the last page the loop drew on. Long remarks
                    ' wrap inside it.
                    gfx.DrawRectangle(PenSubtire, x, y + nInaltimeCadru - nInaltimeMentiuni, 750, nInaltimeMentiuni)
                    rect = New PdfSharp.Drawing.XRect(x, y + nInaltimeCadru - nInaltimeMentiuni, 750, nInaltimeMentiuni)
                    renderer.DrawString(sMentiuni, fontTabel, PdfSharp.Drawing.XBrushes.Black, rect, PdfSharp.Drawing.XStringFormats.TopLeft)
                End If

                '#MARK Semnături factura
                gfx.DrawImage(FromGdiPlusImage(InfoFirma.GetImageFromDatabase("SemnaturaStampila")), x, y + nInaltimeCadru, 140, 136)
                ' The stamp image is drawn first and the frame and label after it, so the label
                ' text sits on top of the image. The supplier signature box is 140 by 136, the
                ' height every footer box shares.
                gfx.DrawRectangle(PenSubtire, x, y + nInaltimeCadru, 140, 136)
                rect = New PdfSharp.Drawing.XRect(x, y + nInaltimeCadru, 140, 136)
                renderer.DrawString("Semnătura şi ştampila furnizorului", fontTabel, PdfSharp.Drawing.XBrushes.Black, rect, PdfSharp.Drawing.XStringFormats.TopLeft)
                Dim sIntocmitDe As String

                'intocmit de - numar factura 
                rect = New PdfSharp.Drawing.XRect(x, y + nInaltimeCadru + 83, 140, 53)
                ' The prepared-by text uses the 11-point font in the lower 53 points of the
                ' signature box, starting 83 points down. It holds a name from cell 29, then cell
                ' 30 followed by the series from cell 31, the number from cell 32 and the personal
                ' code from cell 33.
                sIntocmitDe = "Întocmit de:" & vbCrLf & dgv.SelectedCells(29).Value.ToString & vbCrLf & dgv.SelectedCells(30).Value.ToString & " seria " & dgv.SelectedCells(31).Value.ToString & " nr. " & dgv.SelectedCells(32).Value.ToString & " CNP: " & dgv.SelectedCells(33).Value.ToString
                renderer.DrawString(sIntocmitDe, fontMediuScrisoare, PdfSharp.Drawing.XBrushes.Black, rect, PdfSharp.Drawing.XStringFormats.TopLeft)

                '#MARK Date expediție
                gfx.DrawRectangle(PenSubtire, x + 140, y + nInaltimeCadru, 274, 136)
                ' The shipping box starts at x + 140 and is 274 wide, so it ends at x + 414, where
                ' the totals labels begin. The frame is always drawn, but the text only when
                ' bTiparesteInfoExpeditieValue is true.
                rect = New PdfSharp.Drawing.XRect(x + 140, y + nInaltimeCadru, 274, 136)
                If bTiparesteInfoExpeditieValue Then
                    Dim sInfoExpeditie As String
                    ' Seven lines: the title, the delegate name, the identity document series and
                    ' number, the issuer, the transport means and number, a fixed sentence, and
                    ' the shipping date with time from cell 18 formatted dd.MM.yyyy HH:mm.
                    sInfoExpeditie = "Date privind expediţia" & vbCrLf & "Numele delegatului " & dgv.SelectedCells(12).Value.ToString & vbCrLf & "B.I./C.I. seria " & dgv.SelectedCells(13).Value.ToString & " nr. " & dgv.SelectedCells(14).Value.ToString & vbCrLf & "eliberat(ă) de " & dgv.SelectedCells(15).Value.ToString & vbCrLf & "Mijlocul de transport " & dgv.SelectedCells(16).Value.ToString & " nr. " & dgv.SelectedCells(17).Value.ToString & vbCrLf & "Expedierea s-a făcut în prezenţa noastră la" & vbCrLf & "data de " & Format(dgv.SelectedCells(18).Value, "dd.MM.yyyy HH:mm")
                    renderer.DrawString(sInfoExpeditie, fontTabel, PdfSharp.Drawing.XBrushes.Black, rect, PdfSharp.Drawing.XStringFormats.TopLeft)
                End If

                '#MARK Semnătura de primire
                gfx.DrawRectangle(PenSubtire, x + 414, y + nInaltimeCadru, 112, 68)
                ' The label column from x + 414 is split into two 68-point halves. Total sits
                ' beside the value and VAT totals, and the receipt signature sits under it, beside
                ' the amount to pay.
                rect = New PdfSharp.Drawing.XRect(x + 414, y + nInaltimeCadru, 112, 68)
                renderer.DrawString("Total", fontTabel, PdfSharp.Drawing.XBrushes.Black, rect, PdfSharp.Drawing.XStringFormats.TopLeft)
                gfx.DrawRectangle(PenSubtire, x + 414, y + nInaltimeCadru + 68, 112, 68)
                rect = New PdfSharp.Drawing.XRect(x + 414, y + nInaltimeCadru + 68, 112, 68)
                renderer.DrawString("Semnătura de primire", fontTabel, PdfSharp.Drawing.XBrushes.Black, rect, PdfSharp.Drawing.XStringFormats.TopLeft)

                ' Total col. 5
                gfx.DrawRectangle(PenSubtire, x + 526, y + nInaltimeCadru, 112, 68)
                ' Value total: lei-only shows the lei sum nTotalCol4, the equivalence option shows
                ' both, and otherwise nTotalCol2 is shown. All totals use #,##0.00, so 1234.5
                ' prints as 1,234.50 in an English culture.
                If dgv.SelectedCells(28).Value.ToString <> 1 Then 'curs diferit de 1
                    If bTiparesteDoarInLEI Then 'se tipareste doar in LEI
                        gfx.DrawString(nTotalCol4.ToString("#,##0.00"), fontTabel, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(x + 526, y + nInaltimeCadru, 112, 68), PdfSharp.Drawing.XStringFormats.Center)
                    Else 'in LEI daca mai si in valuta
                        If bTiparesteEchivalentaLEI Then
                            rect = New PdfSharp.Drawing.XRect(x + 526, y + nInaltimeCadru, 112, 68)
                            ' XTextFormatter gives no vertical centring here, so two leading line
                            ' breaks push the two amount lines down into the 68-point box, near
                            ' where the centred single values sit in the other cases.
                            renderer.DrawString(vbCrLf & vbCrLf & nTotalCol2.ToString("#,##0.00") & " " & dgv.SelectedCells(27).Value.ToString & vbCrLf & "[" & nTotalCol4.ToString("#,##0.00") & " LEI" & "]", fontTabel, PdfSharp.Drawing.XBrushes.Black, rect, PdfSharp.Drawing.XStringFormats.TopLeft)
                        Else
                            gfx.DrawString(nTotalCol2.ToString("#,##0.00"), fontTabel, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(x + 526, y + nInaltimeCadru, 112, 68), PdfSharp.Drawing.XStringFormats.Center)
                        End If
                    End If
                Else 'curs identic cu 1
                    gfx.DrawString(nTotalCol2.ToString("#,##0.00"), fontTabel, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(x + 526, y + nInaltimeCadru, 112, 68), PdfSharp.Drawing.XStringFormats.Center)
                End If

                ' Total col. 6
                gfx.DrawRectangle(PenSubtire, x + 638, y + nInaltimeCadru, 112, 68)
                ' The VAT total follows the same choice: nTotalCol6 in lei, nTotalCol5 in the
                ' invoice currency, or both, with the lei figure in brackets.
                If dgv.SelectedCells(28).Value.ToString <> 1 Then 'curs diferit de 1
                    If bTiparesteDoarInLEI Then 'se tipareste doar in LEI
                        gfx.DrawString(nTotalCol6.ToString("#,##0.00"), fontTabel, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(x + 638, y + nInaltimeCadru, 112, 68), PdfSharp.Drawing.XStringFormats.Center)
                    Else 'in LEI daca mai si in valuta
                        If bTiparesteEchivalentaLEI Then
                            rect = New PdfSharp.Drawing.XRect(x + 638, y + nInaltimeCadru, 112, 68)
                            renderer.DrawString(vbCrLf & vbCrLf & nTotalCol5.ToString("#,##0.00") & " " & dgv.SelectedCells(27).Value.ToString & vbCrLf & "[" & nTotalCol6.ToString("#,##0.00") & " LEI" & "]", fontTabel, PdfSharp.Drawing.XBrushes.Black, rect, PdfSharp.Drawing.XStringFormats.TopLeft)
                        Else
                            gfx.DrawString(nTotalCol5.ToString("#,##0.00"), fontTabel, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(x + 638, y + nInaltimeCadru, 112, 68), PdfSharp.Drawing.XStringFormats.Center)
                        End If
                    End If
                Else 'curs identic cu 1
                    gfx.DrawString(nTotalCol5.ToString("#,##0.00"), fontTabel, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(x + 638, y + nInaltimeCadru, 112, 68), PdfSharp.Drawing.XStringFormats.Center)
                End If

                ' The amount-to-pay box spans both money columns, 224 points, under the value and
                ' VAT totals. A 20-point label row on top leaves 48 points for the amount in the
                ' 14-point bold font.
                gfx.DrawRectangle(PenSubtire, x + 526, y + nInaltimeCadru + 68, 224, 68)
                ' The label names columns 6 and 7 because this layout's numbering row numbers
                ' value as 6 and VAT as 7. The single-rate layout uses 5 and 6.
                gfx.DrawString("Total de plată (col. 6 + col. 7)", fontTabel, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(x + 526, y + nInaltimeCadru + 68, 224, 20), PdfSharp.Drawing.XStringFormats.Center)
                rect = New PdfSharp.Drawing.XRect(x + 526, y + nInaltimeCadru + 88, 224, 48)
                If dgv.SelectedCells(28).Value.ToString <> 1 Then 'curs diferit de 1
                    If bTiparesteDoarInLEI Then 'se tipareste doar in LEI
                        ' Lei-only output pays nTotalCol3. Every other case prints nTotalCol7 in
                        ' the invoice currency, with nTotalCol3 in brackets when the equivalence
                        ' option is on. The receipt makes the same choice for its amount.
                        gfx.DrawString(nTotalCol3.ToString("#,##0.00"), fontTitluMic, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(x + 526, y + nInaltimeCadru + 88, 224, 48), PdfSharp.Drawing.XStringFormats.Center)
                    Else 'in LEI daca mai si in valuta
                        If bTiparesteEchivalentaLEI Then
                            rect = New PdfSharp.Drawing.XRect(x + 526, y + nInaltimeCadru + 88, 224, 48)
                            renderer.DrawString((nTotalCol7.ToString("#,##0.00") & " " & dgv.SelectedCells(27).Value.ToString & vbCrLf & "[" & nTotalCol3.ToString("#,##0.00") & " LEI" & "]"), fontTitluMic, PdfSharp.Drawing.XBrushes.Black, rect, PdfSharp.Drawing.XStringFormats.TopLeft)
                        Else
                            gfx.DrawString(nTotalCol7.ToString("#,##0.00"), fontTitluMic, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(x + 526, y + nInaltimeCadru + 88, 224, 48), PdfSharp.Drawing.XStringFormats.Center)
                        End If
                    End If
                Else 'curs identic cu 1
                    ' At rate 1 the amount is the invoice-currency grand total even when lei-only
                    ' output is on; in that case the currency label above reads LEI.
                    gfx.DrawString(nTotalCol7.ToString("#,##0.00"), fontTitluMic, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(x + 526, y + nInaltimeCadru + 88, 224, 48), PdfSharp.Drawing.XStringFormats.Center)
                End If

            Else 'are cota unica TVA
                '''''''''''''''''''''
                ' PRIMA JUMATATE A paginii - factura cu cota unica TVA
                '''''''''''''''''''''

                ' Afișare cotă TVA
                sTmp = "Cotă TVA: " & GetCotaTVAUnica_Factura(dgv.SelectedCells(37).Value.ToString)
                ' The single rate from GetCotaTVAUnica_Factura is printed once, at y + 200 in the
                ' middle column just above the table, instead of in every row.
                gfx.DrawString(sTmp, fontTabel, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(x + 270, y + 200, 210, 20), PdfSharp.Drawing.XStringFormats.Center)

                '''''''''''
                ' ANTET cota unica TVA
                '''''''''''
                gfx.DrawRectangle(PenSubtire, x, y + 220, 40, 40)
                ' Seven columns with edges at x, +40, +294, +334, +414, +526, +638 and +750. The
                ' name column takes the 112 points freed by dropping the rate column, so it is 254
                ' wide. The title row, numbering row, body boxes and page-break copy must keep
                ' these edges in step.
                gfx.DrawString("Nr. crt.", fontTabel, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(x, y + 220, 40, 40), PdfSharp.Drawing.XStringFormats.Center)
                gfx.DrawRectangle(PenSubtire, x + 40, y + 220, 254, 40)
                gfx.DrawString("Denumirea produselor", fontTabel, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(x + 40, y + 220, 254, 20), PdfSharp.Drawing.XStringFormats.Center)
                gfx.DrawString("sau a serviciilor", fontTabel, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(x + 40, y + 240, 254, 20), PdfSharp.Drawing.XStringFormats.Center)
                gfx.DrawRectangle(PenSubtire, x + 294, y + 220, 40, 40)
                gfx.DrawString("U.M.", fontTabel, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(x + 294, y + 220, 40, 40), PdfSharp.Drawing.XStringFormats.Center)
                gfx.DrawRectangle(PenSubtire, x + 334, y + 220, 80, 40)
                gfx.DrawString("Cantitatea", fontTabel, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(x + 334, y + 220, 80, 40), PdfSharp.Drawing.XStringFormats.Center)
                gfx.DrawRectangle(PenSubtire, x + 414, y + 220, 112, 40)
                gfx.DrawString("Preţ unitar", fontTabel, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(x + 414, y + 220, 112, 20), PdfSharp.Drawing.XStringFormats.Center)
                gfx.DrawString("(fără T.V.A.)", fontTabel, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(x + 414, y + 240, 112, 20), PdfSharp.Drawing.XStringFormats.Center)
                gfx.DrawRectangle(PenSubtire, x + 526, y + 220, 112, 40)
                gfx.DrawString("Valoarea", fontTabel, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(x + 526, y + 220, 112, 40), PdfSharp.Drawing.XStringFormats.Center)
                gfx.DrawRectangle(PenSubtire, x + 638, y + 220, 112, 40)
                gfx.DrawString("Valoarea T.V.A.", fontTabel, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(x + 638, y + 220, 112, 40), PdfSharp.Drawing.XStringFormats.Center)

                '''''''''''
                ' ANTET cota unica TVA - numerotare
                '''''''''''
                gfx.DrawRectangle(PenSubtire, x, y + 260, 40, 16)
                gfx.DrawString("0", fontTabel, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(x, y + 260, 40, 16), PdfSharp.Drawing.XStringFormats.Center)
                gfx.DrawRectangle(PenSubtire, x + 40, y + 260, 254, 16)
                gfx.DrawString("1", fontTabel, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(x + 40, y + 260, 254, 16), PdfSharp.Drawing.XStringFormats.Center)
                gfx.DrawRectangle(PenSubtire, x + 294, y + 260, 40, 16)
                gfx.DrawString("2", fontTabel, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(x + 294, y + 260, 40, 16), PdfSharp.Drawing.XStringFormats.Center)
                gfx.DrawRectangle(PenSubtire, x + 334, y + 260, 80, 16)
                gfx.DrawString("3", fontTabel, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(x + 334, y + 260, 80, 16), PdfSharp.Drawing.XStringFormats.Center)
                gfx.DrawRectangle(PenSubtire, x + 414, y + 260, 112, 16)
                gfx.DrawString("4", fontTabel, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(x + 414, y + 260, 112, 16), PdfSharp.Drawing.XStringFormats.Center)
                gfx.DrawRectangle(PenSubtire, x + 526, y + 260, 112, 16)
                ' Numbering here runs from 0 to 6, with the value as column 5: quantity, column 3,
                ' times unit price, column 4.
                gfx.DrawString("5 (3x4)", fontTabel, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(x + 526, y + 260, 112, 16), PdfSharp.Drawing.XStringFormats.Center)
                gfx.DrawRectangle(PenSubtire, x + 638, y + 260, 112, 16)
                gfx.DrawString("6", fontTabel, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(x + 638, y + 260, 112, 16), PdfSharp.Drawing.XStringFormats.Center)

                '''''''''''''
                ' BODY cota unica TVA
                '''''''''''''
                Dim nInaltimeChenare As Integer
                ' Uses the same three body heights, 573, 528 or 483, as the multi-rate layout,
                ' because this layout shares nInaltimeCadru = 849 and the same remarks heights.
                If sMentiuni <> "" Then
                    If mySettingsXML.GetSetting("bSpatiuDubluMentiuni") <> "" Then
                        If mySettingsXML.GetSetting("bSpatiuDubluMentiuni") Then
                            nInaltimeChenare = 483
                        Else
                            nInaltimeChenare = 528
                        End If
                    Else
                        nInaltimeChenare = 528
                    End If
                Else
                    nInaltimeChenare = 573
                End If

                gfx.DrawRectangle(PenSubtire, x, y + 276, 40, nInaltimeChenare)
                gfx.DrawRectangle(PenSubtire, x + 40, y + 276, 254, nInaltimeChenare)
                gfx.DrawRectangle(PenSubtire, x + 294, y + 276, 40, nInaltimeChenare)
                gfx.DrawRectangle(PenSubtire, x + 334, y + 276, 80, nInaltimeChenare)
                gfx.DrawRectangle(PenSubtire, x + 414, y + 276, 112, nInaltimeChenare)
                gfx.DrawRectangle(PenSubtire, x + 526, y + 276, 112, nInaltimeChenare)
                gfx.DrawRectangle(PenSubtire, x + 638, y + 276, 112, nInaltimeChenare)

                ' Products are fetched the same way and keep the seven-string layout, rate
                ' included, even though no rate column is printed.
                Get_PS_Factura(dgv.SelectedCells(37).Value.ToString)
                nIndexCol = 0

                ''''''''''''''
                'tipareste produsele
                ''''''''''''''
                Dim v() As String = arr.ToArray(GetType(String))

                ' The same rounding rule applies to the bound: v must hold whole groups of seven
                ' strings.
                For k = 1 To v.Length / 7
                    ' Same page break as in the multi-rate table.
                    If y + 276 + (k - iLinieIncepere) * nInaltimeLinie + nInaltimeLinie > y + 276 + nInaltimeChenare Then
                        ' Page-break copy of the seven body columns; its widths must match the
                        ' boxes drawn before the loop.
                        mypage = mydoc.AddPage
                        mypage.Width = 820
                        mypage.Height = 1070
                        gfx = PdfSharp.Drawing.XGraphics.FromPdfPage(mypage)
                        renderer = New PdfSharp.Drawing.Layout.XTextFormatter(gfx)
                        gfx.DrawRectangle(PenSubtire, x, y + 276, 40, nInaltimeChenare)
                        gfx.DrawRectangle(PenSubtire, x + 40, y + 276, 254, nInaltimeChenare)
                        gfx.DrawRectangle(PenSubtire, x + 294, y + 276, 40, nInaltimeChenare)
                        gfx.DrawRectangle(PenSubtire, x + 334, y + 276, 80, nInaltimeChenare)
                        gfx.DrawRectangle(PenSubtire, x + 414, y + 276, 112, nInaltimeChenare)
                        gfx.DrawRectangle(PenSubtire, x + 526, y + 276, 112, nInaltimeChenare)
                        gfx.DrawRectangle(PenSubtire, x + 638, y + 276, 112, nInaltimeChenare)
                        iLinieIncepere = k
                    End If
                    ' The name column is 254 points wide in this layout, so a name wraps less
                    ' often than in the multi-rate table.
                    gfx.DrawString(k.ToString, fontTabel, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(x, y + 276 + (k - iLinieIncepere) * nInaltimeLinie, 40, nInaltimeLinie), PdfSharp.Drawing.XStringFormats.Center)
                    rect = New PdfSharp.Drawing.XRect(x + 40, y + 276 + (k - iLinieIncepere) * nInaltimeLinie, 254, nInaltimeLinie)
                    renderer.DrawString(v(nIndexCol), fontTabel, PdfSharp.Drawing.XBrushes.Black, rect, PdfSharp.Drawing.XStringFormats.TopLeft)
                    nIndexCol = nIndexCol + 1

                    'UM
                    gfx.DrawString(v(nIndexCol), fontTabel, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(x + 294, y + 276 + (k - iLinieIncepere) * nInaltimeLinie, 40, nInaltimeLinie), PdfSharp.Drawing.XStringFormats.Center)
                    nIndexCol = nIndexCol + 1

                    'cantitate
                    gfx.DrawString(v(nIndexCol), fontTabel, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(x + 334, y + 276 + (k - iLinieIncepere) * nInaltimeLinie, 80, nInaltimeLinie), PdfSharp.Drawing.XStringFormats.Center)
                    nIndexCol = nIndexCol + 1

                    'pret unitar
                    If dgv.SelectedCells(28).Value.ToString <> 1 Then 'curs diferit de 1
                        If bTiparesteDoarInLEI Then
                            ' The unit price sits in the column at x + 414, which holds the rate
                            ' in the multi-rate layout; the computation is the same.
                            gfx.DrawString((CDbl(v(nIndexCol)) * CDbl(dgv.SelectedCells(28).Value.ToString)).ToString(sZecimale), fontTabel, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(x + 414, y + 276 + (k - iLinieIncepere) * nInaltimeLinie, 112, nInaltimeLinie), PdfSharp.Drawing.XStringFormats.Center)
                        Else 'in LEI daca mai si in valuta
                            If bTiparesteEchivalentaLEI Then
                                rect = New PdfSharp.Drawing.XRect(x + 414, y + 276 + (k - iLinieIncepere) * nInaltimeLinie, 112, nInaltimeLinie)
                                renderer.DrawString((CDbl(v(nIndexCol)).ToString(sZecimale) & " " & dgv.SelectedCells(27).Value.ToString & vbCrLf & "[" & (CDbl(v(nIndexCol)) * CDbl(dgv.SelectedCells(28).Value.ToString)).ToString(sZecimale) & " LEI" & "]"), fontTabel, PdfSharp.Drawing.XBrushes.Black, rect, PdfSharp.Drawing.XStringFormats.TopLeft)
                            Else
                                gfx.DrawString(CDbl(v(nIndexCol)).ToString(sZecimale), fontTabel, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(x + 414, y + 276 + (k - iLinieIncepere) * nInaltimeLinie, 112, nInaltimeLinie), PdfSharp.Drawing.XStringFormats.Center)
                            End If
                        End If
                    Else
                        gfx.DrawString(CDbl(v(nIndexCol)).ToString(sZecimale), fontTabel, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(x + 414, y + 276 + (k - iLinieIncepere) * nInaltimeLinie, 112, nInaltimeLinie), PdfSharp.Drawing.XStringFormats.Center)
                    End If

                    'cota TVA
                    nIndexCol = nIndexCol + 2
                    ' The +2 then -1 pair passes over the rate text at offset 5 without printing
                    ' it and lands on the value at offset 4, which keeps the index sequence
                    ' identical to the multi-rate loop.
                    nIndexCol = nIndexCol - 1

                    'valoarea fara TVA
                    If dgv.SelectedCells(28).Value.ToString <> 1 Then 'curs diferit de 1
                        If bTiparesteDoarInLEI Then
                            ' The lei value is again the unit price times the rate, formatted,
                            ' then times the quantity, read from offsets 3 and 2.
                            gfx.DrawString(((CDbl(v(nIndexCol - 1)) * CDbl(dgv.SelectedCells(28).Value.ToString)).ToString(sZecimale) * CDbl(v(nIndexCol - 2))).ToString(sZecimale), fontTabel, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(x + 526, y + 276 + (k - iLinieIncepere) * nInaltimeLinie, 112, nInaltimeLinie), PdfSharp.Drawing.XStringFormats.Center)
                        Else 'in LEI daca mai si in valuta
                            If bTiparesteEchivalentaLEI Then
                                rect = New PdfSharp.Drawing.XRect(x + 526, y + 276 + (k - iLinieIncepere) * nInaltimeLinie, 112, nInaltimeLinie)
                                renderer.DrawString((CDbl(v(nIndexCol)).ToString(sZecimale) & " " & dgv.SelectedCells(27).Value.ToString & vbCrLf & "[" & (CDbl(v(nIndexCol)) * CDbl(dgv.SelectedCells(28).Value.ToString)).ToString(sZecimale) & " LEI" & "]"), fontTabel, PdfSharp.Drawing.XBrushes.Black, rect, PdfSharp.Drawing.XStringFormats.TopLeft)
                            Else
                                gfx.DrawString(CDbl(v(nIndexCol)).ToString(sZecimale), fontTabel, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(x + 526, y + 276 + (k - iLinieIncepere) * nInaltimeLinie, 112, nInaltimeLinie), PdfSharp.Drawing.XStringFormats.Center)
                            End If
                        End If
                    Else
                        gfx.DrawString(CDbl(v(nIndexCol)).ToString(sZecimale), fontTabel, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(x + 526, y + 276 + (k - iLinieIncepere) * nInaltimeLinie, 112, nInaltimeLinie), PdfSharp.Drawing.XStringFormats.Center)

                    End If

                    ''''''''''''''
                    ' Calcul totale valoare
                    ''''''''''''''
                    If dgv.SelectedCells(28).Value.ToString <> 1 Then 'curs diferit de 1
                        ' Totals add up exactly as in the multi-rate loop.
                        nTotalCol4 = nTotalCol4 + CDbl((CDbl(v(nIndexCol)) * CDbl(dgv.SelectedCells(28).Value.ToString)).ToString(sZecimale))
                    End If
                    nTotalCol2 = nTotalCol2 + CDbl(v(nIndexCol))
                    'end calcul totale

                    nIndexCol = nIndexCol + 2
                    If dgv.SelectedCells(28).Value.ToString <> 1 Then 'curs diferit de 1
                        If bTiparesteDoarInLEI Then
                            ' The VAT still depends on each row's own rate text at offset 5, not
                            ' on the single rate printed in the header.
                            Select Case v(nIndexCol - 1) 'In pozitia nIndexCol - 1 este cota TVA aplicata in fapt pe factura
                                Case "5%"
                                    gfx.DrawString((CDbl(v(nIndexCol - 2)) * CDbl(dgv.SelectedCells(28).Value.ToString) * 0.05).ToString(sZecimale), fontTabel, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(x + 638, y + 276 + (k - iLinieIncepere) * nInaltimeLinie, 112, nInaltimeLinie), PdfSharp.Drawing.XStringFormats.Center)
                                    nTotalCol6 = nTotalCol6 + (CDbl(v(nIndexCol - 2)) * CDbl(dgv.SelectedCells(28).Value.ToString) * 0.05)
                                Case "9%"
                                    gfx.DrawString((CDbl(v(nIndexCol - 2)) * CDbl(dgv.SelectedCells(28).Value.ToString) * 0.09).ToString(sZecimale), fontTabel, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(x + 638, y + 276 + (k - iLinieIncepere) * nInaltimeLinie, 112, nInaltimeLinie), PdfSharp.Drawing.XStringFormats.Center)
                                    nTotalCol6 = nTotalCol6 + (CDbl(v(nIndexCol - 2)) * CDbl(dgv.SelectedCells(28).Value.ToString) * 0.09)
                                Case "19%"
                                    gfx.DrawString((CDbl(v(nIndexCol - 2)) * CDbl(dgv.SelectedCells(28).Value.ToString) * 0.19).ToString(sZecimale), fontTabel, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(x + 638, y + 276 + (k - iLinieIncepere) * nInaltimeLinie, 112, nInaltimeLinie), PdfSharp.Drawing.XStringFormats.Center)
                                    nTotalCol6 = nTotalCol6 + (CDbl(v(nIndexCol - 2)) * CDbl(dgv.SelectedCells(28).Value.ToString) * 0.19)
                                Case "20%"
                                    gfx.DrawString((CDbl(v(nIndexCol - 2)) * CDbl(dgv.SelectedCells(28).Value.ToString) * 0.2).ToString(sZecimale), fontTabel, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(x + 638, y + 276 + (k - iLinieIncepere) * nInaltimeLinie, 112, nInaltimeLinie), PdfSharp.Drawing.XStringFormats.Center)
                                    nTotalCol6 = nTotalCol6 + (CDbl(v(nIndexCol - 2)) * CDbl(dgv.SelectedCells(28).Value.ToString) * 0.2)
                                Case "24%"
                                    gfx.DrawString((CDbl(v(nIndexCol - 2)) * CDbl(dgv.SelectedCells(28).Value.ToString) * 0.24).ToString(sZecimale), fontTabel, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(x + 638, y + 276 + (k - iLinieIncepere) * nInaltimeLinie, 112, nInaltimeLinie), PdfSharp.Drawing.XStringFormats.Center)
                                    nTotalCol6 = nTotalCol6 + (CDbl(v(nIndexCol - 2)) * CDbl(dgv.SelectedCells(28).Value.ToString) * 0.24)

                                ' Rate text other than the five listed values falls back to the
                                ' stored VAT amount times the exchange rate.
                                Case Else
                                    gfx.DrawString((CDbl(v(nIndexCol)) * CDbl(dgv.SelectedCells(28).Value.ToString)).ToString(sZecimale), fontTabel, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(x + 638, y + 276 + (k - iLinieIncepere) * nInaltimeLinie, 112, nInaltimeLinie), PdfSharp.Drawing.XStringFormats.Center)
                                    nTotalCol6 = nTotalCol6 + (CDbl(v(nIndexCol)) * CDbl(dgv.SelectedCells(28).Value.ToString))

                            End Select
                        Else 'in LEI daca mai si in valuta  
                            If bTiparesteEchivalentaLEI Then
                                Dim sValoareTVA As String = ""
                                Select Case v(nIndexCol - 1) 'In pozitia nIndexCol - 1 este cota TVA aplicata in fapt pe factura
                                    Case "5%"
                                        sValoareTVA = (CDbl(v(nIndexCol)).ToString(sZecimale) & " " & dgv.SelectedCells(27).Value.ToString & vbCrLf & "[" & (CDbl(v(nIndexCol - 2)) * CDbl(dgv.SelectedCells(28).Value.ToString) * 0.05).ToString(sZecimale) & " LEI" & "]")
                                        rect = New PdfSharp.Drawing.XRect(x + 638, y + 276 + (k - iLinieIncepere) * nInaltimeLinie, 112, nInaltimeLinie)
                                        renderer.DrawString(sValoareTVA, fontTabel, PdfSharp.Drawing.XBrushes.Black, rect, PdfSharp.Drawing.XStringFormats.TopLeft)
                                        nTotalCol6 = nTotalCol6 + (CDbl(v(nIndexCol - 2)) * CDbl(dgv.SelectedCells(28).Value.ToString) * 0.05)
                                    Case "9%"
                                        sValoareTVA = (CDbl(v(nIndexCol)).ToString(sZecimale) & " " & dgv.SelectedCells(27).Value.ToString & vbCrLf & "[" & (CDbl(v(nIndexCol - 2)) * CDbl(dgv.SelectedCells(28).Value.ToString) * 0.09).ToString(sZecimale) & " LEI" & "]")
                                        rect = New PdfSharp.Drawing.XRect(x + 638, y + 276 + (k - iLinieIncepere) * nInaltimeLinie, 112, nInaltimeLinie)
                                        renderer.DrawString(sValoareTVA, fontTabel, PdfSharp.Drawing.XBrushes.Black, rect, PdfSharp.Drawing.XStringFormats.TopLeft)
                                        nTotalCol6 = nTotalCol6 + (CDbl(v(nIndexCol - 2)) * CDbl(dgv.SelectedCells(28).Value.ToString) * 0.09)
                                    Case "19%"
                                        sValoareTVA = (CDbl(v(nIndexCol)).ToString(sZecimale) & " " & dgv.SelectedCells(27).Value.ToString & vbCrLf & "[" & (CDbl(v(nIndexCol - 2)) * CDbl(dgv.SelectedCells(28).Value.ToString) * 0.19).ToString(sZecimale) & " LEI" & "]")
                                        rect = New PdfSharp.Drawing.XRect(x + 638, y + 276 + (k - iLinieIncepere) * nInaltimeLinie, 112, nInaltimeLinie)
                                        renderer.DrawString(sValoareTVA, fontTabel, PdfSharp.Drawing.XBrushes.Black, rect, PdfSharp.Drawing.XStringFormats.TopLeft)
                                        nTotalCol6 = nTotalCol6 + (CDbl(v(nIndexCol - 2)) * CDbl(dgv.SelectedCells(28).Value.ToString) * 0.19)
                                    Case "20%"
                                        sValoareTVA = (CDbl(v(nIndexCol)).ToString(sZecimale) & " " & dgv.SelectedCells(27).Value.ToString & vbCrLf & "[" & (CDbl(v(nIndexCol - 2)) * CDbl(dgv.SelectedCells(28).Value.ToString) * 0.2).ToString(sZecimale) & " LEI" & "]")
                                        rect = New PdfSharp.Drawing.XRect(x + 638, y + 276 + (k - iLinieIncepere) * nInaltimeLinie, 112, nInaltimeLinie)
                                        renderer.DrawString(sValoareTVA, fontTabel, PdfSharp.Drawing.XBrushes.Black, rect, PdfSharp.Drawing.XStringFormats.TopLeft)
                                        nTotalCol6 = nTotalCol6 + (CDbl(v(nIndexCol - 2)) * CDbl(dgv.SelectedCells(28).Value.ToString) * 0.2)
                                    Case "24%"
                                        sValoareTVA = (CDbl(v(nIndexCol)).ToString(sZecimale) & " " & dgv.SelectedCells(27).Value.ToString & vbCrLf & "[" & (CDbl(v(nIndexCol - 2)) * CDbl(dgv.SelectedCells(28).Value.ToString) * 0.24).ToString(sZecimale) & " LEI" & "]")
                                        rect = New PdfSharp.Drawing.XRect(x + 638, y + 276 + (k - iLinieIncepere) * nInaltimeLinie, 112, nInaltimeLinie)
                                        renderer.DrawString(sValoareTVA, fontTabel, PdfSharp.Drawing.XBrushes.Black, rect, PdfSharp.Drawing.XStringFormats.TopLeft)
                                        nTotalCol6 = nTotalCol6 + (CDbl(v(nIndexCol - 2)) * CDbl(dgv.SelectedCells(28).Value.ToString) * 0.24)
                                    Case Else
                                        sValoareTVA = (CDbl(v(nIndexCol)).ToString(sZecimale) & " " & dgv.SelectedCells(27).Value.ToString & vbCrLf & "[" & (CDbl(v(nIndexCol)) * CDbl(dgv.SelectedCells(28).Value.ToString)).ToString(sZecimale) & " LEI" & "]")
                                        rect = New PdfSharp.Drawing.XRect(x + 638, y + 276 + (k - iLinieIncepere) * nInaltimeLinie, 112, nInaltimeLinie)
                                        renderer.DrawString(sValoareTVA, fontTabel, PdfSharp.Drawing.XBrushes.Black, rect, PdfSharp.Drawing.XStringFormats.TopLeft)
                                        nTotalCol6 = nTotalCol6 + (CDbl(v(nIndexCol)) * CDbl(dgv.SelectedCells(28).Value.ToString))
                                End Select
                            Else
                                gfx.DrawString(CDbl(v(nIndexCol)).ToString(sZecimale), fontTabel, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(x + 638, y + 276 + (k - iLinieIncepere) * nInaltimeLinie, 112, nInaltimeLinie), PdfSharp.Drawing.XStringFormats.Center)
                            End If
                        End If
                    Else 'curs identic cu 1
                        gfx.DrawString(CDbl(v(nIndexCol)).ToString(sZecimale), fontTabel, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(x + 638, y + 276 + (k - iLinieIncepere) * nInaltimeLinie, 112, nInaltimeLinie), PdfSharp.Drawing.XStringFormats.Center)
                    End If
                    ' Invoice-currency VAT total from the stored amounts, as in the other VAT
                    ' layout.
                    nTotalCol5 = nTotalCol5 + CDbl(v(nIndexCol))
                    'end calcul totale

                    nIndexCol = nIndexCol + 1

                    'tiparește linia de delimitare
                    If mySettingsXML.GetSetting("bLinieDespartitoare") <> "" Then
                        If CBool(mySettingsXML.GetSetting("bLinieDespartitoare")) Then
                            gfx.DrawLine(PenSubtire, x, y + 276 + (k - iLinieIncepere) * nInaltimeLinie, x + 750, y + 276 + (k - iLinieIncepere) * nInaltimeLinie)
                        End If
                    End If
                Next

                ' Same grand-total formulas as in the multi-rate layout.
                nTotalCol7 = nTotalCol2 + nTotalCol5
                nTotalCol3 = nTotalCol4 + nTotalCol6

                '''''''''''
                ' FOOTER factura
                '''''''''''
                If sMentiuni <> "" Then
                    Dim nInaltimeMentiuni As Integer = 45
                    If mySettingsXML.GetSetting("bSpatiuDubluMentiuni") <> "" Then
                        If CBool(mySettingsXML.GetSetting("bSpatiuDubluMentiuni")) Then
                            nInaltimeMentiuni = 90
                        End If
                    End If

                    gfx.DrawRectangle(PenSubtire, x, y + nInaltimeCadru - nInaltimeMentiuni, 750, nInaltimeMentiuni)
                    rect = New PdfSharp.Drawing.XRect(x, y + nInaltimeCadru - nInaltimeMentiuni, 750, nInaltimeMentiuni)
                    renderer.DrawString(sMentiuni, fontTabel, PdfSharp.Drawing.XBrushes.Black, rect, PdfSharp.Drawing.XStringFormats.TopLeft)
                End If

                ' The footer boxes match the multi-rate layout in position and size; only the
                ' amount-to-pay label differs.
                gfx.DrawImage(FromGdiPlusImage(InfoFirma.GetImageFromDatabase("SemnaturaStampila")), x, y + nInaltimeCadru, 140, 136)
                gfx.DrawRectangle(PenSubtire, x, y + nInaltimeCadru, 140, 136)
                rect = New PdfSharp.Drawing.XRect(x, y + nInaltimeCadru, 140, 136)
                renderer.DrawString("Semnătura şi ştampila furnizorului", fontTabel, PdfSharp.Drawing.XBrushes.Black, rect, PdfSharp.Drawing.XStringFormats.TopLeft)
                Dim sIntocmitDe As String

                'intocmit de - numar factura 
                rect = New PdfSharp.Drawing.XRect(x, y + nInaltimeCadru + 83, 140, 53)
                sIntocmitDe = "Întocmit de:" & vbCrLf & dgv.SelectedCells(29).Value.ToString & vbCrLf & dgv.SelectedCells(30).Value.ToString & " seria " & dgv.SelectedCells(31).Value.ToString & " nr. " & dgv.SelectedCells(32).Value.ToString & " CNP: " & dgv.SelectedCells(33).Value.ToString
                renderer.DrawString(sIntocmitDe, fontMediuScrisoare, PdfSharp.Drawing.XBrushes.Black, rect, PdfSharp.Drawing.XStringFormats.TopLeft)

                gfx.DrawRectangle(PenSubtire, x + 140, y + nInaltimeCadru, 274, 136)
                rect = New PdfSharp.Drawing.XRect(x + 140, y + nInaltimeCadru, 274, 136)
                If bTiparesteInfoExpeditieValue Then
                    Dim sInfoExpeditie As String
                    sInfoExpeditie = "Date privind expediţia" & vbCrLf & "Numele delegatului " & dgv.SelectedCells(12).Value.ToString & vbCrLf & "B.I./C.I. seria " & dgv.SelectedCells(13).Value.ToString & " nr. " & dgv.SelectedCells(14).Value.ToString & vbCrLf & "eliberat(ă) de " & dgv.SelectedCells(15).Value.ToString & vbCrLf & "Mijlocul de transport " & dgv.SelectedCells(16).Value.ToString & " nr. " & dgv.SelectedCells(17).Value.ToString & vbCrLf & "Expedierea s-a făcut în prezenţa noastră la" & vbCrLf & "data de " & Format(dgv.SelectedCells(18).Value, "dd.MM.yyyy HH:mm")
                    renderer.DrawString(sInfoExpeditie, fontTabel, PdfSharp.Drawing.XBrushes.Black, rect, PdfSharp.Drawing.XStringFormats.TopLeft)
                End If

                '#MARK Semnătura de primire
                gfx.DrawRectangle(PenSubtire, x + 414, y + nInaltimeCadru, 112, 68)
                rect = New PdfSharp.Drawing.XRect(x + 414, y + nInaltimeCadru, 112, 68)
                renderer.DrawString("Total", fontTabel, PdfSharp.Drawing.XBrushes.Black, rect, PdfSharp.Drawing.XStringFormats.TopLeft)
                gfx.DrawRectangle(PenSubtire, x + 414, y + nInaltimeCadru + 68, 112, 68)
                rect = New PdfSharp.Drawing.XRect(x + 414, y + nInaltimeCadru + 68, 112, 68)
                renderer.DrawString("Semnătura de primire", fontTabel, PdfSharp.Drawing.XBrushes.Black, rect, PdfSharp.Drawing.XStringFormats.TopLeft)

                ' Total col. 5
                gfx.DrawRectangle(PenSubtire, x + 526, y + nInaltimeCadru, 112, 68)
                If dgv.SelectedCells(28).Value.ToString <> 1 Then 'curs diferit de 1
                    If bTiparesteDoarInLEI Then 'se tipareste doar in LEI
                        gfx.DrawString(nTotalCol4.ToString("#,##0.00"), fontTabel, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(x + 526, y + nInaltimeCadru, 112, 68), PdfSharp.Drawing.XStringFormats.Center)
                    Else 'in LEI daca mai si in valuta
                        If bTiparesteEchivalentaLEI Then
                            rect = New PdfSharp.Drawing.XRect(x + 526, y + nInaltimeCadru, 112, 68)
                            renderer.DrawString(vbCrLf & vbCrLf & nTotalCol2.ToString("#,##0.00") & " " & dgv.SelectedCells(27).Value.ToString & vbCrLf & "[" & nTotalCol4.ToString("#,##0.00") & " LEI" & "]", fontTabel, PdfSharp.Drawing.XBrushes.Black, rect, PdfSharp.Drawing.XStringFormats.TopLeft)
                        Else
                            gfx.DrawString(nTotalCol2.ToString("#,##0.00"), fontTabel, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(x + 526, y + nInaltimeCadru, 112, 68), PdfSharp.Drawing.XStringFormats.Center)
                        End If
                    End If
                Else 'curs identic cu 1
                    gfx.DrawString(nTotalCol2.ToString("#,##0.00"), fontTabel, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(x + 526, y + nInaltimeCadru, 112, 68), PdfSharp.Drawing.XStringFormats.Center)
                End If

                ' Total col. 6
                gfx.DrawRectangle(PenSubtire, x + 638, y + nInaltimeCadru, 112, 68)
                If dgv.SelectedCells(28).Value.ToString <> 1 Then 'curs diferit de 1
                    If bTiparesteDoarInLEI Then 'se tipareste doar in LEI
                        gfx.DrawString(nTotalCol6.ToString("#,##0.00"), fontTabel, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(x + 638, y + nInaltimeCadru, 112, 68), PdfSharp.Drawing.XStringFormats.Center)
                    Else 'in LEI daca mai si in valuta
                        If bTiparesteEchivalentaLEI Then
                            rect = New PdfSharp.Drawing.XRect(x + 638, y + nInaltimeCadru, 112, 68)
                            renderer.DrawString(vbCrLf & vbCrLf & nTotalCol5.ToString("#,##0.00") & " " & dgv.SelectedCells(27).Value.ToString & vbCrLf & "[" & nTotalCol6.ToString("#,##0.00") & " LEI" & "]", fontTabel, PdfSharp.Drawing.XBrushes.Black, rect, PdfSharp.Drawing.XStringFormats.TopLeft)
                        Else
                            gfx.DrawString(nTotalCol5.ToString("#,##0.00"), fontTabel, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(x + 638, y + nInaltimeCadru, 112, 68), PdfSharp.Drawing.XStringFormats.Center)
                        End If
                    End If
                Else 'curs identic cu 1
                    gfx.DrawString(nTotalCol5.ToString("#,##0.00"), fontTabel, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(x + 638, y + nInaltimeCadru, 112, 68), PdfSharp.Drawing.XStringFormats.Center)
                End If

                gfx.DrawRectangle(PenSubtire, x + 526, y + nInaltimeCadru + 68, 224, 68)
                ' In this layout's numbering row, columns 5 and 6 are value and VAT.
                gfx.DrawString("Total de plată (col. 5 + col. 6)", fontTabel, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(x + 526, y + nInaltimeCadru + 68, 224, 20), PdfSharp.Drawing.XStringFormats.Center)
                rect = New PdfSharp.Drawing.XRect(x + 526, y + nInaltimeCadru + 88, 224, 48)
                If dgv.SelectedCells(28).Value.ToString <> 1 Then 'curs diferit de 1
                    If bTiparesteDoarInLEI Then 'se tipareste doar in LEI
                        ' Same amount choice as the multi-rate footer: lei-only output pays
                        ' nTotalCol3, otherwise nTotalCol7 is paid.
                        gfx.DrawString(nTotalCol3.ToString("#,##0.00"), fontTitluMic, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(x + 526, y + nInaltimeCadru + 88, 224, 48), PdfSharp.Drawing.XStringFormats.Center)
                    Else 'in LEI daca mai si in valuta
                        If bTiparesteEchivalentaLEI Then
                            rect = New PdfSharp.Drawing.XRect(x + 526, y + nInaltimeCadru + 88, 224, 48)
                            renderer.DrawString((nTotalCol7.ToString("#,##0.00") & " " & dgv.SelectedCells(27).Value.ToString & vbCrLf & "[" & nTotalCol3.ToString("#,##0.00") & " LEI" & "]"), fontTitluMic, PdfSharp.Drawing.XBrushes.Black, rect, PdfSharp.Drawing.XStringFormats.TopLeft)
                        Else
                            gfx.DrawString(nTotalCol7.ToString("#,##0.00"), fontTitluMic, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(x + 526, y + nInaltimeCadru + 88, 224, 48), PdfSharp.Drawing.XStringFormats.Center)
                        End If
                    End If
                Else 'curs identic cu 1
                    gfx.DrawString(nTotalCol7.ToString("#,##0.00"), fontTitluMic, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(x + 526, y + nInaltimeCadru + 88, 224, 48), PdfSharp.Drawing.XStringFormats.Center)
                End If
                '''''END - cota unica
            End If

        Else 'neplatitor TVA
            '''''''''''''''''''''
            ' PRIMA JUMATATE A paginii - neplatitor TVA
            '''''''''''''''''''''
            nInaltimeCadru = 849

            'cap de tabel
            gfx.DrawRectangle(PenSubtire, x, y + 220, 40, 40)
            ' Non-payer layout: six columns with no rate or VAT, and the same 849-point footer
            ' position as the VAT layouts.
            gfx.DrawString("Nr. crt.", fontTabel, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(x, y + 220, 40, 40), PdfSharp.Drawing.XStringFormats.Center)
            ' Edges are at x, +40, +402, +442, +526, +638 and +750. The name column is 362 wide
            ' and quantity is 84, four points wider than in the VAT tables, so the money columns
            ' stay at x + 526 and x + 638 as in the other layouts.
            gfx.DrawRectangle(PenSubtire, x + 40, y + 220, 362, 40)
            gfx.DrawString("Denumirea produselor", fontTabel, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(x + 40, y + 220, 362, 20), PdfSharp.Drawing.XStringFormats.Center)
            gfx.DrawString("sau a serviciilor", fontTabel, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(x + 40, y + 240, 362, 20), PdfSharp.Drawing.XStringFormats.Center)
            gfx.DrawRectangle(PenSubtire, x + 402, y + 220, 40, 40)
            gfx.DrawString("U.M.", fontTabel, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(x + 402, y + 220, 40, 40), PdfSharp.Drawing.XStringFormats.Center)
            gfx.DrawRectangle(PenSubtire, x + 442, y + 220, 84, 40)
            gfx.DrawString("Cantitatea", fontTabel, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(x + 442, y + 220, 84, 40), PdfSharp.Drawing.XStringFormats.Center)
            gfx.DrawRectangle(PenSubtire, x + 526, y + 220, 112, 40)
            gfx.DrawString("Preţ unitar", fontTabel, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(x + 526, y + 220, 112, 40), PdfSharp.Drawing.XStringFormats.Center)
            gfx.DrawRectangle(PenSubtire, x + 638, y + 220, 112, 40)
            gfx.DrawString("Valoarea", fontTabel, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(x + 638, y + 220, 112, 40), PdfSharp.Drawing.XStringFormats.Center)

            '''''''''''''''''''''
            ' ANTET neplatitori TVA - numerotare
            '''''''''''''''''''''
            gfx.DrawRectangle(PenSubtire, x, y + 260, 40, 16)
            gfx.DrawString("0", fontTabel, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(x, y + 260, 40, 16), PdfSharp.Drawing.XStringFormats.Center)

            gfx.DrawRectangle(PenSubtire, x + 40, y + 260, 362, 16)
            gfx.DrawString("1", fontTabel, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(x + 40, y + 260, 362, 16), PdfSharp.Drawing.XStringFormats.Center)

            gfx.DrawRectangle(PenSubtire, x + 402, y + 260, 40, 16)
            gfx.DrawString("2", fontTabel, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(x + 402, y + 260, 40, 16), PdfSharp.Drawing.XStringFormats.Center)

            gfx.DrawRectangle(PenSubtire, x + 442, y + 260, 84, 16)
            gfx.DrawString("3", fontTabel, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(x + 442, y + 260, 84, 16), PdfSharp.Drawing.XStringFormats.Center)

            gfx.DrawRectangle(PenSubtire, x + 526, y + 260, 112, 16)
            gfx.DrawString("4", fontTabel, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(x + 526, y + 260, 112, 16), PdfSharp.Drawing.XStringFormats.Center)

            gfx.DrawRectangle(PenSubtire, x + 638, y + 260, 112, 16)
            ' Column 5 is the value, quantity 3 times unit price 4; there is no VAT column to
            ' number.
            gfx.DrawString("5 (3x4)", fontTabel, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(x + 638, y + 260, 112, 16), PdfSharp.Drawing.XStringFormats.Center)

            '''''''''''''''''''''
            ' BODY neplatitor TVA
            '''''''''''''''''''''
            Dim nInaltimeChenare As Integer
            ' Body heights follow the same rule as in the VAT layouts: 573 without remarks, 528 or
            ' 483 with them.
            If sMentiuni <> "" Then
                If mySettingsXML.GetSetting("bSpatiuDubluMentiuni") <> "" Then
                    If mySettingsXML.GetSetting("bSpatiuDubluMentiuni") Then
                        nInaltimeChenare = 483
                    Else
                        nInaltimeChenare = 528
                    End If
                Else
                    nInaltimeChenare = 528
                End If
            Else
                nInaltimeChenare = 573
            End If
            gfx.DrawRectangle(PenSubtire, x, y + 276, 40, nInaltimeChenare)
            gfx.DrawRectangle(PenSubtire, x + 40, y + 276, 362, nInaltimeChenare)
            gfx.DrawRectangle(PenSubtire, x + 402, y + 276, 40, nInaltimeChenare)
            gfx.DrawRectangle(PenSubtire, x + 442, y + 276, 84, nInaltimeChenare)
            gfx.DrawRectangle(PenSubtire, x + 526, y + 276, 112, nInaltimeChenare)
            gfx.DrawRectangle(PenSubtire, x + 638, y + 276, 112, nInaltimeChenare)

            ' The product strings keep the seven-string layout here too; the rate and VAT strings
            ' are present and are skipped.
            Get_PS_Factura(dgv.SelectedCells(37).Value.ToString)
            nIndexCol = 0

            ''''''''''''''
            'tipareste produsele
            ''''''''''''''
            Dim v() As String = arr.ToArray(GetType(String))

            ' Same bound and page-break rule as in the VAT layouts; the page-break copy below
            ' redraws six columns.
            For k = 1 To v.Length / 7
                ' Same page break as in the tables with VAT.
                If y + 276 + (k - iLinieIncepere) * nInaltimeLinie + nInaltimeLinie > y + 276 + nInaltimeChenare Then
                    mypage = mydoc.AddPage
                    mypage.Width = 820
                    mypage.Height = 1070
                    gfx = PdfSharp.Drawing.XGraphics.FromPdfPage(mypage)
                    renderer = New PdfSharp.Drawing.Layout.XTextFormatter(gfx)
                    gfx.DrawRectangle(PenSubtire, x, y + 276, 40, nInaltimeChenare)
                    gfx.DrawRectangle(PenSubtire, x + 40, y + 276, 362, nInaltimeChenare)
                    gfx.DrawRectangle(PenSubtire, x + 402, y + 276, 40, nInaltimeChenare)
                    gfx.DrawRectangle(PenSubtire, x + 442, y + 276, 84, nInaltimeChenare)
                    gfx.DrawRectangle(PenSubtire, x + 526, y + 276, 112, nInaltimeChenare)
                    gfx.DrawRectangle(PenSubtire, x + 638, y + 276, 112, nInaltimeChenare)
                    iLinieIncepere = k
                End If
                ' Row numbers continue across pages, as in the other layouts, and the name wraps
                ' in the 362-point column.
                gfx.DrawString(k.ToString, fontTabel, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(x, y + 276 + (k - iLinieIncepere) * nInaltimeLinie, 40, nInaltimeLinie), PdfSharp.Drawing.XStringFormats.Center)
                rect = New PdfSharp.Drawing.XRect(x + 40, y + 276 + (k - iLinieIncepere) * nInaltimeLinie, 362, nInaltimeLinie)
                renderer.DrawString(v(nIndexCol), fontTabel, PdfSharp.Drawing.XBrushes.Black, rect, PdfSharp.Drawing.XStringFormats.TopLeft)
                nIndexCol = nIndexCol + 1

                'UM
                gfx.DrawString(v(nIndexCol), fontTabel, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(x + 402, y + 276 + (k - iLinieIncepere) * nInaltimeLinie, 40, nInaltimeLinie), PdfSharp.Drawing.XStringFormats.Center)
                nIndexCol = nIndexCol + 1

                'cantitate
                gfx.DrawString(v(nIndexCol), fontTabel, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(x + 442, y + 276 + (k - iLinieIncepere) * nInaltimeLinie, 84, nInaltimeLinie), PdfSharp.Drawing.XStringFormats.Center)
                ' After the quantity, nIndexCol is at the unit price, offset 3.
                nIndexCol = nIndexCol + 1

                'pret unitar
                If dgv.SelectedCells(28).Value.ToString <> 1 Then 'curs diferit de 1
                    If bTiparesteDoarInLEI Then
                        ' Lei-only unit price: the stored price times the rate, formatted with
                        ' sZecimale.
                        gfx.DrawString((CDbl(v(nIndexCol)) * CDbl(dgv.SelectedCells(28).Value.ToString)).ToString(sZecimale), fontTabel, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(x + 526, y + 276 + (k - iLinieIncepere) * nInaltimeLinie, 112, nInaltimeLinie), PdfSharp.Drawing.XStringFormats.Center)
                    Else 'in LEI daca mai si in valuta
                        If bTiparesteEchivalentaLEI Then
                            rect = New PdfSharp.Drawing.XRect(x + 526, y + 276 + (k - iLinieIncepere) * nInaltimeLinie, 112, nInaltimeLinie)
                            renderer.DrawString((CDbl(v(nIndexCol)).ToString(sZecimale) & " " & dgv.SelectedCells(27).Value.ToString & vbCrLf & "[" & (CDbl(v(nIndexCol)) * CDbl(dgv.SelectedCells(28).Value.ToString)).ToString(sZecimale) & " LEI" & "]"), fontTabel, PdfSharp.Drawing.XBrushes.Black, rect, PdfSharp.Drawing.XStringFormats.TopLeft)
                        Else
                            gfx.DrawString(CDbl(v(nIndexCol)).ToString(sZecimale), fontTabel, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(x + 526, y + 276 + (k - iLinieIncepere) * nInaltimeLinie, 112, nInaltimeLinie), PdfSharp.Drawing.XStringFormats.Center)
                        End If
                    End If
                Else
                    gfx.DrawString(CDbl(v(nIndexCol)).ToString(sZecimale), fontTabel, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(x + 526, y + 276 + (k - iLinieIncepere) * nInaltimeLinie, 112, nInaltimeLinie), PdfSharp.Drawing.XStringFormats.Center)
                End If

                'valoarea 
                nIndexCol = nIndexCol + 1
                ' nIndexCol has moved one step to the value at offset 4, so nIndexCol - 1 is the
                ' unit price and nIndexCol - 2 the quantity in the lei-only formula below.
                If dgv.SelectedCells(28).Value.ToString <> 1 Then 'curs diferit de 1
                    If bTiparesteDoarInLEI Then
                        ' The printed lei value is the formatted lei unit price times the
                        ' quantity: 10 at rate 4.9 for 3 units gives 49 times 3 = 147.
                        gfx.DrawString(((CDbl(v(nIndexCol - 1)) * CDbl(dgv.SelectedCells(28).Value.ToString)).ToString(sZecimale) * CDbl(v(nIndexCol - 2))).ToString(sZecimale), fontTabel, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(x + 638, y + 276 + (k - iLinieIncepere) * nInaltimeLinie, 112, nInaltimeLinie), PdfSharp.Drawing.XStringFormats.Center)
                    Else 'in LEI daca mai si in valuta
                        If bTiparesteEchivalentaLEI Then
                            rect = New PdfSharp.Drawing.XRect(x + 638, y + 276 + (k - iLinieIncepere) * nInaltimeLinie, 112, nInaltimeLinie)
                            renderer.DrawString((CDbl(v(nIndexCol)).ToString(sZecimale) & " " & dgv.SelectedCells(27).Value.ToString & vbCrLf & "[" & (CDbl(v(nIndexCol)) * CDbl(dgv.SelectedCells(28).Value.ToString)).ToString(sZecimale) & " LEI" & "]"), fontTabel, PdfSharp.Drawing.XBrushes.Black, rect, PdfSharp.Drawing.XStringFormats.TopLeft)
                        Else
                            gfx.DrawString(CDbl(v(nIndexCol)).ToString(sZecimale), fontTabel, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(x + 638, y + 276 + (k - iLinieIncepere) * nInaltimeLinie, 112, nInaltimeLinie), PdfSharp.Drawing.XStringFormats.Center)
                        End If
                    End If
                Else
                    gfx.DrawString(CDbl(v(nIndexCol)).ToString(sZecimale), fontTabel, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(x + 638, y + 276 + (k - iLinieIncepere) * nInaltimeLinie, 112, nInaltimeLinie), PdfSharp.Drawing.XStringFormats.Center)
                End If
                ''''''''''''''
                ' Calcul total valoare neplatitor TVA
                ''''''''''''''
                If dgv.SelectedCells(28).Value.ToString <> 1 Then 'curs diferit de 1
                    ' Lei subtotal: each row's stored value times the rate, rounded through
                    ' sZecimale. Here it is the only lei total, because nTotalCol6 stays 0.
                    nTotalCol4 = nTotalCol4 + CDbl((CDbl(v(nIndexCol)) * CDbl(dgv.SelectedCells(28).Value.ToString)).ToString(sZecimale))
                End If
                ' Invoice-currency subtotal, the figure printed at rate 1 or when lei-only output
                ' is off.
                nTotalCol2 = nTotalCol2 + CDbl(v(nIndexCol))

                'end calcul totale
                nIndexCol = nIndexCol + 2

                ' A non-payer adds no VAT: nTotalCol5 stays 0, so nTotalCol7 below equals
                ' nTotalCol2.
                nTotalCol5 = nTotalCol5 + 0
                ' Moves from offset 6 to 7, the next product's name, after the +2 above skipped
                ' the rate and VAT strings.
                nIndexCol = nIndexCol + 1

                'tiparește linia de delimitare
                If mySettingsXML.GetSetting("bLinieDespartitoare") <> "" Then
                    If CBool(mySettingsXML.GetSetting("bLinieDespartitoare")) Then
                        gfx.DrawLine(PenSubtire, x, y + 276 + (k - iLinieIncepere) * nInaltimeLinie, x + 750, y + 276 + (k - iLinieIncepere) * nInaltimeLinie)
                    End If
                End If
            Next
            ' With no VAT, nTotalCol7 = nTotalCol2 and nTotalCol3 = nTotalCol4 + 0: a value of 100
            ' at rate 4.9 gives 100 and 490.
            nTotalCol7 = nTotalCol2 + nTotalCol5
            nTotalCol3 = nTotalCol4 + nTotalCol6


            '''''''''''
            ' FOOTER factura
            '''''''''''
            If sMentiuni <> "" Then
                Dim nInaltimeMentiuni As Integer = 45
                If mySettingsXML.GetSetting("bSpatiuDubluMentiuni") <> "" Then
                    If CBool(mySettingsXML.GetSetting("bSpatiuDubluMentiuni")) Then
                        nInaltimeMentiuni = 90
                    End If
                End If

                ' Same remarks box as in the VAT layouts, reaching down to y + 849.
                gfx.DrawRectangle(PenSubtire, x, y + nInaltimeCadru - nInaltimeMentiuni, 750, nInaltimeMentiuni)
                rect = New PdfSharp.Drawing.XRect(x, y + nInaltimeCadru - nInaltimeMentiuni, 750, nInaltimeMentiuni)
                renderer.DrawString(sMentiuni, fontTabel, PdfSharp.Drawing.XBrushes.Black, rect, PdfSharp.Drawing.XStringFormats.TopLeft)
            End If

            ' The signature, prepared-by and shipping boxes keep the positions they have in the
            ' VAT layouts.
            gfx.DrawImage(FromGdiPlusImage(InfoFirma.GetImageFromDatabase("SemnaturaStampila")), x, y + nInaltimeCadru, 140, 136)
            gfx.DrawRectangle(PenSubtire, x, y + nInaltimeCadru, 140, 136)
            rect = New PdfSharp.Drawing.XRect(x, y + nInaltimeCadru, 140, 136)
            renderer.DrawString("Semnătura şi ştampila furnizorului", fontTabel, PdfSharp.Drawing.XBrushes.Black, rect, PdfSharp.Drawing.XStringFormats.TopLeft)
            Dim sIntocmitDe As String

            'intocmit de - numar factura 
            rect = New PdfSharp.Drawing.XRect(x, y + nInaltimeCadru + 83, 140, 53)
            sIntocmitDe = "Întocmit de:" & vbCrLf & dgv.SelectedCells(29).Value.ToString & vbCrLf & dgv.SelectedCells(30).Value.ToString & " seria " & dgv.SelectedCells(31).Value.ToString & " nr. " & dgv.SelectedCells(32).Value.ToString & " CNP: " & dgv.SelectedCells(33).Value.ToString
            renderer.DrawString(sIntocmitDe, fontMediuScrisoare, PdfSharp.Drawing.XBrushes.Black, rect, PdfSharp.Drawing.XStringFormats.TopLeft)

            gfx.DrawRectangle(PenSubtire, x + 140, y + nInaltimeCadru, 274, 136)
            rect = New PdfSharp.Drawing.XRect(x + 140, y + nInaltimeCadru, 274, 136)

            If bTiparesteInfoExpeditieValue Then
                Dim sInfoExpeditie As String
                sInfoExpeditie = "Date privind expediţia" & vbCrLf & "Numele delegatului " & dgv.SelectedCells(12).Value.ToString & vbCrLf & "B.I./C.I. seria " & dgv.SelectedCells(13).Value.ToString & " nr. " & dgv.SelectedCells(14).Value.ToString & vbCrLf & "eliberat(ă) de " & dgv.SelectedCells(15).Value.ToString & vbCrLf & "Mijlocul de transport " & dgv.SelectedCells(16).Value.ToString & " nr. " & dgv.SelectedCells(17).Value.ToString & vbCrLf & "Expedierea s-a făcut în prezenţa noastră la" & vbCrLf & "data de " & Format(dgv.SelectedCells(18).Value, "dd.MM.yyyy HH:mm")
                renderer.DrawString(sInfoExpeditie, fontTabel, PdfSharp.Drawing.XBrushes.Black, rect, PdfSharp.Drawing.XStringFormats.TopLeft)
            End If


            ' With no separate value and VAT total boxes, the receipt signature box takes the
            ' whole 224 points from x + 414 to x + 638 and the full 136-point height.
            gfx.DrawRectangle(PenSubtire, x + 414, y + nInaltimeCadru, 224, 136)
            rect = New PdfSharp.Drawing.XRect(x + 414, y + nInaltimeCadru, 224, 136)
            renderer.DrawString("Semnătura de primire", fontTabel, PdfSharp.Drawing.XBrushes.Black, rect, PdfSharp.Drawing.XStringFormats.TopLeft)

            'Total col. 5
            gfx.DrawString("Total de plată", fontTabel, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(x + 638, y + nInaltimeCadru, 112, 12), PdfSharp.Drawing.XStringFormats.Center)
            ' A single amount box, 112 by 136 under the value column. Its label sits in the top 12
            ' points, and the amount is centred in the 14-point bold font over the full height.
            gfx.DrawRectangle(PenSubtire, x + 638, y + nInaltimeCadru, 112, 136)
            If dgv.SelectedCells(28).Value.ToString <> 1 Then 'curs diferit de 1
                If bTiparesteDoarInLEI Then 'se tipareste doar in LEI
                    ' Lei-only output pays nTotalCol4, which equals the lei grand total nTotalCol3
                    ' because no VAT is added. Otherwise nTotalCol2 is paid, with both amounts
                    ' shown when the equivalence option is on.
                    gfx.DrawString(nTotalCol4.ToString("#,##0.00"), fontTitluMic, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(x + 638, y + nInaltimeCadru, 112, 136), PdfSharp.Drawing.XStringFormats.Center)
                Else 'in LEI daca mai si in valuta
                    If bTiparesteEchivalentaLEI Then
                        rect = New PdfSharp.Drawing.XRect(x + 638, y + nInaltimeCadru, 112, 136)
                        ' Two leading line breaks lower the two amount lines in the 136-point box.
                        ' The 14-point font is used here, larger than the 12-point value and VAT
                        ' totals of the VAT footers.
                        renderer.DrawString(vbCrLf & vbCrLf & nTotalCol2.ToString("#,##0.00") & " " & dgv.SelectedCells(27).Value.ToString & vbCrLf & "[" & nTotalCol4.ToString("#,##0.00") & " LEI" & "]", fontTitluMic, PdfSharp.Drawing.XBrushes.Black, rect, PdfSharp.Drawing.XStringFormats.TopLeft)
                    Else
                        gfx.DrawString(nTotalCol2.ToString("#,##0.00"), fontTitluMic, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(x + 638, y + nInaltimeCadru, 112, 136), PdfSharp.Drawing.XStringFormats.Center)
                    End If
                End If
            Else 'curs identic cu 1
                gfx.DrawString(nTotalCol2.ToString("#,##0.00"), fontTitluMic, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(x + 638, y + nInaltimeCadru, 112, 136), PdfSharp.Drawing.XStringFormats.Center)
            End If


        End If

        '''''''''''''''''''
        ' Explicație
        '''''''''''''''''''
        gfx.DrawString("Tipărit cu pelvoDor PRO", fontMediuScrisoare, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(x + 625, y + nInaltimeCadru + 136, 100, 20), PdfSharp.Drawing.XStringFormats.TopLeft)

        ' Cell 24 is both the receipt number printed on the receipt page and the switch for
        ' that page. CBool makes any non-zero number add the receipt and zero leave it out.
        ' Text that is not a number or a Boolean makes CBool throw.
        If CBool(dgv.SelectedCells(24).Value) Then
            '''''''''''''''''''''''''''''''
            ' CHITANTA
            '''''''''''''''''''''''''''''''
            Dim mypageChitanta As PdfSharp.Pdf.PdfPage
            ' The receipt gets its own page, graphics and formatter, so the invoice's gfx and
            ' renderer stay on the last invoice page. Its text still reuses myInfoFirma, rect and
            ' sTmp from above.
            Dim gfxChitanta As PdfSharp.Drawing.XGraphics
            Dim rendererChitanta As PdfSharp.Drawing.Layout.XTextFormatter

            ' The receipt is the page after the last invoice page, in the same document, and is
            ' drawn with its own XGraphics and XTextFormatter.
            mypageChitanta = mydoc.AddPage
            ' Format
            mypageChitanta.Width = 820
            ' Same 820 by 1070 size as the invoice pages; the form itself uses only the top 256
            ' points below y.
            mypageChitanta.Height = 1070
            gfxChitanta = PdfSharp.Drawing.XGraphics.FromPdfPage(mypageChitanta)
            ' Create a string formatting object
            rendererChitanta = New PdfSharp.Drawing.Layout.XTextFormatter(gfxChitanta)

            ' Vertical offset for the receipt frame, logo, supplier text, title, number box, body
            ' text and cashier label; raising it moves all of these as a block. The stamp image at
            ' y + 120 and the cancellation mark at y + 850 do not include it.
            Dim nDropFormularChitanta As Integer = 0 ' ajustare pozitie formular chitanta
            'cadru chitanta
            gfxChitanta.DrawImage(FromGdiPlusImage(InfoFirma.GetImageFromDatabase("SemnaturaStampila")), x + 610, y + 120, 140, 136)
            ' The receipt frame is 750 wide like the invoice and 256 tall. The stamp drawn just
            ' before it fills its lower right corner, from x + 610 to the frame edge and from y +
            ' 120 to y + 256.
            gfxChitanta.DrawRectangle(PenSubtire, x, y + nDropFormularChitanta, 750, 256)
            'logo
            gfxChitanta.DrawImage(FromGdiPlusImage(InfoFirma.GetImageFromDatabase("Sigla")), x + 530, y + nDropFormularChitanta + 10, 210, 80)

            ' When cell 34 equals 1, the pink ANULAT is drawn across the full width at y + 850,
            ' well below the 256-point form.
            If frmMain.DataGridView3.SelectedCells(34).Value = 1 Then
                Dim fontStornatChitanta As New PdfSharp.Drawing.XFont("Arial", 72, PdfSharp.Drawing.XFontStyleEx.Bold, options)
                gfxChitanta.DrawString("ANULAT", fontStornatChitanta, PdfSharp.Drawing.XBrushes.Pink, New PdfSharp.Drawing.XRect(x, y + 850, 750, 60), PdfSharp.Drawing.XStringFormats.Center)
            End If

            ''''''''''''''''''''
            ' Date furnizor
            ''''''''''''''''''''
            If InfoFirma.Get_InfoFirma("Denumire") <> "" Then
                ' Reached only when Denumire is not empty. With an empty Denumire, myInfoFirma
                ' still holds the full supplier text built for the invoice, and the lines below
                ' are appended after it.
                If bDemoVersion Then
                    myInfoFirma = "Furnizor: " & InfoFirma.Get_InfoFirma("Denumire") & " DEMO"
                Else
                    myInfoFirma = "Furnizor: " & sDenumireFirma
                End If
            End If

            ' Unlike the invoice block, each field is added only when set, and no bank accounts or
            ' work point are printed on the receipt.
            If InfoFirma.Get_InfoFirma("NrRegCom") <> "" Then
                myInfoFirma = myInfoFirma & vbCrLf & "Nr. Reg. Com.: " & InfoFirma.Get_InfoFirma("NrRegCom")
            End If
            If InfoFirma.Get_InfoFirma("CIF_CNP") <> "" Then
                myInfoFirma = myInfoFirma & vbCrLf & "C.I.F. / C.N.P.: " & InfoFirma.Get_InfoFirma("CIF_CNP")
            End If
            If InfoFirma.Get_InfoFirma("Sediul") <> "" Then
                myInfoFirma = myInfoFirma & vbCrLf & "Sediul: " & InfoFirma.Get_InfoFirma("Sediul")
            End If
            If InfoFirma.Get_InfoFirma("Judetul") <> "" Then
                myInfoFirma = myInfoFirma & vbCrLf & "Judeţul: " & InfoFirma.Get_InfoFirma("Judetul")
            End If
            If InfoFirma.Get_InfoFirma("CapitalSocial") <> "" Then
                myInfoFirma = myInfoFirma & vbCrLf & "Capital social: " & InfoFirma.Get_InfoFirma("CapitalSocial")
            End If
            If InfoFirma.Get_InfoFirma("AlteInformatii") <> "" Then
                myInfoFirma = myInfoFirma & vbCrLf & InfoFirma.Get_InfoFirma("AlteInformatii")
            End If

            ' The supplier text fills the top-left area, 270 by 120, with no inner margin; the
            ' amount text starts at y + 120, right under it.
            rect = New PdfSharp.Drawing.XRect(x, y + nDropFormularChitanta, 270, 120)
            rendererChitanta.DrawString(myInfoFirma, fontTabel, PdfSharp.Drawing.XBrushes.Black, rect, PdfSharp.Drawing.XStringFormats.TopLeft)

            ''''''''''''''''''''
            ' Titlul chitantei
            ''''''''''''''''''''
            If bDemoVersion Then
                ' The demo title box is 20 points wider and starts 10 points further left,
                ' spanning x + 260 to x + 490, so its centre stays at x + 375 like the normal
                ' title.
                gfxChitanta.DrawString("CHITANŢĂ DEMO", fontTitlu, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(x + 260, y + nDropFormularChitanta + 20, 230, 40), PdfSharp.Drawing.XStringFormats.Center)
            Else
                gfxChitanta.DrawString("CHITANŢĂ", fontTitlu, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(x + 270, y + nDropFormularChitanta + 20, 210, 40), PdfSharp.Drawing.XStringFormats.Center)
            End If

            ''''''''''''''''''''
            ' Header chitanta Nr / din
            ''''''''''''''''''''
            gfxChitanta.DrawRectangle(PenSubtire, x + 270, y + nDropFormularChitanta + 60, 210, 45)
            rect = New PdfSharp.Drawing.XRect(x + 273, y + nDropFormularChitanta + 63, 210, 45)
            ' Cell 24 is printed as the receipt number, the same value that decided whether this
            ' page exists; cells 25 and 26 give the series and the date.
            sTmp = "Nr.: " & dgv.SelectedCells(24).Value.ToString & vbCrLf & "Serie: " & dgv.SelectedCells(25).Value.ToString & vbCrLf & "Data: " & Format(dgv.SelectedCells(26).Value, "dd.MM.yyyy")
            rendererChitanta.DrawString(sTmp, fontTabel, PdfSharp.Drawing.XBrushes.Black, rect, PdfSharp.Drawing.XStringFormats.TopLeft)

            ''''''''''''''''''''
            ' Suma incasata in chitanta
            ''''''''''''''''''''
            Dim nCtrl As Integer = 1
            ' nCtrl ends as the 1-based position of the last decimal separator in the amount text,
            ' or stays 1 if none is found.
            Dim sValoareTotalaLei As String
            ' Same choice as the invoice's amount to pay: the lei grand total only with lei-only
            ' output at a rate other than 1, and the invoice-currency grand total otherwise.
            ' Formatting with #,##0.00 always gives two decimals, using the current culture's
            ' separators.
            If dgv.SelectedCells(28).Value.ToString <> 1 Then 'curs diferit de 1
                If bTiparesteDoarInLEI Then
                    sValoareTotalaLei = nTotalCol3.ToString("#,##0.00")
                Else 'in LEI daca mai si in valuta
                    sValoareTotalaLei = nTotalCol7.ToString("#,##0.00")
                End If
            Else 'curs identic cu 1
                sValoareTotalaLei = nTotalCol7.ToString("#,##0.00")
            End If

            'cauta ultima pozitie a separatorului zecimal
            For f As Integer = 1 To Len(sValoareTotalaLei)
                ' Compares each character with the current culture's decimal separator and keeps
                ' the last match, so group separators are passed over. In a culture that uses a
                ' dot for decimals, 1,234.56 gives nCtrl = 6.
                If Mid(sValoareTotalaLei, f, 1) = System.Globalization.NumberFormatInfo.CurrentInfo.NumberDecimalSeparator Then
                    nCtrl = f
                End If
            Next

            Dim sZeciNum, sZeciVirgula, sValutaDeDecontare, sUnitateLei, sTotalLitereLei As String
            ' The currency word follows the lei-only setting, not the rate, so lei-only output
            ' says LEI even when cell 27 names another currency.
            If bTiparesteDoarInLEI Then
                sValutaDeDecontare = "LEI"
            Else
                sValutaDeDecontare = dgv.SelectedCells(27).Value.ToString
            End If
            ' LEI or RON gets bani for the fraction; any other currency code gets cenţi.
            If sValutaDeDecontare = "LEI" Or sValutaDeDecontare = "RON" Then
                sUnitateLei = "bani"
            Else
                sUnitateLei = "cenţi"
            End If

            If nCtrl = 1 Then
                ' With no decimal separator the whole formatted text is spelled, followed only by the
                ' currency word.
                sTotalLitereLei = Num2Words.GetAllLitera(sValoareTotalaLei) & " " & sValutaDeDecontare
            Else
                ' The whole part keeps its trailing separator, so "119,45" gives "119," here and
                ' "45" below. Both pieces go to Num2Words.GetAllLitera as text.
                sZeciVirgula = Mid(sValoareTotalaLei, 1, nCtrl)
                ' The fraction is the text after the separator. For 2.380,00 in a comma-decimal
                ' culture, nCtrl = 6 gives sZeciVirgula 2.380, and sZeciNum 00.
                sZeciNum = Mid(sValoareTotalaLei, nCtrl + 1, Len(sValoareTotalaLei) - nCtrl)

                ' A fraction of zero, such as 00, spells the whole formatted amount and names only
                ' the currency, with no fractional unit.
                If Val(sZeciNum) = 0 Then
                    sTotalLitereLei = Num2Words.GetAllLitera(sValoareTotalaLei) & " " & sValutaDeDecontare
                Else
                    ' The whole part and the fraction are spelled separately and joined by si,
                    ' with bani or cenţi after the fraction. For 250,10 LEI that gives the words
                    ' for 250, then LEI si, then the words for 10 and bani.
                    sTotalLitereLei = Num2Words.GetAllLitera(sZeciVirgula) & " " & sValutaDeDecontare & " si " & Num2Words.GetAllLitera(sZeciNum) & " " & sUnitateLei
                End If
            End If
            ' Four lines of body text in a 750 by 60 box from y + 120: the payer's name, tax code
            ' and registration number from cells 5, 7 and 6; the address from cell 8; the amount
            ' in figures and in words; and the invoice reference from cells 1, 2 and 0.
            rect = New PdfSharp.Drawing.XRect(x, y + nDropFormularChitanta + 120, 750, 60)
            If bDemoVersion Then
                ' The demo text differs only by DEMO after the payer name.
                sTmp = "Am primit de la: " & dgv.SelectedCells(5).Value.ToString & " DEMO, CIF/CUI/CNP: " & dgv.SelectedCells(7).Value.ToString & ", Nr. ORC: " & dgv.SelectedCells(6).Value.ToString & vbCrLf & "Adresa: " & dgv.SelectedCells(8).Value.ToString & vbCrLf & "Suma de: " & sValoareTotalaLei & " adică " & sTotalLitereLei & vbCrLf & "Reprezentând contravaloarea facturii numărul " & dgv.SelectedCells(1).Value.ToString & "/" & Format(dgv.SelectedCells(2).Value, "dd.MM.yyyy") & " seria " & dgv.SelectedCells(0).Value.ToString
            Else
                sTmp = "Am primit de la: " & dgv.SelectedCells(5).Value.ToString & ", CIF/CUI/CNP: " & dgv.SelectedCells(7).Value.ToString & ", Nr. ORC: " & dgv.SelectedCells(6).Value.ToString & vbCrLf & "Adresa: " & dgv.SelectedCells(8).Value.ToString & vbCrLf & "Suma de: " & sValoareTotalaLei & " adică " & sTotalLitereLei & vbCrLf & "Reprezentând contravaloarea facturii numărul " & dgv.SelectedCells(1).Value.ToString & "/" & Format(dgv.SelectedCells(2).Value, "dd.MM.yyyy") & " seria " & dgv.SelectedCells(0).Value.ToString
            End If
            rendererChitanta.DrawString(sTmp, fontTabel, PdfSharp.Drawing.XBrushes.Black, rect, PdfSharp.Drawing.XStringFormats.TopLeft)

            ''''''''''''''''''''
            ' Footer chitanta
            ''''''''''''''''''''
            rect = New PdfSharp.Drawing.XRect(x + 560, y + nDropFormularChitanta + 180, 190, 20)
            ' The cashier label sits at the right, 180 points down. The stamp image drawn earlier
            ' covers x + 610 onward from y + 120, so the label is printed over it.
            rendererChitanta.DrawString("Casier,", fontTabel, PdfSharp.Drawing.XBrushes.Black, rect, PdfSharp.Drawing.XStringFormats.TopLeft)
            'end chitanta
        End If

        ' All pages are drawn before the document is written to sFileName.
        mydoc.Save(sFileName)
    End Sub

End Module
