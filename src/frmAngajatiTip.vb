' Shows the employee list from frmAngajati's grid as a landscape print preview, lets the user page
' through it and zoom it, and prints it. PrintDocument1_PrintPage draws one page per call: a title
' block, two header rows and a fixed grid of 11 row boxes, which it fills from the grid starting
' at row pageCount * 11. pageCount and pageTotal are form fields shared across those calls. They
' go back to 0 once the last page is drawn, so the next preview render or print starts again from
' the first row. The navigation buttons move DisplayPage and the preview's StartPage within
' nNrOfPages, which only the page handler sets.
Imports System.Drawing.Printing
Public Class frmAngajatiTip
    ''' <summary>
    ''' pageCount is the zero-based page being drawn and pageTotal the page total of the current
    ''' render, where 0 means it is not yet computed. DisplayPage is the page shown in the preview
    ''' and nNrOfPages the last computed total, kept for navigation. linesPerPage is the highest row
    ''' offset on a page, so a page holds linesPerPage + 1 rows.
    ''' </summary>
    Dim pageCount, pageTotal, DisplayPage, nNrOfPages, linesPerPage As Integer 'variable to track book pages
    ''' <summary>
    ''' Refers to the grid on frmAngajati itself, so every page reads rows and cells from it at the
    ''' moment the page is drawn.
    ''' </summary>
    Dim dbGridView As DataGridView
    Private Sub frmAngajatiTip_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Releases the form, including its print document and preview control, as it closes,
        ' whether through the close button or the window frame.
        Me.Dispose()

    End Sub

    Private Sub frmAngajatiTip_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        dbGridView = frmAngajati.DataGridView1 'since I used the report generator to populate dbGridview, I con set it to another datagridview
        PrintPreviewControl1.Zoom = 1.0 'set zoom to 100%
        ToolStripStatusLabel3.Text = "Zoom: 100%" 'display zoom settings in statusStrip
        ToolStripStatusLabel1.Text = "Pagina curentă: 1" 'display page number in statusStrip
        ' The table is 1000 units wide starting at x = 35, so it needs the landscape orientation.
        PrintDocument1.DefaultPageSettings.Landscape = True 'set landscape print mode
        ' The document name becomes a page count at 11 rows a page, so 25 rows gives "3".
        PrintDocument1.DocumentName = CInt(Math.Ceiling(dbGridView.Rows.Count / 11)) 'calculates print pages

    End Sub

    Private Sub frmAngajatiTip_Resize(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Resize
        ' Each of the three status labels gets 205/640 of the form width, so a 640-wide form gives
        ' three 205-wide labels. At 1000 wide, CInt rounds 320.3 to 320.
        ToolStripStatusLabel1.Width = CInt(Me.Width * 205 / 640)
        ToolStripStatusLabel2.Width = CInt(Me.Width * 205 / 640)
        ToolStripStatusLabel3.Width = CInt(Me.Width * 205 / 640)
    End Sub

    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        ' Only whole-document printing is offered, because PrintPage always starts from the first
        ' row and has no page-range handling.
        PrintDialog1.AllowPrintToFile = False
        PrintDialog1.AllowSelection = False
        PrintDialog1.AllowSomePages = False
        PrintDialog1.Document = PrintDocument1
        ' A cancelled dialog prints nothing and leaves the preview as it was.
        If PrintDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
            PrintDocument1.PrinterSettings = PrintDialog1.PrinterSettings
            ' Landscape is set again after the dialog's printer settings are taken, so the
            ' printout keeps the layout the preview used.
            PrintDocument1.DefaultPageSettings.Landscape = True
            ' Printing reuses pageCount and pageTotal. It relies on the last render having reset
            ' both to 0.
            ' Mono's preview control leaves its own controller on the document, so printing goes
            ' through the program's standard one and the document is handed back to the preview.
            PrintDocument1.PrintController = New ControlerTiparire
            PrintDocument1.Print()
            PrintPreviewControl1.Document = PrintDocument1
        End If
    End Sub

    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        ' Jumps to the first page and resets the counter that the previous and next buttons step
        ' from.
        PrintPreviewControl1.StartPage = 0
        DisplayPage = 0
        ToolStripStatusLabel1.Text = "Pagina curentă: 1"
    End Sub

    Private Sub ToolStripButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton3.Click
        ' Stops at page 0, so the first page is the lower bound.
        If DisplayPage <> 0 Then
            DisplayPage -= 1
            PrintPreviewControl1.StartPage = DisplayPage
            ToolStripStatusLabel1.Text = "Pagina curentă: " & DisplayPage + 1 'display page number in statusStrip

        End If
    End Sub

    Private Sub ToolStripButton4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton4.Click
        ' Bounded by nNrOfPages - 1. With 3 pages, DisplayPage stops at 2 and the label reads
        ' "Pagina curentă: 3". Before any render nNrOfPages is 0, the test 0 < -1 fails, and
        ' nothing moves.
        If DisplayPage < (nNrOfPages - 1) Then
            DisplayPage += 1
            PrintPreviewControl1.StartPage = DisplayPage
            ToolStripStatusLabel1.Text = "Pagina curentă: " & DisplayPage + 1 'display page number in statusStrip

        End If
    End Sub

    Private Sub ToolStripButton5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton5.Click
        ' Does nothing until a render has set nNrOfPages.
        If nNrOfPages > 0 Then
            PrintPreviewControl1.StartPage = (nNrOfPages - 1)
            DisplayPage = nNrOfPages - 1
            ToolStripStatusLabel1.Text = "Pagina curentă: " & DisplayPage + 1 'display page number in statusStrip
        End If

    End Sub

    Private Sub LătimeaPaginiiToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LătimeaPaginiiToolStripMenuItem.Click
        ' AutoZoom fits the page to the control's size, so the status label shows Auto instead of
        ' a percentage.
        PrintPreviewControl1.AutoZoom = True
        ToolStripStatusLabel3.Text = "Zoom: Auto"
    End Sub

    Private Sub ToolStripMenuItem6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem6.Click
        ' Setting Zoom switches AutoZoom off again, so the fixed zoom items also leave the
        ' fit-to-width mode.
        PrintPreviewControl1.Zoom = 4.0
        ToolStripStatusLabel3.Text = "Zoom: 400%"
    End Sub

    Private Sub ToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem2.Click
        PrintPreviewControl1.Zoom = 2.0
        ToolStripStatusLabel3.Text = "Zoom: 200%"

    End Sub

    Private Sub ToolStripMenuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem3.Click
        PrintPreviewControl1.Zoom = 1.0
        ToolStripStatusLabel3.Text = "Zoom: 100%"

    End Sub

    Private Sub ToolStripMenuItem4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem4.Click
        PrintPreviewControl1.Zoom = 0.5#
        ToolStripStatusLabel3.Text = "Zoom: 50%"

    End Sub

    Private Sub ToolStripMenuItem5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem5.Click
        PrintPreviewControl1.Zoom = 0.25#
        ToolStripStatusLabel3.Text = "Zoom: 25%"

    End Sub

    Private Sub ToolStripButton6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton6.Click
        ' Opens the application's help file at its overview topic, with this form as the owner.
        Help.ShowHelp(Me, "ixmeLia.chm", HelpNavigator.Topic, "Prezentare.htm") 'open application help in topic Prezentare

    End Sub

    Private Sub ToolStripButton7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton7.Click
        ' Closing raises FormClosing, which disposes the form.
        Me.Close()
    End Sub

    ''' <summary>
    ''' Called once per page by the print system for both the preview and the printer. The fields
    ''' pageCount and pageTotal carry the position between calls, and e.HasMorePages tells the
    ''' caller whether to call again.
    ''' </summary>
    Private Sub PrintDocument1_PrintPage(ByVal sender As System.Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument1.PrintPage
        Dim yPos1, xPos1 As Single, yPos, i, j As Integer 'internal variables used in positioning text
        Dim strTEXT As String = "" 'variable used to transfer data from DataGrid to the report
        Dim cCount As Integer = 1 'variable to track line numbers
        ' The fonts are created on every page and released in the Finally block, so nothing is
        ' kept between pages.
        Dim font1 As Font = New Font("Arial", 14, FontStyle.Bold, GraphicsUnit.Point) 'defining title font
        Dim font2 As Font = New Font("Arial", 11, FontStyle.Bold, GraphicsUnit.Point) 'defining font
        Dim font3 As Font = New Font("Arial", 10, FontStyle.Regular, GraphicsUnit.Point) 'defining font
        Dim font4 As Font = New Font("Arial", 9, FontStyle.Regular, GraphicsUnit.Point) 'defining font

        ' Every box and text position is an offset from this 35,35 top-left corner.
        yPos1 = 35 'setting printer margins
        xPos1 = 35 'setting printer margins
        'define the variables used to calculate print pages
        If pageTotal = 0 Then
            linesPerPage = 10
            pageTotal = CInt(Math.Ceiling(CDbl(dbGridView.Rows.Count) / CDbl(linesPerPage + 1)))
            nNrOfPages = pageTotal
            ToolStripStatusLabel2.Text = "Număr de pagini: " & pageTotal
        End If

        ' The top band is made of three boxes side by side: company 275, title 525 and page number
        ' 200, for 1000 in all.
        Dim r1 As New RectangleF(xPos1, yPos1, 275, 40) 'define rectangle for company name field

        ' NoClip lets text longer than its box run past the border instead of being cut off.
        Dim strFormat As New StringFormat(StringFormatFlags.NoClip) 'define stringFormat to center data in rectangles
        Try
        Dim CRegObj As New AppSettings(AppSettings.Config.PrivateFile)
        strFormat.Alignment = StringAlignment.Center 'align center
        ' HotkeyPrefix.None prints an '&' in names literally instead of treating it as an
        ' underline marker.
        strFormat.HotkeyPrefix = Drawing.Text.HotkeyPrefix.None
        e.Graphics.DrawString(InfoFirma.Get_InfoFirma("Denumire"), font2, Brushes.Black, r1, strFormat) 'write the company name
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(r1)) 'draw the company name rectangle

        r1 = New RectangleF(xPos1 + 275, yPos1, 525, 40) 'define the report title rectangle
        e.Graphics.FillRectangle(Brushes.LightGray, Rectangle.Truncate(r1)) 'draw a background for this rectangel using a different color
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(r1)) 'draw the report title rectangle
        r1 = New RectangleF(xPos1 + 275, yPos1 + 5, 525, 20)
        e.Graphics.DrawString("Nomenclator angajaţi", font1, Brushes.Black, r1, strFormat)

        r1 = New RectangleF(xPos1 + 800, yPos1, 200, 40) 'define the page number rectangle
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(r1)) 'draw the page number rectangle
        r1 = New RectangleF(xPos1 + 800, yPos1 + 10, 200, 20)
        ' Uses the zero-based pageCount plus 1, so the first of three pages reads "Pagina 1 din
        ' 3".
        e.Graphics.DrawString("Pagina " & pageCount + 1 & " din " & pageTotal, font3, Brushes.Black, r1, strFormat) 'set page number

        ' The group header row lies 20 high below the title band. Each group box spans the columns
        ' under it.
        r1 = New RectangleF(xPos1, yPos1 + 40, 1000, 20) 'define the background for the report titles
        e.Graphics.FillRectangle(Brushes.LightGray, Rectangle.Truncate(r1)) 'draw background rectangle
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(r1)) 'draw border rectangle
        ' Identificare is 220 wide, matching 74 + 89 + 57 for name, function and number. C.I./B.I.
        ' is 44 + 57 + 105 = 206, contact details 90 + 89 + 83 = 262, and the licence group 60 +
        ' 78 + 84 = 222.
        r1 = New RectangleF(xPos1, yPos1 + 40, 220, 20)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(r1)) 'draw the title rectangle

        r1 = New RectangleF(xPos1, yPos1 + 42, 220, 15)
        e.Graphics.DrawString("Identificare", font3, Brushes.Black, r1, strFormat) 'write the title

        r1 = New RectangleF(xPos1 + 220, yPos1 + 40, 206, 20)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(r1))

        r1 = New RectangleF(xPos1 + 220, yPos1 + 42, 206, 15)
        e.Graphics.DrawString("C.I./B.I.", font3, Brushes.Black, r1, strFormat)

        r1 = New RectangleF(xPos1 + 426, yPos1 + 40, 262, 20)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(r1))

        r1 = New RectangleF(xPos1 + 426, yPos1 + 42, 262, 15)
        e.Graphics.DrawString("Date de contact", font3, Brushes.Black, r1, strFormat)

        r1 = New RectangleF(xPos1 + 688, yPos1 + 40, 222, 20)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(r1))


        r1 = New RectangleF(xPos1 + 688, yPos1 + 42, 222, 15)
        e.Graphics.DrawString("Permis de conducere", font3, Brushes.Black, r1, strFormat)

        r1 = New RectangleF(xPos1 + 910, yPos1 + 40, 90, 20)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(r1))
        r1 = New RectangleF(xPos1 + 910, yPos1 + 42, 90, 15)
        e.Graphics.DrawString("Menţiuni", font3, Brushes.Black, r1, strFormat)

        ' The column header row is 45 high. Each label is drawn in a rectangle inset 5 from the
        ' top so that two-line captions fit.
        r1 = New RectangleF(xPos1, yPos1 + 60, 1000, 45)
        e.Graphics.FillRectangle(Brushes.LightGray, Rectangle.Truncate(r1))
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(r1))

        r1 = New RectangleF(xPos1, yPos1 + 60, 74, 45) 'Nume şi prenume
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(r1))
        r1 = New RectangleF(xPos1, yPos1 + 65, 74, 30)
        e.Graphics.DrawString("Numele şi prenumele", font3, Brushes.Black, r1, strFormat)

        r1 = New RectangleF(xPos1 + 74, yPos1 + 60, 89, 45)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(r1))
        r1 = New RectangleF(xPos1 + 74, yPos1 + 65, 89, 30)
        e.Graphics.DrawString("Funcţia", font3, Brushes.Black, r1, strFormat)

        r1 = New RectangleF(xPos1 + 163, yPos1 + 60, 57, 45)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(r1))
        r1 = New RectangleF(xPos1 + 163, yPos1 + 65, 57, 30)
        e.Graphics.DrawString("Nr. marcă", font3, Brushes.Black, r1, strFormat)

        r1 = New RectangleF(xPos1 + 220, yPos1 + 60, 44, 45)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(r1))
        r1 = New RectangleF(xPos1 + 220, yPos1 + 65, 44, 30)
        e.Graphics.DrawString("Seria", font3, Brushes.Black, r1, strFormat)

        r1 = New RectangleF(xPos1 + 264, yPos1 + 60, 57, 45)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(r1))
        r1 = New RectangleF(xPos1 + 264, yPos1 + 65, 57, 30)
        e.Graphics.DrawString("Nr.", font3, Brushes.Black, r1, strFormat)

        r1 = New RectangleF(xPos1 + 321, yPos1 + 60, 105, 45)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(r1))
        r1 = New RectangleF(xPos1 + 321, yPos1 + 65, 105, 30)
        e.Graphics.DrawString("C.N.P.", font3, Brushes.Black, r1, strFormat)

        r1 = New RectangleF(xPos1 + 426, yPos1 + 60, 90, 45)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(r1))
        r1 = New RectangleF(xPos1 + 426, yPos1 + 65, 90, 30)
        e.Graphics.DrawString("Adresa", font3, Brushes.Black, r1, strFormat)

        r1 = New RectangleF(xPos1 + 516, yPos1 + 60, 89, 45)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(r1))
        r1 = New RectangleF(xPos1 + 516, yPos1 + 65, 89, 30)
        e.Graphics.DrawString("Telefon mobil", font3, Brushes.Black, r1, strFormat)

        r1 = New RectangleF(xPos1 + 605, yPos1 + 60, 83, 45)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(r1))
        r1 = New RectangleF(xPos1 + 605, yPos1 + 65, 83, 30)
        e.Graphics.DrawString("E-mail", font3, Brushes.Black, r1, strFormat)

        r1 = New RectangleF(xPos1 + 688, yPos1 + 60, 60, 45)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(r1))
        r1 = New RectangleF(xPos1 + 688, yPos1 + 65, 60, 30)
        e.Graphics.DrawString("Cat.", font3, Brushes.Black, r1, strFormat)

        r1 = New RectangleF(xPos1 + 748, yPos1 + 60, 78, 45)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(r1))
        r1 = New RectangleF(xPos1 + 748, yPos1 + 65, 78, 30)
        e.Graphics.DrawString("Seria", font3, Brushes.Black, r1, strFormat)

        r1 = New RectangleF(xPos1 + 826, yPos1 + 60, 84, 45)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(r1))
        r1 = New RectangleF(xPos1 + 826, yPos1 + 65, 84, 30)
        e.Graphics.DrawString("Data eliberării", font3, Brushes.Black, r1, strFormat)

        r1 = New RectangleF(xPos1 + 910, yPos1 + 60, 90, 45)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(r1))
        r1 = New RectangleF(xPos1 + 910, yPos1 + 65, 90, 30)
        e.Graphics.DrawString("Menţiuni", font3, Brushes.Black, r1, strFormat)


        ' Draws 11 empty row boxes, 60 high each, whatever number of rows remains. The first
        ' starts at 35 + 105 = 140 and the last ends at 35 + 105 + 11 * 60 = 800.
        For j = 0 To linesPerPage
            yPos = CInt(yPos1 + (j * 60) + 105)
            r1 = New RectangleF(xPos1, yPos, 1000, 60)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(r1))

            r1 = New RectangleF(xPos1, yPos, 74, 60) 'Nume şi prenume
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(r1))

            r1 = New RectangleF(xPos1 + 74, yPos, 89, 60)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(r1))


            r1 = New RectangleF(xPos1 + 163, yPos, 57, 60)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(r1))


            r1 = New RectangleF(xPos1 + 220, yPos, 44, 60)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(r1))


            r1 = New RectangleF(xPos1 + 264, yPos, 57, 60)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(r1))


            r1 = New RectangleF(xPos1 + 321, yPos, 105, 60)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(r1))


            r1 = New RectangleF(xPos1 + 426, yPos, 90, 60)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(r1))



            r1 = New RectangleF(xPos1 + 516, yPos, 89, 60)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(r1))


            r1 = New RectangleF(xPos1 + 605, yPos, 83, 60)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(r1))


            r1 = New RectangleF(xPos1 + 688, yPos, 60, 60)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(r1))


            r1 = New RectangleF(xPos1 + 748, yPos, 78, 60)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(r1))

            r1 = New RectangleF(xPos1 + 826, yPos, 84, 60)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(r1))


            r1 = New RectangleF(xPos1 + 910, yPos, 90, 60)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(r1))

        Next j
        ' Holds when the first row of this page would be past the end. With an empty grid, 0 * 11
        ' + 1 = 0 + 1, so only the headers and empty boxes are drawn and the render ends. The
        ' fields are also reset here so that a later render starts over.
        If ((pageCount * (linesPerPage + 1)) + cCount = (dbGridView.Rows.Count + 1)) Then
            pageCount = 0
            pageTotal = 0
            cCount = 1
            e.HasMorePages = False
            Return
        End If
        ' The first row of the page is drawn at offset 0, before the loop that fills offsets 1 to
        ' linesPerPage.
        yPos = CInt(yPos1 + 105)


        r1 = New RectangleF(xPos1, yPos, 74, 60) 'Nume şi prenume
        ' Each page reads the grid cells 1 to 7, 9, 10, 13, 12, 14 and 16 into the columns from
        ' left to right. Cells 0, 8, 11 and 15 are not printed. A DBNull cell gives an empty
        ' string through ToString.
        strTEXT = dbGridView.Rows(pageCount * (linesPerPage + 1)).Cells(1).Value.ToString
        e.Graphics.DrawString(strTEXT, font4, Brushes.Black, r1, strFormat)

        r1 = New RectangleF(xPos1 + 74, yPos, 89, 60)
        strTEXT = dbGridView.Rows(pageCount * (linesPerPage + 1)).Cells(2).Value.ToString
        e.Graphics.DrawString(strTEXT, font4, Brushes.Black, r1, strFormat)

        r1 = New RectangleF(xPos1 + 163, yPos, 57, 60)
        strTEXT = dbGridView.Rows(pageCount * (linesPerPage + 1)).Cells(3).Value.ToString
        e.Graphics.DrawString(strTEXT, font4, Brushes.Black, r1, strFormat)

        r1 = New RectangleF(xPos1 + 220, yPos, 44, 60)
        strTEXT = dbGridView.Rows(pageCount * (linesPerPage + 1)).Cells(4).Value.ToString
        e.Graphics.DrawString(strTEXT, font4, Brushes.Black, r1, strFormat)

        r1 = New RectangleF(xPos1 + 264, yPos, 57, 60)
        strTEXT = dbGridView.Rows(pageCount * (linesPerPage + 1)).Cells(5).Value.ToString
        e.Graphics.DrawString(strTEXT, font4, Brushes.Black, r1, strFormat)

        r1 = New RectangleF(xPos1 + 321, yPos, 105, 60)
        strTEXT = dbGridView.Rows(pageCount * (linesPerPage + 1)).Cells(6).Value.ToString
        e.Graphics.DrawString(strTEXT, font4, Brushes.Black, r1, strFormat)

        r1 = New RectangleF(xPos1 + 426, yPos, 90, 60)
        strTEXT = dbGridView.Rows(pageCount * (linesPerPage + 1)).Cells(7).Value.ToString
        e.Graphics.DrawString(strTEXT, font4, Brushes.Black, r1, strFormat)

        r1 = New RectangleF(xPos1 + 516, yPos, 89, 60)
        strTEXT = dbGridView.Rows(pageCount * (linesPerPage + 1)).Cells(9).Value.ToString
        e.Graphics.DrawString(strTEXT, font4, Brushes.Black, r1, strFormat)

        r1 = New RectangleF(xPos1 + 605, yPos, 83, 60)
        strTEXT = dbGridView.Rows(pageCount * (linesPerPage + 1)).Cells(10).Value.ToString
        e.Graphics.DrawString(strTEXT, font4, Brushes.Black, r1, strFormat)

        r1 = New RectangleF(xPos1 + 688, yPos, 60, 60)
        ' The Cat. column takes cell 13 and the next Seria column takes cell 12, so the printed
        ' order differs from the cell order here.
        strTEXT = dbGridView.Rows(pageCount * (linesPerPage + 1)).Cells(13).Value.ToString
        e.Graphics.DrawString(strTEXT, font4, Brushes.Black, r1, strFormat)

        r1 = New RectangleF(xPos1 + 748, yPos, 78, 60)
        strTEXT = dbGridView.Rows(pageCount * (linesPerPage + 1)).Cells(12).Value.ToString
        e.Graphics.DrawString(strTEXT, font4, Brushes.Black, r1, strFormat)

        r1 = New RectangleF(xPos1 + 826, yPos, 84, 60)
        ' The issue date is formatted as day.month.year rather than by calling ToString; a missing date
        ' (no licence) prints empty, as Format of DBNull does not under Mono.
        strTEXT = If(IsDBNull(dbGridView.Rows(pageCount * (linesPerPage + 1)).Cells(14).Value), "", Format(dbGridView.Rows(pageCount * (linesPerPage + 1)).Cells(14).Value, "dd.MM.yyyy"))
        e.Graphics.DrawString(strTEXT, font4, Brushes.Black, r1, strFormat)

        r1 = New RectangleF(xPos1 + 910, yPos, 90, 60)
        strTEXT = dbGridView.Rows(pageCount * (linesPerPage + 1)).Cells(16).Value.ToString
        e.Graphics.DrawString(strTEXT, font4, Brushes.Black, r1, strFormat)

        ' Fills the row offsets 1 to 10. With 25 rows, page 2 starts at row 22. It draws rows 23
        ' and 24 at cCount 1 and 2, and at cCount 3 the test 22 + 3 = 25 ends the render.
        While cCount <= linesPerPage
            ' Stops as soon as the next row index equals the row count, meaning the previous row
            ' was the last one. HasMorePages = False ends the document on this page.
            If ((pageCount * (linesPerPage + 1)) + cCount = dbGridView.Rows.Count) Then
                pageCount = 0
                pageTotal = 0
                cCount = 1
                e.HasMorePages = False
                Return
            End If

            ' Row offset cCount sits cCount * 60 below the first data row at y = 140.
            yPos = CInt(yPos1 + (cCount * 60) + 105)

            r1 = New RectangleF(xPos1, yPos, 74, 60) 'Nume şi prenume
            strTEXT = dbGridView.Rows((pageCount * (linesPerPage + 1)) + cCount).Cells(1).Value.ToString
            e.Graphics.DrawString(strTEXT, font4, Brushes.Black, r1, strFormat)

            r1 = New RectangleF(xPos1 + 74, yPos, 89, 60)
            strTEXT = dbGridView.Rows((pageCount * (linesPerPage + 1)) + cCount).Cells(2).Value.ToString
            e.Graphics.DrawString(strTEXT, font4, Brushes.Black, r1, strFormat)

            r1 = New RectangleF(xPos1 + 163, yPos, 57, 60)
            strTEXT = dbGridView.Rows((pageCount * (linesPerPage + 1)) + cCount).Cells(3).Value.ToString
            e.Graphics.DrawString(strTEXT, font4, Brushes.Black, r1, strFormat)

            r1 = New RectangleF(xPos1 + 220, yPos, 44, 60)
            strTEXT = dbGridView.Rows((pageCount * (linesPerPage + 1)) + cCount).Cells(4).Value.ToString
            e.Graphics.DrawString(strTEXT, font4, Brushes.Black, r1, strFormat)

            r1 = New RectangleF(xPos1 + 264, yPos, 57, 60)
            strTEXT = dbGridView.Rows((pageCount * (linesPerPage + 1)) + cCount).Cells(5).Value.ToString
            e.Graphics.DrawString(strTEXT, font4, Brushes.Black, r1, strFormat)

            r1 = New RectangleF(xPos1 + 321, yPos, 105, 60)
            strTEXT = dbGridView.Rows((pageCount * (linesPerPage + 1)) + cCount).Cells(6).Value.ToString
            e.Graphics.DrawString(strTEXT, font4, Brushes.Black, r1, strFormat)

            r1 = New RectangleF(xPos1 + 426, yPos, 90, 60)
            strTEXT = dbGridView.Rows((pageCount * (linesPerPage + 1)) + cCount).Cells(7).Value.ToString
            e.Graphics.DrawString(strTEXT, font4, Brushes.Black, r1, strFormat)

            r1 = New RectangleF(xPos1 + 516, yPos, 89, 60)
            strTEXT = dbGridView.Rows((pageCount * (linesPerPage + 1)) + cCount).Cells(9).Value.ToString
            e.Graphics.DrawString(strTEXT, font4, Brushes.Black, r1, strFormat)

            r1 = New RectangleF(xPos1 + 605, yPos, 83, 60)
            strTEXT = dbGridView.Rows((pageCount * (linesPerPage + 1)) + cCount).Cells(10).Value.ToString
            e.Graphics.DrawString(strTEXT, font4, Brushes.Black, r1, strFormat)

            r1 = New RectangleF(xPos1 + 688, yPos, 60, 60)
            strTEXT = dbGridView.Rows((pageCount * (linesPerPage + 1)) + cCount).Cells(13).Value.ToString
            e.Graphics.DrawString(strTEXT, font4, Brushes.Black, r1, strFormat)

            r1 = New RectangleF(xPos1 + 748, yPos, 78, 60)
            strTEXT = dbGridView.Rows((pageCount * (linesPerPage + 1)) + cCount).Cells(12).Value.ToString
            e.Graphics.DrawString(strTEXT, font4, Brushes.Black, r1, strFormat)

            r1 = New RectangleF(xPos1 + 826, yPos, 84, 60)
            ' Uses the same empty-or-formatted date handling as the first row of the page.
            strTEXT = If(IsDBNull(dbGridView.Rows((pageCount * (linesPerPage + 1)) + cCount).Cells(14).Value), "", Format(dbGridView.Rows((pageCount * (linesPerPage + 1)) + cCount).Cells(14).Value, "dd.MM.yyyy"))
            e.Graphics.DrawString(strTEXT, font4, Brushes.Black, r1, strFormat)

            r1 = New RectangleF(xPos1 + 910, yPos, 90, 60)
            strTEXT = dbGridView.Rows((pageCount * (linesPerPage + 1)) + cCount).Cells(16).Value.ToString
            e.Graphics.DrawString(strTEXT, font4, Brushes.Black, r1, strFormat)

            cCount += 1
        End While
        ' Reached only when all 11 rows were drawn. With 22 rows, page 1 ends at row 21, pageCount
        ' becomes 2, and since 2 is not below 2 the document ends without an empty extra page.
        pageCount += 1
        If pageCount < pageTotal Then
            e.HasMorePages = True
        Else
            ' Resetting pageTotal to 0 makes the next render recompute the page count from the
            ' grid's current row count.
            pageCount = 0
            pageTotal = 0
            cCount = 1
            e.HasMorePages = False
        End If
        Finally
            ' These run even if reading a cell throws partway through a page, so the per-page
            ' fonts and format are always released.
            font1.Dispose()
            font2.Dispose()
            font3.Dispose()
            font4.Dispose()
            strFormat.Dispose()
        End Try

    End Sub

End Class
