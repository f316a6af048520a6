' Shows a landscape print preview of the supplier payment grid held by frmSituatiePlatiFurnizor,
' and prints it through a dialog, with 11 row slots per page under a fixed header. PrintPage is
' raised once per page both when the preview control renders and when PrintDocument1.Print runs.
' It keeps its position in the fields pageCount and pageTotal, which BeginPrint clears at the
' start of each run and PrintPage clears again after the last page. The page total it works out is
' copied to nNrOfPages, and the first, previous, next and last buttons use it with DisplayPage to
' move the preview's StartPage. The remaining toolbar items set the zoom, open help, print and
' close the form.
Imports System.Drawing.Printing
Public Class frmSituatiePlatiFurnizorTip

    ''' <summary>
    ''' pageCount is the zero-based page being drawn, and pageTotal stays 0 until the first page of
    ''' a run computes it. nNrOfPages keeps that total for navigation after PrintPage resets
    ''' pageTotal. DisplayPage is the zero-based page shown in the preview. linesPerPage is 10, so a
    ''' page has 11 slots, numbered 0 to 10.
    ''' </summary>
    Private pageCount, pageTotal, DisplayPage, nNrOfPages, linesPerPage As Integer
    ''' <summary>
    ''' Points to the grid on frmSituatiePlatiFurnizor, set at Load; cell values are read from it
    ''' each time a page is drawn, not copied here.
    ''' </summary>
    Private dbGridView As DataGridView

    ''' <summary>
    ''' Disposes the form, and the components it owns, as the user closes it.
    ''' </summary>
    Private Sub frmSituatiePlatiFurnizorTip_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Me.Dispose()
    End Sub

    ''' <summary>
    ''' Sets the zoom, status text and landscape orientation that the preview uses when it draws the
    ''' pages.
    ''' </summary>
    Private Sub frmSituatiePlatiFurnizorTip_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Dimensiunea dataGrid, nr pagini, ...
        dbGridView = frmSituatiePlatiFurnizor.DataGridView1

        ' A zoom of 1 matches the "Zoom: 100%" text; each zoom menu item below keeps the control
        ' and this label in step the same way.
        PrintPreviewControl1.Zoom = 1
        ToolStripStatusLabel3.Text = "Zoom: 100%"
        ToolStripStatusLabel1.Text = "Pagina curentă: 1"
        PrintDocument1.DefaultPageSettings.Landscape = True
        ' The page count uses the same 11 slots per page as PrintPage (rows plus the totals row),
        ' e.g. 23 rows -> Ceiling(24 / 11) = 3.
        PrintDocument1.DocumentName = CInt(Math.Ceiling((dbGridView.Rows.Count + 1) / 11))

    End Sub

    ''' <summary>
    ''' Each of the three status labels gets 205/640 of the form width. For example, a width of 800
    ''' gives 256.25, stored as 256 in the Integer Width, and a width of 640 gives three labels of
    ''' 205, which leaves 25 for the rest of the strip.
    ''' </summary>
    Private Sub frmSituatiePlatiFurnizorTip_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Resize

        ToolStripStatusLabel1.Width = Me.Width * 205 / 640
        ToolStripStatusLabel2.Width = Me.Width * 205 / 640
        ToolStripStatusLabel3.Width = Me.Width * 205 / 640

    End Sub

    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click

        ' Printing to file, printing a selection and page ranges are switched off, so a print run
        ' always starts at page 0 and covers every page, which is what the counters in PrintPage
        ' expect.
        PrintDialog1.AllowPrintToFile = False
        PrintDialog1.AllowSelection = False
        PrintDialog1.AllowSomePages = False
        PrintDialog1.Document = PrintDocument1

        If PrintDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
            ' The printer and options chosen in the dialog replace the document's settings only
            ' when the user confirms with OK; Cancel prints nothing.
            PrintDocument1.PrinterSettings = PrintDialog1.PrinterSettings
            ' Orientation is set again after the dialog's printer settings are assigned, so the
            ' printed pages stay landscape like the preview.
            PrintDocument1.DefaultPageSettings.Landscape = True
            ' Printing replays PrintPage from pageCount 0, because the preview run reset the
            ' counters when it reached its last page.
            ' Mono's preview control leaves its own controller on the document, so printing goes
            ' through a standard one and the document is handed back to the preview afterwards.
            PrintDocument1.PrintController = New ControlerTiparire()
            PrintDocument1.Print()
            PrintPreviewControl1.Document = PrintDocument1
        End If

    End Sub

    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click

        ' Goes to the first page; StartPage is zero-based, while the status label shows the
        ' one-based number.
        PrintPreviewControl1.StartPage = 0
        DisplayPage = 0
        ToolStripStatusLabel1.Text = "Pagina curentă: 1"

    End Sub

    Private Sub ToolStripButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton3.Click

        ' Steps back one page and stops at page 0, so the label never shows a page below 1.
        If DisplayPage <> 0 Then
            DisplayPage -= 1
            PrintPreviewControl1.StartPage = DisplayPage
            ToolStripStatusLabel1.Text = "Pagina curentă: " & DisplayPage + 1
        End If

    End Sub

    Private Sub ToolStripButton4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton4.Click

        ' nNrOfPages is 0 until PrintPage has run once, so this button does nothing before the
        ' preview has rendered. With 3 pages, DisplayPage stops at 2.
        If DisplayPage < (nNrOfPages - 1) Then
            DisplayPage += 1
            PrintPreviewControl1.StartPage = DisplayPage
            ToolStripStatusLabel1.Text = "Pagina curentă: " & DisplayPage + 1
        End If

    End Sub

    Private Sub ToolStripButton5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton5.Click

        ' Math.Max keeps the page at 0 while nNrOfPages is still 0, because otherwise StartPage
        ' would get -1; with 3 pages it jumps to index 2, shown as "Pagina curentă: 3".
        PrintPreviewControl1.StartPage = Math.Max(nNrOfPages - 1, 0)
        DisplayPage = Math.Max(nNrOfPages - 1, 0)
        ToolStripStatusLabel1.Text = "Pagina curentă: " & DisplayPage + 1

    End Sub

    Private Sub LătimeaPaginiiToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LătimeaPaginiiToolStripMenuItem.Click

        ' AutoZoom lets the control choose a scale that fits the page in the window; assigning
        ' Zoom in the other items switches AutoZoom off again.
        PrintPreviewControl1.AutoZoom = True
        ToolStripStatusLabel3.Text = "Zoom: Auto"

    End Sub

    Private Sub ToolStripMenuItem6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem6.Click

        ' Zoom is a scale factor, so 4 is 400%, 0.5 is 50% and 0.25 is 25%.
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

        ' Opens the printing topic of the compiled help file, with this form as the owner window.
        Help.ShowHelp(Me, "ixmeLia.chm", HelpNavigator.Topic, "Tiparirea.htm")

    End Sub

    Private Sub ToolStripButton7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton7.Click

        ' Closing raises FormClosing, which disposes the form.
        Me.Close()

    End Sub

    ''' <summary>
    ''' Draws one page. First come the header boxes and table head, then the borders of all 11
    ''' slots. Slot 0 gets row pageCount * 11, and slots 1 to 10 get the following rows until the
    ''' grid runs out, when the totals take the next slot. HasMorePages then tells the controller
    ''' whether to call again.
    ''' </summary>
    Private Sub PrintDocument1_PrintPage(ByVal sender As System.Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument1.PrintPage

        ' Coordinates are in the printer Graphics' default unit of hundredths of an inch. The
        ' header is 40 high and the table head 65, so data slots start at 35 + 105 = 140, and 11
        ' slots of 60 end at 800.
        Dim leftMargin As Single = 35
        Dim topMargin As Single = 35
        Dim cellValue As String = ""
        Dim i, n, k As Integer
        ' k is the slot on this page that receives the next grid row. Slot 0 is filled before the
        ' While loop, so k starts at 1.
        k = 1

        ' Stabilire fonturi
        Dim FontTitlu As New Font("Arial", 14, FontStyle.Bold, GraphicsUnit.Point)
        Dim FontSubtitlu As New Font("Arial", 11, FontStyle.Bold, GraphicsUnit.Point)
        Dim FontText1 As New Font("Arial", 10, FontStyle.Regular, GraphicsUnit.Point)
        Dim FontText2 As New Font("Arial", 9, FontStyle.Regular, GraphicsUnit.Point)
        Dim FontText3 As New Font("Arial", 8, FontStyle.Regular, GraphicsUnit.Point)
        Dim FontText4 As New Font("Arial", 8, FontStyle.Bold, GraphicsUnit.Point)

        ' Runs only on the first page of a run. A page holds linesPerPage + 1 = 11 slots and the
        ' totals take the slot after the last row. Example: 25 rows -> Ceiling(26 / 11) = 3 pages.
        If pageTotal = 0 Then

            ' Nr linii afişate pe pagină
            linesPerPage = 10

            ' Nr pagini
            pageTotal = CInt(Math.Ceiling((dbGridView.Rows.Count + 1) / (linesPerPage + 1)))
            ' The total is copied here because pageTotal goes back to 0 after the last page, while
            ' the navigation buttons still need it.
            nNrOfPages = pageTotal
            ToolStripStatusLabel2.Text = "Număr de pagini: " & pageTotal

        End If

        Dim MyRectF As RectangleF
        ' NoClip lets long text run past its rectangle instead of being cut off; the centred
        ' alignment set below applies to every string drawn with sf on this page.
        Dim sf As New StringFormat(StringFormatFlags.NoClip)
        ' The Finally block disposes the fonts and the string format on every exit, including an
        ' exception and the Exit Sub in the totals branch.
        Try

        ' Căsuţă denumire companie
        Dim objSetting As New AppSettings(AppSettings.Config.PrivateFile)

        ' The company box (275), title box (525) and page box (200) add up to 1000, the same width
        ' as the table below.
        MyRectF = New RectangleF(leftMargin, topMargin, 275, 40)
        sf.Alignment = StringAlignment.Center
        ' With HotkeyPrefix None, an '&' in a value is drawn as a character instead of being taken
        ' as an underline marker.
        sf.HotkeyPrefix = Drawing.Text.HotkeyPrefix.None

        ' The company name is read from the settings again on every page, and is drawn in the
        ' 11-point bold font.
        e.Graphics.DrawString(objSetting.GetSetting("Denumire"), FontSubtitlu, Brushes.Black, MyRectF, sf)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(MyRectF))

        ' Căsuţă titlu listă
        MyRectF = New RectangleF(leftMargin + 275, topMargin, 525, 40)
        e.Graphics.FillRectangle(Brushes.LightGray, Rectangle.Truncate(MyRectF))
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(MyRectF))

        MyRectF = New RectangleF(leftMargin + 275, topMargin + 5, 525, 20)
        ' The title is the caption of the source form, drawn in the top 20 units of the grey
        ' 40-high box.
        e.Graphics.DrawString(frmSituatiePlatiFurnizor.Text, FontTitlu, Brushes.Black, MyRectF, sf)

        ' Căsuţă număr pagină
        MyRectF = New RectangleF(leftMargin + 800, topMargin, 200, 40)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(MyRectF))

        MyRectF = New RectangleF(leftMargin + 800, topMargin + 10, 200, 20)
        ' For example, the second of three pages shows "Pagina 2 din 3".
        e.Graphics.DrawString("Pagina " & pageCount + 1 & " din " & pageTotal, FontText1, Brushes.Black, MyRectF, sf)

        ' Cap de tabel
        MyRectF = New RectangleF(leftMargin, topMargin + 40, 1000, 65)
        ' The table head is 65 high: a 20-high group row above 45-high column names. The groups
        ' are 185 = 60+60+65, 205 = 80+65+60 and 610 for the ten payment columns, so each group
        ' spans exactly its columns.
        e.Graphics.FillRectangle(Brushes.LightGray, Rectangle.Truncate(MyRectF))
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(MyRectF))

        MyRectF = New RectangleF(leftMargin, topMargin + 40, 185, 20)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(MyRectF))

        MyRectF = New RectangleF(leftMargin, topMargin + 42, 185, 15)
        e.Graphics.DrawString("Identificare factură", FontText4, Brushes.Black, MyRectF, sf)

        MyRectF = New RectangleF(leftMargin + 185, topMargin + 40, 205, 20)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(MyRectF))

        MyRectF = New RectangleF(leftMargin + 185, topMargin + 42, 205, 15)
        e.Graphics.DrawString("Identificare furnizor", FontText4, Brushes.Black, MyRectF, sf)

        MyRectF = New RectangleF(leftMargin + 390, topMargin + 40, 610, 20)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(MyRectF))

        MyRectF = New RectangleF(leftMargin + 390, topMargin + 42, 610, 15)
        e.Graphics.DrawString("Detalii plată", FontText4, Brushes.Black, MyRectF, sf)

        MyRectF = New RectangleF(leftMargin, topMargin + 60, 60, 45)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(MyRectF))

        MyRectF = New RectangleF(leftMargin, topMargin + 65, 60, 30)
        ' Column names are drawn 5 below the cell top in a 30-high box, so two-line names stay
        ' inside the 45-high cell.
        e.Graphics.DrawString("Serie factură", FontText4, Brushes.Black, MyRectF, sf)

        MyRectF = New RectangleF(leftMargin + 60, topMargin + 60, 60, 45)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(MyRectF))

        MyRectF = New RectangleF(leftMargin + 60, topMargin + 65, 60, 30)
        e.Graphics.DrawString("Număr factură", FontText4, Brushes.Black, MyRectF, sf)

        MyRectF = New RectangleF(leftMargin + 120, topMargin + 60, 65, 45)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(MyRectF))

        MyRectF = New RectangleF(leftMargin + 120, topMargin + 65, 65, 30)
        e.Graphics.DrawString("Data factură", FontText4, Brushes.Black, MyRectF, sf)

        MyRectF = New RectangleF(leftMargin + 185, topMargin + 60, 80, 45)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(MyRectF))

        MyRectF = New RectangleF(leftMargin + 185, topMargin + 65, 80, 30)
        e.Graphics.DrawString("Furnizor", FontText4, Brushes.Black, MyRectF, sf)

        MyRectF = New RectangleF(leftMargin + 265, topMargin + 60, 65, 45)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(MyRectF))

        MyRectF = New RectangleF(leftMargin + 265, topMargin + 65, 65, 30)
        e.Graphics.DrawString("Nr. ordine Reg. Com.", FontText4, Brushes.Black, MyRectF, sf)

        MyRectF = New RectangleF(leftMargin + 330, topMargin + 60, 60, 45)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(MyRectF))

        MyRectF = New RectangleF(leftMargin + 330, topMargin + 65, 60, 30)
        e.Graphics.DrawString("CIF / CNP", FontText4, Brushes.Black, MyRectF, sf)

        MyRectF = New RectangleF(leftMargin + 390, topMargin + 60, 60, 45)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(MyRectF))

        MyRectF = New RectangleF(leftMargin + 390, topMargin + 65, 60, 30)
        e.Graphics.DrawString("Valoare factură (LEI)", FontText4, Brushes.Black, MyRectF, sf)

        MyRectF = New RectangleF(leftMargin + 450, topMargin + 60, 65, 45)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(MyRectF))

        MyRectF = New RectangleF(leftMargin + 450, topMargin + 65, 65, 30)
        e.Graphics.DrawString("Modalitate de plată", FontText4, Brushes.Black, MyRectF, sf)

        MyRectF = New RectangleF(leftMargin + 515, topMargin + 60, 60, 45)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(MyRectF))

        MyRectF = New RectangleF(leftMargin + 515, topMargin + 65, 60, 30)
        e.Graphics.DrawString("Serie doc. plată", FontText4, Brushes.Black, MyRectF, sf)

        MyRectF = New RectangleF(leftMargin + 575, topMargin + 60, 60, 45)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(MyRectF))

        MyRectF = New RectangleF(leftMargin + 575, topMargin + 65, 60, 30)
        e.Graphics.DrawString("Număr doc. plată", FontText4, Brushes.Black, MyRectF, sf)

        MyRectF = New RectangleF(leftMargin + 635, topMargin + 60, 65, 45)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(MyRectF))

        MyRectF = New RectangleF(leftMargin + 635, topMargin + 65, 65, 30)
        e.Graphics.DrawString("Data doc. plată", FontText4, Brushes.Black, MyRectF, sf)

        MyRectF = New RectangleF(leftMargin + 700, topMargin + 60, 60, 45)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(MyRectF))

        MyRectF = New RectangleF(leftMargin + 700, topMargin + 65, 60, 30)
        e.Graphics.DrawString("Valoare", FontText4, Brushes.Black, MyRectF, sf)

        MyRectF = New RectangleF(leftMargin + 760, topMargin + 60, 50, 45)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(MyRectF))

        MyRectF = New RectangleF(leftMargin + 760, topMargin + 65, 50, 30)
        e.Graphics.DrawString("Monedă", FontText4, Brushes.Black, MyRectF, sf)

        MyRectF = New RectangleF(leftMargin + 810, topMargin + 60, 55, 45)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(MyRectF))

        MyRectF = New RectangleF(leftMargin + 810, topMargin + 65, 55, 30)
        e.Graphics.DrawString("Echivalență LEI", FontText4, Brushes.Black, MyRectF, sf)

        MyRectF = New RectangleF(leftMargin + 865, topMargin + 60, 60, 45)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(MyRectF))

        MyRectF = New RectangleF(leftMargin + 865, topMargin + 65, 60, 30)
        e.Graphics.DrawString("Total (LEI)", FontText4, Brushes.Black, MyRectF, sf)

        MyRectF = New RectangleF(leftMargin + 925, topMargin + 60, 75, 45)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(MyRectF))

        MyRectF = New RectangleF(leftMargin + 925, topMargin + 65, 75, 30)
        e.Graphics.DrawString("Observații", FontText4, Brushes.Black, MyRectF, sf)

        ' Borders are drawn for all 11 slots on every page, including empty ones. Slot n starts at
        ' 140 + 60n, so slot 10 starts at 740. The x offsets repeat the header columns, so data
        ' cells line up under their names.
        For n = 0 To linesPerPage

            ' Calculez poziţia pe verticală la care trebuie tipărită linia
            i = topMargin + n * 60 + 105

            ' Row
            MyRectF = New RectangleF(leftMargin, i, 1000, 60)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(MyRectF))

            ' Cell 1
            MyRectF = New RectangleF(leftMargin, i, 60, 60)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(MyRectF))

            ' Cell 2
            MyRectF = New RectangleF(leftMargin + 60, i, 60, 60)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(MyRectF))

            ' Cell 3
            MyRectF = New RectangleF(leftMargin + 120, i, 65, 60)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(MyRectF))

            ' Cell 4
            MyRectF = New RectangleF(leftMargin + 185, i, 80, 60)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(MyRectF))

            ' Cell 5
            MyRectF = New RectangleF(leftMargin + 265, i, 65, 60)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(MyRectF))

            ' Cell 6
            MyRectF = New RectangleF(leftMargin + 330, i, 60, 60)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(MyRectF))

            ' Cell 7
            MyRectF = New RectangleF(leftMargin + 390, i, 60, 60)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(MyRectF))

            ' Cell 8
            MyRectF = New RectangleF(leftMargin + 450, i, 65, 60)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(MyRectF))

            ' Cell 9
            MyRectF = New RectangleF(leftMargin + 515, i, 60, 60)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(MyRectF))

            ' Cell 10
            MyRectF = New RectangleF(leftMargin + 575, i, 60, 60)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(MyRectF))

            ' Cell 11
            MyRectF = New RectangleF(leftMargin + 635, i, 65, 60)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(MyRectF))

            ' Cell 12
            MyRectF = New RectangleF(leftMargin + 700, i, 60, 60)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(MyRectF))

            ' Cell 13
            MyRectF = New RectangleF(leftMargin + 760, i, 50, 60)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(MyRectF))

            ' Cell 14
            MyRectF = New RectangleF(leftMargin + 810, i, 55, 60)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(MyRectF))

            ' Cell 15
            MyRectF = New RectangleF(leftMargin + 865, i, 60, 60)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(MyRectF))

            ' Cell 16
            MyRectF = New RectangleF(leftMargin + 925, i, 75, 60)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(MyRectF))

        Next

        ' This holds only when the page starts right after the last row, that is pageCount * 11 =
        ' Rows.Count, and then the totals go in slot 0. With 11 rows, page 1 gives 11 + 1 = 12 =
        ' 11 + 1. An empty grid gives 0 + 1 = 1 on page 0, so a single page holds only the totals
        ' and no row is read.
        If pageCount * (linesPerPage + 1) + k = dbGridView.Rows.Count + 1 Then

            ' S-a terminat tipărirea ultimului rând
            i = topMargin + 105
            ' The "Total:" label sits in the CIF / CNP column. The text of the source form's
            ' ToolStripStatusLabel6 goes under "Valoare factură (LEI)", and ToolStripStatusLabel5
            ' goes under "Total (LEI)"; both are drawn as shown there, not summed here.
            MyRectF = New RectangleF(leftMargin + 330, i, 60, 60)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(MyRectF))
            e.Graphics.DrawString("Total:", FontText4, Brushes.Black, MyRectF, sf)
            MyRectF = New RectangleF(leftMargin + 390, i, 60, 60)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(MyRectF))
            e.Graphics.DrawString(frmSituatiePlatiFurnizor.ToolStripStatusLabel6.Text, FontText4, Brushes.Black, MyRectF, sf)
            MyRectF = New RectangleF(leftMargin + 865, i, 60, 60)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(MyRectF))
            e.Graphics.DrawString(frmSituatiePlatiFurnizor.ToolStripStatusLabel5.Text, FontText4, Brushes.Black, MyRectF, sf)


            ' Am ajuns la sfârşitul listei
            pageCount = 0
            ' Clearing the counters lets the next run, such as printing after the preview, start
            ' at page 0 and recount the pages.
            pageTotal = 0
            k = 1
            ' No more pages follow, so this run ends with the totals page.
            e.HasMorePages = False

        Else

            ' Row
            i = topMargin + 105

            ' Cell 1
            MyRectF = New RectangleF(leftMargin, i, 60, 60)
            ' Cell indexes 0 to 15 map in order to the 16 header columns. Values are drawn as
            ' their ToString text in the 8-point regular font.
            cellValue = dbGridView.Rows(pageCount * (linesPerPage + 1)).Cells(0).Value.ToString
            e.Graphics.DrawString(cellValue, FontText3, Brushes.Black, MyRectF, sf)

            ' Cell 2
            MyRectF = New RectangleF(leftMargin + 60, i, 60, 60)
            cellValue = dbGridView.Rows(pageCount * (linesPerPage + 1)).Cells(1).Value.ToString
            e.Graphics.DrawString(cellValue, FontText3, Brushes.Black, MyRectF, sf)

            ' Cell 3
            MyRectF = New RectangleF(leftMargin + 120, i, 65, 60)
            cellValue = dbGridView.Rows(pageCount * (linesPerPage + 1)).Cells(2).Value.ToString
            e.Graphics.DrawString(cellValue, FontText3, Brushes.Black, MyRectF, sf)

            ' Cell 4
            MyRectF = New RectangleF(leftMargin + 185, i, 80, 60)
            cellValue = dbGridView.Rows(pageCount * (linesPerPage + 1)).Cells(3).Value.ToString
            e.Graphics.DrawString(cellValue, FontText3, Brushes.Black, MyRectF, sf)

            ' Cell 5
            MyRectF = New RectangleF(leftMargin + 265, i, 65, 60)
            cellValue = dbGridView.Rows(pageCount * (linesPerPage + 1)).Cells(4).Value.ToString
            e.Graphics.DrawString(cellValue, FontText3, Brushes.Black, MyRectF, sf)

            ' Cell 6
            MyRectF = New RectangleF(leftMargin + 330, i, 60, 60)
            cellValue = dbGridView.Rows(pageCount * (linesPerPage + 1)).Cells(5).Value.ToString
            e.Graphics.DrawString(cellValue, FontText3, Brushes.Black, MyRectF, sf)

            ' Cell 7
            MyRectF = New RectangleF(leftMargin + 390, i, 60, 60)
            cellValue = dbGridView.Rows(pageCount * (linesPerPage + 1)).Cells(6).Value.ToString
            e.Graphics.DrawString(cellValue, FontText3, Brushes.Black, MyRectF, sf)

            ' Cell 8
            MyRectF = New RectangleF(leftMargin + 450, i, 65, 60)
            cellValue = dbGridView.Rows(pageCount * (linesPerPage + 1)).Cells(7).Value.ToString
            e.Graphics.DrawString(cellValue, FontText3, Brushes.Black, MyRectF, sf)

            ' Cell 9
            MyRectF = New RectangleF(leftMargin + 515, i, 60, 60)
            cellValue = dbGridView.Rows(pageCount * (linesPerPage + 1)).Cells(8).Value.ToString
            e.Graphics.DrawString(cellValue, FontText3, Brushes.Black, MyRectF, sf)

            ' Cell 10
            MyRectF = New RectangleF(leftMargin + 575, i, 60, 60)
            cellValue = dbGridView.Rows(pageCount * (linesPerPage + 1)).Cells(9).Value.ToString
            e.Graphics.DrawString(cellValue, FontText3, Brushes.Black, MyRectF, sf)

            ' Cell 11
            MyRectF = New RectangleF(leftMargin + 635, i, 65, 60)
            cellValue = dbGridView.Rows(pageCount * (linesPerPage + 1)).Cells(10).Value.ToString
            e.Graphics.DrawString(cellValue, FontText3, Brushes.Black, MyRectF, sf)

            ' Cell 12
            MyRectF = New RectangleF(leftMargin + 700, i, 60, 60)
            cellValue = dbGridView.Rows(pageCount * (linesPerPage + 1)).Cells(11).Value.ToString
            e.Graphics.DrawString(cellValue, FontText3, Brushes.Black, MyRectF, sf)

            ' Cell 13
            MyRectF = New RectangleF(leftMargin + 760, i, 50, 60)
            cellValue = dbGridView.Rows(pageCount * (linesPerPage + 1)).Cells(12).Value.ToString
            e.Graphics.DrawString(cellValue, FontText3, Brushes.Black, MyRectF, sf)

            ' Cell 14
            MyRectF = New RectangleF(leftMargin + 810, i, 55, 60)
            cellValue = dbGridView.Rows(pageCount * (linesPerPage + 1)).Cells(13).Value.ToString
            e.Graphics.DrawString(cellValue, FontText3, Brushes.Black, MyRectF, sf)

            ' Cell 15
            MyRectF = New RectangleF(leftMargin + 865, i, 60, 60)
            cellValue = dbGridView.Rows(pageCount * (linesPerPage + 1)).Cells(14).Value.ToString
            e.Graphics.DrawString(cellValue, FontText3, Brushes.Black, MyRectF, sf)

            ' Cell 16
            MyRectF = New RectangleF(leftMargin + 925, i, 75, 60)
            cellValue = dbGridView.Rows(pageCount * (linesPerPage + 1)).Cells(15).Value.ToString
            e.Graphics.DrawString(cellValue, FontText3, Brushes.Black, MyRectF, sf)

            ' Fills slots 1 to 10 and stops early once the next row index reaches Rows.Count; that
            ' slot receives the totals instead of a row.
            While k <= linesPerPage

                ' Example: 25 rows on page 2 gives 22 + 1 and 22 + 2 for rows 23 and 24. At k = 3,
                ' 22 + 3 = 25 = Rows.Count, so the totals go in slot 3 at y = 35 + 180 + 105 =
                ' 320.
                If pageCount * (linesPerPage + 1) + k = dbGridView.Rows.Count Then

                    ' S-a terminat tipărirea ultimului rând
                    i = topMargin + k * 60 + 105
                    MyRectF = New RectangleF(leftMargin + 330, i, 60, 60)
                    e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(MyRectF))
                    e.Graphics.DrawString("Total:", FontText4, Brushes.Black, MyRectF, sf)
                    MyRectF = New RectangleF(leftMargin + 390, i, 60, 60)
                    e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(MyRectF))
                    e.Graphics.DrawString(frmSituatiePlatiFurnizor.ToolStripStatusLabel6.Text, FontText4, Brushes.Black, MyRectF, sf)
                    MyRectF = New RectangleF(leftMargin + 865, i, 60, 60)
                    e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(MyRectF))
                    e.Graphics.DrawString(frmSituatiePlatiFurnizor.ToolStripStatusLabel5.Text, FontText4, Brushes.Black, MyRectF, sf)


                    ' Am ajuns la sfârşitul listei
                    pageCount = 0
                    pageTotal = 0
                    k = 1
                    e.HasMorePages = False
                    ' Leaving here skips the pageCount increment below, since the counters are
                    ' already reset; the Finally block still releases the fonts.
                    Exit Sub

                Else

                    ' Slot k starts 60 units below slot k - 1, at 140 + 60k, and shows row
                    ' pageCount * 11 + k.
                    i = topMargin + k * 60 + 105

                    ' Cell 1
                    MyRectF = New RectangleF(leftMargin, i, 60, 60)
                    cellValue = dbGridView.Rows(pageCount * (linesPerPage + 1) + k).Cells(0).Value.ToString
                    e.Graphics.DrawString(cellValue, FontText3, Brushes.Black, MyRectF, sf)

                    ' Cell 2
                    MyRectF = New RectangleF(leftMargin + 60, i, 60, 60)
                    cellValue = dbGridView.Rows(pageCount * (linesPerPage + 1) + k).Cells(1).Value.ToString
                    e.Graphics.DrawString(cellValue, FontText3, Brushes.Black, MyRectF, sf)

                    ' Cell 3
                    MyRectF = New RectangleF(leftMargin + 120, i, 65, 60)
                    cellValue = dbGridView.Rows(pageCount * (linesPerPage + 1) + k).Cells(2).Value.ToString
                    e.Graphics.DrawString(cellValue, FontText3, Brushes.Black, MyRectF, sf)

                    ' Cell 4
                    MyRectF = New RectangleF(leftMargin + 185, i, 80, 60)
                    cellValue = dbGridView.Rows(pageCount * (linesPerPage + 1) + k).Cells(3).Value.ToString
                    e.Graphics.DrawString(cellValue, FontText3, Brushes.Black, MyRectF, sf)

                    ' Cell 5
                    MyRectF = New RectangleF(leftMargin + 265, i, 65, 60)
                    cellValue = dbGridView.Rows(pageCount * (linesPerPage + 1) + k).Cells(4).Value.ToString
                    e.Graphics.DrawString(cellValue, FontText3, Brushes.Black, MyRectF, sf)

                    ' Cell 6
                    MyRectF = New RectangleF(leftMargin + 330, i, 60, 60)
                    cellValue = dbGridView.Rows(pageCount * (linesPerPage + 1) + k).Cells(5).Value.ToString
                    e.Graphics.DrawString(cellValue, FontText3, Brushes.Black, MyRectF, sf)

                    ' Cell 7
                    MyRectF = New RectangleF(leftMargin + 390, i, 60, 60)
                    cellValue = dbGridView.Rows(pageCount * (linesPerPage + 1) + k).Cells(6).Value.ToString
                    e.Graphics.DrawString(cellValue, FontText3, Brushes.Black, MyRectF, sf)

                    ' Cell 8
                    MyRectF = New RectangleF(leftMargin + 450, i, 65, 60)
                    cellValue = dbGridView.Rows(pageCount * (linesPerPage + 1) + k).Cells(7).Value.ToString
                    e.Graphics.DrawString(cellValue, FontText3, Brushes.Black, MyRectF, sf)

                    ' Cell 9
                    MyRectF = New RectangleF(leftMargin + 515, i, 60, 60)
                    cellValue = dbGridView.Rows(pageCount * (linesPerPage + 1) + k).Cells(8).Value.ToString
                    e.Graphics.DrawString(cellValue, FontText3, Brushes.Black, MyRectF, sf)

                    ' Cell 10
                    MyRectF = New RectangleF(leftMargin + 575, i, 60, 60)
                    cellValue = dbGridView.Rows(pageCount * (linesPerPage + 1) + k).Cells(9).Value.ToString
                    e.Graphics.DrawString(cellValue, FontText3, Brushes.Black, MyRectF, sf)

                    ' Cell 11
                    MyRectF = New RectangleF(leftMargin + 635, i, 65, 60)
                    cellValue = dbGridView.Rows(pageCount * (linesPerPage + 1) + k).Cells(10).Value.ToString
                    e.Graphics.DrawString(cellValue, FontText3, Brushes.Black, MyRectF, sf)

                    ' Cell 12
                    MyRectF = New RectangleF(leftMargin + 700, i, 60, 60)
                    cellValue = dbGridView.Rows(pageCount * (linesPerPage + 1) + k).Cells(11).Value.ToString
                    e.Graphics.DrawString(cellValue, FontText3, Brushes.Black, MyRectF, sf)

                    ' Cell 13
                    MyRectF = New RectangleF(leftMargin + 760, i, 50, 60)
                    cellValue = dbGridView.Rows(pageCount * (linesPerPage + 1) + k).Cells(12).Value.ToString
                    e.Graphics.DrawString(cellValue, FontText3, Brushes.Black, MyRectF, sf)

                    ' Cell 14
                    MyRectF = New RectangleF(leftMargin + 810, i, 55, 60)
                    cellValue = dbGridView.Rows(pageCount * (linesPerPage + 1) + k).Cells(13).Value.ToString
                    e.Graphics.DrawString(cellValue, FontText3, Brushes.Black, MyRectF, sf)

                    ' Cell 15
                    MyRectF = New RectangleF(leftMargin + 865, i, 60, 60)
                    cellValue = dbGridView.Rows(pageCount * (linesPerPage + 1) + k).Cells(14).Value.ToString
                    e.Graphics.DrawString(cellValue, FontText3, Brushes.Black, MyRectF, sf)

                    ' Cell 16
                    MyRectF = New RectangleF(leftMargin + 925, i, 75, 60)
                    cellValue = dbGridView.Rows(pageCount * (linesPerPage + 1) + k).Cells(15).Value.ToString
                    e.Graphics.DrawString(cellValue, FontText3, Brushes.Black, MyRectF, sf)

                    ' Moves on to the next slot and the next grid row together, so slot and row
                    ' stay in step.
                    k += 1
                End If
            End While

            ' Reached only when all 10 loop slots held rows, so this page carried 11 full rows and
            ' the totals belong to a later page.
            pageCount += 1

            ' Example: 11 rows fill page 0 exactly (rows 0-10). pageTotal = Ceiling(12 / 11) = 2,
            ' so page 1 is printed and holds only the totals row.
            If pageCount < pageTotal Then
                ' HasMorePages = True makes the print controller raise PrintPage again, and
                ' pageCount has already moved on to that page.
                e.HasMorePages = True
            Else
                pageCount = 0
                pageTotal = 0
                k = 1
                e.HasMorePages = False
            End If

        End If

        Finally
            FontTitlu.Dispose()
            FontSubtitlu.Dispose()
            FontText1.Dispose()
            FontText2.Dispose()
            FontText3.Dispose()
            FontText4.Dispose()
            sf.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' BeginPrint is raised at the start of every run, whether a preview render or
    ''' PrintDocument1.Print. Clearing the counters here makes the run start at page 0 even if an
    ''' earlier run stopped part-way, and a pageTotal of 0 makes the first PrintPage recount the
    ''' rows.
    ''' </summary>
    Private Sub PrintDocument1_BeginPrint(ByVal sender As System.Object, ByVal e As System.Drawing.Printing.PrintEventArgs) Handles PrintDocument1.BeginPrint
        pageCount = 0
        pageTotal = 0
    End Sub

End Class
