' Shows a landscape print preview of the grid on frmRaportProformeEmise and prints it, drawing
' every page by hand from that grid's rows. Load takes the grid reference, the toolbar buttons
' move the preview between pages and change its zoom, and the print button sends the same document
' to a chosen printer. PrintPage draws a header, a nine-column table of 22 row slots per page and,
' in the slot after the last data row, a totals line read from the report form's status labels.
' The fields pageCount and pageTotal carry paging state from one PrintPage call to the next and
' are reset at the start and end of each run, while nNrOfPages keeps the page count for the
' navigation buttons.
Imports System.Drawing.Printing

Public Class frmRaportProformeEmiseTip

    ''' <summary>
    ''' Zero-based index of the page PrintPage is about to draw; it goes up by one per full page and
    ''' is set back to 0 when a run ends, so the next preview or print starts again at grid row 0.
    ''' </summary>
    Dim pageCount As Integer 'numărul paginii afişate curent

    ''' <summary>
    ''' Zero means the page count is not yet worked out for this run; PrintPage computes it on its
    ''' first call and sets it back to 0 when the run ends.
    ''' </summary>
    Dim pageTotal As Integer 'numărul de pagini in previzualizare

    ''' <summary>
    ''' Zero-based page shown in the preview; the status label displays it plus one.
    ''' </summary>
    Dim DisplayPage As Integer 'numărul paginii afişate

    ''' <summary>
    ''' Copy of pageTotal taken in PrintPage; unlike pageTotal it is not cleared at the end of a
    ''' run, so the Next and Last buttons can still use it. It stays 0 until a page has been
    ''' rendered, and then Next does nothing and Last goes to page 0.
    ''' </summary>
    Dim nNrOfPages As Integer

    ''' <summary>
    ''' Data rows drawn after the first one on each page, so a page holds linesPerPage + 1 = 22 row
    ''' slots.
    ''' </summary>
    Dim linesPerPage As Integer

    ''' <summary>
    ''' Grid of the report form, assigned in Load and read by PrintPage, so no page can be drawn
    ''' before Load has run.
    ''' </summary>
    Dim dbGridView As DataGridView

    Private Sub frmRaportProformeEmiseTip_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Dispose()
    End Sub

    Private Sub frmRaportProformeEmiseTip_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The grid and the totals labels are read live from the other form, so they must not
        ' change while this form previews or prints.
        dbGridView = frmRaportProformeEmise.DataGridView1

        PrintPreviewControl1.Zoom = 1
        ToolStripStatusLabel3.Text = "Zoom: 100%"
        ToolStripStatusLabel1.Text = "Pagina curentă: 1"

        ' Landscape because the table runs from x 35 to 1035, wider than a portrait A4 or Letter
        ' page in the default unit of hundredths of an inch.
        PrintDocument1.DefaultPageSettings.Landscape = True
        ' The document name becomes the page count as text, using the same rule as PrintPage: 22
        ' slots per page plus one slot for the totals line, so 43 rows give Ceiling(44 / 22) = 2.
        PrintDocument1.DocumentName = CInt(Math.Ceiling((dbGridView.Rows.Count + 1) / 22))
    End Sub

    Private Sub frmRaportProformeEmiseTip_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Resize
        ' Each of the three status labels gets 205/640 of the form width, so at 1280 pixels each
        ' is 410 wide and together they use 615/640 of the width.
        ToolStripStatusLabel1.Width = Me.Width * 205 / 640
        ToolStripStatusLabel2.Width = Me.Width * 205 / 640
        ToolStripStatusLabel3.Width = Me.Width * 205 / 640
    End Sub

    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click


        ' Only whole-document printing to a printer is offered, since PrintPage always starts from
        ' page 0 and has no way to print a range or a selection.
        PrintDialog1.AllowPrintToFile = False
        PrintDialog1.AllowSelection = False
        PrintDialog1.AllowSomePages = False
        PrintDialog1.Document = PrintDocument1
        If PrintDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
            ' Landscape is set again after the dialog's printer settings are copied in, so the
            ' printed pages keep the orientation the preview used.
            PrintDocument1.PrinterSettings = PrintDialog1.PrinterSettings
            PrintDocument1.DefaultPageSettings.Landscape = True
            ' previzualizarea (in Mono) lasa documentul legat de controlerul ei; tiparirea trebuie sa mearga la imprimanta
            PrintDocument1.PrintController = New ControlerTiparire()
            ' Print raises BeginPrint, which resets the paging fields, then PrintPage once per
            ' page until HasMorePages is False.
            PrintDocument1.Print()
        End If


    End Sub

    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        ' StartPage is zero-based, the same as DisplayPage.
        PrintPreviewControl1.StartPage = 0
        DisplayPage = 0
        ToolStripStatusLabel1.Text = "Pagina curentă: 1"
    End Sub

    Private Sub ToolStripButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton3.Click
        ' Previous stops at page 0.
        If Not DisplayPage = 0 Then
            DisplayPage = DisplayPage - 1
            PrintPreviewControl1.StartPage = DisplayPage
            ToolStripStatusLabel1.Text = "Pagina curentă: " & (DisplayPage + 1)
        End If
    End Sub

    Private Sub ToolStripButton4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton4.Click
        ' Next is bounded by nNrOfPages, which is only known after PrintPage has run for the
        ' preview.
        If DisplayPage < (nNrOfPages - 1) Then
            DisplayPage = DisplayPage + 1
            PrintPreviewControl1.StartPage = DisplayPage
            ToolStripStatusLabel1.Text = "Pagina curentă: " & (DisplayPage + 1)
        End If
    End Sub

    Private Sub ToolStripButton5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton5.Click
        ' Math.Max keeps the page at 0 while nNrOfPages is still 0 because no page has been
        ' rendered yet.
        PrintPreviewControl1.StartPage = Math.Max(nNrOfPages - 1, 0)
        DisplayPage = Math.Max(nNrOfPages - 1, 0)
        ToolStripStatusLabel1.Text = "Pagina curentă: " & (DisplayPage + 1)
    End Sub

    Private Sub LătimeaPaginiiToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LătimeaPaginiiToolStripMenuItem.Click
        ' AutoZoom fits the page into the control; setting Zoom, as the other zoom items do, turns
        ' AutoZoom off again.
        PrintPreviewControl1.AutoZoom = True
        ToolStripStatusLabel3.Text = "Zoom: Auto"
    End Sub

    Private Sub ToolStripMenuItem6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem6.Click
        ' Each zoom item sets a fixed factor where 1 is 100%, and keeps the status label text in
        ' step with it.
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

    Private Sub ToolStripButton6_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButton6.Click
        Help.ShowHelp(Me, "ixmeLia.chm", HelpNavigator.Topic, "Prezentare.htm")
    End Sub

    Private Sub ToolStripButton7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton7.Click
        Me.Close()
    End Sub

    Private Sub PrintDocument1_BeginPrint(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintEventArgs) Handles PrintDocument1.BeginPrint
        ' Resetting here makes every preview render or print job recompute the page count and
        ' start from grid row 0, even if an earlier run stopped part-way.
        pageCount = 0
        pageTotal = 0
    End Sub

    Private Sub PrintDocument1_PrintPage(ByVal sender As System.Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument1.PrintPage

        ' Every position below is an offset from these two margins, in hundredths of an inch, the
        ' default unit of a printing Graphics.
        Dim leftMargin As Single = 35 'marginea stanga
        Dim topMargin As Single = 35 'marginea sus

        'variabile utilizate in document
        Dim text As String = ""
        Dim i As Integer
        Dim j As Integer
        ' k counts the data rows drawn after the first row of the page, 1 to linesPerPage; it
        ' starts at 1 because that first row is drawn on its own.
        Dim k As Integer = 1

        'fonturile utilizate in document
        Dim fontAntet As New Font("Arial", 14, FontStyle.Bold, GraphicsUnit.Point)
        Dim fontTitlu As New Font("Arial", 11, FontStyle.Bold, GraphicsUnit.Point)
        Dim fontNumeColoana As New Font("Arial", 10, FontStyle.Regular, GraphicsUnit.Point)
        Dim fontDateTabel As New Font("Arial", 9, FontStyle.Regular, GraphicsUnit.Point)
        Dim fontTotal As New Font("Arial", 9, FontStyle.Bold, GraphicsUnit.Point)

        'control divizare pagina
        If pageTotal = 0 Then
            linesPerPage = 21
            pageTotal = Math.Ceiling((dbGridView.Rows.Count + 1) / (linesPerPage + 1))
            nNrOfPages = pageTotal
            ToolStripStatusLabel2.Text = "Număr de pagini: " & pageTotal
        End If

        'dreptunghi antet stanga
        Dim rec As New RectangleF(leftMargin, topMargin, 275, 40)
        ' NoClip lets long text run past its rectangle instead of being cut off; Center and
        ' HotkeyPrefix.None, set below, centre each string and keep '&' characters literal instead
        ' of turning them into underlined hotkeys.
        Dim stringFormat As New StringFormat(StringFormatFlags.NoClip)
        Dim appSettings As New AppSettings(AppSettings.Config.PrivateFile)

        stringFormat.Alignment = StringAlignment.Center
        stringFormat.HotkeyPrefix = Drawing.Text.HotkeyPrefix.None
        ' The left header box shows the value stored under "Denumire" in the AppSettings private
        ' file.
        e.Graphics.DrawString(appSettings.GetSetting("Denumire"), fontTitlu, Brushes.Black, rec, stringFormat)
        e.Graphics.DrawRectangle(Pens.Black, _
            Rectangle.Truncate(rec))

        'dreptunghi antet dreapta
        rec = New RectangleF(leftMargin + 275, topMargin, 525, 40)
        ' The grey fill is drawn before the title so the title text sits on top of it; the title
        ' is placed 5 lower in a 20-high strip of the same band.
        e.Graphics.FillRectangle(Brushes.LightGray, Rectangle.Truncate(rec))
        e.Graphics.DrawRectangle(Pens.Black, _
            Rectangle.Truncate(rec))

        'titlu document
        rec = New RectangleF(leftMargin + 275, topMargin + 5, 525, 20)
        e.Graphics.DrawString(frmRaportProformeEmise.Text, fontAntet, Brushes.Black, rec, stringFormat)

        'numar de pagina
        rec = New RectangleF(leftMargin + 800, topMargin, 200, 40)
        e.Graphics.DrawRectangle(Pens.Black, _
                  Rectangle.Truncate(rec))
        rec = New RectangleF(leftMargin + 800, topMargin + 10, 200, 20)
        e.Graphics.DrawString("Pagina " & pageCount + 1 & " din " & pageTotal, fontNumeColoana, Brushes.Black, rec, stringFormat)

        'antet tabel
        rec = New RectangleF(leftMargin, topMargin + 40, 1000, 45)
        e.Graphics.FillRectangle(Brushes.LightGray, Rectangle.Truncate(rec))
        e.Graphics.DrawRectangle(Pens.Black, _
            Rectangle.Truncate(rec))

        rec = New RectangleF(leftMargin, topMargin + 40, 100, 45)
        e.Graphics.DrawRectangle(Pens.Black, _
            Rectangle.Truncate(rec))

        rec = New RectangleF(leftMargin, topMargin + 45, 100, 40)
        e.Graphics.DrawString("Număr", fontNumeColoana, Brushes.Black, rec, stringFormat)

        rec = New RectangleF(leftMargin + 100, topMargin + 40, 80, 45)
        e.Graphics.DrawRectangle(Pens.Black, _
            Rectangle.Truncate(rec))

        rec = New RectangleF(leftMargin + 100, topMargin + 45, 80, 40)
        e.Graphics.DrawString("Data", fontNumeColoana, Brushes.Black, rec, stringFormat)

        rec = New RectangleF(leftMargin + 180, topMargin + 40, 80, 45)
        e.Graphics.DrawRectangle(Pens.Black, _
            Rectangle.Truncate(rec))

        rec = New RectangleF(leftMargin + 180, topMargin + 45, 80, 40)
        e.Graphics.DrawString("Data scadentă", fontNumeColoana, Brushes.Black, rec, stringFormat)

        rec = New RectangleF(leftMargin + 260, topMargin + 40, 240, 45)
        e.Graphics.DrawRectangle(Pens.Black, _
             Rectangle.Truncate(rec))

        rec = New RectangleF(leftMargin + 260, topMargin + 45, 240, 40)
        e.Graphics.DrawString("Cumpărător", fontNumeColoana, Brushes.Black, rec, stringFormat)

        rec = New RectangleF(leftMargin + 500, topMargin + 40, 100, 45)
        e.Graphics.DrawRectangle(Pens.Black, _
            Rectangle.Truncate(rec))

        rec = New RectangleF(leftMargin + 500, topMargin + 45, 100, 40)
        e.Graphics.DrawString("Nr. ordine Reg. Com.", fontNumeColoana, Brushes.Black, rec, stringFormat)

        rec = New RectangleF(leftMargin + 600, topMargin + 40, 100, 45)
        e.Graphics.DrawRectangle(Pens.Black, _
            Rectangle.Truncate(rec))

        rec = New RectangleF(leftMargin + 600, topMargin + 45, 100, 40)
        e.Graphics.DrawString("CIF / CUI", fontNumeColoana, Brushes.Black, rec, stringFormat)

        rec = New RectangleF(leftMargin + 700, topMargin + 40, 100, 45)
        e.Graphics.DrawRectangle(Pens.Black, _
            Rectangle.Truncate(rec))

        rec = New RectangleF(leftMargin + 700, topMargin + 45, 100, 40)
        e.Graphics.DrawString("Valoare fără TVA", fontNumeColoana, Brushes.Black, rec, stringFormat)

        rec = New RectangleF(leftMargin + 800, topMargin + 40, 100, 45)
        e.Graphics.DrawRectangle(Pens.Black, _
            Rectangle.Truncate(rec))

        rec = New RectangleF(leftMargin + 800, topMargin + 45, 100, 40)
        e.Graphics.DrawString("Valoare TVA", fontNumeColoana, Brushes.Black, rec, stringFormat)

        rec = New RectangleF(leftMargin + 900, topMargin + 40, 100, 45)
        e.Graphics.DrawRectangle(Pens.Black, _
            Rectangle.Truncate(rec))

        rec = New RectangleF(leftMargin + 900, topMargin + 45, 100, 40)
        e.Graphics.DrawString("Total", fontNumeColoana, Brushes.Black, rec, stringFormat)

        ' Outlines 22 empty row slots, each 30 high and starting 85 below the top, so the last one
        ' ends at 35 + 85 + 22 × 30 = 780. All slots are outlined on every page, the last page
        ' included, however many of them hold data.
        For j = 0 To linesPerPage

            i = topMargin + (j * 30) + 85

            rec = New RectangleF(leftMargin, i, 100, 30)
            e.Graphics.DrawRectangle(Pens.Black, _
                Rectangle.Truncate(rec))

            rec = New RectangleF(leftMargin + 100, i, 80, 30)
            e.Graphics.DrawRectangle(Pens.Black, _
                Rectangle.Truncate(rec))

            rec = New RectangleF(leftMargin + 180, i, 80, 30)
            e.Graphics.DrawRectangle(Pens.Black, _
                Rectangle.Truncate(rec))

            rec = New RectangleF(leftMargin + 260, i, 240, 30)
            e.Graphics.DrawRectangle(Pens.Black, _
                Rectangle.Truncate(rec))

            rec = New RectangleF(leftMargin + 500, i, 100, 30)
            e.Graphics.DrawRectangle(Pens.Black, _
                Rectangle.Truncate(rec))

            rec = New RectangleF(leftMargin + 600, i, 100, 30)
            e.Graphics.DrawRectangle(Pens.Black, _
                Rectangle.Truncate(rec))

            rec = New RectangleF(leftMargin + 700, i, 100, 30)
            e.Graphics.DrawRectangle(Pens.Black, _
                Rectangle.Truncate(rec))

            rec = New RectangleF(leftMargin + 800, i, 100, 30)
            e.Graphics.DrawRectangle(Pens.Black, _
                Rectangle.Truncate(rec))

            rec = New RectangleF(leftMargin + 900, i, 100, 30)
            e.Graphics.DrawRectangle(Pens.Black, _
                Rectangle.Truncate(rec))

        Next

        'control total pagini rand (tabel)
        If pageCount * (linesPerPage + 1) + k = dbGridView.Rows.Count + 1 Then

            i = topMargin + 85
            ' Totals line: "Total:" framed in the CIF / CUI column, then the three sums from the
            ' report form's status labels under the net value, VAT and total columns.
            rec = New RectangleF(leftMargin + 600, i, 100, 30)
            e.Graphics.DrawRectangle(Pens.Black, _
                Rectangle.Truncate(rec))

            e.Graphics.DrawString("Total:", fontTotal, Brushes.Black, rec, stringFormat)

            rec = New RectangleF(leftMargin + 700, i, 100, 30)
            e.Graphics.DrawString(frmRaportProformeEmise.ToolStripStatusLabel6.Text, fontTotal, Brushes.Black, rec, stringFormat)

            rec = New RectangleF(leftMargin + 800, i, 100, 30)
            e.Graphics.DrawString(frmRaportProformeEmise.ToolStripStatusLabel5.Text, fontTotal, Brushes.Black, rec, stringFormat)

            rec = New RectangleF(leftMargin + 900, i, 100, 30)
            e.Graphics.DrawString(frmRaportProformeEmise.ToolStripStatusLabel2.Text, fontTotal, Brushes.Black, rec, stringFormat)

            ' Paging state is cleared so the next run starts fresh; control then falls through to
            ' the DisposeAll at the end of the method.
            pageCount = 0
            pageTotal = 0
            k = 1

            e.HasMorePages = False

        Else

            'populez tabelul
            i = topMargin + 85

            rec = New RectangleF(leftMargin, i, 100, 30)
            ' The first slot of the page holds grid row pageCount × 22, and cells 0 to 8 fill the
            ' nine columns in order. Every cell needs a Value that is not Nothing, because
            ' ToString is called on it directly.
            text = dbGridView.Rows(pageCount * (linesPerPage + 1)).Cells(0).Value.ToString
            e.Graphics.DrawString(text, fontDateTabel, Brushes.Black, rec, stringFormat)

            rec = New RectangleF(leftMargin + 100, i, 80, 30)
            text = dbGridView.Rows(pageCount * (linesPerPage + 1)).Cells(1).Value.ToString
            e.Graphics.DrawString(text, fontDateTabel, Brushes.Black, rec, stringFormat)

            rec = New RectangleF(leftMargin + 180, i, 80, 30)
            text = dbGridView.Rows(pageCount * (linesPerPage + 1)).Cells(2).Value.ToString
            e.Graphics.DrawString(text, fontDateTabel, Brushes.Black, rec, stringFormat)

            rec = New RectangleF(leftMargin + 260, i, 240, 30)
            text = dbGridView.Rows(pageCount * (linesPerPage + 1)).Cells(3).Value.ToString
            e.Graphics.DrawString(text, fontDateTabel, Brushes.Black, rec, stringFormat)

            rec = New RectangleF(leftMargin + 500, i, 100, 30)
            text = dbGridView.Rows(pageCount * (linesPerPage + 1)).Cells(4).Value.ToString
            e.Graphics.DrawString(text, fontDateTabel, Brushes.Black, rec, stringFormat)

            rec = New RectangleF(leftMargin + 600, i, 100, 30)
            text = dbGridView.Rows(pageCount * (linesPerPage + 1)).Cells(5).Value.ToString
            e.Graphics.DrawString(text, fontDateTabel, Brushes.Black, rec, stringFormat)

            rec = New RectangleF(leftMargin + 700, i, 100, 30)
            text = dbGridView.Rows(pageCount * (linesPerPage + 1)).Cells(6).Value.ToString
            e.Graphics.DrawString(text, fontDateTabel, Brushes.Black, rec, stringFormat)

            rec = New RectangleF(leftMargin + 800, i, 100, 30)
            text = dbGridView.Rows(pageCount * (linesPerPage + 1)).Cells(7).Value.ToString
            e.Graphics.DrawString(text, fontDateTabel, Brushes.Black, rec, stringFormat)

            rec = New RectangleF(leftMargin + 900, i, 100, 30)
            text = dbGridView.Rows(pageCount * (linesPerPage + 1)).Cells(8).Value.ToString
            e.Graphics.DrawString(text, fontDateTabel, Brushes.Black, rec, stringFormat)

            'populez liniile de pe pagina
            While k <= linesPerPage

                'control total pagini rand (tabel)
                If pageCount * (linesPerPage + 1) + k = dbGridView.Rows.Count Then

                    i = topMargin + (k * 30) + 85
                    rec = New RectangleF(leftMargin + 600, i, 100, 30)
                    e.Graphics.DrawRectangle(Pens.Black, _
                        Rectangle.Truncate(rec))

                    e.Graphics.DrawString("Total:", fontTotal, Brushes.Black, rec, stringFormat)

                    rec = New RectangleF(leftMargin + 700, i, 100, 30)
                    e.Graphics.DrawString(frmRaportProformeEmise.ToolStripStatusLabel6.Text, fontTotal, Brushes.Black, rec, stringFormat)

                    rec = New RectangleF(leftMargin + 800, i, 100, 30)
                    e.Graphics.DrawString(frmRaportProformeEmise.ToolStripStatusLabel5.Text, fontTotal, Brushes.Black, rec, stringFormat)

                    rec = New RectangleF(leftMargin + 900, i, 100, 30)
                    e.Graphics.DrawString(frmRaportProformeEmise.ToolStripStatusLabel2.Text, fontTotal, Brushes.Black, rec, stringFormat)

                    pageCount = 0
                    pageTotal = 0
                    k = 1

                    e.HasMorePages = False
                    ' The fonts and StringFormat are released here because Exit Sub skips the
                    ' DisposeAll call at the end of the method.
                    DisposeAll(fontAntet, fontTitlu, fontNumeColoana, fontDateTabel, fontTotal, stringFormat)
                    Exit Sub

                Else

                    'populez tabelul
                    i = topMargin + (k * 30) + 85

                    rec = New RectangleF(leftMargin, i, 100, 30)
                    text = dbGridView.Rows(pageCount * (linesPerPage + 1) + k).Cells(0).Value.ToString
                    e.Graphics.DrawString(text, fontDateTabel, Brushes.Black, rec, stringFormat)

                    rec = New RectangleF(leftMargin + 100, i, 80, 30)
                    text = dbGridView.Rows(pageCount * (linesPerPage + 1) + k).Cells(1).Value.ToString
                    e.Graphics.DrawString(text, fontDateTabel, Brushes.Black, rec, stringFormat)

                    rec = New RectangleF(leftMargin + 180, i, 80, 30)
                    text = dbGridView.Rows(pageCount * (linesPerPage + 1) + k).Cells(2).Value.ToString
                    e.Graphics.DrawString(text, fontDateTabel, Brushes.Black, rec, stringFormat)

                    rec = New RectangleF(leftMargin + 260, i, 240, 30)
                    text = dbGridView.Rows(pageCount * (linesPerPage + 1) + k).Cells(3).Value.ToString
                    e.Graphics.DrawString(text, fontDateTabel, Brushes.Black, rec, stringFormat)

                    rec = New RectangleF(leftMargin + 500, i, 100, 30)
                    text = dbGridView.Rows(pageCount * (linesPerPage + 1) + k).Cells(4).Value.ToString
                    e.Graphics.DrawString(text, fontDateTabel, Brushes.Black, rec, stringFormat)

                    rec = New RectangleF(leftMargin + 600, i, 100, 30)
                    text = dbGridView.Rows(pageCount * (linesPerPage + 1) + k).Cells(5).Value.ToString
                    e.Graphics.DrawString(text, fontDateTabel, Brushes.Black, rec, stringFormat)

                    rec = New RectangleF(leftMargin + 700, i, 100, 30)
                    text = dbGridView.Rows(pageCount * (linesPerPage + 1) + k).Cells(6).Value.ToString
                    e.Graphics.DrawString(text, fontDateTabel, Brushes.Black, rec, stringFormat)

                    rec = New RectangleF(leftMargin + 800, i, 100, 30)
                    text = dbGridView.Rows(pageCount * (linesPerPage + 1) + k).Cells(7).Value.ToString
                    e.Graphics.DrawString(text, fontDateTabel, Brushes.Black, rec, stringFormat)

                    rec = New RectangleF(leftMargin + 900, i, 100, 30)
                    text = dbGridView.Rows(pageCount * (linesPerPage + 1) + k).Cells(8).Value.ToString
                    e.Graphics.DrawString(text, fontDateTabel, Brushes.Black, rec, stringFormat)

                End If

                k = k + 1

            End While

            'test pagina urmatoare
            pageCount = pageCount + 1

            If pageCount < pageTotal Then
                e.HasMorePages = True
            Else
                pageCount = 0
                pageTotal = 0
                k = 1
                e.HasMorePages = False
            End If

        End If 'control total pagini rand (tabel)

        ' A new set of fonts and a new StringFormat are created on every PrintPage call, so each
        ' call releases its own set here.
        DisposeAll(fontAntet, fontTitlu, fontNumeColoana, fontDateTabel, fontTotal, stringFormat)

    End Sub

End Class
