''' <summary>
''' Shows a landscape print preview of the invoice grid held by frmSituatieFacturiEmisePerStatus and
''' can send it to a printer. Each print pass, whether preview rendering or a real print, starts in
''' BeginPrint by clearing pageCount and pageTotal. PrintPage then runs once per page, drawing a
''' header, a ruled table of 22 row slots and the grid rows for that page. The slot after the last
''' grid row gets a totals row, copied from that form's status labels. On its first call in a pass,
''' PrintPage computes the page count and copies it into nNrOfPages, which the first, previous, next
''' and last buttons use with DisplayPage to move the preview's StartPage. Zoom menu items change
''' only how the preview is shown.
''' </summary>
Public Class frmSituatieFacturiEmisePerStatusTip
    ''' <summary>
    ''' Zero-based index of the page PrintPage is drawing; BeginPrint and the end of every pass set
    ''' it back to 0.
    ''' </summary>
    Dim pageCount As Integer
    ''' <summary>
    ''' Pages in the current pass; 0 means not yet computed, which makes the next PrintPage call
    ''' compute it.
    ''' </summary>
    Dim pageTotal As Integer
    ''' <summary>
    ''' Zero-based page the preview shows, kept equal to PrintPreviewControl1.StartPage by the
    ''' navigation buttons.
    ''' </summary>
    Dim DisplayPage As Integer
    ''' <summary>
    ''' Copy of pageTotal that outlives the pass, because pageTotal is cleared once the last page is
    ''' drawn; stays 0 until the first pass has run.
    ''' </summary>
    Dim nNrOfPages As Integer
    ''' <summary>
    ''' The grid being printed; it belongs to frmSituatieFacturiEmisePerStatus and is only read
    ''' here.
    ''' </summary>
    Dim dbGridView As DataGridView
    ''' <summary>
    ''' Set to 21 in PrintPage; a page has linesPerPage + 1 = 22 row slots, numbered 0 to 21.
    ''' </summary>
    Dim linesPerPage As Integer

    Private Sub frmSituatieFacturiEmisePerStatusTip_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Disposing while closing releases the form together with its print document and preview
        ' control.
        Me.Dispose()
    End Sub

    Private Sub frmSituatieFacturiEmisePerStatusTip_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' The grid is taken by reference from the other form, so the printout reflects whatever
        ' rows it holds when a pass runs, and that form must already be loaded with its data.
        dbGridView = frmSituatieFacturiEmisePerStatus.DataGridView1
        Me.PrintPreviewControl1.Zoom = 1.0
        Me.ToolStripStatusLabel3.Text = "Zoom: 100%"
        Me.ToolStripStatusLabel1.Text = "Pagina curentă: 1"
        ' The table is 1000 units wide starting at x = 35, so the page is turned to landscape
        ' before the preview renders.
        Me.PrintDocument1.DefaultPageSettings.Landscape = True
        ' The document name is the page count Ceiling((Rows.Count + 1) / 22) as text.
        Me.PrintDocument1.DocumentName = CInt(Math.Ceiling((dbGridView.Rows.Count + 1) / 22))
    End Sub

    Private Sub frmSituatieFacturiEmisePerStatusTip_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        ' Each of the three labels gets 205/640 of the form width; at a width of 640 that is 205
        ' each, 615 in all.
        ToolStripStatusLabel1.Width = CInt(Me.Width * 205 / 640)
        ToolStripStatusLabel2.Width = CInt(Me.Width * 205 / 640)
        ToolStripStatusLabel3.Width = CInt(Me.Width * 205 / 640)
    End Sub

    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        ' The dialog offers only whole-document printing, since PrintPage always draws a pass
        ' starting from the first page.
        Me.PrintDialog1.AllowPrintToFile = False
        Me.PrintDialog1.AllowSelection = False
        Me.PrintDialog1.AllowSomePages = False
        Me.PrintDialog1.Document = Me.PrintDocument1

        If Me.PrintDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            ' The chosen printer is copied to the document, then landscape is set again so the
            ' printout keeps the orientation the page layout was built for.
            Me.PrintDocument1.PrinterSettings = Me.PrintDialog1.PrinterSettings
            Me.PrintDocument1.DefaultPageSettings.Landscape = True
            ' Mono's preview control leaves its own controller on the document, so printing goes
            ' through a standard one and the document is handed back to the preview afterwards.
            Me.PrintDocument1.PrintController = New ControlerTiparire()
            Me.PrintDocument1.Print()
            Me.PrintPreviewControl1.Document = Me.PrintDocument1
        End If
    End Sub

    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        ' Jumps to the first page; StartPage and DisplayPage are zero-based while the label counts
        ' from 1.
        PrintPreviewControl1.StartPage = 0
        DisplayPage = 0
        ToolStripStatusLabel1.Text = "Pagina curentă: 1"
    End Sub

    Private Sub ToolStripButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton3.Click
        ' At the first page the click does nothing.
        If DisplayPage = 0 Then
        Else
            DisplayPage -= 1
            PrintPreviewControl1.StartPage = DisplayPage
            ToolStripStatusLabel1.Text = "Pagina curentă: " & DisplayPage + 1
        End If
    End Sub

    Private Sub ToolStripButton4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton4.Click
        ' Before any pass nNrOfPages is 0, so 0 >= -1 holds and the click does nothing; with 3
        ' pages the index stops at 2.
        If DisplayPage >= nNrOfPages - 1 Then
        Else
            DisplayPage += 1
            PrintPreviewControl1.StartPage = DisplayPage
            ToolStripStatusLabel1.Text = "Pagina curentă: " & DisplayPage + 1
        End If
    End Sub

    Private Sub ToolStripButton5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton5.Click
        ' Before the first pass this stays on the first page.
        PrintPreviewControl1.StartPage = Math.Max(nNrOfPages - 1, 0)
        ' DisplayPage follows the same value so the previous and next buttons keep counting from
        ' the last page.
        DisplayPage = Math.Max(nNrOfPages - 1, 0)
        ToolStripStatusLabel1.Text = "Pagina curentă: " & DisplayPage + 1
    End Sub

    Private Sub LătimeaPaginiiToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LătimeaPaginiiToolStripMenuItem.Click
        ' AutoZoom lets the control pick a scale that fits the page into its area.
        PrintPreviewControl1.AutoZoom = True
        ToolStripStatusLabel3.Text = "Zoom: Auto"
    End Sub

    Private Sub ToolStripMenuItem6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem6.Click
        ' Zoom is a scale factor where 1.0 is 100%; each menu item sets one factor and shows its
        ' percentage in the status bar.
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

    Private Sub ToolStripButton6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton6.Click
        ' Opens one topic of the compiled help file, with this form as the parent of the help
        ' window.
        Help.ShowHelp(Me, "ixmeLia.chm", HelpNavigator.Topic, "Prezentare.htm")
    End Sub

    Private Sub ToolStripButton7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton7.Click
        ' Closing raises FormClosing, which disposes the form.
        Me.Close()
    End Sub

    Private Sub PrintDocument1_BeginPrint(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintEventArgs) Handles PrintDocument1.BeginPrint
        ' Clearing both counters makes every pass start at page 0 and recompute the page count on
        ' its first PrintPage call.
        pageCount = 0
        pageTotal = 0
    End Sub

    ''' <summary>
    ''' Called once per page. It keeps its place between calls in pageCount, since locals restart on
    ''' each call, and asks for another call through e.HasMorePages.
    ''' </summary>
    Private Sub PrintDocument1_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument1.PrintPage

        ' Top-left corner of the layout; every box below is placed at fixed offsets from it.
        Dim x As Single = 35
        Dim y As Single = 35
        Dim buffer As String = ""
        Dim yPoint As Integer
        Dim n As Integer
        ' Slot index within the current page for slots 1 to 21; slot 0 is handled before the loop.
        Dim i As Integer = 1

        ' Fonts are created for each page and disposed in the Finally block, which also runs on
        ' the Exit Sub paths.
        Dim myFont As New Font("Arial", 12, FontStyle.Bold, GraphicsUnit.Point)
        Dim myFont2 As New Font("Arial", 11, FontStyle.Bold, GraphicsUnit.Point)
        Dim myFont3 As New Font("Arial", 10, FontStyle.Regular, GraphicsUnit.Point)
        Dim myFont4 As New Font("Arial", 9, FontStyle.Regular, GraphicsUnit.Point)
        Dim myFont5 As New Font("Arial", 9, FontStyle.Bold, GraphicsUnit.Point)
        Dim myRectF As New RectangleF

        ' This runs only on the first page of a pass. With 45 grid rows plus the totals row,
        ' pageTotal = Ceiling(46 / 22) = 3.
        If pageTotal = 0 Then
            linesPerPage = 21
            ' A page holds 22 slots, and one extra slot is counted for the totals row: 21 grid
            ' rows give Ceiling(22 / 22) = 1 page, while 22 rows give Ceiling(23 / 22) = 2, with
            ' the totals alone on page 2.
            pageTotal = Math.Ceiling((dbGridView.Rows.Count + 1) / (linesPerPage + 1))
            ' Kept for the navigation buttons, because pageTotal is set back to 0 when the pass
            ' ends.
            nNrOfPages = pageTotal
            ToolStripStatusLabel2.Text = "Număr de pagini: " & pageTotal
        End If

        ' Header row: company name box, 275 wide and 40 high, at the top left.
        myRectF = New RectangleF(x, y, 275, 40) '- Denumire firma
        Dim myStringFormat As New StringFormat(StringFormatFlags.NoClip)
        Try
        ' The company name comes from the Denumire setting of the private configuration file and
        ' is read again on every page.
        Dim mySettings As New AppSettings(AppSettings.Config.PrivateFile)
        ' Centered alignment and no hotkey prefix apply to all text on the page, so an & in grid
        ' data prints as itself.
        myStringFormat.Alignment = StringAlignment.Center
        myStringFormat.HotkeyPrefix = Drawing.Text.HotkeyPrefix.None
        e.Graphics.DrawString(mySettings.GetSetting("Denumire"), myFont2, Brushes.Black, myRectF, myStringFormat)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(myRectF))

        ' Title box spans x + 275 to x + 800 and is filled gray; the title is the grid form's
        ' caption, drawn in its upper 20 units.
        myRectF = New RectangleF(x + 275, y, 525, 40) '- Titlu raport
        e.Graphics.FillRectangle(Brushes.LightGray, Rectangle.Truncate(myRectF))
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(myRectF))

        myRectF = New RectangleF(x + 275, y + 5, 525, 20)
        e.Graphics.DrawString(frmSituatieFacturiEmisePerStatus.Text, myFont, Brushes.Black, myRectF, myStringFormat)

        myRectF = New RectangleF(x + 800, y, 200, 40) '- Date pagina
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(myRectF))
        myRectF = New RectangleF(x + 800, y + 10, 200, 20)
        ' pageCount is zero-based, so the second of three pages reads Pagina 2 din 3.
        e.Graphics.DrawString("Pagina " & pageCount + 1 & " din " & pageTotal, myFont3, Brushes.Black, myRectF, myStringFormat)

        ' Column heading band, 1000 wide and 45 high, directly below the 40-high header; each
        ' heading gets a bordered box with its text 5 units lower.
        myRectF = New RectangleF(x, y + 40, 1000, 45) '- Cap de tabel
        e.Graphics.FillRectangle(Brushes.LightGray, Rectangle.Truncate(myRectF))
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(myRectF))

        ' Column widths are 100, 100, 80, 80, 140 and five of 100, so the ten columns end at x +
        ' 1000, matching the band.
        myRectF = New RectangleF(x, y + 40, 100, 45) '- Serie factura
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(myRectF))
        myRectF = New RectangleF(x, y + 45, 100, 40)
        e.Graphics.DrawString("Serie", myFont3, Brushes.Black, myRectF, myStringFormat)

        myRectF = New RectangleF(x + 100, y + 40, 100, 45) '- Numar factura
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(myRectF))
        myRectF = New RectangleF(x + 100, y + 45, 100, 40)
        e.Graphics.DrawString("Număr", myFont3, Brushes.Black, myRectF, myStringFormat)

        myRectF = New RectangleF(x + 200, y + 40, 80, 45) '-Data
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(myRectF))
        myRectF = New RectangleF(x + 200, y + 45, 80, 40)
        e.Graphics.DrawString("Data", myFont3, Brushes.Black, myRectF, myStringFormat)

        myRectF = New RectangleF(x + 280, y + 40, 80, 45) '-Data scadenta
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(myRectF))
        myRectF = New RectangleF(x + 280, y + 45, 80, 40)
        e.Graphics.DrawString("Data scadentă", myFont3, Brushes.Black, myRectF, myStringFormat)

        myRectF = New RectangleF(x + 360, y + 40, 140, 45) '-Cumparator
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(myRectF))
        myRectF = New RectangleF(x + 360, y + 45, 140, 40)
        e.Graphics.DrawString("Cumpărător", myFont3, Brushes.Black, myRectF, myStringFormat)

        myRectF = New RectangleF(x + 500, y + 40, 100, 45) '-Nr. ordine Reg. Com.
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(myRectF))
        myRectF = New RectangleF(x + 500, y + 45, 100, 40)
        e.Graphics.DrawString("Nr. ordine Reg. Com.", myFont3, Brushes.Black, myRectF, myStringFormat)

        myRectF = New RectangleF(x + 600, y + 40, 100, 45) '-CIF / CUI
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(myRectF))
        myRectF = New RectangleF(x + 600, y + 45, 100, 40)
        e.Graphics.DrawString("CIF / CUI", myFont3, Brushes.Black, myRectF, myStringFormat)

        myRectF = New RectangleF(x + 700, y + 40, 100, 45) '-Valoare factura
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(myRectF))
        myRectF = New RectangleF(x + 700, y + 45, 100, 40)
        e.Graphics.DrawString("Valoare factură", myFont3, Brushes.Black, myRectF, myStringFormat)

        myRectF = New RectangleF(x + 800, y + 40, 100, 45) '-Achitat
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(myRectF))
        myRectF = New RectangleF(x + 800, y + 45, 100, 40)
        e.Graphics.DrawString("Achitat", myFont3, Brushes.Black, myRectF, myStringFormat)

        myRectF = New RectangleF(x + 900, y + 40, 100, 45) '-Rest de incasat
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(myRectF))
        myRectF = New RectangleF(x + 900, y + 45, 100, 40)
        e.Graphics.DrawString("Rest de încasat", myFont3, Brushes.Black, myRectF, myStringFormat)

        ' Rules all 22 slots, n = 0 to 21, each 30 high from y + 85 = 120; slot n starts at 120 +
        ' 30n, the last ends at 780, and slots past the data stay as empty boxes.
        For n = 0 To linesPerPage
            yPoint = CInt((y + n * 30) + 40 + 45)

            myRectF = New RectangleF(x, yPoint, 100, 30) '-Serie
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(myRectF))
            myRectF = New RectangleF(x + 100, yPoint, 100, 30) '-Numar
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(myRectF))

            myRectF = New RectangleF(x + 200, yPoint, 80, 30) '-Data
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(myRectF))

            myRectF = New RectangleF(x + 280, yPoint, 80, 30) '-Data scadenta
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(myRectF))

            myRectF = New RectangleF(x + 360, yPoint, 140, 30) '-Cumparator
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(myRectF))

            myRectF = New RectangleF(x + 500, yPoint, 100, 30) '-Nr. ordine Reg. Com.
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(myRectF))

            myRectF = New RectangleF(x + 600, yPoint, 100, 30) '-CIF / CUI
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(myRectF))

            myRectF = New RectangleF(x + 700, yPoint, 100, 30) '-Valoare factura
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(myRectF))

            myRectF = New RectangleF(x + 800, yPoint, 100, 30) '-Achitat
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(myRectF))

            myRectF = New RectangleF(x + 900, yPoint, 100, 30) '-Rest de incasat
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(myRectF))
        Next

        ' With i = 1 this holds when Rows.Count = pageCount × 22, so the grid rows ran out exactly
        ' at the previous page break and this page gets only the totals row, in slot 0. With 22
        ' grid rows, page 2 has 1 × 22 + 1 = 23 = 22 + 1; with an empty grid, the first page holds
        ' only the totals.
        If (pageCount * (linesPerPage + 1)) + i = dbGridView.Rows.Count + 1 Then
            yPoint = CInt((y + 0 * 30) + 40 + 45)

            myRectF = New RectangleF(x + 600, yPoint, 100, 30) '-CIF / CUI
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(myRectF))
            ' Total: sits in the CIF column, and the three sums go under the value, paid and
            ' remaining columns, inside boxes the loop has already ruled.
            e.Graphics.DrawString("Total:", myFont5, Brushes.Black, myRectF, myStringFormat)

            myRectF = New RectangleF(x + 700, yPoint, 100, 30) '-Valoare factura
            e.Graphics.DrawString(frmSituatieFacturiEmisePerStatus.ToolStripStatusLabel6.Text, myFont5, Brushes.Black, myRectF, myStringFormat)

            myRectF = New RectangleF(x + 800, yPoint, 100, 30) '-Achitat
            e.Graphics.DrawString(frmSituatieFacturiEmisePerStatus.ToolStripStatusLabel5.Text, myFont5, Brushes.Black, myRectF, myStringFormat)

            myRectF = New RectangleF(x + 900, yPoint, 100, 30) '-Rest de incasat
            e.Graphics.DrawString(frmSituatieFacturiEmisePerStatus.ToolStripStatusLabel2.Text, myFont5, Brushes.Black, myRectF, myStringFormat)
            ' Clearing the counters and HasMorePages = False end the pass and leave the form ready
            ' for another one.
            pageCount = 0
            pageTotal = 0
            i = 1
            e.HasMorePages = False
            Exit Sub
        Else
            yPoint = CInt((y + 0 * 30) + 40 + 45)
            myRectF = New RectangleF(x, yPoint, 100, 30) '-Serie
            ' Slot 0 takes grid row pageCount × 22, the first row of this page. Cells 0 to 9 fill
            ' the ten columns in order, so the grid needs at least ten columns, and each cell a
            ' Value that is not Nothing, since ToString is called on it directly.
            buffer = dbGridView.Rows(pageCount * (linesPerPage + 1)).Cells(0).Value.ToString
            e.Graphics.DrawString(buffer, myFont4, Brushes.Black, myRectF, myStringFormat)

            myRectF = New RectangleF(x + 100, yPoint, 100, 30) '-Numar
            buffer = dbGridView.Rows(pageCount * (linesPerPage + 1)).Cells(1).Value.ToString
            e.Graphics.DrawString(buffer, myFont4, Brushes.Black, myRectF, myStringFormat)

            myRectF = New RectangleF(x + 200, yPoint, 80, 30) '-Data
            buffer = dbGridView.Rows(pageCount * (linesPerPage + 1)).Cells(2).Value.ToString
            e.Graphics.DrawString(buffer, myFont4, Brushes.Black, myRectF, myStringFormat)

            myRectF = New RectangleF(x + 280, yPoint, 80, 30) '-Data scadenta
            buffer = dbGridView.Rows(pageCount * (linesPerPage + 1)).Cells(3).Value.ToString
            e.Graphics.DrawString(buffer, myFont4, Brushes.Black, myRectF, myStringFormat)

            myRectF = New RectangleF(x + 360, yPoint, 140, 30) '-Cumparator
            buffer = dbGridView.Rows(pageCount * (linesPerPage + 1)).Cells(4).Value.ToString
            e.Graphics.DrawString(buffer, myFont4, Brushes.Black, myRectF, myStringFormat)

            myRectF = New RectangleF(x + 500, yPoint, 100, 30) '-Nr. ordine Reg. Com.
            buffer = dbGridView.Rows(pageCount * (linesPerPage + 1)).Cells(5).Value.ToString
            e.Graphics.DrawString(buffer, myFont4, Brushes.Black, myRectF, myStringFormat)

            myRectF = New RectangleF(x + 600, yPoint, 100, 30) '-CIF / CUI
            buffer = dbGridView.Rows(pageCount * (linesPerPage + 1)).Cells(6).Value.ToString
            e.Graphics.DrawString(buffer, myFont4, Brushes.Black, myRectF, myStringFormat)

            myRectF = New RectangleF(x + 700, yPoint, 100, 30) '-Valoare factura
            buffer = dbGridView.Rows(pageCount * (linesPerPage + 1)).Cells(7).Value.ToString
            e.Graphics.DrawString(buffer, myFont4, Brushes.Black, myRectF, myStringFormat)

            myRectF = New RectangleF(x + 800, yPoint, 100, 30) '-Achitat
            buffer = dbGridView.Rows(pageCount * (linesPerPage + 1)).Cells(8).Value.ToString
            e.Graphics.DrawString(buffer, myFont4, Brushes.Black, myRectF, myStringFormat)

            myRectF = New RectangleF(x + 900, yPoint, 100, 30) '-Rest de incasat
            buffer = dbGridView.Rows(pageCount * (linesPerPage + 1)).Cells(9).Value.ToString
            e.Graphics.DrawString(buffer, myFont4, Brushes.Black, myRectF, myStringFormat)


            ' Slots 1 to 21 hold grid rows pageCount × 22 + i until that index reaches Rows.Count,
            ' which puts the totals row into the slot right after the last grid row.
            While i <= linesPerPage
                ' With 45 grid rows, the third page (pageCount 2) shows row 44 in slot 0; at i =
                ' 1, 44 + 1 = 45 = Rows.Count, so the totals go into slot 1 at y = 35 + 30 + 85 =
                ' 150.
                If (pageCount * (linesPerPage + 1)) + i = dbGridView.Rows.Count Then
                    yPoint = CInt((y + i * 30) + 40 + 45)

                    myRectF = New RectangleF(x + 600, yPoint, 100, 30) '-CIF / CUI
                    e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(myRectF))
                    e.Graphics.DrawString("Total:", myFont5, Brushes.Black, myRectF, myStringFormat)

                    myRectF = New RectangleF(x + 700, yPoint, 100, 30) '-Valoare factura
                    e.Graphics.DrawString(frmSituatieFacturiEmisePerStatus.ToolStripStatusLabel6.Text, myFont5, Brushes.Black, myRectF, myStringFormat)

                    myRectF = New RectangleF(x + 800, yPoint, 100, 30) '-Achitat
                    e.Graphics.DrawString(frmSituatieFacturiEmisePerStatus.ToolStripStatusLabel5.Text, myFont5, Brushes.Black, myRectF, myStringFormat)

                    myRectF = New RectangleF(x + 900, yPoint, 100, 30) '-Rest de incasat
                    e.Graphics.DrawString(frmSituatieFacturiEmisePerStatus.ToolStripStatusLabel2.Text, myFont5, Brushes.Black, myRectF, myStringFormat)

                    pageCount = 0
                    pageTotal = 0
                    i = 1
                    e.HasMorePages = False
                    Exit Sub
                Else
                    ' Slot i starts 30 units below slot i - 1, at the same offsets the ruling loop
                    ' used.
                    yPoint = CInt((y + i * 30) + 40 + 45)

                    myRectF = New RectangleF(x, yPoint, 100, 30) '-Serie
                    buffer = dbGridView.Rows((pageCount * (linesPerPage + 1)) + i).Cells(0).Value.ToString
                    e.Graphics.DrawString(buffer, myFont4, Brushes.Black, myRectF, myStringFormat)

                    myRectF = New RectangleF(x + 100, yPoint, 100, 30) '-Numar
                    buffer = dbGridView.Rows((pageCount * (linesPerPage + 1)) + i).Cells(1).Value.ToString
                    e.Graphics.DrawString(buffer, myFont4, Brushes.Black, myRectF, myStringFormat)

                    myRectF = New RectangleF(x + 200, yPoint, 80, 30) '-Data
                    buffer = dbGridView.Rows((pageCount * (linesPerPage + 1)) + i).Cells(2).Value.ToString
                    e.Graphics.DrawString(buffer, myFont4, Brushes.Black, myRectF, myStringFormat)

                    myRectF = New RectangleF(x + 280, yPoint, 80, 30) '-Data scadenta
                    buffer = dbGridView.Rows((pageCount * (linesPerPage + 1)) + i).Cells(3).Value.ToString
                    e.Graphics.DrawString(buffer, myFont4, Brushes.Black, myRectF, myStringFormat)

                    myRectF = New RectangleF(x + 360, yPoint, 140, 30) '-Cumparator
                    buffer = dbGridView.Rows((pageCount * (linesPerPage + 1)) + i).Cells(4).Value.ToString
                    e.Graphics.DrawString(buffer, myFont4, Brushes.Black, myRectF, myStringFormat)

                    myRectF = New RectangleF(x + 500, yPoint, 100, 30) '-Nr. ordine Reg. Com.
                    buffer = dbGridView.Rows((pageCount * (linesPerPage + 1)) + i).Cells(5).Value.ToString
                    e.Graphics.DrawString(buffer, myFont4, Brushes.Black, myRectF, myStringFormat)

                    myRectF = New RectangleF(x + 600, yPoint, 100, 30) '-CIF / CUI
                    buffer = dbGridView.Rows((pageCount * (linesPerPage + 1)) + i).Cells(6).Value.ToString
                    e.Graphics.DrawString(buffer, myFont4, Brushes.Black, myRectF, myStringFormat)

                    myRectF = New RectangleF(x + 700, yPoint, 100, 30) '-Valoare factura
                    buffer = dbGridView.Rows((pageCount * (linesPerPage + 1)) + i).Cells(7).Value.ToString
                    e.Graphics.DrawString(buffer, myFont4, Brushes.Black, myRectF, myStringFormat)

                    myRectF = New RectangleF(x + 800, yPoint, 100, 30) '-Achitat
                    buffer = dbGridView.Rows((pageCount * (linesPerPage + 1)) + i).Cells(8).Value.ToString
                    e.Graphics.DrawString(buffer, myFont4, Brushes.Black, myRectF, myStringFormat)

                    myRectF = New RectangleF(x + 900, yPoint, 100, 30) '-Rest de incasat
                    buffer = dbGridView.Rows((pageCount * (linesPerPage + 1)) + i).Cells(9).Value.ToString
                    e.Graphics.DrawString(buffer, myFont4, Brushes.Black, myRectF, myStringFormat)
                End If
                i += 1
            End While

            ' Reached only after all 22 slots held grid rows, so the page is full and the totals
            ' row still lies ahead.
            pageCount += 1
            If pageCount < pageTotal Then
                ' Makes the document call PrintPage again, with pageCount already pointing at the
                ' next page.
                e.HasMorePages = True
            Else
                ' Otherwise the pass stops, and the counters are cleared as on the totals paths.
                pageCount = 0
                pageTotal = 0
                i = 1
                e.HasMorePages = False
            End If
        End If
        Finally
            myFont.Dispose()
            myFont2.Dispose()
            myFont3.Dispose()
            myFont4.Dispose()
            myFont5.Dispose()
            ' The string format is created before the Try, so it is released here along with the
            ' fonts on every path out of the page.
            myStringFormat.Dispose()
        End Try
    End Sub
End Class
