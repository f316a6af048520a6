' Maintains the client list. It loads the Clienti table into DsClienti through ClientiTableAdapter
' and shows it in DataGridView1 through ClientiBindingSource. Adds and edits go through
' frmClientiAdd, deletes go straight through the adapter, and after each one the table is refilled
' and the old position restored by index. When General.bSelectButt is set, the form also works as
' a picker that copies the chosen row's cells into the shared list arr for the caller. Toolbar
' buttons run a six-field search, export to HTML, TXT or SpreadsheetML, print, e-mail and import,
' and Load can disable some of them by per-user rights.
Imports System.IO
Imports System.Data.SqlClient

Public Class frmClienti


    ''' <summary>
    ''' Resets the shared bEmailRap flag on every close, whichever way the form is closed, and then
    ''' disposes the form; ToolStripButton1 is the handler that sets the flag to True.
    ''' </summary>
    Private Sub frmClienti_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        bEmailRap = False
        Me.Dispose()

    End Sub

    ''' <summary>
    ''' Ctrl+A repeats the add flow of ToolStripButton6 and is ignored while that button is
    ''' disabled, so the add right set in Load also governs the shortcut. Masking ModifierKeys with
    ''' Keys.Control gives a nonzero value, and so True, only while Ctrl is held.
    ''' </summary>
    Private Sub frmClienti_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown

        If Control.ModifierKeys And Keys.Control Then

            If e.KeyCode = Keys.A AndAlso ToolStripButton6.Enabled Then

                ClientiBindingSource.AllowNew = True
                ClientiBindingSource.CancelEdit()
                ClientiBindingSource.AddNew()

                Dim v As dsClienti.ClientiRow = CType(CType(ClientiBindingSource.Current, DataRowView).Row, dsClienti.ClientiRow)

                Dim NewForm As New frmClientiAdd

                NewForm.FormType = 0

                NewForm.Show(v.ClientID)
                NewForm.Visible = False

                Dim i As Integer = ClientiBindingSource.Position

                If NewForm.ShowDialog() = Windows.Forms.DialogResult.OK Then

                    Me.ClientiTableAdapter.Fill(Me.DsClienti.Clienti)

                    ClientiBindingSource.Position = i

                    NewForm.Dispose()
                Else

                    ClientiBindingSource.CancelEdit()
                    Me.ClientiTableAdapter.Fill(Me.DsClienti.Clienti)

                    ClientiBindingSource.Position = i

                End If

            End If

        End If

    End Sub

    Private Sub frmClienti_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Mono sizes a toolbar text box by its text: the empty filter boxes keep their designer width as a minimum size.
        For Each t As ToolStripTextBox In ToolStrip2.Items.OfType(Of ToolStripTextBox)() : t.TextBox.MinimumSize = New Size(69, 0) : Next

        Try

            Me.ClientiTableAdapter.Fill(Me.DsClienti.Clienti)

        Catch ex As Exception
            MsgBox("Eroare: " & ex.Message & vbCrLf & "Verificaţi setările serverului din opţiunile aplicaţiei!", MsgBoxStyle.Exclamation, "pelvoDor PRO")
            ' Close is queued with BeginInvoke, so it runs only after Load has returned; until
            ' then the code below still runs.
            Me.BeginInvoke(New MethodInvoker(AddressOf Me.Close))

        End Try

        ' The same select-mode flag makes a double-click return the row instead of editing it, and
        ' makes the e-mail button refuse to run.
        If General.bSelectButt Then
            Button22.Visible = True
            Me.Text = "Selectează client"
        Else
            Button22.Visible = False
            Me.Text = "Nomenclator clienţi"
        End If

        ' Only the "Utilizator normal" user type is restricted here; any other type keeps the
        ' Enabled states set in the designer. Each GetUserRightValue result sets one button from
        ' the Clienti right named in its last argument. Ctrl+A, the Delete key and double-click
        ' all check these Enabled states, so disabling a button also disables its shortcut.
        If General.sTipUtilizator = "Utilizator normal" Then

            ToolStripButton9.Enabled = GetUserRightValue("DrepturiNomenclator", General.nUserID, "Clienti", "Importa")
            ToolStripButton2.Enabled = GetUserRightValue("DrepturiNomenclator", General.nUserID, "Clienti", "Exporta")
            ToolStripButton6.Enabled = GetUserRightValue("DrepturiNomenclator", General.nUserID, "Clienti", "Adauga")
            ToolStripButton7.Enabled = GetUserRightValue("DrepturiNomenclator", General.nUserID, "Clienti", "Modifica")
            ToolStripButton8.Enabled = GetUserRightValue("DrepturiNomenclator", General.nUserID, "Clienti", "Sterge")
            ToolStripButton1.Enabled = GetUserRightValue("DrepturiNomenclator", General.nUserID, "Clienti", "Expediaza")
            ToolStripButton11.Enabled = GetUserRightValue("DrepturiNomenclator", General.nUserID, "Clienti", "Tipareste")

        End If

    End Sub

    ''' <summary>
    ''' Adds a client. AddNew creates a pending row in DsClienti.Clienti, and that row's ClientID is
    ''' passed to frmClientiAdd with FormType 0; the edit paths use 1 instead. The form is shown,
    ''' hidden and then reopened with ShowDialog, so this handler waits until the user has finished
    ''' with it.
    ''' </summary>
    Private Sub ToolStripButton6_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButton6.Click

        ClientiBindingSource.AllowNew = True
        ' CancelEdit drops any edit or new row still pending on the binding source before AddNew
        ' starts another, and AllowNew is forced on first so that AddNew is permitted.
        ClientiBindingSource.CancelEdit()
        ClientiBindingSource.AddNew()

        Dim v As dsClienti.ClientiRow = CType(CType(ClientiBindingSource.Current, DataRowView).Row, dsClienti.ClientiRow)

        Dim NewForm As New frmClientiAdd

        NewForm.FormType = 0

        NewForm.Show(v.ClientID)
        NewForm.Visible = False

        ' AddNew has moved the position to the pending row at the end, so with 10 existing clients
        ' i is 10. After a save and refill there are 11 rows, and index 10, the last one, is
        ' reselected; that is the new client only if the refill returns it last.
        Dim i As Integer = ClientiBindingSource.Position

        If NewForm.ShowDialog() = Windows.Forms.DialogResult.OK Then

            Me.ClientiTableAdapter.Fill(Me.DsClienti.Clienti)

            ClientiBindingSource.Position = i

            NewForm.Dispose()
        Else

            ' On cancel, CancelEdit removes the pending new row before the reload, so no blank
            ' client is left in the dataset.
            ClientiBindingSource.CancelEdit()
            Me.ClientiTableAdapter.Fill(Me.DsClienti.Clienti)

            ClientiBindingSource.Position = i

        End If

    End Sub

    ''' <summary>
    ''' Edits the current client through the same flow as adding, but with FormType 1 and an
    ''' existing row. An empty grid stops here, because Current would be Nothing and reading .Row
    ''' from the cast would fail.
    ''' </summary>
    Private Sub ToolStripButton7_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButton7.Click

        If DataGridView1.Rows.Count = 0 Then
            MsgBox("Lista este goală!", MsgBoxStyle.Exclamation, "Atenţie!") : Exit Sub
        End If

        Dim v As dsClienti.ClientiRow = CType(CType(ClientiBindingSource.Current, DataRowView).Row, dsClienti.ClientiRow)

        Dim NewForm As New frmClientiAdd

        NewForm.FormType = 1

        NewForm.Show(v.ClientID)
        NewForm.Visible = False

        Dim i As Integer = ClientiBindingSource.Position

        ' On OK the table is refilled and the same index is reselected; if the refill returns rows
        ' in a different order, that index may now point at another client.
        If NewForm.ShowDialog() = Windows.Forms.DialogResult.OK Then

            Me.ClientiTableAdapter.Fill(Me.DsClienti.Clienti)

            ClientiBindingSource.Position = i

            NewForm.Dispose()
        Else

            ClientiBindingSource.CancelEdit()
            Me.ClientiTableAdapter.Fill(Me.DsClienti.Clienti)

            ClientiBindingSource.Position = i

        End If

    End Sub

    ''' <summary>
    ''' Deletes the current client after a confirmation that shows the trimmed text of
    ''' SelectedCells(1).
    ''' </summary>
    Private Sub ToolStripButton8_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButton8.Click

        If DataGridView1.Rows.Count = 0 Then
            MsgBox("Lista este goală!", MsgBoxStyle.Exclamation, "Atenţie!") : Exit Sub
        End If

        If MsgBox("Doriţi să ştergeţi clientul '" & Trim(DataGridView1.SelectedCells(1).Value.ToString) & "'?", MsgBoxStyle.YesNo, "Şterge") = vbYes Then

            Dim v As dsClienti.ClientiRow = CType(CType(ClientiBindingSource.Current, DataRowView).Row, dsClienti.ClientiRow)

            ' Validate commits the focused control's pending value first. Delete then receives the
            ' ClientID together with twelve other fields of the current row as they were loaded.
            ' After the refill the old index is reselected: deleting index 3 of 10 leaves index 3
            ' on the client that followed it, provided the order is unchanged.
            Validate()
            Dim i As Integer = ClientiBindingSource.Position
            ClientiTableAdapter.Delete(v.ClientID, v.Denumire, v.NrRegCom, v.CIF_CNP, v.Judetul, v.Contul, v.Banca, v.PersoanaDeContact, v.Telefon, v.Fax, v.Email, v.ModificatDe, v.DataOraModificare)
            Me.ClientiTableAdapter.Fill(Me.DsClienti.Clienti)
            ClientiBindingSource.Position = i
            ClientiBindingSource.EndEdit()

        End If

    End Sub

    ''' <summary>
    ''' Cancel in select mode empties arr before closing, so the caller finds an empty list when
    ''' nothing was chosen.
    ''' </summary>
    Private Sub Button23_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button23.Click

        arr.Clear()
        Me.Close()

    End Sub

    ''' <summary>
    ''' Returns the current row to the caller. arr is cleared and refilled with eight cell texts
    ''' taken from SelectedCells indexes 1 to 7 and then 9 (0 and 8 are skipped), so positions 0 to
    ''' 7 of arr hold them in that order. SelectedCells must hold at least ten cells, as it does
    ''' when a whole row is selected. Setting DialogResult to OK closes the form when it was opened
    ''' modally.
    ''' </summary>
    Private Sub Button22_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button22.Click

        If DataGridView1.Rows.Count = 0 Then
            MsgBox("Lista este goală!", MsgBoxStyle.Exclamation, "Atenţie!") : Exit Sub
        End If

        arr.Clear()
        arr.Add(DataGridView1.SelectedCells(1).Value.ToString)
        arr.Add(DataGridView1.SelectedCells(2).Value.ToString)
        arr.Add(DataGridView1.SelectedCells(3).Value.ToString)
        arr.Add(DataGridView1.SelectedCells(4).Value.ToString)
        arr.Add(DataGridView1.SelectedCells(5).Value.ToString)
        arr.Add(DataGridView1.SelectedCells(6).Value.ToString)
        arr.Add(DataGridView1.SelectedCells(7).Value.ToString)
        arr.Add(DataGridView1.SelectedCells(9).Value.ToString)

        Me.DialogResult = DialogResult.OK

    End Sub

    ''' <summary>
    ''' Hiding the strip moves the grid up 25 pixels and makes it 25 taller, and showing the strip
    ''' does the reverse, so the grid's bottom edge stays at Me.Height - 66. For example, with a
    ''' form height of 500 the grid spans 42 to 434 or 67 to 434. The checked state is flipped by
    ''' hand in both branches.
    ''' </summary>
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

        ' Opening or closing the search strip clears the filters and reloads every client. The
        ' grid stays bound to ClientiBindingSource, whose Current row is the one Modifică and Şterge act on.
        DsClienti.Clear()
        DataGridView1.DataSource = ClientiBindingSource
        Me.ClientiTableAdapter.Fill(Me.DsClienti.Clienti)

    End Sub

    ''' <summary>
    ''' Printing opens the default frmClientiTip instance modally and is refused when the list is
    ''' empty.
    ''' </summary>
    Private Sub ToolStripButton11_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButton11.Click

        If DataGridView1.Rows.Count = 0 Then
            MsgBox("Lista este goală!", MsgBoxStyle.Exclamation, "Atenţie!") : Exit Sub
        End If

        frmClientiTip.ShowDialog()

    End Sub

    Private Sub ToolStripButton3_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButton3.Click

        ' Opens a named topic of the compiled HTML help file.
        Help.ShowHelp(Me, "ixmeLia.chm", HelpNavigator.Topic, "Clienti.htm")

    End Sub

    ''' <summary>
    ''' Double-click depends on the mode. In select mode it fills arr with the same eight cells as
    ''' Button22 and closes with Close, without setting DialogResult. Otherwise it runs the edit
    ''' flow, but only while the edit button is enabled, so the user's edit right also applies here.
    ''' </summary>
    Private Sub DataGridView1_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellDoubleClick

        If DataGridView1.Rows.Count = 0 Then
            MsgBox("Lista este goală!", MsgBoxStyle.Exclamation, "Atenţie!") : Exit Sub
        End If

        If General.bSelectButt Then

            arr.Clear()
            arr.Add(DataGridView1.SelectedCells(1).Value.ToString)
            arr.Add(DataGridView1.SelectedCells(2).Value.ToString)
            arr.Add(DataGridView1.SelectedCells(3).Value.ToString)
            arr.Add(DataGridView1.SelectedCells(4).Value.ToString)
            arr.Add(DataGridView1.SelectedCells(5).Value.ToString)
            arr.Add(DataGridView1.SelectedCells(6).Value.ToString)
            arr.Add(DataGridView1.SelectedCells(7).Value.ToString)
            arr.Add(DataGridView1.SelectedCells(9).Value.ToString)

            Me.Close()

        Else

            If Not ToolStripButton7.Enabled Then Exit Sub

            Dim v As dsClienti.ClientiRow = CType(CType(ClientiBindingSource.Current, DataRowView).Row, dsClienti.ClientiRow)

            Dim NewForm As New frmClientiAdd

            NewForm.FormType = 1

            NewForm.Show(v.ClientID)
            NewForm.Visible = False

            Dim i As Integer = ClientiBindingSource.Position

            If NewForm.ShowDialog() = Windows.Forms.DialogResult.OK Then

                Me.ClientiTableAdapter.Fill(Me.DsClienti.Clienti)

                ClientiBindingSource.Position = i

                NewForm.Dispose()
            Else

                ClientiBindingSource.CancelEdit()
                Me.ClientiTableAdapter.Fill(Me.DsClienti.Clienti)

                ClientiBindingSource.Position = i

            End If

        End If

    End Sub

    ''' <summary>
    ''' The Delete key repeats the ToolStripButton8 logic and first checks that button's Enabled
    ''' state, so the delete right also applies to the key; every other key passes through
    ''' untouched.
    ''' </summary>
    Private Sub DataGridView1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DataGridView1.KeyDown

        Select Case e.KeyCode

            Case Keys.Delete

                If Not ToolStripButton8.Enabled Then Exit Sub

                If DataGridView1.Rows.Count = 0 Then
                    MsgBox("Lista este goală!", MsgBoxStyle.Exclamation, "Atenţie!") : Exit Sub
                End If

                If MsgBox("Doriţi să ştergeţi clientul '" & Trim(DataGridView1.SelectedCells(1).Value.ToString) & "'?", MsgBoxStyle.YesNo, "Şterge") = vbYes Then

                    Dim v As dsClienti.ClientiRow = CType(CType(ClientiBindingSource.Current, DataRowView).Row, dsClienti.ClientiRow)

                    Validate()
                    Dim i As Integer = ClientiBindingSource.Position
                    ClientiTableAdapter.Delete(v.ClientID, v.Denumire, v.NrRegCom, v.CIF_CNP, v.Judetul, v.Contul, v.Banca, v.PersoanaDeContact, v.Telefon, v.Fax, v.Email, v.ModificatDe, v.DataOraModificare)
                    Me.ClientiTableAdapter.Fill(Me.DsClienti.Clienti)
                    ClientiBindingSource.Position = i
                    ClientiBindingSource.EndEdit()

                End If

        End Select

    End Sub

    ''' <summary>
    ''' Refresh reloads the whole table and discards any search result. Unlike Load, a failure here
    ''' closes the form directly.
    ''' </summary>
    Private Sub ToolStripButton4_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButton4.Click

        Try
            Me.ClientiTableAdapter.Fill(Me.DsClienti.Clienti)
        Catch ex As Exception
            MsgBox("Eroare: " & ex.Message & vbCrLf & "Verificaţi setările serverului din opţiunile aplicaţiei!", MsgBoxStyle.Exclamation, "pelvoDor PRO")
            Me.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Runs the adapter's Cauta query with DsClienti.Clienti as its first argument and the six
    ''' filter texts after it, box 1 first; an empty box is passed as an empty string. Errors show
    ''' only the message, and the form stays open.
    ''' </summary>
    Private Sub Cauta()

        Try
            Me.ClientiTableAdapter.Cauta(Me.DsClienti.Clienti, ToolStripTextBox1.Text, ToolStripTextBox2.Text, ToolStripTextBox3.Text, ToolStripTextBox4.Text, ToolStripTextBox5.Text, ToolStripTextBox6.Text)
        Catch ex As Exception
            MessageBox.Show(ex.Message, "pelvoDor PRO", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try

    End Sub

    ''' <summary>
    ''' HTML and TXT exports are given DataGridView1 itself, while the XML export reads the Clienti
    ''' table directly from the database, so search filters on the grid do not narrow the XML file.
    ''' FilterIndex 1 preselects HTML.
    ''' </summary>
    Private Sub ToolStripButton2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click

        SaveFileDialog1.FileName = "document"
        SaveFileDialog1.Title = "Exportă"
        SaveFileDialog1.InitialDirectory = Application.StartupPath
        SaveFileDialog1.Filter = "HTML - Fisier Hyper Text Markup Language|*.html|TXT - Fisier text|*.txt|XML - Foaie de calcul XML|*.xml"
        SaveFileDialog1.FilterIndex = 1
        SaveFileDialog1.RestoreDirectory = True

        If SaveFileDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then

            Try

                ' Only the last characters of the name choose the format. The comparison is
                ' made on the lower-cased name, so a name ending in ".HTML" is treated the
                ' same as ".html".
                If LCase(Microsoft.VisualBasic.Right(SaveFileDialog1.FileName, 5)) = ".html" Then
                    ExportaHTML(SaveFileDialog1.FileName, DataGridView1, "Nomenclator clienţi")

                ElseIf LCase(Microsoft.VisualBasic.Right(SaveFileDialog1.FileName, 4)) = ".txt" Then
                    ExportaTXT(SaveFileDialog1.FileName, DataGridView1, "Nomenclator clienţi")

                ElseIf LCase(Microsoft.VisualBasic.Right(SaveFileDialog1.FileName, 4)) = ".xml" Then
                    ExportaClienti(SaveFileDialog1.FileName)
                Else
                    ' A name whose ending matches none of the three formats, such as report.htm,
                    ' lands here; only a message is shown and nothing is written.
                    MessageBox.Show("A apărut o eroare în timp ce încercam să export fişierul.", "Eroare la export", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
                End If

            Catch sEx As Exception

                ' When there is an inner exception, its full text is shown before the outer
                ' message.
                Dim sInner As String = ""
                If sEx.InnerException IsNot Nothing Then sInner = sEx.InnerException.ToString
                MessageBox.Show("A apărut o eroare în timp ce încercam să export fişierul." & vbCrLf & sInner & vbCrLf & sEx.Message, "Eroare la export", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)

            End Try

        End If

    End Sub

    ''' <summary>
    ''' Builds a SpreadsheetML workbook by hand. Every element is appended with Write and no line
    ''' breaks, so the whole file is a single line. The writer is opened with append set to False,
    ''' so any existing file is replaced. The workbook has one sheet: a row of twelve fixed header
    ''' titles, followed by one row per record from SELECT * FROM Clienti.
    ''' </summary>
    Private Sub ExportaClienti(ByVal sFileName As String)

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
        ' Created is the current UTC time in ISO 8601 form: the date, a literal T, the time and a
        ' trailing Z.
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
        ' Style s62 is the text number format "@". The single Column element below carries it, and
        ' because it has no index it applies only to the first column, whose values are therefore
        ' shown as text.
        objWrit.Write("  <Style ss:ID=""s62"">")
        objWrit.Write("   <NumberFormat ss:Format=""@""/>")
        objWrit.Write("  </Style>")
        objWrit.Write(" </Styles>")
        objWrit.Write(" <Worksheet ss:Name=""Sheet1"">")
        objWrit.Write("  <Table>")
        objWrit.Write("   <Column ss:StyleID=""s62""/>")
        objWrit.Write("<Row>")
        objWrit.Write("<Cell><Data ss:Type=""String"">Denumire</Data></Cell>")
        objWrit.Write("<Cell><Data ss:Type=""String"">Nr. ordine Registrul Comertului</Data></Cell>")
        objWrit.Write("<Cell><Data ss:Type=""String"">CIF/CNP</Data></Cell>")
        objWrit.Write("<Cell><Data ss:Type=""String"">Sediul</Data></Cell>")
        objWrit.Write("<Cell><Data ss:Type=""String"">Judetul</Data></Cell>")
        objWrit.Write("<Cell><Data ss:Type=""String"">Contul</Data></Cell>")
        objWrit.Write("<Cell><Data ss:Type=""String"">Banca</Data></Cell>")
        objWrit.Write("<Cell><Data ss:Type=""String"">Persoana de contact</Data></Cell>")
        objWrit.Write("<Cell><Data ss:Type=""String"">Telefon</Data></Cell>")
        objWrit.Write("<Cell><Data ss:Type=""String"">Fax</Data></Cell>")
        objWrit.Write("<Cell><Data ss:Type=""String"">E-mail</Data></Cell>")
        objWrit.Write("<Cell><Data ss:Type=""String"">Observatii</Data></Cell>")
        objWrit.Write("</Row>")

        ' The query opens its own SqlConnection from the application's connection string instead
        ' of reading DsClienti.
        Dim stConn As String = My.Settings.pelvoDorConnectionString
        Dim cn As SqlConnection
        Dim cmd As New SqlClient.SqlCommand
        Dim sqlRD As SqlClient.SqlDataReader

        Me.Cursor = Cursors.WaitCursor

        cn = New SqlConnection(stConn)

        Try

            cmd = cn.CreateCommand
            cmd.CommandText = "SELECT * FROM Clienti"
            cn.Open()

            sqlRD = cmd.ExecuteReader

            ' Each record becomes one Row of twelve cells taken from reader columns 1 to 12 in
            ' order; column 0 is never written.
            Do While sqlRD.Read()

                objWrit.Write("<Row>")
                ' An empty value, including a database NULL whose ToString is an empty string, is
                ' written as "-", so no cell is blank. Other text goes through
                ' SecurityElement.Escape, which turns &, <, >, quote and apostrophe into XML
                ' entities, so a name like A & B stays valid XML.
                If sqlRD.Item(1).ToString = "" Then

                    objWrit.Write("<Cell><Data ss:Type=""String"">" & "-" & "</Data></Cell>")

                Else
                    objWrit.Write("<Cell><Data ss:Type=""String"">" & System.Security.SecurityElement.Escape(sqlRD.Item(1).ToString) & "</Data></Cell>")
                End If

                If sqlRD.Item(2).ToString = "" Then

                    objWrit.Write("<Cell><Data ss:Type=""String"">" & "-" & "</Data></Cell>")

                Else
                    objWrit.Write("<Cell><Data ss:Type=""String"">" & System.Security.SecurityElement.Escape(sqlRD.Item(2).ToString) & "</Data></Cell>")
                End If

                If sqlRD.Item(3).ToString = "" Then

                    objWrit.Write("<Cell><Data ss:Type=""String"">" & "-" & "</Data></Cell>")

                Else
                    objWrit.Write("<Cell><Data ss:Type=""String"">" & System.Security.SecurityElement.Escape(sqlRD.Item(3).ToString) & "</Data></Cell>")
                End If

                If sqlRD.Item(4).ToString = "" Then

                    objWrit.Write("<Cell><Data ss:Type=""String"">" & "-" & "</Data></Cell>")

                Else
                    objWrit.Write("<Cell><Data ss:Type=""String"">" & System.Security.SecurityElement.Escape(sqlRD.Item(4).ToString) & "</Data></Cell>")
                End If

                If sqlRD.Item(5).ToString = "" Then

                    objWrit.Write("<Cell><Data ss:Type=""String"">" & "-" & "</Data></Cell>")

                Else
                    objWrit.Write("<Cell><Data ss:Type=""String"">" & System.Security.SecurityElement.Escape(sqlRD.Item(5).ToString) & "</Data></Cell>")
                End If

                If sqlRD.Item(6).ToString = "" Then

                    objWrit.Write("<Cell><Data ss:Type=""String"">" & "-" & "</Data></Cell>")

                Else
                    objWrit.Write("<Cell><Data ss:Type=""String"">" & System.Security.SecurityElement.Escape(sqlRD.Item(6).ToString) & "</Data></Cell>")
                End If

                If sqlRD.Item(7).ToString = "" Then

                    objWrit.Write("<Cell><Data ss:Type=""String"">" & "-" & "</Data></Cell>")

                Else
                    objWrit.Write("<Cell><Data ss:Type=""String"">" & System.Security.SecurityElement.Escape(sqlRD.Item(7).ToString) & "</Data></Cell>")
                End If

                If sqlRD.Item(8).ToString = "" Then

                    objWrit.Write("<Cell><Data ss:Type=""String"">" & "-" & "</Data></Cell>")

                Else
                    objWrit.Write("<Cell><Data ss:Type=""String"">" & System.Security.SecurityElement.Escape(sqlRD.Item(8).ToString) & "</Data></Cell>")
                End If

                If sqlRD.Item(9).ToString = "" Then

                    objWrit.Write("<Cell><Data ss:Type=""String"">" & "-" & "</Data></Cell>")

                Else
                    objWrit.Write("<Cell><Data ss:Type=""String"">" & System.Security.SecurityElement.Escape(sqlRD.Item(9).ToString) & "</Data></Cell>")
                End If

                If sqlRD.Item(10).ToString = "" Then

                    objWrit.Write("<Cell><Data ss:Type=""String"">" & "-" & "</Data></Cell>")

                Else
                    objWrit.Write("<Cell><Data ss:Type=""String"">" & System.Security.SecurityElement.Escape(sqlRD.Item(10).ToString) & "</Data></Cell>")
                End If

                If sqlRD.Item(11).ToString = "" Then

                    objWrit.Write("<Cell><Data ss:Type=""String"">" & "-" & "</Data></Cell>")

                Else
                    objWrit.Write("<Cell><Data ss:Type=""String"">" & System.Security.SecurityElement.Escape(sqlRD.Item(11).ToString) & "</Data></Cell>")
                End If

                If sqlRD.Item(12).ToString = "" Then

                    objWrit.Write("<Cell><Data ss:Type=""String"">" & "-" & "</Data></Cell>")

                Else
                    objWrit.Write("<Cell><Data ss:Type=""String"">" & System.Security.SecurityElement.Escape(sqlRD.Item(12).ToString) & "</Data></Cell>")
                End If

                objWrit.Write("</Row>")

            Loop

            sqlRD.Close()
            Me.Cursor = Cursors.Arrow

        Catch eSQL As Exception
            ' After a failure the cursor is restored and the error shown, but execution continues
            ' after the Try block. The file therefore still gets its closing tags and holds the
            ' header row plus any rows written before the error.
            Me.Cursor = Cursors.Arrow
            MsgBox("Eroare: " & vbCrLf & "Sursă: " & eSQL.Source & vbCrLf & "Mesaj: " & eSQL.Message, MsgBoxStyle.Exclamation, "Eroare la conexiune!")
        Finally
            ' The connection and command are closed and disposed on both the success and the
            ' failure path.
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

    ''' <summary>
    ''' E-mail is refused in select mode. Otherwise General.bEmailRap and General.nRapNum are set
    ''' before frmEMail opens modally, and this form's FormClosing clears bEmailRap again.
    ''' </summary>
    Private Sub ToolStripButton1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click

        If General.bSelectButt Then
            MsgBox("Această operaţie nu poate fi executată în modul 'Selectare din listă'!")
            Exit Sub
        End If

        General.bEmailRap = True
        General.nRapNum = 54
        frmEMail.ShowDialog()

    End Sub

    ''' <summary>
    ''' Enter (character 13) in a filter box runs the search, then SendKeys sends Tab to move focus
    ''' to the next control; any other key is typed normally. The other five filter boxes handle
    ''' Enter the same way.
    ''' </summary>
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

        DsClienti.Clear()
        ' Clearing the filters reloads the full list and keeps the grid bound to
        ' ClientiBindingSource, the same way the search toggle does.
        DataGridView1.DataSource = ClientiBindingSource
        Me.ClientiTableAdapter.Fill(Me.DsClienti.Clienti)


    End Sub

    ''' <summary>
    ''' The search button runs the same query as pressing Enter but leaves focus where it is.
    ''' </summary>
    Private Sub ToolStripButton70_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButton70.Click

        Call Cauta()

    End Sub

    ''' <summary>
    ''' Import opens the default frmClientiImp instance modally; this handler does not refill the
    ''' grid afterwards, and Refresh (ToolStripButton4) reloads it.
    ''' </summary>
    Private Sub ToolStripButton9_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButton9.Click

        frmClientiImp.ShowDialog()

    End Sub

End Class
