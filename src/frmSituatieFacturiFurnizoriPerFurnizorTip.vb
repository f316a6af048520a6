' Builds a print preview of the rows in the grid on the frmSituatieFacturiFurnizoriPerFurnizor
' form, lets the user zoom and move between its pages, and prints it in landscape. The printed
' report carries that form's title and the totals shown in its status labels. Load points
' dbGridView at that grid. Each preview render or print run is one pass of PrintDocument1:
' BeginPrint runs first, then PrintPage is raised once per page until it sets HasMorePages to
' False. PrintPage keeps the state of the pass in pageCount and pageTotal, and copies the page
' count into nNrOfPages, which the navigation buttons use to keep DisplayPage in range.
Imports System.Drawing.Printing
Imports System.Math

Public Class frmSituatieFacturiFurnizoriPerFurnizorTip

    ''' <summary>
    ''' pageCount is the 0-based index of the page being drawn in the current pass. pageTotal is
    ''' that pass's page count, where 0 means it has not been computed yet. DisplayPage is the
    ''' 0-based page shown in the preview, so the status label always shows DisplayPage + 1.
    ''' </summary>
    Dim pageCount, pageTotal, DisplayPage As Integer
    ''' <summary>
    ''' nNrOfPages keeps the last computed page count after a pass resets pageTotal to 0, so the
    ''' navigation buttons can still limit DisplayPage. It stays 0 until a pass has run. PrintPage
    ''' sets linesPerPage to 10, and each page holds linesPerPage + 1 row slots.
    ''' </summary>
    Dim nNrOfPages, linesPerPage As Integer
    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub
    ''' <summary>
    ''' Refers to the grid being printed. Its rows are read during every pass, so the page count and
    ''' cell contents follow the grid as it is when the pass runs.
    ''' </summary>
    Dim dbGridView As DataGridView

    ''' <summary>
    ''' A form shown with ShowDialog is not disposed by closing alone. This call releases it,
    ''' together with its print document and preview control, whichever way it was shown.
    ''' </summary>
    Private Sub frmSituatieFacturiFurnizoriPerFurnizorPerFurnizorTip_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Me.Dispose()
    End Sub

    Private Sub frmSituatieFacturiFurnizoriPerFurnizorPerFurnizorTip_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ' The grid is reached through the other form's default instance, so that instance's rows,
        ' title and status labels are what gets printed.
        dbGridView = frmSituatieFacturiFurnizoriPerFurnizor.DataGridView1
        ' The zoom and both status labels start in agreement: zoom 1 matches "Zoom: 100%", and
        ' DisplayPage 0 matches page 1.
        PrintPreviewControl1.Zoom = 1
        ToolStripStatusLabel3.Text = "Zoom: 100%"
        ToolStripStatusLabel1.Text = "Pagina curentă: 1"
        ' The layout reaches x = 1035 on the right but only y = 800 at the bottom of the last row
        ' slot, so it is laid out for a landscape page.
        PrintDocument1.DefaultPageSettings.Landscape = True
        PrintDocument1.DocumentName = CInt(Ceiling(dbGridView.Rows.Count / 10))
    End Sub


    Private Sub frmSituatieFacturiFurnizoriPerFurnizorPerFurnizorTip_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        ' Each of the three status labels gets 205/640 of the form width. For example, a 640-wide
        ' form gives 205 each, 615 in all, and a 1280-wide form gives 410 each.
        ToolStripStatusLabel1.Width = Me.Width * 205 / 640
        ToolStripStatusLabel2.Width = Me.Width * 205 / 640
        ToolStripStatusLabel3.Width = Me.Width * 205 / 640
    End Sub

    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        ' Only whole-document printing is offered. PrintPage always produces every page and does
        ' not look at a print range or selection.
        PrintDialog1.AllowPrintToFile = False
        PrintDialog1.AllowSelection = False
        PrintDialog1.AllowSomePages = False
        PrintDialog1.Document = PrintDocument1
        If PrintDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
            ' The printer chosen in the dialog replaces the document's printer settings before
            ' printing.
            PrintDocument1.PrinterSettings = PrintDialog1.PrinterSettings
            ' Landscape is set again after the dialog's settings have been applied, so the run
            ' keeps the orientation the layout needs.
            PrintDocument1.DefaultPageSettings.Landscape = True
            ' Mono's preview control leaves its own controller on the document, so printing goes
            ' through a standard one and the document is handed back to the preview afterwards.
            PrintDocument1.PrintController = New ControlerTiparire()
            ' Print runs a full pass: BeginPrint clears the counters, then PrintPage runs page by
            ' page.
            PrintDocument1.Print()
            PrintPreviewControl1.Document = PrintDocument1
        End If
    End Sub

    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        ' Jumps to the first page: StartPage and DisplayPage both become 0.
        PrintPreviewControl1.StartPage = 0
        DisplayPage = 0
        ToolStripStatusLabel1.Text = "Pagina curentă: 1"
    End Sub

    Private Sub ToolStripButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton3.Click
        ' Moving back stops at the first page, so DisplayPage never goes below 0.
        If DisplayPage <> 0 Then
            DisplayPage = DisplayPage - 1
            PrintPreviewControl1.StartPage = DisplayPage
            ToolStripStatusLabel1.Text = "Pagina curentă: " & (DisplayPage + 1)
        End If
    End Sub

    Private Sub ToolStripButton4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton4.Click
        ' Moving forward is limited by nNrOfPages. With 3 pages DisplayPage can reach 2, shown as
        ' "Pagina curentă: 3". Before any pass has run, nNrOfPages is 0 and this button does
        ' nothing.
        If DisplayPage < nNrOfPages - 1 Then
            DisplayPage = DisplayPage + 1
            PrintPreviewControl1.StartPage = DisplayPage
            ToolStripStatusLabel1.Text = "Pagina curentă: " & (DisplayPage + 1)
        End If
    End Sub

    Private Sub ToolStripButton5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton5.Click
        ' Math.Max keeps the last page at 0 when no page count has been computed yet, so StartPage
        ' is never set to -1.
        PrintPreviewControl1.StartPage = Math.Max(nNrOfPages - 1, 0)
        DisplayPage = Math.Max(nNrOfPages - 1, 0)
        ToolStripStatusLabel1.Text = "Pagina curentă: " & (DisplayPage + 1)
    End Sub


    Private Sub LătimeaPaginiiToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LătimeaPaginiiToolStripMenuItem.Click
        ' AutoZoom makes the preview fit the page to the control. The fixed zoom items below set
        ' Zoom, which turns AutoZoom off again.
        PrintPreviewControl1.AutoZoom = True
        ToolStripStatusLabel3.Text = "Zoom: Auto"
    End Sub

    Private Sub ToolStripMenuItem6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem6.Click
        ' A Zoom value of 4 shows the page at 400%. Each zoom item also updates
        ' ToolStripStatusLabel3 so the label matches the control.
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
        ' 1 / 2 is floating-point division in Visual Basic, so Zoom becomes 0.5 and not 0.
        PrintPreviewControl1.Zoom = 1 / 2
        ToolStripStatusLabel3.Text = "Zoom: 50%"
    End Sub

    Private Sub ToolStripMenuItem5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem5.Click
        PrintPreviewControl1.Zoom = 1 / 4
        ToolStripStatusLabel3.Text = "Zoom: 25%"
    End Sub

    Private Sub ToolStripButton6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton6.Click
        Help.ShowHelp(Me, "ixmeLia.chm", HelpNavigator.Topic, "Tiparirea.htm")
    End Sub

    Private Sub ToolStripButton7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton7.Click
        ' Closing raises FormClosing, which then disposes the form.
        Me.Close()
    End Sub

    Private Sub PrintDocument1_BeginPrint(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintEventArgs) Handles PrintDocument1.BeginPrint
        ' Both counters go back to 0 before each pass. With pageTotal at 0, the first PrintPage
        ' call recomputes the page count from the grid's current row count.
        pageCount = 0
        pageTotal = 0
    End Sub

    Private Sub PrintDocument1_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument1.PrintPage
        ' Top-left margin of the whole layout. Every rectangle below is offset from x and y.
        Dim x As Single = 35
        Dim y As Single = 35
        Dim dText As String = ""
        Dim yText As Integer
        Dim i As Integer
        ' nCount is the slot index within the current page. Slot 0 is drawn before the loop, and
        ' the loop fills slots 1 to linesPerPage.
        Dim nCount As Integer = 1 'this is the variable that read the dbgridview row index

        ' The fonts are created on every page and disposed in the Finally block at the end of the
        ' method.
        Dim ArialBold12 As New Font("Arial", 12, FontStyle.Bold, GraphicsUnit.Point)
        Dim ArialBold11 As New Font("Arial", 11, FontStyle.Bold, GraphicsUnit.Point)
        Dim Arial10 As New Font("Arial", 10, FontStyle.Regular, GraphicsUnit.Point)
        Dim Arial09 As New Font("Arial", 9, FontStyle.Regular, GraphicsUnit.Point)
        Dim Arial08 As New Font("Arial", 8, FontStyle.Regular, GraphicsUnit.Point)
        Dim ArialBold08 As New Font("Arial", 8, FontStyle.Bold, GraphicsUnit.Point)

        Dim rect As RectangleF
        ' pageTotal is 0 only at the start of a pass, so the page count and its status label are
        ' computed once per pass from the grid as it is then. For example, 25 rows and
        ' the totals row give Ceiling(26 / 11) = 3.
        If pageTotal = 0 Then
            linesPerPage = 10
            ' Rows.Count + 1 counts the totals line as one more row, and linesPerPage + 1 is the
            ' number of slots per page. An empty grid still gives Ceiling(1 / 11) = 1 page,
            ' holding only the totals. Ceiling returns a Double, which is converted to Integer
            ' when assigned.
            pageTotal = Ceiling((dbGridView.Rows.Count + 1) / (linesPerPage + 1)) 'Calculating numbers of pages where is some text
            ' Copied so the navigation buttons still know the page count after the pass resets
            ' pageTotal.
            nNrOfPages = pageTotal
            ToolStripStatusLabel2.Text = "Număr de pagini: " & pageTotal
        End If
        ' Header, left cell: 275 wide and 40 tall, holding the setting read below.
        rect = New RectangleF(x, y, 275, 40)
        ' NoClip lets text that is too long run past its rectangle instead of being cut off at the
        ' edge.
        Dim mySF As StringFormat = New StringFormat(StringFormatFlags.NoClip)
        Try
        ' The settings are read again on every page; only the value stored under "Denumire" is
        ' used.
        Dim settings = New AppSettings(AppSettings.Config.PrivateFile)
        mySF.Alignment = StringAlignment.Center
        ' With HotkeyPrefix.None, an ampersand in the text is drawn as a character and does not
        ' underline the letter after it.
        mySF.HotkeyPrefix = Drawing.Text.HotkeyPrefix.None
        e.Graphics.DrawString(settings.GetSetting("Denumire"), ArialBold11, Brushes.Black, rect, mySF)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rect))
        ' Header, middle cell: 525 wide with a gray fill. The other form's title is drawn into it,
        ' 5 units lower.
        rect = New RectangleF(x + 275, y, 525, 40)
        e.Graphics.FillRectangle(Brushes.LightGray, Rectangle.Truncate(rect))
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rect))
        rect = New RectangleF(x + 275, y + 5, 525, 20)
        e.Graphics.DrawString(frmSituatieFacturiFurnizoriPerFurnizor.Text, ArialBold12, Brushes.Black, rect, mySF)
        ' Header, right cell: 200 wide, holding the page number. The three header cells add up to
        ' 275 + 525 + 200 = 1000, the full table width.
        rect = New RectangleF(x + 800, y, 200, 40)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rect))
        rect = New RectangleF(x + 800, y + 10, 200, 20)
        ' pageCount is 0-based, so the first page reads "Pagina 1 din n".
        e.Graphics.DrawString("Pagina " + CStr(pageCount + 1) + " din " + CStr(pageTotal), Arial10, Brushes.Black, rect, mySF)

        ' Gray column-header band, 1000 by 65, made of a 20-high group row and a 45-high row of
        ' column titles.
        rect = New RectangleF(x, y + 40, 1000, 65)
        e.Graphics.FillRectangle(Brushes.LightGray, Rectangle.Truncate(rect))
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rect))
        ' The group headings span 250, 235 and 515 units, which add up to 1000. Each spans the
        ' column titles below it.
        rect = New RectangleF(x, y + 40, 250, 20)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rect))
        rect = New RectangleF(x, y + 42, 250, 15)
        e.Graphics.DrawString("Identificare factură", ArialBold08, Brushes.Black, rect, mySF)
        rect = New RectangleF(x + 250, y + 40, 235, 20)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rect))
        rect = New RectangleF(x + 250, y + 42, 235, 15)
        e.Graphics.DrawString("Identificare cumpărător", ArialBold08, Brushes.Black, rect, mySF)
        rect = New RectangleF(x + 250 + 235, y + 40, 515, 20)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rect))
        rect = New RectangleF(x + 250 + 235, y + 42, 515, 15)
        e.Graphics.DrawString("Detalii plată", ArialBold08, Brushes.Black, rect, mySF)

        ' There are 15 column titles. The first group's widths are 60 + 60 + 65 + 65 = 250, the
        ' second's are 100 + 70 + 65 = 235, and the third's are seven 65s and one 60 = 515.
        ' Offsets are written as sums of the earlier widths, so header, frame and data cells share
        ' the same x for each column.
        rect = New RectangleF(x, y + 60, 60, 45)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rect))
        rect = New RectangleF(x, y + 65, 60, 30)
        e.Graphics.DrawString("Serie factură", ArialBold08, Brushes.Black, rect, mySF)
        rect = New RectangleF(x + 60, y + 60, 60, 45)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rect))
        rect = New RectangleF(x + 60, y + 65, 60, 30)
        e.Graphics.DrawString("Număr factură", ArialBold08, Brushes.Black, rect, mySF)
        rect = New RectangleF(x + 120, y + 60, 65, 45)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rect))
        rect = New RectangleF(x + 120, y + 65, 65, 30)
        e.Graphics.DrawString("Data factură", ArialBold08, Brushes.Black, rect, mySF)
        rect = New RectangleF(x + 120 + 65, y + 60, 65, 45)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rect))
        rect = New RectangleF(x + 120 + 65, y + 65, 65, 30)
        e.Graphics.DrawString("Data scadentă", ArialBold08, Brushes.Black, rect, mySF)
        rect = New RectangleF(x + 250, y + 60, 100, 45)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rect))
        rect = New RectangleF(x + 250, y + 65, 100, 30)
        e.Graphics.DrawString("Furnizor", ArialBold08, Brushes.Black, rect, mySF)
        rect = New RectangleF(x + 250 + 100, y + 60, 70, 45)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rect))
        rect = New RectangleF(x + 250 + 100, y + 65, 70, 30)
        e.Graphics.DrawString("Nr. ordine Reg. Com.", ArialBold08, Brushes.Black, rect, mySF)
        rect = New RectangleF(x + 250 + 100 + 70, y + 60, 65, 45)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rect))
        rect = New RectangleF(x + 250 + 100 + 70, y + 65, 65, 30)
        e.Graphics.DrawString("CIF / CNP", ArialBold08, Brushes.Black, rect, mySF)
        rect = New RectangleF(x + 250 + 100 + 70 + 65, y + 60, 65, 45)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rect))
        rect = New RectangleF(x + 250 + 100 + 70 + 65, y + 65, 65, 30)
        e.Graphics.DrawString("Valoare fără TVA", ArialBold08, Brushes.Black, rect, mySF)
        rect = New RectangleF(x + 250 + 100 + 70 + 65 + 65, y + 60, 65, 45)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rect))
        rect = New RectangleF(x + 250 + 100 + 70 + 65 + 65, y + 65, 65, 30)
        e.Graphics.DrawString("Valoare TVA", ArialBold08, Brushes.Black, rect, mySF)
        rect = New RectangleF(x + 250 + 100 + 70 + 65 + 65 + 65, y + 60, 65, 45)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rect))
        rect = New RectangleF(x + 250 + 100 + 70 + 65 + 65 + 65, y + 65, 65, 30)
        e.Graphics.DrawString("Valoare factură", ArialBold08, Brushes.Black, rect, mySF)
        rect = New RectangleF(x + 250 + 100 + 70 + 65 + 65 + 65 + 65, y + 60, 60, 45)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rect))
        rect = New RectangleF(x + 250 + 100 + 70 + 65 + 65 + 65 + 65, y + 65, 60, 30)
        e.Graphics.DrawString("Monedă", ArialBold08, Brushes.Black, rect, mySF)
        rect = New RectangleF(x + 250 + 100 + 70 + 65 + 65 + 65 + 65 + 60, y + 60, 65, 45)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rect))
        rect = New RectangleF(x + 250 + 100 + 70 + 65 + 65 + 65 + 65 + 60, y + 65, 65, 30)
        e.Graphics.DrawString("Echivalență LEI", ArialBold08, Brushes.Black, rect, mySF)
        rect = New RectangleF(x + 250 + 100 + 70 + 65 + 65 + 65 + 65 + 60 + 65, y + 60, 65, 45)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rect))
        rect = New RectangleF(x + 250 + 100 + 70 + 65 + 65 + 65 + 65 + 60 + 65, y + 65, 65, 30)
        e.Graphics.DrawString("Valoare (LEI)", ArialBold08, Brushes.Black, rect, mySF)
        rect = New RectangleF(x + 250 + 100 + 70 + 65 + 65 + 65 + 65 + 60 + 65 + 65, y + 60, 65, 45)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rect))
        rect = New RectangleF(x + 250 + 100 + 70 + 65 + 65 + 65 + 65 + 60 + 65 + 65, y + 65, 65, 30)
        e.Graphics.DrawString("Achitat (LEI)", ArialBold08, Brushes.Black, rect, mySF)
        rect = New RectangleF(x + 250 + 100 + 70 + 65 + 65 + 65 + 65 + 60 + 65 + 65 + 65, y + 60, 65, 45)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rect))
        rect = New RectangleF(x + 250 + 100 + 70 + 65 + 65 + 65 + 65 + 60 + 65 + 65 + 65, y + 65, 65, 30)
        e.Graphics.DrawString("Rest de plată (LEI)", ArialBold08, Brushes.Black, rect, mySF)

        ' Draws all 11 empty row frames (i from 0 to linesPerPage), each 60 tall, starting at y +
        ' 105 = 140. The last one ends at 35 + 600 + 105 + 60 = 800. The frames are drawn before
        ' any data, so a partly filled page still shows every slot.
        For i = 0 To linesPerPage
            yText = y + i * 60 + 105
            rect = New RectangleF(x, yText, 1000, 60)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rect))
            rect = New RectangleF(x, yText, 60, 60)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rect))
            rect = New RectangleF(x + 60, yText, 60, 60)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rect))
            rect = New RectangleF(x + 120, yText, 65, 60)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rect))
            rect = New RectangleF(x + 120 + 65, yText, 65, 60)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rect))
            rect = New RectangleF(x + 250, yText, 100, 60)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rect))
            rect = New RectangleF(x + 250 + 100, yText, 70, 60)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rect))
            rect = New RectangleF(x + 250 + 100 + 70, yText, 65, 60)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rect))
            rect = New RectangleF(x + 250 + 100 + 70 + 65, yText, 65, 60)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rect))
            rect = New RectangleF(x + 250 + 100 + 70 + 65 + 65, yText, 65, 60)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rect))
            rect = New RectangleF(x + 250 + 100 + 70 + 65 + 65 + 65, yText, 65, 60)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rect))
            rect = New RectangleF(x + 250 + 100 + 70 + 65 + 65 + 65 + 65, yText, 60, 60)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rect))
            rect = New RectangleF(x + 250 + 100 + 70 + 65 + 65 + 65 + 65 + 60, yText, 65, 60)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rect))
            rect = New RectangleF(x + 250 + 100 + 70 + 65 + 65 + 65 + 65 + 60 + 65, yText, 65, 60)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rect))
            rect = New RectangleF(x + 250 + 100 + 70 + 65 + 65 + 65 + 65 + 60 + 65 + 65, yText, 65, 60)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rect))
            rect = New RectangleF(x + 250 + 100 + 70 + 65 + 65 + 65 + 65 + 60 + 65 + 65 + 65, yText, 65, 60)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rect))
        Next
        ' True when this page starts just after the last grid row, so only the totals line
        ' remains, in slot 0. For example, 22 rows give Ceiling(23 / 11) = 3 pages, and page index
        ' 2 gives 2 * 11 + 1 = 23 = 22 + 1. An empty grid takes this path on its first page.
        If pageCount * (linesPerPage + 1) + nCount = dbGridView.Rows.Count + 1 Then
            yText = y + 105
            ' The totals line puts "Total:" in the 12th column, then the text of the other form's
            ' ToolStripStatusLabel6, ToolStripStatusLabel5 and ToolStripStatusLabel2 in the last
            ' three columns. The label text is printed exactly as it is displayed there.
            rect = New RectangleF(x + 250 + 100 + 70 + 65 + 65 + 65 + 65 + 60, yText, 65, 60)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rect))
            e.Graphics.DrawString("Total:", ArialBold08, Brushes.Black, rect, mySF)
            rect = New RectangleF(x + 250 + 100 + 70 + 65 + 65 + 65 + 65 + 60 + 65, yText, 65, 60)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rect))
            e.Graphics.DrawString(frmSituatieFacturiFurnizoriPerFurnizor.ToolStripStatusLabel6.Text, ArialBold08, Brushes.Black, rect, mySF)
            rect = New RectangleF(x + 250 + 100 + 70 + 65 + 65 + 65 + 65 + 60 + 65 + 65, yText, 65, 60)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rect))
            e.Graphics.DrawString(frmSituatieFacturiFurnizoriPerFurnizor.ToolStripStatusLabel5.Text, ArialBold08, Brushes.Black, rect, mySF)
            rect = New RectangleF(x + 250 + 100 + 70 + 65 + 65 + 65 + 65 + 60 + 65 + 65 + 65, yText, 65, 60)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rect))
            e.Graphics.DrawString(frmSituatieFacturiFurnizoriPerFurnizor.ToolStripStatusLabel2.Text, ArialBold08, Brushes.Black, rect, mySF)
            ' Resetting ends the pass so the next one recomputes the page count. The Finally block
            ' still runs after Exit Sub.
            pageCount = 0
            pageTotal = 0
            nCount = 1
            e.HasMorePages = False
            Exit Sub
        End If
        ' Reaching this point means pageCount * 11 is below Rows.Count, so the first row of the
        ' page exists. That row goes in slot 0.
        yText = y + 105
        rect = New RectangleF(x, yText, 60, 60)
        ' Cells 0 to 14 fill the 15 columns in order. Each cell must hold a value, because
        ' ToString is called on it directly.
        dText = dbGridView.Rows(pageCount * (linesPerPage + 1)).Cells(0).Value.ToString
        e.Graphics.DrawString(dText, Arial08, Brushes.Black, rect, mySF)
        rect = New RectangleF(x + 60, yText, 60, 60)
        dText = dbGridView.Rows(pageCount * (linesPerPage + 1)).Cells(1).Value.ToString
        e.Graphics.DrawString(dText, Arial08, Brushes.Black, rect, mySF)
        rect = New RectangleF(x + 120, yText, 65, 60)
        dText = dbGridView.Rows(pageCount * (linesPerPage + 1)).Cells(2).Value.ToString
        e.Graphics.DrawString(dText, Arial08, Brushes.Black, rect, mySF)
        rect = New RectangleF(x + 120 + 65, yText, 65, 60)
        dText = dbGridView.Rows(pageCount * (linesPerPage + 1)).Cells(3).Value.ToString
        e.Graphics.DrawString(dText, Arial08, Brushes.Black, rect, mySF)
        rect = New RectangleF(x + 250, yText, 100, 60)
        dText = dbGridView.Rows(pageCount * (linesPerPage + 1)).Cells(4).Value.ToString
        e.Graphics.DrawString(dText, Arial08, Brushes.Black, rect, mySF)
        rect = New RectangleF(x + 250 + 100, yText, 70, 60)
        dText = dbGridView.Rows(pageCount * (linesPerPage + 1)).Cells(5).Value.ToString
        e.Graphics.DrawString(dText, Arial08, Brushes.Black, rect, mySF)
        rect = New RectangleF(x + 250 + 100 + 70, yText, 65, 60)
        dText = dbGridView.Rows(pageCount * (linesPerPage + 1)).Cells(6).Value.ToString
        e.Graphics.DrawString(dText, Arial08, Brushes.Black, rect, mySF)
        rect = New RectangleF(x + 250 + 100 + 70 + 65, yText, 65, 60)
        dText = dbGridView.Rows(pageCount * (linesPerPage + 1)).Cells(7).Value.ToString
        e.Graphics.DrawString(dText, Arial08, Brushes.Black, rect, mySF)
        rect = New RectangleF(x + 250 + 100 + 70 + 65 + 65, yText, 65, 60)
        dText = dbGridView.Rows(pageCount * (linesPerPage + 1)).Cells(8).Value.ToString
        e.Graphics.DrawString(dText, Arial08, Brushes.Black, rect, mySF)
        rect = New RectangleF(x + 250 + 100 + 70 + 65 + 65 + 65, yText, 65, 60)
        dText = dbGridView.Rows(pageCount * (linesPerPage + 1)).Cells(9).Value.ToString
        e.Graphics.DrawString(dText, Arial08, Brushes.Black, rect, mySF)
        rect = New RectangleF(x + 250 + 100 + 70 + 65 + 65 + 65 + 65, yText, 60, 60)
        dText = dbGridView.Rows(pageCount * (linesPerPage + 1)).Cells(10).Value.ToString
        e.Graphics.DrawString(dText, Arial08, Brushes.Black, rect, mySF)
        rect = New RectangleF(x + 250 + 100 + 70 + 65 + 65 + 65 + 65 + 60, yText, 65, 60)
        dText = dbGridView.Rows(pageCount * (linesPerPage + 1)).Cells(11).Value.ToString
        e.Graphics.DrawString(dText, Arial08, Brushes.Black, rect, mySF)
        rect = New RectangleF(x + 250 + 100 + 70 + 65 + 65 + 65 + 65 + 60 + 65, yText, 65, 60)
        dText = dbGridView.Rows(pageCount * (linesPerPage + 1)).Cells(12).Value.ToString
        e.Graphics.DrawString(dText, Arial08, Brushes.Black, rect, mySF)
        rect = New RectangleF(x + 250 + 100 + 70 + 65 + 65 + 65 + 65 + 60 + 65 + 65, yText, 65, 60)
        dText = dbGridView.Rows(pageCount * (linesPerPage + 1)).Cells(13).Value.ToString
        e.Graphics.DrawString(dText, Arial08, Brushes.Black, rect, mySF)
        rect = New RectangleF(x + 250 + 100 + 70 + 65 + 65 + 65 + 65 + 60 + 65 + 65 + 65, yText, 65, 60)
        dText = dbGridView.Rows(pageCount * (linesPerPage + 1)).Cells(14).Value.ToString
        e.Graphics.DrawString(dText, Arial08, Brushes.Black, rect, mySF)

        ' Fills slots 1 to linesPerPage with grid rows pageCount * 11 + nCount.
        While nCount <= linesPerPage
            ' The slot right after the last grid row gets the totals line. For example, with 25
            ' rows, page index 2 starts at row 22, slots 1 and 2 take rows 23 and 24, and at
            ' nCount = 3, 22 + 3 = 25, so the totals go in slot 3.
            If pageCount * (linesPerPage + 1) + nCount = dbGridView.Rows.Count Then
                yText = y + nCount * 60 + 105
                rect = New RectangleF(x + 250 + 100 + 70 + 65 + 65 + 65 + 65 + 60, yText, 65, 60)
                e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rect))
                e.Graphics.DrawString("Total:", ArialBold08, Brushes.Black, rect, mySF)
                rect = New RectangleF(x + 250 + 100 + 70 + 65 + 65 + 65 + 65 + 60 + 65, yText, 65, 60)
                e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rect))
                e.Graphics.DrawString(frmSituatieFacturiFurnizoriPerFurnizor.ToolStripStatusLabel6.Text, ArialBold08, Brushes.Black, rect, mySF)
                rect = New RectangleF(x + 250 + 100 + 70 + 65 + 65 + 65 + 65 + 60 + 65 + 65, yText, 65, 60)
                e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rect))
                e.Graphics.DrawString(frmSituatieFacturiFurnizoriPerFurnizor.ToolStripStatusLabel5.Text, ArialBold08, Brushes.Black, rect, mySF)
                rect = New RectangleF(x + 250 + 100 + 70 + 65 + 65 + 65 + 65 + 60 + 65 + 65 + 65, yText, 65, 60)
                e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rect))
                e.Graphics.DrawString(frmSituatieFacturiFurnizoriPerFurnizor.ToolStripStatusLabel2.Text, ArialBold08, Brushes.Black, rect, mySF)
                pageCount = 0
                pageTotal = 0
                nCount = 1
                e.HasMorePages = False
                Exit Sub
            End If
            ' Slot nCount sits nCount * 60 below the first data slot at y + 105.
            yText = y + nCount * 60 + 105
            rect = New RectangleF(x, yText, 60, 60)
            dText = dbGridView.Rows(pageCount * (linesPerPage + 1) + nCount).Cells(0).Value.ToString
            e.Graphics.DrawString(dText, Arial08, Brushes.Black, rect, mySF)
            rect = New RectangleF(x + 60, yText, 60, 60)
            dText = dbGridView.Rows(pageCount * (linesPerPage + 1) + nCount).Cells(1).Value.ToString
            e.Graphics.DrawString(dText, Arial08, Brushes.Black, rect, mySF)
            rect = New RectangleF(x + 120, yText, 65, 60)
            dText = dbGridView.Rows(pageCount * (linesPerPage + 1) + nCount).Cells(2).Value.ToString
            e.Graphics.DrawString(dText, Arial08, Brushes.Black, rect, mySF)
            rect = New RectangleF(x + 120 + 65, yText, 65, 60)
            dText = dbGridView.Rows(pageCount * (linesPerPage + 1) + nCount).Cells(3).Value.ToString
            e.Graphics.DrawString(dText, Arial08, Brushes.Black, rect, mySF)
            rect = New RectangleF(x + 250, yText, 100, 60)
            dText = dbGridView.Rows(pageCount * (linesPerPage + 1) + nCount).Cells(4).Value.ToString
            e.Graphics.DrawString(dText, Arial08, Brushes.Black, rect, mySF)
            rect = New RectangleF(x + 250 + 100, yText, 70, 60)
            dText = dbGridView.Rows(pageCount * (linesPerPage + 1) + nCount).Cells(5).Value.ToString
            e.Graphics.DrawString(dText, Arial08, Brushes.Black, rect, mySF)
            rect = New RectangleF(x + 250 + 100 + 70, yText, 65, 60)
            dText = dbGridView.Rows(pageCount * (linesPerPage + 1) + nCount).Cells(6).Value.ToString
            e.Graphics.DrawString(dText, Arial08, Brushes.Black, rect, mySF)
            rect = New RectangleF(x + 250 + 100 + 70 + 65, yText, 65, 60)
            dText = dbGridView.Rows(pageCount * (linesPerPage + 1) + nCount).Cells(7).Value.ToString
            e.Graphics.DrawString(dText, Arial08, Brushes.Black, rect, mySF)
            rect = New RectangleF(x + 250 + 100 + 70 + 65 + 65, yText, 65, 60)
            dText = dbGridView.Rows(pageCount * (linesPerPage + 1) + nCount).Cells(8).Value.ToString
            e.Graphics.DrawString(dText, Arial08, Brushes.Black, rect, mySF)
            rect = New RectangleF(x + 250 + 100 + 70 + 65 + 65 + 65, yText, 65, 60)
            dText = dbGridView.Rows(pageCount * (linesPerPage + 1) + nCount).Cells(9).Value.ToString
            e.Graphics.DrawString(dText, Arial08, Brushes.Black, rect, mySF)
            rect = New RectangleF(x + 250 + 100 + 70 + 65 + 65 + 65 + 65, yText, 60, 60)
            dText = dbGridView.Rows(pageCount * (linesPerPage + 1) + nCount).Cells(10).Value.ToString
            e.Graphics.DrawString(dText, Arial08, Brushes.Black, rect, mySF)
            rect = New RectangleF(x + 250 + 100 + 70 + 65 + 65 + 65 + 65 + 60, yText, 65, 60)
            dText = dbGridView.Rows(pageCount * (linesPerPage + 1) + nCount).Cells(11).Value.ToString
            e.Graphics.DrawString(dText, Arial08, Brushes.Black, rect, mySF)
            rect = New RectangleF(x + 250 + 100 + 70 + 65 + 65 + 65 + 65 + 60 + 65, yText, 65, 60)
            dText = dbGridView.Rows(pageCount * (linesPerPage + 1) + nCount).Cells(12).Value.ToString
            e.Graphics.DrawString(dText, Arial08, Brushes.Black, rect, mySF)
            rect = New RectangleF(x + 250 + 100 + 70 + 65 + 65 + 65 + 65 + 60 + 65 + 65, yText, 65, 60)
            dText = dbGridView.Rows(pageCount * (linesPerPage + 1) + nCount).Cells(13).Value.ToString
            e.Graphics.DrawString(dText, Arial08, Brushes.Black, rect, mySF)
            rect = New RectangleF(x + 250 + 100 + 70 + 65 + 65 + 65 + 65 + 60 + 65 + 65 + 65, yText, 65, 60)
            dText = dbGridView.Rows(pageCount * (linesPerPage + 1) + nCount).Cells(14).Value.ToString
            e.Graphics.DrawString(dText, Arial08, Brushes.Black, rect, mySF)
            ' Moves to the next slot on the page.
            nCount += 1
        End While
        ' The page has been filled with all 11 rows without reaching the totals, so the pass moves
        ' on to the next page.
        pageCount += 1
        ' HasMorePages makes the print document raise PrintPage again for the next page.
        If pageCount < pageTotal Then
            e.HasMorePages = True
        Else
            ' Ends the pass the same way as the totals paths, clearing the counters for the next
            ' render or print.
            pageCount = 0
            pageTotal = 0
            nCount = 1
            e.HasMorePages = False
        End If
        Finally
            ' The Finally block runs on every exit from the Try block, including both Exit Sub
            ' paths, so the fonts and the StringFormat are released on every page.
            ArialBold12.Dispose()
            ArialBold11.Dispose()
            Arial10.Dispose()
            Arial09.Dispose()
            Arial08.Dispose()
            ArialBold08.Dispose()
            mySF.Dispose()
        End Try
    End Sub


End Class
