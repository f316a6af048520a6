' Shows a landscape print preview of the invoice rows held in the grid of
' frmRaportFacturiEmiseCumparatorValuta and prints them on request, with toolbar buttons to move
' between pages, set the zoom, open help and close. PrintDocument1_PrintPage draws one page per
' call. It reads the grid through the shared pageCount cursor and ends the table with a totals row
' taken from that form's status labels. BeginPrint and the end of the last page both reset
' pageCount and pageTotal to zero, so each rendering restarts at page one and recomputes the page
' count. The navigation buttons keep DisplayPage within nNrOfPages, which only PrintPage sets, so
' the next-page button does nothing until a page has been rendered.
Imports System.Windows.Forms
Imports System.Drawing
Imports System.Drawing.Printing

Public Class frmRaportFacturiEmiseCumparatorValutaTip
    ''' <summary>
    ''' Zero-based index of the page the next PrintPage call draws; that page's row slots start at
    ''' pageCount * (linesPerPage + 1).
    ''' </summary>
    Private pageCount As Integer
    ''' <summary>
    ''' Page count for the current rendering; zero means it is not yet computed, which makes
    ''' PrintPage compute it again.
    ''' </summary>
    Private pageTotal As Integer
    ''' <summary>
    ''' Zero-based page shown in the preview; the status bar shows it plus one.
    ''' </summary>
    Private DisplayPage As Integer
    ''' <summary>
    ''' Page count copied from pageTotal in PrintPage; it stays zero until a page is drawn, and it
    ''' bounds the next and last buttons.
    ''' </summary>
    Private nNrOfPages As Integer
    ''' <summary>
    ''' Index of the last row slot on a page, so a page holds linesPerPage + 1 slots, which is 20
    ''' with the value 19 set in PrintPage.
    ''' </summary>
    Private linesPerPage As Integer
    ''' <summary>
    ''' Grid of the report form that supplies the rows; it is bound in Load, so PrintPage needs Load
    ''' to have run first.
    ''' </summary>
    Private dbGridView As DataGridView
    Private Sub frmRaportFacturiEmiseCumparatorValutaTip_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Me.Dispose()
    End Sub
    Private Sub frmRaportFacturiEmiseCumparatorValutaTip_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Uses the default instance of the report form, so that instance must be the one holding
        ' the loaded rows.
        dbGridView = frmRaportFacturiEmiseCumparatorValuta.DataGridView1
        PrintPreviewControl1.Zoom = 1
        ToolStripStatusLabel3.Text = "Zoom: 100%"
        ToolStripStatusLabel1.Text = "Pagina curentă: 1"
        PrintDocument1.DefaultPageSettings.Landscape = True
        ' The document name gets the page count by the same formula PrintPage uses: 20 slots per
        ' page plus one slot for the totals. The Integer is converted to the String property
        ' implicitly.
        PrintDocument1.DocumentName = CInt(Math.Ceiling((dbGridView.Rows.Count + 1) / 20))
    End Sub
    Private Sub frmRaportFacturiEmiseCumparatorValutaTip_Resize(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Resize
        ' Each of the three labels takes 205/640 of the form width, leaving 25/640 for the rest of
        ' the strip; an 800-pixel form gives 256.25, stored as 256.
        ToolStripStatusLabel1.Width = Me.Width * 205 / 640
        ToolStripStatusLabel2.Width = Me.Width * 205 / 640
        ToolStripStatusLabel3.Width = Me.Width * 205 / 640
    End Sub
    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        ' Only whole-document printing is offered, because PrintPage always starts from page one
        ' and never reads a page range from the printer settings.
        PrintDialog1.AllowPrintToFile = False
        PrintDialog1.AllowSelection = False
        PrintDialog1.AllowSomePages = False
        PrintDialog1.Document = PrintDocument1
        If PrintDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            PrintDocument1.PrinterSettings = PrintDialog1.PrinterSettings
            ' Orientation is set again after the dialog's printer settings are assigned, so paper
            ' output keeps the landscape layout that the page coordinates are built for.
            PrintDocument1.DefaultPageSettings.Landscape = True
            ' previzualizarea (in Mono) lasa documentul legat de controlerul ei; tiparirea trebuie sa mearga la imprimanta
            PrintDocument1.PrintController = New ControlerTiparire()
            ' Print raises BeginPrint, which resets the counters, then PrintPage once per page
            ' until HasMorePages is False.
            PrintDocument1.Print()
        End If
    End Sub
    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        PrintPreviewControl1.StartPage = 0
        DisplayPage = 0
        ToolStripStatusLabel1.Text = "Pagina curentă: 1"
    End Sub
    Private Sub ToolStripButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton3.Click
        ' Stops at the first page, since DisplayPage is zero-based.
        If DisplayPage <> 0 Then
            DisplayPage = DisplayPage - 1
            PrintPreviewControl1.StartPage = DisplayPage
            ToolStripStatusLabel1.Text = "Pagina curentă: " & CStr(DisplayPage + 1)
        End If
    End Sub
    Private Sub ToolStripButton4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton4.Click
        ' While nNrOfPages is still zero, as before any page is rendered, the test fails and the
        ' page does not move.
        If DisplayPage < nNrOfPages - 1 Then
            DisplayPage = DisplayPage + 1
            PrintPreviewControl1.StartPage = DisplayPage
            ToolStripStatusLabel1.Text = "Pagina curentă: " & CStr(DisplayPage + 1)
        End If
    End Sub
    Private Sub ToolStripButton5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton5.Click
        ' Math.Max keeps the start page at zero when the page count is not yet known.
        PrintPreviewControl1.StartPage = Math.Max(nNrOfPages - 1, 0)
        DisplayPage = Math.Max(nNrOfPages - 1, 0)
        ToolStripStatusLabel1.Text = "Pagina curentă: " & CStr(DisplayPage + 1)
    End Sub
    Private Sub LătimeaPaginiiToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LătimeaPaginiiToolStripMenuItem.Click
        ' Auto zoom lets the control pick the scale, so the label shows Auto rather than a
        ' percentage.
        PrintPreviewControl1.AutoZoom = True
        ToolStripStatusLabel3.Text = "Zoom: Auto"
    End Sub
    Private Sub ToolStripMenuItem6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem6.Click
        ' Zoom is a scale factor, 4 meaning 400%; each menu item keeps the status text in step by
        ' hand.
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
        ' Opens the help file ixmeLia.chm at the topic Prezentare.htm, with this form as parent.
        System.Windows.Forms.Help.ShowHelp(Me, "ixmeLia.chm", HelpNavigator.Topic, "Prezentare.htm")
    End Sub
    Private Sub ToolStripButton7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton7.Click
        Me.Close()
    End Sub
    Private Sub PrintDocument1_BeginPrint(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintEventArgs) Handles PrintDocument1.BeginPrint
        ' Reset before every run, so a preview refresh or a print after an earlier run starts at
        ' page one and recomputes pageTotal.
        pageCount = 0
        pageTotal = 0
    End Sub

    ''' <summary>
    ''' Draws one page: a header band, a 20-slot grid, then grid rows from slot pageCount * 20
    ''' onward, where slot Rows.Count holds the totals row. With 45 rows, page 0 takes rows 0 to 19,
    ''' page 1 takes rows 20 to 39, and page 2 takes rows 40 to 44 with the totals in its sixth
    ''' slot. Reaching the totals slot ends the run and resets the counters.
    ''' </summary>
    Private Sub PrintDocument1_PrintPage(ByVal sender As System.Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument1.PrintPage
        Dim nPosX As Single = 35
        Dim nPosY As Single = 35
        Dim sItem As String = ""
        Dim j As Integer
        Dim i As Integer
        Dim m As Integer = 1
        Dim fntHeader As New Font("Arial", 14, FontStyle.Bold, GraphicsUnit.Point)
        Dim fntTitle As New Font("Arial", 11, FontStyle.Bold, GraphicsUnit.Point)
        Dim fntColumn As New Font("Arial", 10, FontStyle.Regular, GraphicsUnit.Point)
        Dim fntText As New Font("Arial", 9, FontStyle.Regular, GraphicsUnit.Point)
        Dim fnt As New Font("Arial", 9, FontStyle.Bold, GraphicsUnit.Point)
        Dim rectF As RectangleF
        ' Only the first page of a run computes the count, because pageTotal is reset to zero when
        ' a run begins or ends.
        If pageTotal = 0 Then
            'calculul numărului de pagini
            linesPerPage = 19
            ' With 45 rows plus the totals row this gives Ceiling(46 / 20) = 3. The assignment
            ' converts the Double to Integer implicitly.
            pageTotal = Math.Ceiling((dbGridView.Rows.Count + 1) / (linesPerPage + 1))
            nNrOfPages = pageTotal
            ToolStripStatusLabel2.Text = "Număr de pagini: " & CStr(pageTotal)
        End If
        'header
        rectF = New RectangleF(nPosX, nPosY, 275, 85)
        ' NoClip lets text spill beyond its rectangle instead of being cut. Centering and no
        ' hotkey prefix then apply to every string on the page, so an ampersand prints as written.
        Dim strFormat As New StringFormat(StringFormatFlags.NoClip)
        Try
        ' The company name in the header comes from the Denumire setting of the private settings
        ' file.
        Dim objIniFile As New AppSettings(AppSettings.Config.PrivateFile)
        strFormat.Alignment = StringAlignment.Center
        strFormat.HotkeyPrefix = Drawing.Text.HotkeyPrefix.None
        e.Graphics.DrawString(objIniFile.GetSetting("Denumire"), fntTitle, Brushes.Black, rectF, strFormat)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rectF))
        rectF = New RectangleF(nPosX + 275, nPosY, 525, 85)
        ' The fill comes before the outline so the grey band does not hide the border.
        e.Graphics.FillRectangle(Brushes.LightGray, Rectangle.Truncate(rectF))
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rectF))
        rectF = New RectangleF(nPosX + 275, nPosY + 5, 525, 80)
        ' Mid is one-based, so the report form's caption is taken from its 43rd character on; a
        ' caption shorter than 43 characters gives an empty line. The two combo box texts are
        ' joined with a dash on the third line.
        e.Graphics.DrawString("Raport facturi emise / cumpărător / valută" & vbNewLine & Mid(frmRaportFacturiEmiseCumparatorValuta.Text, 43, frmRaportFacturiEmiseCumparatorValuta.Text.Length) & vbNewLine & frmRaportFacturiEmiseCumparatorValuta.ToolStripComboBox1.Text & " - " & frmRaportFacturiEmiseCumparatorValuta.ToolStripComboBox2.Text, fntHeader, Brushes.Black, rectF, strFormat)
        rectF = New RectangleF(nPosX + 800, nPosY, 200, 85)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rectF))
        rectF = New RectangleF(nPosX + 800, nPosY + 10, 200, 20)
        e.Graphics.DrawString("Pagina " & CStr(pageCount + 1) & " din " & CStr(pageTotal), fntColumn, Brushes.Black, rectF, strFormat)
        ' The column header band spans the full 1000 width below the 85-high title; the column
        ' boxes that follow split it as 100, 100, 80, 80, 140 and five times 100.
        rectF = New RectangleF(nPosX, nPosY + 85, 1000, 45)
        e.Graphics.FillRectangle(Brushes.LightGray, Rectangle.Truncate(rectF))
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rectF))
        rectF = New RectangleF(nPosX, nPosY + 85, 100, 45)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rectF))
        rectF = New RectangleF(nPosX, nPosY + 90, 100, 40)
        e.Graphics.DrawString("Serie", fntColumn, Brushes.Black, rectF, strFormat)
        rectF = New RectangleF(nPosX + 100, nPosY + 85, 100, 45)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rectF))
        rectF = New RectangleF(nPosX + 100, nPosY + 90, 100, 40)
        e.Graphics.DrawString("Număr", fntColumn, Brushes.Black, rectF, strFormat)
        rectF = New RectangleF(nPosX + 200, nPosY + 85, 80, 45)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rectF))
        rectF = New RectangleF(nPosX + 200, nPosY + 90, 80, 40)
        e.Graphics.DrawString("Data", fntColumn, Brushes.Black, rectF, strFormat)
        rectF = New RectangleF(nPosX + 280, nPosY + 85, 80, 45)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rectF))
        rectF = New RectangleF(nPosX + 280, nPosY + 90, 80, 40)
        e.Graphics.DrawString("Data scadentă", fntColumn, Brushes.Black, rectF, strFormat)
        rectF = New RectangleF(nPosX + 360, nPosY + 85, 140, 45)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rectF))
        rectF = New RectangleF(nPosX + 360, nPosY + 90, 140, 40)
        e.Graphics.DrawString("Cumpărător", fntColumn, Brushes.Black, rectF, strFormat)
        rectF = New RectangleF(nPosX + 500, nPosY + 85, 100, 45)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rectF))
        rectF = New RectangleF(nPosX + 500, nPosY + 90, 100, 40)
        e.Graphics.DrawString("Nr. ordine Reg. Com.", fntColumn, Brushes.Black, rectF, strFormat)
        rectF = New RectangleF(nPosX + 600, nPosY + 85, 100, 45)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rectF))
        rectF = New RectangleF(nPosX + 600, nPosY + 90, 100, 40)
        e.Graphics.DrawString("CIF / CUI", fntColumn, Brushes.Black, rectF, strFormat)
        rectF = New RectangleF(nPosX + 700, nPosY + 85, 100, 45)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rectF))
        rectF = New RectangleF(nPosX + 700, nPosY + 90, 100, 40)
        e.Graphics.DrawString("Valoare fără TVA", fntColumn, Brushes.Black, rectF, strFormat)
        rectF = New RectangleF(nPosX + 800, nPosY + 85, 100, 45)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rectF))
        rectF = New RectangleF(nPosX + 800, nPosY + 90, 100, 40)
        e.Graphics.DrawString("Valoare TVA", fntColumn, Brushes.Black, rectF, strFormat)
        rectF = New RectangleF(nPosX + 900, nPosY + 85, 100, 45)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rectF))
        rectF = New RectangleF(nPosX + 900, nPosY + 90, 100, 40)
        e.Graphics.DrawString("Total", fntColumn, Brushes.Black, rectF, strFormat)
        ' Draws empty boxes for all linesPerPage + 1 slots, 30 high from y 165, whether or not
        ' rows fill them, so a short last page still shows a full grid.
        For j = 0 To linesPerPage
            ' The Single result is stored in the Integer i; slot 3 lands at 35 + 90 + 130 = 255.
            i = (nPosY + j * 30) + 130
            rectF = New RectangleF(nPosX, i, 100, 30)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rectF))
            rectF = New RectangleF(nPosX + 100, i, 100, 30)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rectF))
            rectF = New RectangleF(nPosX + 200, i, 80, 30)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rectF))
            rectF = New RectangleF(nPosX + 280, i, 80, 30)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rectF))
            rectF = New RectangleF(nPosX + 360, i, 140, 30)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rectF))
            rectF = New RectangleF(nPosX + 500, i, 100, 30)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rectF))
            rectF = New RectangleF(nPosX + 600, i, 100, 30)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rectF))
            rectF = New RectangleF(nPosX + 700, i, 100, 30)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rectF))
            rectF = New RectangleF(nPosX + 800, i, 100, 30)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rectF))
            rectF = New RectangleF(nPosX + 900, i, 100, 30)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rectF))
        Next j
        ' True when the page's first slot is the totals row, that is when pageCount * 20 equals
        ' Rows.Count. This happens on the third page after exactly 40 rows, or on the only page of
        ' an empty grid, where Ceiling(1 / 20) gave one page.
        If pageCount * (linesPerPage + 1) + m = dbGridView.Rows.Count + 1 Then
            i = nPosY + 130
            rectF = New RectangleF(nPosX + 600, i, 100, 30)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rectF))
            e.Graphics.DrawString("Total:", fnt, Brushes.Black, rectF, strFormat)
            rectF = New RectangleF(nPosX + 700, i, 100, 30)
            ' The totals are the texts of the report form's status labels 6, 5 and 2, not sums
            ' computed here.
            e.Graphics.DrawString(frmRaportFacturiEmiseCumparatorValuta.ToolStripStatusLabel6.Text, fnt, Brushes.Black, rectF, strFormat) 'Valoare fără TVA
            rectF = New RectangleF(nPosX + 800, i, 100, 30)
            e.Graphics.DrawString(frmRaportFacturiEmiseCumparatorValuta.ToolStripStatusLabel5.Text, fnt, Brushes.Black, rectF, strFormat) 'Valoare TVA
            rectF = New RectangleF(nPosX + 900, i, 100, 30)
            e.Graphics.DrawString(frmRaportFacturiEmiseCumparatorValuta.ToolStripStatusLabel2.Text, fnt, Brushes.Black, rectF, strFormat) 'Total
            ' Resetting here lets the next rendering start again from page one.
            pageCount = 0
            pageTotal = 0
            m = 1
            e.HasMorePages = False
        Else
            i = nPosY + 130
            rectF = New RectangleF(nPosX, i, 100, 30)
            ' The first slot of a page is drawn outside the loop. Each of cells 0 to 9 must hold a
            ' value, since ToString is called on Value directly.
            sItem = dbGridView.Rows.Item(pageCount * (linesPerPage + 1)).Cells(0).Value.ToString
            e.Graphics.DrawString(sItem, fntText, Brushes.Black, rectF, strFormat) 'Serie
            rectF = New RectangleF(nPosX + 100, i, 100, 30)
            sItem = dbGridView.Rows.Item(pageCount * (linesPerPage + 1)).Cells(1).Value.ToString
            e.Graphics.DrawString(sItem, fntText, Brushes.Black, rectF, strFormat) 'Număr
            rectF = New RectangleF(nPosX + 200, i, 80, 30)
            sItem = dbGridView.Rows.Item(pageCount * (linesPerPage + 1)).Cells(2).Value.ToString
            e.Graphics.DrawString(sItem, fntText, Brushes.Black, rectF, strFormat) 'Data
            rectF = New RectangleF(nPosX + 280, i, 80, 30)
            sItem = dbGridView.Rows.Item(pageCount * (linesPerPage + 1)).Cells(3).Value.ToString
            e.Graphics.DrawString(sItem, fntText, Brushes.Black, rectF, strFormat) 'Data scadentă
            rectF = New RectangleF(nPosX + 360, i, 140, 30)
            sItem = dbGridView.Rows.Item(pageCount * (linesPerPage + 1)).Cells(4).Value.ToString
            e.Graphics.DrawString(sItem, fntText, Brushes.Black, rectF, strFormat) 'Cumpărător
            rectF = New RectangleF(nPosX + 500, i, 100, 30)
            sItem = dbGridView.Rows.Item(pageCount * (linesPerPage + 1)).Cells(5).Value.ToString
            e.Graphics.DrawString(sItem, fntText, Brushes.Black, rectF, strFormat) 'Nr. ordine Reg. Com.
            rectF = New RectangleF(nPosX + 600, i, 100, 30)
            sItem = dbGridView.Rows.Item(pageCount * (linesPerPage + 1)).Cells(6).Value.ToString
            e.Graphics.DrawString(sItem, fntText, Brushes.Black, rectF, strFormat) 'CIF / CUI
            rectF = New RectangleF(nPosX + 700, i, 100, 30)
            sItem = dbGridView.Rows.Item(pageCount * (linesPerPage + 1)).Cells(7).Value.ToString
            e.Graphics.DrawString(sItem, fntText, Brushes.Black, rectF, strFormat) 'Valoare fără TVA
            rectF = New RectangleF(nPosX + 800, i, 100, 30)
            sItem = dbGridView.Rows.Item(pageCount * (linesPerPage + 1)).Cells(8).Value.ToString
            e.Graphics.DrawString(sItem, fntText, Brushes.Black, rectF, strFormat) 'Valoare TVA
            rectF = New RectangleF(nPosX + 900, i, 100, 30)
            sItem = dbGridView.Rows.Item(pageCount * (linesPerPage + 1)).Cells(9).Value.ToString
            e.Graphics.DrawString(sItem, fntText, Brushes.Black, rectF, strFormat) 'Total
            ' Walks slots 1 to linesPerPage. The first slot whose index equals Rows.Count gets the
            ' totals; for example, slot 19 of page 1 does when the grid holds 39 rows.
            While m <= linesPerPage
                If pageCount * (linesPerPage + 1) + m = dbGridView.Rows.Count Then
                    i = (nPosY + m * 30) + 130
                    rectF = New RectangleF(nPosX + 600, i, 100, 30)
                    e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rectF))
                    e.Graphics.DrawString("Total:", fnt, Brushes.Black, rectF, strFormat)
                    rectF = New RectangleF(nPosX + 700, i, 100, 30)
                    e.Graphics.DrawString(frmRaportFacturiEmiseCumparatorValuta.ToolStripStatusLabel6.Text, fnt, Brushes.Black, rectF, strFormat) 'Valoare fără TVA
                    rectF = New RectangleF(nPosX + 800, i, 100, 30)
                    e.Graphics.DrawString(frmRaportFacturiEmiseCumparatorValuta.ToolStripStatusLabel5.Text, fnt, Brushes.Black, rectF, strFormat) 'Valoare TVA
                    rectF = New RectangleF(nPosX + 900, i, 100, 30)
                    e.Graphics.DrawString(frmRaportFacturiEmiseCumparatorValuta.ToolStripStatusLabel2.Text, fnt, Brushes.Black, rectF, strFormat) 'Total
                    pageCount = 0
                    pageTotal = 0
                    m = 1
                    e.HasMorePages = False
                    ' Leaves at once and skips the page advance below, since the run is over; the
                    ' Finally block still releases the fonts.
                    Exit Sub
                Else
                    i = (nPosY + m * 30) + 130
                    rectF = New RectangleF(nPosX, i, 100, 30)
                    sItem = dbGridView.Rows.Item(pageCount * (linesPerPage + 1) + m).Cells(0).Value.ToString
                    e.Graphics.DrawString(sItem, fntText, Brushes.Black, rectF, strFormat) 'Serie
                    rectF = New RectangleF(nPosX + 100, i, 100, 30)
                    sItem = dbGridView.Rows.Item(pageCount * (linesPerPage + 1) + m).Cells(1).Value.ToString
                    e.Graphics.DrawString(sItem, fntText, Brushes.Black, rectF, strFormat) 'Număr
                    rectF = New RectangleF(nPosX + 200, i, 80, 30)
                    sItem = dbGridView.Rows.Item(pageCount * (linesPerPage + 1) + m).Cells(2).Value.ToString
                    e.Graphics.DrawString(sItem, fntText, Brushes.Black, rectF, strFormat) 'Data
                    rectF = New RectangleF(nPosX + 280, i, 80, 30)
                    sItem = dbGridView.Rows.Item(pageCount * (linesPerPage + 1) + m).Cells(3).Value.ToString
                    e.Graphics.DrawString(sItem, fntText, Brushes.Black, rectF, strFormat) 'Data scadentă
                    rectF = New RectangleF(nPosX + 360, i, 140, 30)
                    sItem = dbGridView.Rows.Item(pageCount * (linesPerPage + 1) + m).Cells(4).Value.ToString
                    e.Graphics.DrawString(sItem, fntText, Brushes.Black, rectF, strFormat) 'Cumpărător
                    rectF = New RectangleF(nPosX + 500, i, 100, 30)
                    sItem = dbGridView.Rows.Item(pageCount * (linesPerPage + 1) + m).Cells(5).Value.ToString
                    e.Graphics.DrawString(sItem, fntText, Brushes.Black, rectF, strFormat) 'Nr. ordine Reg. Com.
                    rectF = New RectangleF(nPosX + 600, i, 100, 30)
                    sItem = dbGridView.Rows.Item(pageCount * (linesPerPage + 1) + m).Cells(6).Value.ToString
                    e.Graphics.DrawString(sItem, fntText, Brushes.Black, rectF, strFormat) 'CIF / CUI
                    rectF = New RectangleF(nPosX + 700, i, 100, 30)
                    sItem = dbGridView.Rows.Item(pageCount * (linesPerPage + 1) + m).Cells(7).Value.ToString
                    e.Graphics.DrawString(sItem, fntText, Brushes.Black, rectF, strFormat) 'Valoare fără TVA
                    rectF = New RectangleF(nPosX + 800, i, 100, 30)
                    sItem = dbGridView.Rows.Item(pageCount * (linesPerPage + 1) + m).Cells(8).Value.ToString
                    e.Graphics.DrawString(sItem, fntText, Brushes.Black, rectF, strFormat) 'Valoare TVA
                    rectF = New RectangleF(nPosX + 900, i, 100, 30)
                    sItem = dbGridView.Rows.Item(pageCount * (linesPerPage + 1) + m).Cells(9).Value.ToString
                    e.Graphics.DrawString(sItem, fntText, Brushes.Black, rectF, strFormat) 'Total
                End If
                m = m + 1
            End While
            ' A full page was drawn without reaching the totals slot, so the next call continues
            ' with the following page's rows.
            pageCount = pageCount + 1
            If pageCount < pageTotal Then
                e.HasMorePages = True
            Else
                pageCount = 0
                pageTotal = 0
                m = 1
                e.HasMorePages = False
            End If
        End If
        Finally
            ' The fonts and the string format are released even when drawing or the settings read
            ' throws.
            fntHeader.Dispose()
            fntTitle.Dispose()
            fntColumn.Dispose()
            fntText.Dispose()
            fnt.Dispose()
            strFormat.Dispose()
        End Try
    End Sub
End Class
