' Previews and prints a delivery note drawn by hand with GDI+, taking the note's header fields
' from the selected cells of the main form's grid, supplier details and images from InfoFirma,
' layout options from a private settings file, and item lines from Get_PS_Aviz through
' General.arr. BeginPrint resets the page counter. PrintPage then draws one page, advances the
' counter and sets HasMorePages until every item row has had a page. The preview control and the
' Print button both run this same sequence. The zoom menu items only set the preview zoom and keep
' the status text in step with it. The form disposes itself when it closes.
Imports System.Drawing.Printing
Imports System.Windows.Forms.Control

Public Class frmAvizeTipA7

    ' The page being drawn, from 0. Each page repeats the whole note and shows the rows that
    ' fall in its item box.
    Private nPaginaCurenta As Integer

    ''' <summary>
    ''' Disposing on close means this instance can't be shown again, so each preview needs a new
    ''' frmAvizeTipA7.
    ''' </summary>
    Private Sub frmAvizeTipA7_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        Me.Dispose()
    End Sub

    Private Sub frmAvizeTipA7_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Zoom is a scale factor, so 1 is 100%. The menu handlers below set the factor and its
        ' matching label text together.
        PrintPreviewControl1.Zoom = 1 '100%
        ToolStripStatusLabel3.Text = "Zoom: 100%"
        ToolStripStatusLabel1.Text = "Pagina curentă: 1"
        ' DocumentName is a String, so the integer 1 is converted implicitly to "1".
        PrintDocument1.DocumentName = 1
    End Sub

    Private Sub frmAvizeTipA7_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Resize
        ' Each status label gets 205/640 of the form width. At a width of 640 that is 205 apiece,
        ' 615 in all. At 800 it is 256.25, stored as 256.
        ToolStripStatusLabel1.Width = Me.Width * 205 / 640
        ToolStripStatusLabel2.Width = Me.Width * 205 / 640
        ToolStripStatusLabel3.Width = Me.Width * 205 / 640
    End Sub

    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        ' The whole note always prints, so page ranges, selection and print to file are disabled.
        PrintDialog1.PrinterSettings.Collate = False
        PrintDialog1.AllowPrintToFile = False
        PrintDialog1.AllowSelection = False
        PrintDialog1.AllowSomePages = False
        ' The dialog reads and edits the document's printer settings, so it needs the document
        ' before it opens.
        PrintDialog1.Document = PrintDocument1
        If PrintDialog1.ShowDialog() = DialogResult.OK Then
            ' The chosen printer and number of copies are copied back so that Print uses them.
            PrintDocument1.PrinterSettings = PrintDialog1.PrinterSettings
            ' Mono's preview control leaves its own controller on the document, so printing goes
            ' through a standard one and the document is handed back to the preview afterwards.
            PrintDocument1.PrintController = New ControlerTiparire()
            ' Print raises BeginPrint and then PrintPage once per page, so the paper copy comes
            ' from the same drawing code as the preview.
            PrintDocument1.Print()
            PrintPreviewControl1.Document = PrintDocument1
        End If
    End Sub

    Private Sub LătimeaPaginiiToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles LătimeaPaginiiToolStripMenuItem.Click
        ' AutoZoom fits the page to the control, so no fixed percentage can be shown.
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
        ' Opens the help file named by HelpProvider1.HelpNamespace.
        Help.ShowHelp(Me, HelpProvider1.HelpNamespace)
    End Sub

    Private Sub ToolStripButton7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton7.Click
        ' Close raises FormClosing, which disposes the form.
        Me.Close()
    End Sub

    Private Sub PrintDocument1_BeginPrint(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintEventArgs) Handles PrintDocument1.BeginPrint
        ' The preview and the printer each run the document from its first page.
        nPaginaCurenta = 0
    End Sub

    ''' <summary>
    ''' Draws one page of the note. Both the preview and the printer call this handler.
    ''' All data comes from the selected cells of frmMain.DataGridView10, read by position 0 to 27,
    ''' so the selection must hold those cells in this order.
    ''' </summary>
    Private Sub PrintDocument1_PrintPage(ByVal sender As System.Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument1.PrintPage
        ' Every position on the page is an offset from this 35,35 origin, in the Graphics page
        ' units of the print event. Changing ix and iy moves the whole note.
        Dim ix As Single = 35
        Dim iy As Single = 35
        Dim S As String = ""
        ' K numbers the item rows from 1 and is also the number printed in the first column.
        Dim K As Int32 = 1
        ' Height of one item row. Every row position, the rows per page and the page shift derive
        ' from it.
        Dim nTextRand As Byte
        Dim sObservatii As String = ""
        Dim sDateFirma As String = ""

        ' The grid is read again for every page, so all pages of one run must see the same
        ' selection.
        Dim DataGridView10 As System.Windows.Forms.DataGridView = ixmeLia.frmMain.DataGridView10

        ' Settings are reloaded from the private file on every page.
        Dim SettingsAviz As New AppSettings(AppSettings.Config.PrivateFile)

        Dim oFontB10 As New Font("Arial", 10, FontStyle.Bold, GraphicsUnit.Point)
        Dim oFontB8 As New Font("Arial", 8, FontStyle.Bold, GraphicsUnit.Point)
        Dim oFontN7 As New Font("Arial", 7, FontStyle.Regular, GraphicsUnit.Point)
        ' The fonts, brush, pen and StringFormat are created for each page and disposed near the
        ' end of the handler.
        Dim oFontN6 As New Font("Arial", 6, FontStyle.Regular, GraphicsUnit.Point)

        'Numarul de linii disponibile pentru text
        If SettingsAviz.GetSetting("nNumarLiniiText") = "" Then
            nTextRand = 24
        Else
            nTextRand = Val(SettingsAviz.GetSetting("nNumarLiniiText")) * 12
        End If

        Dim oTextBrush As SolidBrush
        ' The colour setting holds an ARGB integer as text, which FromArgb receives through
        ' implicit conversion. Empty means black.
        If SettingsAviz.GetSetting("nCuloareTextFactura") = "" Then
            oTextBrush = New SolidBrush(Color.Black)
        Else
            oTextBrush = New SolidBrush(Color.FromArgb(SettingsAviz.GetSetting("nCuloareTextFactura")))
        End If

        Dim oLinePen As Pen
        ' Line colour works like the text colour: empty means black, otherwise an ARGB integer.
        If SettingsAviz.GetSetting("nCuloareLiniiFactura") = "" Then
            oLinePen = New Pen(Color.Black)
        Else
            oLinePen = New Pen(Color.FromArgb(SettingsAviz.GetSetting("nCuloareLiniiFactura")))
        End If

        ' NoClip lets text run past its rectangle. HotkeyPrefix None prints '&' in names literally
        ' instead of treating it as an underline marker.
        Dim sf As New StringFormat(StringFormatFlags.NoClip)
        sf.HotkeyPrefix = Drawing.Text.HotkeyPrefix.None
        Dim rect As New RectangleF(ix, iy, 750, 90)

        ' Outer header frame, 750 wide and 90 high, enclosing the supplier, title, series and
        ' buyer blocks.
        e.Graphics.DrawRectangle(oLinePen, Rectangle.Truncate(rect))

        '/*** FURNIZOR - STANGA **********************************************************************
        sf.Alignment = StringAlignment.Near
        ' In demo mode the supplier name comes from InfoFirma with DEMO appended. Otherwise it
        ' comes from sDenumireFirma.
        If bDemoVersion Then
            sDateFirma = "Furnizor: " & InfoFirma.Get_InfoFirma("Denumire") & " DEMO"
        Else
            sDateFirma = "Furnizor: " & sDenumireFirma
        End If
        sDateFirma = sDateFirma & vbCrLf & "Nr. Reg. Com.: " & InfoFirma.Get_InfoFirma("NrRegCom")
        sDateFirma = sDateFirma & vbCrLf & "C.I.F. / C.N.P.: " & InfoFirma.Get_InfoFirma("CIF_CNP")
        sDateFirma = sDateFirma & vbCrLf & "Sediul: " & InfoFirma.Get_InfoFirma("Sediul")
        sDateFirma = sDateFirma & vbCrLf & "Judeţul: " & InfoFirma.Get_InfoFirma("Judetul")
        ' The first account and its bank always print, with the currency in parentheses only when
        ' one is set. The second and third accounts print only when their IBAN is filled in.
        If InfoFirma.Get_InfoFirma("Valuta1") <> "" Then
            sDateFirma = sDateFirma & vbCrLf & "IBAN (" & InfoFirma.Get_InfoFirma("Valuta1") & "): " & InfoFirma.Get_InfoFirma("ContIBAN1")
        Else
            sDateFirma = sDateFirma & vbCrLf & "IBAN: " & InfoFirma.Get_InfoFirma("ContIBAN1")
        End If
        sDateFirma = sDateFirma & vbCrLf & "Banca: " & InfoFirma.Get_InfoFirma("Banca1")
        If InfoFirma.Get_InfoFirma("ContIBAN2") <> "" Then
            If InfoFirma.Get_InfoFirma("Valuta2") <> "" Then
                sDateFirma = sDateFirma & vbCrLf & "IBAN (" & InfoFirma.Get_InfoFirma("Valuta2") & "): " & InfoFirma.Get_InfoFirma("ContIBAN2")
            Else
                sDateFirma = sDateFirma & vbCrLf & "IBAN: " & InfoFirma.Get_InfoFirma("ContIBAN2")
            End If
            sDateFirma = sDateFirma & vbCrLf & "Banca: " & InfoFirma.Get_InfoFirma("Banca2")
        End If
        If InfoFirma.Get_InfoFirma("ContIBAN3") <> "" Then
            If InfoFirma.Get_InfoFirma("Valuta3") <> "" Then
                sDateFirma = sDateFirma & vbCrLf & "IBAN (" & InfoFirma.Get_InfoFirma("Valuta3") & "): " & InfoFirma.Get_InfoFirma("ContIBAN3")
            Else
                sDateFirma = sDateFirma & vbCrLf & "IBAN: " & InfoFirma.Get_InfoFirma("ContIBAN3")
            End If
            sDateFirma = sDateFirma & vbCrLf & "Banca: " & InfoFirma.Get_InfoFirma("Banca3")
        End If
        sDateFirma = sDateFirma & vbCrLf & "Capital social: " & InfoFirma.Get_InfoFirma("CapitalSocial")
        If InfoFirma.Get_InfoFirma("PunctDeLucru") <> "" Then
            sDateFirma = sDateFirma & vbCrLf & "Punct de lucru: " & InfoFirma.Get_InfoFirma("PunctDeLucru")
        End If
        ' The free-text line is appended even when empty, which then adds only a blank line.
        sDateFirma = sDateFirma & vbCrLf & InfoFirma.Get_InfoFirma("AlteInformatii")
        ' The supplier block takes the left 285 units of the header. With NoClip, extra lines can
        ' spill below the frame.
        rect = New RectangleF(ix, iy, 285, 90)
        e.Graphics.DrawString(sDateFirma, oFontN7, oTextBrush, rect, sf)
        '-----------------------------------------------------------------------------------------------/

        '/*** TITLU - CENTRU  ***********************************************************************
        sf.Alignment = StringAlignment.Center
        If bDemoVersion Then
            ' The title sits in a 160-wide slot at 295 to 455, between the supplier block (0 to
            ' 285) and the buyer block (465 to 750).
            rect = New RectangleF(ix + 295, iy + 8, 160, 20)
            e.Graphics.DrawString("AVIZ DE ÎNSOŢIRE A MĂRFII DEMO", oFontB10, oTextBrush, rect, sf)
        Else
            rect = New RectangleF(ix + 295, iy + 8, 160, 20)
            e.Graphics.DrawString("AVIZ DE ÎNSOŢIRE A MĂRFII", oFontB10, oTextBrush, rect, sf)
        End If
        '-----------------------------------------------------------------------------------------------/

        '/*** SERIA SI NUMARUL - CENTRU *************************************************************
        sf.Alignment = StringAlignment.Near
        ' The series box takes cells 0, 1 and 2. The date in cell 2 is formatted as day.month.year
        ' with two-digit day and month.
        rect = New RectangleF(ix + 295, iy + 43, 160, 35)
        e.Graphics.DrawRectangle(oLinePen, Rectangle.Truncate(rect))
        e.Graphics.DrawString("Seria: " & DataGridView10.SelectedCells.Item(0).Value.ToString() & vbCrLf & _
                              "Numãr: " & DataGridView10.SelectedCells.Item(1).Value.ToString() & vbCrLf & _
                              "Data (ziua, luna, anul): " & Format(DataGridView10.SelectedCells.Item(2).Value, "dd.MM.yyyy"), oFontN7, oTextBrush, rect, sf)
        '-----------------------------------------------------------------------------------------------/

        '/*** CUMPARATOR - DREAPTA *******************************************************************
        sf.Alignment = StringAlignment.Near
        ' The buyer block takes cells 3 to 9. Demo mode differs only by DEMO after the buyer's
        ' name.
        rect = New RectangleF(ix + 465, iy, 285, 80)
        If bDemoVersion Then
            e.Graphics.DrawString("Cumpărător: " & DataGridView10.SelectedCells.Item(3).Value.ToString() & " DEMO" & vbCrLf & _
                                  "Nr. Reg. Com.: " & DataGridView10.SelectedCells.Item(4).Value.ToString() & vbCrLf & _
                                  "C.I.F./C.N.P.: " & DataGridView10.SelectedCells.Item(5).Value.ToString() & vbCrLf & _
                                  "Sediul: " & DataGridView10.SelectedCells.Item(6).Value.ToString() & vbCrLf & _
                                  "Judeţul: " & DataGridView10.SelectedCells.Item(7).Value.ToString() & vbCrLf & _
                                  "IBAN: " & DataGridView10.SelectedCells.Item(8).Value.ToString() & vbCrLf & _
                                  "Banca: " & DataGridView10.SelectedCells.Item(9).Value.ToString(), _
                                  oFontN7, oTextBrush, rect, sf)
        Else
            e.Graphics.DrawString("Cumpărător: " & DataGridView10.SelectedCells.Item(3).Value.ToString() & vbCrLf & _
                                  "Nr. Reg. Com.: " & DataGridView10.SelectedCells.Item(4).Value.ToString() & vbCrLf & _
                                  "C.I.F./C.N.P.: " & DataGridView10.SelectedCells.Item(5).Value.ToString() & vbCrLf & _
                                  "Sediul: " & DataGridView10.SelectedCells.Item(6).Value.ToString() & vbCrLf & _
                                  "Judeţul: " & DataGridView10.SelectedCells.Item(7).Value.ToString() & vbCrLf & _
                                  "IBAN: " & DataGridView10.SelectedCells.Item(8).Value.ToString() & vbCrLf & _
                                  "Banca: " & DataGridView10.SelectedCells.Item(9).Value.ToString(), _
                                  oFontN7, oTextBrush, rect, sf)
        End If
        sf.Alignment = StringAlignment.Far
        ' The currency line is right-aligned at the bottom of the buyer area, on the last 9 units
        ' above the header frame's lower edge.
        rect = New RectangleF(ix + 465, iy + 78, 283, 9)
        e.Graphics.DrawString("Monedă: LEI", oFontN7, oTextBrush, rect, sf)

        ' The background image spans the item area from iy+90 to iy+220. It is centred
        ' horizontally, since 158 + 435 + 157 = 750. It is drawn before the table, so the lines
        ' and text print on top of it.
        e.Graphics.DrawImage(InfoFirma.GetImageFromDatabase("Fundal"), New RectangleF(ix + 158, iy + 90, 435, 130))

        'Observatii
        sObservatii = sObservatii + DataGridView10.SelectedCells.Item(18).Value.ToString()

        '/*** Tipareste Anulat *******************************************************************************
        If ixmeLia.frmMain.DataGridView10.SelectedCells.Item(24).Value = 1 Then
            sf.Alignment = StringAlignment.Center
            rect = New RectangleF(ix, iy + 100, 750, 60)
            Dim oFontAnulat As New Font("Arial", 72, FontStyle.Bold, GraphicsUnit.Point)
            Dim oAnulatBrush As New SolidBrush(Color.LightPink)

            e.Graphics.DrawString("ANULAT", oFontAnulat, oAnulatBrush, rect, sf)
            oFontAnulat.Dispose()
            oAnulatBrush.Dispose()
        End If

        ' The running totals cover every item of the note, not just the rows shown on this page.
        Dim nTotal_Net, nTotal_TVA_1, nTotal_Valoare As Double
        nTotal_Net = 0
        nTotal_TVA_1 = 0
        nTotal_Valoare = 0

        '/*** ANTET TABEL *************************************************************************************************
        sf.Alignment = StringAlignment.Center
        ' Offset of the footer from iy: 90 for the header, 25 and 10 for the two heading rows, up
        ' to 95 for the item box, so 125 + 95 = 220.
        Dim j As Int32 = 220
        ' The signature and stamp image starts 36 above the footer, at iy+184, overlapping the
        ' lower item box and the left footer cell.
        e.Graphics.DrawImage(InfoFirma.GetImageFromDatabase("SemnaturaStampila"), New RectangleF(ix, iy + j - 36, 140, 136))

        'Numar crt
        rect = New RectangleF(ix, iy + 90, 40, 25)
        e.Graphics.DrawRectangle(oLinePen, Rectangle.Truncate(rect))
        e.Graphics.DrawString("Nr. crt.", oFontN7, oTextBrush, rect, sf)
        'Denumire
        rect = New RectangleF(ix + 40, iy + 90, 362, 25)
        e.Graphics.DrawRectangle(oLinePen, Rectangle.Truncate(rect))
        e.Graphics.DrawString("Specificaţia" & vbCrLf & "(produse, ambalaje, etc.)", oFontN7, oTextBrush, rect, sf)

        'U.M.
        rect = New RectangleF(ix + 402, iy + 90, 40, 25)
        e.Graphics.DrawRectangle(oLinePen, Rectangle.Truncate(rect))
        e.Graphics.DrawString("U.M.", oFontN7, oTextBrush, rect, sf)
        'Cantitate
        rect = New RectangleF(ix + 442, iy + 90, 84, 25)
        e.Graphics.DrawRectangle(oLinePen, Rectangle.Truncate(rect))
        e.Graphics.DrawString("Cantitatea livrată", oFontN7, oTextBrush, rect, sf)
        'Pret
        rect = New RectangleF(ix + 526, iy + 90, 112, 25)
        e.Graphics.DrawRectangle(oLinePen, Rectangle.Truncate(rect))
        e.Graphics.DrawString("Preţ unitar" & vbCrLf & "(fără T.V.A.)", oFontN7, oTextBrush, rect, sf)
        'Valoare
        rect = New RectangleF(ix + 638, iy + 90, 112, 25)
        e.Graphics.DrawRectangle(oLinePen, Rectangle.Truncate(rect))
        e.Graphics.DrawString("Valoarea", oFontN7, oTextBrush, rect, sf)

        ' This second heading row numbers the columns. Column 5 is labelled 3x4, but its values
        ' come ready-made from the item data and are not computed here.
        rect = New RectangleF(ix, iy + 115, 40, 10)
        e.Graphics.DrawRectangle(oLinePen, Rectangle.Truncate(rect))
        e.Graphics.DrawString("0", oFontN6, oTextBrush, rect, sf)
        rect = New RectangleF(ix + 40, iy + 115, 362, 10)
        e.Graphics.DrawRectangle(oLinePen, Rectangle.Truncate(rect))
        e.Graphics.DrawString("1", oFontN6, oTextBrush, rect, sf)
        rect = New RectangleF(ix + 402, iy + 115, 40, 10)
        e.Graphics.DrawRectangle(oLinePen, Rectangle.Truncate(rect))
        e.Graphics.DrawString("2", oFontN6, oTextBrush, rect, sf)
        rect = New RectangleF(ix + 442, iy + 115, 84, 10)
        e.Graphics.DrawRectangle(oLinePen, Rectangle.Truncate(rect))
        e.Graphics.DrawString("3", oFontN6, oTextBrush, rect, sf)
        rect = New RectangleF(ix + 526, iy + 115, 112, 10)
        e.Graphics.DrawRectangle(oLinePen, Rectangle.Truncate(rect))
        e.Graphics.DrawString("4", oFontN6, oTextBrush, rect, sf)
        rect = New RectangleF(ix + 638, iy + 115, 112, 10)
        e.Graphics.DrawRectangle(oLinePen, Rectangle.Truncate(rect))
        e.Graphics.DrawString("5 (3x4)", oFontN6, oTextBrush, rect, sf)

        ' With remarks the item box is 70 high, so its bottom at 125 + 70 = 195 meets the 25-high
        ' remarks strip that ends at the footer's 220.
        Dim nInaltimeColoane As Int32
        If sObservatii <> "" Then
            nInaltimeColoane = 70
        Else
            nInaltimeColoane = 95
        End If
        ' Six column frames with the same offsets as the headings, all of the height chosen above.
        rect = New RectangleF(ix, iy + 125, 40, nInaltimeColoane)
        e.Graphics.DrawRectangle(oLinePen, Rectangle.Truncate(rect))
        rect = New RectangleF(ix + 40, iy + 125, 362, nInaltimeColoane)
        e.Graphics.DrawRectangle(oLinePen, Rectangle.Truncate(rect))
        rect = New RectangleF(ix + 402, iy + 125, 40, nInaltimeColoane)
        e.Graphics.DrawRectangle(oLinePen, Rectangle.Truncate(rect))
        rect = New RectangleF(ix + 442, iy + 125, 84, nInaltimeColoane)
        e.Graphics.DrawRectangle(oLinePen, Rectangle.Truncate(rect))
        rect = New RectangleF(ix + 526, iy + 125, 112, nInaltimeColoane)
        e.Graphics.DrawRectangle(oLinePen, Rectangle.Truncate(rect))
        rect = New RectangleF(ix + 638, iy + 125, 112, nInaltimeColoane)
        e.Graphics.DrawRectangle(oLinePen, Rectangle.Truncate(rect))

        Dim sGetDetailsAvize() As String
        Dim nIndex As Int32 = 0
        Dim NumarMaxinR As Int32

        ' Cell 27 identifies the note's items. Right after this call they are read from
        ' General.arr as five strings per item: name, unit, quantity, price and value.
        Get_PS_Aviz(DataGridView10.SelectedCells.Item(27).Value.ToString()) 'sIDAvizGenerat
        sGetDetailsAvize = General.arr.ToArray(GetType(String))

        ' Do Until tests before the body, so an empty item list draws no rows. The count assumes
        ' five strings per item; a partial last group is not checked.
        NumarMaxinR = sGetDetailsAvize.Length / 5

        ' Every row is still drawn, so the total covers the whole note, but only the rows of this
        ' page show: the item box is the clip and earlier pages' rows are shifted up out of it.
        Dim nRanduriPePagina As Integer = Math.Max(1, Int(nInaltimeColoane / nTextRand))
        ' The saved state lets Restore undo both the clip and the shift before the footer is
        ' drawn.
        Dim stareGrafica = e.Graphics.Save()
        ' The clip covers only whole rows, for example 3 × 24 = 72 of the 95-high box. A fourth
        ' row is therefore hidden until the next page.
        e.Graphics.SetClip(New RectangleF(ix, iy + 125, 750, nRanduriPePagina * nTextRand))
        ' The shift is page index × rows per page × row height. On the second page (index 1) with
        ' 3 rows of 24 it is 72, so row 4 moves from iy+197 up to iy+125.
        e.Graphics.TranslateTransform(0, -nPaginaCurenta * nRanduriPePagina * nTextRand)
        Do Until K > NumarMaxinR
            'Numar Crt
            sf.Dispose()
            sf = New StringFormat(StringFormatFlags.NoClip)
            sf.Alignment = StringAlignment.Center
            ' Row K starts at iy + 125 + (K - 1) * nTextRand, before the page shift. With the
            ' default height of 24, row 3 starts at iy + 173 and row 4 goes on page 2.
            rect = New RectangleF(ix, iy + 125 + (K - 1) * nTextRand, 40, nTextRand)
            e.Graphics.DrawString(K.ToString(), oFontN7, oTextBrush, rect, sf)
            'Denumire
            sf.Dispose()
            sf = New StringFormat(StringFormatFlags.NoClip)
            sf.Alignment = StringAlignment.Near
            rect = New RectangleF(ix + 40, iy + 125 + (K - 1) * nTextRand, 362, nTextRand)
            ' nIndex advances once per field, five per row, so row K reads strings 5(K−1) to
            ' 5(K−1)+4.
            e.Graphics.DrawString(sGetDetailsAvize(nIndex), oFontN7, oTextBrush, rect, sf)
            nIndex = nIndex + 1
            'U.M.
            sf.Dispose()
            sf = New StringFormat(StringFormatFlags.NoClip)
            sf.Alignment = StringAlignment.Center
            rect = New RectangleF(ix + 402, iy + 125 + (K - 1) * nTextRand, 40, nTextRand)
            e.Graphics.DrawString(sGetDetailsAvize(nIndex), oFontN7, oTextBrush, rect, sf)
            nIndex = nIndex + 1
            'Cantitate
            rect = New RectangleF(ix + 442, iy + 125 + (K - 1) * nTextRand, 84, nTextRand)
            e.Graphics.DrawString(sGetDetailsAvize(nIndex), oFontN7, oTextBrush, rect, sf)
            'Pret
            nIndex = nIndex + 1
            rect = New RectangleF(ix + 526, iy + 125 + (K - 1) * nTextRand, 112, nTextRand)
            ' Price and value are parsed with CDbl under the current culture and reformatted with
            ' the pattern in sZecimale.
            e.Graphics.DrawString(CDbl(sGetDetailsAvize(nIndex)).ToString(sZecimale), oFontN7, oTextBrush, rect, sf)
            'Valoare
            nIndex = nIndex + 1
            rect = New RectangleF(ix + 638, iy + 125 + (K - 1) * nTextRand, 112, nTextRand)
            e.Graphics.DrawString(CDbl(sGetDetailsAvize(nIndex)).ToString(sZecimale), oFontN7, oTextBrush, rect, sf)
            ' The value string is added through implicit conversion to Double. Rows hidden by the
            ' clip are still counted, so every page gets the full total.
            nTotal_Net = nTotal_Net + sGetDetailsAvize(nIndex)

            nIndex = nIndex + 1

            'Linie
            If SettingsAviz.GetSetting("bLinieDespartitoare") <> "" Then
                If SettingsAviz.GetSetting("bLinieDespartitoare") Then
                    e.Graphics.DrawLine(oLinePen, ix, iy + 125 + (K - 1) * nTextRand, ix + 750, iy + 125 + (K - 1) * nTextRand)
                End If
            End If
            K = K + 1

        Loop
        ' With the clip and shift removed, the footer is drawn in the same place on every page.
        e.Graphics.Restore(stareGrafica)

        'Total de plata
        nTotal_Valoare = nTotal_Net + nTotal_TVA_1

        '/*** Observatii *******************************************************************************
        sf.Alignment = StringAlignment.Near
        If sObservatii <> "" Then
            ' The remarks strip lies directly above the footer, from iy+195 to iy+220, in the
            ' space the shorter item box leaves.
            rect = New RectangleF(ix, iy + j - 25, 750, 25)
            e.Graphics.DrawRectangle(oLinePen, Rectangle.Truncate(rect))
            e.Graphics.DrawString(sObservatii, oFontN7, oTextBrush, rect, sf)
        End If

        '/*** SEMNATURA SI STAMPILA **********************************************************************************************************
        rect = New RectangleF(ix, iy + j, 140, 100)
        e.Graphics.DrawRectangle(oLinePen, Rectangle.Truncate(rect))
        e.Graphics.DrawString("Semnătura şi ştampila furnizorului", oFontN7, oTextBrush, rect, sf)

        ' Details of the person who prepared the note, from cells 19 to 23, fill the lower 40
        ' units of the signature cell.
        rect = New RectangleF(ix, iy + j + 60, 100, 40)
        e.Graphics.DrawString("Întocmit de:" & vbCrLf & _
           DataGridView10.SelectedCells.Item(19).Value.ToString() & vbCrLf & _
           DataGridView10.SelectedCells.Item(20).Value.ToString() & _
           " seria " & DataGridView10.SelectedCells.Item(21).Value.ToString() & _
           " nr. " & DataGridView10.SelectedCells.Item(22).Value.ToString() & _
           " CNP: " & DataGridView10.SelectedCells.Item(23).Value.ToString(), _
           oFontN6, oTextBrush, rect, sf)

        rect = New RectangleF(ix + 140, iy + j, 274, 100)
        e.Graphics.DrawRectangle(oLinePen, Rectangle.Truncate(rect))
        ' Shipping details from cells 10 to 16 print unless the setting is explicitly false. An
        ' empty setting counts as true, and the frame is drawn either way.
        If SettingsAviz.GetSetting("bTiparesteInfoExpeditie") = "" OrElse CBool(SettingsAviz.GetSetting("bTiparesteInfoExpeditie")) Then
            e.Graphics.DrawString("Date privind expediţia" & vbCrLf & _
                                  "Numele delegatului " & DataGridView10.SelectedCells.Item(10).Value.ToString() & vbCrLf & _
                                  "B.I./C.I. seria " & DataGridView10.SelectedCells.Item(11).Value.ToString() & _
                                  " nr. " & DataGridView10.SelectedCells.Item(12).Value.ToString() & vbCrLf & _
                                  "eliberat(ă) de " & DataGridView10.SelectedCells.Item(13).Value.ToString() & vbCrLf & _
                                  "Mijlocul de transport " & DataGridView10.SelectedCells.Item(14).Value.ToString() & " nr. " & DataGridView10.SelectedCells.Item(15).Value.ToString() & vbCrLf & _
                                  "Expedierea s-a făcut în prezenţa noastră la" & vbCrLf & _
                                  "data de " & Format(DataGridView10.SelectedCells.Item(16).Value, "dd.MM.yyyy HH:mm"), _
                                  oFontN7, oTextBrush, rect, sf)
        End If

        rect = New RectangleF(ix + 414, iy + j, 224, 100)
        e.Graphics.DrawRectangle(oLinePen, Rectangle.Truncate(rect))
        e.Graphics.DrawString("Semnătura de primire", oFontN7, oTextBrush, rect, sf)
        '---------------------------------------------------------------------------------------------------------------------------------------/

        sf.Alignment = StringAlignment.Center
        rect = New RectangleF(ix + 638, iy + j, 112, 100)
        e.Graphics.DrawRectangle(oLinePen, Rectangle.Truncate(rect))
        e.Graphics.DrawString("Total de plată", oFontN7, oTextBrush, rect, sf)
        ' The total is formatted with a thousands separator and two decimals, so 1234.5 prints as
        ' 1,234.50 when the culture uses a comma separator and a point.
        rect = New RectangleF(ix + 638, iy + j + 20, 112, 48)
        e.Graphics.DrawString(nTotal_Valoare.ToString("#,##0.00"), oFontB8, oTextBrush, rect, sf)
        sf.Alignment = StringAlignment.Near
        '---------------------------------------------------------------------------------------------------------------------------------------/


        sf.Alignment = StringAlignment.Far
        ' The tag line is right-aligned just below the footer, at iy+320.
        rect = New RectangleF(ix + 580, iy + j + 100, 170, 10)
        e.Graphics.DrawString("Tipărit cu pelvoDor PRO", oFontN6, oTextBrush, rect, sf)

        ' Releases the GDI objects created for this page.
        oTextBrush.Dispose()
        oLinePen.Dispose()
        sf.Dispose()
        oFontB10.Dispose()
        oFontB8.Dispose()
        oFontN7.Dispose()
        oFontN6.Dispose()

        ' Another page follows while rows are left for it.
        nPaginaCurenta += 1
        ' The counter is advanced after drawing so that the next PrintPage call draws the next
        ' slice of rows. The status shows the pages produced so far.
        ToolStripStatusLabel2.Text = "Număr de pagini: " & nPaginaCurenta
        ' For example, with 10 items and 3 rows per page the test is 10 > 3, 10 > 6, 10 > 9 and
        ' then 10 > 12, giving 4 pages. With no items, 0 > 3 is false, so one page prints.
        e.HasMorePages = NumarMaxinR > nPaginaCurenta * nRanduriPePagina
    End Sub

End Class
