' Prepares and prints a cash payment order for the row selected in frmMain.DataGridView13. When
' the form loads, it copies the amount and purpose from that selection and spells the amount out
' in lei and bani. The cashier and the beneficiary come from the two name lists, whose selection
' looks up identity data in the Angajati table, or from the frmAngajati picker, which returns its
' choice through the shared arr list. Both action buttons run the same field checks in the same
' order. One then opens frmDispozitieDePlataTip and the other exports a one-page PDF through
' PDFsharp, which reads the labels, boxes and grid selection again while drawing.
Imports System.Data.SqlClient
Imports PdfSharp
Imports PdfSharp.Drawing
Imports PdfSharp.Drawing.Layout
Imports PdfSharp.Pdf

''' <summary>
''' The state used here lives in the controls and in the shared values arr, bSelectButt,
''' bDemoVersion and sUtilizatorCurent.
''' </summary>
Public Class frmDispozitieDePlata

    Private Sub frmDispozitieDePlata_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        ' Disposing on close means the next use of the default form instance builds a new form, so
        ' Load runs again and reads the grid selection afresh instead of showing the previous
        ' order's fields.
        Me.Dispose()
    End Sub

    Private Sub frmDispozitieDePlata_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        SQL.PopuleazaComboBoxCuAngajati(ComboBox1)
        SQL.PopuleazaComboBoxCuAngajati(ComboBox2)
        Dim s As String    'partea intreaga (lei)
        Dim sBani As String    'partea zecimala (bani)

        Dim J As Integer
        Dim S7 As String
        Dim i1, j1 As Integer
        Dim S8 As String

        ' SelectedCells(5) is read as the amount and SelectedCells(3) as the purpose, so the
        ' grid's selection must hold at least six cells. Label7 keeps the cell's own text, and
        ' that is what the PDF prints as the figure.
        Label7.Text = frmMain.DataGridView13.SelectedCells(5).Value.ToString
        J = 1
        ' The pattern's separators follow the current culture. With a comma as decimal separator,
        ' 1234.5 becomes "1.234,50"; with a comma as group separator it becomes "1,234.50".
        S7 = CDbl(frmMain.DataGridView13.SelectedCells(5).Value).ToString("#,##0.00")
        j1 = Len(S7)
        ' J ends on the last decimal separator of the current culture in S7. It stays 1 only when
        ' there is none, because the pattern always starts with a digit.
        For i1 = 1 To j1
            ' The separator is taken from the same culture the pattern used, so the search matches
            ' what ToString wrote. Comparing one character at a time can only find a
            ' single-character separator.
            If (Mid(S7, i1, 1) = System.Globalization.NumberFormatInfo.CurrentInfo.NumberDecimalSeparator) Then
                J = i1
            End If
        Next

        If J = 1 Then
            ' With no separator found, the whole formatted text goes to Num2Words.GetAllLitera in
            ' one call.
            S8 = Num2Words.GetAllLitera(S7) + " lei"
        Else
            ' s is the text up to and including that separator, and sBani is everything after it.
            ' For "1.234,50", J is 6, s is "1.234," and sBani is "50".
            s = Mid(S7, 1, J)
            sBani = Mid(S7, J + 1, Len(S7) - J)
            ' Val reads the decimal digits, so "00" gives 0 and the amount is spelled in lei only.
            ' In that case the whole S7, separator and zeros included, is what gets passed.
            If Val(sBani) = 0 Then
                S8 = Num2Words.GetAllLitera(S7) + " lei"
            Else
                ' Lei and bani are spelled in two separate calls, and the lei part is passed with
                ' its trailing separator still attached.
                S8 = Num2Words.GetAllLitera(s) + " lei si " + Num2Words.GetAllLitera(sBani) + " bani"
            End If
        End If

        Label2.Text = S8
        Label8.Text = frmMain.DataGridView13.SelectedCells(3).Value.ToString
    End Sub

    Private Sub Button9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button9.Click
        Dim arrData As String()
        ' bSelectButt is True only while frmAngajati is open from here. arr is emptied first, so
        ' an empty arr afterwards means nothing was picked, not a choice left over from an earlier
        ' call.
        bSelectButt = True
        arr.Clear()
        frmAngajati.ShowDialog()
        ' The first three entries are read as name, identity series and identity number, so a
        ' non-empty result must hold at least three.
        arrData = CType(arr.ToArray(GetType(String)), String())
        ' An empty result leaves the cashier fields as they were.
        If arrData.Length = 0 Then
        Else
            ComboBox1.Text = arrData(0)
            TextBox1.Text = arrData(1)
            TextBox2.Text = arrData(2)
        End If
        bSelectButt = False
    End Sub

    Private Sub ComboBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox1.SelectedIndexChanged
        Dim cnString As String = My.Settings.pelvoDorConnectionString
        Dim cmd As New SqlCommand
        Dim myDataReader As SqlDataReader
        Me.Cursor = Cursors.WaitCursor
        Dim cn As New SqlConnection(cnString)
        Try
            cn.Open()
            cmd = cn.CreateCommand
            ' The lookup matches the exact name. If several employees share it, the loop leaves
            ' the last row's values; if none match, TextBox1 and TextBox2 keep what they held.
            cmd.CommandText = "SELECT CIBI_Seria, CIBI_Numarul FROM Angajati WHERE NumePrenume=@NumePrenume"
            cmd.Parameters.AddWithValue("@NumePrenume", ComboBox1.Text)
            myDataReader = cmd.ExecuteReader()
            While (myDataReader.Read())
                TextBox1.Text = myDataReader.Item(0).ToString()
                TextBox2.Text = myDataReader.Item(1).ToString()
            End While
            myDataReader.Close()
            Me.Cursor = Cursors.Arrow
        Catch ex As Exception
            ' The cursor is reset on both the success and error paths, so a failed query does not
            ' leave the wait cursor showing.
            Me.Cursor = Cursors.Arrow
            MsgBox("Eroare (GetAngajatInfo - Casier): " + vbCrLf + "Sursă: " + ex.Source + vbCrLf + "Mesaj: " + ex.Message, MsgBoxStyle.Exclamation, "pelvoDor PRO")
        Finally
            ' The Finally closes and disposes the connection and command in every case, including
            ' when Open itself throws.
            cn.Close()
            cn.Dispose()
            cmd.Dispose()
        End Try
    End Sub


    Private Sub Button22_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button22.Click
        ' The checks stop at the first empty field, in this order: cashier name, cashier series
        ' and number, TextBox3, beneficiary name, document type, beneficiary series and number.
        ' The empty control gets focus and is flashed. A field holding only spaces passes.
        If ComboBox1.Text = "" Then
            MsgBox("Introduceți numele și prenumele casierului!", MsgBoxStyle.Exclamation, "pelvoDor PRO")
            ComboBox1.Focus()
            FlashComboBox(ComboBox1)
            Exit Sub
        End If

        If TextBox1.Text = "" Then
            MsgBox("Introduceţi seria actului de identitate al casierului!", MsgBoxStyle.Exclamation, "pelvoDor PRO")
            TextBox1.Focus()
            FlashTextBox(TextBox1)
            Exit Sub
        End If

        If TextBox2.Text = "" Then
            MsgBox("Introduceţi numărul actului de identitate al casierului!", MsgBoxStyle.Exclamation, "pelvoDor PRO")
            TextBox2.Focus()
            FlashTextBox(TextBox2)
            Exit Sub
        End If

        If TextBox3.Text = "" Then
            MsgBox("Introduceţi funcția casierului!", MsgBoxStyle.Exclamation, "pelvoDor PRO")
            TextBox3.Focus()
            FlashTextBox(TextBox3)
            Exit Sub
        End If

        If ComboBox2.Text = "" Then
            MsgBox("Introduceți numele și prenumele beneficiarului!", MsgBoxStyle.Exclamation, "pelvoDor PRO")
            ComboBox2.Focus()
            FlashComboBox(ComboBox2)
            Exit Sub
        End If

        If ComboBox3.Text = "" Then
            MsgBox("Introduceți actul de identitate beneficiarului!", MsgBoxStyle.Exclamation, "pelvoDor PRO")
            ComboBox3.Focus()
            FlashComboBox(ComboBox3)
            Exit Sub
        End If

        If TextBox6.Text = "" Then
            MsgBox("Introduceţi seria actului de identitate al beneficiarului!", MsgBoxStyle.Exclamation, "pelvoDor PRO")
            TextBox6.Focus()
            FlashTextBox(TextBox6)
            Exit Sub
        End If

        If TextBox4.Text = "" Then
            MsgBox("Introduceţi numărul actului de identitate al beneficiarului!", MsgBoxStyle.Exclamation, "pelvoDor PRO")
            TextBox4.Focus()
            FlashTextBox(TextBox4)
            Exit Sub
        End If

        ' This is reached only when every field is filled. The dialog is modal, so the handler
        ' returns only after it closes.
        frmDispozitieDePlataTip.ShowDialog()
    End Sub

    Private Sub ComboBox2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox2.SelectedIndexChanged
        Dim cnString As String = My.Settings.pelvoDorConnectionString
        Dim cmd As New SqlCommand
        Dim myDataReader As SqlDataReader
        Me.Cursor = Cursors.WaitCursor
        Dim cn As New SqlConnection(cnString)
        Try
            cn.Open()
            cmd = cn.CreateCommand
            ' Unlike the cashier lookup, this one also reads Functia into TextBox3, which the PDF
            ' prints on the beneficiary's "Funcția (calitatea)" line.
            cmd.CommandText = "SELECT CIBI_Seria, CIBI_Numarul, Functia FROM Angajati WHERE NumePrenume=@NumePrenume"
            cmd.Parameters.AddWithValue("@NumePrenume", ComboBox2.Text)
            myDataReader = cmd.ExecuteReader()
            ' As with the cashier, duplicate names leave the last row's values, and no match
            ' leaves all three boxes unchanged.
            While (myDataReader.Read())
                TextBox6.Text = myDataReader.Item(0).ToString()
                TextBox4.Text = myDataReader.Item(1).ToString()
                TextBox3.Text = myDataReader.Item(2).ToString()
            End While
            myDataReader.Close()
            Me.Cursor = Cursors.Arrow
        Catch ex As Exception
            Me.Cursor = Cursors.Arrow
            MsgBox("Eroare (GetAngajatInfo - Beneficiar): " + vbCrLf + "Sursă: " + ex.Source + vbCrLf + "Mesaj: " + ex.Message, MsgBoxStyle.Exclamation, "pelvoDor PRO")
        Finally
            cn.Close()
            cn.Dispose()
            cmd.Dispose()
        End Try
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Dim arrData As String()
        bSelectButt = True
        arr.Clear()
        frmAngajati.ShowDialog()
        ' A non-empty result must hold at least five entries here, since index 4 is read. Index 3
        ' is not used.
        arrData = CType(arr.ToArray(GetType(String)), String())
        If arrData.Length = 0 Then
        Else
            ComboBox2.Text = arrData(0)
            TextBox6.Text = arrData(1)
            TextBox4.Text = arrData(2)
            ' Index 4 fills TextBox3, the same box the beneficiary lookup fills with Functia.
            TextBox3.Text = arrData(4)
        End If
        bSelectButt = False
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim sFileName As String
        ' These checks repeat those of Button22_Click field for field, so both actions demand the
        ' same inputs.
        If ComboBox1.Text = "" Then
            MsgBox("Introduceți numele și prenumele casierului!", MsgBoxStyle.Exclamation, "pelvoDor PRO")
            ComboBox1.Focus()
            FlashComboBox(ComboBox1)
            Exit Sub
        End If

        If TextBox1.Text = "" Then
            MsgBox("Introduceţi seria actului de identitate al casierului!", MsgBoxStyle.Exclamation, "pelvoDor PRO")
            TextBox1.Focus()
            FlashTextBox(TextBox1)
            Exit Sub
        End If

        If TextBox2.Text = "" Then
            MsgBox("Introduceţi numărul actului de identitate al casierului!", MsgBoxStyle.Exclamation, "pelvoDor PRO")
            TextBox2.Focus()
            FlashTextBox(TextBox2)
            Exit Sub
        End If

        If TextBox3.Text = "" Then
            MsgBox("Introduceţi funcția casierului!", MsgBoxStyle.Exclamation, "pelvoDor PRO")
            TextBox3.Focus()
            FlashTextBox(TextBox3)
            Exit Sub
        End If

        If ComboBox2.Text = "" Then
            MsgBox("Introduceți numele și prenumele beneficiarului!", MsgBoxStyle.Exclamation, "pelvoDor PRO")
            ComboBox2.Focus()
            FlashComboBox(ComboBox2)
            Exit Sub
        End If

        If ComboBox3.Text = "" Then
            MsgBox("Introduceți actul de identitate beneficiarului!", MsgBoxStyle.Exclamation, "pelvoDor PRO")
            ComboBox3.Focus()
            FlashComboBox(ComboBox3)
            Exit Sub
        End If

        If TextBox6.Text = "" Then
            MsgBox("Introduceţi seria actului de identitate al beneficiarului!", MsgBoxStyle.Exclamation, "pelvoDor PRO")
            TextBox6.Focus()
            FlashTextBox(TextBox6)
            Exit Sub
        End If

        If TextBox4.Text = "" Then
            MsgBox("Introduceţi numărul actului de identitate al beneficiarului!", MsgBoxStyle.Exclamation, "pelvoDor PRO")
            TextBox4.Focus()
            FlashTextBox(TextBox4)
            Exit Sub
        End If

        ' The dialog starts in the application folder with the default name "document".
        ' RestoreDirectory puts the working directory back once the dialog closes.
        SaveFileDialog1.FileName = "document"
        SaveFileDialog1.Title = "Exportă"
        SaveFileDialog1.InitialDirectory = Application.StartupPath
        SaveFileDialog1.Filter = "PDF - Fişier PDF|*.pdf"
        SaveFileDialog1.FilterIndex = 1
        SaveFileDialog1.RestoreDirectory = True
        If SaveFileDialog1.ShowDialog() = DialogResult.OK Then
            Try
                ' The comparison ignores case, so a name ending in ".PDF" is also exported and
                ' opened.
                If String.Equals(Microsoft.VisualBasic.Right(SaveFileDialog1.FileName, 4), ".pdf", StringComparison.OrdinalIgnoreCase) Then
                    sFileName = SaveFileDialog1.FileName
                    ExportaPDF_DP(sFileName)
                    ' The saved path is passed to Process.Start, so the file opens in whatever
                    ' program the system associates with .pdf. A failure here is reported by the
                    ' same Catch as the export.
                    Process.Start(sFileName)
                Else
                    ' Reached when the chosen name does not end in .pdf; in that case nothing is
                    ' written.
                    MessageBox.Show("A apărut o eroare în timp ce încercam să export fişierul.", "Eroare la export", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
                End If
            Catch exp As Exception
                ' The message joins the inner exception's full text, when there is one, with the
                ' outer message.
                MessageBox.Show("A apărut o eroare în timp ce încercam să export fişierul." + vbCrLf + If(exp.InnerException IsNot Nothing, exp.InnerException.ToString(), "") + vbCrLf + exp.Message, "Eroare la export", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Draws the whole order on one 820 by 1070 point page at fixed coordinates measured from a
    ''' 35-point margin. Every value is read straight from the form's controls and from the grid
    ''' selection, so this must run while the form is loaded.
    ''' </summary>
    Private Sub ExportaPDF_DP(ByVal sFileName As String)
        Dim sText As String = ""
        Dim oAppSettings As New AppSettings(AppSettings.Config.PrivateFile)
        Dim oDoc As PdfDocument = New PdfDocument
        oDoc.Info.Title = "Dispozitie de plata"
        ' SelectedCells.Item(2) supplies the order date here and in three later places. The
        ' dd.MM.yyyy pattern gives day, month and four-digit year joined by dots.
        oDoc.Info.Subject = "Dispozitie de plata din " + Format(frmMain.DataGridView13.SelectedCells.Item(2).Value, "dd.MM.yyyy")
        oDoc.Info.Creator = "pelvoDor PRO"
        oDoc.Info.Author = sUtilizatorCurent
        oDoc.Info.CreationDate = Format(Now, "dd.MM.yyyy HH:mm:ss")
        Dim oPage As PdfPage = oDoc.AddPage()
        Dim offsetX As Single
        Dim offsetY As Single
        offsetX = 35
        offsetY = 35

        oPage.Width = 820
        oPage.Height = 1070

        Dim gfx As XGraphics = XGraphics.FromPdfPage(oPage)
        Dim font1 As XFont
        Dim font2 As XFont
        Dim font3 As XFont
        Dim font4 As XFont

        Dim options As XPdfFontOptions
        ' Unicode encoding lets the Romanian letters in the labels, such as ș, ț and ă, be written
        ' to the PDF.
        options = New XPdfFontOptions(PdfFontEncoding.Unicode, PdfFontEmbedding.Default)

        font1 = New XFont("Arial", 24, XFontStyleEx.Bold, options)
        font2 = New XFont("Arial", 15, XFontStyleEx.Bold, options)
        font3 = New XFont("Arial", 12, XFontStyleEx.Regular, options)
        font4 = New XFont("Arial", 11, XFontStyleEx.Regular, options)

        'Chenarul de sus
        Dim myPen As XPen = New XPen(XColors.Black, 1)
        ' The top frame spans x 35 to 785 and y 55 to 325 (offsetY + 20, height 270). The title,
        ' number line, beneficiary block and signature boxes all fall inside it.
        gfx.DrawRectangle(myPen, offsetX, offsetY + 20, 750, 270)

        'Unitatea
        If InfoFirma.Get_InfoFirma("Denumire") = "" Then
        Else
            ' Because this sits inside the Else, DEMO is added to the unit line only when a
            ' company name exists. The title gets its own DEMO suffix below.
            If bDemoVersion Then
                sText = "Unitatea: " + InfoFirma.Get_InfoFirma("Denumire") + " DEMO"
            Else
                sText = "Unitatea: " + InfoFirma.Get_InfoFirma("Denumire")
            End If
        End If

        ' When the company name is empty, sText stays "" and the unit line is blank.
        gfx.DrawString(sText, font3, XBrushes.Black, New XRect(offsetX, offsetY, 270, 170), XStringFormats.TopLeft)
        'ANTET MARE TEXT
        If bDemoVersion Then
            gfx.DrawString("DISPOZIȚIE DE PLATĂ CĂTRE CASIERIE DEMO", font1, XBrushes.Black, New XRect(offsetX, offsetY + 30, 750, 30), XStringFormats.Center)
        Else
            gfx.DrawString("DISPOZIȚIE DE PLATĂ CĂTRE CASIERIE", font1, XBrushes.Black, New XRect(offsetX, offsetY + 30, 750, 30), XStringFormats.Center)
        End If
        gfx.DrawString("Nr.: ................. din " + Format(frmMain.DataGridView13.SelectedCells.Item(2).Value, "dd.MM.yyyy"), font3, XBrushes.Black, New XRect(offsetX, offsetY + 60, 750, 20), XStringFormats.Center)

        'BENEFICIAR
        Dim myRectangle As XRect
        ' The five beneficiary lines go through XTextFormatter because it honours the vbCrLf
        ' breaks and wraps within the rectangle; XGraphics.DrawString draws a single line.
        sText = "Numele și prenumele: " + ComboBox2.Text + vbCrLf
        sText = sText + "Funcția (calitatea): " + TextBox3.Text + vbCrLf
        ' The figure comes from Label7, the grid cell's raw text, while the words come from
        ' Label2, which was built from the culture-formatted amount.
        sText = sText + "Suma (în cifre): " + Label7.Text + " LEI" + vbCrLf
        sText = sText + "Suma (în litere): " + Label2.Text + vbCrLf
        sText = sText + "Scopul plăţii: " + Label8.Text + vbCrLf
        myRectangle = New XRect(offsetX + 2, offsetY + 85, 750, 100)

        Dim tf As XTextFormatter = New XTextFormatter(gfx)
        tf.DrawString(sText, font3, XBrushes.Black, myRectangle, XStringFormats.TopLeft)
        myRectangle = New XRect(offsetX + 45, offsetY + 170, 90, 20)
        tf.DrawString("Semnături", font3, XBrushes.Black, myRectangle, XStringFormats.TopLeft)
        ' The three signature boxes are 220 wide and sit side by side at x offsets 45, 265 and
        ' 485, so they span 80 to 740, inside the frame's 785 edge. Each box gets a second 25-high
        ' rectangle over its top as the caption strip, and its caption is centred in that strip.
        gfx.DrawRectangle(myPen, offsetX + 45, offsetY + 190, 220, 76)
        gfx.DrawString("Conducătorul unității", font3, XBrushes.Black, New XRect(offsetX + 45, offsetY + 190, 220, 25), XStringFormats.Center)
        gfx.DrawRectangle(myPen, offsetX + 45, offsetY + 190, 220, 25)
        'linia 2
        gfx.DrawRectangle(myPen, offsetX + 265, offsetY + 190, 220, 76)
        gfx.DrawString("Viza de control financiar preventiv", font3, XBrushes.Black, New XRect(offsetX + 265, offsetY + 190, 220, 25), XStringFormats.Center)
        gfx.DrawRectangle(myPen, offsetX + 265, offsetY + 190, 220, 25)
        'linia 3
        gfx.DrawRectangle(myPen, offsetX + 485, offsetY + 190, 220, 76)
        gfx.DrawString("Compartiment financiar-contabil", font3, XBrushes.Black, New XRect(offsetX + 485, offsetY + 190, 220, 25), XStringFormats.Center)
        gfx.DrawRectangle(myPen, offsetX + 485, offsetY + 190, 220, 25)


        'Chenarul de jos
        gfx.DrawRectangle(myPen, offsetX, offsetY + 320, 750, 285)
        ' The bottom frame runs from y 355 to 640. Its left cell is 100 wide and 150 high, and the
        ' wider right cell is drawn beside it.
        gfx.DrawRectangle(myPen, offsetX, offsetY + 320, 100, 150)
        ' The three caption lines use the same 150-high rectangle, shifted by 14 points each time.
        ' Centred vertically, they land at offsets 381, 395 and 409, so the middle line sits on
        ' the cell's centre (320 + 75) with one line above and one below.
        gfx.DrawString("Se completează", font3, XBrushes.Black, New XRect(offsetX, offsetY + 306, 100, 150), XStringFormats.Center)
        gfx.DrawString("numai pentru", font3, XBrushes.Black, New XRect(offsetX, offsetY + 320, 100, 150), XStringFormats.Center)
        gfx.DrawString("plăţi", font3, XBrushes.Black, New XRect(offsetX, offsetY + 334, 100, 150), XStringFormats.Center)
        gfx.DrawRectangle(myPen, offsetX + 100, offsetY + 320, 650, 150)
        gfx.DrawString("DATE SUPLIMENTARE PRIVIND BENEFICIARUL SUMEI", font2, XBrushes.Black, New XRect(offsetX + 100, offsetY + 330, 650, 20), XStringFormats.Center)
        ' This block starts at offsetY + 355, just under the header strip at 330 to 350. The blank
        ' lines between entries leave room to write by hand.
        sText = "Numele: " + ComboBox2.Text + " actul de identitate: " + ComboBox3.Text + " seria: " + TextBox6.Text + " nr. " + TextBox4.Text + vbCrLf + vbCrLf
        sText = sText + "Am primit suma de (în cifre): " + Label7.Text + " LEI" + vbCrLf + vbCrLf
        sText = sText + "Data: " + Format(frmMain.DataGridView13.SelectedCells.Item(2).Value, "dd.MM.yyyy") + vbCrLf + vbCrLf
        sText = sText + "Semnătura,"

        myRectangle = New XRect(offsetX + 110, offsetY + 355, 640, 100)
        tf.DrawString(sText, font3, XBrushes.Black, myRectangle, XStringFormats.TopLeft)

        'Casier
        sText = "CASIER: " + ComboBox1.Text + " (" + TextBox1.Text + " " + TextBox2.Text + ")" + vbCrLf + vbCrLf
        ' The cashier block is only 220 wide and starts at offsetY + 480, below the 150-high cells
        ' that end at 470, so long names wrap onto extra lines.
        sText = sText + "Plătit suma de: " + Label7.Text + " LEI" + vbCrLf + vbCrLf
        sText = sText + "Data: " + Format(frmMain.DataGridView13.SelectedCells.Item(2).Value, "dd.MM.yyyy") + vbCrLf + vbCrLf
        sText = sText + "Semnătura,"
        myRectangle = New XRect(offsetX + 50, offsetY + 480, 220, 100)
        tf.DrawString(sText, font3, XBrushes.Black, myRectangle, XStringFormats.TopLeft)

        'tiparit din pelvoDor
        gfx.DrawString("Tipărit cu pelvoDor PRO", font4, XBrushes.Black, New XRect(offsetX + 312, offsetY + 607, 750, 10), XStringFormats.Center)


        ' Nothing reaches the disk before this call, so an exception while drawing leaves no file
        ' behind.
        oDoc.Save(sFileName)

    End Sub
End Class
