''' <summary>
''' Previews and prints the table held by another form's grid, drawing it page by page on
''' PrintDocument1 and letting the user page and zoom through PrintPreviewControl1. Load takes a
''' reference to frmRaportAvizeEmise's grid. Each run, whether preview or printer, starts in
''' BeginPrint, which zeroes pageCount and pageTotal. PrintPage then draws one page per call,
''' advancing pageCount and setting HasMorePages until it reaches the slot after the last row, where
''' it writes a total line and resets the counters. The navigation buttons move DisplayPage within
''' nNrOfPages, which PrintPage fills in on the first page of a run, so they only move once a
''' preview has been rendered.
''' </summary>
Public Class frmRaportAvizeEmiseTip
    ''' <summary>
    ''' Zero-based index of the page PrintPage is drawing in the current run; each page starts at
    ''' grid row pageCount * (linesPerPage + 1).
    ''' </summary>
    Dim pageCount As Integer
    ''' <summary>
    ''' Page count of the current run; 0 means PrintPage has not computed it yet, which is how its
    ''' first call in a run knows to set linesPerPage and count the pages. It goes back to 0 at the
    ''' end of each run and in BeginPrint.
    ''' </summary>
    Dim pageTotal As Integer
    ''' <summary>
    ''' Zero-based page shown in the preview; the status label always shows DisplayPage + 1.
    ''' </summary>
    Dim DisplayPage As Integer
    ''' <summary>
    ''' Copy of pageTotal that survives the reset at the end of a run, so the navigation buttons can
    ''' bound DisplayPage after the preview has finished; it stays 0 until the first PrintPage call.
    ''' </summary>
    Dim nNrOfPages As Integer
    ''' <summary>
    ''' Index of the last row slot on a page, set to 30, so a page has slots 0 to 30 and
    ''' linesPerPage + 1 is the stride through the grid rows from one page to the next.
    ''' </summary>
    Dim linesPerPage As Integer
    ''' <summary>
    ''' Reference to the report form's grid control itself, so each PrintPage call reads its rows as
    ''' they are at that moment.
    ''' </summary>
    Private dbGridView As DataGridView

    Private Sub frmRaportAvizeEmiseTip_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        MyBase.Dispose()
    End Sub

    Private Sub frmRaportAvizeEmiseTip_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Uses the default instance of frmRaportAvizeEmise, whose grid should already hold its
        ' rows, since the page count below and every PrintPage call read them.
        dbGridView = frmRaportAvizeEmise.DataGridView1

        ' Zoom is a factor where 1 means 100%; the status label text is kept in step by hand here
        ' and in every zoom handler.
        Me.PrintPreviewControl1.Zoom = 1        ' startup zoom is 100 in percentage
        ToolStripStatusLabel3.Text = "Zoom: 100%"
        ToolStripStatusLabel1.Text = "Pagina curentă: 1"
        ' Same page count formula as PrintPage ((rows + 1) / 31, rounded up). 45 rows gives "2".
        PrintDocument1.DocumentName = CStr(CInt(Math.Ceiling((dbGridView.Rows.Count + 1) / 31)))
    End Sub

    Private Sub frmRaportAvizeEmiseTip_Resize(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Resize
        ' Each of the three status labels gets 205/640 of the form width, together about 96% of
        ' it; the Double result is converted to Integer on assignment, so a width of 800 gives
        ' 256.25, stored as 256.
        ToolStripStatusLabel1.Width = Me.Width * 205 / 640
        ToolStripStatusLabel2.Width = Me.Width * 205 / 640
        ToolStripStatusLabel3.Width = Me.Width * 205 / 640
    End Sub

    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        ' Resets DisplayPage along with StartPage so that Previous and Next continue from page 0.
        PrintPreviewControl1.StartPage = 0
        DisplayPage = 0
        ToolStripStatusLabel1.Text = "Pagina curentă: 1"
    End Sub

    Private Sub ToolStripButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton3.Click
        ' Previous stops at page 0; from DisplayPage 2 it moves to 1 and the label reads "Pagina
        ' curentă: 2".
        If DisplayPage <> 0 Then
            DisplayPage -= 1
            PrintPreviewControl1.StartPage = DisplayPage
            ToolStripStatusLabel1.Text = ("Pagina curentă: " & (DisplayPage + 1))
        End If
    End Sub

    Private Sub ToolStripButton4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton4.Click
        ' Next only moves while another page exists: with nNrOfPages 3, DisplayPage reaches at
        ' most 2. While nNrOfPages is still 0, the test 0 < -1 fails and nothing moves.
        If DisplayPage < (nNrOfPages - 1) Then
            DisplayPage += 1
            PrintPreviewControl1.StartPage = DisplayPage
            ToolStripStatusLabel1.Text = "Pagina curentă: " & (DisplayPage + 1)
        End If
    End Sub

    Private Sub ToolStripButton5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton5.Click
        ' Math.Max keeps the last page at 0 when nNrOfPages is still 0, so StartPage is never set
        ' to -1.
        PrintPreviewControl1.StartPage = Math.Max(nNrOfPages - 1, 0)
        DisplayPage = Math.Max(nNrOfPages - 1, 0)
        ToolStripStatusLabel1.Text = "Pagina curentă: " & (DisplayPage + 1)
    End Sub

    Private Sub LătimeaPaginiiToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LătimeaPaginiiToolStripMenuItem.Click
        ' AutoZoom lets the control pick the scale itself, so the label shows "Auto" instead of a
        ' percentage.
        PrintPreviewControl1.AutoZoom = True
        ToolStripStatusLabel3.Text = "Zoom: Auto"
    End Sub

    Private Sub ToolStripMenuItem6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem6.Click
        ' 4 on the same scale as the startup zoom means 400%; the other items use 2, 1, 0.5 and
        ' 0.25 in the same way.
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
        ' Opens the Prezentare.htm topic of the compiled help file ixmeLia.chm with this form as
        ' parent.
        Help.ShowHelp(CType(Me, Control), "ixmeLia.chm", HelpNavigator.Topic, "Prezentare.htm")
        Return
    End Sub

    Private Sub ToolStripButton7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton7.Click
        ' Closing the form raises FormClosing, handled above.
        Me.Close()
    End Sub

    Private Sub PrintDocument1_PrintPage(ByVal sender As System.Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument1.PrintPage
        ' Origin of all drawing on the page; the table is 750 wide from x 35, and its 31 row slots
        ' end at y 1055.
        Dim xLeft As Single = 35
        Dim yTop As Single = 35
        Dim vText As String = ""
        Dim i, j As Integer
        Dim lin As Integer = 1

        ' font creation
        Dim fTitluMare As New Font("Arial", 14, FontStyle.Bold, GraphicsUnit.Point)
        Dim fTitlu As New Font("Arial", 11, FontStyle.Bold, GraphicsUnit.Point)
        Dim fNormal As New Font("Arial", 10, FontStyle.Regular, GraphicsUnit.Point)
        Dim fRegular As New Font("Arial", 9, FontStyle.Regular, GraphicsUnit.Point)
        Dim fBold As New Font("Arial", 9, FontStyle.Bold, GraphicsUnit.Point)

        ' Only the first call of a run finds pageTotal at 0, because BeginPrint or the previous
        ' run's end left it there; later pages of the same run skip this block.
        If pageTotal = 0 Then
            linesPerPage = 30
            ' Each page holds linesPerPage + 1 = 31 rows, and the total takes the slot after the
            ' last row. For 65 rows, 65 \ 31 + 1 gives 3, and nNrOfPages keeps this value for the
            ' navigation buttons.
            pageTotal = dbGridView.Rows.Count \ (linesPerPage + 1) + 1
            nNrOfPages = pageTotal
            ToolStripStatusLabel2.Text = "Număr de pagini: " & pageTotal
        End If

        ' print header desired information, you can change it based on your gridview
        Dim layoutRectangle As New RectangleF(xLeft, yTop, 275, 60)
        ' NoClip lets text that is too long run past its cell instead of being cut off; every cell
        ' on the page is drawn with this centred format.
        Dim strFormat As New StringFormat(StringFormatFlags.NoClip)
        Dim appSettings As New AppSettings(AppSettings.Config.PrivateFile)

        strFormat.Alignment = StringAlignment.Center
        ' With HotkeyPrefix None an "&" in a name is printed as written instead of being taken as
        ' an underline marker.
        strFormat.HotkeyPrefix = Drawing.Text.HotkeyPrefix.None

        Dim vDenumireFirma As String

        ' In the demo case the name comes from InfoFirma's "Denumire" with " DEMO" appended;
        ' otherwise it is sDenumireFirma.
        If bDemoVersion Then
            vDenumireFirma = InfoFirma.Get_InfoFirma("Denumire") & " DEMO"
        Else : vDenumireFirma = sDenumireFirma
        End If

        ' Header band of three boxes across the 750-wide table: company name (275 wide), the
        ' report form's caption on grey (275), and the page box (200).
        e.Graphics.DrawString(vDenumireFirma, fTitlu, Brushes.Black, layoutRectangle, strFormat)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(layoutRectangle))

        layoutRectangle = New RectangleF(xLeft + 275, yTop, 275, 60)
        e.Graphics.FillRectangle(Brushes.LightGray, Rectangle.Truncate(layoutRectangle))
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(layoutRectangle))
        layoutRectangle = New RectangleF(xLeft + 275, yTop + 5, 275, 55)
        e.Graphics.DrawString(frmRaportAvizeEmise.Text, fTitluMare, Brushes.Black, layoutRectangle, strFormat)


        layoutRectangle = New RectangleF(xLeft + 550, yTop, 200, 60)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(layoutRectangle))
        layoutRectangle = New RectangleF(xLeft + 550, yTop + 25, 200, 20)
        ' pageCount is zero-based, so the second page of three reads "Pagina 2 din 3".
        e.Graphics.DrawString("Pagina " & (pageCount + 1) & " din " & pageTotal, fNormal, Brushes.Black, layoutRectangle, strFormat)


        'datele informative multiple pe naveta
        layoutRectangle = New RectangleF(xLeft, yTop + 60, 750, 30)
        ' Column header row at yTop + 60, 30 high, whose seven columns start at x offsets 0, 100,
        ' 200, 280, 430, 550 and 650 with widths 100, 100, 80, 150, 120, 100 and 100, summing to
        ' 750; the data and total cells below reuse these offsets.
        e.Graphics.FillRectangle(Brushes.LightGray, Rectangle.Truncate(layoutRectangle))

        ' Draw the horz lines from top to bottom
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(layoutRectangle))



        layoutRectangle = New RectangleF(xLeft, yTop + 60, 100, 30)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(layoutRectangle))
        e.Graphics.DrawString("Serie", fNormal, Brushes.Black, layoutRectangle, strFormat)

        ' Draw the horz lines from top to bottom
        layoutRectangle = New RectangleF(xLeft + 100, yTop + 60, 100, 30)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(layoutRectangle))
        e.Graphics.DrawString("Număr", fNormal, Brushes.Black, layoutRectangle, strFormat)

        ' Draw the horz lines from top to bottom
        layoutRectangle = New RectangleF(xLeft + 200, yTop + 60, 80, 30)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(layoutRectangle))
        e.Graphics.DrawString("Data", fNormal, Brushes.Black, layoutRectangle, strFormat)

        ' Draw the horz lines from top to bottom
        layoutRectangle = New RectangleF(xLeft + 280, yTop + 60, 150, 30)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(layoutRectangle))
        e.Graphics.DrawString("Cumpărător", fNormal, Brushes.Black, layoutRectangle, strFormat)

        ' Draw the horz lines from top to bottom
        layoutRectangle = New RectangleF(xLeft + 430, yTop + 60, 120, 30)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(layoutRectangle))
        e.Graphics.DrawString("Nr. ordine Reg. Com.", fNormal, Brushes.Black, layoutRectangle, strFormat)

        ' Draw the horz lines from top to bottom
        layoutRectangle = New RectangleF(xLeft + 550, yTop + 60, 100, 30)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(layoutRectangle))
        e.Graphics.DrawString("CIF / CNP", fNormal, Brushes.Black, layoutRectangle, strFormat)

        ' Draw the horz lines from top to bottom
        layoutRectangle = New RectangleF(xLeft + 650, yTop + 60, 100, 30)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(layoutRectangle))
        e.Graphics.DrawString("Total", fNormal, Brushes.Black, layoutRectangle, strFormat)



        ' Print each line of the file.
        For j = 0 To linesPerPage
            ' The full grid of 31 empty bordered slots is drawn first, slot j at yTop + 90 + 30 *
            ' j, so slot 30 spans 1025 to 1055. Text is written into these slots afterwards, so a
            ' part-filled page still shows all the lines.
            i = yTop + j * 30 + 90

            ' Draw the horz line
            layoutRectangle = New RectangleF(xLeft, i, 750, 30)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(layoutRectangle))


            ' Draw the horz lines from top to bottom
            layoutRectangle = New RectangleF(xLeft, i, 100, 30)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(layoutRectangle))

            ' Draw the horz lines from top to bottom
            layoutRectangle = New RectangleF(xLeft + 100, i, 100, 30)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(layoutRectangle))

            ' Draw the horz lines from top to bottom
            layoutRectangle = New RectangleF(xLeft + 200, i, 80, 30)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(layoutRectangle))

            ' Draw the horz lines from top to bottom
            layoutRectangle = New RectangleF(xLeft + 280, i, 150, 30)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(layoutRectangle))

            ' Draw the horz lines from top to bottom
            layoutRectangle = New RectangleF(xLeft + 430, i, 120, 30)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(layoutRectangle))

            ' Draw the horz lines from top to bottom
            layoutRectangle = New RectangleF(xLeft + 550, i, 100, 30)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(layoutRectangle))

            ' Draw the horz lines from top to bottom
            layoutRectangle = New RectangleF(xLeft + 650, i, 100, 30)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(layoutRectangle))

        Next j


        ' True when the page starts just past the last row, that is pageCount * 31 equals
        ' Rows.Count. This happens for an empty grid on page 0, or when the row count is a
        ' multiple of 31: with 31 rows, page 0 holds rows 0 to 30 and page 1 gets only the total
        ' in slot 0. Taking this branch keeps the else branch from reading a row past the end.
        If pageCount * (linesPerPage + 1) + lin = dbGridView.Rows.Count + 1 Then
            i = yTop + 90


            ' Draw the horz lines from top to bottom
            layoutRectangle = New RectangleF(xLeft + 550, i, 100, 30)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(layoutRectangle))
            e.Graphics.DrawString("Total:", fBold, Brushes.Black, layoutRectangle, strFormat)

            ' Draw the horz lines from top to bottom
            layoutRectangle = New RectangleF(xLeft + 650, i, 100, 30)
            ' The total is the text of the report form's ToolStripStatusLabel2, printed as it
            ' stands; nothing is summed here.
            e.Graphics.DrawString(frmRaportAvizeEmise.ToolStripStatusLabel2.Text, fBold, Brushes.Black, layoutRectangle, strFormat)

            ' Zeroing pageCount and pageTotal ends the run and leaves both ready for the next one,
            ' such as printing after the preview.
            pageCount = 0
            pageTotal = 0
            lin = 1
            e.HasMorePages = False

        Else

            i = yTop + 90


            layoutRectangle = New RectangleF(xLeft, i, 100, 30)
            ' Slot 0 holds row pageCount * 31, with Cells(0) to Cells(6) going to the seven
            ' columns in order.
            vText = dbGridView.Rows(pageCount * (linesPerPage + 1)).Cells(0).Value.ToString
            e.Graphics.DrawString(vText, fRegular, Brushes.Black, layoutRectangle, strFormat)

            layoutRectangle = New RectangleF(xLeft + 100, i, 100, 30)
            vText = dbGridView.Rows(pageCount * (linesPerPage + 1)).Cells(1).Value.ToString
            e.Graphics.DrawString(vText, fRegular, Brushes.Black, layoutRectangle, strFormat)

            layoutRectangle = New RectangleF(xLeft + 200, i, 80, 30)
            vText = dbGridView.Rows(pageCount * (linesPerPage + 1)).Cells(2).Value.ToString
            e.Graphics.DrawString(vText, fRegular, Brushes.Black, layoutRectangle, strFormat)

            layoutRectangle = New RectangleF(xLeft + 280, i, 150, 30)
            vText = dbGridView.Rows(pageCount * (linesPerPage + 1)).Cells(3).Value.ToString
            e.Graphics.DrawString(vText, fRegular, Brushes.Black, layoutRectangle, strFormat)

            layoutRectangle = New RectangleF(xLeft + 430, i, 120, 30)
            vText = dbGridView.Rows(pageCount * (linesPerPage + 1)).Cells(4).Value.ToString
            e.Graphics.DrawString(vText, fRegular, Brushes.Black, layoutRectangle, strFormat)

            layoutRectangle = New RectangleF(xLeft + 550, i, 100, 30)
            vText = dbGridView.Rows(pageCount * (linesPerPage + 1)).Cells(5).Value.ToString
            e.Graphics.DrawString(vText, fRegular, Brushes.Black, layoutRectangle, strFormat)

            layoutRectangle = New RectangleF(xLeft + 650, i, 100, 30)
            vText = dbGridView.Rows(pageCount * (linesPerPage + 1)).Cells(6).Value.ToString
            e.Graphics.DrawString(vText, fRegular, Brushes.Black, layoutRectangle, strFormat)


            ' Slots 1 to 30 take row pageCount * 31 + lin. When that index equals Rows.Count there
            ' is no such row, and the slot gets the total instead, which ends the run. With 45
            ' rows, page 1 starts at row 31, rows 32 to 44 fill slots 1 to 13, and the total lands
            ' in slot 14 at y 35 + 14 * 30 + 90 = 545.
            Do While Not lin > linesPerPage
                If (pageCount * (linesPerPage + 1) + lin) = dbGridView.Rows.Count Then
                    i = yTop + lin * 30 + 90


                    ' Draw the horz lines from top to bottom
                    layoutRectangle = New RectangleF(xLeft + 550, i, 100, 30)
                    e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(layoutRectangle))
                    e.Graphics.DrawString("Total:", fBold, Brushes.Black, layoutRectangle, strFormat)

                    ' Draw the horz lines from top to bottom
                    layoutRectangle = New RectangleF(xLeft + 650, i, 100, 30)
                    e.Graphics.DrawString(frmRaportAvizeEmise.ToolStripStatusLabel2.Text, fBold, Brushes.Black, layoutRectangle, strFormat)

                    pageCount = 0
                    pageTotal = 0
                    lin = 1
                    e.HasMorePages = False
                    ' This exit returns early, so the fonts and format are disposed here as well
                    ' as at the end.
                    DisposeAll(fTitluMare, fTitlu, fNormal, fRegular, fBold, strFormat)
                    Return
                Else
                    i = yTop + lin * 30 + 90
                    ' Draw the horz lines from top to bottom
                    layoutRectangle = New RectangleF(xLeft, i, 100, 30)
                    vText = dbGridView.Rows(pageCount * (linesPerPage + 1) + lin).Cells(0).Value.ToString
                    e.Graphics.DrawString(vText, fRegular, Brushes.Black, layoutRectangle, strFormat)

                    ' Draw the horz lines from top to bottom
                    layoutRectangle = New RectangleF(xLeft + 100, i, 100, 30)
                    vText = dbGridView.Rows(pageCount * (linesPerPage + 1) + lin).Cells(1).Value.ToString
                    e.Graphics.DrawString(vText, fRegular, Brushes.Black, layoutRectangle, strFormat)

                    ' Draw the horz lines from top to bottom
                    layoutRectangle = New RectangleF(xLeft + 200, i, 80, 30)
                    vText = dbGridView.Rows(pageCount * (linesPerPage + 1) + lin).Cells(2).Value.ToString
                    e.Graphics.DrawString(vText, fRegular, Brushes.Black, layoutRectangle, strFormat)

                    ' Draw the horz lines from top to bottom
                    layoutRectangle = New RectangleF(xLeft + 280, i, 150, 30)
                    vText = dbGridView.Rows(pageCount * (linesPerPage + 1) + lin).Cells(3).Value.ToString
                    e.Graphics.DrawString(vText, fRegular, Brushes.Black, layoutRectangle, strFormat)

                    ' Draw the horz lines from top to bottom
                    layoutRectangle = New RectangleF(xLeft + 430, i, 120, 30)
                    vText = dbGridView.Rows(pageCount * (linesPerPage + 1) + lin).Cells(4).Value.ToString
                    e.Graphics.DrawString(vText, fRegular, Brushes.Black, layoutRectangle, strFormat)

                    ' Draw the horz lines from top to bottom
                    layoutRectangle = New RectangleF(xLeft + 550, i, 100, 30)
                    vText = dbGridView.Rows(pageCount * (linesPerPage + 1) + lin).Cells(5).Value.ToString
                    e.Graphics.DrawString(vText, fRegular, Brushes.Black, layoutRectangle, strFormat)
                    ' Draw the horz lines from top to bottom
                    layoutRectangle = New RectangleF(xLeft + 650, i, 100, 30)
                    vText = dbGridView.Rows(pageCount * (linesPerPage + 1) + lin).Cells(6).Value.ToString
                    e.Graphics.DrawString(vText, fRegular, Brushes.Black, layoutRectangle, strFormat)

                End If
                lin += 1

            Loop
            'increase the page count for next print
            pageCount += 1

            ' If there are more lines print another page

            If pageCount < pageTotal Then
                ' The page filled all 31 slots without reaching the end, so the next call draws
                ' page pageCount with the next 31 rows.
                e.HasMorePages = True
            Else
                pageCount = 0
                pageTotal = 0
                lin = 1
                e.HasMorePages = False
            End If
        End If
        ' The fonts and the format are created anew on each call, so each page disposes its own.
        DisposeAll(fTitluMare, fTitlu, fNormal, fRegular, fBold, strFormat)
    End Sub

    Private Sub PrintDocument1_BeginPrint(ByVal sender As System.Object, ByVal e As System.Drawing.Printing.PrintEventArgs) Handles PrintDocument1.BeginPrint
        ' Runs before the first PrintPage of every run, preview included, so a run that was cut
        ' short still restarts at page 0 and recounts its pages.
        pageCount = 0
        pageTotal = 0
    End Sub


    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        ' Print to file, selection and page ranges are disabled, so the dialog only ever prints
        ' the whole report.
        PrintDialog1.AllowPrintToFile = False
        PrintDialog1.AllowSelection = False
        PrintDialog1.AllowSomePages = False
        PrintDialog1.Document = PrintDocument1

        If PrintDialog1.ShowDialog() = DialogResult.OK Then
            ' The printer and settings chosen in the dialog replace the document's settings before
            ' printing.
            PrintDocument1.PrinterSettings = PrintDialog1.PrinterSettings
            ' Starts a new PrintPage run. It works because the preview run left pageCount and
            ' pageTotal at 0.
            ' previzualizarea (in Mono) lasa documentul legat de controlerul ei; tiparirea trebuie sa mearga la imprimanta
            PrintDocument1.PrintController = New ControlerTiparire()
            ' Print raises BeginPrint and then PrintPage once per page until HasMorePages is
            ' False.
            PrintDocument1.Print()

        End If
    End Sub

End Class
