' Shows a document in a print preview with selectable zoom levels and prints it through a print
' dialog. The default copy count comes from a private settings file. BeginPrint resets the shared
' page counter, so each run (preview or printer) starts from the first page. The form disposes
' itself when it closes. The zoom handlers and the resize handler keep the three status labels in
' step with the view.
Partial Public Class frmFacturaTip
    Inherits System.Windows.Forms.Form

    Friend WithEvents ToolStripStatusLabel2 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel3 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents PrintPreviewControl1 As System.Windows.Forms.PrintPreviewControl
    Friend WithEvents PrintDocument1 As System.Drawing.Printing.PrintDocument
    Friend WithEvents ToolStripStatusLabel1 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripDropDownButton1 As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents LătimeaPaginiiToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PrintDialog1 As System.Windows.Forms.PrintDialog
    Friend WithEvents PrintPreviewDialog1 As System.Windows.Forms.PrintPreviewDialog
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
    ''' <summary>
    ''' Page being drawn, from 0; PrintPage shows on it that page's share of the item rows.
    ''' </summary>
    Private nPaginaCurenta As Integer

    ''' <summary>
    ''' Disposing while closing frees the preview and print components along with the form, so this
    ''' instance cannot be shown again afterwards.
    ''' </summary>
    Private Sub frmFacturaTip_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        Me.Dispose()

    End Sub


    Private Sub frmFacturaTip_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' The preview opens at actual size, and the zoom label is set to match because nothing
        ' else updates it until a zoom item is chosen.
        Me.PrintPreviewControl1.Zoom = 1
        Me.ToolStripStatusLabel3.Text = "Zoom: 100%"
        'Display current page
        ToolStripStatusLabel1.Text = "Pagina curentă: 1"
        'Set document name
        PrintDocument1.DocumentName = 1

    End Sub
    
    Private Sub PrintDocument1_BeginPrint(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintEventArgs) Handles PrintDocument1.BeginPrint
        ' The preview and the printer each run the document from its first page.
        nPaginaCurenta = 0
    End Sub

    Private Sub frmFacturaTip_Resize(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Resize
        'resize toolstrip items
        ToolStripStatusLabel1.Width = Me.Width * 205 / 640
        ToolStripStatusLabel2.Width = Me.Width * 205 / 640
        ToolStripStatusLabel3.Width = Me.Width * 205 / 640
    End Sub

    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        ' Reads the default copy count from the private settings file. If the setting is absent or
        ' empty, two copies are used.
        Dim set1 As New ixmeLia.AppSettings(ixmeLia.AppSettings.Config.PrivateFile)
        If set1.GetSetting("nNumarImplicitCopiiDocumente") = "" Then
            PrintDialog1.PrinterSettings.Copies = 2
        Else
            ' Val reads the leading number of the setting, so "3" gives 3 copies.
            PrintDialog1.PrinterSettings.Copies = CShort(Val(set1.GetSetting("nNumarImplicitCopiiDocumente")))
        End If
        ' Page ranges, selection and print-to-file are turned off, leaving only the printer choice
        ' and the copy count in the dialog.
        PrintDialog1.PrinterSettings.Collate = False
        PrintDialog1.AllowPrintToFile = False
        PrintDialog1.AllowSelection = False
        PrintDialog1.AllowSomePages = False

        PrintDialog1.Document = Me.PrintDocument1
        If PrintDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            ' Copies the printer and copy count chosen in the dialog onto the document that Print
            ' uses.
            PrintDocument1.PrinterSettings = PrintDialog1.PrinterSettings
            ' Mono's preview control leaves its own controller on the document, so printing goes
            ' through a standard one and the document is handed back to the preview afterwards.
            PrintDocument1.PrintController = New ControlerTiparire()
            PrintDocument1.Print()
            ' Reassigning the document lets the preview render from it again, and BeginPrint
            ' restarts the page counter for that run.
            PrintPreviewControl1.Document = PrintDocument1
        End If
    End Sub


    Private Sub LătimeaPaginiiToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LătimeaPaginiiToolStripMenuItem.Click
        ' AutoZoom scales the page to fit the control, so the label shows "Auto" rather than a
        ' percentage.
        PrintPreviewControl1.AutoZoom = True
        Me.ToolStripStatusLabel3.Text = "Zoom: Auto"
    End Sub

    Private Sub ToolStripMenuItem6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem6.Click
        ' Zoom is a scale factor where 1 means 100%, so 4 shows the page at 400%. Each zoom item
        ' also sets the label text to match.
        PrintPreviewControl1.Zoom = 4
        Me.ToolStripStatusLabel3.Text = "Zoom: 400%"
    End Sub

    Private Sub ToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem2.Click
        PrintPreviewControl1.Zoom = 2
        Me.ToolStripStatusLabel3.Text = "Zoom: 200%"
    End Sub

    Private Sub ToolStripMenuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem3.Click
        PrintPreviewControl1.Zoom = 1
        Me.ToolStripStatusLabel3.Text = "Zoom: 100%"
    End Sub

    Private Sub ToolStripMenuItem4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem4.Click
        PrintPreviewControl1.Zoom = 0.5
        Me.ToolStripStatusLabel3.Text = "Zoom: 50%"
    End Sub

    Private Sub ToolStripMenuItem5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem5.Click
        PrintPreviewControl1.Zoom = 0.25
        Me.ToolStripStatusLabel3.Text = "Zoom: 25%"
    End Sub

    Private Sub ToolStripButton6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton6.Click
        ' Opens the help file named by the HelpProvider's namespace.
        Help.ShowHelp(Me, HelpProvider1.HelpNamespace)
    End Sub

    Private Sub ToolStripButton7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton7.Click
        ' Closing raises FormClosing, which disposes the form.
        Me.Close()
    End Sub

End Class
