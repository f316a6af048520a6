' Previews and prints the supplier contracts list from the main form's grid as a bordered table.
' Load binds the grid and sets a 100% zoom. The preview control then raises PrintPage once per
' page, and each call draws a header, a 31-row table and the cell values, then advances pageCount
' until pageTotal is reached. The navigation buttons move the preview's StartPage using
' nNrOfPages, which PrintPage fills in on the first page of a run. Printing sends the same
' document to the chosen printer, and PrintPage clears its counters after the last page so every
' preview or print run begins again at page one.
Imports System
Imports System.Data.OleDb
Imports System.Drawing.Printing

Public Class frmContracteFurnizoriTip

    'variabile pentru paginare
    Private pageCount As Integer            'contor pagina curenta
    ''' <summary>
    ''' Zero marks the start of a new print run: PrintPage computes the total on that page and
    ''' clears it again after the last page.
    ''' </summary>
    Private pageTotal As Integer            'numarul total de pagini
    ''' <summary>
    ''' Zero-based page shown in the preview; the status bar shows it plus one.
    ''' </summary>
    Private DisplayPage As Integer          'pagina curenta
    ''' <summary>
    ''' Kept after PrintPage clears pageTotal, so the navigation buttons still know the last page;
    ''' it stays 0 until a first page has been rendered.
    ''' </summary>
    Private nNrOfPages As Integer           'Variabila pastreaza numarul de pagini
    'variable pentru tipar
    Private linesPerPage As Integer
    ''' <summary>
    ''' Refers to the main form's grid itself, so rows are read at print time in the grid's current
    ''' order.
    ''' </summary>
    Private dbGridView As DataGridView

    Private Sub frmContracteFurnizoriTip_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        Me.Dispose()
    End Sub

    Private Sub frmContracteFurnizoriTip_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Must be set before any PrintPage call, since PrintPage and the document name below both
        ' read its rows.
        dbGridView = frmMain.DataGridView16
        PrintPreviewControl1.Zoom = 1
        ToolStripStatusLabel3.Text = "Zoom: 100%"
        ToolStripStatusLabel1.Text = "Pagina curentă: 1"
        ' The document name is the expected page count ceil(rows / 31) as text, e.g. 70 rows gives
        ' "3"; 31 is the number of rows PrintPage draws per page.
        PrintDocument1.DocumentName = (Math.Ceiling(dbGridView.Rows.Count / 31)).ToString
    End Sub

    Private Sub frmContracteFurnizoriTip_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        ' Each of the three status labels gets 205/640 of the form width, e.g. a 960-wide form
        ' gives 307.5, which CInt rounds to 308.
        ToolStripStatusLabel1.Width = CInt(Me.Width * 205 / 640)
        ToolStripStatusLabel2.Width = CInt(Me.Width * 205 / 640)
        ToolStripStatusLabel3.Width = CInt(Me.Width * 205 / 640)
    End Sub

    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        ' Page ranges, selection and print-to-file are turned off, so the dialog can only send the
        ' whole document.
        PrintDialog1.AllowPrintToFile = False
        PrintDialog1.AllowSelection = False
        PrintDialog1.AllowSomePages = False
        PrintDialog1.Document = PrintDocument1

        If PrintDialog1.ShowDialog() = DialogResult.OK Then
            ' The printer picked in the dialog is applied before printing; on Cancel nothing is
            ' printed and the preview is left as it was.
            PrintDocument1.PrinterSettings = PrintDialog1.PrinterSettings
            ' Mono's preview control leaves its own controller on the document, so printing goes
            ' through the program's standard one and the document is handed back to the preview.
            PrintDocument1.PrintController = New ControlerTiparire
            PrintDocument1.Print()
            PrintPreviewControl1.Document = PrintDocument1
        End If
    End Sub

    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        ' Jumps to the first page; StartPage is zero-based like DisplayPage.
        PrintPreviewControl1.StartPage = 0
        DisplayPage = 0
        ToolStripStatusLabel1.Text = "Pagina curentă: 1"
    End Sub

    Private Sub ToolStripButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton3.Click
        ' Stops at page 0 so StartPage never goes negative.
        If DisplayPage <> 0 Then
            DisplayPage -= 1
            PrintPreviewControl1.StartPage = DisplayPage
            ToolStripStatusLabel1.Text = "Pagina curentă: " & DisplayPage + 1
        End If
    End Sub

    Private Sub ToolStripButton4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton4.Click
        ' The upper bound comes from nNrOfPages; before the preview has rendered, that value is 0,
        ' the test fails and the button does nothing.
        If DisplayPage < nNrOfPages - 1 Then
            DisplayPage += 1
            PrintPreviewControl1.StartPage = DisplayPage
            ToolStripStatusLabel1.Text = "Pagina curentă: " & DisplayPage + 1
        End If
    End Sub

    Private Sub ToolStripButton5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton5.Click
        ' Skipped while the page count is unknown; e.g. with 3 pages, StartPage becomes 2 and the
        ' label shows page 3.
        If nNrOfPages > 0 Then
            PrintPreviewControl1.StartPage = nNrOfPages - 1
            DisplayPage = nNrOfPages - 1
            ToolStripStatusLabel1.Text = "Pagina curentă: " & DisplayPage + 1
        End If
    End Sub

    Private Sub LătimeaPaginiiToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LătimeaPaginiiToolStripMenuItem.Click
        PrintPreviewControl1.AutoZoom = True
        ToolStripStatusLabel3.Text = "Zoom: Auto"
    End Sub

    Private Sub ToolStripMenuItem6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem6.Click
        ' Zoom is a scale factor, so 4 means 400%; each zoom item sets the status text to match.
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
        ' Opens the application's compiled help file at the named topic page.
        Help.ShowHelp(Me, "ixmeLia.chm", HelpNavigator.Topic, "Prezentare.htm")
    End Sub

    Private Sub ToolStripButton7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton7.Click
        ' Closing raises FormClosing, which disposes the form.
        Me.Close()
    End Sub

    ''' <summary>
    ''' PrintDocument calls this once per page and keeps calling while HasMorePages is left True.
    ''' </summary>
    Private Sub PrintDocument1_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument1.PrintPage
        ' Positions are in the page's default units, which are hundredths of an inch for printer
        ' graphics.
        Dim leftMargin As Single = 35
        Dim topMargin As Single = 35
        Dim sText As String = ""
        Dim yPos As Integer
        Dim iLine As Integer = 1

        ' The fonts and the StringFormat are created for each page and disposed before every exit
        ' from this handler.
        Dim frTitlu As New Font("Arial", 14, FontStyle.Bold, GraphicsUnit.Point)   'header font
        Dim frHead As New Font("Arial", 11, FontStyle.Bold, GraphicsUnit.Point)   'header font
        Dim frSubtitlu As New Font("Arial", 10, FontStyle.Regular, GraphicsUnit.Point)   'font regular
        Dim frDetaliu As New Font("Arial", 9, FontStyle.Regular, GraphicsUnit.Point)   'font regular
        ' Runs once per print run. Setting linesPerPage to 30 means the loops cover rows 0..30,
        ' which is 31 rows per page, so 70 rows give ceil(70 / 31) = 3 pages.
        If pageTotal = 0 Then
            linesPerPage = 30
            pageTotal = Math.Ceiling(dbGridView.Rows.Count / (linesPerPage + 1))
            nNrOfPages = pageTotal
            ToolStripStatusLabel2.Text = "Număr de pagini: " & pageTotal
        End If

        ' The header band is three boxes, 275 + 275 + 200 = 750 wide, which matches the table
        ' width below.
        Dim box As New RectangleF(leftMargin, topMargin, 275, 60) 'antet firma
        Dim sfCentru As New StringFormat(StringFormatFlags.NoClip)
        Dim ass As New AppSettings(AppSettings.Config.PrivateFile)

        sfCentru.Alignment = StringAlignment.Center
        sfCentru.HotkeyPrefix = Drawing.Text.HotkeyPrefix.None
        Dim sNumeFirma As String
        ' When bDemoVersion is set, the name is read from InfoFirma and suffixed with " DEMO";
        ' otherwise the global sDenumireFirma is used.
        If bDemoVersion Then
            sNumeFirma = InfoFirma.Get_InfoFirma("Denumire") & " DEMO"
        Else
            sNumeFirma = sDenumireFirma
        End If
        e.Graphics.DrawString(sNumeFirma, frHead, Brushes.Black, box, sfCentru)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(box))

        box = New RectangleF(leftMargin + 275, topMargin, 275, 60)
        ' The title cell is filled before its border and text are drawn, so the gray stays behind
        ' them.
        e.Graphics.FillRectangle(Brushes.LightGray, Rectangle.Truncate(box))
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(box))
        box = New RectangleF(leftMargin + 275, topMargin + 5, 275, 55)
        e.Graphics.DrawString("Contracte furnizori", frTitlu, Brushes.Black, box, sfCentru)

        box = New RectangleF(leftMargin + 550, topMargin, 200, 60)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(box))
        box = New RectangleF(leftMargin + 550, topMargin + 25, 200, 20)
        ' pageCount is zero-based, hence the +1 in the page caption.
        e.Graphics.DrawString("Pagina " & (pageCount + 1) & " din " & pageTotal, frSubtitlu, Brushes.Black, box, sfCentru)

        ' The column header row sits 60 below the top. Column widths 120, 120, 70, 70, 70, 100,
        ' 100, 100 add up to 750, and the same offsets are reused for the grid lines and the cell
        ' text.
        box = New RectangleF(leftMargin, topMargin + 60, 750, 30)
        e.Graphics.FillRectangle(Brushes.LightGray, Rectangle.Truncate(box))
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(box))
        box = New RectangleF(leftMargin, topMargin + 60, 120, 30) 'nume client
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(box))
        e.Graphics.DrawString("Furnizor", frSubtitlu, Brushes.Black, box, sfCentru)
        box = New RectangleF(leftMargin + 120, topMargin + 60, 120, 30) 'descriere
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(box))
        e.Graphics.DrawString("Descriere", frSubtitlu, Brushes.Black, box, sfCentru)
        box = New RectangleF(leftMargin + 240, topMargin + 60, 70, 30) 'numar contracte
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(box))
        e.Graphics.DrawString("Număr contract", frSubtitlu, Brushes.Black, box, sfCentru)
        box = New RectangleF(leftMargin + 310, topMargin + 60, 70, 30) 'Data incheierii contract
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(box))
        e.Graphics.DrawString("Data încheierii", frSubtitlu, Brushes.Black, box, sfCentru)
        box = New RectangleF(leftMargin + 380, topMargin + 60, 70, 30) 'Data expirarii contract
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(box))
        e.Graphics.DrawString("Data expirării", frSubtitlu, Brushes.Black, box, sfCentru)
        box = New RectangleF(leftMargin + 450, topMargin + 60, 100, 30) 'locatie 
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(box))
        e.Graphics.DrawString("Locație", frSubtitlu, Brushes.Black, box, sfCentru)
        box = New RectangleF(leftMargin + 550, topMargin + 60, 100, 30) 'Termen plata
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(box))
        e.Graphics.DrawString("Termen de plată", frSubtitlu, Brushes.Black, box, sfCentru)

        box = New RectangleF(leftMargin + 650, topMargin + 60, 100, 30) 'Observaţii
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(box))
        e.Graphics.DrawString("Observaţii", frSubtitlu, Brushes.Black, box, sfCentru)


        ' The empty grid is drawn first. Rows y = 0..30 sit at topMargin + 90 + 30*y, so the last
        ' row starts at 35 + 90 + 900 = 1025, and every page gets all 31 rows of cells even when
        ' fewer data rows remain.
        For y = 0 To linesPerPage
            yPos = topMargin + (y * 30) + 90
            box = New RectangleF(leftMargin, yPos, 750, 30) 'Casuta tabel
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(box))

            box = New RectangleF(leftMargin, yPos, 120, 30) 'nume client
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(box))
            box = New RectangleF(leftMargin + 120, yPos, 120, 30) ' descriere contract
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(box))
            box = New RectangleF(leftMargin + 240, yPos, 70, 30) 'nr contract
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(box))
            box = New RectangleF(leftMargin + 310, yPos, 70, 30) 'data contract
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(box))
            box = New RectangleF(leftMargin + 380, yPos, 70, 30) 'Data sfarsit
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(box))
            box = New RectangleF(leftMargin + 450, yPos, 100, 30) 'locatie
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(box))
            box = New RectangleF(leftMargin + 550, yPos, 100, 30) 'Termen plata
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(box))
            box = New RectangleF(leftMargin + 650, yPos, 100, 30) 'OBservaţii
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(box))

        Next

        ' True when this page's first index pageCount * 31 equals the row count, so no row is left
        ' to print. With an empty grid, 0 + 1 = 0 + 1, so only the blank table is drawn and the
        ' run ends.
        If (pageCount * (linesPerPage + 1)) + iLine = dbGridView.Rows.Count + 1 Then
            pageCount = 0
            pageTotal = 0
            iLine = 1
            e.HasMorePages = False
        Else
            yPos = topMargin + 90
            box = New RectangleF(leftMargin, yPos, 120, 30)
            ' Grid row pageCount * 31 fills the first table row. Cells are read by index (3
            ' supplier, 5 description, 1 number, 2 and 6 dates, 8 location, 4 term, 11 notes), so
            ' the output depends on the grid's column order.
            sText = dbGridView.Rows(pageCount * (linesPerPage + 1)).Cells(3).Value.ToString 'identificare client
            e.Graphics.DrawString(sText, frDetaliu, Brushes.Black, box, sfCentru)

            box = New RectangleF(leftMargin + 120, yPos, 120, 30)
            sText = dbGridView.Rows(pageCount * (linesPerPage + 1)).Cells(5).Value.ToString 'descriere
            e.Graphics.DrawString(sText, frDetaliu, Brushes.Black, box, sfCentru)

            box = New RectangleF(leftMargin + 240, yPos, 70, 30)
            sText = dbGridView.Rows(pageCount * (linesPerPage + 1)).Cells(1).Value.ToString 'Numar contract
            e.Graphics.DrawString(sText, frDetaliu, Brushes.Black, box, sfCentru)

            box = New RectangleF(leftMargin + 310, yPos, 70, 30)
            ' Format applies the dd.MM.yyyy pattern to the cell value, giving a two-digit day and
            ' month.
            sText = Format(dbGridView.Rows(pageCount * (linesPerPage + 1)).Cells(2).Value, "dd.MM.yyyy") 'data incheierii
            e.Graphics.DrawString(sText, frDetaliu, Brushes.Black, box, sfCentru)

            box = New RectangleF(leftMargin + 380, yPos, 70, 30)
            sText = Format(dbGridView.Rows(pageCount * (linesPerPage + 1)).Cells(6).Value, "dd.MM.yyyy") 'data expirarii
            e.Graphics.DrawString(sText, frDetaliu, Brushes.Black, box, sfCentru)

            box = New RectangleF(leftMargin + 450, yPos, 100, 30)
            sText = dbGridView.Rows(pageCount * (linesPerPage + 1)).Cells(8).Value.ToString 'locatie
            e.Graphics.DrawString(sText, frDetaliu, Brushes.Black, box, sfCentru)

            box = New RectangleF(leftMargin + 550, yPos, 100, 30)
            ' The payment term is printed as the stored value followed by " zile".
            sText = dbGridView.Rows(pageCount * (linesPerPage + 1)).Cells(4).Value.ToString & " zile" 'termen de plata
            e.Graphics.DrawString(sText, frDetaliu, Brushes.Black, box, sfCentru)

            box = New RectangleF(leftMargin + 650, yPos, 100, 30)
            sText = dbGridView.Rows(pageCount * (linesPerPage + 1)).Cells(11).Value.ToString 'Observaţii
            e.Graphics.DrawString(sText, frDetaliu, Brushes.Black, box, sfCentru)

            ' Fills table rows 1..30 with grid rows pageCount * 31 + iLine.
            For iLine = 1 To linesPerPage
                ' Stops once the index reaches the row count. With 70 rows, the third page starts
                ' at 62 and stops at iLine 8, after drawing rows 62..69.
                If (pageCount * (linesPerPage + 1)) + iLine = dbGridView.Rows.Count Then
                    ' Clearing pageCount and pageTotal here lets the next preview or print start
                    ' again at page one.
                    pageCount = 0
                    pageTotal = 0
                    iLine = 1
                    e.HasMorePages = False
                    ' Exit Sub skips the disposal at the end of the handler, so the same objects
                    ' are released here as well.
                    frTitlu.Dispose()
                    frHead.Dispose()
                    frSubtitlu.Dispose()
                    frDetaliu.Dispose()
                    sfCentru.Dispose()
                    Exit Sub
                Else
                    ' Uses the same 30-unit row pitch as the drawn grid, offset 90 below the top
                    ' margin to clear the header band and column headers.
                    yPos = topMargin + (iLine * 30) + 90
                    box = New RectangleF(leftMargin, yPos, 120, 30)
                    sText = dbGridView.Rows((pageCount * (linesPerPage + 1)) + iLine).Cells(3).Value.ToString 'identificare client
                    e.Graphics.DrawString(sText, frDetaliu, Brushes.Black, box, sfCentru)

                    box = New RectangleF(leftMargin + 120, yPos, 120, 30)
                    sText = dbGridView.Rows((pageCount * (linesPerPage + 1)) + iLine).Cells(5).Value.ToString 'descriere
                    e.Graphics.DrawString(sText, frDetaliu, Brushes.Black, box, sfCentru)

                    box = New RectangleF(leftMargin + 240, yPos, 70, 30)
                    sText = dbGridView.Rows((pageCount * (linesPerPage + 1)) + iLine).Cells(1).Value.ToString 'Numar contract
                    e.Graphics.DrawString(sText, frDetaliu, Brushes.Black, box, sfCentru)

                    box = New RectangleF(leftMargin + 310, yPos, 70, 30)
                    sText = Format(dbGridView.Rows((pageCount * (linesPerPage + 1)) + iLine).Cells(2).Value, "dd.MM.yyyy") 'data incheierii
                    e.Graphics.DrawString(sText, frDetaliu, Brushes.Black, box, sfCentru)

                    box = New RectangleF(leftMargin + 380, yPos, 70, 30)
                    sText = Format(dbGridView.Rows((pageCount * (linesPerPage + 1)) + iLine).Cells(6).Value, "dd.MM.yyyy") 'data expirarii
                    e.Graphics.DrawString(sText, frDetaliu, Brushes.Black, box, sfCentru)

                    box = New RectangleF(leftMargin + 450, yPos, 100, 30)
                    sText = dbGridView.Rows((pageCount * (linesPerPage + 1)) + iLine).Cells(8).Value.ToString 'locatie
                    e.Graphics.DrawString(sText, frDetaliu, Brushes.Black, box, sfCentru)


                    box = New RectangleF(leftMargin + 550, yPos, 100, 30)
                    sText = dbGridView.Rows((pageCount * (linesPerPage + 1)) + iLine).Cells(4).Value.ToString & " zile"
                    e.Graphics.DrawString(sText, frDetaliu, Brushes.Black, box, sfCentru)

                    box = New RectangleF(leftMargin + 650, yPos, 100, 30)
                    sText = dbGridView.Rows((pageCount * (linesPerPage + 1)) + iLine).Cells(11).Value.ToString
                    e.Graphics.DrawString(sText, frDetaliu, Brushes.Black, box, sfCentru)
                End If
            Next
            ' Reached only when all 30 extra rows were drawn. With 62 rows, page 1 draws rows
            ' 31..61, pageCount becomes 2, which is not less than pageTotal 2, so printing ends.
            pageCount = pageCount + 1
            If pageCount < pageTotal Then
                e.HasMorePages = True
            Else
                pageCount = 0
                pageTotal = 0
                iLine = 1
                e.HasMorePages = False
            End If
        End If
        ' Reached both after the no-rows branch and after a full page.
        frTitlu.Dispose()
        frHead.Dispose()
        frSubtitlu.Dispose()
        frDetaliu.Dispose()
        sfCentru.Dispose()
    End Sub

End Class
