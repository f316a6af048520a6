' Draws the rows of frmUtilizatori's grid as a landscape table of users, shows the pages in a
' preview control with page and zoom controls, and sends the same pages to a printer. PrintPage
' renders one page per call and keeps its position in pageCount and pageTotal between calls. It
' resets both to zero when the document ends, so the next preview or print run starts again at
' page 1. nNrOfPages keeps the page count after that reset so the navigation buttons can limit
' DisplayPage. Load must run before any page is rendered, because it sets the grid that PrintPage
' reads.
Imports System.Drawing.Printing

Public Class frmUtilizatoriTip
    ''' <summary>
    ''' Zero-based index of the page PrintPage is drawing now; it is advanced after each full page
    ''' and reset to 0 when the document ends.
    ''' </summary>
    Private pageCount As Integer
    ''' <summary>
    ''' Zero means the page count has not been computed for the current run; PrintPage computes it
    ''' on its first call and clears it again at the end.
    ''' </summary>
    Private pageTotal As Integer
    ''' <summary>
    ''' Zero-based page shown in the preview, kept equal to PrintPreviewControl1.StartPage; the
    ''' status label shows it plus one.
    ''' </summary>
    Private DisplayPage As Integer
    ''' <summary>
    ''' Copy of pageTotal that survives the end-of-document reset; it stays 0 until a first page has
    ''' been rendered.
    ''' </summary>
    Private nNrOfPages As Integer
    ''' <summary>
    ''' Set to 20 in PrintPage, but each page holds linesPerPage + 1 rows: one row before the loop
    ''' and 20 inside it.
    ''' </summary>
    Private linesPerPage As Integer
    Private dbGridView As DataGridView

    Private Sub frmUtilizatoriTip_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Me.Dispose()
    End Sub

    Private Sub frmUtilizatoriTip_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' PrintPage reads the rows and cells through this reference.
        dbGridView = frmUtilizatori.DataGridView1

        PrintPreviewControl1.Zoom = 1
        ToolStripStatusLabel3.Text = "Zoom: 100%"
        ToolStripStatusLabel1.Text = "Pagina curentă: 1"

        PrintDocument1.DefaultPageSettings.Landscape = True
        ' The name is the count of 20-row pages, e.g. 45 rows gives Ceiling(2.25) = 3.
        PrintDocument1.DocumentName = CInt(Math.Ceiling((dbGridView.Rows.Count) / 20))
    End Sub

    Private Sub frmUtilizatoriTip_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        ' Each of the three labels gets 205/640 of the form width, e.g. a form 1000 wide gives
        ' 1000 * 205 / 640 = 320.3, stored as 320.
        ToolStripStatusLabel1.Width = Me.Width * 205 / 640
        ToolStripStatusLabel2.Width = Me.Width * 205 / 640
        ToolStripStatusLabel3.Width = Me.Width * 205 / 640
    End Sub

    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        ' Only whole-document printing is offered, since PrintPage always starts from the first
        ' grid row.
        PrintDialog1.AllowPrintToFile = False
        PrintDialog1.AllowSelection = False
        PrintDialog1.AllowSomePages = False
        PrintDialog1.Document = PrintDocument1
        If PrintDialog1.ShowDialog = DialogResult.OK Then
            Me.PrintDocument1.PrinterSettings = Me.PrintDialog1.PrinterSettings
            ' Set again after the dialog's printer settings replace the document's, so printed
            ' pages keep the preview's orientation.
            Me.PrintDocument1.DefaultPageSettings.Landscape = True
            ' Runs the same PrintPage handler as the preview, which relies on pageCount and
            ' pageTotal having been reset by the previous run.
            ' Mono's preview control leaves its own controller on the document, so printing goes
            ' through the program's standard one and the document is handed back to the preview.
            Me.PrintDocument1.PrintController = New ControlerTiparire
            Me.PrintDocument1.Print()
            PrintPreviewControl1.Document = PrintDocument1
        End If
    End Sub

    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        PrintPreviewControl1.StartPage = 0
        DisplayPage = 0
        ToolStripStatusLabel1.Text = "Pagina curentă: 1"
    End Sub

    Private Sub ToolStripButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton3.Click
        ' Page 0 is the first page, so there is nothing before it.
        If DisplayPage <> 0 Then
            DisplayPage -= 1
            PrintPreviewControl1.StartPage = DisplayPage
            ToolStripStatusLabel1.Text = "Pagina curentă: " & DisplayPage + 1
        End If
    End Sub

    Private Sub ToolStripButton4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton4.Click
        ' While nNrOfPages is still 0 no page exists to move to, so the button does nothing.
        If DisplayPage < nNrOfPages - 1 Then
            DisplayPage += 1
            PrintPreviewControl1.StartPage = DisplayPage
            ToolStripStatusLabel1.Text = "Pagina curentă: " & DisplayPage + 1
        End If
    End Sub

    Private Sub ToolStripButton5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton5.Click
        ' Jumps to the last zero-based page, e.g. 3 pages gives StartPage 2 and the label "Pagina
        ' curentă: 3".
        If nNrOfPages > 0 Then
            PrintPreviewControl1.StartPage = nNrOfPages - 1
            DisplayPage = nNrOfPages - 1
            ToolStripStatusLabel1.Text = "Pagina curentă: " & DisplayPage + 1
        End If
    End Sub

    Private Sub LătimeaPaginiiToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LătimeaPaginiiToolStripMenuItem.Click
        ' AutoZoom lets the control size the page to its own area instead of a fixed percentage.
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
        ' Opens the Tiparirea.htm topic of the ixmelia.chm help file.
        Help.ShowHelp(Me, "ixmelia.chm", HelpNavigator.Topic, "Tiparirea.htm")
    End Sub

    Private Sub ToolStripButton7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton7.Click
        ' Closing raises FormClosing, which disposes the form.
        Close()
    End Sub

    Private Sub PrintDocument1_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument1.PrintPage
        ' Positions are in the page units of the print Graphics, hundredths of an inch by default,
        ' so the table starts 0.35 inch from the top and left edges.
        Dim X As Single = 35
        Dim Y As Single = 35
        Dim txtText As String = ""
        Dim nIndex As Integer
        Dim nPoint As Integer
        ' Offset of the current row within the page; row 0 of the page is drawn before the loop
        ' and s runs from 1 to linesPerPage.
        Dim s As Integer = 1
        Dim headerFont As New Font("Arial", 14, FontStyle.Bold, GraphicsUnit.Point)
        Dim headerFont2 As New Font("Arial", 11, FontStyle.Bold, GraphicsUnit.Point)
        Dim headerFont3 As New Font("Arial", 10, FontStyle.Regular, GraphicsUnit.Point)
        Dim headerFont4 As New Font("Arial", 9, FontStyle.Regular, GraphicsUnit.Point)

        ' Runs on the first page of each preview or print run. With 21 rows per page, 45 rows give
        ' Ceiling(45 / 21) = 3 pages and 0 rows give 0.
        If pageTotal = 0 Then
            linesPerPage = 20
            pageTotal = Math.Ceiling(dbGridView.Rows.Count / (linesPerPage + 1))
            nNrOfPages = pageTotal
            ToolStripStatusLabel2.Text = "Număr de pagini: " & pageTotal
        End If

        ' The header band is 275 + 525 + 200 = 1000 wide, the same total width as the seven
        ' columns below it.
        Dim MyArea As New RectangleF(X, Y, 275, 60)
        Dim myStringFormat As New StringFormat(StringFormatFlags.NoClip)
        ' The name in the top-left header cell comes from the Denumire setting of this private
        ' settings file.
        Dim mySetting As New AppSettings(AppSettings.Config.PrivateFile)
        Try

        myStringFormat.Alignment = StringAlignment.Center
        myStringFormat.HotkeyPrefix = Drawing.Text.HotkeyPrefix.None

        'Antet rând I
        e.Graphics.DrawString(mySetting.GetSetting("Denumire"), headerFont2, Brushes.Black, MyArea, myStringFormat)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(MyArea))

        MyArea = New RectangleF(X + 275, Y, 525, 60)
        e.Graphics.FillRectangle(Brushes.LightGray, Rectangle.Truncate(MyArea))
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(MyArea))

        MyArea = New RectangleF(X + 275, Y + 5, 525, 20)
        e.Graphics.DrawString("Listă utilizatori", headerFont, Brushes.Black, MyArea, myStringFormat)

        MyArea = New RectangleF(X + 800, Y, 200, 60)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(MyArea))

        MyArea = New RectangleF(X + 800, Y + 10, 200, 30)
        ' Shows the one-based page number against the total, e.g. pageCount 1 with 3 pages gives
        ' "Pagina 2 din 3".
        e.Graphics.DrawString("Pagina " & pageCount + 1 & " din " & pageTotal, headerFont3, Brushes.Black, MyArea, myStringFormat)


        'Antet tabelar
        MyArea = New RectangleF(X, Y + 60, 1000, 30)
        e.Graphics.FillRectangle(Brushes.LightGray, Rectangle.Truncate(MyArea))
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(MyArea))

        ' Column widths are 150, 130, 200, 120, 100, 150 and 150, adding up to 1000; the data
        ' cells below reuse the same x offsets.
        MyArea = New RectangleF(X, Y + 60, 150, 30)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(MyArea))
        e.Graphics.DrawString("Utilizator", headerFont3, Brushes.Black, MyArea, myStringFormat)

        MyArea = New RectangleF(X + 150, Y + 60, 130, 30)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(MyArea))
        e.Graphics.DrawString("Tip utilizator", headerFont3, Brushes.Black, MyArea, myStringFormat)

        MyArea = New RectangleF(X + 280, Y + 60, 200, 30)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(MyArea))
        e.Graphics.DrawString("Numele și prenumele", headerFont3, Brushes.Black, MyArea, myStringFormat)

        MyArea = New RectangleF(X + 480, Y + 60, 120, 30)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(MyArea))
        e.Graphics.DrawString("Funcția", headerFont3, Brushes.Black, MyArea, myStringFormat)

        MyArea = New RectangleF(X + 600, Y + 60, 100, 30)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(MyArea))
        e.Graphics.DrawString("Nr. marcă", headerFont3, Brushes.Black, MyArea, myStringFormat)

        MyArea = New RectangleF(X + 700, Y + 60, 150, 30)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(MyArea))
        e.Graphics.DrawString("E-mail", headerFont3, Brushes.Black, MyArea, myStringFormat)

        MyArea = New RectangleF(X + 850, Y + 60, 150, 30)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(MyArea))
        e.Graphics.DrawString("Valabil din", headerFont3, Brushes.Black, MyArea, myStringFormat)


        ' Always draws 21 empty row boxes, 30 high, starting at Y + 90, so even a partly filled
        ' last page shows the full grid, ending at 35 + 90 + 630 = 755.
        For nIndex = 0 To linesPerPage
            nPoint = Y + (nIndex * 30) + 90
            MyArea = New RectangleF(X, nPoint, 1000, 30)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(MyArea))

            MyArea = New RectangleF(X, nPoint, 150, 30)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(MyArea))

            MyArea = New RectangleF(X + 150, nPoint, 130, 30)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(MyArea))

            MyArea = New RectangleF(X + 280, nPoint, 200, 30)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(MyArea))

            MyArea = New RectangleF(X + 480, nPoint, 120, 30)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(MyArea))

            MyArea = New RectangleF(X + 600, nPoint, 100, 30)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(MyArea))

            MyArea = New RectangleF(X + 700, nPoint, 150, 30)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(MyArea))

            MyArea = New RectangleF(X + 850, nPoint, 150, 30)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(MyArea))
        Next nIndex


        ' True only when the page's first row index, pageCount * 21, equals the row count, so no
        ' row is left to print. With an empty grid this gives a single page with an empty table.
        ' The counters are cleared so the next run starts at page 1.
        If (pageCount * (linesPerPage + 1) + s = dbGridView.Rows.Count + 1) Then
            pageCount = 0
            pageTotal = 0
            s = 1
            e.HasMorePages = False
            Exit Sub
        End If

        'Date pagina
        ''Coloana 1
        nPoint = Y + 90
        MyArea = New RectangleF(X, nPoint, 150, 30)
        ' Row pageCount * 21 is the first row of the page. Cells 1 and 3 to 8 fill the seven
        ' columns in order, and cell 2 is not printed. Each Value must be non-Nothing, since
        ' ToString is called on it directly.
        txtText = dbGridView.Rows(pageCount * (linesPerPage + 1)).Cells(1).Value.ToString
        e.Graphics.DrawString(txtText, headerFont4, Brushes.Black, MyArea, myStringFormat)

        ''Coloana 2
        MyArea = New RectangleF(X + 150, nPoint, 130, 30)
        txtText = dbGridView.Rows(pageCount * (linesPerPage + 1)).Cells(3).Value.ToString
        e.Graphics.DrawString(txtText, headerFont4, Brushes.Black, MyArea, myStringFormat)

        ''Coloana 3
        MyArea = New RectangleF(X + 280, nPoint, 200, 30)
        txtText = dbGridView.Rows(pageCount * (linesPerPage + 1)).Cells(4).Value.ToString
        e.Graphics.DrawString(txtText, headerFont4, Brushes.Black, MyArea, myStringFormat)

        ''Coloana 4
        MyArea = New RectangleF(X + 480, nPoint, 120, 30)
        txtText = dbGridView.Rows(pageCount * (linesPerPage + 1)).Cells(5).Value.ToString
        e.Graphics.DrawString(txtText, headerFont4, Brushes.Black, MyArea, myStringFormat)

        ''Coloana 5
        MyArea = New RectangleF(X + 600, nPoint, 100, 30)
        txtText = dbGridView.Rows(pageCount * (linesPerPage + 1)).Cells(6).Value.ToString
        e.Graphics.DrawString(txtText, headerFont4, Brushes.Black, MyArea, myStringFormat)

        ''Coloana 6
        MyArea = New RectangleF(X + 700, nPoint, 150, 30)
        txtText = dbGridView.Rows(pageCount * (linesPerPage + 1)).Cells(7).Value.ToString
        e.Graphics.DrawString(txtText, headerFont4, Brushes.Black, MyArea, myStringFormat)

        ''Coloana 7
        MyArea = New RectangleF(X + 850, nPoint, 150, 30)
        txtText = dbGridView.Rows(pageCount * (linesPerPage + 1)).Cells(8).Value.ToString
        e.Graphics.DrawString(txtText, headerFont4, Brushes.Black, MyArea, myStringFormat)


        ' Draws the remaining rows of the page, from index pageCount * 21 + 1 to pageCount * 21 +
        ' 20.
        Do While s <= linesPerPage
            ' Stops when the next index would be past the last row. With 45 rows and pageCount 2,
            ' rows 42, 43 and 44 are printed, and at s = 3 the index 45 equals the count, which
            ' ends the document.
            If (pageCount * (linesPerPage + 1) + s = dbGridView.Rows.Count) Then
                pageCount = 0
                pageTotal = 0
                s = 1
                e.HasMorePages = False
                Exit Sub
            End If

            ' Row s sits s * 30 below the first data row, inside the box drawn for it by the grid
            ' loop.
            nPoint = Y + (s * 30) + 90
            ''Coloana 1
            MyArea = New RectangleF(X, nPoint, 150, 30)
            txtText = dbGridView.Rows(pageCount * (linesPerPage + 1) + s).Cells(1).Value.ToString
            e.Graphics.DrawString(txtText, headerFont4, Brushes.Black, MyArea, myStringFormat)

            ''Coloana 2
            MyArea = New RectangleF(X + 150, nPoint, 130, 30)
            txtText = dbGridView.Rows(pageCount * (linesPerPage + 1) + s).Cells(3).Value.ToString
            e.Graphics.DrawString(txtText, headerFont4, Brushes.Black, MyArea, myStringFormat)

            ''Coloana 3
            MyArea = New RectangleF(X + 280, nPoint, 200, 30)
            txtText = dbGridView.Rows(pageCount * (linesPerPage + 1) + s).Cells(4).Value.ToString
            e.Graphics.DrawString(txtText, headerFont4, Brushes.Black, MyArea, myStringFormat)

            ''Coloana 4
            MyArea = New RectangleF(X + 480, nPoint, 120, 30)
            txtText = dbGridView.Rows(pageCount * (linesPerPage + 1) + s).Cells(5).Value.ToString
            e.Graphics.DrawString(txtText, headerFont4, Brushes.Black, MyArea, myStringFormat)

            ''Coloana 5
            MyArea = New RectangleF(X + 600, nPoint, 100, 30)
            txtText = dbGridView.Rows(pageCount * (linesPerPage + 1) + s).Cells(6).Value.ToString
            e.Graphics.DrawString(txtText, headerFont4, Brushes.Black, MyArea, myStringFormat)

            ''Coloana 6
            MyArea = New RectangleF(X + 700, nPoint, 150, 30)
            txtText = dbGridView.Rows(pageCount * (linesPerPage + 1) + s).Cells(7).Value.ToString
            e.Graphics.DrawString(txtText, headerFont4, Brushes.Black, MyArea, myStringFormat)

            ''Coloana 7
            MyArea = New RectangleF(X + 850, nPoint, 150, 30)
            txtText = dbGridView.Rows(pageCount * (linesPerPage + 1) + s).Cells(8).Value.ToString
            e.Graphics.DrawString(txtText, headerFont4, Brushes.Black, MyArea, myStringFormat)

            s += 1
        Loop

        ' A full page has been drawn. With 42 rows, pageTotal is 2, so after the second page
        ' pageCount becomes 2, is not below pageTotal, and the document ends here instead of in
        ' the row loop.
        pageCount += 1
        If pageCount < pageTotal Then
            e.HasMorePages = True
        Else
            pageCount = 0
            pageTotal = 0
            s = 1
            e.HasMorePages = False
        End If
        Finally
            ' Runs on every exit, including the Exit Sub paths, so the four fonts and the string
            ' format are released after each page.
            headerFont.Dispose()
            headerFont2.Dispose()
            headerFont3.Dispose()
            headerFont4.Dispose()
            myStringFormat.Dispose()
        End Try
    End Sub

End Class
