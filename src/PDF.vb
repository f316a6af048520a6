' Builds a one-page PDF receipt from the row selected in frmMain.DataGridView4 and saves it to a
' file. Cell values are read by index (0 to 12), and company data and images come from InfoFirma
' and AppSettings. A helper turns the company's GDI+ images into PdfSharp images. Later drawing
' calls paint over earlier ones, so the order of the drawing steps decides what sits on top.
Imports PdfSharp.Drawing
Imports PdfSharp
Imports PdfSharp.Pdf

Partial Module PDF
    'imaginile firmei (sigla, fundal, stampila) trec in PDF prin octetii lor
    Private Function FromGdiPlusImage(ByVal img As Image) As XImage
        ' ImageConverter turns the GDI+ image into a byte array, which is wrapped in a
        ' MemoryStream so XImage can read it as an encoded image.
        Return XImage.FromStream(New System.IO.MemoryStream(CType(New ImageConverter().ConvertTo(img, GetType(Byte())), Byte())))
    End Function

#Region "Export PDF"
    ''' <summary>
    ''' The grid must have a selection with at least 13 selected cells, because cells 0 through 12
    ''' are read by position. The file is written only by the final Save, so an exception in any
    ''' earlier step leaves nothing on disk.
    ''' </summary>
    Public Sub ExportaPDF_Chitanta(ByVal sFileName As String)
        Dim PdfDoc As PdfDocument
        Dim PdfPage As PdfPage

        Dim PdfGFX As XGraphics
        Dim NagStr As String = ""
        Dim AppSettings As New AppSettings(AppSettings.Config.PrivateFile)
        Dim DGV As DataGridView = frmMain.DataGridView4

        PdfDoc = New PdfDocument
        PdfDoc.Info.Title = "Chitanta"
        PdfDoc.Info.Subject = "Chitanta nr. " & frmMain.DataGridView4.SelectedCells(1).Value.ToString & "/" & Format(frmMain.DataGridView4.SelectedCells(2).Value, "dd.MM.yyyy") & " seria " & frmMain.DataGridView4.SelectedCells(0).Value.ToString
        PdfDoc.Info.Creator = "pelvoDor PRO"
        PdfDoc.Info.Author = sUtilizatorCurent
        PdfDoc.Info.CreationDate = Format(Now, "dd.MM.yyyy HH:mm:ss")
        PdfPage = PdfDoc.AddPage()
        Dim iLeftMargin, iTopMargin As Single
        iLeftMargin = 35
        iTopMargin = 35

        PdfPage.Width = 820
        PdfPage.Height = 1070

        Dim fontOptions As XPdfFontOptions
        ' Unicode encoding is needed so that the Romanian diacritics in the fixed texts (Ţ, Ă, ț,
        ' ș) are drawn correctly.
        fontOptions = New XPdfFontOptions(PdfFontEncoding.Unicode, PdfFontEmbedding.Default)

        Dim font As XFont = New XFont("Arial", 24, XFontStyleEx.Bold, fontOptions)
        Dim fontHeader As XFont = New XFont("Arial", 14, XFontStyleEx.Bold, fontOptions)
        Dim font12 As XFont = New XFont("Arial", 12, XFontStyleEx.Regular, fontOptions)
        Dim font11 As XFont = New XFont("Arial", 11, XFontStyleEx.Regular, fontOptions)
        Dim bTiparesteDoarInLEI, bTiparesteEchivalentaLEI As Boolean

        'tiparesc in LEI prima coloana din facturi
        If AppSettings.GetSetting("bTiparesteDoarInLEI") = "" Then
            bTiparesteDoarInLEI = False
        Else
            bTiparesteDoarInLEI = AppSettings.GetSetting("bTiparesteDoarInLEI")
        End If
        'tiparesc in LEI preturile si echivalenta lor (cursul)
        If AppSettings.GetSetting("bTiparesteEchivalentaLEI") = "" Then
            bTiparesteEchivalentaLEI = False
        Else
            bTiparesteEchivalentaLEI = AppSettings.GetSetting("bTiparesteEchivalentaLEI")
        End If

        Dim GraphicPen As New XPen(XColors.Black, 1)
        PdfGFX = PdfSharp.Drawing.XGraphics.FromPdfPage(PdfPage)

        ' The stamp is drawn first, so the frame, the texts and the ANULAT mark are painted over
        ' it.
        PdfGFX.DrawImage(FromGdiPlusImage(InfoFirma.GetImageFromDatabase("SemnaturaStampila")), iLeftMargin + 610, iTopMargin + 120, 140, 136) 'semnatura si stampila firmei

        ' The 750-wide frame at x 35 ends at 785, which leaves the same 35-point margin on the
        ' right of the 820-wide page. All later content is laid out inside its 256-point height.
        PdfGFX.DrawRectangle(GraphicPen, iLeftMargin, iTopMargin, 750, 256) 'chenar reclama

        If bDemoVersion Then 'titlu factura in functie de versiunea demo sau full
            ' The demo title box is 230 wide instead of 210 to fit the longer text.
            PdfGFX.DrawString("CHITANŢĂ DEMO", font, XBrushes.Black, New XRect(iLeftMargin + 270, iTopMargin + 20, 230, 40), XStringFormats.Center)
        Else
            PdfGFX.DrawString("CHITANŢĂ", font, XBrushes.Black, New XRect(iLeftMargin + 270, iTopMargin + 20, 210, 40), XStringFormats.Center)
        End If

        'print antet emitent
        If (InfoFirma.Get_InfoFirma("Denumire")) <> "" Then
            ' Outside demo mode the name comes from sDenumireFirma, not from the InfoFirma value
            ' that the If tests.
            If bDemoVersion Then NagStr = "Furnizor: " & InfoFirma.Get_InfoFirma("Denumire") & " DEMO" Else NagStr = "Furnizor: " & sDenumireFirma
        End If
        If (InfoFirma.Get_InfoFirma("NrRegCom")) <> "" Then NagStr = NagStr & vbCrLf & "Nr. Reg. Com.: " & InfoFirma.Get_InfoFirma("NrRegCom")
        If (InfoFirma.Get_InfoFirma("CIF_CNP")) <> "" Then NagStr = NagStr & vbCrLf & "C.I.F. / C.N.P.: " & InfoFirma.Get_InfoFirma("CIF_CNP")
        If (InfoFirma.Get_InfoFirma("Sediul")) <> "" Then NagStr = NagStr & vbCrLf & "Sediul: " & InfoFirma.Get_InfoFirma("Sediul")
        If (InfoFirma.Get_InfoFirma("Judetul")) <> "" Then NagStr = NagStr & vbCrLf & "Judeţul: " & InfoFirma.Get_InfoFirma("Judetul")
        If (InfoFirma.Get_InfoFirma("CapitalSocial")) <> "" Then NagStr = NagStr & vbCrLf & "Capital social: " & InfoFirma.Get_InfoFirma("CapitalSocial")
        If (InfoFirma.Get_InfoFirma("AlteInformatii")) <> "" Then NagStr = NagStr & vbCrLf & InfoFirma.Get_InfoFirma("AlteInformatii")
        ' XTextFormatter wraps the issuer lines to this 270-point width.
        Dim rect As New XRect(iLeftMargin + 2, iTopMargin + 2, 270, 170)   '170 max....
        Dim tf As New PdfSharp.Drawing.Layout.XTextFormatter(PdfGFX)
        tf.DrawString(NagStr, font12, XBrushes.Black, rect, XStringFormats.TopLeft)

        PdfGFX.DrawRectangle(GraphicPen, iLeftMargin + 270, iTopMargin + 60, 210, 45) 'chenar nr factura si data
        rect = New XRect(iLeftMargin + 273, iTopMargin + 63, 210, 45)
        Dim s As String = "Nr.: " & DGV.SelectedCells(1).Value.ToString & vbCrLf & "Serie: " & DGV.SelectedCells(0).Value.ToString & vbCrLf & "Data: " & Format(DGV.SelectedCells(2).Value, "dd.MM.yyyy")
        tf.DrawString(s, font12, XBrushes.Black, rect, XStringFormats.TopLeft)

        'print linie suma
        Dim sSuma, sSumaLitera, sLit1, sLit2 As String
        Dim sCurrency, sSubdiviziune As String
        ' The cell text is converted to Double using the current culture, which is also the
        ' culture whose decimal separator is searched for below.
        Dim suma As Double = DGV.SelectedCells(8).Value.ToString
        Dim indexVirgula As Integer = 1
        Dim i, j As Integer

        'pt formatare la afisare (2 zecimale)
        If DGV.SelectedCells(10).Value.ToString <> 1 Then
            If bTiparesteDoarInLEI Then
                sSuma = (suma * CDbl(DGV.SelectedCells(10).Value)).ToString(sZecimale)
            Else
                sSuma = suma.ToString(sZecimale)
            End If
        Else
            sSuma = suma.ToString(sZecimale)
        End If

        ' Scan for the last decimal separator of the current culture in the formatted amount.
        ' indexVirgula stays 1 when there is none, so 1 means "no decimal part". For example,
        ' "1234,50" gives 5.
        j = Len(sSuma)
        For i = 1 To j
            If Mid(sSuma, i, 1) = System.Globalization.NumberFormatInfo.CurrentInfo.NumberDecimalSeparator Then
                indexVirgula = i
            End If
        Next i

        ' The currency name and its subunit word are chosen here. The subunit is "bani" for LEI or
        ' RON and "cenţi" for any other currency.
        If bTiparesteDoarInLEI Then
            sCurrency = "LEI"
            sSubdiviziune = "bani"
        Else
            sCurrency = DGV.SelectedCells(9).Value.ToString
            If sCurrency = "LEI" Or sCurrency = "RON" Then
                sSubdiviziune = "bani"
            Else
                sSubdiviziune = "cenţi"
            End If
        End If

        If indexVirgula = 1 Then
            ' With no separator, the whole formatted amount goes to GetAllLitera as a single
            ' number.
            sSumaLitera = Num2Words.GetAllLitera(sSuma) & " " & sCurrency
        Else
            ' sLit1 runs up to and including the separator, and sLit2 holds the digits after it. For
            ' example, "1234,50" gives "1234," and "50".
            sLit1 = Mid(sSuma, 1, indexVirgula)
            sLit2 = Mid(sSuma, indexVirgula + 1, Len(sSuma) - indexVirgula)
            ' A fraction that evaluates to zero, as in "1234,00", is not spelled out. The full
            ' string goes to GetAllLitera with no subunit.
            If Val(sLit2) = 0 Then
                sSumaLitera = Num2Words.GetAllLitera(sSuma) & " " & sCurrency
            Else
                ' For "1234,50" in LEI, this joins the words for "1234," + " LEI si " + the words
                ' for "50" + " bani".
                sSumaLitera = Num2Words.GetAllLitera(sLit1) & " " & sCurrency & " si " & Num2Words.GetAllLitera(sLit2) & " " & sSubdiviziune
            End If
        End If

        ' When cell 12 equals 1, ANULAT is drawn in large pink letters across the middle of the
        ' receipt, over the stamp.
        If frmMain.DataGridView4.SelectedCells(12).Value = 1 Then
            Dim fontAnulat As XFont = New XFont("Arial", 65, XFontStyleEx.Bold, fontOptions)
            PdfGFX.DrawString("ANULAT", fontAnulat, XBrushes.Pink, New XRect(iLeftMargin + 270, iTopMargin + 115, 210, 40), XStringFormats.Center)
        End If

        ' This block starts at y offset 170, right under the 170-high issuer area. Its four lines
        ' give payer details, amount and purpose.
        rect = New XRect(iLeftMargin + 2, iTopMargin + 170, 748, 60)
        If bDemoVersion Then
            ' The demo branch differs from the other only by the " DEMO" tag after the payer's
            ' name.
            tf.DrawString("Am primit de la: " & DGV.SelectedCells(3).Value.ToString & " DEMO, CIF/CUI/CNP: " & DGV.SelectedCells(5).Value.ToString & ", Nr. ORC: " & DGV.SelectedCells(4).Value.ToString & vbCrLf & "Adresa: " & DGV.SelectedCells(6).Value.ToString & ", Județ: " & DGV.SelectedCells(7).Value.ToString & vbCrLf & "Suma de: " & sSuma & " adică " & sSumaLitera & vbCrLf & "Reprezentând " & DGV.SelectedCells(11).Value.ToString, font12, XBrushes.Black, rect, XStringFormats.TopLeft)
        Else
            tf.DrawString("Am primit de la: " & DGV.SelectedCells(3).Value.ToString & ", CIF/CUI/CNP: " & DGV.SelectedCells(5).Value.ToString & ", Nr. ORC: " & DGV.SelectedCells(4).Value.ToString & vbCrLf & "Adresa: " & DGV.SelectedCells(6).Value.ToString & ", Județ: " & DGV.SelectedCells(7).Value.ToString & vbCrLf & "Suma de: " & sSuma & " adică " & sSumaLitera & vbCrLf & "Reprezentând " & DGV.SelectedCells(11).Value.ToString, font12, XBrushes.Black, rect, XStringFormats.TopLeft)
        End If
        ' The cashier label sits at offset 230 to 250, just inside the bottom of the 256-high
        ' frame.
        rect = New XRect(iLeftMargin + 560, iTopMargin + 230, 190, 20)
        tf.DrawString("Casier,", font12, XBrushes.Black, rect, XStringFormats.TopLeft)

        ' The footer starts at offset 257, one point below the frame's bottom edge.
        PdfGFX.DrawString("Tipărit cu pelvoDor PRO", font11, XBrushes.Black, New XRect(iLeftMargin + 312, iTopMargin + 257, 750, 10), XStringFormats.Center)
        ' The logo is drawn last, so it covers anything already drawn in the top right of the
        ' frame.
        PdfGFX.DrawImage(FromGdiPlusImage(InfoFirma.GetImageFromDatabase("Sigla")), iLeftMargin + 530, iTopMargin + 10, 210, 80)
        PdfDoc.Save(sFileName)
    End Sub
#End Region

End Module
