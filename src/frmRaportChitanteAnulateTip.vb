' Shows a print preview of the rows in frmRaportChitanteAnulate.DataGridView1 and prints them as a
' seven-column table, with a boxed header and a closing total taken from that form's
' ToolStripStatusLabel2. PrintDocument1_PrintPage draws one page per call. It uses pageCount and
' pageTotal, shared across calls, to pick the page's rows and to know when to stop. BeginPrint and
' the end of the last page clear both fields, so each rendering starts over. The page count is
' also kept in nNrOfPages, which the toolbar's first, previous, next and last buttons use with
' DisplayPage to move the preview's StartPage. Menu items set the zoom and mirror it in a status
' label, and the print button sends the same document to the printer chosen in PrintDialog1.
Imports System.Drawing.Text
Imports System.Drawing.Printing

Public Class frmRaportChitanteAnulateTip

    ''' <summary>
    ''' Zero-based index of the page PrintPage is drawing; it advances after each full page and
    ''' returns to 0 after the last page and in BeginPrint.
    ''' </summary>
    Private pageCount As Integer
    ''' <summary>
    ''' Pages in the current rendering; 0 means not yet computed, which makes PrintPage work it out
    ''' on its next call.
    ''' </summary>
    Private pageTotal As Integer
    ''' <summary>
    ''' Zero-based page shown in the preview, kept equal to PrintPreviewControl1.StartPage by the
    ''' navigation buttons.
    ''' </summary>
    Private DisplayPage As Integer
    ''' <summary>
    ''' Copy of pageTotal that is not cleared when a rendering ends, so the next and last buttons
    ''' still know how many pages exist.
    ''' </summary>
    Private nNrOfPages As Integer
    ''' <summary>
    ''' Set to 30 by PrintPage; a page has linesPerPage + 1 row slots because its row loop runs from
    ''' 0 to linesPerPage.
    ''' </summary>
    Private linesPerPage As Integer

    ''' <summary>
    ''' Grid whose rows and cells 0 to 6 fill the table; it must be assigned in Load before any page
    ''' is drawn.
    ''' </summary>
    Private dbGridView As Windows.Forms.DataGridView

    Private Sub frmRaportChitanteAnulateTip_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Dispose()
    End Sub

    Private Sub frmRaportChitanteAnulateTip_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Read through the default instance of frmRaportChitanteAnulate, so that form must already
        ' hold the report's rows when this one loads.
        dbGridView = frmRaportChitanteAnulate.DataGridView1
        PrintPreviewControl1.Zoom = 1
        ToolStripStatusLabel3.Text = "Zoom: 100%"
        ToolStripStatusLabel1.Text = "Pagina curentă: 1"
        ' The division with / yields a Double, so Ceiling rounds up. Example: (62 + 1) / 31 = 2.03,
        ' for 62 rows and the totals, which gives 3.
        PrintDocument1.DocumentName = CInt(Math.Ceiling((dbGridView.Rows.Count + 1) / 31))
    End Sub

    Private Sub frmRaportChitanteAnulateTip_Resize(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Resize

        ' Each of the three labels gets 205/640 of the form width: at 640 pixels each is 205 wide,
        ' 615 in all; at 1280 each is 410.
        ToolStripStatusLabel1.Width = Me.Width * 205 / 640
        ToolStripStatusLabel2.Width = Me.Width * 205 / 640
        ToolStripStatusLabel3.Width = Me.Width * 205 / 640

    End Sub

    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        ' Show first page
        PrintPreviewControl1.StartPage = 0
        DisplayPage = 0
        ToolStripStatusLabel1.Text = "Pagina curentă: 1"
    End Sub

    Private Sub ToolStripButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton3.Click
        ' Show previous page
        If DisplayPage = 0 Then
            ' Do nothing
        Else
            DisplayPage = DisplayPage - 1
            PrintPreviewControl1.StartPage = DisplayPage
            ' The label is one-based, so DisplayPage 2 shows as page 3.
            ToolStripStatusLabel1.Text = "Pagina curentă: " & DisplayPage + 1
        End If
    End Sub

    Private Sub ToolStripButton4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton4.Click
        ' Show next page
        If DisplayPage >= nNrOfPages - 1 Then
            ' Do nothing
        Else
            ' nNrOfPages is set only when PrintPage runs, so before the preview renders it is 0
            ' and this branch is never reached; with 3 pages DisplayPage stops at 2.
            DisplayPage = DisplayPage + 1
            PrintPreviewControl1.StartPage = DisplayPage
            ToolStripStatusLabel1.Text = "Pagina curentă: " & DisplayPage + 1
        End If
    End Sub

    Private Sub ToolStripButton5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton5.Click
        ' Show last page
        DisplayPage = Math.Max(nNrOfPages - 1, 0)
        ' With nNrOfPages still 0 the Math.Max above gives 0, so StartPage never goes below the
        ' first page; with 4 pages it gives 3.
        PrintPreviewControl1.StartPage = DisplayPage
        ToolStripStatusLabel1.Text = "Pagina curentă: " & DisplayPage + 1
    End Sub

    Private Sub LătimeaPaginiiToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LătimeaPaginiiToolStripMenuItem.Click
        PrintPreviewControl1.AutoZoom = True
        ToolStripStatusLabel3.Text = "Zoom: Auto"
    End Sub

    Private Sub ToolStripMenuItem6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem6.Click
        ' Zoom is a scale factor, 4 meaning 400%; each item sets its label text by hand, so the
        ' two must be changed together.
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
        Help.ShowHelp(Me, "ixmeLia.chm", HelpNavigator.Topic, "Prezentare.htm")
    End Sub

    Private Sub ToolStripButton7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton7.Click
        ' Closing raises FormClosing, which disposes the form.
        Me.Close()
    End Sub

    Private Sub PrintDocument1_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument1.PrintPage
        ' x and y are the left and top offsets of every box below; the header, the column titles
        ' and the row grid are each 750 wide.
        Dim x As Single = 35
        Dim y As Single = 35
        Dim str As String = ""
        ' temp is the page slot being filled, from 1 to linesPerPage; slot 0 is drawn separately
        ' before the loop.
        Dim i, j As Integer, temp As Integer = 1


        ' The fonts and the string format are made anew for each page and passed to DisposeAll on
        ' both ways out of this method.
        Dim hFont As New Font("Arial", 14, FontStyle.Bold, GraphicsUnit.Point)
        Dim tabFont As New Font("Arial", 11, FontStyle.Bold, GraphicsUnit.Point)
        Dim regFont As New Font("Arial", 10, FontStyle.Regular, GraphicsUnit.Point)
        Dim tabFont8 As New Font("Arial", 9, FontStyle.Regular, GraphicsUnit.Point)
        Dim boldFont As New Font("Arial", 9, FontStyle.Bold, GraphicsUnit.Point)

        ' pageTotal is 0 on the first page of each rendering, because BeginPrint and the end of
        ' the previous rendering clear it.
        If Me.pageTotal = 0 Then
            ' Each page holds linesPerPage + 1 rows, and the total takes the slot after the last
            ' row.
            Me.linesPerPage = 30 'Number of lines of records in a page

            ' Page total
            Me.pageTotal = Math.Ceiling((dbGridView.Rows.Count + 1) / (linesPerPage + 1))

            ' Example: 40 rows give Ceiling(41 / 31) = 2 pages, and an empty grid gives Ceiling(1
            ' / 31) = 1 page that holds only the total.
            Me.nNrOfPages = Me.pageTotal
            ToolStripStatusLabel2.Text = "Număr de pagini: " & pageTotal
        End If

        ' Print Header
        Dim r1 As New RectangleF(x, y, 275, 60)
        Dim strFormat As New StringFormat(StringFormatFlags.NoClip)

        Dim AppPrivateSettings As AppSettings = New AppSettings(AppSettings.Config.PrivateFile)

        ' Every string below is centred horizontally, NoClip lets text that overflows its
        ' rectangle still show, and an ampersand prints as itself rather than as a hotkey marker.
        With strFormat
            .Alignment = StringAlignment.Center
            .HotkeyPrefix = HotkeyPrefix.None
        End With

        Dim my_str As String

        ' The name box shows InfoFirma's Denumire with DEMO appended when bDemoVersion is set, and
        ' sDenumireFirma otherwise.
        If bDemoVersion Then
            my_str = InfoFirma.Get_InfoFirma("Denumire") & " DEMO"
        Else
            my_str = sDenumireFirma
        End If

        e.Graphics.DrawString(my_str, tabFont, Brushes.Black, r1, strFormat)
        ' The header is three 60-high boxes, 275 + 275 + 200 = 750 wide: the name, the report
        ' form's title on grey, and the page number.
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(r1))

        ' Print rectangle
        r1 = New RectangleF(x + 275, y, 275, 60)
        e.Graphics.FillRectangle(Brushes.LightGray, Rectangle.Truncate(r1))
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(r1))

        r1 = New RectangleF(x + 275, y + 5, 275, 55)
        e.Graphics.DrawString(frmRaportChitanteAnulate.Text, hFont, Brushes.Black, r1, strFormat)

        r1 = New RectangleF(x + 550, y, 200, 60)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(r1))
        r1 = New RectangleF(x + 550, y + 25, 200, 20)
        ' pageCount is zero-based, so the second page prints as Pagina 2.
        e.Graphics.DrawString("Pagina " & pageCount + 1 & " din " & pageTotal, regFont, Brushes.Black, r1, strFormat)

        ' Draw Table Column

        ' Print rectangle
        r1 = New RectangleF(x, y + 60, 750, 30)
        ' Column titles sit in a 30-high grey band under the header; the widths 100, 100, 80, 150,
        ' 120, 100 and 100 add up to 750, and the row cells reuse the same offsets.
        e.Graphics.FillRectangle(Brushes.LightGray, Rectangle.Truncate(r1))
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(r1))

        'column 1
        r1 = New RectangleF(x, y + 60, 100, 30)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(r1))
        e.Graphics.DrawString("Serie", regFont, Brushes.Black, r1, strFormat)

        'column 2
        r1 = New RectangleF(x + 100, y + 60, 100, 30)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(r1))
        e.Graphics.DrawString("Număr", regFont, Brushes.Black, r1, strFormat)

        'column 3
        r1 = New RectangleF(x + 200, y + 60, 80, 30)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(r1))
        e.Graphics.DrawString("Data", regFont, Brushes.Black, r1, strFormat)

        'column 4
        r1 = New RectangleF(x + 280, y + 60, 150, 30)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(r1))
        e.Graphics.DrawString("Cumpărător", regFont, Brushes.Black, r1, strFormat)

        'column 5
        r1 = New RectangleF(x + 430, y + 60, 120, 30)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(r1))
        e.Graphics.DrawString("Nr. ordine Reg. Com.", regFont, Brushes.Black, r1, strFormat)

        'column 6
        r1 = New RectangleF(x + 550, y + 60, 100, 30)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(r1))
        e.Graphics.DrawString("CIF / CNP", regFont, Brushes.Black, r1, strFormat)

        'column 7
        r1 = New RectangleF(x + 650, y + 60, 100, 30)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(r1))
        e.Graphics.DrawString("Total", regFont, Brushes.Black, r1, strFormat)

        ' Draw Rows

        For j = 0 To linesPerPage

            ' Add row
            i = y + (j * 30) + 90
            ' Print rectangle
            r1 = New RectangleF(x, i, 750, 30)
            ' Every page gets the empty grid for all 31 slots of height 30, starting at y + 90,
            ' even where only the total is printed.
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(r1))

            ' Add column 1
            r1 = New RectangleF(x, i, 100, 30)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(r1))

            ' Add column 2
            r1 = New RectangleF(x + 100, i, 100, 30)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(r1))

            ' Add column 3
            r1 = New RectangleF(x + 200, i, 80, 30)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(r1))

            ' Add column 4
            r1 = New RectangleF(x + 280, i, 150, 30)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(r1))

            ' Add column 5
            r1 = New RectangleF(x + 430, i, 120, 30)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(r1))

            ' Add column 6
            r1 = New RectangleF(x + 550, i, 100, 30)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(r1))

            ' Add column 7
            r1 = New RectangleF(x + 650, i, 100, 30)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(r1))

        Next

        ' Print Footer
        If pageCount * (linesPerPage + 1) + temp = dbGridView.Rows.Count + 1 Then

            ' The page starts at the slot just after the last row, so slot 0 holds only the total:
            ' with 31 rows, page 0 prints rows 0 to 30 and page 1 shows just the total.
            i = y + (0 * 30) + 90
            r1 = New RectangleF(x + 550, i, 100, 30)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(r1))
            e.Graphics.DrawString("Total:", boldFont, Brushes.Black, r1, strFormat)

            r1 = New RectangleF(x + 650, i, 100, 30)
            ' The amount is copied from the status label on frmRaportChitanteAnulate, not summed
            ' from the grid.
            e.Graphics.DrawString(frmRaportChitanteAnulate.ToolStripStatusLabel2.Text, boldFont, Brushes.Black, r1, strFormat)

            ' Clearing pageCount and pageTotal lets a later preview or print start again from the
            ' first page.
            pageCount = 0
            pageTotal = 0
            temp = 1
            e.HasMorePages = False

        Else

            ' Print contents

            i = y + (0 * 30) + 90

            ' Row
            r1 = New RectangleF(x, i, 100, 30)
            ' Slot 0 holds row pageCount * (linesPerPage + 1), so page 0 starts at row 0, page 1
            ' at row 31 and page 2 at row 62.
            str = dbGridView.Rows(pageCount * (linesPerPage + 1)).Cells.Item(0).Value.ToString()
            e.Graphics.DrawString(str, tabFont8, Brushes.Black, r1, strFormat)

            ' Row

            r1 = New RectangleF(x + 100, i, 100, 30)
            str = dbGridView.Rows(pageCount * (linesPerPage + 1)).Cells.Item(1).Value.ToString()
            e.Graphics.DrawString(str, tabFont8, Brushes.Black, r1, strFormat)

            ' Row

            r1 = New RectangleF(x + 200, i, 80, 30)
            str = dbGridView.Rows(pageCount * (linesPerPage + 1)).Cells.Item(2).Value.ToString()
            e.Graphics.DrawString(str, tabFont8, Brushes.Black, r1, strFormat)

            ' Row

            r1 = New RectangleF(x + 280, i, 150, 30)
            str = dbGridView.Rows(pageCount * (linesPerPage + 1)).Cells.Item(3).Value.ToString()
            e.Graphics.DrawString(str, tabFont8, Brushes.Black, r1, strFormat)

            ' Row

            r1 = New RectangleF(x + 430, i, 120, 30)
            str = dbGridView.Rows(pageCount * (linesPerPage + 1)).Cells.Item(4).Value.ToString()
            e.Graphics.DrawString(str, tabFont8, Brushes.Black, r1, strFormat)

            ' Row

            r1 = New RectangleF(x + 550, i, 100, 30)
            str = dbGridView.Rows(pageCount * (linesPerPage + 1)).Cells.Item(5).Value.ToString()
            e.Graphics.DrawString(str, tabFont8, Brushes.Black, r1, strFormat)

            ' Row

            r1 = New RectangleF(x + 650, i, 100, 30)
            str = dbGridView.Rows(pageCount * (linesPerPage + 1)).Cells.Item(6).Value.ToString()
            e.Graphics.DrawString(str, tabFont8, Brushes.Black, r1, strFormat)

            ' Fills slots 1 to linesPerPage with the following rows until the row index reaches
            ' Rows.Count, where the total takes that slot. With 40 rows, page 1 prints rows 31 to
            ' 39 in slots 0 to 8 and the total in slot 9.
            While temp <= linesPerPage

                If pageCount * (linesPerPage + 1) + temp = dbGridView.Rows.Count Then

                    ' Print Footer
                    i = y + (temp * 30) + 90
                    r1 = New RectangleF(x + 550, i, 100, 30)
                    e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(r1))
                    e.Graphics.DrawString("Total:", boldFont, Brushes.Black, r1, strFormat)

                    r1 = New RectangleF(x + 650, i, 100, 30)
                    e.Graphics.DrawString(frmRaportChitanteAnulate.ToolStripStatusLabel2.Text, boldFont, Brushes.Black, r1, strFormat)

                    pageCount = 0
                    pageTotal = 0

                    temp = 1
                    e.HasMorePages = False
                    ' This early exit skips the DisposeAll call at the end of the method, so the
                    ' fonts and format are passed to it here.
                    DisposeAll(hFont, tabFont, regFont, tabFont8, boldFont, strFormat)
                    Exit Sub

                Else

                    i = y + (temp * 30) + 90

                    ' Print column 1
                    r1 = New RectangleF(x, i, 100, 30)
                    str = dbGridView.Rows(pageCount * (linesPerPage + 1) + temp).Cells.Item(0).Value.ToString()
                    e.Graphics.DrawString(str, tabFont8, Brushes.Black, r1, strFormat)

                    ' Print column 2
                    r1 = New RectangleF(x + 100, i, 100, 30)
                    str = dbGridView.Rows(pageCount * (linesPerPage + 1) + temp).Cells.Item(1).Value.ToString()
                    e.Graphics.DrawString(str, tabFont8, Brushes.Black, r1, strFormat)

                    ' Print column 3
                    r1 = New RectangleF(x + 200, i, 80, 30)
                    str = dbGridView.Rows(pageCount * (linesPerPage + 1) + temp).Cells.Item(2).Value.ToString()
                    e.Graphics.DrawString(str, tabFont8, Brushes.Black, r1, strFormat)

                    ' Print column 4
                    r1 = New RectangleF(x + 280, i, 150, 30)
                    str = dbGridView.Rows(pageCount * (linesPerPage + 1) + temp).Cells.Item(3).Value.ToString()
                    e.Graphics.DrawString(str, tabFont8, Brushes.Black, r1, strFormat)

                    ' Print column 5
                    r1 = New RectangleF(x + 430, i, 120, 30)
                    str = dbGridView.Rows(pageCount * (linesPerPage + 1) + temp).Cells.Item(4).Value.ToString()
                    e.Graphics.DrawString(str, tabFont8, Brushes.Black, r1, strFormat)

                    ' Print column 6
                    r1 = New RectangleF(x + 550, i, 100, 30)
                    str = dbGridView.Rows(pageCount * (linesPerPage + 1) + temp).Cells.Item(5).Value.ToString()
                    e.Graphics.DrawString(str, tabFont8, Brushes.Black, r1, strFormat)

                    ' Print column 7
                    r1 = New RectangleF(x + 650, i, 100, 30)
                    str = dbGridView.Rows(pageCount * (linesPerPage + 1) + temp).Cells.Item(6).Value.ToString()
                    e.Graphics.DrawString(str, tabFont8, Brushes.Black, r1, strFormat)

                    temp = temp + 1
                End If

            End While

            ' Reached only when every slot held a row, so the total falls on a later page.
            pageCount = pageCount + 1

            ' HasMorePages makes the print system call this method again: with 62 rows, pageCount
            ' is 2 after page 1 and pageTotal is 3, so the page with only the total follows.
            If pageCount < pageTotal Then
                e.HasMorePages = True
            Else
                pageCount = 0
                pageTotal = 0
                temp = 1
                e.HasMorePages = False
            End If

        End If

        DisposeAll(hFont, tabFont, regFont, tabFont8, boldFont, strFormat)

    End Sub

    Private Sub PrintDocument1_BeginPrint(ByVal sender As System.Object, ByVal e As System.Drawing.Printing.PrintEventArgs) Handles PrintDocument1.BeginPrint
        ' BeginPrint comes before the first page, so a print started after a preview counts pages
        ' from 0 again.
        pageCount = 0
        pageTotal = 0
    End Sub

    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        ' The dialog offers no file output, selection or page range, since PrintPage always draws
        ' the whole document from the first page.
        PrintDialog1.AllowPrintToFile = False
        PrintDialog1.AllowSelection = False
        PrintDialog1.AllowSomePages = False

        PrintDialog1.Document = PrintDocument1
        If PrintDialog1.ShowDialog = System.Windows.Forms.DialogResult.OK Then
            PrintDocument1.PrinterSettings = PrintDialog1.PrinterSettings
            ' previzualizarea (in Mono) lasa documentul legat de controlerul ei; tiparirea trebuie sa mearga la imprimanta
            PrintDocument1.PrintController = New ControlerTiparire()
            ' Print raises BeginPrint, then PrintPage once per page, through the controller set
            ' above.
            PrintDocument1.Print()
        End If

    End Sub

End Class
