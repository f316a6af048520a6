Partial Public Class frmFacturaTipA5
    Inherits System.Windows.Forms.Form
#Region "Printing"

    ''' <summary>
    ''' Draws one page of the invoice for the row selected in frmMain.DataGridView3. Product rows
    ''' that do not fit in the item box continue on the next page, which repeats the header and the
    ''' totals. It chooses one of six layouts: half or full A4, combined with VAT by rate, a single
    ''' VAT rate, or no VAT.
    ''' Every value is read by index from SelectedCells, and the highest index read is 37, so the
    ''' selection must hold at least 38 cells in the order those indexes assume. Coordinates are in
    ''' the printing default of 1/100 inch, so the 750-wide body is 7.5 inches.
    ''' </summary>
    Private Sub PrintDocument1_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument1.PrintPage
        ' Pozitia	
        Dim PozitieX As Single
        ' Every position on the page is an offset from this 35 × 35 origin, so moving the whole
        ' form only means changing these two values.
        PozitieX = 35
        ' PozitieY is the top of the form. With the 35 origin, the header covers page y 35 to 205,
        ' the column titles 205 to 240, the product body starts at 240 and the footer runs from
        ' 380 to 480. Each later offset (170, 205, 345, 445) is added to this value.
        Dim PozitieY As Single
        PozitieY = 35
        ' sFurnizor holds the supplier block as one newline-separated string, passed to a single
        ' DrawString call. The invoice header builds it with labels even for empty fields. The
        ' receipt clears it and rebuilds a shorter version near the end of the method.
        Dim sFurnizor As String = ""

        ' i is the 1-based product row counter in every table loop. It is both the number printed
        ' in the first column and the factor in (i - 1) × nInaltimeLinie that places each row
        ' vertically.
        Dim i, nNrLinii As Integer
        ' Row height in page units, used three ways below: as the step between rows, as the height
        ' of each cell rectangle, and as the divisor that decides how many rows fit on one page.
        Dim nInaltimeLinie As Byte
        nNrLinii = 1

        Dim sClient As String = ""

        ' dgv3 is the same grid as frmMain.DataGridView3. The invoice row must already be selected
        ' there when printing starts, because nothing here selects it.
        Dim dgv3 As DataGridView = frmMain.DataGridView3

        ' Every option below is read from this settings object as text and compared with an empty
        ' string first. A missing key therefore falls back to a built-in default before any
        ' conversion is attempted.
        Dim mySettings As New AppSettings(AppSettings.Config.PrivateFile)

        ' Fonturi
        Dim TitluFont As New Font("Arial", 10, FontStyle.Bold, GraphicsUnit.Point)
        ' The 8-point bold font is used only for the payable figure in the footer, so the amount
        ' due stands out from the 7-point table text around it.
        Dim NormalFontBold As New Font("Arial", 8, FontStyle.Bold, GraphicsUnit.Point)
        ' The 7-point regular font carries most text on the page: the supplier and buyer blocks,
        ' column titles, product rows, footer labels and the receipt body.
        Dim NormalFont As New Font("Arial", 7, FontStyle.Regular, GraphicsUnit.Point)
        ' The 6-point font is used for the numbering row under the column titles, for the
        ' prepared-by details in the signature box and for the credit line at the bottom. The
        ' cancellation stamps create their own 72-point font instead.
        Dim AnulatFont As New Font("Arial", 6, FontStyle.Regular, GraphicsUnit.Point)
        ' The brush and pen start as Nothing so the Finally block can tell whether they were
        ' created. If a settings conversion throws before they exist, only the fonts are disposed.
        Dim myBrush As SolidBrush = Nothing
        Dim myPen As Pen = Nothing
        ' Everything from here to the last format.Dispose is inside the Try. The brush, the pen
        ' and the four fonts are therefore released in Finally even when a cell or settings
        ' conversion throws partway through the page.
        Try

        ' nNumarLinii	
        If mySettings.GetSetting("nNumarLiniiText") = "" Then
            ' With no saved setting each product row is 24 units high, two lines of 12.
            nInaltimeLinie = 24
        Else
            ' Each text line of a product row gets 12 units, so the setting counts lines per row:
            ' 2 gives 24, the default. nInaltimeLinie is a Byte, so the result must stay within 0 to
            ' 255, which caps the setting at 21 (252). Val returns a Double that is rounded when
            ' stored, so 1.5 gives 18.
            nInaltimeLinie = Val(mySettings.GetSetting("nNumarLiniiText")) * 12
        End If

        ' Each page counts itself here, so after the last page the label holds the page count.
        ToolStripStatusLabel2.Text = "Număr de pagini: " & (nPaginaCurenta + 1)

        ' Without a saved colour the text is black. This brush draws all text on the page except
        ' the two cancellation stamps, which use their own light pink brush.
        If mySettings.GetSetting("nCuloareTextFactura") = "" Then
            myBrush = New SolidBrush(Color.Black)
        Else
            ' The setting holds an ARGB integer stored as text, which VB converts before
            ' Color.FromArgb; non-numeric text throws here.
            myBrush = New SolidBrush(Color.FromArgb(mySettings.GetSetting("nCuloareTextFactura")))
        End If

        ' Culoare formulare
        If mySettings.GetSetting("nCuloareLiniiFactura") = "" Then
            ' Without a saved line colour, every outline, grid box and row separator is drawn in
            ' black.
            myPen = New Pen(Color.Black)
        Else
            ' Same ARGB-as-text rule as the text colour. This pen draws every box and separator
            ' line.
            myPen = New Pen(Color.FromArgb(mySettings.GetSetting("nCuloareLiniiFactura")))
        End If

        ' Formatam textul pe stanga, sus
        Dim format As New StringFormat(StringFormatFlags.NoClip)
        ' With no hotkey prefix, an '&' in a company or product name prints as itself instead of
        ' marking the next character.
        format.HotkeyPrefix = Drawing.Text.HotkeyPrefix.None

        ' LEI-only mode applies when the exchange rate in cell 28 is not 1. Prices, values, VAT
        ' and totals are then all printed converted to lei, and the currency label reads LEI.
        Dim bTiparesteDoarInLEI As Boolean

        If mySettings.GetSetting("bTiparesteDoarInLEI") = "" Then
            ' A missing setting leaves every amount in the invoice currency.
            bTiparesteDoarInLEI = False
        Else
            ' VB converts the text to Boolean, accepting "True", "False" or numeric text; anything
            ' else throws. Empty text is handled above and means off.
            bTiparesteDoarInLEI = mySettings.GetSetting("bTiparesteDoarInLEI")
        End If

        ' Equivalence mode prints amounts in the invoice currency, with the lei figure in square
        ' brackets on a second line, and the currency label also states the rate.
        Dim bTiparesteEchivalentaLEI As Boolean

        If mySettings.GetSetting("bTiparesteEchivalentaLEI") = "" Then
            ' A missing setting means no lei equivalents are printed next to the currency amounts.
            bTiparesteEchivalentaLEI = False
        Else
            ' Same conversion rule. This flag only matters when bTiparesteDoarInLEI is off,
            ' because the LEI-only mode is tested first everywhere.
            bTiparesteEchivalentaLEI = mySettings.GetSetting("bTiparesteEchivalentaLEI")
        End If

        ' Contur mic, furnizor, cumparator, date factura
        Dim wCorp As Single
        ' wCorp and hCorp size only the header outline drawn next. The table, footer and stamp
        ' boxes below use their own literal widths, which must agree with wCorp for the chosen
        ' layout.
        Dim hCorp As Single

        ' Contur mare (delimitare jumatate pagina A4)
        If dgv3.SelectedCells(23).Value Then
            ' Cell 23 is converted to Boolean. A true value selects half A4: the invoice takes 580
            ' of the 750 units, and the receipt is drawn in the 170-unit strip to its right.
            wCorp = 580
            hCorp = 170
        Else
            ' Full A4 gives the invoice the whole 750-unit width. No receipt is drawn, because the
            ' receipt block at the end is guarded by the same cell 23.
            wCorp = 750
            hCorp = 170
        End If

        ' Partea stanga sus
        Dim rectF1 As New System.Drawing.RectangleF(PozitieX, PozitieY, wCorp, hCorp)

        ' Half-A4 header: the supplier column is 180 wide, the logo and title run from 185 to 395,
        ' and the buyer from 400 to 580. Each block starts 5 units after the one before it, so
        ' widening one means moving the next.
        If dgv3.SelectedCells(23).Value Then
            ' Sublinieri
            e.Graphics().DrawRectangle(myPen, Rectangle.Truncate(rectF1))

            ' Furnizor		
            format.Alignment = StringAlignment.Near
            ' The demo build takes the name from InfoFirma and adds a DEMO tag; otherwise
            ' sDenumireFirma is printed.
            If bDemoVersion Then sFurnizor = "Furnizor: " & InfoFirma.Get_InfoFirma("Denumire") & " DEMO" Else sFurnizor = "Furnizor: " & sDenumireFirma
            ' Registration number, tax code, seat and county are appended with their labels
            ' whether or not InfoFirma holds a value. An empty field still leaves its label line
            ' in the block.
            sFurnizor = sFurnizor & ControlChars.NewLine & "Nr. Reg. Com.: " & InfoFirma.Get_InfoFirma("NrRegCom")
            sFurnizor = sFurnizor & ControlChars.NewLine & "C.I.F. / C.N.P.: " & InfoFirma.Get_InfoFirma("CIF_CNP")
            sFurnizor = sFurnizor & ControlChars.NewLine & "Sediul: " & InfoFirma.Get_InfoFirma("Sediul")
            sFurnizor = sFurnizor & ControlChars.NewLine & "Judeţul: " & InfoFirma.Get_InfoFirma("Judetul")
            ' The first account line always prints, even when ContIBAN1 is empty, and its currency
            ' tag appears only when Valuta1 is set. Accounts 2 and 3 below print only when their
            ' IBAN is set.
            If InfoFirma.Get_InfoFirma("Valuta1") <> "" Then
                sFurnizor = sFurnizor & ControlChars.NewLine & "IBAN (" & InfoFirma.Get_InfoFirma("Valuta1") & "): " & InfoFirma.Get_InfoFirma("ContIBAN1")
            Else
                sFurnizor = sFurnizor & ControlChars.NewLine & "IBAN: " & InfoFirma.Get_InfoFirma("ContIBAN1")
            End If
            ' The first bank line also prints unconditionally, so the block always has at least
            ' one IBAN line and one bank line, even for a company with no account stored.
            sFurnizor = sFurnizor & ControlChars.NewLine & "Banca: " & InfoFirma.Get_InfoFirma("Banca1")
            If InfoFirma.Get_InfoFirma("ContIBAN2") <> "" Then
                If InfoFirma.Get_InfoFirma("Valuta2") <> "" Then
                    sFurnizor = sFurnizor & ControlChars.NewLine & "IBAN (" & InfoFirma.Get_InfoFirma("Valuta2") & "): " & InfoFirma.Get_InfoFirma("ContIBAN2")
                Else
                    sFurnizor = sFurnizor & ControlChars.NewLine & "IBAN: " & InfoFirma.Get_InfoFirma("ContIBAN2")
                End If
                ' The bank name for account 2 is inside the same ContIBAN2 test, so it never
                ' prints without its IBAN line. Account 3 below follows the same pattern with its
                ' own three fields.
                sFurnizor = sFurnizor & ControlChars.NewLine & "Banca: " & InfoFirma.Get_InfoFirma("Banca2")
            End If
            If InfoFirma.Get_InfoFirma("ContIBAN3") <> "" Then
                If InfoFirma.Get_InfoFirma("Valuta3") <> "" Then
                    sFurnizor = sFurnizor & ControlChars.NewLine & "IBAN (" & InfoFirma.Get_InfoFirma("Valuta3") & "): " & InfoFirma.Get_InfoFirma("ContIBAN3")
                Else
                    sFurnizor = sFurnizor & ControlChars.NewLine & "IBAN: " & InfoFirma.Get_InfoFirma("ContIBAN3")
                End If
                sFurnizor = sFurnizor & ControlChars.NewLine & "Banca: " & InfoFirma.Get_InfoFirma("Banca3")
            End If
            ' Capital social prints even when empty, unlike the receipt's supplier block, which
            ' skips empty fields.
            sFurnizor = sFurnizor & ControlChars.NewLine & "Capital social: " & InfoFirma.Get_InfoFirma("CapitalSocial")
            ' The working-point line is the only optional field in this block besides accounts 2
            ' and 3. It is skipped entirely when InfoFirma has no value for it.
            If InfoFirma.Get_InfoFirma("PunctDeLucru") <> "" Then sFurnizor = sFurnizor & ControlChars.NewLine & "Punct de lucru: " & InfoFirma.Get_InfoFirma("PunctDeLucru")
            ' AlteInformatii goes last, as free text without a label.
            sFurnizor = sFurnizor & ControlChars.NewLine & InfoFirma.Get_InfoFirma("AlteInformatii")

            ' The outline above used the full header width. The text box is narrowed to 180, so
            ' supplier lines wrap before the logo at 185. Text past the 170 height is not clipped,
            ' because the format uses NoClip.
            rectF1 = New System.Drawing.RectangleF(PozitieX, PozitieY, 180, 170)

            ' Drawn with the Near alignment set above, so each line starts at the left edge of the
            ' column. A line longer than the 180 width wraps inside the column instead of running
            ' under the logo.
            e.Graphics.DrawString(sFurnizor, NormalFont, myBrush, rectF1, format)

            ' Sigla
            e.Graphics.DrawImage(InfoFirma.GetImageFromDatabase("Sigla"), New System.Drawing.RectangleF(PozitieX + 185, PozitieY + 5, 210, 80))

            ' Centre alignment puts the title in the middle of the 210-wide band under the logo,
            ' which spans the same 185 to 395 range.
            format.Alignment = StringAlignment.Center

            ' FACTURA			
            If bDemoVersion Then
                ' The title box at 90 to 110 sits 5 units below the 80-high logo that starts at 5.
                ' The demo and normal titles share exactly the same box and differ only in their
                ' text.
                rectF1 = New System.Drawing.RectangleF(PozitieX + 185, PozitieY + 90, 210, 20)
                e.Graphics.DrawString("FACTURĂ DEMO", TitluFont, myBrush, rectF1, format)
            Else
                rectF1 = New System.Drawing.RectangleF(PozitieX + 185, PozitieY + 90, 210, 20)
                e.Graphics.DrawString("FACTURĂ", TitluFont, myBrush, rectF1, format)
            End If

            ' Numar, serie si data facturii			
            format.Alignment = StringAlignment.Near

            ' The number box at 120 to 155 starts 10 units below the title box and ends 3 units
            ' above the currency line at 158.
            rectF1 = New System.Drawing.RectangleF(PozitieX + 185, PozitieY + 120, 210, 35)
            ' The series, number and date are boxed together; three 7-point lines fit in the
            ' 35-unit height.
            e.Graphics.DrawRectangle(myPen, Rectangle.Truncate(rectF1))
            ' Series, number and date come from cells 0, 1 and 2. Strings.Format prints the date
            ' cell as day, month and four-digit year separated by dots, regardless of the system
            ' date format.
            e.Graphics.DrawString("Seria: " & dgv3.SelectedCells(0).Value.ToString & ControlChars.NewLine & _
                "Nr. facturii: " & dgv3.SelectedCells(1).Value.ToString & ControlChars.NewLine & _
                "Data (ziua, luna, anul): " & Strings.Format(dgv3.SelectedCells(2).Value, "dd.MM.yyyy"), NormalFont, myBrush, rectF1, format)

            ' Client			
            format.Alignment = StringAlignment.Near
            ' The buyer block ends at 160, and the currency line is drawn at 158 just below it.
            rectF1 = New System.Drawing.RectangleF(PozitieX + 400, PozitieY, 180, 160)

            ' Both branches print the same seven buyer lines from cells 5 to 11: name,
            ' registration number, tax code, seat, county, IBAN and bank. They differ only in the
            ' DEMO tag after the name.
            If bDemoVersion Then
                ' Demo prints tag the buyer name as well as the supplier name.
                e.Graphics.DrawString("Cumpărător: " & dgv3.SelectedCells(5).Value.ToString & " DEMO" & ControlChars.NewLine & _
                    "Nr. Reg. Com.: " & dgv3.SelectedCells(6).Value.ToString & ControlChars.NewLine & _
                    "C.I.F./C.N.P.: " & dgv3.SelectedCells(7).Value.ToString & ControlChars.NewLine & _
                    "Sediul: " & dgv3.SelectedCells(8).Value.ToString & ControlChars.NewLine & _
                    "Judeţul: " & dgv3.SelectedCells(9).Value.ToString & ControlChars.NewLine & _
                    "IBAN: " & dgv3.SelectedCells(10).Value.ToString & ControlChars.NewLine & _
                    "Banca: " & dgv3.SelectedCells(11).Value.ToString, NormalFont, myBrush, rectF1, format)
            Else
                e.Graphics.DrawString("Cumpărător: " & dgv3.SelectedCells(5).Value.ToString & ControlChars.NewLine & _
                    "Nr. Reg. Com.: " & dgv3.SelectedCells(6).Value.ToString & ControlChars.NewLine & _
                    "C.I.F./C.N.P.: " & dgv3.SelectedCells(7).Value.ToString & ControlChars.NewLine & _
                    "Sediul: " & dgv3.SelectedCells(8).Value.ToString & ControlChars.NewLine & _
                    "Judeţul: " & dgv3.SelectedCells(9).Value.ToString & ControlChars.NewLine & _
                    "IBAN: " & dgv3.SelectedCells(10).Value.ToString & ControlChars.NewLine & _
                    "Banca: " & dgv3.SelectedCells(11).Value.ToString, NormalFont, myBrush, rectF1, format)
            End If

            ' Far alignment pushes the currency text against the right edge of its strip, so it
            ' lines up under the buyer block whatever its length.
            format.Alignment = StringAlignment.Far
            ' Right-aligned in a 178 × 9 strip, so it ends at 578, just inside the 580 outline.
            rectF1 = New System.Drawing.RectangleF(PozitieX + 400, PozitieY + 158, 178, 9)
            ' LEI-only mode is tested before the rate, so it labels the currency LEI even when
            ' cell 28 is 1 and no conversion happens in the table.
            If bTiparesteDoarInLEI Then
                e.Graphics.DrawString("Monedă: LEI", NormalFont, myBrush, rectF1, format)
            Else
                ' The rate text is compared with the number 1, so VB converts the text to a number
                ' first; any text whose value is 1 means no conversion is shown. Rate text that
                ' cannot be read as a number throws here.
                If dgv3.SelectedCells(28).Value.ToString <> 1 Then
                    If bTiparesteEchivalentaLEI Then
                        ' With equivalence on, the label also states the rate, e.g. 1 EUR = 4.95
                        ' LEI, taking the code from cell 27 and the rate text from cell 28 as
                        ' stored.
                        e.Graphics.DrawString("Monedă: " & dgv3.SelectedCells(27).Value.ToString & " (1 " & dgv3.SelectedCells(27).Value.ToString & " = " & dgv3.SelectedCells(28).Value.ToString & " LEI)", NormalFont, myBrush, rectF1, format)
                    Else
                        ' The rate is not 1 but equivalence is off, so only the currency code from
                        ' cell 27 is shown. This matches the unconverted amounts printed in the
                        ' table.
                        e.Graphics.DrawString("Monedă: " & dgv3.SelectedCells(27).Value.ToString, NormalFont, myBrush, rectF1, format)
                    End If
                Else
                    ' A rate of 1 always shows just the code, even with equivalence on, because
                    ' the table then prints no lei figures to refer to.
                    e.Graphics.DrawString("Monedă: " & dgv3.SelectedCells(27).Value.ToString, NormalFont, myBrush, rectF1, format)
                End If
            End If
        Else
            ' Sublinieri
            e.Graphics.DrawRectangle(myPen, Rectangle.Truncate(rectF1))

            ' Furnizor		
            format.Alignment = StringAlignment.Near
            ' The full-A4 supplier text is built exactly as in the half-A4 branch, field by field.
            ' A change to the supplier block must be made in both places, or the two layouts will
            ' print different supplier details.
            If bDemoVersion Then sFurnizor = "Furnizor: " & InfoFirma.Get_InfoFirma("Denumire") & " DEMO" Else sFurnizor = "Furnizor: " & sDenumireFirma
            sFurnizor = sFurnizor & ControlChars.NewLine & "Nr. Reg. Com.: " & InfoFirma.Get_InfoFirma("NrRegCom")
            sFurnizor = sFurnizor & ControlChars.NewLine & "C.I.F. / C.N.P.: " & InfoFirma.Get_InfoFirma("CIF_CNP")
            sFurnizor = sFurnizor & ControlChars.NewLine & "Sediul: " & InfoFirma.Get_InfoFirma("Sediul")
            sFurnizor = sFurnizor & ControlChars.NewLine & "Judeţul: " & InfoFirma.Get_InfoFirma("Judetul")
            If InfoFirma.Get_InfoFirma("Valuta1") <> "" Then
                sFurnizor = sFurnizor & ControlChars.NewLine & "IBAN (" & InfoFirma.Get_InfoFirma("Valuta1") & "): " & InfoFirma.Get_InfoFirma("ContIBAN1")
            Else
                sFurnizor = sFurnizor & ControlChars.NewLine & "IBAN: " & InfoFirma.Get_InfoFirma("ContIBAN1")
            End If
            sFurnizor = sFurnizor & ControlChars.NewLine & "Banca: " & InfoFirma.Get_InfoFirma("Banca1")
            If InfoFirma.Get_InfoFirma("ContIBAN2") <> "" Then
                If InfoFirma.Get_InfoFirma("Valuta2") <> "" Then
                    sFurnizor = sFurnizor & ControlChars.NewLine & "IBAN (" & InfoFirma.Get_InfoFirma("Valuta2") & "): " & InfoFirma.Get_InfoFirma("ContIBAN2")
                Else
                    sFurnizor = sFurnizor & ControlChars.NewLine & "IBAN: " & InfoFirma.Get_InfoFirma("ContIBAN2")
                End If
                sFurnizor = sFurnizor & ControlChars.NewLine & "Banca: " & InfoFirma.Get_InfoFirma("Banca2")
            End If
            If InfoFirma.Get_InfoFirma("ContIBAN3") <> "" Then
                If InfoFirma.Get_InfoFirma("Valuta3") <> "" Then
                    sFurnizor = sFurnizor & ControlChars.NewLine & "IBAN (" & InfoFirma.Get_InfoFirma("Valuta3") & "): " & InfoFirma.Get_InfoFirma("ContIBAN3")
                Else
                    sFurnizor = sFurnizor & ControlChars.NewLine & "IBAN: " & InfoFirma.Get_InfoFirma("ContIBAN3")
                End If
                sFurnizor = sFurnizor & ControlChars.NewLine & "Banca: " & InfoFirma.Get_InfoFirma("Banca3")
            End If
            sFurnizor = sFurnizor & ControlChars.NewLine & "Capital social: " & InfoFirma.Get_InfoFirma("CapitalSocial")
            If InfoFirma.Get_InfoFirma("PunctDeLucru") <> "" Then sFurnizor = sFurnizor & ControlChars.NewLine & "Punct de lucru: " & InfoFirma.Get_InfoFirma("PunctDeLucru")
            sFurnizor = sFurnizor & ControlChars.NewLine & InfoFirma.Get_InfoFirma("AlteInformatii")

            ' Full-A4 header: the supplier is 260 wide, the logo and title run from 270 to 480,
            ' and the buyer from 490 to 750.
            rectF1 = New System.Drawing.RectangleF(PozitieX, PozitieY, 260, 170)

            ' The full-A4 supplier column is 260 wide, so the same text wraps less than in the
            ' 180-wide half-A4 column. It ends 10 units before the logo at 270.
            e.Graphics.DrawString(sFurnizor, NormalFont, myBrush, rectF1, format)

            ' Sigla
            e.Graphics.DrawImage(InfoFirma.GetImageFromDatabase("Sigla"), New System.Drawing.RectangleF(PozitieX + 270, PozitieY + 5, 210, 80))

            ' Centre alignment again for the title, now in the 270 to 480 band under the full-A4
            ' logo.
            format.Alignment = StringAlignment.Center

            ' FACTURA			
            If bDemoVersion Then
                ' The title box is at 90, the same vertical position as on half A4, moved right to
                ' x 270 so it stays under the logo.
                rectF1 = New System.Drawing.RectangleF(PozitieX + 270, PozitieY + 90, 210, 20)
                e.Graphics.DrawString("FACTURĂ DEMO", TitluFont, myBrush, rectF1, format)
            Else
                rectF1 = New System.Drawing.RectangleF(PozitieX + 270, PozitieY + 90, 210, 20)
                e.Graphics.DrawString("FACTURĂ", TitluFont, myBrush, rectF1, format)
            End If

            ' Numar, serie si data facturii			
            format.Alignment = StringAlignment.Near

            ' Same 210 × 35 number box as on half A4, moved to x 270 so it stays under the title.
            rectF1 = New System.Drawing.RectangleF(PozitieX + 270, PozitieY + 120, 210, 35)
            e.Graphics.DrawRectangle(myPen, Rectangle.Truncate(rectF1))
            e.Graphics.DrawString("Seria: " & dgv3.SelectedCells(0).Value.ToString & ControlChars.NewLine & _
                "Nr. facturii: " & dgv3.SelectedCells(1).Value.ToString & ControlChars.NewLine & _
                "Data (ziua, luna, anul): " & Strings.Format(dgv3.SelectedCells(2).Value, "dd.MM.yyyy"), NormalFont, myBrush, rectF1, format)

            ' Client			
            format.Alignment = StringAlignment.Near
            ' The buyer block runs from 490 to 750, ending on the outline's right edge. It stops
            ' at 160 so the currency line at 158 fits along its bottom.
            rectF1 = New System.Drawing.RectangleF(PozitieX + 490, PozitieY, 260, 160)

            ' Same buyer lines and DEMO rule as in the half-A4 header, from cells 5 to 11, only in
            ' the wider box.
            If bDemoVersion Then
                e.Graphics.DrawString("Cumpărător: " & dgv3.SelectedCells(5).Value.ToString & " DEMO" & ControlChars.NewLine & _
                    "Nr. Reg. Com.: " & dgv3.SelectedCells(6).Value.ToString & ControlChars.NewLine & _
                    "C.I.F./C.N.P.: " & dgv3.SelectedCells(7).Value.ToString & ControlChars.NewLine & _
                    "Sediul: " & dgv3.SelectedCells(8).Value.ToString & ControlChars.NewLine & _
                    "Judeţul: " & dgv3.SelectedCells(9).Value.ToString & ControlChars.NewLine & _
                    "IBAN: " & dgv3.SelectedCells(10).Value.ToString & ControlChars.NewLine & _
                    "Banca: " & dgv3.SelectedCells(11).Value.ToString, NormalFont, myBrush, rectF1, format)
            Else
                e.Graphics.DrawString("Cumpărător: " & dgv3.SelectedCells(5).Value.ToString & ControlChars.NewLine & _
                    "Nr. Reg. Com.: " & dgv3.SelectedCells(6).Value.ToString & ControlChars.NewLine & _
                    "C.I.F./C.N.P.: " & dgv3.SelectedCells(7).Value.ToString & ControlChars.NewLine & _
                    "Sediul: " & dgv3.SelectedCells(8).Value.ToString & ControlChars.NewLine & _
                    "Judeţul: " & dgv3.SelectedCells(9).Value.ToString & ControlChars.NewLine & _
                    "IBAN: " & dgv3.SelectedCells(10).Value.ToString & ControlChars.NewLine & _
                    "Banca: " & dgv3.SelectedCells(11).Value.ToString, NormalFont, myBrush, rectF1, format)
            End If

            format.Alignment = StringAlignment.Far
            ' 572 + 178 = 750, so the currency line is right-aligned to the outline's right edge.
            rectF1 = New System.Drawing.RectangleF(PozitieX + 572, PozitieY + 158, 178, 9)
            ' Same three-way currency label as in the half-A4 header: LEI-only is tested first,
            ' then a rate of 1, then equivalence.
            If bTiparesteDoarInLEI Then
                e.Graphics.DrawString("Monedă: LEI", NormalFont, myBrush, rectF1, format)
            Else
                If dgv3.SelectedCells(28).Value.ToString <> 1 Then
                    If bTiparesteEchivalentaLEI Then
                        e.Graphics.DrawString("Monedă: " & dgv3.SelectedCells(27).Value.ToString & " (1 " & dgv3.SelectedCells(27).Value.ToString & " = " & dgv3.SelectedCells(28).Value.ToString & " LEI)", NormalFont, myBrush, rectF1, format)
                    Else
                        e.Graphics.DrawString("Monedă: " & dgv3.SelectedCells(27).Value.ToString, NormalFont, myBrush, rectF1, format)
                    End If
                Else
                    e.Graphics.DrawString("Monedă: " & dgv3.SelectedCells(27).Value.ToString, NormalFont, myBrush, rectF1, format)
                End If
            End If
        End If

        ' Instiintare 
        If dgv3.SelectedCells(23).Value Then
            ' The background is drawn before the product table, so the grid and row text print
            ' over it. Its x centres a 435-wide image in the body: (580 − 435) / 2 ≈ 72 and (750 −
            ' 435) / 2 ≈ 158.
            e.Graphics.DrawImage(InfoFirma.GetImageFromDatabase("Fundal"), New System.Drawing.RectangleF(PozitieX + 72, PozitieY + 210, 435, 130))
        Else
            ' On full A4, x 158 centres the same 435 × 130 background image in the 750-wide body.
            ' Its top at 210 is 5 units below the top of the product body.
            e.Graphics.DrawImage(InfoFirma.GetImageFromDatabase("Fundal"), New System.Drawing.RectangleF(PozitieX + 158, PozitieY + 210, 435, 130))
        End If

        ' Factura ANULATA
        If frmMain.DataGridView3.SelectedCells(34).Value = 1 Then
            ' Cell 34 equal to 1 marks a cancelled invoice. The word is centred horizontally in a
            ' box that spans the full body width of the chosen layout.
            format.Alignment = StringAlignment.Center
            ' The stamp box starts at 200, just above the product body at 205. It is drawn before
            ' the table, so the grid and the row text print over the pink letters.
            If dgv3.SelectedCells(23).Value Then
                ' The stamp box spans the full body width of the chosen layout.
                rectF1 = New System.Drawing.RectangleF(PozitieX, PozitieY + 200, 580, 60)
            Else
                rectF1 = New System.Drawing.RectangleF(PozitieX, PozitieY + 200, 750, 60)
            End If

            ' Culoare formulare
            Dim sfont As New Font("Arial", 72, FontStyle.Bold, GraphicsUnit.Point) ' Creiem un font nou
            ' A light pink brush keeps the stamp pale, so the product rows printed over it later
            ' stay readable.
            Dim sBrush As New SolidBrush(Color.LightPink)
            e.Graphics.DrawString("ANULAT", sfont, sBrush, rectF1, format)
            ' The stamp font and brush are local to this branch and are disposed right after the
            ' draw. They are not in the Finally block's list.
            sfont.Dispose()
            sBrush.Dispose()
        End If


        ' Data scadenta
        Dim sInfoScadenta As String = ""
        ' Cell 3 turns the due date from cell 4 on, and cell 22 adds free text after it. A
        ' non-empty result shortens the table by 25 to make room for a box just above the footer.
        If dgv3.SelectedCells(3).Value Then sInfoScadenta = "Data scadentă: " & Strings.Format(dgv3.SelectedCells(4).Value, "dd.MM.yyyy") & ControlChars.NewLine
        ' When cell 3 is false, sInfoScadenta holds only cell 22's text. When both are empty it
        ' stays empty, and every table below keeps its full 140-unit body.
        If dgv3.SelectedCells(22).Value.ToString <> "" Then sInfoScadenta = sInfoScadenta & dgv3.SelectedCells(22).Value.ToString

        ' Top of the footer band in every layout. The table body ends exactly there: 205 + 140 =
        ' 345. When a due box is shown, the body ends at 205 + 115 = 320 and the 25-high due box
        ' fills the gap.
        Dim nLiniaDespartitoare As Integer
        ' All totals are Doubles. Rounding happens only through ToString(sZecimale): when a figure
        ' is printed, and for the lei value sum line by line as each value is added.
        Dim nTotalFaraTVA_Cota, GeneralTotalLEI As Double
        Dim nTotalFaraTVA_LEI, nTotalTVA_LEI As Double
        Dim nTotalTVA_Cota, GeneralTotal As Double

        ' nTotalFaraTVA_Cota sums line values in the invoice currency. nTotalFaraTVA_LEI sums the same values converted
        ' to lei, each rounded by sZecimale first. nTotalTVA_Cota sums VAT in the invoice currency, and
        ' nTotalTVA_LEI sums VAT in lei, unrounded. After the loop, GeneralTotal = nTotalFaraTVA_Cota + nTotalTVA_Cota
        ' and GeneralTotalLEI = nTotalFaraTVA_LEI + nTotalTVA_LEI.
        nTotalFaraTVA_Cota = 0 : GeneralTotalLEI = 0
        nTotalFaraTVA_LEI = 0 : nTotalTVA_LEI = 0
        nTotalTVA_Cota = 0 : GeneralTotal = 0
        ' Centre alignment set here is what the table headers in the branches below rely on; only
        ' the single-rate branches set it again.
        format.Alignment = StringAlignment.Center

        ' Cell 37 is the value passed to every helper named *_Factura here. VAT payers get the VAT
        ' columns, and non-payers go to the branch that prints values only.
        If IsNeplatitorTVA_Factura(dgv3.SelectedCells(37).Value.ToString) = False Then
            ' Cell 23 is read again to pick the layout. Each branch below sets nLiniaDespartitoare
            ' to 345 before drawing the signature image and the footer, and the credit line after
            ' all branches relies on that value.
            If dgv3.SelectedCells(23).Value Then	' Jumatate A4
                ' Semnatura si stampila
                nLiniaDespartitoare = 345
                ' The stamp image spans 309 to 445, across the bottom of the table and the footer.
                ' It is drawn before the footer boxes, so their lines and text print over it.
                e.Graphics.DrawImage(InfoFirma.GetImageFromDatabase("SemnaturaStampila"), New System.Drawing.RectangleF(PozitieX, PozitieY + nLiniaDespartitoare - 36, 140, 136))

                ' Cota unica, TVA Incasare
                If IsCotaUnicaTVA_Factura(dgv3.SelectedCells(37).Value.ToString) = False Then
                    ' Column x positions are 0, 30, 170, 210, 260, 340, 420, 500, ending at 580.
                    ' They repeat unchanged in the header, numbering row, body boxes and loop, so
                    ' change them together.
                    rectF1 = New System.Drawing.RectangleF(PozitieX, PozitieY + 170, 30, 25)
                    ' The column title row is 25 high, from 170 to 195, and the 10-high numbering
                    ' row follows from 195 to 205. The product body therefore starts at 205.
                    e.Graphics.DrawRectangle(myPen, Rectangle.Truncate(rectF1))
                    e.Graphics.DrawString("Nr. crt.", NormalFont, myBrush, rectF1, format)
                    rectF1 = New System.Drawing.RectangleF(PozitieX + 30, PozitieY + 170, 140, 25)
                    e.Graphics.DrawRectangle(myPen, Rectangle.Truncate(rectF1))
                    e.Graphics.DrawString("Denumirea produselor" & ControlChars.NewLine & "sau a serviciilor", NormalFont, myBrush, rectF1, format)
                    rectF1 = New System.Drawing.RectangleF(PozitieX + 170, PozitieY + 170, 40, 25)
                    e.Graphics.DrawRectangle(myPen, Rectangle.Truncate(rectF1))
                    e.Graphics.DrawString("U.M.", NormalFont, myBrush, rectF1, format)
                    rectF1 = New System.Drawing.RectangleF(PozitieX + 210, PozitieY + 170, 50, 25)
                    e.Graphics.DrawRectangle(myPen, Rectangle.Truncate(rectF1))
                    e.Graphics.DrawString("Cantitatea", NormalFont, myBrush, rectF1, format)
                    rectF1 = New System.Drawing.RectangleF(PozitieX + 260, PozitieY + 170, 80, 25)
                    e.Graphics.DrawRectangle(myPen, Rectangle.Truncate(rectF1))
                    e.Graphics.DrawString("Preţ unitar" & ControlChars.NewLine & "(fără T.V.A.)", NormalFont, myBrush, rectF1, format)
                    rectF1 = New System.Drawing.RectangleF(PozitieX + 340, PozitieY + 170, 80, 25)
                    e.Graphics.DrawRectangle(myPen, Rectangle.Truncate(rectF1))
                    e.Graphics.DrawString("Cota T.V.A.", NormalFont, myBrush, rectF1, format)
                    rectF1 = New System.Drawing.RectangleF(PozitieX + 420, PozitieY + 170, 80, 25)
                    e.Graphics.DrawRectangle(myPen, Rectangle.Truncate(rectF1))
                    e.Graphics.DrawString("Valoarea", NormalFont, myBrush, rectF1, format)
                    rectF1 = New System.Drawing.RectangleF(PozitieX + 500, PozitieY + 170, 80, 25)
                    e.Graphics.DrawRectangle(myPen, Rectangle.Truncate(rectF1))
                    e.Graphics.DrawString("Valoarea T.V.A.", NormalFont, myBrush, rectF1, format)

                    ' The numbering row under the titles is drawn in the 6-point font, with one
                    ' box per column at the same x positions as the title boxes above.
                    rectF1 = New System.Drawing.RectangleF(PozitieX, PozitieY + 195, 30, 10)
                    e.Graphics.DrawRectangle(myPen, Rectangle.Truncate(rectF1))
                    ' Columns are numbered 0 to 7. "6 (3x4)" marks the value as quantity times
                    ' unit price, and the payable label below refers to columns 6 and 7.
                    e.Graphics.DrawString("0", AnulatFont, myBrush, rectF1, format)
                    rectF1 = New System.Drawing.RectangleF(PozitieX + 30, PozitieY + 195, 140, 10)
                    e.Graphics.DrawRectangle(myPen, Rectangle.Truncate(rectF1))
                    e.Graphics.DrawString("1", AnulatFont, myBrush, rectF1, format)
                    rectF1 = New System.Drawing.RectangleF(PozitieX + 170, PozitieY + 195, 40, 10)
                    e.Graphics.DrawRectangle(myPen, Rectangle.Truncate(rectF1))
                    e.Graphics.DrawString("2", AnulatFont, myBrush, rectF1, format)
                    rectF1 = New System.Drawing.RectangleF(PozitieX + 210, PozitieY + 195, 50, 10)
                    e.Graphics.DrawRectangle(myPen, Rectangle.Truncate(rectF1))
                    e.Graphics.DrawString("3", AnulatFont, myBrush, rectF1, format)
                    rectF1 = New System.Drawing.RectangleF(PozitieX + 260, PozitieY + 195, 80, 10)
                    e.Graphics.DrawRectangle(myPen, Rectangle.Truncate(rectF1))
                    e.Graphics.DrawString("4", AnulatFont, myBrush, rectF1, format)
                    rectF1 = New System.Drawing.RectangleF(PozitieX + 340, PozitieY + 195, 80, 10)
                    e.Graphics.DrawRectangle(myPen, Rectangle.Truncate(rectF1))
                    e.Graphics.DrawString("5", AnulatFont, myBrush, rectF1, format)
                    rectF1 = New System.Drawing.RectangleF(PozitieX + 420, PozitieY + 195, 80, 10)
                    e.Graphics.DrawRectangle(myPen, Rectangle.Truncate(rectF1))
                    e.Graphics.DrawString("6 (3x4)", AnulatFont, myBrush, rectF1, format)
                    rectF1 = New System.Drawing.RectangleF(PozitieX + 500, PozitieY + 195, 80, 10)
                    e.Graphics.DrawRectangle(myPen, Rectangle.Truncate(rectF1))
                    e.Graphics.DrawString("7", AnulatFont, myBrush, rectF1, format)

                    ' nDreptunghi is the height of the product body below the numbering row. It
                    ' sizes the empty column boxes and also sets how many rows fit on each page.
                    Dim nDreptunghi As Integer
                    ' The body is 140 high, or 115 when the due box takes the last 25 units above
                    ' the footer.
                    If sInfoScadenta <> "" Then nDreptunghi = 115 Else nDreptunghi = 140

                    ' The column boxes are drawn empty at a fixed height. Rows are then written
                    ' inside them, and the boxes do not grow with the number of rows.
                    rectF1 = New System.Drawing.RectangleF(PozitieX, PozitieY + 205, 30, nDreptunghi)
                    ' The body boxes share their edges, so together they draw the vertical grid
                    ' lines of the table, from 205 down to 345, or down to 320 when a due box is
                    ' shown.
                    e.Graphics.DrawRectangle(myPen, Rectangle.Truncate(rectF1))
                    rectF1 = New System.Drawing.RectangleF(PozitieX + 30, PozitieY + 205, 140, nDreptunghi)
                    e.Graphics.DrawRectangle(myPen, Rectangle.Truncate(rectF1))
                    rectF1 = New System.Drawing.RectangleF(PozitieX + 170, PozitieY + 205, 40, nDreptunghi)
                    e.Graphics.DrawRectangle(myPen, Rectangle.Truncate(rectF1))
                    rectF1 = New System.Drawing.RectangleF(PozitieX + 210, PozitieY + 205, 50, nDreptunghi)
                    e.Graphics.DrawRectangle(myPen, Rectangle.Truncate(rectF1))
                    rectF1 = New System.Drawing.RectangleF(PozitieX + 260, PozitieY + 205, 80, nDreptunghi)
                    e.Graphics.DrawRectangle(myPen, Rectangle.Truncate(rectF1))
                    rectF1 = New System.Drawing.RectangleF(PozitieX + 340, PozitieY + 205, 80, nDreptunghi)
                    e.Graphics.DrawRectangle(myPen, Rectangle.Truncate(rectF1))
                    rectF1 = New System.Drawing.RectangleF(PozitieX + 420, PozitieY + 205, 80, nDreptunghi)
                    e.Graphics.DrawRectangle(myPen, Rectangle.Truncate(rectF1))
                    rectF1 = New System.Drawing.RectangleF(PozitieX + 500, PozitieY + 205, 80, nDreptunghi)
                    e.Graphics.DrawRectangle(myPen, Rectangle.Truncate(rectF1))

                    ' Get_PS_Factura fills arr, and the array is built from arr right after, so
                    ' this call must come before the row loop.
                    Get_PS_Factura(dgv3.SelectedCells(37).Value.ToString)

                    ' nIndice is the read position in a. It starts at 0, the first line's name,
                    ' and every pass of the loop must advance it by exactly seven.
                    Dim nIndice As Integer = 0
                    Dim nTotalLinii As Integer
                    ' ArrayList.ToArray with a type needs every item in arr to be a String; any
                    ' other item makes the copy throw.
                    Dim a() As String = arr.ToArray(GetType(String))

                    ' Each product line takes seven consecutive items: name, unit, quantity, unit
                    ' price, value, VAT rate text and VAT value, matching the columns they are
                    ' drawn in. "/" is floating division, and the result is rounded when stored in
                    ' an Integer. arr must therefore hold whole groups of seven: 21 items give 3
                    ' lines.
                    nTotalLinii = a.Length / 7
                    ' i starts at 1 on every page, and the loop always walks all lines. The clip
                    ' and shift below decide which rows are visible, while the footer totals still
                    ' include every line of the invoice.
                    i = 1
                    ' The box shows only this page's rows: earlier pages' rows are moved up out
                    ' of it and later rows fall below it, to be drawn on the next page.
                    Dim nRanduriPePagina As Integer = Math.Max(1, Int(nDreptunghi / nInaltimeLinie))
                    ' Saves the graphics state, so the clip and shift set next can be undone after
                    ' the loop and the footer is drawn at its normal place.
                    Dim stareGrafica = e.Graphics.Save()
                    ' The clip is exactly nRanduriPePagina rows tall, 5 × 24 = 120 of the 140-unit
                    ' body by default. A row that would only partly fit is hidden, and its full
                    ' height is left for the next page.
                    e.Graphics.SetClip(New System.Drawing.RectangleF(PozitieX, PozitieY + 205, 580, nRanduriPePagina * nInaltimeLinie))
                    ' The clip was set before this shift and stays over the body. On page 2 with 5
                    ' rows per page, drawing moves up 5 × 24 = 120, so row 6 at 205 + 120 lands on
                    ' the body top at 205. nPaginaCurenta must be 0 when a print job starts, or
                    ' the first page does not begin at row 1.
                    e.Graphics.TranslateTransform(0, -nPaginaCurenta * nRanduriPePagina * nInaltimeLinie)
                    ' Do ... Loop Until tests at the end, so the body runs once even when
                    ' nTotalLinii is 0. arr must hold at least one full line before printing.
                    Do
                        ' Each cell gets a fresh StringFormat, which resets the alignment; it is
                        ' then set per column. NoClip lets a name that wraps to more lines than
                        ' the row allows print on into the next row's space.
                        format.Dispose()
                        format = New StringFormat(StringFormatFlags.NoClip)
                        format.Alignment = StringAlignment.Center
                        ' Row i starts at 205 + (i - 1) × nInaltimeLinie. With the default of 24, row
                        ' 5 spans 301 to 325, inside the body that ends at 345. A sixth row would
                        ' span 325 to 349, so it is clipped here and starts the next page.
                        rectF1 = New System.Drawing.RectangleF(PozitieX, PozitieY + 205 + (i - 1) * nInaltimeLinie, 30, nInaltimeLinie)
                        ' i.ToString prints the row number. Because i counts from 1 on every page,
                        ' numbering keeps running across pages: with 5 rows per page, the second
                        ' page's first visible row is 6.
                        e.Graphics.DrawString(i.ToString, NormalFont, myBrush, rectF1, format)

                        format.Dispose()
                        format = New StringFormat(StringFormatFlags.NoClip)
                        format.Alignment = StringAlignment.Near
                        rectF1 = New System.Drawing.RectangleF(PozitieX + 30, PozitieY + 205 + (i - 1) * nInaltimeLinie, 140, nInaltimeLinie)
                        ' Field 0, the product name, printed as stored text. A long name wraps
                        ' within the 140-unit column width.
                        e.Graphics.DrawString(a(nIndice), NormalFont, myBrush, rectF1, format)

                        ' nIndice is the read position in a. It moves one field per column and
                        ' must land on the next line's name, a multiple of 7, at the end of each
                        ' pass.
                        nIndice = nIndice + 1
                        format.Dispose()
                        format = New StringFormat(StringFormatFlags.NoClip)
                        format.Alignment = StringAlignment.Center

                        ' Field 1, the unit of measure, in the 40-wide column. From here until the
                        ' next row, the centred format created above is reused for every column.
                        rectF1 = New System.Drawing.RectangleF(PozitieX + 170, PozitieY + 205 + (i - 1) * nInaltimeLinie, 40, nInaltimeLinie)
                        e.Graphics.DrawString(a(nIndice), NormalFont, myBrush, rectF1, format)
                        nIndice = nIndice + 1

                        ' Field 2, the quantity, printed as stored text with no number format,
                        ' unlike the price and value columns.
                        rectF1 = New System.Drawing.RectangleF(PozitieX + 210, PozitieY + 205 + (i - 1) * nInaltimeLinie, 50, nInaltimeLinie)
                        e.Graphics.DrawString(a(nIndice), NormalFont, myBrush, rectF1, format)
                        nIndice = nIndice + 1

                        ' Field 3, the unit price, in the 80-wide column from 260 to 340.
                        rectF1 = New System.Drawing.RectangleF(PozitieX + 260, PozitieY + 205 + (i - 1) * nInaltimeLinie, 80, nInaltimeLinie)
                        ' Unit price column. LEI-only mode prints price × rate. Equivalence mode
                        ' prints the currency price, with the lei price in brackets on a second
                        ' line. Otherwise, or with a rate of 1, the stored price is printed as it
                        ' is.
                        If dgv3.SelectedCells(28).Value.ToString <> 1 Then
                            If bTiparesteDoarInLEI Then
                                ' The text operands are multiplied as numbers, with VB converting
                                ' them in the current culture. With a unit price of 10 and a rate
                                ' of 4.95, this prints 49.50 when sZecimale keeps two decimals.
                                e.Graphics.DrawString(CDbl(a(nIndice) * dgv3.SelectedCells(28).Value.ToString).ToString(sZecimale), NormalFont, myBrush, rectF1, format)
                            Else
                                ' In equivalence mode, the currency price prints with the cell-27
                                ' code, then the lei price in brackets. A price of 10 at a rate of
                                ' 5 prints 10.00 and the code, over [50.00 LEI], when sZecimale
                                ' keeps two decimals.
                                If bTiparesteEchivalentaLEI Then
                                    e.Graphics.DrawString(CDbl(a(nIndice)).ToString(sZecimale) & " " & dgv3.SelectedCells(27).Value.ToString & ControlChars.NewLine & "[" & CDbl(a(nIndice) * dgv3.SelectedCells(28).Value.ToString).ToString(sZecimale) & " LEI]", NormalFont, myBrush, rectF1, format)
                                Else
                                    ' The rate is not 1 and neither lei mode is on: the stored
                                    ' price is printed, formatted through sZecimale.
                                    e.Graphics.DrawString(CDbl(a(nIndice)).ToString(sZecimale), NormalFont, myBrush, rectF1, format)
                                End If
                            End If
                        Else
                            ' With a rate of 1, every mode prints the stored price. CDbl reads the
                            ' text in the current culture and throws if it is not a number.
                            e.Graphics.DrawString(CDbl(a(nIndice)).ToString(sZecimale), NormalFont, myBrush, rectF1, format)
                        End If

                        ' Jumps past the value (index 4) to the rate text (index 5) for the rate
                        ' column. The step back just below returns to the value.
                        nIndice = nIndice + 2

                        ' Field 5, the VAT rate text such as 19%, printed in the rate column
                        ' exactly as stored.
                        rectF1 = New System.Drawing.RectangleF(PozitieX + 340, PozitieY + 205 + (i - 1) * nInaltimeLinie, 80, nInaltimeLinie)
                        e.Graphics.DrawString(a(nIndice), NormalFont, myBrush, rectF1, format)
                        ' Back on the value field, index 4. The quantity is then a(nIndice - 2)
                        ' and the unit price a(nIndice - 1).
                        nIndice = nIndice - 1

                        ' Value column, 420 to 500. a(nIndice) is now field 4, the stored value.
                        rectF1 = New System.Drawing.RectangleF(PozitieX + 420, PozitieY + 205 + (i - 1) * nInaltimeLinie, 80, nInaltimeLinie)

                        If dgv3.SelectedCells(28).Value.ToString <> 1 Then
                            If bTiparesteDoarInLEI Then
                                ' In LEI-only mode the value printed is the lei unit price,
                                ' rounded through sZecimale, times the quantity. It is not the
                                ' stored value times the rate. With a two-decimal sZecimale, 3 ×
                                ' 1.01 at a rate of 4.9765 prints 5.03 × 3 = 15.09. The total
                                ' below adds 3.03 × 4.9765 rounded, which is 15.08.
                                e.Graphics.DrawString(CDbl(CDbl(CDbl(a(nIndice - 1)) * dgv3.SelectedCells(28).Value.ToString).ToString(sZecimale) * a(nIndice - 2)).ToString(sZecimale), NormalFont, myBrush, rectF1, format)
                            Else
                                ' Equivalence prints the stored value in the invoice currency,
                                ' with the stored value × rate in brackets. This lei figure is the
                                ' converted value, not the rounded price × quantity that LEI-only
                                ' mode prints.
                                If bTiparesteEchivalentaLEI Then
                                    e.Graphics.DrawString(CDbl(a(nIndice)).ToString(sZecimale) & " " & dgv3.SelectedCells(27).Value.ToString & ControlChars.NewLine & "[" & CDbl(a(nIndice) * dgv3.SelectedCells(28).Value.ToString).ToString(sZecimale) & " LEI]", NormalFont, myBrush, rectF1, format)
                                Else
                                    ' The rate is not 1 and neither lei mode is on: the stored
                                    ' value is printed as it is.
                                    e.Graphics.DrawString(CDbl(a(nIndice)).ToString(sZecimale), NormalFont, myBrush, rectF1, format)
                                End If
                            End If
                        Else
                            ' A rate of 1 prints the stored value in every mode.
                            e.Graphics.DrawString(CDbl(a(nIndice)).ToString(sZecimale), NormalFont, myBrush, rectF1, format)
                        End If

                        ' Total - fara TVA in valuta

                        If dgv3.SelectedCells(28).Value.ToString <> 1 Then
                            ' Each lei value is rounded through sZecimale before it is added, so
                            ' nTotalFaraTVA_LEI is the sum of the rounded conversions: a value of 30 at 4.95
                            ' adds 148.50. The round trip relies on CDbl reading back, in the same
                            ' culture, the text that ToString wrote.
                            nTotalFaraTVA_LEI = nTotalFaraTVA_LEI + CDbl((a(nIndice) * dgv3.SelectedCells(28).Value.ToString).ToString(sZecimale))
                        End If

                        ' nTotalFaraTVA_Cota is accumulated in every mode, including a rate of 1. It is the
                        ' invoice-currency total printed whenever lei are not forced.
                        nTotalFaraTVA_Cota = nTotalFaraTVA_Cota + CDbl(a(nIndice))
                        ' Moves from the value (4), past the rate (5), to the VAT value (6). The
                        ' rate is read from then on as a(nIndice - 1) and the value as
                        ' a(nIndice - 2).
                        nIndice = nIndice + 2

                        ' VAT value column, 500 to 580. a(nIndice) is field 6, the stored VAT, and
                        ' a(nIndice - 1) is the rate text.
                        rectF1 = New System.Drawing.RectangleF(PozitieX + 500, PozitieY + 205 + (i - 1) * nInaltimeLinie, 80, nInaltimeLinie)
                        If dgv3.SelectedCells(28).Value.ToString <> 1 Then
                            If bTiparesteDoarInLEI Then
                                ' For the listed rates the lei VAT is recomputed as value × rate ×
                                ' percentage. For example, 30 × 4.95 × 0.19 = 28.215, printed as
                                ' 28.22 with two decimals. The match is on exact text, so a rate
                                ' written any other way, such as "19 %", goes to Case Else.
                                Select Case a(nIndice - 1)
                                    Case "5%"
                                        e.Graphics.DrawString(CDbl(CDbl(a(nIndice - 2)) * dgv3.SelectedCells(28).Value.ToString * 0.05).ToString(sZecimale), NormalFont, myBrush, rectF1, format)
                                        ' Unlike nTotalFaraTVA_LEI, the lei VAT is added unrounded. Rounding
                                        ' happens only when the total is printed.
                                        nTotalTVA_LEI = nTotalTVA_LEI + CDbl(CDbl(a(nIndice - 2)) * dgv3.SelectedCells(28).Value.ToString * 0.05)
                                    ' 9% works like 5%: a value of 100 at a rate of 5 prints 100 ×
                                    ' 5 × 0.09 = 45.00 in lei and adds the same amount to
                                    ' nTotalTVA_LEI.
                                    Case "9%"
                                        e.Graphics.DrawString(CDbl(CDbl(a(nIndice - 2)) * dgv3.SelectedCells(28).Value.ToString * 0.09).ToString(sZecimale), NormalFont, myBrush, rectF1, format)
                                        nTotalTVA_LEI = nTotalTVA_LEI + CDbl(CDbl(a(nIndice - 2)) * dgv3.SelectedCells(28).Value.ToString * 0.09)
                                    ' 19% gives 100 × 5 × 0.19 = 95.00 for the same value of 100
                                    ' and rate of 5.
                                    Case "19%"
                                        e.Graphics.DrawString(CDbl(CDbl(a(nIndice - 2)) * dgv3.SelectedCells(28).Value.ToString * 0.19).ToString(sZecimale), NormalFont, myBrush, rectF1, format)
                                        nTotalTVA_LEI = nTotalTVA_LEI + CDbl(CDbl(a(nIndice - 2)) * dgv3.SelectedCells(28).Value.ToString * 0.19)
                                    ' For a value of 100 at a rate of 5, 20% gives 100.00 and the
                                    ' 24% case below gives 120.00.
                                    Case "20%"
                                        e.Graphics.DrawString(CDbl(CDbl(a(nIndice - 2)) * dgv3.SelectedCells(28).Value.ToString * 0.2).ToString(sZecimale), NormalFont, myBrush, rectF1, format)
                                        nTotalTVA_LEI = nTotalTVA_LEI + CDbl(CDbl(a(nIndice - 2)) * dgv3.SelectedCells(28).Value.ToString * 0.2)
                                    Case "24%"
                                        e.Graphics.DrawString(CDbl(CDbl(a(nIndice - 2)) * dgv3.SelectedCells(28).Value.ToString * 0.24).ToString(sZecimale), NormalFont, myBrush, rectF1, format)
                                        nTotalTVA_LEI = nTotalTVA_LEI + CDbl(CDbl(a(nIndice - 2)) * dgv3.SelectedCells(28).Value.ToString * 0.24)
                                    Case Else
                                        ' Any other rate text converts the stored VAT value (index
                                        ' 6) at the rate instead of recomputing it from the value.
                                        e.Graphics.DrawString(CDbl(a(nIndice) * dgv3.SelectedCells(28).Value.ToString).ToString(sZecimale), NormalFont, myBrush, rectF1, format)
                                        nTotalTVA_LEI = nTotalTVA_LEI + CDbl((a(nIndice) * dgv3.SelectedCells(28).Value.ToString))
                                End Select
                            Else
                                If bTiparesteEchivalentaLEI Then
                                    ' Equivalence mode prints the stored VAT in the invoice
                                    ' currency, with the recomputed lei VAT in brackets on a
                                    ' second line. nTotalTVA_LEI follows the same value × rate ×
                                    ' percentage rule as the LEI-only mode.
                                    Select Case a(nIndice - 1)
                                        ' For a value of 100 at a rate of 5, the bracket shows 100
                                        ' × 5 × 0.05 = 25.00 LEI. The first line shows the stored
                                        ' VAT in the invoice currency unchanged, so it is not
                                        ' recomputed from the rate text.
                                        Case "5%"
                                            e.Graphics.DrawString(CDbl(a(nIndice)).ToString(sZecimale) & " " & dgv3.SelectedCells(27).Value.ToString & ControlChars.NewLine & "[" & CDbl(a(nIndice - 2) * dgv3.SelectedCells(28).Value.ToString * 0.05).ToString(sZecimale) & " LEI]", NormalFont, myBrush, rectF1, format)
                                            nTotalTVA_LEI = nTotalTVA_LEI + CDbl((a(nIndice - 2) * dgv3.SelectedCells(28).Value.ToString * 0.05))
                                        Case "9%"
                                            e.Graphics.DrawString(CDbl(a(nIndice)).ToString(sZecimale) & " " & dgv3.SelectedCells(27).Value.ToString & ControlChars.NewLine & "[" & CDbl(a(nIndice - 2) * dgv3.SelectedCells(28).Value.ToString * 0.09).ToString(sZecimale) & " LEI]", NormalFont, myBrush, rectF1, format)
                                            nTotalTVA_LEI = nTotalTVA_LEI + CDbl((a(nIndice - 2) * dgv3.SelectedCells(28).Value.ToString * 0.09))
                                        Case "19%"
                                            e.Graphics.DrawString(CDbl(a(nIndice)).ToString(sZecimale) & " " & dgv3.SelectedCells(27).Value.ToString & ControlChars.NewLine & "[" & CDbl(a(nIndice - 2) * dgv3.SelectedCells(28).Value.ToString * 0.19).ToString(sZecimale) & " LEI]", NormalFont, myBrush, rectF1, format)
                                            nTotalTVA_LEI = nTotalTVA_LEI + CDbl((a(nIndice - 2) * dgv3.SelectedCells(28).Value.ToString * 0.19))
                                        Case "20%"
                                            e.Graphics.DrawString(CDbl(a(nIndice)).ToString(sZecimale) & " " & dgv3.SelectedCells(27).Value.ToString & ControlChars.NewLine & "[" & CDbl(a(nIndice - 2) * dgv3.SelectedCells(28).Value.ToString * 0.2).ToString(sZecimale) & " LEI]", NormalFont, myBrush, rectF1, format)
                                            nTotalTVA_LEI = nTotalTVA_LEI + CDbl((a(nIndice - 2) * dgv3.SelectedCells(28).Value.ToString * 0.2))
                                        Case "24%"
                                            e.Graphics.DrawString(CDbl(a(nIndice)).ToString(sZecimale) & " " & dgv3.SelectedCells(27).Value.ToString & ControlChars.NewLine & "[" & CDbl(a(nIndice - 2) * dgv3.SelectedCells(28).Value.ToString * 0.24).ToString(sZecimale) & " LEI]", NormalFont, myBrush, rectF1, format)
                                            nTotalTVA_LEI = nTotalTVA_LEI + CDbl((a(nIndice - 2) * dgv3.SelectedCells(28).Value.ToString * 0.24))
                                        Case Else
                                            ' An unlisted rate text puts the stored VAT × rate in
                                            ' brackets and adds that product, unrounded, to
                                            ' nTotalTVA_LEI.
                                            e.Graphics.DrawString(CDbl(a(nIndice)).ToString(sZecimale) & " " & dgv3.SelectedCells(27).Value.ToString & ControlChars.NewLine & "[" & CDbl(a(nIndice) * dgv3.SelectedCells(28).Value.ToString).ToString(sZecimale) & " LEI]", NormalFont, myBrush, rectF1, format)
                                            nTotalTVA_LEI = nTotalTVA_LEI + CDbl((a(nIndice) * dgv3.SelectedCells(28).Value.ToString))
                                    End Select
                                Else
                                    ' With neither lei mode on, nTotalTVA_LEI is not accumulated. It
                                    ' is printed only in the two lei modes, so it is not needed
                                    ' here.
                                    e.Graphics.DrawString(CDbl(a(nIndice)).ToString(sZecimale), NormalFont, myBrush, rectF1, format)
                                End If
                            End If
                        Else
                            ' A rate of 1 prints the stored VAT in every mode, and nTotalTVA_LEI
                            ' stays at 0 because nothing adds to it.
                            e.Graphics.DrawString(CDbl(a(nIndice)).ToString(sZecimale), NormalFont, myBrush, rectF1, format)
                        End If

                        ' Stored VAT values in the invoice currency, added in every mode. Together
                        ' with nTotalFaraTVA_Cota this gives columns 6 + 7.
                        nTotalTVA_Cota = nTotalTVA_Cota + CDbl((a(nIndice)))
                        ' Ends on index 7, the name of the next line.
                        nIndice = nIndice + 1

                        ' Separator lines are off unless the setting exists and reads True. Each
                        ' is drawn at the top of its row, so the first lies on the body's top
                        ' edge.
                        If Not (mySettings.GetSetting("bLinieDespartitoare") = "") Then
                            ' Comparing the setting text with True makes VB convert it to Boolean.
                            ' "True", "False" or numeric text are accepted, and any other text
                            ' throws inside the loop.
                            If mySettings.GetSetting("bLinieDespartitoare") = True Then
                                ' The line runs the full 580 width of the half-A4 body.
                                e.Graphics.DrawLine(myPen, PozitieX, PozitieY + 205 + (i - 1) * nInaltimeLinie, PozitieX + 580, PozitieY + 205 + (i - 1) * nInaltimeLinie)
                            End If
                        End If
                        ' Moves to the next product line. The loop ends once i passes nTotalLinii,
                        ' after every line has been drawn or clipped.
                        i = i + 1
                    Loop Until i > nTotalLinii
                    ' Restores the saved state, removing the clip and the shift, so the due box,
                    ' footer and credit line are drawn in page coordinates on every page.
                    e.Graphics.Restore(stareGrafica)
                    ' nPaginaCurenta is the shared page counter. The status label, the shift above
                    ' and the page test below all read it, and each call adds one after drawing
                    ' its rows.
                    nPaginaCurenta += 1
                    ' More pages are requested while lines remain beyond those shown so far. 12
                    ' lines at 5 per page show rows 1 to 5, 6 to 10 and 11 to 12, since 12 > 5 and
                    ' 12 > 10 but not 12 > 15.
                    e.HasMorePages = nTotalLinii > nPaginaCurenta * nRanduriPePagina

                    ' GeneralTotal is columns 6 + 7 in the invoice currency, e.g. 30 + 5.70 =
                    ' 35.70. GeneralTotalLEI is the lei figure: 148.50 + 28.215 = 176.715, printed as
                    ' 176.72.
                    GeneralTotal = nTotalFaraTVA_Cota + nTotalTVA_Cota
                    GeneralTotalLEI = nTotalFaraTVA_LEI + nTotalTVA_LEI

                    ' Footer labels use Near alignment, so each starts at the top left of its box.
                    format.Alignment = StringAlignment.Near

                    ' Info scadenta
                    If sInfoScadenta <> "" Then
                        ' The due box spans 320 to 345, the 25 units freed by the shorter body.
                        rectF1 = New System.Drawing.RectangleF(PozitieX, PozitieY + nLiniaDespartitoare - 25, 580, 25)
                        ' The due box is drawn after the table, in the 25 units between the
                        ' shortened body and the footer.
                        e.Graphics.DrawRectangle(myPen, Rectangle.Truncate(rectF1))
                        e.Graphics.DrawString(sInfoScadenta, NormalFont, myBrush, rectF1, format)
                    End If

                    ' The footer band is 100 high, from 345 to 445. This left box holds the
                    ' supplier's signature label, and the stamp image drawn earlier shows beneath
                    ' it.
                    rectF1 = New System.Drawing.RectangleF(PozitieX, PozitieY + nLiniaDespartitoare, 100, 100)
                    e.Graphics.DrawRectangle(myPen, Rectangle.Truncate(rectF1))
                    ' Left footer box, 100 × 100. Near alignment puts the label at the top left,
                    ' leaving room for the stamp and the prepared-by text below it.
                    e.Graphics.DrawString("Semnătura şi ştampila furnizorului", NormalFont, myBrush, rectF1, format)

                    ' The prepared-by box starts 60 below the footer top and fills the lower 40
                    ' units of the 100 × 100 signature box. It has no outline of its own.
                    rectF1 = New System.Drawing.RectangleF(PozitieX, PozitieY + nLiniaDespartitoare + 60, 100, 40)
                    ' The prepared-by details use the 6-point font so that cells 29 to 33 fit in
                    ' 100 × 40 at the bottom of the signature box.
                    e.Graphics.DrawString("Întocmit de:" & ControlChars.NewLine & dgv3.SelectedCells(29).Value.ToString & ControlChars.NewLine & dgv3.SelectedCells(30).Value.ToString & " seria " & dgv3.SelectedCells(31).Value.ToString & " nr. " & dgv3.SelectedCells(32).Value.ToString & " CNP: " & dgv3.SelectedCells(33).Value.ToString, AnulatFont, myBrush, rectF1, format)

                    ' The dispatch box spans 100 to 340 and meets the Total label column that
                    ' starts at 340.
                    rectF1 = New System.Drawing.RectangleF(PozitieX + 100, PozitieY + nLiniaDespartitoare, 240, 100)
                    e.Graphics.DrawRectangle(myPen, Rectangle.Truncate(rectF1))
                    ' Dispatch text prints when the setting is missing or True. The box is drawn
                    ' either way, so the form keeps its shape.
                    If mySettings.GetSetting("bTiparesteInfoExpeditie") = "" OrElse mySettings.GetSetting("bTiparesteInfoExpeditie") = True Then
                        ' The dispatch lines come from cells 12 to 18: delegate name, ID series
                        ' and number, issuing authority, means of transport and its number, and
                        ' the dispatch date and time in 24-hour form.
                        e.Graphics.DrawString("Date privind expediţia" & ControlChars.NewLine & _
                                        "Numele delegatului " & dgv3.SelectedCells(12).Value.ToString & ControlChars.NewLine & _
                                        "B.I./C.I. seria " & dgv3.SelectedCells(13).Value.ToString & " nr. " & dgv3.SelectedCells(14).Value.ToString & ControlChars.NewLine & _
                                        "eliberat(ă) de " & dgv3.SelectedCells(15).Value.ToString & ControlChars.NewLine & _
                                        "Mijlocul de transport " & dgv3.SelectedCells(16).Value.ToString & " nr. " & dgv3.SelectedCells(17).Value.ToString & ControlChars.NewLine & _
                                        "Expedierea s-a făcut în prezenţa noastră la" & ControlChars.NewLine & _
                                        "data de " & Strings.Format(dgv3.SelectedCells(18).Value, "dd.MM.yyyy HH:mm"), NormalFont, myBrush, rectF1, format)
                    End If
                    ' The Total label sits under the rate column, 340 to 420, in the top half of
                    ' the footer, level with the column 6 and 7 totals.
                    rectF1 = New System.Drawing.RectangleF(PozitieX + 340, PozitieY + nLiniaDespartitoare, 80, 50)
                    e.Graphics.DrawRectangle(myPen, Rectangle.Truncate(rectF1))
                    e.Graphics.DrawString("Total", NormalFont, myBrush, rectF1, format)

                    ' The receipt signature label fills the lower half under Total, beside the
                    ' payable box.
                    rectF1 = New System.Drawing.RectangleF(PozitieX + 340, PozitieY + nLiniaDespartitoare + 50, 80, 50)
                    e.Graphics.DrawRectangle(myPen, Rectangle.Truncate(rectF1))
                    e.Graphics.DrawString("Semnătura de primire", NormalFont, myBrush, rectF1, format)

                    ' The totals are centred, while the labels to their left stay Near.
                    format.Alignment = StringAlignment.Center

                    ' The column 6 total box, 420 to 500, sits directly under the value column.
                    rectF1 = New System.Drawing.RectangleF(PozitieX + 420, PozitieY + nLiniaDespartitoare, 80, 50)
                    e.Graphics.DrawRectangle(myPen, Rectangle.Truncate(rectF1))
                    ' Column 6 total. LEI-only mode prints the lei sum. Equivalence mode prints
                    ' the currency total with the lei sum in brackets. Otherwise the currency
                    ' total is printed.
                    If dgv3.SelectedCells(28).Value.ToString <> 1 Then
                        If bTiparesteDoarInLEI Then
                            e.Graphics.DrawString(nTotalFaraTVA_LEI.ToString(sZecimale), NormalFont, myBrush, rectF1, format)
                        Else
                            If bTiparesteEchivalentaLEI Then
                                e.Graphics.DrawString(nTotalFaraTVA_Cota.ToString(sZecimale) & " " & dgv3.SelectedCells(27).Value.ToString & ControlChars.NewLine & "[" & nTotalFaraTVA_LEI.ToString(sZecimale) & " LEI]", NormalFont, myBrush, rectF1, format)
                            Else
                                e.Graphics.DrawString(nTotalFaraTVA_Cota.ToString(sZecimale), NormalFont, myBrush, rectF1, format)
                            End If
                        End If
                    Else
                        e.Graphics.DrawString(nTotalFaraTVA_Cota.ToString(sZecimale), NormalFont, myBrush, rectF1, format)
                    End If

                    ' The column 7 total box, 500 to 580, sits directly under the VAT column.
                    rectF1 = New System.Drawing.RectangleF(PozitieX + 500, PozitieY + nLiniaDespartitoare, 80, 50)
                    e.Graphics.DrawRectangle(myPen, Rectangle.Truncate(rectF1))
                    ' Column 7 total, chosen by the same three modes as column 6.
                    If dgv3.SelectedCells(28).Value.ToString <> 1 Then
                        If bTiparesteDoarInLEI Then
                            e.Graphics.DrawString(nTotalTVA_LEI.ToString(sZecimale), NormalFont, myBrush, rectF1, format)
                        Else
                            If bTiparesteEchivalentaLEI Then
                                e.Graphics.DrawString(nTotalTVA_Cota.ToString(sZecimale) & " " & dgv3.SelectedCells(27).Value.ToString & ControlChars.NewLine & "[" & nTotalTVA_LEI.ToString(sZecimale) & " LEI]", NormalFont, myBrush, rectF1, format)
                            Else
                                e.Graphics.DrawString(nTotalTVA_Cota.ToString(sZecimale), NormalFont, myBrush, rectF1, format)
                            End If
                        End If
                    Else
                        e.Graphics.DrawString(nTotalTVA_Cota.ToString(sZecimale), NormalFont, myBrush, rectF1, format)
                    End If

                    ' Total de plata
                    rectF1 = New System.Drawing.RectangleF(PozitieX + 420, PozitieY + nLiniaDespartitoare + 50, 160, 50)
                    ' The payable box spans columns 6 and 7, from 420 to 580, in the lower half of
                    ' the footer.
                    e.Graphics.DrawRectangle(myPen, Rectangle.Truncate(rectF1))
                    ' The label is centred at the top of the box. The figure is drawn 18 units
                    ' lower, so the two do not overlap.
                    e.Graphics.DrawString("Total de plată (col. 6 + col. 7)", NormalFont, myBrush, rectF1, format)

                    ' The payable figure box runs from 68 to 98 below the footer top, inside the
                    ' payable box, and uses the bold font.
                    rectF1 = New System.Drawing.RectangleF(PozitieX + 420, PozitieY + nLiniaDespartitoare + 68, 160, 30)
                    ' LEI-only mode shows GeneralTotalLEI. Equivalence mode shows GeneralTotal with
                    ' GeneralTotalLEI in brackets. A rate of 1 shows GeneralTotal.
                    If dgv3.SelectedCells(28).Value.ToString <> 1 Then
                        If bTiparesteDoarInLEI Then
                            e.Graphics.DrawString(GeneralTotalLEI.ToString(sZecimale), NormalFontBold, myBrush, rectF1, format)
                        Else
                            If bTiparesteEchivalentaLEI Then
                                e.Graphics.DrawString(GeneralTotal.ToString(sZecimale) & " " & dgv3.SelectedCells(27).Value.ToString & ControlChars.NewLine & "[" & GeneralTotalLEI.ToString(sZecimale) & " LEI]", NormalFontBold, myBrush, rectF1, format)
                            Else
                                e.Graphics.DrawString(GeneralTotal.ToString(sZecimale), NormalFontBold, myBrush, rectF1, format)
                            End If
                        End If
                    Else
                        e.Graphics.DrawString(GeneralTotal.ToString(sZecimale), NormalFontBold, myBrush, rectF1, format)
                    End If

                    ' Resets to Near before leaving the branch. The credit line after all branches
                    ' sets Far itself.
                    format.Alignment = StringAlignment.Near
                Else
                    ' Single-rate table: the rate column is dropped and its width goes to the name
                    ' column, 220 instead of 140. Widths 30, 220, 40, 50, 80, 80, 80 still end at
                    ' 580.
                    format.Alignment = StringAlignment.Near
                    ' GetCotaTVAUnica_Factura is called with the same cell-37 value as the other
                    ' *_Factura helpers, and its result is printed after the label exactly as
                    ' returned.
                    rectF1 = New System.Drawing.RectangleF(PozitieX, PozitieY + 158, 178, 9)
                    ' The single rate is printed once at the bottom left of the header, level with
                    ' the currency line on the right.
                    e.Graphics.DrawString("Cotă TVA: " & GetCotaTVAUnica_Factura(dgv3.SelectedCells(37).Value.ToString), NormalFont, myBrush, rectF1, format)
                    ' Centre alignment again for the column titles that follow the Near rate
                    ' label.
                    format.Alignment = StringAlignment.Center

                    ' Same row heights as the multi-rate table: titles 170 to 195, numbering 195
                    ' to 205, body from 205.
                    rectF1 = New System.Drawing.RectangleF(PozitieX, PozitieY + 170, 30, 25)
                    e.Graphics.DrawRectangle(myPen, Rectangle.Truncate(rectF1))
                    e.Graphics.DrawString("Nr. crt.", NormalFont, myBrush, rectF1, format)
                    rectF1 = New System.Drawing.RectangleF(PozitieX + 30, PozitieY + 170, 220, 25)
                    e.Graphics.DrawRectangle(myPen, Rectangle.Truncate(rectF1))
                    e.Graphics.DrawString("Denumirea produselor" & ControlChars.NewLine & "sau a serviciilor", NormalFont, myBrush, rectF1, format)

                    ' U.M. now starts at 250, 80 units further right than in the multi-rate table,
                    ' because the name column took the rate column's width.
                    rectF1 = New System.Drawing.RectangleF(PozitieX + 250, PozitieY + 170, 40, 25)
                    e.Graphics.DrawRectangle(myPen, Rectangle.Truncate(rectF1))
                    e.Graphics.DrawString("U.M.", NormalFont, myBrush, rectF1, format)
                    rectF1 = New System.Drawing.RectangleF(PozitieX + 290, PozitieY + 170, 50, 25)
                    e.Graphics.DrawRectangle(myPen, Rectangle.Truncate(rectF1))
                    e.Graphics.DrawString("Cantitatea", NormalFont, myBrush, rectF1, format)
                    rectF1 = New System.Drawing.RectangleF(PozitieX + 340, PozitieY + 170, 80, 25)
                    e.Graphics.DrawRectangle(myPen, Rectangle.Truncate(rectF1))
                    e.Graphics.DrawString("Preţ unitar" & ControlChars.NewLine & "(fără T.V.A.)", NormalFont, myBrush, rectF1, format)
                    rectF1 = New System.Drawing.RectangleF(PozitieX + 420, PozitieY + 170, 80, 25)
                    e.Graphics.DrawRectangle(myPen, Rectangle.Truncate(rectF1))
                    e.Graphics.DrawString("Valoarea", NormalFont, myBrush, rectF1, format)
                    rectF1 = New System.Drawing.RectangleF(PozitieX + 500, PozitieY + 170, 80, 25)
                    e.Graphics.DrawRectangle(myPen, Rectangle.Truncate(rectF1))
                    e.Graphics.DrawString("Valoarea T.V.A.", NormalFont, myBrush, rectF1, format)

                    ' Seven numbering boxes at the single-rate x positions, in the same 195 to 205
                    ' band.
                    rectF1 = New System.Drawing.RectangleF(PozitieX, PozitieY + 195, 30, 10)
                    e.Graphics.DrawRectangle(myPen, Rectangle.Truncate(rectF1))
                    e.Graphics.DrawString("0", AnulatFont, myBrush, rectF1, format)
                    rectF1 = New System.Drawing.RectangleF(PozitieX + 30, PozitieY + 195, 220, 10)
                    e.Graphics.DrawRectangle(myPen, Rectangle.Truncate(rectF1))
                    e.Graphics.DrawString("1", AnulatFont, myBrush, rectF1, format)
                    rectF1 = New System.Drawing.RectangleF(PozitieX + 250, PozitieY + 195, 40, 10)
                    e.Graphics.DrawRectangle(myPen, Rectangle.Truncate(rectF1))
                    e.Graphics.DrawString("2", AnulatFont, myBrush, rectF1, format)
                    rectF1 = New System.Drawing.RectangleF(PozitieX + 290, PozitieY + 195, 50, 10)
                    e.Graphics.DrawRectangle(myPen, Rectangle.Truncate(rectF1))
                    e.Graphics.DrawString("3", AnulatFont, myBrush, rectF1, format)
                    rectF1 = New System.Drawing.RectangleF(PozitieX + 340, PozitieY + 195, 80, 10)
                    e.Graphics.DrawRectangle(myPen, Rectangle.Truncate(rectF1))
                    e.Graphics.DrawString("4", AnulatFont, myBrush, rectF1, format)
                    rectF1 = New System.Drawing.RectangleF(PozitieX + 420, PozitieY + 195, 80, 10)
                    e.Graphics.DrawRectangle(myPen, Rectangle.Truncate(rectF1))
                    ' Numbering skips 5, so 6 and 7 still match the payable label.
                    e.Graphics.DrawString("6 (3x4)", AnulatFont, myBrush, rectF1, format)
                    rectF1 = New System.Drawing.RectangleF(PozitieX + 500, PozitieY + 195, 80, 10)
                    e.Graphics.DrawRectangle(myPen, Rectangle.Truncate(rectF1))
                    e.Graphics.DrawString("7", AnulatFont, myBrush, rectF1, format)

                    Dim nDreptunghi As Integer
                    ' Same body height rule: 115 with a due box and 140 without.
                    If sInfoScadenta <> "" Then nDreptunghi = 115 Else nDreptunghi = 140

                    ' Seven empty body boxes at the single-rate x positions. Their shared edges
                    ' form the vertical grid lines.
                    rectF1 = New System.Drawing.RectangleF(PozitieX, PozitieY + 205, 30, nDreptunghi)
                    e.Graphics.DrawRectangle(myPen, Rectangle.Truncate(rectF1))
                    rectF1 = New System.Drawing.RectangleF(PozitieX + 30, PozitieY + 205, 220, nDreptunghi)
                    e.Graphics.DrawRectangle(myPen, Rectangle.Truncate(rectF1))
                    rectF1 = New System.Drawing.RectangleF(PozitieX + 250, PozitieY + 205, 40, nDreptunghi)
                    e.Graphics.DrawRectangle(myPen, Rectangle.Truncate(rectF1))
                    rectF1 = New System.Drawing.RectangleF(PozitieX + 290, PozitieY + 205, 50, nDreptunghi)
                    e.Graphics.DrawRectangle(myPen, Rectangle.Truncate(rectF1))
                    rectF1 = New System.Drawing.RectangleF(PozitieX + 340, PozitieY + 205, 80, nDreptunghi)
                    e.Graphics.DrawRectangle(myPen, Rectangle.Truncate(rectF1))
                    rectF1 = New System.Drawing.RectangleF(PozitieX + 420, PozitieY + 205, 80, nDreptunghi)
                    e.Graphics.DrawRectangle(myPen, Rectangle.Truncate(rectF1))
                    rectF1 = New System.Drawing.RectangleF(PozitieX + 500, PozitieY + 205, 80, nDreptunghi)
                    e.Graphics.DrawRectangle(myPen, Rectangle.Truncate(rectF1))

                    ' As in the multi-rate table, arr must be filled by this call before it is
                    ' read just below.
                    Get_PS_Factura(dgv3.SelectedCells(37).Value.ToString)

                    Dim nIndice As Integer = 0
                    Dim nTotalLinii As Integer
                    ' The same string copy of arr as in the multi-rate table, with the same
                    ' requirement that every item is a String.
                    Dim a() As String = arr.ToArray(GetType(String))

                    ' Same seven-field layout. The rate text at index 5 is not printed here but
                    ' still selects the VAT percentage.
                    nTotalLinii = a.Length / 7
                    ' i restarts at 1 on each page, as in every table.
                    i = 1
                    ' Same rows-per-page rule: 5 rows with the default height, or 4 with a due
                    ' box.
                    Dim nRanduriPePagina As Integer = Math.Max(1, Int(nDreptunghi / nInaltimeLinie))
                    ' Saves the state so the clip and shift can be undone before the footer is
                    ' drawn.
                    Dim stareGrafica = e.Graphics.Save()
                    ' The clip covers only the rows that fit on this page, across the 580-wide
                    ' body.
                    e.Graphics.SetClip(New System.Drawing.RectangleF(PozitieX, PozitieY + 205, 580, nRanduriPePagina * nInaltimeLinie))
                    ' Moves earlier pages' rows up and out of the clip, as in the multi-rate
                    ' table.
                    e.Graphics.TranslateTransform(0, -nPaginaCurenta * nRanduriPePagina * nInaltimeLinie)
                    ' The loop walks every line on every page. Rows outside the clip are drawn but
                    ' hidden, while their amounts still reach the totals.
                    Do
                        format.Dispose()
                        format = New StringFormat(StringFormatFlags.NoClip)
                        format.Alignment = StringAlignment.Center
                        rectF1 = New System.Drawing.RectangleF(PozitieX, PozitieY + 205 + (i - 1) * nInaltimeLinie, 30, nInaltimeLinie)
                        e.Graphics.DrawString(i.ToString, NormalFont, myBrush, rectF1, format)

                        format.Dispose()
                        format = New StringFormat(StringFormatFlags.NoClip)
                        format.Alignment = StringAlignment.Near
                        ' Name column, 220 wide, from 30 to 250.
                        rectF1 = New System.Drawing.RectangleF(PozitieX + 30, PozitieY + 205 + (i - 1) * nInaltimeLinie, 220, nInaltimeLinie)
                        e.Graphics.DrawString(a(nIndice), NormalFont, myBrush, rectF1, format)

                        nIndice = nIndice + 1
                        format.Dispose()
                        format = New StringFormat(StringFormatFlags.NoClip)
                        format.Alignment = StringAlignment.Center
                        rectF1 = New System.Drawing.RectangleF(PozitieX + 250, PozitieY + 205 + (i - 1) * nInaltimeLinie, 40, nInaltimeLinie)
                        ' Field 1, the unit of measure, at 250.
                        e.Graphics.DrawString(a(nIndice), NormalFont, myBrush, rectF1, format)
                        nIndice = nIndice + 1

                        rectF1 = New System.Drawing.RectangleF(PozitieX + 290, PozitieY + 205 + (i - 1) * nInaltimeLinie, 50, nInaltimeLinie)
                        ' Field 2, the quantity, at 290, printed as stored text.
                        e.Graphics.DrawString(a(nIndice), NormalFont, myBrush, rectF1, format)
                        nIndice = nIndice + 1

                        ' Field 3, the unit price, in the 80-wide column from 340 to 420.
                        rectF1 = New System.Drawing.RectangleF(PozitieX + 340, PozitieY + 205 + (i - 1) * nInaltimeLinie, 80, nInaltimeLinie)
                        If dgv3.SelectedCells(28).Value.ToString <> 1 Then
                            If bTiparesteDoarInLEI Then
                                ' LEI-only: the stored price × rate, formatted through sZecimale.
                                e.Graphics.DrawString(CDbl(a(nIndice) * dgv3.SelectedCells(28).Value.ToString).ToString(sZecimale), NormalFont, myBrush, rectF1, format)
                            Else
                                If bTiparesteEchivalentaLEI Then
                                    e.Graphics.DrawString(CDbl(a(nIndice)).ToString(sZecimale) & " " & dgv3.SelectedCells(27).Value.ToString & ControlChars.NewLine & "[" & CDbl(a(nIndice) * dgv3.SelectedCells(28).Value.ToString).ToString(sZecimale) & " LEI]", NormalFont, myBrush, rectF1, format)
                                Else
                                    e.Graphics.DrawString(CDbl(a(nIndice)).ToString(sZecimale), NormalFont, myBrush, rectF1, format)
                                End If
                            End If
                        Else
                            e.Graphics.DrawString(CDbl(a(nIndice)).ToString(sZecimale), NormalFont, myBrush, rectF1, format)
                        End If

                        ' A net step of one, from the unit price (3) to the value (4), since there
                        ' is no rate column to fill.
                        nIndice = nIndice + 2
                        ' Together with the +2 above, this is a net step of one, landing on field
                        ' 4, the value.
                        nIndice = nIndice - 1

                        ' Value column, from 420 to 500.
                        rectF1 = New System.Drawing.RectangleF(PozitieX + 420, PozitieY + 205 + (i - 1) * nInaltimeLinie, 80, nInaltimeLinie)
                        If dgv3.SelectedCells(28).Value.ToString <> 1 Then
                            If bTiparesteDoarInLEI Then
                                ' LEI-only value is the rounded lei unit price times the quantity,
                                ' as in the multi-rate table.
                                e.Graphics.DrawString(CDbl(CDbl(CDbl(a(nIndice - 1)) * dgv3.SelectedCells(28).Value.ToString).ToString(sZecimale) * a(nIndice - 2)).ToString(sZecimale), NormalFont, myBrush, rectF1, format)
                            Else
                                If bTiparesteEchivalentaLEI Then
                                    e.Graphics.DrawString(CDbl(a(nIndice)).ToString(sZecimale) & " " & dgv3.SelectedCells(27).Value.ToString & ControlChars.NewLine & "[" & CDbl(a(nIndice) * dgv3.SelectedCells(28).Value.ToString).ToString(sZecimale) & " LEI]", NormalFont, myBrush, rectF1, format)
                                Else
                                    e.Graphics.DrawString(CDbl(a(nIndice)).ToString(sZecimale), NormalFont, myBrush, rectF1, format)
                                End If
                            End If
                        Else
                            e.Graphics.DrawString(CDbl(a(nIndice)).ToString(sZecimale), NormalFont, myBrush, rectF1, format)
                        End If

                        ' Total - fara TVA in valuta

                        If dgv3.SelectedCells(28).Value.ToString <> 1 Then
                            ' Per-line rounded lei value, the same rule as in the multi-rate
                            ' table.
                            nTotalFaraTVA_LEI = nTotalFaraTVA_LEI + CDbl((a(nIndice) * dgv3.SelectedCells(28).Value.ToString).ToString(sZecimale))
                        End If


                        ' Invoice-currency value total, added in every mode, including a rate of
                        ' 1.
                        nTotalFaraTVA_Cota = nTotalFaraTVA_Cota + CDbl(a(nIndice))
                        ' From the value (4), past the unprinted rate text (5), to the stored VAT
                        ' (6).
                        nIndice = nIndice + 2

                        ' VAT value column, from 500 to 580.
                        rectF1 = New System.Drawing.RectangleF(PozitieX + 500, PozitieY + 205 + (i - 1) * nInaltimeLinie, 80, nInaltimeLinie)
                        If dgv3.SelectedCells(28).Value.ToString <> 1 Then
                            If bTiparesteDoarInLEI Then
                                ' The rate text still decides the percentage, with an exact text
                                ' match against the listed rates.
                                Select Case a(nIndice - 1)
                                    ' With a value of 100 at a rate of 5, the 5% case prints 25.00
                                    ' in lei and adds 25 to nTotalTVA_LEI.
                                    Case "5%"
                                        e.Graphics.DrawString(CDbl(CDbl(a(nIndice - 2)) * dgv3.SelectedCells(28).Value.ToString * 0.05).ToString(sZecimale), NormalFont, myBrush, rectF1, format)
                                        nTotalTVA_LEI = nTotalTVA_LEI + CDbl(CDbl(a(nIndice - 2)) * dgv3.SelectedCells(28).Value.ToString * 0.05)
                                    Case "9%"
                                        e.Graphics.DrawString(CDbl(CDbl(a(nIndice - 2)) * dgv3.SelectedCells(28).Value.ToString * 0.09).ToString(sZecimale), NormalFont, myBrush, rectF1, format)
                                        nTotalTVA_LEI = nTotalTVA_LEI + CDbl(CDbl(a(nIndice - 2)) * dgv3.SelectedCells(28).Value.ToString * 0.09)
                                    Case "19%"
                                        e.Graphics.DrawString(CDbl(CDbl(a(nIndice - 2)) * dgv3.SelectedCells(28).Value.ToString * 0.19).ToString(sZecimale), NormalFont, myBrush, rectF1, format)
                                        nTotalTVA_LEI = nTotalTVA_LEI + CDbl(CDbl(a(nIndice - 2)) * dgv3.SelectedCells(28).Value.ToString * 0.19)
                                    Case "20%"
                                        e.Graphics.DrawString(CDbl(CDbl(a(nIndice - 2)) * dgv3.SelectedCells(28).Value.ToString * 0.2).ToString(sZecimale), NormalFont, myBrush, rectF1, format)
                                        nTotalTVA_LEI = nTotalTVA_LEI + CDbl(CDbl(a(nIndice - 2)) * dgv3.SelectedCells(28).Value.ToString * 0.2)
                                    Case "24%"
                                        e.Graphics.DrawString(CDbl(CDbl(a(nIndice - 2)) * dgv3.SelectedCells(28).Value.ToString * 0.24).ToString(sZecimale), NormalFont, myBrush, rectF1, format)
                                        nTotalTVA_LEI = nTotalTVA_LEI + CDbl(CDbl(a(nIndice - 2)) * dgv3.SelectedCells(28).Value.ToString * 0.24)
                                    ' Case Else: the stored VAT × rate, for any rate text not in
                                    ' the list.
                                    Case Else
                                        e.Graphics.DrawString(CDbl(a(nIndice) * dgv3.SelectedCells(28).Value.ToString).ToString(sZecimale), NormalFont, myBrush, rectF1, format)
                                        nTotalTVA_LEI = nTotalTVA_LEI + CDbl((a(nIndice) * dgv3.SelectedCells(28).Value.ToString))
                                End Select
                            Else
                                ' Equivalence prints the stored VAT in the currency with the
                                ' recomputed lei VAT in brackets, as in the multi-rate table.
                                If bTiparesteEchivalentaLEI Then
                                    Select Case a(nIndice - 1)
                                        Case "5%"
                                            e.Graphics.DrawString(CDbl(a(nIndice)).ToString(sZecimale) & " " & dgv3.SelectedCells(27).Value.ToString & ControlChars.NewLine & "[" & CDbl(a(nIndice - 2) * dgv3.SelectedCells(28).Value.ToString * 0.05).ToString(sZecimale) & " LEI]", NormalFont, myBrush, rectF1, format)
                                            nTotalTVA_LEI = nTotalTVA_LEI + CDbl((a(nIndice - 2) * dgv3.SelectedCells(28).Value.ToString * 0.05))
                                        Case "9%"
                                            e.Graphics.DrawString(CDbl(a(nIndice)).ToString(sZecimale) & " " & dgv3.SelectedCells(27).Value.ToString & ControlChars.NewLine & "[" & CDbl(a(nIndice - 2) * dgv3.SelectedCells(28).Value.ToString * 0.09).ToString(sZecimale) & " LEI]", NormalFont, myBrush, rectF1, format)
                                            nTotalTVA_LEI = nTotalTVA_LEI + CDbl((a(nIndice - 2) * dgv3.SelectedCells(28).Value.ToString * 0.09))
                                        Case "19%"
                                            e.Graphics.DrawString(CDbl(a(nIndice)).ToString(sZecimale) & " " & dgv3.SelectedCells(27).Value.ToString & ControlChars.NewLine & "[" & CDbl(a(nIndice - 2) * dgv3.SelectedCells(28).Value.ToString * 0.19).ToString(sZecimale) & " LEI]", NormalFont, myBrush, rectF1, format)
                                            nTotalTVA_LEI = nTotalTVA_LEI + CDbl((a(nIndice - 2) * dgv3.SelectedCells(28).Value.ToString * 0.19))
                                        Case "20%"
                                            e.Graphics.DrawString(CDbl(a(nIndice)).ToString(sZecimale) & " " & dgv3.SelectedCells(27).Value.ToString & ControlChars.NewLine & "[" & CDbl(a(nIndice - 2) * dgv3.SelectedCells(28).Value.ToString * 0.2).ToString(sZecimale) & " LEI]", NormalFont, myBrush, rectF1, format)
                                            nTotalTVA_LEI = nTotalTVA_LEI + CDbl((a(nIndice - 2) * dgv3.SelectedCells(28).Value.ToString * 0.2))
                                        Case "24%"
                                            e.Graphics.DrawString(CDbl(a(nIndice)).ToString(sZecimale) & " " & dgv3.SelectedCells(27).Value.ToString & ControlChars.NewLine & "[" & CDbl(a(nIndice - 2) * dgv3.SelectedCells(28).Value.ToString * 0.24).ToString(sZecimale) & " LEI]", NormalFont, myBrush, rectF1, format)
                                            nTotalTVA_LEI = nTotalTVA_LEI + CDbl((a(nIndice - 2) * dgv3.SelectedCells(28).Value.ToString * 0.24))
                                        Case Else
                                            e.Graphics.DrawString(CDbl(a(nIndice)).ToString(sZecimale) & " " & dgv3.SelectedCells(27).Value.ToString & ControlChars.NewLine & "[" & CDbl(a(nIndice) * dgv3.SelectedCells(28).Value.ToString).ToString(sZecimale) & " LEI]", NormalFont, myBrush, rectF1, format)
                                            nTotalTVA_LEI = nTotalTVA_LEI + CDbl((a(nIndice) * dgv3.SelectedCells(28).Value.ToString))
                                    End Select
                                Else
                                    ' Neither lei mode is on: the stored VAT is printed, and
                                    ' nTotalTVA_LEI is not accumulated.
                                    e.Graphics.DrawString(CDbl(a(nIndice)).ToString(sZecimale), NormalFont, myBrush, rectF1, format)
                                End If
                            End If
                        Else
                            ' A rate of 1 prints the stored VAT unchanged.
                            e.Graphics.DrawString(CDbl(a(nIndice)).ToString(sZecimale), NormalFont, myBrush, rectF1, format)
                        End If

                        ' Stored VAT sum in every mode. It is the invoice-currency figure for
                        ' column 7.
                        nTotalTVA_Cota = nTotalTVA_Cota + CDbl((a(nIndice)))
                        ' Ends on field 7, the next line's name.
                        nIndice = nIndice + 1

                        If Not (mySettings.GetSetting("bLinieDespartitoare") = "") Then
                            ' The separator is drawn at the top of each row, inside the shifted
                            ' and clipped area, so only the lines of visible rows appear on the
                            ' page.
                            If mySettings.GetSetting("bLinieDespartitoare") = True Then
                                ' The separator spans the 580-wide half-A4 body.
                                e.Graphics.DrawLine(myPen, PozitieX, PozitieY + 205 + (i - 1) * nInaltimeLinie, PozitieX + 580, PozitieY + 205 + (i - 1) * nInaltimeLinie)
                            End If
                        End If
                        ' Next product line. The loop stops after line nTotalLinii.
                        i = i + 1
                    Loop Until i > nTotalLinii
                    ' Restores the state before the footer, removing the clip and the shift.
                    e.Graphics.Restore(stareGrafica)
                    ' Counts this page as printed, so the next call shifts the rows one page
                    ' further.
                    nPaginaCurenta += 1
                    ' Same test as in the multi-rate table: more pages while lines remain beyond
                    ' those shown.
                    e.HasMorePages = nTotalLinii > nPaginaCurenta * nRanduriPePagina

                    ' Same totals as the multi-rate table. Only the columns differ between the two
                    ' layouts.
                    GeneralTotal = nTotalFaraTVA_Cota + nTotalTVA_Cota
                    GeneralTotalLEI = nTotalFaraTVA_LEI + nTotalTVA_LEI

                    format.Alignment = StringAlignment.Near

                    ' Info scadenta
                    If sInfoScadenta <> "" Then
                        ' Due box across the full 580 width, just above the footer.
                        rectF1 = New System.Drawing.RectangleF(PozitieX, PozitieY + nLiniaDespartitoare - 25, 580, 25)
                        e.Graphics.DrawRectangle(myPen, Rectangle.Truncate(rectF1))
                        e.Graphics.DrawString(sInfoScadenta, NormalFont, myBrush, rectF1, format)
                    End If

                    ' From here on, the footer repeats the multi-rate half-A4 footer box for box.
                    ' A change to one should be copied to the other.
                    rectF1 = New System.Drawing.RectangleF(PozitieX, PozitieY + nLiniaDespartitoare, 100, 100)
                    e.Graphics.DrawRectangle(myPen, Rectangle.Truncate(rectF1))
                    e.Graphics.DrawString("Semnătura şi ştampila furnizorului", NormalFont, myBrush, rectF1, format)

                    rectF1 = New System.Drawing.RectangleF(PozitieX, PozitieY + nLiniaDespartitoare + 60, 100, 40)
                    ' Prepared-by details from cells 29 to 33, in the 6-point font, in the lower
                    ' part of the signature box.
                    e.Graphics.DrawString("Întocmit de:" & ControlChars.NewLine & dgv3.SelectedCells(29).Value.ToString & ControlChars.NewLine & dgv3.SelectedCells(30).Value.ToString & " seria " & dgv3.SelectedCells(31).Value.ToString & " nr. " & dgv3.SelectedCells(32).Value.ToString & " CNP: " & dgv3.SelectedCells(33).Value.ToString, AnulatFont, myBrush, rectF1, format)

                    ' Dispatch box from 100 to 340.
                    rectF1 = New System.Drawing.RectangleF(PozitieX + 100, PozitieY + nLiniaDespartitoare, 240, 100)
                    e.Graphics.DrawRectangle(myPen, Rectangle.Truncate(rectF1))
                    ' Dispatch text prints when the setting is missing or True. The box outline is
                    ' drawn either way.
                    If mySettings.GetSetting("bTiparesteInfoExpeditie") = "" OrElse mySettings.GetSetting("bTiparesteInfoExpeditie") = True Then
                        e.Graphics.DrawString("Date privind expediţia" & ControlChars.NewLine & _
                                        "Numele delegatului " & dgv3.SelectedCells(12).Value.ToString & ControlChars.NewLine & _
                                        "B.I./C.I. seria " & dgv3.SelectedCells(13).Value.ToString & " nr. " & dgv3.SelectedCells(14).Value.ToString & ControlChars.NewLine & _
                                        "eliberat(ă) de " & dgv3.SelectedCells(15).Value.ToString & ControlChars.NewLine & _
                                        "Mijlocul de transport " & dgv3.SelectedCells(16).Value.ToString & " nr. " & dgv3.SelectedCells(17).Value.ToString & ControlChars.NewLine & _
                                        "Expedierea s-a făcut în prezenţa noastră la" & ControlChars.NewLine & _
                                        "data de " & Strings.Format(dgv3.SelectedCells(18).Value, "dd.MM.yyyy HH:mm"), NormalFont, myBrush, rectF1, format)
                    End If

                    ' The Total label sits under the unit price column, 340 to 420, since this
                    ' layout has no rate column.
                    rectF1 = New System.Drawing.RectangleF(PozitieX + 340, PozitieY + nLiniaDespartitoare, 80, 50)
                    e.Graphics.DrawRectangle(myPen, Rectangle.Truncate(rectF1))
                    e.Graphics.DrawString("Total", NormalFont, myBrush, rectF1, format)

                    ' The receipt signature label goes in the lower half, under Total.
                    rectF1 = New System.Drawing.RectangleF(PozitieX + 340, PozitieY + nLiniaDespartitoare + 50, 80, 50)
                    e.Graphics.DrawRectangle(myPen, Rectangle.Truncate(rectF1))
                    e.Graphics.DrawString("Semnătura de primire", NormalFont, myBrush, rectF1, format)

                    format.Alignment = StringAlignment.Center

                    ' Column 6 total, under the value column from 420 to 500.
                    rectF1 = New System.Drawing.RectangleF(PozitieX + 420, PozitieY + nLiniaDespartitoare, 80, 50)
                    e.Graphics.DrawRectangle(myPen, Rectangle.Truncate(rectF1))
                    If dgv3.SelectedCells(28).Value.ToString <> 1 Then
                        If bTiparesteDoarInLEI Then
                            e.Graphics.DrawString(nTotalFaraTVA_LEI.ToString(sZecimale), NormalFont, myBrush, rectF1, format)
                        Else
                            If bTiparesteEchivalentaLEI Then
                                e.Graphics.DrawString(nTotalFaraTVA_Cota.ToString(sZecimale) & " " & dgv3.SelectedCells(27).Value.ToString & ControlChars.NewLine & "[" & nTotalFaraTVA_LEI.ToString(sZecimale) & " LEI]", NormalFont, myBrush, rectF1, format)
                            Else
                                e.Graphics.DrawString(nTotalFaraTVA_Cota.ToString(sZecimale), NormalFont, myBrush, rectF1, format)
                            End If
                        End If
                    Else
                        e.Graphics.DrawString(nTotalFaraTVA_Cota.ToString(sZecimale), NormalFont, myBrush, rectF1, format)
                    End If

                    ' Column 7 total, under the VAT column from 500 to 580.
                    rectF1 = New System.Drawing.RectangleF(PozitieX + 500, PozitieY + nLiniaDespartitoare, 80, 50)
                    e.Graphics.DrawRectangle(myPen, Rectangle.Truncate(rectF1))
                    If dgv3.SelectedCells(28).Value.ToString <> 1 Then
                        If bTiparesteDoarInLEI Then
                            e.Graphics.DrawString(nTotalTVA_LEI.ToString(sZecimale), NormalFont, myBrush, rectF1, format)
                        Else
                            If bTiparesteEchivalentaLEI Then
                                e.Graphics.DrawString(nTotalTVA_Cota.ToString(sZecimale) & " " & dgv3.SelectedCells(27).Value.ToString & ControlChars.NewLine & "[" & nTotalTVA_LEI.ToString(sZecimale) & " LEI]", NormalFont, myBrush, rectF1, format)
                            Else
                                e.Graphics.DrawString(nTotalTVA_Cota.ToString(sZecimale), NormalFont, myBrush, rectF1, format)
                            End If
                        End If
                    Else
                        e.Graphics.DrawString(nTotalTVA_Cota.ToString(sZecimale), NormalFont, myBrush, rectF1, format)
                    End If

                    ' Total de plata
                    rectF1 = New System.Drawing.RectangleF(PozitieX + 420, PozitieY + nLiniaDespartitoare + 50, 160, 50)
                    ' The payable box spans columns 6 and 7 in the lower half of the footer.
                    e.Graphics.DrawRectangle(myPen, Rectangle.Truncate(rectF1))
                    e.Graphics.DrawString("Total de plată (col. 6 + col. 7)", NormalFont, myBrush, rectF1, format)

                    ' The payable figure box runs from 68 to 98 below the footer top and uses the
                    ' bold font.
                    rectF1 = New System.Drawing.RectangleF(PozitieX + 420, PozitieY + nLiniaDespartitoare + 68, 160, 30)
                    If dgv3.SelectedCells(28).Value.ToString <> 1 Then
                        If bTiparesteDoarInLEI Then
                            e.Graphics.DrawString(GeneralTotalLEI.ToString(sZecimale), NormalFontBold, myBrush, rectF1, format)
                        Else
                            If bTiparesteEchivalentaLEI Then
                                e.Graphics.DrawString(GeneralTotal.ToString(sZecimale) & " " & dgv3.SelectedCells(27).Value.ToString & ControlChars.NewLine & "[" & GeneralTotalLEI.ToString(sZecimale) & " LEI]", NormalFontBold, myBrush, rectF1, format)
                            Else
                                e.Graphics.DrawString(GeneralTotal.ToString(sZecimale), NormalFontBold, myBrush, rectF1, format)
                            End If
                        End If
                    Else
                        e.Graphics.DrawString(GeneralTotal.ToString(sZecimale), NormalFontBold, myBrush, rectF1, format)
                    End If

                    ' Resets to Near before the credit line.
                    format.Alignment = StringAlignment.Near
                End If
            Else ' Pagina A4
                ' Semnatura si stampila
                nLiniaDespartitoare = 345
                ' Full A4 draws the signature and stamp image at the same left spot as half A4,
                ' from 309 to 445.
                e.Graphics.DrawImage(InfoFirma.GetImageFromDatabase("SemnaturaStampila"), New System.Drawing.RectangleF(PozitieX, PozitieY + nLiniaDespartitoare - 36, 140, 136))

                ' Full A4 tests for a single rate first, the reverse of the half-A4 order. Each
                ' pair of branches draws the same content at different widths.
                If IsCotaUnicaTVA_Factura(dgv3.SelectedCells(37).Value.ToString) Then
                    ' Near alignment for the rate label at the header's bottom left.
                    format.Alignment = StringAlignment.Near
                    rectF1 = New System.Drawing.RectangleF(PozitieX, PozitieY + 158, 178, 9)
                    ' The single rate is printed once, at the header's bottom left, level with the
                    ' currency line.
                    e.Graphics.DrawString("Cotă TVA: " & GetCotaTVAUnica_Factura(dgv3.SelectedCells(37).Value.ToString), NormalFont, myBrush, rectF1, format)
                    ' Centre alignment for the column titles after the Near rate label.
                    format.Alignment = StringAlignment.Center

                    ' The row-number column widens to 40 on full A4.
                    rectF1 = New System.Drawing.RectangleF(PozitieX, PozitieY + 170, 40, 25)
                    e.Graphics.DrawRectangle(myPen, Rectangle.Truncate(rectF1))
                    e.Graphics.DrawString("Nr. crt.", NormalFont, myBrush, rectF1, format)
                    ' Full-A4 single-rate widths are 40, 254, 40, 80, 112, 112, 112, ending at
                    ' 750.
                    rectF1 = New System.Drawing.RectangleF(PozitieX + 40, PozitieY + 170, 254, 25)
                    ' The name column, 254 wide, takes most of the extra width on full A4.
                    e.Graphics.DrawRectangle(myPen, Rectangle.Truncate(rectF1))
                    e.Graphics.DrawString("Denumirea produselor" & ControlChars.NewLine & "sau a serviciilor", NormalFont, myBrush, rectF1, format)
                    rectF1 = New System.Drawing.RectangleF(PozitieX + 294, PozitieY + 170, 40, 25)
                    e.Graphics.DrawRectangle(myPen, Rectangle.Truncate(rectF1))
                    e.Graphics.DrawString("U.M.", NormalFont, myBrush, rectF1, format)
                    rectF1 = New System.Drawing.RectangleF(PozitieX + 334, PozitieY + 170, 80, 25)
                    e.Graphics.DrawRectangle(myPen, Rectangle.Truncate(rectF1))
                    e.Graphics.DrawString("Cantitatea", NormalFont, myBrush, rectF1, format)
                    rectF1 = New System.Drawing.RectangleF(PozitieX + 414, PozitieY + 170, 112, 25)
                    e.Graphics.DrawRectangle(myPen, Rectangle.Truncate(rectF1))
                    e.Graphics.DrawString("Preţ unitar" & ControlChars.NewLine & "(fără T.V.A.)", NormalFont, myBrush, rectF1, format)
                    rectF1 = New System.Drawing.RectangleF(PozitieX + 526, PozitieY + 170, 112, 25)
                    e.Graphics.DrawRectangle(myPen, Rectangle.Truncate(rectF1))
                    e.Graphics.DrawString("Valoarea", NormalFont, myBrush, rectF1, format)
                    rectF1 = New System.Drawing.RectangleF(PozitieX + 638, PozitieY + 170, 112, 25)
                    e.Graphics.DrawRectangle(myPen, Rectangle.Truncate(rectF1))
                    e.Graphics.DrawString("Valoarea T.V.A.", NormalFont, myBrush, rectF1, format)


                    ' Numbering row at the full-A4 single-rate x positions.
                    rectF1 = New System.Drawing.RectangleF(PozitieX, PozitieY + 195, 40, 10)
                    e.Graphics.DrawRectangle(myPen, Rectangle.Truncate(rectF1))
                    e.Graphics.DrawString("0", AnulatFont, myBrush, rectF1, format)
                    rectF1 = New System.Drawing.RectangleF(PozitieX + 40, PozitieY + 195, 254, 10)
                    e.Graphics.DrawRectangle(myPen, Rectangle.Truncate(rectF1))
                    e.Graphics.DrawString("1", AnulatFont, myBrush, rectF1, format)
                    rectF1 = New System.Drawing.RectangleF(PozitieX + 294, PozitieY + 195, 40, 10)
                    e.Graphics.DrawRectangle(myPen, Rectangle.Truncate(rectF1))
                    e.Graphics.DrawString("2", AnulatFont, myBrush, rectF1, format)
                    rectF1 = New System.Drawing.RectangleF(PozitieX + 334, PozitieY + 195, 80, 10)
                    e.Graphics.DrawRectangle(myPen, Rectangle.Truncate(rectF1))
                    e.Graphics.DrawString("3", AnulatFont, myBrush, rectF1, format)
                    rectF1 = New System.Drawing.RectangleF(PozitieX + 414, PozitieY + 195, 112, 10)
                    e.Graphics.DrawRectangle(myPen, Rectangle.Truncate(rectF1))
                    e.Graphics.DrawString("4", AnulatFont, myBrush, rectF1, format)
                    rectF1 = New System.Drawing.RectangleF(PozitieX + 526, PozitieY + 195, 112, 10)
                    e.Graphics.DrawRectangle(myPen, Rectangle.Truncate(rectF1))
                    ' Numbering skips 5 here too, so columns 6 and 7 still match the payable
                    ' label.
                    e.Graphics.DrawString("6 (3x4)", AnulatFont, myBrush, rectF1, format)
                    rectF1 = New System.Drawing.RectangleF(PozitieX + 638, PozitieY + 195, 112, 10)
                    e.Graphics.DrawRectangle(myPen, Rectangle.Truncate(rectF1))
                    e.Graphics.DrawString("7", AnulatFont, myBrush, rectF1, format)

                    Dim nDreptunghi As Integer
                    ' Same body height rule: 115 with a due box and 140 without.
                    If sInfoScadenta <> "" Then nDreptunghi = 115 Else nDreptunghi = 140

                    ' Empty body boxes at the same x positions as the title boxes.
                    rectF1 = New System.Drawing.RectangleF(PozitieX, PozitieY + 205, 40, nDreptunghi)
                    e.Graphics.DrawRectangle(myPen, Rectangle.Truncate(rectF1))
                    rectF1 = New System.Drawing.RectangleF(PozitieX + 40, PozitieY + 205, 254, nDreptunghi)
                    e.Graphics.DrawRectangle(myPen, Rectangle.Truncate(rectF1))
                    rectF1 = New System.Drawing.RectangleF(PozitieX + 294, PozitieY + 205, 40, nDreptunghi)
                    e.Graphics.DrawRectangle(myPen, Rectangle.Truncate(rectF1))
                    rectF1 = New System.Drawing.RectangleF(PozitieX + 334, PozitieY + 205, 80, nDreptunghi)
                    e.Graphics.DrawRectangle(myPen, Rectangle.Truncate(rectF1))
                    rectF1 = New System.Drawing.RectangleF(PozitieX + 414, PozitieY + 205, 112, nDreptunghi)
                    e.Graphics.DrawRectangle(myPen, Rectangle.Truncate(rectF1))
                    rectF1 = New System.Drawing.RectangleF(PozitieX + 526, PozitieY + 205, 112, nDreptunghi)
                    e.Graphics.DrawRectangle(myPen, Rectangle.Truncate(rectF1))
                    rectF1 = New System.Drawing.RectangleF(PozitieX + 638, PozitieY + 205, 112, nDreptunghi)
                    e.Graphics.DrawRectangle(myPen, Rectangle.Truncate(rectF1))

                    ' Must run before arr is copied on the lines below.
                    Get_PS_Factura(dgv3.SelectedCells(37).Value.ToString)

                    Dim nIndice As Integer = 0
                    Dim nTotalLinii As Integer
                    ' Copies arr into a String array. Any item that is not a String makes this
                    ' copy throw.
                    Dim a() As String = arr.ToArray(GetType(String))

                    ' Same seven fields per line as the half-page tables.
                    nTotalLinii = a.Length / 7
                    ' i restarts at 1 on each page.
                    i = 1
                    ' Same rows-per-page rule. The full-A4 body is also 140 or 115 high, so as
                    ' many rows fit per page as on half A4.
                    Dim nRanduriPePagina As Integer = Math.Max(1, Int(nDreptunghi / nInaltimeLinie))
                    ' Saves the state so the clip and shift can be undone after the loop.
                    Dim stareGrafica = e.Graphics.Save()
                    ' The clip is 750 wide to cover the full-A4 body.
                    e.Graphics.SetClip(New System.Drawing.RectangleF(PozitieX, PozitieY + 205, 750, nRanduriPePagina * nInaltimeLinie))
                    ' Same shift by the rows of earlier pages.
                    e.Graphics.TranslateTransform(0, -nPaginaCurenta * nRanduriPePagina * nInaltimeLinie)
                    ' Walks every line on each page. Rows outside the clip still feed the totals.
                    Do
                        format.Dispose()
                        format = New StringFormat(StringFormatFlags.NoClip)
                        format.Alignment = StringAlignment.Center
                        rectF1 = New System.Drawing.RectangleF(PozitieX, PozitieY + 205 + (i - 1) * nInaltimeLinie, 40, nInaltimeLinie)
                        ' Row number in the 40-wide first column.
                        e.Graphics.DrawString(i.ToString, NormalFont, myBrush, rectF1, format)

                        format.Dispose()
                        format = New StringFormat(StringFormatFlags.NoClip)
                        format.Alignment = StringAlignment.Near
                        rectF1 = New System.Drawing.RectangleF(PozitieX + 40, PozitieY + 205 + (i - 1) * nInaltimeLinie, 254, nInaltimeLinie)
                        ' Name column, 254 wide, from 40 to 294.
                        e.Graphics.DrawString(a(nIndice), NormalFont, myBrush, rectF1, format)

                        nIndice = nIndice + 1
                        format.Dispose()
                        format = New StringFormat(StringFormatFlags.NoClip)
                        format.Alignment = StringAlignment.Center
                        rectF1 = New System.Drawing.RectangleF(PozitieX + 294, PozitieY + 205 + (i - 1) * nInaltimeLinie, 40, nInaltimeLinie)
                        ' Field 1, the unit of measure, at 294.
                        e.Graphics.DrawString(a(nIndice), NormalFont, myBrush, rectF1, format)
                        nIndice = nIndice + 1

                        rectF1 = New System.Drawing.RectangleF(PozitieX + 334, PozitieY + 205 + (i - 1) * nInaltimeLinie, 80, nInaltimeLinie)
                        ' Field 2, the quantity, at 334, 80 wide, printed as stored text.
                        e.Graphics.DrawString(a(nIndice), NormalFont, myBrush, rectF1, format)
                        nIndice = nIndice + 1

                        ' Field 3, the unit price, at 414, 112 wide.
                        rectF1 = New System.Drawing.RectangleF(PozitieX + 414, PozitieY + 205 + (i - 1) * nInaltimeLinie, 112, nInaltimeLinie)
                        If dgv3.SelectedCells(28).Value.ToString <> 1 Then
                            If bTiparesteDoarInLEI Then
                                ' LEI-only: the stored price × rate, formatted through sZecimale.
                                e.Graphics.DrawString(CDbl(a(nIndice) * dgv3.SelectedCells(28).Value.ToString).ToString(sZecimale), NormalFont, myBrush, rectF1, format)
                            Else
                                If bTiparesteEchivalentaLEI Then
                                    e.Graphics.DrawString(CDbl(a(nIndice)).ToString(sZecimale) & " " & dgv3.SelectedCells(27).Value.ToString & ControlChars.NewLine & "[" & CDbl(a(nIndice) * dgv3.SelectedCells(28).Value.ToString).ToString(sZecimale) & " LEI]", NormalFont, myBrush, rectF1, format)
                                Else
                                    e.Graphics.DrawString(CDbl(a(nIndice)).ToString(sZecimale), NormalFont, myBrush, rectF1, format)
                                End If
                            End If
                        Else
                            e.Graphics.DrawString(CDbl(a(nIndice)).ToString(sZecimale), NormalFont, myBrush, rectF1, format)
                        End If

                        ' A net step of one from the unit price to the value, with no rate column
                        ' in this layout.
                        nIndice = nIndice + 2
                        ' Together with the +2 above, a net step of one, to the value.
                        nIndice = nIndice - 1

                        ' Value column, from 526 to 638.
                        rectF1 = New System.Drawing.RectangleF(PozitieX + 526, PozitieY + 205 + (i - 1) * nInaltimeLinie, 112, nInaltimeLinie)
                        If dgv3.SelectedCells(28).Value.ToString <> 1 Then
                            If bTiparesteDoarInLEI Then
                                ' Rounded lei unit price times the quantity.
                                e.Graphics.DrawString(CDbl(CDbl(CDbl(a(nIndice - 1)) * dgv3.SelectedCells(28).Value.ToString).ToString(sZecimale) * a(nIndice - 2)).ToString(sZecimale), NormalFont, myBrush, rectF1, format)
                            Else
                                If bTiparesteEchivalentaLEI Then
                                    e.Graphics.DrawString(CDbl(a(nIndice)).ToString(sZecimale) & " " & dgv3.SelectedCells(27).Value.ToString & ControlChars.NewLine & "[" & CDbl(a(nIndice) * dgv3.SelectedCells(28).Value.ToString).ToString(sZecimale) & " LEI]", NormalFont, myBrush, rectF1, format)
                                Else
                                    e.Graphics.DrawString(CDbl(a(nIndice)).ToString(sZecimale), NormalFont, myBrush, rectF1, format)
                                End If
                            End If
                        Else
                            e.Graphics.DrawString(CDbl(a(nIndice)).ToString(sZecimale), NormalFont, myBrush, rectF1, format)
                        End If

                        ' Total - fara TVA in valuta

                        If dgv3.SelectedCells(28).Value.ToString <> 1 Then
                            ' Per-line rounded lei value, added only when the rate is not 1.
                            nTotalFaraTVA_LEI = nTotalFaraTVA_LEI + CDbl((a(nIndice) * dgv3.SelectedCells(28).Value.ToString).ToString(sZecimale))
                        End If

                        ' Invoice-currency value total, added in every mode.
                        nTotalFaraTVA_Cota = nTotalFaraTVA_Cota + CDbl(a(nIndice))
                        ' From the value, past the rate text, to the stored VAT, field 6.
                        nIndice = nIndice + 2

                        ' VAT column, from 638 to 750.
                        rectF1 = New System.Drawing.RectangleF(PozitieX + 638, PozitieY + 205 + (i - 1) * nInaltimeLinie, 112, nInaltimeLinie)
                        If dgv3.SelectedCells(28).Value.ToString <> 1 Then
                            If bTiparesteDoarInLEI Then
                                ' Exact text match on the rate. Only the five listed texts are
                                ' recomputed from the value.
                                Select Case a(nIndice - 1)
                                    Case "5%"
                                        e.Graphics.DrawString(CDbl(CDbl(a(nIndice - 2)) * dgv3.SelectedCells(28).Value.ToString * 0.05).ToString(sZecimale), NormalFont, myBrush, rectF1, format)
                                        nTotalTVA_LEI = nTotalTVA_LEI + CDbl(CDbl(a(nIndice - 2)) * dgv3.SelectedCells(28).Value.ToString * 0.05)
                                    Case "9%"
                                        e.Graphics.DrawString(CDbl(CDbl(a(nIndice - 2)) * dgv3.SelectedCells(28).Value.ToString * 0.09).ToString(sZecimale), NormalFont, myBrush, rectF1, format)
                                        nTotalTVA_LEI = nTotalTVA_LEI + CDbl(CDbl(a(nIndice - 2)) * dgv3.SelectedCells(28).Value.ToString * 0.09)
                                    Case "19%"
                                        e.Graphics.DrawString(CDbl(CDbl(a(nIndice - 2)) * dgv3.SelectedCells(28).Value.ToString * 0.19).ToString(sZecimale), NormalFont, myBrush, rectF1, format)
                                        nTotalTVA_LEI = nTotalTVA_LEI + CDbl(CDbl(a(nIndice - 2)) * dgv3.SelectedCells(28).Value.ToString * 0.19)
                                    Case "20%"
                                        e.Graphics.DrawString(CDbl(CDbl(a(nIndice - 2)) * dgv3.SelectedCells(28).Value.ToString * 0.2).ToString(sZecimale), NormalFont, myBrush, rectF1, format)
                                        nTotalTVA_LEI = nTotalTVA_LEI + CDbl(CDbl(a(nIndice - 2)) * dgv3.SelectedCells(28).Value.ToString * 0.2)
                                    Case "24%"
                                        e.Graphics.DrawString(CDbl(CDbl(a(nIndice - 2)) * dgv3.SelectedCells(28).Value.ToString * 0.24).ToString(sZecimale), NormalFont, myBrush, rectF1, format)
                                        nTotalTVA_LEI = nTotalTVA_LEI + CDbl(CDbl(a(nIndice - 2)) * dgv3.SelectedCells(28).Value.ToString * 0.24)
                                    Case Else
                                        e.Graphics.DrawString(CDbl(a(nIndice) * dgv3.SelectedCells(28).Value.ToString).ToString(sZecimale), NormalFont, myBrush, rectF1, format)
                                        nTotalTVA_LEI = nTotalTVA_LEI + CDbl((a(nIndice) * dgv3.SelectedCells(28).Value.ToString))
                                End Select
                            Else
                                ' Equivalence prints the stored VAT with the recomputed lei VAT in
                                ' brackets.
                                If bTiparesteEchivalentaLEI Then
                                    Select Case a(nIndice - 1)
                                        Case "5%"
                                            e.Graphics.DrawString(CDbl(a(nIndice)).ToString(sZecimale) & " " & dgv3.SelectedCells(27).Value.ToString & ControlChars.NewLine & "[" & CDbl(a(nIndice - 2) * dgv3.SelectedCells(28).Value.ToString * 0.05).ToString(sZecimale) & " LEI]", NormalFont, myBrush, rectF1, format)
                                            nTotalTVA_LEI = nTotalTVA_LEI + CDbl((a(nIndice - 2) * dgv3.SelectedCells(28).Value.ToString * 0.05))
                                        Case "9%"
                                            e.Graphics.DrawString(CDbl(a(nIndice)).ToString(sZecimale) & " " & dgv3.SelectedCells(27).Value.ToString & ControlChars.NewLine & "[" & CDbl(a(nIndice - 2) * dgv3.SelectedCells(28).Value.ToString * 0.09).ToString(sZecimale) & " LEI]", NormalFont, myBrush, rectF1, format)
                                            nTotalTVA_LEI = nTotalTVA_LEI + CDbl((a(nIndice - 2) * dgv3.SelectedCells(28).Value.ToString * 0.09))
                                        Case "19%"
                                            e.Graphics.DrawString(CDbl(a(nIndice)).ToString(sZecimale) & " " & dgv3.SelectedCells(27).Value.ToString & ControlChars.NewLine & "[" & CDbl(a(nIndice - 2) * dgv3.SelectedCells(28).Value.ToString * 0.19).ToString(sZecimale) & " LEI]", NormalFont, myBrush, rectF1, format)
                                            nTotalTVA_LEI = nTotalTVA_LEI + CDbl((a(nIndice - 2) * dgv3.SelectedCells(28).Value.ToString * 0.19))
                                        Case "20%"
                                            e.Graphics.DrawString(CDbl(a(nIndice)).ToString(sZecimale) & " " & dgv3.SelectedCells(27).Value.ToString & ControlChars.NewLine & "[" & CDbl(a(nIndice - 2) * dgv3.SelectedCells(28).Value.ToString * 0.2).ToString(sZecimale) & " LEI]", NormalFont, myBrush, rectF1, format)
                                            nTotalTVA_LEI = nTotalTVA_LEI + CDbl((a(nIndice - 2) * dgv3.SelectedCells(28).Value.ToString * 0.2))
                                        Case "24%"
                                            e.Graphics.DrawString(CDbl(a(nIndice)).ToString(sZecimale) & " " & dgv3.SelectedCells(27).Value.ToString & ControlChars.NewLine & "[" & CDbl(a(nIndice - 2) * dgv3.SelectedCells(28).Value.ToString * 0.24).ToString(sZecimale) & " LEI]", NormalFont, myBrush, rectF1, format)
                                            nTotalTVA_LEI = nTotalTVA_LEI + CDbl((a(nIndice - 2) * dgv3.SelectedCells(28).Value.ToString * 0.24))
                                        Case Else
                                            e.Graphics.DrawString(CDbl(a(nIndice)).ToString(sZecimale) & " " & dgv3.SelectedCells(27).Value.ToString & ControlChars.NewLine & "[" & CDbl(a(nIndice) * dgv3.SelectedCells(28).Value.ToString).ToString(sZecimale) & " LEI]", NormalFont, myBrush, rectF1, format)
                                            nTotalTVA_LEI = nTotalTVA_LEI + CDbl((a(nIndice) * dgv3.SelectedCells(28).Value.ToString))
                                    End Select
                                Else
                                    ' Neither lei mode: the stored VAT, with no lei sum.
                                    e.Graphics.DrawString(CDbl(a(nIndice)).ToString(sZecimale), NormalFont, myBrush, rectF1, format)
                                End If
                            End If
                        Else
                            ' A rate of 1 prints the stored VAT.
                            e.Graphics.DrawString(CDbl(a(nIndice)).ToString(sZecimale), NormalFont, myBrush, rectF1, format)
                        End If

                        ' Stored VAT sum in every mode.
                        nTotalTVA_Cota = nTotalTVA_Cota + CDbl((a(nIndice)))
                        ' Ends on field 7, the next line's name.
                        nIndice = nIndice + 1

                        If Not (mySettings.GetSetting("bLinieDespartitoare") = "") Then
                            ' The setting text is converted to Boolean here. Text that is neither
                            ' a Boolean word nor a number throws.
                            If mySettings.GetSetting("bLinieDespartitoare") = True Then
                                ' The separator spans the 750-wide full-A4 body.
                                e.Graphics.DrawLine(myPen, PozitieX, PozitieY + 205 + (i - 1) * nInaltimeLinie, PozitieX + 750, PozitieY + 205 + (i - 1) * nInaltimeLinie)
                            End If
                        End If
                        ' Next product line.
                        i = i + 1
                    Loop Until i > nTotalLinii
                    ' Restores the state before the footer is drawn.
                    e.Graphics.Restore(stareGrafica)
                    ' Counts this page as printed.
                    nPaginaCurenta += 1
                    ' More pages while lines remain beyond those shown so far.
                    e.HasMorePages = nTotalLinii > nPaginaCurenta * nRanduriPePagina

                    ' Currency payable is columns 6 + 7, and the lei payable is the two lei sums.
                    GeneralTotal = nTotalFaraTVA_Cota + nTotalTVA_Cota
                    GeneralTotalLEI = nTotalFaraTVA_LEI + nTotalTVA_LEI

                    ' Near alignment for the due box and footer labels.
                    format.Alignment = StringAlignment.Near

                    ' Info scadenta
                    If sInfoScadenta <> "" Then
                        ' Due box across the full 750 width.
                        rectF1 = New System.Drawing.RectangleF(PozitieX, PozitieY + nLiniaDespartitoare - 25, 750, 25)
                        e.Graphics.DrawRectangle(myPen, Rectangle.Truncate(rectF1))
                        e.Graphics.DrawString(sInfoScadenta, NormalFont, myBrush, rectF1, format)
                    End If

                    ' The signature box widens to 140 on full A4, while the prepared-by text below
                    ' keeps its 100 width.
                    rectF1 = New System.Drawing.RectangleF(PozitieX, PozitieY + nLiniaDespartitoare, 140, 100)
                    ' Signature box, 140 wide, matching the width of the stamp image drawn above.
                    e.Graphics.DrawRectangle(myPen, Rectangle.Truncate(rectF1))
                    e.Graphics.DrawString("Semnătura şi ştampila furnizorului", NormalFont, myBrush, rectF1, format)

                    rectF1 = New System.Drawing.RectangleF(PozitieX, PozitieY + nLiniaDespartitoare + 60, 100, 40)
                    ' Prepared-by details: name from cell 29, then cell 30 with series cell 31,
                    ' number cell 32 and personal code cell 33, in the 6-point font.
                    e.Graphics.DrawString("Întocmit de:" & ControlChars.NewLine & dgv3.SelectedCells(29).Value.ToString & ControlChars.NewLine & dgv3.SelectedCells(30).Value.ToString & " seria " & dgv3.SelectedCells(31).Value.ToString & " nr. " & dgv3.SelectedCells(32).Value.ToString & " CNP: " & dgv3.SelectedCells(33).Value.ToString, AnulatFont, myBrush, rectF1, format)

                    ' The dispatch box spans 140 to 414, and the totals start at 414.
                    rectF1 = New System.Drawing.RectangleF(PozitieX + 140, PozitieY + nLiniaDespartitoare, 274, 100)
                    ' The dispatch box ends at 414, where the Total label column starts.
                    e.Graphics.DrawRectangle(myPen, Rectangle.Truncate(rectF1))
                    ' Dispatch text prints when the setting is missing or True.
                    If mySettings.GetSetting("bTiparesteInfoExpeditie") = "" OrElse mySettings.GetSetting("bTiparesteInfoExpeditie") = True Then
                        e.Graphics.DrawString("Date privind expediţia" & ControlChars.NewLine & _
                                        "Numele delegatului " & dgv3.SelectedCells(12).Value.ToString & ControlChars.NewLine & _
                                        "B.I./C.I. seria " & dgv3.SelectedCells(13).Value.ToString & " nr. " & dgv3.SelectedCells(14).Value.ToString & ControlChars.NewLine & _
                                        "eliberat(ă) de " & dgv3.SelectedCells(15).Value.ToString & ControlChars.NewLine & _
                                        "Mijlocul de transport " & dgv3.SelectedCells(16).Value.ToString & " nr. " & dgv3.SelectedCells(17).Value.ToString & ControlChars.NewLine & _
                                        "Expedierea s-a făcut în prezenţa noastră la" & ControlChars.NewLine & _
                                        "data de " & Strings.Format(dgv3.SelectedCells(18).Value, "dd.MM.yyyy HH:mm"), NormalFont, myBrush, rectF1, format)
                    End If

                    ' Total label, from 414 to 526, under the unit price column.
                    rectF1 = New System.Drawing.RectangleF(PozitieX + 414, PozitieY + nLiniaDespartitoare, 112, 50)
                    e.Graphics.DrawRectangle(myPen, Rectangle.Truncate(rectF1))
                    e.Graphics.DrawString("Total", NormalFont, myBrush, rectF1, format)

                    ' The receipt signature label sits in the lower half under Total.
                    rectF1 = New System.Drawing.RectangleF(PozitieX + 414, PozitieY + nLiniaDespartitoare + 50, 112, 50)
                    e.Graphics.DrawRectangle(myPen, Rectangle.Truncate(rectF1))
                    e.Graphics.DrawString("Semnătura de primire", NormalFont, myBrush, rectF1, format)

                    format.Alignment = StringAlignment.Center

                    ' Column 6 total, from 526 to 638, under the value column.
                    rectF1 = New System.Drawing.RectangleF(PozitieX + 526, PozitieY + nLiniaDespartitoare, 112, 50)
                    e.Graphics.DrawRectangle(myPen, Rectangle.Truncate(rectF1))
                    If dgv3.SelectedCells(28).Value.ToString <> 1 Then
                        If bTiparesteDoarInLEI Then
                            e.Graphics.DrawString(nTotalFaraTVA_LEI.ToString(sZecimale), NormalFont, myBrush, rectF1, format)
                        Else
                            If bTiparesteEchivalentaLEI Then
                                e.Graphics.DrawString(nTotalFaraTVA_Cota.ToString(sZecimale) & " " & dgv3.SelectedCells(27).Value.ToString & ControlChars.NewLine & "[" & nTotalFaraTVA_LEI.ToString(sZecimale) & " LEI]", NormalFont, myBrush, rectF1, format)
                            Else
                                e.Graphics.DrawString(nTotalFaraTVA_Cota.ToString(sZecimale), NormalFont, myBrush, rectF1, format)
                            End If
                        End If
                    Else
                        e.Graphics.DrawString(nTotalFaraTVA_Cota.ToString(sZecimale), NormalFont, myBrush, rectF1, format)
                    End If

                    ' Column 7 total, from 638 to 750, under the VAT column.
                    rectF1 = New System.Drawing.RectangleF(PozitieX + 638, PozitieY + nLiniaDespartitoare, 112, 50)
                    e.Graphics.DrawRectangle(myPen, Rectangle.Truncate(rectF1))
                    If dgv3.SelectedCells(28).Value.ToString <> 1 Then
                        If bTiparesteDoarInLEI Then
                            e.Graphics.DrawString(nTotalTVA_LEI.ToString(sZecimale), NormalFont, myBrush, rectF1, format)
                        Else
                            If bTiparesteEchivalentaLEI Then
                                e.Graphics.DrawString(nTotalTVA_Cota.ToString(sZecimale) & " " & dgv3.SelectedCells(27).Value.ToString & ControlChars.NewLine & "[" & nTotalTVA_LEI.ToString(sZecimale) & " LEI]", NormalFont, myBrush, rectF1, format)
                            Else
                                e.Graphics.DrawString(nTotalTVA_Cota.ToString(sZecimale), NormalFont, myBrush, rectF1, format)
                            End If
                        End If
                    Else
                        e.Graphics.DrawString(nTotalTVA_Cota.ToString(sZecimale), NormalFont, myBrush, rectF1, format)
                    End If

                    ' Total de plata
                    rectF1 = New System.Drawing.RectangleF(PozitieX + 526, PozitieY + nLiniaDespartitoare + 50, 224, 50)
                    ' The payable box spans 526 to 750, under both totals.
                    e.Graphics.DrawRectangle(myPen, Rectangle.Truncate(rectF1))
                    e.Graphics.DrawString("Total de plată (col. 6 + col. 7)", NormalFont, myBrush, rectF1, format)

                    ' The payable figure box runs from 68 to 98 below the footer top.
                    rectF1 = New System.Drawing.RectangleF(PozitieX + 526, PozitieY + nLiniaDespartitoare + 68, 224, 30)
                    If dgv3.SelectedCells(28).Value.ToString <> 1 Then
                        If bTiparesteDoarInLEI Then
                            e.Graphics.DrawString(GeneralTotalLEI.ToString(sZecimale), NormalFontBold, myBrush, rectF1, format)
                        Else
                            If bTiparesteEchivalentaLEI Then
                                e.Graphics.DrawString(GeneralTotal.ToString(sZecimale) & " " & dgv3.SelectedCells(27).Value.ToString & ControlChars.NewLine & "[" & GeneralTotalLEI.ToString(sZecimale) & " LEI]", NormalFontBold, myBrush, rectF1, format)
                            Else
                                e.Graphics.DrawString(GeneralTotal.ToString(sZecimale), NormalFontBold, myBrush, rectF1, format)
                            End If
                        End If
                    Else
                        e.Graphics.DrawString(GeneralTotal.ToString(sZecimale), NormalFontBold, myBrush, rectF1, format)
                    End If

                    ' Resets to Near before the credit line.
                    format.Alignment = StringAlignment.Near
                Else
                    ' The header cells use the Center alignment set before the VAT branch; nothing
                    ' in this branch sets it again.
                    rectF1 = New System.Drawing.RectangleF(PozitieX, PozitieY + 170, 40, 25)
                    ' Row-number title box, 40 wide.
                    e.Graphics.DrawRectangle(myPen, Rectangle.Truncate(rectF1))
                    e.Graphics.DrawString("Nr. crt.", NormalFont, myBrush, rectF1, format)
                    ' Full-A4 multi-rate widths are 40, 142, 40, 80, 112, 112, 112, 112, ending at
                    ' 750.
                    rectF1 = New System.Drawing.RectangleF(PozitieX + 40, PozitieY + 170, 142, 25)
                    ' Name title box, 142 wide.
                    e.Graphics.DrawRectangle(myPen, Rectangle.Truncate(rectF1))
                    e.Graphics.DrawString("Denumirea produselor" & ControlChars.NewLine & "sau a serviciilor", NormalFont, myBrush, rectF1, format)
                    rectF1 = New System.Drawing.RectangleF(PozitieX + 182, PozitieY + 170, 40, 25)
                    e.Graphics.DrawRectangle(myPen, Rectangle.Truncate(rectF1))
                    e.Graphics.DrawString("U.M.", NormalFont, myBrush, rectF1, format)
                    rectF1 = New System.Drawing.RectangleF(PozitieX + 222, PozitieY + 170, 80, 25)
                    e.Graphics.DrawRectangle(myPen, Rectangle.Truncate(rectF1))
                    e.Graphics.DrawString("Cantitatea", NormalFont, myBrush, rectF1, format)
                    rectF1 = New System.Drawing.RectangleF(PozitieX + 302, PozitieY + 170, 112, 25)
                    e.Graphics.DrawRectangle(myPen, Rectangle.Truncate(rectF1))
                    e.Graphics.DrawString("Preţ unitar" & ControlChars.NewLine & "(fără T.V.A.)", NormalFont, myBrush, rectF1, format)
                    rectF1 = New System.Drawing.RectangleF(PozitieX + 414, PozitieY + 170, 112, 25)
                    e.Graphics.DrawRectangle(myPen, Rectangle.Truncate(rectF1))
                    ' The rate column, from 414 to 526, holds field 5 as stored text.
                    e.Graphics.DrawString("Cota T.V.A.", NormalFont, myBrush, rectF1, format)
                    rectF1 = New System.Drawing.RectangleF(PozitieX + 526, PozitieY + 170, 112, 25)
                    e.Graphics.DrawRectangle(myPen, Rectangle.Truncate(rectF1))
                    e.Graphics.DrawString("Valoarea", NormalFont, myBrush, rectF1, format)
                    rectF1 = New System.Drawing.RectangleF(PozitieX + 638, PozitieY + 170, 112, 25)
                    e.Graphics.DrawRectangle(myPen, Rectangle.Truncate(rectF1))
                    e.Graphics.DrawString("Valoarea T.V.A.", NormalFont, myBrush, rectF1, format)

                    ' Numbering row at the full-A4 multi-rate x positions.
                    rectF1 = New System.Drawing.RectangleF(PozitieX, PozitieY + 195, 40, 10)
                    e.Graphics.DrawRectangle(myPen, Rectangle.Truncate(rectF1))
                    e.Graphics.DrawString("0", AnulatFont, myBrush, rectF1, format)
                    rectF1 = New System.Drawing.RectangleF(PozitieX + 40, PozitieY + 195, 142, 10)
                    e.Graphics.DrawRectangle(myPen, Rectangle.Truncate(rectF1))
                    e.Graphics.DrawString("1", AnulatFont, myBrush, rectF1, format)
                    rectF1 = New System.Drawing.RectangleF(PozitieX + 182, PozitieY + 195, 40, 10)
                    e.Graphics.DrawRectangle(myPen, Rectangle.Truncate(rectF1))
                    e.Graphics.DrawString("2", AnulatFont, myBrush, rectF1, format)
                    rectF1 = New System.Drawing.RectangleF(PozitieX + 222, PozitieY + 195, 80, 10)
                    e.Graphics.DrawRectangle(myPen, Rectangle.Truncate(rectF1))
                    e.Graphics.DrawString("3", AnulatFont, myBrush, rectF1, format)
                    rectF1 = New System.Drawing.RectangleF(PozitieX + 302, PozitieY + 195, 112, 10)
                    e.Graphics.DrawRectangle(myPen, Rectangle.Truncate(rectF1))
                    e.Graphics.DrawString("4", AnulatFont, myBrush, rectF1, format)
                    rectF1 = New System.Drawing.RectangleF(PozitieX + 414, PozitieY + 195, 112, 10)
                    e.Graphics.DrawRectangle(myPen, Rectangle.Truncate(rectF1))
                    ' Numbering runs 0 to 7 with 5 for the rate, since this layout keeps the rate
                    ' column.
                    e.Graphics.DrawString("5", AnulatFont, myBrush, rectF1, format)
                    rectF1 = New System.Drawing.RectangleF(PozitieX + 526, PozitieY + 195, 112, 10)
                    e.Graphics.DrawRectangle(myPen, Rectangle.Truncate(rectF1))
                    e.Graphics.DrawString("6 (3x4)", AnulatFont, myBrush, rectF1, format)
                    rectF1 = New System.Drawing.RectangleF(PozitieX + 638, PozitieY + 195, 112, 10)
                    e.Graphics.DrawRectangle(myPen, Rectangle.Truncate(rectF1))
                    e.Graphics.DrawString("7", AnulatFont, myBrush, rectF1, format)

                    Dim nDreptunghi As Integer
                    ' Same body height rule.
                    If sInfoScadenta <> "" Then nDreptunghi = 115 Else nDreptunghi = 140

                    ' Eight empty body boxes, one per column.
                    rectF1 = New System.Drawing.RectangleF(PozitieX, PozitieY + 205, 40, nDreptunghi)
                    e.Graphics.DrawRectangle(myPen, Rectangle.Truncate(rectF1))
                    rectF1 = New System.Drawing.RectangleF(PozitieX + 40, PozitieY + 205, 142, nDreptunghi)
                    e.Graphics.DrawRectangle(myPen, Rectangle.Truncate(rectF1))
                    rectF1 = New System.Drawing.RectangleF(PozitieX + 182, PozitieY + 205, 40, nDreptunghi)
                    e.Graphics.DrawRectangle(myPen, Rectangle.Truncate(rectF1))
                    rectF1 = New System.Drawing.RectangleF(PozitieX + 222, PozitieY + 205, 80, nDreptunghi)
                    e.Graphics.DrawRectangle(myPen, Rectangle.Truncate(rectF1))
                    rectF1 = New System.Drawing.RectangleF(PozitieX + 302, PozitieY + 205, 112, nDreptunghi)
                    e.Graphics.DrawRectangle(myPen, Rectangle.Truncate(rectF1))
                    rectF1 = New System.Drawing.RectangleF(PozitieX + 414, PozitieY + 205, 112, nDreptunghi)
                    e.Graphics.DrawRectangle(myPen, Rectangle.Truncate(rectF1))
                    rectF1 = New System.Drawing.RectangleF(PozitieX + 526, PozitieY + 205, 112, nDreptunghi)
                    e.Graphics.DrawRectangle(myPen, Rectangle.Truncate(rectF1))
                    rectF1 = New System.Drawing.RectangleF(PozitieX + 638, PozitieY + 205, 112, nDreptunghi)
                    e.Graphics.DrawRectangle(myPen, Rectangle.Truncate(rectF1))

                    ' Must fill arr before the copy below.
                    Get_PS_Factura(dgv3.SelectedCells(37).Value.ToString)

                    Dim nIndice As Integer = 0
                    Dim nTotalLinii As Integer
                    ' Copies arr into a String array for indexed reads.
                    Dim a() As String = arr.ToArray(GetType(String))

                    ' Seven fields per line, read in the same order as in every other table.
                    nTotalLinii = a.Length / 7
                    ' i restarts at 1 on each page.
                    i = 1
                    ' Same rows-per-page rule as the other tables.
                    Dim nRanduriPePagina As Integer = Math.Max(1, Int(nDreptunghi / nInaltimeLinie))
                    ' Saves the state before clipping and shifting.
                    Dim stareGrafica = e.Graphics.Save()
                    ' Clip across the 750-wide body.
                    e.Graphics.SetClip(New System.Drawing.RectangleF(PozitieX, PozitieY + 205, 750, nRanduriPePagina * nInaltimeLinie))
                    ' Moves earlier pages' rows out of the clip.
                    e.Graphics.TranslateTransform(0, -nPaginaCurenta * nRanduriPePagina * nInaltimeLinie)
                    ' Walks every line on each page.
                    Do
                        format.Dispose()
                        format = New StringFormat(StringFormatFlags.NoClip)
                        format.Alignment = StringAlignment.Center
                        rectF1 = New System.Drawing.RectangleF(PozitieX, PozitieY + 205 + (i - 1) * nInaltimeLinie, 40, nInaltimeLinie)
                        ' Row number in the 40-wide first column.
                        e.Graphics.DrawString(i.ToString, NormalFont, myBrush, rectF1, format)

                        format.Dispose()
                        format = New StringFormat(StringFormatFlags.NoClip)
                        format.Alignment = StringAlignment.Near
                        rectF1 = New System.Drawing.RectangleF(PozitieX + 40, PozitieY + 205 + (i - 1) * nInaltimeLinie, 142, nInaltimeLinie)
                        ' Name column, 142 wide, the narrowest full-A4 name column, because the
                        ' rate column takes 112.
                        e.Graphics.DrawString(a(nIndice), NormalFont, myBrush, rectF1, format)

                        nIndice = nIndice + 1
                        format.Dispose()
                        format = New StringFormat(StringFormatFlags.NoClip)
                        format.Alignment = StringAlignment.Center
                        rectF1 = New System.Drawing.RectangleF(PozitieX + 182, PozitieY + 205 + (i - 1) * nInaltimeLinie, 40, nInaltimeLinie)
                        ' Field 1, the unit of measure, at 182.
                        e.Graphics.DrawString(a(nIndice), NormalFont, myBrush, rectF1, format)
                        nIndice = nIndice + 1

                        rectF1 = New System.Drawing.RectangleF(PozitieX + 222, PozitieY + 205 + (i - 1) * nInaltimeLinie, 80, nInaltimeLinie)
                        ' Field 2, the quantity, at 222, printed as stored text.
                        e.Graphics.DrawString(a(nIndice), NormalFont, myBrush, rectF1, format)
                        nIndice = nIndice + 1

                        ' Field 3, the unit price, from 302 to 414.
                        rectF1 = New System.Drawing.RectangleF(PozitieX + 302, PozitieY + 205 + (i - 1) * nInaltimeLinie, 112, nInaltimeLinie)
                        If dgv3.SelectedCells(28).Value.ToString <> 1 Then
                            If bTiparesteDoarInLEI Then
                                ' LEI-only: the stored price × rate, formatted through sZecimale.
                                e.Graphics.DrawString(CDbl(a(nIndice) * dgv3.SelectedCells(28).Value.ToString).ToString(sZecimale), NormalFont, myBrush, rectF1, format)
                            Else
                                If bTiparesteEchivalentaLEI Then
                                    e.Graphics.DrawString(CDbl(a(nIndice)).ToString(sZecimale) & " " & dgv3.SelectedCells(27).Value.ToString & ControlChars.NewLine & "[" & CDbl(a(nIndice) * dgv3.SelectedCells(28).Value.ToString).ToString(sZecimale) & " LEI]", NormalFont, myBrush, rectF1, format)
                                Else
                                    e.Graphics.DrawString(CDbl(a(nIndice)).ToString(sZecimale), NormalFont, myBrush, rectF1, format)
                                End If
                            End If
                        Else
                            e.Graphics.DrawString(CDbl(a(nIndice)).ToString(sZecimale), NormalFont, myBrush, rectF1, format)
                        End If

                        ' From the unit price (3) to the rate text (5) for the rate column.
                        nIndice = nIndice + 2

                        ' Rate text column, from 414 to 526.
                        rectF1 = New System.Drawing.RectangleF(PozitieX + 414, PozitieY + 205 + (i - 1) * nInaltimeLinie, 112, nInaltimeLinie)
                        ' Field 5 is printed exactly as stored.
                        e.Graphics.DrawString(a(nIndice), NormalFont, myBrush, rectF1, format)
                        ' Back on the value, index 4.
                        nIndice = nIndice - 1

                        ' Value column, from 526 to 638.
                        rectF1 = New System.Drawing.RectangleF(PozitieX + 526, PozitieY + 205 + (i - 1) * nInaltimeLinie, 112, nInaltimeLinie)
                        If dgv3.SelectedCells(28).Value.ToString <> 1 Then
                            If bTiparesteDoarInLEI Then
                                ' Rounded lei unit price times the quantity, not the value
                                ' converted.
                                e.Graphics.DrawString(CDbl(CDbl(CDbl(a(nIndice - 1)) * dgv3.SelectedCells(28).Value.ToString).ToString(sZecimale) * a(nIndice - 2)).ToString(sZecimale), NormalFont, myBrush, rectF1, format)
                            Else
                                If bTiparesteEchivalentaLEI Then
                                    e.Graphics.DrawString(CDbl(a(nIndice)).ToString(sZecimale) & " " & dgv3.SelectedCells(27).Value.ToString & ControlChars.NewLine & "[" & CDbl(a(nIndice) * dgv3.SelectedCells(28).Value.ToString).ToString(sZecimale) & " LEI]", NormalFont, myBrush, rectF1, format)
                                Else
                                    e.Graphics.DrawString(CDbl(a(nIndice)).ToString(sZecimale), NormalFont, myBrush, rectF1, format)
                                End If
                            End If
                        Else
                            e.Graphics.DrawString(CDbl(a(nIndice)).ToString(sZecimale), NormalFont, myBrush, rectF1, format)
                        End If

                        ' Total - fara TVA in valuta

                        If dgv3.SelectedCells(28).Value.ToString <> 1 Then
                            ' Per-line rounded lei value, added only when the rate is not 1.
                            nTotalFaraTVA_LEI = nTotalFaraTVA_LEI + CDbl((a(nIndice) * dgv3.SelectedCells(28).Value.ToString).ToString(sZecimale))
                        End If

                        ' Invoice-currency value total.
                        nTotalFaraTVA_Cota = nTotalFaraTVA_Cota + CDbl(a(nIndice))
                        ' To the stored VAT, field 6.
                        nIndice = nIndice + 2

                        ' VAT column, from 638 to 750.
                        rectF1 = New System.Drawing.RectangleF(PozitieX + 638, PozitieY + 205 + (i - 1) * nInaltimeLinie, 112, nInaltimeLinie)
                        If dgv3.SelectedCells(28).Value.ToString <> 1 Then
                            If bTiparesteDoarInLEI Then
                                ' Listed rates recompute the lei VAT from the value. Any other
                                ' text converts the stored VAT value.
                                Select Case a(nIndice - 1)
                                    ' For a value of 100 at a rate of 5, this prints 100 × 5 ×
                                    ' 0.05 = 25.00 in lei.
                                    Case "5%"
                                        e.Graphics.DrawString(CDbl(CDbl(a(nIndice - 2)) * dgv3.SelectedCells(28).Value.ToString * 0.05).ToString(sZecimale), NormalFont, myBrush, rectF1, format)
                                        nTotalTVA_LEI = nTotalTVA_LEI + CDbl(CDbl(a(nIndice - 2)) * dgv3.SelectedCells(28).Value.ToString * 0.05)
                                    Case "9%"
                                        e.Graphics.DrawString(CDbl(CDbl(a(nIndice - 2)) * dgv3.SelectedCells(28).Value.ToString * 0.09).ToString(sZecimale), NormalFont, myBrush, rectF1, format)
                                        nTotalTVA_LEI = nTotalTVA_LEI + CDbl(CDbl(a(nIndice - 2)) * dgv3.SelectedCells(28).Value.ToString * 0.09)
                                    Case "19%"
                                        e.Graphics.DrawString(CDbl(CDbl(a(nIndice - 2)) * dgv3.SelectedCells(28).Value.ToString * 0.19).ToString(sZecimale), NormalFont, myBrush, rectF1, format)
                                        nTotalTVA_LEI = nTotalTVA_LEI + CDbl(CDbl(a(nIndice - 2)) * dgv3.SelectedCells(28).Value.ToString * 0.19)
                                    Case "20%"
                                        e.Graphics.DrawString(CDbl(CDbl(a(nIndice - 2)) * dgv3.SelectedCells(28).Value.ToString * 0.2).ToString(sZecimale), NormalFont, myBrush, rectF1, format)
                                        nTotalTVA_LEI = nTotalTVA_LEI + CDbl(CDbl(a(nIndice - 2)) * dgv3.SelectedCells(28).Value.ToString * 0.2)
                                    Case "24%"
                                        e.Graphics.DrawString(CDbl(CDbl(a(nIndice - 2)) * dgv3.SelectedCells(28).Value.ToString * 0.24).ToString(sZecimale), NormalFont, myBrush, rectF1, format)
                                        nTotalTVA_LEI = nTotalTVA_LEI + CDbl(CDbl(a(nIndice - 2)) * dgv3.SelectedCells(28).Value.ToString * 0.24)
                                    Case Else
                                        e.Graphics.DrawString(CDbl(a(nIndice) * dgv3.SelectedCells(28).Value.ToString).ToString(sZecimale), NormalFont, myBrush, rectF1, format)
                                        nTotalTVA_LEI = nTotalTVA_LEI + CDbl((a(nIndice) * dgv3.SelectedCells(28).Value.ToString))
                                End Select
                            Else
                                ' Equivalence prints the stored VAT in the currency, with the lei
                                ' VAT in brackets.
                                If bTiparesteEchivalentaLEI Then
                                    Select Case a(nIndice - 1)
                                        Case "5%"
                                            e.Graphics.DrawString(CDbl(a(nIndice)).ToString(sZecimale) & " " & dgv3.SelectedCells(27).Value.ToString & ControlChars.NewLine & "[" & CDbl(a(nIndice - 2) * dgv3.SelectedCells(28).Value.ToString * 0.05).ToString(sZecimale) & " LEI]", NormalFont, myBrush, rectF1, format)
                                            nTotalTVA_LEI = nTotalTVA_LEI + CDbl((a(nIndice - 2) * dgv3.SelectedCells(28).Value.ToString * 0.05))
                                        Case "9%"
                                            e.Graphics.DrawString(CDbl(a(nIndice)).ToString(sZecimale) & " " & dgv3.SelectedCells(27).Value.ToString & ControlChars.NewLine & "[" & CDbl(a(nIndice - 2) * dgv3.SelectedCells(28).Value.ToString * 0.09).ToString(sZecimale) & " LEI]", NormalFont, myBrush, rectF1, format)
                                            nTotalTVA_LEI = nTotalTVA_LEI + CDbl((a(nIndice - 2) * dgv3.SelectedCells(28).Value.ToString * 0.09))
                                        Case "19%"
                                            e.Graphics.DrawString(CDbl(a(nIndice)).ToString(sZecimale) & " " & dgv3.SelectedCells(27).Value.ToString & ControlChars.NewLine & "[" & CDbl(a(nIndice - 2) * dgv3.SelectedCells(28).Value.ToString * 0.19).ToString(sZecimale) & " LEI]", NormalFont, myBrush, rectF1, format)
                                            nTotalTVA_LEI = nTotalTVA_LEI + CDbl((a(nIndice - 2) * dgv3.SelectedCells(28).Value.ToString * 0.19))
                                        Case "20%"
                                            e.Graphics.DrawString(CDbl(a(nIndice)).ToString(sZecimale) & " " & dgv3.SelectedCells(27).Value.ToString & ControlChars.NewLine & "[" & CDbl(a(nIndice - 2) * dgv3.SelectedCells(28).Value.ToString * 0.2).ToString(sZecimale) & " LEI]", NormalFont, myBrush, rectF1, format)
                                            nTotalTVA_LEI = nTotalTVA_LEI + CDbl((a(nIndice - 2) * dgv3.SelectedCells(28).Value.ToString * 0.2))
                                        Case "24%"
                                            e.Graphics.DrawString(CDbl(a(nIndice)).ToString(sZecimale) & " " & dgv3.SelectedCells(27).Value.ToString & ControlChars.NewLine & "[" & CDbl(a(nIndice - 2) * dgv3.SelectedCells(28).Value.ToString * 0.24).ToString(sZecimale) & " LEI]", NormalFont, myBrush, rectF1, format)
                                            nTotalTVA_LEI = nTotalTVA_LEI + CDbl((a(nIndice - 2) * dgv3.SelectedCells(28).Value.ToString * 0.24))
                                        Case Else
                                            e.Graphics.DrawString(CDbl(a(nIndice)).ToString(sZecimale) & " " & dgv3.SelectedCells(27).Value.ToString & ControlChars.NewLine & "[" & CDbl(a(nIndice) * dgv3.SelectedCells(28).Value.ToString).ToString(sZecimale) & " LEI]", NormalFont, myBrush, rectF1, format)
                                            nTotalTVA_LEI = nTotalTVA_LEI + CDbl((a(nIndice) * dgv3.SelectedCells(28).Value.ToString))
                                    End Select
                                Else
                                    ' Neither lei mode: the stored VAT, with no lei sum.
                                    e.Graphics.DrawString(CDbl(a(nIndice)).ToString(sZecimale), NormalFont, myBrush, rectF1, format)
                                End If
                            End If
                        Else
                            ' A rate of 1 prints the stored VAT.
                            e.Graphics.DrawString(CDbl(a(nIndice)).ToString(sZecimale), NormalFont, myBrush, rectF1, format)
                        End If

                        ' Stored VAT sum in every mode.
                        nTotalTVA_Cota = nTotalTVA_Cota + CDbl((a(nIndice)))
                        ' Ends on the next line's name.
                        nIndice = nIndice + 1

                        If Not (mySettings.GetSetting("bLinieDespartitoare") = "") Then
                            ' The setting text is converted to Boolean here.
                            If mySettings.GetSetting("bLinieDespartitoare") = True Then
                                ' The separator spans the 750 width.
                                e.Graphics.DrawLine(myPen, PozitieX, PozitieY + 205 + (i - 1) * nInaltimeLinie, PozitieX + 750, PozitieY + 205 + (i - 1) * nInaltimeLinie)
                            End If
                        End If
                        ' Next product line.
                        i = i + 1
                    Loop Until i > nTotalLinii
                    ' Restores the state before the footer is drawn.
                    e.Graphics.Restore(stareGrafica)
                    ' Counts this page as printed.
                    nPaginaCurenta += 1
                    ' More pages while lines remain beyond those shown.
                    e.HasMorePages = nTotalLinii > nPaginaCurenta * nRanduriPePagina

                    ' Currency and lei payable totals, built as in the other VAT tables.
                    GeneralTotal = nTotalFaraTVA_Cota + nTotalTVA_Cota
                    GeneralTotalLEI = nTotalFaraTVA_LEI + nTotalTVA_LEI

                    ' Near alignment for the due box and footer labels.
                    format.Alignment = StringAlignment.Near

                    ' Info scadenta
                    If sInfoScadenta <> "" Then
                        ' Due box across the full 750 width.
                        rectF1 = New System.Drawing.RectangleF(PozitieX, PozitieY + nLiniaDespartitoare - 25, 750, 25)
                        e.Graphics.DrawRectangle(myPen, Rectangle.Truncate(rectF1))
                        e.Graphics.DrawString(sInfoScadenta, NormalFont, myBrush, rectF1, format)
                    End If

                    ' Signature box, 140 wide, on full A4.
                    rectF1 = New System.Drawing.RectangleF(PozitieX, PozitieY + nLiniaDespartitoare, 140, 100)
                    e.Graphics.DrawRectangle(myPen, Rectangle.Truncate(rectF1))
                    e.Graphics.DrawString("Semnătura şi ştampila furnizorului", NormalFont, myBrush, rectF1, format)

                    ' Prepared-by text, 100 wide, in the lower part of the signature box.
                    rectF1 = New System.Drawing.RectangleF(PozitieX, PozitieY + nLiniaDespartitoare + 60, 100, 40)
                    e.Graphics.DrawString("Întocmit de:" & ControlChars.NewLine & dgv3.SelectedCells(29).Value.ToString & ControlChars.NewLine & dgv3.SelectedCells(30).Value.ToString & " seria " & dgv3.SelectedCells(31).Value.ToString & " nr. " & dgv3.SelectedCells(32).Value.ToString & " CNP: " & dgv3.SelectedCells(33).Value.ToString, AnulatFont, myBrush, rectF1, format)

                    ' Dispatch box, from 140 to 414.
                    rectF1 = New System.Drawing.RectangleF(PozitieX + 140, PozitieY + nLiniaDespartitoare, 274, 100)
                    e.Graphics.DrawRectangle(myPen, Rectangle.Truncate(rectF1))
                    If mySettings.GetSetting("bTiparesteInfoExpeditie") = "" OrElse mySettings.GetSetting("bTiparesteInfoExpeditie") = True Then
                        e.Graphics.DrawString("Date privind expediţia" & ControlChars.NewLine & _
                                        "Numele delegatului " & dgv3.SelectedCells(12).Value.ToString & ControlChars.NewLine & _
                                        "B.I./C.I. seria " & dgv3.SelectedCells(13).Value.ToString & " nr. " & dgv3.SelectedCells(14).Value.ToString & ControlChars.NewLine & _
                                        "eliberat(ă) de " & dgv3.SelectedCells(15).Value.ToString & ControlChars.NewLine & _
                                        "Mijlocul de transport " & dgv3.SelectedCells(16).Value.ToString & " nr. " & dgv3.SelectedCells(17).Value.ToString & ControlChars.NewLine & _
                                        "Expedierea s-a făcut în prezenţa noastră la" & ControlChars.NewLine & _
                                        "data de " & Strings.Format(dgv3.SelectedCells(18).Value, "dd.MM.yyyy HH:mm"), NormalFont, myBrush, rectF1, format)
                    End If

                    ' Total label at 414, under the unit price column.
                    rectF1 = New System.Drawing.RectangleF(PozitieX + 414, PozitieY + nLiniaDespartitoare, 112, 50)
                    e.Graphics.DrawRectangle(myPen, Rectangle.Truncate(rectF1))
                    e.Graphics.DrawString("Total", NormalFont, myBrush, rectF1, format)

                    rectF1 = New System.Drawing.RectangleF(PozitieX + 414, PozitieY + nLiniaDespartitoare + 50, 112, 50)
                    e.Graphics.DrawRectangle(myPen, Rectangle.Truncate(rectF1))
                    e.Graphics.DrawString("Semnătura de primire", NormalFont, myBrush, rectF1, format)

                    format.Alignment = StringAlignment.Center

                    ' Column 6 total, under the value column.
                    rectF1 = New System.Drawing.RectangleF(PozitieX + 526, PozitieY + nLiniaDespartitoare, 112, 50)
                    e.Graphics.DrawRectangle(myPen, Rectangle.Truncate(rectF1))
                    If dgv3.SelectedCells(28).Value.ToString <> 1 Then
                        If bTiparesteDoarInLEI Then
                            e.Graphics.DrawString(nTotalFaraTVA_LEI.ToString(sZecimale), NormalFont, myBrush, rectF1, format)
                        Else
                            If bTiparesteEchivalentaLEI Then
                                e.Graphics.DrawString(nTotalFaraTVA_Cota.ToString(sZecimale) & " " & dgv3.SelectedCells(27).Value.ToString & ControlChars.NewLine & "[" & nTotalFaraTVA_LEI.ToString(sZecimale) & " LEI]", NormalFont, myBrush, rectF1, format)
                            Else
                                e.Graphics.DrawString(nTotalFaraTVA_Cota.ToString(sZecimale), NormalFont, myBrush, rectF1, format)
                            End If
                        End If
                    Else
                        e.Graphics.DrawString(nTotalFaraTVA_Cota.ToString(sZecimale), NormalFont, myBrush, rectF1, format)
                    End If

                    ' Column 7 total, under the VAT column.
                    rectF1 = New System.Drawing.RectangleF(PozitieX + 638, PozitieY + nLiniaDespartitoare, 112, 50)
                    e.Graphics.DrawRectangle(myPen, Rectangle.Truncate(rectF1))
                    If dgv3.SelectedCells(28).Value.ToString <> 1 Then
                        If bTiparesteDoarInLEI Then
                            e.Graphics.DrawString(nTotalTVA_LEI.ToString(sZecimale), NormalFont, myBrush, rectF1, format)
                        Else
                            If bTiparesteEchivalentaLEI Then
                                e.Graphics.DrawString(nTotalTVA_Cota.ToString(sZecimale) & " " & dgv3.SelectedCells(27).Value.ToString & ControlChars.NewLine & "[" & nTotalTVA_LEI.ToString(sZecimale) & " LEI]", NormalFont, myBrush, rectF1, format)
                            Else
                                e.Graphics.DrawString(nTotalTVA_Cota.ToString(sZecimale), NormalFont, myBrush, rectF1, format)
                            End If
                        End If
                    Else
                        e.Graphics.DrawString(nTotalTVA_Cota.ToString(sZecimale), NormalFont, myBrush, rectF1, format)
                    End If

                    ' Total de plata
                    rectF1 = New System.Drawing.RectangleF(PozitieX + 526, PozitieY + nLiniaDespartitoare + 50, 224, 50)
                    ' The payable box spans 526 to 750.
                    e.Graphics.DrawRectangle(myPen, Rectangle.Truncate(rectF1))
                    e.Graphics.DrawString("Total de plată (col. 6 + col. 7)", NormalFont, myBrush, rectF1, format)

                    ' The payable figure box runs from 68 to 98 below the footer top.
                    rectF1 = New System.Drawing.RectangleF(PozitieX + 526, PozitieY + nLiniaDespartitoare + 68, 224, 30)
                    If dgv3.SelectedCells(28).Value.ToString <> 1 Then
                        If bTiparesteDoarInLEI Then
                            e.Graphics.DrawString(GeneralTotalLEI.ToString(sZecimale), NormalFontBold, myBrush, rectF1, format)
                        Else
                            If bTiparesteEchivalentaLEI Then
                                e.Graphics.DrawString(GeneralTotal.ToString(sZecimale) & " " & dgv3.SelectedCells(27).Value.ToString & ControlChars.NewLine & "[" & GeneralTotalLEI.ToString(sZecimale) & " LEI]", NormalFontBold, myBrush, rectF1, format)
                            Else
                                e.Graphics.DrawString(GeneralTotal.ToString(sZecimale), NormalFontBold, myBrush, rectF1, format)
                            End If
                        End If
                    Else
                        e.Graphics.DrawString(GeneralTotal.ToString(sZecimale), NormalFontBold, myBrush, rectF1, format)
                    End If

                    ' Resets to Near before the credit line.
                    format.Alignment = StringAlignment.Near
                End If
            End If
        Else
            ' Non-VAT-payer layout: six columns with no rate or VAT, and the payable total is the
            ' sum of values only.
            If dgv3.SelectedCells(23).Value Then
                ' Semnatura si stampila
                nLiniaDespartitoare = 345
                ' Stamp image in the same place as in the VAT layouts, across the bottom of the
                ' table and the footer.
                e.Graphics.DrawImage(InfoFirma.GetImageFromDatabase("SemnaturaStampila"), New System.Drawing.RectangleF(PozitieX, PozitieY + nLiniaDespartitoare - 36, 140, 136))

                ' Cantitate, denumire, UM, pret, valoare		
                rectF1 = New System.Drawing.RectangleF(PozitieX, PozitieY + 170, 30, 25)
                ' The title boxes use the Center alignment set before the VAT test. Nothing in
                ' this branch changes it before these titles.
                e.Graphics.DrawRectangle(myPen, Rectangle.Truncate(rectF1))
                e.Graphics.DrawString("Nr. crt.", NormalFont, myBrush, rectF1, format)
                ' Half-A4 widths are 30, 300, 40, 50, 80, 80, ending at 580. The header, numbering
                ' row, body boxes and loop must keep the same x positions.
                rectF1 = New System.Drawing.RectangleF(PozitieX + 30, PozitieY + 170, 300, 25)
                ' Name title box, 300 wide, from 30 to 330.
                e.Graphics.DrawRectangle(myPen, Rectangle.Truncate(rectF1))
                e.Graphics.DrawString("Denumirea produselor" & ControlChars.NewLine & "sau a serviciilor", NormalFont, myBrush, rectF1, format)
                rectF1 = New System.Drawing.RectangleF(PozitieX + 330, PozitieY + 170, 40, 25)
                e.Graphics.DrawRectangle(myPen, Rectangle.Truncate(rectF1))
                e.Graphics.DrawString("U.M.", NormalFont, myBrush, rectF1, format)
                rectF1 = New System.Drawing.RectangleF(PozitieX + 370, PozitieY + 170, 50, 25)
                e.Graphics.DrawRectangle(myPen, Rectangle.Truncate(rectF1))
                e.Graphics.DrawString("Cantitatea", NormalFont, myBrush, rectF1, format)
                rectF1 = New System.Drawing.RectangleF(PozitieX + 420, PozitieY + 170, 80, 25)
                e.Graphics.DrawRectangle(myPen, Rectangle.Truncate(rectF1))
                ' The price title has no VAT note, since no VAT appears in this layout.
                e.Graphics.DrawString("Preţ unitar", NormalFont, myBrush, rectF1, format)
                rectF1 = New System.Drawing.RectangleF(PozitieX + 500, PozitieY + 170, 80, 25)
                e.Graphics.DrawRectangle(myPen, Rectangle.Truncate(rectF1))
                e.Graphics.DrawString("Valoarea", NormalFont, myBrush, rectF1, format)


                ' Numbering row, 0 to 5, at the non-payer x positions.
                rectF1 = New System.Drawing.RectangleF(PozitieX, PozitieY + 195, 30, 10)
                e.Graphics.DrawRectangle(myPen, Rectangle.Truncate(rectF1))
                e.Graphics.DrawString("0", AnulatFont, myBrush, rectF1, format)
                rectF1 = New System.Drawing.RectangleF(PozitieX + 30, PozitieY + 195, 300, 10)
                e.Graphics.DrawRectangle(myPen, Rectangle.Truncate(rectF1))
                e.Graphics.DrawString("1", AnulatFont, myBrush, rectF1, format)
                rectF1 = New System.Drawing.RectangleF(PozitieX + 330, PozitieY + 195, 40, 10)
                e.Graphics.DrawRectangle(myPen, Rectangle.Truncate(rectF1))
                e.Graphics.DrawString("2", AnulatFont, myBrush, rectF1, format)
                rectF1 = New System.Drawing.RectangleF(PozitieX + 370, PozitieY + 195, 50, 10)
                e.Graphics.DrawRectangle(myPen, Rectangle.Truncate(rectF1))
                e.Graphics.DrawString("3", AnulatFont, myBrush, rectF1, format)
                rectF1 = New System.Drawing.RectangleF(PozitieX + 420, PozitieY + 195, 80, 10)
                e.Graphics.DrawRectangle(myPen, Rectangle.Truncate(rectF1))
                e.Graphics.DrawString("4", AnulatFont, myBrush, rectF1, format)
                rectF1 = New System.Drawing.RectangleF(PozitieX + 500, PozitieY + 195, 80, 10)
                e.Graphics.DrawRectangle(myPen, Rectangle.Truncate(rectF1))
                ' Columns are numbered 0 to 5 here, and the value, quantity × price, is column 5.
                e.Graphics.DrawString("5 (3x4)", AnulatFont, myBrush, rectF1, format)

                Dim nDreptunghi As Integer

                ' Same due-box rule for the body height.
                If sInfoScadenta <> "" Then nDreptunghi = 115 Else nDreptunghi = 140

                ' Six empty body boxes, one per column.
                rectF1 = New System.Drawing.RectangleF(PozitieX, PozitieY + 205, 30, nDreptunghi)
                e.Graphics.DrawRectangle(myPen, Rectangle.Truncate(rectF1))
                rectF1 = New System.Drawing.RectangleF(PozitieX + 30, PozitieY + 205, 300, nDreptunghi)
                e.Graphics.DrawRectangle(myPen, Rectangle.Truncate(rectF1))
                rectF1 = New System.Drawing.RectangleF(PozitieX + 330, PozitieY + 205, 40, nDreptunghi)
                e.Graphics.DrawRectangle(myPen, Rectangle.Truncate(rectF1))
                rectF1 = New System.Drawing.RectangleF(PozitieX + 370, PozitieY + 205, 50, nDreptunghi)
                e.Graphics.DrawRectangle(myPen, Rectangle.Truncate(rectF1))
                rectF1 = New System.Drawing.RectangleF(PozitieX + 420, PozitieY + 205, 80, nDreptunghi)
                e.Graphics.DrawRectangle(myPen, Rectangle.Truncate(rectF1))
                rectF1 = New System.Drawing.RectangleF(PozitieX + 500, PozitieY + 205, 80, nDreptunghi)
                e.Graphics.DrawRectangle(myPen, Rectangle.Truncate(rectF1))

                ' The loop below still reads seven fields per line, so arr must hold seven per
                ' line here too, even though only five are printed.
                Get_PS_Factura(dgv3.SelectedCells(37).Value.ToString)

                Dim nIndice As Integer = 0
                Dim nTotalLinii As Integer
                ' Copies arr into a String array for indexed reads.
                Dim a() As String = arr.ToArray(GetType(String))

                ' Seven fields per line, so 14 items give 2 lines.
                nTotalLinii = a.Length / 7
                ' i restarts at 1 on each page.
                i = 1
                ' Same rows-per-page rule as the VAT tables.
                Dim nRanduriPePagina As Integer = Math.Max(1, Int(nDreptunghi / nInaltimeLinie))
                ' Saves the state before clipping and shifting.
                Dim stareGrafica = e.Graphics.Save()
                ' Clip across the 580-wide body.
                e.Graphics.SetClip(New System.Drawing.RectangleF(PozitieX, PozitieY + 205, 580, nRanduriPePagina * nInaltimeLinie))
                ' Moves earlier pages' rows out of the clip.
                e.Graphics.TranslateTransform(0, -nPaginaCurenta * nRanduriPePagina * nInaltimeLinie)
                ' Walks every line on each page. Hidden rows still add to the totals.
                Do
                    format.Dispose()
                    format = New StringFormat(StringFormatFlags.NoClip)
                    format.Alignment = StringAlignment.Center
                    rectF1 = New System.Drawing.RectangleF(PozitieX, PozitieY + 205 + (i - 1) * nInaltimeLinie, 30, nInaltimeLinie)
                    e.Graphics.DrawString(i.ToString, NormalFont, myBrush, rectF1, format)

                    format.Dispose()
                    format = New StringFormat(StringFormatFlags.NoClip)
                    format.Alignment = StringAlignment.Near
                    ' Name column, 300 wide, from 30 to 330.
                    rectF1 = New System.Drawing.RectangleF(PozitieX + 30, PozitieY + 205 + (i - 1) * nInaltimeLinie, 300, nInaltimeLinie)
                    e.Graphics.DrawString(a(nIndice), NormalFont, myBrush, rectF1, format)

                    nIndice = nIndice + 1
                    format.Dispose()
                    format = New StringFormat(StringFormatFlags.NoClip)
                    format.Alignment = StringAlignment.Center
                    rectF1 = New System.Drawing.RectangleF(PozitieX + 330, PozitieY + 205 + (i - 1) * nInaltimeLinie, 40, nInaltimeLinie)
                    ' Field 1, the unit of measure, at 330.
                    e.Graphics.DrawString(a(nIndice), NormalFont, myBrush, rectF1, format)
                    nIndice = nIndice + 1

                    rectF1 = New System.Drawing.RectangleF(PozitieX + 370, PozitieY + 205 + (i - 1) * nInaltimeLinie, 50, nInaltimeLinie)
                    ' Field 2, the quantity, at 370, printed as stored text.
                    e.Graphics.DrawString(a(nIndice), NormalFont, myBrush, rectF1, format)
                    nIndice = nIndice + 1

                    ' Field 3, the unit price, from 420 to 500.
                    rectF1 = New System.Drawing.RectangleF(PozitieX + 420, PozitieY + 205 + (i - 1) * nInaltimeLinie, 80, nInaltimeLinie)
                    If dgv3.SelectedCells(28).Value.ToString <> 1 Then
                        If bTiparesteDoarInLEI Then
                            ' LEI-only: the stored price × rate, formatted through sZecimale.
                            e.Graphics.DrawString(CDbl(a(nIndice) * dgv3.SelectedCells(28).Value.ToString).ToString(sZecimale), NormalFont, myBrush, rectF1, format)
                        Else
                            If bTiparesteEchivalentaLEI Then
                                e.Graphics.DrawString(CDbl(a(nIndice)).ToString(sZecimale) & " " & dgv3.SelectedCells(27).Value.ToString & ControlChars.NewLine & "[" & CDbl(a(nIndice) * dgv3.SelectedCells(28).Value.ToString).ToString(sZecimale) & " LEI]", NormalFont, myBrush, rectF1, format)
                            Else
                                e.Graphics.DrawString(CDbl(a(nIndice)).ToString(sZecimale), NormalFont, myBrush, rectF1, format)
                            End If
                        End If
                    Else
                        e.Graphics.DrawString(CDbl(a(nIndice)).ToString(sZecimale), NormalFont, myBrush, rectF1, format)
                    End If


                    ' Moves from the unit price (3) to the value (4); this layout has no rate
                    ' column.
                    nIndice = nIndice + 1

                    ' Value column, from 500 to 580.
                    rectF1 = New System.Drawing.RectangleF(PozitieX + 500, PozitieY + 205 + (i - 1) * nInaltimeLinie, 80, nInaltimeLinie)
                    If dgv3.SelectedCells(28).Value.ToString <> 1 Then
                        If bTiparesteDoarInLEI Then
                            ' The non-payer LEI-only value is the stored value × rate, not the
                            ' rounded price × quantity used in the VAT tables. A stored value of
                            ' 3.03 at a rate of 4.9765 prints 15.08 here.
                            e.Graphics.DrawString(CDbl(a(nIndice) * dgv3.SelectedCells(28).Value.ToString).ToString(sZecimale), NormalFont, myBrush, rectF1, format)
                        Else
                            If bTiparesteEchivalentaLEI Then
                                ' Equivalence prints the stored value with its lei conversion in
                                ' brackets.
                                e.Graphics.DrawString(CDbl(a(nIndice)).ToString(sZecimale) & " " & dgv3.SelectedCells(27).Value.ToString & ControlChars.NewLine & "[" & CDbl(a(nIndice) * dgv3.SelectedCells(28).Value.ToString).ToString(sZecimale) & " LEI]", NormalFont, myBrush, rectF1, format)
                            Else
                                e.Graphics.DrawString(CDbl(a(nIndice)).ToString(sZecimale), NormalFont, myBrush, rectF1, format)
                            End If
                        End If
                    Else
                        e.Graphics.DrawString(CDbl(a(nIndice)).ToString(sZecimale), NormalFont, myBrush, rectF1, format)
                    End If

                    'Total - fara TVA
                    If dgv3.SelectedCells(28).Value.ToString <> 1 Then
                        ' For non-payers the lei total goes straight into GeneralTotalLEI, with each
                        ' value rounded through sZecimale first; there is no VAT to add.
                        GeneralTotalLEI = GeneralTotalLEI + CDbl((a(nIndice) * dgv3.SelectedCells(28).Value.ToString).ToString(sZecimale))
                    End If

                    ' Invoice-currency value total, added in every mode.
                    nTotalFaraTVA_Cota = nTotalFaraTVA_Cota + CDbl(a(nIndice))
                    ' To field 5, the rate text, which this layout does not print.
                    nIndice = nIndice + 1
                    ' Keeps nTotalTVA_Cota at zero, so the invoice-currency payable below equals
                    ' nTotalFaraTVA_Cota.
                    nTotalTVA_Cota = nTotalTVA_Cota + 0
                    ' Skips the rate and VAT fields (5 and 6) to land on 7, the next line's name.
                    ' Non-payer lines are still read in groups of seven.
                    nIndice = nIndice + 2

                    If Not (mySettings.GetSetting("bLinieDespartitoare") = "") Then
                        If mySettings.GetSetting("bLinieDespartitoare") = True Then
                            e.Graphics.DrawLine(myPen, PozitieX, PozitieY + 205 + (i - 1) * nInaltimeLinie, PozitieX + 580, PozitieY + 205 + (i - 1) * nInaltimeLinie)
                        End If
                    End If
                    i = i + 1
                Loop Until i > nTotalLinii
                ' Restores the state before the footer is drawn.
                e.Graphics.Restore(stareGrafica)
                ' Counts this page as printed.
                nPaginaCurenta += 1
                ' More pages while lines remain beyond those shown.
                e.HasMorePages = nTotalLinii > nPaginaCurenta * nRanduriPePagina

                ' nTotalTVA_Cota is still 0, so GeneralTotal equals the value sum. GeneralTotalLEI
                ' was built line by line inside the loop.
                GeneralTotal = nTotalFaraTVA_Cota + nTotalTVA_Cota

                ' Near alignment for the due box and footer labels.
                format.Alignment = StringAlignment.Near

                ' Info scadenta
                If sInfoScadenta <> "" Then
                    ' Due box across the 580 width.
                    rectF1 = New System.Drawing.RectangleF(PozitieX, PozitieY + nLiniaDespartitoare - 25, 580, 25)
                    e.Graphics.DrawRectangle(myPen, Rectangle.Truncate(rectF1))
                    e.Graphics.DrawString(sInfoScadenta, NormalFont, myBrush, rectF1, format)
                End If

                ' Signature box, 100 × 100, on half A4.
                rectF1 = New System.Drawing.RectangleF(PozitieX, PozitieY + nLiniaDespartitoare, 100, 100)
                e.Graphics.DrawRectangle(myPen, Rectangle.Truncate(rectF1))
                e.Graphics.DrawString("Semnătura şi ştampila furnizorului", NormalFont, myBrush, rectF1, format)

                rectF1 = New System.Drawing.RectangleF(PozitieX, PozitieY + nLiniaDespartitoare + 60, 100, 40)
                ' Prepared-by details from cells 29 to 33, in the 6-point font.
                e.Graphics.DrawString("Întocmit de:" & ControlChars.NewLine & dgv3.SelectedCells(29).Value.ToString & ControlChars.NewLine & dgv3.SelectedCells(30).Value.ToString & " seria " & dgv3.SelectedCells(31).Value.ToString & " nr. " & dgv3.SelectedCells(32).Value.ToString & " CNP: " & dgv3.SelectedCells(33).Value.ToString, AnulatFont, myBrush, rectF1, format)

                ' Dispatch box, from 100 to 340.
                rectF1 = New System.Drawing.RectangleF(PozitieX + 100, PozitieY + nLiniaDespartitoare, 240, 100)
                e.Graphics.DrawRectangle(myPen, Rectangle.Truncate(rectF1))
                If mySettings.GetSetting("bTiparesteInfoExpeditie") = "" OrElse mySettings.GetSetting("bTiparesteInfoExpeditie") = True Then
                    e.Graphics.DrawString("Date privind expediţia" & ControlChars.NewLine & _
                                    "Numele delegatului " & dgv3.SelectedCells(12).Value.ToString & ControlChars.NewLine & _
                                    "B.I./C.I. seria " & dgv3.SelectedCells(13).Value.ToString & " nr. " & dgv3.SelectedCells(14).Value.ToString & ControlChars.NewLine & _
                                    "eliberat(ă) de " & dgv3.SelectedCells(15).Value.ToString & ControlChars.NewLine & _
                                    "Mijlocul de transport " & dgv3.SelectedCells(16).Value.ToString & " nr. " & dgv3.SelectedCells(17).Value.ToString & ControlChars.NewLine & _
                                    "Expedierea s-a făcut în prezenţa noastră la" & ControlChars.NewLine & _
                                    "data de " & Strings.Format(dgv3.SelectedCells(18).Value, "dd.MM.yyyy HH:mm"), NormalFont, myBrush, rectF1, format)
                End If

                ' The receipt-signature box spans 340 to 500, the space taken by the Total and
                ' signature boxes in the VAT layouts.
                rectF1 = New System.Drawing.RectangleF(PozitieX + 340, PozitieY + nLiniaDespartitoare, 160, 100)
                e.Graphics.DrawRectangle(myPen, Rectangle.Truncate(rectF1))
                ' The receipt signature label sits at the top left of its box.
                e.Graphics.DrawString("Semnătura de primire", NormalFont, myBrush, rectF1, format)

                format.Alignment = StringAlignment.Center

                ' Payable column, from 500 to 580, under the value column, the full 100 high.
                rectF1 = New System.Drawing.RectangleF(PozitieX + 500, PozitieY + nLiniaDespartitoare, 80, 100)
                e.Graphics.DrawRectangle(myPen, Rectangle.Truncate(rectF1))
                ' The payable label sits at the top of this column and the figure 20 lower, both
                ' centred.
                e.Graphics.DrawString("Total de plată", NormalFont, myBrush, rectF1, format)

                ' The figure starts 20 below the footer top, under the label.
                rectF1 = New System.Drawing.RectangleF(PozitieX + 500, PozitieY + nLiniaDespartitoare + 20, 80, 100)
                If dgv3.SelectedCells(28).Value.ToString <> 1 Then
                    If bTiparesteDoarInLEI Then
                        ' LEI-only prints the rounded per-line lei sum.
                        e.Graphics.DrawString(GeneralTotalLEI.ToString(sZecimale), NormalFontBold, myBrush, rectF1, format)
                    Else
                        If bTiparesteEchivalentaLEI Then
                            ' Equivalence prints the currency total with the lei sum in brackets.
                            e.Graphics.DrawString(GeneralTotal.ToString(sZecimale) & " " & dgv3.SelectedCells(27).Value.ToString & ControlChars.NewLine & "[" & GeneralTotalLEI.ToString(sZecimale) & " LEI]", NormalFontBold, myBrush, rectF1, format)
                        Else
                            e.Graphics.DrawString(GeneralTotal.ToString(sZecimale), NormalFontBold, myBrush, rectF1, format)
                        End If
                    End If
                Else
                    ' A rate of 1 prints the currency total.
                    e.Graphics.DrawString(GeneralTotal.ToString(sZecimale), NormalFontBold, myBrush, rectF1, format)
                End If

                ' Resets to Near before the credit line.
                format.Alignment = StringAlignment.Near
            Else
                ' Semnatura si stampila
                nLiniaDespartitoare = 345
                ' Stamp image at the left of the footer, as in the other layouts.
                e.Graphics.DrawImage(InfoFirma.GetImageFromDatabase("SemnaturaStampila"), New System.Drawing.RectangleF(PozitieX, PozitieY + nLiniaDespartitoare - 36, 140, 136))

                ' Cantitate, denumire, UM, pret, valoare		
                rectF1 = New System.Drawing.RectangleF(PozitieX, PozitieY + 170, 40, 25)
                ' Row-number title box, 40 wide.
                e.Graphics.DrawRectangle(myPen, Rectangle.Truncate(rectF1))
                e.Graphics.DrawString("Nr. crt.", NormalFont, myBrush, rectF1, format)
                ' Full-A4 widths are 40, 362, 40, 84, 112, 112, ending at 750.
                rectF1 = New System.Drawing.RectangleF(PozitieX + 40, PozitieY + 170, 362, 25)
                ' Name title box, 362 wide, from 40 to 402.
                e.Graphics.DrawRectangle(myPen, Rectangle.Truncate(rectF1))
                e.Graphics.DrawString("Denumirea produselor" & ControlChars.NewLine & "sau a serviciilor", NormalFont, myBrush, rectF1, format)
                rectF1 = New System.Drawing.RectangleF(PozitieX + 402, PozitieY + 170, 40, 25)
                e.Graphics.DrawRectangle(myPen, Rectangle.Truncate(rectF1))
                e.Graphics.DrawString("U.M.", NormalFont, myBrush, rectF1, format)
                ' The quantity column is 84 wide here, the only table where it is not 50 or 80.
                rectF1 = New System.Drawing.RectangleF(PozitieX + 442, PozitieY + 170, 84, 25)
                e.Graphics.DrawRectangle(myPen, Rectangle.Truncate(rectF1))
                e.Graphics.DrawString("Cantitatea", NormalFont, myBrush, rectF1, format)
                rectF1 = New System.Drawing.RectangleF(PozitieX + 526, PozitieY + 170, 112, 25)
                e.Graphics.DrawRectangle(myPen, Rectangle.Truncate(rectF1))
                e.Graphics.DrawString("Preţ unitar", NormalFont, myBrush, rectF1, format)
                rectF1 = New System.Drawing.RectangleF(PozitieX + 638, PozitieY + 170, 112, 25)
                e.Graphics.DrawRectangle(myPen, Rectangle.Truncate(rectF1))
                e.Graphics.DrawString("Valoarea", NormalFont, myBrush, rectF1, format)


                ' Numbering row at the full-A4 non-payer x positions.
                rectF1 = New System.Drawing.RectangleF(PozitieX, PozitieY + 195, 40, 10)
                e.Graphics.DrawRectangle(myPen, Rectangle.Truncate(rectF1))
                e.Graphics.DrawString("0", AnulatFont, myBrush, rectF1, format)
                rectF1 = New System.Drawing.RectangleF(PozitieX + 40, PozitieY + 195, 362, 10)
                e.Graphics.DrawRectangle(myPen, Rectangle.Truncate(rectF1))
                e.Graphics.DrawString("1", AnulatFont, myBrush, rectF1, format)
                rectF1 = New System.Drawing.RectangleF(PozitieX + 402, PozitieY + 195, 40, 10)
                e.Graphics.DrawRectangle(myPen, Rectangle.Truncate(rectF1))
                e.Graphics.DrawString("2", AnulatFont, myBrush, rectF1, format)
                rectF1 = New System.Drawing.RectangleF(PozitieX + 442, PozitieY + 195, 84, 10)
                e.Graphics.DrawRectangle(myPen, Rectangle.Truncate(rectF1))
                e.Graphics.DrawString("3", AnulatFont, myBrush, rectF1, format)
                rectF1 = New System.Drawing.RectangleF(PozitieX + 526, PozitieY + 195, 112, 10)
                e.Graphics.DrawRectangle(myPen, Rectangle.Truncate(rectF1))
                e.Graphics.DrawString("4", AnulatFont, myBrush, rectF1, format)
                rectF1 = New System.Drawing.RectangleF(PozitieX + 638, PozitieY + 195, 112, 10)
                e.Graphics.DrawRectangle(myPen, Rectangle.Truncate(rectF1))
                ' The value is numbered 5, as on half A4.
                e.Graphics.DrawString("5 (3x4)", AnulatFont, myBrush, rectF1, format)

                Dim nDreptunghi As Integer

                ' Same due-box rule for the body height.
                If sInfoScadenta <> "" Then nDreptunghi = 115 Else nDreptunghi = 140

                ' Six empty body boxes, one per column.
                rectF1 = New System.Drawing.RectangleF(PozitieX, PozitieY + 205, 40, nDreptunghi)
                e.Graphics.DrawRectangle(myPen, Rectangle.Truncate(rectF1))
                rectF1 = New System.Drawing.RectangleF(PozitieX + 40, PozitieY + 205, 362, nDreptunghi)
                e.Graphics.DrawRectangle(myPen, Rectangle.Truncate(rectF1))
                rectF1 = New System.Drawing.RectangleF(PozitieX + 402, PozitieY + 205, 40, nDreptunghi)
                e.Graphics.DrawRectangle(myPen, Rectangle.Truncate(rectF1))
                rectF1 = New System.Drawing.RectangleF(PozitieX + 442, PozitieY + 205, 84, nDreptunghi)
                e.Graphics.DrawRectangle(myPen, Rectangle.Truncate(rectF1))
                rectF1 = New System.Drawing.RectangleF(PozitieX + 526, PozitieY + 205, 112, nDreptunghi)
                e.Graphics.DrawRectangle(myPen, Rectangle.Truncate(rectF1))
                rectF1 = New System.Drawing.RectangleF(PozitieX + 638, PozitieY + 205, 112, nDreptunghi)
                e.Graphics.DrawRectangle(myPen, Rectangle.Truncate(rectF1))

                ' Must fill arr before the copy below.
                Get_PS_Factura(dgv3.SelectedCells(37).Value.ToString)

                Dim nIndice As Integer = 0
                Dim nTotalLinii As Integer
                ' Copies arr into a String array for indexed reads.
                Dim a() As String = arr.ToArray(GetType(String))

                ' Seven fields per line, as in every table.
                nTotalLinii = a.Length / 7
                i = 1
                ' Same rows-per-page rule.
                Dim nRanduriPePagina As Integer = Math.Max(1, Int(nDreptunghi / nInaltimeLinie))
                Dim stareGrafica = e.Graphics.Save()
                ' Clip across the 750-wide body.
                e.Graphics.SetClip(New System.Drawing.RectangleF(PozitieX, PozitieY + 205, 750, nRanduriPePagina * nInaltimeLinie))
                ' Moves earlier pages' rows out of the clip.
                e.Graphics.TranslateTransform(0, -nPaginaCurenta * nRanduriPePagina * nInaltimeLinie)
                ' Walks every line on each page.
                Do
                    format.Dispose()
                    format = New StringFormat(StringFormatFlags.NoClip)
                    format.Alignment = StringAlignment.Center
                    rectF1 = New System.Drawing.RectangleF(PozitieX, PozitieY + 205 + (i - 1) * nInaltimeLinie, 40, nInaltimeLinie)
                    e.Graphics.DrawString(i.ToString, NormalFont, myBrush, rectF1, format)

                    format.Dispose()
                    format = New StringFormat(StringFormatFlags.NoClip)
                    format.Alignment = StringAlignment.Near
                    ' Name column, 362 wide.
                    rectF1 = New System.Drawing.RectangleF(PozitieX + 40, PozitieY + 205 + (i - 1) * nInaltimeLinie, 362, nInaltimeLinie)
                    e.Graphics.DrawString(a(nIndice), NormalFont, myBrush, rectF1, format)

                    nIndice = nIndice + 1
                    format.Dispose()
                    format = New StringFormat(StringFormatFlags.NoClip)
                    format.Alignment = StringAlignment.Center
                    rectF1 = New System.Drawing.RectangleF(PozitieX + 402, PozitieY + 205 + (i - 1) * nInaltimeLinie, 40, nInaltimeLinie)
                    ' Field 1, the unit of measure, at 402.
                    e.Graphics.DrawString(a(nIndice), NormalFont, myBrush, rectF1, format)
                    nIndice = nIndice + 1

                    rectF1 = New System.Drawing.RectangleF(PozitieX + 442, PozitieY + 205 + (i - 1) * nInaltimeLinie, 84, nInaltimeLinie)
                    ' Field 2, the quantity, at 442, printed as stored text.
                    e.Graphics.DrawString(a(nIndice), NormalFont, myBrush, rectF1, format)
                    nIndice = nIndice + 1

                    ' Field 3, the unit price, from 526 to 638.
                    rectF1 = New System.Drawing.RectangleF(PozitieX + 526, PozitieY + 205 + (i - 1) * nInaltimeLinie, 112, nInaltimeLinie)
                    If dgv3.SelectedCells(28).Value.ToString <> 1 Then
                        If bTiparesteDoarInLEI Then
                            ' LEI-only: the stored price × rate.
                            e.Graphics.DrawString(CDbl(a(nIndice) * dgv3.SelectedCells(28).Value.ToString).ToString(sZecimale), NormalFont, myBrush, rectF1, format)
                        Else
                            If bTiparesteEchivalentaLEI Then
                                e.Graphics.DrawString(CDbl(a(nIndice)).ToString(sZecimale) & " " & dgv3.SelectedCells(27).Value.ToString & ControlChars.NewLine & "[" & CDbl(a(nIndice) * dgv3.SelectedCells(28).Value.ToString).ToString(sZecimale) & " LEI]", NormalFont, myBrush, rectF1, format)
                            Else
                                e.Graphics.DrawString(CDbl(a(nIndice)).ToString(sZecimale), NormalFont, myBrush, rectF1, format)
                            End If
                        End If
                    Else
                        e.Graphics.DrawString(CDbl(a(nIndice)).ToString(sZecimale), NormalFont, myBrush, rectF1, format)
                    End If

                    ' From the price (3) to the value (4).
                    nIndice = nIndice + 1

                    ' Value column, from 638 to 750.
                    rectF1 = New System.Drawing.RectangleF(PozitieX + 638, PozitieY + 205 + (i - 1) * nInaltimeLinie, 112, nInaltimeLinie)
                    If dgv3.SelectedCells(28).Value.ToString <> 1 Then
                        If bTiparesteDoarInLEI Then
                            ' The stored value × rate, as on half A4.
                            e.Graphics.DrawString(CDbl(a(nIndice) * dgv3.SelectedCells(28).Value.ToString).ToString(sZecimale), NormalFont, myBrush, rectF1, format)
                        Else
                            If bTiparesteEchivalentaLEI Then
                                e.Graphics.DrawString(CDbl(a(nIndice)).ToString(sZecimale) & " " & dgv3.SelectedCells(27).Value.ToString & ControlChars.NewLine & "[" & CDbl(a(nIndice) * dgv3.SelectedCells(28).Value.ToString).ToString(sZecimale) & " LEI]", NormalFont, myBrush, rectF1, format)
                            Else
                                e.Graphics.DrawString(CDbl(a(nIndice)).ToString(sZecimale), NormalFont, myBrush, rectF1, format)
                            End If
                        End If
                    Else
                        e.Graphics.DrawString(CDbl(a(nIndice)).ToString(sZecimale), NormalFont, myBrush, rectF1, format)
                    End If

                    ' Total - fara TVA in valuta

                    If dgv3.SelectedCells(28).Value.ToString <> 1 Then
                        ' The per-line rounded lei value goes straight into GeneralTotalLEI.
                        GeneralTotalLEI = GeneralTotalLEI + CDbl((a(nIndice) * dgv3.SelectedCells(28).Value.ToString).ToString(sZecimale))
                    End If

                    ' Invoice-currency value total.
                    nTotalFaraTVA_Cota = nTotalFaraTVA_Cota + CDbl(a(nIndice))
                    ' To field 5.
                    nIndice = nIndice + 1
                    ' Keeps nTotalTVA_Cota at 0.
                    nTotalTVA_Cota = nTotalTVA_Cota + 0
                    ' Past the rate and VAT fields to the next line's name.
                    nIndice = nIndice + 2

                    If Not (mySettings.GetSetting("bLinieDespartitoare") = "") Then
                        If mySettings.GetSetting("bLinieDespartitoare") = True Then
                            ' The separator spans the 750 width.
                            e.Graphics.DrawLine(myPen, PozitieX, PozitieY + 205 + (i - 1) * nInaltimeLinie, PozitieX + 750, PozitieY + 205 + (i - 1) * nInaltimeLinie)
                        End If
                    End If
                    i = i + 1
                Loop Until i > nTotalLinii
                ' Restores the state before the footer is drawn.
                e.Graphics.Restore(stareGrafica)
                ' Counts this page as printed.
                nPaginaCurenta += 1
                ' More pages while lines remain beyond those shown.
                e.HasMorePages = nTotalLinii > nPaginaCurenta * nRanduriPePagina

                ' With no VAT, GeneralTotal is the value sum.
                GeneralTotal = nTotalFaraTVA_Cota + nTotalTVA_Cota

                format.Alignment = StringAlignment.Near

                ' Info scadenta
                If sInfoScadenta <> "" Then
                    ' Due box across the 750 width.
                    rectF1 = New System.Drawing.RectangleF(PozitieX, PozitieY + nLiniaDespartitoare - 25, 750, 25)
                    e.Graphics.DrawRectangle(myPen, Rectangle.Truncate(rectF1))
                    e.Graphics.DrawString(sInfoScadenta, NormalFont, myBrush, rectF1, format)
                End If

                ' Signature box, 140 wide, on full A4.
                rectF1 = New System.Drawing.RectangleF(PozitieX, PozitieY + nLiniaDespartitoare, 140, 100)
                e.Graphics.DrawRectangle(myPen, Rectangle.Truncate(rectF1))
                e.Graphics.DrawString("Semnătura şi ştampila furnizorului", NormalFont, myBrush, rectF1, format)

                ' Prepared-by text in the lower part of the signature box.
                rectF1 = New System.Drawing.RectangleF(PozitieX, PozitieY + nLiniaDespartitoare + 60, 100, 40)
                e.Graphics.DrawString("Întocmit de:" & ControlChars.NewLine & dgv3.SelectedCells(29).Value.ToString & ControlChars.NewLine & dgv3.SelectedCells(30).Value.ToString & " seria " & dgv3.SelectedCells(31).Value.ToString & " nr. " & dgv3.SelectedCells(32).Value.ToString & " CNP: " & dgv3.SelectedCells(33).Value.ToString, AnulatFont, myBrush, rectF1, format)

                ' Dispatch box, from 140 to 414.
                rectF1 = New System.Drawing.RectangleF(PozitieX + 140, PozitieY + nLiniaDespartitoare, 274, 100)
                e.Graphics.DrawRectangle(myPen, Rectangle.Truncate(rectF1))
                ' Dispatch text prints when the setting is missing or True.
                If mySettings.GetSetting("bTiparesteInfoExpeditie") = "" OrElse mySettings.GetSetting("bTiparesteInfoExpeditie") = True Then
                    e.Graphics.DrawString("Date privind expediţia" & ControlChars.NewLine & _
                                    "Numele delegatului " & dgv3.SelectedCells(12).Value.ToString & ControlChars.NewLine & _
                                    "B.I./C.I. seria " & dgv3.SelectedCells(13).Value.ToString & " nr. " & dgv3.SelectedCells(14).Value.ToString & ControlChars.NewLine & _
                                    "eliberat(ă) de " & dgv3.SelectedCells(15).Value.ToString & ControlChars.NewLine & _
                                    "Mijlocul de transport " & dgv3.SelectedCells(16).Value.ToString & " nr. " & dgv3.SelectedCells(17).Value.ToString & ControlChars.NewLine & _
                                    "Expedierea s-a făcut în prezenţa noastră la" & ControlChars.NewLine & _
                                    "data de " & Strings.Format(dgv3.SelectedCells(18).Value, "dd.MM.yyyy HH:mm"), NormalFont, myBrush, rectF1, format)
                End If

                ' The signature box spans 414 to 638, leaving 638 to 750 for the payable.
                rectF1 = New System.Drawing.RectangleF(PozitieX + 414, PozitieY + nLiniaDespartitoare, 224, 100)
                ' The receipt signature label sits at the top left of its 224-wide box.
                e.Graphics.DrawRectangle(myPen, Rectangle.Truncate(rectF1))
                e.Graphics.DrawString("Semnătura de primire", NormalFont, myBrush, rectF1, format)

                format.Alignment = StringAlignment.Center

                ' Payable column, from 638 to 750, under the value column.
                rectF1 = New System.Drawing.RectangleF(PozitieX + 638, PozitieY + nLiniaDespartitoare, 112, 100)
                e.Graphics.DrawRectangle(myPen, Rectangle.Truncate(rectF1))
                e.Graphics.DrawString("Total de plată", NormalFont, myBrush, rectF1, format)

                ' The figure box is 48 high, from 20 to 68 below the footer top.
                rectF1 = New System.Drawing.RectangleF(PozitieX + 638, PozitieY + nLiniaDespartitoare + 20, 112, 48)
                If dgv3.SelectedCells(28).Value.ToString <> 1 Then
                    If bTiparesteDoarInLEI Then
                        e.Graphics.DrawString(GeneralTotalLEI.ToString(sZecimale), NormalFontBold, myBrush, rectF1, format)
                    Else
                        If bTiparesteEchivalentaLEI Then
                            e.Graphics.DrawString(GeneralTotal.ToString(sZecimale) & " " & dgv3.SelectedCells(27).Value.ToString & ControlChars.NewLine & "[" & GeneralTotalLEI.ToString(sZecimale) & " LEI]", NormalFontBold, myBrush, rectF1, format)
                        Else
                            e.Graphics.DrawString(GeneralTotal.ToString(sZecimale), NormalFontBold, myBrush, rectF1, format)
                        End If
                    End If
                Else
                    ' A rate of 1 prints the currency total.
                    e.Graphics.DrawString(GeneralTotal.ToString(sZecimale), NormalFontBold, myBrush, rectF1, format)
                End If


                ' Resets to Near before the credit line.
                format.Alignment = StringAlignment.Near
            End If
        End If

        ' The credit line is drawn after every layout. All of them set nLiniaDespartitoare to 345,
        ' so it always lands at 445, the bottom of the footer.
        format.Alignment = StringAlignment.Far
        ' The credit line is right-aligned from 580 to 750, just below the footer at 445. On half
        ' A4 it falls just under the receipt strip.
        rectF1 = New System.Drawing.RectangleF(PozitieX + 580, PozitieY + nLiniaDespartitoare + 100, 170, 10)
        ' Credit text, in the 6-point font, right-aligned at 750.
        e.Graphics.DrawString("Tipărit cu pelvoDor PRO", AnulatFont, myBrush, rectF1, format)

        ' The receipt is printed only on half A4, in the 170-wide strip the invoice leaves free
        ' from 580 to 750.
        If dgv3.SelectedCells(23).Value Then	' Chitanta jumatate A4
            ' Semnatura si stampila
            e.Graphics.DrawImage(InfoFirma.GetImageFromDatabase("SemnaturaStampila"), New System.Drawing.RectangleF(PozitieX + 610, PozitieY + 309, 140, 136))

            ' Receipt text uses Near alignment from here.
            format.Alignment = StringAlignment.Near
            ' From here on, receipt offsets are measured from the top of the page area rather than
            ' from the footer line.
            nLiniaDespartitoare = 0

            ' Contur chitanta
            rectF1 = New System.Drawing.RectangleF(PozitieX + 580, PozitieY, 170, 445)
            ' The receipt is 445 high, which is 345 + 100: the height of the invoice including its
            ' footer.
            e.Graphics.DrawRectangle(myPen, Rectangle.Truncate(rectF1))

            ' CHITANTA ANULATA
            If frmMain.DataGridView3.SelectedCells(34).Value = 1 Then
                format.Alignment = StringAlignment.Center
                rectF1 = New System.Drawing.RectangleF(PozitieX + 600, PozitieY, 40, 102)

                ' A separate StringFormat carries the vertical flag, so the shared format is not
                ' changed by the stamp.
                Dim sNewStringFormat As New StringFormat
                ' The vertical direction runs the 72-point word down the narrow strip instead of
                ' across it. It is drawn at a point, so no box limits it.
                sNewStringFormat.FormatFlags = StringFormatFlags.DirectionVertical

                ' Culoare formulare
                Dim sfont As New Font("Arial", 72, FontStyle.Bold, GraphicsUnit.Point) ' Creiem un font nou
                ' The same pale pink as the invoice stamp.
                Dim sBrush As New SolidBrush(Color.LightPink)
                ' Drawn from x 600, 20 units inside the receipt strip, at the top of the page
                ' area.
                e.Graphics.DrawString("ANULAT", sfont, sBrush, PozitieX + 600, PozitieY, sNewStringFormat)
                sfont.Dispose()
                sBrush.Dispose()
                ' All three stamp objects are disposed right after the draw.
                sNewStringFormat.Dispose()
            End If

            ' Date furnizor
            sFurnizor = ""
            ' Unlike the invoice header, each supplier field is added only when it has a value.
            ' The Else belongs to the inner demo test, so an empty name leaves out the name line
            ' in both builds.
            If InfoFirma.Get_InfoFirma("Denumire") <> "" Then If bDemoVersion Then sFurnizor = "Furnizor: " & InfoFirma.Get_InfoFirma("Denumire") & " DEMO" Else sFurnizor = "Furnizor: " & sDenumireFirma
            ' Each optional field begins with a newline, so the fields stack one per line.
            If InfoFirma.Get_InfoFirma("NrRegCom") <> "" Then sFurnizor = sFurnizor & ControlChars.NewLine & "Nr. Reg. Com.: " & InfoFirma.Get_InfoFirma("NrRegCom")
            If InfoFirma.Get_InfoFirma("CIF_CNP") <> "" Then sFurnizor = sFurnizor & ControlChars.NewLine & "C.I.F. / C.N.P.: " & InfoFirma.Get_InfoFirma("CIF_CNP")
            If InfoFirma.Get_InfoFirma("Sediul") <> "" Then sFurnizor = sFurnizor & ControlChars.NewLine & "Sediul: " & InfoFirma.Get_InfoFirma("Sediul")
            If InfoFirma.Get_InfoFirma("Judetul") <> "" Then sFurnizor = sFurnizor & ControlChars.NewLine & "Judeţul: " & InfoFirma.Get_InfoFirma("Judetul")
            ' The receipt has no bank accounts and no working point. Capital and the other
            ' information follow the address fields.
            If InfoFirma.Get_InfoFirma("CapitalSocial") <> "" Then sFurnizor = sFurnizor & ControlChars.NewLine & "Capital social: " & InfoFirma.Get_InfoFirma("CapitalSocial")
            ' The free text goes last, without a label, as in the invoice header.
            If InfoFirma.Get_InfoFirma("AlteInformatii") <> "" Then sFurnizor = sFurnizor & ControlChars.NewLine & InfoFirma.Get_InfoFirma("AlteInformatii")

            ' Supplier text is 160 wide, 5 in from each side of the 170 strip.
            rectF1 = New System.Drawing.RectangleF(PozitieX + 585, PozitieY + 5, 160, 135)
            ' Supplier text runs from 5 to 140 from the top, above the title at 145.
            e.Graphics.DrawString(sFurnizor, NormalFont, myBrush, rectF1, format)

            ' CHITANTA
            format.Alignment = StringAlignment.Center
            ' The title band starts at 145 and is 20 high.
            If bDemoVersion Then
                rectF1 = New System.Drawing.RectangleF(PozitieX + 585, PozitieY + nLiniaDespartitoare + 145, 160, 20)
                e.Graphics.DrawString("CHITANŢĂ DEMO", TitluFont, myBrush, rectF1, format)
            Else
                rectF1 = New System.Drawing.RectangleF(PozitieX + 585, PozitieY + nLiniaDespartitoare + 145, 160, 20)
                e.Graphics.DrawString("CHITANŢĂ", TitluFont, myBrush, rectF1, format)
            End If

            format.Alignment = StringAlignment.Near

            ' Numar, serie si data chitantei
            format.Alignment = StringAlignment.Near
            ' The box runs from 170 to 205, the same 35 height as the invoice's number box.
            rectF1 = New System.Drawing.RectangleF(PozitieX + 585, PozitieY + nLiniaDespartitoare + 170, 160, 35)
            e.Graphics.DrawRectangle(myPen, Rectangle.Truncate(rectF1))
            ' Receipt number, series and date come from cells 24 to 26, separate from the
            ' invoice's own series and number.
            e.Graphics.DrawString("Nr.: " & dgv3.SelectedCells(24).Value.ToString & ControlChars.NewLine & "Serie: " & dgv3.SelectedCells(25).Value.ToString & ControlChars.NewLine & "Data: " & Strings.Format(dgv3.SelectedCells(26).Value, "dd.MM.yyyy"), NormalFont, myBrush, rectF1, format)

            ' 1-based position of the decimal separator in the formatted total, or 1 when there is
            ' none.
            Dim nLenPoz As Integer
            ' Receives the amount in words.
            Dim sTransformare As String
            ' The payable total formatted with sZecimale, as printed on the invoice.
            Dim sStringDeLucru As String
            ' The integer part, including the separator.
            Dim sString1 As String
            ' The fraction digits.
            Dim sString2 As String
            ' Name of the main currency unit in the words line.
            Dim sValuta As String
            ' Name of the fractional unit in the words line.
            Dim sValutaFractionara As String
            ' Loop index for the separator search.
            Dim nCaracter As Integer

            ' A position of 1 stands for "no decimal separator found". A real one cannot be first,
            ' because the formatted number never starts with one.
            nLenPoz = 1

            ' The amount in words follows the payable figure printed on the invoice. It is the lei
            ' total when lei are forced on a converted invoice, and the invoice-currency total
            ' otherwise.
            If dgv3.SelectedCells(28).Value.ToString <> 1 Then
                If bTiparesteDoarInLEI Then
                    ' GeneralTotalLEI matches the bold payable printed in LEI-only mode.
                    sStringDeLucru = GeneralTotalLEI.ToString(sZecimale)
                Else
                    ' The rate is not 1 and lei are not forced: the currency total, even in
                    ' equivalence mode, where the lei figure is also shown on the invoice.
                    sStringDeLucru = GeneralTotal.ToString(sZecimale)
                End If
            Else
                ' A rate of 1 always uses the currency total.
                sStringDeLucru = GeneralTotal.ToString(sZecimale)
            End If

            ' Takes the last decimal separator of the current culture in the formatted total. For
            ' "176,72" the position is 4.
            For nCaracter = 1 To Len(sStringDeLucru)
                ' Mid is 1-based, so nCaracter is the position that the split below uses directly.
                If Mid(sStringDeLucru, nCaracter, 1) = System.Globalization.NumberFormatInfo.CurrentInfo.NumberDecimalSeparator Then nLenPoz = nCaracter
            Next nCaracter

            ' Forced lei mode names the currency LEI with bani, whatever cell 27 holds.
            If bTiparesteDoarInLEI Then
                ' Forced lei mode names the currency LEI.
                sValuta = "LEI"
                sValutaFractionara = "bani"
            Else
                ' The cell-27 code is used as stored.
                sValuta = dgv3.SelectedCells(27).Value.ToString
                ' LEI and RON get bani; any other currency code gets cenţi.
                If sValuta = "LEI" Or sValuta = "RON" Then sValutaFractionara = "bani" Else sValutaFractionara = "cenţi"
            End If

            ' No separator was found, for example when the format keeps no decimals.
            If nLenPoz = 1 Then
                ' The whole formatted text goes to GetAllLitera, with no fractional unit.
                sTransformare = GetAllLitera(sStringDeLucru) & " " & sValuta
            Else
                ' For "176,72", sString1 is "176," with the separator included, and sString2 is "72".
                sString1 = Mid(sStringDeLucru, 1, nLenPoz)
                ' Takes the Len − nLenPoz characters after the separator: for "176,72", 6 − 4 = 2
                ' gives "72".
                sString2 = Mid(sStringDeLucru, nLenPoz + 1, Len(sStringDeLucru) - nLenPoz)
                ' A zero fraction such as "176,00" sends the whole text to GetAllLitera and names
                ' no fractional unit.
                If Val(sString2) = 0 Then
                    ' A zero fraction uses the whole text, as when no separator is found.
                    sTransformare = GetAllLitera(sStringDeLucru) & " " & sValuta
                Else
                    ' For "176,72" in lei this gives GetAllLitera("176,") LEI si
                    ' GetAllLitera("72") bani.
                    sTransformare = GetAllLitera(sString1) & " " & sValuta & " si " & GetAllLitera(sString2) & " " & sValutaFractionara
                End If
            End If

            ' Client
            rectF1 = New System.Drawing.RectangleF(PozitieX + 585, PozitieY + nLiniaDespartitoare + 220, 160, 170)
            ' The receipt body runs from 220 to 390. It shows the payer from cell 5, the codes
            ' from cells 7 and 6, the address from cell 8, the amount in figures and words, and
            ' the invoice number, date and series from cells 1, 2 and 0.
            If bDemoVersion Then
                e.Graphics.DrawString("Am primit de la: " & dgv3.SelectedCells(5).Value.ToString & " DEMO" & ControlChars.NewLine & _
                                "CIF/CUI/CNP: " & dgv3.SelectedCells(7).Value.ToString & ControlChars.NewLine & _
                                 "Nr. ORC: " & dgv3.SelectedCells(6).Value.ToString & ControlChars.NewLine & _
                                "Adresa: " & dgv3.SelectedCells(8).Value.ToString & ControlChars.NewLine & _
                                "Suma de: " & sStringDeLucru & " adică " & _
                                sTransformare & ControlChars.NewLine & "Reprezentând contravaloarea facturii numărul " & _
                            dgv3.SelectedCells(1).Value.ToString & _
                            "/" & Strings.Format(dgv3.SelectedCells(2).Value, "dd.MM.yyyy") & " seria " & dgv3.SelectedCells(0).Value.ToString, NormalFont, myBrush, rectF1, format)
            Else
                ' Same receipt text as above, without the DEMO tag.
                e.Graphics.DrawString("Am primit de la: " & dgv3.SelectedCells(5).Value.ToString & ControlChars.NewLine & _
                                "CIF/CUI/CNP: " & dgv3.SelectedCells(7).Value.ToString & ControlChars.NewLine & _
                                "Nr. ORC: " & dgv3.SelectedCells(6).Value.ToString & ControlChars.NewLine & _
                                "Adresa: " & dgv3.SelectedCells(8).Value.ToString & ControlChars.NewLine & _
                                "Suma de: " & sStringDeLucru & " adică " & _
                                sTransformare & ControlChars.NewLine & "Reprezentând contravaloarea facturii numărul " & _
                            dgv3.SelectedCells(1).Value.ToString & _
                            "/" & Strings.Format(dgv3.SelectedCells(2).Value, "dd.MM.yyyy") & " seria " & dgv3.SelectedCells(0).Value.ToString, NormalFont, myBrush, rectF1, format)
            End If

            ' Casier		
            rectF1 = New System.Drawing.RectangleF(PozitieX + 685, PozitieY + nLiniaDespartitoare + 395, 60, 20)
            ' Cashier label, from 685 to 745, 395 from the top, above the receipt's bottom edge at
            ' 445.
            e.Graphics.DrawString("Casier,", NormalFont, myBrush, rectF1, format)
        End If

        ' The loops replaced this format several times, each time disposing the old one. The last
        ' instance is disposed here.
        format.Dispose()
        Finally
            ' Eliberare resurse
            If myBrush IsNot Nothing Then myBrush.Dispose()
            ' The pen is disposed only if it was created.
            If myPen IsNot Nothing Then myPen.Dispose()
            ' The fonts are created before the Try, so they always exist and are disposed
            ' unconditionally.
            TitluFont.Dispose()
            NormalFontBold.Dispose()
            NormalFont.Dispose()
            AnulatFont.Dispose()
        End Try
    End Sub


#End Region

End Class
