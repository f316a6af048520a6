' Form that previews a document in a PrintPreviewControl and sends it to a printer chosen in a
' PrintDialog. Menu items set the preview zoom and status labels report it, while Resize keeps the
' three status labels in proportion to the form. Printing and the preview share PrintDocument1 and
' its page counter, which BeginPrint rewinds before each rendering. After a print, the document is
' reattached to the preview.
Partial Public Class frmFacturaTipA7
    Inherits System.Windows.Forms.Form

    Friend WithEvents PrintDocument1 As System.Drawing.Printing.PrintDocument
    Friend WithEvents ToolStripStatusLabel1 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel3 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents PrintPreviewControl1 As System.Windows.Forms.PrintPreviewControl
    Friend WithEvents ToolStripStatusLabel2 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents PrintDialog1 As System.Windows.Forms.PrintDialog
    Friend WithEvents ToolStripMenuItem6 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripDropDownButton1 As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip

    ' The page PrintPage is drawing, from 0; product rows that do not fit in the box go on the next.
    Private nPaginaCurenta As Integer

    Private Sub frmFacturaTipA7_FormClosing( _
    ByVal sender As Object, _
    ByVal e As System.Windows.Forms.FormClosingEventArgs) _
    Handles Me.FormClosing

        MyBase.Dispose()
    End Sub

    'Incarcarea formularului
    Private Sub frmFacturaTipA7_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Initial zoom settings
        PrintPreviewControl1.Zoom = 1.0
        ToolStripStatusLabel3.Text = "Zoom: 100%"
        ToolStripStatusLabel1.Text = "Pagina curentă: 1"

        ' The number is assigned to the string property DocumentName, so the name becomes "1".
        PrintDocument1.DocumentName = 1
    End Sub

    'Inceputul tiparirii
    Private Sub PrintDocument1_BeginPrint(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintEventArgs) Handles PrintDocument1.BeginPrint
        ' The preview and the printer each draw the document from its first page.
        nPaginaCurenta = 0
    End Sub
    'Schimbarea marimii formularului
    Private Sub frmFacturaTipA7_Resize(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Resize
        ' Each label gets 205/640 of the form width, so 615/640 in all. A 640-pixel form gives 205
        ' each; at 960 the result is 307.5, which rounds to 308 when stored in the Integer Width.
        ToolStripStatusLabel1.Width = Me.Width * 205 / 640
        ToolStripStatusLabel2.Width = Me.Width * 205 / 640
        ToolStripStatusLabel3.Width = Me.Width * 205 / 640
    End Sub
    'Butonul de imprimare
    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        ' The default copy count is read from the private settings file, and an empty value falls
        ' back to two copies.
        Dim XMLSetting As New AppSettings(AppSettings.Config.PrivateFile)

        If XMLSetting.GetSetting("nNumarImplicitCopiiDocumente") = "" Then
            PrintDialog1.PrinterSettings.Copies = 2
        Else
            ' Val takes the leading number of the stored text, so "3" gives three copies.
            PrintDialog1.PrinterSettings.Copies = Val(XMLSetting.GetSetting("nNumarImplicitCopiiDocumente"))
        End If

        ' Copies print uncollated, and the print-to-file, selection and page-range choices are
        ' hidden, so the dialog always prints the whole document.
        PrintDialog1.PrinterSettings.Collate = False
        PrintDialog1.AllowPrintToFile = False
        PrintDialog1.AllowSelection = False
        PrintDialog1.AllowSomePages = False
        PrintDialog1.Document = PrintDocument1
        If (PrintDialog1.ShowDialog() = Windows.Forms.DialogResult.OK) Then
            ' The printer, copies and other choices made in the dialog are copied onto the
            ' document before printing.
            PrintDocument1.PrinterSettings = PrintDialog1.PrinterSettings
            ' Mono's preview control leaves its own controller on the document, so printing goes
            ' through a standard one and the document is handed back to the preview afterwards.
            PrintDocument1.PrintController = New ControlerTiparire()
            ' Print raises BeginPrint again, so the page counter restarts at 0 for the printed
            ' output as it did for the preview.
            PrintDocument1.Print()
            PrintPreviewControl1.Document = PrintDocument1
        End If
    End Sub
    'Latimea paginii
    Private Sub LătimeaPaginiiToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LătimeaPaginiiToolStripMenuItem.Click
        ' AutoZoom scales the page to fit the control, so the label can show no fixed percentage.
        PrintPreviewControl1.AutoZoom = True
        ToolStripStatusLabel3.Text = "Zoom: Auto"
    End Sub
    'Marim 400%
    Private Sub ToolStripMenuItem6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem6.Click
        ' Setting a fixed Zoom switches AutoZoom off, so each zoom item overrides the fit-to-page
        ' choice.
        PrintPreviewControl1.Zoom = 4.0
        ToolStripStatusLabel3.Text = "Zoom: 400%"
    End Sub
    'Marim 200%
    Private Sub ToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem2.Click
        PrintPreviewControl1.Zoom = 2.0
        ToolStripStatusLabel3.Text = "Zoom: 200%"
    End Sub
    'Marim 100%
    Private Sub ToolStripMenuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem3.Click
        PrintPreviewControl1.Zoom = 1.0
        ToolStripStatusLabel3.Text = "Zoom: 100%"
    End Sub
    'Marim 50%
    Private Sub ToolStripMenuItem4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem4.Click
        PrintPreviewControl1.Zoom = 0.5
        ToolStripStatusLabel3.Text = "Zoom: 50%"
    End Sub
    'Marim 25%
    Private Sub ToolStripMenuItem5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem5.Click
        PrintPreviewControl1.Zoom = 0.25
        ToolStripStatusLabel3.Text = "Zoom: 25%"
    End Sub
    'Butonul Ajutor
    Private Sub ToolStripButton6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton6.Click
        ' The help file is the one set as the HelpProvider's namespace, opened with this form as
        ' its parent.
        Help.ShowHelp(Me, HelpProvider1.HelpNamespace)
    End Sub
    'Butonul inchidere
    Private Sub ToolStripButton7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton7.Click
        ' Close raises FormClosing, whose handler disposes the form.
        Me.Close()
    End Sub
End Class
