' Shows a landscape print preview of the currency receipts report, drawn from the rows of the
' DataGridView on frmRaportChitanteEmiseValuta, and can send the same drawing to a printer. The
' PrintPage handler draws one page per call and keeps its place between calls in the fields
' pageCount, pageTotal and linesPerPage. BeginPrint zeroes these fields before each rendering, and
' the last page of a rendering zeroes them again. Each page has 20 table slots, and the grand
' total takes the slot right after the last row. Toolbar buttons move through the preview pages
' using DisplayPage, limited by the nNrOfPages value that PrintPage sets. Menu items change the
' preview zoom, and the status strip shows the current page, the page count and the zoom level.
Imports System.Drawing.Printing
Imports System.Runtime.InteropServices

Public Class frmRaportChitanteEmiseValutaTip
    ''' <summary>
    ''' Refers to the source form's grid, not a copy, so every rendering reads the rows as they are
    ''' at that moment.
    ''' </summary>
    Dim dbGridView As DataGridView
    ''' <summary>
    ''' pageCount is the zero-based page being drawn and survives between PrintPage calls; pageTotal
    ''' stays 0 until the first page of a rendering computes it.
    ''' </summary>
    Dim pageCount, pageTotal As Integer
    ''' <summary>
    ''' Zero-based index of the page the preview is showing; it is kept separately because the
    ''' control's StartPage is only set here, not read back.
    ''' </summary>
    Dim DisplayPage As Integer
    ''' <summary>
    ''' Copy of pageTotal that survives the reset at the end of a rendering, so navigation still
    ''' knows the page count after pageTotal returns to 0.
    ''' </summary>
    Dim nNrOfPages As Integer
    ''' <summary>
    ''' Index of the last table slot on a page: 19 gives slots 0 to 19, that is, 20 slots per page.
    ''' </summary>
    Dim linesPerPage As Integer

    ''' <summary>
    ''' Disposing releases the form together with its preview control and print document; the
    ''' toolbar close button also ends up here through Me.Close.
    ''' </summary>
    Private Sub frmRaportChitanteEmiseValutaTip_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' inchide form-ul
        Me.Dispose()
    End Sub

    Private Sub frmRaportChitanteEmiseValutaTip_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim panelPages As Integer

        ' Uses the default instance of the report form, so that form's grid must already be filled
        ' when this form loads.
        dbGridView = frmRaportChitanteEmiseValuta.DataGridView1

        ' porneste tiparirea cu zoom 100% si continutul documentului in prima pagina
        PrintPreviewControl1.Zoom = 1.0
        ToolStripStatusLabel3.Text = "Zoom: 100%"
        ToolStripStatusLabel1.Text = "Pagina curentă: 1"

        ' setari pagina
        PrintDocument1.DefaultPageSettings.Landscape = True

        ' calculeaza numarul de pagini pentru tiparire
        panelPages = Math.Ceiling((dbGridView.Rows.Count + 1) / 20)
        PrintDocument1.DocumentName = panelPages
    End Sub

    Private Sub frmRaportChitanteEmiseValutaTip_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Resize
        ' Each of the three labels gets 205/640 of the form width; for example, a 1000-pixel form
        ' gives 320.3125, which is rounded to 320 when stored as the Integer width.
        ToolStripStatusLabel1.Width = (Me.Width * 205) / 640
        ToolStripStatusLabel2.Width = (Me.Width * 205) / 640
        ToolStripStatusLabel3.Width = (Me.Width * 205) / 640
    End Sub

    Private Sub ToolStripButton1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        ' Print to file, selection and page ranges are all switched off, because PrintPage always
        ' draws the whole report starting from its first page.
        PrintDialog1.AllowPrintToFile = False
        PrintDialog1.AllowSelection = False
        PrintDialog1.AllowSomePages = False
        PrintDialog1.Document = PrintDocument1
        If PrintDialog1.ShowDialog() = DialogResult.OK Then
            ' Landscape is set again after the chosen printer's settings replace the document's,
            ' so the printed pages keep the layout the preview showed.
            PrintDocument1.PrinterSettings = PrintDialog1.PrinterSettings
            PrintDocument1.DefaultPageSettings.Landscape = True
            ' This relies on the preview having run to its last page, which resets pageCount and
            ' pageTotal to 0.
            ' previzualizarea (in Mono) lasa documentul legat de controlerul ei; tiparirea trebuie sa mearga la imprimanta
            PrintDocument1.PrintController = New ControlerTiparire()
            PrintDocument1.Print()
        End If
    End Sub

    Private Sub ToolStripButton2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        ' muta pagina: prima
        PrintPreviewControl1.StartPage = 0
        DisplayPage = 0
        ToolStripStatusLabel1.Text = "Pagina curentă: 1"
    End Sub

    Private Sub ToolStripButton3_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButton3.Click
        ' muta pagina: precedenta
        If DisplayPage <> 0 Then
            DisplayPage = DisplayPage - 1
            PrintPreviewControl1.StartPage = DisplayPage
            ToolStripStatusLabel1.Text = "Pagina curentă: " & DisplayPage + 1
        End If
    End Sub

    Private Sub ToolStripButton4_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButton4.Click
        ' muta pagina: urmatoare
        If DisplayPage < nNrOfPages - 1 Then
            DisplayPage = DisplayPage + 1
            PrintPreviewControl1.StartPage = DisplayPage
            ToolStripStatusLabel1.Text = "Pagina curentă: " & DisplayPage + 1
        End If
    End Sub

    Private Sub ToolStripButton5_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButton5.Click
        ' muta pagina: ultima
        PrintPreviewControl1.StartPage = Math.Max(nNrOfPages - 1, 0)
        DisplayPage = Math.Max(nNrOfPages - 1, 0)
        ToolStripStatusLabel1.Text = "Pagina curentă: " & DisplayPage + 1
    End Sub

    Private Sub LătimeaPaginiiToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles LătimeaPaginiiToolStripMenuItem.Click
        ' seteaza zoom automaticc
        PrintPreviewControl1.AutoZoom = True
        ToolStripStatusLabel3.Text = "Zoom: Auto"
    End Sub

    Private Sub ToolStripMenuItem6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem6.Click
        ' zoom: 400%
        PrintPreviewControl1.Zoom = 4.0
        ToolStripStatusLabel3.Text = "Zoom: 400%"
    End Sub

    Private Sub ToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem2.Click
        ' zoom: 200%
        PrintPreviewControl1.Zoom = 2.0
        ToolStripStatusLabel3.Text = "Zoom: 200%"
    End Sub

    Private Sub ToolStripMenuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem3.Click
        ' zoom: 100% (normal)
        PrintPreviewControl1.Zoom = 1.0
        ToolStripStatusLabel3.Text = "Zoom: 100%"
    End Sub

    Private Sub ToolStripMenuItem4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem4.Click
        ' zoom: 50%
        PrintPreviewControl1.Zoom = 0.5
        ToolStripStatusLabel3.Text = "Zoom: 50%"
    End Sub

    Private Sub ToolStripMenuItem5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem5.Click
        ' zoom: 25%
        PrintPreviewControl1.Zoom = 0.25
        ToolStripStatusLabel3.Text = "Zoom: 25%"
    End Sub

    Private Sub ToolStripButton6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton6.Click
        ' apelat help prin HTML help
        ' help (link contextual catre documentatie)
        Help.ShowHelp(Me, "ixmeLia.chm", HelpNavigator.Topic, "Prezentare.htm")
    End Sub

    Private Sub ToolStripButton7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton7.Click
        Me.Close()
    End Sub

    Private Sub PrintDocument1_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument1.PrintPage
        ' Every position below is an offset from these margins; the header blocks (275 + 525 +
        ' 200) and the nine columns (100+100+80+200+120+100+100+100+100) each add up to a width of
        ' 1000.
        Dim LeftMargin As Single = 35
        Dim TopMargin As Single = 35

        Dim drawString As String = ""
        Dim Y As Integer
        Dim r As RectangleF
        ' Slot index on the current page; slot 0 is drawn outside the loop, so counting starts at
        ' 1.
        Dim nLinesPrinted As Integer = 1
        ' The fonts and the StringFormat are created on every page and passed to DisposeAll on
        ' both exit paths, the early Exit Sub and the normal end.
        Dim drawFont As New Font("Arial", 14, FontStyle.Bold, GraphicsUnit.Point)
        Dim drawFontTitle As New Font("Arial", 11, FontStyle.Bold, GraphicsUnit.Point)
        Dim drawFontData As New Font("Arial", 10, FontStyle.Regular, GraphicsUnit.Point)
        Dim drawFontData1 As New Font("Arial", 9, FontStyle.Regular, GraphicsUnit.Point)
        Dim drawFontDataBold As New Font("Arial", 9, FontStyle.Bold, GraphicsUnit.Point)

        ' initializeaza numarul total de pagini de pe care se face printarea
        If pageTotal = 0 Then
            ' calculeaza numerul total de pagini de printat
            linesPerPage = 19
            ' This is computed once per rendering, on the first page, because pageTotal is 0 only
            ' then. Each page holds linesPerPage + 1 slots and the total takes one slot, so for
            ' example 45 rows gives Ceiling(46 / 20) = 3.
            pageTotal = Math.Ceiling((dbGridView.Rows.Count + 1) / (linesPerPage + 1))
            nNrOfPages = pageTotal
            ToolStripStatusLabel2.Text = "Număr de pagini: " & pageTotal
        End If

        ' antet info firma
        r = New RectangleF(LeftMargin, TopMargin, 275, 85)
        Dim printFormat As StringFormat = New StringFormat(StringFormatFlags.NoClip)
        ' The settings are read again for each page, and the "Denumire" value becomes the text of
        ' the top-left box.
        Dim companySettings As AppSettings = New AppSettings(AppSettings.Config.PrivateFile)
        printFormat.Alignment = StringAlignment.Center
        printFormat.HotkeyPrefix = System.Drawing.Text.HotkeyPrefix.None
        e.Graphics.DrawString(companySettings.GetSetting("Denumire"), drawFontTitle, Brushes.Black, r, printFormat)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(r))

        ' antet titlu raport
        r = New RectangleF(LeftMargin + 275, TopMargin, 525, 85)
        e.Graphics.FillRectangle(Brushes.LightGray, Rectangle.Truncate(r))
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(r))
        r = New RectangleF(LeftMargin + 275, TopMargin + 5, 525, 80)
        ' The title has three lines: a fixed heading, the source form's caption from its 32nd
        ' character onward, and the text currently in that form's toolbar combo box.
        e.Graphics.DrawString("Raport chitanţe emise / valută" & Chr(13) & Chr(10) & Mid(frmRaportChitanteEmiseValuta.Text, 32, frmRaportChitanteEmiseValuta.Text.Length) & Chr(13) & Chr(10) & frmRaportChitanteEmiseValuta.ToolStripComboBox1.Text, drawFont, Brushes.Black, r, printFormat)

        ' nr pagina si nr total pagini
        r = New RectangleF(LeftMargin + 800, TopMargin, 200, 85)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(r))
        r = New RectangleF(LeftMargin + 800, TopMargin + 10, 200, 20)
        ' pageCount is zero-based, so one is added for display; for example, the second of three
        ' pages shows "Pagina 2 din 3".
        e.Graphics.DrawString("Pagina " & pageCount + 1 & " din " & pageTotal, drawFontData, Brushes.Black, r, printFormat)

        ' tabel raport
        ' antet rown 1
        r = New RectangleF(LeftMargin, TopMargin + 85, 1000, 45)
        e.Graphics.FillRectangle(Brushes.LightGray, Rectangle.Truncate(r))
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(r))
        r = New RectangleF(LeftMargin, TopMargin + 85, 100, 45)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(r))
        r = New RectangleF(LeftMargin, TopMargin + 90, 100, 40)
        e.Graphics.DrawString("Serie", drawFontData, Brushes.Black, r, printFormat)
        ' antet rown 2
        r = New RectangleF(LeftMargin + 100, TopMargin + 85, 100, 45)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(r))
        r = New RectangleF(LeftMargin + 100, TopMargin + 90, 100, 40)
        e.Graphics.DrawString("Număr", drawFontData, Brushes.Black, r, printFormat)
        ' antet rown 3
        r = New RectangleF(LeftMargin + 200, TopMargin + 85, 80, 45)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(r))
        r = New RectangleF(LeftMargin + 200, TopMargin + 90, 80, 40)
        e.Graphics.DrawString("Data", drawFontData, Brushes.Black, r, printFormat)
        ' antet rown 4
        r = New RectangleF(LeftMargin + 280, TopMargin + 85, 200, 45)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(r))
        r = New RectangleF(LeftMargin + 280, TopMargin + 90, 200, 40)
        e.Graphics.DrawString("Cumpărător", drawFontData, Brushes.Black, r, printFormat)
        ' antet rown 5
        r = New RectangleF(LeftMargin + 480, TopMargin + 85, 120, 45)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(r))
        r = New RectangleF(LeftMargin + 480, TopMargin + 90, 120, 40)
        e.Graphics.DrawString("Nr. ordine Reg. Com.", drawFontData, Brushes.Black, r, printFormat)
        ' antet rown 6
        r = New RectangleF(LeftMargin + 600, TopMargin + 85, 100, 45)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(r))
        r = New RectangleF(LeftMargin + 600, TopMargin + 90, 100, 40)
        e.Graphics.DrawString("CIF / CUI", drawFontData, Brushes.Black, r, printFormat)
        ' antet rown 7
        r = New RectangleF(LeftMargin + 700, TopMargin + 85, 100, 45)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(r))
        r = New RectangleF(LeftMargin + 700, TopMargin + 90, 100, 40)
        e.Graphics.DrawString("Total", drawFontData, Brushes.Black, r, printFormat)
        ' antet rown 8
        r = New RectangleF(LeftMargin + 800, TopMargin + 85, 100, 45)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(r))
        r = New RectangleF(LeftMargin + 800, TopMargin + 90, 100, 40)
        e.Graphics.DrawString("Monedă", drawFontData, Brushes.Black, r, printFormat)
        ' antet rown 9
        r = New RectangleF(LeftMargin + 900, TopMargin + 85, 100, 45)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(r))
        r = New RectangleF(LeftMargin + 900, TopMargin + 90, 100, 40)
        e.Graphics.DrawString("Echivalenţă LEI", drawFontData, Brushes.Black, r, printFormat)

        ' se calculeaza liniile pe pagina
        For I = 0 To linesPerPage Step 1
            ' linii rown 1
            Y = TopMargin + (I * 30) + 130
            r = New RectangleF(LeftMargin, Y, 100, 30)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(r))
            ' linii rown 2
            r = New RectangleF(LeftMargin + 100, Y, 100, 30)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(r))
            ' linii rown 3
            r = New RectangleF(LeftMargin + 200, Y, 80, 30)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(r))
            ' linii rown 4
            r = New RectangleF(LeftMargin + 280, Y, 200, 30)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(r))
            ' linii rown 5
            r = New RectangleF(LeftMargin + 480, Y, 120, 30)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(r))
            ' linii rown 6
            r = New RectangleF(LeftMargin + 600, Y, 100, 30)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(r))
            ' linii rown 7
            r = New RectangleF(LeftMargin + 700, Y, 100, 30)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(r))
            ' linii rown 8
            r = New RectangleF(LeftMargin + 800, Y, 100, 30)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(r))
            ' linii rown 9
            r = New RectangleF(LeftMargin + 900, Y, 100, 30)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(r))
        Next

        ' checks if lines have past
        If ((pageCount * (linesPerPage + 1)) + nLinesPrinted) = dbGridView.Rows.Count + 1 Then
            ' calculeaza valoarea pozitiei Y
            Y = TopMargin + 130

            ' linii rown 9
            r = New RectangleF(LeftMargin + 800, Y, 100, 30)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(r))
            e.Graphics.DrawString("Total:", drawFontDataBold, Brushes.Black, r, printFormat)
            ' linii rown 10
            r = New RectangleF(LeftMargin + 900, Y, 100, 30)
            ' The total is not computed here; it is copied from the source form's status label
            ' text.
            e.Graphics.DrawString(frmRaportChitanteEmiseValuta.ToolStripStatusLabel2.Text, drawFontDataBold, Brushes.Black, r, printFormat)
            ' Zeroing the counters makes the next rendering, preview or print, start again from
            ' page 1 and recompute pageTotal.
            pageCount = 0
            pageTotal = 0
            nLinesPrinted = 1
            e.HasMorePages = False
        Else
            ' continut rown 1
            Y = TopMargin + 130
            r = New RectangleF(LeftMargin, Y, 100, 30)
            ' Slot 0 shows row pageCount * 20. Cells 0 to 8 must all hold values, because
            ' Value.ToString is called on each of them directly.
            drawString = dbGridView.Rows(pageCount * (linesPerPage + 1)).Cells(0).Value.ToString
            e.Graphics.DrawString(drawString, drawFontData1, Brushes.Black, r, printFormat)
            ' continut rown 2
            r = New RectangleF(LeftMargin + 100, Y, 100, 30)
            drawString = dbGridView.Rows(pageCount * (linesPerPage + 1)).Cells(1).Value.ToString
            e.Graphics.DrawString(drawString, drawFontData1, Brushes.Black, r, printFormat)
            ' continut rown 3
            r = New RectangleF(LeftMargin + 200, Y, 80, 30)
            drawString = dbGridView.Rows(pageCount * (linesPerPage + 1)).Cells(2).Value.ToString
            e.Graphics.DrawString(drawString, drawFontData1, Brushes.Black, r, printFormat)
            ' continut rown 4
            r = New RectangleF(LeftMargin + 280, Y, 200, 30)
            drawString = dbGridView.Rows(pageCount * (linesPerPage + 1)).Cells(3).Value.ToString
            e.Graphics.DrawString(drawString, drawFontData1, Brushes.Black, r, printFormat)
            ' continut rown 5
            r = New RectangleF(LeftMargin + 480, Y, 120, 30)
            drawString = dbGridView.Rows(pageCount * (linesPerPage + 1)).Cells(4).Value.ToString
            e.Graphics.DrawString(drawString, drawFontData1, Brushes.Black, r, printFormat)
            ' continut rown 6
            r = New RectangleF(LeftMargin + 600, Y, 100, 30)
            drawString = dbGridView.Rows(pageCount * (linesPerPage + 1)).Cells(5).Value.ToString
            e.Graphics.DrawString(drawString, drawFontData1, Brushes.Black, r, printFormat)
            ' continut rown 7
            r = New RectangleF(LeftMargin + 700, Y, 100, 30)
            drawString = dbGridView.Rows(pageCount * (linesPerPage + 1)).Cells(6).Value.ToString
            e.Graphics.DrawString(drawString, drawFontData1, Brushes.Black, r, printFormat)
            ' continut rown 8
            r = New RectangleF(LeftMargin + 800, Y, 100, 30)
            drawString = dbGridView.Rows(pageCount * (linesPerPage + 1)).Cells(7).Value.ToString
            e.Graphics.DrawString(drawString, drawFontData1, Brushes.Black, r, printFormat)
            ' continut rown 9
            r = New RectangleF(LeftMargin + 900, Y, 100, 30)
            drawString = dbGridView.Rows(pageCount * (linesPerPage + 1)).Cells(8).Value.ToString
            e.Graphics.DrawString(drawString, drawFontData1, Brushes.Black, r, printFormat)

            ' continut randuri tabel
            While nLinesPrinted <= linesPerPage
                ' test if all lines have been displayed in the report
                If ((pageCount * (linesPerPage + 1)) + nLinesPrinted) = dbGridView.Rows.Count Then
                    ' calculeaza valoarea pozitiei Y
                    Y = TopMargin + (nLinesPrinted * 30) + 130

                    ' linii rown 9
                    r = New RectangleF(LeftMargin + 800, Y, 100, 30)
                    e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(r))
                    e.Graphics.DrawString("Total:", drawFontDataBold, Brushes.Black, r, printFormat)
                    ' linii rown 10
                    r = New RectangleF(LeftMargin + 900, Y, 100, 30)
                    e.Graphics.DrawString(frmRaportChitanteEmiseValuta.ToolStripStatusLabel2.Text, drawFontDataBold, Brushes.Black, r, printFormat)
                    pageCount = 0
                    pageTotal = 0
                    nLinesPrinted = 1
                    e.HasMorePages = False
                    DisposeAll(drawFont, drawFontTitle, drawFontData, drawFontData1, drawFontDataBold, printFormat)
                    ' Leaving here skips the pageCount increment below, because the counters have
                    ' just been reset for the next rendering.
                    Exit Sub
                End If

                ' calculeaza valoarea pozitiei Y
                Y = TopMargin + (nLinesPrinted * 30) + 130

                ' continut rown 1
                r = New RectangleF(LeftMargin, Y, 100, 30)
                drawString = dbGridView.Rows((pageCount * (linesPerPage + 1)) + nLinesPrinted).Cells(0).Value.ToString
                e.Graphics.DrawString(drawString, drawFontData1, Brushes.Black, r, printFormat)
                ' continut rown 2
                r = New RectangleF(LeftMargin + 100, Y, 100, 30)
                drawString = dbGridView.Rows((pageCount * (linesPerPage + 1)) + nLinesPrinted).Cells(1).Value.ToString
                e.Graphics.DrawString(drawString, drawFontData1, Brushes.Black, r, printFormat)
                ' continut rown 3
                r = New RectangleF(LeftMargin + 200, Y, 80, 30)
                drawString = dbGridView.Rows((pageCount * (linesPerPage + 1)) + nLinesPrinted).Cells(2).Value.ToString
                e.Graphics.DrawString(drawString, drawFontData1, Brushes.Black, r, printFormat)
                ' continut rown 4
                r = New RectangleF(LeftMargin + 280, Y, 200, 30)
                drawString = dbGridView.Rows((pageCount * (linesPerPage + 1)) + nLinesPrinted).Cells(3).Value.ToString
                e.Graphics.DrawString(drawString, drawFontData1, Brushes.Black, r, printFormat)
                ' continut rown 5
                r = New RectangleF(LeftMargin + 480, Y, 120, 30)
                drawString = dbGridView.Rows((pageCount * (linesPerPage + 1)) + nLinesPrinted).Cells(4).Value.ToString
                e.Graphics.DrawString(drawString, drawFontData1, Brushes.Black, r, printFormat)
                ' continut rown 6
                r = New RectangleF(LeftMargin + 600, Y, 100, 30)
                drawString = dbGridView.Rows((pageCount * (linesPerPage + 1)) + nLinesPrinted).Cells(5).Value.ToString
                e.Graphics.DrawString(drawString, drawFontData1, Brushes.Black, r, printFormat)
                ' continut rown 7
                r = New RectangleF(LeftMargin + 700, Y, 100, 30)
                drawString = dbGridView.Rows((pageCount * (linesPerPage + 1)) + nLinesPrinted).Cells(6).Value.ToString
                e.Graphics.DrawString(drawString, drawFontData1, Brushes.Black, r, printFormat)
                ' continut rown 8
                r = New RectangleF(LeftMargin + 800, Y, 100, 30)
                drawString = dbGridView.Rows((pageCount * (linesPerPage + 1)) + nLinesPrinted).Cells(7).Value.ToString
                e.Graphics.DrawString(drawString, drawFontData1, Brushes.Black, r, printFormat)
                ' continut rown 9
                r = New RectangleF(LeftMargin + 900, Y, 100, 30)
                drawString = dbGridView.Rows((pageCount * (linesPerPage + 1)) + nLinesPrinted).Cells(8).Value.ToString
                e.Graphics.DrawString(drawString, drawFontData1, Brushes.Black, r, printFormat)

                nLinesPrinted = nLinesPrinted + 1
            End While

            ' display next page
            pageCount = pageCount + 1

            ' With 40 rows, after page 1 pageCount is 2, which is below pageTotal 3, so one more
            ' page is requested, and that page holds only the total.
            If pageCount < pageTotal Then
                e.HasMorePages = True
            Else
                ' Ending the rendering here also resets the shared counters, just like the two
                ' total branches.
                pageCount = 0
                pageTotal = 0
                nLinesPrinted = 1
                e.HasMorePages = False
            End If
        End If
        DisposeAll(drawFont, drawFontTitle, drawFontData, drawFontData1, drawFontDataBold, printFormat)
    End Sub

    ''' <summary>
    ''' Runs before each rendering, so the preview and the printer both start at page 1 and
    ''' recompute pageTotal, whatever page an earlier rendering stopped on.
    ''' </summary>
    Private Sub PrintDocument1_BeginPrint(ByVal sender As System.Object, ByVal e As System.Drawing.Printing.PrintEventArgs) Handles PrintDocument1.BeginPrint
        pageCount = 0
        pageTotal = 0
    End Sub
End Class
