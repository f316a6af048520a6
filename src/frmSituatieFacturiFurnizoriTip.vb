''' <summary>
''' Previews and prints a landscape report of invoice, supplier and payment columns, reading each
''' cell from DataGridView7 on frmMain, and lets the user page through and zoom the preview. Load
''' binds the grid and sets landscape. The PrintPage handler draws each page: a fixed header, then a
''' 15-row grid filled from consecutive grid rows. The preview control and the Print button both use
''' PrintDocument1, so both run this same handler. pageCount and pageTotal carry state between the
''' PrintPage calls of one run; BeginPrint and the last page reset them to 0, and pageTotal = 0
''' tells PrintPage to recompute the page count. The navigation buttons rely on nNrOfPages, which
''' only PrintPage sets, so they have no pages to move to until a render has run.
''' </summary>
Public Class frmSituatieFacturiFurnizoriTip

    ''' <summary>
    ''' Zero-based index of the page PrintPage draws next; it advances after each full page and goes
    ''' back to 0 when a run ends.
    ''' </summary>
    Private pageCount As Integer                                        'contor pentru optiunea Tipareste
    ''' <summary>
    ''' Set on the first page of a run to Ceiling(rows / 15); 0 means it has not yet been computed
    ''' for the current run.
    ''' </summary>
    Private pageTotal As Integer                                        'totalul de pagini
    ''' <summary>
    ''' Zero-based; the status label always shows DisplayPage + 1.
    ''' </summary>
    Dim DisplayPage As Integer                                          'pagina afisată in preview
    ''' <summary>
    ''' Copy of pageTotal that survives pageTotal's reset, so preview navigation still knows the
    ''' last page; it stays 0 until PrintPage has run.
    ''' </summary>
    Dim nNrOfPages As Integer                                           'numarul total de pagini

    ''' <summary>
    ''' PrintPage sets this to 14, but each page holds linesPerPage + 1 = 15 rows, because the row
    ''' loops run from 0 to linesPerPage.
    ''' </summary>
    Dim linesPerPage As Integer
    ''' <summary>
    ''' Reference to the main form's grid, so PrintPage reads whatever rows the grid holds at render
    ''' time.
    ''' </summary>
    Dim dbGridView As DataGridView

    Private Sub frmSituatieFacturiFurnizoriTip_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Releases the form and its print components as it closes, including when the Close button
        ' is used.
        Dispose()
    End Sub

    Private Sub frmSituatieFacturiFurnizoriTip_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Must be set before any render, because PrintPage reads rows only through this reference.
        dbGridView = frmMain.DataGridView7
        ' Starts at 100%, matching the zoom label set next.
        Me.PrintPreviewControl1.Zoom = 1
        Me.ToolStripStatusLabel3.Text = "Zoom: 100%"
        Me.ToolStripStatusLabel1.Text = "Pagina curentă: 1"
        '------------------------------------------------------------------------------------------------------------------
        'seteaza optiunea default pentru orientarea listei
        Me.PrintDocument1.DefaultPageSettings.Landscape = True
        ' The document name is the row count divided by 10, rounded up, as text; e.g. 25 rows give
        ' "3".
        Me.PrintDocument1.DocumentName = CStr(CInt(Math.Ceiling(dbGridView.Rows.Count / 10)))

    End Sub

    Private Sub frmSituatieFacturiFurnizoriTip_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize

        ' Each of the three status labels gets 205/640 of the form width; e.g. a 640-wide form
        ' gives 205 each and a 1280-wide form gives 410.
        ToolStripStatusLabel1.Width = CInt(Math.Round(Me.Width * 205 / 640))
        ToolStripStatusLabel2.Width = CInt(Math.Round(Me.Width * 205 / 640))
        ToolStripStatusLabel3.Width = CInt(Math.Round(Me.Width * 205 / 640))

    End Sub

    ''' <summary>
    ''' Prints on the printer chosen in the dialog; PrintPage draws these pages too, so printed
    ''' pages match the preview.
    ''' </summary>
    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        ' With file output, selection and page ranges turned off, the dialog can only print the
        ' whole report.
        Me.PrintDialog1.AllowPrintToFile = False
        Me.PrintDialog1.AllowSelection = False
        Me.PrintDialog1.AllowSomePages = False
        Me.PrintDialog1.Document = Me.PrintDocument1
        If PrintDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            ' First adjust user print dialog setting for what 
            ' user placed within their preferences.
            Me.PrintDocument1.PrinterSettings = PrintDialog1.PrinterSettings
            ' Landscape is set again after the dialog's printer settings are applied. The layout
            ' reaches 1035 units across (35 margin plus 1000), about 10.35 inches at the default
            ' hundredth-inch print unit.
            Me.PrintDocument1.DefaultPageSettings.Landscape = True
            ' Now we print all enabled pages contained within the set page ranges.
            ' Mono's preview control leaves its own controller on the document, so printing goes
            ' through a standard one and the document is handed back to the preview afterwards.
            Me.PrintDocument1.PrintController = New ControlerTiparire()
            Me.PrintDocument1.Print()
            Me.PrintPreviewControl1.Document = Me.PrintDocument1
        End If
    End Sub

    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        ' Jumps to the first page; DisplayPage is zero-based.
        PrintPreviewControl1.StartPage = 0
        DisplayPage = 0
        ToolStripStatusLabel1.Text = "Pagina curentă: 1"
    End Sub

    Private Sub ToolStripButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton3.Click
        ' Stops at the first page, so DisplayPage never goes negative.
        If DisplayPage <> 0 Then
            DisplayPage = DisplayPage - 1
            PrintPreviewControl1.StartPage = DisplayPage
            ToolStripStatusLabel1.Text = "Pagina curentă: " & CStr(DisplayPage + 1)
        End If
    End Sub

    Private Sub ToolStripButton4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton4.Click
        ' nNrOfPages is 0 until PrintPage has run, so this never advances before a render; e.g.
        ' with 3 pages it stops at DisplayPage 2.
        If DisplayPage < nNrOfPages - 1 Then
            DisplayPage = DisplayPage + 1
            PrintPreviewControl1.StartPage = DisplayPage
            ToolStripStatusLabel1.Text = "Pagina curentă: " & CStr(DisplayPage + 1)
        End If
    End Sub

    Private Sub ToolStripButton5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton5.Click
        ' Math.Max keeps the index at 0 when no page count is known yet, instead of -1.
        PrintPreviewControl1.StartPage = Math.Max(nNrOfPages - 1, 0)
        DisplayPage = Math.Max(nNrOfPages - 1, 0)
        ToolStripStatusLabel1.Text = "Pagina curentă: " & CStr(DisplayPage + 1)
    End Sub

    Private Sub LătimeaPaginiiToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LătimeaPaginiiToolStripMenuItem.Click
        ' AutoZoom lets the control choose a zoom that fits the page; the fixed-zoom items turn it
        ' off again by setting Zoom.
        PrintPreviewControl1.AutoZoom = True
        ToolStripStatusLabel3.Text = "Zoom: Auto"
    End Sub

    Private Sub ToolStripMenuItem6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem6.Click
        ' Zoom is a scale factor, where 1 means 100%.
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
        ' read the context help from the CHM file
        Help.ShowHelp(Me, "ixmeLia.chm", HelpNavigator.Topic, "Prezentare.htm")
    End Sub

    Private Sub ToolStripButton7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton7.Click
        ' Closing raises FormClosing, which disposes the form.
        Close()
    End Sub

    Private Sub PrintDocument1_BeginPrint(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintEventArgs) Handles PrintDocument1.BeginPrint
        ' Runs at the start of every preview or print run, so PrintPage starts at page 0 and
        ' recomputes pageTotal.
        pageCount = 0
        pageTotal = 0
    End Sub

    ''' <summary>
    ''' Draws one page per call: header, column titles and an empty 15-row grid, then rows from
    ''' index pageCount * 15 onward. It sets HasMorePages to request the next page.
    ''' </summary>
    Private Sub PrintDocument1_PrintPage(ByVal sender As System.Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument1.PrintPage
        ' ''exemplu
        ''http://support.microsoft.com/kb/308423
        Dim xSpace As Single = 35
        ' Left and top margin in print units; every box below is offset from these two values.
        Dim ySpace As Single = 35

        Dim cellText As String = ""                'coloana curenta care se imprima
        Dim k, i As Integer
        Dim iRowNb As Integer = 1                                           'numarul randului aflat in curs de tiparire

        'font-urile utilizate
        Dim fntTitle As New Font("Arial", 14, FontStyle.Bold, GraphicsUnit.Point)
        Dim fnt11Bold As New Font("Arial", 11, FontStyle.Bold, GraphicsUnit.Point)
        Dim fnt10 As New Font("Arial", 10, FontStyle.Regular, GraphicsUnit.Point)
        Dim fntRows As New Font("Arial", 9, FontStyle.Regular, GraphicsUnit.Point)

        Dim r1 As RectangleF
        ' NoClip lets text that does not fit its box draw past the box edges instead of being cut
        ' off.
        Dim drawFormat As New StringFormat(StringFormatFlags.NoClip)
        ' The Finally block disposes the fonts and the format on every exit, including Exit Sub on
        ' the last page and an exception from a cell read.
        Try
        '-------------------------------------------------------------------------------------------------------------------
        If pageTotal = 0 Then
            linesPerPage = 14
            ' Each page takes 15 rows; e.g. 32 rows give Ceiling(32 / 15) = 3 pages. An empty grid
            ' gives 0, so the page box then reads "Pagina 1 din 0".
            pageTotal = CInt(Math.Ceiling(dbGridView.Rows.Count / (linesPerPage + 1)))
            ' Kept separately because pageTotal is reset to 0 when the run ends, while the
            ' navigation buttons still need the count.
            nNrOfPages = pageTotal
            Me.ToolStripStatusLabel2.Text = "Număr de pagini: " & pageTotal
        End If

        ' Header strip: a company box 275 wide, a grey title box 525 wide and a page box 200 wide,
        ' 1000 in total and 40 high.
        r1 = New RectangleF(xSpace, ySpace, 275, 40)                ' casete pentru antetul listei
        Dim appS As New AppSettings(AppSettings.Config.PrivateFile)
        ' HotkeyPrefix None makes an ampersand in the company or supplier name print as written
        ' instead of being read as a hotkey marker.
        drawFormat.Alignment = StringAlignment.Center
        drawFormat.HotkeyPrefix = Drawing.Text.HotkeyPrefix.None
        e.Graphics.DrawString(InfoFirma.Get_InfoFirma("Denumire"), fnt11Bold, Brushes.Black, r1, drawFormat)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(r1))

        ' Grey filler between the company box and the page box; the title is drawn over it next.
        r1 = New RectangleF(xSpace + 275, ySpace, 525, 40)          ' spatiu asezat intre casete
        e.Graphics.FillRectangle(Brushes.LightGray, Rectangle.Truncate(r1))
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(r1))

        r1 = New RectangleF(xSpace + 275, ySpace + 5, 525, 20)       ' titlul listei
        e.Graphics.DrawString("Situaţie plăți facturi furnizori", fntTitle, Brushes.Black, r1, drawFormat)

        '------------------------------------------------------------------------------------------------------------------
        r1 = New RectangleF(xSpace + 800, ySpace, 200, 40)                          ' caseta cu nr. pagina 
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(r1))
        r1 = New RectangleF(xSpace + 800, ySpace + 10, 200, 20)
        ' pageCount is zero-based, so the second page of a 3-page run reads "Pagina 2 din 3".
        e.Graphics.DrawString("Pagina " & CStr(pageCount + 1) & " din " & pageTotal, fnt10, Brushes.Black, r1, drawFormat)

        ' Group header row. Its three boxes are 360, 400 and 240 wide, the sums of the column
        ' widths below: 4 x 90, then 200 + 100 + 100, then 3 x 80.
        r1 = New RectangleF(xSpace, ySpace + 40, 1000, 20)                          ' linia cu titlul coloanei
        e.Graphics.FillRectangle(Brushes.LightGray, Rectangle.Truncate(r1))
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(r1))
        r1 = New RectangleF(xSpace, ySpace + 40, 360, 20)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(r1))
        r1 = New RectangleF(xSpace, ySpace + 42, 360, 15)
        e.Graphics.DrawString("Identificare factură", fnt10, Brushes.Black, r1, drawFormat)
        r1 = New RectangleF(xSpace + 360, ySpace + 40, 400, 20)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(r1))
        r1 = New RectangleF(xSpace + 360, ySpace + 42, 400, 15)
        e.Graphics.DrawString("Detalii furnizor", fnt10, Brushes.Black, r1, drawFormat)
        r1 = New RectangleF(xSpace + 760, ySpace + 40, 240, 20)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(r1))
        r1 = New RectangleF(xSpace + 760, ySpace + 42, 240, 15)
        e.Graphics.DrawString("Situaţie factură", fnt10, Brushes.Black, r1, drawFormat)

        '------------------------------------------------------------------------------------------------------------------
        r1 = New RectangleF(xSpace, ySpace + 60, 1000, 45)                          ' zona de titlu colele dbGrid
        e.Graphics.FillRectangle(Brushes.LightGray, Rectangle.Truncate(r1))
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(r1))
        ''--serie factură,numar factură,data factură---
        r1 = New RectangleF(xSpace, ySpace + 60, 90, 45)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(r1))
        r1 = New RectangleF(xSpace, ySpace + 65, 90, 30)
        e.Graphics.DrawString("Serie factură", fnt10, Brushes.Black, r1, drawFormat)
        r1 = New RectangleF(xSpace + 90, ySpace + 60, 90, 45)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(r1))
        r1 = New RectangleF(xSpace + 90, ySpace + 65, 90, 30)
        e.Graphics.DrawString("Număr factură", fnt10, Brushes.Black, r1, drawFormat)
        r1 = New RectangleF(xSpace + 180, ySpace + 60, 90, 45)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(r1))
        r1 = New RectangleF(xSpace + 180, ySpace + 65, 90, 30)
        e.Graphics.DrawString("Dată factură", fnt10, Brushes.Black, r1, drawFormat)
        r1 = New RectangleF(xSpace + 270, ySpace + 60, 90, 45)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(r1))
        r1 = New RectangleF(xSpace + 270, ySpace + 65, 90, 30)
        e.Graphics.DrawString("Dată scad. factură", fnt10, Brushes.Black, r1, drawFormat)
        ''--denumire furnizor---
        r1 = New RectangleF(xSpace + 360, ySpace + 60, 200, 45)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(r1))
        r1 = New RectangleF(xSpace + 360, ySpace + 65, 200, 30)
        e.Graphics.DrawString("Furnizor", fnt10, Brushes.Black, r1, drawFormat)
        ''--registrul comertului---
        r1 = New RectangleF(xSpace + 560, ySpace + 60, 100, 45)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(r1))
        r1 = New RectangleF(xSpace + 560, ySpace + 65, 100, 30)
        e.Graphics.DrawString("Nr. ordine Reg. Com.", fnt10, Brushes.Black, r1, drawFormat)
        ''--CIF---
        r1 = New RectangleF(xSpace + 660, ySpace + 60, 100, 45)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(r1))
        r1 = New RectangleF(xSpace + 660, ySpace + 65, 100, 30)
        e.Graphics.DrawString("C.I.F. / C.N.P.", fnt10, Brushes.Black, r1, drawFormat)

        ''--Valoare factura---
        r1 = New RectangleF(xSpace + 760, ySpace + 60, 80, 45)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(r1))
        r1 = New RectangleF(xSpace + 760, ySpace + 65, 80, 30)
        e.Graphics.DrawString("Valoare (LEI)", fnt10, Brushes.Black, r1, drawFormat)
        ''--Achitat---
        r1 = New RectangleF(xSpace + 840, ySpace + 60, 80, 45)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(r1))
        r1 = New RectangleF(xSpace + 840, ySpace + 65, 80, 30)
        e.Graphics.DrawString("Achitat (LEI)", fnt10, Brushes.Black, r1, drawFormat)
        ''--Rest---
        r1 = New RectangleF(xSpace + 920, ySpace + 60, 80, 45)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(r1))
        r1 = New RectangleF(xSpace + 920, ySpace + 65, 80, 30)
        e.Graphics.DrawString("Rest(LEI)", fnt10, Brushes.Black, r1, drawFormat)


        '------------------------------------------------------------------------------------------------------------------
        For k = 0 To linesPerPage
            i = CInt(ySpace + (k * 45) + 105)                                       ' trece mai jos pentru urmatoarea inregistrare
            r1 = New RectangleF(xSpace, i, 1000, 45)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(r1))
            '--Serie factura--
            r1 = New RectangleF(xSpace, i, 90, 45)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(r1))
            '--Numar factura--
            r1 = New RectangleF(xSpace + 90, i, 90, 45)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(r1))
            '--Data factura--
            r1 = New RectangleF(xSpace + 180, i, 90, 45)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(r1))
            '--Data scdaenta factura--
            r1 = New RectangleF(xSpace + 270, i, 90, 45)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(r1))
            '--Furnizor--
            r1 = New RectangleF(xSpace + 360, i, 200, 45)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(r1))
            '--Registru comert--
            r1 = New RectangleF(xSpace + 560, i, 100, 45)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(r1))
            '--CIF--
            r1 = New RectangleF(xSpace + 660, i, 100, 45)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(r1))
            '--Valoare factura--
            r1 = New RectangleF(xSpace + 760, i, 80, 45)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(r1))
            '--Achitat--
            r1 = New RectangleF(xSpace + 840, i, 80, 45)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(r1))
            '--Rest--
            r1 = New RectangleF(xSpace + 920, i, 80, 45)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(r1))

        Next k

        ' iRowNb is always 1 here, so this is true when this page's first row index equals
        ' Rows.Count, meaning no rows remain. With an empty grid, one page of empty boxes prints
        ' and the run ends.
        If pageCount * (linesPerPage + 1) + iRowNb = dbGridView.Rows.Count + 1 Then
            ' Ends the run and clears the counters so the next preview or print recomputes them.
            pageCount = 0
            pageTotal = 0
            iRowNb = 1
            e.HasMorePages = False
        Else
            '----------------------------------------------------------------------------------------------------
            i = CInt(ySpace + 105)
            r1 = New RectangleF(xSpace, i, 90, 45)                                                    '--Serie factura--
            ' The printed cells are 0, 1, 2, 4, 5, 6, 7, 14, 15 and 16; other grid columns are
            ' skipped, so these indexes must follow the grid's column order.
            cellText = dbGridView.Rows(pageCount * (linesPerPage + 1)).Cells(0).Value.ToString
            e.Graphics.DrawString(cellText, fntRows, Brushes.Black, r1, drawFormat)
            r1 = New RectangleF(xSpace + 90, i, 90, 45)                                               '--Numar factura--
            cellText = dbGridView.Rows(pageCount * (linesPerPage + 1)).Cells(1).Value.ToString
            e.Graphics.DrawString(cellText, fntRows, Brushes.Black, r1, drawFormat)
            r1 = New RectangleF(xSpace + 180, i, 90, 45)                                              '--Data factura--
            ' The format string writes the date as two-digit day and month and four-digit year,
            ' separated by dots.
            cellText = Format(dbGridView.Rows(pageCount * (linesPerPage + 1)).Cells(2).Value, "dd.MM.yyyy")
            e.Graphics.DrawString(cellText, fntRows, Brushes.Black, r1, drawFormat)
            r1 = New RectangleF(xSpace + 270, i, 90, 45)                                              '--Data scadenta factura--
            ' A due date whose text is empty leaves its box blank instead of being formatted as a
            ' date.
            If dbGridView.Rows(pageCount * (linesPerPage + 1)).Cells(4).Value.ToString <> "" Then
                cellText = Format(dbGridView.Rows(pageCount * (linesPerPage + 1)).Cells(4).Value, "dd.MM.yyyy")
            Else
                cellText = ""                ' in caz ca nu are scadenta
            End If
            e.Graphics.DrawString(cellText, fntRows, Brushes.Black, r1, drawFormat)
            r1 = New RectangleF(xSpace + 360, i, 200, 45)                                             '--Furnizor--
            cellText = dbGridView.Rows(pageCount * (linesPerPage + 1)).Cells(5).Value.ToString
            e.Graphics.DrawString(cellText, fntRows, Brushes.Black, r1, drawFormat)
            r1 = New RectangleF(xSpace + 560, i, 100, 45)                                             '--Registru comert--
            cellText = dbGridView.Rows(pageCount * (linesPerPage + 1)).Cells(6).Value.ToString
            e.Graphics.DrawString(cellText, fntRows, Brushes.Black, r1, drawFormat)
            r1 = New RectangleF(xSpace + 660, i, 100, 45)                                             '--CIF--
            cellText = dbGridView.Rows(pageCount * (linesPerPage + 1)).Cells(7).Value.ToString
            e.Graphics.DrawString(cellText, fntRows, Brushes.Black, r1, drawFormat)
            r1 = New RectangleF(xSpace + 760, i, 80, 45)                                              '--Valoare factura--
            ' Amounts print as the cell's plain ToString text, with no number formatting applied.
            cellText = dbGridView.Rows(pageCount * (linesPerPage + 1)).Cells(14).Value.ToString
            e.Graphics.DrawString(cellText, fntRows, Brushes.Black, r1, drawFormat)
            r1 = New RectangleF(xSpace + 840, i, 80, 45)                                              '--Achitat--
            cellText = dbGridView.Rows(pageCount * (linesPerPage + 1)).Cells(15).Value.ToString
            e.Graphics.DrawString(cellText, fntRows, Brushes.Black, r1, drawFormat)
            r1 = New RectangleF(xSpace + 920, i, 80, 45)                                              '--Rest--
            cellText = dbGridView.Rows(pageCount * (linesPerPage + 1)).Cells(16).Value.ToString
            e.Graphics.DrawString(cellText, fntRows, Brushes.Black, r1, drawFormat)
            '----------------------------------------------------------------------------------------------------

            For k = 1 To linesPerPage
                ' E.g. with 32 rows, on the page with pageCount 2, k = 1 reads row 31 and k = 2
                ' gives 32 = Rows.Count, so the run ends here without advancing pageCount.
                If pageCount * (linesPerPage + 1) + k = dbGridView.Rows.Count Then
                    pageCount = 0
                    pageTotal = 0
                    iRowNb = 1
                    e.HasMorePages = False
                    ' Leaving here still runs the Finally block that disposes the fonts.
                    Exit Sub
                Else
                    ' Uses the same vertical step as the empty grid, so the text lands in the
                    ' matching box.
                    i = CInt(ySpace + (k * 45) + 105)                                                           ' trece mai jos pentru urmatoarea inregistrare
                    r1 = New RectangleF(xSpace, i, 90, 45)                                                    '--Serie factura--
                    cellText = dbGridView.Rows(pageCount * (linesPerPage + 1) + k).Cells(0).Value.ToString
                    e.Graphics.DrawString(cellText, fntRows, Brushes.Black, r1, drawFormat)
                    r1 = New RectangleF(xSpace + 90, i, 90, 45)                                               '--Numar factura--
                    cellText = dbGridView.Rows(pageCount * (linesPerPage + 1) + k).Cells(1).Value.ToString
                    e.Graphics.DrawString(cellText, fntRows, Brushes.Black, r1, drawFormat)
                    r1 = New RectangleF(xSpace + 180, i, 90, 45)                                              '--Data factura--
                    cellText = Format(dbGridView.Rows(pageCount * (linesPerPage + 1) + k).Cells(2).Value, "dd.MM.yyyy")
                    e.Graphics.DrawString(cellText, fntRows, Brushes.Black, r1, drawFormat)
                    r1 = New RectangleF(xSpace + 270, i, 90, 45)                                              '--Data scdagenta factura--
                    If dbGridView.Rows(pageCount * (linesPerPage + 1) + k).Cells(4).Value.ToString <> "" Then
                        cellText = Format(dbGridView.Rows(pageCount * (linesPerPage + 1) + k).Cells(4).Value, "dd.MM.yyyy")
                    Else
                        cellText = ""                ' in caz ca nu are scadenta
                    End If
                    e.Graphics.DrawString(cellText, fntRows, Brushes.Black, r1, drawFormat)
                    r1 = New RectangleF(xSpace + 360, i, 200, 45)                                             '--Furnizor--
                    cellText = dbGridView.Rows(pageCount * (linesPerPage + 1) + k).Cells(5).Value.ToString
                    e.Graphics.DrawString(cellText, fntRows, Brushes.Black, r1, drawFormat)
                    r1 = New RectangleF(xSpace + 560, i, 100, 45)                                             '--Registru comert--
                    cellText = dbGridView.Rows(pageCount * (linesPerPage + 1) + k).Cells(6).Value.ToString
                    e.Graphics.DrawString(cellText, fntRows, Brushes.Black, r1, drawFormat)
                    r1 = New RectangleF(xSpace + 660, i, 100, 45)                                             '--CIF--
                    cellText = dbGridView.Rows(pageCount * (linesPerPage + 1) + k).Cells(7).Value.ToString
                    e.Graphics.DrawString(cellText, fntRows, Brushes.Black, r1, drawFormat)
                    r1 = New RectangleF(xSpace + 760, i, 80, 45)                                              '--Valoare factura--
                    cellText = dbGridView.Rows(pageCount * (linesPerPage + 1) + k).Cells(14).Value.ToString
                    e.Graphics.DrawString(cellText, fntRows, Brushes.Black, r1, drawFormat)
                    r1 = New RectangleF(xSpace + 840, i, 80, 45)                                              '--Achitat--
                    cellText = dbGridView.Rows(pageCount * (linesPerPage + 1) + k).Cells(15).Value.ToString
                    e.Graphics.DrawString(cellText, fntRows, Brushes.Black, r1, drawFormat)
                    r1 = New RectangleF(xSpace + 920, i, 80, 45)                                              '--Rest--
                    cellText = dbGridView.Rows(pageCount * (linesPerPage + 1) + k).Cells(16).Value.ToString
                    e.Graphics.DrawString(cellText, fntRows, Brushes.Black, r1, drawFormat)
                End If
            Next k

            ' Reached only after a full page of 15 rows.
            pageCount += 1
            ' When the row count is a multiple of 15, the index check never fires, so this test
            ' ends the run. E.g. 30 rows give pageTotal 2, and the second page stops here with
            ' pageCount 2.
            If pageCount < pageTotal Then
                e.HasMorePages = True
            Else
                pageCount = 0
                pageTotal = 0
                iRowNb = 1
                e.HasMorePages = False
            End If

        End If
        Finally
            fntTitle.Dispose()
            fnt11Bold.Dispose()
            fnt10.Dispose()
            fntRows.Dispose()
            drawFormat.Dispose()
        End Try

    End Sub
End Class
