' Renders the rows of the DataGridView on frmRaportAvizeAnulate as a paged, boxed table in a
' PrintPreviewControl, and sends the same PrintDocument to a printer on request. The PrintPage
' handler draws one page per call, reads the rows straight from that grid, and keeps pageCount and
' pageTotal in fields between calls. BeginPrint zeroes both so each preview or print run starts at
' page one, and the handler zeroes them again after the last page. pageTotal and nNrOfPages are
' computed only when the first page is rendered, so the navigation buttons depend on the preview
' having drawn at least once. The toolbar and menu handlers only move StartPage, change zoom and
' keep the status labels in step.
Imports System.Drawing.Printing

Public Class frmRaportAvizeAnulateTip
    ''' <summary>
    ''' Points to the other form's grid rather than a copy, so every render reads that grid's
    ''' current rows.
    ''' </summary>
    Private dbGridView As DataGridView
    ''' <summary>
    ''' pageCount is the zero-based page being drawn and pageTotal the page count for the current
    ''' run; both persist across PrintPage calls. DisplayPage mirrors
    ''' PrintPreviewControl1.StartPage, and nNrOfPages keeps the last computed total for navigation
    ''' after pageTotal is reset.
    ''' </summary>
    Private pageCount, pageTotal, DisplayPage, nNrOfPages As Integer
    ''' <summary>
    ''' Zero until the first PrintPage call sets it to 30, giving 31 row slots per page: one top
    ''' slot plus slots 1 to 30.
    ''' </summary>
    Private linesPerPage As Integer

    Private Sub frmRaportAvizeAnulateTip_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Me.Dispose()
    End Sub

    Private Sub frmRaportAvizeAnulateTip_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' No rows are copied here; PrintPage reads dbGridView on every page it draws.
        dbGridView = ixmeLia.frmRaportAvizeAnulate.DataGridView1

        ' A zoom of 1 is 100%, matching the status text set next.
        PrintPreviewControl1.Zoom = 1
        ToolStripStatusLabel3.Text = "Zoom: 100%"

        ToolStripStatusLabel1.Text = "Pagina curentă: 1"
        ' Uses the same page formula as PrintPage: the +1 reserves a slot for the Total line, and
        ' 31 is linesPerPage + 1. For example, 40 rows give Ceiling(41 / 31) = 2, so the name
        ' becomes "2".
        PrintDocument1.DocumentName = CStr(CInt(Math.Ceiling((dbGridView.Rows.Count + 1) / 31)))

    End Sub

    Private Sub frmRaportAvizeAnulateTip_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        ' Splits the width evenly across the three status labels; a 640-wide form gives each label
        ' 205.
        ToolStripStatusLabel1.Width = CInt(Me.Width * 205 / 640)
        ToolStripStatusLabel2.Width = CInt(Me.Width * 205 / 640)
        ToolStripStatusLabel3.Width = CInt(Me.Width * 205 / 640)
    End Sub

    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        ' Jumps to the first page and resets the status text to match the zero-based DisplayPage.
        PrintPreviewControl1.StartPage = 0
        DisplayPage = 0

        ToolStripStatusLabel1.Text = "Pagina curentă: 1"

    End Sub

    Private Sub ToolStripButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton3.Click
        ' Stops at page 0, so Previous on the first page does nothing.
        If DisplayPage <> 0 Then
            DisplayPage = DisplayPage - 1
            PrintPreviewControl1.StartPage = DisplayPage
            ToolStripStatusLabel1.Text = "Pagina curentă: " & DisplayPage + 1
        End If
    End Sub

    Private Sub ToolStripButton4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton4.Click
        ' nNrOfPages stays 0 until PrintPage has run, so before the first render this condition is
        ' false and Next does nothing. With 2 pages it stops at DisplayPage 1.
        If DisplayPage < nNrOfPages - 1 Then
            DisplayPage = DisplayPage + 1
            PrintPreviewControl1.StartPage = DisplayPage
            ToolStripStatusLabel1.Text = "Pagina curentă: " & DisplayPage + 1
        End If
    End Sub

    Private Sub ToolStripButton5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton5.Click
        ' Math.Max keeps StartPage at 0 when nNrOfPages is still 0, which avoids a negative page
        ' index.
        PrintPreviewControl1.StartPage = Math.Max(0, nNrOfPages - 1)
        DisplayPage = Math.Max(0, nNrOfPages - 1)
        ToolStripStatusLabel1.Text = "Pagina curentă: " & DisplayPage + 1
    End Sub

    Private Sub LătimeaPaginiiToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LătimeaPaginiiToolStripMenuItem.Click
        ' AutoZoom fits the page to the control. Any later Zoom assignment in the handlers below
        ' turns AutoZoom off again.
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
        ' Opens the topic Prezentare.htm in the application's compiled help file.
        Help.ShowHelp(Me, "ixmeLia.chm", HelpNavigator.Topic, "Prezentare.htm")
    End Sub

    Private Sub ToolStripButton7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton7.Click
        Me.Close()
    End Sub

    Private Sub PrintDocument1_PrintPage(ByVal sender As System.Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument1.PrintPage
        Dim leftMargin As Single = 35 'marginea stanga
        Dim topMargin As Single = 35 'marginea sus
        Dim cellContents As String = ""
        Dim yPos, j As Integer
        Dim rowNumber As Integer = 1

        'initializare fonturi
        Dim myFont As New Font("Arial", 14, FontStyle.Bold, GraphicsUnit.Point)
        Dim myFontTitleComp As New Font("Arial", 11, FontStyle.Bold, GraphicsUnit.Point)
        Dim myFontAntet As New Font("Arial", 10, FontStyle.Regular, GraphicsUnit.Point)
        Dim myFontColval As New Font("Arial", 9, FontStyle.Regular, GraphicsUnit.Point)
        Dim myFontColvalBold As New Font("Arial", 9, FontStyle.Bold, GraphicsUnit.Point)

        ' A zero pageTotal marks the first page of a run, because BeginPrint and the end-of-report
        ' branches reset it. The total is therefore computed once per run, before any page text
        ' that uses it.
        If pageTotal = 0 Then
            linesPerPage = 30
            ' Counts rows plus one slot for the Total line, 31 slots per page. For example, 31
            ' rows give Ceiling(32 / 31) = 2 pages, and the second page holds only the Total line.
            pageTotal = Math.Ceiling((dbGridView.Rows.Count + 1) / (linesPerPage + 1))
            nNrOfPages = pageTotal

            'Optinere numar de pagini
            ToolStripStatusLabel2.Text = "Număr de pagini: " & pageTotal

        End If

        'afisare antent raport
        Dim areaRect As New RectangleF(leftMargin, topMargin, 275, 60)
        Dim myFormat As New StringFormat(StringFormatFlags.NoClip)
        Dim AppSet As New AppSettings(AppSettings.Config.PrivateFile)
        Try
        myFormat.Alignment = StringAlignment.Center
        myFormat.HotkeyPrefix = Drawing.Text.HotkeyPrefix.None
        Dim sDenumireTitle As String
        ' In demo mode the title comes from InfoFirma with " DEMO" appended; otherwise it uses the
        ' company name held in General.
        If General.bDemoVersion Then
            sDenumireTitle = InfoFirma.Get_InfoFirma("Denumire") & " DEMO"
        Else
            sDenumireTitle = General.sDenumireFirma
        End If
        e.Graphics.DrawString(sDenumireTitle, myFontTitleComp, Brushes.Black, areaRect, myFormat)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(areaRect))
        ' The middle header box is shaded first and outlined, and the report title is then drawn
        ' over it.
        areaRect = New RectangleF(leftMargin + 275, topMargin, 275, 60)
        e.Graphics.FillRectangle(Brushes.LightGray, Rectangle.Truncate(areaRect))
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(areaRect))

        ' The title rectangle starts 5 units lower and is 5 units shorter than its box, so the
        ' text sits slightly below the box's top edge.
        areaRect = New RectangleF(leftMargin + 275, topMargin + 5, 275, 55)
        e.Graphics.DrawString(frmRaportAvizeAnulate.Text, myFont, Brushes.Black, areaRect, myFormat)

        areaRect = New RectangleF(leftMargin + 550, topMargin, 200, 60)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(areaRect))

        areaRect = New RectangleF(leftMargin + 550, topMargin + 25, 200, 20)
        ' pageCount is zero-based, so the first page reads "Pagina 1 din N".
        e.Graphics.DrawString("Pagina " & pageCount + 1 & " din " & pageTotal, myFontAntet, Brushes.Black, areaRect, myFormat)

        'afisare header (headers) 
        areaRect = New RectangleF(leftMargin, topMargin + 60, 750, 30)
        e.Graphics.FillRectangle(Brushes.LightGray, Rectangle.Truncate(areaRect))
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(areaRect))

        ' Column edges sit at 0, 100, 200, 280, 430, 550 and 650 from leftMargin, 750 wide in all.
        ' The empty grid and both data-drawing blocks below reuse the same offsets and widths, so
        ' a column change must be made in every block.
        areaRect = New RectangleF(leftMargin, topMargin + 60, 100, 30)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(areaRect))
        e.Graphics.DrawString("Serie", myFontAntet, Brushes.Black, areaRect, myFormat)

        areaRect = New RectangleF(leftMargin + 100, topMargin + 60, 100, 30)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(areaRect))
        e.Graphics.DrawString("Număr", myFontAntet, Brushes.Black, areaRect, myFormat)

        areaRect = New RectangleF(leftMargin + 200, topMargin + 60, 80, 30)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(areaRect))
        e.Graphics.DrawString("Data", myFontAntet, Brushes.Black, areaRect, myFormat)

        areaRect = New RectangleF(leftMargin + 280, topMargin + 60, 150, 30)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(areaRect))
        e.Graphics.DrawString("Cumpărător", myFontAntet, Brushes.Black, areaRect, myFormat)

        areaRect = New RectangleF(leftMargin + 430, topMargin + 60, 120, 30)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(areaRect))
        e.Graphics.DrawString("Nr. ordine Reg. Com.", myFontAntet, Brushes.Black, areaRect, myFormat)

        areaRect = New RectangleF(leftMargin + 550, topMargin + 60, 100, 30)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(areaRect))
        e.Graphics.DrawString("CIF / CNP", myFontAntet, Brushes.Black, areaRect, myFormat)

        areaRect = New RectangleF(leftMargin + 650, topMargin + 60, 100, 30)
        e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(areaRect))
        e.Graphics.DrawString("Total", myFontAntet, Brushes.Black, areaRect, myFormat)

        'afisare date
        For j = 0 To linesPerPage 'scrie pe linie cate linii pe pagina au fost stabilite

            ' Draws the empty grid for all 31 slots before any text. Slot j starts 90 below
            ' topMargin, past the 60-high title band and the 30-high header row. For example, j =
            ' 30 gives 35 + 900 + 90 = 1025.
            yPos = topMargin + (j * 30) + 90 'pozitia din Y pe foaia de printat

            'sets the bounds of the row
            areaRect = New RectangleF(leftMargin, yPos, 750, 30)

            'draws the row
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(areaRect))

            'scrie seria facturii  
            areaRect = New RectangleF(leftMargin, yPos, 100, 30)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(areaRect))

            'scrie nr. facturii   
            areaRect = New RectangleF(leftMargin + 100, yPos, 100, 30)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(areaRect))

            'scrie data facturii   
            areaRect = New RectangleF(leftMargin + 200, yPos, 80, 30)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(areaRect))

            'scrie numele Client   
            areaRect = New RectangleF(leftMargin + 280, yPos, 150, 30)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(areaRect))

            'scrie numar inregisrare reg. com   
            areaRect = New RectangleF(leftMargin + 430, yPos, 120, 30)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(areaRect))

            'scrie CIF / CNP 
            areaRect = New RectangleF(leftMargin + 550, yPos, 100, 30)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(areaRect))

            'scrie "Total" general 
            areaRect = New RectangleF(leftMargin + 650, yPos, 100, 30)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(areaRect))
        Next

        ' rowNumber is still 1 here, so this tests whether the page's top-slot row index equals
        ' Rows.Count, meaning every row was printed on earlier pages. For example, with 31 rows on
        ' page 2: 1 * 31 + 1 = 32 = 31 + 1, so only the Total line is drawn.
        If ((pageCount * (linesPerPage + 1) + rowNumber) = (dbGridView.Rows.Count + 1)) Then
            'scrie "Total"
            yPos = topMargin + 90
            areaRect = New RectangleF(leftMargin + 550, yPos, 100, 30)
            e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(areaRect))
            e.Graphics.DrawString("Total:", myFontColvalBold, Brushes.Black, areaRect, myFormat)

            areaRect = New RectangleF(leftMargin + 650, yPos, 100, 30)
            ' The total is not summed here; it is copied from the text of the other form's second
            ' status label.
            e.Graphics.DrawString(frmRaportAvizeAnulate.ToolStripStatusLabel2.Text, myFontColvalBold, Brushes.Black, areaRect, myFormat)

            'resetare variabile globale
            pageCount = 0
            pageTotal = 0
            rowNumber = 1
            ' Ends the run here; pageCount and pageTotal were zeroed above so the next preview or
            ' print recomputes them.
            e.HasMorePages = False
        Else
            'afisare date
            yPos = topMargin + 90

            areaRect = New RectangleF(leftMargin, yPos, 100, 30)
            ' Each page takes linesPerPage + 1 rows: this one in the top slot, then rowNumber 1
            ' to linesPerPage below it. With 30 lines, page 2 (pageCount 1) starts at row 31.
            ' Every cell in columns 0 to 6 must hold a value, since ToString on Nothing throws.
            cellContents = dbGridView.Rows(pageCount * (linesPerPage + 1)).Cells(0).Value.ToString()
            e.Graphics.DrawString(cellContents, myFontColval, Brushes.Black, areaRect, myFormat)

            areaRect = New RectangleF(leftMargin + 100, yPos, 100, 30)
            cellContents = dbGridView.Rows(pageCount * (linesPerPage + 1)).Cells(1).Value.ToString()
            e.Graphics.DrawString(cellContents, myFontColval, Brushes.Black, areaRect, myFormat)

            areaRect = New RectangleF(leftMargin + 200, yPos, 80, 30)
            cellContents = dbGridView.Rows(pageCount * (linesPerPage + 1)).Cells(2).Value.ToString()
            e.Graphics.DrawString(cellContents, myFontColval, Brushes.Black, areaRect, myFormat)

            areaRect = New RectangleF(leftMargin + 280, yPos, 150, 30)
            cellContents = dbGridView.Rows(pageCount * (linesPerPage + 1)).Cells(3).Value.ToString()
            e.Graphics.DrawString(cellContents, myFontColval, Brushes.Black, areaRect, myFormat)

            areaRect = New RectangleF(leftMargin + 430, yPos, 120, 30)
            cellContents = dbGridView.Rows(pageCount * (linesPerPage + 1)).Cells(4).Value.ToString()
            e.Graphics.DrawString(cellContents, myFontColval, Brushes.Black, areaRect, myFormat)

            areaRect = New RectangleF(leftMargin + 550, yPos, 100, 30)
            cellContents = dbGridView.Rows(pageCount * (linesPerPage + 1)).Cells(5).Value.ToString()
            e.Graphics.DrawString(cellContents, myFontColval, Brushes.Black, areaRect, myFormat)

            'scrie "Total" general 
            areaRect = New RectangleF(leftMargin + 650, yPos, 100, 30)
            cellContents = dbGridView.Rows(pageCount * (linesPerPage + 1)).Cells(6).Value.ToString()
            e.Graphics.DrawString(cellContents, myFontColval, Brushes.Black, areaRect, myFormat)


            ' Fills slots 1 to 30 below the top slot. rowNumber is local, so it restarts at 1 on
            ' every PrintPage call.
            While rowNumber <= linesPerPage

                ' The next row index would equal Rows.Count, so the Total line takes this slot
                ' instead of a data row. Example: with 40 rows, on the second page rowNumber 9
                ' gives 31+9 = 40.
                If ((pageCount * (linesPerPage + 1) + rowNumber) = (dbGridView.Rows.Count)) Then

                    'scrie "Total"
                    yPos = topMargin + (rowNumber * 30) + 90
                    areaRect = New RectangleF(leftMargin + 550, yPos, 100, 30)
                    e.Graphics.DrawRectangle(Pens.Black, Rectangle.Truncate(areaRect))
                    e.Graphics.DrawString("Total:", myFontColvalBold, Brushes.Black, areaRect, myFormat)

                    areaRect = New RectangleF(leftMargin + 650, yPos, 100, 30)
                    e.Graphics.DrawString(frmRaportAvizeAnulate.ToolStripStatusLabel2.Text, myFontColvalBold, Brushes.Black, areaRect, myFormat)

                    'resetare variabile globale
                    pageCount = 0
                    pageTotal = 0
                    rowNumber = 1
                    e.HasMorePages = False
                    ' Exit Sub still passes through the Finally block below, so the fonts and
                    ' format are disposed on this path too.
                    Exit Sub
                End If

                'afisare date
                yPos = topMargin + (rowNumber * 30) + 90

                areaRect = New RectangleF(leftMargin, yPos, 100, 30)
                ' Row index is the page's first index plus the slot number. For example, page 2
                ' (pageCount 1), slot 5 reads row 36.
                cellContents = dbGridView.Rows(pageCount * (linesPerPage + 1) + rowNumber).Cells(0).Value.ToString()
                e.Graphics.DrawString(cellContents, myFontColval, Brushes.Black, areaRect, myFormat)

                areaRect = New RectangleF(leftMargin + 100, yPos, 100, 30)
                cellContents = dbGridView.Rows(pageCount * (linesPerPage + 1) + rowNumber).Cells(1).Value.ToString()
                e.Graphics.DrawString(cellContents, myFontColval, Brushes.Black, areaRect, myFormat)

                areaRect = New RectangleF(leftMargin + 200, yPos, 80, 30)
                cellContents = dbGridView.Rows(pageCount * (linesPerPage + 1) + rowNumber).Cells(2).Value.ToString()
                e.Graphics.DrawString(cellContents, myFontColval, Brushes.Black, areaRect, myFormat)

                areaRect = New RectangleF(leftMargin + 280, yPos, 150, 30)
                cellContents = dbGridView.Rows(pageCount * (linesPerPage + 1) + rowNumber).Cells(3).Value.ToString()
                e.Graphics.DrawString(cellContents, myFontColval, Brushes.Black, areaRect, myFormat)

                areaRect = New RectangleF(leftMargin + 430, yPos, 120, 30)
                cellContents = dbGridView.Rows(pageCount * (linesPerPage + 1) + rowNumber).Cells(4).Value.ToString()
                e.Graphics.DrawString(cellContents, myFontColval, Brushes.Black, areaRect, myFormat)

                areaRect = New RectangleF(leftMargin + 550, yPos, 100, 30)
                cellContents = dbGridView.Rows(pageCount * (linesPerPage + 1) + rowNumber).Cells(5).Value.ToString()
                e.Graphics.DrawString(cellContents, myFontColval, Brushes.Black, areaRect, myFormat)

                'scrie "Total" general 
                areaRect = New RectangleF(leftMargin + 650, yPos, 100, 30)
                cellContents = dbGridView.Rows(pageCount * (linesPerPage + 1) + rowNumber).Cells(6).Value.ToString()
                e.Graphics.DrawString(cellContents, myFontColval, Brushes.Black, areaRect, myFormat)

                ' When the loop ends without reaching Rows.Count, all 31 slots on this page held
                ' data rows.
                rowNumber = rowNumber + 1
            End While


            ' Moves to the next page; HasMorePages makes the PrintDocument raise PrintPage again
            ' for it.
            pageCount = pageCount + 1
            ' When no page remains, the fields are reset to their start values. The same
            ' PrintDocument is used again for the next preview or print.
            If pageCount < pageTotal Then
                e.HasMorePages = True
            Else
                'resetare variabile globale
                pageCount = 0
                pageTotal = 0
                rowNumber = 1
                e.HasMorePages = False

            End If
        End If
        Finally
            ' The fonts and StringFormat are created on every PrintPage call, so each call
            ' disposes its own set here.
            myFont.Dispose()
            myFontTitleComp.Dispose()
            myFontAntet.Dispose()
            myFontColval.Dispose()
            myFontColvalBold.Dispose()
            myFormat.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' Runs before the first page of each preview or print, so a run that stopped midway cannot
    ''' leave a stale page index or total.
    ''' </summary>
    Private Sub PrintDocument1_BeginPrint(ByVal sender As System.Object, ByVal e As System.Drawing.Printing.PrintEventArgs) Handles PrintDocument1.BeginPrint
        pageCount = 0
        pageTotal = 0
    End Sub

    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        ' Print-to-file, selection and page-range options are off, so the dialog only picks a
        ' printer and copies; every page is printed.
        PrintDialog1.AllowPrintToFile = False
        PrintDialog1.AllowSelection = False
        PrintDialog1.AllowSomePages = False
        PrintDialog1.Document = PrintDocument1

        If PrintDialog1.ShowDialog() = DialogResult.OK Then
            ' Copies the dialog's chosen printer and copy settings onto the document before
            ' printing.
            PrintDocument1.PrinterSettings = PrintDialog1.PrinterSettings
            ' previzualizarea (in Mono) lasa documentul legat de controlerul ei; tiparirea trebuie sa mearga la imprimanta
            PrintDocument1.PrintController = New ControlerTiparire()
            ' Print raises BeginPrint and then PrintPage once per page, using the same fields as
            ' the preview.
            PrintDocument1.Print()
        End If
    End Sub

End Class
