' Renders the report held in frmSituatieIncasari's grid as a landscape, multi-page table. It shows
' the table in a print preview with page navigation and zoom, and sends it to a printer on
' request. Load points dbGridView at that grid; PrintDocument1_PrintPage then draws one page per
' call, reading rows by page and slot index and writing the totals from two of that form's status
' labels after the last row. The fields pageCount and pageTotal carry state between PrintPage
' calls and are zeroed by BeginPrint and at the end of a pass, so the next preview or print pass
' starts again at page 0. nNrOfPages, set while rendering, bounds the page navigation buttons.
Imports System.Drawing.Printing

Public Class frmSituatieIncasariTip
    'Setarile curente pentru pagina
    Dim pageCount As Integer
    ''' <summary>
    ''' Page count of the current pass, computed on the first PrintPage call; 0 means no pass is
    ''' under way, which makes the next PrintPage call recompute it.
    ''' </summary>
    Dim pageTotal As Integer
    ''' <summary>
    ''' Zero-based index of the preview page on screen; the status label shows it plus one.
    ''' </summary>
    Dim DisplayPage As Integer
    ''' <summary>
    ''' Copy of pageTotal that the navigation buttons read, since pageTotal is zeroed when a pass
    ''' ends; it stays 0 until a first page has been rendered.
    ''' </summary>
    Dim nNrOfPages As Integer
    ''' <summary>
    ''' Set to 10 in PrintPage; slot indices run from 0 to linesPerPage, so a page holds 11 slots.
    ''' </summary>
    Dim linesPerPage As Integer

    ''' <summary>
    ''' A reference to the grid on frmSituatieIncasari, whose cells 0 to 15 fill the table;
    ''' PrintPage reads its current contents on every pass.
    ''' </summary>
    Dim dbGridView As DataGridView

    Private Sub frmSituatieIncasariTip_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Me.Dispose()
    End Sub

    Private Sub frmSituatieIncasariTip_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ' PrintPage reads dbGridView, so this assignment has to happen before any page is
        ' rendered.
        dbGridView = frmSituatieIncasari.DataGridView1

        ' Zoom 1 is 100%; the status text is set by hand to match, as in every zoom handler below.
        PrintPreviewControl1.Zoom = 1
        ToolStripStatusLabel3.Text = "Zoom: 100%"
        ToolStripStatusLabel1.Text = "Pagina curentă: 1"

        ' The table spans x from 35 to 1035 and its rows reach y = 800, a layout that suits a
        ' landscape page.
        PrintDocument1.DefaultPageSettings.Landscape = True
        ' The page count of PrintPage, Ceiling((rows + 1) / 11), becomes the document name as text.
        ' Example: 25 rows give "3".
        PrintDocument1.DocumentName = CInt(Math.Ceiling((dbGridView.Rows.Count + 1) / 11))
    End Sub

    Private Sub frmSituatieIncasariTip_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        ' Each of the three labels gets 205/640 of the form width, e.g. an 800-wide form gives
        ' 256.25, stored as 256.
        ToolStripStatusLabel1.Width = Me.Width * 205 / 640
        ToolStripStatusLabel2.Width = Me.Width * 205 / 640
        ToolStripStatusLabel3.Width = Me.Width * 205 / 640
    End Sub

    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        ' The dialog offers no file output, selection or page range, because PrintPage always
        ' renders from page 0 to the end.
        PrintDialog1.AllowPrintToFile = False
        PrintDialog1.AllowSelection = False
        PrintDialog1.AllowSomePages = False
        PrintDialog1.Document = PrintDocument1
        If PrintDialog1.ShowDialog = DialogResult.OK Then
            PrintDocument1.PrinterSettings = PrintDialog1.PrinterSettings
            ' Landscape is set again after the dialog's printer settings are applied, so the
            ' printout keeps the preview's orientation.
            PrintDocument1.DefaultPageSettings.Landscape = True
            ' Print runs PrintPage again from pageCount 0, relying on the reset at the end of the
            ' preview pass. With AllowSomePages off, the whole report is printed.
            ' Mono's preview control leaves its own controller on the document, so printing goes
            ' through a standard one and the document is handed back to the preview afterwards.
            PrintDocument1.PrintController = New ControlerTiparire()
            PrintDocument1.Print()
            PrintPreviewControl1.Document = PrintDocument1
        End If
    End Sub

    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        ' StartPage and DisplayPage are kept equal so the arrow buttons step from the page
        ' actually shown.
        PrintPreviewControl1.StartPage = 0
        DisplayPage = 0
        ToolStripStatusLabel1.Text = "Pagina curentă: 1"
    End Sub

    Private Sub ToolStripButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton3.Click
        ' On the first page the click does nothing, which keeps DisplayPage from going negative.
        If DisplayPage <> 0 Then
            DisplayPage = DisplayPage - 1
            PrintPreviewControl1.StartPage = DisplayPage
            ToolStripStatusLabel1.Text = "Pagina curentă: " & DisplayPage + 1
        End If
    End Sub

    Private Sub ToolStripButton4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton4.Click
        ' Stops at the last page: with 3 pages DisplayPage goes 0, 1, 2 and then stays. Before the
        ' first render nNrOfPages is 0, so the button does nothing.
        If DisplayPage < nNrOfPages - 1 Then
            DisplayPage = DisplayPage + 1
            PrintPreviewControl1.StartPage = DisplayPage
            ToolStripStatusLabel1.Text = "Pagina curentă: " & DisplayPage + 1
        End If
    End Sub

    Private Sub ToolStripButton5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton5.Click
        ' Max covers nNrOfPages = 0, before any render, which would otherwise give page -1.
        PrintPreviewControl1.StartPage = Math.Max(nNrOfPages - 1, 0)
        DisplayPage = Math.Max(nNrOfPages - 1, 0)
        ToolStripStatusLabel1.Text = "Pagina curentă: " & DisplayPage + 1
    End Sub

    Private Sub LătimeaPaginiiToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LătimeaPaginiiToolStripMenuItem.Click
        ' AutoZoom lets the preview control pick the scale that fits the page to its size.
        PrintPreviewControl1.AutoZoom = True
        ToolStripStatusLabel3.Text = "Zoom: Auto"
    End Sub

    Private Sub ToolStripMenuItem6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem6.Click
        ' Zoom is a scale factor, so 4.0 is shown as 400%; each menu item pairs a factor with its
        ' matching label text.
        PrintPreviewControl1.Zoom = 4.0
        ToolStripStatusLabel3.Text = "Zoom: 400%"
    End Sub

    Private Sub ToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem2.Click
        PrintPreviewControl1.Zoom = 2.0
        ToolStripStatusLabel3.Text = "Zoom: 200%"
    End Sub

    Private Sub ToolStripMenuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem3.Click
        PrintPreviewControl1.Zoom = 1.0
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
        ' Opens the named topic in the named compiled help file, with this form as the owner.
        Help.ShowHelp(Me, "ixmeLia.chm", HelpNavigator.Topic, "Tiparirea.htm")
    End Sub

    Private Sub ToolStripButton7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton7.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Called once per page for preview and print alike. Each call draws the header, the column
    ''' headings and an 11-slot grid, then fills the slots from row pageCount * 11 onward. The slot
    ''' after the last row gets the totals, which ends the pass.
    ''' </summary>
    Private Sub PrintDocument1_PrintPage(ByVal sender As System.Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument1.PrintPage
        ' Coordinates are in the page's Graphics units; the header occupies y 35 to 140 and the 11
        ' row slots, each 60 high, run from 140 to 800.
        Dim leftMargin As Single = 35
        Dim topMargin As Single = 35

        Dim sText As String = ""
        Dim y As Integer
        Dim j As Integer
        ' Slot index within the page; slot 0 is drawn before the loop, so the loop starts at slot
        ' 1.
        Dim nRow As Integer = 1

        ' Fonts are created on every call and disposed in the Finally block, since a pass calls
        ' this method once per page.
        Dim FontTitlu As New Font("Arial", 14, FontStyle.Bold, GraphicsUnit.Point)
        Dim FontFirma As New Font("Arial", 11, FontStyle.Bold, GraphicsUnit.Point)
        Dim FontPagina As New Font("Arial", 10, FontStyle.Regular, GraphicsUnit.Point)
        Dim FontTextHead As New Font("Arial", 9, FontStyle.Regular, GraphicsUnit.Point)
        Dim FontText As New Font("Arial", 8, FontStyle.Regular, GraphicsUnit.Point)
        Dim FontTextBold As New Font("Arial", 8, FontStyle.Bold, GraphicsUnit.Point)

        ' A pageTotal of 0 marks the start of a render pass, whether preview or print. A page holds
        ' linesPerPage + 1 = 11 slots and the totals take the slot after the last row. Example: 25
        ' rows give Ceiling(26 / 11) = 3.
        If pageTotal = 0 Then
            linesPerPage = 10
            pageTotal = Math.Ceiling((dbGridView.Rows.Count + 1) / (linesPerPage + 1))
            nNrOfPages = pageTotal
            ToolStripStatusLabel2.Text = "Număr de pagini: " & pageTotal
        End If

        'Antet
        Dim bound As New RectangleF(leftMargin, topMargin, 275, 40)
        ' NoClip lets text run past its rectangle; Center alignment, set below, applies to every
        ' string this page draws.
        Dim fmt As New StringFormat(StringFormatFlags.NoClip)
        Try
        ' The company name comes from the "Denumire" setting of the AppSettings private file, read
        ' again on every page.
        Dim xmlSettings As New AppSettings(AppSettings.Config.PrivateFile)

        fmt.Alignment = StringAlignment.Center
        ' None prints an ampersand in names or cell text as-is instead of treating it as a hotkey
        ' marker.
        fmt.HotkeyPrefix = System.Drawing.Text.HotkeyPrefix.None

        ' Header band: name box from 35 to 310, shaded title box from 310 to 835, page box from
        ' 835 to 1035, all 40 high.
        e.Graphics.DrawString(xmlSettings.GetSetting("Denumire"), FontFirma, Brushes.Black, bound, fmt)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(bound))

        bound = New RectangleF(leftMargin + 275, topMargin, 525, 40)
        e.Graphics.FillRectangle(Brushes.LightGray, Rectangle.Truncate(bound))
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(bound))

        bound = New RectangleF(leftMargin + 275, topMargin + 5, 525, 20)
        ' The report form's window caption serves as the printed title.
        e.Graphics.DrawString(frmSituatieIncasari.Text, FontTitlu, Brushes.Black, bound, fmt)

        'Antet pagina
        bound = New RectangleF(leftMargin + 800, topMargin, 200, 40)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(bound))

        bound = New RectangleF(leftMargin + 800, topMargin + 10, 200, 20)
        ' One-based page number over the pass total, e.g. "Pagina 2 din 3"; pageTotal is already
        ' set by the block above.
        e.Graphics.DrawString("Pagina " & pageCount + 1 & " din " & pageTotal, FontPagina, Brushes.Black, bound, fmt)

        'Antet tabel
        bound = New RectangleF(leftMargin, topMargin + 40, 1000, 65)
        ' Heading block 65 high: a 20-high band of three group titles over column titles 45 high.
        e.Graphics.FillRectangle(Brushes.LightGray, Rectangle.Truncate(bound))
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(bound))

        ' Group spans relative to the margin: invoice from 0 to 185, buyer from 185 to 390,
        ' collection from 390 to 1000, each covering the columns drawn beneath it.
        bound = New RectangleF(leftMargin, topMargin + 40, 185, 20)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(bound))

        bound = New RectangleF(leftMargin, topMargin + 42, 185, 15)
        e.Graphics.DrawString("Identificare factură", FontTextBold, Brushes.Black, bound, fmt)

        bound = New RectangleF(leftMargin + 185, topMargin + 40, 205, 20)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(bound))

        bound = New RectangleF(leftMargin + 185, topMargin + 42, 205, 15)
        e.Graphics.DrawString("Identificare cumpărător", FontTextBold, Brushes.Black, bound, fmt)

        bound = New RectangleF(leftMargin + 390, topMargin + 40, 610, 20)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(bound))

        bound = New RectangleF(leftMargin + 390, topMargin + 42, 610, 15)
        e.Graphics.DrawString("Detalii încasare", FontTextBold, Brushes.Black, bound, fmt)

        ' These column x offsets and widths recur in the grid loop, in both row-filling blocks and
        ' in the totals cells; changing a column means changing it in all of them.
        bound = New RectangleF(leftMargin, topMargin + 60, 60, 45)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(bound))

        bound = New RectangleF(leftMargin, topMargin + 65, 60, 30)
        e.Graphics.DrawString("Serie factură", FontTextBold, Brushes.Black, bound, fmt)

        bound = New RectangleF(leftMargin + 60, topMargin + 60, 60, 45)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(bound))

        bound = New RectangleF(leftMargin + 60, topMargin + 65, 60, 30)
        e.Graphics.DrawString("Număr factură", FontTextBold, Brushes.Black, bound, fmt)

        bound = New RectangleF(leftMargin + 120, topMargin + 60, 65, 45)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(bound))

        bound = New RectangleF(leftMargin + 120, topMargin + 65, 65, 30)
        e.Graphics.DrawString("Data factură", FontTextBold, Brushes.Black, bound, fmt)

        bound = New RectangleF(leftMargin + 185, topMargin + 60, 80, 45)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(bound))

        bound = New RectangleF(leftMargin + 185, topMargin + 65, 80, 30)
        e.Graphics.DrawString("Cumpărător", FontTextBold, Brushes.Black, bound, fmt)

        bound = New RectangleF(leftMargin + 265, topMargin + 60, 65, 45)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(bound))

        bound = New RectangleF(leftMargin + 265, topMargin + 65, 65, 30)
        e.Graphics.DrawString("Nr. ordine Reg. Com.", FontTextBold, Brushes.Black, bound, fmt)

        bound = New RectangleF(leftMargin + 330, topMargin + 60, 60, 45)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(bound))

        bound = New RectangleF(leftMargin + 330, topMargin + 65, 60, 30)
        e.Graphics.DrawString("CIF / CNP", FontTextBold, Brushes.Black, bound, fmt)

        bound = New RectangleF(leftMargin + 390, topMargin + 60, 60, 45)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(bound))

        bound = New RectangleF(leftMargin + 390, topMargin + 65, 60, 30)
        e.Graphics.DrawString("Valoare factură (LEI)", FontTextBold, Brushes.Black, bound, fmt)

        bound = New RectangleF(leftMargin + 450, topMargin + 60, 65, 45)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(bound))

        bound = New RectangleF(leftMargin + 450, topMargin + 65, 65, 30)
        e.Graphics.DrawString("Tip încasare", FontTextBold, Brushes.Black, bound, fmt)

        bound = New RectangleF(leftMargin + 515, topMargin + 60, 60, 45)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(bound))

        bound = New RectangleF(leftMargin + 515, topMargin + 65, 60, 30)
        e.Graphics.DrawString("Serie doc. încasare", FontTextBold, Brushes.Black, bound, fmt)

        bound = New RectangleF(leftMargin + 575, topMargin + 60, 60, 45)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(bound))

        bound = New RectangleF(leftMargin + 575, topMargin + 65, 60, 30)
        e.Graphics.DrawString("Număr doc. încasare", FontTextBold, Brushes.Black, bound, fmt)

        bound = New RectangleF(leftMargin + 635, topMargin + 60, 65, 45)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(bound))

        bound = New RectangleF(leftMargin + 635, topMargin + 65, 65, 30)
        e.Graphics.DrawString("Data doc. încasare", FontTextBold, Brushes.Black, bound, fmt)

        bound = New RectangleF(leftMargin + 700, topMargin + 60, 60, 45)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(bound))

        bound = New RectangleF(leftMargin + 700, topMargin + 65, 60, 30)
        e.Graphics.DrawString("Valoare", FontTextBold, Brushes.Black, bound, fmt)

        bound = New RectangleF(leftMargin + 760, topMargin + 60, 50, 45)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(bound))

        bound = New RectangleF(leftMargin + 760, topMargin + 65, 50, 30)
        e.Graphics.DrawString("Monedă", FontTextBold, Brushes.Black, bound, fmt)

        bound = New RectangleF(leftMargin + 810, topMargin + 60, 55, 45)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(bound))

        bound = New RectangleF(leftMargin + 810, topMargin + 65, 55, 30)
        e.Graphics.DrawString("Echivalență LEI", FontTextBold, Brushes.Black, bound, fmt)

        bound = New RectangleF(leftMargin + 865, topMargin + 60, 60, 45)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(bound))

        bound = New RectangleF(leftMargin + 865, topMargin + 65, 60, 30)
        e.Graphics.DrawString("Total (LEI)", FontTextBold, Brushes.Black, bound, fmt)

        bound = New RectangleF(leftMargin + 925, topMargin + 60, 75, 45)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(bound))

        bound = New RectangleF(leftMargin + 925, topMargin + 65, 75, 30)
        e.Graphics.DrawString("Observații", FontTextBold, Brushes.Black, bound, fmt)

        ' The empty grid is drawn for all 11 slots on every page, so slots after the totals stay
        ' blank but ruled.
        For j = 0 To linesPerPage
            ' The top of slot j is 140 + 60 * j, e.g. slot 10 starts at 740.
            y = (topMargin + j * 60 + 105)

            bound = New RectangleF(leftMargin, y, 1000, 60)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(bound))

            bound = New RectangleF(leftMargin, y, 60, 60)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(bound))

            bound = New RectangleF(leftMargin + 60, y, 60, 60)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(bound))

            bound = New RectangleF(leftMargin + 120, y, 65, 60)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(bound))

            bound = New RectangleF(leftMargin + 185, y, 80, 60)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(bound))

            bound = New RectangleF(leftMargin + 265, y, 65, 60)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(bound))

            bound = New RectangleF(leftMargin + 330, y, 60, 60)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(bound))

            bound = New RectangleF(leftMargin + 390, y, 60, 60)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(bound))

            bound = New RectangleF(leftMargin + 450, y, 65, 60)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(bound))

            bound = New RectangleF(leftMargin + 515, y, 60, 60)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(bound))

            bound = New RectangleF(leftMargin + 575, y, 60, 60)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(bound))

            bound = New RectangleF(leftMargin + 635, y, 65, 60)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(bound))

            bound = New RectangleF(leftMargin + 700, y, 60, 60)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(bound))

            bound = New RectangleF(leftMargin + 760, y, 50, 60)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(bound))

            bound = New RectangleF(leftMargin + 810, y, 55, 60)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(bound))

            bound = New RectangleF(leftMargin + 865, y, 60, 60)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(bound))

            bound = New RectangleF(leftMargin + 925, y, 75, 60)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(bound))
        Next

        ' nRow is 1 here, so the test reads pageCount * 11 = Rows.Count: the page begins just
        ' after the last row. With 11 rows this puts the totals alone on page 2; an empty grid
        ' gives a single page with only the totals.
        If (((pageCount * (linesPerPage + 1)) + nRow) = (dbGridView.Rows.Count + 1)) Then
            y = topMargin + 105

            ' Totals row: the caption goes in the CIF / CNP column, status label 6 of the report
            ' form under "Valoare factură (LEI)" and status label 5 under "Total (LEI)".
            bound = New RectangleF(leftMargin + 330, y, 60, 60)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(bound))
            e.Graphics.DrawString("Total:", FontTextBold, Brushes.Black, bound, fmt)

            bound = New RectangleF(leftMargin + 390, y, 60, 60)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(bound))
            e.Graphics.DrawString(frmSituatieIncasari.ToolStripStatusLabel6.Text, FontTextBold, Brushes.Black, bound, fmt)

            bound = New RectangleF(leftMargin + 865, y, 60, 60)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(bound))
            e.Graphics.DrawString(frmSituatieIncasari.ToolStripStatusLabel5.Text, FontTextBold, Brushes.Black, bound, fmt)

            ' Zeroing the pass state lets the next preview refresh or print start at page 0 and
            ' recompute pageTotal.
            pageCount = 0
            pageTotal = 0
            nRow = 1
            e.HasMorePages = False
        Else
            y = topMargin + 105

            bound = New RectangleF(leftMargin, y, 60, 60)
            ' Slot 0 holds row pageCount * 11, e.g. row 22 on the third page; cells 0 to 15 map
            ' left to right onto the 16 columns.
            sText = dbGridView.Rows(pageCount * (linesPerPage + 1)).Cells(0).Value.ToString
            e.Graphics.DrawString(sText, FontText, Brushes.Black, bound, fmt)

            bound = New RectangleF(leftMargin + 60, y, 60, 60)
            sText = dbGridView.Rows(pageCount * (linesPerPage + 1)).Cells(1).Value.ToString
            e.Graphics.DrawString(sText, FontText, Brushes.Black, bound, fmt)

            bound = New RectangleF(leftMargin + 120, y, 65, 60)
            sText = dbGridView.Rows(pageCount * (linesPerPage + 1)).Cells(2).Value.ToString
            e.Graphics.DrawString(sText, FontText, Brushes.Black, bound, fmt)

            bound = New RectangleF(leftMargin + 185, y, 80, 60)
            sText = dbGridView.Rows(pageCount * (linesPerPage + 1)).Cells(3).Value.ToString
            e.Graphics.DrawString(sText, FontText, Brushes.Black, bound, fmt)

            bound = New RectangleF(leftMargin + 265, y, 65, 60)
            sText = dbGridView.Rows(pageCount * (linesPerPage + 1)).Cells(4).Value.ToString
            e.Graphics.DrawString(sText, FontText, Brushes.Black, bound, fmt)

            bound = New RectangleF(leftMargin + 330, y, 60, 60)
            sText = dbGridView.Rows(pageCount * (linesPerPage + 1)).Cells(5).Value.ToString
            e.Graphics.DrawString(sText, FontText, Brushes.Black, bound, fmt)

            bound = New RectangleF(leftMargin + 390, y, 60, 60)
            sText = dbGridView.Rows(pageCount * (linesPerPage + 1)).Cells(6).Value.ToString
            e.Graphics.DrawString(sText, FontText, Brushes.Black, bound, fmt)

            bound = New RectangleF(leftMargin + 450, y, 65, 60)
            sText = dbGridView.Rows(pageCount * (linesPerPage + 1)).Cells(7).Value.ToString
            e.Graphics.DrawString(sText, FontText, Brushes.Black, bound, fmt)

            bound = New RectangleF(leftMargin + 515, y, 60, 60)
            sText = dbGridView.Rows(pageCount * (linesPerPage + 1)).Cells(8).Value.ToString
            e.Graphics.DrawString(sText, FontText, Brushes.Black, bound, fmt)

            bound = New RectangleF(leftMargin + 575, y, 60, 60)
            sText = dbGridView.Rows(pageCount * (linesPerPage + 1)).Cells(9).Value.ToString
            e.Graphics.DrawString(sText, FontText, Brushes.Black, bound, fmt)

            bound = New RectangleF(leftMargin + 635, y, 65, 60)
            sText = dbGridView.Rows(pageCount * (linesPerPage + 1)).Cells(10).Value.ToString
            e.Graphics.DrawString(sText, FontText, Brushes.Black, bound, fmt)

            bound = New RectangleF(leftMargin + 700, y, 60, 60)
            sText = dbGridView.Rows(pageCount * (linesPerPage + 1)).Cells(11).Value.ToString
            e.Graphics.DrawString(sText, FontText, Brushes.Black, bound, fmt)

            bound = New RectangleF(leftMargin + 760, y, 50, 60)
            sText = dbGridView.Rows(pageCount * (linesPerPage + 1)).Cells(12).Value.ToString
            e.Graphics.DrawString(sText, FontText, Brushes.Black, bound, fmt)

            bound = New RectangleF(leftMargin + 810, y, 55, 60)
            sText = dbGridView.Rows(pageCount * (linesPerPage + 1)).Cells(13).Value.ToString
            e.Graphics.DrawString(sText, FontText, Brushes.Black, bound, fmt)

            bound = New RectangleF(leftMargin + 865, y, 60, 60)
            sText = dbGridView.Rows(pageCount * (linesPerPage + 1)).Cells(14).Value.ToString
            e.Graphics.DrawString(sText, FontText, Brushes.Black, bound, fmt)

            bound = New RectangleF(leftMargin + 925, y, 75, 60)
            sText = dbGridView.Rows(pageCount * (linesPerPage + 1)).Cells(15).Value.ToString
            e.Graphics.DrawString(sText, FontText, Brushes.Black, bound, fmt)

            ' Fills slots 1 to 10 with rows pageCount * 11 + nRow until the index reaches
            ' Rows.Count.
            While nRow <= linesPerPage
                ' An index equal to Rows.Count means the rows ran out, so this slot takes the
                ' totals and the pass ends. With 25 rows, the third page prints rows 22 to 24 and
                ' the totals land in slot 3.
                If (((pageCount * (linesPerPage + 1)) + nRow) = (dbGridView.Rows.Count)) Then
                    y = (topMargin + nRow * 60 + 105)

                    ' Same totals cells as the branch above, placed in slot nRow instead of slot
                    ' 0.
                    bound = New RectangleF(leftMargin + 330, y, 60, 60)
                    e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(bound))
                    e.Graphics.DrawString("Total:", FontTextBold, Brushes.Black, bound, fmt)

                    bound = New RectangleF(leftMargin + 390, y, 60, 60)
                    e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(bound))
                    e.Graphics.DrawString(frmSituatieIncasari.ToolStripStatusLabel6.Text, FontTextBold, Brushes.Black, bound, fmt)

                    bound = New RectangleF(leftMargin + 865, y, 60, 60)
                    e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(bound))
                    e.Graphics.DrawString(frmSituatieIncasari.ToolStripStatusLabel5.Text, FontTextBold, Brushes.Black, bound, fmt)

                    pageCount = 0
                    pageTotal = 0
                    nRow = 1
                    e.HasMorePages = False
                    ' Exit Sub skips the page increment below, which only applies after a full
                    ' page.
                    Exit Sub
                End If

                y = (topMargin + nRow * 60 + 105)

                bound = New RectangleF(leftMargin, y, 60, 60)
                ' Row index is page offset plus slot, e.g. pageCount 1 and slot 4 read row 15.
                sText = dbGridView.Rows((pageCount * (linesPerPage + 1)) + nRow).Cells(0).Value.ToString
                e.Graphics.DrawString(sText, FontText, Brushes.Black, bound, fmt)

                bound = New RectangleF(leftMargin + 60, y, 60, 60)
                sText = dbGridView.Rows((pageCount * (linesPerPage + 1)) + nRow).Cells(1).Value.ToString
                e.Graphics.DrawString(sText, FontText, Brushes.Black, bound, fmt)

                bound = New RectangleF(leftMargin + 120, y, 65, 60)
                sText = dbGridView.Rows((pageCount * (linesPerPage + 1)) + nRow).Cells(2).Value.ToString
                e.Graphics.DrawString(sText, FontText, Brushes.Black, bound, fmt)

                bound = New RectangleF(leftMargin + 185, y, 80, 60)
                sText = dbGridView.Rows((pageCount * (linesPerPage + 1)) + nRow).Cells(3).Value.ToString
                e.Graphics.DrawString(sText, FontText, Brushes.Black, bound, fmt)

                bound = New RectangleF(leftMargin + 265, y, 65, 60)
                sText = dbGridView.Rows((pageCount * (linesPerPage + 1)) + nRow).Cells(4).Value.ToString
                e.Graphics.DrawString(sText, FontText, Brushes.Black, bound, fmt)

                bound = New RectangleF(leftMargin + 330, y, 60, 60)
                sText = dbGridView.Rows((pageCount * (linesPerPage + 1)) + nRow).Cells(5).Value.ToString
                e.Graphics.DrawString(sText, FontText, Brushes.Black, bound, fmt)

                bound = New RectangleF(leftMargin + 390, y, 60, 60)
                sText = dbGridView.Rows((pageCount * (linesPerPage + 1)) + nRow).Cells(6).Value.ToString
                e.Graphics.DrawString(sText, FontText, Brushes.Black, bound, fmt)

                bound = New RectangleF(leftMargin + 450, y, 65, 60)
                sText = dbGridView.Rows((pageCount * (linesPerPage + 1)) + nRow).Cells(7).Value.ToString
                e.Graphics.DrawString(sText, FontText, Brushes.Black, bound, fmt)

                bound = New RectangleF(leftMargin + 515, y, 60, 60)
                sText = dbGridView.Rows((pageCount * (linesPerPage + 1)) + nRow).Cells(8).Value.ToString
                e.Graphics.DrawString(sText, FontText, Brushes.Black, bound, fmt)

                bound = New RectangleF(leftMargin + 575, y, 60, 60)
                sText = dbGridView.Rows((pageCount * (linesPerPage + 1)) + nRow).Cells(9).Value.ToString
                e.Graphics.DrawString(sText, FontText, Brushes.Black, bound, fmt)

                bound = New RectangleF(leftMargin + 635, y, 65, 60)
                sText = dbGridView.Rows((pageCount * (linesPerPage + 1)) + nRow).Cells(10).Value.ToString
                e.Graphics.DrawString(sText, FontText, Brushes.Black, bound, fmt)

                bound = New RectangleF(leftMargin + 700, y, 60, 60)
                sText = dbGridView.Rows((pageCount * (linesPerPage + 1)) + nRow).Cells(11).Value.ToString
                e.Graphics.DrawString(sText, FontText, Brushes.Black, bound, fmt)

                bound = New RectangleF(leftMargin + 760, y, 50, 60)
                sText = dbGridView.Rows((pageCount * (linesPerPage + 1)) + nRow).Cells(12).Value.ToString
                e.Graphics.DrawString(sText, FontText, Brushes.Black, bound, fmt)

                bound = New RectangleF(leftMargin + 810, y, 55, 60)
                sText = dbGridView.Rows((pageCount * (linesPerPage + 1)) + nRow).Cells(13).Value.ToString
                e.Graphics.DrawString(sText, FontText, Brushes.Black, bound, fmt)

                bound = New RectangleF(leftMargin + 865, y, 60, 60)
                sText = dbGridView.Rows((pageCount * (linesPerPage + 1)) + nRow).Cells(14).Value.ToString
                e.Graphics.DrawString(sText, FontText, Brushes.Black, bound, fmt)

                bound = New RectangleF(leftMargin + 925, y, 75, 60)
                sText = dbGridView.Rows((pageCount * (linesPerPage + 1)) + nRow).Cells(15).Value.ToString
                e.Graphics.DrawString(sText, FontText, Brushes.Black, bound, fmt)

                nRow = nRow + 1
            End While

            'Reinitializarea datelor
            pageCount = pageCount + 1
            ' Reached only when all 11 slots were filled. More pages follow while pageCount is
            ' below pageTotal. Example: 11 rows fill page 0 and pageTotal is Ceiling(12 / 11) = 2,
            ' so page 1 is requested and gets the totals through the first check.
            If (pageCount < pageTotal) Then
                e.HasMorePages = True
            Else
                pageCount = 0
                pageTotal = 0
                nRow = 1
                e.HasMorePages = False
            End If
        End If
        Finally
            ' Finally also runs on the Exit Sub in the totals branch, so every call releases its
            ' fonts and string format.
            FontTitlu.Dispose()
            FontFirma.Dispose()
            FontPagina.Dispose()
            FontTextHead.Dispose()
            FontText.Dispose()
            FontTextBold.Dispose()
            fmt.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' BeginPrint starts every pass, preview or print, so values left by a pass that stopped midway
    ''' cannot carry into the next one.
    ''' </summary>
    Private Sub PrintDocument1_BeginPrint(ByVal sender As System.Object, ByVal e As System.Drawing.Printing.PrintEventArgs) Handles PrintDocument1.BeginPrint
        pageCount = 0
        pageTotal = 0
    End Sub
End Class
