''' <summary>
''' Previews and prints the rows of the advanced-search grid on another form as landscape pages,
''' each with a company-name header, a title, a page counter and a 14-column table of 11 rows. The
''' PrintPage handler draws one page per call. It keeps its place between calls in the pageCount and
''' pageTotal fields and resets both to zero after the last page, so the next preview or print
''' starts again at page one. The first page it renders also fills nNrOfPages, which the navigation
''' buttons use to keep the preview's StartPage in range, while DisplayPage tracks the zero-based
''' page on screen. Printing reuses the preview's document and handler, and the zoom items change
''' only the preview scale and the status text.
''' </summary>
Public Class frmCautareAvansataProformeTip
    ''' <summary>
    ''' Zero-based index of the page PrintPage draws next; it advances after each full page and
    ''' returns to zero when the last page is done.
    ''' </summary>
    Dim pageCount As Integer
    ''' <summary>
    ''' Number of pages in the current rendering pass; zero means no pass is in progress, which
    ''' makes the next PrintPage call recompute it from the grid.
    ''' </summary>
    Dim pageTotal As Integer
    ''' <summary>
    ''' Zero-based page shown in the preview, kept in step with PrintPreviewControl1.StartPage; the
    ''' status text shows it plus one.
    ''' </summary>
    Dim DisplayPage As Integer
    ''' <summary>
    ''' Page count used by the navigation buttons. Unlike pageTotal it is not cleared at the end of
    ''' a pass, so the buttons can still use it afterwards, but it stays zero until a first page has
    ''' been rendered.
    ''' </summary>
    Dim nNrOfPages As Integer
    ''' <summary>
    ''' Set to 10 in PrintPage; it is the last zero-based row slot on a page, so each page holds
    ''' linesPerPage + 1 = 11 rows.
    ''' </summary>
    Dim linesPerPage As Integer

    Private Sub frmCautareAvansataProformeTip_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Runs on every close, including the one from the close button, so this instance is
        ' disposed and a new instance is needed to show the preview again.
        Me.Dispose()
    End Sub

    ''' <summary>
    ''' The grid whose rows are printed; it is read while pages are drawn, so the output follows
    ''' that grid's contents at rendering time.
    ''' </summary>
    Private dbGridView As DataGridView
    Private Sub frmCautareAvansataProformeTip_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Takes the grid from the default instance of the search form, so that form must already
        ' hold the results when pages are rendered.
        dbGridView = frmCautareAvansata.DataGridView1
        PrintPreviewControl1.Zoom = 1
        ToolStripStatusLabel3.Text = "Zoom: 100%"
        ToolStripStatusLabel1.Text = "Pagina curentă: 1"
        ' Landscape gives room for the table, which spans from x = 35 to x = 1035 in page units.
        PrintDocument1.DefaultPageSettings.Landscape = True
        ' Names the document after the page count at 11 rows per page, rounded up; for example, 25
        ' rows give Ceiling(25 / 11) = 3, stored as the text "3".
        PrintDocument1.DocumentName = CInt(Math.Ceiling(dbGridView.Rows.Count / 11))
    End Sub

    Private Sub frmCautareAvansataProformeTip_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        ' Each of the three status labels gets 205/640 of the form width, 615/640 in total; the
        ' division yields a Double that is rounded on assignment, so a width of 800 gives 256.25,
        ' stored as 256.
        ToolStripStatusLabel1.Width = Me.Width * 205 / 640
        ToolStripStatusLabel2.Width = Me.Width * 205 / 640
        ToolStripStatusLabel3.Width = Me.Width * 205 / 640
    End Sub

    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        ' These three switches hide the print-to-file, selection and page-range choices, so the
        ' dialog always prints the whole document.
        PrintDialog1.AllowPrintToFile = False
        PrintDialog1.AllowSelection = False
        PrintDialog1.AllowSomePages = False
        PrintDialog1.Document = PrintDocument1
        ' On Cancel nothing is printed, and the preview keeps its current document and settings.
        If PrintDialog1.ShowDialog = DialogResult.OK Then
            PrintDocument1.PrinterSettings = Me.PrintDialog1.PrinterSettings
            ' Landscape is set again after the dialog's printer settings are applied, so printed
            ' pages use the same orientation as the preview.
            PrintDocument1.DefaultPageSettings.Landscape = True
            ' Mono's preview control leaves its own controller on the document, so printing goes
            ' through a standard one and the document is handed back to the preview afterwards.
            PrintDocument1.PrintController = New ControlerTiparire()
            ' Print runs the same PrintPage handler as the preview; because that handler clears
            ' pageCount and pageTotal after its last page, this pass starts again from page one.
            PrintDocument1.Print()
            PrintPreviewControl1.Document = PrintDocument1
        End If
    End Sub

    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        ' Resetting DisplayPage together with StartPage keeps the previous and next buttons in
        ' step with what the preview shows.
        PrintPreviewControl1.StartPage = 0
        DisplayPage = 0
        ToolStripStatusLabel1.Text = "Pagina curentă: 1"
    End Sub

    Private Sub ToolStripButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton3.Click
        ' DisplayPage 0 is the lower bound, so on the first page the button does nothing.
        If DisplayPage <> 0 Then
            DisplayPage -= 1
            PrintPreviewControl1.StartPage = DisplayPage
            ' & has lower precedence than +, so DisplayPage + 1 is computed first and the label
            ' shows the one-based page number.
            ToolStripStatusLabel1.Text = "Pagina curentă: " & DisplayPage + 1
        Else
            Exit Sub
        End If
    End Sub

    Private Sub ToolStripButton4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton4.Click
        ' The upper bound is nNrOfPages - 1; with 3 pages, DisplayPage moves from 0 to 1 to 2 and
        ' then stays. While nNrOfPages is still zero the test 0 < -1 fails, so the button does
        ' nothing.
        If DisplayPage < nNrOfPages - 1 Then
            DisplayPage += 1
            PrintPreviewControl1.StartPage = DisplayPage
            ToolStripStatusLabel1.Text = "Pagina curentă: " & DisplayPage + 1
        Else
            Exit Sub
        End If
    End Sub

    Private Sub ToolStripButton5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton5.Click
        ' Without this guard, StartPage and DisplayPage would become -1 before any page count is
        ' known.
        If nNrOfPages = 0 Then Exit Sub
        PrintPreviewControl1.StartPage = nNrOfPages - 1
        DisplayPage = nNrOfPages - 1
        ToolStripStatusLabel1.Text = "Pagina curentă: " & DisplayPage + 1
    End Sub

    Private Sub LătimeaPaginiiToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LătimeaPaginiiToolStripMenuItem.Click
        ' AutoZoom lets the control choose the scale itself, so the status text shows "Auto"
        ' instead of a percentage.
        PrintPreviewControl1.AutoZoom = True
        ToolStripStatusLabel3.Text = "Zoom: Auto"
    End Sub

    Private Sub ToolStripMenuItem6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem6.Click
        ' Zoom is a scale factor where 1 means 100%, so 4 shows the page at 400%.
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
        ' This opens the "Tiparirea.htm" topic of ixmeLia.chm.
        Help.ShowHelp(Me, "ixmeLia.chm", HelpNavigator.Topic, "Tiparirea.htm")
    End Sub

    Private Sub ToolStripButton7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton7.Click
        ' Closing passes through the FormClosing handler above, which disposes the form.
        Me.Close()
    End Sub

    Private Sub PrintDocument1_PrintPage(ByVal sender As System.Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument1.PrintPage
        ' Set the left margin
        Dim leftMargin As Single = 35
        ' Set the top margin
        Dim topMargin As Single = 35
        Dim content As String = ""
        Dim ypos As Integer
        Dim line As Integer
        Dim i As Integer = 1
        ' Sizes are in points: 14 bold for the title, 11 bold for the company name, 10 for the
        ' page counter, 8 bold for column titles and 8 regular for cell values; all are created
        ' again on every page.
        Dim contentFont As New Font("Arial", 14, FontStyle.Bold, GraphicsUnit.Point)
        Dim contentFont0 As New Font("Arial", 11, FontStyle.Bold, GraphicsUnit.Point)
        Dim contentFont1 As New Font("Arial", 10, FontStyle.Regular, GraphicsUnit.Point)
        Dim contentFont2 As New Font("Arial", 9, FontStyle.Regular, GraphicsUnit.Point)
        Dim contentFont3 As New Font("Arial", 8, FontStyle.Regular, GraphicsUnit.Point)
        Dim contentFont4 As New Font("Arial", 8, FontStyle.Bold, GraphicsUnit.Point)

        ' pageTotal is zero only at the start of a pass, so the page count, nNrOfPages and the
        ' page-count label are set once per pass; 25 rows give Ceiling(25 / 11) = 3 pages, and an
        ' empty grid gives 0.
        If pageTotal = 0 Then
            linesPerPage = 10
            pageTotal = Math.Ceiling(dbGridView.Rows.Count / (linesPerPage + 1))
            nNrOfPages = pageTotal
            ToolStripStatusLabel2.Text = "Număr de pagini: " & pageTotal
        Else

        End If
        ' ------ DRAWING THE HEADER OF LIST ------
        Dim DrawRectangle As New RectangleF(leftMargin, topMargin, 275, 40)
        ' NoClip lets text longer than its cell rectangle be drawn past the rectangle's edge
        ' instead of being cut off.
        Dim strFormat As StringFormat = New StringFormat(StringFormatFlags.NoClip)
        ' The Try covers all drawing, so the Finally block disposes the fonts and the format even
        ' if reading the settings or a grid cell throws.
        Try
        ' The company name is read from the private settings file on every page.
        Dim ReadConfig As New AppSettings(AppSettings.Config.PrivateFile)
        strFormat.Alignment = StringAlignment.Center
        ' With HotkeyPrefix None, an "&" in the text is drawn as written instead of being treated
        ' as a mnemonic marker.
        strFormat.HotkeyPrefix = System.Drawing.Text.HotkeyPrefix.None
        e.Graphics.DrawString(ReadConfig.GetSetting("Denumire"), contentFont0, Brushes.Black, DrawRectangle, strFormat)
        ' The outline uses the truncated integer rectangle; every coordinate here is a whole
        ' number, so truncation changes nothing.
        e.Graphics.DrawRectangle(System.Drawing.Pens.Black, System.Drawing.Rectangle.Truncate(DrawRectangle))

        ' The header band is 1000 units wide: 275 for the company name, 525 for the shaded title
        ' box and 200 for the page counter, ending at leftMargin + 1000.
        DrawRectangle = New RectangleF(leftMargin + 275, topMargin, 525, 40)
        e.Graphics.FillRectangle(Brushes.LightGray, System.Drawing.Rectangle.Truncate(DrawRectangle))
        e.Graphics.DrawRectangle(System.Drawing.Pens.Black, System.Drawing.Rectangle.Truncate(DrawRectangle))

        ' The title rectangle is 20 high and starts 5 below the band's top, which places the text
        ' inside the 40-unit band.
        DrawRectangle = New RectangleF(leftMargin + 275, topMargin + 5, 525, 20)
        e.Graphics.DrawString("Rezultate căutare avansată - proforme", contentFont, Brushes.Black, DrawRectangle, strFormat)

        DrawRectangle = New RectangleF(leftMargin + 800, topMargin, 200, 40)
        e.Graphics.DrawRectangle(System.Drawing.Pens.Black, System.Drawing.Rectangle.Truncate(DrawRectangle))

        DrawRectangle = New RectangleF(leftMargin + 800, topMargin + 10, 200, 20)
        ' pageCount is zero-based, so the first page of a three-page pass reads "Pagina 1 din 3".
        e.Graphics.DrawString("Pagina " & pageCount + 1 & " din " & pageTotal, contentFont1, Brushes.Black, DrawRectangle, strFormat)

        ' ------ DRAWING THE HEADER OF THE TABLE ------
        DrawRectangle = New RectangleF(leftMargin, topMargin + 40, 1000, 65)
        ' The table header runs from topMargin + 40 to topMargin + 105: a 20-high group row above
        ' a 45-high row of column titles, ending where the data rows begin.
        e.Graphics.FillRectangle(Brushes.LightGray, System.Drawing.Rectangle.Truncate(DrawRectangle))
        e.Graphics.DrawRectangle(System.Drawing.Pens.Black, System.Drawing.Rectangle.Truncate(DrawRectangle))

        ' Each group cell spans the columns below it: 0-130 covers the two invoice columns,
        ' 130-400 the three buyer columns and 400-1000 the nine product columns.
        DrawRectangle = New RectangleF(leftMargin, topMargin + 40, 130, 20)
        e.Graphics.DrawRectangle(System.Drawing.Pens.Black, System.Drawing.Rectangle.Truncate(DrawRectangle))
        DrawRectangle = New RectangleF(leftMargin, topMargin + 42, 130, 15)
        e.Graphics.DrawString("Identificare factură proformă", contentFont4, Brushes.Black, DrawRectangle, strFormat)
        DrawRectangle = New RectangleF(leftMargin + 130, topMargin + 40, 270, 20)
        e.Graphics.DrawRectangle(System.Drawing.Pens.Black, System.Drawing.Rectangle.Truncate(DrawRectangle))
        DrawRectangle = New RectangleF(leftMargin + 130, topMargin + 42, 270, 15)
        e.Graphics.DrawString("Identificare cumpărător", contentFont4, Brushes.Black, DrawRectangle, strFormat)
        DrawRectangle = New RectangleF(leftMargin + 400, topMargin + 40, 600, 20)
        e.Graphics.DrawRectangle(System.Drawing.Pens.Black, System.Drawing.Rectangle.Truncate(DrawRectangle))
        DrawRectangle = New RectangleF(leftMargin + 400, topMargin + 42, 600, 15)
        e.Graphics.DrawString("Detalii produs/serviciu", contentFont4, Brushes.Black, DrawRectangle, strFormat)

        ' The column x offsets and widths here must match those in the row grid and in the fill
        ' code below; each title sits in a 30-high rectangle 5 below its cell top, leaving room
        ' for two lines.
        DrawRectangle = New RectangleF(leftMargin, topMargin + 60, 60, 45)
        e.Graphics.DrawRectangle(System.Drawing.Pens.Black, System.Drawing.Rectangle.Truncate(DrawRectangle))
        DrawRectangle = New RectangleF(leftMargin, topMargin + 65, 60, 30)
        e.Graphics.DrawString("Număr proformă", contentFont4, Brushes.Black, DrawRectangle, strFormat)
        DrawRectangle = New RectangleF(leftMargin + 60, topMargin + 60, 70, 45)
        e.Graphics.DrawRectangle(System.Drawing.Pens.Black, System.Drawing.Rectangle.Truncate(DrawRectangle))
        DrawRectangle = New RectangleF(leftMargin + 60, topMargin + 65, 70, 30)
        e.Graphics.DrawString("Data proformă", contentFont4, Brushes.Black, DrawRectangle, strFormat)
        DrawRectangle = New RectangleF(leftMargin + 130, topMargin + 60, 130, 45)
        e.Graphics.DrawRectangle(System.Drawing.Pens.Black, System.Drawing.Rectangle.Truncate(DrawRectangle))
        DrawRectangle = New RectangleF(leftMargin + 130, topMargin + 65, 130, 30)
        e.Graphics.DrawString("Cumpărător", contentFont4, Brushes.Black, DrawRectangle, strFormat)
        DrawRectangle = New RectangleF(leftMargin + 260, topMargin + 60, 70, 45)
        e.Graphics.DrawRectangle(System.Drawing.Pens.Black, System.Drawing.Rectangle.Truncate(DrawRectangle))
        DrawRectangle = New RectangleF(leftMargin + 260, topMargin + 65, 70, 30)
        e.Graphics.DrawString("Nr. ordine Reg. Com.", contentFont4, Brushes.Black, DrawRectangle, strFormat)
        DrawRectangle = New RectangleF(leftMargin + 330, topMargin + 60, 70, 45)
        e.Graphics.DrawRectangle(System.Drawing.Pens.Black, System.Drawing.Rectangle.Truncate(DrawRectangle))
        DrawRectangle = New RectangleF(leftMargin + 330, topMargin + 65, 70, 30)
        e.Graphics.DrawString("CIF / CNP", contentFont4, Brushes.Black, DrawRectangle, strFormat)
        DrawRectangle = New RectangleF(leftMargin + 400, topMargin + 60, 140, 45)
        e.Graphics.DrawRectangle(System.Drawing.Pens.Black, System.Drawing.Rectangle.Truncate(DrawRectangle))
        DrawRectangle = New RectangleF(leftMargin + 400, topMargin + 65, 140, 30)
        e.Graphics.DrawString("Produs/serviciu", contentFont4, Brushes.Black, DrawRectangle, strFormat)
        DrawRectangle = New RectangleF(leftMargin + 540, topMargin + 60, 60, 45)
        e.Graphics.DrawRectangle(System.Drawing.Pens.Black, System.Drawing.Rectangle.Truncate(DrawRectangle))
        DrawRectangle = New RectangleF(leftMargin + 540, topMargin + 65, 60, 30)
        e.Graphics.DrawString("Unitate de măsură", contentFont4, Brushes.Black, DrawRectangle, strFormat)
        DrawRectangle = New RectangleF(leftMargin + 600, topMargin + 60, 50, 45)
        e.Graphics.DrawRectangle(System.Drawing.Pens.Black, System.Drawing.Rectangle.Truncate(DrawRectangle))
        DrawRectangle = New RectangleF(leftMargin + 600, topMargin + 65, 50, 30)
        e.Graphics.DrawString("Cant.", contentFont4, Brushes.Black, DrawRectangle, strFormat)
        DrawRectangle = New RectangleF(leftMargin + 650, topMargin + 60, 60, 45)
        e.Graphics.DrawRectangle(System.Drawing.Pens.Black, System.Drawing.Rectangle.Truncate(DrawRectangle))
        DrawRectangle = New RectangleF(leftMargin + 650, topMargin + 65, 60, 30)
        ' vbNewLine splits this title into two lines so it fits the 60-wide cell.
        e.Graphics.DrawString("Preţ unitar" & vbNewLine & "(fără TVA)", contentFont4, Brushes.Black, DrawRectangle, strFormat)
        DrawRectangle = New RectangleF(leftMargin + 710, topMargin + 60, 60, 45)
        e.Graphics.DrawRectangle(System.Drawing.Pens.Black, System.Drawing.Rectangle.Truncate(DrawRectangle))
        DrawRectangle = New RectangleF(leftMargin + 710, topMargin + 65, 60, 30)
        e.Graphics.DrawString("Valoare", contentFont4, Brushes.Black, DrawRectangle, strFormat)
        DrawRectangle = New RectangleF(leftMargin + 770, topMargin + 60, 60, 45)
        e.Graphics.DrawRectangle(System.Drawing.Pens.Black, System.Drawing.Rectangle.Truncate(DrawRectangle))
        DrawRectangle = New RectangleF(leftMargin + 770, topMargin + 65, 60, 30)
        e.Graphics.DrawString("Cotă TVA", contentFont4, Brushes.Black, DrawRectangle, strFormat)
        DrawRectangle = New RectangleF(leftMargin + 830, topMargin + 60, 60, 45)
        e.Graphics.DrawRectangle(System.Drawing.Pens.Black, System.Drawing.Rectangle.Truncate(DrawRectangle))
        DrawRectangle = New RectangleF(leftMargin + 830, topMargin + 65, 60, 30)
        e.Graphics.DrawString("Valoare TVA", contentFont4, Brushes.Black, DrawRectangle, strFormat)
        DrawRectangle = New RectangleF(leftMargin + 890, topMargin + 60, 50, 45)
        e.Graphics.DrawRectangle(System.Drawing.Pens.Black, System.Drawing.Rectangle.Truncate(DrawRectangle))
        DrawRectangle = New RectangleF(leftMargin + 890, topMargin + 65, 50, 30)
        e.Graphics.DrawString("Monedă", contentFont4, Brushes.Black, DrawRectangle, strFormat)
        DrawRectangle = New RectangleF(leftMargin + 940, topMargin + 60, 60, 45)
        e.Graphics.DrawRectangle(System.Drawing.Pens.Black, System.Drawing.Rectangle.Truncate(DrawRectangle))
        DrawRectangle = New RectangleF(leftMargin + 940, topMargin + 65, 60, 30)
        e.Graphics.DrawString("Echiv. LEI", contentFont4, Brushes.Black, DrawRectangle, strFormat)

        ' ------ DRAWING THE LINES ------
        For line = 0 To linesPerPage
            ' Row slot line starts at topMargin + 105 + line * 60; with 11 slots numbered 0 to 10,
            ' the last one ends at 35 + 105 + 660 = 800.
            ypos = CInt(topMargin + (line * 60) + 105)
            DrawRectangle = New RectangleF(leftMargin, ypos, 1000, 60)
            ' Outlines are drawn for every slot on each page, so a last page with few rows still
            ' shows the full empty grid.
            e.Graphics.DrawRectangle(System.Drawing.Pens.Black, System.Drawing.Rectangle.Truncate(DrawRectangle))
            DrawRectangle = New RectangleF(leftMargin, ypos, 60, 60)
            e.Graphics.DrawRectangle(System.Drawing.Pens.Black, System.Drawing.Rectangle.Truncate(DrawRectangle))
            DrawRectangle = New RectangleF(leftMargin + 60, ypos, 70, 60)
            e.Graphics.DrawRectangle(System.Drawing.Pens.Black, System.Drawing.Rectangle.Truncate(DrawRectangle))
            DrawRectangle = New RectangleF(leftMargin + 130, ypos, 130, 60)
            e.Graphics.DrawRectangle(System.Drawing.Pens.Black, System.Drawing.Rectangle.Truncate(DrawRectangle))
            DrawRectangle = New RectangleF(leftMargin + 260, ypos, 70, 60)
            e.Graphics.DrawRectangle(System.Drawing.Pens.Black, System.Drawing.Rectangle.Truncate(DrawRectangle))
            DrawRectangle = New RectangleF(leftMargin + 330, ypos, 70, 60)
            e.Graphics.DrawRectangle(System.Drawing.Pens.Black, System.Drawing.Rectangle.Truncate(DrawRectangle))
            DrawRectangle = New RectangleF(leftMargin + 400, ypos, 140, 60)
            e.Graphics.DrawRectangle(System.Drawing.Pens.Black, System.Drawing.Rectangle.Truncate(DrawRectangle))
            DrawRectangle = New RectangleF(leftMargin + 540, ypos, 60, 60)
            e.Graphics.DrawRectangle(System.Drawing.Pens.Black, System.Drawing.Rectangle.Truncate(DrawRectangle))
            DrawRectangle = New RectangleF(leftMargin + 600, ypos, 50, 60)
            e.Graphics.DrawRectangle(System.Drawing.Pens.Black, System.Drawing.Rectangle.Truncate(DrawRectangle))
            DrawRectangle = New RectangleF(leftMargin + 650, ypos, 60, 60)
            e.Graphics.DrawRectangle(System.Drawing.Pens.Black, System.Drawing.Rectangle.Truncate(DrawRectangle))
            DrawRectangle = New RectangleF(leftMargin + 710, ypos, 60, 60)
            e.Graphics.DrawRectangle(System.Drawing.Pens.Black, System.Drawing.Rectangle.Truncate(DrawRectangle))
            DrawRectangle = New RectangleF(leftMargin + 770, ypos, 60, 60)
            e.Graphics.DrawRectangle(System.Drawing.Pens.Black, System.Drawing.Rectangle.Truncate(DrawRectangle))
            DrawRectangle = New RectangleF(leftMargin + 830, ypos, 60, 60)
            e.Graphics.DrawRectangle(System.Drawing.Pens.Black, System.Drawing.Rectangle.Truncate(DrawRectangle))
            DrawRectangle = New RectangleF(leftMargin + 890, ypos, 50, 60)
            e.Graphics.DrawRectangle(System.Drawing.Pens.Black, System.Drawing.Rectangle.Truncate(DrawRectangle))
            DrawRectangle = New RectangleF(leftMargin + 940, ypos, 60, 60)
            e.Graphics.DrawRectangle(System.Drawing.Pens.Black, System.Drawing.Rectangle.Truncate(DrawRectangle))
        Next line

        ' ------ FILL PAGE DATA WITH VALUES ------
        If pageCount * (linesPerPage + 1) + i = dbGridView.Rows.Count + 1 Then
            ypos = CInt(topMargin + 105)
            ' Clearing pageCount and pageTotal ends the pass, so the next preview or print
            ' recomputes the page count from the grid.
            pageCount = 0
            pageTotal = 0
            i = 1
            e.HasMorePages = False
            Exit Sub
        Else
            ' The page's first row, at index pageCount * 11, is drawn before the loop; i then
            ' counts the further rows 1 to 10 on the same page.
            ypos = CInt(topMargin + 105)
            DrawRectangle = New RectangleF(leftMargin, ypos, 60, 60)
            ' Cells 0 to 13 map in order to the 14 columns from left to right; each value is
            ' turned into text with ToString and drawn in the 8-point regular font.
            content = dbGridView.Rows(pageCount * (linesPerPage + 1)).Cells(0).Value.ToString
            e.Graphics.DrawString(content, contentFont3, Brushes.Black, DrawRectangle, strFormat)
            DrawRectangle = New RectangleF(leftMargin + 60, ypos, 70, 60)
            content = dbGridView.Rows(pageCount * (linesPerPage + 1)).Cells(1).Value.ToString
            e.Graphics.DrawString(content, contentFont3, Brushes.Black, DrawRectangle, strFormat)
            DrawRectangle = New RectangleF(leftMargin + 130, ypos, 130, 60)
            content = dbGridView.Rows(pageCount * (linesPerPage + 1)).Cells(2).Value.ToString
            e.Graphics.DrawString(content, contentFont3, Brushes.Black, DrawRectangle, strFormat)
            DrawRectangle = New RectangleF(leftMargin + 260, ypos, 70, 60)
            content = dbGridView.Rows(pageCount * (linesPerPage + 1)).Cells(3).Value.ToString
            e.Graphics.DrawString(content, contentFont3, Brushes.Black, DrawRectangle, strFormat)
            DrawRectangle = New RectangleF(leftMargin + 330, ypos, 70, 60)
            content = dbGridView.Rows(pageCount * (linesPerPage + 1)).Cells(4).Value.ToString
            e.Graphics.DrawString(content, contentFont3, Brushes.Black, DrawRectangle, strFormat)
            DrawRectangle = New RectangleF(leftMargin + 400, ypos, 140, 60)
            content = dbGridView.Rows(pageCount * (linesPerPage + 1)).Cells(5).Value.ToString
            e.Graphics.DrawString(content, contentFont3, Brushes.Black, DrawRectangle, strFormat)
            DrawRectangle = New RectangleF(leftMargin + 540, ypos, 60, 60)
            content = dbGridView.Rows(pageCount * (linesPerPage + 1)).Cells(6).Value.ToString
            e.Graphics.DrawString(content, contentFont3, Brushes.Black, DrawRectangle, strFormat)
            DrawRectangle = New RectangleF(leftMargin + 600, ypos, 50, 60)
            content = dbGridView.Rows(pageCount * (linesPerPage + 1)).Cells(7).Value.ToString
            e.Graphics.DrawString(content, contentFont3, Brushes.Black, DrawRectangle, strFormat)
            DrawRectangle = New RectangleF(leftMargin + 650, ypos, 60, 60)
            content = dbGridView.Rows(pageCount * (linesPerPage + 1)).Cells(8).Value.ToString
            e.Graphics.DrawString(content, contentFont3, Brushes.Black, DrawRectangle, strFormat)
            DrawRectangle = New RectangleF(leftMargin + 710, ypos, 60, 60)
            content = dbGridView.Rows(pageCount * (linesPerPage + 1)).Cells(9).Value.ToString
            e.Graphics.DrawString(content, contentFont3, Brushes.Black, DrawRectangle, strFormat)
            DrawRectangle = New RectangleF(leftMargin + 770, ypos, 60, 60)
            content = dbGridView.Rows(pageCount * (linesPerPage + 1)).Cells(10).Value.ToString
            e.Graphics.DrawString(content, contentFont3, Brushes.Black, DrawRectangle, strFormat)
            DrawRectangle = New RectangleF(leftMargin + 830, ypos, 60, 60)
            content = dbGridView.Rows(pageCount * (linesPerPage + 1)).Cells(11).Value.ToString
            e.Graphics.DrawString(content, contentFont3, Brushes.Black, DrawRectangle, strFormat)
            DrawRectangle = New RectangleF(leftMargin + 890, ypos, 50, 60)
            content = dbGridView.Rows(pageCount * (linesPerPage + 1)).Cells(12).Value.ToString
            e.Graphics.DrawString(content, contentFont3, Brushes.Black, DrawRectangle, strFormat)
            DrawRectangle = New RectangleF(leftMargin + 940, ypos, 60, 60)
            content = dbGridView.Rows(pageCount * (linesPerPage + 1)).Cells(13).Value.ToString
            e.Graphics.DrawString(content, contentFont3, Brushes.Black, DrawRectangle, strFormat)
            ' With 25 rows, page 0 draws rows 0-10 and page 1 draws rows 11-21. On page 2, row 22
            ' is drawn first, then i = 1 and 2 draw rows 23 and 24, and at i = 3 the index 22 + 3
            ' equals 25, which ends the pass.
            While i <= linesPerPage
                ' The index pageCount * 11 + i equals Rows.Count only once the last row has been
                ' drawn, so reaching it on a partial page ends the pass there.
                If (pageCount * (linesPerPage + 1) + i = dbGridView.Rows.Count) Then
                    ypos = CInt(topMargin + (i * 60) + 105)
                    pageCount = 0
                    pageTotal = 0
                    i = 1
                    e.HasMorePages = False
                    Exit Sub
                Else
                    ypos = CInt(topMargin + (i * 60) + 105)
                    DrawRectangle = New RectangleF(leftMargin, ypos, 60, 60)
                    content = dbGridView.Rows(pageCount * (linesPerPage + 1) + i).Cells(0).Value.ToString
                    e.Graphics.DrawString(content, contentFont3, Brushes.Black, DrawRectangle, strFormat)
                    DrawRectangle = New RectangleF(leftMargin + 60, ypos, 70, 60)
                    content = dbGridView.Rows(pageCount * (linesPerPage + 1) + i).Cells(1).Value.ToString
                    e.Graphics.DrawString(content, contentFont3, Brushes.Black, DrawRectangle, strFormat)
                    DrawRectangle = New RectangleF(leftMargin + 130, ypos, 130, 60)
                    content = dbGridView.Rows(pageCount * (linesPerPage + 1) + i).Cells(2).Value.ToString
                    e.Graphics.DrawString(content, contentFont3, Brushes.Black, DrawRectangle, strFormat)
                    DrawRectangle = New RectangleF(leftMargin + 260, ypos, 70, 60)
                    content = dbGridView.Rows(pageCount * (linesPerPage + 1) + i).Cells(3).Value.ToString
                    e.Graphics.DrawString(content, contentFont3, Brushes.Black, DrawRectangle, strFormat)
                    DrawRectangle = New RectangleF(leftMargin + 330, ypos, 70, 60)
                    content = dbGridView.Rows(pageCount * (linesPerPage + 1) + i).Cells(4).Value.ToString
                    e.Graphics.DrawString(content, contentFont3, Brushes.Black, DrawRectangle, strFormat)
                    DrawRectangle = New RectangleF(leftMargin + 400, ypos, 140, 60)
                    content = dbGridView.Rows(pageCount * (linesPerPage + 1) + i).Cells(5).Value.ToString
                    e.Graphics.DrawString(content, contentFont3, Brushes.Black, DrawRectangle, strFormat)
                    DrawRectangle = New RectangleF(leftMargin + 540, ypos, 60, 60)
                    content = dbGridView.Rows(pageCount * (linesPerPage + 1) + i).Cells(6).Value.ToString
                    e.Graphics.DrawString(content, contentFont3, Brushes.Black, DrawRectangle, strFormat)
                    DrawRectangle = New RectangleF(leftMargin + 600, ypos, 50, 60)
                    content = dbGridView.Rows(pageCount * (linesPerPage + 1) + i).Cells(7).Value.ToString
                    e.Graphics.DrawString(content, contentFont3, Brushes.Black, DrawRectangle, strFormat)
                    DrawRectangle = New RectangleF(leftMargin + 650, ypos, 60, 60)
                    content = dbGridView.Rows(pageCount * (linesPerPage + 1) + i).Cells(8).Value.ToString
                    e.Graphics.DrawString(content, contentFont3, Brushes.Black, DrawRectangle, strFormat)
                    DrawRectangle = New RectangleF(leftMargin + 710, ypos, 60, 60)
                    content = dbGridView.Rows(pageCount * (linesPerPage + 1) + i).Cells(9).Value.ToString
                    e.Graphics.DrawString(content, contentFont3, Brushes.Black, DrawRectangle, strFormat)
                    DrawRectangle = New RectangleF(leftMargin + 770, ypos, 60, 60)
                    content = dbGridView.Rows(pageCount * (linesPerPage + 1) + i).Cells(10).Value.ToString
                    e.Graphics.DrawString(content, contentFont3, Brushes.Black, DrawRectangle, strFormat)
                    DrawRectangle = New RectangleF(leftMargin + 830, ypos, 60, 60)
                    content = dbGridView.Rows(pageCount * (linesPerPage + 1) + i).Cells(11).Value.ToString
                    e.Graphics.DrawString(content, contentFont3, Brushes.Black, DrawRectangle, strFormat)
                    DrawRectangle = New RectangleF(leftMargin + 890, ypos, 50, 60)
                    content = dbGridView.Rows(pageCount * (linesPerPage + 1) + i).Cells(12).Value.ToString
                    e.Graphics.DrawString(content, contentFont3, Brushes.Black, DrawRectangle, strFormat)
                    DrawRectangle = New RectangleF(leftMargin + 940, ypos, 60, 60)
                    content = dbGridView.Rows(pageCount * (linesPerPage + 1) + i).Cells(13).Value.ToString
                    e.Graphics.DrawString(content, contentFont3, Brushes.Black, DrawRectangle, strFormat)
                    ' Once i passes linesPerPage the loop exits with a full page of 11 rows drawn.
                    i += 1
                End If
            End While
            ' A full page has been drawn, so the counter moves on, and the comparison below
            ' decides whether the print system asks for another page.
            pageCount += 1
            ' With exactly 22 rows and pageTotal 2, page 1 fills rows 11-21, pageCount becomes 2
            ' and the test fails, so the pass ends here instead of inside the loop.
            If pageCount < pageTotal Then
                e.HasMorePages = True
            Else
                pageCount = 0
                pageTotal = 0
                i = 1
                ' HasMorePages False marks this page as the last, so no further PrintPage call
                ' follows in this pass.
                e.HasMorePages = False
            End If
        End If
        Finally
            ' Because the fonts and the string format are created per page, they are released
            ' after each page whichever exit was taken; an Exit Sub inside the Try still runs this
            ' block.
            contentFont.Dispose()
            contentFont0.Dispose()
            contentFont1.Dispose()
            contentFont2.Dispose()
            contentFont3.Dispose()
            contentFont4.Dispose()
            strFormat.Dispose()
        End Try
    End Sub
End Class
