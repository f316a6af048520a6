' Shows a print preview of the contracts listed in a grid on the main form, and prints them as a
' paged table with the company name, a title and a page counter on each page. The load handler
' takes the grid. The print-page handler then runs once per page, either for the preview control
' or for the print button, and draws 31 grid rows per page. Page progress lives in pageCount and
' pageTotal, which the handler resets to zero whenever it reports the last page, so each new
' preview or print run starts over. Toolbar handlers move the preview through the pages, bounded
' by the page total saved during rendering, and change the zoom.
Imports System.Data.OleDb
Imports System.Drawing.Printing
Imports System.Drawing.Text
Public Class frmContracteBeneficiariTip

    ''' <summary>
    ''' pageCount is the zero-based page being drawn in the current print run, and pageTotal is that
    ''' run's page count; pageTotal = 0 tells the print-page handler that a new run is starting.
    ''' </summary>
    Private pageCount As Int32, pageTotal As Int32

    ''' <summary>
    ''' Zero-based index of the page shown in the preview; the status bar shows it plus one.
    ''' </summary>
    Private DisplayPage As Integer

    ''' <summary>
    ''' Copy of the page total that survives the reset at the end of a run, so the next and last
    ''' page buttons still know their bound; it stays 0 until a first page has been drawn.
    ''' </summary>
    Dim nNrOfPages As Integer
    
    ''' <summary>
    ''' dbGridView is the main form's grid that the rows are read from; linesPerPage is the highest
    ''' row offset on a page, so a page holds linesPerPage + 1 rows.
    ''' </summary>
    Dim dbGridView As DataGridView, linesPerPage As Integer

    '#################################################################
    Private Sub frmContracteBeneficiariTip_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' 
        ' Eliberează resursele
        ' 
        MyBase.Dispose()
    End Sub
    '#################################################################
    Private Sub frmContracteBeneficiariTip_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' preiau dataGridView din formularul principal
        dbGridView = My.Forms.frmMain.DataGridView8

        ' A Zoom of 1.0 is full size, matching the 100% shown in the status bar.
        PrintPreviewControl1.Zoom = 1.0
        ToolStripStatusLabel3.Text = "Zoom: 100%"
        'Set the text for Status to be the current page number
        ToolStripStatusLabel1.Text = "Pagina curentă: " & "1"
        ' Names the document after its page count at 31 rows per page; 63 rows give "3".
        PrintDocument1.DocumentName = CStr(CInt(Math.Ceiling(dbGridView.Rows.Count / 31)))

    End Sub
    '#################################################################
    Private Sub frmContracteBeneficiariTip_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize

        ' Each of the three status labels gets 205/640 of the form width; an 800-wide form gives
        ' 256.25, which the assignment to the integer width rounds to 256.
        ToolStripStatusLabel1.Width = (Me.Width * 205) / 640
        ToolStripStatusLabel2.Width = (Me.Width * 205) / 640
        ToolStripStatusLabel3.Width = (Me.Width * 205) / 640
    End Sub
#Region "Navigare Foaie"
    '#################################################################
    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        ' The dialog offers only whole-document printing, with no print to file, no selection and
        ' no page range, because the print-page handler always starts at the first page.
        PrintDialog1.AllowPrintToFile = False
        PrintDialog1.AllowSelection = False
        PrintDialog1.AllowSomePages = False
        PrintDialog1.Document = PrintDocument1

        ' Printing happens only when the user confirms, and the chosen printer settings are copied
        ' to the document before printing.
        If PrintDialog1.ShowDialog() = DialogResult.OK Then
            PrintDocument1.PrinterSettings = PrintDialog1.PrinterSettings
            ' Mono's preview control leaves its own controller on the document, so printing goes
            ' through the program's standard one and the document is handed back to the preview.
            PrintDocument1.PrintController = New ControlerTiparire
            ' Print runs the same page handler as the preview; that handler zeroes its counters on
            ' the last page, so this run starts again from page one.
            PrintDocument1.Print()
            PrintPreviewControl1.Document = PrintDocument1
        End If
    End Sub

    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        ' Returns both the preview and the page tracker to the first page.
        PrintPreviewControl1.StartPage = 0
        ' First page 

        DisplayPage = 0
        ToolStripStatusLabel1.Text = "Pagina curentă: " & "1"

    End Sub
    '#################################################################
    Private Sub ToolStripButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton3.Click

        ' Stops at the first page so DisplayPage never goes negative.
        If DisplayPage <> 0 Then
            DisplayPage = DisplayPage - 1
            PrintPreviewControl1.StartPage = DisplayPage
            ToolStripStatusLabel1.Text = "Pagina curentă: " & CStr(DisplayPage + 1)
        End If

    End Sub
    '#################################################################
    Private Sub ToolStripButton4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton4.Click

        ' nNrOfPages is 0 until the preview has drawn a page, so before that this button does
        ' nothing; with 2 pages it moves only from index 0 to 1.
        If DisplayPage < nNrOfPages - 1 Then
            DisplayPage = DisplayPage + 1
            PrintPreviewControl1.StartPage = DisplayPage
            ToolStripStatusLabel1.Text = "Pagina curentă: " & CStr(DisplayPage + 1)
        End If

    End Sub
    '#################################################################
    Private Sub ToolStripButton5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton5.Click

        ' Math.Max keeps the start page at 0 when no page count is known yet or the grid is empty,
        ' where nNrOfPages - 1 would be -1; with 3 pages the last index is 2.
        PrintPreviewControl1.StartPage = Math.Max(0, nNrOfPages - 1)
        DisplayPage = Math.Max(0, nNrOfPages - 1)
        ' Last page

        ToolStripStatusLabel1.Text = "Pagina curentă: " & CStr(DisplayPage + 1)

    End Sub

#End Region
#Region "Zoom"
    ''' <summary>
    ''' Lets the control pick the scale that fits the page into the view; the status text is kept in
    ''' step by hand, as in the fixed zoom items below.
    ''' </summary>
    Private Sub LătimeaPaginiiToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LătimeaPaginiiToolStripMenuItem.Click
        PrintPreviewControl1.AutoZoom = True
        ToolStripStatusLabel3.Text = "Zoom: Auto"
    End Sub
    '#################################################################
    Private Sub ToolStripMenuItem6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem6.Click
        ' Zoom is a scale factor, so 4 draws the page at four times its size and 0.25 further down
        ' at a quarter.
        PrintPreviewControl1.Zoom = 4
        ToolStripStatusLabel3.Text = "Zoom: 400%"
    End Sub
    '#################################################################
    Private Sub ToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem2.Click
        PrintPreviewControl1.Zoom = 2
        ToolStripStatusLabel3.Text = "Zoom: 200%"
    End Sub
    '#################################################################
    Private Sub ToolStripMenuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem3.Click
        PrintPreviewControl1.Zoom = 1.0
        ToolStripStatusLabel3.Text = "Zoom: 100%"
    End Sub
    '#################################################################
    Private Sub ToolStripMenuItem4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem4.Click
        PrintPreviewControl1.Zoom = 0.5
        ToolStripStatusLabel3.Text = "Zoom: 50%"
    End Sub
    '#################################################################
    Private Sub ToolStripMenuItem5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem5.Click
        PrintPreviewControl1.Zoom = 0.25
        ToolStripStatusLabel3.Text = "Zoom: 25%"
    End Sub
#End Region
#Region "Ajutor, Inchide"
    Private Sub ToolStripButton6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton6.Click
        ' Shows the presentation topic of the application's compiled help file, with this form as
        ' owner.
        Help.ShowHelp(Me, "ixmeLia.chm", HelpNavigator.Topic, "Prezentare.htm")

    End Sub
    '#################################################################
    Private Sub ToolStripButton7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton7.Click
        ' Closing raises FormClosing, which schedules the disposal of the form.
        Me.Close()

    End Sub
#End Region

    ''' <summary>
    ''' Draws one page: the header block and an empty 31-row grid, then fills it with the rows
    ''' starting at pageCount * 31. It returns HasMorePages = True until the page holding the last
    ''' row is drawn, and on every ending path it zeroes pageCount and pageTotal so the next run
    ''' starts at page one. With 40 rows, page 0 takes rows 0 to 30 and page 1 takes rows 31 to 39.
    ''' </summary>
    Private Sub PrintDocument1_PrintPage(ByVal sender As System.Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument1.PrintPage

        Dim nY As Integer

        ' Margins and all sizes below are in the units of the page graphics, which for printing
        ' default to hundredths of an inch.
        Dim left_margine As Single = 35
        Dim top_margine As Single = 35
        Dim line_data As String = ""

        Dim j As Integer

        ' i is the row offset within the page; offset 0 is drawn separately before the loop, so
        ' counting starts at 1.
        Dim i As Integer = 1
        ' The fonts are created anew for each page and released in the Finally block at the end.
        Dim fontHead As New Font("Arial", 14, FontStyle.Bold, GraphicsUnit.Point)
        Dim fontSec As New Font("Arial", 11, FontStyle.Bold, GraphicsUnit.Point)
        Dim fontFirma As New Font("Arial", 10, FontStyle.Regular, GraphicsUnit.Point)
        Dim fontColoana As New Font("Arial", 9, FontStyle.Regular, GraphicsUnit.Point)

        ' pageTotal = 0 marks the first page of a run. With 61 rows, Ceiling(61 / 31) = 2.
        If pageTotal = 0 Then
            ' total items/page to print
            linesPerPage = 30

            ' total pagini = NrIt/ItperPag
            pageTotal = Math.Ceiling(dbGridView.Rows.Count / (linesPerPage + 1))
            ' Kept apart from pageTotal because pageTotal is zeroed when the run ends, while the
            ' navigation buttons still need the count afterwards.
            nNrOfPages = pageTotal
            ToolStripStatusLabel2.Text = "Număr de pagini: " & pageTotal
        End If
        ' 1. Desenează denumirea firmei
        Dim rectF As New RectangleF(left_margine, top_margine, 275, 60)
        ' NoClip lets text spill past its cell instead of being cut at the rectangle edge; the
        ' centred alignment set below is horizontal only, so text sits at the top of each cell.
        Dim strFormat As StringFormat = New StringFormat(StringFormatFlags.NoClip)
        Try

        Dim sett As AppSettings = New AppSettings(AppSettings.Config.PrivateFile)

        strFormat.Alignment = StringAlignment.Center
        ' With no hotkey prefix, an ampersand in a company name or a cell value prints as itself
        ' instead of underlining the next character.
        strFormat.HotkeyPrefix = Drawing.Text.HotkeyPrefix.None

        Dim sdenfirma As String

        ' In the demo build the name is read from the company info and marked DEMO; otherwise the
        ' stored company name is used.
        If General.bDemoVersion = True Then
            sdenfirma = InfoFirma.Get_InfoFirma("Denumire") + " DEMO"

        Else
            sdenfirma = General.sDenumireFirma

        End If

        ' The company name is centred in a 275 x 60 box at the top left, followed by the grey
        ' title box and the page box; together they span 275 + 275 + 200 = 750, the table width.
        e.Graphics.DrawString(sdenfirma, fontSec, Brushes.Black, rectF, strFormat)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rectF))

        '' 2. Desenează o celulă cu fundal gri, "Contracte beneficiari"
        rectF = New RectangleF(left_margine + 275, top_margine, 275, 60)
        e.Graphics.FillRectangle(Brushes.LightGray, Rectangle.Truncate(rectF))
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rectF))

        ' The title is drawn 5 units below the top of its box to keep it off the border.
        rectF = New RectangleF(left_margine + 275, top_margine + 5, 275, 55)
        e.Graphics.DrawString("Contracte beneficiari", fontHead, Brushes.Black, rectF, strFormat)
        '' 3. Afișzează numărul paginii
        rectF = New RectangleF(left_margine + 550, top_margine, 200, 60)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rectF))
        rectF = New RectangleF(left_margine + 550, top_margine + 25, 200, 20)
        ' Here + binds tighter than &, so pageCount + 1 is added before the text is joined, giving
        ' for example Pagina 1 din 2, placed in a 20-high band 25 units into the 60-high box.
        e.Graphics.DrawString("Pagina " & pageCount + 1 & " din " & pageTotal, fontFirma, Brushes.Black, rectF, strFormat)

        '' 4. Desenează capul de tabel
        rectF = New RectangleF(left_margine, top_margine + 60, 750, 30)
        e.Graphics.FillRectangle(Brushes.LightGray, Rectangle.Truncate(rectF))
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rectF))

        rectF = New RectangleF(left_margine, top_margine + 60, 120, 30)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rectF))
        e.Graphics.DrawString("Beneficiar", fontFirma, Brushes.Black, rectF, strFormat)

        rectF = New RectangleF(left_margine + 120, top_margine + 60, 120, 30)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rectF))
        e.Graphics.DrawString("Descriere", fontFirma, Brushes.Black, rectF, strFormat)

        rectF = New RectangleF(left_margine + 240, top_margine + 60, 70, 30)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rectF))
        e.Graphics.DrawString("Număr contract", fontFirma, Brushes.Black, rectF, strFormat)

        rectF = New RectangleF(left_margine + 310, top_margine + 60, 70, 30)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rectF))
        e.Graphics.DrawString("Data încheierii", fontFirma, Brushes.Black, rectF, strFormat)

        rectF = New RectangleF(left_margine + 380, top_margine + 60, 70, 30)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rectF))
        e.Graphics.DrawString("Data expirării", fontFirma, Brushes.Black, rectF, strFormat)

        rectF = New RectangleF(left_margine + 450, top_margine + 60, 100, 30)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rectF))
        e.Graphics.DrawString("Locație", fontFirma, Brushes.Black, rectF, strFormat)

        rectF = New RectangleF(left_margine + 550, top_margine + 60, 100, 30)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rectF))
        e.Graphics.DrawString("Termen de plată", fontFirma, Brushes.Black, rectF, strFormat)

        rectF = New RectangleF(left_margine + 650, top_margine + 60, 100, 30)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rectF))
        e.Graphics.DrawString("Observaţii", fontFirma, Brushes.Black, rectF, strFormat)

        '' 5. Desenează tabelul
        For j = 0 To linesPerPage
            ' Frames are drawn for offsets 0 to linesPerPage, 31 rows, whether or not there is
            ' data; row j starts at 35 + j * 30 + 90, so the last frame ends at 1055.
            nY = top_margine + j * 30 + 90

            rectF = New RectangleF(left_margine, nY, 750, 30)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rectF))

            rectF = New RectangleF(left_margine, nY, 120, 30)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rectF))

            rectF = New RectangleF(left_margine + 120, nY, 120, 30)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rectF))

            rectF = New RectangleF(left_margine + 240, nY, 70, 30)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rectF))

            rectF = New RectangleF(left_margine + 310, nY, 70, 30)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rectF))

            rectF = New RectangleF(left_margine + 380, nY, 70, 30)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rectF))

            rectF = New RectangleF(left_margine + 450, nY, 100, 30)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rectF))

            rectF = New RectangleF(left_margine + 550, nY, 100, 30)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rectF))

            rectF = New RectangleF(left_margine + 650, nY, 100, 30)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rectF))
        Next

        ' end: daca am ajuns la sfarsitul paginii 
        '      golim coada de asteptare, facem toate valorile zero
        '      semnalăm că nu mai sunt pagini de printat => HasMorePages = False

        If pageCount * (linesPerPage + 1) + i = dbGridView.Rows.Count + 1 Then
            ' toate liniile au fost tipărite
            ' recomandăm golirea coadei de așteptare
            ' setându-se valorile la 0 și HasMorePages=False

            pageCount = 0
            ' Zeroing both counters is what makes the next preview or print run recompute the page
            ' total.
            pageTotal = 0
            i = 1
            e.HasMorePages = False

        Else
            ' var pozitie, datele care se cer, obs
            ' prima pozitie = mereu 90

            nY = top_margine + 90

            ' The page's first row, index pageCount * 31, goes at top margin + 90 = 125; cell
            ' indices map grid columns onto the printed ones: 3 Beneficiar, 5 Descriere, 1
            ' contract number, 2 and 6 the two dates, 8 Locație, 4 payment term, 11 Observaţii.
            rectF = New RectangleF(left_margine, nY, 120, 30)
            line_data = dbGridView.Rows(pageCount * (linesPerPage + 1)).Cells(3).Value.ToString()
            e.Graphics.DrawString(line_data, fontColoana, Brushes.Black, rectF, strFormat)

            rectF = New RectangleF(left_margine + 120, nY, 120, 30)
            line_data = dbGridView.Rows(pageCount * (linesPerPage + 1)).Cells(5).Value.ToString()
            e.Graphics.DrawString(line_data, fontColoana, Brushes.Black, rectF, strFormat)

            rectF = New RectangleF(left_margine + 240, nY, 70, 30)
            line_data = dbGridView.Rows(pageCount * (linesPerPage + 1)).Cells(1).Value.ToString()
            e.Graphics.DrawString(line_data, fontColoana, Brushes.Black, rectF, strFormat)

            rectF = New RectangleF(left_margine + 310, nY, 70, 30)
            ' Format applies the day.month.year pattern to the cell's date value: two-digit day
            ' and month and a four-digit year, separated by dots.
            line_data = Format(dbGridView.Rows(pageCount * (linesPerPage + 1)).Cells(2).Value, "dd.MM.yyyy")
            e.Graphics.DrawString(line_data, fontColoana, Brushes.Black, rectF, strFormat)

            rectF = New RectangleF(left_margine + 380, nY, 70, 30)
            line_data = Format(dbGridView.Rows(pageCount * (linesPerPage + 1)).Cells(6).Value, "dd.MM.yyyy")
            e.Graphics.DrawString(line_data, fontColoana, Brushes.Black, rectF, strFormat)

            rectF = New RectangleF(left_margine + 450, nY, 100, 30)
            line_data = dbGridView.Rows(pageCount * (linesPerPage + 1)).Cells(8).Value.ToString()
            e.Graphics.DrawString(line_data, fontColoana, Brushes.Black, rectF, strFormat)

            rectF = New RectangleF(left_margine + 550, nY, 100, 30)
            ' The payment term is printed as a number of days with the word zile appended.
            line_data = dbGridView.Rows(pageCount * (linesPerPage + 1)).Cells(4).Value.ToString() + " zile"
            e.Graphics.DrawString(line_data, fontColoana, Brushes.Black, rectF, strFormat)

            rectF = New RectangleF(left_margine + 650, nY, 100, 30)
            line_data = dbGridView.Rows(pageCount * (linesPerPage + 1)).Cells(11).Value.ToString()
            e.Graphics.DrawString(line_data, fontColoana, Brushes.Black, rectF, strFormat)
            ' Offsets 1 to 30 fill the rest of the page, and the page ends early once the next row
            ' index equals the row count.
            While i <= linesPerPage

                ' The index pageCount * 31 + i has reached the row count, so the previous row was
                ' the last; with 40 rows this happens on page 1 at i = 9, after rows 31 to 39 have
                ' been drawn.
                If pageCount * (linesPerPage + 1) + i = dbGridView.Rows.Count Then
                    ' toate liniile au fost tipărite
                    ' recomandăm golirea coadei de așteptare
                    ' setându-se valorile la 0 și HasMorePages=False
                    pageCount = 0
                    pageTotal = 0
                    i = 1
                    e.HasMorePages = False
                    ' Exit Sub still runs the Finally block, so the fonts and the format are
                    ' released here too.
                    Exit Sub
                Else
                    ' tipăreşte setări găsite în dataGridView...
                    ' var pozitie, datele care se cer, obs
                    nY = top_margine + (i * 30) + 90

                    rectF = New RectangleF(left_margine, nY, 120, 30)
                    line_data = dbGridView.Rows(pageCount * (linesPerPage + 1) + i).Cells(3).Value.ToString()
                    e.Graphics.DrawString(line_data, fontColoana, Brushes.Black, rectF, strFormat)

                    rectF = New RectangleF(left_margine + 120, nY, 120, 30)
                    line_data = dbGridView.Rows(pageCount * (linesPerPage + 1) + i).Cells(5).Value.ToString()
                    e.Graphics.DrawString(line_data, fontColoana, Brushes.Black, rectF, strFormat)

                    rectF = New RectangleF(left_margine + 240, nY, 70, 30)
                    line_data = dbGridView.Rows(pageCount * (linesPerPage + 1) + i).Cells(1).Value.ToString()
                    e.Graphics.DrawString(line_data, fontColoana, Brushes.Black, rectF, strFormat)

                    rectF = New RectangleF(left_margine + 310, nY, 70, 30)
                    line_data = Format(dbGridView.Rows(pageCount * (linesPerPage + 1) + i).Cells(2).Value, "dd.MM.yyyy")
                    e.Graphics.DrawString(line_data, fontColoana, Brushes.Black, rectF, strFormat)

                    rectF = New RectangleF(left_margine + 380, nY, 70, 30)
                    line_data = Format(dbGridView.Rows(pageCount * (linesPerPage + 1) + i).Cells(6).Value, "dd.MM.yyyy")
                    e.Graphics.DrawString(line_data, fontColoana, Brushes.Black, rectF, strFormat)

                    rectF = New RectangleF(left_margine + 450, nY, 100, 30)
                    line_data = dbGridView.Rows(pageCount * (linesPerPage + 1) + i).Cells(8).Value.ToString()
                    e.Graphics.DrawString(line_data, fontColoana, Brushes.Black, rectF, strFormat)

                    rectF = New RectangleF(left_margine + 550, nY, 100, 30)
                    line_data = dbGridView.Rows(pageCount * (linesPerPage + 1) + i).Cells(4).Value.ToString() + " zile"
                    e.Graphics.DrawString(line_data, fontColoana, Brushes.Black, rectF, strFormat)

                    rectF = New RectangleF(left_margine + 650, nY, 100, 30)
                    line_data = dbGridView.Rows(pageCount * (linesPerPage + 1) + i).Cells(11).Value.ToString()
                    e.Graphics.DrawString(line_data, fontColoana, Brushes.Black, rectF, strFormat)
                End If '- exit la ultima linie a tabelei

                i += 1

            End While
            ' am terminat tipărirea paginii...
            pageCount += 1

            ' Print the next page?
            If pageCount < pageTotal Then
                ' More pages, Do Not Exit Sub
                e.HasMorePages = True
            Else
                ' This was the last page
                pageCount = 0
                ' A full page holding the last row ends here rather than in the loop: with exactly
                ' 31 rows the loop finishes at i = 31, pageCount becomes 1, and 1 < 1 fails.
                pageTotal = 0
                i = 1
                e.HasMorePages = False
            End If
        End If
        Finally
            ' Runs on every path out of the Try, including the early exit in the loop, so each
            ' page's fonts and string format are disposed.
            strFormat.Dispose()
            fontHead.Dispose()
            fontSec.Dispose()
            fontFirma.Dispose()
            fontColoana.Dispose()
        End Try
    End Sub
    
End Class
