' Draws one invoice and its receipt for the on-screen preview and for the printer, taking every
' value from the row selected in frmMain.DataGridView3, from the company lookups and from the
' application settings. The preview control, the print button and the page buttons all drive
' PrintDocument1. Its PrintPage handler draws one page per call and uses pageCount, nPaginiFactura
' and pageTotal to decide which page it is drawing and when the pass ends. Each invoice page
' counts the product rows again and updates the page total, so the real page count is known only
' once a pass has drawn an invoice page. BeginPrint and bStartPrinting switch PrintPage from the
' preview stop rule to the printer's From/To range. The page buttons and the print dialog's limits
' read nNrOfPages, which only PrintPage sets.
Imports System.Data.OleDb
Imports System.Drawing.Printing

''' <summary>
''' Print preview for one invoice. The invoice takes as many pages as its item rows need and its
''' receipt follows on the next page, all drawn by PrintDocument1_PrintPage from the row selected
''' in frmMain.DataGridView3. The preview control, the print dialog and the page buttons all
''' share PrintDocument1.
''' </summary>
Public Class frmFacturaTipFC

    ''' <summary>
    ''' Index of the next page to draw: below nPaginiFactura an invoice page, and any other value
    ''' the receipt. It carries over between PrintPage calls and is reset to 0 after the last page.
    ''' </summary>
    Dim pageCount As Integer = 0
    ''' <summary>
    ''' Invoice pages before the receipt, set by each invoice page from the item rows. A print range
    ''' that starts past the first page keeps the count the preview found.
    ''' </summary>
    Dim nPaginiFactura As Integer = 1
    ''' <summary>
    ''' Pages in the current pass. 0 means not yet set, and PrintPage then sets it to the invoice
    ''' pages plus the receipt.
    ''' </summary>
    Dim pageTotal As Integer = 0
    ''' <summary>
    ''' 0-based index of the preview page on screen. The page buttons keep it equal to
    ''' PrintPreviewControl1.StartPage, and the status label shows it plus one, so index 0 reads as
    ''' page 1.
    ''' </summary>
    Dim DisplayPage As Integer = 0
    ''' <summary>
    ''' Page count from the latest PrintPage pass: the invoice pages plus the receipt. The next and
    ''' last buttons use it to bound navigation, and the print dialog uses it as its page range. It
    ''' holds the Integer default 0 until PrintPage has run once.
    ''' </summary>
    Dim nNrOfPages As Integer
    ''' <summary>
    ''' True from the moment the print button prepares the dialog until the last printed page has
    ''' been drawn. While it is True, BeginPrint starts the pass at the chosen FromPage and
    ''' PrintPage stops at ToPage instead of at pageTotal.
    ''' </summary>
    Dim bStartPrinting As Boolean = False

    ''' <summary>
    ''' Disposes the form during its own closing, which releases the preview control, the print
    ''' document and the status strip together with it.
    ''' </summary>
    Private Sub frmFacturaTipFC_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        Dispose()

    End Sub

    ''' <summary>
    ''' Starts the preview at actual size on page 1, so the zoom and page labels match the control
    ''' before any button is pressed. DocumentName is a String property, so the integer 1 is stored
    ''' as the text "1".
    ''' </summary>
    Private Sub frmFacturaTipFC_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        'Seteaza zoom_print la 100%
        PrintPreviewControl1.Zoom = 1.0

        'Set new text for zoom factor
        ToolStripStatusLabel3.Text = "Zoom: 100%"

        'Set text for Current page
        ToolStripStatusLabel1.Text = "Pagina curentă: 1"

        'Set document to print
        PrintDocument1.DocumentName = 1

    End Sub

    ''' <summary>
    ''' Each status label gets 205/640 of the form width, so the three labels together take 615/640
    ''' of it. A 960-wide form gives each label 307.5, which becomes 308 when it is stored in the
    ''' Integer width.
    ''' </summary>
    Private Sub frmFacturaTipFC_Resize(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Resize

        'width
        ToolStripStatusLabel1.Width = Me.Width * 205 / 640
        ToolStripStatusLabel2.Width = Me.Width * 205 / 640
        ToolStripStatusLabel3.Width = Me.Width * 205 / 640

    End Sub

    ''' <summary>
    ''' Restricts the dialog to a From/To range between 1 and nNrOfPages and turns off selection,
    ''' current page and print-to-file, so the printer and the page range are the only choices left.
    ''' The limits come from the last pass, so they match the document only after the preview has
    ''' rendered.
    ''' </summary>
    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click

        'OPEN PRINTER SETTINGS DIALOG
        PrintDialog1.PrinterSettings.Collate = False
        PrintDialog1.AllowPrintToFile = False
        PrintDialog1.AllowSelection = False
        PrintDialog1.AllowCurrentPage = False
        PrintDialog1.AllowSomePages = True
        PrintDialog1.Document = PrintDocument1
        PrintDocument1.PrinterSettings.MinimumPage = 1
        PrintDocument1.PrinterSettings.MaximumPage = nNrOfPages
        PrintDocument1.PrinterSettings.FromPage = 1
        PrintDocument1.PrinterSettings.ToPage = nNrOfPages
        ' Set before ShowDialog so that BeginPrint, which runs as soon as Print starts, turns the
        ' chosen FromPage into the first page index.
        bStartPrinting = True

        If (Me.PrintDialog1.ShowDialog = Windows.Forms.DialogResult.OK) Then

            ' The dialog's settings, including the chosen From/To range, are copied onto the
            ' document. BeginPrint and PrintPage read FromPage and ToPage from
            ' PrintDocument1.PrinterSettings and never from the dialog.
            PrintDocument1.PrinterSettings = PrintDialog1.PrinterSettings
            'START PRINTING
            ' Mono's preview control leaves its own controller on the document, so printing goes
            ' through a standard one and the document is handed back to the preview afterwards.
            PrintDocument1.PrintController = New ControlerTiparire()
            PrintDocument1.Print()
            ' By this point the last printed page has reset pageCount and pageTotal and cleared
            ' bStartPrinting, so the preview that draws from the document again follows the
            ' preview stop rule and counts its pages afresh.
            PrintPreviewControl1.Document = PrintDocument1

        End If

    End Sub

    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click

        'Go to first page
        PrintPreviewControl1.StartPage = 0
        ' DisplayPage must follow StartPage. Otherwise the previous and next buttons would step
        ' from a stale index.
        DisplayPage = 0

        'Set text for Current page
        ToolStripStatusLabel1.Text = "Pagina curentă: 1"

    End Sub

    ''' <summary>
    ''' Does nothing on the first page, so DisplayPage never drops below 0 and StartPage is never
    ''' set to a negative page.
    ''' </summary>
    Private Sub ToolStripButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton3.Click

        'Go to previous page
        If DisplayPage = 0 Then
        Else
            DisplayPage -= 1
            PrintPreviewControl1.StartPage = DisplayPage

            'Set text for Current page
            ToolStripStatusLabel1.Text = "Pagina curentă: " & DisplayPage + 1
        End If

    End Sub

    ''' <summary>
    ''' The last allowed index is nNrOfPages - 1, the receipt: with 3 pages DisplayPage can reach 2.
    ''' Before any pass nNrOfPages is 0, so the bound is -1 and every press is ignored.
    ''' </summary>
    Private Sub ToolStripButton4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton4.Click

        'Go to next page
        If DisplayPage >= nNrOfPages - 1 Then
        Else
            DisplayPage += 1
            PrintPreviewControl1.StartPage = DisplayPage

            'Set text for Current page
            ToolStripStatusLabel1.Text = "Pagina curentă: " & DisplayPage + 1
        End If

    End Sub

    ''' <summary>
    ''' The last page index is nNrOfPages - 1, the receipt, once the preview has rendered.
    ''' </summary>
    Private Sub ToolStripButton5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton5.Click

        'Go to last page
        PrintPreviewControl1.StartPage = Math.Max(nNrOfPages - 1, 0)
        ' Math.Max keeps the index at 0 while nNrOfPages is still 0, so the label then reads page
        ' 1 rather than page 0.
        DisplayPage = Math.Max(nNrOfPages - 1, 0)

        'Set text for Current page
        ToolStripStatusLabel1.Text = "Pagina curentă: " & DisplayPage + 1

    End Sub

    ''' <summary>
    ''' Lets the preview control scale the page to fit its own size. The fixed zoom items below set
    ''' Zoom, and setting Zoom on a PrintPreviewControl switches AutoZoom off again.
    ''' </summary>
    Private Sub LătimeaPaginiiToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LătimeaPaginiiToolStripMenuItem.Click

        PrintPreviewControl1.AutoZoom = True

        'Set new text for zoom factor
        ToolStripStatusLabel3.Text = "Zoom: Auto"

    End Sub

    ''' <summary>
    ''' Each zoom item sets the factor and the status text together, so the label always names the
    ''' factor chosen last. A factor of 4.0 draws the page at four times its size.
    ''' </summary>
    Private Sub ToolStripMenuItem6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem6.Click

        'Zoom: 400%
        PrintPreviewControl1.Zoom = 4.0

        'Set new text for zoom factor
        ToolStripStatusLabel3.Text = "Zoom: 400%"

    End Sub

    Private Sub ToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem2.Click

        'Zoom: 200%
        PrintPreviewControl1.Zoom = 2.0

        'Set new text for zoom factor
        ToolStripStatusLabel3.Text = "Zoom: 200%"

    End Sub

    Private Sub ToolStripMenuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem3.Click

        'Zoom: 100%
        PrintPreviewControl1.Zoom = 1.0

        'Set new text for zoom factor
        ToolStripStatusLabel3.Text = "Zoom: 100%"

    End Sub

    Private Sub ToolStripMenuItem4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem4.Click

        'Zoom: 50%
        PrintPreviewControl1.Zoom = 0.5

        'Set new text for zoom factor
        ToolStripStatusLabel3.Text = "Zoom: 50%"

    End Sub

    Private Sub ToolStripMenuItem5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem5.Click

        'Zoom: 25%
        PrintPreviewControl1.Zoom = 0.25

        'Set new text for zoom factor
        ToolStripStatusLabel3.Text = "Zoom: 25%"

    End Sub

    Private Sub ToolStripButton6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton6.Click

        ' Opens the help source named by HelpProvider1.HelpNamespace, with this form as its owner.
        Help.ShowHelp(Me, HelpProvider1.HelpNamespace)

    End Sub

    ''' <summary>
    ''' Closing raises FormClosing, and the handler above disposes the form.
    ''' </summary>
    Private Sub ToolStripButton7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton7.Click

        'CLOSE FORM
        Me.Close()

    End Sub

    ''' <summary>
    ''' Runs once at the start of every pass, before the first PrintPage call, in the preview as
    ''' well as on the printer.
    ''' </summary>
    Private Sub PrintDocument1_BeginPrint(ByVal sender As System.Object, ByVal e As System.Drawing.Printing.PrintEventArgs) Handles PrintDocument1.BeginPrint

        ' Converts the 1-based FromPage to the 0-based pageCount, so a range that starts at the
        ' last page begins directly on the receipt. In preview, pageCount is not touched here and relies on
        ' the reset after the last page.
        If bStartPrinting = True Then pageCount = PrintDocument1.PrinterSettings.FromPage - 1

    End Sub

    ''' <summary>
    ''' Draws one page per call. While pageCount is below nPaginiFactura it draws an invoice page,
    ''' otherwise the receipt; it then advances pageCount and sets HasMorePages. All data comes from
    ''' the selected grid row, the company lookups, Get_PS_Factura and settings that are read again
    ''' on each call, so a change to any of them shows on the next rendered page. Fonts, pens,
    ''' brushes and string formats are created per call and disposed at the end.
    ''' </summary>
    Private Sub PrintDocument1_PrintPage(ByVal sender As System.Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument1.PrintPage

        'START POSITION
        Dim nPozitieStartX As Single = 35
        ' Every position on the page is an offset from this 35,35 corner, and the content is 750
        ' wide. The PrintPage graphics measure in hundredths of an inch by default, so the content
        ' is 7.5 inches wide.
        Dim nPozitieStartY As Single = 35
        Dim sTotalPlataToataFacturaCuTVATXT As String = ""

        'DIMENSION VARIABLES
        Dim line As Integer
        Dim nCrtPage As Integer = 1
        Dim nInaltimeLinie As Byte

        'TEXT
        Dim sMentiuni As String = ""

        'OTHER VARIABLES
        Dim DataGridView3 As DataGridView = frmMain.DataGridView3
        ' Settings come from a new AppSettings object on each page, and an empty string from
        ' GetSetting is treated as "not set", which falls back to a default. Invoice fields are
        ' read from DataGridView3.SelectedCells at fixed positions, so every index used below
        ' refers to one field of the selected invoice.
        Dim appSettings As New AppSettings(AppSettings.Config.PrivateFile)

        'FONTS
        Dim fontTitluFactura As New Font("Arial", 18, FontStyle.Bold, GraphicsUnit.Point)
        ' All text is Arial: 18 bold for the titles, 11 bold for the amount due, 9 for the body
        ' text, and 8 for the column numbers, the preparer line and the footer tag.
        Dim fontNumeFurnizor As New Font("Arial", 11, FontStyle.Bold, GraphicsUnit.Point)
        Dim font As New Font("Arial", 9, FontStyle.Regular, GraphicsUnit.Point)
        Dim fontSmall As New Font("Arial", 8, FontStyle.Regular, GraphicsUnit.Point)

        ' The row height is the nNumarLiniiText setting times 15, or 30 when the setting is empty,
        ' so a setting of 3 gives rows 45 high. The product is stored in a Byte, so it has to stay
        ' between 0 and 255, which holds for settings up to 17.
        If appSettings.GetSetting("nNumarLiniiText") = "" Then
            nInaltimeLinie = 30
        Else
            nInaltimeLinie = Val(appSettings.GetSetting("nNumarLiniiText")) * 15
        End If

        '============== Page number, total pages ============
        'the correct way 1-st page = pageCount = 0, the 2-nd page = 1  
        If pageTotal = 0 Then
            ' The invoice pages and the receipt, as last counted; the invoice page counts them
            ' again from its product lines. It is set once per pass, while pageTotal is 0.
            pageTotal = nPaginiFactura + 1
            ' nNrOfPages mirrors pageTotal, so the page buttons and the print dialog see the same
            ' count. On the first preview pass nPaginiFactura is still 1, so the label reads 2
            ' until the invoice page below has counted the rows.
            nNrOfPages = pageTotal
            ToolStripStatusLabel2.Text = "Număr de pagini: " & pageTotal
        End If
        '====================================================

        'DEFINE COLOR
        Dim myBrush As SolidBrush
        ' The stored text colour is converted to an Integer and given to Color.FromArgb, so the
        ' setting holds one packed ARGB value. When it is empty the text is black.
        If appSettings.GetSetting("nCuloareTextFactura") = "" Then
            myBrush = New SolidBrush(Color.Black)
        Else
            myBrush = New SolidBrush(Color.FromArgb(appSettings.GetSetting("nCuloareTextFactura")))
        End If

        Dim myPen As Pen
        ' The line colour follows the same rule and is used for every frame, table border and row
        ' separator.
        If appSettings.GetSetting("nCuloareLiniiFactura") = "" Then
            myPen = New Pen(Color.Black)
        Else
            myPen = New Pen(Color.FromArgb(appSettings.GetSetting("nCuloareLiniiFactura")))
        End If

        Dim bTiparesteDoarInLEI As Boolean
        ' When set, the currency line reads LEI, and on an invoice whose rate in cell 28 differs
        ' from 1, every price, value, VAT and total is printed converted to LEI through that rate.
        If appSettings.GetSetting("bTiparesteDoarInLEI") = "" Then
            bTiparesteDoarInLEI = False
        Else
            bTiparesteDoarInLEI = appSettings.GetSetting("bTiparesteDoarInLEI")
        End If

        Dim bTiparesteEchivalentaLEI As Boolean
        ' When set, and when bTiparesteDoarInLEI is not set, a foreign-rate invoice prints each
        ' money figure in its own currency with the LEI equivalent in brackets on a second line.
        If appSettings.GetSetting("bTiparesteEchivalentaLEI") = "" Then
            bTiparesteEchivalentaLEI = False
        Else
            bTiparesteEchivalentaLEI = appSettings.GetSetting("bTiparesteEchivalentaLEI")
        End If

        Dim rectPage1Mic As RectangleF
        Dim strFormatPage1Mic As StringFormat
        Dim sFurnizorulGeneral As String
        Dim nPozitieXGeneral As Integer
        Dim nPozitieYGeneral As Integer
        Dim nTotalValoareLEI As Double
        Dim nTotalValoare As Double
        Dim nTotalDePlataLEI As Double
        Dim nTotalTVALEI As Double
        Dim nTotalTVA As Double
        Dim nTotalDePlata As Double
        Dim nTVAUnica As Double
        Dim fontNotaAnulat As Font
        Dim brushNotaAnulat As SolidBrush

        ' The first nPaginiFactura pages draw the invoice; the next one draws the receipt.
        If pageCount < nPaginiFactura Then 'pagina1

            '1. FURNIZOR
            'aici afisam datele numai pe prima pagina (pagina 1)
            '===========================================================
            '1.1 stergem acest domeniu pt. a scrie cu alb continutul
            rectPage1Mic = New RectangleF(nPozitieStartX, nPozitieStartY, 750, 220)
            ' The 750 x 220 header frame is drawn first. The supplier, logo, title and buyer are
            ' then placed inside it.
            e.Graphics.DrawRectangle(myPen, System.Drawing.Rectangle.Truncate(rectPage1Mic))
            ' NoClip lets text run past its rectangle instead of being cut at the edge. This
            ' format object is realigned and reused throughout the invoice page.
            strFormatPage1Mic = New StringFormat(StringFormatFlags.NoClip)
            '1.2 adaugarea datelor furnizorului, situat sus
            sFurnizorulGeneral = ""
            strFormatPage1Mic.Alignment = StringAlignment.Near
            strFormatPage1Mic.HotkeyPrefix = Drawing.Text.HotkeyPrefix.None
            ' The supplier text is built line by line, joined with CRLF. The first IBAN and bank,
            ' the capital and the extra information are always printed, even when empty. The
            ' second and third accounts appear only when their IBAN is set, and each account shows
            ' its currency in brackets when one is stored.
            If bDemoVersion = True Then
                sFurnizorulGeneral = "Furnizor: " & Get_InfoFirma("Denumire") & " DEMO"
            Else
                sFurnizorulGeneral = "Furnizor: " & sDenumireFirma
            End If
            sFurnizorulGeneral = sFurnizorulGeneral & Chr(13) & Chr(10) & "Nr. Reg. Com.: " & Get_InfoFirma("NrRegCom")
            sFurnizorulGeneral = sFurnizorulGeneral & Chr(13) & Chr(10) & "C.I.F. / C.N.P.: " & Get_InfoFirma("CIF_CNP")
            sFurnizorulGeneral = sFurnizorulGeneral & Chr(13) & Chr(10) & "Sediul: " & Get_InfoFirma("Sediul")
            sFurnizorulGeneral = sFurnizorulGeneral & Chr(13) & Chr(10) & "Judeţul: " & Get_InfoFirma("Judetul")
            If Get_InfoFirma("Valuta1") <> "" Then
                sFurnizorulGeneral = sFurnizorulGeneral & Chr(13) & Chr(10) & "IBAN (" & Get_InfoFirma("Valuta1") & "): " & Get_InfoFirma("ContIBAN1")
            Else
                sFurnizorulGeneral = sFurnizorulGeneral & Chr(13) & Chr(10) & "IBAN: " & Get_InfoFirma("ContIBAN1")
            End If
            sFurnizorulGeneral = sFurnizorulGeneral & Chr(13) & Chr(10) & "Banca: " & Get_InfoFirma("Banca1")
            If Get_InfoFirma("ContIBAN2") <> "" Then
                If Get_InfoFirma("Valuta2") <> "" Then
                    sFurnizorulGeneral = sFurnizorulGeneral & Chr(13) & Chr(10) & "IBAN (" & Get_InfoFirma("Valuta2") & "): " & Get_InfoFirma("ContIBAN2")
                Else
                    sFurnizorulGeneral = sFurnizorulGeneral & Chr(13) & Chr(10) & "IBAN: " & Get_InfoFirma("ContIBAN2")
                End If
                sFurnizorulGeneral = sFurnizorulGeneral & Chr(13) & Chr(10) & "Banca: " & Get_InfoFirma("Banca2")
            End If
            If Get_InfoFirma("ContIBAN3") <> "" Then
                If Get_InfoFirma("Valuta3") <> "" Then
                    sFurnizorulGeneral = sFurnizorulGeneral & Chr(13) & Chr(10) & "IBAN (" & Get_InfoFirma("Valuta3") & "): " & Get_InfoFirma("ContIBAN3")
                Else
                    sFurnizorulGeneral = sFurnizorulGeneral & Chr(13) & Chr(10) & "IBAN: " & Get_InfoFirma("ContIBAN3")
                End If
                sFurnizorulGeneral = sFurnizorulGeneral & Chr(13) & Chr(10) & "Banca: " & Get_InfoFirma("Banca3")
            End If
            sFurnizorulGeneral = sFurnizorulGeneral & Chr(13) & Chr(10) & "Capital social: " & Get_InfoFirma("CapitalSocial")
            If Get_InfoFirma("PunctDeLucru") <> "" Then _
                sFurnizorulGeneral = sFurnizorulGeneral & Chr(13) & Chr(10) & "Punct de lucru: " & Get_InfoFirma("PunctDeLucru")
            sFurnizorulGeneral = sFurnizorulGeneral & Chr(13) & Chr(10) & Get_InfoFirma("AlteInformatii")
            ' The supplier text is confined to the left 270 of the header. The logo and the title
            ' use the band from 270 to 480, and the buyer takes the rest from 480 on.
            rectPage1Mic = New RectangleF(nPozitieStartX, nPozitieStartY, 270, 220)
            e.Graphics.DrawString(sFurnizorulGeneral, font, myBrush, rectPage1Mic, strFormatPage1Mic)
            'desen sigla
            e.Graphics.DrawImage(GetImageFromDatabase("Sigla"), New RectangleF(nPozitieStartX + 270, nPozitieStartY + 5, 210, 80))
            'desen fundal
            If CBool(DataGridView3.SelectedCells(23).Value) = True Then
                ' The background picture is placed 158 from the left and is 435 x 130. It sits 359
                ' below the top corner when cell 23 is true and 470 below it otherwise.
                e.Graphics.DrawImage(GetImageFromDatabase("Fundal"), New RectangleF(nPozitieStartX + 158, nPozitieStartY + 359, 435, 130))
            Else
                e.Graphics.DrawImage(GetImageFromDatabase("Fundal"), New RectangleF(nPozitieStartX + 158, nPozitieStartY + 470, 435, 130))
            End If

            ' When cell 34 equals 1, ANULAT is stamped in 72-point light pink across the full
            ' width, 300 below the top corner, over the table. Its font and brush go into
            ' fontNotaAnulat and brushNotaAnulat, so the clean-up at the end of the method can
            ' dispose them.
            If DataGridView3.SelectedCells(34).Value = 1 Then
                'nota anulat
                strFormatPage1Mic.Alignment = StringAlignment.Center
                rectPage1Mic = New RectangleF(nPozitieStartX, nPozitieStartY + 300, 750, 60)
                fontNotaAnulat = New Font("Arial", 72, FontStyle.Bold, GraphicsUnit.Point)
                brushNotaAnulat = New SolidBrush(Color.LightPink)
                e.Graphics.DrawString("ANULAT", fontNotaAnulat, brushNotaAnulat, rectPage1Mic, strFormatPage1Mic)
            End If
            '===========================================================

            '3. ANTETUL FACTURII
            strFormatPage1Mic.Alignment = StringAlignment.Center
            ' Both titles are centred in a 210-wide box in the middle band. The demo title starts
            ' at 90 instead of 110 below the top corner.
            If bDemoVersion = True Then
                rectPage1Mic = New RectangleF(nPozitieStartX + 270, nPozitieStartY + 90, 210, 55)
                e.Graphics.DrawString("FACTURĂ DEMO", fontTitluFactura, myBrush, rectPage1Mic, strFormatPage1Mic)
            Else
                rectPage1Mic = New RectangleF(nPozitieStartX + 270, nPozitieStartY + 110, 210, 55)
                e.Graphics.DrawString("FACTURĂ", fontTitluFactura, myBrush, rectPage1Mic, strFormatPage1Mic)
            End If
            strFormatPage1Mic.Alignment = StringAlignment.Near
            rectPage1Mic = New RectangleF(nPozitieStartX + 270, nPozitieStartY + 155, 210, 45)
            e.Graphics.DrawRectangle(myPen, System.Drawing.Rectangle.Truncate(rectPage1Mic))
            ' The series, number and date come from cells 0, 1 and 2, and the date is formatted as
            ' day.month.year inside a framed 210 x 45 box at 155.
            e.Graphics.DrawString("Seria: " & DataGridView3.SelectedCells(0).Value.ToString & Chr(13) & Chr(10) & "Nr. facturii: " & DataGridView3.SelectedCells(1).Value.ToString & Chr(13) & Chr(10) & "Data (ziua, luna, anul): " & Format(DataGridView3.SelectedCells(2).Value, "dd.MM.yyyy"), font, myBrush, rectPage1Mic, strFormatPage1Mic)

            '4. DESTINATAR/CUMPARATOR

            If bDemoVersion = True Then
                '4.
                strFormatPage1Mic.Alignment = StringAlignment.Near
                ' The buyer block takes cells 5 to 11 in the order of its labels. The demo variant
                ' differs only by adding " DEMO" after the buyer's name.
                rectPage1Mic = New RectangleF(nPozitieStartX + 480, nPozitieStartY, 250, 200)
                e.Graphics.DrawString("Cumpărător: " & DataGridView3.SelectedCells(5).Value.ToString & " DEMO" & Chr(13) & Chr(10) & "Nr. Reg. Com.: " & DataGridView3.SelectedCells(6).Value.ToString & Chr(13) & Chr(10) & "C.I.F./C.N.P.: " & DataGridView3.SelectedCells(7).Value.ToString & Chr(13) & Chr(10) & "Sediul: " & DataGridView3.SelectedCells(8).Value.ToString & Chr(13) & Chr(10) & "Judeţul: " & DataGridView3.SelectedCells(9).Value.ToString & Chr(13) & Chr(10) & "IBAN: " & DataGridView3.SelectedCells(10).Value.ToString & Chr(13) & Chr(10) & "Banca: " & DataGridView3.SelectedCells(11).Value.ToString, font, myBrush, rectPage1Mic, strFormatPage1Mic)
            Else
                strFormatPage1Mic.Alignment = StringAlignment.Near
                rectPage1Mic = New RectangleF(nPozitieStartX + 480, nPozitieStartY, 250, 200)
                e.Graphics.DrawString("Cumpărător: " & DataGridView3.SelectedCells(5).Value.ToString & Chr(13) & Chr(10) & "Nr. Reg. Com.: " & DataGridView3.SelectedCells(6).Value.ToString & Chr(13) & Chr(10) & "C.I.F./C.N.P.: " & DataGridView3.SelectedCells(7).Value.ToString & Chr(13) & Chr(10) & "Sediul: " & DataGridView3.SelectedCells(8).Value.ToString & Chr(13) & Chr(10) & "Judeţul: " & DataGridView3.SelectedCells(9).Value.ToString & Chr(13) & Chr(10) & "IBAN: " & DataGridView3.SelectedCells(10).Value.ToString & Chr(13) & Chr(10) & "Banca: " & DataGridView3.SelectedCells(11).Value.ToString, font, myBrush, rectPage1Mic, strFormatPage1Mic)
            End If

            '5. MONEDA
            strFormatPage1Mic.Alignment = StringAlignment.Far
            ' The currency line is right-aligned under the buyer block, 200 below the top corner.
            ' The rate text in cell 28 is compared with 1 as a number. With cell 27 "EUR", a rate
            ' of 4.97 and the equivalence setting on, it reads "Monedă: EUR (1 EUR = 4.97 LEI)".
            rectPage1Mic = New RectangleF(nPozitieStartX + 510, nPozitieStartY + 200, 240, 20)
            If bTiparesteDoarInLEI = True Then
                e.Graphics.DrawString("Monedă: " & "LEI", font, myBrush, rectPage1Mic, strFormatPage1Mic)
            Else
                If DataGridView3.SelectedCells(28).Value.ToString <> 1 Then
                    If bTiparesteEchivalentaLEI = True Then
                        e.Graphics.DrawString("Monedă: " & DataGridView3.SelectedCells(27).Value.ToString & " (1 " & DataGridView3.SelectedCells(27).Value.ToString & " = " & DataGridView3.SelectedCells(28).Value.ToString & " LEI)", font, myBrush, rectPage1Mic, strFormatPage1Mic)
                    Else
                        e.Graphics.DrawString("Monedă: " & DataGridView3.SelectedCells(27).Value.ToString, font, myBrush, rectPage1Mic, strFormatPage1Mic)
                    End If
                Else
                    e.Graphics.DrawString("Monedă: " & DataGridView3.SelectedCells(27).Value.ToString, font, myBrush, rectPage1Mic, strFormatPage1Mic)
                End If
            End If

            '6-7. MENTIUNI si data scadentei
            If CBool(DataGridView3.SelectedCells(3).Value) = True Then
                ' The notes start with the due date from cell 4 when cell 3 is true, followed by
                ' the free text of cell 22. When both are absent sMentiuni stays empty, and the
                ' table below gets the full height.
                sMentiuni = "Data scadentă: " & Format(DataGridView3.SelectedCells(4).Value, "dd.MM.yyyy") & Chr(13) & Chr(10)
            End If
            If DataGridView3.SelectedCells(22).Value.ToString <> "" Then sMentiuni = sMentiuni & DataGridView3.SelectedCells(22).Value.ToString

            '8. TABEL

            '0. total valoare in moneda facturii
            nTotalValoare = 0
            '1. total de plata in LEI
            nTotalDePlataLEI = 0
            '2. total valoare in LEI
            nTotalValoareLEI = 0
            '3. total TVA in LEI
            nTotalTVALEI = 0
            '4. total TVA in moneda facturii
            nTotalTVA = 0
            '5. total de plata in moneda facturii
            nTotalDePlata = 0


            '6. ANTETUL DE TABEL

            strFormatPage1Mic.Alignment = StringAlignment.Center

            ' The text of cell 37 is passed to every invoice lookup in this method. Three layouts
            ' follow: a table with a VAT rate column, a single-rate table that prints the rate
            ' once above it, and a table without VAT columns when IsNeplatitorTVA_Factura is true.
            If Not IsNeplatitorTVA_Factura(DataGridView3.SelectedCells(37).Value.ToString) Then

                ' The footer starts 849 below the top corner, at 35 + 849 = 884, which is exactly
                ' where the row area ends when there are no notes.
                nPozitieYGeneral = 849

                If Not IsCotaUnicaTVA_Factura(DataGridView3.SelectedCells(37).Value.ToString) Then

                    ' The header row has eight columns, 40, 142, 40, 80, 112, 112, 112 and 112
                    ' wide, which add up to the 750 width. The 16-high row beneath it numbers the
                    ' columns, and the value column is marked as column 3 times column 4.
                    rectPage1Mic = New RectangleF(nPozitieStartX, nPozitieStartY + 220, 40, 40)
                    e.Graphics.DrawRectangle(myPen, System.Drawing.Rectangle.Truncate(rectPage1Mic))
                    e.Graphics.DrawString("Nr. crt.", font, myBrush, rectPage1Mic, strFormatPage1Mic)

                    rectPage1Mic = New RectangleF(nPozitieStartX + 40, nPozitieStartY + 220, 142, 40)
                    e.Graphics.DrawRectangle(myPen, System.Drawing.Rectangle.Truncate(rectPage1Mic))
                    e.Graphics.DrawString("Denumirea produselor" & Chr(13) & Chr(10) & "sau a serviciilor", font, myBrush, rectPage1Mic, strFormatPage1Mic)

                    rectPage1Mic = New RectangleF(nPozitieStartX + 182, nPozitieStartY + 220, 40, 40)
                    e.Graphics.DrawRectangle(myPen, System.Drawing.Rectangle.Truncate(rectPage1Mic))
                    e.Graphics.DrawString("U.M.", font, myBrush, rectPage1Mic, strFormatPage1Mic)

                    rectPage1Mic = New RectangleF(nPozitieStartX + 222, nPozitieStartY + 220, 80, 40)
                    e.Graphics.DrawRectangle(myPen, System.Drawing.Rectangle.Truncate(rectPage1Mic))
                    e.Graphics.DrawString("Cantitatea", font, myBrush, rectPage1Mic, strFormatPage1Mic)

                    rectPage1Mic = New RectangleF(nPozitieStartX + 302, nPozitieStartY + 220, 112, 40)
                    e.Graphics.DrawRectangle(myPen, System.Drawing.Rectangle.Truncate(rectPage1Mic))
                    e.Graphics.DrawString("Preţ unitar" & Chr(13) & Chr(10) & "(fără T.V.A.)", font, myBrush, rectPage1Mic, strFormatPage1Mic)

                    rectPage1Mic = New RectangleF(nPozitieStartX + 414, nPozitieStartY + 220, 112, 40)
                    e.Graphics.DrawRectangle(myPen, System.Drawing.Rectangle.Truncate(rectPage1Mic))
                    e.Graphics.DrawString("Cota T.V.A.", font, myBrush, rectPage1Mic, strFormatPage1Mic)

                    rectPage1Mic = New RectangleF(nPozitieStartX + 526, nPozitieStartY + 220, 112, 40)
                    e.Graphics.DrawRectangle(myPen, System.Drawing.Rectangle.Truncate(rectPage1Mic))
                    e.Graphics.DrawString("Valoarea", font, myBrush, rectPage1Mic, strFormatPage1Mic)

                    rectPage1Mic = New RectangleF(nPozitieStartX + 638, nPozitieStartY + 220, 112, 40)
                    e.Graphics.DrawRectangle(myPen, System.Drawing.Rectangle.Truncate(rectPage1Mic))
                    e.Graphics.DrawString("Valoarea T.V.A.", font, myBrush, rectPage1Mic, strFormatPage1Mic)

                    'linie nr. crt.
                    rectPage1Mic = New RectangleF(nPozitieStartX, nPozitieStartY + 260, 40, 16)
                    e.Graphics.DrawRectangle(myPen, System.Drawing.Rectangle.Truncate(rectPage1Mic))
                    e.Graphics.DrawString("0", fontSmall, myBrush, rectPage1Mic, strFormatPage1Mic)

                    rectPage1Mic = New RectangleF(nPozitieStartX + 40, nPozitieStartY + 260, 142, 16)
                    e.Graphics.DrawRectangle(myPen, System.Drawing.Rectangle.Truncate(rectPage1Mic))
                    e.Graphics.DrawString("1", fontSmall, myBrush, rectPage1Mic, strFormatPage1Mic)

                    rectPage1Mic = New RectangleF(nPozitieStartX + 182, nPozitieStartY + 260, 40, 16)
                    e.Graphics.DrawRectangle(myPen, System.Drawing.Rectangle.Truncate(rectPage1Mic))
                    e.Graphics.DrawString("2", fontSmall, myBrush, rectPage1Mic, strFormatPage1Mic)

                    rectPage1Mic = New RectangleF(nPozitieStartX + 222, nPozitieStartY + 260, 80, 16)
                    e.Graphics.DrawRectangle(myPen, System.Drawing.Rectangle.Truncate(rectPage1Mic))
                    e.Graphics.DrawString("3", fontSmall, myBrush, rectPage1Mic, strFormatPage1Mic)

                    rectPage1Mic = New RectangleF(nPozitieStartX + 302, nPozitieStartY + 260, 112, 16)
                    e.Graphics.DrawRectangle(myPen, System.Drawing.Rectangle.Truncate(rectPage1Mic))
                    e.Graphics.DrawString("4", fontSmall, myBrush, rectPage1Mic, strFormatPage1Mic)

                    rectPage1Mic = New RectangleF(nPozitieStartX + 414, nPozitieStartY + 260, 112, 16)
                    e.Graphics.DrawRectangle(myPen, System.Drawing.Rectangle.Truncate(rectPage1Mic))
                    e.Graphics.DrawString("5", fontSmall, myBrush, rectPage1Mic, strFormatPage1Mic)

                    rectPage1Mic = New RectangleF(nPozitieStartX + 526, nPozitieStartY + 260, 112, 16)
                    e.Graphics.DrawRectangle(myPen, System.Drawing.Rectangle.Truncate(rectPage1Mic))
                    e.Graphics.DrawString("6 (3x4)", fontSmall, myBrush, rectPage1Mic, strFormatPage1Mic)

                    rectPage1Mic = New RectangleF(nPozitieStartX + 638, nPozitieStartY + 260, 112, 16)
                    e.Graphics.DrawRectangle(myPen, System.Drawing.Rectangle.Truncate(rectPage1Mic))
                    e.Graphics.DrawString("7", fontSmall, myBrush, rectPage1Mic, strFormatPage1Mic)
                    '============================

                    '============================
                    'domeniul liniilor din tabel
                    Dim domeniu_linii As Integer
                    ' The row area runs from 311 down to 884, which is 573 high, when there are no
                    ' notes. With notes it loses the height of the notes box: 45 normally, or 90
                    ' when bSpatiuDubluMentiuni is true, leaving 528 or 483. The setting is
                    ' converted to Boolean only when it is not empty.
                    If sMentiuni <> "" Then
                        If appSettings.GetSetting("bSpatiuDubluMentiuni") <> "" Then
                            If appSettings.GetSetting("bSpatiuDubluMentiuni") = True Then
                                domeniu_linii = 483
                            Else
                                domeniu_linii = 528
                            End If
                        Else
                            domeniu_linii = 528
                        End If
                    Else
                        domeniu_linii = 573
                    End If

                    ' The column frames are drawn once for the whole area. Product rows are drawn
                    ' over them, clipped to it below.
                    rectPage1Mic = New RectangleF(nPozitieStartX, nPozitieStartY + 276, 40, domeniu_linii)
                    e.Graphics.DrawRectangle(myPen, System.Drawing.Rectangle.Truncate(rectPage1Mic))
                    rectPage1Mic = New RectangleF(nPozitieStartX + 40, nPozitieStartY + 276, 142, domeniu_linii)
                    e.Graphics.DrawRectangle(myPen, System.Drawing.Rectangle.Truncate(rectPage1Mic))
                    rectPage1Mic = New RectangleF(nPozitieStartX + 182, nPozitieStartY + 276, 40, domeniu_linii)
                    e.Graphics.DrawRectangle(myPen, System.Drawing.Rectangle.Truncate(rectPage1Mic))
                    rectPage1Mic = New RectangleF(nPozitieStartX + 222, nPozitieStartY + 276, 80, domeniu_linii)
                    e.Graphics.DrawRectangle(myPen, System.Drawing.Rectangle.Truncate(rectPage1Mic))
                    rectPage1Mic = New RectangleF(nPozitieStartX + 302, nPozitieStartY + 276, 112, domeniu_linii)
                    e.Graphics.DrawRectangle(myPen, System.Drawing.Rectangle.Truncate(rectPage1Mic))
                    rectPage1Mic = New RectangleF(nPozitieStartX + 414, nPozitieStartY + 276, 112, domeniu_linii)
                    e.Graphics.DrawRectangle(myPen, System.Drawing.Rectangle.Truncate(rectPage1Mic))
                    rectPage1Mic = New RectangleF(nPozitieStartX + 526, nPozitieStartY + 276, 112, domeniu_linii)
                    e.Graphics.DrawRectangle(myPen, System.Drawing.Rectangle.Truncate(rectPage1Mic))
                    rectPage1Mic = New RectangleF(nPozitieStartX + 638, nPozitieStartY + 276, 112, domeniu_linii)
                    e.Graphics.DrawRectangle(myPen, System.Drawing.Rectangle.Truncate(rectPage1Mic))

                    ' Get_PS_Factura is called for cell 37's invoice before arr is read. arr is
                    ' then used as one flat list of strings, seven per product row, in this order:
                    ' name, unit, quantity, unit price, value, VAT rate text and VAT amount, as
                    ' the index steps below show.
                    Call Get_PS_Factura(DataGridView3.SelectedCells(37).Value.ToString)

                    Dim z As Integer = 0
                    Dim strArr_buff1() As String = DirectCast(arr.ToArray(GetType(String)), String())
                    ' Seven strings make one row, so 21 strings give dim_fakt = 3. With no strings
                    ' the loop never runs, and the page shows an empty table with zero totals.
                    Dim dim_fakt As Integer = strArr_buff1.Length / 7

                    ' The rows that fit in the table make one page's share. Every invoice page runs the
                    ' loop over all rows, so the totals stay the invoice's, but shows only its own share:
                    ' rows of earlier pages are shifted up out of the table, those of later pages fall
                    ' below it, and the clip keeps both off the rest of the page.
                    Dim nRanduriPePagina As Integer = Math.Max(1, Int(domeniu_linii / nInaltimeLinie))
                    ' Saving the graphics state lets the clip and the shift below be undone after
                    ' the rows, so the notes and footer are drawn in place. With 30-high rows and
                    ' no notes, 19 rows fit in 573. Page index 1 shifts everything up by 570, so
                    ' row 20, drawn at 881, lands at 311 at the top of the table.
                    Dim stareGrafica = e.Graphics.Save()
                    e.Graphics.SetClip(New RectangleF(nPozitieStartX, nPozitieStartY + 276, 750, nRanduriPePagina * nInaltimeLinie))
                    e.Graphics.TranslateTransform(0, -pageCount * nRanduriPePagina * nInaltimeLinie)
                    For line = 1 To dim_fakt
                        'Nr. crt.
                        strFormatPage1Mic.Dispose()
                        strFormatPage1Mic = New StringFormat(StringFormatFlags.NoClip)
                        ' The row top is 35 + 276 + (line - 1) × nInaltimeLinie; with the default
                        ' 30 the third line starts at 371. The StringFormat is recreated per cell
                        ' because its alignment changes from column to column.
                        strFormatPage1Mic.Alignment = StringAlignment.Center : rectPage1Mic = New RectangleF(nPozitieStartX, nPozitieStartY + 276 + (line - 1) * nInaltimeLinie, 40, nInaltimeLinie)
                        e.Graphics.DrawString(line.ToString, font, myBrush, rectPage1Mic, strFormatPage1Mic)
                        'Denumire
                        strFormatPage1Mic.Dispose()
                        strFormatPage1Mic = New StringFormat(StringFormatFlags.NoClip)
                        strFormatPage1Mic.Alignment = StringAlignment.Near : rectPage1Mic = New RectangleF(nPozitieStartX + 40, nPozitieStartY + 276 + (line - 1) * nInaltimeLinie, 142, nInaltimeLinie)
                        ' z walks the flat array. For the first row it reads 0 for the name, 1 for
                        ' the unit, 2 for the quantity and 3 for the unit price, and each read
                        ' moves it past the field it used.
                        e.Graphics.DrawString(strArr_buff1(z), font, myBrush, rectPage1Mic, strFormatPage1Mic) : z = z + 1
                        'UM
                        strFormatPage1Mic.Dispose()
                        strFormatPage1Mic = New StringFormat(StringFormatFlags.NoClip)
                        strFormatPage1Mic.Alignment = StringAlignment.Center : rectPage1Mic = New RectangleF(nPozitieStartX + 182, nPozitieStartY + 276 + (line - 1) * nInaltimeLinie, 40, nInaltimeLinie)
                        e.Graphics.DrawString(strArr_buff1(z), font, myBrush, rectPage1Mic, strFormatPage1Mic) : z = z + 1
                        'Cant.
                        rectPage1Mic = New RectangleF(nPozitieStartX + 222, nPozitieStartY + 276 + (line - 1) * nInaltimeLinie, 80, nInaltimeLinie)
                        e.Graphics.DrawString(strArr_buff1(z), font, myBrush, rectPage1Mic, strFormatPage1Mic) : z = z + 1

                        'Pret Unitar
                        rectPage1Mic = New RectangleF(nPozitieStartX + 302, nPozitieStartY + 276 + (line - 1) * nInaltimeLinie, 112, nInaltimeLinie)
                        If DataGridView3.SelectedCells(28).Value.ToString <> 1 Then
                            If bTiparesteDoarInLEI = True Then
                                ' In LEI-only mode the unit price is multiplied by the rate before
                                ' formatting: a price of 10 at rate 5 prints as 50 in the
                                ' sZecimale format.
                                e.Graphics.DrawString((CDbl(strArr_buff1(z)) * CDbl(DataGridView3.SelectedCells(28).Value.ToString())).ToString(sZecimale), font, myBrush, rectPage1Mic, strFormatPage1Mic)
                            Else
                                If bTiparesteEchivalentaLEI = True Then
                                    e.Graphics.DrawString(CDbl(strArr_buff1(z)).ToString(sZecimale) & " " & DataGridView3.SelectedCells(27).Value.ToString() & Chr(13) & Chr(10) & "[" & (CDbl(strArr_buff1(z)) * CDbl(DataGridView3.SelectedCells(28).Value.ToString())).ToString(sZecimale) & " LEI]", font, myBrush, rectPage1Mic, strFormatPage1Mic)
                                Else
                                    e.Graphics.DrawString(CDbl(strArr_buff1(z)).ToString(sZecimale), font, myBrush, rectPage1Mic, strFormatPage1Mic)
                                End If
                            End If
                        Else
                            e.Graphics.DrawString(CDbl(strArr_buff1(z)).ToString(sZecimale), font, myBrush, rectPage1Mic, strFormatPage1Mic)
                        End If

                        ' Jumps from the unit price over the value to the VAT rate text, which is
                        ' printed as given. The step back after it returns z to the value.
                        z = z + 2

                        'Cota TVA %
                        rectPage1Mic = New RectangleF(nPozitieStartX + 414, nPozitieStartY + 276 + (line - 1) * nInaltimeLinie, 112, nInaltimeLinie)
                        e.Graphics.DrawString(strArr_buff1(z), font, myBrush, rectPage1Mic, strFormatPage1Mic)

                        'linia de pret individuala
                        z = z - 1

                        'Valoarea
                        rectPage1Mic = New RectangleF(nPozitieStartX + 526, nPozitieStartY + 276 + (line - 1) * nInaltimeLinie, 112, nInaltimeLinie)
                        If DataGridView3.SelectedCells(28).Value.ToString <> 1 Then
                            If bTiparesteDoarInLEI = True Then
                                ' In LEI-only mode the value is rebuilt: the converted unit price
                                ' is rounded through sZecimale and then multiplied by the quantity
                                ' two fields back. With a two-decimal format, a price of 10.333,
                                ' rate 2 and quantity 3 give 20.67 x 3 = 62.01.
                                e.Graphics.DrawString((CDbl((CDbl(strArr_buff1(z - 1)) * CDbl(DataGridView3.SelectedCells(28).Value.ToString())).ToString(sZecimale)) * CDbl(strArr_buff1(z - 2))).ToString(sZecimale), font, myBrush, rectPage1Mic, strFormatPage1Mic)
                            Else
                                If bTiparesteEchivalentaLEI = True Then
                                    e.Graphics.DrawString(CDbl(strArr_buff1(z)).ToString(sZecimale) & " " & DataGridView3.SelectedCells(27).Value.ToString() & Chr(13) & Chr(10) & "[" & (CDbl(strArr_buff1(z)) * CDbl(DataGridView3.SelectedCells(28).Value.ToString())).ToString(sZecimale) & " LEI]", font, myBrush, rectPage1Mic, strFormatPage1Mic)
                                Else
                                    e.Graphics.DrawString(CDbl(strArr_buff1(z)).ToString(sZecimale), font, myBrush, rectPage1Mic, strFormatPage1Mic)
                                End If
                            End If
                        Else
                            e.Graphics.DrawString(CDbl(strArr_buff1(z)).ToString(sZecimale), font, myBrush, rectPage1Mic, strFormatPage1Mic)
                        End If


                        'total valoare in LEI si in moneda facturii
                        If DataGridView3.SelectedCells(28).Value.ToString <> 1 Then nTotalValoareLEI = nTotalValoareLEI + CDbl((CDbl(strArr_buff1(z)) * CDbl(DataGridView3.SelectedCells(28).Value.ToString())).ToString(sZecimale))
                        ' The LEI value total above adds each line's converted value after
                        ' rounding it through sZecimale. The currency total adds the stored value
                        ' with no rounding.
                        nTotalValoare = nTotalValoare + CDbl(strArr_buff1(z))

                        ' Moves from the value to the VAT amount. z - 1 is then the rate text and
                        ' z - 2 the value, which the LEI figures below use.
                        z = z + 2

                        'TVA
                        rectPage1Mic = New RectangleF(nPozitieStartX + 638, nPozitieStartY + 276 + (line - 1) * nInaltimeLinie, 112, nInaltimeLinie)
                        If DataGridView3.SelectedCells(28).Value.ToString <> 1 Then
                            If bTiparesteDoarInLEI = True Then
                                ' For the listed rate texts, the LEI VAT is computed again from
                                ' the line value: a 19% line with value 100 at rate 5 gives 100 x
                                ' 5 x 0.19 = 95. Any other text, including one spelled differently
                                ' such as "19 %", falls to Case Else, which converts the stored
                                ' VAT amount instead.
                                Select Case strArr_buff1(z - 1)
                                    Case "5%"
                                        e.Graphics.DrawString((CDbl(strArr_buff1(z - 2)) * CDbl(DataGridView3.SelectedCells(28).Value.ToString()) * 0.05).ToString(sZecimale), font, myBrush, rectPage1Mic, strFormatPage1Mic)
                                        nTotalTVALEI = nTotalTVALEI + (CDbl(strArr_buff1(z - 2)) * CDbl(DataGridView3.SelectedCells(28).Value.ToString()) * 0.05)
                                    Case "9%"
                                        e.Graphics.DrawString((CDbl(strArr_buff1(z - 2)) * CDbl(DataGridView3.SelectedCells(28).Value.ToString()) * 0.09).ToString(sZecimale), font, myBrush, rectPage1Mic, strFormatPage1Mic)
                                        nTotalTVALEI = nTotalTVALEI + (CDbl(strArr_buff1(z - 2)) * CDbl(DataGridView3.SelectedCells(28).Value.ToString()) * 0.09)
                                    Case "19%"
                                        e.Graphics.DrawString((CDbl(strArr_buff1(z - 2)) * CDbl(DataGridView3.SelectedCells(28).Value.ToString()) * 0.19).ToString(sZecimale), font, myBrush, rectPage1Mic, strFormatPage1Mic)
                                        nTotalTVALEI = nTotalTVALEI + (CDbl(strArr_buff1(z - 2)) * CDbl(DataGridView3.SelectedCells(28).Value.ToString()) * 0.19)
                                    Case "20%"
                                        e.Graphics.DrawString((CDbl(strArr_buff1(z - 2)) * CDbl(DataGridView3.SelectedCells(28).Value.ToString()) * 0.2).ToString(sZecimale), font, myBrush, rectPage1Mic, strFormatPage1Mic)
                                        nTotalTVALEI = nTotalTVALEI + (CDbl(strArr_buff1(z - 2)) * CDbl(DataGridView3.SelectedCells(28).Value.ToString()) * 0.2)
                                    Case "24%"
                                        e.Graphics.DrawString((CDbl(strArr_buff1(z - 2)) * CDbl(DataGridView3.SelectedCells(28).Value.ToString()) * 0.24).ToString(sZecimale), font, myBrush, rectPage1Mic, strFormatPage1Mic)
                                        nTotalTVALEI = nTotalTVALEI + (CDbl(strArr_buff1(z - 2)) * CDbl(DataGridView3.SelectedCells(28).Value.ToString()) * 0.24)
                                    Case Else
                                        e.Graphics.DrawString((CDbl(strArr_buff1(z)) * CDbl(DataGridView3.SelectedCells(28).Value.ToString())).ToString(sZecimale), font, myBrush, rectPage1Mic, strFormatPage1Mic)
                                        nTotalTVALEI = nTotalTVALEI + CDbl(strArr_buff1(z)) * CDbl(DataGridView3.SelectedCells(28).Value.ToString())
                                End Select
                            Else
                                If bTiparesteEchivalentaLEI = True Then
                                    ' Uses the same rate table, but prints the stored VAT amount
                                    ' in the invoice currency and puts the LEI amount, computed
                                    ' from the value, in brackets beneath it.
                                    Select Case strArr_buff1(z - 1)
                                        Case "5%"
                                            e.Graphics.DrawString(CDbl(strArr_buff1(z)).ToString(sZecimale) & " " & DataGridView3.SelectedCells(27).Value.ToString() & Chr(13) & Chr(10) & "[" & (CDbl(strArr_buff1(z - 2)) * CDbl(DataGridView3.SelectedCells(28).Value.ToString()) * 0.05).ToString(sZecimale) & " LEI]", font, myBrush, rectPage1Mic, strFormatPage1Mic)
                                            nTotalTVALEI = nTotalTVALEI + (CDbl(strArr_buff1(z - 2)) * CDbl(DataGridView3.SelectedCells(28).Value.ToString()) * 0.05)
                                        Case "9%"
                                            e.Graphics.DrawString(CDbl(strArr_buff1(z)).ToString(sZecimale) & " " & DataGridView3.SelectedCells(27).Value.ToString() & Chr(13) & Chr(10) & "[" & (CDbl(strArr_buff1(z - 2)) * CDbl(DataGridView3.SelectedCells(28).Value.ToString()) * 0.09).ToString(sZecimale) & " LEI]", font, myBrush, rectPage1Mic, strFormatPage1Mic)
                                            nTotalTVALEI = nTotalTVALEI + (CDbl(strArr_buff1(z - 2)) * CDbl(DataGridView3.SelectedCells(28).Value.ToString()) * 0.09)
                                        Case "19%"
                                            e.Graphics.DrawString(CDbl(strArr_buff1(z)).ToString(sZecimale) & " " & DataGridView3.SelectedCells(27).Value.ToString() & Chr(13) & Chr(10) & "[" & (CDbl(strArr_buff1(z - 2)) * CDbl(DataGridView3.SelectedCells(28).Value.ToString()) * 0.19).ToString(sZecimale) & " LEI]", font, myBrush, rectPage1Mic, strFormatPage1Mic)
                                            nTotalTVALEI = nTotalTVALEI + (CDbl(strArr_buff1(z - 2)) * CDbl(DataGridView3.SelectedCells(28).Value.ToString()) * 0.19)
                                        Case "20%"
                                            e.Graphics.DrawString(CDbl(strArr_buff1(z)).ToString(sZecimale) & " " & DataGridView3.SelectedCells(27).Value.ToString() & Chr(13) & Chr(10) & "[" & (CDbl(strArr_buff1(z - 2)) * CDbl(DataGridView3.SelectedCells(28).Value.ToString()) * 0.2).ToString(sZecimale) & " LEI]", font, myBrush, rectPage1Mic, strFormatPage1Mic)
                                            nTotalTVALEI = nTotalTVALEI + (CDbl(strArr_buff1(z - 2)) * CDbl(DataGridView3.SelectedCells(28).Value.ToString()) * 0.2)
                                        Case "24%"
                                            e.Graphics.DrawString(CDbl(strArr_buff1(z)).ToString(sZecimale) & " " & DataGridView3.SelectedCells(27).Value.ToString() & Chr(13) & Chr(10) & "[" & (CDbl(strArr_buff1(z - 2)) * CDbl(DataGridView3.SelectedCells(28).Value.ToString()) * 0.24).ToString(sZecimale) & " LEI]", font, myBrush, rectPage1Mic, strFormatPage1Mic)
                                            nTotalTVALEI = nTotalTVALEI + (CDbl(strArr_buff1(z - 2)) * CDbl(DataGridView3.SelectedCells(28).Value.ToString()) * 0.24)
                                        Case Else
                                            e.Graphics.DrawString(CDbl(strArr_buff1(z)).ToString(sZecimale) & " " & DataGridView3.SelectedCells(27).Value.ToString() & Chr(13) & Chr(10) & "[" & (CDbl(strArr_buff1(z)) * CDbl(DataGridView3.SelectedCells(28).Value.ToString())).ToString(sZecimale) & " LEI]", font, myBrush, rectPage1Mic, strFormatPage1Mic)
                                            nTotalTVALEI = nTotalTVALEI + CDbl(strArr_buff1(z)) * CDbl(DataGridView3.SelectedCells(28).Value.ToString())
                                    End Select
                                Else
                                    e.Graphics.DrawString(CDbl(strArr_buff1(z)).ToString(sZecimale), font, myBrush, rectPage1Mic, strFormatPage1Mic)
                                End If
                            End If
                        Else
                            e.Graphics.DrawString(CDbl(strArr_buff1(z)).ToString(sZecimale), font, myBrush, rectPage1Mic, strFormatPage1Mic)
                        End If


                        'total TVA
                        nTotalTVA = nTotalTVA + CDbl(strArr_buff1(z))

                        ' Moves past the VAT amount to the next row's name, seven strings after
                        ' this row began. nTotalTVA above adds the stored VAT amount in every
                        ' display mode.
                        z = z + 1

                        'linie
                        If appSettings.GetSetting("bLinieDespartitoare") <> "" Then
                            ' The optional separator is drawn along the top edge of each row, so
                            ' the first one lies on the top border of the row area, and the last
                            ' row has no line under it.
                            If appSettings.GetSetting("bLinieDespartitoare") = True Then
                                e.Graphics.DrawLine(myPen, nPozitieStartX, nPozitieStartY + 276 + (line - 1) * nInaltimeLinie, nPozitieStartX + 750, nPozitieStartY + 276 + (line - 1) * nInaltimeLinie)
                            End If
                        End If

                    Next
                    ' Restore removes the clip and the page shift. Everything after this point is
                    ' drawn at its own position, identically on every invoice page.
                    e.Graphics.Restore(stareGrafica)
                    ' The receipt comes after the last page that has rows.
                    nPaginiFactura = Math.Max(1, Math.Ceiling(dim_fakt / nRanduriPePagina))

                    ' Every invoice page runs the loop over all rows, so these totals belong to
                    ' the whole invoice, and each invoice page prints the same totals and footer.
                    nTotalDePlata = nTotalValoare + nTotalTVA
                    nTotalDePlataLEI = nTotalValoareLEI + nTotalTVALEI
                    strFormatPage1Mic.Alignment = StringAlignment.Near
                    '8.1.
                    If sMentiuni <> "" Then
                        '9.2.
                        Dim y_aditional As Integer = 45
                        If appSettings.GetSetting("bSpatiuDubluMentiuni") <> "" Then
                            If appSettings.GetSetting("bSpatiuDubluMentiuni") = True Then y_aditional = 90
                        End If

                        ' The notes box ends where the footer starts. With the default 45 it spans
                        ' from 839 to 884, which matches the 528-high row area that ends at 839.
                        rectPage1Mic = New RectangleF(nPozitieStartX, nPozitieStartY + nPozitieYGeneral - y_aditional, 750, y_aditional)
                        e.Graphics.DrawRectangle(myPen, System.Drawing.Rectangle.Truncate(rectPage1Mic))
                        e.Graphics.DrawString(sMentiuni, font, myBrush, rectPage1Mic, strFormatPage1Mic)
                    End If
                    '============================

                    '11. semnatura si stampila furnizor
                    e.Graphics.DrawImage(GetImageFromDatabase("SemnaturaStampila"), New RectangleF(nPozitieStartX, nPozitieStartY + nPozitieYGeneral, 140, 136))
                    ' The signature image is drawn first, and the 140 x 136 frame and caption are
                    ' drawn over it at the footer's left. The preparer line from cells 29 to 33
                    ' uses the lower 53 of the box, starting 83 down.
                    rectPage1Mic = New RectangleF(nPozitieStartX, nPozitieStartY + nPozitieYGeneral, 140, 136)
                    e.Graphics.DrawRectangle(myPen, System.Drawing.Rectangle.Truncate(rectPage1Mic))
                    e.Graphics.DrawString("Semnătura şi ştampila furnizorului", font, myBrush, rectPage1Mic, strFormatPage1Mic)
                    rectPage1Mic = New RectangleF(nPozitieStartX, nPozitieStartY + nPozitieYGeneral + 83, 140, 53)
                    e.Graphics.DrawString("Întocmit de:" & Chr(13) & Chr(10) & DataGridView3.SelectedCells(29).Value.ToString & Chr(13) & Chr(10) & DataGridView3.SelectedCells(30).Value.ToString & " seria " & DataGridView3.SelectedCells(31).Value.ToString & " nr. " & DataGridView3.SelectedCells(32).Value.ToString & " CNP: " & DataGridView3.SelectedCells(33).Value.ToString, fontSmall, myBrush, rectPage1Mic, strFormatPage1Mic)

                    '12. date privind expeditia
                    rectPage1Mic = New RectangleF(nPozitieStartX + 140, nPozitieStartY + nPozitieYGeneral, 274, 136)
                    e.Graphics.DrawRectangle(myPen, System.Drawing.Rectangle.Truncate(rectPage1Mic))
                    ' The shipping details from cells 12 to 18 are printed when
                    ' bTiparesteInfoExpeditie is empty or true. The frame is drawn either way, so
                    ' the footer layout stays the same.
                    If appSettings.GetSetting("bTiparesteInfoExpeditie") = "" OrElse appSettings.GetSetting("bTiparesteInfoExpeditie") = True Then e.Graphics.DrawString("Date privind expediţia" & Chr(13) & Chr(10) & "Numele delegatului " & DataGridView3.SelectedCells(12).Value.ToString & Chr(13) & Chr(10) & "B.I./C.I. seria " & DataGridView3.SelectedCells(13).Value.ToString & " nr. " & DataGridView3.SelectedCells(14).Value.ToString & Chr(13) & Chr(10) & "eliberat(ă) de " & DataGridView3.SelectedCells(15).Value.ToString & Chr(13) & Chr(10) & "Mijlocul de transport " & DataGridView3.SelectedCells(16).Value.ToString & " nr. " & DataGridView3.SelectedCells(17).Value.ToString & Chr(13) & Chr(10) & "Expedierea s-a făcut în prezenţa noastră la" & Chr(13) & Chr(10) & "data de " & Format(DataGridView3.SelectedCells(18).Value, "dd.MM.yyyy HH:mm"), font, myBrush, rectPage1Mic, strFormatPage1Mic)

                    '13. total general

                    'total
                    rectPage1Mic = New RectangleF(nPozitieStartX + 414, nPozitieStartY + nPozitieYGeneral, 112, 68)
                    ' The footer columns line up with the table. The totals sit under the value
                    ' column at 526 and the VAT column at 638, and the Total and receipt-signature
                    ' labels are stacked in the 414 column.
                    e.Graphics.DrawRectangle(myPen, System.Drawing.Rectangle.Truncate(rectPage1Mic))
                    e.Graphics.DrawString("Total", font, myBrush, rectPage1Mic, strFormatPage1Mic)
                    '===============================

                    'semnatura de primire
                    rectPage1Mic = New RectangleF(nPozitieStartX + 414, nPozitieStartY + nPozitieYGeneral + 68, 112, 68)
                    e.Graphics.DrawRectangle(myPen, System.Drawing.Rectangle.Truncate(rectPage1Mic))
                    e.Graphics.DrawString("Semnătura de primire", font, myBrush, rectPage1Mic, strFormatPage1Mic)

                    strFormatPage1Mic.Alignment = StringAlignment.Center

                    '=================================

                    'valoarea

                    rectPage1Mic = New RectangleF(nPozitieStartX + 526, nPozitieStartY + nPozitieYGeneral, 112, 68)
                    e.Graphics.DrawRectangle(myPen, System.Drawing.Rectangle.Truncate(rectPage1Mic))

                    ' The totals follow the same three modes as the rows: LEI-only, currency with
                    ' a bracketed LEI line, or currency only. A rate of 1 always prints the
                    ' currency figure.
                    If DataGridView3.SelectedCells(28).Value.ToString <> 1 Then

                        If bTiparesteDoarInLEI = True Then
                            e.Graphics.DrawString(nTotalValoareLEI.ToString(sZecimale), font, myBrush, rectPage1Mic, strFormatPage1Mic)
                        Else
                            If bTiparesteEchivalentaLEI = True Then
                                e.Graphics.DrawString(nTotalValoare.ToString(sZecimale) & " " & DataGridView3.SelectedCells(27).Value.ToString() & Chr(13) & Chr(10) & "[" & nTotalValoareLEI.ToString(sZecimale) & " LEI]", font, myBrush, rectPage1Mic, strFormatPage1Mic)
                            Else
                                e.Graphics.DrawString(nTotalValoare.ToString(sZecimale), font, myBrush, rectPage1Mic, strFormatPage1Mic)
                            End If
                        End If
                    Else
                        e.Graphics.DrawString(nTotalValoare.ToString(sZecimale), font, myBrush, rectPage1Mic, strFormatPage1Mic)
                    End If

                    rectPage1Mic = New RectangleF(nPozitieStartX + 638, nPozitieStartY + nPozitieYGeneral, 112, 68)
                    e.Graphics.DrawRectangle(myPen, System.Drawing.Rectangle.Truncate(rectPage1Mic))

                    If DataGridView3.SelectedCells(28).Value.ToString <> 1 Then
                        If bTiparesteDoarInLEI = True Then
                            e.Graphics.DrawString(nTotalTVALEI.ToString(sZecimale), font, myBrush, rectPage1Mic, strFormatPage1Mic)
                        Else
                            If bTiparesteEchivalentaLEI = True Then
                                e.Graphics.DrawString(nTotalTVA.ToString(sZecimale) & " " & DataGridView3.SelectedCells(27).Value.ToString() & Chr(13) & Chr(10) & "[" & nTotalTVALEI.ToString(sZecimale) & " LEI]", font, myBrush, rectPage1Mic, strFormatPage1Mic)
                            Else
                                e.Graphics.DrawString(nTotalTVA.ToString(sZecimale), font, myBrush, rectPage1Mic, strFormatPage1Mic)
                            End If
                        End If
                    Else
                        e.Graphics.DrawString(nTotalTVA.ToString(sZecimale), font, myBrush, rectPage1Mic, strFormatPage1Mic)
                    End If

                    'total de plata
                    rectPage1Mic = New RectangleF(nPozitieStartX + 526, nPozitieStartY + nPozitieYGeneral + 68, 224, 68)
                    e.Graphics.DrawRectangle(myPen, System.Drawing.Rectangle.Truncate(rectPage1Mic))
                    e.Graphics.DrawString("Total de plată (col. 6 + col. 7)", font, myBrush, rectPage1Mic, strFormatPage1Mic)

                    ' The amount due starts 20 below its caption and uses the larger bold font, so
                    ' it stands out from the value and VAT totals above it.
                    rectPage1Mic = New RectangleF(nPozitieStartX + 526, nPozitieStartY + nPozitieYGeneral + 88, 224, 48)

                    If DataGridView3.SelectedCells(28).Value.ToString <> 1 Then
                        If bTiparesteDoarInLEI = True Then
                            e.Graphics.DrawString(nTotalDePlataLEI.ToString(sZecimale), fontNumeFurnizor, myBrush, rectPage1Mic, strFormatPage1Mic)
                        Else
                            If bTiparesteEchivalentaLEI = True Then
                                e.Graphics.DrawString(nTotalDePlata.ToString(sZecimale) & " " & DataGridView3.SelectedCells(27).Value.ToString() & Chr(13) & Chr(10) & "[" & nTotalDePlataLEI.ToString(sZecimale) & " LEI]", fontNumeFurnizor, myBrush, rectPage1Mic, strFormatPage1Mic)
                            Else
                                e.Graphics.DrawString(nTotalDePlata.ToString(sZecimale), fontNumeFurnizor, myBrush, rectPage1Mic, strFormatPage1Mic)
                            End If
                        End If
                    Else
                        e.Graphics.DrawString(nTotalDePlata.ToString(sZecimale), fontNumeFurnizor, myBrush, rectPage1Mic, strFormatPage1Mic)
                    End If

                    strFormatPage1Mic.Alignment = StringAlignment.Near

                Else

                    'Cota TVA Unica
                    rectPage1Mic = New RectangleF(nPozitieStartX + 250, nPozitieStartY + 200, 250, 20)
                    ' A single-rate invoice prints its rate once, below the header at 200, and has
                    ' no rate column. The name column grows from 142 to 254, so the widths still
                    ' add up to 750.
                    e.Graphics.DrawString("Cotă TVA: " & GetCotaTVAUnica_Factura(DataGridView3.SelectedCells(37).Value.ToString), font, myBrush, rectPage1Mic, strFormatPage1Mic)

                    'Antet tabel
                    rectPage1Mic = New RectangleF(nPozitieStartX, nPozitieStartY + 220, 40, 40)
                    e.Graphics.DrawRectangle(myPen, System.Drawing.Rectangle.Truncate(rectPage1Mic))
                    e.Graphics.DrawString("Nr. crt.", font, myBrush, rectPage1Mic, strFormatPage1Mic)

                    rectPage1Mic = New RectangleF(nPozitieStartX + 40, nPozitieStartY + 220, 254, 40)
                    e.Graphics.DrawRectangle(myPen, System.Drawing.Rectangle.Truncate(rectPage1Mic))
                    e.Graphics.DrawString("Denumirea produselor" & Chr(13) & Chr(10) & "sau a serviciilor", font, myBrush, rectPage1Mic, strFormatPage1Mic)

                    rectPage1Mic = New RectangleF(nPozitieStartX + 294, nPozitieStartY + 220, 40, 40)
                    e.Graphics.DrawRectangle(myPen, System.Drawing.Rectangle.Truncate(rectPage1Mic))
                    e.Graphics.DrawString("U.M.", font, myBrush, rectPage1Mic, strFormatPage1Mic)

                    rectPage1Mic = New RectangleF(nPozitieStartX + 334, nPozitieStartY + 220, 80, 40)
                    e.Graphics.DrawRectangle(myPen, System.Drawing.Rectangle.Truncate(rectPage1Mic))
                    e.Graphics.DrawString("Cantitatea", font, myBrush, rectPage1Mic, strFormatPage1Mic)

                    rectPage1Mic = New RectangleF(nPozitieStartX + 414, nPozitieStartY + 220, 112, 40)
                    e.Graphics.DrawRectangle(myPen, System.Drawing.Rectangle.Truncate(rectPage1Mic))
                    e.Graphics.DrawString("Preţ unitar" & Chr(13) & Chr(10) & "(fără T.V.A.)", font, myBrush, rectPage1Mic, strFormatPage1Mic)

                    rectPage1Mic = New RectangleF(nPozitieStartX + 526, nPozitieStartY + 220, 112, 40)
                    e.Graphics.DrawRectangle(myPen, System.Drawing.Rectangle.Truncate(rectPage1Mic))
                    e.Graphics.DrawString("Valoarea", font, myBrush, rectPage1Mic, strFormatPage1Mic)

                    rectPage1Mic = New RectangleF(nPozitieStartX + 638, nPozitieStartY + 220, 112, 40)
                    e.Graphics.DrawRectangle(myPen, System.Drawing.Rectangle.Truncate(rectPage1Mic))
                    e.Graphics.DrawString("Valoarea T.V.A.", font, myBrush, rectPage1Mic, strFormatPage1Mic)

                    'linie nr. crt.

                    rectPage1Mic = New RectangleF(nPozitieStartX, nPozitieStartY + 260, 40, 16)
                    e.Graphics.DrawRectangle(myPen, System.Drawing.Rectangle.Truncate(rectPage1Mic))
                    e.Graphics.DrawString("0", fontSmall, myBrush, rectPage1Mic, strFormatPage1Mic)

                    rectPage1Mic = New RectangleF(nPozitieStartX + 40, nPozitieStartY + 260, 254, 16)
                    e.Graphics.DrawRectangle(myPen, System.Drawing.Rectangle.Truncate(rectPage1Mic))
                    e.Graphics.DrawString("1", fontSmall, myBrush, rectPage1Mic, strFormatPage1Mic)

                    rectPage1Mic = New RectangleF(nPozitieStartX + 294, nPozitieStartY + 260, 40, 16)
                    e.Graphics.DrawRectangle(myPen, System.Drawing.Rectangle.Truncate(rectPage1Mic))
                    e.Graphics.DrawString("2", fontSmall, myBrush, rectPage1Mic, strFormatPage1Mic)

                    rectPage1Mic = New RectangleF(nPozitieStartX + 334, nPozitieStartY + 260, 80, 16)
                    e.Graphics.DrawRectangle(myPen, System.Drawing.Rectangle.Truncate(rectPage1Mic))
                    e.Graphics.DrawString("3", fontSmall, myBrush, rectPage1Mic, strFormatPage1Mic)

                    rectPage1Mic = New RectangleF(nPozitieStartX + 414, nPozitieStartY + 260, 112, 16)
                    e.Graphics.DrawRectangle(myPen, System.Drawing.Rectangle.Truncate(rectPage1Mic))
                    e.Graphics.DrawString("4", fontSmall, myBrush, rectPage1Mic, strFormatPage1Mic)

                    rectPage1Mic = New RectangleF(nPozitieStartX + 526, nPozitieStartY + 260, 112, 16)
                    e.Graphics.DrawRectangle(myPen, System.Drawing.Rectangle.Truncate(rectPage1Mic))
                    e.Graphics.DrawString("6 (3x4)", fontSmall, myBrush, rectPage1Mic, strFormatPage1Mic)

                    rectPage1Mic = New RectangleF(nPozitieStartX + 638, nPozitieStartY + 260, 112, 16)
                    e.Graphics.DrawRectangle(myPen, System.Drawing.Rectangle.Truncate(rectPage1Mic))
                    e.Graphics.DrawString("7", fontSmall, myBrush, rectPage1Mic, strFormatPage1Mic)


                    '============================
                    'domeniul liniilor din tabel
                    Dim domeniu_linii As Integer
                    If sMentiuni <> "" Then
                        If appSettings.GetSetting("bSpatiuDubluMentiuni") <> "" Then
                            If appSettings.GetSetting("bSpatiuDubluMentiuni") = True Then
                                domeniu_linii = 483
                            Else
                                domeniu_linii = 528
                            End If
                        Else
                            domeniu_linii = 528
                        End If
                    Else
                        domeniu_linii = 573
                    End If

                    rectPage1Mic = New RectangleF(nPozitieStartX, nPozitieStartY + 276, 40, domeniu_linii)
                    e.Graphics.DrawRectangle(myPen, System.Drawing.Rectangle.Truncate(rectPage1Mic))
                    rectPage1Mic = New RectangleF(nPozitieStartX + 40, nPozitieStartY + 276, 254, domeniu_linii)
                    e.Graphics.DrawRectangle(myPen, System.Drawing.Rectangle.Truncate(rectPage1Mic))
                    rectPage1Mic = New RectangleF(nPozitieStartX + 294, nPozitieStartY + 276, 40, domeniu_linii)
                    e.Graphics.DrawRectangle(myPen, System.Drawing.Rectangle.Truncate(rectPage1Mic))
                    rectPage1Mic = New RectangleF(nPozitieStartX + 334, nPozitieStartY + 276, 80, domeniu_linii)
                    e.Graphics.DrawRectangle(myPen, System.Drawing.Rectangle.Truncate(rectPage1Mic))
                    rectPage1Mic = New RectangleF(nPozitieStartX + 414, nPozitieStartY + 276, 112, domeniu_linii)
                    e.Graphics.DrawRectangle(myPen, System.Drawing.Rectangle.Truncate(rectPage1Mic))
                    rectPage1Mic = New RectangleF(nPozitieStartX + 526, nPozitieStartY + 276, 112, domeniu_linii)
                    e.Graphics.DrawRectangle(myPen, System.Drawing.Rectangle.Truncate(rectPage1Mic))
                    rectPage1Mic = New RectangleF(nPozitieStartX + 638, nPozitieStartY + 276, 112, domeniu_linii)
                    e.Graphics.DrawRectangle(myPen, System.Drawing.Rectangle.Truncate(rectPage1Mic))

                    ' The rows use the same seven-string layout as in the per-rate table. Only the
                    ' rate text at index 5 is skipped instead of printed.
                    Call Get_PS_Factura(DataGridView3.SelectedCells(37).Value.ToString)

                    Dim z As Integer = 0
                    Dim strArr_buff1() As String = DirectCast(arr.ToArray(GetType(String)), String())
                    Dim dim_fakt As Integer = strArr_buff1.Length / 7

                    ' The paging works as in the per-rate table: each invoice page shifts the rows
                    ' up by its index times the rows that fit, inside the clipped row area.
                    Dim nRanduriPePagina As Integer = Math.Max(1, Int(domeniu_linii / nInaltimeLinie))
                    Dim stareGrafica = e.Graphics.Save()
                    e.Graphics.SetClip(New RectangleF(nPozitieStartX, nPozitieStartY + 276, 750, nRanduriPePagina * nInaltimeLinie))
                    e.Graphics.TranslateTransform(0, -pageCount * nRanduriPePagina * nInaltimeLinie)
                    For line = 1 To dim_fakt
                        'Nr. crt.
                        strFormatPage1Mic.Dispose()
                        strFormatPage1Mic = New StringFormat(StringFormatFlags.NoClip)
                        strFormatPage1Mic.Alignment = StringAlignment.Center
                        rectPage1Mic = New RectangleF(nPozitieStartX, nPozitieStartY + 276 + (line - 1) * nInaltimeLinie, 40, nInaltimeLinie)
                        e.Graphics.DrawString(line.ToString, font, myBrush, rectPage1Mic, strFormatPage1Mic)
                        'Denumire
                        strFormatPage1Mic.Dispose()
                        strFormatPage1Mic = New StringFormat(StringFormatFlags.NoClip)
                        strFormatPage1Mic.Alignment = StringAlignment.Near
                        rectPage1Mic = New RectangleF(nPozitieStartX + 40, nPozitieStartY + 276 + (line - 1) * nInaltimeLinie, 254, nInaltimeLinie)
                        e.Graphics.DrawString(strArr_buff1(z), font, myBrush, rectPage1Mic, strFormatPage1Mic) : z = z + 1
                        'UM
                        strFormatPage1Mic.Dispose()
                        strFormatPage1Mic = New StringFormat(StringFormatFlags.NoClip)
                        strFormatPage1Mic.Alignment = StringAlignment.Center
                        rectPage1Mic = New RectangleF(nPozitieStartX + 294, nPozitieStartY + 276 + (line - 1) * nInaltimeLinie, 40, nInaltimeLinie)
                        e.Graphics.DrawString(strArr_buff1(z), font, myBrush, rectPage1Mic, strFormatPage1Mic) : z = z + 1
                        'Cant.
                        rectPage1Mic = New RectangleF(nPozitieStartX + 334, nPozitieStartY + 276 + (line - 1) * nInaltimeLinie, 80, nInaltimeLinie)
                        e.Graphics.DrawString(strArr_buff1(z), font, myBrush, rectPage1Mic, strFormatPage1Mic) : z = z + 1

                        'Pret unitar
                        rectPage1Mic = New RectangleF(nPozitieStartX + 414, nPozitieStartY + 276 + (line - 1) * nInaltimeLinie, 112, nInaltimeLinie)
                        If DataGridView3.SelectedCells(28).Value.ToString <> 1 Then
                            If bTiparesteDoarInLEI = True Then
                                e.Graphics.DrawString((CDbl(strArr_buff1(z)) * CDbl(DataGridView3.SelectedCells(28).Value.ToString())).ToString(sZecimale), font, myBrush, rectPage1Mic, strFormatPage1Mic)
                            Else
                                If bTiparesteEchivalentaLEI = True Then
                                    e.Graphics.DrawString(CDbl(strArr_buff1(z)).ToString(sZecimale) & " " & DataGridView3.SelectedCells(27).Value.ToString() & Chr(13) & Chr(10) & "[" & (CDbl(strArr_buff1(z)) * CDbl(DataGridView3.SelectedCells(28).Value.ToString())).ToString(sZecimale) & " LEI]", font, myBrush, rectPage1Mic, strFormatPage1Mic)
                                Else
                                    e.Graphics.DrawString(CDbl(strArr_buff1(z)).ToString(sZecimale), font, myBrush, rectPage1Mic, strFormatPage1Mic)
                                End If
                            End If
                        Else
                            e.Graphics.DrawString(CDbl(strArr_buff1(z)).ToString(sZecimale), font, myBrush, rectPage1Mic, strFormatPage1Mic)
                        End If

                        ' Adding 2 and then taking 1 leaves z on the value, one past the unit
                        ' price, without printing the rate text.
                        z = z + 2
                        'linia de pret individuala
                        z = z - 1
                        'pret total
                        rectPage1Mic = New RectangleF(nPozitieStartX + 526, nPozitieStartY + 276 + (line - 1) * nInaltimeLinie, 112, nInaltimeLinie)
                        If DataGridView3.SelectedCells(28).Value.ToString <> 1 Then
                            If bTiparesteDoarInLEI = True Then
                                e.Graphics.DrawString((CDbl((CDbl(strArr_buff1(z - 1)) * CDbl(DataGridView3.SelectedCells(28).Value.ToString())).ToString(sZecimale)) * CDbl(strArr_buff1(z - 2))).ToString(sZecimale), font, myBrush, rectPage1Mic, strFormatPage1Mic)
                            Else
                                If bTiparesteEchivalentaLEI = True Then
                                    e.Graphics.DrawString(CDbl(strArr_buff1(z)).ToString(sZecimale) & " " & DataGridView3.SelectedCells(27).Value.ToString() & Chr(13) & Chr(10) & "[" & (CDbl(strArr_buff1(z)) * CDbl(DataGridView3.SelectedCells(28).Value.ToString())).ToString(sZecimale) & " LEI]", font, myBrush, rectPage1Mic, strFormatPage1Mic)
                                Else
                                    e.Graphics.DrawString(CDbl(strArr_buff1(z)).ToString(sZecimale), font, myBrush, rectPage1Mic, strFormatPage1Mic)
                                End If
                            End If
                        Else
                            e.Graphics.DrawString(CDbl(strArr_buff1(z)).ToString(sZecimale), font, myBrush, rectPage1Mic, strFormatPage1Mic)
                        End If
                        'total valoare in LEI si in moneda facturii
                        If DataGridView3.SelectedCells(28).Value.ToString <> 1 Then nTotalValoareLEI = nTotalValoareLEI + CDbl((CDbl(strArr_buff1(z)) * CDbl(DataGridView3.SelectedCells(28).Value.ToString())).ToString(sZecimale))
                        nTotalValoare = nTotalValoare + CDbl(strArr_buff1(z))

                        z = z + 2

                        'TVA
                        rectPage1Mic = New RectangleF(nPozitieStartX + 638, nPozitieStartY + 276 + (line - 1) * nInaltimeLinie, 112, nInaltimeLinie)
                        If DataGridView3.SelectedCells(28).Value.ToString <> 1 Then
                            If bTiparesteDoarInLEI = True Then
                                ' Even on a single-rate invoice, the LEI VAT is computed from each
                                ' row's own rate text through the same table, not from the rate
                                ' printed above the table.
                                Select Case strArr_buff1(z - 1)
                                    Case "5%"
                                        e.Graphics.DrawString((CDbl(strArr_buff1(z - 2)) * CDbl(DataGridView3.SelectedCells(28).Value.ToString()) * 0.05).ToString(sZecimale), font, myBrush, rectPage1Mic, strFormatPage1Mic)
                                        nTotalTVALEI = nTotalTVALEI + (CDbl(strArr_buff1(z - 2)) * CDbl(DataGridView3.SelectedCells(28).Value.ToString()) * 0.05)
                                    Case "9%"
                                        e.Graphics.DrawString((CDbl(strArr_buff1(z - 2)) * CDbl(DataGridView3.SelectedCells(28).Value.ToString()) * 0.09).ToString(sZecimale), font, myBrush, rectPage1Mic, strFormatPage1Mic)
                                        nTotalTVALEI = nTotalTVALEI + (CDbl(strArr_buff1(z - 2)) * CDbl(DataGridView3.SelectedCells(28).Value.ToString()) * 0.09)
                                    Case "19%"
                                        e.Graphics.DrawString((CDbl(strArr_buff1(z - 2)) * CDbl(DataGridView3.SelectedCells(28).Value.ToString()) * 0.19).ToString(sZecimale), font, myBrush, rectPage1Mic, strFormatPage1Mic)
                                        nTotalTVALEI = nTotalTVALEI + (CDbl(strArr_buff1(z - 2)) * CDbl(DataGridView3.SelectedCells(28).Value.ToString()) * 0.19)
                                    Case "20%"
                                        e.Graphics.DrawString((CDbl(strArr_buff1(z - 2)) * CDbl(DataGridView3.SelectedCells(28).Value.ToString()) * 0.2).ToString(sZecimale), font, myBrush, rectPage1Mic, strFormatPage1Mic)
                                        nTotalTVALEI = nTotalTVALEI + (CDbl(strArr_buff1(z - 2)) * CDbl(DataGridView3.SelectedCells(28).Value.ToString()) * 0.2)
                                    Case "24%"
                                        e.Graphics.DrawString((CDbl(strArr_buff1(z - 2)) * CDbl(DataGridView3.SelectedCells(28).Value.ToString()) * 0.24).ToString(sZecimale), font, myBrush, rectPage1Mic, strFormatPage1Mic)
                                        nTotalTVALEI = nTotalTVALEI + (CDbl(strArr_buff1(z - 2)) * CDbl(DataGridView3.SelectedCells(28).Value.ToString()) * 0.24)
                                    Case Else
                                        e.Graphics.DrawString((CDbl(strArr_buff1(z)) * CDbl(DataGridView3.SelectedCells(28).Value.ToString())).ToString(sZecimale), font, myBrush, rectPage1Mic, strFormatPage1Mic)
                                        nTotalTVALEI = nTotalTVALEI + CDbl(strArr_buff1(z)) * CDbl(DataGridView3.SelectedCells(28).Value.ToString())

                                End Select
                            Else

                                If bTiparesteEchivalentaLEI = True Then
                                    Select Case strArr_buff1(z - 1)
                                        Case "5%"
                                            e.Graphics.DrawString(CDbl(strArr_buff1(z)).ToString(sZecimale) & " " & DataGridView3.SelectedCells(27).Value.ToString() & Chr(13) & Chr(10) & "[" & (CDbl(strArr_buff1(z - 2)) * CDbl(DataGridView3.SelectedCells(28).Value.ToString()) * 0.05).ToString(sZecimale) & " LEI]", font, myBrush, rectPage1Mic, strFormatPage1Mic)
                                            nTotalTVALEI = nTotalTVALEI + (CDbl(strArr_buff1(z - 2)) * CDbl(DataGridView3.SelectedCells(28).Value.ToString()) * 0.05)
                                        Case "9%"
                                            e.Graphics.DrawString(CDbl(strArr_buff1(z)).ToString(sZecimale) & " " & DataGridView3.SelectedCells(27).Value.ToString() & Chr(13) & Chr(10) & "[" & (CDbl(strArr_buff1(z - 2)) * CDbl(DataGridView3.SelectedCells(28).Value.ToString()) * 0.09).ToString(sZecimale) & " LEI]", font, myBrush, rectPage1Mic, strFormatPage1Mic)
                                            nTotalTVALEI = nTotalTVALEI + (CDbl(strArr_buff1(z - 2)) * CDbl(DataGridView3.SelectedCells(28).Value.ToString()) * 0.09)
                                        Case "19%"
                                            e.Graphics.DrawString(CDbl(strArr_buff1(z)).ToString(sZecimale) & " " & DataGridView3.SelectedCells(27).Value.ToString() & Chr(13) & Chr(10) & "[" & (CDbl(strArr_buff1(z - 2)) * CDbl(DataGridView3.SelectedCells(28).Value.ToString()) * 0.19).ToString(sZecimale) & " LEI]", font, myBrush, rectPage1Mic, strFormatPage1Mic)
                                            nTotalTVALEI = nTotalTVALEI + (CDbl(strArr_buff1(z - 2)) * CDbl(DataGridView3.SelectedCells(28).Value.ToString()) * 0.19)
                                        Case "20%"
                                            e.Graphics.DrawString(CDbl(strArr_buff1(z)).ToString(sZecimale) & " " & DataGridView3.SelectedCells(27).Value.ToString() & Chr(13) & Chr(10) & "[" & (CDbl(strArr_buff1(z - 2)) * CDbl(DataGridView3.SelectedCells(28).Value.ToString()) * 0.2).ToString(sZecimale) & " LEI]", font, myBrush, rectPage1Mic, strFormatPage1Mic)
                                            nTotalTVALEI = nTotalTVALEI + (CDbl(strArr_buff1(z - 2)) * CDbl(DataGridView3.SelectedCells(28).Value.ToString()) * 0.2)
                                        Case "24%"
                                            e.Graphics.DrawString(CDbl(strArr_buff1(z)).ToString(sZecimale) & " " & DataGridView3.SelectedCells(27).Value.ToString() & Chr(13) & Chr(10) & "[" & (CDbl(strArr_buff1(z - 2)) * CDbl(DataGridView3.SelectedCells(28).Value.ToString()) * 0.24).ToString(sZecimale) & " LEI]", font, myBrush, rectPage1Mic, strFormatPage1Mic)
                                            nTotalTVALEI = nTotalTVALEI + (CDbl(strArr_buff1(z - 2)) * CDbl(DataGridView3.SelectedCells(28).Value.ToString()) * 0.24)
                                        Case Else
                                            e.Graphics.DrawString(CDbl(strArr_buff1(z)).ToString(sZecimale) & " " & DataGridView3.SelectedCells(27).Value.ToString() & Chr(13) & Chr(10) & "[" & (CDbl(strArr_buff1(z)) * CDbl(DataGridView3.SelectedCells(28).Value.ToString())).ToString(sZecimale) & " LEI]", font, myBrush, rectPage1Mic, strFormatPage1Mic)
                                            nTotalTVALEI = nTotalTVALEI + CDbl(strArr_buff1(z)) * CDbl(DataGridView3.SelectedCells(28).Value.ToString())
                                    End Select
                                Else
                                    e.Graphics.DrawString(CDbl(strArr_buff1(z)).ToString(sZecimale), font, myBrush, rectPage1Mic, strFormatPage1Mic)
                                End If
                            End If
                        Else
                            e.Graphics.DrawString(CDbl(strArr_buff1(z)).ToString(sZecimale), font, myBrush, rectPage1Mic, strFormatPage1Mic)
                        End If

                        'total TVA
                        nTotalTVA = nTotalTVA + CDbl(strArr_buff1(z))

                        z = z + 1

                        'linie
                        If appSettings.GetSetting("bLinieDespartitoare") <> "" Then
                            If appSettings.GetSetting("bLinieDespartitoare") = True Then
                                e.Graphics.DrawLine(myPen, nPozitieStartX, nPozitieStartY + 276 + (line - 1) * nInaltimeLinie, nPozitieStartX + 750, nPozitieStartY + 276 + (line - 1) * nInaltimeLinie)
                            End If
                        End If

                    Next
                    ' As in the per-rate layout, the state must be restored before the footer, or
                    ' the footer would be shifted and clipped together with the rows.
                    e.Graphics.Restore(stareGrafica)
                    nPaginiFactura = Math.Max(1, Math.Ceiling(dim_fakt / nRanduriPePagina))

                    nTotalDePlata = nTotalValoare + nTotalTVA
                    nTotalDePlataLEI = nTotalValoareLEI + nTotalTVALEI
                    strFormatPage1Mic.Alignment = StringAlignment.Near
                    '8.1.
                    If sMentiuni <> "" Then
                        '9.2.
                        Dim y_aditional As Integer = 45
                        If appSettings.GetSetting("bSpatiuDubluMentiuni") <> "" Then
                            If appSettings.GetSetting("bSpatiuDubluMentiuni") = True Then y_aditional = 90
                        End If

                        rectPage1Mic = New RectangleF(nPozitieStartX, nPozitieStartY + nPozitieYGeneral - y_aditional, 750, y_aditional)
                        e.Graphics.DrawRectangle(myPen, System.Drawing.Rectangle.Truncate(rectPage1Mic))
                        e.Graphics.DrawString(sMentiuni, font, myBrush, rectPage1Mic, strFormatPage1Mic)
                    End If
                    '============================

                    '11. semnatura si stampila furnizor
                    e.Graphics.DrawImage(GetImageFromDatabase("SemnaturaStampila"), New RectangleF(nPozitieStartX, nPozitieStartY + nPozitieYGeneral, 140, 136))
                    rectPage1Mic = New RectangleF(nPozitieStartX, nPozitieStartY + nPozitieYGeneral, 140, 136)
                    e.Graphics.DrawRectangle(myPen, System.Drawing.Rectangle.Truncate(rectPage1Mic))
                    e.Graphics.DrawString("Semnătura şi ştampila furnizorului", font, myBrush, rectPage1Mic, strFormatPage1Mic)
                    rectPage1Mic = New RectangleF(nPozitieStartX, nPozitieStartY + nPozitieYGeneral + 83, 140, 53)
                    e.Graphics.DrawString("Întocmit de:" & Chr(13) & Chr(10) & DataGridView3.SelectedCells(29).Value.ToString & Chr(13) & Chr(10) & DataGridView3.SelectedCells(30).Value.ToString & " seria " & DataGridView3.SelectedCells(31).Value.ToString & " nr. " & DataGridView3.SelectedCells(32).Value.ToString & " CNP: " & DataGridView3.SelectedCells(33).Value.ToString, fontSmall, myBrush, rectPage1Mic, strFormatPage1Mic)

                    '12. date privind expeditia
                    rectPage1Mic = New RectangleF(nPozitieStartX + 140, nPozitieStartY + nPozitieYGeneral, 274, 136)
                    e.Graphics.DrawRectangle(myPen, System.Drawing.Rectangle.Truncate(rectPage1Mic))
                    If appSettings.GetSetting("bTiparesteInfoExpeditie") = "" OrElse appSettings.GetSetting("bTiparesteInfoExpeditie") = True Then e.Graphics.DrawString("Date privind expediţia" & Chr(13) & Chr(10) & "Numele delegatului " & DataGridView3.SelectedCells(12).Value.ToString & Chr(13) & Chr(10) & "B.I./C.I. seria " & DataGridView3.SelectedCells(13).Value.ToString & " nr. " & DataGridView3.SelectedCells(14).Value.ToString & Chr(13) & Chr(10) & "eliberat(ă) de " & DataGridView3.SelectedCells(15).Value.ToString & Chr(13) & Chr(10) & "Mijlocul de transport " & DataGridView3.SelectedCells(16).Value.ToString & " nr. " & DataGridView3.SelectedCells(17).Value.ToString & Chr(13) & Chr(10) & "Expedierea s-a făcut în prezenţa noastră la" & Chr(13) & Chr(10) & "data de " & Format(DataGridView3.SelectedCells(18).Value, "dd.MM.yyyy HH:mm"), font, myBrush, rectPage1Mic, strFormatPage1Mic)

                    '13. total general

                    'total
                    rectPage1Mic = New RectangleF(nPozitieStartX + 414, nPozitieStartY + nPozitieYGeneral, 112, 68)
                    e.Graphics.DrawRectangle(myPen, System.Drawing.Rectangle.Truncate(rectPage1Mic))
                    e.Graphics.DrawString("Total", font, myBrush, rectPage1Mic, strFormatPage1Mic)

                    'semnatura de primire
                    rectPage1Mic = New RectangleF(nPozitieStartX + 414, nPozitieStartY + nPozitieYGeneral + 68, 112, 68)
                    e.Graphics.DrawRectangle(myPen, System.Drawing.Rectangle.Truncate(rectPage1Mic))
                    e.Graphics.DrawString("Semnătura de primire", font, myBrush, rectPage1Mic, strFormatPage1Mic)

                    strFormatPage1Mic.Alignment = StringAlignment.Center

                    'valoarea
                    rectPage1Mic = New RectangleF(nPozitieStartX + 526, nPozitieStartY + nPozitieYGeneral, 112, 68)
                    e.Graphics.DrawRectangle(myPen, System.Drawing.Rectangle.Truncate(rectPage1Mic))
                    If DataGridView3.SelectedCells(28).Value.ToString <> 1 Then
                        If bTiparesteDoarInLEI = True Then
                            e.Graphics.DrawString(nTotalValoareLEI.ToString(sZecimale), font, myBrush, rectPage1Mic, strFormatPage1Mic)
                        Else
                            If bTiparesteEchivalentaLEI = True Then
                                e.Graphics.DrawString(nTotalValoare.ToString(sZecimale) & " " & DataGridView3.SelectedCells(27).Value.ToString() & Chr(13) & Chr(10) & "[" & nTotalValoareLEI.ToString(sZecimale) & " LEI]", font, myBrush, rectPage1Mic, strFormatPage1Mic)
                            Else
                                e.Graphics.DrawString(nTotalValoare.ToString(sZecimale), font, myBrush, rectPage1Mic, strFormatPage1Mic)
                            End If
                        End If
                    Else
                        e.Graphics.DrawString(nTotalValoare.ToString(sZecimale), font, myBrush, rectPage1Mic, strFormatPage1Mic)
                    End If

                    rectPage1Mic = New RectangleF(nPozitieStartX + 638, nPozitieStartY + nPozitieYGeneral, 112, 68)
                    e.Graphics.DrawRectangle(myPen, System.Drawing.Rectangle.Truncate(rectPage1Mic))
                    If DataGridView3.SelectedCells(28).Value.ToString <> 1 Then
                        If bTiparesteDoarInLEI = True Then
                            e.Graphics.DrawString(nTotalTVALEI.ToString(sZecimale), font, myBrush, rectPage1Mic, strFormatPage1Mic)
                        Else
                            If bTiparesteEchivalentaLEI = True Then
                                e.Graphics.DrawString(nTotalTVA.ToString(sZecimale) & " " & DataGridView3.SelectedCells(27).Value.ToString() & Chr(13) & Chr(10) & "[" & nTotalTVALEI.ToString(sZecimale) & " LEI]", font, myBrush, rectPage1Mic, strFormatPage1Mic)
                            Else
                                e.Graphics.DrawString(nTotalTVA.ToString(sZecimale), font, myBrush, rectPage1Mic, strFormatPage1Mic)
                            End If
                        End If
                    Else
                        e.Graphics.DrawString(nTotalTVA.ToString(sZecimale), font, myBrush, rectPage1Mic, strFormatPage1Mic)
                    End If

                    'total de plata
                    rectPage1Mic = New RectangleF(nPozitieStartX + 526, nPozitieStartY + nPozitieYGeneral + 68, 224, 68)
                    e.Graphics.DrawRectangle(myPen, System.Drawing.Rectangle.Truncate(rectPage1Mic))
                    e.Graphics.DrawString("Total de plată (col. 6 + col. 7)", font, myBrush, rectPage1Mic, strFormatPage1Mic)
                    rectPage1Mic = New RectangleF(nPozitieStartX + 526, nPozitieStartY + nPozitieYGeneral + 88, 224, 48)
                    If DataGridView3.SelectedCells(28).Value.ToString <> 1 Then
                        If bTiparesteDoarInLEI = True Then
                            e.Graphics.DrawString(nTotalDePlataLEI.ToString(sZecimale), fontNumeFurnizor, myBrush, rectPage1Mic, strFormatPage1Mic)
                        Else
                            If bTiparesteEchivalentaLEI = True Then
                                e.Graphics.DrawString(nTotalDePlata.ToString(sZecimale) & " " & DataGridView3.SelectedCells(27).Value.ToString() & Chr(13) & Chr(10) & "[" & nTotalDePlataLEI.ToString(sZecimale) & " LEI]", fontNumeFurnizor, myBrush, rectPage1Mic, strFormatPage1Mic)
                            Else
                                e.Graphics.DrawString(nTotalDePlata.ToString(sZecimale), fontNumeFurnizor, myBrush, rectPage1Mic, strFormatPage1Mic)
                            End If
                        End If
                    Else
                        e.Graphics.DrawString(nTotalDePlata.ToString(sZecimale), fontNumeFurnizor, myBrush, rectPage1Mic, strFormatPage1Mic)
                    End If

                    strFormatPage1Mic.Alignment = StringAlignment.Near
                End If
            Else

                ' A table without VAT gets only six columns. The footer position is set here as
                ' well, because the assignment in the VAT branch does not run on this path.
                nPozitieYGeneral = 849

                'Antet tabel
                rectPage1Mic = New RectangleF(nPozitieStartX, nPozitieStartY + 220, 40, 40)
                e.Graphics.DrawRectangle(myPen, System.Drawing.Rectangle.Truncate(rectPage1Mic))
                e.Graphics.DrawString("Nr. crt.", font, myBrush, rectPage1Mic, strFormatPage1Mic)

                ' The column widths are 40, 362, 40, 84, 112 and 112, which add up to 750. The
                ' unit price header has no note about VAT, and the value becomes column 5.
                rectPage1Mic = New RectangleF(nPozitieStartX + 40, nPozitieStartY + 220, 362, 40)
                e.Graphics.DrawRectangle(myPen, System.Drawing.Rectangle.Truncate(rectPage1Mic))
                e.Graphics.DrawString("Denumirea produselor" & Chr(13) & Chr(10) & "sau a serviciilor", font, myBrush, rectPage1Mic, strFormatPage1Mic)

                rectPage1Mic = New RectangleF(nPozitieStartX + 402, nPozitieStartY + 220, 40, 40)
                e.Graphics.DrawRectangle(myPen, System.Drawing.Rectangle.Truncate(rectPage1Mic))
                e.Graphics.DrawString("U.M.", font, myBrush, rectPage1Mic, strFormatPage1Mic)

                rectPage1Mic = New RectangleF(nPozitieStartX + 442, nPozitieStartY + 220, 84, 40)
                e.Graphics.DrawRectangle(myPen, System.Drawing.Rectangle.Truncate(rectPage1Mic))
                e.Graphics.DrawString("Cantitatea", font, myBrush, rectPage1Mic, strFormatPage1Mic)

                rectPage1Mic = New RectangleF(nPozitieStartX + 526, nPozitieStartY + 220, 112, 40)
                e.Graphics.DrawRectangle(myPen, System.Drawing.Rectangle.Truncate(rectPage1Mic))
                e.Graphics.DrawString("Preţ unitar", font, myBrush, rectPage1Mic, strFormatPage1Mic)

                rectPage1Mic = New RectangleF(nPozitieStartX + 638, nPozitieStartY + 220, 112, 40)
                e.Graphics.DrawRectangle(myPen, System.Drawing.Rectangle.Truncate(rectPage1Mic))
                e.Graphics.DrawString("Valoarea", font, myBrush, rectPage1Mic, strFormatPage1Mic)

                'linie nr. crt.
                rectPage1Mic = New RectangleF(nPozitieStartX, nPozitieStartY + 260, 40, 16)
                e.Graphics.DrawRectangle(myPen, System.Drawing.Rectangle.Truncate(rectPage1Mic))
                e.Graphics.DrawString("0", fontSmall, myBrush, rectPage1Mic, strFormatPage1Mic)

                rectPage1Mic = New RectangleF(nPozitieStartX + 40, nPozitieStartY + 260, 362, 16)
                e.Graphics.DrawRectangle(myPen, System.Drawing.Rectangle.Truncate(rectPage1Mic))
                e.Graphics.DrawString("1", fontSmall, myBrush, rectPage1Mic, strFormatPage1Mic)

                rectPage1Mic = New RectangleF(nPozitieStartX + 402, nPozitieStartY + 260, 40, 16)
                e.Graphics.DrawRectangle(myPen, System.Drawing.Rectangle.Truncate(rectPage1Mic))
                e.Graphics.DrawString("2", fontSmall, myBrush, rectPage1Mic, strFormatPage1Mic)

                rectPage1Mic = New RectangleF(nPozitieStartX + 442, nPozitieStartY + 260, 84, 16)
                e.Graphics.DrawRectangle(myPen, System.Drawing.Rectangle.Truncate(rectPage1Mic))
                e.Graphics.DrawString("3", fontSmall, myBrush, rectPage1Mic, strFormatPage1Mic)

                rectPage1Mic = New RectangleF(nPozitieStartX + 526, nPozitieStartY + 260, 112, 16)
                e.Graphics.DrawRectangle(myPen, System.Drawing.Rectangle.Truncate(rectPage1Mic))
                e.Graphics.DrawString("4", fontSmall, myBrush, rectPage1Mic, strFormatPage1Mic)

                rectPage1Mic = New RectangleF(nPozitieStartX + 638, nPozitieStartY + 260, 112, 16)
                e.Graphics.DrawRectangle(myPen, System.Drawing.Rectangle.Truncate(rectPage1Mic))
                e.Graphics.DrawString("5 (3x4)", fontSmall, myBrush, rectPage1Mic, strFormatPage1Mic)
                '============================

                '============================
                'domeniul liniilor din tabel
                Dim domeniu_linii As Integer
                If sMentiuni <> "" Then
                    If appSettings.GetSetting("bSpatiuDubluMentiuni") <> "" Then
                        If appSettings.GetSetting("bSpatiuDubluMentiuni") = True Then
                            domeniu_linii = 483
                        Else
                            domeniu_linii = 528
                        End If
                    Else
                        domeniu_linii = 528
                    End If
                Else
                    domeniu_linii = 573
                End If

                rectPage1Mic = New RectangleF(nPozitieStartX, nPozitieStartY + 276, 40, domeniu_linii)
                e.Graphics.DrawRectangle(myPen, System.Drawing.Rectangle.Truncate(rectPage1Mic))
                rectPage1Mic = New RectangleF(nPozitieStartX + 40, nPozitieStartY + 276, 362, domeniu_linii)
                e.Graphics.DrawRectangle(myPen, System.Drawing.Rectangle.Truncate(rectPage1Mic))
                rectPage1Mic = New RectangleF(nPozitieStartX + 402, nPozitieStartY + 276, 40, domeniu_linii)
                e.Graphics.DrawRectangle(myPen, System.Drawing.Rectangle.Truncate(rectPage1Mic))
                rectPage1Mic = New RectangleF(nPozitieStartX + 442, nPozitieStartY + 276, 84, domeniu_linii)
                e.Graphics.DrawRectangle(myPen, System.Drawing.Rectangle.Truncate(rectPage1Mic))
                rectPage1Mic = New RectangleF(nPozitieStartX + 526, nPozitieStartY + 276, 112, domeniu_linii)
                e.Graphics.DrawRectangle(myPen, System.Drawing.Rectangle.Truncate(rectPage1Mic))
                rectPage1Mic = New RectangleF(nPozitieStartX + 638, nPozitieStartY + 276, 112, domeniu_linii)
                e.Graphics.DrawRectangle(myPen, System.Drawing.Rectangle.Truncate(rectPage1Mic))

                Call Get_PS_Factura(DataGridView3.SelectedCells(37).Value.ToString)

                Dim z As Integer = 0
                Dim strArr_buff1() As String = DirectCast(arr.ToArray(GetType(String)), String())
                Dim dim_fakt As Integer = strArr_buff1.Length / 7

                Dim nRanduriPePagina As Integer = Math.Max(1, Int(domeniu_linii / nInaltimeLinie))
                Dim stareGrafica = e.Graphics.Save()
                e.Graphics.SetClip(New RectangleF(nPozitieStartX, nPozitieStartY + 276, 750, nRanduriPePagina * nInaltimeLinie))
                e.Graphics.TranslateTransform(0, -pageCount * nRanduriPePagina * nInaltimeLinie)
                For line = 1 To dim_fakt
                    'Nr. crt.
                    strFormatPage1Mic.Dispose()
                    strFormatPage1Mic = New StringFormat(StringFormatFlags.NoClip)
                    strFormatPage1Mic.Alignment = StringAlignment.Center : rectPage1Mic = New RectangleF(nPozitieStartX, nPozitieStartY + 276 + (line - 1) * nInaltimeLinie, 40, nInaltimeLinie)
                    e.Graphics.DrawString(line.ToString, font, myBrush, rectPage1Mic, strFormatPage1Mic)
                    'Denumire
                    strFormatPage1Mic.Dispose()
                    strFormatPage1Mic = New StringFormat(StringFormatFlags.NoClip)
                    strFormatPage1Mic.Alignment = StringAlignment.Near : rectPage1Mic = New RectangleF(nPozitieStartX + 40, nPozitieStartY + 276 + (line - 1) * nInaltimeLinie, 362, nInaltimeLinie)
                    e.Graphics.DrawString(strArr_buff1(z), font, myBrush, rectPage1Mic, strFormatPage1Mic) : z = z + 1
                    'UM
                    strFormatPage1Mic.Dispose()
                    strFormatPage1Mic = New StringFormat(StringFormatFlags.NoClip)
                    strFormatPage1Mic.Alignment = StringAlignment.Center : rectPage1Mic = New RectangleF(nPozitieStartX + 402, nPozitieStartY + 276 + (line - 1) * nInaltimeLinie, 40, nInaltimeLinie)
                    e.Graphics.DrawString(strArr_buff1(z), font, myBrush, rectPage1Mic, strFormatPage1Mic) : z = z + 1
                    'Cant.
                    rectPage1Mic = New RectangleF(nPozitieStartX + 442, nPozitieStartY + 276 + (line - 1) * nInaltimeLinie, 84, nInaltimeLinie)
                    e.Graphics.DrawString(strArr_buff1(z), font, myBrush, rectPage1Mic, strFormatPage1Mic) : z = z + 1

                    'Pret unitar
                    rectPage1Mic = New RectangleF(nPozitieStartX + 526, nPozitieStartY + 276 + (line - 1) * nInaltimeLinie, 112, nInaltimeLinie)
                    If DataGridView3.SelectedCells(28).Value.ToString <> 1 Then
                        If bTiparesteDoarInLEI = True Then
                            e.Graphics.DrawString((CDbl(strArr_buff1(z)) * CDbl(DataGridView3.SelectedCells(28).Value.ToString())).ToString(sZecimale), font, myBrush, rectPage1Mic, strFormatPage1Mic)
                        Else
                            If bTiparesteEchivalentaLEI = True Then
                                e.Graphics.DrawString(CDbl(strArr_buff1(z)).ToString(sZecimale) & " " & DataGridView3.SelectedCells(27).Value.ToString() & Chr(13) & Chr(10) & "[" & (CDbl(strArr_buff1(z)) * CDbl(DataGridView3.SelectedCells(28).Value.ToString())).ToString(sZecimale) & " LEI]", font, myBrush, rectPage1Mic, strFormatPage1Mic)
                            Else
                                e.Graphics.DrawString(CDbl(strArr_buff1(z)).ToString(sZecimale), font, myBrush, rectPage1Mic, strFormatPage1Mic)
                            End If
                        End If
                    Else
                        e.Graphics.DrawString(CDbl(strArr_buff1(z)).ToString(sZecimale), font, myBrush, rectPage1Mic, strFormatPage1Mic)
                    End If

                    ' Here z steps through 0 to 3 for the name, unit, quantity and price, reaches
                    ' 4 for the value, and the later +1 and +2 skip the rate text and VAT amount,
                    ' so each row still uses up seven strings.
                    z = z + 1

                    'Valoarea
                    rectPage1Mic = New RectangleF(nPozitieStartX + 638, nPozitieStartY + 276 + (line - 1) * nInaltimeLinie, 112, nInaltimeLinie)
                    If DataGridView3.SelectedCells(28).Value.ToString <> 1 Then
                        If bTiparesteDoarInLEI = True Then
                            ' In LEI-only mode the value is the stored value times the rate. Here
                            ' the unit price is not rounded first.
                            e.Graphics.DrawString((CDbl(strArr_buff1(z)) * CDbl(DataGridView3.SelectedCells(28).Value.ToString())).ToString(sZecimale), font, myBrush, rectPage1Mic, strFormatPage1Mic)
                        Else
                            If bTiparesteEchivalentaLEI = True Then
                                e.Graphics.DrawString(CDbl(strArr_buff1(z)).ToString(sZecimale) & " " & DataGridView3.SelectedCells(27).Value.ToString() & Chr(13) & Chr(10) & "[" & (CDbl(strArr_buff1(z)) * CDbl(DataGridView3.SelectedCells(28).Value.ToString())).ToString(sZecimale) & " LEI]", font, myBrush, rectPage1Mic, strFormatPage1Mic)
                            Else
                                e.Graphics.DrawString(CDbl(strArr_buff1(z)).ToString(sZecimale), font, myBrush, rectPage1Mic, strFormatPage1Mic)
                            End If
                        End If
                    Else
                        e.Graphics.DrawString(CDbl(strArr_buff1(z)).ToString(sZecimale), font, myBrush, rectPage1Mic, strFormatPage1Mic)
                    End If


                    'total de plata in LEI si in moneda facturii
                    If DataGridView3.SelectedCells(28).Value.ToString <> 1 Then nTotalDePlataLEI = nTotalDePlataLEI + CDbl((CDbl(strArr_buff1(z)) * CDbl(DataGridView3.SelectedCells(28).Value.ToString())).ToString(sZecimale))
                    ' With no VAT, the LEI amount due is summed straight from each line's rounded
                    ' LEI value, and the currency total is the plain sum of the stored values.
                    nTotalValoare = nTotalValoare + CDbl(strArr_buff1(z))

                    z = z + 1

                    'fara TVA
                    nTotalTVA = nTotalTVA + 0

                    z = z + 2

                    'linie

                    If appSettings.GetSetting("bLinieDespartitoare") <> "" Then
                        If appSettings.GetSetting("bLinieDespartitoare") = True Then
                            e.Graphics.DrawLine(myPen, nPozitieStartX, nPozitieStartY + 276 + (line - 1) * nInaltimeLinie, nPozitieStartX + 750, nPozitieStartY + 276 + (line - 1) * nInaltimeLinie)
                        End If
                    End If

                Next
                e.Graphics.Restore(stareGrafica)
                nPaginiFactura = Math.Max(1, Math.Ceiling(dim_fakt / nRanduriPePagina))

                ' nTotalTVA stays 0, so the amount due equals the value total. nTotalDePlataLEI
                ' was already built up inside the loop.
                nTotalDePlata = nTotalValoare + nTotalTVA
                strFormatPage1Mic.Alignment = StringAlignment.Near

                '8.1.
                If sMentiuni <> "" Then
                    '9.2.
                    Dim y_aditional As Integer = 45
                    If appSettings.GetSetting("bSpatiuDubluMentiuni") <> "" Then
                        If appSettings.GetSetting("bSpatiuDubluMentiuni") = True Then y_aditional = 90
                    End If

                    rectPage1Mic = New RectangleF(nPozitieStartX, nPozitieStartY + nPozitieYGeneral - y_aditional, 750, y_aditional)
                    e.Graphics.DrawRectangle(myPen, System.Drawing.Rectangle.Truncate(rectPage1Mic))
                    e.Graphics.DrawString(sMentiuni, font, myBrush, rectPage1Mic, strFormatPage1Mic)
                End If
                '============================

                '11. semnatura si stampila furnizor
                e.Graphics.DrawImage(GetImageFromDatabase("SemnaturaStampila"), New RectangleF(nPozitieStartX, nPozitieStartY + nPozitieYGeneral, 140, 136))
                rectPage1Mic = New RectangleF(nPozitieStartX, nPozitieStartY + nPozitieYGeneral, 140, 136)
                e.Graphics.DrawRectangle(myPen, System.Drawing.Rectangle.Truncate(rectPage1Mic))
                e.Graphics.DrawString("Semnătura şi ştampila furnizorului", font, myBrush, rectPage1Mic, strFormatPage1Mic)
                rectPage1Mic = New RectangleF(nPozitieStartX, nPozitieStartY + nPozitieYGeneral + 83, 140, 53)
                e.Graphics.DrawString("Întocmit de:" & Chr(13) & Chr(10) & DataGridView3.SelectedCells(29).Value.ToString & Chr(13) & Chr(10) & DataGridView3.SelectedCells(30).Value.ToString & " seria " & DataGridView3.SelectedCells(31).Value.ToString & " nr. " & DataGridView3.SelectedCells(32).Value.ToString & " CNP: " & DataGridView3.SelectedCells(33).Value.ToString, fontSmall, myBrush, rectPage1Mic, strFormatPage1Mic)

                '12. date privind expeditia
                rectPage1Mic = New RectangleF(nPozitieStartX + 140, nPozitieStartY + nPozitieYGeneral, 274, 136)
                e.Graphics.DrawRectangle(myPen, System.Drawing.Rectangle.Truncate(rectPage1Mic))
                If appSettings.GetSetting("bTiparesteInfoExpeditie") = "" OrElse appSettings.GetSetting("bTiparesteInfoExpeditie") = True Then e.Graphics.DrawString("Date privind expediţia" & Chr(13) & Chr(10) & "Numele delegatului " & DataGridView3.SelectedCells(12).Value.ToString & Chr(13) & Chr(10) & "B.I./C.I. seria " & DataGridView3.SelectedCells(13).Value.ToString & " nr. " & DataGridView3.SelectedCells(14).Value.ToString & Chr(13) & Chr(10) & "eliberat(ă) de " & DataGridView3.SelectedCells(15).Value.ToString & Chr(13) & Chr(10) & "Mijlocul de transport " & DataGridView3.SelectedCells(16).Value.ToString & " nr. " & DataGridView3.SelectedCells(17).Value.ToString & Chr(13) & Chr(10) & "Expedierea s-a făcut în prezenţa noastră la" & Chr(13) & Chr(10) & "data de " & Format(DataGridView3.SelectedCells(18).Value, "dd.MM.yyyy HH:mm"), font, myBrush, rectPage1Mic, strFormatPage1Mic)

                'semnatura de primire
                rectPage1Mic = New RectangleF(nPozitieStartX + 414, nPozitieStartY + nPozitieYGeneral, 224, 136)
                ' With no VAT columns, the receipt-signature box widens to 224, and the amount due
                ' fills the last 112-wide column at the full 136 footer height.
                e.Graphics.DrawRectangle(myPen, System.Drawing.Rectangle.Truncate(rectPage1Mic))
                e.Graphics.DrawString("Semnătura de primire", font, myBrush, rectPage1Mic, strFormatPage1Mic)

                strFormatPage1Mic.Alignment = StringAlignment.Center

                'total de plata
                rectPage1Mic = New RectangleF(nPozitieStartX + 638, nPozitieStartY + nPozitieYGeneral, 112, 136)
                e.Graphics.DrawRectangle(myPen, System.Drawing.Rectangle.Truncate(rectPage1Mic))
                e.Graphics.DrawString("Total de plată", font, myBrush, rectPage1Mic, strFormatPage1Mic)

                ' The figure starts 20 below the caption, inside the same box, in the larger bold
                ' font.
                rectPage1Mic = New RectangleF(nPozitieStartX + 638, nPozitieStartY + nPozitieYGeneral + 20, 112, 48)

                If DataGridView3.SelectedCells(28).Value.ToString <> 1 Then
                    If bTiparesteDoarInLEI = True Then
                        e.Graphics.DrawString(nTotalDePlataLEI.ToString(sZecimale), fontNumeFurnizor, myBrush, rectPage1Mic, strFormatPage1Mic)
                    Else
                        If bTiparesteEchivalentaLEI = True Then
                            e.Graphics.DrawString(nTotalDePlata.ToString(sZecimale) & " " & DataGridView3.SelectedCells(27).Value.ToString() & Chr(13) & Chr(10) & "[" & nTotalDePlataLEI.ToString(sZecimale) & " LEI]", fontNumeFurnizor, myBrush, rectPage1Mic, strFormatPage1Mic)
                        Else
                            e.Graphics.DrawString(nTotalDePlata.ToString(sZecimale), fontNumeFurnizor, myBrush, rectPage1Mic, strFormatPage1Mic)
                        End If
                    End If
                Else
                    e.Graphics.DrawString(nTotalDePlata.ToString(sZecimale), fontNumeFurnizor, myBrush, rectPage1Mic, strFormatPage1Mic)
                End If
            End If

            strFormatPage1Mic.Alignment = StringAlignment.Near

            'logo Pelvodor
            strFormatPage1Mic.Alignment = StringAlignment.Far

            ' The tag line is right-aligned just under the footer, at 35 + 849 + 136 = 1020 below
            ' the top of the page, on every invoice page.
            rectPage1Mic = New RectangleF(nPozitieStartX + 526, nPozitieStartY + nPozitieYGeneral + 136, 224, 20)
            e.Graphics.DrawString("Tipărit cu pelvoDor PRO", fontSmall, myBrush, rectPage1Mic, strFormatPage1Mic)
            'end logo invoice

            ' The product lines are now counted, so the pass ends on the receipt after the last
            ' invoice page.
            pageTotal = nPaginiFactura + 1
            ' nNrOfPages and the status label are refreshed on every invoice page, so from the
            ' first page on they show the true count.
            nNrOfPages = pageTotal
            ToolStripStatusLabel2.Text = "Număr de pagini: " & pageTotal

        Else 'restul paginilor

            'tiparire chitanta la aceeasi cu fact
            Dim rect As New RectangleF(nPozitieStartX, nPozitieStartY, 750, 220)
            ' The receipt has its own StringFormat and rectangle, and its format is disposed
            ' before the shared clean-up. strFormatPage1Mic is never assigned on this page, so it
            ' stays Nothing.
            Dim strFormat As New StringFormat(StringFormatFlags.NoClip)
            Dim sFurnizorulGeneral2 As String = ""
            strFormat.Alignment = StringAlignment.Near

            'ANEXA LA FACTURA. chitanta
            e.Graphics.DrawImage(GetImageFromDatabase("SemnaturaStampila"), New RectangleF(nPozitieStartX + 610, nPozitieStartY + 120, 140, 136))

            'border
            rect = New RectangleF(nPozitieStartX, nPozitieStartY, 750, 256)
            ' The receipt frame is 750 x 256. The signature image at 610, 120 fills its lower
            ' right corner, and "Casier," is written at 560, 230.
            e.Graphics.DrawRectangle(myPen, System.Drawing.Rectangle.Truncate(rect))

            ' Unlike the invoice, the receipt's supplier block leaves out every empty field and
            ' all bank accounts. When Denumire is empty, the block begins with a line break.
            If Get_InfoFirma("Denumire") <> "" Then
                If bDemoVersion = True Then
                    sFurnizorulGeneral2 = "Furnizor: " & Get_InfoFirma("Denumire") & " DEMO"
                Else
                    sFurnizorulGeneral2 = "Furnizor: " & sDenumireFirma
                End If
            End If
            If Get_InfoFirma("NrRegCom") <> "" Then sFurnizorulGeneral2 = sFurnizorulGeneral2 & Chr(13) & Chr(10) & "Nr. Reg. Com.: " & Get_InfoFirma("NrRegCom")
            If Get_InfoFirma("CIF_CNP") <> "" Then sFurnizorulGeneral2 = sFurnizorulGeneral2 & Chr(13) & Chr(10) & "C.I.F. / C.N.P.: " & Get_InfoFirma("CIF_CNP")
            If Get_InfoFirma("Sediul") <> "" Then sFurnizorulGeneral2 = sFurnizorulGeneral2 & Chr(13) & Chr(10) & "Sediul: " & Get_InfoFirma("Sediul")
            If Get_InfoFirma("Judetul") <> "" Then sFurnizorulGeneral2 = sFurnizorulGeneral2 & Chr(13) & Chr(10) & "Judeţul: " & Get_InfoFirma("Judetul")
            If Get_InfoFirma("CapitalSocial") <> "" Then sFurnizorulGeneral2 = sFurnizorulGeneral2 & Chr(13) & Chr(10) & "Capital social: " & Get_InfoFirma("CapitalSocial")
            If Get_InfoFirma("AlteInformatii") <> "" Then sFurnizorulGeneral2 = sFurnizorulGeneral2 & Chr(13) & Chr(10) & Get_InfoFirma("AlteInformatii")
            rect = New RectangleF(nPozitieStartX, nPozitieStartY, 270, 170)
            e.Graphics.DrawString(sFurnizorulGeneral2, font, myBrush, rect, strFormat)

            strFormat.Alignment = StringAlignment.Center

            ' The ANULAT stamp lands 160 below the top of the page, across the receipt. It reuses
            ' the same variables, so the shared clean-up disposes its font and brush.
            If DataGridView3.SelectedCells(34).Value = 1 Then
                'nota anulat
                strFormat.Alignment = StringAlignment.Center
                rect = New RectangleF(nPozitieStartX, nPozitieStartY + 125, 750, 60)
                fontNotaAnulat = New Font("Arial", 72, FontStyle.Bold, GraphicsUnit.Point)
                brushNotaAnulat = New SolidBrush(Color.LightPink)
                e.Graphics.DrawString("ANULAT", fontNotaAnulat, brushNotaAnulat, rect, strFormat)
            End If

            ' The demo title gets a 230-wide box starting at 260, wider than the plain title's 210
            ' at 270, so the longer text stays centred over the number box.
            If bDemoVersion = True Then
                rect = New RectangleF(nPozitieStartX + 260, nPozitieStartY + 20, 230, 40)
                e.Graphics.DrawString("CHITANŢĂ DEMO", fontTitluFactura, myBrush, rect, strFormat)
            Else
                rect = New RectangleF(nPozitieStartX + 270, nPozitieStartY + 20, 210, 40)
                e.Graphics.DrawString("CHITANŢĂ", fontTitluFactura, myBrush, rect, strFormat)
            End If

            strFormat.Alignment = StringAlignment.Near

            rect = New RectangleF(nPozitieStartX + 270, nPozitieStartY + 60, 210, 45)
            e.Graphics.DrawRectangle(myPen, System.Drawing.Rectangle.Truncate(rect))
            ' The receipt's number, series and date come from cells 24, 25 and 26, separate from
            ' the invoice's own in cells 0 to 2.
            e.Graphics.DrawString("Nr.: " & DataGridView3.SelectedCells(24).Value.ToString & Chr(13) & Chr(10) & "Serie: " & DataGridView3.SelectedCells(25).Value.ToString & Chr(13) & Chr(10) & "Data: " & Format(DataGridView3.SelectedCells(26).Value, "dd.MM.yyyy"), font, myBrush, rect, strFormat)

            'totalul facturii
            Dim nTotal As Double = 0
            Dim dim_fakt As Integer = 0
            Dim nIndex As Integer = 0
            Dim nPretTotal_Col5 As Double = 0
            Dim nPretTotal_Col7 As Double = 0

            ' The receipt computes the invoice total again from freshly fetched rows, because the
            ' invoice page's totals are locals of another call. It needs only each row's value at
            ' index 4 and VAT amount at index 6.
            Call Get_PS_Factura(DataGridView3.SelectedCells(37).Value.ToString)

            Dim strArr_buff1() As String = DirectCast(arr.ToArray(GetType(String)), String())
            dim_fakt = strArr_buff1.Length / 7

            For line = 1 To dim_fakt

                'Produs
                nIndex = nIndex + 1
                'UM
                nIndex = nIndex + 1
                'Cantitate
                nIndex = nIndex + 1
                'Pret_unitar si cota_tva
                nIndex = nIndex + 2

                'linia de pret individuala
                nIndex = nIndex - 1
                'pret total
                nPretTotal_Col5 = nPretTotal_Col5 + CDbl(strArr_buff1(nIndex))

                ' Moves from the value to the VAT amount, two strings on.
                nIndex = nIndex + 2

                'TVA
                nPretTotal_Col7 = nPretTotal_Col7 + CDbl(strArr_buff1(nIndex))

                ' Leaves nIndex on the next row's first string, seven after this row's first.
                nIndex = nIndex + 1
            Next

            ' The receipt sum is value plus VAT in the invoice currency, with no branch on the
            ' table layout. Rows of 100 + 19 and 50 + 9.5 give 178.5.
            nTotal = nPretTotal_Col5 + nPretTotal_Col7

            '8.2.
            Dim nLen As Integer, sTotal As String, nSemn As Integer = 1, sTextTotal As String
            Dim i As Integer

            ' The total is converted to LEI only in LEI-only mode when the rate is not 1, so 178.5
            ' at rate 5 becomes 892.5, formatted by sZecimale. Otherwise the currency figure is
            ' used.
            If DataGridView3.SelectedCells(28).Value.ToString <> 1 Then
                If bTiparesteDoarInLEI = True Then
                    sTotal = (nTotal * CDbl(DataGridView3.SelectedCells(28).Value.ToString())).ToString(sZecimale)
                Else
                    sTotal = nTotal.ToString(sZecimale)
                End If
            Else
                sTotal = nTotal.ToString(sZecimale)
            End If

            Dim sSufix1 As String
            Dim sSufix2 As String

            ' nSemn stays 1 when no decimal separator is found. The loop does not stop early, so
            ' nSemn ends on the last decimal separator of the current culture.
            nLen = Len(sTotal)
            ' Mid is 1-based, so i covers every character from the first to the last.
            For i = 1 To nLen
                If Mid(sTotal, i, 1) = System.Globalization.NumberFormatInfo.CurrentInfo.NumberDecimalSeparator Then
                    nSemn = i
                End If
            Next i

            ' LEI-only mode always uses LEI and bani. Otherwise the currency text of cell 27 comes
            ' first, followed by bani when that text is LEI or RON and by cenţi for any other
            ' currency.
            If bTiparesteDoarInLEI = True Then
                sSufix1 = "LEI"
                sSufix2 = "bani"
            Else
                sSufix1 = DataGridView3.SelectedCells(27).Value.ToString()
                If sSufix1 = "LEI" Or sSufix1 = "RON" Then
                    sSufix2 = "bani"
                Else
                    sSufix2 = "cenţi"
                End If
            End If

            ' nSemn = 1 means no separator was found, so the whole string is spelled.
            If nSemn = 1 Then
                ' Here GetAllLitera receives the whole formatted total, with only the main
                ' currency word after it.
                sTextTotal = GetAllLitera(sTotal) & " " & sSufix1
            Else
                Dim sCu1, sNumarCenti As String
                ' For "1234,50", nSemn is 5, sCu1 is "1234," with the separator included, and
                ' sNumarCenti is "50".
                sCu1 = Mid(sTotal, 1, nSemn)
                sNumarCenti = Mid(sTotal, nSemn + 1, Len(sTotal) - nSemn)

                ' A zero fractional part, as in "1234,00", spells the whole string with only the
                ' main currency word, so no second currency word follows.
                If Val(sNumarCenti) = 0 Then
                    sTextTotal = GetAllLitera(sTotal) & " " & sSufix1
                Else
                    ' Otherwise the integer part with its trailing separator and the fractional
                    ' part are spelled separately and joined with " si ", each followed by its
                    ' currency word. "1234,50" gives the spelling of "1234," followed by that of
                    ' "50".
                    sTextTotal = GetAllLitera(sCu1) & " " & sSufix1 & " si " & GetAllLitera(sNumarCenti) & " " & sSufix2
                End If
            End If

            ' The payment text spans the full width at 170. It holds the payer's name, tax code
            ' and registry number from cells 5, 7 and 6, the address from cell 8, the total in
            ' digits and in words, and the invoice number, date and series it pays.
            rect = New RectangleF(nPozitieStartX, nPozitieStartY + 170, 750, 60)
            If bDemoVersion = True Then
                e.Graphics.DrawString("Am primit de la: " & DataGridView3.SelectedCells(5).Value.ToString & " DEMO" & ", CIF/CUI/CNP: " & DataGridView3.SelectedCells(7).Value.ToString & ", Nr. ORC: " & DataGridView3.SelectedCells(6).Value.ToString & Chr(13) & Chr(10) & "Adresa: " & DataGridView3.SelectedCells(8).Value.ToString & Chr(13) & Chr(10) & "Suma de: " & sTotal & " adică " & sTextTotal & Chr(13) & Chr(10) & "Reprezentând contravaloarea facturii numărul " & DataGridView3.SelectedCells(1).Value.ToString & "/" & Format(DataGridView3.SelectedCells(2).Value, "dd.MM.yyyy") & " seria " & DataGridView3.SelectedCells(0).Value.ToString, font, myBrush, rect, strFormat)
            Else
                e.Graphics.DrawString("Am primit de la: " & DataGridView3.SelectedCells(5).Value.ToString & ", CIF/CUI/CNP: " & DataGridView3.SelectedCells(7).Value.ToString & ", Nr. ORC: " & DataGridView3.SelectedCells(6).Value.ToString & Chr(13) & Chr(10) & "Adresa: " & DataGridView3.SelectedCells(8).Value.ToString & Chr(13) & Chr(10) & "Suma de: " & sTotal & " adică " & sTextTotal & Chr(13) & Chr(10) & "Reprezentând contravaloarea facturii numărul " & DataGridView3.SelectedCells(1).Value.ToString & "/" & Format(DataGridView3.SelectedCells(2).Value, "dd.MM.yyyy") & " seria " & DataGridView3.SelectedCells(0).Value.ToString, font, myBrush, rect, strFormat)
            End If

            ' The cashier caption sits near the bottom right of the receipt frame, 230 down, in
            ' the same column as the signature image.
            rect = New RectangleF(nPozitieStartX + 560, nPozitieStartY + 230, 190, 20)
            e.Graphics.DrawString("Casier,", font, myBrush, rect, strFormat)

            'logo invoice

            e.Graphics.DrawImage(GetImageFromDatabase("Sigla"), New RectangleF(nPozitieStartX + 530, nPozitieStartY + 10, 210, 80))

            'end logo invoice
            strFormat.Dispose()
        End If

        ' Shared clean-up for both kinds of page. The last three objects are checked for Nothing
        ' because only some paths create them.
        myBrush.Dispose()
        myPen.Dispose()
        fontTitluFactura.Dispose()
        fontNumeFurnizor.Dispose()
        font.Dispose()
        fontSmall.Dispose()
        If strFormatPage1Mic IsNot Nothing Then strFormatPage1Mic.Dispose()
        If fontNotaAnulat IsNot Nothing Then fontNotaAnulat.Dispose()
        If brushNotaAnulat IsNot Nothing Then brushNotaAnulat.Dispose()

        'increments the page number so the program will know
        'when to stop printing
        pageCount = pageCount + 1

        ' While printing, pages go on until pageCount reaches ToPage: a range from 2 to 3 starts
        ' at index 1, draws indexes 1 and 2, and stops when the count reaches 3. At the end the
        ' pass state is reset and bStartPrinting is cleared, so the next pass is a preview.
        If bStartPrinting = True Then
            If pageCount < PrintDocument1.PrinterSettings.ToPage Then
                e.HasMorePages = True
            Else
                pageCount = 0
                pageTotal = 0
                nCrtPage = 1
                bStartPrinting = False
                e.HasMorePages = False
            End If
        Else
            ' In preview the pass always has pageTotal pages, the invoice pages then the receipt.
            If pageCount < pageTotal Then
                ' pageTotal at this point already holds the count made by this pass's invoice
                ' pages, so the pass ends right after the receipt.
                e.HasMorePages = True
            Else
                ' Resetting pageCount and pageTotal to 0 makes the next pass start on the first
                ' invoice page and compute its page total again.
                pageCount = 0
                pageTotal = 0
                nCrtPage = 1
                e.HasMorePages = False
            End If
        End If

    End Sub

End Class
