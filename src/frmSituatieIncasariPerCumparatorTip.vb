''' <summary>
''' Builds a landscape print preview of the rows in frmSituatieIncasariPerCumparator's grid and lets
''' the user page through it, zoom it and print it. Load takes a reference to that grid.
''' PrintDocument1_PrintPage then draws one page per call, using pageCount to pick which rows go on
''' the page, and sets HasMorePages until the totals row has been drawn. BeginPrint, and each branch
''' that ends a pass, put pageCount and pageTotal back to 0, so every preview render or print starts
''' again from the first row. The navigation buttons move PrintPreviewControl1.StartPage within
''' DisplayPage and nNrOfPages, and nNrOfPages is only set once PrintPage has run. The report title
''' and the two totals are read from the other form's caption and status labels at the moment each
''' page is drawn.
''' </summary>
Public Class frmSituatieIncasariPerCumparatorTip

    ''' <summary>
    ''' Zero-based index of the page PrintPage draws next. The page's first row is pageCount * 11.
    ''' It is advanced only after a full page and is reset to 0 at the end of a pass and in
    ''' BeginPrint.
    ''' </summary>
    Private pageCount As Integer
    ''' <summary>
    ''' Number of pages in the current pass. A value of 0 means it has not been computed yet, and
    ''' that makes the next PrintPage call recompute it from the grid's row count.
    ''' </summary>
    Private pageTotal As Integer
    ''' <summary>
    ''' Zero-based page shown by the preview, kept equal to PrintPreviewControl1.StartPage. The
    ''' status label shows DisplayPage + 1.
    ''' </summary>
    Private DisplayPage As Integer
    ''' <summary>
    ''' Copy of pageTotal that survives the end-of-pass reset, so the Next and Last buttons still
    ''' know the page count. It stays 0 until PrintPage has run once.
    ''' </summary>
    Private nNrOfPages As Integer
    ''' <summary>
    ''' Index of the last row slot on a page, not the number of slots. The loops run from 0 to
    ''' linesPerPage, so a page has linesPerPage + 1 = 11 slots. It is only set inside PrintPage.
    ''' </summary>
    Private linesPerPage As Integer
    ''' <summary>
    ''' Refers to the other form's grid. Rows and cells are read from it on every PrintPage call, so
    ''' a page shows the grid as it is when that page is rendered.
    ''' </summary>
    Private dbGridView As DataGridView


    Private Sub frmSituatieIncasariPerCumparatorTip_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        ' The form is disposed as soon as closing begins, which also covers the Close button
        ' below.
        MyBase.Dispose()
    End Sub

    Private Sub frmSituatieIncasariPerCumparatorTip_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The grid must already hold the report rows when this form loads, because DocumentName is
        ' computed from its row count a few lines below.
        dbGridView = frmSituatieIncasariPerCumparator.DataGridView1
        ' Zoom 1 is 100%. The status label text has to be kept in step by hand here and in every
        ' zoom handler.
        Me.PrintPreviewControl1.Zoom = 1
        Me.ToolStripStatusLabel3.Text = "Zoom: 100%"
        Me.ToolStripStatusLabel1.Text = "Pagina curentă: 1"
        ' The layout spans x from 35 to 1035 and y from 35 to 800 in PrintPage's default
        ' hundredths of an inch. That fits a landscape page of common sizes but not a portrait
        ' one.
        Me.PrintDocument1.DefaultPageSettings.Landscape = True
        ' DocumentName is set to the expected page count as text, 11 rows and the totals slot per
        ' page as in PrintPage, e.g. 25 rows give "3".
        Me.PrintDocument1.DocumentName = CStr(CInt(Math.Ceiling((dbGridView.Rows.Count + 1) / 11)))
    End Sub

    Private Sub frmSituatieIncasariPerCumparatorTip_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        ' Each of the three status labels gets 205/640 of the form width. For example, an 800-wide
        ' form gives 256.25, which is stored as the integer 256 because Width is an Integer.
        Me.ToolStripStatusLabel1.Width = Me.Width * 205 / 640
        Me.ToolStripStatusLabel2.Width = Me.Width * 205 / 640
        Me.ToolStripStatusLabel3.Width = Me.Width * 205 / 640
    End Sub

    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        ' The dialog only offers whole-document printing. PrintPage always starts at page 0 and
        ' never reads a page range or selection.
        PrintDialog1.AllowPrintToFile = False
        PrintDialog1.AllowSelection = False
        PrintDialog1.AllowSomePages = False
        PrintDialog1.Document = Me.PrintDocument1
        If PrintDialog1.ShowDialog() = DialogResult.OK Then
            ' The printer and options the user picked are copied onto the document before
            ' printing.
            PrintDocument1.PrinterSettings = PrintDialog1.PrinterSettings
            ' Landscape is applied again after the printer settings are replaced, so the 1000-wide
            ' layout still fits on the chosen printer.
            PrintDocument1.DefaultPageSettings.Landscape = True
            ' Mono's preview control leaves its own controller on the document, so printing goes
            ' through a standard one and the document is handed back to the preview afterwards.
            PrintDocument1.PrintController = New ControlerTiparire()
            ' Print raises BeginPrint once and then PrintPage once for each page, until
            ' HasMorePages is False.
            PrintDocument1.Print()
            PrintPreviewControl1.Document = PrintDocument1
        End If
    End Sub

    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        ' Jumps to the first page. No bounds check is needed because page 0 always exists.
        Me.PrintPreviewControl1.StartPage = 0
        Me.DisplayPage = 0
        ToolStripStatusLabel1.Text = "Pagina curentă: 1"
    End Sub

    Private Sub ToolStripButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton3.Click
        ' Stops at the first page. DisplayPage never goes below 0.
        If Me.DisplayPage <> 0 Then
            Me.DisplayPage -= 1
            Me.PrintPreviewControl1.StartPage = Me.DisplayPage
            ToolStripStatusLabel1.Text = "Pagina curentă: " & Me.DisplayPage + 1
        End If
    End Sub

    Private Sub ToolStripButton4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton4.Click
        ' Stops at the last page. Before any render pass nNrOfPages is 0, so the test is 0 < -1
        ' and the button does nothing. With 3 pages, DisplayPage goes 0 → 1 → 2 and then stays.
        If Me.DisplayPage < Me.nNrOfPages - 1 Then
            Me.DisplayPage += 1
            Me.PrintPreviewControl1.StartPage = Me.DisplayPage
            ToolStripStatusLabel1.Text = "Pagina curentă: " & Me.DisplayPage + 1
        End If
    End Sub

    Private Sub ToolStripButton5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton5.Click
        ' Math.Max keeps StartPage at 0 while nNrOfPages is still 0. With 3 pages this selects
        ' page index 2, and the label shows "Pagina curentă: 3".
        Me.PrintPreviewControl1.StartPage = Math.Max(Me.nNrOfPages - 1, 0)
        Me.DisplayPage = Math.Max(Me.nNrOfPages - 1, 0)
        ToolStripStatusLabel1.Text = "Pagina curentă: " & Me.DisplayPage + 1
    End Sub

    Private Sub LătimeaPaginiiToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LătimeaPaginiiToolStripMenuItem.Click
        ' AutoZoom scales the page to fit the control, so the label shows no fixed percentage.
        PrintPreviewControl1.AutoZoom = True
        ToolStripStatusLabel3.Text = "Zoom: Auto"
    End Sub

    Private Sub ToolStripMenuItem6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem6.Click
        ' Zoom is a scale factor where 1 equals 100%, so 4 is 400%. Each zoom item sets the factor
        ' and its matching label text together.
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
        ' Opens the printing topic of the application's help file.
        Help.ShowHelp(Me, "ixmeLia.chm", HelpNavigator.Topic, "Tiparirea.htm")
    End Sub

    Private Sub ToolStripButton7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton7.Click
        ' Closing raises FormClosing above, which disposes the form.
        Me.Close()
    End Sub

    Private Sub PrintDocument1_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument1.PrintPage
        ' Print the page and detect the next line to be printed

        Dim marginX, marginY As Single
        Dim y As Integer
        Dim j As Integer
        Dim text As String = ""
        ' k is local, so it restarts at 1 on every page. It is the slot index of the rows after
        ' slot 0 and is also used to place the totals slot.
        Dim k As Integer = 1

        ' The fonts are created for every page and disposed in the Finally block at the end of the
        ' method. Sizes are in points.
        Dim rptFont1 As New Font("Arial", 14, FontStyle.Bold, GraphicsUnit.Point)
        Dim rptFont2 As New Font("Arial", 11, FontStyle.Bold, GraphicsUnit.Point)
        Dim rptFont3 As New Font("Arial", 10, FontStyle.Regular, GraphicsUnit.Point)
        Dim rptFont4 As New Font("Arial", 9, FontStyle.Regular, GraphicsUnit.Point)
        Dim rptFont5 As New Font("Arial", 8, FontStyle.Regular, GraphicsUnit.Point)
        Dim rptFont6 As New Font("Arial", 8, FontStyle.Bold, GraphicsUnit.Point)

        'Initializing page count
        If Me.pageTotal = 0 Then
            ' Runs only at the start of a pass, while pageTotal is 0. nNrOfPages keeps the count
            ' for the navigation buttons, because pageTotal is zeroed again at the end of each
            ' pass. A page holds linesPerPage + 1 = 11 slots and the totals take the slot after the
            ' last row. Example: 25 rows give Ceiling(26 / 11) = 3.
            Me.linesPerPage = 10
            Me.pageTotal = Math.Ceiling((Me.dbGridView.Rows.Count + 1) / (Me.linesPerPage + 1))
            Me.nNrOfPages = Me.pageTotal
            ToolStripStatusLabel2.Text = "Număr de pagini: " & Me.pageTotal
        End If

        ' Every x and y offset below is relative to these margins. Row slots start at marginY +
        ' 105 = 140.
        marginX = 35
        marginY = 35

        'Header
        Dim rect1 As New RectangleF(marginX, marginY, 275, 40)
        ' NoClip lets text run past its rectangle instead of being cut off. The centre alignment
        ' and the HotkeyPrefix setting are applied inside the Try block below.
        Dim fmt1 As New StringFormat(StringFormatFlags.NoClip)
        ' The Try block makes sure the fonts and the format are disposed on every exit: the normal
        ' end, the Exit Sub in the row loop, and any exception thrown while reading cells.
        Try
        Dim oAppSettings As New AppSettings(AppSettings.Config.PrivateFile)

        fmt1.Alignment = StringAlignment.Center
        ' With HotkeyPrefix None, an "&" in the data prints as a literal character instead of
        ' underlining the next letter.
        fmt1.HotkeyPrefix = Drawing.Text.HotkeyPrefix.None
        ' The top-left 275-wide box holds the "Denumire" setting read from the private
        ' configuration file.
        e.Graphics.DrawString(oAppSettings.GetSetting("Denumire"), rptFont2, Brushes.Black, rect1, fmt1)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rect1))

        ' The shaded title band runs from x 275 to 800. The title is drawn in a narrower rectangle
        ' 5 units lower so it sits near the top of the 40-high band.
        rect1 = New RectangleF(marginX + 275, marginY, 525, 40)
        e.Graphics.FillRectangle(Brushes.LightGray, Rectangle.Truncate(rect1))
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rect1))

        rect1 = New RectangleF(marginX + 275, marginY + 5, 525, 20)
        e.Graphics.DrawString(frmSituatieIncasariPerCumparator.Text, rptFont1, Brushes.Black, rect1, fmt1)

        rect1 = New RectangleF(marginX + 800, marginY, 200, 40)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rect1))

        rect1 = New RectangleF(marginX + 800, marginY + 10, 200, 20)
        ' Uses pageCount + 1 of pageTotal. For example, the second page of three reads "Pagina 2
        ' din 3".
        e.Graphics.DrawString("Pagina " & Me.pageCount + 1 & " din " & Me.pageTotal, rptFont3, Brushes.Black, rect1, fmt1)

        'Front part of page
        Dim rect2 As New RectangleF(marginX, marginY + 40, 1000, 65)
        ' The column-header band is 65 high, from marginY + 40 to marginY + 105. It has a 20-high
        ' row of group captions over a 45-high row of column names.
        e.Graphics.FillRectangle(Brushes.LightGray, Rectangle.Truncate(rect2))
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rect2))

        ' Group captions span columns by their x edges. "Identificare factură" covers 0–185 (three
        ' columns), "Identificare cumpărător" covers 185–390 (three columns), and "Detalii
        ' încasare" covers 390–1000 (ten columns).
        rect2 = New RectangleF(marginX, marginY + 40, 185, 20)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rect2))
        rect2 = New RectangleF(marginX, marginY + 42, 185, 15)
        e.Graphics.DrawString("Identificare factură", rptFont6, Brushes.Black, rect2, fmt1)

        rect2 = New RectangleF(marginX + 185, marginY + 40, 205, 20)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rect2))
        rect2 = New RectangleF(marginX + 185, marginY + 42, 205, 15)
        e.Graphics.DrawString("Identificare cumpărător", rptFont6, Brushes.Black, rect2, fmt1)

        rect2 = New RectangleF(marginX + 390, marginY + 40, 610, 20)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rect2))
        rect2 = New RectangleF(marginX + 390, marginY + 42, 610, 15)
        e.Graphics.DrawString("Detalii încasare", rptFont6, Brushes.Black, rect2, fmt1)

        ' The sixteen column edges (0, 60, 120, 185, 265, 330, 390, 450, 515, 575, 635, 700, 760,
        ' 810, 865, 925) and their widths add up to 1000. They are repeated in the row frames,
        ' data cells and totals, so any change must be made in all of them. Each caption's
        ' rectangle is 5 lower and 30 high to centre two-line names in the 45-high band.
        rect2 = New RectangleF(marginX, marginY + 60, 60, 45)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rect2))
        rect2 = New RectangleF(marginX, marginY + 65, 60, 30)
        e.Graphics.DrawString("Serie factură", rptFont6, Brushes.Black, rect2, fmt1)

        rect2 = New RectangleF(marginX + 60, marginY + 60, 60, 45)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rect2))
        rect2 = New RectangleF(marginX + 60, marginY + 65, 60, 30)
        e.Graphics.DrawString("Număr factură", rptFont6, Brushes.Black, rect2, fmt1)

        rect2 = New RectangleF(marginX + 120, marginY + 60, 65, 45)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rect2))
        rect2 = New RectangleF(marginX + 120, marginY + 65, 65, 30)
        e.Graphics.DrawString("Data factură", rptFont6, Brushes.Black, rect2, fmt1)

        rect2 = New RectangleF(marginX + 185, marginY + 60, 80, 45)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rect2))
        rect2 = New RectangleF(marginX + 185, marginY + 65, 80, 30)
        e.Graphics.DrawString("Cumpărător", rptFont6, Brushes.Black, rect2, fmt1)

        rect2 = New RectangleF(marginX + 265, marginY + 60, 65, 45)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rect2))
        rect2 = New RectangleF(marginX + 265, marginY + 65, 65, 30)
        e.Graphics.DrawString("Nr. ordine Reg. Com.", rptFont6, Brushes.Black, rect2, fmt1)

        rect2 = New RectangleF(marginX + 330, marginY + 60, 60, 45)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rect2))
        rect2 = New RectangleF(marginX + 330, marginY + 65, 60, 30)
        e.Graphics.DrawString("CIF / CNP", rptFont6, Brushes.Black, rect2, fmt1)

        rect2 = New RectangleF(marginX + 390, marginY + 60, 60, 45)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rect2))
        rect2 = New RectangleF(marginX + 390, marginY + 65, 60, 30)
        e.Graphics.DrawString("Valoare factură (LEI)", rptFont6, Brushes.Black, rect2, fmt1)

        rect2 = New RectangleF(marginX + 450, marginY + 60, 65, 45)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rect2))
        rect2 = New RectangleF(marginX + 450, marginY + 65, 65, 30)
        e.Graphics.DrawString("Tip încasare", rptFont6, Brushes.Black, rect2, fmt1)

        rect2 = New RectangleF(marginX + 515, marginY + 60, 60, 45)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rect2))
        rect2 = New RectangleF(marginX + 515, marginY + 65, 60, 30)
        e.Graphics.DrawString("Serie doc. încasare", rptFont6, Brushes.Black, rect2, fmt1)

        rect2 = New RectangleF(marginX + 575, marginY + 60, 60, 45)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rect2))
        rect2 = New RectangleF(marginX + 575, marginY + 65, 60, 30)
        e.Graphics.DrawString("Număr doc. încasare", rptFont6, Brushes.Black, rect2, fmt1)

        rect2 = New RectangleF(marginX + 635, marginY + 60, 65, 45)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rect2))
        rect2 = New RectangleF(marginX + 635, marginY + 65, 65, 30)
        e.Graphics.DrawString("Data doc. încasare", rptFont6, Brushes.Black, rect2, fmt1)

        rect2 = New RectangleF(marginX + 700, marginY + 60, 60, 45)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rect2))
        rect2 = New RectangleF(marginX + 700, marginY + 65, 60, 30)
        e.Graphics.DrawString("Valoare", rptFont6, Brushes.Black, rect2, fmt1)

        rect2 = New RectangleF(marginX + 760, marginY + 60, 50, 45)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rect2))
        rect2 = New RectangleF(marginX + 760, marginY + 65, 50, 30)
        e.Graphics.DrawString("Monedă", rptFont6, Brushes.Black, rect2, fmt1)

        rect2 = New RectangleF(marginX + 810, marginY + 60, 55, 45)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rect2))
        rect2 = New RectangleF(marginX + 810, marginY + 65, 55, 30)
        e.Graphics.DrawString("Echivalență LEI", rptFont6, Brushes.Black, rect2, fmt1)

        rect2 = New RectangleF(marginX + 865, marginY + 60, 60, 45)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rect2))
        rect2 = New RectangleF(marginX + 865, marginY + 65, 60, 30)
        e.Graphics.DrawString("Total (LEI)", rptFont6, Brushes.Black, rect2, fmt1)

        rect2 = New RectangleF(marginX + 925, marginY + 60, 75, 45)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rect2))
        rect2 = New RectangleF(marginX + 925, marginY + 65, 75, 30)
        e.Graphics.DrawString("Observații", rptFont6, Brushes.Black, rect2, fmt1)

        ' Always draws 11 empty row frames, 60 high, at y = 140 + j * 60, whatever the number of
        ' rows. The grid ends at y 800, and the last page shows empty frames below the totals.
        For j = 0 To Me.linesPerPage
            y = CInt(marginY + j * 60 + 105)

            rect2 = New RectangleF(marginX, y, 1000, 60)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rect2))

            rect2 = New RectangleF(marginX, y, 60, 60)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rect2))

            rect2 = New RectangleF(marginX + 60, y, 60, 60)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rect2))

            rect2 = New RectangleF(marginX + 120, y, 65, 60)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rect2))

            rect2 = New RectangleF(marginX + 185, y, 80, 60)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rect2))

            rect2 = New RectangleF(marginX + 265, y, 65, 60)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rect2))

            rect2 = New RectangleF(marginX + 330, y, 60, 60)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rect2))

            rect2 = New RectangleF(marginX + 390, y, 60, 60)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rect2))

            rect2 = New RectangleF(marginX + 450, y, 65, 60)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rect2))

            rect2 = New RectangleF(marginX + 515, y, 60, 60)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rect2))

            rect2 = New RectangleF(marginX + 575, y, 60, 60)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rect2))

            rect2 = New RectangleF(marginX + 635, y, 65, 60)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rect2))

            rect2 = New RectangleF(marginX + 700, y, 60, 60)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rect2))

            rect2 = New RectangleF(marginX + 760, y, 50, 60)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rect2))

            rect2 = New RectangleF(marginX + 810, y, 55, 60)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rect2))

            rect2 = New RectangleF(marginX + 865, y, 60, 60)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rect2))

            rect2 = New RectangleF(marginX + 925, y, 75, 60)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rect2))

        Next

        'Print last line from last page
        If Me.pageCount * (Me.linesPerPage + 1) + k = dbGridView.Rows.Count + 1 Then

            ' This branch runs when the index of the page's first slot equals Rows.Count, meaning
            ' every row went on earlier pages. For example, with 22 rows, page 2 gives 2 * 11 + 1
            ' = 23 = 22 + 1, so the totals are drawn in slot 0. An empty grid gives 0 + 1 = 1 and
            ' a single page holding only the totals.
            y = CInt(marginY + 105)

            ' "Total:" goes in the CIF / CNP column. ToolStripStatusLabel6 of the other form goes
            ' under "Valoare factură (LEI)" and ToolStripStatusLabel5 under "Total (LEI)". Both
            ' are printed exactly as those labels show them.
            rect2 = New RectangleF(marginX + 330, y, 60, 60)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rect2))
            e.Graphics.DrawString("Total:", rptFont6, Brushes.Black, rect2, fmt1)

            rect2 = New RectangleF(marginX + 390, y, 60, 60)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rect2))
            e.Graphics.DrawString(frmSituatieIncasariPerCumparator.ToolStripStatusLabel6.Text, rptFont6, Brushes.Black, rect2, fmt1)

            rect2 = New RectangleF(marginX + 865, y, 60, 60)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rect2))
            e.Graphics.DrawString(frmSituatieIncasariPerCumparator.ToolStripStatusLabel5.Text, rptFont6, Brushes.Black, rect2, fmt1)

            ' Ends the pass. pageTotal at 0 forces a recount on the next pass, while nNrOfPages
            ' keeps the count for navigation.
            Me.pageCount = 0
            Me.pageTotal = 0
            k = 1
            e.HasMorePages = False
        Else
            'Print first line from page
            y = CInt(marginY + 105)
            ' Slot 0 uses row pageCount * 11, which exists because the branch above has ruled out
            ' that index being Rows.Count. Cells 0 to 15 map in order onto the sixteen columns, so
            ' the grid needs at least 16 columns. A cell whose Value is Nothing makes ToString
            ' throw.
            rect2 = New RectangleF(marginX, y, 60, 60)
            text = dbGridView.Rows(Me.pageCount * (Me.linesPerPage + 1)).Cells(0).Value.ToString
            e.Graphics.DrawString(text, rptFont5, Brushes.Black, rect2, fmt1)

            rect2 = New RectangleF(marginX + 60, y, 60, 60)
            text = dbGridView.Rows(Me.pageCount * (Me.linesPerPage + 1)).Cells(1).Value.ToString
            e.Graphics.DrawString(text, rptFont5, Brushes.Black, rect2, fmt1)

            rect2 = New RectangleF(marginX + 120, y, 65, 60)
            text = dbGridView.Rows(Me.pageCount * (Me.linesPerPage + 1)).Cells(2).Value.ToString
            e.Graphics.DrawString(text, rptFont5, Brushes.Black, rect2, fmt1)

            rect2 = New RectangleF(marginX + 185, y, 80, 60)
            text = dbGridView.Rows(Me.pageCount * (Me.linesPerPage + 1)).Cells(3).Value.ToString
            e.Graphics.DrawString(text, rptFont5, Brushes.Black, rect2, fmt1)

            rect2 = New RectangleF(marginX + 265, y, 65, 60)
            text = dbGridView.Rows(Me.pageCount * (Me.linesPerPage + 1)).Cells(4).Value.ToString
            e.Graphics.DrawString(text, rptFont5, Brushes.Black, rect2, fmt1)

            rect2 = New RectangleF(marginX + 330, y, 60, 60)
            text = dbGridView.Rows(Me.pageCount * (Me.linesPerPage + 1)).Cells(5).Value.ToString
            e.Graphics.DrawString(text, rptFont5, Brushes.Black, rect2, fmt1)

            rect2 = New RectangleF(marginX + 390, y, 60, 60)
            text = dbGridView.Rows(Me.pageCount * (Me.linesPerPage + 1)).Cells(6).Value.ToString
            e.Graphics.DrawString(text, rptFont5, Brushes.Black, rect2, fmt1)

            rect2 = New RectangleF(marginX + 450, y, 65, 60)
            text = dbGridView.Rows(Me.pageCount * (Me.linesPerPage + 1)).Cells(7).Value.ToString
            e.Graphics.DrawString(text, rptFont5, Brushes.Black, rect2, fmt1)

            rect2 = New RectangleF(marginX + 515, y, 60, 60)
            text = dbGridView.Rows(Me.pageCount * (Me.linesPerPage + 1)).Cells(8).Value.ToString
            e.Graphics.DrawString(text, rptFont5, Brushes.Black, rect2, fmt1)

            rect2 = New RectangleF(marginX + 575, y, 60, 60)
            text = dbGridView.Rows(Me.pageCount * (Me.linesPerPage + 1)).Cells(9).Value.ToString
            e.Graphics.DrawString(text, rptFont5, Brushes.Black, rect2, fmt1)

            rect2 = New RectangleF(marginX + 635, y, 65, 60)
            text = dbGridView.Rows(Me.pageCount * (Me.linesPerPage + 1)).Cells(10).Value.ToString
            e.Graphics.DrawString(text, rptFont5, Brushes.Black, rect2, fmt1)

            rect2 = New RectangleF(marginX + 700, y, 60, 60)
            text = dbGridView.Rows(Me.pageCount * (Me.linesPerPage + 1)).Cells(11).Value.ToString
            e.Graphics.DrawString(text, rptFont5, Brushes.Black, rect2, fmt1)

            rect2 = New RectangleF(marginX + 760, y, 50, 60)
            text = dbGridView.Rows(Me.pageCount * (Me.linesPerPage + 1)).Cells(12).Value.ToString
            e.Graphics.DrawString(text, rptFont5, Brushes.Black, rect2, fmt1)

            rect2 = New RectangleF(marginX + 810, y, 55, 60)
            text = dbGridView.Rows(Me.pageCount * (Me.linesPerPage + 1)).Cells(13).Value.ToString
            e.Graphics.DrawString(text, rptFont5, Brushes.Black, rect2, fmt1)

            rect2 = New RectangleF(marginX + 865, y, 60, 60)
            text = dbGridView.Rows(Me.pageCount * (Me.linesPerPage + 1)).Cells(14).Value.ToString
            e.Graphics.DrawString(text, rptFont5, Brushes.Black, rect2, fmt1)

            rect2 = New RectangleF(marginX + 925, y, 75, 60)
            text = dbGridView.Rows(Me.pageCount * (Me.linesPerPage + 1)).Cells(15).Value.ToString
            e.Graphics.DrawString(text, rptFont5, Brushes.Black, rect2, fmt1)

            'Print all other lines from same page
            While k <= Me.linesPerPage

                'Print last line from last page
                If Me.pageCount * (Me.linesPerPage + 1) + k = dbGridView.Rows.Count Then

                    ' The slot whose row index would equal Rows.Count is the one just after the
                    ' last row, and it takes the totals instead. For example, with 25 rows, page 2
                    ' gives 22 + 3 = 25, so the totals go in slot 3. Exit Sub still runs the
                    ' Finally block.
                    y = CInt(marginY + k * 60 + 105)

                    rect2 = New RectangleF(marginX + 330, y, 60, 60)
                    e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rect2))
                    e.Graphics.DrawString("Total:", rptFont6, Brushes.Black, rect2, fmt1)

                    rect2 = New RectangleF(marginX + 390, y, 60, 60)
                    e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rect2))
                    e.Graphics.DrawString(frmSituatieIncasariPerCumparator.ToolStripStatusLabel6.Text, rptFont6, Brushes.Black, rect2, fmt1)

                    rect2 = New RectangleF(marginX + 865, y, 60, 60)
                    e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rect2))
                    e.Graphics.DrawString(frmSituatieIncasariPerCumparator.ToolStripStatusLabel5.Text, rptFont6, Brushes.Black, rect2, fmt1)

                    Me.pageCount = 0
                    Me.pageTotal = 0
                    k = 1

                    e.HasMorePages = False
                    Exit Sub
                End If

                ' Slot k shows row pageCount * 11 + k, drawn at y = 140 + k * 60 in the same
                ' column rectangles as slot 0.
                y = CInt(marginY + k * 60 + 105)
                rect2 = New RectangleF(marginX, y, 60, 60)
                text = Me.dbGridView.Rows(Me.pageCount * (Me.linesPerPage + 1) + k).Cells(0).Value.ToString
                e.Graphics.DrawString(text, rptFont5, Brushes.Black, rect2, fmt1)

                rect2 = New RectangleF(marginX + 60, y, 60, 60)
                text = Me.dbGridView.Rows(Me.pageCount * (Me.linesPerPage + 1) + k).Cells(1).Value.ToString
                e.Graphics.DrawString(text, rptFont5, Brushes.Black, rect2, fmt1)

                rect2 = New RectangleF(marginX + 120, y, 65, 60)
                text = Me.dbGridView.Rows(Me.pageCount * (Me.linesPerPage + 1) + k).Cells(2).Value.ToString
                e.Graphics.DrawString(text, rptFont5, Brushes.Black, rect2, fmt1)

                rect2 = New RectangleF(marginX + 185, y, 80, 60)
                text = Me.dbGridView.Rows(Me.pageCount * (Me.linesPerPage + 1) + k).Cells(3).Value.ToString
                e.Graphics.DrawString(text, rptFont5, Brushes.Black, rect2, fmt1)

                rect2 = New RectangleF(marginX + 265, y, 65, 60)
                text = Me.dbGridView.Rows(Me.pageCount * (Me.linesPerPage + 1) + k).Cells(4).Value.ToString
                e.Graphics.DrawString(text, rptFont5, Brushes.Black, rect2, fmt1)

                rect2 = New RectangleF(marginX + 330, y, 60, 60)
                text = Me.dbGridView.Rows(Me.pageCount * (Me.linesPerPage + 1) + k).Cells(5).Value.ToString
                e.Graphics.DrawString(text, rptFont5, Brushes.Black, rect2, fmt1)

                rect2 = New RectangleF(marginX + 390, y, 60, 60)
                text = Me.dbGridView.Rows(Me.pageCount * (Me.linesPerPage + 1) + k).Cells(6).Value.ToString
                e.Graphics.DrawString(text, rptFont5, Brushes.Black, rect2, fmt1)

                rect2 = New RectangleF(marginX + 450, y, 65, 60)
                text = Me.dbGridView.Rows(Me.pageCount * (Me.linesPerPage + 1) + k).Cells(7).Value.ToString
                e.Graphics.DrawString(text, rptFont5, Brushes.Black, rect2, fmt1)

                rect2 = New RectangleF(marginX + 515, y, 60, 60)
                text = Me.dbGridView.Rows(Me.pageCount * (Me.linesPerPage + 1) + k).Cells(8).Value.ToString
                e.Graphics.DrawString(text, rptFont5, Brushes.Black, rect2, fmt1)

                rect2 = New RectangleF(marginX + 575, y, 60, 60)
                text = Me.dbGridView.Rows(Me.pageCount * (Me.linesPerPage + 1) + k).Cells(9).Value.ToString
                e.Graphics.DrawString(text, rptFont5, Brushes.Black, rect2, fmt1)

                rect2 = New RectangleF(marginX + 635, y, 65, 60)
                text = Me.dbGridView.Rows(Me.pageCount * (Me.linesPerPage + 1) + k).Cells(10).Value.ToString
                e.Graphics.DrawString(text, rptFont5, Brushes.Black, rect2, fmt1)

                rect2 = New RectangleF(marginX + 700, y, 60, 60)
                text = Me.dbGridView.Rows(Me.pageCount * (Me.linesPerPage + 1) + k).Cells(11).Value.ToString
                e.Graphics.DrawString(text, rptFont5, Brushes.Black, rect2, fmt1)

                rect2 = New RectangleF(marginX + 760, y, 50, 60)
                text = Me.dbGridView.Rows(Me.pageCount * (Me.linesPerPage + 1) + k).Cells(12).Value.ToString
                e.Graphics.DrawString(text, rptFont5, Brushes.Black, rect2, fmt1)

                rect2 = New RectangleF(marginX + 810, y, 55, 60)
                text = Me.dbGridView.Rows(Me.pageCount * (Me.linesPerPage + 1) + k).Cells(13).Value.ToString
                e.Graphics.DrawString(text, rptFont5, Brushes.Black, rect2, fmt1)

                rect2 = New RectangleF(marginX + 865, y, 60, 60)
                text = Me.dbGridView.Rows(Me.pageCount * (Me.linesPerPage + 1) + k).Cells(14).Value.ToString
                e.Graphics.DrawString(text, rptFont5, Brushes.Black, rect2, fmt1)

                rect2 = New RectangleF(marginX + 925, y, 75, 60)
                text = Me.dbGridView.Rows(Me.pageCount * (Me.linesPerPage + 1) + k).Cells(15).Value.ToString
                e.Graphics.DrawString(text, rptFont5, Brushes.Black, rect2, fmt1)

                k += 1

            End While

            ' pageCount moves on only after all 11 slots of a page are filled with rows.
            Me.pageCount += 1
            If Me.pageCount < Me.pageTotal Then
                ' HasMorePages asks for another PrintPage call, which draws the rows starting at
                ' the advanced pageCount.
                e.HasMorePages = True
            Else
                ' Reaching pageTotal here ends the pass with the same reset as the totals
                ' branches.
                Me.pageCount = 0
                Me.pageTotal = 0
                k = 1
                e.HasMorePages = False
            End If
        End If

        Finally
            ' Runs on every exit from the Try block, so the per-page fonts and the StringFormat
            ' are never left undisposed.
            rptFont1.Dispose()
            rptFont2.Dispose()
            rptFont3.Dispose()
            rptFont4.Dispose()
            rptFont5.Dispose()
            rptFont6.Dispose()
            fmt1.Dispose()
        End Try
    End Sub

    Private Sub PrintDocument1_BeginPrint(ByVal sender As System.Object, ByVal e As System.Drawing.Printing.PrintEventArgs) Handles PrintDocument1.BeginPrint
        ' BeginPrint runs before the first PrintPage of every pass, for preview as well as
        ' printing. Resetting here starts each pass at page 0 and forces pageTotal to be
        ' recomputed, even if an earlier pass stopped partway through, for example on an
        ' exception.
        pageCount = 0
        pageTotal = 0
    End Sub

End Class
