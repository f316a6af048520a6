''' <summary>
''' Previews and prints the client list held in frmClienti's grid as a landscape table, with 11 data
''' rows per page under a header strip and a column heading row. The PrintPage handler draws one
''' page per call and keeps its position in pageCount and pageTotal between calls, then resets both
''' to 0 when the list ends so the next preview render or Print() starts again from the first row.
''' The page total it computes is copied into nNrOfPages, which the first, previous, next and last
''' buttons use to move the preview's StartPage while DisplayPage and the status labels follow
''' along. Zoom menu items set the preview scale, and the print button sends the same document
''' through the printer dialog.
''' </summary>
Public Class frmClientiTip
    'variabile necesare crearii tablei
    Private pageCount As Integer
    ''' <summary>
    ''' Pages in the current render, computed on the first PrintPage call of a run; 0 means not yet
    ''' computed.
    ''' </summary>
    Private pageTotal As Integer
    ''' <summary>
    ''' Zero-based index of the page the preview shows, kept equal to PrintPreviewControl1.StartPage
    ''' by the navigation buttons.
    ''' </summary>
    Private DisplayPage As Integer
    ''' <summary>
    ''' Copy of pageTotal that survives the reset at the end of a print run, so navigation still
    ''' knows the last page.
    ''' </summary>
    Private nNrOfPages As Integer
    ''' <summary>
    ''' Set to 10 in PrintPage; each page holds linesPerPage + 1 rows, so 11.
    ''' </summary>
    Private linesPerPage As Integer
    ''' <summary>
    ''' The grid whose rows are printed; rows and cell values are read at print time, not copied.
    ''' </summary>
    Private dbGridView As DataGridView

    Private Sub frmClientiTip_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        MyBase.Dispose()
    End Sub

    Private Sub frmClientiTip_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Resize
        ' Each label gets 205/640 of the form width, e.g. 205 pixels at width 640 and 410 at 1280.
        ToolStripStatusLabel1.Width = CInt(Me.Width * 205 / 640)
        ToolStripStatusLabel2.Width = CInt(Me.Width * 205 / 640)
        ToolStripStatusLabel3.Width = CInt(Me.Width * 205 / 640)
    End Sub

    Private Sub frmClientiTip_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Reads the grid through the frmClienti default instance, so the list printed is whatever
        ' that form currently holds.
        dbGridView = frmClienti.DataGridView1

        'pentru reflectare buna a modificarii zoominului
        PrintPreviewControl1.Zoom = 1
        ToolStripStatusLabel3.Text = "Zoom: 100%"
        'pentru reflectare buna a paginii curente
        ToolStripStatusLabel1.Text = "Pagina curentă: 1"
        'pagina in modul landscape:
        PrintDocument1.DocumentName = PrintDocument1.DocumentName
        ' Landscape is set before the preview first renders; the name assigned next is the page
        ' count as text, using the same 11 rows per page as PrintPage, e.g. 25 rows give "3".
        PrintDocument1.DefaultPageSettings.Landscape = True
        'pentru numarul corect de pagini
        PrintDocument1.DocumentName = CStr(CInt(Math.Ceiling(dbGridView.Rows.Count / 11)))
    End Sub

    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        'Set the Document property to the PrintDocument for 
        'which the PrintPage event has been handled.
        PrintDialog1.AllowPrintToFile = False
        ' With selection and page ranges off, the dialog can only print the whole list, which
        ' matches PrintPage always starting at the first row.
        PrintDialog1.AllowSelection = False
        PrintDialog1.AllowSomePages = False

        ' Linking the document makes the dialog open with that document's printer settings.
        PrintDialog1.Document = PrintDocument1

        ' Cancelling leaves the document and preview untouched.
        If PrintDialog1.ShowDialog() = DialogResult.OK Then
            'seteaza setarile din dialog sa fie transmise printerului
            PrintDocument1.PrinterSettings = PrintDialog1.PrinterSettings
            ' After PrinterSettings is replaced the page settings can follow the chosen printer's
            ' defaults, so landscape is applied again.
            PrintDocument1.DefaultPageSettings.Landscape = True
            ' Print() runs the same PrintPage sequence as the preview, starting from pageCount 0.
            ' Mono's preview control leaves its own controller on the document, so printing goes
            ' through the program's standard one and the document is handed back to the preview.
            PrintDocument1.PrintController = New ControlerTiparire
            PrintDocument1.Print()
            PrintPreviewControl1.Document = PrintDocument1
        End If
    End Sub

    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        'implementare functie prima pagina
        PrintPreviewControl1.StartPage = 0 'afisare prima pagina document setata in printPreview
        ' Keeping DisplayPage in step lets Previous and Next continue from the first page.
        DisplayPage = 0
        ToolStripStatusLabel1.Text = "Pagina curentă: 1"
    End Sub

    Private Sub ToolStripButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton3.Click
        'implementare functie pagina anterioara
        If DisplayPage = 0 Then

        Else
            ' At page 0 nothing changes; in the label, + binds tighter than &, so DisplayPage 2
            ' shows "Pagina curentă: 3".
            DisplayPage = DisplayPage - 1 'revenire cu o pagina fata de pagina curenta
            PrintPreviewControl1.StartPage = DisplayPage 'afisare pagina setata in printPreview
            ToolStripStatusLabel1.Text = "Pagina curentă: " & DisplayPage + 1
        End If
    End Sub

    Private Sub ToolStripButton4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton4.Click
        'implementare functie pagina urmatoare
        If DisplayPage >= (nNrOfPages - 1) Then

        Else
            ' nNrOfPages is 0 until PrintPage has run, so Next does nothing before the preview
            ' renders; with 25 rows (3 pages) DisplayPage stops at 2.
            DisplayPage = DisplayPage + 1 'trecere la pagina urmatoare
            PrintPreviewControl1.StartPage = DisplayPage 'afisare pagina setata in printPreview
            ToolStripStatusLabel1.Text = "Pagina curentă: " & DisplayPage + 1
        End If
    End Sub

    Private Sub ToolStripButton5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton5.Click
        'implementare functie pentru ultima pagina
        PrintPreviewControl1.StartPage = Math.Max(nNrOfPages - 1, 0) 'afisare pagina setata in printPreview
        ' Math.Max keeps the index at 0 when nNrOfPages is still 0 or the list is empty.
        DisplayPage = Math.Max(nNrOfPages - 1, 0) 'stocare pagina curenta
        ToolStripStatusLabel1.Text = "Pagina curentă: " & DisplayPage + 1
    End Sub

    Private Sub LătimeaPaginiiToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles LătimeaPaginiiToolStripMenuItem.Click
        'zoom auto in print preview
        PrintPreviewControl1.AutoZoom = True 'activare AutoZoom
        ' Setting any fixed Zoom afterwards turns AutoZoom off again, so the fixed menu items
        ' override this.
        ToolStripStatusLabel3.Text = "Zoom: Auto"
    End Sub

    Private Sub ToolStripMenuItem6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem6.Click
        'zoom 400% in print preview
        PrintPreviewControl1.Zoom = 4
        ' The label text is kept in step with the zoom by hand; the preview does not report it.
        ToolStripStatusLabel3.Text = "Zoom: 400%"
    End Sub

    Private Sub ToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem2.Click
        'zoom 200% in print preview
        PrintPreviewControl1.Zoom = 2
        ToolStripStatusLabel3.Text = "Zoom: 200%"
    End Sub

    Private Sub ToolStripMenuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem3.Click
        'zoom 100% in print preview
        PrintPreviewControl1.Zoom = 1
        ToolStripStatusLabel3.Text = "Zoom: 100%"
    End Sub

    Private Sub ToolStripMenuItem4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem4.Click
        'zoom 50% in print preview
        PrintPreviewControl1.Zoom = 0.5
        ToolStripStatusLabel3.Text = "Zoom: 50%"
    End Sub


    Private Sub ToolStripMenuItem5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem5.Click
        'zoom 25% in print preview
        PrintPreviewControl1.Zoom = 0.25
        ToolStripStatusLabel3.Text = "Zoom: 25%"
    End Sub

    Private Sub ToolStripButton6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton6.Click
        'help
        Help.ShowHelp(Me, "ixmeLia.chm", HelpNavigator.Topic, "Prezentare.htm")
    End Sub

    ''' <summary>
    ''' Closing raises FormClosing, which disposes the form.
    ''' </summary>
    Private Sub ToolStripButton7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton7.Click
        'inchidere print preview
        Me.Close()
    End Sub

    ''' <summary>
    ''' Draws one page per call: the header strip, column headings, 11 ruled rows, then up to 11
    ''' grid rows starting at index pageCount * 11. It sets HasMorePages so the framework calls it
    ''' again for the next page, and resets its counters when the list runs out.
    ''' </summary>
    Private Sub PrintDocument1_PrintPage(ByVal sender As System.Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument1.PrintPage

        Dim xMargin As Single
        Dim yMargin As Single
        Dim line As String = ""
        Dim i, j As Integer
        Dim k As Integer = 1
        ' f1 is the title, f2 the company name, f3 headings and the page label, f4 the cell text;
        ' all are disposed in Finally.
        Dim f1 As New Font("Arial", 14, FontStyle.Bold, GraphicsUnit.Point)
        Dim f2 As New Font("Arial", 11, FontStyle.Bold, GraphicsUnit.Point)
        Dim f3 As New Font("Arial", 10, FontStyle.Regular, GraphicsUnit.Point)
        Dim f4 As New Font("Arial", 9, FontStyle.Regular, GraphicsUnit.Point)

        ' With the printing Graphics' default unit these are hundredths of an inch from the page
        ' edge.
        xMargin = 35
        yMargin = 35

        ' Runs on the first page of each run because pageTotal is reset to 0 when a run ends; 25
        ' rows give Ceiling(25 / 11) = 3 pages.
        If pageTotal = 0 Then
            'obtinerea nr. de pagini
            linesPerPage = 10
            'fiecare pagina contine linesPerPage + 1 randuri
            pageTotal = CInt(Math.Ceiling(dbGridView.Rows.Count / (linesPerPage + 1)))
            'pentru refelectarea numarului de pagini in print preview
            nNrOfPages = pageTotal
            ToolStripStatusLabel2.Text = "Număr de pagini: " & CType(pageTotal, String)
        End If
        'obs. ca litera "y" (ord./med) creste in jos, iar eu sunt obisnuit ca y (ord) sa creasca in sus
        'initiaza variabila de tip RectangleF (nici Rectangle, nici CRectangle nu e OK)
        Dim layoutRectangle As New RectangleF(xMargin, yMargin, 275, 40)
        ' NoClip lets long text spill past its cell instead of being cut at the rectangle edge.
        Dim Format As New StringFormat(StringFormatFlags.NoClip)
        Dim REGISTRY_settings As New AppSettings(AppSettings.Config.PrivateFile)
        ' Finally runs on every exit, including the Exit Sub paths below, so fonts and Format are
        ' always disposed.
        Try

        Format.Alignment = StringAlignment.Center
        ' With no hotkey prefix an "&" in the company name or a cell prints as itself instead of
        ' underlining the next character.
        Format.HotkeyPrefix = Drawing.Text.HotkeyPrefix.None

        'Aliniere
        e.Graphics.DrawString(InfoFirma.Get_InfoFirma("Denumire"), f2, Brushes.Black, _
        layoutRectangle, Format)

        ' DrawRectangle is given an integer rectangle, so the float layout is truncated first.
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(layoutRectangle))

        ' The title box is filled grey first and then outlined, so the border stays on top of the
        ' fill; the text rectangle below starts 5 lower.
        layoutRectangle = New RectangleF(xMargin + 275, yMargin, 525, 40)
        e.Graphics.FillRectangle(Brushes.LightGray, Rectangle.Truncate(layoutRectangle))
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(layoutRectangle))
        layoutRectangle = New RectangleF(xMargin + 275, yMargin + 5, 525, 20)

        'Centrare titlu
        e.Graphics.DrawString("Nomenclator clienţi", f1, Brushes.Black, layoutRectangle, Format)

        layoutRectangle = New RectangleF(xMargin + 800, yMargin, 200, 40)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(layoutRectangle))
        layoutRectangle = New RectangleF(xMargin + 800, yMargin + 10, 200, 20)
        ' Shows e.g. "Pagina 2 din 3" for pageCount 1; + binds before &.
        e.Graphics.DrawString("Pagina " & pageCount + 1 & " din " & pageTotal, f3, Brushes.Black, layoutRectangle, Format)

        'capul de tabel
        layoutRectangle = New RectangleF(xMargin, yMargin + 40, 1000, 45)
        ' The heading row spans y 75 to 120, 45 high, filled grey under the column borders.
        e.Graphics.FillRectangle(Brushes.LightGray, Rectangle.Truncate(layoutRectangle))
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(layoutRectangle))

        ' Column offsets are 0, 50, 200, 285, 370, 500, 585, 670, 770, 870, ending at 1000; the
        ' grid rows and data rows reuse the same offsets, so a width change must be made in all
        ' three places.
        layoutRectangle = New RectangleF(xMargin, yMargin + 40, 50, 45)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(layoutRectangle))


        ' Heading text rectangles start 5 below the cell top to sit lower in the 45-high row.
        layoutRectangle = New RectangleF(xMargin, yMargin + 45, 50, 40)
        e.Graphics.DrawString("Nr. Crt.", f3, Brushes.Black, layoutRectangle, Format)


        layoutRectangle = New RectangleF(xMargin + 50, yMargin + 40, 150, 45)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(layoutRectangle))


        layoutRectangle = New RectangleF(xMargin + 50, yMargin + 45, 150, 40)
        e.Graphics.DrawString("Denumire", f3, Brushes.Black, layoutRectangle, Format)


        layoutRectangle = New RectangleF(xMargin + 200, yMargin + 40, 85, 45)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(layoutRectangle))


        layoutRectangle = New RectangleF(xMargin + 200, yMargin + 45, 85, 40)
        e.Graphics.DrawString("Nr. ordine R.C.", f3, Brushes.Black, layoutRectangle, Format)


        layoutRectangle = New RectangleF(xMargin + 285, yMargin + 40, 85, 45)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(layoutRectangle))


        layoutRectangle = New RectangleF(xMargin + 285, yMargin + 45, 85, 40)
        e.Graphics.DrawString("C.I.F./C.N.P.", f3, Brushes.Black, layoutRectangle, Format)


        layoutRectangle = New RectangleF(xMargin + 370, yMargin + 40, 130, 45)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(layoutRectangle))


        layoutRectangle = New RectangleF(xMargin + 370, yMargin + 45, 130, 45)
        e.Graphics.DrawString("Sediul", f3, Brushes.Black, layoutRectangle, Format)


        layoutRectangle = New RectangleF(xMargin + 500, yMargin + 40, 85, 45)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(layoutRectangle))


        layoutRectangle = New RectangleF(xMargin + 500, yMargin + 45, 85, 40)
        e.Graphics.DrawString("Telefon", f3, Brushes.Black, layoutRectangle, Format)


        layoutRectangle = New RectangleF(xMargin + 585, yMargin + 40, 85, 45)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(layoutRectangle))


        layoutRectangle = New RectangleF(xMargin + 585, yMargin + 45, 85, 40)
        e.Graphics.DrawString("Fax", f3, Brushes.Black, layoutRectangle, Format)


        layoutRectangle = New RectangleF(xMargin + 670, yMargin + 40, 100, 45)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(layoutRectangle))


        layoutRectangle = New RectangleF(xMargin + 670, yMargin + 45, 100, 40)
        e.Graphics.DrawString("E-mail", f3, Brushes.Black, layoutRectangle, Format)


        layoutRectangle = New RectangleF(xMargin + 770, yMargin + 40, 100, 45)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(layoutRectangle))


        layoutRectangle = New RectangleF(xMargin + 770, yMargin + 45, 100, 40)
        e.Graphics.DrawString("Persoană de contact", f3, Brushes.Black, layoutRectangle, Format)


        layoutRectangle = New RectangleF(xMargin + 870, yMargin + 40, 130, 45)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(layoutRectangle))


        layoutRectangle = New RectangleF(xMargin + 870, yMargin + 45, 130, 40)
        e.Graphics.DrawString("Observaţii", f3, Brushes.Black, layoutRectangle, Format)


        '---------------------------------------------------------------------------


        For j = 0 To linesPerPage
            ' Row j has its top at 35 + 60j + 85, so 120 for j = 0 and 720 for j = 10, ending at
            ' 780; the grid is drawn before any data, so the last page has all 11 ruled rows even
            ' when partly empty.
            i = yMargin + j * 60 + 85

            '1000 lat.
            layoutRectangle = New RectangleF(xMargin, i, 1000, 60)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(layoutRectangle))


            '50 = nr. crt. ... 
            layoutRectangle = New RectangleF(xMargin, i, 50, 60)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(layoutRectangle))


            layoutRectangle = New RectangleF(xMargin + 50, i, 150, 60)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(layoutRectangle))


            layoutRectangle = New RectangleF(xMargin + 200, i, 85, 60)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(layoutRectangle))


            layoutRectangle = New RectangleF(xMargin + 285, i, 85, 60)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(layoutRectangle))


            layoutRectangle = New RectangleF(xMargin + 370, i, 130, 60)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(layoutRectangle))


            layoutRectangle = New RectangleF(xMargin + 500, i, 85, 60)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(layoutRectangle))


            layoutRectangle = New RectangleF(xMargin + 585, i, 85, 60)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(layoutRectangle))


            layoutRectangle = New RectangleF(xMargin + 670, i, 100, 60)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(layoutRectangle))


            layoutRectangle = New RectangleF(xMargin + 770, i, 100, 60)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(layoutRectangle))


            layoutRectangle = New RectangleF(xMargin + 870, i, 130, 60)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(layoutRectangle))


        Next


        ' With k = 1 this holds only when pageCount * 11 equals the row count, i.e. no row is left
        ' for this page; for an empty grid it fires on page 0, leaving the header and empty grid
        ' on a single page.
        If (pageCount * (linesPerPage + 1) + k) = dbGridView.Rows.Count + 1 Then
            pageCount = 0
            pageTotal = 0
            k = 1
            e.HasMorePages = False
            Exit Sub
        End If

        ' The first data row shares the top of grid row 0.
        i = yMargin + 85

        'row 1

        'prints data from the grid

        '50 = nr. crt. ... 
        layoutRectangle = New RectangleF(xMargin, i, 50, 60)
        ' Numbering runs on across pages: pageCount 1 starts at 12.
        e.Graphics.DrawString(CStr(pageCount * (linesPerPage + 1) + k), f4, Brushes.Black, layoutRectangle, Format)


        layoutRectangle = New RectangleF(xMargin + 50, i, 150, 60)
        ' Columns printed are cells 1, 2, 3, 4, 9, 10, 11, 8, 12 in that order and cell 0 is
        ' skipped, so the grid needs at least 13 columns; each Value must not be Nothing, while a
        ' DBNull prints as an empty string.
        line = dbGridView.Rows(pageCount * (linesPerPage + 1)).Cells(1).Value.ToString
        e.Graphics.DrawString(line, f4, Brushes.Black, layoutRectangle, Format)


        layoutRectangle = New RectangleF(xMargin + 200, i, 85, 60)
        line = dbGridView.Rows(pageCount * (linesPerPage + 1)).Cells(2).Value.ToString
        e.Graphics.DrawString(line, f4, Brushes.Black, layoutRectangle, Format)


        layoutRectangle = New RectangleF(xMargin + 285, i, 85, 60)
        line = dbGridView.Rows(pageCount * (linesPerPage + 1)).Cells(3).Value.ToString
        e.Graphics.DrawString(line, f4, Brushes.Black, layoutRectangle, Format)


        layoutRectangle = New RectangleF(xMargin + 370, i, 130, 60)
        line = dbGridView.Rows(pageCount * (linesPerPage + 1)).Cells(4).Value.ToString
        e.Graphics.DrawString(line, f4, Brushes.Black, layoutRectangle, Format)


        layoutRectangle = New RectangleF(xMargin + 500, i, 85, 60)
        line = dbGridView.Rows(pageCount * (linesPerPage + 1)).Cells(9).Value.ToString
        e.Graphics.DrawString(line, f4, Brushes.Black, layoutRectangle, Format)


        layoutRectangle = New RectangleF(xMargin + 585, i, 85, 60)
        line = dbGridView.Rows(pageCount * (linesPerPage + 1)).Cells(10).Value.ToString
        e.Graphics.DrawString(line, f4, Brushes.Black, layoutRectangle, Format)


        layoutRectangle = New RectangleF(xMargin + 670, i, 100, 60)
        line = dbGridView.Rows(pageCount * (linesPerPage + 1)).Cells(11).Value.ToString
        e.Graphics.DrawString(line, f4, Brushes.Black, layoutRectangle, Format)


        layoutRectangle = New RectangleF(xMargin + 770, i, 100, 60)
        line = dbGridView.Rows(pageCount * (linesPerPage + 1)).Cells(8).Value.ToString
        e.Graphics.DrawString(line, f4, Brushes.Black, layoutRectangle, Format)


        layoutRectangle = New RectangleF(xMargin + 870, i, 130, 60)
        line = dbGridView.Rows(pageCount * (linesPerPage + 1)).Cells(12).Value.ToString
        e.Graphics.DrawString(line, f4, Brushes.Black, layoutRectangle, Format)


        ' Fills rows k = 1 to 10 below the first one, giving 11 rows per full page.
        While Not (k > linesPerPage)
            ' Stops when the next index would equal the row count; with 25 rows the third page
            ' starts at index 22, prints 23 and 24, and ends at k = 3.
            If (pageCount * (linesPerPage + 1) + k) = dbGridView.Rows.Count Then
                pageCount = 0
                pageTotal = 0
                k = 1
                e.HasMorePages = False
                ' Leaving here still runs the Finally block.
                Exit Sub
            End If
            ' Same top as the ruled row k, 60 below the previous data row.
            i = yMargin + k * 60 + 85
            'rows 
            layoutRectangle = New RectangleF(xMargin, i, 50, 60)
            ' The printed number is the row index plus one.
            e.Graphics.DrawString(CStr(pageCount * (linesPerPage + 1) + k + 1), f4, Brushes.Black, layoutRectangle, Format)


            layoutRectangle = New RectangleF(xMargin + 50, i, 150, 60)
            line = dbGridView.Rows(pageCount * (linesPerPage + 1) + k).Cells(1).Value.ToString
            e.Graphics.DrawString(line, f4, Brushes.Black, layoutRectangle, Format)


            layoutRectangle = New RectangleF(xMargin + 200, i, 85, 60)
            line = dbGridView.Rows(pageCount * (linesPerPage + 1) + k).Cells(2).Value.ToString
            e.Graphics.DrawString(line, f4, Brushes.Black, layoutRectangle, Format)


            layoutRectangle = New RectangleF(xMargin + 285, i, 85, 60)
            line = dbGridView.Rows(pageCount * (linesPerPage + 1) + k).Cells(3).Value.ToString
            e.Graphics.DrawString(line, f4, Brushes.Black, layoutRectangle, Format)


            layoutRectangle = New RectangleF(xMargin + 370, i, 130, 60)
            line = dbGridView.Rows(pageCount * (linesPerPage + 1) + k).Cells(4).Value.ToString
            e.Graphics.DrawString(line, f4, Brushes.Black, layoutRectangle, Format)


            layoutRectangle = New RectangleF(xMargin + 500, i, 85, 60)
            line = dbGridView.Rows(pageCount * (linesPerPage + 1) + k).Cells(9).Value.ToString
            e.Graphics.DrawString(line, f4, Brushes.Black, layoutRectangle, Format)


            layoutRectangle = New RectangleF(xMargin + 585, i, 85, 60)
            line = dbGridView.Rows(pageCount * (linesPerPage + 1) + k).Cells(10).Value.ToString
            e.Graphics.DrawString(line, f4, Brushes.Black, layoutRectangle, Format)


            layoutRectangle = New RectangleF(xMargin + 670, i, 100, 60)
            line = dbGridView.Rows(pageCount * (linesPerPage + 1) + k).Cells(11).Value.ToString
            e.Graphics.DrawString(line, f4, Brushes.Black, layoutRectangle, Format)


            layoutRectangle = New RectangleF(xMargin + 770, i, 100, 60)
            line = dbGridView.Rows(pageCount * (linesPerPage + 1) + k).Cells(8).Value.ToString
            e.Graphics.DrawString(line, f4, Brushes.Black, layoutRectangle, Format)


            layoutRectangle = New RectangleF(xMargin + 870, i, 130, 60)
            line = dbGridView.Rows(pageCount * (linesPerPage + 1) + k).Cells(12).Value.ToString
            e.Graphics.DrawString(line, f4, Brushes.Black, layoutRectangle, Format)


            k = k + 1
        End While

        ' With 22 rows, after the second page pageCount is 2, not below pageTotal 2, so printing
        ' ends without an empty third page.
        pageCount = pageCount + 1
        If pageCount < pageTotal Then

            e.HasMorePages = True

        Else

            ' Resetting here makes the next preview render or Print() begin at page 0 and
            ' recompute pageTotal from the current row count.
            pageCount = 0
            pageTotal = 0
            k = 1
            e.HasMorePages = False
        End If
        Finally
            ' Fonts and the StringFormat are created per page, so they are released per page.
            f1.Dispose()
            f2.Dispose()
            f3.Dispose()
            f4.Dispose()
            Format.Dispose()
        End Try
    End Sub

End Class
