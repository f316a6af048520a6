' Shows a print preview of a one-page receipt built from the row selected in
' frmMain.DataGridView4, and prints it on request. PrintDocument1_PrintPage does all the drawing.
' It runs whenever the preview control renders the document and again when the print button sends
' it to the printer. Colours, flags and the default copy count come from the private AppSettings
' file, and the issuer's details and images come from InfoFirma. The zoom items and status labels
' only change how the preview shows that same page, and the form disposes itself when it closes.
#Region "Imports directives"
Imports System.Drawing.Printing
Imports System.Data.OleDb
#End Region

Public Class frmChitanteTip

#Region "Events handlers"
    ''' <summary>
    ''' Disposing here frees the form as soon as it closes, so the same instance cannot be shown
    ''' again and each opening needs a new form.
    ''' </summary>
    Private Sub frmChitanteTip_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Me.Dispose()
    End Sub

    Private Sub frmChitanteTip_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        PrintPreviewControl1.Zoom = 1
        ToolStripStatusLabel3.Text = "Zoom: 100%"
        ToolStripStatusLabel1.Text = "Pagina curentă: 1"
        ' The integer 1 is converted to the string "1" for the document name.
        PrintDocument1.DocumentName = 1
    End Sub

    Private Sub frmChitanteTip_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        ' Each of the three labels gets 205/640 of the form width, so together they take about 96%
        ' of it; an 800-pixel form gives 256.25, rounded to 256 when stored in the integer Width.
        ToolStripStatusLabel1.Width = Me.Width * 205 / 640
        ToolStripStatusLabel2.Width = Me.Width * 205 / 640
        ToolStripStatusLabel3.Width = Me.Width * 205 / 640
    End Sub

    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        Dim MyAppSettingsIni As New AppSettings(AppSettings.Config.PrivateFile)

        ' An empty setting means two copies; otherwise Val takes the leading number of the text,
        ' so "3 copii" gives 3.
        If MyAppSettingsIni.GetSetting("nNumarImplicitCopiiDocumente") = "" Then
            PrintDialog1.PrinterSettings.Copies = CShort(2)
        Else
            PrintDialog1.PrinterSettings.Copies = CShort(Val(MyAppSettingsIni.GetSetting("nNumarImplicitCopiiDocumente")))
        End If

        ' Collation is off and the page-range, selection and print-to-file options are hidden,
        ' since PrintPage always reports a single page.
        PrintDialog1.PrinterSettings.Collate = False
        PrintDialog1.AllowPrintToFile = False
        PrintDialog1.AllowSelection = False
        PrintDialog1.AllowSomePages = False
        PrintDialog1.Document = PrintDocument1

        If PrintDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            ' The dialog's settings, including any copy count the user changed, are copied to the
            ' document before printing.
            Me.PrintDocument1.PrinterSettings = PrintDialog1.PrinterSettings
            ' Mono's preview control leaves its own controller on the document, so printing goes
            ' through a standard one and the document is handed back to the preview afterwards.
            Me.PrintDocument1.PrintController = New ControlerTiparire()
            Me.PrintDocument1.Print()
            Me.PrintPreviewControl1.Document = Me.PrintDocument1
        End If
    End Sub

    Private Sub LătimeaPaginiiToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LătimeaPaginiiToolStripMenuItem.Click
        ' Page-width mode lets the control pick the scale; the fixed zoom items turn it off again,
        ' because assigning Zoom clears AutoZoom in the WinForms preview control.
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
        ' Opens the help file that HelpProvider1 points to.
        Help.ShowHelp(Me, HelpProvider1.HelpNamespace)
    End Sub

    Private Sub ToolStripButton7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton7.Click
        ' Closing raises FormClosing, which disposes the form.
        Me.Close()
    End Sub

    Private Sub PrintDocument1_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument1.PrintPage
        ' Every position below is an offset from this 35,35 corner, in the page units of
        ' e.Graphics.
        Dim iLeft As Single = 35.0, iTop As Single = 35.0

        Dim vLitera As String = ""
        Dim iPunct As Integer = 1

        ' Each receipt value is read by its index in SelectedCells, from 0 (series) to 12
        ' (cancelled flag), so the grid's columns and selection decide what is printed.
        Dim DGV4 As DataGridView = frmMain.DataGridView4
        Dim MyIni As New AppSettings(AppSettings.Config.PrivateFile)
        Dim SerieMedium As Font = New System.Drawing.Font("Arial", 18, FontStyle.Bold, GraphicsUnit.Point)
        Dim SerieBoldMedium As Font = New System.Drawing.Font("Arial", 11, FontStyle.Bold, GraphicsUnit.Point)
        Dim SerieSmall As Font = New System.Drawing.Font("Arial", 9, FontStyle.Regular, GraphicsUnit.Point)
        Dim SerieSmallMini As Font = New System.Drawing.Font("Arial", 8, FontStyle.Regular, GraphicsUnit.Point)

        ' Set on every render, since this handler runs both for the preview and for printing.
        ToolStripStatusLabel2.Text = "Număr de pagini: 1"

        Dim TextBrush As SolidBrush
        ' Colours are stored as an ARGB integer and fall back to black when unset; a non-numeric
        ' value makes CInt throw.
        If MyIni.GetSetting("nCuloareTextFactura") = "" Then
            TextBrush = New SolidBrush(Color.Black)
        Else
            TextBrush = New SolidBrush(Color.FromArgb(CInt(MyIni.GetSetting("nCuloareTextFactura"))))
        End If

        Dim line As System.Drawing.Pen
        If MyIni.GetSetting("nCuloareLiniiFactura") = "" Then
            line = New System.Drawing.Pen(Color.Black)
        Else
            line = New System.Drawing.Pen(Color.FromArgb(CInt(MyIni.GetSetting("nCuloareLiniiFactura"))))
        End If

        Dim bTiparesteDoarInLEI As Boolean
        ' Both flags default to False when unset; otherwise CBool accepts "True", "False" or a
        ' number.
        If MyIni.GetSetting("bTiparesteDoarInLEI") = "" Then
            bTiparesteDoarInLEI = False
        Else
            bTiparesteDoarInLEI = CBool(MyIni.GetSetting("bTiparesteDoarInLEI"))
        End If

        Dim bTiparesteEchivalentaLEI As Boolean
        If MyIni.GetSetting("bTiparesteEchivalentaLEI") = "" Then
            bTiparesteEchivalentaLEI = False
        Else
            bTiparesteEchivalentaLEI = CBool(MyIni.GetSetting("bTiparesteEchivalentaLEI"))
        End If

        Dim TextArea As RectangleF = New RectangleF(iLeft, iTop, 750, 220)
        Dim sFormat As New StringFormat(StringFormatFlags.NoClip)

        Dim vInfoFirma As String = ""

        sFormat.Alignment = StringAlignment.Near

        ' The stamp is drawn first so later text lies over it; its box ends at x 785 and y 291,
        ' exactly the bottom-right corner of the frame drawn next (35 + 750, 35 + 256).
        e.Graphics.DrawImage(InfoFirma.GetImageFromDatabase("SemnaturaStampila"), New RectangleF(iLeft + 610.0F, iTop + 120.0F, 140.0F, 136.0F))

        TextArea = New RectangleF(iLeft, iTop, 750, 256)
        e.Graphics.DrawRectangle(line, System.Drawing.Rectangle.Truncate(TextArea))
        ' Each issuer field adds a line only when it is non-empty, and every line after the name
        ' starts with a line break, so a missing middle field leaves no blank line.
        If InfoFirma.Get_InfoFirma("Denumire") <> "" Then
            If General.bDemoVersion = True Then
                vInfoFirma = "Furnizor: " & InfoFirma.Get_InfoFirma("Denumire") & " DEMO"
            Else
                vInfoFirma = "Furnizor: " & InfoFirma.Get_InfoFirma("Denumire")
            End If
        End If
        If InfoFirma.Get_InfoFirma("NrRegCom") <> "" Then
            vInfoFirma = vInfoFirma + vbNewLine & "Nr. Reg. Com.: " & InfoFirma.Get_InfoFirma("NrRegCom")
        End If
        If InfoFirma.Get_InfoFirma("CIF_CNP") <> "" Then
            vInfoFirma = vInfoFirma + vbNewLine & "C.I.F. / C.N.P.: " & InfoFirma.Get_InfoFirma("CIF_CNP")
        End If
        If InfoFirma.Get_InfoFirma("Sediul") <> "" Then
            vInfoFirma = vInfoFirma + vbNewLine & "Sediul: " & InfoFirma.Get_InfoFirma("Sediul")
        End If
        If InfoFirma.Get_InfoFirma("Judetul") <> "" Then
            vInfoFirma = vInfoFirma + vbNewLine & "Judeţul: " & InfoFirma.Get_InfoFirma("Judetul")
        End If
        If InfoFirma.Get_InfoFirma("CapitalSocial") <> "" Then
            vInfoFirma = vInfoFirma + vbNewLine & "Capital social: " & InfoFirma.Get_InfoFirma("CapitalSocial")
        End If
        If InfoFirma.Get_InfoFirma("AlteInformatii") <> "" Then
            vInfoFirma = vInfoFirma + vbNewLine & InfoFirma.Get_InfoFirma("AlteInformatii")
        End If

        ' The issuer text wraps within a 270-wide column; with NoClip it can run below the
        ' 170-unit height instead of being cut off.
        TextArea = New RectangleF(iLeft, iTop, 270, 170)
        e.Graphics.DrawString(vInfoFirma, SerieSmall, TextBrush, TextArea, sFormat)

        sFormat.Alignment = StringAlignment.Center
        ' Both title boxes are centred on iLeft + 375, the middle of the 750-wide frame: 260 +
        ' 230/2 and 270 + 210/2. The demo box is wider for the longer title.
        If General.bDemoVersion = True Then
            TextArea = New RectangleF(iLeft + 260, iTop + 20, 230, 40)
            e.Graphics.DrawString("CHITANŢĂ DEMO", SerieMedium, TextBrush, TextArea, sFormat)
        Else
            TextArea = New RectangleF(iLeft + 270, iTop + 20, 210, 40)
            e.Graphics.DrawString("CHITANŢĂ", SerieMedium, TextBrush, TextArea, sFormat)
        End If

        sFormat.Alignment = StringAlignment.Near

        TextArea = New RectangleF(iLeft + 270, iTop + 60, 210, 45)
        e.Graphics.DrawRectangle(line, System.Drawing.Rectangle.Truncate(TextArea))
        ' Cells 1, 0 and 2 give the number, series and date; the dd.MM.yyyy format needs a date
        ' value in cell 2.
        e.Graphics.DrawString("Nr.: " & DGV4.SelectedCells(1).Value.ToString _
                              & vbNewLine & "Serie: " & DGV4.SelectedCells(0).Value.ToString _
                              & vbNewLine & "Data: " & Format(DGV4.SelectedCells(2).Value, "dd.MM.yyyy"), SerieSmall, TextBrush, TextArea, sFormat)

        Dim vString As String
        Dim vValoareIncasata As Double
        ' The cell text becomes a Double through the current culture, the same culture whose
        ' decimal separator the loop below searches for.
        vValoareIncasata = DGV4.SelectedCells(8).Value.ToString
        Dim lPoz As Int32 = 1 'Pozitia stringului ValoareTotala unde se afla virgula
        Dim i As Int32
        Dim vString2, vString3, vStringZecimale, vStringUnitati, DE, Denominn As String
        ' Cell 10 is compared numerically with 1; only when it differs and lei-only printing is on
        ' is the amount multiplied by it, so 100 with 4.9 prints 490.
        If DGV4.SelectedCells(10).Value.ToString <> 1 Then
            If bTiparesteDoarInLEI = True Then
                vStringZecimale = (vValoareIncasata * CDbl(DGV4.SelectedCells(10).Value)).ToString(General.sZecimale)
            Else
                vStringZecimale = vValoareIncasata.ToString(General.sZecimale)
            End If
        Else
            vStringZecimale = vValoareIncasata.ToString(General.sZecimale)
        End If
        Dim d, s As String
        ' The loop leaves lPoz at the last decimal separator of the current culture, or at 1 when
        ' there is none. Example: "125,50" gives lPoz = 4.
        For i = 1 To Len(vStringZecimale)
            s = (Mid$(vStringZecimale, i, 1))
            If s = System.Globalization.NumberFormatInfo.CurrentInfo.NumberDecimalSeparator Then
                lPoz = i
            End If
        Next i
        ' The subunit word is "bani" for LEI or RON, and "cenţi" for any other currency text in
        ' cell 9.
        If bTiparesteDoarInLEI = True Then
            Denominn = "LEI"
            d = "bani"
        Else
            Denominn = DGV4.SelectedCells(9).Value.ToString
            If ((Denominn = "LEI") Or (Denominn = "RON")) Then
                d = "bani"
            Else
                d = "cenţi"
            End If
        End If
        If lPoz = 1 Then
            vString = NUM2WORDS.GetAllLitera(CDbl((vStringZecimale))) & " " & Denominn
        Else
            vStringUnitati = Mid$(vStringZecimale, 1, lPoz)
            ' The text after the separator becomes the subunits; for "125,50" that is "50".
            ' vStringUnitati keeps the separator, since it takes the first lPoz characters.
            vString2 = Mid$(vStringZecimale, lPoz + 1, Len(vStringZecimale) - lPoz)
            ' Zero subunits, as in "125,00", send the whole value to GetAllLitera. Otherwise
            ' "125,50" becomes GetAllLitera(125), the currency, "si", GetAllLitera(50) and the
            ' subunit word. "125," still parses as 125, and "05" gives Val 5.
            If Val(vString2) = 0 Then
                vString = NUM2WORDS.GetAllLitera(CDbl((vStringZecimale))) & " " & Denominn
            Else
                DE = NUM2WORDS.GetAllLitera(CDbl((vStringUnitati))) & " " & Denominn
                vString2 = NUM2WORDS.GetAllLitera(CDbl((vString2)))
                vString = DE & " " & "si" & " " & vString2 & " " & d
            End If
        End If
        ' When cell 12 equals 1, a large light-pink "ANULAT" is drawn across the frame before the
        ' payer text, so that text stays on top. Its font and brush exist only for this case and
        ' are disposed at once.
        If frmMain.DataGridView4.SelectedCells(12).Value = 1 Then
            TextArea = New RectangleF(iLeft + 225, iTop + 100, 750, 60)
            Dim FontAnulat As Font = New System.Drawing.Font("Arial", 48, FontStyle.Bold, GraphicsUnit.Point)
            Dim BrushAnulat As SolidBrush = New SolidBrush(Color.LightPink)
            e.Graphics.DrawString("ANULAT", FontAnulat, BrushAnulat, TextArea, sFormat)
            FontAnulat.Dispose()
            BrushAnulat.Dispose()
        End If
        ' The payer block holds four lines starting at y 205. Cells 3, 5, 4, 6 and 7 give the
        ' name, tax code, registry number, address and county, and cell 11 gives the purpose. The
        ' demo variant differs only by " DEMO" after the name.
        TextArea = New RectangleF(iLeft, iTop + 170, 750, 60)
        If General.bDemoVersion = True Then
            e.Graphics.DrawString("Am primit de la: " & DGV4.SelectedCells(3).Value.ToString & " DEMO" & ", CIF/CUI/CNP: " & DGV4.SelectedCells(5).Value.ToString & ", Nr. ORC: " & DGV4.SelectedCells(4).Value.ToString _
                              & vbNewLine & "Adresa: " & DGV4.SelectedCells(6).Value.ToString & ", Județ: " & DGV4.SelectedCells(7).Value.ToString _
                                  & vbNewLine & "Suma de: " & vStringZecimale & " adică " & vString _
                              & vbNewLine & "Reprezentând " & DGV4.SelectedCells(11).Value.ToString, SerieSmall, TextBrush, TextArea, sFormat)
        Else
            e.Graphics.DrawString("Am primit de la: " & DGV4.SelectedCells(3).Value.ToString & ", CIF/CUI/CNP: " & DGV4.SelectedCells(5).Value.ToString & ", Nr. ORC: " & DGV4.SelectedCells(4).Value.ToString _
                              & vbNewLine & "Adresa: " & DGV4.SelectedCells(6).Value.ToString & ", Județ: " & DGV4.SelectedCells(7).Value.ToString _
                                  & vbNewLine & "Suma de: " & vStringZecimale & " adică " & vString _
                              & vbNewLine & "Reprezentând " & DGV4.SelectedCells(11).Value.ToString, SerieSmall, TextBrush, TextArea, sFormat)
        End If

        TextArea = New RectangleF(iLeft + 560, iTop + 230, 190, 20)
        e.Graphics.DrawString("Casier,", SerieSmall, TextBrush, TextArea, sFormat)

        ' Far alignment pushes the footer to the frame's right edge; its 10-unit box starts at y
        ' 292, just below the frame's bottom at 291.
        sFormat.Alignment = StringAlignment.Far

        TextArea = New RectangleF(iLeft, iTop + 257, 750, 10)
        e.Graphics.DrawString("Tipărit cu pelvoDor PRO", SerieSmallMini, TextBrush, TextArea, sFormat)

        ' The logo is drawn last, spanning x 565–775 and y 45–125, to the right of the number box
        ' that ends at x 515.
        e.Graphics.DrawImage(InfoFirma.GetImageFromDatabase("Sigla"), New RectangleF(iLeft + 530.0F, iTop + 10.0F, 210.0F, 80.0F))

        ' Everything created here is disposed, because the handler runs again on each preview
        ' render and each print.
        TextBrush.Dispose()
        line.Dispose()
        SerieMedium.Dispose()
        SerieBoldMedium.Dispose()
        SerieSmall.Dispose()
        SerieSmallMini.Dispose()
        sFormat.Dispose()

        ' The document always has one page, matching the page count written to the status bar.
        e.HasMorePages = False
    End Sub
#End Region

End Class
