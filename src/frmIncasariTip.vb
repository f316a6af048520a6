' Shows a landscape print preview of the payment rows in a grid on frmMain, paginated at 15 rows
' per page, and can send the same pages to a printer. PrintDocument1_PrintPage draws each page: a
' header with the company name, an invoice title taken from the cells selected in
' frmMain.DataGridView5, and the page number, then a fixed 15-row table filled from the grid. Page
' state lives in class fields that persist between PrintPage calls. The page count is worked out
' on the first page of each rendering pass, and the state is reset on the last page so the next
' pass starts again at page 1. The toolbar handlers move the preview between pages within the page
' count saved by the last pass, set the zoom, print, open help or close the form.
Imports ixmeLia.AppSettings

Public Class frmIncasariTip
    ''' <summary>
    ''' pageCount is the 0-based page being drawn and pageTotal the page count for the current pass;
    ''' pageTotal = 0 makes the next PrintPage call recompute it. nNrOfPages keeps that count after
    ''' pageTotal is reset, for the navigation buttons. DisplayPage is the 0-based page shown in the
    ''' preview, and the status label shows it plus 1.
    ''' </summary>
    Dim pageCount As Integer, pageTotal As Integer, DisplayPage As Integer, nNrOfPages As Integer, linesPerPage As Integer
    ''' <summary>
    ''' The grid whose rows are printed; every row read in PrintPage comes from this reference.
    ''' </summary>
    Private dbGridView As DataGridView

    Private Sub frmIncasariTip_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' The form is disposed as soon as it starts closing, so it is not reused after being
        ' closed.
        Me.Dispose()
    End Sub

    Private Sub frmIncasariTip_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The report reads the main form's grid rows directly, at render time, so the rows must be
        ' loaded before the preview draws.
        dbGridView = frmMain.DataGridView14
        ' Setting Zoom turns AutoZoom off, which keeps the preview at 100% to match the status
        ' label.
        PrintPreviewControl1.Zoom = 1
        ToolStripStatusLabel3.Text = "Zoom: 100%"
        ' The label is 1-based, while DisplayPage and StartPage are 0-based.
        ToolStripStatusLabel1.Text = "Pagina curentă: " & 1

        ' The table is 1000 units wide plus a 35 margin; in printer page units (hundredths of an
        ' inch) that is wider than a portrait sheet, so the page is turned sideways.
        PrintDocument1.DefaultPageSettings.Landscape = True

        ' The document name is the row count divided by 15, rounded up. For example, 25 rows give
        ' "2".
        PrintDocument1.DocumentName = CStr(CInt(Math.Ceiling(dbGridView.Rows.Count / 15)))
    End Sub

    Private Sub frmIncasariTip_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        'side bar status autsizing
        ToolStripStatusLabel1.Width = Me.Width * 205 / 640
        ToolStripStatusLabel2.Width = Me.Width * 205 / 640
        ToolStripStatusLabel3.Width = Me.Width * 205 / 640
    End Sub

    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        ' Printing to file, selection and page ranges are turned off because PrintPage always
        ' starts from page 1 and runs through to the last page.
        PrintDialog1.AllowPrintToFile = False
        PrintDialog1.AllowSelection = False
        PrintDialog1.AllowSomePages = False
        PrintDialog1.Document = PrintDocument1
        If PrintDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then

            PrintDocument1.PrinterSettings = PrintDialog1.PrinterSettings
            ' Landscape is set again because the document's default page settings follow the newly
            ' assigned printer settings.
            PrintDocument1.DefaultPageSettings.Landscape = True
            ' Mono's preview control leaves its own controller on the document, so printing goes
            ' through a standard one and the document is handed back to the preview afterwards.
            PrintDocument1.PrintController = New ControlerTiparire()
            PrintDocument1.Print()
            PrintPreviewControl1.Document = PrintDocument1

        End If
    End Sub

    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        ' Jumps to the first page; unlike Previous and Next, this needs no bounds check.
        PrintPreviewControl1.StartPage = 0
        DisplayPage = 0
        ToolStripStatusLabel1.Text = "Pagina curentă: " & 1
    End Sub

    Private Sub ToolStripButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton3.Click
        ' Stops at page 0, so Previous on the first page does nothing.
        If DisplayPage <> 0 Then
            DisplayPage = DisplayPage - 1
            PrintPreviewControl1.StartPage = DisplayPage
            ToolStripStatusLabel1.Text = "Pagina curentă: " & DisplayPage + 1
        End If
    End Sub

    Private Sub ToolStripButton4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton4.Click
        ' nNrOfPages is 0 until the preview has rendered once, so Next does nothing before that.
        ' With 3 pages it stops at DisplayPage 2.
        If DisplayPage < (nNrOfPages - 1) Then
            DisplayPage = DisplayPage + 1
            PrintPreviewControl1.StartPage = DisplayPage
            ToolStripStatusLabel1.Text = "Pagina curentă: " & DisplayPage + 1
        End If
    End Sub

    Private Sub ToolStripButton5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton5.Click
        ' With no computed pages the button does nothing; with 3 pages it shows StartPage 2, and
        ' the label reads 3.
        If nNrOfPages > 0 Then
            PrintPreviewControl1.StartPage = nNrOfPages - 1
            DisplayPage = nNrOfPages - 1
            ToolStripStatusLabel1.Text = "Pagina curentă: " & DisplayPage + 1
        End If
    End Sub

    Private Sub LătimeaPaginiiToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LătimeaPaginiiToolStripMenuItem.Click
        'width page autoresize
        PrintPreviewControl1.AutoZoom = True
        ToolStripStatusLabel3.Text = "Zoom: Auto"
    End Sub

    Private Sub ToolStripMenuItem6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem6.Click
        'zoom400%
        PrintPreviewControl1.Zoom = 4
        ToolStripStatusLabel3.Text = "Zoom: 400%"
    End Sub

    Private Sub ToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem2.Click
        'zoom 200%
        PrintPreviewControl1.Zoom = 2
        ToolStripStatusLabel3.Text = "Zoom: 200%"
    End Sub

    Private Sub ToolStripMenuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem3.Click
        'zoom 100%
        PrintPreviewControl1.Zoom = 1
        ToolStripStatusLabel3.Text = "Zoom: 100%"
    End Sub

    Private Sub ToolStripMenuItem4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem4.Click
        'zoom 50%
        PrintPreviewControl1.Zoom = 0.5
        ToolStripStatusLabel3.Text = "Zoom: 50%"
    End Sub

    Private Sub ToolStripMenuItem5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem5.Click
        'zoom 25%
        PrintPreviewControl1.Zoom = 0.25
        ToolStripStatusLabel3.Text = "Zoom: 25%"
    End Sub

    Private Sub ToolStripButton6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton6.Click
        'help access
        Help.ShowHelp(Me, "ixmeLia.chm", HelpNavigator.Topic, "Prezentare.htm")
    End Sub

    Private Sub ToolStripButton7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton7.Click
        ' Closing raises FormClosing, which disposes the form.
        Me.Close()
    End Sub
    ''' <summary>
    ''' Runs once per page of a pass, for both the preview and the printer. It draws the header and
    ''' the empty grid first, then fills rows from index pageCount * 15 onward, and sets
    ''' HasMorePages from pageCount and pageTotal.
    ''' </summary>
    Private Sub PrintDocument1_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument1.PrintPage

        ' All coordinates below are in the page's default units, offset from these margins.
        Dim leftMargin As Single = 35
        Dim topMargin As Single = 35
        Dim topMarginLine As Integer
        Dim elementValue As String = ""

        ' Row offset within the page: row 0 is drawn before the While loop, and rows 1 to 14 are
        ' drawn inside it.
        Dim iX As Integer = 1

        ' These fonts and textFormat are created for each page and disposed either on the early
        ' exit or at the end of the method.
        Dim baseFont0 As New Font("Arial", 14, FontStyle.Bold, GraphicsUnit.Point)
        Dim baseFont1 As New Font("Arial", 11, FontStyle.Bold, GraphicsUnit.Point)
        Dim baseFont2 As New Font("Arial", 10, FontStyle.Regular, GraphicsUnit.Point)
        Dim baseFont3 As New Font("Arial", 9, FontStyle.Regular, GraphicsUnit.Point)


        ' Calculate the number of pages.  
        If pageTotal = 0 Then
            ' Each page holds linesPerPage + 1 = 15 data rows: one drawn before the While loop and
            ' iX = 1 to 14 inside it. The page count divides by the same 15.
            linesPerPage = 14
            ' This is computed only once per pass, when pageTotal is 0. For example, 30 rows give
            ' Ceiling(30 / 15) = 2. With no rows it gives 0.
            pageTotal = Math.Ceiling(dbGridView.Rows.Count / (linesPerPage + 1))
            nNrOfPages = pageTotal
            ToolStripStatusLabel2.Text = "Număr de pagini: " & pageTotal
        End If

        ' comp is reused as the box for each piece of text or border. The header spans x 0–275 for
        ' the company, 275–800 for the title and 800–1000 for the page box, the same 1000 width as
        ' the table.
        Dim comp As New RectangleF(leftMargin, topMargin, 275, 40)
        Dim textFormat As New StringFormat(StringFormatFlags.NoClip)
        Dim appSetInvPrint As New AppSettings(Config.PrivateFile)

        textFormat.Alignment = StringAlignment.Center 'Aligns the text to the center.
        ' With no hotkey prefix, an "&" in the company name or the data prints as is instead of
        ' underlining the next character.
        textFormat.HotkeyPrefix = System.Drawing.Text.HotkeyPrefix.None

        'nume firma
        e.Graphics.DrawString(InfoFirma.Get_InfoFirma("Denumire"), baseFont1, Brushes.Black, comp, textFormat)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(comp))

        'titlu factura
        comp = New RectangleF(leftMargin + 275, topMargin, 525, 40)
        ' The box is filled before its border is drawn, so the fill does not cover the outline.
        e.Graphics.FillRectangle(Brushes.LightGray, Rectangle.Truncate(comp))
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(comp))

        comp = New RectangleF(leftMargin + 275, topMargin + 5, 525, 20)
        ' The title uses cell 1 as the number, cell 2 as a date in dd.MM.yyyy form and cell 0 as
        ' the series, all from SelectedCells. At least three cells must be selected in that grid,
        ' in that order.
        e.Graphics.DrawString("Încasări factura nr. " & frmMain.DataGridView5.SelectedCells(1).Value.ToString _
                              & "/" & Format(frmMain.DataGridView5.SelectedCells(2).Value, "dd.MM.yyyy") _
                              & " seria " & frmMain.DataGridView5.SelectedCells(0).Value.ToString, baseFont0, Brushes.Black, comp, textFormat)

        'pagini
        comp = New RectangleF(leftMargin + 800, topMargin, 200, 40)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(comp))

        comp = New RectangleF(leftMargin + 800, topMargin + 10, 200, 20)
        ' pageCount is 0-based, hence the +1 for the page shown.
        e.Graphics.DrawString("Pagina " & pageCount + 1 & " din " & pageTotal, baseFont2, Brushes.Black, comp, textFormat)

        '************** TABEL TOP
        '
        comp = New RectangleF(leftMargin, topMargin + 40, 1000, 45)
        e.Graphics.FillRectangle(Brushes.LightGray, Rectangle.Truncate(comp))
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(comp))

        ' The column edges are x = 0, 170, 260, 350, 440, 530, 620, 710 and 800, with widths 170,
        ' seven of 90 and 200, which sum to 1000. Each label box starts 5 lower and is 30 high, to
        ' leave padding inside the cell.
        comp = New RectangleF(leftMargin, topMargin + 40, 170, 45)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(comp))
        comp = New RectangleF(leftMargin, topMargin + 45, 170, 30)
        e.Graphics.DrawString("Tip încasare", baseFont2, Brushes.Black, comp, textFormat)

        comp = New RectangleF(leftMargin + 170, topMargin + 40, 90, 45)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(comp))
        comp = New RectangleF(leftMargin + 170, topMargin + 45, 90, 30)
        e.Graphics.DrawString("Număr document", baseFont2, Brushes.Black, comp, textFormat)

        comp = New RectangleF(leftMargin + 260, topMargin + 40, 90, 45)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(comp))
        comp = New RectangleF(leftMargin + 260, topMargin + 45, 90, 30)
        e.Graphics.DrawString("Serie document", baseFont2, Brushes.Black, comp, textFormat)

        comp = New RectangleF(leftMargin + 350, topMargin + 40, 90, 45)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(comp))
        comp = New RectangleF(leftMargin + 350, topMargin + 45, 90, 30)
        e.Graphics.DrawString("Dată document", baseFont2, Brushes.Black, comp, textFormat)

        comp = New RectangleF(leftMargin + 440, topMargin + 40, 90, 45)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(comp))
        comp = New RectangleF(leftMargin + 440, topMargin + 45, 90, 30)
        e.Graphics.DrawString("Valoare", baseFont2, Brushes.Black, comp, textFormat)

        comp = New RectangleF(leftMargin + 530, topMargin + 40, 90, 45)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(comp))
        comp = New RectangleF(leftMargin + 530, topMargin + 45, 90, 30)
        e.Graphics.DrawString("Monedă", baseFont2, Brushes.Black, comp, textFormat)

        comp = New RectangleF(leftMargin + 620, topMargin + 40, 90, 45)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(comp))
        comp = New RectangleF(leftMargin + 620, topMargin + 45, 90, 30)
        e.Graphics.DrawString("Echivalenţă LEI", baseFont2, Brushes.Black, comp, textFormat)

        comp = New RectangleF(leftMargin + 710, topMargin + 40, 90, 45)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(comp))
        comp = New RectangleF(leftMargin + 710, topMargin + 45, 90, 30)
        e.Graphics.DrawString("Total (LEI)", baseFont2, Brushes.Black, comp, textFormat)

        comp = New RectangleF(leftMargin + 800, topMargin + 40, 200, 45)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(comp))

        comp = New RectangleF(leftMargin + 800, topMargin + 45, 200, 30)
        e.Graphics.DrawString("Observaţii", baseFont2, Brushes.Black, comp, textFormat)

        ' The 15 empty row outlines are drawn on every page, whatever the data, so a short last
        ' page still shows the full table. Row i has its top at 35 + 85 + i * 45; for example, row
        ' 14 starts at 750 and ends at 795.
        For i_end As Integer = 0 To linesPerPage
            topMarginLine = topMargin + i_end * 45 + 85
            comp = New RectangleF(leftMargin, topMarginLine, 1000, 45)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(comp))

            comp = New RectangleF(leftMargin, topMarginLine, 170, 45)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(comp))

            comp = New RectangleF(leftMargin + 170, topMarginLine, 90, 45)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(comp))

            comp = New RectangleF(leftMargin + 260, topMarginLine, 90, 45)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(comp))

            comp = New RectangleF(leftMargin + 350, topMarginLine, 90, 45)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(comp))

            comp = New RectangleF(leftMargin + 440, topMarginLine, 90, 45)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(comp))

            comp = New RectangleF(leftMargin + 530, topMarginLine, 90, 45)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(comp))

            comp = New RectangleF(leftMargin + 620, topMarginLine, 90, 45)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(comp))

            comp = New RectangleF(leftMargin + 710, topMarginLine, 90, 45)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(comp))

            comp = New RectangleF(leftMargin + 800, topMarginLine, 200, 45)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(comp))
        Next
        '**************SFIRSIT AFISARE SABLOANE TABEL***************

        'completare date

        If pageCount * (linesPerPage + 1) + iX = dbGridView.Rows.Count + 1 Then
            pageCount = 0
            pageTotal = 0
            iX = 1
            e.HasMorePages = False
        Else
            ' The first row of this page, at grid index pageCount * 15, goes into the first table
            ' row.
            topMarginLine = topMargin + 85
            'afisare tip factura
            comp = New RectangleF(leftMargin, topMarginLine, 170, 45)
            ' Cells 0 to 8 of each row fill the nine columns from left to right, centred by
            ' textFormat.
            elementValue = dbGridView.Rows(pageCount * (linesPerPage + 1)).Cells(0).Value.ToString
            e.Graphics.DrawString(elementValue, baseFont3, Brushes.Black, comp, textFormat)

            'afisare serie
            comp = New RectangleF(leftMargin + 170, topMarginLine, 90, 45)
            elementValue = dbGridView.Rows(pageCount * (linesPerPage + 1)).Cells(1).Value.ToString
            e.Graphics.DrawString(elementValue, baseFont3, Brushes.Black, comp, textFormat)

            'afisare număr document
            comp = New RectangleF(leftMargin + 260, topMarginLine, 90, 45)
            elementValue = dbGridView.Rows(pageCount * (linesPerPage + 1)).Cells(2).Value.ToString
            e.Graphics.DrawString(elementValue, baseFont3, Brushes.Black, comp, textFormat)

            'afisare data document
            comp = New RectangleF(leftMargin + 350, topMarginLine, 90, 45)
            ' Cell 3 is passed through Format, so date values print as dd.MM.yyyy.
            elementValue = Format(dbGridView.Rows(pageCount * (linesPerPage + 1)).Cells(3).Value, "dd.MM.yyyy")
            e.Graphics.DrawString(elementValue, baseFont3, Brushes.Black, comp, textFormat)

            'afisare valoare
            comp = New RectangleF(leftMargin + 440, topMarginLine, 90, 45)
            elementValue = dbGridView.Rows(pageCount * (linesPerPage + 1)).Cells(4).Value.ToString
            e.Graphics.DrawString(elementValue, baseFont3, Brushes.Black, comp, textFormat)

            'afisare moneda
            comp = New RectangleF(leftMargin + 530, topMarginLine, 90, 45)
            elementValue = dbGridView.Rows(pageCount * (linesPerPage + 1)).Cells(5).Value.ToString
            e.Graphics.DrawString(elementValue, baseFont3, Brushes.Black, comp, textFormat)

            'afisare echivalenta LEI
            comp = New RectangleF(leftMargin + 620, topMarginLine, 90, 45)
            elementValue = dbGridView.Rows(pageCount * (linesPerPage + 1)).Cells(6).Value.ToString
            e.Graphics.DrawString(elementValue, baseFont3, Brushes.Black, comp, textFormat)

            'afisare total LEI
            comp = New RectangleF(leftMargin + 710, topMarginLine, 90, 45)
            elementValue = dbGridView.Rows(pageCount * (linesPerPage + 1)).Cells(7).Value.ToString
            e.Graphics.DrawString(elementValue, baseFont3, Brushes.Black, comp, textFormat)

            'afisare observaţii
            comp = New RectangleF(leftMargin + 800, topMarginLine, 200, 45)
            elementValue = dbGridView.Rows(pageCount * (linesPerPage + 1)).Cells(8).Value.ToString
            e.Graphics.DrawString(elementValue, baseFont3, Brushes.Black, comp, textFormat)
            '-----------------------------SFIRSIT document---------------------------
            While iX <= linesPerPage 'atata timp cat nr randuri de afisat nu a fost atins
                '-------------------LINIE = produs factura------------------------------

                If (pageCount * (linesPerPage + 1) + iX = dbGridView.Rows.Count) Then
                    pageCount = 0
                    pageTotal = 0
                    iX = 1
                    e.HasMorePages = False
                    baseFont0.Dispose()
                    baseFont1.Dispose()
                    baseFont2.Dispose()
                    baseFont3.Dispose()
                    textFormat.Dispose()
                    ' Exit Sub skips the disposal at the end of the method, which is why it is
                    ' repeated just above.
                    Exit Sub
                End If

                ' The same row spacing as the grid outline, so text lands in row iX of the table.
                topMarginLine = topMargin + iX * 45 + 85

                'afisare tip factura
                comp = New RectangleF(leftMargin, topMarginLine, 170, 45)
                elementValue = dbGridView.Rows(pageCount * (linesPerPage + 1) + iX).Cells(0).Value.ToString
                e.Graphics.DrawString(elementValue, baseFont3, Brushes.Black, comp, textFormat)

                'afisare serie
                comp = New RectangleF(leftMargin + 170, topMarginLine, 90, 45)
                elementValue = dbGridView.Rows(pageCount * (linesPerPage + 1) + iX).Cells(1).Value.ToString
                e.Graphics.DrawString(elementValue, baseFont3, Brushes.Black, comp, textFormat)

                'afisare număr document
                comp = New RectangleF(leftMargin + 260, topMarginLine, 90, 45)
                elementValue = dbGridView.Rows(pageCount * (linesPerPage + 1) + iX).Cells(2).Value.ToString
                e.Graphics.DrawString(elementValue, baseFont3, Brushes.Black, comp, textFormat)

                'afisare data document
                comp = New RectangleF(leftMargin + 350, topMarginLine, 90, 45)
                elementValue = Format(dbGridView.Rows(pageCount * (linesPerPage + 1) + iX).Cells(3).Value, "dd.MM.yyyy")
                e.Graphics.DrawString(elementValue, baseFont3, Brushes.Black, comp, textFormat)

                'afisare valoare
                comp = New RectangleF(leftMargin + 440, topMarginLine, 90, 45)
                elementValue = dbGridView.Rows(pageCount * (linesPerPage + 1) + iX).Cells(4).Value.ToString
                e.Graphics.DrawString(elementValue, baseFont3, Brushes.Black, comp, textFormat)

                'afisare moneda
                comp = New RectangleF(leftMargin + 530, topMarginLine, 90, 45)
                elementValue = dbGridView.Rows(pageCount * (linesPerPage + 1) + iX).Cells(5).Value.ToString
                e.Graphics.DrawString(elementValue, baseFont3, Brushes.Black, comp, textFormat)

                'afisare echivalenta LEI
                comp = New RectangleF(leftMargin + 620, topMarginLine, 90, 45)
                elementValue = dbGridView.Rows(pageCount * (linesPerPage + 1) + iX).Cells(6).Value.ToString
                e.Graphics.DrawString(elementValue, baseFont3, Brushes.Black, comp, textFormat)

                'afisare total LEI
                comp = New RectangleF(leftMargin + 710, topMarginLine, 90, 45)
                elementValue = dbGridView.Rows(pageCount * (linesPerPage + 1) + iX).Cells(7).Value.ToString
                e.Graphics.DrawString(elementValue, baseFont3, Brushes.Black, comp, textFormat)

                'afisare observaţii
                comp = New RectangleF(leftMargin + 800, topMarginLine, 200, 45)
                elementValue = dbGridView.Rows(pageCount * (linesPerPage + 1) + iX).Cells(8).Value.ToString
                e.Graphics.DrawString(elementValue, baseFont3, Brushes.Black, comp, textFormat)

                '-----------------------------SFIRSIT LINIE------------------------------
                iX += 1 'go to next line
            End While

            ' Reaching this point means the page was full (15 rows). For example, with 30 rows the
            ' first page leaves pageCount at 1 < 2, so another page follows; after the second page
            ' pageCount is 2, not below 2, so the state is reset for the next preview or print
            ' pass.
            pageCount += 1
            If pageCount < pageTotal Then 'mai exista pagini de afisat
                e.HasMorePages = True
            Else 'pagina curenta = ultima pagina
                pageCount = 0 'resetare date pentru print successiv
                pageTotal = 0
                iX = 1
                e.HasMorePages = False
            End If
        End If
        ' Reached after a full page and after the no-rows branch; the early exit in the loop
        ' disposes these itself.
        baseFont0.Dispose()
        baseFont1.Dispose()
        baseFont2.Dispose()
        baseFont3.Dispose()
        textFormat.Dispose()
    End Sub
End Class
