Imports System.Drawing.Printing

''' <summary>
''' Previzualizarea si tiparirea imaginii puse in clipboard de fereastra care o deschide
''' (copia scanata a actului de identitate sau a permisului de conducere din frmAngajatiAdd).
''' </summary>
Public Class frmStatTip

    ''' <summary>
    ''' Holds the image taken from the clipboard at load. It is Nothing when the clipboard has no
    ''' bitmap, and the page then prints blank.
    ''' </summary>
    Dim imgTip As Image

    Private Sub frmStatTip_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Me.Dispose()
    End Sub

    Private Sub frmStatTip_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Looks up the clipboard format named by Bitmap's full type name. GetData returns Nothing
        ' when no data in that format is present.
        imgTip = Clipboard.GetData(GetType(Bitmap).FullName)
        PrintPreviewControl1.Zoom = 1
        ToolStripStatusLabel3.Text = "Zoom: 100%"
        ToolStripStatusLabel1.Text = "Pagina curentă: 1"
        ToolStripStatusLabel2.Text = "Număr de pagini: 1"
        PrintDocument1.DocumentName = 1
    End Sub

    Private Sub frmStatTip_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        ' Each label gets 205/640 of the form width. At 640 pixels that is 205 each, 615 in all,
        ' and at 800 it is 256.25, rounded to 256.
        ToolStripStatusLabel1.Width = Me.Width * 205 / 640
        ToolStripStatusLabel2.Width = Me.Width * 205 / 640
        ToolStripStatusLabel3.Width = Me.Width * 205 / 640
    End Sub

    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        ' Print to file, selection and page ranges are turned off, since the document always has a
        ' single page.
        PrintDialog1.AllowPrintToFile = False
        PrintDialog1.AllowSelection = False
        PrintDialog1.AllowSomePages = False
        PrintDialog1.Document = PrintDocument1

        If PrintDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            Me.PrintDocument1.PrinterSettings = PrintDialog1.PrinterSettings
            ' Mono's preview control leaves its own controller on the document, so printing goes
            ' through the program's standard one and the document is handed back to the preview.
            Me.PrintDocument1.PrintController = New ControlerTiparire
            Me.PrintDocument1.Print()
            Me.PrintPreviewControl1.Document = Me.PrintDocument1
        End If
    End Sub

    Private Sub LătimeaPaginiiToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LătimeaPaginiiToolStripMenuItem.Click
        ' AutoZoom makes the preview pick a zoom that fits the page in the control.
        PrintPreviewControl1.AutoZoom = True
        ToolStripStatusLabel3.Text = "Zoom: Auto"
    End Sub

    Private Sub ToolStripMenuItem6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem6.Click
        ' Each zoom item sets a fixed factor, where 1 means 100%, and assigning Zoom turns
        ' AutoZoom off again.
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
        ' The help file comes from HelpProvider1's HelpNamespace.
        Help.ShowHelp(Me, HelpProvider1.HelpNamespace)
    End Sub

    Private Sub ToolStripButton7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton7.Click
        Me.Close()
    End Sub

    Private Sub PrintDocument1_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument1.PrintPage
        ' Coordinates use the print Graphics' default unit, hundredths of an inch. A margin of 35
        ' is 0.35 in, and a 600-pixel-wide image is drawn 6 in wide.
        Dim MarginX As Single = 35
        Dim MarginY As Single = 35

        'imaginea se tipareste in coltul paginii, la marimea ei
        If imgTip IsNot Nothing Then
            e.Graphics.DrawImage(imgTip, MarginX, MarginY, imgTip.Width, imgTip.Height)
        End If
        ' There is always one page, and any part of the image past the page edge is clipped rather
        ' than continued.
        e.HasMorePages = False
    End Sub

End Class
