''' <summary>
''' Shows a print preview of a cash receipt disposition and sends it to a printer, drawing a single
''' page from values in the open frmDispozitieDeIncasare form and the row selected in
''' frmMain.DataGridView13. The PrintPage handler draws the page, both for the preview control and
''' for real printing through the print button. Colours and the default copy count come from the
''' private AppSettings file on each print or redraw. Closing this form also closes the source form,
''' because the page reads that form's controls and must not outlive it.
''' </summary>
Public Class frmDispozitieDeIncasareTip

    Private Sub frmDispozitieDeIncasareTip_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' The source form is closed first so both forms go away together, and this form is then
        ' disposed so it is rebuilt fresh next time.
        frmDispozitieDeIncasare.Close()

        Me.Dispose()
    End Sub

    Private Sub frmDispozitieDeIncasareTip_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The preview opens at actual size, and the status labels are set to match that zoom and
        ' the single page.
        PrintPreviewControl1.Zoom = 1
        ToolStripStatusLabel3.Text = ("Zoom: 100%")
        ToolStripStatusLabel1.Text = ("Pagina curentă: 1")
        ' With loose typing the integer is turned into the text "1" for the job name.
        PrintDocument1.DocumentName = 1
    End Sub

    Private Sub frmDispozitieDeIncasareTip_Resize(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Resize
        ' Each of the three status labels gets 205/640 of the form width, so a 640-wide form gives
        ' 205 each and an 800-wide form gives 256.25, rounded to 256.
        ToolStripStatusLabel1.Width = (Me.Width * 205) / 640
        ToolStripStatusLabel2.Width = (Me.Width * 205) / 640
        ToolStripStatusLabel3.Width = (Me.Width * 205) / 640
    End Sub

    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click

        Dim objSettings As AppSettings
        objSettings = New AppSettings(AppSettings.Config.PrivateFile)

        ' An empty setting falls back to two copies; otherwise Val takes the leading number of the
        ' stored text, so "3" gives 3 copies.
        If (objSettings.GetSetting("nNumarImplicitCopiiDocumente") = "") Then
            PrintDialog1.PrinterSettings.Copies = 2
        Else
            PrintDialog1.PrinterSettings.Copies = Val(objSettings.GetSetting("nNumarImplicitCopiiDocumente"))
        End If


        ' The dialog is limited to whole-document printing, with no page ranges, selection or
        ' print-to-file.
        PrintDialog1.PrinterSettings.Collate = False
        PrintDialog1.AllowPrintToFile = False
        PrintDialog1.AllowSelection = False
        PrintDialog1.AllowSomePages = False
        PrintDialog1.Document = PrintDocument1

        If PrintDialog1.ShowDialog() = DialogResult.OK Then
            ' The chosen printer and copy count are copied back onto the document because the
            ' dialog only edited its own settings object.
            PrintDocument1.PrinterSettings = PrintDialog1.PrinterSettings
            ' Mono's preview control leaves its own controller on the document, so printing goes
            ' through a standard one and the document is handed back to the preview afterwards.
            PrintDocument1.PrintController = New ControlerTiparire()
            PrintDocument1.Print()
            PrintPreviewControl1.Document = PrintDocument1
        End If
    End Sub

    Private Sub LătimeaPaginiiToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LătimeaPaginiiToolStripMenuItem.Click
        ' Auto zoom fits the page to the control, so the label cannot show a percentage.
        PrintPreviewControl1.AutoZoom = True
        ToolStripStatusLabel3.Text = ("Zoom: Auto")
    End Sub

    Private Sub ToolStripMenuItem6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem6.Click
        ' Each fixed zoom item sets a scale factor where 1 is 100 percent, and updates the status
        ' label text to the same percent.
        PrintPreviewControl1.Zoom = 4
        ToolStripStatusLabel3.Text = ("Zoom: 400%")
    End Sub

    Private Sub ToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem2.Click
        PrintPreviewControl1.Zoom = 2
        ToolStripStatusLabel3.Text = ("Zoom: 200%")
    End Sub

    Private Sub ToolStripMenuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem3.Click
        PrintPreviewControl1.Zoom = 1
        ToolStripStatusLabel3.Text = ("Zoom: 100%")
    End Sub

    Private Sub ToolStripMenuItem4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem4.Click
        PrintPreviewControl1.Zoom = 0.5
        ToolStripStatusLabel3.Text = ("Zoom: 50%")
    End Sub

    Private Sub ToolStripMenuItem5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem5.Click
        PrintPreviewControl1.Zoom = 0.25
        ToolStripStatusLabel3.Text = ("Zoom: 25%")
    End Sub

    Private Sub ToolStripButton6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton6.Click
        ' Opens the help file named by the form's HelpProvider.
        Help.ShowHelp(Me, HelpProvider1.HelpNamespace)
    End Sub

    Private Sub ToolStripButton7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton7.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Lays out one page in hundredths of an inch from a 35-unit margin and always ends the job
    ''' after it. Settings are reread on each call, so a changed colour shows on the next redraw or
    ''' print.
    ''' </summary>
    Private Sub PrintDocument1_PrintPage(ByVal sender As System.Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument1.PrintPage
        Dim LeftMargin As Single = 35
        Dim TopMargin As Single = 35
        Dim pageContent As String = ""
        Dim pageNumber As Integer = 1

        Dim objSettings As AppSettings
        objSettings = New AppSettings(AppSettings.Config.PrivateFile)

        Dim newFont As New Font("Arial", 18, FontStyle.Bold, GraphicsUnit.Point)
        Dim newFont2 As New Font("Arial", 14, FontStyle.Bold, GraphicsUnit.Point)
        Dim newFont3p5 As New Font("Arial", 9, FontStyle.Regular, GraphicsUnit.Point)
        Dim newFont3Minus As New Font("Arial", 8, FontStyle.Regular, GraphicsUnit.Point)

        ToolStripStatusLabel2.Text = "Număr de pagini: 1"

        ' Culoarea textului  - black
        Dim myBrush3 As System.Drawing.SolidBrush
        ' A stored colour is the integer ARGB value as text; empty means black. The line colour
        ' below follows the same rule.
        If (objSettings.GetSetting("nCuloareTextFactura") = "") Then
            myBrush3 = New SolidBrush(Drawing.Color.Black)
        Else
            myBrush3 = New SolidBrush(Drawing.Color.FromArgb(objSettings.GetSetting("nCuloareTextFactura")))
        End If

        ' Culoarea conturului paginii  - black
        Dim myPen As Pen
        If (objSettings.GetSetting("nCuloareLiniiFactura") = "") Then
            myPen = New Pen(Drawing.Color.Black)
        Else
            myPen = New Pen(Drawing.Color.FromArgb(objSettings.GetSetting("nCuloareLiniiFactura")))
        End If

        '********************************************************************************************

        Dim r As New RectangleF(LeftMargin, TopMargin, 750, 220)
        Dim sf As New StringFormat(StringFormatFlags.NoClip)
        Dim s As String = ""

        sf.Alignment = StringAlignment.Near
        ' The outer frame is 750 wide and 400 tall starting 20 below the top margin, so its bottom
        ' edge is at 455.
        r = New RectangleF(LeftMargin, TopMargin + 20, 750, 400)
        e.Graphics.DrawRectangle(myPen, Rectangle.Truncate(r))

        ' The unit line stays empty when no company name is stored, and gains a DEMO suffix in the
        ' demo build.
        If Not (InfoFirma.Get_InfoFirma("Denumire") = "") Then
            If (General.bDemoVersion = True) Then
                s = "Unitatea: " & InfoFirma.Get_InfoFirma("Denumire") & " DEMO"
            Else
                s = "Unitatea: " & InfoFirma.Get_InfoFirma("Denumire")
            End If
        End If

        r = New RectangleF(LeftMargin, TopMargin, 270, 170)
        e.Graphics.DrawString(s, newFont3p5, myBrush3, r, sf)

        sf.Alignment = StringAlignment.Center
        If (General.bDemoVersion = True) Then
            ' Title
            r = New RectangleF(LeftMargin, TopMargin + 30, 750, 40)
            e.Graphics.DrawString("DISPOZIȚIE DE ÎNCASARE CĂTRE CASIERIE DEMO", newFont2, myBrush3, r, sf)
        Else
            ' Title
            r = New RectangleF(LeftMargin, TopMargin + 30, 750, 40)
            e.Graphics.DrawString("DISPOZIȚIE DE ÎNCASARE CĂTRE CASIERIE", newFont2, myBrush3, r, sf)
        End If


        ' Nr
        r = New RectangleF(LeftMargin, TopMargin + 60, 750, 45)
        ' The date is taken from the third selected cell of the main grid, so the grid must have
        ' at least three cells selected when the page is drawn.
        e.Graphics.DrawString("Nr.: ................. din " & Format(frmMain.DataGridView13.SelectedCells(2).Value, "dd.MM.yyyy"), newFont3p5, myBrush3, r, sf)

        sf.Alignment = StringAlignment.Near
        r = New RectangleF(LeftMargin, TopMargin + 85, 750, 100)
        ' Name, role, amount in figures, amount in words and purpose are read straight from the
        ' source form's controls, one per line.
        e.Graphics.DrawString("Numele și prenumele: " & frmDispozitieDeIncasare.ComboBox1.Text & vbCrLf & "Funcția (calitatea): " & frmDispozitieDeIncasare.TextBox3.Text & vbCrLf & "Suma (în cifre): " & frmDispozitieDeIncasare.Label7.Text & " LEI" & vbCrLf & "Suma (în litere): " & frmDispozitieDeIncasare.Label2.Text & vbCrLf & "Scopul încasării: " & frmDispozitieDeIncasare.Label8.Text & vbCrLf, newFont3p5, myBrush3, r, sf)

        r = New RectangleF(LeftMargin + 45, TopMargin + 170, 90, 20)
        e.Graphics.DrawString("Semnături", newFont3p5, myBrush3, r, sf)

        sf.Alignment = StringAlignment.Center

        '*****************************************************************************************************************************************
        ' Conducătorul unității
        r = New RectangleF(LeftMargin + 45, TopMargin + 190, 220, 76)
        e.Graphics.DrawRectangle(myPen, Rectangle.Truncate(r))

        e.Graphics.DrawString("Conducătorul unității", newFont3p5, myBrush3, r, sf)

        r = New RectangleF(LeftMargin + 45, TopMargin + 190, 220, 25)
        e.Graphics.DrawRectangle(myPen, Rectangle.Truncate(r))

        '*******************************************************************************
        ' Viza de control preventiv
        r = New RectangleF(LeftMargin + 265, TopMargin + 190, 220, 76)
        e.Graphics.DrawRectangle(myPen, Rectangle.Truncate(r))

        e.Graphics.DrawString("Viza de control financiar preventiv", newFont3p5, myBrush3, r, sf)

        r = New RectangleF(LeftMargin + 265, TopMargin + 190, 220, 25)
        e.Graphics.DrawRectangle(myPen, Rectangle.Truncate(r))

        '*******************************************************************************
        ' Compartiment financiar-contabil
        r = New RectangleF(LeftMargin + 485, TopMargin + 190, 220, 76)
        e.Graphics.DrawRectangle(myPen, Rectangle.Truncate(r))

        e.Graphics.DrawString("Compartiment financiar-contabil", newFont3p5, myBrush3, r, sf)

        r = New RectangleF(LeftMargin + 485, TopMargin + 190, 220, 25)
        e.Graphics.DrawRectangle(myPen, Rectangle.Truncate(r))

        '*****************************************************************************************************************************************

        sf.Alignment = StringAlignment.Near

        ' The cashier block sits in the lower right, below the signature boxes, repeating the
        ' amount and the grid date.
        r = New RectangleF(LeftMargin + 530, TopMargin + 286, 220, 100)
        e.Graphics.DrawString("CASIER," & vbCrLf & frmDispozitieDeIncasare.ComboBox1.Text & " (" & frmDispozitieDeIncasare.TextBox1.Text & " " & frmDispozitieDeIncasare.TextBox2.Text & ")" & vbCrLf & vbCrLf & "Încasat suma de: " & frmDispozitieDeIncasare.Label7.Text & " LEI" & vbCrLf & "Data: " & Format(frmMain.DataGridView13.SelectedCells(2).Value, "dd.MM.yyyy") & vbCrLf & vbCrLf & "Semnătura,", newFont3p5, myBrush3, r, sf)
        '******************************************************************************************************
        sf.Alignment = StringAlignment.Far

        ' Footer
        r = New RectangleF(LeftMargin, TopMargin + 420, 750, 10)
        e.Graphics.DrawString("Tipărit cu pelvoDor PRO", newFont3Minus, myBrush3, r, sf)

        ' Every brush, pen, font and format made for this page is released here, since a new set
        ' is built on each call.
        myBrush3.Dispose()
        myPen.Dispose()
        newFont.Dispose()
        newFont2.Dispose()
        newFont3p5.Dispose()
        newFont3Minus.Dispose()
        sf.Dispose()
        e.HasMorePages = False
    End Sub

End Class
