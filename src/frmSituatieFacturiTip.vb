' Builds a landscape report of invoice payments from the rows of a grid on the main form, shows it
' in a print preview with page navigation and zoom, and prints it on request. The PrintPage
' handler draws a header band, column captions and a fixed 15-row grid on each page, then fills
' the grid with the next block of source rows. The fields pageCount and pageTotal carry the
' position from one PrintPage call to the next within one rendering, and are reset when the last
' page is done. The first page's total is copied into nNrOfPages, which the navigation buttons use
' to keep StartPage in range. Because of this, navigation knows the page count only after a
' rendering has run.
Imports System
Imports System.Data.SqlClient
Imports System.Math
Imports System.Drawing.Printing.PrintDocument
Imports System.Drawing.Printing
Imports System.Drawing
Imports System.Drawing.Drawing2D
Imports System.Drawing.Text
Imports System.Drawing.Font



Public Class frmSituatieFacturiTip

    ''' <summary>
    ''' Zero-based index of the page being rendered. It also selects the first source row of that
    ''' page: pageCount * (linesPerPage + 1).
    ''' </summary>
    Dim pageCount As Integer   ' pagina tipărită
    ''' <summary>
    ''' Pages in the current rendering. Zero means "not yet computed", which makes PrintPage
    ''' recompute it on the next page it draws.
    ''' </summary>
    Dim pageTotal As Integer   ' numărul total de pagini
    ''' <summary>
    ''' Zero-based page shown in the preview. The status bar shows it plus one.
    ''' </summary>
    Dim DisplayPage As Integer  ' pagina afişată
    ''' <summary>
    ''' Copy of pageTotal that survives the counter resets at the end of a rendering, so the Next
    ''' and Last buttons still know the page count afterwards.
    ''' </summary>
    Dim nNrOfPages As Integer  ' per printer setting 
    ''' <summary>
    ''' Highest grid row index on a page. Rows 0 to linesPerPage are drawn, so each page holds
    ''' linesPerPage + 1 rows.
    ''' </summary>
    Dim linesPerPage As Integer
    ''' <summary>
    ''' Source of the report rows. It is read by column position 0 to 9, so the grid's column order
    ''' must match the report's columns.
    ''' </summary>
    Dim dbGridView As DataGridView

    ''' <summary>
    ''' Disposes the form as it closes, so a new instance must be created to show the report again.
    ''' </summary>
    Private Sub frmSituatieFacturiTip_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        Me.Dispose()

    End Sub

    ''' <summary>
    ''' Prepares the preview at 100% and landscape, before any page has been rendered.
    ''' </summary>
    Private Sub frmSituatieFacturiTip_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        ' Binds to the main form's grid itself, so the report reflects that grid's rows at the
        ' moment each page is rendered.
        dbGridView = frmMain.DataGridView5

        ' A zoom of 1 shows the page at its actual size, matching the 100% status text.
        PrintPreviewControl1.Zoom = 1
        ToolStripStatusLabel3.Text = "Zoom: 100%"
        ToolStripStatusLabel1.Text = "Pagina curentă: 1"

        ' Landscape is needed because the table is 1000 units wide plus a 35-unit margin.
        PrintDocument1.DefaultPageSettings.Landscape = True
        PrintDocument1.DocumentName = CInt(Math.Ceiling(dbGridView.Rows.Count / 10))

    End Sub

    ''' <summary>
    ''' Splits the status strip among three labels, each getting 205/640 of the form width. For
    ''' example, a width of 960 gives 307.5, which VB rounds to 308 when it is assigned to the
    ''' Integer width.
    ''' </summary>
    Private Sub frmSituatieFacturiTip_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize

        ToolStripStatusLabel1.Width = (Me.Width * 205) / 640
        ToolStripStatusLabel2.Width = (Me.Width * 205) / 640
        ToolStripStatusLabel3.Width = (Me.Width * 205) / 640

    End Sub

    ''' <summary>
    ''' Prints the whole report on a printer chosen by the user.
    ''' </summary>
    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click

        ' Page ranges, selection and print-to-file are turned off, so the dialog can only request
        ' every page. This matches PrintPage, which always starts from page 0.
        PrintDialog1.AllowPrintToFile = False
        PrintDialog1.AllowSelection = False
        PrintDialog1.AllowSomePages = False

        ' Attaching the document lets the dialog show and edit the document's own printer
        ' settings.
        PrintDialog1.Document = PrintDocument1

        If PrintDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
            PrintDocument1.PrinterSettings = PrintDialog1.PrinterSettings
            ' Landscape is forced again after the dialog's printer settings are copied, so the
            ' table keeps its layout whatever the chosen printer defaults to.
            PrintDocument1.DefaultPageSettings.Landscape = True
            ' Mono's preview control leaves its own controller on the document, so printing goes
            ' through a standard one and the document is handed back to the preview afterwards.
            PrintDocument1.PrintController = New ControlerTiparire()
            PrintDocument1.Print()
            PrintPreviewControl1.Document = PrintDocument1
        End If

    End Sub

    '"Prima pagina"
    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click

        ' StartPage is zero-based, so 0 shows the first page.
        PrintPreviewControl1.StartPage = 0
        DisplayPage = 0
        ToolStripStatusLabel1.Text = "Pagina curentă: 1"

    End Sub

    '"Pagina anterioară"
    Private Sub ToolStripButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton3.Click

        ' Stops at the first page, so StartPage never goes negative.
        If (DisplayPage <> 0) Then
            DisplayPage = DisplayPage - 1
            PrintPreviewControl1.StartPage = DisplayPage
            ' The & operator binds more loosely than +, so DisplayPage + 1 is computed as a number
            ' before it is joined to the text.
            ToolStripStatusLabel1.Text = "Pagina curentă: " & DisplayPage + 1
        End If

    End Sub

    '"Pagina următoare"
    Private Sub ToolStripButton4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton4.Click

        ' Allows a step forward only while a later page exists. Before any rendering, nNrOfPages
        ' is 0, the limit is -1, and the button does nothing.
        If (DisplayPage < (nNrOfPages - 1)) Then
            DisplayPage = DisplayPage + 1
            PrintPreviewControl1.StartPage = DisplayPage
            ToolStripStatusLabel1.Text = "Pagina curentă: " & DisplayPage + 1
        End If

    End Sub

    '"Ultima pagina"
    Private Sub ToolStripButton5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton5.Click

        ' Max keeps the index at 0 when no page count is known yet, because nNrOfPages - 1 would
        ' then be -1.
        PrintPreviewControl1.StartPage = Math.Max(nNrOfPages - 1, 0)
        DisplayPage = Math.Max(nNrOfPages - 1, 0)
        ToolStripStatusLabel1.Text = "Pagina curentă: " & DisplayPage + 1

    End Sub

    '“Lăţimea paginii” -autozoom
    Private Sub LătimeaPaginiiToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LătimeaPaginiiToolStripMenuItem.Click

        ' AutoZoom makes the preview pick the zoom that fits the page in the control. Choosing any
        ' fixed zoom below turns it off again.
        PrintPreviewControl1.AutoZoom = True
        ToolStripStatusLabel3.Text = "Zoom: Auto"

    End Sub

    '"400%"
    Private Sub ToolStripMenuItem6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem6.Click

        ' Zoom is a scale factor, so 4 means 400%, and 0.5 and 0.25 below mean 50% and 25%.
        PrintPreviewControl1.Zoom = 4
        ToolStripStatusLabel3.Text = "Zoom: 400%"

    End Sub
    '"200%"
    Private Sub ToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem2.Click

        PrintPreviewControl1.Zoom = 2
        ToolStripStatusLabel3.Text = "Zoom: 200%"

    End Sub
    '"100%"
    Private Sub ToolStripMenuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem3.Click

        PrintPreviewControl1.Zoom = 1
        ToolStripStatusLabel3.Text = "Zoom: 100%"

    End Sub
    '"50%"
    Private Sub ToolStripMenuItem4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem4.Click

        PrintPreviewControl1.Zoom = 0.5
        ToolStripStatusLabel3.Text = "Zoom: 50%"

    End Sub
    '"25%"
    Private Sub ToolStripMenuItem5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem5.Click

        PrintPreviewControl1.Zoom = 0.25
        ToolStripStatusLabel3.Text = "Zoom: 25%"

    End Sub

    Private Sub ToolStripButton6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton6.Click

        ' Opens the given topic page of the compiled help file, with this form as the owner.
        Help.ShowHelp(Me, "ixmeLia.chm", HelpNavigator.Topic, "Prezentare.htm")
    End Sub

    Private Sub ToolStripButton7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton7.Click

        Me.Close()

    End Sub

    ''' <summary>
    ''' Resets the counters before every rendering, for the preview and for printing, so each run
    ''' starts at page 0 and recomputes the page total.
    ''' </summary>
    Private Sub PrintDocument1_BeginPrint(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintEventArgs) Handles PrintDocument1.BeginPrint
        pageCount = 0
        pageTotal = 0
    End Sub

    ''' <summary>
    ''' Draws one page per call and sets HasMorePages to ask for the next one. Source rows are taken
    ''' in blocks of linesPerPage + 1, starting at pageCount times that block size.
    ''' </summary>
    Private Sub PrintDocument1_PrintPage(ByVal sender As System.Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument1.PrintPage

        Dim linieY As Single = 35
        Dim linieX As Single = 35
        Dim linie As String = ""
        Dim i As Integer
        Dim j As Integer
        ' Offset of a row within the current page. It starts at 1 because the row at offset 0 is
        ' drawn before the loop.
        Dim k As Integer = 1             'este indexul randului din tabela  !!!!!!

        ' The fonts are created on each page and released in the Finally block at the end.
        Dim fBig As New Font("Arial", 14, FontStyle.Bold, GraphicsUnit.Point)
        Dim fMedium As New Font("Arial", 11, FontStyle.Bold, GraphicsUnit.Point)
        Dim fNormal As New Font("Arial", 10, FontStyle.Regular, GraphicsUnit.Point)
        Dim fSmall As New Font("Arial", 9, FontStyle.Regular, GraphicsUnit.Point)

        ' Runs only on the first page of a rendering, because pageTotal is zero only after
        ' BeginPrint or after the previous rendering's reset.
        If pageTotal = 0 Then

            linesPerPage = 14
            ' Rounds up so that a partial last page is counted. For example, 31 rows divided by 15
            ' rows per page is about 2.07, which becomes 3 pages.
            pageTotal = Math.Ceiling(dbGridView.Rows.Count / (linesPerPage + 1))

            ' Published so the navigation buttons can bound DisplayPage.
            nNrOfPages = pageTotal
            ToolStripStatusLabel2.Text = "Număr de pagini: " & pageTotal

        End If

        ' First cell of the header band. The band is 40 units high, and its three cells of 275,
        ' 525 and 200 units together span the 1000-unit table width.
        Dim rect As New RectangleF(linieX, linieY, 275, 40)
        ' NoClip lets text that is longer than its rectangle still be drawn instead of being cut
        ' off at the edge.
        Dim fm As New StringFormat(StringFormatFlags.NoClip)
        Try

        Dim objSettings As AppSettings = New AppSettings(AppSettings.Config.PrivateFile)

        fm.Alignment = StringAlignment.Center
        ' With no hotkey handling, an ampersand in a company or customer name is printed as it is.
        fm.HotkeyPrefix = Drawing.Text.HotkeyPrefix.None

        ' The company name is centred in the left header cell and then outlined.
        e.Graphics.DrawString(InfoFirma.Get_InfoFirma("Denumire"), fMedium, Brushes.Black, rect, fm)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rect))

        ' The title cell is filled grey first, then outlined, and only then is the title drawn
        ' into a narrower rectangle on top of it.
        rect = New RectangleF(linieX + 275, linieY, 525, 40)

        e.Graphics.FillRectangle(Brushes.LightGray, Rectangle.Truncate(rect))

        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rect))

        rect = New RectangleF(linieX + 275, linieY + 5, 525, 20)

        e.Graphics.DrawString("Situaţie încasări facturi emise", fBig, Brushes.Black, rect, fm)

        ' Right header cell, holding the page counter.
        rect = New RectangleF(linieX + 800, linieY, 200, 40)

        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rect))

        rect = New RectangleF(linieX + 800, linieY + 10, 200, 20)

        ' Shows the page as 1-based, for example "Pagina 2 din 3" when pageCount is 1 and
        ' pageTotal is 3.
        e.Graphics.DrawString("Pagina " & pageCount + 1 & " din " & pageTotal, fNormal, Brushes.Black, rect, fm)


        'tabela

        rect = New RectangleF(linieX, linieY + 40, 1000, 20)

        ' Group caption row, 20 units high at offset 40. Its three groups of 360, 400 and 240
        ' units match the sums of the column widths below them.
        e.Graphics.FillRectangle(Brushes.LightGray, Rectangle.Truncate(rect))

        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rect))


        rect = New RectangleF(linieX, linieY + 40, 360, 20)

        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rect))

        rect = New RectangleF(linieX, linieY + 42, 360, 15)
        e.Graphics.DrawString("Identificare factură", fNormal, Brushes.Black, rect, fm)

        rect = New RectangleF(linieX + 360, linieY + 40, 400, 20)

        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rect))

        rect = New RectangleF(linieX + 360, linieY + 42, 400, 15)
        e.Graphics.DrawString("Detalii cumpărător", fNormal, Brushes.Black, rect, fm)

        rect = New RectangleF(linieX + 760, linieY + 40, 240, 20)

        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rect))

        rect = New RectangleF(linieX + 760, linieY + 42, 240, 15)
        e.Graphics.DrawString("Situaţie factură", fNormal, Brushes.Black, rect, fm)

        'numar factura
        rect = New RectangleF(linieX, linieY + 60, 1000, 45)

        e.Graphics.FillRectangle(Brushes.LightGray, Rectangle.Truncate(rect))

        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rect))

        ' Column captions, 45 units high at offset 60. The widths are 90, 90, 90, 90, 200, 100,
        ' 100, 80, 80 and 80. The data rows below must repeat these same x offsets.
        rect = New RectangleF(linieX, linieY + 60, 90, 45)

        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rect))

        rect = New RectangleF(linieX, linieY + 65, 90, 30)
        e.Graphics.DrawString("Serie factură", fNormal, Brushes.Black, rect, fm)

        rect = New RectangleF(linieX + 90, linieY + 60, 90, 45)

        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rect))

        rect = New RectangleF(linieX + 90, linieY + 65, 90, 30)
        e.Graphics.DrawString("Număr factură", fNormal, Brushes.Black, rect, fm)

        rect = New RectangleF(linieX + 180, linieY + 60, 90, 45)

        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rect))

        rect = New RectangleF(linieX + 180, linieY + 65, 90, 30)
        e.Graphics.DrawString("Dată factură", fNormal, Brushes.Black, rect, fm)

        rect = New RectangleF(linieX + 270, linieY + 60, 90, 45)

        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rect))

        rect = New RectangleF(linieX + 270, linieY + 65, 90, 30)
        e.Graphics.DrawString("Dată scad. factură", fNormal, Brushes.Black, rect, fm)

        rect = New RectangleF(linieX + 360, linieY + 60, 200, 45)

        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rect))

        rect = New RectangleF(linieX + 360, linieY + 65, 200, 30)
        e.Graphics.DrawString("Cumpărător", fNormal, Brushes.Black, rect, fm)

        rect = New RectangleF(linieX + 560, linieY + 60, 100, 45)

        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rect))

        rect = New RectangleF(linieX + 560, linieY + 65, 100, 30)
        e.Graphics.DrawString("Nr. ordine Reg. Com.", fNormal, Brushes.Black, rect, fm)

        rect = New RectangleF(linieX + 660, linieY + 60, 100, 45)

        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rect))

        rect = New RectangleF(linieX + 660, linieY + 65, 100, 30)
        e.Graphics.DrawString("C.I.F. / C.N.P.", fNormal, Brushes.Black, rect, fm)

        rect = New RectangleF(linieX + 760, linieY + 60, 80, 45)

        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rect))

        rect = New RectangleF(linieX + 760, linieY + 65, 80, 30)
        e.Graphics.DrawString("Valoare (LEI)", fNormal, Brushes.Black, rect, fm)

        rect = New RectangleF(linieX + 840, linieY + 60, 80, 45)

        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rect))

        rect = New RectangleF(linieX + 840, linieY + 65, 80, 30)
        e.Graphics.DrawString("Achitat (LEI)", fNormal, Brushes.Black, rect, fm)

        rect = New RectangleF(linieX + 920, linieY + 60, 80, 45)

        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rect))

        rect = New RectangleF(linieX + 920, linieY + 65, 80, 30)
        e.Graphics.DrawString("Rest(LEI)", fNormal, Brushes.Black, rect, fm)


        'desenez tabela pana la sfarsit de pagina 
        For j = 0 To linesPerPage
            ' Draws all 15 empty rows, even on a short last page. Data rows start at offset 105
            ' and each is 45 units high, so the last one begins at 35 + 14 * 45 + 105 = 770.
            i = linieY + (j * 45) + 105
            rect = New RectangleF(linieX, i, 1000, 45)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rect))

            rect = New RectangleF(linieX, i, 90, 45)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rect))

            rect = New RectangleF(linieX + 90, i, 90, 45)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rect))

            rect = New RectangleF(linieX + 180, i, 90, 45)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rect))

            rect = New RectangleF(linieX + 270, i, 90, 45)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rect))

            rect = New RectangleF(linieX + 360, i, 200, 45)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rect))

            rect = New RectangleF(linieX + 560, i, 100, 45)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rect))

            rect = New RectangleF(linieX + 660, i, 100, 45)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rect))

            rect = New RectangleF(linieX + 760, i, 80, 45)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rect))

            rect = New RectangleF(linieX + 840, i, 80, 45)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rect))

            rect = New RectangleF(linieX + 920, i, 80, 45)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rect))

        Next


        ' True when no source row is left for this page. An empty grid is one case: with pageCount
        ' 0, 0 + 1 equals 0 + 1. The page then keeps only its header and empty grid, and the
        ' rendering ends.
        If (((pageCount * (linesPerPage + 1)) + k) = dbGridView.Rows.Count + 1) Then
            pageCount = 0
            pageTotal = 0
            k = 1
            e.HasMorePages = False
            Exit Sub
        End If

        ' The first row of the page goes into grid row 0, at offset 105.
        i = linieY + 105
        rect = New RectangleF(linieX, i, 90, 45)

        ' ToString returns an empty string for a database null, so empty cells print blank.
        linie = dbGridView.Rows(pageCount * (linesPerPage + 1)).Cells(0).Value.ToString()
        e.Graphics.DrawString(linie, fSmall, Brushes.Black, rect, fm)

        rect = New RectangleF(linieX + 90, i, 90, 45)
        linie = dbGridView.Rows(pageCount * (linesPerPage + 1)).Cells(1).Value.ToString()
        e.Graphics.DrawString(linie, fSmall, Brushes.Black, rect, fm)

        rect = New RectangleF(linieX + 180, i, 90, 45)
        ' Dates are printed as day.month.year through VB's Format.
        linie = Format(dbGridView.Rows(pageCount * (linesPerPage + 1)).Cells(2).Value, "dd.MM.yyyy")
        e.Graphics.DrawString(linie, fSmall, Brushes.Black, rect, fm)

        rect = New RectangleF(linieX + 270, i, 90, 45)

        ' The due date may be empty, and such a cell stays blank rather than being passed to
        ' Format.
        If (dbGridView.Rows(pageCount * (linesPerPage + 1)).Cells(3).Value.ToString() <> "") Then
            linie = Format(dbGridView.Rows(pageCount * (linesPerPage + 1)).Cells(3).Value, "dd.MM.yyyy")
        Else : linie = ""
        End If
        e.Graphics.DrawString(linie, fSmall, Brushes.Black, rect, fm)

        rect = New RectangleF(linieX + 360, i, 200, 45)
        linie = dbGridView.Rows(pageCount * (linesPerPage + 1)).Cells(4).Value.ToString()
        e.Graphics.DrawString(linie, fSmall, Brushes.Black, rect, fm)

        rect = New RectangleF(linieX + 560, i, 100, 45)
        linie = dbGridView.Rows(pageCount * (linesPerPage + 1)).Cells(5).Value.ToString()
        e.Graphics.DrawString(linie, fSmall, Brushes.Black, rect, fm)

        rect = New RectangleF(linieX + 660, i, 100, 45)
        linie = dbGridView.Rows(pageCount * (linesPerPage + 1)).Cells(6).Value.ToString()
        e.Graphics.DrawString(linie, fSmall, Brushes.Black, rect, fm)

        rect = New RectangleF(linieX + 760, i, 80, 45)
        linie = dbGridView.Rows(pageCount * (linesPerPage + 1)).Cells(7).Value.ToString()
        e.Graphics.DrawString(linie, fSmall, Brushes.Black, rect, fm)

        rect = New RectangleF(linieX + 840, i, 80, 45)
        linie = dbGridView.Rows(pageCount * (linesPerPage + 1)).Cells(8).Value.ToString()
        e.Graphics.DrawString(linie, fSmall, Brushes.Black, rect, fm)

        rect = New RectangleF(linieX + 920, i, 80, 45)
        linie = dbGridView.Rows(pageCount * (linesPerPage + 1)).Cells(9).Value.ToString()
        e.Graphics.DrawString(linie, fSmall, Brushes.Black, rect, fm)

        ' Fills grid rows 1 to linesPerPage from the rows that follow the page's first row.
        While (k <= linesPerPage)

            ' The row index has reached Rows.Count, so the rows ran out partway through the page.
            ' For example, with 31 rows, page 2 draws row 30, and then at k = 1 the index 2 * 15 +
            ' 1 = 31 ends the rendering.
            If ((pageCount * (linesPerPage + 1)) + k = dbGridView.Rows.Count) Then
                pageCount = 0
                pageTotal = 0
                k = 1
                e.HasMorePages = False
                Exit Sub
            End If

            ' Same row layout as the empty grid, k rows of 45 units below offset 105.
            i = linieY + (k * 45) + 105
            rect = New RectangleF(linieX, i, 90, 45)

            linie = dbGridView.Rows((pageCount * (linesPerPage + 1)) + k).Cells(0).Value.ToString()
            e.Graphics.DrawString(linie, fSmall, Brushes.Black, rect, fm)

            rect = New RectangleF(linieX + 90, i, 90, 45)
            linie = dbGridView.Rows((pageCount * (linesPerPage + 1)) + k).Cells(1).Value.ToString()
            e.Graphics.DrawString(linie, fSmall, Brushes.Black, rect, fm)

            rect = New RectangleF(linieX + 180, i, 90, 45)
            linie = Format(dbGridView.Rows((pageCount * (linesPerPage + 1)) + k).Cells(2).Value, "dd.MM.yyyy")
            e.Graphics.DrawString(linie, fSmall, Brushes.Black, rect, fm)

            rect = New RectangleF(linieX + 270, i, 90, 45)

            If (dbGridView.Rows((pageCount * (linesPerPage + 1)) + k).Cells(3).Value.ToString() <> "") Then
                linie = Format(dbGridView.Rows((pageCount * (linesPerPage + 1)) + k).Cells(3).Value, "dd.MM.yyyy")
            Else : linie = ""
            End If
            e.Graphics.DrawString(linie, fSmall, Brushes.Black, rect, fm)

            rect = New RectangleF(linieX + 360, i, 200, 45)
            linie = dbGridView.Rows((pageCount * (linesPerPage + 1)) + k).Cells(4).Value.ToString()
            e.Graphics.DrawString(linie, fSmall, Brushes.Black, rect, fm)

            rect = New RectangleF(linieX + 560, i, 100, 45)
            linie = dbGridView.Rows((pageCount * (linesPerPage + 1)) + k).Cells(5).Value.ToString()
            e.Graphics.DrawString(linie, fSmall, Brushes.Black, rect, fm)

            rect = New RectangleF(linieX + 660, i, 100, 45)
            linie = dbGridView.Rows((pageCount * (linesPerPage + 1)) + k).Cells(6).Value.ToString()
            e.Graphics.DrawString(linie, fSmall, Brushes.Black, rect, fm)

            rect = New RectangleF(linieX + 760, i, 80, 45)
            linie = dbGridView.Rows((pageCount * (linesPerPage + 1)) + k).Cells(7).Value.ToString()
            e.Graphics.DrawString(linie, fSmall, Brushes.Black, rect, fm)

            rect = New RectangleF(linieX + 840, i, 80, 45)
            linie = dbGridView.Rows((pageCount * (linesPerPage + 1)) + k).Cells(8).Value.ToString()
            e.Graphics.DrawString(linie, fSmall, Brushes.Black, rect, fm)

            rect = New RectangleF(linieX + 920, i, 80, 45)
            linie = dbGridView.Rows((pageCount * (linesPerPage + 1)) + k).Cells(9).Value.ToString()
            e.Graphics.DrawString(linie, fSmall, Brushes.Black, rect, fm)

            k = k + 1
        End While


        'trece la urmatoarea pagina
        pageCount = pageCount + 1

        ' A full page was drawn, and another page is requested only while the page total has not
        ' been reached. With exactly 30 rows, the second page ends here, because pageCount becomes
        ' 2, which equals pageTotal.
        If pageCount < pageTotal Then
            e.HasMorePages = True
        Else

            ' Resetting here, as in the early exits above, lets the next preview or print
            ' rendering start again from page 0.
            pageCount = 0
            pageTotal = 0
            k = 1
            e.HasMorePages = False
        End If
        Finally
            ' These are released even when a cell read throws while the page is being drawn.
            fBig.Dispose()
            fMedium.Dispose()
            fNormal.Dispose()
            fSmall.Dispose()
            fm.Dispose()
        End Try

    End Sub

End Class
