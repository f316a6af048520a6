' Builds a PDF of a client order from the row selected in the main form's grid and saves it to the
' given path. ExportaPDF_ComandaClient reads layout settings, then draws a header holding supplier
' data from InfoFirma, the order number and date, and buyer data taken from fixed positions in the
' selected cells. It then draws a ruled product table. Products are requested from
' Get_Produse_ComandaClient using the value in cell 16, and the code then reads arr back as six
' strings per product. Rows that overflow the ruled body open extra pages, and the total, notes
' and footer go to the last page.
Imports PdfSharp
Imports PdfSharp.Drawing
Imports PdfSharp.Pdf
Imports PdfSharp.Drawing.Layout

Partial Module PDF
    ''' <summary>
    ''' Everything is drawn in points on one fixed page size. Each position is an offset from i_left
    ''' and i_top, so moving the whole layout only means changing those two values.
    ''' </summary>
    Public Sub ExportaPDF_ComandaClient(ByVal sFileName As String)

        Dim setari As New AppSettings(AppSettings.Config.PrivateFile)
        ' The code relies on the selection exposing cells in a fixed order. Cell 1 is the order
        ' number, 2 the date, 5 to 11 the buyer, 12 the total, 13 the notes and 16 the key passed
        ' to the product lookup.
        Dim dataGrid As System.Windows.Forms.DataGridView = frmMain.DataGridView17
        Dim textProduse As String = ""
        Dim i As Integer

        Dim nSirEcho As Integer = 1
        Dim pdf As New PdfSharp.Pdf.PdfDocument()
        pdf.Info.Title = "Comanda client"
        pdf.Info.Subject = "Comanda client nr. " & frmMain.DataGridView17.SelectedCells(1).Value.ToString & "/" & Format(frmMain.DataGridView17.SelectedCells(2).Value, "dd.MM.yyyy")
        pdf.Info.Creator = "pelvoDor PRO"
        pdf.Info.Author = sUtilizatorCurent
        ' Formatting Now and parsing it back with the same pattern and culture yields the current
        ' time with the fractional seconds dropped.
        pdf.Info.CreationDate = DateTime.ParseExact(Format(Now, "dd.MM.yyyy HH:mm:ss"), "dd.MM.yyyy HH:mm:ss", Globalization.CultureInfo.CurrentCulture)

        Dim pdfPage As PdfPage = pdf.AddPage()
        Dim i_left As Single = 35
        Dim i_top As Single = 35

        pdfPage.Width = XUnit.FromPoint(820)
        pdfPage.Height = XUnit.FromPoint(1070)

        Dim xgr As XGraphics = XGraphics.FromPdfPage(pdfPage)
        Dim pen1 As XPen = New XPen(XColors.Black, 1)
        ' Unicode encoding is what lets the Romanian diacritics in labels such as "Judeţul" and
        ' "COMANDĂ" render in the embedded Arial.
        Dim pdfFontOptions As XPdfFontOptions = New XPdfFontOptions(PdfFontEncoding.Unicode, PdfFontEmbedding.Default)
        Dim font As XFont = New XFont("Arial", 24, XFontStyleEx.Bold, pdfFontOptions)
        Dim font1 As XFont = New XFont("Arial", 14, XFontStyleEx.Bold, pdfFontOptions)
        Dim font2 As XFont = New XFont("Arial", 12, XFontStyleEx.Regular, pdfFontOptions)
        Dim font3 As XFont = New XFont("Arial", 11, XFontStyleEx.Regular, pdfFontOptions)

        Dim nInaltimeLinie As Byte
        Dim bTiparesteDoarInLEI As Boolean
        Dim bTiparesteEchivalentaLEI As Boolean

        ' The setting counts text lines per table row at 15 points each. For example, "2" gives
        ' 30, which is also the value used when the setting is empty. Because the result is stored
        ' in a Byte, only settings up to 17 (255 points) fit.
        If setari.GetSetting("nNumarLiniiText") = "" Then
            nInaltimeLinie = 30
        Else
            nInaltimeLinie = Val(setari.GetSetting("nNumarLiniiText")) * 15
        End If
        ' An empty setting means False. Otherwise the stored text, such as "True", is converted to
        ' Boolean by the implicit conversion.
        If setari.GetSetting("bTiparesteDoarInLEI") = "" Then
            bTiparesteDoarInLEI = False
        Else
            bTiparesteDoarInLEI = setari.GetSetting("bTiparesteDoarInLEI")
        End If
        If setari.GetSetting("bTiparesteEchivalentaLEI") = "" Then
            bTiparesteEchivalentaLEI = False
        Else
            bTiparesteEchivalentaLEI = setari.GetSetting("bTiparesteEchivalentaLEI")
        End If

        ' The header box spans the full 750-point table width. It is split by position into
        ' supplier (left 270), logo, title and number (middle 210) and buyer (right) columns.
        xgr.DrawRectangle(pen1, i_left, i_top, 750, 220)
        Dim text As String = ""
        ' In the demo build, the company name comes from InfoFirma and is tagged DEMO, instead of
        ' using sDenumireFirma.
        If bDemoVersion = True Then
            text = "Furnizor: " & InfoFirma.Get_InfoFirma("Denumire") & " DEMO"
        Else
            text = "Furnizor: " & sDenumireFirma
        End If
        text = text & vbCrLf & "Nr. Reg. Com.: " & InfoFirma.Get_InfoFirma("NrRegCom")
        text = text & vbCrLf & "C.I.F. / C.N.P.: " & InfoFirma.Get_InfoFirma("CIF_CNP")
        text = text & vbCrLf & "Sediul: " & InfoFirma.Get_InfoFirma("Sediul")
        text = text & vbCrLf & "Judeţul: " & InfoFirma.Get_InfoFirma("Judetul")
        ' The first account is always printed, with its currency in parentheses only when Valuta1
        ' is set. Accounts 2 and 3 appear only when their IBAN is not empty.
        If InfoFirma.Get_InfoFirma("Valuta1") <> "" Then
            text = text & vbCrLf & "IBAN (" & InfoFirma.Get_InfoFirma("Valuta1") & "): " & InfoFirma.Get_InfoFirma("ContIBAN1")
        Else
            text = text & vbCrLf & "IBAN: " & InfoFirma.Get_InfoFirma("ContIBAN1")
        End If
        text = text & vbCrLf & "Banca: " & InfoFirma.Get_InfoFirma("Banca1")
        If InfoFirma.Get_InfoFirma("ContIBAN2") <> "" Then
            If InfoFirma.Get_InfoFirma("Valuta2") <> "" Then
                text = text & vbCrLf & "IBAN (" & InfoFirma.Get_InfoFirma("Valuta2") & "): " & InfoFirma.Get_InfoFirma("ContIBAN2")
            Else
                text = text & vbCrLf & "IBAN: " & InfoFirma.Get_InfoFirma("ContIBAN2")
            End If
            text = text & vbCrLf & "Banca: " & InfoFirma.Get_InfoFirma("Banca2")
        End If
        If InfoFirma.Get_InfoFirma("ContIBAN3") <> "" Then
            If InfoFirma.Get_InfoFirma("Valuta3") <> "" Then
                text = text & vbCrLf & "IBAN (" & InfoFirma.Get_InfoFirma("Valuta3") & "): " & InfoFirma.Get_InfoFirma("ContIBAN3")
            Else
                text = text & vbCrLf & "IBAN: " & InfoFirma.Get_InfoFirma("ContIBAN3")
            End If
            text = text & vbCrLf & "Banca: " & InfoFirma.Get_InfoFirma("Banca3")
        End If
        text = text & vbCrLf & "Capital social: " & InfoFirma.Get_InfoFirma("CapitalSocial")
        If InfoFirma.Get_InfoFirma("PunctDeLucru") <> "" Then
            text = text & vbCrLf & "Punct de lucru: " & InfoFirma.Get_InfoFirma("PunctDeLucru")
        End If
        text = text & vbCrLf & InfoFirma.Get_InfoFirma("AlteInformatii")

        Dim rect As XRect = New XRect(i_left + 2, i_top + 2, 270, 220)
        ' Multi-line text goes through XTextFormatter because XGraphics.DrawString draws a single
        ' line and does not break at vbCrLf. The formatter accepts only TopLeft alignment, which
        ' is why every call on tf passes XStringFormats.TopLeft.
        Dim tf As XTextFormatter = New XTextFormatter(xgr)
        tf.DrawString(text, font2, XBrushes.Black, rect, XStringFormats.TopLeft)

        xgr.DrawImage(FromGdiPlusImage(InfoFirma.GetImageFromDatabase("Sigla")), i_left + 270, i_top + 5, 210, 80)
        ' The background image sits at y 505 to 635, inside the table body that starts at 295. It
        ' is drawn before the table lines and rows, so they paint over it, and it appears on the
        ' first page only.
        xgr.DrawImage(FromGdiPlusImage(InfoFirma.GetImageFromDatabase("Fundal")), i_left + 158, i_top + 470, 435, 130)

        If bDemoVersion = True Then
            xgr.DrawString("COMANDĂ DEMO CLIENT", font, XBrushes.Black, New XRect(i_left + 270, i_top + 90, 210, 55), XStringFormats.Center)
        Else
            xgr.DrawString("COMANDĂ CLIENT", font, XBrushes.Black, New XRect(i_left + 270, i_top + 90, 210, 55), XStringFormats.Center)
        End If
        ' The number and date box sits under the centred title in the middle column.
        xgr.DrawRectangle(pen1, i_left + 270, i_top + 155, 210, 35)
        rect = New XRect(i_left + 273, i_top + 158, 210, 35)
        Dim text_serie As String = "Număr: " & dataGrid.SelectedCells.Item(1).Value.ToString & vbCrLf & "Data (ziua, luna, anul): " & Format(dataGrid.SelectedCells.Item(2).Value, "dd.MM.yyyy")
        tf.DrawString(text_serie, font2, XBrushes.Black, rect, XStringFormats.TopLeft)

        rect = New XRect(i_left + 480, i_top, 250, 200)
        Dim textBeneficiar As String = ""
        If bDemoVersion = True Then
            textBeneficiar = "Cumpărător: " & dataGrid.SelectedCells(5).Value.ToString & " DEMO" & vbCrLf & "Nr. Reg. Com.: " & dataGrid.SelectedCells(6).Value.ToString & vbCrLf & "C.I.F./C.N.P.: " & dataGrid.SelectedCells(7).Value.ToString & vbCrLf & "Sediul: " & dataGrid.SelectedCells(8).Value.ToString & vbCrLf & "Judeţul: " & dataGrid.SelectedCells(9).Value.ToString & vbCrLf & "IBAN: " & dataGrid.SelectedCells(10).Value.ToString & vbCrLf & "Banca: " & dataGrid.SelectedCells(11).Value.ToString
        Else
            textBeneficiar = "Cumpărător: " & dataGrid.SelectedCells(5).Value.ToString & vbCrLf & "Nr. Reg. Com.: " & dataGrid.SelectedCells(6).Value.ToString & vbCrLf & "C.I.F./C.N.P.: " & dataGrid.SelectedCells(7).Value.ToString & vbCrLf & "Sediul: " & dataGrid.SelectedCells(8).Value.ToString & vbCrLf & "Judeţul: " & dataGrid.SelectedCells(9).Value.ToString & vbCrLf & "IBAN: " & dataGrid.SelectedCells(10).Value.ToString & vbCrLf & "Banca: " & dataGrid.SelectedCells(11).Value.ToString
        End If
        tf.DrawString(textBeneficiar, font2, XBrushes.Black, rect, XStringFormats.TopLeft)

        xgr.DrawString("Monedă: LEI", font2, XBrushes.Black, New XRect(i_left + 585, i_top + 200, 240, 20), XStringFormats.Center)

        Dim i_width, index As Integer
        Dim totalFaraTVA As Double = 0
        Dim valoareTVA As Double = 0
        Dim deplasare As Double = 0
        Dim totalCuTVA As Double = 0

        '--- Inceputul tabela
        i_width = 849
        ' Column widths are 40, 70, 310, 60, 90, 90 and 90. They sum to 750, matching the header
        ' box, and each x offset is the running sum of the widths before it. The header row spans
        ' y 255 to 295.
        xgr.DrawRectangle(pen1, i_left, i_top + 220, 40, 40)
        xgr.DrawString("Nr. crt.", font2, XBrushes.Black, New XRect(i_left, i_top + 220, 40, 40), XStringFormats.Center)
        xgr.DrawRectangle(pen1, i_left + 40, i_top + 220, 70, 40)
        xgr.DrawString("Cod", font2, XBrushes.Black, New XRect(i_left + 40, i_top + 220, 70, 40), XStringFormats.Center)
        xgr.DrawRectangle(pen1, i_left + 110, i_top + 220, 310, 40)
        xgr.DrawString("Denumirea", font2, XBrushes.Black, New XRect(i_left + 110, i_top + 220, 310, 40), XStringFormats.Center)
        xgr.DrawRectangle(pen1, i_left + 420, i_top + 220, 60, 40)
        xgr.DrawString("U.M.", font2, XBrushes.Black, New XRect(i_left + 420, i_top + 220, 60, 40), XStringFormats.Center)
        xgr.DrawRectangle(pen1, i_left + 480, i_top + 220, 90, 40)
        xgr.DrawString("Cantitatea", font2, XBrushes.Black, New XRect(i_left + 480, i_top + 220, 90, 40), XStringFormats.Center)
        xgr.DrawRectangle(pen1, i_left + 570, i_top + 220, 90, 40)
        xgr.DrawString("Preţ unitar", font2, XBrushes.Black, New XRect(i_left + 570, i_top + 220, 90, 40), XStringFormats.Center)
        xgr.DrawRectangle(pen1, i_left + 660, i_top + 220, 90, 40)
        xgr.DrawString("Valoarea", font2, XBrushes.Black, New XRect(i_left + 660, i_top + 220, 90, 40), XStringFormats.Center)

        'Desenarea liniilor din tabel, pentru a permite introducerea cu mana 
        'a produselor sau serviciilor prestate
        Dim i_height As Integer = 580
        ' The body starts where the header row ends (35 + 220 + 40 = 295). It ends at 875, which
        ' is exactly i_top + 840, where the total row is drawn.
        Dim i_top_linii As Integer = i_top + 260
        xgr.DrawRectangle(pen1, i_left, i_top_linii, 40, i_height)
        xgr.DrawRectangle(pen1, i_left + 40, i_top_linii, 70, i_height)
        xgr.DrawRectangle(pen1, i_left + 110, i_top_linii, 310, i_height)
        xgr.DrawRectangle(pen1, i_left + 420, i_top_linii, 60, i_height)
        xgr.DrawRectangle(pen1, i_left + 480, i_top_linii, 90, i_height)
        xgr.DrawRectangle(pen1, i_left + 570, i_top_linii, 90, i_height)
        xgr.DrawRectangle(pen1, i_left + 660, i_top_linii, 90, i_height)

        'Culegerea produselor din comanda
        Call Get_Produse_ComandaClient(dataGrid.SelectedCells(16).Value.ToString)
        ' arr is read only after the call above. Its strings must come in groups of six: code,
        ' name, unit, quantity, unit price and value. For example, 18 strings give 3 products.
        Dim produse() As String = DirectCast(arr.ToArray(GetType(String)), String())
        Dim nrProduseTotale As Integer = produse.Length / 6
        ' The body starts at 295 (35 + 260) and is 580 high. At the default 30-point spacing, 19
        ' rows fit inside the ruled body. A row that would cross its bottom starts a new page with
        ' the same ruled body, so the total and the notes land on the last page.
        Dim nPrimulRand As Integer = 1
        For i = 1 To nrProduseTotale
            ' The check uses the row's position on the current page. With 30-point rows, i = 19
            ' gives 19 × 30 = 570 ≤ 580 and is drawn. With i = 20 it gives 600, so a page opens
            ' and nPrimulRand becomes 20, placing row 20 at offset 0.
            If (i - nPrimulRand + 1) * nInaltimeLinie > i_height Then
                pdfPage = pdf.AddPage()
                pdfPage.Width = XUnit.FromPoint(820)
                pdfPage.Height = XUnit.FromPoint(1070)
                ' Both xgr and tf are rebuilt because tf is bound to the graphics of the page it
                ' was created on. Continuation pages get only the ruled body, without the header
                ' or the column titles.
                xgr = XGraphics.FromPdfPage(pdfPage)
                tf = New XTextFormatter(xgr)
                xgr.DrawRectangle(pen1, i_left, i_top_linii, 40, i_height)
                xgr.DrawRectangle(pen1, i_left + 40, i_top_linii, 70, i_height)
                xgr.DrawRectangle(pen1, i_left + 110, i_top_linii, 310, i_height)
                xgr.DrawRectangle(pen1, i_left + 420, i_top_linii, 60, i_height)
                xgr.DrawRectangle(pen1, i_left + 480, i_top_linii, 90, i_height)
                xgr.DrawRectangle(pen1, i_left + 570, i_top_linii, 90, i_height)
                xgr.DrawRectangle(pen1, i_left + 660, i_top_linii, 90, i_height)
                ' The printed row number keeps counting from i across pages, while the vertical
                ' offset restarts from the body top.
                nPrimulRand = i
            End If
            'Nr. crt.
            xgr.DrawString(i.ToString, font2, XBrushes.Black, New XRect(i_left, i_top_linii + (i - nPrimulRand) * nInaltimeLinie, 40, nInaltimeLinie), XStringFormats.Center)
            'Codul produsului
            xgr.DrawString(produse(index), font2, XBrushes.Black, New XRect(i_left + 40, i_top_linii + (i - nPrimulRand) * nInaltimeLinie, 70, nInaltimeLinie), XStringFormats.Center)
            index = index + 1
            'Denumirea produsului
            rect = New XRect(i_left + 110, i_top_linii + (i - nPrimulRand) * nInaltimeLinie, 310, nInaltimeLinie)
            ' The name goes through tf so that long names wrap inside the 310-point column instead
            ' of running into the unit column.
            tf.DrawString(produse(index), font2, XBrushes.Black, rect, XStringFormats.TopLeft)
            index = index + 1
            'Unitatea de masura
            xgr.DrawString(produse(index), font2, XBrushes.Black, New XRect(i_left + 420, i_top_linii + (i - nPrimulRand) * nInaltimeLinie, 60, nInaltimeLinie), XStringFormats.Center)
            index = index + 1
            'Cantitatea
            xgr.DrawString(produse(index), font2, XBrushes.Black, New XRect(i_left + 480, i_top_linii + (i - nPrimulRand) * nInaltimeLinie, 90, nInaltimeLinie), XStringFormats.Center)
            index = index + 1
            'Pretul unitar
            xgr.DrawString(CDbl(produse(index)).ToString(sZecimale), font2, XBrushes.Black, New XRect(i_left + 570, i_top_linii + (i - nPrimulRand) * nInaltimeLinie, 90, nInaltimeLinie), XStringFormats.Center)
            index = index + 1
            'Valoarea
            xgr.DrawString(CDbl(produse(index)).ToString(sZecimale), font2, XBrushes.Black, New XRect(i_left + 660, i_top_linii + (i - nPrimulRand) * nInaltimeLinie, 90, nInaltimeLinie), XStringFormats.Center)
            index = index + 1
            'Tipareste linii despartitoare
            If setari.GetSetting("bLinieDespartitoare") <> "" Then
                If CBool(setari.GetSetting("bLinieDespartitoare")) Then
                    xgr.DrawLine(pen1, i_left, i_top_linii + (i - nPrimulRand) * nInaltimeLinie, i_left + 750, i_top_linii + (i - nPrimulRand) * nInaltimeLinie)
                End If
            End If
        Next

        totalCuTVA = totalFaraTVA
        ' The total row is 20 points high at y 875. The amount printed is the text of cell 12 as
        ' stored, not a sum of the product values drawn above.
        xgr.DrawRectangle(pen1, i_left, i_top + 840, 660, 20)
        xgr.DrawString("Total", font1, XBrushes.Black, New XRect(i_left + 610, i_top + 840, 50, 20), XStringFormats.Center)
        xgr.DrawRectangle(pen1, i_left + 660, i_top + 840, 90, 20)
        xgr.DrawString(dataGrid.SelectedCells(12).Value.ToString, font1, XBrushes.Black, New XRect(i_left + 665, i_top + 840, 50, 20), XStringFormats.Center)

        ' The notes box runs from y 895 to 1025, and the footer text starts right below it at
        ' 1025, inside the 1070-point page.
        xgr.DrawRectangle(pen1, i_left, i_top + 860, 750, 130)
        rect = New XRect(i_left, i_top + 860, 750, 130)
        tf.DrawString("Mențiuni: " & vbCrLf & dataGrid.SelectedCells(13).Value.ToString, font2, XBrushes.Black, rect, XStringFormats.TopLeft)

        xgr.DrawString("Tipărit cu pelvoDor PRO", font3, XBrushes.Black, New XRect(i_left + 625, i_top + 990, 100, 10), XStringFormats.TopLeft)
        ' The document is written once, after all pages are drawn.
        pdf.Save(sFileName)

    End Sub

End Module
