''' <summary>
''' Previews and prints the rows of frmRaportComenziClientPerCumparator's DataGridView1 as a
''' paginated table, ending with a total line whose value is that form's ToolStripStatusLabel2 text.
''' PrintDocument1 draws one page per PrintPage call and tracks progress in the shared fields.
''' pageCount is the page being drawn, and pageTotal is worked out on the first page of a run and
''' cleared to 0 when the run ends. nNrOfPages keeps the last page count for the preview navigation
''' buttons, so those buttons only move once a page has been rendered. Load must bind dbGridView
''' before any page is drawn. The print button sends the same document to the printer chosen in
''' PrintDialog1.
''' </summary>
Public Class frmRaportComenziClientPerCumparatorTip
    ''' <summary>
    ''' pageCount is the zero-based page PrintPage is drawing, and pageTotal is 0 whenever no run is
    ''' in progress. DisplayPage is the zero-based page the preview buttons show. nNrOfPages
    ''' survives the reset of pageTotal, so navigation still knows the count after rendering ends.
    ''' </summary>
    Dim pageCount, pageTotal, DisplayPage, nNrOfPages As Integer
    ''' <summary>
    ''' Set to 30 on each run's first page, giving 31 slots per page (j = 0 To linesPerPage); slot k
    ''' on page p holds data row p * 31 + k.
    ''' </summary>
    Dim linesPerPage As Integer
    ''' <summary>
    ''' Assigned in Load from the report form's grid; PrintPage indexes its Rows by page and slot.
    ''' </summary>
    Dim dbGridView As DataGridView

    Private Sub frmRaportComenziClientPerCumparatorTip_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Reached both from the window's close box and from ToolStripButton7, which calls Close.
        Me.Dispose()
    End Sub
    Private Sub frmRaportComenziClientPerCumparatorTip_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ' PrintPage reads dbGridView, so this assignment has to happen before any page is
        ' rendered.
        dbGridView = frmRaportComenziClientPerCumparator.DataGridView1
        ' Zoom 1 is 100%, matching the label; the page label starts at 1 while DisplayPage starts
        ' at 0.
        PrintPreviewControl1.Zoom = 1
        ToolStripStatusLabel3.Text = "Zoom: 100%"
        ToolStripStatusLabel1.Text = "Pagina curentă: 1"
        ' The page count, Ceiling((rows + 1) / 31), is converted to text for the document name.
        ' For 65 rows the name is "3".
        PrintDocument1.DocumentName = CInt(Math.Ceiling((dbGridView.Rows.Count + 1) / 31))
    End Sub
    Private Sub frmRaportComenziClientPerCumparatorTip_Resize(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Resize
        ' Each of the three status labels gets 205/640 of the form width, e.g. 640 → 205 each and
        ' 800 → 256.25, rounded to 256 on assignment.
        ToolStripStatusLabel1.Width = Me.Width * 205 / 640
        ToolStripStatusLabel2.Width = Me.Width * 205 / 640
        ToolStripStatusLabel3.Width = Me.Width * 205 / 640
    End Sub

    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        ' The preview's StartPage is zero-based, while the label shows DisplayPage + 1.
        PrintPreviewControl1.StartPage = 0
        DisplayPage = 0
        ToolStripStatusLabel1.Text = "Pagina curentă: " & 1
    End Sub
    Private Sub ToolStripButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton3.Click
        ' Stops at the first page, so DisplayPage never goes below 0.
        If Not (DisplayPage = 0) Then
            DisplayPage = DisplayPage - 1
            PrintPreviewControl1.StartPage = DisplayPage
            ToolStripStatusLabel1.Text = "Pagina curentă: " & DisplayPage + 1
        End If
    End Sub
    Private Sub ToolStripButton4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton4.Click
        ' Before any page is rendered nNrOfPages is 0, so the test 0 < -1 fails and nothing moves;
        ' with 3 pages, it stops at DisplayPage 2.
        If DisplayPage < nNrOfPages - 1 Then
            DisplayPage = DisplayPage + 1
            PrintPreviewControl1.StartPage = DisplayPage
            ToolStripStatusLabel1.Text = "Pagina curentă: " & DisplayPage + 1
        End If
    End Sub
    Private Sub ToolStripButton5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton5.Click
        ' Math.Max keeps the page at 0 rather than -1 when nNrOfPages has not been set yet.
        PrintPreviewControl1.StartPage = Math.Max(nNrOfPages - 1, 0)
        DisplayPage = Math.Max(nNrOfPages - 1, 0)
        ToolStripStatusLabel1.Text = "Pagina curentă: " & DisplayPage + 1
    End Sub

    Private Sub LătimeaPaginiiToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LătimeaPaginiiToolStripMenuItem.Click
        ' Lets the preview pick its own scale instead of one of the fixed factors set by the other
        ' menu items.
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
        ' Opens the Prezentare.htm topic of the ixmeLia.chm help file, with this form as parent.
        Help.ShowHelp(Me, "ixmeLia.chm", HelpNavigator.Topic, "Prezentare.htm")
    End Sub
    Private Sub ToolStripButton7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton7.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Each call draws the header, the column titles and an empty 31-slot grid, then fills slots
    ''' from row pageCount * 31 onward. The slot right after the last data row gets the total line,
    ''' and HasMorePages tells the document whether another call follows.
    ''' </summary>
    Private Sub PrintDocument1_PrintPage(ByVal sender As System.Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument1.PrintPage
        'informations for report
        Dim imageX As Single = 35
        Dim imageY As Single = 35
        Dim sText As String = ""

        Dim k_crt As Integer
        Dim i, j As Integer
        Dim trect As RectangleF
        ' Starting at 1 lets the check below ask whether slot 0 of this page is already the total
        ' slot.
        k_crt = 1

        Dim fontHeader As New Font("Arial", 12, FontStyle.Bold, GraphicsUnit.Point)
        Dim fontDenumireFirma As New Font("Arial", 11, FontStyle.Bold, GraphicsUnit.Point)
        Dim fontListItems As New Font("Arial", 10, FontStyle.Regular, GraphicsUnit.Point)
        Dim fontListSmallItems As New Font("Arial", 9, FontStyle.Regular, GraphicsUnit.Point)
        Dim fontListSmallBoldItems As New Font("Arial", 9, FontStyle.Bold, GraphicsUnit.Point)

        'calculate total number of pages for print
        If pageTotal = 0 Then
            ' Needs setting before the division below, which uses it.
            linesPerPage = 30
            ' The +1 reserves a slot for the total line. For 65 rows, Ceiling(66/31) = 3 pages;
            ' for 62 rows, Ceiling(63/31) = 3 with the third page holding only the total; for 0
            ' rows, 1 page with only the total.
            pageTotal = Math.Ceiling((dbGridView.Rows.Count + 1) / (linesPerPage + 1))
            ' Copied because pageTotal is cleared at the end of the run, while the navigation
            ' buttons still need the count.
            nNrOfPages = pageTotal
            ToolStripStatusLabel2.Text = "Număr de pagini: " & pageTotal
        End If
        'create area for text drawing
        trect = New RectangleF(imageX, imageY, 275, 60)
        'create object for text alignment
        Dim sf As New StringFormat(StringFormatFlags.NoClip)
        Dim set_AppSettings As New AppSettings(AppSettings.Config.PrivateFile)

        'center alignment
        sf.Alignment = StringAlignment.Center
        sf.HotkeyPrefix = Drawing.Text.HotkeyPrefix.None

        Dim DenumireFirma As String
        ' In demo mode the firm name comes from the InfoFirma lookup with " DEMO" appended;
        ' otherwise General.sDenumireFirma is used.
        If General.bDemoVersion = True Then
            DenumireFirma = InfoFirma.Get_InfoFirma("Denumire") & " DEMO"
        Else
            DenumireFirma = General.sDenumireFirma
        End If
        'print text to screen with alignment specified + border
        e.Graphics.DrawString(DenumireFirma, fontDenumireFirma, Brushes.Black, trect, sf)

        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(trect))

        'create area for header of report
        trect = New RectangleF(imageX + 275, imageY, 275, 60)
        e.Graphics.FillRectangle(Brushes.LightGray, Rectangle.Truncate(trect))
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(trect))

        'create area for text of report
        trect = New RectangleF(imageX + 275, imageY + 5, 275, 55)
        e.Graphics.DrawString(frmRaportComenziClientPerCumparator.Text, fontHeader, Brushes.Black, trect, sf)

        'create area for pages count
        trect = New RectangleF(imageX + 550, imageY, 200, 60)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(trect))
        trect = New RectangleF(imageX + 550, imageY + 25, 200, 20)
        ' pageCount is zero-based, so the first page reads "Pagina 1 din N".
        e.Graphics.DrawString("Pagina " & pageCount + 1 & " din " & pageTotal, fontListItems, Brushes.Black, trect, sf)

        'create area for fields name
        trect = New RectangleF(imageX, imageY + 60, 750, 30)
        e.Graphics.FillRectangle(Brushes.LightGray, Rectangle.Truncate(trect))
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(trect))

        'create area for "Status" field
        trect = New RectangleF(imageX, imageY + 60, 90, 30)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(trect))
        e.Graphics.DrawString("Status", fontListItems, Brushes.Black, trect, sf)

        'create area for "Număr" field
        trect = New RectangleF(imageX + 90, imageY + 60, 80, 30)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(trect))
        e.Graphics.DrawString("Număr", fontListItems, Brushes.Black, trect, sf)

        'create area for "Data" field
        trect = New RectangleF(imageX + 170, imageY + 60, 80, 30)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(trect))
        e.Graphics.DrawString("Data", fontListItems, Brushes.Black, trect, sf)

        'create area for "Termen de livrare" field
        trect = New RectangleF(imageX + 250, imageY + 60, 90, 30)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(trect))
        e.Graphics.DrawString("Termen de livrare", fontListItems, Brushes.Black, trect, sf)

        'create area for "Cumpărător" field
        trect = New RectangleF(imageX + 340, imageY + 60, 140, 30)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(trect))
        e.Graphics.DrawString("Cumpărător", fontListItems, Brushes.Black, trect, sf)

        'create area for "Nr. ordine Registrul Comerţului" field
        trect = New RectangleF(imageX + 480, imageY + 60, 90, 30)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(trect))
        e.Graphics.DrawString("Nr. ordine Reg. Com.", fontListItems, Brushes.Black, trect, sf)

        'create area for "CIF/CNP" field
        trect = New RectangleF(imageX + 570, imageY + 60, 90, 30)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(trect))
        e.Graphics.DrawString("CIF / CNP", fontListItems, Brushes.Black, trect, sf)

        'create area for "Total" field
        trect = New RectangleF(imageX + 660, imageY + 60, 90, 30)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(trect))
        e.Graphics.DrawString("Total", fontListItems, Brushes.Black, trect, sf)

        'draw table
        For j = 0 To linesPerPage
            ' Slot j starts at y = 35 + 30j + 90, so 125 for j = 0 and 1025 for j = 30; the grid
            ' ends at 1055.
            i = Math.Round(imageY + j * 30 + 90)

            trect = New RectangleF(imageX, i, 750, 30)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(trect))

            'Status
            trect = New RectangleF(imageX, i, 90, 30)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(trect))
            'Număr
            trect = New RectangleF(imageX + 90, i, 80, 30)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(trect))
            'Data
            trect = New RectangleF(imageX + 170, i, 80, 30)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(trect))
            'Termen de livrare
            trect = New RectangleF(imageX + 250, i, 90, 30)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(trect))
            'Cumpărător
            trect = New RectangleF(imageX + 340, i, 140, 30)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(trect))
            'Nr. ordine Reg. Com.
            trect = New RectangleF(imageX + 480, i, 90, 30)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(trect))
            'CIF / CNP
            trect = New RectangleF(imageX + 570, i, 90, 30)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(trect))
            'Total
            trect = New RectangleF(imageX + 660, i, 90, 30)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(trect))
        Next j

        ' all rows printed: print total only
        If (pageCount * (linesPerPage + 1)) + k_crt = dbGridView.Rows.Count + 1 Then
            i = Math.Round(imageY + 90)

            'create area for "Total" field
            trect = New RectangleF(imageX + 570, i, 90, 30)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(trect))
            e.Graphics.DrawString("Total:", fontListSmallBoldItems, Brushes.Black, trect, sf)

            'field value
            trect = New RectangleF(imageX + 660, i, 90, 30)
            ' The total is not summed here; it is the text the report form shows in its own status
            ' label.
            e.Graphics.DrawString(frmRaportComenziClientPerCumparator.ToolStripStatusLabel2.Text, fontListSmallBoldItems, Brushes.Black, trect, sf)

            'stop printing
            pageCount = 0
            pageTotal = 0
            k_crt = 1
            e.HasMorePages = False
        Else
            'print fields value for first row in page
            i = Math.Round(imageY + 90)

            'Status
            trect = New RectangleF(imageX, i, 90, 30)
            ' Slot 0 of page p shows row p * 31, e.g. row 31 on page 1; cells 0 to 7 follow the
            ' column order of the header.
            sText = dbGridView.Rows(pageCount * (linesPerPage + 1)).Cells(0).Value.ToString
            e.Graphics.DrawString(sText, fontListSmallItems, Brushes.Black, trect, sf)

            'Număr
            trect = New RectangleF(imageX + 90, i, 80, 30)
            sText = dbGridView.Rows(pageCount * (linesPerPage + 1)).Cells(1).Value.ToString
            e.Graphics.DrawString(sText, fontListSmallItems, Brushes.Black, trect, sf)

            'Data
            trect = New RectangleF(imageX + 170, i, 80, 30)
            sText = dbGridView.Rows(pageCount * (linesPerPage + 1)).Cells(2).Value.ToString
            e.Graphics.DrawString(sText, fontListSmallItems, Brushes.Black, trect, sf)

            'Termen de livrare
            trect = New RectangleF(imageX + 250, i, 90, 30)
            sText = dbGridView.Rows(pageCount * (linesPerPage + 1)).Cells(3).Value.ToString
            e.Graphics.DrawString(sText, fontListSmallItems, Brushes.Black, trect, sf)

            'Cumpărător
            trect = New RectangleF(imageX + 340, i, 140, 30)
            sText = dbGridView.Rows(pageCount * (linesPerPage + 1)).Cells(4).Value.ToString
            e.Graphics.DrawString(sText, fontListSmallItems, Brushes.Black, trect, sf)

            'Nr. ordine Reg. Com.
            trect = New RectangleF(imageX + 480, i, 90, 30)
            sText = dbGridView.Rows(pageCount * (linesPerPage + 1)).Cells(5).Value.ToString
            e.Graphics.DrawString(sText, fontListSmallItems, Brushes.Black, trect, sf)

            'CIF / CNP
            trect = New RectangleF(imageX + 570, i, 90, 30)
            sText = dbGridView.Rows(pageCount * (linesPerPage + 1)).Cells(6).Value.ToString
            e.Graphics.DrawString(sText, fontListSmallItems, Brushes.Black, trect, sf)

            'Total
            trect = New RectangleF(imageX + 660, i, 90, 30)
            sText = dbGridView.Rows(pageCount * (linesPerPage + 1)).Cells(7).Value.ToString
            e.Graphics.DrawString(sText, fontListSmallItems, Brushes.Black, trect, sf)

            For k_crt = 1 To linesPerPage
                ' With 65 rows, page 2 draws rows 62 to 64 in slots 0 to 2; at k_crt = 3, 62 + 3 =
                ' 65 equals the row count, so slot 3 gets the total.
                If (pageCount * (linesPerPage + 1)) + k_crt = dbGridView.Rows.Count Then
                    i = Math.Round(imageY + (k_crt * 30) + 90)

                    'create area for "Total" field
                    trect = New RectangleF(imageX + 570, i, 90, 30)
                    e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(trect))
                    e.Graphics.DrawString("Total:", fontListSmallBoldItems, Brushes.Black, trect, sf)

                    'field value
                    trect = New RectangleF(imageX + 660, i, 90, 30)
                    e.Graphics.DrawString(frmRaportComenziClientPerCumparator.ToolStripStatusLabel2.Text, fontListSmallBoldItems, Brushes.Black, trect, sf)

                    ' stop printing 
                    pageCount = 0
                    pageTotal = 0
                    k_crt = 1
                    e.HasMorePages = False
                    ' Exit Sub skips the DisposeAll call at the end of the method, so this path
                    ' makes its own call.
                    DisposeAll(fontHeader, fontDenumireFirma, fontListItems, fontListSmallItems, fontListSmallBoldItems, sf)
                    Exit Sub
                Else
                    'print fields value for other rows in page
                    i = Math.Round(imageY + (k_crt * 30) + 90)

                    'Status
                    trect = New RectangleF(imageX, i, 90, 30)
                    sText = dbGridView.Rows(pageCount * (linesPerPage + 1) + k_crt).Cells(0).Value.ToString
                    e.Graphics.DrawString(sText, fontListSmallItems, Brushes.Black, trect, sf)

                    'Număr
                    trect = New RectangleF(imageX + 90, i, 80, 30)
                    sText = dbGridView.Rows(pageCount * (linesPerPage + 1) + k_crt).Cells(1).Value.ToString
                    e.Graphics.DrawString(sText, fontListSmallItems, Brushes.Black, trect, sf)

                    'Data
                    trect = New RectangleF(imageX + 170, i, 80, 30)
                    sText = dbGridView.Rows(pageCount * (linesPerPage + 1) + k_crt).Cells(2).Value.ToString
                    e.Graphics.DrawString(sText, fontListSmallItems, Brushes.Black, trect, sf)

                    'Termen de livrare
                    trect = New RectangleF(imageX + 250, i, 90, 30)
                    sText = dbGridView.Rows(pageCount * (linesPerPage + 1) + k_crt).Cells(3).Value.ToString
                    e.Graphics.DrawString(sText, fontListSmallItems, Brushes.Black, trect, sf)

                    'Cumpărător
                    trect = New RectangleF(imageX + 340, i, 140, 30)
                    sText = dbGridView.Rows(pageCount * (linesPerPage + 1) + k_crt).Cells(4).Value.ToString
                    e.Graphics.DrawString(sText, fontListSmallItems, Brushes.Black, trect, sf)

                    'Nr. ordine Reg. Com.
                    trect = New RectangleF(imageX + 480, i, 90, 30)
                    sText = dbGridView.Rows(pageCount * (linesPerPage + 1) + k_crt).Cells(5).Value.ToString
                    e.Graphics.DrawString(sText, fontListSmallItems, Brushes.Black, trect, sf)

                    'CIF / CNP
                    trect = New RectangleF(imageX + 570, i, 90, 30)
                    sText = dbGridView.Rows(pageCount * (linesPerPage + 1) + k_crt).Cells(6).Value.ToString
                    e.Graphics.DrawString(sText, fontListSmallItems, Brushes.Black, trect, sf)

                    'Total
                    trect = New RectangleF(imageX + 660, i, 90, 30)
                    sText = dbGridView.Rows(pageCount * (linesPerPage + 1) + k_crt).Cells(7).Value.ToString
                    e.Graphics.DrawString(sText, fontListSmallItems, Brushes.Black, trect, sf)
                End If
            Next k_crt

            ' After a full page, the next call starts 31 rows further on. With 93 rows, pages 0 to
            ' 2 are full and page 3 (of Ceiling(94/31) = 4) takes the total-only branch above.
            pageCount = pageCount + 1
            If (pageCount < pageTotal) Then
                e.HasMorePages = True
            Else
                pageCount = 0
                pageTotal = 0
                k_crt = 1
                e.HasMorePages = False
            End If
        End If
        DisposeAll(fontHeader, fontDenumireFirma, fontListItems, fontListSmallItems, fontListSmallBoldItems, sf)
    End Sub

    Private Sub PrintDocument1_BeginPrint(ByVal sender As System.Object, ByVal e As System.Drawing.Printing.PrintEventArgs) Handles PrintDocument1.BeginPrint
        ' Clearing both at the start makes a print run begin at page 0 and recompute pageTotal,
        ' even if an earlier render stopped partway.
        pageCount = 0
        pageTotal = 0
    End Sub
    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        ' Page ranges and selection are turned off because PrintPage always runs from page 0
        ' through every row.
        PrintDialog1.AllowPrintToFile = False
        PrintDialog1.AllowSelection = False
        PrintDialog1.AllowSomePages = False
        PrintDialog1.Document = PrintDocument1
        ' The Then branch is empty, so the document prints only when the dialog returns OK.
        If PrintDialog1.ShowDialog() <> Windows.Forms.DialogResult.OK Then
        Else
            ' Copying the dialog's settings sends the output to the printer the user picked.
            PrintDocument1.PrinterSettings = PrintDialog1.PrinterSettings
            ' previzualizarea (in Mono) lasa documentul legat de controlerul ei; tiparirea trebuie sa mearga la imprimanta
            PrintDocument1.PrintController = New ControlerTiparire()
            ' Print raises BeginPrint, which resets the counters, then PrintPage once per page
            ' until HasMorePages is False.
            PrintDocument1.Print()
        End If
    End Sub

End Class
