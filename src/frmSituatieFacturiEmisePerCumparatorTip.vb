' Shows a landscape print preview of the invoice grid held by frmSituatieFacturiEmisePerCumparator
' and prints the same document on request. Load keeps a reference to that form's grid. BeginPrint
' clears the page counters, and each PrintPage call draws one page: a title band, a column header,
' 22 ruled row slots and the next slice of grid rows. After the last data row it adds a totals row
' whose amounts come from the source form's status labels. PrintPage keeps its position in the
' form fields pageCount and pageTotal between calls and copies the page count into nNrOfPages,
' which the navigation buttons use to set the preview's StartPage.
Imports System.Drawing.Printing
Imports ixmeLia.General
Public Class frmSituatieFacturiEmisePerCumparatorTip

    ''' <summary>
    ''' Reference to the source form's grid, set on Load; PrintPage reads rows from it on every
    ''' render rather than from a copy taken earlier.
    ''' </summary>
    Dim dbGridView As DataGridView

    ''' <summary>
    ''' Zero-based index of the page PrintPage is drawing. It must survive between PrintPage calls,
    ''' and it is set back to 0 when a run begins or ends.
    ''' </summary>
    Dim pageCount As Integer
    ''' <summary>
    ''' Page count of the current run; the value 0 also serves as the signal for PrintPage to
    ''' recompute it on the first page of a run.
    ''' </summary>
    Dim pageTotal As Integer
    ''' <summary>
    ''' Zero-based index of the page shown in the preview; the status bar always shows it plus one.
    ''' </summary>
    Dim DisplayPage As Integer
    ''' <summary>
    ''' Copy of the page count that outlives the clearing of pageTotal at the end of a run, so Next
    ''' and Last still know how many pages exist; it stays 0 until a first page has been rendered.
    ''' </summary>
    Dim nNrOfPages As Integer
    ''' <summary>
    ''' Set to 21 in PrintPage; a page holds linesPerPage + 1 = 22 row slots, slot 0 plus slots 1 to
    ''' 21.
    ''' </summary>
    Dim linesPerPage As Integer


    Private Sub frmSituatieFacturiEmisePerCumparatorTip_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Disposing on close releases the form together with its print document and preview
        ' control as soon as the window closes.
        Me.Dispose()
    End Sub

    Private Sub frmSituatieFacturiEmisePerCumparatorTip_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The grid is reached through the source form's default instance, so the preview prints
        ' whatever that instance's grid holds.
        dbGridView = frmSituatieFacturiEmisePerCumparator.DataGridView1

        PrintPreviewControl1.Zoom = 1
        ToolStripStatusLabel3.Text = "Zoom: 100%"
        ToolStripStatusLabel1.Text = "Pagina curentă: 1"

        ' The table spans x from 35 to 1035 in page units, wider than a portrait page, so
        ' landscape is set before the preview renders its first page.
        PrintDocument1.DefaultPageSettings.Landscape = True
        ' The page count is computed here as in PrintPage: 22 rows per page, plus the totals row.
        PrintDocument1.DocumentName = CInt(Math.Ceiling((dbGridView.Rows.Count + 1) / 22))

    End Sub

    Private Sub frmSituatieFacturiEmisePerCumparatorTip_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        ' Each of the three labels gets 205/640 of the form width, about a third each; at width
        ' 960 that is 307.5, which Integer conversion rounds to 308.
        Me.ToolStripStatusLabel1.Width = Me.Width * 205 / 640
        Me.ToolStripStatusLabel2.Width = Me.Width * 205 / 640
        Me.ToolStripStatusLabel3.Width = Me.Width * 205 / 640
    End Sub

    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        ' Only whole-document printing is offered, because PrintPage always walks the rows from
        ' the first page.
        PrintDialog1.AllowPrintToFile = False
        PrintDialog1.AllowSelection = False
        PrintDialog1.AllowSomePages = False
        ' Linking the document lets the dialog start from, and edit, the document's printer
        ' settings.
        PrintDialog1.Document = PrintDocument1

        ' On Cancel nothing is printed and the preview keeps its document.
        If (PrintDialog1.ShowDialog() = Windows.Forms.DialogResult.OK) Then
            PrintDocument1.PrinterSettings = PrintDialog1.PrinterSettings
            ' Landscape is applied again after the dialog's settings are copied in, so the
            ' printout keeps the orientation the preview uses.
            PrintDocument1.DefaultPageSettings.Landscape = True
            ' Mono's preview control leaves its own controller on the document, so printing goes
            ' through a standard one and the document is handed back to the preview afterwards.
            PrintDocument1.PrintController = New ControlerTiparire()
            ' Print raises BeginPrint, which clears the counters, so the printout starts at page 1
            ' even right after the preview has rendered all pages.
            PrintDocument1.Print()
            PrintPreviewControl1.Document = PrintDocument1
        End If
    End Sub

    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        ' StartPage and DisplayPage are reset together so that later Previous and Next clicks step
        ' from page 1.
        PrintPreviewControl1.StartPage = 0
        DisplayPage = 0
        ToolStripStatusLabel1.Text = "Pagina curentă: 1"
    End Sub

    Private Sub ToolStripButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton3.Click
        ' On the first page the click does nothing, so DisplayPage never goes below 0.
        If DisplayPage <> 0 Then
            DisplayPage -= 1
            PrintPreviewControl1.StartPage = DisplayPage
            ToolStripStatusLabel1.Text = "Pagina curentă: " & DisplayPage + 1
        End If
    End Sub

    Private Sub ToolStripButton4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton4.Click
        ' Before the first render nNrOfPages is 0, the bound is -1 and the click does nothing;
        ' with 3 pages DisplayPage can rise to 2, shown as page 3.
        If DisplayPage < nNrOfPages - 1 Then
            DisplayPage += 1
            PrintPreviewControl1.StartPage = DisplayPage
            ToolStripStatusLabel1.Text = "Pagina curentă: " & DisplayPage + 1
        End If
    End Sub

    Private Sub ToolStripButton5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton5.Click
        ' Math.Max keeps the start page at 0 while nNrOfPages is still 0, so StartPage is never
        ' set to -1.
        PrintPreviewControl1.StartPage = Math.Max(nNrOfPages - 1, 0)
        DisplayPage = Math.Max(nNrOfPages - 1, 0)
        ToolStripStatusLabel1.Text = "Pagina curentă: " & DisplayPage + 1
    End Sub

    Private Sub LătimeaPaginiiToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LătimeaPaginiiToolStripMenuItem.Click
        ' AutoZoom lets the control choose the zoom that fits its area; the fixed zoom items below
        ' set Zoom instead, and the status label only records the chosen mode.
        PrintPreviewControl1.AutoZoom = True
        ToolStripStatusLabel3.Text = "Zoom: Auto"
    End Sub

    Private Sub ToolStripMenuItem6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem6.Click
        ' Zoom is a factor of the page's natural size, so 4 shows it at 400%, 0.5 at 50%.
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
        ' Opens the Prezentare.htm topic of the ixmeLia.chm help file with this form as owner.
        Help.ShowHelp(Me, "ixmeLia.chm", HelpNavigator.Topic, "Prezentare.htm")
    End Sub

    Private Sub ToolStripButton7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton7.Click
        ' Close raises FormClosing, whose handler disposes the form.
        Me.Close()
    End Sub

    Private Sub PrintDocument1_BeginPrint(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintEventArgs) Handles PrintDocument1.BeginPrint
        ' Every run, whether a preview render or a print job, starts at page 0 with pageTotal 0,
        ' so PrintPage recomputes the total from the grid's current row count.
        pageCount = 0
        pageTotal = 0
    End Sub

    ''' <summary>
    ''' Draws one page per call and reports through HasMorePages whether another call should follow.
    ''' Rows fill slots of 22 per page: row pageCount * 22 + k goes in slot k. The totals row takes
    ''' the slot right after the last data row, which can be slot 0 of an extra page. With 30 rows,
    ''' page 1 shows rows 0 to 21, page 2 shows rows 22 to 29 in slots 0 to 7 and totals in slot 8.
    ''' </summary>
    Private Sub PrintDocument1_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument1.PrintPage
        ' Top-left corner of the whole layout in page units; every box on the page is placed
        ' relative to these two values.
        Dim top As Single = 35
        Dim left As Single = 35
        Dim cellText As String = ""
        Dim height As Integer
        Dim j As Integer
        ' Slot index within the page; slot 0 is drawn separately from the loop, so k starts at 1.
        Dim k As Integer = 1
        ' Fonts are created for each page and released in the Finally block below.
        Dim font1 As New Font("Arial", 12, FontStyle.Bold, GraphicsUnit.Point)
        Dim font1b As New Font("Arial", 11, FontStyle.Bold, GraphicsUnit.Point)
        Dim font2 As New Font("Arial", 10, FontStyle.Regular, GraphicsUnit.Point)
        Dim font3 As New Font("Arial", 9, FontStyle.Regular, GraphicsUnit.Point)
        Dim font3b As New Font("Arial", 9, FontStyle.Bold, GraphicsUnit.Point)
        ' pageTotal is 0 only on the first page of a run, so the total is computed once per run
        ' and stays fixed for its remaining pages.
        If pageTotal = 0 Then
            linesPerPage = 21

            ' The +1 reserves a slot for the totals row: 43 rows need 44 slots, ceil(44 / 22) = 2
            ' pages; 44 rows need 45 slots, which gives a third page holding only the totals.
            pageTotal = Math.Ceiling((dbGridView.Rows.Count + 1) / (linesPerPage + 1))
            ' Saved for the navigation buttons, since pageTotal is cleared again when the run
            ' ends.
            nNrOfPages = pageTotal
            ToolStripStatusLabel2.Text = "Număr de pagini: " & pageTotal
        End If

        ' Title band: a name box 275 wide, a title box 525 wide and a page box 200 wide, together
        ' 1000, the same width as the table beneath.
        Dim DrawingRegion As New RectangleF(left, top, 275, 40)
        ' NoClip lets text run past its rectangle instead of being cut off; this one centered
        ' format is used for every string on the page.
        Dim StrForm As New StringFormat(StringFormatFlags.NoClip)
        Try
        ' The name printed in the first box is read from the settings under the key Denumire on
        ' every page.
        Dim xSetting As AppSettings = New AppSettings(AppSettings.Config.PrivateFile)
        StrForm.Alignment = StringAlignment.Center
        StrForm.HotkeyPrefix = Drawing.Text.HotkeyPrefix.None
        e.Graphics.DrawString(xSetting.GetSetting("Denumire"), font1b, System.Drawing.Brushes.Black, DrawingRegion, StrForm)
        e.Graphics.DrawRectangle(System.Drawing.Pens.Black, Rectangle.Truncate(DrawingRegion))

        DrawingRegion = New RectangleF(left + 275, top, 525, 40)
        e.Graphics.FillRectangle(Brushes.LightGray, Rectangle.Truncate(DrawingRegion))
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(DrawingRegion))
        DrawingRegion = New RectangleF(left + 275, top + 5, 525, 20)
        ' The report title is the source form's window caption, read again on each page.
        e.Graphics.DrawString(frmSituatieFacturiEmisePerCumparator.Text, font1, System.Drawing.Brushes.Black, DrawingRegion, StrForm)

        DrawingRegion = New RectangleF(left + 800, top, 200, 40)
        e.Graphics.DrawRectangle(System.Drawing.Pens.Black, Rectangle.Truncate(DrawingRegion))
        DrawingRegion = New RectangleF(left + 800, top + 10, 200, 20)
        ' pageCount is zero-based, so the first page reads Pagina 1 din followed by pageTotal.
        e.Graphics.DrawString("Pagina " & pageCount + 1 & " din " & pageTotal, font2, System.Drawing.Brushes.Black, DrawingRegion, StrForm)

        'antetul de inceput
        DrawingRegion = New RectangleF(left, top + 40, 1000, 45)
        ' The header band spans y 75 to 120; the column boxes below split its 1000 width into 100,
        ' 100, 80, 80, 140, 100, 100, 100, 100 and 100, and the data rows reuse the same x
        ' offsets.
        e.Graphics.FillRectangle(Brushes.LightGray, Rectangle.Truncate(DrawingRegion))
        e.Graphics.DrawRectangle(System.Drawing.Pens.Black, Rectangle.Truncate(DrawingRegion))

        'Seria facturii
        DrawingRegion = New RectangleF(left, top + 40, 100, 45)
        e.Graphics.DrawRectangle(System.Drawing.Pens.Black, Rectangle.Truncate(DrawingRegion))
        ' Each header label's text rectangle starts 5 below its box, keeping the text off the top
        ' border.
        DrawingRegion = New RectangleF(left, top + 45, 100, 40)
        e.Graphics.DrawString("Serie", font2, System.Drawing.Brushes.Black, DrawingRegion, StrForm)

        'Numarul facturii
        DrawingRegion = New RectangleF(left + 100, top + 40, 100, 45)
        e.Graphics.DrawRectangle(System.Drawing.Pens.Black, Rectangle.Truncate(DrawingRegion))
        DrawingRegion = New RectangleF(left + 100, top + 45, 100, 40)
        e.Graphics.DrawString("Număr", font2, System.Drawing.Brushes.Black, DrawingRegion, StrForm)

        'Data facturii
        DrawingRegion = New RectangleF(left + 200, top + 40, 80, 45)
        e.Graphics.DrawRectangle(System.Drawing.Pens.Black, Rectangle.Truncate(DrawingRegion))
        DrawingRegion = New RectangleF(left + 200, top + 45, 80, 40)
        e.Graphics.DrawString("Data", font2, System.Drawing.Brushes.Black, DrawingRegion, StrForm)

        'Data scadenta
        DrawingRegion = New RectangleF(left + 280, top + 40, 80, 45)
        e.Graphics.DrawRectangle(System.Drawing.Pens.Black, Rectangle.Truncate(DrawingRegion))
        DrawingRegion = New RectangleF(left + 280, top + 45, 80, 40)
        e.Graphics.DrawString("Data scadentă", font2, System.Drawing.Brushes.Black, DrawingRegion, StrForm)

        'Cumparator
        DrawingRegion = New RectangleF(left + 360, top + 40, 140, 45)
        e.Graphics.DrawRectangle(System.Drawing.Pens.Black, Rectangle.Truncate(DrawingRegion))
        DrawingRegion = New RectangleF(left + 360, top + 45, 140, 40)
        e.Graphics.DrawString("Cumpărător", font2, System.Drawing.Brushes.Black, DrawingRegion, StrForm)


        'Nr. ordine Reg. Com
        DrawingRegion = New RectangleF(left + 500, top + 40, 100, 45)
        e.Graphics.DrawRectangle(System.Drawing.Pens.Black, Rectangle.Truncate(DrawingRegion))
        DrawingRegion = New RectangleF(left + 500, top + 45, 100, 40)
        e.Graphics.DrawString("Nr. ordine Reg. Com.", font2, System.Drawing.Brushes.Black, DrawingRegion, StrForm)

        'CIF / CUI
        DrawingRegion = New RectangleF(left + 600, top + 40, 100, 45)
        e.Graphics.DrawRectangle(System.Drawing.Pens.Black, Rectangle.Truncate(DrawingRegion))
        DrawingRegion = New RectangleF(left + 600, top + 45, 100, 40)
        e.Graphics.DrawString("CIF / CUI", font2, System.Drawing.Brushes.Black, DrawingRegion, StrForm)

        'Valoare facturii
        DrawingRegion = New RectangleF(left + 700, top + 40, 100, 45)
        e.Graphics.DrawRectangle(System.Drawing.Pens.Black, Rectangle.Truncate(DrawingRegion))
        DrawingRegion = New RectangleF(left + 700, top + 45, 100, 40)
        e.Graphics.DrawString("Valoare factură", font2, System.Drawing.Brushes.Black, DrawingRegion, StrForm)

        'Achitat
        DrawingRegion = New RectangleF(left + 800, top + 40, 100, 45)
        e.Graphics.DrawRectangle(System.Drawing.Pens.Black, Rectangle.Truncate(DrawingRegion))
        DrawingRegion = New RectangleF(left + 800, top + 45, 100, 40)
        e.Graphics.DrawString("Achitat", font2, System.Drawing.Brushes.Black, DrawingRegion, StrForm)


        'Rest de incasat
        DrawingRegion = New RectangleF(left + 900, top + 40, 100, 45)
        e.Graphics.DrawRectangle(System.Drawing.Pens.Black, Rectangle.Truncate(DrawingRegion))
        DrawingRegion = New RectangleF(left + 900, top + 45, 100, 40)
        e.Graphics.DrawString("Rest de încasat", font2, System.Drawing.Brushes.Black, DrawingRegion, StrForm)


        'casutele goale
        For j = 0 To linesPerPage
            ' Slot j starts at y = 120 + 30j: slot 0 at 120, slot 21 at 750, so the grid ends at
            ' 780. All 22 slots are ruled on every page, whether or not they get data.
            height = top + j * 30 + 85
            'Serie factura
            DrawingRegion = New RectangleF(left, height, 100, 30)
            e.Graphics.DrawRectangle(System.Drawing.Pens.Black, Rectangle.Truncate(DrawingRegion))

            'Numar factura
            DrawingRegion = New RectangleF(left + 100, height, 100, 30)
            e.Graphics.DrawRectangle(System.Drawing.Pens.Black, Rectangle.Truncate(DrawingRegion))

            'Data
            DrawingRegion = New RectangleF(left + 200, height, 80, 30)
            e.Graphics.DrawRectangle(System.Drawing.Pens.Black, Rectangle.Truncate(DrawingRegion))

            'Data scadentă
            DrawingRegion = New RectangleF(left + 280, height, 80, 30)
            e.Graphics.DrawRectangle(System.Drawing.Pens.Black, Rectangle.Truncate(DrawingRegion))

            'Cumparator
            DrawingRegion = New RectangleF(left + 360, height, 140, 30)
            e.Graphics.DrawRectangle(System.Drawing.Pens.Black, Rectangle.Truncate(DrawingRegion))

            'Nr. ordine Reg. Com
            DrawingRegion = New RectangleF(left + 500, height, 100, 30)
            e.Graphics.DrawRectangle(System.Drawing.Pens.Black, Rectangle.Truncate(DrawingRegion))

            'CIF / CUI
            DrawingRegion = New RectangleF(left + 600, height, 100, 30)
            e.Graphics.DrawRectangle(System.Drawing.Pens.Black, Rectangle.Truncate(DrawingRegion))

            'Valoare facture
            DrawingRegion = New RectangleF(left + 700, height, 100, 30)
            e.Graphics.DrawRectangle(System.Drawing.Pens.Black, Rectangle.Truncate(DrawingRegion))

            'Achitat
            DrawingRegion = New RectangleF(left + 800, height, 100, 30)
            e.Graphics.DrawRectangle(System.Drawing.Pens.Black, Rectangle.Truncate(DrawingRegion))

            'Rest de încasat
            DrawingRegion = New RectangleF(left + 900, height, 100, 30)
            e.Graphics.DrawRectangle(System.Drawing.Pens.Black, Rectangle.Truncate(DrawingRegion))
        Next

        ' True when this page begins right after the last data row, that is when pageCount * 22
        ' equals the row count. This holds for an empty grid on page 1 (0 = 0) and when the rows
        ' fill whole pages, such as 44 rows on page 3; only the totals row is then drawn, in slot
        ' 0.
        If pageCount * (linesPerPage + 1) + k = dbGridView.Rows.Count + 1 Then

            height = top + 85
            DrawingRegion = New RectangleF(left + 600, height, 100, 30)
            e.Graphics.DrawRectangle(System.Drawing.Pens.Black, Rectangle.Truncate(DrawingRegion))
            ' Only the Total: cell gets its own border here; the amount cells sit in grid boxes
            ' already drawn above.
            e.Graphics.DrawString("Total:", font3b, System.Drawing.Brushes.Black, DrawingRegion, StrForm)
            DrawingRegion = New RectangleF(left + 700, height, 100, 30)
            ' Totals are not summed here; they are the texts of the source form's
            ' ToolStripStatusLabel6, ToolStripStatusLabel5 and ToolStripStatusLabel2, placed under
            ' the invoice value, paid and remaining columns.
            e.Graphics.DrawString(frmSituatieFacturiEmisePerCumparator.ToolStripStatusLabel6.Text, font3b, System.Drawing.Brushes.Black, DrawingRegion, StrForm)
            DrawingRegion = New RectangleF(left + 800, height, 100, 30)
            e.Graphics.DrawString(frmSituatieFacturiEmisePerCumparator.ToolStripStatusLabel5.Text, font3b, System.Drawing.Brushes.Black, DrawingRegion, StrForm)
            DrawingRegion = New RectangleF(left + 900, height, 100, 30)
            e.Graphics.DrawString(frmSituatieFacturiEmisePerCumparator.ToolStripStatusLabel2.Text, font3b, System.Drawing.Brushes.Black, DrawingRegion, StrForm)

            ' Clearing the counters lets the next render, such as a print after the preview, start
            ' over from page 1.
            pageCount = 0
            pageTotal = 0
            k = 1
            ' The totals row is the last thing printed, so no page follows it.
            e.HasMorePages = False
        Else


            'rand de inceput
            height = top + 85

            'Serie factura
            DrawingRegion = New RectangleF(left, height, 100, 30)
            ' Slot 0 takes row pageCount * 22, the first row of this page. Cells are read by
            ' position 0 to 9, so the grid's columns must be in the same order as the header.
            cellText = dbGridView.Rows(pageCount * (linesPerPage + 1)).Cells.Item(0).Value.ToString
            e.Graphics.DrawString(cellText, font3, System.Drawing.Brushes.Black, DrawingRegion, StrForm)

            'Numar factura
            DrawingRegion = New RectangleF(left + 100, height, 100, 30)
            cellText = dbGridView.Rows(pageCount * (linesPerPage + 1)).Cells.Item(1).Value.ToString
            e.Graphics.DrawString(cellText, font3, System.Drawing.Brushes.Black, DrawingRegion, StrForm)

            'Data
            DrawingRegion = New RectangleF(left + 200, height, 80, 30)
            cellText = dbGridView.Rows(pageCount * (linesPerPage + 1)).Cells.Item(2).Value.ToString
            e.Graphics.DrawString(cellText, font3, System.Drawing.Brushes.Black, DrawingRegion, StrForm)

            'Data scadentă
            DrawingRegion = New RectangleF(left + 280, height, 80, 30)
            cellText = dbGridView.Rows(pageCount * (linesPerPage + 1)).Cells.Item(3).Value.ToString
            e.Graphics.DrawString(cellText, font3, System.Drawing.Brushes.Black, DrawingRegion, StrForm)

            'Cumparator
            DrawingRegion = New RectangleF(left + 360, height, 140, 30)
            cellText = dbGridView.Rows(pageCount * (linesPerPage + 1)).Cells.Item(4).Value.ToString
            e.Graphics.DrawString(cellText, font3, System.Drawing.Brushes.Black, DrawingRegion, StrForm)

            'Nr. ordine Reg. Com
            DrawingRegion = New RectangleF(left + 500, height, 100, 30)
            cellText = dbGridView.Rows(pageCount * (linesPerPage + 1)).Cells.Item(5).Value.ToString
            e.Graphics.DrawString(cellText, font3, System.Drawing.Brushes.Black, DrawingRegion, StrForm)

            'CIF / CUI
            DrawingRegion = New RectangleF(left + 600, height, 100, 30)
            cellText = dbGridView.Rows(pageCount * (linesPerPage + 1)).Cells.Item(6).Value.ToString
            e.Graphics.DrawString(cellText, font3, System.Drawing.Brushes.Black, DrawingRegion, StrForm)

            'Valoare factura
            DrawingRegion = New RectangleF(left + 700, height, 100, 30)
            cellText = dbGridView.Rows(pageCount * (linesPerPage + 1)).Cells.Item(7).Value.ToString
            e.Graphics.DrawString(cellText, font3, System.Drawing.Brushes.Black, DrawingRegion, StrForm)

            'achitat
            DrawingRegion = New RectangleF(left + 800, height, 100, 30)
            cellText = dbGridView.Rows(pageCount * (linesPerPage + 1)).Cells.Item(8).Value.ToString
            e.Graphics.DrawString(cellText, font3, System.Drawing.Brushes.Black, DrawingRegion, StrForm)

            'rest de incasat
            DrawingRegion = New RectangleF(left + 900, height, 100, 30)
            cellText = dbGridView.Rows(pageCount * (linesPerPage + 1)).Cells.Item(9).Value.ToString
            e.Graphics.DrawString(cellText, font3, System.Drawing.Brushes.Black, DrawingRegion, StrForm)

            ' Fills slots 1 to 21; before each slot the check below tests whether the data rows
            ' have run out.
            While Not k > linesPerPage
                ' A row index equal to the row count means the previous slot held the last row, so
                ' slot k gets the totals instead; with 30 rows this fires on page 2 at k = 8.
                If pageCount * (linesPerPage + 1) + k = dbGridView.Rows.Count Then
                    height = top + k * 30 + 85
                    DrawingRegion = New RectangleF(left + 600, height, 100, 30)
                    e.Graphics.DrawRectangle(System.Drawing.Pens.Black, Rectangle.Truncate(DrawingRegion))
                    e.Graphics.DrawString("Total:", font3b, System.Drawing.Brushes.Black, DrawingRegion, StrForm)
                    DrawingRegion = New RectangleF(left + 700, height, 100, 30)
                    e.Graphics.DrawString(frmSituatieFacturiEmisePerCumparator.ToolStripStatusLabel6.Text, font3b, System.Drawing.Brushes.Black, DrawingRegion, StrForm)
                    DrawingRegion = New RectangleF(left + 800, height, 100, 30)
                    e.Graphics.DrawString(frmSituatieFacturiEmisePerCumparator.ToolStripStatusLabel5.Text, font3b, System.Drawing.Brushes.Black, DrawingRegion, StrForm)
                    DrawingRegion = New RectangleF(left + 900, height, 100, 30)
                    e.Graphics.DrawString(frmSituatieFacturiEmisePerCumparator.ToolStripStatusLabel2.Text, font3b, System.Drawing.Brushes.Black, DrawingRegion, StrForm)
                    pageCount = 0
                    pageTotal = 0
                    k = 1
                    e.HasMorePages = False
                    ' Exit Sub skips the page-advance code below; the Finally block still releases
                    ' the fonts and the format.
                    Exit Sub
                End If
                ' Same y formula as the ruled grid, so the text lands inside the box of slot k.
                height = top + k * 30 + 85
                'Serie factura
                DrawingRegion = New RectangleF(left, height, 100, 30)
                ' Unlike slot 0, the row index here is offset by k from the page's first row.
                cellText = dbGridView.Rows(pageCount * (linesPerPage + 1) + k).Cells.Item(0).Value.ToString
                e.Graphics.DrawString(cellText, font3, System.Drawing.Brushes.Black, DrawingRegion, StrForm)

                'numar factura
                DrawingRegion = New RectangleF(left + 100, height, 100, 30)
                cellText = dbGridView.Rows(pageCount * (linesPerPage + 1) + k).Cells.Item(1).Value.ToString
                e.Graphics.DrawString(cellText, font3, System.Drawing.Brushes.Black, DrawingRegion, StrForm)

                'data
                DrawingRegion = New RectangleF(left + 200, height, 80, 30)
                cellText = dbGridView.Rows(pageCount * (linesPerPage + 1) + k).Cells.Item(2).Value.ToString
                e.Graphics.DrawString(cellText, font3, System.Drawing.Brushes.Black, DrawingRegion, StrForm)

                'data scadentă
                DrawingRegion = New RectangleF(left + 280, height, 80, 30)
                cellText = dbGridView.Rows(pageCount * (linesPerPage + 1) + k).Cells.Item(3).Value.ToString
                e.Graphics.DrawString(cellText, font3, System.Drawing.Brushes.Black, DrawingRegion, StrForm)

                'cumparator
                DrawingRegion = New RectangleF(left + 360, height, 140, 30)
                cellText = dbGridView.Rows(pageCount * (linesPerPage + 1) + k).Cells.Item(4).Value.ToString
                e.Graphics.DrawString(cellText, font3, System.Drawing.Brushes.Black, DrawingRegion, StrForm)

                'Nr. ordine Reg. Com
                DrawingRegion = New RectangleF(left + 500, height, 100, 30)
                cellText = dbGridView.Rows(pageCount * (linesPerPage + 1) + k).Cells.Item(5).Value.ToString
                e.Graphics.DrawString(cellText, font3, System.Drawing.Brushes.Black, DrawingRegion, StrForm)


                'CIF / CUI
                DrawingRegion = New RectangleF(left + 600, height, 100, 30)
                cellText = dbGridView.Rows(pageCount * (linesPerPage + 1) + k).Cells.Item(6).Value.ToString
                e.Graphics.DrawString(cellText, font3, System.Drawing.Brushes.Black, DrawingRegion, StrForm)

                'valoarea facturii
                DrawingRegion = New RectangleF(left + 700, height, 100, 30)
                cellText = dbGridView.Rows(pageCount * (linesPerPage + 1) + k).Cells.Item(7).Value.ToString
                e.Graphics.DrawString(cellText, font3, System.Drawing.Brushes.Black, DrawingRegion, StrForm)

                'achitat
                DrawingRegion = New RectangleF(left + 800, height, 100, 30)
                cellText = dbGridView.Rows(pageCount * (linesPerPage + 1) + k).Cells.Item(8).Value.ToString
                e.Graphics.DrawString(cellText, font3, System.Drawing.Brushes.Black, DrawingRegion, StrForm)

                'rest de incasat
                DrawingRegion = New RectangleF(left + 900, height, 100, 30)
                cellText = dbGridView.Rows(pageCount * (linesPerPage + 1) + k).Cells.Item(9).Value.ToString
                e.Graphics.DrawString(cellText, font3, System.Drawing.Brushes.Black, DrawingRegion, StrForm)

                k = k + 1
            End While

            'pagina urmatoare  
            pageCount = pageCount + 1
            ' Reached only when all 22 slots held data rows. Because pageTotal counts a slot for
            ' the totals row, such a page is followed by another; for 44 rows, page 2 leads on to
            ' page 3, which holds only the totals.
            If pageCount < pageTotal Then
                e.HasMorePages = True
            Else
                pageCount = 0
                pageTotal = 0
                k = 1
                e.HasMorePages = False
            End If
        End If
        Finally
            ' Disposal runs on every exit from the Try, including the early Exit Sub after an
            ' in-page totals row.
            font1.Dispose()
            font1b.Dispose()
            font2.Dispose()
            font3.Dispose()
            font3b.Dispose()
            StrForm.Dispose()
        End Try
    End Sub
End Class
