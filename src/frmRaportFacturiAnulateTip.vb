''' <summary>
''' Shows the rows of frmRaportFacturiAnulate's DataGridView1 as a landscape, paginated table in a
''' print preview, with buttons for page navigation, zoom, help and printing. PrintDocument1 drives
''' both the preview and the printer. BeginPrint clears the page counters. Each PrintPage call draws
''' a header, a ten-column ruled grid of 22 row slots and up to 22 grid rows, and places a totals
''' row, taken from that form's status labels, in the slot right after the last data row. PrintPage
''' also stores the page count in nNrOfPages, which the next and last buttons use to bound
''' DisplayPage, the zero-based page shown by PrintPreviewControl1. Printing from the toolbar reuses
''' the same PrintPage code, so the paper shows the same layout as the preview.
''' </summary>
Public Class frmRaportFacturiAnulateTip
    ''' <summary>
    ''' Zero-based index of the page PrintPage is drawing in the current run; it advances after each
    ''' full page and goes back to 0 when the run ends.
    ''' </summary>
    Dim pageCount As Integer
    ''' <summary>
    ''' Page count for the current run; 0 means not yet computed, which PrintPage tests on its first
    ''' call so it works the count out once.
    ''' </summary>
    Dim pageTotal As Integer
    ''' <summary>
    ''' Zero-based page shown in the preview; the status label always shows it plus one.
    ''' </summary>
    Dim DisplayPage As Integer
    ''' <summary>
    ''' Copy of pageTotal kept for the navigation buttons, since pageTotal is cleared at the end of
    ''' each run; it stays 0 until the preview has drawn its first page.
    ''' </summary>
    Dim nNrOfPages As Integer
    ''' <summary>
    ''' Set to 21 in PrintPage; a page holds linesPerPage + 1 = 22 row slots, one at slot 0 and 21
    ''' more filled in the loop.
    ''' </summary>
    Dim linesPerPage As Integer
    ''' <summary>
    ''' Grid whose rows are printed; it belongs to frmRaportFacturiAnulate, so that form must still
    ''' hold its data while this one previews or prints.
    ''' </summary>
    Dim dbGridView As DataGridView

    Private Sub frmRaportFacturiAnulateTip_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Me.Dispose()

    End Sub

    Private Sub frmRaportFacturiAnulateTip_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The default instance of frmRaportFacturiAnulate supplies the rows; its caption and
        ' status labels are also read while pages are drawn.
        dbGridView = frmRaportFacturiAnulate.DataGridView1
        ' Zoom 1 is a scale of 100%, matching the status text set next.
        PrintPreviewControl1.Zoom = 1
        ToolStripStatusLabel3.Text = "Zoom: 100%"
        ToolStripStatusLabel1.Text = "Pagina curentă: " + "1"
        ' Landscape is needed because the table is 1000 units wide plus a 35 margin, in the
        ' printer's default hundredths of an inch, which needs the long side of the page.
        PrintDocument1.DefaultPageSettings.Landscape = True
        ' The document name receives the page count, Ceiling((rows + 1) / 22), as text; 44 rows
        ' give "3".
        PrintDocument1.DocumentName = CInt(Math.Ceiling((dbGridView.Rows.Count() + 1) / 22))
    End Sub

    Private Sub frmRaportFacturiAnulateTip_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Resize
        ' Each of the three status labels takes 205/640 of the form width, 615/640 in all; at a
        ' form width of 640 each label is 205 wide.
        ToolStripStatusLabel1.Width = Me.Width * 205 / 640
        ToolStripStatusLabel2.Width = Me.Width * 205 / 640
        ToolStripStatusLabel3.Width = Me.Width * 205 / 640
    End Sub

    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        ' The dialog only picks a printer and its settings; print to file, selection and page
        ' ranges are turned off because PrintPage always prints the whole grid.
        PrintDialog1.AllowPrintToFile = False
        PrintDialog1.AllowSelection = False
        PrintDialog1.AllowSomePages = False
        PrintDialog1.Document = PrintDocument1
        If PrintDialog1.ShowDialog() = DialogResult.OK Then
            PrintDocument1.PrinterSettings = PrintDialog1.PrinterSettings
            ' Orientation is set again after the chosen printer settings are assigned, so the
            ' printout keeps the landscape layout the column widths need.
            PrintDocument1.DefaultPageSettings.Landscape = True
            ' previzualizarea (in Mono) lasa documentul legat de controlerul ei; tiparirea trebuie sa mearga la imprimanta
            PrintDocument1.PrintController = New ControlerTiparire()
            PrintDocument1.Print()
        End If
    End Sub

    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        ' Jumps to the first page; StartPage is zero-based, like DisplayPage.
        PrintPreviewControl1.StartPage = 0
        DisplayPage = 0
        ToolStripStatusLabel1.Text = "Pagina curentă: " + "1"
    End Sub

    Private Sub ToolStripButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton3.Click
        ' Stops at page 0 so the index never goes negative.
        If DisplayPage <> 0 Then
            DisplayPage = DisplayPage - 1
            PrintPreviewControl1.StartPage = DisplayPage
            ToolStripStatusLabel1.Text = "Pagina curentă: " + CStr(DisplayPage + 1)
        End If
    End Sub

    Private Sub ToolStripButton4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton4.Click
        ' nNrOfPages is filled by PrintPage, so until the preview has drawn once this test fails
        ' and the button does nothing; with 3 pages DisplayPage stops at 2.
        If DisplayPage < nNrOfPages - 1 Then
            DisplayPage = DisplayPage + 1
            PrintPreviewControl1.StartPage = DisplayPage
            ToolStripStatusLabel1.Text = "Pagina curentă: " + CStr(DisplayPage + 1)
        End If
    End Sub

    Private Sub ToolStripButton5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton5.Click
        ' Math.Max keeps StartPage at 0 while nNrOfPages is still 0; with 3 pages it goes to index
        ' 2, shown as page 3.
        PrintPreviewControl1.StartPage = Math.Max(nNrOfPages - 1, 0)
        DisplayPage = Math.Max(nNrOfPages - 1, 0)
        ToolStripStatusLabel1.Text = "Pagina curentă: " + CStr(DisplayPage + 1)
    End Sub

    Private Sub LătimeaPaginiiToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LătimeaPaginiiToolStripMenuItem.Click
        ' AutoZoom fits the page to the control; choosing a fixed zoom later turns it off again,
        ' since setting Zoom clears AutoZoom.
        PrintPreviewControl1.AutoZoom = True
        ToolStripStatusLabel3.Text = "Zoom: Auto"

    End Sub

    Private Sub ToolStripMenuItem6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem6.Click
        ' Zoom is a scale factor, so 4 draws the page at four times its size.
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
        ' A factor of 0.5 draws the page at half its size; the 0.25 item below works the same way.
        PrintPreviewControl1.Zoom = 0.5
        ToolStripStatusLabel3.Text = "Zoom: 50%"
    End Sub

    Private Sub ToolStripMenuItem5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem5.Click
        PrintPreviewControl1.Zoom = 0.25
        ToolStripStatusLabel3.Text = "Zoom: 25%"
    End Sub

    Private Sub ToolStripButton6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton6.Click
        ' Opens the topic "Prezentare.htm" in ixmeLia.chm.
        Help.ShowHelp(Me, "ixmeLia.chm", HelpNavigator.Topic, "Prezentare.htm")
    End Sub

    Private Sub ToolStripButton7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton7.Click
        ' Inchide fereastra
        Me.Close()
    End Sub
    Private Sub PrintDocument1_BeginPrint(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintEventArgs) Handles PrintDocument1.BeginPrint
        ' Clearing both counters at the start of every preview or print run makes the first
        ' PrintPage call start at page 1 and recompute pageTotal, even if an earlier run stopped
        ' partway.
        pageCount = 0
        pageTotal = 0
    End Sub

    Private Sub PrintDocument1_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument1.PrintPage
        ' Layout is measured from a 35 by 35 origin: a 40-high header band, a 45-high column-label
        ' band, then 22 row slots 30 high starting at 35 + 85 = 120.
        Dim leftMargin As Single = 35
        Dim topMargin As Single = 35
        Dim line As String = ""
        Dim yPos As Integer
        Dim count As Integer
        Dim k As Integer = 1
        ' Fonts and the StringFormat are created for every page and released in the Finally block,
        ' which also runs when a branch leaves through Exit Sub.
        Dim fontTitle As Font = New Font("Arial", 14, FontStyle.Bold, GraphicsUnit.Point)
        Dim font1 As Font = New Font("Arial", 11, FontStyle.Bold, GraphicsUnit.Point)
        Dim font2 As Font = New Font("Arial", 10, FontStyle.Regular, GraphicsUnit.Point)
        Dim font3 As Font = New Font("Arial", 9, FontStyle.Regular, GraphicsUnit.Point)
        Dim font4 As Font = New Font("Arial", 9, FontStyle.Bold, GraphicsUnit.Point)
        Dim r1 As RectangleF
        Dim drawFormatFac As New StringFormat(StringFormatFlags.NoClip)
        Try

        ' pageTotal is 0 only on the first page of a run, so the page count is worked out once per
        ' run.
        If pageTotal = 0 Then
            linesPerPage = 21
            ' Math.Ceiling returns a Double, which is converted to Integer here; 50 rows plus the
            ' totals row give 51 / 22 = 2.32, so 3 pages.
            pageTotal = Math.Ceiling((dbGridView.Rows.Count() + 1) / (linesPerPage + 1))
            ' Copied for the navigation buttons because pageTotal is cleared again when the run
            ' ends.
            nNrOfPages = pageTotal
            ToolStripStatusLabel2.Text = "Număr de pagini: " + CStr(pageTotal)
        End If

        ' Print antet
        r1 = New RectangleF(leftMargin, topMargin, 275, 40)
        ' The left header box shows the "Denumire" value from the private settings file, centered
        ' and framed.
        Dim cfgIn As New AppSettings(AppSettings.Config.PrivateFile)
        drawFormatFac.Alignment = StringAlignment.Center
        ' With no hotkey prefix an ampersand in the printed text is drawn as itself.
        drawFormatFac.HotkeyPrefix = Drawing.Text.HotkeyPrefix.None

        e.Graphics.DrawString(cfgIn.GetSetting("Denumire"), font1, Brushes.Black, r1, drawFormatFac)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(r1))
        ' Print titlu
        r1 = New RectangleF(leftMargin + 275, topMargin, 525, 40)
        ' The shaded title box, 525 wide, sits between the 275-wide left box and the 200-wide page
        ' box, so the header spans 1000 units like the table.
        e.Graphics.FillRectangle(Brushes.LightGray, Rectangle.Truncate(r1))
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(r1))
        ' The title text goes in the upper half of the box, 5 below its top, and comes from
        ' frmRaportFacturiAnulate's caption.
        r1 = New RectangleF(leftMargin + 275, topMargin + 5, 525, 40 / 2)

        e.Graphics.DrawString(frmRaportFacturiAnulate.Text, fontTitle, Brushes.Black, r1, drawFormatFac)
        ' Print date pagina
        r1 = New RectangleF(leftMargin + 800, topMargin, 200, 40)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(r1))
        ' A 20-high text box placed 10 below the top of the 40-high box centers the page text
        ' vertically.
        r1 = New RectangleF(leftMargin + 800, topMargin + 40 / 4, 200, 40 / 2)
        ' pageCount is zero-based, so the first page reads "Pagina 1 din 3" when pageTotal is 3.
        e.Graphics.DrawString("Pagina " & CStr(pageCount + 1) & " din " & CStr(pageTotal), font2, Brushes.Black, r1, drawFormatFac)

        ' Print label coloane
        r1 = New RectangleF(leftMargin, topMargin + 40, 1000, 45)
        ' This shaded band holds the ten column labels; their widths of 100, 100, 80, 80, 140,
        ' 100, 100, 100, 100 and 100 add up to 1000.
        e.Graphics.FillRectangle(Brushes.LightGray, Rectangle.Truncate(r1))
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(r1))

        ' Print serie
        r1 = New RectangleF(leftMargin, topMargin + 40, 100, 45)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(r1))
        ' Each label box is framed at full height, then its text is placed 5 lower so it clears
        ' the top border; the other labels repeat this at their own column offsets.
        r1 = New RectangleF(leftMargin, topMargin + 40 + 5, 100, 45 - 5)
        e.Graphics.DrawString("Serie", font2, Brushes.Black, r1, drawFormatFac)

        ' Print numar
        r1 = New RectangleF(leftMargin + 100, topMargin + 40, 100, 45)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(r1))
        r1 = New RectangleF(leftMargin + 100, topMargin + 40 + 5, 100, 45 - 5)
        e.Graphics.DrawString("Număr", font2, Brushes.Black, r1, drawFormatFac)

        ' Print data
        r1 = New RectangleF(leftMargin + 200, topMargin + 40, 80, 45)

        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(r1))
        r1 = New RectangleF(leftMargin + 200, topMargin + 40 + 5, 80, 45 - 5)
        e.Graphics.DrawString("Data", font2, Brushes.Black, r1, drawFormatFac)
        ' Print data scadenta
        r1 = New RectangleF(leftMargin + 280, topMargin + 40, 80, 45)

        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(r1))
        r1 = New RectangleF(leftMargin + 280, topMargin + 40 + 5, 80, 45 - 5)
        e.Graphics.DrawString("Data scadentă", font2, Brushes.Black, r1, drawFormatFac)

        ' Print cumparator
        r1 = New RectangleF(leftMargin + 360, topMargin + 40, 140, 45)

        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(r1))
        r1 = New RectangleF(leftMargin + 360, topMargin + 40 + 5, 140, 45 - 5)
        e.Graphics.DrawString("Cumpărător", font2, Brushes.Black, r1, drawFormatFac)

        ' Print Numar ordine Reg. Com.
        r1 = New RectangleF(leftMargin + 500, topMargin + 40, 100, 45)

        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(r1))
        r1 = New RectangleF(leftMargin + 500, topMargin + 40 + 5, 100, 45 - 5)
        e.Graphics.DrawString("Nr. ordine Reg. Com.", font2, Brushes.Black, r1, drawFormatFac)

        ' Print CIF/CUI
        r1 = New RectangleF(leftMargin + 600, topMargin + 40, 100, 45)

        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(r1))
        r1 = New RectangleF(leftMargin + 600, topMargin + 40 + 5, 100, 45 - 5)
        e.Graphics.DrawString("CIF / CUI", font2, Brushes.Black, r1, drawFormatFac)

        ' Print Valoare fara TVA
        r1 = New RectangleF(leftMargin + 700, topMargin + 40, 100, 45)

        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(r1))
        r1 = New RectangleF(leftMargin + 700, topMargin + 40 + 5, 100, 45 - 5)
        e.Graphics.DrawString("Valoare fără TVA", font2, Brushes.Black, r1, drawFormatFac)

        ' Print Valoare TVA
        r1 = New RectangleF(leftMargin + 800, topMargin + 40, 100, 45)

        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(r1))
        r1 = New RectangleF(leftMargin + 800, topMargin + 40 + 5, 100, 45 - 5)
        e.Graphics.DrawString("Valoare TVA", font2, Brushes.Black, r1, drawFormatFac)

        ' Print Total
        r1 = New RectangleF(leftMargin + 900, topMargin + 40, 100, 45)

        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(r1))
        r1 = New RectangleF(leftMargin + 900, topMargin + 40 + 5, 100, 45 - 5)
        e.Graphics.DrawString("Total", font2, Brushes.Black, r1, drawFormatFac)

        ' linii
        For count = 0 To linesPerPage
            ' Elemente antet linii
            yPos = topMargin + (count * 30) + 85

            ' The empty grid for all 22 slots is drawn on every page, whether or not data fills
            ' it, so the last page shows ruled empty rows below the totals; slot count starts at
            ' 120 + 30 × count, so slot 21 spans 750 to 780.
            r1 = New RectangleF(leftMargin, yPos, 100, 30)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(r1))

            r1 = New RectangleF(leftMargin + 100, yPos, 100, 30)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(r1))

            r1 = New RectangleF(leftMargin + 200, yPos, 80, 30)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(r1))

            r1 = New RectangleF(leftMargin + 280, yPos, 80, 30)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(r1))

            r1 = New RectangleF(leftMargin + 360, yPos, 140, 30)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(r1))

            r1 = New RectangleF(leftMargin + 500, yPos, 100, 30)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(r1))

            r1 = New RectangleF(leftMargin + 600, yPos, 100, 30)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(r1))

            r1 = New RectangleF(leftMargin + 700, yPos, 100, 30)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(r1))

            r1 = New RectangleF(leftMargin + 800, yPos, 100, 30)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(r1))

            r1 = New RectangleF(leftMargin + 900, yPos, 100, 30)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(r1))
        Next

        ' Example with 44 rows: pageTotal is 3, pages 0 and 1 hold rows 0 to 43, and on page 2 the
        ' test 2 × 22 + 1 = 45 = 44 + 1 holds, so that page carries only the totals, in slot 0.
        ' With no rows at all the first page takes this branch.
        If (pageCount * (linesPerPage + 1) + k) = (dbGridView.Rows.Count() + 1) Then
            ' Daca am ajuns close cu numaratoarea la finalul datelor 
            ' printez totalurile,randul de total
            ' adica, daca linia curenta care trebuie printata
            ' reprezinta 1+numarul total de facturi adica:
            ' (pageCount * (linesPerPage + 1) + k) = (dbGridView.Rows.Count() + 1) 

            yPos = topMargin + 85

            ' Total Name
            r1 = New RectangleF(leftMargin + 600, yPos, 100, 30)
            ' Only the "Total:" cell gets its own frame here; the value cells use the grid already
            ' drawn, as in the totals branch inside the loop.
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(r1))
            e.Graphics.DrawString("Total:", font4, Brushes.Black, r1, drawFormatFac)

            ' Val fara TVA
            r1 = New RectangleF(leftMargin + 700, yPos, 100, 30)
            ' The three totals are the texts of frmRaportFacturiAnulate's ToolStripStatusLabel6, 5
            ' and 2, printed under the columns at offsets 700, 800 and 900.
            e.Graphics.DrawString(frmRaportFacturiAnulate.ToolStripStatusLabel6.Text, font4, Brushes.Black, r1, drawFormatFac)

            ' Val TVA
            r1 = New RectangleF(leftMargin + 800, yPos, 100, 30)
            e.Graphics.DrawString(frmRaportFacturiAnulate.ToolStripStatusLabel5.Text, font4, Brushes.Black, r1, drawFormatFac)

            ' Val Total
            r1 = New RectangleF(leftMargin + 900, yPos, 100, 30)
            e.Graphics.DrawString(frmRaportFacturiAnulate.ToolStripStatusLabel2.Text, font4, Brushes.Black, r1, drawFormatFac)

            ' Clearing the counters ends the run, so a print started after the preview begins
            ' again at page 0 and recomputes pageTotal.
            pageCount = 0
            pageTotal = 0
            k = 1
            e.HasMorePages = False
            Exit Sub
        Else

            ' Elemente date prima linie
            yPos = topMargin + 85

            r1 = New RectangleF(leftMargin, yPos, 100, 30)
            ' This branch runs only while at least one data row is left for the page, so row
            ' pageCount × 22 exists; with pageCount 1 it is row 22.
            line = dbGridView.Rows(pageCount * (linesPerPage + 1)).Cells(0).Value.ToString
            e.Graphics.DrawString(line, font3, Brushes.Black, r1, drawFormatFac)

            r1 = New RectangleF(leftMargin + 100, yPos, 100, 30)
            line = dbGridView.Rows(pageCount * (linesPerPage + 1)).Cells(1).Value.ToString
            e.Graphics.DrawString(line, font3, Brushes.Black, r1, drawFormatFac)

            r1 = New RectangleF(leftMargin + 200, yPos, 80, 30)
            line = dbGridView.Rows(pageCount * (linesPerPage + 1)).Cells(2).Value.ToString
            e.Graphics.DrawString(line, font3, Brushes.Black, r1, drawFormatFac)

            r1 = New RectangleF(leftMargin + 280, yPos, 80, 30)
            line = dbGridView.Rows(pageCount * (linesPerPage + 1)).Cells(3).Value.ToString
            e.Graphics.DrawString(line, font3, Brushes.Black, r1, drawFormatFac)

            r1 = New RectangleF(leftMargin + 360, yPos, 140, 30)
            line = dbGridView.Rows(pageCount * (linesPerPage + 1)).Cells(4).Value.ToString
            e.Graphics.DrawString(line, font3, Brushes.Black, r1, drawFormatFac)

            r1 = New RectangleF(leftMargin + 500, yPos, 100, 30)
            line = dbGridView.Rows(pageCount * (linesPerPage + 1)).Cells(5).Value.ToString
            e.Graphics.DrawString(line, font3, Brushes.Black, r1, drawFormatFac)

            r1 = New RectangleF(leftMargin + 600, yPos, 100, 30)
            line = dbGridView.Rows(pageCount * (linesPerPage + 1)).Cells(6).Value.ToString
            e.Graphics.DrawString(line, font3, Brushes.Black, r1, drawFormatFac)

            r1 = New RectangleF(leftMargin + 700, yPos, 100, 30)
            line = dbGridView.Rows(pageCount * (linesPerPage + 1)).Cells(7).Value.ToString
            e.Graphics.DrawString(line, font3, Brushes.Black, r1, drawFormatFac)

            r1 = New RectangleF(leftMargin + 800, yPos, 100, 30)
            line = dbGridView.Rows(pageCount * (linesPerPage + 1)).Cells(8).Value.ToString
            e.Graphics.DrawString(line, font3, Brushes.Black, r1, drawFormatFac)

            r1 = New RectangleF(leftMargin + 900, yPos, 100, 30)
            line = dbGridView.Rows(pageCount * (linesPerPage + 1)).Cells(9).Value.ToString
            e.Graphics.DrawString(line, font3, Brushes.Black, r1, drawFormatFac)

            ' Fills slots 1 to 21. The totals test comes before each row read, so the read index
            ' never reaches Rows.Count.
            While Not k > linesPerPage
                ' Example with 50 rows: page index 2 prints row 44 in slot 0 and rows 45 to 49 in
                ' slots 1 to 5, then 44 + 6 = 50 puts the totals in slot 6 and ends the run.
                If (pageCount * (linesPerPage + 1) + k) = (dbGridView.Rows.Count()) Then
                    ' Daca am ajuns close cu numaratoarea la finalul datelor 
                    ' printez totalurile,randul de total

                    yPos = topMargin + (k * 30) + 85

                    ' Total Name
                    r1 = New RectangleF(leftMargin + 600, yPos, 100, 30)
                    e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(r1))
                    e.Graphics.DrawString("Total:", font4, Brushes.Black, r1, drawFormatFac)

                    ' Val fara TVA
                    r1 = New RectangleF(leftMargin + 700, yPos, 100, 30)
                    e.Graphics.DrawString(frmRaportFacturiAnulate.ToolStripStatusLabel6.Text, font4, Brushes.Black, r1, drawFormatFac)

                    ' Val TVA
                    r1 = New RectangleF(leftMargin + 800, yPos, 100, 30)
                    e.Graphics.DrawString(frmRaportFacturiAnulate.ToolStripStatusLabel5.Text, font4, Brushes.Black, r1, drawFormatFac)

                    ' Val Total
                    r1 = New RectangleF(leftMargin + 900, yPos, 100, 30)
                    e.Graphics.DrawString(frmRaportFacturiAnulate.ToolStripStatusLabel2.Text, font4, Brushes.Black, r1, drawFormatFac)

                    pageCount = 0
                    pageTotal = 0
                    k = 1
                    e.HasMorePages = False
                    Exit Sub
                Else
                    ' Elemente date prima linie
                    yPos = topMargin + (k * 30) + 85

                    r1 = New RectangleF(leftMargin, yPos, 100, 30)
                    ' Slot k holds grid row pageCount × 22 + k, drawn 30 units below the row
                    ' before it.
                    line = dbGridView.Rows((pageCount) * (linesPerPage + 1) + k).Cells(0).Value.ToString
                    e.Graphics.DrawString(line, font3, Brushes.Black, r1, drawFormatFac)

                    r1 = New RectangleF(leftMargin + 100, yPos, 100, 30)
                    line = dbGridView.Rows(pageCount * (linesPerPage + 1) + k).Cells(1).Value.ToString
                    e.Graphics.DrawString(line, font3, Brushes.Black, r1, drawFormatFac)

                    r1 = New RectangleF(leftMargin + 200, yPos, 80, 30)
                    line = dbGridView.Rows(pageCount * (linesPerPage + 1) + k).Cells(2).Value.ToString
                    e.Graphics.DrawString(line, font3, Brushes.Black, r1, drawFormatFac)

                    r1 = New RectangleF(leftMargin + 280, yPos, 80, 30)
                    line = dbGridView.Rows(pageCount * (linesPerPage + 1) + k).Cells(3).Value.ToString
                    e.Graphics.DrawString(line, font3, Brushes.Black, r1, drawFormatFac)

                    r1 = New RectangleF(leftMargin + 360, yPos, 140, 30)
                    line = dbGridView.Rows(pageCount * (linesPerPage + 1) + k).Cells(4).Value.ToString
                    e.Graphics.DrawString(line, font3, Brushes.Black, r1, drawFormatFac)

                    r1 = New RectangleF(leftMargin + 500, yPos, 100, 30)
                    line = dbGridView.Rows(pageCount * (linesPerPage + 1) + k).Cells(5).Value.ToString
                    e.Graphics.DrawString(line, font3, Brushes.Black, r1, drawFormatFac)

                    r1 = New RectangleF(leftMargin + 600, yPos, 100, 30)
                    line = dbGridView.Rows(pageCount * (linesPerPage + 1) + k).Cells(6).Value.ToString
                    e.Graphics.DrawString(line, font3, Brushes.Black, r1, drawFormatFac)

                    r1 = New RectangleF(leftMargin + 700, yPos, 100, 30)
                    line = dbGridView.Rows(pageCount * (linesPerPage + 1) + k).Cells(7).Value.ToString
                    e.Graphics.DrawString(line, font3, Brushes.Black, r1, drawFormatFac)

                    r1 = New RectangleF(leftMargin + 800, yPos, 100, 30)
                    line = dbGridView.Rows(pageCount * (linesPerPage + 1) + k).Cells(8).Value.ToString
                    e.Graphics.DrawString(line, font3, Brushes.Black, r1, drawFormatFac)

                    r1 = New RectangleF(leftMargin + 900, yPos, 100, 30)
                    line = dbGridView.Rows(pageCount * (linesPerPage + 1) + k).Cells(9).Value.ToString
                    e.Graphics.DrawString(line, font3, Brushes.Black, r1, drawFormatFac)

                    k = k + 1
                End If

            End While

            ' Reached only after all 22 slots held data rows, so the totals fall on a later page.
            pageCount = pageCount + 1

            ' If more lines exist, print another page.
            If (pageCount < pageTotal) Then
                ' Example with 22 rows: pageTotal is Ceiling(23 / 22) = 2, page 0 prints rows 0 to
                ' 21, pageCount becomes 1 < 2, and the next call takes the totals-only branch.
                e.HasMorePages = True
            Else
                ' Daca am depasit sfarstitul datelor atunci termin printul
                pageCount = 0
                ' Ends the run and clears the counters for the next one, as the two totals
                ' branches do.
                pageTotal = 0
                k = 1
                e.HasMorePages = False
            End If

        End If

        Finally
            ' Runs on every exit path, including both Exit Sub calls and any exception raised
            ' while drawing.
            fontTitle.Dispose()
            font1.Dispose()
            font2.Dispose()
            font3.Dispose()
            font4.Dispose()
            drawFormatFac.Dispose()
        End Try
    End Sub
End Class
