''' <summary>
''' Shows a landscape print preview of the invoice rows in frmInvoicesReportCurrency's grid and
''' sends the same layout to a printer. The PrintPage handler draws one page per call as a table of
''' 22 row slots, followed by a final totals row whose values come from that form's status labels.
''' It keeps its position across calls in pageCount, pageTotal and the slot arithmetic. The first
''' PrintPage call of a run computes the page count, and the preview navigation buttons read it
''' through nNrOfPages. BeginPrint and the end-of-report branches zero the counters, so each preview
''' or print run starts again from the first row.
''' </summary>
Public Class frmInvoicesReportCurrencyTip
    ''' <summary>
    ''' Zero-based index of the page PrintPage is drawing. It selects which 22 row slots the page
    ''' covers and goes back to 0 when the report ends or a new run begins.
    ''' </summary>
    Private pageCount As Integer
    ''' <summary>
    ''' Page count for the current run. A value of 0 means it has not been computed yet, which makes
    ''' the next PrintPage recompute it from the grid's current row count.
    ''' </summary>
    Private pageTotal As Integer
    ''' <summary>
    ''' Zero-based page shown in the preview, kept in step with PrintPreviewControl1.StartPage by
    ''' the navigation buttons.
    ''' </summary>
    Private DisplayPage As Integer
    ''' <summary>
    ''' Copy of the page count that survives the reset of pageTotal, so navigation still knows the
    ''' last page after rendering ends. It stays 0 until a page has been rendered.
    ''' </summary>
    Private nNrOfPages As Integer
    ''' <summary>
    ''' Set to 21 on the first page. Slots run from 0 to linesPerPage, so a page holds linesPerPage
    ''' + 1 = 22 of them.
    ''' </summary>
    Private linesPerPage As Integer
    Private dbGridView As DataGridView ' forward data from main form

    Private Sub frmInvoicesReportCurrencyTip_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Dispose()
    End Sub

    Private Sub frmInvoicesReportCurrencyTip_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Rows are read from the report form's grid each time a page is drawn, not copied here, so
        ' a new rendering reflects the grid as it is then.
        dbGridView = frmInvoicesReportCurrency.DataGridView1
        ' A zoom of 1 is 100%, which matches the status text set below.
        PrintPreviewControl1.Zoom = 1

        ToolStripStatusLabel3.Text = "Zoom: 100%"
        ToolStripStatusLabel1.Text = "Pagina curentă: 1"

        ' The table spans page units 35 to 1035 across, which needs the wider side of the page, so
        ' landscape is set before the preview renders.
        PrintDocument1.DefaultPageSettings.Landscape = True
        ' Ceiling of (rows + 1) / 22, so for example 50 rows gives 3. The number is stored as the
        ' document name text.
        PrintDocument1.DocumentName = CInt(Math.Ceiling((dbGridView.Rows.Count + 1) / 22))
    End Sub

    Private Sub frmInvoicesReportCurrencyTip_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Resize
        ' Each of the three labels gets 205/640 of the form width. For example, an 800-wide form
        ' gives 256.25, stored as 256, and the three labels together leave about 4% of the width
        ' free.
        ToolStripStatusLabel1.Width = Me.Width * 205 / 640
        ToolStripStatusLabel2.Width = Me.Width * 205 / 640
        ToolStripStatusLabel3.Width = Me.Width * 205 / 640
    End Sub

    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        ' Only whole-document printing is offered, because PrintPage always starts from the first
        ' page and ignores any page range.
        PrintDialog1.AllowPrintToFile = False
        PrintDialog1.AllowSelection = False
        PrintDialog1.AllowSomePages = False
        PrintDialog1.Document = PrintDocument1

        If PrintDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            ' The printer chosen in the dialog is copied onto the document, then landscape is set
            ' again so the job keeps the orientation the layout was drawn for.
            PrintDocument1.PrinterSettings = PrintDialog1.PrinterSettings
            PrintDocument1.DefaultPageSettings.Landscape = True
            ' previzualizarea (in Mono) lasa documentul legat de controlerul ei; tiparirea trebuie sa mearga la imprimanta
            PrintDocument1.PrintController = New ControlerTiparire()
            ' Print raises BeginPrint, which zeroes the counters, and then raises PrintPage once
            ' per page until HasMorePages is False.
            PrintDocument1.Print()
        End If
    End Sub

    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        ' First-page button. StartPage is zero-based while the status label shows one-based
        ' numbers.
        PrintPreviewControl1.StartPage = 0
        DisplayPage = 0
        ToolStripStatusLabel1.Text = "Pagina curentă: 1"
    End Sub

    Private Sub ToolStripButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton3.Click
        ' Previous-page button. It stops at page 0 so StartPage never goes negative.
        If DisplayPage <> 0 Then
            DisplayPage -= 1
            PrintPreviewControl1.StartPage = DisplayPage
            ToolStripStatusLabel1.Text = "Pagina curentă: " & DisplayPage + 1
        End If
    End Sub

    Private Sub ToolStripButton4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton4.Click
        ' Next-page button. The last valid index is nNrOfPages - 1, for example 2 for a three-page
        ' report.
        If DisplayPage < nNrOfPages - 1 Then
            DisplayPage += 1
            PrintPreviewControl1.StartPage = DisplayPage
            ToolStripStatusLabel1.Text = "Pagina curentă: " & DisplayPage + 1
        End If
    End Sub

    Private Sub ToolStripButton5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton5.Click
        ' Last-page button. The guard matters because nNrOfPages is 0 until a page has been
        ' rendered, which would otherwise set StartPage to -1.
        If nNrOfPages > 0 Then
            PrintPreviewControl1.StartPage = nNrOfPages - 1
            DisplayPage = nNrOfPages - 1
            ToolStripStatusLabel1.Text = "Pagina curentă: " & DisplayPage + 1
        End If
    End Sub

    Private Sub LătimeaPaginiiToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LătimeaPaginiiToolStripMenuItem.Click
        ' Auto zoom fits the page to the control. The fixed zoom items below replace it by
        ' assigning Zoom.
        PrintPreviewControl1.AutoZoom = True
        ToolStripStatusLabel3.Text = "Zoom: Auto"
    End Sub

    Private Sub ToolStripMenuItem6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem6.Click
        ' Zoom is a scale factor: 4 shows 400%, and 0.25 further down shows 25%.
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
        Help.ShowHelp(Me, "ixmeLia.chm", HelpNavigator.Topic, "Prezentare.htm")
    End Sub

    Private Sub ToolStripButton7_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButton7.Click
        Me.Close()
    End Sub

    Private Sub PrintDocument1_PrintPage(ByVal sender As System.Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument1.PrintPage
        ' x and y are the top-left margin of the page; every box is placed as an offset from them.
        Dim x As Single = 35
        Dim y As Single = 35
        Dim cellText As String = ""
        Dim nCrtY As Integer
        Dim nLine As Integer
        ' nCurrLine is the slot within the page. Slot 0 is drawn on its own before the loop
        ' handles slots 1 to linesPerPage.
        Dim nCurrLine As Integer = 1
        Dim f1 As New Font("Arial", 14, FontStyle.Bold, GraphicsUnit.Point)
        Dim f2 As New Font("Arial", 11, FontStyle.Bold, GraphicsUnit.Point)
        Dim f3 As New Font("Arial", 10, FontStyle.Regular, GraphicsUnit.Point)
        Dim f4 As New Font("Arial", 9, FontStyle.Regular, GraphicsUnit.Point)
        Dim f5 As New Font("Arial", 9, FontStyle.Bold, GraphicsUnit.Point)

        ' The page count is computed once per run, on the first page, because pageTotal is zeroed
        ' when a run ends and again by BeginPrint.
        If pageTotal = 0 Then
            linesPerPage = 21
            ' The grid rows plus one totals row fill 22-slot pages. For example, 50 rows give 51
            ' slots, so Ceiling(51 / 22) = 3 pages, while an empty grid still gives 1 page holding
            ' only the totals.
            pageTotal = Math.Ceiling((dbGridView.Rows.Count + 1) / (linesPerPage + 1))
            nNrOfPages = pageTotal
            ToolStripStatusLabel2.Text = "Număr de pagini: " & pageTotal
        End If

        ' The top-left header box is 275 wide and 40 high and holds the setting text centred. The
        ' title box and page-number box follow to its right, so the header ends at x + 1000, level
        ' with the table.
        Dim r As New RectangleF(x, y, 275, 40)
        Dim format As New StringFormat(StringFormatFlags.NoClip)
        Try
        ' Settings are read again for every page, and only the "Denumire" value is drawn.
        Dim settings As AppSettings = New AppSettings(AppSettings.Config.PrivateFile)

        format.Alignment = StringAlignment.Center
        format.HotkeyPrefix = Drawing.Text.HotkeyPrefix.None
        e.Graphics.DrawString(settings.GetSetting("Denumire"), f2, Brushes.Black, r, format)

        e.Graphics.DrawRectangle(System.Drawing.Pens.Black, System.Drawing.Rectangle.Truncate(r))
        ' Middle header box from x + 275 to x + 800. It is filled gray before its outline is drawn
        ' so the border stays visible.
        r = New RectangleF(x + 275, y, 525, 40)
        e.Graphics.FillRectangle(Brushes.LightGray, System.Drawing.Rectangle.Truncate(r))
        e.Graphics.DrawRectangle(System.Drawing.Pens.Black, System.Drawing.Rectangle.Truncate(r))

        'raportul
        r = New RectangleF(x + 275, y + 5, 525, 20)
        ' The title comes from the report form's window text.
        e.Graphics.DrawString(frmInvoicesReportCurrency.Text, f2, Brushes.Black, r, format)


        'add page numbers
        r = New RectangleF(x + 675 + 125, y, 200, 40)
        e.Graphics.DrawRectangle(System.Drawing.Pens.Black, System.Drawing.Rectangle.Truncate(r))
        r = New RectangleF(x + 675 + 125, y + 10, 200, 20)
        ' pageCount is zero-based, so the first page reads "Pagina 1 din" followed by the total.
        e.Graphics.DrawString("Pagina " & pageCount + 1 & " din " & pageTotal, f3, Brushes.Black, r, format)

        ' Gray band behind the column headings, as wide as the table (1000) and 45 high. The cell
        ' outlines drawn next sit on top of it.
        r = New RectangleF(x, y + 40, 1000, 45)
        e.Graphics.FillRectangle(Brushes.LightGray, System.Drawing.Rectangle.Truncate(r))
        e.Graphics.DrawRectangle(System.Drawing.Pens.Black, System.Drawing.Rectangle.Truncate(r))

        '*****************************************************
        'column heading
        r = New RectangleF(x, y + 40, 100, 45)
        ' Columns are 100 wide except Billing Name at 200, so the nine columns add up to 1000. The
        ' data rows below reuse these offsets with cell indexes 0 to 8 in the same order.
        e.Graphics.DrawRectangle(System.Drawing.Pens.Black, System.Drawing.Rectangle.Truncate(r))
        r = New RectangleF(x, y + 40 + 5, 100, 40)
        e.Graphics.DrawString("Number", f3, Brushes.Black, r, format)

        r = New RectangleF(x + 100, y + 40, 100, 45)
        e.Graphics.DrawRectangle(System.Drawing.Pens.Black, System.Drawing.Rectangle.Truncate(r))
        r = New RectangleF(x + 100, y + 40 + 5, 100, 40)
        e.Graphics.DrawString("Date", f3, Brushes.Black, r, format)

        r = New RectangleF(x + 200, y + 40, 100, 45)
        e.Graphics.DrawRectangle(System.Drawing.Pens.Black, System.Drawing.Rectangle.Truncate(r))
        r = New RectangleF(x + 200, y + 40 + 5, 100, 40)
        e.Graphics.DrawString("Currency", f3, Brushes.Black, r, format)

        r = New RectangleF(x + 300, y + 40, 200, 45)
        e.Graphics.DrawRectangle(System.Drawing.Pens.Black, System.Drawing.Rectangle.Truncate(r))
        r = New RectangleF(x + 300, y + 40 + 5, 200, 40)
        e.Graphics.DrawString("Billing Name", f3, Brushes.Black, r, format)

        r = New RectangleF(x + 500, y + 40, 100, 45)
        e.Graphics.DrawRectangle(System.Drawing.Pens.Black, System.Drawing.Rectangle.Truncate(r))
        r = New RectangleF(x + 500, y + 40 + 5, 100, 40)
        e.Graphics.DrawString("Subtotal", f3, Brushes.Black, r, format)

        r = New RectangleF(x + 600, y + 40, 100, 45)
        e.Graphics.DrawRectangle(System.Drawing.Pens.Black, System.Drawing.Rectangle.Truncate(r))
        r = New RectangleF(x + 600, y + 40 + 5, 100, 40)
        e.Graphics.DrawString("Tax Rate", f3, Brushes.Black, r, format)

        r = New RectangleF(x + 700, y + 40, 100, 45)
        e.Graphics.DrawRectangle(System.Drawing.Pens.Black, System.Drawing.Rectangle.Truncate(r))
        r = New RectangleF(x + 700, y + 40 + 5, 100, 40)
        e.Graphics.DrawString("Sales Tax", f3, Brushes.Black, r, format)

        r = New RectangleF(x + 800, y + 40, 100, 45)
        e.Graphics.DrawRectangle(System.Drawing.Pens.Black, System.Drawing.Rectangle.Truncate(r))
        r = New RectangleF(x + 800, y + 40 + 5, 100, 40)
        e.Graphics.DrawString("Shipping & handling", f3, Brushes.Black, r, format)

        r = New RectangleF(x + 900, y + 40, 100, 45)
        e.Graphics.DrawRectangle(System.Drawing.Pens.Black, System.Drawing.Rectangle.Truncate(r))
        r = New RectangleF(x + 900, y + 40 + 5, 100, 40)
        e.Graphics.DrawString("Total", f3, Brushes.Black, r, format)

        '*************************************************************************
        'drawing lines with rectangles(forming table)
        For nLine = 0 To linesPerPage
            ' Outlines for all 22 slots are drawn whatever the data, each 30 high and starting 85
            ' below y. As a result, the last page shows empty ruled rows under the totals.
            nCrtY = y + nLine * 30 + 85
            r = New RectangleF(x, nCrtY, 100, 30)
            e.Graphics.DrawRectangle(System.Drawing.Pens.Black, System.Drawing.Rectangle.Truncate(r))
            r = New RectangleF(x + 100, nCrtY, 100, 30)
            e.Graphics.DrawRectangle(System.Drawing.Pens.Black, System.Drawing.Rectangle.Truncate(r))
            r = New RectangleF(x + 200, nCrtY, 100, 30)
            e.Graphics.DrawRectangle(System.Drawing.Pens.Black, System.Drawing.Rectangle.Truncate(r))

            r = New RectangleF(x + 300, nCrtY, 200, 30)
            e.Graphics.DrawRectangle(System.Drawing.Pens.Black, System.Drawing.Rectangle.Truncate(r))

            r = New RectangleF(x + 500, nCrtY, 100, 30)
            e.Graphics.DrawRectangle(System.Drawing.Pens.Black, System.Drawing.Rectangle.Truncate(r))
            r = New RectangleF(x + 600, nCrtY, 100, 30)
            e.Graphics.DrawRectangle(System.Drawing.Pens.Black, System.Drawing.Rectangle.Truncate(r))
            r = New RectangleF(x + 700, nCrtY, 100, 30)
            e.Graphics.DrawRectangle(System.Drawing.Pens.Black, System.Drawing.Rectangle.Truncate(r))
            r = New RectangleF(x + 800, nCrtY, 100, 30)
            e.Graphics.DrawRectangle(System.Drawing.Pens.Black, System.Drawing.Rectangle.Truncate(r))
            r = New RectangleF(x + 900, nCrtY, 100, 30)
            e.Graphics.DrawRectangle(System.Drawing.Pens.Black, System.Drawing.Rectangle.Truncate(r))
        Next
        '*******************************************************************************
        'display data in headings/lines
        If pageCount * (linesPerPage + 1) + nCurrLine = dbGridView.Rows.Count + 1 Then
            ' Reached when the totals fall in this page's slot 0, that is when pageCount * 22
            ' equals the row count. For example, 44 rows make 45 slots, so zero-based page 2
            ' starts at slot 44 and holds only the totals; an empty grid lands here on page 0.
            nCrtY = y + 85
            r = New RectangleF(x + 300, nCrtY, 200, 30)
            e.Graphics.DrawRectangle(System.Drawing.Pens.Black, System.Drawing.Rectangle.Truncate(r))
            e.Graphics.DrawString("Totals:", f5, Brushes.Black, r, format)

            'subtotal
            r = New RectangleF(x + 500, nCrtY, 100, 30)
            e.Graphics.DrawString("Subtotal:" & vbNewLine & frmInvoicesReportCurrency.ToolStripStatusLabel6.Text, f5, Brushes.Black, r, format)
            'sales tax
            r = New RectangleF(x + 700, nCrtY, 100, 30)
            e.Graphics.DrawString("Sales Tax:" & vbNewLine & frmInvoicesReportCurrency.ToolStripStatusLabel5.Text, f5, Brushes.Black, r, format)
            'shipping&handling
            r = New RectangleF(x + 800, nCrtY, 100, 30)
            e.Graphics.DrawString("S&h:" & vbNewLine & frmInvoicesReportCurrency.ToolStripStatusLabel1.Text, f5, Brushes.Black, r, format)
            'total
            r = New RectangleF(x + 900, nCrtY, 100, 30)
            e.Graphics.DrawString("Total:" & vbNewLine & frmInvoicesReportCurrency.ToolStripStatusLabel2.Text, f5, Brushes.Black, r, format)

            ' The report is finished, so the counters return to their start values and Exit Sub
            ' leaves. The Finally block still runs and disposes the fonts and the format.
            pageCount = 0
            pageTotal = 0
            nCurrLine = 1
            e.HasMorePages = False
            Exit Sub
        Else
            ' Slot 0 of the page holds grid row pageCount * 22, for example row 22 on the second
            ' page.
            nCrtY = y + 85
            r = New RectangleF(x, nCrtY, 100, 30)
            cellText = dbGridView.Rows(pageCount * (linesPerPage + 1)).Cells(0).Value.ToString()
            e.Graphics.DrawString(cellText, f4, Brushes.Black, r, format)
            r = New RectangleF(x + 100, nCrtY, 100, 30)
            cellText = dbGridView.Rows(pageCount * (linesPerPage + 1)).Cells(1).Value.ToString()
            e.Graphics.DrawString(cellText, f4, Brushes.Black, r, format)
            r = New RectangleF(x + 200, nCrtY, 100, 30)
            cellText = dbGridView.Rows(pageCount * (linesPerPage + 1)).Cells(2).Value.ToString()
            e.Graphics.DrawString(cellText, f4, Brushes.Black, r, format)

            r = New RectangleF(x + 300, nCrtY, 200, 30)
            cellText = dbGridView.Rows(pageCount * (linesPerPage + 1)).Cells(3).Value.ToString()
            e.Graphics.DrawString(cellText, f4, Brushes.Black, r, format)


            r = New RectangleF(x + 500, nCrtY, 100, 30)
            cellText = dbGridView.Rows(pageCount * (linesPerPage + 1)).Cells(4).Value.ToString()
            e.Graphics.DrawString(cellText, f4, Brushes.Black, r, format)


            r = New RectangleF(x + 600, nCrtY, 100, 30)
            cellText = dbGridView.Rows(pageCount * (linesPerPage + 1)).Cells(5).Value.ToString()
            e.Graphics.DrawString(cellText, f4, Brushes.Black, r, format)

            'pretul TVA
            r = New RectangleF(x + 700, nCrtY, 100, 30)
            cellText = dbGridView.Rows(pageCount * (linesPerPage + 1)).Cells(6).Value.ToString()
            e.Graphics.DrawString(cellText, f4, Brushes.Black, r, format)

            r = New RectangleF(x + 800, nCrtY, 100, 30)
            cellText = dbGridView.Rows(pageCount * (linesPerPage + 1)).Cells(7).Value.ToString()
            e.Graphics.DrawString(cellText, f4, Brushes.Black, r, format)
            'valoarea ce urmeaza sa fie platita
            r = New RectangleF(x + 900, nCrtY, 100, 30)
            cellText = dbGridView.Rows(pageCount * (linesPerPage + 1)).Cells(8).Value.ToString()
            e.Graphics.DrawString(cellText, f4, Brushes.Black, r, format)

            '****************************************

            While nCurrLine <= linesPerPage
                ' The totals go in the slot right after the last grid row. With 50 rows, page 2
                ' starts at slot 44, rows 44 to 49 fill slots 0 to 5, and 44 + 6 = 50 places the
                ' totals at nCurrLine 6.
                If pageCount * (linesPerPage + 1) + nCurrLine = dbGridView.Rows.Count Then
                    'drawing total for the report
                    nCrtY = y + nCurrLine * 30 + 85

                    r = New RectangleF(x + 300, nCrtY, 200, 30)
                    e.Graphics.DrawRectangle(System.Drawing.Pens.Black, System.Drawing.Rectangle.Truncate(r))
                    e.Graphics.DrawString("Totals:", f5, Brushes.Black, r, format)

                    'subtotal
                    r = New RectangleF(x + 500, nCrtY, 100, 30)
                    e.Graphics.DrawString("Subtotal:" & vbNewLine & frmInvoicesReportCurrency.ToolStripStatusLabel6.Text, f5, Brushes.Black, r, format)
                    'sales tax
                    r = New RectangleF(x + 700, nCrtY, 100, 30)
                    e.Graphics.DrawString("Sales Tax:" & vbNewLine & frmInvoicesReportCurrency.ToolStripStatusLabel5.Text, f5, Brushes.Black, r, format)
                    'shipping&handling
                    r = New RectangleF(x + 800, nCrtY, 100, 30)
                    e.Graphics.DrawString("S&h:" & vbNewLine & frmInvoicesReportCurrency.ToolStripStatusLabel1.Text, f5, Brushes.Black, r, format)
                    'total
                    r = New RectangleF(x + 900, nCrtY, 100, 30)
                    e.Graphics.DrawString("Total:" & vbNewLine & frmInvoicesReportCurrency.ToolStripStatusLabel2.Text, f5, Brushes.Black, r, format)

                    ' This is the same reset as in the slot-0 totals case, so the next rendering
                    ' starts at page 0 and recomputes the page count.
                    pageCount = 0
                    pageTotal = 0
                    nCurrLine = 1
                    e.HasMorePages = False
                    Exit Sub

                Else
                    nCrtY = y + nCurrLine * 30 + 85
                    r = New RectangleF(x, nCrtY, 100, 30)
                    cellText = dbGridView.Rows(pageCount * (linesPerPage + 1) + nCurrLine).Cells(0).Value.ToString()
                    e.Graphics.DrawString(cellText, f4, Brushes.Black, r, format)
                    r = New RectangleF(x + 100, nCrtY, 100, 30)
                    cellText = dbGridView.Rows(pageCount * (linesPerPage + 1) + nCurrLine).Cells(1).Value.ToString()
                    e.Graphics.DrawString(cellText, f4, Brushes.Black, r, format)
                    r = New RectangleF(x + 200, nCrtY, 100, 30)
                    cellText = dbGridView.Rows(pageCount * (linesPerPage + 1) + nCurrLine).Cells(2).Value.ToString()
                    e.Graphics.DrawString(cellText, f4, Brushes.Black, r, format)

                    r = New RectangleF(x + 300, nCrtY, 200, 30)
                    cellText = dbGridView.Rows(pageCount * (linesPerPage + 1) + nCurrLine).Cells(3).Value.ToString()
                    e.Graphics.DrawString(cellText, f4, Brushes.Black, r, format)


                    r = New RectangleF(x + 500, nCrtY, 100, 30)
                    cellText = dbGridView.Rows(pageCount * (linesPerPage + 1) + nCurrLine).Cells(4).Value.ToString()
                    e.Graphics.DrawString(cellText, f4, Brushes.Black, r, format)


                    r = New RectangleF(x + 600, nCrtY, 100, 30)
                    cellText = dbGridView.Rows(pageCount * (linesPerPage + 1) + nCurrLine).Cells(5).Value.ToString()
                    e.Graphics.DrawString(cellText, f4, Brushes.Black, r, format)

                    'pretul TVA
                    r = New RectangleF(x + 700, nCrtY, 100, 30)
                    cellText = dbGridView.Rows(pageCount * (linesPerPage + 1) + nCurrLine).Cells(6).Value.ToString()
                    e.Graphics.DrawString(cellText, f4, Brushes.Black, r, format)

                    r = New RectangleF(x + 800, nCrtY, 100, 30)
                    cellText = dbGridView.Rows(pageCount * (linesPerPage + 1) + nCurrLine).Cells(7).Value.ToString()
                    e.Graphics.DrawString(cellText, f4, Brushes.Black, r, format)
                    'valoarea ce urmeaza sa fie platita
                    r = New RectangleF(x + 900, nCrtY, 100, 30)
                    cellText = dbGridView.Rows(pageCount * (linesPerPage + 1) + nCurrLine).Cells(8).Value.ToString()
                    e.Graphics.DrawString(cellText, f4, Brushes.Black, r, format)

                End If

                ' Moves to the next slot. Once it passes linesPerPage the page is full and the
                ' loop ends without drawing totals.
                nCurrLine += 1
            End While
            '**************************************************************
            'se repeta pana se epuizeaza paginile
            'fiecare apelare a PrintPage - deci fiecare pagina - se apeleaza separat - si se testeaza daca se poate adauga o noua pagina
            pageCount += 1
            ' A full page ends here. If more pages remain, HasMorePages asks for another call;
            ' otherwise the counters are reset. For example, with 22 rows, page 0 fills all 22
            ' slots with rows 0 to 21, and since pageCount 1 < 2, a second page is requested that
            ' holds only the totals.
            If pageCount < pageTotal Then
                e.HasMorePages = True
            Else
                pageCount = 0
                pageTotal = 0
                nCurrLine = 1
                e.HasMorePages = False
            End If
        End If
        Finally
            ' The fonts and string format are created for each page, so they are disposed here on
            ' every exit path, including the Exit Sub in the totals branches.
            f1.Dispose()
            f2.Dispose()
            f3.Dispose()
            f4.Dispose()
            f5.Dispose()
            format.Dispose()
        End Try
    End Sub

    Private Sub PrintDocument1_BeginPrint(ByVal sender As System.Object, ByVal e As System.Drawing.Printing.PrintEventArgs) Handles PrintDocument1.BeginPrint
        ' Zeroing pageTotal makes the first PrintPage of this run recompute the page count from
        ' the grid, and pageCount restarts at the first page.
        pageCount = 0
        pageTotal = 0
    End Sub
End Class
