' Shows a landscape print preview of the proforma-invoices-per-buyer report and prints it. The
' rows come straight from the DataGridView of the default
' frmRaportFacturiProformeEmisePerCumparator instance, and the totals from that form's status
' labels, so that form must already hold its data when this one loads. Each preview render or
' print run fires BeginPrint, which zeroes the page counters, and then PrintPage once per page.
' PrintPage works out the page total on its first call, draws a header and a 20-slot table, fills
' the slots from grid rows and adds a totals row after the last data row. The toolbar moves the
' preview's StartPage within the page count that PrintPage last computed, and sets the zoom.
Imports System.Data.SqlClient
Imports System.Drawing.Drawing2D
Imports System.Drawing.Printing

Public Class frmRaportFacturiProformeEmisePerCumparatorTip

    ''' <summary>
    ''' Zero-based index of the page being rendered in the current run; it goes back to 0 in
    ''' BeginPrint and whenever the totals row ends a run.
    ''' </summary>
    Dim pageCount As Integer
    ''' <summary>
    ''' Page count of the current run; 0 means not yet computed, which is the signal PrintPage tests
    ''' on each page.
    ''' </summary>
    Dim pageTotal As Integer
    ''' <summary>
    ''' Zero-based page shown in the preview, kept in step with PrintPreviewControl1.StartPage by
    ''' the navigation buttons.
    ''' </summary>
    Dim DisplayPage As Integer
    ''' <summary>
    ''' Copy of pageTotal that survives the end-of-run reset, so the navigation buttons can still
    ''' use it; stays 0 until PrintPage has run once.
    ''' </summary>
    Dim nNrOfPages As Integer
    ''' <summary>
    ''' Index of the last slot on a page, so each page has linesPerPage + 1 slots; it is 0 until
    ''' PrintPage sets it.
    ''' </summary>
    Private linesPerPage As Integer
    Dim dbGridView As DataGridView

    Private Sub frmRaportFacturiProformeEmisePerCumparatorTip_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        MyBase.Dispose()
    End Sub

    Private Sub frmRaportFacturiProformeEmisePerCumparatorTip_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Holds a reference to the caller's grid rather than a copy, so printing reads whatever
        ' the grid contains at that moment.
        dbGridView = frmRaportFacturiProformeEmisePerCumparator.DataGridView1
        PrintPreviewControl1.Zoom = 1.0
        ToolStripStatusLabel3.Text = "Zoom: 100%"
        ToolStripStatusLabel1.Text = "Pagina curentă: 1"
        PrintDocument1.DefaultPageSettings.Landscape = True
        ' The document name is the page count as text, worked out as in PrintPage: 40 rows plus
        ' the totals row gives Ceiling(41 / 20) = 3, so the name is "3".
        PrintDocument1.DocumentName = CStr(CInt(Math.Ceiling((dbGridView.Rows.Count() + 1) / 20)))
    End Sub

    Private Sub frmRaportFacturiProformeEmisePerCumparatorTip_Resize(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Resize
        ' Each of the three status labels gets 205/640 of the form width; a 640-wide form gives
        ' 205 per label, 615 in all.
        ToolStripStatusLabel1.Width = CInt(Me.Width * 205 / 640)
        ToolStripStatusLabel2.Width = CInt(Me.Width * 205 / 640)
        ToolStripStatusLabel3.Width = CInt(Me.Width * 205 / 640)
    End Sub

    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        'tipăreşte
        PrintDialog1.AllowPrintToFile = False
        ' Only whole-document printing is offered, because PrintPage always starts from the first
        ' page and never looks at a page range.
        PrintDialog1.AllowSelection = False
        PrintDialog1.AllowSomePages = False
        PrintDialog1.Document = PrintDocument1
        If PrintDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
            PrintDocument1.PrinterSettings = PrintDialog1.PrinterSettings
            ' Landscape is set again after the dialog's settings are copied in, so printed pages
            ' keep the orientation the preview uses.
            PrintDocument1.DefaultPageSettings.Landscape = True
            ' previzualizarea (in Mono) lasa documentul legat de controlerul ei; tiparirea trebuie sa mearga la imprimanta
            PrintDocument1.PrintController = New ControlerTiparire()
            ' Print raises BeginPrint and then PrintPage for each page, so the counters start from
            ' zero wherever the preview left them.
            PrintDocument1.Print()
        End If
    End Sub

    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        'prima pagină
        PrintPreviewControl1.StartPage = 0
        ' Resetting DisplayPage too makes the next and previous buttons count from the first page.
        DisplayPage = 0
        ToolStripStatusLabel1.Text = "Pagina curentă: 1"
    End Sub

    Private Sub ToolStripButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton3.Click
        'pagina anterioara
        If DisplayPage <> 0 Then
            DisplayPage -= 1
            PrintPreviewControl1.StartPage = DisplayPage
            ToolStripStatusLabel1.Text = "Pagina curentă: " & DisplayPage + 1
        End If
    End Sub

    Private Sub ToolStripButton4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton4.Click
        'pagina urmatoare
        If DisplayPage < nNrOfPages - 1 Then
            DisplayPage += 1
            PrintPreviewControl1.StartPage = DisplayPage
            ToolStripStatusLabel1.Text = "Pagina curentă: " & DisplayPage + 1
        End If
    End Sub

    Private Sub ToolStripButton5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton5.Click
        'ultima pagina
        PrintPreviewControl1.StartPage = Math.Max(0, nNrOfPages - 1)
        DisplayPage = Math.Max(0, nNrOfPages - 1)
        ToolStripStatusLabel1.Text = "Pagina curentă: " & DisplayPage + 1
    End Sub

    Private Sub LătimeaPaginiiToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LătimeaPaginiiToolStripMenuItem.Click
        ' AutoZoom fits the page to the control; the fixed items below set Zoom directly, where
        ' 1.0 means 100%.
        PrintPreviewControl1.AutoZoom = True
        ToolStripStatusLabel3.Text = "Zoom: Auto"
    End Sub

    Private Sub ToolStripMenuItem6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem6.Click
        PrintPreviewControl1.Zoom = 4.0
        ToolStripStatusLabel3.Text = "Zoom: 400%"
    End Sub

    Private Sub ToolStripMenuItem2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem2.Click
        PrintPreviewControl1.Zoom = 2.0
        ToolStripStatusLabel3.Text = "Zoom: 200%"
    End Sub

    Private Sub ToolStripMenuItem3_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem3.Click
        PrintPreviewControl1.Zoom = 1.0
        ToolStripStatusLabel3.Text = "Zoom: 100%"
    End Sub

    Private Sub ToolStripMenuItem4_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem4.Click
        PrintPreviewControl1.Zoom = 0.5
        ToolStripStatusLabel3.Text = "Zoom: 50%"
    End Sub

    Private Sub ToolStripMenuItem5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem5.Click
        PrintPreviewControl1.Zoom = 0.25
        ToolStripStatusLabel3.Text = "Zoom: 25%"
    End Sub

    Private Sub ToolStripButton6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton6.Click
        Windows.Forms.Help.ShowHelp(Me, "ixmeLia.chm", HelpNavigator.Topic, "Prezentare.htm")
    End Sub

    Private Sub ToolStripButton7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton7.Click
        'închide
        Me.Close()
    End Sub

    Private Sub PrintDocument1_BeginPrint(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintEventArgs) Handles PrintDocument1.BeginPrint
        ' Zeroing both counters makes the next PrintPage call act as the first page and recompute
        ' pageTotal; a preview refresh and a print each start such a run.
        pageCount = 0
        pageTotal = 0
    End Sub

    Private Sub PrintDocument1_PrintPage(ByVal sender As System.Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument1.PrintPage
        ' a and y are the left and top offsets of everything drawn; n is the slot index on the
        ' page, local so it restarts at 1 for each page, since slot 0 is handled on its own.
        Dim a, y As Single
        Dim s As String = ""
        Dim yPos, i As Integer
        Dim n As Integer = 1
        a = 35
        y = 35

        ' Fonts are created for each page and passed to DisposeAll at both exits of this method.
        Dim font1 As New Font("Arial", 14, FontStyle.Bold, GraphicsUnit.Point)
        Dim font2 As New Font("Arial", 11, FontStyle.Bold, GraphicsUnit.Point)
        Dim fontS As New Font("Arial", 10, FontStyle.Regular, GraphicsUnit.Point)
        Dim fontL As New Font("Arial", 9, FontStyle.Regular, GraphicsUnit.Point)
        Dim font3 As New Font("Arial", 9, FontStyle.Bold, GraphicsUnit.Point)

        ' pageTotal is 0 only at the start of a run, so the count is worked out once per run.
        ' Example: 45 rows plus the totals row gives Ceiling(46 / 20) = 3 pages.
        If pageTotal = 0 Then
            ' 19 is the last slot index, so For 0 To linesPerPage gives 20 slots and each page
            ' advances the row index by linesPerPage + 1 = 20.
            linesPerPage = 19
            pageTotal = CInt(Math.Ceiling((dbGridView.Rows.Count + 1) / (linesPerPage + 1)))
            ' Kept apart from pageTotal because pageTotal is cleared at the end of a run, while
            ' the navigation buttons still need the count afterwards.
            nNrOfPages = pageTotal
            ToolStripStatusLabel2.Text = "Număr de pagini: " & pageTotal
        End If

        ' Header band of three boxes 275, 525 and 200 wide and 85 high, spanning the same 1000
        ' units as the table below, from x = 35 to 1035.
        Dim rect1 As New RectangleF(a, y, 275, 85)
        Dim sf1 As New StringFormat(StringFormatFlags.NoClip)
        ' The top-left box shows the "Denumire" value read from the private settings file.
        Dim reader1 As New AppSettings(AppSettings.Config.PrivateFile)

        sf1.Alignment = StringAlignment.Center
        ' HotkeyPrefix None prints any & in the name or titles as written, not as an underline
        ' marker.
        sf1.HotkeyPrefix = System.Drawing.Text.HotkeyPrefix.None

        e.Graphics.DrawString(reader1.GetSetting("Denumire"), font2, Brushes.Black, rect1, sf1)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rect1))

        rect1 = New RectangleF(a + 275, y, 525, 85)
        e.Graphics.FillRectangle(Brushes.LightGray, Rectangle.Truncate(rect1))
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rect1))
        rect1 = New RectangleF(a + 275, y + 5, 525, 80)
        ' The second title line is the caller's window title from its 44th character onward. The
        ' third line is the text of its combo box.
        e.Graphics.DrawString("Raport proforme emise / cumpărător" & Chr(13) & Chr(10) & Mid(frmRaportFacturiProformeEmisePerCumparator.Text, 44, frmRaportFacturiProformeEmisePerCumparator.Text.Length()) & Chr(13) & Chr(10) & frmRaportFacturiProformeEmisePerCumparator.ToolStripComboBox1.Text, font1, Brushes.Black, rect1, sf1)

        rect1 = New RectangleF(a + 800, y, 200, 85)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rect1))
        rect1 = New RectangleF(a + 800, y + 10, 200, 20)
        ' pageCount is zero-based, so the first page reads "Pagina 1 din" followed by the total.
        e.Graphics.DrawString("Pagina " & pageCount + 1 & " din " & pageTotal, fontS, Brushes.Black, rect1, sf1)

        ' Column header strip, 45 high from y + 85; each caption rectangle starts 5 lower than its
        ' box for top padding. Widths 100, 80, 80, 240, 100, 100, 100, 100, 100 add up to 1000,
        ' and the data cells below reuse the same x offsets.
        rect1 = New RectangleF(a, y + 85, 1000, 45)
        e.Graphics.FillRectangle(Brushes.LightGray, Rectangle.Truncate(rect1))
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rect1))

        rect1 = New RectangleF(a, y + 85, 100, 45)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rect1))
        rect1 = New RectangleF(a, y + 90, 100, 40)
        e.Graphics.DrawString("Număr", fontS, Brushes.Black, rect1, sf1)

        rect1 = New RectangleF(a + 100, y + 85, 80, 45)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rect1))
        rect1 = New RectangleF(a + 100, y + 90, 80, 40)
        e.Graphics.DrawString("Data", fontS, Brushes.Black, rect1, sf1)

        rect1 = New RectangleF(a + 180, y + 85, 80, 45)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rect1))
        rect1 = New RectangleF(a + 180, y + 90, 80, 40)
        e.Graphics.DrawString("Data scadentă", fontS, Brushes.Black, rect1, sf1)

        rect1 = New RectangleF(a + 260, y + 85, 240, 45)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rect1))
        rect1 = New RectangleF(a + 260, y + 90, 240, 40)
        e.Graphics.DrawString("Cumpărător", fontS, Brushes.Black, rect1, sf1)

        rect1 = New RectangleF(a + 500, y + 85, 100, 45)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rect1))
        rect1 = New RectangleF(a + 500, y + 90, 100, 40)
        e.Graphics.DrawString("Nr. ordine Reg. Com.", fontS, Brushes.Black, rect1, sf1)

        rect1 = New RectangleF(a + 600, y + 85, 100, 45)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rect1))
        rect1 = New RectangleF(a + 600, y + 90, 100, 40)
        e.Graphics.DrawString("CIF / CUI", fontS, Brushes.Black, rect1, sf1)

        rect1 = New RectangleF(a + 700, y + 85, 100, 45)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rect1))
        rect1 = New RectangleF(a + 700, y + 90, 100, 40)
        e.Graphics.DrawString("Valoare fără TVA", fontS, Brushes.Black, rect1, sf1)

        rect1 = New RectangleF(a + 800, y + 85, 100, 45)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rect1))
        rect1 = New RectangleF(a + 800, y + 90, 100, 40)
        e.Graphics.DrawString("Valoare TVA", fontS, Brushes.Black, rect1, sf1)

        rect1 = New RectangleF(a + 900, y + 85, 100, 45)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rect1))
        rect1 = New RectangleF(a + 900, y + 90, 100, 40)
        e.Graphics.DrawString("Total", fontS, Brushes.Black, rect1, sf1)


        ' The empty 20-row grid is drawn on every page, filled or not: row i starts at y + 130 +
        ' 30·i, so slot 19 ends at 35 + 130 + 600 = 765.
        For i = 0 To linesPerPage

            yPos = CInt(y + (i * 30) + 130)
            rect1 = New RectangleF(a, yPos, 100, 30)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rect1))
            rect1 = New RectangleF(a + 100, yPos, 80, 30)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rect1))
            rect1 = New RectangleF(a + 180, yPos, 80, 30)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rect1))
            rect1 = New RectangleF(a + 260, yPos, 240, 30)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rect1))

            rect1 = New RectangleF(a + 500, yPos, 100, 30)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rect1))

            rect1 = New RectangleF(a + 600, yPos, 100, 30)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rect1))

            rect1 = New RectangleF(a + 700, yPos, 100, 30)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rect1))

            rect1 = New RectangleF(a + 800, yPos, 100, 30)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rect1))

            rect1 = New RectangleF(a + 900, yPos, 100, 30)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rect1))

        Next

        ' True when the data rows ended exactly at the previous page boundary, so the totals take
        ' slot 0 here. Example: 40 rows, page 2: 2·20 + 1 = 41 = 40 + 1. An empty grid also lands
        ' here on page 0 (0 + 1 = 1), giving a single page with only the totals.
        If pageCount * (linesPerPage + 1) + n = dbGridView.Rows.Count + 1 Then
            'vom tipari totalul

            yPos = CInt(y + 130)
            ' Only the "Total:" caption gets its own border; the three values sit in grid cells
            ' already drawn. The sums are copied as text from the caller's status labels 6, 5 and
            ' 2, not recalculated here.
            rect1 = New RectangleF(a + 600, yPos, 100, 30)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rect1))
            e.Graphics.DrawString("Total:", font3, Brushes.Black, rect1, sf1)

            rect1 = New RectangleF(a + 700, yPos, 100, 30)
            e.Graphics.DrawString(frmRaportFacturiProformeEmisePerCumparator.ToolStripStatusLabel6.Text, font3, Brushes.Black, rect1, sf1)

            rect1 = New RectangleF(a + 800, yPos, 100, 30)
            e.Graphics.DrawString(frmRaportFacturiProformeEmisePerCumparator.ToolStripStatusLabel5.Text, font3, Brushes.Black, rect1, sf1)

            rect1 = New RectangleF(a + 900, yPos, 100, 30)
            e.Graphics.DrawString(frmRaportFacturiProformeEmisePerCumparator.ToolStripStatusLabel2.Text, font3, Brushes.Black, rect1, sf1)

            ' Ending the run clears the counters so a later preview or print recomputes the page
            ' count.
            pageCount = 0
            pageTotal = 0
            n = 1
            e.HasMorePages = False
        Else
            'tipărim elementele paginilor

            'primul rind
            yPos = CInt(y + 130)
            rect1 = New RectangleF(a, yPos, 100, 30)
            ' Slot 0 holds row pageCount·20; cells 0 to 8 go to the nine columns in order, from
            ' Număr to Total.
            s = dbGridView.Rows(pageCount * (linesPerPage + 1)).Cells(0).Value.ToString
            e.Graphics.DrawString(s, fontL, Brushes.Black, rect1, sf1)

            rect1 = New RectangleF(a + 100, yPos, 80, 30)
            s = dbGridView.Rows(pageCount * (linesPerPage + 1)).Cells(1).Value.ToString
            e.Graphics.DrawString(s, fontL, Brushes.Black, rect1, sf1)

            rect1 = New RectangleF(a + 180, yPos, 80, 30)
            s = dbGridView.Rows(pageCount * (linesPerPage + 1)).Cells(2).Value.ToString
            e.Graphics.DrawString(s, fontL, Brushes.Black, rect1, sf1)

            rect1 = New RectangleF(a + 260, yPos, 240, 30)
            s = dbGridView.Rows(pageCount * (linesPerPage + 1)).Cells(3).Value.ToString
            e.Graphics.DrawString(s, fontL, Brushes.Black, rect1, sf1)

            rect1 = New RectangleF(a + 500, yPos, 100, 30)
            s = dbGridView.Rows(pageCount * (linesPerPage + 1)).Cells(4).Value.ToString
            e.Graphics.DrawString(s, fontL, Brushes.Black, rect1, sf1)

            rect1 = New RectangleF(a + 600, yPos, 100, 30)
            s = dbGridView.Rows(pageCount * (linesPerPage + 1)).Cells(5).Value.ToString
            e.Graphics.DrawString(s, fontL, Brushes.Black, rect1, sf1)

            rect1 = New RectangleF(a + 700, yPos, 100, 30)
            s = dbGridView.Rows(pageCount * (linesPerPage + 1)).Cells(6).Value.ToString
            e.Graphics.DrawString(s, fontL, Brushes.Black, rect1, sf1)

            rect1 = New RectangleF(a + 800, yPos, 100, 30)
            s = dbGridView.Rows(pageCount * (linesPerPage + 1)).Cells(7).Value.ToString
            e.Graphics.DrawString(s, fontL, Brushes.Black, rect1, sf1)

            rect1 = New RectangleF(a + 900, yPos, 100, 30)
            s = dbGridView.Rows(pageCount * (linesPerPage + 1)).Cells(8).Value.ToString
            e.Graphics.DrawString(s, fontL, Brushes.Black, rect1, sf1)


            ' Fills slots 1 to 19 with rows pageCount·20 + n. When that index equals Rows.Count
            ' the rows are used up and the totals take slot n. Example: 45 rows, page 2: slot 0
            ' holds row 40, slots 1 to 4 hold rows 41 to 44, and at n = 5, 40 + 5 = 45, so the
            ' totals go in slot 5.
            While Not n > linesPerPage  'tipărim alte rânduri
                If pageCount * (linesPerPage + 1) + n = dbGridView.Rows.Count Then
                    'totalul
                    yPos = CInt(y + (n * 30) + 130)
                    rect1 = New RectangleF(a + 600, yPos, 100, 30)
                    e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rect1))
                    e.Graphics.DrawString("Total:", font3, Brushes.Black, rect1, sf1)

                    rect1 = New RectangleF(a + 700, yPos, 100, 30)
                    e.Graphics.DrawString(frmRaportFacturiProformeEmisePerCumparator.ToolStripStatusLabel6.Text, font3, Brushes.Black, rect1, sf1)

                    rect1 = New RectangleF(a + 800, yPos, 100, 30)
                    e.Graphics.DrawString(frmRaportFacturiProformeEmisePerCumparator.ToolStripStatusLabel5.Text, font3, Brushes.Black, rect1, sf1)

                    rect1 = New RectangleF(a + 900, yPos, 100, 30)
                    e.Graphics.DrawString(frmRaportFacturiProformeEmisePerCumparator.ToolStripStatusLabel2.Text, font3, Brushes.Black, rect1, sf1)

                    ' The run ends here, so the counter reset and DisposeAll are repeated before
                    ' Exit Sub, which skips the cleanup at the end of the method.
                    pageCount = 0
                    pageTotal = 0
                    n = 1
                    e.HasMorePages = False
                    DisposeAll(font1, font2, fontS, fontL, font3, sf1)
                    Exit Sub
                Else

                    yPos = CInt(y + (n * 30) + 130)
                    rect1 = New RectangleF(a, yPos, 100, 30)
                    s = dbGridView.Rows(pageCount * (linesPerPage + 1) + n).Cells(0).Value.ToString
                    e.Graphics.DrawString(s, fontL, Brushes.Black, rect1, sf1)

                    rect1 = New RectangleF(a + 100, yPos, 80, 30)
                    s = dbGridView.Rows(pageCount * (linesPerPage + 1) + n).Cells(1).Value.ToString
                    e.Graphics.DrawString(s, fontL, Brushes.Black, rect1, sf1)

                    rect1 = New RectangleF(a + 180, yPos, 80, 30)
                    s = dbGridView.Rows(pageCount * (linesPerPage + 1) + n).Cells(2).Value.ToString
                    e.Graphics.DrawString(s, fontL, Brushes.Black, rect1, sf1)

                    rect1 = New RectangleF(a + 260, yPos, 240, 30)
                    s = dbGridView.Rows(pageCount * (linesPerPage + 1) + n).Cells(3).Value.ToString
                    e.Graphics.DrawString(s, fontL, Brushes.Black, rect1, sf1)

                    rect1 = New RectangleF(a + 500, yPos, 100, 30)
                    s = dbGridView.Rows(pageCount * (linesPerPage + 1) + n).Cells(4).Value.ToString
                    e.Graphics.DrawString(s, fontL, Brushes.Black, rect1, sf1)

                    rect1 = New RectangleF(a + 600, yPos, 100, 30)
                    s = dbGridView.Rows(pageCount * (linesPerPage + 1) + n).Cells(5).Value.ToString
                    e.Graphics.DrawString(s, fontL, Brushes.Black, rect1, sf1)

                    rect1 = New RectangleF(a + 700, yPos, 100, 30)
                    s = dbGridView.Rows(pageCount * (linesPerPage + 1) + n).Cells(6).Value.ToString
                    e.Graphics.DrawString(s, fontL, Brushes.Black, rect1, sf1)

                    rect1 = New RectangleF(a + 800, yPos, 100, 30)
                    s = dbGridView.Rows(pageCount * (linesPerPage + 1) + n).Cells(7).Value.ToString
                    e.Graphics.DrawString(s, fontL, Brushes.Black, rect1, sf1)

                    rect1 = New RectangleF(a + 900, yPos, 100, 30)
                    s = dbGridView.Rows(pageCount * (linesPerPage + 1) + n).Cells(8).Value.ToString
                    e.Graphics.DrawString(s, fontL, Brushes.Black, rect1, sf1)

                End If
                n += 1
            End While
            ' All 20 slots were filled without reaching the end of the rows, so the next page
            ' starts at the next block of 20.
            pageCount += 1
            ' pageTotal is Ceiling((Rows.Count + 1) / 20), counting the totals slot. Once pageCount
            ' reaches it, printing stops.
            If pageCount < pageTotal Then
                e.HasMorePages = True
            Else
                pageCount = 0
                pageTotal = 0
                n = 1
                e.HasMorePages = False
            End If
        End If

        ' Reached after the slot-0 totals branch or after a full page; the slot-n totals path has
        ' already cleaned up and left.
        DisposeAll(font1, font2, fontS, fontL, font3, sf1)
    End Sub

End Class
