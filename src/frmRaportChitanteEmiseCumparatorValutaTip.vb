' Builds a landscape print preview and printout of the receipt report whose rows sit in the
' DataGridView of frmRaportChitanteEmiseCumparatorValuta, and lets the user page through it, zoom
' and print it. The print machinery calls PrintPage once per page. Each call draws a header and a
' 20-slot grid, then fills the slots with data rows or the total line, and keeps its progress in
' the pageCount and pageTotal fields between calls. BeginPrint zeroes those fields before each
' run. PrintPage copies the page count into nNrOfPages, and the navigation buttons use it with
' DisplayPage to move the preview's StartPage. The report reads the other form's grid, caption,
' combo box and status label while it draws, so that form must stay open while this one is shown.
Imports System.Drawing
Imports System.Drawing.Drawing2D
Imports System.Drawing.Text
Public Class frmRaportChitanteEmiseCumparatorValutaTip
    ''' <summary>
    ''' Zero-based index of the page PrintPage draws next. It persists between PrintPage calls
    ''' within one run and picks the first data row of the page as pageCount * 20.
    ''' </summary>
    Private pageCount As Integer
    Private pageTotal As Integer
    ''' <summary>
    ''' Zero-based page the preview currently shows; the status label displays it plus one.
    ''' </summary>
    Private DisplayPage As Integer
    ''' <summary>
    ''' Copy of the page count kept for navigation, because pageTotal is cleared to zero when each
    ''' run finishes. It stays 0 until the first page is rendered, so Next and Last do nothing
    ''' before then.
    ''' </summary>
    Private nNrOfPages As Integer
    ''' <summary>
    ''' Highest slot index on a page, so slots run from 0 to 19. It is set in PrintPage, not here.
    ''' </summary>
    Private linesPerPage As Integer
    ''' <summary>
    ''' Grid of the report form, assigned in Load; PrintPage reads cells 0 to 8 of its rows.
    ''' </summary>
    Dim dbGridView As DataGridView
    Private Sub frmRaportChitanteEmiseCumparatorValutaTip_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Disposes the form as it closes, releasing its preview control and print components.
        Me.Dispose()
    End Sub

    Private Sub frmRaportChitanteEmiseCumparatorValutaTip_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The grid comes from the report form's default instance, so that form must be loaded with
        ' its rows before this preview opens.
        dbGridView = frmRaportChitanteEmiseCumparatorValuta.DataGridView1
        PrintPreviewControl1.Zoom = 1
        ToolStripStatusLabel3.Text = "Zoom: 100%"
        ToolStripStatusLabel1.Text = "Pagina curentă: 1"
        ' Landscape is needed because the layout reaches 1035 units (a 35 margin plus 1000 of
        ' columns), which is wider than a portrait Letter or A4 page in hundredths of an inch.
        Me.PrintDocument1.DefaultPageSettings.Landscape = True
        Me.PrintDocument1.DocumentName = CInt(Math.Ceiling((dbGridView.Rows.Count + 1) / 20))
    End Sub

    Private Sub frmRaportChitanteEmiseCumparatorValutaTip_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        ' Each of the three labels gets 205/640 of the form width; for example, a 640-wide form
        ' gives 205 each, 615 in all.
        ToolStripStatusLabel1.Width = Me.Width * 205 / 640
        ToolStripStatusLabel2.Width = Me.Width * 205 / 640
        ToolStripStatusLabel3.Width = Me.Width * 205 / 640
    End Sub
    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        ' PrintPage does not handle a page range or a selection, so the dialog offers only
        ' whole-document printing and no print-to-file.
        Me.PrintDialog1.AllowPrintToFile = False
        Me.PrintDialog1.AllowSelection = False
        Me.PrintDialog1.AllowSomePages = False
        Me.PrintDialog1.Document = PrintDocument1
        If Me.PrintDialog1.ShowDialog = DialogResult.OK Then
            PrintDocument1.PrinterSettings = Me.PrintDialog1.PrinterSettings
            ' Landscape is set again after the chosen printer settings are assigned, so the page
            ' keeps the orientation the layout is drawn for.
            PrintDocument1.DefaultPageSettings.Landscape = True
            ' previzualizarea (in Mono) lasa documentul legat de controlerul ei; tiparirea trebuie sa mearga la imprimanta
            PrintDocument1.PrintController = New ControlerTiparire()
            ' Print raises BeginPrint, which resets the page counters, and then PrintPage once per
            ' page until HasMorePages is False.
            PrintDocument1.Print()
            Exit Sub
        End If
    End Sub

    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        ' Jumps back to the first page; StartPage and DisplayPage are both zero-based.
        PrintPreviewControl1.StartPage = 0
        DisplayPage = 0
        ToolStripStatusLabel1.Text = "Pagina curentă: 1"
    End Sub

    Private Sub ToolStripButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton3.Click
        ' Stops at the first page so DisplayPage never goes negative.
        If DisplayPage = 0 Then Exit Sub
        DisplayPage = DisplayPage - 1
        PrintPreviewControl1.StartPage = DisplayPage
        ToolStripStatusLabel1.Text = "Pagina curentă: " & DisplayPage + 1
    End Sub

    Private Sub ToolStripButton4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton4.Click
        ' Stops at the last page. Before any render nNrOfPages is 0, so 0 >= -1 holds and the
        ' click does nothing.
        If DisplayPage >= nNrOfPages - 1 Then Exit Sub
        DisplayPage = DisplayPage + 1
        PrintPreviewControl1.StartPage = DisplayPage
        ToolStripStatusLabel1.Text = "Pagina curentă: " & DisplayPage + 1
    End Sub

    Private Sub ToolStripButton5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton5.Click
        ' With no page count yet known, there is no last page to jump to.
        If nNrOfPages < 1 Then Exit Sub
        PrintPreviewControl1.StartPage = nNrOfPages - 1
        DisplayPage = nNrOfPages - 1
        ToolStripStatusLabel1.Text = "Pagina curentă: " & DisplayPage + 1
    End Sub

    Private Sub LătimeaPaginiiToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LătimeaPaginiiToolStripMenuItem.Click
        ' AutoZoom fits the page into the control. The fixed zoom items below set Zoom instead,
        ' which turns AutoZoom off again.
        PrintPreviewControl1.AutoZoom = True
        ToolStripStatusLabel3.Text = "Zoom: Auto"
    End Sub

    Private Sub ToolStripMenuItem6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem6.Click
        ' Zoom is a scale factor, so 4 means 400%. The label text is kept in step by hand in each
        ' zoom handler.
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
        Dim HelpFile As String = "ixmeLia.chm"
        ' Opens the named topic page inside the compiled help file.
        Help.ShowHelp(CType(Me, Control), HelpFile, HelpNavigator.Topic, "Prezentare.htm")
    End Sub

    Private Sub ToolStripButton7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton7.Click
        ' Close raises FormClosing, which disposes the form.
        Me.Close()
    End Sub


    Private Sub PrintDocument1_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument1.PrintPage
        Dim yPos, A As Integer
        ' Five fonts are created for each page, and all of them are disposed in the Finally block,
        ' including when drawing throws.
        Dim fntAriel12BoldU As Font = New Font("Arial", 14, FontStyle.Bold, GraphicsUnit.Point)
        Dim fntAriel10BoldU As Font = New Font("Arial", 11, FontStyle.Bold, GraphicsUnit.Point)
        Dim fntAriel10Normal As Font = New Font("Arial", 10, FontStyle.Regular, GraphicsUnit.Point)
        Dim fntAriel9Normal As Font = New Font("Arial", 9, FontStyle.Regular, GraphicsUnit.Point)
        Dim fntAriel9BoldU As Font = New Font("Arial", 9, FontStyle.Bold, GraphicsUnit.Point)
        ' Coordinates are in the printer graphics' default unit, hundredths of an inch; 35 is both
        ' the left and the top margin.
        Dim xPos As Single = 35.0
        Dim yTopPos As Single = 35.0
        Dim str As String = ""
        ' pageTotal = 0 marks the start of a render run. Every finishing path resets it, so the
        ' next preview or print counts pages again. Each page holds linesPerPage + 1 = 20 rows and
        ' the total takes one more slot, e.g. 40 rows give Ceiling(41 / 20) = 3.
        If pageTotal = 0 Then
            linesPerPage = 19
            pageTotal = Math.Ceiling((dbGridView.Rows.Count + 1) / (linesPerPage + 1))
            nNrOfPages = pageTotal
            ToolStripStatusLabel2.Text = "Număr de pagini: " & pageTotal
        End If
        ' ctr counts slots 1 to 19. Slot 0 is handled separately before the While loop.
        Dim ctr As Integer = 1 'to loop the current page 
        ' The header boxes are 275, 525 and 200 wide, filling the same 1000 units as the nine
        ' columns below.
        Dim recArea As New RectangleF(xPos, yTopPos, 275, 85)
        ' NoClip lets text run past its rectangle instead of being cut off. The Center alignment
        ' set just below is shared by every cell on the page.
        Dim sf As New Drawing.StringFormat(StringFormatFlags.NoClip)
        Try


        ' The company name for the top-left box is read from the private settings file on every
        ' page.
        Dim xSettings As New AppSettings(AppSettings.Config.PrivateFile)
        sf.Alignment = StringAlignment.Center
        sf.HotkeyPrefix = HotkeyPrefix.None
        e.Graphics.DrawString(xSettings.GetSetting("Denumire"), fntAriel10BoldU, Brushes.Black, recArea, sf)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(recArea))

        recArea = New RectangleF(xPos + 275, yTopPos, 525, 85)
        ' The gray fill is drawn before the title text so the text lands on top of it.
        e.Graphics.FillRectangle(Brushes.LightGray, Rectangle.Truncate(recArea))
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(recArea))

        ' The text box starts 5 units below its frame to leave a top gap above the three title
        ' lines.
        recArea = New RectangleF(xPos + 275, yTopPos + 5, 525, 80)
        ' Mid takes the report form's caption from character 45 to the end, and a caption shorter
        ' than 45 characters gives an empty line. The third line is the combo box's current text.
        e.Graphics.DrawString("Raport chitanţe emise / cumpărător / valută" & Chr(13) & Chr(10) & Mid(frmRaportChitanteEmiseCumparatorValuta.Text, 45, frmRaportChitanteEmiseCumparatorValuta.Text.Length) & Chr(13) & Chr(10) & frmRaportChitanteEmiseCumparatorValuta.ToolStripComboBox1.Text, fntAriel12BoldU, Brushes.Black, recArea, sf)

        recArea = New RectangleF(xPos + 800, yTopPos, 200, 85)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(recArea))
        recArea = New RectangleF(xPos + 800, yTopPos + 10, 200, 20)
        ' pageCount is zero-based, so the first page reads "Pagina 1 din N".
        e.Graphics.DrawString("Pagina " & pageCount + 1 & " din " & pageTotal, fntAriel10Normal, Brushes.Black, recArea, sf)
        ' Column header band, 45 units tall from y 120 to 165, split below into nine columns whose
        ' widths add up to 1000.
        recArea = New RectangleF(xPos, yTopPos + 85, 1000, 45)
        e.Graphics.FillRectangle(Brushes.LightGray, Rectangle.Truncate(recArea))
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(recArea))

        recArea = New RectangleF(xPos, yTopPos + 85, 100, 45)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(recArea))
        ' Each header label's box starts 5 units below its frame, as with the title.
        recArea = New RectangleF(xPos, yTopPos + 90, 100, 40)
        e.Graphics.DrawString("Serie", fntAriel10Normal, Brushes.Black, recArea, sf)

        recArea = New RectangleF(xPos + 100, yTopPos + 85, 100, 45)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(recArea))
        recArea = New RectangleF(xPos + 100, yTopPos + 90, 100, 40)
        e.Graphics.DrawString("Număr", fntAriel10Normal, Brushes.Black, recArea, sf)

        recArea = New RectangleF(xPos + 200, yTopPos + 85, 80, 45)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(recArea))
        recArea = New RectangleF(xPos + 200, yTopPos + 90, 80, 40)
        e.Graphics.DrawString("Data", fntAriel10Normal, Brushes.Black, recArea, sf)

        recArea = New RectangleF(xPos + 280, yTopPos + 85, 200, 45)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(recArea))
        recArea = New RectangleF(xPos + 280, yTopPos + 90, 200, 40)
        e.Graphics.DrawString("Cumpărător", fntAriel10Normal, Brushes.Black, recArea, sf)

        recArea = New RectangleF(xPos + 480, yTopPos + 85, 120, 45)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(recArea))
        recArea = New RectangleF(xPos + 480, yTopPos + 90, 120, 40)
        e.Graphics.DrawString("Nr. ordine Reg. Com.", fntAriel10Normal, Brushes.Black, recArea, sf)

        recArea = New RectangleF(xPos + 600, yTopPos + 85, 100, 45)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(recArea))
        recArea = New RectangleF(xPos + 600, yTopPos + 90, 100, 40)
        e.Graphics.DrawString("CIF / CUI", fntAriel10Normal, Brushes.Black, recArea, sf)

        recArea = New RectangleF(xPos + 700, yTopPos + 85, 100, 45)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(recArea))
        recArea = New RectangleF(xPos + 700, yTopPos + 90, 100, 40)
        e.Graphics.DrawString("Total", fntAriel10Normal, Brushes.Black, recArea, sf)

        recArea = New RectangleF(xPos + 800, yTopPos + 85, 100, 45)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(recArea))
        recArea = New RectangleF(xPos + 800, yTopPos + 90, 100, 40)
        e.Graphics.DrawString("Monedă", fntAriel10Normal, Brushes.Black, recArea, sf)

        recArea = New RectangleF(xPos + 900, yTopPos + 85, 100, 45)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(recArea))
        recArea = New RectangleF(xPos + 900, yTopPos + 90, 100, 40)
        e.Graphics.DrawString("Echivalenţă LEI", fntAriel10Normal, Brushes.Black, recArea, sf)

        ' Draws the empty frames of all 20 slots whether or not they get data. Slot A has its top
        ' at 165 + 30·A, so the last slot ends at 765.
        For A = 0 To linesPerPage
            yPos = yTopPos + (A * 30) + 130
            recArea = New RectangleF(xPos, yPos, 100, 30)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(recArea))
            recArea = New RectangleF(xPos + 100, yPos, 100, 30)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(recArea))
            recArea = New RectangleF(xPos + 200, yPos, 80, 30)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(recArea))
            recArea = New RectangleF(xPos + 280, yPos, 200, 30)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(recArea))
            recArea = New RectangleF(xPos + 480, yPos, 120, 30)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(recArea))
            recArea = New RectangleF(xPos + 600, yPos, 100, 30)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(recArea))
            recArea = New RectangleF(xPos + 700, yPos, 100, 30)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(recArea))
            recArea = New RectangleF(xPos + 800, yPos, 100, 30)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(recArea))
            recArea = New RectangleF(xPos + 900, yPos, 100, 30)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(recArea))
        Next
        ' ctr is 1 here, so the test means Rows.Count = pageCount * 20: every data row was printed
        ' on earlier pages and slot 0 takes the total. For example, with 40 rows, pages 0 and 1
        ' print rows 0-19 and 20-39, and page 2 holds only the total. An empty grid also lands
        ' here on page 0.
        If dbGridView.Rows.Count + 1 = pageCount * (linesPerPage + 1) + ctr Then
            yPos = yTopPos + (0 * 30) + 130
            recArea = New RectangleF(xPos + 600, yPos, 100, 30)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(recArea))
            e.Graphics.DrawString("Total:", fntAriel9BoldU, Brushes.Black, recArea, sf)
            recArea = New RectangleF(xPos + 700, yPos, 100, 30)
            ' The amount is not summed here. It is the text of the report form's
            ' ToolStripStatusLabel2, placed in the Total column.
            e.Graphics.DrawString(frmRaportChitanteEmiseCumparatorValuta.ToolStripStatusLabel2.Text, fntAriel9BoldU, Brushes.Black, recArea, sf)
            pageCount = 0
            pageTotal = 0
            ctr = 1
            e.HasMorePages = False
        Else
            '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
            'Now the body of the report
            '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
            yPos = yTopPos + (0 * 30) + 130
            recArea = New RectangleF(xPos, yPos, 100, 30)
            ' Slot 0 shows data row pageCount * 20. All nine cells are read through
            ' Value.ToString, so each must hold a value and the grid needs at least nine columns.
            str = dbGridView.Rows(pageCount * (linesPerPage + 1)).Cells(0).Value.ToString
            e.Graphics.DrawString(str, fntAriel9Normal, Brushes.Black, recArea, sf)
            recArea = New RectangleF(xPos + 100, yPos, 100, 30)
            str = dbGridView.Rows(pageCount * (linesPerPage + 1)).Cells(1).Value.ToString
            e.Graphics.DrawString(str, fntAriel9Normal, Brushes.Black, recArea, sf)
            recArea = New RectangleF(xPos + 200, yPos, 80, 30)
            str = dbGridView.Rows(pageCount * (linesPerPage + 1)).Cells(2).Value.ToString
            e.Graphics.DrawString(str, fntAriel9Normal, Brushes.Black, recArea, sf)
            recArea = New RectangleF(xPos + 280, yPos, 200, 30)
            str = dbGridView.Rows(pageCount * (linesPerPage + 1)).Cells(3).Value.ToString
            e.Graphics.DrawString(str, fntAriel9Normal, Brushes.Black, recArea, sf)
            recArea = New RectangleF(xPos + 480, yPos, 120, 30)
            str = dbGridView.Rows(pageCount * (linesPerPage + 1)).Cells(4).Value.ToString
            e.Graphics.DrawString(str, fntAriel9Normal, Brushes.Black, recArea, sf)
            recArea = New RectangleF(xPos + 600, yPos, 100, 30)
            str = dbGridView.Rows(pageCount * (linesPerPage + 1)).Cells(5).Value.ToString
            e.Graphics.DrawString(str, fntAriel9Normal, Brushes.Black, recArea, sf)
            recArea = New RectangleF(xPos + 700, yPos, 100, 30)
            str = dbGridView.Rows(pageCount * (linesPerPage + 1)).Cells(6).Value.ToString
            e.Graphics.DrawString(str, fntAriel9Normal, Brushes.Black, recArea, sf)
            recArea = New RectangleF(xPos + 800, yPos, 100, 30)
            str = dbGridView.Rows(pageCount * (linesPerPage + 1)).Cells(7).Value.ToString
            e.Graphics.DrawString(str, fntAriel9Normal, Brushes.Black, recArea, sf)
            recArea = New RectangleF(xPos + 900, yPos, 100, 30)
            str = dbGridView.Rows(pageCount * (linesPerPage + 1)).Cells(8).Value.ToString
            e.Graphics.DrawString(str, fntAriel9Normal, Brushes.Black, recArea, sf)

            ' Slots 1 to 19 each show row pageCount * 20 + ctr, up to the slot just after the last
            ' row, where the total is drawn.
            While ctr <= linesPerPage
                '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
                'Now the body of the report
                '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
                If dbGridView.Rows.Count = pageCount * (linesPerPage + 1) + ctr Then
                    yPos = yTopPos + (ctr * 30) + 130
                    recArea = New RectangleF(xPos + 600, yPos, 100, 30)
                    e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(recArea))
                    e.Graphics.DrawString("Total:", fntAriel9BoldU, Brushes.Black, recArea, sf)
                    recArea = New RectangleF(xPos + 700, yPos, 100, 30)
                    e.Graphics.DrawString(frmRaportChitanteEmiseCumparatorValuta.ToolStripStatusLabel2.Text, fntAriel9BoldU, Brushes.Black, recArea, sf)
                    pageCount = 0
                    pageTotal = 0
                    ctr = 1
                    e.HasMorePages = False
                    ' Exit Sub skips the page advance below, but the Finally block still disposes
                    ' the fonts and the format.
                    Exit Sub
                Else
                    yPos = yTopPos + (ctr * 30) + 130
                    recArea = New RectangleF(xPos, yPos, 100, 30)
                    str = dbGridView.Rows(pageCount * (linesPerPage + 1) + ctr).Cells(0).Value.ToString
                    e.Graphics.DrawString(str, fntAriel9Normal, Brushes.Black, recArea, sf)
                    recArea = New RectangleF(xPos + 100, yPos, 100, 30)
                    str = dbGridView.Rows(pageCount * (linesPerPage + 1) + ctr).Cells(1).Value.ToString
                    e.Graphics.DrawString(str, fntAriel9Normal, Brushes.Black, recArea, sf)
                    recArea = New RectangleF(xPos + 200, yPos, 80, 30)
                    str = dbGridView.Rows(pageCount * (linesPerPage + 1) + ctr).Cells(2).Value.ToString
                    e.Graphics.DrawString(str, fntAriel9Normal, Brushes.Black, recArea, sf)
                    recArea = New RectangleF(xPos + 280, yPos, 200, 30)
                    str = dbGridView.Rows(pageCount * (linesPerPage + 1) + ctr).Cells(3).Value.ToString
                    e.Graphics.DrawString(str, fntAriel9Normal, Brushes.Black, recArea, sf)
                    recArea = New RectangleF(xPos + 480, yPos, 120, 30)
                    str = dbGridView.Rows(pageCount * (linesPerPage + 1) + ctr).Cells(4).Value.ToString
                    e.Graphics.DrawString(str, fntAriel9Normal, Brushes.Black, recArea, sf)
                    recArea = New RectangleF(xPos + 600, yPos, 100, 30)
                    str = dbGridView.Rows(pageCount * (linesPerPage + 1) + ctr).Cells(5).Value.ToString
                    e.Graphics.DrawString(str, fntAriel9Normal, Brushes.Black, recArea, sf)
                    recArea = New RectangleF(xPos + 700, yPos, 100, 30)
                    str = dbGridView.Rows(pageCount * (linesPerPage + 1) + ctr).Cells(6).Value.ToString
                    e.Graphics.DrawString(str, fntAriel9Normal, Brushes.Black, recArea, sf)
                    recArea = New RectangleF(xPos + 800, yPos, 100, 30)
                    str = dbGridView.Rows(pageCount * (linesPerPage + 1) + ctr).Cells(7).Value.ToString
                    e.Graphics.DrawString(str, fntAriel9Normal, Brushes.Black, recArea, sf)
                    recArea = New RectangleF(xPos + 900, yPos, 100, 30)
                    str = dbGridView.Rows(pageCount * (linesPerPage + 1) + ctr).Cells(8).Value.ToString
                    e.Graphics.DrawString(str, fntAriel9Normal, Brushes.Black, recArea, sf)

                End If
                ctr = ctr + 1
            End While
            ' Reached only when all 20 slots held data rows, so the total goes on a later page.
            ' For example, with 20 rows, page 0 is full, pageCount becomes 1, pageTotal is
            ' Ceiling(21 / 20) = 2, and page 1 shows only the total.
            pageCount = pageCount + 1
            If pageCount < pageTotal Then
                e.HasMorePages = True
            Else
                ' Ends the run once pageCount reaches the count computed at its start.
                pageCount = 0
                pageTotal = 0
                ctr = 1
                e.HasMorePages = False
            End If
        End If
        Finally
            sf.Dispose()
            fntAriel12BoldU.Dispose()
            fntAriel10BoldU.Dispose()
            fntAriel10Normal.Dispose()
            fntAriel9Normal.Dispose()
            fntAriel9BoldU.Dispose()
        End Try
    End Sub

    Private Sub PrintDocument1_BeginPrint(ByVal sender As System.Object, ByVal e As System.Drawing.Printing.PrintEventArgs) Handles PrintDocument1.BeginPrint
        ' Zeroes the counters before each run, so a preview or a print starts at page 1 and
        ' recomputes the page count even if an earlier run stopped before a finishing path.
        pageCount = 0
        pageTotal = 0
    End Sub
End Class
