''' <summary>
''' Shows a print preview of the grid held by frmRaportAvizeAnulatePerCumparator and prints it as a
''' paged table with a company header, column titles and a closing total line. On load the form
''' takes that grid as its data source. BeginPrint resets the page counters, then PrintPage draws
''' one page per call. The first call works out the page total and copies it to nNrOfPages for the
''' page buttons. pageCount and pageTotal carry state between calls and go back to zero after the
''' last page, so the next preview or print run starts over; the toolbar moves PrintPreviewControl1
''' between pages and zoom levels, and the print button sends the same document to a printer chosen
''' in PrintDialog1.
''' </summary>
Public Class frmRaportAvizeAnulatePerCumparatorTip
    ''' <summary>
    ''' Zero-based index of the page PrintPage is drawing; it advances after each full page and
    ''' returns to 0 after the last page and in BeginPrint.
    ''' </summary>
    Private pageCount As Integer
    ''' <summary>
    ''' Zero means the total is not yet known, which makes the next PrintPage call compute it from
    ''' the current row count.
    ''' </summary>
    Private pageTotal As Integer
    ''' <summary>
    ''' Zero-based page shown in the preview; the status label shows it plus one.
    ''' </summary>
    Private DisplayPage As Integer
    ''' <summary>
    ''' Copy of the page total kept for navigation, because pageTotal is cleared as soon as the last
    ''' page is drawn.
    ''' </summary>
    Private nNrOfPages As Integer
    ''' <summary>
    ''' Set to 29 in PrintPage; each page has linesPerPage + 1 = 30 row slots, with slot 0 filled
    ''' before the loop and slots 1 to 29 inside it.
    ''' </summary>
    Private linesPerPage As Integer
    ''' <summary>
    ''' Every page reads its rows from this grid, which belongs to the report form rather than to
    ''' this one.
    ''' </summary>
    Private dbGridView As DataGridView

#Region "Evenimente tipărire"

    Private Sub frmRaportAvizeAnulatePerCumparatorTip_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Releases the form's resources as it closes, so the close button and the window's own
        ' close both end here.
        Me.Dispose()
    End Sub

    Private Sub frmRaportAvizeAnulatePerCumparatorTip_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Goes through the source form's default instance, so the preview shows whatever rows that
        ' grid holds when this form loads.
        dbGridView = frmRaportAvizeAnulatePerCumparator.DataGridView1

        ' Starts at 100% so the zoom shown in the status label matches the control.
        PrintPreviewControl1.Zoom = 1
        ToolStripStatusLabel3.Text = "Zoom: 100%"
        ToolStripStatusLabel1.Text = "Pagina curentă: 1"
        ' This uses the same (rows + 1) / 30 formula as PrintPage: 29 rows gives 1, 30 gives 2.
        ' The Integer is converted implicitly to the DocumentName string.
        PrintDocument1.DocumentName = CInt(Math.Ceiling((dbGridView.Rows.Count + 1) / 30))
    End Sub

    Private Sub frmRaportAvizeAnulatePerCumparatorTip_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        ' Each of the three labels gets 205/640 of the form width, e.g. a width of 800 gives 256,
        ' so together they use 615/640 of the bar; the Double result is converted implicitly to
        ' Integer.
        ToolStripStatusLabel1.Width = Me.Width * 205 / 640
        ToolStripStatusLabel2.Width = Me.Width * 205 / 640
        ToolStripStatusLabel3.Width = Me.Width * 205 / 640
    End Sub

#End Region

#Region "Mutari pagini"

    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        ' Jumps back to the first page without checking the page count, since page 0 always
        ' exists.
        PrintPreviewControl1.StartPage = 0
        DisplayPage = 0
        ToolStripStatusLabel1.Text = "Pagina curentă: 1"
    End Sub

    Private Sub ToolStripButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton3.Click
        ' Stays on the first page instead of going to a negative StartPage.
        If DisplayPage <> 0 Then
            DisplayPage -= 1
            PrintPreviewControl1.StartPage = DisplayPage
            ToolStripStatusLabel1.Text = "Pagina curentă: " & (DisplayPage + 1)
        End If
    End Sub

    Private Sub ToolStripButton4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton4.Click
        ' nNrOfPages is 0 until PrintPage has drawn the first page, so before that this button
        ' does nothing.
        If DisplayPage < nNrOfPages - 1 Then
            DisplayPage += 1
            PrintPreviewControl1.StartPage = DisplayPage
            ToolStripStatusLabel1.Text = "Pagina curentă: " & (DisplayPage + 1)
        End If
    End Sub

    Private Sub ToolStripButton5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton5.Click
        ' Max keeps the index at 0 while nNrOfPages is still 0, e.g. before the preview has been
        ' drawn.
        DisplayPage = Math.Max(nNrOfPages - 1, 0)
        PrintPreviewControl1.StartPage = DisplayPage
        ToolStripStatusLabel1.Text = "Pagina curentă: " & (DisplayPage + 1)
    End Sub
#End Region

#Region "Mutari zoom"

    Private Sub LătimeaPaginiiToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LătimeaPaginiiToolStripMenuItem.Click
        ' AutoZoom fits the whole page in the control; the fixed-zoom items turn it off again by
        ' setting Zoom.
        PrintPreviewControl1.AutoZoom = True
        ToolStripStatusLabel3.Text = "Zoom: Auto"
    End Sub

    Private Sub ToolStripMenuItem6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem6.Click
        PrintPreviewControl1.Zoom = 4.0
        ToolStripStatusLabel3.Text = "Zoom: 400%"
    End Sub

    Private Sub ToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem2.Click
        PrintPreviewControl1.Zoom = 2.0
        ToolStripStatusLabel3.Text = "Zoom: 200%"
    End Sub

    Private Sub ToolStripMenuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem3.Click
        PrintPreviewControl1.Zoom = 1.0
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
#End Region

    Private Sub ToolStripButton6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton6.Click
        ' Opens a fixed topic in the application's compiled help file.
        Help.ShowHelp(Me, "ixmeLia.chm", HelpNavigator.Topic, "Prezentare.htm")
    End Sub

    Private Sub ToolStripButton7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton7.Click
        ' Closing raises FormClosing, which disposes the form.
        Me.Close()
    End Sub

    Private Sub PrintDocument1_PrintPage(ByVal sender As System.Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument1.PrintPage
        Dim fTopMargin As Single = 35
        Dim fLeftMargin As Single = 35
        Dim lvlValue As String = ""
        Dim nAux As Integer
        Dim j As Integer
        Dim k As Integer = 1

        ' The fonts and the StringFormat are created again on each page and released in the
        ' Finally block, even when a cell read throws or the total branch leaves early with Exit
        ' Sub.
        Dim fontTextObj As New Font("Arial", 14, FontStyle.Bold, GraphicsUnit.Point)
        Dim fontAntet0 As New Font("Arial", 11, FontStyle.Bold, GraphicsUnit.Point)
        Dim fontTextItem As New Font("Arial", 10, FontStyle.Regular, GraphicsUnit.Point)
        Dim fontTextData As New Font("Arial", 9, FontStyle.Regular, GraphicsUnit.Point)
        Dim fontAntet As New Font("Arial", 9, FontStyle.Bold, GraphicsUnit.Point)

        Dim currentTextRectangle As RectangleF
        Dim objStringFormat As New StringFormat(StringFormatFlags.NoClip)
        Try


        ' Only the first call of a run finds pageTotal at 0, so the row count is read once per run
        ' and later pages reuse it.
        If pageTotal = 0 Then
            linesPerPage = 29
            ' Each page draws linesPerPage + 1 = 30 slots and the total takes the slot after the
            ' last row: 59 rows gives Ceiling(60 / 30) = 2 pages. The Double from Ceiling is
            ' converted implicitly to Integer.
            pageTotal = Math.Ceiling((dbGridView.Rows.Count + 1) / (linesPerPage + 1))

            ' Kept apart from pageTotal so the page buttons still know the count after the last
            ' page resets pageTotal.
            nNrOfPages = pageTotal
            ToolStripStatusLabel2.Text = "Număr de pagini: " & pageTotal
        End If

        ' The header row is three boxes of 275, 275 and 200 units, 750 in all, the same width as
        ' the table below.
        currentTextRectangle = New RectangleF(fLeftMargin, fTopMargin, 275, 90)
        objStringFormat.Alignment = StringAlignment.Center
        objStringFormat.HotkeyPrefix = System.Drawing.Text.HotkeyPrefix.None
        Dim m_XMLDoc As New AppSettings(AppSettings.Config.PrivateFile)

        Dim numeFirma As String
        ' In the demo build the name comes from Get_InfoFirma with " DEMO" appended; otherwise the
        ' stored company name is printed.
        If bDemoVersion = True Then
            numeFirma = Get_InfoFirma("Denumire") & " DEMO"
        Else
            numeFirma = sDenumireFirma
        End If
        e.Graphics.DrawString(numeFirma, fontAntet0, Brushes.Black, currentTextRectangle, objStringFormat)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(currentTextRectangle))

        currentTextRectangle = New RectangleF(fLeftMargin + 275, fTopMargin, 275, 90)
        e.Graphics.FillRectangle(Brushes.LightGray, Rectangle.Truncate(currentTextRectangle))
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(currentTextRectangle))
        ' The title box is moved 5 units down inside the grey cell, so the title sits a little
        ' lower than the company name.
        currentTextRectangle = New RectangleF(fLeftMargin + 275, fTopMargin + 5, 275, 85)
        e.Graphics.DrawString(frmRaportAvizeAnulatePerCumparator.Text, fontTextObj, Brushes.Black, currentTextRectangle, objStringFormat)

        currentTextRectangle = New RectangleF(fLeftMargin + 550, fTopMargin, 200, 90)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(currentTextRectangle))
        currentTextRectangle = New RectangleF(fLeftMargin + 550, fTopMargin + 25, 200, 20)
        ' pageCount is zero-based, so the first page prints as "Pagina 1 din N".
        e.Graphics.DrawString("Pagina " & (pageCount + 1) & " din " & pageTotal, fontTextItem, Brushes.Black, currentTextRectangle, objStringFormat)


        '-----------------------------------------
        'antet tabel
        currentTextRectangle = New RectangleF(fLeftMargin, fTopMargin + 90, 750, 30)
        e.Graphics.FillRectangle(Brushes.LightGray, Rectangle.Truncate(currentTextRectangle))
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(currentTextRectangle))

        ' The column widths are 100, 100, 80, 150, 120, 100 and 100, which add up to 750. The same
        ' x offsets appear here, in the slot frame and in both data blocks, so a column change has
        ' to be made in all four places.
        currentTextRectangle = New RectangleF(fLeftMargin, fTopMargin + 90, 100, 30)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(currentTextRectangle))
        e.Graphics.DrawString("Serie", fontTextItem, Brushes.Black, currentTextRectangle, objStringFormat)

        currentTextRectangle = New RectangleF(fLeftMargin + 100, fTopMargin + 90, 100, 30)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(currentTextRectangle))
        e.Graphics.DrawString("Număr", fontTextItem, Brushes.Black, currentTextRectangle, objStringFormat)

        currentTextRectangle = New RectangleF(fLeftMargin + 200, fTopMargin + 90, 80, 30)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(currentTextRectangle))
        e.Graphics.DrawString("Data", fontTextItem, Brushes.Black, currentTextRectangle, objStringFormat)

        currentTextRectangle = New RectangleF(fLeftMargin + 280, fTopMargin + 90, 150, 30)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(currentTextRectangle))
        e.Graphics.DrawString("Cumpărător", fontTextItem, Brushes.Black, currentTextRectangle, objStringFormat)

        currentTextRectangle = New RectangleF(fLeftMargin + 430, fTopMargin + 90, 120, 30)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(currentTextRectangle))
        e.Graphics.DrawString("Nr. ordine Reg. Com.", fontTextItem, Brushes.Black, currentTextRectangle, objStringFormat)

        currentTextRectangle = New RectangleF(fLeftMargin + 550, fTopMargin + 90, 100, 30)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(currentTextRectangle))
        e.Graphics.DrawString("CIF / CNP", fontTextItem, Brushes.Black, currentTextRectangle, objStringFormat)

        currentTextRectangle = New RectangleF(fLeftMargin + 650, fTopMargin + 90, 100, 30)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(currentTextRectangle))
        e.Graphics.DrawString("Total", fontTextItem, Brushes.Black, currentTextRectangle, objStringFormat)
        '------------------------------------------

        '-------------------------------------
        'chenar tabel
        For j = 0 To linesPerPage
            ' Slot j starts 120 units under the top margin, at 35 + 120 + 30j: slot 0 at 155 and
            ' slot 29 at 1025.
            nAux = fTopMargin + (j * 30) + 120
            currentTextRectangle = New RectangleF(fLeftMargin, nAux, 750, 30)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(currentTextRectangle))

            currentTextRectangle = New RectangleF(fLeftMargin, nAux, 100, 30)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(currentTextRectangle))

            currentTextRectangle = New RectangleF(fLeftMargin + 100, nAux, 100, 30)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(currentTextRectangle))

            currentTextRectangle = New RectangleF(fLeftMargin + 200, nAux, 80, 30)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(currentTextRectangle))

            currentTextRectangle = New RectangleF(fLeftMargin + 280, nAux, 150, 30)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(currentTextRectangle))

            currentTextRectangle = New RectangleF(fLeftMargin + 430, nAux, 120, 30)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(currentTextRectangle))

            currentTextRectangle = New RectangleF(fLeftMargin + 550, nAux, 100, 30)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(currentTextRectangle))

            currentTextRectangle = New RectangleF(fLeftMargin + 650, nAux, 100, 30)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(currentTextRectangle))

        Next j
        '------------------------------------

        '-----------------------------------------
        'afisare date
        If (pageCount * (linesPerPage + 1)) + k = dbGridView.Rows.Count + 1 Then
            'total
            nAux = fTopMargin + 120
            currentTextRectangle = New RectangleF(fLeftMargin + 550, nAux, 100, 30)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(currentTextRectangle))
            e.Graphics.DrawString("Total:", fontAntet, Brushes.Black, currentTextRectangle, objStringFormat)

            currentTextRectangle = New RectangleF(fLeftMargin + 650, nAux, 100, 30)
            ' The printed total is the text of the source form's status label, copied as it is
            ' rather than summed here.
            e.Graphics.DrawString(frmRaportAvizeAnulatePerCumparator.ToolStripStatusLabel2.Text, fontAntet, Brushes.Black, currentTextRectangle, objStringFormat)

            ' Clearing the counters after the last page lets the next preview refresh or print run
            ' compute the total again from the start.
            pageCount = 0
            pageTotal = 0
            k = 1
            e.HasMorePages = False
        Else
            nAux = fTopMargin + 120
            currentTextRectangle = New RectangleF(fLeftMargin, nAux, 100, 30)
            ' Slot 0 holds the row at index pageCount * 30, e.g. row 30 on the second page; cells
            ' 0 to 6 fill the seven columns from left to right.
            lvlValue = dbGridView.Rows(pageCount * (linesPerPage + 1)).Cells(0).Value.ToString
            e.Graphics.DrawString(lvlValue, fontTextData, Brushes.Black, currentTextRectangle, objStringFormat)

            currentTextRectangle = New RectangleF(fLeftMargin + 100, nAux, 100, 30)
            lvlValue = dbGridView.Rows(pageCount * (linesPerPage + 1)).Cells(1).Value.ToString
            e.Graphics.DrawString(lvlValue, fontTextData, Brushes.Black, currentTextRectangle, objStringFormat)

            currentTextRectangle = New RectangleF(fLeftMargin + 200, nAux, 80, 30)
            lvlValue = dbGridView.Rows(pageCount * (linesPerPage + 1)).Cells(2).Value.ToString
            e.Graphics.DrawString(lvlValue, fontTextData, Brushes.Black, currentTextRectangle, objStringFormat)

            currentTextRectangle = New RectangleF(fLeftMargin + 280, nAux, 150, 30)
            lvlValue = dbGridView.Rows(pageCount * (linesPerPage + 1)).Cells(3).Value.ToString
            e.Graphics.DrawString(lvlValue, fontTextData, Brushes.Black, currentTextRectangle, objStringFormat)

            currentTextRectangle = New RectangleF(fLeftMargin + 430, nAux, 120, 30)
            lvlValue = dbGridView.Rows(pageCount * (linesPerPage + 1)).Cells(4).Value.ToString
            e.Graphics.DrawString(lvlValue, fontTextData, Brushes.Black, currentTextRectangle, objStringFormat)

            currentTextRectangle = New RectangleF(fLeftMargin + 550, nAux, 100, 30)
            lvlValue = dbGridView.Rows(pageCount * (linesPerPage + 1)).Cells(5).Value.ToString
            e.Graphics.DrawString(lvlValue, fontTextData, Brushes.Black, currentTextRectangle, objStringFormat)

            currentTextRectangle = New RectangleF(fLeftMargin + 650, nAux, 100, 30)
            lvlValue = dbGridView.Rows(pageCount * (linesPerPage + 1)).Cells(6).Value.ToString
            e.Graphics.DrawString(lvlValue, fontTextData, Brushes.Black, currentTextRectangle, objStringFormat)

            ' Fills slots 1 to 29 with the rows that follow the one in slot 0, unless the total
            ' slot comes first.
            While k <= linesPerPage
                ' The total takes the slot right after the last row. With 59 rows, the second page
                ' reaches 30 + 29 = 59 at slot 29, after drawing rows 31 to 58 in slots 1 to 28.
                If (pageCount * (linesPerPage + 1)) + k = dbGridView.Rows.Count Then
                    'total
                    nAux = fTopMargin + (k * 30) + 120
                    currentTextRectangle = New RectangleF(fLeftMargin + 550, nAux, 100, 30)
                    e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(currentTextRectangle))
                    e.Graphics.DrawString("Total:", fontAntet, Brushes.Black, currentTextRectangle, objStringFormat)

                    currentTextRectangle = New RectangleF(fLeftMargin + 650, nAux, 100, 30)
                    e.Graphics.DrawString(frmRaportAvizeAnulatePerCumparator.ToolStripStatusLabel2.Text, fontAntet, Brushes.Black, currentTextRectangle, objStringFormat)

                    pageCount = 0
                    pageTotal = 0
                    k = 1
                    e.HasMorePages = False
                    ' Leaving here skips the page-advance code after the loop, and the Finally
                    ' block still disposes the fonts.
                    Exit Sub
                Else
                    nAux = fTopMargin + (k * 30) + 120
                    currentTextRectangle = New RectangleF(fLeftMargin, nAux, 100, 30)
                    lvlValue = dbGridView.Rows((pageCount * (linesPerPage + 1)) + k).Cells(0).Value.ToString
                    e.Graphics.DrawString(lvlValue, fontTextData, Brushes.Black, currentTextRectangle, objStringFormat)

                    currentTextRectangle = New RectangleF(fLeftMargin + 100, nAux, 100, 30)
                    lvlValue = dbGridView.Rows((pageCount * (linesPerPage + 1)) + k).Cells(1).Value.ToString
                    e.Graphics.DrawString(lvlValue, fontTextData, Brushes.Black, currentTextRectangle, objStringFormat)

                    currentTextRectangle = New RectangleF(fLeftMargin + 200, nAux, 80, 30)
                    lvlValue = dbGridView.Rows((pageCount * (linesPerPage + 1)) + k).Cells(2).Value.ToString
                    e.Graphics.DrawString(lvlValue, fontTextData, Brushes.Black, currentTextRectangle, objStringFormat)

                    currentTextRectangle = New RectangleF(fLeftMargin + 280, nAux, 150, 30)
                    lvlValue = dbGridView.Rows((pageCount * (linesPerPage + 1)) + k).Cells(3).Value.ToString
                    e.Graphics.DrawString(lvlValue, fontTextData, Brushes.Black, currentTextRectangle, objStringFormat)

                    currentTextRectangle = New RectangleF(fLeftMargin + 430, nAux, 120, 30)
                    lvlValue = dbGridView.Rows((pageCount * (linesPerPage + 1)) + k).Cells(4).Value.ToString
                    e.Graphics.DrawString(lvlValue, fontTextData, Brushes.Black, currentTextRectangle, objStringFormat)

                    currentTextRectangle = New RectangleF(fLeftMargin + 550, nAux, 100, 30)
                    lvlValue = dbGridView.Rows((pageCount * (linesPerPage + 1)) + k).Cells(5).Value.ToString
                    e.Graphics.DrawString(lvlValue, fontTextData, Brushes.Black, currentTextRectangle, objStringFormat)

                    currentTextRectangle = New RectangleF(fLeftMargin + 650, nAux, 100, 30)
                    lvlValue = dbGridView.Rows((pageCount * (linesPerPage + 1)) + k).Cells(6).Value.ToString
                    e.Graphics.DrawString(lvlValue, fontTextData, Brushes.Black, currentTextRectangle, objStringFormat)
                End If
                k = k + 1
            End While
            ' The page is full without reaching the total, so another page is requested while
            ' pages remain; otherwise the counters are cleared and the run ends.
            pageCount = pageCount + 1
            If pageCount < pageTotal Then
                e.HasMorePages = True
            Else
                pageCount = 0
                pageTotal = 0
                k = 1
                e.HasMorePages = False
            End If
        End If
        '-----------------------------------------
        Finally
            fontTextObj.Dispose()
            fontAntet0.Dispose()
            fontTextItem.Dispose()
            fontTextData.Dispose()
            fontAntet.Dispose()
            objStringFormat.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' Each run, preview or printer, starts from page 1 and recomputes the total from the grid's
    ''' current rows.
    ''' </summary>
    Private Sub PrintDocument1_BeginPrint(ByVal sender As System.Object, ByVal e As System.Drawing.Printing.PrintEventArgs) Handles PrintDocument1.BeginPrint
        pageCount = 0
        pageTotal = 0
    End Sub

    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        ' Print to file, selection and page ranges are turned off, so the dialog only offers the
        ' whole report, which is the only thing PrintPage can draw.
        PrintDialog1.AllowPrintToFile = False
        PrintDialog1.AllowSelection = False
        PrintDialog1.AllowSomePages = False
        PrintDialog1.Document = Me.PrintDocument1
        If PrintDialog1.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            ' Uses the printer and settings chosen in the dialog instead of the ones used for the
            ' preview.
            PrintDocument1.PrinterSettings = PrintDialog1.PrinterSettings
            ' previzualizarea (in Mono) lasa documentul legat de controlerul ei; tiparirea trebuie sa mearga la imprimanta
            PrintDocument1.PrintController = New ControlerTiparire()
            PrintDocument1.Print()
        End If
    End Sub

End Class
