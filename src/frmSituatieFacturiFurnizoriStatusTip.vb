' Shows a landscape print preview of a supplier invoice status report, and prints it, using the
' grid and the total labels of the frmSituatieFacturiFurnizoriStatus form. On load the form keeps
' a reference to that grid. The PrintPreviewControl renders the document by raising BeginPrint and
' then PrintPage once per page; PrintPage reads the grid rows directly, eleven per page, and draws
' the totals row in the slot after the last row. PrintPage keeps its progress in pageCount and
' pageTotal across calls and sets both back to 0 after the last page, so the preview and the Print
' button can each render the same document again. The navigation buttons move the preview's
' StartPage within nNrOfPages, which PrintPage records on the first page of a run, while the zoom
' items and status labels only change the view.
Imports System.Drawing.Printing
Imports System.Drawing

Public Class frmSituatieFacturiFurnizoriStatusTip

    ''' <summary>
    ''' Zero-based index of the page PrintPage is drawing in the current run. Multiplied by
    ''' linesPerPage + 1, it gives the grid index of that page's first row, so page 1 starts at row
    ''' 11.
    ''' </summary>
    Private pageCount As Int32
    ''' <summary>
    ''' Page count of the current run, or 0 until the first PrintPage call computes it. PrintPage
    ''' sets it back to 0 after the last page, which makes the next run compute it again.
    ''' </summary>
    Private pageTotal As Int32
    ''' <summary>
    ''' Zero-based page shown in the preview, kept equal to PrintPreviewControl1.StartPage; the
    ''' status label shows it plus one.
    ''' </summary>
    Private DisplayPage As Int32
    ''' <summary>
    ''' Copy of the page total that outlives the reset of pageTotal at the end of a run, so the
    ''' navigation buttons still know the last page. It stays 0 until the preview has rendered at
    ''' least once.
    ''' </summary>
    Private nNrOfPages As Int32

    ''' <summary>
    ''' Set to 10 on the first page of each run. A page has linesPerPage + 1 table slots, numbered 0
    ''' to linesPerPage.
    ''' </summary>
    Private linesPerPage As Integer

    ''' <summary>
    ''' Grid of the source form. Row count and cell values are read from it while each page is
    ''' drawn, so the output follows its current contents.
    ''' </summary>
    Dim dbGridView As DataGridView

    Private Sub frmSituatieFacturiFurnizoriStatusPerFurnizorTip_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Me.Dispose()
    End Sub

    Private Sub frmSituatieFacturiFurnizoriStatusPerFurnizorTip_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Refers to the default instance of the source form, so that form must already hold the
        ' data when this one loads.
        dbGridView = frmSituatieFacturiFurnizoriStatus.DataGridView1

        PrintPreviewControl1.Zoom = 1.0
        ToolStripStatusLabel3.Text = "Zoom: 100%"
        ToolStripStatusLabel1.Text = "Pagina curentă: 1"
        PrintDocument1.DefaultPageSettings.Landscape = True
        PrintDocument1.DocumentName = CInt(Math.Ceiling(dbGridView.Rows.Count / 10))

    End Sub

    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        ' Only whole-document printing is offered: no print to file, no selection and no page
        ' range. PrintPage always starts at page 0 and reads no page range from the printer
        ' settings.
        PrintDialog1.AllowPrintToFile = False
        PrintDialog1.AllowSelection = False
        PrintDialog1.AllowSomePages = False
        PrintDialog1.Document = PrintDocument1
        If PrintDialog1.ShowDialog() = DialogResult.OK Then
            PrintDocument1.PrinterSettings = PrintDialog1.PrinterSettings
            ' Landscape is set again after the dialog's printer settings replace the old ones, so
            ' the printout keeps the orientation of the preview; the table is 1000 units wide
            ' beyond its 35-unit margin.
            PrintDocument1.DefaultPageSettings.Landscape = True
            ' Print reuses the PrintPage handler and its page fields, which the preview leaves at
            ' 0 when it finishes.
            ' Mono's preview control leaves its own controller on the document, so printing goes
            ' through a standard one and the document is handed back to the preview afterwards.
            PrintDocument1.PrintController = New ControlerTiparire()
            PrintDocument1.Print()
            PrintPreviewControl1.Document = PrintDocument1
        End If
    End Sub

    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        ' Jumps to the first page; the zero-based DisplayPage shows as page 1.
        PrintPreviewControl1.StartPage = 0
        DisplayPage = 0
        ToolStripStatusLabel1.Text = "Pagina curentă: 1"
    End Sub

    Private Sub ToolStripButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton3.Click
        ' The guard stops DisplayPage from going below 0.
        If DisplayPage <> 0 Then
            DisplayPage -= 1
            PrintPreviewControl1.StartPage = DisplayPage
            ToolStripStatusLabel1.Text = "Pagina curentă: " & DisplayPage + 1
        End If
    End Sub

    Private Sub ToolStripButton4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton4.Click
        ' While nNrOfPages is still 0, before any rendering, the test fails and nothing moves.
        ' With 3 pages, DisplayPage stops at 2.
        If DisplayPage < nNrOfPages - 1 Then
            DisplayPage += 1
            PrintPreviewControl1.StartPage = DisplayPage
            ToolStripStatusLabel1.Text = "Pagina curentă: " & DisplayPage + 1
        End If
    End Sub

    Private Sub ToolStripButton5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton5.Click
        ' Math.Max keeps the start page at 0 instead of -1 when nNrOfPages is still 0.
        PrintPreviewControl1.StartPage = Math.Max(nNrOfPages - 1, 0)
        DisplayPage = Math.Max(nNrOfPages - 1, 0)
        ToolStripStatusLabel1.Text = "Pagina curentă: " & DisplayPage + 1
    End Sub

    Private Sub LătimeaPaginiiToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LătimeaPaginiiToolStripMenuItem.Click
        ' AutoZoom fits the page to the control. The fixed items below set Zoom directly, where
        ' 1.0 is 100%.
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
        ' Opens the Tiparirea.htm topic of the ixmeLia.chm help file with this form as parent.
        Help.ShowHelp(Me, "ixmeLia.chm", HelpNavigator.Topic, "Tiparirea.htm")
    End Sub

    Private Sub ToolStripButton7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton7.Click
        Me.Close()
    End Sub


    ''' <summary>
    ''' Raised before the first page of every run, from the preview and from Print alike, so each
    ''' run starts at page 0 and computes the page total again.
    ''' </summary>
    Private Sub PrintDocument1_BeginPrint(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintEventArgs) Handles PrintDocument1.BeginPrint
        pageCount = 0
        pageTotal = 0
    End Sub

    ''' <summary>
    ''' Draws one page per call: the header band, the column headings, an empty 11-slot grid, then
    ''' this page's grid rows and, on the page where the rows run out, the totals row. The grid
    ''' index of each row is pageCount * (linesPerPage + 1) plus its slot number. e.HasMorePages
    ''' tells the print system whether to raise this event again.
    ''' </summary>
    Private Sub PrintDocument1_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument1.PrintPage

        Dim nTop As Single
        Dim nLeft As Single
        Dim y As Integer
        Dim i As Integer
        ' Slot within the page. Slot 0 is drawn before the loop and slots 1 to linesPerPage inside
        ' it. The variable is local, so it starts at 1 on every page.
        Dim nLine As Integer = 1

        ' Every position below is an offset from this 35,35 origin, in the page's default Graphics
        ' units.
        nLeft = 35
        nTop = 35

        'Definire fonturi
        Dim printFont12B As Font = New Font("Arial", 12, FontStyle.Bold, GraphicsUnit.Point)
        ' All fonts and myFormat are disposed in the Finally block, which also runs when one of
        ' the Exit Sub paths leaves early.
        Dim printFont11B As Font = New Font("Arial", 11, FontStyle.Bold, GraphicsUnit.Point)
        Dim printFont10N As Font = New Font("Arial", 10, FontStyle.Regular, GraphicsUnit.Point)
        Dim printFont9 As Font = New Font("Arial", 9, FontStyle.Regular, GraphicsUnit.Point)
        Dim printFont8 As Font = New Font("Arial", 8, FontStyle.Regular, GraphicsUnit.Point)
        Dim printFont8N As Font = New Font("Arial", 8, FontStyle.Bold, GraphicsUnit.Point)

        Dim sText As String = ""

        If pageTotal = 0 Then

            ' This one value sets the rows per page, the number of grid slots drawn and the page
            ' total together.
            linesPerPage = 10

            ' The page count is computed once per run, on the first page, because pageTotal is 0
            ' only then. A page holds linesPerPage + 1 rows and the totals row takes one more slot,
            ' so 23 rows give Math.Ceiling(24 / 11) = 3.
            pageTotal = Math.Ceiling((dbGridView.Rows.Count + 1) / (linesPerPage + 1))
            ' Copied for the navigation buttons, because pageTotal is cleared when the run ends.
            nNrOfPages = pageTotal
            ToolStripStatusLabel2.Text = "Număr de pagini: " & pageTotal

        End If

        'Afişare header
        Dim rectF As New RectangleF(nLeft, nTop, 275, 40)
        ' NoClip lets text too long for its box spill past it instead of being cut off. Each
        ' string is centred horizontally in its box.
        Dim myFormat As New StringFormat(StringFormatFlags.NoClip)
        Try
        ' The company name for the header is read from the private settings file through
        ' AppSettings, once for each page.
        Dim Setareprop As New AppSettings(AppSettings.Config.PrivateFile)

        myFormat.Alignment = StringAlignment.Center
        myFormat.HotkeyPrefix = Drawing.Text.HotkeyPrefix.None

        e.Graphics.DrawString(Setareprop.GetSetting("Denumire"), printFont11B, Brushes.Black, rectF, myFormat)
        ' Rectangle.Truncate turns the float boxes into the integer rectangles passed to
        ' DrawRectangle and FillRectangle. Every offset here is whole, so nothing is lost.
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rectF))

        ' Header band: cells 275 + 525 + 200 wide, together the full table width of 1000.
        rectF = New RectangleF(nLeft + 275, nTop, 525, 40)
        e.Graphics.FillRectangle(Brushes.LightGray, Rectangle.Truncate(rectF))
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rectF))

        rectF = New RectangleF(nLeft + 275, nTop + 5, 525, 20)
        ' The report title is the caption of the source form.
        e.Graphics.DrawString(frmSituatieFacturiFurnizoriStatus.Text, printFont12B, Brushes.Black, rectF, myFormat)

        rectF = New RectangleF(nLeft + 800, nTop, 200, 40)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rectF))

        rectF = New RectangleF(nLeft + 800, nTop + 10, 200, 20)
        ' pageCount is zero-based, hence the + 1.
        e.Graphics.DrawString("Pagina " & pageCount + 1 & " din " & pageTotal, printFont10N, Brushes.Black, rectF, myFormat)

        'Header-ul rapoartelor
        rectF = New RectangleF(nLeft, nTop + 40, 1000, 65)
        ' Heading band, 65 tall, under the 40-tall header. A 20-tall group row spans columns 0-3
        ' (250), 4-6 (235) and 7-14 (515) above the 45-tall column cells. The column x offsets
        ' repeat in the grid and data code below, so a width change must be made in every place
        ' they appear.
        e.Graphics.FillRectangle(Brushes.LightGray, Rectangle.Truncate(rectF))
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rectF))

        rectF = New RectangleF(nLeft, nTop + 40, 250, 20)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rectF))
        rectF = New RectangleF(nLeft, nTop + 42, 250, 15)
        e.Graphics.DrawString("Identificare factură", printFont8N, Brushes.Black, rectF, myFormat)

        rectF = New RectangleF(nLeft + 250, nTop + 40, 235, 20)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rectF))
        rectF = New RectangleF(nLeft + 250, nTop + 42, 235, 15)
        e.Graphics.DrawString("Identificare cumpărător", printFont8N, Brushes.Black, rectF, myFormat)

        rectF = New RectangleF(nLeft + 485, nTop + 40, 515, 20)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rectF))
        rectF = New RectangleF(nLeft + 485, nTop + 42, 515, 15)
        e.Graphics.DrawString("Detalii plată", printFont8N, Brushes.Black, rectF, myFormat)

        ' Each heading cell is 45 tall, and its text sits in a 30-tall box starting 5 below the
        ' cell top, so two-line headings stay inside.
        rectF = New RectangleF(nLeft, nTop + 60, 60, 45)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rectF))
        rectF = New RectangleF(nLeft, nTop + 65, 60, 30)
        e.Graphics.DrawString("Serie factură", printFont8N, Brushes.Black, rectF, myFormat)

        rectF = New RectangleF(nLeft + 60, nTop + 60, 60, 45)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rectF))
        rectF = New RectangleF(nLeft + 60, nTop + 65, 60, 30)
        e.Graphics.DrawString("Număr factură", printFont8N, Brushes.Black, rectF, myFormat)

        rectF = New RectangleF(nLeft + 120, nTop + 60, 65, 45)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rectF))
        rectF = New RectangleF(nLeft + 120, nTop + 65, 65, 30)
        e.Graphics.DrawString("Data factură", printFont8N, Brushes.Black, rectF, myFormat)

        rectF = New RectangleF(nLeft + 185, nTop + 60, 65, 45)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rectF))
        rectF = New RectangleF(nLeft + 185, nTop + 65, 65, 30)
        e.Graphics.DrawString("Data scadentă", printFont8N, Brushes.Black, rectF, myFormat)

        rectF = New RectangleF(nLeft + 250, nTop + 60, 100, 45)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rectF))
        rectF = New RectangleF(nLeft + 250, nTop + 65, 100, 30)
        e.Graphics.DrawString("Furnizor", printFont8N, Brushes.Black, rectF, myFormat)

        rectF = New RectangleF(nLeft + 350, nTop + 60, 70, 45)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rectF))
        rectF = New RectangleF(nLeft + 350, nTop + 65, 70, 30)
        e.Graphics.DrawString("Nr. ordine Reg. Com.", printFont8N, Brushes.Black, rectF, myFormat)

        rectF = New RectangleF(nLeft + 420, nTop + 60, 65, 45)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rectF))
        rectF = New RectangleF(nLeft + 420, nTop + 65, 65, 30)
        e.Graphics.DrawString("CIF / CNP", printFont8N, Brushes.Black, rectF, myFormat)

        rectF = New RectangleF(nLeft + 485, nTop + 60, 65, 45)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rectF))
        rectF = New RectangleF(nLeft + 485, nTop + 65, 65, 30)
        e.Graphics.DrawString("Valoare fără TVA", printFont8N, Brushes.Black, rectF, myFormat)

        rectF = New RectangleF(nLeft + 550, nTop + 60, 65, 45)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rectF))
        rectF = New RectangleF(nLeft + 550, nTop + 65, 65, 30)
        e.Graphics.DrawString("Valoare TVA", printFont8N, Brushes.Black, rectF, myFormat)

        rectF = New RectangleF(nLeft + 615, nTop + 60, 65, 45)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rectF))
        rectF = New RectangleF(nLeft + 615, nTop + 65, 65, 30)
        e.Graphics.DrawString("Valoare factură", printFont8N, Brushes.Black, rectF, myFormat)

        rectF = New RectangleF(nLeft + 680, nTop + 60, 60, 45)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rectF))
        rectF = New RectangleF(nLeft + 680, nTop + 65, 60, 30)
        e.Graphics.DrawString("Monedă", printFont8N, Brushes.Black, rectF, myFormat)

        rectF = New RectangleF(nLeft + 740, nTop + 60, 65, 45)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rectF))
        rectF = New RectangleF(nLeft + 740, nTop + 65, 65, 30)
        e.Graphics.DrawString("Echivalență LEI", printFont8N, Brushes.Black, rectF, myFormat)

        rectF = New RectangleF(nLeft + 805, nTop + 60, 65, 45)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rectF))
        rectF = New RectangleF(nLeft + 805, nTop + 65, 65, 30)
        e.Graphics.DrawString("Valoare (LEI)", printFont8N, Brushes.Black, rectF, myFormat)

        rectF = New RectangleF(nLeft + 870, nTop + 60, 65, 45)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rectF))
        rectF = New RectangleF(nLeft + 870, nTop + 65, 65, 30)
        e.Graphics.DrawString("Achitat (LEI)", printFont8N, Brushes.Black, rectF, myFormat)

        rectF = New RectangleF(nLeft + 935, nTop + 60, 65, 45)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rectF))
        rectF = New RectangleF(nLeft + 935, nTop + 65, 65, 30)
        e.Graphics.DrawString("Rest de plată (LEI)", printFont8N, Brushes.Black, rectF, myFormat)

        'Afişare chenar tabel
        For y = 0 To linesPerPage
            ' Slot y starts at nTop + 105 + y * 60. With linesPerPage = 10 the loop draws 11
            ' slots, and the last spans 740 to 800.
            i = nTop + y * 60 + 105
            rectF = New RectangleF(nLeft, i, 1000, 60)
            ' Outer slot border first, then one cell per column at the heading offsets.
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rectF))

            rectF = New RectangleF(nLeft, i, 60, 60)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rectF))

            rectF = New RectangleF(nLeft + 60, i, 60, 60)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rectF))

            rectF = New RectangleF(nLeft + 120, i, 65, 60)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rectF))

            rectF = New RectangleF(nLeft + 185, i, 65, 60)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rectF))

            rectF = New RectangleF(nLeft + 250, i, 100, 60)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rectF))

            rectF = New RectangleF(nLeft + 350, i, 70, 60)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rectF))

            rectF = New RectangleF(nLeft + 420, i, 65, 60)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rectF))

            rectF = New RectangleF(nLeft + 485, i, 65, 60)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rectF))

            rectF = New RectangleF(nLeft + 550, i, 65, 60)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rectF))

            rectF = New RectangleF(nLeft + 615, i, 65, 60)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rectF))

            rectF = New RectangleF(nLeft + 680, i, 60, 60)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rectF))

            rectF = New RectangleF(nLeft + 740, i, 65, 60)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rectF))

            rectF = New RectangleF(nLeft + 805, i, 65, 60)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rectF))

            rectF = New RectangleF(nLeft + 870, i, 65, 60)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rectF))

            rectF = New RectangleF(nLeft + 935, i, 65, 60)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rectF))
        Next

        'Afisare randuri valori in tabel
        If pageCount * (linesPerPage + 1) + nLine = (dbGridView.Rows.Count + 1) Then
            i = nTop + 105

            rectF = New RectangleF(nLeft + 740, i, 65, 60)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rectF))
            ' The "Total:" label goes in column 11, and the three totals under the last three
            ' columns, taken from the source form's status labels 6, 5 and 2 in that order.
            e.Graphics.DrawString("Total:", printFont8N, Brushes.Black, rectF, myFormat)

            rectF = New RectangleF(nLeft + 805, i, 65, 60)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rectF))
            e.Graphics.DrawString(frmSituatieFacturiFurnizoriStatus.ToolStripStatusLabel6.Text, printFont8N, Brushes.Black, rectF, myFormat)

            rectF = New RectangleF(nLeft + 870, i, 65, 60)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rectF))
            e.Graphics.DrawString(frmSituatieFacturiFurnizoriStatus.ToolStripStatusLabel5.Text, printFont8N, Brushes.Black, rectF, myFormat)

            rectF = New RectangleF(nLeft + 935, i, 65, 60)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rectF))
            e.Graphics.DrawString(frmSituatieFacturiFurnizoriStatus.ToolStripStatusLabel2.Text, printFont8N, Brushes.Black, rectF, myFormat)

            ' Clears the run state so the next render, by the preview or by Print, starts clean.
            ' Exit Sub skips the pageCount increment below.
            pageCount = 0
            pageTotal = 0
            nLine = 1
            e.HasMorePages = False

            Exit Sub

        Else
            ' Slot 0 holds the page's first row, index pageCount * 11.
            i = nTop + 105

            rectF = New RectangleF(nLeft, i, 60, 60)
            ' Cells are read by position, 0 to 14, so the grid's column order must match the
            ' headings.
            sText = dbGridView.Rows.Item(pageCount * (linesPerPage + 1)).Cells(0).Value.ToString
            e.Graphics.DrawString(sText, printFont8, Brushes.Black, rectF, myFormat)

            rectF = New RectangleF(nLeft + 60, i, 60, 60)
            sText = dbGridView.Rows.Item(pageCount * (linesPerPage + 1)).Cells(1).Value.ToString
            e.Graphics.DrawString(sText, printFont8, Brushes.Black, rectF, myFormat)

            rectF = New RectangleF(nLeft + 120, i, 65, 60)
            sText = dbGridView.Rows.Item(pageCount * (linesPerPage + 1)).Cells(2).Value.ToString
            e.Graphics.DrawString(sText, printFont8, Brushes.Black, rectF, myFormat)

            rectF = New RectangleF(nLeft + 185, i, 65, 60)
            sText = dbGridView.Rows.Item(pageCount * (linesPerPage + 1)).Cells(3).Value.ToString
            e.Graphics.DrawString(sText, printFont8, Brushes.Black, rectF, myFormat)

            rectF = New RectangleF(nLeft + 250, i, 100, 60)
            sText = dbGridView.Rows.Item(pageCount * (linesPerPage + 1)).Cells(4).Value.ToString
            e.Graphics.DrawString(sText, printFont8, Brushes.Black, rectF, myFormat)

            rectF = New RectangleF(nLeft + 350, i, 70, 60)
            sText = dbGridView.Rows.Item(pageCount * (linesPerPage + 1)).Cells(5).Value.ToString
            e.Graphics.DrawString(sText, printFont8, Brushes.Black, rectF, myFormat)

            rectF = New RectangleF(nLeft + 420, i, 65, 60)
            sText = dbGridView.Rows.Item(pageCount * (linesPerPage + 1)).Cells(6).Value.ToString
            e.Graphics.DrawString(sText, printFont8, Brushes.Black, rectF, myFormat)

            rectF = New RectangleF(nLeft + 485, i, 65, 60)
            sText = dbGridView.Rows.Item(pageCount * (linesPerPage + 1)).Cells(7).Value.ToString
            e.Graphics.DrawString(sText, printFont8, Brushes.Black, rectF, myFormat)

            rectF = New RectangleF(nLeft + 550, i, 65, 60)
            sText = dbGridView.Rows.Item(pageCount * (linesPerPage + 1)).Cells(8).Value.ToString
            e.Graphics.DrawString(sText, printFont8, Brushes.Black, rectF, myFormat)

            rectF = New RectangleF(nLeft + 615, i, 65, 60)
            sText = dbGridView.Rows.Item(pageCount * (linesPerPage + 1)).Cells(9).Value.ToString
            e.Graphics.DrawString(sText, printFont8, Brushes.Black, rectF, myFormat)

            rectF = New RectangleF(nLeft + 680, i, 60, 60)
            sText = dbGridView.Rows.Item(pageCount * (linesPerPage + 1)).Cells(10).Value.ToString
            e.Graphics.DrawString(sText, printFont8, Brushes.Black, rectF, myFormat)

            rectF = New RectangleF(nLeft + 740, i, 65, 60)
            sText = dbGridView.Rows.Item(pageCount * (linesPerPage + 1)).Cells(11).Value.ToString
            e.Graphics.DrawString(sText, printFont8, Brushes.Black, rectF, myFormat)

            rectF = New RectangleF(nLeft + 805, i, 65, 60)
            sText = dbGridView.Rows.Item(pageCount * (linesPerPage + 1)).Cells(12).Value.ToString
            e.Graphics.DrawString(sText, printFont8, Brushes.Black, rectF, myFormat)

            rectF = New RectangleF(nLeft + 870, i, 65, 60)
            sText = dbGridView.Rows.Item(pageCount * (linesPerPage + 1)).Cells(13).Value.ToString
            e.Graphics.DrawString(sText, printFont8, Brushes.Black, rectF, myFormat)

            rectF = New RectangleF(nLeft + 935, i, 65, 60)
            sText = dbGridView.Rows.Item(pageCount * (linesPerPage + 1)).Cells(14).Value.ToString
            e.Graphics.DrawString(sText, printFont8, Brushes.Black, rectF, myFormat)

            ' Fills slots 1 through linesPerPage, or stops earlier at the totals.
            Do While nLine <= linesPerPage

                ' When the row index for this slot reaches Rows.Count, every row has been drawn,
                ' and the totals take this slot. With 23 rows, the page with index 2 draws row 22
                ' in slot 0 and the totals in slot 1.
                If pageCount * (linesPerPage + 1) + nLine = dbGridView.Rows.Count Then

                    i = nTop + nLine * 60 + 105

                    rectF = New RectangleF(nLeft + 740, i, 65, 60)
                    e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rectF))
                    e.Graphics.DrawString("Total:", printFont8N, Brushes.Black, rectF, myFormat)

                    rectF = New RectangleF(nLeft + 805, i, 65, 60)
                    e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rectF))
                    e.Graphics.DrawString(frmSituatieFacturiFurnizoriStatus.ToolStripStatusLabel6.Text, printFont8N, Brushes.Black, rectF, myFormat)

                    rectF = New RectangleF(nLeft + 870, i, 65, 60)
                    e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rectF))
                    e.Graphics.DrawString(frmSituatieFacturiFurnizoriStatus.ToolStripStatusLabel5.Text, printFont8N, Brushes.Black, rectF, myFormat)

                    rectF = New RectangleF(nLeft + 935, i, 65, 60)
                    e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rectF))
                    e.Graphics.DrawString(frmSituatieFacturiFurnizoriStatus.ToolStripStatusLabel2.Text, printFont8N, Brushes.Black, rectF, myFormat)

                    pageCount = 0

                    pageTotal = 0

                    nLine = 1

                    e.HasMorePages = False

                    Exit Sub

                End If

                i = nTop + nLine * 60 + 105

                rectF = New RectangleF(nLeft, i, 60, 60)
                ' Row index for this slot: the page's first row plus nLine.
                sText = dbGridView.Rows.Item(pageCount * (linesPerPage + 1) + nLine).Cells(0).Value.ToString
                e.Graphics.DrawString(sText, printFont8, Brushes.Black, rectF, myFormat)

                rectF = New RectangleF(nLeft + 60, i, 60, 60)
                sText = dbGridView.Rows.Item(pageCount * (linesPerPage + 1) + nLine).Cells(1).Value.ToString
                e.Graphics.DrawString(sText, printFont8, Brushes.Black, rectF, myFormat)

                rectF = New RectangleF(nLeft + 120, i, 65, 60)
                sText = dbGridView.Rows.Item(pageCount * (linesPerPage + 1) + nLine).Cells(2).Value.ToString
                e.Graphics.DrawString(sText, printFont8, Brushes.Black, rectF, myFormat)

                rectF = New RectangleF(nLeft + 185, i, 65, 60)
                sText = dbGridView.Rows.Item(pageCount * (linesPerPage + 1) + nLine).Cells(3).Value.ToString
                e.Graphics.DrawString(sText, printFont8, Brushes.Black, rectF, myFormat)

                rectF = New RectangleF(nLeft + 250, i, 100, 60)
                sText = dbGridView.Rows.Item(pageCount * (linesPerPage + 1) + nLine).Cells(4).Value.ToString
                e.Graphics.DrawString(sText, printFont8, Brushes.Black, rectF, myFormat)

                rectF = New RectangleF(nLeft + 350, i, 70, 60)
                sText = dbGridView.Rows.Item(pageCount * (linesPerPage + 1) + nLine).Cells(5).Value.ToString
                e.Graphics.DrawString(sText, printFont8, Brushes.Black, rectF, myFormat)

                rectF = New RectangleF(nLeft + 420, i, 65, 60)
                sText = dbGridView.Rows.Item(pageCount * (linesPerPage + 1) + nLine).Cells(6).Value.ToString
                e.Graphics.DrawString(sText, printFont8, Brushes.Black, rectF, myFormat)

                rectF = New RectangleF(nLeft + 485, i, 65, 60)
                sText = dbGridView.Rows.Item(pageCount * (linesPerPage + 1) + nLine).Cells(7).Value.ToString
                e.Graphics.DrawString(sText, printFont8, Brushes.Black, rectF, myFormat)

                rectF = New RectangleF(nLeft + 550, i, 65, 60)
                sText = dbGridView.Rows.Item(pageCount * (linesPerPage + 1) + nLine).Cells(8).Value.ToString
                e.Graphics.DrawString(sText, printFont8, Brushes.Black, rectF, myFormat)

                rectF = New RectangleF(nLeft + 615, i, 65, 60)
                sText = dbGridView.Rows.Item(pageCount * (linesPerPage + 1) + nLine).Cells(9).Value.ToString
                e.Graphics.DrawString(sText, printFont8, Brushes.Black, rectF, myFormat)

                rectF = New RectangleF(nLeft + 680, i, 60, 60)
                sText = dbGridView.Rows.Item(pageCount * (linesPerPage + 1) + nLine).Cells(10).Value.ToString
                e.Graphics.DrawString(sText, printFont8, Brushes.Black, rectF, myFormat)

                rectF = New RectangleF(nLeft + 740, i, 65, 60)
                sText = dbGridView.Rows.Item(pageCount * (linesPerPage + 1) + nLine).Cells(11).Value.ToString
                e.Graphics.DrawString(sText, printFont8, Brushes.Black, rectF, myFormat)

                rectF = New RectangleF(nLeft + 805, i, 65, 60)
                sText = dbGridView.Rows.Item(pageCount * (linesPerPage + 1) + nLine).Cells(12).Value.ToString
                e.Graphics.DrawString(sText, printFont8, Brushes.Black, rectF, myFormat)

                rectF = New RectangleF(nLeft + 870, i, 65, 60)
                sText = dbGridView.Rows.Item(pageCount * (linesPerPage + 1) + nLine).Cells(13).Value.ToString
                e.Graphics.DrawString(sText, printFont8, Brushes.Black, rectF, myFormat)

                rectF = New RectangleF(nLeft + 935, i, 65, 60)
                sText = dbGridView.Rows.Item(pageCount * (linesPerPage + 1) + nLine).Cells(14).Value.ToString
                e.Graphics.DrawString(sText, printFont8, Brushes.Black, rectF, myFormat)

                nLine += 1

            Loop
        End If

        ' Reached only when every slot on the page held a row; the next page continues at row
        ' pageCount * 11.
        pageCount += 1

        ' With 11 rows the page total is Math.Ceiling(12 / 11) = 2. Page 0 fills all 11 slots,
        ' this branch asks for page 1, and that page finds 11 = Rows.Count and prints only the
        ' totals.
        If pageCount < pageTotal Then
            e.HasMorePages = True

        Else

            ' Clears the run state the same way the totals branches do, then ends the document.
            pageCount = 0
            pageTotal = 0
            nLine = 1

            e.HasMorePages = False

        End If
        Finally
            ' Runs on every way out of the Try block, including both Exit Sub paths.
            printFont12B.Dispose()
            printFont11B.Dispose()
            printFont10N.Dispose()
            printFont9.Dispose()
            printFont8.Dispose()
            printFont8N.Dispose()
            myFormat.Dispose()
        End Try

    End Sub


    Private Sub frmSituatieFacturiFurnizoriStatusPerFurnizorTip_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Resize
        ' Each of the three status labels gets 205/640 of the form width, for example 256 when the
        ' form is 800 wide.
        ToolStripStatusLabel1.Width = Me.Width * 205 / 640
        ToolStripStatusLabel2.Width = Me.Width * 205 / 640
        ToolStripStatusLabel3.Width = Me.Width * 205 / 640
    End Sub
  
End Class
