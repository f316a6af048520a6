' Previews and prints an A4 pro forma invoice for the row selected in frmMain's second grid, with
' toolbar buttons for printing, zoom and help. BeginPrint resets the page counter, and PrintPage
' then draws one page per call. It reads supplier details from InfoFirma, buyer and document
' fields from the selected cells, item strings from arr after Get_PS_Proforma, and layout options
' from AppSettings. Every page redraws the header, the table frame and the totals block, and only
' that page's rows show through a clip. HasMorePages asks for another call while items remain.
' Printing reruns the same handlers with the dialog's printer settings, then hands the document
' back to the preview.
Imports System.Drawing.Printing
Public Class frmProformaTipA4

    ' Page being drawn, from 0. Each page repeats the whole form and shows its own share of rows.
    Private iPagina As Integer

    Private Sub frmProformaTipA4_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        ' Disposing on close frees the form together with the preview control, print document and
        ' dialogs it holds. A disposed form can't be shown again, so each showing of the proforma
        ' needs a new instance.
        Me.Dispose()
    End Sub

    Private Sub frmProformaTipA4_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Zoom 1 is actual size. The status text set next has to match it, because the zoom
        ' handlers below keep the label and the control in step by hand.
        PrintPreviewControl1.Zoom = 1
        ToolStripStatusLabel3.Text = "Zoom: 100%"
        ' No handler below changes this label's text, so it keeps showing page 1 whatever page the
        ' preview displays.
        ToolStripStatusLabel1.Text = "Pagina curentă: 1"

        ' VB converts the integer to the string "1". DocumentName is the name the print queue
        ' shows for the job.
        PrintDocument1.DocumentName = 1
    End Sub

    Private Sub frmProformaTipA4_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Resize
        ' Each of the three labels gets 205/640 of the form width, so together they fill 615/640,
        ' about 96%. At a width of 960 the Double 307.5 is stored in the Integer width with
        ' banker's rounding and gives 308. At 640 each label gets 205.
        ToolStripStatusLabel1.Width = Me.Width * 205 / 640
        ToolStripStatusLabel2.Width = Me.Width * 205 / 640
        ToolStripStatusLabel3.Width = Me.Width * 205 / 640
    End Sub

    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        ' Only whole-document printing is offered: page ranges, selection and collation are turned
        ' off.
        PrintDialog1.PrinterSettings.Collate = False
        PrintDialog1.AllowPrintToFile = False
        PrintDialog1.AllowSelection = False
        PrintDialog1.AllowSomePages = False
        ' Once Document is set, the dialog works on the PrintDocument's PrinterSettings, so
        ' printer and copy count start from the last ones used with this document.
        PrintDialog1.Document = PrintDocument1

        If PrintDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
            ' Copying the chosen settings onto the document makes the following Print use the
            ' printer and copy count picked in the dialog.
            PrintDocument1.PrinterSettings = PrintDialog1.PrinterSettings
            ' Print raises PrintPage again, so the printed page is rebuilt from the grid selection
            ' at that moment, not copied from the preview.
            ' Mono's preview control leaves its own controller on the document, so printing goes
            ' through a standard one and the document is handed back to the preview afterwards.
            PrintDocument1.PrintController = New ControlerTiparire()
            ' Print runs synchronously: BeginPrint resets iPagina to 0, then PrintPage is called
            ' until HasMorePages is False. The printer therefore gets the same page split as the
            ' preview, as long as the settings and the grid selection are unchanged.
            PrintDocument1.Print()
            ' Assigning the document to the preview control makes it render again, so BeginPrint
            ' and PrintPage run once more and the page count in the status bar is recomputed for
            ' the preview.
            PrintPreviewControl1.Document = PrintDocument1
        End If
    End Sub

    Private Sub LătimeaPaginiiToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LătimeaPaginiiToolStripMenuItem.Click
        ' AutoZoom scales the page to fit the control. Any fixed level below turns it off again,
        ' because setting Zoom clears AutoZoom.
        PrintPreviewControl1.AutoZoom = True
        ToolStripStatusLabel3.Text = "Zoom: Auto"
    End Sub

    Private Sub ToolStripMenuItem6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem6.Click
        ' Zoom is a plain scale factor: 4 draws the page at four times its actual size, 2 at
        ' twice.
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
        ' Factors below 1 shrink the page: 0.5 shows it at half size and 0.25 at a quarter.
        PrintPreviewControl1.Zoom = 0.5
        ToolStripStatusLabel3.Text = "Zoom: 50%"
    End Sub

    Private Sub ToolStripMenuItem5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem5.Click
        PrintPreviewControl1.Zoom = 0.25
        ToolStripStatusLabel3.Text = "Zoom: 25%"
    End Sub

    Private Sub ToolStripButton6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton6.Click
        ' ShowHelp opens whatever HelpNamespace names on the HelpProvider, with this form as the
        ' parent window.
        Help.ShowHelp(Me, HelpProvider1.HelpNamespace)
    End Sub

    Private Sub ToolStripButton7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton7.Click
        ' Close raises FormClosing, whose handler disposes the form.
        Me.Close()
    End Sub

    Private Sub PrintDocument1_BeginPrint(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintEventArgs) Handles PrintDocument1.BeginPrint
        ' The preview and the printer each run the document from its first page.
        iPagina = 0
    End Sub

    ''' <summary>
    ''' Draws one page of the invoice on every call, for both preview and printing, so it reads the
    ''' current grid selection and settings each time. Cell 31 of the selection picks one of three
    ''' layouts: non-VAT payer, single VAT rate, or standard with a rate column. Coordinates are
    ''' page units offset from the x = y = 35 margin.
    ''' </summary>
    Private Sub PrintDocument1_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument1.PrintPage
        ' Top-left margin in page units. Every rectangle, line and image below is placed relative
        ' to x and y, so changing them shifts the whole form on the paper.
        Dim x As Single = 35
        Dim y As Single = 35
        Dim sSpatiuDubluDinSus As String = ""
        Dim iNrCrt As Integer
        ' Row height of the item table in page units. As a Byte it holds 0 to 255, which limits
        ' the line-count setting to 17 (17 × 15 = 255).
        Dim nInaltimeLinie As Byte

        ' The grid lives on frmMain. Every document field is read by position from its
        ' SelectedCells, indexes 0 to 31, so the selection must hold at least 32 cells in that
        ' order. Item throws for a missing index.
        Dim DataGridView1 As DataGridView = frmMain.DataGridView2
        ' Settings are read afresh on every page, so a change made between preview and printing
        ' shows up in the printout.
        Dim cAppSettings As New AppSettings(AppSettings.Config.PrivateFile)

        ' The fonts, brush, pen and string format are created on each call and disposed at the end
        ' of the handler, so each page makes and frees its own set. FontA4 is the 18 point title
        ' font. Font10 is 11 point bold and is used only for the grand total figures.
        Dim FontA4 As New Font("Arial", 18, FontStyle.Bold, GraphicsUnit.Point)
        Dim Font10 As New Font("Arial", 11, FontStyle.Bold, GraphicsUnit.Point)
        Dim Font9 As New Font("Arial", 9, FontStyle.Regular, GraphicsUnit.Point)
        Dim Font8 As New Font("Arial", 8, FontStyle.Regular, GraphicsUnit.Point)

        ' An unset line count gives a row height of 30, the same as a setting of 2.
        If cAppSettings.GetSetting("nNumarLiniiText") = "" Then
            nInaltimeLinie = 30
        Else
            ' Val reads only the leading number. "3" gives 45. "1.5" gives 22.5, which becomes 22
            ' in the Byte through banker's rounding. Text with no leading digits gives 0.
            nInaltimeLinie = Val(cAppSettings.GetSetting("nNumarLiniiText")) * 15
        End If

        Dim udtBrushText As SolidBrush
        ' Without a stored colour the text is black. A stored value goes through
        ' Color.FromArgb(Integer), which reads it as packed ARGB with alpha in the top byte, so
        ' the value needs alpha 255 to print opaque.
        If cAppSettings.GetSetting("nCuloareTextFactura") = "" Then
            udtBrushText = New SolidBrush(Drawing.Color.Black)
        Else
            udtBrushText = New SolidBrush(Drawing.Color.FromArgb(cAppSettings.GetSetting("nCuloareTextFactura")))
        End If

        Dim udtPenLine As Pen
        ' Table and frame lines follow the same rule as the text colour, using their own setting.
        If cAppSettings.GetSetting("nCuloareLiniiFactura") = "" Then
            udtPenLine = New Pen(Drawing.Color.Black)
        Else
            udtPenLine = New Pen(Drawing.Color.FromArgb(cAppSettings.GetSetting("nCuloareLiniiFactura")))
        End If

        'Dreptunghi furnizor
        Dim rect As New RectangleF(x, y, 750, 220)
        ' Supplier frame across the full 750 width and 220 high. The logo, title, number box,
        ' buyer text and currency line all sit inside it. Truncate drops fractions, which changes
        ' nothing here because all coordinates are whole numbers.
        e.Graphics.DrawRectangle(udtPenLine, Rectangle.Truncate(rect))

        ' NoClip lets text run past its rectangle instead of being cut, so long values spill over
        ' neighbouring boxes rather than vanish. HotkeyPrefix None prints an ampersand in a name
        ' as itself instead of as an underline marker.
        Dim DrawFormat As New StringFormat(StringFormatFlags.NoClip)
        Dim sInfoFurnizor As String = ""
        DrawFormat.Alignment = StringAlignment.Near
        DrawFormat.HotkeyPrefix = Drawing.Text.HotkeyPrefix.None

        'FURNIZOR
        If bDemoVersion Then
            ' In the demo build the supplier name comes from InfoFirma with DEMO appended.
            ' Otherwise it is the sDenumireFirma value.
            sInfoFurnizor = "Furnizor: " & InfoFirma.Get_InfoFirma("Denumire") & " DEMO"
        Else
            sInfoFurnizor = "Furnizor: " & sDenumireFirma
        End If

        ' Supplier lines are joined with CRLF into one string and drawn in a single call, so the
        ' block wraps and stacks by itself inside its 270-wide rectangle.
        sInfoFurnizor = sInfoFurnizor & vbCrLf & "Nr. Reg. Com.: " & InfoFirma.Get_InfoFirma("NrRegCom")
        sInfoFurnizor = sInfoFurnizor & vbCrLf & "C.I.F. / C.N.P.: " & InfoFirma.Get_InfoFirma("CIF_CNP")
        sInfoFurnizor = sInfoFurnizor & vbCrLf & "Sediul: " & InfoFirma.Get_InfoFirma("Sediul")
        sInfoFurnizor = sInfoFurnizor & vbCrLf & "Judeţul: " & InfoFirma.Get_InfoFirma("Judetul")

        'In lei
        If InfoFirma.Get_InfoFirma("Valuta1") <> "" Then
            ' The first account and its bank are always printed, even when empty. The currency in
            ' parentheses appears only when Valuta1 is filled.
            sInfoFurnizor = sInfoFurnizor & vbCrLf & "IBAN (" & InfoFirma.Get_InfoFirma("Valuta1") & "): " & InfoFirma.Get_InfoFirma("ContIBAN1")
        Else
            sInfoFurnizor = sInfoFurnizor & vbCrLf & "IBAN: " & InfoFirma.Get_InfoFirma("ContIBAN1")
        End If
        sInfoFurnizor = sInfoFurnizor & vbCrLf & "Banca: " & InfoFirma.Get_InfoFirma("Banca1")

        'Altă valută
        If InfoFirma.Get_InfoFirma("ContIBAN2") <> "" Then
            ' The second account and its bank are added only when its IBAN is filled. An empty
            ' currency drops the parentheses, as for the first account.
            If InfoFirma.Get_InfoFirma("Valuta2") <> "" Then
                sInfoFurnizor = sInfoFurnizor & vbCrLf & "IBAN (" & InfoFirma.Get_InfoFirma("Valuta2") & "): " & InfoFirma.Get_InfoFirma("ContIBAN2")
            Else
                sInfoFurnizor = sInfoFurnizor & vbCrLf & "IBAN: " & InfoFirma.Get_InfoFirma("ContIBAN2")
            End If
            sInfoFurnizor = sInfoFurnizor & vbCrLf & "Banca: " & InfoFirma.Get_InfoFirma("Banca2")
        End If

        'Altă valută
        If InfoFirma.Get_InfoFirma("ContIBAN3") <> "" Then
            ' The third account follows the same rule as the second.
            If InfoFirma.Get_InfoFirma("Valuta3") <> "" Then
                sInfoFurnizor = sInfoFurnizor & vbCrLf & "IBAN (" & InfoFirma.Get_InfoFirma("Valuta3") & "): " & InfoFirma.Get_InfoFirma("ContIBAN3")
            Else
                sInfoFurnizor = sInfoFurnizor & vbCrLf & "IBAN: " & InfoFirma.Get_InfoFirma("ContIBAN3")
            End If
            sInfoFurnizor = sInfoFurnizor & vbCrLf & "Banca: " & InfoFirma.Get_InfoFirma("Banca3")
        End If

        sInfoFurnizor = sInfoFurnizor & vbCrLf & "Capital social: " & InfoFirma.Get_InfoFirma("CapitalSocial")
        ' The working-point line is left out when empty, while the capital line and the free-text
        ' line are always appended.
        If InfoFirma.Get_InfoFirma("PunctDeLucru") <> "" Then sInfoFurnizor = sInfoFurnizor & vbCrLf & "Punct de lucru: " & InfoFirma.Get_InfoFirma("PunctDeLucru")

        sInfoFurnizor = sInfoFurnizor & vbCrLf & InfoFirma.Get_InfoFirma("AlteInformatii")
        rect = New RectangleF(x, y, 270, 220)
        ' The rectangle is as tall as the frame, but with NoClip a long supplier block can run
        ' below it into the table caption.
        e.Graphics.DrawString(sInfoFurnizor, Font9, udtBrushText, rect, DrawFormat)

        'Sigla
        e.Graphics.DrawImage(InfoFirma.GetImageFromDatabase("Sigla"), New RectangleF(x + 270, y + 5, 210, 80))
        ' The logo fills the middle column beside the supplier text. The background image sits at
        ' y + 470, inside the item table body, and is drawn before any table line or row so that
        ' the grid and item text paint over it.
        e.Graphics.DrawImage(InfoFirma.GetImageFromDatabase("Fundal"), New RectangleF(x + 158, y + 470, 435, 130))

        ' The title is centred in the same 210-wide middle column as the logo, between y + 90 and
        ' y + 145.
        DrawFormat.Alignment = StringAlignment.Center

        'Titlul
        If bDemoVersion Then
            ' Both branches use the same rectangle; only the title text differs.
            rect = New RectangleF(x + 270, y + 90, 210, 55)
            e.Graphics.DrawString("PROFORMĂ DEMO", FontA4, udtBrushText, rect, DrawFormat)
        Else
            rect = New RectangleF(x + 270, y + 90, 210, 55)
            e.Graphics.DrawString("FACTURĂ PROFORMĂ", FontA4, udtBrushText, rect, DrawFormat)
        End If

        ' Left alignment is restored before the number box, since the title set it to centre.
        DrawFormat.Alignment = StringAlignment.Near

        'Dreptunghi dată factură
        rect = New RectangleF(x + 270, y + 155, 210, 30)
        ' Number and date box under the title, 30 high. Cell 0 is the document number. Cell 1 is
        ' the date, printed as two-digit day and month and four-digit year separated by dots.
        e.Graphics.DrawRectangle(udtPenLine, Rectangle.Truncate(rect))
        e.Graphics.DrawString("Număr: " & DataGridView1.SelectedCells.Item(0).Value.ToString & vbCrLf & "Data (ziua, luna, anul): " & Format(DataGridView1.SelectedCells.Item(1).Value, "dd.MM.yyyy"), Font9, udtBrushText, rect, DrawFormat)

        'Dreptunghi cumpărător
        DrawFormat.Alignment = StringAlignment.Near
        ' Buyer block in the right column from x + 480, 250 wide and 200 high, which leaves the
        ' frame's bottom 20 units for the currency line. Cells 4 to 10 give name, registry number,
        ' tax code, seat, county, IBAN and bank.
        rect = New RectangleF(x + 480, y, 250, 200)
        If bDemoVersion Then
            ' In the demo build the buyer name is marked too; the two calls are otherwise the
            ' same.
            e.Graphics.DrawString("Cumpărător: " & DataGridView1.SelectedCells.Item(4).Value.ToString & " DEMO" & vbCrLf & _
                                    "Nr. Reg. Com.: " & DataGridView1.SelectedCells.Item(5).Value.ToString & vbCrLf & _
                                    "C.I.F./C.N.P.: " & DataGridView1.SelectedCells.Item(6).Value.ToString & vbCrLf & _
                                    "Sediul: " & DataGridView1.SelectedCells.Item(7).Value.ToString & vbCrLf & _
                                    "Judeţul: " & DataGridView1.SelectedCells.Item(8).Value.ToString & vbCrLf & _
                                    "IBAN: " & DataGridView1.SelectedCells.Item(9).Value.ToString & vbCrLf & _
                                    "Banca: " & DataGridView1.SelectedCells.Item(10).Value.ToString, Font9, udtBrushText, rect, DrawFormat)
        Else
            e.Graphics.DrawString("Cumpărător: " & DataGridView1.SelectedCells.Item(4).Value.ToString & vbCrLf & _
                                    "Nr. Reg. Com.: " & DataGridView1.SelectedCells.Item(5).Value.ToString & vbCrLf & _
                                    "C.I.F./C.N.P.: " & DataGridView1.SelectedCells.Item(6).Value.ToString & vbCrLf & _
                                    "Sediul: " & DataGridView1.SelectedCells.Item(7).Value.ToString & vbCrLf & _
                                    "Judeţul: " & DataGridView1.SelectedCells.Item(8).Value.ToString & vbCrLf & _
                                    "IBAN: " & DataGridView1.SelectedCells.Item(9).Value.ToString & vbCrLf & _
                                    "Banca: " & DataGridView1.SelectedCells.Item(10).Value.ToString, Font9, udtBrushText, rect, DrawFormat)
        End If

        ' Both options are stored as text and converted to Boolean by VB when not empty; an empty
        ' value means False. With a rate other than 1, bTiparesteleInLEI converts the amounts to
        ' lei, and bTipaEchivalentLEI shows each amount in the document currency with the lei
        ' figure in brackets. The lei-only option is tested first everywhere, so it wins when both
        ' are set.
        Dim bTiparesteleInLEI, bTipaEchivalentLEI As Boolean
        If cAppSettings.GetSetting("bTiparesteDoarInLEI") = "" Then
            bTiparesteleInLEI = False
        Else
            bTiparesteleInLEI = cAppSettings.GetSetting("bTiparesteDoarInLEI")
        End If

        If cAppSettings.GetSetting("bTiparesteEchivalentaLEI") = "" Then
            bTipaEchivalentLEI = False
        Else
            bTipaEchivalentLEI = cAppSettings.GetSetting("bTiparesteEchivalentaLEI")
        End If

        DrawFormat.Alignment = StringAlignment.Far
        ' Currency line, right aligned in the last 240 units of the frame's bottom strip.
        rect = New RectangleF(x + 510, y + 200, 240, 20)
        If bTiparesteleInLEI Then
            ' In lei-only mode the header says LEI whatever currency cell 22 holds.
            e.Graphics.DrawString("Monedă: LEI", Font9, udtBrushText, rect, DrawFormat)
        Else
            ' Cell 22 is the currency and cell 23 the exchange rate. Comparing the cell text with
            ' 1 converts it to a number, so any text that parses to 1 counts as rate 1. At rate 1
            ' only the currency name is printed, with no lei equivalent.
            If DataGridView1.SelectedCells.Item(23).Value.ToString <> 1 Then
                If bTipaEchivalentLEI Then
                    ' The rate is printed as the raw cell text, as in 1 <currency> = <rate> LEI.
                    e.Graphics.DrawString("Monedă: " & DataGridView1.SelectedCells.Item(22).Value.ToString & " (1 " & DataGridView1.SelectedCells.Item(22).Value.ToString & " = " & DataGridView1.SelectedCells.Item(23).Value.ToString & " LEI)", Font9, udtBrushText, rect, DrawFormat)
                Else
                    e.Graphics.DrawString("Monedă: " & DataGridView1.SelectedCells.Item(22).Value.ToString, Font9, udtBrushText, rect, DrawFormat)
                End If
            Else
                e.Graphics.DrawString("Monedă: " & DataGridView1.SelectedCells.Item(22).Value.ToString, Font9, udtBrushText, rect, DrawFormat)
            End If
        End If

        Dim sNoteFooterPag1 As String = ""
        ' The due date from cell 3 is formatted day.month.year and ends with CRLF, so cell 21's
        ' free text starts on the next line. If both cells are empty the note stays empty. That
        ' decides the body height and whether the note box is drawn.
        If DataGridView1.SelectedCells.Item(3).Value.ToString <> "" Then sNoteFooterPag1 = "Data scadentă: " & Format(DataGridView1.SelectedCells.Item(3).Value, "dd.MM.yyyy") & vbCrLf
        If DataGridView1.SelectedCells.Item(21).Value.ToString <> "" Then sNoteFooterPag1 = sNoteFooterPag1 & DataGridView1.SelectedCells.Item(21).Value.ToString

        ' iNextPS is the offset of the signatures and totals block below the table, and iIndexPS
        ' walks PSArray. The totals start at 0 on every call, because each page recomputes them
        ' from all items.
        Dim iNextPS, iIndexPS As Integer
        Dim Total_Valoare As Double = 0
        Dim Total_Plata_LEI As Double = 0
        Dim Total_Valoare_LEI As Double = 0
        Dim Total_TVA As Double = 0
        Dim Total_Plata As Double = 0

        DrawFormat.Alignment = StringAlignment.Center
        ' Cell 31 identifies the proforma for the three helper calls. Neither non-payer nor
        ' single-rate selects the standard layout with a VAT rate column. Single-rate drops that
        ' column and prints the rate once near the title. A non-payer gets a table with no VAT
        ' columns at all.
        If Not IsNeplatitorTVA_Proforma(DataGridView1.SelectedCells.Item(31).Value.ToString) Then
            If Not IsCotaUnicaTVA_Proforma(DataGridView1.SelectedCells.Item(31).Value.ToString) Then
                'Paginare
                iNextPS = 849

                ' The table starts right below the supplier frame at y + 220: a 40-high caption
                ' row, a 16-high row of column numbers at y + 260, and the body from y + 276. The
                ' widths 40, 142, 40, 80, 112, 112, 112 and 112 add up to 750, the frame width.
                ' Each left edge is the sum of the widths before it.
                rect = New RectangleF(x, y + 220, 40, 40)
                e.Graphics.DrawRectangle(udtPenLine, Rectangle.Truncate(rect))
                e.Graphics.DrawString("Nr. crt.", Font9, udtBrushText, rect, DrawFormat)
                rect = New RectangleF(x + 40, y + 220, 142, 40)
                e.Graphics.DrawRectangle(udtPenLine, Rectangle.Truncate(rect))
                e.Graphics.DrawString("Denumirea produselor" & vbCrLf & "sau a serviciilor", Font9, udtBrushText, rect, DrawFormat)
                rect = New RectangleF(x + 182, y + 220, 40, 40)
                e.Graphics.DrawRectangle(udtPenLine, Rectangle.Truncate(rect))
                e.Graphics.DrawString("U.M.", Font9, udtBrushText, rect, DrawFormat)
                rect = New RectangleF(x + 222, y + 220, 80, 40)
                e.Graphics.DrawRectangle(udtPenLine, Rectangle.Truncate(rect))
                e.Graphics.DrawString("Cantitatea", Font9, udtBrushText, rect, DrawFormat)
                rect = New RectangleF(x + 302, y + 220, 112, 40)
                e.Graphics.DrawRectangle(udtPenLine, Rectangle.Truncate(rect))
                e.Graphics.DrawString("Preţ unitar" & vbCrLf & "(fără T.V.A.)", Font9, udtBrushText, rect, DrawFormat)
                rect = New RectangleF(x + 414, y + 220, 112, 40)
                e.Graphics.DrawRectangle(udtPenLine, Rectangle.Truncate(rect))
                e.Graphics.DrawString("Cota T.V.A.", Font9, udtBrushText, rect, DrawFormat)
                rect = New RectangleF(x + 526, y + 220, 112, 40)
                e.Graphics.DrawRectangle(udtPenLine, Rectangle.Truncate(rect))
                e.Graphics.DrawString("Valoarea", Font9, udtBrushText, rect, DrawFormat)
                rect = New RectangleF(x + 638, y + 220, 112, 40)
                e.Graphics.DrawRectangle(udtPenLine, Rectangle.Truncate(rect))
                e.Graphics.DrawString("Valoarea T.V.A.", Font9, udtBrushText, rect, DrawFormat)


                ' Column-number row in the 8 point font, using the same edges as the captions
                ' above.
                rect = New RectangleF(x, y + 260, 40, 16)
                e.Graphics.DrawRectangle(udtPenLine, Rectangle.Truncate(rect))
                e.Graphics.DrawString("0", Font8, udtBrushText, rect, DrawFormat)
                rect = New RectangleF(x + 40, y + 260, 142, 16)
                e.Graphics.DrawRectangle(udtPenLine, Rectangle.Truncate(rect))
                e.Graphics.DrawString("1", Font8, udtBrushText, rect, DrawFormat)
                rect = New RectangleF(x + 182, y + 260, 40, 16)
                e.Graphics.DrawRectangle(udtPenLine, Rectangle.Truncate(rect))
                e.Graphics.DrawString("2", Font8, udtBrushText, rect, DrawFormat)
                rect = New RectangleF(x + 222, y + 260, 80, 16)
                e.Graphics.DrawRectangle(udtPenLine, Rectangle.Truncate(rect))
                e.Graphics.DrawString("3", Font8, udtBrushText, rect, DrawFormat)
                rect = New RectangleF(x + 302, y + 260, 112, 16)
                e.Graphics.DrawRectangle(udtPenLine, Rectangle.Truncate(rect))
                e.Graphics.DrawString("4", Font8, udtBrushText, rect, DrawFormat)
                rect = New RectangleF(x + 414, y + 260, 112, 16)
                e.Graphics.DrawRectangle(udtPenLine, Rectangle.Truncate(rect))
                e.Graphics.DrawString("5", Font8, udtBrushText, rect, DrawFormat)
                rect = New RectangleF(x + 526, y + 260, 112, 16)
                e.Graphics.DrawRectangle(udtPenLine, Rectangle.Truncate(rect))
                ' Column 6 is labelled as the product of columns 3 and 4, quantity times unit
                ' price.
                e.Graphics.DrawString("6 (3x4)", Font8, udtBrushText, rect, DrawFormat)
                rect = New RectangleF(x + 638, y + 260, 112, 16)
                e.Graphics.DrawRectangle(udtPenLine, Rectangle.Truncate(rect))
                e.Graphics.DrawString("7", Font8, udtBrushText, rect, DrawFormat)

                ' Body height puts the table bottom exactly on the note box, or on the totals
                ' block at y + iNextPS. Without a note, 276 + 573 = 849. A single note box of 45
                ' leaves 528, ending at 804 = 849 - 45. A double box of 90 leaves 483. An empty
                ' bSpatiuDubluMentiuni counts as single, and testing for empty first keeps the
                ' Boolean conversion away from an empty string, which would throw.
                Dim iBodyHeight As Integer
                If sNoteFooterPag1 <> "" Then
                    If cAppSettings.GetSetting("bSpatiuDubluMentiuni") <> "" Then
                        If cAppSettings.GetSetting("bSpatiuDubluMentiuni") Then
                            iBodyHeight = 483
                        Else
                            iBodyHeight = 528
                        End If
                    Else
                        iBodyHeight = 528
                    End If
                Else
                    iBodyHeight = 573
                End If

                ' Column frames are full-height rectangles, so their vertical lines run the whole
                ' body whatever the number of items.
                rect = New RectangleF(x, y + 276, 40, iBodyHeight)
                e.Graphics.DrawRectangle(udtPenLine, Rectangle.Truncate(rect))
                rect = New RectangleF(x + 40, y + 276, 142, iBodyHeight)
                e.Graphics.DrawRectangle(udtPenLine, Rectangle.Truncate(rect))
                rect = New RectangleF(x + 182, y + 276, 40, iBodyHeight)
                e.Graphics.DrawRectangle(udtPenLine, Rectangle.Truncate(rect))
                rect = New RectangleF(x + 222, y + 276, 80, iBodyHeight)
                e.Graphics.DrawRectangle(udtPenLine, Rectangle.Truncate(rect))
                rect = New RectangleF(x + 302, y + 276, 112, iBodyHeight)
                e.Graphics.DrawRectangle(udtPenLine, Rectangle.Truncate(rect))
                rect = New RectangleF(x + 414, y + 276, 112, iBodyHeight)
                e.Graphics.DrawRectangle(udtPenLine, Rectangle.Truncate(rect))
                rect = New RectangleF(x + 526, y + 276, 112, iBodyHeight)
                e.Graphics.DrawRectangle(udtPenLine, Rectangle.Truncate(rect))
                rect = New RectangleF(x + 638, y + 276, 112, iBodyHeight)
                e.Graphics.DrawRectangle(udtPenLine, Rectangle.Truncate(rect))

                ' PSArray is copied from arr right after this call, so the call must stay
                ' before the copy.
                Get_PS_Proforma(DataGridView1.SelectedCells.Item(31).Value.ToString)
                ' The walk below starts from the first string of the first item.
                iIndexPS = 0
                Dim PSArray() As String = CType(arr.ToArray(GetType(String)), String())

                ' Each item takes seven consecutive strings: 0 name, 1 unit, 2 quantity, 3 unit
                ' price, 4 value, 5 VAT rate, 6 VAT value. Item k therefore starts at index 7 * (k
                ' - 1). The length must be a multiple of 7, because "/" gives a Double that is
                ' rounded to the Integer bound; 11 / 7 rounds to 2 and would index past the end.
                ' An empty array runs no rows and leaves every total at 0.
                ' Every page runs all rows, since the totals are summed in the loop. The clip
                ' keeps the rows of this page only, shifted up to the top of the body.
                Dim nRanduriPePagina As Integer = Math.Max(1, Int(iBodyHeight / nInaltimeLinie))
                ' Save captures the clip and transform so that Restore after the loop puts them
                ' back for the bottom block. The clip is set before the shift, so it stays fixed
                ' on the body while the rows move under it. With height 30 and no note, 19 rows
                ' fit. On page 1 the shift is 570, so row 20, laid out at 35 + 276 + 570 = 881,
                ' shows at 311, the top of the body.
                Dim stareGrafica = e.Graphics.Save()
                e.Graphics.SetClip(New RectangleF(x, y + 276, 750, nRanduriPePagina * nInaltimeLinie))
                e.Graphics.TranslateTransform(0, -iPagina * nRanduriPePagina * nInaltimeLinie)
                ' For item k to start at 7 × (k - 1), iIndexPS has to advance by exactly 7 per
                ' pass. The steps below are +1, +1, +1, +2, -1, +2 and +1, which add up to 7.
                For iNrCrt = 1 To PSArray.Length / 7
                    ' The string format is replaced to change alignment: the item number is
                    ' centred, the name left, and everything from the unit onwards centred. The
                    ' last format made in a pass is centred, so the later columns keep centre
                    ' alignment.
                    DrawFormat.Dispose()
                    DrawFormat = New StringFormat(Drawing.StringFormatFlags.NoClip)
                    DrawFormat.Alignment = StringAlignment.Center
                    ' The row top is y + 276 + (k - 1) * nInaltimeLinie. At height 30, row 3
                    ' starts at 35 + 276 + 60 = 371.
                    rect = New RectangleF(x, y + 276 + ((iNrCrt - 1) * nInaltimeLinie), 40, nInaltimeLinie)
                    e.Graphics.DrawString(iNrCrt.ToString, Font9, udtBrushText, rect, DrawFormat)
                    DrawFormat.Dispose()
                    DrawFormat = New StringFormat(Drawing.StringFormatFlags.NoClip)
                    DrawFormat.Alignment = StringAlignment.Near
                    rect = New RectangleF(x + 40, y + 276 + ((iNrCrt - 1) * nInaltimeLinie), 142, nInaltimeLinie)
                    ' With b as the item's first index, the name is at b and the unit at b + 1.
                    e.Graphics.DrawString(PSArray(iIndexPS), Font9, udtBrushText, rect, DrawFormat)
                    iIndexPS = iIndexPS + 1
                    DrawFormat.Dispose()
                    DrawFormat = New StringFormat(Drawing.StringFormatFlags.NoClip)
                    DrawFormat.Alignment = StringAlignment.Center
                    rect = New RectangleF(x + 182, y + 276 + ((iNrCrt - 1) * nInaltimeLinie), 40, nInaltimeLinie)
                    e.Graphics.DrawString(PSArray(iIndexPS), Font9, udtBrushText, rect, DrawFormat)
                    iIndexPS = iIndexPS + 1

                    rect = New RectangleF(x + 222, y + 276 + ((iNrCrt - 1) * nInaltimeLinie), 80, nInaltimeLinie)
                    ' The quantity at b + 2 is printed as stored, without the sZecimale format
                    ' applied to amounts.
                    e.Graphics.DrawString(PSArray(iIndexPS), Font9, udtBrushText, rect, DrawFormat)
                    iIndexPS = iIndexPS + 1
                    rect = New RectangleF(x + 302, y + 276 + ((iNrCrt - 1) * nInaltimeLinie), 112, nInaltimeLinie)
                    ' Unit price column, index b + 3. Lei-only multiplies by the rate and formats
                    ' with sZecimale. Equivalent mode prints the price with the currency and the
                    ' lei figure below it in brackets. Otherwise, and at rate 1, the stored price
                    ' is formatted.
                    If DataGridView1.SelectedCells.Item(23).Value.ToString <> 1 Then
                        If bTiparesteleInLEI Then
                            ' With a two-decimal sZecimale, a price of 10.50 at rate 4.9753 is
                            ' 52.24065, printed as 52.24.
                            e.Graphics.DrawString((CDbl(PSArray(iIndexPS)) * CDbl(DataGridView1.SelectedCells.Item(23).Value.ToString)).ToString(sZecimale), Font9, udtBrushText, rect, DrawFormat)
                        Else
                            If bTipaEchivalentLEI Then
                                e.Graphics.DrawString(CDbl(PSArray(iIndexPS)).ToString(sZecimale) & " " & DataGridView1.SelectedCells.Item(22).Value.ToString & vbCrLf & _
                                                      "[" & (CDbl(PSArray(iIndexPS)) * CDbl(DataGridView1.SelectedCells.Item(23).Value.ToString)).ToString(sZecimale) & " LEI]", Font9, udtBrushText, rect, DrawFormat)
                            Else
                                e.Graphics.DrawString(CDbl(PSArray(iIndexPS)).ToString(sZecimale), Font9, udtBrushText, rect, DrawFormat)
                            End If
                        End If
                    Else
                        e.Graphics.DrawString(CDbl(PSArray(iIndexPS)).ToString(sZecimale), Font9, udtBrushText, rect, DrawFormat)
                    End If

                    ' This jumps to b + 5, the VAT rate, which is printed as stored. The next step
                    ' goes back to b + 4 for the value.
                    iIndexPS = iIndexPS + 2
                    rect = New RectangleF(x + 414, y + 276 + ((iNrCrt - 1) * nInaltimeLinie), 112, nInaltimeLinie)
                    e.Graphics.DrawString(PSArray(iIndexPS), Font9, udtBrushText, rect, DrawFormat)

                    iIndexPS = iIndexPS - 1
                    rect = New RectangleF(x + 526, y + 276 + ((iNrCrt - 1) * nInaltimeLinie), 112, nInaltimeLinie)
                    If DataGridView1.SelectedCells.Item(23).Value.ToString <> 1 Then
                        If bTiparesteleInLEI Then
                            ' The lei value converts and rounds the unit price first, then
                            ' multiplies by the quantity. ToString(sZecimale) does the rounding,
                            ' and multiplying that string by the quantity string makes VB parse
                            ' both as Double. With price 10.50, rate 4.9753 and quantity 3: 52.24
                            ' × 3 = 156.72.
                            e.Graphics.DrawString(CStr((CDbl(PSArray(iIndexPS - 1)) * CDbl(DataGridView1.SelectedCells.Item(23).Value.ToString)).ToString(sZecimale) * PSArray(iIndexPS - 2)), Font9, udtBrushText, rect, DrawFormat)
                        Else
                            If bTipaEchivalentLEI Then
                                ' Equivalent mode prints the stored value at b + 4 and, in
                                ' brackets, the same lei figure as the lei-only branch.
                                e.Graphics.DrawString(CDbl(PSArray(iIndexPS)).ToString(sZecimale) & " " & DataGridView1.SelectedCells.Item(22).Value.ToString & vbCrLf & _
                                                    "[" & CStr((CDbl(PSArray(iIndexPS - 1)) * CDbl(DataGridView1.SelectedCells.Item(23).Value.ToString)).ToString(sZecimale) * PSArray(iIndexPS - 2)) & " LEI]", Font9, udtBrushText, rect, DrawFormat)
                            Else
                                ' With a rate other than 1 and neither option set, this column
                                ' shows quantity times price computed from the strings, with
                                ' default formatting, rather than the stored value at b + 4.
                                e.Graphics.DrawString(CStr(PSArray(iIndexPS - 1) * PSArray(iIndexPS - 2)), Font9, udtBrushText, rect, DrawFormat)
                            End If
                        End If
                    Else
                        ' At rate 1 the stored value at b + 4 is printed with sZecimale.
                        e.Graphics.DrawString(CDbl(PSArray(iIndexPS)).ToString(sZecimale), Font9, udtBrushText, rect, DrawFormat)
                    End If

                    ' The lei total adds each row's rounded-then-multiplied lei value, the same
                    ' figure the lei column shows, and stays 0 at rate 1. Total_Valoare adds the
                    ' stored values in the document currency, whatever the rate or options.
                    If DataGridView1.SelectedCells.Item(23).Value.ToString <> 1 Then Total_Valoare_LEI = Total_Valoare_LEI + (CDbl(PSArray(iIndexPS - 1)) * CDbl(DataGridView1.SelectedCells.Item(23).Value.ToString)).ToString(sZecimale) * PSArray(iIndexPS - 2)
                    Total_Valoare = Total_Valoare + CDbl(PSArray(iIndexPS))

                    ' Now at b + 6, the VAT value; Total_TVA sums it in the document currency.
                    iIndexPS = iIndexPS + 2
                    rect = New RectangleF(x + 638, y + 276 + ((iNrCrt - 1) * nInaltimeLinie), 112, nInaltimeLinie)
                    If DataGridView1.SelectedCells.Item(23).Value.ToString <> 1 Then
                        If bTiparesteleInLEI Then
                            ' VAT in lei is the stored VAT value times the rate, rounded once with
                            ' sZecimale, without the per-unit step used for the value column.
                            e.Graphics.DrawString((CDbl(PSArray(iIndexPS)) * CDbl(DataGridView1.SelectedCells.Item(23).Value.ToString)).ToString(sZecimale), Font9, udtBrushText, rect, DrawFormat)
                        Else
                            If bTipaEchivalentLEI Then
                                e.Graphics.DrawString(CDbl(PSArray(iIndexPS)).ToString(sZecimale) & " " & DataGridView1.SelectedCells.Item(22).Value.ToString & vbCrLf & _
                                                    "[" & (CDbl(PSArray(iIndexPS)) * CDbl(DataGridView1.SelectedCells.Item(23).Value.ToString)).ToString(sZecimale) & " LEI]", Font9, udtBrushText, rect, DrawFormat)
                            Else
                                e.Graphics.DrawString(CDbl(PSArray(iIndexPS)).ToString(sZecimale), Font9, udtBrushText, rect, DrawFormat)
                            End If
                        End If
                    Else
                        e.Graphics.DrawString(CDbl(PSArray(iIndexPS)).ToString(sZecimale), Font9, udtBrushText, rect, DrawFormat)
                    End If
                    Total_TVA = Total_TVA + CDbl(PSArray(iIndexPS))

                    ' b + 7, the first index of the next item.
                    iIndexPS = iIndexPS + 1
                    ' The optional divider is drawn at the top of each row, so the first one falls
                    ' on the body's top edge. It is clipped and shifted like the row text.
                    If cAppSettings.GetSetting("bLinieDespartitoare") <> "" Then
                        If cAppSettings.GetSetting("bLinieDespartitoare") Then
                            e.Graphics.DrawLine(udtPenLine, x, y + 276 + ((iNrCrt - 1) * nInaltimeLinie), x + 750, y + 276 + ((iNrCrt - 1) * nInaltimeLinie))
                        End If
                    End If
                Next
                ' Restore removes the clip and the shift, so everything below is drawn at its
                ' fixed place on every page.
                e.Graphics.Restore(stareGrafica)
                ' Another page is requested while items remain beyond this page's last row. With
                ' 40 items and 19 rows: page 0 tests 40 > 19, page 1 tests 40 > 38, and page 2
                ' tests 40 > 57, which is False, giving three pages.
                e.HasMorePages = PSArray.Length / 7 > (iPagina + 1) * nRanduriPePagina

                ' Grand total in the document currency: the sum of the stored values plus the sum
                ' of VAT.
                Total_Plata = Total_Valoare + Total_TVA
                ' Lei grand total: the lei column 6 sum plus the VAT sum, converted once and
                ' rounded. A VAT sum of 5.70 at 4.9753 is 28.35921, which rounds to 28.36; added
                ' to 149.25 this gives 177.61. It also runs for rate 1, where Total_Valoare_LEI stays 0,
                ' but it is printed only when the rate differs from 1.
                Total_Plata_LEI = Total_Valoare_LEI + CDbl((Total_TVA * CDbl(DataGridView1.SelectedCells.Item(23).Value.ToString)).ToString(sZecimale))

                DrawFormat.Alignment = StringAlignment.Near
                ' The note box sits just above the totals block: from 849 - 45 = 804 for single
                ' spacing, or 849 - 90 = 759 for double, matching the body heights chosen earlier.
                If sNoteFooterPag1 <> "" Then
                    Dim iFooter As Integer = 45
                    If cAppSettings.GetSetting("bSpatiuDubluMentiuni") <> "" Then
                        If cAppSettings.GetSetting("bSpatiuDubluMentiuni") Then iFooter = 90
                    End If
                    rect = New RectangleF(x, y + iNextPS - iFooter, 750, iFooter)
                    e.Graphics.DrawRectangle(udtPenLine, Rectangle.Truncate(rect))
                    e.Graphics.DrawString(sNoteFooterPag1, Font9, udtBrushText, rect, DrawFormat)
                End If

                ' The stamp image fills the left box, 140 by 136. The box outline and its caption
                ' are drawn over the image.
                e.Graphics.DrawImage(InfoFirma.GetImageFromDatabase("SemnaturaStampila"), New RectangleF(x, y + iNextPS, 140, 136))
                rect = New RectangleF(x, y + iNextPS, 140, 136)
                e.Graphics.DrawRectangle(udtPenLine, Rectangle.Truncate(rect))
                e.Graphics.DrawString("Semnătura şi ştampila furnizorului", Font9, udtBrushText, rect, DrawFormat)

                ' The preparer text is placed in the lower 53 units of the same box, from +83, and
                ' only when cell 24 holds a name. Cells 25 to 28 give the identity document, its
                ' series, its number and the personal code.
                If DataGridView1.SelectedCells.Item(24).Value.ToString <> "" Then
                    rect = New RectangleF(x, y + iNextPS + 83, 140, 53)
                    e.Graphics.DrawString("Întocmit de:" & vbCrLf & DataGridView1.SelectedCells.Item(24).Value.ToString & vbCrLf & DataGridView1.SelectedCells.Item(25).Value.ToString & " seria " & DataGridView1.SelectedCells.Item(26).Value.ToString & " nr. " & DataGridView1.SelectedCells.Item(27).Value.ToString & " CNP: " & DataGridView1.SelectedCells.Item(28).Value.ToString, Font8, udtBrushText, rect, DrawFormat)
                End If

                ' Expedition box, 274 wide from x + 140 to x + 414, where the Total caption column
                ' begins.
                rect = New RectangleF(x + 140, y + iNextPS, 274, 136)
                e.Graphics.DrawRectangle(udtPenLine, Rectangle.Truncate(rect))


                ' OrElse matters here. An empty setting means print, and the second test, which
                ' converts the text to Boolean, is reached only when the text is not empty. Cells
                ' 11 to 17 give delegate name, ID series and number, issuer, transport means and
                ' number, and the date.
                If cAppSettings.GetSetting("bTiparesteInfoExpeditie") = "" OrElse cAppSettings.GetSetting("bTiparesteInfoExpeditie") Then
                    e.Graphics.DrawString("Date privind expediţia" & vbCrLf & _
                    "Numele delegatului " & DataGridView1.SelectedCells.Item(11).Value.ToString & vbCrLf & _
                    "B.I./C.I. seria " & DataGridView1.SelectedCells.Item(12).Value.ToString & " nr. " & DataGridView1.SelectedCells.Item(13).Value.ToString & vbCrLf & _
                    "eliberat(ă) de " & DataGridView1.SelectedCells.Item(14).Value.ToString & vbCrLf & _
                    "Mijlocul de transport " & DataGridView1.SelectedCells.Item(15).Value.ToString & " nr. " & DataGridView1.SelectedCells.Item(16).Value.ToString & vbCrLf & _
                    "Expedierea s-a făcut în prezenţa noastră la" & vbCrLf & _
                    "data de " & DataGridView1.SelectedCells.Item(17).Value.ToString, Font9, udtBrushText, rect, DrawFormat)
                End If

                ' Under columns 4 and 5 the block stacks a Total caption and the receipt signature
                ' box, 68 high each, filling the block's 136.
                rect = New RectangleF(x + 414, y + iNextPS, 112, 68)
                e.Graphics.DrawRectangle(udtPenLine, Rectangle.Truncate(rect))
                e.Graphics.DrawString("Total", Font9, udtBrushText, rect, DrawFormat)
                rect = New RectangleF(x + 414, y + iNextPS + 68, 112, 68)
                e.Graphics.DrawRectangle(udtPenLine, Rectangle.Truncate(rect))
                e.Graphics.DrawString("Semnătura de primire", Font9, udtBrushText, rect, DrawFormat)

                DrawFormat.Alignment = StringAlignment.Center
                ' Column 6 total. Lei-only prints Total_Valoare_LEI with default Double formatting
                ' rather than sZecimale. Equivalent mode shows the currency total with the lei
                ' total in brackets.
                rect = New RectangleF(x + 526, y + iNextPS, 112, 68)
                e.Graphics.DrawRectangle(udtPenLine, Rectangle.Truncate(rect))
                If DataGridView1.SelectedCells.Item(23).Value.ToString <> 1 Then
                    If bTiparesteleInLEI Then
                        e.Graphics.DrawString(Total_Valoare_LEI, Font9, udtBrushText, rect, DrawFormat)
                    Else
                        If bTipaEchivalentLEI Then
                            e.Graphics.DrawString(Total_Valoare.ToString(sZecimale) & " " & DataGridView1.SelectedCells.Item(22).Value.ToString & vbCrLf & _
                                                    "[" & Total_Valoare_LEI & " LEI]", Font9, udtBrushText, rect, DrawFormat)
                        Else
                            e.Graphics.DrawString(Total_Valoare.ToString(sZecimale), Font9, udtBrushText, rect, DrawFormat)
                        End If
                    End If
                Else
                    e.Graphics.DrawString(Total_Valoare.ToString(sZecimale), Font9, udtBrushText, rect, DrawFormat)
                End If

                rect = New RectangleF(x + 638, y + iNextPS, 112, 68)
                e.Graphics.DrawRectangle(udtPenLine, Rectangle.Truncate(rect))
                If DataGridView1.SelectedCells.Item(23).Value.ToString <> 1 Then
                    If bTiparesteleInLEI Then
                        ' The VAT total in lei is the summed VAT times the rate, rounded once, not
                        ' an addition of the row figures.
                        e.Graphics.DrawString((Total_TVA * CDbl(DataGridView1.SelectedCells.Item(23).Value.ToString)).ToString(sZecimale), Font9, udtBrushText, rect, DrawFormat)
                    Else
                        If bTipaEchivalentLEI Then
                            e.Graphics.DrawString(Total_TVA.ToString(sZecimale) & " " & DataGridView1.SelectedCells.Item(22).Value.ToString & vbCrLf & _
                                                    "[" & (Total_TVA * CDbl(DataGridView1.SelectedCells.Item(23).Value.ToString)).ToString(sZecimale) & " LEI]", Font9, udtBrushText, rect, DrawFormat)
                        Else
                            e.Graphics.DrawString(Total_TVA.ToString(sZecimale), Font9, udtBrushText, rect, DrawFormat)
                        End If
                    End If
                Else
                    e.Graphics.DrawString(Total_TVA.ToString(sZecimale), Font9, udtBrushText, rect, DrawFormat)
                End If

                ' The grand total box spans columns 6 and 7, 224 wide. Its caption sits at the top
                ' and the figure is drawn 20 units lower in the larger bold font.
                rect = New RectangleF(x + 526, y + iNextPS + 68, 224, 68)
                e.Graphics.DrawRectangle(udtPenLine, Rectangle.Truncate(rect))
                e.Graphics.DrawString("Total de plată (col. 6 + col. 7)", Font9, udtBrushText, rect, DrawFormat)
                rect = New RectangleF(x + 526, y + iNextPS + 88, 224, 48)
                If DataGridView1.SelectedCells.Item(23).Value.ToString <> 1 Then
                    If bTiparesteleInLEI Then
                        ' "#,##0.00" always gives two decimals with the current culture's group
                        ' separator, so 1234.5 prints as 1,234.50 under an English culture.
                        ' Lei-only shows Total_Plata_LEI, the lei value total plus the converted
                        ' VAT.
                        e.Graphics.DrawString(Total_Plata_LEI.ToString("#,##0.00"), Font10, udtBrushText, rect, DrawFormat)
                    Else
                        If bTipaEchivalentLEI Then
                            ' Equivalent mode puts the currency grand total on the first line and
                            ' the lei grand total in brackets on the second.
                            e.Graphics.DrawString(Total_Plata.ToString("#,##0.00") & " " & DataGridView1.SelectedCells.Item(22).Value.ToString & vbCrLf & _
                                                    "[" & Total_Plata_LEI.ToString("#,##0.00") & " LEI]", Font10, udtBrushText, rect, DrawFormat)
                        Else
                            e.Graphics.DrawString(Total_Plata.ToString("#,##0.00"), Font10, udtBrushText, rect, DrawFormat)
                        End If
                    End If
                Else
                    e.Graphics.DrawString(Total_Plata.ToString("#,##0.00"), Font10, udtBrushText, rect, DrawFormat)
                End If

                DrawFormat.Alignment = StringAlignment.Near
            Else
                'Caută setarea
                rect = New RectangleF(x + 250, y + 200, 250, 20)
                ' The single rate is fetched for the proforma in cell 31 and centred between x +
                ' 250 and x + 500, level with the currency line.
                e.Graphics.DrawString("Cotă TVA: " & GetCotaTVAUnica_Proforma(DataGridView1.SelectedCells.Item(31).Value.ToString), Font9, udtBrushText, rect, DrawFormat)

                'Paginare
                iNextPS = 849

                ' Seven columns: the VAT-rate column is gone and its 112 units go to the name,
                ' which widens to 254. The widths 40, 254, 40, 80, 112, 112 and 112 still add up
                ' to 750.
                rect = New RectangleF(x, y + 220, 40, 40)
                e.Graphics.DrawRectangle(udtPenLine, Rectangle.Truncate(rect))
                e.Graphics.DrawString("Nr. crt.", Font9, udtBrushText, rect, DrawFormat)
                rect = New RectangleF(x + 40, y + 220, 254, 40)
                e.Graphics.DrawRectangle(udtPenLine, Rectangle.Truncate(rect))
                e.Graphics.DrawString("Denumirea produselor" & vbCrLf & "sau a serviciilor", Font9, udtBrushText, rect, DrawFormat)
                rect = New RectangleF(x + 294, y + 220, 40, 40)
                e.Graphics.DrawRectangle(udtPenLine, Rectangle.Truncate(rect))
                e.Graphics.DrawString("U.M.", Font9, udtBrushText, rect, DrawFormat)
                rect = New RectangleF(x + 334, y + 220, 80, 40)
                e.Graphics.DrawRectangle(udtPenLine, Rectangle.Truncate(rect))
                e.Graphics.DrawString("Cantitatea", Font9, udtBrushText, rect, DrawFormat)
                rect = New RectangleF(x + 414, y + 220, 112, 40)
                e.Graphics.DrawRectangle(udtPenLine, Rectangle.Truncate(rect))
                e.Graphics.DrawString("Preţ unitar" & vbCrLf & "(fără T.V.A.)", Font9, udtBrushText, rect, DrawFormat)
                rect = New RectangleF(x + 526, y + 220, 112, 40)
                e.Graphics.DrawRectangle(udtPenLine, Rectangle.Truncate(rect))
                e.Graphics.DrawString("Valoarea", Font9, udtBrushText, rect, DrawFormat)
                rect = New RectangleF(x + 638, y + 220, 112, 40)
                e.Graphics.DrawRectangle(udtPenLine, Rectangle.Truncate(rect))
                e.Graphics.DrawString("Valoarea T.V.A.", Font9, udtBrushText, rect, DrawFormat)


                rect = New RectangleF(x, y + 260, 40, 16)
                e.Graphics.DrawRectangle(udtPenLine, Rectangle.Truncate(rect))
                e.Graphics.DrawString("0", Font8, udtBrushText, rect, DrawFormat)
                rect = New RectangleF(x + 40, y + 260, 254, 16)
                e.Graphics.DrawRectangle(udtPenLine, Rectangle.Truncate(rect))
                e.Graphics.DrawString("1", Font8, udtBrushText, rect, DrawFormat)
                rect = New RectangleF(x + 294, y + 260, 40, 16)
                e.Graphics.DrawRectangle(udtPenLine, Rectangle.Truncate(rect))
                e.Graphics.DrawString("2", Font8, udtBrushText, rect, DrawFormat)
                rect = New RectangleF(x + 334, y + 260, 80, 16)
                e.Graphics.DrawRectangle(udtPenLine, Rectangle.Truncate(rect))
                e.Graphics.DrawString("3", Font8, udtBrushText, rect, DrawFormat)
                rect = New RectangleF(x + 414, y + 260, 112, 16)
                e.Graphics.DrawRectangle(udtPenLine, Rectangle.Truncate(rect))
                e.Graphics.DrawString("4", Font8, udtBrushText, rect, DrawFormat)
                rect = New RectangleF(x + 526, y + 260, 112, 16)
                e.Graphics.DrawRectangle(udtPenLine, Rectangle.Truncate(rect))
                ' The number row skips 5, so the value and VAT columns keep the labels 6 and 7
                ' from the standard layout.
                e.Graphics.DrawString("6 (3x4)", Font8, udtBrushText, rect, DrawFormat)
                rect = New RectangleF(x + 638, y + 260, 112, 16)
                e.Graphics.DrawRectangle(udtPenLine, Rectangle.Truncate(rect))
                e.Graphics.DrawString("7", Font8, udtBrushText, rect, DrawFormat)

                ' Body height and the note box follow the same 573, 528 and 483 rule as the
                ' standard layout.
                Dim iBodyHeight As Integer
                If sNoteFooterPag1 <> "" Then
                    If cAppSettings.GetSetting("bSpatiuDubluMentiuni") <> "" Then
                        If cAppSettings.GetSetting("bSpatiuDubluMentiuni") Then
                            iBodyHeight = 483
                        Else
                            iBodyHeight = 528
                        End If
                    Else
                        iBodyHeight = 528
                    End If
                Else
                    iBodyHeight = 573
                End If

                rect = New RectangleF(x, y + 276, 40, iBodyHeight)
                e.Graphics.DrawRectangle(udtPenLine, Rectangle.Truncate(rect))
                rect = New RectangleF(x + 40, y + 276, 254, iBodyHeight)
                e.Graphics.DrawRectangle(udtPenLine, Rectangle.Truncate(rect))
                rect = New RectangleF(x + 294, y + 276, 40, iBodyHeight)
                e.Graphics.DrawRectangle(udtPenLine, Rectangle.Truncate(rect))
                rect = New RectangleF(x + 334, y + 276, 80, iBodyHeight)
                e.Graphics.DrawRectangle(udtPenLine, Rectangle.Truncate(rect))
                rect = New RectangleF(x + 414, y + 276, 112, iBodyHeight)
                e.Graphics.DrawRectangle(udtPenLine, Rectangle.Truncate(rect))
                rect = New RectangleF(x + 526, y + 276, 112, iBodyHeight)
                e.Graphics.DrawRectangle(udtPenLine, Rectangle.Truncate(rect))
                rect = New RectangleF(x + 638, y + 276, 112, iBodyHeight)
                e.Graphics.DrawRectangle(udtPenLine, Rectangle.Truncate(rect))

                ' Items are read in the same seven-string layout even though the rate string is
                ' never shown here.
                Get_PS_Proforma(DataGridView1.SelectedCells.Item(31).Value.ToString)
                iIndexPS = 0
                Dim PSArray() As String = CType(arr.ToArray(GetType(String)), String())

                ' Paging works as in the standard layout: a fixed clip on the body, with the rows
                ' shifted up by the page's share.
                Dim nRanduriPePagina As Integer = Math.Max(1, Int(iBodyHeight / nInaltimeLinie))
                Dim stareGrafica = e.Graphics.Save()
                e.Graphics.SetClip(New RectangleF(x, y + 276, 750, nRanduriPePagina * nInaltimeLinie))
                e.Graphics.TranslateTransform(0, -iPagina * nRanduriPePagina * nInaltimeLinie)
                ' Per item the index moves +1, +1, +1, +2, -1, +2 and +1, again 7 in all.
                For iNrCrt = 1 To PSArray.Length / 7
                    DrawFormat.Dispose()
                    DrawFormat = New StringFormat(Drawing.StringFormatFlags.NoClip)
                    DrawFormat.Alignment = StringAlignment.Center
                    rect = New RectangleF(x, y + 276 + ((iNrCrt - 1) * nInaltimeLinie), 40, nInaltimeLinie)
                    e.Graphics.DrawString(iNrCrt.ToString, Font9, udtBrushText, rect, DrawFormat)
                    DrawFormat.Dispose()
                    DrawFormat = New StringFormat(Drawing.StringFormatFlags.NoClip)
                    DrawFormat.Alignment = StringAlignment.Near
                    rect = New RectangleF(x + 40, y + 276 + ((iNrCrt - 1) * nInaltimeLinie), 254, nInaltimeLinie)
                    e.Graphics.DrawString(PSArray(iIndexPS), Font9, udtBrushText, rect, DrawFormat)
                    iIndexPS = iIndexPS + 1
                    DrawFormat.Dispose()
                    DrawFormat = New StringFormat(Drawing.StringFormatFlags.NoClip)
                    DrawFormat.Alignment = StringAlignment.Center
                    rect = New RectangleF(x + 294, y + 276 + ((iNrCrt - 1) * nInaltimeLinie), 40, nInaltimeLinie)
                    e.Graphics.DrawString(PSArray(iIndexPS), Font9, udtBrushText, rect, DrawFormat)
                    iIndexPS = iIndexPS + 1

                    rect = New RectangleF(x + 334, y + 276 + ((iNrCrt - 1) * nInaltimeLinie), 80, nInaltimeLinie)
                    e.Graphics.DrawString(PSArray(iIndexPS), Font9, udtBrushText, rect, DrawFormat)
                    iIndexPS = iIndexPS + 1
                    rect = New RectangleF(x + 414, y + 276 + ((iNrCrt - 1) * nInaltimeLinie), 112, nInaltimeLinie)
                    If DataGridView1.SelectedCells.Item(23).Value.ToString <> 1 Then
                        If bTiparesteleInLEI Then
                            e.Graphics.DrawString((CDbl(PSArray(iIndexPS)) * CDbl(DataGridView1.SelectedCells.Item(23).Value.ToString)).ToString(sZecimale), Font9, udtBrushText, rect, DrawFormat)
                        Else
                            If bTipaEchivalentLEI Then
                                e.Graphics.DrawString(CDbl(PSArray(iIndexPS)).ToString(sZecimale) & " " & DataGridView1.SelectedCells.Item(22).Value.ToString & vbCrLf & _
                                                    "[" & (CDbl(PSArray(iIndexPS)) * CDbl(DataGridView1.SelectedCells.Item(23).Value.ToString)).ToString(sZecimale) & " LEI]", Font9, udtBrushText, rect, DrawFormat)
                            Else
                                e.Graphics.DrawString(CDbl(PSArray(iIndexPS)).ToString(sZecimale), Font9, udtBrushText, rect, DrawFormat)
                            End If
                        End If
                    Else
                        e.Graphics.DrawString(CDbl(PSArray(iIndexPS)).ToString(sZecimale), Font9, udtBrushText, rect, DrawFormat)
                    End If

                    ' These two steps net +1 and land on b + 4, the value. The VAT rate at b + 5
                    ' is stepped over.
                    iIndexPS = iIndexPS + 2
                    iIndexPS = iIndexPS - 1
                    rect = New RectangleF(x + 526, y + 276 + ((iNrCrt - 1) * nInaltimeLinie), 112, nInaltimeLinie)
                    If DataGridView1.SelectedCells.Item(23).Value.ToString <> 1 Then
                        If bTiparesteleInLEI Then
                            ' The lei value uses the same rule as the standard layout: the price
                            ' at b + 3 times the rate, formatted with sZecimale, then times the
                            ' quantity at b + 2.
                            e.Graphics.DrawString(CStr((CDbl(PSArray(iIndexPS - 1)) * CDbl(DataGridView1.SelectedCells.Item(23).Value.ToString)).ToString(sZecimale) * PSArray(iIndexPS - 2)), Font9, udtBrushText, rect, DrawFormat)
                        Else
                            If bTipaEchivalentLEI Then
                                e.Graphics.DrawString(CDbl(PSArray(iIndexPS)).ToString(sZecimale) & " " & DataGridView1.SelectedCells.Item(22).Value.ToString & vbCrLf & _
                                                    "[" & CStr((CDbl(PSArray(iIndexPS - 1)) * CDbl(DataGridView1.SelectedCells.Item(23).Value.ToString)).ToString(sZecimale) * PSArray(iIndexPS - 2)) & " LEI]", Font9, udtBrushText, rect, DrawFormat)
                            Else
                                e.Graphics.DrawString(CStr(PSArray(iIndexPS - 1) * PSArray(iIndexPS - 2)), Font9, udtBrushText, rect, DrawFormat)
                            End If
                        End If
                    Else
                        e.Graphics.DrawString(CDbl(PSArray(iIndexPS)).ToString(sZecimale), Font9, udtBrushText, rect, DrawFormat)
                    End If

                    ' Totals are built as in the standard layout: the lei value total only when
                    ' the rate is not 1, and the currency value and VAT sums always.
                    If DataGridView1.SelectedCells.Item(23).Value.ToString <> 1 Then Total_Valoare_LEI = Total_Valoare_LEI + (CDbl(PSArray(iIndexPS - 1)) * CDbl(DataGridView1.SelectedCells.Item(23).Value.ToString)).ToString(sZecimale) * PSArray(iIndexPS - 2)
                    Total_Valoare = Total_Valoare + CDbl(PSArray(iIndexPS))

                    ' b + 6, the VAT value, shown in the last column.
                    iIndexPS = iIndexPS + 2
                    rect = New RectangleF(x + 638, y + 276 + ((iNrCrt - 1) * nInaltimeLinie), 112, nInaltimeLinie)
                    If DataGridView1.SelectedCells.Item(23).Value.ToString <> 1 Then
                        If bTiparesteleInLEI Then
                            e.Graphics.DrawString((CDbl(PSArray(iIndexPS)) * CDbl(DataGridView1.SelectedCells.Item(23).Value.ToString)).ToString(sZecimale), Font9, udtBrushText, rect, DrawFormat)
                        Else
                            If bTipaEchivalentLEI Then
                                e.Graphics.DrawString(CDbl(PSArray(iIndexPS)).ToString(sZecimale) & " " & DataGridView1.SelectedCells.Item(22).Value.ToString & vbCrLf & _
                                                    "[" & (CDbl(PSArray(iIndexPS)) * CDbl(DataGridView1.SelectedCells.Item(23).Value.ToString)).ToString(sZecimale) & " LEI]", Font9, udtBrushText, rect, DrawFormat)
                            Else
                                e.Graphics.DrawString(CDbl(PSArray(iIndexPS)).ToString(sZecimale), Font9, udtBrushText, rect, DrawFormat)
                            End If
                        End If
                    Else
                        e.Graphics.DrawString(CDbl(PSArray(iIndexPS)).ToString(sZecimale), Font9, udtBrushText, rect, DrawFormat)
                    End If
                    Total_TVA = Total_TVA + CDbl(PSArray(iIndexPS))

                    iIndexPS = iIndexPS + 1
                    If cAppSettings.GetSetting("bLinieDespartitoare") <> "" Then
                        If cAppSettings.GetSetting("bLinieDespartitoare") Then
                            e.Graphics.DrawLine(udtPenLine, x, y + 276 + ((iNrCrt - 1) * nInaltimeLinie), x + 750, y + 276 + ((iNrCrt - 1) * nInaltimeLinie))
                        End If
                    End If
                Next
                e.Graphics.Restore(stareGrafica)
                ' Another page is requested on the same test as in the standard layout.
                e.HasMorePages = PSArray.Length / 7 > (iPagina + 1) * nRanduriPePagina

                Total_Plata = Total_Valoare + Total_TVA
                ' Lei grand total as in the standard layout: the lei value total plus the VAT sum,
                ' converted and rounded once.
                Total_Plata_LEI = Total_Valoare_LEI + CDbl((Total_TVA * CDbl(DataGridView1.SelectedCells.Item(23).Value.ToString)).ToString(sZecimale))

                DrawFormat.Alignment = StringAlignment.Near
                If sNoteFooterPag1 <> "" Then
                    Dim iFooter As Integer = 45
                    If cAppSettings.GetSetting("bSpatiuDubluMentiuni") <> "" Then
                        If cAppSettings.GetSetting("bSpatiuDubluMentiuni") Then iFooter = 90
                    End If
                    rect = New RectangleF(x, y + iNextPS - iFooter, 750, iFooter)
                    e.Graphics.DrawRectangle(udtPenLine, Rectangle.Truncate(rect))
                    e.Graphics.DrawString(sNoteFooterPag1, Font9, udtBrushText, rect, DrawFormat)
                End If

                ' The bottom block from here on repeats the standard layout: stamp, preparer,
                ' expedition, Total and receipt boxes, then the column 6, column 7 and grand
                ' totals.
                e.Graphics.DrawImage(InfoFirma.GetImageFromDatabase("SemnaturaStampila"), New RectangleF(x, y + iNextPS, 140, 136))
                rect = New RectangleF(x, y + iNextPS, 140, 136)
                e.Graphics.DrawRectangle(udtPenLine, Rectangle.Truncate(rect))
                e.Graphics.DrawString("Semnătura şi ştampila furnizorului", Font9, udtBrushText, rect, DrawFormat)

                If DataGridView1.SelectedCells.Item(24).Value.ToString <> "" Then
                    rect = New RectangleF(x, y + iNextPS + 83, 140, 53)
                    e.Graphics.DrawString("Întocmit de:" & vbCrLf & DataGridView1.SelectedCells.Item(24).Value.ToString & vbCrLf & DataGridView1.SelectedCells.Item(25).Value.ToString & " seria " & DataGridView1.SelectedCells.Item(26).Value.ToString & " nr. " & DataGridView1.SelectedCells.Item(27).Value.ToString & " CNP: " & DataGridView1.SelectedCells.Item(28).Value.ToString, Font8, udtBrushText, rect, DrawFormat)
                End If

                rect = New RectangleF(x + 140, y + iNextPS, 274, 136)
                e.Graphics.DrawRectangle(udtPenLine, Rectangle.Truncate(rect))


                If cAppSettings.GetSetting("bTiparesteInfoExpeditie") = "" OrElse cAppSettings.GetSetting("bTiparesteInfoExpeditie") Then
                    e.Graphics.DrawString("Date privind expediţia" & vbCrLf & _
                    "Numele delegatului " & DataGridView1.SelectedCells.Item(11).Value.ToString & vbCrLf & _
                    "B.I./C.I. seria " & DataGridView1.SelectedCells.Item(12).Value.ToString & " nr. " & DataGridView1.SelectedCells.Item(13).Value.ToString & vbCrLf & _
                    "eliberat(ă) de " & DataGridView1.SelectedCells.Item(14).Value.ToString & vbCrLf & _
                    "Mijlocul de transport " & DataGridView1.SelectedCells.Item(15).Value.ToString & " nr. " & DataGridView1.SelectedCells.Item(16).Value.ToString & vbCrLf & _
                    "Expedierea s-a făcut în prezenţa noastră la" & vbCrLf & _
                    "data de " & DataGridView1.SelectedCells.Item(17).Value.ToString, Font9, udtBrushText, rect, DrawFormat)
                End If

                rect = New RectangleF(x + 414, y + iNextPS, 112, 68)
                e.Graphics.DrawRectangle(udtPenLine, Rectangle.Truncate(rect))
                e.Graphics.DrawString("Total", Font9, udtBrushText, rect, DrawFormat)
                rect = New RectangleF(x + 414, y + iNextPS + 68, 112, 68)
                e.Graphics.DrawRectangle(udtPenLine, Rectangle.Truncate(rect))
                e.Graphics.DrawString("Semnătura de primire", Font9, udtBrushText, rect, DrawFormat)

                DrawFormat.Alignment = StringAlignment.Center
                rect = New RectangleF(x + 526, y + iNextPS, 112, 68)
                e.Graphics.DrawRectangle(udtPenLine, Rectangle.Truncate(rect))
                If DataGridView1.SelectedCells.Item(23).Value.ToString <> 1 Then
                    If bTiparesteleInLEI Then
                        e.Graphics.DrawString(Total_Valoare_LEI, Font9, udtBrushText, rect, DrawFormat)
                    Else
                        If bTipaEchivalentLEI Then
                            e.Graphics.DrawString(Total_Valoare.ToString(sZecimale) & " " & DataGridView1.SelectedCells.Item(22).Value.ToString & vbCrLf & _
                                                    "[" & Total_Valoare_LEI & " LEI]", Font9, udtBrushText, rect, DrawFormat)
                        Else
                            e.Graphics.DrawString(Total_Valoare.ToString(sZecimale), Font9, udtBrushText, rect, DrawFormat)
                        End If
                    End If
                Else
                    e.Graphics.DrawString(Total_Valoare.ToString(sZecimale), Font9, udtBrushText, rect, DrawFormat)
                End If

                rect = New RectangleF(x + 638, y + iNextPS, 112, 68)
                e.Graphics.DrawRectangle(udtPenLine, Rectangle.Truncate(rect))
                If DataGridView1.SelectedCells.Item(23).Value.ToString <> 1 Then
                    If bTiparesteleInLEI Then
                        e.Graphics.DrawString((Total_TVA * CDbl(DataGridView1.SelectedCells.Item(23).Value.ToString)).ToString(sZecimale), Font9, udtBrushText, rect, DrawFormat)
                    Else
                        If bTipaEchivalentLEI Then
                            e.Graphics.DrawString(Total_TVA.ToString(sZecimale) & " " & DataGridView1.SelectedCells.Item(22).Value.ToString & vbCrLf & _
                                                    "[" & (Total_TVA * CDbl(DataGridView1.SelectedCells.Item(23).Value.ToString)).ToString(sZecimale) & " LEI]", Font9, udtBrushText, rect, DrawFormat)
                        Else
                            e.Graphics.DrawString(Total_TVA.ToString(sZecimale), Font9, udtBrushText, rect, DrawFormat)
                        End If
                    End If
                Else
                    e.Graphics.DrawString(Total_TVA.ToString(sZecimale), Font9, udtBrushText, rect, DrawFormat)
                End If

                rect = New RectangleF(x + 526, y + iNextPS + 68, 224, 68)
                e.Graphics.DrawRectangle(udtPenLine, Rectangle.Truncate(rect))
                e.Graphics.DrawString("Total de plată (col. 6 + col. 7)", Font9, udtBrushText, rect, DrawFormat)
                rect = New RectangleF(x + 526, y + iNextPS + 88, 224, 48)
                If DataGridView1.SelectedCells.Item(23).Value.ToString <> 1 Then
                    If bTiparesteleInLEI Then
                        e.Graphics.DrawString(Total_Plata_LEI.ToString("#,##0.00"), Font10, udtBrushText, rect, DrawFormat)
                    Else
                        If bTipaEchivalentLEI Then
                            e.Graphics.DrawString(Total_Plata.ToString("#,##0.00") & " " & DataGridView1.SelectedCells.Item(22).Value.ToString & vbCrLf & _
                                                    "[" & Total_Plata_LEI.ToString("#,##0.00") & " LEI]", Font10, udtBrushText, rect, DrawFormat)
                        Else
                            e.Graphics.DrawString(Total_Plata.ToString("#,##0.00"), Font10, udtBrushText, rect, DrawFormat)
                        End If
                    End If
                Else
                    e.Graphics.DrawString(Total_Plata.ToString("#,##0.00"), Font10, udtBrushText, rect, DrawFormat)
                End If

                DrawFormat.Alignment = StringAlignment.Near
            End If
        Else
            'Paginare
            iNextPS = 849

            ' Non-payer table with six columns, 40, 362, 40, 84, 112 and 112, adding up to 750. It
            ' has no VAT columns, the price caption drops the without-VAT remark, and the value
            ' column is numbered 5 (3x4).
            rect = New RectangleF(x, y + 220, 40, 40)
            e.Graphics.DrawRectangle(udtPenLine, Rectangle.Truncate(rect))
            e.Graphics.DrawString("Nr. crt.", Font9, udtBrushText, rect, DrawFormat)
            rect = New RectangleF(x + 40, y + 220, 362, 40)
            e.Graphics.DrawRectangle(udtPenLine, Rectangle.Truncate(rect))
            e.Graphics.DrawString("Denumirea produselor" & vbCrLf & "sau a serviciilor", Font9, udtBrushText, rect, DrawFormat)
            rect = New RectangleF(x + 402, y + 220, 40, 40)
            e.Graphics.DrawRectangle(udtPenLine, Rectangle.Truncate(rect))
            e.Graphics.DrawString("U.M.", Font9, udtBrushText, rect, DrawFormat)
            rect = New RectangleF(x + 442, y + 220, 84, 40)
            e.Graphics.DrawRectangle(udtPenLine, Rectangle.Truncate(rect))
            e.Graphics.DrawString("Cantitatea", Font9, udtBrushText, rect, DrawFormat)
            rect = New RectangleF(x + 526, y + 220, 112, 40)
            e.Graphics.DrawRectangle(udtPenLine, Rectangle.Truncate(rect))
            e.Graphics.DrawString("Preţ unitar", Font9, udtBrushText, rect, DrawFormat)
            rect = New RectangleF(x + 638, y + 220, 112, 40)
            e.Graphics.DrawRectangle(udtPenLine, Rectangle.Truncate(rect))
            e.Graphics.DrawString("Valoarea", Font9, udtBrushText, rect, DrawFormat)


            rect = New RectangleF(x, y + 260, 40, 16)
            e.Graphics.DrawRectangle(udtPenLine, Rectangle.Truncate(rect))
            e.Graphics.DrawString("0", Font8, udtBrushText, rect, DrawFormat)
            rect = New RectangleF(x + 40, y + 260, 362, 16)
            e.Graphics.DrawRectangle(udtPenLine, Rectangle.Truncate(rect))
            e.Graphics.DrawString("1", Font8, udtBrushText, rect, DrawFormat)
            rect = New RectangleF(x + 402, y + 260, 40, 16)
            e.Graphics.DrawRectangle(udtPenLine, Rectangle.Truncate(rect))
            e.Graphics.DrawString("2", Font8, udtBrushText, rect, DrawFormat)
            rect = New RectangleF(x + 442, y + 260, 84, 16)
            e.Graphics.DrawRectangle(udtPenLine, Rectangle.Truncate(rect))
            e.Graphics.DrawString("3", Font8, udtBrushText, rect, DrawFormat)
            rect = New RectangleF(x + 526, y + 260, 112, 16)
            e.Graphics.DrawRectangle(udtPenLine, Rectangle.Truncate(rect))
            e.Graphics.DrawString("4", Font8, udtBrushText, rect, DrawFormat)
            rect = New RectangleF(x + 638, y + 260, 112, 16)
            e.Graphics.DrawRectangle(udtPenLine, Rectangle.Truncate(rect))
            e.Graphics.DrawString("5 (3x4)", Font8, udtBrushText, rect, DrawFormat)

            ' Same body height rule as the other layouts.
            Dim iBodyHeight As Integer
            If sNoteFooterPag1 <> "" Then
                If cAppSettings.GetSetting("bSpatiuDubluMentiuni") <> "" Then
                    If cAppSettings.GetSetting("bSpatiuDubluMentiuni") Then
                        iBodyHeight = 483
                    Else
                        iBodyHeight = 528
                    End If
                Else
                    iBodyHeight = 528
                End If
            Else
                iBodyHeight = 573
            End If

            rect = New RectangleF(x, y + 276, 40, iBodyHeight)
            e.Graphics.DrawRectangle(udtPenLine, Rectangle.Truncate(rect))
            rect = New RectangleF(x + 40, y + 276, 362, iBodyHeight)
            e.Graphics.DrawRectangle(udtPenLine, Rectangle.Truncate(rect))
            rect = New RectangleF(x + 402, y + 276, 40, iBodyHeight)
            e.Graphics.DrawRectangle(udtPenLine, Rectangle.Truncate(rect))
            rect = New RectangleF(x + 442, y + 276, 84, iBodyHeight)
            e.Graphics.DrawRectangle(udtPenLine, Rectangle.Truncate(rect))
            rect = New RectangleF(x + 526, y + 276, 112, iBodyHeight)
            e.Graphics.DrawRectangle(udtPenLine, Rectangle.Truncate(rect))
            rect = New RectangleF(x + 638, y + 276, 112, iBodyHeight)
            e.Graphics.DrawRectangle(udtPenLine, Rectangle.Truncate(rect))

            ' The item strings keep the seven-field layout, so the VAT rate and VAT value present
            ' in each item are stepped over.
            Get_PS_Proforma(DataGridView1.SelectedCells.Item(31).Value.ToString)
            iIndexPS = 0
            Dim PSArray() As String = CType(arr.ToArray(GetType(String)), String())

            Dim nRanduriPePagina As Integer = Math.Max(1, Int(iBodyHeight / nInaltimeLinie))
            Dim stareGrafica = e.Graphics.Save()
            e.Graphics.SetClip(New RectangleF(x, y + 276, 750, nRanduriPePagina * nInaltimeLinie))
            e.Graphics.TranslateTransform(0, -iPagina * nRanduriPePagina * nInaltimeLinie)
            ' Per item: three +1 steps to the price at b + 3, +1 to the value at b + 4, +1 to b +
            ' 5, then +2 to b + 7.
            For iNrCrt = 1 To PSArray.Length / 7
                DrawFormat.Dispose()
                DrawFormat = New StringFormat(Drawing.StringFormatFlags.NoClip)
                DrawFormat.Alignment = StringAlignment.Center
                rect = New RectangleF(x, y + 276 + ((iNrCrt - 1) * nInaltimeLinie), 40, nInaltimeLinie)
                e.Graphics.DrawString(iNrCrt.ToString, Font9, udtBrushText, rect, DrawFormat)
                DrawFormat.Dispose()
                DrawFormat = New StringFormat(Drawing.StringFormatFlags.NoClip)
                DrawFormat.Alignment = StringAlignment.Near
                rect = New RectangleF(x + 40, y + 276 + ((iNrCrt - 1) * nInaltimeLinie), 362, nInaltimeLinie)
                e.Graphics.DrawString(PSArray(iIndexPS), Font9, udtBrushText, rect, DrawFormat)
                iIndexPS = iIndexPS + 1
                DrawFormat.Dispose()
                DrawFormat = New StringFormat(Drawing.StringFormatFlags.NoClip)
                DrawFormat.Alignment = StringAlignment.Center
                rect = New RectangleF(x + 402, y + 276 + ((iNrCrt - 1) * nInaltimeLinie), 40, nInaltimeLinie)
                e.Graphics.DrawString(PSArray(iIndexPS), Font9, udtBrushText, rect, DrawFormat)
                iIndexPS = iIndexPS + 1

                rect = New RectangleF(x + 442, y + 276 + ((iNrCrt - 1) * nInaltimeLinie), 84, nInaltimeLinie)
                e.Graphics.DrawString(PSArray(iIndexPS), Font9, udtBrushText, rect, DrawFormat)
                iIndexPS = iIndexPS + 1
                ' The price column here starts at x + 526, where the standard layout has its value
                ' column.
                rect = New RectangleF(x + 526, y + 276 + ((iNrCrt - 1) * nInaltimeLinie), 112, nInaltimeLinie)
                If DataGridView1.SelectedCells.Item(23).Value.ToString <> 1 Then
                    If bTiparesteleInLEI Then
                        e.Graphics.DrawString((CDbl(PSArray(iIndexPS)) * CDbl(DataGridView1.SelectedCells.Item(23).Value.ToString)).ToString(sZecimale), Font9, udtBrushText, rect, DrawFormat)
                    Else
                        If bTipaEchivalentLEI Then
                            e.Graphics.DrawString(CDbl(PSArray(iIndexPS)).ToString(sZecimale) & " " & DataGridView1.SelectedCells.Item(22).Value.ToString & vbCrLf & _
                                                "[" & (CDbl(PSArray(iIndexPS)) * CDbl(DataGridView1.SelectedCells.Item(23).Value.ToString)).ToString(sZecimale) & " LEI]", Font9, udtBrushText, rect, DrawFormat)
                        Else
                            e.Graphics.DrawString(CDbl(PSArray(iIndexPS)).ToString(sZecimale), Font9, udtBrushText, rect, DrawFormat)
                        End If
                    End If
                Else
                    e.Graphics.DrawString(CDbl(PSArray(iIndexPS)).ToString(sZecimale), Font9, udtBrushText, rect, DrawFormat)
                End If

                ' b + 4, the value, shown in the last column at x + 638.
                iIndexPS = iIndexPS + 1
                rect = New RectangleF(x + 638, y + 276 + ((iNrCrt - 1) * nInaltimeLinie), 112, nInaltimeLinie)
                If DataGridView1.SelectedCells.Item(23).Value.ToString <> 1 Then
                    If bTiparesteleInLEI Then
                        ' Lei value: the price at b + 3 converted and rounded, then times the
                        ' quantity at b + 2, as in the other layouts.
                        e.Graphics.DrawString(CStr((CDbl(PSArray(iIndexPS - 1)) * CDbl(DataGridView1.SelectedCells.Item(23).Value.ToString)).ToString(sZecimale) * PSArray(iIndexPS - 2)), Font9, udtBrushText, rect, DrawFormat)
                    Else
                        If bTipaEchivalentLEI Then
                            e.Graphics.DrawString(CDbl(PSArray(iIndexPS)).ToString(sZecimale) & " " & DataGridView1.SelectedCells.Item(22).Value.ToString & vbCrLf & _
                                                "[" & CStr((CDbl(PSArray(iIndexPS - 1)) * CDbl(DataGridView1.SelectedCells.Item(23).Value.ToString)).ToString(sZecimale) * PSArray(iIndexPS - 2)) & " LEI]", Font9, udtBrushText, rect, DrawFormat)
                        Else
                            e.Graphics.DrawString(CStr(PSArray(iIndexPS - 1) * PSArray(iIndexPS - 2)), Font9, udtBrushText, rect, DrawFormat)
                        End If
                    End If
                Else
                    e.Graphics.DrawString(CDbl(PSArray(iIndexPS)).ToString(sZecimale), Font9, udtBrushText, rect, DrawFormat)
                End If
                ' Here each row's lei value goes straight into Total_Plata_LEI, with no VAT to
                ' add. Total_Valoare adds the stored value in the document currency.
                If DataGridView1.SelectedCells.Item(23).Value.ToString <> 1 Then Total_Plata_LEI = Total_Plata_LEI + (CDbl(PSArray(iIndexPS - 1)) * CDbl(DataGridView1.SelectedCells.Item(23).Value.ToString)).ToString(sZecimale) * PSArray(iIndexPS - 2)
                Total_Valoare = Total_Valoare + CDbl(PSArray(iIndexPS))

                iIndexPS = iIndexPS + 1
                ' Total_TVA stays 0, so Total_Plata equals Total_Valoare.
                Total_TVA = Total_TVA + 0

                ' This skips b + 5 and b + 6, the VAT fields, to reach the next item at b + 7.
                iIndexPS = iIndexPS + 2
                If cAppSettings.GetSetting("bLinieDespartitoare") <> "" Then
                    If cAppSettings.GetSetting("bLinieDespartitoare") Then
                        e.Graphics.DrawLine(udtPenLine, x, y + 276 + ((iNrCrt - 1) * nInaltimeLinie), x + 750, y + 276 + ((iNrCrt - 1) * nInaltimeLinie))
                    End If
                End If
            Next
            e.Graphics.Restore(stareGrafica)
            ' Another page is requested on the same test as in the other layouts.
            e.HasMorePages = PSArray.Length / 7 > (iPagina + 1) * nRanduriPePagina

            Total_Plata = Total_Valoare + Total_TVA

            DrawFormat.Alignment = StringAlignment.Near
            If sNoteFooterPag1 <> "" Then
                Dim iFooter As Integer = 45
                If cAppSettings.GetSetting("bSpatiuDubluMentiuni") <> "" Then
                    If cAppSettings.GetSetting("bSpatiuDubluMentiuni") Then iFooter = 90
                End If
                rect = New RectangleF(x, y + iNextPS - iFooter, 750, iFooter)
                e.Graphics.DrawRectangle(udtPenLine, Rectangle.Truncate(rect))
                e.Graphics.DrawString(sNoteFooterPag1, Font9, udtBrushText, rect, DrawFormat)
            End If

            e.Graphics.DrawImage(InfoFirma.GetImageFromDatabase("SemnaturaStampila"), New RectangleF(x, y + iNextPS, 140, 136))
            rect = New RectangleF(x, y + iNextPS, 140, 136)
            e.Graphics.DrawRectangle(udtPenLine, Rectangle.Truncate(rect))
            e.Graphics.DrawString("Semnătura şi ştampila furnizorului", Font9, udtBrushText, rect, DrawFormat)

            If DataGridView1.SelectedCells.Item(24).Value.ToString <> "" Then
                rect = New RectangleF(x, y + iNextPS + 83, 140, 53)
                e.Graphics.DrawString("Întocmit de:" & vbCrLf & DataGridView1.SelectedCells.Item(24).Value.ToString & vbCrLf & DataGridView1.SelectedCells.Item(25).Value.ToString & " seria " & DataGridView1.SelectedCells.Item(26).Value.ToString & " nr. " & DataGridView1.SelectedCells.Item(27).Value.ToString & " CNP: " & DataGridView1.SelectedCells.Item(28).Value.ToString, Font8, udtBrushText, rect, DrawFormat)
            End If

            rect = New RectangleF(x + 140, y + iNextPS, 274, 136)
            e.Graphics.DrawRectangle(udtPenLine, Rectangle.Truncate(rect))


            If cAppSettings.GetSetting("bTiparesteInfoExpeditie") = "" OrElse cAppSettings.GetSetting("bTiparesteInfoExpeditie") Then
                e.Graphics.DrawString("Date privind expediţia" & vbCrLf & _
                "Numele delegatului " & DataGridView1.SelectedCells.Item(11).Value.ToString & vbCrLf & _
                "B.I./C.I. seria " & DataGridView1.SelectedCells.Item(12).Value.ToString & " nr. " & DataGridView1.SelectedCells.Item(13).Value.ToString & vbCrLf & _
                "eliberat(ă) de " & DataGridView1.SelectedCells.Item(14).Value.ToString & vbCrLf & _
                "Mijlocul de transport " & DataGridView1.SelectedCells.Item(15).Value.ToString & " nr. " & DataGridView1.SelectedCells.Item(16).Value.ToString & vbCrLf & _
                "Expedierea s-a făcut în prezenţa noastră la" & vbCrLf & _
                "data de " & DataGridView1.SelectedCells.Item(17).Value.ToString, Font9, udtBrushText, rect, DrawFormat)
            End If

            ' Without VAT columns the receipt signature box takes the 224 from x + 414 to x + 638,
            ' and a single Total box fills the last column.
            rect = New RectangleF(x + 414, y + iNextPS, 224, 136)
            e.Graphics.DrawRectangle(udtPenLine, Rectangle.Truncate(rect))
            e.Graphics.DrawString("Semnătura de primire", Font9, udtBrushText, rect, DrawFormat)

            DrawFormat.Alignment = StringAlignment.Center
            rect = New RectangleF(x + 638, y + iNextPS, 112, 136)
            e.Graphics.DrawRectangle(udtPenLine, Rectangle.Truncate(rect))
            e.Graphics.DrawString("Total de plată", Font9, udtBrushText, rect, DrawFormat)
            ' The figure is drawn 20 units below the box top, under the caption, in a 48-high
            ' strip.
            rect = New RectangleF(x + 638, y + iNextPS + 20, 112, 48)
            If DataGridView1.SelectedCells.Item(23).Value.ToString <> 1 Then
                If bTiparesteleInLEI Then
                    ' The lei figure here is the currency total times the rate, rounded once by
                    ' the format, not the per-row sum kept in Total_Plata_LEI. A total of 31.50 at
                    ' 4.9753 is 156.72195, printed as 156.72.
                    e.Graphics.DrawString((Total_Plata * CDbl(DataGridView1.SelectedCells.Item(23).Value.ToString)).ToString("#,##0.00"), Font10, udtBrushText, rect, DrawFormat)
                Else
                    If bTipaEchivalentLEI Then
                        e.Graphics.DrawString(Total_Plata.ToString("#,##0.00") & " " & DataGridView1.SelectedCells.Item(22).Value.ToString & vbCrLf & _
                                                "[" & (Total_Plata * CDbl(DataGridView1.SelectedCells.Item(23).Value.ToString)).ToString("#,##0.00") & " LEI]", Font10, udtBrushText, rect, DrawFormat)
                    Else
                        e.Graphics.DrawString(Total_Plata.ToString("#,##0.00"), Font10, udtBrushText, rect, DrawFormat)
                    End If
                End If
            Else
                e.Graphics.DrawString(Total_Plata.ToString("#,##0.00"), Font10, udtBrushText, rect, DrawFormat)
            End If

            DrawFormat.Alignment = StringAlignment.Near
        End If

        ' The credit line is right aligned under the grand total, from y + 849 + 136. Print
        ' graphics measure in hundredths of an inch by default, so it ends at 35 + 849 + 136 + 20
        ' = 1040, inside the 1169 height of an A4 sheet.
        DrawFormat.Alignment = StringAlignment.Far
        rect = New RectangleF(x + 526, y + iNextPS + 136, 224, 20)
        e.Graphics.DrawString("Tipărit cu pelvoDor PRO", Font8, udtBrushText, rect, DrawFormat)

        ' The objects made at the start of this call are released here, once per page. DrawFormat
        ' is the last instance made in a row loop, or the first one if no rows ran.
        udtBrushText.Dispose()
        udtPenLine.Dispose()
        DrawFormat.Dispose()
        FontA4.Dispose()
        Font10.Dispose()
        Font9.Dispose()
        Font8.Dispose()
        ' Items beyond the body height continue in the body of the next page; the status bar shows
        ' the page count once the last page is drawn.
        iPagina += 1
        ToolStripStatusLabel2.Text = "Număr de pagini: " & iPagina
    End Sub
End Class
