''' <summary>
''' Shows a landscape print preview of the invoice grid from frmRaportFacturiEmiseValuta, and prints
''' it when asked. On load the form takes that grid. Each PrintPage call draws a header, a column
''' title band and twenty row slots. It fills the slots from the grid at twenty rows per page and
''' puts a totals row, read from the source form's status labels, in the slot after the last row.
''' BeginPrint and the end of every pass reset pageCount and pageTotal, so preview rendering and
''' printing each start from the first page. The page total found on the first page is kept in
''' nNrOfPages, which the toolbar buttons use to keep the preview's start page in range.
''' </summary>
Public Class frmRaportFacturiEmiseValutaTip

    Private Sub frmRaportFacturiEmiseValutaTip_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing


        ' Releases the form as soon as closing starts, whether it was closed from ToolStripButton7
        ' or from the window frame.
        Me.Dispose()


    End Sub

    ''' <summary>
    ''' Preluarea controlului parinte, initializarea proprietatilor
    ''' </summary>
    Private Sub frmRaportFacturiEmiseValutaTip_Load(ByVal sender As Object, _
                                                     ByVal e As System.EventArgs) Handles MyBase.Load

        ' The page count below and every PrintPage call read this grid, so it must be set before
        ' the preview first renders. It comes from the default instance of
        ' frmRaportFacturiEmiseValuta, so that form must already hold the rows to report.
        dbGridView = frmRaportFacturiEmiseValuta.DataGridView1

        ' Zoom 1 means 100%, which matches the status text; the zoom menu items below keep the
        ' scale and the label in step the same way.
        Me.PrintPreviewControl1.Zoom = 1
        Me.ToolStripStatusLabel3.Text = "Zoom: 100%"
        Me.ToolStripStatusLabel1.Text = "Pagina curentă: 1"

        ' The layout needs landscape: the table spans x from 35 to 1035, and its last row ends at
        ' y 765.
        Me.PrintDocument1.DefaultPageSettings.Landscape = True
        ' The document name becomes a page count at 20 rows per page and the totals slot, so 45
        ' rows gives "3". It is the name shown for the print job and is not used by the layout.
        Me.PrintDocument1.DocumentName = CStr(CInt(Math.Ceiling((dbGridView.Rows.Count + 1) / 20)))

    End Sub

    Private Sub frmRaportFacturiEmiseValutaTip_Resize(ByVal sender As Object, _
                                                               ByVal e As System.EventArgs) Handles MyBase.Resize

        ' Each of the three labels gets 205/640 of the form width. The result is converted to an
        ' integer, so an 800-wide form gives 256.25 and a label width of 256.
        Me.ToolStripStatusLabel1.Width = Me.Width * 205 / 640
        Me.ToolStripStatusLabel2.Width = Me.Width * 205 / 640
        Me.ToolStripStatusLabel3.Width = Me.Width * 205 / 640

    End Sub
    ''' <summary>
    ''' DisplayPage is the zero-based page the preview shows. nNrOfPages is the page count from the
    ''' last pass and stays 0 until the preview has rendered once.
    ''' </summary>
    Private DisplayPage, nNrOfPages As Integer
    ''' <summary>
    ''' Instructiuni de tiparire
    ''' </summary>
    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, _
                                       ByVal e As System.EventArgs) Handles ToolStripButton1.Click

        ' Print to file, selection and page ranges are turned off, so a print job always runs the
        ' full pass from the first page, which the PrintPage counters expect.
        Me.PrintDialog1.AllowPrintToFile = False
        Me.PrintDialog1.AllowSelection = False
        Me.PrintDialog1.AllowSomePages = False
        Me.PrintDialog1.Document = Me.PrintDocument1

        If Me.PrintDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then

            ' The chosen printer's settings replace the document's. Landscape is set again
            ' afterwards so the job keeps the orientation the layout is drawn for.
            Me.PrintDocument1.PrinterSettings = Me.PrintDialog1.PrinterSettings
            Me.PrintDocument1.DefaultPageSettings.Landscape = True
            ' Print reruns PrintPage from pageCount 0. That holds because every finished pass
            ' resets the counters.
            ' previzualizarea (in Mono) lasa documentul legat de controlerul ei; tiparirea trebuie sa mearga la imprimanta
            Me.PrintDocument1.PrintController = New ControlerTiparire()
            ' Print raises BeginPrint, then raises PrintPage once per page until a call sets
            ' HasMorePages to False.
            Me.PrintDocument1.Print()

        End If

    End Sub

    ''' <summary>
    ''' Afisarea primei pagini
    ''' </summary>
    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, _
                                       ByVal e As System.EventArgs) Handles ToolStripButton2.Click

        ' Jumps to the first page. DisplayPage is kept equal to StartPage so that the previous and
        ' next buttons step from here.
        Me.PrintPreviewControl1.StartPage = 0
        Me.DisplayPage = 0
        Me.ToolStripStatusLabel1.Text = "Pagina curentă: 1"

    End Sub

    ''' <summary>
    ''' Derularea inapoi
    ''' </summary>
    Private Sub ToolStripButton3_Click(ByVal sender As System.Object, _
                                       ByVal e As System.EventArgs) Handles ToolStripButton3.Click

        ' Stops at page 0, so repeated clicks never set a negative StartPage.
        If Me.DisplayPage <> 0 Then

            Me.DisplayPage = Me.DisplayPage - 1
            Me.PrintPreviewControl1.StartPage = Me.DisplayPage
            Me.ToolStripStatusLabel1.Text = "Pagina curentă: " & CStr(Me.DisplayPage + 1)

        End If

    End Sub

    ''' <summary>
    ''' Derularea in fata
    ''' </summary>
    Private Sub ToolStripButton4_Click(ByVal sender As System.Object, _
                                       ByVal e As System.EventArgs) Handles ToolStripButton4.Click

        ' Moves only while a later page exists. Before the first render nNrOfPages is 0, so the
        ' test becomes DisplayPage < -1 and nothing happens.
        If Me.DisplayPage < Me.nNrOfPages - 1 Then

            Me.DisplayPage = Me.DisplayPage + 1
            Me.PrintPreviewControl1.StartPage = Me.DisplayPage
            Me.ToolStripStatusLabel1.Text = "Pagina curentă: " & CStr(Me.DisplayPage + 1)

        End If

    End Sub

    ''' <summary>
    ''' Afisarea ultimei pagini
    ''' </summary>
    Private Sub ToolStripButton5_Click(ByVal sender As System.Object, _
                                       ByVal e As System.EventArgs) Handles ToolStripButton5.Click

        ' Math.Max keeps the index at 0 while nNrOfPages is still 0. With 3 pages the index is 2,
        ' shown as page 3.
        Me.PrintPreviewControl1.StartPage = Math.Max(Me.nNrOfPages - 1, 0)
        Me.DisplayPage = Math.Max(Me.nNrOfPages - 1, 0)
        Me.ToolStripStatusLabel1.Text = "Pagina curentă: " & CStr(Me.DisplayPage + 1)

    End Sub

    ''' <summary>
    ''' Optiunile de marire de vizualizare a documentului
    ''' </summary>
    Private Sub LătimeaPaginiiToolStripMenuItem_Click(ByVal sender As System.Object, _
                                                      ByVal e As System.EventArgs) Handles LătimeaPaginiiToolStripMenuItem.Click
        ' Auto zoom fits the page to the control, so the status shows Auto instead of a
        ' percentage.
        Me.PrintPreviewControl1.AutoZoom = True
        Me.ToolStripStatusLabel3.Text = "Zoom: Auto"
    End Sub

    Private Sub ToolStripMenuItem6_Click(ByVal sender As System.Object, _
                                         ByVal e As System.EventArgs) Handles ToolStripMenuItem6.Click
        ' Each zoom item sets the preview scale (4 means 400%) and writes the matching percentage
        ' to the third status label.
        Me.PrintPreviewControl1.Zoom = 4
        Me.ToolStripStatusLabel3.Text = "Zoom: 400%"
    End Sub

    Private Sub ToolStripMenuItem2_Click(ByVal sender As System.Object, _
                                         ByVal e As System.EventArgs) Handles ToolStripMenuItem2.Click
        Me.PrintPreviewControl1.Zoom = 2
        Me.ToolStripStatusLabel3.Text = "Zoom: 200%"
    End Sub

    Private Sub ToolStripMenuItem3_Click(ByVal sender As System.Object, _
                                        ByVal e As System.EventArgs) Handles ToolStripMenuItem3.Click
        Me.PrintPreviewControl1.Zoom = 1
        Me.ToolStripStatusLabel3.Text = "Zoom: 100%"
    End Sub

    Private Sub ToolStripMenuItem4_Click(ByVal sender As System.Object, _
                                         ByVal e As System.EventArgs) Handles ToolStripMenuItem4.Click
        Me.PrintPreviewControl1.Zoom = 0.5
        Me.ToolStripStatusLabel3.Text = "Zoom: 50%"
    End Sub

    Private Sub ToolStripMenuItem5_Click(ByVal sender As System.Object, _
                                         ByVal e As System.EventArgs) Handles ToolStripMenuItem5.Click
        Me.PrintPreviewControl1.Zoom = 0.25
        Me.ToolStripStatusLabel3.Text = "Zoom: 25%"
    End Sub

    Private Sub ToolStripButton6_Click(ByVal sender As System.Object, _
                                         ByVal e As System.EventArgs) Handles ToolStripButton6.Click
        ' Opens the compiled help file at its overview topic, with this form as the parent.
        Help.ShowHelp(Me, "ixmeLia.chm", HelpNavigator.Topic, "Prezentare.htm")
    End Sub

    Private Sub ToolStripButton7_Click(ByVal sender As System.Object, _
                                         ByVal e As System.EventArgs) Handles ToolStripButton7.Click
        ' Closing raises FormClosing, which disposes the form.
        Me.Close()
    End Sub

    ''' <summary>
    ''' Zero-based index of the page PrintPage is drawing. Multiplied by 20, it also gives the first
    ''' grid row of that page.
    ''' </summary>
    Private pageCount As Integer
    ''' <summary>
    ''' Number of pages in the current pass. A value of 0 means it is not yet computed, and
    ''' PrintPage treats that as the sign of a pass's first page.
    ''' </summary>
    Private pageTotal As Integer
    ''' <summary>
    ''' Index of the last row slot on a page, so a page holds linesPerPage + 1 = 20 slots. It is set
    ''' on the first page of each pass.
    ''' </summary>
    Private linesPerPage As Integer
    ''' <summary>
    ''' Grid that supplies the report rows; Load assigns it from the source form.
    ''' </summary>
    Dim dbGridView As DataGridView

    Private Sub PrintDocument1_BeginPrint(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintEventArgs) Handles PrintDocument1.BeginPrint
        ' Runs at the start of every pass, preview or print, so a pass that stopped early cannot
        ' leave the counters partway through the report.
        pageCount = 0
        pageTotal = 0
    End Sub

    ''' <summary>
    ''' Event handler for formatting and printing the page
    ''' </summary>
    ''' <param name="sender">Object type</param>
    ''' <param name="e">System.Drawing.Printing.PrintPageEventArgs</param>
    Private Sub PrintDocument1_PrintPage(ByVal sender As System.Object, _
                                         ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument1.PrintPage

        ' The margins and every position below share one unit scale: the header is 85 high, the
        ' column title band 45 and each row slot 30.
        Dim hMarg, vMarg As Single
        hMarg = 35
        vMarg = 35

        Dim sWorkString As String = ""
        Dim iPt As Integer
        Dim nLn As Integer = 1

        ' The fonts and the StringFormat are created for each page and handed to DisposeAll on
        ' each of the three exit paths.
        Dim fntReport As New Font("Arial", 14, FontStyle.Bold, GraphicsUnit.Point)
        Dim fntBig As New Font("Arial", 11, FontStyle.Bold, GraphicsUnit.Point)
        Dim fntNormal As New Font("Arial", 10, FontStyle.Regular, GraphicsUnit.Point)
        Dim fntSmall As New Font("Arial", 9, FontStyle.Regular, GraphicsUnit.Point)
        Dim fntSmallBold As New Font("Arial", 9, FontStyle.Bold, GraphicsUnit.Point)

        ' Only the first page of a pass computes the page total; later pages reuse it.
        If Me.pageTotal = 0 Then
            Me.linesPerPage = 19
            ' ceiling((Count + 1) / 20) equals the number of pages the 20-row layout draws,
            ' which is one slot per row plus one for totals. So HasMorePages never cuts the pass
            ' short, and the pass ends on the page that draws the totals row. For example, 45 rows
            ' gives ceiling(46 / 20) = 3.
            Me.pageTotal = Math.Ceiling((dbGridView.Rows.Count + 1) / (Me.linesPerPage + 1))
            ' nNrOfPages outlives the reset at the end of the pass, so the navigation buttons can
            ' still use it.
            Me.nNrOfPages = Me.pageTotal
            ToolStripStatusLabel2.Text = "Număr de pagini: " & pageTotal
        End If

        ' The first header box, 275 wide, holds the company name read from the application
        ' settings. The three header boxes (275 + 525 + 200) span the same 1000 width as the
        ' table.
        Dim myRectF As RectangleF = _
                         New RectangleF(hMarg, vMarg, CSng(275), CSng(85))
        Dim format1 As New StringFormat(StringFormatFlags.NoClip)
        Dim fs As New ixmeLia.AppSettings(AppSettings.Config.PrivateFile)

        format1.Alignment = StringAlignment.Center
        format1.HotkeyPrefix = Drawing.Text.HotkeyPrefix.None

        'Intestatie pct.1
        e.Graphics.DrawString(fs.GetSetting("Denumire"), fntBig, _
                              Brushes.Black, myRectF, format1)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(myRectF))

        'Intestatie pct.2
        myRectF = _
                New RectangleF(hMarg + 275, vMarg, CSng(525), CSng(85))
        ' The middle box is filled grey before its border is drawn, so the border stays visible
        ' over the fill.
        e.Graphics.FillRectangle(Brushes.LightGray, _
                                 Rectangle.Truncate(myRectF))
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(myRectF))

        myRectF = _
            New RectangleF(hMarg + 275, vMarg + 5, CSng(525), CSng(80))
        ' The title has three lines: fixed text, the source form's caption from its 30th character
        ' on, and the text of its combo box. Mid counts from 1, and a length that runs past the
        ' end simply takes the rest of the caption.
        e.Graphics.DrawString("Raport facturi emise / valută" & vbCrLf & Mid(frmRaportFacturiEmiseValuta.Text, 30, frmRaportFacturiEmiseValuta.Text.Length) & vbCrLf & frmRaportFacturiEmiseValuta.ToolStripComboBox1.Text, fntReport, Brushes.Black, myRectF, format1)

        'Intestatie pct.3
        myRectF = New RectangleF(hMarg + 800, vMarg, CSng(200), CSng(85))
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(myRectF))

        ' The page number box; pageCount is zero-based, so the first page reads Pagina 1 din N.
        myRectF = New RectangleF(hMarg + 800, vMarg + 10, CSng(200), CSng(20))
        e.Graphics.DrawString("Pagina " & CStr(Me.pageCount + 1) & " din " & _
                              CStr(Me.pageTotal), fntNormal, Brushes.Black, _
                              myRectF, format1)

        'Antetul coloanelor din tabela
        'antet general
        myRectF = _
        New RectangleF(hMarg, vMarg + 85, CSng(1000), CSng(45))
        ' Grey band behind the column titles. Each title's text box starts 5 lower than its cell,
        ' so titles clear the top border.
        e.Graphics.FillRectangle(Brushes.LightGray, _
                                   Rectangle.Truncate(myRectF))
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(myRectF))

        'Seria
        myRectF = New RectangleF(hMarg, vMarg + 85, 80, 45)
        ' Column x offsets run 0, 80, 160, 240, 320, 420, 520, 600, 680, 760, 840 and 920, giving
        ' widths that add up to 1000. The data rows and both totals rows use the same offsets, so
        ' a width change must be made in every place.
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(myRectF))
        myRectF = New RectangleF(hMarg, vMarg + 90, 80, 40)
        e.Graphics.DrawString("Serie", fntNormal, Brushes.Black, myRectF, format1)

        'Numarul
        myRectF = New RectangleF(hMarg + 80, vMarg + 85, 80, 45)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(myRectF))
        myRectF = New RectangleF(hMarg + 80, vMarg + 90, 80, 40)
        e.Graphics.DrawString("Număr", fntNormal, Brushes.Black, myRectF, format1)

        'Data emiterii
        myRectF = New RectangleF(hMarg + 160, vMarg + 85, 80, 45)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(myRectF))
        myRectF = New RectangleF(hMarg + 160, vMarg + 90, 80, 40)
        e.Graphics.DrawString("Data", fntNormal, Brushes.Black, myRectF, format1)
        'Data scadentei
        myRectF = New RectangleF(hMarg + 240, vMarg + 85, 80, 45)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(myRectF))
        myRectF = New RectangleF(hMarg + 240, vMarg + 90, 80, 40)
        e.Graphics.DrawString("Data scadentă", fntNormal, Brushes.Black, myRectF, format1)

        'Cumparator
        myRectF = New RectangleF(hMarg + 320, vMarg + 85, 100, 45)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(myRectF))
        myRectF = New RectangleF(hMarg + 320, vMarg + 90, 100, 40)
        e.Graphics.DrawString("Cumpărător", fntNormal, Brushes.Black, myRectF, format1)

        'Numar ordine Registru
        myRectF = New RectangleF(hMarg + 420, vMarg + 85, 100, 45)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(myRectF))
        myRectF = New RectangleF(hMarg + 420, vMarg + 90, 100, 40)
        e.Graphics.DrawString("Nr. ordine Reg. Com.", fntNormal, Brushes.Black, myRectF, format1)

        'Cod fiscal
        myRectF = New RectangleF(hMarg + 520, vMarg + 85, 80, 45)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(myRectF))
        myRectF = New RectangleF(hMarg + 520, vMarg + 90, 80, 40)
        e.Graphics.DrawString("CIF / CUI", fntNormal, Brushes.Black, myRectF, format1)
        'Valoare fără TVA
        myRectF = New RectangleF(hMarg + 600, vMarg + 85, 80, 45)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(myRectF))
        myRectF = New RectangleF(hMarg + 600, vMarg + 90, 80, 40)
        e.Graphics.DrawString("Valoare fără TVA", fntNormal, Brushes.Black, myRectF, format1)
        'Valoare TVA
        myRectF = New RectangleF(hMarg + 680, vMarg + 85, 80, 45)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(myRectF))
        myRectF = New RectangleF(hMarg + 680, vMarg + 90, 80, 40)
        e.Graphics.DrawString("Valoare TVA", fntNormal, Brushes.Black, myRectF, format1)
        'Total
        myRectF = New RectangleF(hMarg + 760, vMarg + 85, 80, 45)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(myRectF))
        myRectF = New RectangleF(hMarg + 760, vMarg + 90, 80, 40)
        e.Graphics.DrawString("Total", fntNormal, Brushes.Black, myRectF, format1)
        'Monedă
        myRectF = New RectangleF(hMarg + 840, vMarg + 85, 80, 45)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(myRectF))
        myRectF = New RectangleF(hMarg + 840, vMarg + 90, 80, 40)
        e.Graphics.DrawString("Monedă", fntNormal, Brushes.Black, myRectF, format1)
        'Echivalenta in LEI
        myRectF = New RectangleF(hMarg + 920, vMarg + 85, 80, 45)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(myRectF))
        myRectF = New RectangleF(hMarg + 920, vMarg + 90, 80, 40)
        e.Graphics.DrawString("Echivalenţă LEI", fntNormal, Brushes.Black, myRectF, format1)

        'Tabela cu datele despre facturi
        For j As Integer = 0 To linesPerPage
            'Coordonata Y a randului
            iPt = vMarg + j * 30 + 130

            'Serie
            myRectF = New RectangleF(hMarg, iPt, 80, 30)
            ' Empty cell borders are drawn for all 20 slots whatever the page holds, so the last
            ' page shows blank rows below the totals. Slot j starts at y 165 + 30 * j, so slot 19
            ' ends at 765.
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(myRectF))

            'Număr
            myRectF = New RectangleF(hMarg + 80, iPt, 80, 30)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(myRectF))

            'Data
            myRectF = New RectangleF(hMarg + 160, iPt, 80, 30)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(myRectF))

            'Data scadentă
            myRectF = New RectangleF(hMarg + 240, iPt, 80, 30)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(myRectF))
            'Cumpărător
            myRectF = New RectangleF(hMarg + 320, iPt, 100, 30)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(myRectF))
            'Nr ordine Reg Comertului
            myRectF = New RectangleF(hMarg + 420, iPt, 100, 30)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(myRectF))
            'CIF / CUI
            myRectF = New RectangleF(hMarg + 520, iPt, 80, 30)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(myRectF))
            'Valoare fără TVA
            myRectF = New RectangleF(hMarg + 600, iPt, 80, 30)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(myRectF))
            'Valoare TVA
            myRectF = New RectangleF(hMarg + 680, iPt, 80, 30)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(myRectF))
            'Total
            myRectF = New RectangleF(hMarg + 760, iPt, 80, 30)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(myRectF))
            'Moneda
            myRectF = New RectangleF(hMarg + 840, iPt, 80, 30)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(myRectF))
            'Echivalenta LEI
            myRectF = New RectangleF(hMarg + 920, iPt, 80, 30)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(myRectF))
        Next

        ' True when this page starts exactly at the end of the data, that is pageCount * 20 =
        ' Count. No rows are left, so the totals take slot 0. For example, 40 rows put the totals
        ' alone on page 3, and an empty grid puts them on page 1.
        If Me.pageCount * (linesPerPage + 1) + nLn = dbGridView.Rows.Count + 1 Then
            'Aceasta este ultima pagina
            'Coordonata Y a randului
            iPt = vMarg + 130
                'Total
                myRectF = New RectangleF(hMarg + 520, iPt, 80, 30)
                e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(myRectF))
                ' The totals label sits in the CIF column. The three sums are copied as text from
                ' the source form's status labels 6, 5 and 2 into the without-VAT, VAT and total
                ' columns.
                e.Graphics.DrawString("Total:", fntSmallBold, Brushes.Black, myRectF, format1)
                myRectF = New RectangleF(hMarg + 600, iPt, 80, 30)
                e.Graphics.DrawString(frmRaportFacturiEmiseValuta.ToolStripStatusLabel6.Text, fntSmallBold, Brushes.Black, myRectF, format1)
                'Valoare TVA
                myRectF = New RectangleF(hMarg + 680, iPt, 80, 30)
                e.Graphics.DrawString(frmRaportFacturiEmiseValuta.ToolStripStatusLabel5.Text, fntSmallBold, Brushes.Black, myRectF, format1)
                'Total
                myRectF = New RectangleF(hMarg + 760, iPt, 80, 30)
                e.Graphics.DrawString(frmRaportFacturiEmiseValuta.ToolStripStatusLabel2.Text, fntSmallBold, Brushes.Black, myRectF, format1)

                ' Clearing the counters ends the pass, so the next preview render or print starts
                ' again from page one.
                pageCount = 0
                Me.pageTotal = 0
                nLn = 1
                e.HasMorePages = False
                DisposeAll(fntReport, fntBig, fntNormal, fntSmall, fntSmallBold, format1)
                Exit Sub
        End If
        'Aceasta NU este ultima pagina

        'Coordonata Y a randului
        iPt = vMarg + 130
        'Serie
        myRectF = New RectangleF(hMarg, iPt, 80, 30)
        ' Slot 0 holds row pageCount * 20. Cells 0 to 11 are read by position, so the grid's
        ' column order must match the printed columns.
        sWorkString = dbGridView.Rows(Me.pageCount * (linesPerPage + 1)).Cells(0).Value.ToString
        e.Graphics.DrawString(sWorkString, fntSmall, Brushes.Black, myRectF, format1)
        'Număr
        myRectF = New RectangleF(hMarg + 80, iPt, 80, 30)
        sWorkString = dbGridView.Rows(Me.pageCount * (linesPerPage + 1)).Cells(1).Value.ToString
        e.Graphics.DrawString(sWorkString, fntSmall, Brushes.Black, myRectF, format1)
        'Data
        myRectF = New RectangleF(hMarg + 160, iPt, 80, 30)
        sWorkString = dbGridView.Rows(Me.pageCount * (linesPerPage + 1)).Cells(2).Value.ToString
        e.Graphics.DrawString(sWorkString, fntSmall, Brushes.Black, myRectF, format1)
        'Data scadentă
        myRectF = New RectangleF(hMarg + 240, iPt, 80, 30)
        sWorkString = dbGridView.Rows(Me.pageCount * (linesPerPage + 1)).Cells(3).Value.ToString
        e.Graphics.DrawString(sWorkString, fntSmall, Brushes.Black, myRectF, format1)
        'Cumpărător
        myRectF = New RectangleF(hMarg + 320, iPt, 100, 30)
        sWorkString = dbGridView.Rows(Me.pageCount * (linesPerPage + 1)).Cells(4).Value.ToString
        e.Graphics.DrawString(sWorkString, fntSmall, Brushes.Black, myRectF, format1)
        'Nr ordine Reg Comertului
        myRectF = New RectangleF(hMarg + 420, iPt, 100, 30)
        sWorkString = dbGridView.Rows(Me.pageCount * (linesPerPage + 1)).Cells(5).Value.ToString
        e.Graphics.DrawString(sWorkString, fntSmall, Brushes.Black, myRectF, format1)
        'CIF / CUI
        myRectF = New RectangleF(hMarg + 520, iPt, 80, 30)
        sWorkString = dbGridView.Rows(Me.pageCount * (linesPerPage + 1)).Cells(6).Value.ToString
        e.Graphics.DrawString(sWorkString, fntSmall, Brushes.Black, myRectF, format1)
        'Valoare fără TVA
        myRectF = New RectangleF(hMarg + 600, iPt, 80, 30)
        sWorkString = dbGridView.Rows(Me.pageCount * (linesPerPage + 1)).Cells(7).Value.ToString
        e.Graphics.DrawString(sWorkString, fntSmall, Brushes.Black, myRectF, format1)
        'Valoare TVA
        myRectF = New RectangleF(hMarg + 680, iPt, 80, 30)
        sWorkString = dbGridView.Rows(Me.pageCount * (linesPerPage + 1)).Cells(8).Value.ToString
        e.Graphics.DrawString(sWorkString, fntSmall, Brushes.Black, myRectF, format1)
        'Total
        myRectF = New RectangleF(hMarg + 760, iPt, 80, 30)
        sWorkString = dbGridView.Rows(Me.pageCount * (linesPerPage + 1)).Cells(9).Value.ToString
        e.Graphics.DrawString(sWorkString, fntSmall, Brushes.Black, myRectF, format1)
        'Monedă
        myRectF = New RectangleF(hMarg + 840, iPt, 80, 30)
        sWorkString = dbGridView.Rows(Me.pageCount * (linesPerPage + 1)).Cells(10).Value.ToString
        e.Graphics.DrawString(sWorkString, fntSmall, Brushes.Black, myRectF, format1)
        'Echivalenta LEI
        myRectF = New RectangleF(hMarg + 920, iPt, 80, 30)
        sWorkString = dbGridView.Rows(Me.pageCount * (linesPerPage + 1)).Cells(11).Value.ToString
        e.Graphics.DrawString(sWorkString, fntSmall, Brushes.Black, myRectF, format1)

        'Randurile din tabela facturi
        For nln = 1 To linesPerPage Step 1
            ' When the row index pageCount * 20 + nLn reaches Count, the data has run out and the
            ' totals take this slot. With 45 rows, page 3 fills slots 0 to 4 with rows 40 to 44,
            ' and nLn = 5 gives 40 + 5 = 45.
            If Me.pageCount * (linesPerPage + 1) + nLn = dbGridView.Rows.Count Then
                iPt = vMarg + nln * 30 + 130
                'Total
                myRectF = New RectangleF(hMarg + 520, iPt, 80, 30)
                e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(myRectF))
                e.Graphics.DrawString("Total:", fntSmallBold, Brushes.Black, myRectF, format1)
                myRectF = New RectangleF(hMarg + 600, iPt, 80, 30)
                e.Graphics.DrawString(frmRaportFacturiEmiseValuta.ToolStripStatusLabel6.Text, fntSmallBold, Brushes.Black, myRectF, format1)
                'Valoare TVA
                myRectF = New RectangleF(hMarg + 680, iPt, 80, 30)
                e.Graphics.DrawString(frmRaportFacturiEmiseValuta.ToolStripStatusLabel5.Text, fntSmallBold, Brushes.Black, myRectF, format1)
                'Total
                myRectF = New RectangleF(hMarg + 760, iPt, 80, 30)
                e.Graphics.DrawString(frmRaportFacturiEmiseValuta.ToolStripStatusLabel2.Text, fntSmallBold, Brushes.Black, myRectF, format1)

                ' Same ending as the slot-0 case, except that the totals sit one slot after the
                ' last data row.
                pageCount = 0
                Me.pageTotal = 0
                nLn = 1
                e.HasMorePages = False
                DisposeAll(fntReport, fntBig, fntNormal, fntSmall, fntSmallBold, format1)
                Exit Sub
            End If
            'Coordonata Y a randului
            iPt = vMarg + nLn * 30 + 130
            'Serie
            myRectF = New RectangleF(hMarg, iPt, 80, 30)
            ' Rows pageCount * 20 + 1 to pageCount * 20 + 19 fill slots 1 to 19, read by column
            ' position just like slot 0.
            sWorkString = dbGridView.Rows(Me.pageCount * (linesPerPage + 1) + nLn).Cells(0).Value.ToString
            e.Graphics.DrawString(sWorkString, fntSmall, Brushes.Black, myRectF, format1)
            'Număr
            myRectF = New RectangleF(hMarg + 80, iPt, 80, 30)
            sWorkString = dbGridView.Rows(Me.pageCount * (linesPerPage + 1) + nLn).Cells(1).Value.ToString
            e.Graphics.DrawString(sWorkString, fntSmall, Brushes.Black, myRectF, format1)
            'Data
            myRectF = New RectangleF(hMarg + 160, iPt, 80, 30)
            sWorkString = dbGridView.Rows(Me.pageCount * (linesPerPage + 1) + nLn).Cells(2).Value.ToString
            e.Graphics.DrawString(sWorkString, fntSmall, Brushes.Black, myRectF, format1)
            'Data scadentă
            myRectF = New RectangleF(hMarg + 240, iPt, 80, 30)
            sWorkString = dbGridView.Rows(Me.pageCount * (linesPerPage + 1) + nLn).Cells(3).Value.ToString
            e.Graphics.DrawString(sWorkString, fntSmall, Brushes.Black, myRectF, format1)
            'Cumpărător
            myRectF = New RectangleF(hMarg + 320, iPt, 100, 30)
            sWorkString = dbGridView.Rows(Me.pageCount * (linesPerPage + 1) + nLn).Cells(4).Value.ToString
            e.Graphics.DrawString(sWorkString, fntSmall, Brushes.Black, myRectF, format1)
            'Nr ordine Reg Comertului
            myRectF = New RectangleF(hMarg + 420, iPt, 100, 30)
            sWorkString = dbGridView.Rows(Me.pageCount * (linesPerPage + 1) + nLn).Cells(5).Value.ToString
            e.Graphics.DrawString(sWorkString, fntSmall, Brushes.Black, myRectF, format1)
            'CIF / CUI
            myRectF = New RectangleF(hMarg + 520, iPt, 80, 30)
            sWorkString = dbGridView.Rows(Me.pageCount * (linesPerPage + 1) + nLn).Cells(6).Value.ToString
            e.Graphics.DrawString(sWorkString, fntSmall, Brushes.Black, myRectF, format1)
            'Valoare fără TVA
            myRectF = New RectangleF(hMarg + 600, iPt, 80, 30)
            sWorkString = dbGridView.Rows(Me.pageCount * (linesPerPage + 1) + nLn).Cells(7).Value.ToString
            e.Graphics.DrawString(sWorkString, fntSmall, Brushes.Black, myRectF, format1)
            'Valoare TVA
            myRectF = New RectangleF(hMarg + 680, iPt, 80, 30)
            sWorkString = dbGridView.Rows(Me.pageCount * (linesPerPage + 1) + nLn).Cells(8).Value.ToString
            e.Graphics.DrawString(sWorkString, fntSmall, Brushes.Black, myRectF, format1)
            'Total
            myRectF = New RectangleF(hMarg + 760, iPt, 80, 30)
            sWorkString = dbGridView.Rows(Me.pageCount * (linesPerPage + 1) + nLn).Cells(9).Value.ToString
            e.Graphics.DrawString(sWorkString, fntSmall, Brushes.Black, myRectF, format1)
            'Monedă
            myRectF = New RectangleF(hMarg + 840, iPt, 80, 30)
            sWorkString = dbGridView.Rows(Me.pageCount * (linesPerPage + 1) + nLn).Cells(10).Value.ToString
            e.Graphics.DrawString(sWorkString, fntSmall, Brushes.Black, myRectF, format1)
            'Echivalenta LEI
            myRectF = New RectangleF(hMarg + 920, iPt, 80, 30)
            sWorkString = dbGridView.Rows(Me.pageCount * (linesPerPage + 1) + nLn).Cells(11).Value.ToString
            e.Graphics.DrawString(sWorkString, fntSmall, Brushes.Black, myRectF, format1)

        Next

        ' Increment the page number
        Me.pageCount = Me.pageCount + 1
        ' A full page of 20 rows has been drawn, and the pass goes on while pages remain. With 45
        ' rows, the first two pages each set True here.
        If Me.pageCount < Me.pageTotal Then
            e.HasMorePages = True
        Else
            ' If the page count runs out, the pass still closes and clears the counters the same
            ' way the totals exits do.
            pageCount = 0
            Me.pageTotal = 0
            nLn = 1
            e.HasMorePages = False
        End If
        ' Releases this page's fonts and format before PrintPage is raised for the next page.
        DisposeAll(fntReport, fntBig, fntNormal, fntSmall, fntSmallBold, format1)

    End Sub

End Class
