''' <summary>
''' Lays out, previews and prints in landscape a paged table of the invoices held in the grid of
''' frmRaportFacturiEmisePerJudet, with a title band, an eleven-column header and a totals row taken
''' from that form's status labels. PrintDocument1 raises BeginPrint and then PrintPage once per
''' page, and PrintPage keeps its place across those calls in the shared fields pageCount and
''' pageTotal. It computes the page count on its first call and clears both fields when the last
''' page is done. The toolbar buttons page through PrintPreviewControl1 with DisplayPage and
''' nNrOfPages, and the print button sends the same document to a printer chosen in PrintDialog1.
''' </summary>
Public Class frmRaportFacturiEmisePerJudetTip
    Dim pageCount As Integer 'variabila ce numără paginile curentă
    Dim pageTotal As Integer 'variabila care reţine nr. total de pagini
    ''' <summary>
    ''' Zero-based index of the page currently shown in the preview. It is kept apart from pageCount
    ''' so that browsing never disturbs a run of PrintPage.
    ''' </summary>
    Dim DisplayPage As Integer
    ''' <summary>
    ''' Copy of pageTotal kept for the navigation buttons. PrintPage clears pageTotal at the end of
    ''' every run but never clears this field, so Next and Last still know the page count
    ''' afterwards; it stays 0 until PrintPage has run once.
    ''' </summary>
    Dim nNrOfPages As Integer
    ''' <summary>
    ''' Highest row slot index on a page. Slots run from 0 to linesPerPage, so each page holds
    ''' linesPerPage + 1 rows; PrintPage sets it before any use.
    ''' </summary>
    Dim linesPerPage As Integer
    ''' <summary>
    ''' Points at the grid of the other form, so the report always prints that grid's current rows
    ''' and nothing is copied.
    ''' </summary>
    Dim dbGridView As System.Windows.Forms.DataGridView

    ''' <summary>
    ''' Disposing here releases the form and its print components each time the window closes,
    ''' including a close started by ToolStripButton7.
    ''' </summary>
    Private Sub frmRaportFacturiEmisePerJudetTip_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Me.Dispose()
    End Sub
    Private Sub frmRaportFacturiEmisePerJudetTip_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' This must run before any page is rendered, because PrintPage reads every row and the row
        ' count through this field.
        dbGridView = frmRaportFacturiEmisePerJudet.DataGridView1
        ' The zoom and the status text are set together so the label matches the starting zoom of
        ' 100%.
        PrintPreviewControl1.Zoom = 1
        ToolStripStatusLabel3.Text = "Zoom: 100%"
        ToolStripStatusLabel1.Text = "Pagina curentă: 1"
        PrintDocument1.DefaultPageSettings.Landscape = True
        ' The document name is set to the estimated page count, converted to text: 45 rows gives
        ' Ceiling(46 / 20) = 3, so the name is "3".
        PrintDocument1.DocumentName = CInt(Math.Ceiling((dbGridView.Rows.Count + 1) / 20))
    End Sub
    Private Sub frmRaportFacturiEmisePerJudetTip_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        ' Each of the three labels takes 205/640 of the form width, so together they fill roughly
        ' the status strip. A form 800 wide gives 256.25, which is rounded to 256 on assignment.
        ToolStripStatusLabel1.Width = (Me.Width * 205) / 640
        ToolStripStatusLabel2.Width = (Me.Width * 205) / 640
        ToolStripStatusLabel3.Width = (Me.Width * 205) / 640
    End Sub
    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        ' Turning off file output, selection and page ranges leaves the dialog with only the
        ' printer choice and copy settings, because PrintPage always produces the whole report
        ' from the first page.
        PrintDialog1.AllowPrintToFile = False
        PrintDialog1.AllowSelection = False
        PrintDialog1.AllowSomePages = False
        PrintDialog1.Document = PrintDocument1
        ' Nothing is printed if the dialog is cancelled.
        If (PrintDialog1.ShowDialog() = DialogResult.OK) Then
            PrintDocument1.PrinterSettings = PrintDialog1.PrinterSettings
            ' Landscape is set again after the dialog's printer settings are taken over, so the
            ' 1000-wide table layout still fits across the page.
            PrintDocument1.DefaultPageSettings.Landscape = True
            ' Print() runs PrintPage again from the start. This relies on the preview run having
            ' reset pageCount and pageTotal to 0.
            ' previzualizarea (in Mono) lasa documentul legat de controlerul ei; tiparirea trebuie sa mearga la imprimanta
            PrintDocument1.PrintController = New ControlerTiparire()
            PrintDocument1.Print()
        End If
    End Sub
    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        ' StartPage and DisplayPage are changed together so the later Previous and Next steps
        ' count from the page actually shown.
        PrintPreviewControl1.StartPage = 0
        DisplayPage = 0
        ToolStripStatusLabel1.Text = "Pagina curentă: 1"
    End Sub
    Private Sub ToolStripButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton3.Click
        ' On page 0 this does nothing, so the index never goes below zero.
        If DisplayPage <> 0 Then
            DisplayPage = DisplayPage - 1
            PrintPreviewControl1.StartPage = DisplayPage
            ToolStripStatusLabel1.Text = "Pagina curentă: " & DisplayPage + 1
        End If
    End Sub
    Private Sub ToolStripButton4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton4.Click
        ' The upper bound comes from nNrOfPages, so Next does nothing until PrintPage has counted
        ' the pages. With 3 pages it stops at index 2.
        If DisplayPage < nNrOfPages - 1 Then
            DisplayPage = DisplayPage + 1
            PrintPreviewControl1.StartPage = DisplayPage
            ToolStripStatusLabel1.Text = "Pagina curentă: " & DisplayPage + 1
        End If
    End Sub
    Private Sub ToolStripButton5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton5.Click
        ' The guard skips the jump while the page count is still unknown; otherwise StartPage
        ' would be set to -1.
        If nNrOfPages > 0 Then
            PrintPreviewControl1.StartPage = nNrOfPages - 1
            DisplayPage = nNrOfPages - 1
            ToolStripStatusLabel1.Text = "Pagina curentă: " & DisplayPage + 1
        End If
    End Sub
    Private Sub LătimeaPaginiiToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LătimeaPaginiiToolStripMenuItem.Click
        ' AutoZoom makes the control pick its own zoom to fit the pages, so the label shows "Auto"
        ' and not a percentage.
        PrintPreviewControl1.AutoZoom = True
        ToolStripStatusLabel3.Text = "Zoom: Auto"
    End Sub
    Private Sub ToolStripMenuItem6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem6.Click
        ' Each zoom item sets a fixed factor (1 means 100%) and writes the matching percentage to
        ' the status label.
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
        ' Opens the topic "Prezentare.htm" from the help file "ixmeLia.chm", with this form as the
        ' owner.
        Help.ShowHelp(Me, "ixmeLia.chm", HelpNavigator.Topic, "Prezentare.htm")
    End Sub
    Private Sub ToolStripButton7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton7.Click
        ' Close raises FormClosing, and that handler then disposes the form.
        Me.Close()
    End Sub

    Private Sub PrintDocument1_BeginPrint(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintEventArgs) Handles PrintDocument1.BeginPrint
        ' Both counters start at zero for every run, whether for the preview or the printer. A
        ' zero pageTotal also makes the first PrintPage call recompute the page count.
        pageCount = 0
        pageTotal = 0
    End Sub

    Private Sub PrintDocument1_PrintPage(ByVal sender As System.Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument1.PrintPage
        ' All positions are in the page units of the Graphics object. The table is 1000 wide and
        ' starts 35 from the left and top edges.
        Dim leftmargin As Single = 35
        Dim topmargin As Single = 35
        Dim sValoareaStr As String = ""
        Dim j As Integer, i As Integer
        Dim nLinieNr As Integer = 1

        ' The fonts are created again for every page and are released in the Finally block at the
        ' end of the method.
        Dim printFontTitlu As New System.Drawing.Font("Arial", 14, FontStyle.Bold, GraphicsUnit.Point)
        Dim printFontAntet As New System.Drawing.Font("Arial", 11, FontStyle.Bold, GraphicsUnit.Point)
        Dim printFontTextCorp As New System.Drawing.Font("Arial", 10, FontStyle.Regular, GraphicsUnit.Point)
        Dim printFontTextCorpMic As New System.Drawing.Font("Arial", 9, FontStyle.Regular, GraphicsUnit.Point)
        Dim fontTotal As New System.Drawing.Font("Arial", 9, FontStyle.Bold, GraphicsUnit.Point)
        Dim RectPrint As New RectangleF

        ' This is true only on the first page of a run, because BeginPrint and the end-of-report
        ' steps both set pageTotal back to 0.
        If pageTotal = 0 Then
            linesPerPage = 19 'should calculate based on font used and print area
            ' Example: 45 rows \ 20 + 1 gives 3. The + 1 leaves room for the totals row.
            pageTotal = dbGridView.Rows.Count \ (linesPerPage + 1) + 1
            ' The count is copied for the preview buttons before anything can reset pageTotal.
            nNrOfPages = pageTotal
            ' The page count is shown in the status strip as soon as the first page is laid out.
            ToolStripStatusLabel2.Text = "Număr de pagini: " & pageTotal
        End If

        ' The title band is 85 high and made of three boxes, 275 + 525 + 200 = 1000 wide: the
        ' company name, the report title and the page number.
        RectPrint = New RectangleF(leftmargin, topmargin, 275, 85)
        Dim SF As New StringFormat(StringFormatFlags.NoClip)
        Try
        ' The company name drawn in the first box comes from the "Denumire" setting of this
        ' private settings file.
        Dim settings As New AppSettings(AppSettings.Config.PrivateFile)
        SF.Alignment = StringAlignment.Center
        SF.HotkeyPrefix = System.Drawing.Text.HotkeyPrefix.None
        e.Graphics.DrawString(settings.GetSetting("Denumire"), printFontAntet, Brushes.Black, RectPrint, SF)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(RectPrint))

        ' The middle box is filled gray first and outlined afterwards, so the fill does not cover
        ' the border. The text box under it is moved down 5 so the title does not touch the top
        ' edge.
        RectPrint = New RectangleF(leftmargin + 275, topmargin, 525, 85)
        e.Graphics.FillRectangle(Brushes.LightGray, Rectangle.Truncate(RectPrint))
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(RectPrint))
        RectPrint = New RectangleF(leftmargin + 275, topmargin + 5, 525, 80)
        ' The title has three lines: a fixed caption, the other form's caption from its 30th
        ' character to the end (Mid takes what is left when the length runs past the end), and the
        ' current choice in that form's combo box.
        e.Graphics.DrawString("Raport facturi emise / judeţ" & vbCrLf & Mid(frmRaportFacturiEmisePerJudet.Text, 30, frmRaportFacturiEmisePerJudet.Text.Length) & vbCrLf & frmRaportFacturiEmisePerJudet.ToolStripComboBox1.Text, printFontTitlu, Brushes.Black, RectPrint, SF)

        RectPrint = New RectangleF(leftmargin + 800, topmargin, 200, 85)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(RectPrint))
        RectPrint = New RectangleF(leftmargin + 800, topmargin + 10, 200, 20)
        ' pageCount is zero-based, so the first page reads "Pagina 1 din 3" when pageTotal is 3.
        e.Graphics.DrawString("Pagina " & pageCount + 1 & " din " & pageTotal, printFontTextCorp, Brushes.Black, RectPrint, SF)

        'antetul      
        RectPrint = New RectangleF(leftmargin, topmargin + 85, 1000, 45)
        ' The header row sits under the title band, from 85 to 130. Its eleven column widths (80,
        ' 80, 80, 80, 120, 100, 90, 100, 90, 90, 90) add up to 1000, and the data grid and the
        ' totals row reuse the same x offsets.
        e.Graphics.FillRectangle(Brushes.LightGray, Rectangle.Truncate(RectPrint))
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(RectPrint))
        ' Each header cell is outlined at full height, and its caption is drawn in a rectangle 5
        ' lower and 5 shorter to leave a small top padding.
        RectPrint = New RectangleF(leftmargin, topmargin + 85, 80, 45)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(RectPrint))
        RectPrint = New RectangleF(leftmargin, topmargin + 90, 80, 40)
        e.Graphics.DrawString("Serie", printFontTextCorp, Brushes.Black, RectPrint, SF)
        RectPrint = New RectangleF(leftmargin + 80, topmargin + 85, 80, 45)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(RectPrint))
        RectPrint = New RectangleF(leftmargin + 80, topmargin + 90, 80, 40)
        e.Graphics.DrawString("Număr", printFontTextCorp, Brushes.Black, RectPrint, SF)
        RectPrint = New RectangleF(leftmargin + 160, topmargin + 85, 80, 45)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(RectPrint))
        RectPrint = New RectangleF(leftmargin + 160, topmargin + 90, 80, 40)
        e.Graphics.DrawString("Data", printFontTextCorp, Brushes.Black, RectPrint, SF)
        RectPrint = New RectangleF(leftmargin + 240, topmargin + 85, 80, 45)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(RectPrint))
        RectPrint = New RectangleF(leftmargin + 240, topmargin + 90, 80, 40)
        e.Graphics.DrawString("Data scadentă", printFontTextCorp, Brushes.Black, RectPrint, SF)
        RectPrint = New RectangleF(leftmargin + 320, topmargin + 85, 120, 45)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(RectPrint))
        RectPrint = New RectangleF(leftmargin + 320, topmargin + 90, 120, 40)
        e.Graphics.DrawString("Cumpărător", printFontTextCorp, Brushes.Black, RectPrint, SF)
        RectPrint = New RectangleF(leftmargin + 440, topmargin + 85, 100, 45)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(RectPrint))
        RectPrint = New RectangleF(leftmargin + 440, topmargin + 90, 100, 40)
        e.Graphics.DrawString("Nr. ordine Reg. Com.", printFontTextCorp, Brushes.Black, RectPrint, SF)
        RectPrint = New RectangleF(leftmargin + 540, topmargin + 85, 90, 45)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(RectPrint))
        RectPrint = New RectangleF(leftmargin + 540, topmargin + 90, 90, 40)
        e.Graphics.DrawString("CIF / CUI", printFontTextCorp, Brushes.Black, RectPrint, SF)
        RectPrint = New RectangleF(leftmargin + 630, topmargin + 85, 100, 45)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(RectPrint))
        RectPrint = New RectangleF(leftmargin + 630, topmargin + 90, 100, 40)
        e.Graphics.DrawString("Judeţul", printFontTextCorp, Brushes.Black, RectPrint, SF)
        RectPrint = New RectangleF(leftmargin + 730, topmargin + 85, 90, 45)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(RectPrint))
        RectPrint = New RectangleF(leftmargin + 730, topmargin + 90, 90, 40)
        e.Graphics.DrawString("Valoare fără TVA", printFontTextCorp, Brushes.Black, RectPrint, SF)
        RectPrint = New RectangleF(leftmargin + 820, topmargin + 85, 90, 45)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(RectPrint))
        RectPrint = New RectangleF(leftmargin + 820, topmargin + 90, 90, 40)
        e.Graphics.DrawString("Valoare TVA", printFontTextCorp, Brushes.Black, RectPrint, SF)
        RectPrint = New RectangleF(leftmargin + 910, topmargin + 85, 90, 45)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(RectPrint))
        RectPrint = New RectangleF(leftmargin + 910, topmargin + 90, 90, 40)
        e.Graphics.DrawString("Total", printFontTextCorp, Brushes.Black, RectPrint, SF)

        'desenarea dreptunghiurilor
        For j = 0 To linesPerPage
            ' Slot j starts at 35 + 130 + 30·j. With linesPerPage at 19 this draws 20 empty rows
            ' whose bottom edge is at 765, so the ruled grid looks the same on every page, partly
            ' empty or not.
            i = topmargin + (j * 30) + 130
            RectPrint = New RectangleF(leftmargin, i, 80, 30)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(RectPrint))
            RectPrint = New RectangleF(leftmargin + 80, i, 80, 30)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(RectPrint))
            RectPrint = New RectangleF(leftmargin + 160, i, 80, 30)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(RectPrint))
            RectPrint = New RectangleF(leftmargin + 240, i, 80, 30)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(RectPrint))
            RectPrint = New RectangleF(leftmargin + 320, i, 120, 30)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(RectPrint))
            RectPrint = New RectangleF(leftmargin + 440, i, 100, 30)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(RectPrint))
            RectPrint = New RectangleF(leftmargin + 540, i, 90, 30)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(RectPrint))
            RectPrint = New RectangleF(leftmargin + 630, i, 100, 30)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(RectPrint))
            RectPrint = New RectangleF(leftmargin + 730, i, 90, 30)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(RectPrint))
            RectPrint = New RectangleF(leftmargin + 820, i, 90, 30)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(RectPrint))
            RectPrint = New RectangleF(leftmargin + 910, i, 90, 30)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(RectPrint))
        Next

        ' This is true when no data rows are left for this page, that is pageCount·20 =
        ' Rows.Count. With 40 rows, pageTotal is 40 \ 20 + 1 = 3, and page index 2 holds only the
        ' totals. With an empty grid, 0 + 1 = 0 + 1, so a single page with only totals is printed.
        If ((pageCount * (linesPerPage + 1)) + (nLinieNr) = dbGridView.Rows.Count + 1) Then 'iese din bucla si se tipareste totalul
            ' The totals go in slot 0, the first data row under the header.
            i = topmargin + 130

            RectPrint = New RectangleF(leftmargin + 630, i, 100, 30)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(RectPrint))
            e.Graphics.DrawString("Total:", fontTotal, Brushes.Black, RectPrint, SF)
            RectPrint = New RectangleF(leftmargin + 730, i, 90, 30)
            e.Graphics.DrawString(frmRaportFacturiEmisePerJudet.ToolStripStatusLabel6.Text, fontTotal, Brushes.Black, RectPrint, SF)
            RectPrint = New RectangleF(leftmargin + 820, i, 90, 30)
            e.Graphics.DrawString(frmRaportFacturiEmisePerJudet.ToolStripStatusLabel5.Text, fontTotal, Brushes.Black, RectPrint, SF)
            RectPrint = New RectangleF(leftmargin + 910, i, 90, 30)
            e.Graphics.DrawString(frmRaportFacturiEmisePerJudet.ToolStripStatusLabel2.Text, fontTotal, Brushes.Black, RectPrint, SF)

            ' The counters are cleared here as well as in BeginPrint, so the next run starts from
            ' the first page and recomputes pageTotal.
            pageCount = 0
            pageTotal = 0

            nLinieNr = 1
            e.HasMorePages = False
            Exit Sub
        End If

        'completarea primei linii din pagina curentă
        i = topmargin + 130
        RectPrint = New RectangleF(leftmargin, i, 80, 30)
        ' Page p starts at grid row p·(linesPerPage + 1), so page index 1 starts at row 20. Slot 0
        ' is filled outside the loop because the check at the top of the method has already
        ' handled the case where this row does not exist. Cells 0 to 10 go to the eleven columns
        ' in order.
        sValoareaStr = dbGridView.Rows(pageCount * (linesPerPage + 1)).Cells(0).Value.ToString()
        e.Graphics.DrawString(sValoareaStr, printFontTextCorpMic, Brushes.Black, RectPrint, SF)
        RectPrint = New RectangleF(leftmargin + 80, i, 80, 30)
        sValoareaStr = dbGridView.Rows(pageCount * (linesPerPage + 1)).Cells(1).Value.ToString()
        e.Graphics.DrawString(sValoareaStr, printFontTextCorpMic, Brushes.Black, RectPrint, SF)
        RectPrint = New RectangleF(leftmargin + 160, i, 80, 30)
        sValoareaStr = dbGridView.Rows(pageCount * (linesPerPage + 1)).Cells(2).Value.ToString() 'value => data
        e.Graphics.DrawString(sValoareaStr, printFontTextCorpMic, Brushes.Black, RectPrint, SF)
        RectPrint = New RectangleF(leftmargin + 240, i, 80, 30)
        sValoareaStr = dbGridView.Rows(pageCount * (linesPerPage + 1)).Cells(3).Value.ToString() 'value => data scad
        e.Graphics.DrawString(sValoareaStr, printFontTextCorpMic, Brushes.Black, RectPrint, SF)
        RectPrint = New RectangleF(leftmargin + 320, i, 120, 30)
        sValoareaStr = dbGridView.Rows(pageCount * (linesPerPage + 1)).Cells(4).Value.ToString() 'value => denumire
        e.Graphics.DrawString(sValoareaStr, printFontTextCorpMic, Brushes.Black, RectPrint, SF)
        RectPrint = New RectangleF(leftmargin + 440, i, 100, 30)
        sValoareaStr = dbGridView.Rows(pageCount * (linesPerPage + 1)).Cells(5).Value.ToString() 'value => nrOrdine
        e.Graphics.DrawString(sValoareaStr, printFontTextCorpMic, Brushes.Black, RectPrint, SF)
        RectPrint = New RectangleF(leftmargin + 540, i, 90, 30)
        sValoareaStr = dbGridView.Rows(pageCount * (linesPerPage + 1)).Cells(6).Value.ToString() 'value => cif
        e.Graphics.DrawString(sValoareaStr, printFontTextCorpMic, Brushes.Black, RectPrint, SF)
        RectPrint = New RectangleF(leftmargin + 630, i, 100, 30)
        sValoareaStr = dbGridView.Rows(pageCount * (linesPerPage + 1)).Cells(7).Value.ToString() 'value => judet
        e.Graphics.DrawString(sValoareaStr, printFontTextCorpMic, Brushes.Black, RectPrint, SF)
        RectPrint = New RectangleF(leftmargin + 730, i, 90, 30)
        sValoareaStr = dbGridView.Rows(pageCount * (linesPerPage + 1)).Cells(8).Value.ToString()
        e.Graphics.DrawString(sValoareaStr, printFontTextCorpMic, Brushes.Black, RectPrint, SF)
        RectPrint = New RectangleF(leftmargin + 820, i, 90, 30)
        sValoareaStr = dbGridView.Rows(pageCount * (linesPerPage + 1)).Cells(9).Value.ToString() 'value => valoareTva
        e.Graphics.DrawString(sValoareaStr, printFontTextCorpMic, Brushes.Black, RectPrint, SF)
        RectPrint = New RectangleF(leftmargin + 910, i, 90, 30)
        sValoareaStr = dbGridView.Rows(pageCount * (linesPerPage + 1)).Cells(10).Value.ToString() 'value => total
        e.Graphics.DrawString(sValoareaStr, printFontTextCorpMic, Brushes.Black, RectPrint, SF)

        ' The loop fills slots 1 to linesPerPage. It stops early, after drawing the totals, as
        ' soon as the next row index would equal Rows.Count.
        While Not nLinieNr > linesPerPage
            ' Example with 45 rows: page index 2 starts at row 40, rows 40 to 44 fill slots 0 to
            ' 4, and at nLinieNr 5, 40 + 5 = 45, so the totals go in slot 5.
            If (pageCount * (linesPerPage + 1)) + (nLinieNr) = dbGridView.Rows.Count Then 'iese din bucla si se tipareste totalul
                ' Only the "Total:" cell is outlined again. The three amounts are drawn into cells
                ' the grid loop has already ruled, and they come from status labels 6, 5 and 2 of
                ' the other form.
                i = topmargin + (nLinieNr * 30) + 130

                RectPrint = New RectangleF(leftmargin + 630, i, 100, 30)
                e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(RectPrint))
                e.Graphics.DrawString("Total:", fontTotal, Brushes.Black, RectPrint, SF)
                RectPrint = New RectangleF(leftmargin + 730, i, 90, 30)
                e.Graphics.DrawString(frmRaportFacturiEmisePerJudet.ToolStripStatusLabel6.Text, fontTotal, Brushes.Black, RectPrint, SF)
                RectPrint = New RectangleF(leftmargin + 820, i, 90, 30)
                e.Graphics.DrawString(frmRaportFacturiEmisePerJudet.ToolStripStatusLabel5.Text, fontTotal, Brushes.Black, RectPrint, SF)
                RectPrint = New RectangleF(leftmargin + 910, i, 90, 30)
                e.Graphics.DrawString(frmRaportFacturiEmisePerJudet.ToolStripStatusLabel2.Text, fontTotal, Brushes.Black, RectPrint, SF)

                ' When the totals are printed, the report ends even if pageTotal would allow more
                ' pages.
                pageCount = 0
                pageTotal = 0

                nLinieNr = 1
                e.HasMorePages = False
                Exit Sub
            End If

            ' Same vertical formula as the grid loop, so the text of slot n falls inside the
            ' rectangle drawn for j = n.
            i = topmargin + (nLinieNr * 30) + 130
            RectPrint = New RectangleF(leftmargin, i, 80, 30)
            ' The row index is the page's first row plus the slot number. The exit check above
            ' guarantees it is below Rows.Count.
            sValoareaStr = dbGridView.Rows(pageCount * (linesPerPage + 1) + nLinieNr).Cells(0).Value.ToString()
            e.Graphics.DrawString(sValoareaStr, printFontTextCorpMic, Brushes.Black, RectPrint, SF)
            RectPrint = New RectangleF(leftmargin + 80, i, 80, 30)
            sValoareaStr = dbGridView.Rows(pageCount * (linesPerPage + 1) + nLinieNr).Cells(1).Value.ToString()
            e.Graphics.DrawString(sValoareaStr, printFontTextCorpMic, Brushes.Black, RectPrint, SF)
            RectPrint = New RectangleF(leftmargin + 160, i, 80, 30)
            sValoareaStr = dbGridView.Rows(pageCount * (linesPerPage + 1) + nLinieNr).Cells(2).Value.ToString() 'data
            e.Graphics.DrawString(sValoareaStr, printFontTextCorpMic, Brushes.Black, RectPrint, SF)
            RectPrint = New RectangleF(leftmargin + 240, i, 80, 30)
            sValoareaStr = dbGridView.Rows(pageCount * (linesPerPage + 1) + nLinieNr).Cells(3).Value.ToString() 'data scad
            e.Graphics.DrawString(sValoareaStr, printFontTextCorpMic, Brushes.Black, RectPrint, SF)
            RectPrint = New RectangleF(leftmargin + 320, i, 120, 30)
            sValoareaStr = dbGridView.Rows(pageCount * (linesPerPage + 1) + nLinieNr).Cells(4).Value.ToString() 'denumire
            e.Graphics.DrawString(sValoareaStr, printFontTextCorpMic, Brushes.Black, RectPrint, SF)
            RectPrint = New RectangleF(leftmargin + 440, i, 100, 30)
            sValoareaStr = dbGridView.Rows(pageCount * (linesPerPage + 1) + nLinieNr).Cells(5).Value.ToString() 'nrOrdine
            e.Graphics.DrawString(sValoareaStr, printFontTextCorpMic, Brushes.Black, RectPrint, SF)
            RectPrint = New RectangleF(leftmargin + 540, i, 90, 30)
            sValoareaStr = dbGridView.Rows(pageCount * (linesPerPage + 1) + nLinieNr).Cells(6).Value.ToString() 'cif
            e.Graphics.DrawString(sValoareaStr, printFontTextCorpMic, Brushes.Black, RectPrint, SF)
            RectPrint = New RectangleF(leftmargin + 630, i, 100, 30)
            sValoareaStr = dbGridView.Rows(pageCount * (linesPerPage + 1) + nLinieNr).Cells(7).Value.ToString() 'judet
            e.Graphics.DrawString(sValoareaStr, printFontTextCorpMic, Brushes.Black, RectPrint, SF)
            RectPrint = New RectangleF(leftmargin + 730, i, 90, 30)
            sValoareaStr = dbGridView.Rows(pageCount * (linesPerPage + 1) + nLinieNr).Cells(8).Value.ToString()
            e.Graphics.DrawString(sValoareaStr, printFontTextCorpMic, Brushes.Black, RectPrint, SF)
            RectPrint = New RectangleF(leftmargin + 820, i, 90, 30)
            sValoareaStr = dbGridView.Rows(pageCount * (linesPerPage + 1) + nLinieNr).Cells(9).Value.ToString() 'valTva
            e.Graphics.DrawString(sValoareaStr, printFontTextCorpMic, Brushes.Black, RectPrint, SF)
            RectPrint = New RectangleF(leftmargin + 910, i, 90, 30)
            sValoareaStr = dbGridView.Rows(pageCount * (linesPerPage + 1) + nLinieNr).Cells(10).Value.ToString() 'total
            e.Graphics.DrawString(sValoareaStr, printFontTextCorpMic, Brushes.Black, RectPrint, SF)

            ' The counter only moves up after a whole row is drawn, so the exit check always tests
            ' the next row that would be printed.
            nLinieNr = nLinieNr + 1
        End While

        ' This point is reached only when all linesPerPage + 1 slots hold data, so the next page
        ' continues with the following block of rows.
        pageCount = pageCount + 1
        ' Setting HasMorePages to True makes the print controller call PrintPage again with
        ' pageCount one higher.
        If pageCount < pageTotal Then
            e.HasMorePages = True
        Else
            ' If pages run out before the totals row is reached, the state is still cleared so
            ' that the next run starts over.
            pageCount = 0
            pageTotal = 0
            nLinieNr = 1
            e.HasMorePages = False
        End If
        Finally
            ' The Finally block runs even on an early Exit Sub or an exception, so the string
            ' format and the five fonts created for this page are always disposed.
            SF.Dispose()
            printFontTitlu.Dispose()
            printFontAntet.Dispose()
            printFontTextCorp.Dispose()
            printFontTextCorpMic.Dispose()
            fontTotal.Dispose()
        End Try
    End Sub
End Class
