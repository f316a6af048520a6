' Previews and prints an A4 invoice for the record selected in the main form's grid, drawing the
' whole page by hand in the PrintPage handler. The preview control and the print button both run
' PrintDocument1. BeginPrint resets nPaginaCurenta. Each PrintPage then draws the header, the two
' address blocks, the shipping boxes, the column headings, the item rows that belong to the
' current page, the totals and the signature, and asks for another page while rows remain.
' Colours, row height, divider lines and the default copy count come from settings that are read
' again on every call.
Imports System.Drawing.Printing
Imports System.Xml

Public Class frmInvoiceTipA4

' Page being drawn, from 0. Each page repeats the whole form and shows its own share of rows.
Private nPaginaCurenta As Integer

''' <summary>
''' Runs both for the close button, which calls Close, and for the window's own close box.
''' </summary>
Private Sub frmInvoiceTipA4_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing

Me.Dispose() ' closes the dialog'

End Sub
''' <summary>
''' Starts the preview at actual size (factor 1) and sets the status labels to match.
''' </summary>
Private Sub frmInvoiceTipA4_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
    PrintPreviewControl1.Zoom = 1
    ToolStripStatusLabel3.Text = "Zoom: 100%"
    ToolStripStatusLabel1.Text = "Pagina curentă: 1"
    PrintDocument1.DocumentName = 1
End Sub
''' <summary>
''' Gives each of the three status labels 205/640 of the form width. A 640-wide form gives 205 per
''' label, 615 in all, and a 1280-wide form gives 410 each.
''' </summary>
Private Sub frmInvoiceTipA4_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Resize
    ToolStripStatusLabel1.Width = Me.Width * 205 / 640
    ToolStripStatusLabel2.Width = Me.Width * 205 / 640
    ToolStripStatusLabel3.Width = Me.Width * 205 / 640
End Sub

''' <summary>
''' Prints on the printer chosen in the dialog, with the copy count defaulted from the settings
''' file. An empty setting gives 2 copies; otherwise Val reads the leading number, so "3" gives 3.
''' </summary>
Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click

Dim o As New AppSettings(AppSettings.Config.PrivateFile)

If o.GetSetting("nNumarImplicitCopiiDocumente") = "" Then
    PrintDialog1.PrinterSettings.Copies = 2
Else
    PrintDialog1.PrinterSettings.Copies = Val(o.GetSetting("nNumarImplicitCopiiDocumente"))
End If
' Copies are not collated: each page is printed as many times as there are copies.
PrintDialog1.PrinterSettings.Collate = False
' Print to file, selection and page ranges are turned off, so the job covers every page that
' PrintPage produces.
PrintDialog1.AllowPrintToFile = False
PrintDialog1.AllowSelection = False
PrintDialog1.AllowSomePages = False
PrintDialog1.Document = PrintDocument1

If PrintDialog1.ShowDialog = DialogResult.OK Then
    ' The dialog's printer and copy settings are copied to the document. Print then raises
    ' BeginPrint and one PrintPage per page, just as the preview does.
    PrintDocument1.PrinterSettings = PrintDialog1.PrinterSettings
    ' Mono's preview control leaves its own controller on the document, so printing goes
    ' through a standard one and the document is handed back to the preview afterwards.
    PrintDocument1.PrintController = New ControlerTiparire()
    PrintDocument1.Print()
    PrintPreviewControl1.Document = PrintDocument1
End If
End Sub

''' <summary>
''' Lets the preview fit the page to the control, and the zoom label shows Auto instead of a
''' percentage.
''' </summary>
Private Sub LătimeaPaginiiToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LătimeaPaginiiToolStripMenuItem.Click
    PrintPreviewControl1.AutoZoom = True
    ToolStripStatusLabel3.Text = "Zoom: Auto"
End Sub

''' <summary>
''' Each zoom item sets a factor where 1 means 100%, and writes the same percentage to the third
''' status label so the two stay in step.
''' </summary>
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
    ' Factors below 1 shrink the preview; 0.5 shows the page at half size.
    PrintPreviewControl1.Zoom = 0.5
    ToolStripStatusLabel3.Text = "Zoom: 50%"
End Sub

Private Sub ToolStripMenuItem5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem5.Click
    PrintPreviewControl1.Zoom = 0.25
    ToolStripStatusLabel3.Text = "Zoom: 25%"
End Sub

''' <summary>
''' Opens the help file named by HelpProvider1's HelpNamespace, with this form as parent.
''' </summary>
Private Sub ToolStripButton6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton6.Click
    Help.ShowHelp(Me, HelpProvider1.HelpNamespace)
End Sub

''' <summary>
''' Closing goes through FormClosing, which disposes the form.
''' </summary>
Private Sub ToolStripButton7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton7.Click
    Me.Close()
End Sub

Private Sub PrintDocument1_BeginPrint(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintEventArgs) Handles PrintDocument1.BeginPrint
    ' The preview and the printer each run the document from its first page.
    nPaginaCurenta = 0
End Sub

''' <summary>
''' Called once per page, for the preview and for printing alike. Every fixed part is drawn again on
''' each page; only the item rows differ, chosen by nPaginaCurenta. All positions are offsets from
''' the nHM and nVM margins.
''' </summary>
Private Sub PrintDocument1_PrintPage(ByVal sender As System.Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument1.PrintPage

    Dim nHM As Single = 35, nVM As Single = 35 ' spatiu in partea dreapta si de sus al paginii de tipar
    Dim s As String = ""
    Dim p As Integer
    ' A Byte holds 0 to 255, so the line-count setting times 15 must stay at 255 or less, which
    ' limits the setting to 17.
    Dim nInaltimeLinie As Byte

    ' Invoice fields are taken by position from the grid's selected cells. Cell 0 goes to
    ' General.Get_PS_Invoice, 2 and 3 are number and date, 4 is put before every amount, 5 to 18
    ' fill the two address blocks, 19 to 24 the shipping boxes, 25 to 29 the totals, and 30 is the
    ' comments. At least 31 cells must be selected.
    Dim dgv As DataGridView = frmMain.DataGridView11

    Dim o As New AppSettings(AppSettings.Config.PrivateFile)


    Dim FontAntet As New Font("Arial", 18, FontStyle.Bold, GraphicsUnit.Point)
    Dim FontAntet1 As New Font("Arial", 11, FontStyle.Bold, GraphicsUnit.Point)
    Dim FontText As New Font("Arial", 9, FontStyle.Regular, GraphicsUnit.Point)
    Dim FontDesigned As New Font("Arial", 8, FontStyle.Regular, GraphicsUnit.Point)

    If o.GetSetting("nNumarLiniiText") = "" Then
        ' An empty setting gives rows 30 tall; otherwise the setting counts text lines of 15 units
        ' each, so 3 gives 45.
        nInaltimeLinie = 30
    Else
        nInaltimeLinie = Val(o.GetSetting("nNumarLiniiText")) * 15
    End If

    Dim CuloareText As SolidBrush
    ' Colours are stored as ARGB integers. The string converts implicitly to the Integer that
    ' Color.FromArgb takes, and an empty setting falls back to black; line colours follow the same
    ' rule.
    If o.GetSetting("nCuloareTextFactura") = "" Then
        CuloareText = New SolidBrush(Color.Black)
    Else
        CuloareText = New SolidBrush(Color.FromArgb(o.GetSetting("nCuloareTextFactura")))
    End If

    Dim CuloareLinie As Pen
    If o.GetSetting("nCuloareLiniiFactura") = "" Then
        CuloareLinie = New Pen(Color.Black)
    Else
        CuloareLinie = New Pen(Color.FromArgb(o.GetSetting("nCuloareLiniiFactura")))
    End If

    Dim rectBox As New RectangleF(nHM, nVM, 750, 1000) 'declare a new rectanglef object

    Dim dStringFormat As New StringFormat(StringFormatFlags.NoClip) 'string formatter
    Dim strText As String = ""

    'add parameters
    dStringFormat.Alignment = StringAlignment.Near
    dStringFormat.HotkeyPrefix = Drawing.Text.HotkeyPrefix.None

    ' The company block is built as three lines: the name, then seat and county joined by a comma,
    ' then the other company information.
    If General.bDemoVersion Then
        strText = o.GetSetting("Denumire") & " DEMO"
    Else
        strText = General.sDenumireFirma
    End If

    strText = strText & vbNewLine & InfoFirma.Get_InfoFirma("Sediul")
    strText = strText & ", " & InfoFirma.Get_InfoFirma("Judetul")

    strText = strText & vbNewLine & InfoFirma.Get_InfoFirma("AlteInformatii")

    ' The block sits in a 210 by 50 box just below the 80-tall logo area; with NoClip, longer text
    ' is not cut at the box edge.
    rectBox = New RectangleF(nHM, nVM + 85, 210, 50)
    ' The logo follows at the top margin, then the background image at y 470 to 600, inside the
    ' body columns. Because the background is drawn before the rows and boxes, they print on top
    ' of it.
    e.Graphics.DrawString(strText, FontText, CuloareText, rectBox, dStringFormat)

    'logo
    e.Graphics.DrawImage(InfoFirma.GetImageFromDatabase("Sigla"), New RectangleF(nHM, nVM, 210, 80))

    'background
    e.Graphics.DrawImage(InfoFirma.GetImageFromDatabase("Fundal"), New RectangleF(nHM + 158, nVM + 470, 435, 130))

    ' The title, invoice number and date are right-aligned in a 200-wide box that starts at x 500.
    dStringFormat.Alignment = StringAlignment.Far
    If General.bDemoVersion Then
        rectBox = New RectangleF(nHM + 500, nVM + 10, 200, 30)
        e.Graphics.DrawString("INVOICE DEMO", FontAntet, CuloareText, rectBox, dStringFormat)
    Else
        rectBox = New RectangleF(nHM + 500, nVM + 10, 200, 30)
        e.Graphics.DrawString("INVOICE", FontAntet, CuloareText, rectBox, dStringFormat)
    End If

    rectBox = New RectangleF(nHM + 500, nVM + 60, 200, 30)
    ' Cell 3 is formatted with the dd.MM.yyyy pattern, so day and month always take two digits.
    e.Graphics.DrawString("Invoice No. " & dgv.SelectedCells(2).Value.ToString & vbNewLine _
                            & "Date: " & Format(dgv.SelectedCells(3).Value, "dd.MM.yyyy"), FontText, CuloareText, rectBox, dStringFormat)

    dStringFormat.Alignment = StringAlignment.Near
    rectBox = New RectangleF(nHM, nVM + 155, 370, 75)
    ' The bill-to and ship-to blocks share the row at 155, each 370 wide, with the second starting
    ' at x 380. Demo mode only adds DEMO after the name.
    If General.bDemoVersion Then
        e.Graphics.DrawString("TO: " & vbNewLine _
                            & "Name: " & dgv.SelectedCells(5).Value.ToString & " DEMO" & vbNewLine _
                            & "VAT#: " & dgv.SelectedCells(6).Value.ToString & vbNewLine _
                            & "Address: " & dgv.SelectedCells(7).Value.ToString & vbNewLine _
                            & "City: " & dgv.SelectedCells(8).Value.ToString & _
                                ", State: " & dgv.SelectedCells(9).Value.ToString & _
                                ", Zip code: " & dgv.SelectedCells(10).Value.ToString & vbNewLine _
                            & "Phone: " & dgv.SelectedCells(11).Value.ToString _
                            , FontText, CuloareText, rectBox, dStringFormat)
    Else
        e.Graphics.DrawString("TO: " & vbNewLine _
                            & "Name: " & dgv.SelectedCells(5).Value.ToString & vbNewLine _
                            & "VAT#: " & dgv.SelectedCells(6).Value.ToString & vbNewLine _
                            & "Address: " & dgv.SelectedCells(7).Value.ToString & vbNewLine _
                            & "City: " & dgv.SelectedCells(8).Value.ToString & _
                                ", State: " & dgv.SelectedCells(9).Value.ToString & _
                                ", Zip code: " & dgv.SelectedCells(10).Value.ToString & vbNewLine _
                            & "Phone: " & dgv.SelectedCells(11).Value.ToString _
                            , FontText, CuloareText, rectBox, dStringFormat)
    End If

    dStringFormat.Alignment = StringAlignment.Near
    rectBox = New RectangleF(nHM + 380, nVM + 155, 370, 75)
    If General.bDemoVersion Then
        e.Graphics.DrawString("SHIP TO: " & vbNewLine _
                            & dgv.SelectedCells(12).Value.ToString & " DEMO" & vbNewLine _
                            & "VAT#: " & dgv.SelectedCells(13).Value.ToString & vbNewLine _
                            & "Address: " & dgv.SelectedCells(14).Value.ToString & vbNewLine _
                            & "City: " & dgv.SelectedCells(15).Value.ToString & _
                                ", State: " & dgv.SelectedCells(16).Value.ToString & _
                                ", Zip code: " & dgv.SelectedCells(17).Value.ToString & vbNewLine _
                            & "Phone: " & dgv.SelectedCells(18).Value.ToString _
                            , FontText, CuloareText, rectBox, dStringFormat)
    Else
        e.Graphics.DrawString("SHIP TO: " & vbNewLine _
                            & dgv.SelectedCells(12).Value.ToString & vbNewLine _
                            & "VAT#: " & dgv.SelectedCells(13).Value.ToString & vbNewLine _
                            & "Address: " & dgv.SelectedCells(14).Value.ToString & vbNewLine _
                            & "City: " & dgv.SelectedCells(15).Value.ToString & _
                                ", State: " & dgv.SelectedCells(16).Value.ToString & _
                                ", Zip code: " & dgv.SelectedCells(17).Value.ToString & vbNewLine _
                            & "Phone: " & dgv.SelectedCells(18).Value.ToString _
                            , FontText, CuloareText, rectBox, dStringFormat)
    End If

    ' The comments span the full 750 width in a box 45 tall; with NoClip, longer text runs past
    ' it.
    rectBox = New RectangleF(nHM, nVM + 240, 750, 45)
    e.Graphics.DrawString("Comments or special instructions: " & vbNewLine _
                          & dgv.SelectedCells(30).Value.ToString _
                            , FontText, CuloareText, rectBox, dStringFormat)

    ' Six boxes 125 wide fill the 750 width at y 295, each with a caption over its cell value.
    ' Rectangle.Truncate drops fractions so the outlines land on whole units.
    dStringFormat.Alignment = StringAlignment.Center
    rectBox = New RectangleF(nHM, nVM + 295, 125, 30)
    e.Graphics.DrawRectangle(CuloareLinie, Rectangle.Truncate(rectBox))
    e.Graphics.DrawString("Sold by:" & vbNewLine _
                          & dgv.SelectedCells(19).Value.ToString _
                            , FontText, CuloareText, rectBox, dStringFormat)
    rectBox = New RectangleF(nHM + 125, nVM + 295, 125, 30)
    e.Graphics.DrawRectangle(CuloareLinie, Rectangle.Truncate(rectBox))
    e.Graphics.DrawString("Order no:" & vbNewLine _
                          & dgv.SelectedCells(20).Value.ToString _
                            , FontText, CuloareText, rectBox, dStringFormat)

    rectBox = New RectangleF(nHM + 250, nVM + 295, 125, 30)
    e.Graphics.DrawRectangle(CuloareLinie, Rectangle.Truncate(rectBox))
    ' Cell 21 gets the same dd.MM.yyyy pattern as the invoice date.
    e.Graphics.DrawString("Date shipped:" & vbNewLine _
                        & Format(dgv.SelectedCells(21).Value, "dd.MM.yyyy") _
                            , FontText, CuloareText, rectBox, dStringFormat)

    rectBox = New RectangleF(nHM + 375, nVM + 295, 125, 30)
    e.Graphics.DrawRectangle(CuloareLinie, Rectangle.Truncate(rectBox))
    e.Graphics.DrawString("F.O.B." & vbNewLine _
                          & dgv.SelectedCells(22).Value.ToString _
                            , FontText, CuloareText, rectBox, dStringFormat)

    rectBox = New RectangleF(nHM + 500, nVM + 295, 125, 30)
    e.Graphics.DrawRectangle(CuloareLinie, Rectangle.Truncate(rectBox))
    e.Graphics.DrawString("Shipped via:" & vbNewLine _
                          & dgv.SelectedCells(23).Value.ToString _
                            , FontText, CuloareText, rectBox, dStringFormat)

    rectBox = New RectangleF(nHM + 625, nVM + 295, 125, 30)
    e.Graphics.DrawRectangle(CuloareLinie, Rectangle.Truncate(rectBox))
    e.Graphics.DrawString("Terms:" & vbNewLine _
                          & dgv.SelectedCells(24).Value.ToString _
                            , FontText, CuloareText, rectBox, dStringFormat)

    ' The headings use the same x split as the body below them: 125, 375, 125 and 125, which add
    ' up to 750.
    dStringFormat.Alignment = StringAlignment.Center
    rectBox = New RectangleF(nHM, nVM + 345, 125, 20)
    e.Graphics.DrawRectangle(CuloareLinie, Rectangle.Truncate(rectBox))
    e.Graphics.DrawString("Quantity", FontAntet1, CuloareText, rectBox, dStringFormat)
    rectBox = New RectangleF(nHM + 125, nVM + 345, 375, 20)
    e.Graphics.DrawRectangle(CuloareLinie, Rectangle.Truncate(rectBox))
    e.Graphics.DrawString("Description", FontAntet1, CuloareText, rectBox, dStringFormat)
    rectBox = New RectangleF(nHM + 500, nVM + 345, 125, 20)
    e.Graphics.DrawRectangle(CuloareLinie, Rectangle.Truncate(rectBox))
    e.Graphics.DrawString("Unit price", FontAntet1, CuloareText, rectBox, dStringFormat)
    rectBox = New RectangleF(nHM + 625, nVM + 345, 125, 20)
    e.Graphics.DrawRectangle(CuloareLinie, Rectangle.Truncate(rectBox))
    e.Graphics.DrawString("Total", FontAntet1, CuloareText, rectBox, dStringFormat)


    ' corp'
    Dim nCorp As Integer = 435
    ' The body box ends at 365 + 435 = 800, which is nSubtotal. The totals rows therefore start
    ' right under it, so these two values must change together. At the default row height of 30,
    ' 14 full rows fit in the body; the rows after them continue in the body of the next pages.
    rectBox = New RectangleF(nHM, nVM + 365, 125, nCorp)
    e.Graphics.DrawRectangle(CuloareLinie, Rectangle.Truncate(rectBox))

    rectBox = New RectangleF(nHM + 125, nVM + 365, 375, nCorp)
    e.Graphics.DrawRectangle(CuloareLinie, Rectangle.Truncate(rectBox))

    rectBox = New RectangleF(nHM + 500, nVM + 365, 125, nCorp)
    e.Graphics.DrawRectangle(CuloareLinie, Rectangle.Truncate(rectBox))

    rectBox = New RectangleF(nHM + 625, nVM + 365, 125, nCorp)
    e.Graphics.DrawRectangle(CuloareLinie, Rectangle.Truncate(rectBox))

    'subtotal'
    Dim nSubtotal As Integer = 800

    'deschid fisierul xml in care sunt salvate produsele / serviciile
    General.Get_PS_Invoice(dgv.SelectedCells(0).Value.ToString)
    ' The item strings are read from General.arr after the call, four per row in drawing order:
    ' first column, description, unit price, then total.
    Dim stringArray_Denumire_Cant_P_UM_P_To As String() = DirectCast(General.arr.ToArray(GetType(String)), String())
    ' Each row uses four strings, so 20 strings give 5 rows.
    Dim NrLinieXml As Integer = stringArray_Denumire_Cant_P_UM_P_To.Length / 4

    Dim Index As Integer = 0

    ' Every page runs all rows; the clip keeps the rows of this page only, shifted up to the top
    ' of the body.
    Dim nRanduriPePagina As Integer = Math.Max(1, Int(nCorp / nInaltimeLinie))
    ' Saving the state lets Restore below undo both the clip and the shift, so the totals and the
    ' footer are placed normally.
    Dim stareGrafica = e.Graphics.Save()
    ' The clip covers exactly nRanduriPePagina rows from the top of the body, 420 tall at 14 rows
    ' of 30. It is set before the shift, so it stays fixed on the page while the rows move under
    ' it.
    e.Graphics.SetClip(New RectangleF(nHM, nVM + 365, 750, nRanduriPePagina * nInaltimeLinie))
    ' For page index 1 with 14 rows of 30, everything moves up 420. Row 15, laid out at 365 + 420,
    ' lands at 365, and row 1 falls above the clip.
    e.Graphics.TranslateTransform(0, -nPaginaCurenta * nRanduriPePagina * nInaltimeLinie)
    ' Each pass reads four strings and advances Index by 4; the fourth column reuses the centred
    ' format made for the third.
    For p = 1 To NrLinieXml
        dStringFormat.Dispose()
        dStringFormat = New StringFormat(StringFormatFlags.NoClip)
        dStringFormat.Alignment = StringAlignment.Center
        rectBox = New RectangleF(nHM, nVM + 365 + (p - 1) * nInaltimeLinie, 125, nInaltimeLinie)
        e.Graphics.DrawString(stringArray_Denumire_Cant_P_UM_P_To(Index), FontText, CuloareText, rectBox, dStringFormat)
        Index += 1

        dStringFormat.Dispose()
        dStringFormat = New StringFormat(StringFormatFlags.NoClip)
        dStringFormat.Alignment = StringAlignment.Near
        rectBox = New RectangleF(nHM + 125, nVM + 365 + (p - 1) * nInaltimeLinie, 375, nInaltimeLinie)
        e.Graphics.DrawString(stringArray_Denumire_Cant_P_UM_P_To(Index), FontText, CuloareText, rectBox, dStringFormat)
        Index += 1

        dStringFormat.Dispose()
        dStringFormat = New StringFormat(StringFormatFlags.NoClip)
        dStringFormat.Alignment = StringAlignment.Center
        rectBox = New RectangleF(nHM + 500, nVM + 365 + (p - 1) * nInaltimeLinie, 125, nInaltimeLinie)
        ' Cell 4 goes before the unit price and the total, as it does before every amount on the
        ' form.
        e.Graphics.DrawString(dgv.SelectedCells(4).Value.ToString & " " & stringArray_Denumire_Cant_P_UM_P_To(Index), FontText, CuloareText, rectBox, dStringFormat)
        Index += 1

        rectBox = New RectangleF(nHM + 625, nVM + 365 + (p - 1) * nInaltimeLinie, 125, nInaltimeLinie)
        e.Graphics.DrawString(dgv.SelectedCells(4).Value.ToString & " " & stringArray_Denumire_Cant_P_UM_P_To(Index), FontText, CuloareText, rectBox, dStringFormat)
        Index += 1

        ' trasez linii despartitoare'
        If o.GetSetting("bLinieDespartitoare") = "" Then
        Else
            ' A divider is drawn only when the setting is set and converts to True. Each line sits
            ' at the top of its row, so the first one lies on the bottom edge of the headings, and
            ' the clip hides the lines of other pages.
            If o.GetSetting("bLinieDespartitoare") Then
                e.Graphics.DrawLine(CuloareLinie, nHM, nVM + 365 + (p - 1) * nInaltimeLinie, nHM + 750, nVM + 365 + (p - 1) * nInaltimeLinie)
            End If
        End If

    Next p
    e.Graphics.Restore(stareGrafica)

    ' The totals rows are 30 tall from nSubtotal: 800, 830, 860, 890 and 920, ending at 950. Each
    ' label is right-aligned in the 625 to the left of its boxed value.
    dStringFormat.Alignment = StringAlignment.Far
    rectBox = New RectangleF(nHM, nVM + nSubtotal, 625, 30)
    e.Graphics.DrawString("Subtotal:", FontText, CuloareText, rectBox, dStringFormat)
    dStringFormat.Alignment = StringAlignment.Center
    rectBox = New RectangleF(nHM + 625, nVM + nSubtotal, 125, 30)
    e.Graphics.DrawRectangle(CuloareLinie, Rectangle.Truncate(rectBox))
    e.Graphics.DrawString(dgv.SelectedCells(4).Value.ToString & " " & dgv.SelectedCells(25).Value.ToString, FontText, CuloareText, rectBox, dStringFormat)

    dStringFormat.Alignment = StringAlignment.Far
    rectBox = New RectangleF(nHM, nVM + nSubtotal + 30, 625, 30)
    e.Graphics.DrawString("TAX Rate:", FontText, CuloareText, rectBox, dStringFormat)
    dStringFormat.Alignment = StringAlignment.Center
    rectBox = New RectangleF(nHM + 625, nVM + nSubtotal + 30, 125, 30)
    e.Graphics.DrawRectangle(CuloareLinie, Rectangle.Truncate(rectBox))
    ' The tax rate gets no amount prefix; a % sign follows cell 26 instead.
    e.Graphics.DrawString(dgv.SelectedCells(26).Value.ToString & "%", FontText, CuloareText, rectBox, dStringFormat)

    dStringFormat.Alignment = StringAlignment.Far
    rectBox = New RectangleF(nHM, nVM + nSubtotal + 60, 625, 30)
    e.Graphics.DrawString("Sales TAX:", FontText, CuloareText, rectBox, dStringFormat)
    dStringFormat.Alignment = StringAlignment.Center
    rectBox = New RectangleF(nHM + 625, nVM + nSubtotal + 60, 125, 30)
    e.Graphics.DrawRectangle(CuloareLinie, Rectangle.Truncate(rectBox))
    e.Graphics.DrawString(dgv.SelectedCells(4).Value.ToString & " " & dgv.SelectedCells(27).Value.ToString, FontText, CuloareText, rectBox, dStringFormat)

    dStringFormat.Alignment = StringAlignment.Far
    rectBox = New RectangleF(nHM, nVM + nSubtotal + 90, 625, 30)
    e.Graphics.DrawString("Shipping & handling:", FontText, CuloareText, rectBox, dStringFormat)
    dStringFormat.Alignment = StringAlignment.Center
    rectBox = New RectangleF(nHM + 625, nVM + nSubtotal + 90, 125, 30)
    e.Graphics.DrawRectangle(CuloareLinie, Rectangle.Truncate(rectBox))
    e.Graphics.DrawString(dgv.SelectedCells(4).Value.ToString & " " & dgv.SelectedCells(28).Value.ToString, FontText, CuloareText, rectBox, dStringFormat)

    dStringFormat.Alignment = StringAlignment.Far
    rectBox = New RectangleF(nHM, nVM + nSubtotal + 120, 625, 30)
    e.Graphics.DrawString("TOTAL:", FontText, CuloareText, rectBox, dStringFormat)
    dStringFormat.Alignment = StringAlignment.Center
    rectBox = New RectangleF(nHM + 625, nVM + nSubtotal + 120, 125, 30)
    e.Graphics.DrawRectangle(CuloareLinie, Rectangle.Truncate(rectBox))
    e.Graphics.DrawString(dgv.SelectedCells(4).Value.ToString & " " & dgv.SelectedCells(29).Value.ToString, FontText, CuloareText, rectBox, dStringFormat)

    ' The signature image fills 864 to 1000 in the lower left. Its caption at 950 reuses the
    ' centred format left over from the totals.
    e.Graphics.DrawImage(InfoFirma.GetImageFromDatabase("SemnaturaStampila"), New RectangleF(nHM, nVM + 864, 140, 136))
    rectBox = New RectangleF(nHM, nVM + 950, 300, 50)
    e.Graphics.DrawString("Provider signature & stamp", FontText, CuloareText, rectBox, dStringFormat)

    dStringFormat.Alignment = StringAlignment.Far
    rectBox = New RectangleF(nHM, nVM + 985, 750, 15)
    ' A small right-aligned line whose box ends at the 1000 bottom of the layout.
    e.Graphics.DrawString("Printed with pelvoDor PRO", FontDesigned, CuloareText, rectBox, dStringFormat)

    ' Fonts, brush, pen and the last StringFormat are created on every call, so they are disposed
    ' before the handler returns.
    CuloareText.Dispose()
    CuloareLinie.Dispose()
    dStringFormat.Dispose()
    FontAntet.Dispose()
    FontAntet1.Dispose()
    FontText.Dispose()
    FontDesigned.Dispose()

    ' Rows that did not fit continue on the next page; the status bar shows the page count once
    ' the last page is drawn.
    nPaginaCurenta += 1
    ' With 20 rows at 14 per page, 20 > 14 asks for a second page and 20 > 28 then stops, giving 2
    ' pages. Zero rows, or exactly 14, give one page.
    e.HasMorePages = NrLinieXml > nPaginaCurenta * nRanduriPePagina
    ToolStripStatusLabel2.Text = "Număr de pagini: " & nPaginaCurenta
End Sub

End Class
