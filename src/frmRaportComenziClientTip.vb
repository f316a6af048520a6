' Prints the order list held in another form's grid as a paged report, shows it in a preview
' control with page navigation and zoom, and sends it to a printer on request. Load keeps a
' reference to that grid. Each PrintPage call draws the header and an empty 31-row table, fills
' rows starting at grid row pageCount * 31, and asks for another page until pageTotal is reached.
' The form-level counters pageCount and pageTotal carry the position from one PrintPage call to
' the next and are set back to 0 by BeginPrint and at the end of each run, so the preview and a
' real print both start from page one. nNrOfPages is set during rendering and is the bound the
' navigation buttons check against.
Imports System.Drawing.Printing

Public Class frmRaportComenziClientTip

    ''' <summary>
    ''' pageCount is the zero-based page being drawn. pageTotal is the page count of the current
    ''' run, with 0 meaning not yet computed. DisplayPage is the zero-based page shown in the
    ''' preview. nNrOfPages keeps the last computed page count after pageTotal is cleared.
    ''' linesPerPage is the index of the last table slot, so a page has linesPerPage + 1 slots.
    ''' </summary>
    Dim pageCount, pageTotal, DisplayPage, nNrOfPages, linesPerPage As Integer
    ''' <summary>
    ''' Holds a reference to the source form's grid, not a copy of its rows, so each render reads
    ''' whatever the grid contains at that moment.
    ''' </summary>
    Dim dbGridView As DataGridView
    Private Sub frmRaportComenziClientTip_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Disposing on close releases the preview and print components, and the paging counters do
        ' not outlive the form.
        Me.Dispose()
    End Sub

    Private Sub frmRaportComenziClientTip_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' PrintPage reads rows only through this field, so it must be set before the preview draws
        ' any page.
        dbGridView = My.Forms.frmRaportComenziClient.DataGridView1
        PrintPreviewControl1.Zoom = 1
        ToolStripStatusLabel3.Text = "Zoom: 100%"
        ToolStripStatusLabel1.Text = "Pagina curentă: 1"
        ' The document name shows in the print queue and is the page count as text, using the same
        ' 31 lines per page and the totals slot.
        PrintDocument1.DocumentName = CStr(CInt(Math.Ceiling((dbGridView.Rows.Count + 1) / 31)))
    End Sub

    Private Sub frmRaportComenziClientTip_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        ' Each of the three status labels gets 205/640 of the form width. For example, a 640-wide
        ' form gives 205 each, 615 in total, leaving 25 spare.
        ToolStripStatusLabel1.Width = CInt(Me.Width * 205 / 640)
        ToolStripStatusLabel2.Width = CInt(Me.Width * 205 / 640)
        ToolStripStatusLabel3.Width = CInt(Me.Width * 205 / 640)
    End Sub

    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        ' StartPage and DisplayPage are both zero-based, while the label shows DisplayPage + 1.
        PrintPreviewControl1.StartPage = 0
        DisplayPage = 0
        ToolStripStatusLabel1.Text = "Pagina curentă: 1"
    End Sub

    Private Sub ToolStripButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton3.Click
        ' Going back stops at page 0, so the index never becomes negative.
        If DisplayPage <> 0 Then
            DisplayPage = DisplayPage - 1
            PrintPreviewControl1.StartPage = DisplayPage
            ToolStripStatusLabel1.Text = "Pagina curentă: " & CStr(DisplayPage + 1)
        End If
    End Sub

    Private Sub ToolStripButton4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton4.Click
        ' Going forward is limited to nNrOfPages - 1. nNrOfPages stays 0 until PrintPage has
        ' computed the page count, so before any render this button does nothing.
        If DisplayPage < nNrOfPages - 1 Then
            DisplayPage = DisplayPage + 1
            PrintPreviewControl1.StartPage = DisplayPage
            ToolStripStatusLabel1.Text = "Pagina curentă: " & CStr(DisplayPage + 1)
        End If
    End Sub

    Private Sub ToolStripButton5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton5.Click
        ' Math.Max keeps the index at 0 while nNrOfPages is still 0, because 0 - 1 would give -1.
        PrintPreviewControl1.StartPage = Math.Max(nNrOfPages - 1, 0)
        DisplayPage = Math.Max(nNrOfPages - 1, 0)
        ToolStripStatusLabel1.Text = "Pagina curentă: " & CStr(DisplayPage + 1)
    End Sub

    Private Sub LătimeaPaginiiToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LătimeaPaginiiToolStripMenuItem.Click
        ' AutoZoom fits the page into the control. The fixed-zoom items below set Zoom, which
        ' switches AutoZoom off again.
        PrintPreviewControl1.AutoZoom = True
        ToolStripStatusLabel3.Text = "Zoom: Auto"
    End Sub

    Private Sub ToolStripMenuItem6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem6.Click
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
        ' Opens the named topic of the compiled help file, with this form as the owner.
        Help.ShowHelp(Me, "ixmeLia.chm", HelpNavigator.Topic, "Prezentare.htm")
    End Sub

    Private Sub ToolStripButton7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton7.Click
        ' Closing raises FormClosing, which then disposes the form.
        Me.Close()
    End Sub
    ''' <summary>
    ''' Draws one page per call, and pageCount alone decides the position. Slot 0 of page p shows
    ''' grid row p*31, slot r shows row p*31+r, and the total goes in the slot right after the last
    ''' row. Example with 5 rows: page 0 shows rows 0 to 4 in slots 0 to 4 and the total in slot 5.
    ''' With 0 rows, the first check puts the total in slot 0 of the only page.
    ''' </summary>
    Private Sub PrintDocument1_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument1.PrintPage
        ' Margins and all box sizes below are in the page units of the event's Graphics. The table
        ' spans 750 units, from x 35 to 785, and its 31 rows end at y 35 + 90 + 31 * 30 = 1055.
        Dim leftMargin As Single = 35
        Dim topMargin As Single = 35
        Dim valoareCrt As String = ""
        Dim i, j, rowCount As Integer
        ' rowCount is local and starts at 1 on every call because slot 0 is filled before the
        ' loop. The later resets to 1 affect only this call.
        rowCount = 1
        Using titlu As New Font("Arial", 14, FontStyle.Bold, GraphicsUnit.Point), _
              subTitlu As New Font("Arial", 11, FontStyle.Bold, GraphicsUnit.Point), _
              textNormal As New Font("Arial", 10, FontStyle.Regular, GraphicsUnit.Point), _
              textNormal9 As New Font("Arial", 9, FontStyle.Regular, GraphicsUnit.Point), _
              textBold9 As New Font("Arial", 9, FontStyle.Bold, GraphicsUnit.Point)
        If pageTotal = 0 Then
            ' A value of 30 means slots 0 to 30, which is 31 rows per page. The grid loop, the row
            ' index arithmetic and the page count all depend on this value.
            linesPerPage = 30
            ' This runs only on the first page of a run, because pageTotal is reset to 0 when a
            ' run ends. Each page holds 31 slots and the total needs one slot after the last row.
            ' Example: (61 + 1) / 31 = 2.
            pageTotal = CInt(Math.Ceiling((dbGridView.Rows.Count + 1) / (linesPerPage + 1)))
            ' nNrOfPages keeps the count after pageTotal drops back to 0 at the end of the run, so
            ' preview navigation still knows the last page.
            nNrOfPages = pageTotal
            ToolStripStatusLabel2.Text = "Număr de pagini: " & CStr(pageTotal)
        End If
        'definesc zona pentru antet
        Dim zonaAntet As New RectangleF(leftMargin, topMargin, 275, 60)
        Using centerFormat As New StringFormat(StringFormatFlags.NoClip)
        Dim setariApp As New AppSettings(AppSettings.Config.PrivateFile)
        centerFormat.Alignment = StringAlignment.Center
        ' HotkeyPrefix None prints an & in a company name or title literally instead of treating
        ' it as an underline marker.
        centerFormat.HotkeyPrefix = Drawing.Text.HotkeyPrefix.None
        Dim NumeFirma As String
        ' When bDemoVersion is set, the name comes from InfoFirma with " DEMO" appended. Otherwise
        ' the shared sDenumireFirma is used.
        If bDemoVersion Then
            NumeFirma = InfoFirma.Get_InfoFirma("Denumire") & " DEMO"
        Else
            NumeFirma = sDenumireFirma
        End If
        'antet firma
        e.Graphics.DrawString(NumeFirma, subTitlu, Brushes.Black, zonaAntet, centerFormat)
        ' Rectangle.Truncate drops fractions. Every coordinate here is a whole number, so nothing
        ' is lost.
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(zonaAntet))
        'titlu raport in centrul antetului
        zonaAntet = New RectangleF(leftMargin + 275, topMargin, 275, 60)
        e.Graphics.FillRectangle(Brushes.LightGray, Rectangle.Truncate(zonaAntet))
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(zonaAntet))
        ' The report title is the source form's caption, so it follows whatever that form shows.
        Dim DenumireaRaportului As String = My.Forms.frmRaportComenziClient.Text
        zonaAntet = New RectangleF(leftMargin + 275, topMargin + 5, 275, 55)
        e.Graphics.DrawString(DenumireaRaportului, titlu, Brushes.Black, zonaAntet, centerFormat)
        zonaAntet = New RectangleF(leftMargin + 550, topMargin, 200, 60)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(zonaAntet))
        zonaAntet = New RectangleF(leftMargin + 550, topMargin + 25, 200, 20)
        ' pageCount is zero-based, so the first page reads "Pagina 1 din N".
        e.Graphics.DrawString("Pagina " & CStr(pageCount + 1) & " din " & CStr(pageTotal), textNormal, Brushes.Black, zonaAntet, centerFormat)

        'definire antet tabel
        zonaAntet = New RectangleF(leftMargin, topMargin + 60, 750, 30)
        e.Graphics.FillRectangle(Brushes.LightGray, Rectangle.Truncate(zonaAntet))
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(zonaAntet))
        'Status
        zonaAntet = New RectangleF(leftMargin, topMargin + 60, 90, 30)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(zonaAntet))
        e.Graphics.DrawString("Status", textNormal, Brushes.Black, zonaAntet, centerFormat)
        'Nr. Act
        zonaAntet = New RectangleF(leftMargin + 90, topMargin + 60, 80, 30)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(zonaAntet))
        e.Graphics.DrawString("Număr", textNormal, Brushes.Black, zonaAntet, centerFormat)
        'Data - leftMargin + 170
        zonaAntet = New RectangleF(leftMargin + 170, topMargin + 60, 80, 30)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(zonaAntet))
        e.Graphics.DrawString("Data", textNormal, Brushes.Black, zonaAntet, centerFormat)
        'Termen de livrare - leftMargin + 250
        zonaAntet = New RectangleF(leftMargin + 250, topMargin + 60, 90, 30)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(zonaAntet))
        e.Graphics.DrawString("Termen de livrare", textNormal, Brushes.Black, zonaAntet, centerFormat)
        'Client - leftMargin + 340
        zonaAntet = New RectangleF(leftMargin + 340, topMargin + 60, 140, 30)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(zonaAntet))
        e.Graphics.DrawString("Cumpărător", textNormal, Brushes.Black, zonaAntet, centerFormat)
        'Nr. ordine Reg. Comert - leftMargin + 480
        zonaAntet = New RectangleF(leftMargin + 480, topMargin + 60, 90, 30)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(zonaAntet))
        e.Graphics.DrawString("Nr. ordine Reg. Com.", textNormal, Brushes.Black, zonaAntet, centerFormat)
        'Cod fiscal - leftMargin + 570
        zonaAntet = New RectangleF(leftMargin + 570, topMargin + 60, 90, 30)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(zonaAntet))
        e.Graphics.DrawString("CIF / CNP", textNormal, Brushes.Black, zonaAntet, centerFormat)
        'Total - leftMargin + 660
        zonaAntet = New RectangleF(leftMargin + 660, topMargin + 60, 90, 30)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(zonaAntet))
        e.Graphics.DrawString("Total", textNormal, Brushes.Black, zonaAntet, centerFormat)
        'randuri goale tabel
        For j = 0 To linesPerPage
            i = CInt(topMargin + j * 30 + 90)
            zonaAntet = New RectangleF(leftMargin, i, 750, 30)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(zonaAntet))
            zonaAntet = New RectangleF(leftMargin, i, 90, 30)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(zonaAntet))
            zonaAntet = New RectangleF(leftMargin + 90, i, 80, 30)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(zonaAntet))
            zonaAntet = New RectangleF(leftMargin + 170, i, 80, 30)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(zonaAntet))
            zonaAntet = New RectangleF(leftMargin + 250, i, 90, 30)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(zonaAntet))
            zonaAntet = New RectangleF(leftMargin + 340, i, 140, 30)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(zonaAntet))
            zonaAntet = New RectangleF(leftMargin + 480, i, 90, 30)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(zonaAntet))
            zonaAntet = New RectangleF(leftMargin + 570, i, 90, 30)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(zonaAntet))
            zonaAntet = New RectangleF(leftMargin + 660, i, 90, 30)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(zonaAntet))
        Next j
        'daca am ajuns la sfarsitul paginii total va fi pe ultimul rand
        If pageCount * (linesPerPage + 1) + rowCount = dbGridView.Rows.Count + 1 Then
            i = CInt(topMargin + 90)
            zonaAntet = New RectangleF(leftMargin + 570, i, 90, 30)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(zonaAntet))
            e.Graphics.DrawString("Total:", textBold9, Brushes.Black, zonaAntet, centerFormat)
            zonaAntet = New RectangleF(leftMargin + 660, i, 90, 30)
            ' The total is copied as text from the source form's second status label, not summed
            ' from the grid rows.
            e.Graphics.DrawString(frmRaportComenziClient.ToolStripStatusLabel2.Text, textBold9, Brushes.Black, zonaAntet, centerFormat)
            'finish printing with reset
            pageCount = 0
            pageTotal = 0
            rowCount = 1
            ' HasMorePages False stops the print loop after this page.
            e.HasMorePages = False
        Else
            'Populare tabel din dataGrid
            'Status,9
            i = CInt(topMargin + 90)
            zonaAntet = New RectangleF(leftMargin, i, 90, 30)
            ' The first data row goes in slot 0 at y 125, and its grid row index is pageCount *
            ' 31. Cells 0 to 7 map in order to the eight columns.
            valoareCrt = dbGridView.Rows(pageCount * (linesPerPage + 1)).Cells(0).Value.ToString
            e.Graphics.DrawString(valoareCrt, textNormal9, Brushes.Black, zonaAntet, centerFormat)
            'Nr.factura,8
            zonaAntet = New RectangleF(leftMargin + 90, i, 80, 30)
            valoareCrt = dbGridView.Rows(pageCount * (linesPerPage + 1)).Cells(1).Value.ToString
            e.Graphics.DrawString(valoareCrt, textNormal9, Brushes.Black, zonaAntet, centerFormat)
            'Data,8
            zonaAntet = New RectangleF(leftMargin + 170, i, 80, 30)
            valoareCrt = dbGridView.Rows(pageCount * (linesPerPage + 1)).Cells(2).Value.ToString
            e.Graphics.DrawString(valoareCrt, textNormal9, Brushes.Black, zonaAntet, centerFormat)
            'Termen de livrare,9
            zonaAntet = New RectangleF(leftMargin + 250, i, 90, 30)
            valoareCrt = dbGridView.Rows(pageCount * (linesPerPage + 1)).Cells(3).Value.ToString
            e.Graphics.DrawString(valoareCrt, textNormal9, Brushes.Black, zonaAntet, centerFormat)
            'Cumparator,14
            zonaAntet = New RectangleF(leftMargin + 340, i, 140, 30)
            valoareCrt = dbGridView.Rows(pageCount * (linesPerPage + 1)).Cells(4).Value.ToString
            e.Graphics.DrawString(valoareCrt, textNormal9, Brushes.Black, zonaAntet, centerFormat)
            'RC,9
            zonaAntet = New RectangleF(leftMargin + 480, i, 90, 30)
            valoareCrt = dbGridView.Rows(pageCount * (linesPerPage + 1)).Cells(5).Value.ToString
            e.Graphics.DrawString(valoareCrt, textNormal9, Brushes.Black, zonaAntet, centerFormat)
            'CIF,9
            zonaAntet = New RectangleF(leftMargin + 570, i, 90, 30)
            valoareCrt = dbGridView.Rows(pageCount * (linesPerPage + 1)).Cells(6).Value.ToString
            e.Graphics.DrawString(valoareCrt, textNormal9, Brushes.Black, zonaAntet, centerFormat)
            'Total,9
            zonaAntet = New RectangleF(leftMargin + 660, i, 90, 30)
            valoareCrt = dbGridView.Rows(pageCount * (linesPerPage + 1)).Cells(7).Value.ToString
            e.Graphics.DrawString(valoareCrt, textNormal9, Brushes.Black, zonaAntet, centerFormat)
            ' Fills slots 1 to linesPerPage. Each slot holds either the total, once the running
            ' index reaches the row count, or the next grid row.
            While rowCount <= linesPerPage
                ' pageCount * 31 + rowCount equals Rows.Count exactly at the first slot past the
                ' last data row, so the total takes that slot.
                If pageCount * (linesPerPage + 1) + rowCount = dbGridView.Rows.Count Then
                    i = CInt(topMargin + rowCount * 30 + 90)
                    zonaAntet = New RectangleF(leftMargin + 570, i, 90, 30)
                    e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(zonaAntet))
                    e.Graphics.DrawString("Total:", textBold9, Brushes.Black, zonaAntet, centerFormat)
                    zonaAntet = New RectangleF(leftMargin + 660, i, 90, 30)
                    e.Graphics.DrawString(frmRaportComenziClient.ToolStripStatusLabel2.Text, textBold9, Brushes.Black, zonaAntet, centerFormat)
                    'finish printing with reset
                    pageCount = 0
                    pageTotal = 0
                    rowCount = 1
                    e.HasMorePages = False
                    ' Exit Sub leaves through both Using blocks, which still dispose the fonts and
                    ' the StringFormat.
                    Exit Sub
                Else
                    'scriu pe toate liniile
                    'Status,9
                    i = CInt(topMargin + rowCount * 30 + 90)
                    zonaAntet = New RectangleF(leftMargin, i, 90, 30)
                    valoareCrt = dbGridView.Rows(pageCount * (linesPerPage + 1) + rowCount).Cells(0).Value.ToString
                    e.Graphics.DrawString(valoareCrt, textNormal9, Brushes.Black, zonaAntet, centerFormat)

                    'Nr.factura,8
                    zonaAntet = New RectangleF(leftMargin + 90, i, 80, 30)
                    valoareCrt = dbGridView.Rows(pageCount * (linesPerPage + 1) + rowCount).Cells(1).Value.ToString
                    e.Graphics.DrawString(valoareCrt, textNormal9, Brushes.Black, zonaAntet, centerFormat)

                    'Data,8
                    zonaAntet = New RectangleF(leftMargin + 170, i, 80, 30)
                    valoareCrt = dbGridView.Rows(pageCount * (linesPerPage + 1) + rowCount).Cells(2).Value.ToString
                    e.Graphics.DrawString(valoareCrt, textNormal9, Brushes.Black, zonaAntet, centerFormat)

                    'Termen de livrare,9
                    zonaAntet = New RectangleF(leftMargin + 250, i, 90, 30)
                    valoareCrt = dbGridView.Rows(pageCount * (linesPerPage + 1) + rowCount).Cells(3).Value.ToString
                    e.Graphics.DrawString(valoareCrt, textNormal9, Brushes.Black, zonaAntet, centerFormat)

                    'Cumparator,14
                    zonaAntet = New RectangleF(leftMargin + 340, i, 140, 30)
                    valoareCrt = dbGridView.Rows(pageCount * (linesPerPage + 1) + rowCount).Cells(4).Value.ToString
                    e.Graphics.DrawString(valoareCrt, textNormal9, Brushes.Black, zonaAntet, centerFormat)

                    'RC,9
                    zonaAntet = New RectangleF(leftMargin + 480, i, 90, 30)
                    valoareCrt = dbGridView.Rows(pageCount * (linesPerPage + 1) + rowCount).Cells(5).Value.ToString
                    e.Graphics.DrawString(valoareCrt, textNormal9, Brushes.Black, zonaAntet, centerFormat)

                    'CIF,9
                    zonaAntet = New RectangleF(leftMargin + 570, i, 90, 30)
                    valoareCrt = dbGridView.Rows(pageCount * (linesPerPage + 1) + rowCount).Cells(6).Value.ToString
                    e.Graphics.DrawString(valoareCrt, textNormal9, Brushes.Black, zonaAntet, centerFormat)

                    'Total,9
                    zonaAntet = New RectangleF(leftMargin + 660, i, 90, 30)
                    valoareCrt = dbGridView.Rows(pageCount * (linesPerPage + 1) + rowCount).Cells(7).Value.ToString
                    e.Graphics.DrawString(valoareCrt, textNormal9, Brushes.Black, zonaAntet, centerFormat)

                End If
                rowCount = rowCount + 1
            End While
            ' The loop ends here only when all 31 slots held data rows. The total then falls on
            ' the next page, whose slot 0 is caught by the first check, and this is why pageTotal
            ' counts one slot beyond the rows.
            pageCount = pageCount + 1
            ' pageTotal comes from the 31-slot division above, matching the 31 rows each page
            ' consumes. This comparison alone decides whether another page is requested.
            If pageCount < pageTotal Then
                'scriu pagina curenta si cer sa printez mai departe
                e.HasMorePages = True
            Else
                'finish printing with reset
                pageCount = 0
                pageTotal = 0
                rowCount = 1
                e.HasMorePages = False
            End If
        End If
        End Using
        End Using
    End Sub

    Private Sub PrintDocument1_BeginPrint(ByVal sender As System.Object, ByVal e As System.Drawing.Printing.PrintEventArgs) Handles PrintDocument1.BeginPrint
        ' Clears any position left over from an earlier run, so each preview or print starts at
        ' page 0 and recomputes pageTotal on its first page.
        pageCount = 0
        pageTotal = 0
    End Sub

    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        ' Page ranges and selection are turned off because PrintPage always draws pages in order
        ' from page 0 and has no way to skip pages.
        PrintDialog1.AllowPrintToFile = False
        PrintDialog1.AllowSelection = False
        PrintDialog1.AllowSomePages = False
        PrintDialog1.Document = PrintDocument1
        If PrintDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            ' Copies the printer chosen in the dialog into the document before printing.
            PrintDocument1.PrinterSettings = PrintDialog1.PrinterSettings
            ' previzualizarea (in Mono) lasa documentul legat de controlerul ei; tiparirea trebuie sa mearga la imprimanta
            PrintDocument1.PrintController = New ControlerTiparire()
            PrintDocument1.Print()
        End If
    End Sub
End Class
