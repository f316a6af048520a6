' Builds a print preview of the report grid held by frmRaportFacturiAnulatePerCumparator and
' prints it in landscape on a printer the user chooses. Load takes a reference to that form's
' grid. PrintPage then draws each page: a header with the company name, the report title and the
' page number, a header row for ten columns, and twenty 30-unit slots filled with grid rows,
' ending with a totals line read from the other form's status labels. BeginPrint and the last page
' of PrintPage both reset the page counters, so each preview or print run starts again at page
' one. The page count found on the first page is kept in nNrOfPages, which the first, previous,
' next and last buttons use to move the preview and update the page label.
Imports System.Drawing.Printing
Public Class frmRaportFacturiAnulatePerCumparatorTip
    ''' <summary>
    ''' Zero-based index of the page being drawn in the current run; it is advanced after each full
    ''' page and set back to 0 when the run ends.
    ''' </summary>
    Dim pageCount As Integer
    ''' <summary>
    ''' Page count of the current run; 0 means it has not been computed yet, which is how PrintPage
    ''' recognises its first page.
    ''' </summary>
    Dim pageTotal As Integer
    ''' <summary>
    ''' Zero-based page shown first in the preview; the status label shows this value plus one.
    ''' </summary>
    Dim DisplayPage As Integer
    ''' <summary>
    ''' Copy of pageTotal that survives the reset at the end of a run, so the navigation buttons
    ''' still know the page count; it stays 0 until a page has been laid out.
    ''' </summary>
    Dim nNrOfPages As Integer
    ''' <summary>
    ''' Index of the last row slot rather than a count: slots 0 to 19 give 20 lines per page, hence
    ''' the recurring linesPerPage + 1.
    ''' </summary>
    Dim linesPerPage As Integer
    ''' <summary>
    ''' Grid of the report form, read directly for cell values; its row count drives the pagination.
    ''' </summary>
    Dim dbGridView As DataGridView
    ''' <summary>
    ''' The form disposes itself as soon as closing starts, including when the close button calls
    ''' Close.
    ''' </summary>
    Private Sub frmRaportFacturiAnulatePerCumparatorTip_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Me.Dispose()
        Return
    End Sub

    Private Sub frmRaportFacturiAnulatePerCumparatorTip_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Uses the report form's default instance, so that form must already hold the rows to
        ' print when this form loads.
        dbGridView = frmRaportFacturiAnulatePerCumparator.DataGridView1
        ' A zoom of 1 is 100%, which matches the label text set next.
        PrintPreviewControl1.Zoom = 1
        ToolStripStatusLabel3.Text = "Zoom: 100%"
        ToolStripStatusLabel1.Text = "Pagina curentă: 1"
        ' Preview and print both use landscape, since the layout is 1035 units wide in hundredths
        ' of an inch.
        PrintDocument1.DefaultPageSettings.Landscape = True
        ' The document name is the row count plus the totals slot divided by 20, rounded up, as
        ' text: 45 rows give "3".
        PrintDocument1.DocumentName = CStr(CInt(Math.Ceiling((dbGridView.Rows.Count + 1) / 20)))

    End Sub

    Private Sub frmRaportFacturiAnulatePerCumparatorTip_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        ' Each of the three labels gets 205/640 of the form width, 615/640 in all; a form 800 wide
        ' gives 256.25, which is stored as the integer width 256.
        ToolStripStatusLabel1.Width = (Me.Width * 205) / 640
        ToolStripStatusLabel2.Width = (Me.Width * 205) / 640
        ToolStripStatusLabel3.Width = (Me.Width * 205) / 640
    End Sub

    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        ' Print to file, selection and page ranges are turned off; PrintPage has no notion of a
        ' range and always starts from the first page.
        Me.PrintDialog1.AllowPrintToFile = False
        Me.PrintDialog1.AllowSelection = False
        Me.PrintDialog1.AllowSomePages = False
        Me.PrintDialog1.Document = PrintDocument1

        If (Me.PrintDialog1.ShowDialog() = Windows.Forms.DialogResult.OK) Then
            ' The chosen printer's settings are applied first, and landscape is then set again so
            ' the printed layout matches the preview.
            PrintDocument1.PrinterSettings = PrintDialog1.PrinterSettings
            PrintDocument1.DefaultPageSettings.Landscape = True
            ' previzualizarea (in Mono) lasa documentul legat de controlerul ei; tiparirea trebuie sa mearga la imprimanta
            PrintDocument1.PrintController = New ControlerTiparire()
            ' Print raises BeginPrint, which resets the counters, and then raises PrintPage once
            ' per page until HasMorePages is false.
            PrintDocument1.Print()

        End If

    End Sub

    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click

        ' Jumps back to the first page, index 0.
        PrintPreviewControl1.StartPage = 0
        DisplayPage = 0
        ToolStripStatusLabel1.Text = "Pagina curentă: 1"
    End Sub

    Private Sub ToolStripButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton3.Click
        ' Moving back stops at page index 0.
        If DisplayPage <> 0 Then
            DisplayPage -= 1

            PrintPreviewControl1.StartPage = DisplayPage

            ' & binds more loosely than +, so the number is added before the text is joined:
            ' DisplayPage 2 shows "Pagina curentă: 3".
            ToolStripStatusLabel1.Text = "Pagina curentă: " & DisplayPage + 1

        End If

    End Sub

    Private Sub ToolStripButton4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton4.Click
        ' Moving forward stops at the last page; while nNrOfPages is still 0 the test is 0 < -1,
        ' so nothing moves.
        If DisplayPage < nNrOfPages - 1 Then
            DisplayPage += 1

            PrintPreviewControl1.StartPage = DisplayPage

            ToolStripStatusLabel1.Text = "Pagina curentă: " & DisplayPage + 1

        End If

    End Sub

    Private Sub ToolStripButton5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton5.Click
        ' Math.Max keeps the index at 0 when no page count is known yet, instead of going to -1.
        PrintPreviewControl1.StartPage = Math.Max(nNrOfPages - 1, 0)

        DisplayPage = Math.Max(nNrOfPages - 1, 0)

        ToolStripStatusLabel1.Text = "Pagina curentă: " & DisplayPage + 1

    End Sub

    Private Sub LătimeaPaginiiToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LătimeaPaginiiToolStripMenuItem.Click

        ' With AutoZoom the control scales the page to fit its own size, so the label shows "Auto"
        ' instead of a percentage.
        PrintPreviewControl1.AutoZoom = True

        ToolStripStatusLabel3.Text = "Zoom: Auto"

    End Sub

    Private Sub ToolStripMenuItem6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem6.Click

        ' Setting Zoom switches AutoZoom off, so each fixed zoom item also leaves the automatic
        ' mode; 4 means 400%.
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

    Private Sub ToolStripButton6_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButton6.Click
        ' Opens the named topic of the compiled help file, with this form as its owner.
        Help.ShowHelp(Me, "ixmeLia.chm", HelpNavigator.Topic, "Prezentare.htm")

    End Sub

    Private Sub ToolStripButton7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton7.Click
        Me.Close()
    End Sub

    Private Sub PrintDocument1_BeginPrint(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintEventArgs) Handles PrintDocument1.BeginPrint
        ' Runs before the first PrintPage of every preview or print run; clearing pageTotal makes
        ' PrintPage compute the page count again.
        pageCount = 0
        pageTotal = 0
    End Sub

    Private Sub PrintDocument1_PrintPage(ByVal sender As System.Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument1.PrintPage
        ' printing positions
        Dim x As Single = 35
        ' Coordinates are in hundredths of an inch, the default unit of the print graphics, so 35
        ' is the left and top margin.
        Dim y As Single = 35
        Dim cellText As String = ""
        Dim i As Integer
        Dim j As Integer
        ' Slot on the current page for the rows after the first, running from 1 to 19; slot 0 is
        ' handled before the loop.
        Dim nrCrtField As Integer = 1

        ' The title uses 14 pt bold, the company name 11 pt bold, the headers and page number 10
        ' pt, the cells 9 pt and the totals 9 pt bold.
        Dim font16bold As New Font("Arial", 14, FontStyle.Bold, GraphicsUnit.Point)
        Dim font13bold As New Font("Arial", 11, FontStyle.Bold, GraphicsUnit.Point)
        Dim font12normal As New Font("Arial", 10, FontStyle.Regular, _
       GraphicsUnit.Point)
        Dim font10norm As New Font("Arial", 9, FontStyle.Regular, GraphicsUnit.Point)
        Dim font10bold As New Font("Arial", 9, FontStyle.Bold, GraphicsUnit.Point)

        If pageTotal = 0 Then
            ' Twenty slots per page, indexed 0 to 19.
            linesPerPage = 19
            ' 45 rows give 45 \ 20 + 1 = 3 pages, counting the totals line. This runs once per
            ' print run, because pageTotal is 0 only on the first page.
            pageTotal = dbGridView.Rows.Count \ (linesPerPage + 1) + 1

            ' Copied for the navigation buttons, because pageTotal is cleared on the last page of
            ' a run.
            nNrOfPages = pageTotal
            ToolStripStatusLabel2.Text = "Număr de pagini: " & pageTotal

        End If
        Dim rectf As RectangleF
        ' Top-left header box, 275 by 85, holding the company name.
        rectf = New RectangleF(x, y, 275, 85)

        ' NoClip lets text that does not fit overflow its rectangle instead of being cut off;
        ' HotkeyPrefix None prints "&" as a literal character.
        Dim format As StringFormat = New StringFormat(StringFormatFlags.NoClip)

        ' The company name is the "Denumire" value read through AppSettings.
        Dim settings As New AppSettings(AppSettings.Config.PrivateFile)
        format.Alignment = StringAlignment.Center
        format.HotkeyPrefix = System.Drawing.Text.HotkeyPrefix.None
        e.Graphics.DrawString(settings.GetSetting("Denumire"), font13bold, Brushes.Black, _
            rectf, format)
        ' DrawRectangle takes a Rectangle, not a RectangleF, so each box is truncated; every
        ' coordinate here is a whole number, so nothing is lost.
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rectf))

        ' Middle header box, 525 wide with a gray fill; the title text is drawn 5 units lower so
        ' it clears the top border.
        rectf = New RectangleF(x + 275, y, 525, 85)
        e.Graphics.FillRectangle(Brushes.LightGray, Rectangle.Truncate(rectf))

        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rectf))
        rectf = New RectangleF(x + 275, y + 5, 525, 80)

        ' Mid is 1-based, so the report screen's caption is used from the 37th character on. A
        ' shorter caption yields an empty line.
        e.Graphics.DrawString("Raport facturi anulate / cumpărător" + vbNewLine + Mid(frmRaportFacturiAnulatePerCumparator.Text, 37, frmRaportFacturiAnulatePerCumparator.Text.Length) + vbNewLine + frmRaportFacturiAnulatePerCumparator.ToolStripComboBox1.Text, font16bold, Brushes.Black, rectf, format)

        ' Right header box, 200 wide, with the page number 10 units below its top.
        rectf = New RectangleF(x + 800, y, 200, 85)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rectf))
        rectf = New RectangleF(x + 800, y + 10, 200, 20)

        ' pageCount is zero-based, so the second of three pages reads "Pagina 2 din 3".
        e.Graphics.DrawString("Pagina " & (pageCount + 1) & " din " & pageTotal, font12normal, Brushes.Black, rectf, format)

        ' Column header band 45 high at y + 85 across the full 1000 units; the ten column widths
        ' 100, 100, 80, 80, 140 and five times 100 add up to 1000, and each label is drawn 5 units
        ' lower.
        rectf = New RectangleF(x, (y + 85), 1000, 45)
        e.Graphics.FillRectangle(Brushes.LightGray, Rectangle.Truncate(rectf))
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rectf))
        rectf = New RectangleF(x, (y + 85), 100, 45)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rectf))
        rectf = New RectangleF(x, (y + 90), 100, 40)
        e.Graphics.DrawString("Serie", font12normal, Brushes.Black, rectf, format)
        rectf = New RectangleF((x + 100), (y + 85), 100, 45)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rectf))
        rectf = New RectangleF((x + 100), (y + 90), 100, 40)
        e.Graphics.DrawString("Număr", font12normal, Brushes.Black, rectf, format)
        rectf = New RectangleF((x + 200), (y + 85), 80, 45)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rectf))
        rectf = New RectangleF((x + 200), (y + 90), 80, 40)
        e.Graphics.DrawString("Data", font12normal, Brushes.Black, rectf, format)
        rectf = New RectangleF((x + 280), (y + 85), 80, 45)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rectf))
        rectf = New RectangleF((x + 280), (y + 90), 80, 40)
        e.Graphics.DrawString("Data scadentă", font12normal, Brushes.Black, rectf, format)
        rectf = New RectangleF((x + 360), (y + 85), 140, 45)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rectf))
        rectf = New RectangleF((x + 360), (y + 90), 140, 40)
        e.Graphics.DrawString("Cumpărător", font12normal, Brushes.Black, rectf, format)
        rectf = New RectangleF((x + 500), (y + 85), 100, 45)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rectf))
        rectf = New RectangleF((x + 500), (y + 90), 100, 40)
        e.Graphics.DrawString("Nr. ordine Reg. Com.", font12normal, Brushes.Black, rectf, format)
        rectf = New RectangleF((x + 600), (y + 85), 100, 45)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rectf))
        rectf = New RectangleF((x + 600), (y + 90), 100, 40)
        e.Graphics.DrawString("CIF / CUI", font12normal, Brushes.Black, rectf, format)
        rectf = New RectangleF((x + 700), (y + 85), 100, 45)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rectf))
        rectf = New RectangleF((x + 700), (y + 90), 100, 40)
        e.Graphics.DrawString("Valoare fără TVA", font12normal, Brushes.Black, rectf, format)
        rectf = New RectangleF((x + 800), (y + 85), 100, 45)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rectf))
        rectf = New RectangleF((x + 800), (y + 90), 100, 40)
        e.Graphics.DrawString("Valoare TVA", font12normal, Brushes.Black, rectf, format)

        rectf = New RectangleF((x + 900), (y + 85), 100, 45)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rectf))
        rectf = New RectangleF((x + 900), (y + 90), 100, 40)
        e.Graphics.DrawString("Total", font12normal, Brushes.Black, rectf, format)


        ' Draws empty 30-high boxes for all 20 slots, from y + 130 = 165 down to 765, so a short
        ' last page still shows a full grid.
        For j = 0 To linesPerPage
            i = y + (j * 30) + 130
            rectf = New RectangleF(x, i, 100, 30)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rectf))
            rectf = New RectangleF(x + 100, i, 100, 30)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rectf))
            rectf = New RectangleF(x + 200, i, 80, 30)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rectf))
            rectf = New RectangleF(x + 280, i, 80, 30)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rectf))
            rectf = New RectangleF(x + 360, i, 140, 30)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rectf))
            rectf = New RectangleF(x + 500, i, 100, 30)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rectf))
            rectf = New RectangleF(x + 600, i, 100, 30)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rectf))
            rectf = New RectangleF(x + 700, i, 100, 30)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rectf))
            rectf = New RectangleF(x + 800, i, 100, 30)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rectf))
            rectf = New RectangleF(x + 900, i, 100, 30)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rectf))
        Next
        ' pageCount * 20 + 1 equals Rows.Count + 1 only when pageCount * 20 equals the row count,
        ' so no rows are left and the totals take slot 0. With 40 rows, pageTotal is 40 \ 20 + 1 =
        ' 3 and the third page holds only the totals; with no rows, the single page does.
        If pageCount * (linesPerPage + 1) + nrCrtField = dbGridView.Rows.Count + 1 Then
            i = y + 130
            rectf = New RectangleF(x + 600, i, 100, 30)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rectf))
            e.Graphics.DrawString("Total:", font10bold, Brushes.Black, rectf, format)
            rectf = New RectangleF(x + 700, i, 100, 30)

            ' The values come from the report form's status labels 6, 5 and 2 and fall under
            ' "Valoare fără TVA", "Valoare TVA" and "Total"; the "Total:" caption sits in the CIF
            ' / CUI column.
            e.Graphics.DrawString(frmRaportFacturiAnulatePerCumparator.ToolStripStatusLabel6.Text, font10bold, Brushes.Black, rectf, format)

            rectf = New RectangleF(x + 800, i, 100, 30)
            e.Graphics.DrawString(frmRaportFacturiAnulatePerCumparator.ToolStripStatusLabel5.Text, font10bold, Brushes.Black, rectf, format)

            rectf = New RectangleF(x + 900, i, 100, 30)
            e.Graphics.DrawString(frmRaportFacturiAnulatePerCumparator.ToolStripStatusLabel2.Text, font10bold, Brushes.Black, rectf, format)

            ' Resets the counters so the next run, such as a print after the preview, starts from
            ' page one.
            pageCount = 0
            pageTotal = 0
            nrCrtField = 1
            e.HasMorePages = False

        Else

            i = y + 130
            rectf = New RectangleF(x, i, 100, 30)
            ' Slot 0 takes row pageCount * 20, the first row of this page; cells 0 to 9 are read
            ' by position, so the grid's column order must match the printed headers.
            cellText = dbGridView.Rows(pageCount * (linesPerPage + 1)).Cells(0).Value.ToString()
            e.Graphics.DrawString(cellText, font10norm, Brushes.Black, rectf, format)
            rectf = New RectangleF(x + 100, i, 100, 30)
            cellText = dbGridView.Rows(pageCount * (linesPerPage + 1)).Cells(1).Value.ToString()
            e.Graphics.DrawString(cellText, font10norm, Brushes.Black, rectf, format)
            rectf = New RectangleF(x + 200, i, 80, 30)
            cellText = dbGridView.Rows(pageCount * (linesPerPage + 1)).Cells(2).Value.ToString()
            e.Graphics.DrawString(cellText, font10norm, Brushes.Black, rectf, format)
            rectf = New RectangleF(x + 280, i, 80, 30)
            cellText = dbGridView.Rows(pageCount * (linesPerPage + 1)).Cells(3).Value.ToString()
            e.Graphics.DrawString(cellText, font10norm, Brushes.Black, rectf, format)
            rectf = New RectangleF(x + 360, i, 140, 30)
            cellText = dbGridView.Rows(pageCount * (linesPerPage + 1)).Cells(4).Value.ToString()
            e.Graphics.DrawString(cellText, font10norm, Brushes.Black, rectf, format)
            rectf = New RectangleF(x + 500, i, 100, 30)
            cellText = dbGridView.Rows(pageCount * (linesPerPage + 1)).Cells(5).Value.ToString()
            e.Graphics.DrawString(cellText, font10norm, Brushes.Black, rectf, format)
            rectf = New RectangleF(x + 600, i, 100, 30)
            cellText = dbGridView.Rows(pageCount * (linesPerPage + 1)).Cells(6).Value.ToString()
            e.Graphics.DrawString(cellText, font10norm, Brushes.Black, rectf, format)
            rectf = New RectangleF(x + 700, i, 100, 30)
            cellText = dbGridView.Rows(pageCount * (linesPerPage + 1)).Cells(7).Value.ToString()
            e.Graphics.DrawString(cellText, font10norm, Brushes.Black, rectf, format)
            rectf = New RectangleF(x + 800, i, 100, 30)
            cellText = dbGridView.Rows(pageCount * (linesPerPage + 1)).Cells(8).Value.ToString()
            e.Graphics.DrawString(cellText, font10norm, Brushes.Black, rectf, format)
            rectf = New RectangleF(x + 900, i, 100, 30)
            cellText = dbGridView.Rows(pageCount * (linesPerPage + 1)).Cells(9).Value.ToString()
            e.Graphics.DrawString(cellText, font10norm, Brushes.Black, rectf, format)


            ' Slots 1 to 19 take row pageCount * 20 + nrCrtField; when that index equals the row
            ' count, the rows have run out and the totals line goes in that slot. With 45 rows,
            ' page index 2 prints row 40 in slot 0, rows 41 to 44 in slots 1 to 4 and the totals
            ' in slot 5.
            Do While (nrCrtField <= linesPerPage)
                If pageCount * (linesPerPage + 1) + nrCrtField = dbGridView.Rows.Count Then
                    i = y + (nrCrtField * 30) + 130
                    rectf = New RectangleF(x + 600, i, 100, 30)
                    e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rectf))
                    e.Graphics.DrawString("Total:", font10bold, Brushes.Black, rectf, format)
                    rectf = New RectangleF(x + 700, i, 100, 30)

                    e.Graphics.DrawString(frmRaportFacturiAnulatePerCumparator.ToolStripStatusLabel6.Text, font10bold, Brushes.Black, rectf, format)

                    rectf = New RectangleF(x + 800, i, 100, 30)
                    e.Graphics.DrawString(frmRaportFacturiAnulatePerCumparator.ToolStripStatusLabel5.Text, font10bold, Brushes.Black, rectf, format)

                    rectf = New RectangleF(x + 900, i, 100, 30)
                    e.Graphics.DrawString(frmRaportFacturiAnulatePerCumparator.ToolStripStatusLabel2.Text, font10bold, Brushes.Black, rectf, format)

                    pageCount = 0
                    pageTotal = 0
                    nrCrtField = 1
                    e.HasMorePages = False
                    ' The fonts and the format are released here as well, because Exit Sub skips
                    ' the call at the end of the method.
                    DisposeAll(font16bold, font13bold, font12normal, font10norm, font10bold, format)
                    Exit Sub

                Else
                    i = y + (nrCrtField * 30) + 130
                    rectf = New RectangleF(x, i, 100, 30)
                    cellText = dbGridView.Rows(pageCount * (linesPerPage + 1) + nrCrtField).Cells(0).Value.ToString()
                    e.Graphics.DrawString(cellText, font10norm, Brushes.Black, rectf, format)
                    rectf = New RectangleF(x + 100, i, 100, 30)
                    cellText = dbGridView.Rows(pageCount * (linesPerPage + 1) + nrCrtField).Cells(1).Value.ToString()
                    e.Graphics.DrawString(cellText, font10norm, Brushes.Black, rectf, format)
                    rectf = New RectangleF(x + 200, i, 80, 30)
                    cellText = dbGridView.Rows(pageCount * (linesPerPage + 1) + nrCrtField).Cells(2).Value.ToString()
                    e.Graphics.DrawString(cellText, font10norm, Brushes.Black, rectf, format)
                    rectf = New RectangleF(x + 280, i, 80, 30)
                    cellText = dbGridView.Rows(pageCount * (linesPerPage + 1) + nrCrtField).Cells(3).Value.ToString()
                    e.Graphics.DrawString(cellText, font10norm, Brushes.Black, rectf, format)
                    rectf = New RectangleF(x + 360, i, 140, 30)
                    cellText = dbGridView.Rows(pageCount * (linesPerPage + 1) + nrCrtField).Cells(4).Value.ToString()
                    e.Graphics.DrawString(cellText, font10norm, Brushes.Black, rectf, format)
                    rectf = New RectangleF(x + 500, i, 100, 30)
                    cellText = dbGridView.Rows(pageCount * (linesPerPage + 1) + nrCrtField).Cells(5).Value.ToString()
                    e.Graphics.DrawString(cellText, font10norm, Brushes.Black, rectf, format)
                    rectf = New RectangleF(x + 600, i, 100, 30)
                    cellText = dbGridView.Rows(pageCount * (linesPerPage + 1) + nrCrtField).Cells(6).Value.ToString()
                    e.Graphics.DrawString(cellText, font10norm, Brushes.Black, rectf, format)
                    rectf = New RectangleF(x + 700, i, 100, 30)
                    cellText = dbGridView.Rows(pageCount * (linesPerPage + 1) + nrCrtField).Cells(7).Value.ToString()
                    e.Graphics.DrawString(cellText, font10norm, Brushes.Black, rectf, format)
                    rectf = New RectangleF(x + 800, i, 100, 30)
                    cellText = dbGridView.Rows(pageCount * (linesPerPage + 1) + nrCrtField).Cells(8).Value.ToString()
                    e.Graphics.DrawString(cellText, font10norm, Brushes.Black, rectf, format)
                    rectf = New RectangleF(x + 900, i, 100, 30)
                    cellText = dbGridView.Rows(pageCount * (linesPerPage + 1) + nrCrtField).Cells(9).Value.ToString()
                    e.Graphics.DrawString(cellText, font10norm, Brushes.Black, rectf, format)

                End If

                nrCrtField += 1

            Loop
            ' All 20 slots on this page are used, and the page count computed on the first page
            ' decides whether another page is requested.
            pageCount += 1
            If pageCount < pageTotal Then
                e.HasMorePages = True
            Else
                pageCount = 0
                pageTotal = 0
                nrCrtField = 1
                e.HasMorePages = False
            End If
        End If
        ' Releases the fonts and the string format created for this page.
        DisposeAll(font16bold, font13bold, font12normal, font10norm, font10bold, format)
    End Sub


End Class
