' Draws the activity log from another form's grid as printed pages and drives a print preview of
' them. PrintPage is the only drawing routine. On each run of the document, whether for the
' preview or for printing, it works out the page count on the first call and draws the frame plus
' up to 31 rows per page. After the last page it resets its counters, so the next run starts again
' at page one. The page count it computes also bounds the toolbar's page navigation, which only
' moves the preview's StartPage, while the zoom items set Zoom or AutoZoom and echo the value in a
' status label.
Imports System.Math
Imports System.Drawing.Printing

''' <summary>
''' Print preview of the activity log. Rows are read from the grid on frmJurnalActivitate and laid
''' out 31 per page by PrintPage; the toolbar prints them and changes the preview's StartPage and Zoom.
''' </summary>
Public Class frmJurnalActivitateTip
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Zero-based index of the page PrintPage is drawing; it persists between PrintPage calls and
    ''' is set back to 0 once the last page is done.
    ''' </summary>
    Dim pageCount As Integer
    ''' <summary>
    ''' Page count for the current run; 0 means no run is in progress, which makes PrintPage
    ''' recompute it on its next call.
    ''' </summary>
    Dim pageTotal As Integer
    ''' <summary>
    ''' Zero-based page shown in the preview, kept between 0 and nNrOfPages - 1 by the navigation
    ''' buttons.
    ''' </summary>
    Dim DisplayPage As Integer
    ''' <summary>
    ''' Copy of the page count used for navigation; unlike pageTotal it is not reset at the end of a
    ''' run, and it stays 0 until a page has been drawn, so Next does nothing and Last goes to page
    ''' 0 before then.
    ''' </summary>
    Dim nNrOfPages As Integer
    ''' <summary>
    ''' Index of the last row slot on a page; slots run from 0 to linesPerPage, so a page holds
    ''' linesPerPage + 1 = 31 rows.
    ''' </summary>
    Dim linesPerPage As Integer
    ''' <summary>
    ''' Grid whose rows are printed; PrintPage reads cells 1 to 5 of each row through this
    ''' reference.
    ''' </summary>
    Dim dbGridView As DataGridView
    Private Sub frmJurnalActivitateTip_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Me.Dispose()
    End Sub

    Private Sub frmJurnalActivitateTip_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' PrintPage reads every row through this reference, so it has to be set before any page is
        ' drawn.
        dbGridView = frmJurnalActivitate.DataGridView1
        PrintPreviewControl1.Zoom = 1
        ToolStripStatusLabel3.Text = "Zoom: 100%"
        ToolStripStatusLabel1.Text = "Pagina curentă: 1"
        ' The document name is set to the page count, using the same 31-row pages as PrintPage: 70
        ' rows give Ceiling(70 / 31) = 3.
        PrintDocument1.DocumentName = CInt(Ceiling(dbGridView.Rows.Count / 31))


    End Sub

    Private Sub frmJurnalActivitateTip_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        ' Each status label gets 205/640 of the form width, so a 640-pixel-wide form gives three
        ' 205-pixel labels.
        ToolStripStatusLabel1.Width = Me.Width * 205 / 640
        ToolStripStatusLabel2.Width = Me.Width * 205 / 640
        ToolStripStatusLabel3.Width = Me.Width * 205 / 640
    End Sub

    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        'print
        PrintDialog1.AllowPrintToFile = False
        ' Only whole-document printing is offered; PrintPage always starts from page one and reads
        ' no page range from the printer settings.
        PrintDialog1.AllowSelection = False
        PrintDialog1.AllowSomePages = False
        PrintDialog1.Document = PrintDocument1

        If PrintDialog1.ShowDialog() = DialogResult.OK Then
            ' The dialog's printer choices are copied onto the document before Print runs
            ' PrintPage again from its reset counters.
            PrintDocument1.PrinterSettings = PrintDialog1.PrinterSettings
            ' Mono's preview control leaves its own controller on the document, so printing goes
            ' through the program's standard one and the document is handed back to the preview.
            PrintDocument1.PrintController = New ControlerTiparire
            PrintDocument1.Print()
            PrintPreviewControl1.Document = PrintDocument1
        End If
    End Sub

    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        ' First Page
        PrintPreviewControl1.StartPage = 0
        ' DisplayPage must follow StartPage so that Previous and Next step from the page actually
        ' shown.
        DisplayPage = 0
        ToolStripStatusLabel1.Text = "Pagina curentă: 1"
    End Sub

    Private Sub ToolStripButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton3.Click
        ' Previous page
        If DisplayPage = 0 Then
            'do nothing
        Else
            ' Reached only above page 0; the status label shows the one-based number.
            DisplayPage = DisplayPage - 1
            PrintPreviewControl1.StartPage = DisplayPage
            ToolStripStatusLabel1.Text = "Pagina curentă: " & DisplayPage + 1
        End If
    End Sub

    Private Sub ToolStripButton4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton4.Click
        'Next Page
        If DisplayPage >= nNrOfPages - 1 Then
            'do nothing
        Else
            ' Reached only while a later page exists: with 3 pages, DisplayPage climbs to 2 and
            ' then stays there.
            DisplayPage = DisplayPage + 1
            PrintPreviewControl1.StartPage = DisplayPage
            ToolStripStatusLabel1.Text = "Pagina curentă: " & DisplayPage + 1
        End If
    End Sub

    Private Sub ToolStripButton5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton5.Click
        'Last Page
        PrintPreviewControl1.StartPage = Max(nNrOfPages - 1, 0)
        ' Max keeps the index at 0 when the log is empty or no page has been drawn yet, where
        ' nNrOfPages - 1 would be -1.
        DisplayPage = Max(nNrOfPages - 1, 0)
        ToolStripStatusLabel1.Text = "Pagina curentă: " & DisplayPage + 1
    End Sub

    Private Sub LătimeaPaginiiToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LătimeaPaginiiToolStripMenuItem.Click
        'automatic
        PrintPreviewControl1.AutoZoom = True
        ' AutoZoom fits the page to the control; the fixed zoom items below turn it off again by
        ' setting Zoom.
        ToolStripStatusLabel3.Text = "Zoom: Auto"
    End Sub

    Private Sub ToolStripMenuItem6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem6.Click
        'zoom 400
        PrintPreviewControl1.Zoom = 4
        ToolStripStatusLabel3.Text = "Zoom: 400%"
    End Sub

    Private Sub ToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem2.Click
        'zoom 200
        PrintPreviewControl1.Zoom = 2
        ToolStripStatusLabel3.Text = "Zoom: 200%"
    End Sub

    Private Sub ToolStripMenuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem3.Click
        'zoom 100
        PrintPreviewControl1.Zoom = 1
        ToolStripStatusLabel3.Text = "Zoom: 100%"
    End Sub

    Private Sub ToolStripMenuItem4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem4.Click
        'zoom 50
        PrintPreviewControl1.Zoom = 0.5
        ToolStripStatusLabel3.Text = "Zoom: 50%"
    End Sub

    Private Sub ToolStripMenuItem5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem5.Click
        'zoom 25
        PrintPreviewControl1.Zoom = 0.25
        ToolStripStatusLabel3.Text = "Zoom: 25%"
    End Sub

    Private Sub ToolStripButton6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton6.Click
        'Help
        Help.ShowHelp(Me, "ixmeLia.chm", HelpNavigator.Topic, "Prezentare.htm")
    End Sub

    Private Sub ToolStripButton7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton7.Click
        'close the preview window
        Me.Close()
    End Sub

    ''' <summary>
    ''' Draws one page per call, and the printing framework keeps calling while HasMorePages is
    ''' True. Page k covers grid rows k * 31 through k * 31 + 30. Every path that ends the run
    ''' resets pageCount and pageTotal, so a later preview or print starts over.
    ''' </summary>
    Private Sub PrintDocument1_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument1.PrintPage
        Dim pLeft As Single = 35
        Dim pTop As Single = 35
        Dim sTempString As String = ""
        Dim nCurrentLine As Integer
        Dim i As Integer
        ' Starts at 1, so the empty-page test below reduces to pageCount * 31 equalling the row
        ' count.
        Dim nLinesThisPage As Integer = 1
        Dim FontTitlu As New Font("Arial", 14, FontStyle.Bold, GraphicsUnit.Point)
        Dim FontHead As New Font("Arial", 11, FontStyle.Bold, GraphicsUnit.Point)
        Dim FontColHead As New Font("Arial", 10, FontStyle.Regular, GraphicsUnit.Point)
        Dim FontItem As New Font("Arial", 9, FontStyle.Regular, GraphicsUnit.Point)
        ' NoClip lets text run past its rectangle instead of being cut at the edge.
        Dim strFormat As New StringFormat(StringFormatFlags.NoClip)
        Try

        'if this is the first page, calculate the page count
        If pageTotal = 0 Then
            linesPerPage = 30
            ' Ceiling of rows over 31: 62 rows give 2 pages, 63 give 3, and an empty grid gives 0.
            pageTotal = Ceiling(dbGridView.Rows.Count / (linesPerPage + 1))
            nNrOfPages = pageTotal
            ToolStripStatusLabel2.Text = "Număr de pagini: " & pageTotal
        End If

        ' The top band is three boxes, 275 + 275 + 200 = 750 units wide, matching the width of the
        ' table below.
        Dim RectF As System.Drawing.RectangleF = New System.Drawing.RectangleF(pLeft, pTop, 275, 60)
        Dim appSett As New AppSettings(AppSettings.Config.PrivateFile)
        strFormat.Alignment = StringAlignment.Center
        strFormat.HotkeyPrefix = Drawing.Text.HotkeyPrefix.None
        Dim NumeFirma As String
        ' In the demo build the company name comes from InfoFirma with " DEMO" appended.
        If bDemoVersion Then
            NumeFirma = InfoFirma.Get_InfoFirma("Denumire") & " DEMO"
        Else
            NumeFirma = sDenumireFirma
        End If
        e.Graphics.DrawString(NumeFirma, FontHead, Brushes.Black, RectF, strFormat)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(RectF))

        RectF = New System.Drawing.RectangleF(pLeft + 275, pTop, 275, 60)
        e.Graphics.FillRectangle(Brushes.LightGray, Rectangle.Truncate(RectF))
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(RectF))
        ' The title's text box starts 5 units below the top of the shaded box it sits in.
        RectF = New System.Drawing.RectangleF(pLeft + 275, pTop + 5, 275, 55)
        e.Graphics.DrawString("Jurnal activitate", FontTitlu, Brushes.Black, RectF, strFormat)

        RectF = New System.Drawing.RectangleF(pLeft + 550, pTop, 200, 60)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(RectF))
        RectF = New System.Drawing.RectangleF(pLeft + 550, pTop + 25, 200, 20)
        ' pageCount is zero-based, so 1 is added for display.
        e.Graphics.DrawString("Pagina " & pageCount + 1 & " din " & pageTotal, FontColHead, Brushes.Black, RectF, strFormat)


        'table header borders
        RectF = New System.Drawing.RectangleF(pLeft, pTop + 60, 750, 30)
        e.Graphics.FillRectangle(Brushes.LightGray, Rectangle.Truncate(RectF))
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(RectF))
        'column borders
        RectF = New System.Drawing.RectangleF(pLeft, pTop + 60, 150, 30)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(RectF))
        e.Graphics.DrawString("Operaţiune", FontColHead, Brushes.Black, RectF, strFormat)
        'column borders
        RectF = New System.Drawing.RectangleF(pLeft + 150, pTop + 60, 150, 30)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(RectF))
        e.Graphics.DrawString("Tip document", FontColHead, Brushes.Black, RectF, strFormat)
        'column borders
        RectF = New System.Drawing.RectangleF(pLeft + 300, pTop + 60, 150, 30)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(RectF))
        e.Graphics.DrawString("Identificare document", FontColHead, Brushes.Black, RectF, strFormat)
        'column borders
        RectF = New System.Drawing.RectangleF(pLeft + 450, pTop + 60, 150, 30)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(RectF))
        e.Graphics.DrawString("Utilizator", FontColHead, Brushes.Black, RectF, strFormat)
        'column borders
        RectF = New System.Drawing.RectangleF(pLeft + 600, pTop + 60, 150, 30)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(RectF))
        e.Graphics.DrawString("Data şi ora operaţiune", FontColHead, Brushes.Black, RectF, strFormat)
        '
        'table rows borders
        For i = 0 To linesPerPage
            ' Top of slot i: with pTop 35, slot 0 starts at 125 and slot 30 at 1025, so the grid
            ' ends at 1055. All 31 slots are drawn even when fewer rows remain.
            nCurrentLine = pTop + i * 30 + 90
            RectF = New System.Drawing.RectangleF(pLeft, nCurrentLine, 750, 30)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(RectF))
            'column borders
            RectF = New System.Drawing.RectangleF(pLeft, nCurrentLine, 150, 30)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(RectF))
            'column borders
            RectF = New System.Drawing.RectangleF(pLeft + 150, nCurrentLine, 150, 30)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(RectF))
            'column borders
            RectF = New System.Drawing.RectangleF(pLeft + 300, nCurrentLine, 150, 30)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(RectF))
            'column borders
            RectF = New System.Drawing.RectangleF(pLeft + 450, nCurrentLine, 150, 30)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(RectF))
            'column borders
            RectF = New System.Drawing.RectangleF(pLeft + 600, nCurrentLine, 150, 30)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(RectF))
        Next
        '
        If pageCount * (linesPerPage + 1) + nLinesThisPage = dbGridView.Rows.Count + 1 Then
            pageCount = 0
            pageTotal = 0
            nLinesThisPage = 1
            e.HasMorePages = False
            Exit Sub
        End If
        '
        'table data
        nCurrentLine = pTop + 90
        RectF = New System.Drawing.RectangleF(pLeft, nCurrentLine, 150, 30)
        ' The page's first row is drawn before the loop. Cell 0 is never printed; cells 1 to 5
        ' fill the five columns in order.
        sTempString = dbGridView.Rows(pageCount * (linesPerPage + 1) + 0).Cells(1).Value.ToString
        e.Graphics.DrawString(sTempString, FontItem, Brushes.Black, RectF, strFormat)
        'column data
        RectF = New System.Drawing.RectangleF(pLeft + 150, nCurrentLine, 150, 30)
        sTempString = dbGridView.Rows(pageCount * (linesPerPage + 1) + 0).Cells(2).Value.ToString
        e.Graphics.DrawString(sTempString, FontItem, Brushes.Black, RectF, strFormat)
        'column data
        RectF = New System.Drawing.RectangleF(pLeft + 300, nCurrentLine, 150, 30)
        sTempString = dbGridView.Rows(pageCount * (linesPerPage + 1) + 0).Cells(3).Value.ToString
        e.Graphics.DrawString(sTempString, FontItem, Brushes.Black, RectF, strFormat)
        'column data
        RectF = New System.Drawing.RectangleF(pLeft + 450, nCurrentLine, 150, 30)
        sTempString = dbGridView.Rows(pageCount * (linesPerPage + 1) + 0).Cells(4).Value.ToString
        e.Graphics.DrawString(sTempString, FontItem, Brushes.Black, RectF, strFormat)
        'column data
        RectF = New System.Drawing.RectangleF(pLeft + 600, nCurrentLine, 150, 30)
        sTempString = dbGridView.Rows(pageCount * (linesPerPage + 1) + 0).Cells(5).Value.ToString
        e.Graphics.DrawString(sTempString, FontItem, Brushes.Black, RectF, strFormat)
        '
        For nLinesThisPage = 1 To linesPerPage
            ' Ends the run once the next index would be past the last row: with 70 rows, page 2
            ' starts at row 62, rows 62 to 69 print, and the test fires at nLinesThisPage = 8.
            If pageCount * (linesPerPage + 1) + nLinesThisPage = dbGridView.Rows.Count Then
                pageCount = 0
                pageTotal = 0
                nLinesThisPage = 1
                e.HasMorePages = False
                Exit Sub
            End If
            'table data
            nCurrentLine = pTop + nLinesThisPage * 30 + 90
            RectF = New System.Drawing.RectangleF(pLeft, nCurrentLine, 150, 30)
            sTempString = dbGridView.Rows(pageCount * (linesPerPage + 1) + nLinesThisPage).Cells(1).Value.ToString
            e.Graphics.DrawString(sTempString, FontItem, Brushes.Black, RectF, strFormat)
            'column data
            RectF = New System.Drawing.RectangleF(pLeft + 150, nCurrentLine, 150, 30)
            sTempString = dbGridView.Rows(pageCount * (linesPerPage + 1) + nLinesThisPage).Cells(2).Value.ToString
            e.Graphics.DrawString(sTempString, FontItem, Brushes.Black, RectF, strFormat)
            'column data
            RectF = New System.Drawing.RectangleF(pLeft + 300, nCurrentLine, 150, 30)
            sTempString = dbGridView.Rows(pageCount * (linesPerPage + 1) + nLinesThisPage).Cells(3).Value.ToString
            e.Graphics.DrawString(sTempString, FontItem, Brushes.Black, RectF, strFormat)
            'column data
            RectF = New System.Drawing.RectangleF(pLeft + 450, nCurrentLine, 150, 30)
            sTempString = dbGridView.Rows(pageCount * (linesPerPage + 1) + nLinesThisPage).Cells(4).Value.ToString
            e.Graphics.DrawString(sTempString, FontItem, Brushes.Black, RectF, strFormat)
            'column data
            RectF = New System.Drawing.RectangleF(pLeft + 600, nCurrentLine, 150, 30)
            sTempString = dbGridView.Rows(pageCount * (linesPerPage + 1) + nLinesThisPage).Cells(5).Value.ToString
            e.Graphics.DrawString(sTempString, FontItem, Brushes.Black, RectF, strFormat)
        Next
        '
        'increment pagecount
        pageCount = pageCount + 1

        ' A page that filled all 31 slots ends the run only if it was the last counted page: with
        ' 62 rows, pageTotal is 2, so after page 1 pageCount becomes 2 and the counters reset.
        If pageCount < pageTotal Then
            e.HasMorePages = True
        Else
            pageCount = 0
            pageTotal = 0
            nLinesThisPage = 1
            e.HasMorePages = False
        End If
        Finally
            ' Finally also runs on both Exit Sub paths, so the fonts and the format are released
            ' on every page.
            FontTitlu.Dispose()
            FontHead.Dispose()
            FontColHead.Dispose()
            FontItem.Dispose()
            strFormat.Dispose()
        End Try
    End Sub
End Class
