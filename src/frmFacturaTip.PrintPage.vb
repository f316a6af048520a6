Imports System.Drawing.Printing

Partial Public Class frmFacturaTip
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Draws the whole invoice for the row selected in frmMain.DataGridView3, reading every field
    ''' by its position in SelectedCells (0 to 37), together with company data from InfoFirma and
    ''' options from AppSettings. All geometry is fixed: a 750-wide layout placed at margin 35.
    ''' Each page repeats the whole form and shows the next share of item rows in the item box;
    ''' the job continues while rows remain.
    ''' </summary>
    Private Sub PrintDocument1_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument1.PrintPage
        ' Every position below is an offset from these margins. The printer Graphics uses
        ' hundredths of an inch by default, so 35 is 0.35 inch and the layout spans 7.85 inches
        ' from the left.
        Dim nMarginX As Single = 35
        ' The top margin is the origin for every vertical offset on the page: the header band from
        ' 0, the table header at 220, the rows at 276, the signature block at 628 or 849 and the
        ' receipt from 796. The lowest edge drawn, the bottom of the receipt at 1002, lies 35 +
        ' 1002 = 1037 units, or 10.37 inches, below the drawing origin at the default page unit.
        Dim nMarginY As Single = 35

        Dim sTextLegal As String = ""
        ' The row counter is declared once for the whole page. Every layout resets it to 1 just
        ' before its row loop, and both the printed row number and the Y offset of each row cell
        ' are derived from it.
        Dim i As Integer
        Dim nCrt As Integer = 1

        'Variabila "sDataScadenta" va contine informatiile insotitoare (ceva de genul Data scadenta: ... Observatii... etc.)
        Dim sDataScadenta As String = ""

        ' Fields are read by index into SelectedCells. The selection has to supply the cells at
        ' the positions used here; a different column order, or a partial selection, moves every
        ' field.
        Dim DG As DataGridView = frmMain.DataGridView3

        ' Each option below is read again through GetSetting at every use. Empty text stands for
        ' "not set", and each option has its own default for that case.
        Dim aSettings As New AppSettings(AppSettings.Config.PrivateFile)

        'Fonturile
        Dim fBig As New Font("Arial", 18, FontStyle.Bold, GraphicsUnit.Point)
        ' fTotal, 11-point bold, is used only for the payable amount inside the 'Total de plată'
        ' box, so that figure stands out from the 9-point subtotals beside it. All fonts are given
        ' in points, so their size does not depend on the page unit of the printer Graphics.
        Dim fTotal As New Font("Arial", 11, FontStyle.Bold, GraphicsUnit.Point)
        ' fMediu is the body font: the supplier and buyer blocks, every header caption, every row
        ' cell, the subtotals, the notes, the shipping block and all receipt text except its title
        ' use it.
        Dim fMediu As New Font("Arial", 9, FontStyle.Regular, GraphicsUnit.Point)
        ' fMic is used for the column index row, the preparer details inside the stamp box and the
        ' footer line. All four fonts are disposed at the end of the page, and the next page
        ' creates a new set.
        Dim fMic As New Font("Arial", 8, FontStyle.Regular, GraphicsUnit.Point)

        ' The row height in page units is the setting times 15. An empty setting gives 30, the
        ' same as a setting of 2. Val ignores trailing text and returns 0 for text that does not
        ' start with a number, which puts every row on the same Y. The Byte holds at most 255, so
        ' settings up to 17 work (17 × 15 = 255). A setting of 18 or more, or a negative one,
        ' throws OverflowException on this assignment.
        Dim nInaltimeLinie As Byte
        ' The key is read a second time on the next branch. An empty value keeps the fixed 30; any
        ' other text is parsed there, so this test only decides between the default and the parsed
        ' setting.
        If aSettings.GetSetting("nNumarLiniiText") = "" Then
            ' At the default page unit 30 units is 0.3 inch per row. Both the number of rows per
            ' page and each row's Y offset are derived from this one height.
            nInaltimeLinie = 30
        Else
            ' Val always reads '.' as the decimal point, whatever the culture, and returns a
            ' Double. The product is then narrowed to Byte with banker's rounding. Example: a
            ' setting of '1.5' gives 22.5, which is stored as 22, while '2' gives exactly 30.
            nInaltimeLinie = Val(aSettings.GetSetting("nNumarLiniiText")) * 15
        End If

        ' The status bar counts the pages drawn so far, so after the last page it shows the total.
        ToolStripStatusLabel2.Text = "Număr de pagini: " & nPaginaCurenta + 1

        ' One brush draws every piece of text on the page except the 'ANULAT' overlay, which
        ' creates its own light pink brush. It is disposed at the end of the page, so each page
        ' builds it again from the setting.
        Dim CloareTextFactura As SolidBrush
        ' The colour is stored as a signed ARGB integer, and FromArgb takes alpha from the top
        ' byte. "-16777216" is opaque black, while a value with no alpha bits draws fully
        ' transparent. CInt throws on text that is not a number.
        If aSettings.GetSetting("nCuloareTextFactura") = "" Then
            ' Without a stored colour, every text is drawn in opaque black.
            CloareTextFactura = New SolidBrush(Color.Black)
        Else
            ' CInt converts the stored text through a number in the current culture before
            ' FromArgb splits it into alpha, red, green and blue bytes, so the setting has to be
            ' numeric text.
            CloareTextFactura = New SolidBrush(Color.FromArgb(CInt(aSettings.GetSetting("nCuloareTextFactura"))))
        End If

        ' One pen draws every frame on the page: the header band, the series box, the column and
        ' index boxes, the notes box, the footer boxes, the receipt frame and the optional
        ' separator lines. Pen(Color) gives a width of 1, one hundredth of an inch at the default
        ' page unit.
        Dim CuloareLiniiFactura As Pen
        If aSettings.GetSetting("nCuloareLiniiFactura") = "" Then
            ' Without a stored colour, every line and frame is drawn in black.
            CuloareLiniiFactura = New Pen(Color.Black)
        Else
            ' The line colour is read from its own key, so frames and text can be printed in
            ' different colours. The same signed ARGB rule as for the text applies.
            CuloareLiniiFactura = New Pen(Color.FromArgb(CInt(aSettings.GetSetting("nCuloareLiniiFactura"))))
        End If

        ' rectf is one variable reused for every box on the page; each drawing step replaces it
        ' before use. This first rectangle frames the whole header band, 750 wide and 220 high,
        ' around the supplier, logo, title and buyer blocks.
        Dim rectf As New RectangleF(nMarginX, nMarginY, 750, 220)
        ' Rectangle.Truncate drops any fraction toward zero. Every coordinate in this method is a
        ' whole number, so each frame falls on exactly the same edges as the float rectangle used
        ' for the text drawn in it.
        e.Graphics.DrawRectangle(CuloareLiniiFactura, Rectangle.Truncate(rectf))

        ' NoClip lets text run past its rectangle instead of being cut, so long names spill over
        ' neighbouring boxes. HotkeyPrefix.None keeps an '&' in a name printed as a literal
        ' character.
        Dim StrFormat As New StringFormat(StringFormatFlags.NoClip)
        ' The supplier block is built as one multi-line string so that it can be drawn in a single
        ' call inside its band. The receipt later clears this same variable and builds a shorter
        ' block in it.
        Dim sStrFurnizor As String = ""
        ' Near alignment puts the supplier lines flush left. LineAlignment is never set in this
        ' method, so every text starts at the top of its rectangle.
        StrFormat.Alignment = StringAlignment.Near
        StrFormat.HotkeyPrefix = Drawing.Text.HotkeyPrefix.None
        ' In demo mode the supplier name is read from InfoFirma and tagged DEMO; otherwise it
        ' comes from sDenumireFirma. The receipt makes the same choice, so both blocks show the
        ' same name.
        If bDemoVersion Then
            sStrFurnizor = "Furnizor: " + InfoFirma.Get_InfoFirma("Denumire") + " DEMO"
        Else
            sStrFurnizor = "Furnizor: " + sDenumireFirma
        End If
        ' Unlike the receipt's supplier block, the invoice header prints the registration, tax
        ' code, seat and county lines even when the field is empty, leaving the label with nothing
        ' after it.
        sStrFurnizor = sStrFurnizor + vbNewLine + "Nr. Reg. Com.: " + InfoFirma.Get_InfoFirma("NrRegCom")
        sStrFurnizor = sStrFurnizor + vbNewLine + "C.I.F. / C.N.P.: " + InfoFirma.Get_InfoFirma("CIF_CNP")
        sStrFurnizor = sStrFurnizor + vbNewLine + "Sediul: " + InfoFirma.Get_InfoFirma("Sediul")
        ' Each line is joined with vbNewLine, so the block's line count equals the number of
        ' labels appended, plus any line breaks inside the stored values.
        sStrFurnizor = sStrFurnizor + vbNewLine + "Judeţul: " + InfoFirma.Get_InfoFirma("Judetul")
        ' The first IBAN and bank lines are printed even when they are empty. The currency tag is
        ' added only when Valuta1 is set.
        If InfoFirma.Get_InfoFirma("Valuta1") <> "" Then
            sStrFurnizor = sStrFurnizor + vbNewLine + "IBAN (" + InfoFirma.Get_InfoFirma("Valuta1") + "): " + InfoFirma.Get_InfoFirma("ContIBAN1")
        Else
            sStrFurnizor = sStrFurnizor + vbNewLine + "IBAN: " + InfoFirma.Get_InfoFirma("ContIBAN1")
        End If
        ' The first bank line is printed unconditionally, so an invoice always shows one IBAN and
        ' one bank label even when the company has no account on record.
        sStrFurnizor = sStrFurnizor + vbNewLine + "Banca: " + InfoFirma.Get_InfoFirma("Banca1")
        ' Accounts 2 and 3 are printed only when their IBAN is set; their currency tags depend
        ' separately on Valuta2 and Valuta3.
        If InfoFirma.Get_InfoFirma("ContIBAN2") <> "" Then
            If InfoFirma.Get_InfoFirma("Valuta2") <> "" Then
                sStrFurnizor = sStrFurnizor + vbNewLine + "IBAN (" + InfoFirma.Get_InfoFirma("Valuta2") + "): " + InfoFirma.Get_InfoFirma("ContIBAN2")
            Else
                sStrFurnizor = sStrFurnizor + vbNewLine + "IBAN: " + InfoFirma.Get_InfoFirma("ContIBAN2")
            End If
            ' Once the second IBAN is set, its bank line is printed even if Banca2 is empty; the
            ' bank line depends only on the IBAN test.
            sStrFurnizor = sStrFurnizor + vbNewLine + "Banca: " + InfoFirma.Get_InfoFirma("Banca2")
        End If
        If InfoFirma.Get_InfoFirma("ContIBAN3") <> "" Then
            If InfoFirma.Get_InfoFirma("Valuta3") <> "" Then
                sStrFurnizor = sStrFurnizor + vbNewLine + "IBAN (" + InfoFirma.Get_InfoFirma("Valuta3") + "): " + InfoFirma.Get_InfoFirma("ContIBAN3")
            Else
                sStrFurnizor = sStrFurnizor + vbNewLine + "IBAN: " + InfoFirma.Get_InfoFirma("ContIBAN3")
            End If
            ' The third account follows the same rule: its bank line depends only on ContIBAN3
            ' being set.
            sStrFurnizor = sStrFurnizor + vbNewLine + "Banca: " + InfoFirma.Get_InfoFirma("Banca3")
        End If
        ' The share capital always gets its own line, with nothing after the label when the field
        ' is not set.
        sStrFurnizor = sStrFurnizor + vbNewLine + "Capital social: " + InfoFirma.Get_InfoFirma("CapitalSocial")
        ' The work point is the only optional line after the accounts; it is left out entirely
        ' when empty.
        If InfoFirma.Get_InfoFirma("PunctDeLucru") <> "" Then
            sStrFurnizor = sStrFurnizor + vbNewLine + "Punct de lucru: " + InfoFirma.Get_InfoFirma("PunctDeLucru")
        End If
        ' AlteInformatii is appended unconditionally, so an empty value only adds a trailing line
        ' break.
        sStrFurnizor = sStrFurnizor + vbNewLine + InfoFirma.Get_InfoFirma("AlteInformatii")

        ' Supplier text uses the left 270 units of the header box, the logo and title use 270 to
        ' 480, and the buyer uses 480 onwards. These bands must not overlap.
        rectf = New RectangleF(nMarginX, nMarginY, 270, 220)
        ' The block is drawn in the left 270 units of the band. With every optional field set it
        ' holds fourteen lines, more if a stored value contains line breaks, and NoClip lets any
        ' text beyond the 220-high band run down into the table header.
        e.Graphics.DrawString(sStrFurnizor, fMediu, CloareTextFactura, rectf, StrFormat)

        ' DrawImage with a destination rectangle stretches the logo to exactly 210 by 80 units,
        ' whatever its own proportions. It starts 5 units below the top of the band, so its bottom
        ' edge at 85 stays clear of both title positions, which start at 90 and 110.
        e.Graphics.DrawImage(InfoFirma.GetImageFromDatabase("Sigla"), New RectangleF(nMarginX + 270, nMarginY + 5, 210, 80))

        ' Cell 23 also switches on the receipt at the bottom of the page (see 'Chitanta' below),
        ' which shortens the table. The background image is therefore placed 111 units higher (359
        ' instead of 470) so that it stays within the shorter table area.
        If CBool(DG.SelectedCells(23).Value) = True Then
            ' Both background positions centre the 435-wide image on the page width: 158 + 435 / 2
            ' = 375.5, against 750 / 2 = 375. It is drawn before the table frames and rows, so
            ' these print over it.
            e.Graphics.DrawImage(InfoFirma.GetImageFromDatabase("Fundal"), New RectangleF(nMarginX + 158, nMarginY + 359, 435, 130))
        Else
            ' Without a receipt the image sits 111 units lower, from 470 to 600, inside the taller
            ' table area that ends at 849.
            e.Graphics.DrawImage(InfoFirma.GetImageFromDatabase("Fundal"), New RectangleF(nMarginX + 158, nMarginY + 470, 435, 130))
        End If

        ' When cell 34 equals 1, "ANULAT" is drawn in light pink across the table area. It is
        ' drawn before the title and the table, so the lines and text drawn later print on top of
        ' it. Comparing Value with 1 relies on late binding of the cell value. The grid is reached
        ' through My.Forms.frmMain here instead of DG.
        If My.Forms.frmMain.DataGridView3.SelectedCells(34).Value = 1 Then '1.34 - EFACTURA
            StrFormat.Alignment = StringAlignment.Center
            rectf = New RectangleF(nMarginX, nMarginY + 300, 750, 60)
            ' 72 points is one inch, which is 100 units at the default page unit, so the word is
            ' taller than its 60-high rectangle. StrFormat still carries NoClip, so the text is
            ' drawn whole rather than cut to the rectangle.
            Dim Font As New Font("Arial", 72, FontStyle.Bold, GraphicsUnit.Point)
            Dim Brush As New SolidBrush(System.Drawing.Color.LightPink)
            e.Graphics.DrawString("ANULAT", Font, Brush, rectf, StrFormat)
            ' The overlay's font and brush are needed only here, so they are disposed right after
            ' the single DrawString that uses them.
            Font.Dispose()
            Brush.Dispose()
        End If 'If frmMain.DataGridView3.SelectedCells(34).Value = 1

        ' Both title variants are centred across the 210-wide middle band, between the supplier
        ' block and the buyer block.
        StrFormat.Alignment = StringAlignment.Center
        If bDemoVersion Then
            ' The demo title box starts 20 units higher than the plain one, at 90 instead of 110;
            ' both are 55 high and sit in the same 210-wide band under the logo.
            rectf = New RectangleF(nMarginX + 270, nMarginY + 90, 210, 55)
            e.Graphics.DrawString("FACTURĂ DEMO", fBig, CloareTextFactura, rectf, StrFormat)
        Else
            rectf = New RectangleF(nMarginX + 270, nMarginY + 110, 210, 55)
            e.Graphics.DrawString("FACTURĂ", fBig, CloareTextFactura, rectf, StrFormat)
        End If

        StrFormat.Alignment = StringAlignment.Near
        ' The series box is framed in the middle band from 155 to 200. Cells 0 and 1 are printed
        ' as stored, and cell 2 through Format with a two-digit day and month; all three cells
        ' reappear in the receipt's last text line.
        rectf = New RectangleF(nMarginX + 270, nMarginY + 155, 210, 45)
        e.Graphics.DrawRectangle(CuloareLiniiFactura, Rectangle.Truncate(rectf))
        e.Graphics.DrawString("Seria: " + DG.SelectedCells(0).Value.ToString + vbNewLine + "Nr. facturii: " + DG.SelectedCells(1).Value.ToString + vbNewLine + "Data (ziua, luna, anul): " + Format(DG.SelectedCells(2).Value, "dd.MM.yyyy"), fMediu, CloareTextFactura, rectf, StrFormat)

        ' The buyer text is left aligned like the supplier text. This is set again here because
        ' the title and series steps changed the alignment just before.
        StrFormat.Alignment = StringAlignment.Near
        ' The buyer box is 250 wide from 480 and ends 20 short of the header's right edge. Cells 5
        ' to 11 are printed in this fixed order, and cells 5 to 8 are used again for the receipt.
        rectf = New RectangleF(nMarginX + 480, nMarginY, 250, 200)
        ' The demo and normal buyer texts differ only by the DEMO tag after the name, so any
        ' change to the buyer lines has to be made in both calls. A cell whose Value is Nothing
        ' makes ToString throw NullReferenceException; a DBNull value prints as empty text.
        If bDemoVersion Then
            e.Graphics.DrawString("Cumpărător: " + DG.SelectedCells(5).Value.ToString + " DEMO" + vbNewLine + "Nr. Reg. Com.: " + DG.SelectedCells(6).Value.ToString + vbNewLine + "C.I.F./C.N.P.: " + DG.SelectedCells(7).Value.ToString + vbNewLine + "Sediul: " + DG.SelectedCells(8).Value.ToString + vbNewLine + "Judeţul: " + DG.SelectedCells(9).Value.ToString + vbNewLine + "IBAN: " + DG.SelectedCells(10).Value.ToString + vbNewLine + "Banca: " + DG.SelectedCells(11).Value.ToString, fMediu, CloareTextFactura, rectf, StrFormat)
        Else
            e.Graphics.DrawString("Cumpărător: " + DG.SelectedCells(5).Value.ToString + vbNewLine + "Nr. Reg. Com.: " + DG.SelectedCells(6).Value.ToString + vbNewLine + "C.I.F./C.N.P.: " + DG.SelectedCells(7).Value.ToString + vbNewLine + "Sediul: " + DG.SelectedCells(8).Value.ToString + vbNewLine + "Judeţul: " + DG.SelectedCells(9).Value.ToString + vbNewLine + "IBAN: " + DG.SelectedCells(10).Value.ToString + vbNewLine + "Banca: " + DG.SelectedCells(11).Value.ToString, fMediu, CloareTextFactura, rectf, StrFormat)
        End If

        ' Both flags are set once per page and then read by every price, value, VAT and total
        ' cell, and by the receipt. LEI-only mode is tested first at every use, so when both
        ' options are on, the LEI-only output wins.
        Dim bTiparesteDoarInLEI, bTiparesteEchivalentaLEI As Boolean
        ' The option is stored as text and assigned to a Boolean by implicit conversion, so it has
        ' to read "True", "False" or a number. Empty means off. Any other text throws
        ' InvalidCastException here, before anything else in the page has been printed.
        If aSettings.GetSetting("bTiparesteDoarInLEI") = "" Then
            bTiparesteDoarInLEI = False
        Else
            bTiparesteDoarInLEI = aSettings.GetSetting("bTiparesteDoarInLEI")
        End If
        If aSettings.GetSetting("bTiparesteEchivalentaLEI") = "" Then
            bTiparesteEchivalentaLEI = False
        Else
            bTiparesteEchivalentaLEI = aSettings.GetSetting("bTiparesteEchivalentaLEI")
        End If

        StrFormat.Alignment = StringAlignment.Far
        ' The currency label is right aligned in the strip under the buyer box, 510 to 750 across
        ' and 200 to 220 down. The single-rate label uses 250 to 500 in the same strip, so the two
        ' never overlap.
        rectf = New RectangleF(nMarginX + 510, nMarginY + 200, 240, 20)
        ' A rate of exactly 1 in cell 28 means the invoice needs no conversion, so neither the
        ' rate nor any LEI amount is shown. CDbl parses with the current culture and throws if the
        ' cell is empty. LEI-only mode prints LEI whatever cell 27 holds and whatever the rate is.
        If bTiparesteDoarInLEI = True Then
            ' In LEI-only mode the label says LEI whatever cell 27 holds; the prices and totals
            ' printed in that mode are the converted LEI figures, so the label matches them.
            e.Graphics.DrawString("Monedă: LEI", fMediu, CloareTextFactura, rectf, StrFormat)
        Else
            ' Cell 28 is parsed again from its text here and at every later use; no parsed copy is
            ' kept, so every cell that converts to LEI uses the same parse.
            If CDbl(DG.SelectedCells(28).Value.ToString) <> 1 Then
                If bTiparesteEchivalentaLEI = True Then
                    ' Example: currency "EUR" with rate 5 prints "Monedă: EUR (1 EUR = 5 LEI)".
                    ' The rate is printed as the cell's text, not through sZecimale.
                    e.Graphics.DrawString("Monedă: " + DG.SelectedCells(27).Value.ToString + " (1 " + DG.SelectedCells(27).Value.ToString + " = " + DG.SelectedCells(28).Value.ToString + " LEI)", fMediu, CloareTextFactura, rectf, StrFormat)
                Else
                    ' With a rate other than 1 but equivalence off, the label carries only the
                    ' currency code, and the amounts on the page are printed in that currency
                    ' without conversion.
                    e.Graphics.DrawString("Monedă: " + DG.SelectedCells(27).Value.ToString, fMediu, CloareTextFactura, rectf, StrFormat)
                End If
            Else
                ' A rate of 1 prints only the code from cell 27, exactly as the no-equivalence
                ' branch does, since there is no conversion to show.
                e.Graphics.DrawString("Monedă: " + DG.SelectedCells(27).Value.ToString, fMediu, CloareTextFactura, rectf, StrFormat)
            End If
        End If

        ' Cell 3 switches the due-date line on, and cell 4 holds the date. Cell 22 is free text
        ' appended after it. Any non-empty result opens the notes box above the signature and
        ' shortens the table columns.
        If CBool(DG.SelectedCells(3).Value) = True Then
            ' The due date ends with a line break so that the free text from cell 22 starts on the
            ' next line. If cell 22 is empty, the notes box holds only the due-date line followed
            ' by an empty line.
            sDataScadenta = "Data scadentă: " + Format(DG.SelectedCells(4).Value, "dd.MM.yyyy") + vbNewLine
        End If
        ' The free text is added whether or not the due date was, so with only cell 22 set the
        ' notes box holds that text alone. Any non-empty result is enough to open the notes box.
        If DG.SelectedCells(22).Value.ToString <> "" Then
            sDataScadenta = sDataScadenta + DG.SelectedCells(22).Value.ToString
        End If

        ' Sum of the stored line values (index 4) in the invoice currency, added unrounded for
        ' every row. It becomes the 'Valoarea' subtotal unless LEI-only mode prints the LEI sum
        ' instead.
        Dim nTotalFaraTVA_Cota As Double = 0 'Valoarea fara TVA (in moneda facturii)
        ' Payable total in LEI. The VAT layouts set it after the loop from the two LEI subtotals;
        ' the non-payer layouts add each converted line value to it directly inside the loop.
        Dim GeneralTotalLEI As Double = 0 'Totalul de plata in LEI
        ' Sum of each line value converted to LEI and rounded through sZecimale. It is only added
        ' to when the rate in cell 28 is not 1, and the non-payer layouts never touch it.
        Dim nTotalFaraTVA_LEI As Double = 0 'Valoarea fara TVA in LEI
        ' Sum of the stored VAT amounts (index 6) in the invoice currency. The non-payer layouts
        ' add 0 to it on each row, so there it stays 0.
        Dim nTotalTVA_Cota As Double = 0 'Valoarea TVA-ului (in moneda facturii)
        ' Sum of the LEI VAT figures. It is only added to in LEI-only and equivalence modes with a
        ' rate other than 1: listed labels add value × rate × percent, other labels add stored VAT
        ' × rate, without rounding.
        Dim nTotalTVA_LEI As Double = 0 'Valoarea TVA-ului in LEI
        ' Every total starts from 0 on each page, because each page walks all the rows again; the
        ' figures printed in the footer boxes are therefore the same on every page.
        Dim GeneralTotal As Double = 0 'Totalul general ("Total de plată" = valoarea fara TVA + valoarea TVA-ului)
        ' nY is the Y offset where the signature block begins. Each layout sets it, the footer
        ' uses it, and the receipt later reuses the variable for its own top edge.
        Dim nY As Integer 'punctul unde incepe semnatura

        ' Centred alignment carries into the header captions and index numbers of whichever layout
        ' runs, since none of them changes it before its row loop.
        StrFormat.Alignment = StringAlignment.Center
        ' Six layouts follow: a VAT payer with per-line rates or with a single rate, each with and
        ' without a receipt, and a non-payer with and without a receipt. They repeat the same
        ' drawing steps with different column widths and heights, so a change to one layout has to
        ' be carried into each of the others. The text of cell 37 is the key passed to every
        ' helper below, including Get_PS_Factura.
        If IsNeplatitorTVA_Factura(DG.SelectedCells(37).Value.ToString) = False Then ' 1.37 - 21.03.2014 - PERMITE NEPLATITOR TVA
            ' Cell 23 is read with CBool four times: for the background position, here, in the
            ' non-payer branch and before the receipt, so the table height and the receipt always
            ' agree. A DBNull value makes CBool throw InvalidCastException.
            If CBool(DG.SelectedCells(23).Value) = True Then
                ' With a receipt, the signature block starts at 628. That block (136 high) plus
                ' the footer line (20) then ends at 784, which leaves 12 units before the receipt
                ' box. The receipt box runs from 796 to 1002. All these offsets are added to
                ' nMarginY.
                nY = 628 'punctul unde incepe semnatura
                ' When the helper returns False for the key in cell 37, this layout gives every
                ' line its own rate column; the other branch prints one shared rate in the strip
                ' above the table instead.
                If IsCotaUnicaTVA_Factura(DG.SelectedCells(37).Value.ToString) = False Then ' 1.37 - EFACTURA
                    'Scriu header-ul tabelului
                    rectf = New RectangleF(nMarginX, nMarginY + 220, 40, 40)
                    ' Column left edges are at 0, 40, 182, 222, 302, 414, 526 and 638. The widths
                    ' 40 + 142 + 40 + 80 + 112 + 112 + 112 + 112 add up to 750, the width of the
                    ' header box. A wider column has to take its width from another one, and the
                    ' header, index row, body boxes and row cells all use the same edges.
                    e.Graphics.DrawRectangle(CuloareLiniiFactura, Rectangle.Truncate(rectf))
                    ' Header captions run from 220 to 260. LineAlignment is never set, so each
                    ' caption sits at the top of its 40-high box and is centred only horizontally.
                    e.Graphics.DrawString("Nr. crt.", fMediu, CloareTextFactura, rectf, StrFormat)

                    rectf = New RectangleF(nMarginX + 40, nMarginY + 220, 142, 40)
                    e.Graphics.DrawRectangle(CuloareLiniiFactura, Rectangle.Truncate(rectf))
                    ' The name caption is split over two lines with vbNewLine so that it fits the
                    ' 142-unit column, which is the narrowest of the three name widths used by the
                    ' layouts.
                    e.Graphics.DrawString("Denumirea produselor" + vbNewLine + "sau a serviciilor", fMediu, CloareTextFactura, rectf, StrFormat)

                    rectf = New RectangleF(nMarginX + 182, nMarginY + 220, 40, 40)
                    e.Graphics.DrawRectangle(CuloareLiniiFactura, Rectangle.Truncate(rectf))
                    e.Graphics.DrawString("U.M.", fMediu, CloareTextFactura, rectf, StrFormat)

                    rectf = New RectangleF(nMarginX + 222, nMarginY + 220, 80, 40)
                    e.Graphics.DrawRectangle(CuloareLiniiFactura, Rectangle.Truncate(rectf))
                    e.Graphics.DrawString("Cantitatea", fMediu, CloareTextFactura, rectf, StrFormat)

                    rectf = New RectangleF(nMarginX + 302, nMarginY + 220, 112, 40)
                    e.Graphics.DrawRectangle(CuloareLiniiFactura, Rectangle.Truncate(rectf))
                    e.Graphics.DrawString("Preţ unitar" + vbNewLine + "(fără T.V.A.)", fMediu, CloareTextFactura, rectf, StrFormat)

                    rectf = New RectangleF(nMarginX + 414, nMarginY + 220, 112, 40)
                    e.Graphics.DrawRectangle(CuloareLiniiFactura, Rectangle.Truncate(rectf))
                    ' This header column exists only in the per-rate layouts. Its row cells print
                    ' the rate label (index 5) exactly as stored.
                    e.Graphics.DrawString("Cota T.V.A.", fMediu, CloareTextFactura, rectf, StrFormat)

                    rectf = New RectangleF(nMarginX + 526, nMarginY + 220, 112, 40)
                    e.Graphics.DrawRectangle(CuloareLiniiFactura, Rectangle.Truncate(rectf))
                    e.Graphics.DrawString("Valoarea", fMediu, CloareTextFactura, rectf, StrFormat)

                    rectf = New RectangleF(nMarginX + 638, nMarginY + 220, 112, 40)
                    e.Graphics.DrawRectangle(CuloareLiniiFactura, Rectangle.Truncate(rectf))
                    ' The VAT header closes the row at 638 + 112 = 750, the right edge of the
                    ' header band, so the table lines up with the frame above it.
                    e.Graphics.DrawString("Valoarea T.V.A.", fMediu, CloareTextFactura, rectf, StrFormat)

                    'Scriu "indexul" coloanelor
                    rectf = New RectangleF(nMarginX, nMarginY + 260, 40, 16)
                    e.Graphics.DrawRectangle(CuloareLiniiFactura, Rectangle.Truncate(rectf))
                    ' The index row is 16 high, from 260 to 276, so the row area always begins at
                    ' 276, the offset shared by every column box and every row cell below.
                    e.Graphics.DrawString("0", fMic, CloareTextFactura, rectf, StrFormat)

                    rectf = New RectangleF(nMarginX + 40, nMarginY + 260, 142, 16)
                    e.Graphics.DrawRectangle(CuloareLiniiFactura, Rectangle.Truncate(rectf))
                    ' The index numbers are plain text in the small font; only the value column
                    ' carries the '3x4' note that shows how it is formed.
                    e.Graphics.DrawString("1", fMic, CloareTextFactura, rectf, StrFormat)

                    rectf = New RectangleF(nMarginX + 182, nMarginY + 260, 40, 16)
                    e.Graphics.DrawRectangle(CuloareLiniiFactura, Rectangle.Truncate(rectf))
                    e.Graphics.DrawString("2", fMic, CloareTextFactura, rectf, StrFormat)

                    rectf = New RectangleF(nMarginX + 222, nMarginY + 260, 80, 16)
                    e.Graphics.DrawRectangle(CuloareLiniiFactura, Rectangle.Truncate(rectf))
                    e.Graphics.DrawString("3", fMic, CloareTextFactura, rectf, StrFormat)

                    rectf = New RectangleF(nMarginX + 302, nMarginY + 260, 112, 16)
                    e.Graphics.DrawRectangle(CuloareLiniiFactura, Rectangle.Truncate(rectf))
                    e.Graphics.DrawString("4", fMic, CloareTextFactura, rectf, StrFormat)

                    rectf = New RectangleF(nMarginX + 414, nMarginY + 260, 112, 16)
                    e.Graphics.DrawRectangle(CuloareLiniiFactura, Rectangle.Truncate(rectf))
                    e.Graphics.DrawString("5", fMic, CloareTextFactura, rectf, StrFormat)

                    rectf = New RectangleF(nMarginX + 526, nMarginY + 260, 112, 16)
                    e.Graphics.DrawRectangle(CuloareLiniiFactura, Rectangle.Truncate(rectf))
                    ' The index label records how the value is formed: column 6 is quantity (3)
                    ' times unit price (4), and column 7 is its VAT. The totals captions below
                    ' refer back to these numbers.
                    e.Graphics.DrawString("6 (3x4)", fMic, CloareTextFactura, rectf, StrFormat)

                    rectf = New RectangleF(nMarginX + 638, nMarginY + 260, 112, 16)
                    e.Graphics.DrawRectangle(CuloareLiniiFactura, Rectangle.Truncate(rectf))
                    e.Graphics.DrawString("7", fMic, CloareTextFactura, rectf, StrFormat)

                    'Scriu informatiile insotitoare (deasupra semnaturii)
                    Dim HeightDeasupraSemnatura As Integer
                    ' The column boxes must end exactly where the notes box or the signature block
                    ' begins: 276 + 352 = 628 = nY. When notes are printed, the columns shrink by
                    ' the notes box height nInaltimeMentiuni set further down (45, or 90 with
                    ' bSpatiuDubluMentiuni), giving 307 or 262. These three numbers change
                    ' together with nY and nInaltimeMentiuni.
                    If sDataScadenta <> "" Then
                        ' The outer test keeps CBool away from an empty setting, where it would
                        ' throw, and an empty setting means single-spaced notes; a non-Boolean
                        ' text makes CBool throw InvalidCastException.
                        If aSettings.GetSetting("bSpatiuDubluMentiuni") <> "" Then
                            If CBool(aSettings.GetSetting("bSpatiuDubluMentiuni")) = True Then
                                HeightDeasupraSemnatura = 262
                            Else
                                HeightDeasupraSemnatura = 307
                            End If
                        Else
                            HeightDeasupraSemnatura = 307
                        End If
                    Else
                        ' Without notes the columns take the whole height down to the signature
                        ' start, so the item box is tallest and holds the most rows per page.
                        HeightDeasupraSemnatura = 352
                    End If

                    ' The eight column boxes are separate rectangles with one shared bottom edge,
                    ' so neighbouring boxes overlap on their common vertical line rather than
                    ' leaving a gap. The row text is drawn later, over these frames.
                    rectf = New RectangleF(nMarginX, nMarginY + 276, 40, HeightDeasupraSemnatura)
                    e.Graphics.DrawRectangle(CuloareLiniiFactura, Rectangle.Truncate(rectf))

                    rectf = New RectangleF(nMarginX + 40, nMarginY + 276, 142, HeightDeasupraSemnatura)
                    e.Graphics.DrawRectangle(CuloareLiniiFactura, Rectangle.Truncate(rectf))

                    rectf = New RectangleF(nMarginX + 182, nMarginY + 276, 40, HeightDeasupraSemnatura)
                    e.Graphics.DrawRectangle(CuloareLiniiFactura, Rectangle.Truncate(rectf))

                    rectf = New RectangleF(nMarginX + 222, nMarginY + 276, 80, HeightDeasupraSemnatura)
                    e.Graphics.DrawRectangle(CuloareLiniiFactura, Rectangle.Truncate(rectf))

                    rectf = New RectangleF(nMarginX + 302, nMarginY + 276, 112, HeightDeasupraSemnatura)
                    e.Graphics.DrawRectangle(CuloareLiniiFactura, Rectangle.Truncate(rectf))

                    rectf = New RectangleF(nMarginX + 414, nMarginY + 276, 112, HeightDeasupraSemnatura)
                    e.Graphics.DrawRectangle(CuloareLiniiFactura, Rectangle.Truncate(rectf))

                    rectf = New RectangleF(nMarginX + 526, nMarginY + 276, 112, HeightDeasupraSemnatura)
                    e.Graphics.DrawRectangle(CuloareLiniiFactura, Rectangle.Truncate(rectf))

                    rectf = New RectangleF(nMarginX + 638, nMarginY + 276, 112, HeightDeasupraSemnatura)
                    ' The last column box ends at 750 like the header cell above it, so the body
                    ' frames continue the header's vertical lines exactly.
                    e.Graphics.DrawRectangle(CuloareLiniiFactura, Rectangle.Truncate(rectf))

                    ' arr is read immediately after this call, so the rows of every page come from
                    ' whatever the call leaves in arr. The call runs again on each page, after the
                    ' frames are drawn.
                    Get_PS_Factura(DG.SelectedCells(37).Value.ToString)

                    ' Each invoice line takes 7 consecutive strings in arrArray: 0 name, 1 U.M., 2
                    ' quantity, 3 unit price, 4 value, 5 VAT rate label, 6 VAT value. Line walks
                    ' through a group out of order, because the rate column (index 5) is drawn
                    ' before the value (index 4). It has to finish each row on the first string of
                    ' the next group, so Line equals 7 × (i - 1) whenever a row begins. Example:
                    ' row 3 starts at index 14.
                    Dim Line As Integer = 0
                    ' ToArray with a type argument returns a typed copy of the list, and an
                    ' element that cannot be cast to String makes it throw InvalidCastException.
                    ' The copy is used unchanged for the rest of this layout.
                    Dim arrArray() As String = CType(arr.ToArray(GetType(System.String)), String())
                    ' "/" is floating division, and the result is converted to Integer with
                    ' banker's rounding, not truncation. 14 strings give 2 rows. 17 strings give 2
                    ' rows (2.43). 18 strings give 3 rows (2.57), and the third row then reads
                    ' indices 14 to 20 of an 18-item array, which throws IndexOutOfRangeException.
                    Dim nTotalLinii As Integer = arrArray.Length / 7

                    ' The rows that fit in the item box make one page's share. Every page runs the
                    ' loop over all rows, so the totals stay the invoice's, but shows only its own
                    ' share: rows of earlier pages are shifted up out of the box, those of later
                    ' pages fall below it, and the clip keeps both off the rest of the page.
                    Dim nRanduriPePagina As Integer = Math.Max(1, Int(HeightDeasupraSemnatura / nInaltimeLinie))
                    ' The graphics state is saved before the clip and the shift, so Restore after
                    ' the loop returns to the plain page. The notes, stamp box and totals are then
                    ' drawn at their real positions and are not cut off.
                    Dim stareGrafica = e.Graphics.Save()
                    ' The clip covers whole rows only. Example without notes at the default
                    ' height: 352 / 30 = 11.73, so 11 rows fit and the clip runs 330 units, from
                    ' 276 to 606, leaving 22 units empty above the signature start at 628.
                    e.Graphics.SetClip(New RectangleF(nMarginX, nMarginY + 276, 750, nRanduriPePagina * nInaltimeLinie))
                    ' The shift moves the rows of earlier pages up past the clip. Example with 11
                    ' rows a page: on the second page nPaginaCurenta is 1, the shift is −330, and
                    ' row 12, normally at 276 + 11 × 30 = 606, is drawn at 276. The clip was set
                    ' before the shift, so it stays where it is on the page.
                    e.Graphics.TranslateTransform(0, -nPaginaCurenta * nRanduriPePagina * nInaltimeLinie)
                    ' i restarts at 1 because it is shared by every layout; a value left over from
                    ' another loop would misplace every row and its number.
                    i = 1
                    ' Do...Loop Until tests after the body, so the first row is always drawn.
                    ' Get_PS_Factura must leave at least 7 strings in arr; otherwise arrArray(0)
                    ' throws IndexOutOfRangeException before any test is made.
                    Do
                        'Scriu numarul de ordine
                        StrFormat.Dispose()
                        StrFormat = New StringFormat(StringFormatFlags.NoClip)
                        ' A new StringFormat is created for each cell in the row. Each keeps
                        ' NoClip, and the last one created stays in StrFormat after the loop.
                        StrFormat.Alignment = StringAlignment.Center
                        ' Rows are stacked nInaltimeLinie apart from Y 276. With the default
                        ' height of 30, the space above the signature holds 11 full rows when a
                        ' receipt is printed (352 / 30) and 19 without one (573 / 30). Rows beyond
                        ' that continue in the item box of the next page.
                        rectf = New RectangleF(nMarginX, nMarginY + 276 + (i - 1) * nInaltimeLinie, 40, nInaltimeLinie)
                        ' The row number comes from i, not from the data, so rows are numbered 1,
                        ' 2, 3 whatever order Get_PS_Factura returns.
                        e.Graphics.DrawString(i.ToString, fMediu, CloareTextFactura, rectf, StrFormat)

                        'Scriu denumirea produsului/serviciului
                        StrFormat.Dispose()
                        StrFormat = New StringFormat(StringFormatFlags.NoClip)
                        ' The name is the only left-aligned cell in a row; the number, unit,
                        ' quantity, price, rate, value and VAT cells are all centred.
                        StrFormat.Alignment = StringAlignment.Near
                        rectf = New RectangleF(nMarginX + 40, nMarginY + 276 + (i - 1) * nInaltimeLinie, 142, nInaltimeLinie)
                        e.Graphics.DrawString(arrArray(Line), fMediu, CloareTextFactura, rectf, StrFormat)
                        Line = Line + 1 'Printez U.M.
                        StrFormat.Dispose()
                        StrFormat = New StringFormat(StringFormatFlags.NoClip)
                        StrFormat.Alignment = StringAlignment.Center
                        rectf = New RectangleF(nMarginX + 182, nMarginY + 276 + (i - 1) * nInaltimeLinie, 40, nInaltimeLinie)
                        ' The unit string (index 1) is centred in its 40-wide column and printed
                        ' as stored.
                        e.Graphics.DrawString(arrArray(Line), fMediu, CloareTextFactura, rectf, StrFormat)
                        Line = Line + 1 'Printez Cantitatea
                        rectf = New RectangleF(nMarginX + 222, nMarginY + 276 + (i - 1) * nInaltimeLinie, 80, nInaltimeLinie)
                        ' The quantity (index 2) is printed as stored text, with no CDbl and no
                        ' sZecimale, so it keeps whatever decimals its text has, unlike the prices
                        ' and values beside it.
                        e.Graphics.DrawString(arrArray(Line), fMediu, CloareTextFactura, rectf, StrFormat)
                        Line = Line + 1 'Printez Pretul unitar (fara TVA)
                        ' In equivalence mode the price cell holds two text lines. NoClip lets a
                        ' second line that is taller than the row run into the next row rather
                        ' than being cut.
                        rectf = New RectangleF(nMarginX + 302, nMarginY + 276 + (i - 1) * nInaltimeLinie, 112, nInaltimeLinie)
                        ' LEI-only mode prints only the converted price. Equivalence mode prints
                        ' the original price with the code from cell 27 and the LEI figure in
                        ' brackets on the next line. Otherwise, and always at rate 1, the stored
                        ' price is printed.
                        If CDbl(DG.SelectedCells(28).Value.ToString) <> 1 Then
                            If bTiparesteDoarInLEI = True Then
                                ' Example in LEI-only mode: a stored price of 12.5 at rate 4
                                ' prints 50 through sZecimale. The converted price is rounded for
                                ' display only and is not stored.
                                e.Graphics.DrawString((CDbl(arrArray(Line)) * CDbl(DG.SelectedCells(28).Value.ToString)).ToString(sZecimale), fMediu, CloareTextFactura, rectf, StrFormat)
                            Else
                                If bTiparesteEchivalentaLEI = True Then
                                    e.Graphics.DrawString(CDbl(arrArray(Line)).ToString(sZecimale) + " " + DG.SelectedCells(27).Value.ToString + vbNewLine + "[" + (CDbl(arrArray(Line)) * CDbl(DG.SelectedCells(28).Value.ToString)).ToString(sZecimale) + " LEI]", fMediu, CloareTextFactura, rectf, StrFormat)
                                Else
                                    ' With equivalence off and a rate other than 1, the price is
                                    ' printed in the invoice currency without a code, the same as
                                    ' at rate 1.
                                    e.Graphics.DrawString(CDbl(arrArray(Line)).ToString(sZecimale), fMediu, CloareTextFactura, rectf, StrFormat)
                                End If
                            End If
                        Else
                            e.Graphics.DrawString(CDbl(arrArray(Line)).ToString(sZecimale), fMediu, CloareTextFactura, rectf, StrFormat)
                        End If

                        ' Two steps from the unit price (index 3) land on the rate label (index
                        ' 5), skipping the value, which is drawn after the rate.
                        Line = Line + 2 'Printez Cota TVA-ului
                        rectf = New RectangleF(nMarginX + 414, nMarginY + 276 + (i - 1) * nInaltimeLinie, 112, nInaltimeLinie)
                        ' The rate label is printed exactly as stored, so the printed text is the
                        ' same string that the Select Case in the VAT cell matches against.
                        e.Graphics.DrawString(arrArray(Line), fMediu, CloareTextFactura, rectf, StrFormat)

                        ' After this step Line is back on the value (index 4). Line − 1 is the
                        ' unit price (index 3) and Line − 2 the quantity (index 2); the LEI-only
                        ' branch below depends on that.
                        Line = Line - 1 'Printez Valoarea (col. 3 x col. 4)
                        ' The value cell is 526 to 638, directly under the 'Valoarea' header and
                        ' above the value subtotal box.
                        rectf = New RectangleF(nMarginX + 526, nMarginY + 276 + (i - 1) * nInaltimeLinie, 112, nInaltimeLinie)
                        ' Three outcomes for the value cell: LEI-only prints a LEI figure,
                        ' equivalence prints both amounts, and otherwise the stored value is
                        ' printed through sZecimale.
                        If CDbl(DG.SelectedCells(28).Value.ToString) <> 1 Then
                            If bTiparesteDoarInLEI = True Then
                                ' In LEI-only mode this layout rebuilds the value. It converts the
                                ' unit price, rounds it through sZecimale, parses it back, and
                                ' then multiplies by the quantity. Example with two decimals:
                                ' price 1.333 at rate 3 gives 3.999, shown as 4.00, and times 3
                                ' gives 12.00.
                                e.Graphics.DrawString((CDbl((CDbl(arrArray(Line - 1)) * CDbl(DG.SelectedCells(28).Value.ToString)).ToString(sZecimale)) * CDbl(arrArray(Line - 2))).ToString(sZecimale), fMediu, CloareTextFactura, rectf, StrFormat)
                            Else
                                If bTiparesteEchivalentaLEI = True Then
                                    e.Graphics.DrawString(CDbl(arrArray(Line)).ToString(sZecimale) + " " + DG.SelectedCells(27).Value.ToString + vbNewLine + "[" + (CDbl(arrArray(Line)) * CDbl(DG.SelectedCells(28).Value.ToString)).ToString(sZecimale) + " LEI]", fMediu, CloareTextFactura, rectf, StrFormat)
                                Else
                                    ' Without either LEI option the stored value is printed, even
                                    ' though the rate differs from 1.
                                    e.Graphics.DrawString(CDbl(arrArray(Line)).ToString(sZecimale), fMediu, CloareTextFactura, rectf, StrFormat)
                                End If
                            End If
                        Else
                            ' At rate 1 the stored value is printed in every mode, since no
                            ' conversion applies.
                            e.Graphics.DrawString(CDbl(arrArray(Line)).ToString(sZecimale), fMediu, CloareTextFactura, rectf, StrFormat)
                        End If

                        If CDbl(DG.SelectedCells(28).Value.ToString) <> 1 Then
                            ' The LEI subtotal adds, for each line, the stored value (index 4)
                            ' times the rate, rounded through sZecimale and parsed back. It is
                            ' therefore a sum of rounded line amounts, not a rounded sum. It stays
                            ' 0 when the rate is 1, which is why the LEI totals are only printed
                            ' when the rate differs from 1.
                            nTotalFaraTVA_LEI = nTotalFaraTVA_LEI + CDbl((CDbl(arrArray(Line)) * CDbl(DG.SelectedCells(28).Value.ToString)).ToString(sZecimale))
                        End If
                        ' The invoice-currency subtotal adds the stored value without rounding, so
                        ' it can differ in the last printed digit from the sum of the values shown
                        ' in the rows.
                        nTotalFaraTVA_Cota = nTotalFaraTVA_Cota + CDbl(arrArray(Line))

                        ' Line now points at the stored VAT value (index 6). Line − 1 is the rate
                        ' label, and Line − 2 the value.
                        Line = Line + 2 'Printez Valoarea T.V.A.
                        ' The VAT cell is the last column, 638 to 750, under 'Valoarea T.V.A.'.
                        rectf = New RectangleF(nMarginX + 638, nMarginY + 276 + (i - 1) * nInaltimeLinie, 112, nInaltimeLinie)
                        If CDbl(DG.SelectedCells(28).Value.ToString) <> 1 Then
                            If bTiparesteDoarInLEI = True Then
                                ' For the listed labels, the LEI VAT is recomputed as the stored
                                ' value (Line − 2, index 4) × rate × percent; Line − 1 is the rate
                                ' label (index 5). The match is on the exact text, so "19 %",
                                ' "19,00%" or any rate not listed falls to Case Else, which
                                ' converts the stored VAT value (index 6) instead. Example: value
                                ' 100, rate 5, label "19%" gives 95 LEI. The LEI VAT total adds
                                ' these products without rounding.
                                Select Case arrArray(Line - 1) 'Verific Cota TVA-ului
                                    Case "5%"
                                        e.Graphics.DrawString((CDbl(arrArray(Line - 2)) * CDbl(DG.SelectedCells(28).Value.ToString) * 0.05).ToString(sZecimale), fMediu, CloareTextFactura, rectf, StrFormat)
                                        nTotalTVA_LEI = nTotalTVA_LEI + CDbl(arrArray(Line - 2)) * CDbl(DG.SelectedCells(28).Value.ToString) * 0.05
                                    Case "9%"
                                        e.Graphics.DrawString((CDbl(arrArray(Line - 2)) * CDbl(DG.SelectedCells(28).Value.ToString) * 0.09).ToString(sZecimale), fMediu, CloareTextFactura, rectf, StrFormat)
                                        nTotalTVA_LEI = nTotalTVA_LEI + CDbl(arrArray(Line - 2)) * CDbl(DG.SelectedCells(28).Value.ToString) * 0.09
                                    Case "19%"
                                        e.Graphics.DrawString((CDbl(arrArray(Line - 2)) * CDbl(DG.SelectedCells(28).Value.ToString) * 0.19).ToString(sZecimale), fMediu, CloareTextFactura, rectf, StrFormat)
                                        nTotalTVA_LEI = nTotalTVA_LEI + CDbl(arrArray(Line - 2)) * CDbl(DG.SelectedCells(28).Value.ToString) * 0.19
                                    Case "20%"
                                        e.Graphics.DrawString((CDbl(arrArray(Line - 2)) * CDbl(DG.SelectedCells(28).Value.ToString) * 0.2).ToString(sZecimale), fMediu, CloareTextFactura, rectf, StrFormat)
                                        nTotalTVA_LEI = nTotalTVA_LEI + CDbl(arrArray(Line - 2)) * CDbl(DG.SelectedCells(28).Value.ToString) * 0.2
                                    Case "24%"
                                        e.Graphics.DrawString((CDbl(arrArray(Line - 2)) * CDbl(DG.SelectedCells(28).Value.ToString) * 0.24).ToString(sZecimale), fMediu, CloareTextFactura, rectf, StrFormat)
                                        nTotalTVA_LEI = nTotalTVA_LEI + CDbl(arrArray(Line - 2)) * CDbl(DG.SelectedCells(28).Value.ToString) * 0.24
                                    ' Case Else covers every label not listed, including '0%' and
                                    ' the exempt or non-payer labels; there the stored VAT is
                                    ' converted, so a row whose stored VAT is 0 shows 0 in LEI.
                                    Case Else
                                        e.Graphics.DrawString((CDbl(arrArray(Line)) * CDbl(DG.SelectedCells(28).Value.ToString)).ToString(sZecimale), fMediu, CloareTextFactura, rectf, StrFormat)
                                        nTotalTVA_LEI = nTotalTVA_LEI + CDbl(arrArray(Line)) * CDbl(DG.SelectedCells(28).Value.ToString)
                                End Select
                            Else
                                ' Equivalence mode chooses the bracketed LEI figure by the same
                                ' label match as LEI-only mode, while the first text line always
                                ' shows the stored VAT in the invoice currency.
                                If bTiparesteEchivalentaLEI = True Then
                                    Select Case arrArray(Line - 1) 'Verific Cota TVA-ului
                                        Case "5%"
                                            ' Example: value 100, stored VAT 19, rate 5 and label
                                            ' '5%': the cell shows 19 with the code, then 100 × 5
                                            ' × 0.05 = 25 LEI in brackets, and 25 is added to the
                                            ' LEI VAT total.
                                            e.Graphics.DrawString(CDbl(arrArray(Line)).ToString(sZecimale) + " " + DG.SelectedCells(27).Value.ToString + vbNewLine + "[" + (CDbl(arrArray(Line - 2)) * CDbl(DG.SelectedCells(28).Value.ToString) * 0.05).ToString(sZecimale) + " LEI]", fMediu, CloareTextFactura, rectf, StrFormat)
                                            nTotalTVA_LEI = nTotalTVA_LEI + CDbl(arrArray(Line - 2)) * CDbl(DG.SelectedCells(28).Value.ToString) * 0.05
                                        Case "9%"
                                            e.Graphics.DrawString(CDbl(arrArray(Line)).ToString(sZecimale) + " " + DG.SelectedCells(27).Value.ToString + vbNewLine + "[" + (CDbl(arrArray(Line - 2)) * CDbl(DG.SelectedCells(28).Value.ToString) * 0.09).ToString(sZecimale) + " LEI]", fMediu, CloareTextFactura, rectf, StrFormat)
                                            nTotalTVA_LEI = nTotalTVA_LEI + CDbl(arrArray(Line - 2)) * CDbl(DG.SelectedCells(28).Value.ToString) * 0.09
                                        Case "19%"
                                            e.Graphics.DrawString(CDbl(arrArray(Line)).ToString(sZecimale) + " " + DG.SelectedCells(27).Value.ToString + vbNewLine + "[" + (CDbl(arrArray(Line - 2)) * CDbl(DG.SelectedCells(28).Value.ToString) * 0.19).ToString(sZecimale) + " LEI]", fMediu, CloareTextFactura, rectf, StrFormat)
                                            nTotalTVA_LEI = nTotalTVA_LEI + CDbl(arrArray(Line - 2)) * CDbl(DG.SelectedCells(28).Value.ToString) * 0.19
                                        Case "20%"
                                            e.Graphics.DrawString(CDbl(arrArray(Line)).ToString(sZecimale) + " " + DG.SelectedCells(27).Value.ToString + vbNewLine + "[" + (CDbl(arrArray(Line - 2)) * CDbl(DG.SelectedCells(28).Value.ToString) * 0.2).ToString(sZecimale) + " LEI]", fMediu, CloareTextFactura, rectf, StrFormat)
                                            nTotalTVA_LEI = nTotalTVA_LEI + CDbl(arrArray(Line - 2)) * CDbl(DG.SelectedCells(28).Value.ToString) * 0.2
                                        Case "24%"
                                            e.Graphics.DrawString(CDbl(arrArray(Line)).ToString(sZecimale) + " " + DG.SelectedCells(27).Value.ToString + vbNewLine + "[" + (CDbl(arrArray(Line - 2)) * CDbl(DG.SelectedCells(28).Value.ToString) * 0.24).ToString(sZecimale) + " LEI]", fMediu, CloareTextFactura, rectf, StrFormat)
                                            nTotalTVA_LEI = nTotalTVA_LEI + CDbl(arrArray(Line - 2)) * CDbl(DG.SelectedCells(28).Value.ToString) * 0.24
                                        Case Else
                                            e.Graphics.DrawString(CDbl(arrArray(Line)).ToString(sZecimale) + " " + DG.SelectedCells(27).Value.ToString + vbNewLine + "[" + (CDbl(arrArray(Line)) * CDbl(DG.SelectedCells(28).Value.ToString)).ToString(sZecimale) + " LEI]", fMediu, CloareTextFactura, rectf, StrFormat)
                                            nTotalTVA_LEI = nTotalTVA_LEI + CDbl(arrArray(Line)) * CDbl(DG.SelectedCells(28).Value.ToString)
                                    End Select
                                Else
                                    ' With equivalence off and a rate other than 1, the stored VAT
                                    ' is printed and nothing is added to the LEI VAT total, which
                                    ' is printed only in the two LEI modes.
                                    e.Graphics.DrawString(CDbl(arrArray(Line)).ToString(sZecimale), fMediu, CloareTextFactura, rectf, StrFormat)
                                End If
                            End If
                        Else
                            ' At rate 1 the VAT cell always shows the stored amount, and no LEI
                            ' sum is kept.
                            e.Graphics.DrawString(CDbl(arrArray(Line)).ToString(sZecimale), fMediu, CloareTextFactura, rectf, StrFormat)
                        End If

                        ' The VAT total in the invoice currency always adds the stored VAT value
                        ' (index 6), even when the LEI column above was recomputed from the rate
                        ' label.
                        nTotalTVA_Cota = nTotalTVA_Cota + CDbl(arrArray(Line))

                        ' This steps past the VAT value to the first string of the next line's
                        ' group.
                        Line = Line + 1

                        ' The outer test keeps CBool away from an empty setting, where it would
                        ' throw; an empty setting means no separator lines. Each line is drawn at
                        ' the top edge of its row, so the first one falls on the top of the column
                        ' boxes at 276.
                        If aSettings.GetSetting("bLinieDespartitoare") <> "" Then
                            ' The value is parsed with CBool only once the key is known to be set,
                            ' so an empty key simply draws no separators.
                            If CBool(aSettings.GetSetting("bLinieDespartitoare")) = True Then
                                ' The line spans the full 750 width at the row's top edge. On
                                ' later pages the shift moves it with its row, and the clip hides
                                ' lines of rows outside this page's share.
                                e.Graphics.DrawLine(CuloareLiniiFactura, nMarginX, nMarginY + 276 + ((i - 1) * nInaltimeLinie), nMarginX + 750, nMarginY + 276 + ((i - 1) * nInaltimeLinie))
                            End If
                        End If

                        ' The counter is advanced after the row is finished, so the Loop Until
                        ' test sees the number of the next row.
                        i = i + 1
                    Loop Until i > nTotalLinii
                    ' Restore undoes both the clip and the shift, so everything drawn after it is
                    ' placed at its real position on the page.
                    e.Graphics.Restore(stareGrafica)
                    ' Another page follows while rows remain past this page's share.
                    e.HasMorePages = nTotalLinii > (nPaginaCurenta + 1) * nRanduriPePagina

                    ' The totals in the invoice currency and in LEI are built from separate sums,
                    ' so GeneralTotalLEI can differ from GeneralTotal × rate by rounding.
                    GeneralTotal = nTotalFaraTVA_Cota + nTotalTVA_Cota
                    ' The LEI total is only printed when the rate in cell 28 is not 1 and LEI-only
                    ' or equivalence mode is on; in the other cases it is computed but not shown.
                    GeneralTotalLEI = nTotalFaraTVA_LEI + nTotalTVA_LEI

                    ' The loop replaced StrFormat on every row and left it centered. The notes and
                    ' the labels below are left aligned.
                    StrFormat.Alignment = StringAlignment.Near
                    If sDataScadenta <> "" Then
                        ' The notes box height pairs with the column height chosen before the
                        ' loop: 276 + 307 = 583 = 628 − 45, and with double spacing 276 + 262 =
                        ' 538 = 628 − 90.
                        Dim nInaltimeMentiuni As Integer = 45
                        ' The same key decides the box height here and the column height before
                        ' the loop, so the two readings always agree; an empty key means single
                        ' spacing in both places.
                        If aSettings.GetSetting("bSpatiuDubluMentiuni") <> "" Then
                            If CBool(aSettings.GetSetting("bSpatiuDubluMentiuni")) = True Then
                                nInaltimeMentiuni = 90
                            End If
                        End If
                        ' The notes box sits directly above the signature block, from nY − nInaltimeMentiuni
                        ' to nY, in the space the column boxes left free.
                        rectf = New RectangleF(nMarginX, nMarginY + nY - nInaltimeMentiuni, 750, nInaltimeMentiuni)
                        e.Graphics.DrawRectangle(CuloareLiniiFactura, Rectangle.Truncate(rectf))
                        ' Notes are left aligned at the top of the box. Text that needs more room
                        ' runs down over the stamp box, because NoClip does not cut it.
                        e.Graphics.DrawString(sDataScadenta, fMediu, CloareTextFactura, rectf, StrFormat)
                    End If 'If sDataScadenta <> ""

                    ' The stamp image is drawn first, so the border and caption print over it.
                    e.Graphics.DrawImage(InfoFirma.GetImageFromDatabase("SemnaturaStampila"), New RectangleF(nMarginX, nMarginY + nY, 140, 136))
                    ' The stamp box is 140 wide and 136 high, the same rectangle as the stamp
                    ' image drawn into it just before.
                    rectf = New RectangleF(nMarginX, nMarginY + nY, 140, 136) 'Semnatura si stampila furnizorului
                    e.Graphics.DrawRectangle(CuloareLiniiFactura, Rectangle.Truncate(rectf))
                    ' The caption is left aligned at the top of the box, over the stamp image.
                    e.Graphics.DrawString("Semnătura şi ştampila furnizorului", fMediu, CloareTextFactura, rectf, StrFormat)

                    ' The preparer details use the lower 53 units of the stamp box (83 + 53 =
                    ' 136), in the small font. Cells 29 to 33 are printed as stored.
                    rectf = New RectangleF(nMarginX, nMarginY + nY + 83, 140, 53) 'Intocmit de
                    ' Cell 29 gets its own line; cells 30 to 33 are joined on the next line with
                    ' fixed words between them, so empty cells still leave 'seria', 'nr.' and
                    ' 'CNP:' on the page.
                    e.Graphics.DrawString("Întocmit de:" + vbNewLine + DG.SelectedCells(29).Value.ToString + vbNewLine + DG.SelectedCells(30).Value.ToString + " seria " + DG.SelectedCells(31).Value.ToString + " nr. " + DG.SelectedCells(32).Value.ToString + " CNP: " + DG.SelectedCells(33).Value.ToString, fMic, CloareTextFactura, rectf, StrFormat)

                    ' The shipping box fills 140 to 414, the space between the stamp box and the
                    ' totals column, at the same 136 height.
                    rectf = New RectangleF(nMarginX + 140, nMarginY + nY, 274, 136) 'Informatii privind expeditia
                    e.Graphics.DrawRectangle(CuloareLiniiFactura, Rectangle.Truncate(rectf))
                    ' OrElse short-circuits, so CBool never sees an empty setting, and an empty
                    ' setting means the shipping text is printed. The box is drawn either way, so
                    ' the area stays framed when the text is switched off. Any text that is not a
                    ' Boolean makes CBool throw InvalidCastException.
                    If (aSettings.GetSetting("bTiparesteInfoExpeditie") = "") OrElse (CBool(aSettings.GetSetting("bTiparesteInfoExpeditie")) = True) Then
                        ' The shipping text has seven lines. Cells 12 to 17 are printed as stored,
                        ' and cell 18 goes through Format with a 24-hour 'HH:mm' time after the
                        ' date.
                        e.Graphics.DrawString("Date privind expediţia" + vbNewLine + "Numele delegatului " + DG.SelectedCells(12).Value.ToString + vbNewLine + "B.I./C.I. seria " + DG.SelectedCells(13).Value.ToString + " nr. " + DG.SelectedCells(14).Value.ToString + vbNewLine + "eliberat(ă) de " + DG.SelectedCells(15).Value.ToString + vbNewLine + "Mijlocul de transport " + DG.SelectedCells(16).Value.ToString + " nr. " + DG.SelectedCells(17).Value.ToString + vbNewLine + "Expedierea s-a făcut în prezenţa noastră la" + vbNewLine + "data de " + Format(DG.SelectedCells(18).Value, "dd.MM.yyyy HH:mm"), fMediu, CloareTextFactura, rectf, StrFormat)
                    End If

                    ' The 'Total' and receipt-signature boxes stack in column 414 (68 + 68 = 136).
                    ' The two subtotal boxes share the top row to the right, and 'Total de plată'
                    ' spans both columns below them.
                    rectf = New RectangleF(nMarginX + 414, nMarginY + nY, 112, 68) 'Total
                    e.Graphics.DrawRectangle(CuloareLiniiFactura, Rectangle.Truncate(rectf))
                    ' 'Total' labels the row of subtotals to its right; it takes the upper half of
                    ' column 414, level with the two subtotal boxes.
                    e.Graphics.DrawString("Total", fMediu, CloareTextFactura, rectf, StrFormat)
                    rectf = New RectangleF(nMarginX + 414, nMarginY + nY + 68, 112, 68) 'Semnatura de primire
                    e.Graphics.DrawRectangle(CuloareLiniiFactura, Rectangle.Truncate(rectf))
                    ' The receipt-signature caption takes the lower half of column 414, level with
                    ' the payable box to its right.
                    e.Graphics.DrawString("Semnătura de primire", fMediu, CloareTextFactura, rectf, StrFormat)

                    StrFormat.Alignment = StringAlignment.Center
                    ' Each subtotal sits under its own column: the value subtotal at 526, under
                    ' 'Valoarea', and the VAT subtotal at 638, under 'Valoarea T.V.A.'.
                    rectf = New RectangleF(nMarginX + 526, nMarginY + nY, 112, 68)
                    e.Graphics.DrawRectangle(CuloareLiniiFactura, Rectangle.Truncate(rectf))
                    ' Example: a subtotal of 100 at rate 5 with the equivalent switched on prints
                    ' the amount with the code from cell 27, then "[500 LEI]" on the next line,
                    ' with digits following sZecimale and the culture.
                    If CDbl(DG.SelectedCells(28).Value.ToString) <> 1 Then
                        If bTiparesteDoarInLEI = True Then
                            ' In LEI-only mode the subtotal is the sum of the rounded LEI line
                            ' values and carries no currency code, like every amount printed in
                            ' that mode.
                            e.Graphics.DrawString(nTotalFaraTVA_LEI.ToString(sZecimale), fMediu, CloareTextFactura, rectf, StrFormat)
                        Else
                            If bTiparesteEchivalentaLEI = True Then
                                e.Graphics.DrawString(nTotalFaraTVA_Cota.ToString(sZecimale) + " " + DG.SelectedCells(27).Value.ToString + vbNewLine + "[" + nTotalFaraTVA_LEI.ToString(sZecimale) + " LEI]", fMediu, CloareTextFactura, rectf, StrFormat)
                            Else
                                ' With equivalence off, the subtotal is printed in the invoice
                                ' currency with no code, the same as at rate 1.
                                e.Graphics.DrawString(nTotalFaraTVA_Cota.ToString(sZecimale), fMediu, CloareTextFactura, rectf, StrFormat)
                            End If
                        End If
                    Else
                        e.Graphics.DrawString(nTotalFaraTVA_Cota.ToString(sZecimale), fMediu, CloareTextFactura, rectf, StrFormat)
                    End If

                    rectf = New RectangleF(nMarginX + 638, nMarginY + nY, 112, 68)
                    e.Graphics.DrawRectangle(CuloareLiniiFactura, Rectangle.Truncate(rectf))
                    If CDbl(DG.SelectedCells(28).Value.ToString) <> 1 Then
                        If bTiparesteDoarInLEI = True Then
                            ' In LEI-only mode the VAT subtotal is nTotalTVA_LEI, which was added
                            ' up unrounded and is rounded through sZecimale only here, for
                            ' display.
                            e.Graphics.DrawString(nTotalTVA_LEI.ToString(sZecimale), fMediu, CloareTextFactura, rectf, StrFormat)
                        Else
                            If bTiparesteEchivalentaLEI = True Then
                                e.Graphics.DrawString(nTotalTVA_Cota.ToString(sZecimale) + " " + DG.SelectedCells(27).Value.ToString + vbNewLine + "[" + nTotalTVA_LEI.ToString(sZecimale) + " LEI]", fMediu, CloareTextFactura, rectf, StrFormat)
                            Else
                                e.Graphics.DrawString(nTotalTVA_Cota.ToString(sZecimale), fMediu, CloareTextFactura, rectf, StrFormat)
                            End If
                        End If
                    Else
                        e.Graphics.DrawString(nTotalTVA_Cota.ToString(sZecimale), fMediu, CloareTextFactura, rectf, StrFormat)
                    End If

                    ' The payable box spans both subtotal columns, 526 to 750, in the lower half
                    ' of the block, from 68 to 136.
                    rectf = New RectangleF(nMarginX + 526, nMarginY + nY + 68, 224, 68) 'Total de plata (col. 6 + col. 7)
                    e.Graphics.DrawRectangle(CuloareLiniiFactura, Rectangle.Truncate(rectf))
                    e.Graphics.DrawString("Total de plată (col. 6 + col. 7)", fMediu, CloareTextFactura, rectf, StrFormat)
                    ' The value rectangle starts 20 units below its box, so it prints under the
                    ' caption.
                    rectf = New RectangleF(nMarginX + 526, nMarginY + nY + 88, 224, 48)
                    If CDbl(DG.SelectedCells(28).Value.ToString) <> 1 Then
                        If bTiparesteDoarInLEI = True Then
                            e.Graphics.DrawString(GeneralTotalLEI.ToString(sZecimale), fTotal, CloareTextFactura, rectf, StrFormat)
                        Else
                            If bTiparesteEchivalentaLEI = True Then
                                ' Example with equivalence on: a total of 119 at rate 5 with code
                                ' 'EUR' shows 119 EUR, then 595 LEI in brackets on the next line,
                                ' both in the larger fTotal font and with digits following
                                ' sZecimale.
                                e.Graphics.DrawString(GeneralTotal.ToString(sZecimale) + " " + DG.SelectedCells(27).Value.ToString + vbNewLine + "[" + GeneralTotalLEI.ToString(sZecimale) + " LEI]", fTotal, CloareTextFactura, rectf, StrFormat)
                            Else
                                e.Graphics.DrawString(GeneralTotal.ToString(sZecimale), fTotal, CloareTextFactura, rectf, StrFormat)
                            End If
                        End If
                    Else
                        ' At rate 1 the payable box shows GeneralTotal, the stored values plus the
                        ' stored VAT.
                        e.Graphics.DrawString(GeneralTotal.ToString(sZecimale), fTotal, CloareTextFactura, rectf, StrFormat)
                    End If

                    StrFormat.Alignment = StringAlignment.Near
                Else 'Cota unica TVA
                    ' The single rate is printed once, in the strip between the series box (which
                    ' ends at 200) and the table header (at 220). For that reason this layout has
                    ' no rate column, and the name column takes its 112 units (142 + 112 = 254).
                    ' The columns still add up to 750.
                    rectf = New RectangleF(nMarginX + 250, nMarginY + 200, 250, 20)
                    ' Center alignment is still in force from before the branch, so the rate label
                    ' is centered in its 250-wide strip.
                    e.Graphics.DrawString("Cotă TVA: " + GetCotaTVAUnica_Factura(DG.SelectedCells(37).Value.ToString), fMediu, CloareTextFactura, rectf, StrFormat)
                    'Scriu header-ul tabelului
                    rectf = New RectangleF(nMarginX, nMarginY + 220, 40, 40)
                    e.Graphics.DrawRectangle(CuloareLiniiFactura, Rectangle.Truncate(rectf))
                    ' This layout's edges are 0, 40, 294, 334, 414, 526 and 638. The header, index
                    ' row, body boxes and row cells all have to use the same seven edges.
                    e.Graphics.DrawString("Nr. crt.", fMediu, CloareTextFactura, rectf, StrFormat)

                    rectf = New RectangleF(nMarginX + 40, nMarginY + 220, 254, 40)
                    e.Graphics.DrawRectangle(CuloareLiniiFactura, Rectangle.Truncate(rectf))
                    e.Graphics.DrawString("Denumirea produselor" + vbNewLine + "sau a serviciilor", fMediu, CloareTextFactura, rectf, StrFormat)

                    rectf = New RectangleF(nMarginX + 294, nMarginY + 220, 40, 40)
                    e.Graphics.DrawRectangle(CuloareLiniiFactura, Rectangle.Truncate(rectf))
                    e.Graphics.DrawString("U.M.", fMediu, CloareTextFactura, rectf, StrFormat)

                    rectf = New RectangleF(nMarginX + 334, nMarginY + 220, 80, 40)
                    e.Graphics.DrawRectangle(CuloareLiniiFactura, Rectangle.Truncate(rectf))
                    e.Graphics.DrawString("Cantitatea", fMediu, CloareTextFactura, rectf, StrFormat)

                    rectf = New RectangleF(nMarginX + 414, nMarginY + 220, 112, 40)
                    e.Graphics.DrawRectangle(CuloareLiniiFactura, Rectangle.Truncate(rectf))
                    ' The price column moves from 302 to 414 because there is no rate column; from
                    ' the price to the right edge, the edges match the per-rate layout.
                    e.Graphics.DrawString("Preţ unitar" + vbNewLine + "(fără T.V.A.)", fMediu, CloareTextFactura, rectf, StrFormat)

                    rectf = New RectangleF(nMarginX + 526, nMarginY + 220, 112, 40)
                    e.Graphics.DrawRectangle(CuloareLiniiFactura, Rectangle.Truncate(rectf))
                    e.Graphics.DrawString("Valoarea", fMediu, CloareTextFactura, rectf, StrFormat)

                    rectf = New RectangleF(nMarginX + 638, nMarginY + 220, 112, 40)
                    e.Graphics.DrawRectangle(CuloareLiniiFactura, Rectangle.Truncate(rectf))
                    e.Graphics.DrawString("Valoarea T.V.A.", fMediu, CloareTextFactura, rectf, StrFormat)

                    'Scriu "indexul" coloanelor
                    rectf = New RectangleF(nMarginX, nMarginY + 260, 40, 16)
                    e.Graphics.DrawRectangle(CuloareLiniiFactura, Rectangle.Truncate(rectf))
                    ' The index numbers run from 0 to 6 here instead of 0 to 7, because the
                    ' missing rate column takes no number.
                    e.Graphics.DrawString("0", fMic, CloareTextFactura, rectf, StrFormat)

                    rectf = New RectangleF(nMarginX + 40, nMarginY + 260, 254, 16)
                    e.Graphics.DrawRectangle(CuloareLiniiFactura, Rectangle.Truncate(rectf))
                    e.Graphics.DrawString("1", fMic, CloareTextFactura, rectf, StrFormat)

                    rectf = New RectangleF(nMarginX + 294, nMarginY + 260, 40, 16)
                    e.Graphics.DrawRectangle(CuloareLiniiFactura, Rectangle.Truncate(rectf))
                    e.Graphics.DrawString("2", fMic, CloareTextFactura, rectf, StrFormat)

                    rectf = New RectangleF(nMarginX + 334, nMarginY + 260, 80, 16)
                    e.Graphics.DrawRectangle(CuloareLiniiFactura, Rectangle.Truncate(rectf))
                    e.Graphics.DrawString("3", fMic, CloareTextFactura, rectf, StrFormat)

                    rectf = New RectangleF(nMarginX + 414, nMarginY + 260, 112, 16)
                    e.Graphics.DrawRectangle(CuloareLiniiFactura, Rectangle.Truncate(rectf))
                    e.Graphics.DrawString("4", fMic, CloareTextFactura, rectf, StrFormat)

                    rectf = New RectangleF(nMarginX + 526, nMarginY + 260, 112, 16)
                    e.Graphics.DrawRectangle(CuloareLiniiFactura, Rectangle.Truncate(rectf))
                    ' Without a rate column, the value becomes column 5 and the VAT column 6, so
                    ' the totals caption below says "col. 5 + col. 6".
                    e.Graphics.DrawString("5 (3x4)", fMic, CloareTextFactura, rectf, StrFormat)

                    rectf = New RectangleF(nMarginX + 638, nMarginY + 260, 112, 16)
                    e.Graphics.DrawRectangle(CuloareLiniiFactura, Rectangle.Truncate(rectf))
                    e.Graphics.DrawString("6", fMic, CloareTextFactura, rectf, StrFormat)

                    'Scriu informatiile insotitoare (deasupra semnaturii)
                    Dim HeightDeasupraSemnatura As Integer
                    ' The column height takes the same three values as in the per-rate layout with
                    ' a receipt, 352, 307 or 262, because both share the signature start at 628.
                    If sDataScadenta <> "" Then
                        If aSettings.GetSetting("bSpatiuDubluMentiuni") <> "" Then
                            If CBool(aSettings.GetSetting("bSpatiuDubluMentiuni")) = True Then
                                HeightDeasupraSemnatura = 262
                            Else
                                HeightDeasupraSemnatura = 307
                            End If
                        Else
                            HeightDeasupraSemnatura = 307
                        End If
                    Else
                        HeightDeasupraSemnatura = 352
                    End If

                    ' Seven column boxes are drawn here against eight in the per-rate layout; each
                    ' still ends at the shared bottom edge 276 + HeightDeasupraSemnatura.
                    rectf = New RectangleF(nMarginX, nMarginY + 276, 40, HeightDeasupraSemnatura)
                    e.Graphics.DrawRectangle(CuloareLiniiFactura, Rectangle.Truncate(rectf))

                    rectf = New RectangleF(nMarginX + 40, nMarginY + 276, 254, HeightDeasupraSemnatura)
                    e.Graphics.DrawRectangle(CuloareLiniiFactura, Rectangle.Truncate(rectf))

                    rectf = New RectangleF(nMarginX + 294, nMarginY + 276, 40, HeightDeasupraSemnatura)
                    e.Graphics.DrawRectangle(CuloareLiniiFactura, Rectangle.Truncate(rectf))

                    rectf = New RectangleF(nMarginX + 334, nMarginY + 276, 80, HeightDeasupraSemnatura)
                    e.Graphics.DrawRectangle(CuloareLiniiFactura, Rectangle.Truncate(rectf))

                    rectf = New RectangleF(nMarginX + 414, nMarginY + 276, 112, HeightDeasupraSemnatura)
                    e.Graphics.DrawRectangle(CuloareLiniiFactura, Rectangle.Truncate(rectf))

                    rectf = New RectangleF(nMarginX + 526, nMarginY + 276, 112, HeightDeasupraSemnatura)
                    e.Graphics.DrawRectangle(CuloareLiniiFactura, Rectangle.Truncate(rectf))

                    rectf = New RectangleF(nMarginX + 638, nMarginY + 276, 112, HeightDeasupraSemnatura)
                    e.Graphics.DrawRectangle(CuloareLiniiFactura, Rectangle.Truncate(rectf))

                    ' The rows come from this call, while the rate shown above the table comes
                    ' from a separate helper; the two are not compared anywhere on the page.
                    Get_PS_Factura(DG.SelectedCells(37).Value.ToString)

                    ' This uses the same 7-string groups as the per-rate layout. The rate label
                    ' (index 5) is not drawn here but is still read by the Select Case that
                    ' converts VAT to LEI.
                    Dim Line As Integer = 0
                    ' The same typed copy of the list as in the per-rate layout; any element that
                    ' cannot be cast to String makes this throw.
                    Dim arrArray() As String = CType(arr.ToArray(GetType(System.String)), String())
                    Dim nTotalLinii As Integer = arrArray.Length / 7

                    ' Int floors the quotient, so a partial row at the bottom is not counted, and
                    ' Math.Max keeps at least one row a page. With a receipt and the default
                    ' height: 352 / 30 gives 11 rows, 307 / 30 gives 10 and 262 / 30 gives 8.
                    Dim nRanduriPePagina As Integer = Math.Max(1, Int(HeightDeasupraSemnatura / nInaltimeLinie))
                    Dim stareGrafica = e.Graphics.Save()
                    ' The clip covers this page's rows only; with 10 rows a page it runs 300
                    ' units, from 276 to 576, just above the notes box at 583.
                    e.Graphics.SetClip(New RectangleF(nMarginX, nMarginY + 276, 750, nRanduriPePagina * nInaltimeLinie))
                    ' Example with 10 rows a page: the third page (nPaginaCurenta 2) shifts by
                    ' −600, so row 21, normally at 276 + 20 × 30 = 876, is drawn at 276.
                    e.Graphics.TranslateTransform(0, -nPaginaCurenta * nRanduriPePagina * nInaltimeLinie)
                    ' Reset because the counter is shared by all layouts; the first row must start
                    ' at 276.
                    i = 1
                    Do
                        'Scriu numarul de ordine
                        StrFormat.Dispose()
                        StrFormat = New StringFormat(StringFormatFlags.NoClip)
                        StrFormat.Alignment = StringAlignment.Center
                        ' The number column is 40 units at X 0 in all six layouts.
                        rectf = New RectangleF(nMarginX, nMarginY + 276 + (i - 1) * nInaltimeLinie, 40, nInaltimeLinie)
                        e.Graphics.DrawString(i.ToString, fMediu, CloareTextFactura, rectf, StrFormat)

                        'Scriu denumirea produsului/serviciului
                        StrFormat.Dispose()
                        StrFormat = New StringFormat(StringFormatFlags.NoClip)
                        StrFormat.Alignment = StringAlignment.Near
                        ' The name uses the full 254 units of the widened column, so long names
                        ' wrap later than in the per-rate layout.
                        rectf = New RectangleF(nMarginX + 40, nMarginY + 276 + (i - 1) * nInaltimeLinie, 254, nInaltimeLinie)
                        e.Graphics.DrawString(arrArray(Line), fMediu, CloareTextFactura, rectf, StrFormat)
                        Line = Line + 1 'Printez U.M.
                        StrFormat.Dispose()
                        StrFormat = New StringFormat(StringFormatFlags.NoClip)
                        StrFormat.Alignment = StringAlignment.Center
                        rectf = New RectangleF(nMarginX + 294, nMarginY + 276 + (i - 1) * nInaltimeLinie, 40, nInaltimeLinie)
                        ' The unit sits at 294, the column that follows the wider name column.
                        e.Graphics.DrawString(arrArray(Line), fMediu, CloareTextFactura, rectf, StrFormat)
                        Line = Line + 1 'Printez Cantitatea
                        rectf = New RectangleF(nMarginX + 334, nMarginY + 276 + (i - 1) * nInaltimeLinie, 80, nInaltimeLinie)
                        ' The quantity is printed as stored text in its 80-wide column at 334.
                        e.Graphics.DrawString(arrArray(Line), fMediu, CloareTextFactura, rectf, StrFormat)
                        Line = Line + 1 'Printez Pretul unitar (fara TVA)
                        ' The price cell is 414 to 526 in this layout, where the per-rate layout
                        ' has its rate column.
                        rectf = New RectangleF(nMarginX + 414, nMarginY + 276 + (i - 1) * nInaltimeLinie, 112, nInaltimeLinie)
                        If CDbl(DG.SelectedCells(28).Value.ToString) <> 1 Then
                            If bTiparesteDoarInLEI = True Then
                                ' Example in LEI-only mode: a stored price of 8 at rate 5 prints
                                ' 40 through sZecimale.
                                e.Graphics.DrawString((CDbl(arrArray(Line)) * CDbl(DG.SelectedCells(28).Value.ToString)).ToString(sZecimale), fMediu, CloareTextFactura, rectf, StrFormat)
                            Else
                                If bTiparesteEchivalentaLEI = True Then
                                    e.Graphics.DrawString(CDbl(arrArray(Line)).ToString(sZecimale) + " " + DG.SelectedCells(27).Value.ToString + vbNewLine + "[" + (CDbl(arrArray(Line)) * CDbl(DG.SelectedCells(28).Value.ToString)).ToString(sZecimale) + " LEI]", fMediu, CloareTextFactura, rectf, StrFormat)
                                Else
                                    e.Graphics.DrawString(CDbl(arrArray(Line)).ToString(sZecimale), fMediu, CloareTextFactura, rectf, StrFormat)
                                End If
                            End If
                        Else
                            e.Graphics.DrawString(CDbl(arrArray(Line)).ToString(sZecimale), fMediu, CloareTextFactura, rectf, StrFormat)
                        End If

                        ' The two steps land on the value (index 4), just as in the per-rate
                        ' layout, so the index arithmetic below stays identical even though no
                        ' rate column is drawn in between.
                        Line = Line + 2
                        ' After this step Line is on the value (index 4), so Line − 1 is the price
                        ' and Line − 2 the quantity for the LEI-only branch below.
                        Line = Line - 1 'Printez Valoarea (col. 3 x col. 4)
                        ' The value cell is 526 to 638, the same edges as in the per-rate layout.
                        rectf = New RectangleF(nMarginX + 526, nMarginY + 276 + (i - 1) * nInaltimeLinie, 112, nInaltimeLinie)
                        If CDbl(DG.SelectedCells(28).Value.ToString) <> 1 Then
                            If bTiparesteDoarInLEI = True Then
                                ' As at the per-rate layout with a receipt, Line − 1 is the unit
                                ' price and Line − 2 the quantity, so the LEI value is the rounded
                                ' converted price times the quantity.
                                e.Graphics.DrawString((CDbl((CDbl(arrArray(Line - 1)) * CDbl(DG.SelectedCells(28).Value.ToString)).ToString(sZecimale)) * CDbl(arrArray(Line - 2))).ToString(sZecimale), fMediu, CloareTextFactura, rectf, StrFormat)
                            Else
                                If bTiparesteEchivalentaLEI = True Then
                                    e.Graphics.DrawString(CDbl(arrArray(Line)).ToString(sZecimale) + " " + DG.SelectedCells(27).Value.ToString + vbNewLine + "[" + (CDbl(arrArray(Line)) * CDbl(DG.SelectedCells(28).Value.ToString)).ToString(sZecimale) + " LEI]", fMediu, CloareTextFactura, rectf, StrFormat)
                                Else
                                    e.Graphics.DrawString(CDbl(arrArray(Line)).ToString(sZecimale), fMediu, CloareTextFactura, rectf, StrFormat)
                                End If
                            End If
                        Else
                            e.Graphics.DrawString(CDbl(arrArray(Line)).ToString(sZecimale), fMediu, CloareTextFactura, rectf, StrFormat)
                        End If

                        ' Each line's LEI value is rounded through sZecimale and parsed back
                        ' before it is added, so the LEI subtotal is a sum of rounded amounts.
                        If CDbl(DG.SelectedCells(28).Value.ToString) <> 1 Then
                            nTotalFaraTVA_LEI = nTotalFaraTVA_LEI + CDbl((CDbl(arrArray(Line)) * CDbl(DG.SelectedCells(28).Value.ToString)).ToString(sZecimale))
                        End If
                        ' The invoice-currency subtotal adds the stored value unrounded, as in
                        ' every VAT layout.
                        nTotalFaraTVA_Cota = nTotalFaraTVA_Cota + CDbl(arrArray(Line))

                        ' From the value (index 4), two steps reach the stored VAT at index 6, so
                        ' Line − 1 is the rate label and Line − 2 the value, as in the per-rate
                        ' layout.
                        Line = Line + 2 'Printez Valoarea T.V.A.
                        rectf = New RectangleF(nMarginX + 638, nMarginY + 276 + (i - 1) * nInaltimeLinie, 112, nInaltimeLinie)
                        If CDbl(DG.SelectedCells(28).Value.ToString) <> 1 Then
                            If bTiparesteDoarInLEI = True Then
                                ' The single-rate layout still selects on each line's own label at
                                ' index 5, so the LEI VAT follows that text and not the value
                                ' returned by GetCotaTVAUnica_Factura.
                                Select Case arrArray(Line - 1) 'Verific Cota TVA-ului
                                    Case "5%"
                                        e.Graphics.DrawString((CDbl(arrArray(Line - 2)) * CDbl(DG.SelectedCells(28).Value.ToString) * 0.05).ToString(sZecimale), fMediu, CloareTextFactura, rectf, StrFormat)
                                        nTotalTVA_LEI = nTotalTVA_LEI + CDbl(arrArray(Line - 2)) * CDbl(DG.SelectedCells(28).Value.ToString) * 0.05
                                    Case "9%"
                                        e.Graphics.DrawString((CDbl(arrArray(Line - 2)) * CDbl(DG.SelectedCells(28).Value.ToString) * 0.09).ToString(sZecimale), fMediu, CloareTextFactura, rectf, StrFormat)
                                        nTotalTVA_LEI = nTotalTVA_LEI + CDbl(arrArray(Line - 2)) * CDbl(DG.SelectedCells(28).Value.ToString) * 0.09
                                    Case "19%"
                                        e.Graphics.DrawString((CDbl(arrArray(Line - 2)) * CDbl(DG.SelectedCells(28).Value.ToString) * 0.19).ToString(sZecimale), fMediu, CloareTextFactura, rectf, StrFormat)
                                        nTotalTVA_LEI = nTotalTVA_LEI + CDbl(arrArray(Line - 2)) * CDbl(DG.SelectedCells(28).Value.ToString) * 0.19
                                    Case "20%"
                                        e.Graphics.DrawString((CDbl(arrArray(Line - 2)) * CDbl(DG.SelectedCells(28).Value.ToString) * 0.2).ToString(sZecimale), fMediu, CloareTextFactura, rectf, StrFormat)
                                        nTotalTVA_LEI = nTotalTVA_LEI + CDbl(arrArray(Line - 2)) * CDbl(DG.SelectedCells(28).Value.ToString) * 0.2
                                    Case "24%"
                                        e.Graphics.DrawString((CDbl(arrArray(Line - 2)) * CDbl(DG.SelectedCells(28).Value.ToString) * 0.24).ToString(sZecimale), fMediu, CloareTextFactura, rectf, StrFormat)
                                        nTotalTVA_LEI = nTotalTVA_LEI + CDbl(arrArray(Line - 2)) * CDbl(DG.SelectedCells(28).Value.ToString) * 0.24
                                    ' Any label not listed converts the stored VAT value instead;
                                    ' a stored VAT of 0 gives 0 LEI.
                                    Case Else
                                        e.Graphics.DrawString((CDbl(arrArray(Line)) * CDbl(DG.SelectedCells(28).Value.ToString)).ToString(sZecimale), fMediu, CloareTextFactura, rectf, StrFormat)
                                        nTotalTVA_LEI = nTotalTVA_LEI + CDbl(arrArray(Line)) * CDbl(DG.SelectedCells(28).Value.ToString)
                                End Select
                            Else
                                If bTiparesteEchivalentaLEI = True Then
                                    ' Equivalence mode uses the same label match to choose the
                                    ' bracketed LEI figure; the first text line shows the stored
                                    ' VAT with the code from cell 27.
                                    Select Case arrArray(Line - 1) 'Verific Cota TVA-ului
                                        Case "5%"
                                            e.Graphics.DrawString(CDbl(arrArray(Line)).ToString(sZecimale) + " " + DG.SelectedCells(27).Value.ToString + vbNewLine + "[" + (CDbl(arrArray(Line - 2)) * CDbl(DG.SelectedCells(28).Value.ToString) * 0.05).ToString(sZecimale) + " LEI]", fMediu, CloareTextFactura, rectf, StrFormat)
                                            nTotalTVA_LEI = nTotalTVA_LEI + CDbl(arrArray(Line - 2)) * CDbl(DG.SelectedCells(28).Value.ToString) * 0.05
                                        Case "9%"
                                            e.Graphics.DrawString(CDbl(arrArray(Line)).ToString(sZecimale) + " " + DG.SelectedCells(27).Value.ToString + vbNewLine + "[" + (CDbl(arrArray(Line - 2)) * CDbl(DG.SelectedCells(28).Value.ToString) * 0.09).ToString(sZecimale) + " LEI]", fMediu, CloareTextFactura, rectf, StrFormat)
                                            nTotalTVA_LEI = nTotalTVA_LEI + CDbl(arrArray(Line - 2)) * CDbl(DG.SelectedCells(28).Value.ToString) * 0.09
                                        Case "19%"
                                            e.Graphics.DrawString(CDbl(arrArray(Line)).ToString(sZecimale) + " " + DG.SelectedCells(27).Value.ToString + vbNewLine + "[" + (CDbl(arrArray(Line - 2)) * CDbl(DG.SelectedCells(28).Value.ToString) * 0.19).ToString(sZecimale) + " LEI]", fMediu, CloareTextFactura, rectf, StrFormat)
                                            nTotalTVA_LEI = nTotalTVA_LEI + CDbl(arrArray(Line - 2)) * CDbl(DG.SelectedCells(28).Value.ToString) * 0.19
                                        Case "20%"
                                            e.Graphics.DrawString(CDbl(arrArray(Line)).ToString(sZecimale) + " " + DG.SelectedCells(27).Value.ToString + vbNewLine + "[" + (CDbl(arrArray(Line - 2)) * CDbl(DG.SelectedCells(28).Value.ToString) * 0.2).ToString(sZecimale) + " LEI]", fMediu, CloareTextFactura, rectf, StrFormat)
                                            nTotalTVA_LEI = nTotalTVA_LEI + CDbl(arrArray(Line - 2)) * CDbl(DG.SelectedCells(28).Value.ToString) * 0.2
                                        Case "24%"
                                            e.Graphics.DrawString(CDbl(arrArray(Line)).ToString(sZecimale) + " " + DG.SelectedCells(27).Value.ToString + vbNewLine + "[" + (CDbl(arrArray(Line - 2)) * CDbl(DG.SelectedCells(28).Value.ToString) * 0.24).ToString(sZecimale) + " LEI]", fMediu, CloareTextFactura, rectf, StrFormat)
                                            nTotalTVA_LEI = nTotalTVA_LEI + CDbl(arrArray(Line - 2)) * CDbl(DG.SelectedCells(28).Value.ToString) * 0.24
                                        Case Else
                                            e.Graphics.DrawString(CDbl(arrArray(Line)).ToString(sZecimale) + " " + DG.SelectedCells(27).Value.ToString + vbNewLine + "[" + (CDbl(arrArray(Line)) * CDbl(DG.SelectedCells(28).Value.ToString)).ToString(sZecimale) + " LEI]", fMediu, CloareTextFactura, rectf, StrFormat)
                                            nTotalTVA_LEI = nTotalTVA_LEI + CDbl(arrArray(Line)) * CDbl(DG.SelectedCells(28).Value.ToString)
                                    End Select
                                Else
                                    ' With equivalence off, the stored VAT is printed and the LEI
                                    ' VAT total is left unchanged.
                                    e.Graphics.DrawString(CDbl(arrArray(Line)).ToString(sZecimale), fMediu, CloareTextFactura, rectf, StrFormat)
                                End If
                            End If
                        Else
                            e.Graphics.DrawString(CDbl(arrArray(Line)).ToString(sZecimale), fMediu, CloareTextFactura, rectf, StrFormat)
                        End If

                        ' The VAT total in the invoice currency adds the stored VAT value (index
                        ' 6), whatever the label.
                        nTotalTVA_Cota = nTotalTVA_Cota + CDbl(arrArray(Line))

                        ' One more step moves from the VAT value (index 6) to index 7, the first
                        ' string of the next group.
                        Line = Line + 1

                        If aSettings.GetSetting("bLinieDespartitoare") <> "" Then
                            If CBool(aSettings.GetSetting("bLinieDespartitoare")) = True Then
                                ' The separator is drawn at the top edge of each row over the full
                                ' 750 width, inside the clip.
                                e.Graphics.DrawLine(CuloareLiniiFactura, nMarginX, nMarginY + 276 + ((i - 1) * nInaltimeLinie), nMarginX + 750, nMarginY + 276 + ((i - 1) * nInaltimeLinie))
                            End If
                        End If

                        i = i + 1
                    Loop Until i > nTotalLinii
                    ' Restore returns to the unclipped, unshifted page before the notes box and
                    ' the footer are drawn.
                    e.Graphics.Restore(stareGrafica)
                    ' Example with 10 rows a page: 21 rows set HasMorePages on the first and
                    ' second pages (21 > 10 and 21 > 20) and clear it on the third (21 > 30 is
                    ' false).
                    e.HasMorePages = nTotalLinii > (nPaginaCurenta + 1) * nRanduriPePagina

                    ' GeneralTotal and GeneralTotalLEI are built from separate sums, as in the
                    ' per-rate layouts.
                    GeneralTotal = nTotalFaraTVA_Cota + nTotalTVA_Cota
                    GeneralTotalLEI = nTotalFaraTVA_LEI + nTotalTVA_LEI

                    StrFormat.Alignment = StringAlignment.Near
                    If sDataScadenta <> "" Then
                        Dim nInaltimeMentiuni As Integer = 45
                        If aSettings.GetSetting("bSpatiuDubluMentiuni") <> "" Then
                            If CBool(aSettings.GetSetting("bSpatiuDubluMentiuni")) = True Then
                                nInaltimeMentiuni = 90
                            End If
                        End If
                        ' The notes box ends at the signature start: 628 − 45 = 583 or 628 − 90 =
                        ' 538, matching the bottom of the shortened columns.
                        rectf = New RectangleF(nMarginX, nMarginY + nY - nInaltimeMentiuni, 750, nInaltimeMentiuni)
                        e.Graphics.DrawRectangle(CuloareLiniiFactura, Rectangle.Truncate(rectf))
                        e.Graphics.DrawString(sDataScadenta, fMediu, CloareTextFactura, rectf, StrFormat)
                    End If 'If sDataScadenta <> ""

                    ' The stamp image is drawn first so that the frame and the caption print over
                    ' it.
                    e.Graphics.DrawImage(InfoFirma.GetImageFromDatabase("SemnaturaStampila"), New RectangleF(nMarginX, nMarginY + nY, 140, 136))
                    rectf = New RectangleF(nMarginX, nMarginY + nY, 140, 136) 'Semnatura si stampila furnizorului
                    e.Graphics.DrawRectangle(CuloareLiniiFactura, Rectangle.Truncate(rectf))
                    e.Graphics.DrawString("Semnătura şi ştampila furnizorului", fMediu, CloareTextFactura, rectf, StrFormat)

                    rectf = New RectangleF(nMarginX, nMarginY + nY + 83, 140, 53) 'Intocmit de
                    ' The preparer details fill the lower 53 units of the stamp box in the small
                    ' font, below the caption.
                    e.Graphics.DrawString("Întocmit de:" + vbNewLine + DG.SelectedCells(29).Value.ToString + vbNewLine + DG.SelectedCells(30).Value.ToString + " seria " + DG.SelectedCells(31).Value.ToString + " nr. " + DG.SelectedCells(32).Value.ToString + " CNP: " + DG.SelectedCells(33).Value.ToString, fMic, CloareTextFactura, rectf, StrFormat)

                    rectf = New RectangleF(nMarginX + 140, nMarginY + nY, 274, 136) 'Informatii privind expeditia
                    e.Graphics.DrawRectangle(CuloareLiniiFactura, Rectangle.Truncate(rectf))
                    ' An empty setting prints the shipping text; the box around it is drawn either
                    ' way.
                    If (aSettings.GetSetting("bTiparesteInfoExpeditie") = "") OrElse (CBool(aSettings.GetSetting("bTiparesteInfoExpeditie")) = True) Then
                        e.Graphics.DrawString("Date privind expediţia" + vbNewLine + "Numele delegatului " + DG.SelectedCells(12).Value.ToString + vbNewLine + "B.I./C.I. seria " + DG.SelectedCells(13).Value.ToString + " nr. " + DG.SelectedCells(14).Value.ToString + vbNewLine + "eliberat(ă) de " + DG.SelectedCells(15).Value.ToString + vbNewLine + "Mijlocul de transport " + DG.SelectedCells(16).Value.ToString + " nr. " + DG.SelectedCells(17).Value.ToString + vbNewLine + "Expedierea s-a făcut în prezenţa noastră la" + vbNewLine + "data de " + Format(DG.SelectedCells(18).Value, "dd.MM.yyyy HH:mm"), fMediu, CloareTextFactura, rectf, StrFormat)
                    End If

                    ' The 'Total' and receipt-signature boxes stack in column 414, each 68 high.
                    rectf = New RectangleF(nMarginX + 414, nMarginY + nY, 112, 68) 'Total
                    e.Graphics.DrawRectangle(CuloareLiniiFactura, Rectangle.Truncate(rectf))
                    e.Graphics.DrawString("Total", fMediu, CloareTextFactura, rectf, StrFormat)
                    rectf = New RectangleF(nMarginX + 414, nMarginY + nY + 68, 112, 68) 'Semnatura de primire
                    e.Graphics.DrawRectangle(CuloareLiniiFactura, Rectangle.Truncate(rectf))
                    e.Graphics.DrawString("Semnătura de primire", fMediu, CloareTextFactura, rectf, StrFormat)

                    StrFormat.Alignment = StringAlignment.Center
                    ' The value subtotal sits under the 'Valoarea' column at 526, as in every VAT
                    ' layout.
                    rectf = New RectangleF(nMarginX + 526, nMarginY + nY, 112, 68)
                    e.Graphics.DrawRectangle(CuloareLiniiFactura, Rectangle.Truncate(rectf))
                    If CDbl(DG.SelectedCells(28).Value.ToString) <> 1 Then
                        If bTiparesteDoarInLEI = True Then
                            ' In LEI-only mode the subtotal is the sum of the rounded LEI line
                            ' values.
                            e.Graphics.DrawString(nTotalFaraTVA_LEI.ToString(sZecimale), fMediu, CloareTextFactura, rectf, StrFormat)
                        Else
                            If bTiparesteEchivalentaLEI = True Then
                                e.Graphics.DrawString(nTotalFaraTVA_Cota.ToString(sZecimale) + " " + DG.SelectedCells(27).Value.ToString + vbNewLine + "[" + nTotalFaraTVA_LEI.ToString(sZecimale) + " LEI]", fMediu, CloareTextFactura, rectf, StrFormat)
                            Else
                                e.Graphics.DrawString(nTotalFaraTVA_Cota.ToString(sZecimale), fMediu, CloareTextFactura, rectf, StrFormat)
                            End If
                        End If
                    Else
                        e.Graphics.DrawString(nTotalFaraTVA_Cota.ToString(sZecimale), fMediu, CloareTextFactura, rectf, StrFormat)
                    End If

                    ' The VAT subtotal sits under the last column at 638.
                    rectf = New RectangleF(nMarginX + 638, nMarginY + nY, 112, 68)
                    e.Graphics.DrawRectangle(CuloareLiniiFactura, Rectangle.Truncate(rectf))
                    If CDbl(DG.SelectedCells(28).Value.ToString) <> 1 Then
                        If bTiparesteDoarInLEI = True Then
                            ' In LEI-only mode the VAT subtotal is the unrounded LEI VAT sum,
                            ' rounded here for display.
                            e.Graphics.DrawString(nTotalTVA_LEI.ToString(sZecimale), fMediu, CloareTextFactura, rectf, StrFormat)
                        Else
                            If bTiparesteEchivalentaLEI = True Then
                                e.Graphics.DrawString(nTotalTVA_Cota.ToString(sZecimale) + " " + DG.SelectedCells(27).Value.ToString + vbNewLine + "[" + nTotalTVA_LEI.ToString(sZecimale) + " LEI]", fMediu, CloareTextFactura, rectf, StrFormat)
                            Else
                                e.Graphics.DrawString(nTotalTVA_Cota.ToString(sZecimale), fMediu, CloareTextFactura, rectf, StrFormat)
                            End If
                        End If
                    Else
                        e.Graphics.DrawString(nTotalTVA_Cota.ToString(sZecimale), fMediu, CloareTextFactura, rectf, StrFormat)
                    End If

                    rectf = New RectangleF(nMarginX + 526, nMarginY + nY + 68, 224, 68) 'Total de plata (col. 5 + col. 6)
                    e.Graphics.DrawRectangle(CuloareLiniiFactura, Rectangle.Truncate(rectf))
                    ' This layout numbers the value column 5 and the VAT column 6, so the caption
                    ' says 'col. 5 + col. 6'.
                    e.Graphics.DrawString("Total de plată (col. 5 + col. 6)", fMediu, CloareTextFactura, rectf, StrFormat)
                    rectf = New RectangleF(nMarginX + 526, nMarginY + nY + 88, 224, 48)
                    If CDbl(DG.SelectedCells(28).Value.ToString) <> 1 Then
                        If bTiparesteDoarInLEI = True Then
                            ' In LEI-only mode the payable box shows GeneralTotalLEI, the sum of
                            ' the two LEI subtotals.
                            e.Graphics.DrawString(GeneralTotalLEI.ToString(sZecimale), fTotal, CloareTextFactura, rectf, StrFormat)
                        Else
                            If bTiparesteEchivalentaLEI = True Then
                                e.Graphics.DrawString(GeneralTotal.ToString(sZecimale) + " " + DG.SelectedCells(27).Value.ToString + vbNewLine + "[" + GeneralTotalLEI.ToString(sZecimale) + " LEI]", fTotal, CloareTextFactura, rectf, StrFormat)
                            Else
                                e.Graphics.DrawString(GeneralTotal.ToString(sZecimale), fTotal, CloareTextFactura, rectf, StrFormat)
                            End If
                        End If
                    Else
                        ' At rate 1 the payable box shows GeneralTotal, the stored values plus the
                        ' stored VAT.
                        e.Graphics.DrawString(GeneralTotal.ToString(sZecimale), fTotal, CloareTextFactura, rectf, StrFormat)
                    End If

                    StrFormat.Alignment = StringAlignment.Near
                End If
            Else
                ' Without a receipt, the table takes the space the receipt would use. The
                ' signature block starts at 849, and 849 + 136 + 20 = 1005, close to the 1002
                ' where the receipt ends in the other layout, so both layouts end near the same
                ' point on the page.
                nY = 849 'punctul unde incepe semnatura
                ' Without a receipt this per-rate layout keeps the same column edges as the one
                ' with a receipt; only the body height and the signature start differ.
                If IsCotaUnicaTVA_Factura(DG.SelectedCells(37).Value.ToString) = False Then ' 1.37 - EFACTURA
                    'Scriu header-ul tabelului
                    rectf = New RectangleF(nMarginX, nMarginY + 220, 40, 40)
                    e.Graphics.DrawRectangle(CuloareLiniiFactura, Rectangle.Truncate(rectf))
                    ' The header row is identical to the per-rate layout with a receipt: eight
                    ' columns from 0 to 750 at Y 220.
                    e.Graphics.DrawString("Nr. crt.", fMediu, CloareTextFactura, rectf, StrFormat)

                    rectf = New RectangleF(nMarginX + 40, nMarginY + 220, 142, 40)
                    e.Graphics.DrawRectangle(CuloareLiniiFactura, Rectangle.Truncate(rectf))
                    e.Graphics.DrawString("Denumirea produselor" + vbNewLine + "sau a serviciilor", fMediu, CloareTextFactura, rectf, StrFormat)

                    rectf = New RectangleF(nMarginX + 182, nMarginY + 220, 40, 40)
                    e.Graphics.DrawRectangle(CuloareLiniiFactura, Rectangle.Truncate(rectf))
                    e.Graphics.DrawString("U.M.", fMediu, CloareTextFactura, rectf, StrFormat)

                    rectf = New RectangleF(nMarginX + 222, nMarginY + 220, 80, 40)
                    e.Graphics.DrawRectangle(CuloareLiniiFactura, Rectangle.Truncate(rectf))
                    e.Graphics.DrawString("Cantitatea", fMediu, CloareTextFactura, rectf, StrFormat)

                    rectf = New RectangleF(nMarginX + 302, nMarginY + 220, 112, 40)
                    e.Graphics.DrawRectangle(CuloareLiniiFactura, Rectangle.Truncate(rectf))
                    e.Graphics.DrawString("Preţ unitar" + vbNewLine + "(fără T.V.A.)", fMediu, CloareTextFactura, rectf, StrFormat)

                    rectf = New RectangleF(nMarginX + 414, nMarginY + 220, 112, 40)
                    e.Graphics.DrawRectangle(CuloareLiniiFactura, Rectangle.Truncate(rectf))
                    ' The rate column appears only in the per-rate layouts, here at 414 to 526.
                    e.Graphics.DrawString("Cota T.V.A.", fMediu, CloareTextFactura, rectf, StrFormat)

                    rectf = New RectangleF(nMarginX + 526, nMarginY + 220, 112, 40)
                    e.Graphics.DrawRectangle(CuloareLiniiFactura, Rectangle.Truncate(rectf))
                    e.Graphics.DrawString("Valoarea", fMediu, CloareTextFactura, rectf, StrFormat)

                    rectf = New RectangleF(nMarginX + 638, nMarginY + 220, 112, 40)
                    e.Graphics.DrawRectangle(CuloareLiniiFactura, Rectangle.Truncate(rectf))
                    e.Graphics.DrawString("Valoarea T.V.A.", fMediu, CloareTextFactura, rectf, StrFormat)

                    'Scriu "indexul" coloanelor
                    rectf = New RectangleF(nMarginX, nMarginY + 260, 40, 16)
                    e.Graphics.DrawRectangle(CuloareLiniiFactura, Rectangle.Truncate(rectf))
                    e.Graphics.DrawString("0", fMic, CloareTextFactura, rectf, StrFormat)

                    rectf = New RectangleF(nMarginX + 40, nMarginY + 260, 142, 16)
                    e.Graphics.DrawRectangle(CuloareLiniiFactura, Rectangle.Truncate(rectf))
                    e.Graphics.DrawString("1", fMic, CloareTextFactura, rectf, StrFormat)

                    rectf = New RectangleF(nMarginX + 182, nMarginY + 260, 40, 16)
                    e.Graphics.DrawRectangle(CuloareLiniiFactura, Rectangle.Truncate(rectf))
                    e.Graphics.DrawString("2", fMic, CloareTextFactura, rectf, StrFormat)

                    rectf = New RectangleF(nMarginX + 222, nMarginY + 260, 80, 16)
                    e.Graphics.DrawRectangle(CuloareLiniiFactura, Rectangle.Truncate(rectf))
                    e.Graphics.DrawString("3", fMic, CloareTextFactura, rectf, StrFormat)

                    rectf = New RectangleF(nMarginX + 302, nMarginY + 260, 112, 16)
                    e.Graphics.DrawRectangle(CuloareLiniiFactura, Rectangle.Truncate(rectf))
                    e.Graphics.DrawString("4", fMic, CloareTextFactura, rectf, StrFormat)

                    rectf = New RectangleF(nMarginX + 414, nMarginY + 260, 112, 16)
                    e.Graphics.DrawRectangle(CuloareLiniiFactura, Rectangle.Truncate(rectf))
                    e.Graphics.DrawString("5", fMic, CloareTextFactura, rectf, StrFormat)

                    rectf = New RectangleF(nMarginX + 526, nMarginY + 260, 112, 16)
                    e.Graphics.DrawRectangle(CuloareLiniiFactura, Rectangle.Truncate(rectf))
                    ' The value column is numbered 6, and its note records quantity (3) times
                    ' price (4).
                    e.Graphics.DrawString("6 (3x4)", fMic, CloareTextFactura, rectf, StrFormat)

                    rectf = New RectangleF(nMarginX + 638, nMarginY + 260, 112, 16)
                    e.Graphics.DrawRectangle(CuloareLiniiFactura, Rectangle.Truncate(rectf))
                    e.Graphics.DrawString("7", fMic, CloareTextFactura, rectf, StrFormat)

                    'Scriu informatiile insotitoare (deasupra semnaturii)
                    Dim HeightDeasupraSemnatura As Integer
                    ' The same rule applies with the longer table: 276 + 573 = 849 = nY. With
                    ' notes the height becomes 528 (573 − 45) or 483 (573 − 90), matching the
                    ' nInaltimeMentiuni chosen below.
                    If sDataScadenta <> "" Then
                        If aSettings.GetSetting("bSpatiuDubluMentiuni") <> "" Then
                            If CBool(aSettings.GetSetting("bSpatiuDubluMentiuni")) = True Then
                                HeightDeasupraSemnatura = 483
                            Else
                                HeightDeasupraSemnatura = 528
                            End If
                        Else
                            HeightDeasupraSemnatura = 528
                        End If
                    Else
                        ' Without notes the columns run the full 573 units from 276 to 849, the
                        ' tallest item box of any layout.
                        HeightDeasupraSemnatura = 573
                    End If

                    ' Each body box starts at 276 and ends at the same bottom edge as the others.
                    rectf = New RectangleF(nMarginX, nMarginY + 276, 40, HeightDeasupraSemnatura)
                    e.Graphics.DrawRectangle(CuloareLiniiFactura, Rectangle.Truncate(rectf))

                    rectf = New RectangleF(nMarginX + 40, nMarginY + 276, 142, HeightDeasupraSemnatura)
                    e.Graphics.DrawRectangle(CuloareLiniiFactura, Rectangle.Truncate(rectf))

                    rectf = New RectangleF(nMarginX + 182, nMarginY + 276, 40, HeightDeasupraSemnatura)
                    e.Graphics.DrawRectangle(CuloareLiniiFactura, Rectangle.Truncate(rectf))

                    rectf = New RectangleF(nMarginX + 222, nMarginY + 276, 80, HeightDeasupraSemnatura)
                    e.Graphics.DrawRectangle(CuloareLiniiFactura, Rectangle.Truncate(rectf))

                    rectf = New RectangleF(nMarginX + 302, nMarginY + 276, 112, HeightDeasupraSemnatura)
                    e.Graphics.DrawRectangle(CuloareLiniiFactura, Rectangle.Truncate(rectf))

                    rectf = New RectangleF(nMarginX + 414, nMarginY + 276, 112, HeightDeasupraSemnatura)
                    e.Graphics.DrawRectangle(CuloareLiniiFactura, Rectangle.Truncate(rectf))

                    rectf = New RectangleF(nMarginX + 526, nMarginY + 276, 112, HeightDeasupraSemnatura)
                    e.Graphics.DrawRectangle(CuloareLiniiFactura, Rectangle.Truncate(rectf))

                    rectf = New RectangleF(nMarginX + 638, nMarginY + 276, 112, HeightDeasupraSemnatura)
                    e.Graphics.DrawRectangle(CuloareLiniiFactura, Rectangle.Truncate(rectf))

                    ' The list is loaded on every page, after the frames, as in the layouts with a
                    ' receipt.
                    Get_PS_Factura(DG.SelectedCells(37).Value.ToString)

                    Dim Line As Integer = 0
                    ' The typed copy is read by index throughout the loop below.
                    Dim arrArray() As String = CType(arr.ToArray(GetType(System.String)), String())
                    Dim nTotalLinii As Integer = arrArray.Length / 7

                    ' Without a receipt, at the default height, 573 / 30 gives 19 rows a page, 528
                    ' / 30 gives 17 and 483 / 30 gives 16.
                    Dim nRanduriPePagina As Integer = Math.Max(1, Int(HeightDeasupraSemnatura / nInaltimeLinie))
                    Dim stareGrafica = e.Graphics.Save()
                    ' Example with 19 rows a page: the clip runs 570 units, from 276 to 846, three
                    ' units short of the signature start at 849.
                    e.Graphics.SetClip(New RectangleF(nMarginX, nMarginY + 276, 750, nRanduriPePagina * nInaltimeLinie))
                    ' Example: 25 rows with 19 a page. The second page shifts by −570, so row 20,
                    ' normally at 276 + 19 × 30 = 846, is drawn at 276, and rows 20 to 25 fill the
                    ' box.
                    e.Graphics.TranslateTransform(0, -nPaginaCurenta * nRanduriPePagina * nInaltimeLinie)
                    ' Reset because the counter is shared by all layouts.
                    i = 1
                    Do
                        'Scriu numarul de ordine
                        StrFormat.Dispose()
                        StrFormat = New StringFormat(StringFormatFlags.NoClip)
                        StrFormat.Alignment = StringAlignment.Center
                        rectf = New RectangleF(nMarginX, nMarginY + 276 + (i - 1) * nInaltimeLinie, 40, nInaltimeLinie)
                        e.Graphics.DrawString(i.ToString, fMediu, CloareTextFactura, rectf, StrFormat)

                        'Scriu denumirea produsului/serviciului
                        StrFormat.Dispose()
                        StrFormat = New StringFormat(StringFormatFlags.NoClip)
                        StrFormat.Alignment = StringAlignment.Near
                        rectf = New RectangleF(nMarginX + 40, nMarginY + 276 + (i - 1) * nInaltimeLinie, 142, nInaltimeLinie)
                        ' The name is the first string of the group and is left aligned in the
                        ' 142-wide column.
                        e.Graphics.DrawString(arrArray(Line), fMediu, CloareTextFactura, rectf, StrFormat)
                        Line = Line + 1 'Printez U.M.
                        StrFormat.Dispose()
                        StrFormat = New StringFormat(StringFormatFlags.NoClip)
                        StrFormat.Alignment = StringAlignment.Center
                        rectf = New RectangleF(nMarginX + 182, nMarginY + 276 + (i - 1) * nInaltimeLinie, 40, nInaltimeLinie)
                        e.Graphics.DrawString(arrArray(Line), fMediu, CloareTextFactura, rectf, StrFormat)
                        Line = Line + 1 'Printez Cantitatea
                        rectf = New RectangleF(nMarginX + 222, nMarginY + 276 + (i - 1) * nInaltimeLinie, 80, nInaltimeLinie)
                        ' The quantity is printed as stored text, without sZecimale.
                        e.Graphics.DrawString(arrArray(Line), fMediu, CloareTextFactura, rectf, StrFormat)
                        Line = Line + 1 'Printez Pretul unitar (fara TVA)
                        rectf = New RectangleF(nMarginX + 302, nMarginY + 276 + (i - 1) * nInaltimeLinie, 112, nInaltimeLinie)
                        If CDbl(DG.SelectedCells(28).Value.ToString) <> 1 Then
                            If bTiparesteDoarInLEI = True Then
                                ' Example in LEI-only mode: a stored price of 3 at rate 5 prints
                                ' 15.
                                e.Graphics.DrawString((CDbl(arrArray(Line)) * CDbl(DG.SelectedCells(28).Value.ToString)).ToString(sZecimale), fMediu, CloareTextFactura, rectf, StrFormat)
                            Else
                                If bTiparesteEchivalentaLEI = True Then
                                    e.Graphics.DrawString(CDbl(arrArray(Line)).ToString(sZecimale) + " " + DG.SelectedCells(27).Value.ToString + vbNewLine + "[" + (CDbl(arrArray(Line)) * CDbl(DG.SelectedCells(28).Value.ToString)).ToString(sZecimale) + " LEI]", fMediu, CloareTextFactura, rectf, StrFormat)
                                Else
                                    e.Graphics.DrawString(CDbl(arrArray(Line)).ToString(sZecimale), fMediu, CloareTextFactura, rectf, StrFormat)
                                End If
                            End If
                        Else
                            e.Graphics.DrawString(CDbl(arrArray(Line)).ToString(sZecimale), fMediu, CloareTextFactura, rectf, StrFormat)
                        End If

                        Line = Line + 2 'Printez Cota TVA-ului
                        rectf = New RectangleF(nMarginX + 414, nMarginY + 276 + (i - 1) * nInaltimeLinie, 112, nInaltimeLinie)
                        ' The rate label is printed as stored text, index 5 of the group.
                        e.Graphics.DrawString(arrArray(Line), fMediu, CloareTextFactura, rectf, StrFormat)

                        ' One step back from the rate label lands on the value at index 4.
                        Line = Line - 1 'Printez Valoarea (col. 3 x col. 4)
                        rectf = New RectangleF(nMarginX + 526, nMarginY + 276 + (i - 1) * nInaltimeLinie, 112, nInaltimeLinie)
                        If CDbl(DG.SelectedCells(28).Value.ToString) <> 1 Then
                            If bTiparesteDoarInLEI = True Then
                                ' This layout converts the stored line value directly (value ×
                                ' rate). The layout with a receipt instead rebuilds it from the
                                ' rounded unit price and the quantity. The figure in column 6 can
                                ' therefore differ between the two layouts for the same data.
                                e.Graphics.DrawString((CDbl(arrArray(Line)) * CDbl(DG.SelectedCells(28).Value.ToString)).ToString(sZecimale), fMediu, CloareTextFactura, rectf, StrFormat)
                            Else
                                If bTiparesteEchivalentaLEI = True Then
                                    e.Graphics.DrawString(CDbl(arrArray(Line)).ToString(sZecimale) + " " + DG.SelectedCells(27).Value.ToString + vbNewLine + "[" + (CDbl(arrArray(Line)) * CDbl(DG.SelectedCells(28).Value.ToString)).ToString(sZecimale) + " LEI]", fMediu, CloareTextFactura, rectf, StrFormat)
                                Else
                                    e.Graphics.DrawString(CDbl(arrArray(Line)).ToString(sZecimale), fMediu, CloareTextFactura, rectf, StrFormat)
                                End If
                            End If
                        Else
                            e.Graphics.DrawString(CDbl(arrArray(Line)).ToString(sZecimale), fMediu, CloareTextFactura, rectf, StrFormat)
                        End If

                        If CDbl(DG.SelectedCells(28).Value.ToString) <> 1 Then
                            ' The LEI subtotal adds each line value times the rate, rounded
                            ' through sZecimale before it is added.
                            nTotalFaraTVA_LEI = nTotalFaraTVA_LEI + CDbl((CDbl(arrArray(Line)) * CDbl(DG.SelectedCells(28).Value.ToString)).ToString(sZecimale))
                        End If
                        ' The invoice-currency subtotal adds the stored value unrounded.
                        nTotalFaraTVA_Cota = nTotalFaraTVA_Cota + CDbl(arrArray(Line))

                        ' Two steps from the value land on the stored VAT at index 6.
                        Line = Line + 2 'Printez Valoarea T.V.A.
                        rectf = New RectangleF(nMarginX + 638, nMarginY + 276 + (i - 1) * nInaltimeLinie, 112, nInaltimeLinie)
                        If CDbl(DG.SelectedCells(28).Value.ToString) <> 1 Then
                            If bTiparesteDoarInLEI = True Then
                                ' The LEI VAT figure for a listed label is the value × rate ×
                                ' percent; the label is matched as exact text.
                                Select Case arrArray(Line - 1) 'Verific Cota TVA-ului
                                    Case "5%"
                                        e.Graphics.DrawString((CDbl(arrArray(Line - 2)) * CDbl(DG.SelectedCells(28).Value.ToString) * 0.05).ToString(sZecimale), fMediu, CloareTextFactura, rectf, StrFormat)
                                        nTotalTVA_LEI = nTotalTVA_LEI + CDbl(arrArray(Line - 2)) * CDbl(DG.SelectedCells(28).Value.ToString) * 0.05
                                    Case "9%"
                                        e.Graphics.DrawString((CDbl(arrArray(Line - 2)) * CDbl(DG.SelectedCells(28).Value.ToString) * 0.09).ToString(sZecimale), fMediu, CloareTextFactura, rectf, StrFormat)
                                        nTotalTVA_LEI = nTotalTVA_LEI + CDbl(arrArray(Line - 2)) * CDbl(DG.SelectedCells(28).Value.ToString) * 0.09
                                    Case "19%"
                                        e.Graphics.DrawString((CDbl(arrArray(Line - 2)) * CDbl(DG.SelectedCells(28).Value.ToString) * 0.19).ToString(sZecimale), fMediu, CloareTextFactura, rectf, StrFormat)
                                        nTotalTVA_LEI = nTotalTVA_LEI + CDbl(arrArray(Line - 2)) * CDbl(DG.SelectedCells(28).Value.ToString) * 0.19
                                    Case "20%"
                                        e.Graphics.DrawString((CDbl(arrArray(Line - 2)) * CDbl(DG.SelectedCells(28).Value.ToString) * 0.2).ToString(sZecimale), fMediu, CloareTextFactura, rectf, StrFormat)
                                        nTotalTVA_LEI = nTotalTVA_LEI + CDbl(arrArray(Line - 2)) * CDbl(DG.SelectedCells(28).Value.ToString) * 0.2
                                    Case "24%"
                                        e.Graphics.DrawString((CDbl(arrArray(Line - 2)) * CDbl(DG.SelectedCells(28).Value.ToString) * 0.24).ToString(sZecimale), fMediu, CloareTextFactura, rectf, StrFormat)
                                        nTotalTVA_LEI = nTotalTVA_LEI + CDbl(arrArray(Line - 2)) * CDbl(DG.SelectedCells(28).Value.ToString) * 0.24
                                    ' A label not listed converts the stored VAT instead.
                                    Case Else
                                        e.Graphics.DrawString((CDbl(arrArray(Line)) * CDbl(DG.SelectedCells(28).Value.ToString)).ToString(sZecimale), fMediu, CloareTextFactura, rectf, StrFormat)
                                        nTotalTVA_LEI = nTotalTVA_LEI + CDbl(arrArray(Line)) * CDbl(DG.SelectedCells(28).Value.ToString)
                                End Select
                            Else
                                ' Equivalence mode prints the stored VAT with the code and the LEI
                                ' figure chosen by the same label rules.
                                If bTiparesteEchivalentaLEI = True Then
                                    Select Case arrArray(Line - 1) 'Verific Cota TVA-ului
                                        Case "5%"
                                            e.Graphics.DrawString(CDbl(arrArray(Line)).ToString(sZecimale) + " " + DG.SelectedCells(27).Value.ToString + vbNewLine + "[" + (CDbl(arrArray(Line - 2)) * CDbl(DG.SelectedCells(28).Value.ToString) * 0.05).ToString(sZecimale) + " LEI]", fMediu, CloareTextFactura, rectf, StrFormat)
                                            nTotalTVA_LEI = nTotalTVA_LEI + CDbl(arrArray(Line - 2)) * CDbl(DG.SelectedCells(28).Value.ToString) * 0.05
                                        Case "9%"
                                            e.Graphics.DrawString(CDbl(arrArray(Line)).ToString(sZecimale) + " " + DG.SelectedCells(27).Value.ToString + vbNewLine + "[" + (CDbl(arrArray(Line - 2)) * CDbl(DG.SelectedCells(28).Value.ToString) * 0.09).ToString(sZecimale) + " LEI]", fMediu, CloareTextFactura, rectf, StrFormat)
                                            nTotalTVA_LEI = nTotalTVA_LEI + CDbl(arrArray(Line - 2)) * CDbl(DG.SelectedCells(28).Value.ToString) * 0.09
                                        Case "19%"
                                            e.Graphics.DrawString(CDbl(arrArray(Line)).ToString(sZecimale) + " " + DG.SelectedCells(27).Value.ToString + vbNewLine + "[" + (CDbl(arrArray(Line - 2)) * CDbl(DG.SelectedCells(28).Value.ToString) * 0.19).ToString(sZecimale) + " LEI]", fMediu, CloareTextFactura, rectf, StrFormat)
                                            nTotalTVA_LEI = nTotalTVA_LEI + CDbl(arrArray(Line - 2)) * CDbl(DG.SelectedCells(28).Value.ToString) * 0.19
                                        Case "20%"
                                            e.Graphics.DrawString(CDbl(arrArray(Line)).ToString(sZecimale) + " " + DG.SelectedCells(27).Value.ToString + vbNewLine + "[" + (CDbl(arrArray(Line - 2)) * CDbl(DG.SelectedCells(28).Value.ToString) * 0.2).ToString(sZecimale) + " LEI]", fMediu, CloareTextFactura, rectf, StrFormat)
                                            nTotalTVA_LEI = nTotalTVA_LEI + CDbl(arrArray(Line - 2)) * CDbl(DG.SelectedCells(28).Value.ToString) * 0.2
                                        Case "24%"
                                            e.Graphics.DrawString(CDbl(arrArray(Line)).ToString(sZecimale) + " " + DG.SelectedCells(27).Value.ToString + vbNewLine + "[" + (CDbl(arrArray(Line - 2)) * CDbl(DG.SelectedCells(28).Value.ToString) * 0.24).ToString(sZecimale) + " LEI]", fMediu, CloareTextFactura, rectf, StrFormat)
                                            nTotalTVA_LEI = nTotalTVA_LEI + CDbl(arrArray(Line - 2)) * CDbl(DG.SelectedCells(28).Value.ToString) * 0.24
                                        Case Else
                                            e.Graphics.DrawString(CDbl(arrArray(Line)).ToString(sZecimale) + " " + DG.SelectedCells(27).Value.ToString + vbNewLine + "[" + (CDbl(arrArray(Line)) * CDbl(DG.SelectedCells(28).Value.ToString)).ToString(sZecimale) + " LEI]", fMediu, CloareTextFactura, rectf, StrFormat)
                                            nTotalTVA_LEI = nTotalTVA_LEI + CDbl(arrArray(Line)) * CDbl(DG.SelectedCells(28).Value.ToString)
                                    End Select
                                Else
                                    ' With equivalence off, only the stored VAT is printed.
                                    e.Graphics.DrawString(CDbl(arrArray(Line)).ToString(sZecimale), fMediu, CloareTextFactura, rectf, StrFormat)
                                End If
                            End If
                        Else
                            e.Graphics.DrawString(CDbl(arrArray(Line)).ToString(sZecimale), fMediu, CloareTextFactura, rectf, StrFormat)
                        End If

                        ' The VAT total in the invoice currency always takes the stored VAT.
                        nTotalTVA_Cota = nTotalTVA_Cota + CDbl(arrArray(Line))

                        ' This moves Line to the first string of the next group.
                        Line = Line + 1

                        If aSettings.GetSetting("bLinieDespartitoare") <> "" Then
                            If CBool(aSettings.GetSetting("bLinieDespartitoare")) = True Then
                                ' The separator is drawn at the row's top edge, inside the clip.
                                e.Graphics.DrawLine(CuloareLiniiFactura, nMarginX, nMarginY + 276 + ((i - 1) * nInaltimeLinie), nMarginX + 750, nMarginY + 276 + ((i - 1) * nInaltimeLinie))
                            End If
                        End If

                        i = i + 1
                    Loop Until i > nTotalLinii
                    ' Restore returns to the plain page before the notes and footer.
                    e.Graphics.Restore(stareGrafica)
                    ' Example: 25 rows with 19 a page set HasMorePages on the first page (25 > 19)
                    ' and clear it on the second (25 > 38 is false), so the job ends after two
                    ' pages.
                    e.HasMorePages = nTotalLinii > (nPaginaCurenta + 1) * nRanduriPePagina

                    ' GeneralTotal adds the two invoice-currency sums; GeneralTotalLEI adds the
                    ' two LEI sums.
                    GeneralTotal = nTotalFaraTVA_Cota + nTotalTVA_Cota
                    GeneralTotalLEI = nTotalFaraTVA_LEI + nTotalTVA_LEI

                    StrFormat.Alignment = StringAlignment.Near
                    If sDataScadenta <> "" Then
                        Dim nInaltimeMentiuni As Integer = 45
                        If aSettings.GetSetting("bSpatiuDubluMentiuni") <> "" Then
                            If CBool(aSettings.GetSetting("bSpatiuDubluMentiuni")) = True Then
                                nInaltimeMentiuni = 90
                            End If
                        End If
                        ' Without a receipt the notes box starts at 849 − 45 = 804 or 849 − 90 =
                        ' 759, directly under the shortened columns (276 + 528 = 804, 276 + 483 =
                        ' 759).
                        rectf = New RectangleF(nMarginX, nMarginY + nY - nInaltimeMentiuni, 750, nInaltimeMentiuni)
                        e.Graphics.DrawRectangle(CuloareLiniiFactura, Rectangle.Truncate(rectf))
                        e.Graphics.DrawString(sDataScadenta, fMediu, CloareTextFactura, rectf, StrFormat)
                    End If 'If sDataScadenta <> ""

                    ' The stamp block starts at 849 here, against 628 when a receipt follows.
                    e.Graphics.DrawImage(InfoFirma.GetImageFromDatabase("SemnaturaStampila"), New RectangleF(nMarginX, nMarginY + nY, 140, 136))
                    rectf = New RectangleF(nMarginX, nMarginY + nY, 140, 136) 'Semnatura si stampila furnizorului
                    e.Graphics.DrawRectangle(CuloareLiniiFactura, Rectangle.Truncate(rectf))
                    e.Graphics.DrawString("Semnătura şi ştampila furnizorului", fMediu, CloareTextFactura, rectf, StrFormat)

                    rectf = New RectangleF(nMarginX, nMarginY + nY + 83, 140, 53) 'Intocmit de
                    ' The preparer details use the small font in the lower part of the stamp box.
                    e.Graphics.DrawString("Întocmit de:" + vbNewLine + DG.SelectedCells(29).Value.ToString + vbNewLine + DG.SelectedCells(30).Value.ToString + " seria " + DG.SelectedCells(31).Value.ToString + " nr. " + DG.SelectedCells(32).Value.ToString + " CNP: " + DG.SelectedCells(33).Value.ToString, fMic, CloareTextFactura, rectf, StrFormat)

                    rectf = New RectangleF(nMarginX + 140, nMarginY + nY, 274, 136) 'Informatii privind expeditia
                    e.Graphics.DrawRectangle(CuloareLiniiFactura, Rectangle.Truncate(rectf))
                    ' An empty setting prints the shipping text; the frame is drawn either way.
                    If (aSettings.GetSetting("bTiparesteInfoExpeditie") = "") OrElse (CBool(aSettings.GetSetting("bTiparesteInfoExpeditie")) = True) Then
                        e.Graphics.DrawString("Date privind expediţia" + vbNewLine + "Numele delegatului " + DG.SelectedCells(12).Value.ToString + vbNewLine + "B.I./C.I. seria " + DG.SelectedCells(13).Value.ToString + " nr. " + DG.SelectedCells(14).Value.ToString + vbNewLine + "eliberat(ă) de " + DG.SelectedCells(15).Value.ToString + vbNewLine + "Mijlocul de transport " + DG.SelectedCells(16).Value.ToString + " nr. " + DG.SelectedCells(17).Value.ToString + vbNewLine + "Expedierea s-a făcut în prezenţa noastră la" + vbNewLine + "data de " + Format(DG.SelectedCells(18).Value, "dd.MM.yyyy HH:mm"), fMediu, CloareTextFactura, rectf, StrFormat)
                    End If

                    ' The 'Total' box starts the footer row in column 414.
                    rectf = New RectangleF(nMarginX + 414, nMarginY + nY, 112, 68) 'Total
                    e.Graphics.DrawRectangle(CuloareLiniiFactura, Rectangle.Truncate(rectf))
                    e.Graphics.DrawString("Total", fMediu, CloareTextFactura, rectf, StrFormat)
                    rectf = New RectangleF(nMarginX + 414, nMarginY + nY + 68, 112, 68) 'Semnatura de primire
                    e.Graphics.DrawRectangle(CuloareLiniiFactura, Rectangle.Truncate(rectf))
                    e.Graphics.DrawString("Semnătura de primire", fMediu, CloareTextFactura, rectf, StrFormat)

                    StrFormat.Alignment = StringAlignment.Center
                    rectf = New RectangleF(nMarginX + 526, nMarginY + nY, 112, 68)
                    e.Graphics.DrawRectangle(CuloareLiniiFactura, Rectangle.Truncate(rectf))
                    If CDbl(DG.SelectedCells(28).Value.ToString) <> 1 Then
                        If bTiparesteDoarInLEI = True Then
                            ' In LEI-only mode the subtotal is the sum of the rounded LEI line
                            ' values.
                            e.Graphics.DrawString(nTotalFaraTVA_LEI.ToString(sZecimale), fMediu, CloareTextFactura, rectf, StrFormat)
                        Else
                            If bTiparesteEchivalentaLEI = True Then
                                e.Graphics.DrawString(nTotalFaraTVA_Cota.ToString(sZecimale) + " " + DG.SelectedCells(27).Value.ToString + vbNewLine + "[" + nTotalFaraTVA_LEI.ToString(sZecimale) + " LEI]", fMediu, CloareTextFactura, rectf, StrFormat)
                            Else
                                e.Graphics.DrawString(nTotalFaraTVA_Cota.ToString(sZecimale), fMediu, CloareTextFactura, rectf, StrFormat)
                            End If
                        End If
                    Else
                        e.Graphics.DrawString(nTotalFaraTVA_Cota.ToString(sZecimale), fMediu, CloareTextFactura, rectf, StrFormat)
                    End If

                    rectf = New RectangleF(nMarginX + 638, nMarginY + nY, 112, 68)
                    e.Graphics.DrawRectangle(CuloareLiniiFactura, Rectangle.Truncate(rectf))
                    If CDbl(DG.SelectedCells(28).Value.ToString) <> 1 Then
                        If bTiparesteDoarInLEI = True Then
                            ' In LEI-only mode the VAT subtotal is the unrounded LEI VAT sum,
                            ' rounded here for display.
                            e.Graphics.DrawString(nTotalTVA_LEI.ToString(sZecimale), fMediu, CloareTextFactura, rectf, StrFormat)
                        Else
                            If bTiparesteEchivalentaLEI = True Then
                                e.Graphics.DrawString(nTotalTVA_Cota.ToString(sZecimale) + " " + DG.SelectedCells(27).Value.ToString + vbNewLine + "[" + nTotalTVA_LEI.ToString(sZecimale) + " LEI]", fMediu, CloareTextFactura, rectf, StrFormat)
                            Else
                                e.Graphics.DrawString(nTotalTVA_Cota.ToString(sZecimale), fMediu, CloareTextFactura, rectf, StrFormat)
                            End If
                        End If
                    Else
                        e.Graphics.DrawString(nTotalTVA_Cota.ToString(sZecimale), fMediu, CloareTextFactura, rectf, StrFormat)
                    End If

                    rectf = New RectangleF(nMarginX + 526, nMarginY + nY + 68, 224, 68) 'Total de plata (col. 6 + col. 7)
                    e.Graphics.DrawRectangle(CuloareLiniiFactura, Rectangle.Truncate(rectf))
                    ' The caption numbers match the index row of this layout, where value is 6 and
                    ' VAT is 7.
                    e.Graphics.DrawString("Total de plată (col. 6 + col. 7)", fMediu, CloareTextFactura, rectf, StrFormat)
                    rectf = New RectangleF(nMarginX + 526, nMarginY + nY + 88, 224, 48)
                    If CDbl(DG.SelectedCells(28).Value.ToString) <> 1 Then
                        If bTiparesteDoarInLEI = True Then
                            ' In LEI-only mode the payable total is GeneralTotalLEI.
                            e.Graphics.DrawString(GeneralTotalLEI.ToString(sZecimale), fTotal, CloareTextFactura, rectf, StrFormat)
                        Else
                            If bTiparesteEchivalentaLEI = True Then
                                e.Graphics.DrawString(GeneralTotal.ToString(sZecimale) + " " + DG.SelectedCells(27).Value.ToString + vbNewLine + "[" + GeneralTotalLEI.ToString(sZecimale) + " LEI]", fTotal, CloareTextFactura, rectf, StrFormat)
                            Else
                                e.Graphics.DrawString(GeneralTotal.ToString(sZecimale), fTotal, CloareTextFactura, rectf, StrFormat)
                            End If
                        End If
                    Else
                        ' At rate 1 the payable total is GeneralTotal.
                        e.Graphics.DrawString(GeneralTotal.ToString(sZecimale), fTotal, CloareTextFactura, rectf, StrFormat)
                    End If

                    StrFormat.Alignment = StringAlignment.Near
                Else 'Cota unica TVA
                    ' This is the same single-rate strip as in the layout with a receipt; the
                    ' header and columns above it do not depend on nY.
                    rectf = New RectangleF(nMarginX + 250, nMarginY + 200, 250, 20)
                    ' The single-rate label is centred in the strip between the series box and the
                    ' table header, as in the layout with a receipt.
                    e.Graphics.DrawString("Cotă TVA: " + GetCotaTVAUnica_Factura(DG.SelectedCells(37).Value.ToString), fMediu, CloareTextFactura, rectf, StrFormat)
                    'Scriu header-ul tabelului
                    rectf = New RectangleF(nMarginX, nMarginY + 220, 40, 40)
                    e.Graphics.DrawRectangle(CuloareLiniiFactura, Rectangle.Truncate(rectf))
                    e.Graphics.DrawString("Nr. crt.", fMediu, CloareTextFactura, rectf, StrFormat)

                    rectf = New RectangleF(nMarginX + 40, nMarginY + 220, 254, 40)
                    e.Graphics.DrawRectangle(CuloareLiniiFactura, Rectangle.Truncate(rectf))
                    ' The name column takes 254 units here, as in the single-rate layout with a
                    ' receipt.
                    e.Graphics.DrawString("Denumirea produselor" + vbNewLine + "sau a serviciilor", fMediu, CloareTextFactura, rectf, StrFormat)

                    rectf = New RectangleF(nMarginX + 294, nMarginY + 220, 40, 40)
                    e.Graphics.DrawRectangle(CuloareLiniiFactura, Rectangle.Truncate(rectf))
                    e.Graphics.DrawString("U.M.", fMediu, CloareTextFactura, rectf, StrFormat)

                    rectf = New RectangleF(nMarginX + 334, nMarginY + 220, 80, 40)
                    e.Graphics.DrawRectangle(CuloareLiniiFactura, Rectangle.Truncate(rectf))
                    e.Graphics.DrawString("Cantitatea", fMediu, CloareTextFactura, rectf, StrFormat)

                    rectf = New RectangleF(nMarginX + 414, nMarginY + 220, 112, 40)
                    e.Graphics.DrawRectangle(CuloareLiniiFactura, Rectangle.Truncate(rectf))
                    e.Graphics.DrawString("Preţ unitar" + vbNewLine + "(fără T.V.A.)", fMediu, CloareTextFactura, rectf, StrFormat)

                    rectf = New RectangleF(nMarginX + 526, nMarginY + 220, 112, 40)
                    e.Graphics.DrawRectangle(CuloareLiniiFactura, Rectangle.Truncate(rectf))
                    e.Graphics.DrawString("Valoarea", fMediu, CloareTextFactura, rectf, StrFormat)

                    rectf = New RectangleF(nMarginX + 638, nMarginY + 220, 112, 40)
                    e.Graphics.DrawRectangle(CuloareLiniiFactura, Rectangle.Truncate(rectf))
                    e.Graphics.DrawString("Valoarea T.V.A.", fMediu, CloareTextFactura, rectf, StrFormat)

                    'Scriu "indexul" coloanelor
                    rectf = New RectangleF(nMarginX, nMarginY + 260, 40, 16)
                    e.Graphics.DrawRectangle(CuloareLiniiFactura, Rectangle.Truncate(rectf))
                    e.Graphics.DrawString("0", fMic, CloareTextFactura, rectf, StrFormat)

                    rectf = New RectangleF(nMarginX + 40, nMarginY + 260, 254, 16)
                    e.Graphics.DrawRectangle(CuloareLiniiFactura, Rectangle.Truncate(rectf))
                    e.Graphics.DrawString("1", fMic, CloareTextFactura, rectf, StrFormat)

                    rectf = New RectangleF(nMarginX + 294, nMarginY + 260, 40, 16)
                    e.Graphics.DrawRectangle(CuloareLiniiFactura, Rectangle.Truncate(rectf))
                    e.Graphics.DrawString("2", fMic, CloareTextFactura, rectf, StrFormat)

                    rectf = New RectangleF(nMarginX + 334, nMarginY + 260, 80, 16)
                    e.Graphics.DrawRectangle(CuloareLiniiFactura, Rectangle.Truncate(rectf))
                    e.Graphics.DrawString("3", fMic, CloareTextFactura, rectf, StrFormat)

                    rectf = New RectangleF(nMarginX + 414, nMarginY + 260, 112, 16)
                    e.Graphics.DrawRectangle(CuloareLiniiFactura, Rectangle.Truncate(rectf))
                    e.Graphics.DrawString("4", fMic, CloareTextFactura, rectf, StrFormat)

                    rectf = New RectangleF(nMarginX + 526, nMarginY + 260, 112, 16)
                    e.Graphics.DrawRectangle(CuloareLiniiFactura, Rectangle.Truncate(rectf))
                    ' The value column is numbered 5 in the single-rate layouts.
                    e.Graphics.DrawString("5 (3x4)", fMic, CloareTextFactura, rectf, StrFormat)

                    rectf = New RectangleF(nMarginX + 638, nMarginY + 260, 112, 16)
                    e.Graphics.DrawRectangle(CuloareLiniiFactura, Rectangle.Truncate(rectf))
                    e.Graphics.DrawString("6", fMic, CloareTextFactura, rectf, StrFormat)

                    'Scriu informatiile insotitoare (deasupra semnaturii)
                    Dim HeightDeasupraSemnatura As Integer
                    ' The column height takes the no-receipt values 573, 528 or 483, as in the
                    ' per-rate layout without a receipt.
                    If sDataScadenta <> "" Then
                        If aSettings.GetSetting("bSpatiuDubluMentiuni") <> "" Then
                            If CBool(aSettings.GetSetting("bSpatiuDubluMentiuni")) = True Then
                                HeightDeasupraSemnatura = 483
                            Else
                                HeightDeasupraSemnatura = 528
                            End If
                        Else
                            HeightDeasupraSemnatura = 528
                        End If
                    Else
                        HeightDeasupraSemnatura = 573
                    End If

                    rectf = New RectangleF(nMarginX, nMarginY + 276, 40, HeightDeasupraSemnatura)
                    e.Graphics.DrawRectangle(CuloareLiniiFactura, Rectangle.Truncate(rectf))

                    rectf = New RectangleF(nMarginX + 40, nMarginY + 276, 254, HeightDeasupraSemnatura)
                    e.Graphics.DrawRectangle(CuloareLiniiFactura, Rectangle.Truncate(rectf))

                    rectf = New RectangleF(nMarginX + 294, nMarginY + 276, 40, HeightDeasupraSemnatura)
                    e.Graphics.DrawRectangle(CuloareLiniiFactura, Rectangle.Truncate(rectf))

                    rectf = New RectangleF(nMarginX + 334, nMarginY + 276, 80, HeightDeasupraSemnatura)
                    e.Graphics.DrawRectangle(CuloareLiniiFactura, Rectangle.Truncate(rectf))

                    rectf = New RectangleF(nMarginX + 414, nMarginY + 276, 112, HeightDeasupraSemnatura)
                    e.Graphics.DrawRectangle(CuloareLiniiFactura, Rectangle.Truncate(rectf))

                    rectf = New RectangleF(nMarginX + 526, nMarginY + 276, 112, HeightDeasupraSemnatura)
                    e.Graphics.DrawRectangle(CuloareLiniiFactura, Rectangle.Truncate(rectf))

                    rectf = New RectangleF(nMarginX + 638, nMarginY + 276, 112, HeightDeasupraSemnatura)
                    e.Graphics.DrawRectangle(CuloareLiniiFactura, Rectangle.Truncate(rectf))

                    ' The list is loaded again on every page, after the frames are drawn.
                    Get_PS_Factura(DG.SelectedCells(37).Value.ToString)

                    Dim Line As Integer = 0
                    Dim arrArray() As String = CType(arr.ToArray(GetType(System.String)), String())
                    Dim nTotalLinii As Integer = arrArray.Length / 7

                    ' At the default height this gives 19, 17 or 16 rows a page, for the three
                    ' column heights.
                    Dim nRanduriPePagina As Integer = Math.Max(1, Int(HeightDeasupraSemnatura / nInaltimeLinie))
                    Dim stareGrafica = e.Graphics.Save()
                    ' The clip covers only this page's rows, inside the taller item box.
                    e.Graphics.SetClip(New RectangleF(nMarginX, nMarginY + 276, 750, nRanduriPePagina * nInaltimeLinie))
                    ' The shift moves earlier pages' rows above the clip; the clip itself stays
                    ' where it is on the page.
                    e.Graphics.TranslateTransform(0, -nPaginaCurenta * nRanduriPePagina * nInaltimeLinie)
                    ' Reset because the counter is shared by all layouts.
                    i = 1
                    Do
                        'Scriu numarul de ordine
                        StrFormat.Dispose()
                        StrFormat = New StringFormat(StringFormatFlags.NoClip)
                        StrFormat.Alignment = StringAlignment.Center
                        rectf = New RectangleF(nMarginX, nMarginY + 276 + (i - 1) * nInaltimeLinie, 40, nInaltimeLinie)
                        e.Graphics.DrawString(i.ToString, fMediu, CloareTextFactura, rectf, StrFormat)

                        'Scriu denumirea produsului/serviciului
                        StrFormat.Dispose()
                        StrFormat = New StringFormat(StringFormatFlags.NoClip)
                        StrFormat.Alignment = StringAlignment.Near
                        rectf = New RectangleF(nMarginX + 40, nMarginY + 276 + (i - 1) * nInaltimeLinie, 254, nInaltimeLinie)
                        ' The name is left aligned in the 254-wide column.
                        e.Graphics.DrawString(arrArray(Line), fMediu, CloareTextFactura, rectf, StrFormat)
                        Line = Line + 1 'Printez U.M.
                        StrFormat.Dispose()
                        StrFormat = New StringFormat(StringFormatFlags.NoClip)
                        StrFormat.Alignment = StringAlignment.Center
                        rectf = New RectangleF(nMarginX + 294, nMarginY + 276 + (i - 1) * nInaltimeLinie, 40, nInaltimeLinie)
                        e.Graphics.DrawString(arrArray(Line), fMediu, CloareTextFactura, rectf, StrFormat)
                        Line = Line + 1 'Printez Cantitatea
                        rectf = New RectangleF(nMarginX + 334, nMarginY + 276 + (i - 1) * nInaltimeLinie, 80, nInaltimeLinie)
                        ' The quantity is printed as stored text at 334.
                        e.Graphics.DrawString(arrArray(Line), fMediu, CloareTextFactura, rectf, StrFormat)
                        Line = Line + 1 'Printez Pretul unitar (fara TVA)
                        rectf = New RectangleF(nMarginX + 414, nMarginY + 276 + (i - 1) * nInaltimeLinie, 112, nInaltimeLinie)
                        If CDbl(DG.SelectedCells(28).Value.ToString) <> 1 Then
                            If bTiparesteDoarInLEI = True Then
                                ' In LEI-only mode the unit price is converted and rounded for
                                ' display only.
                                e.Graphics.DrawString((CDbl(arrArray(Line)) * CDbl(DG.SelectedCells(28).Value.ToString)).ToString(sZecimale), fMediu, CloareTextFactura, rectf, StrFormat)
                            Else
                                If bTiparesteEchivalentaLEI = True Then
                                    e.Graphics.DrawString(CDbl(arrArray(Line)).ToString(sZecimale) + " " + DG.SelectedCells(27).Value.ToString + vbNewLine + "[" + (CDbl(arrArray(Line)) * CDbl(DG.SelectedCells(28).Value.ToString)).ToString(sZecimale) + " LEI]", fMediu, CloareTextFactura, rectf, StrFormat)
                                Else
                                    e.Graphics.DrawString(CDbl(arrArray(Line)).ToString(sZecimale), fMediu, CloareTextFactura, rectf, StrFormat)
                                End If
                            End If
                        Else
                            e.Graphics.DrawString(CDbl(arrArray(Line)).ToString(sZecimale), fMediu, CloareTextFactura, rectf, StrFormat)
                        End If

                        Line = Line + 2
                        ' After these two steps Line is on the value, index 4.
                        Line = Line - 1 'Printez Valoarea (col. 3 x col. 4)
                        rectf = New RectangleF(nMarginX + 526, nMarginY + 276 + (i - 1) * nInaltimeLinie, 112, nInaltimeLinie)
                        If CDbl(DG.SelectedCells(28).Value.ToString) <> 1 Then
                            If bTiparesteDoarInLEI = True Then
                                ' Like the per-rate layout without a receipt, this one converts
                                ' the stored value directly. The single-rate layout with a receipt
                                ' instead multiplies the rounded unit price by the quantity.
                                e.Graphics.DrawString((CDbl(arrArray(Line)) * CDbl(DG.SelectedCells(28).Value.ToString)).ToString(sZecimale), fMediu, CloareTextFactura, rectf, StrFormat)
                            Else
                                If bTiparesteEchivalentaLEI = True Then
                                    e.Graphics.DrawString(CDbl(arrArray(Line)).ToString(sZecimale) + " " + DG.SelectedCells(27).Value.ToString + vbNewLine + "[" + (CDbl(arrArray(Line)) * CDbl(DG.SelectedCells(28).Value.ToString)).ToString(sZecimale) + " LEI]", fMediu, CloareTextFactura, rectf, StrFormat)
                                Else
                                    e.Graphics.DrawString(CDbl(arrArray(Line)).ToString(sZecimale), fMediu, CloareTextFactura, rectf, StrFormat)
                                End If
                            End If
                        Else
                            e.Graphics.DrawString(CDbl(arrArray(Line)).ToString(sZecimale), fMediu, CloareTextFactura, rectf, StrFormat)
                        End If

                        If CDbl(DG.SelectedCells(28).Value.ToString) <> 1 Then
                            ' The LEI subtotal adds each converted line value after rounding it
                            ' through sZecimale.
                            nTotalFaraTVA_LEI = nTotalFaraTVA_LEI + CDbl((CDbl(arrArray(Line)) * CDbl(DG.SelectedCells(28).Value.ToString)).ToString(sZecimale))
                        End If
                        ' The invoice-currency subtotal adds the stored value unrounded.
                        nTotalFaraTVA_Cota = nTotalFaraTVA_Cota + CDbl(arrArray(Line))

                        ' Two steps reach the stored VAT at index 6.
                        Line = Line + 2 'Printez Valoarea T.V.A.
                        rectf = New RectangleF(nMarginX + 638, nMarginY + 276 + (i - 1) * nInaltimeLinie, 112, nInaltimeLinie)
                        If CDbl(DG.SelectedCells(28).Value.ToString) <> 1 Then
                            If bTiparesteDoarInLEI = True Then
                                ' The LEI VAT figure follows each line's own label, not the single
                                ' rate printed above the table.
                                Select Case arrArray(Line - 1) 'Verific Cota TVA-ului
                                    Case "5%"
                                        e.Graphics.DrawString((CDbl(arrArray(Line - 2)) * CDbl(DG.SelectedCells(28).Value.ToString) * 0.05).ToString(sZecimale), fMediu, CloareTextFactura, rectf, StrFormat)
                                        nTotalTVA_LEI = nTotalTVA_LEI + CDbl(arrArray(Line - 2)) * CDbl(DG.SelectedCells(28).Value.ToString) * 0.05
                                    Case "9%"
                                        e.Graphics.DrawString((CDbl(arrArray(Line - 2)) * CDbl(DG.SelectedCells(28).Value.ToString) * 0.09).ToString(sZecimale), fMediu, CloareTextFactura, rectf, StrFormat)
                                        nTotalTVA_LEI = nTotalTVA_LEI + CDbl(arrArray(Line - 2)) * CDbl(DG.SelectedCells(28).Value.ToString) * 0.09
                                    Case "19%"
                                        e.Graphics.DrawString((CDbl(arrArray(Line - 2)) * CDbl(DG.SelectedCells(28).Value.ToString) * 0.19).ToString(sZecimale), fMediu, CloareTextFactura, rectf, StrFormat)
                                        nTotalTVA_LEI = nTotalTVA_LEI + CDbl(arrArray(Line - 2)) * CDbl(DG.SelectedCells(28).Value.ToString) * 0.19
                                    Case "20%"
                                        e.Graphics.DrawString((CDbl(arrArray(Line - 2)) * CDbl(DG.SelectedCells(28).Value.ToString) * 0.2).ToString(sZecimale), fMediu, CloareTextFactura, rectf, StrFormat)
                                        nTotalTVA_LEI = nTotalTVA_LEI + CDbl(arrArray(Line - 2)) * CDbl(DG.SelectedCells(28).Value.ToString) * 0.2
                                    Case "24%"
                                        e.Graphics.DrawString((CDbl(arrArray(Line - 2)) * CDbl(DG.SelectedCells(28).Value.ToString) * 0.24).ToString(sZecimale), fMediu, CloareTextFactura, rectf, StrFormat)
                                        nTotalTVA_LEI = nTotalTVA_LEI + CDbl(arrArray(Line - 2)) * CDbl(DG.SelectedCells(28).Value.ToString) * 0.24
                                    ' A label not listed converts the stored VAT instead.
                                    Case Else
                                        e.Graphics.DrawString((CDbl(arrArray(Line)) * CDbl(DG.SelectedCells(28).Value.ToString)).ToString(sZecimale), fMediu, CloareTextFactura, rectf, StrFormat)
                                        nTotalTVA_LEI = nTotalTVA_LEI + CDbl(arrArray(Line)) * CDbl(DG.SelectedCells(28).Value.ToString)
                                End Select
                            Else
                                If bTiparesteEchivalentaLEI = True Then
                                    Select Case arrArray(Line - 1) 'Verific Cota TVA-ului
                                        Case "5%"
                                            e.Graphics.DrawString(CDbl(arrArray(Line)).ToString(sZecimale) + " " + DG.SelectedCells(27).Value.ToString + vbNewLine + "[" + (CDbl(arrArray(Line - 2)) * CDbl(DG.SelectedCells(28).Value.ToString) * 0.05).ToString(sZecimale) + " LEI]", fMediu, CloareTextFactura, rectf, StrFormat)
                                            nTotalTVA_LEI = nTotalTVA_LEI + CDbl(arrArray(Line - 2)) * CDbl(DG.SelectedCells(28).Value.ToString) * 0.05
                                        Case "9%"
                                            e.Graphics.DrawString(CDbl(arrArray(Line)).ToString(sZecimale) + " " + DG.SelectedCells(27).Value.ToString + vbNewLine + "[" + (CDbl(arrArray(Line - 2)) * CDbl(DG.SelectedCells(28).Value.ToString) * 0.09).ToString(sZecimale) + " LEI]", fMediu, CloareTextFactura, rectf, StrFormat)
                                            nTotalTVA_LEI = nTotalTVA_LEI + CDbl(arrArray(Line - 2)) * CDbl(DG.SelectedCells(28).Value.ToString) * 0.09
                                        Case "19%"
                                            e.Graphics.DrawString(CDbl(arrArray(Line)).ToString(sZecimale) + " " + DG.SelectedCells(27).Value.ToString + vbNewLine + "[" + (CDbl(arrArray(Line - 2)) * CDbl(DG.SelectedCells(28).Value.ToString) * 0.19).ToString(sZecimale) + " LEI]", fMediu, CloareTextFactura, rectf, StrFormat)
                                            nTotalTVA_LEI = nTotalTVA_LEI + CDbl(arrArray(Line - 2)) * CDbl(DG.SelectedCells(28).Value.ToString) * 0.19
                                        Case "20%"
                                            e.Graphics.DrawString(CDbl(arrArray(Line)).ToString(sZecimale) + " " + DG.SelectedCells(27).Value.ToString + vbNewLine + "[" + (CDbl(arrArray(Line - 2)) * CDbl(DG.SelectedCells(28).Value.ToString) * 0.2).ToString(sZecimale) + " LEI]", fMediu, CloareTextFactura, rectf, StrFormat)
                                            nTotalTVA_LEI = nTotalTVA_LEI + CDbl(arrArray(Line - 2)) * CDbl(DG.SelectedCells(28).Value.ToString) * 0.2
                                        Case "24%"
                                            e.Graphics.DrawString(CDbl(arrArray(Line)).ToString(sZecimale) + " " + DG.SelectedCells(27).Value.ToString + vbNewLine + "[" + (CDbl(arrArray(Line - 2)) * CDbl(DG.SelectedCells(28).Value.ToString) * 0.24).ToString(sZecimale) + " LEI]", fMediu, CloareTextFactura, rectf, StrFormat)
                                            nTotalTVA_LEI = nTotalTVA_LEI + CDbl(arrArray(Line - 2)) * CDbl(DG.SelectedCells(28).Value.ToString) * 0.24
                                        Case Else
                                            e.Graphics.DrawString(CDbl(arrArray(Line)).ToString(sZecimale) + " " + DG.SelectedCells(27).Value.ToString + vbNewLine + "[" + (CDbl(arrArray(Line)) * CDbl(DG.SelectedCells(28).Value.ToString)).ToString(sZecimale) + " LEI]", fMediu, CloareTextFactura, rectf, StrFormat)
                                            nTotalTVA_LEI = nTotalTVA_LEI + CDbl(arrArray(Line)) * CDbl(DG.SelectedCells(28).Value.ToString)
                                    End Select
                                Else
                                    e.Graphics.DrawString(CDbl(arrArray(Line)).ToString(sZecimale), fMediu, CloareTextFactura, rectf, StrFormat)
                                End If
                            End If
                        Else
                            e.Graphics.DrawString(CDbl(arrArray(Line)).ToString(sZecimale), fMediu, CloareTextFactura, rectf, StrFormat)
                        End If

                        ' The VAT total in the invoice currency adds the stored VAT value.
                        nTotalTVA_Cota = nTotalTVA_Cota + CDbl(arrArray(Line))

                        ' This moves Line to the first string of the next group.
                        Line = Line + 1

                        If aSettings.GetSetting("bLinieDespartitoare") <> "" Then
                            If CBool(aSettings.GetSetting("bLinieDespartitoare")) = True Then
                                e.Graphics.DrawLine(CuloareLiniiFactura, nMarginX, nMarginY + 276 + ((i - 1) * nInaltimeLinie), nMarginX + 750, nMarginY + 276 + ((i - 1) * nInaltimeLinie))
                            End If
                        End If

                        i = i + 1
                    Loop Until i > nTotalLinii
                    ' Restore returns to the plain page before the notes and footer.
                    e.Graphics.Restore(stareGrafica)
                    ' HasMorePages stays set while rows remain past this page's share.
                    e.HasMorePages = nTotalLinii > (nPaginaCurenta + 1) * nRanduriPePagina

                    GeneralTotal = nTotalFaraTVA_Cota + nTotalTVA_Cota
                    GeneralTotalLEI = nTotalFaraTVA_LEI + nTotalTVA_LEI

                    StrFormat.Alignment = StringAlignment.Near
                    If sDataScadenta <> "" Then
                        Dim nInaltimeMentiuni As Integer = 45
                        If aSettings.GetSetting("bSpatiuDubluMentiuni") <> "" Then
                            If CBool(aSettings.GetSetting("bSpatiuDubluMentiuni")) = True Then
                                nInaltimeMentiuni = 90
                            End If
                        End If
                        ' The notes box sits directly above the signature start at 849.
                        rectf = New RectangleF(nMarginX, nMarginY + nY - nInaltimeMentiuni, 750, nInaltimeMentiuni)
                        e.Graphics.DrawRectangle(CuloareLiniiFactura, Rectangle.Truncate(rectf))
                        e.Graphics.DrawString(sDataScadenta, fMediu, CloareTextFactura, rectf, StrFormat)
                    End If 'If sDataScadenta <> ""

                    ' The stamp image is drawn first so that its frame and caption print over it.
                    e.Graphics.DrawImage(InfoFirma.GetImageFromDatabase("SemnaturaStampila"), New RectangleF(nMarginX, nMarginY + nY, 140, 136))
                    rectf = New RectangleF(nMarginX, nMarginY + nY, 140, 136) 'Semnatura si stampila furnizorului
                    e.Graphics.DrawRectangle(CuloareLiniiFactura, Rectangle.Truncate(rectf))
                    e.Graphics.DrawString("Semnătura şi ştampila furnizorului", fMediu, CloareTextFactura, rectf, StrFormat)

                    rectf = New RectangleF(nMarginX, nMarginY + nY + 83, 140, 53) 'Intocmit de
                    e.Graphics.DrawString("Întocmit de:" + vbNewLine + DG.SelectedCells(29).Value.ToString + vbNewLine + DG.SelectedCells(30).Value.ToString + " seria " + DG.SelectedCells(31).Value.ToString + " nr. " + DG.SelectedCells(32).Value.ToString + " CNP: " + DG.SelectedCells(33).Value.ToString, fMic, CloareTextFactura, rectf, StrFormat)

                    rectf = New RectangleF(nMarginX + 140, nMarginY + nY, 274, 136) 'Informatii privind expeditia
                    e.Graphics.DrawRectangle(CuloareLiniiFactura, Rectangle.Truncate(rectf))
                    If (aSettings.GetSetting("bTiparesteInfoExpeditie") = "") OrElse (CBool(aSettings.GetSetting("bTiparesteInfoExpeditie")) = True) Then
                        e.Graphics.DrawString("Date privind expediţia" + vbNewLine + "Numele delegatului " + DG.SelectedCells(12).Value.ToString + vbNewLine + "B.I./C.I. seria " + DG.SelectedCells(13).Value.ToString + " nr. " + DG.SelectedCells(14).Value.ToString + vbNewLine + "eliberat(ă) de " + DG.SelectedCells(15).Value.ToString + vbNewLine + "Mijlocul de transport " + DG.SelectedCells(16).Value.ToString + " nr. " + DG.SelectedCells(17).Value.ToString + vbNewLine + "Expedierea s-a făcut în prezenţa noastră la" + vbNewLine + "data de " + Format(DG.SelectedCells(18).Value, "dd.MM.yyyy HH:mm"), fMediu, CloareTextFactura, rectf, StrFormat)
                    End If

                    rectf = New RectangleF(nMarginX + 414, nMarginY + nY, 112, 68) 'Total
                    e.Graphics.DrawRectangle(CuloareLiniiFactura, Rectangle.Truncate(rectf))
                    e.Graphics.DrawString("Total", fMediu, CloareTextFactura, rectf, StrFormat)
                    rectf = New RectangleF(nMarginX + 414, nMarginY + nY + 68, 112, 68) 'Semnatura de primire
                    e.Graphics.DrawRectangle(CuloareLiniiFactura, Rectangle.Truncate(rectf))
                    e.Graphics.DrawString("Semnătura de primire", fMediu, CloareTextFactura, rectf, StrFormat)

                    StrFormat.Alignment = StringAlignment.Center
                    rectf = New RectangleF(nMarginX + 526, nMarginY + nY, 112, 68)
                    e.Graphics.DrawRectangle(CuloareLiniiFactura, Rectangle.Truncate(rectf))
                    If CDbl(DG.SelectedCells(28).Value.ToString) <> 1 Then
                        If bTiparesteDoarInLEI = True Then
                            e.Graphics.DrawString(nTotalFaraTVA_LEI.ToString(sZecimale), fMediu, CloareTextFactura, rectf, StrFormat)
                        Else
                            If bTiparesteEchivalentaLEI = True Then
                                e.Graphics.DrawString(nTotalFaraTVA_Cota.ToString(sZecimale) + " " + DG.SelectedCells(27).Value.ToString + vbNewLine + "[" + nTotalFaraTVA_LEI.ToString(sZecimale) + " LEI]", fMediu, CloareTextFactura, rectf, StrFormat)
                            Else
                                e.Graphics.DrawString(nTotalFaraTVA_Cota.ToString(sZecimale), fMediu, CloareTextFactura, rectf, StrFormat)
                            End If
                        End If
                    Else
                        e.Graphics.DrawString(nTotalFaraTVA_Cota.ToString(sZecimale), fMediu, CloareTextFactura, rectf, StrFormat)
                    End If

                    rectf = New RectangleF(nMarginX + 638, nMarginY + nY, 112, 68)
                    e.Graphics.DrawRectangle(CuloareLiniiFactura, Rectangle.Truncate(rectf))
                    If CDbl(DG.SelectedCells(28).Value.ToString) <> 1 Then
                        If bTiparesteDoarInLEI = True Then
                            e.Graphics.DrawString(nTotalTVA_LEI.ToString(sZecimale), fMediu, CloareTextFactura, rectf, StrFormat)
                        Else
                            If bTiparesteEchivalentaLEI = True Then
                                e.Graphics.DrawString(nTotalTVA_Cota.ToString(sZecimale) + " " + DG.SelectedCells(27).Value.ToString + vbNewLine + "[" + nTotalTVA_LEI.ToString(sZecimale) + " LEI]", fMediu, CloareTextFactura, rectf, StrFormat)
                            Else
                                e.Graphics.DrawString(nTotalTVA_Cota.ToString(sZecimale), fMediu, CloareTextFactura, rectf, StrFormat)
                            End If
                        End If
                    Else
                        e.Graphics.DrawString(nTotalTVA_Cota.ToString(sZecimale), fMediu, CloareTextFactura, rectf, StrFormat)
                    End If

                    rectf = New RectangleF(nMarginX + 526, nMarginY + nY + 68, 224, 68) 'Total de plata (col. 5 + col. 6)
                    e.Graphics.DrawRectangle(CuloareLiniiFactura, Rectangle.Truncate(rectf))
                    ' The caption numbers match this layout's index row, where value is 5 and VAT
                    ' is 6.
                    e.Graphics.DrawString("Total de plată (col. 5 + col. 6)", fMediu, CloareTextFactura, rectf, StrFormat)
                    rectf = New RectangleF(nMarginX + 526, nMarginY + nY + 88, 224, 48)
                    If CDbl(DG.SelectedCells(28).Value.ToString) <> 1 Then
                        If bTiparesteDoarInLEI = True Then
                            ' In LEI-only mode the payable total is GeneralTotalLEI.
                            e.Graphics.DrawString(GeneralTotalLEI.ToString(sZecimale), fTotal, CloareTextFactura, rectf, StrFormat)
                        Else
                            If bTiparesteEchivalentaLEI = True Then
                                e.Graphics.DrawString(GeneralTotal.ToString(sZecimale) + " " + DG.SelectedCells(27).Value.ToString + vbNewLine + "[" + GeneralTotalLEI.ToString(sZecimale) + " LEI]", fTotal, CloareTextFactura, rectf, StrFormat)
                            Else
                                e.Graphics.DrawString(GeneralTotal.ToString(sZecimale), fTotal, CloareTextFactura, rectf, StrFormat)
                            End If
                        End If
                    Else
                        ' At rate 1 the payable total is GeneralTotal.
                        e.Graphics.DrawString(GeneralTotal.ToString(sZecimale), fTotal, CloareTextFactura, rectf, StrFormat)
                    End If

                    StrFormat.Alignment = StringAlignment.Near
                End If
            End If
        Else 'Neplatitor de TVA
            ' The non-payer layout with a receipt uses the same 628 start as the VAT layouts with
            ' a receipt, so the receipt position below stays the same for every layout.
            If CBool(DG.SelectedCells(23).Value) = True Then
                nY = 628 'punctul unde incepe semnatura
                'Scriu header-ul tabelului
                rectf = New RectangleF(nMarginX, nMarginY + 220, 40, 40)
                e.Graphics.DrawRectangle(CuloareLiniiFactura, Rectangle.Truncate(rectf))
                ' The non-payer layouts have six columns, and cell 37 is not used to pick a rate
                ' layout here.
                e.Graphics.DrawString("Nr. crt.", fMediu, CloareTextFactura, rectf, StrFormat)

                ' Non-payer columns are 40 + 362 + 40 + 84 + 112 + 112 = 750. The name column
                ' absorbs the two VAT columns (142 + 224 = 366), minus the 4 units that widen the
                ' quantity column from 80 to 84.
                rectf = New RectangleF(nMarginX + 40, nMarginY + 220, 362, 40)
                e.Graphics.DrawRectangle(CuloareLiniiFactura, Rectangle.Truncate(rectf))
                ' The name column is 362 wide from 40, the widest of the three name widths.
                e.Graphics.DrawString("Denumirea produselor" + vbNewLine + "sau a serviciilor", fMediu, CloareTextFactura, rectf, StrFormat)

                rectf = New RectangleF(nMarginX + 402, nMarginY + 220, 40, 40)
                e.Graphics.DrawRectangle(CuloareLiniiFactura, Rectangle.Truncate(rectf))
                ' The unit column moves to 402, after the wide name column.
                e.Graphics.DrawString("U.M.", fMediu, CloareTextFactura, rectf, StrFormat)

                rectf = New RectangleF(nMarginX + 442, nMarginY + 220, 84, 40)
                e.Graphics.DrawRectangle(CuloareLiniiFactura, Rectangle.Truncate(rectf))
                ' The quantity column is 84 wide here, four units more than in the VAT layouts.
                e.Graphics.DrawString("Cantitatea", fMediu, CloareTextFactura, rectf, StrFormat)

                rectf = New RectangleF(nMarginX + 526, nMarginY + 220, 112, 40)
                e.Graphics.DrawRectangle(CuloareLiniiFactura, Rectangle.Truncate(rectf))
                ' A non-payer's price carries no "(fără T.V.A.)" note, and the value is the last
                ' column; there are no VAT columns to total.
                e.Graphics.DrawString("Preţ unitar", fMediu, CloareTextFactura, rectf, StrFormat)

                rectf = New RectangleF(nMarginX + 638, nMarginY + 220, 112, 40)
                e.Graphics.DrawRectangle(CuloareLiniiFactura, Rectangle.Truncate(rectf))
                ' The value is the last column here, 638 to 750, where the VAT layouts have their
                ' VAT column.
                e.Graphics.DrawString("Valoarea", fMediu, CloareTextFactura, rectf, StrFormat)

                'Scriu "indexul" coloanelor
                rectf = New RectangleF(nMarginX, nMarginY + 260, 40, 16)
                e.Graphics.DrawRectangle(CuloareLiniiFactura, Rectangle.Truncate(rectf))
                e.Graphics.DrawString("0", fMic, CloareTextFactura, rectf, StrFormat)

                rectf = New RectangleF(nMarginX + 40, nMarginY + 260, 362, 16)
                e.Graphics.DrawRectangle(CuloareLiniiFactura, Rectangle.Truncate(rectf))
                e.Graphics.DrawString("1", fMic, CloareTextFactura, rectf, StrFormat)

                rectf = New RectangleF(nMarginX + 402, nMarginY + 260, 40, 16)
                e.Graphics.DrawRectangle(CuloareLiniiFactura, Rectangle.Truncate(rectf))
                e.Graphics.DrawString("2", fMic, CloareTextFactura, rectf, StrFormat)

                rectf = New RectangleF(nMarginX + 442, nMarginY + 260, 84, 16)
                e.Graphics.DrawRectangle(CuloareLiniiFactura, Rectangle.Truncate(rectf))
                e.Graphics.DrawString("3", fMic, CloareTextFactura, rectf, StrFormat)

                rectf = New RectangleF(nMarginX + 526, nMarginY + 260, 112, 16)
                e.Graphics.DrawRectangle(CuloareLiniiFactura, Rectangle.Truncate(rectf))
                e.Graphics.DrawString("4", fMic, CloareTextFactura, rectf, StrFormat)

                rectf = New RectangleF(nMarginX + 638, nMarginY + 260, 112, 16)
                e.Graphics.DrawRectangle(CuloareLiniiFactura, Rectangle.Truncate(rectf))
                ' The value column carries index 5 and the '3x4' note, as in the single-rate
                ' layouts.
                e.Graphics.DrawString("5 (3x4)", fMic, CloareTextFactura, rectf, StrFormat)

                'Scriu informatiile insotitoare (deasupra semnaturii)
                Dim HeightDeasupraSemnatura As Integer
                ' The column height takes the with-receipt values 352, 307 or 262, because the
                ' signature starts at 628.
                If sDataScadenta <> "" Then
                    If aSettings.GetSetting("bSpatiuDubluMentiuni") <> "" Then
                        If CBool(aSettings.GetSetting("bSpatiuDubluMentiuni")) = True Then
                            HeightDeasupraSemnatura = 262
                        Else
                            HeightDeasupraSemnatura = 307
                        End If
                    Else
                        HeightDeasupraSemnatura = 307
                    End If
                Else
                    HeightDeasupraSemnatura = 352
                End If

                ' Six body boxes are drawn here, all ending at the shared bottom edge.
                rectf = New RectangleF(nMarginX, nMarginY + 276, 40, HeightDeasupraSemnatura)
                e.Graphics.DrawRectangle(CuloareLiniiFactura, Rectangle.Truncate(rectf))

                rectf = New RectangleF(nMarginX + 40, nMarginY + 276, 362, HeightDeasupraSemnatura)
                e.Graphics.DrawRectangle(CuloareLiniiFactura, Rectangle.Truncate(rectf))

                rectf = New RectangleF(nMarginX + 402, nMarginY + 276, 40, HeightDeasupraSemnatura)
                e.Graphics.DrawRectangle(CuloareLiniiFactura, Rectangle.Truncate(rectf))

                rectf = New RectangleF(nMarginX + 442, nMarginY + 276, 84, HeightDeasupraSemnatura)
                e.Graphics.DrawRectangle(CuloareLiniiFactura, Rectangle.Truncate(rectf))

                rectf = New RectangleF(nMarginX + 526, nMarginY + 276, 112, HeightDeasupraSemnatura)
                e.Graphics.DrawRectangle(CuloareLiniiFactura, Rectangle.Truncate(rectf))

                rectf = New RectangleF(nMarginX + 638, nMarginY + 276, 112, HeightDeasupraSemnatura)
                e.Graphics.DrawRectangle(CuloareLiniiFactura, Rectangle.Truncate(rectf))

                ' The list is loaded on every page, after the frames are drawn.
                Get_PS_Factura(DG.SelectedCells(37).Value.ToString)

                ' Non-payer lists keep the 7-string groups. Indices 5 and 6 are present but
                ' unread, and they are skipped below so that Line stays aligned.
                Dim Line As Integer = 0
                ' The same seven-string groups are used as in the VAT layouts.
                Dim arrArray() As String = CType(arr.ToArray(GetType(System.String)), String())
                Dim nTotalLinii As Integer = arrArray.Length / 7

                ' At the default height this gives 11, 10 or 8 rows a page, for the three column
                ' heights.
                Dim nRanduriPePagina As Integer = Math.Max(1, Int(HeightDeasupraSemnatura / nInaltimeLinie))
                Dim stareGrafica = e.Graphics.Save()
                ' The clip covers only this page's rows.
                e.Graphics.SetClip(New RectangleF(nMarginX, nMarginY + 276, 750, nRanduriPePagina * nInaltimeLinie))
                ' The shift moves earlier pages' rows above the clip.
                e.Graphics.TranslateTransform(0, -nPaginaCurenta * nRanduriPePagina * nInaltimeLinie)
                ' Reset because the counter is shared by all layouts.
                i = 1
                Do
                    'Scriu numarul de ordine
                    StrFormat.Dispose()
                    StrFormat = New StringFormat(StringFormatFlags.NoClip)
                    StrFormat.Alignment = StringAlignment.Center
                    rectf = New RectangleF(nMarginX, nMarginY + 276 + (i - 1) * nInaltimeLinie, 40, nInaltimeLinie)
                    e.Graphics.DrawString(i.ToString, fMediu, CloareTextFactura, rectf, StrFormat)

                    'Scriu denumirea produsului/serviciului
                    StrFormat.Dispose()
                    StrFormat = New StringFormat(StringFormatFlags.NoClip)
                    StrFormat.Alignment = StringAlignment.Near
                    rectf = New RectangleF(nMarginX + 40, nMarginY + 276 + (i - 1) * nInaltimeLinie, 362, nInaltimeLinie)
                    ' The name is left aligned in the 362-wide column.
                    e.Graphics.DrawString(arrArray(Line), fMediu, CloareTextFactura, rectf, StrFormat)
                    Line = Line + 1 'Printez U.M.
                    StrFormat.Dispose()
                    StrFormat = New StringFormat(StringFormatFlags.NoClip)
                    StrFormat.Alignment = StringAlignment.Center
                    rectf = New RectangleF(nMarginX + 402, nMarginY + 276 + (i - 1) * nInaltimeLinie, 40, nInaltimeLinie)
                    e.Graphics.DrawString(arrArray(Line), fMediu, CloareTextFactura, rectf, StrFormat)
                    Line = Line + 1 'Printez Cantitatea
                    rectf = New RectangleF(nMarginX + 442, nMarginY + 276 + (i - 1) * nInaltimeLinie, 84, nInaltimeLinie)
                    ' The quantity is printed as stored text in the 84-wide column.
                    e.Graphics.DrawString(arrArray(Line), fMediu, CloareTextFactura, rectf, StrFormat)
                    Line = Line + 1 'Printez Pretul unitar
                    ' The price cell is 526 to 638 in the non-payer layouts.
                    rectf = New RectangleF(nMarginX + 526, nMarginY + 276 + (i - 1) * nInaltimeLinie, 112, nInaltimeLinie)
                    If CDbl(DG.SelectedCells(28).Value.ToString) <> 1 Then
                        If bTiparesteDoarInLEI = True Then
                            ' In LEI-only mode the unit price is converted and rounded for display
                            ' only.
                            e.Graphics.DrawString((CDbl(arrArray(Line)) * CDbl(DG.SelectedCells(28).Value.ToString)).ToString(sZecimale), fMediu, CloareTextFactura, rectf, StrFormat)
                        Else
                            If bTiparesteEchivalentaLEI = True Then
                                e.Graphics.DrawString(CDbl(arrArray(Line)).ToString(sZecimale) + " " + DG.SelectedCells(27).Value.ToString + vbNewLine + "[" + (CDbl(arrArray(Line)) * CDbl(DG.SelectedCells(28).Value.ToString)).ToString(sZecimale) + " LEI]", fMediu, CloareTextFactura, rectf, StrFormat)
                            Else
                                e.Graphics.DrawString(CDbl(arrArray(Line)).ToString(sZecimale), fMediu, CloareTextFactura, rectf, StrFormat)
                            End If
                        End If
                    Else
                        e.Graphics.DrawString(CDbl(arrArray(Line)).ToString(sZecimale), fMediu, CloareTextFactura, rectf, StrFormat)
                    End If

                    ' One step moves from the price to the value at index 4, because there is no
                    ' rate column to draw first.
                    Line = Line + 1 'Printez Valoarea
                    ' The value cell is the last column, 638 to 750.
                    rectf = New RectangleF(nMarginX + 638, nMarginY + 276 + (i - 1) * nInaltimeLinie, 112, nInaltimeLinie)
                    If CDbl(DG.SelectedCells(28).Value.ToString) <> 1 Then
                        If bTiparesteDoarInLEI = True Then
                            ' In LEI-only mode the value is the stored value times the rate, not
                            ' rebuilt from price and quantity.
                            e.Graphics.DrawString((CDbl(arrArray(Line)) * CDbl(DG.SelectedCells(28).Value.ToString)).ToString(sZecimale), fMediu, CloareTextFactura, rectf, StrFormat)
                        Else
                            If bTiparesteEchivalentaLEI = True Then
                                e.Graphics.DrawString(CDbl(arrArray(Line)).ToString(sZecimale) + " " + DG.SelectedCells(27).Value.ToString + vbNewLine + "[" + (CDbl(arrArray(Line)) * CDbl(DG.SelectedCells(28).Value.ToString)).ToString(sZecimale) + " LEI]", fMediu, CloareTextFactura, rectf, StrFormat)
                            Else
                                e.Graphics.DrawString(CDbl(arrArray(Line)).ToString(sZecimale), fMediu, CloareTextFactura, rectf, StrFormat)
                            End If
                        End If
                    Else
                        e.Graphics.DrawString(CDbl(arrArray(Line)).ToString(sZecimale), fMediu, CloareTextFactura, rectf, StrFormat)
                    End If

                    If CDbl(DG.SelectedCells(28).Value.ToString) <> 1 Then
                        ' A non-payer has no VAT, so each line's rounded LEI value goes straight
                        ' into GeneralTotalLEI. nTotalFaraTVA_LEI and nTotalTVA_LEI stay 0 in
                        ' these layouts.
                        GeneralTotalLEI = GeneralTotalLEI + CDbl((CDbl(arrArray(Line)) * CDbl(DG.SelectedCells(28).Value.ToString)).ToString(sZecimale))
                    End If
                    ' The invoice-currency subtotal adds the stored value unrounded; it is also
                    ' the whole payable amount here.
                    nTotalFaraTVA_Cota = nTotalFaraTVA_Cota + CDbl(arrArray(Line))

                    ' These steps skip the rate and VAT strings (indices 5 and 6), so Line ends on
                    ' index 7, the start of the next group.
                    Line = Line + 1
                    nTotalTVA_Cota = nTotalTVA_Cota + 0
                    Line = Line + 2

                    If aSettings.GetSetting("bLinieDespartitoare") <> "" Then
                        If CBool(aSettings.GetSetting("bLinieDespartitoare")) = True Then
                            ' The separator is drawn at the row's top edge, inside the clip.
                            e.Graphics.DrawLine(CuloareLiniiFactura, nMarginX, nMarginY + 276 + ((i - 1) * nInaltimeLinie), nMarginX + 750, nMarginY + 276 + ((i - 1) * nInaltimeLinie))
                        End If
                    End If

                    i = i + 1
                Loop Until i > nTotalLinii
                ' Restore returns to the plain page before the notes and footer.
                e.Graphics.Restore(stareGrafica)
                ' HasMorePages stays set while rows remain past this page's share.
                e.HasMorePages = nTotalLinii > (nPaginaCurenta + 1) * nRanduriPePagina

                ' With nothing added for VAT, GeneralTotal equals nTotalFaraTVA_Cota.
                GeneralTotal = nTotalFaraTVA_Cota + nTotalTVA_Cota

                StrFormat.Alignment = StringAlignment.Near
                If sDataScadenta <> "" Then
                    Dim nInaltimeMentiuni As Integer = 45
                    If aSettings.GetSetting("bSpatiuDubluMentiuni") <> "" Then
                        If CBool(aSettings.GetSetting("bSpatiuDubluMentiuni")) = True Then
                            nInaltimeMentiuni = 90
                        End If
                    End If
                    ' The notes box sits directly above the signature start at 628.
                    rectf = New RectangleF(nMarginX, nMarginY + nY - nInaltimeMentiuni, 750, nInaltimeMentiuni)
                    e.Graphics.DrawRectangle(CuloareLiniiFactura, Rectangle.Truncate(rectf))
                    e.Graphics.DrawString(sDataScadenta, fMediu, CloareTextFactura, rectf, StrFormat)
                End If 'If sDataScadenta <> ""

                ' The stamp image is drawn first so that its frame and caption print over it.
                e.Graphics.DrawImage(InfoFirma.GetImageFromDatabase("SemnaturaStampila"), New RectangleF(nMarginX, nMarginY + nY, 140, 136))
                rectf = New RectangleF(nMarginX, nMarginY + nY, 140, 136) 'Semnatura si stampila furnizorului
                e.Graphics.DrawRectangle(CuloareLiniiFactura, Rectangle.Truncate(rectf))
                e.Graphics.DrawString("Semnătura şi ştampila furnizorului", fMediu, CloareTextFactura, rectf, StrFormat)

                rectf = New RectangleF(nMarginX, nMarginY + nY + 83, 140, 53) 'Intocmit de
                e.Graphics.DrawString("Întocmit de:" + vbNewLine + DG.SelectedCells(29).Value.ToString + vbNewLine + DG.SelectedCells(30).Value.ToString + " seria " + DG.SelectedCells(31).Value.ToString + " nr. " + DG.SelectedCells(32).Value.ToString + " CNP: " + DG.SelectedCells(33).Value.ToString, fMic, CloareTextFactura, rectf, StrFormat)

                rectf = New RectangleF(nMarginX + 140, nMarginY + nY, 274, 136) 'Informatii privind expeditia
                e.Graphics.DrawRectangle(CuloareLiniiFactura, Rectangle.Truncate(rectf))
                ' An empty setting prints the shipping text; the frame is drawn either way.
                If (aSettings.GetSetting("bTiparesteInfoExpeditie") = "") OrElse (CBool(aSettings.GetSetting("bTiparesteInfoExpeditie")) = True) Then
                    e.Graphics.DrawString("Date privind expediţia" + vbNewLine + "Numele delegatului " + DG.SelectedCells(12).Value.ToString + vbNewLine + "B.I./C.I. seria " + DG.SelectedCells(13).Value.ToString + " nr. " + DG.SelectedCells(14).Value.ToString + vbNewLine + "eliberat(ă) de " + DG.SelectedCells(15).Value.ToString + vbNewLine + "Mijlocul de transport " + DG.SelectedCells(16).Value.ToString + " nr. " + DG.SelectedCells(17).Value.ToString + vbNewLine + "Expedierea s-a făcut în prezenţa noastră la" + vbNewLine + "data de " + Format(DG.SelectedCells(18).Value, "dd.MM.yyyy HH:mm"), fMediu, CloareTextFactura, rectf, StrFormat)
                End If

                ' The non-payer layout has no 'Total' row. The receipt-signature box spans 414 to
                ' 638, and the payable box takes the last column at full height.
                rectf = New RectangleF(nMarginX + 414, nMarginY + nY, 224, 136)
                e.Graphics.DrawRectangle(CuloareLiniiFactura, Rectangle.Truncate(rectf))
                e.Graphics.DrawString("Semnătura de primire", fMediu, CloareTextFactura, rectf, StrFormat)

                StrFormat.Alignment = StringAlignment.Center
                ' The payable box takes the last column at the full 136 height, directly under the
                ' 'Valoarea' column, so the single total lines up with the line values.
                rectf = New RectangleF(nMarginX + 638, nMarginY + nY, 112, 136)
                e.Graphics.DrawRectangle(CuloareLiniiFactura, Rectangle.Truncate(rectf))
                ' The caption sits at the top of the box; the amount rectangle starts 20 units
                ' lower.
                e.Graphics.DrawString("Total de plată", fMediu, CloareTextFactura, rectf, StrFormat)
                ' The amount starts 20 units below the top of the box, so it prints under the
                ' 'Total de plată' caption.
                rectf = New RectangleF(nMarginX + 638, nMarginY + nY + 20, 112, 48)
                If CDbl(DG.SelectedCells(28).Value.ToString) <> 1 Then
                    If bTiparesteDoarInLEI = True Then
                        ' In LEI-only mode the total is the sum of the rounded LEI line values
                        ' added inside the loop.
                        e.Graphics.DrawString(GeneralTotalLEI.ToString(sZecimale), fTotal, CloareTextFactura, rectf, StrFormat)
                    Else
                        If bTiparesteEchivalentaLEI = True Then
                            ' Equivalence mode shows the invoice-currency total with the code and
                            ' the LEI total in brackets.
                            e.Graphics.DrawString(GeneralTotal.ToString(sZecimale) + " " + DG.SelectedCells(27).Value.ToString + vbNewLine + "[" + GeneralTotalLEI.ToString(sZecimale) + " LEI]", fTotal, CloareTextFactura, rectf, StrFormat)
                        Else
                            e.Graphics.DrawString(GeneralTotal.ToString(sZecimale), fTotal, CloareTextFactura, rectf, StrFormat)
                        End If
                    End If
                Else
                    ' At rate 1 the payable total is GeneralTotal, the sum of the stored values.
                    e.Graphics.DrawString(GeneralTotal.ToString(sZecimale), fTotal, CloareTextFactura, rectf, StrFormat)
                End If
                StrFormat.Alignment = StringAlignment.Near
            Else
                ' This matches the 849 start of the VAT layouts without a receipt, so the notes
                ' box and the footer land in the same place.
                nY = 849 'punctul unde incepe semnatura

                'Scriu header-ul tabelului
                rectf = New RectangleF(nMarginX, nMarginY + 220, 40, 40)
                e.Graphics.DrawRectangle(CuloareLiniiFactura, Rectangle.Truncate(rectf))
                ' The non-payer layout without a receipt uses the same six columns as the one with
                ' a receipt.
                e.Graphics.DrawString("Nr. crt.", fMediu, CloareTextFactura, rectf, StrFormat)

                ' The name column is 362 wide from 40.
                rectf = New RectangleF(nMarginX + 40, nMarginY + 220, 362, 40)
                e.Graphics.DrawRectangle(CuloareLiniiFactura, Rectangle.Truncate(rectf))
                e.Graphics.DrawString("Denumirea produselor" + vbNewLine + "sau a serviciilor", fMediu, CloareTextFactura, rectf, StrFormat)

                rectf = New RectangleF(nMarginX + 402, nMarginY + 220, 40, 40)
                e.Graphics.DrawRectangle(CuloareLiniiFactura, Rectangle.Truncate(rectf))
                e.Graphics.DrawString("U.M.", fMediu, CloareTextFactura, rectf, StrFormat)

                rectf = New RectangleF(nMarginX + 442, nMarginY + 220, 84, 40)
                e.Graphics.DrawRectangle(CuloareLiniiFactura, Rectangle.Truncate(rectf))
                e.Graphics.DrawString("Cantitatea", fMediu, CloareTextFactura, rectf, StrFormat)

                rectf = New RectangleF(nMarginX + 526, nMarginY + 220, 112, 40)
                e.Graphics.DrawRectangle(CuloareLiniiFactura, Rectangle.Truncate(rectf))
                e.Graphics.DrawString("Preţ unitar", fMediu, CloareTextFactura, rectf, StrFormat)

                rectf = New RectangleF(nMarginX + 638, nMarginY + 220, 112, 40)
                e.Graphics.DrawRectangle(CuloareLiniiFactura, Rectangle.Truncate(rectf))
                e.Graphics.DrawString("Valoarea", fMediu, CloareTextFactura, rectf, StrFormat)

                'Scriu "indexul" coloanelor
                rectf = New RectangleF(nMarginX, nMarginY + 260, 40, 16)
                e.Graphics.DrawRectangle(CuloareLiniiFactura, Rectangle.Truncate(rectf))
                e.Graphics.DrawString("0", fMic, CloareTextFactura, rectf, StrFormat)

                rectf = New RectangleF(nMarginX + 40, nMarginY + 260, 362, 16)
                e.Graphics.DrawRectangle(CuloareLiniiFactura, Rectangle.Truncate(rectf))
                e.Graphics.DrawString("1", fMic, CloareTextFactura, rectf, StrFormat)

                rectf = New RectangleF(nMarginX + 402, nMarginY + 260, 40, 16)
                e.Graphics.DrawRectangle(CuloareLiniiFactura, Rectangle.Truncate(rectf))
                e.Graphics.DrawString("2", fMic, CloareTextFactura, rectf, StrFormat)

                rectf = New RectangleF(nMarginX + 442, nMarginY + 260, 84, 16)
                e.Graphics.DrawRectangle(CuloareLiniiFactura, Rectangle.Truncate(rectf))
                e.Graphics.DrawString("3", fMic, CloareTextFactura, rectf, StrFormat)

                rectf = New RectangleF(nMarginX + 526, nMarginY + 260, 112, 16)
                e.Graphics.DrawRectangle(CuloareLiniiFactura, Rectangle.Truncate(rectf))
                e.Graphics.DrawString("4", fMic, CloareTextFactura, rectf, StrFormat)

                rectf = New RectangleF(nMarginX + 638, nMarginY + 260, 112, 16)
                e.Graphics.DrawRectangle(CuloareLiniiFactura, Rectangle.Truncate(rectf))
                e.Graphics.DrawString("5 (3x4)", fMic, CloareTextFactura, rectf, StrFormat)

                'Scriu informatiile insotitoare (deasupra semnaturii)
                Dim HeightDeasupraSemnatura As Integer
                ' The column height takes the no-receipt values 573, 528 or 483, because the
                ' signature starts at 849.
                If sDataScadenta <> "" Then
                    If aSettings.GetSetting("bSpatiuDubluMentiuni") <> "" Then
                        If CBool(aSettings.GetSetting("bSpatiuDubluMentiuni")) = True Then
                            HeightDeasupraSemnatura = 483
                        Else
                            HeightDeasupraSemnatura = 528
                        End If
                    Else
                        HeightDeasupraSemnatura = 528
                    End If
                Else
                    HeightDeasupraSemnatura = 573
                End If

                ' Six body boxes are drawn here, all ending at the shared bottom edge.
                rectf = New RectangleF(nMarginX, nMarginY + 276, 40, HeightDeasupraSemnatura)
                e.Graphics.DrawRectangle(CuloareLiniiFactura, Rectangle.Truncate(rectf))

                rectf = New RectangleF(nMarginX + 40, nMarginY + 276, 362, HeightDeasupraSemnatura)
                e.Graphics.DrawRectangle(CuloareLiniiFactura, Rectangle.Truncate(rectf))

                rectf = New RectangleF(nMarginX + 402, nMarginY + 276, 40, HeightDeasupraSemnatura)
                e.Graphics.DrawRectangle(CuloareLiniiFactura, Rectangle.Truncate(rectf))

                rectf = New RectangleF(nMarginX + 442, nMarginY + 276, 84, HeightDeasupraSemnatura)
                e.Graphics.DrawRectangle(CuloareLiniiFactura, Rectangle.Truncate(rectf))

                rectf = New RectangleF(nMarginX + 526, nMarginY + 276, 112, HeightDeasupraSemnatura)
                e.Graphics.DrawRectangle(CuloareLiniiFactura, Rectangle.Truncate(rectf))

                rectf = New RectangleF(nMarginX + 638, nMarginY + 276, 112, HeightDeasupraSemnatura)
                e.Graphics.DrawRectangle(CuloareLiniiFactura, Rectangle.Truncate(rectf))

                ' The list is loaded on every page, after the frames are drawn.
                Get_PS_Factura(DG.SelectedCells(37).Value.ToString)

                ' The groups are read as in the non-payer layout with a receipt; indices 5 and 6
                ' are skipped at the end of each row.
                Dim Line As Integer = 0
                Dim arrArray() As String = CType(arr.ToArray(GetType(System.String)), String())
                Dim nTotalLinii As Integer = arrArray.Length / 7

                ' At the default height this gives 19, 17 or 16 rows a page, for the three column
                ' heights.
                Dim nRanduriPePagina As Integer = Math.Max(1, Int(HeightDeasupraSemnatura / nInaltimeLinie))
                Dim stareGrafica = e.Graphics.Save()
                ' The clip covers only this page's rows, inside the taller item box.
                e.Graphics.SetClip(New RectangleF(nMarginX, nMarginY + 276, 750, nRanduriPePagina * nInaltimeLinie))
                ' The shift moves earlier pages' rows above the clip.
                e.Graphics.TranslateTransform(0, -nPaginaCurenta * nRanduriPePagina * nInaltimeLinie)
                ' Reset because the counter is shared by all layouts.
                i = 1
                Do
                    'Scriu numarul de ordine
                    StrFormat.Dispose()
                    StrFormat = New StringFormat(StringFormatFlags.NoClip)
                    StrFormat.Alignment = StringAlignment.Center
                    rectf = New RectangleF(nMarginX, nMarginY + 276 + (i - 1) * nInaltimeLinie, 40, nInaltimeLinie)
                    e.Graphics.DrawString(i.ToString, fMediu, CloareTextFactura, rectf, StrFormat)

                    'Scriu denumirea produsului/serviciului
                    StrFormat.Dispose()
                    StrFormat = New StringFormat(StringFormatFlags.NoClip)
                    StrFormat.Alignment = StringAlignment.Near
                    rectf = New RectangleF(nMarginX + 40, nMarginY + 276 + (i - 1) * nInaltimeLinie, 362, nInaltimeLinie)
                    ' The name is left aligned in the 362-wide column.
                    e.Graphics.DrawString(arrArray(Line), fMediu, CloareTextFactura, rectf, StrFormat)
                    Line = Line + 1 'Printez U.M.
                    StrFormat.Dispose()
                    StrFormat = New StringFormat(StringFormatFlags.NoClip)
                    StrFormat.Alignment = StringAlignment.Center
                    rectf = New RectangleF(nMarginX + 402, nMarginY + 276 + (i - 1) * nInaltimeLinie, 40, nInaltimeLinie)
                    e.Graphics.DrawString(arrArray(Line), fMediu, CloareTextFactura, rectf, StrFormat)
                    Line = Line + 1 'Printez Cantitatea
                    rectf = New RectangleF(nMarginX + 442, nMarginY + 276 + (i - 1) * nInaltimeLinie, 84, nInaltimeLinie)
                    ' The quantity is printed as stored text.
                    e.Graphics.DrawString(arrArray(Line), fMediu, CloareTextFactura, rectf, StrFormat)
                    Line = Line + 1 'Printez Pretul unitar
                    rectf = New RectangleF(nMarginX + 526, nMarginY + 276 + (i - 1) * nInaltimeLinie, 112, nInaltimeLinie)
                    If CDbl(DG.SelectedCells(28).Value.ToString) <> 1 Then
                        If bTiparesteDoarInLEI = True Then
                            ' In LEI-only mode the unit price is converted and rounded for display
                            ' only.
                            e.Graphics.DrawString((CDbl(arrArray(Line)) * CDbl(DG.SelectedCells(28).Value.ToString)).ToString(sZecimale), fMediu, CloareTextFactura, rectf, StrFormat)
                        Else
                            If bTiparesteEchivalentaLEI = True Then
                                e.Graphics.DrawString(CDbl(arrArray(Line)).ToString(sZecimale) + " " + DG.SelectedCells(27).Value.ToString + vbNewLine + "[" + (CDbl(arrArray(Line)) * CDbl(DG.SelectedCells(28).Value.ToString)).ToString(sZecimale) + " LEI]", fMediu, CloareTextFactura, rectf, StrFormat)
                            Else
                                e.Graphics.DrawString(CDbl(arrArray(Line)).ToString(sZecimale), fMediu, CloareTextFactura, rectf, StrFormat)
                            End If
                        End If
                    Else
                        e.Graphics.DrawString(CDbl(arrArray(Line)).ToString(sZecimale), fMediu, CloareTextFactura, rectf, StrFormat)
                    End If

                    ' One step moves from the price to the value at index 4.
                    Line = Line + 1 'Printez Valoarea
                    rectf = New RectangleF(nMarginX + 638, nMarginY + 276 + (i - 1) * nInaltimeLinie, 112, nInaltimeLinie)
                    If CDbl(DG.SelectedCells(28).Value.ToString) <> 1 Then
                        If bTiparesteDoarInLEI = True Then
                            ' In LEI-only mode the value is the stored value times the rate.
                            e.Graphics.DrawString((CDbl(arrArray(Line)) * CDbl(DG.SelectedCells(28).Value.ToString)).ToString(sZecimale), fMediu, CloareTextFactura, rectf, StrFormat)
                        Else
                            If bTiparesteEchivalentaLEI = True Then
                                e.Graphics.DrawString(CDbl(arrArray(Line)).ToString(sZecimale) + " " + DG.SelectedCells(27).Value.ToString + vbNewLine + "[" + (CDbl(arrArray(Line)) * CDbl(DG.SelectedCells(28).Value.ToString)).ToString(sZecimale) + " LEI]", fMediu, CloareTextFactura, rectf, StrFormat)
                            Else
                                e.Graphics.DrawString(CDbl(arrArray(Line)).ToString(sZecimale), fMediu, CloareTextFactura, rectf, StrFormat)
                            End If
                        End If
                    Else
                        e.Graphics.DrawString(CDbl(arrArray(Line)).ToString(sZecimale), fMediu, CloareTextFactura, rectf, StrFormat)
                    End If

                    If CDbl(DG.SelectedCells(28).Value.ToString) <> 1 Then
                        ' As with a receipt, the rounded LEI line values form the whole LEI total,
                        ' because there is no VAT part.
                        GeneralTotalLEI = GeneralTotalLEI + CDbl((CDbl(arrArray(Line)) * CDbl(DG.SelectedCells(28).Value.ToString)).ToString(sZecimale))
                    End If
                    ' The invoice-currency subtotal adds the stored value unrounded.
                    nTotalFaraTVA_Cota = nTotalFaraTVA_Cota + CDbl(arrArray(Line))

                    ' These steps skip the rate and VAT strings, so Line ends on the start of the
                    ' next group.
                    Line = Line + 1
                    nTotalTVA_Cota = nTotalTVA_Cota + 0
                    Line = Line + 2

                    If aSettings.GetSetting("bLinieDespartitoare") <> "" Then
                        If CBool(aSettings.GetSetting("bLinieDespartitoare")) = True Then
                            ' The separator is drawn at the row's top edge, inside the clip.
                            e.Graphics.DrawLine(CuloareLiniiFactura, nMarginX, nMarginY + 276 + ((i - 1) * nInaltimeLinie), nMarginX + 750, nMarginY + 276 + ((i - 1) * nInaltimeLinie))
                        End If
                    End If

                    i = i + 1
                Loop Until i > nTotalLinii
                ' Restore returns to the plain page before the notes and footer.
                e.Graphics.Restore(stareGrafica)
                ' HasMorePages stays set while rows remain past this page's share.
                e.HasMorePages = nTotalLinii > (nPaginaCurenta + 1) * nRanduriPePagina

                ' With nothing added for VAT, the payable total is the value subtotal.
                GeneralTotal = nTotalFaraTVA_Cota + nTotalTVA_Cota

                StrFormat.Alignment = StringAlignment.Near
                If sDataScadenta <> "" Then
                    Dim nInaltimeMentiuni As Integer = 45
                    If aSettings.GetSetting("bSpatiuDubluMentiuni") <> "" Then
                        If CBool(aSettings.GetSetting("bSpatiuDubluMentiuni")) = True Then
                            nInaltimeMentiuni = 90
                        End If
                    End If
                    ' The notes box sits directly above the signature start at 849.
                    rectf = New RectangleF(nMarginX, nMarginY + nY - nInaltimeMentiuni, 750, nInaltimeMentiuni)
                    e.Graphics.DrawRectangle(CuloareLiniiFactura, Rectangle.Truncate(rectf))
                    e.Graphics.DrawString(sDataScadenta, fMediu, CloareTextFactura, rectf, StrFormat)
                End If 'If sDataScadenta <> ""

                ' The stamp image is drawn first so that its frame and caption print over it.
                e.Graphics.DrawImage(InfoFirma.GetImageFromDatabase("SemnaturaStampila"), New RectangleF(nMarginX, nMarginY + nY, 140, 136))
                rectf = New RectangleF(nMarginX, nMarginY + nY, 140, 136) 'Semnatura si stampila furnizorului
                e.Graphics.DrawRectangle(CuloareLiniiFactura, Rectangle.Truncate(rectf))
                e.Graphics.DrawString("Semnătura şi ştampila furnizorului", fMediu, CloareTextFactura, rectf, StrFormat)

                rectf = New RectangleF(nMarginX, nMarginY + nY + 83, 140, 53) 'Intocmit de
                e.Graphics.DrawString("Întocmit de:" + vbNewLine + DG.SelectedCells(29).Value.ToString + vbNewLine + DG.SelectedCells(30).Value.ToString + " seria " + DG.SelectedCells(31).Value.ToString + " nr. " + DG.SelectedCells(32).Value.ToString + " CNP: " + DG.SelectedCells(33).Value.ToString, fMic, CloareTextFactura, rectf, StrFormat)

                rectf = New RectangleF(nMarginX + 140, nMarginY + nY, 274, 136) 'Informatii privind expeditia
                e.Graphics.DrawRectangle(CuloareLiniiFactura, Rectangle.Truncate(rectf))
                If (aSettings.GetSetting("bTiparesteInfoExpeditie") = "") OrElse (CBool(aSettings.GetSetting("bTiparesteInfoExpeditie")) = True) Then
                    e.Graphics.DrawString("Date privind expediţia" + vbNewLine + "Numele delegatului " + DG.SelectedCells(12).Value.ToString + vbNewLine + "B.I./C.I. seria " + DG.SelectedCells(13).Value.ToString + " nr. " + DG.SelectedCells(14).Value.ToString + vbNewLine + "eliberat(ă) de " + DG.SelectedCells(15).Value.ToString + vbNewLine + "Mijlocul de transport " + DG.SelectedCells(16).Value.ToString + " nr. " + DG.SelectedCells(17).Value.ToString + vbNewLine + "Expedierea s-a făcut în prezenţa noastră la" + vbNewLine + "data de " + Format(DG.SelectedCells(18).Value, "dd.MM.yyyy HH:mm"), fMediu, CloareTextFactura, rectf, StrFormat)
                End If

                ' The receipt-signature box spans 414 to 638 at the full 136 height.
                rectf = New RectangleF(nMarginX + 414, nMarginY + nY, 224, 136)
                e.Graphics.DrawRectangle(CuloareLiniiFactura, Rectangle.Truncate(rectf))
                e.Graphics.DrawString("Semnătura de primire", fMediu, CloareTextFactura, rectf, StrFormat)

                StrFormat.Alignment = StringAlignment.Center
                ' The payable box takes the last column at the full 136 height.
                rectf = New RectangleF(nMarginX + 638, nMarginY + nY, 112, 136)
                e.Graphics.DrawRectangle(CuloareLiniiFactura, Rectangle.Truncate(rectf))
                e.Graphics.DrawString("Total de plată", fMediu, CloareTextFactura, rectf, StrFormat)
                rectf = New RectangleF(nMarginX + 638, nMarginY + nY + 20, 112, 48)
                If CDbl(DG.SelectedCells(28).Value.ToString) <> 1 Then
                    If bTiparesteDoarInLEI = True Then
                        ' In LEI-only mode the total is the sum of the rounded LEI line values.
                        e.Graphics.DrawString(GeneralTotalLEI.ToString(sZecimale), fTotal, CloareTextFactura, rectf, StrFormat)
                    Else
                        If bTiparesteEchivalentaLEI = True Then
                            e.Graphics.DrawString(GeneralTotal.ToString(sZecimale) + " " + DG.SelectedCells(27).Value.ToString + vbNewLine + "[" + GeneralTotalLEI.ToString(sZecimale) + " LEI]", fTotal, CloareTextFactura, rectf, StrFormat)
                        Else
                            e.Graphics.DrawString(GeneralTotal.ToString(sZecimale), fTotal, CloareTextFactura, rectf, StrFormat)
                        End If
                    End If
                Else
                    ' At rate 1 the payable total is GeneralTotal.
                    e.Graphics.DrawString(GeneralTotal.ToString(sZecimale), fTotal, CloareTextFactura, rectf, StrFormat)
                End If
                StrFormat.Alignment = StringAlignment.Near
            End If ' End If CBool(DG.SelectedCells(23).Value) = True
        End If

        ' The footer line sits directly below the signature block, at nY + 136, right aligned in
        ' the last 224 units.
        StrFormat.Alignment = StringAlignment.Far
        ' With a receipt the footer falls at 628 + 136 = 764 to 784; without one, at 849 + 136 =
        ' 985 to 1005.
        rectf = New RectangleF(nMarginX + 526, nMarginY + nY + 136, 224, 20)
        ' The footer uses the small font and the text brush, so it follows the configured text
        ' colour.
        e.Graphics.DrawString("Tipărit cu pelvoDor PRO", fMic, CloareTextFactura, rectf, StrFormat)

        'Chitanta
        If CBool(DG.SelectedCells(23).Value) = True Then
            ' The receipt is drawn on every page of a multi-page invoice, because this block
            ' depends only on cell 23 and not on the page number.
            StrFormat.Alignment = StringAlignment.Near

            ' nY is reused for the receipt only after the footer line above has been placed with
            ' the table's nY. Moving this assignment earlier would also move the footer.
            nY = 796

            ' The stamp is drawn before the receipt border, in the lower right corner (68 to 204
            ' within the 206-high box). The 'Casier,' text at Y 180 prints over it.
            e.Graphics.DrawImage(InfoFirma.GetImageFromDatabase("SemnaturaStampila"), New RectangleF(nMarginX + 610, nMarginY + nY + 68, 140, 136))

            ' The receipt frame spans the full width from 796 to 1002 and is drawn over the stamp
            ' image.
            rectf = New RectangleF(nMarginX, nMarginY + nY, 750, 206)
            e.Graphics.DrawRectangle(CuloareLiniiFactura, Rectangle.Truncate(rectf))

            ' The receipt logo sits in the top-right corner of the receipt, 530 to 740 across and
            ' 10 to 90 below its top.
            e.Graphics.DrawImage(InfoFirma.GetImageFromDatabase("Sigla"), New RectangleF(nMarginX + 530, nMarginY + nY + 10, 210, 80))

            ' This is the same overlay for the receipt. Y 850 is a fixed offset, not relative to
            ' nY, and falls inside the receipt box (796 to 1002). It is drawn after the stamp, the
            ' logo and the border, so those lie beneath it, and before the receipt text, which
            ' prints over it.
            If My.Forms.frmMain.DataGridView3.SelectedCells(34).Value = 1 Then '1.34 - EFACTURA
                StrFormat.Alignment = StringAlignment.Center
                rectf = New RectangleF(nMarginX, nMarginY + 850, 750, 60)
                Dim Font As New Font("Arial", 72, FontStyle.Bold, GraphicsUnit.Point)
                Dim Brush As New SolidBrush(System.Drawing.Color.LightPink)
                e.Graphics.DrawString("ANULAT", Font, Brush, rectf, StrFormat)
                Font.Dispose()
                Brush.Dispose()
            End If 'If frmMain.DataGridView3.SelectedCells(34).Value = 1

            ' Each receipt line is added only when its field is not empty. The receipt leaves out
            ' the bank accounts and the work point.
            sStrFurnizor = ""
            ' The receipt's supplier block starts empty and adds a line only for fields that are
            ' set; if the name is empty, the block begins with a line break before the
            ' registration number.
            If InfoFirma.Get_InfoFirma("Denumire") <> "" Then '04.09.2011
                ' The demo choice matches the invoice header, so both show the same supplier name.
                If bDemoVersion Then
                    sStrFurnizor = "Furnizor: " + InfoFirma.Get_InfoFirma("Denumire") + " DEMO"
                Else
                    sStrFurnizor = "Furnizor: " + sDenumireFirma
                End If
            End If
            If InfoFirma.Get_InfoFirma("NrRegCom") <> "" Then '04.09.2011
                sStrFurnizor = sStrFurnizor + vbNewLine + "Nr. Reg. Com.: " + InfoFirma.Get_InfoFirma("NrRegCom")
            End If
            If InfoFirma.Get_InfoFirma("CIF_CNP") <> "" Then '04.09.2011
                sStrFurnizor = sStrFurnizor + vbNewLine + "C.I.F. / C.N.P.: " + InfoFirma.Get_InfoFirma("CIF_CNP")
            End If
            If InfoFirma.Get_InfoFirma("Sediul") <> "" Then '04.09.2011
                sStrFurnizor = sStrFurnizor + vbNewLine + "Sediul: " + InfoFirma.Get_InfoFirma("Sediul")
            End If
            If InfoFirma.Get_InfoFirma("Judetul") <> "" Then '04.09.2011
                sStrFurnizor = sStrFurnizor + vbNewLine + "Judeţul: " + InfoFirma.Get_InfoFirma("Judetul")
            End If
            If InfoFirma.Get_InfoFirma("CapitalSocial") <> "" Then '04.09.2011
                sStrFurnizor = sStrFurnizor + vbNewLine + "Capital social: " + InfoFirma.Get_InfoFirma("CapitalSocial")
            End If
            ' AlteInformatii is the last optional line of the receipt block.
            If InfoFirma.Get_InfoFirma("AlteInformatii") <> "" Then '04.09.2011
                sStrFurnizor = sStrFurnizor + vbNewLine + InfoFirma.Get_InfoFirma("AlteInformatii")
            End If
            StrFormat.Alignment = StringAlignment.Near
            ' The receipt supplier block is 120 high, and the paid-from text starts at 120,
            ' directly beneath it.
            rectf = New RectangleF(nMarginX, nMarginY + nY, 270, 120)
            ' The block has 120 units, from 796 to 916, for up to seven lines, more if a stored
            ' value contains line breaks.
            e.Graphics.DrawString(sStrFurnizor, fMediu, CloareTextFactura, rectf, StrFormat)

            StrFormat.Alignment = StringAlignment.Center
            If bDemoVersion Then
                ' The demo title gets a wider box (230 units from x 260) than the plain title (210
                ' units from 270); both are centered on the same point.
                rectf = New RectangleF(nMarginX + 260, nMarginY + nY + 20, 230, 40)
                ' The demo title uses a wider box than the plain title, centred on the same point.
                e.Graphics.DrawString("CHITANŢĂ DEMO", fBig, CloareTextFactura, rectf, StrFormat)
            Else
                rectf = New RectangleF(nMarginX + 270, nMarginY + nY + 20, 210, 40)
                e.Graphics.DrawString("CHITANŢĂ", fBig, CloareTextFactura, rectf, StrFormat)
            End If

            StrFormat.Alignment = StringAlignment.Near
            ' Cells 24, 25 and 26 give the receipt number, series and date. The invoice number,
            ' date and series are repeated in the text below.
            rectf = New RectangleF(nMarginX + 270, nMarginY + nY + 60, 210, 45)
            ' The receipt number box is 270 to 480 across and 856 to 901 down, under the title.
            e.Graphics.DrawRectangle(CuloareLiniiFactura, Rectangle.Truncate(rectf))
            ' Cell 26 goes through Format with a two-digit day and month.
            e.Graphics.DrawString("Nr.: " + DG.SelectedCells(24).Value.ToString + vbNewLine + "Serie: " + DG.SelectedCells(25).Value.ToString + vbNewLine + "Data: " + Format(DG.SelectedCells(26).Value, "dd.MM.yyyy"), fMediu, CloareTextFactura, rectf, StrFormat)

            ' nIndex holds the 1-based position of the decimal separator in _Total, as Mid and Len
            ' count from 1.
            Dim nIndex As Integer
            Dim nPozitie As Integer
            ' _LeiSiBani holds the whole part including the separator, and _BaniSiBani the digits
            ' after it.
            Dim _LeiSiBani As String
            Dim _BaniSiBani As String
            Dim _Total As String 'Ex: 2.516,14
            ' _Total_txt is the amount in words, built from Num2Words.GetAllLitera and the
            ' currency words.
            Dim _Total_txt As String
            Dim _MonedaLEI_si_Banii As String
            Dim _MonedaLEI_si_BaniiTxt As String
            'nIndex va contine pozitia in care se afla virgula zecimala
            nIndex = 1

            ' The receipt amount is the converted LEI total only in LEI-only mode with a rate
            ' other than 1. Otherwise it is the total in the invoice currency, even when the LEI
            ' equivalent is also printed on the invoice. This choice has to match the total
            ' printed in the table.
            If CDbl(DG.SelectedCells(28).Value.ToString) <> 1 Then
                If bTiparesteDoarInLEI = True Then
                    ' In LEI-only mode with a rate other than 1, the receipt uses GeneralTotalLEI,
                    ' the same figure the payable box prints in that mode.
                    _Total = GeneralTotalLEI.ToString(sZecimale)
                Else
                    ' In equivalence mode the receipt shows only the invoice-currency amount, not
                    ' the bracketed LEI figure.
                    _Total = GeneralTotal.ToString(sZecimale)
                End If
            Else
                _Total = GeneralTotal.ToString(sZecimale)
            End If

            ' This finds the position of the last decimal separator of the current culture in the
            ' formatted total; the loop does not stop at the first match.
            For nPozitie = 1 To Len(_Total)
                ' Example with ',' as the separator: '2.516,14' has the comma at position 6, so
                ' nIndex becomes 6; with '.', '2,516.14' puts the point at position 6 as well.
                If Mid(_Total, nPozitie, 1) = System.Globalization.NumberFormatInfo.CurrentInfo.NumberDecimalSeparator Then
                    nIndex = nPozitie
                End If
            Next nPozitie

            ' In LEI-only mode the words say LEI whatever the rate, matching the "Monedă: LEI"
            ' header. Otherwise the code from cell 27 is used, and only "LEI" or "RON" take
            ' "bani"; any other code takes "cenţi".
            If bTiparesteDoarInLEI = True Then
                ' In LEI-only mode the currency word is always LEI and the small unit is bani.
                _MonedaLEI_si_Banii = "LEI"
                _MonedaLEI_si_BaniiTxt = "bani"
            Else
                ' Otherwise the currency word comes from cell 27.
                _MonedaLEI_si_Banii = DG.SelectedCells(27).Value.ToString
                If _MonedaLEI_si_Banii = "LEI" Or _MonedaLEI_si_Banii = "RON" Then
                    _MonedaLEI_si_BaniiTxt = "bani"
                Else
                    _MonedaLEI_si_BaniiTxt = "cenţi"
                End If
            End If

            ' nIndex keeps its starting value 1 when no separator was found, for example "100" from a
            ' format without decimals. The amount is then spelled out as a whole.
            If nIndex = 1 Then
                'Ex: 100
                _Total_txt = Num2Words.GetAllLitera(CDbl(_Total)) + " " + _MonedaLEI_si_Banii
            Else 'Ex: 2.516,14 sau 2516,14 ..
                ' Mid keeps the separator in the whole part. For "2516,14", nIndex is 5, _LeiSiBani is
                ' "2516," and _BaniSiBani is "14". The fractional digits are read exactly as
                ' printed, so they count as bani only when sZecimale prints exactly two decimals;
                ' "2516,5" would be read as 5.
                _LeiSiBani = Mid(_Total, 1, nIndex)
                ' For '2.516,14', _BaniSiBani takes Len − nIndex = 8 − 6 = 2 characters from
                ' position 7, giving '14'.
                _BaniSiBani = Mid(_Total, nIndex + 1, Len(_Total) - nIndex)
                ' A zero fraction such as "100,00" is spelled from the full amount, with no "si
                ' ... bani" part.
                If Val(_BaniSiBani) = 0 Then
                    ' Val reads the digits after the separator as a whole number, so '00' gives 0
                    ' and '14' gives 14.
                    _Total_txt = Num2Words.GetAllLitera(CDbl(_Total)) + " " + _MonedaLEI_si_Banii
                Else
                    ' For "2.516,14" the result is the words for 2516, the currency, " si ", the
                    ' words for 14, and then the small-unit word chosen above.
                    _Total_txt = Num2Words.GetAllLitera(CDbl(_LeiSiBani)) + " " + _MonedaLEI_si_Banii + " si " + Num2Words.GetAllLitera(CDbl(_BaniSiBani)) + " " + _MonedaLEI_si_BaniiTxt
                End If
            End If

            ' Four lines of text share a 60-high box. NoClip lets longer text run into the
            ' 'Casier,' line at 180.
            rectf = New RectangleF(nMarginX, nMarginY + nY + 120, 750, 60)
            If bDemoVersion Then
                ' In the demo the buyer name is tagged DEMO, just as on the invoice header.
                e.Graphics.DrawString( _
                "Am primit de la: " + DG.SelectedCells(5).Value.ToString + " DEMO, CIF/CUI/CNP: " + DG.SelectedCells(7).Value.ToString + ", Nr. ORC: " + DG.SelectedCells(6).Value.ToString + vbNewLine + _
                "Adresa: " + DG.SelectedCells(8).Value.ToString + vbNewLine + _
                "Suma de: " + _Total + " adică " + _Total_txt + vbNewLine + _
                "Reprezentând contravaloarea facturii numărul " + DG.SelectedCells(1).Value.ToString + "/" + Format(DG.SelectedCells(2).Value, "dd.MM.yyyy") + " seria " + DG.SelectedCells(0).Value.ToString, fMediu, CloareTextFactura, rectf, StrFormat)
            Else
                ' The four text lines are: the payer with tax and registration codes (cells 5, 7,
                ' 6 in that order), the address (cell 8), the amount in figures and words, and the
                ' invoice number, date and series (cells 1, 2, 0).
                e.Graphics.DrawString( _
                "Am primit de la: " + DG.SelectedCells(5).Value.ToString + ", CIF/CUI/CNP: " + DG.SelectedCells(7).Value.ToString + ", Nr. ORC: " + DG.SelectedCells(6).Value.ToString + vbNewLine + _
                "Adresa: " + DG.SelectedCells(8).Value.ToString + vbNewLine + _
                "Suma de: " + _Total + " adică " + _Total_txt + vbNewLine + _
                "Reprezentând contravaloarea facturii numărul " + DG.SelectedCells(1).Value.ToString + "/" + Format(DG.SelectedCells(2).Value, "dd.MM.yyyy") + " seria " + DG.SelectedCells(0).Value.ToString, fMediu, CloareTextFactura, rectf, StrFormat)
            End If
            ' 'Casier,' is left aligned in a 190-wide box from 560, at 976 to 996 on the page,
            ' over the lower part of the stamp image.
            rectf = New RectangleF(nMarginX + 560, nMarginY + nY + 180, 190, 20)
            e.Graphics.DrawString("Casier,", fMediu, CloareTextFactura, rectf, StrFormat)
        End If 'End If CBool(DG.SelectedCells(23).Value) = True Then

        ' The text brush and line pen are built from the settings on every page, and they are
        ' released before returning.
        CloareTextFactura.Dispose()
        CuloareLiniiFactura.Dispose()
        ' The fonts are created again at the start of the next page, so each page disposes its own
        ' set.
        fBig.Dispose()
        fTotal.Dispose()
        fMediu.Dispose()
        fMic.Dispose()
        ' Only the last StringFormat created survives to here; each earlier one was disposed
        ' before being replaced in the row loops.
        StrFormat.Dispose()
        ' The layout above has set HasMorePages while rows remain for the next page.
        nPaginaCurenta += 1
    End Sub

End Class
