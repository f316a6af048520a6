' Builds and shows a print preview of a delivery note, an "aviz", drawn from the row selected in
' frmMain.DataGridView10, and sends it to a printer on request. The preview control and the print
' button both run PrintDocument1. BeginPrint resets nPaginaCurenta to zero, and each PrintPage
' call draws the whole fixed layout again. On each page it shows only that page's slice of item
' rows and advances the counter. The toolbar and menu handlers only change the preview zoom, open
' help, close the form or keep the status labels in step with the preview.
Option Explicit On
Public Class frmAvizeTipA5

    ' The page being drawn, from 0. Each page repeats the whole note and shows the rows that
    ' fall in its item box.
    Private nPaginaCurenta As Integer

    ''' <summary>
    ''' Calling Dispose here releases the form and its print components as soon as it closes.
    ''' </summary>
    Private Sub frmAvizeTipA5_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Dispose()
    End Sub

    ''' <summary>
    ''' Zoom is a scale factor where 1 means 100%, so the status label starts in step with the
    ''' control.
    ''' </summary>
    Private Sub frmAvizeTipA5_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        PrintPreviewControl1.Zoom = 1
        ToolStripStatusLabel3.Text = "Zoom: 100%"
        ToolStripStatusLabel1.Text = "Pagina curentă: 1"
        ' The integer 1 is converted to the string "1" because DocumentName is a String property.
        PrintDocument1.DocumentName = 1
    End Sub
    Private Sub frmAvizeTipA5_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Resize
        'Mărimea elementelor în StatusStrip
        ToolStripStatusLabel1.Width = CInt(Me.Width * 205 / 640)
        ToolStripStatusLabel2.Width = CInt(Me.Width * 205 / 640)
        ToolStripStatusLabel3.Width = CInt(Me.Width * 205 / 640)
    End Sub
    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        ' Collation, print-to-file, selection and page ranges are turned off. Every print
        ' therefore runs the whole document through PrintPage from page one.
        PrintDialog1.PrinterSettings.Collate = False
        PrintDialog1.AllowPrintToFile = False 'care imprimantie se imprima in fisier
        PrintDialog1.AllowSelection = False 'care imprimantie se printeaza o selectie
        PrintDialog1.AllowSomePages = False 'care imprimantie se imprime numai anumite pagini
        PrintDialog1.Document = PrintDocument1
        If PrintDialog1.ShowDialog = DialogResult.OK Then
            ' The settings chosen in the dialog are copied onto the document before Print, so the
            ' chosen printer is used.
            PrintDocument1.PrinterSettings = PrintDialog1.PrinterSettings 'imprimantele disponibile
            ' Mono's preview control leaves its own controller on the document, so printing goes
            ' through a standard one and the document is handed back to the preview afterwards.
            PrintDocument1.PrintController = New ControlerTiparire()
            PrintDocument1.Print()
            PrintPreviewControl1.Document = PrintDocument1
        End If
    End Sub
    Private Sub LătimeaPaginiiToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LătimeaPaginiiToolStripMenuItem.Click
        ' AutoZoom lets the control pick the scale that fits the page in its window, so the label
        ' shows "Auto" and not a percentage.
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
        ' Opens the help file set in HelpProvider1.HelpNamespace, with this form as its owner.
        Help.ShowHelp(Me, HelpProvider1.HelpNamespace)
    End Sub
    Private Sub ToolStripButton7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton7.Click
        Close()
    End Sub
    Private Sub PrintDocument1_BeginPrint(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintEventArgs) Handles PrintDocument1.BeginPrint
        ' The preview and the printer each run the document from its first page.
        nPaginaCurenta = 0
    End Sub
    ''' <summary>
    ''' This draws one fixed-layout page in printer units of 1/100 inch. The width is 35 + 750
    ''' = 785, or 7.85 in. Fields come from the selected cells of frmMain.DataGridView10 by index,
    ''' up to 27, so the selection must supply those cells in that order.
    ''' </summary>
    Private Sub PrintDocument1_PrintPage(ByVal sender As System.Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument1.PrintPage
        ' All positions below are offsets from this 35-unit margin on the left and top. Moving
        ' nLeft or nTop shifts the whole note together.
        Dim nLeft As Single = 35
        Dim nTop As Single = 35
        Dim sText As String = ""
        Dim i As Integer
        Dim nNrCrt As Integer = 1
        Dim nPozitieY As Integer
        Dim nIndex As Integer
        ' A Byte row height, so a row can be at most 255 units tall.
        Dim nInaltimeLinie As Byte
        Dim sMentiuni As String = ""
        Dim sInfoFirma As String = ""

        Dim dgv As DataGridView = frmMain.DataGridView10

        ' Settings are read fresh on every page, so a change to the private settings file shows on
        ' the next redraw.
        Dim appSettings As AppSettings = New AppSettings(AppSettings.Config.PrivateFile)

        Dim myFontA As System.Drawing.Font = New Font("Arial", 10, FontStyle.Bold, GraphicsUnit.Point)
        Dim myFontB As System.Drawing.Font = New Font("Arial", 8, FontStyle.Bold, GraphicsUnit.Point)
        Dim myFontC As System.Drawing.Font = New Font("Arial", 7, FontStyle.Regular, GraphicsUnit.Point)
        Dim myFontD As System.Drawing.Font = New Font("Arial", 6, FontStyle.Regular, GraphicsUnit.Point)

        If appSettings.GetSetting("nNumarLiniiText") = "" Then
            ' With no setting, a row is 24 units high, the same as two text lines at 12 units
            ' each.
            nInaltimeLinie = 24
        Else
            ' The setting is a count of text lines per item row, at 12 units each, so "3" gives
            ' 36. nInaltimeLinie is a Byte, so any value above 21 (21 x 12 = 252) throws an
            ' OverflowException.
            nInaltimeLinie = Val(appSettings.GetSetting("nNumarLiniiText")) * 12
        End If

        Dim culTextFactura As SolidBrush
        If appSettings.GetSetting("nCuloareTextFactura") = "" Then
            culTextFactura = New SolidBrush(Color.Black)
        Else
            ' The setting holds a colour as an integer ARGB value in text. It is converted
            ' implicitly when passed to FromArgb.
            culTextFactura = New SolidBrush(Color.FromArgb(appSettings.GetSetting("nCuloareTextFactura")))
        End If
        Dim culLiniiFactura As Pen
        If appSettings.GetSetting("nCuloareLiniiFactura") = "" Then
            culLiniiFactura = New Pen(Color.Black)
        Else
            culLiniiFactura = New Pen(Color.FromArgb(appSettings.GetSetting("nCuloareLiniiFactura")))
        End If
        ' NoClip lets text run past the bottom and right of its rectangle instead of being cut
        ' off, so long values are not lost but can overlap nearby boxes.
        Dim txtFormat As New StringFormat(StringFormatFlags.NoClip)
        txtFormat.HotkeyPrefix = System.Drawing.Text.HotkeyPrefix.None

        ' The header box covers heights 0 to 170 from nTop. The column headings follow at 170 to
        ' 195, the column numbers at 195 to 205, and the item area starts at 205.
        Dim r As New RectangleF(nLeft, nTop, 750, 170) 'rectangle
        e.Graphics.DrawRectangle(culLiniiFactura, Rectangle.Truncate(r))

        txtFormat.Alignment = StringAlignment.Near
        If General.bDemoVersion Then
            ' In the demo build, the supplier name comes from InfoFirma with " DEMO" appended
            ' instead of from General.sDenumireFirma.
            sInfoFirma = "Furnizor: " & InfoFirma.Get_InfoFirma("Denumire") & " DEMO"
        Else
            sInfoFirma = "Furnizor: " & General.sDenumireFirma
        End If
        sInfoFirma = sInfoFirma & vbNewLine & "Nr. Reg. Com.: " & InfoFirma.Get_InfoFirma("NrRegCom")
        sInfoFirma = sInfoFirma & vbNewLine & "C.I.F. / C.N.P.: " & InfoFirma.Get_InfoFirma("CIF_CNP")
        sInfoFirma = sInfoFirma & vbNewLine & "Sediul: " & InfoFirma.Get_InfoFirma("Sediul")
        sInfoFirma = sInfoFirma & vbNewLine & "Judeţul: " & InfoFirma.Get_InfoFirma("Judetul")
        ' The first account is always printed. Its currency code goes in parentheses only when
        ' Valuta1 is set.
        If InfoFirma.Get_InfoFirma("Valuta1") <> "" Then
            sInfoFirma = sInfoFirma & vbNewLine & "IBAN (" & InfoFirma.Get_InfoFirma("Valuta1") & "): " & InfoFirma.Get_InfoFirma("ContIBAN1")
        Else
            sInfoFirma = sInfoFirma & vbNewLine & "IBAN: " & InfoFirma.Get_InfoFirma("ContIBAN1")
        End If
        sInfoFirma = sInfoFirma & vbNewLine & "Banca: " & InfoFirma.Get_InfoFirma("Banca1")
        ' The second and third accounts, with their banks, appear only when their IBAN is not
        ' empty. This keeps unused accounts off the page.
        If InfoFirma.Get_InfoFirma("ContIBAN2") <> "" Then
            If InfoFirma.Get_InfoFirma("Valuta2") <> "" Then
                sInfoFirma = sInfoFirma & vbNewLine & "IBAN (" & InfoFirma.Get_InfoFirma("Valuta2") & "): " & InfoFirma.Get_InfoFirma("ContIBAN2")
            Else
                sInfoFirma = sInfoFirma & vbNewLine & "IBAN: " & InfoFirma.Get_InfoFirma("ContIBAN2")
            End If
            sInfoFirma = sInfoFirma & vbNewLine & "Banca: " & InfoFirma.Get_InfoFirma("Banca2")
        End If
        If InfoFirma.Get_InfoFirma("ContIBAN3") <> "" Then
            If InfoFirma.Get_InfoFirma("Valuta3") <> "" Then
                sInfoFirma = sInfoFirma & vbNewLine & "IBAN (" & InfoFirma.Get_InfoFirma("Valuta3") & "): " & InfoFirma.Get_InfoFirma("ContIBAN3")
            Else
                sInfoFirma = sInfoFirma & vbNewLine & "IBAN: " & InfoFirma.Get_InfoFirma("ContIBAN3")
            End If
            sInfoFirma = sInfoFirma & vbNewLine & "Banca: " & InfoFirma.Get_InfoFirma("Banca3")
        End If
        sInfoFirma = sInfoFirma & vbNewLine & "Capital social: " & InfoFirma.Get_InfoFirma("CapitalSocial")
        If InfoFirma.Get_InfoFirma("PunctDeLucru") <> "" Then sInfoFirma = sInfoFirma & vbNewLine & "Punct de lucru: " & InfoFirma.Get_InfoFirma("PunctDeLucru")
        sInfoFirma = sInfoFirma & vbNewLine & InfoFirma.Get_InfoFirma("AlteInformatii")
        ' The header is split into three columns: supplier text from 0 to 260, logo and title from
        ' 270 to 480, and buyer text from 490 to 750.
        r = New RectangleF(nLeft, nTop, 260, 170) 'rectangle
        e.Graphics.DrawString(sInfoFirma, myFontC, culTextFactura, r, txtFormat)
        e.Graphics.DrawImage(InfoFirma.GetImageFromDatabase("Sigla"), New RectangleF(nLeft + 270, nTop + 5, 210, 80))

        txtFormat.Alignment = StringAlignment.Center
        r = New RectangleF(nLeft + 270, nTop + 90, 210, 20)
        If General.bDemoVersion Then
            e.Graphics.DrawString("AVIZ DE ÎNSOŢIRE A MĂRFII DEMO", myFontA, culTextFactura, r, txtFormat)
        Else
            e.Graphics.DrawString("AVIZ DE ÎNSOŢIRE A MĂRFII", myFontA, culTextFactura, r, txtFormat)
        End If
        txtFormat.Alignment = StringAlignment.Near
        r = New RectangleF(nLeft + 270, nTop + 120, 210, 35) 'rectangle
        e.Graphics.DrawRectangle(culLiniiFactura, Rectangle.Truncate(r))
        ' Cells 0, 1 and 2 supply the series, the number and the date. The date is formatted as
        ' day.month.year.
        e.Graphics.DrawString("Seria: " & dgv.SelectedCells(0).Value.ToString & vbNewLine & "Numãr: " _
                              & dgv.SelectedCells(1).Value.ToString & vbNewLine & "Data (ziua, luna, anul): " _
                              & Format(dgv.SelectedCells(2).Value, "dd.MM.yyyy"), myFontC, culTextFactura, r, txtFormat)

        txtFormat.Alignment = StringAlignment.Near
        r = New RectangleF(nLeft + 490, nTop, 260, 160)
        If General.bDemoVersion Then
            ' Cells 3 to 9 fill the buyer block. The demo and normal branches differ only in the "
            ' DEMO" suffix after the name.
            e.Graphics.DrawString("Cumpărător: " & dgv.SelectedCells(3).Value.ToString & " DEMO" & vbNewLine _
                                  & "Nr. Reg. Com.: " & dgv.SelectedCells(4).Value.ToString & vbNewLine _
                                  & "C.I.F./C.N.P.: " & dgv.SelectedCells(5).Value.ToString & vbNewLine _
                                  & "Sediul: " & dgv.SelectedCells(6).Value.ToString & vbNewLine _
                                  & "Judeţul: " & dgv.SelectedCells(7).Value.ToString & vbNewLine _
                                  & "IBAN: " & dgv.SelectedCells(8).Value.ToString & vbNewLine _
                                  & "Banca: " & dgv.SelectedCells(9).Value.ToString, myFontC, culTextFactura, r, txtFormat)
        Else
            e.Graphics.DrawString("Cumpărător: " & dgv.SelectedCells(3).Value.ToString & vbNewLine _
                                  & "Nr. Reg. Com.: " & dgv.SelectedCells(4).Value.ToString & vbNewLine _
                                  & "C.I.F./C.N.P.: " & dgv.SelectedCells(5).Value.ToString & vbNewLine _
                                  & "Sediul: " & dgv.SelectedCells(6).Value.ToString & vbNewLine _
                                  & "Judeţul: " & dgv.SelectedCells(7).Value.ToString & vbNewLine _
                                  & "IBAN: " & dgv.SelectedCells(8).Value.ToString & vbNewLine _
                                  & "Banca: " & dgv.SelectedCells(9).Value.ToString, myFontC, culTextFactura, r, txtFormat)
        End If

        txtFormat.Alignment = StringAlignment.Far
        ' A 9-high right-aligned strip at 158 to 167 puts the currency label on the bottom edge
        ' inside the 170-high header box.
        r = New RectangleF(nLeft + 572, nTop + 158, 178, 9)
        e.Graphics.DrawString("Monedă: LEI", myFontC, culTextFactura, r, txtFormat)

        ' The background image is drawn before the item rows and grid lines, so those are painted
        ' over it.
        e.Graphics.DrawImage(InfoFirma.GetImageFromDatabase("Fundal"), New RectangleF(nLeft + 158, nTop + 210, 435, 130))

        ' Cell 18 holds the free-text note. Whether it is empty decides the item area height
        ' further down.
        sMentiuni = sMentiuni & dgv.SelectedCells(18).Value.ToString

        Dim nTotalFaraTVA, nTotalTVA, nTotalDePlata As Double
        Dim nInaltimeColoane As Integer

        ' When cell 24 equals 1, a large pink "ANULAT" is drawn across the top of the item area.
        ' It comes before the grid and rows so they stay readable on top of it.
        If frmMain.DataGridView10.SelectedCells(24).Value = 1 Then
            txtFormat.Alignment = StringAlignment.Center
            r = New RectangleF(nLeft, nTop + 200, 750, 60) 'rectangle
            Dim myFontAnulat As Font = New Font("Arial", 72, FontStyle.Bold, GraphicsUnit.Point)
            Dim culAnulat As SolidBrush = New SolidBrush(Color.LightPink)
            e.Graphics.DrawString("ANULAT", myFontAnulat, culAnulat, r, txtFormat)
            myFontAnulat.Dispose()
            culAnulat.Dispose()
        End If

        ' Nothing in this method adds to nTotalTVA. The amount printed in the total box is
        ' therefore the sum of the column-5 values alone.
        nTotalFaraTVA = 0
        nTotalTVA = 0
        nTotalDePlata = 0
        txtFormat.Alignment = StringAlignment.Center

        'Header-ul 210 de mm
        nPozitieY = 340 + 5
        ' nPozitieY = 345 is the top of the signature row, measured from nTop. The stamp image starts 36
        ' above it, at 309, so it overlaps the bottom of the item area.
        e.Graphics.DrawImage(InfoFirma.GetImageFromDatabase("SemnaturaStampila"), New RectangleF(nLeft, nTop + nPozitieY - 36, 140, 136))

        ' The six column widths are 40, 362, 40, 84, 112 and 112, which add up to the full 750.
        ' The same x offsets of 0, 40, 402, 442, 526 and 638 are reused for the number row, the
        ' column boxes and every item cell, so they must change together.
        r = New RectangleF(nLeft, nTop + 170, 40, 25) 'rectangle
        e.Graphics.DrawRectangle(culLiniiFactura, Rectangle.Truncate(r))
        e.Graphics.DrawString("Nr. crt.", myFontC, culTextFactura, r, txtFormat)
        r = New RectangleF(nLeft + 40, nTop + 170, 362, 25) 'rectangle
        e.Graphics.DrawRectangle(culLiniiFactura, Rectangle.Truncate(r))
        e.Graphics.DrawString("Specificaţia" & vbNewLine & "(produse, ambalaje, etc.)", myFontC, culTextFactura, r, txtFormat)
        r = New RectangleF(nLeft + 402, nTop + 170, 40, 25) 'rectangle
        e.Graphics.DrawRectangle(culLiniiFactura, Rectangle.Truncate(r))
        e.Graphics.DrawString("U.M.", myFontC, culTextFactura, r, txtFormat)
        r = New RectangleF(nLeft + 442, nTop + 170, 84, 25) 'rectangle
        e.Graphics.DrawRectangle(culLiniiFactura, Rectangle.Truncate(r))
        e.Graphics.DrawString("Cantitatea livrată", myFontC, culTextFactura, r, txtFormat)
        r = New RectangleF(nLeft + 526, nTop + 170, 112, 25) 'rectangle
        e.Graphics.DrawRectangle(culLiniiFactura, Rectangle.Truncate(r))
        e.Graphics.DrawString("Preţ unitar" & vbNewLine & "(fără T.V.A.)", myFontC, culTextFactura, r, txtFormat)
        r = New RectangleF(nLeft + 638, nTop + 170, 112, 25) 'rectangle
        e.Graphics.DrawRectangle(culLiniiFactura, Rectangle.Truncate(r))
        e.Graphics.DrawString("Valoarea", myFontC, culTextFactura, r, txtFormat)

        ' A 10-high row under the headings numbers the columns from 0 to 5. Column 5 is printed
        ' from the item data and is not computed from columns 3 and 4 here.
        r = New RectangleF(nLeft, nTop + 195, 40, 10) 'rectangle
        e.Graphics.DrawRectangle(culLiniiFactura, Rectangle.Truncate(r))
        e.Graphics.DrawString("0", myFontD, culTextFactura, r, txtFormat)
        r = New RectangleF(nLeft + 40, nTop + 195, 362, 10) 'rectangle
        e.Graphics.DrawRectangle(culLiniiFactura, Rectangle.Truncate(r))
        e.Graphics.DrawString("1", myFontD, culTextFactura, r, txtFormat)
        r = New RectangleF(nLeft + 402, nTop + 195, 40, 10) 'rectangle
        e.Graphics.DrawRectangle(culLiniiFactura, Rectangle.Truncate(r))
        e.Graphics.DrawString("2", myFontD, culTextFactura, r, txtFormat)
        r = New RectangleF(nLeft + 442, nTop + 195, 84, 10) 'rectangle
        e.Graphics.DrawRectangle(culLiniiFactura, Rectangle.Truncate(r))
        e.Graphics.DrawString("3", myFontD, culTextFactura, r, txtFormat)
        r = New RectangleF(nLeft + 526, nTop + 195, 112, 10) 'rectangle
        e.Graphics.DrawRectangle(culLiniiFactura, Rectangle.Truncate(r))
        e.Graphics.DrawString("4", myFontD, culTextFactura, r, txtFormat)
        r = New RectangleF(nLeft + 638, nTop + 195, 112, 10) 'rectangle
        e.Graphics.DrawRectangle(culLiniiFactura, Rectangle.Truncate(r))
        e.Graphics.DrawString("5 (3x4)", myFontD, culTextFactura, r, txtFormat)

        ' A non-empty note from cell 18 shrinks the item area from 140 to 115. The area then ends
        ' at 205 + 115 = 320, which is nPozitieY - 25, leaving room for the 25-high note band drawn above
        ' the signature row.
        If sMentiuni <> "" Then
            nInaltimeColoane = 115
        Else
            nInaltimeColoane = 140
        End If

        ' The six column boxes always span the full item area height, whatever the number of rows
        ' on the page.
        r = New RectangleF(nLeft, nTop + 205, 40, nInaltimeColoane) 'rectangle
        e.Graphics.DrawRectangle(culLiniiFactura, Rectangle.Truncate(r))
        r = New RectangleF(nLeft + 40, nTop + 205, 362, nInaltimeColoane) 'rectangle
        e.Graphics.DrawRectangle(culLiniiFactura, Rectangle.Truncate(r))
        r = New RectangleF(nLeft + 402, nTop + 205, 40, nInaltimeColoane) 'rectangle
        e.Graphics.DrawRectangle(culLiniiFactura, Rectangle.Truncate(r))
        r = New RectangleF(nLeft + 442, nTop + 205, 84, nInaltimeColoane) 'rectangle
        e.Graphics.DrawRectangle(culLiniiFactura, Rectangle.Truncate(r))
        r = New RectangleF(nLeft + 526, nTop + 205, 112, nInaltimeColoane) 'rectangle
        e.Graphics.DrawRectangle(culLiniiFactura, Rectangle.Truncate(r))
        r = New RectangleF(nLeft + 638, nTop + 205, 112, nInaltimeColoane) 'rectangle
        e.Graphics.DrawRectangle(culLiniiFactura, Rectangle.Truncate(r))

        ' Called with the id in cell 27 before General.arr is copied on the next lines. The item
        ' rows drawn below come from that list.
        General.Get_PS_Aviz(dgv.SelectedCells(27).Value.ToString)

        Dim arr() As String
        arr = General.arr.ToArray(GetType(String))
        Dim nNrPoz As Integer
        ' The Double quotient is rounded on assignment to Integer. For example, 15 strings give 3
        ' items.
        nNrPoz = arr.Length / 5

        ' Every row is still drawn, so the total covers the whole note, but only the rows of this
        ' page show: the item box is the clip and earlier pages' rows are shifted up out of it.
        Dim nRanduriPePagina As Integer = Math.Max(1, Int(nInaltimeColoane / nInaltimeLinie))
        ' The saved state is restored after the loop, so the clip and shift below affect only the
        ' item rows.
        Dim stareGrafica = e.Graphics.Save()
        ' The clip is set before the translation, so it stays fixed on the page's item box while
        ' the rows move. Its height is a whole number of rows, for example 5 x 24 = 120 of the 140
        ' box. The part of a next row that would fit partly is hidden.
        e.Graphics.SetClip(New RectangleF(nLeft, nTop + 205, 750, nRanduriPePagina * nInaltimeLinie))
        ' The shift is one page of rows per page already printed. On the second page, with 5 rows
        ' of 24, the shift is -120, so row 6 at 205 + 120 = 325 lands at 205.
        e.Graphics.TranslateTransform(0, -nPaginaCurenta * nRanduriPePagina * nInaltimeLinie)
        For i = 1 To nNrPoz
            ' A new StringFormat is made for each cell group and the previous one is disposed, so
            ' only one instance is held at a time. The variable is still alive for use after the
            ' loop.
            txtFormat.Dispose()
            txtFormat = New StringFormat(StringFormatFlags.NoClip)
            txtFormat.Alignment = StringAlignment.Center
            ' Row i starts at 205 + (i - 1) * nInaltimeLinie, before the page shift. With the default
            ' 24 per row five rows fit in the 140 box (5 x 24 = 120), so rows 6 to 10 go on page 2.
            r = New RectangleF(nLeft, nTop + 205 + (i - 1) * nInaltimeLinie, 40, nInaltimeLinie) 'rectangle
            ' The running number is the item's index in the whole list, not on the page, so the
            ' second page starts at 6 in the default layout.
            e.Graphics.DrawString(i.ToString, myFontC, culTextFactura, r, txtFormat)

            txtFormat.Dispose()
            txtFormat = New StringFormat(StringFormatFlags.NoClip)
            txtFormat.Alignment = StringAlignment.Near
            r = New RectangleF(nLeft + 40, nTop + 205 + (i - 1) * nInaltimeLinie, 362, nInaltimeLinie) 'rectangle
            ' nIndex is never reset inside the loop and advances five times per item, keeping it
            ' aligned with the five-string groups in arr.
            e.Graphics.DrawString(arr(nIndex), myFontC, culTextFactura, r, txtFormat) : nIndex = nIndex + 1
            txtFormat.Dispose()
            txtFormat = New StringFormat(StringFormatFlags.NoClip)
            txtFormat.Alignment = StringAlignment.Center
            r = New RectangleF(nLeft + 402, nTop + 205 + (i - 1) * nInaltimeLinie, 40, nInaltimeLinie) 'rectangle
            ' The second to fourth strings of the group are the unit of measure, then the
            ' quantity, then the unit price.
            e.Graphics.DrawString(arr(nIndex), myFontC, culTextFactura, r, txtFormat) : nIndex = nIndex + 1
            r = New RectangleF(nLeft + 442, nTop + 205 + (i - 1) * nInaltimeLinie, 84, nInaltimeLinie) 'rectangle
            e.Graphics.DrawString(arr(nIndex), myFontC, culTextFactura, r, txtFormat) : nIndex = nIndex + 1
            r = New RectangleF(nLeft + 526, nTop + 205 + (i - 1) * nInaltimeLinie, 112, nInaltimeLinie) 'rectangle
            ' The unit price and value are parsed with CDbl and reprinted with the
            ' General.sZecimale format, so a string that does not parse as a number stops the page
            ' with an exception.
            e.Graphics.DrawString(CDbl(arr(nIndex)).ToString(General.sZecimale), myFontC, culTextFactura, r, txtFormat) : nIndex = nIndex + 1
            r = New RectangleF(nLeft + 638, nTop + 205 + (i - 1) * nInaltimeLinie, 112, nInaltimeLinie) 'rectangle
            e.Graphics.DrawString(CDbl(arr(nIndex)).ToString(General.sZecimale), myFontC, culTextFactura, r, txtFormat)
            ' The value string is converted implicitly to Double when it is added. Rows hidden by
            ' the clip still count, so every page shows the same total.
            nTotalFaraTVA = nTotalFaraTVA + arr(nIndex) : nIndex = nIndex + 1


            'Linia despartitoare
            'Selecteaza ce opţiune este setată pentru linia despartitoare
            If appSettings.GetSetting("bLinieDespartitoare") <> "" Then
                ' The separator is drawn along the top edge of each row, so row 1's line lies on
                ' the top border of the item box.
                If appSettings.GetSetting("bLinieDespartitoare") = True Then
                    e.Graphics.DrawLine(culLiniiFactura, nLeft, nTop + 205 + (i - 1) * nInaltimeLinie, nLeft + 750, nTop + 205 + (i - 1) * nInaltimeLinie)
                End If
            End If

        Next i
        ' Restoring removes the clip and the page shift, so the note, the signature row and the
        ' total use plain page coordinates again.
        e.Graphics.Restore(stareGrafica)
        nTotalDePlata = nTotalFaraTVA + nTotalTVA

        txtFormat.Alignment = StringAlignment.Near

        If sMentiuni <> "" Then  'mentiuni
            ' The note band covers 320 to 345 from nTop, just above the signature row. Its top
            ' matches the bottom of the shortened 115-high item area.
            r = New RectangleF(nLeft, nTop + nPozitieY - 25, 750, 25) 'rectangle
            e.Graphics.DrawRectangle(culLiniiFactura, Rectangle.Truncate(r))
            e.Graphics.DrawString(sMentiuni, myFontC, culTextFactura, r, txtFormat)
        End If
        ' The signature row covers 345 to 445 from nTop. It is split at x offsets 0, 140, 414 and
        ' 638, ending at 750.
        r = New RectangleF(nLeft, nTop + nPozitieY, 140, 100) 'rectangle
        e.Graphics.DrawRectangle(culLiniiFactura, Rectangle.Truncate(r))
        e.Graphics.DrawString("Semnătura şi ştampila furnizorului", myFontC, culTextFactura, r, txtFormat)

        ' The issuer's details from cells 19 to 23 sit in the lower 40 units of the supplier's
        ' signature box, in the smallest font.
        r = New RectangleF(nLeft, nTop + nPozitieY + 60, 100, 40)
        e.Graphics.DrawString("Întocmit de:" & vbNewLine & dgv.SelectedCells(19).Value.ToString & vbNewLine & dgv.SelectedCells(20).Value.ToString _
                              & " seria " & dgv.SelectedCells(21).Value.ToString & " nr. " _
                              & dgv.SelectedCells(22).Value.ToString & " CNP: " & dgv.SelectedCells(23).Value.ToString, _
                              myFontD, culTextFactura, r, txtFormat)

        r = New RectangleF(nLeft + 140, nTop + nPozitieY, 274, 100) 'rectangle
        e.Graphics.DrawRectangle(culLiniiFactura, Rectangle.Truncate(r))
        ' An empty setting counts as on. The dispatch details from cells 10 to 16 are printed
        ' unless the setting is explicitly false, but the box around them is always drawn.
        If appSettings.GetSetting("bTiparesteInfoExpeditie") = "" OrElse appSettings.GetSetting("bTiparesteInfoExpeditie") = True Then
            e.Graphics.DrawString("Date privind expediţia" & vbNewLine _
                                  & "Numele delegatului " & dgv.SelectedCells(10).Value.ToString & vbNewLine _
                                  & "B.I./C.I. seria " & dgv.SelectedCells(11).Value.ToString & " nr. " & dgv.SelectedCells(12).Value.ToString & vbNewLine _
                                  & "eliberat(ă) de " & dgv.SelectedCells(13).Value.ToString & vbNewLine _
                                  & "Mijlocul de transport " & dgv.SelectedCells(14).Value.ToString & " nr. " & dgv.SelectedCells(15).Value.ToString & vbNewLine _
                                  & "Expedierea s-a făcut în prezenţa noastră la" & vbNewLine _
                                  & "data de " & Format(dgv.SelectedCells(16).Value, "dd.MM.yyyy HH:mm") _
                                  , myFontC, culTextFactura, r, txtFormat)

        End If
        r = New RectangleF(nLeft + 414, nTop + nPozitieY, 224, 100) 'rectangle
        e.Graphics.DrawRectangle(culLiniiFactura, Rectangle.Truncate(r))
        e.Graphics.DrawString("Semnătura de primire", myFontC, culTextFactura, r, txtFormat)

        txtFormat.Alignment = StringAlignment.Center
        ' The total box lines up with the value column above it, at x offset 638 and width 112.
        r = New RectangleF(nLeft + 638, nTop + nPozitieY, 112, 100) 'rectangle
        e.Graphics.DrawRectangle(culLiniiFactura, Rectangle.Truncate(r))
        e.Graphics.DrawString("Total de plată", myFontC, culTextFactura, r, txtFormat)

        r = New RectangleF(nLeft + 638, nTop + nPozitieY + 20, 112, 48) 'rectangle
        ' Two decimals with group separators. For example, 1234.5 prints as 1,234.50, with the
        ' separator characters taken from the current culture.
        e.Graphics.DrawString(nTotalDePlata.ToString("#,##0.00"), myFontB, culTextFactura, r, txtFormat)

        txtFormat.Alignment = StringAlignment.Near

        txtFormat.Alignment = StringAlignment.Far
        ' The footer line sits just below the signature row, right-aligned to the 750-wide right
        ' edge.
        r = New RectangleF(nLeft + 580, nTop + nPozitieY + 100, 170, 10)
        e.Graphics.DrawString("Tipărit cu pelvoDor PRO", myFontD, culTextFactura, r, txtFormat)

        ' The brushes, pens and fonts are created again on each page, so each call releases its
        ' own before it returns.
        culTextFactura.Dispose()
        culLiniiFactura.Dispose()
        myFontA.Dispose()
        myFontB.Dispose()
        myFontC.Dispose()
        myFontD.Dispose()
        txtFormat.Dispose()
        ' Another page follows while rows are left for it.
        nPaginaCurenta += 1
        ' The label shows the pages drawn so far in this run. After the last page, it equals the
        ' page count.
        ToolStripStatusLabel2.Text = "Număr de pagini: " & nPaginaCurenta
        ' With 7 items and 5 rows per page, the first call sees 7 > 5 and asks for another page.
        ' The second call sees 7 > 10 as false and stops. An empty list gives a single page.
        e.HasMorePages = nNrPoz > nPaginaCurenta * nRanduriPePagina

    End Sub

End Class
