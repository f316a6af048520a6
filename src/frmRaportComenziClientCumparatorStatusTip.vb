''' <summary>
''' Previews and prints the rows of the grid on frmRaportComenziClientCumparatorStatus as a paged
''' table. Each page has a header band, eight column headings and up to 31 data rows, and a total
''' line follows the last row. PrintPage draws one page per call and keeps the page index and page
''' count in form fields, so each call continues where the previous one stopped. Those fields are
''' reset after the last page and again in BeginPrint. The preview's navigation buttons depend on
''' nNrOfPages, which is only set once PrintPage has run. The print button sends the same document
''' to a printer chosen in a dialog.
''' </summary>
Public Class frmRaportComenziClientCumparatorStatusTip
    ''' <summary>
    ''' Zero-based index of the page PrintPage is drawing; advanced after each full page and reset
    ''' to 0 when a run ends or begins.
    ''' </summary>
    Dim pageCount As Integer
    ''' <summary>
    ''' Zero means the page count is not yet known; PrintPage computes it on the first page of each
    ''' run and clears it again at the end.
    ''' </summary>
    Dim pageTotal As Integer
    ''' <summary>
    ''' Zero-based page shown in the preview, kept in step with PrintPreviewControl1.StartPage; the
    ''' status label shows it plus one.
    ''' </summary>
    Dim DisplayPage As Integer
    ''' <summary>
    ''' Copy of pageTotal that is not cleared when a run ends, so the navigation buttons still know
    ''' the page count after rendering has finished.
    ''' </summary>
    Dim nNrOfPages As Integer
    ''' <summary>
    ''' Set to 30 by PrintPage; a page holds linesPerPage + 1 rows, one in slot 0 and the rest in
    ''' slots 1 to linesPerPage.
    ''' </summary>
    Dim linesPerPage As Integer
    ''' <summary>
    ''' Grid of the source report form; every page reads its rows and cells directly from it.
    ''' </summary>
    Dim dbGridView As DataGridView
    Private Sub frmRaportComenziClientCumparatorStatusTip_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        MyBase.Dispose()
    End Sub
    Private Sub frmRaportComenziClientCumparatorStatusTip_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The source form must already be loaded, because its grid is taken through the default
        ' instance and read again for every page drawn.
        dbGridView = frmRaportComenziClientCumparatorStatus.DataGridView1
        ' A Zoom of 1 is actual size, which matches the 100% shown in the label.
        PrintPreviewControl1.Zoom = 1
        ToolStripStatusLabel3.Text = "Zoom: 100%"
        ToolStripStatusLabel1.Text = "Pagina curentă: 1"
        PrintDocument1.DocumentName = CInt(Math.Ceiling((dbGridView.Rows.Count + 1) / 31))
    End Sub
    Private Sub frmRaportComenziClientCumparatorStatusTip_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize

        ' Each of the three labels gets 205/640 of the form width; for example, a form 800 wide
        ' gives 256.25, which is rounded to 256 when assigned to the integer Width.
        ToolStripStatusLabel1.Width = (Me.Width * 205) / 640
        ToolStripStatusLabel2.Width = (Me.Width * 205) / 640
        ToolStripStatusLabel3.Width = (Me.Width * 205) / 640
    End Sub
    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        ' StartPage is zero-based, while the label counts from one.
        PrintPreviewControl1.StartPage = 0
        DisplayPage = 0
        ToolStripStatusLabel1.Text = "Pagina curentă: 1"
    End Sub
    Private Sub ToolStripButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton3.Click
        ' On the first page the button does nothing, so DisplayPage never goes below zero.
        If DisplayPage <> 0 Then
            DisplayPage = DisplayPage - 1
            PrintPreviewControl1.StartPage = DisplayPage
            ToolStripStatusLabel1.Text = "Pagina curentă: " & DisplayPage + 1
        End If
    End Sub
    Private Sub ToolStripButton4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton4.Click
        ' nNrOfPages is 0 until the preview has rendered, so this button has no effect before
        ' then; with 3 pages, DisplayPage stops at 2.
        If DisplayPage < nNrOfPages - 1 Then
            DisplayPage = DisplayPage + 1
            PrintPreviewControl1.StartPage = DisplayPage
            ToolStripStatusLabel1.Text = "Pagina curentă: " & DisplayPage + 1
        End If
    End Sub
    Private Sub ToolStripButton5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton5.Click
        ' Math.Max keeps the page at 0 when the page count is still unknown.
        PrintPreviewControl1.StartPage = Math.Max(nNrOfPages - 1, 0)
        DisplayPage = Math.Max(nNrOfPages - 1, 0)
        ToolStripStatusLabel1.Text = "Pagina curentă: " & DisplayPage + 1
    End Sub
    Private Sub LătimeaPaginiiToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LătimeaPaginiiToolStripMenuItem.Click
        ' AutoZoom scales the page to fit the control, so the label cannot show a percentage.
        PrintPreviewControl1.AutoZoom = True
        ToolStripStatusLabel3.Text = "Zoom: Auto"
    End Sub
    Private Sub ToolStripMenuItem6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem6.Click
        ' Setting Zoom also turns AutoZoom off, which undoes the page-width mode chosen from the
        ' menu.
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
        ' Opens the named topic in the compiled help file next to the application.
        Help.ShowHelp(Me, "ixmeLia.chm", HelpNavigator.Topic, "Prezentare.htm")
    End Sub
    Private Sub ToolStripButton7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton7.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Called once per page by both the preview and the printer. The handler draws the header and
    ''' empty grid first, then fills slot 0 and slots 1 to 30 from rows starting at pageCount * 31.
    ''' When the rows run out, it writes the total in the next free slot and ends the run; otherwise
    ''' it advances pageCount and asks for another page.
    ''' </summary>
    Private Sub PrintDocument1_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument1.PrintPage
        ' Declare variables and fonts.
        Dim YPosition As Single = 35
        Dim XPosition As Single = 35
        Dim cellText As String = ""
        Dim itemLine As Integer
        Dim line As Integer
        ' Counts slots after the first on the current page; slot 0 is filled by separate code
        ' before the loop.
        Dim nDetailCurentLine As Integer = 1

        '=========================================================
        '            Defineste fonturile
        '=========================================================

        'Font pentru titlul raportului
        Dim RapFontArial12Bold As New Font("Arial", 12, FontStyle.Bold, GraphicsUnit.Point)

        'Font pentru denumirea firmei
        Dim RapFontArial11Bold As New Font("Arial", 11, FontStyle.Bold, GraphicsUnit.Point)

        'Font pentru antetele de coloana
        Dim RapFontArial10Regular As New Font("Arial", 10, FontStyle.Regular, GraphicsUnit.Point)

        'Font pentru datele din celulele tabelei
        Dim RapFontArial9Regular As New Font("Arial", 9, FontStyle.Regular, GraphicsUnit.Point)

        'Font pentru total
        Dim RapFontArial9Bold As New Font("Arial", 9, FontStyle.Bold, GraphicsUnit.Point)
        '=========================================================
        If pageTotal = 0 Then
            'Determina de câte pagini are nevoie pentru a 
            'tipari toate liniile din grid
            ' - obtine numarul liniilor pentru o pagina
            linesPerPage = 30
            'stabileste cate pagini sunt
            pageTotal = Math.Ceiling((dbGridView.Rows.Count + 1) / (linesPerPage + 1))
            ' Each page has 31 slots, and the +1 reserves one slot for the total line. For
            ' example, 45 rows give Ceiling(46 / 31) = 2 pages, while 31 rows also give 2 pages,
            ' with the total alone on the second.
            nNrOfPages = pageTotal
            'scrie numarul de pagini in statusbar
            ToolStripStatusLabel2.Text = "Număr de pagini: " & pageTotal
        End If
        '=========================================================

        Dim Rect As New RectangleF(XPosition, YPosition, 275, 60)
        ' NoClip lets text that does not fit its cell spill past the rectangle instead of being
        ' cut off.
        Dim sf As StringFormat = New StringFormat(StringFormatFlags.NoClip)
        ' The Finally block disposes the fonts and string format after each page, including when
        ' drawing throws.
        Try
        '=========================================================
        Dim settings As New AppSettings(AppSettings.Config.PrivateFile)
        'Alineaza textul in mijloc (pe center)
        sf.Alignment = StringAlignment.Center
        ' Without a hotkey prefix, an ampersand in grid data or titles is printed as itself
        ' instead of underlining the next character.
        sf.HotkeyPrefix = Drawing.Text.HotkeyPrefix.None


        '=========================================================
        Dim dblbuffer As String
        ' The left header cell shows the company name, with a DEMO suffix when bDemoVersion is
        ' set.
        If bDemoVersion = True Then
            dblbuffer = InfoFirma.Get_InfoFirma("Denumire") + " DEMO"
        Else
            dblbuffer = sDenumireFirma
        End If

        e.Graphics.DrawString(dblbuffer, RapFontArial11Bold, Brushes.Black, Rect, sf)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(Rect))

        'celula titlu
        Rect = New RectangleF(XPosition + 275, YPosition, 275, 60)
        ' The gray fill is drawn before the border and the text so it does not cover them; the
        ' text rectangle below is inset 2 units from the top.
        e.Graphics.FillRectangle(Brushes.LightGray, Rectangle.Truncate(Rect))
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(Rect))
        Rect = New RectangleF(XPosition + 275, YPosition + 2, 275, 55)
        e.Graphics.DrawString(frmRaportComenziClientCumparatorStatus.Text, RapFontArial12Bold, Brushes.Black, Rect, sf)

        'celula numarator pagini
        Rect = New RectangleF(XPosition + 550, YPosition, 200, 60)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(Rect))
        Rect = New RectangleF(XPosition + 550, YPosition + 25, 200, 20)
        ' pageCount is zero-based, so the first page reads "Pagina 1 din 2" for a two-page report.
        e.Graphics.DrawString("Pagina " & pageCount + 1 & " din " & pageTotal, RapFontArial10Regular, Brushes.Black, Rect, sf)

        'randul de antet al coloanelor
        Rect = New RectangleF(XPosition, YPosition + 60, 750, 30)
        ' The heading band spans y 95 to 125. Its eight cells start at x offsets 0, 90, 170, 250,
        ' 340, 480, 570 and 660, whose widths add up to the band's 750, and the data rows below
        ' reuse the same offsets.
        e.Graphics.FillRectangle(Brushes.LightGray, Rectangle.Truncate(Rect))
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(Rect))

        'celula Status
        Rect = New RectangleF(XPosition, YPosition + 60, 90, 30)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(Rect))
        e.Graphics.DrawString("Status", RapFontArial10Regular, Brushes.Black, Rect, sf)

        'celula Numar
        Rect = New RectangleF(XPosition + 90, YPosition + 60, 80, 30)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(Rect))
        e.Graphics.DrawString("Număr", RapFontArial10Regular, Brushes.Black, Rect, sf)

        'celula Data
        Rect = New RectangleF(XPosition + 170, YPosition + 60, 80, 30)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(Rect))
        e.Graphics.DrawString("Data", RapFontArial10Regular, Brushes.Black, Rect, sf)

        'Celula Termen livrare
        Rect = New RectangleF(XPosition + 250, YPosition + 60, 90, 30)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(Rect))
        e.Graphics.DrawString("Termen de livrare", RapFontArial10Regular, Brushes.Black, Rect, sf)

        'Celula Cumparator
        Rect = New RectangleF(XPosition + 340, YPosition + 60, 140, 30)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(Rect))
        e.Graphics.DrawString("Cumpărător", RapFontArial10Regular, Brushes.Black, Rect, sf)

        'Celula Nr. ordine Reg. Com.
        Rect = New RectangleF(XPosition + 480, YPosition + 60, 90, 30)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(Rect))
        e.Graphics.DrawString("Nr. ordine Reg. Com.", RapFontArial10Regular, Brushes.Black, Rect, sf)

        'celula CIF / CNP
        Rect = New RectangleF(XPosition + 570, YPosition + 60, 90, 30)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(Rect))
        e.Graphics.DrawString("CIF / CNP", RapFontArial10Regular, Brushes.Black, Rect, sf)

        'Celula Total
        Rect = New RectangleF(XPosition + 660, YPosition + 60, 90, 30)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(Rect))
        e.Graphics.DrawString("Total", RapFontArial10Regular, Brushes.Black, Rect, sf)
        '=========================================================
        ' Creeaza randurile tabelului, a cate 30 pixeli
        '=========================================================

        For line = 0 To linesPerPage
            ' Draws all 31 empty bordered rows on every page, including the last. The top of row n
            ' is 35 + 30n + 90, so row 30 spans 1025 to 1055.
            itemLine = YPosition + (line * 30) + 90
            Rect = New RectangleF(XPosition, itemLine, 750, 30)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(Rect))

            'celula Status
            Rect = New RectangleF(XPosition, itemLine, 90, 30)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(Rect))

            'celula Numar
            Rect = New RectangleF(XPosition + 90, itemLine, 80, 30)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(Rect))

            'celula Data
            Rect = New RectangleF(XPosition + 170, itemLine, 80, 30)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(Rect))

            'Celula Termen livrare
            Rect = New RectangleF(XPosition + 250, itemLine, 90, 30)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(Rect))

            'Celula Cumparator
            Rect = New RectangleF(XPosition + 340, itemLine, 140, 30)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(Rect))

            'Celula Nr. ordine Reg. Com.
            Rect = New RectangleF(XPosition + 480, itemLine, 90, 30)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(Rect))

            'Celula CIF / CNP
            Rect = New RectangleF(XPosition + 570, itemLine, 90, 30)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(Rect))

            'Celula Total
            Rect = New RectangleF(XPosition + 660, itemLine, 90, 30)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(Rect))
        Next

        '=========================================================
        ' Tipareste datele din celulele tabelei
        '=========================================================


        'verifica pentru a vedea daca sunt date in tabela rapoarte
        If pageCount * (linesPerPage + 1) + nDetailCurentLine = dbGridView.Rows.Count + 1 Then

            ' This branch runs when earlier pages have already printed every row, because
            ' pageCount * 31 equals Rows.Count. With 31 rows it matches on page 1 (32 = 32), and
            ' with an empty grid it matches on page 0, so that page shows only the headings and
            ' the total.
            itemLine = CInt(YPosition + 90)
            Rect = New RectangleF(XPosition + 570, itemLine, 90, 30)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(Rect))
            e.Graphics.DrawString("Total:", RapFontArial9Bold, Brushes.Black, Rect, sf)

            Rect = New RectangleF(XPosition + 660, itemLine, 90, 30)
            ' The total value is copied as text from the source form's second status label, not
            ' summed from the grid.
            e.Graphics.DrawString(frmRaportComenziClientCumparatorStatus.ToolStripStatusLabel2.Text, RapFontArial9Bold, Brushes.Black, Rect, sf)

            ' Clearing the counters makes the next preview or print start again at page 0 and
            ' recompute the page count; HasMorePages False ends this run.
            pageCount = 0
            pageTotal = 0
            nDetailCurentLine = 1
            e.HasMorePages = False
            Exit Sub

        End If

        'pentru prima valoare
        itemLine = CInt(YPosition + 90)

        Rect = New RectangleF(XPosition, itemLine, 90, 30)
        ' The first row on a page has index pageCount * 31 (page 2 starts at row 62). Cells 0 to 7
        ' fill the columns from left to right.
        cellText = dbGridView.Rows(pageCount * (linesPerPage + 1)).Cells(0).Value.ToString
        e.Graphics.DrawString(cellText, RapFontArial9Regular, Brushes.Black, Rect, sf)

        Rect = New RectangleF(XPosition + 90, itemLine, 80, 30)
        cellText = dbGridView.Rows(pageCount * (linesPerPage + 1)).Cells(1).Value.ToString
        e.Graphics.DrawString(cellText, RapFontArial9Regular, Brushes.Black, Rect, sf)

        Rect = New RectangleF(XPosition + 170, itemLine, 80, 30)
        cellText = dbGridView.Rows(pageCount * (linesPerPage + 1)).Cells(2).Value.ToString
        e.Graphics.DrawString(cellText, RapFontArial9Regular, Brushes.Black, Rect, sf)

        Rect = New RectangleF(XPosition + 250, itemLine, 90, 30)
        cellText = dbGridView.Rows(pageCount * (linesPerPage + 1)).Cells(3).Value.ToString
        e.Graphics.DrawString(cellText, RapFontArial9Regular, Brushes.Black, Rect, sf)

        Rect = New RectangleF(XPosition + 340, itemLine, 140, 30)
        cellText = dbGridView.Rows(pageCount * (linesPerPage + 1)).Cells(4).Value.ToString
        e.Graphics.DrawString(cellText, RapFontArial9Regular, Brushes.Black, Rect, sf)

        Rect = New RectangleF(XPosition + 480, itemLine, 90, 30)
        cellText = dbGridView.Rows(pageCount * (linesPerPage + 1)).Cells(5).Value.ToString
        e.Graphics.DrawString(cellText, RapFontArial9Regular, Brushes.Black, Rect, sf)

        Rect = New RectangleF(XPosition + 570, itemLine, 90, 30)
        cellText = dbGridView.Rows(pageCount * (linesPerPage + 1)).Cells(6).Value.ToString
        e.Graphics.DrawString(cellText, RapFontArial9Regular, Brushes.Black, Rect, sf)

        Rect = New RectangleF(XPosition + 660, itemLine, 90, 30)
        cellText = dbGridView.Rows(pageCount * (linesPerPage + 1)).Cells(7).Value.ToString
        e.Graphics.DrawString(cellText, RapFontArial9Regular, Brushes.Black, Rect, sf)

        ' Slots 1 to 30 take the rows after the page's first; each slot first checks whether the
        ' rows are exhausted.
        For nDetailCurentLine = 1 To linesPerPage

            'verifica pentru a vedea daca sunt date in tabela rapoarte
            If pageCount * (linesPerPage + 1) + nDetailCurentLine = dbGridView.Rows.Count Then

                ' The slot whose row index would equal Rows.Count is one past the last row, so it
                ' holds the total instead. With 45 rows, page 1 fills slots 0 to 13 with rows 31
                ' to 44, and the total goes in slot 14.
                itemLine = CInt(YPosition + (nDetailCurentLine * 30) + 90)
                Rect = New RectangleF(XPosition + 570, itemLine, 90, 30)
                e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(Rect))
                e.Graphics.DrawString("Total:", RapFontArial9Bold, Brushes.Black, Rect, sf)

                Rect = New RectangleF(XPosition + 660, itemLine, 90, 30)
                e.Graphics.DrawString(frmRaportComenziClientCumparatorStatus.ToolStripStatusLabel2.Text, RapFontArial9Bold, Brushes.Black, Rect, sf)

                pageCount = 0
                pageTotal = 0
                nDetailCurentLine = 1
                e.HasMorePages = False
                Exit Sub

            End If

            ' Slot n sits 30n below the first data row, at y 125.
            itemLine = CInt(YPosition + (nDetailCurentLine * 30) + 90)

            Rect = New RectangleF(XPosition, itemLine, 90, 30)
            ' The row index is the page's first row plus the slot number; for example, page 1,
            ' slot 5 reads row 36.
            cellText = dbGridView.Rows(pageCount * (linesPerPage + 1) + nDetailCurentLine).Cells(0).Value.ToString
            e.Graphics.DrawString(cellText, RapFontArial9Regular, Brushes.Black, Rect, sf)

            Rect = New RectangleF(XPosition + 90, itemLine, 80, 30)
            cellText = dbGridView.Rows(pageCount * (linesPerPage + 1) + nDetailCurentLine).Cells(1).Value.ToString
            e.Graphics.DrawString(cellText, RapFontArial9Regular, Brushes.Black, Rect, sf)

            Rect = New RectangleF(XPosition + 170, itemLine, 80, 30)
            cellText = dbGridView.Rows(pageCount * (linesPerPage + 1) + nDetailCurentLine).Cells(2).Value.ToString
            e.Graphics.DrawString(cellText, RapFontArial9Regular, Brushes.Black, Rect, sf)

            Rect = New RectangleF(XPosition + 250, itemLine, 90, 30)
            cellText = dbGridView.Rows(pageCount * (linesPerPage + 1) + nDetailCurentLine).Cells(3).Value.ToString
            e.Graphics.DrawString(cellText, RapFontArial9Regular, Brushes.Black, Rect, sf)

            Rect = New RectangleF(XPosition + 340, itemLine, 140, 30)
            cellText = dbGridView.Rows(pageCount * (linesPerPage + 1) + nDetailCurentLine).Cells(4).Value.ToString
            e.Graphics.DrawString(cellText, RapFontArial9Regular, Brushes.Black, Rect, sf)

            Rect = New RectangleF(XPosition + 480, itemLine, 90, 30)
            cellText = dbGridView.Rows(pageCount * (linesPerPage + 1) + nDetailCurentLine).Cells(5).Value.ToString
            e.Graphics.DrawString(cellText, RapFontArial9Regular, Brushes.Black, Rect, sf)

            Rect = New RectangleF(XPosition + 570, itemLine, 90, 30)
            cellText = dbGridView.Rows(pageCount * (linesPerPage + 1) + nDetailCurentLine).Cells(6).Value.ToString
            e.Graphics.DrawString(cellText, RapFontArial9Regular, Brushes.Black, Rect, sf)

            Rect = New RectangleF(XPosition + 660, itemLine, 90, 30)
            cellText = dbGridView.Rows(pageCount * (linesPerPage + 1) + nDetailCurentLine).Cells(7).Value.ToString
            e.Graphics.DrawString(cellText, RapFontArial9Regular, Brushes.Black, Rect, sf)

        Next nDetailCurentLine

        'trece la pagina urmatoare
        pageCount = pageCount + 1

        'verifica daca exista inca pagini care trebuie tiparite
        If pageCount < pageTotal Then

            'daca da, anunta aplicatia ca mai sunt pagini de tiparit
            e.HasMorePages = True

        Else
            ' Resets the counters the same way the total branches do, so a later run starts from
            ' page 0.
            pageCount = 0
            pageTotal = 0
            nDetailCurentLine = 1
            e.HasMorePages = False
        End If

        Finally
            ' The fonts and format are created anew on every page, so they are disposed here on
            ' every page as well.
            sf.Dispose()
            RapFontArial12Bold.Dispose()
            RapFontArial11Bold.Dispose()
            RapFontArial10Regular.Dispose()
            RapFontArial9Regular.Dispose()
            RapFontArial9Bold.Dispose()
        End Try
    End Sub

    Private Sub PrintDocument1_BeginPrint(ByVal sender As System.Object, ByVal e As System.Drawing.Printing.PrintEventArgs) Handles PrintDocument1.BeginPrint
        ' Resetting here lets a run that follows an interrupted one start at page 0 and recompute
        ' the page count.
        pageCount = 0
        pageTotal = 0
    End Sub

    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        PrintDialog1.AllowPrintToFile = False
        PrintDialog1.AllowSelection = False
        ' With selection and page ranges disabled, the dialog can only print the whole document.
        PrintDialog1.AllowSomePages = False
        PrintDialog1.Document = Me.PrintDocument1

        If PrintDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            ' The chosen printer's settings are copied to the document before printing, so the
            ' output goes to that printer.
            PrintDocument1.PrinterSettings = PrintDialog1.PrinterSettings
            ' previzualizarea (in Mono) lasa documentul legat de controlerul ei; tiparirea trebuie sa mearga la imprimanta
            PrintDocument1.PrintController = New ControlerTiparire()
            PrintDocument1.Print()
        End If
    End Sub
End Class
