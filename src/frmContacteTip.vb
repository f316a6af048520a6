''' <summary>
''' Shows a landscape print preview of the contacts grid on frmContacte and prints it, drawing every
''' page by hand in the PrintPage handler. Load points dbGridView at that grid, and both the preview
''' control and the Print button drive PrintDocument1, whose PrintPage handler runs once per page
''' and keeps its position in pageCount and pageTotal between calls. Each page holds up to 11 grid
''' rows under a banner with the company name, the title and "Pagina x din y". When the last page is
''' drawn both counters go back to 0, so the next preview or print pass starts over. The page count
''' is also copied to nNrOfPages, which the toolbar buttons use to keep DisplayPage, the zero-based
''' page shown in the preview, in range.
''' </summary>
Public Class frmContacteTip

    ''' <summary>
    ''' Zero-based index of the page PrintPage is drawing; it persists across PrintPage calls and is
    ''' reset to 0 when a pass ends.
    ''' </summary>
    Private pageCount As Integer
    ''' <summary>
    ''' Page count of the current pass; 0 means no pass is under way, which makes the next PrintPage
    ''' call recompute it.
    ''' </summary>
    Private pageTotal As Integer
    ''' <summary>
    ''' Zero-based page shown in the preview; the status label shows it plus one.
    ''' </summary>
    Private DisplayPage As Integer
    ''' <summary>
    ''' Copy of pageTotal that survives the end-of-pass reset, so the navigation buttons still know
    ''' the page count afterwards.
    ''' </summary>
    Private nNrOfPages As Integer
    ''' <summary>
    ''' Set to 10 in PrintPage, but a page holds linesPerPage + 1 = 11 rows: the row drawn before
    ''' the loop plus k = 1 to 10.
    ''' </summary>
    Private linesPerPage As Integer
    ''' <summary>
    ''' The grid whose rows are printed; Load must set it before any page is drawn, because
    ''' PrintPage reads it on every call.
    ''' </summary>
    Private dbGridView As DataGridView

    Private Sub frmContacteTip_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Disposing here releases the form together with its print components when the window
        ' closes.
        Me.Dispose()
    End Sub

    Private Sub frmContacteTip_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ' This is the live grid on the frmContacte form, so whatever it holds when a page is
        ' rendered is what gets printed.
        dbGridView = frmContacte.DataGridView1
        PrintPreviewControl1.Zoom = 1
        ToolStripStatusLabel3.Text = "Zoom: 100%"
        ToolStripStatusLabel1.Text = "Pagina curentă: 1"
        ' The layout is 35 + 1000 hundredths of an inch wide (10.35 in), which does not fit across
        ' a portrait letter or A4 sheet.
        PrintDocument1.DefaultPageSettings.Landscape = True
        ' The document name is the page count PrintPage will compute, rows divided by 11 and
        ' rounded up, e.g. 25 rows give "3".
        PrintDocument1.DocumentName = CInt(Math.Ceiling(dbGridView.Rows.Count / 11))
    End Sub

    Private Sub frmContacteTip_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        ' Each of the three status labels gets 205/640 of the form width, e.g. 205 px each on a
        ' 640 px wide form, leaving 25 px spare.
        ToolStripStatusLabel1.Width = Me.Width * 205 / 640
        ToolStripStatusLabel2.Width = Me.Width * 205 / 640
        ToolStripStatusLabel3.Width = Me.Width * 205 / 640
    End Sub

    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        ' PrintPage ignores any print range and always starts at row 0, so print-to-file,
        ' selection and page-range choices are turned off.
        PrintDialog1.AllowPrintToFile = False
        PrintDialog1.AllowSelection = False
        PrintDialog1.AllowSomePages = False
        PrintDialog1.Document = PrintDocument1
        If PrintDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            PrintDocument1.PrinterSettings = PrintDialog1.PrinterSettings
            ' Landscape is set again after the dialog's printer settings are applied, so the
            ' printout keeps the orientation the layout is drawn for.
            PrintDocument1.DefaultPageSettings.Landscape = True
            ' Mono's preview control leaves its own controller on the document, so printing goes
            ' through the program's standard one and the document is handed back to the preview.
            PrintDocument1.PrintController = New ControlerTiparire
            ' Print raises PrintPage until HasMorePages is False. Because the handler resets
            ' pageCount and pageTotal at the end of each pass, this run starts at page 1 even
            ' after the preview has rendered.
            PrintDocument1.Print()
            PrintPreviewControl1.Document = PrintDocument1
        End If
    End Sub

    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        ' Jumps back to the first page and keeps DisplayPage in step with the control.
        PrintPreviewControl1.StartPage = 0
        DisplayPage = 0
        ToolStripStatusLabel1.Text = "Pagina curentă: 1"
    End Sub

    Private Sub ToolStripButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton3.Click
        ' Page 0 is the lower bound, so this button does nothing on the first page.
        If DisplayPage = 0 Then Exit Sub
        DisplayPage = DisplayPage - 1
        PrintPreviewControl1.StartPage = DisplayPage
        ToolStripStatusLabel1.Text = "Pagina curentă: " & DisplayPage + 1
    End Sub
    
    Private Sub ToolStripButton4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton4.Click
        ' nNrOfPages stays 0 until PrintPage has run once, so before the preview is rendered this
        ' test (0 >= -1) blocks moving forward.
        If DisplayPage >= nNrOfPages - 1 Then Exit Sub
        DisplayPage = DisplayPage + 1
        PrintPreviewControl1.StartPage = DisplayPage
        ToolStripStatusLabel1.Text = "Pagina curentă: " & DisplayPage + 1
    End Sub
    
    Private Sub ToolStripButton5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton5.Click
        ' Skipped while the page count is unknown (0), so StartPage is never set to -1.
        If nNrOfPages > 0 Then
            PrintPreviewControl1.StartPage = nNrOfPages - 1
            DisplayPage = nNrOfPages - 1
            ToolStripStatusLabel1.Text = "Pagina curentă: " & DisplayPage + 1
        End If
    End Sub

    Private Sub LătimeaPaginiiToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LătimeaPaginiiToolStripMenuItem.Click
        ' Auto zoom fits the page to the control, so no percentage can be shown.
        PrintPreviewControl1.AutoZoom = True
        ToolStripStatusLabel3.Text = "Zoom: Auto"
    End Sub

    Private Sub ToolStripMenuItem6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem6.Click
        ' In the WinForms preview control, assigning Zoom turns AutoZoom off, so each of these
        ' items also leaves the auto-fit mode.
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
        ' Opens the printing topic of the program's compiled help file.
        Help.ShowHelp(Me, "ixmelia.chm", HelpNavigator.Topic, "Tiparirea.htm")
    End Sub

    Private Sub ToolStripButton7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton7.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Draws one page, in hundredths of an inch: the banner, the column header row and 11 empty row
    ''' boxes, then fills rows from the grid starting at row pageCount * 11. It stops early and ends
    ''' the job as soon as the next row index would reach the grid's row count.
    ''' </summary>
    Private Sub PrintDocument1_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument1.PrintPage

        Dim iLineOffset As Single = 35       ' 1/100 inch
        Dim rVerticalOffset As Single = 35   ' 1/100 inch
        Dim sValue As String = ""   ' Valoare cuvinte
        Dim i As Integer
        Dim j As Integer
        Dim k As Integer = 1        ' Linie
        Dim fntBigBold As New Font("Arial", 14, FontStyle.Bold, GraphicsUnit.Point)   ' Titluri
        Dim fntTitleBold As New Font("Arial", 11, FontStyle.Bold, GraphicsUnit.Point) ' Subtitluri
        Dim fntTitle As New Font("Arial", 10, FontStyle.Regular, GraphicsUnit.Point)  ' Titluri
        Dim fntText As New Font("Arial", 9, FontStyle.Regular, GraphicsUnit.Point)    ' Cuvinte
        Dim rv As RectangleF

        ' A zero pageTotal marks the first page of a new pass, so the page count is recomputed
        ' from the current grid.
        If pageTotal = 0 Then
            ' Numarul de pagini
            linesPerPage = 10
            ' Rows per page is linesPerPage + 1 = 11, e.g. 25 rows give Ceiling(25 / 11) =
            ' Ceiling(2.27) = 3 pages.
            pageTotal = Math.Ceiling(dbGridView.Rows.Count / (linesPerPage + 1))
            ' Kept separately because pageTotal is cleared when the pass ends.
            nNrOfPages = pageTotal
            ToolStripStatusLabel2.Text = "Număr de pagini: " & pageTotal
        End If

        ' Header compania
        rv = New RectangleF(iLineOffset, rVerticalOffset, 275, 40)
        ' Text is centred in each cell rectangle, and NoClip lets long values run past the cell
        ' instead of being cut off.
        Dim sf As StringFormat = New StringFormat(StringFormatFlags.NoClip)
        ' The company name is read from the private settings file on every page, under the key
        ' Denumire.
        Dim setting As New ixmeLia.AppSettings(AppSettings.Config.PrivateFile)
        sf.Alignment = StringAlignment.Center
        ' With no hotkey prefix, an '&' in the data is printed as-is rather than being turned into
        ' an underline.
        sf.HotkeyPrefix = Drawing.Text.HotkeyPrefix.None
        e.Graphics.DrawString(setting.GetSetting("Denumire"), fntTitleBold, Brushes.Black, rv, sf)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rv))

        ' Header title
        rv = New RectangleF(iLineOffset + 275, rVerticalOffset, 525, 40)
        ' The banner is 275 + 525 + 200 = 1000 wide, the same width as the table below it.
        e.Graphics.FillRectangle(Brushes.LightGray, Rectangle.Truncate(rv))
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rv))
        rv = New RectangleF(iLineOffset + 275, rVerticalOffset + 5, 525, 20)
        e.Graphics.DrawString("Listă contacte", fntBigBold, Brushes.Black, rv, sf)

        ' Header numar pagina
        rv = New RectangleF(iLineOffset + 800, rVerticalOffset, 200, 40)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rv))
        rv = New RectangleF(iLineOffset + 800, rVerticalOffset + 10, 200, 20)
        ' pageCount is zero-based, hence the + 1, e.g. "Pagina 3 din 3" on the last page of a
        ' 25-row grid.
        e.Graphics.DrawString("Pagina " & pageCount + 1 & " din " & pageTotal, fntTitle, Brushes.Black, rv, sf)

        ' Header table
        rv = New RectangleF(iLineOffset, rVerticalOffset + 40, 1000, 45)
        ' The column header row starts at y = 75, just under the 40-high banner, and is 45 high,
        ' ending at y = 120, where the first data row begins (rVerticalOffset + 85).
        e.Graphics.FillRectangle(Brushes.LightGray, Rectangle.Truncate(rv))
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rv))

        ' Header 1 cell Numele şi prenumele
        rv = New RectangleF(iLineOffset, rVerticalOffset + 40, 150, 45)
        ' The column widths 150, 100, 100, 75, 75, 75, 75, 100, 150 and 100 add up to the 1000
        ' width of the header row.
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rv))
        rv = New RectangleF(iLineOffset, rVerticalOffset + 40 + 5, 150, 40)
        e.Graphics.DrawString("Numele şi prenumele", fntTitle, Brushes.Black, rv, sf)
        ' Header 1 cell Funcţia
        rv = New RectangleF(iLineOffset + 150, rVerticalOffset + 40, 100, 45)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rv))
        rv = New RectangleF(iLineOffset + 150, rVerticalOffset + 40 + 5, 100, 40)
        e.Graphics.DrawString("Funcţia", fntTitle, Brushes.Black, rv, sf)
        ' Header 1 cell Firma
        rv = New RectangleF(iLineOffset + 250, rVerticalOffset + 40, 100, 45)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rv))
        rv = New RectangleF(iLineOffset + 250, rVerticalOffset + 40 + 5, 100, 40)
        e.Graphics.DrawString("Firma", fntTitle, Brushes.Black, rv, sf)
        ' Header 1 cell Telefon firmă
        rv = New RectangleF(iLineOffset + 350, rVerticalOffset + 40, 75, 45)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rv))
        rv = New RectangleF(iLineOffset + 350, rVerticalOffset + 40 + 5, 75, 40)
        e.Graphics.DrawString("Telefon firmă", fntTitle, Brushes.Black, rv, sf)
        ' Header 1 cell Telefon Acasă
        rv = New RectangleF(iLineOffset + 425, rVerticalOffset + 40, 75, 45)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rv))
        rv = New RectangleF(iLineOffset + 425, rVerticalOffset + 40 + 5, 75, 45)
        e.Graphics.DrawString("Telefon acasă", fntTitle, Brushes.Black, rv, sf)
        ' Header 1 cell Telefon mobil
        rv = New RectangleF(iLineOffset + 500, rVerticalOffset + 40, 75, 45)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rv))
        rv = New RectangleF(iLineOffset + 500, rVerticalOffset + 40 + 5, 75, 40)
        e.Graphics.DrawString("Telefon mobil", fntTitle, Brushes.Black, rv, sf)
        ' Header 1 cell Fax
        rv = New RectangleF(iLineOffset + 575, rVerticalOffset + 40, 75, 45)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rv))
        rv = New RectangleF(iLineOffset + 575, rVerticalOffset + 40 + 5, 75, 40)
        e.Graphics.DrawString("Fax", fntTitle, Brushes.Black, rv, sf)
        ' Header 1 cell E-mail
        rv = New RectangleF(iLineOffset + 650, rVerticalOffset + 40, 100, 45)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rv))
        rv = New RectangleF(iLineOffset + 650, rVerticalOffset + 40 + 5, 100, 40)
        e.Graphics.DrawString("E-mail", fntTitle, Brushes.Black, rv, sf)
        ' Header 1 cell Adresa
        rv = New RectangleF(iLineOffset + 750, rVerticalOffset + 40, 150, 45)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rv))
        rv = New RectangleF(iLineOffset + 750, rVerticalOffset + 40 + 5, 150, 40)
        e.Graphics.DrawString("Adresa", fntTitle, Brushes.Black, rv, sf)
        ' Header 1 cell Observaţii
        rv = New RectangleF(iLineOffset + 900, rVerticalOffset + 40, 100, 45)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rv))
        rv = New RectangleF(iLineOffset + 900, rVerticalOffset + 40 + 5, 100, 40)
        e.Graphics.DrawString("Observaţii", fntTitle, Brushes.Black, rv, sf)

        ' Casete goale
        For j = 0 To linesPerPage
            ' Table
            i = rVerticalOffset + (j * 60) + 85
            ' Table main dreptunghi
            rv = New RectangleF(iLineOffset, i, 1000, 60)
            ' Boxes for all 11 rows (j = 0 to 10) are drawn before any data, so a short last page
            ' still shows a full grid. Row j spans y = 120 + 60j to 180 + 60j, e.g. 720 to 780 for
            ' the last row.
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rv))
            ' Table 1 cell dreptunghi Numele şi prenumele
            rv = New RectangleF(iLineOffset, i, 150, 60)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rv))
            ' Table 2 cell dreptunghi  Funcţia
            rv = New RectangleF(iLineOffset + 150, i, 100, 60)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rv))
            ' Table 2 cell dreptunghi Firma
            rv = New RectangleF(iLineOffset + 250, i, 100, 60)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rv))
            ' Table 3 cell dreptunghi Telefon firmă
            rv = New RectangleF(iLineOffset + 350, i, 75, 60)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rv))
            ' Table 4 cell dreptunghi Telefon Acasă
            rv = New RectangleF(iLineOffset + 425, i, 75, 60)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rv))
            ' Table 5 cell dreptunghi Telefon mobil
            rv = New RectangleF(iLineOffset + 500, i, 75, 60)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rv))
            ' Table 6 cell dreptunghi Fax
            rv = New RectangleF(iLineOffset + 575, i, 75, 60)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rv))
            ' Table 7 cell dreptunghi E-mail
            rv = New RectangleF(iLineOffset + 650, i, 100, 60)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rv))
            ' Table 8 cell dreptunghi Adresa
            rv = New RectangleF(iLineOffset + 750, i, 150, 60)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rv))
            ' Table 9 cell dreptunghi Observaţii
            rv = New RectangleF(iLineOffset + 900, i, 100, 60)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rv))
        Next j

        ' With k = 1, this holds when pageCount * 11 equals the row count, i.e. no rows are left
        ' for this page. With an empty grid it holds on page 0, so the page shows only headers and
        ' empty boxes.
        If ((pageCount * (linesPerPage + 1)) + k) = (dbGridView.Rows.Count + 1) Then
            pageCount = 0
            pageTotal = 0
            k = 1
            e.HasMorePages = False
            ' The fonts and the string format are passed to DisposeAll on each of the handler's
            ' three exits.
            DisposeAll(fntBigBold, fntTitleBold, fntTitle, fntText, sf)
            Exit Sub
        End If

        ' Table main dreptunghi
        i = rVerticalOffset + 85
        ' Table 1 cell dreptunghi Numele şi prenumele
        rv = New RectangleF(iLineOffset, i, 150, 60)
        ' Procesare valoare string
        sValue = dbGridView.Rows(pageCount * linesPerPage + pageCount).Cells(1).Value.ToString
        ' The row index pageCount * linesPerPage + pageCount equals pageCount * 11, the first row
        ' of this page (the loop's formula with k = 0), e.g. row 22 on the third page. Grid
        ' columns 1 to 9 and 11 are printed; columns 0 and 10 are not.
        e.Graphics.DrawString(sValue, fntText, Brushes.Black, rv, sf)
        ' Table 2 cell dreptunghi  Funcţia
        rv = New RectangleF(iLineOffset + 150, i, 100, 60)
        ' Procesare valoare string
        sValue = dbGridView.Rows(pageCount * linesPerPage + pageCount).Cells(2).Value.ToString
        e.Graphics.DrawString(sValue, fntText, Brushes.Black, rv, sf)
        ' Table 2 cell dreptunghi Firma
        rv = New RectangleF(iLineOffset + 250, i, 100, 60)
        ' Procesare valoare string
        sValue = dbGridView.Rows(pageCount * linesPerPage + pageCount).Cells(3).Value.ToString
        e.Graphics.DrawString(sValue, fntText, Brushes.Black, rv, sf)
        ' Table 3 cell dreptunghi Telefon firmă
        rv = New RectangleF(iLineOffset + 350, i, 75, 60)
        ' Procesare valoare string
        sValue = dbGridView.Rows(pageCount * linesPerPage + pageCount).Cells(4).Value.ToString
        e.Graphics.DrawString(sValue, fntText, Brushes.Black, rv, sf)
        ' Table 4 cell dreptunghi Telefon Acasă
        rv = New RectangleF(iLineOffset + 425, i, 75, 60)
        ' Procesare valoare string
        sValue = dbGridView.Rows(pageCount * linesPerPage + pageCount).Cells(5).Value.ToString
        e.Graphics.DrawString(sValue, fntText, Brushes.Black, rv, sf)
        ' Table 5 cell dreptunghi Telefon Mobil
        rv = New RectangleF(iLineOffset + 500, i, 75, 60)
        ' Procesare valoare string
        sValue = dbGridView.Rows(pageCount * linesPerPage + pageCount).Cells(6).Value.ToString
        e.Graphics.DrawString(sValue, fntText, Brushes.Black, rv, sf)
        ' Table 6 cell dreptunghi Fax
        rv = New RectangleF(iLineOffset + 575, i, 75, 60)
        ' Procesare valoare string
        sValue = dbGridView.Rows(pageCount * linesPerPage + pageCount).Cells(7).Value.ToString
        e.Graphics.DrawString(sValue, fntText, Brushes.Black, rv, sf)
        ' Table 7 cell dreptunghi E- mail
        rv = New RectangleF(iLineOffset + 650, i, 100, 60)
        ' Procesare valoare string
        sValue = dbGridView.Rows(pageCount * linesPerPage + pageCount).Cells(8).Value.ToString
        e.Graphics.DrawString(sValue, fntText, Brushes.Black, rv, sf)
        ' Table 8 cell dreptunghi Adresa
        rv = New RectangleF(iLineOffset + 750, i, 150, 60)
        ' Procesare valoare string
        sValue = dbGridView.Rows(pageCount * linesPerPage + pageCount).Cells(9).Value.ToString
        e.Graphics.DrawString(sValue, fntText, Brushes.Black, rv, sf)
        ' Table 9 cell dreptunghi Observaţii
        rv = New RectangleF(iLineOffset + 900, i, 100, 60)
        ' Procesare valoare string
        sValue = dbGridView.Rows(pageCount * linesPerPage + pageCount).Cells(11).Value.ToString
        ' The Observaţii column is filled from grid column 11, skipping column 10.
        e.Graphics.DrawString(sValue, fntText, Brushes.Black, rv, sf)

        ' Fills the remaining 10 rows of the page, row k sitting at y = 120 + 60k inside the boxes
        ' drawn above.
        For k = 1 To linesPerPage
            ' Ends the job when the next row index would equal the row count. For example, with 25
            ' rows on the third page (pageCount = 2), rows 22, 23 and 24 are drawn, and at k = 3
            ' the test 22 + 3 = 25 matches.
            If ((pageCount * (linesPerPage + 1)) + k) = (dbGridView.Rows.Count) Then
                pageCount = 0
                pageTotal = 0
                k = 1
                e.HasMorePages = False
                DisposeAll(fntBigBold, fntTitleBold, fntTitle, fntText, sf)
                Exit Sub
            End If
            ' Table main dreptunghi
            i = rVerticalOffset + (k * 60) + 85
            ' Table 1 cell dreptunghi Numele şi prenumele
            rv = New RectangleF(iLineOffset, i, 150, 60)
            ' Procesare valoare string
            sValue = dbGridView.Rows((pageCount * (linesPerPage + 1)) + k).Cells(1).Value.ToString
            ' The source row is pageCount * 11 + k, so successive pages continue where the
            ' previous one stopped without overlap.
            e.Graphics.DrawString(sValue, fntText, Brushes.Black, rv, sf)
            ' Table 2 cell dreptunghi  Funcţia
            rv = New RectangleF(iLineOffset + 150, i, 100, 60)
            ' Procesare valoare string
            sValue = dbGridView.Rows((pageCount * (linesPerPage + 1)) + k).Cells(2).Value.ToString
            e.Graphics.DrawString(sValue, fntText, Brushes.Black, rv, sf)
            ' Table 2 cell dreptunghi Firma
            rv = New RectangleF(iLineOffset + 250, i, 100, 60)
            ' Procesare valoare string
            sValue = dbGridView.Rows((pageCount * (linesPerPage + 1)) + k).Cells(3).Value.ToString
            e.Graphics.DrawString(sValue, fntText, Brushes.Black, rv, sf)
            ' Table 3 cell dreptunghi Telefon firmă
            rv = New RectangleF(iLineOffset + 350, i, 75, 60)
            ' Procesare valoare string
            sValue = dbGridView.Rows((pageCount * (linesPerPage + 1)) + k).Cells(4).Value.ToString
            e.Graphics.DrawString(sValue, fntText, Brushes.Black, rv, sf)
            ' Table 4 cell dreptunghi Telefon Acasă
            rv = New RectangleF(iLineOffset + 425, i, 75, 60)
            ' Procesare valoare string
            sValue = dbGridView.Rows((pageCount * (linesPerPage + 1)) + k).Cells(5).Value.ToString
            e.Graphics.DrawString(sValue, fntText, Brushes.Black, rv, sf)
            ' Table 5 cell dreptunghi Telefon Mobil
            rv = New RectangleF(iLineOffset + 500, i, 75, 60)
            ' Procesare valoare string
            sValue = dbGridView.Rows((pageCount * (linesPerPage + 1)) + k).Cells(6).Value.ToString
            e.Graphics.DrawString(sValue, fntText, Brushes.Black, rv, sf)
            ' Table 6 cell dreptunghi Fax
            rv = New RectangleF(iLineOffset + 575, i, 75, 60)
            ' Procesare valoare string
            sValue = dbGridView.Rows((pageCount * (linesPerPage + 1)) + k).Cells(7).Value.ToString
            e.Graphics.DrawString(sValue, fntText, Brushes.Black, rv, sf)
            ' Table 7 cell dreptunghi E- mail
            rv = New RectangleF(iLineOffset + 650, i, 100, 60)
            ' Procesare valoare string
            sValue = dbGridView.Rows((pageCount * (linesPerPage + 1)) + k).Cells(8).Value.ToString
            e.Graphics.DrawString(sValue, fntText, Brushes.Black, rv, sf)
            ' Table 8 cell dreptunghi Adresa
            rv = New RectangleF(iLineOffset + 750, i, 150, 60)
            ' Procesare valoare string
            sValue = dbGridView.Rows((pageCount * (linesPerPage + 1)) + k).Cells(9).Value.ToString
            e.Graphics.DrawString(sValue, fntText, Brushes.Black, rv, sf)
            ' Table 9 cell dreptunghi Observaţii
            rv = New RectangleF(iLineOffset + 900, i, 100, 60)
            ' Procesare valoare string
            sValue = dbGridView.Rows((pageCount * (linesPerPage + 1)) + k).Cells(11).Value.ToString
            e.Graphics.DrawString(sValue, fntText, Brushes.Black, rv, sf)
        Next k

        ' Reached only when all 11 rows of the page were filled, so the pass moves on to the next
        ' page.
        pageCount = pageCount + 1
        ' Asks for another PrintPage call while pages remain, e.g. after the first or second page
        ' of a 3-page grid.
        If pageCount < pageTotal Then
            e.HasMorePages = True
        Else
            ' An exactly full last page (a multiple of 11 rows) ends here; clearing both counters
            ' makes the next pass start at page 1 and recount the rows.
            pageCount = 0
            pageTotal = 0
            k = 1
            e.HasMorePages = False
        End If
        ' Disposal happens after every page, since the fonts and format are created again on each
        ' call.
        DisposeAll(fntBigBold, fntTitleBold, fntTitle, fntText, sf)
    End Sub

End Class
