' Prepares a cash-receipt disposition for the row selected in the main form's grid and exports it
' as a one-page PDF. On load, the form reads the amount, purpose and date by position from that
' grid's selected cells and builds a spelled-out amount with Num2Words. The cashier's name,
' identity-document series and number, and function come from the employee combo box, a lookup in
' the Angajati table, or the employee picker dialog through the shared arr list. Both action
' buttons check the same four fields, in the same order, before going on. One opens a further
' dialog; the other writes the PDF with PdfSharp and opens the saved file.
Imports System.Data.SqlClient
Imports PdfSharp.Drawing
Imports PdfSharp.Pdf
Imports PdfSharp.Drawing.Layout

Public Class frmDispozitieDeIncasare

    ''' <summary>
    ''' Disposes the form as soon as closing begins, so its controls and their values are released
    ''' with it.
    ''' </summary>
    Private Sub frmDispozitieDeIncasare_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Me.Dispose()
    End Sub

    ''' <summary>
    ''' Fills the read-only parts of the form from the selected cells of the main grid. Item 4 is
    ''' the amount, shown as digits and in words. Item 3 is the purpose text. Item 2, the date, is
    ''' read later by the export.
    ''' </summary>
    Private Sub frmDispozitieDeIncasare_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Dim Sumaincasata As String
        Dim Sumalita, Lei, Bani As String
        Dim PozitieVirgula As Integer
        Dim i As Integer

        Call SQL.PopuleazaComboBoxCuAngajati(ComboBox1)

        'suma în cifre
        Label7.Text = frmMain.DataGridView13.SelectedCells.Item(4).Value.ToString
        ' The text is split on the current culture's decimal separator. For example, under Romanian
        ' culture settings 1234.5 formats as "1.234,50".
        Sumaincasata = CDbl(frmMain.DataGridView13.SelectedCells.Item(4).Value).ToString("#,##0.00")

        'Suma în litere
        PozitieVirgula = 1
        ' PozitieVirgula ends at the position of the last decimal separator, or stays 1 when the string has
        ' none at all.
        For i = 1 To Len(Sumaincasata)
            If Mid(Sumaincasata, i, 1) = System.Globalization.NumberFormatInfo.CurrentInfo.NumberDecimalSeparator Then PozitieVirgula = i
        Next i
        ' The format "#,##0.00" always produces a decimal part, so this branch is reached only
        ' when the one-character comparison above never matched the culture's separator.
        If PozitieVirgula = 1 Then
            Sumalita = Num2Words.GetAllLitera(Sumaincasata) & " lei"
        Else
            ' With "1.234,50", PozitieVirgula is 6, so Lei is "1.234," (it keeps the comma) and Bani is
            ' "50".
            Lei = Mid(Sumaincasata, 1, PozitieVirgula)
            ' Bani takes everything after the separator, which with the two-decimal format is
            ' always two digits.
            Bani = Mid(Sumaincasata, PozitieVirgula + 1, Len(Sumaincasata) - PozitieVirgula)
            ' A zero fraction is spelled as a whole. For example, "1.234,00" gives Bani "00", Val
            ' gives 0, and the full string goes to Num2Words with only " lei" appended.
            If Val(Bani) = 0 Then
                Sumalita = Num2Words.GetAllLitera(Sumaincasata) & " lei"
            Else
                ' For "1.234,50" this joins the spelled-out "1.234," and "50" as "... lei si ...
                ' bani".
                Sumalita = Num2Words.GetAllLitera(Lei) & " lei" & " si " & Num2Words.GetAllLitera(Bani) & " bani"
            End If
        End If
        Label2.Text = Sumalita

        ' Item 3 of the selected cells is shown as the purpose and later printed as "Scopul
        ' încasării".
        Label8.Text = frmMain.DataGridView13.SelectedCells.Item(3).Value.ToString
    End Sub

    ''' <summary>
    ''' The flag is raised only while the employee dialog is open. Clearing arr first means an empty
    ''' array afterwards is read as no selection, and the fields are left as they were.
    ''' </summary>
    Private Sub Button9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button9.Click
        bSelectButt = True
        arr.Clear()
        frmAngajati.ShowDialog()
        Dim arrData As String() = arr.ToArray(GetType(String))
        If arrData.Length <> 0 Then
            ' Positions 0, 1, 2 and 4 of the returned data fill name, ID series, ID number and
            ' function. Position 3 is not used here.
            ComboBox1.Text = arrData(0)
            TextBox1.Text = arrData(1)
            TextBox2.Text = arrData(2)
            TextBox3.Text = arrData(4)
        End If
        bSelectButt = False
    End Sub

    ''' <summary>
    ''' Looks up the chosen cashier by full name with a parameterized query and copies ID series, ID
    ''' number and function into the three text boxes. If several rows match, the last one read
    ''' wins. If none match, the boxes keep their previous text.
    ''' </summary>
    Private Sub ComboBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox1.SelectedIndexChanged
        Dim strConnectionString As String = My.Settings.pelvoDorConnectionString
        Dim myConnection As SqlConnection
        Dim myCommand As New SqlCommand

        Dim MyReader As SqlDataReader

        Cursor = Cursors.WaitCursor
        myConnection = New SqlConnection(strConnectionString)
        Try
            myConnection.Open()
            myCommand = myConnection.CreateCommand
            myCommand.CommandText = "SELECT CIBI_Seria, CIBI_Numarul, Functia FROM Angajati WHERE NumePrenume=@NumePrenume"
            myCommand.Parameters.AddWithValue("@NumePrenume", ComboBox1.Text)

            MyReader = myCommand.ExecuteReader
            While MyReader.Read
                TextBox1.Text = MyReader(0).ToString
                TextBox2.Text = MyReader(1).ToString
                TextBox3.Text = MyReader(2).ToString
            End While
            MyReader.Close()
            ' The wait cursor is reset on both the success path and the error path, because the
            ' Finally block does not touch it.
            Cursor = Cursors.Arrow
        Catch ex As Exception
            Cursor = Cursors.Arrow
            MsgBox("Eroare (GetAngajatInfo): " & vbCrLf & "Sursă: " & ex.Source & vbCrLf & "Mesaj: " & ex.Message, MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, "pelvoDor PRO")
        Finally
            ' Connection and command are released here whether the query succeeded or failed.
            myConnection.Close()
            myConnection.Dispose()
            myCommand.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' Checks the four cashier fields in order and stops at the first empty one, focusing and
    ''' flashing it. Only when all are filled does it open the follow-up dialog modally.
    ''' </summary>
    Private Sub Button22_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button22.Click
        If ComboBox1.Text = "" Then
            MsgBox("Introduceți numele și prenumele casierului!", MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, "pelvoDor PRO")
            ComboBox1.Focus()
            FlashComboBox(ComboBox1)
            Exit Sub
        End If
        If TextBox1.Text = "" Then
            MsgBox("Introduceţi seria documentului de identitate!", MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, "pelvoDor PRO")
            TextBox1.Focus()
            FlashTextBox(TextBox1)
            Exit Sub
        End If
        If TextBox2.Text = "" Then
            MsgBox("Introduceţi numărul documentului de identitate!", MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, "pelvoDor PRO")
            TextBox2.Focus()
            FlashTextBox(TextBox2)
            Exit Sub
        End If
        If TextBox3.Text = "" Then
            MsgBox("Introduceţi funcția casierului!", MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, "pelvoDor PRO")
            TextBox3.Focus()
            FlashTextBox(TextBox3)
            Exit Sub
        End If

        frmDispozitieDeIncasareTip.ShowDialog()

    End Sub

    ''' <summary>
    ''' Runs the same four checks as Button22_Click, then asks for a PDF path. It writes the
    ''' document there and opens it with the program associated with the file type.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        If ComboBox1.Text = "" Then
            MsgBox("Introduceți numele și prenumele casierului!", MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, "pelvoDor PRO")
            ComboBox1.Focus()
            FlashComboBox(ComboBox1)
            Exit Sub
        End If
        If TextBox1.Text = "" Then
            MsgBox("Introduceţi seria documentului de identitate!", MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, "pelvoDor PRO")
            TextBox1.Focus()
            FlashTextBox(TextBox1)
            Exit Sub
        End If
        If TextBox2.Text = "" Then
            MsgBox("Introduceţi numărul documentului de identitate!", MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, "pelvoDor PRO")
            TextBox2.Focus()
            FlashTextBox(TextBox2)
            Exit Sub
        End If
        If TextBox3.Text = "" Then
            MsgBox("Introduceţi funcția casierului!", MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, "pelvoDor PRO")
            TextBox3.Focus()
            FlashTextBox(TextBox3)
            Exit Sub
        End If

        '************ Exportă ***********
        '==== Salvează fişierul ====
        SaveFileDialog1.FileName = "document" ' Default file name
        SaveFileDialog1.Title = "Exportă"
        SaveFileDialog1.InitialDirectory = Application.StartupPath
        SaveFileDialog1.Filter = "PDF - Fişier PDF|*.pdf"
        SaveFileDialog1.FilterIndex = 1
        ' RestoreDirectory puts the process's current directory back after the dialog closes, so
        ' the chosen folder does not change relative paths elsewhere.
        SaveFileDialog1.RestoreDirectory = True

        If SaveFileDialog1.ShowDialog() = DialogResult.OK Then
            Try
                ' The comparison ignores case, so a name ending in ".PDF" is also written and
                ' opened.
                If String.Equals(Microsoft.VisualBasic.Right(SaveFileDialog1.FileName, 4), ".pdf", StringComparison.OrdinalIgnoreCase) Then
                    ExportaPDF_DI(SaveFileDialog1.FileName) 'PDF
                    ' Opening happens only after ExportaPDF_DI has returned, so the viewer sees
                    ' the finished file. A failure in either call lands in the Catch below.
                    Process.Start(SaveFileDialog1.FileName)
                Else
                    MessageBox.Show("A apărut o eroare în timp ce încercam să export fişierul.", "Eroare la export", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
                End If
            Catch exp As Exception
                ' The message includes the inner exception text when there is one, followed by the
                ' outer message.
                MessageBox.Show("A apărut o eroare în timp ce încercam să export fişierul." & vbCrLf & If(exp.InnerException IsNot Nothing, exp.InnerException.ToString, "") & vbCrLf & exp.Message, "Eroare la export", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
            End Try
        End If

    End Sub

    ''' <summary>
    ''' Draws the whole disposition on a single 820 by 1070 point page and saves it to sFileName.
    ''' The layout is a 750 by 400 frame with a header and a details block. Below them are three
    ''' signature boxes and the cashier's signature block, and under the frame a footer line.
    ''' </summary>
    Private Sub ExportaPDF_DI(ByVal sFileName As String)

        Dim numefirma As String = ""
        Dim conf = New AppSettings(AppSettings.Config.PrivateFile)

        ' Create a new Pdf document
        Dim document As New PdfDocument
        document.Info.Title = "Dispozitie de incasare"
        document.Info.Subject = "Dispozitie de incasare din " & Format(frmMain.DataGridView13.SelectedCells.Item(2).Value, "dd.MM.yyyy")
        document.Info.Creator = "pelvoDor PRO"
        document.Info.Author = sUtilizatorCurent

        document.Info.CreationDate = Format(Now, "dd.MM.yyyy HH:mm:ss")

        ' Create a page
        Dim page As PdfPage = document.AddPage

        Dim _marginLeft As Single = 35
        Dim _marginTop As Single = 35

        page.Width = 820
        page.Height = 1070

        ' Get an XGraphics object for drawing
        Dim gfx As XGraphics = XGraphics.FromPdfPage(page)

        ' Unicode encoding lets the Romanian diacritics in the labels and data (ș, ț, ă, î) render
        ' in the embedded font.
        Dim options As XPdfFontOptions = New XPdfFontOptions(PdfFontEncoding.Unicode, _
                                                             PdfFontEmbedding.Default)
        ''fonts
        Dim Font As New XFont("Arial", 24, XFontStyleEx.Bold, options)
        Dim headingFont As New XFont("Arial", 14, XFontStyleEx.Bold, options)
        'now create a standard font 
        Dim valueFont As New XFont("Arial", 12, XFontStyleEx.Regular, options)
        Dim valueFontitalic As New XFont("Arial", 11, XFontStyleEx.Regular, options)

        ''colors
        Dim drawPen As New XPen(XColors.Black, 1)

        '' chenar
        gfx.DrawRectangle(drawPen, _marginLeft, _marginTop + 20, 750, 400)

        ' The unit line stays empty when the company name is empty. In demo mode the name and the
        ' title both get a DEMO suffix.
        If InfoFirma.Get_InfoFirma("Denumire") <> "" Then
            If bDemoVersion = True Then
                numefirma = "Unitatea: " & InfoFirma.Get_InfoFirma("Denumire") & " DEMO"
            Else
                numefirma = "Unitatea: " & InfoFirma.Get_InfoFirma("Denumire")
            End If
        End If

        '' denumirea firmei în față
        gfx.DrawString(numefirma, valueFont, XBrushes.Black, New XRect(_marginLeft, _marginTop, 270, 170), XStringFormats.TopLeft)

        If bDemoVersion = True Then
            gfx.DrawString("DISPOZIȚIE DE ÎNCASARE CĂTRE CASIERIE DEMO", Font, XBrushes.Black, New XRect(_marginLeft, _marginTop + 30, 750, 30), XStringFormats.Center)
        Else
            gfx.DrawString("DISPOZIȚIE DE ÎNCASARE CĂTRE CASIERIE", Font, XBrushes.Black, New XRect(_marginLeft, _marginTop + 30, 750, 30), XStringFormats.Center)
        End If

        ''Nr,data
        gfx.DrawString("Nr.: ................. din " & Format(frmMain.DataGridView13.SelectedCells.Item(2).Value, "dd.MM.yyyy"), valueFont, XBrushes.Black, New XRect(_marginLeft, _marginTop + 60, 750, 20), XStringFormats.Center)

        ''DATE-detalii proprii
        numefirma = "Numele și prenumele: " & ComboBox1.Text & vbCrLf & _
            "Funcția (calitatea): " & TextBox3.Text & vbCrLf & _
            "Suma (în cifre): " & Label7.Text & " LEI" & vbCrLf & _
            "Suma (în litere): " & Label2.Text & vbCrLf & _
            "Scopul încasării: " & Label8.Text & vbCrLf

        ' XTextFormatter is used for the multi-line blocks because it breaks on vbCrLf and wraps
        ' within the rectangle, which the plain gfx.DrawString does not.
        Dim rect As New XRect(_marginLeft + 2, _marginTop + 85, 750, 100)
        Dim tf As New XTextFormatter(gfx)
        tf.DrawString(numefirma, valueFont, XBrushes.Black, rect, XStringFormats.TopLeft)

        rect = New XRect(_marginLeft + 45, _marginTop + 170, 90, 20)
        tf.DrawString("Semnături", valueFont, XBrushes.Black, rect, XStringFormats.TopLeft)

        ' The three boxes sit side by side at offsets 45, 265 and 485, each 220 wide, so they
        ' touch and end at 705 inside the 750 frame. Each box gets a second 25-high rectangle as
        ' its title strip.
        gfx.DrawRectangle(drawPen, _marginLeft + 45, _marginTop + 190, 220, 76)
        gfx.DrawString("Conducătorul unității", valueFont, XBrushes.Black, New XRect(_marginLeft + 45, _marginTop + 190, 220, 25), XStringFormats.Center)
        gfx.DrawRectangle(drawPen, _marginLeft + 45, _marginTop + 190, 220, 25)

        gfx.DrawRectangle(drawPen, _marginLeft + 265, _marginTop + 190, 220, 76)
        gfx.DrawString("Viza de control financiar preventiv", valueFont, XBrushes.Black, New XRect(_marginLeft + 265, _marginTop + 190, 220, 25), XStringFormats.Center)
        gfx.DrawRectangle(drawPen, _marginLeft + 265, _marginTop + 190, 220, 25)

        gfx.DrawRectangle(drawPen, _marginLeft + 485, _marginTop + 190, 220, 76)
        gfx.DrawString("Compartiment financiar-contabil", valueFont, XBrushes.Black, New XRect(_marginLeft + 485, _marginTop + 190, 220, 25), XStringFormats.Center)
        gfx.DrawRectangle(drawPen, _marginLeft + 485, _marginTop + 190, 220, 25)

        numefirma = "CASIER," & vbCrLf & _
            ComboBox1.Text & " (" & TextBox1.Text & " " & TextBox2.Text & ")" & vbCrLf & _
            vbCrLf & _
            "Încasat suma de: " & Label7.Text & " LEI" & vbCrLf & _
            "Data: " & Format(frmMain.DataGridView13.SelectedCells.Item(2).Value, "dd.MM.yyyy") & vbCrLf & _
            vbCrLf & _
            "Semnătura,"
        ''~~~semnatura casier~~~

        rect = New XRect(_marginLeft + 530, _marginTop + 286, 220, 100)
        ' The cashier block starts at offset 530 and is 220 wide, so its right edge (35 + 750 =
        ' 785) lines up with the frame's right edge.
        tf.DrawString(numefirma, valueFont, XBrushes.Black, rect, XStringFormats.TopLeft)

        '' Tipărit cu ixmeLia
        gfx.DrawString("Tipărit cu pelvoDor PRO", valueFontitalic, XBrushes.Black, New XRect(_marginLeft + 312, _marginTop + 422, 750, 10), XStringFormats.Center)

        ' The footer is drawn at top 457, just past the frame's bottom at 35 + 20 + 400 = 455. The
        ' save then writes all drawn content to the chosen path.
        document.Save(sFileName)

    End Sub

End Class
