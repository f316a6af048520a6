' Renders and prints a one-page cash-denomination slip from the row currently selected in the main
' form's grid. PrintPage draws the slip twice on the same page, the original at the top and a copy
' 500 units lower. The preview control and the print button both drive PrintDocument1, so each
' preview refresh and each printout calls PrintPage again and rereads frmMain.DataGridView1 at
' that moment. PrintPage reads selected cells by index from 0 to 27, so the selection must hold at
' least 28 cells, in the order those indices expect. The zoom menu items set the preview scale and
' mirror it in the third status label.
Imports System.Drawing.Printing

Public Class frmMonetarTip

    Private Sub frmMonetarTip_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        Me.Dispose()
    End Sub

    Private Sub frmMonetarTip_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' A Zoom of 1 shows the page at actual size, which matches the "100%" label set on the
        ' next line.
        PrintPreviewControl1.Zoom = 1
        ToolStripStatusLabel3.Text = "Zoom: 100%"
        ToolStripStatusLabel1.Text = "Pagina curentă: 1"
        ' The integer 1 is converted to the string "1", which becomes the document's name, for
        ' example in the print queue.
        PrintDocument1.DocumentName = 1
    End Sub

    Private Sub frmMonetarTip_Resize(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Resize
        ' Each of the three status labels gets 205/640 of the form width, so together they fill
        ' 615/640 (about 96%) of it. For example, an 800-wide form gives 800*205/640 = 256.25,
        ' stored as 256.
        ToolStripStatusLabel1.Width = Me.Width * 205 / 640
        ToolStripStatusLabel2.Width = Me.Width * 205 / 640
        ToolStripStatusLabel3.Width = Me.Width * 205 / 640
    End Sub

    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        ' The default number of copies is read from the private settings file each time the button
        ' is pressed, so a changed setting takes effect without reopening the form.
        Dim appSettings As AppSettings = New AppSettings(AppSettings.Config.PrivateFile)

        ' An empty setting falls back to 2 copies. Otherwise Val parses the leading number, so "3"
        ' gives 3 and text with no leading digits gives 0.
        If appSettings.GetSetting("nNumarImplicitCopiiDocumente") = "" Then
            PrintDialog1.PrinterSettings.Copies = 2
        Else
            PrintDialog1.PrinterSettings.Copies = Val(appSettings.GetSetting("nNumarImplicitCopiiDocumente"))
        End If

        PrintDialog1.PrinterSettings.Collate = False

        ' With file output, selection and page ranges all disabled, the dialog offers only
        ' whole-document printing to a real printer, which suits a slip that is always one page.
        PrintDialog1.AllowPrintToFile = False
        PrintDialog1.AllowSelection = False
        PrintDialog1.AllowSomePages = False
        PrintDialog1.Document = Me.PrintDocument1

        If PrintDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            ' The printer, copy count and collation chosen in the dialog are copied back onto the
            ' document before Print uses them.
            PrintDocument1.PrinterSettings = PrintDialog1.PrinterSettings
            ' Mono's preview control leaves its own controller on the document, so printing goes
            ' through a standard one and the document is handed back to the preview afterwards.
            PrintDocument1.PrintController = New ControlerTiparire()
            PrintDocument1.Print()
            PrintPreviewControl1.Document = PrintDocument1
        End If

    End Sub

    Private Sub LătimeaPaginiiToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LătimeaPaginiiToolStripMenuItem.Click
        ' AutoZoom scales the page to fit the preview control. Setting an explicit Zoom in the
        ' other menu items switches AutoZoom back off.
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
        ' Zoom is a Double factor, so 1/2 is 0.5, which the label shows as 50%.
        PrintPreviewControl1.Zoom = 1 / 2
        ToolStripStatusLabel3.Text = "Zoom: 50%"
    End Sub

    Private Sub ToolStripMenuItem5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem5.Click
        PrintPreviewControl1.Zoom = 1 / 4
        ToolStripStatusLabel3.Text = "Zoom: 25%"
    End Sub

    Private Sub ToolStripButton6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton6.Click
        ' Opens the help source configured on HelpProvider1 with this form as the owner window.
        Help.ShowHelp(Me, HelpProvider1.HelpNamespace)
    End Sub

    Private Sub ToolStripButton7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton7.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Draws the whole slip on one page. Coordinates use the print Graphics' default unit of
    ''' hundredths of an inch, so the 35 origin is a 0.35-inch margin and each 750x450 box is 7.5 by
    ''' 4.5 inches.
    ''' </summary>
    Private Sub PrintDocument1_PrintPage(ByVal sender As System.Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument1.PrintPage
        Dim nCoordX As Single = 35
        Dim nCoordY As Single = 35
 
        Dim sTmp As String = ""
        Dim nNrPage As Integer = 1

        ' Uses the main form's grid directly. Its SelectedCells supply every value on the slip,
        ' and all reads are by position.
        Dim objData As DataGridView = frmMain.DataGridView1

        Dim appSettings As AppSettings = New AppSettings(AppSettings.Config.PrivateFile)

        Dim font As Font = New Font("Arial", 18, FontStyle.Bold, GraphicsUnit.Point)
        Dim font1 As Font = New Font("Arial", 11, FontStyle.Bold, GraphicsUnit.Point)
        Dim font2 As Font = New Font("Arial", 9, FontStyle.Regular, GraphicsUnit.Point)
        Dim font3 As Font = New Font("Arial", 8, FontStyle.Regular, GraphicsUnit.Point)

        ' The page count is fixed at 1 because the handler always ends with HasMorePages = False.
        ToolStripStatusLabel2.Text = "Număr de pagini: 1"

        Dim brush As SolidBrush
        ' The text colour setting is an integer ARGB value converted implicitly from the stored
        ' string. For example, -16777216 is opaque black. An empty setting means black.
        If appSettings.GetSetting("nCuloareTextFactura") = "" Then
            brush = New SolidBrush(Color.Black)
        Else
            brush = New SolidBrush(Color.FromArgb(appSettings.GetSetting("nCuloareTextFactura")))
        End If

        Dim prLiniiTabel As Pen = Nothing
        ' The table-line pen follows the same rule as the text brush: the stored ARGB integer is
        ' used, or black when the setting is empty.
        If appSettings.GetSetting("nCuloareLiniiFactura") = "" Then
            prLiniiTabel = New Pen(Color.Black)
        Else
            prLiniiTabel = New Pen(Color.FromArgb(appSettings.GetSetting("nCuloareLiniiFactura")))
        End If

        Dim rect As New RectangleF(nCoordX, nCoordY, 750, 220)
        Dim strformat As New StringFormat(StringFormatFlags.NoClip)
        Dim str As String = ""

        strformat.Alignment = StringAlignment.Near

        ' The outer border spans 750x450 from the origin. Every other element of this copy is
        ' placed by offsets from nCoordX and nCoordY, which is what lets the second copy reuse the
        ' same offsets after only nCoordY changes.
        rect = New RectangleF(nCoordX, nCoordY, 750, 450)
        e.Graphics.DrawRectangle(prLiniiTabel, Rectangle.Truncate(rect))

        ' Only non-empty company fields are appended, each on its own line. If the name is empty,
        ' str starts empty and the first appended field begins with a newline, which leaves a
        ' blank first line.
        If InfoFirma.Get_InfoFirma("Denumire") <> "" Then
            ' In demo mode the name comes from the stored company info with " DEMO" appended.
            ' Otherwise General.sDenumireFirma is printed instead of the stored name.
            If General.bDemoVersion Then
                str = "Furnizor: " & InfoFirma.Get_InfoFirma("Denumire") & " DEMO"
            Else
                str = "Furnizor: " & General.sDenumireFirma
            End If
        End If
        If InfoFirma.Get_InfoFirma("NrRegCom") <> "" Then
            str = str & vbNewLine & "Nr. Reg. Com.: " & InfoFirma.Get_InfoFirma("NrRegCom")
        End If
        If InfoFirma.Get_InfoFirma("CIF_CNP") <> "" Then
            str = str & vbNewLine & "C.I.F. / C.N.P.: " & InfoFirma.Get_InfoFirma("CIF_CNP")
        End If
        If InfoFirma.Get_InfoFirma("Sediul") <> "" Then
            str = str & vbNewLine & "Sediul: " & InfoFirma.Get_InfoFirma("Sediul")
        End If
        If InfoFirma.Get_InfoFirma("Judetul") <> "" Then
            str = str & vbNewLine & "Judeţul: " & InfoFirma.Get_InfoFirma("Judetul")
        End If
        If InfoFirma.Get_InfoFirma("CapitalSocial") <> "" Then
            str = str & vbNewLine & "Capital social: " & InfoFirma.Get_InfoFirma("CapitalSocial")
        End If
        If InfoFirma.Get_InfoFirma("PunctDeLucru") <> "" Then
            str = str & vbNewLine & "Punct de lucru: " & InfoFirma.Get_InfoFirma("PunctDeLucru")
        End If
        If InfoFirma.Get_InfoFirma("AlteInformatii") <> "" Then
            str = str & vbNewLine & InfoFirma.Get_InfoFirma("AlteInformatii")
        End If

        ' The supplier block is confined to a 270x170 area at the top-left, ending where the title
        ' and info box begin at X+270.
        rect = New RectangleF(nCoordX, nCoordY, 270, 170)
        e.Graphics.DrawString(str, font2, brush, rect, strformat)

        strformat.Alignment = StringAlignment.Center

        ' The demo title box starts 10 to the left and is 20 wider than the normal one, so both
        ' stay centred on X+375 (260+230/2 = 270+210/2 = 375).
        If General.bDemoVersion Then
            rect = New RectangleF(nCoordX + 260, nCoordY + 20, 230, 40)
            e.Graphics.DrawString("MONETAR DEMO", font, brush, rect, strformat)
        Else
            rect = New RectangleF(nCoordX + 270, nCoordY + 20, 210, 40)
            e.Graphics.DrawString("MONETAR", font, brush, rect, strformat)
        End If

        strformat.Alignment = StringAlignment.Near

        ' The 210x75 box holds five lines: the number from cell 1, the series from cell 0, the
        ' date from cell 2 formatted as day.month.year, the shop from cell 3 and the till from
        ' cell 4.
        rect = New RectangleF(nCoordX + 270, nCoordY + 60, 210, 75)
        e.Graphics.DrawRectangle(prLiniiTabel, Rectangle.Truncate(rect))
        e.Graphics.DrawString("Nr.: " & objData.SelectedCells(1).Value.ToString & vbNewLine & "Serie: " & objData.SelectedCells(0).Value.ToString & vbNewLine & _
                             "Data: " & Format(objData.SelectedCells(2).Value, "dd.MM.yyyy") & _
                             vbNewLine & "Magazin: " & objData.SelectedCells(3).Value.ToString & vbNewLine & "Casa: " & objData.SelectedCells(4).Value.ToString, font2, brush, rect, strformat)

        ' The 48-point light pink "DEMO" is drawn after the info box, starting at X+225, Y+100, so
        ' it overlays the header area of the copy.
        If General.bDemoVersion Then
            rect = New RectangleF(nCoordX + 225, nCoordY + 100, 750, 60)
            Dim fontDemo As Font = New Font("Arial", 48, FontStyle.Bold, GraphicsUnit.Point)
            Dim brushDemo As SolidBrush = New SolidBrush(Color.LightPink)
            e.Graphics.DrawString("DEMO", fontDemo, brushDemo, rect, strformat)
            fontDemo.Dispose()
            brushDemo.Dispose()
        End If

        '+---Corpul documentului ---+
        rect = New RectangleF(nCoordX + 270, nCoordY + 150, 100, 350)
        ' There are 11 denomination labels, one per line, starting at X+270. They share font2 and
        ' the top edge Y+150 with the two value columns, so line k of each column lines up with
        ' line k here.
        e.Graphics.DrawString("buc. X 500 LEI" & vbNewLine & "buc. X 200 LEI" & vbNewLine & "buc. X 100 LEI" & vbNewLine & "buc. X 50 LEI" & vbNewLine & _
                               "buc. X 10 LEI" & vbNewLine & "buc. X 5 LEI" & vbNewLine & "buc. X 1 LEU" & vbNewLine & _
                               "buc. X 50 bani" & vbNewLine & "buc. X 10 bani" & vbNewLine & "buc. X 5 bani" & vbNewLine & "buc. X 1 ban", font2, brush, rect, strformat)

        ' Far alignment right-justifies the odd-indexed cells in a 260-wide box ending at X+270.
        ' This puts each count flush against its "buc. X" label.
        strformat.Alignment = StringAlignment.Far

        rect = New RectangleF(nCoordX + 10, nCoordY + 150, 260, 350)
        ' Row k (0 to 10) prints cell 5+2k in this left column and cell 6+2k in the right column.
        ' For example, the 500 LEI row uses cells 5 and 6, and the 1 ban row uses cells 25 and 26.
        e.Graphics.DrawString(objData.SelectedCells(5).Value.ToString & vbNewLine & objData.SelectedCells(7).Value.ToString & _
                               vbNewLine & objData.SelectedCells(9).Value.ToString & vbNewLine & objData.SelectedCells(11).Value.ToString & vbNewLine & objData.SelectedCells(13).Value.ToString & vbNewLine & _
                               objData.SelectedCells(15).Value.ToString & vbNewLine & objData.SelectedCells(17).Value.ToString & vbNewLine & objData.SelectedCells(19).Value.ToString & vbNewLine & _
                               objData.SelectedCells(21).Value.ToString & vbNewLine & objData.SelectedCells(23).Value.ToString & vbNewLine & objData.SelectedCells(25).Value.ToString, font2, brush, rect, strformat)

        strformat.Alignment = StringAlignment.Near

        ' The even-indexed cells are left-aligned from X+370, which is just past the 100-wide
        ' label column (X+270 to X+370).
        rect = New RectangleF(nCoordX + 370, nCoordY + 150, 260, 350)
        e.Graphics.DrawString(objData.SelectedCells(6).Value.ToString & vbNewLine & objData.SelectedCells(8).Value.ToString & _
                               vbNewLine & objData.SelectedCells(10).Value.ToString & vbNewLine & objData.SelectedCells(12).Value.ToString & vbNewLine & objData.SelectedCells(14).Value.ToString & vbNewLine & _
                               objData.SelectedCells(16).Value.ToString & vbNewLine & objData.SelectedCells(18).Value.ToString & vbNewLine & objData.SelectedCells(20).Value.ToString & vbNewLine & _
                               objData.SelectedCells(22).Value.ToString & vbNewLine & objData.SelectedCells(24).Value.ToString & vbNewLine & objData.SelectedCells(26).Value.ToString, font2, brush, rect, strformat)

        rect = New RectangleF(nCoordX + 300, nCoordY + 320, 450, 20)
        ' Cell 27 is printed as the total in the bold 11-point font, starting at X+300 on the line
        ' at Y+320.
        e.Graphics.DrawString("TOTAL: " & objData.SelectedCells(27).Value.ToString & " LEI", font1, brush, rect, strformat)
        ' The stamp image occupies X+610 to X+750 and Y+314 to Y+450, so it ends exactly at the
        ' bottom-right corner of the outer box.
        e.Graphics.DrawImage(InfoFirma.GetImageFromDatabase("SemnaturaStampila"), New RectangleF(nCoordX + 610, nCoordY + 314, 140, 136))
        rect = New RectangleF(nCoordX + 560, nCoordY + 350, 190, 20)
        e.Graphics.DrawString("Semnătura,", font2, brush, rect, strformat)
        ' The logo fills X+530 to X+740, Y+10 to Y+90, at the top-right of the box beside the
        ' title.
        e.Graphics.DrawImage(InfoFirma.GetImageFromDatabase("Sigla"), New RectangleF(nCoordX + 530, nCoordY + 10, 210, 80))

        '++++++++++++++++++++++++++++ COPIE ++++++++++++++++++++++++++++++++++++++
        strformat.Dispose()
        ' A fresh StringFormat restarts the copy with NoClip and Near alignment, so nothing
        ' carries over from the alignment changes made in the first copy.
        strformat = New StringFormat(StringFormatFlags.NoClip)
        str = ""
        strformat.Alignment = StringAlignment.Near
        ' Shifting nCoordY by 500 places the copy's box at Y 535 to 985. This leaves a 50-unit gap
        ' below the first box, which ends at 485.
        nCoordY += 500

        rect = New RectangleF(nCoordX, nCoordY, 750, 450)
        e.Graphics.DrawRectangle(prLiniiTabel, Rectangle.Truncate(rect))

        If InfoFirma.Get_InfoFirma("Denumire") <> "" Then
            If General.bDemoVersion Then
                ' This block repeats the supplier text of the original word for word, so any
                ' change to the first copy must be made here too, or the two halves will differ.
                str = "Furnizor: " & InfoFirma.Get_InfoFirma("Denumire") & " DEMO"
            Else
                str = "Furnizor: " & General.sDenumireFirma
            End If
        End If
        If InfoFirma.Get_InfoFirma("NrRegCom") <> "" Then
            str = str & vbNewLine & "Nr. Reg. Com.: " & InfoFirma.Get_InfoFirma("NrRegCom")
        End If
        If InfoFirma.Get_InfoFirma("CIF_CNP") <> "" Then
            str = str & vbNewLine & "C.I.F. / C.N.P.: " & InfoFirma.Get_InfoFirma("CIF_CNP")
        End If
        If InfoFirma.Get_InfoFirma("Sediul") <> "" Then
            str = str & vbNewLine & "Sediul: " & InfoFirma.Get_InfoFirma("Sediul")
        End If
        If InfoFirma.Get_InfoFirma("Judetul") <> "" Then
            str = str & vbNewLine & "Judeţul: " & InfoFirma.Get_InfoFirma("Judetul")
        End If
        If InfoFirma.Get_InfoFirma("CapitalSocial") <> "" Then
            str = str & vbNewLine & "Capital social: " & InfoFirma.Get_InfoFirma("CapitalSocial")
        End If
        If InfoFirma.Get_InfoFirma("PunctDeLucru") <> "" Then
            str = str & vbNewLine & "Punct de lucru: " & InfoFirma.Get_InfoFirma("PunctDeLucru")
        End If
        If InfoFirma.Get_InfoFirma("AlteInformatii") <> "" Then
            str = str & vbNewLine & InfoFirma.Get_InfoFirma("AlteInformatii")
        End If

        rect = New RectangleF(nCoordX, nCoordY, 270, 170)
        e.Graphics.DrawString(str, font2, brush, rect, strformat)

        strformat.Alignment = StringAlignment.Center

        If General.bDemoVersion Then
            rect = New RectangleF(nCoordX + 260, nCoordY + 20, 230, 40)
            e.Graphics.DrawString("MONETAR DEMO", font, brush, rect, strformat)
        Else
            rect = New RectangleF(nCoordX + 270, nCoordY + 20, 210, 40)
            e.Graphics.DrawString("MONETAR", font, brush, rect, strformat)
        End If

        strformat.Alignment = StringAlignment.Near

        rect = New RectangleF(nCoordX + 270, nCoordY + 60, 210, 75)
        e.Graphics.DrawRectangle(prLiniiTabel, Rectangle.Truncate(rect))
        ' Same cell indices as the original's info box, so both halves always show the same
        ' document row.
        e.Graphics.DrawString("Nr.: " & objData.SelectedCells(1).Value.ToString & vbNewLine & "Serie: " & objData.SelectedCells(0).Value.ToString & vbNewLine & _
                             "Data: " & Format(objData.SelectedCells(2).Value, "dd.MM.yyyy") & _
                             vbNewLine & "Magazin: " & objData.SelectedCells(3).Value.ToString & vbNewLine & "Casa: " & objData.SelectedCells(4).Value.ToString, font2, brush, rect, strformat)
        If General.bDemoVersion Then
            rect = New RectangleF(nCoordX + 225, nCoordY + 100, 750, 60)
            Dim fontDemo As Font = New Font("Arial", 48, FontStyle.Bold, GraphicsUnit.Point)
            Dim brushDemo As SolidBrush = New SolidBrush(Color.LightPink)
            e.Graphics.DrawString("DEMO", fontDemo, brushDemo, rect, strformat)
            fontDemo.Dispose()
            brushDemo.Dispose()
        End If

        '+---Corpul documentului ---+
        rect = New RectangleF(nCoordX + 270, nCoordY + 150, 100, 350)
        e.Graphics.DrawString("buc. X 500 LEI" & vbNewLine & "buc. X 200 LEI" & vbNewLine & "buc. X 100 LEI" & vbNewLine & "buc. X 50 LEI" & vbNewLine & _
                               "buc. X 10 LEI" & vbNewLine & "buc. X 5 LEI" & vbNewLine & "buc. X 1 LEU" & vbNewLine & _
                               "buc. X 50 bani" & vbNewLine & "buc. X 10 bani" & vbNewLine & "buc. X 5 bani" & vbNewLine & "buc. X 1 ban", font2, brush, rect, strformat)

        strformat.Alignment = StringAlignment.Far

        rect = New RectangleF(nCoordX + 10, nCoordY + 150, 260, 350)
        ' Same odd-index count column as the original, offset only by the new nCoordY.
        e.Graphics.DrawString(objData.SelectedCells(5).Value.ToString & vbNewLine & objData.SelectedCells(7).Value.ToString & _
                               vbNewLine & objData.SelectedCells(9).Value.ToString & vbNewLine & objData.SelectedCells(11).Value.ToString & vbNewLine & objData.SelectedCells(13).Value.ToString & vbNewLine & _
                               objData.SelectedCells(15).Value.ToString & vbNewLine & objData.SelectedCells(17).Value.ToString & vbNewLine & objData.SelectedCells(19).Value.ToString & vbNewLine & _
                               objData.SelectedCells(21).Value.ToString & vbNewLine & objData.SelectedCells(23).Value.ToString & vbNewLine & objData.SelectedCells(25).Value.ToString, font2, brush, rect, strformat)

        strformat.Alignment = StringAlignment.Near

        rect = New RectangleF(nCoordX + 370, nCoordY + 150, 260, 350)
        ' Same even-index column as the original, from cell 6 to cell 26.
        e.Graphics.DrawString(objData.SelectedCells(6).Value.ToString & vbNewLine & objData.SelectedCells(8).Value.ToString & _
                               vbNewLine & objData.SelectedCells(10).Value.ToString & vbNewLine & objData.SelectedCells(12).Value.ToString & vbNewLine & objData.SelectedCells(14).Value.ToString & vbNewLine & _
                               objData.SelectedCells(16).Value.ToString & vbNewLine & objData.SelectedCells(18).Value.ToString & vbNewLine & objData.SelectedCells(20).Value.ToString & vbNewLine & _
                               objData.SelectedCells(22).Value.ToString & vbNewLine & objData.SelectedCells(24).Value.ToString & vbNewLine & objData.SelectedCells(26).Value.ToString, font2, brush, rect, strformat)

        rect = New RectangleF(nCoordX + 300, nCoordY + 320, 450, 20)
        ' The copy's total reads cell 27 again, matching the original's.
        e.Graphics.DrawString("TOTAL: " & objData.SelectedCells(27).Value.ToString & " LEI", font1, brush, rect, strformat)
        e.Graphics.DrawImage(InfoFirma.GetImageFromDatabase("SemnaturaStampila"), New RectangleF(nCoordX + 610, nCoordY + 314, 140, 136))
        rect = New RectangleF(nCoordX + 560, nCoordY + 350, 190, 20)
        e.Graphics.DrawString("Semnătura,", font2, brush, rect, strformat)
        e.Graphics.DrawImage(InfoFirma.GetImageFromDatabase("Sigla"), New RectangleF(nCoordX + 530, nCoordY + 10, 210, 80))

        ' The configured brush and pen, the fonts and the string format are disposed here.
        brush.Dispose()
        ' The pen and brush are created fresh on every PrintPage call, so they are released on
        ' every call, whether for preview or for print.
        prLiniiTabel.Dispose()
        font.Dispose()
        font1.Dispose()
        font2.Dispose()
        font3.Dispose()
        strformat.Dispose()

        ' Ending with no further pages keeps the original and its copy on one sheet, which is what
        ' the fixed page count shown in the status bar assumes.
        e.HasMorePages = False
    End Sub

End Class
