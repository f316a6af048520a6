' Renders a landscape preview and printout of the invoice grid shown on
' frmSituatieFacturiEmiseCumparatorStatus. At print time it reads that form's rows, its caption,
' and the totals held in its status labels. The PrintPage handler draws a fixed header and a ruled
' table of 22 rows on each page. It keeps its progress between PrintPage calls in the fields
' pageCount and pageTotal, and clears them once the last page is drawn. The page count it computes
' is stored in nNrOfPages, and the toolbar buttons use it to move the preview's StartPage. Load
' must run first, because it binds dbGridView, which every page reads.
Imports System.Drawing.Text
Imports System.Drawing.Printing

Public Class frmSituatieFacturiEmiseCumparatorStatusTip
    ''' <summary>
    ''' Zero-based index of the page being drawn, and the total page count. pageTotal = 0 means the
    ''' total has not yet been computed for the current print run, so the next PrintPage call
    ''' recomputes it.
    ''' </summary>
    Dim pageCount, pageTotal As Integer
    ''' <summary>
    ''' Zero-based index of the page shown in the preview. The status label displays this value plus
    ''' one.
    ''' </summary>
    Dim DisplayPage As Integer
    ''' <summary>
    ''' Page count copied from the last PrintPage layout. It stays 0 until a first page has been
    ''' rendered; until then the next-page button does nothing and the last-page button goes to page
    ''' 0.
    ''' </summary>
    Dim nNrOfPages As Integer
    ''' <summary>
    ''' Holds a reference to the report form's grid, not a copy, so every render reads the rows as
    ''' they are at that moment.
    ''' </summary>
    Dim dbGridView As DataGridView
    ''' <summary>
    ''' Highest slot index on a page, set to 21 in PrintPage. Each page therefore holds linesPerPage
    ''' + 1 = 22 rows, in slots 0 through 21.
    ''' </summary>
    Dim linesPerPage As Integer

    Private Sub frmSituatieFacturiEmiseCumparatorStatusTip_FormClosing(ByVal sender As System.Object, _
    ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing

        ' Disposes the form while it closes, which releases its controls along with it.
        Me.Dispose()
    End Sub

    Private Sub frmSituatieFacturiEmiseCumparatorStatusTip_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Binds to the grid of the report form's default instance. That form must already hold the
        ' data, since every page is drawn from these rows.
        dbGridView = frmSituatieFacturiEmiseCumparatorStatus.DataGridView1

        ' A scale factor of 1.0 shows the page at 100%, which matches the initial label text.
        PrintPreviewControl1.Zoom = 1000 / 1000
        ToolStripStatusLabel3.Text = "Zoom: 100%"
        ToolStripStatusLabel1.Text = "Pagina curentă: " & "1"

        PrintDocument1.DefaultPageSettings.Landscape = True
        ' The document name is set to the expected page count, using the same formula as
        ' PrintPage: 22 rows per page plus one extra slot for the total line. For example, 43 rows
        ' gives Ceiling(44 / 22) = 2.
        PrintDocument1.DocumentName = CInt(Math.Ceiling((dbGridView.Rows.Count + 1) / 22))

    End Sub

    Private Sub frmSituatieFacturiEmiseCumparatorStatusTip_Resize(ByVal sender As System.Object, _
    ByVal e As System.EventArgs) Handles MyBase.Resize
        ' Each of the three status labels takes 205/640 of the form width, leaving a small margin.
        ' At a form width of 960, each label gets 307.5, which rounds to 308 when stored in the
        ' integer Width.
        ToolStripStatusLabel1.Width = Me.Width * 205 / 640
        ToolStripStatusLabel2.Width = Me.Width * 205 / 640
        ToolStripStatusLabel3.Width = Me.Width * 205 / 640
    End Sub

    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, _
    ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        Dim MyPrintDialog As PrintDialog
        MyPrintDialog = PrintDialog1
        ' The dialog only lets the user choose a printer and its settings: no print to file, no
        ' selection and no page range. PrintPage always renders the whole grid from the first
        ' page.
        MyPrintDialog.AllowPrintToFile = False
        MyPrintDialog.AllowSelection = False
        MyPrintDialog.AllowSomePages = False
        MyPrintDialog.Document = PrintDocument1
        If MyPrintDialog.ShowDialog = Windows.Forms.DialogResult.OK Then
            PrintDocument1.PrinterSettings = MyPrintDialog.PrinterSettings
            ' Orientation is set again after the dialog's printer settings are assigned, so the
            ' printout stays landscape like the preview.
            PrintDocument1.DefaultPageSettings.Landscape = True
            ' Mono's preview control leaves its own controller on the document, so printing goes
            ' through a standard one and the document is handed back to the preview afterwards.
            PrintDocument1.PrintController = New ControlerTiparire()
            PrintDocument1.Print()
            PrintPreviewControl1.Document = PrintDocument1
        End If
    End Sub

  Private Sub ToolStripButton2_Click(ByVal sender As System.Object, _
    ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        ' Jumps to the first page. StartPage and DisplayPage must stay in step, because the
        ' previous and next buttons compute from DisplayPage.
        PrintPreviewControl1.StartPage = 0
        DisplayPage = 0
        ToolStripStatusLabel1.Text = "Pagina curentă: " & "1"
    End Sub

    Private Sub ToolStripButton3_Click(ByVal sender As System.Object, _
    ByVal e As System.EventArgs) Handles ToolStripButton3.Click
        ' Already on the first page, so there is nothing to move back to.
        If DisplayPage = 0 Then
            Exit Sub
        Else
            DisplayPage = DisplayPage - 1
            PrintPreviewControl1.StartPage = DisplayPage
            ToolStripStatusLabel1.Text = "Pagina curentă: " & DisplayPage + 1
        End If
    End Sub

    Private Sub ToolStripButton4_Click(ByVal sender As System.Object, _
    ByVal e As System.EventArgs) Handles ToolStripButton4.Click
        ' Stops at the last page index, nNrOfPages - 1. With 3 pages, DisplayPage can go up to 2.
        If DisplayPage >= nNrOfPages - 1 Then
            Exit Sub
        Else
            DisplayPage = DisplayPage + 1
            PrintPreviewControl1.StartPage = DisplayPage
            ToolStripStatusLabel1.Text = "Pagina curentă: " & DisplayPage + 1
        End If
    End Sub

    Private Sub ToolStripButton5_Click(ByVal sender As System.Object, _
    ByVal e As System.EventArgs) Handles ToolStripButton5.Click
        ' Math.Max keeps the index at 0 while nNrOfPages is still 0, before any page has been laid
        ' out.
        PrintPreviewControl1.StartPage = Math.Max(nNrOfPages - 1, 0)
        DisplayPage = Math.Max(nNrOfPages - 1, 0)
        ToolStripStatusLabel1.Text = "Pagina curentă: " & DisplayPage + 1
    End Sub

    Private Sub LătimeaPaginiiToolStripMenuItem_Click(ByVal sender As System.Object, _
    ByVal e As System.EventArgs) Handles LătimeaPaginiiToolStripMenuItem.Click
        ' AutoZoom makes the preview choose the scale that fits the page to the control, so the
        ' label shows Auto instead of a percentage.
        PrintPreviewControl1.AutoZoom = True
        ToolStripStatusLabel3.Text = "Zoom: Auto"
    End Sub

    Private Sub ToolStripMenuItem6_Click(ByVal sender As System.Object, _
    ByVal e As System.EventArgs) Handles ToolStripMenuItem6.Click
        ' Zoom is a scale factor, so 4000 / 1000 = 4.0 shows the page at 400%. The other zoom
        ' items follow the same pattern.
        PrintPreviewControl1.Zoom = 4000 / 1000
        ToolStripStatusLabel3.Text = "Zoom: 400%"
    End Sub

    Private Sub ToolStripMenuItem2_Click(ByVal sender As System.Object, _
    ByVal e As System.EventArgs) Handles ToolStripMenuItem2.Click
        PrintPreviewControl1.Zoom = 2000 / 1000
        ToolStripStatusLabel3.Text = "Zoom: 200%"
    End Sub

    Private Sub ToolStripMenuItem3_Click(ByVal sender As System.Object, _
    ByVal e As System.EventArgs) Handles ToolStripMenuItem3.Click
        PrintPreviewControl1.Zoom = 1000 / 1000
        ToolStripStatusLabel3.Text = "Zoom: 100%"
    End Sub

    Private Sub ToolStripMenuItem4_Click(ByVal sender As System.Object, _
    ByVal e As System.EventArgs) Handles ToolStripMenuItem4.Click
        PrintPreviewControl1.Zoom = 500 / 1000
        ToolStripStatusLabel3.Text = "Zoom: 50%"
    End Sub

    Private Sub ToolStripMenuItem5_Click(ByVal sender As System.Object, _
    ByVal e As System.EventArgs) Handles ToolStripMenuItem5.Click
        PrintPreviewControl1.Zoom = 250 / 1000
        ToolStripStatusLabel3.Text = "Zoom: 25%"
    End Sub

    Private Sub ToolStripButton6_Click(ByVal sender As System.Object, _
    ByVal e As System.EventArgs) Handles ToolStripButton6.Click
        ' Opens the compiled help file at its presentation topic, with this form as the parent.
        System.Windows.Forms.Help.ShowHelp(Me, "ixmeLia.chm", Windows.Forms.HelpNavigator.Topic, "Prezentare.htm")
    End Sub

    Private Sub ToolStripButton7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton7.Click
        Me.Close()
    End Sub

    Private Sub PrintDocument1_BeginPrint(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintEventArgs) Handles PrintDocument1.BeginPrint
        ' Clears the paging state at the start of each print run. A preview and a later printout
        ' then each start from page one and recompute the total.
        pageCount = 0
        pageTotal = 0
    End Sub

  Private Sub PrintDocument1_PrintPage(ByVal sender As System.Object, _
    ByVal e As System.Drawing.Printing.PrintPageEventArgs) _
    Handles PrintDocument1.PrintPage

        Dim xPos As Single = 35
        Dim yPos As Single = 35
        Dim value As String = ""
        Dim lineNumber, linePos As Integer
        Dim record As Integer = 1
        ' The fonts and the string format are created before the Try block. The Finally block can
        ' then dispose them even if reading settings or drawing fails.
        Dim textFont As New Font("Arial", 11, FontStyle.Bold, GraphicsUnit.Point)
        Dim textFont1 As New Font("Arial", 11, FontStyle.Bold, GraphicsUnit.Point)
        Dim textFont2 As New Font("Arial", 10, FontStyle.Regular, GraphicsUnit.Point)
        Dim textFont3 As New Font("Arial", 9, FontStyle.Regular, GraphicsUnit.Point)
        Dim textFont4 As New Font("Arial", 9, FontStyle.Bold, GraphicsUnit.Point)

        ' Runs only on the first page of a run, and later pages reuse pageTotal. The page count is
        ' also published to nNrOfPages and the status bar for the navigation buttons.
        If pageTotal = 0 Then
            linesPerPage = 21
            ' The +1 reserves a slot for the total line. 44 rows need Ceiling(45 / 22) = 3 pages,
            ' the third holding only the total. 43 rows fit in 2 pages with the total included.
            pageTotal = Math.Ceiling((dbGridView.Rows.Count + 1) / (linesPerPage + 1))
            nNrOfPages = pageTotal
            ToolStripStatusLabel2.Text = "Număr de pagini: " & pageTotal
        End If

        Dim rect As RectangleF = New RectangleF(xPos, yPos, 275, 40)
        Dim format As StringFormat = New StringFormat(StringFormatFlags.NoClip)
        Try

        ' The company name for the top-left box comes from the private application settings, read
        ' again for every page.
        Dim oSettings As New AppSettings(AppSettings.Config.PrivateFile)

        format.Alignment = StringAlignment.Center
        format.HotkeyPrefix = Drawing.Text.HotkeyPrefix.None

        ' Header band: a company name box 275 wide, a grey title box 525 wide with the report
        ' form's caption, and a page indicator 200 wide. Together they span the table's width of
        ' 1000.
        e.Graphics.DrawString(oSettings.GetSetting("Denumire"), textFont1, Brushes.Black, rect, format)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rect))

        rect = New RectangleF(xPos + 275, yPos, 525, 40)
        e.Graphics.FillRectangle(Brushes.LightGray, Rectangle.Truncate(rect))
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rect))

        rect = New RectangleF(xPos + 275, yPos + 5, 525, 20)
        e.Graphics.DrawString(frmSituatieFacturiEmiseCumparatorStatus.Text, textFont, Brushes.Black, _
        rect, format)

        rect = New RectangleF(xPos + 800, yPos, 200, 40)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rect))

        rect = New RectangleF(xPos + 800, yPos + 10, 200, 20)
        ' pageCount is zero-based, so the first page prints as "Pagina 1 din" followed by
        ' pageTotal.
        e.Graphics.DrawString("Pagina " & pageCount + 1 & _
        " din " & pageTotal, textFont2, Brushes.Black, rect, format)

        ' Grey column-header band, 45 high. Each label rectangle starts 5 lower than its cell so
        ' the text sits below the border. The column widths 100, 100, 80, 80, 140, 100, 100, 100,
        ' 100, 100 add up to 1000 and match the cells drawn for the rows.
        rect = New RectangleF(xPos, yPos + 40, 1000, 45)
        e.Graphics.FillRectangle(Brushes.LightGray, Rectangle.Truncate(rect))
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rect))

        rect = New RectangleF(xPos, yPos + 40, 100, 45)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rect))
        rect = New RectangleF(xPos, yPos + 45, 100, 40)
        e.Graphics.DrawString("Serie", textFont2, Brushes.Black, rect, format)

        rect = New RectangleF(xPos + 100, yPos + 40, 100, 45)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rect))
        rect = New RectangleF(xPos + 100, yPos + 45, 100, 40)
        e.Graphics.DrawString("Număr", textFont2, Brushes.Black, rect, format)

        rect = New RectangleF(xPos + 200, yPos + 40, 80, 45)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rect))
        rect = New RectangleF(xPos + 200, yPos + 45, 80, 40)
        e.Graphics.DrawString("Data", textFont2, Brushes.Black, rect, format)

        rect = New RectangleF(xPos + 280, yPos + 40, 80, 45)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rect))
        rect = New RectangleF(xPos + 280, yPos + 45, 80, 40)
        e.Graphics.DrawString("Data scadentă", textFont2, Brushes.Black, rect, format)

        rect = New RectangleF(xPos + 360, yPos + 40, 140, 45)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rect))
        rect = New RectangleF(xPos + 360, yPos + 45, 140, 40)
        e.Graphics.DrawString("Cumpărător", textFont2, Brushes.Black, rect, format)

        rect = New RectangleF(xPos + 500, yPos + 40, 100, 45)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rect))
        rect = New RectangleF(xPos + 500, yPos + 45, 100, 40)
        e.Graphics.DrawString("Nr. ordine Reg. Com.", textFont2, Brushes.Black, rect, format)

        rect = New RectangleF(xPos + 600, yPos + 40, 100, 45)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rect))
        rect = New RectangleF(xPos + 600, yPos + 45, 100, 40)
        e.Graphics.DrawString("CIF / CUI", textFont2, Brushes.Black, rect, format)

        rect = New RectangleF(xPos + 700, yPos + 40, 100, 45)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rect))
        rect = New RectangleF(xPos + 700, yPos + 45, 100, 40)
        e.Graphics.DrawString("Valoare factură", textFont2, Brushes.Black, rect, format)

        rect = New RectangleF(xPos + 800, yPos + 40, 100, 45)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rect))
        rect = New RectangleF(xPos + 800, yPos + 45, 100, 40)
        e.Graphics.DrawString("Achitat", textFont2, Brushes.Black, rect, format)

        rect = New RectangleF(xPos + 900, yPos + 40, 100, 45)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rect))
        rect = New RectangleF(xPos + 900, yPos + 45, 100, 40)
        e.Graphics.DrawString("Rest de încasat", textFont2, Brushes.Black, rect, format)

        ' Draws the empty ruled grid first: 22 rows, each 30 high, starting 85 below the top
        ' margin. Every page gets the same number of lines whether or not data fills them.
        For lineNumber = 0 To linesPerPage
            linePos = yPos + (lineNumber * 30) + 85

            rect = New RectangleF(xPos, linePos, 100, 30)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rect))

            rect = New RectangleF(xPos + 100, linePos, 100, 30)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rect))

            rect = New RectangleF(xPos + 200, linePos, 80, 30)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rect))

            rect = New RectangleF(xPos + 280, linePos, 80, 30)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rect))

            rect = New RectangleF(xPos + 360, linePos, 140, 30)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rect))

            rect = New RectangleF(xPos + 500, linePos, 100, 30)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rect))

            rect = New RectangleF(xPos + 600, linePos, 100, 30)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rect))

            rect = New RectangleF(xPos + 700, linePos, 100, 30)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rect))

            rect = New RectangleF(xPos + 800, linePos, 100, 30)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rect))

            rect = New RectangleF(xPos + 900, linePos, 100, 30)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rect))
        Next

        ' True when this page has no data rows left, that is, when pageCount * 22 equals the row
        ' count; the total is then drawn in the first slot. An empty grid ends here on page one,
        ' since 0 * 22 + 1 = 0 + 1.
        If pageCount * (linesPerPage + 1) + record = dbGridView.Rows.Count + 1 Then
            linePos = yPos + 85
            rect = New RectangleF(xPos + 600, linePos, 100, 30)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rect))
            ' The totals are the texts of three status labels on the report form. They are placed
            ' under the invoice value, paid and remaining-to-collect columns.
            e.Graphics.DrawString("Total:", textFont4, Brushes.Black, rect, format)

            rect = New RectangleF(xPos + 700, linePos, 100, 30)
            e.Graphics.DrawString(frmSituatieFacturiEmiseCumparatorStatus.ToolStripStatusLabel6.Text, textFont4, Brushes.Black, rect, format)

            rect = New RectangleF(xPos + 800, linePos, 100, 30)
            e.Graphics.DrawString(frmSituatieFacturiEmiseCumparatorStatus.ToolStripStatusLabel5.Text, textFont4, Brushes.Black, rect, format)

            rect = New RectangleF(xPos + 900, linePos, 100, 30)
            e.Graphics.DrawString(frmSituatieFacturiEmiseCumparatorStatus.ToolStripStatusLabel2.Text, textFont4, Brushes.Black, rect, format)
            ' Resetting the counters ends the run and leaves the state ready for the next preview
            ' or printout.
            pageCount = 0
            pageTotal = 0
            record = 1
            e.HasMorePages = False
        Else
            linePos = yPos + 85
            rect = New RectangleF(xPos, linePos, 100, 30)
            ' Slot 0 of the page holds row pageCount * 22 and is drawn outside the loop. The ten
            ' cells map in order to the ten columns of the header.
            value = dbGridView.Rows(pageCount * (linesPerPage + 1)).Cells(0).Value.ToString
            e.Graphics.DrawString(value, textFont3, Brushes.Black, rect, format)

            rect = New RectangleF(xPos + 100, linePos, 100, 30)
            value = dbGridView.Rows(pageCount * (linesPerPage + 1)).Cells(1).Value.ToString
            e.Graphics.DrawString(value, textFont3, Brushes.Black, rect, format)

            rect = New RectangleF(xPos + 200, linePos, 80, 30)
            value = dbGridView.Rows(pageCount * (linesPerPage + 1)).Cells(2).Value.ToString
            e.Graphics.DrawString(value, textFont3, Brushes.Black, rect, format)

            rect = New RectangleF(xPos + 280, linePos, 80, 30)
            value = dbGridView.Rows(pageCount * (linesPerPage + 1)).Cells(3).Value.ToString
            e.Graphics.DrawString(value, textFont3, Brushes.Black, rect, format)

            rect = New RectangleF(xPos + 360, linePos, 140, 30)
            value = dbGridView.Rows(pageCount * (linesPerPage + 1)).Cells(4).Value.ToString
            e.Graphics.DrawString(value, textFont3, Brushes.Black, rect, format)

            rect = New RectangleF(xPos + 500, linePos, 100, 30)
            value = dbGridView.Rows(pageCount * (linesPerPage + 1)).Cells(5).Value.ToString
            e.Graphics.DrawString(value, textFont3, Brushes.Black, _
            rect, format)

            rect = New RectangleF(xPos + 600, linePos, 100, 30)
            value = dbGridView.Rows(pageCount * (linesPerPage + 1)).Cells(6).Value.ToString
            e.Graphics.DrawString(value, textFont3, Brushes.Black, _
            rect, format)

            rect = New RectangleF(xPos + 700, linePos, 100, 30)
            value = dbGridView.Rows(pageCount * (linesPerPage + 1)).Cells(7).Value.ToString
            e.Graphics.DrawString(value, textFont3, Brushes.Black, _
            rect, format)

            rect = New RectangleF(xPos + 800, linePos, 100, 30)
            value = dbGridView.Rows(pageCount * (linesPerPage + 1)).Cells(8).Value.ToString
            e.Graphics.DrawString(value, textFont3, Brushes.Black, _
            rect, format)

            rect = New RectangleF(xPos + 900, linePos, 100, 30)
            value = dbGridView.Rows(pageCount * (linesPerPage + 1)).Cells(9).Value.ToString
            e.Graphics.DrawString(value, textFont3, Brushes.Black, rect, format)

            ' Fills slots 1 through 21 with rows pageCount * 22 + record. Here record counts slots
            ' on this page, not grid rows.
            Do While record <= linesPerPage
                ' The slot just past the last data row gets the total line and ends the run. With
                ' 30 rows, page index 1 draws rows 22 to 29 in slots 0 to 7 and the total in slot
                ' 8, because 22 + 8 = 30.
                If pageCount * (linesPerPage + 1) + record = dbGridView.Rows.Count Then
                    linePos = yPos + record * 30 + 85
                    rect = New RectangleF(xPos + 600, linePos, 100, 30)
                    e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rect))
                    e.Graphics.DrawString("Total:", textFont4, Brushes.Black, rect, format)

                    rect = New RectangleF(xPos + 700, linePos, 100, 30)
                    e.Graphics.DrawString(frmSituatieFacturiEmiseCumparatorStatus.ToolStripStatusLabel6.Text, textFont4, Brushes.Black, rect, format)

                    rect = New RectangleF(xPos + 800, linePos, 100, 30)
                    e.Graphics.DrawString(frmSituatieFacturiEmiseCumparatorStatus.ToolStripStatusLabel5.Text, textFont4, Brushes.Black, rect, format)

                    rect = New RectangleF(xPos + 900, linePos, 100, 30)
                    e.Graphics.DrawString(frmSituatieFacturiEmiseCumparatorStatus.ToolStripStatusLabel2.Text, textFont4, Brushes.Black, rect, format)
                    pageCount = 0
                    pageTotal = 0
                    record = 1
                    e.HasMorePages = False
                    Exit Sub

                Else
                    ' Slot number record sits record * 30 below the first data row, which is at
                    ' yPos + 85.
                    linePos = yPos + record * 30 + 85
                    rect = New RectangleF(xPos, linePos, 100, 30)
                    value = _
                    dbGridView.Rows((pageCount * (linesPerPage + 1)) + record).Cells(0).Value.ToString
                    e.Graphics.DrawString(value, textFont3, Brushes.Black, _
                    rect, format)

                    rect = New RectangleF(xPos + 100, linePos, 100, 30)
                    value = _
                    dbGridView.Rows((pageCount * (linesPerPage + 1)) + record).Cells(1).Value.ToString
                    e.Graphics.DrawString(value, textFont3, Brushes.Black, _
                    rect, format)

                    rect = New RectangleF(xPos + 200, linePos, 80, 30)
                    value = _
                    dbGridView.Rows((pageCount * (linesPerPage + 1)) + record).Cells(2).Value.ToString
                    e.Graphics.DrawString(value, textFont3, Brushes.Black, _
                    rect, format)

                    rect = New RectangleF(xPos + 280, linePos, 80, 30)
                    value = _
                    dbGridView.Rows((pageCount * (linesPerPage + 1)) + record).Cells(3).Value.ToString
                    e.Graphics.DrawString(value, textFont3, Brushes.Black, _
                    rect, format)

                    rect = New RectangleF(xPos + 360, linePos, 140, 30)
                    value = _
                    dbGridView.Rows((pageCount * (linesPerPage + 1)) + record).Cells(4).Value.ToString
                    e.Graphics.DrawString(value, textFont3, Brushes.Black, _
                    rect, format)

                    rect = New RectangleF(xPos + 500, linePos, 100, 30)
                    value = _
                    dbGridView.Rows((pageCount * (linesPerPage + 1)) + record).Cells(5).Value.ToString
                    e.Graphics.DrawString(value, textFont3, Brushes.Black, _
                    rect, format)

                    rect = New RectangleF(xPos + 600, linePos, 100, 30)
                    value = _
                    dbGridView.Rows((pageCount * (linesPerPage + 1)) + record).Cells(6).Value.ToString
                    e.Graphics.DrawString(value, textFont3, Brushes.Black, _
                    rect, format)

                    rect = New RectangleF(xPos + 700, linePos, 100, 30)
                    value = _
                    dbGridView.Rows((pageCount * (linesPerPage + 1)) + record).Cells(7).Value.ToString
                    e.Graphics.DrawString(value, textFont3, Brushes.Black, _
                    rect, format)

                    rect = New RectangleF(xPos + 800, linePos, 100, 30)
                    value = _
                    dbGridView.Rows((pageCount * (linesPerPage + 1)) + record).Cells(8).Value.ToString
                    e.Graphics.DrawString(value, textFont3, Brushes.Black, _
                    rect, format)

                    rect = New RectangleF(xPos + 900, linePos, 100, 30)
                    value = _
                    dbGridView.Rows((pageCount * (linesPerPage + 1)) + record).Cells(9).Value.ToString
                    e.Graphics.DrawString(value, textFont3, Brushes.Black, _
                    rect, format)
                End If
                record += 1
            Loop
            ' Advances to the next page. Setting HasMorePages to True makes the print system call
            ' PrintPage again for that page.
            pageCount += 1
            If pageCount < pageTotal Then
                e.HasMorePages = True
                Exit Sub
            Else
                ' Otherwise the run is finished, and the counters are cleared as in the total
                ' branches.
                pageCount = 0
                pageTotal = 0
                record = 1
                e.HasMorePages = False
            End If
        End If
        Finally
            ' Releases the fonts and format created for this page. They are rebuilt on every
            ' PrintPage call.
            textFont.Dispose()
            textFont1.Dispose()
            textFont2.Dispose()
            textFont3.Dispose()
            textFont4.Dispose()
            format.Dispose()
        End Try
    End Sub
End Class
