' Builds a printable list of accounts from the rows of frmConturi's grid and shows it in a preview
' control, with buttons for paging, zoom, help, closing and sending it to a printer. PrintPage
' draws one page per call: a header with the company name, a title and "page n of total", then a
' four-column table of 31 row slots filled from grid cells 1 to 4. Its progress lives in the form
' fields pageCount and pageTotal, which it resets to zero when a run ends, so each preview render
' or printout starts again from the first row. nNrOfPages keeps the page count after that reset so
' the navigation buttons know where the last page is.
Imports System.Drawing.Printing

Public Class frmConturiTip

    ''' <summary>
    ''' Zero-based index of the page PrintPage is drawing in the current run; it goes back to 0 when
    ''' the run ends.
    ''' </summary>
    Dim pageCount As Integer
    ''' <summary>
    ''' Zero means no run is in progress, and PrintPage then recomputes it from the current row
    ''' count.
    ''' </summary>
    Dim pageTotal As Integer
    ''' <summary>
    ''' Zero-based page shown in the preview; the status bar shows it plus one.
    ''' </summary>
    Dim DisplayPage As Integer
    ''' <summary>
    ''' Copy of pageTotal that survives the end-of-run reset; it stays 0 until PrintPage has run
    ''' once.
    ''' </summary>
    Dim nNrOfPages As Integer
    ''' <summary>
    ''' Set to 30 but counted inclusively, so each page holds 31 rows (slots 0 to 30).
    ''' </summary>
    Dim linesPerPage As Integer
    ''' <summary>
    ''' The rows are read through this reference to frmConturi's grid at print time, so they reflect
    ''' its contents when a page is drawn.
    ''' </summary>
    Dim dbGridView As DataGridView

    Private Sub frmConturiTip_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Disposes the form on every close, whether from ToolStripButton7 or the window frame.
        Me.Dispose()

    End Sub

    Private Sub frmConturiTip_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' PrintPage reads rows through this reference, so it has to be set before any page is
        ' drawn.
        dbGridView = frmConturi.DataGridView1
        PrintPreviewControl1.Zoom = 1
        ToolStripStatusLabel3.Text = "Zoom: 100%"
        ToolStripStatusLabel1.Text = "Pagina curentă: 1"

        ' Holds the page count at 31 rows per page, e.g. 45 rows gives "2".
        PrintDocument1.DocumentName = CStr(CInt(Math.Ceiling(dbGridView.Rows.Count / 31)))
    End Sub

    Private Sub frmConturiTip_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        ' Each of the three labels takes 205/640 of the form width; a 640-pixel form gives 205
        ' pixels each, leaving 25.
        ToolStripStatusLabel1.Width = Me.Width * 205 / 640
        ToolStripStatusLabel2.Width = Me.Width * 205 / 640
        ToolStripStatusLabel3.Width = Me.Width * 205 / 640
    End Sub

    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        ' Only whole-document printing is offered, because PrintPage always starts at the first
        ' page and ignores any page range.
        PrintDialog1.AllowPrintToFile = False
        PrintDialog1.AllowSelection = False
        PrintDialog1.AllowSomePages = False
        PrintDialog1.Document = PrintDocument1

        If PrintDialog1.ShowDialog() = DialogResult.OK Then
            ' The printer chosen in the dialog is copied onto the document before printing.
            PrintDocument1.PrinterSettings = PrintDialog1.PrinterSettings
            ' Mono's preview control leaves its own controller on the document, so printing goes
            ' through the program's standard one and the document is handed back to the preview.
            PrintDocument1.PrintController = New ControlerTiparire
            PrintDocument1.Print()
            PrintPreviewControl1.Document = PrintDocument1
        End If
    End Sub

    Private Sub ToolStripButton2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        PrintPreviewControl1.StartPage = 0
        DisplayPage = 0
        ToolStripStatusLabel1.Text = "Pagina curentă: 1"
    End Sub

    Private Sub ToolStripButton3_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButton3.Click
        ' At the first page the button does nothing rather than move to a negative page.
        If Not DisplayPage = 0 Then
            DisplayPage = DisplayPage - 1
            PrintPreviewControl1.StartPage = DisplayPage
            ToolStripStatusLabel1.Text = "Pagina curentă: " & DisplayPage + 1
        End If
    End Sub

    Private Sub ToolStripButton4_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButton4.Click
        ' While nNrOfPages is still 0 this test is never true. With 2 pages, DisplayPage stops at
        ' 1.
        If DisplayPage < nNrOfPages - 1 Then
            DisplayPage = DisplayPage + 1
            PrintPreviewControl1.StartPage = DisplayPage
            ToolStripStatusLabel1.Text = "Pagina curentă: " & DisplayPage + 1
        End If
    End Sub

    Private Sub ToolStripButton5_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButton5.Click
        ' Math.Max keeps the start page at 0 when no page count is known yet (nNrOfPages still 0).
        PrintPreviewControl1.StartPage = Math.Max(0, nNrOfPages - 1)
        DisplayPage = Math.Max(0, nNrOfPages - 1)
        ToolStripStatusLabel1.Text = "Pagina curentă: " & DisplayPage + 1
    End Sub

    Private Sub LătimeaPaginiiToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LătimeaPaginiiToolStripMenuItem.Click
        ' Fits the page to the control instead of using a fixed factor.
        PrintPreviewControl1.AutoZoom = True
        ToolStripStatusLabel3.Text = "Zoom: Auto"
    End Sub

    Private Sub ToolStripMenuItem6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem6.Click
        PrintPreviewControl1.Zoom = 4#
        ToolStripStatusLabel3.Text = "Zoom: 400%"
    End Sub

    Private Sub ToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem2.Click
        PrintPreviewControl1.Zoom = 2#
        ToolStripStatusLabel3.Text = "Zoom: 200%"
    End Sub

    Private Sub ToolStripMenuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem3.Click
        PrintPreviewControl1.Zoom = 1#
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
        ' Opens the Prezentare topic of the program's compiled help file.
        Help.ShowHelp(Me, "ixmeLia.chm", HelpNavigator.Topic, "Prezentare.htm")

    End Sub

    Private Sub ToolStripButton7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton7.Click
        Me.Close()
    End Sub


    ''' <summary>
    ''' Called once per page by the print system. Before any row is read it draws the header, the
    ''' column titles and all 31 row borders, so a short last page still shows the full empty table.
    ''' It then fills rows from index pageCount*31 until the grid runs out or the page is full.
    ''' </summary>
    Private Sub PrintDocument1_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument1.PrintPage

        Dim leftMargin As Single = 35
        Dim topMargin As Single = 35

        Dim texttoPrint As String = ""
        Dim actualY As Int32
        Dim linecntr As Integer
        Dim actualLine As Integer = 1

        ' The point sizes differ from the numbers in the variable names; the sizes given here are
        ' the ones used.
        Dim font16bold As New Font("Arial", 14, FontStyle.Bold, GraphicsUnit.Point)
        Dim font12bold As New Font("Arial", 11, FontStyle.Bold, GraphicsUnit.Point)
        Dim font12 As New Font("Arial", 10, FontStyle.Regular, GraphicsUnit.Point)
        Dim font10 As New Font("Arial", 9, FontStyle.Regular, GraphicsUnit.Point)
        ' NoClip lets text that is wider than its cell draw past the rectangle instead of being
        ' cut.
        Dim fmt As New StringFormat(StringFormatFlags.NoClip)
        Try


        ' The row count is read fresh at the start of each run. For example, 45 rows gives
        ' Ceiling(45/31) = 2 pages.
        If pageTotal = 0 Then
            linesPerPage = 30
            pageTotal = CInt(System.Math.Ceiling((dbGridView.Rows.Count) / (linesPerPage + 1)))
            ' Kept separately because pageTotal is zeroed when the run ends, while the navigation
            ' buttons still need the count.
            nNrOfPages = pageTotal
            ToolStripStatusLabel2.Text = "Număr de pagini: " & pageTotal
        End If

        '-----------------------------------------------------------------------------------------

        Dim rectPrintingArea As New RectangleF(leftMargin, topMargin, 275, 60)
        Dim set1 As New AppSettings(AppSettings.Config.PrivateFile)

        fmt.Alignment = StringAlignment.Center
        ' With no hotkey prefix, an ampersand in a name prints as itself instead of underlining
        ' the next character.
        fmt.HotkeyPrefix = System.Drawing.Text.HotkeyPrefix.None
        ' The company name is centred in the left 275-wide box of the header.
        e.Graphics.DrawString(InfoFirma.Get_InfoFirma("Denumire"), font12bold, Brushes.Black, rectPrintingArea, fmt)

        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rectPrintingArea))

        rectPrintingArea = New RectangleF(leftMargin + 275, topMargin, 275, 60)
        ' The box is filled before its outline is drawn so the fill does not cover the border.
        e.Graphics.FillRectangle(Brushes.LightGray, Rectangle.Truncate(rectPrintingArea))
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rectPrintingArea))

        rectPrintingArea = New RectangleF(leftMargin + 275, topMargin + 5, 275, 55)
        e.Graphics.DrawString("Nomenclator conturi", font16bold, Brushes.Black, rectPrintingArea, fmt)

        rectPrintingArea = New RectangleF(leftMargin + 550, topMargin, 200, 60)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rectPrintingArea))
        rectPrintingArea = New RectangleF(leftMargin + 550, topMargin + 25, 200, 20)
        ' pageCount is zero-based, so one is added for display.
        e.Graphics.DrawString("Pagina " & pageCount + 1 & " din " & pageTotal, font12, Brushes.Black, rectPrintingArea, fmt)

        '**************************************************************************
        '**************************************************************************
        '**************************************************************************
        rectPrintingArea = New RectangleF(leftMargin, topMargin + 60, 750, 30)
        ' Column header band. The column widths are 200 + 200 + 100 + 250 = 750, matching the full
        ' width.
        e.Graphics.FillRectangle(Brushes.LightGray, Rectangle.Truncate(rectPrintingArea))
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rectPrintingArea))

        rectPrintingArea = New RectangleF(leftMargin, topMargin + 60, 200, 30)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rectPrintingArea))
        e.Graphics.DrawString("Cont IBAN", font12, Brushes.Black, rectPrintingArea, fmt)

        rectPrintingArea = New RectangleF(leftMargin + 200, topMargin + 60, 200, 30)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rectPrintingArea))
        e.Graphics.DrawString("Banca", font12, Brushes.Black, rectPrintingArea, fmt)

        rectPrintingArea = New RectangleF(leftMargin + 400, topMargin + 60, 100, 30)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rectPrintingArea))
        e.Graphics.DrawString("Valuta", font12, Brushes.Black, rectPrintingArea, fmt)

        rectPrintingArea = New RectangleF(leftMargin + 500, topMargin + 60, 250, 30)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rectPrintingArea))
        e.Graphics.DrawString("Observaţii", font12, Brushes.Black, rectPrintingArea, fmt)
        '**************************************************************************
        '**************************************************************************
        'se afiseaza liniile goale 

        For linecntr = 0 To linesPerPage
            'printare linii
            actualY = topMargin + linecntr * 30 + 90
            ' Row slots sit at y = 35 + linecntr*30 + 90. For linecntr 0 to 30 this gives tops
            ' from 125 to 1025, so the last slot ends at 1055.
            rectPrintingArea = New RectangleF(leftMargin, actualY, 750, 30)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rectPrintingArea))

            rectPrintingArea = New RectangleF(leftMargin, actualY, 200, 30)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rectPrintingArea))

            rectPrintingArea = New RectangleF(leftMargin + 200, actualY, 200, 30)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rectPrintingArea))

            rectPrintingArea = New RectangleF(leftMargin + 400, actualY, 100, 30)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rectPrintingArea))

            rectPrintingArea = New RectangleF(leftMargin + 500, actualY, 250, 30)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rectPrintingArea))

        Next

        '*********************************************************************************
        If (pageCount * (linesPerPage + 1) + actualLine) = dbGridView.Rows.Count + 1 Then
            ' Reached when pageCount*31 equals the row count. On page 0 that means an empty grid,
            ' so the blank table is kept and the run ends before Rows(0) would be read.
            pageCount = 0
            pageTotal = 0
            actualLine = 1
            e.HasMorePages = False
            Exit Sub
        End If
        '*********************************************************************************
        'prima linie
        actualY = topMargin + 90
        rectPrintingArea = New RectangleF(leftMargin, actualY, 200, 30)
        ' The first row of the page is drawn outside the loop, at index pageCount*31. Cells 1 to 4
        ' fill the four columns, and cell 0 is not printed.
        texttoPrint = dbGridView.Rows(pageCount * (linesPerPage + 1)).Cells(1).Value.ToString
        e.Graphics.DrawString(texttoPrint, font10, Brushes.Black, rectPrintingArea, fmt)

        rectPrintingArea = New RectangleF(leftMargin + 200, actualY, 200, 30)
        texttoPrint = dbGridView.Rows(pageCount * (linesPerPage + 1)).Cells(2).Value.ToString
        e.Graphics.DrawString(texttoPrint, font10, Brushes.Black, rectPrintingArea, fmt)

        rectPrintingArea = New RectangleF(leftMargin + 400, actualY, 100, 30)
        texttoPrint = dbGridView.Rows(pageCount * (linesPerPage + 1)).Cells(3).Value.ToString
        e.Graphics.DrawString(texttoPrint, font10, Brushes.Black, rectPrintingArea, fmt)

        rectPrintingArea = New RectangleF(leftMargin + 500, actualY, 250, 30)
        texttoPrint = dbGridView.Rows(pageCount * (linesPerPage + 1)).Cells(4).Value.ToString
        e.Graphics.DrawString(texttoPrint, font10, Brushes.Black, rectPrintingArea, fmt)

        '--------------------------------------------------------------------------------------

        While actualLine <= linesPerPage
            ' Ends the run once the next index would be past the last row. With 45 rows, page 1
            ' starts at index 31 and prints 32 to 44; at actualLine 14, 31 + 14 = 45 and the run
            ' stops.
            If (pageCount * (linesPerPage + 1) + actualLine) = dbGridView.Rows.Count Then
                pageCount = 0
                pageTotal = 0
                actualLine = 1
                e.HasMorePages = False
                Exit Sub
            End If
            ' Row n of the page goes one 30-unit slot below row n-1, starting under the column
            ' titles.
            actualY = topMargin + actualLine * 30 + 90
            rectPrintingArea = New RectangleF(leftMargin, actualY, 200, 30)
            texttoPrint = dbGridView.Rows(pageCount * (linesPerPage + 1) + actualLine).Cells(1).Value.ToString
            e.Graphics.DrawString(texttoPrint, font10, Brushes.Black, rectPrintingArea, fmt)

            rectPrintingArea = New RectangleF(leftMargin + 200, actualY, 200, 30)
            texttoPrint = dbGridView.Rows(pageCount * (linesPerPage + 1) + actualLine).Cells(2).Value.ToString
            e.Graphics.DrawString(texttoPrint, font10, Brushes.Black, rectPrintingArea, fmt)

            rectPrintingArea = New RectangleF(leftMargin + 400, actualY, 100, 30)
            texttoPrint = dbGridView.Rows(pageCount * (linesPerPage + 1) + actualLine).Cells(3).Value.ToString
            e.Graphics.DrawString(texttoPrint, font10, Brushes.Black, rectPrintingArea, fmt)

            rectPrintingArea = New RectangleF(leftMargin + 500, actualY, 250, 30)
            texttoPrint = dbGridView.Rows(pageCount * (linesPerPage + 1) + actualLine).Cells(4).Value.ToString
            e.Graphics.DrawString(texttoPrint, font10, Brushes.Black, rectPrintingArea, fmt)


            actualLine = actualLine + 1
        End While

        '*********************************************************************************
        pageCount = pageCount + 1
        ' Setting HasMorePages to True makes the document raise PrintPage again for the next page.
        ' With exactly 31 rows, pageCount becomes 1, which equals pageTotal, so the run ends here.
        If pageCount < pageTotal Then
            e.HasMorePages = True
            Exit Sub
        Else
            ' The fields are reset so the next preview render or Print call starts at page 0 and
            ' recomputes the total.
            pageCount = 0
            pageTotal = 0
            actualLine = 1
            e.HasMorePages = False
            Exit Sub
        End If
        Finally
            ' The Finally block runs on every Exit Sub path above, so the fonts and format are
            ' released after each page.
            font16bold.Dispose()
            font12bold.Dispose()
            font12.Dispose()
            font10.Dispose()
            fmt.Dispose()
        End Try
    End Sub


End Class
