''' <summary>
''' Shows a landscape print preview of the invoice grid on frmSituatieFacturiEmise and prints it,
''' reading that grid's rows and three of its total labels each time pages are rendered. Each
''' PrintPage call draws one page: a header with the company name, the source form's caption and a
''' page counter, then a shaded column header and 22 ruled row slots. Up to 22 grid rows fill those
''' slots, and a totals row goes into the slot right after the last grid row. The fields pageCount
''' and pageTotal carry the page position from one PrintPage call to the next and are zeroed in
''' BeginPrint and when the last page ends. nNrOfPages keeps the page count after that reset, so the
''' toolbar buttons can move the preview's StartPage within it.
''' </summary>
Public Class frmSituatieFacturiEmiseTip
    ''' <summary>
    ''' pageCount is the zero-based page being drawn and pageTotal the page count for the current
    ''' run, which PrintPage fills on its first call. DisplayPage is the zero-based page shown in
    ''' the preview. nNrOfPages copies pageTotal so navigation still knows the count after pageTotal
    ''' is reset to 0.
    ''' </summary>
    Private pageCount, pageTotal, DisplayPage, nNrOfPages As Integer
    ''' <summary>
    ''' Set to 21 in PrintPage and 0 until then. A page holds linesPerPage + 1 = 22 slots: slot 0 is
    ''' filled outside the detail loop and slots 1 to 21 inside it.
    ''' </summary>
    Private linesPerPage As Integer

    Private Sub frmSituatieFacturiEmiseTip_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Releases the form together with its preview control and print document as soon as it
        ' closes, whether by the close button or the window frame.
        Me.Dispose()
    End Sub
    'iau Datagridview-ul
    Dim dbGridView As DataGridView
    Private Sub frmSituatieFacturiEmiseTip_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Only a reference to the grid is kept, not a copy of its rows, so every later rendering
        ' reads whatever the grid holds at that moment.
        dbGridView = frmSituatieFacturiEmise.DataGridView1

        PrintPreviewControl1.Zoom = 1
        ToolStripStatusLabel3.Text = "Zoom: 100%"
        ToolStripStatusLabel1.Text = "Pagina curentă: 1"
        ' Landscape is needed for the layout: header and columns span 1000 units from x = 35, so
        ' the right edge sits at 1035, or 10.35 inches in the print graphics' default hundredths
        ' of an inch.
        PrintDocument1.DefaultPageSettings.Landscape = True
        ' The document name becomes the page count as text, e.g. 45 rows and the totals give "3".
        PrintDocument1.DocumentName = CStr(CInt(Math.Ceiling((dbGridView.Rows.Count + 1) / 22)))

    End Sub

    Private Sub frmSituatieFacturiEmiseTip_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        ' Each of the three status labels gets 205/640 of the form width, e.g. 205 pixels each on
        ' a 640-pixel form, which leaves the rest of the strip for its edges.
        ToolStripStatusLabel1.Width = CInt(Me.Width * 205 / 640)
        ToolStripStatusLabel2.Width = CInt(Me.Width * 205 / 640)
        ToolStripStatusLabel3.Width = CInt(Me.Width * 205 / 640)

    End Sub

    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        ' ToolStripButton1 este butonul de Tipărire
        PrintDialog1.AllowPrintToFile = False
        ' Selection and page ranges are turned off because PrintPage always starts at the first
        ' grid row and has no way to skip pages.
        PrintDialog1.AllowSelection = False
        PrintDialog1.AllowSomePages = False
        PrintDialog1.Document = PrintDocument1
        If PrintDialog1.ShowDialog() = DialogResult.OK Then
            ' The dialog's printer settings replace the document's own, and landscape is set again
            ' afterwards so the printed pages keep the same orientation as the preview.
            PrintDocument1.PrinterSettings = PrintDialog1.PrinterSettings
            PrintDocument1.DefaultPageSettings.Landscape = True
            ' Mono's preview control leaves its own controller on the document, so printing goes
            ' through a standard one and the document is handed back to the preview afterwards.
            PrintDocument1.PrintController = New ControlerTiparire()
            PrintDocument1.Print()
            PrintPreviewControl1.Document = PrintDocument1
        End If
    End Sub

    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        'ToolStripButton2 este butonul "Prima pagina"
        PrintPreviewControl1.StartPage = 0
        DisplayPage = 0
        ToolStripStatusLabel1.Text = "Pagina curentă: 1"
    End Sub

    Private Sub ToolStripButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton3.Click
        ' ToolStripButton3 este butonul "Pagina anterioara"
        If DisplayPage <> 0 Then
            DisplayPage = DisplayPage - 1
            PrintPreviewControl1.StartPage = DisplayPage
            ToolStripStatusLabel1.Text = "Pagina curentă: " & CStr(DisplayPage + 1)
        End If
    End Sub

    Private Sub ToolStripButton4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton4.Click
        'ToolStripButton4 este butonul "Pagina urmatoare"
        If DisplayPage < nNrOfPages - 1 Then
            DisplayPage = DisplayPage + 1
            PrintPreviewControl1.StartPage = DisplayPage
            ToolStripStatusLabel1.Text = "Pagina curentă: " & CStr(DisplayPage + 1)
        End If
    End Sub

    Private Sub ToolStripButton5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton5.Click
        'ToolStripButton5 ESTE "Ultima pagina"
        PrintPreviewControl1.StartPage = Math.Max(nNrOfPages - 1, 0)
        DisplayPage = Math.Max(nNrOfPages - 1, 0)
        ToolStripStatusLabel1.Text = "Pagina curentă: " & CStr(DisplayPage + 1)
    End Sub

    Private Sub LătimeaPaginiiToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LătimeaPaginiiToolStripMenuItem.Click
        ' AutoZoom lets the preview pick a scale that fits the control. The fixed-zoom items below
        ' turn it off again, since setting Zoom on a PrintPreviewControl clears AutoZoom.
        PrintPreviewControl1.AutoZoom = True
        ToolStripStatusLabel3.Text = "Zoom: Auto"
    End Sub

    Private Sub ToolStripMenuItem6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem6.Click
        ' Each fixed zoom item pairs a Zoom factor with its matching label text, e.g. 4 with 400%,
        ' so the two must be changed together.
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

    ''' <summary>
    ''' Opens the Prezentare.htm topic of the compiled help file next to the application, with this
    ''' form as the owner window.
    ''' </summary>
    Private Sub ToolStripButton6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton6.Click
        ' ToolStripButton6 este butonul "Ajutor"
        Help.ShowHelp(Me, "ixmeLia.chm", HelpNavigator.Topic, "Prezentare.htm")
    End Sub

    ''' <summary>
    ''' Closing raises FormClosing, which disposes the form.
    ''' </summary>
    Private Sub ToolStripButton7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton7.Click
        ' ToolStripButton7 este butonul "Inchide"
        Me.Close()
    End Sub

    Private Sub PrintDocument1_BeginPrint(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintEventArgs) Handles PrintDocument1.BeginPrint
        ' Both counters are zeroed before every run, whether the preview rendering or a real
        ' print. A run that stopped partway, e.g. on an exception from an empty cell, therefore
        ' does not leave the next run starting on a later page.
        pageCount = 0
        pageTotal = 0
    End Sub

    Private Sub PrintDocument1_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument1.PrintPage
        Dim nTopY As Single = 35
        Dim nLeftX As Single = 35
        Dim sString As String = ""
        Dim nCurrentY As Integer = 0
        Dim iLineCount As Integer
        Dim contorLinii As Integer = 1
        ' The fonts and the string format are created anew on every page and released in the
        ' Finally block, even when a cell read throws partway through the page.
        Dim polFontHeader14 As New Font("Arial", 14, FontStyle.Bold, GraphicsUnit.Point)
        Dim polFontTitle11 As New Font("Arial", 11, FontStyle.Bold, GraphicsUnit.Point)
        Dim polFontText10 As New Font("Arial", 10, FontStyle.Regular, GraphicsUnit.Point)
        Dim polFontText9 As New Font("Arial", 9, FontStyle.Regular, GraphicsUnit.Point)
        Dim polFontTextNew As New Font("Arial", 9, FontStyle.Bold, GraphicsUnit.Point)
        ' pageTotal is 0 at the start of each run, from the field default or the reset at the end
        ' of the previous run. So the page count is worked out once per run from the grid's
        ' current row count, e.g. 45 rows plus the totals row give Ceiling(46 / 22) = 3.
        If pageTotal = 0 Then
            ' The slot count drives both the page total and the row indexes below, and the Load
            ' handler's document name uses the same 22, so all three must change together.
            linesPerPage = 21
            ' adica cate linii am pe o pagina  
            pageTotal = CInt(Math.Ceiling((dbGridView.Rows.Count + 1) / (linesPerPage + 1)))
            ' This copy outlives the reset of pageTotal at the end of the run. The navigation
            ' buttons rely on it to know where the last page is.
            nNrOfPages = pageTotal
            ToolStripStatusLabel2.Text = "Număr de pagini: " & pageTotal
        End If
        Dim rRectan As RectangleF
        ' NoClip lets text that is too long for its box run past the box instead of being cut off
        ' at its edge.
        Dim osSF As New StringFormat(StringFormatFlags.NoClip)
        Try

        ' Configurez aplicatia
        Dim m_FormSettings As New AppSettings(AppSettings.Config.PrivateFile)

        ' Prima data scriu numele firmei in primul dreptunghi
        rRectan = New RectangleF(nLeftX, nTopY, 275, 40)
        osSF.Alignment = StringAlignment.Center
        ' HotkeyPrefix None prints an ampersand in a company or client name as itself rather than
        ' as an underline marker.
        osSF.HotkeyPrefix = Drawing.Text.HotkeyPrefix.None
        ' The company name is read from the application's private settings file on every page and
        ' centred in the first 275-unit box.
        e.Graphics.DrawString(m_FormSettings.GetSetting("Denumire"), polFontTitle11, Brushes.Black, rRectan, osSF)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rRectan))

        ' The shaded title box takes the next 525 units, and the page box below takes the last
        ' 200, so the header spans the same 1000 units as the columns.
        rRectan = New RectangleF(nLeftX + 275, nTopY, 525, 40)
        e.Graphics.FillRectangle(Brushes.LightGray, Rectangle.Truncate(rRectan))
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rRectan))
        rRectan = New RectangleF(nLeftX + 275, nTopY + 5, 525, 20)
        ' The title is the source form's caption, so the printout is headed by whatever that
        ' window shows as its title.
        sString = frmSituatieFacturiEmise.Text
        e.Graphics.DrawString(sString, polFontHeader14, Brushes.Black, rRectan, osSF)

        ' si pentru pagina
        rRectan = New RectangleF(nLeftX + 800, nTopY, 200, 40)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rRectan))
        rRectan = New RectangleF(nLeftX + 800, nTopY + 10, 200, 20)
        ' In VB + binds tighter than &, so pageCount + 1 is added before the text is joined. For
        ' example, pageCount 1 with pageTotal 3 gives "Pagina 2 din 3".
        e.Graphics.DrawString("Pagina " & pageCount + 1 & " din " & pageTotal, polFontText10, Brushes.Black, rRectan, osSF)

        'deseneaza conturul headerului pe documentul de tiparire
        rRectan = New RectangleF(nLeftX, nTopY + 40, 1000, 45)
        e.Graphics.FillRectangle(Brushes.LightGray, Rectangle.Truncate(rRectan))
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rRectan))
        rRectan = New RectangleF(nLeftX, nTopY + 40, 100, 45)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rRectan))
        rRectan = New RectangleF(nLeftX, nTopY + 45, 100, 40)
        e.Graphics.DrawString("Serie", polFontText10, Brushes.Black, rRectan, osSF)

        rRectan = New RectangleF(nLeftX + 100, nTopY + 40, 100, 45)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rRectan))
        rRectan = New RectangleF(nLeftX + 100, nTopY + 45, 100, 40)
        e.Graphics.DrawString("Număr", polFontText10, Brushes.Black, rRectan, osSF)

        rRectan = New RectangleF(nLeftX + 200, nTopY + 40, 80, 45)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rRectan))
        rRectan = New RectangleF(nLeftX + 200, nTopY + 45, 80, 40)
        e.Graphics.DrawString("Data", polFontText10, Brushes.Black, rRectan, osSF)

        rRectan = New RectangleF(nLeftX + 280, nTopY + 40, 80, 45)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rRectan))
        rRectan = New RectangleF(nLeftX + 280, nTopY + 45, 80, 40)
        e.Graphics.DrawString("Data scadentă", polFontText10, Brushes.Black, rRectan, osSF)


        ' The buyer column is the widest at 140. The column widths 100, 100, 80, 80, 140 and five
        ' times 100 add up to 1000, and the data and totals boxes below reuse these x offsets.
        rRectan = New RectangleF(nLeftX + 360, nTopY + 40, 140, 45)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rRectan))
        rRectan = New RectangleF(nLeftX + 360, nTopY + 45, 140, 40)
        e.Graphics.DrawString("Cumpărător", polFontText10, Brushes.Black, rRectan, osSF)

        rRectan = New RectangleF(nLeftX + 500, nTopY + 40, 100, 45)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rRectan))
        rRectan = New RectangleF(nLeftX + 500, nTopY + 45, 100, 40)
        e.Graphics.DrawString("Nr. ordine Reg. Com.", polFontText10, Brushes.Black, rRectan, osSF)

        rRectan = New RectangleF(nLeftX + 600, nTopY + 40, 100, 45)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rRectan))
        rRectan = New RectangleF(nLeftX + 600, nTopY + 45, 100, 40)
        e.Graphics.DrawString("CIF / CUI", polFontText10, Brushes.Black, rRectan, osSF)

        rRectan = New RectangleF(nLeftX + 700, nTopY + 40, 100, 45)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rRectan))
        rRectan = New RectangleF(nLeftX + 700, nTopY + 45, 100, 40)
        e.Graphics.DrawString("Valoare factură", polFontText10, Brushes.Black, rRectan, osSF)

        rRectan = New RectangleF(nLeftX + 800, nTopY + 40, 100, 45)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rRectan))
        rRectan = New RectangleF(nLeftX + 800, nTopY + 45, 100, 40)
        e.Graphics.DrawString("Achitat", polFontText10, Brushes.Black, rRectan, osSF)

        rRectan = New RectangleF(nLeftX + 900, nTopY + 40, 100, 45)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rRectan))
        rRectan = New RectangleF(nLeftX + 900, nTopY + 45, 100, 40)
        e.Graphics.DrawString("Rest de încasat", polFontText10, Brushes.Black, rRectan, osSF)



        ' Deseneaza conturul spatiilor libere de pe documentul de tiparire
        For iLineCount = 0 To linesPerPage

            ' All 22 slots are ruled before any text is drawn, so a last page shows empty boxes
            ' below the totals. Slot i starts at y = 35 + 30i + 85, e.g. slot 21 at 750, which
            ' puts the grid's bottom at 780.
            nCurrentY = CInt(nTopY + (iLineCount * 30) + 85)
            rRectan = New RectangleF(nLeftX, nCurrentY, 100, 30)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rRectan))
            rRectan = New RectangleF(nLeftX + 100, nCurrentY, 100, 30)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rRectan))
            rRectan = New RectangleF(nLeftX + 200, nCurrentY, 80, 30)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rRectan))
            rRectan = New RectangleF(nLeftX + 280, nCurrentY, 80, 30)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rRectan))
            rRectan = New RectangleF(nLeftX + 360, nCurrentY, 140, 30)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rRectan))
            rRectan = New RectangleF(nLeftX + 500, nCurrentY, 100, 30)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rRectan))
            rRectan = New RectangleF(nLeftX + 600, nCurrentY, 100, 30)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rRectan))
            rRectan = New RectangleF(nLeftX + 700, nCurrentY, 100, 30)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rRectan))
            rRectan = New RectangleF(nLeftX + 800, nCurrentY, 100, 30)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rRectan))
            rRectan = New RectangleF(nLeftX + 900, nCurrentY, 100, 30)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rRectan))
        Next iLineCount

        ' This holds when no grid row is left for this page, that is when pageCount * 22 equals
        ' the row count. For example, 22 rows give pageTotal Ceiling(23 / 22) = 2, and page 1 then
        ' shows only the totals. An empty grid gives 0 + 1 = 1, so a single page with just the
        ' totals is printed.
        If pageCount * (linesPerPage + 1) + contorLinii = (dbGridView.Rows.Count + 1) Then
            nCurrentY = CInt(nTopY + 85)
            ' The "Total:" label sits under the CIF / CUI column. The three sums are taken from
            ' status labels 6, 5 and 2 of the source form and go under the invoice value, paid and
            ' outstanding columns, in that order.
            rRectan = New RectangleF(nLeftX + 600, nCurrentY, 100, 30)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rRectan))
            e.Graphics.DrawString("Total:", polFontTextNew, Brushes.Black, rRectan, osSF)
            rRectan = New RectangleF(nLeftX + 700, nCurrentY, 100, 30)
            e.Graphics.DrawString(frmSituatieFacturiEmise.ToolStripStatusLabel6.Text, polFontTextNew, Brushes.Black, rRectan, osSF)
            rRectan = New RectangleF(nLeftX + 800, nCurrentY, 100, 30)
            e.Graphics.DrawString(frmSituatieFacturiEmise.ToolStripStatusLabel5.Text, polFontTextNew, Brushes.Black, rRectan, osSF)
            rRectan = New RectangleF(nLeftX + 900, nCurrentY, 100, 30)
            e.Graphics.DrawString(frmSituatieFacturiEmise.ToolStripStatusLabel2.Text, polFontTextNew, Brushes.Black, rRectan, osSF)
            ' Zeroing the counters here lets the next run, e.g. a real print after the preview has
            ' rendered, recompute pageTotal from the grid as it is then.
            pageCount = 0
            pageTotal = 0
            contorLinii = 1
            e.HasMorePages = False
            Exit Sub
        End If

        nCurrentY = CInt(nTopY + 85)
        rRectan = New RectangleF(nLeftX, nCurrentY, 100, 30)
        ' The first slot is filled outside the loop because contorLinii starts at 1. Its row
        ' index is pageCount * 22, e.g. 44 on the third page. Cells 0 to 9 of every printed row
        ' must hold a value, since ToString on Nothing throws.
        sString = dbGridView.Rows.Item(pageCount * (linesPerPage + 1)).Cells(0).Value.ToString
        e.Graphics.DrawString(sString, polFontText9, Brushes.Black, rRectan, osSF)
        rRectan = New RectangleF(nLeftX + 100, nCurrentY, 100, 30)
        sString = dbGridView.Rows.Item(pageCount * (linesPerPage + 1)).Cells(1).Value.ToString
        e.Graphics.DrawString(sString, polFontText9, Brushes.Black, rRectan, osSF)
        rRectan = New RectangleF(nLeftX + 200, nCurrentY, 80, 30)
        sString = dbGridView.Rows.Item(pageCount * (linesPerPage + 1)).Cells(2).Value.ToString
        e.Graphics.DrawString(sString, polFontText9, Brushes.Black, rRectan, osSF)
        rRectan = New RectangleF(nLeftX + 280, nCurrentY, 80, 30)
        sString = dbGridView.Rows.Item(pageCount * (linesPerPage + 1)).Cells(3).Value.ToString
        e.Graphics.DrawString(sString, polFontText9, Brushes.Black, rRectan, osSF)
        rRectan = New RectangleF(nLeftX + 360, nCurrentY, 140, 30)
        sString = dbGridView.Rows.Item(pageCount * (linesPerPage + 1)).Cells(4).Value.ToString
        e.Graphics.DrawString(sString, polFontText9, Brushes.Black, rRectan, osSF)
        rRectan = New RectangleF(nLeftX + 500, nCurrentY, 100, 30)
        sString = dbGridView.Rows.Item(pageCount * (linesPerPage + 1)).Cells(5).Value.ToString
        e.Graphics.DrawString(sString, polFontText9, Brushes.Black, rRectan, osSF)
        rRectan = New RectangleF(nLeftX + 600, nCurrentY, 100, 30)
        sString = dbGridView.Rows.Item(pageCount * (linesPerPage + 1)).Cells(6).Value.ToString
        e.Graphics.DrawString(sString, polFontText9, Brushes.Black, rRectan, osSF)
        rRectan = New RectangleF(nLeftX + 700, nCurrentY, 100, 30)
        sString = dbGridView.Rows.Item(pageCount * (linesPerPage + 1)).Cells(7).Value.ToString
        e.Graphics.DrawString(sString, polFontText9, Brushes.Black, rRectan, osSF)
        rRectan = New RectangleF(nLeftX + 800, nCurrentY, 100, 30)
        sString = dbGridView.Rows.Item(pageCount * (linesPerPage + 1)).Cells(8).Value.ToString
        e.Graphics.DrawString(sString, polFontText9, Brushes.Black, rRectan, osSF)
        rRectan = New RectangleF(nLeftX + 900, nCurrentY, 100, 30)
        sString = dbGridView.Rows.Item(pageCount * (linesPerPage + 1)).Cells(9).Value.ToString
        e.Graphics.DrawString(sString, polFontText9, Brushes.Black, rRectan, osSF)

        ' Deseneaza liniile de detaliu 
        ' Este posibil sa am mai putine linii decat ar tipari pagina. Daca este cazul, le ignor
        While contorLinii <= linesPerPage
            ' Ultima linie din tabel
            If pageCount * (linesPerPage + 1) + contorLinii = dbGridView.Rows.Count Then
                ' This is reached when the slot lies one past the last grid row. For example, with
                ' 45 rows page 2 puts row 44 in slot 0, and then 2 * 22 + 1 = 45 places the totals
                ' in slot 1 and ends the document.
                nCurrentY = CInt(nTopY + (contorLinii * 30) + 85)
                rRectan = New RectangleF(nLeftX + 600, nCurrentY, 100, 30)
                e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rRectan))
                e.Graphics.DrawString("Total:", polFontTextNew, Brushes.Black, rRectan, osSF)
                rRectan = New RectangleF(nLeftX + 700, nCurrentY, 100, 30)
                e.Graphics.DrawString(frmSituatieFacturiEmise.ToolStripStatusLabel6.Text, polFontTextNew, Brushes.Black, rRectan, osSF)
                rRectan = New RectangleF(nLeftX + 800, nCurrentY, 100, 30)
                e.Graphics.DrawString(frmSituatieFacturiEmise.ToolStripStatusLabel5.Text, polFontTextNew, Brushes.Black, rRectan, osSF)
                rRectan = New RectangleF(nLeftX + 900, nCurrentY, 100, 30)
                e.Graphics.DrawString(frmSituatieFacturiEmise.ToolStripStatusLabel2.Text, polFontTextNew, Brushes.Black, rRectan, osSF)
                pageCount = 0
                pageTotal = 0
                contorLinii = 1
                e.HasMorePages = False
                Exit Sub
            End If
            ' iau o linie din tabel
            nCurrentY = CInt(nTopY + (contorLinii * 30) + 85)
            rRectan = New RectangleF(nLeftX, nCurrentY, 100, 30)
            ' The row index is pageCount * 22 + contorLinii, so on page 1 slots 1 to 21 read
            ' rows 23 to 43.
            sString = dbGridView.Rows.Item((pageCount * (linesPerPage + 1)) + contorLinii).Cells(0).Value.ToString
            e.Graphics.DrawString(sString, polFontText9, Brushes.Black, rRectan, osSF)
            rRectan = New RectangleF(nLeftX + 100, nCurrentY, 100, 30)
            sString = dbGridView.Rows.Item((pageCount * (linesPerPage + 1)) + contorLinii).Cells(1).Value.ToString
            e.Graphics.DrawString(sString, polFontText9, Brushes.Black, rRectan, osSF)
            rRectan = New RectangleF(nLeftX + 200, nCurrentY, 80, 30)
            sString = dbGridView.Rows.Item((pageCount * (linesPerPage + 1)) + contorLinii).Cells(2).Value.ToString
            e.Graphics.DrawString(sString, polFontText9, Brushes.Black, rRectan, osSF)
            rRectan = New RectangleF(nLeftX + 280, nCurrentY, 80, 30)
            sString = dbGridView.Rows.Item((pageCount * (linesPerPage + 1)) + contorLinii).Cells(3).Value.ToString
            e.Graphics.DrawString(sString, polFontText9, Brushes.Black, rRectan, osSF)
            rRectan = New RectangleF(nLeftX + 360, nCurrentY, 140, 30)
            sString = dbGridView.Rows.Item((pageCount * (linesPerPage + 1)) + contorLinii).Cells(4).Value.ToString
            e.Graphics.DrawString(sString, polFontText9, Brushes.Black, rRectan, osSF)
            rRectan = New RectangleF(nLeftX + 500, nCurrentY, 100, 30)
            sString = dbGridView.Rows.Item((pageCount * (linesPerPage + 1)) + contorLinii).Cells(5).Value.ToString
            e.Graphics.DrawString(sString, polFontText9, Brushes.Black, rRectan, osSF)
            rRectan = New RectangleF(nLeftX + 600, nCurrentY, 100, 30)
            sString = dbGridView.Rows.Item((pageCount * (linesPerPage + 1)) + contorLinii).Cells(6).Value.ToString
            e.Graphics.DrawString(sString, polFontText9, Brushes.Black, rRectan, osSF)
            rRectan = New RectangleF(nLeftX + 700, nCurrentY, 100, 30)
            sString = dbGridView.Rows.Item((pageCount * (linesPerPage + 1)) + contorLinii).Cells(7).Value.ToString
            e.Graphics.DrawString(sString, polFontText9, Brushes.Black, rRectan, osSF)
            rRectan = New RectangleF(nLeftX + 800, nCurrentY, 100, 30)
            sString = dbGridView.Rows.Item((pageCount * (linesPerPage + 1)) + contorLinii).Cells(8).Value.ToString
            e.Graphics.DrawString(sString, polFontText9, Brushes.Black, rRectan, osSF)
            rRectan = New RectangleF(nLeftX + 900, nCurrentY, 100, 30)
            sString = dbGridView.Rows.Item((pageCount * (linesPerPage + 1)) + contorLinii).Cells(9).Value.ToString
            e.Graphics.DrawString(sString, polFontText9, Brushes.Black, rRectan, osSF)
            ' contorLinii is local and starts at 1 on each page, so the loop fills at most slots 1
            ' to 21 before the page ends.
            contorLinii = contorLinii + 1
        End While

        ' A page whose 22 slots all held grid rows is followed by at least one more page, because
        ' the totals still need a slot. For example, 44 rows give pageTotal Ceiling(45 / 22) = 3,
        ' and page 2 holds only the totals.
        pageCount = pageCount + 1
        If pageCount < pageTotal Then
            e.HasMorePages = True
        Else
            pageCount = 0
            pageTotal = 0
            contorLinii = 1
            e.HasMorePages = False
        End If
        Finally
            ' Releasing these here covers both early Exit Sub paths and any exception thrown while
            ' reading cells, since Finally runs in every case.
            polFontHeader14.Dispose()
            polFontTitle11.Dispose()
            polFontText10.Dispose()
            polFontText9.Dispose()
            polFontTextNew.Dispose()
            osSF.Dispose()
        End Try
    End Sub

End Class
