''' <summary>
''' Shows a print preview of the rows in DataGridView1 of the default
''' frmSituatieFacturiFurnizorFurnizoriStatus instance and prints them on landscape pages. Each page
''' has eleven row slots, and a totals row taken from that form's status labels goes in the slot
''' after the last data row. PrintDocument1_PrintPage draws one page per call and carries pageCount
''' and pageTotal between calls. pageTotal is worked out on the first page, and both counters are
''' cleared when the last page is drawn and again in BeginPrint. The toolbar buttons move
''' PrintPreviewControl1 between pages through DisplayPage and nNrOfPages, the menu items set its
''' zoom, and the print button sends the same document to a printer chosen in PrintDialog1.
''' </summary>
Public Class frmSituatieFacturiFurnizorFurnizoriStatusTip
    ''' <summary>
    ''' Zero-based index of the page PrintPage is drawing. The first data row on the page is
    ''' pageCount * (linesPerPage + 1), so page 2 starts at row 22.
    ''' </summary>
    Private pageCount As Integer
    ''' <summary>
    ''' Page count for the current run. Zero means it has not been worked out yet, so the first
    ''' PrintPage call of each run computes it.
    ''' </summary>
    Private pageTotal As Integer
    ''' <summary>
    ''' Zero-based page shown in the preview. The status label shows it plus one.
    ''' </summary>
    Private DisplayPage As Integer
    ''' <summary>
    ''' Keeps the page count after a run ends, because pageTotal is reset to 0 then. It stays 0
    ''' until the first page has been rendered, so Next does nothing and Last goes to page 0 until
    ''' then.
    ''' </summary>
    Private nNrOfPages As Integer
    ''' <summary>
    ''' Set to 10 in PrintPage. The row loops run from 0 to linesPerPage, so each page has 11 row
    ''' slots.
    ''' </summary>
    Private linesPerPage As Integer

    ''' <summary>
    ''' Source grid for every page. It is taken from the other form's default instance, so that
    ''' form's rows at print time are what gets printed.
    ''' </summary>
    Private dbGridView As DataGridView

    Private Sub frmSituatieFacturiFurnizorFurnizoriStatusTip_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Disposing here frees the preview control and its document as soon as the form closes.
        Me.Dispose()
    End Sub

    Private Sub frmSituatieFacturiFurnizorFurnizoriStatusTip_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' The grid is read through the default instance, so the list form must already hold its
        ' rows when this form loads.
        dbGridView = frmSituatieFacturiFurnizorFurnizoriStatus.DataGridView1

        ' A zoom of 1 shows the page at 100 percent, which matches the status text set next.
        PrintPreviewControl1.Zoom = 1
        ToolStripStatusLabel3.Text = "Zoom: 100%"
        ToolStripStatusLabel1.Text = "Pagina curentă: 1"
        ' The table is 1000 units wide plus a 35 margin. Landscape is needed for it to fit on the
        ' page in the preview.
        PrintDocument1.DefaultPageSettings.Landscape = True
        ' DocumentName carries a ceil(rows / 10) count, for example "3" for 25 rows. It is the
        ' name the print job shows.
        PrintDocument1.DocumentName = CStr(CInt(Math.Ceiling(dbGridView.Rows.Count / 10)))
    End Sub

    Private Sub frmSituatieFacturiFurnizorFurnizoriStatusTip_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        ' Each of the three labels gets 205/640 of the form width, so together they fill 615/640
        ' of it. For example, a 1280-wide form gives 410 each.
        ToolStripStatusLabel1.Width = Me.Width * 205 / 640
        ToolStripStatusLabel2.Width = Me.Width * 205 / 640
        ToolStripStatusLabel3.Width = Me.Width * 205 / 640
    End Sub

    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        ' The dialog offers no page range or selection, so a print always renders every page from
        ' the first.
        PrintDialog1.AllowPrintToFile = False
        PrintDialog1.AllowSelection = False
        PrintDialog1.AllowSomePages = False
        PrintDialog1.Document = PrintDocument1

        If PrintDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            PrintDocument1.PrinterSettings = PrintDialog1.PrinterSettings
            ' Landscape is set again after the dialog's settings are taken, so the printed pages
            ' keep the layout the drawing code assumes.
            PrintDocument1.DefaultPageSettings.Landscape = True
            ' Print starts a new run from pageCount 0, which relies on the previous run having
            ' ended and reset the counters.
            ' Mono's preview control leaves its own controller on the document, so printing goes
            ' through a standard one and the document is handed back to the preview afterwards.
            PrintDocument1.PrintController = New ControlerTiparire()
            PrintDocument1.Print()
            PrintPreviewControl1.Document = PrintDocument1
        End If
    End Sub

    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        ' Jumps to the first page and keeps DisplayPage in step, so the Previous and Next buttons
        ' count from there.
        PrintPreviewControl1.StartPage = 0
        DisplayPage = 0
        ToolStripStatusLabel1.Text = "Pagina curentă: 1"
    End Sub

    Private Sub ToolStripButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton3.Click
        ' Stops at page 0, so pressing Previous on the first page does nothing.
        If DisplayPage <> 0 Then
            DisplayPage -= 1
            PrintPreviewControl1.StartPage = DisplayPage
            ToolStripStatusLabel1.Text = ("Pagina curentă: " & CStr(DisplayPage + 1))
        End If
    End Sub

    Private Sub ToolStripButton4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton4.Click
        ' The upper limit is nNrOfPages - 1. For example, with 3 pages Next stops at index 2,
        ' which the label shows as page 3.
        If DisplayPage < nNrOfPages - 1 Then
            DisplayPage += 1
            PrintPreviewControl1.StartPage = DisplayPage
            ToolStripStatusLabel1.Text = ("Pagina curentă: " & CStr(DisplayPage + 1))
        End If
    End Sub

    Private Sub ToolStripButton5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton5.Click
        ' Math.Max keeps the index at 0 when nNrOfPages is still 0, before any page has been
        ' rendered.
        PrintPreviewControl1.StartPage = Math.Max(nNrOfPages - 1, 0)
        DisplayPage = Math.Max(nNrOfPages - 1, 0)
        ToolStripStatusLabel1.Text = ("Pagina curentă: " & CStr(DisplayPage + 1))
    End Sub

    Private Sub LătimeaPaginiiToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LătimeaPaginiiToolStripMenuItem.Click
        ' AutoZoom fits the page to the control. The fixed-zoom items below replace it with a set
        ' factor.
        PrintPreviewControl1.AutoZoom = True
        ToolStripStatusLabel3.Text = "Zoom: Auto"

    End Sub

    Private Sub ToolStripMenuItem6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem6.Click
        ' Zoom is a factor, where 4 is 400 percent, and the status label is updated to match.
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
        ' Opens the "Tiparirea.htm" topic of the application's help file.
        Help.ShowHelp(Me, "ixmeLia.chm", HelpNavigator.Topic, "Tiparirea.htm")
    End Sub

    Private Sub ToolStripButton7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton7.Click
        ' Closing runs the FormClosing handler, which disposes the form.
        Me.Close()
    End Sub

    Private Sub PrintDocument1_BeginPrint(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintEventArgs) Handles PrintDocument1.BeginPrint
        ' Each run, whether the preview building its pages or a real print, starts at page index 0
        ' and recomputes the page total on its first page.
        pageCount = 0
        pageTotal = 0
    End Sub

    ' Print page
    Private Sub PrintDocument1_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument1.PrintPage
        Dim leftMargin As Single = 35
        Dim topMargin As Single = 35
        Dim myText As String = ""
        Dim i As Integer
        Dim j As Integer
        Dim z As Integer = 1
        Dim myFontTitle As Font = New Font("Arial", 12, FontStyle.Bold, GraphicsUnit.Point)
        Dim myFontSubTitle As Font = New Font("Arial", 11, FontStyle.Bold, GraphicsUnit.Point)
        Dim myFontHeader As Font = New Font("Arial", 10, FontStyle.Regular, GraphicsUnit.Point)
        Dim myFontSmall As Font = New Font("Arial", 9, FontStyle.Regular, GraphicsUnit.Point)
        Dim myFontTable As Font = New Font("Arial", 8, FontStyle.Regular, GraphicsUnit.Point)
        Dim myFontBoldHeader As Font = New Font("Arial", 8, FontStyle.Bold, GraphicsUnit.Point)

        If pageTotal = 0 Then
            'daca nu ne e transmis nr de pagini,
            'il calculam pe baza nr de linii ce trebuiesc printate!
            linesPerPage = 10
            ' A page holds linesPerPage + 1 rows and the totals row takes one more slot. For
            ' example, 25 rows give 26 / 11 = 2.36, rounded up to 3 pages. An empty grid gives 1.
            pageTotal = CInt(Math.Ceiling(CDbl(dbGridView.Rows.Count + 1) / CDbl(linesPerPage + 1)))
            ' The page count is copied here because pageTotal is cleared at the end of the run,
            ' while the navigation buttons still need it.
            nNrOfPages = pageTotal
            ToolStripStatusLabel2.Text = ("Număr de pagini: " & CStr(pageTotal))
        End If

        ' ANTET

        'casuta cu denumire
        Dim myTextRec As RectangleF = New RectangleF(leftMargin, topMargin, 275, 40)
        ' NoClip lets text draw past its rectangle instead of being cut off at the edge.
        Dim myStringFormat As System.Drawing.StringFormat = New System.Drawing.StringFormat(StringFormatFlags.NoClip)
        Try

        ' Datele Propietarului
        Dim mySettings As New AppSettings(AppSettings.Config.PrivateFile)

        ' Center the string.
        myStringFormat.Alignment = StringAlignment.Center
        ' With no hotkey prefix, an ampersand in the data prints as itself rather than underlining
        ' the next character.
        myStringFormat.HotkeyPrefix = System.Drawing.Text.HotkeyPrefix.None
        ' The name comes from the "Denumire" setting and is drawn centred in the 275 by 40 box at
        ' the top left.
        e.Graphics.DrawString(mySettings.GetSetting("Denumire"), myFontSubTitle, Brushes.Black, myTextRec, myStringFormat)
        ' Truncate turns the float rectangle into the integer one DrawRectangle takes here. All
        ' the coordinates are whole numbers, so nothing is lost.
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(myTextRec))

        'casuta antet lista
        myTextRec = New RectangleF(leftMargin + 275, topMargin, 525, 40)
        ' The grey fill is drawn before the border so the border stays visible on top.
        e.Graphics.FillRectangle(Brushes.LightGray, Rectangle.Truncate(myTextRec))
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(myTextRec))
        myTextRec = New RectangleF(leftMargin + 275, topMargin + 5, 525, 20)
        ' The title box shows the list form's caption, centred in a 20-high band 5 below the top
        ' edge.
        e.Graphics.DrawString(frmSituatieFacturiFurnizorFurnizoriStatus.Text, myFontTitle, Brushes.Black, myTextRec, myStringFormat)

        'casuta pagina
        myTextRec = New RectangleF(leftMargin + 800, topMargin, 200, 40)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(myTextRec))
        myTextRec = New RectangleF(leftMargin + 800, topMargin + 10, 200, 20)
        ' The page number is shown one-based, such as "Pagina 1 din 3" on the first page of a
        ' three-page run.
        e.Graphics.DrawString("Pagina " + CStr(pageCount + 1) + " din " + CStr(pageTotal), myFontHeader, Brushes.Black, myTextRec, myStringFormat)

        'casute Identificare factura/ cumparator/ detalii plata
        myTextRec = New RectangleF(leftMargin, topMargin + 40, 1000, 65)
        ' This grey band runs from y 75 to 140. It holds the 20-high group headers and the 45-high
        ' column headers, so the body starts at topMargin + 105.
        e.Graphics.FillRectangle(Brushes.LightGray, Rectangle.Truncate(myTextRec))
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(myTextRec))

        myTextRec = New RectangleF(leftMargin, topMargin + 40, 250, 20)
        ' The group headers span columns 0 to 3 (width 250), 4 to 6 (width 235) and 7 to 14 (width
        ' 515).
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(myTextRec))
        myTextRec = New RectangleF(leftMargin, topMargin + 42, 250, 15)
        e.Graphics.DrawString("Identificare factură", myFontBoldHeader, Brushes.Black, myTextRec, myStringFormat)

        myTextRec = New RectangleF(leftMargin + 250, topMargin + 40, 235, 20)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(myTextRec))
        myTextRec = New RectangleF(leftMargin + 250, topMargin + 42, 235, 15)
        e.Graphics.DrawString("Identificare cumpărător", myFontBoldHeader, Brushes.Black, myTextRec, myStringFormat)

        myTextRec = New RectangleF(leftMargin + 485, topMargin + 40, 515, 20)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(myTextRec))
        myTextRec = New RectangleF(leftMargin + 485, topMargin + 42, 515, 15)
        e.Graphics.DrawString("Detalii plată", myFontBoldHeader, Brushes.Black, myTextRec, myStringFormat)

        'tabel: header
        myTextRec = New RectangleF(leftMargin, topMargin + 60, 60, 45)
        ' The fifteen column widths add up to 1000. The same x offsets are used again for the
        ' empty frames, the first row and the remaining rows, so a width change must be made in
        ' all four places.
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(myTextRec))
        myTextRec = New RectangleF(leftMargin, topMargin + 65, 60, 30)
        e.Graphics.DrawString("Serie factură", myFontBoldHeader, Brushes.Black, myTextRec, myStringFormat)

        myTextRec = New RectangleF(leftMargin + 60, topMargin + 60, 60, 45)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(myTextRec))
        myTextRec = New RectangleF(leftMargin + 60, topMargin + 65, 60, 30)
        e.Graphics.DrawString("Număr factură", myFontBoldHeader, Brushes.Black, myTextRec, myStringFormat)

        myTextRec = New RectangleF(leftMargin + 120, topMargin + 60, 65, 45)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(myTextRec))
        myTextRec = New RectangleF(leftMargin + 120, topMargin + 65, 65, 30)
        e.Graphics.DrawString("Data factură", myFontBoldHeader, Brushes.Black, myTextRec, myStringFormat)

        myTextRec = New RectangleF(leftMargin + 185, topMargin + 60, 65, 45)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(myTextRec))
        myTextRec = New RectangleF(leftMargin + 185, topMargin + 65, 65, 30)
        e.Graphics.DrawString("Data scadentă", myFontBoldHeader, Brushes.Black, myTextRec, myStringFormat)

        myTextRec = New RectangleF(leftMargin + 250, topMargin + 60, 100, 45)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(myTextRec))
        myTextRec = New RectangleF(leftMargin + 250, topMargin + 65, 100, 30)
        e.Graphics.DrawString("Furnizor", myFontBoldHeader, Brushes.Black, myTextRec, myStringFormat)

        myTextRec = New RectangleF(leftMargin + 350, topMargin + 60, 70, 45)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(myTextRec))
        myTextRec = New RectangleF(leftMargin + 350, topMargin + 65, 70, 30)
        e.Graphics.DrawString("Nr. ordine Reg. Com.", myFontBoldHeader, Brushes.Black, myTextRec, myStringFormat)

        myTextRec = New RectangleF(leftMargin + 420, topMargin + 60, 65, 45)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(myTextRec))
        myTextRec = New RectangleF(leftMargin + 420, topMargin + 65, 65, 30)
        e.Graphics.DrawString("CIF / CNP", myFontBoldHeader, Brushes.Black, myTextRec, myStringFormat)

        myTextRec = New RectangleF(leftMargin + 485, topMargin + 60, 65, 45)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(myTextRec))
        myTextRec = New RectangleF(leftMargin + 485, topMargin + 65, 65, 30)
        e.Graphics.DrawString("Valoare fără TVA", myFontBoldHeader, Brushes.Black, myTextRec, myStringFormat)

        myTextRec = New RectangleF(leftMargin + 550, topMargin + 60, 65, 45)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(myTextRec))
        myTextRec = New RectangleF(leftMargin + 550, topMargin + 65, 65, 30)
        e.Graphics.DrawString("Valoare TVA", myFontBoldHeader, Brushes.Black, myTextRec, myStringFormat)

        myTextRec = New RectangleF(leftMargin + 615, topMargin + 60, 65, 45)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(myTextRec))
        myTextRec = New RectangleF(leftMargin + 615, topMargin + 65, 65, 30)
        e.Graphics.DrawString("Valoare factură", myFontBoldHeader, Brushes.Black, myTextRec, myStringFormat)

        myTextRec = New RectangleF(leftMargin + 680, topMargin + 60, 60, 45)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(myTextRec))
        myTextRec = New RectangleF(leftMargin + 680, topMargin + 65, 60, 30)
        e.Graphics.DrawString("Monedă", myFontBoldHeader, Brushes.Black, myTextRec, myStringFormat)

        myTextRec = New RectangleF(leftMargin + 740, topMargin + 60, 65, 45)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(myTextRec))
        myTextRec = New RectangleF(leftMargin + 740, topMargin + 65, 65, 30)
        e.Graphics.DrawString("Echivalență LEI", myFontBoldHeader, Brushes.Black, myTextRec, myStringFormat)

        myTextRec = New RectangleF(leftMargin + 805, topMargin + 60, 65, 45)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(myTextRec))
        myTextRec = New RectangleF(leftMargin + 805, topMargin + 65, 65, 30)
        e.Graphics.DrawString("Valoare (LEI)", myFontBoldHeader, Brushes.Black, myTextRec, myStringFormat)

        myTextRec = New RectangleF(leftMargin + 870, topMargin + 60, 65, 45)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(myTextRec))
        myTextRec = New RectangleF(leftMargin + 870, topMargin + 65, 65, 30)
        e.Graphics.DrawString("Achitat (LEI)", myFontBoldHeader, Brushes.Black, myTextRec, myStringFormat)

        myTextRec = New RectangleF(leftMargin + 935, topMargin + 60, 65, 45)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(myTextRec))
        myTextRec = New RectangleF(leftMargin + 935, topMargin + 65, 65, 30)
        e.Graphics.DrawString("Rest de plată (LEI)", myFontBoldHeader, Brushes.Black, myTextRec, myStringFormat)
        ' BODY

        ' Print Table Rows:
        For j = 0 To linesPerPage
            'i reprezinta pozitia y curenta!
            i = topMargin + j * 60 + 105

            'coloane
            myTextRec = New RectangleF(leftMargin, i, 1000, 60)
            ' Every page gets 11 empty row frames, each 60 high, from y 140 to 800, whether or not
            ' they hold data. The cell text is drawn into these frames afterwards.
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(myTextRec))

            'coloane
            myTextRec = New RectangleF(leftMargin, i, 60, 60)
            ' These are the same fifteen column offsets and widths as the header, repeated for
            ' each row slot.
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(myTextRec))

            myTextRec = New RectangleF(leftMargin + 60, i, 60, 60)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(myTextRec))

            myTextRec = New RectangleF(leftMargin + 120, i, 65, 60)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(myTextRec))

            myTextRec = New RectangleF(leftMargin + 185, i, 65, 60)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(myTextRec))

            myTextRec = New RectangleF(leftMargin + 250, i, 100, 60)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(myTextRec))

            myTextRec = New RectangleF(leftMargin + 350, i, 70, 60)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(myTextRec))

            myTextRec = New RectangleF(leftMargin + 420, i, 65, 60)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(myTextRec))

            myTextRec = New RectangleF(leftMargin + 485, i, 65, 60)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(myTextRec))

            myTextRec = New RectangleF(leftMargin + 550, i, 65, 60)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(myTextRec))

            myTextRec = New RectangleF(leftMargin + 615, i, 65, 60)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(myTextRec))

            myTextRec = New RectangleF(leftMargin + 680, i, 60, 60)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(myTextRec))

            myTextRec = New RectangleF(leftMargin + 740, i, 65, 60)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(myTextRec))

            myTextRec = New RectangleF(leftMargin + 805, i, 65, 60)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(myTextRec))

            myTextRec = New RectangleF(leftMargin + 870, i, 65, 60)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(myTextRec))

            myTextRec = New RectangleF(leftMargin + 935, i, 65, 60)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(myTextRec))
        Next j

        ' footer
        If (pageCount * (linesPerPage + 1) + z) = (dbGridView.Rows.Count + 1) Then

            ' This branch handles a page that starts right after the last data row, so the totals
            ' go in slot 0. For example, 22 rows give pageTotal 3, and on page 2 the test is 2 *
            ' 11 + 1 = 23 = 22 + 1.
            i = topMargin + 105

            ' The "Total:" label sits in the column at offset 740, to the left of the three
            ' amounts.
            myTextRec = New RectangleF(leftMargin + 740, i, 65, 60)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(myTextRec))
            e.Graphics.DrawString("Total:", myFontBoldHeader, Brushes.Black, myTextRec, myStringFormat)

            myTextRec = New RectangleF(leftMargin + 805, i, 65, 60)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(myTextRec))
            ' The amounts are copied from the list form's status labels 6, 5 and 2, under the
            ' columns at 805, 870 and 935. The printout shows whatever those labels hold at print
            ' time.
            e.Graphics.DrawString(frmSituatieFacturiFurnizorFurnizoriStatus.ToolStripStatusLabel6.Text, myFontBoldHeader, Brushes.Black, myTextRec, myStringFormat)

            myTextRec = New RectangleF(leftMargin + 870, i, 65, 60)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(myTextRec))
            e.Graphics.DrawString(frmSituatieFacturiFurnizorFurnizoriStatus.ToolStripStatusLabel5.Text, myFontBoldHeader, Brushes.Black, myTextRec, myStringFormat)

            myTextRec = New RectangleF(leftMargin + 935, i, 65, 60)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(myTextRec))
            e.Graphics.DrawString(frmSituatieFacturiFurnizorFurnizoriStatus.ToolStripStatusLabel2.Text, myFontBoldHeader, Brushes.Black, myTextRec, myStringFormat)

            ' Clearing the counters ends the run, so the next preview or print recomputes the page
            ' total.
            pageCount = 0
            pageTotal = 0
            z = 1
            e.HasMorePages = False
            ' Exit Sub inside Try still runs the Finally block, so the fonts and format are
            ' disposed on this path too.
            Exit Sub
        End If

        ' Slot 0 is handled apart from the loop so the totals test for this slot can be made
        ' before any row is read.
        i = topMargin + 105

        ' Primul rand

        myTextRec = New RectangleF(leftMargin, i, 60, 60)
        ' Every cell in columns 0 to 14 must hold a value, because ToString is called on it
        ' directly. The row index here is the first row of this page.
        myText = dbGridView.Rows(pageCount * (linesPerPage + 1)).Cells(0).Value.ToString()
        e.Graphics.DrawString(myText, myFontTable, Brushes.Black, myTextRec, myStringFormat)

        myTextRec = New RectangleF(leftMargin + 60, i, 60, 60)
        myText = dbGridView.Rows(pageCount * (linesPerPage + 1)).Cells(1).Value.ToString()
        e.Graphics.DrawString(myText, myFontTable, Brushes.Black, myTextRec, myStringFormat)

        myTextRec = New RectangleF(leftMargin + 120, i, 65, 60)
        myText = dbGridView.Rows(pageCount * (linesPerPage + 1)).Cells(2).Value.ToString()
        e.Graphics.DrawString(myText, myFontTable, Brushes.Black, myTextRec, myStringFormat)

        myTextRec = New RectangleF(leftMargin + 185, i, 65, 60)
        myText = dbGridView.Rows(pageCount * (linesPerPage + 1)).Cells(3).Value.ToString()
        e.Graphics.DrawString(myText, myFontTable, Brushes.Black, myTextRec, myStringFormat)

        myTextRec = New RectangleF(leftMargin + 250, i, 100, 60)
        myText = dbGridView.Rows(pageCount * (linesPerPage + 1)).Cells(4).Value.ToString()
        e.Graphics.DrawString(myText, myFontTable, Brushes.Black, myTextRec, myStringFormat)

        myTextRec = New RectangleF(leftMargin + 350, i, 70, 60)
        myText = dbGridView.Rows(pageCount * (linesPerPage + 1)).Cells(5).Value.ToString()
        e.Graphics.DrawString(myText, myFontTable, Brushes.Black, myTextRec, myStringFormat)

        myTextRec = New RectangleF(leftMargin + 420, i, 65, 60)
        myText = dbGridView.Rows(pageCount * (linesPerPage + 1)).Cells(6).Value.ToString()
        e.Graphics.DrawString(myText, myFontTable, Brushes.Black, myTextRec, myStringFormat)

        myTextRec = New RectangleF(leftMargin + 485, i, 65, 60)
        myText = dbGridView.Rows(pageCount * (linesPerPage + 1)).Cells(7).Value.ToString()
        e.Graphics.DrawString(myText, myFontTable, Brushes.Black, myTextRec, myStringFormat)

        myTextRec = New RectangleF(leftMargin + 550, i, 65, 60)
        myText = dbGridView.Rows(pageCount * (linesPerPage + 1)).Cells(8).Value.ToString()
        e.Graphics.DrawString(myText, myFontTable, Brushes.Black, myTextRec, myStringFormat)

        myTextRec = New RectangleF(leftMargin + 615, i, 65, 60)
        myText = dbGridView.Rows(pageCount * (linesPerPage + 1)).Cells(9).Value.ToString()
        e.Graphics.DrawString(myText, myFontTable, Brushes.Black, myTextRec, myStringFormat)

        myTextRec = New RectangleF(leftMargin + 680, i, 60, 60)
        myText = dbGridView.Rows(pageCount * (linesPerPage + 1)).Cells(10).Value.ToString()
        e.Graphics.DrawString(myText, myFontTable, Brushes.Black, myTextRec, myStringFormat)

        myTextRec = New RectangleF(leftMargin + 740, i, 65, 60)
        myText = dbGridView.Rows(pageCount * (linesPerPage + 1)).Cells(11).Value.ToString()
        e.Graphics.DrawString(myText, myFontTable, Brushes.Black, myTextRec, myStringFormat)

        myTextRec = New RectangleF(leftMargin + 805, i, 65, 60)
        myText = dbGridView.Rows(pageCount * (linesPerPage + 1)).Cells(12).Value.ToString()
        e.Graphics.DrawString(myText, myFontTable, Brushes.Black, myTextRec, myStringFormat)

        myTextRec = New RectangleF(leftMargin + 870, i, 65, 60)
        myText = dbGridView.Rows(pageCount * (linesPerPage + 1)).Cells(13).Value.ToString()
        e.Graphics.DrawString(myText, myFontTable, Brushes.Black, myTextRec, myStringFormat)

        myTextRec = New RectangleF(leftMargin + 935, i, 65, 60)
        myText = dbGridView.Rows(pageCount * (linesPerPage + 1)).Cells(14).Value.ToString()
        e.Graphics.DrawString(myText, myFontTable, Brushes.Black, myTextRec, myStringFormat)


        ' restul de randuri
        While z <= linesPerPage

            ' The totals go in slot z once the next row index equals the row count. For example,
            ' 25 rows on page 2 print rows 22 to 24 in slots 0 to 2, and the totals land in slot
            ' 3.
            If (pageCount * (linesPerPage + 1) + z) = dbGridView.Rows.Count Then
                ' The y position for slot z is 140 + z * 60, the same as the frame drawn for that
                ' slot.
                i = topMargin + z * 60 + 105

                myTextRec = New RectangleF(leftMargin + 740, i, 65, 60)
                e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(myTextRec))
                e.Graphics.DrawString("Total:", myFontBoldHeader, Brushes.Black, myTextRec, myStringFormat)

                myTextRec = New RectangleF(leftMargin + 805, i, 65, 60)
                e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(myTextRec))
                e.Graphics.DrawString(frmSituatieFacturiFurnizorFurnizoriStatus.ToolStripStatusLabel6.Text, myFontBoldHeader, Brushes.Black, myTextRec, myStringFormat)

                myTextRec = New RectangleF(leftMargin + 870, i, 65, 60)
                e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(myTextRec))
                e.Graphics.DrawString(frmSituatieFacturiFurnizorFurnizoriStatus.ToolStripStatusLabel5.Text, myFontBoldHeader, Brushes.Black, myTextRec, myStringFormat)

                myTextRec = New RectangleF(leftMargin + 935, i, 65, 60)
                e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(myTextRec))
                e.Graphics.DrawString(frmSituatieFacturiFurnizorFurnizoriStatus.ToolStripStatusLabel2.Text, myFontBoldHeader, Brushes.Black, myTextRec, myStringFormat)

                ' The same reset as the first-slot case ends the run once the totals are drawn.
                pageCount = 0
                pageTotal = 0
                z = 1
                e.HasMorePages = False
                Exit Sub
            End If

            'i reprezinta pozitia y curenta!
            i = topMargin + z * 60 + 105

            'coloane
            myTextRec = New RectangleF(leftMargin, i, 60, 60)
            ' The row index is the page's first row plus the slot number. For example, page 1,
            ' slot 3 reads row 14.
            myText = dbGridView.Rows(pageCount * (linesPerPage + 1) + z).Cells(0).Value.ToString()
            e.Graphics.DrawString(myText, myFontTable, Brushes.Black, myTextRec, myStringFormat)

            myTextRec = New RectangleF(leftMargin + 60, i, 60, 60)
            myText = dbGridView.Rows(pageCount * (linesPerPage + 1) + z).Cells(1).Value.ToString()
            e.Graphics.DrawString(myText, myFontTable, Brushes.Black, myTextRec, myStringFormat)

            myTextRec = New RectangleF(leftMargin + 120, i, 65, 60)
            myText = dbGridView.Rows(pageCount * (linesPerPage + 1) + z).Cells(2).Value.ToString()
            e.Graphics.DrawString(myText, myFontTable, Brushes.Black, myTextRec, myStringFormat)

            myTextRec = New RectangleF(leftMargin + 185, i, 65, 60)
            myText = dbGridView.Rows(pageCount * (linesPerPage + 1) + z).Cells(3).Value.ToString()
            e.Graphics.DrawString(myText, myFontTable, Brushes.Black, myTextRec, myStringFormat)

            myTextRec = New RectangleF(leftMargin + 250, i, 100, 60)
            myText = dbGridView.Rows(pageCount * (linesPerPage + 1) + z).Cells(4).Value.ToString()
            e.Graphics.DrawString(myText, myFontTable, Brushes.Black, myTextRec, myStringFormat)

            myTextRec = New RectangleF(leftMargin + 350, i, 70, 60)
            myText = dbGridView.Rows(pageCount * (linesPerPage + 1) + z).Cells(5).Value.ToString()
            e.Graphics.DrawString(myText, myFontTable, Brushes.Black, myTextRec, myStringFormat)

            myTextRec = New RectangleF(leftMargin + 420, i, 65, 60)
            myText = dbGridView.Rows(pageCount * (linesPerPage + 1) + z).Cells(6).Value.ToString()
            e.Graphics.DrawString(myText, myFontTable, Brushes.Black, myTextRec, myStringFormat)

            myTextRec = New RectangleF(leftMargin + 485, i, 65, 60)
            myText = dbGridView.Rows(pageCount * (linesPerPage + 1) + z).Cells(7).Value.ToString()
            e.Graphics.DrawString(myText, myFontTable, Brushes.Black, myTextRec, myStringFormat)

            myTextRec = New RectangleF(leftMargin + 550, i, 65, 60)
            myText = dbGridView.Rows(pageCount * (linesPerPage + 1) + z).Cells(8).Value.ToString()
            e.Graphics.DrawString(myText, myFontTable, Brushes.Black, myTextRec, myStringFormat)

            myTextRec = New RectangleF(leftMargin + 615, i, 65, 60)
            myText = dbGridView.Rows(pageCount * (linesPerPage + 1) + z).Cells(9).Value.ToString()
            e.Graphics.DrawString(myText, myFontTable, Brushes.Black, myTextRec, myStringFormat)

            myTextRec = New RectangleF(leftMargin + 680, i, 60, 60)
            myText = dbGridView.Rows(pageCount * (linesPerPage + 1) + z).Cells(10).Value.ToString()
            e.Graphics.DrawString(myText, myFontTable, Brushes.Black, myTextRec, myStringFormat)

            myTextRec = New RectangleF(leftMargin + 740, i, 65, 60)
            myText = dbGridView.Rows(pageCount * (linesPerPage + 1) + z).Cells(11).Value.ToString()
            e.Graphics.DrawString(myText, myFontTable, Brushes.Black, myTextRec, myStringFormat)

            myTextRec = New RectangleF(leftMargin + 805, i, 65, 60)
            myText = dbGridView.Rows(pageCount * (linesPerPage + 1) + z).Cells(12).Value.ToString()
            e.Graphics.DrawString(myText, myFontTable, Brushes.Black, myTextRec, myStringFormat)

            myTextRec = New RectangleF(leftMargin + 870, i, 65, 60)
            myText = dbGridView.Rows(pageCount * (linesPerPage + 1) + z).Cells(13).Value.ToString()
            e.Graphics.DrawString(myText, myFontTable, Brushes.Black, myTextRec, myStringFormat)

            myTextRec = New RectangleF(leftMargin + 935, i, 65, 60)
            myText = dbGridView.Rows(pageCount * (linesPerPage + 1) + z).Cells(14).Value.ToString()
            e.Graphics.DrawString(myText, myFontTable, Brushes.Black, myTextRec, myStringFormat)
            ' The loop stops after slot 10, so a full page holds 11 rows.
            z += 1
        End While

        ' This is reached only when all 11 slots held data rows, so the totals, or more rows,
        ' follow on the next page.
        pageCount += 1
        ' When this was the last page, the counters are cleared as in the totals branches, so the
        ' next run starts fresh.
        If pageCount < pageTotal Then
            e.HasMorePages = True
        Else
            pageCount = 0
            pageTotal = 0
            z = 1
            e.HasMorePages = False
        End If
        Finally
            ' The Finally block runs on every exit path and disposes the fonts and string format
            ' created for this page.
            myFontTitle.Dispose()
            myFontSubTitle.Dispose()
            myFontHeader.Dispose()
            myFontSmall.Dispose()
            myFontTable.Dispose()
            myFontBoldHeader.Dispose()
            myStringFormat.Dispose()
        End Try
    End Sub
    
End Class
