''' <summary>
''' Print preview of the proforma selected in frmMain.DataGridView2. The same PrintPage handler
''' feeds both the preview control and the printer, and it draws one page each time; item rows
''' that do not fit in the item box continue on the next pages.
''' </summary>
Public Class frmProformaTipA5

    ' Page being drawn, from 0. Each page repeats the whole form and shows its own share of rows.
    Private nPaginaCurenta As Integer

    ' -----------------------------------------------------------------------------------
    ' [frmProformaTipA5] - Proforma A5 pentru Z1 cu/fara TVA mixt
    ' -----------------------------------------------------------------------------------

    Private Sub frmProformaTipA5_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Disposing here releases the form and the components it owns, such as the print document
        ' and the preview, as soon as closing starts. A closed instance cannot be shown again, so
        ' each preview needs a new frmProformaTipA5.
        Me.Dispose()
    End Sub

    ''' <summary>
    ''' Load puts the preview and the status strip into one matching starting state: zoom factor 1,
    ''' shown as 100%, and page 1.
    ''' </summary>
    Private Sub frmProformaTipA5_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Zoom is a scale factor where 1 means 100%. Every zoom handler below pairs a factor with
        ' the text it writes to ToolStripStatusLabel3, so a change to one must be made to the
        ' other.
        PrintPreviewControl1.Zoom = 1
        ToolStripStatusLabel3.Text = "Zoom: 100%"
        ToolStripStatusLabel1.Text = "Pagina curentă: 1"
        ' The Integer 1 is implicitly converted to the string "1". DocumentName is the job name
        ' that a print spooler or print status dialog shows.
        PrintDocument1.DocumentName = 1
    End Sub

    Private Sub frmProformaTipA5_Resize(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Resize
        ' Each of the three status labels gets 205/640 of the form width, so together they take
        ' 615/640 of it. At a width of 640 each label is 205; at 800 the quotient 256.25 is
        ' rounded to 256 when it is assigned to the Integer Width.
        ToolStripStatusLabel1.Width = Me.Width * 205 / 640
        ToolStripStatusLabel2.Width = Me.Width * 205 / 640
        ToolStripStatusLabel3.Width = Me.Width * 205 / 640
    End Sub

    ''' <summary>
    ''' Sends the same document the preview shows to the printer chosen in the dialog. Nothing is
    ''' printed if the dialog is cancelled.
    ''' </summary>
    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        ' Only whole-document printing is offered: no page ranges, no selection, no print to file
        ' and no collation.
        PrintDialog1.PrinterSettings.Collate = False
        PrintDialog1.AllowPrintToFile = False
        PrintDialog1.AllowSelection = False
        PrintDialog1.AllowSomePages = False
        ' The dialog edits the PrinterSettings of PrintDocument1, so it opens on the document's
        ' current printer.
        PrintDialog1.Document = PrintDocument1
        If PrintDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
            ' Copying the chosen settings back makes Print use the printer and copy count picked
            ' in the dialog.
            PrintDocument1.PrinterSettings = PrintDialog1.PrinterSettings
            ' Mono's preview control leaves its own controller on the document, so printing goes
            ' through a standard one and the document is handed back to the preview afterwards.
            PrintDocument1.PrintController = New ControlerTiparire()
            ' Print raises BeginPrint, which resets the page counter to 0, and then raises
            ' PrintPage until a page sets HasMorePages to False. The printer therefore gets the
            ' same row split as the preview, as long as the settings and the grid selection have
            ' not changed in between.
            PrintDocument1.Print()
            PrintPreviewControl1.Document = PrintDocument1
        End If
    End Sub

    ''' <summary>
    ''' AutoZoom lets the control choose the scale from its own size. The status text reads Auto
    ''' because no fixed percentage applies.
    ''' </summary>
    Private Sub LătimeaPaginiiToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LătimeaPaginiiToolStripMenuItem.Click
        PrintPreviewControl1.AutoZoom = True
        ToolStripStatusLabel3.Text = "Zoom: Auto"
    End Sub

    ''' <summary>
    ''' Factor 4, shown as 400%.
    ''' </summary>
    Private Sub ToolStripMenuItem6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem6.Click
        PrintPreviewControl1.Zoom = 4
        ToolStripStatusLabel3.Text = "Zoom: 400%"
    End Sub

    ''' <summary>
    ''' Factor 2, shown as 200%.
    ''' </summary>
    Private Sub ToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem2.Click
        PrintPreviewControl1.Zoom = 2
        ToolStripStatusLabel3.Text = "Zoom: 200%"
    End Sub

    ''' <summary>
    ''' Factor 1, the same state Load sets.
    ''' </summary>
    Private Sub ToolStripMenuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem3.Click
        PrintPreviewControl1.Zoom = 1
        ToolStripStatusLabel3.Text = "Zoom: 100%"
    End Sub

    ''' <summary>
    ''' Factor 0.5, shown as 50%.
    ''' </summary>
    Private Sub ToolStripMenuItem4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem4.Click
        PrintPreviewControl1.Zoom = 0.5
        ToolStripStatusLabel3.Text = "Zoom: 50%"
    End Sub

    ''' <summary>
    ''' Factor 0.25, shown as 25%.
    ''' </summary>
    Private Sub ToolStripMenuItem5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem5.Click
        PrintPreviewControl1.Zoom = 0.25
        ToolStripStatusLabel3.Text = "Zoom: 25%"
    End Sub

    Private Sub ToolStripButton6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton6.Click
        ' Opens the help source named by HelpProvider1.HelpNamespace, with this form as the parent
        ' window.
        Help.ShowHelp(Me, HelpProvider1.HelpNamespace)
    End Sub

    Private Sub ToolStripButton7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton7.Click
        ' Close raises FormClosing, and its handler disposes the form.
        Me.Close()
    End Sub

    ''' <summary>
    ''' BeginPrint fires once for each run of the document, before that run's first PrintPage, both
    ''' when the preview renders and when Print is called.
    ''' </summary>
    Private Sub PrintDocument1_BeginPrint(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintEventArgs) Handles PrintDocument1.BeginPrint
        ' The preview and the printer each run the document from its first page.
        nPaginaCurenta = 0
    End Sub

    ' functia de printare
    Private Sub PrintDocument1_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument1.PrintPage

        ' Every box and string on the page sits at a fixed offset from lx and ty. PrintPage
        ' graphics default to hundredths of an inch, so this margin is 0.35 inch. The form is 750
        ' units wide and spans x from 35 to 785. The credit line at the bottom ends at y 35 + 345
        ' + 110 = 490.
        Dim lx As Single = 35              ' left X coordinate for the page (PB)
        Dim ty As Single = 35              ' top Y coordinate for the page (PB)
        Dim sMonedaNationala As String = ""
        ' Loop counter shared by the three table layouts. It also supplies the printed row number,
        ' so numbering runs on across pages.
        Dim i As Integer
        Dim iCrt As Integer = 1
        ' Height of one item row in page units. It sets each row's cell rectangles, the clip
        ' height and the number of rows per page.
        Dim nInaltimeLinie As Byte
        Dim sDataScadenta As String = ""
        Dim sInfoFirma As String = ""
        ' Every proforma field is read by position from SelectedCells of this grid on frmMain: 0
        ' number, 1 date, 3 due date, 4 to 10 buyer, 11 to 17 dispatch data, 21 extra text under
        ' the due date, 22 currency name, 23 exchange rate, 24 to 28 the prepared-by block, and 31
        ' the key given to the VAT tests. The cells are read again for every page.
        Dim dgvFacturi As DataGridView = frmMain.DataGridView2
        ' Settings are looked up through AppSettings with the PrivateFile configuration each time
        ' PrintPage runs. A changed setting therefore appears from the next page or the next
        ' rendering onward.
        Dim AppStg As New AppSettings(AppSettings.Config.PrivateFile)

        ' fonturi si culori de tiparire
        Dim titleFont As New Font("Arial", 10, FontStyle.Bold, GraphicsUnit.Point)
        ' The 8 pt bold font is used only for the amount to pay; the 10 pt bold font above it is
        ' used for the title.
        Dim secondaryTitleFont As New Font("Arial", 8, FontStyle.Bold, GraphicsUnit.Point)
        ' 7 pt is the body font used for almost all text.
        Dim standardFont As New Font("Arial", 7, FontStyle.Regular, GraphicsUnit.Point)
        ' 6 pt is used for the column number row, the prepared-by block and the credit line.
        Dim standardFont_2 As New Font("Arial", 6, FontStyle.Regular, GraphicsUnit.Point)

        ' numarul de linii de text
        If AppStg.GetSetting("nNumarLiniiText") = "" Then
            ' The setting is a count of text lines per item row, and each line takes 12 units.
            ' With no setting a row holds two lines, or 24 units.
            nInaltimeLinie = 24
        Else
            ' Val reads the leading number in the stored text, so "3" gives rows 36 units tall.
            nInaltimeLinie = Val(AppStg.GetSetting("nNumarLiniiText")) * 12
        End If

        ' culoarea setata pentru tiparirea layout-ului facturii
        Dim myBrush As SolidBrush
        ' An empty setting prints text in black. Otherwise the stored text is converted to an
        ' Integer ARGB value, so "-16777216" is opaque black and "-65536" is opaque red.
        If AppStg.GetSetting("nCuloareTextFactura") = "" Then
            myBrush = New SolidBrush(Color.Black)
        Else
            myBrush = New SolidBrush(Color.FromArgb(AppStg.GetSetting("nCuloareTextFactura")))
        End If

        ' culoarea setata pentru tiparirea liniilor din layout-ul facturii
        Dim myLinePen As Pen
        ' The same rule applies to the pen that draws every frame, cell border and separator line.
        If AppStg.GetSetting("nCuloareLiniiFactura") = "" Then
            myLinePen = New Pen(Color.Black)
        Else
            myLinePen = New Pen(Color.FromArgb(AppStg.GetSetting("nCuloareLiniiFactura")))
        End If

        ' standardStringFormat
        Dim myStringFormat As New StringFormat(StringFormatFlags.NoClip)
        ' NoClip lets text run past its layout rectangle instead of being cut at its edge; the
        ' Graphics clip set for the item rows still applies on top of it. With no hotkey prefix,
        ' an ampersand in a name prints as itself instead of being taken as an underline marker.
        myStringFormat.HotkeyPrefix = Drawing.Text.HotkeyPrefix.None

        ' When this is on, the header always says LEI. Each amount is multiplied by the exchange
        ' rate whenever that rate is not 1.
        Dim bTiparesteDoarInLEI As Boolean
        If AppStg.GetSetting("bTiparesteDoarInLEI") = "" Then
            bTiparesteDoarInLEI = False
        Else
            ' The stored text is converted as CBool would convert it, so "True" and "False" are
            ' accepted in any letter case.
            bTiparesteDoarInLEI = AppStg.GetSetting("bTiparesteDoarInLEI")
        End If

        ' This takes effect only when the rate is not 1 and the LEI-only option is off. Each
        ' amount then shows in the proforma currency, with its LEI value in brackets on a second
        ' line, and the header shows the rate.
        Dim bTiparesteEchivalentaLEI As Boolean
        If AppStg.GetSetting("bTiparesteEchivalentaLEI") = "" Then
            bTiparesteEchivalentaLEI = False
        Else
            bTiparesteEchivalentaLEI = AppStg.GetSetting("bTiparesteEchivalentaLEI")
        End If


        ' chenar cap tabel
        Dim rect1 As New RectangleF(lx, ty, 750, 170)
        ' Outer frame of the header band, 750 by 170 starting at (35, 35). The supplier block,
        ' title and buyer block are laid out inside it. Truncate drops fractional parts, and these
        ' whole-number coordinates have none.
        e.Graphics.DrawRectangle(myLinePen, Rectangle.Truncate(rect1))

        ' informatii firma
        myStringFormat.Alignment = StringAlignment.Near
        ' When bDemoVersion is set, the supplier name is read through InfoFirma and tagged DEMO;
        ' otherwise the shared sDenumireFirma is used.
        If bDemoVersion Then
            sInfoFirma = "Furnizor: " & InfoFirma.Get_InfoFirma("Denumire") & " DEMO"
        Else
            sInfoFirma = "Furnizor: " & sDenumireFirma
        End If
        ' Each field is appended on its own line in a fixed order, so the block grows downward
        ' inside its box.
        sInfoFirma = sInfoFirma & vbNewLine & "Nr. Reg. Com.: " & InfoFirma.Get_InfoFirma("NrRegCom")
        sInfoFirma = sInfoFirma & vbNewLine & "C.I.F. / C.N.P.: " & InfoFirma.Get_InfoFirma("CIF_CNP")
        sInfoFirma = sInfoFirma & vbNewLine & "Sediul: " & InfoFirma.Get_InfoFirma("Sediul")
        sInfoFirma = sInfoFirma & vbNewLine & "Judeţul: " & InfoFirma.Get_InfoFirma("Judetul")
        ' The first account always gets a line. Its currency appears in brackets only when Valuta1
        ' is filled, giving "IBAN (EUR): ..." rather than "IBAN: ...".
        If InfoFirma.Get_InfoFirma("Valuta1") <> "" Then
            sInfoFirma = sInfoFirma & vbNewLine & "IBAN (" & InfoFirma.Get_InfoFirma("Valuta1") & "): " & InfoFirma.Get_InfoFirma("ContIBAN1")
        Else
            sInfoFirma = sInfoFirma & vbNewLine & "IBAN: " & InfoFirma.Get_InfoFirma("ContIBAN1")
        End If
        ' Bank of the first account. This line is printed even when the field is empty.
        sInfoFirma = sInfoFirma & vbNewLine & "Banca: " & InfoFirma.Get_InfoFirma("Banca1")
        ' cont IBAN 2
        If InfoFirma.Get_InfoFirma("ContIBAN2") <> "" Then
            ' The second and third accounts, with their banks, appear only when their IBAN field
            ' is filled. An empty currency just drops the brackets, as it does for the first
            ' account.
            If InfoFirma.Get_InfoFirma("Valuta2") <> "" Then
                sInfoFirma = sInfoFirma & vbNewLine & "IBAN (" & InfoFirma.Get_InfoFirma("Valuta2") & "): " & InfoFirma.Get_InfoFirma("ContIBAN2")
            Else
                sInfoFirma = sInfoFirma & vbNewLine & "IBAN: " & InfoFirma.Get_InfoFirma("ContIBAN2")
            End If
            sInfoFirma = sInfoFirma & vbNewLine & "Banca: " & InfoFirma.Get_InfoFirma("Banca2")
        End If
        ' cont IBAN 3
        If InfoFirma.Get_InfoFirma("ContIBAN3") <> "" Then
            ' Same rule as for the second account, using the third set of fields.
            If InfoFirma.Get_InfoFirma("Valuta3") <> "" Then
                sInfoFirma = sInfoFirma & vbNewLine & "IBAN (" & InfoFirma.Get_InfoFirma("Valuta3") & "): " & InfoFirma.Get_InfoFirma("ContIBAN3")
            Else
                sInfoFirma = sInfoFirma & vbNewLine & "IBAN: " & InfoFirma.Get_InfoFirma("ContIBAN3")
            End If
            sInfoFirma = sInfoFirma & vbNewLine & "Banca: " & InfoFirma.Get_InfoFirma("Banca3")
        End If
        ' Share capital always gets a labelled line. The work point gets one only when it is
        ' filled.
        sInfoFirma = sInfoFirma & vbNewLine & "Capital social: " & InfoFirma.Get_InfoFirma("CapitalSocial")
        If InfoFirma.Get_InfoFirma("PunctDeLucru") <> "" Then
            sInfoFirma = sInfoFirma & vbNewLine & "Punct de lucru: " & InfoFirma.Get_InfoFirma("PunctDeLucru")
        End If
        ' Free text is added last with no label. When it is empty, the block ends with a blank
        ' line.
        sInfoFirma = sInfoFirma & vbNewLine & InfoFirma.Get_InfoFirma("AlteInformatii")

        ' The supplier text wraps at 260 units. Because of NoClip, lines beyond the 170-unit
        ' height are still drawn and run below the header frame.
        rect1 = New RectangleF(lx, ty, 260, 170)
        ' The alignment was set to Near just above. The alignment is a property of the one shared
        ' StringFormat, so every DrawString inherits whichever value was set last.
        e.Graphics.DrawString(sInfoFirma, standardFont, myBrush, rect1, myStringFormat)

        ' siglele firmei
        e.Graphics.DrawImage(InfoFirma.GetImageFromDatabase("Sigla"), New RectangleF(lx + 270, ty + 5, 210, 80))

        ' The title is centred in the middle column, x 305 to 515, at y 125 to 145, under the logo
        ' that fills y 40 to 120.
        myStringFormat.Alignment = StringAlignment.Center
        ' The demo flag changes only the title text. The box position is the same in both cases.
        If bDemoVersion Then
            rect1 = New RectangleF(lx + 270, ty + 90, 210, 20)
            e.Graphics.DrawString("PROFORMĂ DEMO", titleFont, myBrush, rect1, myStringFormat)
        Else
            rect1 = New RectangleF(lx + 270, ty + 90, 210, 20)
            e.Graphics.DrawString("FACTURĂ PROFORMĂ", titleFont, myBrush, rect1, myStringFormat)
        End If

        myStringFormat.Alignment = StringAlignment.Near
        ' Number and date box at y 155 to 185, framed and left-aligned inside the header's middle
        ' column.
        rect1 = New RectangleF(lx + 270, ty + 120, 210, 30)
        e.Graphics.DrawRectangle(myLinePen, Rectangle.Truncate(rect1))
        ' The date is formatted with "dd.MM.yyyy": a zero-padded day and month and a four-digit
        ' year, joined by dots.
        e.Graphics.DrawString("Număr: " & dgvFacturi.SelectedCells(0).Value.ToString & vbNewLine & _
            "Data (ziua, luna, anul): " & Format(dgvFacturi.SelectedCells(1).Value, "dd.MM.yyyy"), _
            standardFont, myBrush, rect1, myStringFormat)

        myStringFormat.Alignment = StringAlignment.Near
        ' The buyer block fills the right column, x 525 to 785. It is 160 tall, so it stops just
        ' above the currency line drawn at y 193.
        rect1 = New RectangleF(lx + 490, ty, 260, 160)
        ' In demo mode only the buyer name gets the DEMO tag. The other six lines are identical in
        ' both cases.
        If bDemoVersion Then
            e.Graphics.DrawString("Cumpărător: " & dgvFacturi.SelectedCells(4).Value.ToString & " DEMO" & vbNewLine & _
            "Nr. Reg. Com.: " & dgvFacturi.SelectedCells(5).Value.ToString & vbNewLine & _
            "C.I.F./C.N.P.: " & dgvFacturi.SelectedCells(6).Value.ToString & vbNewLine & _
            "Sediul: " & dgvFacturi.SelectedCells(7).Value.ToString & vbNewLine & _
            "Judeţul: " & dgvFacturi.SelectedCells(8).Value.ToString & vbNewLine & _
            "IBAN: " & dgvFacturi.SelectedCells(9).Value.ToString & vbNewLine & _
            "Banca: " & dgvFacturi.SelectedCells(10).Value.ToString, _
            standardFont, myBrush, rect1, myStringFormat)
        Else
            e.Graphics.DrawString("Cumpărător: " & dgvFacturi.SelectedCells(4).Value.ToString & vbNewLine & _
            "Nr. Reg. Com.: " & dgvFacturi.SelectedCells(5).Value.ToString & vbNewLine & _
            "C.I.F./C.N.P.: " & dgvFacturi.SelectedCells(6).Value.ToString & vbNewLine & _
            "Sediul: " & dgvFacturi.SelectedCells(7).Value.ToString & vbNewLine & _
            "Judeţul: " & dgvFacturi.SelectedCells(8).Value.ToString & vbNewLine & _
            "IBAN: " & dgvFacturi.SelectedCells(9).Value.ToString & vbNewLine & _
            "Banca: " & dgvFacturi.SelectedCells(10).Value.ToString, _
            standardFont, myBrush, rect1, myStringFormat)
        End If

        myStringFormat.Alignment = StringAlignment.Far
        ' The currency line is right-aligned in x 607 to 785 at y 193 to 202, the last few units
        ' inside the header frame.
        rect1 = New RectangleF(lx + 572, ty + 158, 178, 9)
        ' LEI-only mode labels the currency LEI for any rate, matching the converted amounts in
        ' the table.
        If bTiparesteDoarInLEI = True Then
            e.Graphics.DrawString("Monedă: LEI", standardFont, myBrush, rect1, myStringFormat)
        Else
            ' Comparing the text with the number 1 converts the text to a Double under the current
            ' culture. Only text worth exactly 1 is treated as national currency.
            If dgvFacturi.SelectedCells(23).Value.ToString <> 1 Then
                If bTiparesteEchivalentaLEI = True Then
                    ' With the equivalence option, currency X at a rate of 4.9 gives "Monedă: X (1
                    ' X = 4.9 LEI)".
                    e.Graphics.DrawString("Monedă: " & dgvFacturi.SelectedCells(22).Value.ToString & " (1 " & dgvFacturi.SelectedCells(22).Value.ToString & " = " & dgvFacturi.SelectedCells(23).Value.ToString & " LEI)", standardFont, myBrush, rect1, myStringFormat)
                Else
                    e.Graphics.DrawString("Monedă: " & dgvFacturi.SelectedCells(22).Value.ToString, standardFont, myBrush, rect1, myStringFormat)
                End If
            Else
                ' A rate of 1 shows only the currency name, whatever the options say.
                e.Graphics.DrawString("Monedă: " & dgvFacturi.SelectedCells(22).Value.ToString, standardFont, myBrush, rect1, myStringFormat)
            End If
        End If

        ' Fundal factura
        e.Graphics.DrawImage(InfoFirma.GetImageFromDatabase("Fundal"), New RectangleF(lx + 158, ty + 210, 435, 130))

        ' data scadenta
        If dgvFacturi.SelectedCells(3).Value.ToString <> "" Then
            ' Built only when cell 3 has text. It ends with a line break so the cell 21 text can
            ' follow on the next line.
            sDataScadenta = "Data scadentă: " & Format(dgvFacturi.SelectedCells(3).Value, "dd.MM.yyyy") & vbNewLine
        End If

        ' moneda
        If dgvFacturi.SelectedCells(21).Value.ToString <> "" Then
            ' The cell 21 text is appended even when there is no due date. If either cell has
            ' text, sDataScadenta is non-empty. That shortens the item body and adds the box above
            ' the footer.
            sDataScadenta = sDataScadenta & dgvFacturi.SelectedCells(21).Value.ToString
        End If

        ' Top of the footer, measured from ty. All three layouts set it to 345, so the footer
        ' starts at y 380.
        Dim ts1 As Integer       ' coordonata y pentru tabelul cu articolele facturii
        ' Position in ArticlesArray, which holds seven entries per article. Each layout steps it
        ' forward and back to read an article's entries out of storage order.
        Dim Aici As Integer      ' index pentru iterarea in vectorul de articole
        ' Running sums in the proforma currency. They are converted to LEI only when printed.
        Dim TotalFaraTVA As Double = 0
        Dim ValoareTVA As Double = 0
        ' Amount to pay, taken after the loop as the sum of the two totals above.
        Dim SumaTotal As Double = 0

        ' chenar tabel cu articole
        myStringFormat.Alignment = StringAlignment.Center

        ' Cell 31 picks one of three layouts. If both tests are False, the table has eight columns
        ' with a VAT rate on each row. A single VAT rate gives seven columns, with the rate
        ' printed in the header. The non-payer case gives six columns and no VAT. In each layout
        ' the column widths add up to 750; here 40+142+40+80+112+112+112+112.
        If IsNeplatitorTVA_Proforma(dgvFacturi.SelectedCells(31).Value.ToString) = False Then ' daca firma NU este neplatitoare de TVA

            ' Mixed-rate layout: every row shows its own VAT rate, and the footer shows separate
            ' totals for value and VAT.
            If IsCotaUnicaTVA_Proforma(dgvFacturi.SelectedCells(31).Value.ToString) = False Then ' firma cu TVA mixt

                ' With ts1 = 345, the table header takes y 205 to 230, the column number row 230
                ' to 240, the body 240 to 380 and the footer 380 to 480. The stamp image is placed
                ' 36 units above the footer, at y 344 to 480, and is drawn before any borders so
                ' the lines print over it.
                ts1 = 345

                ' semnatura si stampila
                e.Graphics.DrawImage(InfoFirma.GetImageFromDatabase("SemnaturaStampila"), _
                    New RectangleF(lx, ty + ts1 - 36, 140, 136))

                ' antet tabel cu articole 
                ' nr. crt
                rect1 = New RectangleF(lx, ty + 170, 40, 25)
                ' Header cells are framed and then labelled. All of them share the centred format
                ' set just above.
                e.Graphics.DrawRectangle(myLinePen, Rectangle.Truncate(rect1))
                e.Graphics.DrawString("Nr. crt.", standardFont, myBrush, rect1, myStringFormat)
                ' articol
                rect1 = New RectangleF(lx + 40, ty + 170, 142, 25)
                e.Graphics.DrawRectangle(myLinePen, Rectangle.Truncate(rect1))
                ' The name column is 142 wide here. It is the only text column, so it takes the
                ' width the seven other columns leave.
                e.Graphics.DrawString("Denumirea produselor" & vbNewLine & "sau a serviciilor", standardFont, myBrush, rect1, myStringFormat)
                ' um
                rect1 = New RectangleF(lx + 182, ty + 170, 40, 25)
                e.Graphics.DrawRectangle(myLinePen, Rectangle.Truncate(rect1))
                e.Graphics.DrawString("U.M.", standardFont, myBrush, rect1, myStringFormat)
                ' cantitate                  
                rect1 = New RectangleF(lx + 222, ty + 170, 80, 25)
                e.Graphics.DrawRectangle(myLinePen, Rectangle.Truncate(rect1))
                e.Graphics.DrawString("Cantitatea", standardFont, myBrush, rect1, myStringFormat)
                ' pret fara tva
                rect1 = New RectangleF(lx + 302, ty + 170, 112, 25)
                e.Graphics.DrawRectangle(myLinePen, Rectangle.Truncate(rect1))
                e.Graphics.DrawString("Preţ unitar" & vbNewLine & "(fără T.V.A.)", standardFont, myBrush, rect1, myStringFormat)
                ' cota tva
                rect1 = New RectangleF(lx + 414, ty + 170, 112, 25)
                e.Graphics.DrawRectangle(myLinePen, Rectangle.Truncate(rect1))
                ' Rate column, present only in this layout.
                e.Graphics.DrawString("Cota T.V.A.", standardFont, myBrush, rect1, myStringFormat)
                ' valoare fara tva
                rect1 = New RectangleF(lx + 526, ty + 170, 112, 25)
                e.Graphics.DrawRectangle(myLinePen, Rectangle.Truncate(rect1))
                e.Graphics.DrawString("Valoarea", standardFont, myBrush, rect1, myStringFormat)
                ' valoare tva                                   
                rect1 = New RectangleF(lx + 638, ty + 170, 112, 25)
                e.Graphics.DrawRectangle(myLinePen, Rectangle.Truncate(rect1))
                ' Column 7 holds the VAT value of each row. Its total is drawn in the same x range
                ' in the footer.
                e.Graphics.DrawString("Valoarea T.V.A.", standardFont, myBrush, rect1, myStringFormat)
                ' randul cu numerotarea coloanelor
                ' nr. crt
                rect1 = New RectangleF(lx, ty + 195, 40, 10)
                e.Graphics.DrawRectangle(myLinePen, Rectangle.Truncate(rect1))
                ' The column number row is 10 units tall and uses the 6 pt font.
                e.Graphics.DrawString("0", standardFont_2, myBrush, rect1, myStringFormat)
                ' articol
                rect1 = New RectangleF(lx + 40, ty + 195, 142, 10)
                e.Graphics.DrawRectangle(myLinePen, Rectangle.Truncate(rect1))
                e.Graphics.DrawString("1", standardFont_2, myBrush, rect1, myStringFormat)
                ' um
                rect1 = New RectangleF(lx + 182, ty + 195, 40, 10)
                e.Graphics.DrawRectangle(myLinePen, Rectangle.Truncate(rect1))
                e.Graphics.DrawString("2", standardFont_2, myBrush, rect1, myStringFormat)
                ' cantitate
                rect1 = New RectangleF(lx + 222, ty + 195, 80, 10)
                e.Graphics.DrawRectangle(myLinePen, Rectangle.Truncate(rect1))
                e.Graphics.DrawString("3", standardFont_2, myBrush, rect1, myStringFormat)
                ' pret fara tva
                rect1 = New RectangleF(lx + 302, ty + 195, 112, 10)
                e.Graphics.DrawRectangle(myLinePen, Rectangle.Truncate(rect1))
                e.Graphics.DrawString("4", standardFont_2, myBrush, rect1, myStringFormat)
                ' cota tva
                rect1 = New RectangleF(lx + 414, ty + 195, 112, 10)
                e.Graphics.DrawRectangle(myLinePen, Rectangle.Truncate(rect1))
                e.Graphics.DrawString("5", standardFont_2, myBrush, rect1, myStringFormat)
                ' valoare fara tva
                rect1 = New RectangleF(lx + 526, ty + 195, 112, 10)
                e.Graphics.DrawRectangle(myLinePen, Rectangle.Truncate(rect1))
                ' "6 (3x4)" is only a label. The value printed in column 6 comes from the article
                ' data and is not computed here.
                e.Graphics.DrawString("6 (3x4)", standardFont_2, myBrush, rect1, myStringFormat)
                ' valoare tva                                   
                rect1 = New RectangleF(lx + 638, ty + 195, 112, 10)
                e.Graphics.DrawRectangle(myLinePen, Rectangle.Truncate(rect1))
                e.Graphics.DrawString("7", standardFont_2, myBrush, rect1, myStringFormat)

                ' linie goala tabel
                Dim TS_T As Integer ' TS_T -> total sus
                ' The body shrinks from 140 to 115 when sDataScadenta has text. That frees y 355
                ' to 380 for its box above the footer.
                If sDataScadenta <> "" Then
                    TS_T = 115
                Else
                    TS_T = 140
                End If

                ' nr. crt
                rect1 = New RectangleF(lx, ty + 205, 40, TS_T)
                ' Empty column frames for the whole body are drawn once per page, outside the
                ' clip. Every page therefore shows the full grid even when it holds fewer rows.
                ' The frames overlap the top of the stamp image and print over it.
                e.Graphics.DrawRectangle(myLinePen, Rectangle.Truncate(rect1))
                ' articol
                rect1 = New RectangleF(lx + 40, ty + 205, 142, TS_T)
                e.Graphics.DrawRectangle(myLinePen, Rectangle.Truncate(rect1))
                ' um
                rect1 = New RectangleF(lx + 182, ty + 205, 40, TS_T)
                e.Graphics.DrawRectangle(myLinePen, Rectangle.Truncate(rect1))
                ' cantitate
                rect1 = New RectangleF(lx + 222, ty + 205, 80, TS_T)
                e.Graphics.DrawRectangle(myLinePen, Rectangle.Truncate(rect1))
                ' pre fara tva
                rect1 = New RectangleF(lx + 302, ty + 205, 112, TS_T)
                e.Graphics.DrawRectangle(myLinePen, Rectangle.Truncate(rect1))
                ' cota tva
                rect1 = New RectangleF(lx + 414, ty + 205, 112, TS_T)
                e.Graphics.DrawRectangle(myLinePen, Rectangle.Truncate(rect1))
                ' valoare fara tva
                rect1 = New RectangleF(lx + 526, ty + 205, 112, TS_T)
                e.Graphics.DrawRectangle(myLinePen, Rectangle.Truncate(rect1))
                ' valoare tva                                   
                rect1 = New RectangleF(lx + 638, ty + 205, 112, TS_T)
                e.Graphics.DrawRectangle(myLinePen, Rectangle.Truncate(rect1))

                'Get the Page Settings
                General.Get_PS_Proforma(dgvFacturi.SelectedCells(31).Value.ToString)

                ' print factura
                Aici = 0
                ' preluare articole
                Dim ArticlesArray As String() = arr.ToArray(GetType(String))
                ' Each article takes seven entries: name, unit, quantity, unit price, value
                ' without VAT, VAT rate and VAT value, at offsets 0 to 6. 21 entries give three
                ' rows. The quotient is a Double and is rounded when stored.
                Dim nNumarArticole As Integer = ArticlesArray.Length / 7
                ' Every page runs all rows, since the totals are summed in the loop. The clip keeps
                ' the rows of this page only, shifted up to the top of the body.
                Dim nRanduriPePagina As Integer = Math.Max(1, Int(TS_T / nInaltimeLinie))
                ' Saving the graphics state lets Restore remove both the clip and the shift before
                ' the footer is drawn.
                Dim stareGrafica = e.Graphics.Save()
                ' The clip covers whole rows only and spans the full 750 width. With 24-unit rows
                ' and no due date it is 5 × 24 = 120 units, from y 240 to 360. The last 20 units
                ' of the body stay empty instead of showing part of the next row.
                e.Graphics.SetClip(New RectangleF(lx, ty + 205, 750, nRanduriPePagina * nInaltimeLinie))
                ' Shifts all rows up by the height of the rows on earlier pages. On the second
                ' page the counter is 1 and the shift is 1 × 5 × 24 = 120. Row 6, laid out at 240
                ' + 5 × 24 = 360, lands at 240 and becomes the first visible row.
                e.Graphics.TranslateTransform(0, -nPaginaCurenta * nRanduriPePagina * nInaltimeLinie)
                ' Every article is drawn on every page. Rows outside the clip run their drawing
                ' calls but leave no marks.
                For i = 1 To nNumarArticole

                    ' nr. crt
                    myStringFormat.Dispose()
                    ' Each cell gets a fresh StringFormat after the previous one is disposed, and
                    ' only its alignment is set. The unit, quantity and amount cells all share the
                    ' centred format made for the unit cell.
                    myStringFormat = New StringFormat(StringFormatFlags.NoClip)
                    myStringFormat.Alignment = StringAlignment.Center
                    ' Row i starts at ty + 205 + (i − 1) × nInaltimeLinie. With 24, row 3 starts at
                    ' 35 + 205 + 48 = 288. The empty body is 140 units tall, or 115 with a due-date
                    ' box, so at 24 units per row five (or four) rows fit inside it; the rows after
                    ' them continue in the body of the next pages.
                    rect1 = New RectangleF(lx, ty + 205 + ((i - 1) * nInaltimeLinie), 40, nInaltimeLinie)
                    ' The row number is the article's position in the whole list, so it does not
                    ' restart on a new page.
                    e.Graphics.DrawString(i.ToString, standardFont, myBrush, rect1, myStringFormat)

                    ' nume produs
                    myStringFormat.Dispose()
                    ' The name cell is left-aligned so long names start at the column edge.
                    myStringFormat = New StringFormat(StringFormatFlags.NoClip)
                    myStringFormat.Alignment = StringAlignment.Near
                    rect1 = New RectangleF(lx + 40, ty + 205 + ((i - 1) * nInaltimeLinie), 142, nInaltimeLinie)
                    ' Offset 0, the name, wrapped at 142 units.
                    e.Graphics.DrawString(ArticlesArray(Aici), standardFont, myBrush, rect1, myStringFormat)
                    ' Moves to offset 1, the unit.
                    Aici += 1

                    ' um
                    myStringFormat.Dispose()
                    myStringFormat = New StringFormat(StringFormatFlags.NoClip)
                    myStringFormat.Alignment = StringAlignment.Center
                    rect1 = New RectangleF(lx + 182, ty + 205 + ((i - 1) * nInaltimeLinie), 40, nInaltimeLinie)
                    ' The unit is printed as stored.
                    e.Graphics.DrawString(ArticlesArray(Aici), standardFont, myBrush, rect1, myStringFormat)
                    Aici += 1

                    ' cantitate
                    rect1 = New RectangleF(lx + 222, ty + 205 + ((i - 1) * nInaltimeLinie), 80, nInaltimeLinie)
                    ' Offset 2, the quantity, printed as stored text with no number formatting.
                    e.Graphics.DrawString(ArticlesArray(Aici), standardFont, myBrush, rect1, myStringFormat)
                    Aici += 1

                    ' pret fara tva
                    rect1 = New RectangleF(lx + 302, ty + 205 + ((i - 1) * nInaltimeLinie), 112, nInaltimeLinie)
                    ' Every amount cell repeats the same three-way choice. At a rate of 1 it
                    ' prints the stored amount. Otherwise LEI-only prints amount × rate, the
                    ' equivalence option prints the amount with its currency and the LEI value in
                    ' brackets, and with neither option it prints the stored amount.
                    If dgvFacturi.SelectedCells(23).Value.ToString <> 1 Then
                        If bTiparesteDoarInLEI = True Then
                            ' Offset 3, the unit price. A price of 12.5 at a rate of 4 prints as
                            ' 50 in the sZecimale format. Text-to-Double conversion follows the
                            ' current culture's decimal separator.
                            e.Graphics.DrawString((CType(ArticlesArray(Aici), Double) * CType(dgvFacturi.SelectedCells(23).Value.ToString, Double)).ToString(sZecimale), standardFont, myBrush, rect1, myStringFormat)
                        Else
                            If bTiparesteEchivalentaLEI = True Then
                                ' Two lines in one row: price 12.5 in currency X at rate 4 prints
                                ' 12.5 X, then [50 LEI] below, both in the sZecimale format. The
                                ' default two-line row of 24 units has room for both.
                                e.Graphics.DrawString(CType(ArticlesArray(Aici), Double).ToString(sZecimale) & " " & dgvFacturi.SelectedCells(22).Value.ToString & vbNewLine & "[" & (CType(ArticlesArray(Aici), Double) * CType(dgvFacturi.SelectedCells(23).Value.ToString, Double)).ToString(sZecimale) & " LEI]", standardFont, myBrush, rect1, myStringFormat)
                            Else
                                e.Graphics.DrawString(CType(ArticlesArray(Aici), Double).ToString(sZecimale), standardFont, myBrush, rect1, myStringFormat)
                            End If
                        End If
                    Else
                        ' A rate of 1 prints the stored price, formatted, with no currency name.
                        e.Graphics.DrawString(CType(ArticlesArray(Aici), Double).ToString(sZecimale), standardFont, myBrush, rect1, myStringFormat)
                    End If
                    ' Jumps from offset 3 to offset 5, the VAT rate.
                    Aici = Aici + 2

                    ' cota tva
                    rect1 = New RectangleF(lx + 414, ty + 205 + ((i - 1) * nInaltimeLinie), 112, nInaltimeLinie)
                    ' The rate is printed as stored text.
                    e.Graphics.DrawString(ArticlesArray(Aici), standardFont, myBrush, rect1, myStringFormat)
                    ' Steps back to offset 4, the value without VAT.
                    Aici -= 1

                    ' valoare fara tva
                    rect1 = New RectangleF(lx + 526, ty + 205 + ((i - 1) * nInaltimeLinie), 112, nInaltimeLinie)
                    ' Same three-way choice as for the price, applied to the value.
                    If dgvFacturi.SelectedCells(23).Value.ToString <> 1 Then
                        If bTiparesteDoarInLEI = True Then
                            e.Graphics.DrawString((CType(ArticlesArray(Aici), Double) * CType(dgvFacturi.SelectedCells(23).Value.ToString, Double)).ToString(sZecimale), standardFont, myBrush, rect1, myStringFormat)
                        Else
                            If bTiparesteEchivalentaLEI = True Then
                                e.Graphics.DrawString(CType(ArticlesArray(Aici), Double).ToString(sZecimale) & " " & dgvFacturi.SelectedCells(22).Value.ToString & vbNewLine & "[" & (CType(ArticlesArray(Aici), Double) * CType(dgvFacturi.SelectedCells(23).Value.ToString, Double)).ToString(sZecimale) & " LEI]", standardFont, myBrush, rect1, myStringFormat)
                            Else
                                e.Graphics.DrawString(CType(ArticlesArray(Aici), Double).ToString(sZecimale), standardFont, myBrush, rect1, myStringFormat)
                            End If
                        End If
                    Else
                        e.Graphics.DrawString(CType(ArticlesArray(Aici), Double).ToString(sZecimale), standardFont, myBrush, rect1, myStringFormat)
                    End If
                    ' The sum uses the stored value, not the printed text. Footer totals are
                    ' therefore converted once from the full sum, not added up from rounded row
                    ' figures.
                    TotalFaraTVA = TotalFaraTVA + CType(ArticlesArray(Aici), Double)
                    ' Offset 4 to offset 6, the VAT value.
                    Aici = Aici + 2

                    ' valoare tva
                    rect1 = New RectangleF(lx + 638, ty + 205 + ((i - 1) * nInaltimeLinie), 112, nInaltimeLinie)
                    ' Same three-way choice, applied to the VAT value.
                    If dgvFacturi.SelectedCells(23).Value.ToString <> 1 Then
                        If bTiparesteDoarInLEI = True Then
                            e.Graphics.DrawString((CType(ArticlesArray(Aici), Double) * CType(dgvFacturi.SelectedCells(23).Value.ToString, Double)).ToString(sZecimale), standardFont, myBrush, rect1, myStringFormat)
                        Else
                            If bTiparesteEchivalentaLEI = True Then
                                e.Graphics.DrawString(CType(ArticlesArray(Aici), Double).ToString(sZecimale) & " " & dgvFacturi.SelectedCells(22).Value.ToString & vbNewLine & "[" & (CType(ArticlesArray(Aici), Double) * CType(dgvFacturi.SelectedCells(23).Value.ToString, Double)).ToString(sZecimale) & " LEI]", standardFont, myBrush, rect1, myStringFormat)
                            Else
                                e.Graphics.DrawString(CType(ArticlesArray(Aici), Double).ToString(sZecimale), standardFont, myBrush, rect1, myStringFormat)
                            End If
                        End If
                    Else
                        e.Graphics.DrawString(CType(ArticlesArray(Aici), Double).ToString(sZecimale), standardFont, myBrush, rect1, myStringFormat)
                    End If
                    ' Adds the stored VAT value, unconverted, to the VAT total.
                    ValoareTVA = ValoareTVA + CType(ArticlesArray(Aici), Double)
                    ' Offset 6 to offset 7, the name of the next article.
                    Aici = Aici + 1

                    ' linia de despartire a articolelor
                    If AppStg.GetSetting("bLinieDespartitoare") <> "" Then
                        ' An empty setting draws no separator, and False draws none either. True
                        ' draws a full-width line at the top of each row, so the first row's line
                        ' lies on the body's top border.
                        If AppStg.GetSetting("bLinieDespartitoare") = True Then
                            ' The separator sits inside the clip and the shift, so it moves with
                            ' its row and is hidden on pages where the row is not shown.
                            e.Graphics.DrawLine(myLinePen, lx, ty + 205 + ((i - 1) * nInaltimeLinie), lx + 750, ty + 205 + ((i - 1) * nInaltimeLinie))
                        End If
                    End If

                Next i
                ' Restoring removes the clip and the shift. The footer and everything after it are
                ' drawn at fixed places on every page.
                e.Graphics.Restore(stareGrafica)
                ' With 12 articles at 5 rows a page: counter 0 gives 12 > 5, counter 1 gives 12 >
                ' 10, and counter 2 gives 12 > 15, which is False, so there are three pages. With
                ' no articles there is one page with an empty body.
                e.HasMorePages = nNumarArticole > (nPaginaCurenta + 1) * nRanduriPePagina

                ' The amount to pay comes from all rows, so every page repeats the same totals.
                SumaTotal = TotalFaraTVA + ValoareTVA

                ' data scadenta si/sau moneda
                myStringFormat.Alignment = StringAlignment.Near
                ' The box at y 355 to 380 holds the due date, the cell 21 text, or both, in the 25
                ' units freed by the shorter body.
                If sDataScadenta <> "" Then
                    ' The box spans the full table width, 750 units, and ends where the footer
                    ' begins.
                    rect1 = New RectangleF(lx, ty + ts1 - 25, 750, 25)
                    e.Graphics.DrawRectangle(myLinePen, Rectangle.Truncate(rect1))
                    e.Graphics.DrawString(sDataScadenta, standardFont, myBrush, rect1, myStringFormat)
                End If

                ' semnatura si stampila
                rect1 = New RectangleF(lx, ty + ts1, 140, 100)
                ' Supplier signature box, x 35 to 175, over the stamp image. Its label is printed
                ' at the top.
                e.Graphics.DrawRectangle(myLinePen, Rectangle.Truncate(rect1))
                ' The alignment is still Near from the due-date box above, so the label starts at
                ' the box's left edge.
                e.Graphics.DrawString("Semnătura şi ştampila furnizorului", standardFont, myBrush, rect1, myStringFormat)

                ' intocmit de
                If dgvFacturi.SelectedCells(24).Value.ToString <> "" Then
                    ' Drawn only when cell 24 has text. The block fills the lower 40 units of the
                    ' signature box in the 6 pt font.
                    rect1 = New RectangleF(lx, ty + ts1 + 60, 100, 40)
                    ' One line for the preparer from cell 24. The next line joins cells 25 to 28
                    ' behind the seria, nr. and CNP labels.
                    e.Graphics.DrawString("Întocmit de:" & vbNewLine & dgvFacturi.SelectedCells(24).Value.ToString & vbNewLine & _
                    dgvFacturi.SelectedCells(25).Value.ToString & " seria " & dgvFacturi.SelectedCells(26).Value.ToString & _
                    " nr. " & dgvFacturi.SelectedCells(27).Value.ToString & " CNP: " & _
                    dgvFacturi.SelectedCells(28).Value.ToString, standardFont_2, myBrush, rect1, myStringFormat)
                End If

                ' date privind expeditia
                rect1 = New RectangleF(lx + 140, ty + ts1, 274, 100)
                ' The dispatch box, x 175 to 449, is framed even when its text is turned off.
                e.Graphics.DrawRectangle(myLinePen, Rectangle.Truncate(rect1))

                ' An empty setting means the text is printed. OrElse skips the Boolean comparison
                ' in that case, because converting an empty string to Boolean would throw.
                If AppStg.GetSetting("bTiparesteInfoExpeditie") = "" OrElse AppStg.GetSetting("bTiparesteInfoExpeditie") = True Then
                    e.Graphics.DrawString("Date privind expediţia" & vbNewLine & "Numele delegatului " & _
                    dgvFacturi.SelectedCells(11).Value.ToString & vbNewLine & _
                    "B.I./C.I. seria " & _
                    dgvFacturi.SelectedCells(12).Value.ToString & _
                    " nr. " & dgvFacturi.SelectedCells(13).Value.ToString & vbNewLine & _
                    "eliberat(ă) de " & dgvFacturi.SelectedCells(14).Value.ToString & vbNewLine & _
                    "Mijlocul de transport " & _
                    dgvFacturi.SelectedCells(15).Value.ToString & _
                    " nr. " & dgvFacturi.SelectedCells(16).Value.ToString & vbNewLine & "Expedierea s-a făcut în prezenţa noastră la" & vbNewLine & "data de " & dgvFacturi.SelectedCells(17).Value.ToString, standardFont, myBrush, rect1, myStringFormat)
                End If

                ' total
                rect1 = New RectangleF(lx + 414, ty + ts1, 112, 50)
                ' The label box at x 449 to 561 takes the top half of the footer's third column.
                e.Graphics.DrawRectangle(myLinePen, Rectangle.Truncate(rect1))
                ' The Total label stays left-aligned; the amounts beside it are centred from the
                ' next step on.
                e.Graphics.DrawString("Total", standardFont, myBrush, rect1, myStringFormat)

                rect1 = New RectangleF(lx + 414, ty + ts1 + 50, 112, 50)
                e.Graphics.DrawRectangle(myLinePen, Rectangle.Truncate(rect1))
                ' The lower half of the same column is left for the receipt signature.
                e.Graphics.DrawString("Semnătura de primire", standardFont, myBrush, rect1, myStringFormat)

                myStringFormat.Alignment = StringAlignment.Center
                ' The value total goes under column 6, x 561 to 673, with the same three-way
                ' conversion as the rows.
                rect1 = New RectangleF(lx + 526, ty + ts1, 112, 50)
                e.Graphics.DrawRectangle(myLinePen, Rectangle.Truncate(rect1))
                ' The rate test reads cell 23 again, so a grid change made mid-render would show
                ' up here as well.
                If dgvFacturi.SelectedCells(23).Value.ToString <> 1 Then
                    If bTiparesteDoarInLEI = True Then
                        e.Graphics.DrawString((TotalFaraTVA * CType(dgvFacturi.SelectedCells(23).Value.ToString, Double)).ToString(sZecimale), standardFont, myBrush, rect1, myStringFormat)
                    Else
                        If bTiparesteEchivalentaLEI = True Then
                            e.Graphics.DrawString(TotalFaraTVA.ToString(sZecimale) & " " & dgvFacturi.SelectedCells(22).Value.ToString & vbNewLine & "[" & (TotalFaraTVA * CType(dgvFacturi.SelectedCells(23).Value.ToString, Double)).ToString(sZecimale) & " LEI]", standardFont, myBrush, rect1, myStringFormat)
                        Else
                            e.Graphics.DrawString(TotalFaraTVA.ToString(sZecimale), standardFont, myBrush, rect1, myStringFormat)
                        End If
                    End If
                Else
                    e.Graphics.DrawString(TotalFaraTVA.ToString(sZecimale), standardFont, myBrush, rect1, myStringFormat)
                End If

                ' The VAT total goes under column 7, x 673 to 785, with the same conversion rule.
                rect1 = New RectangleF(lx + 638, ty + ts1, 112, 50)
                e.Graphics.DrawRectangle(myLinePen, Rectangle.Truncate(rect1))
                If dgvFacturi.SelectedCells(23).Value.ToString <> 1 Then
                    If bTiparesteDoarInLEI = True Then
                        e.Graphics.DrawString((ValoareTVA * CType(dgvFacturi.SelectedCells(23).Value.ToString, Double)).ToString(sZecimale), standardFont, myBrush, rect1, myStringFormat)
                    Else
                        If bTiparesteEchivalentaLEI = True Then
                            e.Graphics.DrawString(ValoareTVA.ToString(sZecimale) & " " & dgvFacturi.SelectedCells(22).Value.ToString & vbNewLine & "[" & (ValoareTVA * CType(dgvFacturi.SelectedCells(23).Value.ToString, Double)).ToString(sZecimale) & " LEI]", standardFont, myBrush, rect1, myStringFormat)
                        Else
                            e.Graphics.DrawString(ValoareTVA.ToString(sZecimale), standardFont, myBrush, rect1, myStringFormat)
                        End If
                    End If
                Else
                    e.Graphics.DrawString(ValoareTVA.ToString(sZecimale), standardFont, myBrush, rect1, myStringFormat)
                End If

                ' The label box spans both total columns in the lower half, x 561 to 785. The
                ' amount is drawn inside the same area, below the label.
                rect1 = New RectangleF(lx + 526, ty + ts1 + 50, 224, 50)
                e.Graphics.DrawRectangle(myLinePen, Rectangle.Truncate(rect1))
                ' The label is centred because the alignment set for the totals is still Center.
                e.Graphics.DrawString("Total de plată (col. 6 + col. 7)", standardFont, myBrush, rect1, myStringFormat)

                ' The amount area starts 18 units below the label box top, so label and amount do
                ' not overlap. It uses a fixed "#,##0.00" format: 12345.6 prints as 12,345.60,
                ' with separators taken from the current culture.
                rect1 = New RectangleF(lx + 526, ty + ts1 + 68, 224, 30)
                If dgvFacturi.SelectedCells(23).Value.ToString <> 1 Then
                    If bTiparesteDoarInLEI = True Then
                        ' The LEI-only amount is the unconverted sum times the rate. A sum of 100
                        ' at a rate of 4.9 prints 490.00.
                        e.Graphics.DrawString((SumaTotal * CType(dgvFacturi.SelectedCells(23).Value.ToString, Double)).ToString("#,##0.00"), secondaryTitleFont, myBrush, rect1, myStringFormat)
                    Else
                        If bTiparesteEchivalentaLEI = True Then
                            ' The two-line equivalence fits the 30-unit box in the 8 pt bold font.
                            e.Graphics.DrawString(SumaTotal.ToString("#,##0.00") & " " & dgvFacturi.SelectedCells(22).Value.ToString & vbNewLine & "[" & (SumaTotal * CType(dgvFacturi.SelectedCells(23).Value.ToString, Double)).ToString("#,##0.00") & " LEI]", secondaryTitleFont, myBrush, rect1, myStringFormat)
                        Else
                            e.Graphics.DrawString(SumaTotal.ToString("#,##0.00"), secondaryTitleFont, myBrush, rect1, myStringFormat)
                        End If
                    End If
                Else
                    e.Graphics.DrawString(SumaTotal.ToString("#,##0.00"), secondaryTitleFont, myBrush, rect1, myStringFormat)
                End If
                myStringFormat.Alignment = StringAlignment.Near


            Else ' daca sunt platitor de TVA (cota unica)
                ' Single-rate layout. Its vertical positions are the same as in the mixed layout,
                ' but the per-row rate column is dropped and its 112 units go to the name column.
                ts1 = 345

                ' semnatura si stampila
                e.Graphics.DrawImage(InfoFirma.GetImageFromDatabase("SemnaturaStampila"), _
                    New RectangleF(lx, ty + ts1 - 36, 140, 136))
             
                ' Left alignment for the rate label, which sits at the far left of the header.
                myStringFormat.Alignment = StringAlignment.Near
                ' The single rate is printed at the bottom left of the header, x 35 to 213 at y
                ' 193, level with the currency line on the right.
                rect1 = New RectangleF(lx, ty + 158, 178, 9)
                ' GetCotaTVAUnica_Proforma gets the same cell 31 key as the layout tests. Its text
                ' is printed as returned.
                e.Graphics.DrawString("Cota TVA: " & General.GetCotaTVAUnica_Proforma(dgvFacturi.SelectedCells(31).Value.ToString), standardFont, myBrush, rect1, myStringFormat)

                ' Back to centred for the table header cells.
                myStringFormat.Alignment = StringAlignment.Center
                ' antet tabel cu articole 
                ' nr. crt
                rect1 = New RectangleF(lx, ty + 170, 40, 25)
                e.Graphics.DrawRectangle(myLinePen, Rectangle.Truncate(rect1))
                e.Graphics.DrawString("Nr. crt.", standardFont, myBrush, rect1, myStringFormat)
                ' articol
                rect1 = New RectangleF(lx + 40, ty + 170, 254, 25)
                ' The name column is 254 wide: 142 plus the 112 freed by the dropped rate column.
                e.Graphics.DrawRectangle(myLinePen, Rectangle.Truncate(rect1))
                e.Graphics.DrawString("Denumirea produselor" & vbNewLine & "sau a serviciilor", standardFont, myBrush, rect1, myStringFormat)
                ' um
                rect1 = New RectangleF(lx + 294, ty + 170, 40, 25)
                e.Graphics.DrawRectangle(myLinePen, Rectangle.Truncate(rect1))
                e.Graphics.DrawString("U.M.", standardFont, myBrush, rect1, myStringFormat)
                ' cantitate                  
                rect1 = New RectangleF(lx + 334, ty + 170, 80, 25)
                e.Graphics.DrawRectangle(myLinePen, Rectangle.Truncate(rect1))
                e.Graphics.DrawString("Cantitatea", standardFont, myBrush, rect1, myStringFormat)
                ' pret fara tva
                rect1 = New RectangleF(lx + 414, ty + 170, 112, 25)
                e.Graphics.DrawRectangle(myLinePen, Rectangle.Truncate(rect1))
                e.Graphics.DrawString("Preţ unitar" & vbNewLine & "(fără T.V.A.)", standardFont, myBrush, rect1, myStringFormat)
                ' valoare fara tva
                rect1 = New RectangleF(lx + 526, ty + 170, 112, 25)
                e.Graphics.DrawRectangle(myLinePen, Rectangle.Truncate(rect1))
                e.Graphics.DrawString("Valoarea", standardFont, myBrush, rect1, myStringFormat)
                ' valoare tva                                   
                rect1 = New RectangleF(lx + 638, ty + 170, 112, 25)
                e.Graphics.DrawRectangle(myLinePen, Rectangle.Truncate(rect1))
                e.Graphics.DrawString("Valoarea T.V.A.", standardFont, myBrush, rect1, myStringFormat)
                ' randul cu numerotarea coloanelor
                ' nr. crt
                rect1 = New RectangleF(lx, ty + 195, 40, 10)
                e.Graphics.DrawRectangle(myLinePen, Rectangle.Truncate(rect1))
                e.Graphics.DrawString("0", standardFont_2, myBrush, rect1, myStringFormat)
                ' articol
                rect1 = New RectangleF(lx + 40, ty + 195, 254, 10)
                e.Graphics.DrawRectangle(myLinePen, Rectangle.Truncate(rect1))
                e.Graphics.DrawString("1", standardFont_2, myBrush, rect1, myStringFormat)
                ' um
                rect1 = New RectangleF(lx + 294, ty + 195, 40, 10)
                e.Graphics.DrawRectangle(myLinePen, Rectangle.Truncate(rect1))
                e.Graphics.DrawString("2", standardFont_2, myBrush, rect1, myStringFormat)
                ' cantitate
                rect1 = New RectangleF(lx + 334, ty + 195, 80, 10)
                e.Graphics.DrawRectangle(myLinePen, Rectangle.Truncate(rect1))
                e.Graphics.DrawString("3", standardFont_2, myBrush, rect1, myStringFormat)
                ' pret fara tva
                rect1 = New RectangleF(lx + 414, ty + 195, 112, 10)
                e.Graphics.DrawRectangle(myLinePen, Rectangle.Truncate(rect1))
                e.Graphics.DrawString("4", standardFont_2, myBrush, rect1, myStringFormat)
                ' valoare fara tva
                rect1 = New RectangleF(lx + 526, ty + 195, 112, 10)
                e.Graphics.DrawRectangle(myLinePen, Rectangle.Truncate(rect1))
                ' The numbering skips 5, so columns 6 and 7 keep the numbers used by the mixed
                ' layout and the footer label still reads col. 6 + col. 7.
                e.Graphics.DrawString("6 (3x4)", standardFont_2, myBrush, rect1, myStringFormat)
                ' valoare tva                                   
                rect1 = New RectangleF(lx + 638, ty + 195, 112, 10)
                e.Graphics.DrawRectangle(myLinePen, Rectangle.Truncate(rect1))
                e.Graphics.DrawString("7", standardFont_2, myBrush, rect1, myStringFormat)

                ' linie goala tabel
                Dim TS_T As Integer
                ' Same body height rule as the mixed layout: 115 when the box above the footer is
                ' needed, 140 otherwise.
                If sDataScadenta <> "" Then
                    TS_T = 115
                Else
                    TS_T = 140
                End If

                ' Empty body frames, drawn once per page outside the clip.
                rect1 = New RectangleF(lx, ty + 205, 40, TS_T)
                e.Graphics.DrawRectangle(myLinePen, Rectangle.Truncate(rect1))
                ' articol
                rect1 = New RectangleF(lx + 40, ty + 205, 254, TS_T)
                e.Graphics.DrawRectangle(myLinePen, Rectangle.Truncate(rect1))
                ' um
                rect1 = New RectangleF(lx + 294, ty + 205, 40, TS_T)
                e.Graphics.DrawRectangle(myLinePen, Rectangle.Truncate(rect1))
                ' cantitate
                rect1 = New RectangleF(lx + 334, ty + 205, 80, TS_T)
                e.Graphics.DrawRectangle(myLinePen, Rectangle.Truncate(rect1))
                ' pre fara tva
                rect1 = New RectangleF(lx + 414, ty + 205, 112, TS_T)
                e.Graphics.DrawRectangle(myLinePen, Rectangle.Truncate(rect1))
                ' valoare fara tva
                rect1 = New RectangleF(lx + 526, ty + 205, 112, TS_T)
                e.Graphics.DrawRectangle(myLinePen, Rectangle.Truncate(rect1))
                ' valoare tva                                   
                rect1 = New RectangleF(lx + 638, ty + 205, 112, TS_T)
                e.Graphics.DrawRectangle(myLinePen, Rectangle.Truncate(rect1))

                'Get the Page Settings
                General.Get_PS_Proforma(dgvFacturi.SelectedCells(31).Value.ToString)

                ' print factura
                Aici = 0
                ' preluare articole
                Dim ArticlesArray As String() = arr.ToArray(GetType(String))
                ' Same seven-entry list as the mixed layout. The rate entry is read past but never
                ' printed.
                Dim nNumarArticole As Integer = ArticlesArray.Length / 7

                ' Rows per page are found the same way as in the mixed layout, from this layout's
                ' TS_T.
                Dim nRanduriPePagina As Integer = Math.Max(1, Int(TS_T / nInaltimeLinie))
                ' The saved state is restored after the loop, before the footer.
                Dim stareGrafica = e.Graphics.Save()
                ' The clip covers whole rows only, across all seven columns.
                e.Graphics.SetClip(New RectangleF(lx, ty + 205, 750, nRanduriPePagina * nInaltimeLinie))
                ' Shift for the rows of earlier pages, as in the mixed layout.
                e.Graphics.TranslateTransform(0, -nPaginaCurenta * nRanduriPePagina * nInaltimeLinie)
                ' All articles on every page, so the totals are full sums on every page.
                For i = 1 To nNumarArticole

                    ' nr. crt
                    myStringFormat.Dispose()
                    ' A fresh format for each cell, as in the mixed layout.
                    myStringFormat = New StringFormat(StringFormatFlags.NoClip)
                    myStringFormat.Alignment = StringAlignment.Center
                    rect1 = New RectangleF(lx, ty + 205 + ((i - 1) * nInaltimeLinie), 40, nInaltimeLinie)
                    ' The row number runs on across pages.
                    e.Graphics.DrawString(i.ToString, standardFont, myBrush, rect1, myStringFormat)

                    ' numeproduselor
                    myStringFormat.Dispose()
                    myStringFormat = New StringFormat(StringFormatFlags.NoClip)
                    myStringFormat.Alignment = StringAlignment.Near
                    rect1 = New RectangleF(lx + 40, ty + 205 + ((i - 1) * nInaltimeLinie), 254, nInaltimeLinie)
                    ' Offset 0, the name, wrapped at 254 units.
                    e.Graphics.DrawString(ArticlesArray(Aici), standardFont, myBrush, rect1, myStringFormat)
                    Aici += 1

                    ' um
                    myStringFormat.Dispose()
                    myStringFormat = New StringFormat(StringFormatFlags.NoClip)
                    myStringFormat.Alignment = StringAlignment.Center
                    rect1 = New RectangleF(lx + 294, ty + 205 + ((i - 1) * nInaltimeLinie), 40, nInaltimeLinie)
                    e.Graphics.DrawString(ArticlesArray(Aici), standardFont, myBrush, rect1, myStringFormat)
                    Aici += 1

                    ' cantitate
                    rect1 = New RectangleF(lx + 334, ty + 205 + ((i - 1) * nInaltimeLinie), 80, nInaltimeLinie)
                    e.Graphics.DrawString(ArticlesArray(Aici), standardFont, myBrush, rect1, myStringFormat)
                    Aici += 1

                    ' pret fara tva
                    rect1 = New RectangleF(lx + 414, ty + 205 + ((i - 1) * nInaltimeLinie), 112, nInaltimeLinie)
                    ' Offset 3, the unit price, with the usual three-way choice.
                    If dgvFacturi.SelectedCells(23).Value.ToString <> 1 Then
                        If bTiparesteDoarInLEI = True Then
                            e.Graphics.DrawString((CType(ArticlesArray(Aici), Double) * CType(dgvFacturi.SelectedCells(23).Value.ToString, Double)).ToString(sZecimale), standardFont, myBrush, rect1, myStringFormat)
                        Else
                            If bTiparesteEchivalentaLEI = True Then
                                e.Graphics.DrawString(CType(ArticlesArray(Aici), Double).ToString(sZecimale) & " " & dgvFacturi.SelectedCells(22).Value.ToString & vbNewLine & "[" & (CType(ArticlesArray(Aici), Double) * CType(dgvFacturi.SelectedCells(23).Value.ToString, Double)).ToString(sZecimale) & " LEI]", standardFont, myBrush, rect1, myStringFormat)
                            Else
                                e.Graphics.DrawString(CType(ArticlesArray(Aici), Double).ToString(sZecimale), standardFont, myBrush, rect1, myStringFormat)
                            End If
                        End If
                    Else
                        e.Graphics.DrawString(CType(ArticlesArray(Aici), Double).ToString(sZecimale), standardFont, myBrush, rect1, myStringFormat)
                    End If
                    ' Together with the next step this is a net move of one, from offset 3 to
                    ' offset 4. The rate at offset 5 is skipped later by the step after the value.
                    Aici = Aici + 2

                    ' Now at offset 4, the value without VAT.
                    Aici = Aici - 1

                    ' valoare fara tva
                    rect1 = New RectangleF(lx + 526, ty + 205 + ((i - 1) * nInaltimeLinie), 112, nInaltimeLinie)
                    If dgvFacturi.SelectedCells(23).Value.ToString <> 1 Then
                        If bTiparesteDoarInLEI = True Then
                            e.Graphics.DrawString((CType(ArticlesArray(Aici), Double) * CType(dgvFacturi.SelectedCells(23).Value.ToString, Double)).ToString(sZecimale), standardFont, myBrush, rect1, myStringFormat)
                        Else
                            If bTiparesteEchivalentaLEI = True Then
                                e.Graphics.DrawString(CType(ArticlesArray(Aici), Double).ToString(sZecimale) & " " & dgvFacturi.SelectedCells(22).Value.ToString & vbNewLine & "[" & (CType(ArticlesArray(Aici), Double) * CType(dgvFacturi.SelectedCells(23).Value.ToString, Double)).ToString(sZecimale) & " LEI]", standardFont, myBrush, rect1, myStringFormat)
                            Else
                                e.Graphics.DrawString(CType(ArticlesArray(Aici), Double).ToString(sZecimale), standardFont, myBrush, rect1, myStringFormat)
                            End If
                        End If
                    Else
                        e.Graphics.DrawString(CType(ArticlesArray(Aici), Double).ToString(sZecimale), standardFont, myBrush, rect1, myStringFormat)
                    End If
                    ' Adds the stored value, unconverted.
                    TotalFaraTVA = TotalFaraTVA + CType(ArticlesArray(Aici), Double)
                    ' Offset 4 to offset 6, skipping the rate at 5.
                    Aici = Aici + 2

                    ' valoare tva
                    rect1 = New RectangleF(lx + 638, ty + 205 + ((i - 1) * nInaltimeLinie), 112, nInaltimeLinie)
                    If dgvFacturi.SelectedCells(23).Value.ToString <> 1 Then
                        If bTiparesteDoarInLEI = True Then
                            e.Graphics.DrawString((CType(ArticlesArray(Aici), Double) * CType(dgvFacturi.SelectedCells(23).Value.ToString, Double)).ToString(sZecimale), standardFont, myBrush, rect1, myStringFormat)
                        Else
                            If bTiparesteEchivalentaLEI = True Then
                                e.Graphics.DrawString(CType(ArticlesArray(Aici), Double).ToString(sZecimale) & " " & dgvFacturi.SelectedCells(22).Value.ToString & vbNewLine & "[" & (CType(ArticlesArray(Aici), Double) * CType(dgvFacturi.SelectedCells(23).Value.ToString, Double)).ToString(sZecimale) & " LEI]", standardFont, myBrush, rect1, myStringFormat)
                            Else
                                e.Graphics.DrawString(CType(ArticlesArray(Aici), Double).ToString(sZecimale), standardFont, myBrush, rect1, myStringFormat)
                            End If
                        End If
                    Else
                        e.Graphics.DrawString(CType(ArticlesArray(Aici), Double).ToString(sZecimale), standardFont, myBrush, rect1, myStringFormat)
                    End If
                    ' Adds the stored VAT value from offset 6.
                    ValoareTVA = ValoareTVA + CType(ArticlesArray(Aici), Double)
                    ' Offset 6 to offset 7, the next article.
                    Aici = Aici + 1

                    ' linia de despartire a articolelor
                    If AppStg.GetSetting("bLinieDespartitoare") <> "" Then
                        ' Same separator rule as the mixed layout.
                        If AppStg.GetSetting("bLinieDespartitoare") = True Then
                            e.Graphics.DrawLine(myLinePen, lx, ty + 205 + ((i - 1) * nInaltimeLinie), lx + 750, ty + 205 + ((i - 1) * nInaltimeLinie))
                        End If
                    End If

                Next i
                ' Removes the clip and shift before the footer.
                e.Graphics.Restore(stareGrafica)
                ' Same page-count test as the mixed layout.
                e.HasMorePages = nNumarArticole > (nPaginaCurenta + 1) * nRanduriPePagina

                ' Full amount to pay, repeated on every page.
                SumaTotal = TotalFaraTVA + ValoareTVA

                ' data scadenta si/sau moneda
                myStringFormat.Alignment = StringAlignment.Near
                ' The due-date box uses the 25 units freed above the footer.
                If sDataScadenta <> "" Then
                    rect1 = New RectangleF(lx, ty + ts1 - 25, 750, 25)
                    e.Graphics.DrawRectangle(myLinePen, Rectangle.Truncate(rect1))
                    e.Graphics.DrawString(sDataScadenta, standardFont, myBrush, rect1, myStringFormat)
                End If

                ' semnatura si stampila
                rect1 = New RectangleF(lx, ty + ts1, 140, 100)
                e.Graphics.DrawRectangle(myLinePen, Rectangle.Truncate(rect1))
                e.Graphics.DrawString("Semnătura şi ştampila furnizorului", standardFont, myBrush, rect1, myStringFormat)

                ' intocmit de
                If dgvFacturi.SelectedCells(24).Value.ToString <> "" Then
                    ' Drawn only when cell 24 has text, in the lower 40 units of the signature
                    ' box.
                    rect1 = New RectangleF(lx, ty + ts1 + 60, 100, 40)
                    e.Graphics.DrawString("Întocmit de:" & vbNewLine & dgvFacturi.SelectedCells(24).Value.ToString & vbNewLine & _
                    dgvFacturi.SelectedCells(25).Value.ToString & " seria " & dgvFacturi.SelectedCells(26).Value.ToString & _
                    " nr. " & dgvFacturi.SelectedCells(27).Value.ToString & " CNP: " & _
                    dgvFacturi.SelectedCells(28).Value.ToString, standardFont_2, myBrush, rect1, myStringFormat)
                End If

                ' date privind expeditia
                rect1 = New RectangleF(lx + 140, ty + ts1, 274, 100)
                e.Graphics.DrawRectangle(myLinePen, Rectangle.Truncate(rect1))

                ' Empty means the text is printed. OrElse avoids converting an empty string to
                ' Boolean.
                If AppStg.GetSetting("bTiparesteInfoExpeditie") = "" OrElse AppStg.GetSetting("bTiparesteInfoExpeditie") = True Then
                    e.Graphics.DrawString("Date privind expediţia" & vbNewLine & "Numele delegatului " & _
                    dgvFacturi.SelectedCells(11).Value.ToString & vbNewLine & _
                    "B.I./C.I. seria " & _
                    dgvFacturi.SelectedCells(12).Value.ToString & _
                    " nr. " & dgvFacturi.SelectedCells(13).Value.ToString & vbNewLine & _
                    "eliberat(ă) de " & dgvFacturi.SelectedCells(14).Value.ToString & vbNewLine & _
                    "Mijlocul de transport " & _
                    dgvFacturi.SelectedCells(15).Value.ToString & _
                    " nr. " & dgvFacturi.SelectedCells(16).Value.ToString & vbNewLine & "Expedierea s-a făcut în prezenţa noastră la" & vbNewLine & "data de " & dgvFacturi.SelectedCells(17).Value.ToString, standardFont, myBrush, rect1, myStringFormat)
                End If

                ' total
                rect1 = New RectangleF(lx + 414, ty + ts1, 112, 50)
                e.Graphics.DrawRectangle(myLinePen, Rectangle.Truncate(rect1))
                e.Graphics.DrawString("Total", standardFont, myBrush, rect1, myStringFormat)

                rect1 = New RectangleF(lx + 414, ty + ts1 + 50, 112, 50)
                e.Graphics.DrawRectangle(myLinePen, Rectangle.Truncate(rect1))
                e.Graphics.DrawString("Semnătura de primire", standardFont, myBrush, rect1, myStringFormat)

                myStringFormat.Alignment = StringAlignment.Center
                rect1 = New RectangleF(lx + 526, ty + ts1, 112, 50)
                ' Value total box under column 6.
                e.Graphics.DrawRectangle(myLinePen, Rectangle.Truncate(rect1))
                ' Same three-way conversion as the rows.
                If dgvFacturi.SelectedCells(23).Value.ToString <> 1 Then
                    If bTiparesteDoarInLEI = True Then
                        e.Graphics.DrawString((TotalFaraTVA * CType(dgvFacturi.SelectedCells(23).Value.ToString, Double)).ToString(sZecimale), standardFont, myBrush, rect1, myStringFormat)
                    Else
                        If bTiparesteEchivalentaLEI = True Then
                            e.Graphics.DrawString(TotalFaraTVA.ToString(sZecimale) & " " & dgvFacturi.SelectedCells(22).Value.ToString & vbNewLine & "[" & (TotalFaraTVA * CType(dgvFacturi.SelectedCells(23).Value.ToString, Double)).ToString(sZecimale) & " LEI]", standardFont, myBrush, rect1, myStringFormat)
                        Else
                            e.Graphics.DrawString(TotalFaraTVA.ToString(sZecimale), standardFont, myBrush, rect1, myStringFormat)
                        End If
                    End If
                Else
                    e.Graphics.DrawString(TotalFaraTVA.ToString(sZecimale), standardFont, myBrush, rect1, myStringFormat)
                End If

                rect1 = New RectangleF(lx + 638, ty + ts1, 112, 50)
                e.Graphics.DrawRectangle(myLinePen, Rectangle.Truncate(rect1))
                If dgvFacturi.SelectedCells(23).Value.ToString <> 1 Then
                    If bTiparesteDoarInLEI = True Then
                        e.Graphics.DrawString((ValoareTVA * CType(dgvFacturi.SelectedCells(23).Value.ToString, Double)).ToString(sZecimale), standardFont, myBrush, rect1, myStringFormat)
                    Else
                        If bTiparesteEchivalentaLEI = True Then
                            e.Graphics.DrawString(ValoareTVA.ToString(sZecimale) & " " & dgvFacturi.SelectedCells(22).Value.ToString & vbNewLine & "[" & (ValoareTVA * CType(dgvFacturi.SelectedCells(23).Value.ToString, Double)).ToString(sZecimale) & " LEI]", standardFont, myBrush, rect1, myStringFormat)
                        Else
                            e.Graphics.DrawString(ValoareTVA.ToString(sZecimale), standardFont, myBrush, rect1, myStringFormat)
                        End If
                    End If
                Else
                    e.Graphics.DrawString(ValoareTVA.ToString(sZecimale), standardFont, myBrush, rect1, myStringFormat)
                End If

                rect1 = New RectangleF(lx + 526, ty + ts1 + 50, 224, 50)
                e.Graphics.DrawRectangle(myLinePen, Rectangle.Truncate(rect1))
                ' The label spans both total columns.
                e.Graphics.DrawString("Total de plată (col. 6 + col. 7)", standardFont, myBrush, rect1, myStringFormat)

                ' Amount box 18 units under the label box top, with the fixed two-decimal format.
                rect1 = New RectangleF(lx + 526, ty + ts1 + 68, 224, 30)
                If dgvFacturi.SelectedCells(23).Value.ToString <> 1 Then
                    If bTiparesteDoarInLEI = True Then
                        e.Graphics.DrawString((SumaTotal * CType(dgvFacturi.SelectedCells(23).Value.ToString, Double)).ToString("#,##0.00"), secondaryTitleFont, myBrush, rect1, myStringFormat)
                    Else
                        If bTiparesteEchivalentaLEI = True Then
                            e.Graphics.DrawString(SumaTotal.ToString("#,##0.00") & " " & dgvFacturi.SelectedCells(22).Value.ToString & vbNewLine & "[" & (SumaTotal * CType(dgvFacturi.SelectedCells(23).Value.ToString, Double)).ToString("#,##0.00") & " LEI]", secondaryTitleFont, myBrush, rect1, myStringFormat)
                        Else
                            e.Graphics.DrawString(SumaTotal.ToString("#,##0.00"), secondaryTitleFont, myBrush, rect1, myStringFormat)
                        End If
                    End If
                Else
                    e.Graphics.DrawString(SumaTotal.ToString("#,##0.00"), secondaryTitleFont, myBrush, rect1, myStringFormat)
                End If
                myStringFormat.Alignment = StringAlignment.Near

            End If

        Else ' cazul neplatitorilor de TVA

            ' Non-payer layout with six columns and no VAT. The footer keeps the same height and
            ' has a single total column.
            ts1 = 345

            ' semnatura si stampila
            e.Graphics.DrawImage(InfoFirma.GetImageFromDatabase("SemnaturaStampila"), _
                New RectangleF(lx, ty + ts1 - 36, 140, 136))
            ' antet
            ' nr. crt
            rect1 = New RectangleF(lx, ty + 170, 40, 25)
            ' Header cells here use whatever alignment the shared format had at this point, which
            ' is centred.
            e.Graphics.DrawRectangle(myLinePen, Rectangle.Truncate(rect1))
            e.Graphics.DrawString("Nr. crt.", standardFont, myBrush, rect1, myStringFormat)
            ' articol
            rect1 = New RectangleF(lx + 40, ty + 170, 362, 25)
            ' The name column is 362 wide, and the quantity column is widened to 84, to fill 750
            ' without the VAT columns.
            e.Graphics.DrawRectangle(myLinePen, Rectangle.Truncate(rect1))
            e.Graphics.DrawString("Denumirea produselor" & vbNewLine & "sau a serviciilor", standardFont, myBrush, rect1, myStringFormat)
            ' um
            rect1 = New RectangleF(lx + 402, ty + 170, 40, 25)
            e.Graphics.DrawRectangle(myLinePen, Rectangle.Truncate(rect1))
            e.Graphics.DrawString("U.M.", standardFont, myBrush, rect1, myStringFormat)
            ' cantitate                  
            rect1 = New RectangleF(lx + 442, ty + 170, 84, 25)
            e.Graphics.DrawRectangle(myLinePen, Rectangle.Truncate(rect1))
            e.Graphics.DrawString("Cantitatea", standardFont, myBrush, rect1, myStringFormat)
            ' pret unitar
            rect1 = New RectangleF(lx + 526, ty + 170, 112, 25)
            e.Graphics.DrawRectangle(myLinePen, Rectangle.Truncate(rect1))
            ' The price header makes no mention of VAT.
            e.Graphics.DrawString("Preţ unitar", standardFont, myBrush, rect1, myStringFormat)
            ' valoare
            rect1 = New RectangleF(lx + 638, ty + 170, 112, 25)
            e.Graphics.DrawRectangle(myLinePen, Rectangle.Truncate(rect1))
            e.Graphics.DrawString("Valoarea", standardFont, myBrush, rect1, myStringFormat)
            ' randul cu numerotarea coloanelor
            ' nr. crt
            rect1 = New RectangleF(lx, ty + 195, 40, 10)
            e.Graphics.DrawRectangle(myLinePen, Rectangle.Truncate(rect1))
            e.Graphics.DrawString("0", standardFont_2, myBrush, rect1, myStringFormat)
            ' articol
            rect1 = New RectangleF(lx + 40, ty + 195, 362, 10)
            e.Graphics.DrawRectangle(myLinePen, Rectangle.Truncate(rect1))
            e.Graphics.DrawString("1", standardFont_2, myBrush, rect1, myStringFormat)
            ' um
            rect1 = New RectangleF(lx + 402, ty + 195, 40, 10)
            e.Graphics.DrawRectangle(myLinePen, Rectangle.Truncate(rect1))
            e.Graphics.DrawString("2", standardFont_2, myBrush, rect1, myStringFormat)
            ' cantitate
            rect1 = New RectangleF(lx + 442, ty + 195, 84, 10)
            e.Graphics.DrawRectangle(myLinePen, Rectangle.Truncate(rect1))
            e.Graphics.DrawString("3", standardFont_2, myBrush, rect1, myStringFormat)
            ' pret unitar
            rect1 = New RectangleF(lx + 526, ty + 195, 112, 10)
            e.Graphics.DrawRectangle(myLinePen, Rectangle.Truncate(rect1))
            e.Graphics.DrawString("4", standardFont_2, myBrush, rect1, myStringFormat)
            ' valoare                                   
            rect1 = New RectangleF(lx + 638, ty + 195, 112, 10)
            e.Graphics.DrawRectangle(myLinePen, Rectangle.Truncate(rect1))
            ' "5 (3x4)" labels the value column, since there is no VAT column after it.
            e.Graphics.DrawString("5 (3x4)", standardFont_2, myBrush, rect1, myStringFormat)

            ' linie goala tabel
            Dim TS_T As Integer
            ' Same body height rule as the VAT layouts.
            If sDataScadenta <> "" Then
                TS_T = 115
            Else
                TS_T = 140
            End If

            ' nr. crt
            rect1 = New RectangleF(lx, ty + 205, 40, TS_T)
            ' Body frames, drawn once per page.
            e.Graphics.DrawRectangle(myLinePen, Rectangle.Truncate(rect1))
            ' articol
            rect1 = New RectangleF(lx + 40, ty + 205, 362, TS_T)
            e.Graphics.DrawRectangle(myLinePen, Rectangle.Truncate(rect1))
            ' um
            rect1 = New RectangleF(lx + 402, ty + 205, 40, TS_T)
            e.Graphics.DrawRectangle(myLinePen, Rectangle.Truncate(rect1))
            ' cantitate
            rect1 = New RectangleF(lx + 442, ty + 205, 84, TS_T)
            e.Graphics.DrawRectangle(myLinePen, Rectangle.Truncate(rect1))
            ' pret unitar
            rect1 = New RectangleF(lx + 526, ty + 205, 112, TS_T)
            e.Graphics.DrawRectangle(myLinePen, Rectangle.Truncate(rect1))
            ' valoare                                   
            rect1 = New RectangleF(lx + 638, ty + 205, 112, TS_T)
            e.Graphics.DrawRectangle(myLinePen, Rectangle.Truncate(rect1))

            'Get the Page Settings
            General.Get_PS_Proforma(dgvFacturi.SelectedCells(31).Value.ToString)

            ' print factura
            Aici = 0
            ' preluare articole
            Dim ArticlesArray As String() = arr.ToArray(GetType(String))
            ' Still seven entries per article. Only the name, unit, quantity, price and value are
            ' printed.
            Dim nNumarArticole As Integer = ArticlesArray.Length / 7

            ' Same row paging as the other layouts.
            Dim nRanduriPePagina As Integer = Math.Max(1, Int(TS_T / nInaltimeLinie))
            Dim stareGrafica = e.Graphics.Save()
            ' The clip covers whole rows only.
            e.Graphics.SetClip(New RectangleF(lx, ty + 205, 750, nRanduriPePagina * nInaltimeLinie))
            ' Shift for the rows of earlier pages.
            e.Graphics.TranslateTransform(0, -nPaginaCurenta * nRanduriPePagina * nInaltimeLinie)
            ' All articles on every page.
            For i = 1 To nNumarArticole

                ' nr. crt
                myStringFormat.Dispose()
                ' A fresh format for each cell.
                myStringFormat = New StringFormat(StringFormatFlags.NoClip)
                myStringFormat.Alignment = StringAlignment.Center
                rect1 = New RectangleF(lx, ty + 205 + ((i - 1) * nInaltimeLinie), 40, nInaltimeLinie)
                ' The row number runs on across pages.
                e.Graphics.DrawString(i.ToString, standardFont, myBrush, rect1, myStringFormat)

                ' produse
                myStringFormat.Dispose()
                myStringFormat = New StringFormat(StringFormatFlags.NoClip)
                myStringFormat.Alignment = StringAlignment.Near
                rect1 = New RectangleF(lx + 40, ty + 205 + ((i - 1) * nInaltimeLinie), 362, nInaltimeLinie)
                ' Offset 0, the name, wrapped at 362 units.
                e.Graphics.DrawString(ArticlesArray(Aici), standardFont, myBrush, rect1, myStringFormat)
                Aici += 1

                ' um
                myStringFormat.Dispose()
                myStringFormat = New StringFormat(StringFormatFlags.NoClip)
                myStringFormat.Alignment = StringAlignment.Center
                rect1 = New RectangleF(lx + 402, ty + 205 + ((i - 1) * nInaltimeLinie), 40, nInaltimeLinie)
                e.Graphics.DrawString(ArticlesArray(Aici), standardFont, myBrush, rect1, myStringFormat)
                Aici += 1

                ' cantitate
                rect1 = New RectangleF(lx + 442, ty + 205 + ((i - 1) * nInaltimeLinie), 84, nInaltimeLinie)
                e.Graphics.DrawString(ArticlesArray(Aici), standardFont, myBrush, rect1, myStringFormat)
                Aici += 1

                ' pret fara tva
                rect1 = New RectangleF(lx + 526, ty + 205 + ((i - 1) * nInaltimeLinie), 112, nInaltimeLinie)
                ' Offset 3, the unit price, with the usual three-way choice.
                If dgvFacturi.SelectedCells(23).Value.ToString <> 1 Then
                    If bTiparesteDoarInLEI = True Then
                        e.Graphics.DrawString((CType(ArticlesArray(Aici), Double) * CType(dgvFacturi.SelectedCells(23).Value.ToString, Double)).ToString(sZecimale), standardFont, myBrush, rect1, myStringFormat)
                    Else
                        If bTiparesteEchivalentaLEI = True Then
                            e.Graphics.DrawString(CType(ArticlesArray(Aici), Double).ToString(sZecimale) & " " & dgvFacturi.SelectedCells(22).Value.ToString & vbNewLine & "[" & (CType(ArticlesArray(Aici), Double) * CType(dgvFacturi.SelectedCells(23).Value.ToString, Double)).ToString(sZecimale) & " LEI]", standardFont, myBrush, rect1, myStringFormat)
                        Else
                            e.Graphics.DrawString(CType(ArticlesArray(Aici), Double).ToString(sZecimale), standardFont, myBrush, rect1, myStringFormat)
                        End If
                    End If
                Else
                    ' A rate of 1 prints the stored price.
                    e.Graphics.DrawString(CType(ArticlesArray(Aici), Double).ToString(sZecimale), standardFont, myBrush, rect1, myStringFormat)
                End If

                ' Offset 3 to offset 4, the value.
                Aici = Aici + 1

                ' The value cell fills the last column, x 673 to 785.
                rect1 = New RectangleF(lx + 638, ty + 205 + ((i - 1) * nInaltimeLinie), 112, nInaltimeLinie)
                If dgvFacturi.SelectedCells(23).Value.ToString <> 1 Then
                    If bTiparesteDoarInLEI = True Then
                        e.Graphics.DrawString((CType(ArticlesArray(Aici), Double) * CType(dgvFacturi.SelectedCells(23).Value.ToString, Double)).ToString(sZecimale), standardFont, myBrush, rect1, myStringFormat)
                    Else
                        If bTiparesteEchivalentaLEI = True Then
                            e.Graphics.DrawString(CType(ArticlesArray(Aici), Double).ToString(sZecimale) & " " & dgvFacturi.SelectedCells(22).Value.ToString & vbNewLine & "[" & (CType(ArticlesArray(Aici), Double) * CType(dgvFacturi.SelectedCells(23).Value.ToString, Double)).ToString(sZecimale) & " LEI]", standardFont, myBrush, rect1, myStringFormat)
                        Else
                            e.Graphics.DrawString(CType(ArticlesArray(Aici), Double).ToString(sZecimale), standardFont, myBrush, rect1, myStringFormat)
                        End If
                    End If
                Else
                    e.Graphics.DrawString(CType(ArticlesArray(Aici), Double).ToString(sZecimale), standardFont, myBrush, rect1, myStringFormat)
                End If

                ' Adds the stored value, unconverted.
                TotalFaraTVA = TotalFaraTVA + CType(ArticlesArray(Aici), Double)
                ' Offset 4 to offset 5.
                Aici = Aici + 1

                ' The VAT total stays at 0 in this layout.
                ValoareTVA = ValoareTVA + 0
                ' Offset 5 to offset 7, skipping the rate and VAT entries and landing on the next
                ' article's name.
                Aici = Aici + 2

                ' linia de despartire a articolelor
                If AppStg.GetSetting("bLinieDespartitoare") <> "" Then
                    ' Same separator rule.
                    If AppStg.GetSetting("bLinieDespartitoare") = True Then
                        e.Graphics.DrawLine(myLinePen, lx, ty + 205 + ((i - 1) * nInaltimeLinie), lx + 750, ty + 205 + ((i - 1) * nInaltimeLinie))
                    End If
                End If

            Next i
            ' Removes the clip and shift before the footer.
            e.Graphics.Restore(stareGrafica)
            ' Same page-count test.
            e.HasMorePages = nNumarArticole > (nPaginaCurenta + 1) * nRanduriPePagina

            ' With VAT at 0, the amount to pay equals the value total.
            SumaTotal = TotalFaraTVA + ValoareTVA

            ' data scadenta si/sau moneda
            myStringFormat.Alignment = StringAlignment.Near
            ' The due-date box uses the 25 units freed above the footer.
            If sDataScadenta <> "" Then
                rect1 = New RectangleF(lx, ty + ts1 - 25, 750, 25)
                e.Graphics.DrawRectangle(myLinePen, Rectangle.Truncate(rect1))
                e.Graphics.DrawString(sDataScadenta, standardFont, myBrush, rect1, myStringFormat)
            End If

            ' semnatura si stampila
            rect1 = New RectangleF(lx, ty + ts1, 140, 100)
            e.Graphics.DrawRectangle(myLinePen, Rectangle.Truncate(rect1))
            e.Graphics.DrawString("Semnătura şi ştampila furnizorului", standardFont, myBrush, rect1, myStringFormat)

            ' intocmit de
            If dgvFacturi.SelectedCells(24).Value.ToString <> "" Then
                rect1 = New RectangleF(lx, ty + ts1 + 60, 100, 40)
                e.Graphics.DrawString("Întocmit de:" & vbNewLine & dgvFacturi.SelectedCells(24).Value.ToString & vbNewLine & _
                dgvFacturi.SelectedCells(25).Value.ToString & " seria " & dgvFacturi.SelectedCells(26).Value.ToString & _
                " nr. " & dgvFacturi.SelectedCells(27).Value.ToString & " CNP: " & _
                dgvFacturi.SelectedCells(28).Value.ToString, standardFont_2, myBrush, rect1, myStringFormat)
            End If

            ' date privind expeditia
            rect1 = New RectangleF(lx + 140, ty + ts1, 274, 100)
            e.Graphics.DrawRectangle(myLinePen, Rectangle.Truncate(rect1))
            ' Empty means the text is printed. OrElse avoids converting an empty string to
            ' Boolean.
            If AppStg.GetSetting("bTiparesteInfoExpeditie") = "" OrElse AppStg.GetSetting("bTiparesteInfoExpeditie") = True Then
                e.Graphics.DrawString("Date privind expediţia" & vbNewLine & "Numele delegatului " & _
                    dgvFacturi.SelectedCells(11).Value.ToString & vbNewLine & _
                    "B.I./C.I. seria " & _
                    dgvFacturi.SelectedCells(12).Value.ToString & _
                    " nr. " & dgvFacturi.SelectedCells(13).Value.ToString & vbNewLine & _
                    "eliberat(ă) de " & dgvFacturi.SelectedCells(14).Value.ToString & vbNewLine & _
                    "Mijlocul de transport " & _
                    dgvFacturi.SelectedCells(15).Value.ToString & _
                    " nr. " & dgvFacturi.SelectedCells(16).Value.ToString & vbNewLine & "Expedierea s-a făcut în prezenţa noastră la" & vbNewLine & "data de " & dgvFacturi.SelectedCells(17).Value.ToString, standardFont, myBrush, rect1, myStringFormat)
            End If

            ' semnatura primire
            rect1 = New RectangleF(lx + 414, ty + ts1, 224, 100)
            ' The receipt signature spans 224 units, x 449 to 673, over the full footer height.
            ' This is the space the two total columns take in the VAT layouts.
            e.Graphics.DrawRectangle(myLinePen, Rectangle.Truncate(rect1))
            ' The alignment is still Near from the blocks above.
            e.Graphics.DrawString("Semnătura de primire", standardFont, myBrush, rect1, myStringFormat)

            myStringFormat.Alignment = StringAlignment.Center
            ' Single total box, x 673 to 785, 100 tall, with its label at the top.
            rect1 = New RectangleF(lx + 638, ty + ts1, 112, 100)
            e.Graphics.DrawRectangle(myLinePen, Rectangle.Truncate(rect1))
            e.Graphics.DrawString("Total de plată", standardFont, myBrush, rect1, myStringFormat)

            ' The amount is placed 20 units below the box top in a 48-unit area, so a two-line
            ' equivalence fits under the label.
            rect1 = New RectangleF(lx + 638, ty + ts1 + 20, 112, 48)
            If dgvFacturi.SelectedCells(23).Value.ToString <> 1 Then
                If bTiparesteDoarInLEI = True Then
                    ' The LEI-only amount is the value total times the rate.
                    e.Graphics.DrawString((SumaTotal * CType(dgvFacturi.SelectedCells(23).Value.ToString, Double)).ToString("#,##0.00"), secondaryTitleFont, myBrush, rect1, myStringFormat)
                Else
                    If bTiparesteEchivalentaLEI = True Then
                        ' Two lines: the amount in the proforma currency, then the LEI figure in
                        ' brackets.
                        e.Graphics.DrawString(SumaTotal.ToString("#,##0.00") & " " & dgvFacturi.SelectedCells(22).Value.ToString & vbNewLine & "[" & (SumaTotal * CType(dgvFacturi.SelectedCells(23).Value.ToString, Double)).ToString("#,##0.00") & " LEI]", secondaryTitleFont, myBrush, rect1, myStringFormat)
                    Else
                        e.Graphics.DrawString(SumaTotal.ToString("#,##0.00"), secondaryTitleFont, myBrush, rect1, myStringFormat)
                    End If
                End If
            Else
                e.Graphics.DrawString(SumaTotal.ToString("#,##0.00"), secondaryTitleFont, myBrush, rect1, myStringFormat)
            End If

            myStringFormat.Alignment = StringAlignment.Near

        End If

        ' tiparit cu pelvoDor PRO
        myStringFormat.Alignment = StringAlignment.Far
        ' The credit line is right-aligned in x 615 to 785 just below the footer, at y 480 to 490,
        ' on every page. ts1 has been set to 345 by whichever layout ran.
        rect1 = New RectangleF(lx + 580, ty + ts1 + 100, 170, 10)
        e.Graphics.DrawString("Tipărit cu pelvoDor PRO", standardFont_2, myBrush, rect1, myStringFormat)

        ' Every brush, pen, font and string format created in this call is disposed here. Each
        ' call creates new ones, so no drawing object carries over to the next page.
        myBrush.Dispose()
        myLinePen.Dispose()
        titleFont.Dispose()
        secondaryTitleFont.Dispose()
        standardFont.Dispose()
        standardFont_2.Dispose()
        ' This is the last StringFormat created in the handler. The earlier ones were disposed as
        ' each cell replaced them.
        myStringFormat.Dispose()

        ' nr. pagina pentru randul urmator
        nPaginaCurenta += 1
        ' The counter was just advanced past the page drawn, so it equals the number of pages
        ' drawn in this run. After the last page the label shows the page count of whichever run
        ' finished last, preview or print.
        ToolStripStatusLabel2.Text = "Număr de pagini: " & nPaginaCurenta

    End Sub

End Class
