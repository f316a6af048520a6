' Shows a one-page cash payment order in a print preview and prints it. The PrintPage handler
' builds the page from values it reads live from the open frmDispozitieDePlata form and from the
' selection in frmMain.DataGridView13, so that form must stay open while the preview renders or
' prints. Closing this form closes it too. The zoom items and status bar only change how the
' preview is shown. The print button copies the dialog settings onto PrintDocument1, prints, then
' returns the document to the preview.
Imports System.Drawing
Imports System.Drawing.Printing

Public Class frmDispozitieDePlataTip

    ''' <summary>
    ''' Closing the preview also closes the form the page data comes from. Dispose frees this form's
    ''' controls and print components at once.
    ''' </summary>
    Private Sub frmDispozitieDePlataTip_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        frmDispozitieDePlata.Close()
        Me.Dispose()
    End Sub

    Private Sub frmDispozitieDePlataTip_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Zoom 1 is actual size. Each zoom handler updates the status labels by hand, so this text
        ' must match the value set here.
        Me.PrintPreviewControl1.Zoom = 1
        Me.ToolStripStatusLabel3.Text = "Zoom: 100%"
        Me.ToolStripStatusLabel1.Text = "Pagina curentă: 1"
        Me.PrintDocument1.DocumentName = 1
    End Sub

    Private Sub frmDispozitieDePlataTip_Resize(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Resize
        ' Each label gets 205/640 of the form width, so together they take about 96% of it. For an
        ' 800-wide form, 800 * 205 / 640 = 256.25, which becomes 256 on conversion to Integer.
        ToolStripStatusLabel1.Width = Me.Width * 205 / 640
        ToolStripStatusLabel2.Width = Me.Width * 205 / 640
        ToolStripStatusLabel3.Width = Me.Width * 205 / 640
    End Sub

    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click

        Dim AppData As New AppSettings(AppSettings.Config.PrivateFile)
        ' An empty setting means two copies by default. Otherwise Val reads the leading number of
        ' the stored text, so "3" gives 3 copies.
        If AppData.GetSetting("nNumarImplicitCopiiDocumente") = "" Then
            Me.PrintDialog1.PrinterSettings.Copies = 2
        Else
            Me.PrintDialog1.PrinterSettings.Copies = Val(AppData.GetSetting("nNumarImplicitCopiiDocumente"))
        End If
        ' Only whole-page printing is offered: collation, print-to-file, selection and page ranges
        ' are all switched off in the dialog.
        Me.PrintDialog1.PrinterSettings.Collate = False
        Me.PrintDialog1.AllowPrintToFile = False
        Me.PrintDialog1.AllowSelection = False
        Me.PrintDialog1.AllowSomePages = False
        Me.PrintDialog1.Document = Me.PrintDocument1

        If Me.PrintDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
            With Me.PrintDocument1
                ' The dialog's choices, including the copy count preset above or changed by the
                ' user, are carried onto the document before printing.
                .PrinterSettings = Me.PrintDialog1.PrinterSettings
                ' Mono's preview control leaves its own controller on the document, so printing goes
                ' through a standard one and the document is handed back to the preview afterwards.
                .PrintController = New ControlerTiparire()
                .Print()
            End With
            Me.PrintPreviewControl1.Document = Me.PrintDocument1
        End If

    End Sub
    Private Sub LătimeaPaginiiToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LătimeaPaginiiToolStripMenuItem.Click
        ' AutoZoom fits the page into the control. Picking a fixed zoom below turns it off again,
        ' because setting Zoom on a PrintPreviewControl clears AutoZoom.
        Me.PrintPreviewControl1.AutoZoom = True
        Me.ToolStripStatusLabel3.Text = "Zoom: Auto"
    End Sub

    Private Sub ToolStripMenuItem6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem6.Click
        ' Each fixed zoom item sets the scale factor (4 = 400%) and writes the matching percentage
        ' into the status bar.
        Me.PrintPreviewControl1.Zoom = 4
        Me.ToolStripStatusLabel3.Text = "Zoom: 400%"
    End Sub

    Private Sub ToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem2.Click
        Me.PrintPreviewControl1.Zoom = 2
        Me.ToolStripStatusLabel3.Text = "Zoom: 200%"
    End Sub

    Private Sub ToolStripMenuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem3.Click
        Me.PrintPreviewControl1.Zoom = 1
        Me.ToolStripStatusLabel3.Text = "Zoom: 100%"
    End Sub

    Private Sub ToolStripMenuItem4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem4.Click
        Me.PrintPreviewControl1.Zoom = 0.5
        Me.ToolStripStatusLabel3.Text = "Zoom: 50%"
    End Sub

    Private Sub ToolStripMenuItem5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem5.Click
        Me.PrintPreviewControl1.Zoom = 0.25
        Me.ToolStripStatusLabel3.Text = "Zoom: 25%"
    End Sub

    Private Sub ToolStripButton6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton6.Click
        ' Opens the help named by the HelpProvider's namespace, with this form as owner.
        Help.ShowHelp(Me, HelpProvider1.HelpNamespace)
    End Sub

    Private Sub ToolStripButton7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton7.Click
        ' Closing runs FormClosing, which also closes the data form.
        Me.Close()
    End Sub

    ''' <summary>
    ''' Draws the single page from the offsets i and j (35, 35); every box and text block is placed
    ''' relative to them. The handler runs for each preview render and each print, and it reads the
    ''' current form values every time.
    ''' </summary>
    Private Sub PrintDocument1_PrintPage(ByVal sender As System.Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument1.PrintPage

        Dim i As Single = 35
        Dim j As Single = 35
        Dim sString As String = ""
        Dim PageNo As Integer = 1
        Dim AppData As New AppSettings(AppSettings.Config.PrivateFile)

        Dim MyFont1 As New Font("Arial", 18, FontStyle.Bold, GraphicsUnit.Point)
        Dim MyFont2 As New Font("Arial", 14, FontStyle.Bold, GraphicsUnit.Point)
        Dim MyFont3 As New Font("Arial", 9, FontStyle.Regular, GraphicsUnit.Point)
        Dim MyFont4 As New Font("Arial", 11, FontStyle.Bold, GraphicsUnit.Point)
        Dim MyFont5 As New Font("Arial", 8, FontStyle.Regular, GraphicsUnit.Point)

        ' The page count is always one, because HasMorePages is set to False at the end.
        ToolStripStatusLabel2.Text = "Număr de pagini: 1"

        Dim MyBrush As SolidBrush
        ' The color settings hold an ARGB integer stored as text, which is converted for FromArgb.
        ' An empty setting falls back to black.
        If AppData.GetSetting("nCuloareTextFactura") = "" Then
            MyBrush = New SolidBrush(Color.Black)
        Else
            MyBrush = New SolidBrush(System.Drawing.Color.FromArgb(AppData.GetSetting("nCuloareTextFactura")))
        End If

        Dim MyPen As Pen
        If AppData.GetSetting("nCuloareLiniiFactura") = "" Then
            MyPen = New Pen(Color.Black)
        Else
            MyPen = New Pen(System.Drawing.Color.FromArgb(AppData.GetSetting("nCuloareLiniiFactura")))
        End If

        Dim MyRect As New RectangleF(i, j, 750, 220)
        ' NoClip lets text run past its layout rectangle instead of being cut off. Alignment is
        ' switched between Near, Center and Far as blocks are drawn, and each block uses whatever
        ' value the last switch left.
        Dim MyFormat As New StringFormat(StringFormatFlags.NoClip)
        Dim sTitle As String = ""

        MyFormat.Alignment = StringAlignment.Near

        ' Outer frame of the upper part, from j+20 down to j+290. Truncate turns the float
        ' rectangle into the integer Rectangle that DrawRectangle takes.
        MyRect = New RectangleF(i, j + 20, 750, 270)
        e.Graphics.DrawRectangle(MyPen, System.Drawing.Rectangle.Truncate(MyRect))

        ' With no company name stored, sTitle stays empty and nothing is drawn. In demo mode a
        ' DEMO mark is appended.
        If Not InfoFirma.Get_InfoFirma("Denumire") = "" Then
            If bDemoVersion = True Then
                sTitle = "Unitatea: " & InfoFirma.Get_InfoFirma("Denumire") & " DEMO"
            Else
                sTitle = "Unitatea: " & InfoFirma.Get_InfoFirma("Denumire")
            End If
        End If

        MyRect = New RectangleF(i, j, 270, 170)
        e.Graphics.DrawString(sTitle, MyFont3, MyBrush, MyRect, MyFormat)

        MyFormat.Alignment = StringAlignment.Center

        If bDemoVersion = True Then
            MyRect = New RectangleF(i, j + 30, 750, 40)
            e.Graphics.DrawString("DISPOZIȚIE DE PLATĂ CĂTRE CASIERIE DEMO", MyFont2, MyBrush, MyRect, MyFormat)
        Else
            MyRect = New RectangleF(i, j + 30, 750, 40)
            e.Graphics.DrawString("DISPOZIȚIE DE PLATĂ CĂTRE CASIERIE", MyFont2, MyBrush, MyRect, MyFormat)
        End If

        MyRect = New RectangleF(i, j + 60, 750, 45)
        ' SelectedCells(2) is the third selected cell, so at least three cells must be selected.
        ' Its value, formatted as day.month.year, is reused in both receipt blocks below.
        e.Graphics.DrawString("Nr.: ................. din " & Format(frmMain.DataGridView13.SelectedCells(2).Value, "dd.MM.yyyy"), MyFont3, MyBrush, MyRect, MyFormat)

        MyFormat.Alignment = StringAlignment.Near

        MyRect = New RectangleF(i + 10, j + 85, 740, 100)
        ' Five labelled lines, each ending in vbCrLf, stacked in a 100-high box. The amount in
        ' figures and in words comes from labels on the data form.
        e.Graphics.DrawString("Numele și prenumele: " & frmDispozitieDePlata.ComboBox2.Text & vbCrLf & _
                              "Funcția (calitatea): " & frmDispozitieDePlata.TextBox3.Text & vbCrLf & _
                              "Suma (în cifre): " & frmDispozitieDePlata.Label7.Text & " LEI" & vbCrLf & _
                              "Suma (în litere): " & frmDispozitieDePlata.Label2.Text & vbCrLf & _
                              "Scopul plăţii: " & frmDispozitieDePlata.Label8.Text & vbCrLf, MyFont3, MyBrush, MyRect, MyFormat)

        MyRect = New RectangleF(i + 45, j + 170, 90, 20)
        e.Graphics.DrawString("Semnături", MyFont3, MyBrush, MyRect, MyFormat)

        MyFormat.Alignment = StringAlignment.Center

        ' Three signature columns, 220 wide at x offsets 45, 265 and 485 (ending at 705), each get
        ' a 76-high box with a 25-high header strip. With the default Near line alignment, each
        ' caption sits centered inside its strip.
        MyRect = New RectangleF(i + 45, j + 190, 220, 76)
        e.Graphics.DrawRectangle(MyPen, System.Drawing.Rectangle.Truncate(MyRect))
        e.Graphics.DrawString("Conducătorul unității", MyFont3, MyBrush, MyRect, MyFormat)

        MyRect = New RectangleF(i + 45, j + 190, 220, 25)
        e.Graphics.DrawRectangle(MyPen, System.Drawing.Rectangle.Truncate(MyRect))

        MyRect = New RectangleF(i + 265, j + 190, 220, 76)
        e.Graphics.DrawRectangle(MyPen, System.Drawing.Rectangle.Truncate(MyRect))
        e.Graphics.DrawString("Viza de control financiar preventiv", MyFont3, MyBrush, MyRect, MyFormat)

        MyRect = New RectangleF(i + 265, j + 190, 220, 25)
        e.Graphics.DrawRectangle(MyPen, System.Drawing.Rectangle.Truncate(MyRect))

        MyRect = New RectangleF(i + 485, j + 190, 220, 76)
        e.Graphics.DrawRectangle(MyPen, System.Drawing.Rectangle.Truncate(MyRect))
        e.Graphics.DrawString("Compartiment financiar-contabil", MyFont3, MyBrush, MyRect, MyFormat)

        MyRect = New RectangleF(i + 485, j + 190, 220, 25)
        e.Graphics.DrawRectangle(MyPen, System.Drawing.Rectangle.Truncate(MyRect))

        ' Lower part: a 285-high frame from j+320, split into a 100-wide left cell and a 650-wide
        ' right cell, both 150 high.
        MyRect = New RectangleF(i, j + 320, 750, 285)
        e.Graphics.DrawRectangle(MyPen, System.Drawing.Rectangle.Truncate(MyRect))

        MyFormat.Alignment = StringAlignment.Center

        MyRect = New RectangleF(i, j + 320, 100, 150)
        e.Graphics.DrawRectangle(MyPen, System.Drawing.Rectangle.Truncate(MyRect))

        ' The left-cell note starts 55 below the cell top and wraps within the 100 width.
        MyRect = New RectangleF(i, j + 375, 100, 150)
        e.Graphics.DrawString("Se completează numai pentru plăţi", MyFont3, MyBrush, MyRect, MyFormat)

        MyRect = New RectangleF(i + 100, j + 320, 650, 150)
        e.Graphics.DrawRectangle(MyPen, System.Drawing.Rectangle.Truncate(MyRect))

        MyRect = New RectangleF(i + 100, j + 330, 650, 40)
        e.Graphics.DrawString("DATE SUPLIMENTARE PRIVIND BENEFICIARUL SUMEI", MyFont4, MyBrush, MyRect, MyFormat)

        MyFormat.Alignment = StringAlignment.Near

        ' Receiver block: the identity document on one line, then amount, date and signature,
        ' separated by blank lines from doubled vbCrLf.
        MyRect = New RectangleF(i + 110, j + 355, 640, 100)
        e.Graphics.DrawString("Numele: " & frmDispozitieDePlata.ComboBox2.Text & " " & _
                              "actul de identitate: " & frmDispozitieDePlata.ComboBox3.Text & " " & _
                              "seria: " & frmDispozitieDePlata.TextBox6.Text & " " & _
                              "nr. " & frmDispozitieDePlata.TextBox4.Text & _
                              vbCrLf & vbCrLf & _
                              "Am primit suma de (în cifre): " & frmDispozitieDePlata.Label7.Text & " LEI" & vbCrLf & vbCrLf & _
                              "Data: " & Format(frmMain.DataGridView13.SelectedCells(2).Value, "dd.MM.yyyy") & vbCrLf & vbCrLf & _
                              "Semnătura,", MyFont3, MyBrush, MyRect, MyFormat)

        MyFormat.Alignment = StringAlignment.Near

        ' The cashier block sits below the two cells at j+480 and repeats the receiver block's
        ' amount and date.
        MyRect = New RectangleF(i + 50, j + 480, 220, 100)
        e.Graphics.DrawString("CASIER: " & frmDispozitieDePlata.ComboBox1.Text & " " & _
                              "(" & frmDispozitieDePlata.TextBox1.Text & " " & frmDispozitieDePlata.TextBox2.Text & ")" & vbCrLf & vbCrLf & _
                              "Plătit suma de: " & frmDispozitieDePlata.Label7.Text & " LEI" & vbCrLf & vbCrLf & _
                              "Data: " & Format(frmMain.DataGridView13.SelectedCells(2).Value, "dd.MM.yyyy") & vbCrLf & vbCrLf & _
                              "Semnătura,", MyFont3, MyBrush, MyRect, MyFormat)

        MyFormat.Alignment = StringAlignment.Far

        ' The footer is right-aligned at j+605, where the lower frame ends (320 + 285).
        MyRect = New RectangleF(i, j + 605, 750, 10)
        e.Graphics.DrawString("Tipărit cu pelvoDor PRO", MyFont5, MyBrush, MyRect, MyFormat)

        ' Every drawing object is created anew on each call and released here, once per rendered
        ' page.
        MyBrush.Dispose()
        MyPen.Dispose()
        MyFont1.Dispose()
        MyFont2.Dispose()
        MyFont3.Dispose()
        MyFont4.Dispose()
        MyFont5.Dispose()
        MyFormat.Dispose()

        ' False ends the job after this one page.
        e.HasMorePages = False

    End Sub

End Class
