' Shows a print preview of a receipts-per-buyer table and prints it to a chosen printer. The rows
' come live from the grid on the frmRaportChitanteEmisePerCumparator form.
' PrintDocument1_PrintPage draws one page per call and keeps its position in the pageCount and
' pageTotal fields between calls, so BeginPrint and the end of each run must reset them. The page
' count it computes is kept in nNrOfPages, which the toolbar buttons use to move the preview's
' StartPage. The zoom menu items and the print button work on the same preview control and
' document.
Imports System.Drawing.Printing
Public Class frmRaportChitanteEmisePerCumparatorTip
    Inherits System.Windows.Forms.Form

#Region "Variabile"
    ''' <summary>
    ''' pageCount is the zero-based page now being drawn, and pageTotal is that run's page count,
    ''' with 0 meaning not yet computed. DisplayPage is the zero-based page shown in the preview.
    ''' nNrOfPages keeps the last computed count after pageTotal is reset, so navigation still
    ''' works. linesPerPage is the index of the last row slot.
    ''' </summary>
    Dim pageCount, pageTotal, DisplayPage, nNrOfPages, linesPerPage As Integer
    ''' <summary>
    ''' Holds a reference to the other form's grid, not a copy, so every printed page reads whatever
    ''' rows that grid holds at print time.
    ''' </summary>
    Dim dbGridView As DataGridView
#End Region

#Region "Form"
    Private Sub frmRaportChitanteEmisePerCumparatorTip_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Dispose()
    End Sub

    Private Sub frmRaportChitanteEmisePerCumparatorTip_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Goes through the My.Forms default instance, so the rows printed are the ones in the
        ' report form's grid that the user is looking at.
        dbGridView = My.Forms.frmRaportChitanteEmisePerCumparator.DataGridView1
        PrintPreviewControl1.Zoom = 1
        ToolStripStatusLabel3.Text = "Zoom: 100%"
        ToolStripStatusLabel1.Text = "Pagina curentă: 1"
        ' The document name becomes the page count at 30 rows per page, the totals taking a slot.
        ' For example, 58 rows give "2".
        PrintDocument1.DocumentName = CStr(CInt(Math.Ceiling((dbGridView.Rows.Count + 1) / 30)))
    End Sub

    Private Sub frmRaportChitanteEmisePerCumparatorTip_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        ' Each of the three status labels takes 205/640 of the form width, so a 640-wide form
        ' gives 205 each and 615 in all.
        ToolStripStatusLabel1.Width = CInt(Me.Width * 205 / 640)
        ToolStripStatusLabel2.Width = CInt(Me.Width * 205 / 640)
        ToolStripStatusLabel3.Width = CInt(Me.Width * 205 / 640)
    End Sub
#End Region

#Region "ToolStrips"
    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        ' StartPage is zero-based while the label counts from one, so page 0 is shown as "1".
        PrintPreviewControl1.StartPage = 0
        DisplayPage = 0
        ToolStripStatusLabel1.Text = "Pagina curentă: 1"
    End Sub

    Private Sub ToolStripButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton3.Click
        ' Stops at the first page, so StartPage never goes negative.
        If DisplayPage = 0 Then Return
        DisplayPage -= 1
        PrintPreviewControl1.StartPage = DisplayPage
        ToolStripStatusLabel1.Text = "Pagina curentă: " & CStr(DisplayPage + 1)
    End Sub

    Private Sub ToolStripButton4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton4.Click
        ' nNrOfPages is 0 until a page has been rendered, so the test is DisplayPage >= -1 and the
        ' button does nothing until then.
        If DisplayPage >= (nNrOfPages - 1) Then Return
        DisplayPage += 1
        PrintPreviewControl1.StartPage = DisplayPage
        ToolStripStatusLabel1.Text = "Pagina curentă: " & CStr(DisplayPage + 1)
    End Sub

    Private Sub ToolStripButton5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton5.Click
        ' Without this guard, an empty count would set StartPage to -1.
        If nNrOfPages = 0 Then Return
        PrintPreviewControl1.StartPage = nNrOfPages - 1
        DisplayPage = nNrOfPages - 1
        ToolStripStatusLabel1.Text = "Pagina curentă: " & CStr(DisplayPage + 1)
    End Sub

    Private Sub LătimeaPaginiiToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LătimeaPaginiiToolStripMenuItem.Click
        ' Makes the preview fit the page to the control, and later explicit Zoom settings turn
        ' this back off.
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
        ' Opens one topic of the compiled help file, found by its relative name.
        Help.ShowHelp(Me, "ixmeLia.chm", HelpNavigator.Topic, "Prezentare.htm")
    End Sub

    Private Sub ToolStripButton7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton7.Click
        Close()
    End Sub

    Private Sub PrintDocument1_PrintPage(ByVal sender As System.Object, ByVal e As Printing.PrintPageEventArgs) Handles PrintDocument1.PrintPage
        ' Coordinates are in the default page units of the print graphics, hundredths of an inch.
        ' The table is 750 wide, and its 30 row slots end at 35 + 120 + 30 * 30 = 1055.
        Dim PosX As Single = 35.0!
        Dim PosY As Single = 35.0!
        Dim sText As String = "", RectangleText As RectangleF
        Dim nItem, nItem1 As Integer
        Dim nItemN As Integer = 1
        ' New fonts are made on every call and released through ReleasePageResources on each of
        ' the three exits below.
        Dim PageFonts(4) As Font
        PageFonts(0) = New Font("Arial", 14, FontStyle.Bold, GraphicsUnit.Point)
        PageFonts(1) = New Font("Arial", 11, FontStyle.Bold, GraphicsUnit.Point)
        PageFonts(2) = New Font("Arial", 10, FontStyle.Regular, GraphicsUnit.Point)
        PageFonts(3) = New Font("Arial", 9, FontStyle.Regular, GraphicsUnit.Point)
        PageFonts(4) = New Font("Arial", 9, FontStyle.Bold, GraphicsUnit.Point)

        ' A pageTotal of 0 marks the first page of a run, so the page count is rebuilt from the
        ' current grid each time. A page holds linesPerPage + 1 = 30 rows and the Total line needs
        ' a slot, so the count is Rows.Count \ 30 + 1: 59 rows give 2 and 60 give 3.
        If pageTotal = 0 Then
            ' Row slots run from 0 to 29, and slot 0 is filled separately before the While loop
            ' fills slots 1 to 29.
            linesPerPage = 29

            pageTotal = dbGridView.Rows.Count \ (linesPerPage + 1) + 1
            nNrOfPages = pageTotal
            ToolStripStatusLabel2.Text = "Număr de pagini: " & pageTotal
        End If

        'Cap de pagina
        RectangleText = New RectangleF(PosX, PosY, 275, 90)
        Dim sfFormat As New StringFormat(StringFormatFlags.NoClip)
        Dim appSetting As New AppSettings(AppSettings.Config.PrivateFile)

        sfFormat.Alignment = StringAlignment.Center
        sfFormat.HotkeyPrefix = Drawing.Text.HotkeyPrefix.None
        Dim sTitlu As String
        ' In the demo build the company name is read through InfoFirma and " DEMO" is added to it,
        ' so printed copies are marked.
        If bDemoVersion Then
            sTitlu = InfoFirma.Get_InfoFirma("Denumire") & " DEMO"
        Else
            sTitlu = sDenumireFirma
        End If

        e.Graphics.DrawString(sTitlu, PageFonts(1), Brushes.Black, RectangleText, sfFormat)

        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(RectangleText))

        RectangleText = New RectangleF(PosX + 275, PosY, 275, 90)

        e.Graphics.FillRectangle(Brushes.LightGray, Rectangle.Truncate(RectangleText))
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(RectangleText))

        RectangleText = New RectangleF(PosX + 275, PosY + 5, 275, 85)
        ' Mid is one-based, so the caption of the report form is printed from its 35th character
        ' onward. A 40-character caption gives its last 6.
        e.Graphics.DrawString("Raport chitanţe emise / cumpărător" & vbCrLf & Mid(My.Forms.frmRaportChitanteEmisePerCumparator.Text, 35), PageFonts(0), Brushes.Black, RectangleText, sfFormat)

        RectangleText = New RectangleF(PosX + 550, PosY, 200, 90)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(RectangleText))

        RectangleText = New RectangleF(PosX + 550, PosY + 25, 200, 20)
        ' "+" binds tighter than "&", so pageCount + 1 is added before the text is joined. For
        ' example, it prints "Pagina 2 din 3".
        e.Graphics.DrawString("Pagina " & pageCount + 1 & " din " & pageTotal, PageFonts(2), Brushes.Black, RectangleText, sfFormat)
        'Antet subtabel
        RectangleText = New RectangleF(PosX, PosY + 90, 750, 30)
        e.Graphics.FillRectangle(Brushes.LightGray, Rectangle.Truncate(RectangleText))

        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(RectangleText))
        RectangleText = New RectangleF(PosX, PosY + 90, 100, 30)

        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(RectangleText))
        e.Graphics.DrawString("Serie", PageFonts(2), Brushes.Black, RectangleText, sfFormat)

        RectangleText = New RectangleF(PosX + 100, PosY + 90, 100, 30)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(RectangleText))
        e.Graphics.DrawString("Număr", PageFonts(2), Brushes.Black, RectangleText, sfFormat)

        RectangleText = New RectangleF(PosX + 200, PosY + 90, 80, 30)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(RectangleText))
        e.Graphics.DrawString("Data", PageFonts(2), Brushes.Black, RectangleText, sfFormat)

        RectangleText = New RectangleF(PosX + 280, PosY + 90, 150, 30)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(RectangleText))
        e.Graphics.DrawString("Cumpărător", PageFonts(2), Brushes.Black, RectangleText, sfFormat)

        RectangleText = New RectangleF(PosX + 430, PosY + 90, 120, 30)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(RectangleText))
        e.Graphics.DrawString("Nr. ordine Reg. Com.", PageFonts(2), Brushes.Black, RectangleText, sfFormat)

        RectangleText = New RectangleF(PosX + 550, PosY + 90, 100, 30)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(RectangleText))
        e.Graphics.DrawString("CIF / CNP", PageFonts(2), Brushes.Black, RectangleText, sfFormat)

        RectangleText = New RectangleF(PosX + 650, PosY + 90, 100, 30)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(RectangleText))
        e.Graphics.DrawString("Total", PageFonts(2), Brushes.Black, RectangleText, sfFormat)

        ' All 30 empty row boxes are drawn on every page, so the last page shows blank slots below
        ' the Total line.
        For nItem = 0 To linesPerPage
            nItem1 = CInt(PosY + nItem * 30 + 120)
            RectangleText = New RectangleF(PosX, nItem1, 750, 30)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(RectangleText))
            RectangleText = New RectangleF(PosX, nItem1, 100, 30)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(RectangleText))
            RectangleText = New RectangleF(PosX + 100, nItem1, 100, 30)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(RectangleText))
            RectangleText = New RectangleF(PosX + 200, nItem1, 80, 30)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(RectangleText))
            RectangleText = New RectangleF(PosX + 280, nItem1, 150, 30)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(RectangleText))
            RectangleText = New RectangleF(PosX + 430, nItem1, 120, 30)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(RectangleText))
            RectangleText = New RectangleF(PosX + 550, nItem1, 100, 30)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(RectangleText))
            RectangleText = New RectangleF(PosX + 650, nItem1, 100, 30)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(RectangleText))
        Next

        ' This case occurs when pageCount * 30 equals Rows.Count, meaning no data row is left for
        ' this page. With 60 rows the third call (pageCount = 2) puts only the Total in slot 0,
        ' and with 0 rows the Total is on the first page. This check must run before the access to
        ' Rows(pageCount * 30) below, which would otherwise be past the end.
        If pageCount * (linesPerPage + 1) + nItemN = dbGridView.Rows.Count + 1 Then
            nItem1 = CInt(PosY + 120)
            RectangleText = New RectangleF(PosX + 550, nItem1, 100, 30)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(RectangleText))
            e.Graphics.DrawString("Total:", PageFonts(4), Brushes.Black, RectangleText, sfFormat)
            RectangleText = New RectangleF(PosX + 650, nItem1, 100, 30)
            ' The total is not summed here; the text shown in the report form's second status
            ' label is printed as it is.
            e.Graphics.DrawString(My.Forms.frmRaportChitanteEmisePerCumparator.ToolStripStatusLabel2.Text, PageFonts(4), Brushes.Black, RectangleText, sfFormat)
            ' Resetting pageCount and pageTotal makes the next preview or print run start again at
            ' page one and recompute the page count.
            pageCount = 0
            pageTotal = 0
            nItemN = 1
            e.HasMorePages = False
            ReleasePageResources(PageFonts, sfFormat)
            Exit Sub
        End If

        nItem1 = CInt(PosY + 120)
        RectangleText = New RectangleF(PosX, nItem1, 100, 30)
        ' The first row of the page goes in slot 0; its index is pageCount * 30, so page 1 starts
        ' at row 30.
        sText = dbGridView.Rows(pageCount * (linesPerPage + 1)).Cells(0).Value.ToString
        e.Graphics.DrawString(sText, PageFonts(3), Brushes.Black, RectangleText, sfFormat)
        RectangleText = New RectangleF(PosX + 100, nItem1, 100, 30)
        sText = dbGridView.Rows(pageCount * (linesPerPage + 1)).Cells(1).Value.ToString
        e.Graphics.DrawString(sText, PageFonts(3), Brushes.Black, RectangleText, sfFormat)

        RectangleText = New RectangleF(PosX + 200, nItem1, 80, 30)
        sText = dbGridView.Rows(pageCount * (linesPerPage + 1)).Cells(2).Value.ToString
        e.Graphics.DrawString(sText, PageFonts(3), Brushes.Black, RectangleText, sfFormat)
        RectangleText = New RectangleF(PosX + 280, nItem1, 150, 30)

        sText = dbGridView.Rows(pageCount * (linesPerPage + 1)).Cells(3).Value.ToString
        e.Graphics.DrawString(sText, PageFonts(3), Brushes.Black, RectangleText, sfFormat)

        RectangleText = New RectangleF(PosX + 430, nItem1, 120, 30)

        sText = dbGridView.Rows(pageCount * (linesPerPage + 1)).Cells(4).Value.ToString
        e.Graphics.DrawString(sText, PageFonts(3), Brushes.Black, RectangleText, sfFormat)

        RectangleText = New RectangleF(PosX + 550, nItem1, 100, 30)

        sText = dbGridView.Rows(pageCount * (linesPerPage + 1)).Cells(5).Value.ToString
        e.Graphics.DrawString(sText, PageFonts(3), Brushes.Black, RectangleText, sfFormat)

        RectangleText = New RectangleF(PosX + 650, nItem1, 100, 30)

        sText = dbGridView.Rows(pageCount * (linesPerPage + 1)).Cells(6).Value.ToString
        e.Graphics.DrawString(sText, PageFonts(3), Brushes.Black, RectangleText, sfFormat)

        ' Fills slots 1 to 29 with rows pageCount * 30 + nItemN. It stops early at the first slot
        ' that has no row, and puts the Total there.
        While nItemN <= linesPerPage
            ' The check comes before the row is read, so the row index never reaches Rows.Count.
            ' With 45 rows, page 1 prints rows 30 to 44 in slots 0 to 14 and the Total in slot 15.
            If pageCount * (linesPerPage + 1) + nItemN = dbGridView.Rows.Count Then
                nItem1 = CInt(PosY + nItemN * 30 + 120)

                RectangleText = New RectangleF(PosX + 550, nItem1, 100, 30)
                e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(RectangleText))
                e.Graphics.DrawString("Total:", PageFonts(4), Brushes.Black, RectangleText, sfFormat)
                RectangleText = New RectangleF(PosX + 650, nItem1, 100, 30)
                e.Graphics.DrawString(My.Forms.frmRaportChitanteEmisePerCumparator.ToolStripStatusLabel2.Text, PageFonts(4), Brushes.Black, RectangleText, sfFormat)

                pageCount = 0
                pageTotal = 0
                nItemN = 1
                e.HasMorePages = False
                ReleasePageResources(PageFonts, sfFormat)
                Exit Sub
            End If

            nItem1 = CInt(PosY + nItemN * 30 + 120)
            RectangleText = New RectangleF(PosX, nItem1, 100, 30)
            sText = dbGridView.Rows(pageCount * (linesPerPage + 1) + nItemN).Cells(0).Value.ToString
            e.Graphics.DrawString(sText, PageFonts(3), Brushes.Black, RectangleText, sfFormat)
            RectangleText = New RectangleF(PosX + 100, nItem1, 100, 30)
            sText = dbGridView.Rows(pageCount * (linesPerPage + 1) + nItemN).Cells(1).Value.ToString
            e.Graphics.DrawString(sText, PageFonts(3), Brushes.Black, RectangleText, sfFormat)

            RectangleText = New RectangleF(PosX + 200, nItem1, 80, 30)
            sText = dbGridView.Rows(pageCount * (linesPerPage + 1) + nItemN).Cells(2).Value.ToString
            e.Graphics.DrawString(sText, PageFonts(3), Brushes.Black, RectangleText, sfFormat)
            RectangleText = New RectangleF(PosX + 280, nItem1, 150, 30)
            sText = dbGridView.Rows(pageCount * (linesPerPage + 1) + nItemN).Cells(3).Value.ToString
            e.Graphics.DrawString(sText, PageFonts(3), Brushes.Black, RectangleText, sfFormat)
            RectangleText = New RectangleF(PosX + 430, nItem1, 120, 30)
            sText = dbGridView.Rows(pageCount * (linesPerPage + 1) + nItemN).Cells(4).Value.ToString
            e.Graphics.DrawString(sText, PageFonts(3), Brushes.Black, RectangleText, sfFormat)
            RectangleText = New RectangleF(PosX + 550, nItem1, 100, 30)
            sText = dbGridView.Rows(pageCount * (linesPerPage + 1) + nItemN).Cells(5).Value.ToString
            e.Graphics.DrawString(sText, PageFonts(3), Brushes.Black, RectangleText, sfFormat)
            RectangleText = New RectangleF(PosX + 650, nItem1, 100, 30)
            sText = dbGridView.Rows(pageCount * (linesPerPage + 1) + nItemN).Cells(6).Value.ToString
            e.Graphics.DrawString(sText, PageFonts(3), Brushes.Black, RectangleText, sfFormat)

            nItemN += 1
        End While

        ' Only reached when all 30 slots held rows, so the Total still needs a following page.
        ' With 30 rows, pageTotal is 2 and page two carries only the Total through the check
        ' above.
        pageCount += 1
        ' pageTotal and nNrOfPages come from the 30-per-page count, matching the 30 rows each page
        ' moves forward.
        If pageCount < pageTotal Then
            e.HasMorePages = True
        Else
            ' Same reset as on the Total paths, so an ended run leaves the fields ready for the
            ' next one.
            pageCount = 0
            pageTotal = 0
            nItemN = 1
            e.HasMorePages = False
        End If
        ReleasePageResources(PageFonts, sfFormat)

    End Sub

    ''' <summary>
    ''' Clears state that a run cut short could have left, so the page count is recomputed and
    ''' drawing starts at row 0.
    ''' </summary>
    Private Sub PrintDocument1_BeginPrint(ByVal sender As System.Object, ByVal e As System.Drawing.Printing.PrintEventArgs) Handles PrintDocument1.BeginPrint
        pageCount = 0
        pageTotal = 0
    End Sub

    ''' <summary>
    ''' Releases the GDI+ objects made for a single page, since each PrintPage call creates its own
    ''' set.
    ''' </summary>
    Private Sub ReleasePageResources(ByVal fonts() As Font, ByVal format As StringFormat)
        For Each f As Font In fonts
            f.Dispose()
        Next
        format.Dispose()
    End Sub

    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        ' Page ranges and selection are turned off because PrintPage always starts at row 0 and
        ' runs to the Total, without reading any range from the printer settings.
        PrintDialog1.AllowPrintToFile = False
        PrintDialog1.AllowSelection = False
        PrintDialog1.AllowSomePages = False
        PrintDialog1.Document = PrintDocument1

        If PrintDialog1.ShowDialog() = DialogResult.OK Then

            ' The printer and options picked in the dialog are applied to the document before
            ' printing. Printing runs PrintPage again from BeginPrint, separately from the
            ' preview.
            PrintDocument1.PrinterSettings = PrintDialog1.PrinterSettings
            ' previzualizarea (in Mono) lasa documentul legat de controlerul ei; tiparirea trebuie sa mearga la imprimanta
            PrintDocument1.PrintController = New ControlerTiparire()
            PrintDocument1.Print()
        End If
    End Sub
#End Region

End Class
