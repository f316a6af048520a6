' Shows the rows of frmRaportChitanteEmise.DataGridView1 as a paginated print preview and
' printout, with toolbar buttons for page navigation, zoom, help and printing.
' PrintDocument1_PrintPage draws one page per call. Each page has a header band, a column header
' and 31 bordered row slots filled from the grid, and the total line goes in the slot after the
' last row. Page progress lives in the form fields pageCount and pageTotal. BeginPrint and the
' final page reset them to 0, so each preview or print pass starts from the first row. nNrOfPages
' is set when the first page is rendered and bounds the next and last buttons.
Imports System.Drawing.Printing

Public Class frmRaportChitanteEmiseTip
    ''' <summary>
    ''' Zero-based index of the page PrintPage draws next; it advances after each full page and
    ''' returns to 0 when a pass ends.
    ''' </summary>
    Dim pageCount As Integer
    ''' <summary>
    ''' Page count of the current pass; 0 tells PrintPage to compute it on its next call.
    ''' </summary>
    Dim pageTotal As Integer
    ''' <summary>
    ''' Zero-based page shown in the preview; the status bar shows it plus one.
    ''' </summary>
    Dim DisplayPage As Integer
    ''' <summary>
    ''' Copy of pageTotal that survives the end-of-pass reset so the navigation buttons still know
    ''' the last page; it stays 0 until a page has been rendered.
    ''' </summary>
    Dim nNrOfPages As Integer
    ''' <summary>
    ''' Index of the last row slot on a page: PrintPage fills slots 0 through linesPerPage, so 30
    ''' gives 31 rows.
    ''' </summary>
    Dim linesPerPage As Integer
    ''' <summary>
    ''' Grid belonging to the report form, read on every page, so its rows must not change while a
    ''' pass runs.
    ''' </summary>
    Dim dbGridView As DataGridView

    Private Sub frmRaportChitanteEmiseTip_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Me.Dispose()
    End Sub

    Private Sub frmRaportChitanteEmiseTip_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The grid comes from the frmRaportChitanteEmise form instance, so that form must hold its
        ' data before this one loads.
        dbGridView = frmRaportChitanteEmise.DataGridView1

        PrintPreviewControl1.Zoom = 1
        ToolStripStatusLabel3.Text = "Zoom: " & 100 & "%"

        ToolStripStatusLabel1.Text = "Pagina curentă: " & "1"
        ' DocumentName gets the page count at 31 rows a page plus the totals, so 62 rows give "3".
        PrintDocument1.DocumentName = CStr(CInt(System.Math.Ceiling((dbGridView.Rows.Count + 1) / 31)))
    End Sub

    Private Sub frmRaportChitanteEmiseTip_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        ' Each of the three status labels gets 205/640 of the form width, e.g. an 800-wide form
        ' gives 256.25, stored as 256.
        ToolStripStatusLabel1.Width = Me.Width * 205 / 640
        ToolStripStatusLabel2.Width = Me.Width * 205 / 640
        ToolStripStatusLabel3.Width = Me.Width * 205 / 640
    End Sub

    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        ' StartPage is zero-based, so 0 is the first page.
        PrintPreviewControl1.StartPage = 0
        DisplayPage = 0
        ToolStripStatusLabel1.Text = "Pagina curentă: " & "1"
    End Sub

    Private Sub ToolStripButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton3.Click
        ' Stopping at page 0 keeps StartPage from going negative.
        If DisplayPage <> 0 Then
            DisplayPage -= 1
            PrintPreviewControl1.StartPage = DisplayPage
            ToolStripStatusLabel1.Text = "Pagina curentă: " & DisplayPage + 1
        End If
    End Sub

    Private Sub ToolStripButton4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton4.Click
        ' nNrOfPages is 0 until PrintPage has run, so this does nothing before the first render;
        ' with 3 pages DisplayPage stops at 2.
        If DisplayPage < nNrOfPages - 1 Then
            DisplayPage += 1
            PrintPreviewControl1.StartPage = DisplayPage
            ToolStripStatusLabel1.Text = "Pagina curentă: " & DisplayPage + 1
        End If
    End Sub

    Private Sub ToolStripButton5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton5.Click
        ' Max keeps the index at 0 rather than -1 when no pages have been counted yet.
        PrintPreviewControl1.StartPage = Math.Max(nNrOfPages - 1, 0)
        DisplayPage = Math.Max(nNrOfPages - 1, 0)
        ToolStripStatusLabel1.Text = "Pagina curentă: " & DisplayPage + 1
    End Sub

    Private Sub LătimeaPaginiiToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LătimeaPaginiiToolStripMenuItem.Click
        PrintPreviewControl1.AutoZoom = True
        ToolStripStatusLabel3.Text = "Zoom: Auto"
    End Sub

    Private Sub ToolStripMenuItem6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem6.Click
        ' Zoom is a scale factor, so 4 shows the page at 400%.
        PrintPreviewControl1.Zoom = 4
        ToolStripStatusLabel3.Text = "Zoom: " & 400 & "%"
    End Sub

    Private Sub ToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem2.Click
        PrintPreviewControl1.Zoom = 2
        ToolStripStatusLabel3.Text = "Zoom: " & 200 & "%"
    End Sub

    Private Sub ToolStripMenuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem3.Click
        PrintPreviewControl1.Zoom = 1
        ToolStripStatusLabel3.Text = "Zoom: " & 100 & "%"
    End Sub

    Private Sub ToolStripMenuItem4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem4.Click
        PrintPreviewControl1.Zoom = 0.5
        ToolStripStatusLabel3.Text = "Zoom: " & 50 & "%"
    End Sub

    Private Sub ToolStripMenuItem5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem5.Click
        PrintPreviewControl1.Zoom = 0.25
        ToolStripStatusLabel3.Text = "Zoom: " & 25 & "%"
    End Sub

    Private Sub ToolStripButton6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton6.Click
        Help.ShowHelp(Me, "ixmeLia.chm", HelpNavigator.Topic, "Prezentare.htm")
    End Sub

    Private Sub ToolStripButton7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton7.Click
        Me.Close()
    End Sub

    Private Sub PrintDocument1_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument1.PrintPage
        Dim leftMargin As Single = 35 ' left margin
        Dim topMargin As Single = 35 ' top margin
        Dim cellValue As String = ""
        Dim yPos As Integer ' top Position
        Dim j As Integer
        Dim k As Integer = 1

        'just pick some fonts 
        Dim font16 As New Font("Arial", 14, FontStyle.Bold, GraphicsUnit.Point)
        Dim font11 As New Font("Arial", 11, FontStyle.Bold, GraphicsUnit.Point)
        Dim fontTmp As New Font("Arial", 10, FontStyle.Regular, GraphicsUnit.Point)
        Dim font10 As New Font("Arial", 9, FontStyle.Regular, GraphicsUnit.Point)
        Dim font10bold As New Font("Arial", 9, FontStyle.Bold, GraphicsUnit.Point)

        'define the rectangle used as a boundary
        Dim rect As RectangleF

        'compute the number of pages
        If pageTotal = 0 Then

            ' The loops run from 0 to this value, giving 31 slots a page; the pageTotal formula,
            ' the row index pageCount * 31 and the estimate in Load all depend on it.
            linesPerPage = 30

            ' This runs only while pageTotal is 0, that is, at the start of a pass. Each page holds
            ' linesPerPage + 1 rows and the total takes the slot after the last row, so 61 rows
            ' give 2 and 62 rows give 3.
            pageTotal = dbGridView.Rows.Count \ (linesPerPage + 1) + 1
            ' pageTotal is cleared at the end of the pass, so this copy is what the navigation
            ' buttons use afterwards.
            nNrOfPages = pageTotal
            ToolStripStatusLabel2.Text = "Număr de pagini: " & pageTotal
        End If

        'firms name
        rect = New RectangleF(leftMargin, topMargin, 275, 60)
        ' the formating properties
        Dim sf As New StringFormat(StringFormatFlags.NoClip)

        Dim oIni As New AppSettings(AppSettings.Config.PrivateFile)

        sf.Alignment = StringAlignment.Center
        sf.HotkeyPrefix = Drawing.Text.HotkeyPrefix.None
        Dim firmName As String
        ' In demo mode the name comes from InfoFirma with " DEMO" appended; otherwise the global
        ' sDenumireFirma is used.
        If (bDemoVersion) Then
            firmName = InfoFirma.Get_InfoFirma("Denumire") & " DEMO"
        Else
            firmName = sDenumireFirma
        End If
        e.Graphics.DrawString(firmName, font11, Brushes.Black, rect, sf)
        ' The header band has the firm box at x 0–275, the shaded title box at 275–550 and the
        ' page-number box at 550–750, all 60 high from y 35.
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rect))

        'title background
        rect = New RectangleF(leftMargin + 275, topMargin, 275, 60)
        e.Graphics.FillRectangle(Brushes.LightGray, Rectangle.Truncate(rect))
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rect))

        'the title
        rect = New RectangleF(leftMargin + 275, topMargin + 5, 275, 55)
        ' The title is the caption of the report form.
        e.Graphics.DrawString(frmRaportChitanteEmise.Text, font16, Brushes.Black, rect, sf)

        'page number
        rect = New RectangleF(leftMargin + 550, topMargin, 200, 60)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rect))
        rect = New RectangleF(leftMargin + 550, topMargin + 25, 200, 20)
        ' pageCount is zero-based, so the first page reads "Pagina 1 din N".
        e.Graphics.DrawString("Pagina " & pageCount + 1 & " din " & pageTotal, fontTmp, Brushes.Black, rect, sf)


        'draws the items header
        rect = New RectangleF(leftMargin, topMargin + 60, 750, 30)
        ' The column header row sits at y 95. Widths 100, 100, 80, 150, 120, 100 and 100 add to
        ' 750, the header band width, and each column's x is the sum of the widths before it.
        e.Graphics.FillRectangle(Brushes.LightGray, Rectangle.Truncate(rect))
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rect))


        'Seria
        rect = New RectangleF(leftMargin, topMargin + 60, 100, 30)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rect))
        e.Graphics.DrawString("Serie", fontTmp, Brushes.Black, rect, sf)


        'Numar
        rect = New RectangleF(leftMargin + 100, topMargin + 60, 100, 30)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rect))
        e.Graphics.DrawString("Număr", fontTmp, Brushes.Black, rect, sf)

        'Data'
        rect = New RectangleF(leftMargin + 200, topMargin + 60, 80, 30)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rect))
        e.Graphics.DrawString("Data", fontTmp, Brushes.Black, rect, sf)

        'Cumparator'
        rect = New RectangleF(leftMargin + 200 + 80, topMargin + 60, 150, 30)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rect))
        e.Graphics.DrawString("Cumpărător", fontTmp, Brushes.Black, rect, sf)

        'Nr ordine registru comert'
        rect = New RectangleF(leftMargin + 200 + 80 + 150, topMargin + 60, 120, 30)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rect))
        e.Graphics.DrawString("Nr. ordine Reg. Com.", fontTmp, Brushes.Black, rect, sf)

        'CIF/CNP'
        rect = New RectangleF(leftMargin + 200 + 80 + 150 + 120, topMargin + 60, 100, 30)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rect))
        e.Graphics.DrawString("CIF / CNP", fontTmp, Brushes.Black, rect, sf)

        'Total'
        rect = New RectangleF(leftMargin + 200 + 80 + 150 + 120 + 100, topMargin + 60, 100, 30)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rect))
        e.Graphics.DrawString("Total", fontTmp, Brushes.Black, rect, sf)

        ' Borders for all 31 slots are drawn before any text, so a last page keeps the full grid
        ' where rows run out. yPos is 125 + 30j, so slot 30 starts at 1025.
        For j = 0 To linesPerPage
            yPos = topMargin + (j * 30) + 90
            'draws the items
            rect = New RectangleF(leftMargin, yPos, 750, 30)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rect))

            'Serie'
            rect = New RectangleF(leftMargin, yPos, 100, 30)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rect))

            'Numar'
            rect = New RectangleF(leftMargin + 100, yPos, 100, 30)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rect))

            'Data'
            rect = New RectangleF(leftMargin + 200, yPos, 80, 30)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rect))

            'Cumparator'
            rect = New RectangleF(leftMargin + 200 + 80, yPos, 150, 30)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rect))

            'Nr ordine registru comert'
            rect = New RectangleF(leftMargin + 200 + 80 + 150, yPos, 120, 30)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rect))

            'CIF/CNP'
            rect = New RectangleF(leftMargin + 200 + 80 + 150 + 120, yPos, 100, 30)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rect))

            'Total'
            rect = New RectangleF(leftMargin + 200 + 80 + 150 + 120 + 100, yPos, 100, 30)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rect))

        Next j
        ' With k still 1, this holds only when the page begins right after the last row, i.e.
        ' pageCount * 31 equals the row count. With 62 rows, page index 2 gives 62 = 62, so that
        ' page holds only the total in slot 0; an empty grid also lands here on page 0.
        If pageCount * (linesPerPage + 1) + k = dbGridView.Rows.Count + 1 Then
            'if at the end we dont want to print more'
            yPos = topMargin + 90
            'draws the items
            rect = New RectangleF(leftMargin + 550, yPos, 100, 30)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rect))
            ' The label sits in the CIF/CNP column (offset 550) and the amount in the Total column
            ' (offset 650).
            e.Graphics.DrawString("Total:", font10bold, Brushes.Black, rect, sf)

            rect = New RectangleF(leftMargin + 650, yPos, 100, 30)
            ' The amount is copied as text from the report form's status label, not summed from
            ' the rows.
            e.Graphics.DrawString(frmRaportChitanteEmise.ToolStripStatusLabel2.Text, font10bold, Brushes.Black, rect, sf)

            ' Clearing both counters ends the pass, so the next preview or print starts at row 0
            ' and recomputes pageTotal.
            pageCount = 0
            pageTotal = 0
            k = 1
            e.HasMorePages = False
        Else

            yPos = topMargin + 90
            'Serie'
            rect = New RectangleF(leftMargin, yPos, 100, 30)
            ' Slot 0 holds row pageCount * 31, e.g. row 31 on the second page; cells are read by
            ' index 0 to 6, so the grid needs at least seven columns.
            cellValue = dbGridView.Rows(pageCount * (linesPerPage + 1)).Cells(0).Value.ToString()
            e.Graphics.DrawString(cellValue, font10, Brushes.Black, rect, sf)

            'Numar'
            rect = New RectangleF(leftMargin + 100, yPos, 100, 30)

            cellValue = dbGridView.Rows(pageCount * (linesPerPage + 1)).Cells(1).Value.ToString()
            e.Graphics.DrawString(cellValue, font10, Brushes.Black, rect, sf)

            'Data'
            rect = New RectangleF(leftMargin + 200, yPos, 80, 30)
            cellValue = dbGridView.Rows(pageCount * (linesPerPage + 1)).Cells(2).Value.ToString()
            e.Graphics.DrawString(cellValue, font10, Brushes.Black, rect, sf)

            'Cumparator'
            rect = New RectangleF(leftMargin + 200 + 80, yPos, 150, 30)
            cellValue = dbGridView.Rows(pageCount * (linesPerPage + 1)).Cells(3).Value.ToString()
            e.Graphics.DrawString(cellValue, font10, Brushes.Black, rect, sf)

            'Nr ordine registru comert'
            rect = New RectangleF(leftMargin + 200 + 80 + 150, yPos, 120, 30)
            cellValue = dbGridView.Rows(pageCount * (linesPerPage + 1)).Cells(4).Value.ToString()
            e.Graphics.DrawString(cellValue, font10, Brushes.Black, rect, sf)

            'CIF/CNP'
            rect = New RectangleF(leftMargin + 200 + 80 + 150 + 120, yPos, 100, 30)
            cellValue = dbGridView.Rows(pageCount * (linesPerPage + 1)).Cells(5).Value.ToString()
            e.Graphics.DrawString(cellValue, font10, Brushes.Black, rect, sf)

            'Total'
            rect = New RectangleF(leftMargin + 200 + 80 + 150 + 120 + 100, yPos, 100, 30)
            cellValue = dbGridView.Rows(pageCount * (linesPerPage + 1)).Cells(6).Value.ToString()
            e.Graphics.DrawString(cellValue, font10, Brushes.Black, rect, sf)


            ' Slot k holds row pageCount * 31 + k.
            For k = 1 To linesPerPage

                ' Once the index reaches the row count no rows are left, so the total takes this
                ' slot and the pass ends. With 40 rows, page 1 prints rows 31 to 39 in slots 0 to
                ' 8 and puts the total in slot 9.
                If pageCount * (linesPerPage + 1) + k = dbGridView.Rows.Count Then
                    yPos = topMargin + (k * 30) + 90
                    'draws the items
                    rect = New RectangleF(leftMargin + 550, yPos, 100, 30)
                    e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rect))
                    e.Graphics.DrawString("Total:", font10bold, Brushes.Black, rect, sf)

                    rect = New RectangleF(leftMargin + 650, yPos, 100, 30)
                    e.Graphics.DrawString(frmRaportChitanteEmise.ToolStripStatusLabel2.Text, font10bold, Brushes.Black, rect, sf)

                    pageCount = 0
                    pageTotal = 0
                    k = 1
                    e.HasMorePages = False
                    ' Exit Sub skips the DisposeAll call at the end of the method, so it is made
                    ' here too.
                    DisposeAll(font16, font11, fontTmp, font10, font10bold, sf)
                    Exit Sub
                End If

                yPos = topMargin + (k * 30) + 90

                'Serie'
                rect = New RectangleF(leftMargin, yPos, 100, 30)


                cellValue = dbGridView.Rows(pageCount * (linesPerPage + 1) + k).Cells(0).Value.ToString()

                e.Graphics.DrawString(cellValue, font10, Brushes.Black, rect, sf)

                'Numar'
                rect = New RectangleF(leftMargin + 100, yPos, 100, 30)

                cellValue = dbGridView.Rows(pageCount * (linesPerPage + 1) + k).Cells(1).Value.ToString()

                e.Graphics.DrawString(cellValue, font10, Brushes.Black, rect, sf)

                'Data'
                rect = New RectangleF(leftMargin + 200, yPos, 80, 30)


                cellValue = dbGridView.Rows(pageCount * (linesPerPage + 1) + k).Cells(2).Value.ToString()

                e.Graphics.DrawString(cellValue, font10, Brushes.Black, rect, sf)

                'Cumparator'
                rect = New RectangleF(leftMargin + 200 + 80, yPos, 150, 30)

                cellValue = dbGridView.Rows(pageCount * (linesPerPage + 1) + k).Cells(3).Value.ToString()

                e.Graphics.DrawString(cellValue, font10, Brushes.Black, rect, sf)

                'Nr ordine registru comert'
                rect = New RectangleF(leftMargin + 200 + 80 + 150, yPos, 120, 30)

                cellValue = dbGridView.Rows(pageCount * (linesPerPage + 1) + k).Cells(4).Value.ToString()

                e.Graphics.DrawString(cellValue, font10, Brushes.Black, rect, sf)

                'CIF/CNP'
                rect = New RectangleF(leftMargin + 200 + 80 + 150 + 120, yPos, 100, 30)

                cellValue = dbGridView.Rows(pageCount * (linesPerPage + 1) + k).Cells(5).Value.ToString()

                e.Graphics.DrawString(cellValue, font10, Brushes.Black, rect, sf)

                'Total'
                rect = New RectangleF(leftMargin + 200 + 80 + 150 + 120 + 100, yPos, 100, 30)

                cellValue = dbGridView.Rows(pageCount * (linesPerPage + 1) + k).Cells(6).Value.ToString()

                e.Graphics.DrawString(cellValue, font10, Brushes.Black, rect, sf)

            Next k
            'next page if it is the case
            pageCount += 1

            ' The pass stops once pageCount reaches pageTotal.
            If pageCount < pageTotal Then
                e.HasMorePages = True
            Else
                pageCount = 0
                pageTotal = 0
                k = 1
                e.HasMorePages = False
            End If
        End If
        ' The fonts and string format are created anew for each page and handed to DisposeAll on
        ' both exit paths.
        DisposeAll(font16, font11, fontTmp, font10, font10bold, sf)
    End Sub

    Private Sub PrintDocument1_BeginPrint(ByVal sender As System.Object, ByVal e As System.Drawing.Printing.PrintEventArgs) Handles PrintDocument1.BeginPrint
        ' Both counters are cleared so every print or preview pass starts at the first page, even
        ' if an earlier pass stopped before its last page.
        pageCount = 0
        pageTotal = 0
    End Sub

    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        ' PrintPage always starts at the first row and ignores page ranges, so the dialog offers
        ' only the whole document.
        PrintDialog1.AllowPrintToFile = False
        PrintDialog1.AllowSelection = False
        PrintDialog1.AllowSomePages = False
        PrintDialog1.Document = PrintDocument1

        If PrintDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            ' The printer chosen in the dialog is copied onto the document before printing.
            PrintDocument1.PrinterSettings = PrintDialog1.PrinterSettings
            ' previzualizarea (in Mono) lasa documentul legat de controlerul ei; tiparirea trebuie sa mearga la imprimanta
            PrintDocument1.PrintController = New ControlerTiparire()
            PrintDocument1.Print()
        End If
    End Sub
End Class
