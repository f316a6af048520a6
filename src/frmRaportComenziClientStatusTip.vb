' Shows a print preview of rows read from the grid of the frmRaportComenziClientStatus form, and
' prints the same pages. PrintPage draws one page per call: a three-box header, a grey band of
' eight column headings, and a 31-slot grid. It fills the slots with consecutive grid rows and
' puts "Total:" in the first slot after the last row. The fields pageCount, pageTotal and
' linesPerPage carry state from one PrintPage call to the next. pageTotal = 0 marks the start of a
' run, and both BeginPrint and the final page set it back to 0. nNrOfPages is copied from
' pageTotal when PrintPage first runs, and the toolbar uses it to move
' PrintPreviewControl1.StartPage and DisplayPage together.
Imports System.Drawing.Printing
Imports System.Math

Public Class frmRaportComenziClientStatusTip

    ''' <summary>
    ''' Zero-based index of the page PrintPage is drawing, which is also the block of 31 grid rows
    ''' it reads; it goes up by one after each full page and returns to 0 at the end of a run and in
    ''' BeginPrint.
    ''' </summary>
    Dim pageCount As Integer
    ''' <summary>
    ''' Page count for the current run; 0 means no page of this run has been drawn yet, which makes
    ''' PrintPage recompute it from the grid's current row count.
    ''' </summary>
    Dim pageTotal As Integer
    ''' <summary>
    ''' Zero-based page shown in the preview, kept equal to PrintPreviewControl1.StartPage by the
    ''' navigation buttons; the status label shows it plus one.
    ''' </summary>
    Dim DisplayPage As Integer
    ''' <summary>
    ''' Copy of pageTotal taken when a run starts; unlike pageTotal it is not cleared at the end of
    ''' the run, so the next and last buttons can still be bounded by it; it is 0 until PrintPage
    ''' has run once.
    ''' </summary>
    Dim nNrOfPages As Integer
    ''' <summary>
    ''' Set to 30 in PrintPage; a page has linesPerPage + 1 = 31 row slots, slot 0 printed on its
    ''' own and slots 1 to 30 in the loop.
    ''' </summary>
    Dim linesPerPage As Integer
    ''' <summary>
    ''' The other form's grid, the source of every printed row; cells 0 to 7 of each row go to the
    ''' eight columns in heading order.
    ''' </summary>
    Dim dbGridView As DataGridView

    Private Sub frmRaportComenziClientStatusTip_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Disposes the form while it closes, releasing the preview and print components it owns.
        Me.Dispose()
    End Sub

    Private Sub frmRaportComenziClientStatusTip_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Reached through the default instance of frmRaportComenziClientStatus, so pages show that
        ' form's rows as they are when PrintPage reads them, not a copy made here.
        Me.dbGridView = frmRaportComenziClientStatus.DataGridView1
        ' The preview opens at factor 1, which matches the "Zoom: 100%" text set next.
        Me.PrintPreviewControl1.Zoom = 1
        Me.ToolStripStatusLabel3.Text = "Zoom: 100%"
        Me.ToolStripStatusLabel1.Text = "Pagina curentă: 1"
        ' DocumentName receives the page count at 31 rows per page and the totals slot, converted
        ' to text, for example 62 rows give "3".
        Me.PrintDocument1.DocumentName = CInt(Ceiling((Me.dbGridView.Rows.Count + 1) / 31))
    End Sub

    Private Sub frmRaportComenziClientStatusTip_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        ' Each of the three labels gets 205/640 of the form width; a width of 640 gives 205 each,
        ' and 960 gives 307.5, rounded to 308 when stored in the Integer width.
        Me.ToolStripStatusLabel1.Width = Me.Width * 205 / 640
        Me.ToolStripStatusLabel2.Width = Me.Width * 205 / 640
        Me.ToolStripStatusLabel3.Width = Me.Width * 205 / 640
    End Sub

    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        ' StartPage is zero-based while the label counts from one, so page 0 is shown as "1".
        Me.PrintPreviewControl1.StartPage = 0
        DisplayPage = 0
        Me.ToolStripStatusLabel1.Text = "Pagina curentă: 1"
    End Sub

    Private Sub ToolStripButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton3.Click
        ' On the first page nothing happens, so StartPage never goes below zero.
        If DisplayPage <> 0 Then
            DisplayPage -= 1
            Me.PrintPreviewControl1.StartPage = DisplayPage
            Me.ToolStripStatusLabel1.Text = "Pagina curentă: " & DisplayPage + 1
        End If
    End Sub

    Private Sub ToolStripButton4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton4.Click
        ' Stops at the last page; while nNrOfPages is still 0, the test 0 < -1 fails and the
        ' button does nothing.
        If DisplayPage < nNrOfPages - 1 Then
            DisplayPage += 1
            Me.PrintPreviewControl1.StartPage = DisplayPage
            Me.ToolStripStatusLabel1.Text = "Pagina curentă: " & DisplayPage + 1
        End If
    End Sub

    Private Sub ToolStripButton5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton5.Click
        ' With nNrOfPages still 0, before the preview has rendered once, this stays on the first
        ' page.
        Me.PrintPreviewControl1.StartPage = Math.Max(nNrOfPages - 1, 0)
        ' DisplayPage follows StartPage so that the previous and next buttons continue from the
        ' last page.
        DisplayPage = Math.Max(nNrOfPages - 1, 0)
        Me.ToolStripStatusLabel1.Text = "Pagina curentă: " & DisplayPage + 1
    End Sub

    Private Sub LătimeaPaginiiToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LătimeaPaginiiToolStripMenuItem.Click
        ' AutoZoom fits the page to the control, so the label shows "Auto" rather than a
        ' percentage.
        Me.PrintPreviewControl1.AutoZoom = True
        Me.ToolStripStatusLabel3.Text = "Zoom: Auto"
    End Sub

    Private Sub ToolStripMenuItem6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem6.Click
        ' Zoom is a scale factor where 1 means 100%; each zoom item sets one factor and the
        ' matching label text.
        Me.PrintPreviewControl1.Zoom = 4
        Me.ToolStripStatusLabel3.Text = "Zoom: 400%"
    End Sub

    Private Sub ToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem2.Click
        Me.PrintPreviewControl1.Zoom = 2
        Me.ToolStripStatusLabel3.Text = "Zoom: 200%"
    End Sub

    Private Sub ToolStripMenuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem3.Click
        Me.PrintPreviewControl1.Zoom = 1
        Me.ToolStripStatusLabel3.Text = "Zoom: 100%"
    End Sub

    Private Sub ToolStripMenuItem4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem4.Click
        Me.PrintPreviewControl1.Zoom = 0.5
        Me.ToolStripStatusLabel3.Text = "Zoom: 50%"
    End Sub

    Private Sub ToolStripMenuItem5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem5.Click
        Me.PrintPreviewControl1.Zoom = 0.25
        Me.ToolStripStatusLabel3.Text = "Zoom: 25%"
    End Sub

    Private Sub ToolStripButton6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton6.Click
        ' Opens the given topic of the compiled help file, with this form as its parent.
        Help.ShowHelp(Me, "ixmeLia.chm", HelpNavigator.Topic, "Prezentare.htm")
    End Sub

    Private Sub ToolStripButton7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton7.Click
        ' Closing raises FormClosing, which disposes the form.
        Me.Close()
    End Sub

    ''' <summary>
    ''' Called once per page until HasMorePages is left False; slot k of a page holds grid row
    ''' pageCount * 31 + k, drawn at y = _MarginTop + (k + 3) * LineHeight.
    ''' </summary>
    Private Sub PrintDocument1_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument1.PrintPage
        ' All positions are in the page's drawing units; the header boxes (275 + 275 + 200) and
        ' the eight columns (90 + 80 + 80 + 90 + 140 + 90 + 90 + 90) are both 750 wide.
        Dim _MarginLeft As Single = 35
        Dim _MarginTop As Single = 35
        Dim stringForPage As String = ""
        Dim yPos As Int32
        ' Slot index on the page; it starts at 1 because slot 0 is printed before the row loop,
        ' and the first total test uses this starting value.
        Dim i As Integer = 1
        ' The five fonts and the StringFormat are created for each page and disposed in the
        ' Finally block.
        Dim printFont As New Font("Arial", 12, FontStyle.Bold, GraphicsUnit.Point)
        Dim printFontMic As New Font("Arial", 11, FontStyle.Bold, GraphicsUnit.Point)
        Dim printFontCautare As New Font("Arial", 10, FontStyle.Regular, GraphicsUnit.Point)
        Dim printFontDetaliu As New Font("Arial", 9, FontStyle.Regular, GraphicsUnit.Point)
        Dim printFontBold As New Font("Arial", 9, FontStyle.Bold, GraphicsUnit.Point)

        ' pageTotal is 0 only on the first page of a run, so linesPerPage and the page count are
        ' set from the current row count once per run.
        If Me.pageTotal = 0 Then
            Me.linesPerPage = 30
            ' Pages are counted at linesPerPage + 1 = 31 rows each, and the total takes the slot
            ' after the last row, for example 65 rows give Ceiling(66 / 31) = 3 pages.
            Me.pageTotal = Ceiling((Me.dbGridView.Rows.Count + 1) / (Me.linesPerPage + 1))
            ' Kept for the navigation buttons, because pageTotal is cleared once the run ends.
            Me.nNrOfPages = Me.pageTotal
            Me.ToolStripStatusLabel2.Text = "Număr de pagini: " & Me.pageTotal
        End If

        ' Each header band and row slot is 30 tall; the title boxes take two bands and the
        ' headings one, so slot 0 starts at 35 + 3 * 30 = 125.
        Const LineHeight As Integer = 30

        '//title box : text printed in the center of a rectangle
        Dim rectTitleBox As New RectangleF(_MarginLeft, _MarginTop, 275, LineHeight * 2)
        ' One format is shared by all text: centred horizontally, not clipped to its box, with "&"
        ' printed as is because HotkeyPrefix is None.
        Dim format As New StringFormat(StringFormatFlags.NoClip)
        ' The Finally block disposes the fonts and format on every exit, including the Exit Sub
        ' inside the row loop and any exception.
        Try
        Dim AppSetts As New AppSettings(AppSettings.Config.PrivateFile)
        Dim frmText As String
        format.Alignment = StringAlignment.Center
        format.HotkeyPrefix = System.Drawing.Text.HotkeyPrefix.None

        ' In demo mode the name comes from InfoFirma with " DEMO" appended; otherwise it is the
        ' stored General.sDenumireFirma.
        If General.bDemoVersion Then
            frmText = InfoFirma.Get_InfoFirma("Denumire") & " " & "DEMO"
        Else
            frmText = General.sDenumireFirma
        End If

        e.Graphics.DrawString(frmText, _
                              printFontMic, _
                              Brushes.Black, _
                              rectTitleBox, _
                              format)

        '//draws the Rectangle for the box
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rectTitleBox))

        '//title box : text printed in the center of a rectangle
        rectTitleBox = New RectangleF(_MarginLeft + 275, _MarginTop, 275, LineHeight * 2)
        ' The grey fill comes before the border so that the border stays visible, and the title is
        ' drawn after both so that the fill does not cover it.
        e.Graphics.FillRectangle(Brushes.LightGray, Rectangle.Truncate(rectTitleBox))
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rectTitleBox))

        ' The text box is moved down 5 and made 5 shorter, which lowers the title inside the grey
        ' box.
        rectTitleBox = New RectangleF(_MarginLeft + 275, _MarginTop + 5, 275, LineHeight * 2 - 5)
        ' The report title is the caption of the report form.
        e.Graphics.DrawString(frmRaportComenziClientStatus.Text _
                              , printFont _
                              , Brushes.Black _
                              , rectTitleBox _
                              , format)

        '//Historia box
        rectTitleBox = New RectangleF(_MarginLeft + 275 * 2, _MarginTop, 200, LineHeight * 2)
        ' Only an outline is drawn for the right box; the page counter is written inside it, 25
        ' below its top.
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rectTitleBox))

        '//counter for pages
        rectTitleBox = New RectangleF(_MarginLeft + 275 * 2, _MarginTop + 25, 200, 20)
        ' In VB "&" binds looser than "+", so this prints pageCount + 1; the second page of three
        ' reads "Pagina 2 din 3".
        e.Graphics.DrawString("Pagina " & Me.pageCount + 1 & " din " & Me.pageTotal _
        , printFontCautare _
        , Brushes.Black _
        , rectTitleBox _
        , format)

        '//line
        rectTitleBox = New RectangleF(_MarginLeft, _MarginTop + LineHeight * 2, 275 + 275 + 200, LineHeight)
        ' The grey band starts at y = 35 + 60 = 95, and the column heading cells are outlined and
        ' labelled on top of it.
        e.Graphics.FillRectangle(Brushes.LightGray, Rectangle.Truncate(rectTitleBox))
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rectTitleBox))

        '//Titlurile de coloana pentru detaliul Facturii
        rectTitleBox = New RectangleF(_MarginLeft, _MarginTop + 2 * LineHeight, 90, LineHeight)
        ' Columns start at offsets 0, 90, 170, 250, 340, 480, 570 and 660 with widths 90, 80, 80,
        ' 90, 140, 90, 90 and 90; the empty grid and the data cells use the same numbers, so a
        ' width must be changed in all three places.
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rectTitleBox))
        e.Graphics.DrawString("Status" _
                    , printFontCautare _
                    , Brushes.Black _
                    , rectTitleBox _
                    , format)

        rectTitleBox = New RectangleF(_MarginLeft + 90, _MarginTop + 2 * LineHeight, 80, LineHeight)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rectTitleBox))
        e.Graphics.DrawString("Număr" _
                    , printFontCautare _
                    , Brushes.Black _
                    , rectTitleBox _
                    , format)

        rectTitleBox = New RectangleF(_MarginLeft + 170, _MarginTop + 2 * LineHeight, 80, LineHeight)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rectTitleBox))
        e.Graphics.DrawString("Data" _
                    , printFontCautare _
                    , Brushes.Black _
                    , rectTitleBox _
                    , format)

        rectTitleBox = New RectangleF(_MarginLeft + 250, _MarginTop + 2 * LineHeight, 90, LineHeight)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rectTitleBox))
        ' Longer headings wrap inside the 90-wide cell, and NoClip lets any extra height show past
        ' the 30-high box.
        e.Graphics.DrawString("Termen de livrare" _
                    , printFontCautare _
                    , Brushes.Black _
                    , rectTitleBox _
                    , format)

        rectTitleBox = New RectangleF(_MarginLeft + 340, _MarginTop + 2 * LineHeight, 140, LineHeight)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rectTitleBox))
        e.Graphics.DrawString("Cumpărător" _
                    , printFontCautare _
                    , Brushes.Black _
                    , rectTitleBox _
                    , format)

        rectTitleBox = New RectangleF(_MarginLeft + 480, _MarginTop + 2 * LineHeight, 90, LineHeight)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rectTitleBox))
        e.Graphics.DrawString("Nr. ordine Reg. Com." _
                    , printFontCautare _
                    , Brushes.Black _
                    , rectTitleBox _
                    , format)

        rectTitleBox = New RectangleF(_MarginLeft + 570, _MarginTop + 2 * LineHeight, 90, LineHeight)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rectTitleBox))
        e.Graphics.DrawString("CIF / CNP" _
                    , printFontCautare _
                    , Brushes.Black _
                    , rectTitleBox _
                    , format)

        rectTitleBox = New RectangleF(_MarginLeft + 660, _MarginTop + 2 * LineHeight, 90, LineHeight)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rectTitleBox))
        e.Graphics.DrawString("Total" _
                    , printFontCautare _
                    , Brushes.Black _
                    , rectTitleBox _
                    , format)

        'DESENARE DETALII
        Dim k As Integer
        Dim i1 As Integer
        ' k runs from 0 to linesPerPage inclusive, so every page, the last one included, gets 31
        ' outlined slots whether or not data fills them; slot 0 is at 125 and slot 30 at 1025.
        For k = 0 To Me.linesPerPage
            i1 = CInt(_MarginTop + k * LineHeight + 3 * LineHeight)
            ' An outline spanning all eight columns is drawn first, then each cell's own outline.
            rectTitleBox = New RectangleF(_MarginLeft, i1, 90 + 80 + 80 + 90 + 140 + 90 + 90 + 90, LineHeight)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rectTitleBox))

            rectTitleBox = New RectangleF(_MarginLeft, i1, 90, LineHeight)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rectTitleBox))

            rectTitleBox = New RectangleF(_MarginLeft + 90, i1, 80, LineHeight)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rectTitleBox))

            rectTitleBox = New RectangleF(_MarginLeft + 170, i1, 80, LineHeight)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rectTitleBox))

            rectTitleBox = New RectangleF(_MarginLeft + 250, i1, 90, LineHeight)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rectTitleBox))

            rectTitleBox = New RectangleF(_MarginLeft + 340, i1, 140, LineHeight)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rectTitleBox))

            rectTitleBox = New RectangleF(_MarginLeft + 480, i1, 90, LineHeight)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rectTitleBox))

            rectTitleBox = New RectangleF(_MarginLeft + 570, i1, 90, LineHeight)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rectTitleBox))

            rectTitleBox = New RectangleF(_MarginLeft + 660, i1, 90, LineHeight)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rectTitleBox))
        Next

        'DESENARE DATE DE IN GRID
        If Me.pageCount * (Me.linesPerPage + 1) + i = Me.dbGridView.Rows.Count + 1 Then
            '******************************
            'aici verific daca mai print alta pagina, sau sa ma opresc aici
            'si le setez totalurile de facut si paginile pe 0
            'si printez totalul general in ultimul rind
            '******************************

            'printez rindul ce contine totalurile
            yPos = _MarginTop + 3 * LineHeight
            ' This branch runs when the first slot's row index, pageCount * 31, equals the row
            ' count, meaning no data rows are left. With 31 rows, pageTotal is Ceiling(32 / 31) =
            ' 2: page 0 holds rows 0 to 30 and page 1 holds only the total. An empty grid also
            ' takes this path on page 0, since 0 + 1 = 0 + 1.
            rectTitleBox = New RectangleF(_MarginLeft + 570, yPos, 90, LineHeight)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rectTitleBox))
            e.Graphics.DrawString("Total:" _
                    , printFontBold _
                    , Brushes.Black _
                    , rectTitleBox _
                    , format)

            rectTitleBox = New RectangleF(_MarginLeft + 660, yPos, 90, LineHeight)
            ' The total is the text of the report form's second status label, printed as it stands
            ' rather than summed from the rows here.
            e.Graphics.DrawString(frmRaportComenziClientStatus.ToolStripStatusLabel2.Text _
                    , printFontBold _
                    , Brushes.Black _
                    , rectTitleBox _
                    , format)

            '**************************************************
            'pun paginile si rindul pe 0
            Me.pageCount = 0
            ' Clearing pageTotal and pageCount makes the next run, preview or print, start at page
            ' 0 and recount its pages.
            Me.pageTotal = 0
            i = 1

            ' Leaving HasMorePages False ends the run with this page.
            e.HasMorePages = False

            '**************************************************

        Else
            '#######################################
            'aici incep prima data cu  first page, apoi case second page
            '#######################################
            'DESENARE DATE DE IN GRID

            yPos = _MarginTop + 3 * LineHeight
            ' Slot 0 always holds a data row in this branch, because the test above has already
            ' ruled out the case where no rows remain.
            rectTitleBox = New RectangleF(_MarginLeft, yPos, 90, LineHeight)

            ' Each cell's Value is turned into text with ToString; cells 0 to 7 go to the columns
            ' in heading order.
            stringForPage = Me.dbGridView.Rows(Me.pageCount * (Me.linesPerPage + 1)).Cells(0).Value.ToString
            e.Graphics.DrawString(stringForPage _
                    , printFontDetaliu _
                    , Brushes.Black _
                    , rectTitleBox _
                    , format)

            rectTitleBox = New RectangleF(_MarginLeft + 90, yPos, 80, LineHeight)

            stringForPage = Me.dbGridView.Rows(Me.pageCount * (Me.linesPerPage + 1)).Cells(1).Value.ToString
            e.Graphics.DrawString(stringForPage _
                    , printFontDetaliu _
                    , Brushes.Black _
                    , rectTitleBox _
                    , format)

            rectTitleBox = New RectangleF(_MarginLeft + 170, yPos, 80, LineHeight)

            stringForPage = Me.dbGridView.Rows(Me.pageCount * (Me.linesPerPage + 1)).Cells(2).Value.ToString
            e.Graphics.DrawString(stringForPage _
                    , printFontDetaliu _
                    , Brushes.Black _
                    , rectTitleBox _
                    , format)

            rectTitleBox = New RectangleF(_MarginLeft + 250, yPos, 90, LineHeight)

            stringForPage = Me.dbGridView.Rows(Me.pageCount * (Me.linesPerPage + 1)).Cells(3).Value.ToString
            e.Graphics.DrawString(stringForPage _
                    , printFontDetaliu _
                    , Brushes.Black _
                    , rectTitleBox _
                    , format)

            rectTitleBox = New RectangleF(_MarginLeft + 340, yPos, 140, LineHeight)

            stringForPage = Me.dbGridView.Rows(Me.pageCount * (Me.linesPerPage + 1)).Cells(4).Value.ToString

            e.Graphics.DrawString(stringForPage _
                    , printFontDetaliu _
                    , Brushes.Black _
                    , rectTitleBox _
                    , format)

            rectTitleBox = New RectangleF(_MarginLeft + 480, yPos, 90, LineHeight)

            stringForPage = Me.dbGridView.Rows(Me.pageCount * (Me.linesPerPage + 1)).Cells(5).Value.ToString
            e.Graphics.DrawString(stringForPage _
                    , printFontDetaliu _
                    , Brushes.Black _
                    , rectTitleBox _
                    , format)

            rectTitleBox = New RectangleF(_MarginLeft + 570, yPos, 90, LineHeight)

            stringForPage = Me.dbGridView.Rows(Me.pageCount * (Me.linesPerPage + 1)).Cells(6).Value.ToString
            e.Graphics.DrawString(stringForPage _
                    , printFontDetaliu _
                    , Brushes.Black _
                    , rectTitleBox _
                    , format)

            rectTitleBox = New RectangleF(_MarginLeft + 660, yPos, 90, LineHeight)

            stringForPage = Me.dbGridView.Rows(Me.pageCount * (Me.linesPerPage + 1)).Cells(7).Value.ToString
            e.Graphics.DrawString(stringForPage _
                    , printFontDetaliu _
                    , Brushes.Black _
                    , rectTitleBox _
                    , format)
            ' Fills slots 1 to 30, or stops at the first slot with no row left.
            Do Until i > Me.linesPerPage
                ' Row pageCount * 31 + i would be past the last index (Count - 1), so slot i takes
                ' the total. With 40 rows, page 1 holds rows 31 to 39 in slots 0 to 8, and at i =
                ' 9 the sum is 31 + 9 = 40, so the total goes in slot 9.
                If Me.pageCount * (Me.linesPerPage + 1) + i = Me.dbGridView.Rows.Count Then
                    '******************************
                    'aici verific daca mai print alta pagina, sau sa ma opresc aici
                    'si le setez totalurile de facut si paginile pe 0
                    'si printez totalul general in ultimul rind
                    '******************************

                    'printez rindul ce contine totalurile
                    yPos = _MarginTop + (i) * LineHeight + 3 * LineHeight
                    ' The total sits in the slot right after the last row, in the last two
                    ' columns.
                    rectTitleBox = New RectangleF(_MarginLeft + 570, yPos, 90, LineHeight)
                    e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(rectTitleBox))
                    e.Graphics.DrawString("Total:" _
                            , printFontBold _
                            , Brushes.Black _
                            , rectTitleBox _
                            , format)

                    rectTitleBox = New RectangleF(_MarginLeft + 660, yPos, 90, LineHeight)
                    e.Graphics.DrawString(frmRaportComenziClientStatus.ToolStripStatusLabel2.Text _
                            , printFontBold _
                            , Brushes.Black _
                            , rectTitleBox _
                            , format)

                    '**************************************************
                    'pun paginile si rindul pe 0
                    Me.pageCount = 0
                    ' Same reset as in the first branch, so the next run starts from page 0.
                    Me.pageTotal = 0
                    i = 1

                    e.HasMorePages = False
                    ' Exit Sub skips the pageCount step below; the Finally block still disposes
                    ' the fonts.
                    Exit Sub

                    '**************************************************
                Else
                    'DESENARE DATE DE IN GRID

                    yPos = _MarginTop + (i) * LineHeight + 3 * LineHeight
                    rectTitleBox = New RectangleF(_MarginLeft, yPos, 90, LineHeight)

                    ' Slot i on page pageCount shows grid row pageCount * 31 + i.
                    stringForPage = Me.dbGridView.Rows(Me.pageCount * (Me.linesPerPage + 1) + i).Cells(0).Value.ToString
                    e.Graphics.DrawString(stringForPage _
                            , printFontDetaliu _
                            , Brushes.Black _
                            , rectTitleBox _
                            , format)

                    rectTitleBox = New RectangleF(_MarginLeft + 90, yPos, 80, LineHeight)

                    stringForPage = Me.dbGridView.Rows(Me.pageCount * (Me.linesPerPage + 1) + i).Cells(1).Value.ToString
                    e.Graphics.DrawString(stringForPage _
                            , printFontDetaliu _
                            , Brushes.Black _
                            , rectTitleBox _
                            , format)

                    rectTitleBox = New RectangleF(_MarginLeft + 170, yPos, 80, LineHeight)

                    stringForPage = Me.dbGridView.Rows(Me.pageCount * (Me.linesPerPage + 1) + i).Cells(2).Value.ToString
                    e.Graphics.DrawString(stringForPage _
                            , printFontDetaliu _
                            , Brushes.Black _
                            , rectTitleBox _
                            , format)

                    rectTitleBox = New RectangleF(_MarginLeft + 250, yPos, 90, LineHeight)

                    stringForPage = Me.dbGridView.Rows(Me.pageCount * (Me.linesPerPage + 1) + i).Cells(3).Value.ToString
                    e.Graphics.DrawString(stringForPage _
                            , printFontDetaliu _
                            , Brushes.Black _
                            , rectTitleBox _
                            , format)

                    rectTitleBox = New RectangleF(_MarginLeft + 340, yPos, 140, LineHeight)

                    stringForPage = Me.dbGridView.Rows(Me.pageCount * (Me.linesPerPage + 1) + i).Cells(4).Value.ToString

                    e.Graphics.DrawString(stringForPage _
                            , printFontDetaliu _
                            , Brushes.Black _
                            , rectTitleBox _
                            , format)

                    rectTitleBox = New RectangleF(_MarginLeft + 480, yPos, 90, LineHeight)

                    stringForPage = Me.dbGridView.Rows(Me.pageCount * (Me.linesPerPage + 1) + i).Cells(5).Value.ToString
                    e.Graphics.DrawString(stringForPage _
                            , printFontDetaliu _
                            , Brushes.Black _
                            , rectTitleBox _
                            , format)

                    rectTitleBox = New RectangleF(_MarginLeft + 570, yPos, 90, LineHeight)

                    stringForPage = Me.dbGridView.Rows(Me.pageCount * (Me.linesPerPage + 1) + i).Cells(6).Value.ToString
                    e.Graphics.DrawString(stringForPage _
                            , printFontDetaliu _
                            , Brushes.Black _
                            , rectTitleBox _
                            , format)

                    rectTitleBox = New RectangleF(_MarginLeft + 660, yPos, 90, LineHeight)

                    stringForPage = Me.dbGridView.Rows(Me.pageCount * (Me.linesPerPage + 1) + i).Cells(7).Value.ToString
                    e.Graphics.DrawString(stringForPage _
                            , printFontDetaliu _
                            , Brushes.Black _
                            , rectTitleBox _
                            , format)

                    '######################################
                    'End print row
                    '######################################
                End If
                i += 1
            Loop
            ' Reached only when all 31 slots hold data; with 40 rows, page 0 ends here with
            ' pageCount = 1, which is below pageTotal = 2.
            Me.pageCount += 1
            ' pageTotal counts the slot needed for the total, so a page that is exactly full of
            ' data still has a following page to carry the total.
            If Me.pageCount < Me.pageTotal Then
                e.HasMorePages = True
            Else
                Me.pageCount = 0
                Me.pageTotal = 0
                i = 1
                e.HasMorePages = False
            End If
        End If
        Finally
            ' Runs on every exit from the Try, so the per-page fonts and format do not pile up
            ' over a long run.
            format.Dispose()
            printFont.Dispose()
            printFontMic.Dispose()
            printFontCautare.Dispose()
            printFontDetaliu.Dispose()
            printFontBold.Dispose()
        End Try
    End Sub

    Private Sub PrintDocument1_BeginPrint(ByVal sender As System.Object, ByVal e As System.Drawing.Printing.PrintEventArgs) Handles PrintDocument1.BeginPrint
        ' Every run, preview or print, starts at page 0 with pageTotal recomputed, even when an
        ' earlier run stopped before reaching its last page.
        pageCount = 0
        pageTotal = 0
    End Sub

    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        ' The dialog offers only the printer choice and the whole document: no print to file, no
        ' selection and no page range.
        Me.PrintDialog1.AllowPrintToFile = False
        Me.PrintDialog1.AllowSelection = False
        Me.PrintDialog1.AllowSomePages = False
        Me.PrintDialog1.Document = Me.PrintDocument1
        If Me.PrintDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
            ' The chosen printer's settings are copied into the document, so Print uses them
            ' rather than the settings the preview used.
            Me.PrintDocument1.PrinterSettings = Me.PrintDialog1.PrinterSettings
            ' Printing reruns PrintPage from the reset counters, so it prints the same pages as
            ' the preview.
            ' previzualizarea (in Mono) lasa documentul legat de controlerul ei; tiparirea trebuie sa mearga la imprimanta
            Me.PrintDocument1.PrintController = New ControlerTiparire()
            Me.PrintDocument1.Print()
        End If
    End Sub

End Class
