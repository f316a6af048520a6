' Shows a landscape print preview of the grid on the report form frmRaportProduseServicii, and can
' send the same pages to a printer. The preview control and the Print button both drive
' PrintDocument1. Its BeginPrint and PrintPage handlers draw a fixed header on every page, then
' eleven 60-unit slots filled from dbGridView, and end with a totals slot whose figures come from
' that form's status labels. Page counters live in fields. PrintPage advances pageCount, resets
' both counters when a run ends, and leaves nNrOfPages behind for the toolbar navigation, which
' moves DisplayPage and the control's StartPage together. Load reads the grid through that form's
' default instance, so its rows should already be filled when this form opens.
Imports System.Drawing.Printing

Public Class frmRaportProduseServiciiTip

    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Zero-based index of the page PrintPage is drawing in the current run. It selects which block
    ''' of eleven grid rows goes on the page, and it goes back to 0 when the run ends.
    ''' </summary>
    Dim pageCount As Integer
    ''' <summary>
    ''' Page count for the current run. It is 0 between runs, which is the signal PrintPage uses to
    ''' recompute it from the grid.
    ''' </summary>
    Dim pageTotal As Integer
    ''' <summary>
    ''' Zero-based page shown in the preview. The status label displays it plus one, so page 0 reads
    ''' "Pagina curentă: 1".
    ''' </summary>
    Dim DisplayPage As Integer
    ''' <summary>
    ''' Copy of pageTotal kept for the navigation buttons. It outlives the reset of pageTotal to 0
    ''' at the end of each run. It stays 0 until PrintPage has run once.
    ''' </summary>
    Dim nNrOfPages As Integer
    ''' <summary>
    ''' Set to 10 on the first page of each run. Each page holds linesPerPage + 1 = 11 slots, so
    ''' most index arithmetic below multiplies by 11.
    ''' </summary>
    Dim linesPerPage As Integer
    ''' <summary>
    ''' Live reference to the report form's grid rather than a copy, so each preview or print run
    ''' reads the rows as they are at that moment.
    ''' </summary>
    Dim dbGridView As DataGridView

    Private Sub frmRaportProduseServiciiTip_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Disposes this instance as soon as closing starts, so a closed preview form is not shown
        ' again; opening the preview needs a new instance.
        Me.Dispose()
    End Sub

    Private Sub frmRaportProduseServiciiTip_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Must be assigned before any rendering, because both the page count below and every
        ' PrintPage call read from this grid.
        dbGridView = frmRaportProduseServicii.DataGridView1

        ' Starts at a fixed 100% zoom so that it matches the status text set next; the zoom menu
        ' items keep this pair in step afterwards.
        PrintPreviewControl1.Zoom = 1
        ToolStripStatusLabel3.Text = "Zoom: 100%"

        ToolStripStatusLabel1.Text = "Pagina curentă: 1"

        ' Landscape is needed for the layout: the table is 1000 units wide starting at x 35, and
        ' rows reach down to y 800.
        PrintDocument1.DefaultPageSettings.Landscape = True
        ' The document name, which the print queue shows, becomes the page count as text, so 25
        ' rows give "3". The divisor 11 is linesPerPage + 1, and the totals take a slot.
        PrintDocument1.DocumentName = CInt(Math.Ceiling((dbGridView.Rows.Count + 1) / 11))

    End Sub

    Private Sub frmRaportProduseServiciiTip_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        ' Each of the three status labels gets 205/640 of the form width, so together they use
        ' 615/640 of it; a 1280-wide form gives 410 per label, and fractional results are rounded
        ' to an integer width.
        ToolStripStatusLabel1.Width = Me.Width * 205 / 640
        ToolStripStatusLabel2.Width = Me.Width * 205 / 640
        ToolStripStatusLabel3.Width = Me.Width * 205 / 640
    End Sub

    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        ' The dialog offers only whole-document printing, because PrintPage always runs from the
        ' first page to the last and never looks at a page range or a selection.
        PrintDialog1.AllowPrintToFile = False
        PrintDialog1.AllowSelection = False
        PrintDialog1.AllowSomePages = False

        PrintDialog1.Document = PrintDocument1
        ' Printing happens only when the user confirms; Cancel leaves the document and its
        ' settings untouched.
        If (PrintDialog1.ShowDialog() = DialogResult.OK) Then
            PrintDocument1.PrinterSettings = PrintDialog1.PrinterSettings
            ' Landscape is set again after the dialog's printer settings are copied, so the
            ' printed pages keep the orientation the layout was built for.
            PrintDocument1.DefaultPageSettings.Landscape = True
            ' previzualizarea (in Mono) lasa documentul legat de controlerul ei; tiparirea trebuie sa mearga la imprimanta
            PrintDocument1.PrintController = New ControlerTiparire()
            ' Print raises BeginPrint, which clears the counters, so the printer run restarts at
            ' page 1 even though the preview has already rendered the same document.
            PrintDocument1.Print()
        End If
    End Sub

    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        ' Jumps to the first page; StartPage and DisplayPage are set together so the next
        ' Previous/Next steps start from here.
        PrintPreviewControl1.StartPage = 0
        DisplayPage = 0
        ToolStripStatusLabel1.Text = "Pagina curentă: 1"
    End Sub

    Private Sub ToolStripButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton3.Click
        ' Stays put on the first page, so DisplayPage never becomes negative.
        If DisplayPage <> 0 Then
            DisplayPage = DisplayPage - 1
            PrintPreviewControl1.StartPage = DisplayPage
            ToolStripStatusLabel1.Text = "Pagina curentă: " & (DisplayPage + 1)
        End If
    End Sub

    Private Sub ToolStripButton4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton4.Click
        ' The upper bound comes from nNrOfPages; before the preview has rendered it is 0, and this
        ' button then does nothing. With 3 pages, DisplayPage can reach 2 at most.
        If DisplayPage < (nNrOfPages - 1) Then
            DisplayPage = DisplayPage + 1
            PrintPreviewControl1.StartPage = DisplayPage
            ToolStripStatusLabel1.Text = "Pagina curentă: " & (DisplayPage + 1)
        End If
    End Sub

    Private Sub ToolStripButton5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton5.Click
        ' Math.Max keeps the last-page index at 0 when nNrOfPages is still 0, which avoids a
        ' StartPage of -1.
        PrintPreviewControl1.StartPage = Math.Max(nNrOfPages - 1, 0)
        DisplayPage = Math.Max(nNrOfPages - 1, 0)
        ToolStripStatusLabel1.Text = "Pagina curentă: " & (DisplayPage + 1)
    End Sub

    Private Sub LătimeaPaginiiToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LătimeaPaginiiToolStripMenuItem.Click
        ' Fits the page to the control's size instead of using a fixed percentage; the status text
        ' records the mode.
        PrintPreviewControl1.AutoZoom = True
        ToolStripStatusLabel3.Text = "Zoom: Auto"
    End Sub

    Private Sub ToolStripMenuItem6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem6.Click
        ' Each fixed zoom item sets the control's scale factor and the matching status text, where
        ' 1 means 100%.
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
        ' Opens the printing topic from the application's compiled help file, with this form as
        ' its parent.
        Help.ShowHelp(Me, "ixmeLia.chm", HelpNavigator.Topic, "Tiparirea.htm")
    End Sub

    Private Sub ToolStripButton7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton7.Click
        ' Close raises FormClosing, and that handler disposes the form.
        Me.Close()
    End Sub

    Private Sub PrintDocument1_BeginPrint(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintEventArgs) Handles PrintDocument1.BeginPrint
        ' Every run, whether preview or printer, starts from page 0 with an unknown total;
        ' PrintPage treats pageTotal = 0 as "compute the count now".
        pageCount = 0
        pageTotal = 0
    End Sub

    Private Sub PrintDocument1_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument1.PrintPage

        ' Top-left margin of the whole layout, in the page units of e.Graphics. Every rectangle
        ' below is an offset from this point.
        Dim xposition As Single = 35
        Dim yposition As Single = 35
        Dim currLine As Integer
        Dim cellText As String = ""
        Dim j, k As Integer
        ' Offset of the current slot within the page: slot 0 is handled on its own, and slots 1 to
        ' linesPerPage by the While loop. It is a local, so each page restarts at 1.
        k = 1

        ' The fonts and the StringFormat are created for each page and released in the Finally
        ' block, even when drawing fails.
        Dim fontHeader As Font = New Font("Arial", 12, FontStyle.Bold, GraphicsUnit.Point)
        Dim fontTitleSMB As Font = New Font("Arial", 11, FontStyle.Bold, GraphicsUnit.Point)
        Dim fontHeaderSMB As Font = New Font("Arial", 10, FontStyle.Regular, GraphicsUnit.Point)
        Dim fontHeaderDescrip As Font = New Font("Arial", 9, FontStyle.Regular, GraphicsUnit.Point)
        Dim fontCompletions As Font = New Font("Arial", 8, FontStyle.Regular, GraphicsUnit.Point)
        Dim fontSMB As Font = New Font("Arial", 8, FontStyle.Bold, GraphicsUnit.Point)

        ' pageTotal is 0 only on the first page of a run, because every run ends by resetting it.
        ' So the count is recomputed from the current grid each time the preview or the printer
        ' renders. With 25 rows this gives 25 \ 11 + 1 = 3.
        If pageTotal = 0 Then
            linesPerPage = 10
            pageTotal = dbGridView.Rows.Count \ (linesPerPage + 1) + 1
            ' Kept for the navigation buttons, because pageTotal is cleared again when the run
            ' finishes.
            nNrOfPages = pageTotal
            ToolStripStatusLabel2.Text = "Număr de pagini: " & pageTotal
        End If

        ' First header box, 275 wide and 40 high, holding the name read from the settings. The
        ' gray caption box and the page box follow it, so the three boxes span 275 + 525 + 200 =
        ' 1000.
        Dim rectf As RectangleF = New RectangleF(xposition, yposition, 275, 40)
        ' NoClip lets text that is longer than its rectangle spill over instead of being cut off.
        ' The same format is used for every string on the page.
        Dim cellFormat As New StringFormat(StringFormatFlags.NoClip)
        Try
        ' The "Denumire" setting is read for each page. If reading it throws, the Finally block
        ' still disposes the fonts and the format.
        Dim settings As New AppSettings(AppSettings.Config.PrivateFile)

        cellFormat.Alignment = StringAlignment.Center
        ' With no hotkey prefix, an "&" in a setting or a cell value is drawn as itself instead of
        ' being turned into an underline.
        cellFormat.HotkeyPrefix = Drawing.Text.HotkeyPrefix.None
        e.Graphics.DrawString(settings.GetSetting("Denumire"), fontTitleSMB, Brushes.Black, rectf, cellFormat)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rectf))

        rectf = New RectangleF(xposition + 275, yposition, 525, 40)
        e.Graphics.FillRectangle(Brushes.LightGray, Rectangle.Truncate(rectf))
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rectf))

        rectf = New RectangleF(xposition + 275, yposition + 5, 525, 20)
        ' The caption is the report form's window text, drawn 5 units below the box top so that it
        ' sits inside the 40-high gray box.
        e.Graphics.DrawString(frmRaportProduseServicii.Text, fontHeader, Brushes.Black, rectf, cellFormat)

        rectf = New RectangleF(xposition + 800, yposition, 200, 40)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rectf))

        rectf = New RectangleF(xposition + 800, yposition + 10, 200, 20)
        ' Shows the one-based page number against the run's total; on the second of three pages
        ' pageCount is 1, which gives "Pagina 2 din 3".
        e.Graphics.DrawString("Pagina " & (pageCount + 1) & " din " & pageTotal, fontHeaderSMB, Brushes.Black, rectf, cellFormat)

        ' Gray band for the column headings: 65 high, made of a 20-high group row at y+40 and a
        ' 45-high row of column names at y+60.
        rectf = New RectangleF(xposition, yposition + 40, 1000, 65)
        e.Graphics.FillRectangle(Brushes.LightGray, Rectangle.Truncate(rectf))
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rectf))

        ' The group headings cover the invoice columns (0 to 175), the buyer columns (175 to 375)
        ' and the product columns (375 to 1000). They must line up with the column widths below.
        rectf = New RectangleF(xposition, yposition + 40, 175, 20)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rectf))

        rectf = New RectangleF(xposition, yposition + 42, 175, 15)
        e.Graphics.DrawString("Identificare factură", fontSMB, Brushes.Black, rectf, cellFormat)

        rectf = New RectangleF(xposition + 175, yposition + 40, 200, 20)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rectf))

        rectf = New RectangleF(xposition + 175, yposition + 42, 200, 15)
        e.Graphics.DrawString("Identificare cumpărător", fontSMB, Brushes.Black, rectf, cellFormat)

        rectf = New RectangleF(xposition + 375, yposition + 40, 625, 20)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rectf))

        rectf = New RectangleF(xposition + 375, yposition + 42, 625, 15)
        e.Graphics.DrawString("Detalii produs/serviciu", fontSMB, Brushes.Black, rectf, cellFormat)

        ' Seventeen column headings follow, with widths 55, 55, 65, 80, 65, 55, 85, 55, 55, 55,
        ' 55, 55, 55, 50, 55, 50 and 55 (sum 1000). Their left-to-right order is the order of grid
        ' cells 0 to 16 in the data rows.
        rectf = New RectangleF(xposition, yposition + 60, 55, 45)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rectf))

        rectf = New RectangleF(xposition, yposition + 65, 55, 30)
        e.Graphics.DrawString("Serie factură", fontSMB, Brushes.Black, rectf, cellFormat)

        rectf = New RectangleF(xposition + 55, yposition + 60, 55, 45)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rectf))

        rectf = New RectangleF(xposition + 55, yposition + 65, 55, 30)
        e.Graphics.DrawString("Număr factură", fontSMB, Brushes.Black, rectf, cellFormat)

        rectf = New RectangleF(xposition + 110, yposition + 60, 65, 45)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rectf))

        rectf = New RectangleF(xposition + 110, yposition + 65, 65, 30)
        e.Graphics.DrawString("Data factură", fontSMB, Brushes.Black, rectf, cellFormat)

        rectf = New RectangleF(xposition + 175, yposition + 60, 80, 45)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rectf))

        rectf = New RectangleF(xposition + 175, yposition + 65, 80, 30)
        e.Graphics.DrawString("Cumpărător", fontSMB, Brushes.Black, rectf, cellFormat)

        rectf = New RectangleF(xposition + 255, yposition + 60, 65, 45)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rectf))

        rectf = New RectangleF(xposition + 255, yposition + 65, 65, 30)
        e.Graphics.DrawString("Nr. ordine Reg. Com.", fontSMB, Brushes.Black, rectf, cellFormat)

        rectf = New RectangleF(xposition + 320, yposition + 60, 55, 45)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rectf))

        rectf = New RectangleF(xposition + 320, yposition + 65, 55, 30)
        e.Graphics.DrawString("CIF / CNP", fontSMB, Brushes.Black, rectf, cellFormat)

        rectf = New RectangleF(xposition + 375, yposition + 60, 85, 45)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rectf))

        rectf = New RectangleF(xposition + 375, yposition + 65, 85, 30)
        e.Graphics.DrawString("Produs / serviciu", fontSMB, Brushes.Black, rectf, cellFormat)

        rectf = New RectangleF(xposition + 460, yposition + 60, 55, 45)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rectf))

        rectf = New RectangleF(xposition + 460, yposition + 65, 55, 30)
        e.Graphics.DrawString("Unitate de măsură", fontSMB, Brushes.Black, rectf, cellFormat)

        rectf = New RectangleF(xposition + 515, yposition + 60, 55, 45)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rectf))

        rectf = New RectangleF(xposition + 515, yposition + 65, 55, 30)
        e.Graphics.DrawString("Cantitate", fontSMB, Brushes.Black, rectf, cellFormat)

        rectf = New RectangleF(xposition + 570, yposition + 60, 55, 45)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rectf))

        rectf = New RectangleF(xposition + 570, yposition + 65, 55, 30)
        e.Graphics.DrawString("Preţ unitar fără TVA", fontSMB, Brushes.Black, rectf, cellFormat)

        rectf = New RectangleF(xposition + 625, yposition + 60, 55, 45)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rectf))

        rectf = New RectangleF(xposition + 625, yposition + 65, 55, 30)
        e.Graphics.DrawString("Valoare", fontSMB, Brushes.Black, rectf, cellFormat)

        rectf = New RectangleF(xposition + 680, yposition + 60, 55, 45)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rectf))

        rectf = New RectangleF(xposition + 680, yposition + 65, 55, 30)
        e.Graphics.DrawString("Cotă TVA", fontSMB, Brushes.Black, rectf, cellFormat)

        rectf = New RectangleF(xposition + 735, yposition + 60, 55, 45)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rectf))

        rectf = New RectangleF(xposition + 735, yposition + 65, 55, 30)
        e.Graphics.DrawString("Valoare TVA", fontSMB, Brushes.Black, rectf, cellFormat)

        rectf = New RectangleF(xposition + 790, yposition + 60, 50, 45)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rectf))

        rectf = New RectangleF(xposition + 790, yposition + 65, 50, 30)
        e.Graphics.DrawString("Monedă", fontSMB, Brushes.Black, rectf, cellFormat)

        rectf = New RectangleF(xposition + 840, yposition + 60, 55, 45)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rectf))

        rectf = New RectangleF(xposition + 840, yposition + 65, 55, 30)
        e.Graphics.DrawString("Echivalenţă LEI", fontSMB, Brushes.Black, rectf, cellFormat)

        rectf = New RectangleF(xposition + 895, yposition + 60, 50, 45)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rectf))

        rectf = New RectangleF(xposition + 895, yposition + 65, 50, 30)
        e.Graphics.DrawString("Valoare (LEI)", fontSMB, Brushes.Black, rectf, cellFormat)

        rectf = New RectangleF(xposition + 945, yposition + 60, 55, 45)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rectf))

        rectf = New RectangleF(xposition + 945, yposition + 65, 55, 30)
        e.Graphics.DrawString("Valoare TVA (LEI)", fontSMB, Brushes.Black, rectf, cellFormat)

        ' Draws empty borders for all linesPerPage + 1 = 11 slots on every page, whether or not
        ' they hold data, so a short last page still shows the full table.
        For j = 0 To linesPerPage
            ' Slot j starts 105 below the margin (the 40-high title plus the 65-high heading band)
            ' and steps by 60. Slot 10 starts at 35 + 600 + 105 = 740 and ends at 800.
            currLine = yposition + (j * 60) + 105

            ' Outer border of the whole row, with the same x offsets and widths as the headings so
            ' that columns line up with their titles.
            rectf = New RectangleF(xposition, currLine, 1000, 60)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rectf))

            rectf = New RectangleF(xposition, currLine, 55, 60)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rectf))

            rectf = New RectangleF(xposition + 55, currLine, 55, 60)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rectf))

            rectf = New RectangleF(xposition + 110, currLine, 65, 60)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rectf))

            rectf = New RectangleF(xposition + 175, currLine, 80, 60)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rectf))

            rectf = New RectangleF(xposition + 255, currLine, 65, 60)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rectf))

            rectf = New RectangleF(xposition + 320, currLine, 55, 60)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rectf))

            rectf = New RectangleF(xposition + 375, currLine, 85, 60)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rectf))

            rectf = New RectangleF(xposition + 460, currLine, 55, 60)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rectf))

            rectf = New RectangleF(xposition + 515, currLine, 55, 60)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rectf))

            rectf = New RectangleF(xposition + 570, currLine, 55, 60)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rectf))

            rectf = New RectangleF(xposition + 625, currLine, 55, 60)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rectf))

            rectf = New RectangleF(xposition + 680, currLine, 55, 60)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rectf))

            rectf = New RectangleF(xposition + 735, currLine, 55, 60)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rectf))

            rectf = New RectangleF(xposition + 790, currLine, 50, 60)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rectf))

            rectf = New RectangleF(xposition + 840, currLine, 55, 60)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rectf))

            rectf = New RectangleF(xposition + 895, currLine, 50, 60)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rectf))

            rectf = New RectangleF(xposition + 945, currLine, 55, 60)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rectf))

        Next

        ' With k = 1, this holds when pageCount * 11 equals the row count, so the page has no rows
        ' left and the totals go into slot 0. With 22 rows, pages 1 and 2 hold rows 0 to 21, and
        ' page 3 (pageCount 2) gets only the totals. An empty grid lands here on its first page.
        If ((pageCount * (linesPerPage + 1)) + k = dbGridView.Rows.Count + 1) Then


            currLine = yposition + 105

            rectf = New RectangleF(xposition + 840, currLine, 55, 60)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rectf))
            e.Graphics.DrawString("Total:", fontSMB, Brushes.Black, rectf, cellFormat)

            rectf = New RectangleF(xposition + 895, currLine, 50, 60)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rectf))
            ' The totals are the report form's status-label texts rather than sums computed here:
            ' label 6 goes under "Valoare (LEI)" and label 5 under "Valoare TVA (LEI)", with
            ' "Total:" in the column to their left.
            e.Graphics.DrawString(frmRaportProduseServicii.ToolStripStatusLabel6.Text, fontSMB, Brushes.Black, rectf, cellFormat)

            rectf = New RectangleF(xposition + 945, currLine, 55, 60)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rectf))
            e.Graphics.DrawString(frmRaportProduseServicii.ToolStripStatusLabel5.Text, fontSMB, Brushes.Black, rectf, cellFormat)

            ' The totals close the run, so the counters are cleared for the next preview or print
            ' and no further pages are requested.
            pageCount = 0
            pageTotal = 0
            k = 1
            e.HasMorePages = False

        Else

            ' Slot 0 holds grid row pageCount * 11, the first row of this page; page 2 (pageCount
            ' 1) starts at row 11.
            currLine = yposition + 105

            rectf = New RectangleF(xposition, currLine, 55, 60)
            ' Cells are read by position 0 to 16, so the grid needs at least 17 columns in the
            ' heading order. A cell whose Value is Nothing would raise an exception on ToString.
            cellText = dbGridView.Rows(pageCount * (linesPerPage + 1)).Cells(0).Value.ToString
            e.Graphics.DrawString(cellText, fontCompletions, Brushes.Black, rectf, cellFormat)

            rectf = New RectangleF(xposition + 55, currLine, 55, 60)
            cellText = dbGridView.Rows(pageCount * (linesPerPage + 1)).Cells(1).Value.ToString
            e.Graphics.DrawString(cellText, fontCompletions, Brushes.Black, rectf, cellFormat)

            rectf = New RectangleF(xposition + 110, currLine, 65, 60)
            cellText = dbGridView.Rows(pageCount * (linesPerPage + 1)).Cells(2).Value.ToString
            e.Graphics.DrawString(cellText, fontCompletions, Brushes.Black, rectf, cellFormat)

            rectf = New RectangleF(xposition + 175, currLine, 80, 60)
            cellText = dbGridView.Rows(pageCount * (linesPerPage + 1)).Cells(3).Value.ToString
            e.Graphics.DrawString(cellText, fontCompletions, Brushes.Black, rectf, cellFormat)

            rectf = New RectangleF(xposition + 255, currLine, 65, 60)
            cellText = dbGridView.Rows(pageCount * (linesPerPage + 1)).Cells(4).Value.ToString
            e.Graphics.DrawString(cellText, fontCompletions, Brushes.Black, rectf, cellFormat)

            rectf = New RectangleF(xposition + 320, currLine, 55, 60)
            cellText = dbGridView.Rows(pageCount * (linesPerPage + 1)).Cells(5).Value.ToString
            e.Graphics.DrawString(cellText, fontCompletions, Brushes.Black, rectf, cellFormat)

            rectf = New RectangleF(xposition + 375, currLine, 85, 60)
            cellText = dbGridView.Rows(pageCount * (linesPerPage + 1)).Cells(6).Value.ToString
            e.Graphics.DrawString(cellText, fontCompletions, Brushes.Black, rectf, cellFormat)

            rectf = New RectangleF(xposition + 460, currLine, 55, 60)
            cellText = dbGridView.Rows(pageCount * (linesPerPage + 1)).Cells(7).Value.ToString
            e.Graphics.DrawString(cellText, fontCompletions, Brushes.Black, rectf, cellFormat)

            rectf = New RectangleF(xposition + 515, currLine, 55, 60)
            cellText = dbGridView.Rows(pageCount * (linesPerPage + 1)).Cells(8).Value.ToString
            e.Graphics.DrawString(cellText, fontCompletions, Brushes.Black, rectf, cellFormat)

            rectf = New RectangleF(xposition + 570, currLine, 55, 60)
            cellText = dbGridView.Rows(pageCount * (linesPerPage + 1)).Cells(9).Value.ToString
            e.Graphics.DrawString(cellText, fontCompletions, Brushes.Black, rectf, cellFormat)

            rectf = New RectangleF(xposition + 625, currLine, 55, 60)
            cellText = dbGridView.Rows(pageCount * (linesPerPage + 1)).Cells(10).Value.ToString
            e.Graphics.DrawString(cellText, fontCompletions, Brushes.Black, rectf, cellFormat)

            rectf = New RectangleF(xposition + 680, currLine, 55, 60)
            cellText = dbGridView.Rows(pageCount * (linesPerPage + 1)).Cells(11).Value.ToString
            e.Graphics.DrawString(cellText, fontCompletions, Brushes.Black, rectf, cellFormat)

            rectf = New RectangleF(xposition + 735, currLine, 55, 60)
            cellText = dbGridView.Rows(pageCount * (linesPerPage + 1)).Cells(12).Value.ToString
            e.Graphics.DrawString(cellText, fontCompletions, Brushes.Black, rectf, cellFormat)

            rectf = New RectangleF(xposition + 790, currLine, 50, 60)
            cellText = dbGridView.Rows(pageCount * (linesPerPage + 1)).Cells(13).Value.ToString
            e.Graphics.DrawString(cellText, fontCompletions, Brushes.Black, rectf, cellFormat)

            rectf = New RectangleF(xposition + 840, currLine, 55, 60)
            cellText = dbGridView.Rows(pageCount * (linesPerPage + 1)).Cells(14).Value.ToString
            e.Graphics.DrawString(cellText, fontCompletions, Brushes.Black, rectf, cellFormat)

            rectf = New RectangleF(xposition + 895, currLine, 50, 60)
            cellText = dbGridView.Rows(pageCount * (linesPerPage + 1)).Cells(15).Value.ToString
            e.Graphics.DrawString(cellText, fontCompletions, Brushes.Black, rectf, cellFormat)

            rectf = New RectangleF(xposition + 945, currLine, 55, 60)
            cellText = dbGridView.Rows(pageCount * (linesPerPage + 1)).Cells(16).Value.ToString
            e.Graphics.DrawString(cellText, fontCompletions, Brushes.Black, rectf, cellFormat)

            ' Fills slots 1 to linesPerPage with the rows that follow the slot-0 row, until the
            ' page is full or the rows run out.
            While (k <= linesPerPage)

                ' The slot just after the last row receives the totals. With 25 rows, page 3
                ' starts at row 22, rows 23 and 24 take slots 1 and 2, and at k = 3 the index 22 +
                ' 3 equals 25, so the totals go into slot 3.
                If ((pageCount * (linesPerPage + 1)) + k = dbGridView.Rows.Count) Then

                    currLine = yposition + (k * 60) + 105

                    rectf = New RectangleF(xposition + 840, currLine, 55, 60)
                    e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rectf))
                    e.Graphics.DrawString("Total:", fontSMB, Brushes.Black, rectf, cellFormat)

                    rectf = New RectangleF(xposition + 895, currLine, 50, 60)
                    e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rectf))
                    e.Graphics.DrawString(frmRaportProduseServicii.ToolStripStatusLabel6.Text, fontSMB, Brushes.Black, rectf, cellFormat)

                    rectf = New RectangleF(xposition + 945, currLine, 55, 60)
                    e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rectf))
                    e.Graphics.DrawString(frmRaportProduseServicii.ToolStripStatusLabel5.Text, fontSMB, Brushes.Black, rectf, cellFormat)

                    pageCount = 0
                    pageTotal = 0
                    k = 1
                    e.HasMorePages = False
                    ' Leaving here skips the pageCount increment below, which the run no longer
                    ' needs; the Finally block still disposes the fonts.
                    Exit Sub

                Else

                    currLine = yposition + (k * 60) + 105

                    rectf = New RectangleF(xposition, currLine, 55, 60)
                    ' Grid row for slot k is the page's first row plus k; on page 2, slot 4 is row
                    ' 11 + 4 = 15.
                    cellText = dbGridView.Rows((pageCount * (linesPerPage + 1)) + k).Cells(0).Value.ToString
                    e.Graphics.DrawString(cellText, fontCompletions, Brushes.Black, rectf, cellFormat)

                    rectf = New RectangleF(xposition + 55, currLine, 55, 60)
                    cellText = dbGridView.Rows((pageCount * (linesPerPage + 1)) + k).Cells(1).Value.ToString
                    e.Graphics.DrawString(cellText, fontCompletions, Brushes.Black, rectf, cellFormat)

                    rectf = New RectangleF(xposition + 110, currLine, 65, 60)
                    cellText = dbGridView.Rows((pageCount * (linesPerPage + 1)) + k).Cells(2).Value.ToString
                    e.Graphics.DrawString(cellText, fontCompletions, Brushes.Black, rectf, cellFormat)

                    rectf = New RectangleF(xposition + 175, currLine, 80, 60)
                    cellText = dbGridView.Rows((pageCount * (linesPerPage + 1)) + k).Cells(3).Value.ToString
                    e.Graphics.DrawString(cellText, fontCompletions, Brushes.Black, rectf, cellFormat)

                    rectf = New RectangleF(xposition + 255, currLine, 65, 60)
                    cellText = dbGridView.Rows((pageCount * (linesPerPage + 1)) + k).Cells(4).Value.ToString
                    e.Graphics.DrawString(cellText, fontCompletions, Brushes.Black, rectf, cellFormat)

                    rectf = New RectangleF(xposition + 320, currLine, 55, 60)
                    cellText = dbGridView.Rows((pageCount * (linesPerPage + 1)) + k).Cells(5).Value.ToString
                    e.Graphics.DrawString(cellText, fontCompletions, Brushes.Black, rectf, cellFormat)

                    rectf = New RectangleF(xposition + 375, currLine, 85, 60)
                    cellText = dbGridView.Rows((pageCount * (linesPerPage + 1)) + k).Cells(6).Value.ToString
                    e.Graphics.DrawString(cellText, fontCompletions, Brushes.Black, rectf, cellFormat)

                    rectf = New RectangleF(xposition + 460, currLine, 55, 60)
                    cellText = dbGridView.Rows((pageCount * (linesPerPage + 1)) + k).Cells(7).Value.ToString
                    e.Graphics.DrawString(cellText, fontCompletions, Brushes.Black, rectf, cellFormat)

                    rectf = New RectangleF(xposition + 515, currLine, 55, 60)
                    cellText = dbGridView.Rows((pageCount * (linesPerPage + 1)) + k).Cells(8).Value.ToString
                    e.Graphics.DrawString(cellText, fontCompletions, Brushes.Black, rectf, cellFormat)

                    rectf = New RectangleF(xposition + 570, currLine, 55, 60)
                    cellText = dbGridView.Rows((pageCount * (linesPerPage + 1)) + k).Cells(9).Value.ToString
                    e.Graphics.DrawString(cellText, fontCompletions, Brushes.Black, rectf, cellFormat)

                    rectf = New RectangleF(xposition + 625, currLine, 55, 60)
                    cellText = dbGridView.Rows((pageCount * (linesPerPage + 1)) + k).Cells(10).Value.ToString
                    e.Graphics.DrawString(cellText, fontCompletions, Brushes.Black, rectf, cellFormat)

                    rectf = New RectangleF(xposition + 680, currLine, 55, 60)
                    cellText = dbGridView.Rows((pageCount * (linesPerPage + 1)) + k).Cells(11).Value.ToString
                    e.Graphics.DrawString(cellText, fontCompletions, Brushes.Black, rectf, cellFormat)

                    rectf = New RectangleF(xposition + 735, currLine, 55, 60)
                    cellText = dbGridView.Rows((pageCount * (linesPerPage + 1)) + k).Cells(12).Value.ToString
                    e.Graphics.DrawString(cellText, fontCompletions, Brushes.Black, rectf, cellFormat)

                    rectf = New RectangleF(xposition + 790, currLine, 50, 60)
                    cellText = dbGridView.Rows((pageCount * (linesPerPage + 1)) + k).Cells(13).Value.ToString
                    e.Graphics.DrawString(cellText, fontCompletions, Brushes.Black, rectf, cellFormat)

                    rectf = New RectangleF(xposition + 840, currLine, 55, 60)
                    cellText = dbGridView.Rows((pageCount * (linesPerPage + 1)) + k).Cells(14).Value.ToString
                    e.Graphics.DrawString(cellText, fontCompletions, Brushes.Black, rectf, cellFormat)

                    rectf = New RectangleF(xposition + 895, currLine, 50, 60)
                    cellText = dbGridView.Rows((pageCount * (linesPerPage + 1)) + k).Cells(15).Value.ToString
                    e.Graphics.DrawString(cellText, fontCompletions, Brushes.Black, rectf, cellFormat)

                    rectf = New RectangleF(xposition + 945, currLine, 55, 60)
                    cellText = dbGridView.Rows((pageCount * (linesPerPage + 1)) + k).Cells(16).Value.ToString
                    e.Graphics.DrawString(cellText, fontCompletions, Brushes.Black, rectf, cellFormat)

                End If

                ' Moves to the next slot; after slot 10 the loop ends with the page full.
                k = k + 1

            End While

            ' A full page without totals moves the run to the next block of 11 rows.
            pageCount = pageCount + 1

            ' More pages are requested while pages remain. For a grid of exactly 11 rows, the
            ' count of 2 brings a second page that holds only the totals in slot 0.
            If pageCount < pageTotal Then

                e.HasMorePages = True

            Else

                ' Once the computed total is reached, the run stops and the counters are cleared
                ' just as they are after the totals.
                pageCount = 0
                pageTotal = 0
                k = 1
                e.HasMorePages = False

            End If

        End If

        Finally
            ' Runs on every exit path, including the Exit Sub after the totals and any exception,
            ' so the per-page fonts and the StringFormat never outlive the page.
            fontHeader.Dispose()
            fontTitleSMB.Dispose()
            fontHeaderSMB.Dispose()
            fontHeaderDescrip.Dispose()
            fontCompletions.Dispose()
            fontSMB.Dispose()
            cellFormat.Dispose()
        End Try

    End Sub

End Class
