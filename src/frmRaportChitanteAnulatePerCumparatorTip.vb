' Renders the rows of the DataGridView on frmRaportChitanteAnulatePerCumparator as a paged, boxed
' table through PrintDocument1, and lets the user page through, zoom and print that output. Load
' takes the grid. BeginPrint and PrintPage then share pageCount, pageTotal and linesPerPage as a
' cursor across the pages of one print run, and reset them once the total line is drawn.
' nNrOfPages keeps the page count after that reset so the navigation buttons can clamp
' DisplayPage, which they copy into PrintPreviewControl1.StartPage. The print button sends the
' same document to a chosen printer, so PrintPage runs again from page 0.
Imports System.Drawing.Printing
Imports System.Math

Public Class frmRaportChitanteAnulatePerCumparatorTip
    ''' <summary>
    ''' Zero-based index of the page PrintPage is drawing; the first data row of that page is
    ''' pageCount * (linesPerPage + 1).
    ''' </summary>
    Private pageCount As Integer
    ''' <summary>
    ''' Pages in the current print run; 0 means not yet computed, which makes PrintPage recompute it
    ''' and linesPerPage on its next call.
    ''' </summary>
    Private pageTotal As Integer
    ''' <summary>
    ''' Zero-based page shown in the preview; the status bar shows it plus one.
    ''' </summary>
    Private DisplayPage As Integer
    ''' <summary>
    ''' Copy of pageTotal that survives the reset at the end of a run; it stays 0 until PrintPage
    ''' has run once, so until then Next does nothing and Last goes to page 0.
    ''' </summary>
    Dim nNrOfPages As Integer
    ''' <summary>
    ''' Index of the last row slot on a page, so each page has linesPerPage + 1 slots (30), and the
    ''' total line takes one of them.
    ''' </summary>
    Private linesPerPage As Integer
    ''' <summary>
    ''' Source grid belonging to another form; this form only reads it.
    ''' </summary>
    Dim dbGridView As DataGridView

    Private Sub frmRaportChitanteAnulatePerCumparatorTip_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' ToolStripButton7 also ends up here, because its Close raises this event.
        Me.Dispose()
    End Sub

    Private Sub frmRaportChitanteAnulatePerCumparatorTip_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Reads the grid through the other form's default instance, so that form must already hold
        ' the rows before this one loads.
        dbGridView = frmRaportChitanteAnulatePerCumparator.DataGridView1

        PrintPreviewControl1.Zoom = 1
        ToolStripStatusLabel3.Text = "Zoom: 100%"
        ToolStripStatusLabel1.Text = "Pagina curentă: 1"

        ' Uses the same formula as PrintPage with 30 slots: 59 rows give ceiling(60/30) = 2, and
        ' 60 rows give ceiling(61/30) = 3 because the total line needs its own slot. The resulting
        ' integer becomes the document name.
        PrintDocument1.DocumentName = CInt(Ceiling((dbGridView.Rows.Count + 1) / 30))

    End Sub
    ''' <summary>
    ''' Gives each of the three status labels 205/640 of the form width; at a width of 640 each
    ''' label is 205, which leaves 25 spare.
    ''' </summary>
    Private Sub frmRaportChitanteAnulatePerCumparatorTip_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Resize
        'minim pagina curenta
        ToolStripStatusLabel1.Width = Me.Width * 205 / 640
        'minim numar de pagini
        ToolStripStatusLabel2.Width = Me.Width * 205 / 640
        ToolStripStatusLabel3.Width = Me.Width * 205 / 640
    End Sub
    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click

        ' Jumps to the first page and keeps DisplayPage in step, so Previous and Next continue
        ' from here.
        PrintPreviewControl1.StartPage = 0
        DisplayPage = 0
        ToolStripStatusLabel1.Text = "Pagina curentă: 1"

    End Sub
    Private Sub ToolStripButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton3.Click

        ' Stops at page 0, so the label never shows a page below 1.
        If (DisplayPage <> 0) Then
            DisplayPage = DisplayPage - 1
            PrintPreviewControl1.StartPage = DisplayPage
            ToolStripStatusLabel1.Text = "Pagina curentă: " & DisplayPage + 1
        End If

    End Sub
    Private Sub ToolStripButton4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton4.Click

        ' The upper bound comes from nNrOfPages; with 3 pages, DisplayPage stops at 2.
        If (DisplayPage < (nNrOfPages - 1)) Then
            DisplayPage = DisplayPage + 1
            PrintPreviewControl1.StartPage = DisplayPage
            ToolStripStatusLabel1.Text = "Pagina curentă: " & DisplayPage + 1
        End If

    End Sub
    Private Sub ToolStripButton5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton5.Click

        ' Math.Max keeps the target at 0 when nNrOfPages is still 0, instead of -1.
        PrintPreviewControl1.StartPage = Math.Max(nNrOfPages - 1, 0)
        DisplayPage = Math.Max(nNrOfPages - 1, 0)
        ToolStripStatusLabel1.Text = "Pagina curentă: " & DisplayPage + 1

    End Sub
    Private Sub LătimeaPaginiiToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LătimeaPaginiiToolStripMenuItem.Click

        ' Each zoom item also rewrites ToolStripStatusLabel3, so the status bar matches the scale
        ' just chosen.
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

        ' Opens the Prezentare.htm topic inside the ixmeLia.chm help file.
        Help.ShowHelp(Me, "ixmeLia.chm", HelpNavigator.Topic, "Prezentare.htm")

    End Sub
    Private Sub ToolStripButton7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton7.Click

        Me.Close()

    End Sub
    ''' <summary>
    ''' Draws one page per call: a three-box heading, a gray column header, a 30-slot grid, and then
    ''' up to 30 grid rows or the total line. pageCount advances between calls, and HasMorePages
    ''' asks the framework for another call.
    ''' </summary>
    Private Sub PrintDocument1_PrintPage(ByVal sender As System.Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument1.PrintPage

        'definire pagina
        Dim leftMargin As Single = 35
        Dim topMargin As Single = 35
        Dim cValoare As String = ""
        Dim i As Integer
        Dim j As Integer
        ' k counts slots within the page; slot 0 is drawn before the loop, so k starts at 1.
        Dim k As Integer = 1
        ' The Finally block disposes these fonts on every exit path, including the Exit Sub inside
        ' the loop.
        Dim newFont_H1 As New Font("Arial", 14, FontStyle.Bold, GraphicsUnit.Point)
        Dim newFont_H2 As New Font("Arial", 11, FontStyle.Bold, GraphicsUnit.Point)
        Dim newFont_L As New Font("Arial", 10, FontStyle.Regular, GraphicsUnit.Point)
        Dim newFont_R As New Font("Arial", 9, FontStyle.Regular, GraphicsUnit.Point)
        Dim newFont_T As New Font("Arial", 9, FontStyle.Bold, GraphicsUnit.Point)

        'initializari
        If (pageTotal = 0) Then
            ' On the first call of a run, 29 gives 30 slots per page, and pageTotal counts one
            ' extra slot for the total line; for example, 45 rows give ceiling(46/30) = 2 pages.
            linesPerPage = 29
            pageTotal = Ceiling((dbGridView.Rows.Count + 1) / (linesPerPage + 1))
            ' Copied for the navigation buttons, because pageTotal is zeroed at the end of the
            ' run.
            nNrOfPages = pageTotal
            ToolStripStatusLabel2.Text = "Număr de pagini: " & pageTotal
        End If
        ' The heading is three boxes, each 90 high: firm name (275), gray title (275) and page
        ' number (200), 750 wide in all to match the table below.
        Dim boundsf As New RectangleF(leftMargin, topMargin, 275, 90)
        Dim sf As New StringFormat(StringFormatFlags.NoClip)
        Try
        Dim settings As New AppSettings(AppSettings.Config.PrivateFile)
        ' Centres all text in its box; HotkeyPrefix.None keeps an ampersand in the data from
        ' turning into an underline.
        sf.Alignment = StringAlignment.Center
        sf.HotkeyPrefix = Drawing.Text.HotkeyPrefix.None
        Dim sFirma As String
        ' In the demo build the firm name comes from InfoFirma with " DEMO" added; otherwise the
        ' global sDenumireFirma is used.
        If (bDemoVersion) Then
            sFirma = InfoFirma.Get_InfoFirma("Denumire") & " DEMO"
        Else
            sFirma = sDenumireFirma
        End If
        e.Graphics.DrawString(sFirma, newFont_H2, Brushes.Black, boundsf, sf)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(boundsf))
        boundsf = New RectangleF(leftMargin + 275, topMargin, 275, 90)
        e.Graphics.FillRectangle(Brushes.LightGray, Rectangle.Truncate(boundsf))
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(boundsf))
        ' The title box is shifted down 5 to give the two-line title a gap at the top.
        boundsf = New RectangleF(leftMargin + 275, topMargin + 5, 275, 85)
        ' The second title line is the other form's caption from its 38th character onward; a
        ' shorter caption gives an empty line.
        e.Graphics.DrawString("Raport chitanţe anulate / cumpărător" & vbNewLine & Mid(frmRaportChitanteAnulatePerCumparator.Text, 38), newFont_H1, Brushes.Black, boundsf, sf)
        boundsf = New RectangleF(leftMargin + 550, topMargin, 200, 90)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(boundsf))
        boundsf = New RectangleF(leftMargin + 550, topMargin + 25, 200, 20)
        ' pageCount is zero-based, so the first page reads "Pagina 1 din N".
        e.Graphics.DrawString("Pagina " & pageCount + 1 & " din " & pageTotal, newFont_L, Brushes.Black, boundsf, sf)
        ' The column header row sits at top+90 and is 30 high; the widths 100, 100, 80, 150, 120,
        ' 100 and 100 add up to 750 and are repeated by every grid and data row below.
        boundsf = New RectangleF(leftMargin, topMargin + 90, 750, 30)
        e.Graphics.FillRectangle(Brushes.LightGray, Rectangle.Truncate(boundsf))
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(boundsf))
        boundsf = New RectangleF(leftMargin, topMargin + 90, 100, 30)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(boundsf))
        e.Graphics.DrawString("Serie", newFont_L, Brushes.Black, boundsf, sf)
        boundsf = New RectangleF(leftMargin + 100, topMargin + 90, 100, 30)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(boundsf))
        e.Graphics.DrawString("Număr", newFont_L, Brushes.Black, boundsf, sf)
        boundsf = New RectangleF(leftMargin + 200, topMargin + 90, 80, 30)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(boundsf))
        e.Graphics.DrawString("Data", newFont_L, Brushes.Black, boundsf, sf)
        boundsf = New RectangleF(leftMargin + 280, topMargin + 90, 150, 30)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(boundsf))
        e.Graphics.DrawString("Cumpărător", newFont_L, Brushes.Black, boundsf, sf)
        boundsf = New RectangleF(leftMargin + 430, topMargin + 90, 120, 30)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(boundsf))
        e.Graphics.DrawString("Nr. ordine Reg. Com.", newFont_L, Brushes.Black, boundsf, sf)
        boundsf = New RectangleF(leftMargin + 550, topMargin + 90, 100, 30)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(boundsf))
        e.Graphics.DrawString("CIF / CNP", newFont_L, Brushes.Black, boundsf, sf)
        boundsf = New RectangleF(leftMargin + 650, topMargin + 90, 100, 30)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(boundsf))
        e.Graphics.DrawString("Total", newFont_L, Brushes.Black, boundsf, sf)

        'matricea
        For j = 0 To linesPerPage
            i = topMargin + j * 30 + 120
            boundsf = New RectangleF(leftMargin, CSng(i), 750, 30)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(boundsf))
            boundsf = New RectangleF(leftMargin, CSng(i), 100, 30)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(boundsf))
            boundsf = New RectangleF(leftMargin + 100, CSng(i), 100, 30)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(boundsf))
            boundsf = New RectangleF(leftMargin + 200, CSng(i), 80, 30)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(boundsf))
            boundsf = New RectangleF(leftMargin + 280, CSng(i), 150, 30)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(boundsf))
            boundsf = New RectangleF(leftMargin + 430, CSng(i), 120, 30)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(boundsf))
            boundsf = New RectangleF(leftMargin + 550, CSng(i), 100, 30)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(boundsf))
            boundsf = New RectangleF(leftMargin + 650, CSng(i), 100, 30)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(boundsf))
        Next
        'datele
        If (pageCount * (linesPerPage + 1) + k = dbGridView.Rows.Count + 1) Then
            i = topMargin + 120
            boundsf = New RectangleF(leftMargin + 550, CSng(i), 100, 30)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(boundsf))
            e.Graphics.DrawString("Total:", newFont_T, Brushes.Black, boundsf, sf)
            boundsf = New RectangleF(leftMargin + 650, CSng(i), 100, 30)
            ' The total value is copied from the other form's status label, not summed here.
            e.Graphics.DrawString(frmRaportChitanteAnulatePerCumparator.ToolStripStatusLabel2.Text, newFont_T, Brushes.Black, boundsf, sf)
            ' Resets the cursor so the next run, such as printing after the preview, starts at
            ' page 0.
            pageCount = 0
            pageTotal = 0
            k = 1
            e.HasMorePages = False
        Else
            i = topMargin + 120
            boundsf = New RectangleF(leftMargin, CSng(i), 100, 30)
            ' Slot 0 holds the page's first row, at index pageCount * 30; cells 0 to 6 go to the
            ' seven columns in order.
            cValoare = dbGridView.Rows(pageCount * (linesPerPage + 1)).Cells(0).Value.ToString
            e.Graphics.DrawString(cValoare, newFont_R, Brushes.Black, boundsf, sf)
            boundsf = New RectangleF(leftMargin + 100, CSng(i), 100, 30)
            cValoare = dbGridView.Rows(pageCount * (linesPerPage + 1)).Cells(1).Value.ToString
            e.Graphics.DrawString(cValoare, newFont_R, Brushes.Black, boundsf, sf)
            boundsf = New RectangleF(leftMargin + 200, CSng(i), 80, 30)
            cValoare = dbGridView.Rows(pageCount * (linesPerPage + 1)).Cells(2).Value.ToString
            e.Graphics.DrawString(cValoare, newFont_R, Brushes.Black, boundsf, sf)
            boundsf = New RectangleF(leftMargin + 280, CSng(i), 150, 30)
            cValoare = dbGridView.Rows(pageCount * (linesPerPage + 1)).Cells(3).Value.ToString
            e.Graphics.DrawString(cValoare, newFont_R, Brushes.Black, boundsf, sf)
            boundsf = New RectangleF(leftMargin + 430, CSng(i), 120, 30)
            cValoare = dbGridView.Rows(pageCount * (linesPerPage + 1)).Cells(4).Value.ToString
            e.Graphics.DrawString(cValoare, newFont_R, Brushes.Black, boundsf, sf)
            boundsf = New RectangleF(leftMargin + 550, CSng(i), 100, 30)
            cValoare = dbGridView.Rows(pageCount * (linesPerPage + 1)).Cells(5).Value.ToString
            e.Graphics.DrawString(cValoare, newFont_R, Brushes.Black, boundsf, sf)
            boundsf = New RectangleF(leftMargin + 650, CSng(i), 100, 30)
            cValoare = dbGridView.Rows(pageCount * (linesPerPage + 1)).Cells(6).Value.ToString
            e.Graphics.DrawString(cValoare, newFont_R, Brushes.Black, boundsf, sf)

            ' Fills slots 1 to 29 with rows pageCount * 30 + k.
            While (Not (k > linesPerPage))
                ' When the next row index equals Rows.Count, the data is exhausted and slot k gets
                ' the total. For example, with 59 rows this is reached on page index 1 at k = 29,
                ' the last slot.
                If (pageCount * (linesPerPage + 1) + k = dbGridView.Rows.Count) Then
                    i = topMargin + k * 30 + 120
                    boundsf = New RectangleF(leftMargin + 550, CSng(i), 100, 30)
                    e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(boundsf))
                    e.Graphics.DrawString("Total:", newFont_T, Brushes.Black, boundsf, sf)
                    boundsf = New RectangleF(leftMargin + 650, CSng(i), 100, 30)
                    e.Graphics.DrawString(frmRaportChitanteAnulatePerCumparator.ToolStripStatusLabel2.Text, newFont_T, Brushes.Black, boundsf, sf)
                    pageCount = 0
                    pageTotal = 0
                    k = 1
                    e.HasMorePages = False
                    ' Exit Sub skips the pageCount step below, while the Finally block still
                    ' disposes the fonts.
                    Exit Sub
                End If
                i = topMargin + k * 30 + 120
                boundsf = New RectangleF(leftMargin, CSng(i), 100, 30)
                cValoare = dbGridView.Rows(pageCount * (linesPerPage + 1) + k).Cells(0).Value.ToString
                e.Graphics.DrawString(cValoare, newFont_R, Brushes.Black, boundsf, sf)
                boundsf = New RectangleF(leftMargin + 100, CSng(i), 100, 30)
                cValoare = dbGridView.Rows(pageCount * (linesPerPage + 1) + k).Cells(1).Value.ToString
                e.Graphics.DrawString(cValoare, newFont_R, Brushes.Black, boundsf, sf)
                boundsf = New RectangleF(leftMargin + 200, CSng(i), 80, 30)
                cValoare = dbGridView.Rows(pageCount * (linesPerPage + 1) + k).Cells(2).Value.ToString
                e.Graphics.DrawString(cValoare, newFont_R, Brushes.Black, boundsf, sf)
                boundsf = New RectangleF(leftMargin + 280, CSng(i), 150, 30)
                cValoare = dbGridView.Rows(pageCount * (linesPerPage + 1) + k).Cells(3).Value.ToString
                e.Graphics.DrawString(cValoare, newFont_R, Brushes.Black, boundsf, sf)
                boundsf = New RectangleF(leftMargin + 430, CSng(i), 120, 30)
                cValoare = dbGridView.Rows(pageCount * (linesPerPage + 1) + k).Cells(4).Value.ToString
                e.Graphics.DrawString(cValoare, newFont_R, Brushes.Black, boundsf, sf)
                boundsf = New RectangleF(leftMargin + 550, CSng(i), 100, 30)
                cValoare = dbGridView.Rows(pageCount * (linesPerPage + 1) + k).Cells(5).Value.ToString
                e.Graphics.DrawString(cValoare, newFont_R, Brushes.Black, boundsf, sf)
                boundsf = New RectangleF(leftMargin + 650, CSng(i), 100, 30)
                cValoare = dbGridView.Rows(pageCount * (linesPerPage + 1) + k).Cells(6).Value.ToString
                e.Graphics.DrawString(cValoare, newFont_R, Brushes.Black, boundsf, sf)
                k = k + 1
            End While
            'verificam daca mai sunt pagini
            pageCount = pageCount + 1
            ' After a full page the cursor moves on by 30 rows. When the rows end exactly at a
            ' page boundary, pageTotal already counted one more page, so printing continues and
            ' the next call takes the total-only branch; for example, 60 rows give pageCount 2
            ' against pageTotal 3.
            If (pageCount < pageTotal) Then
                e.HasMorePages = True
            Else
                pageCount = 0
                pageTotal = 0
                k = 1
                e.HasMorePages = False
            End If
        End If
        Finally
            newFont_H1.Dispose()
            newFont_H2.Dispose()
            newFont_L.Dispose()
            newFont_R.Dispose()
            newFont_T.Dispose()
            sf.Dispose()
        End Try

    End Sub

    Private Sub PrintDocument1_BeginPrint(ByVal sender As System.Object, ByVal e As System.Drawing.Printing.PrintEventArgs) Handles PrintDocument1.BeginPrint
        ' Starts every run, whether preview or printer, from page 0 and forces PrintPage to
        ' recompute pageTotal, in case an earlier run stopped partway.
        pageCount = 0
        pageTotal = 0
    End Sub

    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click

        ' Configure the dialog and display it.
        PrintDialog1.AllowPrintToFile = False
        ' Page ranges and selection are turned off because PrintPage draws the whole document from
        ' page 0 without reading them.
        PrintDialog1.AllowSelection = False
        PrintDialog1.AllowSomePages = False
        PrintDialog1.Document = PrintDocument1

        If (PrintDialog1.ShowDialog() = DialogResult.OK) Then
            ' Set the PrinterSettings object of the PrintDocument to the
            ' PrinterSettings object of the PrintDialog.
            PrintDocument1.PrinterSettings = PrintDialog1.PrinterSettings
            ' previzualizarea (in Mono) lasa documentul legat de controlerul ei; tiparirea trebuie sa mearga la imprimanta
            PrintDocument1.PrintController = New ControlerTiparire()
            ' Print raises BeginPrint and then PrintPage until HasMorePages is False, so
            ' pagination runs again against the grid's current rows.
            PrintDocument1.Print()
        End If

    End Sub

End Class
