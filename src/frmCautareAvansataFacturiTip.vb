' Shows a print preview of the results grid on the advanced invoice search form as landscape
' pages, and lets the user page through it, zoom it and send it to a printer. The grid is not
' copied: the load handler keeps a reference to the search form's grid, and the PrintPage handler
' reads its rows whenever the preview or a print run asks for a page. Each page holds 11 rows
' drawn under a fixed header. The handler keeps pageCount and pageTotal between calls, uses a zero
' pageTotal to mean that a new run is starting, and resets both when the last page is drawn. The
' navigation buttons rely on nNrOfPages, which the handler fills when it draws the first page of a
' run.
Imports System.Math
Public Class frmCautareAvansataFacturiTip
    ''' <summary>
    ''' Zero-based index of the page the PrintPage handler is drawing in the current run; it is
    ''' reset to 0 when the run ends.
    ''' </summary>
    Dim pageCount As Integer
    ''' <summary>
    ''' Page count for the current run; 0 means no run is in progress, so the next PrintPage call
    ''' recomputes it.
    ''' </summary>
    Dim pageTotal As Integer
    Dim DisplayPage As Integer 'pagina curenta pe ecran la ZoomWidth sau ZoomWhole  
    Dim nNrOfPages As Integer 'numarul total de pagini din Print Preview
    ''' <summary>
    ''' Highest slot index on a page rather than the number of rows: slots run from 0 to
    ''' linesPerPage, so 10 gives 11 rows per page.
    ''' </summary>
    Dim linesPerPage As Integer
    ''' <summary>
    ''' Reference to the search form's grid, set on load; every page reads its rows from here.
    ''' </summary>
    Dim dbGridView As DataGridView

    Private Sub frmCautareAvansataFacturiTip_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Disposing on close releases the form together with its components, including the print
        ' document and preview control.
        Dispose()
    End Sub
   
    Private Sub frmCautareAvansataFacturiTip_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        ' Rows are read when pages are rendered, so the search form and its grid must still exist
        ' while this preview is open.
        dbGridView = frmCautareAvansata.DataGridView1
        PrintPreviewControl1.Zoom = 1
        ToolStripStatusLabel3.Text = "Zoom: " & "100" & "%"
        ToolStripStatusLabel1.Text = "Pagina curentă: 1"
        PrintDocument1.DefaultPageSettings.Landscape = True
        ' Uses the same 11 rows per page as the PrintPage handler; for example, 25 rows gives
        ' Ceiling(2.27) = 3, and the number becomes the document name through implicit conversion
        ' to String.
        PrintDocument1.DocumentName = CInt(Math.Ceiling(dbGridView.Rows.Count / 11))
    End Sub


    Private Sub frmCautareAvansataFacturiTip_Resize(sender As System.Object, e As System.EventArgs) Handles MyBase.Resize
        ' Each of the three status labels gets 205/640 of the form width; at a width of 640 the
        ' labels are 205 each, 615 in total, which leaves a small margin for the strip's grip.
        ToolStripStatusLabel1.Width = Me.Width * 205 / 640

        ToolStripStatusLabel2.Width = Me.Width * 205 / 640

        ToolStripStatusLabel3.Width = Me.Width * 205 / 640

    End Sub

    Private Sub ToolStripButton1_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripButton1.Click
        ' With print-to-file, selection and page ranges turned off, the dialog can only print the
        ' whole document.
        PrintDialog1.AllowPrintToFile = False
        PrintDialog1.AllowSelection = False
        PrintDialog1.AllowSomePages = False
        PrintDialog1.Document = PrintDocument1

        If PrintDialog1.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            ' Landscape is set again after the chosen printer's settings are applied, so the
            ' printed pages keep the same orientation as the preview.
            PrintDocument1.PrinterSettings = PrintDialog1.PrinterSettings
            PrintDocument1.DefaultPageSettings.Landscape = True
            ' Mono's preview control leaves its own controller on the document, so printing goes
            ' through a standard one and the document is handed back to the preview afterwards.
            PrintDocument1.PrintController = New ControlerTiparire()
            ' Print runs the PrintPage handler again from the first page, because pageTotal
            ' returns to 0 when a run completes.
            PrintDocument1.Print()
            PrintPreviewControl1.Document = PrintDocument1
        End If
    End Sub

    Private Sub ToolStripButton2_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripButton2.Click
        ' StartPage is zero-based, while the status label shows a one-based page number.
        PrintPreviewControl1.StartPage = 0 'Display first page of document
        DisplayPage = 0
        ToolStripStatusLabel1.Text = "Pagina curentă: " & "1"
    End Sub

    Private Sub ToolStripButton3_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripButton3.Click
        ' Stops at the first page; DisplayPage is only changed by these buttons and is not read
        ' back from the control.
        If DisplayPage <> 0 Then
            DisplayPage = DisplayPage - 1
            PrintPreviewControl1.StartPage = DisplayPage
            ToolStripStatusLabel1.Text = "Pagina curentă: " & DisplayPage + 1
        End If
    End Sub

    Private Sub ToolStripButton4_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripButton4.Click
        ' nNrOfPages stays 0 until the handler has drawn a page, and then nNrOfPages - 1 is -1, so
        ' the button does nothing before the preview has rendered.
        If DisplayPage < nNrOfPages - 1 Then
            DisplayPage = DisplayPage + 1
            PrintPreviewControl1.StartPage = DisplayPage
            ToolStripStatusLabel1.Text = "Pagina curentă: " & DisplayPage + 1
        End If
    End Sub

    Private Sub ToolStripButton5_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripButton5.Click
        ' The guard keeps StartPage from going to -1 before any page count is known.
        If nNrOfPages > 0 Then
            PrintPreviewControl1.StartPage = nNrOfPages - 1 'Display last page of document
            DisplayPage = nNrOfPages - 1
            ToolStripStatusLabel1.Text = "Pagina curentă: " & DisplayPage + 1
        End If
    End Sub

    Private Sub LătimeaPaginiiToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles LătimeaPaginiiToolStripMenuItem.Click
        ' AutoZoom makes the control pick a zoom that fits the page, so the label shows "Auto"
        ' instead of a percentage.
        PrintPreviewControl1.AutoZoom = True
        ToolStripStatusLabel3.Text = "Zoom: " & "Auto"
    End Sub

    Private Sub ToolStripMenuItem6_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripMenuItem6.Click
        ' Zoom is a plain scale factor: 4 is 400%, 0.5 is 50%, and each menu item writes the
        ' matching text to the label.
        PrintPreviewControl1.Zoom = 4
        ToolStripStatusLabel3.Text = "Zoom: " & "400" & "%"
    End Sub

    Private Sub ToolStripMenuItem2_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripMenuItem2.Click
        PrintPreviewControl1.Zoom = 2
        ToolStripStatusLabel3.Text = "Zoom: " & "200" & "%"
    End Sub

    Private Sub ToolStripMenuItem3_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripMenuItem3.Click
        PrintPreviewControl1.Zoom = 1
        ToolStripStatusLabel3.Text = "Zoom: " & "100" & "%"
    End Sub

    Private Sub ToolStripMenuItem4_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripMenuItem4.Click
        PrintPreviewControl1.Zoom = 0.5
        ToolStripStatusLabel3.Text = "Zoom: 50%"
    End Sub

    Private Sub ToolStripMenuItem5_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripMenuItem5.Click
        PrintPreviewControl1.Zoom = 0.25
        ToolStripStatusLabel3.Text = "Zoom: 25%"
    End Sub

    Private Sub ToolStripButton6_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripButton6.Click
        ' here, we call the help the standard way
        Dim fileName As String = "ixmeLia.chm"

        ' The help file is named without a path, so it is resolved relative to the working
        ' directory, and the Tiparirea.htm topic is opened in it.
        System.Windows.Forms.Help.ShowHelp(Me, fileName, _
            HelpNavigator.Topic, "Tiparirea.htm")
    End Sub

    Private Sub ToolStripButton7_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripButton7.Click
        Me.Close()
    End Sub
    
    ''' <summary>
    ''' Called once per page by the preview and by Print; it draws the fixed header and the 11 row
    ''' slots, fills them from rows pageCount*11 to pageCount*11+10, and uses HasMorePages to ask
    ''' for the next call. For example, 22 rows gives pageTotal 2: page 0 draws rows 0 to 10, and
    ''' page 1 draws rows 11 to 21, after which pageCount reaches 2 and the run is reset.
    ''' </summary>
    Private Sub PrintDocument1_PrintPage(ByVal sender As System.Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument1.PrintPage
        Dim xMargin As Single = 35
        Dim yMargin As Single = 35
        Dim y As Integer
        Dim nCellValue As String = ""

        Dim j As Integer
        Dim k As Integer = 1
        Dim rect As RectangleF

        Dim fntTitlu As Font = New Font("Arial", 14, FontStyle.Bold, GraphicsUnit.Point)
        Dim fntTitlu10 As Font = New Font("Arial", 11, FontStyle.Bold, GraphicsUnit.Point)
        Dim fntDate1 As Font = New Font("Arial", 10, FontStyle.Regular, GraphicsUnit.Point)
        Dim fntDate2 As Font = New Font("Arial", 9, FontStyle.Regular, GraphicsUnit.Point)
        Dim fntDate5 As Font = New Font("Arial", 8, FontStyle.Regular, GraphicsUnit.Point)
        Dim fntDate3 As Font = New Font("Arial", 8, FontStyle.Bold, GraphicsUnit.Point)
       
        ' Only the first call of a run recomputes the totals; later pages reuse them and read
        ' pageTotal in the page caption.
        If pageTotal = 0 Then
            linesPerPage = 10

            ' The divisor is linesPerPage + 1 because slots 0 through linesPerPage hold 11 rows; 0
            ' rows gives pageTotal 0, and the caption then reads "din 0".
            pageTotal = Math.Ceiling(dbGridView.Rows.Count / (linesPerPage + 1))
            nNrOfPages = pageTotal
            ToolStripStatusLabel2.Text = "Număr de pagini: " & pageTotal
        End If

        ' The header is a 1000-wide band starting at the margin: a 275-wide name box, a 525-wide
        ' shaded title box and a 200-wide page box, all 40 high.
        rect = New RectangleF(xMargin, yMargin, 275, 40)

        'draw the content of the page

        'create string format for printing
        Dim sf As StringFormat = New StringFormat(StringFormatFlags.NoClip)
        Try
        ' The printed name in the top-left box is the "Denumire" value read from the private
        ' settings file on every page.
        Dim ap As AppSettings = New AppSettings(AppSettings.Config.PrivateFile)
        sf.Alignment = StringAlignment.Center
        ' With no hotkey prefix, an ampersand in grid data or settings is printed literally
        ' instead of underlining the next character.
        sf.HotkeyPrefix = System.Drawing.Text.HotkeyPrefix.None

        e.Graphics.DrawString(ap.GetSetting("Denumire"), fntTitlu10, System.Drawing.Brushes.Black, rect, sf)
        ' DrawRectangle takes integer rectangles here, so each float box is truncated before its
        ' border is drawn.
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rect))

        rect = New RectangleF(xMargin + 275, yMargin, 525, 40)
        e.Graphics.FillRectangle(Brushes.LightGray, Rectangle.Truncate(rect))
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rect))

        ' Text boxes sit a few units below the top of their bordered box so the caption appears
        ' vertically centred inside it.
        rect = New RectangleF(xMargin + 275, yMargin + 5, 525, 20)
        e.Graphics.DrawString("Rezultate căutare avansată - facturi", fntTitlu, System.Drawing.Brushes.Black, rect, sf)

        rect = New RectangleF(xMargin + 800, yMargin, 200, 40)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rect))

        rect = New RectangleF(xMargin + 800, yMargin + 10, 200, 20)
        ' Shows a one-based page number: pageCount is still the zero-based index of the page being
        ' drawn.
        e.Graphics.DrawString("Pagina " & pageCount + 1 & " din " & pageTotal, fntDate1, System.Drawing.Brushes.Black, rect, sf)

        ' Column header block, 65 high: a 20-high row of three group captions above a 45-high row
        ' of the 15 column captions.
        rect = New RectangleF(xMargin, yMargin + 40, 1000, 65)
        e.Graphics.FillRectangle(Brushes.LightGray, Rectangle.Truncate(rect))
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rect))

        ' The three group captions span the columns under them: 190 for the first three columns,
        ' 250 for the next three and 560 for the last nine.
        rect = New RectangleF(xMargin, yMargin + 40, 190, 20)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rect))
        rect = New RectangleF(xMargin, yMargin + 42, 190, 15)
        e.Graphics.DrawString("Identificare factură", fntDate3, System.Drawing.Brushes.Black, rect, sf)

        rect = New RectangleF(xMargin + 190, yMargin + 40, 250, 20)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rect))
        rect = New RectangleF(xMargin + 190, yMargin + 42, 250, 15)
        e.Graphics.DrawString("Identificare cumpărător", fntDate3, System.Drawing.Brushes.Black, rect, sf)

        rect = New RectangleF(xMargin + 440, yMargin + 40, 560, 20)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rect))
        rect = New RectangleF(xMargin + 440, yMargin + 42, 560, 15)
        e.Graphics.DrawString("Detalii produs/serviciu", fntDate3, System.Drawing.Brushes.Black, rect, sf)

        ' The x offsets of the 15 column captions (0, 60, 120, 190, 300, 370, 440, 540, 600, 650,
        ' 710, 770, 830, 890, 940) must match the offsets used for the row grid and the cell text
        ' below.
        rect = New RectangleF(xMargin, yMargin + 60, 60, 45)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rect))
        rect = New RectangleF(xMargin, yMargin + 65, 60, 30)
        e.Graphics.DrawString("Serie factură", fntDate3, System.Drawing.Brushes.Black, rect, sf)

        rect = New RectangleF(xMargin + 60, yMargin + 60, 60, 45)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rect))
        rect = New RectangleF(xMargin + 60, yMargin + 65, 60, 30)
        e.Graphics.DrawString("Număr factură", fntDate3, System.Drawing.Brushes.Black, rect, sf)

        rect = New RectangleF(xMargin + 120, yMargin + 60, 70, 45)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rect))
        rect = New RectangleF(xMargin + 120, yMargin + 65, 70, 30)
        e.Graphics.DrawString("Data factură", fntDate3, System.Drawing.Brushes.Black, rect, sf)

        rect = New RectangleF(xMargin + 190, yMargin + 60, 110, 45)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rect))
        rect = New RectangleF(xMargin + 190, yMargin + 65, 110, 30)
        e.Graphics.DrawString("Cumpărător", fntDate3, System.Drawing.Brushes.Black, rect, sf)

        rect = New RectangleF(xMargin + 300, yMargin + 60, 70, 45)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rect))
        rect = New RectangleF(xMargin + 300, yMargin + 65, 70, 30)
        e.Graphics.DrawString("Nr. ordine Reg. Com.", fntDate3, System.Drawing.Brushes.Black, rect, sf)

        rect = New RectangleF(xMargin + 370, yMargin + 60, 70, 45)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rect))
        rect = New RectangleF(xMargin + 370, yMargin + 65, 70, 30)
        e.Graphics.DrawString("CIF / CNP", fntDate3, System.Drawing.Brushes.Black, rect, sf)

        rect = New RectangleF(xMargin + 440, yMargin + 60, 100, 45)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rect))
        rect = New RectangleF(xMargin + 440, yMargin + 65, 100, 30)
        e.Graphics.DrawString("Produs/serviciu", fntDate3, System.Drawing.Brushes.Black, rect, sf)

        rect = New RectangleF(xMargin + 540, yMargin + 60, 60, 45)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rect))
        rect = New RectangleF(xMargin + 540, yMargin + 65, 60, 30)
        e.Graphics.DrawString("Unitate de măsură", fntDate3, System.Drawing.Brushes.Black, rect, sf)

        rect = New RectangleF(xMargin + 600, yMargin + 60, 50, 45)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rect))
        rect = New RectangleF(xMargin + 600, yMargin + 65, 50, 30)
        e.Graphics.DrawString("Cant.", fntDate3, System.Drawing.Brushes.Black, rect, sf)

        rect = New RectangleF(xMargin + 650, yMargin + 60, 60, 45)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rect))
        rect = New RectangleF(xMargin + 650, yMargin + 65, 60, 30)
        ' The caption is split over two lines so it fits the 60-wide box.
        e.Graphics.DrawString("Preţ unitar" & vbNewLine & "(fără TVA)", fntDate3, System.Drawing.Brushes.Black, rect, sf)

        rect = New RectangleF(xMargin + 710, yMargin + 60, 60, 45)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rect))
        rect = New RectangleF(xMargin + 710, yMargin + 65, 60, 30)
        e.Graphics.DrawString("Valoare", fntDate3, System.Drawing.Brushes.Black, rect, sf)

        rect = New RectangleF(xMargin + 770, yMargin + 60, 60, 45)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rect))
        rect = New RectangleF(xMargin + 770, yMargin + 65, 60, 30)
        e.Graphics.DrawString("Cotă TVA", fntDate3, System.Drawing.Brushes.Black, rect, sf)

        rect = New RectangleF(xMargin + 830, yMargin + 60, 60, 45)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rect))
        rect = New RectangleF(xMargin + 830, yMargin + 65, 60, 30)
        e.Graphics.DrawString("Valoare TVA", fntDate3, System.Drawing.Brushes.Black, rect, sf)

        rect = New RectangleF(xMargin + 890, yMargin + 60, 50, 45)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rect))
        rect = New RectangleF(xMargin + 890, yMargin + 65, 50, 30)
        e.Graphics.DrawString("Monedă", fntDate3, System.Drawing.Brushes.Black, rect, sf)

        rect = New RectangleF(xMargin + 940, yMargin + 60, 60, 45)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rect))
        rect = New RectangleF(xMargin + 940, yMargin + 65, 60, 30)
        e.Graphics.DrawString("Echiv. LEI", fntDate3, System.Drawing.Brushes.Black, rect, sf)

        ' Draws all 11 row slots even on a partial last page, so every page shows the full empty
        ' grid; slot j starts at 35 + 60*j + 105, so slot 10 ends at 800.
        For j = 0 To linesPerPage
            y = yMargin + (j * 60) + 105
            rect = New RectangleF(xMargin, y, 1000, 60)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rect))

            rect = New RectangleF(xMargin, y, 60, 60)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rect))
            rect = New RectangleF(xMargin + 60, y, 60, 60)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rect))

            rect = New RectangleF(xMargin + 120, y, 70, 60)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rect))
            rect = New RectangleF(xMargin + 190, y, 110, 60)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rect))

            rect = New RectangleF(xMargin + 300, y, 70, 60)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rect))
            rect = New RectangleF(xMargin + 370, y, 70, 60)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rect))
            rect = New RectangleF(xMargin + 440, y, 100, 60)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rect))
            rect = New RectangleF(xMargin + 540, y, 60, 60)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rect))
            rect = New RectangleF(xMargin + 600, y, 50, 60)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rect))
            rect = New RectangleF(xMargin + 650, y, 60, 60)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rect))
            rect = New RectangleF(xMargin + 710, y, 60, 60)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rect))
            rect = New RectangleF(xMargin + 770, y, 60, 60)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rect))
            rect = New RectangleF(xMargin + 830, y, 60, 60)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rect))
            rect = New RectangleF(xMargin + 890, y, 50, 60)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rect))
            rect = New RectangleF(xMargin + 940, y, 60, 60)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rect))
        Next

        ' The check is true only when pageCount*11 equals the row count, which means no rows are
        ' left; for an empty grid, 0 + 1 = 0 + 1, so a single page with only the header and empty
        ' slots is printed.
        If pageCount * (linesPerPage + 1) + k = dbGridView.Rows.Count + 1 Then
            y = yMargin + 105
            pageCount = 0
            pageTotal = 0
            k = 1
            e.HasMorePages = False
        Else
            y = yMargin + 105
            rect = New RectangleF(xMargin, y, 60, 60)
            ' The first slot of a page is filled here, outside the loop; slots 1 to 10 are filled
            ' by the While loop, at index pageCount*11 + k.
            nCellValue = dbGridView.Rows(pageCount * (linesPerPage + 1)).Cells(0).Value.ToString()
            ' Every row must have at least 15 cells with a non-Nothing Value, because ToString is
            ' called directly on each one.
            e.Graphics.DrawString(nCellValue, fntDate5, System.Drawing.Brushes.Black, rect, sf)
            rect = New RectangleF(xMargin + 60, y, 60, 60)
            nCellValue = dbGridView.Rows(pageCount * (linesPerPage + 1)).Cells(1).Value.ToString()
            e.Graphics.DrawString(nCellValue, fntDate5, System.Drawing.Brushes.Black, rect, sf)


            rect = New RectangleF(xMargin + 120, y, 70, 60)
            nCellValue = dbGridView.Rows(pageCount * (linesPerPage + 1)).Cells(2).Value.ToString()
            e.Graphics.DrawString(nCellValue, fntDate5, System.Drawing.Brushes.Black, rect, sf)
            rect = New RectangleF(xMargin + 190, y, 110, 60)
            nCellValue = dbGridView.Rows(pageCount * (linesPerPage + 1)).Cells(3).Value.ToString()
            e.Graphics.DrawString(nCellValue, fntDate5, System.Drawing.Brushes.Black, rect, sf)

            rect = New RectangleF(xMargin + 300, y, 70, 60)
            nCellValue = dbGridView.Rows(pageCount * (linesPerPage + 1)).Cells(4).Value.ToString()
            e.Graphics.DrawString(nCellValue, fntDate5, System.Drawing.Brushes.Black, rect, sf)
            rect = New RectangleF(xMargin + 370, y, 70, 60)
            nCellValue = dbGridView.Rows(pageCount * (linesPerPage + 1)).Cells(5).Value.ToString()
            e.Graphics.DrawString(nCellValue, fntDate5, System.Drawing.Brushes.Black, rect, sf)
            rect = New RectangleF(xMargin + 440, y, 100, 60)
            nCellValue = dbGridView.Rows(pageCount * (linesPerPage + 1)).Cells(6).Value.ToString()
            e.Graphics.DrawString(nCellValue, fntDate5, System.Drawing.Brushes.Black, rect, sf)
            rect = New RectangleF(xMargin + 540, y, 60, 60)
            nCellValue = dbGridView.Rows(pageCount * (linesPerPage + 1)).Cells(7).Value.ToString()
            e.Graphics.DrawString(nCellValue, fntDate5, System.Drawing.Brushes.Black, rect, sf)
            rect = New RectangleF(xMargin + 600, y, 50, 60)
            nCellValue = dbGridView.Rows(pageCount * (linesPerPage + 1)).Cells(8).Value.ToString()
            e.Graphics.DrawString(nCellValue, fntDate5, System.Drawing.Brushes.Black, rect, sf)
            rect = New RectangleF(xMargin + 650, y, 60, 60)
            nCellValue = dbGridView.Rows(pageCount * (linesPerPage + 1)).Cells(9).Value.ToString()
            e.Graphics.DrawString(nCellValue, fntDate5, System.Drawing.Brushes.Black, rect, sf)
            rect = New RectangleF(xMargin + 710, y, 60, 60)
            nCellValue = dbGridView.Rows(pageCount * (linesPerPage + 1)).Cells(10).Value.ToString()
            e.Graphics.DrawString(nCellValue, fntDate5, System.Drawing.Brushes.Black, rect, sf)
            rect = New RectangleF(xMargin + 770, y, 60, 60)
            nCellValue = dbGridView.Rows(pageCount * (linesPerPage + 1)).Cells(11).Value.ToString()
            e.Graphics.DrawString(nCellValue, fntDate5, System.Drawing.Brushes.Black, rect, sf)
            rect = New RectangleF(xMargin + 830, y, 60, 60)
            nCellValue = dbGridView.Rows(pageCount * (linesPerPage + 1)).Cells(12).Value.ToString()
            e.Graphics.DrawString(nCellValue, fntDate5, System.Drawing.Brushes.Black, rect, sf)
            rect = New RectangleF(xMargin + 890, y, 50, 60)
            nCellValue = dbGridView.Rows(pageCount * (linesPerPage + 1)).Cells(13).Value.ToString()
            e.Graphics.DrawString(nCellValue, fntDate5, System.Drawing.Brushes.Black, rect, sf)
            rect = New RectangleF(xMargin + 940, y, 60, 60)
            nCellValue = dbGridView.Rows(pageCount * (linesPerPage + 1)).Cells(14).Value.ToString()
            e.Graphics.DrawString(nCellValue, fntDate5, System.Drawing.Brushes.Black, rect, sf)


            ' k counts slots 1 to linesPerPage on this page; it starts at 1 for each call because
            ' it is a local variable.
            While k <= linesPerPage
                ' Reaching the row count means the rows ran out before the page was full; with 25
                ' rows, page 2 starts at row 22 and stops at k = 3 because 22 + 3 = 25.
                If pageCount * (linesPerPage + 1) + k = dbGridView.Rows.Count Then
                    y = yMargin + (k * 60) + 105
                    pageCount = 0
                    pageTotal = 0
                    k = 1
                    e.HasMorePages = False
                    ' Leaving here ends the run early with the counters already reset; the Finally
                    ' block still disposes the fonts and string format.
                    Exit Sub
                Else
                    y = yMargin + (k * 60) + 105
                    rect = New RectangleF(xMargin, y, 60, 60)
                    ' Cell indexes 0 to 14 go to the columns in the same left-to-right order as
                    ' the header captions.
                    nCellValue = dbGridView.Rows(pageCount * (linesPerPage + 1) + k).Cells(0).Value.ToString()
                    e.Graphics.DrawString(nCellValue, fntDate5, System.Drawing.Brushes.Black, rect, sf)
                    rect = New RectangleF(xMargin + 60, y, 60, 60)
                    nCellValue = dbGridView.Rows(pageCount * (linesPerPage + 1) + k).Cells(1).Value.ToString()
                    e.Graphics.DrawString(nCellValue, fntDate5, System.Drawing.Brushes.Black, rect, sf)


                    rect = New RectangleF(xMargin + 120, y, 70, 60)
                    nCellValue = dbGridView.Rows(pageCount * (linesPerPage + 1) + k).Cells(2).Value.ToString()
                    e.Graphics.DrawString(nCellValue, fntDate5, System.Drawing.Brushes.Black, rect, sf)
                    rect = New RectangleF(xMargin + 190, y, 110, 60)
                    nCellValue = dbGridView.Rows(pageCount * (linesPerPage + 1) + k).Cells(3).Value.ToString()
                    e.Graphics.DrawString(nCellValue, fntDate5, System.Drawing.Brushes.Black, rect, sf)

                    rect = New RectangleF(xMargin + 300, y, 70, 60)
                    nCellValue = dbGridView.Rows(pageCount * (linesPerPage + 1) + k).Cells(4).Value.ToString()
                    e.Graphics.DrawString(nCellValue, fntDate5, System.Drawing.Brushes.Black, rect, sf)
                    rect = New RectangleF(xMargin + 370, y, 70, 60)
                    nCellValue = dbGridView.Rows(pageCount * (linesPerPage + 1) + k).Cells(5).Value.ToString()
                    e.Graphics.DrawString(nCellValue, fntDate5, System.Drawing.Brushes.Black, rect, sf)
                    rect = New RectangleF(xMargin + 440, y, 100, 60)
                    nCellValue = dbGridView.Rows(pageCount * (linesPerPage + 1) + k).Cells(6).Value.ToString()
                    e.Graphics.DrawString(nCellValue, fntDate5, System.Drawing.Brushes.Black, rect, sf)
                    rect = New RectangleF(xMargin + 540, y, 60, 60)
                    nCellValue = dbGridView.Rows(pageCount * (linesPerPage + 1) + k).Cells(7).Value.ToString()
                    e.Graphics.DrawString(nCellValue, fntDate5, System.Drawing.Brushes.Black, rect, sf)
                    rect = New RectangleF(xMargin + 600, y, 50, 60)
                    nCellValue = dbGridView.Rows(pageCount * (linesPerPage + 1) + k).Cells(8).Value.ToString()
                    e.Graphics.DrawString(nCellValue, fntDate5, System.Drawing.Brushes.Black, rect, sf)
                    rect = New RectangleF(xMargin + 650, y, 60, 60)
                    nCellValue = dbGridView.Rows(pageCount * (linesPerPage + 1) + k).Cells(9).Value.ToString()
                    e.Graphics.DrawString(nCellValue, fntDate5, System.Drawing.Brushes.Black, rect, sf)
                    rect = New RectangleF(xMargin + 710, y, 60, 60)
                    nCellValue = dbGridView.Rows(pageCount * (linesPerPage + 1) + k).Cells(10).Value.ToString()
                    e.Graphics.DrawString(nCellValue, fntDate5, System.Drawing.Brushes.Black, rect, sf)
                    rect = New RectangleF(xMargin + 770, y, 60, 60)
                    nCellValue = dbGridView.Rows(pageCount * (linesPerPage + 1) + k).Cells(11).Value.ToString()
                    e.Graphics.DrawString(nCellValue, fntDate5, System.Drawing.Brushes.Black, rect, sf)
                    rect = New RectangleF(xMargin + 830, y, 60, 60)
                    nCellValue = dbGridView.Rows(pageCount * (linesPerPage + 1) + k).Cells(12).Value.ToString()
                    e.Graphics.DrawString(nCellValue, fntDate5, System.Drawing.Brushes.Black, rect, sf)
                    rect = New RectangleF(xMargin + 890, y, 50, 60)
                    nCellValue = dbGridView.Rows(pageCount * (linesPerPage + 1) + k).Cells(13).Value.ToString()
                    e.Graphics.DrawString(nCellValue, fntDate5, System.Drawing.Brushes.Black, rect, sf)
                    rect = New RectangleF(xMargin + 940, y, 60, 60)
                    nCellValue = dbGridView.Rows(pageCount * (linesPerPage + 1) + k).Cells(14).Value.ToString()
                    e.Graphics.DrawString(nCellValue, fntDate5, System.Drawing.Brushes.Black, rect, sf)

                    k += 1
                End If
            End While
            ' Reached only when all 11 slots were filled; if the rows end exactly on a page
            ' boundary, pageCount reaches pageTotal and the run ends here, not at the early exit
            ' above.
            pageCount += 1
            If pageCount < pageTotal Then
                e.HasMorePages = True
            Else
                ' Resetting pageTotal to 0 makes the next run, whether a preview refresh or Print,
                ' recompute the totals and start again from page one.
                pageCount = 0
                pageTotal = 0
                k = 1
                e.HasMorePages = False
            End If
        End If
        Finally
            ' The fonts and string format are created on every call, so they are disposed on every
            ' exit path, including the early Exit Sub.
            sf.Dispose()
            fntTitlu.Dispose()
            fntTitlu10.Dispose()
            fntDate1.Dispose()
            fntDate2.Dispose()
            fntDate5.Dispose()
            fntDate3.Dispose()
        End Try
    End Sub
End Class
