' A form that shows PrintDocument1 in a preview control and lets the user zoom it, send it to a
' printer, open help or close the form. Each zoom menu item sets the preview scale and writes the
' matching text into the third status label. The print button fills PrintDialog1 from a stored
' copy count and prints through a separate controller, then gives the document back to the
' preview. Both the preview and the printer run the same document, and BeginPrint resets
' nPaginaCurenta, so each run starts on its first page.
Imports system.IO
Imports System.Data.SqlClient
Imports System.Windows
Imports System.Drawing.Drawing2D
Imports System.Drawing.Printing
Imports Microsoft.Office.Interop
Imports ZedGraph

Partial Public Class frmFacturaTipA5
    Inherits System.Windows.Forms.Form

    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
    ''' <summary>
    ''' One document drives both the on-screen preview and real printing.
    ''' </summary>
    Friend WithEvents PrintDocument1 As System.Drawing.Printing.PrintDocument
    Friend WithEvents PrintDialog1 As System.Windows.Forms.PrintDialog
    Friend WithEvents ToolStripStatusLabel2 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents ToolStripStatusLabel1 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel3 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents PrintPreviewControl1 As System.Windows.Forms.PrintPreviewControl

    ' The page PrintPage is drawing, from 0; product rows that do not fit in the box go on the next.
    Private nPaginaCurenta As Integer

    ''' <summary>
    ''' Closing releases the form's resources through the base class Dispose.
    ''' </summary>
    Private Sub frmFacturaTipA5_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        MyBase.Dispose()
    End Sub

    ''' <summary>
    ''' The starting zoom of 1.0 matches the "100%" label text. The integer 1 given to DocumentName
    ''' is converted to the string "1".
    ''' </summary>
    Private Sub frmFacturaTipA5_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        PrintPreviewControl1.Zoom = 1.0#
        ToolStripStatusLabel3.Text = "Zoom: 100%"
        ToolStripStatusLabel1.Text = "Pagina curentă: 1"
        PrintDocument1.DocumentName = 1
    End Sub

    Private Sub PrintDocument1_BeginPrint(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintEventArgs) Handles PrintDocument1.BeginPrint
        ' The preview and the printer each draw the document from its first page.
        nPaginaCurenta = 0
    End Sub

    ''' <summary>
    ''' Each label gets 205/640 of the form width. For a form 960 wide that is 307.5, which becomes
    ''' 308 when stored in the integer Width.
    ''' </summary>
    Private Sub frmFacturaTipA5_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        ToolStripStatusLabel1.Width = Me.Width * 205 / 640
        ToolStripStatusLabel2.Width = Me.Width * 205 / 640
        ToolStripStatusLabel3.Width = Me.Width * 205 / 640
    End Sub

    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        ' The copy count comes from the private settings file. An empty value means 2 copies. Val
        ' reads only the leading number, so "3 copii" gives 3 and text with no number gives 0.
        Dim GetAppSetting As New AppSettings(AppSettings.Config.PrivateFile)
        If GetAppSetting.GetSetting("nNumarImplicitCopiiDocumente") = "" Then
            PrintDialog1.PrinterSettings.Copies = 2
        Else
            PrintDialog1.PrinterSettings.Copies = Val(GetAppSetting.GetSetting("nNumarImplicitCopiiDocumente"))
        End If

        ' The dialog offers only whole-document printing to a real printer, with copies not
        ' collated.
        PrintDialog1.PrinterSettings.Collate = False
        PrintDialog1.AllowPrintToFile = False
        PrintDialog1.AllowSelection = False
        PrintDialog1.AllowSomePages = False
        PrintDialog1.Document = PrintDocument1
        If PrintDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
            ' The choices made in the dialog are copied back to the document so that Print uses
            ' them.
            PrintDocument1.PrinterSettings = PrintDialog1.PrinterSettings
            ' Mono's preview control leaves its own controller on the document, so printing goes
            ' through a standard one and the document is handed back to the preview afterwards.
            PrintDocument1.PrintController = New ControlerTiparire()
            PrintDocument1.Print()
            PrintPreviewControl1.Document = PrintDocument1
        End If
    End Sub

    ''' <summary>
    ''' AutoZoom scales the page to fit the control, so the label shows "Auto" instead of a
    ''' percentage.
    ''' </summary>
    Private Sub LătimeaPaginiiToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LătimeaPaginiiToolStripMenuItem.Click
        PrintPreviewControl1.AutoZoom = True
        ToolStripStatusLabel3.Text = "Zoom: Auto"
    End Sub

    ''' <summary>
    ''' Each zoom preset sets the scale factor and the status text together, so the two always
    ''' agree.
    ''' </summary>
    Private Sub ToolStripMenuItem6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem6.Click
        PrintPreviewControl1.Zoom = 4.0#
        ToolStripStatusLabel3.Text = "Zoom: 400%"
    End Sub

    Private Sub ToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem2.Click
        PrintPreviewControl1.Zoom = 2.0#
        ToolStripStatusLabel3.Text = "Zoom: 200%"
    End Sub

    Private Sub ToolStripMenuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem3.Click
        PrintPreviewControl1.Zoom = 1.0#
        ToolStripStatusLabel3.Text = "Zoom: 100%"
    End Sub

    Private Sub ToolStripMenuItem4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem4.Click
        PrintPreviewControl1.Zoom = 0.5#
        ToolStripStatusLabel3.Text = "Zoom: 50%"
    End Sub

    Private Sub ToolStripMenuItem5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem5.Click
        PrintPreviewControl1.Zoom = 0.25
        ToolStripStatusLabel3.Text = "Zoom: 25%"
    End Sub


    Private Sub ToolStripButton6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton6.Click
        ' Opens the help file that HelpProvider1 points to, with this form as its owner.
        Help.ShowHelp(Me, HelpProvider1.HelpNamespace)
    End Sub

    Private Sub ToolStripButton7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton7.Click
        ' Closing goes through the FormClosing handler above, which disposes the form.
        Me.Close()
    End Sub

End Class
