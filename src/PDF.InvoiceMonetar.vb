' Builds two PDF documents with PdfSharp from the row selected in the main form's grids: an
' invoice from DataGridView11 and a monetar from DataGridView1. Each procedure reads cells by
' position from the current selection, takes company details from InfoFirma and images from the
' database, and draws text, boxes and images at fixed coordinates on an 820 by 1070 page. It then
' saves the result to the path it was given. The invoice also calls Get_PS_Invoice and then reads
' its line items from the module-level arr, adding pages when the rows outgrow the item box. Both
' procedures check the demo flag and, when it is set, add DEMO to names and titles.
Imports ZedGraph
Imports PdfSharp
Imports PdfSharp.Drawing
Imports PdfSharp.Pdf
Imports Microsoft.Office.Interop

Partial Module PDF
    ' ================== Exporta Invoice ==========================================
    Public Sub ExportaPDF_Invoice(ByVal sFileName As String)
        ' Draws the invoice for the selected row of DataGridView11 and writes it to sFileName.
        ' Coordinates are points from the top-left corner of the page, offset by the 35-point
        ' margins. From top to bottom it draws the logo and issuer, the title and number, the
        ' recipient and shipping blocks, the comments, a row of six boxes, the item table, the
        ' totals and the signature. The settings object supplies the item row height and the
        ' separator-line option.
        Dim setdiag As New AppSettings(AppSettings.Config.PrivateFile)
        Dim i As Integer
        ' Cells are read by position from SelectedCells, and positions 0 to 30 are used below, so
        ' the selection must reach at least 31 cells of the row or an index goes out of range.
        Dim invoicedgrid As DataGridView = frmMain.DataGridView11
        Dim sAdresaEmitent As String = ""
        Dim nNrliniiInvoice As Integer
        Dim nInaltimeLinie As Byte
        Dim nRanduInvoice As Integer = 1

        ' Create new PDF document
        Dim document As PdfDocument = New PdfDocument
        document.Info.Title = "Invoice"
        ' Cell 2 is the invoice number and cell 3 its date, the same pair that is printed under
        ' the title further down.
        document.Info.Subject = "Invoice no. " & invoicedgrid.SelectedCells(2).Value.ToString & "/" & Format(invoicedgrid.SelectedCells(3).Value, "dd.MM.yyyy")
        document.Info.Creator = "pelvoDor PRO"
        document.Info.Author = General.sUtilizatorCurent
        ' CreationDate is a date, so the formatted text is read back with the same format and
        ' culture it was written with.
        document.Info.CreationDate = DateTime.ParseExact(Format(Now, "dd.MM.yyyy HH:mm:ss"), "dd.MM.yyyy HH:mm:ss", Globalization.CultureInfo.CurrentCulture)
        ' Create empty page
        Dim page As PdfPage = document.AddPage
        Dim nLeft_Margin As Single = 35
        Dim nTop_Margin As Single = 35

        ' A width of 820 holds the 750-point tables with 35 points on each side (35 + 750 + 35).
        page.Width = 820     ' custom size
        page.Height = 1070
        ' Get an XGraphics object for drawing
        Dim gfx As XGraphics = XGraphics.FromPdfPage(page)
        Dim xpen As New XPen(XColors.Black, 1)
        ' Unicode encoding with full font embedding lets non-ASCII characters in grid and company
        ' text render without the viewer needing Arial installed.
        Dim options As New XPdfFontOptions(PdfFontEncoding.Unicode, PdfFontEmbedding.Always)
        Dim font As XFont = New XFont("Arial", 24, XFontStyleEx.Bold, options)
        Dim font_header As XFont = New XFont("Arial", 14, XFontStyleEx.Bold, options)
        Dim font_norm As XFont = New XFont("Arial", 12, XFontStyleEx.Regular, options)
        Dim font_small As XFont = New XFont("Arial", 11, XFontStyleEx.Regular, options)

        ' setari pt production
        If setdiag.GetSetting("nNumarLiniiText") = "" Then
            ' Without the setting, rows are 30 points high, the same height a setting of 2 gives
            ' below.
            nInaltimeLinie = 30
        Else
            ' The setting is multiplied by 15 to give the row height in points; for example, 3
            ' gives 45. CByte only accepts 0 to 255, so the setting has to stay at 17 or less.
            nInaltimeLinie = CByte(Val(setdiag.GetSetting("nNumarLiniiText")) * 15)
        End If
        ' ===========================================


        Dim xlayout As XRect
        Dim sInfoEmitent As String = ""

        If General.bDemoVersion = True Then
            sInfoEmitent = setdiag.GetSetting("Denumire") & " DEMO"
        Else
            sInfoEmitent = General.sDenumireFirma
        End If
        ' The issuer block is the name, then the Sediul and Judetul values joined by a comma, then
        ' AlteInformatii. Unlike in the monetar, empty values are not skipped, so an empty field
        ' leaves a blank line or a lone comma.
        sInfoEmitent = sInfoEmitent & vbNewLine & InfoFirma.Get_InfoFirma("Sediul")
        sInfoEmitent = sInfoEmitent & ", " & InfoFirma.Get_InfoFirma("Judetul")
        sInfoEmitent = sInfoEmitent & vbNewLine & InfoFirma.Get_InfoFirma("AlteInformatii")
        ' The block starts just under the 80-point logo that is drawn at the top margin, in a box
        ' 210 wide and 50 high.
        xlayout = New XRect(nLeft_Margin + 2, nTop_Margin + 85, 210, 50)

        ' XTextFormatter wraps text to the width of its rectangle, and PdfSharp accepts only
        ' top-left alignment for it. That is why every tf.DrawString call passes TopLeft while
        ' single-line text goes through gfx.DrawString centred.
        Dim tf As New Layout.XTextFormatter(gfx)
        tf.DrawString(sInfoEmitent, font_norm, XBrushes.Black, xlayout, XStringFormats.TopLeft)
        ' Draw images
        gfx.DrawImage(FromGdiPlusImage(InfoFirma.GetImageFromDatabase("Sigla")), nLeft_Margin, nTop_Margin, 210, 80)

        ' The background image sits inside the item box, which runs from y 400 to 835. Because it
        ' is drawn before any item text, the rows print on top of it. It appears only on the first
        ' page.
        gfx.DrawImage(FromGdiPlusImage(InfoFirma.GetImageFromDatabase("Fundal")), nLeft_Margin + 158, nTop_Margin + 470, 435, 130)


        ' Draw the text
        If bDemoVersion = True Then
            ' The title is centred in a 200 by 30 box at the top right, above the number and date
            ' block at y 95.
            gfx.DrawString("INVOICE DEMO", font, XBrushes.Black, New XRect(nLeft_Margin + 500, nTop_Margin + 10, 200, 30), XStringFormats.Center)
        Else
            gfx.DrawString("INVOICE", font, XBrushes.Black, New XRect(nLeft_Margin + 500, nTop_Margin + 10, 200, 30), XStringFormats.Center)
        End If
        xlayout = New XRect(nLeft_Margin + 500, nTop_Margin + 60, 200, 30)
        Dim sInfoInvoice As String = "Invoice No. " & invoicedgrid.SelectedCells(2).Value.ToString & vbNewLine & "Date: " & Format(invoicedgrid.SelectedCells(3).Value, "dd.MM.yyyy")
        tf.DrawString(sInfoInvoice, font_norm, XBrushes.Black, xlayout, XStringFormats.TopLeft)

        ' The recipient block uses cells 5 to 11 on the left and the shipping block uses cells 12
        ' to 18 on the right. Each is 370 wide, so the left one ends at 405 and the right one
        ' starts at 415, leaving a 10-point gap.
        xlayout = New XRect(nLeft_Margin, nTop_Margin + 155, 370, 85)
        Dim sInfoTO As String = ""
        If bDemoVersion = True Then
            ' In demo mode the only difference is DEMO appended to the recipient name; the
            ' shipping block below does the same to its first line.
            sInfoTO = "TO: " & vbNewLine & "Name: " & invoicedgrid.SelectedCells(5).Value.ToString & " DEMO" & vbNewLine & "VAT#: " & invoicedgrid.SelectedCells(6).Value.ToString & vbNewLine & "Address: " & invoicedgrid.SelectedCells(7).Value.ToString & vbNewLine & "City: " & invoicedgrid.SelectedCells(8).Value.ToString & ", State: " & invoicedgrid.SelectedCells(9).Value.ToString & ", Zip code: " & invoicedgrid.SelectedCells(10).Value.ToString & vbNewLine & "Phone: " & invoicedgrid.SelectedCells(11).Value.ToString
        Else
            sInfoTO = "TO: " & vbNewLine & "Name: " & invoicedgrid.SelectedCells(5).Value.ToString & vbNewLine & "VAT#: " & invoicedgrid.SelectedCells(6).Value.ToString & vbNewLine & "Address: " & invoicedgrid.SelectedCells(7).Value.ToString & vbNewLine & "City: " & invoicedgrid.SelectedCells(8).Value.ToString & ", State: " & invoicedgrid.SelectedCells(9).Value.ToString & ", Zip code: " & invoicedgrid.SelectedCells(10).Value.ToString & vbNewLine & "Phone: " & invoicedgrid.SelectedCells(11).Value.ToString
        End If
        tf.DrawString(sInfoTO, font_norm, XBrushes.Black, xlayout, XStringFormats.TopLeft)

        xlayout = New XRect(nLeft_Margin + 380, nTop_Margin + 155, 370, 85)
        Dim sInfoSHIP As String = ""
        If bDemoVersion = True Then
            sInfoSHIP = "SHIP TO: " & vbNewLine & invoicedgrid.SelectedCells(12).Value.ToString & " DEMO" & vbNewLine & "VAT#: " & invoicedgrid.SelectedCells(13).Value.ToString & vbNewLine & "Address: " & invoicedgrid.SelectedCells(14).Value.ToString & vbNewLine & "City: " & invoicedgrid.SelectedCells(15).Value.ToString & ", State: " & invoicedgrid.SelectedCells(16).Value.ToString & ", Zip code: " & invoicedgrid.SelectedCells(17).Value.ToString & vbNewLine & "Phone: " & invoicedgrid.SelectedCells(18).Value.ToString
        Else
            sInfoSHIP = "SHIP TO: " & vbNewLine & invoicedgrid.SelectedCells(12).Value.ToString & vbNewLine & "VAT#: " & invoicedgrid.SelectedCells(13).Value.ToString & vbNewLine & "Address: " & invoicedgrid.SelectedCells(14).Value.ToString & vbNewLine & "City: " & invoicedgrid.SelectedCells(15).Value.ToString & ", State: " & invoicedgrid.SelectedCells(16).Value.ToString & ", Zip code: " & invoicedgrid.SelectedCells(17).Value.ToString & vbNewLine & "Phone: " & invoicedgrid.SelectedCells(18).Value.ToString
        End If
        tf.DrawString(sInfoSHIP, font_norm, XBrushes.Black, xlayout, XStringFormats.TopLeft)
        Dim sInfo As String
        ' Cell 30 fills a full-width box, 750 by 45, at y 275, just above the row of six boxes.
        sInfo = "Comments or special instructions: " & vbNewLine & invoicedgrid.SelectedCells(30).Value.ToString
        xlayout = New XRect(nLeft_Margin, nTop_Margin + 240, 750, 45)
        tf.DrawString(sInfo, font_norm, XBrushes.Black, xlayout, XStringFormats.TopLeft)
        ' ====================================
        gfx.DrawRectangle(xpen, nLeft_Margin, nTop_Margin + 295, 125, 30)
        ' Six boxes of 125 points at x offsets 0 to 625 fill the 750-point width at y 330. Each is
        ' drawn as a rectangle, and the same rectangle is then used as the text layout, with the
        ' label on the first line and one of cells 19 to 24 on the second.
        xlayout = New XRect(nLeft_Margin, nTop_Margin + 295, 125, 30)
        sInfo = "Sold by:" & vbNewLine & invoicedgrid.SelectedCells(19).Value.ToString
        tf.DrawString(sInfo, font_norm, XBrushes.Black, xlayout, XStringFormats.TopLeft)
        ' ====================================
        gfx.DrawRectangle(xpen, nLeft_Margin + 125, nTop_Margin + 295, 125, 30)
        xlayout = New XRect(nLeft_Margin + 125, nTop_Margin + 295, 125, 30)
        sInfo = "Order no:" & vbNewLine & invoicedgrid.SelectedCells(20).Value.ToString
        tf.DrawString(sInfo, font_norm, XBrushes.Black, xlayout, XStringFormats.TopLeft)
        ' ====================================
        gfx.DrawRectangle(xpen, nLeft_Margin + 250, nTop_Margin + 295, 125, 30)
        xlayout = New XRect(nLeft_Margin + 250, nTop_Margin + 295, 125, 30)
        ' Cell 21 is formatted as a date, the same way as the invoice date, instead of being
        ' printed with ToString.
        sInfo = "Date shipped:" & vbNewLine & Format(invoicedgrid.SelectedCells(21).Value, "dd.MM.yyyy")
        tf.DrawString(sInfo, font_norm, XBrushes.Black, xlayout, XStringFormats.TopLeft)
        ' ====================================
        gfx.DrawRectangle(xpen, nLeft_Margin + 375, nTop_Margin + 295, 125, 30)
        xlayout = New XRect(nLeft_Margin + 375, nTop_Margin + 295, 125, 30)
        sInfo = "F.O.B." & vbNewLine & invoicedgrid.SelectedCells(22).Value.ToString
        tf.DrawString(sInfo, font_norm, XBrushes.Black, xlayout, XStringFormats.TopLeft)
        ' ====================================
        gfx.DrawRectangle(xpen, nLeft_Margin + 500, nTop_Margin + 295, 125, 30)
        xlayout = New XRect(nLeft_Margin + 500, nTop_Margin + 295, 125, 30)
        sInfo = "Shipped via:" & vbNewLine & invoicedgrid.SelectedCells(23).Value.ToString
        tf.DrawString(sInfo, font_norm, XBrushes.Black, xlayout, XStringFormats.TopLeft)
        ' ====================================
        gfx.DrawRectangle(xpen, nLeft_Margin + 625, nTop_Margin + 295, 125, 30)
        xlayout = New XRect(nLeft_Margin + 625, nTop_Margin + 295, 125, 30)
        sInfo = "Terms:" & vbNewLine & invoicedgrid.SelectedCells(24).Value.ToString
        tf.DrawString(sInfo, font_norm, XBrushes.Black, xlayout, XStringFormats.TopLeft)

        ' coloane ========================-=================
        gfx.DrawRectangle(xpen, nLeft_Margin, nTop_Margin + 345, 125, 20)
        ' The column headers sit at y 380 and are 20 high. Their widths of 125, 375, 125 and 125
        ' must match the item box and the per-row cells in the loop, or the columns will not line
        ' up.
        gfx.DrawString("Quantity", font_header, XBrushes.Black, New XRect(nLeft_Margin, nTop_Margin + 345, 125, 20), XStringFormats.Center)
        gfx.DrawRectangle(xpen, nLeft_Margin + 125, nTop_Margin + 345, 375, 20)
        gfx.DrawString("Description", font_header, XBrushes.Black, New XRect(nLeft_Margin + 125, nTop_Margin + 345, 375, 20), XStringFormats.Center)
        gfx.DrawRectangle(xpen, nLeft_Margin + 500, nTop_Margin + 345, 125, 20)
        gfx.DrawString("Unit price", font_header, XBrushes.Black, New XRect(nLeft_Margin + 500, nTop_Margin + 345, 125, 20), XStringFormats.Center)
        gfx.DrawRectangle(xpen, nLeft_Margin + 625, nTop_Margin + 345, 125, 20)
        gfx.DrawString("Total", font_header, XBrushes.Black, New XRect(nLeft_Margin + 625, nTop_Margin + 345, 125, 20), XStringFormats.Center)


        Dim nIndex As Integer
        ' linii
        Dim nLungimeLinie As Integer = 435
        ' The item box is made of four tall rectangles that share edges and run 435 points down
        ' from y 400. nLungimeLinie is also the limit the loop checks to decide when a page is
        ' full.
        gfx.DrawRectangle(xpen, nLeft_Margin, nTop_Margin + 365, 125, nLungimeLinie)
        gfx.DrawRectangle(xpen, nLeft_Margin + 125, nTop_Margin + 365, 375, nLungimeLinie)
        gfx.DrawRectangle(xpen, nLeft_Margin + 500, nTop_Margin + 365, 125, nLungimeLinie)
        gfx.DrawRectangle(xpen, nLeft_Margin + 625, nTop_Margin + 365, 125, nLungimeLinie)

        ' Get_PS_Invoice is called with the value of cell 0, and arr is read right after it, so
        ' the call has to come before the array is taken.
        Get_PS_Invoice(invoicedgrid.SelectedCells(0).Value.ToString)
        ' The entries are consumed four per row in column order: quantity, description, unit price
        ' and total. An empty array skips the loop and leaves the item box blank.
        Dim myarray() As String = DirectCast(arr.ToArray(GetType(String)), String())
        ' The / operator gives a floating-point result that is converted to Integer, so the row
        ' count relies on the entry count being a multiple of four. For example, 12 entries give 3
        ' rows.
        Dim nNrInregPS As Integer = (myarray.Length) / 4

        ' nIndex starts at 0 and advances by four per row, so row n reads entries 4(n-1) to
        ' 4(n-1)+3. Row n starts at y = 400 + (n - nPrimulRand) * row height. A row that would
        ' cross the bottom of the item box at 835 starts a new page with the same box, so with
        ' 30-point rows each page holds 14 rows and the totals land on the last page.
        Dim nPrimulRand As Integer = 1
        For nRanduInvoice = 1 To nNrInregPS
            ' The check counts the current row as already placed. With 30-point rows, the 15th row
            ' of a page gives 15 * 30 = 450, which is more than 435, so that row opens a new page.
            If (nRanduInvoice - nPrimulRand + 1) * nInaltimeLinie > nLungimeLinie Then
                ' Pages added here get only the four empty column boxes. The header, column titles
                ' and background image are drawn on the first page alone.
                page = document.AddPage
                page.Width = 820
                page.Height = 1070
                gfx = XGraphics.FromPdfPage(page)
                ' A new formatter is needed because the old one draws through the previous page's
                ' graphics object.
                tf = New Layout.XTextFormatter(gfx)
                gfx.DrawRectangle(xpen, nLeft_Margin, nTop_Margin + 365, 125, nLungimeLinie)
                gfx.DrawRectangle(xpen, nLeft_Margin + 125, nTop_Margin + 365, 375, nLungimeLinie)
                gfx.DrawRectangle(xpen, nLeft_Margin + 500, nTop_Margin + 365, 125, nLungimeLinie)
                gfx.DrawRectangle(xpen, nLeft_Margin + 625, nTop_Margin + 365, 125, nLungimeLinie)
                ' Setting the base row to the current row makes its offset zero, so it is drawn at
                ' the top of the new box.
                nPrimulRand = nRanduInvoice
            End If
            ' Quantity, unit price and total are centred on one line in their cells, while the
            ' description is wrapped.
            gfx.DrawString(myarray(nIndex), font_norm, XBrushes.Black, New XRect(nLeft_Margin, nTop_Margin + 365 + (nRanduInvoice - nPrimulRand) * nInaltimeLinie, 125, nInaltimeLinie), XStringFormats.Center)
            nIndex += 1
            xlayout = New XRect(nLeft_Margin + 125, nTop_Margin + 365 + (nRanduInvoice - nPrimulRand) * nInaltimeLinie, 375, nInaltimeLinie)
            ' The description is wrapped to 375 points and starts at the top of its row. A taller
            ' row height from the setting gives room for more wrapped lines before they reach the
            ' next row.
            tf.DrawString(myarray(nIndex), font_norm, XBrushes.Black, xlayout, XStringFormats.TopLeft)
            nIndex += 1
            gfx.DrawString(myarray(nIndex), font_norm, XBrushes.Black, New XRect(nLeft_Margin + 500, nTop_Margin + 365 + (nRanduInvoice - nPrimulRand) * nInaltimeLinie, 125, nInaltimeLinie), XStringFormats.Center)
            nIndex += 1
            gfx.DrawString(myarray(nIndex), font_norm, XBrushes.Black, New XRect(nLeft_Margin + 625, nTop_Margin + 365 + (nRanduInvoice - nPrimulRand) * nInaltimeLinie, 125, nInaltimeLinie), XStringFormats.Center)
            nIndex += 1

            ' The outer check keeps an empty setting from reaching the Boolean comparison, because
            ' converting an empty string to Boolean throws. When the option is on, each line is
            ' drawn at the top edge of its row across the full 750 width, so the first row's line
            ' falls on the top of the box.
            If setdiag.GetSetting("bLinieDespartitoare") <> "" Then
                If setdiag.GetSetting("bLinieDespartitoare") = True Then
                    gfx.DrawLine(xpen, nLeft_Margin, nTop_Margin + 365 + ((nRanduInvoice - nPrimulRand) * nInaltimeLinie), nLeft_Margin + 750, nTop_Margin + 365 + ((nRanduInvoice - nPrimulRand) * nInaltimeLinie))
                End If
            End If
        Next




        ' The totals start at y 835, the bottom edge of the item box, in five rows of 30 that end
        ' at 985. Each label is centred in an 80-wide rectangle to the left of its 125-wide value
        ' box at x 660.
        Dim nPozYtot As Integer = 800
        gfx.DrawString("Subtotal:", font_norm, XBrushes.Black, New XRect(nLeft_Margin + 560, nTop_Margin + nPozYtot, 80, 30), XStringFormats.Center)
        gfx.DrawRectangle(xpen, nLeft_Margin + 625, nTop_Margin + nPozYtot, 125, 30)
        ' Cell 4 is written before the subtotal, sales tax, shipping and total amounts (cells 25,
        ' 27, 28 and 29). The tax rate from cell 26 gets a percent sign instead.
        Dim sString As String = invoicedgrid.SelectedCells(4).Value.ToString & " " & invoicedgrid.SelectedCells(25).Value.ToString
        gfx.DrawString(sString, font_header, XBrushes.Black, New XRect(nLeft_Margin + 625, nTop_Margin + nPozYtot, 125, 30), XStringFormats.Center)

        gfx.DrawString("TAX Rate:", font_norm, XBrushes.Black, New XRect(nLeft_Margin + 555, nTop_Margin + nPozYtot + 30, 80, 30), XStringFormats.Center)
        gfx.DrawRectangle(xpen, nLeft_Margin + 625, nTop_Margin + nPozYtot + 30, 125, 30)
        sString = invoicedgrid.SelectedCells(26).Value.ToString & "%"
        gfx.DrawString(sString, font_header, XBrushes.Black, New XRect(nLeft_Margin + 625, nTop_Margin + nPozYtot + 30, 125, 30), XStringFormats.Center)

        gfx.DrawString("Sales TAX:", font_norm, XBrushes.Black, New XRect(nLeft_Margin + 550, nTop_Margin + nPozYtot + 60, 80, 30), XStringFormats.Center)
        gfx.DrawRectangle(xpen, nLeft_Margin + 625, nTop_Margin + nPozYtot + 60, 125, 30)
        sString = invoicedgrid.SelectedCells(4).Value.ToString & " " & invoicedgrid.SelectedCells(27).Value.ToString
        gfx.DrawString(sString, font_header, XBrushes.Black, New XRect(nLeft_Margin + 625, nTop_Margin + nPozYtot + 60, 125, 30), XStringFormats.Center)

        gfx.DrawString("Shipping & handling:", font_norm, XBrushes.Black, New XRect(nLeft_Margin + 526, nTop_Margin + nPozYtot + 90, 80, 30), XStringFormats.Center)
        gfx.DrawRectangle(xpen, nLeft_Margin + 625, nTop_Margin + nPozYtot + 90, 125, 30)
        sString = invoicedgrid.SelectedCells(4).Value.ToString & " " & invoicedgrid.SelectedCells(28).Value.ToString
        gfx.DrawString(sString, font_header, XBrushes.Black, New XRect(nLeft_Margin + 625, nTop_Margin + nPozYtot + 90, 125, 30), XStringFormats.Center)

        gfx.DrawString("TOTAL:", font_norm, XBrushes.Black, New XRect(nLeft_Margin + 560, nTop_Margin + nPozYtot + 120, 80, 30), XStringFormats.Center)
        gfx.DrawRectangle(xpen, nLeft_Margin + 625, nTop_Margin + nPozYtot + 120, 125, 30)
        sString = invoicedgrid.SelectedCells(4).Value.ToString & " " & invoicedgrid.SelectedCells(29).Value.ToString
        gfx.DrawString(sString, font_header, XBrushes.Black, New XRect(nLeft_Margin + 625, nTop_Margin + nPozYtot + 120, 125, 30), XStringFormats.Center)


        ' Semnatura
        gfx.DrawImage(FromGdiPlusImage(InfoFirma.GetImageFromDatabase("SemnaturaStampila")), nLeft_Margin, nTop_Margin + 864, 140, 150 - 14)
        ' The signature image covers y 899 to 1035, so this caption at y 985 overlaps its lower
        ' part. Because the caption is drawn after the image, it prints on top.
        gfx.DrawString("Provider signature & stamp", font_norm, XBrushes.Black, New XRect(nLeft_Margin, nTop_Margin + 950, 300, 50), XStringFormats.Center)
        ' The footer sits at the right, level with the signature caption and just below the last
        ' totals row.
        gfx.DrawString("Printed with pelvoDor PRO", font_small, XBrushes.Black, New XRect(nLeft_Margin + 625, nTop_Margin + 950, 100, 20), XStringFormats.TopLeft)
        ' Save the document...
        document.Save(sFileName)

    End Sub

    ' ================== Exporta Monetar ==========================================
    Public Sub ExportaPDF_Monetar(ByVal sFileName As String)
        ' Draws the monetar for the selected row of DataGridView1 inside a single 750 by 450 frame
        ' on one page and writes it to sFileName. The issuer is at the top left, the title and
        ' number box in the middle, and the logo at the top right, followed by the denomination
        ' table, the total and the signature. Nothing here adds a second page, so all content must
        ' fit the frame.
        Dim sAdresaEmitent As String = ""
        Dim setdiag As New AppSettings(AppSettings.Config.PrivateFile)
        Dim dgvMonetar As DataGridView = frmMain.DataGridView1

        ' Create new PDF document
        Dim document As PdfDocument = New PdfDocument
        document.Info.Title = "Monetar"
        ' This reads the same grid as dgvMonetar. Cell 1 is the number, cell 2 the date and cell
        ' 0 the series.
        document.Info.Subject = "Monetar nr. " & frmMain.DataGridView1.SelectedCells(1).Value.ToString & "/" & Format(frmMain.DataGridView1.SelectedCells(2).Value, "dd.MM.yyyy") & " seria " & frmMain.DataGridView1.SelectedCells(0).Value.ToString
        document.Info.Creator = "pelvoDor PRO"
        document.Info.Author = General.sUtilizatorCurent
        document.Info.CreationDate = DateTime.ParseExact(Format(Now, "dd.MM.yyyy HH:mm:ss"), "dd.MM.yyyy HH:mm:ss", Globalization.CultureInfo.CurrentCulture)
        ' Create empty page
        Dim page As PdfPage = document.AddPage
        Dim nLeft_Margin As Single = 35
        Dim nTop_Margin As Single = 35

        page.Width = 820     ' custom size
        page.Height = 1070
        ' Get an XGraphics object for drawing
        Dim gfx As XGraphics = XGraphics.FromPdfPage(page)
        Dim options As New XPdfFontOptions(PdfFontEncoding.Unicode, PdfFontEmbedding.Always)
        Dim font As XFont = New XFont("Arial", 24, XFontStyleEx.Bold, options)
        Dim font_header As XFont = New XFont("Arial", 14, XFontStyleEx.Bold, options)
        Dim font_norm As XFont = New XFont("Arial", 12, XFontStyleEx.Regular, options)
        Dim font_small As XFont = New XFont("Arial", 11, XFontStyleEx.Regular, options)

        Dim xpen As New XPen(XColors.Black, 1)
        ' The frame runs from (35, 35) to (785, 485), and every element except the footer is
        ' placed inside it.
        gfx.DrawRectangle(xpen, nLeft_Margin, nTop_Margin, 750, 450)

        If bDemoVersion = True Then
            gfx.DrawString("MONETAR DEMO", font, XBrushes.Black, New XRect(nLeft_Margin + 260, nTop_Margin + 20, 230, 40), XStringFormats.Center)
        Else
            gfx.DrawString("MONETAR", font, XBrushes.Black, New XRect(nLeft_Margin + 260, nTop_Margin + 20, 210, 40), XStringFormats.Center)
        End If

        ' Each issuer line is added only when its InfoFirma value is not empty. The first line
        ' depends on Denumire even outside demo mode, where sDenumireFirma is printed instead. If
        ' Denumire is empty, the text starts with a newline and its first line is blank.
        If InfoFirma.Get_InfoFirma("Denumire") <> "" Then
            If bDemoVersion = True Then
                sAdresaEmitent = "Furnizor: " & InfoFirma.Get_InfoFirma("Denumire") & " DEMO"
            Else
                sAdresaEmitent = "Furnizor: " & sDenumireFirma
            End If
        End If
        If InfoFirma.Get_InfoFirma("NrRegCom") <> "" Then
            sAdresaEmitent = sAdresaEmitent & vbNewLine & "Nr. Reg. Com.: " & InfoFirma.Get_InfoFirma("NrRegCom")
        End If
        If InfoFirma.Get_InfoFirma("CIF_CNP") <> "" Then
            sAdresaEmitent = sAdresaEmitent & vbNewLine & "C.I.F. / C.N.P.: " & InfoFirma.Get_InfoFirma("CIF_CNP")
        End If
        If InfoFirma.Get_InfoFirma("Sediul") <> "" Then
            sAdresaEmitent = sAdresaEmitent & vbNewLine & "Sediul: " & InfoFirma.Get_InfoFirma("Sediul")
        End If
        If InfoFirma.Get_InfoFirma("Judetul") <> "" Then
            sAdresaEmitent = sAdresaEmitent & vbNewLine & "Judeţul: " & InfoFirma.Get_InfoFirma("Judetul")
        End If
        If InfoFirma.Get_InfoFirma("CapitalSocial") <> "" Then
            sAdresaEmitent = sAdresaEmitent & vbNewLine & "Capital social: " & InfoFirma.Get_InfoFirma("CapitalSocial")
        End If
        If InfoFirma.Get_InfoFirma("AlteInformatii") <> "" Then
            sAdresaEmitent = sAdresaEmitent & vbNewLine & InfoFirma.Get_InfoFirma("AlteInformatii")
        End If

        ' The issuer text gets 270 by 170 points at the top left, inset 2 points from the frame,
        ' and the title and number box start just to the right of it at x 305.
        Dim xlayout As New XRect(nLeft_Margin + 2, nTop_Margin + 2, 270, 170)
        Dim tf As New Layout.XTextFormatter(gfx)
        tf.DrawString(sAdresaEmitent, font_norm, XBrushes.Black, xlayout, XStringFormats.TopLeft)

        ' Create layout rectangle...
        gfx.DrawRectangle(xpen, nLeft_Margin + 270, nTop_Margin + 60, 210, 75)
        ' The text rectangle is inset 3 points from the drawn box so the wrapped lines do not
        ' touch its border.
        xlayout = New XRect(nLeft_Margin + 270 + 3, nTop_Margin + 60 + 3, 210, 72)
        ' Cells 0 to 4 fill the box: number, series, date, then the Magazin and Casa values.
        Dim sInfoMon As String = "Nr.: " & dgvMonetar.SelectedCells(1).Value.ToString & vbNewLine & "Serie: " & dgvMonetar.SelectedCells(0).Value.ToString & vbNewLine & "Data: " & Format(dgvMonetar.SelectedCells(2).Value, "dd.MM.yyyy") & vbNewLine & "Magazin: " & dgvMonetar.SelectedCells(3).Value.ToString & vbNewLine & "Casa: " & dgvMonetar.SelectedCells(4).Value.ToString
        tf.DrawString(sInfoMon, font_norm, XBrushes.Black, xlayout, XStringFormats.TopLeft)

        ' Three text blocks share y 185 and the same font, so their lines line up row by row:
        ' counts at x 275 in a 30-wide column, the fixed denomination labels at 305 and the
        ' equivalents at 405. All three have eleven lines in the same order, from 500 LEI down to
        ' 1 ban, and that order must stay the same in all of them.
        xlayout = New XRect(nLeft_Margin + 270, nTop_Margin + 150, 100, 350)
        Dim sBani As String = "buc. X 500 LEI" & vbNewLine & "buc. X 200 LEI" & vbNewLine & "buc. X 100 LEI" & vbNewLine & "buc. X 50 LEI" & vbNewLine & "buc. X 10 LEI" & vbNewLine & "buc. X 5 LEI" & vbNewLine & "buc. X 1 LEU" & vbNewLine & "buc. X 50 bani" & vbNewLine & "buc. X 10 bani" & vbNewLine & "buc. X 5 bani" & vbNewLine & "buc. X 1 ban"
        tf.DrawString(sBani, font_norm, XBrushes.Black, xlayout, XStringFormats.TopLeft)

        xlayout = New XRect(nLeft_Margin + 240, nTop_Margin + 150, 30, 350)
        ' Counts come from the odd cells 5 to 25 and the matching equivalents from the even cells
        ' 6 to 26. Denomination k, counted from 0 for 500 LEI, uses cells 5 + 2k and 6 + 2k, so
        ' 100 LEI at k = 2 reads cells 9 and 10.
        Dim sNumarBani As String = dgvMonetar.SelectedCells(5).Value.ToString & vbNewLine & dgvMonetar.SelectedCells(7).Value.ToString & vbNewLine & dgvMonetar.SelectedCells(9).Value.ToString & vbNewLine & dgvMonetar.SelectedCells(11).Value.ToString & vbNewLine & dgvMonetar.SelectedCells(13).Value.ToString & vbNewLine & dgvMonetar.SelectedCells(15).Value.ToString & vbNewLine & dgvMonetar.SelectedCells(17).Value.ToString & vbNewLine & dgvMonetar.SelectedCells(19).Value.ToString & vbNewLine & dgvMonetar.SelectedCells(21).Value.ToString & vbNewLine & dgvMonetar.SelectedCells(23).Value.ToString & vbNewLine & dgvMonetar.SelectedCells(25).Value.ToString

        tf.DrawString(sNumarBani, font_norm, XBrushes.Black, xlayout, XStringFormats.TopLeft)

        xlayout = New XRect(nLeft_Margin + 370, nTop_Margin + 150, 260, 350)
        Dim sNumarEchivalent As String = dgvMonetar.SelectedCells(6).Value.ToString & vbNewLine & dgvMonetar.SelectedCells(8).Value.ToString & vbNewLine & dgvMonetar.SelectedCells(10).Value.ToString & vbNewLine & dgvMonetar.SelectedCells(12).Value.ToString & vbNewLine & dgvMonetar.SelectedCells(14).Value.ToString & vbNewLine & dgvMonetar.SelectedCells(16).Value.ToString & vbNewLine & dgvMonetar.SelectedCells(18).Value.ToString & vbNewLine & dgvMonetar.SelectedCells(20).Value.ToString & vbNewLine & dgvMonetar.SelectedCells(22).Value.ToString & vbNewLine & dgvMonetar.SelectedCells(24).Value.ToString & vbNewLine & dgvMonetar.SelectedCells(26).Value.ToString
        tf.DrawString(sNumarEchivalent, font_norm, XBrushes.Black, xlayout, XStringFormats.TopLeft)

        ' The total from cell 27 is printed in the header font at y 355, below the eleven
        ' denomination lines, with LEI added after it.
        xlayout = New XRect(nLeft_Margin + 300, nTop_Margin + 320, 450, 20)
        Dim sTotal As String = "TOTAL: " & dgvMonetar.SelectedCells(27).Value.ToString & " LEI"
        tf.DrawString(sTotal, font_header, XBrushes.Black, xlayout, XStringFormats.TopLeft)

        gfx.DrawImage(FromGdiPlusImage(InfoFirma.GetImageFromDatabase("SemnaturaStampila")), nLeft_Margin + 608, nTop_Margin + 312, 140, 150 - 14)
        ' The signature image spans x 643 to 783 and y 347 to 483. The caption's 190-wide
        ' rectangle overlaps it, and because the caption is drawn after the image it prints on
        ' top.
        xlayout = New XRect(nLeft_Margin + 560, nTop_Margin + 350, 190, 20)
        tf.DrawString("Semnătura,", font_norm, XBrushes.Black, xlayout, XStringFormats.TopLeft)

        ' The footer sits at y 487, just below the frame's bottom edge at 485.
        gfx.DrawString("Tipărit cu pelvoDor PRO", font_small, XBrushes.Black, New XRect(nLeft_Margin + 625, nTop_Margin + 452, 100, 20), XStringFormats.TopLeft)
        ' Draw logo
        gfx.DrawImage(FromGdiPlusImage(InfoFirma.GetImageFromDatabase("Sigla")), nLeft_Margin + 530, nTop_Margin + 10, 210, 80)
        ' Save the document...
        document.Save(sFileName)
    End Sub

End Module
