' Builds a proforma-invoice PDF with PdfSharp from the row selected in the main form's second
' grid, using company data from InfoFirma, print options from the private AppSettings file, and
' item strings read from General.arr right after General.Get_PS_Proforma is called with the key in
' cell 31. A single Sub draws everything in a fixed order on hard-coded coordinates: the supplier,
' logo and buyer block, the currency label, one of three item tables, the notes box, and a footer
' with signatures and totals; it then saves the file. The exchange rate in cell 23 and two print
' flags decide, for every money cell, whether it shows the plain amount, a lei-only amount, or an
' amount with its lei equivalent. Row amounts are added to Double accumulators that the footer
' reads after the loop, so the whole loop has to run before any total is drawn. gfx and tf are
' replaced together at each page break, which is why the notes, footer and closing line go to the
' newest page.
Imports PdfSharp.Drawing
Imports PdfSharp.Drawing.Layout
Imports PdfSharp.Pdf

Partial Module PDF

    ''' <summary>
    ''' Draws the selected proforma invoice and saves it to sFileName. Items that do not fit in
    ''' the item area continue on further pages, where the totals then follow. The item table
    ''' has three layouts: several VAT rates (8 columns), one rate (7 columns), or the no-VAT layout
    ''' chosen by IsNeplatitorTVA_Proforma (6 columns). Each layout is 750 wide: 40+142+40+80+4×112,
    ''' 40+254+40+80+3×112, and 40+362+40+84+2×112. The background image is drawn before the table,
    ''' so grid lines and row text lie over it.
    ''' </summary>
    Public Sub ExportaPDF_Proforma(ByVal sFileName As String)

        ' Export PDF

        Dim SettingsXP As New AppSettings(AppSettings.Config.PrivateFile)

        ' All invoice data is read from SelectedCells of this grid by fixed position: 0 number, 1
        ' date, 2–3 due-date flag and date, 4–10 buyer, 11–17 expedition, 21 notes, 22 currency,
        ' 23 exchange rate, 24–28 prepared-by block, 31 key for the item and VAT lookups. Each
        ' cell's Value is turned into text with ToString, so a DBNull cell prints as empty text.
        Dim DataGridView2 As DataGridView = frmMain.DataGridView2
        Dim sNumarLinii As String
        sNumarLinii = ""

        ' j is the loop counter of whichever item table runs, and it is also the row number
        ' printed in column 0, so numbering carries on across pages.
        Dim j As Integer
        Dim i As Integer = 1
        ' The item drawn first on the current page: rows are placed from the top of the item
        ' area counting from it.
        Dim nPrimulRand As Integer = 1

        ' Creare document PDF

        Dim document As New PdfDocument()

        ' Metadate document

        document.Info.Title = "Factura proforma"
        ' The subject repeats the number and the dd.MM.yyyy date that are drawn later in the
        ' number box under the title.
        document.Info.Subject = "Factura proforma nr. " & DataGridView2.SelectedCells(0).Value.ToString & "/" & Format(DataGridView2.SelectedCells(1).Value, "dd.MM.yyyy")
        document.Info.Creator = "pelvoDor PRO"
        document.Info.Author = sUtilizatorCurent
        document.Info.CreationDate = Format(Now, "dd.MM.yyyy HH:mm:ss")

        ' Called before any drawing; the footer later tests bTiparesteInfoExpeditieValue to decide
        ' whether the expedition text is printed.
        GetTiparesteInfoExpeditie()

        ' Creare pagină

        Dim page As PdfPage = document.AddPage()

        ' Stabilire margini

        Dim MarginHor As Single
        ' Every x coordinate below is an offset from MarginHor. For example, the widest table runs
        ' from 35 to 35 + 750 = 785 on the 820-wide page.
        MarginHor = 35

        Dim MarginVer As Single
        ' Every y coordinate is an offset from MarginVer. For example, the item area starts at 35
        ' + 276 = 311 and the footer at 35 + 849 = 884.
        MarginVer = 35

        ' Stabilire format

        page.Width = 820 ' 595
        ' The coordinates below assume this size. The footer ends at 884 + 136 = 1020 and the
        ' closing line at 1040, inside 1070. Continuation pages are given the same width and
        ' height.
        page.Height = 1070 ' 842

        ' Obtinere obiect XGraphics

        Dim gfx As XGraphics
        ' gfx is reassigned whenever a continuation page is added. Anything drawn after the item
        ' loop therefore lands on the last page, not the first.
        gfx = XGraphics.FromPdfPage(page)

        ' Creare obiect XPen

        Dim Element_XPen As XPen
        ' One 1-point black pen is shared by every frame, column box and separator line in the
        ' document.
        Element_XPen = New XPen(XColors.Black, 1)

        ' Creare formatări (obiecte XFont)

        ' Lista de fonturi permise pentru tipărire: Arial, Calibri, Verdana, Times New Roman

        Dim Opts As XPdfFontOptions = New XPdfFontOptions(PdfSharp.Pdf.PdfFontEncoding.Unicode, PdfSharp.Pdf.PdfFontEmbedding.Default)

        ' The Unicode encoding in Opts lets the Romanian diacritics in the labels (ă, ş, ţ) be
        ' drawn. The fonts differ only in size and weight: 24 bold for the title, 14 bold for the
        ' grand totals, 12 regular for most text, and 11 regular for the prepared-by block and the
        ' closing line.
        Dim Format_XFont_Titlu As XFont = New XFont("Arial", 24, XFontStyleEx.Bold, Opts)

        Dim Format_XFont_SubTitlu_Mare As XFont = New XFont("Arial", 14, XFontStyleEx.Bold, Opts)

        Dim Format_XFont_SubTitlu_Mic As XFont = New XFont("Arial", 12, XFontStyleEx.Regular, Opts)

        ' The 11-point font is used only for the prepared-by text and the closing line, so those
        ' fit their smaller boxes.
        Dim Format_XFont_Obisnuit As XFont = New XFont("Arial", 11, XFontStyleEx.Regular, Opts)

        ' Variabile valori setări program

        Dim nInaltimeLinie As Byte
        ' Both flags start False when their setting is empty. In every money cell the lei-only
        ' flag is tested first, so the equivalent flag only matters while lei-only is off.
        Dim bTiparesteDoarInLEI, bTiparesteEchivalentaLEI As Boolean

        ' The row height is the configured number of text lines times 15 points; an empty setting
        ' gives 30, the same as a setting of 2. Val reads only a leading number and gives 0 for
        ' other text, which makes zero-height rows: all of them print at the top of the area and
        ' none triggers a page break. CByte rounds and throws OverflowException above 255, so a
        ' setting of 18 (270) fails before anything is drawn.
        If SettingsXP.GetSetting("nNumarLiniiText") = "" Then nInaltimeLinie = 30 Else nInaltimeLinie = CByte(Val(SettingsXP.GetSetting("nNumarLiniiText")) * 15)
        ' CBool accepts "True"/"False" or numeric text. Any other non-empty text throws
        ' InvalidCastException, and an empty setting counts as off.
        If SettingsXP.GetSetting("bTiparesteDoarInLEI") = "" Then bTiparesteDoarInLEI = False Else bTiparesteDoarInLEI = CBool(SettingsXP.GetSetting("bTiparesteDoarInLEI"))
        ' This flag is consulted only when the rate in cell 23 is not 1 and lei-only printing is
        ' off.
        If SettingsXP.GetSetting("bTiparesteEchivalentaLEI") = "" Then bTiparesteEchivalentaLEI = False Else bTiparesteEchivalentaLEI = CBool(SettingsXP.GetSetting("bTiparesteEchivalentaLEI"))

        ' Colţurile - factura

        gfx.DrawRectangle(Element_XPen, MarginHor, MarginVer, 750, 220) ' Început dreapta-jos

        ' dRect is reused for every text box drawn through tf. Each use assigns it right before
        ' the DrawString call that reads it.
        Dim dRect As XRect
        ' sText is reused in turn for the supplier block, the number box and the buyer block. Each
        ' use overwrites or clears it first.
        Dim sText As String
        sText = ""

        ' Informaţii despre firmă

        If General.bDemoVersion Then
            ' In demo mode the supplier name is taken from the company record with a suffix.
            ' Otherwise it comes from General.sDenumireFirma.
            sText = "Furnizor: " & InfoFirma.Get_InfoFirma("Denumire") + " DEMO"
        Else
            sText = "Furnizor: " & General.sDenumireFirma
        End If
        ' Lines are joined with vbNewLine because the block is drawn through tf, which breaks the
        ' text at these line breaks and wraps it within the rect.
        sText = sText & vbNewLine & "Nr. Reg. Com.: " & InfoFirma.Get_InfoFirma("NrRegCom")
        sText = sText & vbNewLine & "C.I.F. / C.N.P.: " & InfoFirma.Get_InfoFirma("CIF_CNP")
        sText = sText & vbNewLine & "Sediul: " & InfoFirma.Get_InfoFirma("Sediul")
        sText = sText & vbNewLine & "Judeţul: " & InfoFirma.Get_InfoFirma("Judetul")

        ' When Valuta1 is set, the label names the currency; for example "EUR" gives "IBAN (EUR):
        ' " and then the account. Account 1 and its bank line are printed even when empty, unlike
        ' accounts 2 and 3.
        If Not (InfoFirma.Get_InfoFirma("Valuta1") = "") Then
            sText = sText & vbNewLine & "IBAN (" & InfoFirma.Get_InfoFirma("Valuta1") & "): " & InfoFirma.Get_InfoFirma("ContIBAN1")
        Else
            sText = sText & vbNewLine & "IBAN: " & InfoFirma.Get_InfoFirma("ContIBAN1")
        End If
        sText = sText & vbNewLine & "Banca: " & InfoFirma.Get_InfoFirma("Banca1")

        ' A second account is added only when its IBAN is non-empty, and its bank line goes with
        ' it. The currency label follows the same rule as account 1.
        If Not (InfoFirma.Get_InfoFirma("ContIBAN2") = "") Then

            If Not (InfoFirma.Get_InfoFirma("Valuta2") = "") Then
                sText = sText & vbNewLine & "IBAN (" & InfoFirma.Get_InfoFirma("Valuta2") & "): " & InfoFirma.Get_InfoFirma("ContIBAN2")
            Else
                sText = sText & vbNewLine & "IBAN: " & InfoFirma.Get_InfoFirma("ContIBAN2")
            End If
            sText = sText & vbNewLine & "Banca: " & InfoFirma.Get_InfoFirma("Banca2")

        End If

        ' The third account follows the same pattern, so the block grows by two lines for each
        ' extra account that is filled in.
        If Not (InfoFirma.Get_InfoFirma("ContIBAN3") = "") Then

            If Not (InfoFirma.Get_InfoFirma("Valuta3") = "") Then
                sText = sText & vbNewLine & "IBAN (" & InfoFirma.Get_InfoFirma("Valuta3") & "): " & InfoFirma.Get_InfoFirma("ContIBAN3")
            Else
                sText = sText & vbNewLine & "IBAN: " & InfoFirma.Get_InfoFirma("ContIBAN3")
            End If
            sText = sText & vbNewLine & "Banca: " & InfoFirma.Get_InfoFirma("Banca3")

        End If

        ' The share capital line is printed even when empty. The work-point line below is added
        ' only when it has text.
        sText = sText & vbNewLine & "Capital social: " & InfoFirma.Get_InfoFirma("CapitalSocial")
        ' An empty work point adds no line at all, so later lines move up.
        If Not (InfoFirma.Get_InfoFirma("PunctDeLucru") = "") Then
            sText = sText & vbNewLine & "Punct de lucru: " & InfoFirma.Get_InfoFirma("PunctDeLucru")
        End If

        ' The free-text line is appended unconditionally, so an empty value only adds a trailing
        ' line break.
        sText = sText & vbNewLine & InfoFirma.Get_InfoFirma("AlteInformatii")

        ' The 270-wide rect ends where the logo column begins at MarginHor + 270; the buyer block
        ' starts at MarginHor + 480.
        dRect = New XRect(MarginHor + 2, MarginVer + 2, 270, 220) ' Început dreapta-jos
        ' tf is bound to the current gfx and draws every multi-line string, because gfx.DrawString
        ' lays out a single line. PdfSharp's XTextFormatter accepts only TopLeft alignment, which
        ' is why each tf call passes TopLeft.
        Dim tf As XTextFormatter = New XTextFormatter(gfx)

        tf.DrawString(sText, Format_XFont_SubTitlu_Mic, XBrushes.Black, dRect, XStringFormats.TopLeft)

        ' Sigla firmei

        gfx.DrawImage(FromGdiPlusImage(InfoFirma.GetImageFromDatabase("Sigla")), MarginHor + 270, MarginVer + 5, 210, 80)

        ' Fundalul factura

        gfx.DrawImage(FromGdiPlusImage(InfoFirma.GetImageFromDatabase("Fundal")), MarginHor + 158, MarginVer + 470, 435, 130)

        ' Titlu aşezat pe fundal

        If General.bDemoVersion Then
            ' The demo title box starts at y 125, 20 points higher than the normal one at 145.
            ' Both are 210 wide, the width of the logo column between the supplier and buyer
            ' blocks.
            gfx.DrawString("FACTURĂ PROFORMĂ DEMO", Format_XFont_Titlu, XBrushes.Black, New XRect(MarginHor + 270, MarginVer + 90, 210, 55), XStringFormats.Center)
        Else
            ' The normal title box runs from y 145 to 200, above the number box that starts at
            ' MarginVer + 155.
            gfx.DrawString("FACTURĂ PROFORMĂ", Format_XFont_Titlu, XBrushes.Black, New XRect(MarginHor + 270, MarginVer + 110, 210, 55), XStringFormats.Center)
        End If

        ' Nr. - ziua - anul facturi

        gfx.DrawRectangle(Element_XPen, MarginHor + 270, MarginVer + 155, 210, 30)

        ' The text rect starts 3 points inside the frame's corner. Its two lines are drawn by tf,
        ' which breaks at the vbNewLine in sText.
        dRect = New XRect(MarginHor + 273, MarginVer + 158, 210, 45) ' Început dreapta-jos
        ' Format is applied to the cell's Value, so the date appears as dd.MM.yyyy whatever the
        ' grid shows.
        sText = "Nr. facturii: " & DataGridView2.SelectedCells(0).Value.ToString & vbNewLine & "Data (ziua, luna, anul): " & Format(DataGridView2.SelectedCells(1).Value, "dd.MM.yyyy")

        tf.DrawString(sText, Format_XFont_SubTitlu_Mic, XBrushes.Black, dRect, XStringFormats.TopLeft)

        ' Cumpărător

        dRect = New XRect(MarginHor + 480, MarginVer, 250, 200) ' Început dreapta-jos
        sText = ""
        If General.bDemoVersion Then
            ' The buyer text is cells 4 to 10 in order: name (with the demo suffix here), registry
            ' number, fiscal code, seat, county, IBAN and bank.
            sText = "Cumpărător: " & DataGridView2.SelectedCells(4).Value.ToString & " DEMO" & vbNewLine & "Nr. Reg. Com.: " & DataGridView2.SelectedCells(5).Value.ToString & vbNewLine & "C.I.F./C.N.P.: " & DataGridView2.SelectedCells(6).Value.ToString & vbNewLine & "Sediul: " & DataGridView2.SelectedCells(7).Value.ToString & vbNewLine & "Judeţul: " & DataGridView2.SelectedCells(8).Value.ToString & vbNewLine & "IBAN: " & DataGridView2.SelectedCells(9).Value.ToString & vbNewLine & "Banca: " & DataGridView2.SelectedCells(10).Value.ToString
        Else
            sText = "Cumpărător: " & DataGridView2.SelectedCells(4).Value.ToString & vbNewLine & "Nr. Reg. Com.: " & DataGridView2.SelectedCells(5).Value.ToString & vbNewLine & "C.I.F./C.N.P.: " & DataGridView2.SelectedCells(6).Value.ToString & vbNewLine & "Sediul: " & DataGridView2.SelectedCells(7).Value.ToString & vbNewLine & "Judeţul: " & DataGridView2.SelectedCells(8).Value.ToString & vbNewLine & "IBAN: " & DataGridView2.SelectedCells(9).Value.ToString & vbNewLine & "Banca: " & DataGridView2.SelectedCells(10).Value.ToString

        End If

        ' The buyer block is 250×200 at x 515, so it stops 5 points short of the right edge of the
        ' header frame at 785.
        tf.DrawString(sText, Format_XFont_SubTitlu_Mic, XBrushes.Black, dRect, XStringFormats.TopLeft)

        ' Moneda - dacă factura este emisă în lei

        If bTiparesteDoarInLEI = True Then

            ' Lei-only mode labels the currency LEI whatever cell 22 holds; the amounts in that
            ' mode are multiplied by the rate in cell 23. The 240-wide box starting at x 620
            ' centres the text at x 740.
            gfx.DrawString("Monedă: LEI", Format_XFont_SubTitlu_Mic, XBrushes.Black, New XRect(MarginHor + 585, MarginVer + 200, 240, 20), XStringFormats.Center)

        Else

            Dim sText_Moneda As String = ""

            ' Cell 23 is the exchange rate to lei. Comparing its text with 1 makes VB convert the
            ' text to a number, so text equal to 1 counts as lei, and non-numeric text throws
            ' InvalidCastException.
            If Not (DataGridView2.SelectedCells(23).Value.ToString = 1) Then

                ' Dacă moneda nu este lei

                If bTiparesteEchivalentaLEI = True Then

                    ' Dacă este bifat si curs de schimb

                    sText_Moneda = "Monedă: " & DataGridView2.SelectedCells(22).Value.ToString & " (1 " & DataGridView2.SelectedCells(22).Value.ToString & " = " & DataGridView2.SelectedCells(23).Value.ToString & " LEI)"

                    ' The longer text, for example "Monedă: EUR (1 EUR = 4.97 LEI)", uses a box
                    ' that starts 55 points further left, which moves its centre from x 740 to x
                    ' 685.
                    gfx.DrawString(sText_Moneda, Format_XFont_SubTitlu_Mic, XBrushes.Black, New XRect(MarginHor + 530, MarginVer + 200, 240, 20), XStringFormats.Center)

                Else

                    ' Dacă moneda nu este in LEI si nu este bifat si echivalenta in lei

                    sText_Moneda = "Monedă: " & DataGridView2.SelectedCells(22).Value.ToString

                    ' For a foreign currency without lei equivalents, the label shows only the
                    ' currency name from cell 22.
                    gfx.DrawString(sText_Moneda, Format_XFont_SubTitlu_Mic, XBrushes.Black, New XRect(MarginHor + 585, MarginVer + 200, 240, 20), XStringFormats.Center)

                End If

            Else

                ' Dacă moneda este lei

                sText_Moneda = "Monedă: " & DataGridView2.SelectedCells(22).Value.ToString

                ' With rate 1 the label shows cell 22 as stored, and no conversion note is added.
                gfx.DrawString(sText_Moneda, Format_XFont_SubTitlu_Mic, XBrushes.Black, New XRect(MarginHor + 585, MarginVer + 200, 240, 20), XStringFormats.Center)

            End If

        End If

        ' Adaugare mentiuni

        Dim sMentiuni As String
        ' Whether sMentiuni is empty decides both the height of the item area and whether a notes
        ' box is drawn, so it has to be built before the table.
        sMentiuni = ""

        ' Cell 2 is used as a Boolean flag. A DBNull value in it cannot be converted and throws
        ' InvalidCastException.
        If DataGridView2.SelectedCells(2).Value Then

            ' The due date ends with a line break so that any free notes from cell 21 start on the
            ' next line.
            sMentiuni = "Data scadentă: " & Format(DataGridView2.SelectedCells(3).Value, "dd.MM.yyyy") & vbNewLine

        End If

        ' The free notes are appended only when cell 21 has text, so a due date alone still makes
        ' sMentiuni non-empty.
        If Not (DataGridView2.SelectedCells(21).Value.ToString = "") Then

            ' The notes are drawn later through tf, which wraps them across the full 750-point
            ' width.
            sMentiuni = sMentiuni & DataGridView2.SelectedCells(21).Value.ToString

        End If

        ' Valorile fără T.V.A., T.V.A. şi totale (în monedă şi în lei)

        Dim nYTabel, index As Integer

        ' These hold the lei counterparts of the totals. They are filled only when the rate is not
        ' 1, and the lei-only and equivalent footers print them.
        Dim dStoryValoareFaraTVA, dStoryValoareaTVA, dStoryValoareTotala As Double

        ' These totals are in the document's own currency, summed from the value and VAT entries
        ' of q. The footer prints them when the rate is 1 or when no lei output is requested.
        Dim dTotalFaraTVA, dTotalTVA, dValoareTotala As Double

        ' All six accumulators start at 0 and are changed only inside the item loop, so an empty
        ' item list prints 0.00 totals.
        dTotalFaraTVA = 0
        dStoryValoareTotala = 0

        dStoryValoareFaraTVA = 0
        dTotalTVA = 0

        dStoryValoareaTVA = 0

        dValoareTotala = 0


        ' Antet tabel

        If Not (General.IsNeplatitorTVA_Proforma(DataGridView2.SelectedCells(31).Value.ToString)) Then

            ' Adica factura este platitor de TVA

            ' Tabelul

            nYTabel = 849

            ' Both helpers take the key in cell 31. In the VAT case this test chooses between the
            ' 8-column layout, which has a rate column, and the 7-column layout, which prints its
            ' one rate above the table.
            If Not (General.IsCotaUnicaTVA_Proforma(DataGridView2.SelectedCells(31).Value.ToString)) Then

                ' Facturi cu mai multe cote de TVA

                gfx.DrawRectangle(Element_XPen, MarginHor, MarginVer + 220, 40, 40)
                ' Column titles occupy y 255 to 295 (MarginVer + 220, 40 high). Single-line titles
                ' are centred in the full 40, and two-line titles use two 20-high rects.
                gfx.DrawString("Nr. crt.", Format_XFont_SubTitlu_Mic, XBrushes.Black, New XRect(MarginHor, MarginVer + 220, 40, 40), XStringFormats.Center)
                gfx.DrawRectangle(Element_XPen, MarginHor + 40, MarginVer + 220, 142, 40)
                ' The name title is split over two 20-high rects because gfx.DrawString draws only
                ' one line.
                gfx.DrawString("Denumirea produselor", Format_XFont_SubTitlu_Mic, XBrushes.Black, New XRect(MarginHor + 40, MarginVer + 220, 142, 20), XStringFormats.Center)
                gfx.DrawString("sau a serviciilor", Format_XFont_SubTitlu_Mic, XBrushes.Black, New XRect(MarginHor + 40, MarginVer + 240, 142, 20), XStringFormats.Center)

                gfx.DrawRectangle(Element_XPen, MarginHor + 182, MarginVer + 220, 40, 40)
                gfx.DrawString("U.M.", Format_XFont_SubTitlu_Mic, XBrushes.Black, New XRect(MarginHor + 182, MarginVer + 220, 40, 40), XStringFormats.Center)
                gfx.DrawRectangle(Element_XPen, MarginHor + 222, MarginVer + 220, 80, 40)
                gfx.DrawString("Cantitatea", Format_XFont_SubTitlu_Mic, XBrushes.Black, New XRect(MarginHor + 222, MarginVer + 220, 80, 40), XStringFormats.Center)
                gfx.DrawRectangle(Element_XPen, MarginHor + 302, MarginVer + 220, 112, 40)

                ' The unit-price title also takes two rects: the label, then the "(fără T.V.A.)"
                ' note below it.
                gfx.DrawString("Preţ unitar", Format_XFont_SubTitlu_Mic, XBrushes.Black, New XRect(MarginHor + 302, MarginVer + 220, 112, 20), XStringFormats.Center)
                gfx.DrawString("(fără T.V.A.)", Format_XFont_SubTitlu_Mic, XBrushes.Black, New XRect(MarginHor + 302, MarginVer + 240, 112, 20), XStringFormats.Center)

                gfx.DrawRectangle(Element_XPen, MarginHor + 414, MarginVer + 220, 112, 40)
                ' This column prints each item's rate text as stored; the single-rate layout omits
                ' it.
                gfx.DrawString("Cota T.V.A.", Format_XFont_SubTitlu_Mic, XBrushes.Black, New XRect(MarginHor + 414, MarginVer + 220, 112, 40), XStringFormats.Center)

                gfx.DrawRectangle(Element_XPen, MarginHor + 526, MarginVer + 220, 112, 40)
                gfx.DrawString("Valoarea", Format_XFont_SubTitlu_Mic, XBrushes.Black, New XRect(MarginHor + 526, MarginVer + 220, 112, 40), XStringFormats.Center)

                gfx.DrawRectangle(Element_XPen, MarginHor + 638, MarginVer + 220, 112, 40)
                gfx.DrawString("Valoarea T.V.A.", Format_XFont_SubTitlu_Mic, XBrushes.Black, New XRect(MarginHor + 638, MarginVer + 220, 112, 40), XStringFormats.Center)

                ' A 16-high row of column numbers follows at y 295, and the item rows start just
                ' below it at MarginVer + 276.
                gfx.DrawRectangle(Element_XPen, MarginHor, MarginVer + 260, 40, 16)
                gfx.DrawString("0", Format_XFont_SubTitlu_Mic, XBrushes.Black, New XRect(MarginHor, MarginVer + 260, 40, 16), XStringFormats.Center)
                gfx.DrawRectangle(Element_XPen, MarginHor + 40, MarginVer + 260, 142, 16)
                gfx.DrawString("1", Format_XFont_SubTitlu_Mic, XBrushes.Black, New XRect(MarginHor + 40, MarginVer + 260, 142, 16), XStringFormats.Center)
                gfx.DrawRectangle(Element_XPen, MarginHor + 182, MarginVer + 260, 40, 16)
                gfx.DrawString("2", Format_XFont_SubTitlu_Mic, XBrushes.Black, New XRect(MarginHor + 182, MarginVer + 260, 40, 16), XStringFormats.Center)
                gfx.DrawRectangle(Element_XPen, MarginHor + 222, MarginVer + 260, 80, 16)
                gfx.DrawString("3", Format_XFont_SubTitlu_Mic, XBrushes.Black, New XRect(MarginHor + 222, MarginVer + 260, 80, 16), XStringFormats.Center)
                gfx.DrawRectangle(Element_XPen, MarginHor + 302, MarginVer + 260, 112, 16)
                gfx.DrawString("4", Format_XFont_SubTitlu_Mic, XBrushes.Black, New XRect(MarginHor + 302, MarginVer + 260, 112, 16), XStringFormats.Center)
                gfx.DrawRectangle(Element_XPen, MarginHor + 414, MarginVer + 260, 112, 16)
                gfx.DrawString("5", Format_XFont_SubTitlu_Mic, XBrushes.Black, New XRect(MarginHor + 414, MarginVer + 260, 112, 16), XStringFormats.Center)
                gfx.DrawRectangle(Element_XPen, MarginHor + 526, MarginVer + 260, 112, 16)
                ' Column 6 is labelled 3x4, meaning quantity times unit price; it prints each
                ' item's value entry.
                gfx.DrawString("6 (3x4)", Format_XFont_SubTitlu_Mic, XBrushes.Black, New XRect(MarginHor + 526, MarginVer + 260, 112, 16), XStringFormats.Center)
                gfx.DrawRectangle(Element_XPen, MarginHor + 638, MarginVer + 260, 112, 16)
                gfx.DrawString("7", Format_XFont_SubTitlu_Mic, XBrushes.Black, New XRect(MarginHor + 638, MarginVer + 260, 112, 16), XStringFormats.Center)

                ' Determinare nYTabel (pozitia y tabelului cu date)

                Dim nYTabel_Date As Integer

                ' 573 fills the space from MarginVer + 276 down to the footer at MarginVer + 849.
                ' A notes box takes 45 of it (528 left), or 90 with bSpatiuDubluMentiuni (483
                ' left). Each height plus the nStep used for the notes box after the loop adds up
                ' to 573, so the box fits exactly between the last row and the footer.
                If Not (sMentiuni = "") Then

                    ' An empty setting counts as single spacing; only a non-empty value goes
                    ' through CBool.
                    If Not (SettingsXP.GetSetting("bSpatiuDubluMentiuni") = "") Then
                        If CBool(SettingsXP.GetSetting("bSpatiuDubluMentiuni")) Then

                            ' 483 = 573 − 90, to match the double-height notes box drawn after the
                            ' loop.
                            nYTabel_Date = 483

                        Else

                            nYTabel_Date = 528

                        End If
                    Else

                        nYTabel_Date = 528

                    End If

                Else

                    ' With no notes there is no box, so the item area reaches the footer at y 884.
                    nYTabel_Date = 573

                End If

                ' Celula 0

                gfx.DrawRectangle(Element_XPen, MarginHor, MarginVer + 276, 40, nYTabel_Date)

                ' Celula 1

                gfx.DrawRectangle(Element_XPen, MarginHor + 40, MarginVer + 276, 142, nYTabel_Date)

                ' Celula 2

                gfx.DrawRectangle(Element_XPen, MarginHor + 182, MarginVer + 276, 40, nYTabel_Date)

                ' Celula 3

                gfx.DrawRectangle(Element_XPen, MarginHor + 222, MarginVer + 276, 80, nYTabel_Date)

                ' Celula 4

                gfx.DrawRectangle(Element_XPen, MarginHor + 302, MarginVer + 276, 112, nYTabel_Date)

                ' Celula 5

                gfx.DrawRectangle(Element_XPen, MarginHor + 414, MarginVer + 276, 112, nYTabel_Date)

                ' Celula 6

                gfx.DrawRectangle(Element_XPen, MarginHor + 526, MarginVer + 276, 112, nYTabel_Date)

                ' Celula 7

                gfx.DrawRectangle(Element_XPen, MarginHor + 638, MarginVer + 276, 112, nYTabel_Date)

                ' Continuarea datelor

                General.Get_PS_Proforma(frmMain.DataGridView2.SelectedCells(31).Value.ToString)
                ' The item count is derived from q's length, not read from the grid.
                Dim nNumarServiciiSiProduse As Integer
                Dim q As String()

                ' index walks q across all items and is never reset inside the loop. Each pass
                ' must move it on by exactly 7, so item 1 uses entries 0–6 and item 2 uses 7–13.
                index = 0
                ' ToArray with GetType(String) yields a String array, so every field is text.
                ' Numeric fields are read with CDbl, which uses the current culture.
                q = DirectCast(General.arr.ToArray(GetType(String)), String())

                ' Fiecare serviciu sau produs ocupă 7 elemente în q
                nNumarServiciiSiProduse = CInt(q.Length / 7)

                ' Each item's seven fields are, by offset, 0 name, 1 unit, 2 quantity, 3 unit
                ' price, 4 value, 5 rate text and 6 VAT amount, as the index steps below read
                ' them. CInt rounds q.Length / 7, so 14 entries give 2 items, and an empty list
                ' gives 0 and skips the loop.
                For j = 1 To nNumarServiciiSiProduse ' *** Adăugate pentru tipărire PDF

                    ' Row j starts at 276 + (j − nPrimulRand) × row height. With 30-point rows, 19
                    ' rows fit in the 573-point area, 17 with the 45-point notes box and 16 with the
                    ' 90-point one. A row that would cross the bottom of the area starts a new page
                    ' of the same size, with the column boxes drawn again, as its first row; the
                    ' notes, totals and signatures drawn after the loop land on the last page.
                    If (MarginVer + 276) + ((j - nPrimulRand) * nInaltimeLinie) + nInaltimeLinie > (MarginVer + 276) + nYTabel_Date Then
                        ' The new page is added after the existing ones, so items keep their order
                        ' across pages.
                        page = document.AddPage()
                        page.Width = 820
                        page.Height = 1070
                        ' From here on, every row and the footer draw on this page through the new
                        ' gfx.
                        gfx = XGraphics.FromPdfPage(page)
                        ' tf has to be rebuilt on the new gfx; the old formatter would keep
                        ' writing names and two-line amounts onto the previous page.
                        tf = New XTextFormatter(gfx)
                        ' Only the eight column boxes are redrawn. The company block, column
                        ' titles, numbering row and background are on the first page only.
                        gfx.DrawRectangle(Element_XPen, MarginHor, MarginVer + 276, 40, nYTabel_Date)
                        gfx.DrawRectangle(Element_XPen, MarginHor + 40, MarginVer + 276, 142, nYTabel_Date)
                        gfx.DrawRectangle(Element_XPen, MarginHor + 182, MarginVer + 276, 40, nYTabel_Date)
                        gfx.DrawRectangle(Element_XPen, MarginHor + 222, MarginVer + 276, 80, nYTabel_Date)
                        gfx.DrawRectangle(Element_XPen, MarginHor + 302, MarginVer + 276, 112, nYTabel_Date)
                        gfx.DrawRectangle(Element_XPen, MarginHor + 414, MarginVer + 276, 112, nYTabel_Date)
                        gfx.DrawRectangle(Element_XPen, MarginHor + 526, MarginVer + 276, 112, nYTabel_Date)
                        gfx.DrawRectangle(Element_XPen, MarginHor + 638, MarginVer + 276, 112, nYTabel_Date)
                        ' Rows on this page are offset from j itself, so row j lands at the top of
                        ' the area (offset 0). With 45-point rows and no notes, 12 rows fit in
                        ' 573, so item 13 starts page 2 at y 311 and item 25 starts page 3.
                        nPrimulRand = j
                    End If

                    ' The row number is drawn centred in the 40-wide column; its rect is one row
                    ' high.
                    gfx.DrawString(j.ToString, Format_XFont_SubTitlu_Mic, XBrushes.Black, New XRect(MarginHor, (MarginVer + 276) + ((j - nPrimulRand) * nInaltimeLinie), 40, nInaltimeLinie), XStringFormats.Center)

                    dRect = New XRect(MarginHor + 40, (MarginVer + 276) + ((j - nPrimulRand) * nInaltimeLinie), 142, nInaltimeLinie)
                    ' The name is wrapped by tf within the 142-point width. Extra lines share the
                    ' row's height and are not given more room.
                    tf.DrawString(q(index), Format_XFont_SubTitlu_Mic, XBrushes.Black, dRect, XStringFormats.TopLeft)
                    index = index + 1

                    ' Offset 1 is the unit of measure, drawn as given. The quantity at offset 2
                    ' follows, also as text.
                    gfx.DrawString(q(index), Format_XFont_SubTitlu_Mic, XBrushes.Black, New XRect(MarginHor + 182, (MarginVer + 276) + ((j - nPrimulRand) * nInaltimeLinie), 40, nInaltimeLinie), XStringFormats.Center)
                    index = index + 1
                    gfx.DrawString(q(index), Format_XFont_SubTitlu_Mic, XBrushes.Black, New XRect(MarginHor + 222, (MarginVer + 276) + ((j - nPrimulRand) * nInaltimeLinie), 80, nInaltimeLinie), XStringFormats.Center)
                    ' After the three text fields, index points at offset 3, the unit price.
                    index = index + 1

                    ' With rate 1 the stored price is formatted with General.sZecimale and nothing
                    ' is converted. The other branches multiply by the rate text, which VB
                    ' converts to Double.
                    If DataGridView2.SelectedCells(23).Value.ToString = 1 Then

                        ' Valoare fără T.V.A.
                        gfx.DrawString(CDbl(q(index)).ToString(General.sZecimale), Format_XFont_SubTitlu_Mic, XBrushes.Black, New XRect(MarginHor + 302, (MarginVer + 276) + ((j - nPrimulRand) * nInaltimeLinie), 112, nInaltimeLinie), XStringFormats.Center)

                    Else

                        ' Lei-Valuta
                        If bTiparesteDoarInLEI = True Then

                            ' Lei-only mode prints price × rate; for example, 12.50 at rate 4.90
                            ' prints 61.25.
                            gfx.DrawString((CDbl(q(index)) * DataGridView2.SelectedCells(23).Value.ToString).ToString(General.sZecimale), Format_XFont_SubTitlu_Mic, XBrushes.Black, New XRect(MarginHor + 302, (MarginVer + 276) + ((j - nPrimulRand) * nInaltimeLinie), 112, nInaltimeLinie), XStringFormats.Center)

                        Else

                            If bTiparesteEchivalentaLEI = True Then

                                Dim Story As String

                                ' This cell has two lines: the stored price followed by cell 27's
                                ' text, then the lei price in brackets. It is drawn with tf
                                ' because it contains a line break.
                                Story = "" & CDbl(q(index)).ToString(General.sZecimale) & " " & DataGridView2.SelectedCells(27).Value.ToString & vbNewLine & "[" & (CDbl(q(index)) * DataGridView2.SelectedCells(23).Value.ToString).ToString(General.sZecimale) & " LEI]"

                                dRect = New XRect(MarginHor + 302, (MarginVer + 276) + ((j - nPrimulRand) * nInaltimeLinie), 112, nInaltimeLinie)
                                ' dRect is one row high, so the two lines of this cell fill it and
                                ' can overlap the next row if the row height is under two lines.
                                tf.DrawString(Story, Format_XFont_SubTitlu_Mic, XBrushes.Black, dRect, XStringFormats.TopLeft)

                            Else

                                ' A foreign currency without lei output prints the stored price
                                ' unconverted.
                                gfx.DrawString(CDbl(q(index)).ToString(General.sZecimale), Format_XFont_SubTitlu_Mic, XBrushes.Black, New XRect(MarginHor + 302, (MarginVer + 276) + ((j - nPrimulRand) * nInaltimeLinie), 112, nInaltimeLinie), XStringFormats.Center)

                            End If

                        End If

                    End If

                    ' These two steps jump to offset 5, the rate text printed in column 5 (for
                    ' example "19%"), and then step back to offset 4, the line value.
                    index = index + 2
                    gfx.DrawString(q(index), Format_XFont_SubTitlu_Mic, XBrushes.Black, New XRect(MarginHor + 414, (MarginVer + 276) + ((j - nPrimulRand) * nInaltimeLinie), 112, nInaltimeLinie), XStringFormats.Center)
                    index = index - 1

                    ' In lei-only mode the line value is rebuilt as the lei unit price (offset 3 ×
                    ' rate, formatted with sZecimale and read back) times the quantity at offset
                    ' 2; for example, 61.25 × 3 = 183.75. The other modes use offset 4 as stored.
                    If DataGridView2.SelectedCells(23).Value.ToString = 1 Then

                        ' Valoarea
                        gfx.DrawString(CDbl(q(index)).ToString(General.sZecimale), Format_XFont_SubTitlu_Mic, XBrushes.Black, New XRect(MarginHor + 526, (MarginVer + 276) + ((j - nPrimulRand) * nInaltimeLinie), 112, nInaltimeLinie), XStringFormats.Center)

                    Else

                        ' Lei-Valuta
                        If bTiparesteDoarInLEI = True Then

                            ' total - suma de pe linie
                            gfx.DrawString((CDbl((CDbl(q(index - 1)) * DataGridView2.SelectedCells(23).Value.ToString).ToString(General.sZecimale)) * CDbl(q(index - 2))).ToString(General.sZecimale), Format_XFont_SubTitlu_Mic, XBrushes.Black, New XRect(MarginHor + 526, (MarginVer + 276) + ((j - nPrimulRand) * nInaltimeLinie), 112, nInaltimeLinie), XStringFormats.Center)

                        Else

                            ' With lei equivalents, the value cell shows the stored value and, in
                            ' brackets, value × rate, in the same two-line layout as the price
                            ' cell.
                            If bTiparesteEchivalentaLEI = True Then

                                Dim Story As String

                                ' The bracketed figure here is computed from offset 4 directly,
                                ' not from the lei unit price used in lei-only mode.
                                Story = "" & CDbl(q(index)).ToString(General.sZecimale) & " " & DataGridView2.SelectedCells(27).Value.ToString & vbNewLine & "[" & (CDbl(q(index)) * DataGridView2.SelectedCells(23).Value.ToString).ToString(General.sZecimale) & " LEI]"

                                dRect = New XRect(MarginHor + 526, (MarginVer + 276) + ((j - nPrimulRand) * nInaltimeLinie), 112, nInaltimeLinie)
                                tf.DrawString(Story, Format_XFont_SubTitlu_Mic, XBrushes.Black, dRect, XStringFormats.TopLeft)

                            Else

                                gfx.DrawString(CDbl(q(index)).ToString(General.sZecimale), Format_XFont_SubTitlu_Mic, XBrushes.Black, New XRect(MarginHor + 526, (MarginVer + 276) + ((j - nPrimulRand) * nInaltimeLinie), 112, nInaltimeLinie), XStringFormats.Center)

                            End If

                        End If

                    End If

                    ' This runs for every rate other than 1, whatever the print flags say.
                    If Not (DataGridView2.SelectedCells(23).Value.ToString = 1) Then

                        ' value × rate is formatted with sZecimale, and adding that text to a
                        ' Double makes VB convert it back. Each line therefore adds its rounded
                        ' lei amount.
                        dStoryValoareFaraTVA = dStoryValoareFaraTVA + (CDbl(q(index)) * DataGridView2.SelectedCells(23).Value.ToString).ToString(General.sZecimale)

                    End If

                    ' The currency sum takes offset 4 unconverted; when the rate is 1 this is
                    ' already the lei total.
                    dTotalFaraTVA = dTotalFaraTVA + CDbl(q(index))

                    ' index now points at offset 6, the VAT amount; index − 1 is the rate text and
                    ' index − 2 the line value.
                    index = index + 2

                    ' sCota keeps the rate text for the lei-only Select Case; the equivalent
                    ' branch reads the same field into its own variable.
                    Dim sCota As String

                    ' Lei VAT is recomputed only for rates other than 1. With rate 1 the stored
                    ' VAT amount is printed in the Else branch.
                    If Not (DataGridView2.SelectedCells(23).Value.ToString = 1) Then

                        ' Valoare TVA

                        If bTiparesteDoarInLEI = True Then

                            ' The lei VAT is not read from offset 6 but recomputed as line value ×
                            ' rate × the percentage matched by the rate text. For example, value
                            ' 100 at rate 4.90 with "19%" gives 93.10.
                            sCota = q(index - 1)

                            ' Only the five listed strings match, and only exactly; any other
                            ' text, such as "0%" or "19 %", goes to Case Else.
                            Select Case sCota

                                Case "5%"

                                    ' The drawn figure is formatted with sZecimale, while the
                                    ' amount added below keeps full precision until the footer's
                                    ' #,##0.00.
                                    gfx.DrawString(((CDbl(q(index - 2)) * DataGridView2.SelectedCells(23).Value.ToString * 0.05)).ToString(General.sZecimale), Format_XFont_SubTitlu_Mic, XBrushes.Black, New XRect(MarginHor + 638, (MarginVer + 276) + ((j - nPrimulRand) * nInaltimeLinie), 112, nInaltimeLinie), XStringFormats.Center)
                                    ' Every Case adds the same product it draws, so the lei VAT
                                    ' total matches the column before rounding.
                                    dStoryValoareaTVA = dStoryValoareaTVA + (CDbl(q(index - 2)) * DataGridView2.SelectedCells(23).Value.ToString * 0.05)

                                Case "9%"

                                    gfx.DrawString(((CDbl(q(index - 2)) * DataGridView2.SelectedCells(23).Value.ToString * 0.09)).ToString(General.sZecimale), Format_XFont_SubTitlu_Mic, XBrushes.Black, New XRect(MarginHor + 638, (MarginVer + 276) + ((j - nPrimulRand) * nInaltimeLinie), 112, nInaltimeLinie), XStringFormats.Center)
                                    dStoryValoareaTVA = dStoryValoareaTVA + (CDbl(q(index - 2)) * DataGridView2.SelectedCells(23).Value.ToString * 0.09)

                                Case "19%"

                                    gfx.DrawString(((CDbl(q(index - 2)) * DataGridView2.SelectedCells(23).Value.ToString * 0.19)).ToString(General.sZecimale), Format_XFont_SubTitlu_Mic, XBrushes.Black, New XRect(MarginHor + 638, (MarginVer + 276) + ((j - nPrimulRand) * nInaltimeLinie), 112, nInaltimeLinie), XStringFormats.Center)
                                    dStoryValoareaTVA = dStoryValoareaTVA + (CDbl(q(index - 2)) * DataGridView2.SelectedCells(23).Value.ToString * 0.19)

                                Case "20%"

                                    gfx.DrawString(((CDbl(q(index - 2)) * DataGridView2.SelectedCells(23).Value.ToString * 0.2)).ToString(General.sZecimale), Format_XFont_SubTitlu_Mic, XBrushes.Black, New XRect(MarginHor + 638, (MarginVer + 276) + ((j - nPrimulRand) * nInaltimeLinie), 112, nInaltimeLinie), XStringFormats.Center)
                                    dStoryValoareaTVA = dStoryValoareaTVA + (CDbl(q(index - 2)) * DataGridView2.SelectedCells(23).Value.ToString * 0.2)

                                Case "24%"

                                    gfx.DrawString(((CDbl(q(index - 2)) * DataGridView2.SelectedCells(23).Value.ToString * 0.24)).ToString(General.sZecimale), Format_XFont_SubTitlu_Mic, XBrushes.Black, New XRect(MarginHor + 638, (MarginVer + 276) + ((j - nPrimulRand) * nInaltimeLinie), 112, nInaltimeLinie), XStringFormats.Center)
                                    dStoryValoareaTVA = dStoryValoareaTVA + (CDbl(q(index - 2)) * DataGridView2.SelectedCells(23).Value.ToString * 0.24)

                                ' Case Else cannot tell the percentage from the text, so it uses
                                ' the stored VAT amount at offset 6 instead.
                                Case Else

                                    ' stored VAT × rate; for example, a VAT amount of 0 gives 0 in
                                    ' both the cell and the sum.
                                    gfx.DrawString(((CDbl(q(index)) * DataGridView2.SelectedCells(23).Value.ToString)).ToString(General.sZecimale), Format_XFont_SubTitlu_Mic, XBrushes.Black, New XRect(MarginHor + 638, (MarginVer + 276) + ((j - nPrimulRand) * nInaltimeLinie), 112, nInaltimeLinie), XStringFormats.Center)
                                    dStoryValoareaTVA = dStoryValoareaTVA + (CDbl(q(index)) * DataGridView2.SelectedCells(23).Value.ToString)

                            End Select

                        Else

                            ' Aici este incluzînd sub-comentariul cu Valuta -->

                            If bTiparesteEchivalentaLEI = True Then

                                ' Each case builds a two-line cell: the stored VAT at offset 6
                                ' followed by cell 27's text, then the lei VAT recomputed from
                                ' value × rate × percentage.
                                Dim Story, sCota_TEXT As String

                                Story = ""

                                ' The rate text is again offset 5 (index − 1), matched against the
                                ' same five strings as in lei-only mode.
                                sCota_TEXT = q(index - 1)

                                Select Case sCota_TEXT

                                    Case "5%"

                                        ' For "5%", value 100 at rate 4.90 gives 24.50 in
                                        ' brackets; the top line shows whatever offset 6 holds.
                                        Story = "" & CDbl(q(index)).ToString(General.sZecimale) & " " & DataGridView2.SelectedCells(27).Value.ToString & vbNewLine & "[" & (CDbl(q(index - 2)) * DataGridView2.SelectedCells(23).Value.ToString * 0.05).ToString(General.sZecimale) & " LEI]"

                                        dRect = New XRect(MarginHor + 638, (MarginVer + 276) + ((j - nPrimulRand) * nInaltimeLinie), 112, nInaltimeLinie)
                                        tf.DrawString(Story, Format_XFont_SubTitlu_Mic, XBrushes.Black, dRect, XStringFormats.TopLeft)
                                        ' The lei VAT sum gets the recomputed product, not the
                                        ' stored amount shown on the top line.
                                        dStoryValoareaTVA = dStoryValoareaTVA + (CDbl(q(index - 2)) * DataGridView2.SelectedCells(23).Value.ToString * 0.05)

                                    Case "9%"

                                        Story = "" & CDbl(q(index)).ToString(General.sZecimale) & " " & DataGridView2.SelectedCells(27).Value.ToString & vbNewLine & "[" & (CDbl(q(index - 2)) * DataGridView2.SelectedCells(23).Value.ToString * 0.09).ToString(General.sZecimale) & " LEI]"

                                        dRect = New XRect(MarginHor + 638, (MarginVer + 276) + ((j - nPrimulRand) * nInaltimeLinie), 112, nInaltimeLinie)
                                        tf.DrawString(Story, Format_XFont_SubTitlu_Mic, XBrushes.Black, dRect, XStringFormats.TopLeft)
                                        dStoryValoareaTVA = dStoryValoareaTVA + (CDbl(q(index - 2)) * DataGridView2.SelectedCells(23).Value.ToString * 0.09)

                                    Case "19%"

                                        Story = "" & CDbl(q(index)).ToString(General.sZecimale) & " " & DataGridView2.SelectedCells(27).Value.ToString & vbNewLine & "[" & (CDbl(q(index - 2)) * DataGridView2.SelectedCells(23).Value.ToString * 0.19).ToString(General.sZecimale) & " LEI]"

                                        dRect = New XRect(MarginHor + 638, (MarginVer + 276) + ((j - nPrimulRand) * nInaltimeLinie), 112, nInaltimeLinie)
                                        tf.DrawString(Story, Format_XFont_SubTitlu_Mic, XBrushes.Black, dRect, XStringFormats.TopLeft)
                                        dStoryValoareaTVA = dStoryValoareaTVA + (CDbl(q(index - 2)) * DataGridView2.SelectedCells(23).Value.ToString * 0.19)

                                    Case "20%"

                                        Story = "" & CDbl(q(index)).ToString(General.sZecimale) & " " & DataGridView2.SelectedCells(27).Value.ToString & vbNewLine & "[" & (CDbl(q(index - 2)) * DataGridView2.SelectedCells(23).Value.ToString * 0.2).ToString(General.sZecimale) & " LEI]"

                                        dRect = New XRect(MarginHor + 638, (MarginVer + 276) + ((j - nPrimulRand) * nInaltimeLinie), 112, nInaltimeLinie)
                                        tf.DrawString(Story, Format_XFont_SubTitlu_Mic, XBrushes.Black, dRect, XStringFormats.TopLeft)
                                        dStoryValoareaTVA = dStoryValoareaTVA + (CDbl(q(index - 2)) * DataGridView2.SelectedCells(23).Value.ToString * 0.2)

                                    Case "24%"

                                        Story = "" & CDbl(q(index)).ToString(General.sZecimale) & " " & DataGridView2.SelectedCells(27).Value.ToString & vbNewLine & "[" & (CDbl(q(index - 2)) * DataGridView2.SelectedCells(23).Value.ToString * 0.24).ToString(General.sZecimale) & " LEI]"

                                        dRect = New XRect(MarginHor + 638, (MarginVer + 276) + ((j - nPrimulRand) * nInaltimeLinie), 112, nInaltimeLinie)
                                        tf.DrawString(Story, Format_XFont_SubTitlu_Mic, XBrushes.Black, dRect, XStringFormats.TopLeft)
                                        dStoryValoareaTVA = dStoryValoareaTVA + (CDbl(q(index - 2)) * DataGridView2.SelectedCells(23).Value.ToString * 0.24)

                                    Case Else

                                        ' For unmatched rate text both lines come from offset 6:
                                        ' the stored VAT, then stored VAT × rate.
                                        Story = "" & CDbl(q(index)).ToString(General.sZecimale) & " " & DataGridView2.SelectedCells(27).Value.ToString & vbNewLine & "[" & (CDbl(q(index)) * DataGridView2.SelectedCells(23).Value.ToString).ToString(General.sZecimale) & " LEI]"

                                        dRect = New XRect(MarginHor + 638, (MarginVer + 276) + ((j - nPrimulRand) * nInaltimeLinie), 112, nInaltimeLinie)
                                        tf.DrawString(Story, Format_XFont_SubTitlu_Mic, XBrushes.Black, dRect, XStringFormats.TopLeft)
                                        ' The sum uses the same fallback product as the bracketed
                                        ' line.
                                        dStoryValoareaTVA = dStoryValoareaTVA + (CDbl(q(index)) * DataGridView2.SelectedCells(23).Value.ToString)

                                End Select

                            Else

                                ' fara sub-comentariul cu valuta

                                gfx.DrawString(CDbl(q(index)).ToString(General.sZecimale), Format_XFont_SubTitlu_Mic, XBrushes.Black, New XRect(MarginHor + 638, (MarginVer + 276) + ((j - nPrimulRand) * nInaltimeLinie), 112, nInaltimeLinie), XStringFormats.Center)

                            End If

                        End If

                    Else

                        ' With rate 1 the VAT amount is printed as stored, and neither lei sum
                        ' changes.
                        gfx.DrawString(CDbl(q(index)).ToString(General.sZecimale), Format_XFont_SubTitlu_Mic, XBrushes.Black, New XRect(MarginHor + 638, (MarginVer + 276) + ((j - nPrimulRand) * nInaltimeLinie), 112, nInaltimeLinie), XStringFormats.Center)

                    End If

                    ' The currency VAT sum takes offset 6 in every mode, including the lei-only
                    ' one that printed a recomputed figure.
                    dTotalTVA = dTotalTVA + CDbl(q(index))

                    ' index moves to offset 7, the next item's name; this pass moved it +1 +1 +1
                    ' +2 −1 +2 +1, seven in all.
                    index = index + 1

                    ' Se linatiesc liniile din tabel

                    If Not (SettingsXP.GetSetting("bLinieDespartitoare") = "") Then
                        ' The setting is read and converted again for every row; an empty value
                        ' means no separator lines.
                        If CBool(SettingsXP.GetSetting("bLinieDespartitoare")) Then

                            ' The line runs across the full 750 width at the row's top edge. Row
                            ' 1's line therefore lies on the bottom of the numbering row, and the
                            ' last row gets no line beneath it.
                            gfx.DrawLine(Element_XPen, MarginHor, (MarginVer + 276) + ((j - nPrimulRand) * nInaltimeLinie), MarginHor + 750, (MarginVer + 276) + ((j - nPrimulRand) * nInaltimeLinie))

                        End If
                    End If
                Next

                ' The totals are summed only after the loop, so they include rows from every page.
                dValoareTotala = dTotalFaraTVA + dTotalTVA
                ' The lei grand total adds the per-line rounded lei values to the unrounded lei
                ' VAT.
                dStoryValoareTotala = dStoryValoareFaraTVA + dStoryValoareaTVA

                ' The notes box is drawn on the page gfx now points to, just above the footer. Its
                ' top, MarginVer + 849 − nStep, is 884 − 45 = 839, exactly where the item area
                ' ends.
                If Not (sMentiuni = "") Then

                    Dim nStep As Integer
                    ' nStep must equal 573 minus the item-area height chosen above: 45 for 528, 90
                    ' for 483.
                    nStep = 45 ' Step pentru Casuta mentiuni jos (default: 45)

                    If Not (SettingsXP.GetSetting("bSpatiuDubluMentiuni") = "") Then
                        If CBool(SettingsXP.GetSetting("bSpatiuDubluMentiuni")) Then

                            ' The double-height box is used only when the same setting also shrank
                            ' the item area to 483.
                            nStep = 90

                        End If
                    End If

                    ' The box spans the table's full 750 width, so it closes the bottom of every
                    ' column box.
                    gfx.DrawRectangle(Element_XPen, MarginHor, MarginVer + nYTabel - nStep, 750, nStep)

                    ' Adaugare mentiuni

                    dRect = New XRect(MarginHor, MarginVer + nYTabel - nStep, 750, nStep)
                    ' tf wraps the notes within 750 points; the due-date line comes first when it
                    ' is present.
                    tf.DrawString(sMentiuni, Format_XFont_SubTitlu_Mic, XBrushes.Black, dRect, XStringFormats.TopLeft)

                End If

                ' Semnatura si stampila (sf. tabelului)

                gfx.DrawImage(FromGdiPlusImage(InfoFirma.GetImageFromDatabase("SemnaturaStampila")), MarginHor, MarginVer + nYTabel, 140, 136)
                ' The signature image is drawn first, so this frame and the caption lie over it in
                ' the 140×136 box at the left of the footer.
                gfx.DrawRectangle(Element_XPen, MarginHor, MarginVer + nYTabel, 140, 136)
                dRect = New XRect(MarginHor, MarginVer + nYTabel, 140, 136)
                ' The caption sits at the top-left of the box, over the image.
                tf.DrawString("Semnătura şi ştampila furnizorului", Format_XFont_SubTitlu_Mic, XBrushes.Black, dRect, XStringFormats.TopLeft)

                ' Întocmit

                dRect = New XRect(MarginHor, MarginVer + nYTabel + 83, 140, 53)

                Dim sIntocmit As String
                ' The prepared-by block is cells 24 to 28 in order, joined into three lines.
                sIntocmit = "Întocmit de:" & vbNewLine & frmMain.DataGridView2.SelectedCells(24).Value.ToString & vbNewLine & frmMain.DataGridView2.SelectedCells(25).Value.ToString & " seria " & frmMain.DataGridView2.SelectedCells(26).Value.ToString & " nr. " & frmMain.DataGridView2.SelectedCells(27).Value.ToString & " CNP: " & frmMain.DataGridView2.SelectedCells(28).Value.ToString
                ' It goes in the lower 53 points of the signature box (starting at +83), in the
                ' 11-point font, below the caption.
                tf.DrawString(sIntocmit, Format_XFont_Obisnuit, XBrushes.Black, dRect, XStringFormats.TopLeft)

                ' Expedierea

                gfx.DrawRectangle(Element_XPen, MarginHor + 140, MarginVer + nYTabel, 274, 136)
                ' The expedition frame is drawn even when its text is not printed.
                dRect = New XRect(MarginHor + 140, MarginVer + nYTabel, 274, 136)

                ' The text appears only when bTiparesteInfoExpeditieValue is True; otherwise the
                ' 274×136 frame stays empty.
                If bTiparesteInfoExpeditieValue = True Then

                    Dim sExpeditie As String
                    ' Cells 11 to 16 are printed as text; cell 17 is formatted as date and time.
                    sExpeditie = "Date privind expediţia" & vbNewLine & "Numele delegatului " & DataGridView2.SelectedCells(11).Value.ToString & vbNewLine & "B.I./C.I. seria " & DataGridView2.SelectedCells(12).Value.ToString & " nr. " & DataGridView2.SelectedCells(13).Value.ToString & vbNewLine & "eliberat(ă) de " & DataGridView2.SelectedCells(14).Value.ToString & vbNewLine & "Mijlocul de transport " & DataGridView2.SelectedCells(15).Value.ToString & " nr. " & DataGridView2.SelectedCells(16).Value.ToString & vbNewLine & "Expedierea s-a făcut în prezenţa noastră la" & vbNewLine & "data de " & Format(DataGridView2.SelectedCells(17).Value, "dd.MM.yyyy HH:mm")
                    tf.DrawString(sExpeditie, Format_XFont_SubTitlu_Mic, XBrushes.Black, dRect, XStringFormats.TopLeft)

                End If

                ' Pretul de baza

                ' Pret

                gfx.DrawRectangle(Element_XPen, MarginHor + 414, MarginVer + nYTabel, 112, 68)
                ' The footer splits at x 414: signatures and expedition to the left, totals to the
                ' right. This column holds only the caption "Total" and the receipt-signature box
                ' below it.
                dRect = New XRect(MarginHor + 414, MarginVer + nYTabel, 112, 68)
                ' "Total" labels the row of the two totals to its right, which sit in columns 6
                ' and 7.
                tf.DrawString("Total", Format_XFont_SubTitlu_Mic, XBrushes.Black, dRect, XStringFormats.TopLeft)

                ' sf.Pret

                ' Semnatura

                gfx.DrawRectangle(Element_XPen, MarginHor + 414, MarginVer + nYTabel + 68, 112, 68)
                ' The receipt-signature box sits under the "Total" caption; it is 68 high, half
                ' the footer.
                dRect = New XRect(MarginHor + 414, MarginVer + nYTabel + 68, 112, 68)
                tf.DrawString("Semnătura de primire", Format_XFont_SubTitlu_Mic, XBrushes.Black, dRect, XStringFormats.TopLeft)

                ' sf. semnatura

                ' Valoarea şi valoarea T.V.A.

                gfx.DrawRectangle(Element_XPen, MarginHor + 526, MarginVer + nYTabel, 112, 68)
                ' The column 6 total is dTotalFaraTVA when the rate is 1 or no lei output is
                ' wanted, and dStoryValoareFaraTVA in lei-only mode. All footer amounts use
                ' #,##0.00, unlike the rows' sZecimale.
                If DataGridView2.SelectedCells(23).Value.ToString = 1 Then

                    gfx.DrawString(dTotalFaraTVA.ToString("#,##0.00"), Format_XFont_SubTitlu_Mic, XBrushes.Black, New XRect(MarginHor + 526, MarginVer + nYTabel, 112, 68), XStringFormats.Center)

                Else

                    ' Lei-Valuta
                    If bTiparesteDoarInLEI = True Then

                        ' In lei-only mode the footer prints the sum of per-line rounded lei
                        ' values, not the currency total.
                        gfx.DrawString(dStoryValoareFaraTVA.ToString("#,##0.00"), Format_XFont_SubTitlu_Mic, XBrushes.Black, New XRect(MarginHor + 526, MarginVer + nYTabel, 112, 68), XStringFormats.Center)

                    Else

                        If bTiparesteEchivalentaLEI = True Then

                            Dim Story As String

                            ' The two leading line breaks push the currency and lei lines down
                            ' towards the middle of the 68-high box, because tf can only start
                            ' text at the top-left.
                            Story = "" & vbNewLine & vbNewLine & dTotalFaraTVA.ToString("#,##0.00") & " " & DataGridView2.SelectedCells(27).Value.ToString & vbNewLine & "[" & dStoryValoareFaraTVA.ToString("#,##0.00") & " LEI]"

                            dRect = New XRect(MarginHor + 526, MarginVer + nYTabel, 112, 68)
                            tf.DrawString(Story, Format_XFont_SubTitlu_Mic, XBrushes.Black, dRect, XStringFormats.TopLeft)

                        Else

                            ' A foreign currency without lei output shows the currency total,
                            ' centred like the rate-1 case.
                            gfx.DrawString(dTotalFaraTVA.ToString("#,##0.00"), Format_XFont_SubTitlu_Mic, XBrushes.Black, New XRect(MarginHor + 526, MarginVer + nYTabel, 112, 68), XStringFormats.Center)

                        End If

                    End If

                End If

                ' The VAT total box sits under column 7, directly to the right of the value total.
                gfx.DrawRectangle(Element_XPen, MarginHor + 638, MarginVer + nYTabel, 112, 68)

                If DataGridView2.SelectedCells(23).Value.ToString = 1 Then

                    gfx.DrawString(dTotalTVA.ToString("#,##0.00"), Format_XFont_SubTitlu_Mic, XBrushes.Black, New XRect(MarginHor + 638, MarginVer + nYTabel, 112, 68), XStringFormats.Center)

                Else
                    ' Lei-Valuta

                    If bTiparesteDoarInLEI = True Then

                        ' In lei-only mode the footer prints the accumulated lei VAT, which was
                        ' built from the recomputed percentages.
                        gfx.DrawString(dStoryValoareaTVA.ToString("#,##0.00"), Format_XFont_SubTitlu_Mic, XBrushes.Black, New XRect(MarginHor + 638, MarginVer + nYTabel, 112, 68), XStringFormats.Center)

                    Else

                        If bTiparesteEchivalentaLEI = True Then

                            Dim Story As String

                            ' Same two-line layout as the value total: the currency VAT followed
                            ' by cell 27's text, then the lei VAT in brackets.
                            Story = "" & vbNewLine & vbNewLine & dTotalTVA.ToString("#,##0.00") & " " & DataGridView2.SelectedCells(27).Value.ToString & vbNewLine & "[" & dStoryValoareaTVA.ToString("#,##0.00") & " LEI]"

                            dRect = New XRect(MarginHor + 638, MarginVer + nYTabel, 112, 68)
                            tf.DrawString(Story, Format_XFont_SubTitlu_Mic, XBrushes.Black, dRect, XStringFormats.TopLeft)

                        Else

                            gfx.DrawString(dTotalTVA.ToString("#,##0.00"), Format_XFont_SubTitlu_Mic, XBrushes.Black, New XRect(MarginHor + 638, MarginVer + nYTabel, 112, 68), XStringFormats.Center)

                        End If

                    End If

                End If

                ' Valoarea totala de plata

                gfx.DrawRectangle(Element_XPen, MarginHor + 526, MarginVer + nYTabel + 68, 224, 68)
                ' The caption takes the top 20 points of the 224-wide box, and the amount goes in
                ' the 48 points below it in the 14-point bold font.
                gfx.DrawString("Total de plată (col. 6 + col. 7)", Format_XFont_SubTitlu_Mic, XBrushes.Black, New XRect(MarginHor + 526, MarginVer + nYTabel + 68, 224, 20), XStringFormats.Center)

                ' dRect is prepared here, but only the equivalent branch below draws through it.
                dRect = New XRect(MarginHor + 526, MarginVer + nYTabel + 88, 224, 48)

                If DataGridView2.SelectedCells(23).Value.ToString = 1 Then

                    ' With rate 1, dValoareTotala (value total + VAT total) is the amount payable.
                    gfx.DrawString(dValoareTotala.ToString("#,##0.00"), Format_XFont_SubTitlu_Mare, XBrushes.Black, New XRect(MarginHor + 526, MarginVer + nYTabel + 88, 224, 48), XStringFormats.Center)

                Else

                    ' Lei-Valuta

                    If bTiparesteDoarInLEI = True Then

                        ' The lei-only grand total is dStoryValoareTotala, the lei value sum plus
                        ' the lei VAT sum.
                        gfx.DrawString(dStoryValoareTotala.ToString("#,##0.00"), Format_XFont_SubTitlu_Mare, XBrushes.Black, New XRect(MarginHor + 526, MarginVer + nYTabel + 88, 224, 48), XStringFormats.Center)

                    Else

                        If bTiparesteEchivalentaLEI = True Then

                            Dim Story As String

                            ' No leading line breaks here, because the rect already starts below
                            ' the caption.
                            Story = "" & dValoareTotala.ToString("#,##0.00") & " " & DataGridView2.SelectedCells(27).Value.ToString & vbNewLine & "[" & dStoryValoareTotala.ToString("#,##0.00") & " LEI]"

                            dRect = New XRect(MarginHor + 526, MarginVer + nYTabel + 88, 224, 48)
                            ' The grand total pair uses the larger 14-point font; its two lines
                            ' share the 48-point-high rect.
                            tf.DrawString(Story, Format_XFont_SubTitlu_Mare, XBrushes.Black, dRect, XStringFormats.TopLeft)

                        Else

                            ' Without lei output, the currency grand total is centred in the rect
                            ' below the caption.
                            gfx.DrawString(dValoareTotala.ToString("#,##0.00"), Format_XFont_SubTitlu_Mare, XBrushes.Black, New XRect(MarginHor + 526, MarginVer + nYTabel + 88, 224, 48), XStringFormats.Center)

                        End If

                    End If

                End If

                ' sf. valoare totala

                ' sf. Pretul de baza

                ' sf. toata

            Else

                ' Facturi cu o singură cotă TVA

                ' Precizare cotă TVA

                gfx.DrawString("Cotă TVA: " & General.GetCotaTVAUnica_Proforma(frmMain.DataGridView2.SelectedCells(31).Value.ToString), Format_XFont_SubTitlu_Mic, XBrushes.Black, New XRect(MarginHor + 270, MarginVer + 200, 210, 20), XStringFormats.Center)

                ' Anteturi

                gfx.DrawRectangle(Element_XPen, MarginHor, MarginVer + 220, 40, 40)
                ' The title positions match the multi-rate table, but the name column widens to
                ' 254 and U.M. and quantity shift 112 points right. The one VAT rate is printed
                ' above the table instead, at y 235 between the number box and the column titles,
                ' from GetCotaTVAUnica_Proforma.
                gfx.DrawString("Nr. crt.", Format_XFont_SubTitlu_Mic, XBrushes.Black, New XRect(MarginHor, MarginVer + 220, 40, 40), XStringFormats.Center)
                gfx.DrawRectangle(Element_XPen, MarginHor + 40, MarginVer + 220, 254, 40)
                ' The wider name column gives names more room per line, so fewer wrap in a row.
                gfx.DrawString("Denumirea produselor", Format_XFont_SubTitlu_Mic, XBrushes.Black, New XRect(MarginHor + 40, MarginVer + 220, 254, 20), XStringFormats.Center)
                gfx.DrawString("sau a serviciilor", Format_XFont_SubTitlu_Mic, XBrushes.Black, New XRect(MarginHor + 40, MarginVer + 240, 254, 20), XStringFormats.Center)

                gfx.DrawRectangle(Element_XPen, MarginHor + 294, MarginVer + 220, 40, 40)
                gfx.DrawString("U.M.", Format_XFont_SubTitlu_Mic, XBrushes.Black, New XRect(MarginHor + 294, MarginVer + 220, 40, 40), XStringFormats.Center)
                gfx.DrawRectangle(Element_XPen, MarginHor + 334, MarginVer + 220, 80, 40)
                gfx.DrawString("Cantitatea", Format_XFont_SubTitlu_Mic, XBrushes.Black, New XRect(MarginHor + 334, MarginVer + 220, 80, 40), XStringFormats.Center)
                gfx.DrawRectangle(Element_XPen, MarginHor + 414, MarginVer + 220, 112, 40)

                gfx.DrawString("Preţ unitar", Format_XFont_SubTitlu_Mic, XBrushes.Black, New XRect(MarginHor + 414, MarginVer + 220, 112, 20), XStringFormats.Center)
                gfx.DrawString("(fără T.V.A.)", Format_XFont_SubTitlu_Mic, XBrushes.Black, New XRect(MarginHor + 414, MarginVer + 240, 112, 20), XStringFormats.Center)

                ' Value and VAT keep the same x positions (526 and 638) as in the multi-rate
                ' layout, so the footer totals line up the same way.
                gfx.DrawRectangle(Element_XPen, MarginHor + 526, MarginVer + 220, 112, 40)
                gfx.DrawString("Valoarea", Format_XFont_SubTitlu_Mic, XBrushes.Black, New XRect(MarginHor + 526, MarginVer + 220, 112, 40), XStringFormats.Center)
                gfx.DrawRectangle(Element_XPen, MarginHor + 638, MarginVer + 220, 112, 40)
                gfx.DrawString("Valoarea T.V.A.", Format_XFont_SubTitlu_Mic, XBrushes.Black, New XRect(MarginHor + 638, MarginVer + 220, 112, 40), XStringFormats.Center)

                gfx.DrawRectangle(Element_XPen, MarginHor, MarginVer + 260, 40, 16)
                gfx.DrawString("0", Format_XFont_SubTitlu_Mic, XBrushes.Black, New XRect(MarginHor, MarginVer + 260, 40, 16), XStringFormats.Center)
                gfx.DrawRectangle(Element_XPen, MarginHor + 40, MarginVer + 260, 254, 16)
                gfx.DrawString("1", Format_XFont_SubTitlu_Mic, XBrushes.Black, New XRect(MarginHor + 40, MarginVer + 260, 254, 16), XStringFormats.Center)
                gfx.DrawRectangle(Element_XPen, MarginHor + 294, MarginVer + 260, 40, 16)
                gfx.DrawString("2", Format_XFont_SubTitlu_Mic, XBrushes.Black, New XRect(MarginHor + 294, MarginVer + 260, 40, 16), XStringFormats.Center)
                gfx.DrawRectangle(Element_XPen, MarginHor + 334, MarginVer + 260, 80, 16)
                gfx.DrawString("3", Format_XFont_SubTitlu_Mic, XBrushes.Black, New XRect(MarginHor + 334, MarginVer + 260, 80, 16), XStringFormats.Center)
                gfx.DrawRectangle(Element_XPen, MarginHor + 414, MarginVer + 260, 112, 16)
                gfx.DrawString("4", Format_XFont_SubTitlu_Mic, XBrushes.Black, New XRect(MarginHor + 414, MarginVer + 260, 112, 16), XStringFormats.Center)
                gfx.DrawRectangle(Element_XPen, MarginHor + 526, MarginVer + 260, 112, 16)
                ' Column numbers run to 6 here; the value column is 5 (3x4) because there is no
                ' rate column.
                gfx.DrawString("5 (3x4)", Format_XFont_SubTitlu_Mic, XBrushes.Black, New XRect(MarginHor + 526, MarginVer + 260, 112, 16), XStringFormats.Center)
                gfx.DrawRectangle(Element_XPen, MarginHor + 638, MarginVer + 260, 112, 16)
                gfx.DrawString("6", Format_XFont_SubTitlu_Mic, XBrushes.Black, New XRect(MarginHor + 638, MarginVer + 260, 112, 16), XStringFormats.Center)

                ' Determinare nYTabel

                Dim nYTabel_Date As Integer

                ' The area heights are the same 573/528/483 as in the multi-rate table, paired
                ' with the same notes-box steps.
                If Not (sMentiuni = "") Then

                    If Not (SettingsXP.GetSetting("bSpatiuDubluMentiuni") = "") Then
                        If CBool(SettingsXP.GetSetting("bSpatiuDubluMentiuni")) Then

                            nYTabel_Date = 483

                        Else

                            nYTabel_Date = 528

                        End If
                    Else

                        nYTabel_Date = 528

                    End If

                Else

                    nYTabel_Date = 573

                End If

                ' Celula 0

                gfx.DrawRectangle(Element_XPen, MarginHor, MarginVer + 276, 40, nYTabel_Date)

                ' Celula 1

                gfx.DrawRectangle(Element_XPen, MarginHor + 40, MarginVer + 276, 254, nYTabel_Date)

                ' Celula 2

                gfx.DrawRectangle(Element_XPen, MarginHor + 294, MarginVer + 276, 40, nYTabel_Date)

                ' Celula 3

                gfx.DrawRectangle(Element_XPen, MarginHor + 334, MarginVer + 276, 80, nYTabel_Date)

                ' Celula 4

                gfx.DrawRectangle(Element_XPen, MarginHor + 414, MarginVer + 276, 112, nYTabel_Date)

                ' Celula 5

                gfx.DrawRectangle(Element_XPen, MarginHor + 526, MarginVer + 276, 112, nYTabel_Date)

                ' Celula 6

                gfx.DrawRectangle(Element_XPen, MarginHor + 638, MarginVer + 276, 112, nYTabel_Date)

                ' Continuarea datelor

                General.Get_PS_Proforma(frmMain.DataGridView2.SelectedCells(31).Value.ToString)
                Dim nNumarServiciiSiProduse As Integer
                Dim q As String()

                index = 0
                ' q is read the same way, seven entries per item. The rate text at offset 5 is not
                ' drawn but still picks the percentage for the lei VAT.
                q = DirectCast(General.arr.ToArray(GetType(String)), String())

                ' Fiecare serviciu sau produs ocupă 7 elemente în q
                nNumarServiciiSiProduse = CInt(q.Length / 7)

                ' Same loop as the multi-rate table, with the columns moved to the seven-column
                ' positions.
                For j = 1 To nNumarServiciiSiProduse ' *** Adăugate pentru tipărire PDF

                    ' Same page break as in the multi-rate table.
                    If (MarginVer + 276) + ((j - nPrimulRand) * nInaltimeLinie) + nInaltimeLinie > (MarginVer + 276) + nYTabel_Date Then
                        ' The continuation-page logic is the same; only the redrawn column boxes
                        ' differ.
                        page = document.AddPage()
                        page.Width = 820
                        page.Height = 1070
                        gfx = XGraphics.FromPdfPage(page)
                        ' tf is rebuilt together with gfx so that wrapped names and two-line
                        ' amounts go to the new page.
                        tf = New XTextFormatter(gfx)
                        gfx.DrawRectangle(Element_XPen, MarginHor, MarginVer + 276, 40, nYTabel_Date)
                        gfx.DrawRectangle(Element_XPen, MarginHor + 40, MarginVer + 276, 254, nYTabel_Date)
                        gfx.DrawRectangle(Element_XPen, MarginHor + 294, MarginVer + 276, 40, nYTabel_Date)
                        gfx.DrawRectangle(Element_XPen, MarginHor + 334, MarginVer + 276, 80, nYTabel_Date)
                        gfx.DrawRectangle(Element_XPen, MarginHor + 414, MarginVer + 276, 112, nYTabel_Date)
                        gfx.DrawRectangle(Element_XPen, MarginHor + 526, MarginVer + 276, 112, nYTabel_Date)
                        gfx.DrawRectangle(Element_XPen, MarginHor + 638, MarginVer + 276, 112, nYTabel_Date)
                        ' The next rows are offset from this item, so it prints at the top of the
                        ' new page's area.
                        nPrimulRand = j
                    End If

                    ' Numbering uses j, continuing from the previous page.
                    gfx.DrawString(j.ToString, Format_XFont_SubTitlu_Mic, XBrushes.Black, New XRect(MarginHor, (MarginVer + 276) + ((j - nPrimulRand) * nInaltimeLinie), 40, nInaltimeLinie), XStringFormats.Center)

                    ' The name rect is 254 wide, matching this layout's name column.
                    dRect = New XRect(MarginHor + 40, (MarginVer + 276) + ((j - nPrimulRand) * nInaltimeLinie), 254, nInaltimeLinie)
                    tf.DrawString(q(index), Format_XFont_SubTitlu_Mic, XBrushes.Black, dRect, XStringFormats.TopLeft)
                    index = index + 1

                    gfx.DrawString(q(index), Format_XFont_SubTitlu_Mic, XBrushes.Black, New XRect(MarginHor + 294, (MarginVer + 276) + ((j - nPrimulRand) * nInaltimeLinie), 40, nInaltimeLinie), XStringFormats.Center)
                    index = index + 1
                    gfx.DrawString(q(index), Format_XFont_SubTitlu_Mic, XBrushes.Black, New XRect(MarginHor + 334, (MarginVer + 276) + ((j - nPrimulRand) * nInaltimeLinie), 80, nInaltimeLinie), XStringFormats.Center)
                    index = index + 1

                    ' The unit price goes in column 4 at x 414, the position of the rate column in
                    ' the multi-rate table.
                    If DataGridView2.SelectedCells(23).Value.ToString = 1 Then

                        ' Valoare fără T.V.A.
                        gfx.DrawString(CDbl(q(index)).ToString(General.sZecimale), Format_XFont_SubTitlu_Mic, XBrushes.Black, New XRect(MarginHor + 414, (MarginVer + 276) + ((j - nPrimulRand) * nInaltimeLinie), 112, nInaltimeLinie), XStringFormats.Center)

                    Else

                        ' Lei-Valuta
                        If bTiparesteDoarInLEI = True Then

                            ' Lei-only mode again prints price × rate, formatted with sZecimale.
                            gfx.DrawString((CDbl(q(index)) * DataGridView2.SelectedCells(23).Value.ToString).ToString(General.sZecimale), Format_XFont_SubTitlu_Mic, XBrushes.Black, New XRect(MarginHor + 414, (MarginVer + 276) + ((j - nPrimulRand) * nInaltimeLinie), 112, nInaltimeLinie), XStringFormats.Center)

                        Else

                            If bTiparesteEchivalentaLEI = True Then

                                Dim Story As String

                                ' The two-line price cell has the same content as in the
                                ' multi-rate table, placed at x 414.
                                Story = "" & CDbl(q(index)).ToString(General.sZecimale) & " " & DataGridView2.SelectedCells(27).Value.ToString & vbNewLine & "[" & (CDbl(q(index)) * DataGridView2.SelectedCells(23).Value.ToString).ToString(General.sZecimale) & " LEI]"

                                dRect = New XRect(MarginHor + 414, (MarginVer + 276) + ((j - nPrimulRand) * nInaltimeLinie), 112, nInaltimeLinie)
                                tf.DrawString(Story, Format_XFont_SubTitlu_Mic, XBrushes.Black, dRect, XStringFormats.TopLeft)

                            Else

                                gfx.DrawString(CDbl(q(index)).ToString(General.sZecimale), Format_XFont_SubTitlu_Mic, XBrushes.Black, New XRect(MarginHor + 414, (MarginVer + 276) + ((j - nPrimulRand) * nInaltimeLinie), 112, nInaltimeLinie), XStringFormats.Center)

                            End If

                        End If

                    End If

                    ' These two steps net +1: from the price at offset 3 straight to the value at
                    ' offset 4, because there is no rate column to print.
                    index = index + 2
                    index = index - 1

                    ' The value goes in column 5 at x 526. In lei-only mode it is the rounded lei
                    ' price times the quantity, as in the multi-rate table.
                    If DataGridView2.SelectedCells(23).Value.ToString = 1 Then

                        ' Valoarea
                        gfx.DrawString(CDbl(q(index)).ToString(General.sZecimale), Format_XFont_SubTitlu_Mic, XBrushes.Black, New XRect(MarginHor + 526, (MarginVer + 276) + ((j - nPrimulRand) * nInaltimeLinie), 112, nInaltimeLinie), XStringFormats.Center)

                    Else

                        ' Lei-Valuta
                        If bTiparesteDoarInLEI = True Then

                            ' total - suma de pe linie
                            gfx.DrawString((CDbl((CDbl(q(index - 1)) * DataGridView2.SelectedCells(23).Value.ToString).ToString(General.sZecimale)) * CDbl(q(index - 2))).ToString(General.sZecimale), Format_XFont_SubTitlu_Mic, XBrushes.Black, New XRect(MarginHor + 526, (MarginVer + 276) + ((j - nPrimulRand) * nInaltimeLinie), 112, nInaltimeLinie), XStringFormats.Center)

                        Else

                            ' With lei equivalents, the value cell shows the stored value and
                            ' value × rate in brackets.
                            If bTiparesteEchivalentaLEI = True Then

                                Dim Story As String

                                Story = "" & CDbl(q(index)).ToString(General.sZecimale) & " " & DataGridView2.SelectedCells(27).Value.ToString & vbNewLine & "[" & (CDbl(q(index)) * DataGridView2.SelectedCells(23).Value.ToString).ToString(General.sZecimale) & " LEI]"

                                dRect = New XRect(MarginHor + 526, (MarginVer + 276) + ((j - nPrimulRand) * nInaltimeLinie), 112, nInaltimeLinie)
                                tf.DrawString(Story, Format_XFont_SubTitlu_Mic, XBrushes.Black, dRect, XStringFormats.TopLeft)

                            Else

                                gfx.DrawString(CDbl(q(index)).ToString(General.sZecimale), Format_XFont_SubTitlu_Mic, XBrushes.Black, New XRect(MarginHor + 526, (MarginVer + 276) + ((j - nPrimulRand) * nInaltimeLinie), 112, nInaltimeLinie), XStringFormats.Center)

                            End If

                        End If

                    End If

                    ' The lei value sum adds value × rate, rounded by its sZecimale text, for
                    ' every rate other than 1.
                    If Not (DataGridView2.SelectedCells(23).Value.ToString = 1) Then

                        dStoryValoareFaraTVA = dStoryValoareFaraTVA + (CDbl(q(index)) * DataGridView2.SelectedCells(23).Value.ToString).ToString(General.sZecimale)

                    End If

                    ' The currency value sum adds offset 4 as stored.
                    dTotalFaraTVA = dTotalFaraTVA + CDbl(q(index))

                    ' index moves to offset 6, the VAT amount; the rate text at offset 5 is still
                    ' read below through index − 1.
                    index = index + 2

                    Dim sCota As String

                    If Not (DataGridView2.SelectedCells(23).Value.ToString = 1) Then

                        ' Valoare TVA

                        If bTiparesteDoarInLEI = True Then

                            ' Even with a single rate, each item's own rate text decides the lei
                            ' percentage.
                            sCota = q(index - 1)

                            Select Case sCota

                                Case "5%"

                                    ' value × rate × 0.05, drawn formatted and added to the lei
                                    ' VAT sum at full precision.
                                    gfx.DrawString(((CDbl(q(index - 2)) * DataGridView2.SelectedCells(23).Value.ToString * 0.05)).ToString(General.sZecimale), Format_XFont_SubTitlu_Mic, XBrushes.Black, New XRect(MarginHor + 638, (MarginVer + 276) + ((j - nPrimulRand) * nInaltimeLinie), 112, nInaltimeLinie), XStringFormats.Center)
                                    dStoryValoareaTVA = dStoryValoareaTVA + (CDbl(q(index - 2)) * DataGridView2.SelectedCells(23).Value.ToString * 0.05)

                                Case "9%"

                                    gfx.DrawString(((CDbl(q(index - 2)) * DataGridView2.SelectedCells(23).Value.ToString * 0.09)).ToString(General.sZecimale), Format_XFont_SubTitlu_Mic, XBrushes.Black, New XRect(MarginHor + 638, (MarginVer + 276) + ((j - nPrimulRand) * nInaltimeLinie), 112, nInaltimeLinie), XStringFormats.Center)
                                    dStoryValoareaTVA = dStoryValoareaTVA + (CDbl(q(index - 2)) * DataGridView2.SelectedCells(23).Value.ToString * 0.09)

                                Case "19%"

                                    gfx.DrawString(((CDbl(q(index - 2)) * DataGridView2.SelectedCells(23).Value.ToString * 0.19)).ToString(General.sZecimale), Format_XFont_SubTitlu_Mic, XBrushes.Black, New XRect(MarginHor + 638, (MarginVer + 276) + ((j - nPrimulRand) * nInaltimeLinie), 112, nInaltimeLinie), XStringFormats.Center)
                                    dStoryValoareaTVA = dStoryValoareaTVA + (CDbl(q(index - 2)) * DataGridView2.SelectedCells(23).Value.ToString * 0.19)

                                Case "20%"

                                    gfx.DrawString(((CDbl(q(index - 2)) * DataGridView2.SelectedCells(23).Value.ToString * 0.2)).ToString(General.sZecimale), Format_XFont_SubTitlu_Mic, XBrushes.Black, New XRect(MarginHor + 638, (MarginVer + 276) + ((j - nPrimulRand) * nInaltimeLinie), 112, nInaltimeLinie), XStringFormats.Center)
                                    dStoryValoareaTVA = dStoryValoareaTVA + (CDbl(q(index - 2)) * DataGridView2.SelectedCells(23).Value.ToString * 0.2)

                                Case "24%"

                                    gfx.DrawString(((CDbl(q(index - 2)) * DataGridView2.SelectedCells(23).Value.ToString * 0.24)).ToString(General.sZecimale), Format_XFont_SubTitlu_Mic, XBrushes.Black, New XRect(MarginHor + 638, (MarginVer + 276) + ((j - nPrimulRand) * nInaltimeLinie), 112, nInaltimeLinie), XStringFormats.Center)
                                    dStoryValoareaTVA = dStoryValoareaTVA + (CDbl(q(index - 2)) * DataGridView2.SelectedCells(23).Value.ToString * 0.24)

                                ' Unmatched rate text converts the stored VAT amount at offset 6
                                ' by the rate.
                                Case Else

                                    gfx.DrawString(((CDbl(q(index)) * DataGridView2.SelectedCells(23).Value.ToString)).ToString(General.sZecimale), Format_XFont_SubTitlu_Mic, XBrushes.Black, New XRect(MarginHor + 638, (MarginVer + 276) + ((j - nPrimulRand) * nInaltimeLinie), 112, nInaltimeLinie), XStringFormats.Center)
                                    dStoryValoareaTVA = dStoryValoareaTVA + (CDbl(q(index)) * DataGridView2.SelectedCells(23).Value.ToString)

                            End Select

                        Else

                            ' Aici este incluzînd sub-comentariul cu Valuta -->

                            If bTiparesteEchivalentaLEI = True Then

                                ' The two-line VAT cell shows the stored VAT and the recomputed
                                ' lei VAT, with the same five percentages and fallback as the
                                ' multi-rate table.
                                Dim Story, sCota_TEXT As String

                                Story = ""

                                sCota_TEXT = q(index - 1)

                                Select Case sCota_TEXT

                                    Case "5%"

                                        Story = "" & CDbl(q(index)).ToString(General.sZecimale) & " " & DataGridView2.SelectedCells(27).Value.ToString & vbNewLine & "[" & (CDbl(q(index - 2)) * DataGridView2.SelectedCells(23).Value.ToString * 0.05).ToString(General.sZecimale) & " LEI]"

                                        dRect = New XRect(MarginHor + 638, (MarginVer + 276) + ((j - nPrimulRand) * nInaltimeLinie), 112, nInaltimeLinie)
                                        tf.DrawString(Story, Format_XFont_SubTitlu_Mic, XBrushes.Black, dRect, XStringFormats.TopLeft)
                                        dStoryValoareaTVA = dStoryValoareaTVA + (CDbl(q(index - 2)) * DataGridView2.SelectedCells(23).Value.ToString * 0.05)

                                    Case "9%"

                                        Story = "" & CDbl(q(index)).ToString(General.sZecimale) & " " & DataGridView2.SelectedCells(27).Value.ToString & vbNewLine & "[" & (CDbl(q(index - 2)) * DataGridView2.SelectedCells(23).Value.ToString * 0.09).ToString(General.sZecimale) & " LEI]"

                                        dRect = New XRect(MarginHor + 638, (MarginVer + 276) + ((j - nPrimulRand) * nInaltimeLinie), 112, nInaltimeLinie)
                                        tf.DrawString(Story, Format_XFont_SubTitlu_Mic, XBrushes.Black, dRect, XStringFormats.TopLeft)
                                        dStoryValoareaTVA = dStoryValoareaTVA + (CDbl(q(index - 2)) * DataGridView2.SelectedCells(23).Value.ToString * 0.09)

                                    Case "19%"

                                        Story = "" & CDbl(q(index)).ToString(General.sZecimale) & " " & DataGridView2.SelectedCells(27).Value.ToString & vbNewLine & "[" & (CDbl(q(index - 2)) * DataGridView2.SelectedCells(23).Value.ToString * 0.19).ToString(General.sZecimale) & " LEI]"

                                        dRect = New XRect(MarginHor + 638, (MarginVer + 276) + ((j - nPrimulRand) * nInaltimeLinie), 112, nInaltimeLinie)
                                        tf.DrawString(Story, Format_XFont_SubTitlu_Mic, XBrushes.Black, dRect, XStringFormats.TopLeft)
                                        dStoryValoareaTVA = dStoryValoareaTVA + (CDbl(q(index - 2)) * DataGridView2.SelectedCells(23).Value.ToString * 0.19)

                                    Case "20%"

                                        Story = "" & CDbl(q(index)).ToString(General.sZecimale) & " " & DataGridView2.SelectedCells(27).Value.ToString & vbNewLine & "[" & (CDbl(q(index - 2)) * DataGridView2.SelectedCells(23).Value.ToString * 0.2).ToString(General.sZecimale) & " LEI]"

                                        dRect = New XRect(MarginHor + 638, (MarginVer + 276) + ((j - nPrimulRand) * nInaltimeLinie), 112, nInaltimeLinie)
                                        tf.DrawString(Story, Format_XFont_SubTitlu_Mic, XBrushes.Black, dRect, XStringFormats.TopLeft)
                                        dStoryValoareaTVA = dStoryValoareaTVA + (CDbl(q(index - 2)) * DataGridView2.SelectedCells(23).Value.ToString * 0.2)

                                    Case "24%"

                                        Story = "" & CDbl(q(index)).ToString(General.sZecimale) & " " & DataGridView2.SelectedCells(27).Value.ToString & vbNewLine & "[" & (CDbl(q(index - 2)) * DataGridView2.SelectedCells(23).Value.ToString * 0.24).ToString(General.sZecimale) & " LEI]"

                                        dRect = New XRect(MarginHor + 638, (MarginVer + 276) + ((j - nPrimulRand) * nInaltimeLinie), 112, nInaltimeLinie)
                                        tf.DrawString(Story, Format_XFont_SubTitlu_Mic, XBrushes.Black, dRect, XStringFormats.TopLeft)
                                        dStoryValoareaTVA = dStoryValoareaTVA + (CDbl(q(index - 2)) * DataGridView2.SelectedCells(23).Value.ToString * 0.24)

                                    Case Else

                                        ' For unmatched rate text both lines come from the stored
                                        ' VAT at offset 6.
                                        Story = "" & CDbl(q(index)).ToString(General.sZecimale) & " " & DataGridView2.SelectedCells(27).Value.ToString & vbNewLine & "[" & (CDbl(q(index)) * DataGridView2.SelectedCells(23).Value.ToString).ToString(General.sZecimale) & " LEI]"

                                        dRect = New XRect(MarginHor + 638, (MarginVer + 276) + ((j - nPrimulRand) * nInaltimeLinie), 112, nInaltimeLinie)
                                        tf.DrawString(Story, Format_XFont_SubTitlu_Mic, XBrushes.Black, dRect, XStringFormats.TopLeft)
                                        dStoryValoareaTVA = dStoryValoareaTVA + (CDbl(q(index)) * DataGridView2.SelectedCells(23).Value.ToString)

                                End Select

                            Else

                                ' fara sub-comentariul cu valuta

                                gfx.DrawString(CDbl(q(index)).ToString(General.sZecimale), Format_XFont_SubTitlu_Mic, XBrushes.Black, New XRect(MarginHor + 638, (MarginVer + 276) + ((j - nPrimulRand) * nInaltimeLinie), 112, nInaltimeLinie), XStringFormats.Center)

                            End If

                        End If

                    Else

                        ' With rate 1 the stored VAT amount is printed as is.
                        gfx.DrawString(CDbl(q(index)).ToString(General.sZecimale), Format_XFont_SubTitlu_Mic, XBrushes.Black, New XRect(MarginHor + 638, (MarginVer + 276) + ((j - nPrimulRand) * nInaltimeLinie), 112, nInaltimeLinie), XStringFormats.Center)
                    End If

                    ' The currency VAT sum takes offset 6 in every mode.
                    dTotalTVA = dTotalTVA + CDbl(q(index))

                    ' index moves to the next item's name, seven entries after this item's start.
                    index = index + 1

                    ' Se linatiesc liniile din tabel

                    If Not (SettingsXP.GetSetting("bLinieDespartitoare") = "") Then
                        ' When the setting is on, a separator is drawn at each row's top edge
                        ' across the full table width.
                        If CBool(SettingsXP.GetSetting("bLinieDespartitoare")) Then

                            gfx.DrawLine(Element_XPen, MarginHor, (MarginVer + 276) + ((j - nPrimulRand) * nInaltimeLinie), MarginHor + 750, (MarginVer + 276) + ((j - nPrimulRand) * nInaltimeLinie))

                        End If
                    End If

                Next

                ' The grand totals are formed after the loop from the sums of all pages.
                dValoareTotala = dTotalFaraTVA + dTotalTVA
                dStoryValoareTotala = dStoryValoareFaraTVA + dStoryValoareaTVA

                ' The notes box sits between the end of the item area and the footer on the last
                ' page.
                If Not (sMentiuni = "") Then

                    Dim nStep As Integer
                    nStep = 45

                    If Not (SettingsXP.GetSetting("bSpatiuDubluMentiuni") = "") Then
                        If CBool(SettingsXP.GetSetting("bSpatiuDubluMentiuni")) Then

                            ' nStep 90 pairs with the 483-high item area chosen above, so the two
                            ' add up to 573.
                            nStep = 90

                        End If
                    End If

                    ' Top edge at MarginVer + 849 − nStep, for example 884 − 90 = 794 with double
                    ' spacing.
                    gfx.DrawRectangle(Element_XPen, MarginHor, MarginVer + nYTabel - nStep, 750, nStep)

                    ' Adaugare mentiuni

                    dRect = New XRect(MarginHor, MarginVer + nYTabel - nStep, 750, nStep)
                    ' The notes are wrapped by tf across the full table width.
                    tf.DrawString(sMentiuni, Format_XFont_SubTitlu_Mic, XBrushes.Black, dRect, XStringFormats.TopLeft)

                End If

                ' Semnatura si stampila (sf. tabelului)

                gfx.DrawImage(FromGdiPlusImage(InfoFirma.GetImageFromDatabase("SemnaturaStampila")), MarginHor, MarginVer + nYTabel, 140, 136)
                ' The frame and caption are drawn after the signature image, so they appear over
                ' it.
                gfx.DrawRectangle(Element_XPen, MarginHor, MarginVer + nYTabel, 140, 136)
                dRect = New XRect(MarginHor, MarginVer + nYTabel, 140, 136)
                tf.DrawString("Semnătura şi ştampila furnizorului", Format_XFont_SubTitlu_Mic, XBrushes.Black, dRect, XStringFormats.TopLeft)

                ' Întocmit

                dRect = New XRect(MarginHor, MarginVer + nYTabel + 83, 140, 53)

                Dim sIntocmit As String
                ' Cells 24 to 28 form the prepared-by text, drawn in the lower part of the
                ' signature box.
                sIntocmit = "Întocmit de:" & vbNewLine & frmMain.DataGridView2.SelectedCells(24).Value.ToString & vbNewLine & frmMain.DataGridView2.SelectedCells(25).Value.ToString & " seria " & frmMain.DataGridView2.SelectedCells(26).Value.ToString & " nr. " & frmMain.DataGridView2.SelectedCells(27).Value.ToString & " CNP: " & frmMain.DataGridView2.SelectedCells(28).Value.ToString
                tf.DrawString(sIntocmit, Format_XFont_Obisnuit, XBrushes.Black, dRect, XStringFormats.TopLeft)

                ' Expedierea

                gfx.DrawRectangle(Element_XPen, MarginHor + 140, MarginVer + nYTabel, 274, 136)
                dRect = New XRect(MarginHor + 140, MarginVer + nYTabel, 274, 136)

                ' The expedition details print only when the flag is True; the frame above is
                ' drawn either way.
                If bTiparesteInfoExpeditieValue = True Then

                    Dim sExpeditie As String
                    sExpeditie = "Date privind expediţia" & vbNewLine & "Numele delegatului " & DataGridView2.SelectedCells(11).Value.ToString & vbNewLine & "B.I./C.I. seria " & DataGridView2.SelectedCells(12).Value.ToString & " nr. " & DataGridView2.SelectedCells(13).Value.ToString & vbNewLine & "eliberat(ă) de " & DataGridView2.SelectedCells(14).Value.ToString & vbNewLine & "Mijlocul de transport " & DataGridView2.SelectedCells(15).Value.ToString & " nr. " & DataGridView2.SelectedCells(16).Value.ToString & vbNewLine & "Expedierea s-a făcut în prezenţa noastră la" & vbNewLine & "data de " & Format(DataGridView2.SelectedCells(17).Value, "dd.MM.yyyy HH:mm")
                    tf.DrawString(sExpeditie, Format_XFont_SubTitlu_Mic, XBrushes.Black, dRect, XStringFormats.TopLeft)

                End If

                ' Pretul de baza

                ' Pret

                gfx.DrawRectangle(Element_XPen, MarginHor + 414, MarginVer + nYTabel, 112, 68)
                dRect = New XRect(MarginHor + 414, MarginVer + nYTabel, 112, 68)
                ' As in the multi-rate footer, this column holds captions only, with no amounts.
                tf.DrawString("Total", Format_XFont_SubTitlu_Mic, XBrushes.Black, dRect, XStringFormats.TopLeft)

                ' sf.Pret

                ' Semnatura

                gfx.DrawRectangle(Element_XPen, MarginHor + 414, MarginVer + nYTabel + 68, 112, 68)
                dRect = New XRect(MarginHor + 414, MarginVer + nYTabel + 68, 112, 68)
                ' The receipt signature takes the lower half of the column at x 414.
                tf.DrawString("Semnătura de primire", Format_XFont_SubTitlu_Mic, XBrushes.Black, dRect, XStringFormats.TopLeft)

                ' sf. semnatura

                ' Valoarea şi valoarea T.V.A.

                gfx.DrawRectangle(Element_XPen, MarginHor + 526, MarginVer + nYTabel, 112, 68)

                ' This branch uses the same choice of totals as the multi-rate footer: currency
                ' totals for rate 1 or plain currency output, lei sums in lei-only mode.
                If DataGridView2.SelectedCells(23).Value.ToString = 1 Then

                    gfx.DrawString(dTotalFaraTVA.ToString("#,##0.00"), Format_XFont_SubTitlu_Mic, XBrushes.Black, New XRect(MarginHor + 526, MarginVer + nYTabel, 112, 68), XStringFormats.Center)

                Else

                    ' Lei-Valuta
                    If bTiparesteDoarInLEI = True Then

                        gfx.DrawString(dStoryValoareFaraTVA.ToString("#,##0.00"), Format_XFont_SubTitlu_Mic, XBrushes.Black, New XRect(MarginHor + 526, MarginVer + nYTabel, 112, 68), XStringFormats.Center)

                    Else

                        If bTiparesteEchivalentaLEI = True Then

                            Dim Story As String

                            ' The two leading line breaks move the pair down inside the 68-high
                            ' box, because tf starts at the top.
                            Story = "" & vbNewLine & vbNewLine & dTotalFaraTVA.ToString("#,##0.00") & " " & DataGridView2.SelectedCells(27).Value.ToString & vbNewLine & "[" & dStoryValoareFaraTVA.ToString("#,##0.00") & " LEI]"

                            dRect = New XRect(MarginHor + 526, MarginVer + nYTabel, 112, 68)
                            tf.DrawString(Story, Format_XFont_SubTitlu_Mic, XBrushes.Black, dRect, XStringFormats.TopLeft)

                        Else

                            gfx.DrawString(dTotalFaraTVA.ToString("#,##0.00"), Format_XFont_SubTitlu_Mic, XBrushes.Black, New XRect(MarginHor + 526, MarginVer + nYTabel, 112, 68), XStringFormats.Center)

                        End If

                    End If

                End If

                gfx.DrawRectangle(Element_XPen, MarginHor + 638, MarginVer + nYTabel, 112, 68)

                ' The VAT total under column 6 uses the same three-way choice.
                If DataGridView2.SelectedCells(23).Value.ToString = 1 Then

                    gfx.DrawString(dTotalTVA.ToString("#,##0.00"), Format_XFont_SubTitlu_Mic, XBrushes.Black, New XRect(MarginHor + 638, MarginVer + nYTabel, 112, 68), XStringFormats.Center)

                Else
                    ' Lei-Valuta

                    If bTiparesteDoarInLEI = True Then

                        gfx.DrawString(dStoryValoareaTVA.ToString("#,##0.00"), Format_XFont_SubTitlu_Mic, XBrushes.Black, New XRect(MarginHor + 638, MarginVer + nYTabel, 112, 68), XStringFormats.Center)

                    Else

                        If bTiparesteEchivalentaLEI = True Then

                            Dim Story As String

                            ' The currency VAT is followed by cell 27's text, then the lei VAT in
                            ' brackets.
                            Story = "" & vbNewLine & vbNewLine & dTotalTVA.ToString("#,##0.00") & " " & DataGridView2.SelectedCells(27).Value.ToString & vbNewLine & "[" & dStoryValoareaTVA.ToString("#,##0.00") & " LEI]"

                            dRect = New XRect(MarginHor + 638, MarginVer + nYTabel, 112, 68)
                            tf.DrawString(Story, Format_XFont_SubTitlu_Mic, XBrushes.Black, dRect, XStringFormats.TopLeft)

                        Else

                            gfx.DrawString(dTotalTVA.ToString("#,##0.00"), Format_XFont_SubTitlu_Mic, XBrushes.Black, New XRect(MarginHor + 638, MarginVer + nYTabel, 112, 68), XStringFormats.Center)

                        End If

                    End If

                End If

                ' Valoarea totala de plata

                gfx.DrawRectangle(Element_XPen, MarginHor + 526, MarginVer + nYTabel + 68, 224, 68)
                ' The caption's column numbers match this layout: 5 for value plus 6 for VAT, one
                ' lower than in the multi-rate table.
                gfx.DrawString("Total de plată (col. 5 + col. 6)", Format_XFont_SubTitlu_Mic, XBrushes.Black, New XRect(MarginHor + 526, MarginVer + nYTabel + 68, 224, 20), XStringFormats.Center)

                dRect = New XRect(MarginHor + 526, MarginVer + nYTabel + 88, 224, 48)

                ' The grand total uses the 14-point bold font in the 48-high rect below the
                ' caption.
                If DataGridView2.SelectedCells(23).Value.ToString = 1 Then

                    '--> Moneda lei

                    gfx.DrawString(dValoareTotala.ToString("#,##0.00"), Format_XFont_SubTitlu_Mare, XBrushes.Black, New XRect(MarginHor + 526, MarginVer + nYTabel + 88, 224, 48), XStringFormats.Center)

                Else

                    ' Lei-Valuta

                    If bTiparesteDoarInLEI = True Then

                        '--> Moneda lei

                        gfx.DrawString(dStoryValoareTotala.ToString("#,##0.00"), Format_XFont_SubTitlu_Mare, XBrushes.Black, New XRect(MarginHor + 526, MarginVer + nYTabel + 88, 224, 48), XStringFormats.Center)

                    Else

                        If bTiparesteEchivalentaLEI = True Then

                            Dim Story As String

                            ' No leading line breaks, because this rect starts below the caption.
                            Story = "" & dValoareTotala.ToString("#,##0.00") & " " & DataGridView2.SelectedCells(27).Value.ToString & vbNewLine & "[" & dStoryValoareTotala.ToString("#,##0.00") & " LEI]"

                            dRect = New XRect(MarginHor + 526, MarginVer + nYTabel + 88, 224, 48)
                            tf.DrawString(Story, Format_XFont_SubTitlu_Mare, XBrushes.Black, dRect, XStringFormats.TopLeft)

                        Else

                            gfx.DrawString(dValoareTotala.ToString("#,##0.00"), Format_XFont_SubTitlu_Mare, XBrushes.Black, New XRect(MarginHor + 526, MarginVer + nYTabel + 88, 224, 48), XStringFormats.Center)

                        End If

                    End If

                End If

                ' sf. valoare totala

                ' sf. Pretul de baza

                ' sf. toata

            End If

        Else

            ' Facturi al căror client nu este plătitor de TVA

            ' Tabelul

            nYTabel = 849

            ' Antet tabel

            gfx.DrawRectangle(Element_XPen, MarginHor, MarginVer + 220, 40, 40)

            ' This layout has six columns and prints no VAT. The name column is 362 and quantity
            ' 84 wide, so price sits at 526 and value at 638, the positions that hold value and
            ' VAT in the other layouts.
            gfx.DrawString("Nr. crt.", Format_XFont_SubTitlu_Mic, XBrushes.Black, New XRect(MarginHor, MarginVer + 220, 40, 40), XStringFormats.Center)
            ' The name column takes the 220 points freed by dropping the rate and VAT columns (142
            ' + 220 = 362).
            gfx.DrawRectangle(Element_XPen, MarginHor + 40, MarginVer + 220, 362, 40)

            gfx.DrawString("Denumirea produselor", Format_XFont_SubTitlu_Mic, XBrushes.Black, New XRect(MarginHor + 40, MarginVer + 220, 362, 20), XStringFormats.Center)
            gfx.DrawString("sau a serviciilor", Format_XFont_SubTitlu_Mic, XBrushes.Black, New XRect(MarginHor + 40, MarginVer + 240, 362, 20), XStringFormats.Center)

            gfx.DrawRectangle(Element_XPen, MarginHor + 402, MarginVer + 220, 40, 40)

            gfx.DrawString("U.M.", Format_XFont_SubTitlu_Mic, XBrushes.Black, New XRect(MarginHor + 402, MarginVer + 220, 40, 40), XStringFormats.Center)
            gfx.DrawRectangle(Element_XPen, MarginHor + 442, MarginVer + 220, 84, 40)

            gfx.DrawString("Cantitatea", Format_XFont_SubTitlu_Mic, XBrushes.Black, New XRect(MarginHor + 442, MarginVer + 220, 84, 40), XStringFormats.Center)
            ' The price title is drawn on one line, without the "(fără T.V.A.)" note.
            gfx.DrawRectangle(Element_XPen, MarginHor + 526, MarginVer + 220, 112, 40)

            ' One centred line across the full 40-point header height.
            gfx.DrawString("Preţ unitar", Format_XFont_SubTitlu_Mic, XBrushes.Black, New XRect(MarginHor + 526, MarginVer + 220, 112, 40), XStringFormats.Center)
            gfx.DrawRectangle(Element_XPen, MarginHor + 638, MarginVer + 220, 112, 40)

            gfx.DrawString("Valoarea", Format_XFont_SubTitlu_Mic, XBrushes.Black, New XRect(MarginHor + 638, MarginVer + 220, 112, 40), XStringFormats.Center)

            ' Antet Tabel date

            gfx.DrawRectangle(Element_XPen, MarginHor, MarginVer + 260, 40, 16)

            gfx.DrawString("0", Format_XFont_SubTitlu_Mic, XBrushes.Black, New XRect(MarginHor, MarginVer + 260, 40, 16), XStringFormats.Center)
            gfx.DrawRectangle(Element_XPen, MarginHor + 40, MarginVer + 260, 362, 16)

            gfx.DrawString("1", Format_XFont_SubTitlu_Mic, XBrushes.Black, New XRect(MarginHor + 40, MarginVer + 260, 362, 16), XStringFormats.Center)
            gfx.DrawRectangle(Element_XPen, MarginHor + 402, MarginVer + 260, 40, 16)

            gfx.DrawString("2", Format_XFont_SubTitlu_Mic, XBrushes.Black, New XRect(MarginHor + 402, MarginVer + 260, 40, 16), XStringFormats.Center)
            gfx.DrawRectangle(Element_XPen, MarginHor + 442, MarginVer + 260, 84, 16)

            gfx.DrawString("3", Format_XFont_SubTitlu_Mic, XBrushes.Black, New XRect(MarginHor + 442, MarginVer + 260, 84, 16), XStringFormats.Center)
            gfx.DrawRectangle(Element_XPen, MarginHor + 526, MarginVer + 260, 112, 16)

            gfx.DrawString("4", Format_XFont_SubTitlu_Mic, XBrushes.Black, New XRect(MarginHor + 526, MarginVer + 260, 112, 16), XStringFormats.Center)

            gfx.DrawRectangle(Element_XPen, MarginHor + 638, MarginVer + 260, 112, 16)

            ' Column 5 (3x4) is the last one; there is no VAT column.
            gfx.DrawString("5 (3x4)", Format_XFont_SubTitlu_Mic, XBrushes.Black, New XRect(MarginHor + 638, MarginVer + 260, 112, 16), XStringFormats.Center)

            ' Determinare nYTabel

            Dim nYTabel_Date As Integer

            ' The same area heights as the VAT layouts, paired with the same notes-box steps after
            ' the loop.
            If Not (sMentiuni = "") Then

                If Not (SettingsXP.GetSetting("bSpatiuDubluMentiuni") = "") Then
                    If CBool(SettingsXP.GetSetting("bSpatiuDubluMentiuni")) Then

                        nYTabel_Date = 483

                    Else

                        nYTabel_Date = 528

                    End If
                Else

                    nYTabel_Date = 528

                End If

            Else

                nYTabel_Date = 573

            End If


            ' Celula 0

            gfx.DrawRectangle(Element_XPen, MarginHor, MarginVer + 276, 40, nYTabel_Date)

            ' Celula 1

            gfx.DrawRectangle(Element_XPen, MarginHor + 40, MarginVer + 276, 362, nYTabel_Date)

            ' Celula 2

            gfx.DrawRectangle(Element_XPen, MarginHor + 402, MarginVer + 276, 40, nYTabel_Date)

            ' Celula 3

            gfx.DrawRectangle(Element_XPen, MarginHor + 442, MarginVer + 276, 84, nYTabel_Date)

            ' Celula 4

            gfx.DrawRectangle(Element_XPen, MarginHor + 526, MarginVer + 276, 112, nYTabel_Date)

            ' Celula 5

            gfx.DrawRectangle(Element_XPen, MarginHor + 638, MarginVer + 276, 112, nYTabel_Date)

            ' Continuarea datelor

            General.Get_PS_Proforma(frmMain.DataGridView2.SelectedCells(31).Value.ToString)
            Dim nNumarServiciiSiProduse As Integer
            Dim q As String()

            index = 0
            ' Items are still read as seven entries each; the rate and VAT fields at offsets 5 and
            ' 6 are stepped over unread.
            q = DirectCast(General.arr.ToArray(GetType(String)), String())

            ' Fiecare serviciu sau produs ocupă 7 elemente în q
            nNumarServiciiSiProduse = CInt(q.Length / 7)

            ' Same loop structure as the VAT tables, with six columns.
            For j = 1 To nNumarServiciiSiProduse ' *** Adăugate pentru tipărire PDF

                ' Same page break as in the tables with VAT.
                If (MarginVer + 276) + ((j - nPrimulRand) * nInaltimeLinie) + nInaltimeLinie > (MarginVer + 276) + nYTabel_Date Then
                    ' Continuation pages redraw the six column boxes at x 0, 40, 402, 442, 526 and
                    ' 638.
                    page = document.AddPage()
                    page.Width = 820
                    page.Height = 1070
                    gfx = XGraphics.FromPdfPage(page)
                    ' tf must follow gfx to the new page so that wrapped names land there.
                    tf = New XTextFormatter(gfx)
                    gfx.DrawRectangle(Element_XPen, MarginHor, MarginVer + 276, 40, nYTabel_Date)
                    gfx.DrawRectangle(Element_XPen, MarginHor + 40, MarginVer + 276, 362, nYTabel_Date)
                    gfx.DrawRectangle(Element_XPen, MarginHor + 402, MarginVer + 276, 40, nYTabel_Date)
                    gfx.DrawRectangle(Element_XPen, MarginHor + 442, MarginVer + 276, 84, nYTabel_Date)
                    gfx.DrawRectangle(Element_XPen, MarginHor + 526, MarginVer + 276, 112, nYTabel_Date)
                    gfx.DrawRectangle(Element_XPen, MarginHor + 638, MarginVer + 276, 112, nYTabel_Date)
                    ' Row offsets restart from this item on the new page.
                    nPrimulRand = j
                End If

                ' The item number continues from j across pages.
                gfx.DrawString(j.ToString, Format_XFont_SubTitlu_Mic, XBrushes.Black, New XRect(MarginHor, (MarginVer + 276) + ((j - nPrimulRand) * nInaltimeLinie), 40, nInaltimeLinie), XStringFormats.Center)

                dRect = New XRect(MarginHor + 40, (MarginVer + 276) + ((j - nPrimulRand) * nInaltimeLinie), 362, nInaltimeLinie)
                ' Names wrap within 362 points, the widest name column of the three layouts.
                tf.DrawString(q(index), Format_XFont_SubTitlu_Mic, XBrushes.Black, dRect, XStringFormats.TopLeft)
                index = index + 1

                gfx.DrawString(q(index), Format_XFont_SubTitlu_Mic, XBrushes.Black, New XRect(MarginHor + 402, (MarginVer + 276) + ((j - nPrimulRand) * nInaltimeLinie), 40, nInaltimeLinie), XStringFormats.Center)
                index = index + 1
                gfx.DrawString(q(index), Format_XFont_SubTitlu_Mic, XBrushes.Black, New XRect(MarginHor + 442, (MarginVer + 276) + ((j - nPrimulRand) * nInaltimeLinie), 84, nInaltimeLinie), XStringFormats.Center)
                index = index + 1

                ' The unit price is column 4 at x 526. With rate 1 it is printed as stored.
                If DataGridView2.SelectedCells(23).Value.ToString = 1 Then

                    ' Valoare fără T.V.A.
                    gfx.DrawString(CDbl(q(index)).ToString(General.sZecimale), Format_XFont_SubTitlu_Mic, XBrushes.Black, New XRect(MarginHor + 526, (MarginVer + 276) + ((j - nPrimulRand) * nInaltimeLinie), 112, nInaltimeLinie), XStringFormats.Center)

                Else
                    ' Lei-Valuta

                    If bTiparesteDoarInLEI = True Then

                        ' Lei-only mode shows price × rate, formatted with sZecimale.
                        gfx.DrawString((CDbl(q(index)) * DataGridView2.SelectedCells(23).Value.ToString).ToString(General.sZecimale), Format_XFont_SubTitlu_Mic, XBrushes.Black, New XRect(MarginHor + 526, (MarginVer + 276) + ((j - nPrimulRand) * nInaltimeLinie), 112, nInaltimeLinie), XStringFormats.Center)

                    Else

                        If bTiparesteEchivalentaLEI = True Then

                            Dim Story As String

                            ' The two-line price cell shows the stored price followed by cell 27's
                            ' text, then the lei price in brackets.
                            Story = "" & CDbl(q(index)).ToString(General.sZecimale) & " " & DataGridView2.SelectedCells(27).Value.ToString & vbNewLine & "[" & (CDbl(q(index)) * DataGridView2.SelectedCells(23).Value.ToString).ToString(General.sZecimale) & " LEI]"

                            dRect = New XRect(MarginHor + 526, (MarginVer + 276) + ((j - nPrimulRand) * nInaltimeLinie), 112, nInaltimeLinie)
                            tf.DrawString(Story, Format_XFont_SubTitlu_Mic, XBrushes.Black, dRect, XStringFormats.TopLeft)

                        Else

                            gfx.DrawString(CDbl(q(index)).ToString(General.sZecimale), Format_XFont_SubTitlu_Mic, XBrushes.Black, New XRect(MarginHor + 526, (MarginVer + 276) + ((j - nPrimulRand) * nInaltimeLinie), 112, nInaltimeLinie), XStringFormats.Center)

                        End If

                    End If

                End If


                ' A single step takes index from the price at offset 3 to the value at offset 4.
                index = index + 1


                ' The value is column 5 at x 638. Lei-only mode rebuilds it as the rounded lei
                ' price times the quantity, for example 61.25 × 3 = 183.75.
                If DataGridView2.SelectedCells(23).Value.ToString = 1 Then

                    ' Valoarea
                    gfx.DrawString(CDbl(q(index)).ToString(General.sZecimale), Format_XFont_SubTitlu_Mic, XBrushes.Black, New XRect(MarginHor + 638, (MarginVer + 276) + ((j - nPrimulRand) * nInaltimeLinie), 112, nInaltimeLinie), XStringFormats.Center)

                Else
                    ' Lei-Valuta

                    If bTiparesteDoarInLEI = True Then

                        ' total - suma de pe linie
                        gfx.DrawString((CDbl((CDbl(q(index - 1)) * DataGridView2.SelectedCells(23).Value.ToString).ToString(General.sZecimale)) * CDbl(q(index - 2))).ToString(General.sZecimale), Format_XFont_SubTitlu_Mic, XBrushes.Black, New XRect(MarginHor + 638, (MarginVer + 276) + ((j - nPrimulRand) * nInaltimeLinie), 112, nInaltimeLinie), XStringFormats.Center)

                    Else

                        If bTiparesteEchivalentaLEI = True Then

                            Dim Story As String

                            ' The value is shown in currency, with value × rate in brackets below
                            ' it.
                            Story = "" & CDbl(q(index)).ToString(General.sZecimale) & " " & DataGridView2.SelectedCells(27).Value.ToString & vbNewLine & "[" & (CDbl(q(index)) * DataGridView2.SelectedCells(23).Value.ToString).ToString(General.sZecimale) & " LEI]"

                            dRect = New XRect(MarginHor + 638, (MarginVer + 276) + ((j - nPrimulRand) * nInaltimeLinie), 112, nInaltimeLinie)
                            tf.DrawString(Story, Format_XFont_SubTitlu_Mic, XBrushes.Black, dRect, XStringFormats.TopLeft)

                        Else

                            gfx.DrawString(CDbl(q(index)).ToString(General.sZecimale), Format_XFont_SubTitlu_Mic, XBrushes.Black, New XRect(MarginHor + 638, (MarginVer + 276) + ((j - nPrimulRand) * nInaltimeLinie), 112, nInaltimeLinie), XStringFormats.Center)

                        End If

                    End If

                End If


                ' The lei sum adds the sZecimale-rounded value × rate for every rate other than 1.
                If Not (DataGridView2.SelectedCells(23).Value.ToString = 1) Then

                    dStoryValoareFaraTVA = dStoryValoareFaraTVA + (CDbl(q(index)) * DataGridView2.SelectedCells(23).Value.ToString).ToString(General.sZecimale)

                End If

                ' dTotalFaraTVA is the amount payable in this layout; the footer prints it
                ' directly.
                dTotalFaraTVA = dTotalFaraTVA + CDbl(q(index))

                ' These steps (+2, then +1 below) skip offsets 5 and 6 and land on the next item's
                ' name: 4 + 3 = 7.
                index = index + 2

                ' The VAT total stays 0 in this layout; adding 0 keeps the accumulator unchanged.
                dTotalTVA = dTotalTVA + 0

                index = index + 1

                ' Se linatiesc liniile din tabel

                If Not (SettingsXP.GetSetting("bLinieDespartitoare") = "") Then
                    If CBool(SettingsXP.GetSetting("bLinieDespartitoare")) Then

                        ' The separator is drawn at the row's top edge, across all six columns.
                        gfx.DrawLine(Element_XPen, MarginHor, (MarginVer + 276) + ((j - nPrimulRand) * nInaltimeLinie), MarginHor + 750, (MarginVer + 276) + ((j - nPrimulRand) * nInaltimeLinie))

                    End If
                End If
            Next

            ' With no VAT added, dValoareTotala equals dTotalFaraTVA; the footer prints
            ' dTotalFaraTVA directly.
            dValoareTotala = dTotalFaraTVA + dTotalTVA

            ' The notes box is drawn on the last page, filling the space between the item area and
            ' the footer.
            If Not (sMentiuni = "") Then

                Dim nStep As Integer
                nStep = 45

                If Not (SettingsXP.GetSetting("bSpatiuDubluMentiuni") = "") Then
                    If CBool(SettingsXP.GetSetting("bSpatiuDubluMentiuni")) Then

                        nStep = 90

                    End If
                End If

                ' The top edge is MarginVer + 849 − nStep, matching the item-area height chosen
                ' above.
                gfx.DrawRectangle(Element_XPen, MarginHor, MarginVer + nYTabel - nStep, 750, nStep)

                ' Adaugare mentiuni

                dRect = New XRect(MarginHor, MarginVer + nYTabel - nStep, 750, nStep)
                tf.DrawString(sMentiuni, Format_XFont_SubTitlu_Mic, XBrushes.Black, dRect, XStringFormats.TopLeft)

            End If

            ' Semnatura si stampila (sf. tabelului)

            gfx.DrawImage(FromGdiPlusImage(InfoFirma.GetImageFromDatabase("SemnaturaStampila")), MarginHor, MarginVer + nYTabel, 140, 136)
            ' The frame is drawn over the signature image, and the caption follows on top of both.
            gfx.DrawRectangle(Element_XPen, MarginHor, MarginVer + nYTabel, 140, 136)
            dRect = New XRect(MarginHor, MarginVer + nYTabel, 140, 136)
            tf.DrawString("Semnătura şi ştampila furnizorului", Format_XFont_SubTitlu_Mic, XBrushes.Black, dRect, XStringFormats.TopLeft)

            ' Întocmit

            dRect = New XRect(MarginHor, MarginVer + nYTabel + 83, 140, 53)

            Dim sIntocmit As String
            sIntocmit = "Întocmit de:" & vbNewLine & frmMain.DataGridView2.SelectedCells(24).Value.ToString & vbNewLine & frmMain.DataGridView2.SelectedCells(25).Value.ToString & " seria " & frmMain.DataGridView2.SelectedCells(26).Value.ToString & " nr. " & frmMain.DataGridView2.SelectedCells(27).Value.ToString & " CNP: " & frmMain.DataGridView2.SelectedCells(28).Value.ToString
            ' The prepared-by text, from cells 24 to 28, sits in the lower 53 points of the
            ' signature box in the 11-point font.
            tf.DrawString(sIntocmit, Format_XFont_Obisnuit, XBrushes.Black, dRect, XStringFormats.TopLeft)

            ' Expedierea

            gfx.DrawRectangle(Element_XPen, MarginHor + 140, MarginVer + nYTabel, 274, 136)
            dRect = New XRect(MarginHor + 140, MarginVer + nYTabel, 274, 136)

            ' The expedition text is printed only when the flag is True; its frame is already
            ' drawn.
            If bTiparesteInfoExpeditieValue = True Then

                Dim sExpeditie As String
                sExpeditie = "Date privind expediţia" & vbNewLine & "Numele delegatului " & DataGridView2.SelectedCells(11).Value.ToString & vbNewLine & "B.I./C.I. seria " & DataGridView2.SelectedCells(12).Value.ToString & " nr. " & DataGridView2.SelectedCells(13).Value.ToString & vbNewLine & "eliberat(ă) de " & DataGridView2.SelectedCells(14).Value.ToString & vbNewLine & "Mijlocul de transport " & DataGridView2.SelectedCells(15).Value.ToString & " nr. " & DataGridView2.SelectedCells(16).Value.ToString & vbNewLine & "Expedierea s-a făcut în prezenţa noastră la" & vbNewLine & "data de " & Format(DataGridView2.SelectedCells(17).Value, "dd.MM.yyyy HH:mm")
                tf.DrawString(sExpeditie, Format_XFont_SubTitlu_Mic, XBrushes.Black, dRect, XStringFormats.TopLeft)

            End If

            ' Pretul de baza

            ' Semnatura

            gfx.DrawRectangle(Element_XPen, MarginHor + 414, MarginVer + nYTabel, 224, 136)
            ' Without a VAT total, the receipt signature takes the whole 224×136 area from x 414
            ' to 638.
            dRect = New XRect(MarginHor + 414, MarginVer + nYTabel, 224, 136)
            ' The caption is placed at the top-left of this box by tf.
            tf.DrawString("Semnătura de primire", Format_XFont_SubTitlu_Mic, XBrushes.Black, dRect, XStringFormats.TopLeft)

            ' sf. semnatura

            ' Valoarea totala de plata

            gfx.DrawString("Total de plată", Format_XFont_SubTitlu_Mic, XBrushes.Black, New XRect(MarginHor + 638, MarginVer + nYTabel, 112, 12), XStringFormats.Center)
            ' The total box is the full 136 high, with a 12-high caption strip at its top; the
            ' amount is centred over the whole box in the 14-point bold font.
            gfx.DrawRectangle(Element_XPen, MarginHor + 638, MarginVer + nYTabel, 112, 136)

            If DataGridView2.SelectedCells(23).Value.ToString = 1 Then

                ' With rate 1 the amount payable is the currency value sum.
                gfx.DrawString(dTotalFaraTVA.ToString("#,##0.00"), Format_XFont_SubTitlu_Mare, XBrushes.Black, New XRect(MarginHor + 638, MarginVer + nYTabel, 112, 136), XStringFormats.Center)

            Else

                ' Lei-Valuta

                If bTiparesteDoarInLEI = True Then

                    ' Lei-only mode prints the sum of per-line rounded lei values.
                    gfx.DrawString(dStoryValoareFaraTVA.ToString("#,##0.00"), Format_XFont_SubTitlu_Mare, XBrushes.Black, New XRect(MarginHor + 638, MarginVer + nYTabel, 112, 136), XStringFormats.Center)

                Else

                    If bTiparesteEchivalentaLEI = True Then

                        Dim Story As String

                        ' The two leading line breaks start the pair lower in the tall box,
                        ' because tf places text from the top-left; the larger font has only 112
                        ' points of width.
                        Story = "" & vbNewLine & vbNewLine & dTotalFaraTVA.ToString("#,##0.00") & " " & DataGridView2.SelectedCells(27).Value.ToString & vbNewLine & "[" & dStoryValoareFaraTVA.ToString("#,##0.00") & " LEI]"

                        dRect = New XRect(MarginHor + 638, MarginVer + nYTabel, 112, 136)
                        tf.DrawString(Story, Format_XFont_SubTitlu_Mare, XBrushes.Black, dRect, XStringFormats.TopLeft)

                    Else

                        ' A foreign currency without lei output shows the currency total. After
                        ' this branch the closing line is drawn at y 1020 on the current page (a
                        ' continuation page when items overflowed), and the document is saved to
                        ' sFileName.
                        gfx.DrawString(dTotalFaraTVA.ToString("#,##0.00"), Format_XFont_SubTitlu_Mare, XBrushes.Black, New XRect(MarginHor + 638, MarginVer + nYTabel, 112, 136), XStringFormats.Center)

                    End If

                End If

            End If

        End If

        ' Tipărit
        gfx.DrawString("Tipărit cu pelvoDor PRO", Format_XFont_Obisnuit, XBrushes.Black, New XRect(MarginHor + 625, MarginVer + nYTabel + 136, 100, 20), XStringFormats.TopLeft)

        ' Salvare document

        document.Save(sFileName)

    End Sub


End Module
