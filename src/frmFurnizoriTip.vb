''' <summary>
''' Builds a landscape, paginated print and on-screen preview of the supplier rows in the
''' frmFurnizori grid, eleven rows per page. The document calls the PrintPage handler once per page.
''' The handler keeps its place between calls in the shared fields pageCount and pageTotal, and
''' zeroes them once the last row is drawn, so each new preview or print run starts again from page
''' one. nNrOfPages keeps the page count after that reset, so the toolbar buttons can move the
''' preview's StartPage through DisplayPage, a 0-based index that the status label shows plus one.
''' The print button sends the same document to a printer chosen in a dialog, while the zoom items
''' and the resize handler only adjust the preview and the status labels.
''' </summary>
Public Class frmFurnizoriTip
    ''' <summary>
    ''' 0-based index of the page PrintPage is drawing; it also selects the page's first grid row as
    ''' pageCount * (linesPerPage + 1).
    ''' </summary>
    Dim pageCount As Integer '// current page
    ''' <summary>
    ''' Zero means not yet computed: PrintPage computes it on the first call of a run and sets it
    ''' back to zero when the run ends.
    ''' </summary>
    Dim pageTotal As Integer '// total pages
    ''' <summary>
    ''' 0-based page shown in the preview; the status label displays it plus one.
    ''' </summary>
    Dim DisplayPage As Integer
    ''' <summary>
    ''' Copy of pageTotal that survives the end-of-run reset and bounds the next and last buttons;
    ''' it stays 0 until PrintPage has run once.
    ''' </summary>
    Dim nNrOfPages As Integer
    ''' <summary>
    ''' Set to 10 in PrintPage, yet each page holds linesPerPage + 1 rows: one drawn before the loop
    ''' and lineCount 1 to 10 inside it.
    ''' </summary>
    Private linesPerPage As Integer 'nr. max de linii pe pagină
    ''' <summary>
    ''' Source of every printed row; taken from the frmFurnizori grid on load, so that grid must be
    ''' filled before this form opens.
    ''' </summary>
    Private dbGridView As DataGridView

    Private Sub frmFurnizoriTip_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        dbGridView = frmFurnizori.DataGridView1
        ' Zoom 1 is 100%, matching the label set next.
        PrintPreviewControl1.Zoom = 1 'initializare previzualizare
        ToolStripStatusLabel3.Text = "Zoom: 100%"
        ToolStripStatusLabel1.Text = "Pagina curentă: 1"
        ' Landscape is needed because the table is 1000 units wide, starting 35 units from the
        ' left edge.
        PrintDocument1.DefaultPageSettings.Landscape = True
        ' The name is the page count with the same eleven-row pages PrintPage uses: 25 rows give
        ' Math.Ceiling(25 / 11) = 3, so the name is "3".
        PrintDocument1.DocumentName = CStr(CInt(Math.Ceiling(dbGridView.Rows.Count / 11)))
    End Sub

    Private Sub frmFurnizoriTip_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Me.Dispose()
    End Sub

    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        ' Print-to-file, selection and page ranges are switched off, so every print sends the
        ' whole list.
        PrintDialog1.AllowPrintToFile = False
        PrintDialog1.AllowSelection = False
        PrintDialog1.AllowSomePages = False
        PrintDialog1.Document = PrintDocument1
        If PrintDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            PrintDocument1.PrinterSettings = PrintDialog1.PrinterSettings
            ' Landscape is set again after the chosen printer settings are copied, so printed
            ' pages keep the orientation the 1000-unit-wide layout is drawn for.
            PrintDocument1.DefaultPageSettings.Landscape = True
            ' Mono's preview control leaves its own controller on the document, so printing goes
            ' through the program's standard one and the document is handed back to the preview.
            PrintDocument1.PrintController = New ControlerTiparire
            PrintDocument1.Print()
            PrintPreviewControl1.Document = PrintDocument1
        End If
    End Sub

    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        ' Jumps to the first page and resets DisplayPage so the previous and next buttons continue
        ' from there.
        PrintPreviewControl1.StartPage = 0
        DisplayPage = 0
        ToolStripStatusLabel1.Text = "Pagina curentă: 1"
    End Sub

    Private Sub ToolStripButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton3.Click
        ' Stops at page 0, so DisplayPage never goes negative.
        If DisplayPage <> 0 Then
            DisplayPage = DisplayPage - 1
            PrintPreviewControl1.StartPage = DisplayPage
            ToolStripStatusLabel1.Text = "Pagina curentă: " & DisplayPage + 1
        End If
    End Sub

    Private Sub ToolStripButton4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton4.Click
        ' Before any preview page has been drawn nNrOfPages is 0 and this does nothing; with 3
        ' pages, DisplayPage stops at 2.
        If DisplayPage < nNrOfPages - 1 Then
            DisplayPage = DisplayPage + 1
            PrintPreviewControl1.StartPage = DisplayPage
            ToolStripStatusLabel1.Text = "Pagina curentă: " & DisplayPage + 1
        End If
    End Sub

    Private Sub ToolStripButton5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton5.Click
        ' With no page count yet, the last page would be -1, so the jump is skipped.
        If nNrOfPages > 0 Then
            PrintPreviewControl1.StartPage = nNrOfPages - 1
            DisplayPage = nNrOfPages - 1
            ToolStripStatusLabel1.Text = "Pagina curentă: " & DisplayPage + 1
        End If
    End Sub

    Private Sub LătimeaPaginiiToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LătimeaPaginiiToolStripMenuItem.Click
        ' Lets the control pick a scale that fits the page, so the label shows no percentage.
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

    Private Sub ToolStripButton6_Click(sender As Object, e As EventArgs) Handles ToolStripButton6.Click
        ' Opens the printing topic of the help file, looked up by its relative name.
        Help.ShowHelp(Me, "ixmelia.chm", HelpNavigator.Topic, "Tiparirea.htm")
    End Sub

    Private Sub ToolStripButton7_Click(sender As Object, e As EventArgs) Handles ToolStripButton7.Click
        Me.Close()
    End Sub

    Private Sub PrintDocument1_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument1.PrintPage
        ' Origin of the layout in the printer graphics' default unit, hundredths of an inch; every
        ' box below is placed relative to it.
        Dim xPos As Single = 35
        Dim yPos As Single = 35
        Dim DisplayString As String = ""

        Dim currX As Integer
        Dim currY As Integer

        ' Row offset within the page: offset 0 is drawn before the loop, and the loop draws
        ' offsets 1 to linesPerPage.
        Dim lineCount As Integer = 1

        'Declaraţii pentru diferitele stiluri ale textului tipărit
        Using Font As New Font("Arial", 14, FontStyle.Bold, GraphicsUnit.Point), _
              Font1 As New Font("Arial", 11, FontStyle.Bold, GraphicsUnit.Point), _
              Font2 As New Font("Arial", 10, FontStyle.Regular, GraphicsUnit.Point), _
              Font3 As New Font("Arial", 9, FontStyle.Regular, GraphicsUnit.Point), _
              drawFormat As New StringFormat(StringFormatFlags.NoClip)

        ' Runs only on the first page of a run. Each page holds 11 rows, so 25 rows give
        ' Math.Ceiling(25 / 11) = 3 pages; the count is also copied to nNrOfPages for the
        ' navigation buttons.
        If pageTotal = 0 Then ' calc total pages
            linesPerPage = 10
            pageTotal = Math.Ceiling(CDbl(dbGridView.Rows.Count) / CDbl(linesPerPage + 1))
            nNrOfPages = pageTotal
            ToolStripStatusLabel2.Text = "Număr de pagini: " & pageTotal
        End If

        ' tipărește în forma:
        '
        '              Nr. Crt. | Denumire | ...
        '              ----------------------------
        '                 1          xxx
        '                 2          yyy
        '                 ...        ...
        '
        Dim s As RectangleF
        ' Top band, 40 high: the name read from the private settings file, the title and the page
        ' counter, in boxes at x offsets 0, 275 and 800 that together span 1000.
        s = New RectangleF(xPos, yPos, 275, 40)
        Dim lAppSettings As New AppSettings(AppSettings.Config.PrivateFile)
        drawFormat.Alignment = StringAlignment.Center
        drawFormat.HotkeyPrefix = Drawing.Text.HotkeyPrefix.None
        e.Graphics.DrawString(lAppSettings.GetSetting("Denumire"), Font1, Brushes.Black, s, drawFormat)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(s))
        'titlu
        s = New RectangleF(xPos + 275, yPos, 525, 40)
        e.Graphics.FillRectangle(Brushes.LightGray, Rectangle.Truncate(s))
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(s))
        s = New RectangleF(xPos + 275, yPos + 5, 525, 20)
        e.Graphics.DrawString("Listă furnizori", Font, Brushes.Black, s, drawFormat)
        s = New RectangleF(xPos + 800, yPos, 200, 40)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(s))
        s = New RectangleF(xPos + 800, yPos + 10, 200, 20)
        ' pageCount is 0-based, so the first page reads "Pagina 1 din 3".
        e.Graphics.DrawString("Pagina " & pageCount + 1 & " din " & pageTotal, Font2, Brushes.Black, s, drawFormat)
        'antet tabel
        s = New RectangleF(xPos, yPos + 40, 1000, 45)
        e.Graphics.FillRectangle(Brushes.LightGray, Rectangle.Truncate(s))
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(s))
        s = New RectangleF(xPos, yPos + 40, 50, 45)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(s))
        s = New RectangleF(xPos, yPos + 45, 50, 40)
        e.Graphics.DrawString("Nr. Crt.", Font2, Brushes.Black, s, drawFormat)
        s = New RectangleF(xPos + 50, yPos + 40, 150, 45)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(s))
        s = New RectangleF(xPos + 50, yPos + 45, 150, 40)
        e.Graphics.DrawString("Denumire", Font2, Brushes.Black, s, drawFormat)
        s = New RectangleF(xPos + 200, yPos + 40, 85, 45)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(s))
        s = New RectangleF(xPos + 200, yPos + 45, 85, 40)
        e.Graphics.DrawString("Nr. înreg. R.C.", Font2, Brushes.Black, s, drawFormat)
        s = New RectangleF(xPos + 285, yPos + 40, 85, 45)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(s))
        s = New RectangleF(xPos + 285, yPos + 45, 85, 40)
        e.Graphics.DrawString("C.I.F./C.U.I.", Font2, Brushes.Black, s, drawFormat)
        s = New RectangleF(xPos + 370, yPos + 40, 130, 45)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(s))
        s = New RectangleF(xPos + 370, yPos + 45, 130, 45)
        e.Graphics.DrawString("Adresă", Font2, Brushes.Black, s, drawFormat)
        s = New RectangleF(xPos + 500, yPos + 40, 85, 45)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(s))
        s = New RectangleF(xPos + 500, yPos + 45, 85, 40)
        e.Graphics.DrawString("Telefon", Font2, Brushes.Black, s, drawFormat)
        s = New RectangleF(xPos + 585, yPos + 40, 85, 45)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(s))
        s = New RectangleF(xPos + 585, yPos + 45, 85, 40)
        e.Graphics.DrawString("Fax", Font2, Brushes.Black, s, drawFormat)
        s = New RectangleF(xPos + 670, yPos + 40, 100, 45)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(s))
        s = New RectangleF(xPos + 670, yPos + 45, 100, 40)
        e.Graphics.DrawString("E-mail", Font2, Brushes.Black, s, drawFormat)
        s = New RectangleF(xPos + 770, yPos + 40, 100, 45)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(s))
        s = New RectangleF(xPos + 770, yPos + 45, 100, 40)
        e.Graphics.DrawString("Persoană de contact", Font2, Brushes.Black, s, drawFormat)
        s = New RectangleF(xPos + 870, yPos + 40, 130, 45)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(s))
        s = New RectangleF(xPos + 870, yPos + 45, 130, 40)
        e.Graphics.DrawString("Produse/servicii furnizate", Font2, Brushes.Black, s, drawFormat)

        ' Draws an empty grid of 11 boxes, each 60 high, from y offset 85 on every page, so the
        ' last page shows blank rows below its final entry.
        For currX = 0 To linesPerPage
            currY = CInt(yPos + (currX * 60) + 85)
            s = New RectangleF(xPos, currY, 1000, 60)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(s))
            s = New RectangleF(xPos, currY, 50, 60)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(s))
            s = New RectangleF(xPos + 50, currY, 150, 60)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(s))
            s = New RectangleF(xPos + 200, currY, 85, 60)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(s))
            s = New RectangleF(xPos + 285, currY, 85, 60)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(s))
            s = New RectangleF(xPos + 370, currY, 130, 60)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(s))
            s = New RectangleF(xPos + 500, currY, 85, 60)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(s))
            s = New RectangleF(xPos + 585, currY, 85, 60)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(s))
            s = New RectangleF(xPos + 670, currY, 100, 60)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(s))
            s = New RectangleF(xPos + 770, currY, 100, 60)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(s))
            s = New RectangleF(xPos + 870, currY, 130, 60)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(s))
        Next

        ' True only when the page starts past the last row, that is pageCount * 11 = Rows.Count.
        ' With an empty grid, the first call stops here after the header and empty grid, and the
        ' shared counters are reset.
        If ((pageCount) * (linesPerPage + 1) + lineCount = (dbGridView.Rows.Count + 1)) Then 'ultima linie din tabela DataGridView1
            pageCount = 0
            pageTotal = 0
            lineCount = 1
            e.HasMorePages = False
            Exit Sub
        End If

        ' rand primul
        currY = CInt(yPos + (1 * 60) - 60 + 85)
        s = New RectangleF(xPos, currY, 50, 60)
        ' The number shown is the row's 1-based position across all pages, for example 12 for the
        ' first row of the second page.
        e.Graphics.DrawString(((pageCount) * (linesPerPage + 1) + lineCount), Font3, Brushes.Black, s, drawFormat)

        s = New RectangleF(xPos + 50, currY, 150, 60)
        ' Cells 1 and 3 to 10 fill the nine text columns in order; cells 0 and 2 are not printed.
        DisplayString = dbGridView.Rows(pageCount * (linesPerPage + 1)).Cells(1).Value.ToString
        e.Graphics.DrawString(DisplayString, Font3, Brushes.Black, s, drawFormat)

        s = New RectangleF(xPos + 200, currY, 85, 60)
        DisplayString = dbGridView.Rows(pageCount * (linesPerPage + 1)).Cells(3).Value.ToString
        e.Graphics.DrawString(DisplayString, Font3, Brushes.Black, s, drawFormat)

        s = New RectangleF(xPos + 285, currY, 85, 60)
        DisplayString = dbGridView.Rows(pageCount * (linesPerPage + 1)).Cells(4).Value.ToString
        e.Graphics.DrawString(DisplayString, Font3, Brushes.Black, s, drawFormat)

        s = New RectangleF(xPos + 370, currY, 130, 60)
        DisplayString = dbGridView.Rows(pageCount * (linesPerPage + 1)).Cells(5).Value.ToString
        e.Graphics.DrawString(DisplayString, Font3, Brushes.Black, s, drawFormat)

        s = New RectangleF(xPos + 500, currY, 85, 60)
        DisplayString = dbGridView.Rows(pageCount * (linesPerPage + 1)).Cells(6).Value.ToString
        e.Graphics.DrawString(DisplayString, Font3, Brushes.Black, s, drawFormat)

        s = New RectangleF(xPos + 585, currY, 85, 60)
        DisplayString = dbGridView.Rows(pageCount * (linesPerPage + 1)).Cells(7).Value.ToString
        e.Graphics.DrawString(DisplayString, Font3, Brushes.Black, s, drawFormat)

        s = New RectangleF(xPos + 670, currY, 100, 60)
        DisplayString = dbGridView.Rows(pageCount * (linesPerPage + 1)).Cells(8).Value.ToString
        e.Graphics.DrawString(DisplayString, Font3, Brushes.Black, s, drawFormat)

        s = New RectangleF(xPos + 770, currY, 100, 60)
        DisplayString = dbGridView.Rows(pageCount * (linesPerPage + 1)).Cells(9).Value.ToString
        e.Graphics.DrawString(DisplayString, Font3, Brushes.Black, s, drawFormat)

        s = New RectangleF(xPos + 870, currY, 130, 60)
        DisplayString = dbGridView.Rows(pageCount * (linesPerPage + 1)).Cells(10).Value.ToString
        e.Graphics.DrawString(DisplayString, Font3, Brushes.Black, s, drawFormat)

        ' Draws offsets 1 to linesPerPage; the grid row index is pageCount * 11 + lineCount.
        Do While lineCount <= linesPerPage
            ' Ends the run as soon as the index passes the last row. With 25 rows, the third page
            ' draws rows 22, 23 and 24; at lineCount 3 the index 25 equals Rows.Count, so printing
            ' stops and the counters are reset.
            If ((pageCount * (linesPerPage + 1) + lineCount) = dbGridView.Rows.Count) Then
                pageCount = 0
                pageTotal = 0
                lineCount = 1
                e.HasMorePages = False
                Exit Sub
            End If

            ' Row lineCount lands on grid box lineCount; for example, lineCount 1 gives 35 + 60 +
            ' 85 = 180.
            currY = CInt(yPos + (lineCount * 60) + 85)
            s = New RectangleF(xPos, currY, 50, 60)
            ' The shown number is index + 1, continuing the first row's numbering.
            e.Graphics.DrawString(((pageCount * (linesPerPage + 1) + lineCount) + 1), Font3, Brushes.Black, s, drawFormat)

            s = New RectangleF(xPos + 50, currY, 150, 60)
            DisplayString = dbGridView.Rows(pageCount * (linesPerPage + 1) + lineCount).Cells(1).Value.ToString
            e.Graphics.DrawString(DisplayString, Font3, Brushes.Black, s, drawFormat)

            s = New RectangleF(xPos + 200, currY, 85, 60)
            DisplayString = dbGridView.Rows(pageCount * (linesPerPage + 1) + lineCount).Cells(3).Value.ToString
            e.Graphics.DrawString(DisplayString, Font3, Brushes.Black, s, drawFormat)

            s = New RectangleF(xPos + 285, currY, 85, 60)
            DisplayString = dbGridView.Rows(pageCount * (linesPerPage + 1) + lineCount).Cells(4).Value.ToString
            e.Graphics.DrawString(DisplayString, Font3, Brushes.Black, s, drawFormat)

            s = New RectangleF(xPos + 370, currY, 130, 60)
            DisplayString = dbGridView.Rows(pageCount * (linesPerPage + 1) + lineCount).Cells(5).Value.ToString
            e.Graphics.DrawString(DisplayString, Font3, Brushes.Black, s, drawFormat)

            s = New RectangleF(xPos + 500, currY, 85, 60)
            DisplayString = dbGridView.Rows(pageCount * (linesPerPage + 1) + lineCount).Cells(6).Value.ToString
            e.Graphics.DrawString(DisplayString, Font3, Brushes.Black, s, drawFormat)

            s = New RectangleF(xPos + 585, currY, 85, 60)
            DisplayString = dbGridView.Rows(pageCount * (linesPerPage + 1) + lineCount).Cells(7).Value.ToString
            e.Graphics.DrawString(DisplayString, Font3, Brushes.Black, s, drawFormat)

            s = New RectangleF(xPos + 670, currY, 100, 60)
            DisplayString = dbGridView.Rows(pageCount * (linesPerPage + 1) + lineCount).Cells(8).Value.ToString
            e.Graphics.DrawString(DisplayString, Font3, Brushes.Black, s, drawFormat)

            s = New RectangleF(xPos + 770, currY, 100, 60)
            DisplayString = dbGridView.Rows(pageCount * (linesPerPage + 1) + lineCount).Cells(9).Value.ToString
            e.Graphics.DrawString(DisplayString, Font3, Brushes.Black, s, drawFormat)

            s = New RectangleF(xPos + 870, currY, 130, 60)
            DisplayString = dbGridView.Rows(pageCount * (linesPerPage + 1) + lineCount).Cells(10).Value.ToString
            e.Graphics.DrawString(DisplayString, Font3, Brushes.Black, s, drawFormat)

            lineCount += 1
        Loop
        ' Reached only after a full page of 11 rows. With 22 rows the second page ends here:
        ' pageCount becomes 2, which is not below pageTotal, so the run ends.
        pageCount += 1
        ' here we check if the we still have anymore item to add
        ' if we have then e.HasMorePages will be True and another
        ' page will be 'printed'. If not we set default value for global
        ' variable pageCount and e.HasMorePages = false to stop
        ' the PrintPage event
        If pageCount < pageTotal Then
            e.HasMorePages = True
        Else
            ' Zeroing pageTotal makes the next run recompute it, while nNrOfPages is kept so
            ' preview navigation still works.
            pageCount = 0
            pageTotal = 0
            lineCount = 1
            e.HasMorePages = False
        End If
        End Using
    End Sub

    Private Sub frmFurnizoriTip_Resize(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Resize
        ' Each of the three labels gets 205/640 of the form width, about 32%, for example 205 on a
        ' 640-wide form; the Double result is rounded into the Integer width.
        ToolStripStatusLabel1.Width = Me.Width * 205 / 640
        ToolStripStatusLabel2.Width = Me.Width * 205 / 640
        ToolStripStatusLabel3.Width = Me.Width * 205 / 640
    End Sub
End Class
