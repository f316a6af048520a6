''' <summary>
''' Shows a print preview of the rows in frmDelegati's grid and prints them as a table of 31 rows
''' per page, under a title band and a column header. PrintPage is called once per page by the
''' preview control or by Print. It keeps its place in pageCount and pageTotal between calls and
''' sets both back to 0 when a run ends. It also copies the page count into nNrOfPages, which the
''' navigation buttons use with DisplayPage to move the preview's StartPage and update the status
''' label.
''' </summary>
Public Class frmDelegatiTip

    ''' <summary>
    ''' Zero-based index of the page PrintPage draws next; it survives between PrintPage calls and
    ''' is set back to 0 when a run ends.
    ''' </summary>
    Dim pageCount As Integer
    ''' <summary>
    ''' Page count of the run in progress, computed on that run's first page; 0 means no run is
    ''' under way.
    ''' </summary>
    Dim pageTotal As Integer
    ''' <summary>
    ''' Zero-based page shown in the preview; the status label displays it plus one.
    ''' </summary>
    Dim DisplayPage As Integer
    ''' <summary>
    ''' Copy of the computed page count that outlives the reset of pageTotal, so the navigation
    ''' buttons can bound DisplayPage; it stays 0 until a first page has been rendered, and until
    ''' then the next and last buttons do nothing.
    ''' </summary>
    Dim nNrOfPages As Integer
    ''' <summary>
    ''' Set to 30 at the start of each run; a page holds linesPerPage + 1 rows because the first row
    ''' of each page is drawn before the loop over the rest.
    ''' </summary>
    Dim linesPerPage As Integer
    ''' <summary>
    ''' Grid whose rows are printed; cells 1 to 6 of each row fill the six columns, and each of them
    ''' must hold a value because Value.ToString is called on it directly.
    ''' </summary>
    Dim dbGridView As DataGridView

    ''' <summary>
    ''' Disposing while closing means this instance can't be shown again, so a new form is needed
    ''' for the next preview.
    ''' </summary>
    Private Sub frmDelegatiTip_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Me.Dispose()
    End Sub

    Private Sub frmDelegatiTip_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' PrintPage reads its rows and row count from this reference.
        dbGridView = frmDelegati.DataGridView1

        ' Starts at a fixed 100% scale with the status text matching; each zoom item below keeps
        ' the two in step the same way.
        PrintPreviewControl1.Zoom = 1
        ToolStripStatusLabel3.Text = "Zoom: 100%"
        ToolStripStatusLabel1.Text = "Pagina curentă: 1"
        ' The document name is set to the page count as text, at 31 rows per page. Example: 65
        ' rows gives "3".
        PrintDocument1.DocumentName = CInt(Math.Ceiling(dbGridView.Rows.Count / 31))

    End Sub

    Private Sub frmDelegatiTip_Resize(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Resize
        ' Each of the three labels gets 205/640 of the form width, about 615/640 in total; e.g. an
        ' 800-wide form gives 800 * 205 / 640 = 256.25, stored as 256.
        ToolStripStatusLabel1.Width = (Me.Width * 205) / 640
        ToolStripStatusLabel2.Width = (Me.Width * 205) / 640
        ToolStripStatusLabel3.Width = (Me.Width * 205) / 640
    End Sub

    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        ' Print to file, selection and page ranges are turned off, so the dialog always prints the
        ' whole document.
        PrintDialog1.AllowPrintToFile = False
        PrintDialog1.AllowSelection = False
        PrintDialog1.AllowSomePages = False
        PrintDialog1.Document = PrintDocument1

        If PrintDialog1.ShowDialog() = DialogResult.OK Then
            ' Copies the printer chosen in the dialog onto the document about to be printed.
            PrintDocument1.PrinterSettings = PrintDialog1.PrinterSettings
            ' Mono's preview control leaves its own controller on the document, so printing goes
            ' through the program's standard one and the document is handed back to the preview.
            PrintDocument1.PrintController = New ControlerTiparire
            ' Print drives PrintPage again, and it starts at page one because the earlier run
            ' ended by setting pageCount and pageTotal back to 0.
            PrintDocument1.Print()
            PrintPreviewControl1.Document = PrintDocument1
        End If
    End Sub

    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        ' Jumps to the first page; StartPage is zero-based while the label text is one-based.
        PrintPreviewControl1.StartPage = 0
        DisplayPage = 0
        ToolStripStatusLabel1.Text = "Pagina curentă: 1"
    End Sub

    Private Sub ToolStripButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton3.Click
        ' Stops at page 0, so stepping back never makes StartPage negative.
        If DisplayPage <> 0 Then
            DisplayPage = DisplayPage - 1
            PrintPreviewControl1.StartPage = DisplayPage
            ToolStripStatusLabel1.Text = "Pagina curentă: " & DisplayPage + 1
        End If
    End Sub

    Private Sub ToolStripButton4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton4.Click
        ' Steps forward only while a later page exists; e.g. with 3 pages DisplayPage can reach 2
        ' at most.
        If DisplayPage < nNrOfPages - 1 Then
            DisplayPage = DisplayPage + 1
            PrintPreviewControl1.StartPage = DisplayPage
            ToolStripStatusLabel1.Text = "Pagina curentă: " & DisplayPage + 1
        End If
    End Sub

    Private Sub ToolStripButton5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton5.Click
        ' The guard keeps StartPage from being set to -1 before any page count is known.
        If nNrOfPages > 0 Then
            PrintPreviewControl1.StartPage = nNrOfPages - 1
            DisplayPage = nNrOfPages - 1
            ToolStripStatusLabel1.Text = "Pagina curentă: " & DisplayPage + 1
        End If
    End Sub

    Private Sub LătimeaPaginiiToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LătimeaPaginiiToolStripMenuItem.Click
        ' Fits the page to the control instead of using a fixed scale.
        PrintPreviewControl1.AutoZoom = True
        ToolStripStatusLabel3.Text = "Zoom: Auto"
    End Sub

    Private Sub ToolStripMenuItem6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem6.Click
        ' Setting Zoom turns AutoZoom off again, so a fixed scale replaces the fitted one.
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
        ' Opens the help file at the named topic, with this form as owner.
        Help.ShowHelp(Me, "ixmeLia.chm", HelpNavigator.Topic, "Prezentare.htm")
    End Sub

    Private Sub ToolStripButton7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton7.Click
        ' Close raises FormClosing, which then disposes the form.
        Me.Close()
    End Sub

    ''' <summary>
    ''' Draws one page per call: title band, header row, the full empty grid, then this page's rows;
    ''' e.HasMorePages tells the caller whether to call again.
    ''' </summary>
    Private Sub PrintDocument1_PrintPage(ByVal sender As System.Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument1.PrintPage

        ' Every box below is placed from this 35, 35 corner.
        Dim MarginX As Single = 35
        Dim MarginY As Single = 35
        Dim textCell As String = ""
        Dim j, lineCount As Integer
        ' Counts rows after the first one on the page; as a local it starts at 1 on every call.
        Dim Line As Integer = 1

        ' New fonts are made for each page and freed in the Finally block.
        Dim TitleFont As New Font("Arial", 14, FontStyle.Bold, GraphicsUnit.Point)
        Dim TextFont As New Font("Arial", 11, FontStyle.Bold, GraphicsUnit.Point)
        Dim TextCellFont As New Font("Arial", 10, FontStyle.Regular, GraphicsUnit.Point)
        Dim TextCellFont1 As New Font("Arial", 9, FontStyle.Regular, GraphicsUnit.Point)


        ' pageTotal = 0 marks the start of a run, because every ending path below resets it. The
        ' preview and the print dialog each render the document from page 0 again. Example: 65
        ' rows / 31 gives 3 pages.
        If pageTotal = 0 Then
            linesPerPage = 30
            pageTotal = Math.Ceiling(dbGridView.Rows.Count / (linesPerPage + 1))
            nNrOfPages = pageTotal
            ToolStripStatusLabel2.Text = "Număr de pagini: " & pageTotal
        End If

        ' The title band is three boxes 60 high, and 275 + 275 + 200 = 750 is the same width as
        ' the table beneath it.
        Dim RectF As New RectangleF(MarginX, MarginY, 275, 60)
        Dim format1 As New StringFormat(StringFormatFlags.NoClip)
        Dim objAppConfig As New ixmeLia.AppSettings(AppSettings.Config.PrivateFile)
        Try

        format1.Alignment = StringAlignment.Center
        ' With no hotkey prefix, any & in the text is printed as is.
        format1.HotkeyPrefix = Drawing.Text.HotkeyPrefix.None
        e.Graphics.DrawString(InfoFirma.Get_InfoFirma("Denumire"), TextFont, Brushes.Black, RectF, format1)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(RectF))

        RectF = New RectangleF(MarginX + 275, MarginY, 275, 60)
        e.Graphics.FillRectangle(Brushes.LightGray, Rectangle.Truncate(RectF))
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(RectF))

        RectF = New RectangleF(MarginX + 275, MarginY + 5, 275, 55)
        e.Graphics.DrawString("Nomenclator delegaţi", TitleFont, Brushes.Black, RectF, format1)

        RectF = New RectangleF(MarginX + 275 + 275, MarginY, 200, 60)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(RectF))

        RectF = New RectangleF(MarginX + 275 + 275, MarginY + 25, 200, 20)
        ' Shows pageCount + 1 of pageTotal; e.g. the last page of a 65-row grid reads 3 of 3.
        e.Graphics.DrawString("Pagina " & pageCount + 1 & " din " & pageTotal, TextCellFont, Brushes.Black, RectF, format1)


        '' Header
        RectF = New RectangleF(MarginX, MarginY + 60, 750, 30)
        ' The header sits under the title band at MarginY + 60; its column widths 175, 100, 100,
        ' 125, 125 and 125 add up to 750 and match the grid and the data cells below.
        e.Graphics.FillRectangle(Brushes.LightGray, Rectangle.Truncate(RectF))
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(RectF))

        RectF = New RectangleF(MarginX, MarginY + 60, 175, 30)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(RectF))
        e.Graphics.DrawString("Numele", TextCellFont, Brushes.Black, RectF, format1)

        RectF = New RectangleF(MarginX + 175, MarginY + 60, 100, 30)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(RectF))
        e.Graphics.DrawString("Seria B.I. / C.I.", TextCellFont, Brushes.Black, RectF, format1)

        RectF = New RectangleF(MarginX + 275, MarginY + 60, 100, 30)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(RectF))
        e.Graphics.DrawString("Număr B.I. / C.I.", TextCellFont, Brushes.Black, RectF, format1)

        RectF = New RectangleF(MarginX + 375, MarginY + 60, 125, 30)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(RectF))
        e.Graphics.DrawString("Act eliberat de", TextCellFont, Brushes.Black, RectF, format1)

        RectF = New RectangleF(MarginX + 500, MarginY + 60, 125, 30)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(RectF))
        e.Graphics.DrawString("Mijloc de transport", TextCellFont, Brushes.Black, RectF, format1)

        RectF = New RectangleF(MarginX + 625, MarginY + 60, 125, 30)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(RectF))
        e.Graphics.DrawString("Nr. mijloc de transport", TextCellFont, Brushes.Black, RectF, format1)

        '' Grid

        For j = 0 To linesPerPage
            ' All 31 boxes are drawn whether or not rows fill them, so a short last page still
            ' shows the whole table; row j sits at 35 + 30 * j + 90, so the last box spans 1025 to
            ' 1055.
            lineCount = MarginY + (j * 30) + 90
            RectF = New RectangleF(MarginX, lineCount, 750, 30)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(RectF))

            RectF = New RectangleF(MarginX, lineCount, 175, 30)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(RectF))

            RectF = New RectangleF(MarginX + 175, lineCount, 100, 30)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(RectF))

            RectF = New RectangleF(MarginX + 275, lineCount, 100, 30)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(RectF))

            RectF = New RectangleF(MarginX + 375, lineCount, 125, 30)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(RectF))

            RectF = New RectangleF(MarginX + 500, lineCount, 125, 30)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(RectF))

            RectF = New RectangleF(MarginX + 625, lineCount, 125, 30)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(RectF))
        Next

        ' True when this page would start past the last row, which with pageTotal as a ceiling
        ' happens for an empty grid: 0 rows gives 0 * 31 + 1 = 0 + 1, so only the header and the
        ' empty table are drawn and the run ends.
        If (pageCount * (linesPerPage + 1) + Line) = (dbGridView.Rows.Count + 1) Then
            pageCount = 0
            pageTotal = 0
            Line = 1
            e.HasMorePages = False
            Exit Sub
        End If

        lineCount = MarginY + 90
        RectF = New RectangleF(MarginX, lineCount, 175, 30)
        ' The first row of the page is at index pageCount * 31; e.g. zero-based page 2 starts at
        ' row 62.
        textCell = dbGridView.Rows(pageCount * (linesPerPage + 1)).Cells(1).Value.ToString()
        e.Graphics.DrawString(textCell, TextCellFont1, Brushes.Black, RectF, format1)

        RectF = New RectangleF(MarginX + 175, lineCount, 100, 30)
        textCell = dbGridView.Rows(pageCount * (linesPerPage + 1)).Cells(2).Value.ToString()
        e.Graphics.DrawString(textCell, TextCellFont1, Brushes.Black, RectF, format1)

        RectF = New RectangleF(MarginX + 275, lineCount, 100, 30)
        textCell = dbGridView.Rows(pageCount * (linesPerPage + 1)).Cells(3).Value.ToString()
        e.Graphics.DrawString(textCell, TextCellFont1, Brushes.Black, RectF, format1)

        RectF = New RectangleF(MarginX + 375, lineCount, 125, 30)
        textCell = dbGridView.Rows(pageCount * (linesPerPage + 1)).Cells(4).Value.ToString()
        e.Graphics.DrawString(textCell, TextCellFont1, Brushes.Black, RectF, format1)

        RectF = New RectangleF(MarginX + 500, lineCount, 125, 30)
        textCell = dbGridView.Rows(pageCount * (linesPerPage + 1)).Cells(5).Value.ToString()
        e.Graphics.DrawString(textCell, TextCellFont1, Brushes.Black, RectF, format1)

        RectF = New RectangleF(MarginX + 625, lineCount, 125, 30)
        textCell = dbGridView.Rows(pageCount * (linesPerPage + 1)).Cells(6).Value.ToString()
        e.Graphics.DrawString(textCell, TextCellFont1, Brushes.Black, RectF, format1)

        ' Draws the 30 rows after the first, at index pageCount * 31 + Line.
        While Line <= linesPerPage

            If (pageCount * (linesPerPage + 1) + Line) = dbGridView.Rows.Count Then
                pageCount = 0
                pageTotal = 0
                Line = 1
                e.HasMorePages = False
                Exit Sub
            End If

            ' Row n of the loop sits n boxes below the page's first data row.
            lineCount = MarginY + (Line * 30) + 90

            RectF = New RectangleF(MarginX, lineCount, 175, 30)
            textCell = dbGridView.Rows(pageCount * (linesPerPage + 1) + Line).Cells(1).Value.ToString()
            e.Graphics.DrawString(textCell, TextCellFont1, Brushes.Black, RectF, format1)

            RectF = New RectangleF(MarginX + 175, lineCount, 100, 30)
            textCell = dbGridView.Rows(pageCount * (linesPerPage + 1) + Line).Cells(2).Value.ToString()
            e.Graphics.DrawString(textCell, TextCellFont1, Brushes.Black, RectF, format1)

            RectF = New RectangleF(MarginX + 275, lineCount, 100, 30)
            textCell = dbGridView.Rows(pageCount * (linesPerPage + 1) + Line).Cells(3).Value.ToString()
            e.Graphics.DrawString(textCell, TextCellFont1, Brushes.Black, RectF, format1)

            RectF = New RectangleF(MarginX + 375, lineCount, 125, 30)
            textCell = dbGridView.Rows(pageCount * (linesPerPage + 1) + Line).Cells(4).Value.ToString()
            e.Graphics.DrawString(textCell, TextCellFont1, Brushes.Black, RectF, format1)

            RectF = New RectangleF(MarginX + 500, lineCount, 125, 30)
            textCell = dbGridView.Rows(pageCount * (linesPerPage + 1) + Line).Cells(5).Value.ToString()
            e.Graphics.DrawString(textCell, TextCellFont1, Brushes.Black, RectF, format1)

            RectF = New RectangleF(MarginX + 625, lineCount, 125, 30)
            textCell = dbGridView.Rows(pageCount * (linesPerPage + 1) + Line).Cells(6).Value.ToString()
            e.Graphics.DrawString(textCell, TextCellFont1, Brushes.Black, RectF, format1)

            Line += 1

        End While


        ' Reached only after all 31 rows were drawn; when that fills the last page exactly (e.g.
        ' 62 rows, page 1), pageCount reaches pageTotal and the run ends here instead of inside
        ' the loop.
        pageCount += 1

        If pageCount < pageTotal Then
            e.HasMorePages = True
        Else
            pageCount = 0
            pageTotal = 0
            Line = 1
            e.HasMorePages = False
        End If

        Finally
            ' Runs on every path, the Exit Sub branches included, so the per-page fonts and format
            ' are always freed.
            format1.Dispose()
            TitleFont.Dispose()
            TextFont.Dispose()
            TextCellFont.Dispose()
            TextCellFont1.Dispose()
        End Try

    End Sub

End Class
