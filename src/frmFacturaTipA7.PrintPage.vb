' Draws each page of an invoice straight onto the print surface, using the row selected in
' frmMain.DataGridView3, company data from InfoFirma, product strings from General and colours and
' flags from AppSettings. Cell 23 picks a narrow invoice (580 wide, with a receipt panel beside
' it) or a wide one (750). The value from IsNeplatitorTVA_Factura and IsCotaUnicaTVA_Factura picks
' per-rate VAT, single-rate VAT or no VAT columns. Each pass walks every product record to rebuild
' the totals, then clips and shifts the rows so only the current page's slice shows. It then
' advances the shared counter nPaginaCurenta, which has to be 0 when a print or preview run
' starts.
Partial Public Class frmFacturaTipA7
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Draws one invoice page for the row currently selected in frmMain.DataGridView3. Every
    ''' field is taken by a fixed index into SelectedCells, from 0 up to 37, so the whole row
    ''' must be selected and expose at least 38 cells; the first index past the end throws. The
    ''' handler runs again for each preview refresh and each print, reading the selection and
    ''' settings as they are at that moment. Changing the selected invoice between preview and
    ''' print therefore changes what is printed. Product rows that do not fit in the product box
    ''' continue on the next page, which repeats the header and the totals.
    ''' </summary>
    Private Sub PrintDocument1_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument1.PrintPage
        ' Every coordinate below is an offset from this 35,35 origin, in the page's default unit
        ' of hundredths of an inch. Changing either value moves the whole invoice and the receipt
        ' panel together. Widths and heights stay fixed.
        Dim nLeft As Single = 35, nTop As Single = 35
        ' One-based product counter for the row loop. It prints in the first column, and through
        ' (nBuc − 1) × nInaltimeLinie it sets each row's vertical offset inside the product box.
        Dim nBuc As Integer
        ' Product row height. As a Byte it only holds 0 to 255, so the configured line count times
        ' 12 must stay at or below 255. A setting of 21 gives 252; 22 gives 264, and the
        ' assignment throws OverflowException.
        Dim nInaltimeLinie As Byte
        ' Collects the due-date line and the note from cell 22. Whether it ends up empty decides
        ' two things: the product box height (95 or 70) and whether the 25-high strip above the
        ' footer is drawn.
        Dim sVencimentoPlata As String = ""
        ' Multi-line supplier text. It is built once for the invoice header with a fixed set of
        ' lines, and rebuilt later for the receipt panel with only its non-empty fields.
        Dim sInfoFirma As String = ""
        ' Alias for the invoice grid. The void checks still name frmMain.DataGridView3 directly
        ' and read the same grid. Every SelectedCells(n) is read at the moment this page is drawn.
        Dim dgvInvoices As System.Windows.Forms.DataGridView = frmMain.DataGridView3

        ' A new AppSettings is built on every page, so each page reads the settings as they are at
        ' that moment. An empty string from GetSetting is treated everywhere below as "not set",
        ' and the built-in default is used.
        Dim settings As New AppSettings(AppSettings.Config.PrivateFile)

        'Font pentru antet
        Dim fontAntet As New Font("Arial", 10, FontStyle.Bold, GraphicsUnit.Point)
        ' Bold 8pt, used only for the grand-total amount. The bold 10pt font above carries the
        ' FACTURĂ and CHITANŢĂ titles.
        Dim fontAntet1 As New Font("Arial", 8, FontStyle.Bold, GraphicsUnit.Point)
        ' Regular 7pt body font for captions, address blocks, table cells, subtotals and the
        ' receipt text.
        Dim fontNormalNoBold As New Font("Arial", 7, FontStyle.Regular, GraphicsUnit.Point)
        ' Regular 6pt, used for the column-number row, the "Întocmit de" block and the closing
        ' line under the footer.
        Dim fontNormalNoBold1 As New Font("Arial", 6, FontStyle.Regular, GraphicsUnit.Point)

        ' Each configured text line gets 12 units. With no setting the row is two lines, 24
        ' units; a setting of 3 gives 36. Val reads the leading number of the text and returns
        ' 0 for anything else. A zero height cannot divide the product box into rows, so
        ' printing throws OverflowException there.
        If settings.GetSetting("nNumarLiniiText") = "" Then
            ' Two lines of 12 units each. With the 70-high box used when a due date or note is
            ' shown, Int(70 / 24) = 2 rows fit per page.
            nInaltimeLinie = 24
        Else
            ' Val reads digits up to the first character it cannot use, so "3 linii" gives 3 (36
            ' units) and "2.5" gives 30. The Double result is converted to Byte on assignment,
            ' which rounds it and applies the 0–255 range.
            nInaltimeLinie = Val(settings.GetSetting("nNumarLiniiText")) * 12
        End If

        ' Each page counts itself here, so after the last page the label holds the page count.
        ToolStripStatusLabel2.Text = "Număr de pagini: " & (nPaginaCurenta + 1)

        ' Text colour. A stored value is read with CInt and passed to Color.FromArgb as one packed
        ' ARGB integer, alpha included. So -16777216 is opaque black, while 0 is fully transparent
        ' black and the text would not show. Non-numeric text makes CInt throw before anything is
        ' drawn.
        Dim sbrush As SolidBrush 'Culoare Text
        If settings.GetSetting("nCuloareTextFactura") = "" Then
            sbrush = New SolidBrush(Color.Black)
        Else
            sbrush = New SolidBrush(Color.FromArgb(CInt(settings.GetSetting("nCuloareTextFactura"))))
        End If
        ' Line colour for every frame and separator, read with the same packed-ARGB rule as the
        ' text colour. When the setting is empty it defaults to black.
        Dim nPen As Pen 'Culoare linii
        If settings.GetSetting("nCuloareLiniiFactura") = "" Then
            nPen = New Pen(Color.Black)
        Else
            nPen = New Pen(Color.FromArgb(CInt(settings.GetSetting("nCuloareLiniiFactura"))))
        End If

        'StringFormat
        Dim strFormat As New StringFormat(StringFormatFlags.NoClip)
        ' This single StringFormat is reused for almost all text. Its Alignment is switched
        ' between Near, Center and Far before each group, so any new block must set its own
        ' alignment rather than rely on the previous one. NoClip lets text run past its layout
        ' rectangle instead of being cut at the edge. With HotkeyPrefix None, an ampersand in a
        ' name prints as written.
        strFormat.HotkeyPrefix = Drawing.Text.HotkeyPrefix.None

        ' Only-LEI mode: when the rate in cell 28 is not 1, prices, values and totals are
        ' multiplied by that rate and printed in LEI alone. The currency header still says LEI
        ' even when the rate is 1.
        Dim bTiparesteDoarLEI As Boolean
        If settings.GetSetting("bTiparesteDoarInLEI") = "" Then
            bTiparesteDoarLEI = False
        Else
            ' CBool accepts "True", "False" or numeric text. Any other text throws
            ' InvalidCastException before drawing starts.
            bTiparesteDoarLEI = CBool(settings.GetSetting("bTiparesteDoarInLEI"))
        End If

        ' Equivalence mode: when the rate is not 1 and only-LEI is off, each amount prints in the
        ' invoice currency with its LEI figure in brackets on the next line. Only-LEI is always
        ' tested first, so with both flags set, only-LEI wins.
        Dim bTiparesteLaCota As Boolean
        If settings.GetSetting("bTiparesteEchivalentaLEI") = "" Then
            bTiparesteLaCota = False
        Else
            bTiparesteLaCota = CBool(settings.GetSetting("bTiparesteEchivalentaLEI"))
        End If

        'Dreptunghiul exterior
        Dim nenWidth As Single
        ' Cell 23 picks the layout. True keeps the invoice 580 wide so a 170-wide receipt panel
        ' fits from nLeft + 580, ending at 750 like the wide layout; false uses the full 750.
        ' CBool on a DBNull or non-boolean cell throws, so this cell must always hold a boolean or
        ' number.
        Dim nenHeight As Single
        If CBool(dgvInvoices.SelectedCells(23).Value) = True Then
            nenWidth = 580
            nenHeight = 90
        Else
            nenWidth = 750
            nenHeight = 90
        End If

        ' Outer header frame, 90 high. rectF1 is then reused as a scratch rectangle for every
        ' later box and text area.
        Dim rectF1 As New RectangleF(nLeft, nTop, nenWidth, nenHeight)
        If CBool(dgvInvoices.SelectedCells(23).Value) = True Then
            ' Narrow header columns: supplier block at 0–205, title and number box at 210–370,
            ' buyer block at 375–580. The wide header further down uses 0–285, 295–455 and
            ' 465–750.
            e.Graphics.DrawRectangle(nPen, System.Drawing.Rectangle.Truncate(rectF1))

            strFormat.Alignment = StringAlignment.Near

            ' In demo mode the supplier name is InfoFirma's Denumire with " DEMO" appended.
            ' Otherwise it is General.sDenumireFirma, taken as is.
            If General.bDemoVersion = True Then
                sInfoFirma = "Furnizor: " & InfoFirma.Get_InfoFirma("Denumire") & " DEMO"
            Else
                sInfoFirma = "Furnizor: " & General.sDenumireFirma
            End If
            ' Each field is appended after a CRLF with its label, so an empty field still leaves a
            ' labelled line. This keeps the line order fixed, unlike the receipt's block, which
            ' drops empty fields.
            sInfoFirma = sInfoFirma & vbCrLf & "Nr. Reg. Com.: " & InfoFirma.Get_InfoFirma("NrRegCom")
            sInfoFirma = sInfoFirma & vbCrLf & "C.I.F. / C.N.P.: " & InfoFirma.Get_InfoFirma("CIF_CNP")
            sInfoFirma = sInfoFirma & vbCrLf & "Sediul: " & InfoFirma.Get_InfoFirma("Sediul")
            sInfoFirma = sInfoFirma & vbCrLf & "Judeţul: " & InfoFirma.Get_InfoFirma("Judetul")

            ' The first bank account always prints. When Valuta1 has text, say "EUR", the line
            ' reads "IBAN (EUR): " followed by the account; otherwise just "IBAN: ".
            If InfoFirma.Get_InfoFirma("Valuta1") <> "" Then
                sInfoFirma = sInfoFirma & vbCrLf & "IBAN (" & InfoFirma.Get_InfoFirma("Valuta1") & "): " & InfoFirma.Get_InfoFirma("ContIBAN1")
            Else
                sInfoFirma = sInfoFirma & vbCrLf & "IBAN: " & InfoFirma.Get_InfoFirma("ContIBAN1")
            End If
            sInfoFirma = sInfoFirma & vbCrLf & "Banca: " & InfoFirma.Get_InfoFirma("Banca1")
            ' The second and third accounts print only when their IBAN text is non-empty. Each
            ' adds an IBAN line, using the same currency-label rule, and a Banca line.
            If InfoFirma.Get_InfoFirma("ContIBAN2") <> "" Then
                If InfoFirma.Get_InfoFirma("Valuta2") <> "" Then
                    sInfoFirma = sInfoFirma & vbCrLf & "IBAN (" & InfoFirma.Get_InfoFirma("Valuta2") & "): " & InfoFirma.Get_InfoFirma("ContIBAN2")
                Else
                    sInfoFirma = sInfoFirma & vbCrLf & "IBAN: " & InfoFirma.Get_InfoFirma("ContIBAN2")
                End If
                sInfoFirma = sInfoFirma & vbCrLf & "Banca: " & InfoFirma.Get_InfoFirma("Banca2")
            End If
            If InfoFirma.Get_InfoFirma("ContIBAN3") <> "" Then
                If InfoFirma.Get_InfoFirma("Valuta3") <> "" Then
                    sInfoFirma = sInfoFirma & vbCrLf & "IBAN (" & InfoFirma.Get_InfoFirma("Valuta3") & "): " & InfoFirma.Get_InfoFirma("ContIBAN3")
                Else
                    sInfoFirma = sInfoFirma & vbCrLf & "IBAN: " & InfoFirma.Get_InfoFirma("ContIBAN3")
                End If
                sInfoFirma = sInfoFirma & vbCrLf & "Banca: " & InfoFirma.Get_InfoFirma("Banca3")
            End If

            ' Capital social always prints, and Punct de lucru only when it is set. AlteInformatii
            ' is appended last as free text without a label, so an empty value leaves a trailing
            ' blank line.
            sInfoFirma = sInfoFirma & vbCrLf & "Capital social: " & InfoFirma.Get_InfoFirma("CapitalSocial")
            If InfoFirma.Get_InfoFirma("PunctDeLucru") <> "" Then
                sInfoFirma = sInfoFirma & vbCrLf & "Punct de lucru: " & InfoFirma.Get_InfoFirma("PunctDeLucru")
            End If
            sInfoFirma = sInfoFirma & vbCrLf & InfoFirma.Get_InfoFirma("AlteInformatii")

            ' The supplier text goes into a 205×90 area. With NoClip, lines beyond 90 units run
            ' downward into the table area instead of being cut.
            rectF1 = New RectangleF(nLeft, nTop, 205, 90)
            e.Graphics.DrawString(sInfoFirma, fontNormalNoBold, sbrush, rectF1, strFormat)

            ' The title is centred in a 160-wide band, 10 below the header top and directly above
            ' the framed number box.
            strFormat.Alignment = StringAlignment.Center
            If General.bDemoVersion = True Then
                rectF1 = New RectangleF(nLeft + 210, nTop + 10, 160, 20)
                e.Graphics.DrawString("FACTURĂ DEMO", fontAntet, sbrush, rectF1, strFormat)
            Else
                rectF1 = New RectangleF(nLeft + 210, nTop + 10, 160, 20)
                e.Graphics.DrawString("FACTURĂ", fontAntet, sbrush, rectF1, strFormat)
            End If

            strFormat.Alignment = StringAlignment.Near
            ' Framed 160×35 box holding the series (cell 0), the invoice number (cell 1) and the
            ' issue date (cell 2) formatted dd.MM.yyyy.
            rectF1 = New RectangleF(nLeft + 210, nTop + 35, 160, 35)
            e.Graphics.DrawRectangle(nPen, System.Drawing.Rectangle.Truncate(rectF1))
            e.Graphics.DrawString("Seria: " & dgvInvoices.SelectedCells(0).Value.ToString & vbCrLf & "Nr. facturii: " & dgvInvoices.SelectedCells(1).Value.ToString & vbCrLf & "Data (ziua, luna, anul): " & Format(dgvInvoices.SelectedCells(2).Value, "dd.MM.yyyy"), fontNormalNoBold, sbrush, rectF1, strFormat)

            strFormat.Alignment = StringAlignment.Near
            ' Buyer block from cells 5 to 11: name, register number, tax code, seat, county, IBAN
            ' and bank. The area is 80 high; the currency line sits at nTop + 78, just inside its
            ' lower edge.
            rectF1 = New RectangleF(nLeft + 375, nTop, 205, 80)
            If General.bDemoVersion = True Then
                e.Graphics.DrawString("Cumpărător: " & dgvInvoices.SelectedCells(5).Value.ToString & " DEMO" & vbCrLf & "Nr. Reg. Com.: " & dgvInvoices.SelectedCells(6).Value.ToString & vbCrLf & "C.I.F./C.N.P.: " & dgvInvoices.SelectedCells(7).Value.ToString & vbCrLf & "Sediul: " & dgvInvoices.SelectedCells(8).Value.ToString & vbCrLf & "Judeţul: " & dgvInvoices.SelectedCells(9).Value.ToString & vbCrLf & "IBAN: " & dgvInvoices.SelectedCells(10).Value.ToString & vbCrLf & "Banca: " & dgvInvoices.SelectedCells(11).Value.ToString, fontNormalNoBold, sbrush, rectF1, strFormat)
            Else
                ' ToString on a DBNull cell gives empty text, so missing buyer data prints as a
                ' bare label. A cell whose Value is Nothing throws NullReferenceException.
                e.Graphics.DrawString("Cumpărător: " & dgvInvoices.SelectedCells(5).Value.ToString & vbCrLf & "Nr. Reg. Com.: " & dgvInvoices.SelectedCells(6).Value.ToString & vbCrLf & "C.I.F./C.N.P.: " & dgvInvoices.SelectedCells(7).Value.ToString & vbCrLf & "Sediul: " & dgvInvoices.SelectedCells(8).Value.ToString & vbCrLf & "Judeţul: " & dgvInvoices.SelectedCells(9).Value.ToString & vbCrLf & "IBAN: " & dgvInvoices.SelectedCells(10).Value.ToString & vbCrLf & "Banca: " & dgvInvoices.SelectedCells(11).Value.ToString, fontNormalNoBold, sbrush, rectF1, strFormat)
            End If

            ' Right-aligned currency line in a 9-high strip that ends at nLeft + 578, just inside
            ' the 580 frame.
            strFormat.Alignment = StringAlignment.Far
            rectF1 = New RectangleF(nLeft + 375, nTop + 78, 203, 9)
            If bTiparesteDoarLEI = True Then 'Doar LEI
                e.Graphics.DrawString("Monedă: LEI", fontNormalNoBold, sbrush, rectF1, strFormat)
            Else
                ' Cell 28's text is compared with the number 1. Under late binding the text is
                ' converted to Double with the current culture, so "1" and "1.0000" (with a "."
                ' separator) both count as rate 1. Non-numeric text throws InvalidCastException.
                ' The same test guards every LEI conversion below.
                If Not (dgvInvoices.SelectedCells(28).Value.ToString = 1) Then
                    If bTiparesteLaCota = True Then 'Echivalenta in LEI
                        ' Example: cell 27 "EUR" and cell 28 "4.97" print "Monedă: EUR (1 EUR =
                        ' 4.97 LEI)". The rate text is shown exactly as stored, without sZecimale
                        ' formatting.
                        e.Graphics.DrawString("Monedă: " & dgvInvoices.SelectedCells(27).Value.ToString & " (1 " & dgvInvoices.SelectedCells(27).Value.ToString & " = " & dgvInvoices.SelectedCells(28).Value.ToString & " LEI)", fontNormalNoBold, sbrush, rectF1, strFormat)
                    Else
                        e.Graphics.DrawString("Monedă: " & dgvInvoices.SelectedCells(27).Value.ToString, fontNormalNoBold, sbrush, rectF1, strFormat)
                    End If
                Else
                    e.Graphics.DrawString("Monedă: " & dgvInvoices.SelectedCells(27).Value.ToString, fontNormalNoBold, sbrush, rectF1, strFormat)
                End If
            End If
        Else
            ' Wide layout: the same blocks as the narrow header, moved to 0–285, 295–455 and
            ' 465–750, with no receipt panel to the right.
            e.Graphics.DrawRectangle(nPen, System.Drawing.Rectangle.Truncate(rectF1))

            strFormat.Alignment = StringAlignment.Near

            If General.bDemoVersion = True Then
                sInfoFirma = "Furnizor: " & InfoFirma.Get_InfoFirma("Denumire") & " DEMO"
            Else
                sInfoFirma = "Furnizor: " & General.sDenumireFirma
            End If
            sInfoFirma = sInfoFirma & vbCrLf & "Nr. Reg. Com.: " & InfoFirma.Get_InfoFirma("NrRegCom")
            sInfoFirma = sInfoFirma & vbCrLf & "C.I.F. / C.N.P.: " & InfoFirma.Get_InfoFirma("CIF_CNP")
            sInfoFirma = sInfoFirma & vbCrLf & "Sediul: " & InfoFirma.Get_InfoFirma("Sediul")
            sInfoFirma = sInfoFirma & vbCrLf & "Judeţul: " & InfoFirma.Get_InfoFirma("Judetul")

            If InfoFirma.Get_InfoFirma("Valuta1") <> "" Then
                sInfoFirma = sInfoFirma & vbCrLf & "IBAN (" & InfoFirma.Get_InfoFirma("Valuta1") & "): " & InfoFirma.Get_InfoFirma("ContIBAN1")
            Else
                sInfoFirma = sInfoFirma & vbCrLf & "IBAN: " & InfoFirma.Get_InfoFirma("ContIBAN1")
            End If
            sInfoFirma = sInfoFirma & vbCrLf & "Banca: " & InfoFirma.Get_InfoFirma("Banca1")
            If InfoFirma.Get_InfoFirma("ContIBAN2") <> "" Then
                If InfoFirma.Get_InfoFirma("Valuta2") <> "" Then
                    sInfoFirma = sInfoFirma & vbCrLf & "IBAN (" & InfoFirma.Get_InfoFirma("Valuta2") & "): " & InfoFirma.Get_InfoFirma("ContIBAN2")
                Else
                    sInfoFirma = sInfoFirma & vbCrLf & "IBAN: " & InfoFirma.Get_InfoFirma("ContIBAN2")
                End If
                sInfoFirma = sInfoFirma & vbCrLf & "Banca: " & InfoFirma.Get_InfoFirma("Banca2")
            End If
            If InfoFirma.Get_InfoFirma("ContIBAN3") <> "" Then
                If InfoFirma.Get_InfoFirma("Valuta3") <> "" Then
                    sInfoFirma = sInfoFirma & vbCrLf & "IBAN (" & InfoFirma.Get_InfoFirma("Valuta3") & "): " & InfoFirma.Get_InfoFirma("ContIBAN3")
                Else
                    sInfoFirma = sInfoFirma & vbCrLf & "IBAN: " & InfoFirma.Get_InfoFirma("ContIBAN3")
                End If
                sInfoFirma = sInfoFirma & vbCrLf & "Banca: " & InfoFirma.Get_InfoFirma("Banca3")
            End If

            sInfoFirma = sInfoFirma & vbCrLf & "Capital social: " & InfoFirma.Get_InfoFirma("CapitalSocial")
            If InfoFirma.Get_InfoFirma("PunctDeLucru") <> "" Then
                sInfoFirma = sInfoFirma & vbCrLf & "Punct de lucru: " & InfoFirma.Get_InfoFirma("PunctDeLucru")
            End If
            sInfoFirma = sInfoFirma & vbCrLf & InfoFirma.Get_InfoFirma("AlteInformatii")

            ' A 285-wide supplier block, 80 units wider than the narrow one, so longer lines wrap
            ' later. The height is still 90, and overflow still spills downward.
            rectF1 = New RectangleF(nLeft, nTop, 285, 90)
            e.Graphics.DrawString(sInfoFirma, fontNormalNoBold, sbrush, rectF1, strFormat)

            strFormat.Alignment = StringAlignment.Center
            If General.bDemoVersion = True Then
                ' The title band starts at nLeft + 295, which centres "FACTURĂ" over the middle
                ' number box of the wide header.
                rectF1 = New RectangleF(nLeft + 295, nTop + 10, 160, 20)
                e.Graphics.DrawString("FACTURĂ DEMO", fontAntet, sbrush, rectF1, strFormat)
            Else
                rectF1 = New RectangleF(nLeft + 295, nTop + 10, 160, 20)
                e.Graphics.DrawString("FACTURĂ", fontAntet, sbrush, rectF1, strFormat)
            End If

            strFormat.Alignment = StringAlignment.Near
            rectF1 = New RectangleF(nLeft + 295, nTop + 35, 160, 35)
            e.Graphics.DrawRectangle(nPen, System.Drawing.Rectangle.Truncate(rectF1))
            e.Graphics.DrawString("Seria: " & dgvInvoices.SelectedCells(0).Value.ToString & vbCrLf & "Nr. facturii: " & dgvInvoices.SelectedCells(1).Value.ToString & vbCrLf & "Data (ziua, luna, anul): " & Format(dgvInvoices.SelectedCells(2).Value, "dd.MM.yyyy"), fontNormalNoBold, sbrush, rectF1, strFormat)

            strFormat.Alignment = StringAlignment.Near
            ' The buyer block runs from nLeft + 465 to the 750 edge, with the same cell order as
            ' the narrow header.
            rectF1 = New RectangleF(nLeft + 465, nTop, 285, 80)
            If General.bDemoVersion = True Then
                e.Graphics.DrawString("Cumpărător: " & dgvInvoices.SelectedCells(5).Value.ToString & " DEMO" & vbCrLf & "Nr. Reg. Com.: " & dgvInvoices.SelectedCells(6).Value.ToString & vbCrLf & "C.I.F./C.N.P.: " & dgvInvoices.SelectedCells(7).Value.ToString & vbCrLf & "Sediul: " & dgvInvoices.SelectedCells(8).Value.ToString & vbCrLf & "Judeţul: " & dgvInvoices.SelectedCells(9).Value.ToString & vbCrLf & "IBAN: " & dgvInvoices.SelectedCells(10).Value.ToString & vbCrLf & "Banca: " & dgvInvoices.SelectedCells(11).Value.ToString, fontNormalNoBold, sbrush, rectF1, strFormat)
            Else
                e.Graphics.DrawString("Cumpărător: " & dgvInvoices.SelectedCells(5).Value.ToString & vbCrLf & "Nr. Reg. Com.: " & dgvInvoices.SelectedCells(6).Value.ToString & vbCrLf & "C.I.F./C.N.P.: " & dgvInvoices.SelectedCells(7).Value.ToString & vbCrLf & "Sediul: " & dgvInvoices.SelectedCells(8).Value.ToString & vbCrLf & "Judeţul: " & dgvInvoices.SelectedCells(9).Value.ToString & vbCrLf & "IBAN: " & dgvInvoices.SelectedCells(10).Value.ToString & vbCrLf & "Banca: " & dgvInvoices.SelectedCells(11).Value.ToString, fontNormalNoBold, sbrush, rectF1, strFormat)
            End If

            strFormat.Alignment = StringAlignment.Far
            ' 283 wide, so the right-aligned currency text ends at nLeft + 748, two units inside
            ' the frame.
            rectF1 = New RectangleF(nLeft + 465, nTop + 78, 283, 9)
            If bTiparesteDoarLEI = True Then 'Doar LEI
                e.Graphics.DrawString("Monedă: LEI", fontNormalNoBold, sbrush, rectF1, strFormat)
            Else
                ' Same three-way currency label as the narrow header: only-LEI, equivalence with
                ' the rate in brackets, or the bare currency text from cell 27.
                If Not (dgvInvoices.SelectedCells(28).Value.ToString = 1) Then
                    If bTiparesteLaCota = True Then 'Echivalenta in LEI
                        e.Graphics.DrawString("Monedă: " & dgvInvoices.SelectedCells(27).Value.ToString & " (1 " & dgvInvoices.SelectedCells(27).Value.ToString & " = " & dgvInvoices.SelectedCells(28).Value.ToString & " LEI)", fontNormalNoBold, sbrush, rectF1, strFormat)
                    Else
                        e.Graphics.DrawString("Monedă: " & dgvInvoices.SelectedCells(27).Value.ToString, fontNormalNoBold, sbrush, rectF1, strFormat)
                    End If
                Else
                    e.Graphics.DrawString("Monedă: " & dgvInvoices.SelectedCells(27).Value.ToString, fontNormalNoBold, sbrush, rectF1, strFormat)
                End If
            End If
        End If
        ' Background image "Fundal" is drawn 435×130 at nTop + 90 and centred over the table: 72 +
        ' 217.5 = 289.5 ≈ 580 / 2 in the narrow layout, 158 + 217.5 = 375.5 ≈ 750 / 2 in the wide
        ' one. It is drawn before the grid so lines and text land on top. DrawImage throws
        ' ArgumentNullException when given Nothing, so the image must be found.
        If CBool(dgvInvoices.SelectedCells(23).Value) = True Then
            e.Graphics.DrawImage(InfoFirma.GetImageFromDatabase("Fundal"), New RectangleF(nLeft + 72, nTop + 90, 435, 130))
        Else
            e.Graphics.DrawImage(InfoFirma.GetImageFromDatabase("Fundal"), New RectangleF(nLeft + 158, nTop + 90, 435, 130))
        End If

        ' Running totals, reset below. In the invoice currency, nTotalFaraTVA_Cota sums line values,
        ' nTotalTVA_Cota sums line VAT and GeneralTotal is their sum. The LEI totals are filled
        ' only when the rate is not 1. nTotalFaraTVA_LEI sums line values, each rounded through
        ' sZecimale first; nTotalTVA_LEI sums line VAT unrounded. GeneralTotalLEI is their sum, or
        ' in the non-VAT layouts the direct sum of the rounded line values.
        Dim nBottom As Integer
        ' Index into sArr. Each product uses seven consecutive strings: 0 name, 1 unit, 2
        ' quantity, 3 unit price, 4 line value, 5 VAT rate text, 6 VAT amount. At the start of
        ' each row pass, nPs = 7 × (nBuc − 1).
        Dim nPs As Integer
        Dim nTotalFaraTVA_Cota As Double
        Dim GeneralTotalLEI As Double
        Dim nTotalFaraTVA_LEI As Double
        Dim nTotalTVA_LEI As Double
        Dim nTotalTVA_Cota As Double
        Dim GeneralTotal As Double

        ' Cell 34 equal to 1 marks the invoice as void. A 72pt light-pink ANULAT is drawn across a
        ' 60-high band starting at nTop + 100. It comes before the grid and rows, so table lines
        ' and text are painted over it.
        If frmMain.DataGridView3.SelectedCells(34).Value = 1 Then
            strFormat.Alignment = StringAlignment.Center
            If CBool(dgvInvoices.SelectedCells(23).Value) = True Then
                rectF1 = New RectangleF(nLeft, nTop + 100, 580, 60)
            Else
                rectF1 = New RectangleF(nLeft, nTop + 100, 750, 60)
            End If
            ' The void font and brush exist only for this mark and are disposed at once,
            ' separately from the shared objects released at the end of the method.
            Dim voidFont As New Font("Arial", 72, FontStyle.Bold, GraphicsUnit.Point)
            Dim voidBrush As New SolidBrush(Drawing.Color.LightPink)
            e.Graphics.DrawString("ANULAT", voidFont, voidBrush, rectF1, strFormat)
            voidFont.Dispose()
            voidBrush.Dispose()
        End If
        ' Cell 3 true adds "Data scadentă: " plus cell 4 as dd.MM.yyyy and a line break. Cell 22's
        ' text, if any, follows. Either one alone makes sVencimentoPlata non-empty and shrinks the
        ' product box.
        If CBool(dgvInvoices.SelectedCells(3).Value) = True Then
            sVencimentoPlata = "Data scadentă: " & Format(dgvInvoices.SelectedCells(4).Value, "dd.MM.yyyy") & vbCrLf
        End If
        If dgvInvoices.SelectedCells(22).Value.ToString <> "" Then
            sVencimentoPlata = sVencimentoPlata & dgvInvoices.SelectedCells(22).Value.ToString
        End If
        ' The totals are cleared here, then every product record is summed again on every page. So
        ' each page shows full-invoice totals, even though it displays only a slice of the rows.
        nTotalFaraTVA_Cota = 0.0
        GeneralTotalLEI = 0.0
        nTotalFaraTVA_LEI = 0.0
        nTotalTVA_LEI = 0.0
        nTotalTVA_Cota = 0.0
        GeneralTotal = 0.0

        ' Centred alignment carries into the column captions and column numbers drawn below, in
        ' whichever layout is chosen.
        strFormat.Alignment = StringAlignment.Center

        ' IsNeplatitorTVA_Factura, called with the key from cell 37, sends the invoice to the
        ' final layout, which has no VAT columns. Otherwise VAT columns are drawn, and
        ' IsCotaUnicaTVA_Factura splits them further into a per-line-rate table or a single-rate
        ' table.
        If Not General.IsNeplatitorTVA_Factura(dgvInvoices.SelectedCells(37).Value.ToString) Then
            If CBool(dgvInvoices.SelectedCells(23).Value) = True Then
                ' nBottom = 220 is the footer's top, measured from nTop. The product box (125 +
                ' 95) ends exactly there. With a due date it ends at 195, and the 25-high strip
                ' fills 195–220.
                nBottom = 220

                ' The signature-and-stamp image is 140×136 and placed 36 above the footer top, so
                ' it overlaps the due-date strip and the left footer boxes. It is drawn first, so
                ' the frames and captions paint over it.
                e.Graphics.DrawImage(InfoFirma.GetImageFromDatabase("SemnaturaStampila"), New RectangleF(nLeft, nTop + nBottom - 36, 140, 136))

                ' Per-rate layout with eight columns, widths 30, 140, 40, 50, 80, 80, 80, 80,
                ' which add up to the 580 table width. Every later x offset in this branch is a
                ' running sum of these widths.
                If Not General.IsCotaUnicaTVA_Factura(dgvInvoices.SelectedCells(37).Value.ToString) Then
                    'Nr. crt.
                    rectF1 = New RectangleF(nLeft, nTop + 90, 30, 25)
                    ' Caption row, 25 high at nTop + 90, directly under the 90-high header frame.
                    e.Graphics.DrawRectangle(nPen, System.Drawing.Rectangle.Truncate(rectF1))
                    e.Graphics.DrawString("Nr. crt.", fontNormalNoBold, sbrush, rectF1, strFormat)

                    'denumire produse sau servicii
                    rectF1 = New RectangleF(nLeft + 30, nTop + 90, 140, 25)
                    e.Graphics.DrawRectangle(nPen, System.Drawing.Rectangle.Truncate(rectF1))
                    e.Graphics.DrawString("Denumirea produselor" & vbCrLf & "sau a serviciilor", fontNormalNoBold, sbrush, rectF1, strFormat)

                    'UM
                    rectF1 = New RectangleF(nLeft + 170, nTop + 90, 40, 25)
                    e.Graphics.DrawRectangle(nPen, System.Drawing.Rectangle.Truncate(rectF1))
                    e.Graphics.DrawString("U.M.", fontNormalNoBold, sbrush, rectF1, strFormat)

                    'Cantitate
                    rectF1 = New RectangleF(nLeft + 210, nTop + 90, 50, 25)
                    e.Graphics.DrawRectangle(nPen, System.Drawing.Rectangle.Truncate(rectF1))
                    e.Graphics.DrawString("Cantitatea", fontNormalNoBold, sbrush, rectF1, strFormat)

                    'Pret unitar
                    rectF1 = New RectangleF(nLeft + 260, nTop + 90, 80, 25)
                    e.Graphics.DrawRectangle(nPen, System.Drawing.Rectangle.Truncate(rectF1))
                    e.Graphics.DrawString("Preţ unitar" & vbCrLf & "(fără T.V.A.)", fontNormalNoBold, sbrush, rectF1, strFormat)

                    'Cota TVA
                    rectF1 = New RectangleF(nLeft + 340, nTop + 90, 80, 25)
                    e.Graphics.DrawRectangle(nPen, System.Drawing.Rectangle.Truncate(rectF1))
                    e.Graphics.DrawString("Cota T.V.A.", fontNormalNoBold, sbrush, rectF1, strFormat)

                    'Valoarea
                    rectF1 = New RectangleF(nLeft + 420, nTop + 90, 80, 25)
                    e.Graphics.DrawRectangle(nPen, System.Drawing.Rectangle.Truncate(rectF1))
                    e.Graphics.DrawString("Valoarea", fontNormalNoBold, sbrush, rectF1, strFormat)

                    'Valoarea T.V.A
                    rectF1 = New RectangleF(nLeft + 500, nTop + 90, 80, 25)
                    e.Graphics.DrawRectangle(nPen, System.Drawing.Rectangle.Truncate(rectF1))
                    e.Graphics.DrawString("Valoarea T.V.A.", fontNormalNoBold, sbrush, rectF1, strFormat)

                    ' Column-number row, 10 high at nTop + 115, in 6pt. "6 (3x4)" marks the value
                    ' column as quantity × unit price, and "7" is the VAT amount.
                    rectF1 = New RectangleF(nLeft, nTop + 115, 30, 10)
                    e.Graphics.DrawRectangle(nPen, System.Drawing.Rectangle.Truncate(rectF1))
                    e.Graphics.DrawString("0", fontNormalNoBold1, sbrush, rectF1, strFormat)

                    rectF1 = New RectangleF(nLeft + 30, nTop + 115, 140, 10)
                    e.Graphics.DrawRectangle(nPen, System.Drawing.Rectangle.Truncate(rectF1))
                    e.Graphics.DrawString("1", fontNormalNoBold1, sbrush, rectF1, strFormat)

                    rectF1 = New RectangleF(nLeft + 170, nTop + 115, 40, 10)
                    e.Graphics.DrawRectangle(nPen, System.Drawing.Rectangle.Truncate(rectF1))
                    e.Graphics.DrawString("2", fontNormalNoBold1, sbrush, rectF1, strFormat)

                    rectF1 = New RectangleF(nLeft + 210, nTop + 115, 50, 10)
                    e.Graphics.DrawRectangle(nPen, System.Drawing.Rectangle.Truncate(rectF1))
                    e.Graphics.DrawString("3", fontNormalNoBold1, sbrush, rectF1, strFormat)

                    rectF1 = New RectangleF(nLeft + 260, nTop + 115, 80, 10)
                    e.Graphics.DrawRectangle(nPen, System.Drawing.Rectangle.Truncate(rectF1))
                    e.Graphics.DrawString("4", fontNormalNoBold1, sbrush, rectF1, strFormat)

                    rectF1 = New RectangleF(nLeft + 340, nTop + 115, 80, 10)
                    e.Graphics.DrawRectangle(nPen, System.Drawing.Rectangle.Truncate(rectF1))
                    e.Graphics.DrawString("5", fontNormalNoBold1, sbrush, rectF1, strFormat)

                    rectF1 = New RectangleF(nLeft + 420, nTop + 115, 80, 10)
                    e.Graphics.DrawRectangle(nPen, System.Drawing.Rectangle.Truncate(rectF1))
                    e.Graphics.DrawString("6 (3x4)", fontNormalNoBold1, sbrush, rectF1, strFormat)

                    rectF1 = New RectangleF(nLeft + 500, nTop + 115, 80, 10)
                    e.Graphics.DrawRectangle(nPen, System.Drawing.Rectangle.Truncate(rectF1))
                    e.Graphics.DrawString("7", fontNormalNoBold1, sbrush, rectF1, strFormat)

                    'Chenar produse
                    Dim nChenarHeight As Integer
                    If sVencimentoPlata <> "" Then
                        nChenarHeight = 70
                    Else
                        nChenarHeight = 95
                    End If

                    ' These boxes only draw the column frames down to the box bottom; the rows
                    ' are clipped to the box as a whole.
                    rectF1 = New RectangleF(nLeft, nTop + 125, 30, nChenarHeight)
                    ' These frames span the full box height whatever the row count, so empty space
                    ' below the last row still shows the column lines.
                    e.Graphics.DrawRectangle(nPen, System.Drawing.Rectangle.Truncate(rectF1))
                    rectF1 = New RectangleF(nLeft + 30, nTop + 125, 140, nChenarHeight)
                    e.Graphics.DrawRectangle(nPen, System.Drawing.Rectangle.Truncate(rectF1))
                    rectF1 = New RectangleF(nLeft + 170, nTop + 125, 40, nChenarHeight)
                    e.Graphics.DrawRectangle(nPen, System.Drawing.Rectangle.Truncate(rectF1))
                    rectF1 = New RectangleF(nLeft + 210, nTop + 125, 50, nChenarHeight)
                    e.Graphics.DrawRectangle(nPen, System.Drawing.Rectangle.Truncate(rectF1))
                    rectF1 = New RectangleF(nLeft + 260, nTop + 125, 80, nChenarHeight)
                    e.Graphics.DrawRectangle(nPen, System.Drawing.Rectangle.Truncate(rectF1))
                    rectF1 = New RectangleF(nLeft + 340, nTop + 125, 80, nChenarHeight)
                    e.Graphics.DrawRectangle(nPen, System.Drawing.Rectangle.Truncate(rectF1))
                    rectF1 = New RectangleF(nLeft + 420, nTop + 125, 80, nChenarHeight)
                    e.Graphics.DrawRectangle(nPen, System.Drawing.Rectangle.Truncate(rectF1))
                    rectF1 = New RectangleF(nLeft + 500, nTop + 125, 80, nChenarHeight)
                    e.Graphics.DrawRectangle(nPen, System.Drawing.Rectangle.Truncate(rectF1))

                    'Get Product Services
                    Dim sArr() As String
                    ' Get_PS_Factura is called with the invoice key from cell 37, and General.arr
                    ' is copied right afterwards. The loop consumes that list, so it must hold
                    ' this invoice's product strings at that point.
                    General.Get_PS_Factura(dgvInvoices.SelectedCells(37).Value.ToString())

                    nPs = 0
                    Dim nMax As Integer
                    ' ToArray with a type argument copies into a typed String array. It throws
                    ' InvalidCastException if any element is not a String.
                    sArr = DirectCast(General.arr.ToArray(GetType(String)), String())

                    ' The division gives a Double, which is rounded to the nearest Integer on
                    ' assignment, so the field count must be a multiple of 7. For example, 21
                    ' fields give 3 products, but 18 give 2.57, rounded to 3, and the third record
                    ' then reads past the end of sArr.
                    nMax = sArr.Length / 7
                    ' Do…Loop Until runs the body before its test, so the first record is read
                    ' even when nMax is 0. At least one full seven-field record has to be present.
                    nBuc = 1
                    ' The box shows only this page's rows: earlier pages' rows are moved up out
                    ' of it and later rows fall below it, to be drawn on the next page.
                    Dim nRanduriPePagina As Integer = Math.Max(1, Int(nChenarHeight / nInaltimeLinie))
                    ' Save captures the current clip and transform, so that Restore after the loop
                    ' removes both before the footer is drawn in normal page coordinates.
                    Dim stareGrafica = e.Graphics.Save()
                    ' The clip height is a whole number of rows, for example 3 × 24 = 72 of the
                    ' 95-unit box. A row that would only partly fit is hidden instead of being
                    ' drawn cut in half.
                    e.Graphics.SetClip(New RectangleF(nLeft, nTop + 125, 580, nRanduriPePagina * nInaltimeLinie))
                    ' Example with 3 rows per page and a height of 24: page index 0 shifts by 0
                    ' and page 1 by −72. Row 4, drawn at nTop + 125 + 72, then appears at the top
                    ' of the box.
                    e.Graphics.TranslateTransform(0, -nPaginaCurenta * nRanduriPePagina * nInaltimeLinie)
                    Do
                        ' strFormat is disposed and replaced for every cell group, which drops any
                        ' flags and alignment set earlier; only NoClip and the new alignment
                        ' remain. NoClip lifts only the layout-rectangle limit, and the Graphics
                        ' clip set above still hides rows outside the box.
                        strFormat.Dispose()
                        strFormat = New StringFormat(StringFormatFlags.NoClip)
                        strFormat.Alignment = StringAlignment.Center
                        ' Row n starts at nTop + 125 + (n − 1) × row height. At the default
                        ' 24, the first four rows start at 160, 184, 208 and 232 from the page
                        ' top. Only three fit in the box: row 4 would end at nTop + 221, past
                        ' the footer at nTop + 220, so it is clipped here and starts the next
                        ' page.
                        rectF1 = New RectangleF(nLeft, nTop + 125 + (nBuc - 1) * nInaltimeLinie, 30, nInaltimeLinie)
                        e.Graphics.DrawString(nBuc.ToString, fontNormalNoBold, sbrush, rectF1, strFormat)

                        strFormat.Dispose()
                        strFormat = New StringFormat(StringFormatFlags.NoClip)
                        strFormat.Alignment = StringAlignment.Near
                        rectF1 = New RectangleF(nLeft + 30, nTop + 125 + (nBuc - 1) * nInaltimeLinie, 140, nInaltimeLinie)
                        ' Field 0, the product name, wraps inside the 140-wide cell. Because of
                        ' NoClip, extra wrapped lines can run below the row height into the next
                        ' row.
                        e.Graphics.DrawString(sArr(nPs), fontNormalNoBold, sbrush, rectF1, strFormat)
                        nPs = nPs + 1

                        'UM
                        strFormat.Dispose()
                        strFormat = New StringFormat(StringFormatFlags.NoClip)
                        strFormat.Alignment = StringAlignment.Center
                        rectF1 = New RectangleF(nLeft + 170, nTop + 125 + (nBuc - 1) * nInaltimeLinie, 40, nInaltimeLinie)
                        ' Field 1, the unit of measure, centred in its 40-wide cell.
                        e.Graphics.DrawString(sArr(nPs), fontNormalNoBold, sbrush, rectF1, strFormat)
                        nPs = nPs + 1

                        'Cantitate
                        rectF1 = New RectangleF(nLeft + 210, nTop + 125 + (nBuc - 1) * nInaltimeLinie, 50, nInaltimeLinie)
                        ' Field 2, the quantity, printed as stored, without sZecimale formatting.
                        e.Graphics.DrawString(sArr(nPs), fontNormalNoBold, sbrush, rectF1, strFormat)
                        nPs = nPs + 1

                        'Pret unitar
                        rectF1 = New RectangleF(nLeft + 260, nTop + 125 + (nBuc - 1) * nInaltimeLinie, 80, nInaltimeLinie)
                        ' Field 3, the unit price. Only-LEI prints price × rate; equivalence
                        ' prints the price with its LEI figure underneath. Every other case, rate
                        ' 1 included, prints the stored price through General.sZecimale. With
                        ' sZecimale "0.00", price 12.40 at rate 4.97 gives 61.628, shown as 61.63.
                        If Not (dgvInvoices.SelectedCells(28).Value.ToString = 1) Then
                            If bTiparesteDoarLEI = True Then 'Doar LEI
                                e.Graphics.DrawString((CDbl(sArr(nPs)) * CDbl(dgvInvoices.SelectedCells(28).Value.ToString)).ToString(General.sZecimale), fontNormalNoBold, sbrush, rectF1, strFormat)
                            Else
                                If bTiparesteLaCota = True Then 'Echivalenta in LEI
                                    e.Graphics.DrawString(CDbl(sArr(nPs)).ToString(General.sZecimale) & " " & dgvInvoices.SelectedCells(27).Value.ToString & vbCrLf & "[" & (CDbl(sArr(nPs)) * CDbl(dgvInvoices.SelectedCells(28).Value.ToString)).ToString(General.sZecimale) & " LEI]", fontNormalNoBold, sbrush, rectF1, strFormat)
                                Else
                                    e.Graphics.DrawString(CDbl(sArr(nPs)).ToString(General.sZecimale), fontNormalNoBold, sbrush, rectF1, strFormat)
                                End If
                            End If
                        Else
                            e.Graphics.DrawString(CDbl(sArr(nPs)).ToString(General.sZecimale), fontNormalNoBold, sbrush, rectF1, strFormat)
                        End If

                        ' Jumps over field 4 to field 5, the VAT rate text, for the rate column.
                        ' The following step goes back to field 4.
                        nPs = nPs + 2

                        'Cota TVA
                        rectF1 = New RectangleF(nLeft + 340, nTop + 125 + (nBuc - 1) * nInaltimeLinie, 80, nInaltimeLinie)
                        e.Graphics.DrawString(sArr(nPs), fontNormalNoBold, sbrush, rectF1, strFormat)
                        ' Back to field 4, the line value. From here field 3 is at nPs − 1 and
                        ' field 2 at nPs − 2.
                        nPs = nPs - 1

                        'Valoarea
                        rectF1 = New RectangleF(nLeft + 420, nTop + 125 + (nBuc - 1) * nInaltimeLinie, 80, nInaltimeLinie)
                        If Not (dgvInvoices.SelectedCells(28).Value.ToString = 1) Then
                            If bTiparesteDoarLEI = True Then 'Doar LEI
                                ' Only-LEI value: the unit price in LEI is first rounded through
                                ' sZecimale, then multiplied by the quantity and formatted again.
                                ' With "0.00", price 12.40, rate 4.97 and quantity 3 give 61.63 ×
                                ' 3 = 184.89.
                                e.Graphics.DrawString((CDbl((CDbl(sArr(nPs - 1)) * CDbl(dgvInvoices.SelectedCells(28).Value.ToString)).ToString(General.sZecimale)) * CDbl(sArr(nPs - 2))).ToString(General.sZecimale), fontNormalNoBold, sbrush, rectF1, strFormat)
                            Else
                                If bTiparesteLaCota = True Then 'Echivalenta in LEI
                                    e.Graphics.DrawString(CDbl(sArr(nPs)).ToString(General.sZecimale) & " " & dgvInvoices.SelectedCells(27).Value.ToString & vbCrLf & "[" & (CDbl(sArr(nPs)) * CDbl(dgvInvoices.SelectedCells(28).Value.ToString)).ToString(General.sZecimale) & " LEI]", fontNormalNoBold, sbrush, rectF1, strFormat)
                                Else
                                    e.Graphics.DrawString(CDbl(sArr(nPs)).ToString(General.sZecimale), fontNormalNoBold, sbrush, rectF1, strFormat)
                                End If
                            End If
                        Else
                            e.Graphics.DrawString(CDbl(sArr(nPs)).ToString(General.sZecimale), fontNormalNoBold, sbrush, rectF1, strFormat)
                        End If

                        ' The net LEI total adds each line value × rate after rounding it through
                        ' sZecimale (ToString, then CDbl with the current culture). With "0.00",
                        ' 33.33 × 4.9751 = 165.820083 adds 165.82.
                        If Not (dgvInvoices.SelectedCells(28).Value.ToString = 1) Then
                            nTotalFaraTVA_LEI = nTotalFaraTVA_LEI + CDbl((CDbl(sArr(nPs)) * CDbl(dgvInvoices.SelectedCells(28).Value.ToString)).ToString(General.sZecimale))
                        End If
                        ' The currency net total always adds field 4 unconverted, whatever the
                        ' print mode.
                        nTotalFaraTVA_Cota = nTotalFaraTVA_Cota + CDbl(sArr(nPs))
                        ' Moves to field 6, the VAT amount. The rate text is now at nPs − 1 and
                        ' the line value at nPs − 2.
                        nPs = nPs + 2

                        'Valoarea T.V.A
                        rectF1 = New RectangleF(nLeft + 500, nTop + 125 + (nBuc - 1) * nInaltimeLinie, 80, nInaltimeLinie)
                        ' Only-LEI VAT is recomputed as line value × rate × the percentage matched
                        ' from the rate text. It is not converted from the stored VAT amount in
                        ' field 6.
                        If Not (dgvInvoices.SelectedCells(28).Value.ToString = 1) Then
                            If bTiparesteDoarLEI = True Then 'Doar LEI
                                ' The rate text must match exactly, such as "19%". Any other text,
                                ' for example "19 %" or "0%", falls to Case Else, which converts
                                ' the stored VAT amount by the rate instead.
                                Select Case sArr(nPs - 1)
                                    Case "5%"
                                        e.Graphics.DrawString((CDbl(sArr(nPs - 2)) * CDbl(dgvInvoices.SelectedCells(28).Value.ToString) * 0.05).ToString(General.sZecimale), fontNormalNoBold, sbrush, rectF1, strFormat)
                                        ' The full unrounded product is added. For example, 33.33
                                        ' × 4.9751 × 0.19 = 31.50581577 goes into nTotalTVA_LEI in
                                        ' full, even though it prints as 31.51 with "0.00".
                                        nTotalTVA_LEI = nTotalTVA_LEI + CDbl(sArr(nPs - 2)) * CDbl(dgvInvoices.SelectedCells(28).Value.ToString) * 0.05
                                    Case "9%"
                                        e.Graphics.DrawString((CDbl(sArr(nPs - 2)) * CDbl(dgvInvoices.SelectedCells(28).Value.ToString) * 0.09).ToString(General.sZecimale), fontNormalNoBold, sbrush, rectF1, strFormat)
                                        nTotalTVA_LEI = nTotalTVA_LEI + CDbl(sArr(nPs - 2)) * CDbl(dgvInvoices.SelectedCells(28).Value.ToString) * 0.09
                                    Case "19%"
                                        e.Graphics.DrawString((CDbl(sArr(nPs - 2)) * CDbl(dgvInvoices.SelectedCells(28).Value.ToString) * 0.19).ToString(General.sZecimale), fontNormalNoBold, sbrush, rectF1, strFormat)
                                        nTotalTVA_LEI = nTotalTVA_LEI + CDbl(sArr(nPs - 2)) * CDbl(dgvInvoices.SelectedCells(28).Value.ToString) * 0.19
                                    Case "20%"
                                        e.Graphics.DrawString((CDbl(sArr(nPs - 2)) * CDbl(dgvInvoices.SelectedCells(28).Value.ToString) * 0.2).ToString(General.sZecimale), fontNormalNoBold, sbrush, rectF1, strFormat)
                                        nTotalTVA_LEI = nTotalTVA_LEI + CDbl(sArr(nPs - 2)) * CDbl(dgvInvoices.SelectedCells(28).Value.ToString) * 0.2
                                    Case "24%"
                                        e.Graphics.DrawString((CDbl(sArr(nPs - 2)) * CDbl(dgvInvoices.SelectedCells(28).Value.ToString) * 0.24).ToString(General.sZecimale), fontNormalNoBold, sbrush, rectF1, strFormat)
                                        nTotalTVA_LEI = nTotalTVA_LEI + CDbl(sArr(nPs - 2)) * CDbl(dgvInvoices.SelectedCells(28).Value.ToString) * 0.24
                                    Case Else
                                        e.Graphics.DrawString((CDbl(sArr(nPs)) * CDbl(dgvInvoices.SelectedCells(28).Value.ToString)).ToString(General.sZecimale), fontNormalNoBold, sbrush, rectF1, strFormat)
                                        nTotalTVA_LEI = nTotalTVA_LEI + CDbl(sArr(nPs)) * CDbl(dgvInvoices.SelectedCells(28).Value.ToString)
                                End Select
                            Else
                                ' Equivalence VAT shows the stored currency amount first and,
                                ' in brackets, the same LEI figure that only-LEI mode
                                ' computes. nTotalTVA_LEI gets that LEI figure unrounded.
                                If bTiparesteLaCota = True Then 'Echivalenta in LEI
                                    Select Case sArr(nPs - 1)
                                        Case "5%"
                                            e.Graphics.DrawString(CDbl(sArr(nPs)).ToString(General.sZecimale) & " " & dgvInvoices.SelectedCells(27).Value.ToString & vbCrLf & "[" & (CDbl(sArr(nPs - 2)) * CDbl(dgvInvoices.SelectedCells(28).Value.ToString) * 0.05).ToString(General.sZecimale) & " LEI]", fontNormalNoBold, sbrush, rectF1, strFormat)
                                            nTotalTVA_LEI = nTotalTVA_LEI + CDbl(sArr(nPs - 2)) * CDbl(dgvInvoices.SelectedCells(28).Value.ToString) * 0.05
                                        Case "9%"
                                            e.Graphics.DrawString(CDbl(sArr(nPs)).ToString(General.sZecimale) & " " & dgvInvoices.SelectedCells(27).Value.ToString & vbCrLf & "[" & (CDbl(sArr(nPs - 2)) * CDbl(dgvInvoices.SelectedCells(28).Value.ToString) * 0.09).ToString(General.sZecimale) & " LEI]", fontNormalNoBold, sbrush, rectF1, strFormat)
                                            nTotalTVA_LEI = nTotalTVA_LEI + CDbl(sArr(nPs - 2)) * CDbl(dgvInvoices.SelectedCells(28).Value.ToString) * 0.09
                                        Case "19%"
                                            e.Graphics.DrawString(CDbl(sArr(nPs)).ToString(General.sZecimale) & " " & dgvInvoices.SelectedCells(27).Value.ToString & vbCrLf & "[" & (CDbl(sArr(nPs - 2)) * CDbl(dgvInvoices.SelectedCells(28).Value.ToString) * 0.19).ToString(General.sZecimale) & " LEI]", fontNormalNoBold, sbrush, rectF1, strFormat)
                                            nTotalTVA_LEI = nTotalTVA_LEI + CDbl(sArr(nPs - 2)) * CDbl(dgvInvoices.SelectedCells(28).Value.ToString) * 0.19
                                        Case "20%"
                                            e.Graphics.DrawString(CDbl(sArr(nPs)).ToString(General.sZecimale) & " " & dgvInvoices.SelectedCells(27).Value.ToString & vbCrLf & "[" & (CDbl(sArr(nPs - 2)) * CDbl(dgvInvoices.SelectedCells(28).Value.ToString) * 0.2).ToString(General.sZecimale) & " LEI]", fontNormalNoBold, sbrush, rectF1, strFormat)
                                            nTotalTVA_LEI = nTotalTVA_LEI + CDbl(sArr(nPs - 2)) * CDbl(dgvInvoices.SelectedCells(28).Value.ToString) * 0.2
                                        Case "24%"
                                            e.Graphics.DrawString(CDbl(sArr(nPs)).ToString(General.sZecimale) & " " & dgvInvoices.SelectedCells(27).Value.ToString & vbCrLf & "[" & (CDbl(sArr(nPs - 2)) * CDbl(dgvInvoices.SelectedCells(28).Value.ToString) * 0.24).ToString(General.sZecimale) & " LEI]", fontNormalNoBold, sbrush, rectF1, strFormat)
                                            nTotalTVA_LEI = nTotalTVA_LEI + CDbl(sArr(nPs - 2)) * CDbl(dgvInvoices.SelectedCells(28).Value.ToString) * 0.24
                                        Case Else
                                            ' An unmatched rate text brackets field 6 × rate, the
                                            ' same fallback that only-LEI mode uses, and adds that
                                            ' unrounded figure.
                                            e.Graphics.DrawString(CDbl(sArr(nPs)).ToString(General.sZecimale) & " " & dgvInvoices.SelectedCells(27).Value.ToString & vbCrLf & "[" & (CDbl(sArr(nPs)) * CDbl(dgvInvoices.SelectedCells(28).Value.ToString)).ToString(General.sZecimale) & " LEI]", fontNormalNoBold, sbrush, rectF1, strFormat)
                                            nTotalTVA_LEI = nTotalTVA_LEI + CDbl(sArr(nPs)) * CDbl(dgvInvoices.SelectedCells(28).Value.ToString)
                                    End Select
                                Else
                                    ' With a rate other than 1 but neither LEI flag, the
                                    ' stored amount prints and nTotalTVA_LEI is not touched, just
                                    ' as when the rate is 1.
                                    e.Graphics.DrawString(CDbl(sArr(nPs)).ToString(General.sZecimale), fontNormalNoBold, sbrush, rectF1, strFormat)
                                End If
                            End If
                        Else
                            e.Graphics.DrawString(CDbl(sArr(nPs)).ToString(General.sZecimale), fontNormalNoBold, sbrush, rectF1, strFormat)
                        End If

                        ' The currency VAT total always adds field 6 as stored, whichever label
                        ' was printed.
                        nTotalTVA_Cota = nTotalTVA_Cota + CDbl(sArr(nPs))

                        ' Steps past field 6 to the next record's name, so nPs = 7 × nBuc before
                        ' the counter advances.
                        nPs = nPs + 1

                        ' Optional separator line, drawn at the top edge of each row, so row 1's
                        ' line lies on the box's upper edge. When the setting has text, CBool
                        ' throws unless it is boolean or numeric.
                        If settings.GetSetting("bLinieDespartitoare") <> "" Then
                            If CBool(settings.GetSetting("bLinieDespartitoare")) = True Then
                                ' Drawn in the same shifted, clipped space as the row text, so
                                ' only the current page's separators appear.
                                e.Graphics.DrawLine(nPen, nLeft, nTop + 125 + (nBuc - 1) * nInaltimeLinie, nLeft + 580, nTop + 125 + (nBuc - 1) * nInaltimeLinie)
                            End If
                        End If
                        nBuc = nBuc + 1
                    Loop Until nBuc > nMax
                    ' Restore removes the clip and the shift, so the footer below is drawn in page
                    ' coordinates and is not hidden by the box clip.
                    e.Graphics.Restore(stareGrafica)
                    ' Advances the shared page index for the next PrintPage call. This method
                    ' never resets it, so it has to be 0 whenever a new print or preview starts.
                    nPaginaCurenta += 1
                    ' More pages are requested while rows remain beyond those shown. With 7 rows
                    ' at 3 per page: 7 > 3 and 7 > 6 after pages 1 and 2, so more pages follow;
                    ' after page 3, 7 > 9 is false.
                    e.HasMorePages = nMax > nPaginaCurenta * nRanduriPePagina
                    ' The totals are complete here because the loop visited every record, not just
                    ' this page's slice.
                    GeneralTotal = nTotalFaraTVA_Cota + nTotalTVA_Cota
                    GeneralTotalLEI = nTotalFaraTVA_LEI + nTotalTVA_LEI

                    'Chenar semnaturi
                    strFormat.Alignment = StringAlignment.Near
                    ' Due-date strip, 580 wide and 25 high, from nTop + 195 to the footer top at
                    ' 220, filling the space the shorter product box left.
                    If sVencimentoPlata <> "" Then
                        rectF1 = New RectangleF(nLeft, nTop + nBottom - 25, 580, 25)
                        e.Graphics.DrawRectangle(nPen, System.Drawing.Rectangle.Truncate(rectF1))
                        e.Graphics.DrawString(sVencimentoPlata, fontNormalNoBold, sbrush, rectF1, strFormat)
                    End If
                    ' Footer boxes, each 100 high from nTop + 220: signature 0–100, expedition
                    ' 100–340, captions 340–420, amounts 420–580.
                    rectF1 = New RectangleF(nLeft, nTop + nBottom, 100, 100)
                    e.Graphics.DrawRectangle(nPen, System.Drawing.Rectangle.Truncate(rectF1))
                    e.Graphics.DrawString("Semnătura şi ştampila furnizorului", fontNormalNoBold, sbrush, rectF1, strFormat)

                    ' The "Întocmit de" block, in 6pt, fills the lower 40 units of the signature
                    ' box. It shows cell 29, then cell 30 with " seria " cell 31, " nr. " cell 32
                    ' and " CNP: " cell 33.
                    rectF1 = New RectangleF(nLeft, nTop + nBottom + 60, 100, 40)
                    e.Graphics.DrawString("Întocmit de:" & vbCrLf & dgvInvoices.SelectedCells(29).Value.ToString & vbCrLf & dgvInvoices.SelectedCells(30).Value.ToString & " seria " & dgvInvoices.SelectedCells(31).Value.ToString & " nr. " & dgvInvoices.SelectedCells(32).Value.ToString & " CNP: " & dgvInvoices.SelectedCells(33).Value.ToString, fontNormalNoBold1, sbrush, rectF1, strFormat)
                    rectF1 = New RectangleF(nLeft + 100, nTop + nBottom, 240, 100)
                    e.Graphics.DrawRectangle(nPen, System.Drawing.Rectangle.Truncate(rectF1))
                    ' Expedition details print when the setting is unset or true; the frame is
                    ' drawn either way. OrElse keeps CBool from running on empty text, which would
                    ' throw InvalidCastException.
                    If settings.GetSetting("bTiparesteInfoExpeditie") = "" OrElse CBool(settings.GetSetting("bTiparesteInfoExpeditie")) Then
                        ' Delegate, ID document, transport and shipping time from cells 12 to 18.
                        ' Cell 18 is formatted as dd.MM.yyyy HH:mm.
                        e.Graphics.DrawString("Date privind expediţia" & vbCrLf & "Numele delegatului " & dgvInvoices.SelectedCells(12).Value.ToString & vbCrLf & "B.I./C.I. seria " & dgvInvoices.SelectedCells(13).Value.ToString & " nr. " & dgvInvoices.SelectedCells(14).Value.ToString & vbCrLf & "eliberat(ă) de " & dgvInvoices.SelectedCells(15).Value.ToString & vbCrLf & "Mijlocul de transport " & dgvInvoices.SelectedCells(16).Value.ToString & " nr. " & dgvInvoices.SelectedCells(17).Value.ToString & vbCrLf & "Expedierea s-a făcut în prezenţa noastră la" & vbCrLf & "data de " & Format(dgvInvoices.SelectedCells(18).Value, "dd.MM.yyyy HH:mm"), fontNormalNoBold, sbrush, rectF1, strFormat)
                    End If

                    ' The 340–420 column is split into two 50-high boxes: "Total" above and
                    ' "Semnătura de primire" below.
                    rectF1 = New RectangleF(nLeft + 340, nTop + nBottom, 80, 50)
                    e.Graphics.DrawRectangle(nPen, System.Drawing.Rectangle.Truncate(rectF1))
                    e.Graphics.DrawString("Total", fontNormalNoBold, sbrush, rectF1, strFormat)
                    rectF1 = New RectangleF(nLeft + 340, nTop + nBottom + 50, 80, 50)
                    e.Graphics.DrawRectangle(nPen, System.Drawing.Rectangle.Truncate(rectF1))
                    e.Graphics.DrawString("Semnătura de primire", fontNormalNoBold, sbrush, rectF1, strFormat)

                    'TotalV
                    strFormat.Alignment = StringAlignment.Center
                    ' Net total under column 6, following the same three cases as the row values:
                    ' only-LEI shows nTotalFaraTVA_LEI, equivalence shows both figures, and every
                    ' other case shows the currency sum.
                    rectF1 = New RectangleF(nLeft + 420, nTop + nBottom, 80, 50)
                    e.Graphics.DrawRectangle(nPen, System.Drawing.Rectangle.Truncate(rectF1))
                    If Not (dgvInvoices.SelectedCells(28).Value.ToString = 1) Then
                        If bTiparesteDoarLEI = True Then 'Doar LEI
                            e.Graphics.DrawString(nTotalFaraTVA_LEI.ToString(General.sZecimale), fontNormalNoBold, sbrush, rectF1, strFormat)
                        Else
                            If bTiparesteLaCota = True Then 'Echivalenta in LEI
                                e.Graphics.DrawString(nTotalFaraTVA_Cota.ToString(General.sZecimale) & " " & dgvInvoices.SelectedCells(27).Value.ToString & vbCrLf & "[" & nTotalFaraTVA_LEI.ToString(General.sZecimale) & " LEI]", fontNormalNoBold, sbrush, rectF1, strFormat)
                            Else
                                e.Graphics.DrawString(nTotalFaraTVA_Cota.ToString(General.sZecimale), fontNormalNoBold, sbrush, rectF1, strFormat)
                            End If
                        End If
                    Else
                        e.Graphics.DrawString(nTotalFaraTVA_Cota.ToString(General.sZecimale), fontNormalNoBold, sbrush, rectF1, strFormat)
                    End If

                    rectF1 = New RectangleF(nLeft + 500, nTop + nBottom, 80, 50)
                    e.Graphics.DrawRectangle(nPen, System.Drawing.Rectangle.Truncate(rectF1))
                    ' The VAT total follows the same three cases, using nTotalTVA_Cota and nTotalTVA_LEI.
                    If Not (dgvInvoices.SelectedCells(28).Value.ToString = 1) Then
                        If bTiparesteDoarLEI = True Then 'Doar LEI
                            e.Graphics.DrawString(nTotalTVA_LEI.ToString(General.sZecimale), fontNormalNoBold, sbrush, rectF1, strFormat)
                        Else
                            If bTiparesteLaCota = True Then 'Echivalenta in LEI
                                e.Graphics.DrawString(nTotalTVA_Cota.ToString(General.sZecimale) & " " & dgvInvoices.SelectedCells(27).Value.ToString & vbCrLf & "[" & nTotalTVA_LEI.ToString(General.sZecimale) & " LEI]", fontNormalNoBold, sbrush, rectF1, strFormat)
                            Else
                                e.Graphics.DrawString(nTotalTVA_Cota.ToString(General.sZecimale), fontNormalNoBold, sbrush, rectF1, strFormat)
                            End If
                        End If
                    Else
                        e.Graphics.DrawString(nTotalTVA_Cota.ToString(General.sZecimale), fontNormalNoBold, sbrush, rectF1, strFormat)
                    End If

                    ' "Total de plată" spans both amount columns, 160 wide, in the lower half. The
                    ' amount is drawn 18 units lower, in bold 8pt, under the centred caption.
                    rectF1 = New RectangleF(nLeft + 420, nTop + nBottom + 50, 160, 50)
                    e.Graphics.DrawRectangle(nPen, System.Drawing.Rectangle.Truncate(rectF1))
                    e.Graphics.DrawString("Total de plată (col. 6 + col. 7)", fontNormalNoBold, sbrush, rectF1, strFormat)
                    rectF1 = New RectangleF(nLeft + 420, nTop + nBottom + 68, 160, 30)
                    ' Grand total. In equivalence mode, one line of value 100 at 19% and rate 4.97
                    ' gives 497.00 + 94.43 in LEI. With "0.00" it prints "119.00 EUR" and "[591.43
                    ' LEI]".
                    If Not (dgvInvoices.SelectedCells(28).Value.ToString = 1) Then
                        If bTiparesteDoarLEI = True Then 'Doar LEI
                            e.Graphics.DrawString(GeneralTotalLEI.ToString(General.sZecimale), fontAntet1, sbrush, rectF1, strFormat)
                        Else
                            If bTiparesteLaCota = True Then 'Echivalenta in LEI
                                e.Graphics.DrawString(GeneralTotal.ToString(General.sZecimale) & " " & dgvInvoices.SelectedCells(27).Value.ToString & vbCrLf & "[" & GeneralTotalLEI.ToString(General.sZecimale) & " LEI]", fontAntet1, sbrush, rectF1, strFormat)
                            Else
                                e.Graphics.DrawString(GeneralTotal.ToString(General.sZecimale), fontAntet1, sbrush, rectF1, strFormat)
                            End If
                        End If
                    Else
                        e.Graphics.DrawString(GeneralTotal.ToString(General.sZecimale), fontAntet1, sbrush, rectF1, strFormat)
                    End If

                    strFormat.Alignment = StringAlignment.Near
                Else
                    ' Single-rate layout: the rate column is dropped. The common rate from
                    ' GetCotaTVAUnica_Factura is printed under the number box at nTop + 78
                    ' instead. The name column widens from 140 to 220, so 30 + 220 + 40 + 50 + 80
                    ' + 80 + 80 still makes 580.
                    strFormat.Alignment = StringAlignment.Center
                    rectF1 = New RectangleF(nLeft + 210, nTop + 78, 160, 9)
                    e.Graphics.DrawString("Cotă TVA: " & General.GetCotaTVAUnica_Factura(dgvInvoices.SelectedCells(37).Value.ToString()), fontNormalNoBold, sbrush, rectF1, strFormat)
                    'Nr. crt.
                    rectF1 = New RectangleF(nLeft, nTop + 90, 30, 25)
                    e.Graphics.DrawRectangle(nPen, System.Drawing.Rectangle.Truncate(rectF1))
                    e.Graphics.DrawString("Nr. crt.", fontNormalNoBold, sbrush, rectF1, strFormat)

                    'denumire produse sau servicii
                    rectF1 = New RectangleF(nLeft + 30, nTop + 90, 220, 25)
                    e.Graphics.DrawRectangle(nPen, System.Drawing.Rectangle.Truncate(rectF1))
                    e.Graphics.DrawString("Denumirea produselor" & vbCrLf & "sau a serviciilor", fontNormalNoBold, sbrush, rectF1, strFormat)

                    'UM
                    rectF1 = New RectangleF(nLeft + 250, nTop + 90, 40, 25)
                    e.Graphics.DrawRectangle(nPen, System.Drawing.Rectangle.Truncate(rectF1))
                    e.Graphics.DrawString("U.M.", fontNormalNoBold, sbrush, rectF1, strFormat)

                    'Cantitate
                    rectF1 = New RectangleF(nLeft + 290, nTop + 90, 50, 25)
                    e.Graphics.DrawRectangle(nPen, System.Drawing.Rectangle.Truncate(rectF1))
                    e.Graphics.DrawString("Cantitatea", fontNormalNoBold, sbrush, rectF1, strFormat)

                    'Pret unitar
                    rectF1 = New RectangleF(nLeft + 340, nTop + 90, 80, 25)
                    e.Graphics.DrawRectangle(nPen, System.Drawing.Rectangle.Truncate(rectF1))
                    e.Graphics.DrawString("Preţ unitar" & vbCrLf & "(fără T.V.A.)", fontNormalNoBold, sbrush, rectF1, strFormat)

                    'Valoarea
                    rectF1 = New RectangleF(nLeft + 420, nTop + 90, 80, 25)
                    e.Graphics.DrawRectangle(nPen, System.Drawing.Rectangle.Truncate(rectF1))
                    e.Graphics.DrawString("Valoarea", fontNormalNoBold, sbrush, rectF1, strFormat)

                    'Valoarea T.V.A
                    rectF1 = New RectangleF(nLeft + 500, nTop + 90, 80, 25)
                    e.Graphics.DrawRectangle(nPen, System.Drawing.Rectangle.Truncate(rectF1))
                    e.Graphics.DrawString("Valoarea T.V.A.", fontNormalNoBold, sbrush, rectF1, strFormat)

                    rectF1 = New RectangleF(nLeft, nTop + 115, 30, 10)
                    e.Graphics.DrawRectangle(nPen, System.Drawing.Rectangle.Truncate(rectF1))
                    e.Graphics.DrawString("0", fontNormalNoBold1, sbrush, rectF1, strFormat)

                    rectF1 = New RectangleF(nLeft + 30, nTop + 115, 220, 10)
                    e.Graphics.DrawRectangle(nPen, System.Drawing.Rectangle.Truncate(rectF1))
                    e.Graphics.DrawString("1", fontNormalNoBold1, sbrush, rectF1, strFormat)

                    rectF1 = New RectangleF(nLeft + 250, nTop + 115, 40, 10)
                    e.Graphics.DrawRectangle(nPen, System.Drawing.Rectangle.Truncate(rectF1))
                    e.Graphics.DrawString("2", fontNormalNoBold1, sbrush, rectF1, strFormat)

                    rectF1 = New RectangleF(nLeft + 290, nTop + 115, 50, 10)
                    e.Graphics.DrawRectangle(nPen, System.Drawing.Rectangle.Truncate(rectF1))
                    e.Graphics.DrawString("3", fontNormalNoBold1, sbrush, rectF1, strFormat)

                    rectF1 = New RectangleF(nLeft + 340, nTop + 115, 80, 10)
                    e.Graphics.DrawRectangle(nPen, System.Drawing.Rectangle.Truncate(rectF1))
                    ' The numbering skips 5: after the price column "4" come "6 (3x4)" and "7",
                    ' keeping the same captions as the per-rate table.
                    e.Graphics.DrawString("4", fontNormalNoBold1, sbrush, rectF1, strFormat)

                    rectF1 = New RectangleF(nLeft + 420, nTop + 115, 80, 10)
                    e.Graphics.DrawRectangle(nPen, System.Drawing.Rectangle.Truncate(rectF1))
                    e.Graphics.DrawString("6 (3x4)", fontNormalNoBold1, sbrush, rectF1, strFormat)

                    rectF1 = New RectangleF(nLeft + 500, nTop + 115, 80, 10)
                    e.Graphics.DrawRectangle(nPen, System.Drawing.Rectangle.Truncate(rectF1))
                    e.Graphics.DrawString("7", fontNormalNoBold1, sbrush, rectF1, strFormat)

                    'Chenar produse
                    Dim nChenarHeight As Integer
                    If sVencimentoPlata <> "" Then
                        nChenarHeight = 70
                    Else
                        nChenarHeight = 95
                    End If

                    rectF1 = New RectangleF(nLeft, nTop + 125, 30, nChenarHeight)
                    e.Graphics.DrawRectangle(nPen, System.Drawing.Rectangle.Truncate(rectF1))
                    rectF1 = New RectangleF(nLeft + 30, nTop + 125, 220, nChenarHeight)
                    e.Graphics.DrawRectangle(nPen, System.Drawing.Rectangle.Truncate(rectF1))
                    rectF1 = New RectangleF(nLeft + 250, nTop + 125, 40, nChenarHeight)
                    e.Graphics.DrawRectangle(nPen, System.Drawing.Rectangle.Truncate(rectF1))
                    rectF1 = New RectangleF(nLeft + 290, nTop + 125, 50, nChenarHeight)
                    e.Graphics.DrawRectangle(nPen, System.Drawing.Rectangle.Truncate(rectF1))
                    rectF1 = New RectangleF(nLeft + 340, nTop + 125, 80, nChenarHeight)
                    e.Graphics.DrawRectangle(nPen, System.Drawing.Rectangle.Truncate(rectF1))
                    rectF1 = New RectangleF(nLeft + 420, nTop + 125, 80, nChenarHeight)
                    e.Graphics.DrawRectangle(nPen, System.Drawing.Rectangle.Truncate(rectF1))
                    rectF1 = New RectangleF(nLeft + 500, nTop + 125, 80, nChenarHeight)
                    e.Graphics.DrawRectangle(nPen, System.Drawing.Rectangle.Truncate(rectF1))

                    'Get Product Services
                    Dim sArr() As String
                    General.Get_PS_Factura(dgvInvoices.SelectedCells(37).Value.ToString())

                    nPs = 0
                    Dim nMax As Integer
                    sArr = DirectCast(General.arr.ToArray(GetType(String)), String())

                    nMax = sArr.Length / 7
                    nBuc = 1
                    ' With a due date and the default height of 24, Int(70 / 24) = 2 rows per page
                    ' and the clip is 48 high. A 5-product invoice then takes three pages.
                    Dim nRanduriPePagina As Integer = Math.Max(1, Int(nChenarHeight / nInaltimeLinie))
                    Dim stareGrafica = e.Graphics.Save()
                    e.Graphics.SetClip(New RectangleF(nLeft, nTop + 125, 580, nRanduriPePagina * nInaltimeLinie))
                    e.Graphics.TranslateTransform(0, -nPaginaCurenta * nRanduriPePagina * nInaltimeLinie)
                    Do
                        strFormat.Dispose()
                        strFormat = New StringFormat(StringFormatFlags.NoClip)
                        strFormat.Alignment = StringAlignment.Center
                        rectF1 = New RectangleF(nLeft, nTop + 125 + (nBuc - 1) * nInaltimeLinie, 30, nInaltimeLinie)
                        e.Graphics.DrawString(nBuc.ToString, fontNormalNoBold, sbrush, rectF1, strFormat)

                        strFormat.Dispose()
                        strFormat = New StringFormat(StringFormatFlags.NoClip)
                        strFormat.Alignment = StringAlignment.Near
                        rectF1 = New RectangleF(nLeft + 30, nTop + 125 + (nBuc - 1) * nInaltimeLinie, 220, nInaltimeLinie)
                        e.Graphics.DrawString(sArr(nPs), fontNormalNoBold, sbrush, rectF1, strFormat)
                        nPs = nPs + 1

                        'UM
                        strFormat.Dispose()
                        strFormat = New StringFormat(StringFormatFlags.NoClip)
                        strFormat.Alignment = StringAlignment.Center
                        rectF1 = New RectangleF(nLeft + 250, nTop + 125 + (nBuc - 1) * nInaltimeLinie, 40, nInaltimeLinie)
                        e.Graphics.DrawString(sArr(nPs), fontNormalNoBold, sbrush, rectF1, strFormat)
                        nPs = nPs + 1

                        'Cantitate
                        rectF1 = New RectangleF(nLeft + 290, nTop + 125 + (nBuc - 1) * nInaltimeLinie, 50, nInaltimeLinie)
                        e.Graphics.DrawString(sArr(nPs), fontNormalNoBold, sbrush, rectF1, strFormat)
                        nPs = nPs + 1

                        'Pret unitar
                        rectF1 = New RectangleF(nLeft + 340, nTop + 125 + (nBuc - 1) * nInaltimeLinie, 80, nInaltimeLinie)
                        If Not (dgvInvoices.SelectedCells(28).Value.ToString = 1) Then
                            If bTiparesteDoarLEI = True Then 'Doar LEI
                                e.Graphics.DrawString((CDbl(sArr(nPs)) * CDbl(dgvInvoices.SelectedCells(28).Value.ToString)).ToString(General.sZecimale), fontNormalNoBold, sbrush, rectF1, strFormat)
                            Else
                                If bTiparesteLaCota = True Then 'Echivalenta in LEI
                                    e.Graphics.DrawString(CDbl(sArr(nPs)).ToString(General.sZecimale) & " " & dgvInvoices.SelectedCells(27).Value.ToString & vbCrLf & "[" & (CDbl(sArr(nPs)) * CDbl(dgvInvoices.SelectedCells(28).Value.ToString)).ToString(General.sZecimale) & " LEI]", fontNormalNoBold, sbrush, rectF1, strFormat)
                                Else
                                    e.Graphics.DrawString(CDbl(sArr(nPs)).ToString(General.sZecimale), fontNormalNoBold, sbrush, rectF1, strFormat)
                                End If
                            End If
                        Else
                            e.Graphics.DrawString(CDbl(sArr(nPs)).ToString(General.sZecimale), fontNormalNoBold, sbrush, rectF1, strFormat)
                        End If

                        ' The +2 then −1 lands on field 4, the line value. In this layout the rate
                        ' text in field 5 is never printed.
                        nPs = nPs + 2
                        nPs = nPs - 1

                        'Valoarea
                        rectF1 = New RectangleF(nLeft + 420, nTop + 125 + (nBuc - 1) * nInaltimeLinie, 80, nInaltimeLinie)
                        If Not (dgvInvoices.SelectedCells(28).Value.ToString = 1) Then
                            If bTiparesteDoarLEI = True Then 'Doar LEI
                                ' Only-LEI value, as in the per-rate table: the rounded LEI unit
                                ' price (field 3, at nPs − 1) times the quantity (field 2, at nPs
                                ' − 2).
                                e.Graphics.DrawString((CDbl((CDbl(sArr(nPs - 1)) * CDbl(dgvInvoices.SelectedCells(28).Value.ToString)).ToString(General.sZecimale)) * CDbl(sArr(nPs - 2))).ToString(General.sZecimale), fontNormalNoBold, sbrush, rectF1, strFormat)
                            Else
                                If bTiparesteLaCota = True Then 'Echivalenta in LEI
                                    e.Graphics.DrawString(CDbl(sArr(nPs)).ToString(General.sZecimale) & " " & dgvInvoices.SelectedCells(27).Value.ToString & vbCrLf & "[" & (CDbl(sArr(nPs)) * CDbl(dgvInvoices.SelectedCells(28).Value.ToString)).ToString(General.sZecimale) & " LEI]", fontNormalNoBold, sbrush, rectF1, strFormat)
                                Else
                                    e.Graphics.DrawString(CDbl(sArr(nPs)).ToString(General.sZecimale), fontNormalNoBold, sbrush, rectF1, strFormat)
                                End If
                            End If
                        Else
                            e.Graphics.DrawString(CDbl(sArr(nPs)).ToString(General.sZecimale), fontNormalNoBold, sbrush, rectF1, strFormat)
                        End If

                        If Not (dgvInvoices.SelectedCells(28).Value.ToString = 1) Then
                            ' The net LEI total is rounded per line through sZecimale before it is
                            ' added, the same as in the per-rate table.
                            nTotalFaraTVA_LEI = nTotalFaraTVA_LEI + CDbl((CDbl(sArr(nPs)) * CDbl(dgvInvoices.SelectedCells(28).Value.ToString)).ToString(General.sZecimale))
                        End If
                        nTotalFaraTVA_Cota = nTotalFaraTVA_Cota + CDbl(sArr(nPs))
                        nPs = nPs + 2

                        'Valoarea T.V.A
                        rectF1 = New RectangleF(nLeft + 500, nTop + 125 + (nBuc - 1) * nInaltimeLinie, 80, nInaltimeLinie)
                        If Not (dgvInvoices.SelectedCells(28).Value.ToString = 1) Then
                            If bTiparesteDoarLEI = True Then 'Doar LEI
                                ' The rate column is hidden, but each line's own rate text in
                                ' field 5 still selects the percentage here, not the single rate
                                ' printed in the header.
                                Select Case sArr(nPs - 1)
                                    Case "5%"
                                        e.Graphics.DrawString((CDbl(sArr(nPs - 2)) * CDbl(dgvInvoices.SelectedCells(28).Value.ToString) * 0.05).ToString(General.sZecimale), fontNormalNoBold, sbrush, rectF1, strFormat)
                                        nTotalTVA_LEI = nTotalTVA_LEI + CDbl(sArr(nPs - 2)) * CDbl(dgvInvoices.SelectedCells(28).Value.ToString) * 0.05
                                    Case "9%"
                                        e.Graphics.DrawString((CDbl(sArr(nPs - 2)) * CDbl(dgvInvoices.SelectedCells(28).Value.ToString) * 0.09).ToString(General.sZecimale), fontNormalNoBold, sbrush, rectF1, strFormat)
                                        nTotalTVA_LEI = nTotalTVA_LEI + CDbl(sArr(nPs - 2)) * CDbl(dgvInvoices.SelectedCells(28).Value.ToString) * 0.09
                                    Case "19%"
                                        e.Graphics.DrawString((CDbl(sArr(nPs - 2)) * CDbl(dgvInvoices.SelectedCells(28).Value.ToString) * 0.19).ToString(General.sZecimale), fontNormalNoBold, sbrush, rectF1, strFormat)
                                        nTotalTVA_LEI = nTotalTVA_LEI + CDbl(sArr(nPs - 2)) * CDbl(dgvInvoices.SelectedCells(28).Value.ToString) * 0.19
                                    Case "20%"
                                        e.Graphics.DrawString((CDbl(sArr(nPs - 2)) * CDbl(dgvInvoices.SelectedCells(28).Value.ToString) * 0.2).ToString(General.sZecimale), fontNormalNoBold, sbrush, rectF1, strFormat)
                                        nTotalTVA_LEI = nTotalTVA_LEI + CDbl(sArr(nPs - 2)) * CDbl(dgvInvoices.SelectedCells(28).Value.ToString) * 0.2
                                    Case "24%"
                                        e.Graphics.DrawString((CDbl(sArr(nPs - 2)) * CDbl(dgvInvoices.SelectedCells(28).Value.ToString) * 0.24).ToString(General.sZecimale), fontNormalNoBold, sbrush, rectF1, strFormat)
                                        nTotalTVA_LEI = nTotalTVA_LEI + CDbl(sArr(nPs - 2)) * CDbl(dgvInvoices.SelectedCells(28).Value.ToString) * 0.24
                                    Case Else
                                        e.Graphics.DrawString((CDbl(sArr(nPs)) * CDbl(dgvInvoices.SelectedCells(28).Value.ToString)).ToString(General.sZecimale), fontNormalNoBold, sbrush, rectF1, strFormat)
                                        nTotalTVA_LEI = nTotalTVA_LEI + CDbl(sArr(nPs)) * CDbl(dgvInvoices.SelectedCells(28).Value.ToString)
                                End Select
                            Else
                                If bTiparesteLaCota = True Then 'Echivalenta in LEI
                                    Select Case sArr(nPs - 1)
                                        Case "5%"
                                            e.Graphics.DrawString(CDbl(sArr(nPs)).ToString(General.sZecimale) & " " & dgvInvoices.SelectedCells(27).Value.ToString & vbCrLf & "[" & (CDbl(sArr(nPs - 2)) * CDbl(dgvInvoices.SelectedCells(28).Value.ToString) * 0.05).ToString(General.sZecimale) & " LEI]", fontNormalNoBold, sbrush, rectF1, strFormat)
                                            nTotalTVA_LEI = nTotalTVA_LEI + CDbl(sArr(nPs - 2)) * CDbl(dgvInvoices.SelectedCells(28).Value.ToString) * 0.05
                                        Case "9%"
                                            e.Graphics.DrawString(CDbl(sArr(nPs)).ToString(General.sZecimale) & " " & dgvInvoices.SelectedCells(27).Value.ToString & vbCrLf & "[" & (CDbl(sArr(nPs - 2)) * CDbl(dgvInvoices.SelectedCells(28).Value.ToString) * 0.09).ToString(General.sZecimale) & " LEI]", fontNormalNoBold, sbrush, rectF1, strFormat)
                                            nTotalTVA_LEI = nTotalTVA_LEI + CDbl(sArr(nPs - 2)) * CDbl(dgvInvoices.SelectedCells(28).Value.ToString) * 0.09
                                        Case "19%"
                                            e.Graphics.DrawString(CDbl(sArr(nPs)).ToString(General.sZecimale) & " " & dgvInvoices.SelectedCells(27).Value.ToString & vbCrLf & "[" & (CDbl(sArr(nPs - 2)) * CDbl(dgvInvoices.SelectedCells(28).Value.ToString) * 0.19).ToString(General.sZecimale) & " LEI]", fontNormalNoBold, sbrush, rectF1, strFormat)
                                            nTotalTVA_LEI = nTotalTVA_LEI + CDbl(sArr(nPs - 2)) * CDbl(dgvInvoices.SelectedCells(28).Value.ToString) * 0.19
                                        Case "20%"
                                            e.Graphics.DrawString(CDbl(sArr(nPs)).ToString(General.sZecimale) & " " & dgvInvoices.SelectedCells(27).Value.ToString & vbCrLf & "[" & (CDbl(sArr(nPs - 2)) * CDbl(dgvInvoices.SelectedCells(28).Value.ToString) * 0.2).ToString(General.sZecimale) & " LEI]", fontNormalNoBold, sbrush, rectF1, strFormat)
                                            nTotalTVA_LEI = nTotalTVA_LEI + CDbl(sArr(nPs - 2)) * CDbl(dgvInvoices.SelectedCells(28).Value.ToString) * 0.2
                                        Case "24%"
                                            e.Graphics.DrawString(CDbl(sArr(nPs)).ToString(General.sZecimale) & " " & dgvInvoices.SelectedCells(27).Value.ToString & vbCrLf & "[" & (CDbl(sArr(nPs - 2)) * CDbl(dgvInvoices.SelectedCells(28).Value.ToString) * 0.24).ToString(General.sZecimale) & " LEI]", fontNormalNoBold, sbrush, rectF1, strFormat)
                                            nTotalTVA_LEI = nTotalTVA_LEI + CDbl(sArr(nPs - 2)) * CDbl(dgvInvoices.SelectedCells(28).Value.ToString) * 0.24
                                        Case Else
                                            e.Graphics.DrawString(CDbl(sArr(nPs)).ToString(General.sZecimale) & " " & dgvInvoices.SelectedCells(27).Value.ToString & vbCrLf & "[" & (CDbl(sArr(nPs)) * CDbl(dgvInvoices.SelectedCells(28).Value.ToString)).ToString(General.sZecimale) & " LEI]", fontNormalNoBold, sbrush, rectF1, strFormat)
                                            nTotalTVA_LEI = nTotalTVA_LEI + CDbl(sArr(nPs)) * CDbl(dgvInvoices.SelectedCells(28).Value.ToString)
                                    End Select
                                Else
                                    ' With a rate other than 1 and neither LEI flag, the stored
                                    ' VAT amount prints in the invoice currency.
                                    e.Graphics.DrawString(CDbl(sArr(nPs)).ToString(General.sZecimale), fontNormalNoBold, sbrush, rectF1, strFormat)
                                End If
                            End If
                        Else
                            e.Graphics.DrawString(CDbl(sArr(nPs)).ToString(General.sZecimale), fontNormalNoBold, sbrush, rectF1, strFormat)
                        End If

                        nTotalTVA_Cota = nTotalTVA_Cota + CDbl(sArr(nPs))

                        nPs = nPs + 1

                        If settings.GetSetting("bLinieDespartitoare") <> "" Then
                            If CBool(settings.GetSetting("bLinieDespartitoare")) = True Then
                                e.Graphics.DrawLine(nPen, nLeft, nTop + 125 + (nBuc - 1) * nInaltimeLinie, nLeft + 580, nTop + 125 + (nBuc - 1) * nInaltimeLinie)
                            End If
                        End If
                        nBuc = nBuc + 1
                    Loop Until nBuc > nMax
                    ' Clip and shift are removed before the footer; the paging test below uses
                    ' this layout's own rows-per-page value.
                    e.Graphics.Restore(stareGrafica)
                    nPaginaCurenta += 1
                    e.HasMorePages = nMax > nPaginaCurenta * nRanduriPePagina
                    GeneralTotal = nTotalFaraTVA_Cota + nTotalTVA_Cota
                    GeneralTotalLEI = nTotalFaraTVA_LEI + nTotalTVA_LEI

                    'Chenar semnaturi
                    strFormat.Alignment = StringAlignment.Near
                    ' The footer geometry matches the per-rate narrow layout: strip, signature,
                    ' expedition, captions and three amount boxes at the same offsets.
                    If sVencimentoPlata <> "" Then
                        rectF1 = New RectangleF(nLeft, nTop + nBottom - 25, 580, 25)
                        e.Graphics.DrawRectangle(nPen, System.Drawing.Rectangle.Truncate(rectF1))
                        e.Graphics.DrawString(sVencimentoPlata, fontNormalNoBold, sbrush, rectF1, strFormat)
                    End If
                    rectF1 = New RectangleF(nLeft, nTop + nBottom, 100, 100)
                    e.Graphics.DrawRectangle(nPen, System.Drawing.Rectangle.Truncate(rectF1))
                    e.Graphics.DrawString("Semnătura şi ştampila furnizorului", fontNormalNoBold, sbrush, rectF1, strFormat)

                    rectF1 = New RectangleF(nLeft, nTop + nBottom + 60, 100, 40)
                    e.Graphics.DrawString("Întocmit de:" & vbCrLf & dgvInvoices.SelectedCells(29).Value.ToString & vbCrLf & dgvInvoices.SelectedCells(30).Value.ToString & " seria " & dgvInvoices.SelectedCells(31).Value.ToString & " nr. " & dgvInvoices.SelectedCells(32).Value.ToString & " CNP: " & dgvInvoices.SelectedCells(33).Value.ToString, fontNormalNoBold1, sbrush, rectF1, strFormat)
                    rectF1 = New RectangleF(nLeft + 100, nTop + nBottom, 240, 100)
                    e.Graphics.DrawRectangle(nPen, System.Drawing.Rectangle.Truncate(rectF1))
                    If settings.GetSetting("bTiparesteInfoExpeditie") = "" OrElse CBool(settings.GetSetting("bTiparesteInfoExpeditie")) Then
                        e.Graphics.DrawString("Date privind expediţia" & vbCrLf & "Numele delegatului " & dgvInvoices.SelectedCells(12).Value.ToString & vbCrLf & "B.I./C.I. seria " & dgvInvoices.SelectedCells(13).Value.ToString & " nr. " & dgvInvoices.SelectedCells(14).Value.ToString & vbCrLf & "eliberat(ă) de " & dgvInvoices.SelectedCells(15).Value.ToString & vbCrLf & "Mijlocul de transport " & dgvInvoices.SelectedCells(16).Value.ToString & " nr. " & dgvInvoices.SelectedCells(17).Value.ToString & vbCrLf & "Expedierea s-a făcut în prezenţa noastră la" & vbCrLf & "data de " & Format(dgvInvoices.SelectedCells(18).Value, "dd.MM.yyyy HH:mm"), fontNormalNoBold, sbrush, rectF1, strFormat)
                    End If

                    rectF1 = New RectangleF(nLeft + 340, nTop + nBottom, 80, 50)
                    e.Graphics.DrawRectangle(nPen, System.Drawing.Rectangle.Truncate(rectF1))
                    e.Graphics.DrawString("Total", fontNormalNoBold, sbrush, rectF1, strFormat)
                    rectF1 = New RectangleF(nLeft + 340, nTop + nBottom + 50, 80, 50)
                    e.Graphics.DrawRectangle(nPen, System.Drawing.Rectangle.Truncate(rectF1))
                    e.Graphics.DrawString("Semnătura de primire", fontNormalNoBold, sbrush, rectF1, strFormat)

                    'TotalV
                    strFormat.Alignment = StringAlignment.Center
                    rectF1 = New RectangleF(nLeft + 420, nTop + nBottom, 80, 50)
                    e.Graphics.DrawRectangle(nPen, System.Drawing.Rectangle.Truncate(rectF1))
                    If Not (dgvInvoices.SelectedCells(28).Value.ToString = 1) Then
                        If bTiparesteDoarLEI = True Then 'Doar LEI
                            e.Graphics.DrawString(nTotalFaraTVA_LEI.ToString(General.sZecimale), fontNormalNoBold, sbrush, rectF1, strFormat)
                        Else
                            If bTiparesteLaCota = True Then 'Echivalenta in LEI
                                e.Graphics.DrawString(nTotalFaraTVA_Cota.ToString(General.sZecimale) & " " & dgvInvoices.SelectedCells(27).Value.ToString & vbCrLf & "[" & nTotalFaraTVA_LEI.ToString(General.sZecimale) & " LEI]", fontNormalNoBold, sbrush, rectF1, strFormat)
                            Else
                                e.Graphics.DrawString(nTotalFaraTVA_Cota.ToString(General.sZecimale), fontNormalNoBold, sbrush, rectF1, strFormat)
                            End If
                        End If
                    Else
                        e.Graphics.DrawString(nTotalFaraTVA_Cota.ToString(General.sZecimale), fontNormalNoBold, sbrush, rectF1, strFormat)
                    End If

                    rectF1 = New RectangleF(nLeft + 500, nTop + nBottom, 80, 50)
                    e.Graphics.DrawRectangle(nPen, System.Drawing.Rectangle.Truncate(rectF1))
                    If Not (dgvInvoices.SelectedCells(28).Value.ToString = 1) Then
                        If bTiparesteDoarLEI = True Then 'Doar LEI
                            e.Graphics.DrawString(nTotalTVA_LEI.ToString(General.sZecimale), fontNormalNoBold, sbrush, rectF1, strFormat)
                        Else
                            If bTiparesteLaCota = True Then 'Echivalenta in LEI
                                e.Graphics.DrawString(nTotalTVA_Cota.ToString(General.sZecimale) & " " & dgvInvoices.SelectedCells(27).Value.ToString & vbCrLf & "[" & nTotalTVA_LEI.ToString(General.sZecimale) & " LEI]", fontNormalNoBold, sbrush, rectF1, strFormat)
                            Else
                                e.Graphics.DrawString(nTotalTVA_Cota.ToString(General.sZecimale), fontNormalNoBold, sbrush, rectF1, strFormat)
                            End If
                        End If
                    Else
                        e.Graphics.DrawString(nTotalTVA_Cota.ToString(General.sZecimale), fontNormalNoBold, sbrush, rectF1, strFormat)
                    End If

                    rectF1 = New RectangleF(nLeft + 420, nTop + nBottom + 50, 160, 50)
                    e.Graphics.DrawRectangle(nPen, System.Drawing.Rectangle.Truncate(rectF1))
                    e.Graphics.DrawString("Total de plată (col. 6 + col. 7)", fontNormalNoBold, sbrush, rectF1, strFormat)
                    rectF1 = New RectangleF(nLeft + 420, nTop + nBottom + 68, 160, 30)
                    If Not (dgvInvoices.SelectedCells(28).Value.ToString = 1) Then
                        If bTiparesteDoarLEI = True Then 'Doar LEI
                            e.Graphics.DrawString(GeneralTotalLEI.ToString(General.sZecimale), fontAntet1, sbrush, rectF1, strFormat)
                        Else
                            If bTiparesteLaCota = True Then 'Echivalenta in LEI
                                e.Graphics.DrawString(GeneralTotal.ToString(General.sZecimale) & " " & dgvInvoices.SelectedCells(27).Value.ToString & vbCrLf & "[" & GeneralTotalLEI.ToString(General.sZecimale) & " LEI]", fontAntet1, sbrush, rectF1, strFormat)
                            Else
                                e.Graphics.DrawString(GeneralTotal.ToString(General.sZecimale), fontAntet1, sbrush, rectF1, strFormat)
                            End If
                        End If
                    Else
                        e.Graphics.DrawString(GeneralTotal.ToString(General.sZecimale), fontAntet1, sbrush, rectF1, strFormat)
                    End If

                    strFormat.Alignment = StringAlignment.Near
                End If
            Else
                ' Wide per-rate layout with widths 40, 142, 40, 80, 112, 112, 112, 112, which add
                ' up to 750. The signature image stays at the same place as in the narrow table.
                nBottom = 220

                e.Graphics.DrawImage(InfoFirma.GetImageFromDatabase("SemnaturaStampila"), New RectangleF(nLeft, nTop + nBottom - 36, 140, 136))

                If Not General.IsCotaUnicaTVA_Factura(dgvInvoices.SelectedCells(37).Value.ToString) Then
                    'Nr. crt.
                    rectF1 = New RectangleF(nLeft, nTop + 90, 40, 25)
                    e.Graphics.DrawRectangle(nPen, System.Drawing.Rectangle.Truncate(rectF1))
                    e.Graphics.DrawString("Nr. crt.", fontNormalNoBold, sbrush, rectF1, strFormat)

                    'denumire produse sau servicii
                    rectF1 = New RectangleF(nLeft + 40, nTop + 90, 142, 25)
                    e.Graphics.DrawRectangle(nPen, System.Drawing.Rectangle.Truncate(rectF1))
                    e.Graphics.DrawString("Denumirea produselor" & vbCrLf & "sau a serviciilor", fontNormalNoBold, sbrush, rectF1, strFormat)

                    'UM
                    rectF1 = New RectangleF(nLeft + 182, nTop + 90, 40, 25)
                    e.Graphics.DrawRectangle(nPen, System.Drawing.Rectangle.Truncate(rectF1))
                    e.Graphics.DrawString("U.M.", fontNormalNoBold, sbrush, rectF1, strFormat)

                    'Cantitate
                    rectF1 = New RectangleF(nLeft + 222, nTop + 90, 80, 25)
                    e.Graphics.DrawRectangle(nPen, System.Drawing.Rectangle.Truncate(rectF1))
                    e.Graphics.DrawString("Cantitatea", fontNormalNoBold, sbrush, rectF1, strFormat)

                    'Pret unitar
                    rectF1 = New RectangleF(nLeft + 302, nTop + 90, 112, 25)
                    e.Graphics.DrawRectangle(nPen, System.Drawing.Rectangle.Truncate(rectF1))
                    e.Graphics.DrawString("Preţ unitar" & vbCrLf & "(fără T.V.A.)", fontNormalNoBold, sbrush, rectF1, strFormat)

                    'Cota TVA
                    rectF1 = New RectangleF(nLeft + 414, nTop + 90, 112, 25)
                    e.Graphics.DrawRectangle(nPen, System.Drawing.Rectangle.Truncate(rectF1))
                    e.Graphics.DrawString("Cota T.V.A.", fontNormalNoBold, sbrush, rectF1, strFormat)

                    'Valoarea
                    rectF1 = New RectangleF(nLeft + 526, nTop + 90, 112, 25)
                    e.Graphics.DrawRectangle(nPen, System.Drawing.Rectangle.Truncate(rectF1))
                    e.Graphics.DrawString("Valoarea", fontNormalNoBold, sbrush, rectF1, strFormat)

                    'Valoarea T.V.A
                    rectF1 = New RectangleF(nLeft + 638, nTop + 90, 112, 25)
                    e.Graphics.DrawRectangle(nPen, System.Drawing.Rectangle.Truncate(rectF1))
                    e.Graphics.DrawString("Valoarea T.V.A.", fontNormalNoBold, sbrush, rectF1, strFormat)

                    rectF1 = New RectangleF(nLeft, nTop + 115, 40, 10)
                    e.Graphics.DrawRectangle(nPen, System.Drawing.Rectangle.Truncate(rectF1))
                    e.Graphics.DrawString("0", fontNormalNoBold1, sbrush, rectF1, strFormat)

                    rectF1 = New RectangleF(nLeft + 40, nTop + 115, 142, 10)
                    e.Graphics.DrawRectangle(nPen, System.Drawing.Rectangle.Truncate(rectF1))
                    e.Graphics.DrawString("1", fontNormalNoBold1, sbrush, rectF1, strFormat)

                    rectF1 = New RectangleF(nLeft + 182, nTop + 115, 40, 10)
                    e.Graphics.DrawRectangle(nPen, System.Drawing.Rectangle.Truncate(rectF1))
                    e.Graphics.DrawString("2", fontNormalNoBold1, sbrush, rectF1, strFormat)

                    rectF1 = New RectangleF(nLeft + 222, nTop + 115, 80, 10)
                    e.Graphics.DrawRectangle(nPen, System.Drawing.Rectangle.Truncate(rectF1))
                    e.Graphics.DrawString("3", fontNormalNoBold1, sbrush, rectF1, strFormat)

                    rectF1 = New RectangleF(nLeft + 302, nTop + 115, 112, 10)
                    e.Graphics.DrawRectangle(nPen, System.Drawing.Rectangle.Truncate(rectF1))
                    e.Graphics.DrawString("4", fontNormalNoBold1, sbrush, rectF1, strFormat)

                    rectF1 = New RectangleF(nLeft + 414, nTop + 115, 112, 10)
                    e.Graphics.DrawRectangle(nPen, System.Drawing.Rectangle.Truncate(rectF1))
                    e.Graphics.DrawString("5", fontNormalNoBold1, sbrush, rectF1, strFormat)

                    rectF1 = New RectangleF(nLeft + 526, nTop + 115, 112, 10)
                    e.Graphics.DrawRectangle(nPen, System.Drawing.Rectangle.Truncate(rectF1))
                    e.Graphics.DrawString("6 (3x4)", fontNormalNoBold1, sbrush, rectF1, strFormat)

                    rectF1 = New RectangleF(nLeft + 638, nTop + 115, 112, 10)
                    e.Graphics.DrawRectangle(nPen, System.Drawing.Rectangle.Truncate(rectF1))
                    e.Graphics.DrawString("7", fontNormalNoBold1, sbrush, rectF1, strFormat)

                    'Chenar produse
                    Dim nChenarHeight As Integer
                    If sVencimentoPlata <> "" Then
                        nChenarHeight = 70
                    Else
                        nChenarHeight = 95
                    End If

                    rectF1 = New RectangleF(nLeft, nTop + 125, 40, nChenarHeight)
                    e.Graphics.DrawRectangle(nPen, System.Drawing.Rectangle.Truncate(rectF1))
                    rectF1 = New RectangleF(nLeft + 40, nTop + 125, 142, nChenarHeight)
                    e.Graphics.DrawRectangle(nPen, System.Drawing.Rectangle.Truncate(rectF1))
                    rectF1 = New RectangleF(nLeft + 182, nTop + 125, 40, nChenarHeight)
                    e.Graphics.DrawRectangle(nPen, System.Drawing.Rectangle.Truncate(rectF1))
                    rectF1 = New RectangleF(nLeft + 222, nTop + 125, 80, nChenarHeight)
                    e.Graphics.DrawRectangle(nPen, System.Drawing.Rectangle.Truncate(rectF1))
                    rectF1 = New RectangleF(nLeft + 302, nTop + 125, 112, nChenarHeight)
                    e.Graphics.DrawRectangle(nPen, System.Drawing.Rectangle.Truncate(rectF1))
                    rectF1 = New RectangleF(nLeft + 414, nTop + 125, 112, nChenarHeight)
                    e.Graphics.DrawRectangle(nPen, System.Drawing.Rectangle.Truncate(rectF1))
                    rectF1 = New RectangleF(nLeft + 526, nTop + 125, 112, nChenarHeight)
                    e.Graphics.DrawRectangle(nPen, System.Drawing.Rectangle.Truncate(rectF1))
                    rectF1 = New RectangleF(nLeft + 638, nTop + 125, 112, nChenarHeight)
                    e.Graphics.DrawRectangle(nPen, System.Drawing.Rectangle.Truncate(rectF1))

                    'Get Product Services
                    Dim sArr() As String
                    General.Get_PS_Factura(dgvInvoices.SelectedCells(37).Value.ToString())

                    nPs = 0
                    Dim nMax As Integer
                    sArr = DirectCast(General.arr.ToArray(GetType(String)), String())

                    nMax = sArr.Length / 7
                    nBuc = 1
                    ' With a setting of 1 (a height of 12), Int(95 / 12) = 7 rows fit and the clip
                    ' is 84 high. Ten products then take two pages.
                    Dim nRanduriPePagina As Integer = Math.Max(1, Int(nChenarHeight / nInaltimeLinie))
                    Dim stareGrafica = e.Graphics.Save()
                    ' The clip spans the full 750 width of the wide table.
                    e.Graphics.SetClip(New RectangleF(nLeft, nTop + 125, 750, nRanduriPePagina * nInaltimeLinie))
                    e.Graphics.TranslateTransform(0, -nPaginaCurenta * nRanduriPePagina * nInaltimeLinie)
                    Do
                        strFormat.Dispose()
                        strFormat = New StringFormat(StringFormatFlags.NoClip)
                        strFormat.Alignment = StringAlignment.Center
                        rectF1 = New RectangleF(nLeft, nTop + 125 + (nBuc - 1) * nInaltimeLinie, 40, nInaltimeLinie)
                        e.Graphics.DrawString(nBuc.ToString, fontNormalNoBold, sbrush, rectF1, strFormat)

                        strFormat.Dispose()
                        strFormat = New StringFormat(StringFormatFlags.NoClip)
                        strFormat.Alignment = StringAlignment.Near
                        rectF1 = New RectangleF(nLeft + 40, nTop + 125 + (nBuc - 1) * nInaltimeLinie, 142, nInaltimeLinie)
                        e.Graphics.DrawString(sArr(nPs), fontNormalNoBold, sbrush, rectF1, strFormat)
                        nPs = nPs + 1

                        'UM
                        strFormat.Dispose()
                        strFormat = New StringFormat(StringFormatFlags.NoClip)
                        strFormat.Alignment = StringAlignment.Center
                        rectF1 = New RectangleF(nLeft + 182, nTop + 125 + (nBuc - 1) * nInaltimeLinie, 40, nInaltimeLinie)
                        e.Graphics.DrawString(sArr(nPs), fontNormalNoBold, sbrush, rectF1, strFormat)
                        nPs = nPs + 1

                        'Cantitate
                        rectF1 = New RectangleF(nLeft + 222, nTop + 125 + (nBuc - 1) * nInaltimeLinie, 80, nInaltimeLinie)
                        e.Graphics.DrawString(sArr(nPs), fontNormalNoBold, sbrush, rectF1, strFormat)
                        nPs = nPs + 1

                        'Pret unitar
                        rectF1 = New RectangleF(nLeft + 302, nTop + 125 + (nBuc - 1) * nInaltimeLinie, 112, nInaltimeLinie)
                        If Not (dgvInvoices.SelectedCells(28).Value.ToString = 1) Then
                            If bTiparesteDoarLEI = True Then 'Doar LEI
                                e.Graphics.DrawString((CDbl(sArr(nPs)) * CDbl(dgvInvoices.SelectedCells(28).Value.ToString)).ToString(General.sZecimale), fontNormalNoBold, sbrush, rectF1, strFormat)
                            Else
                                If bTiparesteLaCota = True Then 'Echivalenta in LEI
                                    e.Graphics.DrawString(CDbl(sArr(nPs)).ToString(General.sZecimale) & " " & dgvInvoices.SelectedCells(27).Value.ToString & vbCrLf & "[" & (CDbl(sArr(nPs)) * CDbl(dgvInvoices.SelectedCells(28).Value.ToString)).ToString(General.sZecimale) & " LEI]", fontNormalNoBold, sbrush, rectF1, strFormat)
                                Else
                                    e.Graphics.DrawString(CDbl(sArr(nPs)).ToString(General.sZecimale), fontNormalNoBold, sbrush, rectF1, strFormat)
                                End If
                            End If
                        Else
                            e.Graphics.DrawString(CDbl(sArr(nPs)).ToString(General.sZecimale), fontNormalNoBold, sbrush, rectF1, strFormat)
                        End If

                        nPs = nPs + 2

                        'Cota TVA
                        rectF1 = New RectangleF(nLeft + 414, nTop + 125 + (nBuc - 1) * nInaltimeLinie, 112, nInaltimeLinie)
                        e.Graphics.DrawString(sArr(nPs), fontNormalNoBold, sbrush, rectF1, strFormat)
                        nPs = nPs - 1

                        'Valoarea
                        rectF1 = New RectangleF(nLeft + 526, nTop + 125 + (nBuc - 1) * nInaltimeLinie, 112, nInaltimeLinie)
                        If Not (dgvInvoices.SelectedCells(28).Value.ToString = 1) Then
                            If bTiparesteDoarLEI = True Then 'Doar LEI
                                e.Graphics.DrawString((CDbl((CDbl(sArr(nPs - 1)) * CDbl(dgvInvoices.SelectedCells(28).Value.ToString)).ToString(General.sZecimale)) * CDbl(sArr(nPs - 2))).ToString(General.sZecimale), fontNormalNoBold, sbrush, rectF1, strFormat)
                            Else
                                If bTiparesteLaCota = True Then 'Echivalenta in LEI
                                    e.Graphics.DrawString(CDbl(sArr(nPs)).ToString(General.sZecimale) & " " & dgvInvoices.SelectedCells(27).Value.ToString & vbCrLf & "[" & (CDbl(sArr(nPs)) * CDbl(dgvInvoices.SelectedCells(28).Value.ToString)).ToString(General.sZecimale) & " LEI]", fontNormalNoBold, sbrush, rectF1, strFormat)
                                Else
                                    e.Graphics.DrawString(CDbl(sArr(nPs)).ToString(General.sZecimale), fontNormalNoBold, sbrush, rectF1, strFormat)
                                End If
                            End If
                        Else
                            e.Graphics.DrawString(CDbl(sArr(nPs)).ToString(General.sZecimale), fontNormalNoBold, sbrush, rectF1, strFormat)
                        End If

                        If Not (dgvInvoices.SelectedCells(28).Value.ToString = 1) Then
                            nTotalFaraTVA_LEI = nTotalFaraTVA_LEI + CDbl((CDbl(sArr(nPs)) * CDbl(dgvInvoices.SelectedCells(28).Value.ToString)).ToString(General.sZecimale))
                        End If
                        nTotalFaraTVA_Cota = nTotalFaraTVA_Cota + CDbl(sArr(nPs))
                        nPs = nPs + 2

                        'Valoarea T.V.A
                        rectF1 = New RectangleF(nLeft + 638, nTop + 125 + (nBuc - 1) * nInaltimeLinie, 112, nInaltimeLinie)
                        If Not (dgvInvoices.SelectedCells(28).Value.ToString = 1) Then
                            If bTiparesteDoarLEI = True Then 'Doar LEI
                                Select Case sArr(nPs - 1)
                                    ' The rate cases and fallback match the narrow per-rate table;
                                    ' only the cell positions differ.
                                    Case "5%"
                                        e.Graphics.DrawString((CDbl(sArr(nPs - 2)) * CDbl(dgvInvoices.SelectedCells(28).Value.ToString) * 0.05).ToString(General.sZecimale), fontNormalNoBold, sbrush, rectF1, strFormat)
                                        nTotalTVA_LEI = nTotalTVA_LEI + CDbl(sArr(nPs - 2)) * CDbl(dgvInvoices.SelectedCells(28).Value.ToString) * 0.05
                                    Case "9%"
                                        e.Graphics.DrawString((CDbl(sArr(nPs - 2)) * CDbl(dgvInvoices.SelectedCells(28).Value.ToString) * 0.09).ToString(General.sZecimale), fontNormalNoBold, sbrush, rectF1, strFormat)
                                        nTotalTVA_LEI = nTotalTVA_LEI + CDbl(sArr(nPs - 2)) * CDbl(dgvInvoices.SelectedCells(28).Value.ToString) * 0.09
                                    Case "19%"
                                        e.Graphics.DrawString((CDbl(sArr(nPs - 2)) * CDbl(dgvInvoices.SelectedCells(28).Value.ToString) * 0.19).ToString(General.sZecimale), fontNormalNoBold, sbrush, rectF1, strFormat)
                                        nTotalTVA_LEI = nTotalTVA_LEI + CDbl(sArr(nPs - 2)) * CDbl(dgvInvoices.SelectedCells(28).Value.ToString) * 0.19
                                    Case "20%"
                                        e.Graphics.DrawString((CDbl(sArr(nPs - 2)) * CDbl(dgvInvoices.SelectedCells(28).Value.ToString) * 0.2).ToString(General.sZecimale), fontNormalNoBold, sbrush, rectF1, strFormat)
                                        nTotalTVA_LEI = nTotalTVA_LEI + CDbl(sArr(nPs - 2)) * CDbl(dgvInvoices.SelectedCells(28).Value.ToString) * 0.2
                                    Case "24%"
                                        e.Graphics.DrawString((CDbl(sArr(nPs - 2)) * CDbl(dgvInvoices.SelectedCells(28).Value.ToString) * 0.24).ToString(General.sZecimale), fontNormalNoBold, sbrush, rectF1, strFormat)
                                        nTotalTVA_LEI = nTotalTVA_LEI + CDbl(sArr(nPs - 2)) * CDbl(dgvInvoices.SelectedCells(28).Value.ToString) * 0.24
                                    Case Else
                                        e.Graphics.DrawString((CDbl(sArr(nPs)) * CDbl(dgvInvoices.SelectedCells(28).Value.ToString)).ToString(General.sZecimale), fontNormalNoBold, sbrush, rectF1, strFormat)
                                        nTotalTVA_LEI = nTotalTVA_LEI + CDbl(sArr(nPs)) * CDbl(dgvInvoices.SelectedCells(28).Value.ToString)
                                End Select
                            Else
                                If bTiparesteLaCota = True Then 'Echivalenta in LEI
                                    Select Case sArr(nPs - 1)
                                        Case "5%"
                                            e.Graphics.DrawString(CDbl(sArr(nPs)).ToString(General.sZecimale) & " " & dgvInvoices.SelectedCells(27).Value.ToString & vbCrLf & "[" & (CDbl(sArr(nPs - 2)) * CDbl(dgvInvoices.SelectedCells(28).Value.ToString) * 0.05).ToString(General.sZecimale) & " LEI]", fontNormalNoBold, sbrush, rectF1, strFormat)
                                            nTotalTVA_LEI = nTotalTVA_LEI + CDbl(sArr(nPs - 2)) * CDbl(dgvInvoices.SelectedCells(28).Value.ToString) * 0.05
                                        Case "9%"
                                            e.Graphics.DrawString(CDbl(sArr(nPs)).ToString(General.sZecimale) & " " & dgvInvoices.SelectedCells(27).Value.ToString & vbCrLf & "[" & (CDbl(sArr(nPs - 2)) * CDbl(dgvInvoices.SelectedCells(28).Value.ToString) * 0.09).ToString(General.sZecimale) & " LEI]", fontNormalNoBold, sbrush, rectF1, strFormat)
                                            nTotalTVA_LEI = nTotalTVA_LEI + CDbl(sArr(nPs - 2)) * CDbl(dgvInvoices.SelectedCells(28).Value.ToString) * 0.09
                                        Case "19%"
                                            e.Graphics.DrawString(CDbl(sArr(nPs)).ToString(General.sZecimale) & " " & dgvInvoices.SelectedCells(27).Value.ToString & vbCrLf & "[" & (CDbl(sArr(nPs - 2)) * CDbl(dgvInvoices.SelectedCells(28).Value.ToString) * 0.19).ToString(General.sZecimale) & " LEI]", fontNormalNoBold, sbrush, rectF1, strFormat)
                                            nTotalTVA_LEI = nTotalTVA_LEI + CDbl(sArr(nPs - 2)) * CDbl(dgvInvoices.SelectedCells(28).Value.ToString) * 0.19
                                        Case "20%"
                                            e.Graphics.DrawString(CDbl(sArr(nPs)).ToString(General.sZecimale) & " " & dgvInvoices.SelectedCells(27).Value.ToString & vbCrLf & "[" & (CDbl(sArr(nPs - 2)) * CDbl(dgvInvoices.SelectedCells(28).Value.ToString) * 0.2).ToString(General.sZecimale) & " LEI]", fontNormalNoBold, sbrush, rectF1, strFormat)
                                            nTotalTVA_LEI = nTotalTVA_LEI + CDbl(sArr(nPs - 2)) * CDbl(dgvInvoices.SelectedCells(28).Value.ToString) * 0.2
                                        Case "24%"
                                            e.Graphics.DrawString(CDbl(sArr(nPs)).ToString(General.sZecimale) & " " & dgvInvoices.SelectedCells(27).Value.ToString & vbCrLf & "[" & (CDbl(sArr(nPs - 2)) * CDbl(dgvInvoices.SelectedCells(28).Value.ToString) * 0.24).ToString(General.sZecimale) & " LEI]", fontNormalNoBold, sbrush, rectF1, strFormat)
                                            nTotalTVA_LEI = nTotalTVA_LEI + CDbl(sArr(nPs - 2)) * CDbl(dgvInvoices.SelectedCells(28).Value.ToString) * 0.24
                                        Case Else
                                            e.Graphics.DrawString(CDbl(sArr(nPs)).ToString(General.sZecimale) & " " & dgvInvoices.SelectedCells(27).Value.ToString & vbCrLf & "[" & (CDbl(sArr(nPs)) * CDbl(dgvInvoices.SelectedCells(28).Value.ToString)).ToString(General.sZecimale) & " LEI]", fontNormalNoBold, sbrush, rectF1, strFormat)
                                            nTotalTVA_LEI = nTotalTVA_LEI + CDbl(sArr(nPs)) * CDbl(dgvInvoices.SelectedCells(28).Value.ToString)
                                    End Select
                                Else
                                    e.Graphics.DrawString(CDbl(sArr(nPs)).ToString(General.sZecimale), fontNormalNoBold, sbrush, rectF1, strFormat)
                                End If
                            End If
                        Else
                            e.Graphics.DrawString(CDbl(sArr(nPs)).ToString(General.sZecimale), fontNormalNoBold, sbrush, rectF1, strFormat)
                        End If

                        nTotalTVA_Cota = nTotalTVA_Cota + CDbl(sArr(nPs))

                        nPs = nPs + 1

                        If settings.GetSetting("bLinieDespartitoare") <> "" Then
                            If CBool(settings.GetSetting("bLinieDespartitoare")) = True Then
                                ' The separator spans all 750 units of the wide table.
                                e.Graphics.DrawLine(nPen, nLeft, nTop + 125 + (nBuc - 1) * nInaltimeLinie, nLeft + 750, nTop + 125 + (nBuc - 1) * nInaltimeLinie)
                            End If
                        End If
                        nBuc = nBuc + 1
                    Loop Until nBuc > nMax
                    e.Graphics.Restore(stareGrafica)
                    nPaginaCurenta += 1
                    e.HasMorePages = nMax > nPaginaCurenta * nRanduriPePagina
                    GeneralTotal = nTotalFaraTVA_Cota + nTotalTVA_Cota
                    GeneralTotalLEI = nTotalFaraTVA_LEI + nTotalTVA_LEI

                    'Chenar semnaturi
                    strFormat.Alignment = StringAlignment.Near
                    If sVencimentoPlata <> "" Then
                        rectF1 = New RectangleF(nLeft, nTop + nBottom - 25, 750, 25)
                        e.Graphics.DrawRectangle(nPen, System.Drawing.Rectangle.Truncate(rectF1))
                        e.Graphics.DrawString(sVencimentoPlata, fontNormalNoBold, sbrush, rectF1, strFormat)
                    End If
                    ' Wide footer: signature 0–140, expedition 140–414, captions 414–526, amounts
                    ' 526–750. The "Întocmit de" text below keeps a 100-wide area, so it uses only
                    ' part of the 140-wide box.
                    rectF1 = New RectangleF(nLeft, nTop + nBottom, 140, 100)
                    e.Graphics.DrawRectangle(nPen, System.Drawing.Rectangle.Truncate(rectF1))
                    e.Graphics.DrawString("Semnătura şi ştampila furnizorului", fontNormalNoBold, sbrush, rectF1, strFormat)

                    rectF1 = New RectangleF(nLeft, nTop + nBottom + 60, 100, 40)
                    e.Graphics.DrawString("Întocmit de:" & vbCrLf & dgvInvoices.SelectedCells(29).Value.ToString & vbCrLf & dgvInvoices.SelectedCells(30).Value.ToString & " seria " & dgvInvoices.SelectedCells(31).Value.ToString & " nr. " & dgvInvoices.SelectedCells(32).Value.ToString & " CNP: " & dgvInvoices.SelectedCells(33).Value.ToString, fontNormalNoBold1, sbrush, rectF1, strFormat)
                    rectF1 = New RectangleF(nLeft + 140, nTop + nBottom, 274, 100)
                    e.Graphics.DrawRectangle(nPen, System.Drawing.Rectangle.Truncate(rectF1))
                    If settings.GetSetting("bTiparesteInfoExpeditie") = "" OrElse CBool(settings.GetSetting("bTiparesteInfoExpeditie")) Then
                        e.Graphics.DrawString("Date privind expediţia" & vbCrLf & "Numele delegatului " & dgvInvoices.SelectedCells(12).Value.ToString & vbCrLf & "B.I./C.I. seria " & dgvInvoices.SelectedCells(13).Value.ToString & " nr. " & dgvInvoices.SelectedCells(14).Value.ToString & vbCrLf & "eliberat(ă) de " & dgvInvoices.SelectedCells(15).Value.ToString & vbCrLf & "Mijlocul de transport " & dgvInvoices.SelectedCells(16).Value.ToString & " nr. " & dgvInvoices.SelectedCells(17).Value.ToString & vbCrLf & "Expedierea s-a făcut în prezenţa noastră la" & vbCrLf & "data de " & Format(dgvInvoices.SelectedCells(18).Value, "dd.MM.yyyy HH:mm"), fontNormalNoBold, sbrush, rectF1, strFormat)
                    End If

                    rectF1 = New RectangleF(nLeft + 414, nTop + nBottom, 112, 50)
                    e.Graphics.DrawRectangle(nPen, System.Drawing.Rectangle.Truncate(rectF1))
                    e.Graphics.DrawString("Total", fontNormalNoBold, sbrush, rectF1, strFormat)
                    rectF1 = New RectangleF(nLeft + 414, nTop + nBottom + 50, 112, 50)
                    e.Graphics.DrawRectangle(nPen, System.Drawing.Rectangle.Truncate(rectF1))
                    e.Graphics.DrawString("Semnătura de primire", fontNormalNoBold, sbrush, rectF1, strFormat)

                    'TotalV
                    strFormat.Alignment = StringAlignment.Center
                    rectF1 = New RectangleF(nLeft + 526, nTop + nBottom, 112, 50)
                    e.Graphics.DrawRectangle(nPen, System.Drawing.Rectangle.Truncate(rectF1))
                    If Not (dgvInvoices.SelectedCells(28).Value.ToString = 1) Then
                        If bTiparesteDoarLEI = True Then 'Doar LEI
                            e.Graphics.DrawString(nTotalFaraTVA_LEI.ToString(General.sZecimale), fontNormalNoBold, sbrush, rectF1, strFormat)
                        Else
                            If bTiparesteLaCota = True Then 'Echivalenta in LEI
                                e.Graphics.DrawString(nTotalFaraTVA_Cota.ToString(General.sZecimale) & " " & dgvInvoices.SelectedCells(27).Value.ToString & vbCrLf & "[" & nTotalFaraTVA_LEI.ToString(General.sZecimale) & " LEI]", fontNormalNoBold, sbrush, rectF1, strFormat)
                            Else
                                e.Graphics.DrawString(nTotalFaraTVA_Cota.ToString(General.sZecimale), fontNormalNoBold, sbrush, rectF1, strFormat)
                            End If
                        End If
                    Else
                        e.Graphics.DrawString(nTotalFaraTVA_Cota.ToString(General.sZecimale), fontNormalNoBold, sbrush, rectF1, strFormat)
                    End If

                    rectF1 = New RectangleF(nLeft + 638, nTop + nBottom, 112, 50)
                    e.Graphics.DrawRectangle(nPen, System.Drawing.Rectangle.Truncate(rectF1))
                    If Not (dgvInvoices.SelectedCells(28).Value.ToString = 1) Then
                        If bTiparesteDoarLEI = True Then 'Doar LEI
                            e.Graphics.DrawString(nTotalTVA_LEI.ToString(General.sZecimale), fontNormalNoBold, sbrush, rectF1, strFormat)
                        Else
                            If bTiparesteLaCota = True Then 'Echivalenta in LEI
                                e.Graphics.DrawString(nTotalTVA_Cota.ToString(General.sZecimale) & " " & dgvInvoices.SelectedCells(27).Value.ToString & vbCrLf & "[" & nTotalTVA_LEI.ToString(General.sZecimale) & " LEI]", fontNormalNoBold, sbrush, rectF1, strFormat)
                            Else
                                e.Graphics.DrawString(nTotalTVA_Cota.ToString(General.sZecimale), fontNormalNoBold, sbrush, rectF1, strFormat)
                            End If
                        End If
                    Else
                        e.Graphics.DrawString(nTotalTVA_Cota.ToString(General.sZecimale), fontNormalNoBold, sbrush, rectF1, strFormat)
                    End If

                    ' The grand total spans 224 = 112 + 112, under columns 6 and 7.
                    rectF1 = New RectangleF(nLeft + 526, nTop + nBottom + 50, 224, 50)
                    e.Graphics.DrawRectangle(nPen, System.Drawing.Rectangle.Truncate(rectF1))
                    e.Graphics.DrawString("Total de plată (col. 6 + col. 7)", fontNormalNoBold, sbrush, rectF1, strFormat)
                    rectF1 = New RectangleF(nLeft + 526, nTop + nBottom + 68, 224, 30)
                    If Not (dgvInvoices.SelectedCells(28).Value.ToString = 1) Then
                        If bTiparesteDoarLEI = True Then 'Doar LEI
                            e.Graphics.DrawString(GeneralTotalLEI.ToString(General.sZecimale), fontAntet1, sbrush, rectF1, strFormat)
                        Else
                            If bTiparesteLaCota = True Then 'Echivalenta in LEI
                                e.Graphics.DrawString(GeneralTotal.ToString(General.sZecimale) & " " & dgvInvoices.SelectedCells(27).Value.ToString & vbCrLf & "[" & GeneralTotalLEI.ToString(General.sZecimale) & " LEI]", fontAntet1, sbrush, rectF1, strFormat)
                            Else
                                e.Graphics.DrawString(GeneralTotal.ToString(General.sZecimale), fontAntet1, sbrush, rectF1, strFormat)
                            End If
                        End If
                    Else
                        e.Graphics.DrawString(GeneralTotal.ToString(General.sZecimale), fontAntet1, sbrush, rectF1, strFormat)
                    End If

                    strFormat.Alignment = StringAlignment.Near
                Else
                    ' Wide single-rate layout. The rate label sits at nLeft + 295, under the wide
                    ' number box. The name column is 254 wide: 40 + 254 + 40 + 80 + 112 + 112 +
                    ' 112 = 750.
                    strFormat.Alignment = StringAlignment.Center
                    rectF1 = New RectangleF(nLeft + 295, nTop + 78, 160, 9)
                    e.Graphics.DrawString("Cotă TVA: " & General.GetCotaTVAUnica_Factura(dgvInvoices.SelectedCells(37).Value.ToString()), fontNormalNoBold, sbrush, rectF1, strFormat)
                    'Nr. crt.
                    rectF1 = New RectangleF(nLeft, nTop + 90, 40, 25)
                    e.Graphics.DrawRectangle(nPen, System.Drawing.Rectangle.Truncate(rectF1))
                    e.Graphics.DrawString("Nr. crt.", fontNormalNoBold, sbrush, rectF1, strFormat)

                    'denumire produse sau servicii
                    rectF1 = New RectangleF(nLeft + 40, nTop + 90, 254, 25)
                    e.Graphics.DrawRectangle(nPen, System.Drawing.Rectangle.Truncate(rectF1))
                    e.Graphics.DrawString("Denumirea produselor" & vbCrLf & "sau a serviciilor", fontNormalNoBold, sbrush, rectF1, strFormat)

                    'UM
                    rectF1 = New RectangleF(nLeft + 294, nTop + 90, 40, 25)
                    e.Graphics.DrawRectangle(nPen, System.Drawing.Rectangle.Truncate(rectF1))
                    e.Graphics.DrawString("U.M.", fontNormalNoBold, sbrush, rectF1, strFormat)

                    'Cantitate
                    rectF1 = New RectangleF(nLeft + 334, nTop + 90, 80, 25)
                    e.Graphics.DrawRectangle(nPen, System.Drawing.Rectangle.Truncate(rectF1))
                    e.Graphics.DrawString("Cantitatea", fontNormalNoBold, sbrush, rectF1, strFormat)

                    'Pret unitar
                    rectF1 = New RectangleF(nLeft + 414, nTop + 90, 112, 25)
                    e.Graphics.DrawRectangle(nPen, System.Drawing.Rectangle.Truncate(rectF1))
                    e.Graphics.DrawString("Preţ unitar" & vbCrLf & "(fără T.V.A.)", fontNormalNoBold, sbrush, rectF1, strFormat)

                    'Valoarea
                    rectF1 = New RectangleF(nLeft + 526, nTop + 90, 112, 25)
                    e.Graphics.DrawRectangle(nPen, System.Drawing.Rectangle.Truncate(rectF1))
                    e.Graphics.DrawString("Valoarea", fontNormalNoBold, sbrush, rectF1, strFormat)

                    'Valoarea T.V.A
                    rectF1 = New RectangleF(nLeft + 638, nTop + 90, 112, 25)
                    e.Graphics.DrawRectangle(nPen, System.Drawing.Rectangle.Truncate(rectF1))
                    e.Graphics.DrawString("Valoarea T.V.A.", fontNormalNoBold, sbrush, rectF1, strFormat)

                    rectF1 = New RectangleF(nLeft, nTop + 115, 40, 10)
                    e.Graphics.DrawRectangle(nPen, System.Drawing.Rectangle.Truncate(rectF1))
                    e.Graphics.DrawString("0", fontNormalNoBold1, sbrush, rectF1, strFormat)

                    rectF1 = New RectangleF(nLeft + 40, nTop + 115, 254, 10)
                    e.Graphics.DrawRectangle(nPen, System.Drawing.Rectangle.Truncate(rectF1))
                    e.Graphics.DrawString("1", fontNormalNoBold1, sbrush, rectF1, strFormat)

                    rectF1 = New RectangleF(nLeft + 294, nTop + 115, 40, 10)
                    e.Graphics.DrawRectangle(nPen, System.Drawing.Rectangle.Truncate(rectF1))
                    e.Graphics.DrawString("2", fontNormalNoBold1, sbrush, rectF1, strFormat)

                    rectF1 = New RectangleF(nLeft + 334, nTop + 115, 80, 10)
                    e.Graphics.DrawRectangle(nPen, System.Drawing.Rectangle.Truncate(rectF1))
                    e.Graphics.DrawString("3", fontNormalNoBold1, sbrush, rectF1, strFormat)

                    rectF1 = New RectangleF(nLeft + 414, nTop + 115, 112, 10)
                    e.Graphics.DrawRectangle(nPen, System.Drawing.Rectangle.Truncate(rectF1))
                    e.Graphics.DrawString("4", fontNormalNoBold1, sbrush, rectF1, strFormat)

                    rectF1 = New RectangleF(nLeft + 526, nTop + 115, 112, 10)
                    e.Graphics.DrawRectangle(nPen, System.Drawing.Rectangle.Truncate(rectF1))
                    e.Graphics.DrawString("6 (3x4)", fontNormalNoBold1, sbrush, rectF1, strFormat)

                    rectF1 = New RectangleF(nLeft + 638, nTop + 115, 112, 10)
                    e.Graphics.DrawRectangle(nPen, System.Drawing.Rectangle.Truncate(rectF1))
                    e.Graphics.DrawString("7", fontNormalNoBold1, sbrush, rectF1, strFormat)

                    'Chenar produse
                    Dim nChenarHeight As Integer
                    If sVencimentoPlata <> "" Then
                        nChenarHeight = 70
                    Else
                        nChenarHeight = 95
                    End If

                    rectF1 = New RectangleF(nLeft, nTop + 125, 40, nChenarHeight)
                    e.Graphics.DrawRectangle(nPen, System.Drawing.Rectangle.Truncate(rectF1))
                    rectF1 = New RectangleF(nLeft + 40, nTop + 125, 254, nChenarHeight)
                    e.Graphics.DrawRectangle(nPen, System.Drawing.Rectangle.Truncate(rectF1))
                    rectF1 = New RectangleF(nLeft + 294, nTop + 125, 40, nChenarHeight)
                    e.Graphics.DrawRectangle(nPen, System.Drawing.Rectangle.Truncate(rectF1))
                    rectF1 = New RectangleF(nLeft + 334, nTop + 125, 80, nChenarHeight)
                    e.Graphics.DrawRectangle(nPen, System.Drawing.Rectangle.Truncate(rectF1))
                    rectF1 = New RectangleF(nLeft + 414, nTop + 125, 112, nChenarHeight)
                    e.Graphics.DrawRectangle(nPen, System.Drawing.Rectangle.Truncate(rectF1))
                    rectF1 = New RectangleF(nLeft + 526, nTop + 125, 112, nChenarHeight)
                    e.Graphics.DrawRectangle(nPen, System.Drawing.Rectangle.Truncate(rectF1))
                    rectF1 = New RectangleF(nLeft + 638, nTop + 125, 112, nChenarHeight)
                    e.Graphics.DrawRectangle(nPen, System.Drawing.Rectangle.Truncate(rectF1))

                    'Get Product Services
                    Dim sArr() As String
                    General.Get_PS_Factura(dgvInvoices.SelectedCells(37).Value.ToString())

                    nPs = 0
                    Dim nMax As Integer
                    sArr = DirectCast(General.arr.ToArray(GetType(String)), String())

                    nMax = sArr.Length / 7
                    nBuc = 1
                    ' With a setting of 3 (a height of 36), Int(95 / 36) = 2 rows fit, and with a
                    ' due date Int(70 / 36) = 1. That leaves one product per page.
                    Dim nRanduriPePagina As Integer = Math.Max(1, Int(nChenarHeight / nInaltimeLinie))
                    Dim stareGrafica = e.Graphics.Save()
                    e.Graphics.SetClip(New RectangleF(nLeft, nTop + 125, 750, nRanduriPePagina * nInaltimeLinie))
                    e.Graphics.TranslateTransform(0, -nPaginaCurenta * nRanduriPePagina * nInaltimeLinie)
                    Do
                        strFormat.Dispose()
                        strFormat = New StringFormat(StringFormatFlags.NoClip)
                        strFormat.Alignment = StringAlignment.Center
                        rectF1 = New RectangleF(nLeft, nTop + 125 + (nBuc - 1) * nInaltimeLinie, 40, nInaltimeLinie)
                        e.Graphics.DrawString(nBuc.ToString, fontNormalNoBold, sbrush, rectF1, strFormat)

                        strFormat.Dispose()
                        strFormat = New StringFormat(StringFormatFlags.NoClip)
                        strFormat.Alignment = StringAlignment.Near
                        rectF1 = New RectangleF(nLeft + 40, nTop + 125 + (nBuc - 1) * nInaltimeLinie, 254, nInaltimeLinie)
                        e.Graphics.DrawString(sArr(nPs), fontNormalNoBold, sbrush, rectF1, strFormat)
                        nPs = nPs + 1

                        'UM
                        strFormat.Dispose()
                        strFormat = New StringFormat(StringFormatFlags.NoClip)
                        strFormat.Alignment = StringAlignment.Center
                        rectF1 = New RectangleF(nLeft + 294, nTop + 125 + (nBuc - 1) * nInaltimeLinie, 40, nInaltimeLinie)
                        e.Graphics.DrawString(sArr(nPs), fontNormalNoBold, sbrush, rectF1, strFormat)
                        nPs = nPs + 1

                        'Cantitate
                        rectF1 = New RectangleF(nLeft + 334, nTop + 125 + (nBuc - 1) * nInaltimeLinie, 80, nInaltimeLinie)
                        e.Graphics.DrawString(sArr(nPs), fontNormalNoBold, sbrush, rectF1, strFormat)
                        nPs = nPs + 1

                        'Pret unitar
                        rectF1 = New RectangleF(nLeft + 414, nTop + 125 + (nBuc - 1) * nInaltimeLinie, 112, nInaltimeLinie)
                        If Not (dgvInvoices.SelectedCells(28).Value.ToString = 1) Then
                            If bTiparesteDoarLEI = True Then 'Doar LEI
                                e.Graphics.DrawString((CDbl(sArr(nPs)) * CDbl(dgvInvoices.SelectedCells(28).Value.ToString)).ToString(General.sZecimale), fontNormalNoBold, sbrush, rectF1, strFormat)
                            Else
                                If bTiparesteLaCota = True Then 'Echivalenta in LEI
                                    e.Graphics.DrawString(CDbl(sArr(nPs)).ToString(General.sZecimale) & " " & dgvInvoices.SelectedCells(27).Value.ToString & vbCrLf & "[" & (CDbl(sArr(nPs)) * CDbl(dgvInvoices.SelectedCells(28).Value.ToString)).ToString(General.sZecimale) & " LEI]", fontNormalNoBold, sbrush, rectF1, strFormat)
                                Else
                                    e.Graphics.DrawString(CDbl(sArr(nPs)).ToString(General.sZecimale), fontNormalNoBold, sbrush, rectF1, strFormat)
                                End If
                            End If
                        Else
                            e.Graphics.DrawString(CDbl(sArr(nPs)).ToString(General.sZecimale), fontNormalNoBold, sbrush, rectF1, strFormat)
                        End If

                        ' The same +2/−1 step onto field 4 as in the narrow single-rate table;
                        ' field 5 is still used below to pick the VAT percentage.
                        nPs = nPs + 2
                        nPs = nPs - 1

                        'Valoarea
                        rectF1 = New RectangleF(nLeft + 526, nTop + 125 + (nBuc - 1) * nInaltimeLinie, 112, nInaltimeLinie)
                        If Not (dgvInvoices.SelectedCells(28).Value.ToString = 1) Then
                            If bTiparesteDoarLEI = True Then 'Doar LEI
                                e.Graphics.DrawString((CDbl((CDbl(sArr(nPs - 1)) * CDbl(dgvInvoices.SelectedCells(28).Value.ToString)).ToString(General.sZecimale)) * CDbl(sArr(nPs - 2))).ToString(General.sZecimale), fontNormalNoBold, sbrush, rectF1, strFormat)
                            Else
                                If bTiparesteLaCota = True Then 'Echivalenta in LEI
                                    e.Graphics.DrawString(CDbl(sArr(nPs)).ToString(General.sZecimale) & " " & dgvInvoices.SelectedCells(27).Value.ToString & vbCrLf & "[" & (CDbl(sArr(nPs)) * CDbl(dgvInvoices.SelectedCells(28).Value.ToString)).ToString(General.sZecimale) & " LEI]", fontNormalNoBold, sbrush, rectF1, strFormat)
                                Else
                                    e.Graphics.DrawString(CDbl(sArr(nPs)).ToString(General.sZecimale), fontNormalNoBold, sbrush, rectF1, strFormat)
                                End If
                            End If
                        Else
                            e.Graphics.DrawString(CDbl(sArr(nPs)).ToString(General.sZecimale), fontNormalNoBold, sbrush, rectF1, strFormat)
                        End If

                        If Not (dgvInvoices.SelectedCells(28).Value.ToString = 1) Then
                            nTotalFaraTVA_LEI = nTotalFaraTVA_LEI + CDbl((CDbl(sArr(nPs)) * CDbl(dgvInvoices.SelectedCells(28).Value.ToString)).ToString(General.sZecimale))
                        End If
                        nTotalFaraTVA_Cota = nTotalFaraTVA_Cota + CDbl(sArr(nPs))
                        nPs = nPs + 2

                        'Valoarea T.V.A
                        rectF1 = New RectangleF(nLeft + 638, nTop + 125 + (nBuc - 1) * nInaltimeLinie, 112, nInaltimeLinie)
                        If Not (dgvInvoices.SelectedCells(28).Value.ToString = 1) Then
                            If bTiparesteDoarLEI = True Then 'Doar LEI
                                ' Each line's rate text chooses the percentage, exactly as in the
                                ' other VAT tables.
                                Select Case sArr(nPs - 1)
                                    Case "5%"
                                        e.Graphics.DrawString((CDbl(sArr(nPs - 2)) * CDbl(dgvInvoices.SelectedCells(28).Value.ToString) * 0.05).ToString(General.sZecimale), fontNormalNoBold, sbrush, rectF1, strFormat)
                                        nTotalTVA_LEI = nTotalTVA_LEI + CDbl(sArr(nPs - 2)) * CDbl(dgvInvoices.SelectedCells(28).Value.ToString) * 0.05
                                    Case "9%"
                                        e.Graphics.DrawString((CDbl(sArr(nPs - 2)) * CDbl(dgvInvoices.SelectedCells(28).Value.ToString) * 0.09).ToString(General.sZecimale), fontNormalNoBold, sbrush, rectF1, strFormat)
                                        nTotalTVA_LEI = nTotalTVA_LEI + CDbl(sArr(nPs - 2)) * CDbl(dgvInvoices.SelectedCells(28).Value.ToString) * 0.09
                                    Case "19%"
                                        e.Graphics.DrawString((CDbl(sArr(nPs - 2)) * CDbl(dgvInvoices.SelectedCells(28).Value.ToString) * 0.19).ToString(General.sZecimale), fontNormalNoBold, sbrush, rectF1, strFormat)
                                        nTotalTVA_LEI = nTotalTVA_LEI + CDbl(sArr(nPs - 2)) * CDbl(dgvInvoices.SelectedCells(28).Value.ToString) * 0.19
                                    Case "20%"
                                        e.Graphics.DrawString((CDbl(sArr(nPs - 2)) * CDbl(dgvInvoices.SelectedCells(28).Value.ToString) * 0.2).ToString(General.sZecimale), fontNormalNoBold, sbrush, rectF1, strFormat)
                                        nTotalTVA_LEI = nTotalTVA_LEI + CDbl(sArr(nPs - 2)) * CDbl(dgvInvoices.SelectedCells(28).Value.ToString) * 0.2
                                    Case "24%"
                                        e.Graphics.DrawString((CDbl(sArr(nPs - 2)) * CDbl(dgvInvoices.SelectedCells(28).Value.ToString) * 0.24).ToString(General.sZecimale), fontNormalNoBold, sbrush, rectF1, strFormat)
                                        nTotalTVA_LEI = nTotalTVA_LEI + CDbl(sArr(nPs - 2)) * CDbl(dgvInvoices.SelectedCells(28).Value.ToString) * 0.24
                                    Case Else
                                        e.Graphics.DrawString((CDbl(sArr(nPs)) * CDbl(dgvInvoices.SelectedCells(28).Value.ToString)).ToString(General.sZecimale), fontNormalNoBold, sbrush, rectF1, strFormat)
                                        nTotalTVA_LEI = nTotalTVA_LEI + CDbl(sArr(nPs)) * CDbl(dgvInvoices.SelectedCells(28).Value.ToString)
                                End Select
                            Else
                                If bTiparesteLaCota = True Then 'Echivalenta in LEI
                                    Select Case sArr(nPs - 1)
                                        Case "5%"
                                            e.Graphics.DrawString(CDbl(sArr(nPs)).ToString(General.sZecimale) & " " & dgvInvoices.SelectedCells(27).Value.ToString & vbCrLf & "[" & (CDbl(sArr(nPs - 2)) * CDbl(dgvInvoices.SelectedCells(28).Value.ToString) * 0.05).ToString(General.sZecimale) & " LEI]", fontNormalNoBold, sbrush, rectF1, strFormat)
                                            nTotalTVA_LEI = nTotalTVA_LEI + CDbl(sArr(nPs - 2)) * CDbl(dgvInvoices.SelectedCells(28).Value.ToString) * 0.05
                                        Case "9%"
                                            e.Graphics.DrawString(CDbl(sArr(nPs)).ToString(General.sZecimale) & " " & dgvInvoices.SelectedCells(27).Value.ToString & vbCrLf & "[" & (CDbl(sArr(nPs - 2)) * CDbl(dgvInvoices.SelectedCells(28).Value.ToString) * 0.09).ToString(General.sZecimale) & " LEI]", fontNormalNoBold, sbrush, rectF1, strFormat)
                                            nTotalTVA_LEI = nTotalTVA_LEI + CDbl(sArr(nPs - 2)) * CDbl(dgvInvoices.SelectedCells(28).Value.ToString) * 0.09
                                        Case "19%"
                                            e.Graphics.DrawString(CDbl(sArr(nPs)).ToString(General.sZecimale) & " " & dgvInvoices.SelectedCells(27).Value.ToString & vbCrLf & "[" & (CDbl(sArr(nPs - 2)) * CDbl(dgvInvoices.SelectedCells(28).Value.ToString) * 0.19).ToString(General.sZecimale) & " LEI]", fontNormalNoBold, sbrush, rectF1, strFormat)
                                            nTotalTVA_LEI = nTotalTVA_LEI + CDbl(sArr(nPs - 2)) * CDbl(dgvInvoices.SelectedCells(28).Value.ToString) * 0.19
                                        Case "20%"
                                            e.Graphics.DrawString(CDbl(sArr(nPs)).ToString(General.sZecimale) & " " & dgvInvoices.SelectedCells(27).Value.ToString & vbCrLf & "[" & (CDbl(sArr(nPs - 2)) * CDbl(dgvInvoices.SelectedCells(28).Value.ToString) * 0.2).ToString(General.sZecimale) & " LEI]", fontNormalNoBold, sbrush, rectF1, strFormat)
                                            nTotalTVA_LEI = nTotalTVA_LEI + CDbl(sArr(nPs - 2)) * CDbl(dgvInvoices.SelectedCells(28).Value.ToString) * 0.2
                                        Case "24%"
                                            e.Graphics.DrawString(CDbl(sArr(nPs)).ToString(General.sZecimale) & " " & dgvInvoices.SelectedCells(27).Value.ToString & vbCrLf & "[" & (CDbl(sArr(nPs - 2)) * CDbl(dgvInvoices.SelectedCells(28).Value.ToString) * 0.24).ToString(General.sZecimale) & " LEI]", fontNormalNoBold, sbrush, rectF1, strFormat)
                                            nTotalTVA_LEI = nTotalTVA_LEI + CDbl(sArr(nPs - 2)) * CDbl(dgvInvoices.SelectedCells(28).Value.ToString) * 0.24
                                        Case Else
                                            e.Graphics.DrawString(CDbl(sArr(nPs)).ToString(General.sZecimale) & " " & dgvInvoices.SelectedCells(27).Value.ToString & vbCrLf & "[" & (CDbl(sArr(nPs)) * CDbl(dgvInvoices.SelectedCells(28).Value.ToString)).ToString(General.sZecimale) & " LEI]", fontNormalNoBold, sbrush, rectF1, strFormat)
                                            nTotalTVA_LEI = nTotalTVA_LEI + CDbl(sArr(nPs)) * CDbl(dgvInvoices.SelectedCells(28).Value.ToString)
                                    End Select
                                Else
                                    e.Graphics.DrawString(CDbl(sArr(nPs)).ToString(General.sZecimale), fontNormalNoBold, sbrush, rectF1, strFormat)
                                End If
                            End If
                        Else
                            e.Graphics.DrawString(CDbl(sArr(nPs)).ToString(General.sZecimale), fontNormalNoBold, sbrush, rectF1, strFormat)
                        End If

                        nTotalTVA_Cota = nTotalTVA_Cota + CDbl(sArr(nPs))

                        nPs = nPs + 1

                        If settings.GetSetting("bLinieDespartitoare") <> "" Then
                            If CBool(settings.GetSetting("bLinieDespartitoare")) = True Then
                                e.Graphics.DrawLine(nPen, nLeft, nTop + 125 + (nBuc - 1) * nInaltimeLinie, nLeft + 750, nTop + 125 + (nBuc - 1) * nInaltimeLinie)
                            End If
                        End If
                        nBuc = nBuc + 1
                    Loop Until nBuc > nMax
                    e.Graphics.Restore(stareGrafica)
                    nPaginaCurenta += 1
                    ' Same paging rule: more pages while products remain beyond nPaginaCurenta ×
                    ' rows per page.
                    e.HasMorePages = nMax > nPaginaCurenta * nRanduriPePagina
                    GeneralTotal = nTotalFaraTVA_Cota + nTotalTVA_Cota
                    GeneralTotalLEI = nTotalFaraTVA_LEI + nTotalTVA_LEI

                    'Chenar semnaturi
                    strFormat.Alignment = StringAlignment.Near
                    If sVencimentoPlata <> "" Then
                        rectF1 = New RectangleF(nLeft, nTop + nBottom - 25, 750, 25)
                        e.Graphics.DrawRectangle(nPen, System.Drawing.Rectangle.Truncate(rectF1))
                        e.Graphics.DrawString(sVencimentoPlata, fontNormalNoBold, sbrush, rectF1, strFormat)
                    End If
                    rectF1 = New RectangleF(nLeft, nTop + nBottom, 140, 100)
                    e.Graphics.DrawRectangle(nPen, System.Drawing.Rectangle.Truncate(rectF1))
                    e.Graphics.DrawString("Semnătura şi ştampila furnizorului", fontNormalNoBold, sbrush, rectF1, strFormat)

                    rectF1 = New RectangleF(nLeft, nTop + nBottom + 60, 100, 40)
                    e.Graphics.DrawString("Întocmit de:" & vbCrLf & dgvInvoices.SelectedCells(29).Value.ToString & vbCrLf & dgvInvoices.SelectedCells(30).Value.ToString & " seria " & dgvInvoices.SelectedCells(31).Value.ToString & " nr. " & dgvInvoices.SelectedCells(32).Value.ToString & " CNP: " & dgvInvoices.SelectedCells(33).Value.ToString, fontNormalNoBold1, sbrush, rectF1, strFormat)
                    rectF1 = New RectangleF(nLeft + 140, nTop + nBottom, 274, 100)
                    e.Graphics.DrawRectangle(nPen, System.Drawing.Rectangle.Truncate(rectF1))
                    If settings.GetSetting("bTiparesteInfoExpeditie") = "" OrElse CBool(settings.GetSetting("bTiparesteInfoExpeditie")) Then
                        e.Graphics.DrawString("Date privind expediţia" & vbCrLf & "Numele delegatului " & dgvInvoices.SelectedCells(12).Value.ToString & vbCrLf & "B.I./C.I. seria " & dgvInvoices.SelectedCells(13).Value.ToString & " nr. " & dgvInvoices.SelectedCells(14).Value.ToString & vbCrLf & "eliberat(ă) de " & dgvInvoices.SelectedCells(15).Value.ToString & vbCrLf & "Mijlocul de transport " & dgvInvoices.SelectedCells(16).Value.ToString & " nr. " & dgvInvoices.SelectedCells(17).Value.ToString & vbCrLf & "Expedierea s-a făcut în prezenţa noastră la" & vbCrLf & "data de " & Format(dgvInvoices.SelectedCells(18).Value, "dd.MM.yyyy HH:mm"), fontNormalNoBold, sbrush, rectF1, strFormat)
                    End If

                    rectF1 = New RectangleF(nLeft + 414, nTop + nBottom, 112, 50)
                    e.Graphics.DrawRectangle(nPen, System.Drawing.Rectangle.Truncate(rectF1))
                    e.Graphics.DrawString("Total", fontNormalNoBold, sbrush, rectF1, strFormat)
                    rectF1 = New RectangleF(nLeft + 414, nTop + nBottom + 50, 112, 50)
                    e.Graphics.DrawRectangle(nPen, System.Drawing.Rectangle.Truncate(rectF1))
                    e.Graphics.DrawString("Semnătura de primire", fontNormalNoBold, sbrush, rectF1, strFormat)

                    'TotalV
                    strFormat.Alignment = StringAlignment.Center
                    rectF1 = New RectangleF(nLeft + 526, nTop + nBottom, 112, 50)
                    e.Graphics.DrawRectangle(nPen, System.Drawing.Rectangle.Truncate(rectF1))
                    If Not (dgvInvoices.SelectedCells(28).Value.ToString = 1) Then
                        If bTiparesteDoarLEI = True Then 'Doar LEI
                            e.Graphics.DrawString(nTotalFaraTVA_LEI.ToString(General.sZecimale), fontNormalNoBold, sbrush, rectF1, strFormat)
                        Else
                            If bTiparesteLaCota = True Then 'Echivalenta in LEI
                                e.Graphics.DrawString(nTotalFaraTVA_Cota.ToString(General.sZecimale) & " " & dgvInvoices.SelectedCells(27).Value.ToString & vbCrLf & "[" & nTotalFaraTVA_LEI.ToString(General.sZecimale) & " LEI]", fontNormalNoBold, sbrush, rectF1, strFormat)
                            Else
                                e.Graphics.DrawString(nTotalFaraTVA_Cota.ToString(General.sZecimale), fontNormalNoBold, sbrush, rectF1, strFormat)
                            End If
                        End If
                    Else
                        e.Graphics.DrawString(nTotalFaraTVA_Cota.ToString(General.sZecimale), fontNormalNoBold, sbrush, rectF1, strFormat)
                    End If

                    rectF1 = New RectangleF(nLeft + 638, nTop + nBottom, 112, 50)
                    e.Graphics.DrawRectangle(nPen, System.Drawing.Rectangle.Truncate(rectF1))
                    If Not (dgvInvoices.SelectedCells(28).Value.ToString = 1) Then
                        If bTiparesteDoarLEI = True Then 'Doar LEI
                            e.Graphics.DrawString(nTotalTVA_LEI.ToString(General.sZecimale), fontNormalNoBold, sbrush, rectF1, strFormat)
                        Else
                            If bTiparesteLaCota = True Then 'Echivalenta in LEI
                                e.Graphics.DrawString(nTotalTVA_Cota.ToString(General.sZecimale) & " " & dgvInvoices.SelectedCells(27).Value.ToString & vbCrLf & "[" & nTotalTVA_LEI.ToString(General.sZecimale) & " LEI]", fontNormalNoBold, sbrush, rectF1, strFormat)
                            Else
                                e.Graphics.DrawString(nTotalTVA_Cota.ToString(General.sZecimale), fontNormalNoBold, sbrush, rectF1, strFormat)
                            End If
                        End If
                    Else
                        e.Graphics.DrawString(nTotalTVA_Cota.ToString(General.sZecimale), fontNormalNoBold, sbrush, rectF1, strFormat)
                    End If

                    rectF1 = New RectangleF(nLeft + 526, nTop + nBottom + 50, 224, 50)
                    e.Graphics.DrawRectangle(nPen, System.Drawing.Rectangle.Truncate(rectF1))
                    e.Graphics.DrawString("Total de plată (col. 6 + col. 7)", fontNormalNoBold, sbrush, rectF1, strFormat)
                    rectF1 = New RectangleF(nLeft + 526, nTop + nBottom + 68, 224, 30)
                    If Not (dgvInvoices.SelectedCells(28).Value.ToString = 1) Then
                        If bTiparesteDoarLEI = True Then 'Doar LEI
                            e.Graphics.DrawString(GeneralTotalLEI.ToString(General.sZecimale), fontAntet1, sbrush, rectF1, strFormat)
                        Else
                            If bTiparesteLaCota = True Then 'Echivalenta in LEI
                                e.Graphics.DrawString(GeneralTotal.ToString(General.sZecimale) & " " & dgvInvoices.SelectedCells(27).Value.ToString & vbCrLf & "[" & GeneralTotalLEI.ToString(General.sZecimale) & " LEI]", fontAntet1, sbrush, rectF1, strFormat)
                            Else
                                e.Graphics.DrawString(GeneralTotal.ToString(General.sZecimale), fontAntet1, sbrush, rectF1, strFormat)
                            End If
                        End If
                    Else
                        e.Graphics.DrawString(GeneralTotal.ToString(General.sZecimale), fontAntet1, sbrush, rectF1, strFormat)
                    End If

                    strFormat.Alignment = StringAlignment.Near
                End If
            End If
        Else
            ' Layout without VAT columns: six columns of 30, 300, 40, 50, 80, 80, which add up to
            ' 580. The captions are numbered 0 to 5, with "5 (3x4)" for the value.
            If CBool(dgvInvoices.SelectedCells(23).Value) = True Then
                nBottom = 220

                e.Graphics.DrawImage(InfoFirma.GetImageFromDatabase("SemnaturaStampila"), New RectangleF(nLeft, nTop + nBottom - 36, 140, 136))

                'Nr. crt.
                rectF1 = New RectangleF(nLeft, nTop + 90, 30, 25)
                e.Graphics.DrawRectangle(nPen, System.Drawing.Rectangle.Truncate(rectF1))
                e.Graphics.DrawString("Nr. crt.", fontNormalNoBold, sbrush, rectF1, strFormat)

                'denumire produse sau servicii
                rectF1 = New RectangleF(nLeft + 30, nTop + 90, 300, 25)
                e.Graphics.DrawRectangle(nPen, System.Drawing.Rectangle.Truncate(rectF1))
                e.Graphics.DrawString("Denumirea produselor" & vbCrLf & "sau a serviciilor", fontNormalNoBold, sbrush, rectF1, strFormat)

                'UM
                rectF1 = New RectangleF(nLeft + 330, nTop + 90, 40, 25)
                e.Graphics.DrawRectangle(nPen, System.Drawing.Rectangle.Truncate(rectF1))
                e.Graphics.DrawString("U.M.", fontNormalNoBold, sbrush, rectF1, strFormat)

                'Cantitate
                rectF1 = New RectangleF(nLeft + 370, nTop + 90, 50, 25)
                e.Graphics.DrawRectangle(nPen, System.Drawing.Rectangle.Truncate(rectF1))
                e.Graphics.DrawString("Cantitatea", fontNormalNoBold, sbrush, rectF1, strFormat)

                'Pret unitar
                rectF1 = New RectangleF(nLeft + 420, nTop + 90, 80, 25)
                e.Graphics.DrawRectangle(nPen, System.Drawing.Rectangle.Truncate(rectF1))
                ' The price caption here has no "(fără T.V.A.)" note, unlike the VAT tables.
                e.Graphics.DrawString("Preţ unitar", fontNormalNoBold, sbrush, rectF1, strFormat)

                'Valoarea
                rectF1 = New RectangleF(nLeft + 500, nTop + 90, 80, 25)
                e.Graphics.DrawRectangle(nPen, System.Drawing.Rectangle.Truncate(rectF1))
                e.Graphics.DrawString("Valoarea", fontNormalNoBold, sbrush, rectF1, strFormat)

                'Chenar antet produse
                rectF1 = New RectangleF(nLeft, nTop + 115, 30, 10)
                e.Graphics.DrawRectangle(nPen, System.Drawing.Rectangle.Truncate(rectF1))
                e.Graphics.DrawString("0", fontNormalNoBold1, sbrush, rectF1, strFormat)

                rectF1 = New RectangleF(nLeft + 30, nTop + 115, 300, 10)
                e.Graphics.DrawRectangle(nPen, System.Drawing.Rectangle.Truncate(rectF1))
                e.Graphics.DrawString("1", fontNormalNoBold1, sbrush, rectF1, strFormat)

                rectF1 = New RectangleF(nLeft + 330, nTop + 115, 40, 10)
                e.Graphics.DrawRectangle(nPen, System.Drawing.Rectangle.Truncate(rectF1))
                e.Graphics.DrawString("2", fontNormalNoBold1, sbrush, rectF1, strFormat)

                rectF1 = New RectangleF(nLeft + 370, nTop + 115, 50, 10)
                e.Graphics.DrawRectangle(nPen, System.Drawing.Rectangle.Truncate(rectF1))
                e.Graphics.DrawString("3", fontNormalNoBold1, sbrush, rectF1, strFormat)

                rectF1 = New RectangleF(nLeft + 420, nTop + 115, 80, 10)
                e.Graphics.DrawRectangle(nPen, System.Drawing.Rectangle.Truncate(rectF1))
                e.Graphics.DrawString("4", fontNormalNoBold1, sbrush, rectF1, strFormat)

                rectF1 = New RectangleF(nLeft + 500, nTop + 115, 80, 10)
                e.Graphics.DrawRectangle(nPen, System.Drawing.Rectangle.Truncate(rectF1))
                e.Graphics.DrawString("5 (3x4)", fontNormalNoBold1, sbrush, rectF1, strFormat)

                'Chenar produse
                Dim nChenarHeight As Integer
                If sVencimentoPlata <> "" Then
                    nChenarHeight = 70
                Else
                    nChenarHeight = 95
                End If

                rectF1 = New RectangleF(nLeft, nTop + 125, 30, nChenarHeight)
                e.Graphics.DrawRectangle(nPen, System.Drawing.Rectangle.Truncate(rectF1))
                rectF1 = New RectangleF(nLeft + 30, nTop + 125, 300, nChenarHeight)
                e.Graphics.DrawRectangle(nPen, System.Drawing.Rectangle.Truncate(rectF1))
                rectF1 = New RectangleF(nLeft + 330, nTop + 125, 40, nChenarHeight)
                e.Graphics.DrawRectangle(nPen, System.Drawing.Rectangle.Truncate(rectF1))
                rectF1 = New RectangleF(nLeft + 370, nTop + 125, 50, nChenarHeight)
                e.Graphics.DrawRectangle(nPen, System.Drawing.Rectangle.Truncate(rectF1))
                rectF1 = New RectangleF(nLeft + 420, nTop + 125, 80, nChenarHeight)
                e.Graphics.DrawRectangle(nPen, System.Drawing.Rectangle.Truncate(rectF1))
                rectF1 = New RectangleF(nLeft + 500, nTop + 125, 80, nChenarHeight)
                e.Graphics.DrawRectangle(nPen, System.Drawing.Rectangle.Truncate(rectF1))

                'Get Product Services
                Dim sArr() As String
                General.Get_PS_Factura(dgvInvoices.SelectedCells(37).Value.ToString())

                nPs = 0
                Dim nMax As Integer
                sArr = DirectCast(General.arr.ToArray(GetType(String)), String())

                nMax = sArr.Length / 7
                nBuc = 1
                ' Math.Max keeps at least one row per page when a row is taller than the box. With
                ' a height of 96 in a 70 box, Int gives 0 and one row shows, and the 96-high clip
                ' reaches over the due-date strip.
                Dim nRanduriPePagina As Integer = Math.Max(1, Int(nChenarHeight / nInaltimeLinie))
                Dim stareGrafica = e.Graphics.Save()
                e.Graphics.SetClip(New RectangleF(nLeft, nTop + 125, 580, nRanduriPePagina * nInaltimeLinie))
                e.Graphics.TranslateTransform(0, -nPaginaCurenta * nRanduriPePagina * nInaltimeLinie)
                Do
                    strFormat.Dispose()
                    strFormat = New StringFormat(StringFormatFlags.NoClip)
                    strFormat.Alignment = StringAlignment.Center
                    rectF1 = New RectangleF(nLeft, nTop + 125 + (nBuc - 1) * nInaltimeLinie, 30, nInaltimeLinie)
                    e.Graphics.DrawString(nBuc.ToString, fontNormalNoBold, sbrush, rectF1, strFormat)

                    strFormat.Dispose()
                    strFormat = New StringFormat(StringFormatFlags.NoClip)
                    strFormat.Alignment = StringAlignment.Near
                    rectF1 = New RectangleF(nLeft + 30, nTop + 125 + (nBuc - 1) * nInaltimeLinie, 300, nInaltimeLinie)
                    e.Graphics.DrawString(sArr(nPs), fontNormalNoBold, sbrush, rectF1, strFormat)
                    nPs = nPs + 1

                    'UM
                    strFormat.Dispose()
                    strFormat = New StringFormat(StringFormatFlags.NoClip)
                    strFormat.Alignment = StringAlignment.Center
                    rectF1 = New RectangleF(nLeft + 330, nTop + 125 + (nBuc - 1) * nInaltimeLinie, 40, nInaltimeLinie)
                    e.Graphics.DrawString(sArr(nPs), fontNormalNoBold, sbrush, rectF1, strFormat)
                    nPs = nPs + 1

                    'Cantitate
                    rectF1 = New RectangleF(nLeft + 370, nTop + 125 + (nBuc - 1) * nInaltimeLinie, 50, nInaltimeLinie)
                    e.Graphics.DrawString(sArr(nPs), fontNormalNoBold, sbrush, rectF1, strFormat)
                    nPs = nPs + 1

                    'Pret unitar
                    rectF1 = New RectangleF(nLeft + 420, nTop + 125 + (nBuc - 1) * nInaltimeLinie, 80, nInaltimeLinie)
                    If Not (dgvInvoices.SelectedCells(28).Value.ToString = 1) Then
                        If bTiparesteDoarLEI = True Then 'Doar LEI
                            e.Graphics.DrawString((CDbl(sArr(nPs)) * CDbl(dgvInvoices.SelectedCells(28).Value.ToString)).ToString(General.sZecimale), fontNormalNoBold, sbrush, rectF1, strFormat)
                        Else
                            If bTiparesteLaCota = True Then 'Echivalenta in LEI
                                e.Graphics.DrawString(CDbl(sArr(nPs)).ToString(General.sZecimale) & " " & dgvInvoices.SelectedCells(27).Value.ToString & vbCrLf & "[" & (CDbl(sArr(nPs)) * CDbl(dgvInvoices.SelectedCells(28).Value.ToString)).ToString(General.sZecimale) & " LEI]", fontNormalNoBold, sbrush, rectF1, strFormat)
                            Else
                                e.Graphics.DrawString(CDbl(sArr(nPs)).ToString(General.sZecimale), fontNormalNoBold, sbrush, rectF1, strFormat)
                            End If
                        End If
                    Else
                        e.Graphics.DrawString(CDbl(sArr(nPs)).ToString(General.sZecimale), fontNormalNoBold, sbrush, rectF1, strFormat)
                    End If

                    ' A single step from field 3, the price, to field 4, the value, because no
                    ' rate column is read here.
                    nPs = nPs + 1

                    'Valoarea
                    rectF1 = New RectangleF(nLeft + 500, nTop + 125 + (nBuc - 1) * nInaltimeLinie, 80, nInaltimeLinie)
                    If Not (dgvInvoices.SelectedCells(28).Value.ToString = 1) Then
                        If bTiparesteDoarLEI = True Then 'Doar LEI
                            ' Only-LEI value in this layout is field 4 × rate, formatted through
                            ' sZecimale.
                            e.Graphics.DrawString((CDbl(sArr(nPs)) * CDbl(dgvInvoices.SelectedCells(28).Value.ToString)).ToString(General.sZecimale), fontNormalNoBold, sbrush, rectF1, strFormat)
                        Else
                            If bTiparesteLaCota = True Then 'Echivalenta in LEI
                                e.Graphics.DrawString(CDbl(sArr(nPs)).ToString(General.sZecimale) & " " & dgvInvoices.SelectedCells(27).Value.ToString & vbCrLf & "[" & (CDbl(sArr(nPs)) * CDbl(dgvInvoices.SelectedCells(28).Value.ToString)).ToString(General.sZecimale) & " LEI]", fontNormalNoBold, sbrush, rectF1, strFormat)
                            Else
                                e.Graphics.DrawString(CDbl(sArr(nPs)).ToString(General.sZecimale), fontNormalNoBold, sbrush, rectF1, strFormat)
                            End If
                        End If
                    Else
                        e.Graphics.DrawString(CDbl(sArr(nPs)).ToString(General.sZecimale), fontNormalNoBold, sbrush, rectF1, strFormat)
                    End If

                    ' Without VAT, the LEI grand total is built directly from each line's
                    ' value × rate, rounded through sZecimale. nTotalFaraTVA_LEI and nTotalTVA_LEI stay
                    ' 0 in this layout.
                    If Not (dgvInvoices.SelectedCells(28).Value.ToString = 1) Then
                        GeneralTotalLEI = GeneralTotalLEI + CDbl((CDbl(sArr(nPs)) * CDbl(dgvInvoices.SelectedCells(28).Value.ToString)).ToString(General.sZecimale))
                    End If
                    nTotalFaraTVA_Cota = nTotalFaraTVA_Cota + CDbl(sArr(nPs))
                    ' These steps pass field 5 and then, with the +2 below, fields 6 and beyond,
                    ' landing on the next record's name at 7 × nBuc.
                    nPs = nPs + 1
                    nTotalTVA_Cota = nTotalTVA_Cota + 0.0

                    nPs = nPs + 2

                    If settings.GetSetting("bLinieDespartitoare") <> "" Then
                        If CBool(settings.GetSetting("bLinieDespartitoare")) = True Then
                            e.Graphics.DrawLine(nPen, nLeft, nTop + 125 + (nBuc - 1) * nInaltimeLinie, nLeft + 580, nTop + 125 + (nBuc - 1) * nInaltimeLinie)
                        End If
                    End If
                    nBuc = nBuc + 1
                Loop Until nBuc > nMax
                e.Graphics.Restore(stareGrafica)
                nPaginaCurenta += 1
                e.HasMorePages = nMax > nPaginaCurenta * nRanduriPePagina
                ' nTotalTVA_Cota is still 0, so the currency grand total is just the sum of line
                ' values.
                GeneralTotal = nTotalFaraTVA_Cota + nTotalTVA_Cota

                'Chenar semnaturi
                strFormat.Alignment = StringAlignment.Near
                If sVencimentoPlata <> "" Then
                    rectF1 = New RectangleF(nLeft, nTop + nBottom - 25, 580, 25)
                    e.Graphics.DrawRectangle(nPen, System.Drawing.Rectangle.Truncate(rectF1))
                    e.Graphics.DrawString(sVencimentoPlata, fontNormalNoBold, sbrush, rectF1, strFormat)
                End If
                rectF1 = New RectangleF(nLeft, nTop + nBottom, 100, 100)
                e.Graphics.DrawRectangle(nPen, System.Drawing.Rectangle.Truncate(rectF1))
                e.Graphics.DrawString("Semnătura şi ştampila furnizorului", fontNormalNoBold, sbrush, rectF1, strFormat)

                rectF1 = New RectangleF(nLeft, nTop + nBottom + 60, 100, 40)
                e.Graphics.DrawString("Întocmit de:" & vbCrLf & dgvInvoices.SelectedCells(29).Value.ToString & vbCrLf & dgvInvoices.SelectedCells(30).Value.ToString & " seria " & dgvInvoices.SelectedCells(31).Value.ToString & " nr. " & dgvInvoices.SelectedCells(32).Value.ToString & " CNP: " & dgvInvoices.SelectedCells(33).Value.ToString, fontNormalNoBold1, sbrush, rectF1, strFormat)
                rectF1 = New RectangleF(nLeft + 100, nTop + nBottom, 240, 100)
                e.Graphics.DrawRectangle(nPen, System.Drawing.Rectangle.Truncate(rectF1))
                If settings.GetSetting("bTiparesteInfoExpeditie") = "" OrElse CBool(settings.GetSetting("bTiparesteInfoExpeditie")) Then
                    e.Graphics.DrawString("Date privind expediţia" & vbCrLf & "Numele delegatului " & dgvInvoices.SelectedCells(12).Value.ToString & vbCrLf & "B.I./C.I. seria " & dgvInvoices.SelectedCells(13).Value.ToString & " nr. " & dgvInvoices.SelectedCells(14).Value.ToString & vbCrLf & "eliberat(ă) de " & dgvInvoices.SelectedCells(15).Value.ToString & vbCrLf & "Mijlocul de transport " & dgvInvoices.SelectedCells(16).Value.ToString & " nr. " & dgvInvoices.SelectedCells(17).Value.ToString & vbCrLf & "Expedierea s-a făcut în prezenţa noastră la" & vbCrLf & "data de " & Format(dgvInvoices.SelectedCells(18).Value, "dd.MM.yyyy HH:mm"), fontNormalNoBold, sbrush, rectF1, strFormat)
                End If
                ' Without VAT totals, "Semnătura de primire" takes 340–500 at the full 100 height.
                ' The 500–580 box holds "Total de plată", with the amount 20 units below.
                rectF1 = New RectangleF(nLeft + 340, nTop + nBottom, 160, 100)
                e.Graphics.DrawRectangle(nPen, System.Drawing.Rectangle.Truncate(rectF1))
                e.Graphics.DrawString("Semnătura de primire", fontNormalNoBold, sbrush, rectF1, strFormat)

                'TotalV
                strFormat.Alignment = StringAlignment.Center
                rectF1 = New RectangleF(nLeft + 500, nTop + nBottom, 80, 100)
                e.Graphics.DrawRectangle(nPen, System.Drawing.Rectangle.Truncate(rectF1))
                e.Graphics.DrawString("Total de plată", fontNormalNoBold, sbrush, rectF1, strFormat)
                rectF1 = New RectangleF(nLeft + 500, nTop + nBottom + 20, 80, 100)
                ' Only-LEI prints GeneralTotalLEI, the sum of rounded per-line LEI values.
                ' Equivalence shows both figures, and every other case shows the currency sum.
                If Not (dgvInvoices.SelectedCells(28).Value.ToString = 1) Then
                    If bTiparesteDoarLEI = True Then 'Doar LEI
                        e.Graphics.DrawString(GeneralTotalLEI.ToString(General.sZecimale), fontAntet1, sbrush, rectF1, strFormat)
                    Else
                        If bTiparesteLaCota = True Then 'Echivalenta in LEI
                            e.Graphics.DrawString(GeneralTotal.ToString(General.sZecimale) & " " & dgvInvoices.SelectedCells(27).Value.ToString & vbCrLf & "[" & GeneralTotalLEI.ToString(General.sZecimale) & " LEI]", fontAntet1, sbrush, rectF1, strFormat)
                        Else
                            e.Graphics.DrawString(GeneralTotal.ToString(General.sZecimale), fontAntet1, sbrush, rectF1, strFormat)
                        End If
                    End If
                Else
                    e.Graphics.DrawString(GeneralTotal.ToString(General.sZecimale), fontAntet1, sbrush, rectF1, strFormat)
                End If
                strFormat.Alignment = StringAlignment.Near
            Else
                ' Wide layout without VAT: columns of 40, 362, 40, 84, 112, 112, which add up to
                ' 750.
                nBottom = 220

                e.Graphics.DrawImage(InfoFirma.GetImageFromDatabase("SemnaturaStampila"), New RectangleF(nLeft, nTop + nBottom - 36, 140, 136))

                'Nr. crt.
                rectF1 = New RectangleF(nLeft, nTop + 90, 40, 25)
                e.Graphics.DrawRectangle(nPen, System.Drawing.Rectangle.Truncate(rectF1))
                e.Graphics.DrawString("Nr. crt.", fontNormalNoBold, sbrush, rectF1, strFormat)

                'denumire produse sau servicii
                rectF1 = New RectangleF(nLeft + 40, nTop + 90, 362, 25)
                e.Graphics.DrawRectangle(nPen, System.Drawing.Rectangle.Truncate(rectF1))
                e.Graphics.DrawString("Denumirea produselor" & vbCrLf & "sau a serviciilor", fontNormalNoBold, sbrush, rectF1, strFormat)

                'UM
                rectF1 = New RectangleF(nLeft + 402, nTop + 90, 40, 25)
                e.Graphics.DrawRectangle(nPen, System.Drawing.Rectangle.Truncate(rectF1))
                e.Graphics.DrawString("U.M.", fontNormalNoBold, sbrush, rectF1, strFormat)

                'Cantitate
                rectF1 = New RectangleF(nLeft + 442, nTop + 90, 84, 25)
                e.Graphics.DrawRectangle(nPen, System.Drawing.Rectangle.Truncate(rectF1))
                e.Graphics.DrawString("Cantitatea", fontNormalNoBold, sbrush, rectF1, strFormat)

                'Pret unitar
                rectF1 = New RectangleF(nLeft + 526, nTop + 90, 112, 25)
                e.Graphics.DrawRectangle(nPen, System.Drawing.Rectangle.Truncate(rectF1))
                e.Graphics.DrawString("Preţ unitar", fontNormalNoBold, sbrush, rectF1, strFormat)

                'Valoarea
                rectF1 = New RectangleF(nLeft + 638, nTop + 90, 112, 25)
                e.Graphics.DrawRectangle(nPen, System.Drawing.Rectangle.Truncate(rectF1))
                e.Graphics.DrawString("Valoarea", fontNormalNoBold, sbrush, rectF1, strFormat)

                'Chenar antet produse
                rectF1 = New RectangleF(nLeft, nTop + 115, 40, 10)
                e.Graphics.DrawRectangle(nPen, System.Drawing.Rectangle.Truncate(rectF1))
                e.Graphics.DrawString("0", fontNormalNoBold1, sbrush, rectF1, strFormat)

                rectF1 = New RectangleF(nLeft + 40, nTop + 115, 362, 10)
                e.Graphics.DrawRectangle(nPen, System.Drawing.Rectangle.Truncate(rectF1))
                e.Graphics.DrawString("1", fontNormalNoBold1, sbrush, rectF1, strFormat)

                rectF1 = New RectangleF(nLeft + 402, nTop + 115, 40, 10)
                e.Graphics.DrawRectangle(nPen, System.Drawing.Rectangle.Truncate(rectF1))
                e.Graphics.DrawString("2", fontNormalNoBold1, sbrush, rectF1, strFormat)

                rectF1 = New RectangleF(nLeft + 442, nTop + 115, 84, 10)
                e.Graphics.DrawRectangle(nPen, System.Drawing.Rectangle.Truncate(rectF1))
                e.Graphics.DrawString("3", fontNormalNoBold1, sbrush, rectF1, strFormat)

                rectF1 = New RectangleF(nLeft + 526, nTop + 115, 112, 10)
                e.Graphics.DrawRectangle(nPen, System.Drawing.Rectangle.Truncate(rectF1))
                e.Graphics.DrawString("4", fontNormalNoBold1, sbrush, rectF1, strFormat)

                rectF1 = New RectangleF(nLeft + 638, nTop + 115, 112, 10)
                e.Graphics.DrawRectangle(nPen, System.Drawing.Rectangle.Truncate(rectF1))
                e.Graphics.DrawString("5 (3x4)", fontNormalNoBold1, sbrush, rectF1, strFormat)

                'Chenar produse
                Dim nChenarHeight As Integer
                If sVencimentoPlata <> "" Then
                    nChenarHeight = 70
                Else
                    nChenarHeight = 95
                End If

                rectF1 = New RectangleF(nLeft, nTop + 125, 40, nChenarHeight)
                e.Graphics.DrawRectangle(nPen, System.Drawing.Rectangle.Truncate(rectF1))
                rectF1 = New RectangleF(nLeft + 40, nTop + 125, 362, nChenarHeight)
                e.Graphics.DrawRectangle(nPen, System.Drawing.Rectangle.Truncate(rectF1))
                rectF1 = New RectangleF(nLeft + 402, nTop + 125, 40, nChenarHeight)
                e.Graphics.DrawRectangle(nPen, System.Drawing.Rectangle.Truncate(rectF1))
                rectF1 = New RectangleF(nLeft + 442, nTop + 125, 84, nChenarHeight)
                e.Graphics.DrawRectangle(nPen, System.Drawing.Rectangle.Truncate(rectF1))
                rectF1 = New RectangleF(nLeft + 526, nTop + 125, 112, nChenarHeight)
                e.Graphics.DrawRectangle(nPen, System.Drawing.Rectangle.Truncate(rectF1))
                rectF1 = New RectangleF(nLeft + 638, nTop + 125, 112, nChenarHeight)
                e.Graphics.DrawRectangle(nPen, System.Drawing.Rectangle.Truncate(rectF1))

                'Get Product Services
                Dim sArr() As String
                General.Get_PS_Factura(dgvInvoices.SelectedCells(37).Value.ToString())

                nPs = 0
                Dim nMax As Integer
                sArr = DirectCast(General.arr.ToArray(GetType(String)), String())

                nMax = sArr.Length / 7
                nBuc = 1
                ' The rows-per-page rule and the 750-wide clip follow the other wide tables.
                Dim nRanduriPePagina As Integer = Math.Max(1, Int(nChenarHeight / nInaltimeLinie))
                Dim stareGrafica = e.Graphics.Save()
                e.Graphics.SetClip(New RectangleF(nLeft, nTop + 125, 750, nRanduriPePagina * nInaltimeLinie))
                e.Graphics.TranslateTransform(0, -nPaginaCurenta * nRanduriPePagina * nInaltimeLinie)
                Do
                    strFormat.Dispose()
                    strFormat = New StringFormat(StringFormatFlags.NoClip)
                    strFormat.Alignment = StringAlignment.Center
                    rectF1 = New RectangleF(nLeft, nTop + 125 + (nBuc - 1) * nInaltimeLinie, 40, nInaltimeLinie)
                    e.Graphics.DrawString(nBuc.ToString, fontNormalNoBold, sbrush, rectF1, strFormat)

                    strFormat.Dispose()
                    strFormat = New StringFormat(StringFormatFlags.NoClip)
                    strFormat.Alignment = StringAlignment.Near
                    rectF1 = New RectangleF(nLeft + 40, nTop + 125 + (nBuc - 1) * nInaltimeLinie, 362, nInaltimeLinie)
                    e.Graphics.DrawString(sArr(nPs), fontNormalNoBold, sbrush, rectF1, strFormat)
                    nPs = nPs + 1

                    'UM
                    strFormat.Dispose()
                    strFormat = New StringFormat(StringFormatFlags.NoClip)
                    strFormat.Alignment = StringAlignment.Center
                    rectF1 = New RectangleF(nLeft + 402, nTop + 125 + (nBuc - 1) * nInaltimeLinie, 40, nInaltimeLinie)
                    e.Graphics.DrawString(sArr(nPs), fontNormalNoBold, sbrush, rectF1, strFormat)
                    nPs = nPs + 1

                    'Cantitate
                    rectF1 = New RectangleF(nLeft + 442, nTop + 125 + (nBuc - 1) * nInaltimeLinie, 84, nInaltimeLinie)
                    e.Graphics.DrawString(sArr(nPs), fontNormalNoBold, sbrush, rectF1, strFormat)
                    nPs = nPs + 1

                    'Pret unitar
                    rectF1 = New RectangleF(nLeft + 526, nTop + 125 + (nBuc - 1) * nInaltimeLinie, 112, nInaltimeLinie)
                    If Not (dgvInvoices.SelectedCells(28).Value.ToString = 1) Then
                        If bTiparesteDoarLEI = True Then 'Doar LEI
                            e.Graphics.DrawString((CDbl(sArr(nPs)) * CDbl(dgvInvoices.SelectedCells(28).Value.ToString)).ToString(General.sZecimale), fontNormalNoBold, sbrush, rectF1, strFormat)
                        Else
                            If bTiparesteLaCota = True Then 'Echivalenta in LEI
                                e.Graphics.DrawString(CDbl(sArr(nPs)).ToString(General.sZecimale) & " " & dgvInvoices.SelectedCells(27).Value.ToString & vbCrLf & "[" & (CDbl(sArr(nPs)) * CDbl(dgvInvoices.SelectedCells(28).Value.ToString)).ToString(General.sZecimale) & " LEI]", fontNormalNoBold, sbrush, rectF1, strFormat)
                            Else
                                e.Graphics.DrawString(CDbl(sArr(nPs)).ToString(General.sZecimale), fontNormalNoBold, sbrush, rectF1, strFormat)
                            End If
                        End If
                    Else
                        e.Graphics.DrawString(CDbl(sArr(nPs)).ToString(General.sZecimale), fontNormalNoBold, sbrush, rectF1, strFormat)
                    End If

                    nPs = nPs + 1

                    'Valoarea
                    rectF1 = New RectangleF(nLeft + 638, nTop + 125 + (nBuc - 1) * nInaltimeLinie, 112, nInaltimeLinie)
                    If Not (dgvInvoices.SelectedCells(28).Value.ToString = 1) Then
                        If bTiparesteDoarLEI = True Then 'Doar LEI
                            e.Graphics.DrawString((CDbl(sArr(nPs)) * CDbl(dgvInvoices.SelectedCells(28).Value.ToString)).ToString(General.sZecimale), fontNormalNoBold, sbrush, rectF1, strFormat)
                        Else
                            If bTiparesteLaCota = True Then 'Echivalenta in LEI
                                e.Graphics.DrawString(CDbl(sArr(nPs)).ToString(General.sZecimale) & " " & dgvInvoices.SelectedCells(27).Value.ToString & vbCrLf & "[" & (CDbl(sArr(nPs)) * CDbl(dgvInvoices.SelectedCells(28).Value.ToString)).ToString(General.sZecimale) & " LEI]", fontNormalNoBold, sbrush, rectF1, strFormat)
                            Else
                                e.Graphics.DrawString(CDbl(sArr(nPs)).ToString(General.sZecimale), fontNormalNoBold, sbrush, rectF1, strFormat)
                            End If
                        End If
                    Else
                        e.Graphics.DrawString(CDbl(sArr(nPs)).ToString(General.sZecimale), fontNormalNoBold, sbrush, rectF1, strFormat)
                    End If

                    If Not (dgvInvoices.SelectedCells(28).Value.ToString = 1) Then
                        ' Each line adds its rounded LEI value to the grand total directly; no
                        ' separate net LEI total is kept in this layout.
                        GeneralTotalLEI = GeneralTotalLEI + CDbl((CDbl(sArr(nPs)) * CDbl(dgvInvoices.SelectedCells(28).Value.ToString)).ToString(General.sZecimale))
                    End If
                    nTotalFaraTVA_Cota = nTotalFaraTVA_Cota + CDbl(sArr(nPs))
                    nPs = nPs + 1
                    nTotalTVA_Cota = nTotalTVA_Cota + 0.0

                    nPs = nPs + 2

                    If settings.GetSetting("bLinieDespartitoare") <> "" Then
                        If CBool(settings.GetSetting("bLinieDespartitoare")) = True Then
                            e.Graphics.DrawLine(nPen, nLeft, nTop + 125 + (nBuc - 1) * nInaltimeLinie, nLeft + 750, nTop + 125 + (nBuc - 1) * nInaltimeLinie)
                        End If
                    End If
                    nBuc = nBuc + 1
                Loop Until nBuc > nMax
                e.Graphics.Restore(stareGrafica)
                nPaginaCurenta += 1
                e.HasMorePages = nMax > nPaginaCurenta * nRanduriPePagina
                ' The currency grand total equals the sum of line values, since nTotalTVA_Cota stays
                ' 0.
                GeneralTotal = nTotalFaraTVA_Cota + nTotalTVA_Cota

                'Chenar semnaturi
                strFormat.Alignment = StringAlignment.Near
                If sVencimentoPlata <> "" Then
                    rectF1 = New RectangleF(nLeft, nTop + nBottom - 25, 750, 25)
                    e.Graphics.DrawRectangle(nPen, System.Drawing.Rectangle.Truncate(rectF1))
                    e.Graphics.DrawString(sVencimentoPlata, fontNormalNoBold, sbrush, rectF1, strFormat)
                End If
                rectF1 = New RectangleF(nLeft, nTop + nBottom, 140, 100)
                e.Graphics.DrawRectangle(nPen, System.Drawing.Rectangle.Truncate(rectF1))
                e.Graphics.DrawString("Semnătura şi ştampila furnizorului", fontNormalNoBold, sbrush, rectF1, strFormat)

                rectF1 = New RectangleF(nLeft, nTop + nBottom + 60, 100, 40)
                e.Graphics.DrawString("Întocmit de:" & vbCrLf & dgvInvoices.SelectedCells(29).Value.ToString & vbCrLf & dgvInvoices.SelectedCells(30).Value.ToString & " seria " & dgvInvoices.SelectedCells(31).Value.ToString & " nr. " & dgvInvoices.SelectedCells(32).Value.ToString & " CNP: " & dgvInvoices.SelectedCells(33).Value.ToString, fontNormalNoBold1, sbrush, rectF1, strFormat)
                rectF1 = New RectangleF(nLeft + 140, nTop + nBottom, 274, 100)
                e.Graphics.DrawRectangle(nPen, System.Drawing.Rectangle.Truncate(rectF1))
                If settings.GetSetting("bTiparesteInfoExpeditie") = "" OrElse CBool(settings.GetSetting("bTiparesteInfoExpeditie")) Then
                    e.Graphics.DrawString("Date privind expediţia" & vbCrLf & "Numele delegatului " & dgvInvoices.SelectedCells(12).Value.ToString & vbCrLf & "B.I./C.I. seria " & dgvInvoices.SelectedCells(13).Value.ToString & " nr. " & dgvInvoices.SelectedCells(14).Value.ToString & vbCrLf & "eliberat(ă) de " & dgvInvoices.SelectedCells(15).Value.ToString & vbCrLf & "Mijlocul de transport " & dgvInvoices.SelectedCells(16).Value.ToString & " nr. " & dgvInvoices.SelectedCells(17).Value.ToString & vbCrLf & "Expedierea s-a făcut în prezenţa noastră la" & vbCrLf & "data de " & Format(dgvInvoices.SelectedCells(18).Value, "dd.MM.yyyy HH:mm"), fontNormalNoBold, sbrush, rectF1, strFormat)
                End If
                ' Receipt-signature box at 414–638 and total box at 638–750, each 100 high.
                rectF1 = New RectangleF(nLeft + 414, nTop + nBottom, 224, 100)
                e.Graphics.DrawRectangle(nPen, System.Drawing.Rectangle.Truncate(rectF1))
                e.Graphics.DrawString("Semnătura de primire", fontNormalNoBold, sbrush, rectF1, strFormat)

                'TotalV
                strFormat.Alignment = StringAlignment.Center
                rectF1 = New RectangleF(nLeft + 638, nTop + nBottom, 112, 100)
                e.Graphics.DrawRectangle(nPen, System.Drawing.Rectangle.Truncate(rectF1))
                e.Graphics.DrawString("Total de plată", fontNormalNoBold, sbrush, rectF1, strFormat)
                rectF1 = New RectangleF(nLeft + 638, nTop + nBottom + 20, 112, 48)
                If Not (dgvInvoices.SelectedCells(28).Value.ToString = 1) Then
                    If bTiparesteDoarLEI = True Then 'Doar LEI
                        e.Graphics.DrawString(GeneralTotalLEI.ToString(General.sZecimale), fontAntet1, sbrush, rectF1, strFormat)
                    Else
                        If bTiparesteLaCota = True Then 'Echivalenta in LEI
                            e.Graphics.DrawString(GeneralTotal.ToString(General.sZecimale) & " " & dgvInvoices.SelectedCells(27).Value.ToString & vbCrLf & "[" & GeneralTotalLEI.ToString(General.sZecimale) & " LEI]", fontAntet1, sbrush, rectF1, strFormat)
                        Else
                            e.Graphics.DrawString(GeneralTotal.ToString(General.sZecimale), fontAntet1, sbrush, rectF1, strFormat)
                        End If
                    End If
                Else
                    e.Graphics.DrawString(GeneralTotal.ToString(General.sZecimale), fontAntet1, sbrush, rectF1, strFormat)
                End If
                strFormat.Alignment = StringAlignment.Near
            End If
        End If

        ' Right-aligned closing line at nTop + 320 (nBottom + 100), spanning nLeft + 580 to 750.
        ' It is drawn before nBottom is reset below.
        strFormat.Alignment = StringAlignment.Far
        rectF1 = New RectangleF(nLeft + 580, nTop + nBottom + 100, 170, 10)
        e.Graphics.DrawString("Tipărit cu pelvoDor PRO", fontNormalNoBold1, sbrush, rectF1, strFormat)

        ' Receipt panel, only in the narrow layout: a 170×320 frame beside the invoice, starting
        ' at nLeft + 580.
        If CBool(dgvInvoices.SelectedCells(23).Value) = True Then
            strFormat.Alignment = StringAlignment.Near

            ' From here nBottom is 0, so receipt offsets count from nTop: title at + 110, number
            ' box at + 130, body at + 170 and "Casier," at + 300.
            nBottom = 0

            ' The stamp image covers nTop + 184 to nTop + 320 (184 + 136), the lower-right part of
            ' the panel, and is drawn before its frame.
            e.Graphics.DrawImage(InfoFirma.GetImageFromDatabase("SemnaturaStampila"), New RectangleF(nLeft + 610, nTop + 184, 140, 136))

            rectF1 = New RectangleF(nLeft + 580, nTop, 170, 320)
            e.Graphics.DrawRectangle(nPen, System.Drawing.Rectangle.Truncate(rectF1))

            ' Void mark for the receipt: a 48pt ANULAT drawn vertically from nLeft + 610 at the
            ' panel top, using DirectionVertical.
            If frmMain.DataGridView3.SelectedCells(34).Value = 1 Then
                strFormat.Alignment = StringAlignment.Center
                rectF1 = New RectangleF(nLeft + 700, nTop, 40, 102)

                Dim strFormatV As New StringFormat
                strFormatV.FormatFlags = StringFormatFlags.DirectionVertical

                Dim voidFont As New Font("Arial", 48, FontStyle.Bold, GraphicsUnit.Point)
                Dim voidBrush As New SolidBrush(Drawing.Color.LightPink)
                e.Graphics.DrawString("ANULAT", voidFont, voidBrush, nLeft + 610, nTop, strFormatV)
                voidFont.Dispose()
                voidBrush.Dispose()
                strFormatV.Dispose()
            End If

            ' The receipt's supplier block skips every empty field and has no bank or work-point
            ' lines. When Denumire is empty, the text starts with the next field's CRLF, which
            ' leaves a blank first line.
            sInfoFirma = ""
            If InfoFirma.Get_InfoFirma("Denumire") <> "" Then
                If General.bDemoVersion = True Then
                    sInfoFirma = "Furnizor: " & InfoFirma.Get_InfoFirma("Denumire") & " DEMO"
                Else
                    sInfoFirma = "Furnizor: " & General.sDenumireFirma
                End If
            End If
            If InfoFirma.Get_InfoFirma("NrRegCom") <> "" Then
                sInfoFirma = sInfoFirma & vbCrLf & "Nr. Reg. Com.: " & InfoFirma.Get_InfoFirma("NrRegCom")
            End If
            If InfoFirma.Get_InfoFirma("CIF_CNP") <> "" Then
                sInfoFirma = sInfoFirma & vbCrLf & "C.I.F. / C.N.P.: " & InfoFirma.Get_InfoFirma("CIF_CNP")
            End If
            If InfoFirma.Get_InfoFirma("Sediul") <> "" Then
                sInfoFirma = sInfoFirma & vbCrLf & "Sediul: " & InfoFirma.Get_InfoFirma("Sediul")
            End If
            If InfoFirma.Get_InfoFirma("Judetul") <> "" Then
                sInfoFirma = sInfoFirma & vbCrLf & "Judeţul: " & InfoFirma.Get_InfoFirma("Judetul")
            End If
            If InfoFirma.Get_InfoFirma("CapitalSocial") <> "" Then
                sInfoFirma = sInfoFirma & vbCrLf & "Capital social: " & InfoFirma.Get_InfoFirma("CapitalSocial")
            End If
            If InfoFirma.Get_InfoFirma("AlteInformatii") <> "" Then
                sInfoFirma = sInfoFirma & vbCrLf & InfoFirma.Get_InfoFirma("AlteInformatii")
            End If
            ' The supplier text goes into a 160×100 area at the panel top; with NoClip, overflow
            ' runs down toward the title.
            rectF1 = New RectangleF(nLeft + 585, nTop + 5, 160, 100)
            e.Graphics.DrawString(sInfoFirma, fontNormalNoBold, sbrush, rectF1, strFormat)

            strFormat.Alignment = StringAlignment.Center
            If General.bDemoVersion = True Then
                rectF1 = New RectangleF(nLeft + 585, nTop + nBottom + 110, 160, 20)
                e.Graphics.DrawString("CHITANŢĂ DEMO", fontAntet, sbrush, rectF1, strFormat)
            Else
                rectF1 = New RectangleF(nLeft + 585, nTop + nBottom + 110, 160, 20)
                e.Graphics.DrawString("CHITANŢĂ", fontAntet, sbrush, rectF1, strFormat)
            End If

            strFormat.Alignment = StringAlignment.Near

            strFormat.Alignment = StringAlignment.Near
            ' Framed box with the receipt number (cell 24), series (cell 25) and date (cell 26,
            ' dd.MM.yyyy).
            rectF1 = New RectangleF(nLeft + 585, nTop + nBottom + 130, 160, 35)
            e.Graphics.DrawRectangle(nPen, System.Drawing.Rectangle.Truncate(rectF1))

            e.Graphics.DrawString("Nr.: " & dgvInvoices.SelectedCells(24).Value.ToString & vbCrLf & "Serie: " & dgvInvoices.SelectedCells(25).Value.ToString & vbCrLf & "Data: " & Format(dgvInvoices.SelectedCells(26).Value, "dd.MM.yyyy"), fontNormalNoBold, sbrush, rectF1, strFormat)

            Dim nComma As Integer
            Dim nCountVal As Integer
            Dim sIntPart As String
            Dim sFracPart As String
            Dim sValue As String
            Dim sExtendedText As String
            Dim sMoneyName As String
            Dim sBaniText As String

            ' nComma = 1 means no separator was found. Because positions start at 1, a separator
            ' in the very first character is treated the same way.
            nComma = 1

            ' The receipt uses the amount the invoice prints as grand total: the LEI figure in
            ' only-LEI mode with a rate other than 1, otherwise the currency total, equivalence
            ' mode included.
            If Not (dgvInvoices.SelectedCells(28).Value.ToString = 1) Then
                If bTiparesteDoarLEI = True Then 'Doar LEI
                    sValue = GeneralTotalLEI.ToString(General.sZecimale)
                Else
                    sValue = GeneralTotal.ToString(General.sZecimale)
                End If
            Else
                sValue = GeneralTotal.ToString(General.sZecimale)
            End If

            ' Keeps the position of the last decimal separator of the current culture in the
            ' formatted amount.
            For nCountVal = 1 To Len(sValue)
                If Mid$(sValue, nCountVal, 1) = System.Globalization.NumberFormatInfo.CurrentInfo.NumberDecimalSeparator Then
                    ' For "1234.50" with "." as the separator, nComma becomes 5. With "1.234,50"
                    ' under a "," separator, it becomes 6.
                    nComma = nCountVal
                End If
            Next

            ' Only-LEI names the amount LEI with "bani", even at rate 1. Otherwise the currency
            ' text from cell 27 is used, with "bani" for LEI or RON and "cenţi" for anything else.
            If bTiparesteDoarLEI = True Then
                sMoneyName = "LEI"
                sBaniText = "bani"
            Else
                sMoneyName = dgvInvoices.SelectedCells(27).Value.ToString

                If sMoneyName = "LEI" Or sMoneyName = "RON" Then
                    sBaniText = "bani"
                Else
                    sBaniText = "cenţi"
                End If
            End If

            ' With no separator, the whole amount goes to Num2Words.GetAllLitera in one call. CDbl
            ' reads sValue with the current culture.
            If nComma = 1 Then
                sExtendedText = Num2Words.GetAllLitera(CDbl(sValue)) & " " & sMoneyName
            Else
                ' Mid$ counts from 1. sIntPart runs up to and including the separator, and
                ' sFracPart takes everything after it.
                sIntPart = Mid$(sValue, 1, nComma)
                ' Example "1234.50": sIntPart is "1234." and sFracPart = Mid$("1234.50", 6, 2) =
                ' "50".
                sFracPart = Mid$(sValue, nComma + 1, Len(sValue) - nComma)
                ' A zero fraction such as "00" gives the single-call wording for the whole amount.
                ' Otherwise the integer and fraction parts are worded separately, joined by " si "
                ' and followed by the sub-unit word; a fraction of "05" becomes 5.
                If Val(sFracPart) = 0 Then
                    sExtendedText = Num2Words.GetAllLitera(CDbl(sValue)) & " " & sMoneyName
                Else
                    ' CDbl accepts the trailing separator in sIntPart, so "1234." reads as 1234.
                    sExtendedText = Num2Words.GetAllLitera(CDbl(sIntPart)) & " " & sMoneyName & " si " & Num2Words.GetAllLitera(CDbl(sFracPart)) & " " & sBaniText
                End If
            End If

            ' Receipt body, 160×125 at nTop + 170. It shows the payer from cells 5, 7, 6 and 8,
            ' the amount as digits and words, and the number, date and series of the invoice being
            ' paid.
            rectF1 = New RectangleF(nLeft + 585, nTop + nBottom + 170, 160, 125)

            If General.bDemoVersion = True Then
                e.Graphics.DrawString("Am primit de la: " & dgvInvoices.SelectedCells(5).Value.ToString & vbCrLf & "CIF/CUI/CNP: " & dgvInvoices.SelectedCells(7).Value.ToString & vbCrLf & "Nr. ORC: " & dgvInvoices.SelectedCells(6).Value.ToString & vbCrLf & "Adresa: " & dgvInvoices.SelectedCells(8).Value.ToString & vbCrLf & "Suma de: " & sValue & " adică " & sExtendedText & vbCrLf & "Reprezentând contravaloarea facturii numărul " & dgvInvoices.SelectedCells(1).Value.ToString & "/" & Format(dgvInvoices.SelectedCells(2).Value, "dd.MM.yyyy") & " seria " & dgvInvoices.SelectedCells(0).Value.ToString, fontNormalNoBold, sbrush, rectF1, strFormat)
            Else
                e.Graphics.DrawString("Am primit de la: " & dgvInvoices.SelectedCells(5).Value.ToString & vbCrLf & "CIF/CUI/CNP: " & dgvInvoices.SelectedCells(7).Value.ToString & vbCrLf & "Nr. ORC: " & dgvInvoices.SelectedCells(6).Value.ToString & vbCrLf & "Adresa: " & dgvInvoices.SelectedCells(8).Value.ToString & vbCrLf & "Suma de: " & sValue & " adică " & sExtendedText & vbCrLf & "Reprezentând contravaloarea facturii numărul " & dgvInvoices.SelectedCells(1).Value.ToString & "/" & Format(dgvInvoices.SelectedCells(2).Value, "dd.MM.yyyy") & " seria " & dgvInvoices.SelectedCells(0).Value.ToString, fontNormalNoBold, sbrush, rectF1, strFormat)
            End If

            ' The "Casier," label sits at nTop + 300, near the lower right of the panel.
            rectF1 = New RectangleF(nLeft + 685, nTop + nBottom + 300, 60, 10)
            e.Graphics.DrawString("Casier,", fontNormalNoBold, sbrush, rectF1, strFormat)
        End If

        ' Shared drawing objects are released at the end of each page. strFormat is the latest
        ' instance created inside the row loop.
        sbrush.Dispose()
        nPen.Dispose()
        fontAntet.Dispose()
        fontAntet1.Dispose()
        fontNormalNoBold.Dispose()
        fontNormalNoBold1.Dispose()
        strFormat.Dispose()
    End Sub

End Class
