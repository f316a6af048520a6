' Draws the selected goods-accompanying note from the main form's grid as an A4 page through
' PrintDocument1, both into PrintPreviewControl1 and onto a printer chosen in PrintDialog1. Each
' PrintPage call redraws the whole layout: supplier data from Get_InfoFirma, buyer, transport and
' note fields read by position from frmMain.DataGridView10.SelectedCells, images from
' GetImageFromDatabase, and item rows that Get_PS_Aviz leaves in arr. The state shared between
' calls is nPaginaCurenta. BeginPrint sets it to 0 and each PrintPage advances it, and it picks
' which slice of rows shows and decides HasMorePages. The toolstrip handlers only zoom, print,
' open help or close, and keep the status labels in step.
Imports System.Drawing.Printing
Imports System.Drawing.Text

Public Class frmAvizeTipA4

    ' The page being drawn, from 0. Each page repeats the whole note and shows the rows that
    ' fall in its item box.
    Private nPaginaCurenta As Integer

#Region "Form's Events"

    Private Sub frmAvizeTipA4_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Disposing the form on close also frees the controls it owns, including the preview.
        Dispose()
    End Sub

    Private Sub frmAvizeTipA4_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ' The form opens at 100% zoom so the zoom label starts in step. ToolStripStatusLabel1 is
        ' set to page 1 here and is not changed anywhere in this form.
        PrintPreviewControl1.Zoom = 1
        ToolStripStatusLabel3.Text = "Zoom: 100%"
        ToolStripStatusLabel1.Text = "Pagina curentă: 1"
        ' DocumentName is a String, so the 1 becomes "1"; it is the name the print job carries.
        PrintDocument1.DocumentName = 1
    End Sub

    Private Sub frmAvizeTipA4_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        ' Each of the three labels gets 205/640 of the form width, together about 96% of it. For
        ' example, a width of 800 gives 256.25, stored as 256 per label.
        ToolStripStatusLabel1.Width = Me.Width * 205 / 640
        ToolStripStatusLabel2.Width = Me.Width * 205 / 640
        ToolStripStatusLabel3.Width = Me.Width * 205 / 640
    End Sub

#End Region

#Region "Toolstrip Events"

    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        ' Collation, print-to-file, selection and page ranges are all turned off, so a print
        ' always runs every page of the note.
        PrintDialog1.PrinterSettings.Collate = False
        PrintDialog1.AllowPrintToFile = False
        PrintDialog1.AllowSelection = False
        PrintDialog1.AllowSomePages = False
        PrintDialog1.Document = PrintDocument1
        If PrintDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
            ' The printer and options chosen in the dialog are copied back so Print uses them and
            ' not the preview's defaults.
            PrintDocument1.PrinterSettings = PrintDialog1.PrinterSettings
            ' Mono's preview control leaves its own controller on the document, so printing goes
            ' through a standard one and the document is handed back to the preview afterwards.
            PrintDocument1.PrintController = New ControlerTiparire()
            ' Print raises BeginPrint first, which resets nPaginaCurenta, so printing after the
            ' preview has run still starts at page one.
            PrintDocument1.Print()
            PrintPreviewControl1.Document = PrintDocument1
        End If
    End Sub

    Private Sub LătimeaPaginiiToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LătimeaPaginiiToolStripMenuItem.Click
        ' AutoZoom scales the page to fit the control, so the label cannot show a fixed
        ' percentage.
        PrintPreviewControl1.AutoZoom = True
        ToolStripStatusLabel3.Text = "Zoom: Auto"
    End Sub

    Private Sub ToolStripMenuItem6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem6.Click
        ' Zoom is a scale factor, so 4 is 400%, 0.5 is 50% and so on. Each zoom item sets the
        ' label text to match.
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
        ' Opens the help file named by HelpProvider1's HelpNamespace, with this form as owner.
        Help.ShowHelp(Me, HelpProvider1.HelpNamespace)
    End Sub

    Private Sub ToolStripButton7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton7.Click
        ' Close raises FormClosing, which disposes the form.
        Close()
    End Sub

#End Region

#Region "Print Events"

    Private Sub PrintDocument1_BeginPrint(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintEventArgs) Handles PrintDocument1.BeginPrint
        ' The preview and the printer each run the document from its first page.
        nPaginaCurenta = 0
    End Sub

    ''' <summary>
    ''' Builds one page, with every position offset from the x, y margin. The header (0–220), table
    ''' heading (220–276), item body (from 276) and footer (from 849) are drawn in full on every
    ''' page. Only the rows are split across pages, and HasMorePages is set from how many rows
    ''' remain.
    ''' </summary>
    Private Sub PrintDocument1_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument1.PrintPage
        ' A 35-unit left and top margin; the 750-unit width used below runs from x to x + 750.
        Dim x As Single = 35.0F
        Dim y As Single = 35.0F

        Dim nLinie, nPozitieY As Integer
        ' Row height, in the same units as the layout.
        Dim nInaltime As Byte
        ' Starts at 0 and walks through m five strings per row, so it stays in step with nLinie
        ' across the whole loop.
        Dim nIndex As Integer
        Dim sTextAntet As String = ""

        With frmMain.DataGridView10

            ' Row height, colours, divider lines and transport info all come from the private
            ' settings file, and are read again on each page.
            Dim aSettings As New AppSettings(AppSettings.Config.PrivateFile)

            Dim fontTitlu As New Font("Arial", 15, FontStyle.Bold, GraphicsUnit.Point)
            Dim fontSubtitlu As New Font("Arial", 11, FontStyle.Bold, GraphicsUnit.Point)
            Dim fontNormal As New Font("Arial", 9, FontStyle.Regular, GraphicsUnit.Point)
            Dim fontMica As New Font("Arial", 8, FontStyle.Regular, GraphicsUnit.Point)

            ' With no setting, a row is 30 units high; otherwise it is 15 units per text line, so
            ' "3" gives 45.
            If aSettings.GetSetting("nNumarLiniiText") = "" Then
                nInaltime = 30
            Else
                nInaltime = Val(aSettings.GetSetting("nNumarLiniiText")) * 15
            End If

            Dim brush As SolidBrush
            ' The colour is stored as an ARGB integer in text and passed to Color.FromArgb. An
            ' empty setting means black; the pen below follows the same rule.
            If aSettings.GetSetting("nCuloareTextFactura") = "" Then
                brush = New SolidBrush(Color.Black)
            Else
                brush = New SolidBrush(Color.FromArgb(aSettings.GetSetting("nCuloareTextFactura")))
            End If
            Dim pen As Pen
            If aSettings.GetSetting("nCuloareLiniiFactura") = "" Then
                pen = New Pen(Color.Black)
            Else
                pen = New Pen(Color.FromArgb(aSettings.GetSetting("nCuloareLiniiFactura")))
            End If

            ' The outline covers the whole header band, 750 wide and 220 high.
            Dim rtAntet As New RectangleF(x, y, 750.0F, 220)
            e.Graphics.DrawRectangle(pen, Rectangle.Truncate(rtAntet))
            ' NoClip lets text that overflows its rectangle still be drawn instead of being cut at
            ' the edge.
            Dim stringFormat As New StringFormat(StringFormatFlags.NoClip)

            sTextAntet = ""

            stringFormat.Alignment = StringAlignment.Near
            stringFormat.HotkeyPrefix = HotkeyPrefix.None

            If bDemoVersion Then
                sTextAntet = "Furnizor: " & Get_InfoFirma("Denumire") & " DEMO"
            Else
                sTextAntet = "Furnizor: " & sDenumireFirma
            End If
            'Insert info in header
            sTextAntet = sTextAntet & vbCrLf & "Nr. Reg. Com.: " & Get_InfoFirma("NrRegCom")
            sTextAntet = sTextAntet & vbCrLf & "C.I.F. / C.N.P.: " & Get_InfoFirma("CIF_CNP")
            sTextAntet = sTextAntet & vbCrLf & "Sediul: " & Get_InfoFirma("Sediul")
            sTextAntet = sTextAntet & vbCrLf & "Judeţul: " & Get_InfoFirma("Judetul")
            'insert bank account
            If Get_InfoFirma("Valuta1") <> "" Then
                sTextAntet = sTextAntet & vbCrLf & "IBAN (" & Get_InfoFirma("Valuta1") & "): " & Get_InfoFirma("ContIBAN1")
            Else
                sTextAntet = sTextAntet & vbCrLf & "IBAN: " & Get_InfoFirma("ContIBAN1")
            End If
            sTextAntet = sTextAntet & vbCrLf & "Banca: " & Get_InfoFirma("Banca1")
            If Get_InfoFirma("ContIBAN2") <> "" Then
                If Get_InfoFirma("Valuta2") <> "" Then
                    sTextAntet = sTextAntet & vbCrLf & "IBAN (" & Get_InfoFirma("Valuta2") & "): " & Get_InfoFirma("ContIBAN2")
                Else
                    sTextAntet = sTextAntet & vbCrLf & "IBAN: " & Get_InfoFirma("ContIBAN2")
                End If
                sTextAntet = sTextAntet & vbCrLf & "Banca: " & Get_InfoFirma("Banca2")
            End If
            If Get_InfoFirma("ContIBAN3") <> "" Then
                If Get_InfoFirma("Valuta3") <> "" Then
                    sTextAntet = sTextAntet & vbCrLf & "IBAN (" & Get_InfoFirma("Valuta3") & "): " & Get_InfoFirma("ContIBAN3")
                Else
                    sTextAntet = sTextAntet & vbCrLf & "IBAN: " & Get_InfoFirma("ContIBAN3")
                End If
                sTextAntet = sTextAntet & vbCrLf & "Banca: " & Get_InfoFirma("Banca3")
            End If
            'end cont bancar
            sTextAntet = sTextAntet & vbCrLf & "Capital social: " & Get_InfoFirma("CapitalSocial")
            If Get_InfoFirma("PunctDeLucru") <> "" Then
                sTextAntet = sTextAntet & vbCrLf & "Punct de lucru: " & Get_InfoFirma("PunctDeLucru")
            End If
            ' Free-form extra information closes the supplier block, with no label.
            sTextAntet = sTextAntet & vbCrLf & Get_InfoFirma("AlteInformatii")

            ' The supplier text takes the left 270 units of the header, the logo and title the
            ' middle 210 (x+270 to x+480), and the buyer the rest from x+480.
            rtAntet = New RectangleF(x, y, 270, 220)
            e.Graphics.DrawString(sTextAntet, fontNormal, brush, rtAntet, stringFormat)

            e.Graphics.DrawImage(GetImageFromDatabase("Sigla"), New RectangleF(x + 270, y + 5, 210, 80))
            ' The background image sits at y+470 to y+600, inside the item body. It is drawn
            ' before the rows so item text paints over it, and it repeats on every page.
            e.Graphics.DrawImage(GetImageFromDatabase("Fundal"), New RectangleF(x + 158, y + 470, 435, 130))

            ' When cell 24 is 1, a large pink stamp is drawn across the table at y+300 to y+360.
            ' It too is drawn before the rows, so they lie on top.
            If frmMain.DataGridView10.SelectedCells(24).Value = 1 Then
                '*** ANULAT
                stringFormat.Alignment = StringAlignment.Center
                rtAntet = New RectangleF(x, y + 300, 750, 60)

                Dim fontAnulat As New Font("Arial", 72, FontStyle.Bold, GraphicsUnit.Point)
                Dim brushcolor As New SolidBrush(Color.LightPink)
                e.Graphics.DrawString("ANULAT", fontAnulat, brushcolor, rtAntet, stringFormat)
                fontAnulat.Dispose()
                brushcolor.Dispose()
                '*** END ANULAT
            End If

            stringFormat.Alignment = StringAlignment.Center
            'Insert title and print date and doc series and number
            rtAntet = New RectangleF(x + 270, y + 90, 210, 55)
            If bDemoVersion Then
                e.Graphics.DrawString("AVIZ DE ÎNSOŢIRE A MĂRFII DEMO", fontTitlu, brush, rtAntet, stringFormat)
            Else
                e.Graphics.DrawString("AVIZ DE ÎNSOŢIRE A MĂRFII", fontTitlu, brush, rtAntet, stringFormat)
            End If
            stringFormat.Alignment = StringAlignment.Near
            rtAntet = New RectangleF(x + 270, y + 155, 210, 45)
            e.Graphics.DrawRectangle(pen, Rectangle.Truncate(rtAntet))
            ' Series, number and date come from cells 0, 1 and 2, with the date shown as
            ' day.month.year.
            e.Graphics.DrawString("Seria: " & .SelectedCells(0).Value.ToString & vbCrLf & "Numãr: " & .SelectedCells(1).Value.ToString & vbCrLf & "Data (ziua, luna, anul): " & Format(.SelectedCells(2).Value, "dd.MM.yyyy"), fontNormal, brush, rtAntet, stringFormat)

            'Insert client details
            stringFormat.Alignment = StringAlignment.Near
            rtAntet = New RectangleF(x + 480, y + 0, 250, 200)
            ' Buyer fields come from cells 3 to 9 in a fixed order; the demo branch only appends
            ' DEMO after the name.
            If bDemoVersion Then
                e.Graphics.DrawString("Cumpărător: " & .SelectedCells(3).Value.ToString & " DEMO" & vbCrLf + "Nr. Reg. Com.: " & .SelectedCells(4).Value.ToString & vbCrLf + "C.I.F./C.N.P.: " & .SelectedCells(5).Value.ToString & vbCrLf + "Sediul: " & .SelectedCells(6).Value.ToString & vbCrLf + "Judeţul: " & .SelectedCells(7).Value.ToString & vbCrLf + "IBAN: " & .SelectedCells(8).Value.ToString & vbCrLf + "Banca: " & .SelectedCells(9).Value.ToString, fontNormal, brush, rtAntet, stringFormat)
            Else
                e.Graphics.DrawString("Cumpărător: " & .SelectedCells(3).Value.ToString & vbCrLf + "Nr. Reg. Com.: " & .SelectedCells(4).Value.ToString & vbCrLf + "C.I.F./C.N.P.: " & .SelectedCells(5).Value.ToString & vbCrLf + "Sediul: " & .SelectedCells(6).Value.ToString & vbCrLf + "Judeţul: " & .SelectedCells(7).Value.ToString & vbCrLf + "IBAN: " & .SelectedCells(8).Value.ToString & vbCrLf + "Banca: " & .SelectedCells(9).Value.ToString, fontNormal, brush, rtAntet, stringFormat)
            End If
            stringFormat.Alignment = StringAlignment.Far
            ' Right-aligned in the last 20 units of the header band, just above the table heading.
            rtAntet = New RectangleF(x + 510, y + 200, 240, 20)
            e.Graphics.DrawString("Monedă: LEI", fontNormal, brush, rtAntet, stringFormat)

            '*** WaterMark    
            sTextAntet = ""
            ' Cell 18 holds an optional note. When it is present, the item body is shortened and
            ' the note is boxed above the footer.
            sTextAntet = sTextAntet & .SelectedCells(18).Value.ToString
            '*** END WaterMark
            Dim nTotalFaraTva, nTva, nTotal As Double
            nTotalFaraTva = 0
            nTva = 0
            nTotal = 0

            stringFormat.Alignment = StringAlignment.Center
            'linie Table Start Y
            nPozitieY = 849

            '*** Header table
            rtAntet = New RectangleF(x, y + 220, 40, 40)
            ' Column left edges are 0, 40, 402, 442, 526 and 638, with widths 40, 362, 40, 84, 112
            ' and 112 that add up to 750. The row loop below uses the same edges.
            e.Graphics.DrawRectangle(pen, Rectangle.Truncate(rtAntet))
            e.Graphics.DrawString("Nr. crt.", fontNormal, brush, rtAntet, stringFormat)
            rtAntet = New RectangleF(x + 40, y + 220, 362, 40)
            e.Graphics.DrawRectangle(pen, Rectangle.Truncate(rtAntet))
            e.Graphics.DrawString("Denumirea produselor sau serviciilor", fontNormal, brush, rtAntet, stringFormat)
            rtAntet = New RectangleF(x + 402, y + 220, 40, 40)
            e.Graphics.DrawRectangle(pen, Rectangle.Truncate(rtAntet))
            e.Graphics.DrawString("U.M.", fontNormal, brush, rtAntet, stringFormat)
            rtAntet = New RectangleF(x + 442, y + 220, 84, 40)
            e.Graphics.DrawRectangle(pen, Rectangle.Truncate(rtAntet))
            e.Graphics.DrawString("Cantitatea", fontNormal, brush, rtAntet, stringFormat)

            rtAntet = New RectangleF(x + 526, y + 220, 112, 40)
            e.Graphics.DrawRectangle(pen, Rectangle.Truncate(rtAntet))
            e.Graphics.DrawString("Preţ unitar" & vbCrLf + "(fără T.V.A.)", fontNormal, brush, rtAntet, stringFormat)

            rtAntet = New RectangleF(x + 638, y + 220, 112, 40)
            e.Graphics.DrawRectangle(pen, Rectangle.Truncate(rtAntet))
            e.Graphics.DrawString("Valoarea", fontNormal, brush, rtAntet, stringFormat)

            ' The 16-unit numbering row labels the columns 0 to 5. Column 5 is labelled as
            ' quantity times price, but the loop prints the value field as given in m.
            rtAntet = New RectangleF(x + 0, y + 260, 40, 16)
            e.Graphics.DrawRectangle(pen, Rectangle.Truncate(rtAntet))
            e.Graphics.DrawString("0", fontMica, brush, rtAntet, stringFormat)
            rtAntet = New RectangleF(x + 40, y + 260, 362, 16)
            e.Graphics.DrawRectangle(pen, Rectangle.Truncate(rtAntet))
            e.Graphics.DrawString("1", fontMica, brush, rtAntet, stringFormat)
            rtAntet = New RectangleF(x + 402, y + 260, 40, 16)
            e.Graphics.DrawRectangle(pen, Rectangle.Truncate(rtAntet))
            e.Graphics.DrawString("2", fontMica, brush, rtAntet, stringFormat)
            rtAntet = New RectangleF(x + 442, y + 260, 84, 16)
            e.Graphics.DrawRectangle(pen, Rectangle.Truncate(rtAntet))
            e.Graphics.DrawString("3", fontMica, brush, rtAntet, stringFormat)
            rtAntet = New RectangleF(x + 526, y + 260, 112, 16)
            e.Graphics.DrawRectangle(pen, Rectangle.Truncate(rtAntet))
            e.Graphics.DrawString("4", fontMica, brush, rtAntet, stringFormat)
            rtAntet = New RectangleF(x + 638, y + 260, 112, 16)
            e.Graphics.DrawRectangle(pen, Rectangle.Truncate(rtAntet))
            e.Graphics.DrawString("5 (3x4)", fontMica, brush, rtAntet, stringFormat)

            Dim nInaltimeColoane As Integer
            ' A 45-unit cut in the body height makes room for the note box only when the note is
            ' present.
            If sTextAntet <> "" Then
                nInaltimeColoane = 528
            Else
                nInaltimeColoane = 573
            End If
            ' The six full-height rectangles form the body grid. They are drawn on every page
            ' whatever the number of rows.
            rtAntet = New RectangleF(x + 0, y + 276, 40, nInaltimeColoane)
            e.Graphics.DrawRectangle(pen, Rectangle.Truncate(rtAntet))
            rtAntet = New RectangleF(x + 40, y + 276, 362, nInaltimeColoane)
            e.Graphics.DrawRectangle(pen, Rectangle.Truncate(rtAntet))
            rtAntet = New RectangleF(x + 402, y + 276, 40, nInaltimeColoane)
            e.Graphics.DrawRectangle(pen, Rectangle.Truncate(rtAntet))
            rtAntet = New RectangleF(x + 442, y + 276, 84, nInaltimeColoane)
            e.Graphics.DrawRectangle(pen, Rectangle.Truncate(rtAntet))
            rtAntet = New RectangleF(x + 526, y + 276, 112, nInaltimeColoane)
            e.Graphics.DrawRectangle(pen, Rectangle.Truncate(rtAntet))
            rtAntet = New RectangleF(x + 638, y + 276, 112, nInaltimeColoane)
            e.Graphics.DrawRectangle(pen, Rectangle.Truncate(rtAntet))

            ' Get_PS_Aviz is given cell 27 and fills arr. The loop reads m as five strings per
            ' row: name, unit, quantity, unit price and value.
            Get_PS_Aviz(.SelectedCells(27).Value.ToString)
            Dim m As String()
            m = CType(arr.ToArray(GetType(String)), String())

            ' The row count; with m empty it is 0 and no rows are drawn.
            Dim j As Integer = m.Length / 5

            ' Every row is still drawn, so the total covers the whole note, but only the rows of
            ' this page show: the item box is the clip and earlier pages' rows are shifted up out
            ' of it. At the default row height the 573 body holds 19 rows (573 / 30).
            Dim nRanduriPePagina As Integer = Math.Max(1, Int(nInaltimeColoane / nInaltime))
            ' The clip and shift below apply only to the rows. Restore at the end of the loop
            ' brings back the untransformed, unclipped graphics for the footer. With the note
            ' present, the body holds Int(528 / 30) = 17 rows; Math.Max keeps at least one row per
            ' page so paging always moves on.
            Dim stareGrafica = e.Graphics.Save()
            ' The clip height is the number of whole rows times the row height, 19 × 30 = 570
            ' rather than 573, so a row that only partly fits never shows on this page.
            e.Graphics.SetClip(New RectangleF(x, y + 276, 750, nRanduriPePagina * nInaltime))
            ' On the second page (nPaginaCurenta = 1, 19 rows of 30) everything moves up 570, so
            ' row 20, drawn at y + 276 + 19 × 30, lands at the top of the body.
            e.Graphics.TranslateTransform(0, -nPaginaCurenta * nRanduriPePagina * nInaltime)
            ' Numbering counts across the whole note, so the second page's first row shows 20, not
            ' 1.
            nLinie = 1
            ' The test is at the start of the loop, so the body does not run when j is 0.
            Do While nLinie <= j

                'Nr. crt.
                stringFormat.Dispose()
                ' A new centred format is made for each column group, so the alignment set for one
                ' column does not carry into the next.
                stringFormat = New StringFormat(StringFormatFlags.NoClip)
                stringFormat.Alignment = StringAlignment.Center
                rtAntet = New RectangleF(x, y + 276 + (nLinie - 1) * nInaltime, 40, nInaltime)
                e.Graphics.DrawString(CStr(nLinie), fontNormal, brush, rtAntet, stringFormat)
                'Denumire produs
                stringFormat.Dispose()
                stringFormat = New StringFormat(StringFormatFlags.NoClip)
                stringFormat.Alignment = StringAlignment.Near
                rtAntet = New RectangleF(x + 40, y + 276 + (nLinie - 1) * nInaltime, 362, nInaltime)
                e.Graphics.DrawString(m(nIndex), fontNormal, brush, rtAntet, stringFormat)
                nIndex = nIndex + 1
                'U.M.
                stringFormat.Dispose()
                stringFormat = New StringFormat(StringFormatFlags.NoClip)
                stringFormat.Alignment = StringAlignment.Center
                rtAntet = New RectangleF(x + 402, y + 276 + (nLinie - 1) * nInaltime, 40, nInaltime)
                e.Graphics.DrawString(m(nIndex), fontNormal, brush, rtAntet, stringFormat)
                nIndex = nIndex + 1
                'Cantitate
                rtAntet = New RectangleF(x + 442, y + 276 + (nLinie - 1) * nInaltime, 84, nInaltime)
                e.Graphics.DrawString(m(nIndex), fontNormal, brush, rtAntet, stringFormat)
                nIndex = nIndex + 1
                'Pret Unitar
                rtAntet = New RectangleF(x + 526, y + 276 + (nLinie - 1) * nInaltime, 112, nInaltime)
                ' Price and value are parsed with CDbl and shown in the decimal format held in
                ' sZecimale.
                e.Graphics.DrawString(CDbl(m(nIndex)).ToString(sZecimale), fontNormal, brush, rtAntet, stringFormat)
                nIndex = nIndex + 1
                'Valoare
                rtAntet = New RectangleF(x + 638, y + 276 + (nLinie - 1) * nInaltime, 112, nInaltime)
                e.Graphics.DrawString(CDbl(m(nIndex)).ToString(sZecimale), fontNormal, brush, rtAntet, stringFormat)
                ' The subtotal adds the value field as stored, not quantity times price.
                nTotalFaraTva = nTotalFaraTva + CDbl(m(nIndex))
                nIndex = nIndex + 1
                'Linie despartitoare intre produse
                If aSettings.GetSetting("bLinieDespartitoare") <> "" Then
                    If aSettings.GetSetting("bLinieDespartitoare") Then
                        ' Each divider runs along the top edge of its row, so the first one lies
                        ' on the body's top border.
                        e.Graphics.DrawLine(pen, x, y + 276 + ((nLinie - 1) * nInaltime), x + 750, y + 276 + ((nLinie - 1) * nInaltime))
                    End If
                End If

                nLinie = nLinie + 1

            Loop
            ' From here on, coordinates are page coordinates again and nothing is clipped.
            e.Graphics.Restore(stareGrafica)

            ' nTva is never changed in this method, so the total equals the sum of the value
            ' column.
            nTotal = nTotalFaraTva + nTva

            stringFormat.Alignment = StringAlignment.Near

            'WM, daca exista
            If sTextAntet <> "" Then
                ' The note box spans nPozitieY - 45 to nPozitieY, which is exactly the gap left
                ' when nInaltimeColoane is 528.
                rtAntet = New RectangleF(x, y + nPozitieY - 45, 750, 45)
                e.Graphics.DrawRectangle(pen, Rectangle.Truncate(rtAntet))
                e.Graphics.DrawString(sTextAntet, fontNormal, brush, rtAntet, stringFormat)
            End If

            ' The signature-and-stamp image is drawn first, and the box and its label are drawn
            ' over it.
            e.Graphics.DrawImage(GetImageFromDatabase("SemnaturaStampila"), New RectangleF(x + 0, y + nPozitieY, 140, 136))

            rtAntet = New RectangleF(x, y + nPozitieY, 140, 136)
            e.Graphics.DrawRectangle(pen, Rectangle.Truncate(rtAntet))
            e.Graphics.DrawString("Semnătura şi ştampila furnizorului", fontNormal, brush, rtAntet, stringFormat)

            rtAntet = New RectangleF(x, y + nPozitieY + 83, 140, 53)
            ' The lower 53 units of the first footer box carry who prepared the note, from cells
            ' 19 to 23.
            e.Graphics.DrawString("Întocmit de:" & vbCrLf & .SelectedCells(19).Value.ToString & vbCrLf & .SelectedCells(20).Value.ToString & " seria " & .SelectedCells(21).Value.ToString & " nr. " & .SelectedCells(22).Value.ToString & " CNP: " & .SelectedCells(23).Value.ToString, fontMica, brush, rtAntet, stringFormat)

            rtAntet = New RectangleF(x + 140, y + nPozitieY, 274, 136)
            e.Graphics.DrawRectangle(pen, Rectangle.Truncate(rtAntet))
            ' OrElse stops at the empty test, so an empty setting is never converted to Boolean.
            ' No setting means the transport details are printed; they come from cells 10 to 16.
            If aSettings.GetSetting("bTiparesteInfoExpeditie") = "" OrElse aSettings.GetSetting("bTiparesteInfoExpeditie") Then
                e.Graphics.DrawString("Date privind expediţia" & vbCrLf & "Numele delegatului " & .SelectedCells(10).Value.ToString & vbCrLf & "B.I./C.I. seria " & .SelectedCells(11).Value.ToString & " nr. " & .SelectedCells(12).Value.ToString & vbCrLf & "eliberat(ă) de " & .SelectedCells(13).Value.ToString & vbCrLf & "Mijlocul de transport " & .SelectedCells(14).Value.ToString & " nr. " & .SelectedCells(15).Value.ToString & vbCrLf & "Expedierea s-a făcut în prezenţa noastră la" & vbCrLf & "data de " & Format(.SelectedCells(16).Value, "dd.MM.yyyy HH:mm"), fontNormal, brush, rtAntet, stringFormat)
            End If

            rtAntet = New RectangleF(x + 414, y + nPozitieY, 224, 136)
            e.Graphics.DrawRectangle(pen, Rectangle.Truncate(rtAntet))
            e.Graphics.DrawString("Semnătura de primire", fontNormal, brush, rtAntet, stringFormat)


            stringFormat.Alignment = StringAlignment.Center
            rtAntet = New RectangleF(x + 638, y + nPozitieY, 112, 136)
            e.Graphics.DrawRectangle(pen, Rectangle.Truncate(rtAntet))
            e.Graphics.DrawString("Total de plată", fontNormal, brush, rtAntet, stringFormat)

            rtAntet = New RectangleF(x + 638, y + nPozitieY + 20, 112, 48)
            ' The total always uses thousands separators and two decimals, whatever sZecimale
            ' holds.
            e.Graphics.DrawString(nTotal.ToString("#,##0.00"), fontSubtitlu, brush, rtAntet, stringFormat)

            stringFormat.Alignment = StringAlignment.Far
            ' The footer ends at y + 985 (849 + 136), so this right-aligned line sits just below
            ' it.
            rtAntet = New RectangleF(x, y + 990, 750, 10)
            e.Graphics.DrawString("Tipărit cu pelvoDor PRO", fontMica, brush, rtAntet, stringFormat)

            ' These objects are created again on every page, so each page releases its own.
            brush.Dispose()
            pen.Dispose()
            stringFormat.Dispose()
            fontTitlu.Dispose()
            fontSubtitlu.Dispose()
            fontNormal.Dispose()
            fontMica.Dispose()

            ' Another page follows while rows are left for it.
            nPaginaCurenta += 1
            ' The label shows the pages drawn so far; when the run ends it holds the final page
            ' count.
            ToolStripStatusLabel2.Text = "Număr de pagini: " & nPaginaCurenta
            ' With 25 rows and 19 per page: after the first page, 25 > 19 asks for another page;
            ' after the second, 25 > 38 stops. Exactly 19 rows, or none at all, give a single
            ' page.
            e.HasMorePages = j > nPaginaCurenta * nRanduriPePagina

        End With

    End Sub

#End Region

End Class
