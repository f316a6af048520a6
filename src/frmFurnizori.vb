Imports System.IO
Imports System.Data.SqlClient

''' <summary>
''' Supplier list form. In selection mode it returns the chosen supplier's fields through arr;
''' otherwise it is a plain list for viewing and editing.
''' </summary>
Public Class frmFurnizori

    Private Sub frmFurnizori_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        bEmailRap = False
        Me.Dispose()

    End Sub

    Private Sub frmFurnizori_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown

        If Control.ModifierKeys And Keys.Control Then

            If e.KeyCode = Keys.A AndAlso ToolStripButton6.Enabled Then

                ToolStripButton6_Click(sender, e)

            End If

        End If

    End Sub

    Private Sub frmFurnizori_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Mono sizes a toolbar text box by its text: the empty filter boxes keep their designer width as a minimum size.
        For Each t As ToolStripTextBox In ToolStrip2.Items.OfType(Of ToolStripTextBox)() : t.TextBox.MinimumSize = New Size(69, 0) : Next

        Try

            Me.FurnizoriTableAdapter.Fill(Me.DsFurnizori.Furnizori)

        Catch ex As Exception
            MsgBox("Eroare: " & ex.Message & vbCrLf & "Verificaţi setările serverului din opţiunile aplicaţiei!", MsgBoxStyle.Exclamation, "pelvoDor PRO")
            Me.BeginInvoke(New MethodInvoker(AddressOf Me.Close))

        End Try

        If General.bSelectButt Then
            Button22.Visible = True
            Me.Text = "Selectează furnizor"
        Else
            Button22.Visible = False
            Me.Text = "Nomenclator furnizori"
        End If

        If General.sTipUtilizator = "Utilizator normal" Then

            ToolStripButton9.Enabled = GetUserRightValue("DrepturiNomenclator", General.nUserID, "Furnizori", "Importa")
            ToolStripButton2.Enabled = GetUserRightValue("DrepturiNomenclator", General.nUserID, "Furnizori", "Exporta")
            ToolStripButton6.Enabled = GetUserRightValue("DrepturiNomenclator", General.nUserID, "Furnizori", "Adauga")
            ToolStripButton7.Enabled = GetUserRightValue("DrepturiNomenclator", General.nUserID, "Furnizori", "Modifica")
            ToolStripButton8.Enabled = GetUserRightValue("DrepturiNomenclator", General.nUserID, "Furnizori", "Sterge")
            ToolStripButton1.Enabled = GetUserRightValue("DrepturiNomenclator", General.nUserID, "Furnizori", "Expediaza")
            ToolStripButton11.Enabled = GetUserRightValue("DrepturiNomenclator", General.nUserID, "Furnizori", "Tipareste")

        End If

    End Sub

    Private Sub ToolStripButton6_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButton6.Click

        FurnizoriBindingSource.AllowNew = True
        FurnizoriBindingSource.CancelEdit()
        FurnizoriBindingSource.AddNew()

        Dim v As dsFurnizori.FurnizoriRow = CType(CType(FurnizoriBindingSource.Current, DataRowView).Row, dsFurnizori.FurnizoriRow)

        Dim NewForm As New frmFurnizoriAdd

        NewForm.FormType = 0

        NewForm.Show(v.FurnizorID)
        NewForm.Visible = False

        Dim i As Integer = FurnizoriBindingSource.Position

        If NewForm.ShowDialog() = Windows.Forms.DialogResult.OK Then

            Me.FurnizoriTableAdapter.Fill(Me.DsFurnizori.Furnizori)

            FurnizoriBindingSource.Position = i

            NewForm.Dispose()
        Else

            FurnizoriBindingSource.CancelEdit()
            Me.FurnizoriTableAdapter.Fill(Me.DsFurnizori.Furnizori)

            FurnizoriBindingSource.Position = i

        End If

    End Sub

    Private Sub ToolStripButton7_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButton7.Click

        If DataGridView1.Rows.Count = 0 Then
            MsgBox("Lista este goală!", MsgBoxStyle.Exclamation, "Atenţie!") : Exit Sub
        End If

        Dim v As dsFurnizori.FurnizoriRow = CType(CType(FurnizoriBindingSource.Current, DataRowView).Row, dsFurnizori.FurnizoriRow)

        Dim NewForm As New frmFurnizoriAdd

        NewForm.FormType = 1

        NewForm.Show(v.FurnizorID)
        NewForm.Visible = False

        Dim i As Integer = FurnizoriBindingSource.Position

        If NewForm.ShowDialog() = Windows.Forms.DialogResult.OK Then

            Me.FurnizoriTableAdapter.Fill(Me.DsFurnizori.Furnizori)

            FurnizoriBindingSource.Position = i

            NewForm.Dispose()
        Else

            FurnizoriBindingSource.CancelEdit()
            Me.FurnizoriTableAdapter.Fill(Me.DsFurnizori.Furnizori)

            FurnizoriBindingSource.Position = i

        End If

    End Sub

    Private Sub ToolStripButton8_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButton8.Click

        If DataGridView1.Rows.Count = 0 Then
            MsgBox("Lista este goală!", MsgBoxStyle.Exclamation, "Atenţie!") : Exit Sub
        End If

        If MsgBox("Doriţi să ştergeţi furnizorul '" & Trim(DataGridView1.SelectedCells(1).Value.ToString) & "'?", MsgBoxStyle.YesNo, "Şterge") = vbYes Then

            Dim v As dsFurnizori.FurnizoriRow = CType(CType(FurnizoriBindingSource.Current, DataRowView).Row, dsFurnizori.FurnizoriRow)

            Validate()
            Dim i As Integer = FurnizoriBindingSource.Position
            FurnizoriTableAdapter.Delete(v.FurnizorID, v.Denumire, v.Cod, v.NrORC, v.CIF_CUI, v.Telefon, v.Fax, v.Email, v.PersContact, v.ModificatDe, v.DataOraModificare)
            Me.FurnizoriTableAdapter.Fill(Me.DsFurnizori.Furnizori)
            FurnizoriBindingSource.Position = i
            FurnizoriBindingSource.EndEdit()

        End If

    End Sub

    Private Sub Button23_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button23.Click

        arr.Clear()
        Me.Close()

    End Sub

    Private Sub Button22_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button22.Click

        If DataGridView1.Rows.Count = 0 Then
            MsgBox("Lista este goală!", MsgBoxStyle.Exclamation, "Atenţie!") : Exit Sub
        End If

        arr.Clear()
        arr.Add(DataGridView1.SelectedCells(1).Value.ToString)
        arr.Add(DataGridView1.SelectedCells(3).Value.ToString)
        arr.Add(DataGridView1.SelectedCells(4).Value.ToString)
        arr.Add(DataGridView1.SelectedCells(5).Value.ToString)
        arr.Add(DataGridView1.SelectedCells(6).Value.ToString)
        arr.Add(DataGridView1.SelectedCells(7).Value.ToString)
        arr.Add(DataGridView1.SelectedCells(8).Value.ToString)
        arr.Add(DataGridView1.SelectedCells(9).Value.ToString)

        Me.DialogResult = DialogResult.OK

    End Sub

    Private Sub ToolStripButton12_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButton12.Click

        If ToolStripButton12.CheckState = CheckState.Checked Then
            ToolStripButton12.Checked = False
            ToolStrip2.Visible = False
            DataGridView1.Top = 42
            DataGridView1.Height = Me.Height - 108
        Else
            DataGridView1.Top = 67
            DataGridView1.Height = Me.Height - 133
            ToolStrip2.Visible = True
            ToolStripButton12.Checked = True
        End If

        ToolStripTextBox1.Text = ""
        ToolStripTextBox2.Text = ""
        ToolStripTextBox3.Text = ""
        ToolStripTextBox4.Text = ""
        ToolStripTextBox5.Text = ""
        ToolStripTextBox6.Text = ""

        DsFurnizori.Clear()
        DataGridView1.DataSource = FurnizoriBindingSource
        Me.FurnizoriTableAdapter.Fill(Me.DsFurnizori.Furnizori)

    End Sub

    Private Sub ToolStripButton11_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButton11.Click

        If DataGridView1.Rows.Count = 0 Then
            MsgBox("Lista este goală!", MsgBoxStyle.Exclamation, "Atenţie!") : Exit Sub
        End If

        frmFurnizoriTip.ShowDialog()

    End Sub

    Private Sub ToolStripButton3_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButton3.Click

        Help.ShowHelp(Me, "ixmeLia.chm", HelpNavigator.Topic, "Furnizori.htm")

    End Sub

    Private Sub DataGridView1_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellDoubleClick

        If DataGridView1.Rows.Count = 0 Then
            MsgBox("Lista este goală!", MsgBoxStyle.Exclamation, "Atenţie!") : Exit Sub
        End If

        If General.bSelectButt Then

            arr.Clear()
            arr.Add(DataGridView1.SelectedCells(1).Value.ToString)
            arr.Add(DataGridView1.SelectedCells(3).Value.ToString)
            arr.Add(DataGridView1.SelectedCells(4).Value.ToString)
            arr.Add(DataGridView1.SelectedCells(5).Value.ToString)
            arr.Add(DataGridView1.SelectedCells(6).Value.ToString)
            arr.Add(DataGridView1.SelectedCells(7).Value.ToString)
            arr.Add(DataGridView1.SelectedCells(8).Value.ToString)
            arr.Add(DataGridView1.SelectedCells(9).Value.ToString)

            Me.Close()

        Else

            If ToolStripButton7.Enabled Then ToolStripButton7_Click(sender, e)

        End If

    End Sub

    Private Sub DataGridView1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DataGridView1.KeyDown

        Select Case e.KeyCode

            Case Keys.Delete

                If ToolStripButton8.Enabled Then ToolStripButton8_Click(sender, e)

        End Select

    End Sub

    ''' <summary>
    ''' A failed refresh closes the form, the same as a failed first load.
    ''' </summary>
    Private Sub ToolStripButton4_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButton4.Click

        Try
            Me.FurnizoriTableAdapter.Fill(Me.DsFurnizori.Furnizori)
        Catch ex As Exception
            MsgBox("Eroare: " & ex.Message & vbCrLf & "Verificaţi setările serverului din opţiunile aplicaţiei!", MsgBoxStyle.Exclamation, "pelvoDor PRO")
            Me.Close()
        End Try

    End Sub

    Private Sub Cauta()

        Try
                Me.FurnizoriTableAdapter.Cauta(Me.DsFurnizori.Furnizori, ToolStripTextBox1.Text, ToolStripTextBox2.Text, ToolStripTextBox3.Text, ToolStripTextBox4.Text, ToolStripTextBox5.Text, ToolStripTextBox6.Text)
        Catch ex As Exception
            MessageBox.Show(ex.Message, "pelvoDor PRO", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try

    End Sub

    Private Sub ToolStripButton2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click

        SaveFileDialog1.FileName = "document"
        SaveFileDialog1.Title = "Exportă"
        SaveFileDialog1.InitialDirectory = Application.StartupPath
        SaveFileDialog1.Filter = "HTML - Fisier Hyper Text Markup Language|*.html|TXT - Fisier text|*.txt|XML - Foaie de calcul XML|*.xml"
        SaveFileDialog1.FilterIndex = 1
        SaveFileDialog1.RestoreDirectory = True

        If SaveFileDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then

            Try

                If LCase(Microsoft.VisualBasic.Right(SaveFileDialog1.FileName, 5)) = ".html" Then
                    ExportaHTML(SaveFileDialog1.FileName, DataGridView1, "Nomenclator furnizori")

                ElseIf LCase(Microsoft.VisualBasic.Right(SaveFileDialog1.FileName, 4)) = ".txt" Then
                    ExportaTXT(SaveFileDialog1.FileName, DataGridView1, "Nomenclator furnizori")

                ElseIf LCase(Microsoft.VisualBasic.Right(SaveFileDialog1.FileName, 4)) = ".xml" Then
                    ExportaFurnizori(SaveFileDialog1.FileName)
                Else
                    MessageBox.Show("A apărut o eroare în timp ce încercam să export fişierul.", "Eroare la export", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
                End If

            Catch sEx As Exception

                Dim sInner As String = ""
                If sEx.InnerException IsNot Nothing Then sInner = sEx.InnerException.ToString
                MessageBox.Show("A apărut o eroare în timp ce încercam să export fişierul." & vbCrLf & sInner & vbCrLf & sEx.Message, "Eroare la export", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)

            End Try

        End If

    End Sub

    Private Sub ExportaFurnizori(ByVal sFileName As String)

        Dim objWrit As StreamWriter
        objWrit = My.Computer.FileSystem.OpenTextFileWriter(sFileName, False)

        objWrit.Write("<?xml version=""1.0""?>")
        objWrit.Write("<?mso-application progid=""Excel.Sheet""?>")
        objWrit.Write("<Workbook xmlns=""urn:schemas-microsoft-com:office:spreadsheet""")
        objWrit.Write(" xmlns:o=""urn:schemas-microsoft-com:office:office""")
        objWrit.Write(" xmlns:x=""urn:schemas-microsoft-com:office:excel""")
        objWrit.Write(" xmlns:ss=""urn:schemas-microsoft-com:office:spreadsheet""")
        objWrit.Write(" xmlns:html=""http://www.w3.org/TR/REC-html40"">")
        objWrit.Write(" <DocumentProperties xmlns=""urn:schemas-microsoft-com:office:office"">")
        objWrit.Write("  <Author>pelvoDor PRO</Author>")
        objWrit.Write("  <LastAuthor>pelvoDor PRO</LastAuthor>")
        objWrit.Write("  <Created>" & Format(Now.ToUniversalTime(), "yyyy-MM-dd") & "T" & Format(Now.ToUniversalTime(), "HH:mm:ss") & "Z</Created>")
        objWrit.Write("  <Version>12.00</Version>")
        objWrit.Write(" </DocumentProperties>")
        objWrit.Write(" <ExcelWorkbook xmlns=""urn:schemas-microsoft-com:office:excel"">")
        objWrit.Write("  <WindowHeight>10005</WindowHeight>")
        objWrit.Write("  <WindowWidth>10005</WindowWidth>")
        objWrit.Write("  <WindowTopX>120</WindowTopX>")
        objWrit.Write("  <WindowTopY>135</WindowTopY>")
        objWrit.Write("  <ProtectStructure>False</ProtectStructure>")
        objWrit.Write("  <ProtectWindows>False</ProtectWindows>")
        objWrit.Write(" </ExcelWorkbook>")
        objWrit.Write(" <Styles>")
        objWrit.Write("  <Style ss:ID=""Default"" ss:Name=""Normal"">")
        objWrit.Write("   <Alignment ss:Vertical=""Bottom""/>")
        objWrit.Write("   <Borders/>")
        objWrit.Write("   <Font ss:FontName=""Arial""/>")
        objWrit.Write("   <Interior/>")
        objWrit.Write("   <NumberFormat/>")
        objWrit.Write("   <Protection/>")
        objWrit.Write("  </Style>")
        objWrit.Write("  <Style ss:ID=""s62"">")
        objWrit.Write("   <NumberFormat ss:Format=""@""/>")
        objWrit.Write("  </Style>")
        objWrit.Write(" </Styles>")
        objWrit.Write(" <Worksheet ss:Name=""Sheet1"">")
        objWrit.Write("  <Table>")
        objWrit.Write("   <Column ss:StyleID=""s62""/>")
        objWrit.Write("<Row>")
        objWrit.Write("<Cell><Data ss:Type=""String"">Denumire</Data></Cell>")
        objWrit.Write("<Cell><Data ss:Type=""String"">Cod</Data></Cell>")
        objWrit.Write("<Cell><Data ss:Type=""String"">Nr. ordine Registrul Comertului</Data></Cell>")
        objWrit.Write("<Cell><Data ss:Type=""String"">CIF/CUI</Data></Cell>")
        objWrit.Write("<Cell><Data ss:Type=""String"">Adresa</Data></Cell>")
        objWrit.Write("<Cell><Data ss:Type=""String"">Telefon</Data></Cell>")
        objWrit.Write("<Cell><Data ss:Type=""String"">Fax</Data></Cell>")
        objWrit.Write("<Cell><Data ss:Type=""String"">E-mail</Data></Cell>")
        objWrit.Write("<Cell><Data ss:Type=""String"">Persoana de contact</Data></Cell>")
        objWrit.Write("<Cell><Data ss:Type=""String"">Produse/servicii</Data></Cell>")
        objWrit.Write("<Cell><Data ss:Type=""String"">Observatii</Data></Cell>")
        objWrit.Write("</Row>")

        Dim stConn As String = My.Settings.pelvoDorConnectionString
        Dim cn As SqlConnection
        Dim cmd As New SqlClient.SqlCommand
        Dim sqlRD As SqlClient.SqlDataReader

        Me.Cursor = Cursors.WaitCursor

        cn = New SqlConnection(stConn)

        Try

            cmd = cn.CreateCommand
            cmd.CommandText = "SELECT * FROM Furnizori"
            cn.Open()

            sqlRD = cmd.ExecuteReader

            Do While sqlRD.Read()

                objWrit.Write("<Row>")
                For nColoana As Integer = 1 To 11
                    If sqlRD.Item(nColoana).ToString = "" Then
                        objWrit.Write("<Cell><Data ss:Type=""String"">" & "-" & "</Data></Cell>")
                    Else
                        objWrit.Write("<Cell><Data ss:Type=""String"">" & System.Security.SecurityElement.Escape(sqlRD.Item(nColoana).ToString) & "</Data></Cell>")
                    End If
                Next

                objWrit.Write("</Row>")

            Loop

            sqlRD.Close()
            Me.Cursor = Cursors.Arrow

        Catch eSQL As Exception
            Me.Cursor = Cursors.Arrow
            MsgBox("Eroare: " & vbCrLf & "Sursă: " & eSQL.Source & vbCrLf & "Mesaj: " & eSQL.Message, MsgBoxStyle.Exclamation, "Eroare la conexiune!")
        Finally
            cn.Close()
            cn.Dispose()
            cmd.Dispose()
        End Try

        objWrit.Write("  </Table>")
        objWrit.Write("<WorksheetOptions xmlns=""urn:schemas-microsoft-com:office:excel"">")
        objWrit.Write("   <Selected/>")
        objWrit.Write("   <ProtectObjects>False</ProtectObjects>")
        objWrit.Write("   <ProtectScenarios>False</ProtectScenarios>")
        objWrit.Write("  </WorksheetOptions>")
        objWrit.Write(" </Worksheet>")
        objWrit.Write("</Workbook>")

        objWrit.Close()

    End Sub

    Private Sub ToolStripButton1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click

        If General.bSelectButt Then
            MsgBox("Această operaţie nu poate fi executată în modul 'Selectare din listă'!")
            Exit Sub
        End If

        General.bEmailRap = True
        General.nRapNum = 55
        frmEMail.ShowDialog()

    End Sub

    Private Sub ToolStripTextBox1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ToolStripTextBox1.KeyPress

        If e.KeyChar = ChrW(13) Then
            Call Cauta()
            SendKeys.Send("{tab}")
        End If

    End Sub

    Private Sub ToolStripTextBox2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ToolStripTextBox2.KeyPress

        If e.KeyChar = ChrW(13) Then
            Call Cauta()
            SendKeys.Send("{tab}")
        End If

    End Sub

    Private Sub ToolStripTextBox3_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ToolStripTextBox3.KeyPress

        If e.KeyChar = ChrW(13) Then
            Call Cauta()
            SendKeys.Send("{tab}")
        End If

    End Sub

    Private Sub ToolStripTextBox4_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ToolStripTextBox4.KeyPress

        If e.KeyChar = ChrW(13) Then
            Call Cauta()
            SendKeys.Send("{tab}")
        End If

    End Sub

    Private Sub ToolStripTextBox5_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ToolStripTextBox5.KeyPress

        If e.KeyChar = ChrW(13) Then
            Call Cauta()
            SendKeys.Send("{tab}")
        End If

    End Sub

    Private Sub ToolStripTextBox6_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ToolStripTextBox6.KeyPress

        If e.KeyChar = ChrW(13) Then
            Call Cauta()
            SendKeys.Send("{tab}")
        End If

    End Sub

    Private Sub ToolStripButton72_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButton72.Click

        ToolStripTextBox1.Text = ""
        ToolStripTextBox2.Text = ""
        ToolStripTextBox3.Text = ""
        ToolStripTextBox4.Text = ""
        ToolStripTextBox5.Text = ""
        ToolStripTextBox6.Text = ""

        DsFurnizori.Clear()
        DataGridView1.DataSource = FurnizoriBindingSource
        Me.FurnizoriTableAdapter.Fill(Me.DsFurnizori.Furnizori)

    End Sub

    Private Sub ToolStripButton70_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButton70.Click

        Call Cauta()

    End Sub

    Private Sub ToolStripButton9_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButton9.Click

        frmFurnizoriImp.ShowDialog()

    End Sub

End Class
