' Builds a landscape cash register sheet for the one day chosen in a date picker and shows it in a
' print preview with paging, zoom and printing. Each preview or print run raises PrintPage once
' per page; the first page of a run reads the day's rows from SQL Server into the shared list arr
' as six strings per row, adds TOTAL and SOLD FINAL rows and works out the page count. Every page
' draws the same fixed header, grid and footer, then fills rows from arr starting at the offset
' nArrayVal left by the page before. The form-level counters carry state between PrintPage calls
' and are reset on the last page, and preview and printing share them. The toolstrip buttons move
' DisplayPage within nNrOfPages, taken from the last layout run.
Imports System.Drawing.Printing
Imports System.Drawing.Text
Imports System.Drawing
Imports System.Data.SqlClient
Public Class frmRegistruDeCasaTip

    ''' <summary>
    ''' Hosted in the toolstrip at load; its Value filters every query below and is drawn in the
    ''' Zi/Lună/An boxes, and changing it rebuilds the preview.
    ''' </summary>
    Private WithEvents dtpData As New DateTimePicker
    ''' <summary>
    ''' Pages drawn so far in the current run; compared with pageTotal to decide HasMorePages and
    ''' set back to 0 on the last page.
    ''' </summary>
    Private pageCount As Integer
    ''' <summary>
    ''' Page count of the current run; zero between runs, which PrintPage takes as the signal to
    ''' reload the data.
    ''' </summary>
    Private pageTotal As Integer
    ''' <summary>
    ''' Zero-based index of the preview page on screen; the status bar shows it plus one.
    ''' </summary>
    Private DisplayPage As Integer
    ''' <summary>
    ''' Copy of pageTotal that outlives the reset at the end of a run, so the navigation buttons
    ''' still know the last page.
    ''' </summary>
    Private nNrOfPages As Integer
    ''' <summary>
    ''' Set to 24 at the start of each run; the grid loop runs 0 To linesPerPage, so a page has 25
    ''' rows.
    ''' </summary>
    Private linesPerPage As Integer
    ''' <summary>
    ''' Index in arr of the next string to print; it moves on by 6 per printed row and is zeroed
    ''' only when a run starts.
    ''' </summary>
    Private nArrayVal As Integer

#Region "Load / FormClose"
    ''' <summary>
    ''' Disposing on close means this instance cannot be shown again; a new form must be created to
    ''' reopen the report.
    ''' </summary>
    Private Sub frmRegistruDeCasaTip_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Me.Dispose()
    End Sub

    ''' <summary>
    ''' A DateTimePicker cannot sit in a ToolStrip by itself, so it is wrapped in a
    ''' ToolStripControlHost next to a plain label.
    ''' </summary>
    Private Sub frmRegistruDeCasaTip_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
        'dtpData
        Dim lblZiua As New ToolStripLabel
        lblZiua.Text = "Data:"
        ToolStrip1.Items.Add(lblZiua)
        ToolStrip1.Items.Add(New ToolStripControlHost(dtpData))
        dtpData.Format = DateTimePickerFormat.Custom
        dtpData.CustomFormat = "dd.MM.yyyy"
        dtpData.Width = 160
        SetZeroTime(dtpData)

        'Status Bar
        PrintPreviewControl1.Zoom = 1
        ToolStripStatusLabel3.Text = "Zoom: 100%"
        ToolStripStatusLabel1.Text = "Pagina curentă: " & "1"

        ' The layout spans x 35 to 1035 in hundredths of an inch, about 10.35 inches, which only
        ' fits a landscape page.
        PrintDocument1.DefaultPageSettings.Landscape = True
        PrintDocument1.DocumentName = "document"
    End Sub


    Private Sub frmRegistruDeCasaTip_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        ' Each of the three labels gets 205/640 of the form width; a 640-wide form gives 205 each,
        ' leaving 25 for borders and the grip.
        ToolStripStatusLabel1.Width = CInt(Me.Width * 205 / 640)
        ToolStripStatusLabel2.Width = CInt(Me.Width * 205 / 640)
        ToolStripStatusLabel3.Width = CInt(Me.Width * 205 / 640)
    End Sub
#End Region

#Region "ToolStrip"
    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        ' With file output, selection and page ranges all turned off, a print always covers every
        ' page of the day.
        PrintDialog1.AllowPrintToFile = False
        PrintDialog1.AllowSelection = False
        PrintDialog1.AllowSomePages = False
        PrintDialog1.Document = PrintDocument1

        If PrintDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
            PrintDocument1.PrinterSettings = PrintDialog1.PrinterSettings
            ' Landscape is set again after the dialog's printer settings are applied, so the wide
            ' layout still fits the printed page.
            PrintDocument1.DefaultPageSettings.Landscape = True
            ' Mono's preview control leaves its own controller on the document, so printing goes
            ' through a standard one and the document is handed back to the preview afterwards.
            PrintDocument1.PrintController = New ControlerTiparire()
            PrintDocument1.Print()
            PrintPreviewControl1.Document = PrintDocument1
        End If
    End Sub

    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        ' Jumps to the first page; the date picker handler also calls this after a new date is
        ' chosen.
        PrintPreviewControl1.StartPage = 0
        DisplayPage = 0
        ToolStripStatusLabel1.Text = "Pagina curentă: " & "1"
    End Sub

    Private Sub ToolStripButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton3.Click
        ' At index 0 nothing changes, so the page can't go below the first one.
        If DisplayPage <> 0 Then
            DisplayPage -= 1
            PrintPreviewControl1.StartPage = DisplayPage
            ToolStripStatusLabel1.Text = "Pagina curentă: " & (DisplayPage + 1)
        End If
    End Sub

    Private Sub ToolStripButton4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton4.Click
        ' The limit comes from nNrOfPages of the last layout run; with 2 pages the index goes 0 to
        ' 1 and stops there.
        If DisplayPage < nNrOfPages - 1 Then
            DisplayPage += 1
            PrintPreviewControl1.StartPage = DisplayPage
            ToolStripStatusLabel1.Text = "Pagina curentă: " & (DisplayPage + 1)
        End If
    End Sub

    Private Sub ToolStripButton5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton5.Click
        ' With 2 pages this sets index 1 and the status bar shows "Pagina curentă: 2".
        PrintPreviewControl1.StartPage = nNrOfPages - 1
        DisplayPage = nNrOfPages - 1
        ToolStripStatusLabel1.Text = "Pagina curentă: " & (DisplayPage + 1)
    End Sub

    Private Sub LătimeaPaginiiToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LătimeaPaginiiToolStripMenuItem.Click
        ' AutoZoom lets the control fit the page to its size; the fixed zoom items below turn it
        ' off again, because setting Zoom clears AutoZoom.
        PrintPreviewControl1.AutoZoom = True
        ToolStripStatusLabel3.Text = "Zoom: Auto"
    End Sub

    Private Sub ToolStripMenuItem6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem6.Click
        ' Zoom is a factor where 1 is 100%, so 4 means 400%; each item writes its matching text to
        ' the status bar.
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
        ' The help file is given by a relative name and opens at a fixed topic.
        Help.ShowHelp(Me, "ixmeLia.chm", HelpNavigator.Topic, "Prezentare.htm")
    End Sub

    Private Sub ToolStripButton7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton7.Click
        Me.Close()
    End Sub
#End Region

#Region "PrintDocument"
    ''' <summary>
    ''' Units are hundredths of an inch. Bands from the top: unit and title, date and account boxes,
    ''' column headings at y+80, opening balance at y+140, 25 grid rows from y+170, TOTAL at y+670,
    ''' signatures at y+700 and a footer line at y+740.
    ''' </summary>
    Private Sub PrintDocument1_PrintPage(ByVal sender As Object, _
    ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument1.PrintPage
        Dim x As Single = 35
        Dim y As Single = 35
        Dim sCeva As String = ""
        Dim i As Integer
        Dim j As Integer
        Dim nRecords As Integer = 1
        Dim fnt_Title As New Font("Arial", 14, FontStyle.Bold, GraphicsUnit.Point)
        Dim fnt_Subtitle As New Font("Arial", 11, FontStyle.Regular, GraphicsUnit.Point)
        Dim fnt_LineItems As New Font("Arial", 10, FontStyle.Regular, GraphicsUnit.Point)
        Dim fnt_header As New Font("Arial", 9, FontStyle.Regular, GraphicsUnit.Point)
        Dim fnt_zi As New Font("Arial", 8, FontStyle.Regular, GraphicsUnit.Point)
        ' pageTotal is 0 at the start of every preview or print run, because the last page resets
        ' it. Each run therefore starts here: the day's rows are read again, so the preview always
        ' shows the date currently in the picker, and every page holds linesPerPage + 1 = 25 rows,
        ' TOTAL and SOLD FINAL included. For example, 30 records give 32 rows, so 2 pages.
        If (pageTotal = 0) Then
            linesPerPage = 24
            GetCasa()
            nArrayVal = 0
            ' arr.Count \ 6 is the row count with TOTAL and SOLD FINAL, and (rows - 1) \ 25 + 1
            ' rounds up to whole pages. An empty day gives 2 rows, so (1 \ 25) + 1 = 1 page. If
            ' GetCasa failed and cleared arr, 0 - 1 = -1, and -1 \ 25 truncates to 0, which still
            ' gives 1 page.
            pageTotal = (arr.Count \ 6 - 1) \ (linesPerPage + 1) + 1
            nNrOfPages = pageTotal
            ToolStripStatusLabel2.Text = "Număr de pagini: " & pageTotal
        End If

        'Date firma
        Dim Rect As New RectangleF(x, y, 750, 40)
        Dim sf As New StringFormat(StringFormatFlags.NoClip)
        Dim appset As New AppSettings(AppSettings.Config.PrivateFile)

        sf.Alignment = StringAlignment.Near
        sf.HotkeyPrefix = HotkeyPrefix.None
        ' The unit line gets a DEMO suffix when the shared bDemoVersion flag is set.
        If bDemoVersion = True Then
            e.Graphics.DrawString("Unitatea: " & Get_InfoFirma("Denumire") & " DEMO", fnt_Subtitle, _
            Brushes.Black, Rect, sf)
        Else
            e.Graphics.DrawString("Unitatea: " & Get_InfoFirma("Denumire"), fnt_Subtitle, _
            Brushes.Black, Rect, sf)
        End If


        sf.Alignment = StringAlignment.Center
        ' The title is centred over the first 820 units, the width to the left of the date boxes
        ' that start at x+820.
        Rect = New RectangleF(x, y + 30, 820, 80)
        e.Graphics.DrawString("REGISTRU DE CASA", fnt_Title, _
        Brushes.Black, Rect, sf)

        'Date antet
        Rect = New RectangleF(x + 820, y, 130, 20)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(Rect))
        e.Graphics.DrawString("Data", fnt_LineItems, Brushes.Black, Rect, sf)

        Rect = New RectangleF(x + 820, y + 20, 40, 20)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(Rect))
        e.Graphics.DrawString("Zi", fnt_LineItems, Brushes.Black, Rect, sf)
        Rect = New RectangleF(x + 860, y + 20, 40, 20)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(Rect))
        e.Graphics.DrawString("Lună", fnt_LineItems, Brushes.Black, Rect, sf)
        Rect = New RectangleF(x + 900, y + 20, 50, 20)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(Rect))
        e.Graphics.DrawString("An", fnt_LineItems, Brushes.Black, Rect, sf)

        Rect = New RectangleF(x + 820, y + 40, 40, 40)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(Rect))
        Rect = New RectangleF(x + 820, y + 52, 40, 25)
        ' Day, Month and Year are Integers handed to DrawString's String parameter, which relies
        ' on VB's implicit conversion.
        e.Graphics.DrawString(dtpData.Value.Day, fnt_LineItems, Brushes.Black, Rect, sf)

        Rect = New RectangleF(x + 860, y + 40, 40, 40)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(Rect))
        Rect = New RectangleF(x + 860, y + 52, 40, 25)
        e.Graphics.DrawString(dtpData.Value.Month, fnt_LineItems, Brushes.Black, Rect, sf)

        Rect = New RectangleF(x + 900, y + 40, 50, 40)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(Rect))
        Rect = New RectangleF(x + 900, y + 52, 50, 25)
        e.Graphics.DrawString(dtpData.Value.Year, fnt_LineItems, Brushes.Black, Rect, sf)

        ' The account box fills the last 50 units, x+950 to x+1000, above the "Simbol cont"
        ' column.
        Rect = New RectangleF(x + 950, y, 50, 40)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(Rect))
        Rect = New RectangleF(x + 950, y + 2, 50, 38)
        e.Graphics.DrawString("Contul casa", fnt_LineItems, Brushes.Black, Rect, sf)
        'Simbol
        Rect = New RectangleF(x + 950, y + 40, 50, 40)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(Rect))
        Rect = New RectangleF(x + 950, y + 52, 50, 35)
        e.Graphics.DrawString("5311", fnt_LineItems, Brushes.Black, Rect, sf)

        'Header Tabel
        Rect = New RectangleF(x, y + 80, 1000, 60)
        ' The grey band is filled before the outlines are drawn so the lines stay on top. Column
        ' edges 40, 100, 200, 690, 820 and 950 recur in the grid loop and in the data loop, so a
        ' width change must be made in all three places.
        e.Graphics.FillRectangle(Brushes.LightGray, Rectangle.Truncate(Rect))
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(Rect))
        Rect = New RectangleF(x, y + 80, 40, 60)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(Rect))
        ' The text rectangles start at y+95 or y+102 so that one- and two-line headings sit
        ' roughly centred in the 60-high band.
        Rect = New RectangleF(x, y + 95, 40, 30)
        e.Graphics.DrawString("Nr. Crt.", fnt_LineItems, Brushes.Black, Rect, sf)

        Rect = New RectangleF(x + 40, y + 80, 60, 60)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(Rect))
        Rect = New RectangleF(x + 40, y + 95, 60, 30)
        e.Graphics.DrawString("Nr. act casă", fnt_LineItems, Brushes.Black, Rect, sf)

        Rect = New RectangleF(x + 100, y + 80, 100, 60)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(Rect))
        Rect = New RectangleF(x + 100, y + 102, 100, 30)
        e.Graphics.DrawString("Nr. anexă", fnt_LineItems, Brushes.Black, Rect, sf)

        Rect = New RectangleF(x + 200, y + 80, 490, 60)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(Rect))
        Rect = New RectangleF(x + 200, y + 102, 490, 30)
        e.Graphics.DrawString("Explicaţii", fnt_LineItems, Brushes.Black, Rect, sf)

        Rect = New RectangleF(x + 690, y + 80, 130, 60)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(Rect))
        Rect = New RectangleF(x + 690, y + 102, 130, 30)
        e.Graphics.DrawString("Încasări", fnt_LineItems, Brushes.Black, Rect, sf)
        Rect = New RectangleF(x + 820, y + 80, 130, 60)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(Rect))
        Rect = New RectangleF(x + 820, y + 102, 130, 30)
        e.Graphics.DrawString("Plăţi", fnt_LineItems, Brushes.Black, Rect, sf)
        Rect = New RectangleF(x + 950, y + 80, 50, 60)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(Rect))
        Rect = New RectangleF(x + 950, y + 95, 50, 30)
        e.Graphics.DrawString("Simbol cont", fnt_LineItems, Brushes.Black, Rect, sf)

        'Raport
        sf.Alignment = StringAlignment.Near
        Rect = New RectangleF(x, y + 140, 690, 30)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(Rect))
        Rect = New RectangleF(x, y + 145, 690, 25)
        e.Graphics.DrawString("Report/Sold ziua precendentă", fnt_LineItems, _
        Brushes.Black, Rect, sf)
        sf.Alignment = StringAlignment.Center
        Rect = New RectangleF(x + 690, y + 140, 130, 30)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(Rect))
        Rect = New RectangleF(x + 690, y + 145, 130, 25)
        ' The opening balance goes in the Încasări column. GetSoldInitial is called on every page,
        ' so each page repeats it and each page costs a database query.
        e.Graphics.DrawString(GetSoldInitial(), fnt_LineItems, _
        Brushes.Black, Rect, sf)
        Rect = New RectangleF(x + 820, y + 140, 130, 30)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(Rect))
        Rect = New RectangleF(x + 950, y + 140, 50, 30)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(Rect))

        'Randuri tabel
        For j = 0 To linesPerPage
            ' Rows are 20 high from y+170, so j = 0 starts at 205 and j = 24 at 685, ending at 705
            ' = y+670 where the TOTAL band begins. The grid is always full, even on a page with
            ' few records.
            i = CType(y + j * 20 + 170, Integer)
            Rect = New RectangleF(x, i, 1000, 20)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(Rect))

            Rect = New RectangleF(x, i, 40, 20)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(Rect))

            Rect = New RectangleF(x + 40, i, 60, 20)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(Rect))

            Rect = New RectangleF(x + 100, i, 100, 20)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(Rect))

            Rect = New RectangleF(x + 200, i, 490, 20)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(Rect))

            Rect = New RectangleF(x + 690, i, 130, 20)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(Rect))

            Rect = New RectangleF(x + 820, i, 130, 20)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(Rect))

            Rect = New RectangleF(x + 950, i, 50, 20)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(Rect))
        Next j

        'TOTAL
        sf.Alignment = StringAlignment.Near
        ' y+670 equals 170 + 25 × 20, directly below the last grid row; changing linesPerPage or
        ' the row height means moving this band and everything under it.
        Rect = New RectangleF(x, y + 670, 690, 30)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(Rect))
        Rect = New RectangleF(x, y + 675, 690, 25)
        e.Graphics.DrawString("De reportat pagini/TOTAL", fnt_LineItems, _
        Brushes.Black, Rect, sf)
        Rect = New RectangleF(x + 690, y + 670, 130, 30)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(Rect))
        Rect = New RectangleF(x + 820, y + 670, 130, 30)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(Rect))
        Rect = New RectangleF(x + 950, y + 670, 50, 30)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(Rect))

        'Semnaturi
        Rect = New RectangleF(x, y + 700, 1000, 40)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(Rect))
        Rect = New RectangleF(x + 100, y + 712, 100, 25)
        e.Graphics.DrawString("CASIER,", fnt_LineItems, _
        Brushes.Black, Rect, sf)
        Rect = New RectangleF(x + 600, y + 712, 300, 25)
        e.Graphics.DrawString("Compartiment financiar-contabil,", fnt_LineItems, _
        Brushes.Black, Rect, sf)

        'Printat cu ...
        sf.Alignment = StringAlignment.Far
        Rect = New RectangleF(x, y + 740, 1000, 10)
        e.Graphics.DrawString("Tipărit cu pelvoDor PRO", fnt_zi, _
        Brushes.Black, Rect, sf)
        sf.Alignment = StringAlignment.Near
        Rect = New RectangleF(x, y + 740, 1000, 10)
        e.Graphics.DrawString("14-4-7A", fnt_zi, Brushes.Black, Rect, sf)

        'header coloane
        'Afisare date in array
        Dim ArrayHeader() As String

        ' arr holds Objects, so it is copied into a String array for indexing. Its length is a
        ' multiple of 6 because GetCasa adds six strings per record plus twelve for the two
        ' summary rows, or leaves it empty on error.
        ArrayHeader = DirectCast(arr.ToArray(GetType(String)), String())
        Dim nArrayValHeader As Integer = CType(ArrayHeader.Length / 6, Integer)

        ' nArrayVal keeps its place between pages, so each page goes on from the next record.
        For j = 1 To Math.Min(linesPerPage + 1, nArrayValHeader - nArrayVal \ 6)
            ' j starts at 1, so the text for row j lands at y + 152 + j × 20, 2 units below the
            ' top of grid row j - 1 (for j = 1, 207 against 205).
            i = CType(y + j * 20 + 152, Integer)

            ' The six strings go, in order, to Nr. Crt. (the running number), Nr. act casă (the
            ' short document type), Nr. anexă (the document number), Explicaţii, Încasări and
            ' Plăţi; the Simbol cont column stays blank.
            sf.Alignment = StringAlignment.Center
            Rect = New RectangleF(x, i, 40, 20)
            e.Graphics.DrawString(ArrayHeader(nArrayVal), fnt_header, Brushes.Black, Rect, sf)
            nArrayVal += 1

            Rect = New RectangleF(x + 40, i, 60, 20)
            e.Graphics.DrawString(ArrayHeader(nArrayVal), fnt_header, Brushes.Black, Rect, sf)
            nArrayVal += 1

            ' Number and explanation text is left-aligned; the two amount columns go back to
            ' centred below.
            sf.Alignment = StringAlignment.Near
            Rect = New RectangleF(x + 100, i, 100, 20)
            e.Graphics.DrawString(ArrayHeader(nArrayVal), fnt_header, Brushes.Black, Rect, sf)
            nArrayVal += 1

            Rect = New RectangleF(x + 200, i, 490, 20)
            e.Graphics.DrawString(ArrayHeader(nArrayVal), fnt_header, Brushes.Black, Rect, sf)
            nArrayVal += 1

            sf.Alignment = StringAlignment.Center
            Rect = New RectangleF(x + 690, i, 130, 20)
            e.Graphics.DrawString(ArrayHeader(nArrayVal), fnt_header, Brushes.Black, Rect, sf)
            nArrayVal += 1

            Rect = New RectangleF(x + 820, i, 130, 20)
            e.Graphics.DrawString(ArrayHeader(nArrayVal), fnt_header, Brushes.Black, Rect, sf)
            nArrayVal += 1

        Next j

        ' The fonts and the StringFormat are created anew on each page, so they are disposed on
        ' each page too.
        fnt_Title.Dispose()
        fnt_Subtitle.Dispose()
        fnt_LineItems.Dispose()
        fnt_header.Dispose()
        fnt_zi.Dispose()
        sf.Dispose()

        pageCount += 1
        ' The last page ends the document. Resetting the counters lets
        ' the next preview refresh or print start from the top.
        If (pageCount < pageTotal) Then
            ' True makes the framework raise PrintPage again for the next page, with nArrayVal and
            ' the counters as this page left them.
            e.HasMorePages = True
        Else
            pageCount = 0
            pageTotal = 0
            nRecords = 1
            e.HasMorePages = False
        End If
    End Sub
#End Region


#Region "NotifyingFilter"
    Private Sub dtpData_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtpData.ValueChanged
        ' InvalidatePreview makes the control lay the document out again from the first page, and
        ' since pageTotal is 0 between runs, GetCasa reads the rows again for the new date.
        PrintPreviewControl1.InvalidatePreview()
        ' The new date may have fewer pages, so the preview goes back to its first page.
        ToolStripButton2_Click(sender, e)
    End Sub
#End Region

    ''' <summary>
    ''' Opening balance: all receipts minus all payments whose Data is strictly before the picker
    ''' value; ISNULL turns an empty set into 0. For example, 500 received and 200 paid earlier give
    ''' 300. On any error it shows a message and returns 0.
    ''' </summary>
    Private Function GetSoldInitial() As Double
        'create connection
        Dim strConnectString As String = My.Settings.pelvoDorConnectionString
        Dim cmd As New SqlCommand

        ' The wait cursor is set on this form and set back on both the success and the error path.
        Cursor = Cursors.WaitCursor
        Dim sqlConnection As New SqlConnection(strConnectString)
        Try
            sqlConnection.Open()
            cmd = sqlConnection.CreateCommand
            cmd.CommandText = "SELECT ISNULL(SUM(Incasari),0)-ISNULL(SUM(Plati),0) " & _
            "FROM Casa WHERE Data<@Data"
            cmd.Parameters.AddWithValue("@Data", dtpData.Value)
            Dim nDoc As Double = CDbl(cmd.ExecuteScalar)
            If nDoc <> 0 Then
                GetSoldInitial = CDbl(cmd.ExecuteScalar)
            Else
                GetSoldInitial = 0
            End If
            Cursor = Cursors.Arrow
        Catch exp As Exception
            GetSoldInitial = 0
            Cursor = Cursors.Arrow
            MsgBox("Eroare (GetSoldInitial)!" & vbNewLine & _
            "Sursă: " & exp.Source & vbNewLine & _
            "Mesaj: " & exp.Message, MsgBoxStyle.Exclamation Or MsgBoxStyle.OkOnly, "Eroare")
        Finally
            sqlConnection.Close()
            sqlConnection.Dispose()
            cmd.Dispose()
        End Try
    End Function

    ''' <summary>
    ''' The day's total payments, matched with Data equal to the picker value, so only rows stored
    ''' with exactly that value count; returns 0 and shows a message on error.
    ''' </summary>
    Private Function GetRulajZiPlati() As Double
        'create connection
        Dim strConnectString As String = My.Settings.pelvoDorConnectionString
        Dim cmd As New SqlCommand

        Cursor = Cursors.WaitCursor
        Dim sqlConnection As New SqlConnection(strConnectString)
        Try
            sqlConnection.Open()
            cmd = sqlConnection.CreateCommand
            cmd.CommandText = "SELECT ISNULL(SUM(Plati),0) FROM Casa WHERE Data=@Data"
            cmd.Parameters.AddWithValue("@Data", dtpData.Value)
            Dim nDoc As Double = CDbl(cmd.ExecuteScalar)
            If nDoc <> 0 Then
                GetRulajZiPlati = CDbl(cmd.ExecuteScalar)
            Else
                GetRulajZiPlati = 0
            End If
            Cursor = Cursors.Arrow
        Catch exp As Exception
            GetRulajZiPlati = 0
            Cursor = Cursors.Arrow
            MsgBox("Eroare (GetRulajZiPlati)!" & vbNewLine & _
            "Sursă: " & exp.Source & vbNewLine & _
            "Mesaj: " & exp.Message, MsgBoxStyle.Exclamation Or MsgBoxStyle.OkOnly, "Eroare")
        Finally
            sqlConnection.Close()
            sqlConnection.Dispose()
            cmd.Dispose()
        End Try
    End Function

    ''' <summary>
    ''' Same as the payments query but summing Incasari; GetCasa uses it for the TOTAL row and again
    ''' for SOLD FINAL.
    ''' </summary>
    Private Function GetRulajZiIncasari() As Double
        'create connection
        Dim strConnectString As String = My.Settings.pelvoDorConnectionString
        Dim cmd As New SqlCommand

        Cursor = Cursors.WaitCursor
        Dim sqlConnection As New SqlConnection(strConnectString)
        Try
            sqlConnection.Open()
            cmd = sqlConnection.CreateCommand
            cmd.CommandText = "SELECT ISNULL(SUM(Incasari),0) FROM Casa WHERE Data=@Data"
            cmd.Parameters.AddWithValue("@Data", dtpData.Value)
            Dim nDoc As Double = CDbl(cmd.ExecuteScalar)
            If nDoc <> 0 Then
                GetRulajZiIncasari = CDbl(cmd.ExecuteScalar)
            Else
                GetRulajZiIncasari = 0
            End If
            Cursor = Cursors.Arrow
        Catch exp As Exception
            GetRulajZiIncasari = 0
            Cursor = Cursors.Arrow
            MsgBox("Eroare (GetRulajZiIncasari)!" & vbNewLine & _
            "Sursă: " & exp.Source & vbNewLine & _
            "Mesaj: " & exp.Message, MsgBoxStyle.Exclamation Or MsgBoxStyle.OkOnly, "Eroare")
        Finally
            sqlConnection.Close()
            sqlConnection.Dispose()
            cmd.Dispose()
        End Try
    End Function

    ''' <summary>
    ''' Refills the list arr for the picker date: six strings per record, then a TOTAL row and a
    ''' SOLD FINAL row. PrintPage calls it once per run and reads the list page by page through
    ''' nArrayVal.
    ''' </summary>
    Private Sub GetCasa()
        'create connection
        Dim strConnectString As String = My.Settings.pelvoDorConnectionString
        Dim cmd As New SqlCommand

        ' This routine sets the cursor on frmMain, not on this form as the sum queries do.
        frmMain.Cursor = Cursors.WaitCursor
        Dim sqlConnection As New SqlConnection(strConnectString)
        Try
            sqlConnection.Open()
            cmd = sqlConnection.CreateCommand
            cmd.CommandText = "SELECT TipAct, NrAct, Explicatii, Incasari, Plati FROM Casa" _
                & " WHERE Data=@Data"
            cmd.Parameters.AddWithValue("@Data", dtpData.Value)
            Dim sqlReader As SqlDataReader = cmd.ExecuteReader()
            arr.Clear()
            ' Numbering starts at 1 on every call and is stored as text such as "1.".
            Dim nCount As Integer = 1
            While sqlReader.Read
                arr.Add(nCount.ToString & ".")
                Dim sTipAct As String = ""
                ' Known payment type names become short codes, for example "Bon fiscal" becomes
                ' "BF"; any other name is printed unchanged.
                Select Case sqlReader(0).ToString
                    Case "Numerar cu chitanţă"
                        sTipAct = "CH"
                    Case "Ordin de plată"
                        sTipAct = "OP"
                    Case "Cec"
                        sTipAct = "Cec"
                    Case "Compensare"
                        sTipAct = "COMP"
                    Case "Bilet la ordin"
                        sTipAct = "BO"
                    Case "Acreditiv"
                        sTipAct = "ACR"
                    Case "Cambie"
                        sTipAct = "CMB"
                    Case "Mandat poştal"
                        sTipAct = "MP"
                    Case "P.O.S."
                        sTipAct = "POS"
                    Case "Foaie de vărsământ"
                        sTipAct = "FV"
                    Case "Bon fiscal"
                        sTipAct = "BF"
                    Case Else
                        sTipAct = sqlReader(0).ToString
                End Select
                arr.Add(sTipAct)
                arr.Add(sqlReader(1).ToString)
                arr.Add(sqlReader(2).ToString)
                arr.Add(sqlReader(3).ToString)
                arr.Add(sqlReader(4).ToString)
                nCount += 1
            End While
            sqlReader.Close()
            'subtotal
            arr.Add("")
            arr.Add("")
            arr.Add("")
            arr.Add("TOTAL")
            ' Day totals go in the Încasări and Plăţi columns; each call opens its own connection
            ' and is called again for the closing balance below.
            arr.Add(GetRulajZiIncasari.ToString)
            arr.Add(GetRulajZiPlati.ToString)
            arr.Add("")
            arr.Add("")
            arr.Add("")
            arr.Add("SOLD FINAL")
            ' Closing balance = day receipts − day payments + opening balance; with opening 300,
            ' receipts 150 and payments 100 it is 350, printed in the Încasări column. Doubles
            ' turn into text with the current culture's format.
            arr.Add((GetRulajZiIncasari() - GetRulajZiPlati() + GetSoldInitial()).ToString)
            arr.Add("")

            frmMain.Cursor = Cursors.Arrow
        Catch exp As Exception
            ' No rows of an earlier date are left to print under the new one.
            arr.Clear()
            frmMain.Cursor = Cursors.Arrow
            MsgBox("Eroare (Get_PS_Factura): " & exp.Source & ": " & exp.Message, MsgBoxStyle.Exclamation, "Eroare SQL")
        Finally
            sqlConnection.Close()
            sqlConnection.Dispose()
            cmd.Dispose()
        End Try
    End Sub
End Class
