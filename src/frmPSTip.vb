''' <summary>
''' Previews and prints the product/service list held in frmPS's DataGridView1. Each page gets a
''' titled header, a caption row and a 31-row ruled grid. Load takes the grid reference, and
''' PrintDocument1_PrintPage is then called once per page by the preview control or by Print. That
''' handler keeps pageCount and pageTotal as state across calls and resets both to zero after the
''' last page, so a later pass starts again from page one. The toolbar buttons move the preview's
''' StartPage within nNrOfPages, which PrintPage fills in, and the menu items set the zoom.
''' </summary>
Public Class frmPSTip

    'private variables
    Private pageCount As Integer
    ''' <summary>
    ''' Zero means the page count is still to be computed; PrintPage sets it at the start of a pass
    ''' and clears it, together with the zero-based pageCount, after the last page.
    ''' </summary>
    Private pageTotal As Integer
    ''' <summary>
    ''' Zero-based page shown in the preview; the status label shows it plus one.
    ''' </summary>
    Private DisplayPage As Integer
    ''' <summary>
    ''' Keeps the page count after pageTotal is cleared, so navigation still has its upper bound; it
    ''' stays 0 until the first page is rendered, which leaves the next and last buttons doing
    ''' nothing.
    ''' </summary>
    Private nNrOfPages As Integer
    ''' <summary>
    ''' Rows per page minus one: the grid loop and the row indexing both use linesPerPage + 1, so 30
    ''' gives 31 rows per page.
    ''' </summary>
    Private linesPerPage As Integer

    'this is the template for print preview form
    'it is pre-filled and used for printing


    Private dbGridView As DataGridView


    ''' <summary>
    ''' Disposes the form as it closes, so this instance cannot be shown again and a new one is
    ''' needed for the next preview.
    ''' </summary>
    Private Sub frmPSTip_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Me.Dispose()
    End Sub

    ''' <summary>
    ''' Lets the user pick a printer and prints every page; selection, page ranges and print-to-file
    ''' are turned off because PrintPage always runs from the first page to the last.
    ''' </summary>
    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        PrintDialog1.AllowPrintToFile = False
        PrintDialog1.AllowSelection = False
        PrintDialog1.AllowSomePages = False
        PrintDialog1.Document = PrintDocument1

        If PrintDialog1.ShowDialog() = DialogResult.OK Then
            ' The printer chosen in the dialog is copied onto the document before printing.
            PrintDocument1.PrinterSettings = PrintDialog1.PrinterSettings
            ' Mono's preview control leaves its own controller on the document, so printing goes
            ' through the program's standard one and the document is handed back to the preview.
            PrintDocument1.PrintController = New ControlerTiparire
            ' This starts a fresh PrintPage pass from page one, since the preview pass reset
            ' pageCount and pageTotal on its last page.
            PrintDocument1.Print()
            PrintPreviewControl1.Document = PrintDocument1
        End If
    End Sub

    ''' <summary>
    ''' Jumps to page 1 without any check; StartPage and DisplayPage are both zero-based.
    ''' </summary>
    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        'first page
        PrintPreviewControl1.StartPage = 0
        DisplayPage = 0
        ToolStripStatusLabel1.Text = "Pagina curentă: 1"
    End Sub

    Private Sub ToolStripButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton3.Click
        'previous page
        If DisplayPage <> 0 Then
            ' The guard keeps DisplayPage at zero or above, so page 1 stays the lowest.
            DisplayPage -= 1
            PrintPreviewControl1.StartPage = DisplayPage
            ' & binds looser than +, so DisplayPage + 1 is added before the text is joined:
            ' DisplayPage 1 shows 2.
            ToolStripStatusLabel1.Text = "Pagina curentă: " & DisplayPage + 1
        End If
    End Sub

    Private Sub ToolStripButton4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton4.Click
        'next page 
        If DisplayPage < nNrOfPages - 1 Then
            ' Moves only while below the last index nNrOfPages - 1; with 3 pages DisplayPage stops
            ' at 2, shown as page 3.
            DisplayPage += 1
            PrintPreviewControl1.StartPage = DisplayPage
            ToolStripStatusLabel1.Text = "Pagina curentă: " & DisplayPage + 1
        End If
    End Sub

    Private Sub ToolStripButton5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton5.Click
        'last page
        If nNrOfPages > 0 Then
            ' The last index is nNrOfPages - 1; the guard skips this while the count is still 0
            ' before any page has been rendered.
            PrintPreviewControl1.StartPage = nNrOfPages - 1
            DisplayPage = nNrOfPages - 1
            ToolStripStatusLabel1.Text = "Pagina curentă: " & DisplayPage + 1
        End If
    End Sub

    Private Sub LătimeaPaginiiToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LătimeaPaginiiToolStripMenuItem.Click
        ' AutoZoom lets the preview control scale the page to its own size; the fixed items below
        ' set Zoom directly, where 1 is 100%.
        PrintPreviewControl1.AutoZoom = True
        ToolStripStatusLabel3.Text = "Zoom: Auto"
    End Sub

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

    Private Sub ToolStripButton6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton6.Click
        ' Opens the Prezentare.htm topic of the ixmeLia.chm help file.
        Help.ShowHelp(Me, "ixmeLia.chm", HelpNavigator.Topic, "Prezentare.htm")
    End Sub

    Private Sub ToolStripButton7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton7.Click
        ' Closing raises FormClosing, which disposes the form.
        Me.Close()
    End Sub

    ''' <summary>
    ''' Draws one page per call: a three-box header, the caption row and the empty grid, then up to
    ''' 31 data rows starting at row pageCount * 31. It also tells the caller whether another page
    ''' follows. Columns 1 to 5 of each row go into cells 250, 125, 125, 125 and 125 wide, matching
    ''' the 750 width of the header boxes.
    ''' </summary>
    Private Sub PrintDocument1_PrintPage(ByVal sender As System.Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument1.PrintPage

        'A4, 610 x 903 at 72 dpi

        Dim x0 As Single = 35
        ' Left and top margin; every box below is placed at a fixed offset from these.
        Dim y0 As Single = 35


        'variables for setting position on paper

        Dim value As String = ""

        Dim y As Integer
        Dim j As Integer
        ' i is the row offset within a page; starting at 1 makes the empty-page test below compare
        ' pageCount * 31 + 1 with Rows.Count + 1.
        Dim i As Integer = 1

        'variables for text to be printed (value) - initially contains string constants
        'data in it's final form

        'fonts for printing - constants
        Dim nFntInfoFirma As New Font("Arial", 14, FontStyle.Bold, GraphicsUnit.Point)
        Dim nFntInfoClient As New Font("Arial", 11, FontStyle.Bold, GraphicsUnit.Point)
        Dim nFntNrFact As New Font("Arial", 10, FontStyle.Regular, GraphicsUnit.Point)
        Dim nFntDetalii As New Font("Arial", 9, FontStyle.Regular, GraphicsUnit.Point)

        'calculate nr of pages
        If pageTotal = 0 Then
            ' The count is computed once per pass: 31 rows per page, so 70 rows give Ceiling(70 /
            ' 31) = 3 pages.
            linesPerPage = 30
            pageTotal = Math.Ceiling(dbGridView.Rows.Count / (linesPerPage + 1))
            nNrOfPages = pageTotal
            ToolStripStatusLabel2.Text = "Număr de pagini: " & pageTotal
        End If

        ' Figure out area to draw upper box
        Dim rectF As New RectangleF(x0, y0, 275, 60)

        ' Set format of string
        Dim drawFormat As New StringFormat(StringFormatFlags.NoClip)

        Dim nApp As New AppSettings(AppSettings.Config.PrivateFile)

        'set print format according to settings - default values
        drawFormat.Alignment = StringAlignment.Center
        ' With no hotkey prefix handling, an ampersand in product text is drawn as it is instead
        ' of underlining the next character.
        drawFormat.HotkeyPrefix = System.Drawing.Text.HotkeyPrefix.None

        'print InfoFirma - value
        e.Graphics.DrawString(InfoFirma.Get_InfoFirma("Denumire"), nFntInfoClient, Brushes.Black, rectF, drawFormat)

        ' Rectangle.Truncate drops the fractional part of the float box for the integer
        ' DrawRectangle overload.
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rectF))

        'draw bounding rectangle

        rectF = New RectangleF(x0 + 275, y0, 275, 60)

        ' Fill comes before the outline so the border stays visible on the grey box.
        e.Graphics.FillRectangle(Brushes.LightGray, Rectangle.Truncate(rectF))
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rectF))

        'print constant - captions

        rectF = New RectangleF(x0 + 275, y0 + 5, 275, 55)
        ' The text area starts 5 lower and is 55 high, so the title sits inside the grey box.
        e.Graphics.DrawString("Nomenclator produse/servicii", nFntInfoFirma, Brushes.Black, rectF, drawFormat)

        ' The third header box, 200 wide, completes the 750 width: 275 + 275 + 200.
        rectF = New RectangleF(x0 + 550, y0, 200, 60)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rectF))

        rectF = New RectangleF(x0 + 550, y0 + 25, 200, 20)
        ' pageCount is zero-based, so the first page of a three-page list reads Pagina 1 din 3.
        e.Graphics.DrawString("Pagina " & pageCount + 1 & " din " & pageTotal, nFntNrFact, Brushes.Black, rectF, drawFormat)

        'print grid headers

        rectF = New RectangleF(x0, y0 + 60, 750, 30)

        e.Graphics.FillRectangle(Brushes.LightGray, Rectangle.Truncate(rectF))
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rectF))

        rectF = New RectangleF(x0, y0 + 60, 250, 30)

        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rectF))

        e.Graphics.DrawString("Denumirea produsului/serviciului", nFntNrFact, Brushes.Black, rectF, drawFormat)


        rectF = New RectangleF(x0 + 250, y0 + 60, 125, 30)

        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rectF))

        e.Graphics.DrawString("Cod", nFntNrFact, Brushes.Black, rectF, drawFormat)

        rectF = New RectangleF(x0 + 375, y0 + 60, 125, 30)

        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rectF))

        e.Graphics.DrawString("Unitate de măsură", nFntNrFact, Brushes.Black, rectF, drawFormat)


        rectF = New RectangleF(x0 + 500, y0 + 60, 125, 30)

        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rectF))

        e.Graphics.DrawString("Preţ unitar", nFntNrFact, Brushes.Black, rectF, drawFormat)

        rectF = New RectangleF(x0 + 625, y0 + 60, 125, 30)

        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rectF))

        e.Graphics.DrawString("Observaţii", nFntNrFact, Brushes.Black, rectF, drawFormat)

        'draw bounding rectangles and vertical grid lines for products/services
        For j = 0 To linesPerPage
            ' Grid rows start 90 below the top margin, under the 60-high header and the 30-high
            ' caption row; j runs 0 to 30, so the last row ends at 35 + 90 + 31 * 30 = 1055.
            y = y0 + j * 30 + 90
            rectF = New RectangleF(x0, y, 750, 30)

            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rectF))

            rectF = New RectangleF(x0, y, 250, 30)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rectF))

            rectF = New RectangleF(x0 + 250, y, 125, 30)

            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rectF))

            rectF = New RectangleF(x0 + 375, y, 125, 30)

            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rectF))

            rectF = New RectangleF(x0 + 500, y, 125, 30)

            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rectF))

            rectF = New RectangleF(x0 + 625, y, 125, 30)

            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rectF))

        Next j

        'check for the last page
        If (pageCount * (linesPerPage + 1) + i) = (dbGridView.Rows.Count + 1) Then
            ' This branch runs when no row is left for this page, that is pageCount * 31 =
            ' Rows.Count; an empty grid hits it on page one, leaving a blank grid, and the
            ' counters are reset for the next pass.
            pageCount = 0
            pageTotal = 0
            i = 1
            e.HasMorePages = False
        Else
            ' print data - grid contents
            y = y0 + 90

            rectF = New RectangleF(x0, y, 250, 30)
            ' The first row of the page, index pageCount * 31, is drawn before the loop; the
            ' second page (pageCount 1) starts at row 31.
            value = dbGridView.Rows(pageCount * (linesPerPage + 1)).Cells(1).Value.ToString
            e.Graphics.DrawString(value, nFntDetalii, Brushes.Black, rectF, drawFormat)

            rectF = New RectangleF(x0 + 250, y, 125, 30)
            value = dbGridView.Rows(pageCount * (linesPerPage + 1)).Cells(2).Value.ToString
            e.Graphics.DrawString(value, nFntDetalii, Brushes.Black, rectF, drawFormat)

            rectF = New RectangleF(x0 + 375, y, 125, 30)
            value = dbGridView.Rows(pageCount * (linesPerPage + 1)).Cells(3).Value.ToString
            e.Graphics.DrawString(value, nFntDetalii, Brushes.Black, rectF, drawFormat)


            rectF = New RectangleF(x0 + 500, y, 125, 30)
            value = dbGridView.Rows(pageCount * (linesPerPage + 1)).Cells(4).Value.ToString
            e.Graphics.DrawString(value, nFntDetalii, Brushes.Black, rectF, drawFormat)

            rectF = New RectangleF(x0 + 625, y, 125, 30)
            value = dbGridView.Rows(pageCount * (linesPerPage + 1)).Cells(5).Value.ToString
            e.Graphics.DrawString(value, nFntDetalii, Brushes.Black, rectF, drawFormat)

            ' Offsets 1 to 30 fill the rest of the page; reaching an index equal to Rows.Count
            ' means the list is exhausted.
            For i = 1 To linesPerPage
                If (pageCount * (linesPerPage + 1) + i) = (dbGridView.Rows.Count) Then
                    ' With 70 rows, the third page (pageCount 2) stops at i = 8 because 62 + 8 =
                    ' 70, after drawing rows 62 to 69; resetting here makes the next pass start at
                    ' page one.
                    pageCount = 0
                    pageTotal = 0
                    i = 1
                    e.HasMorePages = False
                    ' Fonts and the format are released here too because Exit Sub skips the
                    ' disposal at the end.
                    nFntInfoFirma.Dispose() : nFntInfoClient.Dispose() : nFntNrFact.Dispose() : nFntDetalii.Dispose() : drawFormat.Dispose()
                    Exit Sub
                Else
                    'print the reminder of details
                    y = y0 + i * 30 + 90

                    rectF = New RectangleF(x0, y, 250, 30)
                    value = dbGridView.Rows(pageCount * (linesPerPage + 1) + i).Cells(1).Value.ToString
                    e.Graphics.DrawString(value, nFntDetalii, Brushes.Black, rectF, drawFormat)

                    rectF = New RectangleF(x0 + 250, y, 125, 30)
                    value = dbGridView.Rows(pageCount * (linesPerPage + 1) + i).Cells(2).Value.ToString
                    e.Graphics.DrawString(value, nFntDetalii, Brushes.Black, rectF, drawFormat)

                    rectF = New RectangleF(x0 + 375, y, 125, 30)
                    value = dbGridView.Rows(pageCount * (linesPerPage + 1) + i).Cells(3).Value.ToString
                    e.Graphics.DrawString(value, nFntDetalii, Brushes.Black, rectF, drawFormat)


                    rectF = New RectangleF(x0 + 500, y, 125, 30)
                    value = dbGridView.Rows(pageCount * (linesPerPage + 1) + i).Cells(4).Value.ToString
                    e.Graphics.DrawString(value, nFntDetalii, Brushes.Black, rectF, drawFormat)

                    rectF = New RectangleF(x0 + 625, y, 125, 30)
                    value = dbGridView.Rows(pageCount * (linesPerPage + 1) + i).Cells(5).Value.ToString
                    e.Graphics.DrawString(value, nFntDetalii, Brushes.Black, rectF, drawFormat)
                End If
            Next i

            ' Reached only when all 31 rows of the page were drawn.
            pageCount += 1

            'stupid logic already used in other print routine
            If pageCount < pageTotal Then
                e.HasMorePages = True
            Else
                pageCount = 0
                pageTotal = 0
                i = 1
                e.HasMorePages = False
            End If
        End If
        nFntInfoFirma.Dispose() : nFntInfoClient.Dispose() : nFntNrFact.Dispose() : nFntDetalii.Dispose() : drawFormat.Dispose()
    End Sub

    Private Sub frmPSTip_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' The form prints whatever rows frmPS's grid holds, read through its default instance.
        dbGridView = frmPS.DataGridView1

        PrintPreviewControl1.Zoom = 1
        ToolStripStatusLabel3.Text = "Zoom: 100%"
        ToolStripStatusLabel1.Text = "Pagina curentă: 1"

        ' Uses 31 rows per page, the same figure PrintPage gets from linesPerPage + 1, so 70 rows
        ' give a document name of 3.
        PrintDocument1.DocumentName = CInt(Math.Ceiling(dbGridView.Rows.Count / 31))

    End Sub

    Private Sub frmPSTip_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Resize
        ' Each status label gets 205/640 of the form width, so at 640 wide each is 205 and the
        ' three together take 615.
        ToolStripStatusLabel1.Width = Me.Width * 205 / 640
        ToolStripStatusLabel2.Width = Me.Width * 205 / 640
        ToolStripStatusLabel3.Width = Me.Width * 205 / 640
    End Sub
End Class
