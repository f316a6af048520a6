' Renders a delivery note as a PDF with PdfSharp from three sources: the selected row of the
' delivery-note grid, the company profile and images from InfoFirma, and the flat product list
' read from General.arr after Get_PS_Aviz is called. ExportaPDF_Aviz draws everything in absolute
' points on 820 by 1070 pages. It draws the supplier, title and buyer header first, then the
' product table, and finally the notes, signature band and total on whichever page the rows end
' on. GetTiparesteInfoExpeditie stores a user setting in the module field, and the export calls it
' before the shipping block reads that field. Layout options come from the private AppSettings
' file and are read while drawing, so they change row height, frame height and separators.
Imports System.Security.Cryptography
Imports ZedGraph
Imports PdfSharp
Imports PdfSharp.Pdf
Imports PdfSharp.Drawing
Imports PdfSharp.Fonts
Imports Outlook = Microsoft.Office.Interop.Outlook

Partial Module PDF

    ''' <summary>
    ''' Shared between the two methods: GetTiparesteInfoExpeditie writes it and ExportaPDF_Aviz
    ''' reads it only when deciding whether to fill the shipping box, so it holds the value from the
    ''' latest export.
    ''' </summary>
    Private bTiparesteInfoExpeditieValue As Boolean

    'citeste din setari daca se tiparesc datele expeditiei (lipsa setarii inseamna Da, ca la formularele de tiparire)
    Private Sub GetTiparesteInfoExpeditie()
        Dim AppSettings As New AppSettings(AppSettings.Config.PrivateFile)
        If AppSettings.GetSetting("bTiparesteInfoExpeditie") = "" Then
            bTiparesteInfoExpeditieValue = True
        Else
            ' The setting string is converted to Boolean implicitly, so "True" or "False" in any
            ' letter case work, as do numeric strings where "0" gives False and any other number
            ' True; any other text throws InvalidCastException, and the export stops before
            ' anything is saved.
            bTiparesteInfoExpeditieValue = AppSettings.GetSetting("bTiparesteInfoExpeditie")
        End If
    End Sub

    ''' <summary>
    ''' Builds a delivery note PDF for the row selected in frmMain.DataGridView10 and saves it to
    ''' sFileName, with further pages for the products that do not fit in the product frame.
    ''' Cells are read by position in SelectedCells: 0 series, 1 number, 2 date,
    ''' 3-9 customer, 10-16 shipping, 18 notes, 19-23 issuer, 24 cancel flag, 27 the key passed to
    ''' Get_PS_Aviz.
    ''' </summary>
    Public Sub ExportaPDF_Aviz(ByVal sFileName As String)
        ' One settings reader serves the whole export; the product loop queries it again for every
        ' row, so each check reads the setting afresh.
        Dim IniFile As New AppSettings(AppSettings.Config.PrivateFile)
        Dim nInaltimeLinie As Byte
        Dim dgvAviz As DataGridView = frmMain.DataGridView10

        Dim strProdus As String = ""
        Dim ind As Integer
        Dim contor_pagina As Integer = 1

        Dim doc As New PdfDocument()
        doc.Info.Title = "Aviz de insotire a marfii"
        doc.Info.Subject = "Aviz de insotire a marfii nr. " + frmMain.DataGridView10.SelectedCells(1).Value.ToString + "/" + Format(frmMain.DataGridView10.SelectedCells(2).Value, "dd.MM.yyyy") + " seria " + frmMain.DataGridView10.SelectedCells(0).Value.ToString
        doc.Info.Creator = "pelvoDor PRO"
        doc.Info.Author = sUtilizatorCurent
        ' Formatting Now and parsing it back with the same pattern and culture drops the
        ' fractional seconds, so the creation date is a whole second.
        doc.Info.CreationDate = DateTime.ParseExact(Format(Now, "dd.MM.yyyy HH:mm:ss"), "dd.MM.yyyy HH:mm:ss", Globalization.CultureInfo.CurrentCulture)

        ' Must run before the shipping block near the end, which reads
        ' bTiparesteInfoExpeditieValue.
        GetTiparesteInfoExpeditie()

        ' Each call of AddPage adds a new page to the end of the document.
        Dim page As PdfPage = doc.AddPage()
        ' Both margins are 35 points and every frame is 750 wide, so on the 820-point page the
        ' content spans x 35 to 785, leaving 35 on the right as well.
        Dim nLeftMargin As Single = 35
        Dim nTopMargin As Single = 35
        page.Width = 820
        page.Height = 1070
        ' gfx and tf always point at the current page; when the product loop adds a page both are
        ' replaced, so everything drawn after the loop goes to the last page.
        Dim gfx As XGraphics = XGraphics.FromPdfPage(page)
        Dim penContur As XPen = New XPen(XColors.Black, 1)

        'cream optiuni de scriere pentru a se putea folosi diactriticele romanesti
        Dim options As XPdfFontOptions = New XPdfFontOptions(PdfFontEncoding.Unicode, PdfFontEmbedding.Default)
        Dim arialBold24 As XFont = New XFont("Arial", 24, XFontStyleEx.Bold, options)
        Dim arialBold14 As XFont = New XFont("Arial", 14, XFontStyleEx.Bold, options)
        Dim arial12 As XFont = New XFont("Arial", 12, XFontStyleEx.Regular, options)
        Dim arial11 As XFont = New XFont("Arial", 11, XFontStyleEx.Regular, options)

        '---------------------------------------------------------------
        '--- verifica cati pixeli redau 1 linie de text pe suprafata
        '--- selectata
        If IniFile.GetSetting("nNumarLiniiText") = "" Then
            ' With no setting each product row is 30 points high.
            nInaltimeLinie = 30
        Else
            ' Row height in points is the setting times 15, so "2" gives 30, the same as the
            ' default. nInaltimeLinie is a Byte, so a setting above 17 (18 x 15 = 270) overflows
            ' and throws.
            nInaltimeLinie = Val(IniFile.GetSetting("nNumarLiniiText")) * 15
        End If

        ' The header frame runs from y 35 to 255, and the table header below starts at nTopMargin
        ' + 220, exactly on its bottom edge.
        gfx.DrawRectangle(penContur, nLeftMargin, nTopMargin, 750, 220)

        '---------------------------------------------------------------
        '-- completez informatiile din antetul furnizorului
        Dim strFurnizor As String = ""

        If bDemoVersion Then
            ' Demo builds append a suffix to the supplier name and, further down, to the buyer
            ' name and the title.
            strFurnizor = "Furnizor: " + InfoFirma.Get_InfoFirma("Denumire") + " DEMO"
        Else
            strFurnizor = "Furnizor: " + InfoFirma.Get_InfoFirma("Denumire")
        End If

        strFurnizor += vbCrLf + "Nr. Reg. Com.: " + InfoFirma.Get_InfoFirma("NrRegCom")
        strFurnizor += vbCrLf + "C.I.F. / C.N.P.: " + InfoFirma.Get_InfoFirma("CIF_CNP")
        strFurnizor += vbCrLf + "Sediul: " + InfoFirma.Get_InfoFirma("Sediul")
        strFurnizor += vbCrLf + "Judeţul: " + InfoFirma.Get_InfoFirma("Judetul")

        ' The first bank account is always printed, even if empty, and gets a currency in
        ' parentheses only when Valuta1 is set, e.g. "IBAN (EUR): ..."; the second and third
        ' accounts below appear only when their IBAN is non-empty.
        If InfoFirma.Get_InfoFirma("Valuta1") <> "" Then
            strFurnizor += vbCrLf + "IBAN (" + InfoFirma.Get_InfoFirma("Valuta1") + "): " + InfoFirma.Get_InfoFirma("ContIBAN1")
        Else
            strFurnizor += vbCrLf + "IBAN: " + InfoFirma.Get_InfoFirma("ContIBAN1")
        End If
        strFurnizor += vbCrLf + "Banca: " + InfoFirma.Get_InfoFirma("Banca1")

        If InfoFirma.Get_InfoFirma("ContIBAN2") <> "" Then
            If InfoFirma.Get_InfoFirma("Valuta2") <> "" Then
                strFurnizor += vbCrLf + "IBAN (" + InfoFirma.Get_InfoFirma("Valuta2") + "): " + InfoFirma.Get_InfoFirma("ContIBAN2")
            Else
                strFurnizor += vbCrLf + "IBAN: " + InfoFirma.Get_InfoFirma("ContIBAN2")
            End If
            strFurnizor += vbCrLf + "Banca: " + InfoFirma.Get_InfoFirma("Banca2")
        End If
        If InfoFirma.Get_InfoFirma("ContIBAN3") <> "" Then
            If InfoFirma.Get_InfoFirma("Valuta3") <> "" Then
                strFurnizor += vbCrLf + "IBAN (" + InfoFirma.Get_InfoFirma("Valuta3") + "): " + InfoFirma.Get_InfoFirma("ContIBAN3")
            Else
                strFurnizor += vbCrLf + "IBAN: " + InfoFirma.Get_InfoFirma("ContIBAN3")
            End If
            strFurnizor += vbCrLf + "Banca: " + InfoFirma.Get_InfoFirma("Banca3")
        End If

        strFurnizor += vbCrLf + "Capital social: " + InfoFirma.Get_InfoFirma("CapitalSocial")

        If InfoFirma.Get_InfoFirma("PunctDeLucru") <> "" Then
            strFurnizor += vbCrLf + "Punct de lucru: " + InfoFirma.Get_InfoFirma("PunctDeLucru")
        End If

        ' Added without a check, so an empty AlteInformatii leaves a trailing blank line.
        strFurnizor += vbCrLf + InfoFirma.Get_InfoFirma("AlteInformatii")

        ' The supplier text fills the left 270 points of the header, next to the logo column that
        ' starts at nLeftMargin + 270; the formatter wraps lines at this width.
        Dim r As New XRect(nLeftMargin + 2, nTopMargin + 2, 270, 220)
        ' An XTextFormatter is bound to one XGraphics, which is why the loop creates a new one
        ' along with each new page.
        Dim tf As New PdfSharp.Drawing.Layout.XTextFormatter(gfx)
        tf.DrawString(strFurnizor, arial12, XBrushes.Black, r, XStringFormats.TopLeft)

        '------------ incarc sigla
        gfx.DrawImage(FromGdiPlusImage(InfoFirma.GetImageFromDatabase("Sigla")), nLeftMargin + 270, nTopMargin + 5, 210, 80)
        '------------ adaug fundalul
        If CBool(dgvAviz.SelectedCells(24).Value) Then
            ' For cancelled notes the background moves up to y 394 (35 + 359), just under the
            ' "ANULAT" label that spans y 335 to 395; otherwise it sits at y 505.
            gfx.DrawImage(FromGdiPlusImage(InfoFirma.GetImageFromDatabase("Fundal")), nLeftMargin + 158, nTopMargin + 359, 435, 130)
        Else
            gfx.DrawImage(FromGdiPlusImage(InfoFirma.GetImageFromDatabase("Fundal")), nLeftMargin + 158, nTopMargin + 470, 435, 130)
        End If
        '----------- adaug semnul anularii pentru facturile marcate ca STORNARE
        If frmMain.DataGridView10.SelectedCells(24).Value = 1 Then
            ' Cell 24 is tested here with = 1 and above with CBool, so a value of 1 both shifts
            ' the background and draws this label.
            Dim arialBold72 As XFont = New XFont("Arial", 72, XFontStyleEx.Bold, options)
            gfx.DrawString("ANULAT", arialBold72, XBrushes.Pink, New XRect(nLeftMargin + 270, nTopMargin + 300, 210, 60), XStringFormats.Center)
        End If


        '---------------------------------------------------------------
        '-- completez informatiile din antetul facturii
        If bDemoVersion Then
            ' Both branches draw the same two-line title centred in the middle column (x 305 to
            ' 515); demo builds add a suffix to the second line.
            gfx.DrawString("AVIZ DE ÎNSOȚIRE", arialBold24, XBrushes.Black, New XRect(nLeftMargin + 270, nTopMargin + 90, 210, 20), XStringFormats.Center)
            gfx.DrawString("A MĂRFII DEMO", arialBold24, XBrushes.Black, New XRect(nLeftMargin + 270, nTopMargin + 115, 210, 20), XStringFormats.Center)
        Else
            gfx.DrawString("AVIZ DE ÎNSOȚIRE", arialBold24, XBrushes.Black, New XRect(nLeftMargin + 270, nTopMargin + 90, 210, 20), XStringFormats.Center)
            gfx.DrawString("A MĂRFII", arialBold24, XBrushes.Black, New XRect(nLeftMargin + 270, nTopMargin + 115, 210, 20), XStringFormats.Center)
        End If
        ' Box for series, number and date under the title, y 190 to 235; the text starts 3 points
        ' inside it.
        gfx.DrawRectangle(penContur, nLeftMargin + 270, nTopMargin + 155, 210, 45)
        r = New XRect(nLeftMargin + 273, nTopMargin + 158, 210, 45)

        Dim strInfoDocument As String = "Seria: " + dgvAviz.SelectedCells(0).Value.ToString
        strInfoDocument += vbCrLf + "Număr: " + dgvAviz.SelectedCells(1).Value.ToString
        strInfoDocument += vbCrLf + "Data (ziua, luna, anul): " + Format(dgvAviz.SelectedCells(2).Value, "dd.MM.yyyy")
        tf.DrawString(strInfoDocument, arial12, XBrushes.Black, r, XStringFormats.TopLeft)
        '--------------------- informatii privind cumparatorul
        r = New XRect(nLeftMargin + 480, nTopMargin, 250, 200)
        ' Buyer text occupies the right column from x 515, 250 wide, ending at 765, inside the 785
        ' frame edge.
        Dim strCumparator As String = ""
        If bDemoVersion Then
            strCumparator = "Cumpărător: " + dgvAviz.SelectedCells(3).Value.ToString + " DEMO" _
             + vbCrLf + "Nr. Reg. Com.: " + dgvAviz.SelectedCells(4).Value.ToString _
             + vbCrLf + "C.I.F./C.N.P.: " + dgvAviz.SelectedCells(5).Value.ToString _
             + vbCrLf + "Sediul: " + dgvAviz.SelectedCells(6).Value.ToString _
             + vbCrLf + "Judeţul: " + dgvAviz.SelectedCells(7).Value.ToString _
             + vbCrLf + "IBAN: " + dgvAviz.SelectedCells(8).Value.ToString _
             + vbCrLf + "Banca: " + dgvAviz.SelectedCells(9).Value.ToString
        Else
            strCumparator = "Cumpărător: " + dgvAviz.SelectedCells(3).Value.ToString _
             + vbCrLf + "Nr. Reg. Com.: " + dgvAviz.SelectedCells(4).Value.ToString _
             + vbCrLf + "C.I.F./C.N.P.: " + dgvAviz.SelectedCells(5).Value.ToString _
             + vbCrLf + "Sediul: " + dgvAviz.SelectedCells(6).Value.ToString _
             + vbCrLf + "Judeţul: " + dgvAviz.SelectedCells(7).Value.ToString _
             + vbCrLf + "IBAN: " + dgvAviz.SelectedCells(8).Value.ToString _
             + vbCrLf + "Banca: " + dgvAviz.SelectedCells(9).Value.ToString
        End If
        tf.DrawString(strCumparator, arial12, XBrushes.Black, r, XStringFormats.TopLeft)
        ' The currency is fixed text; nothing reads a currency from the row.
        gfx.DrawString("Monedă: LEI", arial12, XBrushes.Black, New XRect(nLeftMargin + 585, nTopMargin + 200, 240, 20), XStringFormats.Center)

        '------------- incepe tabelul cu produsele
        Dim sObservatiiDocument As String = dgvAviz.SelectedCells(18).Value.ToString
        ' Only TotalValoareInclusivTVA is accumulated in the loop; the net total is copied from it
        ' afterwards, as the document has no VAT column.
        Dim TotalValoareFaraTVA As Double = 0
        Dim TotalTVA As Double = 0
        Dim TotalValoareInclusivTVA As Double = 0
        ' ind is the offset of the bottom band from the top margin: 35 + 849 = 884, and the band
        ' is 136 high, ending at 1020 with the footer below it, inside the 1070-point page. The
        ' product frame together with the notes box always ends at this offset: 276 + 573 = 849
        ' without notes, and with notes the shorter frame leaves exactly the notes height above
        ' 849.
        ind = 849

        ' Six columns at x offsets 0, 40, 402, 442, 526 and 638 with widths 40, 362, 40, 84, 112
        ' and 112, which add up to 750; every row and frame below reuses these offsets. The title
        ' row spans y 255 to 295.
        gfx.DrawRectangle(penContur, nLeftMargin, nTopMargin + 220, 40, 40)
        gfx.DrawString("Nr. crt.", arial12, XBrushes.Black, New XRect(nLeftMargin, nTopMargin + 220, 40, 40), XStringFormats.Center)
        gfx.DrawRectangle(penContur, nLeftMargin + 40, nTopMargin + 220, 362, 40)
        gfx.DrawString("Denumirea produselor sau a serviciilor", arial12, XBrushes.Black, New XRect(nLeftMargin + 40, nTopMargin + 220, 362, 40), XStringFormats.Center)
        gfx.DrawRectangle(penContur, nLeftMargin + 402, nTopMargin + 220, 40, 40)
        gfx.DrawString("U.M.", arial12, XBrushes.Black, New XRect(nLeftMargin + 402, nTopMargin + 220, 40, 40), XStringFormats.Center)
        gfx.DrawRectangle(penContur, nLeftMargin + 442, nTopMargin + 220, 84, 40)
        gfx.DrawString("Cantitatea", arial12, XBrushes.Black, New XRect(nLeftMargin + 442, nTopMargin + 220, 84, 40), XStringFormats.Center)
        gfx.DrawRectangle(penContur, nLeftMargin + 526, nTopMargin + 220, 112, 40)
        gfx.DrawString("Preţ unitar", arial12, XBrushes.Black, New XRect(nLeftMargin + 526, nTopMargin + 220, 112, 40), XStringFormats.Center)
        gfx.DrawRectangle(penContur, nLeftMargin + 638, nTopMargin + 220, 112, 40)
        gfx.DrawString("Valoarea", arial12, XBrushes.Black, New XRect(nLeftMargin + 638, nTopMargin + 220, 112, 40), XStringFormats.Center)

        ' Column-number row, 16 high, from offset 260 to 276, where the product frame starts.
        gfx.DrawRectangle(penContur, nLeftMargin, nTopMargin + 260, 40, 16)
        gfx.DrawString("0", arial12, XBrushes.Black, New XRect(nLeftMargin, nTopMargin + 260, 40, 16), XStringFormats.Center)
        gfx.DrawRectangle(penContur, nLeftMargin + 40, nTopMargin + 260, 362, 16)
        gfx.DrawString("1", arial12, XBrushes.Black, New XRect(nLeftMargin + 40, nTopMargin + 260, 362, 16), XStringFormats.Center)
        gfx.DrawRectangle(penContur, nLeftMargin + 402, nTopMargin + 260, 40, 16)
        gfx.DrawString("2", arial12, XBrushes.Black, New XRect(nLeftMargin + 402, nTopMargin + 260, 40, 16), XStringFormats.Center)
        gfx.DrawRectangle(penContur, nLeftMargin + 442, nTopMargin + 260, 84, 16)
        gfx.DrawString("3", arial12, XBrushes.Black, New XRect(nLeftMargin + 442, nTopMargin + 260, 84, 16), XStringFormats.Center)
        gfx.DrawRectangle(penContur, nLeftMargin + 526, nTopMargin + 260, 112, 16)
        gfx.DrawString("4", arial12, XBrushes.Black, New XRect(nLeftMargin + 526, nTopMargin + 260, 112, 16), XStringFormats.Center)
        gfx.DrawRectangle(penContur, nLeftMargin + 638, nTopMargin + 260, 112, 16)
        gfx.DrawString("5 (3x4)", arial12, XBrushes.Black, New XRect(nLeftMargin + 638, nTopMargin + 260, 112, 16), XStringFormats.Center)

        'obtin inaltimea chenarelor privind continutul produselor
        Dim nInaltimeMaximaChenare As Integer

        ' The frame height leaves room for the notes box: 573 without notes, 528 with
        ' single-spaced notes (45 high) and 483 with double-spaced notes (90 high), so each case
        ' gives 276 + height + notes = 849. An empty setting counts as single spacing.
        If sObservatiiDocument <> "" Then
            If IniFile.GetSetting("bSpatiuDubluMentiuni") <> "" Then
                If CBool(IniFile.GetSetting("bSpatiuDubluMentiuni")) Then
                    nInaltimeMaximaChenare = 483
                Else
                    nInaltimeMaximaChenare = 528
                End If
            Else
                nInaltimeMaximaChenare = 528
            End If
        Else
            nInaltimeMaximaChenare = 573
        End If
        ' Empty column frames are drawn first, and the rows are drawn on top of them.
        gfx.DrawRectangle(penContur, nLeftMargin, nTopMargin + 276, 40, nInaltimeMaximaChenare)
        gfx.DrawRectangle(penContur, nLeftMargin + 40, nTopMargin + 276, 362, nInaltimeMaximaChenare)
        gfx.DrawRectangle(penContur, nLeftMargin + 402, nTopMargin + 276, 40, nInaltimeMaximaChenare)
        gfx.DrawRectangle(penContur, nLeftMargin + 442, nTopMargin + 276, 84, nInaltimeMaximaChenare)
        gfx.DrawRectangle(penContur, nLeftMargin + 526, nTopMargin + 276, 112, nInaltimeMaximaChenare)
        gfx.DrawRectangle(penContur, nLeftMargin + 638, nTopMargin + 276, 112, nInaltimeMaximaChenare)

        'citesc produsele facturii 
        Get_PS_Aviz(dgvAviz.SelectedCells(27).Value.ToString)

        ' Read cursor into arr, advanced once per field, so after row i it equals 5 × i.
        Dim nIndice As Integer = 0
        Dim arr() As String = CType(General.arr.ToArray(GetType(String)), String())
        ' The division gives a Double that is rounded when assigned to Integer; when the length is
        ' a multiple of five, e.g. 15 entries, the result is exactly the product count, 3.
        Dim MaxLinii As Integer = arr.Length / 5

        ' Rows are stacked at 276 + (i - nPrimulRand) * nInaltimeLinie. A row that would cross the
        ' bottom of the product frame starts a new page with the same frame, so the notes, the
        ' signature band and the total below land on the last page.
        Dim nPrimulRand As Integer = 1
        For i As Integer = 1 To MaxLinii
            ' Row i fits when its bottom, (i - nPrimulRand + 1) × row height, stays within the
            ' frame. With 30-point rows and a 573 frame, rows 1 to 19 fit (19 × 30 = 570); row 20
            ' would need 600, so it opens page 2 and is drawn at the frame top because nPrimulRand
            ' becomes 20. With notes (528) only 17 rows fit on a page.
            If (i - nPrimulRand + 1) * nInaltimeLinie > nInaltimeMaximaChenare Then
                ' Continuation pages get only the empty product frame at the same position,
                ' without the header, column titles or column numbers.
                page = doc.AddPage()
                page.Width = 820
                page.Height = 1070
                gfx = XGraphics.FromPdfPage(page)
                tf = New PdfSharp.Drawing.Layout.XTextFormatter(gfx)
                gfx.DrawRectangle(penContur, nLeftMargin, nTopMargin + 276, 40, nInaltimeMaximaChenare)
                gfx.DrawRectangle(penContur, nLeftMargin + 40, nTopMargin + 276, 362, nInaltimeMaximaChenare)
                gfx.DrawRectangle(penContur, nLeftMargin + 402, nTopMargin + 276, 40, nInaltimeMaximaChenare)
                gfx.DrawRectangle(penContur, nLeftMargin + 442, nTopMargin + 276, 84, nInaltimeMaximaChenare)
                gfx.DrawRectangle(penContur, nLeftMargin + 526, nTopMargin + 276, 112, nInaltimeMaximaChenare)
                gfx.DrawRectangle(penContur, nLeftMargin + 638, nTopMargin + 276, 112, nInaltimeMaximaChenare)
                nPrimulRand = i
            End If
            ' The row number is the running index i, so numbering continues across pages.
            gfx.DrawString(i.ToString, arial12, XBrushes.Black, New XRect(nLeftMargin, nTopMargin + 276 + (i - nPrimulRand) * nInaltimeLinie, 40, nInaltimeLinie), XStringFormats.Center)
            r = New XRect(nLeftMargin + 40, nTopMargin + 276 + (i - nPrimulRand) * nInaltimeLinie, 362, nInaltimeLinie)
            ' The name goes through the text formatter, which wraps it within the 362-point cell;
            ' the other fields are single-line DrawString calls centred in their cells.
            tf.DrawString(arr(nIndice), arial12, XBrushes.Black, r, XStringFormats.TopLeft)
            nIndice += 1

            gfx.DrawString(arr(nIndice), arial12, XBrushes.Black, New XRect(nLeftMargin + 402, nTopMargin + 276 + (i - nPrimulRand) * nInaltimeLinie, 40, nInaltimeLinie), XStringFormats.Center)
            nIndice += 1

            gfx.DrawString(arr(nIndice), arial12, XBrushes.Black, New XRect(nLeftMargin + 442, nTopMargin + 276 + (i - nPrimulRand) * nInaltimeLinie, 84, nInaltimeLinie), XStringFormats.Center)
            nIndice += 1

            ' Price and value are parsed with CDbl, which follows the current culture, and are
            ' reformatted with General.sZecimale.
            gfx.DrawString(CDbl(arr(nIndice)).ToString(General.sZecimale), arial12, XBrushes.Black, New XRect(nLeftMargin + 526, nTopMargin + 276 + (i - nPrimulRand) * nInaltimeLinie, 112, nInaltimeLinie), XStringFormats.Center)
            nIndice += 1

            gfx.DrawString(CDbl(arr(nIndice)).ToString(General.sZecimale), arial12, XBrushes.Black, New XRect(nLeftMargin + 638, nTopMargin + 276 + (i - nPrimulRand) * nInaltimeLinie, 112, nInaltimeLinie), XStringFormats.Center)
            ' The total is the sum of the value column as read, not quantity times price
            ' recomputed.
            TotalValoareInclusivTVA += CDbl(arr(nIndice))
            ' Each product takes five consecutive entries in arr: name, unit, quantity, unit price
            ' and value.
            nIndice += 1

            ' The separator is drawn at the top edge of each row, so the first row's line falls on
            ' the frame's top edge.
            If IniFile.GetSetting("bLinieDespartitoare") <> "" Then
                If CBool(IniFile.GetSetting("bLinieDespartitoare")) = True Then
                    gfx.DrawLine(penContur, nLeftMargin, nTopMargin + 276 + (i - nPrimulRand) * nInaltimeLinie, nLeftMargin + 750, nTopMargin + 276 + (i - nPrimulRand) * nInaltimeLinie)
                End If
            End If
        Next
        ' No VAT is computed, so both totals hold the same sum.
        TotalValoareFaraTVA = TotalValoareInclusivTVA

        ' Drawn with the current gfx, so the notes land on the last page, just above the bottom
        ' band.
        If sObservatiiDocument <> "" Then
            Dim nInaltimeObservatii As Integer

            '--- verific daca e selectata optiunea pentru spatierea 
            '--- dubla a observatii
            nInaltimeObservatii = 45
            If IniFile.GetSetting("bSpatiuDubluMentiuni") <> "" Then
                If CBool(IniFile.GetSetting("bSpatiuDubluMentiuni")) = True Then
                    nInaltimeObservatii = 90
                End If
            End If

            ' The notes box ends at offset 849, where the signature band begins: 804 to 849 when
            ' single-spaced and 759 to 849 when double-spaced, matching the shortened frame.
            gfx.DrawRectangle(penContur, nLeftMargin, nTopMargin + ind - nInaltimeObservatii, 750, nInaltimeObservatii)
            r = New XRect(nLeftMargin, nTopMargin + ind - nInaltimeObservatii, 750, nInaltimeObservatii)
            tf.DrawString(sObservatiiDocument, arial12, XBrushes.Black, r, XStringFormats.TopLeft)
        End If

        '---------------------------
        '--- ultimul chenar
        gfx.DrawImage(FromGdiPlusImage(InfoFirma.GetImageFromDatabase("SemnaturaStampila")), nLeftMargin, nTopMargin + ind, 140, 136)
        ' The stamp image is drawn before this frame and caption, so the border and text appear
        ' over it.
        gfx.DrawRectangle(penContur, nLeftMargin, nTopMargin + ind, 140, 136)
        r = New XRect(nLeftMargin, nTopMargin + ind, 140, 136)
        tf.DrawString("Semnătura şi ştampila furnizorului", arial12, XBrushes.Black, r, XStringFormats.TopLeft)

        ' The issuer lines fill the lower 53 points of the 136-point signature box, starting at
        ' offset 83, below the caption.
        r = New XRect(nLeftMargin, nTopMargin + ind + 83, 140, 53)
        Dim sIntocmitDe As String = "Întocmit de:" + vbCrLf + dgvAviz.SelectedCells(19).Value.ToString + vbCrLf _
                                  + dgvAviz.SelectedCells(20).Value.ToString + " seria " + dgvAviz.SelectedCells(21).Value.ToString + " nr. " _
                                  + dgvAviz.SelectedCells(22).Value.ToString + " CNP: " + dgvAviz.SelectedCells(23).Value.ToString
        tf.DrawString(sIntocmitDe, arial11, XBrushes.Black, r, XStringFormats.TopLeft)

        ' The shipping frame is always drawn, but its text depends on the setting read by
        ' GetTiparesteInfoExpeditie, so with the setting off the box stays empty.
        gfx.DrawRectangle(penContur, nLeftMargin + 140, nTopMargin + ind, 274, 136)
        r = New XRect(nLeftMargin + 140, nTopMargin + ind, 274, 136)
        If bTiparesteInfoExpeditieValue Then
            ' Cell 16 is formatted with both date and time, unlike the document date, which shows
            ' only the day.
            Dim sDateExpeditie As String = "Date privind expediţia" + vbCrLf _
                                  + "Numele delegatului " + dgvAviz.SelectedCells(10).Value.ToString + vbCrLf _
                                  + "B.I./C.I. seria " + dgvAviz.SelectedCells(11).Value.ToString + " nr. " _
                                  + dgvAviz.SelectedCells(12).Value.ToString + vbCrLf _
                                  + "eliberat(ă) de " + dgvAviz.SelectedCells(13).Value.ToString + vbCrLf _
                                  + "Mijlocul de transport " + dgvAviz.SelectedCells(14).Value.ToString + " nr. " + dgvAviz.SelectedCells(15).Value.ToString + vbCrLf _
                                  + "Expedierea s-a făcut în prezenţa noastră la" + vbCrLf _
                                  + "data de " + Format(dgvAviz.SelectedCells(16).Value, "dd.MM.yyyy HH:mm")
            tf.DrawString(sDateExpeditie, arial12, XBrushes.Black, r, XStringFormats.TopLeft)
        End If

        ' The receipt box spans x 449 to 673, and the total box follows from 673 to 785, so the
        ' four band boxes cover the full 750 width (140 + 274 + 224 + 112).
        gfx.DrawRectangle(penContur, nLeftMargin + 414, nTopMargin + ind, 224, 136)
        r = New XRect(nLeftMargin + 414, nTopMargin + ind, 224, 136)
        tf.DrawString("Semnătura de primire", arial12, XBrushes.Black, r, XStringFormats.TopLeft)
        ' The label takes the top 12 points of the total box, while the amount below is centred
        ' over the whole 136-point height.
        gfx.DrawString("Total de plată", arial12, XBrushes.Black, New XRect(nLeftMargin + 638, nTopMargin + ind, 112, 12), XStringFormats.Center)

        gfx.DrawRectangle(penContur, nLeftMargin + 638, nTopMargin + ind, 112, 136)
        ' The total uses a fixed two-decimal format with thousands grouping, e.g. 12345.6 prints
        ' as "12,345.60" under an English culture, independent of the sZecimale format used for
        ' the rows.
        gfx.DrawString(TotalValoareInclusivTVA.ToString("#,##0.00"), arialBold14, XBrushes.Black, New XRect(nLeftMargin + 638, nTopMargin + ind, 112, 136), XStringFormats.Center)

        ' The footer sits just under the band, at offset 985 (849 + 136), i.e. y 1020.
        gfx.DrawString("Tipărit cu pelvoDor PRO", arial11, XBrushes.Black, New XRect(nLeftMargin + 625, nTopMargin + ind + 136, 100, 20), XStringFormats.TopLeft)

        ' Save the document
        doc.Save(sFileName)

    End Sub


End Module
