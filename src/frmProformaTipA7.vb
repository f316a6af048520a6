''' <summary>
''' Shows the pro forma for the row selected in the main form's second grid in a print preview, and
''' prints the same PrintDocument1 to a printer chosen in a dialog. Loading sets the preview to
''' 100%, and the toolbar items change the zoom, open help or close the form. Preview and printing
''' both raise BeginPrint, which resets the shared page counter, and then PrintPage once per page
''' until HasMorePages is False. Each PrintPage call reads the settings and the selected cells again
''' and redraws the whole form. It shows only the item rows that belong to the current page, but the
''' totals always cover every row, and it then advances the counter and shows the page count in the
''' status bar.
''' </summary>
Public Class frmProformaTipA7

    ' Page being drawn, from 0. Each page repeats the whole form and shows its own share of rows.
    Private nPaginaCurenta As Integer

    ''' <summary>
    ''' Disposes the form as it closes, so a closed instance cannot be shown again. The close button
    ''' below also ends here, since Me.Close raises this event.
    ''' </summary>
    Private Sub frmProformaTipA7_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        Me.Dispose()

    End Sub

    Private Sub frmProformaTipA7_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load

        ' Starts the preview at 100% and fills the status labels to match. Label 1 is written only
        ' here, so it keeps reading page 1 whatever page the preview shows.
        PrintPreviewControl1.Zoom = 1
        ToolStripStatusLabel3.Text = "Zoom: 100%"
        ToolStripStatusLabel1.Text = "Pagina curentă: 1"
        ' The number 1 is converted implicitly to the string "1", which PrintDocument uses as the
        ' document name, for example as the job name in the print queue.
        PrintDocument1.DocumentName = 1

    End Sub

    Private Sub frmProformaTipA7_Resize(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Resize

        ' Gives each of the three status labels 205/640 of the form width, so together they take
        ' 615/640 of it at any size. At a width of 640 each label is 205 wide, and at 1280 each is
        ' 410. The division yields a Double, which is rounded to the Integer Width.
        ToolStripStatusLabel1.Width = Me.Width * 205 / 640
        ToolStripStatusLabel2.Width = Me.Width * 205 / 640
        ToolStripStatusLabel3.Width = Me.Width * 205 / 640

    End Sub

    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click

        ' The dialog offers no collation, printing to a file, selection or page range, so a job
        ' always prints the whole document. Attaching PrintDocument1 lets the dialog start from
        ' and edit that document's printer settings.
        PrintDialog1.PrinterSettings.Collate = False
        PrintDialog1.AllowPrintToFile = False
        PrintDialog1.AllowSelection = False
        PrintDialog1.AllowSomePages = False
        PrintDialog1.Document = PrintDocument1

        ' The chosen settings are copied and printing starts only on OK. Cancelling leaves the
        ' document, its printer and the preview unchanged.
        If PrintDialog1.ShowDialog() = DialogResult.OK Then
            PrintDocument1.PrinterSettings = PrintDialog1.PrinterSettings
            ' Mono's preview control leaves its own controller on the document, so printing goes
            ' through a standard one and the document is handed back to the preview afterwards.
            PrintDocument1.PrintController = New ControlerTiparire()
            ' Print raises BeginPrint, which restarts the page counter, and then PrintPage until a
            ' page reports that no more pages follow.
            PrintDocument1.Print()
            ' Assigning the document again makes the preview lay out its pages anew, now with the
            ' printer settings just chosen.
            PrintPreviewControl1.Document = PrintDocument1
        End If

    End Sub

#Region "Butoane ToolStrip"

    Private Sub LătimeaPaginiiToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LătimeaPaginiiToolStripMenuItem.Click

        ' AutoZoom lets the preview choose the factor that fits the page in the control, so the
        ' status text shows Auto instead of a percentage.
        PrintPreviewControl1.AutoZoom = True
        ToolStripStatusLabel3.Text = "Zoom: Auto"

    End Sub

    Private Sub ToolStripMenuItem6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem6.Click

        ' Each zoom item sets a fixed factor, where 1 means 100%, and writes the matching
        ' percentage to the third status label. The items set 4, 2, 1, 0.5 and 0.25.
        PrintPreviewControl1.Zoom = 4
        ToolStripStatusLabel3.Text = "Zoom: 400%"

    End Sub

    Private Sub ToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem2.Click

        PrintPreviewControl1.Zoom = 2
        ToolStripStatusLabel3.Text = "Zoom: 200%"

    End Sub

    Private Sub ToolStripMenuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem3.Click

        PrintPreviewControl1.Zoom = 1
        ToolStripStatusLabel3.Text = "Zoom: 100%"

    End Sub

    Private Sub ToolStripMenuItem4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem4.Click

        PrintPreviewControl1.Zoom = 0.5
        ToolStripStatusLabel3.Text = "Zoom: 50%"

    End Sub

    Private Sub ToolStripMenuItem5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem5.Click

        PrintPreviewControl1.Zoom = 0.25
        ToolStripStatusLabel3.Text = "Zoom: 25%"

    End Sub


    Private Sub ToolStripButton6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton6.Click

        ' Opens the help named by HelpProvider1.HelpNamespace, with this form as the parent
        ' window.
        Help.ShowHelp(Me, HelpProvider1.HelpNamespace)

    End Sub

    Private Sub ToolStripButton7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton7.Click

        ' Closing raises FormClosing, which disposes the form.
        Me.Close()

    End Sub

#End Region

#Region "PrintDocument1"

    Private Sub PrintDocument1_BeginPrint(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintEventArgs) Handles PrintDocument1.BeginPrint
        ' The preview and the printer each run the document from its first page.
        nPaginaCurenta = 0
    End Sub

    ''' <summary>
    ''' Draws one page of the pro forma: supplier and buyer header, currency line, background
    ''' image, the item table in one of three VAT layouts, note, signatures, dispatch data and
    ''' totals. Item rows that do not fit in the table continue on the next pages.
    ''' </summary>
    Private Sub PrintDocument1_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument1.PrintPage

        ' Every position on the page is an offset from these two margins, in the page units of
        ' e.Graphics (hundredths of an inch by default when printing). Moving the whole form
        ' therefore means changing only these values.
        Dim marginX As Single = 35
        Dim marginY As Single = 35

        Dim sTmp As String = ""
        ' readIndex walks the flat list of item entries, seven per row. Each layout advances it
        ' differently so that it skips the entries it does not print.
        Dim readIndex As Integer
        Dim footerTop As Integer
        ' OK ends the row loop. It is a local, so it starts False on each call, and only one of
        ' the three loops runs per call.
        Dim OK As Boolean

        Dim rowHeight As Byte
        Dim snota As String = ""

        Dim sFurnizor As String = ""
        Dim sInfoFurnizor As String = ""

        ' All document data comes from the selected cells of the main form's grid, read by
        ' position from index 0 up to 31. Those cells must be selected whenever the preview draws
        ' or the document prints.
        Dim dgv As DataGridView = frmMain.DataGridView2

        '-------------- citim unele setari -------------------
        Dim obj As AppSettings
        ' Settings are read from the private settings file on every page. A change made while the
        ' preview is open therefore shows the next time the pages are generated.
        obj = New AppSettings(AppSettings.Config.PrivateFile)

        '------------- fonturi si formate ------------------
        Dim FontH As New Font("Arial", 10, FontStyle.Bold, GraphicsUnit.Point)
        ' Four sizes are used: 10 pt bold for the title only, 8 pt bold for the amount due only, 7
        ' pt for most text, and 6 pt for column numbers, the prepared-by block and the closing
        ' line. All four are created per page and disposed at the end of the method.
        Dim FontT As New Font("Arial", 8, FontStyle.Bold, GraphicsUnit.Point)
        Dim Font1 As New Font("Arial", 7, FontStyle.Regular, GraphicsUnit.Point)
        Dim Font2 As New Font("Arial", 6, FontStyle.Regular, GraphicsUnit.Point)

        ' rowHeight is the row height: 12 units per line of text, and 24 when the setting is empty. Val
        ' returns a Double, and storing it in a Byte throws OverflowException above 255, so the
        ' setting can be at most 21 lines (252).
        If obj.GetSetting("nNumarLiniiText") = "" Then
            rowHeight = 24
        Else : rowHeight = Val(obj.GetSetting("nNumarLiniiText")) * 12
        End If

        Dim SolidBrush As SolidBrush
        ' Text and line colours are each stored as one ARGB integer in text form, converted
        ' implicitly for Color.FromArgb. An empty setting gives black.
        If obj.GetSetting("nCuloareTextFactura") = "" Then
            SolidBrush = New Drawing.SolidBrush(System.Drawing.Color.Black)
        Else : SolidBrush = New Drawing.SolidBrush(System.Drawing.Color.FromArgb(obj.GetSetting("nCuloareTextFactura")))
        End If
        Dim ThinPen As Pen
        If obj.GetSetting("nCuloareLiniiFactura") = "" Then
            ThinPen = New Pen(System.Drawing.Color.Black)
        Else : ThinPen = New Pen(System.Drawing.Color.FromArgb(obj.GetSetting("nCuloareLiniiFactura")))
        End If
        'Variabila cu formatul
        Dim format As New StringFormat(StringFormatFlags.NoClip)
        ' NoClip lets a string run past its rectangle instead of being cut at the edge.
        ' HotkeyPrefix.None prints an ampersand as a plain character rather than treating it as an
        ' access-key marker.
        format.HotkeyPrefix = Drawing.Text.HotkeyPrefix.None


        '------------- tiparire in lei ------------------
        Dim TiparesteDoarInLEI As Boolean
        ' Both currency flags default to False when unset. A non-empty value is converted to
        ' Boolean from text, so it must read True, False or a number. TiparesteDoarInLEI is tested
        ' before TiparesteEchivalentaLEI everywhere, so when both are set amounts print only in
        ' lei.
        If obj.GetSetting("bTiparesteDoarInLEI") = "" Then
            TiparesteDoarInLEI = False
        Else : TiparesteDoarInLEI = obj.GetSetting("bTiparesteDoarInLEI")
        End If

        Dim TiparesteEchivalentaLEI As Boolean
        If obj.GetSetting("bTiparesteEchivalentaLEI") = "" Then
            TiparesteEchivalentaLEI = False
        Else : TiparesteEchivalentaLEI = obj.GetSetting("bTiparesteEchivalentaLEI")
        End If


        '------------- dreptunghi cu antetul furnizorului ------------------
        Dim r1 As New RectangleF(marginX, marginY, 750, 90)
        ' The outer frame spans the full 750 width and the 90 height of the header. The supplier,
        ' title and buyer blocks inside it are placed by offsets from marginX.
        e.Graphics.DrawRectangle(ThinPen, System.Drawing.Rectangle.Truncate(r1))
        format.Alignment = StringAlignment.Near
        ' In demo mode the supplier name comes from the company record with DEMO appended.
        ' Otherwise it is sDenumireFirma.
        If bDemoVersion = True Then
            sFurnizor = "Furnizor: " & Get_InfoFirma("Denumire") & " DEMO"
        Else : sFurnizor = "Furnizor: " & sDenumireFirma
        End If
        sInfoFurnizor = sFurnizor + ControlChars.NewLine + _
                   "Nr. Reg. Com.: " + ixmeLia.Get_InfoFirma("NrRegCom") + ControlChars.NewLine + _
                   "C.I.F. / C.N.P.: " + ixmeLia.Get_InfoFirma("CIF_CNP") + ControlChars.NewLine + _
                   "Sediul: " + ixmeLia.Get_InfoFirma("Sediul") + ControlChars.NewLine + _
                   "Judeţul: " + ixmeLia.Get_InfoFirma("Judetul")
        ' Account 1 is always listed, with its currency in parentheses when one is set, so a
        ' Valuta1 of EUR gives "IBAN (EUR): " followed by the account. Accounts 2 and 3, with
        ' their banks, appear only when their IBAN is non-empty.
        If Get_InfoFirma("Valuta1") = "" Then
            sInfoFurnizor += ControlChars.NewLine + "IBAN: " & Get_InfoFirma("ContIBAN1")
        Else
            sInfoFurnizor += ControlChars.NewLine + "IBAN (" & Get_InfoFirma("Valuta1") & "): " & Get_InfoFirma("ContIBAN1")
        End If
        ' Bank 1 is printed even when it is empty, unlike banks 2 and 3, which follow their IBAN.
        sInfoFurnizor += ControlChars.NewLine + "Banca: " & Get_InfoFirma("Banca1")
        If Get_InfoFirma("ContIBAN2") <> "" Then
            If Get_InfoFirma("Valuta2") = "" Then
                sInfoFurnizor += ControlChars.NewLine + "IBAN: " & Get_InfoFirma("ContIBAN2")
            Else
                sInfoFurnizor += ControlChars.NewLine + "IBAN (" & Get_InfoFirma("Valuta2") & "): " & Get_InfoFirma("ContIBAN2")
            End If
            sInfoFurnizor += ControlChars.NewLine + "Banca: " & Get_InfoFirma("Banca2")
        End If
        If Get_InfoFirma("ContIBAN3") <> "" Then
            If Get_InfoFirma("Valuta3") = "" Then
                sInfoFurnizor += ControlChars.NewLine + "IBAN: " & Get_InfoFirma("ContIBAN3")
            Else
                sInfoFurnizor += ControlChars.NewLine + "IBAN (" & Get_InfoFirma("Valuta3") & "): " & Get_InfoFirma("ContIBAN3")
            End If
            sInfoFurnizor += ControlChars.NewLine + "Banca: " & Get_InfoFirma("Banca3")
        End If
        sInfoFurnizor += ControlChars.NewLine + _
                    "Capital social: " + ixmeLia.Get_InfoFirma("CapitalSocial")
        ' The work-point line appears only when one is set.
        If ixmeLia.Get_InfoFirma("PunctDeLucru") <> "" Then
            sInfoFurnizor += ControlChars.NewLine + _
                        "Punct de lucru: " + ixmeLia.Get_InfoFirma("PunctDeLucru")
        End If
        ' AlteInformatii is appended on its own line even when it is empty, which then leaves only
        ' a trailing line break.
        sInfoFurnizor += ControlChars.NewLine + ixmeLia.Get_InfoFirma("AlteInformatii")
        ' The text box is narrower than the frame, 285 wide, leaving room for the title in the
        ' middle and the buyer on the right. Because of NoClip, a block taller than 90 runs down
        ' past the frame instead of being cut.
        r1 = New RectangleF(marginX, marginY, 285, 90)
        e.Graphics.DrawString(sInfoFurnizor, Font1, SolidBrush, r1, format)

        '------------- text antet (2) ------------------

        format.Alignment = StringAlignment.Center
        ' The demo title box is 160 wide at +295, and the normal one is 170 wide at +290. Both are
        ' centred on marginX + 375 (295 + 80 and 290 + 85).
        If bDemoVersion = True Then
            r1.Height = 20
            r1.Width = 160
            r1.X = marginX + 295
            r1.Y = marginY + 10
            e.Graphics.DrawString("PROFORMĂ DEMO", FontH, SolidBrush, r1, format)
        Else
            r1.Height = 20
            r1.Width = 170
            r1.X = marginX + 290
            r1.Y = marginY + 10
            e.Graphics.DrawString("FACTURĂ PROFORMĂ", FontH, SolidBrush, r1, format)
        End If

        '------------- numar si data facturii ------------------

        format.Alignment = StringAlignment.Near
        ' The number and date box sits under the title, at the same x as the demo title. It is 35
        ' high, which holds two lines of 7 pt text.
        r1.Y = marginY + 35
        r1.X = marginX + 295
        r1.Height = 35
        r1.Width = 160
        e.Graphics.DrawRectangle(ThinPen, System.Drawing.Rectangle.Truncate(r1))
        ' Cell 0 is printed as stored, and cell 1 is formatted as dd.MM.yyyy, that is a two-digit
        ' day and month and a four-digit year.
        e.Graphics.DrawString("Număr: " & dgv.SelectedCells(0).Value.ToString & _
                            ControlChars.NewLine & "Data (ziua, luna, anul): " & _
                            Strings.Format(dgv.SelectedCells(1).Value, "dd.MM.yyyy") _
                            , Font1, SolidBrush, r1, format)

        '------------- antet client -----------------

        format.Alignment = StringAlignment.Near
        ' The buyer block puts cells 4 to 10 on seven lines in the right third of the header. It
        ' is 80 high so that the currency line drawn at +78 sits just below it, and demo mode only
        ' appends DEMO after the name.
        r1.Y = marginY
        r1.X = marginX + 465
        r1.Height = 80
        r1.Width = 285
        If bDemoVersion = True Then
            e.Graphics.DrawString("Cumpărător: " & dgv.SelectedCells(4).Value.ToString & " DEMO" & _
                                  ControlChars.NewLine & "Nr. Reg. Com.: " & dgv.SelectedCells(5).Value.ToString & _
                                  ControlChars.NewLine & "C.I.F./C.N.P.: " & dgv.SelectedCells(6).Value.ToString & _
                                  ControlChars.NewLine & "Sediul: " & dgv.SelectedCells(7).Value.ToString & _
                                  ControlChars.NewLine & "Judeţul: " & dgv.SelectedCells(8).Value.ToString & _
                                  ControlChars.NewLine & "IBAN: " & dgv.SelectedCells(9).Value.ToString & _
                                  ControlChars.NewLine & "Banca: " & dgv.SelectedCells(10).Value.ToString, _
                                  Font1, SolidBrush, r1, format)
        Else
            e.Graphics.DrawString("Cumpărător: " & dgv.SelectedCells(4).Value.ToString & _
                                  ControlChars.NewLine & "Nr. Reg. Com.: " & dgv.SelectedCells(5).Value.ToString & _
                                  ControlChars.NewLine & "C.I.F./C.N.P.: " & dgv.SelectedCells(6).Value.ToString & _
                                  ControlChars.NewLine & "Sediul: " & dgv.SelectedCells(7).Value.ToString & _
                                  ControlChars.NewLine & "Judeţul: " & dgv.SelectedCells(8).Value.ToString & _
                                  ControlChars.NewLine & "IBAN: " & dgv.SelectedCells(9).Value.ToString & _
                                  ControlChars.NewLine & "Banca: " & dgv.SelectedCells(10).Value.ToString, _
                                  Font1, SolidBrush, r1, format)
        End If

        '------------- moneda ------------------

        format.Alignment = StringAlignment.Far
        ' The currency line is right-aligned under the buyer block. TiparesteDoarInLEI prints LEI
        ' whatever the document's currency. Otherwise a rate (cell 23) of 1 prints only the
        ' currency code (cell 22), and any other rate prints the code, with "(1 code = rate LEI)"
        ' added when TiparesteEchivalentaLEI is set.
        r1.Y = marginY + 78
        r1.X = marginX + 465
        r1.Height = 9
        r1.Width = 283
        If TiparesteDoarInLEI = True Then
            e.Graphics.DrawString("Monedă: LEI", Font1, SolidBrush, r1, format)
        Else
            ' Cell 23 is compared as text with the Double 1, so the text is converted to a number
            ' first and a value of 1 counts as a rate of one. Text that is not a number raises
            ' InvalidCastException here and at every later rate test.
            If dgv.SelectedCells(23).Value.ToString = CDbl(1) Then
                e.Graphics.DrawString("Monedă: " & dgv.SelectedCells(22).Value.ToString, Font1, SolidBrush, r1, format)
            Else
                If TiparesteEchivalentaLEI = True Then
                    e.Graphics.DrawString("Monedă: " & dgv.SelectedCells(22).Value.ToString & " (1 " & dgv.SelectedCells(22).Value.ToString & " = " & dgv.SelectedCells(23).Value.ToString & " LEI)", Font1, SolidBrush, r1, format)
                Else
                    e.Graphics.DrawString("Monedă: " & dgv.SelectedCells(22).Value.ToString, Font1, SolidBrush, r1, format)
                End If
            End If
        End If

        '------------- imagine fundal ------------------
        Dim img As Image
        ' The background image is drawn before the table so that grid lines and text land on top
        ' of it. It is stretched into a 435 by 130 box from marginX + 158, covering the table band
        ' from +90 to +220. DrawImage needs a non-null image, so GetImageFromDatabase must return
        ' one.
        img = GetImageFromDatabase("Fundal")
        e.Graphics.DrawImage(img, New RectangleF(marginX + 158, marginY + 90, 435, 130))

        '------------- data scadenta & nota ------------------
        If dgv.SelectedCells(3).Value.ToString <> "" Then
            ' Strings.Format formats cell 3's value as dd.MM.yyyy, the same pattern as the issue
            ' date.
            sTmp = "Data scadentă: " & Strings.Format(dgv.SelectedCells(3).Value, "dd.MM.yyyy") & ControlChars.NewLine
        End If
        If dgv.SelectedCells(21).Value.ToString <> "" Then
            sTmp += dgv.SelectedCells(21).Value.ToString
        End If
        '------------- tabel cu facturi --------------------
        '------------- Stabilim numarul de coloane pentru tabel --------------------
        Dim i As Integer
        Dim TotalValoare As Double = 0
        Dim TotalTVA As Double = 0
        Dim TotalPlata As Double = 0
        format.Alignment = StringAlignment.Center
        ' Cell 31 chooses one of three layouts. When both IsNeplatitorTVA_Proforma and
        ' IsCotaUnicaTVA_Proforma return False, each row has its own VAT rate column. When only
        ' the second returns True, the rate is printed once above the table and that column is
        ' dropped. When the first returns True, there are no VAT columns at all.
        If IsNeplatitorTVA_Proforma(dgv.SelectedCells(31).Value.ToString) = False Then
            If IsCotaUnicaTVA_Proforma(dgv.SelectedCells(31).Value.ToString) = False Then
                ' footerTop is the top of the signature zone, measured from marginY. With 220 the
                ' zone runs from 255 to 355, and the footer is placed from it.
                footerTop = 220
                ' capul tabelului
                ' nr. Crt.
                r1.Y = marginY + 90
                ' The header row is 25 high from +90. Its eight widths, 40, 142, 40, 80, 112, 112,
                ' 112 and 112, add up to the full 750, and each x is the previous x plus its
                ' width, for example 40 + 142 = 182 for U.M.
                r1.X = marginX
                r1.Height = 25
                r1.Width = 40
                e.Graphics.DrawRectangle(ThinPen, System.Drawing.Rectangle.Truncate(r1))
                e.Graphics.DrawString("Nr. crt.", Font1, SolidBrush, r1, format)
                ' Den.
                r1.Y = marginY + 90
                r1.X = marginX + 40
                r1.Height = 25
                r1.Width = 142
                e.Graphics.DrawRectangle(ThinPen, System.Drawing.Rectangle.Truncate(r1))
                e.Graphics.DrawString("Denumirea produselor" & ControlChars.NewLine & "sau a serviciilor", Font1, SolidBrush, r1, format)
                ' U.M.
                r1.Y = marginY + 90
                r1.X = marginX + 182
                r1.Height = 25
                r1.Width = 40
                e.Graphics.DrawRectangle(ThinPen, System.Drawing.Rectangle.Truncate(r1))
                e.Graphics.DrawString("U.M.", Font1, SolidBrush, r1, format)
                ' Cant. int/fr.
                r1.Y = marginY + 90
                r1.X = marginX + 222
                r1.Height = 25
                r1.Width = 80
                e.Graphics.DrawRectangle(ThinPen, System.Drawing.Rectangle.Truncate(r1))
                e.Graphics.DrawString("Cantitatea", Font1, SolidBrush, r1, format)
                ' Pret uni
                r1.Y = marginY + 90
                r1.X = marginX + 302
                r1.Height = 25
                r1.Width = 112
                e.Graphics.DrawRectangle(ThinPen, System.Drawing.Rectangle.Truncate(r1))
                e.Graphics.DrawString("Preţ unitar" & ControlChars.NewLine & "(fără T.V.A.)", Font1, SolidBrush, r1, format)
                ' Cota TVA
                r1.Y = marginY + 90
                r1.X = marginX + 414
                r1.Height = 25
                r1.Width = 112
                e.Graphics.DrawRectangle(ThinPen, System.Drawing.Rectangle.Truncate(r1))
                e.Graphics.DrawString("Cota T.V.A.", Font1, SolidBrush, r1, format)
                ' Valoare fara tva
                r1.Y = marginY + 90
                r1.X = marginX + 526
                r1.Height = 25
                r1.Width = 112
                e.Graphics.DrawRectangle(ThinPen, System.Drawing.Rectangle.Truncate(r1))
                e.Graphics.DrawString("Valoarea", Font1, SolidBrush, r1, format)
                ' Valoare tva (in LEI)
                r1.Y = marginY + 90
                r1.X = marginX + 638
                r1.Height = 25
                r1.Width = 112
                e.Graphics.DrawRectangle(ThinPen, System.Drawing.Rectangle.Truncate(r1))
                e.Graphics.DrawString("Valoarea T.V.A.", Font1, SolidBrush, r1, format)
                ' Linia cu numerotarea coloanelor
                ' nr crt
                r1.Y = marginY + 115
                ' A 10-high row under the headers numbers the columns 0 to 7. The value column
                ' reads 6 (3x4), quantity times unit price.
                r1.X = marginX
                r1.Height = 10
                r1.Width = 40
                e.Graphics.DrawRectangle(ThinPen, System.Drawing.Rectangle.Truncate(r1))
                e.Graphics.DrawString("0", Font2, SolidBrush, r1, format)
                ' Denumirea produselor
                r1.Y = marginY + 115
                r1.X = marginX + 40
                r1.Height = 10
                r1.Width = 142
                e.Graphics.DrawRectangle(ThinPen, System.Drawing.Rectangle.Truncate(r1))
                e.Graphics.DrawString("1", Font2, SolidBrush, r1, format)
                ' U.M.
                r1.Y = marginY + 115
                r1.X = marginX + 182
                r1.Height = 10
                r1.Width = 40
                e.Graphics.DrawRectangle(ThinPen, System.Drawing.Rectangle.Truncate(r1))
                e.Graphics.DrawString("2", Font2, SolidBrush, r1, format)
                ' Cantitatea
                r1.Y = marginY + 115
                r1.X = marginX + 222
                r1.Height = 10
                r1.Width = 80
                e.Graphics.DrawRectangle(ThinPen, System.Drawing.Rectangle.Truncate(r1))
                e.Graphics.DrawString("3", Font2, SolidBrush, r1, format)
                ' Pret
                r1.Y = marginY + 115
                r1.X = marginX + 302
                r1.Height = 10
                r1.Width = 112
                e.Graphics.DrawRectangle(ThinPen, System.Drawing.Rectangle.Truncate(r1))
                e.Graphics.DrawString("4", Font2, SolidBrush, r1, format)
                ' Cota TVA
                r1.Y = marginY + 115
                r1.X = marginX + 414
                r1.Height = 10
                r1.Width = 112
                e.Graphics.DrawRectangle(ThinPen, System.Drawing.Rectangle.Truncate(r1))
                e.Graphics.DrawString("5", Font2, SolidBrush, r1, format)
                ' Valoarea
                r1.Y = marginY + 115
                r1.X = marginX + 526
                r1.Height = 10
                r1.Width = 112
                e.Graphics.DrawRectangle(ThinPen, System.Drawing.Rectangle.Truncate(r1))
                e.Graphics.DrawString("6 (3x4)", Font2, SolidBrush, r1, format)
                ' Valoarea T.V.A.
                r1.Y = marginY + 115
                r1.X = marginX + 638
                r1.Height = 10
                r1.Width = 112
                e.Graphics.DrawRectangle(ThinPen, System.Drawing.Rectangle.Truncate(r1))
                e.Graphics.DrawString("7", Font2, SolidBrush, r1, format)

                ' Liniile pentru continut
                ' nr. crt.
                Dim ht As Integer
                ' The content area ends at 125 + 95 = 220, which equals footerTop. With a due date
                ' or note it ends at 195, so the 25-high note box drawn at footerTop - 25 fits below
                ' it.
                If sTmp <> "" Then
                    ht = 70
                Else : ht = 95
                End If
                ' These boxes outline each column over the whole content area, ht high, once per
                ' page. The row loop then draws only text and optional separators inside them.
                r1.Y = marginY + 90 + 35
                r1.X = marginX
                r1.Height = ht
                r1.Width = 40
                e.Graphics.DrawRectangle(ThinPen, System.Drawing.Rectangle.Truncate(r1))
                ' Den.
                r1.Y = marginY + 90 + 35
                r1.X = marginX + 40
                r1.Height = ht
                r1.Width = 142
                e.Graphics.DrawRectangle(ThinPen, System.Drawing.Rectangle.Truncate(r1))
                ' U.M.
                r1.Y = marginY + 90 + 35
                r1.X = marginX + 182
                r1.Height = ht
                r1.Width = 40
                e.Graphics.DrawRectangle(ThinPen, System.Drawing.Rectangle.Truncate(r1))
                ' Cant. int/fr.
                r1.Y = marginY + 90 + 35
                r1.X = marginX + 222
                r1.Height = ht
                r1.Width = 80
                e.Graphics.DrawRectangle(ThinPen, System.Drawing.Rectangle.Truncate(r1))
                ' Pret uni
                r1.Y = marginY + 90 + 35
                r1.X = marginX + 302
                r1.Height = ht
                r1.Width = 112
                e.Graphics.DrawRectangle(ThinPen, System.Drawing.Rectangle.Truncate(r1))
                ' Cota TVA
                r1.Y = marginY + 90 + 35
                r1.X = marginX + 414
                r1.Height = ht
                r1.Width = 112
                e.Graphics.DrawRectangle(ThinPen, System.Drawing.Rectangle.Truncate(r1))
                ' Valoare fara tva
                r1.Y = marginY + 90 + 35
                r1.X = marginX + 526
                r1.Height = ht
                r1.Width = 112
                e.Graphics.DrawRectangle(ThinPen, System.Drawing.Rectangle.Truncate(r1))
                ' Valoare TVA (in LEI)
                r1.Y = marginY + 90 + 35
                r1.X = marginX + 638
                r1.Height = ht
                r1.Width = 112
                e.Graphics.DrawRectangle(ThinPen, System.Drawing.Rectangle.Truncate(r1))

                '------------- loop linii tabel -------------------

                'Determina numar pagini si liniile pentru tabel
                Get_PS_Proforma(dgv.SelectedCells(31).Value.ToString)
                ' Get_PS_Proforma is called with cell 31 before arr is read, and arr is then
                ' copied into a String array. Each item takes seven entries, in the order the loop
                ' reads them: name, unit, quantity, unit price, value, VAT rate and VAT amount.
                readIndex = 0
                Dim mytable() As String = CType(arr.ToArray(GetType(String)), String())
                ' Length / 7 is a Double that is rounded to Integer, so 14 entries give 2 rows.
                ' The loop below runs its body before testing, so at least one row of seven
                ' entries must be present for mytable(readIndex) to exist.
                Dim myrows As Integer = mytable.Length / 7
                ' Every page runs all rows, since the totals are summed in the loop. The clip
                ' keeps the rows of this page only, shifted up to the top of the table.
                Dim nRanduriPePagina As Integer = Math.Max(1, Int(ht / rowHeight))
                ' Save records the current transform and clip so that Restore after the loop can
                ' undo both. Without it the footer would be shifted and cut off by the clip.
                Dim stareGrafica = e.Graphics.Save()
                ' With ht 95 and rowHeight 24, Int(95 / 24) = 3 rows per page, so the clip is 72
                ' high and page 1 is shifted up by 72, bringing row 4 into the first slot.
                ' Math.Max keeps one row per page when rowHeight exceeds ht, as with a setting of
                ' 9 lines (108).
                e.Graphics.SetClip(New RectangleF(marginX, marginY + 90 + 35, 750, nRanduriPePagina * rowHeight))
                e.Graphics.TranslateTransform(0, -nPaginaCurenta * nRanduriPePagina * rowHeight)
                ' i is the 1-based row number printed in the first column, and it also fixes each
                ' row's y. It runs over the whole document, so a second page continues the
                ' numbering where the first stopped.
                i = 1
                Do
                    '----Prima casuta
                    ' nr. crt.
                    format.Dispose()
                    format = New StringFormat(StringFormatFlags.NoClip)
                    format.Alignment = StringAlignment.Center
                    ' Rows start 125 below the top margin and move down by rowHeight each. With rowHeight = 24,
                    ' row 3 starts at 35 + 125 + 48 = 208.
                    r1.Y = marginY + 90 + 35 + (i - 1) * rowHeight
                    r1.X = marginX
                    r1.Height = rowHeight
                    r1.Width = 40
                    e.Graphics.DrawString(i.ToString, Font1, SolidBrush, r1, format)
                    ' Den.
                    format.Dispose()
                    format = New StringFormat(StringFormatFlags.NoClip)
                    format.Alignment = StringAlignment.Near
                    r1.Y = marginY + 90 + 35 + (i - 1) * rowHeight
                    r1.X = marginX + 40
                    r1.Height = rowHeight
                    r1.Width = 142
                    ' The name is left-aligned and may wrap inside its 142 width. Because of
                    ' NoClip, text taller than rowHeight spills into the next row instead of being
                    ' cut, which is why row height is set in lines of text.
                    e.Graphics.DrawString(mytable(readIndex), Font1, SolidBrush, r1, format)
                    readIndex = readIndex + 1
                    ' U.M.
                    format.Dispose()
                    format = New StringFormat(StringFormatFlags.NoClip)
                    format.Alignment = StringAlignment.Center
                    r1.Y = marginY + 90 + 35 + (i - 1) * rowHeight
                    r1.X = marginX + 182
                    r1.Height = rowHeight
                    r1.Width = 40
                    e.Graphics.DrawString(mytable(readIndex), Font1, SolidBrush, r1, format)
                    readIndex = readIndex + 1
                    ' Cant. int/fr.
                    r1.Y = marginY + 90 + 35 + (i - 1) * rowHeight
                    r1.X = marginX + 222
                    r1.Height = rowHeight
                    r1.Width = 80
                    ' Unit and quantity are printed exactly as stored and centred, with no number
                    ' formatting.
                    e.Graphics.DrawString(mytable(readIndex), Font1, SolidBrush, r1, format)
                    readIndex = readIndex + 1
                    ' Pret unitar (fara TVA)
                    r1.Y = marginY + 90 + 35 + (i - 1) * rowHeight
                    r1.X = marginX + 302
                    r1.Height = rowHeight
                    r1.Width = 112
                    ' Every amount follows the same rule. A rate of 1 prints the stored amount.
                    ' Otherwise TiparesteDoarInLEI prints amount times rate, and
                    ' TiparesteEchivalentaLEI prints the amount with the currency code plus, on a
                    ' second line in brackets, amount times rate in lei. With neither flag set,
                    ' only the stored amount is printed. For example, 10 at a rate of 4.5 gives 45
                    ' in lei. Every line amount uses the sZecimale format.
                    If dgv.SelectedCells(23).Value.ToString <> CDbl(1) Then
                        If TiparesteDoarInLEI = True Then
                            e.Graphics.DrawString((CDbl(mytable(readIndex)) * CDbl(dgv.SelectedCells(23).Value.ToString)).ToString(sZecimale), Font1, SolidBrush, r1, format)
                        Else
                            If TiparesteEchivalentaLEI = True Then
                                e.Graphics.DrawString((CDbl(mytable(readIndex))).ToString(sZecimale) & " " & dgv.SelectedCells(22).Value.ToString & ControlChars.NewLine & "[" & (CDbl(mytable(readIndex)) * CDbl(dgv.SelectedCells(23).Value.ToString)).ToString(sZecimale) & " LEI]", Font1, SolidBrush, r1, format)
                            Else
                                e.Graphics.DrawString((CDbl(mytable(readIndex))).ToString(sZecimale), Font1, SolidBrush, r1, format)
                            End If
                        End If
                    Else
                        e.Graphics.DrawString((CDbl(mytable(readIndex))).ToString(sZecimale), Font1, SolidBrush, r1, format)
                    End If
                    ' Adding two moves from the unit price (entry 3) to the VAT rate (entry 5).
                    ' The next step back to entry 4 reads the value, so within a row the rate is
                    ' printed before the value is read.
                    readIndex = readIndex + 2
                    ' TVA
                    r1.Y = marginY + 90 + 35 + (i - 1) * rowHeight
                    r1.X = marginX + 414
                    r1.Height = rowHeight
                    r1.Width = 112
                    ' The VAT rate is printed as stored text and is never converted with the
                    ' exchange rate.
                    e.Graphics.DrawString(mytable(readIndex), Font1, SolidBrush, r1, format)
                    ' Pret total (fara TVA)
                    readIndex = readIndex - 1
                    r1.Y = marginY + 90 + 35 + (i - 1) * rowHeight
                    r1.X = marginX + 526
                    r1.Height = rowHeight
                    r1.Width = 112
                    If dgv.SelectedCells(23).Value.ToString <> CDbl(1) Then
                        If TiparesteDoarInLEI = True Then
                            e.Graphics.DrawString((CDbl(mytable(readIndex)) * CDbl(dgv.SelectedCells(23).Value.ToString)).ToString(sZecimale), Font1, SolidBrush, r1, format)
                        Else
                            If TiparesteEchivalentaLEI = True Then
                                e.Graphics.DrawString((CDbl(mytable(readIndex))).ToString(sZecimale) & " " & dgv.SelectedCells(22).Value.ToString & ControlChars.NewLine & "[" & (CDbl(mytable(readIndex)) * CDbl(dgv.SelectedCells(23).Value.ToString)).ToString(sZecimale) & " LEI]", Font1, SolidBrush, r1, format)
                            Else
                                e.Graphics.DrawString((CDbl(mytable(readIndex))).ToString(sZecimale), Font1, SolidBrush, r1, format)
                            End If
                        End If
                    Else
                        e.Graphics.DrawString((CDbl(mytable(readIndex))).ToString(sZecimale), Font1, SolidBrush, r1, format)
                    End If
                    ' TotalValoare and TotalTVA add up the stored amounts before any conversion to lei. The lei
                    ' totals below are these sums times the rate, so they can differ in the last
                    ' digit from adding the rounded lei figures of each row.
                    TotalValoare = TotalValoare + CDbl(mytable(readIndex))
                    ' From the value (entry 4), two steps reach the VAT amount (entry 6), and one
                    ' more after it lands on entry 0 of the next row. Each pass therefore advances
                    ' readIndex by exactly seven.
                    readIndex = readIndex + 2
                    r1.Y = marginY + 90 + 35 + (i - 1) * rowHeight
                    r1.X = marginX + 638
                    r1.Height = rowHeight
                    r1.Width = 112
                    If dgv.SelectedCells(23).Value.ToString <> CDbl(1) Then
                        If TiparesteDoarInLEI = True Then
                            e.Graphics.DrawString((CDbl(mytable(readIndex)) * CDbl(dgv.SelectedCells(23).Value.ToString)).ToString(sZecimale), Font1, SolidBrush, r1, format)
                        Else
                            If TiparesteEchivalentaLEI = True Then
                                e.Graphics.DrawString((CDbl(mytable(readIndex))).ToString(sZecimale) & " " & dgv.SelectedCells(22).Value.ToString & ControlChars.NewLine & "[" & (CDbl(mytable(readIndex)) * CDbl(dgv.SelectedCells(23).Value.ToString)).ToString(sZecimale) & " LEI]", Font1, SolidBrush, r1, format)
                            Else
                                e.Graphics.DrawString((CDbl(mytable(readIndex))).ToString(sZecimale), Font1, SolidBrush, r1, format)
                            End If
                        End If
                    Else
                        e.Graphics.DrawString((CDbl(mytable(readIndex))).ToString(sZecimale), Font1, SolidBrush, r1, format)
                    End If
                    ' TotalTVA sums the stored VAT amounts. Rows of every page are added, so each
                    ' page shows the totals of the whole document.
                    TotalTVA = TotalTVA + CDbl(mytable(readIndex))
                    readIndex = readIndex + 1

                    'Trage o linie de separare intre inregistrari
                    If obj.GetSetting("bLinieDespartitoare") <> "" Then
                        If obj.GetSetting("bLinieDespartitoare") = True Then
                            e.Graphics.DrawLine(ThinPen, marginX, marginY + 90 + 35 + (i - 1) * rowHeight, marginX + 750, marginY + 90 + 35 + (i - 1) * rowHeight)
                        End If
                    End If

                    i = i + 1
                    ' The loop stops after row myrows. OK is set only here and never reset within
                    ' the call, so it serves the single loop this call runs.
                    If i > myrows Then
                        OK = True
                    End If
                Loop Until OK = True
                ' Restore returns to unclipped, unshifted drawing, so everything after this point
                ' sits at the same place on every page.
                e.Graphics.Restore(stareGrafica)
                ' More pages follow while rows remain past this page's last slot. With 5 rows and
                ' 3 per page, page 0 tests 5 > 3 and asks for another page, and page 1 tests 5 > 6
                ' and ends.
                e.HasMorePages = myrows > (nPaginaCurenta + 1) * nRanduriPePagina

                ' TotalPlata is the amount due, value plus VAT, matching the label "col. 6 + col. 7".
                TotalPlata = TotalValoare + TotalTVA

                '-------------------------------------------------
                '------------- zona de semnaturi -----------------
                format.Alignment = StringAlignment.Near
                If sTmp <> "" Then
                    r1.Y = marginY + footerTop - 25
                    r1.X = marginX
                    r1.Height = 25
                    r1.Width = 750
                    e.Graphics.DrawRectangle(ThinPen, System.Drawing.Rectangle.Truncate(r1))
                    e.Graphics.DrawString(sTmp, Font1, SolidBrush, r1, format)
                End If
                ' The signature zone is 100 high from footerTop: the supplier signature box is 140
                ' wide, the dispatch data box 274 wide, and the total columns start at +414. Those
                ' columns line up with the last three table columns.
                r1.Y = marginY + footerTop
                r1.X = marginX
                r1.Height = 100
                r1.Width = 140
                e.Graphics.DrawRectangle(ThinPen, System.Drawing.Rectangle.Truncate(r1))
                e.Graphics.DrawString("Semnătura şi ştampila furnizorului", Font1, SolidBrush, r1, format)
                ' The prepared-by block is printed only when cell 24 is non-empty. It fills the
                ' lower 40 of the supplier box in 6 pt, with cells 25 to 28 joined on the line
                ' after the name.
                If dgv.SelectedCells(24).Value.ToString <> "" Then
                    r1.Y = marginY + footerTop + 60
                    r1.X = marginX
                    r1.Height = 40
                    r1.Width = 100
                    e.Graphics.DrawString("Întocmit de:" & ControlChars.NewLine & _
                                          dgv.SelectedCells(24).Value.ToString & ControlChars.NewLine & _
                                          dgv.SelectedCells(25).Value.ToString & " seria " & _
                                          dgv.SelectedCells(26).Value.ToString & " nr. " & _
                                          dgv.SelectedCells(27).Value.ToString & " " & _
                                          "CNP: " & dgv.SelectedCells(28).Value.ToString, Font2, SolidBrush, r1, format)
                End If
                r1.Y = marginY + footerTop
                r1.X = marginX + 140
                r1.Height = 100
                r1.Width = 274
                e.Graphics.DrawRectangle(ThinPen, System.Drawing.Rectangle.Truncate(r1))
                ' Dispatch data is shown by default: an empty setting prints it, and any other
                ' value is converted to Boolean. The frame is drawn either way.
                If obj.GetSetting("bTiparesteInfoExpeditie") = "" OrElse obj.GetSetting("bTiparesteInfoExpeditie") = True Then
                    ' Cells 11 to 17 fill the delegate, identity document, transport and dispatch
                    ' date lines. Cell 17 is printed as stored, not formatted as a date.
                    e.Graphics.DrawString("Date privind expediţia" & ControlChars.NewLine & _
                                          "Numele delegatului " & dgv.SelectedCells(11).Value.ToString & ControlChars.NewLine & _
                                           "B.I./C.I. seria " & dgv.SelectedCells(12).Value.ToString & " nr. " & dgv.SelectedCells(13).Value.ToString & ControlChars.NewLine & _
                                           "eliberat(ă) de " & dgv.SelectedCells(14).Value.ToString & ControlChars.NewLine & _
                                           "Mijlocul de transport " & dgv.SelectedCells(15).Value.ToString & " nr. " & dgv.SelectedCells(16).Value.ToString & ControlChars.NewLine & _
                                           "Expedierea s-a făcut în prezenţa noastră la" & ControlChars.NewLine & "data de " & dgv.SelectedCells(17).Value.ToString, Font1, SolidBrush, r1, format)
                End If
                'Coloanele finale
                ' Total
                r1.Y = marginY + footerTop
                ' The Total label cell sits above the receipt signature cell, each 50 high, in the
                ' column under the VAT rate.
                r1.X = marginX + 414
                r1.Height = 50
                r1.Width = 112
                e.Graphics.DrawRectangle(ThinPen, System.Drawing.Rectangle.Truncate(r1))
                e.Graphics.DrawString("Total", Font1, SolidBrush, r1, format)
                ' Semnatura de primire
                r1.Y = marginY + footerTop + 50
                r1.X = marginX + 414
                r1.Height = 50
                r1.Width = 112
                e.Graphics.DrawRectangle(ThinPen, System.Drawing.Rectangle.Truncate(r1))
                e.Graphics.DrawString("Semnătura de primire", Font1, SolidBrush, r1, format)
                ' Pret vanzare fara TVA
                format.Alignment = StringAlignment.Center
                r1.Y = marginY + footerTop
                r1.X = marginX + 526
                r1.Height = 50
                r1.Width = 112
                e.Graphics.DrawRectangle(ThinPen, System.Drawing.Rectangle.Truncate(r1))
                ' Totals convert TotalValoare, TotalTVA and TotalPlata with the same rate and precedence as the line
                ' amounts.
                If dgv.SelectedCells(23).Value.ToString <> CDbl(1) Then
                    If TiparesteDoarInLEI = True Then
                        e.Graphics.DrawString((TotalValoare * CDbl(dgv.SelectedCells(23).Value.ToString)).ToString(sZecimale), Font1, SolidBrush, r1, format)
                    Else
                        If TiparesteEchivalentaLEI = True Then
                            e.Graphics.DrawString(TotalValoare.ToString(sZecimale) & " " & dgv.SelectedCells(22).Value.ToString & ControlChars.NewLine & "[" & (TotalValoare * CDbl(dgv.SelectedCells(23).Value.ToString)).ToString(sZecimale) & " LEI]", Font1, SolidBrush, r1, format)
                        Else
                            e.Graphics.DrawString(TotalValoare.ToString(sZecimale), Font1, SolidBrush, r1, format)
                        End If
                    End If
                Else
                    e.Graphics.DrawString(TotalValoare.ToString(sZecimale), Font1, SolidBrush, r1, format)
                End If
                ' Pret tva
                r1.Y = marginY + footerTop
                r1.X = marginX + 638
                r1.Height = 50
                r1.Width = 112
                e.Graphics.DrawRectangle(ThinPen, System.Drawing.Rectangle.Truncate(r1))
                If dgv.SelectedCells(23).Value.ToString <> CDbl(1) Then
                    If TiparesteDoarInLEI = True Then
                        e.Graphics.DrawString((TotalTVA * CDbl(dgv.SelectedCells(23).Value.ToString)).ToString(sZecimale), Font1, SolidBrush, r1, format)
                    Else
                        If TiparesteEchivalentaLEI = True Then
                            e.Graphics.DrawString(TotalTVA.ToString(sZecimale) & " " & dgv.SelectedCells(22).Value.ToString & ControlChars.NewLine & "[" & (TotalTVA * CDbl(dgv.SelectedCells(23).Value.ToString)).ToString(sZecimale) & " LEI]", Font1, SolidBrush, r1, format)
                        Else
                            e.Graphics.DrawString(TotalTVA.ToString(sZecimale), Font1, SolidBrush, r1, format)
                        End If
                    End If
                Else
                    e.Graphics.DrawString(TotalTVA.ToString(sZecimale), Font1, SolidBrush, r1, format)
                End If
                ' Total de plata
                r1.Y = marginY + footerTop + 50
                r1.X = marginX + 526
                r1.Height = 50
                r1.Width = 224
                e.Graphics.DrawRectangle(ThinPen, System.Drawing.Rectangle.Truncate(r1))
                e.Graphics.DrawString("Total de plată (col. 6 + col. 7)", Font1, SolidBrush, r1, format)
                r1.Y = marginY + footerTop + 68
                r1.X = marginX + 526
                r1.Height = 30
                r1.Width = 224
                If dgv.SelectedCells(23).Value.ToString <> CDbl(1) Then
                    If TiparesteDoarInLEI = True Then
                        ' The amount due uses the pattern #,##0.00, two decimals with thousands
                        ' grouping in the current culture's separators, while line amounts and the
                        ' other totals use sZecimale. Under en-US separators, 1234.5 prints as
                        ' 1,234.50.
                        e.Graphics.DrawString((TotalPlata * CDbl(dgv.SelectedCells(23).Value.ToString)).ToString("#,##0.00"), FontT, SolidBrush, r1, format)
                    Else
                        If TiparesteEchivalentaLEI = True Then
                            e.Graphics.DrawString(TotalPlata.ToString("#,##0.00") & " " & dgv.SelectedCells(22).Value.ToString & ControlChars.NewLine & "[" & (TotalPlata * CDbl(dgv.SelectedCells(23).Value.ToString)).ToString("#,##0.00") & " LEI]", FontT, SolidBrush, r1, format)
                        Else
                            e.Graphics.DrawString(TotalPlata.ToString("#,##0.00"), FontT, SolidBrush, r1, format)
                        End If
                    End If
                Else
                    e.Graphics.DrawString(TotalPlata.ToString("#,##0.00"), FontT, SolidBrush, r1, format)
                End If
                format.Alignment = StringAlignment.Near
            Else
                '------------ STILUL DE COTA UNICA DE TVA
                'Nota
                format.Alignment = StringAlignment.Near
                ' The single VAT rate from GetCotaTVAUnica_Proforma is printed left-aligned at
                ' +78, on the same line as the currency but under the supplier block.
                r1.Y = marginY + 78
                r1.X = marginX
                r1.Height = 9
                r1.Width = 283
                e.Graphics.DrawString("Cotă TVA: " & GetCotaTVAUnica_Proforma(dgv.SelectedCells(31).Value.ToString), Font1, SolidBrush, r1, format)
                format.Alignment = StringAlignment.Center
                footerTop = 220
                ' nr. Crt.
                r1.Y = marginY + 90
                r1.X = marginX
                r1.Height = 25
                r1.Width = 40
                e.Graphics.DrawRectangle(ThinPen, System.Drawing.Rectangle.Truncate(r1))
                e.Graphics.DrawString("Nr. crt.", Font1, SolidBrush, r1, format)
                ' Den.
                r1.Y = marginY + 90
                ' With no rate column, its 112 width goes to the name column (142 + 112 = 254).
                ' The columns after it move right by 112, and the widths still total 750.
                r1.X = marginX + 40
                r1.Height = 25
                r1.Width = 254
                e.Graphics.DrawRectangle(ThinPen, System.Drawing.Rectangle.Truncate(r1))
                e.Graphics.DrawString("Denumirea produselor" & ControlChars.NewLine & "sau a serviciilor", Font1, SolidBrush, r1, format)
                ' U.M.
                r1.Y = marginY + 90
                r1.X = marginX + 294
                r1.Height = 25
                r1.Width = 40
                e.Graphics.DrawRectangle(ThinPen, System.Drawing.Rectangle.Truncate(r1))
                e.Graphics.DrawString("U.M.", Font1, SolidBrush, r1, format)
                ' Cant. int/fr.
                r1.Y = marginY + 90
                r1.X = marginX + 334
                r1.Height = 25
                r1.Width = 80
                e.Graphics.DrawRectangle(ThinPen, System.Drawing.Rectangle.Truncate(r1))
                e.Graphics.DrawString("Cantitatea", Font1, SolidBrush, r1, format)
                ' Pret uni
                r1.Y = marginY + 90
                r1.X = marginX + 414
                r1.Height = 25
                r1.Width = 112
                e.Graphics.DrawRectangle(ThinPen, System.Drawing.Rectangle.Truncate(r1))
                e.Graphics.DrawString("Preţ unitar" & ControlChars.NewLine & "(fără T.V.A.)", Font1, SolidBrush, r1, format)
                ' Valoare fara tva
                r1.Y = marginY + 90
                r1.X = marginX + 526
                r1.Height = 25
                r1.Width = 112
                e.Graphics.DrawRectangle(ThinPen, System.Drawing.Rectangle.Truncate(r1))
                e.Graphics.DrawString("Valoarea", Font1, SolidBrush, r1, format)
                ' Valoare tva (in LEI)
                r1.Y = marginY + 90
                r1.X = marginX + 638
                r1.Height = 25
                r1.Width = 112
                e.Graphics.DrawRectangle(ThinPen, System.Drawing.Rectangle.Truncate(r1))
                e.Graphics.DrawString("Valoarea T.V.A.", Font1, SolidBrush, r1, format)
                ' Linia cu numerotarea coloanelor
                ' nr crt
                r1.Y = marginY + 115
                r1.X = marginX
                r1.Height = 10
                r1.Width = 40
                e.Graphics.DrawRectangle(ThinPen, System.Drawing.Rectangle.Truncate(r1))
                e.Graphics.DrawString("0", Font2, SolidBrush, r1, format)
                ' Denumirea produselor
                r1.Y = marginY + 115
                r1.X = marginX + 40
                r1.Height = 10
                r1.Width = 254
                e.Graphics.DrawRectangle(ThinPen, System.Drawing.Rectangle.Truncate(r1))
                e.Graphics.DrawString("1", Font2, SolidBrush, r1, format)
                ' U.M.
                r1.Y = marginY + 115
                r1.X = marginX + 294
                r1.Height = 10
                r1.Width = 40
                e.Graphics.DrawRectangle(ThinPen, System.Drawing.Rectangle.Truncate(r1))
                e.Graphics.DrawString("2", Font2, SolidBrush, r1, format)
                ' Cantitatea
                r1.Y = marginY + 115
                r1.X = marginX + 334
                r1.Height = 10
                r1.Width = 80
                e.Graphics.DrawRectangle(ThinPen, System.Drawing.Rectangle.Truncate(r1))
                e.Graphics.DrawString("3", Font2, SolidBrush, r1, format)
                ' Pret
                r1.Y = marginY + 115
                r1.X = marginX + 414
                r1.Height = 10
                r1.Width = 112
                e.Graphics.DrawRectangle(ThinPen, System.Drawing.Rectangle.Truncate(r1))
                e.Graphics.DrawString("4", Font2, SolidBrush, r1, format)
                ' Valoarea
                r1.Y = marginY + 115
                r1.X = marginX + 526
                r1.Height = 10
                r1.Width = 112
                e.Graphics.DrawRectangle(ThinPen, System.Drawing.Rectangle.Truncate(r1))
                ' The column numbers skip 5, the rate column this layout leaves out, so value and
                ' VAT keep the numbers 6 and 7 they have in the per-rate layout.
                e.Graphics.DrawString("6 (3x4)", Font2, SolidBrush, r1, format)
                ' Valoarea T.V.A.
                r1.Y = marginY + 115
                r1.X = marginX + 638
                r1.Height = 10
                r1.Width = 112
                e.Graphics.DrawRectangle(ThinPen, System.Drawing.Rectangle.Truncate(r1))
                e.Graphics.DrawString("7", Font2, SolidBrush, r1, format)

                ' Liniile pentru continut
                ' nr. crt.
                Dim ht As Integer
                If sTmp <> "" Then
                    ht = 70
                Else : ht = 95
                End If
                r1.Y = marginY + 90 + 35
                r1.X = marginX
                r1.Height = ht
                r1.Width = 40
                e.Graphics.DrawRectangle(ThinPen, System.Drawing.Rectangle.Truncate(r1))
                ' Den.
                r1.Y = marginY + 90 + 35
                r1.X = marginX + 40
                r1.Height = ht
                r1.Width = 254
                e.Graphics.DrawRectangle(ThinPen, System.Drawing.Rectangle.Truncate(r1))
                ' U.M.
                r1.Y = marginY + 90 + 35
                r1.X = marginX + 294
                r1.Height = ht
                r1.Width = 40
                e.Graphics.DrawRectangle(ThinPen, System.Drawing.Rectangle.Truncate(r1))
                ' Cant. int/fr.
                r1.Y = marginY + 90 + 35
                r1.X = marginX + 334
                r1.Height = ht
                r1.Width = 80
                e.Graphics.DrawRectangle(ThinPen, System.Drawing.Rectangle.Truncate(r1))
                ' Pret uni
                r1.Y = marginY + 90 + 35
                r1.X = marginX + 414
                r1.Height = ht
                r1.Width = 112
                e.Graphics.DrawRectangle(ThinPen, System.Drawing.Rectangle.Truncate(r1))
                ' Valoare fara tva
                r1.Y = marginY + 90 + 35
                r1.X = marginX + 526
                r1.Height = ht
                r1.Width = 112
                e.Graphics.DrawRectangle(ThinPen, System.Drawing.Rectangle.Truncate(r1))
                ' Valoare TVA (in LEI)
                r1.Y = marginY + 90 + 35
                r1.X = marginX + 638
                r1.Height = ht
                r1.Width = 112
                e.Graphics.DrawRectangle(ThinPen, System.Drawing.Rectangle.Truncate(r1))

                '------------- loop linii tabel -------------------

                'Determina numar pagini si liniile pentru tabel
                Get_PS_Proforma(dgv.SelectedCells(31).Value.ToString)
                ' Rows take the same seven entries as in the per-rate layout. Here the rate entry
                ' is never printed.
                readIndex = 0
                Dim mytable() As String = CType(arr.ToArray(GetType(String)), String())
                Dim myrows As Integer = mytable.Length / 7
                ' Paging uses the same ht and rowHeight as the per-rate layout, so every layout
                ' breaks pages after the same rows.
                Dim nRanduriPePagina As Integer = Math.Max(1, Int(ht / rowHeight))
                Dim stareGrafica = e.Graphics.Save()
                e.Graphics.SetClip(New RectangleF(marginX, marginY + 90 + 35, 750, nRanduriPePagina * rowHeight))
                e.Graphics.TranslateTransform(0, -nPaginaCurenta * nRanduriPePagina * rowHeight)
                i = 1
                Do
                    '----Prima casuta
                    ' nr. crt.
                    format.Dispose()
                    format = New StringFormat(StringFormatFlags.NoClip)
                    format.Alignment = StringAlignment.Center
                    r1.Y = marginY + 90 + 35 + (i - 1) * rowHeight
                    r1.X = marginX
                    r1.Height = rowHeight
                    r1.Width = 40
                    e.Graphics.DrawString(i.ToString, Font1, SolidBrush, r1, format)
                    ' Den.
                    format.Dispose()
                    format = New StringFormat(StringFormatFlags.NoClip)
                    format.Alignment = StringAlignment.Near
                    r1.Y = marginY + 90 + 35 + (i - 1) * rowHeight
                    r1.X = marginX + 40
                    r1.Height = rowHeight
                    ' The name column is 254 wide here, so longer names fit on one line than in
                    ' the per-rate layout.
                    r1.Width = 254
                    e.Graphics.DrawString(mytable(readIndex), Font1, SolidBrush, r1, format)
                    readIndex = readIndex + 1
                    ' U.M.
                    format.Dispose()
                    format = New StringFormat(StringFormatFlags.NoClip)
                    format.Alignment = StringAlignment.Center
                    r1.Y = marginY + 90 + 35 + (i - 1) * rowHeight
                    r1.X = marginX + 294
                    r1.Height = rowHeight
                    r1.Width = 40
                    e.Graphics.DrawString(mytable(readIndex), Font1, SolidBrush, r1, format)
                    readIndex = readIndex + 1
                    ' Cant. int/fr.
                    r1.Y = marginY + 90 + 35 + (i - 1) * rowHeight
                    r1.X = marginX + 334
                    r1.Height = rowHeight
                    r1.Width = 80
                    e.Graphics.DrawString(mytable(readIndex), Font1, SolidBrush, r1, format)
                    readIndex = readIndex + 1
                    ' Pret unitar (fara TVA)
                    r1.Y = marginY + 90 + 35 + (i - 1) * rowHeight
                    r1.X = marginX + 414
                    r1.Height = rowHeight
                    r1.Width = 112
                    If dgv.SelectedCells(23).Value.ToString <> CDbl(1) Then
                        If TiparesteDoarInLEI = True Then
                            e.Graphics.DrawString((CDbl(mytable(readIndex)) * CDbl(dgv.SelectedCells(23).Value.ToString)).ToString(sZecimale), Font1, SolidBrush, r1, format)
                        Else
                            If TiparesteEchivalentaLEI = True Then
                                e.Graphics.DrawString((CDbl(mytable(readIndex))).ToString(sZecimale) & " " & dgv.SelectedCells(22).Value.ToString & ControlChars.NewLine & "[" & (CDbl(mytable(readIndex)) * CDbl(dgv.SelectedCells(23).Value.ToString)).ToString(sZecimale) & " LEI]", Font1, SolidBrush, r1, format)
                            Else
                                e.Graphics.DrawString((CDbl(mytable(readIndex))).ToString(sZecimale), Font1, SolidBrush, r1, format)
                            End If
                        End If
                    Else
                        e.Graphics.DrawString((CDbl(mytable(readIndex))).ToString(sZecimale), Font1, SolidBrush, r1, format)
                    End If
                    ' The +2 and -1 pair moves from the unit price (entry 3) straight to the value
                    ' (entry 4), passing over the rate entry that the other layout prints at this
                    ' point.
                    readIndex = readIndex + 2
                    readIndex = readIndex - 1
                    ' Pret total (fara TVA)
                    r1.Y = marginY + 90 + 35 + (i - 1) * rowHeight
                    r1.X = marginX + 526
                    r1.Height = rowHeight
                    r1.Width = 112
                    If dgv.SelectedCells(23).Value.ToString <> CDbl(1) Then
                        If TiparesteDoarInLEI = True Then
                            e.Graphics.DrawString((CDbl(mytable(readIndex)) * CDbl(dgv.SelectedCells(23).Value.ToString)).ToString(sZecimale), Font1, SolidBrush, r1, format)
                        Else
                            If TiparesteEchivalentaLEI = True Then
                                e.Graphics.DrawString((CDbl(mytable(readIndex))).ToString(sZecimale) & " " & dgv.SelectedCells(22).Value.ToString & ControlChars.NewLine & "[" & (CDbl(mytable(readIndex)) * CDbl(dgv.SelectedCells(23).Value.ToString)).ToString(sZecimale) & " LEI]", Font1, SolidBrush, r1, format)
                            Else
                                e.Graphics.DrawString((CDbl(mytable(readIndex))).ToString(sZecimale), Font1, SolidBrush, r1, format)
                            End If
                        End If
                    Else
                        e.Graphics.DrawString((CDbl(mytable(readIndex))).ToString(sZecimale), Font1, SolidBrush, r1, format)
                    End If
                    ' TotalValoare sums the stored values. The next two steps reach the VAT amount
                    ' at entry 6, and the +1 after it completes the seven-entry stride.
                    TotalValoare = TotalValoare + CDbl(mytable(readIndex))
                    readIndex = readIndex + 2
                    r1.Y = marginY + 90 + 35 + (i - 1) * rowHeight
                    r1.X = marginX + 638
                    r1.Height = rowHeight
                    r1.Width = 112
                    If dgv.SelectedCells(23).Value.ToString <> CDbl(1) Then
                        If TiparesteDoarInLEI = True Then
                            e.Graphics.DrawString((CDbl(mytable(readIndex)) * CDbl(dgv.SelectedCells(23).Value.ToString)).ToString(sZecimale), Font1, SolidBrush, r1, format)
                        Else
                            If TiparesteEchivalentaLEI = True Then
                                e.Graphics.DrawString((CDbl(mytable(readIndex))).ToString(sZecimale) & " " & dgv.SelectedCells(22).Value.ToString & ControlChars.NewLine & "[" & (CDbl(mytable(readIndex)) * CDbl(dgv.SelectedCells(23).Value.ToString)).ToString(sZecimale) & " LEI]", Font1, SolidBrush, r1, format)
                            Else
                                e.Graphics.DrawString((CDbl(mytable(readIndex))).ToString(sZecimale), Font1, SolidBrush, r1, format)
                            End If
                        End If
                    Else
                        e.Graphics.DrawString((CDbl(mytable(readIndex))).ToString(sZecimale), Font1, SolidBrush, r1, format)
                    End If
                    TotalTVA = TotalTVA + CDbl(mytable(readIndex))
                    readIndex = readIndex + 1

                    'Trage o linie de separare intre inregistrari
                    If obj.GetSetting("bLinieDespartitoare") <> "" Then
                        If obj.GetSetting("bLinieDespartitoare") = True Then
                            e.Graphics.DrawLine(ThinPen, marginX, marginY + 90 + 35 + (i - 1) * rowHeight, marginX + 750, marginY + 90 + 35 + (i - 1) * rowHeight)
                        End If
                    End If

                    i = i + 1
                    ' Like the per-rate loop, this runs over every row on every page, and the clip
                    ' hides the rows of other pages.
                    If i > myrows Then
                        OK = True
                    End If
                Loop Until OK = True
                e.Graphics.Restore(stareGrafica)
                e.HasMorePages = myrows > (nPaginaCurenta + 1) * nRanduriPePagina

                TotalPlata = TotalValoare + TotalTVA

                '-------------------------------------------------
                '------------- zona de semnaturi -----------------
                format.Alignment = StringAlignment.Near
                ' The note, signatures and totals are drawn on every page, not only the last, and
                ' always show the sums over all rows.
                If sTmp <> "" Then
                    r1.Y = marginY + footerTop - 25
                    r1.X = marginX
                    r1.Height = 25
                    r1.Width = 750
                    e.Graphics.DrawRectangle(ThinPen, System.Drawing.Rectangle.Truncate(r1))
                    e.Graphics.DrawString(sTmp, Font1, SolidBrush, r1, format)
                End If
                r1.Y = marginY + footerTop
                r1.X = marginX
                r1.Height = 100
                r1.Width = 140
                e.Graphics.DrawRectangle(ThinPen, System.Drawing.Rectangle.Truncate(r1))
                e.Graphics.DrawString("Semnătura şi ştampila furnizorului", Font1, SolidBrush, r1, format)
                If dgv.SelectedCells(24).Value.ToString <> "" Then
                    r1.Y = marginY + footerTop + 60
                    r1.X = marginX
                    r1.Height = 40
                    r1.Width = 100
                    e.Graphics.DrawString("Întocmit de:" & ControlChars.NewLine & _
                                          dgv.SelectedCells(24).Value.ToString & ControlChars.NewLine & _
                                          dgv.SelectedCells(25).Value.ToString & " seria " & _
                                          dgv.SelectedCells(26).Value.ToString & " nr. " & _
                                          dgv.SelectedCells(27).Value.ToString & " " & _
                                          "CNP: " & dgv.SelectedCells(28).Value.ToString, Font2, SolidBrush, r1, format)
                End If
                r1.Y = marginY + footerTop
                r1.X = marginX + 140
                r1.Height = 100
                r1.Width = 274
                e.Graphics.DrawRectangle(ThinPen, System.Drawing.Rectangle.Truncate(r1))
                If obj.GetSetting("bTiparesteInfoExpeditie") = "" OrElse obj.GetSetting("bTiparesteInfoExpeditie") = True Then
                    e.Graphics.DrawString("Date privind expediţia" & ControlChars.NewLine & _
                                          "Numele delegatului " & dgv.SelectedCells(11).Value.ToString & ControlChars.NewLine & _
                                           "B.I./C.I. seria " & dgv.SelectedCells(12).Value.ToString & " nr. " & dgv.SelectedCells(13).Value.ToString & ControlChars.NewLine & _
                                           "eliberat(ă) de " & dgv.SelectedCells(14).Value.ToString & ControlChars.NewLine & _
                                           "Mijlocul de transport " & dgv.SelectedCells(15).Value.ToString & " nr. " & dgv.SelectedCells(16).Value.ToString & ControlChars.NewLine & _
                                           "Expedierea s-a făcut în prezenţa noastră la" & ControlChars.NewLine & "data de " & dgv.SelectedCells(17).Value.ToString, Font1, SolidBrush, r1, format)
                End If
                'Coloanele finale
                ' Total
                r1.Y = marginY + footerTop
                r1.X = marginX + 414
                r1.Height = 50
                r1.Width = 112
                e.Graphics.DrawRectangle(ThinPen, System.Drawing.Rectangle.Truncate(r1))
                e.Graphics.DrawString("Total", Font1, SolidBrush, r1, format)
                ' Semnatura de primire
                r1.Y = marginY + footerTop + 50
                r1.X = marginX + 414
                r1.Height = 50
                r1.Width = 112
                e.Graphics.DrawRectangle(ThinPen, System.Drawing.Rectangle.Truncate(r1))
                e.Graphics.DrawString("Semnătura de primire", Font1, SolidBrush, r1, format)
                ' Pret vanzare fara TVA
                format.Alignment = StringAlignment.Center
                r1.Y = marginY + footerTop
                r1.X = marginX + 526
                r1.Height = 50
                r1.Width = 112
                e.Graphics.DrawRectangle(ThinPen, System.Drawing.Rectangle.Truncate(r1))
                If dgv.SelectedCells(23).Value.ToString <> CDbl(1) Then
                    If TiparesteDoarInLEI = True Then
                        e.Graphics.DrawString((TotalValoare * CDbl(dgv.SelectedCells(23).Value.ToString)).ToString(sZecimale), Font1, SolidBrush, r1, format)
                    Else
                        If TiparesteEchivalentaLEI = True Then
                            e.Graphics.DrawString(TotalValoare.ToString(sZecimale) & " " & dgv.SelectedCells(22).Value.ToString & ControlChars.NewLine & "[" & (TotalValoare * CDbl(dgv.SelectedCells(23).Value.ToString)).ToString(sZecimale) & " LEI]", Font1, SolidBrush, r1, format)
                        Else
                            e.Graphics.DrawString(TotalValoare.ToString(sZecimale), Font1, SolidBrush, r1, format)
                        End If
                    End If
                Else
                    e.Graphics.DrawString(TotalValoare.ToString(sZecimale), Font1, SolidBrush, r1, format)
                End If
                ' Pret tva
                r1.Y = marginY + footerTop
                r1.X = marginX + 638
                r1.Height = 50
                r1.Width = 112
                e.Graphics.DrawRectangle(ThinPen, System.Drawing.Rectangle.Truncate(r1))
                If dgv.SelectedCells(23).Value.ToString <> CDbl(1) Then
                    If TiparesteDoarInLEI = True Then
                        e.Graphics.DrawString((TotalTVA * CDbl(dgv.SelectedCells(23).Value.ToString)).ToString(sZecimale), Font1, SolidBrush, r1, format)
                    Else
                        If TiparesteEchivalentaLEI = True Then
                            e.Graphics.DrawString(TotalTVA.ToString(sZecimale) & " " & dgv.SelectedCells(22).Value.ToString & ControlChars.NewLine & "[" & (TotalTVA * CDbl(dgv.SelectedCells(23).Value.ToString)).ToString(sZecimale) & " LEI]", Font1, SolidBrush, r1, format)
                        Else
                            e.Graphics.DrawString(TotalTVA.ToString(sZecimale), Font1, SolidBrush, r1, format)
                        End If
                    End If
                Else
                    e.Graphics.DrawString(TotalTVA.ToString(sZecimale), Font1, SolidBrush, r1, format)
                End If
                ' Total de plata
                r1.Y = marginY + footerTop + 50
                r1.X = marginX + 526
                r1.Height = 50
                r1.Width = 224
                e.Graphics.DrawRectangle(ThinPen, System.Drawing.Rectangle.Truncate(r1))
                e.Graphics.DrawString("Total de plată (col. 6 + col. 7)", Font1, SolidBrush, r1, format)
                r1.Y = marginY + footerTop + 68
                r1.X = marginX + 526
                r1.Height = 30
                r1.Width = 224
                If dgv.SelectedCells(23).Value.ToString <> CDbl(1) Then
                    If TiparesteDoarInLEI = True Then
                        e.Graphics.DrawString((TotalPlata * CDbl(dgv.SelectedCells(23).Value.ToString)).ToString("#,##0.00"), FontT, SolidBrush, r1, format)
                    Else
                        If TiparesteEchivalentaLEI = True Then
                            e.Graphics.DrawString(TotalPlata.ToString("#,##0.00") & " " & dgv.SelectedCells(22).Value.ToString & ControlChars.NewLine & "[" & (TotalPlata * CDbl(dgv.SelectedCells(23).Value.ToString)).ToString("#,##0.00") & " LEI]", FontT, SolidBrush, r1, format)
                        Else
                            e.Graphics.DrawString(TotalPlata.ToString("#,##0.00"), FontT, SolidBrush, r1, format)
                        End If
                    End If
                Else
                    e.Graphics.DrawString(TotalPlata.ToString("#,##0.00"), FontT, SolidBrush, r1, format)
                End If
                format.Alignment = StringAlignment.Near
            End If


        Else       '------------ STILUL DE DOAR PROFORMA SUMA TOTALA --------------

            ' footerTop is the same 220 here, so the footer boxes keep their place, but the table
            ' has six columns instead of eight.
            footerTop = 220
            ' nr. Crt.
            r1.Y = marginY + 90
            r1.X = marginX
            r1.Height = 25
            r1.Width = 40
            e.Graphics.DrawRectangle(ThinPen, System.Drawing.Rectangle.Truncate(r1))
            e.Graphics.DrawString("Nr. crt.", Font1, SolidBrush, r1, format)
            ' Den.
            r1.Y = marginY + 90
            ' Dropping the rate and VAT columns widens the name column to 362 and the quantity
            ' column to 84: 40 + 362 + 40 + 84 + 112 + 112 = 750.
            r1.X = marginX + 40
            r1.Height = 25
            r1.Width = 362
            e.Graphics.DrawRectangle(ThinPen, System.Drawing.Rectangle.Truncate(r1))
            e.Graphics.DrawString("Denumirea produselor" & ControlChars.NewLine & "sau a serviciilor", Font1, SolidBrush, r1, format)
            ' U.M.
            r1.Y = marginY + 90
            r1.X = marginX + 402
            r1.Height = 25
            r1.Width = 40
            e.Graphics.DrawRectangle(ThinPen, System.Drawing.Rectangle.Truncate(r1))
            e.Graphics.DrawString("U.M.", Font1, SolidBrush, r1, format)
            ' Cant. int/fr.
            r1.Y = marginY + 90
            r1.X = marginX + 442
            r1.Height = 25
            r1.Width = 84
            e.Graphics.DrawRectangle(ThinPen, System.Drawing.Rectangle.Truncate(r1))
            e.Graphics.DrawString("Cantitatea", Font1, SolidBrush, r1, format)
            ' Pret uni
            r1.Y = marginY + 90
            r1.X = marginX + 526
            r1.Height = 25
            r1.Width = 112
            e.Graphics.DrawRectangle(ThinPen, System.Drawing.Rectangle.Truncate(r1))
            e.Graphics.DrawString("Preţ unitar", Font1, SolidBrush, r1, format)
            ' Valoare fara tva
            r1.Y = marginY + 90
            r1.X = marginX + 638
            r1.Height = 25
            r1.Width = 112
            e.Graphics.DrawRectangle(ThinPen, System.Drawing.Rectangle.Truncate(r1))
            e.Graphics.DrawString("Valoarea", Font1, SolidBrush, r1, format)

            ' Linia cu numerotarea coloanelor
            ' nr crt
            r1.Y = marginY + 115
            r1.X = marginX
            r1.Height = 10
            r1.Width = 40
            e.Graphics.DrawRectangle(ThinPen, System.Drawing.Rectangle.Truncate(r1))
            e.Graphics.DrawString("0", Font2, SolidBrush, r1, format)
            ' Denumirea produselor
            r1.Y = marginY + 115
            r1.X = marginX + 40
            r1.Height = 10
            r1.Width = 362
            e.Graphics.DrawRectangle(ThinPen, System.Drawing.Rectangle.Truncate(r1))
            e.Graphics.DrawString("1", Font2, SolidBrush, r1, format)
            ' U.M.
            r1.Y = marginY + 115
            r1.X = marginX + 402
            r1.Height = 10
            r1.Width = 40
            e.Graphics.DrawRectangle(ThinPen, System.Drawing.Rectangle.Truncate(r1))
            e.Graphics.DrawString("2", Font2, SolidBrush, r1, format)
            ' Cantitatea
            r1.Y = marginY + 115
            r1.X = marginX + 442
            r1.Height = 10
            r1.Width = 84
            e.Graphics.DrawRectangle(ThinPen, System.Drawing.Rectangle.Truncate(r1))
            e.Graphics.DrawString("3", Font2, SolidBrush, r1, format)
            ' Pret
            r1.Y = marginY + 115
            r1.X = marginX + 526
            r1.Height = 10
            r1.Width = 112
            e.Graphics.DrawRectangle(ThinPen, System.Drawing.Rectangle.Truncate(r1))
            e.Graphics.DrawString("4", Font2, SolidBrush, r1, format)
            ' Valoarea
            r1.Y = marginY + 115
            r1.X = marginX + 638
            r1.Height = 10
            r1.Width = 112
            e.Graphics.DrawRectangle(ThinPen, System.Drawing.Rectangle.Truncate(r1))
            ' The value column is numbered 5 here, since no VAT columns come before or after it.
            e.Graphics.DrawString("5 (3x4)", Font2, SolidBrush, r1, format)


            ' Liniile pentru continut
            ' nr. crt.
            Dim ht As Integer
            If sTmp <> "" Then
                ht = 70
            Else : ht = 95
            End If
            r1.Y = marginY + 90 + 35
            r1.X = marginX
            r1.Height = ht
            r1.Width = 40
            e.Graphics.DrawRectangle(ThinPen, System.Drawing.Rectangle.Truncate(r1))
            ' Den.
            r1.Y = marginY + 90 + 35
            r1.X = marginX + 40
            r1.Height = ht
            r1.Width = 362
            e.Graphics.DrawRectangle(ThinPen, System.Drawing.Rectangle.Truncate(r1))
            ' U.M.
            r1.Y = marginY + 90 + 35
            r1.X = marginX + 402
            r1.Height = ht
            r1.Width = 40
            e.Graphics.DrawRectangle(ThinPen, System.Drawing.Rectangle.Truncate(r1))
            ' Cant. int/fr.
            r1.Y = marginY + 90 + 35
            r1.X = marginX + 442
            r1.Height = ht
            r1.Width = 84
            e.Graphics.DrawRectangle(ThinPen, System.Drawing.Rectangle.Truncate(r1))
            ' Pret uni
            r1.Y = marginY + 90 + 35
            r1.X = marginX + 526
            r1.Height = ht
            r1.Width = 112
            e.Graphics.DrawRectangle(ThinPen, System.Drawing.Rectangle.Truncate(r1))
            ' Valoare
            r1.Y = marginY + 90 + 35
            r1.X = marginX + 638
            r1.Height = ht
            r1.Width = 112
            e.Graphics.DrawRectangle(ThinPen, System.Drawing.Rectangle.Truncate(r1))

            '------------- loop linii tabel -------------------

            'Determina numar pagini si liniile pentru tabel
            Get_PS_Proforma(dgv.SelectedCells(31).Value.ToString)
            readIndex = 0
            ' Rows still take seven entries each, but only five of them are printed.
            Dim mytable() As String = CType(arr.ToArray(GetType(String)), String())
            Dim myrows As Integer = mytable.Length / 7
            ' Paging works as in the VAT layouts, with the same clip and shift per page.
            Dim nRanduriPePagina As Integer = Math.Max(1, Int(ht / rowHeight))
            Dim stareGrafica = e.Graphics.Save()
            e.Graphics.SetClip(New RectangleF(marginX, marginY + 90 + 35, 750, nRanduriPePagina * rowHeight))
            e.Graphics.TranslateTransform(0, -nPaginaCurenta * nRanduriPePagina * rowHeight)
            i = 1
            Do
                '----Prima casuta
                ' nr. crt.
                format.Dispose()
                format = New StringFormat(StringFormatFlags.NoClip)
                format.Alignment = StringAlignment.Center
                r1.Y = marginY + 90 + 35 + (i - 1) * rowHeight
                r1.X = marginX
                r1.Height = rowHeight
                r1.Width = 40
                e.Graphics.DrawString(i.ToString, Font1, SolidBrush, r1, format)
                ' Den.
                format.Dispose()
                format = New StringFormat(StringFormatFlags.NoClip)
                format.Alignment = StringAlignment.Near
                r1.Y = marginY + 90 + 35 + (i - 1) * rowHeight
                r1.X = marginX + 40
                r1.Height = rowHeight
                r1.Width = 362
                e.Graphics.DrawString(mytable(readIndex), Font1, SolidBrush, r1, format)
                readIndex = readIndex + 1
                ' U.M.
                format.Dispose()
                format = New StringFormat(StringFormatFlags.NoClip)
                format.Alignment = StringAlignment.Center
                r1.Y = marginY + 90 + 35 + (i - 1) * rowHeight
                r1.X = marginX + 402
                r1.Height = rowHeight
                r1.Width = 40
                e.Graphics.DrawString(mytable(readIndex), Font1, SolidBrush, r1, format)
                readIndex = readIndex + 1
                ' Cant. int/fr.
                r1.Y = marginY + 90 + 35 + (i - 1) * rowHeight
                r1.X = marginX + 442
                r1.Height = rowHeight
                r1.Width = 84
                e.Graphics.DrawString(mytable(readIndex), Font1, SolidBrush, r1, format)
                readIndex = readIndex + 1
                ' Pret unitar (fara TVA)
                r1.Y = marginY + 90 + 35 + (i - 1) * rowHeight
                r1.X = marginX + 526
                r1.Height = rowHeight
                r1.Width = 112
                If dgv.SelectedCells(23).Value.ToString <> CDbl(1) Then
                    If TiparesteDoarInLEI = True Then
                        e.Graphics.DrawString((CDbl(mytable(readIndex)) * CDbl(dgv.SelectedCells(23).Value.ToString)).ToString(sZecimale), Font1, SolidBrush, r1, format)
                    Else
                        If TiparesteEchivalentaLEI = True Then
                            e.Graphics.DrawString((CDbl(mytable(readIndex))).ToString(sZecimale) & " " & dgv.SelectedCells(22).Value.ToString & ControlChars.NewLine & "[" & (CDbl(mytable(readIndex)) * CDbl(dgv.SelectedCells(23).Value.ToString)).ToString(sZecimale) & " LEI]", Font1, SolidBrush, r1, format)
                        Else
                            e.Graphics.DrawString((CDbl(mytable(readIndex))).ToString(sZecimale), Font1, SolidBrush, r1, format)
                        End If
                    End If
                Else
                    e.Graphics.DrawString((CDbl(mytable(readIndex))).ToString(sZecimale), Font1, SolidBrush, r1, format)
                End If
                ' Here the step after the unit price is +1, which reaches the value at entry 4
                ' directly.
                readIndex = readIndex + 1
                ' Pret total (fara TVA)
                r1.Y = marginY + 90 + 35 + (i - 1) * rowHeight
                r1.X = marginX + 638
                r1.Height = rowHeight
                r1.Width = 112
                If dgv.SelectedCells(23).Value.ToString <> CDbl(1) Then
                    If TiparesteDoarInLEI = True Then
                        e.Graphics.DrawString((CDbl(mytable(readIndex)) * CDbl(dgv.SelectedCells(23).Value.ToString)).ToString(sZecimale), Font1, SolidBrush, r1, format)
                    Else
                        If TiparesteEchivalentaLEI = True Then
                            e.Graphics.DrawString((CDbl(mytable(readIndex))).ToString(sZecimale) & " " & dgv.SelectedCells(22).Value.ToString & ControlChars.NewLine & "[" & (CDbl(mytable(readIndex)) * CDbl(dgv.SelectedCells(23).Value.ToString)).ToString(sZecimale) & " LEI]", Font1, SolidBrush, r1, format)
                        Else
                            e.Graphics.DrawString((CDbl(mytable(readIndex))).ToString(sZecimale), Font1, SolidBrush, r1, format)
                        End If
                    End If
                Else
                    e.Graphics.DrawString((CDbl(mytable(readIndex))).ToString(sZecimale), Font1, SolidBrush, r1, format)
                End If
                ' TotalValoare is the only total this layout accumulates, and it becomes the
                ' amount due.
                TotalValoare = TotalValoare + CDbl(mytable(readIndex))
                readIndex = readIndex + 1
                ' No VAT is added in this layout, so TotalTVA stays 0 and TotalPlata equals TotalValoare.
                TotalTVA = TotalTVA + 0
                ' After the value, the +1 above and this +2 pass over entries 5 and 6, the rate
                ' and VAT amount, to reach the next row's name at entry 7.
                readIndex = readIndex + 2

                'Trage o linie de separare intre inregistrari
                If obj.GetSetting("bLinieDespartitoare") <> "" Then
                    If obj.GetSetting("bLinieDespartitoare") = True Then
                        e.Graphics.DrawLine(ThinPen, marginX, marginY + 90 + 35 + (i - 1) * rowHeight, marginX + 750, marginY + 90 + 35 + (i - 1) * rowHeight)
                    End If
                End If

                i = i + 1
                If i > myrows Then
                    OK = True
                End If
            Loop Until OK = True
            e.Graphics.Restore(stareGrafica)
            ' Same page test as the VAT layouts: another page is requested while rows remain after
            ' this page's slots.
            e.HasMorePages = myrows > (nPaginaCurenta + 1) * nRanduriPePagina

            TotalPlata = TotalValoare + TotalTVA

            '-------------------------------------------------
            '------------- zona de semnaturi -----------------
            format.Alignment = StringAlignment.Near
            If sTmp <> "" Then
                r1.Y = marginY + footerTop - 25
                r1.X = marginX
                r1.Height = 25
                r1.Width = 750
                e.Graphics.DrawRectangle(ThinPen, System.Drawing.Rectangle.Truncate(r1))
                e.Graphics.DrawString(sTmp, Font1, SolidBrush, r1, format)
            End If
            r1.Y = marginY + footerTop
            r1.X = marginX
            r1.Height = 100
            r1.Width = 140
            e.Graphics.DrawRectangle(ThinPen, System.Drawing.Rectangle.Truncate(r1))
            e.Graphics.DrawString("Semnătura şi ştampila furnizorului", Font1, SolidBrush, r1, format)
            If dgv.SelectedCells(24).Value.ToString <> "" Then
                r1.Y = marginY + footerTop + 60
                r1.X = marginX
                r1.Height = 40
                r1.Width = 100
                e.Graphics.DrawString("Întocmit de:" & ControlChars.NewLine & _
                                      dgv.SelectedCells(24).Value.ToString & ControlChars.NewLine & _
                                      dgv.SelectedCells(25).Value.ToString & " seria " & _
                                      dgv.SelectedCells(26).Value.ToString & " nr. " & _
                                      dgv.SelectedCells(27).Value.ToString & " " & _
                                      "CNP: " & dgv.SelectedCells(28).Value.ToString, Font2, SolidBrush, r1, format)
            End If
            r1.Y = marginY + footerTop
            r1.X = marginX + 140
            r1.Height = 100
            r1.Width = 274
            e.Graphics.DrawRectangle(ThinPen, System.Drawing.Rectangle.Truncate(r1))
            If obj.GetSetting("bTiparesteInfoExpeditie") = "" OrElse obj.GetSetting("bTiparesteInfoExpeditie") = True Then
                e.Graphics.DrawString("Date privind expediţia" & ControlChars.NewLine & _
                                      "Numele delegatului " & dgv.SelectedCells(11).Value.ToString & ControlChars.NewLine & _
                                       "B.I./C.I. seria " & dgv.SelectedCells(12).Value.ToString & " nr. " & dgv.SelectedCells(13).Value.ToString & ControlChars.NewLine & _
                                       "eliberat(ă) de " & dgv.SelectedCells(14).Value.ToString & ControlChars.NewLine & _
                                       "Mijlocul de transport " & dgv.SelectedCells(15).Value.ToString & " nr. " & dgv.SelectedCells(16).Value.ToString & ControlChars.NewLine & _
                                       "Expedierea s-a făcut în prezenţa noastră la" & ControlChars.NewLine & "data de " & dgv.SelectedCells(17).Value.ToString, Font1, SolidBrush, r1, format)
            End If
            'Coloanele finale
            ' Semnatura de primire
            r1.Y = marginY + footerTop
            ' With no VAT total, the receipt signature takes the full 100 height and both middle
            ' columns, 224 wide from +414. The total due occupies only the last column.
            r1.X = marginX + 414
            r1.Height = 100
            r1.Width = 224
            e.Graphics.DrawRectangle(ThinPen, System.Drawing.Rectangle.Truncate(r1))
            e.Graphics.DrawString("Semnătura de primire", Font1, SolidBrush, r1, format)
            ' Total de plata
            format.Alignment = StringAlignment.Center
            ' The label and amount of the total due share the last column: the label at the top of
            ' the 100-high box, and the amount 20 lower in a 48-high box.
            r1.Y = marginY + footerTop
            r1.X = marginX + 638
            r1.Height = 100
            r1.Width = 112
            e.Graphics.DrawRectangle(ThinPen, System.Drawing.Rectangle.Truncate(r1))
            e.Graphics.DrawString("Total de plată", Font1, SolidBrush, r1, format)
            r1.Y = marginY + footerTop + 20
            r1.X = marginX + 638
            r1.Height = 48
            r1.Width = 112
            ' The amount due follows the same rate and flag rules as the line amounts, in bold 8
            ' pt with two decimals and thousands grouping.
            If dgv.SelectedCells(23).Value.ToString <> CDbl(1) Then
                If TiparesteDoarInLEI = True Then
                    e.Graphics.DrawString((TotalPlata * CDbl(dgv.SelectedCells(23).Value.ToString)).ToString("#,##0.00"), FontT, SolidBrush, r1, format)
                Else
                    If TiparesteEchivalentaLEI = True Then
                        e.Graphics.DrawString(TotalPlata.ToString("#,##0.00") & " " & dgv.SelectedCells(22).Value.ToString & ControlChars.NewLine & "[" & (TotalPlata * CDbl(dgv.SelectedCells(23).Value.ToString)).ToString("#,##0.00") & " LEI]", FontT, SolidBrush, r1, format)
                    Else
                        e.Graphics.DrawString(TotalPlata.ToString("#,##0.00"), FontT, SolidBrush, r1, format)
                    End If
                End If
            Else
                e.Graphics.DrawString(TotalPlata.ToString("#,##0.00"), FontT, SolidBrush, r1, format)
            End If
            format.Alignment = StringAlignment.Near

        End If

        ' The closing line is drawn after whichever layout ran. It is right-aligned just below the
        ' 100-high signature zone at footerTop + 100, in 6 pt.
        format.Alignment = StringAlignment.Far
        r1.Y = marginY + footerTop + 100
        r1.X = marginX + 580
        r1.Height = 10
        r1.Width = 170
        e.Graphics.DrawString("Tipărit cu pelvoDor PRO", Font2, SolidBrush, r1, format)

        ' Brush, pen, fonts and the last StringFormat were all created in this call, so they are
        ' released here before the next page creates its own.
        SolidBrush.Dispose()
        ThinPen.Dispose()
        FontH.Dispose()
        FontT.Dispose()
        Font1.Dispose()
        Font2.Dispose()
        format.Dispose()
        ' The status bar shows the page count once the last page is drawn.
        nPaginaCurenta += 1
        ToolStripStatusLabel2.Text = "Număr de pagini: " & nPaginaCurenta

    End Sub

#End Region

End Class
