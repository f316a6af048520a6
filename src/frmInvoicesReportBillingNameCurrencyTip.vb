' Builds a landscape, paginated print preview of the invoice grid held by
' frmInvoicesReportBillingNameCurrency, and sends the same pages to a printer on request. Load
' takes the grid reference and sets the starting zoom and page. The PrintPage handler then draws
' each page from that grid, keeping its place in the fields pageCount, pageTotal and linesPerPage
' between calls and clearing them when the last page is done; BeginPrint also clears them at the
' start of each run. The toolbar buttons move through pages with DisplayPage, bounded by
' nNrOfPages, which is known only once PrintPage has run, and the menu items change the zoom.
Imports System.Drawing.Printing

Public Class frmInvoicesReportBillingNameCurrencyTip
    ''' <summary>
    ''' Zero-based index of the page being drawn; PrintPage reads and advances it, and it returns to
    ''' 0 when a run ends.
    ''' </summary>
    Dim pageCount As Integer
    ''' <summary>
    ''' Page count for the current run; 0 means not yet computed, which makes PrintPage compute it
    ''' on the run's first page.
    ''' </summary>
    Dim pageTotal As Integer
    ''' <summary>
    ''' Zero-based page shown in the preview, kept in step with PrintPreviewControl1.StartPage by
    ''' the navigation buttons.
    ''' </summary>
    Dim DisplayPage As Integer
    ''' <summary>
    ''' Copy of the page count that survives the reset of pageTotal, so navigation still knows the
    ''' last page; it stays 0 until a page has been drawn.
    ''' </summary>
    Dim nNrOfPages As Integer
    ''' <summary>
    ''' Highest slot index after the first on a page; with 21, each page has 22 slots numbered 0 to
    ''' 21.
    ''' </summary>
    Dim linesPerPage As Integer
    ''' <summary>
    ''' The grid whose rows are printed; it belongs to the report form and is only read here.
    ''' </summary>
    Dim dbGridView As DataGridView
    Private Sub frmInvoicesReportBillingNameCurrencyTip_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Disposes the form while it closes, releasing its controls and print components.
        Me.Dispose()
    End Sub

    Private Sub frmInvoicesReportBillingNameCurrencyTip_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' This reference must be set before any page is drawn, since PrintPage reads every row
        ' through it.
        dbGridView = frmInvoicesReportBillingNameCurrency.DataGridView1
        ' Starts at 100% zoom on page one, so the status texts below are set to match.
        PrintPreviewControl1.Zoom = 1
        ToolStripStatusLabel3.Text = "Zoom: 100%"
        ToolStripStatusLabel1.Text = "Pagina curentă: 1"
        ' The drawn table reaches x = 1035 and y = 780, wider than it is tall, so it needs a
        ' landscape page.
        PrintDocument1.DefaultPageSettings.Landscape = True
        ' The document name is set to a page count as text, at 22 rows a page and the totals slot.
        PrintDocument1.DocumentName = CInt(Math.Ceiling((dbGridView.Rows.Count + 1) / 22))
    End Sub

    Private Sub frmInvoicesReportBillingNameCurrencyTip_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        ' Gives each of the three status labels 205/640 of the form width, about 32%; at a form
        ' width of 640 each label is 205 wide and the three take 615.
        ToolStripStatusLabel1.Width = Me.Width * 205 / 640
        ToolStripStatusLabel2.Width = Me.Width * 205 / 640
        ToolStripStatusLabel3.Width = Me.Width * 205 / 640
    End Sub

    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        ' Only the whole report can be printed, because PrintPage always starts from page one and
        ' has no way to skip pages.
        PrintDialog1.AllowPrintToFile = False
        PrintDialog1.AllowSelection = False
        PrintDialog1.AllowSomePages = False
        PrintDialog1.Document = PrintDocument1
        If PrintDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
            ' Landscape is set again after the chosen printer settings are assigned, so the
            ' printout keeps the preview's layout.
            PrintDocument1.PrinterSettings = PrintDialog1.PrinterSettings
            PrintDocument1.DefaultPageSettings.Landscape = True
            ' previzualizarea (in Mono) lasa documentul legat de controlerul ei; tiparirea trebuie sa mearga la imprimanta
            PrintDocument1.PrintController = New ControlerTiparire()
            ' Print raises BeginPrint, which clears the paging state, then raises PrintPage once
            ' per page until HasMorePages is False.
            PrintDocument1.Print()
        End If
    End Sub
    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        PrintPreviewControl1.StartPage = 0
        DisplayPage = 0
        ' The status text shows DisplayPage + 1 because the user counts pages from 1.
        ToolStripStatusLabel1.Text = "Pagina curentă: 1"
    End Sub

    Private Sub ToolStripButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton3.Click
        ' On the first page nothing happens, so DisplayPage never goes below 0.
        If DisplayPage <> 0 Then
            DisplayPage -= 1
            PrintPreviewControl1.StartPage = DisplayPage
            ToolStripStatusLabel1.Text = "Pagina curentă: " & DisplayPage + 1
        End If
    End Sub

    Private Sub ToolStripButton4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton4.Click
        ' Stops at the last page; while nNrOfPages is still 0 the test is 0 < -1, so the button
        ' does nothing.
        If DisplayPage < nNrOfPages - 1 Then
            DisplayPage += 1
            PrintPreviewControl1.StartPage = DisplayPage
            ToolStripStatusLabel1.Text = "Pagina curentă: " & DisplayPage + 1
        End If

    End Sub

    Private Sub ToolStripButton5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton5.Click
        ' Math.Max keeps the target at 0 when nNrOfPages is still 0, instead of the invalid page
        ' -1.
        PrintPreviewControl1.StartPage = Math.Max(nNrOfPages - 1, 0)
        DisplayPage = Math.Max(nNrOfPages - 1, 0)
        ToolStripStatusLabel1.Text = "Pagina curentă: " & DisplayPage + 1
    End Sub


    Private Sub LătimeaPaginiiToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LătimeaPaginiiToolStripMenuItem.Click
        ' AutoZoom fits the page to the control; choosing any fixed zoom below turns it off again,
        ' because setting Zoom clears AutoZoom.
        PrintPreviewControl1.AutoZoom = True
        ToolStripStatusLabel3.Text = "Zoom: Auto"
    End Sub

    Private Sub ToolStripMenuItem6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem6.Click
        ' Zoom is a multiple of actual size, so 4 shows 400% and 0.25 shows 25%.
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
        ' Opens the topic Prezentare.htm in the help file ixmeLia.chm.
        Help.ShowHelp(Me, "ixmeLia.chm", HelpNavigator.Topic, "Prezentare.htm")
    End Sub

    Private Sub ToolStripButton7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton7.Click
        ' Closing runs the FormClosing handler, which disposes the form.
        Me.Close()
    End Sub

    ''' <summary>
    ''' Draws one page per call: a header band, a heading row and a grid of 22 slots, then fills the
    ''' slots from row pageCount * 22 onward and puts the totals in the slot right after the last
    ''' row. It keeps its place between calls in pageCount and reports further pages through
    ''' HasMorePages.
    ''' </summary>
    Private Sub PrintDocument1_PrintPage(ByVal sender As System.Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument1.PrintPage
        ' Coordinates are in the page's default units, hundredths of an inch, so the margin of 35
        ' is 0.35 inch.
        Dim leftMargin As Single = 35
        Dim topMargin As Single = 35
        Dim strLine As String = ""

        Dim yPos As Integer
        Dim Counter As Integer
        ' Slot index within the page; slot 0 is filled before the loop, so counting starts at 1.
        Dim nCounter As Integer = 1
        Dim fntTitle As New Font("Arial", 14, FontStyle.Bold, GraphicsUnit.Point)
        Dim fntSubtitle As New Font("Arial", 11, FontStyle.Bold, GraphicsUnit.Point)
        Dim fntReport As New Font("Arial", 10, FontStyle.Regular, GraphicsUnit.Point)
        Dim fntLines As New Font("Arial", 9, FontStyle.Regular, GraphicsUnit.Point)
        Dim fntBold As New Font("Arial", 9, FontStyle.Bold, GraphicsUnit.Point)
        ' pageTotal is 0 only on the first page of a run, so the count is worked out once per run.
        If pageTotal = 0 Then
            linesPerPage = 21
            ' Each page has linesPerPage + 1 = 22 slots, and the totals need one slot beyond the
            ' rows; 0 rows gives Ceiling(1/22) = 1 page holding only the totals. Math.Ceiling
            ' returns a whole Double, so storing it in an Integer loses nothing.
            pageTotal = Math.Ceiling((dbGridView.Rows.Count + 1) / (linesPerPage + 1))
            nNrOfPages = pageTotal
            ToolStripStatusLabel2.Text = "Număr de pagini: " & pageTotal
        End If
        Dim Rect1 As New RectangleF(leftMargin, topMargin, 275, 40)
        Dim format1 As New StringFormat(StringFormatFlags.NoClip)
        Dim settings = New AppSettings(AppSettings.Config.PrivateFile)
        Try

        format1.Alignment = StringAlignment.Center
        ' HotkeyPrefix.None makes the ampersands in captions such as Shipping & handling and S&h
        ' print as written, instead of being treated as shortcut marks.
        format1.HotkeyPrefix = Drawing.Text.HotkeyPrefix.None
        ' The value stored under the key Denumire is printed in the left header cell.
        e.Graphics.DrawString(settings.GetSetting("Denumire"), fntSubtitle, Brushes.Black, Rect1, format1)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(Rect1))

        ' The header band has three cells 275, 525 and 200 wide, 1000 in all, matching the width
        ' of the table below.
        Rect1 = New RectangleF(leftMargin + 275, topMargin, 525, 40)
        e.Graphics.FillRectangle(Brushes.LightGray, Rectangle.Truncate(Rect1))
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(Rect1))
        Rect1 = New RectangleF(leftMargin + 275, topMargin + 5, 525, 20)
        ' Uses the report form's title, so the printout carries the same heading as the form it
        ' came from.
        e.Graphics.DrawString(frmInvoicesReportBillingNameCurrency.Text, fntSubtitle, Brushes.Black, Rect1, format1)

        Rect1 = New RectangleF(leftMargin + 800, topMargin, 200, 40)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(Rect1))
        Rect1 = New RectangleF(leftMargin + 800, topMargin + 10, 200, 20)
        ' The page number is pageCount + 1 because pageCount is zero-based.
        e.Graphics.DrawString("Pagina " & pageCount + 1 & " din " & pageTotal, fntReport, Brushes.Black, Rect1, format1)

        ' Heading row: a grey band 45 high, split into nine cells whose widths (100, 100, 100,
        ' 200, then five of 100) add up to 1000. Each caption rectangle starts 5 lower so the text
        ' sits clear of the top edge.
        Rect1 = New RectangleF(leftMargin, topMargin + 40, 1000, 45)
        e.Graphics.FillRectangle(Brushes.LightGray, Rectangle.Truncate(Rect1))
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(Rect1))


        Rect1 = New RectangleF(leftMargin, topMargin + 40, 100, 45)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(Rect1))
        Rect1 = New RectangleF(leftMargin, topMargin + 45, 100, 40)
        e.Graphics.DrawString("Number", fntReport, Brushes.Black, Rect1, format1)

        Rect1 = New RectangleF(leftMargin + 100, topMargin + 40, 100, 45)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(Rect1))
        Rect1 = New RectangleF(leftMargin + 100, topMargin + 45, 100, 40)
        e.Graphics.DrawString("Date", fntReport, Brushes.Black, Rect1, format1)

        Rect1 = New RectangleF(leftMargin + 200, topMargin + 40, 100, 45)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(Rect1))
        Rect1 = New RectangleF(leftMargin + 200, topMargin + 45, 100, 40)
        e.Graphics.DrawString("Currency", fntReport, Brushes.Black, Rect1, format1)

        Rect1 = New RectangleF(leftMargin + 300, topMargin + 40, 200, 45)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(Rect1))
        Rect1 = New RectangleF(leftMargin + 300, topMargin + 45, 200, 40)
        e.Graphics.DrawString("Billing Name", fntReport, Brushes.Black, Rect1, format1)

        Rect1 = New RectangleF(leftMargin + 500, topMargin + 40, 100, 45)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(Rect1))
        Rect1 = New RectangleF(leftMargin + 500, topMargin + 45, 100, 40)
        e.Graphics.DrawString("Subtotal", fntReport, Brushes.Black, Rect1, format1)

        Rect1 = New RectangleF(leftMargin + 600, topMargin + 40, 100, 45)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(Rect1))
        Rect1 = New RectangleF(leftMargin + 600, topMargin + 45, 100, 40)
        e.Graphics.DrawString("Tax Rate", fntReport, Brushes.Black, Rect1, format1)

        Rect1 = New RectangleF(leftMargin + 700, topMargin + 40, 100, 45)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(Rect1))
        Rect1 = New RectangleF(leftMargin + 700, topMargin + 45, 100, 40)
        e.Graphics.DrawString("Sales Tax", fntReport, Brushes.Black, Rect1, format1)

        Rect1 = New RectangleF(leftMargin + 800, topMargin + 40, 100, 45)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(Rect1))
        Rect1 = New RectangleF(leftMargin + 800, topMargin + 45, 100, 40)
        e.Graphics.DrawString("Shipping & handling", fntReport, Brushes.Black, Rect1, format1)

        Rect1 = New RectangleF(leftMargin + 900, topMargin + 40, 100, 45)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(Rect1))
        Rect1 = New RectangleF(leftMargin + 900, topMargin + 45, 100, 40)
        e.Graphics.DrawString("Total", fntReport, Brushes.Black, Rect1, format1)

        ' Draws the empty grid first, for Counter 0 to 21 inclusive, so every page shows all 22
        ' slots even when it holds fewer rows. Slot n is 30 high and starts at topMargin + 85 +
        ' 30n, directly under the heading row.
        For Counter = 0 To linesPerPage
            'Determine the height of the lines
            yPos = topMargin + (Counter * 30) + 85
            'Draw 9 cells
            Rect1 = New RectangleF(leftMargin, yPos, 100, 30)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(Rect1))
            Rect1 = New RectangleF(leftMargin + 100, yPos, 100, 30)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(Rect1))
            Rect1 = New RectangleF(leftMargin + 200, yPos, 100, 30)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(Rect1))
            Rect1 = New RectangleF(leftMargin + 300, yPos, 200, 30)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(Rect1))
            Rect1 = New RectangleF(leftMargin + 500, yPos, 100, 30)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(Rect1))
            Rect1 = New RectangleF(leftMargin + 600, yPos, 100, 30)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(Rect1))
            Rect1 = New RectangleF(leftMargin + 700, yPos, 100, 30)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(Rect1))
            Rect1 = New RectangleF(leftMargin + 800, yPos, 100, 30)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(Rect1))
            Rect1 = New RectangleF(leftMargin + 900, yPos, 100, 30)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(Rect1))
        Next

        ' True only when the rows ran out exactly at the end of the previous page, so this page
        ' holds nothing but the totals in slot 0. With 44 rows, for example, pageTotal is
        ' Ceiling(45/22) = 3, and on the third page 2 * 22 + 1 = 45 = Rows.Count + 1.
        If pageCount * (linesPerPage + 1) + nCounter = dbGridView.Rows.Count + 1 Then
            yPos = topMargin + 85
            Rect1 = New RectangleF(leftMargin + 300, yPos, 200, 30)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(Rect1))
            e.Graphics.DrawString("Totals:", fntBold, Brushes.Black, Rect1, format1)
            Rect1 = New RectangleF(leftMargin + 500, yPos, 100, 30)
            ' The totals come from the report form's status labels, not from summing the grid; the
            ' CR LF pair puts each caption above its amount inside the cell.
            e.Graphics.DrawString("Subtotal:" & Chr(13) & Chr(10) & frmInvoicesReportBillingNameCurrency.ToolStripStatusLabel6.Text, fntBold, Brushes.Black, Rect1, format1)
            Rect1 = New RectangleF(leftMargin + 700, yPos, 100, 30)
            e.Graphics.DrawString("Sales Tax:" & Chr(13) & Chr(10) & frmInvoicesReportBillingNameCurrency.ToolStripStatusLabel5.Text, fntBold, Brushes.Black, Rect1, format1)
            Rect1 = New RectangleF(leftMargin + 800, yPos, 100, 30)
            e.Graphics.DrawString("S&h:" & Chr(13) & Chr(10) & frmInvoicesReportBillingNameCurrency.ToolStripStatusLabel1.Text, fntBold, Brushes.Black, Rect1, format1)
            Rect1 = New RectangleF(leftMargin + 900, yPos, 100, 30)
            e.Graphics.DrawString("Total:" & Chr(13) & Chr(10) & frmInvoicesReportBillingNameCurrency.ToolStripStatusLabel2.Text, fntBold, Brushes.Black, Rect1, format1)
            ' The last page is done, so the state is cleared and the next preview or print run
            ' starts at page one and counts its pages again.
            pageCount = 0
            pageTotal = 0
            nCounter = 1
            e.HasMorePages = False
        Else
            yPos = topMargin + 85
            'Draw the cells of the first row
            Rect1 = New RectangleF(leftMargin, yPos, 100, 30)
            ' Slot 0 holds row pageCount * 22. The grid must have nine columns in the heading's
            ' order, and each printed cell must hold a value, because Value.ToString is called on
            ' it.
            strLine = dbGridView.Rows(pageCount * (linesPerPage + 1)).Cells(0).Value.ToString
            e.Graphics.DrawString(strLine, fntLines, Brushes.Black, Rect1, format1)
            Rect1 = New RectangleF(leftMargin + 100, yPos, 100, 30)
            strLine = dbGridView.Rows(pageCount * (linesPerPage + 1)).Cells(1).Value.ToString
            e.Graphics.DrawString(strLine, fntLines, Brushes.Black, Rect1, format1)
            Rect1 = New RectangleF(leftMargin + 200, yPos, 100, 30)
            strLine = dbGridView.Rows(pageCount * (linesPerPage + 1)).Cells(2).Value.ToString
            e.Graphics.DrawString(strLine, fntLines, Brushes.Black, Rect1, format1)
            Rect1 = New RectangleF(leftMargin + 300, yPos, 200, 30)
            strLine = dbGridView.Rows(pageCount * (linesPerPage + 1)).Cells(3).Value.ToString
            e.Graphics.DrawString(strLine, fntLines, Brushes.Black, Rect1, format1)
            Rect1 = New RectangleF(leftMargin + 500, yPos, 100, 30)
            strLine = dbGridView.Rows(pageCount * (linesPerPage + 1)).Cells(4).Value.ToString
            e.Graphics.DrawString(strLine, fntLines, Brushes.Black, Rect1, format1)
            Rect1 = New RectangleF(leftMargin + 600, yPos, 100, 30)
            strLine = dbGridView.Rows(pageCount * (linesPerPage + 1)).Cells(5).Value.ToString
            e.Graphics.DrawString(strLine, fntLines, Brushes.Black, Rect1, format1)
            Rect1 = New RectangleF(leftMargin + 700, yPos, 100, 30)
            strLine = dbGridView.Rows(pageCount * (linesPerPage + 1)).Cells(6).Value.ToString
            e.Graphics.DrawString(strLine, fntLines, Brushes.Black, Rect1, format1)
            Rect1 = New RectangleF(leftMargin + 800, yPos, 100, 30)
            strLine = dbGridView.Rows(pageCount * (linesPerPage + 1)).Cells(7).Value.ToString
            e.Graphics.DrawString(strLine, fntLines, Brushes.Black, Rect1, format1)
            Rect1 = New RectangleF(leftMargin + 900, yPos, 100, 30)
            strLine = dbGridView.Rows(pageCount * (linesPerPage + 1)).Cells(8).Value.ToString
            e.Graphics.DrawString(strLine, fntLines, Brushes.Black, Rect1, format1)
            ' Fills slots 1 to 21; the row for slot n is pageCount * 22 + n.
            Do While nCounter <= linesPerPage
                ' An index equal to Rows.Count means every row is already printed, so this slot
                ' takes the totals instead. With 21 rows, for example, page one ends with the
                ' totals in slot 21.
                If pageCount * (linesPerPage + 1) + nCounter = dbGridView.Rows.Count Then
                    yPos = topMargin + (nCounter * 30) + 85
                    Rect1 = New RectangleF(leftMargin + 300, yPos, 200, 30)
                    e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(Rect1))
                    e.Graphics.DrawString("Totals:", fntBold, Brushes.Black, Rect1, format1)
                    Rect1 = New RectangleF(leftMargin + 500, yPos, 100, 30)
                    e.Graphics.DrawString("Subtotal:" & Chr(13) & Chr(10) & frmInvoicesReportBillingNameCurrency.ToolStripStatusLabel6.Text, fntBold, Brushes.Black, Rect1, format1)
                    Rect1 = New RectangleF(leftMargin + 700, yPos, 100, 30)
                    e.Graphics.DrawString("Sales Tax:" & Chr(13) & Chr(10) & frmInvoicesReportBillingNameCurrency.ToolStripStatusLabel5.Text, fntBold, Brushes.Black, Rect1, format1)
                    Rect1 = New RectangleF(leftMargin + 800, yPos, 100, 30)
                    e.Graphics.DrawString("S&h:" & Chr(13) & Chr(10) & frmInvoicesReportBillingNameCurrency.ToolStripStatusLabel1.Text, fntBold, Brushes.Black, Rect1, format1)
                    Rect1 = New RectangleF(leftMargin + 900, yPos, 100, 30)
                    e.Graphics.DrawString("Total:" & Chr(13) & Chr(10) & frmInvoicesReportBillingNameCurrency.ToolStripStatusLabel2.Text, fntBold, Brushes.Black, Rect1, format1)
                    pageCount = 0
                    pageTotal = 0
                    nCounter = 1
                    e.HasMorePages = False
                    ' Returning here skips the pageCount increment below, which is not needed
                    ' because the run is over.
                    Exit Sub
                Else
                    'Determine the height of the lines
                    yPos = topMargin + (nCounter * 30) + 85

                    'Draw 9 cells
                    Rect1 = New RectangleF(leftMargin, yPos, 100, 30)
                    strLine = dbGridView.Rows(pageCount * (linesPerPage + 1) + nCounter).Cells(0).Value.ToString
                    e.Graphics.DrawString(strLine, fntLines, Brushes.Black, Rect1, format1)
                    Rect1 = New RectangleF(leftMargin + 100, yPos, 100, 30)
                    strLine = dbGridView.Rows(pageCount * (linesPerPage + 1) + nCounter).Cells(1).Value.ToString
                    e.Graphics.DrawString(strLine, fntLines, Brushes.Black, Rect1, format1)
                    Rect1 = New RectangleF(leftMargin + 200, yPos, 100, 30)
                    strLine = dbGridView.Rows(pageCount * (linesPerPage + 1) + nCounter).Cells(2).Value.ToString
                    e.Graphics.DrawString(strLine, fntLines, Brushes.Black, Rect1, format1)
                    Rect1 = New RectangleF(leftMargin + 300, yPos, 200, 30)
                    strLine = dbGridView.Rows(pageCount * (linesPerPage + 1) + nCounter).Cells(3).Value.ToString
                    e.Graphics.DrawString(strLine, fntLines, Brushes.Black, Rect1, format1)
                    Rect1 = New RectangleF(leftMargin + 500, yPos, 100, 30)
                    strLine = dbGridView.Rows(pageCount * (linesPerPage + 1) + nCounter).Cells(4).Value.ToString
                    e.Graphics.DrawString(strLine, fntLines, Brushes.Black, Rect1, format1)
                    Rect1 = New RectangleF(leftMargin + 600, yPos, 100, 30)
                    strLine = dbGridView.Rows(pageCount * (linesPerPage + 1) + nCounter).Cells(5).Value.ToString
                    e.Graphics.DrawString(strLine, fntLines, Brushes.Black, Rect1, format1)
                    Rect1 = New RectangleF(leftMargin + 700, yPos, 100, 30)
                    strLine = dbGridView.Rows(pageCount * (linesPerPage + 1) + nCounter).Cells(6).Value.ToString
                    e.Graphics.DrawString(strLine, fntLines, Brushes.Black, Rect1, format1)
                    Rect1 = New RectangleF(leftMargin + 800, yPos, 100, 30)
                    strLine = dbGridView.Rows(pageCount * (linesPerPage + 1) + nCounter).Cells(7).Value.ToString
                    e.Graphics.DrawString(strLine, fntLines, Brushes.Black, Rect1, format1)
                    Rect1 = New RectangleF(leftMargin + 900, yPos, 100, 30)
                    strLine = dbGridView.Rows(pageCount * (linesPerPage + 1) + nCounter).Cells(8).Value.ToString
                    e.Graphics.DrawString(strLine, fntLines, Brushes.Black, Rect1, format1)
                End If
                nCounter = nCounter + 1
            Loop
            ' Reached only when all 22 slots held rows; the next call draws the following page.
            pageCount = pageCount + 1
            ' pageTotal is Ceiling((Rows.Count + 1) / 22), since each page consumes 22 slots and the
            ' totals take one. For example, with 42 rows, pageTotal is 2, page 1 shows rows 0..21
            ' and page 2 ends with the totals in slot 20.
            If pageCount < pageTotal Then
                e.HasMorePages = True
            Else
                ' Clears the paging state for the next run, as the totals branches do.
                pageCount = 0
                pageTotal = 0
                nCounter = 1
                e.HasMorePages = False
            End If
        End If
        Finally
            ' The fonts and the format are created again on every call, and disposing them in
            ' Finally releases them on every exit path, including the early Exit Sub.
            fntTitle.Dispose()
            fntSubtitle.Dispose()
            fntReport.Dispose()
            fntLines.Dispose()
            fntBold.Dispose()
            format1.Dispose()
        End Try
    End Sub

    Private Sub PrintDocument1_BeginPrint(ByVal sender As System.Object, ByVal e As System.Drawing.Printing.PrintEventArgs) Handles PrintDocument1.BeginPrint
        ' Runs at the start of each preview or print run, so a run that stopped before its last
        ' page does not leave PrintPage starting in the middle of the report.
        pageCount = 0
        pageTotal = 0
    End Sub

End Class
