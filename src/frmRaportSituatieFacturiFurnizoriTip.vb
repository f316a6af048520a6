' Builds a landscape print preview and printed report from the rows of the DataGridView on
' frmSituatieFacturiFurnizori, eleven rows per page, ending with a totals row copied from that
' form's status labels. PrintPage draws one page per call and tracks its place in the fields
' pageCount and pageTotal. BeginPrint zeroes those fields, and the last page zeroes them again, so
' each preview render or printer run starts from the first row. The page count found on the first
' page is copied into nNrOfPages, which limits the toolbar's page navigation. The zoom items and
' the print button act directly on PrintPreviewControl1 and PrintDocument1, and PrintPage relies
' on Load having stored the grid reference in dbGridView.
Imports System.Drawing.Printing

Public Class frmRaportSituatieFacturiFurnizoriTip

    ''' <summary>
    ''' Zero-based index of the page PrintPage is drawing in the current run; the first grid row on
    ''' that page is pageCount * (linesPerPage + 1).
    ''' </summary>
    Dim pageCount As Integer
    ''' <summary>
    ''' Page count of the current run. PrintPage computes it on its first call while it is 0, and it
    ''' is reset to 0 when the run ends, so the next run recomputes it from the current row count.
    ''' </summary>
    Dim pageTotal As Integer
    ''' <summary>
    ''' Zero-based page that the navigation buttons have moved the preview to; the status bar shows
    ''' it plus one.
    ''' </summary>
    Dim DisplayPage As Integer
    ''' <summary>
    ''' Copy of pageTotal that outlives the end-of-run reset, so navigation still knows the page
    ''' count after rendering; it stays 0 until the preview has drawn a first page.
    ''' </summary>
    Dim nNrOfPages As Integer
    ''' <summary>
    ''' Set to 10 on every page; a page holds linesPerPage + 1 slots, numbered 0 to linesPerPage.
    ''' </summary>
    Dim linesPerPage As Integer

    ''' <summary>
    ''' A reference to the source form's grid rather than a copy, so each page reads the rows as
    ''' they are when it is drawn.
    ''' </summary>
    Dim dbGridView As DataGridView

    ''' <summary>
    ''' Disposes the form as it closes; ToolStripButton7 reaches this handler through Me.Close.
    ''' </summary>
    Private Sub frmRaportSituatieFacturiFurnizoriTip_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        MyBase.Dispose()
    End Sub

    ''' <summary>
    ''' Stores the grid reference and sets zoom, page label and landscape orientation before the
    ''' preview asks for its first page. The layout in PrintPage reaches 1035 across and 800 down,
    ''' and it is drawn for a landscape page.
    ''' </summary>
    Private Sub frmRaportSituatieFacturiFurnizoriTip_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        dbGridView = frmSituatieFacturiFurnizori.DataGridView1
        Me.PrintPreviewControl1.Zoom = 1
        ToolStripStatusLabel3.Text = "Zoom: 100%"
        ToolStripStatusLabel1.Text = "Pagina curentă: 1"

        PrintDocument1.DefaultPageSettings.Landscape = True

        ' DocumentName holds the expected page count as text, using the same formula as PrintPage
        ' with 11 rows per page written out. For 21 rows, (21 + 1) / 11 = 2 exactly, so the name
        ' is "2". Ceiling is applied before CInt so that a fraction rounds up rather than to the
        ' nearest integer.
        PrintDocument1.DocumentName = CStr(CInt(Math.Ceiling((dbGridView.Rows.Count + 1) / 11)))

    End Sub

    Private Sub frmRaportSituatieFacturiFurnizoriTip_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Resize
        ' Each of the three status labels gets 205/640 of the form width. For an 800-wide form,
        ' 800 * 205 / 640 = 256.25, which is stored as 256 in the Integer width.
        ToolStripStatusLabel1.Width = Me.Width * 205 / 640
        ToolStripStatusLabel2.Width = Me.Width * 205 / 640
        ToolStripStatusLabel3.Width = Me.Width * 205 / 640
    End Sub

    ''' <summary>
    ''' Only whole-document printing is offered, because PrintPage always prints every page starting
    ''' from the first and has no handling for a page range or selection.
    ''' </summary>
    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        PrintDialog1.AllowPrintToFile = False
        PrintDialog1.AllowSelection = False
        PrintDialog1.AllowSomePages = False
        PrintDialog1.Document = PrintDocument1

        If PrintDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            ' The dialog's PrinterSettings replace the document's, and landscape is then set again
            ' so the printed pages keep the orientation the layout is drawn for.
            PrintDocument1.PrinterSettings = PrintDialog1.PrinterSettings
            PrintDocument1.DefaultPageSettings.Landscape = True
            ' Mono's preview control leaves its own controller on the document, so printing goes
            ' through a standard one and the document is handed back to the preview afterwards.
            PrintDocument1.PrintController = New ControlerTiparire()
            ' Print raises BeginPrint and then PrintPage until HasMorePages is False. The counters
            ' are left at 0 afterwards, so the preview can redraw from the first row.
            PrintDocument1.Print()
            PrintPreviewControl1.Document = PrintDocument1
        End If

    End Sub

    ''' <summary>
    ''' Jumps to the first page. StartPage and DisplayPage are set together so that the next
    ''' Previous or Next step starts from page 0.
    ''' </summary>
    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        PrintPreviewControl1.StartPage = 0
        DisplayPage = 0
        ToolStripStatusLabel1.Text = "Pagina curentă: 1"
    End Sub

    Private Sub ToolStripButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton3.Click
        ' Stops at page 0, so the index never goes negative.
        If DisplayPage <> 0 Then

            DisplayPage = DisplayPage - 1
            PrintPreviewControl1.StartPage = DisplayPage

            ToolStripStatusLabel1.Text = "Pagina curentă: " & DisplayPage + 1
        End If
    End Sub

    Private Sub ToolStripButton4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton4.Click
        ' Advances only while a later page exists. Before the preview has drawn, nNrOfPages is 0,
        ' so 0 < -1 is false and nothing moves. With 3 pages, DisplayPage can reach 2 and the
        ' label shows 3.
        If DisplayPage < nNrOfPages - 1 Then
            DisplayPage = DisplayPage + 1
            PrintPreviewControl1.StartPage = DisplayPage

            ToolStripStatusLabel1.Text = "Pagina curentă: " & DisplayPage + 1
        End If
    End Sub

    Private Sub ToolStripButton5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton5.Click
        ' Math.Max keeps the last-page index at 0, rather than -1, while nNrOfPages is still 0.
        PrintPreviewControl1.StartPage = Math.Max(nNrOfPages - 1, 0)
        DisplayPage = Math.Max(nNrOfPages - 1, 0)

        ToolStripStatusLabel1.Text = "Pagina curentă: " & DisplayPage + 1
    End Sub

    ''' <summary>
    ''' AutoZoom fits the page to the control. The fixed zoom items below turn it off again, because
    ''' setting Zoom clears AutoZoom.
    ''' </summary>
    Private Sub LătimeaPaginiiToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LătimeaPaginiiToolStripMenuItem.Click
        PrintPreviewControl1.AutoZoom = True
        ToolStripStatusLabel3.Text = "Zoom: Auto"
    End Sub

    ''' <summary>
    ''' Zoom is a scale factor, so 4 is shown as 400%. The label is written separately and has to be
    ''' kept in step with the value by hand.
    ''' </summary>
    Private Sub ToolStripMenuItem6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem6.Click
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

    ''' <summary>
    ''' Opens the compiled help file at its printing topic, with this form as the parent window.
    ''' </summary>
    Private Sub ToolStripButton6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton6.Click
        System.Windows.Forms.Help.ShowHelp(Me, "ixmeLia.chm", HelpNavigator.Topic, "Tiparirea.htm")
    End Sub

    Private Sub ToolStripButton7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton7.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Runs at the start of every print run, whether preview or printer. PrintPage therefore begins
    ''' at page 0 and recomputes pageTotal, even if an earlier run stopped partway.
    ''' </summary>
    Private Sub PrintDocument1_BeginPrint(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintEventArgs) Handles PrintDocument1.BeginPrint
        pageCount = 0
        pageTotal = 0
    End Sub

    ''' <summary>
    ''' Draws one page and sets HasMorePages: a title band, a two-level column header, an empty
    ''' 11-slot grid, and then data rows or the totals. Slot s on page k shows grid row k * 11 + s,
    ''' and the totals take the slot whose index equals Rows.Count. With 25 rows, page 2 shows rows
    ''' 22 to 24 in slots 0 to 2 and the totals in slot 3.
    ''' </summary>
    Private Sub PrintDocument1_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument1.PrintPage

        Dim leftMargin As Single = 35
        Dim topMargin As Single = 35

        Dim itmData As String = ""

        Dim i, j As Integer

        ' p is the slot being filled on this page. Slot 0 is handled before the loop, so p starts
        ' at 1.
        Dim p As Integer = 1


        Dim fLargeFont As New Font("Arial", 14, FontStyle.Bold, GraphicsUnit.Point)
        Dim fMidFont As New Font("Arial", 11, FontStyle.Bold, GraphicsUnit.Point)
        Dim fSmallFont As New Font("Arial", 10, FontStyle.Regular, GraphicsUnit.Point)
        Dim fFontLine As New Font("Arial", 9, FontStyle.Regular, GraphicsUnit.Point)
        Dim fFontTable As New Font("Arial", 8, FontStyle.Regular, GraphicsUnit.Point)
        Dim fFontHead As New Font("Arial", 8, FontStyle.Bold, GraphicsUnit.Point)

        ' pageTotal is 0 only on the first page of a run, so the count is taken once per run, from
        ' the row count at that moment.
        If pageTotal = 0 Then
            linesPerPage = 10

            ' Math.Ceiling returns a Double that is converted to Integer here. A page holds
            ' linesPerPage + 1 rows and the totals row takes one more slot. Example: (25 + 1) /
            ' 11 = 2.36, which gives 3.
            pageTotal = Math.Ceiling((dbGridView.Rows.Count + 1) / (linesPerPage + 1))

            ' Keeps the count for the navigation buttons, because pageTotal is cleared again when
            ' the run ends.
            nNrOfPages = pageTotal
            ToolStripStatusLabel2.Text = "Număr de pagini: " & pageTotal
        End If

        ' Title band, 40 high across the full 1000 width: 275 for the Denumire setting, 525 shaded
        ' for the source form's title, and 200 for the page number.
        Dim rectPrintingArea As New System.Drawing.RectangleF(leftMargin, topMargin, 275, 40)
        ' NoClip lets text that does not fit run past its rectangle instead of being cut off.
        ' HotkeyPrefix.None, set below, prints an ampersand as itself rather than treating it as
        ' an underline marker.
        Dim strFormat As New StringFormat(StringFormatFlags.NoClip)
        Try
        ' The Denumire value printed in the top-left box is read through AppSettings again on
        ' every page.
        Dim g As New AppSettings(AppSettings.Config.PrivateFile)
        strFormat.Alignment = StringAlignment.Center
        strFormat.HotkeyPrefix = System.Drawing.Text.HotkeyPrefix.None
        e.Graphics.DrawString(g.GetSetting("Denumire"), fMidFont, Brushes.Black, rectPrintingArea, strFormat)
        ' DrawRectangle takes integer coordinates, so each float rectangle is truncated. Every
        ' offset here is a whole number, so nothing is lost.
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rectPrintingArea))

        rectPrintingArea = New System.Drawing.RectangleF(leftMargin + 275, topMargin, 525, 40)
        e.Graphics.FillRectangle(Brushes.LightGray, Rectangle.Truncate(rectPrintingArea))
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rectPrintingArea))
        ' The text rectangle is shorter than its box and shifted down, so the centred title sits
        ' near the middle of the 40-high box.
        rectPrintingArea = New System.Drawing.RectangleF(leftMargin + 275, topMargin + 5, 525, 20)
        e.Graphics.DrawString(frmSituatieFacturiFurnizori.Text, fLargeFont, Brushes.Black, rectPrintingArea, strFormat)

        rectPrintingArea = New System.Drawing.RectangleF(leftMargin + 800, topMargin, 200, 40)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rectPrintingArea))
        rectPrintingArea = New System.Drawing.RectangleF(leftMargin + 800, topMargin + 10, 200, 20)
        ' pageCount is zero-based, so the first page reads "Pagina 1 din" followed by the total.
        e.Graphics.DrawString("Pagina " & pageCount + 1 & " din " & pageTotal, fSmallFont, Brushes.Black, rectPrintingArea, strFormat)

        ' Column header band, 65 high, from topMargin + 40 to topMargin + 105. A 20-high row of
        ' three group captions sits above the 15 column captions, which are 45 high. The group
        ' widths 250, 235 and 515 line up with the column edges at 250 and 485.
        rectPrintingArea = New System.Drawing.RectangleF(leftMargin, topMargin + 40, 1000, 65)
        e.Graphics.FillRectangle(Brushes.LightGray, Rectangle.Truncate(rectPrintingArea))
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rectPrintingArea))

        rectPrintingArea = New System.Drawing.RectangleF(leftMargin, topMargin + 40, 250, 20)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rectPrintingArea))
        rectPrintingArea = New System.Drawing.RectangleF(leftMargin, topMargin + 42, 250, 15)
        e.Graphics.DrawString("Identificare factură", fFontHead, Brushes.Black, rectPrintingArea, strFormat)

        rectPrintingArea = New System.Drawing.RectangleF(leftMargin + 250, topMargin + 40, 235, 20)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rectPrintingArea))
        rectPrintingArea = New System.Drawing.RectangleF(leftMargin + 250, topMargin + 42, 235, 15)
        e.Graphics.DrawString("Identificare cumpărător", fFontHead, Brushes.Black, rectPrintingArea, strFormat)

        rectPrintingArea = New System.Drawing.RectangleF(leftMargin + 485, topMargin + 40, 515, 20)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rectPrintingArea))
        rectPrintingArea = New System.Drawing.RectangleF(leftMargin + 485, topMargin + 42, 515, 15)
        e.Graphics.DrawString("Detalii plată", fFontHead, Brushes.Black, rectPrintingArea, strFormat)

        ' The 15 column x offsets (0, 60, 120, 185, 250, 350, 420, 485, 550, 615, 680, 740, 805,
        ' 870, 935) add up with their widths to 1000. They are repeated exactly in the grid loop,
        ' the data cells and the totals cells, so changing one width means changing every copy.
        rectPrintingArea = New System.Drawing.RectangleF(leftMargin, topMargin + 60, 60, 45)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rectPrintingArea))
        rectPrintingArea = New System.Drawing.RectangleF(leftMargin, topMargin + 65, 60, 30)
        e.Graphics.DrawString("Serie factură", fFontHead, Brushes.Black, rectPrintingArea, strFormat)

        rectPrintingArea = New System.Drawing.RectangleF(leftMargin + 60, topMargin + 60, 60, 45)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rectPrintingArea))
        rectPrintingArea = New System.Drawing.RectangleF(leftMargin + 60, topMargin + 65, 60, 30)
        e.Graphics.DrawString("Număr factură", fFontHead, Brushes.Black, rectPrintingArea, strFormat)

        rectPrintingArea = New System.Drawing.RectangleF(leftMargin + 120, topMargin + 60, 65, 45)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rectPrintingArea))
        rectPrintingArea = New System.Drawing.RectangleF(leftMargin + 120, topMargin + 65, 65, 30)
        e.Graphics.DrawString("Data factură", fFontHead, Brushes.Black, rectPrintingArea, strFormat)

        rectPrintingArea = New System.Drawing.RectangleF(leftMargin + 185, topMargin + 60, 65, 45)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rectPrintingArea))
        rectPrintingArea = New System.Drawing.RectangleF(leftMargin + 185, topMargin + 65, 65, 30)
        e.Graphics.DrawString("Data scadentă", fFontHead, Brushes.Black, rectPrintingArea, strFormat)

        rectPrintingArea = New System.Drawing.RectangleF(leftMargin + 250, topMargin + 60, 100, 45)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rectPrintingArea))
        rectPrintingArea = New System.Drawing.RectangleF(leftMargin + 250, topMargin + 65, 100, 30)
        e.Graphics.DrawString("Furnizor", fFontHead, Brushes.Black, rectPrintingArea, strFormat)

        rectPrintingArea = New System.Drawing.RectangleF(leftMargin + 350, topMargin + 60, 70, 45)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rectPrintingArea))
        rectPrintingArea = New System.Drawing.RectangleF(leftMargin + 350, topMargin + 65, 70, 30)
        e.Graphics.DrawString("Nr. ordine Reg. Com.", fFontHead, Brushes.Black, rectPrintingArea, strFormat)

        rectPrintingArea = New System.Drawing.RectangleF(leftMargin + 420, topMargin + 60, 65, 45)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rectPrintingArea))
        rectPrintingArea = New System.Drawing.RectangleF(leftMargin + 420, topMargin + 65, 65, 30)
        e.Graphics.DrawString("CIF / CNP", fFontHead, Brushes.Black, rectPrintingArea, strFormat)

        rectPrintingArea = New System.Drawing.RectangleF(leftMargin + 485, topMargin + 60, 65, 45)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rectPrintingArea))
        rectPrintingArea = New System.Drawing.RectangleF(leftMargin + 485, topMargin + 65, 65, 30)
        e.Graphics.DrawString("Valoare fără TVA", fFontHead, Brushes.Black, rectPrintingArea, strFormat)

        rectPrintingArea = New System.Drawing.RectangleF(leftMargin + 550, topMargin + 60, 65, 45)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rectPrintingArea))
        rectPrintingArea = New System.Drawing.RectangleF(leftMargin + 550, topMargin + 65, 65, 30)
        e.Graphics.DrawString("Valoare TVA", fFontHead, Brushes.Black, rectPrintingArea, strFormat)

        rectPrintingArea = New System.Drawing.RectangleF(leftMargin + 615, topMargin + 60, 65, 45)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rectPrintingArea))
        rectPrintingArea = New System.Drawing.RectangleF(leftMargin + 615, topMargin + 65, 65, 30)
        e.Graphics.DrawString("Valoare factură", fFontHead, Brushes.Black, rectPrintingArea, strFormat)

        rectPrintingArea = New System.Drawing.RectangleF(leftMargin + 680, topMargin + 60, 60, 45)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rectPrintingArea))
        rectPrintingArea = New System.Drawing.RectangleF(leftMargin + 680, topMargin + 65, 60, 30)
        e.Graphics.DrawString("Monedă", fFontHead, Brushes.Black, rectPrintingArea, strFormat)

        rectPrintingArea = New System.Drawing.RectangleF(leftMargin + 740, topMargin + 60, 65, 45)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rectPrintingArea))
        rectPrintingArea = New System.Drawing.RectangleF(leftMargin + 740, topMargin + 65, 65, 30)
        e.Graphics.DrawString("Echivalență LEI", fFontHead, Brushes.Black, rectPrintingArea, strFormat)

        rectPrintingArea = New System.Drawing.RectangleF(leftMargin + 805, topMargin + 60, 65, 45)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rectPrintingArea))
        rectPrintingArea = New System.Drawing.RectangleF(leftMargin + 805, topMargin + 65, 65, 30)
        e.Graphics.DrawString("Valoare (LEI)", fFontHead, Brushes.Black, rectPrintingArea, strFormat)

        rectPrintingArea = New System.Drawing.RectangleF(leftMargin + 870, topMargin + 60, 65, 45)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rectPrintingArea))
        rectPrintingArea = New System.Drawing.RectangleF(leftMargin + 870, topMargin + 65, 65, 30)
        e.Graphics.DrawString("Achitat (LEI)", fFontHead, Brushes.Black, rectPrintingArea, strFormat)

        rectPrintingArea = New System.Drawing.RectangleF(leftMargin + 935, topMargin + 60, 65, 45)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rectPrintingArea))
        rectPrintingArea = New System.Drawing.RectangleF(leftMargin + 935, topMargin + 65, 65, 30)
        e.Graphics.DrawString("Rest de plată (LEI)", fFontHead, Brushes.Black, rectPrintingArea, strFormat)


        ' Draws the empty grid of linesPerPage + 1 = 11 slots, each 60 high, starting at topMargin
        ' + 105 = 140, so the last slot ends at 140 + 11 * 60 = 800. Borders are drawn on every
        ' page, even where no data follows.
        For j = 0 To linesPerPage
            ' i is an Integer, so the Single sum is converted; every term here is a whole number.
            i = topMargin + j * 60 + 105
            rectPrintingArea = New System.Drawing.RectangleF(leftMargin, i, 1000, 60)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rectPrintingArea))
            rectPrintingArea = New System.Drawing.RectangleF(leftMargin, i, 60, 60)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rectPrintingArea))
            rectPrintingArea = New System.Drawing.RectangleF(leftMargin + 60, i, 60, 60)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rectPrintingArea))

            rectPrintingArea = New System.Drawing.RectangleF(leftMargin + 120, i, 65, 60)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rectPrintingArea))
            rectPrintingArea = New System.Drawing.RectangleF(leftMargin + 185, i, 65, 60)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rectPrintingArea))
            rectPrintingArea = New System.Drawing.RectangleF(leftMargin + 250, i, 100, 60)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rectPrintingArea))
            rectPrintingArea = New System.Drawing.RectangleF(leftMargin + 350, i, 70, 60)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rectPrintingArea))
            rectPrintingArea = New System.Drawing.RectangleF(leftMargin + 420, i, 65, 60)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rectPrintingArea))

            rectPrintingArea = New System.Drawing.RectangleF(leftMargin + 485, i, 65, 60)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rectPrintingArea))
            rectPrintingArea = New System.Drawing.RectangleF(leftMargin + 550, i, 65, 60)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rectPrintingArea))
            rectPrintingArea = New System.Drawing.RectangleF(leftMargin + 615, i, 65, 60)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rectPrintingArea))
            rectPrintingArea = New System.Drawing.RectangleF(leftMargin + 680, i, 60, 60)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rectPrintingArea))
            rectPrintingArea = New System.Drawing.RectangleF(leftMargin + 740, i, 65, 60)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rectPrintingArea))
            rectPrintingArea = New System.Drawing.RectangleF(leftMargin + 805, i, 65, 60)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rectPrintingArea))
            rectPrintingArea = New System.Drawing.RectangleF(leftMargin + 870, i, 65, 60)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rectPrintingArea))
            rectPrintingArea = New System.Drawing.RectangleF(leftMargin + 935, i, 65, 60)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rectPrintingArea))
        Next

        ' With p = 1 this tests whether slot 0 is the totals slot, that is, whether pageCount * 11
        ' = Rows.Count. This happens when the rows exactly fill the earlier pages. With 22 rows,
        ' page 2 starts at index 22 and holds only the totals; with 0 rows, page 0 does.
        If pageCount * (linesPerPage + 1) + p = (dbGridView.Rows.Count + 1) Then

            i = topMargin + 105
            ' "Total:" goes in the Echivalență LEI column. The three totals go under Valoare
            ' (LEI), Achitat (LEI) and Rest de plată (LEI), copied as text from the source form's
            ' status labels 6, 5 and 2.
            rectPrintingArea = New System.Drawing.RectangleF(leftMargin + 740, i, 65, 60)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rectPrintingArea))
            e.Graphics.DrawString("Total:", fFontHead, Brushes.Black, rectPrintingArea, strFormat)
            rectPrintingArea = New System.Drawing.RectangleF(leftMargin + 805, i, 65, 60)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rectPrintingArea))
            e.Graphics.DrawString(frmSituatieFacturiFurnizori.ToolStripStatusLabel6.Text, fFontHead, Brushes.Black, rectPrintingArea, strFormat)

            rectPrintingArea = New System.Drawing.RectangleF(leftMargin + 870, i, 65, 60)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rectPrintingArea))
            e.Graphics.DrawString(frmSituatieFacturiFurnizori.ToolStripStatusLabel5.Text, fFontHead, Brushes.Black, rectPrintingArea, strFormat)

            rectPrintingArea = New System.Drawing.RectangleF(leftMargin + 935, i, 65, 60)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rectPrintingArea))
            e.Graphics.DrawString(frmSituatieFacturiFurnizori.ToolStripStatusLabel2.Text, fFontHead, Brushes.Black, rectPrintingArea, strFormat)


            ' Clearing the counters here lets the next run start fresh even before BeginPrint
            ' runs; HasMorePages False ends the run.
            pageCount = 0
            pageTotal = 0
            p = 1
            e.HasMorePages = False
            Exit Sub
        End If

        i = topMargin + 105

        rectPrintingArea = New System.Drawing.RectangleF(leftMargin, i, 60, 60)
        ' Slot 0 holds row pageCount * 11. The grid needs at least 15 columns and a non-Nothing
        ' Value in each cell, since ToString is called on it directly. An exception here still
        ' passes through the Finally block, which releases the fonts.
        itmData = dbGridView.Rows.Item(pageCount * (linesPerPage + 1)).Cells(0).Value.ToString
        e.Graphics.DrawString(itmData, fFontTable, Brushes.Black, rectPrintingArea, strFormat)

        rectPrintingArea = New System.Drawing.RectangleF(leftMargin + 60, i, 60, 60)
        itmData = dbGridView.Rows.Item(pageCount * (linesPerPage + 1)).Cells(1).Value.ToString
        e.Graphics.DrawString(itmData, fFontTable, Brushes.Black, rectPrintingArea, strFormat)

        rectPrintingArea = New System.Drawing.RectangleF(leftMargin + 120, i, 65, 60)
        itmData = dbGridView.Rows.Item(pageCount * (linesPerPage + 1)).Cells(2).Value.ToString
        e.Graphics.DrawString(itmData, fFontTable, Brushes.Black, rectPrintingArea, strFormat)

        rectPrintingArea = New System.Drawing.RectangleF(leftMargin + 185, i, 65, 60)
        itmData = dbGridView.Rows.Item(pageCount * (linesPerPage + 1)).Cells(3).Value.ToString
        e.Graphics.DrawString(itmData, fFontTable, Brushes.Black, rectPrintingArea, strFormat)

        rectPrintingArea = New System.Drawing.RectangleF(leftMargin + 250, i, 100, 60)
        itmData = dbGridView.Rows.Item(pageCount * (linesPerPage + 1)).Cells(4).Value.ToString
        e.Graphics.DrawString(itmData, fFontTable, Brushes.Black, rectPrintingArea, strFormat)

        rectPrintingArea = New System.Drawing.RectangleF(leftMargin + 350, i, 70, 60)
        itmData = dbGridView.Rows.Item(pageCount * (linesPerPage + 1)).Cells(5).Value.ToString
        e.Graphics.DrawString(itmData, fFontTable, Brushes.Black, rectPrintingArea, strFormat)

        rectPrintingArea = New System.Drawing.RectangleF(leftMargin + 420, i, 65, 60)
        itmData = dbGridView.Rows.Item(pageCount * (linesPerPage + 1)).Cells(6).Value.ToString
        e.Graphics.DrawString(itmData, fFontTable, Brushes.Black, rectPrintingArea, strFormat)

        rectPrintingArea = New System.Drawing.RectangleF(leftMargin + 485, i, 65, 60)
        itmData = dbGridView.Rows.Item(pageCount * (linesPerPage + 1)).Cells(7).Value.ToString
        e.Graphics.DrawString(itmData, fFontTable, Brushes.Black, rectPrintingArea, strFormat)

        rectPrintingArea = New System.Drawing.RectangleF(leftMargin + 550, i, 65, 60)
        itmData = dbGridView.Rows.Item(pageCount * (linesPerPage + 1)).Cells(8).Value.ToString
        e.Graphics.DrawString(itmData, fFontTable, Brushes.Black, rectPrintingArea, strFormat)

        rectPrintingArea = New System.Drawing.RectangleF(leftMargin + 615, i, 65, 60)
        itmData = dbGridView.Rows.Item(pageCount * (linesPerPage + 1)).Cells(9).Value.ToString
        e.Graphics.DrawString(itmData, fFontTable, Brushes.Black, rectPrintingArea, strFormat)

        rectPrintingArea = New System.Drawing.RectangleF(leftMargin + 680, i, 60, 60)
        itmData = dbGridView.Rows.Item(pageCount * (linesPerPage + 1)).Cells(10).Value.ToString
        e.Graphics.DrawString(itmData, fFontTable, Brushes.Black, rectPrintingArea, strFormat)

        rectPrintingArea = New System.Drawing.RectangleF(leftMargin + 740, i, 65, 60)
        itmData = dbGridView.Rows.Item(pageCount * (linesPerPage + 1)).Cells(11).Value.ToString
        e.Graphics.DrawString(itmData, fFontTable, Brushes.Black, rectPrintingArea, strFormat)

        rectPrintingArea = New System.Drawing.RectangleF(leftMargin + 805, i, 65, 60)
        itmData = dbGridView.Rows.Item(pageCount * (linesPerPage + 1)).Cells(12).Value.ToString
        e.Graphics.DrawString(itmData, fFontTable, Brushes.Black, rectPrintingArea, strFormat)

        rectPrintingArea = New System.Drawing.RectangleF(leftMargin + 870, i, 65, 60)
        itmData = dbGridView.Rows.Item(pageCount * (linesPerPage + 1)).Cells(13).Value.ToString
        e.Graphics.DrawString(itmData, fFontTable, Brushes.Black, rectPrintingArea, strFormat)

        rectPrintingArea = New System.Drawing.RectangleF(leftMargin + 935, i, 65, 60)
        itmData = dbGridView.Rows.Item(pageCount * (linesPerPage + 1)).Cells(14).Value.ToString
        e.Graphics.DrawString(itmData, fFontTable, Brushes.Black, rectPrintingArea, strFormat)

        ' Fills slots 1 to linesPerPage. Before each slot it checks whether the row index has
        ' reached Rows.Count, which means the data has run out and this slot takes the totals
        ' instead.
        Do While p <= linesPerPage
            If pageCount * (linesPerPage + 1) + p = dbGridView.Rows.Count Then

                ' The same totals cells as the slot-0 case, moved down to slot p.
                i = topMargin + p * 60 + 105
                rectPrintingArea = New System.Drawing.RectangleF(leftMargin + 740, i, 65, 60)
                e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rectPrintingArea))
                e.Graphics.DrawString("Total:", fFontHead, Brushes.Black, rectPrintingArea, strFormat)
                rectPrintingArea = New System.Drawing.RectangleF(leftMargin + 805, i, 65, 60)
                e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rectPrintingArea))
                e.Graphics.DrawString(frmSituatieFacturiFurnizori.ToolStripStatusLabel6.Text, fFontHead, Brushes.Black, rectPrintingArea, strFormat)

                rectPrintingArea = New System.Drawing.RectangleF(leftMargin + 870, i, 65, 60)
                e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rectPrintingArea))
                e.Graphics.DrawString(frmSituatieFacturiFurnizori.ToolStripStatusLabel5.Text, fFontHead, Brushes.Black, rectPrintingArea, strFormat)

                rectPrintingArea = New System.Drawing.RectangleF(leftMargin + 935, i, 65, 60)
                e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rectPrintingArea))
                e.Graphics.DrawString(frmSituatieFacturiFurnizori.ToolStripStatusLabel2.Text, fFontHead, Brushes.Black, rectPrintingArea, strFormat)

                pageCount = 0
                pageTotal = 0
                p = 1
                e.HasMorePages = False
                Exit Sub
            End If
            ' Row pageCount * 11 + p goes in slot p, 60 below the previous slot.
            i = topMargin + p * 60 + 105

            rectPrintingArea = New System.Drawing.RectangleF(leftMargin, i, 60, 60)
            itmData = dbGridView.Rows.Item(pageCount * (linesPerPage + 1) + p).Cells(0).Value.ToString
            e.Graphics.DrawString(itmData, fFontTable, Brushes.Black, rectPrintingArea, strFormat)

            rectPrintingArea = New System.Drawing.RectangleF(leftMargin + 60, i, 60, 60)
            itmData = dbGridView.Rows.Item(pageCount * (linesPerPage + 1) + p).Cells(1).Value.ToString
            e.Graphics.DrawString(itmData, fFontTable, Brushes.Black, rectPrintingArea, strFormat)

            rectPrintingArea = New System.Drawing.RectangleF(leftMargin + 120, i, 65, 60)
            itmData = dbGridView.Rows.Item(pageCount * (linesPerPage + 1) + p).Cells(2).Value.ToString
            e.Graphics.DrawString(itmData, fFontTable, Brushes.Black, rectPrintingArea, strFormat)

            rectPrintingArea = New System.Drawing.RectangleF(leftMargin + 185, i, 65, 60)
            itmData = dbGridView.Rows.Item(pageCount * (linesPerPage + 1) + p).Cells(3).Value.ToString
            e.Graphics.DrawString(itmData, fFontTable, Brushes.Black, rectPrintingArea, strFormat)

            rectPrintingArea = New System.Drawing.RectangleF(leftMargin + 250, i, 100, 60)
            itmData = dbGridView.Rows.Item(pageCount * (linesPerPage + 1) + p).Cells(4).Value.ToString
            e.Graphics.DrawString(itmData, fFontTable, Brushes.Black, rectPrintingArea, strFormat)

            rectPrintingArea = New System.Drawing.RectangleF(leftMargin + 350, i, 70, 60)
            itmData = dbGridView.Rows.Item(pageCount * (linesPerPage + 1) + p).Cells(5).Value.ToString
            e.Graphics.DrawString(itmData, fFontTable, Brushes.Black, rectPrintingArea, strFormat)

            rectPrintingArea = New System.Drawing.RectangleF(leftMargin + 420, i, 65, 60)
            itmData = dbGridView.Rows.Item(pageCount * (linesPerPage + 1) + p).Cells(6).Value.ToString
            e.Graphics.DrawString(itmData, fFontTable, Brushes.Black, rectPrintingArea, strFormat)

            rectPrintingArea = New System.Drawing.RectangleF(leftMargin + 485, i, 65, 60)
            itmData = dbGridView.Rows.Item(pageCount * (linesPerPage + 1) + p).Cells(7).Value.ToString
            e.Graphics.DrawString(itmData, fFontTable, Brushes.Black, rectPrintingArea, strFormat)

            rectPrintingArea = New System.Drawing.RectangleF(leftMargin + 550, i, 65, 60)
            itmData = dbGridView.Rows.Item(pageCount * (linesPerPage + 1) + p).Cells(8).Value.ToString
            e.Graphics.DrawString(itmData, fFontTable, Brushes.Black, rectPrintingArea, strFormat)

            rectPrintingArea = New System.Drawing.RectangleF(leftMargin + 615, i, 65, 60)
            itmData = dbGridView.Rows.Item(pageCount * (linesPerPage + 1) + p).Cells(9).Value.ToString
            e.Graphics.DrawString(itmData, fFontTable, Brushes.Black, rectPrintingArea, strFormat)

            rectPrintingArea = New System.Drawing.RectangleF(leftMargin + 680, i, 60, 60)
            itmData = dbGridView.Rows.Item(pageCount * (linesPerPage + 1) + p).Cells(10).Value.ToString
            e.Graphics.DrawString(itmData, fFontTable, Brushes.Black, rectPrintingArea, strFormat)

            rectPrintingArea = New System.Drawing.RectangleF(leftMargin + 740, i, 65, 60)
            itmData = dbGridView.Rows.Item(pageCount * (linesPerPage + 1) + p).Cells(11).Value.ToString
            e.Graphics.DrawString(itmData, fFontTable, Brushes.Black, rectPrintingArea, strFormat)

            rectPrintingArea = New System.Drawing.RectangleF(leftMargin + 805, i, 65, 60)
            itmData = dbGridView.Rows.Item(pageCount * (linesPerPage + 1) + p).Cells(12).Value.ToString
            e.Graphics.DrawString(itmData, fFontTable, Brushes.Black, rectPrintingArea, strFormat)

            rectPrintingArea = New System.Drawing.RectangleF(leftMargin + 870, i, 65, 60)
            itmData = dbGridView.Rows.Item(pageCount * (linesPerPage + 1) + p).Cells(13).Value.ToString
            e.Graphics.DrawString(itmData, fFontTable, Brushes.Black, rectPrintingArea, strFormat)

            rectPrintingArea = New System.Drawing.RectangleF(leftMargin + 935, i, 65, 60)
            itmData = dbGridView.Rows.Item(pageCount * (linesPerPage + 1) + p).Cells(14).Value.ToString
            e.Graphics.DrawString(itmData, fFontTable, Brushes.Black, rectPrintingArea, strFormat)


            p = p + 1
        Loop

        ' Only reached when all 11 slots held data rows, which means the totals still have to come
        ' on a later page.
        pageCount = pageCount + 1

        ' Another page is requested while pageCount < pageTotal. Otherwise the counters are
        ' cleared and the run stops, the same reset the totals branches perform.
        If pageCount < pageTotal Then
            e.HasMorePages = True
        Else
            pageCount = 0
            pageTotal = 0
            p = 1
            e.HasMorePages = False
        End If

        Finally
            ' The fonts and the StringFormat are created for each page, so they are released on
            ' every exit: the normal end, either Exit Sub in the totals branches, or an exception.
            fLargeFont.Dispose()
            fMidFont.Dispose()
            fSmallFont.Dispose()
            fFontLine.Dispose()
            fFontTable.Dispose()
            fFontHead.Dispose()
            strFormat.Dispose()
        End Try

    End Sub
End Class
