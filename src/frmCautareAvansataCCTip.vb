' Shows the rows of the advanced customer-order search grid as a landscape print preview, with
' buttons for page navigation, zoom, help, printing and closing. PrintDocument1_PrintPage draws
' every page from the grid on frmCautareAvansata, eleven rows per page. The preview control calls
' it to render the pages, and the Print button calls it again, so it keeps its position in the
' fields pageCount and pageTotal and resets them whenever a run ends. The navigation buttons move
' the preview's StartPage within the page count that PrintPage leaves in nNrOfPages, tracked by
' DisplayPage. The three status labels mirror the current page, the page total and the zoom.
Imports System.IO.File

Public Class frmCautareAvansataCCTip
    ''' <summary>
    ''' pageCount is the zero-based page that PrintPage is about to draw, and pageTotal is the page
    ''' count of the current run; pageTotal = 0 marks that no run is in progress, so the next
    ''' PrintPage call starts over and recomputes it.
    ''' </summary>
    Dim pageCount, pageTotal As Integer
    ''' <summary>
    ''' Zero-based index of the page shown in the preview; the status label shows DisplayPage + 1.
    ''' </summary>
    Dim DisplayPage As Integer
    ''' <summary>
    ''' Copy of the page count that survives the reset of pageTotal at the end of a run, so the Next
    ''' and Last buttons still know how many pages the preview holds; it stays 0 until a first
    ''' render.
    ''' </summary>
    Dim nNrOfPages As Integer
    ''' <summary>
    ''' Number of rows after the first one on a page; PrintPage sets it to 10, so each page holds
    ''' linesPerPage + 1 = 11 rows.
    ''' </summary>
    Dim linesPerPage As Integer
    ''' <summary>
    ''' Points at the search form's grid rather than a copy, so each render reads the rows the grid
    ''' holds at that moment.
    ''' </summary>
    Dim dbGridView As DataGridView

    Private Sub frmCautareAvansataCCTip_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Closing with the toolbar button also lands here, because Me.Close raises FormClosing.
        Me.Dispose()
    End Sub

    Private Sub frmCautareAvansataCCTip_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        dbGridView = frmCautareAvansata.DataGridView1

        ' A zoom factor of 1 is 100%, matching the status text set next.
        PrintPreviewControl1.Zoom = 1
        ToolStripStatusLabel3.Text = "Zoom: 100%"
        ToolStripStatusLabel1.Text = "Pagina curentă: 1"
        ' The table is 1000 units wide plus a 35-unit margin, so the pages are laid out in
        ' landscape.
        PrintDocument1.DefaultPageSettings.Landscape = True
        ' The document name gets the page count as text, at 11 rows per page: 25 rows give "3".
        PrintDocument1.DocumentName = CInt(Math.Ceiling(dbGridView.Rows.Count / 11))
    End Sub

    Private Sub frmCautareAvansataCCTip_Resize(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Resize
        ' Each label gets 205/640 of the form width, so the three together fill about 96% of it; a
        ' 640-wide form gives three labels of 205, and an 800-wide form gives 256.25 each, stored
        ' as 256.
        ToolStripStatusLabel1.Width = Me.Width * 205 / 640
        ToolStripStatusLabel2.Width = Me.Width * 205 / 640
        ToolStripStatusLabel3.Width = Me.Width * 205 / 640
    End Sub

    Private Sub ToolStripButton1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        ' PrintPage always renders every page in order from page 1 and never reads the page range,
        ' so the range, selection and print-to-file options are turned off in the dialog.
        PrintDialog1.AllowPrintToFile = False
        PrintDialog1.AllowSelection = False
        PrintDialog1.AllowSomePages = False
        PrintDialog1.Document = PrintDocument1

        If PrintDialog1.ShowDialog = DialogResult.OK Then
            PrintDocument1.PrinterSettings = PrintDialog1.PrinterSettings
            ' Landscape is set again after the dialog's printer settings are applied, so the
            ' 1000-wide layout is still printed across the long side of the paper.
            PrintDocument1.DefaultPageSettings.Landscape = True
            ' This runs PrintPage again from page 1. It relies on the counters having been reset
            ' when the preview finished rendering.
            ' Mono's preview control leaves its own controller on the document, so printing goes
            ' through a standard one and the document is handed back to the preview afterwards.
            PrintDocument1.PrintController = New ControlerTiparire()
            PrintDocument1.Print()
            PrintPreviewControl1.Document = PrintDocument1
        End If
    End Sub

    'Navigation Controls
    'first page
    Private Sub ToolStripButton2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        ' Unlike Next and Last, this does not depend on nNrOfPages, so it works before any page
        ' count is known.
        PrintPreviewControl1.StartPage = 0
        DisplayPage = 0
        ToolStripStatusLabel1.Text = "Pagina curentă: 1"
    End Sub

    'previous page
    Private Sub ToolStripButton3_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButton3.Click
        ' Stops at index 0, so the label never shows a page below 1.
        If DisplayPage <> 0 Then
            DisplayPage -= 1
            PrintPreviewControl1.StartPage = DisplayPage
            ToolStripStatusLabel1.Text = "Pagina curentă: " & DisplayPage + 1
        End If
    End Sub

    'next page
    Private Sub ToolStripButton4_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButton4.Click
        ' The bound is nNrOfPages - 1, the last zero-based page; while nNrOfPages is still 0, the
        ' test 0 < -1 fails and the button does nothing.
        If DisplayPage < (nNrOfPages - 1) Then
            DisplayPage += 1
            PrintPreviewControl1.StartPage = DisplayPage
            ToolStripStatusLabel1.Text = "Pagina curentă: " & DisplayPage + 1
        End If
    End Sub

    'last page
    Private Sub ToolStripButton5_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButton5.Click
        ' Math.Max clamps the index to 0 when no page count is known yet, so StartPage never gets
        ' a negative value.
        PrintPreviewControl1.StartPage = Math.Max(nNrOfPages - 1, 0)
        DisplayPage = Math.Max(nNrOfPages - 1, 0)
        ToolStripStatusLabel1.Text = "Pagina curentă: " & DisplayPage + 1
    End Sub

    'Zoom

    'auto
    Private Sub LătimeaPaginiiToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LătimeaPaginiiToolStripMenuItem.Click
        ' Lets the control pick the scale that fits the page; the label shows "Auto" instead of a
        ' percentage.
        PrintPreviewControl1.AutoZoom = True
        ToolStripStatusLabel3.Text = "Zoom: Auto"
    End Sub

    '400%
    Private Sub ToolStripMenuItem6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem6.Click
        ' Zoom is a scale factor with 1 meaning 100%, so 4 gives 400% here and 0.25 gives 25%
        ' below; each handler updates the status label itself.
        PrintPreviewControl1.Zoom = 4
        ToolStripStatusLabel3.Text = "Zoom: 400%"
    End Sub

    '200%
    Private Sub ToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem2.Click
        PrintPreviewControl1.Zoom = 2
        ToolStripStatusLabel3.Text = "Zoom: 200%"
    End Sub

    '100%
    Private Sub ToolStripMenuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem3.Click
        PrintPreviewControl1.Zoom = 1
        ToolStripStatusLabel3.Text = "Zoom: 100%"
    End Sub

    '50%
    Private Sub ToolStripMenuItem4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem4.Click
        PrintPreviewControl1.Zoom = 0.5
        ToolStripStatusLabel3.Text = "Zoom: 50%"
    End Sub

    '25%
    Private Sub ToolStripMenuItem5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem5.Click
        PrintPreviewControl1.Zoom = 0.25
        ToolStripStatusLabel3.Text = "Zoom: 25%"
    End Sub

    Private Sub ToolStripButton6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton6.Click
        ' Opens the printing topic of the application's compiled help file, with this form as the
        ' owner window.
        Help.ShowHelp(Me, "ixmeLia.chm", HelpNavigator.Topic, "Tiparirea.htm")
    End Sub

    Private Sub ToolStripButton7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton7.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Draws one page per call. Every page gets the header band, the column headings and an empty
    ''' grid of 11 rows, and then up to 11 rows of data starting at grid index pageCount * 11.
    ''' Setting e.HasMorePages to True makes the print system call this method again for the next
    ''' page, and the field counters carry the position from one call to the next.
    ''' </summary>
    Private Sub PrintDocument1_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument1.PrintPage
        Dim c1X As Single = 35
        Dim c1Y As Single = 35
        Dim strToWrite As String = ""
        Dim newY As Integer
        Dim a, b As Integer
        ' Row offset within the page: offset 0 is drawn on its own before the loop, and offsets 1
        ' to linesPerPage are drawn by the loop; it is local, so each call starts at 1.
        Dim rowReprint As Integer = 1

        Dim FontArial14B As New Font("Arial", 14, FontStyle.Bold, GraphicsUnit.Point)
        Dim FontArial11B As New Font("Arial", 11, FontStyle.Bold, GraphicsUnit.Point)
        Dim FontArial10 As New Font("Arial", 10, FontStyle.Regular, GraphicsUnit.Point)
        Dim FontArial9 As New Font("Arial", 9, FontStyle.Regular, GraphicsUnit.Point)
        Dim FontArial8 As New Font("Arial", 8, FontStyle.Regular, GraphicsUnit.Point)
        Dim prArial8B As New Font("Arial", 8, FontStyle.Bold, GraphicsUnit.Point)

        ' Runs only on the first page of a run. With 25 grid rows, pageTotal = Ceiling(25 / 11) =
        ' 3. With no rows it is 0, and the header then reads "Pagina 1 din 0".
        If pageTotal = 0 Then
            linesPerPage = 10
            pageTotal = Math.Ceiling(dbGridView.Rows.Count / (linesPerPage + 1))
            nNrOfPages = pageTotal
            ToolStripStatusLabel2.Text = "Număr de pagini: " & pageTotal
        End If

        ' The header band is 40 tall at y 35 and made of three cells: the name (275), the title
        ' (525) and the page number (200), 1000 wide in total.
        Dim cell1 As RectangleF = New RectangleF(c1X, c1Y, 275, 40)
        Dim drawFormat As New StringFormat(StringFormatFlags.NoClip)
        ' The top-left cell shows the value that AppSettings returns for the "Denumire" key of the
        ' private configuration file.
        Dim settings As New AppSettings(AppSettings.Config.PrivateFile)

        drawFormat.Alignment = StringAlignment.Center
        ' Without this, an "&" in the name or in cell data would be read as a hotkey marker
        ' instead of being drawn as written.
        drawFormat.HotkeyPrefix = Drawing.Text.HotkeyPrefix.None
        e.Graphics.DrawString(settings.GetSetting("Denumire"), FontArial11B, Brushes.Black, cell1, drawFormat)
        ' Rectangle.Truncate turns the float cell into the integer Rectangle the border call
        ' takes; all coordinates here are whole numbers, so nothing is lost.
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(cell1))

        cell1 = New RectangleF(c1X + 275, c1Y, 525, 40)
        e.Graphics.FillRectangle(Brushes.LightGray, Rectangle.Truncate(cell1))
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(cell1))
        ' The title is drawn in a 20-tall box 5 units below the band top, which centres it
        ' vertically in the 40-tall band.
        cell1 = New RectangleF(c1X + 275, c1Y + 5, 525, 20)
        e.Graphics.DrawString("Rezultate căutare avansată - comenzi client", FontArial14B, Brushes.Black, cell1, drawFormat)

        cell1 = New RectangleF(c1X + 800, c1Y, 200, 40)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(cell1))
        cell1 = New RectangleF(c1X + 800, c1Y + 10, 200, 20)
        ' pageCount is zero-based, so the first page reads "Pagina 1 din 3" for a 25-row grid.
        e.Graphics.DrawString("Pagina " & pageCount + 1 & " din " & pageTotal, FontArial10, Brushes.Black, cell1, drawFormat)


        ' The heading block is 65 tall: a 20-tall group row above 45-tall column names. The group
        ' widths 140, 330 and 530 equal the sums of the columns beneath them (70+70, 150+100+80
        ' and 170+80+60+60+80+80), so these widths must change together.
        cell1 = New RectangleF(c1X, c1Y + 40, 1000, 65)
        e.Graphics.FillRectangle(Brushes.LightGray, Rectangle.Truncate(cell1))
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(cell1))
        cell1 = New RectangleF(c1X, c1Y + 40, 140, 20)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(cell1))
        cell1 = New RectangleF(c1X, c1Y + 42, 140, 15)
        e.Graphics.DrawString("Identificare comandă client", prArial8B, Brushes.Black, cell1, drawFormat)

        cell1 = New RectangleF(c1X + 140, c1Y + 40, 330, 20)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(cell1))
        cell1 = New RectangleF(c1X + 140, c1Y + 42, 330, 15)
        e.Graphics.DrawString("Identificare cumpărător", prArial8B, Brushes.Black, cell1, drawFormat)

        cell1 = New RectangleF(c1X + 470, c1Y + 40, 530, 20)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(cell1))
        cell1 = New RectangleF(c1X + 470, c1Y + 42, 530, 15)
        e.Graphics.DrawString("Detalii produs/serviciu", prArial8B, Brushes.Black, cell1, drawFormat)

        ' The column x offsets 0, 70, 140, 290, 390, 470, 640, 720, 780, 840 and 920 belong to
        ' Cells(0) through Cells(10) in that order, and the same offsets repeat in the grid loop
        ' and in both blocks that print rows.
        cell1 = New RectangleF(c1X, c1Y + 60, 70, 45)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(cell1))
        cell1 = New RectangleF(c1X, c1Y + 65, 70, 30)
        e.Graphics.DrawString("Număr comandă", prArial8B, Brushes.Black, cell1, drawFormat)

        cell1 = New RectangleF(c1X + 70, c1Y + 60, 70, 45)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(cell1))
        cell1 = New RectangleF(c1X + 70, c1Y + 65, 70, 30)
        e.Graphics.DrawString("Data comandă", prArial8B, Brushes.Black, cell1, drawFormat)

        cell1 = New RectangleF(c1X + 140, c1Y + 60, 150, 45)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(cell1))
        cell1 = New RectangleF(c1X + 140, c1Y + 65, 150, 30)
        e.Graphics.DrawString("Cumpărător", prArial8B, Brushes.Black, cell1, drawFormat)

        cell1 = New RectangleF(c1X + 290, c1Y + 60, 100, 45)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(cell1))
        cell1 = New RectangleF(c1X + 290, c1Y + 65, 100, 30)
        e.Graphics.DrawString("Nr. ordine Reg. Com.", prArial8B, Brushes.Black, cell1, drawFormat)

        cell1 = New RectangleF(c1X + 390, c1Y + 60, 80, 45)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(cell1))
        cell1 = New RectangleF(c1X + 390, c1Y + 65, 80, 30)
        e.Graphics.DrawString("CIF / CNP", prArial8B, Brushes.Black, cell1, drawFormat)

        cell1 = New RectangleF(c1X + 470, c1Y + 60, 170, 45)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(cell1))
        cell1 = New RectangleF(c1X + 470, c1Y + 65, 170, 30)
        e.Graphics.DrawString("Produs/serviciu", prArial8B, Brushes.Black, cell1, drawFormat)

        cell1 = New RectangleF(c1X + 640, c1Y + 60, 80, 45)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(cell1))
        cell1 = New RectangleF(c1X + 640, c1Y + 65, 80, 30)
        e.Graphics.DrawString("Cod", prArial8B, Brushes.Black, cell1, drawFormat)

        cell1 = New RectangleF(c1X + 720, c1Y + 60, 60, 45)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(cell1))
        cell1 = New RectangleF(c1X + 720, c1Y + 65, 60, 30)
        e.Graphics.DrawString("Unitate de măsură", prArial8B, Brushes.Black, cell1, drawFormat)

        cell1 = New RectangleF(c1X + 780, c1Y + 60, 60, 45)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(cell1))
        cell1 = New RectangleF(c1X + 780, c1Y + 65, 60, 30)
        e.Graphics.DrawString("Cantitate", prArial8B, Brushes.Black, cell1, drawFormat)

        cell1 = New RectangleF(c1X + 840, c1Y + 60, 80, 45)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(cell1))
        cell1 = New RectangleF(c1X + 840, c1Y + 65, 80, 30)
        e.Graphics.DrawString("Preţ unitar", prArial8B, Brushes.Black, cell1, drawFormat)

        cell1 = New RectangleF(c1X + 920, c1Y + 60, 80, 45)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(cell1))
        cell1 = New RectangleF(c1X + 920, c1Y + 65, 80, 30)
        e.Graphics.DrawString("Valoare", prArial8B, Brushes.Black, cell1, drawFormat)

        ' Draws 11 rows (b = 0 to 10), each 60 tall, starting at y = 35 + 105 = 140 and ending at
        ' 800. The full grid is drawn even when fewer rows of data follow.
        For b = 0 To linesPerPage
            newY = c1Y + (b * 60) + 105
            cell1 = New RectangleF(c1X, newY, 1000, 60)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(cell1))

            cell1 = New RectangleF(c1X, newY, 70, 60)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(cell1))

            cell1 = New RectangleF(c1X + 70, newY, 70, 60)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(cell1))

            cell1 = New RectangleF(c1X + 140, newY, 150, 60)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(cell1))

            cell1 = New RectangleF(c1X + 290, newY, 100, 60)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(cell1))

            cell1 = New RectangleF(c1X + 390, newY, 80, 60)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(cell1))

            cell1 = New RectangleF(c1X + 470, newY, 170, 60)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(cell1))

            cell1 = New RectangleF(c1X + 640, newY, 80, 60)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(cell1))

            cell1 = New RectangleF(c1X + 720, newY, 60, 60)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(cell1))

            cell1 = New RectangleF(c1X + 780, newY, 60, 60)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(cell1))

            cell1 = New RectangleF(c1X + 840, newY, 80, 60)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(cell1))

            cell1 = New RectangleF(c1X + 920, newY, 80, 60)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(cell1))
        Next b


        ' Before any data is drawn, this checks whether the page's first index, pageCount * 11,
        ' already equals Rows.Count, meaning no rows remain. For an empty grid on page 0: 0 * 11 +
        ' 1 = 0 + 1, so the run ends with an empty table.
        If ((pageCount * (linesPerPage + 1)) + rowReprint = dbGridView.Rows.Count + 1) Then
            newY = c1Y + 105
            ' The counters are reset here and at both other exits so that the next render, whether
            ' a preview refresh or a print, starts again from page 1.
            pageCount = 0
            pageTotal = 0
            rowReprint = 1
            e.HasMorePages = False
            DisposeAll(FontArial14B, FontArial11B, FontArial10, FontArial9, FontArial8, prArial8B, drawFormat)
            Exit Sub
        End If


        newY = c1Y + 105

        cell1 = New RectangleF(c1X, newY, 70, 60)
        ' The first row of the page is printed outside the loop at offset 0. Cells 0 to 10 are
        ' read in column order and turned into text with ToString.
        strToWrite = dbGridView.Rows(pageCount * (linesPerPage + 1)).Cells(0).Value.ToString
        e.Graphics.DrawString(strToWrite, FontArial8, Brushes.Black, cell1, drawFormat)

        cell1 = New RectangleF(c1X + 70, newY, 70, 60)
        strToWrite = dbGridView.Rows(pageCount * (linesPerPage + 1)).Cells(1).Value.ToString
        e.Graphics.DrawString(strToWrite, FontArial8, Brushes.Black, cell1, drawFormat)

        cell1 = New RectangleF(c1X + 140, newY, 150, 60)
        strToWrite = dbGridView.Rows(pageCount * (linesPerPage + 1)).Cells(2).Value.ToString
        e.Graphics.DrawString(strToWrite, FontArial8, Brushes.Black, cell1, drawFormat)

        cell1 = New RectangleF(c1X + 290, newY, 100, 60)
        strToWrite = dbGridView.Rows(pageCount * (linesPerPage + 1)).Cells(3).Value.ToString
        e.Graphics.DrawString(strToWrite, FontArial8, Brushes.Black, cell1, drawFormat)

        cell1 = New RectangleF(c1X + 390, newY, 80, 60)
        strToWrite = dbGridView.Rows(pageCount * (linesPerPage + 1)).Cells(4).Value.ToString
        e.Graphics.DrawString(strToWrite, FontArial8, Brushes.Black, cell1, drawFormat)

        cell1 = New RectangleF(c1X + 470, newY, 170, 60)
        strToWrite = dbGridView.Rows(pageCount * (linesPerPage + 1)).Cells(5).Value.ToString
        e.Graphics.DrawString(strToWrite, FontArial8, Brushes.Black, cell1, drawFormat)

        cell1 = New RectangleF(c1X + 640, newY, 80, 60)
        strToWrite = dbGridView.Rows(pageCount * (linesPerPage + 1)).Cells(6).Value.ToString
        e.Graphics.DrawString(strToWrite, FontArial8, Brushes.Black, cell1, drawFormat)

        cell1 = New RectangleF(c1X + 720, newY, 60, 60)
        strToWrite = dbGridView.Rows(pageCount * (linesPerPage + 1)).Cells(7).Value.ToString
        e.Graphics.DrawString(strToWrite, FontArial8, Brushes.Black, cell1, drawFormat)

        cell1 = New RectangleF(c1X + 780, newY, 60, 60)
        strToWrite = dbGridView.Rows(pageCount * (linesPerPage + 1)).Cells(8).Value.ToString
        e.Graphics.DrawString(strToWrite, FontArial8, Brushes.Black, cell1, drawFormat)

        cell1 = New RectangleF(c1X + 840, newY, 80, 60)
        strToWrite = dbGridView.Rows(pageCount * (linesPerPage + 1)).Cells(9).Value.ToString
        e.Graphics.DrawString(strToWrite, FontArial8, Brushes.Black, cell1, drawFormat)

        cell1 = New RectangleF(c1X + 920, newY, 80, 60)
        strToWrite = dbGridView.Rows(pageCount * (linesPerPage + 1)).Cells(10).Value.ToString
        e.Graphics.DrawString(strToWrite, FontArial8, Brushes.Black, cell1, drawFormat)


        ' Prints offsets 1 to 10 and stops early when the next index reaches Rows.Count. For 25
        ' rows, page 2 starts at index 22, prints rows 23 and 24, and ends at offset 3 because 22
        ' + 3 = 25.
        While (rowReprint <= linesPerPage)
            If ((pageCount * (linesPerPage + 1)) + rowReprint = dbGridView.Rows.Count) Then
                newY = c1Y + (rowReprint * 60) + 105
                pageCount = 0
                pageTotal = 0
                rowReprint = 1
                e.HasMorePages = False
                DisposeAll(FontArial14B, FontArial11B, FontArial10, FontArial9, FontArial8, prArial8B, drawFormat)
                Exit Sub
            End If

            ' The row's y is 35 + offset * 60 + 105; offset 3, for example, lands at 320, directly
            ' under the row above it.
            newY = c1Y + (rowReprint * 60) + 105

            cell1 = New RectangleF(c1X, newY, 70, 60)
            strToWrite = dbGridView.Rows((pageCount * (linesPerPage + 1)) + rowReprint).Cells(0).Value.ToString
            e.Graphics.DrawString(strToWrite, FontArial8, Brushes.Black, cell1, drawFormat)

            cell1 = New RectangleF(c1X + 70, newY, 70, 60)
            strToWrite = dbGridView.Rows((pageCount * (linesPerPage + 1)) + rowReprint).Cells(1).Value.ToString
            e.Graphics.DrawString(strToWrite, FontArial8, Brushes.Black, cell1, drawFormat)

            cell1 = New RectangleF(c1X + 140, newY, 150, 60)
            strToWrite = dbGridView.Rows((pageCount * (linesPerPage + 1)) + rowReprint).Cells(2).Value.ToString
            e.Graphics.DrawString(strToWrite, FontArial8, Brushes.Black, cell1, drawFormat)

            cell1 = New RectangleF(c1X + 290, newY, 100, 60)
            strToWrite = dbGridView.Rows((pageCount * (linesPerPage + 1)) + rowReprint).Cells(3).Value.ToString
            e.Graphics.DrawString(strToWrite, FontArial8, Brushes.Black, cell1, drawFormat)

            cell1 = New RectangleF(c1X + 390, newY, 80, 60)
            strToWrite = dbGridView.Rows((pageCount * (linesPerPage + 1)) + rowReprint).Cells(4).Value.ToString
            e.Graphics.DrawString(strToWrite, FontArial8, Brushes.Black, cell1, drawFormat)

            cell1 = New RectangleF(c1X + 470, newY, 170, 60)
            strToWrite = dbGridView.Rows((pageCount * (linesPerPage + 1)) + rowReprint).Cells(5).Value.ToString
            e.Graphics.DrawString(strToWrite, FontArial8, Brushes.Black, cell1, drawFormat)

            cell1 = New RectangleF(c1X + 640, newY, 80, 60)
            strToWrite = dbGridView.Rows((pageCount * (linesPerPage + 1)) + rowReprint).Cells(6).Value.ToString
            e.Graphics.DrawString(strToWrite, FontArial8, Brushes.Black, cell1, drawFormat)

            cell1 = New RectangleF(c1X + 720, newY, 60, 60)
            strToWrite = dbGridView.Rows((pageCount * (linesPerPage + 1)) + rowReprint).Cells(7).Value.ToString
            e.Graphics.DrawString(strToWrite, FontArial8, Brushes.Black, cell1, drawFormat)

            cell1 = New RectangleF(c1X + 780, newY, 60, 60)
            strToWrite = dbGridView.Rows((pageCount * (linesPerPage + 1)) + rowReprint).Cells(8).Value.ToString
            e.Graphics.DrawString(strToWrite, FontArial8, Brushes.Black, cell1, drawFormat)

            cell1 = New RectangleF(c1X + 840, newY, 80, 60)
            strToWrite = dbGridView.Rows((pageCount * (linesPerPage + 1)) + rowReprint).Cells(9).Value.ToString
            e.Graphics.DrawString(strToWrite, FontArial8, Brushes.Black, cell1, drawFormat)

            cell1 = New RectangleF(c1X + 920, newY, 80, 60)
            strToWrite = dbGridView.Rows((pageCount * (linesPerPage + 1)) + rowReprint).Cells(10).Value.ToString
            e.Graphics.DrawString(strToWrite, FontArial8, Brushes.Black, cell1, drawFormat)

            rowReprint = rowReprint + 1
        End While

        ' Reached only after all 11 rows of the page have been printed, so the next call starts at
        ' index pageCount * 11.
        pageCount = pageCount + 1

        ' This is reached only when a page was filled completely. Whether another page follows
        ' depends on pageTotal, which was computed with linesPerPage + 1 rows per page.
        If pageCount < pageTotal Then
            e.HasMorePages = True
        Else
            ' With 22 rows, page 1 prints indexes 11 to 21 in full, pageCount becomes 2 and equals
            ' pageTotal, so the run ends here rather than inside the loop.
            pageCount = 0
            pageTotal = 0
            rowReprint = 1
            e.HasMorePages = False
        End If
        ' Every call creates its own fonts and string format, so each of the three exits passes
        ' them to DisposeAll before returning.
        DisposeAll(FontArial14B, FontArial11B, FontArial10, FontArial9, FontArial8, prArial8B, drawFormat)
    End Sub

End Class
