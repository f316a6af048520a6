' Prints the rows of the grid on frmRaportFacturiEmisePerCumparator as a boxed landscape table and
' shows it in a preview with page navigation and zoom. Each page has a title block, a row of
' column headings and 20 row slots. The totals row goes in the slot after the last data row, and
' its values come from that form's status labels. The print system calls PrintPage once per page,
' and pageCount and pageTotal carry the position between calls. BeginPrint and the last page reset
' them, so the preview render and a real print each start at page 1. nNrOfPages keeps the page
' count for the navigation buttons after that reset.
Imports System.Drawing.Printing

Public Class frmRaportFacturiEmisePerCumparatorTip
    ''' <summary>
    ''' Zero-based index of the page that the current PrintPage call draws; the first grid row on
    ''' that page is pageCount * (linesPerPage + 1).
    ''' </summary>
    Dim pageCount As Integer
    ''' <summary>
    ''' Page count of the current print run; zero tells the next PrintPage call to compute it again,
    ''' which is how each run picks up the grid's current row count.
    ''' </summary>
    Dim pageTotal As Integer
    ''' <summary>
    ''' Zero-based page shown in the preview, kept equal to PrintPreviewControl1.StartPage; the
    ''' status label shows it plus one.
    ''' </summary>
    Dim DisplayPage As Integer
    ''' <summary>
    ''' Copy of the page count that outlives the reset of pageTotal at the end of a run, so the next
    ''' and last buttons still know the final page; it stays 0 until PrintPage has computed a count.
    ''' </summary>
    Dim nNrOfPages As Integer
    ''' <summary>
    ''' Grid owned by the report form; rows are read from it while pages are drawn, so they reflect
    ''' that grid at print time.
    ''' </summary>
    Dim dbGridView As DataGridView
    ''' <summary>
    ''' Set to 19 by the first PrintPage call of a run; the loops use it as the last slot index, so
    ''' a page holds linesPerPage + 1 = 20 slots.
    ''' </summary>
    Dim linesPerPage As Integer
    Private Sub frmRaportFacturiEmisePerCumparatorTip_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Disposing on close releases the preview control and print components as soon as the form
        ' goes away, rather than keeping them until collection.
        Me.Dispose()
    End Sub

    Private Sub frmRaportFacturiEmisePerCumparatorTip_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' PrintPage reads rows only through dbGridView, so this assignment has to be in place
        ' before any page is rendered.
        dbGridView = frmRaportFacturiEmisePerCumparator.DataGridView1
        PrintPreviewControl1.Zoom = 1.0
        ToolStripStatusLabel3.Text = "Zoom: 100%"
        ToolStripStatusLabel1.Text = "Pagina curentă: 1"
        ' The table is 1000 units wide plus a 35-unit margin, a layout drawn for a landscape page.
        PrintDocument1.DefaultPageSettings.Landscape = True
        ' The name is set to the row count plus the totals slot divided by 20 and rounded up, e.g.
        ' 43 rows give "3". It plays no part in pageTotal.
        PrintDocument1.DocumentName = CStr(CInt(Math.Ceiling((dbGridView.Rows.Count + 1) / 20)))
    End Sub

    Private Sub frmRaportFacturiEmisePerCumparatorTip_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        ' Each of the three status labels gets 205/640 of the form width; an 800-wide form gives
        ' 256.25, stored as 256.
        ToolStripStatusLabel1.Width = Me.Width * 205 / 640
        ToolStripStatusLabel2.Width = Me.Width * 205 / 640
        ToolStripStatusLabel3.Width = Me.Width * 205 / 640
    End Sub

    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        ' Only whole-document printing to a real printer is offered, which matches PrintPage, as
        ' it always starts from page 1.
        PrintDialog1.AllowPrintToFile = False
        PrintDialog1.AllowSelection = False
        PrintDialog1.AllowSomePages = False
        PrintDialog1.Document = PrintDocument1
        If (PrintDialog1.ShowDialog = DialogResult.OK) Then
            ' The chosen printer's settings replace the document's, so landscape is set again on
            ' the next line to keep the orientation used in the preview.
            PrintDocument1.PrinterSettings = PrintDialog1.PrinterSettings
            PrintDocument1.DefaultPageSettings.Landscape = True
            ' previzualizarea (in Mono) lasa documentul legat de controlerul ei; tiparirea trebuie sa mearga la imprimanta
            PrintDocument1.PrintController = New ControlerTiparire()
            PrintDocument1.Print()
        End If
    End Sub

    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        ' Jumps to the first page; the label is set directly because the page index is known to be
        ' 0.
        PrintPreviewControl1.StartPage = 0
        DisplayPage = 0
        ToolStripStatusLabel1.Text = "Pagina curentă: 1"
    End Sub

    Private Sub ToolStripButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton3.Click
        ' Stops at page index 0, so pressing it on the first page does nothing.
        If DisplayPage <> 0 Then
            DisplayPage = DisplayPage - 1
            PrintPreviewControl1.StartPage = DisplayPage
            ToolStripStatusLabel1.Text = "Pagina curentă: " & (DisplayPage + 1)
        End If
    End Sub

    Private Sub ToolStripButton4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton4.Click
        ' The upper bound comes from nNrOfPages; with a count of 0 the test 0 < -1 fails and the
        ' button does nothing.
        If DisplayPage < (nNrOfPages - 1) Then
            DisplayPage = DisplayPage + 1
            PrintPreviewControl1.StartPage = DisplayPage
            ToolStripStatusLabel1.Text = "Pagina curentă: " & (DisplayPage + 1)
        End If
    End Sub

    Private Sub ToolStripButton5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton5.Click
        ' Math.Max keeps the index at 0 when nNrOfPages is still 0, instead of setting StartPage
        ' to -1.
        PrintPreviewControl1.StartPage = Math.Max(nNrOfPages - 1, 0)
        DisplayPage = Math.Max(nNrOfPages - 1, 0)
        ToolStripStatusLabel1.Text = "Pagina curentă: " & (DisplayPage + 1)
    End Sub

    Private Sub LătimeaPaginiiToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LătimeaPaginiiToolStripMenuItem.Click
        ' Auto zoom lets the control choose the scale from its own size; the fixed zoom items
        ' below set an explicit factor, where 1.0 is 100%.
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

    Private Sub ToolStripButton6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton6.Click
        ' Opens the topic "Prezentare.htm" of the compiled help file "ixmeLia.chm", with this form
        ' as the parent.
        Help.ShowHelp(Me, "ixmeLia.chm", HelpNavigator.Topic, "Prezentare.htm")
    End Sub

    Private Sub ToolStripButton7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton7.Click
        ' Closing raises FormClosing, which disposes the form.
        Me.Close()
    End Sub

    Private Sub PrintDocument1_BeginPrint(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintEventArgs) Handles PrintDocument1.BeginPrint
        ' Each print run, whether the preview render or a printer job, starts at page index 0 with
        ' the page count recomputed on its first page.
        pageCount = 0
        pageTotal = 0
    End Sub

    ''' <summary>
    ''' Draws one page: the title block, the column headings, the outlines of all 20 row slots, then
    ''' up to 20 grid rows in those slots. If the row index for a slot equals the row count, the
    ''' totals row is drawn there instead and the run ends. Otherwise pageCount advances and
    ''' HasMorePages asks for another call.
    ''' </summary>
    Private Sub PrintDocument1_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument1.PrintPage
        ' All positions are in the page's default units from this corner; columns start at offsets
        ' 0, 100, 200, 280, 360, 500, 600, 700, 800 and 900, for widths summing to 1000.
        Dim leftMargin As Single = 35
        Dim topMargin As Single = 35
        Dim yPos As Integer
        Dim Line As Integer
        Dim cText As String = ""
        Dim lineCount As Integer = 1
        ' The fonts and the format are created per call and released through DisposeAll on each of
        ' the three ways this method returns.
        Dim drawTitleFont As New Font("Arial", 14, FontStyle.Bold, GraphicsUnit.Point)
        Dim drawTitleFont2 As New Font("Arial", 11, FontStyle.Bold, GraphicsUnit.Point)
        Dim drawFont As New Font("Arial", 10, FontStyle.Regular, GraphicsUnit.Point)
        Dim drawFont2 As New Font("Arial", 9, FontStyle.Regular, GraphicsUnit.Point)
        Dim drawFont3 As New Font("Arial", 9, FontStyle.Bold, GraphicsUnit.Point)
        ' Only the first call of a run computes the count, because pageTotal is 0 there after
        ' BeginPrint or after the previous run's reset.
        If pageTotal = 0 Then
            'Calculeaza nr de pagini
            linesPerPage = 19
            ' Each page takes linesPerPage + 1 = 20 rows, one before the loop and 19 inside it,
            ' and the totals line takes the slot after the last row. For example, 45 rows give
            ' pageTotal 3. Zero rows give 1.
            pageTotal = (dbGridView.Rows.Count \ (linesPerPage + 1)) + 1
            ' Kept separately because pageTotal is cleared at the end of the run, while navigation
            ' still needs the count.
            nNrOfPages = pageTotal
            ToolStripStatusLabel2.Text = "Număr de pagini: " & pageTotal
        End If

        ' The left box of the title block, 275 by 85, holds the value read from the settings key
        ' "Denumire".
        Dim recTitle1 As New RectangleF(leftMargin, topMargin, 275, 85)
        ' Text is centred horizontally in each rectangle, and NoClip lets text that is too long
        ' draw past the rectangle instead of being cut.
        Dim drawFormat As New StringFormat(StringFormatFlags.NoClip)
        Dim config As New AppSettings(AppSettings.Config.PrivateFile)

        drawFormat.Alignment = StringAlignment.Center
        ' With no hotkey prefix handling, an ampersand in the grid data or the settings is drawn
        ' as a plain character.
        drawFormat.HotkeyPrefix = System.Drawing.Text.HotkeyPrefix.None
        e.Graphics.DrawString(config.GetSetting("Denumire"), drawTitleFont2, Brushes.Black, recTitle1, drawFormat)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(recTitle1))

        ' The middle box of the title block is filled grey first, so the title text drawn
        ' afterwards sits on top of the fill.
        recTitle1 = New RectangleF(leftMargin + 275, topMargin, 525, 85)
        e.Graphics.FillRectangle(Brushes.LightGray, Rectangle.Truncate(recTitle1))
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(recTitle1))
        ' The text rectangle starts 5 units lower than the box, to leave a top gap inside the
        ' border.
        recTitle1 = New RectangleF(leftMargin + 275, topMargin + 5, 525, 80)
        ' The title has three lines: the fixed report name, the report form's caption from its
        ' 34th character to the end (empty if the caption is shorter), and the text of that form's
        ' combo box.
        e.Graphics.DrawString("Raport facturi emise / cumpărător" & vbNewLine & Mid(frmRaportFacturiEmisePerCumparator.Text, 34, frmRaportFacturiEmisePerCumparator.Text.Length) & vbNewLine & frmRaportFacturiEmisePerCumparator.ToolStripComboBox1.Text, drawTitleFont, Brushes.Black, recTitle1, drawFormat)
        ' The right box of the title block, 200 wide, holds the page number near its top.
        recTitle1 = New RectangleF(leftMargin + 800, topMargin, 200, 85)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(recTitle1))
        recTitle1 = New RectangleF(leftMargin + 800, topMargin + 10, 200, 20)
        ' The page number is shown from 1 by adding one to the zero-based pageCount, with the
        ' run's total next to it.
        e.Graphics.DrawString("Pagina " & (pageCount + 1) & " din " & pageTotal, drawFont, Brushes.Black, recTitle1, drawFormat)

        '--- ANTET ---
        recTitle1 = New RectangleF(leftMargin, topMargin + 85, 1000, 45)
        ' The heading band runs across the whole table at 85 below the top margin and is 45 high,
        ' grey behind all the column titles.
        e.Graphics.FillRectangle(Brushes.LightGray, Rectangle.Truncate(recTitle1))
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(recTitle1))
        ' Each heading cell is outlined at full height, and its title is drawn in a rectangle 5
        ' units lower and 40 high, so the text sits below the band's top edge.
        recTitle1 = New RectangleF(leftMargin, topMargin + 85, 100, 45)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(recTitle1))
        recTitle1 = New RectangleF(leftMargin, topMargin + 90, 100, 40)
        e.Graphics.DrawString("Serie", drawFont, Brushes.Black, recTitle1, drawFormat)
        recTitle1 = New RectangleF(leftMargin + 100, topMargin + 85, 100, 45)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(recTitle1))
        recTitle1 = New RectangleF(leftMargin + 100, topMargin + 90, 100, 40)
        e.Graphics.DrawString("Număr", drawFont, Brushes.Black, recTitle1, drawFormat)
        recTitle1 = New RectangleF(leftMargin + 200, topMargin + 85, 80, 45)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(recTitle1))
        recTitle1 = New RectangleF(leftMargin + 200, topMargin + 90, 80, 40)
        e.Graphics.DrawString("Data", drawFont, Brushes.Black, recTitle1, drawFormat)
        recTitle1 = New RectangleF(leftMargin + 280, topMargin + 85, 80, 45)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(recTitle1))
        recTitle1 = New RectangleF(leftMargin + 280, topMargin + 90, 80, 40)
        e.Graphics.DrawString("Data scadentă", drawFont, Brushes.Black, recTitle1, drawFormat)
        recTitle1 = New RectangleF(leftMargin + 360, topMargin + 85, 140, 45)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(recTitle1))
        recTitle1 = New RectangleF(leftMargin + 360, topMargin + 90, 140, 40)
        e.Graphics.DrawString("Cumpărător", drawFont, Brushes.Black, recTitle1, drawFormat)
        recTitle1 = New RectangleF(leftMargin + 500, topMargin + 85, 100, 45)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(recTitle1))
        recTitle1 = New RectangleF(leftMargin + 500, topMargin + 90, 100, 40)
        e.Graphics.DrawString("Nr. ordine Reg. Com.", drawFont, Brushes.Black, recTitle1, drawFormat)
        recTitle1 = New RectangleF(leftMargin + 600, topMargin + 85, 100, 45)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(recTitle1))
        recTitle1 = New RectangleF(leftMargin + 600, topMargin + 90, 100, 40)
        e.Graphics.DrawString("CIF / CUI", drawFont, Brushes.Black, recTitle1, drawFormat)
        recTitle1 = New RectangleF(leftMargin + 700, topMargin + 85, 100, 45)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(recTitle1))
        recTitle1 = New RectangleF(leftMargin + 700, topMargin + 90, 100, 40)
        e.Graphics.DrawString("Valoare fără TVA", drawFont, Brushes.Black, recTitle1, drawFormat)
        recTitle1 = New RectangleF(leftMargin + 800, topMargin + 85, 100, 45)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(recTitle1))
        recTitle1 = New RectangleF(leftMargin + 800, topMargin + 90, 100, 40)
        e.Graphics.DrawString("Valoare TVA", drawFont, Brushes.Black, recTitle1, drawFormat)
        recTitle1 = New RectangleF(leftMargin + 900, topMargin + 85, 100, 45)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(recTitle1))
        recTitle1 = New RectangleF(leftMargin + 900, topMargin + 90, 100, 40)
        e.Graphics.DrawString("Total", drawFont, Brushes.Black, recTitle1, drawFormat)
        ' Outlines all 20 slots on every page, whether or not they will hold data; slot n starts
        ' at 165 + 30n, so slot 19 spans 735 to 765.
        For Line = 0 To linesPerPage
            yPos = topMargin + (Line * 30) + 130   'for more space, increase the multiplier
            recTitle1 = New RectangleF(leftMargin, yPos, 100, 30)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(recTitle1))
            recTitle1 = New RectangleF(leftMargin + 100, yPos, 100, 30)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(recTitle1))
            recTitle1 = New RectangleF(leftMargin + 200, yPos, 80, 30)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(recTitle1))
            recTitle1 = New RectangleF(leftMargin + 280, yPos, 80, 30)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(recTitle1))
            recTitle1 = New RectangleF(leftMargin + 360, yPos, 140, 30)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(recTitle1))
            recTitle1 = New RectangleF(leftMargin + 500, yPos, 100, 30)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(recTitle1))
            recTitle1 = New RectangleF(leftMargin + 600, yPos, 100, 30)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(recTitle1))
            recTitle1 = New RectangleF(leftMargin + 700, yPos, 100, 30)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(recTitle1))
            recTitle1 = New RectangleF(leftMargin + 800, yPos, 100, 30)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(recTitle1))
            recTitle1 = New RectangleF(leftMargin + 900, yPos, 100, 30)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(recTitle1))
        Next     'Make sure there are no pagecount = 19*x+1
        ' Checks whether the totals belong in slot 0, which happens when the rows end exactly at a
        ' page boundary. For example, 40 rows give pageTotal 3, and on page index 2, 2 * 20 + 1 =
        ' 41 = 40 + 1, so page 3 holds only the totals. With zero rows, page index 0 gives 0 + 1 =
        ' 0 + 1, so the totals go on the first slot.
        If (((pageCount) * (linesPerPage + 1)) + lineCount = dbGridView.Rows.Count + 1) Then
            'Draw the last line
            yPos = topMargin + 130
            ' "Total:" is boxed under the CIF / CUI column, and the three sums are drawn under the
            ' value columns without their own boxes, as the grid outlines already frame them.
            recTitle1 = New RectangleF(leftMargin + 600, yPos, 100, 30)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(recTitle1))
            e.Graphics.DrawString("Total:", drawFont3, Brushes.Black, recTitle1, drawFormat)
            recTitle1 = New RectangleF(leftMargin + 700, yPos, 100, 30)
            ' The report form's status labels supply the sums as already formatted text: label 6
            ' goes under the value without VAT, label 5 under the VAT and label 2 under the total.
            e.Graphics.DrawString(frmRaportFacturiEmisePerCumparator.ToolStripStatusLabel6.Text, drawFont3, Brushes.Black, recTitle1, drawFormat)
            recTitle1 = New RectangleF(leftMargin + 800, yPos, 100, 30)
            e.Graphics.DrawString(frmRaportFacturiEmisePerCumparator.ToolStripStatusLabel5.Text, drawFont3, Brushes.Black, recTitle1, drawFormat)
            recTitle1 = New RectangleF(leftMargin + 900, yPos, 100, 30)
            e.Graphics.DrawString(frmRaportFacturiEmisePerCumparator.ToolStripStatusLabel2.Text, drawFont3, Brushes.Black, recTitle1, drawFormat)
            ' Clearing the counters lets the next run, such as printing after the preview, start
            ' again from page 1 and recompute its page count.
            pageCount = 0
            pageTotal = 0
            lineCount = 1
            ' The totals row is always the end of the report, so no more pages are requested.
            e.HasMorePages = False
            DisposeAll(drawTitleFont, drawTitleFont2, drawFont, drawFont2, drawFont3, drawFormat)
            Exit Sub
        End If
        ' Slot 0 is filled before the loop, since the totals check for it has already passed.
        yPos = topMargin + 130
        'Draw Cells
        recTitle1 = New RectangleF(leftMargin, yPos, 100, 30)
        ' The first row of the page is pageCount * 20; for example, page index 2 starts at grid
        ' row 40.
        cText = dbGridView.Rows.Item(((pageCount) * (linesPerPage + 1))).Cells(0).Value.ToString
        e.Graphics.DrawString(cText, drawFont2, Brushes.Black, recTitle1, drawFormat)
        recTitle1 = New RectangleF(leftMargin + 100, yPos, 100, 30)
        cText = dbGridView.Rows.Item(((pageCount) * (linesPerPage + 1))).Cells(1).Value.ToString
        e.Graphics.DrawString(cText, drawFont2, Brushes.Black, recTitle1, drawFormat)
        recTitle1 = New RectangleF(leftMargin + 200, yPos, 80, 30)
        cText = dbGridView.Rows.Item(((pageCount) * (linesPerPage + 1))).Cells(2).Value.ToString
        e.Graphics.DrawString(cText, drawFont2, Brushes.Black, recTitle1, drawFormat)
        recTitle1 = New RectangleF(leftMargin + 280, yPos, 80, 30)
        cText = dbGridView.Rows.Item(((pageCount) * (linesPerPage + 1))).Cells(3).Value.ToString
        e.Graphics.DrawString(cText, drawFont2, Brushes.Black, recTitle1, drawFormat)
        recTitle1 = New RectangleF(leftMargin + 360, yPos, 140, 30)
        cText = dbGridView.Rows.Item(((pageCount) * (linesPerPage + 1))).Cells(4).Value.ToString
        e.Graphics.DrawString(cText, drawFont2, Brushes.Black, recTitle1, drawFormat)
        recTitle1 = New RectangleF(leftMargin + 500, yPos, 100, 30)
        cText = dbGridView.Rows.Item(((pageCount) * (linesPerPage + 1))).Cells(5).Value.ToString
        e.Graphics.DrawString(cText, drawFont2, Brushes.Black, recTitle1, drawFormat)
        recTitle1 = New RectangleF(leftMargin + 600, yPos, 100, 30)
        cText = dbGridView.Rows.Item(((pageCount) * (linesPerPage + 1))).Cells(6).Value.ToString
        e.Graphics.DrawString(cText, drawFont2, Brushes.Black, recTitle1, drawFormat)
        recTitle1 = New RectangleF(leftMargin + 700, yPos, 100, 30)
        cText = dbGridView.Rows.Item(((pageCount) * (linesPerPage + 1))).Cells(7).Value.ToString
        e.Graphics.DrawString(cText, drawFont2, Brushes.Black, recTitle1, drawFormat)
        recTitle1 = New RectangleF(leftMargin + 800, yPos, 100, 30)
        cText = dbGridView.Rows.Item(((pageCount) * (linesPerPage + 1))).Cells(8).Value.ToString
        e.Graphics.DrawString(cText, drawFont2, Brushes.Black, recTitle1, drawFormat)
        recTitle1 = New RectangleF(leftMargin + 900, yPos, 100, 30)
        cText = dbGridView.Rows.Item(((pageCount) * (linesPerPage + 1))).Cells(9).Value.ToString
        e.Graphics.DrawString(cText, drawFont2, Brushes.Black, recTitle1, drawFormat)


        'Draw the other rows
        While lineCount <= linesPerPage
            'Make sure there are no pagecount = 19*x+x
            If (((pageCount) * (linesPerPage + 1)) + lineCount = dbGridView.Rows.Count) Then
                'Draw the last line
                yPos = topMargin + (lineCount * 30) + 130 'for more space, increase the multiplier
                ' Ends the page at the slot after the last data row. For example, 45 rows give
                ' pageTotal 3; on page index 2, slot 0 holds row 40 and slots 1 to 4 hold rows 41
                ' to 44, then 40 + 5 = 45 puts the totals in slot 5.
                recTitle1 = New RectangleF(leftMargin + 600, yPos, 100, 30)
                e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(recTitle1))
                e.Graphics.DrawString("Total:", drawFont3, Brushes.Black, recTitle1, drawFormat)
                recTitle1 = New RectangleF(leftMargin + 700, yPos, 100, 30)
                e.Graphics.DrawString(frmRaportFacturiEmisePerCumparator.ToolStripStatusLabel6.Text, drawFont3, Brushes.Black, recTitle1, drawFormat)
                recTitle1 = New RectangleF(leftMargin + 800, yPos, 100, 30)
                e.Graphics.DrawString(frmRaportFacturiEmisePerCumparator.ToolStripStatusLabel5.Text, drawFont3, Brushes.Black, recTitle1, drawFormat)
                recTitle1 = New RectangleF(leftMargin + 900, yPos, 100, 30)
                e.Graphics.DrawString(frmRaportFacturiEmisePerCumparator.ToolStripStatusLabel2.Text, drawFont3, Brushes.Black, recTitle1, drawFormat)

                'Reset values to allow printing again. Without this, only one page will print
                pageCount = 0
                ' Clearing pageTotal makes the next run's first PrintPage call recompute the count
                ' from the grid.
                pageTotal = 0
                lineCount = 1
                e.HasMorePages = False
                DisposeAll(drawTitleFont, drawTitleFont2, drawFont, drawFont2, drawFont3, drawFormat)
                Exit Sub
            End If
            ' Same spacing as the outline loop, so each value sits inside the border already drawn
            ' for its slot.
            yPos = topMargin + (lineCount * 30) + 130    'for more space, increase the multiplier
            'Draw Cells
            recTitle1 = New RectangleF(leftMargin, yPos, 100, 30)
            ' Grid row for this slot is the page's first row plus lineCount; for example, page
            ' index 1 and slot 7 give row 27.
            cText = dbGridView.Rows.Item(((pageCount) * (linesPerPage + 1)) + lineCount).Cells(0).Value.ToString
            e.Graphics.DrawString(cText, drawFont2, Brushes.Black, recTitle1, drawFormat)
            recTitle1 = New RectangleF(leftMargin + 100, yPos, 100, 30)
            cText = dbGridView.Rows.Item(((pageCount) * (linesPerPage + 1)) + lineCount).Cells(1).Value.ToString
            e.Graphics.DrawString(cText, drawFont2, Brushes.Black, recTitle1, drawFormat)
            recTitle1 = New RectangleF(leftMargin + 200, yPos, 80, 30)
            cText = dbGridView.Rows.Item(((pageCount) * (linesPerPage + 1)) + lineCount).Cells(2).Value.ToString
            e.Graphics.DrawString(cText, drawFont2, Brushes.Black, recTitle1, drawFormat)
            recTitle1 = New RectangleF(leftMargin + 280, yPos, 80, 30)
            cText = dbGridView.Rows.Item(((pageCount) * (linesPerPage + 1)) + lineCount).Cells(3).Value.ToString
            e.Graphics.DrawString(cText, drawFont2, Brushes.Black, recTitle1, drawFormat)
            recTitle1 = New RectangleF(leftMargin + 360, yPos, 140, 30)
            cText = dbGridView.Rows.Item(((pageCount) * (linesPerPage + 1)) + lineCount).Cells(4).Value.ToString
            e.Graphics.DrawString(cText, drawFont2, Brushes.Black, recTitle1, drawFormat)
            recTitle1 = New RectangleF(leftMargin + 500, yPos, 100, 30)
            cText = dbGridView.Rows.Item(((pageCount) * (linesPerPage + 1)) + lineCount).Cells(5).Value.ToString
            e.Graphics.DrawString(cText, drawFont2, Brushes.Black, recTitle1, drawFormat)
            recTitle1 = New RectangleF(leftMargin + 600, yPos, 100, 30)
            cText = dbGridView.Rows.Item(((pageCount) * (linesPerPage + 1)) + lineCount).Cells(6).Value.ToString
            e.Graphics.DrawString(cText, drawFont2, Brushes.Black, recTitle1, drawFormat)
            recTitle1 = New RectangleF(leftMargin + 700, yPos, 100, 30)
            cText = dbGridView.Rows.Item(((pageCount) * (linesPerPage + 1)) + lineCount).Cells(7).Value.ToString
            e.Graphics.DrawString(cText, drawFont2, Brushes.Black, recTitle1, drawFormat)
            recTitle1 = New RectangleF(leftMargin + 800, yPos, 100, 30)
            cText = dbGridView.Rows.Item(((pageCount) * (linesPerPage + 1)) + lineCount).Cells(8).Value.ToString
            e.Graphics.DrawString(cText, drawFont2, Brushes.Black, recTitle1, drawFormat)
            recTitle1 = New RectangleF(leftMargin + 900, yPos, 100, 30)
            cText = dbGridView.Rows.Item(((pageCount) * (linesPerPage + 1)) + lineCount).Cells(9).Value.ToString
            e.Graphics.DrawString(cText, drawFont2, Brushes.Black, recTitle1, drawFormat)
            ' After slot 19 the loop ends with the page full, and no totals check is made for a
            ' slot 20.
            lineCount += 1
        End While
        ' A full page without the totals advances to the next page index; since the totals always
        ' fall on the last counted page, pageTotal bounds this.
        pageCount += 1
        If pageCount < pageTotal Then
            ' The print system calls PrintPage again with the same field values, so the next call
            ' continues from the advanced pageCount.
            e.HasMorePages = True
        Else
            ' When pageCount reaches pageTotal, the run stops and the counters are cleared in the
            ' same way as on the totals path.
            pageCount = 0
            pageTotal = 0
            lineCount = 1
            e.HasMorePages = False
        End If
        ' Releases the fonts and format on this full-page return path, as the two totals paths do
        ' before exiting.
        DisposeAll(drawTitleFont, drawTitleFont2, drawFont, drawFont2, drawFont3, drawFormat)
    End Sub

End Class
