' Shows and prints a paged report of the rows in the grid of frmRaportAvizeEmisePerCumparator,
' using a print preview control with page navigation, zoom and a printer dialog.
' PrintDocument1_PrintPage draws one page per call: a title band, a seven-column header, 30 row
' slots, and that page's grid rows, with the total taken from the report form's status label in
' the slot after the last row. pageCount and pageTotal carry state between PrintPage calls.
' BeginPrint and the end of each run reset them to zero, so every preview or print starts again at
' page one. The navigation buttons keep DisplayPage between 0 and nNrOfPages - 1, a bound that is
' set only once PrintPage has run.
Imports System.Drawing.Printing

Public Class frmRaportAvizeEmisePerCumparatorTip

    ''' <summary>
    ''' Points at the report form's grid once Load has run; PrintPage reads the row values and the
    ''' row count from it.
    ''' </summary>
    Dim dbGridView As DataGridView

    ''' <summary>
    ''' Zero-based index of the page PrintPage draws next; it advances after each page that ends
    ''' without the total and goes back to 0 when a run ends.
    ''' </summary>
    Private pageCount As Integer
    ''' <summary>
    ''' Page count for the current run; 0 means not yet computed, and that makes PrintPage compute
    ''' it on its next call.
    ''' </summary>
    Private pageTotal As Integer
    ''' <summary>
    ''' Zero-based page shown in the preview, moved by the navigation buttons; the status label
    ''' shows it plus one.
    ''' </summary>
    Private DisplayPage As Integer
    ''' <summary>
    ''' Copy of the page count that outlives the reset of pageTotal, used as the upper bound by the
    ''' next and last buttons; it stays 0 until PrintPage has run once.
    ''' </summary>
    Private nNrOfPages As Integer
    ''' <summary>
    ''' Index of the last row slot on a page; slots run from 0 to linesPerPage, so 29 gives 30
    ''' slots.
    ''' </summary>
    Private linesPerPage As Integer

    Private Sub frmRaportAvizeEmisePerCumparatorTip_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Me.Dispose()
    End Sub

    Private Sub frmRaportAvizeEmisePerCumparatorTip_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ' The grid is taken from the report form, so that form must already hold the rows to print
        ' when this one loads.
        dbGridView = frmRaportAvizeEmisePerCumparator.DataGridView1
        '
        PrintPreviewControl1.Zoom = 1
        ToolStripStatusLabel3.Text = "Zoom: " & "100%"
        ToolStripStatusLabel1.Text = "Pagina curentă: " & "1"
        '
        PrintDocument1.DocumentName = CStr(CInt(Math.Ceiling((dbGridView.Rows.Count + 1) / 30)))
    End Sub

    Private Sub frmRaportAvizeEmisePerCumparatorTip_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        ' Each of the three labels gets 205/640 of the form width; at a width of 640 that is 205
        ' pixels each, 615 in all.
        ToolStripStatusLabel1.Width = CInt((Me.Width * 205) / 640)
        ToolStripStatusLabel2.Width = CInt((Me.Width * 205) / 640)
        ToolStripStatusLabel3.Width = CInt((Me.Width * 205) / 640)
    End Sub

    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        ' Jumps to the first page and keeps DisplayPage in step with the preview.
        PrintPreviewControl1.StartPage = 0
        DisplayPage = 0
        ToolStripStatusLabel1.Text = "Pagina curentă: " & "1"
    End Sub

    Private Sub ToolStripButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton3.Click
        ' Already on the first page, so there is nothing to go back to.
        If DisplayPage = 0 Then
            Exit Sub
        Else
            DisplayPage = DisplayPage - 1
            PrintPreviewControl1.StartPage = DisplayPage
            ToolStripStatusLabel1.Text = "Pagina curentă: " & CStr(DisplayPage + 1)
        End If
    End Sub

    Private Sub ToolStripButton4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton4.Click
        ' Stops at the last page; before any page has been drawn nNrOfPages is 0, the bound is -1,
        ' and the button does nothing.
        If DisplayPage >= nNrOfPages - 1 Then
            Exit Sub
        Else
            DisplayPage = DisplayPage + 1
            PrintPreviewControl1.StartPage = DisplayPage
            ToolStripStatusLabel1.Text = "Pagina curentă: " & CStr(DisplayPage + 1)
        End If
    End Sub

    Private Sub ToolStripButton5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton5.Click
        ' Math.Max keeps the page at 0 when nNrOfPages is still 0.
        PrintPreviewControl1.StartPage = Math.Max(nNrOfPages - 1, 0)
        DisplayPage = Math.Max(nNrOfPages - 1, 0)
        ToolStripStatusLabel1.Text = "Pagina curentă: " & CStr(DisplayPage + 1)
    End Sub

    Private Sub LătimeaPaginiiToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LătimeaPaginiiToolStripMenuItem.Click
        ' Lets the preview control pick the zoom that fits the page to the control.
        PrintPreviewControl1.AutoZoom = True
        ToolStripStatusLabel3.Text = "Zoom: " & "Auto"
    End Sub

    Private Sub ToolStripMenuItem6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem6.Click
        PrintPreviewControl1.Zoom = 4
        ToolStripStatusLabel3.Text = "Zoom: " & "400%"
    End Sub

    Private Sub ToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem2.Click
        PrintPreviewControl1.Zoom = 2
        ToolStripStatusLabel3.Text = "Zoom: " & "200%"
    End Sub

    Private Sub ToolStripMenuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem3.Click
        PrintPreviewControl1.Zoom = 1
        ToolStripStatusLabel3.Text = "Zoom: " & "100%"
    End Sub

    Private Sub ToolStripMenuItem4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem4.Click
        PrintPreviewControl1.Zoom = 0.5
        ToolStripStatusLabel3.Text = "Zoom: " & "50%"
    End Sub

    Private Sub ToolStripMenuItem5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem5.Click
        PrintPreviewControl1.Zoom = 0.25
        ToolStripStatusLabel3.Text = "Zoom: " & "25%"
    End Sub

    Private Sub ToolStripButton6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton6.Click
        ' Opens the given topic of the application's compiled help file.
        Help.ShowHelp(Me, "ixmeLia.chm", HelpNavigator.Topic, "Prezentare.htm")
    End Sub

    Private Sub ToolStripButton7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton7.Click
        ' Closing raises FormClosing, which disposes the form.
        Me.Close()
    End Sub

    ''' <summary>
    ''' Draws one page per call. The frame, the header and the empty grid come first, then the rows
    ''' for pageCount and the total where the data ends. HasMorePages decides whether the framework
    ''' calls again.
    ''' </summary>
    Private Sub PrintDocument1_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument1.PrintPage
        Const leftMargin As Single = 35
        Const topMargin As Single = 35
        Dim yPos As Single
        Dim Text As String = ""
        Dim i As Integer
        Dim j As Integer
        ' Slot index on this page; it starts at 1 because slot 0 is filled before the loop below.
        Dim rowIndex As Integer = 1
        '
        Const rowHeight As Single = 30 'grid row Height 
        Const rowWidth As Single = 750 'grid row width
        ' New fonts are made for every page and released through DisposeAll before the method
        ' returns.
        Dim pfnFont As New Font("Arial", 14, FontStyle.Bold, GraphicsUnit.Point)
        Dim pfnFont1 As New Font("Arial", 11, FontStyle.Bold, GraphicsUnit.Point)
        Dim pfnFont2 As New Font("Arial", 10, FontStyle.Regular, GraphicsUnit.Point)
        Dim pfnFont3 As New Font("Arial", 9, FontStyle.Regular, GraphicsUnit.Point)
        Dim pfnFontTotal As New Font("Arial", 9, FontStyle.Bold, GraphicsUnit.Point)
        '
        ' Vom calcula cate linii pe pagina putem avea
        If pageTotal = 0 Then
            linesPerPage = 29
            ' Each page holds linesPerPage + 1 = 30 slots, and the total line takes one slot.
            ' For example, 58 rows give Ceiling(59 / 30) = 2.
            pageTotal = CInt(Math.Ceiling((dbGridView.Rows.Count + 1) / (linesPerPage + 1)))
            ' pageTotal is cleared to 0 when the run ends, so the navigation buttons use this
            ' copy.
            nNrOfPages = pageTotal
            '
            ToolStripStatusLabel2.Text = "Număr de pagini: " & pageTotal
        End If
        '
        Dim rectF As RectangleF = New RectangleF(leftMargin, topMargin, 275, 90)
        Dim strFormat As StringFormat
        strFormat = New StringFormat(StringFormatFlags.NoClip)
        Dim mSettings As AppSettings
        '
        mSettings = New AppSettings(AppSettings.Config.PrivateFile)
        '
        strFormat.Alignment = StringAlignment.Center
        ' With no hotkey prefix, an ampersand in a name or title is drawn as it is rather than as
        ' an underline marker.
        strFormat.HotkeyPrefix = Drawing.Text.HotkeyPrefix.None
        Dim numeFirma As String
        '
        ' VERSIUNE DEMO!!!!!
        If bDemoVersion Then
            numeFirma = InfoFirma.Get_InfoFirma("Denumire") & " DEMO"
        Else ' VERSIUNE NORMALA
            numeFirma = sDenumireFirma
        End If
        '
        e.Graphics.DrawString(numeFirma, pfnFont1, Brushes.Black, rectF, strFormat)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rectF))
        '
        rectF = New RectangleF(leftMargin + 275, topMargin, 275, 90)
        e.Graphics.FillRectangle(Brushes.LightGray, Rectangle.Truncate(rectF))
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rectF))
        rectF = New RectangleF(leftMargin + 275, topMargin + 5, 275, 85)
        e.Graphics.DrawString(frmRaportAvizeEmisePerCumparator.Text, pfnFont, Brushes.Black, rectF, strFormat)
        '
        rectF = New RectangleF(leftMargin + 550, topMargin, 200, 90)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rectF))
        rectF = New RectangleF(leftMargin + 550, topMargin + 25, 200, 20)
        e.Graphics.DrawString("Pagina " & pageCount + 1 & " din " & pageTotal, pfnFont2, Brushes.Black, rectF, strFormat)
        '
        ' Draw Column Header
        rectF = New RectangleF(leftMargin, topMargin + 90, 750, 30)
        e.Graphics.FillRectangle(Brushes.LightGray, Rectangle.Truncate(rectF))
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rectF))
        '
        ' Draw COLUMN COLUMN HEADER
        rectF = New RectangleF(leftMargin, topMargin + 90, 100, 30)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rectF))
        e.Graphics.DrawString("Serie", pfnFont2, Brushes.Black, rectF, strFormat)

        rectF = New RectangleF(leftMargin + 100, topMargin + 90, 100, 30)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rectF))
        e.Graphics.DrawString("Număr", pfnFont2, Brushes.Black, rectF, strFormat)

        rectF = New RectangleF(leftMargin + 200, topMargin + 90, 80, 30)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rectF))
        e.Graphics.DrawString("Data", pfnFont2, Brushes.Black, rectF, strFormat)

        rectF = New RectangleF(leftMargin + 280, topMargin + 90, 150, 30)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rectF))
        e.Graphics.DrawString("Cumpărător", pfnFont2, Brushes.Black, rectF, strFormat)

        rectF = New RectangleF(leftMargin + 430, topMargin + 90, 120, 30)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rectF))
        e.Graphics.DrawString("Nr. ordine Reg. Com.", pfnFont2, Brushes.Black, rectF, strFormat)

        rectF = New RectangleF(leftMargin + 550, topMargin + 90, 100, 30)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rectF))
        e.Graphics.DrawString("CIF / CNP", pfnFont2, Brushes.Black, rectF, strFormat)

        rectF = New RectangleF(leftMargin + 650, topMargin + 90, 100, 30)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rectF))
        e.Graphics.DrawString("Total", pfnFont2, Brushes.Black, rectF, strFormat)
        '
        ' Draw GRID LINES
        For j = 0 To linesPerPage

            yPos = topMargin + (j * rowHeight) + 120

            rectF = New RectangleF(leftMargin, yPos, rowWidth, rowHeight)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rectF))

            rectF = New RectangleF(leftMargin, yPos, 100, rowHeight)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rectF))

            rectF = New RectangleF(leftMargin + 100, yPos, 100, rowHeight)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rectF))
            '
            rectF = New RectangleF(leftMargin + 200, yPos, 80, rowHeight)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rectF))

            rectF = New RectangleF(leftMargin + 280, yPos, 150, rowHeight)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rectF))

            rectF = New RectangleF(leftMargin + 430, yPos, 120, rowHeight)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rectF))
            '
            rectF = New RectangleF(leftMargin + 550, yPos, 100, rowHeight)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rectF))

            rectF = New RectangleF(leftMargin + 650, yPos, 100, rowHeight)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rectF))

        Next
        '
        ' Draw COLUMN TOTAL
        If ((pageCount * (linesPerPage + 1)) + rowIndex) = dbGridView.Rows.Count + 1 Then
            yPos = topMargin + 120
            rectF = New RectangleF(leftMargin + 550, yPos, 100, rowHeight)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rectF))
            e.Graphics.DrawString("Total:", pfnFontTotal, Brushes.Black, rectF, strFormat)
            rectF = New RectangleF(leftMargin + 650, yPos, 100, rowHeight)
            e.Graphics.DrawString(frmRaportAvizeEmisePerCumparator.ToolStripStatusLabel2.Text, pfnFontTotal, Brushes.Black, rectF, strFormat)
            '
            pageCount = 0
            pageTotal = 0
            rowIndex = 1
            e.HasMorePages = False
        Else
            '
            'line per page are nevoie de o linnie 
            yPos = topMargin + 120
            rectF = New RectangleF(leftMargin, yPos, 100, rowHeight)
            ' Slot 0 of page p holds row p * 30; for page 1 that is row 30. Cells 0 to 6 match the
            ' seven header columns in order.
            Text = dbGridView.Rows(pageCount * (linesPerPage + 1)).Cells(0).Value.ToString
            e.Graphics.DrawString(Text, pfnFont3, Brushes.Black, rectF, strFormat)
            rectF = New RectangleF(leftMargin + 100, yPos, 100, rowHeight)
            Text = dbGridView.Rows(pageCount * (linesPerPage + 1)).Cells(1).Value.ToString
            e.Graphics.DrawString(Text, pfnFont3, Brushes.Black, rectF, strFormat)
            rectF = New RectangleF(leftMargin + 200, yPos, 80, rowHeight)
            Text = dbGridView.Rows(pageCount * (linesPerPage + 1)).Cells(2).Value.ToString
            e.Graphics.DrawString(Text, pfnFont3, Brushes.Black, rectF, strFormat)
            rectF = New RectangleF(leftMargin + 280, yPos, 150, rowHeight)
            Text = dbGridView.Rows(pageCount * (linesPerPage + 1)).Cells(3).Value.ToString
            e.Graphics.DrawString(Text, pfnFont3, Brushes.Black, rectF, strFormat)
            rectF = New RectangleF(leftMargin + 430, yPos, 120, rowHeight)
            Text = dbGridView.Rows(pageCount * (linesPerPage + 1)).Cells(4).Value.ToString
            e.Graphics.DrawString(Text, pfnFont3, Brushes.Black, rectF, strFormat)
            rectF = New RectangleF(leftMargin + 550, yPos, 100, rowHeight)
            Text = dbGridView.Rows(pageCount * (linesPerPage + 1)).Cells(5).Value.ToString
            e.Graphics.DrawString(Text, pfnFont3, Brushes.Black, rectF, strFormat)
            rectF = New RectangleF(leftMargin + 650, yPos, 100, rowHeight)
            Text = dbGridView.Rows(pageCount * (linesPerPage + 1)).Cells(6).Value.ToString
            e.Graphics.DrawString(Text, pfnFont3, Brushes.Black, rectF, strFormat)
            '
            While rowIndex <= linesPerPage
                '
                ' at the end of the data 
                If (pageCount * (linesPerPage + 1)) + rowIndex = dbGridView.Rows.Count Then
                    yPos = topMargin + (rowIndex * rowHeight) + 120
                    rectF = New RectangleF(leftMargin + 550, yPos, 100, rowHeight)
                    e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rectF))
                    e.Graphics.DrawString("Total:", pfnFontTotal, Brushes.Black, rectF, strFormat)
                    rectF = New RectangleF(leftMargin + 650, yPos, 100, rowHeight)
                    e.Graphics.DrawString(frmRaportAvizeEmisePerCumparator.ToolStripStatusLabel2.Text, pfnFontTotal, Brushes.Black, rectF, strFormat)
                    '
                    pageCount = 0
                    pageTotal = 0
                    rowIndex = 1
                    e.HasMorePages = False
                    ' Don't wish to get into endless loop.
                    DisposeAll(pfnFont, pfnFont1, pfnFont2, pfnFont3, pfnFontTotal, strFormat)
                    Exit Sub
                End If
                '
                yPos = topMargin + (rowIndex * rowHeight) + 120
                rectF = New RectangleF(leftMargin, yPos, 100, rowHeight)
                ' Slot rowIndex of page pageCount shows row pageCount * 30 + rowIndex.
                Text = dbGridView.Rows((pageCount * (linesPerPage + 1)) + rowIndex).Cells(0).Value.ToString
                e.Graphics.DrawString(Text, pfnFont3, Brushes.Black, rectF, strFormat)
                rectF = New RectangleF(leftMargin + 100, yPos, 100, rowHeight)
                Text = dbGridView.Rows((pageCount * (linesPerPage + 1)) + rowIndex).Cells(1).Value.ToString
                e.Graphics.DrawString(Text, pfnFont3, Brushes.Black, rectF, strFormat)
                rectF = New RectangleF(leftMargin + 200, yPos, 80, rowHeight)
                Text = dbGridView.Rows((pageCount * (linesPerPage + 1)) + rowIndex).Cells(2).Value.ToString
                e.Graphics.DrawString(Text, pfnFont3, Brushes.Black, rectF, strFormat)
                rectF = New RectangleF(leftMargin + 280, yPos, 150, rowHeight)
                Text = dbGridView.Rows((pageCount * (linesPerPage + 1)) + rowIndex).Cells(3).Value.ToString
                e.Graphics.DrawString(Text, pfnFont3, Brushes.Black, rectF, strFormat)
                rectF = New RectangleF(leftMargin + 430, yPos, 120, rowHeight)
                Text = dbGridView.Rows((pageCount * (linesPerPage + 1)) + rowIndex).Cells(4).Value.ToString
                e.Graphics.DrawString(Text, pfnFont3, Brushes.Black, rectF, strFormat)
                rectF = New RectangleF(leftMargin + 550, yPos, 100, rowHeight)
                Text = dbGridView.Rows((pageCount * (linesPerPage + 1)) + rowIndex).Cells(5).Value.ToString
                e.Graphics.DrawString(Text, pfnFont3, Brushes.Black, rectF, strFormat)
                rectF = New RectangleF(leftMargin + 650, yPos, 100, rowHeight)
                Text = dbGridView.Rows((pageCount * (linesPerPage + 1)) + rowIndex).Cells(6).Value.ToString
                e.Graphics.DrawString(Text, pfnFont3, Brushes.Black, rectF, strFormat)
                '
                rowIndex += 1
                '
            End While
            '
            pageCount += 1
            ' With 60 rows pageTotal is Ceiling(61 / 30) = 3; after page 1, pageCount becomes 2,
            ' which is less than 3, so page 2 is requested and holds only the total.
            If pageCount < pageTotal Then
                e.HasMorePages = True
            Else
                ' The last page ended without the total slot, so the counters are reset for the
                ' next run.
                pageCount = 0
                pageTotal = 0
                rowIndex = 1
                e.HasMorePages = False
            End If
            '
        End If
        '
        DisposeAll(pfnFont, pfnFont1, pfnFont2, pfnFont3, pfnFontTotal, strFormat)
    End Sub

    ''' <summary>
    ''' Runs before each preview or print, so drawing starts at page 0 and the page count is
    ''' computed again.
    ''' </summary>
    Private Sub PrintDocument1_BeginPrint(ByVal sender As System.Object, ByVal e As System.Drawing.Printing.PrintEventArgs) Handles PrintDocument1.BeginPrint
        pageCount = 0
        pageTotal = 0
    End Sub

    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        '
        PrintDialog1.AllowPrintToFile = False
        ' Selection and page ranges are turned off, so the whole report always prints from the
        ' first page, which is where PrintPage starts.
        PrintDialog1.AllowSelection = False
        PrintDialog1.AllowSomePages = False
        PrintDialog1.Document = PrintDocument1

        If PrintDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
            ' The printer and options picked in the dialog replace the document's settings before
            ' printing.
            PrintDocument1.PrinterSettings = PrintDialog1.PrinterSettings
            ' previzualizarea (in Mono) lasa documentul legat de controlerul ei; tiparirea trebuie sa mearga la imprimanta
            PrintDocument1.PrintController = New ControlerTiparire()
            PrintDocument1.Print()
        End If
        '
    End Sub

End Class
