' A print preview for the rows of frmCautareAvansata's DataGridView1, which lays them out as a
' landscape table of eleven columns, eleven rows to a page, and can send it to a printer. Load
' takes a reference to that grid. PrintPreviewControl1 and the print button both drive
' PrintDocument1, whose PrintPage handler draws one page per call. Paging lives in the fields
' pageCount, pageTotal and linesPerPage, which persist between those calls: they are set up on the
' first page and set back to zero after the last, so every preview or print run starts again from
' row 0. The toolbar handlers move the preview between pages within nNrOfPages, change zoom and
' keep the three status labels in step.
Imports System
Imports System.Data.Odbc
Imports System.Data.OleDb
Imports System.Windows.Forms
Imports System.Drawing.Printing

Public Class frmCautareAvansataAvizeTip
    ''' <summary>
    ''' pageCount is the zero-based index of the page being drawn. A pageTotal of 0 marks that no
    ''' run is in progress, so the next PrintPage call starts a new one.
    ''' </summary>
    Dim pageCount, pageTotal As Integer
    ''' <summary>
    ''' DisplayPage is the zero-based page shown in the preview. nNrOfPages keeps a copy of
    ''' pageTotal for the navigation buttons, because pageTotal goes back to 0 once the last page is
    ''' drawn.
    ''' </summary>
    Dim DisplayPage, nNrOfPages As Integer
    ''' <summary>
    ''' Holds 10 once printing starts, and rows are indexed 0 to linesPerPage, so each page holds 11
    ''' rows; this is why the index arithmetic below uses linesPerPage + 1.
    ''' </summary>
    Dim linesPerPage As Integer

    ''' <summary>
    ''' A reference to the search form's grid, not a copy; cell values are read from it each time a
    ''' page is drawn.
    ''' </summary>
    Dim dbGridView As DataGridView

    Private Sub frmCautareAvansataAvizeTip_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        MyBase.Dispose()
    End Sub

    Private Sub frmCautareAvansataAvizeTip_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The grid must already be filled when this form loads; the page count in DocumentName
        ' below uses its row count at this moment.
        Me.dbGridView = frmCautareAvansata.DataGridView1

        PrintPreviewControl1.Zoom = 1
        ToolStripStatusLabel3.Text = "Zoom: 100%"

        ToolStripStatusLabel1.Text = "Pagina curentă: 1"
        ' The table is 35 + 1000 units wide and 35 + 105 + 11 * 60 = 800 units tall; at the
        ' default print unit of 1/100 inch that is 10.35 by 8 inches, which fits only in
        ' landscape.
        PrintDocument1.DefaultPageSettings.Landscape = True
        ' DocumentName holds the page count as text, counted at 11 rows per page. For example, 25
        ' rows gives "3".
        PrintDocument1.DocumentName = CStr(CInt(Math.Ceiling(dbGridView.Rows.Count / 11)))
    End Sub

    Private Sub frmCautareAvansataAvizeTip_Resize(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Resize
        ' Each of the three labels gets 205/640 of the form width. At 640 that is 205 each, 615 in
        ' all; at 960, 307.5 is rounded by CInt to the even 308.
        ToolStripStatusLabel1.Width = CInt(Me.Width * 205 / 640)
        ToolStripStatusLabel2.Width = CInt(Me.Width * 205 / 640)
        ToolStripStatusLabel3.Width = CInt(Me.Width * 205 / 640)
    End Sub

    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        '*** SECTIUNE DE CONFIGURARE A TIPAIRII ***
        PrintDialog1.AllowPrintToFile = False
        ' Only the whole document can be printed, because PrintPage always starts from row 0 and
        ' has no page-range logic.
        PrintDialog1.AllowSelection = False
        PrintDialog1.AllowSomePages = False
        ' Binding the dialog to PrintDocument1 makes it show and edit that document's printer
        ' settings.
        PrintDialog1.Document = PrintDocument1

        If PrintDialog1.ShowDialog = DialogResult.OK Then
            PrintDocument1.PrinterSettings = PrintDialog1.PrinterSettings
            ' Landscape is set again after the printer settings are replaced, so the table keeps
            ' its orientation on whichever printer is chosen.
            PrintDocument1.DefaultPageSettings.Landscape = True
            ' Mono's preview control leaves its own controller on the document, so printing goes
            ' through a standard one and the document is handed back to the preview afterwards.
            PrintDocument1.PrintController = New ControlerTiparire()
            ' Print starts again at page 0 and runs PrintPage until HasMorePages is False; this
            ' depends on the preview run having reset pageCount and pageTotal to 0 after its last
            ' page.
            PrintDocument1.Print()
            ' Assigning the document again makes the preview rebuild its pages, which runs
            ' PrintPage once more from the start.
            PrintPreviewControl1.Document = PrintDocument1
        End If
    End Sub

    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        ' Goes to the first page. DisplayPage is reset with it so the Previous and Next buttons
        ' count from there.
        PrintPreviewControl1.StartPage = 0
        DisplayPage = 0
        ToolStripStatusLabel1.Text = "Pagina curentă: 1"
    End Sub

    Private Sub ToolStripButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton3.Click
        ' Stops at page 0; the label is one-based, so DisplayPage 1 becomes 0 and shows "Pagina
        ' curentă: 1".
        If DisplayPage <> 0 Then
            DisplayPage = DisplayPage - 1
            PrintPreviewControl1.StartPage = DisplayPage
            ToolStripStatusLabel1.Text = "Pagina curentă: " & DisplayPage + 1
        End If
    End Sub

    Private Sub ToolStripButton4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton4.Click
        ' nNrOfPages stays 0 until the preview has called PrintPage at least once, so before that
        ' this test fails and Next does nothing. With 3 pages the last reachable DisplayPage is 2.
        If DisplayPage < (nNrOfPages - 1) Then
            DisplayPage = DisplayPage + 1
            PrintPreviewControl1.StartPage = DisplayPage
            ToolStripStatusLabel1.Text = "Pagina curentă: " & DisplayPage + 1
        End If
    End Sub

    Private Sub ToolStripButton5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton5.Click
        ' Same guard as Next. For 3 pages StartPage becomes 2 and the label reads 3.
        If nNrOfPages > 0 Then
            PrintPreviewControl1.StartPage = nNrOfPages - 1
            DisplayPage = nNrOfPages - 1
            ToolStripStatusLabel1.Text = "Pagina curentă: " & DisplayPage + 1
        End If
    End Sub

    Private Sub LătimeaPaginiiToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LătimeaPaginiiToolStripMenuItem.Click
        ' AutoZoom scales the page to fit the control. The fixed zoom items below set Zoom
        ' directly, and on PrintPreviewControl that turns AutoZoom off again.
        PrintPreviewControl1.AutoZoom = True
        ToolStripStatusLabel3.Text = "Zoom: Auto"
    End Sub

    Private Sub ToolStripMenuItem6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem6.Click
        ' Zoom is a scale factor, so 4 is 400%; the label text is set by hand to match.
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
        Help.ShowHelp(Me, "ixmeLia.chm", HelpNavigator.Topic, "Tiparirea.htm")
    End Sub

    Private Sub ToolStripButton7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton7.Click
        ' Closing raises FormClosing, which disposes the form.
        Me.Close()
    End Sub

    ''' <summary>
    ''' Draws one page per call. It draws the header and the empty grid first, then fills the cells
    ''' from consecutive grid rows starting at pageCount * 11, and sets HasMorePages. All of its
    ''' state between calls is held in the class fields.
    ''' </summary>
    Private Sub PrintDocument1_PrintPage(ByVal sender As System.Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument1.PrintPage
        Dim YPos, i As Integer
        ' Margins are in the Graphics page units, which by default are 1/100 inch when printing;
        ' every position below is an offset from these two values.
        Dim LeftMargin As Single = 35 'poate fi modificat
        Dim TopMargin As Single = 35 'poate fi modificat
        Dim printThis As String = ""
        Dim nCounter As Integer
        ' nCounter is the offset within the page of the next row to draw. It starts at 1 because
        ' the row at offset 0 is drawn before the loop.
        nCounter = 1

        ' The fonts and the StringFormat are created for each page and released through DisposeAll
        ' on both exit paths.
        Dim fontHead1 As New Font("Arial", 14, FontStyle.Bold, GraphicsUnit.Point)
        Dim fontHead2 As New Font("Arial", 11, FontStyle.Bold, GraphicsUnit.Point)
        Dim fontTextNormal As New Font("Arial", 10, FontStyle.Regular, GraphicsUnit.Point)
        Dim fontTextNormal2 As New Font("Arial", 9, FontStyle.Regular, GraphicsUnit.Point)
        Dim fontTextNormal3 As New Font("Arial", 8, FontStyle.Regular, GraphicsUnit.Point)
        Dim fontTextBold As New Font("Arial", 8, FontStyle.Bold, GraphicsUnit.Point)

        ' Only the first page of a run enters here, because pageTotal is 0 only before the first
        ' page or after a run has finished.
        If pageTotal = 0 Then
            linesPerPage = 10
            ' Eleven rows per page, so 25 rows give 25 / 11 = 2.27, rounded up to 3 pages, and 22
            ' rows give exactly 2; an empty grid gives 0.
            pageTotal = CInt(Math.Ceiling(dbGridView.Rows.Count() / (linesPerPage + 1)))

            'Se printeaza numarul de pagini
            nNrOfPages = pageTotal
            ' nNrOfPages gets the same value because pageTotal is cleared after the last page.
            ToolStripStatusLabel2.Text = "Număr de pagini: " & pageTotal
        End If

        '*** SECTIUNE DE CREARE A ANTETULUI ***

        Dim rect1 As New RectangleF(LeftMargin, TopMargin, 275, 40)
        ' NoClip lets text that runs past its rectangle still be drawn instead of being cut off.
        Dim drawFormat As New StringFormat(StringFormatFlags.NoClip)

        'Se printeaza numele firmei
        Dim objIniFile As New AppSettings(AppSettings.Config.PrivateFile)
        drawFormat.Alignment = StringAlignment.Center
        ' With no hotkey prefix, an ampersand in the company name or in a cell value prints as a
        ' literal character.
        drawFormat.HotkeyPrefix = Drawing.Text.HotkeyPrefix.None

        e.Graphics.DrawString(objIniFile.GetSetting("Denumire"), fontHead2, Brushes.Black, rect1, drawFormat)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rect1))

        ' The three header boxes are 275 + 525 + 200 = 1000 units wide, the same width as the
        ' table.
        rect1 = New RectangleF(LeftMargin + 275, TopMargin, 525, 40)
        e.Graphics.FillRectangle(Brushes.LightGray, Rectangle.Truncate(rect1))
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rect1))
        rect1 = New RectangleF(LeftMargin + 275, TopMargin + 5, 525, 20)
        e.Graphics.DrawString("Rezultate căutare avansată - avize", fontHead1, Brushes.Black, rect1, drawFormat)

        rect1 = New RectangleF(LeftMargin + 800, TopMargin, 200, 40)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rect1))
        rect1 = New RectangleF(LeftMargin + 800, TopMargin + 10, 200, 20)
        ' pageCount is zero-based, so the first page reads "Pagina 1 din 3" for 25 rows.
        e.Graphics.DrawString("Pagina " & pageCount + 1 & " din " & pageTotal, fontTextNormal, Brushes.Black, rect1, drawFormat)

        ' The grey band runs from TopMargin + 40 to TopMargin + 105, which is where the first data
        ' row starts.
        rect1 = New RectangleF(LeftMargin, TopMargin + 40, 1000, 65)
        e.Graphics.FillRectangle(Brushes.LightGray, Rectangle.Truncate(rect1))
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rect1))

        'A. Identificare aviz
        rect1 = New RectangleF(LeftMargin, TopMargin + 40, 240, 20)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rect1))
        rect1 = New RectangleF(LeftMargin, TopMargin + 40 + 2, 240, 15)
        e.Graphics.DrawString("Identificare aviz", fontTextBold, Brushes.Black, rect1, drawFormat)

        'B. Identificare cumpărător
        rect1 = New RectangleF(LeftMargin + 240, TopMargin + 40, 310, 20)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rect1))
        rect1 = New RectangleF(LeftMargin + 240, TopMargin + 40 + 2, 310, 15)
        e.Graphics.DrawString("Identificare cumpărător", fontTextBold, Brushes.Black, rect1, drawFormat)

        'C. Identificare produs / serviciu
        rect1 = New RectangleF(LeftMargin + 550, TopMargin + 40, 450, 20)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rect1))
        rect1 = New RectangleF(LeftMargin + 550, TopMargin + 40 + 2, 450, 15)
        e.Graphics.DrawString("Detalii produs/serviciu", fontTextBold, Brushes.Black, rect1, drawFormat)

        '(1) Serie aviz
        rect1 = New RectangleF(LeftMargin, TopMargin + 60, 80, 45)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rect1))
        rect1 = New RectangleF(LeftMargin, TopMargin + 65, 80, 30)
        e.Graphics.DrawString("Serie aviz", fontTextBold, Brushes.Black, rect1, drawFormat)

        '(2) Număr aviz
        rect1 = New RectangleF(LeftMargin + 80, TopMargin + 60, 80, 45)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rect1))
        rect1 = New RectangleF(LeftMargin + 80, TopMargin + 65, 80, 30)
        e.Graphics.DrawString("Număr aviz", fontTextBold, Brushes.Black, rect1, drawFormat)

        '(3) Data aviz
        rect1 = New RectangleF(LeftMargin + 160, TopMargin + 60, 80, 45)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rect1))
        rect1 = New RectangleF(LeftMargin + 160, TopMargin + 65, 80, 30)
        e.Graphics.DrawString("Data aviz", fontTextBold, Brushes.Black, rect1, drawFormat)

        '(4) Denumire cumpărător
        rect1 = New RectangleF(LeftMargin + 240, TopMargin + 60, 130, 45)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rect1))
        rect1 = New RectangleF(LeftMargin + 240, TopMargin + 65, 130, 30)
        e.Graphics.DrawString("Cumpărător", fontTextBold, Brushes.Black, rect1, drawFormat)

        '(5) Nr. ordine Reg. Com.
        rect1 = New RectangleF(LeftMargin + 370, TopMargin + 60, 100, 45)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rect1))
        rect1 = New RectangleF(LeftMargin + 370, TopMargin + 65, 100, 30)
        e.Graphics.DrawString("Nr. ordine Reg. Com.", fontTextBold, Brushes.Black, rect1, drawFormat)

        '(6) CIF / CNP
        rect1 = New RectangleF(LeftMargin + 470, TopMargin + 60, 80, 45)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rect1))
        rect1 = New RectangleF(LeftMargin + 470, TopMargin + 65, 80, 30)
        e.Graphics.DrawString("CIF / CNP", fontTextBold, Brushes.Black, rect1, drawFormat)

        '(7) Nume produs/serviciu
        rect1 = New RectangleF(LeftMargin + 550, TopMargin + 60, 150, 45)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rect1))
        rect1 = New RectangleF(LeftMargin + 550, TopMargin + 65, 150, 30)
        e.Graphics.DrawString("Produs/serviciu", fontTextBold, Brushes.Black, rect1, drawFormat)

        '(8) Unitatea de măsură
        rect1 = New RectangleF(LeftMargin + 700, TopMargin + 60, 80, 45)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rect1))
        rect1 = New RectangleF(LeftMargin + 700, TopMargin + 65, 80, 30)
        e.Graphics.DrawString("Unitate de măsură", fontTextBold, Brushes.Black, rect1, drawFormat)

        '(9) Cantitate
        rect1 = New RectangleF(LeftMargin + 780, TopMargin + 60, 60, 45)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rect1))
        rect1 = New RectangleF(LeftMargin + 780, TopMargin + 65, 60, 30)
        e.Graphics.DrawString("Cant.", fontTextBold, Brushes.Black, rect1, drawFormat)

        '(10) Preţ unitar
        rect1 = New RectangleF(LeftMargin + 840, TopMargin + 60, 80, 45)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rect1))
        rect1 = New RectangleF(LeftMargin + 840, TopMargin + 65, 80, 30)
        ' vbNewLine splits this heading over two lines, which fit in the 30-unit-high text box.
        e.Graphics.DrawString("Preţ unitar" & vbNewLine & "(fără TVA)", fontTextBold, Brushes.Black, rect1, drawFormat)

        '(11) Valoare
        rect1 = New RectangleF(LeftMargin + 920, TopMargin + 60, 80, 45)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rect1))
        rect1 = New RectangleF(LeftMargin + 920, TopMargin + 65, 80, 30)
        e.Graphics.DrawString("Valoare", fontTextBold, Brushes.Black, rect1, drawFormat)

        '*** SECTIUNE DE CREARE A ZONEI DE DETALII ***

        For i = 0 To linesPerPage
            YPos = CInt(TopMargin + (i * 60) + 105)

            rect1 = New RectangleF(LeftMargin, YPos, 1000, 60)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rect1))

            '(1) Serie aviz
            rect1 = New RectangleF(LeftMargin, YPos, 80, 60)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rect1))
            '(2) Număr aviz
            rect1 = New RectangleF(LeftMargin + 80, YPos, 80, 60)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rect1))
            '(3) Data aviz
            rect1 = New RectangleF(LeftMargin + 160, YPos, 80, 60)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rect1))
            '(4) Denumire cumpărător
            rect1 = New RectangleF(LeftMargin + 240, YPos, 130, 60)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rect1))
            '(5) Nr. ordine Reg. Com.
            rect1 = New RectangleF(LeftMargin + 370, YPos, 100, 60)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rect1))
            '(6) CIF / CNP
            rect1 = New RectangleF(LeftMargin + 470, YPos, 80, 60)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rect1))
            '(7) Nume produs/serviciu
            rect1 = New RectangleF(LeftMargin + 550, YPos, 150, 60)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rect1))
            '(8) Unitatea de măsură
            rect1 = New RectangleF(LeftMargin + 700, YPos, 80, 60)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rect1))
            '(9) Cantitate
            rect1 = New RectangleF(LeftMargin + 780, YPos, 60, 60)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rect1))
            '(10) Preţ unitar
            rect1 = New RectangleF(LeftMargin + 840, YPos, 80, 60)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rect1))
            '(11) Valoare
            rect1 = New RectangleF(LeftMargin + 920, YPos, 80, 60)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rect1))
        Next

        '*** SECTIUNE DE MANIPULARE A DATELOR ***

        If ((pageCount * (linesPerPage + 1) + nCounter) = ((dbGridView.Rows.Count + 1))) Then
            'Termina executia
            YPos = CType(TopMargin + (0 * 60) + 105, Integer)
            pageCount = 0
            pageTotal = 0
            nCounter = 1
            e.HasMorePages = False
        Else
            ' The row at offset 0 sits in the first frame; the While loop below fills offsets 1 to
            ' 10.
            YPos = CType(TopMargin + (0 * 60) + 105, Integer)
            '(1) Serie aviz
            rect1 = New RectangleF(LeftMargin, YPos, 80, 60)
            ' For page index 2 the first row is 2 * 11 = 22. Cells 0 to 10 feed the eleven columns
            ' in order, so the grid's column order must match the headings.
            printThis = dbGridView.Rows(pageCount * (linesPerPage + 1)).Cells(0).Value.ToString
            e.Graphics.DrawString(printThis, fontTextNormal3, Brushes.Black, rect1, drawFormat)
            '(2) Număr aviz
            rect1 = New RectangleF(LeftMargin + 80, YPos, 80, 60)
            printThis = dbGridView.Rows(pageCount * (linesPerPage + 1)).Cells(1).Value.ToString
            e.Graphics.DrawString(printThis, fontTextNormal3, Brushes.Black, rect1, drawFormat)
            '(3) Data aviz
            rect1 = New RectangleF(LeftMargin + 160, YPos, 80, 60)
            printThis = dbGridView.Rows(pageCount * (linesPerPage + 1)).Cells(2).Value.ToString
            e.Graphics.DrawString(printThis, fontTextNormal3, Brushes.Black, rect1, drawFormat)
            '(4) Denumire cumpărător
            rect1 = New RectangleF(LeftMargin + 240, YPos, 130, 60)
            printThis = dbGridView.Rows(pageCount * (linesPerPage + 1)).Cells(3).Value.ToString
            e.Graphics.DrawString(printThis, fontTextNormal3, Brushes.Black, rect1, drawFormat)
            '(5) Nr. ordine Reg. Com.
            rect1 = New RectangleF(LeftMargin + 370, YPos, 100, 60)
            printThis = dbGridView.Rows(pageCount * (linesPerPage + 1)).Cells(4).Value.ToString
            e.Graphics.DrawString(printThis, fontTextNormal3, Brushes.Black, rect1, drawFormat)
            '(6) CIF / CNP
            rect1 = New RectangleF(LeftMargin + 470, YPos, 80, 60)
            printThis = dbGridView.Rows(pageCount * (linesPerPage + 1)).Cells(5).Value.ToString
            e.Graphics.DrawString(printThis, fontTextNormal3, Brushes.Black, rect1, drawFormat)
            '(7) Nume produs/serviciu
            rect1 = New RectangleF(LeftMargin + 550, YPos, 150, 60)
            printThis = dbGridView.Rows(pageCount * (linesPerPage + 1)).Cells(6).Value.ToString
            e.Graphics.DrawString(printThis, fontTextNormal3, Brushes.Black, rect1, drawFormat)
            '(8) Unitatea de măsură
            rect1 = New RectangleF(LeftMargin + 700, YPos, 80, 60)
            printThis = dbGridView.Rows(pageCount * (linesPerPage + 1)).Cells(7).Value.ToString
            e.Graphics.DrawString(printThis, fontTextNormal3, Brushes.Black, rect1, drawFormat)
            '(9) Cantitate
            rect1 = New RectangleF(LeftMargin + 780, YPos, 60, 60)
            printThis = dbGridView.Rows(pageCount * (linesPerPage + 1)).Cells(8).Value.ToString
            e.Graphics.DrawString(printThis, fontTextNormal3, Brushes.Black, rect1, drawFormat)
            '(10) Preţ unitar
            rect1 = New RectangleF(LeftMargin + 840, YPos, 80, 60)
            printThis = dbGridView.Rows(pageCount * (linesPerPage + 1)).Cells(9).Value.ToString
            e.Graphics.DrawString(printThis, fontTextNormal3, Brushes.Black, rect1, drawFormat)
            '(11) Valoare
            rect1 = New RectangleF(LeftMargin + 920, YPos, 80, 60)
            printThis = dbGridView.Rows(pageCount * (linesPerPage + 1)).Cells(10).Value.ToString
            e.Graphics.DrawString(printThis, fontTextNormal3, Brushes.Black, rect1, drawFormat)

            ' Runs nCounter from 1 to 10. It ends early when the grid runs out of rows.
            While nCounter <= linesPerPage
                ' Stops when the next index equals Rows.Count, meaning the row just drawn was the
                ' last one. With 25 rows on page index 2, rows 22 to 24 are drawn and offset 3
                ' gives 22 + 3 = 25.
                If (pageCount * (linesPerPage + 1) + nCounter = dbGridView.Rows.Count) Then
                    'Termina executia
                    YPos = CType(TopMargin + (nCounter * 60) + 105, Integer)
                    pageCount = 0
                    pageTotal = 0
                    nCounter = 1
                    e.HasMorePages = False
                    ' The early exit skips the DisposeAll call at the end of the method, so the
                    ' page's fonts and format are released here.
                    DisposeAll(fontHead1, fontHead2, fontTextNormal, fontTextNormal2, fontTextNormal3, fontTextBold, drawFormat)
                    Exit Sub
                Else
                    YPos = CType(TopMargin + (nCounter * 60) + 105, Integer)
                    '(1) Serie aviz
                    rect1 = New RectangleF(LeftMargin, YPos, 80, 60)
                    printThis = dbGridView.Rows(pageCount * (linesPerPage + 1) + nCounter).Cells(0).Value.ToString
                    e.Graphics.DrawString(printThis, fontTextNormal3, Brushes.Black, rect1, drawFormat)
                    '(2) Număr aviz
                    rect1 = New RectangleF(LeftMargin + 80, YPos, 80, 60)
                    printThis = dbGridView.Rows(pageCount * (linesPerPage + 1) + nCounter).Cells(1).Value.ToString
                    e.Graphics.DrawString(printThis, fontTextNormal3, Brushes.Black, rect1, drawFormat)
                    '(3) Data aviz
                    rect1 = New RectangleF(LeftMargin + 160, YPos, 80, 60)
                    printThis = dbGridView.Rows(pageCount * (linesPerPage + 1) + nCounter).Cells(2).Value.ToString
                    e.Graphics.DrawString(printThis, fontTextNormal3, Brushes.Black, rect1, drawFormat)
                    '(4) Denumire cumpărător
                    rect1 = New RectangleF(LeftMargin + 240, YPos, 130, 60)
                    printThis = dbGridView.Rows(pageCount * (linesPerPage + 1) + nCounter).Cells(3).Value.ToString
                    e.Graphics.DrawString(printThis, fontTextNormal3, Brushes.Black, rect1, drawFormat)
                    '(5) Nr. ordine Reg. Com.
                    rect1 = New RectangleF(LeftMargin + 370, YPos, 100, 60)
                    printThis = dbGridView.Rows(pageCount * (linesPerPage + 1) + nCounter).Cells(4).Value.ToString
                    e.Graphics.DrawString(printThis, fontTextNormal3, Brushes.Black, rect1, drawFormat)
                    '(6) CIF / CNP
                    rect1 = New RectangleF(LeftMargin + 470, YPos, 80, 60)
                    printThis = dbGridView.Rows(pageCount * (linesPerPage + 1) + nCounter).Cells(5).Value.ToString
                    e.Graphics.DrawString(printThis, fontTextNormal3, Brushes.Black, rect1, drawFormat)
                    '(7) Nume produs/serviciu
                    rect1 = New RectangleF(LeftMargin + 550, YPos, 150, 60)
                    printThis = dbGridView.Rows(pageCount * (linesPerPage + 1) + nCounter).Cells(6).Value.ToString
                    e.Graphics.DrawString(printThis, fontTextNormal3, Brushes.Black, rect1, drawFormat)
                    '(8) Unitatea de măsură
                    rect1 = New RectangleF(LeftMargin + 700, YPos, 80, 60)
                    printThis = dbGridView.Rows(pageCount * (linesPerPage + 1) + nCounter).Cells(7).Value.ToString
                    e.Graphics.DrawString(printThis, fontTextNormal3, Brushes.Black, rect1, drawFormat)
                    '(9) Cantitate
                    rect1 = New RectangleF(LeftMargin + 780, YPos, 60, 60)
                    printThis = dbGridView.Rows(pageCount * (linesPerPage + 1) + nCounter).Cells(8).Value.ToString
                    e.Graphics.DrawString(printThis, fontTextNormal3, Brushes.Black, rect1, drawFormat)
                    '(10) Preţ unitar
                    rect1 = New RectangleF(LeftMargin + 840, YPos, 80, 60)
                    printThis = dbGridView.Rows(pageCount * (linesPerPage + 1) + nCounter).Cells(9).Value.ToString
                    e.Graphics.DrawString(printThis, fontTextNormal3, Brushes.Black, rect1, drawFormat)
                    '(11) Valoare
                    rect1 = New RectangleF(LeftMargin + 920, YPos, 80, 60)
                    printThis = dbGridView.Rows(pageCount * (linesPerPage + 1) + nCounter).Cells(10).Value.ToString
                    e.Graphics.DrawString(printThis, fontTextNormal3, Brushes.Black, rect1, drawFormat)
                End If
                nCounter += 1
            End While

            ' Reached only after all 11 rows of the page were drawn.
            pageCount += 1
            ' With 22 rows, page index 1 draws rows 11 to 21, then pageCount becomes 2. That is
            ' not less than pageTotal 2, so the run ends without an empty third page.
            If pageCount < pageTotal Then
                e.HasMorePages = True
            Else
                ' Resetting here lets the next preview or print start from row 0 and work out
                ' pageTotal again.
                pageCount = 0
                pageTotal = 0
                nCounter = 1
                e.HasMorePages = False
            End If
        End If

        ' Releases the fonts and StringFormat created for this page, on the paths that did not
        ' exit early.
        DisposeAll(fontHead1, fontHead2, fontTextNormal, fontTextNormal2, fontTextNormal3, fontTextBold, drawFormat)
    End Sub
End Class
