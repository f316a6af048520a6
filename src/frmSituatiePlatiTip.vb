''' <summary>
''' Previews and prints, in landscape, a paged table of the rows in frmSituatiePlati's
''' DataGridView1, with that form's title, a name read from AppSettings and the totals shown in its
''' status labels. PrintDocument1_PrintPage draws one page per call and carries pagination between
''' calls in pageCount and pageTotal. BeginPrint clears those two before each run, and PrintPage
''' clears them again once the totals are drawn. Each page has eleven row slots, and the totals take
''' the slot right after the last grid row. The page count worked out on the first page is copied to
''' nNrOfPages, which the toolbar buttons use with DisplayPage to move PrintPreviewControl1 between
''' pages. The zoom menu items set the preview scale, and the status bar mirrors the current page,
''' the page count and the zoom.
''' </summary>
Public Class frmSituatiePlatiTip
    ''' <summary>
    ''' pageCount is the zero-based index of the page PrintPage is drawing in the current run.
    ''' pageTotal is that run's page count, and 0 means it has not been computed yet for this run.
    ''' </summary>
    Dim pageCount, pageTotal As Integer
    ''' <summary>
    ''' Zero-based page shown in the preview; the status bar shows it plus one, so DisplayPage 2
    ''' reads "Pagina curentă: 3".
    ''' </summary>
    Dim DisplayPage As Integer
    ''' <summary>
    ''' Copy of pageTotal that survives the reset at the end of each run, so the navigation buttons
    ''' still know the page count after rendering finishes; it stays 0 until the first page has been
    ''' drawn.
    ''' </summary>
    Private nNrOfPages As Int32
    ''' <summary>
    ''' Index of the last row slot on a page, so a page holds linesPerPage + 1 slots; it is set
    ''' inside PrintPage, not here.
    ''' </summary>
    Dim linesPerPage As Integer
    ''' <summary>
    ''' Grid whose rows are read live on every PrintPage call, so the output reflects what the grid
    ''' holds at render time, not at load time.
    ''' </summary>
    Dim dbGridView As DataGridView

    Private Sub frmSituatiePlatiTip_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' After this the instance is disposed, so showing the form again needs a new instance.
        Me.Dispose()
    End Sub

    Private Sub frmSituatiePlatiTip_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Every data source for the report comes from frmSituatiePlati: this grid, the form's Text
        ' as the title, and two of its status labels as totals.
        dbGridView = frmSituatiePlati.DataGridView1

        PrintPreviewControl1.Zoom = 1.0
        ToolStripStatusLabel3.Text = "Zoom: 100%"

        ToolStripStatusLabel1.Text = "Pagina curentă: 1"

        PrintDocument1.DefaultPageSettings.Landscape = True
        ' Same page formula as in PrintPage with the 11 slots written as a literal, so it must
        ' change along with linesPerPage; for 25 rows the name becomes "3".
        PrintDocument1.DocumentName = CStr(CInt(Math.Ceiling((dbGridView.Rows.Count + 1) / 11)))
    End Sub

    Private Sub frmSituatiePlatiTip_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        ' Each of the three labels gets 205/640 of the form width. A 640-wide form gives 205 each,
        ' and an 800-wide one gives 256.25, narrowed to 256 on assignment to Width.
        ToolStripStatusLabel1.Width = Me.Width * 205 / 640
        ToolStripStatusLabel2.Width = Me.Width * 205 / 640
        ToolStripStatusLabel3.Width = Me.Width * 205 / 640
    End Sub


    ''' <summary>
    ''' Prints the whole document on the printer chosen in the dialog; nothing happens if the dialog
    ''' is cancelled.
    ''' </summary>
    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        PrintDialog1.AllowPrintToFile = False 'hide Print to file option
        PrintDialog1.AllowSelection = False 'disable selection of pages radiobutton
        PrintDialog1.AllowSomePages = False 'disable some pages radiobutton

        ' Binding the dialog to the document makes its printer choice start from PrintDocument1's
        ' current settings.
        PrintDialog1.Document = PrintDocument1
        If PrintDialog1.ShowDialog() = DialogResult.OK Then
            PrintDocument1.PrinterSettings = PrintDialog1.PrinterSettings
            ' Re-applied after taking the dialog's settings so the job keeps the landscape
            ' orientation that all page coordinates below are laid out for.
            PrintDocument1.DefaultPageSettings.Landscape = True
            ' Mono's preview control leaves its own controller on the document, so printing goes
            ' through a standard one and the document is handed back to the preview afterwards.
            PrintDocument1.PrintController = New ControlerTiparire()
            PrintDocument1.Print()
            PrintPreviewControl1.Document = PrintDocument1
        End If
    End Sub

    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        ' Jumps to the first page; StartPage and DisplayPage are zero-based, so the label shows 1.
        PrintPreviewControl1.StartPage = 0
        DisplayPage = 0
        ToolStripStatusLabel1.Text = "Pagina curentă: 1"
    End Sub

    Private Sub ToolStripButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton3.Click
        ' At page 0 the button does nothing, which keeps StartPage from going negative.
        If DisplayPage <> 0 Then
            DisplayPage -= 1
            PrintPreviewControl1.StartPage = DisplayPage
            ToolStripStatusLabel1.Text = "Pagina curentă: " & DisplayPage + 1
        End If
    End Sub

    Private Sub ToolStripButton4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton4.Click
        ' Stops at the last page. With 3 pages the highest DisplayPage is 2, and while nNrOfPages
        ' is still 0 the test 0 < -1 fails, so the button does nothing.
        If DisplayPage < nNrOfPages - 1 Then
            DisplayPage += 1
            PrintPreviewControl1.StartPage = DisplayPage
            ToolStripStatusLabel1.Text = "Pagina curentă: " & DisplayPage + 1
        End If
    End Sub

    Private Sub ToolStripButton5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton5.Click
        ' Math.Max keeps the target at 0 when nNrOfPages is still 0, before any page has been
        ' rendered; with 3 pages it goes to index 2.
        PrintPreviewControl1.StartPage = Math.Max(nNrOfPages - 1, 0)
        DisplayPage = Math.Max(nNrOfPages - 1, 0)
        ToolStripStatusLabel1.Text = "Pagina curentă: " & DisplayPage + 1
    End Sub

    Private Sub LătimeaPaginiiToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LătimeaPaginiiToolStripMenuItem.Click
        ' Lets the preview scale pages to fit the control instead of using a fixed factor.
        PrintPreviewControl1.AutoZoom = True
        ToolStripStatusLabel3.Text = "Zoom: Auto"
    End Sub

    Private Sub ToolStripMenuItem6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem6.Click
        ' Zoom is a plain scale factor, so 4.0 shows pages at four times their size and 0.25 below
        ' shows them at a quarter.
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
        ' Opens one topic of the compiled help file, resolved relative to the process's working
        ' folder.
        Help.ShowHelp(Me, "ixmeLia.chm", HelpNavigator.Topic, "Tiparirea.htm")
    End Sub

    Private Sub ToolStripButton7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton7.Click
        ' Closing runs the FormClosing handler above, which disposes the form.
        Me.Close()
    End Sub

    ''' <summary>
    ''' Called once per page by the print system, which keeps calling while e.HasMorePages is True.
    ''' Row position across calls lives only in pageCount, so each call reads grid rows from
    ''' pageCount * (linesPerPage + 1) onward.
    ''' </summary>
    Private Sub PrintDocument1_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument1.PrintPage
        ' Format a page

        ' Initialise the margin variables
        Dim leftMargin As Single = 35.0F
        ' Every x and y below is an offset from these two margins, in the page units of
        ' e.Graphics.
        Dim topMargin As Single = 35.0F

        ' Initialise the print control variables
        Dim Ypos As Integer
        Dim printText As String = ""
        Dim j As Integer
        ' Count is local and starts at 1 on every call. It is the slot number within this page:
        ' slot 0 is printed on its own, and the While loop covers slots 1 to linesPerPage.
        Dim Count As Integer = 1

        ' Initialise some font objects
        Dim fontTitlu As New Font("Arial", 14, FontStyle.Bold, GraphicsUnit.Point)
        Dim fontHead As New Font("Arial", 11, FontStyle.Bold, GraphicsUnit.Point)
        Dim fontNormal As New Font("Arial", 10, FontStyle.Regular, GraphicsUnit.Point)
        Dim fontSmall As New Font("Arial", 9, FontStyle.Regular, GraphicsUnit.Point)
        Dim fontTiny As New Font("Arial", 8, FontStyle.Regular, GraphicsUnit.Point)
        Dim fontTinyB As New Font("Arial", 8, FontStyle.Bold, GraphicsUnit.Point)
        ' Sort out the page size details that we need
        If pageTotal = 0 Then
            ' Runs only on the first page of a run, because pageTotal is 0 only between runs.
            ' A page holds linesPerPage + 1 = 11 slots and the totals take the slot after the last
            ' row. Example: 25 grid rows give Ceiling(26 / 11) = 3. The Double from Math.Ceiling is
            ' narrowed to Integer on assignment.
            linesPerPage = 10
            pageTotal = Math.Ceiling((dbGridView.Rows.Count + 1) / (linesPerPage + 1))

            ' Kept apart from pageTotal because pageTotal is zeroed when the run ends, while the
            ' navigation buttons need the count afterwards.
            nNrOfPages = pageTotal
            ToolStripStatusLabel2.Text = "Număr de pagini: " & pageTotal
        End If
        ' end of size calculations
        ' print titlul tabelului

        ' Title
        Dim PrintRect As New RectangleF(leftMargin, topMargin, 275, 40)
        ' NoClip lets text spill outside its rectangle rather than be cut off; centring is added
        ' below, and the same format is reused for every string on the page.
        Dim strFormat As New StringFormat(StringFormatFlags.NoClip)
        ' The Finally below runs on every exit from here, including the early Returns after the
        ' totals, so the fonts and the format are always disposed.
        Try
        Dim cfg As New AppSettings(AppSettings.Config.PrivateFile)

        strFormat.Alignment = StringAlignment.Center
        ' With no hotkey prefix, an '&' in the drawn text prints as itself instead of underlining
        ' the next character.
        strFormat.HotkeyPrefix = Drawing.Text.HotkeyPrefix.None

        ' Left title box, 275 wide, showing the "Denumire" setting from the private configuration
        ' file.
        e.Graphics.DrawString(cfg.GetSetting("Denumire"), fontHead, Brushes.Black, PrintRect, strFormat)

        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(PrintRect))

        ' The title row splits 275 + 525 + 200 = 1000 across, the same width as the table below,
        ' so the boxes line up with the table's outer frame.
        PrintRect = New RectangleF(leftMargin + 275, topMargin, 525, 40)
        e.Graphics.FillRectangle(Brushes.LightGray, Rectangle.Truncate(PrintRect))
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(PrintRect))

        PrintRect = New RectangleF(leftMargin + 275, topMargin + 5, 525, 20)
        e.Graphics.DrawString(frmSituatiePlati.Text, fontTitlu, Brushes.Black, PrintRect, strFormat)

        ' numerotare pagini
        PrintRect = New RectangleF(leftMargin + 800, topMargin, 200, 40)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(PrintRect))

        PrintRect = New RectangleF(leftMargin + 800, topMargin + 10, 200, 20)
        ' pageCount is zero-based, so the second page of a three-page run reads "Pagina 2 din 3".
        e.Graphics.DrawString("Pagina " & pageCount + 1 & " din " & pageTotal, fontNormal, Brushes.Black, PrintRect, strFormat)

        ' aici se init capul de tabel
        PrintRect = New RectangleF(leftMargin, topMargin + 40, 1000, 65)
        e.Graphics.FillRectangle(Brushes.LightGray, Rectangle.Truncate(PrintRect))
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(PrintRect))

        ' First header line: three groups 185, 205 and 610 wide. Their edges at 185 and 390 match
        ' the column edges in the second line, so the groups sit exactly over their columns.
        PrintRect = New RectangleF(leftMargin, topMargin + 40, 185, 20)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(PrintRect))
        PrintRect = New RectangleF(leftMargin, topMargin + 42, 185, 15)
        e.Graphics.DrawString("Identificare factură", fontTinyB, Brushes.Black, PrintRect, strFormat)

        PrintRect = New RectangleF(leftMargin + 185, topMargin + 40, 205, 20)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(PrintRect))
        PrintRect = New RectangleF(leftMargin + 185, topMargin + 42, 205, 15)
        e.Graphics.DrawString("Identificare furnizor", fontTinyB, Brushes.Black, PrintRect, strFormat)

        PrintRect = New RectangleF(leftMargin + 390, topMargin + 40, 610, 20)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(PrintRect))
        PrintRect = New RectangleF(leftMargin + 390, topMargin + 42, 610, 15)
        e.Graphics.DrawString("Detalii plată", fontTinyB, Brushes.Black, PrintRect, strFormat)

        ' Second header line of 16 columns. These x offsets and widths are repeated in the grid
        ' loop, in both data blocks and in the totals cells, so resizing a column means editing
        ' every one of those places.
        PrintRect = New RectangleF(leftMargin, topMargin + 60, 60, 45)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(PrintRect))
        PrintRect = New RectangleF(leftMargin, topMargin + 65, 60, 30)
        e.Graphics.DrawString("Serie factură", fontTinyB, Brushes.Black, PrintRect, strFormat)

        PrintRect = New RectangleF(leftMargin + 60, topMargin + 60, 60, 45)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(PrintRect))
        PrintRect = New RectangleF(leftMargin + 60, topMargin + 65, 60, 30)
        e.Graphics.DrawString("Număr factură", fontTinyB, Brushes.Black, PrintRect, strFormat)

        PrintRect = New RectangleF(leftMargin + 120, topMargin + 60, 65, 45)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(PrintRect))
        PrintRect = New RectangleF(leftMargin + 120, topMargin + 65, 65, 30)
        e.Graphics.DrawString("Data factură", fontTinyB, Brushes.Black, PrintRect, strFormat)

        PrintRect = New RectangleF(leftMargin + 185, topMargin + 60, 80, 45)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(PrintRect))
        PrintRect = New RectangleF(leftMargin + 185, topMargin + 65, 80, 30)
        e.Graphics.DrawString("Furnizor", fontTinyB, Brushes.Black, PrintRect, strFormat)

        PrintRect = New RectangleF(leftMargin + 265, topMargin + 60, 65, 45)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(PrintRect))
        PrintRect = New RectangleF(leftMargin + 265, topMargin + 65, 65, 30)
        e.Graphics.DrawString("Nr. ordine Reg. Com.", fontTinyB, Brushes.Black, PrintRect, strFormat)

        PrintRect = New RectangleF(leftMargin + 330, topMargin + 60, 60, 45)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(PrintRect))
        PrintRect = New RectangleF(leftMargin + 330, topMargin + 65, 60, 30)
        e.Graphics.DrawString("CIF / CNP", fontTinyB, Brushes.Black, PrintRect, strFormat)

        PrintRect = New RectangleF(leftMargin + 390, topMargin + 60, 60, 45)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(PrintRect))
        PrintRect = New RectangleF(leftMargin + 390, topMargin + 65, 60, 30)
        e.Graphics.DrawString("Valoare factură (LEI)", fontTinyB, Brushes.Black, PrintRect, strFormat)

        PrintRect = New RectangleF(leftMargin + 450, topMargin + 60, 65, 45)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(PrintRect))
        PrintRect = New RectangleF(leftMargin + 450, topMargin + 65, 65, 30)
        e.Graphics.DrawString("Modalitate de plată", fontTinyB, Brushes.Black, PrintRect, strFormat)

        PrintRect = New RectangleF(leftMargin + 515, topMargin + 60, 60, 45)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(PrintRect))
        PrintRect = New RectangleF(leftMargin + 515, topMargin + 65, 60, 30)
        e.Graphics.DrawString("Serie doc. plată", fontTinyB, Brushes.Black, PrintRect, strFormat)

        PrintRect = New RectangleF(leftMargin + 575, topMargin + 60, 60, 45)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(PrintRect))
        PrintRect = New RectangleF(leftMargin + 575, topMargin + 65, 60, 30)
        e.Graphics.DrawString("Număr doc. plată", fontTinyB, Brushes.Black, PrintRect, strFormat)

        PrintRect = New RectangleF(leftMargin + 635, topMargin + 60, 65, 45)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(PrintRect))
        PrintRect = New RectangleF(leftMargin + 635, topMargin + 65, 65, 30)
        e.Graphics.DrawString("Data doc. plată", fontTinyB, Brushes.Black, PrintRect, strFormat)

        PrintRect = New RectangleF(leftMargin + 700, topMargin + 60, 60, 45)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(PrintRect))
        PrintRect = New RectangleF(leftMargin + 700, topMargin + 65, 60, 30)
        e.Graphics.DrawString("Valoare", fontTinyB, Brushes.Black, PrintRect, strFormat)

        PrintRect = New RectangleF(leftMargin + 760, topMargin + 60, 50, 45)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(PrintRect))
        PrintRect = New RectangleF(leftMargin + 760, topMargin + 65, 50, 30)
        e.Graphics.DrawString("Monedă", fontTinyB, Brushes.Black, PrintRect, strFormat)

        PrintRect = New RectangleF(leftMargin + 810, topMargin + 60, 55, 45)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(PrintRect))
        PrintRect = New RectangleF(leftMargin + 810, topMargin + 65, 55, 30)
        e.Graphics.DrawString("Echivalență LEI", fontTinyB, Brushes.Black, PrintRect, strFormat)

        PrintRect = New RectangleF(leftMargin + 865, topMargin + 60, 60, 45)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(PrintRect))
        PrintRect = New RectangleF(leftMargin + 865, topMargin + 65, 60, 30)
        e.Graphics.DrawString("Total (LEI)", fontTinyB, Brushes.Black, PrintRect, strFormat)

        PrintRect = New RectangleF(leftMargin + 925, topMargin + 60, 75, 45)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(PrintRect))
        PrintRect = New RectangleF(leftMargin + 925, topMargin + 65, 75, 30)
        e.Graphics.DrawString("Observații", fontTinyB, Brushes.Black, PrintRect, strFormat)

        ' printing the table
        For j = 0 To linesPerPage
            ' liniile tabelului
            Ypos = topMargin + (j * 60) + 105
            PrintRect = New RectangleF(leftMargin, Ypos, 1000, 60)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(PrintRect))

            PrintRect = New RectangleF(leftMargin, Ypos, 60, 60)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(PrintRect))

            PrintRect = New RectangleF(leftMargin + 60, Ypos, 60, 60)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(PrintRect))

            PrintRect = New RectangleF(leftMargin + 120, Ypos, 65, 60)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(PrintRect))

            PrintRect = New RectangleF(leftMargin + 185, Ypos, 80, 60)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(PrintRect))

            PrintRect = New RectangleF(leftMargin + 265, Ypos, 65, 60)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(PrintRect))

            PrintRect = New RectangleF(leftMargin + 330, Ypos, 60, 60)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(PrintRect))

            PrintRect = New RectangleF(leftMargin + 390, Ypos, 60, 60)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(PrintRect))

            PrintRect = New RectangleF(leftMargin + 450, Ypos, 65, 60)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(PrintRect))

            PrintRect = New RectangleF(leftMargin + 515, Ypos, 60, 60)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(PrintRect))

            PrintRect = New RectangleF(leftMargin + 575, Ypos, 60, 60)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(PrintRect))

            PrintRect = New RectangleF(leftMargin + 635, Ypos, 65, 60)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(PrintRect))

            PrintRect = New RectangleF(leftMargin + 700, Ypos, 60, 60)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(PrintRect))

            PrintRect = New RectangleF(leftMargin + 760, Ypos, 50, 60)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(PrintRect))

            PrintRect = New RectangleF(leftMargin + 810, Ypos, 55, 60)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(PrintRect))

            PrintRect = New RectangleF(leftMargin + 865, Ypos, 60, 60)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(PrintRect))

            PrintRect = New RectangleF(leftMargin + 925, Ypos, 75, 60)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(PrintRect))
        Next

        ' end of foii de tabel
        ' print datele din baza de date pe grid
        'verificare ultima inregistrare reprezinta totalul general
        If ((pageCount * (linesPerPage + 1) + Count) = dbGridView.Rows.Count + 1) Then
            Ypos = topMargin + (105)
            ' print total general pe coloana mesaj

            PrintRect = New RectangleF(leftMargin + 330, Ypos, 60, 60)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(PrintRect))
            e.Graphics.DrawString("Total:", fontTinyB, Brushes.Black, PrintRect, strFormat)

            PrintRect = New RectangleF(leftMargin + 390, Ypos, 60, 60)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(PrintRect))
            ' The totals are copied as text from frmSituatiePlati's status labels, not summed
            ' here, so they show whatever that form last displayed.
            e.Graphics.DrawString(frmSituatiePlati.ToolStripStatusLabel6.Text, fontTinyB, Brushes.Black, PrintRect, strFormat)

            PrintRect = New RectangleF(leftMargin + 865, Ypos, 60, 60)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(PrintRect))
            e.Graphics.DrawString(frmSituatiePlati.ToolStripStatusLabel5.Text, fontTinyB, Brushes.Black, PrintRect, strFormat)

            ' ini page counts
            pageCount = 0
            pageTotal = 0
            Count = 1
            ' exit fct
            e.HasMorePages = False
            Return
        Else
            ' aici print track de numar de inreg si data plata

            Ypos = topMargin + (105)
            PrintRect = New RectangleF(leftMargin, Ypos, 60, 60)

            ' Cells 0 to 15 map in order to the 16 columns from left to right. Each of these cells
            ' must hold a value, because Value.ToString() is called on it directly.
            printText = dbGridView.Rows(pageCount * (linesPerPage + 1)).Cells(0).Value.ToString()
            e.Graphics.DrawString(printText, fontTiny, Brushes.Black, PrintRect, strFormat)

            PrintRect = New RectangleF(leftMargin + 60, Ypos, 60, 60)
            printText = dbGridView.Rows(pageCount * (linesPerPage + 1)).Cells(1).Value.ToString()
            e.Graphics.DrawString(printText, fontTiny, Brushes.Black, PrintRect, strFormat)

            PrintRect = New RectangleF(leftMargin + 120, Ypos, 65, 60)
            printText = dbGridView.Rows(pageCount * (linesPerPage + 1)).Cells(2).Value.ToString()
            e.Graphics.DrawString(printText, fontTiny, Brushes.Black, PrintRect, strFormat)

            PrintRect = New RectangleF(leftMargin + 185, Ypos, 80, 60)
            printText = dbGridView.Rows(pageCount * (linesPerPage + 1)).Cells(3).Value.ToString()
            e.Graphics.DrawString(printText, fontTiny, Brushes.Black, PrintRect, strFormat)

            PrintRect = New RectangleF(leftMargin + 265, Ypos, 65, 60)
            printText = dbGridView.Rows(pageCount * (linesPerPage + 1)).Cells(4).Value.ToString()
            e.Graphics.DrawString(printText, fontTiny, Brushes.Black, PrintRect, strFormat)

            PrintRect = New RectangleF(leftMargin + 330, Ypos, 60, 60)
            printText = dbGridView.Rows(pageCount * (linesPerPage + 1)).Cells(5).Value.ToString()
            e.Graphics.DrawString(printText, fontTiny, Brushes.Black, PrintRect, strFormat)

            PrintRect = New RectangleF(leftMargin + 390, Ypos, 60, 60)
            printText = dbGridView.Rows(pageCount * (linesPerPage + 1)).Cells(6).Value.ToString()
            e.Graphics.DrawString(printText, fontTiny, Brushes.Black, PrintRect, strFormat)

            PrintRect = New RectangleF(leftMargin + 450, Ypos, 65, 60)
            printText = dbGridView.Rows(pageCount * (linesPerPage + 1)).Cells(7).Value.ToString()
            e.Graphics.DrawString(printText, fontTiny, Brushes.Black, PrintRect, strFormat)

            PrintRect = New RectangleF(leftMargin + 515, Ypos, 60, 60)
            printText = dbGridView.Rows(pageCount * (linesPerPage + 1)).Cells(8).Value.ToString()
            e.Graphics.DrawString(printText, fontTiny, Brushes.Black, PrintRect, strFormat)

            PrintRect = New RectangleF(leftMargin + 575, Ypos, 60, 60)
            printText = dbGridView.Rows(pageCount * (linesPerPage + 1)).Cells(9).Value.ToString()
            e.Graphics.DrawString(printText, fontTiny, Brushes.Black, PrintRect, strFormat)

            PrintRect = New RectangleF(leftMargin + 635, Ypos, 65, 60)
            printText = dbGridView.Rows(pageCount * (linesPerPage + 1)).Cells(10).Value.ToString()
            e.Graphics.DrawString(printText, fontTiny, Brushes.Black, PrintRect, strFormat)

            PrintRect = New RectangleF(leftMargin + 700, Ypos, 60, 60)
            printText = dbGridView.Rows(pageCount * (linesPerPage + 1)).Cells(11).Value.ToString()
            e.Graphics.DrawString(printText, fontTiny, Brushes.Black, PrintRect, strFormat)

            PrintRect = New RectangleF(leftMargin + 760, Ypos, 50, 60)
            printText = dbGridView.Rows(pageCount * (linesPerPage + 1)).Cells(12).Value.ToString()
            e.Graphics.DrawString(printText, fontTiny, Brushes.Black, PrintRect, strFormat)

            PrintRect = New RectangleF(leftMargin + 810, Ypos, 55, 60)
            printText = dbGridView.Rows(pageCount * (linesPerPage + 1)).Cells(13).Value.ToString()
            e.Graphics.DrawString(printText, fontTiny, Brushes.Black, PrintRect, strFormat)

            PrintRect = New RectangleF(leftMargin + 865, Ypos, 60, 60)
            printText = dbGridView.Rows(pageCount * (linesPerPage + 1)).Cells(14).Value.ToString()
            e.Graphics.DrawString(printText, fontTiny, Brushes.Black, PrintRect, strFormat)

            ' print datele integrale pe grid
            ' print bd
            PrintRect = New RectangleF(leftMargin + 925, Ypos, 75, 60)
            printText = dbGridView.Rows(pageCount * (linesPerPage + 1)).Cells(15).Value.ToString()
            e.Graphics.DrawString(printText, fontTiny, Brushes.Black, PrintRect, strFormat)


            ' Fills slots 1 to linesPerPage and drops the totals into the slot right after the
            ' last row. Example, 25 rows: page index 2 starts at row 22, rows 23 and 24 go in
            ' slots 1 and 2, and at Count 3 we get 22 + 3 = 25, so slot 3 gets the totals.
            While Count <= linesPerPage
                ' Equality means the index for this slot is one past the last grid row, so this
                ' slot holds the totals and the run ends.
                If pageCount * (linesPerPage + 1) + Count = dbGridView.Rows.Count Then
                    Ypos = topMargin + (Count * 60) + 105

                    PrintRect = New RectangleF(leftMargin + 330, Ypos, 60, 60)
                    e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(PrintRect))
                    e.Graphics.DrawString("Total:", fontTinyB, Brushes.Black, PrintRect, strFormat)

                    PrintRect = New RectangleF(leftMargin + 390, Ypos, 60, 60)
                    e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(PrintRect))
                    e.Graphics.DrawString(frmSituatiePlati.ToolStripStatusLabel6.Text, fontTinyB, Brushes.Black, PrintRect, strFormat)

                    PrintRect = New RectangleF(leftMargin + 865, Ypos, 60, 60)
                    e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(PrintRect))
                    e.Graphics.DrawString(frmSituatiePlati.ToolStripStatusLabel5.Text, fontTinyB, Brushes.Black, PrintRect, strFormat)

                    ' ini page counts
                    pageCount = 0
                    pageTotal = 0
                    Count = 1

                    ' exit fct
                    e.HasMorePages = False
                    ' Returning from inside the Try still runs the Finally, so the fonts are
                    ' disposed on this path too.
                    Return
                Else
                    ' Otherwise the slot shows grid row pageCount * (linesPerPage + 1) + Count, at
                    ' the same y as the frame drawn for it above.
                    Ypos = topMargin + (Count * 60) + 105
                    ' print track numarul de inregistrari si data
                    PrintRect = New RectangleF(leftMargin, Ypos, 60, 60)
                    printText = dbGridView.Rows(pageCount * (linesPerPage + 1) + Count).Cells(0).Value.ToString()
                    e.Graphics.DrawString(printText, fontTiny, Brushes.Black, PrintRect, strFormat)

                    PrintRect = New RectangleF(leftMargin + 60, Ypos, 60, 60)
                    printText = dbGridView.Rows(pageCount * (linesPerPage + 1) + Count).Cells(1).Value.ToString()
                    e.Graphics.DrawString(printText, fontTiny, Brushes.Black, PrintRect, strFormat)

                    PrintRect = New RectangleF(leftMargin + 120, Ypos, 65, 60)
                    printText = dbGridView.Rows(pageCount * (linesPerPage + 1) + Count).Cells(2).Value.ToString()
                    e.Graphics.DrawString(printText, fontTiny, Brushes.Black, PrintRect, strFormat)

                    PrintRect = New RectangleF(leftMargin + 185, Ypos, 80, 60)
                    printText = dbGridView.Rows(pageCount * (linesPerPage + 1) + Count).Cells(3).Value.ToString()
                    e.Graphics.DrawString(printText, fontTiny, Brushes.Black, PrintRect, strFormat)

                    PrintRect = New RectangleF(leftMargin + 265, Ypos, 65, 60)
                    printText = dbGridView.Rows(pageCount * (linesPerPage + 1) + Count).Cells(4).Value.ToString()
                    e.Graphics.DrawString(printText, fontTiny, Brushes.Black, PrintRect, strFormat)

                    PrintRect = New RectangleF(leftMargin + 330, Ypos, 60, 60)
                    printText = dbGridView.Rows(pageCount * (linesPerPage + 1) + Count).Cells(5).Value.ToString()
                    e.Graphics.DrawString(printText, fontTiny, Brushes.Black, PrintRect, strFormat)

                    PrintRect = New RectangleF(leftMargin + 390, Ypos, 60, 60)
                    printText = dbGridView.Rows(pageCount * (linesPerPage + 1) + Count).Cells(6).Value.ToString()
                    e.Graphics.DrawString(printText, fontTiny, Brushes.Black, PrintRect, strFormat)

                    PrintRect = New RectangleF(leftMargin + 450, Ypos, 65, 60)
                    printText = dbGridView.Rows(pageCount * (linesPerPage + 1) + Count).Cells(7).Value.ToString()
                    e.Graphics.DrawString(printText, fontTiny, Brushes.Black, PrintRect, strFormat)

                    PrintRect = New RectangleF(leftMargin + 515, Ypos, 60, 60)
                    printText = dbGridView.Rows(pageCount * (linesPerPage + 1) + Count).Cells(8).Value.ToString()
                    e.Graphics.DrawString(printText, fontTiny, Brushes.Black, PrintRect, strFormat)

                    PrintRect = New RectangleF(leftMargin + 575, Ypos, 60, 60)
                    printText = dbGridView.Rows(pageCount * (linesPerPage + 1) + Count).Cells(9).Value.ToString()
                    e.Graphics.DrawString(printText, fontTiny, Brushes.Black, PrintRect, strFormat)

                    PrintRect = New RectangleF(leftMargin + 635, Ypos, 65, 60)
                    printText = dbGridView.Rows(pageCount * (linesPerPage + 1) + Count).Cells(10).Value.ToString()
                    e.Graphics.DrawString(printText, fontTiny, Brushes.Black, PrintRect, strFormat)

                    PrintRect = New RectangleF(leftMargin + 700, Ypos, 60, 60)
                    printText = dbGridView.Rows(pageCount * (linesPerPage + 1) + Count).Cells(11).Value.ToString()
                    e.Graphics.DrawString(printText, fontTiny, Brushes.Black, PrintRect, strFormat)

                    PrintRect = New RectangleF(leftMargin + 760, Ypos, 50, 60)
                    printText = dbGridView.Rows(pageCount * (linesPerPage + 1) + Count).Cells(12).Value.ToString()
                    e.Graphics.DrawString(printText, fontTiny, Brushes.Black, PrintRect, strFormat)

                    PrintRect = New RectangleF(leftMargin + 810, Ypos, 55, 60)
                    printText = dbGridView.Rows(pageCount * (linesPerPage + 1) + Count).Cells(13).Value.ToString()
                    e.Graphics.DrawString(printText, fontTiny, Brushes.Black, PrintRect, strFormat)

                    PrintRect = New RectangleF(leftMargin + 865, Ypos, 60, 60)
                    printText = dbGridView.Rows(pageCount * (linesPerPage + 1) + Count).Cells(14).Value.ToString()
                    e.Graphics.DrawString(printText, fontTiny, Brushes.Black, PrintRect, strFormat)

                    PrintRect = New RectangleF(leftMargin + 925, Ypos, 75, 60)
                    printText = dbGridView.Rows(pageCount * (linesPerPage + 1) + Count).Cells(15).Value.ToString()
                    e.Graphics.DrawString(printText, fontTiny, Brushes.Black, PrintRect, strFormat)
                End If
                Count += 1
            End While
        End If
        ' Only reached when all 11 slots were filled with rows and the totals slot was not met on
        ' this page.
        pageCount += 1

        ' Example, 22 rows: after page index 1, pageCount becomes 2, which is below pageTotal 3,
        ' so one more page is requested and it holds only the totals. The Else branch ends the run
        ' with the same reset used after the totals.
        If pageCount < pageTotal Then   ' More pages to come ?
            e.HasMorePages = True
        Else
            ' Initialise the page and row count for the next print job
            pageCount = 0
            pageTotal = 0
            Count = 1
            e.HasMorePages = False
        End If
        Finally
            ' Every font created above is disposed here, including those drawn only in some
            ' branches.
            fontTitlu.Dispose()
            fontHead.Dispose()
            fontNormal.Dispose()
            fontSmall.Dispose()
            fontTiny.Dispose()
            fontTinyB.Dispose()
            strFormat.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' Runs before each render or print job, so pagination always restarts at page 1 and pageTotal
    ''' is recomputed from the grid's current row count. This holds even if an earlier run stopped
    ''' part way.
    ''' </summary>
    Private Sub PrintDocument1_BeginPrint(ByVal sender As System.Object, ByVal e As System.Drawing.Printing.PrintEventArgs) Handles PrintDocument1.BeginPrint
        pageCount = 0
        pageTotal = 0
    End Sub
End Class
