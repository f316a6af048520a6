' Builds a customer-order document for the row selected in the main form's order grid and shows it
' in a print preview, from which it can also be sent to a printer. BeginPrint resets the page
' counter nPaginaCurenta. Each PrintPage call then draws the full layout: company details from
' InfoFirma and the settings file, header and buyer fields from fixed cell positions in the
' selected row, the product rows from Get_Produse_ComandaClient, then the total and notes. The
' counter decides which product rows a page shows and whether another page follows, so both
' handlers share it. Toolbar and menu handlers change the preview zoom and keep the status-bar
' zoom text in step with it.
Imports System.Drawing.Printing

Public Class frmCCTip

    ' The page being drawn, from 0. Each page repeats the whole order and shows the rows that
    ' fall in its item box.
    Private nPaginaCurenta As Integer

    ''' <summary>
    ''' A disposed form cannot be shown again, so each time this order preview is needed a new
    ''' instance must be created.
    ''' </summary>
    Private Sub frmCCTip_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Me.Dispose()
    End Sub

    ''' <summary>
    ''' Zoom 1 is 100%, so the label matches it. The integer 1 given to DocumentName is converted to
    ''' the text "1".
    ''' </summary>
    Private Sub frmCCTip_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        PrintPreviewControl1.Zoom = 1
        ToolStripStatusLabel3.Text = "Zoom: 100%"
        ToolStripStatusLabel1.Text = "Pagina curentă: 1"
        PrintDocument1.DocumentName = 1
    End Sub
    ''' <summary>
    ''' Each of the three labels gets 205/640 of the form width. At 800 wide, 800 * 205 / 640 =
    ''' 256.25, which is stored as 256, and the three labels take 768 of the 800.
    ''' </summary>
    Private Sub frmCCTip_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        ToolStripStatusLabel1.Width = Me.Width * 205 / 640
        ToolStripStatusLabel2.Width = Me.Width * 205 / 640
        ToolStripStatusLabel3.Width = Me.Width * 205 / 640
    End Sub

    ''' <summary>
    ''' Collate is cleared on the dialog's settings before it opens, so it is already unset unless
    ''' the user turns it on.
    ''' </summary>
    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        ' Only whole documents print: no print to file, no selection and no page range.
        PrintDialog1.PrinterSettings.Collate = False
        PrintDialog1.AllowPrintToFile = False
        PrintDialog1.AllowSelection = False
        PrintDialog1.AllowSomePages = False
        PrintDialog1.Document = PrintDocument1
        ' If the dialog is cancelled, the preview keeps its document untouched and nothing goes to
        ' the printer.
        If PrintDialog1.ShowDialog <> Windows.Forms.DialogResult.OK Then Exit Sub
        'asigneaza PrintDocument optiunile (printer,copii,pagini,etc.) configurate in PrintDialog
        PrintDocument1.PrinterSettings = PrintDialog1.PrinterSettings
        ' Mono's preview control leaves its own controller on the document, so printing goes
        ' through a standard one and the document is handed back to the preview afterwards.
        PrintDocument1.PrintController = New ControlerTiparire()
        'tipareste documentul
        PrintDocument1.Print()
        PrintPreviewControl1.Document = PrintDocument1
    End Sub
    ''' <summary>
    ''' Auto fits the whole page into the control, so the label cannot show a percentage.
    ''' </summary>
    Private Sub LătimeaPaginiiToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LătimeaPaginiiToolStripMenuItem.Click
        PrintPreviewControl1.AutoZoom = True
        ToolStripStatusLabel3.Text = "Zoom: Auto"
    End Sub
    Private Sub ToolStripMenuItem6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem6.Click
        ' Setting Zoom turns AutoZoom off, so any fixed zoom chosen from the menu replaces the
        ' Auto mode.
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
        ' Opens whatever help source is set on HelpProvider1's HelpNamespace.
        Help.ShowHelp(Me, HelpProvider1.HelpNamespace)
    End Sub
    Private Sub ToolStripButton7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton7.Click
        ' Closing raises FormClosing, which disposes the form.
        Me.Close()
    End Sub
    Private Sub PrintDocument1_BeginPrint(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintEventArgs) Handles PrintDocument1.BeginPrint
        ' The preview and the printer each run the document from its first page.
        nPaginaCurenta = 0
    End Sub
    ''' <summary>
    ''' Draws one page of the customer order from the selected grid row and the company data.
    ''' </summary>
    Private Sub PrintDocument1_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument1.PrintPage
        ' Positions are in the page graphics' default units. The layout is 750 wide from x = 35
        ' and goes down to about y = 35 + 1000.
        Dim currentX As Single = 35 'Orizontala
        Dim currentY As Single = 35 'Verticala
        Dim sVenitTVA As String = ""
        Dim i As Integer 'de la 1
        Dim xT As Integer = 1

        ' Every order field comes from SelectedCells by index (1, 2, 5 to 13 and 16). The
        ' selection must therefore hold at least 17 cells, in the order these indexes expect, or
        ' the reads fail.
        Dim DGW As DataGridView = frmMain.DataGridView17  'Comanda client
        ' Settings come back as text, and an empty string means the setting was never saved, so
        ' each read falls back to a default.
        Dim f As New AppSettings(AppSettings.Config.PrivateFile)
        Dim fx1 As New System.Drawing.Font("Arial", 15, FontStyle.Bold, GraphicsUnit.Point)
        Dim fx2 As New System.Drawing.Font("Arial", 11, FontStyle.Bold, GraphicsUnit.Point)
        Dim fx3 As New System.Drawing.Font("Arial", 9, FontStyle.Regular, GraphicsUnit.Point)
        Dim fx4 As New System.Drawing.Font("Arial", 8, FontStyle.Regular, GraphicsUnit.Point)
        Dim oRectangle As RectangleF
        Dim oString As String
        Dim oFormat As StringFormat

        'setari pt. data tabel
        ' The row height is the "nNumarLiniiText" setting times 15; a setting of 2 gives 30, the
        ' same as the default. The result goes into a Byte, so the setting must stay between 0 and
        ' 17 (17 * 15 = 255).
        Dim nInaltimeLinie As Byte
        If f.GetSetting("nNumarLiniiText") = "" Then
            nInaltimeLinie = 30
        Else : nInaltimeLinie = Val(f.GetSetting("nNumarLiniiText")) * 15
        End If

        'Culoarea textului, Culoarea liniei
        Dim nCuloareText As System.Drawing.SolidBrush
        ' The colour is stored as the text of an ARGB integer. For example, -16777216 is FF000000,
        ' which is opaque black. Text that does not convert to Integer makes the CType call throw.
        If f.GetSetting("nCuloareTextFactura") = "" Then
            nCuloareText = New SolidBrush(Color.Black)
        Else : nCuloareText = New SolidBrush(Color.FromArgb(CType(f.GetSetting("nCuloareTextFactura"), Integer)))
        End If
        Dim nCuloareLinie As System.Drawing.Pen
        If f.GetSetting("nCuloareLiniiFactura") = "" Then
            nCuloareLinie = New Pen(Color.Black)
        Else : nCuloareLinie = New Pen(Color.FromArgb(CType(f.GetSetting("nCuloareLiniiFactura"), Integer)))
        End If

        ' The 750 by 220 frame encloses the company block, the logo, the title, the number/date
        ' box and the buyer block.
        oRectangle = New RectangleF(currentX, currentY, 750, 220)
        e.Graphics.DrawRectangle(nCuloareLinie, Rectangle.Truncate(oRectangle))

        'Date firma
        oFormat = New StringFormat(StringFormatFlags.NoClip)
        ' The block is built line by line with vbCrLf. In demo mode the name comes from InfoFirma
        ' with " DEMO" appended; otherwise it comes from sDenumireFirma.
        Dim sDateFirma As String = ""
        oFormat.Alignment = StringAlignment.Near
        oFormat.HotkeyPrefix = Drawing.Text.HotkeyPrefix.None
        If bDemoVersion = True Then
            sDateFirma = InfoFirma.Get_InfoFirma("Denumire") + " DEMO"
        Else : sDateFirma = sDenumireFirma
        End If
        sDateFirma += vbCrLf + "Nr. Reg. Com.: " + InfoFirma.Get_InfoFirma("NrRegCom")
        sDateFirma += vbCrLf + "C.I.F. / C.N.P.: " + InfoFirma.Get_InfoFirma("CIF_CNP")
        sDateFirma += vbCrLf + "Sediul: " + InfoFirma.Get_InfoFirma("Sediul")
        sDateFirma += vbCrLf + "Judeţul: " + InfoFirma.Get_InfoFirma("Judetul")
        ' When Valuta1 is set, its currency name goes in brackets after "IBAN", as in "IBAN (EUR):
        ' ". Otherwise the line is just "IBAN: ".
        If InfoFirma.Get_InfoFirma("Valuta1") <> "" Then
            sDateFirma += vbCrLf + "IBAN (" + InfoFirma.Get_InfoFirma("Valuta1") + "): " + InfoFirma.Get_InfoFirma("ContIBAN1")
        Else
            sDateFirma += vbCrLf + "IBAN: " + InfoFirma.Get_InfoFirma("ContIBAN1")
        End If
        sDateFirma += vbCrLf + "Banca: " + InfoFirma.Get_InfoFirma("Banca1")
        'pentru al doilea cont
        If InfoFirma.Get_InfoFirma("ContIBAN2") <> "" Then
            If InfoFirma.Get_InfoFirma("Valuta2") <> "" Then
                sDateFirma += vbCrLf + "IBAN (" + InfoFirma.Get_InfoFirma("Valuta2") + "): " + InfoFirma.Get_InfoFirma("ContIBAN2")
            Else
                sDateFirma += vbCrLf + "IBAN: " + InfoFirma.Get_InfoFirma("ContIBAN2")
            End If
            sDateFirma += vbCrLf + "Banca: " + InfoFirma.Get_InfoFirma("Banca2")
        End If
        If InfoFirma.Get_InfoFirma("ContIBAN3") <> "" Then
            If InfoFirma.Get_InfoFirma("Valuta3") <> "" Then
                sDateFirma += vbCrLf + "IBAN (" + InfoFirma.Get_InfoFirma("Valuta3") + "): " + InfoFirma.Get_InfoFirma("ContIBAN3")
            Else
                sDateFirma += vbCrLf + "IBAN: " + InfoFirma.Get_InfoFirma("ContIBAN3")
            End If
            sDateFirma += vbCrLf + "Banca: " + InfoFirma.Get_InfoFirma("Banca3")
        End If
        sDateFirma += vbCrLf + "Capital social: " + InfoFirma.Get_InfoFirma("CapitalSocial")
        If InfoFirma.Get_InfoFirma("PunctDeLucru") <> "" Then sDateFirma += vbCrLf + "Punct de lucru: " + InfoFirma.Get_InfoFirma("PunctDeLucru")
        ' AlteInformatii is appended in every case, so an empty value still adds a final line
        ' break.
        sDateFirma += vbCrLf + InfoFirma.Get_InfoFirma("AlteInformatii")
        ' The company text goes in the left column, 270 wide. NoClip lets overlong lines run past
        ' the box rather than be cut at its edge.
        oRectangle = New RectangleF(currentX, currentY, 270, 220)
        e.Graphics.DrawString(sDateFirma, fx3, nCuloareText, oRectangle, oFormat)

        'Sigla
        e.Graphics.DrawImage(InfoFirma.GetImageFromDatabase("Sigla"), New RectangleF(currentX + 270, currentY + 5, 210, 80))
        'Fundal
        e.Graphics.DrawImage(InfoFirma.GetImageFromDatabase("Fundal"), New RectangleF(currentX + 158, currentY + 470, 435, 130))

        'Date facturi
        oFormat.Alignment = StringAlignment.Center
        ' The title sits in the middle column, which spans x + 270 to x + 480. The logo is
        ' directly above it and the number/date box directly below.
        oRectangle = New RectangleF(currentX + 270, currentY + 90, 210, 55)
        If bDemoVersion = True Then
            e.Graphics.DrawString("COMANDĂ DEMO CLIENT", fx1, nCuloareText, oRectangle, oFormat)
        Else : e.Graphics.DrawString("COMANDĂ CLIENT", fx1, nCuloareText, oRectangle, oFormat)
        End If
        oFormat.Alignment = StringAlignment.Near
        'numar si data
        oRectangle = New RectangleF(currentX + 270, currentY + 155, 210, 35)
        e.Graphics.DrawRectangle(nCuloareLinie, Rectangle.Truncate(oRectangle))
        ' Cell 1 holds the order number and cell 2 its date. The date is shown as day, month and
        ' year separated by dots, with day and month padded to two digits.
        e.Graphics.DrawString("Număr: " + DGW.SelectedCells(1).Value.ToString + vbCrLf + _
                              "Data (ziua, luna, anul): " + Format(DGW.SelectedCells(2).Value, "dd.MM.yyyy"), fx3, nCuloareText, oRectangle, oFormat)

        oFormat.Alignment = StringAlignment.Near
        'Date client
        oRectangle = New RectangleF(currentX + 480, currentY, 250, 200)
        ' The buyer block takes the right column from x + 480. The two branches differ only in the
        ' " DEMO" added after the buyer name.
        If bDemoVersion Then
            e.Graphics.DrawString("Cumpărător: " + DGW.SelectedCells(5).Value.ToString + " DEMO" + vbCrLf + _
                                  "Nr. Reg. Com.: " + DGW.SelectedCells(6).Value.ToString + vbCrLf + _
                                  "C.I.F./C.N.P.: " + DGW.SelectedCells(7).Value.ToString + vbCrLf + _
                                  "Sediul: " + DGW.SelectedCells(8).Value.ToString + vbCrLf + _
                                  "Judeţul: " + DGW.SelectedCells(9).Value.ToString + vbCrLf + _
                                  "IBAN: " + DGW.SelectedCells(10).Value.ToString + vbCrLf + _
                                  "Banca: " + DGW.SelectedCells(11).Value.ToString, fx3, nCuloareText, oRectangle, oFormat)
        Else
            e.Graphics.DrawString("Cumpărător: " + DGW.SelectedCells(5).Value.ToString + vbCrLf + _
                                  "Nr. Reg. Com.: " + DGW.SelectedCells(6).Value.ToString + vbCrLf + _
                                  "C.I.F./C.N.P.: " + DGW.SelectedCells(7).Value.ToString + vbCrLf + _
                                  "Sediul: " + DGW.SelectedCells(8).Value.ToString + vbCrLf + _
                                  "Judeţul: " + DGW.SelectedCells(9).Value.ToString + vbCrLf + _
                                  "IBAN: " + DGW.SelectedCells(10).Value.ToString + vbCrLf + _
                                  "Banca: " + DGW.SelectedCells(11).Value.ToString, fx3, nCuloareText, oRectangle, oFormat)
        End If
        ' The currency label is right-aligned on the bottom strip of the header frame, which runs
        ' from y + 200 to y + 220.
        oFormat.Alignment = StringAlignment.Far
        oRectangle = New RectangleF(currentX + 510, currentY + 200, 240, 20)
        e.Graphics.DrawString("Monedă: LEI", fx3, nCuloareText, oRectangle, oFormat)

        'Date produse
        oFormat.Alignment = StringAlignment.Center
        'Cabinetul
        oRectangle = New RectangleF(currentX, currentY + 220, 40, 40)
        ' The seven columns start at offsets 0, 40, 110, 420, 480, 570 and 660, with widths 40,
        ' 70, 310, 60, 90, 90 and 90, adding up to 750. The header cells, the tall column frames
        ' and every product row use these same pairs, so changing a width means changing it in all
        ' three places.
        e.Graphics.DrawRectangle(nCuloareLinie, Rectangle.Truncate(oRectangle))
        e.Graphics.DrawString("Nr. crt.", fx3, nCuloareText, oRectangle, oFormat)
        oRectangle = New RectangleF(currentX + 40, currentY + 220, 70, 40)
        e.Graphics.DrawRectangle(nCuloareLinie, Rectangle.Truncate(oRectangle))
        e.Graphics.DrawString("Cod", fx3, nCuloareText, oRectangle, oFormat)
        oRectangle = New RectangleF(currentX + 110, currentY + 220, 310, 40)
        e.Graphics.DrawRectangle(nCuloareLinie, Rectangle.Truncate(oRectangle))
        e.Graphics.DrawString("Denumirea", fx3, nCuloareText, oRectangle, oFormat)
        oRectangle = New RectangleF(currentX + 420, currentY + 220, 60, 40)
        e.Graphics.DrawRectangle(nCuloareLinie, Rectangle.Truncate(oRectangle))
        e.Graphics.DrawString("U.M.", fx3, nCuloareText, oRectangle, oFormat)
        oRectangle = New RectangleF(currentX + 480, currentY + 220, 90, 40)
        e.Graphics.DrawRectangle(nCuloareLinie, Rectangle.Truncate(oRectangle))
        e.Graphics.DrawString("Cantitatea", fx3, nCuloareText, oRectangle, oFormat)
        oRectangle = New RectangleF(currentX + 570, currentY + 220, 90, 40)
        e.Graphics.DrawRectangle(nCuloareLinie, Rectangle.Truncate(oRectangle))
        e.Graphics.DrawString("Preţ unitar", fx3, nCuloareText, oRectangle, oFormat)
        oRectangle = New RectangleF(currentX + 660, currentY + 220, 90, 40)
        e.Graphics.DrawRectangle(nCuloareLinie, Rectangle.Truncate(oRectangle))
        e.Graphics.DrawString("Valoarea", fx3, nCuloareText, oRectangle, oFormat)
        Dim x As Integer
        Dim s As Integer
        'Linii verticale cabinetul
        Dim yLoc As Integer = 610
        ' Each frame starts at the header top (y + 220) and is 610 tall, so it ends at y + 830,
        ' where the Total row begins. The same 610 also sets how many rows fit on a page.
        oRectangle = New RectangleF(currentX, currentY + 220, 40, yLoc)
        e.Graphics.DrawRectangle(nCuloareLinie, Rectangle.Truncate(oRectangle))
        oRectangle = New RectangleF(currentX + 40, currentY + 220, 70, yLoc)
        e.Graphics.DrawRectangle(nCuloareLinie, Rectangle.Truncate(oRectangle))
        oRectangle = New RectangleF(currentX + 110, currentY + 220, 310, yLoc)
        e.Graphics.DrawRectangle(nCuloareLinie, Rectangle.Truncate(oRectangle))
        oRectangle = New RectangleF(currentX + 420, currentY + 220, 60, yLoc)
        e.Graphics.DrawRectangle(nCuloareLinie, Rectangle.Truncate(oRectangle))
        oRectangle = New RectangleF(currentX + 480, currentY + 220, 90, yLoc)
        e.Graphics.DrawRectangle(nCuloareLinie, Rectangle.Truncate(oRectangle))
        oRectangle = New RectangleF(currentX + 570, currentY + 220, 90, yLoc)
        e.Graphics.DrawRectangle(nCuloareLinie, Rectangle.Truncate(oRectangle))
        oRectangle = New RectangleF(currentX + 660, currentY + 220, 90, yLoc)
        e.Graphics.DrawRectangle(nCuloareLinie, Rectangle.Truncate(oRectangle))

        'Produsele
        Dim nProdse() As String 'Array
        ' Each product takes six consecutive strings in column order: code, name, unit, quantity,
        ' unit price and value.
        Dim i_a As Integer 'nr. de coloane
        Dim i_b As Integer 'nr. de linii = Nr. elemente in array/Nr. de coloane
        ' Cell 16 is passed to Get_Produse_ComandaClient, and the products are then read from arr
        ' as one flat string array.
        Get_Produse_ComandaClient(DGW.SelectedCells(16).Value.ToString)
        nProdse = CType(arr.ToArray(GetType(String)), String())

        i_a = 6
        ' With 12 strings, 12 / 6 gives 2 rows. An empty array gives 0 rows, so the loop is
        ' skipped and only the empty grid is drawn on a single page.
        i_b = nProdse.Length / i_a
        ' Only the rows of this page show: the item box, from the first row down to the Total
        ' row, is the clip and earlier pages' rows are shifted up out of it.
        Dim nRanduriPePagina As Integer = Math.Max(1, Int((yLoc - 40) / nInaltimeLinie))
        ' The clip and the shift are undone at Restore, so that the Total row, the notes and the
        ' footer are drawn at their normal places on every page.
        Dim stareGrafica = e.Graphics.Save()
        e.Graphics.SetClip(New RectangleF(currentX, currentY + 260, 750, nRanduriPePagina * nInaltimeLinie))
        ' On the second page (counter 1) with 19 rows of height 30, everything moves up by 570.
        ' Row 20, drawn at currentY + 260 + 570, therefore lands at currentY + 260, the top of the
        ' item box.
        e.Graphics.TranslateTransform(0, -nPaginaCurenta * nRanduriPePagina * nInaltimeLinie)
        ' Every row is drawn on every page, and the clip hides the rows that belong to other
        ' pages. The index x is a local that starts at 0 on each PrintPage call and advances six
        ' times per row.
        For i = 1 To i_b
            ' A fresh StringFormat is made whenever the alignment changes. NoClip lets text spill
            ' past its cell, but the item-box clip still cuts it at the box edge.
            oFormat.Dispose()
            oFormat = New StringFormat(StringFormatFlags.NoClip)
            oFormat.Alignment = StringAlignment.Center
            oString = i.ToString
            ' Rows start 40 below the header top, at currentY + 260, before the page shift. With
            ' the default height of 30, 19 rows fit in the 570 units before the Total row, so row
            ' 20 goes on page 2.
            oRectangle = New RectangleF(currentX, currentY + 260 + (i - 1) * nInaltimeLinie, 40, CType(nInaltimeLinie, Single))
            e.Graphics.DrawString(oString, fx3, nCuloareText, oRectangle, oFormat)
            oString = nProdse(x)
            oRectangle = New RectangleF(currentX + 40, currentY + 260 + (i - 1) * nInaltimeLinie, 70, CType(nInaltimeLinie, Single))
            e.Graphics.DrawString(oString, fx3, nCuloareText, oRectangle, oFormat)
            x = x + 1
            'oformat pt alinierea la stanga
            oFormat.Dispose()
            oFormat = New StringFormat(StringFormatFlags.NoClip)
            oFormat.Alignment = StringAlignment.Near
            oString = nProdse(x)
            oRectangle = New RectangleF(currentX + 110, currentY + 260 + (i - 1) * nInaltimeLinie, 310, CType(nInaltimeLinie, Single))
            e.Graphics.DrawString(oString, fx3, nCuloareText, oRectangle, oFormat)
            x = x + 1
            'oformat pt alinierea la centru
            oFormat.Dispose()
            oFormat = New StringFormat(StringFormatFlags.NoClip)
            oFormat.Alignment = StringAlignment.Center
            oString = nProdse(x)
            oRectangle = New RectangleF(currentX + 420, currentY + 260 + (i - 1) * nInaltimeLinie, 60, CType(nInaltimeLinie, Single))
            e.Graphics.DrawString(oString, fx3, nCuloareText, oRectangle, oFormat)
            x = x + 1
            oString = nProdse(x)
            oRectangle = New RectangleF(currentX + 480, currentY + 260 + (i - 1) * nInaltimeLinie, 90, CType(nInaltimeLinie, Single))
            e.Graphics.DrawString(oString, fx3, nCuloareText, oRectangle, oFormat)
            x = x + 1
            ' The price and value are converted from text to Double and then formatted with
            ' sZecimale. Text that is not numeric makes the conversion throw and stops the page
            ' from drawing.
            oString = CType(nProdse(x), Double).ToString(sZecimale)
            oRectangle = New RectangleF(currentX + 570, currentY + 260 + (i - 1) * nInaltimeLinie, 90, CType(nInaltimeLinie, Single))
            e.Graphics.DrawString(oString, fx3, nCuloareText, oRectangle, oFormat)
            x = x + 1
            oString = CType(nProdse(x), Double).ToString(sZecimale)
            oRectangle = New RectangleF(currentX + 660, currentY + 260 + (i - 1) * nInaltimeLinie, 90, CType(nInaltimeLinie, Single))
            e.Graphics.DrawString(oString, fx3, nCuloareText, oRectangle, oFormat)
            x = x + 1
            'linii despartitoare
            If f.GetSetting("bLinieDespartitoare") <> "" Then
                If CType(f.GetSetting("bLinieDespartitoare"), Boolean) = True Then e.Graphics.DrawLine(nCuloareLinie, currentX, currentY + 260 + (i - 1) * nInaltimeLinie, currentX + 750, currentY + 260 + (i - 1) * nInaltimeLinie)
            End If
        Next
        e.Graphics.Restore(stareGrafica)

        ' The Total row sits just below the column frames. Its value comes from cell 12 rather
        ' than from adding up the rows, and it appears on every page.
        oFormat.Alignment = StringAlignment.Far
        oRectangle = New RectangleF(currentX, currentY + 830, 660, 20)
        e.Graphics.DrawRectangle(nCuloareLinie, Rectangle.Truncate(oRectangle))
        e.Graphics.DrawString("Total", fx2, nCuloareText, oRectangle, oFormat)
        oFormat.Alignment = StringAlignment.Near
        oRectangle = New RectangleF(currentX + 660, currentY + 830, 90, 20)
        e.Graphics.DrawRectangle(nCuloareLinie, Rectangle.Truncate(oRectangle))
        e.Graphics.DrawString(DGW.SelectedCells(12).Value.ToString, fx2, nCuloareText, oRectangle, oFormat)

        'Mentiuni
        s = 850
        ' The notes box runs from y + 850 to y + 986 and still uses Near alignment. It holds cell
        ' 13 beneath the "Mențiuni:" heading.
        oRectangle = New RectangleF(currentX, currentY + s, 750, 136)
        e.Graphics.DrawRectangle(nCuloareLinie, Rectangle.Truncate(oRectangle))
        e.Graphics.DrawString("Mențiuni: " + vbCrLf + DGW.SelectedCells(13).Value.ToString, fx3, nCuloareText, oRectangle, oFormat)
        'Informatie tiparit cu pelvoDor PRO
        oFormat.Alignment = StringAlignment.Far
        ' The footer is drawn just below the notes box, right-aligned in the smallest font.
        oRectangle = New RectangleF(currentX, currentY + 990, 750, 10)
        e.Graphics.DrawString("Tipărit cu pelvoDor PRO", fx4, nCuloareText, oRectangle, oFormat)

        ' release objects 
        nCuloareText.Dispose()
        ' The brushes, pens, fonts and StringFormat are created anew on each PrintPage call, so
        ' each call disposes its own.
        nCuloareLinie.Dispose()
        oFormat.Dispose()
        fx1.Dispose()
        fx2.Dispose()
        fx3.Dispose()
        fx4.Dispose()
        ' Another page follows while rows are left for it.
        nPaginaCurenta += 1
        ' The label shows how many pages have been drawn so far, and once a run ends it holds the
        ' total.
        ToolStripStatusLabel2.Text = "Număr de pagini: " & nPaginaCurenta
        ' With 20 rows and 19 per page: after the first page the counter is 1 and 20 > 19, so
        ' another page follows. After the second page the counter is 2 and 20 > 38 is false, so
        ' printing stops. With 0 rows, the first page is the only one.
        e.HasMorePages = i_b > nPaginaCurenta * nRanduriPePagina

    End Sub
End Class
