' Previews and prints the rows of the advanced-search form's grid as a landscape table of eleven
' rows per page, and lets the user page through and zoom the preview. The print system calls
' PrintDocument1_PrintPage once per page. That handler keeps its place in the class fields
' pageCount and pageTotal between calls and resets both to zero after the last page, so the
' preview and any later Print each start again from page one. The toolbar buttons move
' PrintPreviewControl1.StartPage and keep DisplayPage in step with it, bounded by nNrOfPages,
' which is set only once PrintPage has run. The print button sends the same document to the
' printer and then gives it back to the preview.
Imports System.Drawing.Drawing2D
Imports System.Drawing.Imaging
Imports System.Drawing.Printing
Imports System.ComponentModel

Public Class frmCautareAvansataInvoiceTip
    ' Paginate output from a data source (DbGridView)
    ' and discover bounds for each page.
    Dim pageCount As Integer
    ''' <summary>
    ''' pageCount, just above, is the zero-based page being drawn, and pageTotal is the page count
    ''' for the current run; both keep their values between PrintPage calls, and a pageTotal of zero
    ''' tells PrintPage to count the pages afresh.
    ''' </summary>
    Dim pageTotal As Integer
    ''' <summary>
    ''' Zero-based page shown in the preview; the status bar shows it plus one.
    ''' </summary>
    Dim DisplayPage As Integer
    ''' <summary>
    ''' Copy of the page total that is not reset after the last page, so the Next and Last buttons
    ''' still know the bounds; it stays zero until PrintPage has run once.
    ''' </summary>
    Dim nNrOfPages As Integer
    ''' <summary>
    ''' Set to 10 in PrintPage; each page holds linesPerPage + 1 rows, one drawn before the loop and
    ''' linesPerPage inside it.
    ''' </summary>
    Dim linesPerPage As Integer
    ''' <summary>
    ''' Holds a reference to the search form's grid control, so PrintPage reads that grid's current
    ''' rows rather than a copy.
    ''' </summary>
    Dim dbGridView As DataGridView
    Private Sub frmCautareAvansataInvoiceTip_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Disposing while closing means this instance can't be shown again; a new one is needed
        ' next time.
        Me.Dispose()
    End Sub
    Private Sub frmCautareAvansataInvoiceTip_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        dbGridView = frmCautareAvansata.DataGridView1
        PrintPreviewControl1.Zoom = 1.0F
        ToolStripStatusLabel3.Text = "Zoom: 100%"
        ToolStripStatusLabel1.Text = "Pagina curentă: 1"
        ' The table needs 1035 units across, so the page is turned to landscape.
        PrintDocument1.DefaultPageSettings.Landscape = True
        ' The document name gets the page count at 11 rows per page, the same size PrintPage uses;
        ' for example, 23 rows give Ceiling(23 / 11) = 3.
        PrintDocument1.DocumentName = CStr(CInt(Math.Ceiling(dbGridView.Rows.Count / 11)))
    End Sub
    Private Sub frmCautareAvansataInvoiceTip_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        ' Each of the three status labels takes 205/640 of the form width; on a 640-pixel-wide
        ' form that is 205 pixels each, leaving 25 spare.
        ToolStripStatusLabel1.Width = CInt(Me.Width * 205 / 640)
        ToolStripStatusLabel2.Width = CInt(Me.Width * 205 / 640)
        ToolStripStatusLabel3.Width = CInt(Me.Width * 205 / 640)
    End Sub
    Private Sub ToolStripButton1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        ' Only whole-document printing is offered, with no print-to-file, selection or page range,
        ' because PrintPage always renders from the first page onward.
        PrintDialog1.AllowPrintToFile = False
        PrintDialog1.AllowSelection = False
        PrintDialog1.AllowSomePages = False
        PrintDialog1.Document = PrintDocument1
        If PrintDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
            ' The printer chosen in the dialog is applied, then landscape is set again on the
            ' document's default page settings so the printed pages keep the preview's
            ' orientation.
            PrintDocument1.PrinterSettings = PrintDialog1.PrinterSettings
            PrintDocument1.DefaultPageSettings.Landscape = True
            ' Mono's preview control leaves its own controller on the document, so printing goes
            ' through a standard one and the document is handed back to the preview afterwards.
            PrintDocument1.PrintController = New ControlerTiparire()
            ' Print runs PrintPage from page one again, because the last preview pass left
            ' pageCount and pageTotal at zero.
            PrintDocument1.Print()
            PrintPreviewControl1.Document = PrintDocument1
        End If
    End Sub
    Private Sub ToolStripButton2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        ' StartPage is zero-based, so 0 is the first page.
        PrintPreviewControl1.StartPage = 0
        DisplayPage = 0
        ToolStripStatusLabel1.Text = "Pagina curentă: 1"
    End Sub
    Private Sub ToolStripButton3_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButton3.Click
        ' Stops at page zero so StartPage never goes negative.
        If DisplayPage <> 0 Then
            DisplayPage -= 1
            PrintPreviewControl1.StartPage = DisplayPage
            ToolStripStatusLabel1.Text = "Pagina curentă: " & CStr(DisplayPage + 1)
        End If
    End Sub

    Private Sub ToolStripButton4_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButton4.Click
        ' nNrOfPages - 1 is the last valid page index; while nNrOfPages is still zero the test is
        ' false and nothing moves.
        If DisplayPage < nNrOfPages - 1 Then
            DisplayPage += 1
            ' StartPage and DisplayPage change together so the label matches the page shown.
            PrintPreviewControl1.StartPage = DisplayPage
            ToolStripStatusLabel1.Text = "Pagina curentă: " & CStr(DisplayPage + 1)
        End If
    End Sub

    Private Sub ToolStripButton5_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButton5.Click
        ' Guarded because nNrOfPages is zero until PrintPage has counted the pages, which would
        ' otherwise give StartPage -1.
        If nNrOfPages > 0 Then
            PrintPreviewControl1.StartPage = nNrOfPages - 1
            DisplayPage = nNrOfPages - 1
            ToolStripStatusLabel1.Text = "Pagina curentă: " & CStr(DisplayPage + 1)
        End If
    End Sub

    Private Sub LătimeaPaginiiToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles LătimeaPaginiiToolStripMenuItem.Click
        ' AutoZoom lets the control choose the scale from its own size; the fixed-zoom items below
        ' set Zoom, which turns AutoZoom off again.
        PrintPreviewControl1.AutoZoom = True
        ToolStripStatusLabel3.Text = "Zoom: Auto"
    End Sub

    Private Sub ToolStripMenuItem6_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem6.Click
        ' Zoom is a scale factor, with 4.0 meaning 400%; the status label text is kept in step by
        ' hand.
        PrintPreviewControl1.Zoom = 4.0F
        ToolStripStatusLabel3.Text = "Zoom: 400%"
    End Sub

    Private Sub ToolStripMenuItem2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem2.Click
        PrintPreviewControl1.Zoom = 2.0F
        ToolStripStatusLabel3.Text = "Zoom: 200%"
    End Sub

    Private Sub ToolStripMenuItem3_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem3.Click
        PrintPreviewControl1.Zoom = 1.0F
        ToolStripStatusLabel3.Text = "Zoom: 100%"
    End Sub

    Private Sub ToolStripMenuItem4_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem4.Click
        PrintPreviewControl1.Zoom = 0.5
        ToolStripStatusLabel3.Text = "Zoom: 50%"
    End Sub

    Private Sub ToolStripMenuItem5_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem5.Click
        PrintPreviewControl1.Zoom = 0.25
        ToolStripStatusLabel3.Text = "Zoom: 25%"
    End Sub

    Private Sub ToolStripButton6_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButton6.Click
        ' Opens the printing topic in the application's compiled HTML help file.
        Help.ShowHelp(Me, "ixmeLia.chm", HelpNavigator.Topic, "Tiparirea.htm")
    End Sub
    Private Sub ToolStripButton7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton7.Click
        ' Closing raises FormClosing, which disposes the form.
        Me.Close()
    End Sub
    ''' <summary>
    ''' Draws one page per call: a title block, a two-level column header and 11 empty row boxes. It
    ''' then fills rows pageCount * 11 to pageCount * 11 + 10 from the grid and sets HasMorePages so
    ''' the print system calls again for the next page.
    ''' </summary>
    Private Sub PrintDocument1_PrintPage(ByVal sender As System.Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument1.PrintPage
        ' The table spans x from 35 to 1035 and y from 35 to 800, which is a 105-unit header plus
        ' 11 rows of 60.
        Dim leftMargin As Single = 35
        Dim topMargin As Single = 35
        Dim yPosition As Integer
        Dim j As Integer
        Dim msgString As String = ""
        ' ctr counts the rows placed on this page after the first one; it is local, so every call
        ' starts at 1.
        Dim ctr As Integer = 1
        Dim fntTitlu As New System.Drawing.Font("Arial", 14, FontStyle.Bold, GraphicsUnit.Point)
        Dim fntFirmaExpert As New System.Drawing.Font("Arial", 11, FontStyle.Bold, GraphicsUnit.Point)
        Dim fntTextAntet As New System.Drawing.Font("Arial", 10, FontStyle.Regular, GraphicsUnit.Point)
        Dim fntTextLinie As New System.Drawing.Font("Arial", 9, FontStyle.Regular, GraphicsUnit.Point)
        Dim fntText As New System.Drawing.Font("Arial", 8, FontStyle.Regular, GraphicsUnit.Point)
        Dim fntTextAntetBold As New System.Drawing.Font("Arial", 8, FontStyle.Bold, GraphicsUnit.Point)

        'Determine the total number of pages
        If pageTotal = 0 Then
            ' Runs only at the start of a run, when pageTotal is zero, so the grid is counted once
            ' rather than on every page.
            linesPerPage = 10
            ' Pages hold linesPerPage + 1 = 11 rows, so 22 rows give Ceiling(22 / 11) = 2 pages
            ' and 23 rows give 3.
            pageTotal = CInt(Math.Ceiling(dbGridView.Rows.Count / (linesPerPage + 1)))
            nNrOfPages = pageTotal
            ToolStripStatusLabel2.Text = "Număr de pagini: " & pageTotal
        End If

        ' Title row: three boxes, 275 + 525 + 200 = 1000 wide and 40 high, for the name read from
        ' settings, the report title and the page number.
        Dim singleCellRectID As New RectangleF(leftMargin, topMargin, 275, 40)
        ' NoClip lets text that overruns its rectangle still be drawn rather than cut off.
        Dim format1 As New StringFormat(StringFormatFlags.NoClip)
        ' The Try covers all the drawing, so the fonts and format are disposed even if a read,
        ' such as a cell value, throws.
        Try
        ' The top-left box shows the value stored under the "Denumire" key of the private settings
        ' file.
        Dim setting As AppSettings = New AppSettings(AppSettings.Config.PrivateFile)

        format1.Alignment = StringAlignment.Center
        ' HotkeyPrefix.None draws an ampersand in grid data as a literal character rather than as
        ' an underline marker.
        format1.HotkeyPrefix = System.Drawing.Text.HotkeyPrefix.None

        e.Graphics.DrawString(setting.GetSetting("Denumire"), fntFirmaExpert, Brushes.Black, singleCellRectID, format1)
        ' Rectangle.Truncate turns the float rectangle into the integer rectangle this
        ' DrawRectangle overload takes, dropping any fractions.
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(singleCellRectID))

        singleCellRectID = New RectangleF(leftMargin + 275, topMargin, 525, 40)
        e.Graphics.FillRectangle(Brushes.LightGray, Rectangle.Truncate(singleCellRectID))
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(singleCellRectID))
        ' Text rectangles start a few units below their box's top edge to push the text down,
        ' since only horizontal alignment is set and text otherwise sits at the top.
        singleCellRectID = New RectangleF(leftMargin + 275, topMargin + 5, 525, 20)
        e.Graphics.DrawString("Rezultate căutare avansată - invoices", fntTitlu, Brushes.Black, singleCellRectID, format1)

        singleCellRectID = New RectangleF(leftMargin + 800, topMargin, 200, 40)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(singleCellRectID))
        singleCellRectID = New RectangleF(leftMargin + 800, topMargin + 10, 200, 20)
        ' Shows pageCount + 1 because pageCount is zero-based; with 23 rows, page index 0 prints
        ' as "Pagina 1 din 3".
        e.Graphics.DrawString("Pagina " & CStr(pageCount + 1) & " din " & CStr(pageTotal), fntTextAntet, Brushes.Black, singleCellRectID, format1)


        ' Grey band 65 high under the title, covering the 20-unit group header row and the 45-unit
        ' column header row.
        singleCellRectID = New RectangleF(leftMargin, topMargin + 40, 1000, 65)
        e.Graphics.FillRectangle(Brushes.LightGray, Rectangle.Truncate(singleCellRectID))
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(singleCellRectID))

        ' Group headers span their columns: 200 over the two invoice columns, 270 = 150 + 120 over
        ' the two buyer columns, and 530 over the five product columns.
        singleCellRectID = New RectangleF(leftMargin, topMargin + 40, 200, 20)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(singleCellRectID))
        singleCellRectID = New RectangleF(leftMargin, topMargin + 42, 200, 15)
        e.Graphics.DrawString("Identificare invoice", fntTextAntetBold, Brushes.Black, singleCellRectID, format1)
        singleCellRectID = New RectangleF(leftMargin + 200, topMargin + 40, 270, 20)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(singleCellRectID))
        singleCellRectID = New RectangleF(leftMargin + 200, topMargin + 42, 270, 15)
        e.Graphics.DrawString("Identificare cumpărător", fntTextAntetBold, Brushes.Black, singleCellRectID, format1)
        singleCellRectID = New RectangleF(leftMargin + 470, topMargin + 40, 530, 20)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(singleCellRectID))
        singleCellRectID = New RectangleF(leftMargin + 470, topMargin + 42, 530, 15)
        e.Graphics.DrawString("Detalii produs/serviciu", fntTextAntetBold, Brushes.Black, singleCellRectID, format1)

        ' Column widths 100, 100, 150, 120, 100, 100, 130, 100 and 100 add up to 1000; the same x
        ' offsets and widths are repeated for the row boxes and for the cell text below, so a
        ' column change must be made in all three places.
        singleCellRectID = New RectangleF(leftMargin, topMargin + 60, 100, 45)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(singleCellRectID))
        singleCellRectID = New RectangleF(leftMargin, topMargin + 65, 100, 30)
        e.Graphics.DrawString("Invoice number", fntTextAntetBold, Brushes.Black, singleCellRectID, format1)
        singleCellRectID = New RectangleF(leftMargin + 100, topMargin + 60, 100, 45)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(singleCellRectID))
        singleCellRectID = New RectangleF(leftMargin + 100, topMargin + 65, 100, 30)
        e.Graphics.DrawString("Invoice date", fntTextAntetBold, Brushes.Black, singleCellRectID, format1)
        singleCellRectID = New RectangleF(leftMargin + 200, topMargin + 60, 150, 45)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(singleCellRectID))
        singleCellRectID = New RectangleF(leftMargin + 200, topMargin + 65, 150, 30)
        e.Graphics.DrawString("Billing name", fntTextAntetBold, Brushes.Black, singleCellRectID, format1)
        singleCellRectID = New RectangleF(leftMargin + 350, topMargin + 60, 120, 45)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(singleCellRectID))
        singleCellRectID = New RectangleF(leftMargin + 350, topMargin + 65, 120, 30)
        e.Graphics.DrawString("Billing address", fntTextAntetBold, Brushes.Black, singleCellRectID, format1)
        singleCellRectID = New RectangleF(leftMargin + 470, topMargin + 60, 100, 45)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(singleCellRectID))
        singleCellRectID = New RectangleF(leftMargin + 470, topMargin + 65, 100, 30)
        e.Graphics.DrawString("Currency", fntTextAntetBold, Brushes.Black, singleCellRectID, format1)
        singleCellRectID = New RectangleF(leftMargin + 570, topMargin + 60, 100, 45)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(singleCellRectID))
        singleCellRectID = New RectangleF(leftMargin + 570, topMargin + 65, 100, 30)
        e.Graphics.DrawString("Quantity", fntTextAntetBold, Brushes.Black, singleCellRectID, format1)
        singleCellRectID = New RectangleF(leftMargin + 670, topMargin + 60, 130, 45)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(singleCellRectID))
        singleCellRectID = New RectangleF(leftMargin + 670, topMargin + 65, 130, 30)
        e.Graphics.DrawString("Description", fntTextAntetBold, Brushes.Black, singleCellRectID, format1)
        singleCellRectID = New RectangleF(leftMargin + 800, topMargin + 60, 100, 45)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(singleCellRectID))
        singleCellRectID = New RectangleF(leftMargin + 800, topMargin + 65, 100, 30)
        e.Graphics.DrawString("Unit price", fntTextAntetBold, Brushes.Black, singleCellRectID, format1)
        singleCellRectID = New RectangleF(leftMargin + 900, topMargin + 60, 100, 45)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(singleCellRectID))
        singleCellRectID = New RectangleF(leftMargin + 900, topMargin + 65, 100, 30)
        e.Graphics.DrawString("Total", fntTextAntetBold, Brushes.Black, singleCellRectID, format1)


        'Draw the empty row grid for this print page.
        For j = 0 To linesPerPage
            'Calculate the top of each row
            yPosition = CInt(topMargin + (j * 60) + 105)
            ' Draws linesPerPage + 1 = 11 row boxes, for j from 0 to 10, each 60 high starting at
            ' y = topMargin + 105 + j * 60, whether or not there is data for them; the last one
            ' starts at 740.
            singleCellRectID = New RectangleF(leftMargin, yPosition, 1000, 60)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(singleCellRectID))
            singleCellRectID = New RectangleF(leftMargin, yPosition, 100, 60)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(singleCellRectID))
            singleCellRectID = New RectangleF(leftMargin + 100, yPosition, 100, 60)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(singleCellRectID))
            singleCellRectID = New RectangleF(leftMargin + 200, yPosition, 150, 60)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(singleCellRectID))
            singleCellRectID = New RectangleF(leftMargin + 350, yPosition, 120, 60)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(singleCellRectID))
            singleCellRectID = New RectangleF(leftMargin + 470, yPosition, 100, 60)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(singleCellRectID))
            singleCellRectID = New RectangleF(leftMargin + 570, yPosition, 100, 60)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(singleCellRectID))
            singleCellRectID = New RectangleF(leftMargin + 670, yPosition, 130, 60)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(singleCellRectID))
            singleCellRectID = New RectangleF(leftMargin + 800, yPosition, 100, 60)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(singleCellRectID))
            singleCellRectID = New RectangleF(leftMargin + 900, yPosition, 100, 60)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(singleCellRectID))
        Next j

        ' True only when this page's first row index, pageCount * 11, equals the row count,
        ' meaning no row is left; with an empty grid this holds on the first call, so one page
        ' with headers and empty boxes is printed.
        If ((pageCount * (linesPerPage + 1)) + ctr) = dbGridView.Rows.Count + 1 Then
            'no more records to print
            'calculate the first row top on the page 
            yPosition = CInt(topMargin + 105)
            'reset pageCount and pageTotal to stop calling PrintPage procedure 
            pageCount = 0
            ' Resetting here and at the other two exits makes the next preview or Print start at
            ' page one and count the pages again.
            pageTotal = 0
            ctr = 1
            e.HasMorePages = False
        Else
            'pagination ongoing . . .
            'calculate the first row top on the page 
            yPosition = CInt(topMargin + 105)
            'print the first entry
            singleCellRectID = New RectangleF(leftMargin, yPosition, 100, 60)
            ' Row pageCount * 11 is the first on the page, for example row 11 on page index 1;
            ' every read calls ToString on Value, so each of the first nine cells must hold a
            ' value.
            msgString = dbGridView.Rows(pageCount * (linesPerPage + 1)).Cells(0).Value.ToString
            e.Graphics.DrawString(msgString, fntText, Brushes.Black, singleCellRectID, format1)
            singleCellRectID = New RectangleF(leftMargin + 100, yPosition, 100, 60)
            msgString = dbGridView.Rows(pageCount * (linesPerPage + 1)).Cells(1).Value.ToString
            e.Graphics.DrawString(msgString, fntText, Brushes.Black, singleCellRectID, format1)
            singleCellRectID = New RectangleF(leftMargin + 200, yPosition, 150, 60)
            msgString = dbGridView.Rows(pageCount * (linesPerPage + 1)).Cells(2).Value.ToString
            e.Graphics.DrawString(msgString, fntText, Brushes.Black, singleCellRectID, format1)
            singleCellRectID = New RectangleF(leftMargin + 350, yPosition, 120, 60)
            msgString = dbGridView.Rows(pageCount * (linesPerPage + 1)).Cells(3).Value.ToString
            e.Graphics.DrawString(msgString, fntText, Brushes.Black, singleCellRectID, format1)
            singleCellRectID = New RectangleF(leftMargin + 470, yPosition, 100, 60)
            msgString = dbGridView.Rows(pageCount * (linesPerPage + 1)).Cells(4).Value.ToString
            e.Graphics.DrawString(msgString, fntText, Brushes.Black, singleCellRectID, format1)
            singleCellRectID = New RectangleF(leftMargin + 570, yPosition, 100, 60)
            msgString = dbGridView.Rows(pageCount * (linesPerPage + 1)).Cells(5).Value.ToString
            e.Graphics.DrawString(msgString, fntText, Brushes.Black, singleCellRectID, format1)
            singleCellRectID = New RectangleF(leftMargin + 670, yPosition, 130, 60)
            msgString = dbGridView.Rows(pageCount * (linesPerPage + 1)).Cells(6).Value.ToString
            e.Graphics.DrawString(msgString, fntText, Brushes.Black, singleCellRectID, format1)
            singleCellRectID = New RectangleF(leftMargin + 800, yPosition, 100, 60)
            msgString = dbGridView.Rows(pageCount * (linesPerPage + 1)).Cells(7).Value.ToString
            e.Graphics.DrawString(msgString, fntText, Brushes.Black, singleCellRectID, format1)
            singleCellRectID = New RectangleF(leftMargin + 900, yPosition, 100, 60)
            msgString = dbGridView.Rows(pageCount * (linesPerPage + 1)).Cells(8).Value.ToString
            e.Graphics.DrawString(msgString, fntText, Brushes.Black, singleCellRectID, format1)

            ' Draws the rows after the first one, at index pageCount * 11 + ctr, for ctr from 1 to
            ' linesPerPage.
            While ctr <= linesPerPage
                ' Ends the page when the next index would equal the row count, meaning the last
                ' row has been drawn. With 23 rows, page index 2 draws row 22 first, then ctr = 1
                ' gives 22 + 1 = 23, so that page holds one row.
                If (pageCount * (linesPerPage + 1) + ctr) = dbGridView.Rows.Count Then
                    'reached last entry
                    'calculate the next row top on the page 
                    yPosition = CInt(topMargin + (ctr * 60) + 105)
                    pageCount = 0
                    pageTotal = 0
                    ctr = 1

                    e.HasMorePages = False ' printing complete 
                    Exit Sub ' done so exit the sub
                End If

                'calculate the next row top on the page 
                yPosition = CInt(topMargin + (ctr * 60) + 105)

                ' Each further row sits 60 units lower: ctr = 1 at topMargin + 165 and ctr = 10 at
                ' topMargin + 705.
                singleCellRectID = New RectangleF(leftMargin, yPosition, 100, 60)
                msgString = dbGridView.Rows(pageCount * (linesPerPage + 1) + ctr).Cells(0).Value.ToString
                e.Graphics.DrawString(msgString, fntText, Brushes.Black, singleCellRectID, format1)
                singleCellRectID = New RectangleF(leftMargin + 100, yPosition, 100, 60)
                msgString = dbGridView.Rows(pageCount * (linesPerPage + 1) + ctr).Cells(1).Value.ToString
                e.Graphics.DrawString(msgString, fntText, Brushes.Black, singleCellRectID, format1)
                singleCellRectID = New RectangleF(leftMargin + 200, yPosition, 150, 60)
                msgString = dbGridView.Rows(pageCount * (linesPerPage + 1) + ctr).Cells(2).Value.ToString
                e.Graphics.DrawString(msgString, fntText, Brushes.Black, singleCellRectID, format1)
                singleCellRectID = New RectangleF(leftMargin + 350, yPosition, 120, 60)
                msgString = dbGridView.Rows(pageCount * (linesPerPage + 1) + ctr).Cells(3).Value.ToString
                e.Graphics.DrawString(msgString, fntText, Brushes.Black, singleCellRectID, format1)
                singleCellRectID = New RectangleF(leftMargin + 470, yPosition, 100, 60)
                msgString = dbGridView.Rows(pageCount * (linesPerPage + 1) + ctr).Cells(4).Value.ToString
                e.Graphics.DrawString(msgString, fntText, Brushes.Black, singleCellRectID, format1)
                singleCellRectID = New RectangleF(leftMargin + 570, yPosition, 100, 60)
                msgString = dbGridView.Rows(pageCount * (linesPerPage + 1) + ctr).Cells(5).Value.ToString
                e.Graphics.DrawString(msgString, fntText, Brushes.Black, singleCellRectID, format1)
                singleCellRectID = New RectangleF(leftMargin + 670, yPosition, 130, 60)
                msgString = dbGridView.Rows(pageCount * (linesPerPage + 1) + ctr).Cells(6).Value.ToString
                e.Graphics.DrawString(msgString, fntText, Brushes.Black, singleCellRectID, format1)
                singleCellRectID = New RectangleF(leftMargin + 800, yPosition, 100, 60)
                msgString = dbGridView.Rows(pageCount * (linesPerPage + 1) + ctr).Cells(7).Value.ToString
                e.Graphics.DrawString(msgString, fntText, Brushes.Black, singleCellRectID, format1)
                singleCellRectID = New RectangleF(leftMargin + 900, yPosition, 100, 60)
                msgString = dbGridView.Rows(pageCount * (linesPerPage + 1) + ctr).Cells(8).Value.ToString
                e.Graphics.DrawString(msgString, fntText, Brushes.Black, singleCellRectID, format1)
                ctr += 1
            End While

            'We exited the loop because we hit page limit.
            'Increment pagecount and determine 
            'if printing is finished. 
            pageCount += 1
            ' Reached when a page is full. With exactly 22 rows, page index 1 fills rows 11 to 21
            ' and pageCount becomes 2, which is not below pageTotal 2, so printing ends without a
            ' blank third page.
            If pageCount < pageTotal Then
                'Print another page
                e.HasMorePages = True
            Else
                'Printing is complete and reset
                'page index and class variable
                'to zero.
                pageCount = 0
                pageTotal = 0
                ctr = 1

                e.HasMorePages = False '   printing complete 
            End If
        End If
        Finally
            ' The fonts and StringFormat are created again on every page call and hold GDI+
            ' resources, so each call releases them here.
            format1.Dispose()
            fntTitlu.Dispose()
            fntFirmaExpert.Dispose()
            fntTextAntet.Dispose()
            fntTextLinie.Dispose()
            fntText.Dispose()
            fntTextAntetBold.Dispose()
        End Try
    End Sub
End Class
