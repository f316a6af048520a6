' Previews and prints a landscape table of the rows in frmRaportFacturiEmise's grid, with ten
' columns per row and a closing totals line taken from that form's status labels. PrintPage draws
' one page per call and keeps its place between calls in pageCount. On a run's first page it
' computes pageTotal and copies it to nNrOfPages, which the navigation buttons use as their upper
' bound. Each of the three ways a run finishes sets pageCount and pageTotal back to 0, and
' BeginPrint does the same, so both preview rendering and a later Print start from the first grid
' row. The toolbar handlers change only the preview's start page and zoom, and show that state in
' the status labels.
Imports System.Drawing.Printing
Imports System.Data.SqlClient

Public Class frmRaportFacturiEmiseTip
    Dim pageCount As Integer                                   'page counter
    Dim pageTotal As Integer                                    'total no of pages
    Dim DisplayPage As Integer                                  'displayed page
    ''' <summary>
    ''' Page count kept for the navigation buttons; it stays 0 until PrintPage has rendered a first
    ''' page, and it survives the reset at the end of each run.
    ''' </summary>
    Dim nNrOfPages As Integer
    ''' <summary>
    ''' 21 here gives 22 slots per page, because both the slot loops and the row formula count from
    ''' 0 through linesPerPage.
    ''' </summary>
    Private linesPerPage As Integer
    ''' <summary>
    ''' The other form's grid, read by position (cells 0 to 9) on every PrintPage call, so each
    ''' render reflects the grid's current contents.
    ''' </summary>
    Private dbGridView As DataGridView

    Private Sub frmRaportFacturiEmiseTip_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Me.Dispose()
    End Sub
    Private Sub frmRaportFacturiEmiseTip_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Taken from the default instance of frmRaportFacturiEmise, so that form must already hold
        ' the report rows when this one loads.
        dbGridView = frmRaportFacturiEmise.DataGridView1
        PrintPreviewControl1.Zoom = 1
        ToolStripStatusLabel3.Text = "Zoom: 100%"
        ToolStripStatusLabel1.Text = "Pagina curentă: 1"
        PrintDocument1.DefaultPageSettings.Landscape = True
        ' Uses the same formula as PrintPage, 22 slots per page plus one slot for totals, and
        ' stores the page count as the document name; for example, 43 rows give ceiling(44 / 22) =
        ' 2, so the name is "2".
        PrintDocument1.DocumentName = CInt(Math.Ceiling((dbGridView.Rows.Count + 1) / 22))
    End Sub
    Private Sub frmRaportFacturiEmiseTip_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize

        ' Each of the three labels gets 205/640 (about 32%) of the form width; for example, a
        ' 640-wide form gives 205 per label, 615 in total.
        ToolStripStatusLabel1.Width = Me.Width * 205 / 640
        ToolStripStatusLabel2.Width = Me.Width * 205 / 640
        ToolStripStatusLabel3.Width = Me.Width * 205 / 640
    End Sub

    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        PrintDialog1.AllowPrintToFile = False                       'sa nu permita printarea în fişier
        PrintDialog1.AllowSelection = False                         'sa nu permita selectarea
        PrintDialog1.AllowSomePages = False                         'sa nu permita printari partiale
        PrintDialog1.Document = PrintDocument1                      'printeaza documentul curent

        ' Nothing is printed on Cancel; the document and its counters are left as they were.
        If PrintDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            'Set the printer-settings of the PrintDocument component to the settings selected by the user in the PrintDialog
            PrintDocument1.PrinterSettings = PrintDialog1.PrinterSettings
            ' Landscape is set again here as well as in Load; the table spans x = 35 to 1035 in
            ' hundredths of an inch, that is 10.35 inches, wider than a portrait sheet.
            PrintDocument1.DefaultPageSettings.Landscape = True
            ' Print runs PrintPage again from pageCount, which every finished run leaves at 0, so
            ' the printout starts at page 1.
            ' previzualizarea (in Mono) lasa documentul legat de controlerul ei; tiparirea trebuie sa mearga la imprimanta
            PrintDocument1.PrintController = New ControlerTiparire()
            PrintDocument1.Print()
        End If
    End Sub

    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        ' DisplayPage mirrors the preview's zero-based StartPage, and the label always shows it
        ' plus one.
        PrintPreviewControl1.StartPage = 0
        DisplayPage = 0
        ToolStripStatusLabel1.Text = "Pagina curentă: 1"

    End Sub

    Private Sub ToolStripButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton3.Click
        ' The lower bound is page index 0, so a click on the first page changes nothing.
        If DisplayPage <> 0 Then
            DisplayPage -= 1
            PrintPreviewControl1.StartPage = DisplayPage
            ToolStripStatusLabel1.Text = "Pagina curentă: " & DisplayPage + 1
        End If
    End Sub

    Private Sub ToolStripButton4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton4.Click
        ' The upper bound comes from nNrOfPages; until the preview has rendered, that is 0 and
        ' this button does nothing.
        If DisplayPage < nNrOfPages - 1 Then
            DisplayPage += 1
            PrintPreviewControl1.StartPage = DisplayPage
            ToolStripStatusLabel1.Text = "Pagina curentă: " & DisplayPage + 1
        End If
    End Sub

    Private Sub ToolStripButton5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton5.Click
        ' Math.Max keeps the index at 0 instead of -1 while nNrOfPages is still 0.
        PrintPreviewControl1.StartPage = Math.Max(nNrOfPages - 1, 0)
        DisplayPage = Math.Max(nNrOfPages - 1, 0)
        ToolStripStatusLabel1.Text = "Pagina curentă: " & DisplayPage + 1
    End Sub

    Private Sub LătimeaPaginiiToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LătimeaPaginiiToolStripMenuItem.Click
        ' AutoZoom sizes the page to the control, so no percentage is shown.
        PrintPreviewControl1.AutoZoom = True
        ToolStripStatusLabel3.Text = "Zoom: Auto"
    End Sub

    Private Sub ToolStripMenuItem6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem6.Click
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
        ' Opens the named topic of the compiled help file given by that relative file name.
        Help.ShowHelp(Me, "ixmeLia.chm", HelpNavigator.Topic, "Prezentare.htm")
    End Sub

    Private Sub ToolStripButton7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton7.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Runs before every preview render or print, so a run starts at the first row even if an
    ''' earlier run stopped part way.
    ''' </summary>
    Private Sub PrintDocument1_BeginPrint(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintEventArgs) Handles PrintDocument1.BeginPrint
        pageCount = 0
        pageTotal = 0
    End Sub

    ' Set page coordinates
    Private Sub PrintDocument1_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument1.PrintPage
        ' The top-left corner of the whole layout; every box on the page is placed by an offset
        ' from x and y.
        Dim x As Single = 35
        Dim y As Single = 35
        Dim strData As String = ""
        Dim yPos As Integer
        Dim j As Integer
        ' Local, so it is 1 again on every call; it numbers slots 1 to linesPerPage after the
        ' page's first slot.
        Dim k As Integer = 1
        ' Five fonts and one StringFormat are created for each page and released in the Finally
        ' block, which also runs on the early Exit Sub and Return.
        Dim Font1 As New Font("Arial", 14, FontStyle.Bold, GraphicsUnit.Point)
        Dim Font2 As New Font("Arial", 11, FontStyle.Bold, GraphicsUnit.Point)
        Dim Font3 As New Font("Arial", 10, FontStyle.Regular, GraphicsUnit.Point)
        Dim Font4 As New Font("Arial", 9, FontStyle.Regular, GraphicsUnit.Point)
        Dim Font5 As New Font("Arial", 9, FontStyle.Bold, GraphicsUnit.Point)
        Dim myRectangleF As RectangleF                   'definesc obiect dreptunghi
        Dim sf As StringFormat                           'definesc obiect formatare siruri
        Try
        ' Set the page coordinates
        If pageTotal = 0 Then
            linesPerPage = 21
            ' The + 1 reserves a slot for the totals line. 30 rows give ceiling(31 / 22) = 2
            ' pages. 22 rows also give 2, with the second page holding only totals. 0 rows give 1
            ' page that holds only totals.
            pageTotal = Math.Ceiling((dbGridView.Rows.Count + 1) / (linesPerPage + 1))
            ' The navigation buttons read this copy because pageTotal is set back to 0 when the
            ' run ends.
            nNrOfPages = pageTotal
            ToolStripStatusLabel2.Text = "Număr de pagini: " & pageTotal
        End If
        ' Code for header
        'tabel_1: header, antet
        '1. Antet
        'coloana_1

        myRectangleF = New RectangleF(x, y, 275, 40)
        ' NoClip lets long text spill past its box; with Center alignment every cell is centered
        ' horizontally, and HotkeyPrefix.None prints an "&" as is instead of treating it as an
        ' underline marker.
        sf = New StringFormat(StringFormatFlags.NoClip)
        ' The "Denumire" value from this settings file is printed in the top-left header box.
        Dim xmlSettings As New AppSettings(AppSettings.Config.PrivateFile)
        sf.Alignment = StringAlignment.Center
        sf.HotkeyPrefix = System.Drawing.Text.HotkeyPrefix.None
        e.Graphics.DrawString(xmlSettings.GetSetting("Denumire"), Font2, Brushes.Black, myRectangleF, sf)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(myRectangleF))
        'coloana_2
        myRectangleF = New RectangleF(x + 275, y, 525, 40)
        ' The gray fill is drawn before the outline so the border stays visible on top.
        e.Graphics.FillRectangle(Brushes.LightGray, Rectangle.Truncate(myRectangleF))
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(myRectangleF))
        'coloana_2.1
        myRectangleF = New RectangleF(x + 275, y + 5, 525, 20)
        ' The report title is the other form's caption, centered 5 units below the top of the gray
        ' box.
        e.Graphics.DrawString(frmRaportFacturiEmise.Text, Font1, Brushes.Black, myRectangleF, sf)
        'coloana_3
        myRectangleF = New RectangleF(x + 800, y, 200, 40)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(myRectangleF))
        'coloana_3.1
        myRectangleF = New RectangleF(x + 800, y + 10, 200, 20)
        ' pageCount is zero-based, so the first page reads "Pagina 1 din N".
        e.Graphics.DrawString("Pagina " & pageCount + 1 & " din " & pageTotal, Font3, Brushes.Black, myRectangleF, sf)

        '2. HEADER-ul coloanei
        'coloana 1
        myRectangleF = New RectangleF(x, y + 40, 1000, 45)
        ' A 45-tall gray band for the column titles; the column widths
        ' 100+100+80+80+140+100+100+100+100+100 add up to the band's 1000.
        e.Graphics.FillRectangle(Brushes.LightGray, Rectangle.Truncate(myRectangleF))
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(myRectangleF))
        'coloana 1.1 _ Text
        myRectangleF = New RectangleF(x, y + 40, 100, 45)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(myRectangleF))
        'coloana 1.2
        myRectangleF = New RectangleF(x, y + 45, 100, 40)
        ' Each title box starts 5 units lower and is 40 tall, so the text sits slightly below the
        ' top of the band.
        e.Graphics.DrawString("Serie", Font3, Brushes.Black, myRectangleF, sf)
        'coloana 2
        myRectangleF = New RectangleF(x + 100, y + 40, 100, 45)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(myRectangleF))
        'coloana 2.2
        myRectangleF = New RectangleF(x + 100, y + 45, 100, 40)
        e.Graphics.DrawString("Număr", Font3, Brushes.Black, myRectangleF, sf)
        'coloana 3
        myRectangleF = New RectangleF(x + 200, y + 40, 80, 45)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(myRectangleF))
        'coloana 3.3
        myRectangleF = New RectangleF(x + 200, y + 45, 80, 40)
        e.Graphics.DrawString("Data", Font3, Brushes.Black, myRectangleF, sf)
        'coloana 4
        myRectangleF = New RectangleF(x + 280, y + 40, 80, 45)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(myRectangleF))
        'coloana 4.4
        myRectangleF = New RectangleF(x + 280, y + 45, 80, 40)
        e.Graphics.DrawString("Data scadentă", Font3, Brushes.Black, myRectangleF, sf)
        'coloana 5
        myRectangleF = New RectangleF(x + 360, y + 40, 140, 45)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(myRectangleF))
        'coloana 5.5
        myRectangleF = New RectangleF(x + 360, y + 45, 140, 40)
        e.Graphics.DrawString("Cumpărător", Font3, Brushes.Black, myRectangleF, sf)
        'coloana 6
        myRectangleF = New RectangleF(x + 500, y + 40, 100, 45)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(myRectangleF))
        'coloana 6.6
        myRectangleF = New RectangleF(x + 500, y + 45, 100, 40)
        e.Graphics.DrawString("Nr. ordine Reg. Com.", Font3, Brushes.Black, myRectangleF, sf)
        'coloana 7
        myRectangleF = New RectangleF(x + 600, y + 40, 100, 45)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(myRectangleF))
        'coloana 7.7
        myRectangleF = New RectangleF(x + 600, y + 45, 100, 40)
        e.Graphics.DrawString("CIF / CUI", Font3, Brushes.Black, myRectangleF, sf)
        'coloana 8
        myRectangleF = New RectangleF(x + 700, y + 40, 100, 45)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(myRectangleF))
        'coloana 8.8
        myRectangleF = New RectangleF(x + 700, y + 45, 100, 40)
        e.Graphics.DrawString("Valoare fără TVA", Font3, Brushes.Black, myRectangleF, sf)
        'coloana 9
        myRectangleF = New RectangleF(x + 800, y + 40, 100, 45)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(myRectangleF))
        'coloana 9.9
        myRectangleF = New RectangleF(x + 800, y + 45, 100, 40)
        e.Graphics.DrawString("Valoare TVA", Font3, Brushes.Black, myRectangleF, sf)
        'coloana 10
        myRectangleF = New RectangleF(x + 900, y + 40, 100, 45)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(myRectangleF))
        'coloana 10.10
        myRectangleF = New RectangleF(x + 900, y + 45, 100, 40)
        e.Graphics.DrawString("Total", Font3, Brushes.Black, myRectangleF, sf)

        '4. randurile tabelului
        For j = 0 To linesPerPage
            ' The empty grid for all 22 slots is drawn before any data, so a partly filled last
            ' page still shows ruled rows. Slot j starts at y + 85 + 30j; for example, slot 21
            ' starts at 35 + 85 + 630 = 750 and ends at 780.
            yPos = y + j * 30 + 85
            'coloana 1
            myRectangleF = New RectangleF(x, yPos, 100, 30)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(myRectangleF))
            'coloana 2
            myRectangleF = New RectangleF(x + 100, yPos, 100, 30)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(myRectangleF))
            'coloana 3
            myRectangleF = New RectangleF(x + 200, yPos, 80, 30)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(myRectangleF))
            'coloana 4
            myRectangleF = New RectangleF(x + 280, yPos, 80, 30)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(myRectangleF))
            'coloana 5
            myRectangleF = New RectangleF(x + 360, yPos, 140, 30)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(myRectangleF))
            'coloana 6
            myRectangleF = New RectangleF(x + 500, yPos, 100, 30)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(myRectangleF))
            'coloana 7
            myRectangleF = New RectangleF(x + 600, yPos, 100, 30)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(myRectangleF))
            'coloana 8
            myRectangleF = New RectangleF(x + 700, yPos, 100, 30)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(myRectangleF))
            'coloana 9
            myRectangleF = New RectangleF(x + 800, yPos, 100, 30)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(myRectangleF))
            'coloana 10
            myRectangleF = New RectangleF(x + 900, yPos, 100, 30)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(myRectangleF))
        Next
        'ultima linie cu totaluri
        If pageCount * (linesPerPage + 1) + k = dbGridView.Rows.Count + 1 Then
            yPos = y + 85
            myRectangleF = New RectangleF(x + 600, yPos, 100, 30)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(myRectangleF))
            e.Graphics.DrawString("Total:", Font5, Brushes.Black, myRectangleF, sf)
            myRectangleF = New RectangleF(x + 700, yPos, 100, 30)
            ' The three total labels are placed under the last three columns (x + 700, + 800, +
            ' 900), and the word "Total:" goes in the column before them.
            e.Graphics.DrawString(frmRaportFacturiEmise.ToolStripStatusLabel6.Text, Font5, Brushes.Black, myRectangleF, sf)
            myRectangleF = New RectangleF(x + 800, yPos, 100, 30)
            e.Graphics.DrawString(frmRaportFacturiEmise.ToolStripStatusLabel5.Text, Font5, Brushes.Black, myRectangleF, sf)
            myRectangleF = New RectangleF(x + 900, yPos, 100, 30)
            e.Graphics.DrawString(frmRaportFacturiEmise.ToolStripStatusLabel2.Text, Font5, Brushes.Black, myRectangleF, sf)
            ' Resetting here, and not only in BeginPrint, keeps the counters at 0 between runs, so
            ' any later run starts at page 1.
            pageCount = 0
            pageTotal = 0
            k = 1
            e.HasMorePages = False
            Exit Sub
        End If

        'prima linie a paginii
        yPos = y + +85
        myRectangleF = New RectangleF(x, yPos, 100, 30)
        ' The first slot holds grid row pageCount * 22 and is drawn outside the loop because k
        ' starts at 1. Cells 0 to 9 map to the ten columns in order, and ToString expects each
        ' cell to hold a value.
        strData = dbGridView.Rows(pageCount * (linesPerPage + 1)).Cells(0).Value.ToString
        e.Graphics.DrawString(strData, Font4, Brushes.Black, myRectangleF, sf)

        myRectangleF = New RectangleF(x + 100, yPos, 100, 30)
        strData = dbGridView.Rows(pageCount * (linesPerPage + 1)).Cells(1).Value.ToString
        e.Graphics.DrawString(strData, Font4, Brushes.Black, myRectangleF, sf)

        myRectangleF = New RectangleF(x + 200, yPos, 80, 30)
        strData = dbGridView.Rows(pageCount * (linesPerPage + 1)).Cells(2).Value.ToString
        e.Graphics.DrawString(strData, Font4, Brushes.Black, myRectangleF, sf)


        myRectangleF = New RectangleF(x + 280, yPos, 80, 30)
        strData = dbGridView.Rows(pageCount * (linesPerPage + 1)).Cells(3).Value.ToString
        e.Graphics.DrawString(strData, Font4, Brushes.Black, myRectangleF, sf)

        myRectangleF = New RectangleF(x + 360, yPos, 140, 30)
        strData = dbGridView.Rows(pageCount * (linesPerPage + 1)).Cells(4).Value.ToString
        e.Graphics.DrawString(strData, Font4, Brushes.Black, myRectangleF, sf)

        myRectangleF = New RectangleF(x + 500, yPos, 100, 30)
        strData = dbGridView.Rows(pageCount * (linesPerPage + 1)).Cells(5).Value.ToString
        e.Graphics.DrawString(strData, Font4, Brushes.Black, myRectangleF, sf)

        myRectangleF = New RectangleF(x + 600, yPos, 100, 30)
        strData = dbGridView.Rows(pageCount * (linesPerPage + 1)).Cells(6).Value.ToString
        e.Graphics.DrawString(strData, Font4, Brushes.Black, myRectangleF, sf)

        myRectangleF = New RectangleF(x + 700, yPos, 100, 30)
        strData = dbGridView.Rows(pageCount * (linesPerPage + 1)).Cells(7).Value.ToString
        e.Graphics.DrawString(strData, Font4, Brushes.Black, myRectangleF, sf)

        myRectangleF = New RectangleF(x + 800, yPos, 100, 30)
        strData = dbGridView.Rows(pageCount * (linesPerPage + 1)).Cells(8).Value.ToString
        e.Graphics.DrawString(strData, Font4, Brushes.Black, myRectangleF, sf)

        myRectangleF = New RectangleF(x + 900, yPos, 100, 30)
        strData = dbGridView.Rows(pageCount * (linesPerPage + 1)).Cells(9).Value.ToString
        e.Graphics.DrawString(strData, Font4, Brushes.Black, myRectangleF, sf)

        ' Walks slots 1 to 21; the grid row for slot k is pageCount * 22 + k.
        While k <= linesPerPage
            ' An index equal to Rows.Count means the grid rows are used up, so this slot gets the
            ' totals. For example, 30 rows on page index 1 give 22 + 8 = 30, so the totals go in
            ' slot 8, at y = 35 + 240 + 85 = 360.
            If pageCount * (linesPerPage + 1) + k = dbGridView.Rows.Count Then
                yPos = y + k * 30 + 85

                myRectangleF = New RectangleF(x + 600, yPos, 100, 30)
                e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(myRectangleF))
                e.Graphics.DrawString("Total:", Font5, Brushes.Black, myRectangleF, sf)

                myRectangleF = New RectangleF(x + 700, yPos, 100, 30)
                e.Graphics.DrawString(frmRaportFacturiEmise.ToolStripStatusLabel6.Text, Font5, Brushes.Black, myRectangleF, sf)

                myRectangleF = New RectangleF(x + 800, yPos, 100, 30)
                e.Graphics.DrawString(frmRaportFacturiEmise.ToolStripStatusLabel5.Text, Font5, Brushes.Black, myRectangleF, sf)

                myRectangleF = New RectangleF(x + 900, yPos, 100, 30)
                e.Graphics.DrawString(frmRaportFacturiEmise.ToolStripStatusLabel2.Text, Font5, Brushes.Black, myRectangleF, sf)
                pageCount = 0
                pageTotal = 0
                k = 1
                e.HasMorePages = False
                Return
            Else
                ' Same column layout as the page's first slot, shifted down 30 units per slot.
                yPos = y + k * 30 + 85
                myRectangleF = New RectangleF(x, yPos, 100, 30)
                strData = dbGridView.Rows(pageCount * (linesPerPage + 1) + k).Cells(0).Value.ToString
                e.Graphics.DrawString(strData, Font4, Brushes.Black, myRectangleF, sf)

                myRectangleF = New RectangleF(x + 100, yPos, 100, 30)
                strData = dbGridView.Rows(pageCount * (linesPerPage + 1) + k).Cells(1).Value.ToString
                e.Graphics.DrawString(strData, Font4, Brushes.Black, myRectangleF, sf)

                myRectangleF = New RectangleF(x + 200, yPos, 80, 30)
                strData = dbGridView.Rows(pageCount * (linesPerPage + 1) + k).Cells(2).Value.ToString
                e.Graphics.DrawString(strData, Font4, Brushes.Black, myRectangleF, sf)
                myRectangleF = New RectangleF(x + 280, yPos, 80, 30)
                strData = dbGridView.Rows(pageCount * (linesPerPage + 1) + k).Cells(3).Value.ToString
                e.Graphics.DrawString(strData, Font4, Brushes.Black, myRectangleF, sf)
                myRectangleF = New RectangleF(x + 360, yPos, 140, 30)
                strData = dbGridView.Rows(pageCount * (linesPerPage + 1) + k).Cells(4).Value.ToString
                e.Graphics.DrawString(strData, Font4, Brushes.Black, myRectangleF, sf)

                myRectangleF = New RectangleF(x + 500, yPos, 100, 30)
                strData = dbGridView.Rows(pageCount * (linesPerPage + 1) + k).Cells(5).Value.ToString
                e.Graphics.DrawString(strData, Font4, Brushes.Black, myRectangleF, sf)

                myRectangleF = New RectangleF(x + 600, yPos, 100, 30)
                strData = dbGridView.Rows(pageCount * (linesPerPage + 1) + k).Cells(6).Value.ToString
                e.Graphics.DrawString(strData, Font4, Brushes.Black, myRectangleF, sf)

                myRectangleF = New RectangleF(x + 700, yPos, 100, 30)
                strData = dbGridView.Rows(pageCount * (linesPerPage + 1) + k).Cells(7).Value.ToString
                e.Graphics.DrawString(strData, Font4, Brushes.Black, myRectangleF, sf)

                myRectangleF = New RectangleF(x + 800, yPos, 100, 30)
                strData = dbGridView.Rows(pageCount * (linesPerPage + 1) + k).Cells(8).Value.ToString
                e.Graphics.DrawString(strData, Font4, Brushes.Black, myRectangleF, sf)

                myRectangleF = New RectangleF(x + 900, yPos, 100, 30)
                strData = dbGridView.Rows(pageCount * (linesPerPage + 1) + k).Cells(9).Value.ToString
                e.Graphics.DrawString(strData, Font4, Brushes.Black, myRectangleF, sf)

            End If
            ' Moves to the next slot; once k passes linesPerPage, all 22 slots hold data.
            k += 1

        End While
        ' Reached only after a full page of data rows, so the next call starts at row pageCount *
        ' 22.
        pageCount += 1
        ' For example, 44 rows give pageTotal = ceiling(45 / 22) = 3: after page index 1,
        ' pageCount becomes 2, which is below 3, so a third page is requested, and it holds only
        ' the totals.
        If pageCount < pageTotal Then
            e.HasMorePages = True
        Else
            ' With no page left, the counters are cleared so the next run starts at the first row.
            pageCount = 0
            pageTotal = 0
            k = 1
            e.HasMorePages = False
        End If
        Finally
            Font1.Dispose()
            Font2.Dispose()
            Font3.Dispose()
            Font4.Dispose()
            Font5.Dispose()
            ' sf is still Nothing if an exception is raised before it is created, hence the check
            ' before disposing it.
            If sf IsNot Nothing Then sf.Dispose()
        End Try
    End Sub


End Class
