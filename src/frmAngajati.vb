' Manages the employee list, held in the Angajati table of the typed dataset dsAngajati and shown
' in DataGridView1 through AngajatiBindingSource and AngajatiTableAdapter. Adding and editing open
' frmAngajatiAdd modally. Deleting calls the adapter's Sterge. Each of these then refills the
' table from the database and puts the binding position back. The five filter boxes feed Cauta,
' and the list can be exported to HTML, text or spreadsheet XML. When the shared flag bSelectButt
' is set, the form acts as a picker and returns the chosen row's values in the shared arr list.
' For normal users, Load sets each toolbar button's Enabled state from stored rights, and the
' keyboard and double-click shortcuts check those same Enabled states.
Imports System.Data
Imports System.Data.SqlClient
Imports System
Imports System.IO
Imports System.Math
Imports System.Xml

Public Class frmAngajati
    ''' <summary>
    ''' bEmailRap is set to True only in ToolStripButton1_Click before the e-mail form opens;
    ''' clearing it here means the flag does not stay set after this form is gone.
    ''' </summary>
    Private Sub frmAngajati_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        bEmailRap = False
        Me.Dispose()
    End Sub

    Private Sub frmAngajati_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' KeyPreview is True, so the form sees Ctrl+A before the grid does.
        If (Control.ModifierKeys And Keys.Control) > 0 Then
            ' Ctrl+A repeats the Add toolbar action step for step. Testing
            ' ToolStripButton6.Enabled makes the shortcut obey the same Adauga right that Load
            ' applied to the button.
            Select Case e.KeyCode
                Case Keys.A
                    If Not Me.ToolStripButton6.Enabled Then Exit Sub
                    Me.AngajatiBindingSource.AllowNew = True
                    ' CancelEdit discards any pending edit on the current row, so AddNew starts
                    ' from a clean state. AddNew then appends a blank row and makes it Current, so
                    ' r below is that new row.
                    Me.AngajatiBindingSource.CancelEdit()
                    Me.AngajatiBindingSource.AddNew()
                    Dim r As dsAngajati.AngajatiRow
                    r = CType(CType(Me.AngajatiBindingSource.Current(), System.Data.DataRowView).Row(), dsAngajati.AngajatiRow)
                    Dim f2 As New frmAngajatiAdd
                    ' FormType 0 opens the add form in add mode; the edit paths pass 1. The form
                    ' gets the new row's AngajatID through Show, is hidden at once, and is shown
                    ' again modally by ShowDialog.
                    f2.FormType = 0
                    f2.Show(r.AngajatID)
                    f2.Visible = False
                    ' The position is saved as an index, not as a row ID. After Fill reloads every
                    ' row, the same index is selected again. For example, if position 5 was
                    ' selected, position 5 is selected after the refill, whatever row now sits
                    ' there.
                    Dim i As Integer = Me.AngajatiBindingSource.Position
                    If f2.ShowDialog() = Windows.Forms.DialogResult.OK Then
                        Me.AngajatiTableAdapter.Fill(Me.DsAngajati.Angajati)
                        Me.AngajatiBindingSource.Position = i
                        f2.Dispose()
                    Else
                        ' On cancel, CancelEdit drops the blank row that AddNew appended, so it
                        ' never reaches the database. The refill then shows the stored data.
                        Me.AngajatiBindingSource.CancelEdit()
                        Me.AngajatiTableAdapter.Fill(Me.DsAngajati.Angajati)
                        Me.AngajatiBindingSource.Position = i
                    End If
            End Select
        End If
    End Sub
    Private Sub frmAngajati_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Mono sizes a toolbar text box by its text: the empty filter boxes keep their designer width as a minimum size.
        For Each t As ToolStripTextBox In ToolStrip2.Items.OfType(Of ToolStripTextBox)() : t.TextBox.MinimumSize = New Size(100, 0) : Next
        ' If the first Fill fails, a message is shown and Close is queued with BeginInvoke, so the
        ' form closes after Load returns rather than from inside it. The lines after the Try still
        ' run in that case.
        Try
            Me.AngajatiTableAdapter.Fill(Me.DsAngajati.Angajati)
        Catch ex As Exception
            MsgBox("Eroare: " & ex.Message & vbCrLf & "Verificaţi setările serverului din opţiunile aplicaţiei!", MsgBoxStyle.Exclamation, "pelvoDor PRO")
            Me.BeginInvoke(New MethodInvoker(AddressOf Me.Close))
        End Try
        ' bSelectButt is shared state set outside this form. In picker mode, Button22 (select) is
        ' shown and the caption changes. Otherwise the button stays hidden.
        If bSelectButt = True Then
            Button22.Visible = True
            Me.Text = "Selectează angajat"
        Else
            Button22.Visible = False
            Me.Text = "Nomenclator angajaţi"
        End If

        ' Rights are read only for this user type. Any other type keeps the Enabled states set in
        ' the designer. Each GetUserRightValue call looks up one action for nUserID in the
        ' Angajati section, and its Boolean result enables or disables one button.
        If sTipUtilizator = "Utilizator normal" Then
            Me.ToolStripButton9.Enabled = GetUserRightValue("DrepturiNomenclator", nUserID, "Angajati", "Importa")
            Me.ToolStripButton2.Enabled = GetUserRightValue("DrepturiNomenclator", nUserID, "Angajati", "Exporta")
            Me.ToolStripButton6.Enabled = GetUserRightValue("DrepturiNomenclator", nUserID, "Angajati", "Adauga")
            Me.ToolStripButton7.Enabled = GetUserRightValue("DrepturiNomenclator", nUserID, "Angajati", "Modifica")
            Me.ToolStripButton8.Enabled = GetUserRightValue("DrepturiNomenclator", nUserID, "Angajati", "Sterge")
            Me.ToolStripButton1.Enabled = GetUserRightValue("DrepturiNomenclator", nUserID, "Angajati", "Expediaza")
            Me.ToolStripButton11.Enabled = GetUserRightValue("DrepturiNomenclator", nUserID, "Angajati", "Tipareste")
        End If
    End Sub

    ''' <summary>
    ''' The Add button. Its flow is the same as Ctrl+A in frmAngajati_KeyDown, but without the
    ''' Enabled check, because a disabled button raises no Click.
    ''' </summary>
    Private Sub ToolStripButton6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton6.Click
        Me.AngajatiBindingSource.AllowNew = True
        Me.AngajatiBindingSource.CancelEdit()
        Me.AngajatiBindingSource.AddNew()
        Dim r As dsAngajati.AngajatiRow
        r = CType(CType(Me.AngajatiBindingSource.Current(), System.Data.DataRowView).Row(), dsAngajati.AngajatiRow)
        Dim f2 As New frmAngajatiAdd
        f2.FormType = 0
        f2.Show(r.AngajatID)
        f2.Visible = False
        Dim i As Integer = Me.AngajatiBindingSource.Position
        If f2.ShowDialog() = Windows.Forms.DialogResult.OK Then
            Me.AngajatiTableAdapter.Fill(Me.DsAngajati.Angajati)
            Me.AngajatiBindingSource.Position = i
            f2.Dispose()
        Else
            Me.AngajatiBindingSource.CancelEdit()
            Me.AngajatiTableAdapter.Fill(Me.DsAngajati.Angajati)
            Me.AngajatiBindingSource.Position = i
        End If
    End Sub

    Private Sub ToolStripButton7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton7.Click
        ' An empty grid has no Current row to cast, so the empty case is stopped here with a
        ' message.
        If Me.DataGridView1.Rows.Count = 0 Then
            MsgBox("Lista este goală!", MsgBoxStyle.Exclamation, "Atenţie!")
        Else
            Dim r As dsAngajati.AngajatiRow
            r = CType(CType(Me.AngajatiBindingSource.Current(), System.Data.DataRowView).Row(), dsAngajati.AngajatiRow)
            Dim f2 As New frmAngajatiAdd
            ' FormType 1 opens frmAngajatiAdd in edit mode for the current row's AngajatID.
            ' Afterwards the table is refilled and the saved index is restored, as in the add
            ' path.
            f2.FormType = 1
            f2.Show(r.AngajatID)
            f2.Visible = False
            Dim i As Integer = Me.AngajatiBindingSource.Position
            If f2.ShowDialog() = Windows.Forms.DialogResult.OK Then
                Me.AngajatiTableAdapter.Fill(Me.DsAngajati.Angajati)
                Me.AngajatiBindingSource.Position = i
                f2.Dispose()
            Else
                Me.AngajatiBindingSource.CancelEdit()
                Me.AngajatiTableAdapter.Fill(Me.DsAngajati.Angajati)
                Me.AngajatiBindingSource.Position = i
            End If
        End If
    End Sub

    Private Sub ToolStripButton8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton8.Click
        If Me.DataGridView1.Rows.Count = 0 Then
            MsgBox("Lista este goală!", MsgBoxStyle.Exclamation, "Atenţie!")
        Else
            ' The name in the prompt comes from SelectedCells index 1. The row actually deleted is
            ' the binding source's Current row, taken on the next lines.
            If MsgBox("Doriţi să ştergeţi angajatul '" & Trim(Me.DataGridView1.SelectedCells.Item(1).Value.ToString) & "'?", MsgBoxStyle.YesNo, "Şterge") = MsgBoxResult.Yes Then
                Dim r As dsAngajati.AngajatiRow
                r = CType(CType(Me.AngajatiBindingSource.Current(), System.Data.DataRowView).Row(), dsAngajati.AngajatiRow)
                ' Validate commits any cell edit still open in the grid before the row values are
                ' read and the delete runs.
                Me.Validate()
                Dim i As Integer = Me.AngajatiBindingSource.Position
                ' Sterge receives the ID, name and NrMarca of the current row. The refill that
                ' follows rebuilds the list without that row. Restoring index i then selects the
                ' row that moved up into its place.
                Me.AngajatiTableAdapter.Sterge(r.AngajatID, r.NumePrenume, r.NrMarca)
                Me.AngajatiTableAdapter.Fill(Me.DsAngajati.Angajati)
                Me.AngajatiBindingSource.Position = i
                Me.AngajatiBindingSource.EndEdit()
            End If
        End If
    End Sub

    Private Sub Button23_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button23.Click
        ' Clearing arr before closing tells the caller that no employee was chosen.
        arr.Clear()
        Me.Close()
    End Sub

    Private Sub Button22_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button22.Click
        If Me.DataGridView1.Rows.Count = 0 Then
            MsgBox("Lista este goală!", MsgBoxStyle.Exclamation, "Atenţie!")
        Else
            ' arr gets seven values in a fixed order: grid cells 1, 4, 5, 6, 2, 3 and 10. A caller
            ' that reads arr by position depends on this order, so it must match the other filling
            ' in CellDoubleClick. Setting DialogResult to OK closes the form when it was opened
            ' with ShowDialog.
            arr.Clear()
            arr.Add(Me.DataGridView1.SelectedCells.Item(1).Value.ToString)
            arr.Add(Me.DataGridView1.SelectedCells.Item(4).Value.ToString)
            arr.Add(Me.DataGridView1.SelectedCells.Item(5).Value.ToString)
            arr.Add(Me.DataGridView1.SelectedCells.Item(6).Value.ToString)
            arr.Add(Me.DataGridView1.SelectedCells.Item(2).Value.ToString)
            arr.Add(Me.DataGridView1.SelectedCells.Item(3).Value.ToString)
            arr.Add(Me.DataGridView1.SelectedCells.Item(10).Value.ToString)
            Me.DialogResult = DialogResult.OK
        End If
    End Sub

    Private Sub ToolStripButton12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton12.Click
        ' The toggle shows or hides the filter bar ToolStrip2 and moves the grid by 25 pixels. For
        ' a form Height of 500, the grid gets Top 42 and Height 392 with the bar hidden, and Top
        ' 67 and Height 367 with it shown.
        If Me.ToolStripButton12.CheckState = CheckState.Checked Then
            Me.ToolStripButton12.Checked = False
            Me.ToolStrip2.Visible = False
            Me.DataGridView1.Top = 42
            Me.DataGridView1.Height = Me.Height - 108
        Else
            Me.DataGridView1.Top = 67
            Me.DataGridView1.Height = Me.Height - 133
            Me.ToolStrip2.Visible = True
            Me.ToolStripButton12.Checked = True
        End If
        ' Whichever way the bar is toggled, all five filters are cleared and the full list is
        ' reloaded. A hidden bar therefore never leaves a filtered list on screen.
        Me.ToolStripTextBox1.Text = ""
        Me.ToolStripTextBox2.Text = ""
        Me.ToolStripTextBox3.Text = ""
        Me.ToolStripTextBox4.Text = ""
        Me.ToolStripTextBox5.Text = ""
        ' Clear empties every table in the dataset before the full Fill.
        Me.DsAngajati.Clear()
        ' The grid stays bound to AngajatiBindingSource, whose Current row is the one Modifică and Şterge act on.
        Me.DataGridView1.DataSource = Me.AngajatiBindingSource
        Me.AngajatiTableAdapter.Fill(Me.DsAngajati.Angajati)
    End Sub

    Private Sub ToolStripButton11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton11.Click
        ' The print dialog opens only when the grid has rows. frmAngajatiTip is used through its
        ' default instance and opened modally.
        If Me.DataGridView1.Rows.Count = 0 Then
            MsgBox("Lista este goală!", MsgBoxStyle.Exclamation, "Atenţie!")
        Else
            frmAngajatiTip.ShowDialog()
        End If
    End Sub

    Private Sub ToolStripButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton3.Click
        ' This opens one topic from a compiled help file, given as a path relative to the
        ' application.
        Help.ShowHelp(Me, "ixmeLia.chm", HelpNavigator.Topic, "Angajati.htm")
    End Sub

    Private Sub DataGridView1_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellDoubleClick
        If Me.DataGridView1.Rows.Count = 0 Then
            MsgBox("Lista este goală!", MsgBoxStyle.Exclamation, "Atenţie!")
        Else
            ' In picker mode, a double-click fills arr exactly as Button22 does. It then ends
            ' through Close instead of setting DialogResult to OK, so a modal caller gets back a
            ' different result from this path. arr holds the same seven values in both.
            If bSelectButt Then
                arr.Clear()
                arr.Add(Me.DataGridView1.SelectedCells.Item(1).Value.ToString)
                arr.Add(Me.DataGridView1.SelectedCells.Item(4).Value.ToString)
                arr.Add(Me.DataGridView1.SelectedCells.Item(5).Value.ToString)
                arr.Add(Me.DataGridView1.SelectedCells.Item(6).Value.ToString)
                arr.Add(Me.DataGridView1.SelectedCells.Item(2).Value.ToString)
                arr.Add(Me.DataGridView1.SelectedCells.Item(3).Value.ToString)
                arr.Add(Me.DataGridView1.SelectedCells.Item(10).Value.ToString)
                Me.Close()
            Else
                ' Outside picker mode, a double-click edits the row only if the Modifica right
                ' enabled ToolStripButton7.
                If Not Me.ToolStripButton7.Enabled Then Exit Sub
                Dim r As dsAngajati.AngajatiRow
                r = CType(CType(Me.AngajatiBindingSource.Current(), System.Data.DataRowView).Row(), dsAngajati.AngajatiRow)
                Dim f2 As New frmAngajatiAdd
                f2.FormType = 1
                f2.Show(r.AngajatID)
                f2.Visible = False
                Dim i As Integer = Me.AngajatiBindingSource.Position
                If f2.ShowDialog() = Windows.Forms.DialogResult.OK Then
                    Me.AngajatiTableAdapter.Fill(Me.DsAngajati.Angajati)
                    Me.AngajatiBindingSource.Position = i
                    f2.Dispose()
                Else
                    Me.AngajatiBindingSource.CancelEdit()
                    Me.AngajatiTableAdapter.Fill(Me.DsAngajati.Angajati)
                    Me.AngajatiBindingSource.Position = i
                End If
            End If
        End If
    End Sub

    Private Sub DataGridView1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DataGridView1.KeyDown
        Select Case e.KeyCode
            Case Keys.Delete
                ' The Delete key deletes only if the Sterge right enabled ToolStripButton8. It
                ' then follows the same confirm, Sterge, refill and restore-position steps as
                ' ToolStripButton8_Click.
                If Not Me.ToolStripButton8.Enabled Then Exit Sub
                If Me.DataGridView1.Rows.Count = 0 Then
                    MsgBox("Lista este goală!", MsgBoxStyle.Exclamation, "Atenţie!")
                Else
                    If MsgBox("Doriţi să ştergeţi angajatul '" & Trim(Me.DataGridView1.SelectedCells.Item(1).Value.ToString) & "'?", MsgBoxStyle.YesNo, "Şterge") = MsgBoxResult.Yes Then
                        Dim r As dsAngajati.AngajatiRow
                        r = CType(CType(Me.AngajatiBindingSource.Current(), System.Data.DataRowView).Row(), dsAngajati.AngajatiRow)
                        Me.Validate()
                        Dim i As Integer = Me.AngajatiBindingSource.Position
                        Me.AngajatiTableAdapter.Sterge(r.AngajatID, r.NumePrenume, r.NrMarca)
                        Me.AngajatiTableAdapter.Fill(Me.DsAngajati.Angajati)
                        Me.AngajatiBindingSource.Position = i
                        Me.AngajatiBindingSource.EndEdit()
                    End If
                End If
        End Select
    End Sub

    Private Sub ToolStripButton4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton4.Click
        Try
            ' The refresh button reloads the full table but leaves the filter boxes unchanged. On
            ' failure it closes at once, because no Load is in progress at that point.
            Me.AngajatiTableAdapter.Fill(Me.DsAngajati.Angajati)
        Catch ex As Exception
            MsgBox("Eroare: " & ex.Message & vbCrLf & "Verificaţi setările serverului din opţiunile aplicaţiei!", MsgBoxStyle.Exclamation, "pelvoDor PRO")
            Me.Close()
        End Try
    End Sub

    Private Sub Cauta()
        Try
            ' The five filter texts go straight to the adapter's Cauta query, which fills the
            ' Angajati table. Empty boxes are passed as empty strings. How they match is decided
            ' by that query. On an exception, only the message is shown.
            Me.AngajatiTableAdapter.Cauta(Me.DsAngajati.Angajati, Me.ToolStripTextBox1.Text, Me.ToolStripTextBox2.Text, Me.ToolStripTextBox3.Text, Me.ToolStripTextBox4.Text, Me.ToolStripTextBox5.Text)
        Catch ex As Exception
            MessageBox.Show(ex.Message, "pelvoDor PRO", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        ' The filter lists HTML, TXT and XML in that order. FilterIndex 1 makes HTML the
        ' preselected type. The file name starts as "document" in the application folder.
        SaveFileDialog1.FileName = "document"
        SaveFileDialog1.Title = "Exportă"
        SaveFileDialog1.InitialDirectory = Application.StartupPath
        SaveFileDialog1.Filter = "HTML - Fisier Hyper Text Markup Language|*.html|TXT - Fisier text|*.txt|XML - Foaie de calcul XML|*.xml"
        SaveFileDialog1.FilterIndex = 1
        SaveFileDialog1.RestoreDirectory = True

        If SaveFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            Try
                ' The exporter is chosen from the file name's ending, not from FilterIndex. A name
                ' ending in none of these three writes nothing and shows the error message.
                If LCase(Microsoft.VisualBasic.Right(SaveFileDialog1.FileName, 5)) = ".html" Then
                    ' The HTML and TXT exports take the grid as it is shown, so a filtered list
                    ' exports only its visible rows. The XML export queries the database table
                    ' itself.
                    ExportaHTML(SaveFileDialog1.FileName, Me.DataGridView1, "Nomenclator angajaţi")
                ElseIf LCase(Microsoft.VisualBasic.Right(SaveFileDialog1.FileName, 4)) = ".txt" Then
                    ExportaTXT(SaveFileDialog1.FileName, Me.DataGridView1, "Nomenclator angajaţi")
                ElseIf LCase(Microsoft.VisualBasic.Right(SaveFileDialog1.FileName, 4)) = ".xml" Then
                    ' The XML path reads every row of the table directly, whatever filters are
                    ' currently applied.
                    ExportaAngajatiXML(SaveFileDialog1.FileName)
                Else
                    MessageBox.Show("A apărut o eroare în timp ce încercam să export fişierul.", "Eroare la export", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
                End If

            Catch ex As Exception
                ' The inner exception text is added, when there is one, because the outer message
                ' alone often hides the real cause of the failure.
                Dim sInner As String = ""
                If ex.InnerException IsNot Nothing Then sInner = ex.InnerException.ToString
                MessageBox.Show("A apărut o eroare în timp ce încercam să export fişierul." & vbCrLf & sInner & vbCrLf & ex.Message, "Eroare la export", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
            End Try
        End If
    End Sub
    ''' <summary>
    ''' Writes a SpreadsheetML workbook as one long string with no line breaks. It has a fixed
    ''' 15-column header row and then one row per record of the Angajati table. Cells are read by
    ''' column ordinal: 1 to 14, then 16. Ordinals 0 and 15 are skipped, so the output depends on
    ''' the table's column order.
    ''' </summary>
    Private Sub ExportaAngajatiXML(ByVal sFileName As String)
        ' Passing False overwrites any existing file. The writer is opened before the query, so a
        ' query failure still leaves a complete file holding only the header row.
        Dim myXML As IO.TextWriter = My.Computer.FileSystem.OpenTextFileWriter(sFileName, False)
        myXML.Write("<?xml version=""1.0""?>")
        myXML.Write("<?mso-application progid=""Excel.Sheet""?>")
        myXML.Write("<Workbook xmlns=""urn:schemas-microsoft-com:office:spreadsheet""")
        myXML.Write(" xmlns:o=""urn:schemas-microsoft-com:office:office""")
        myXML.Write(" xmlns:x=""urn:schemas-microsoft-com:office:excel""")
        myXML.Write(" xmlns:ss=""urn:schemas-microsoft-com:office:spreadsheet""")
        myXML.Write(" xmlns:html=""http://www.w3.org/TR/REC-html40"">")
        myXML.Write(" <DocumentProperties xmlns=""urn:schemas-microsoft-com:office:office"">")
        myXML.Write("  <Author>pelvoDor PRO</Author>")
        myXML.Write("  <LastAuthor>pelvoDor PRO</LastAuthor>")
        ' The Created value is the current UTC time in the form yyyy-MM-ddTHH:mm:ssZ, built from
        ' two Format calls.
        myXML.Write("  <Created>" & Format(Now.ToUniversalTime(), "yyyy-MM-dd") & "T" & Format(Now.ToUniversalTime(), "HH:mm:ss") & "Z</Created>")
        myXML.Write("  <Version>12.00</Version>")
        myXML.Write(" </DocumentProperties>")
        myXML.Write(" <ExcelWorkbook xmlns=""urn:schemas-microsoft-com:office:excel"">")
        myXML.Write("  <WindowHeight>10005</WindowHeight>")
        myXML.Write("  <WindowWidth>10005</WindowWidth>")
        myXML.Write("  <WindowTopX>120</WindowTopX>")
        myXML.Write("  <WindowTopY>135</WindowTopY>")
        myXML.Write("  <ProtectStructure>False</ProtectStructure>")
        myXML.Write("  <ProtectWindows>False</ProtectWindows>")
        myXML.Write(" </ExcelWorkbook>")
        myXML.Write(" <Styles>")
        myXML.Write("  <Style ss:ID=""Default"" ss:Name=""Normal"">")
        myXML.Write("   <Alignment ss:Vertical=""Bottom""/>")
        myXML.Write("   <Borders/>")
        myXML.Write("   <Font ss:FontName=""Arial""/>")
        myXML.Write("   <Interior/>")
        myXML.Write("   <NumberFormat/>")
        myXML.Write("   <Protection/>")
        myXML.Write("  </Style>")
        ' Style s62 has number format "@", which marks cells as text. It is applied to the first
        ' column, so a numeric-looking value there is kept as written.
        myXML.Write("  <Style ss:ID=""s62"">")
        myXML.Write("   <NumberFormat ss:Format=""@""/>")
        myXML.Write("  </Style>")
        myXML.Write(" </Styles>")
        myXML.Write(" <Worksheet ss:Name=""Sheet1"">")
        myXML.Write("  <Table>")
        myXML.Write("   <Column ss:StyleID=""s62""/>")
        myXML.Write("<Row>")
        'Write Headers
        myXML.Write("<Cell><Data ss:Type=""String"">Numele și prenumele</Data></Cell>")
        myXML.Write("<Cell><Data ss:Type=""String"">Funcția</Data></Cell>")
        myXML.Write("<Cell><Data ss:Type=""String"">Nr. marcă</Data></Cell>")
        myXML.Write("<Cell><Data ss:Type=""String"">C.I. / B.I. seria</Data></Cell>")
        myXML.Write("<Cell><Data ss:Type=""String"">C.I. / B.I. numărul</Data></Cell>")
        myXML.Write("<Cell><Data ss:Type=""String"">CNP</Data></Cell>")
        myXML.Write("<Cell><Data ss:Type=""String"">Adresă</Data></Cell>")
        myXML.Write("<Cell><Data ss:Type=""String"">Telefon fix</Data></Cell>")
        myXML.Write("<Cell><Data ss:Type=""String"">Telefon mobil</Data></Cell>")
        myXML.Write("<Cell><Data ss:Type=""String"">E-mail</Data></Cell>")
        myXML.Write("<Cell><Data ss:Type=""String"">Permis de conducere</Data></Cell>")
        myXML.Write("<Cell><Data ss:Type=""String"">Permis de conducere - seria</Data></Cell>")
        myXML.Write("<Cell><Data ss:Type=""String"">Permis de conducere - categoria</Data></Cell>")
        myXML.Write("<Cell><Data ss:Type=""String"">Permis de conducere - data eliberării</Data></Cell>")
        myXML.Write("<Cell><Data ss:Type=""String"">Mențiuni</Data></Cell>")
        myXML.Write("</Row>")

        ' This opens its own connection from the settings connection string. It does not go
        ' through the table adapter, so it is not limited by what the grid shows.
        Dim connectionString As String = My.Settings.pelvoDorConnectionString
        Dim con As SqlConnection
        Dim cmd As New SqlCommand

        ' The wait cursor is set back to the arrow both after the read loop and in the Catch.
        Me.Cursor = Cursors.WaitCursor
        con = New SqlConnection(connectionString)
        Try
            cmd = con.CreateCommand
            cmd.CommandText = "SELECT * FROM Angajati"

            con.Open()
            Dim r As SqlDataReader
            r = cmd.ExecuteReader
            While r.Read
                myXML.Write("<Row>")
                ' SecurityElement.Escape replaces the XML special characters, so a value such as
                ' "A & B" is written as "A &amp; B" and the file stays well-formed.
                myXML.Write("<Cell><Data ss:Type=""String"">" & System.Security.SecurityElement.Escape(r.Item(1).ToString) & "</Data></Cell>")
                myXML.Write("<Cell><Data ss:Type=""String"">" & System.Security.SecurityElement.Escape(r.Item(2).ToString) & "</Data></Cell>")
                myXML.Write("<Cell><Data ss:Type=""String"">" & System.Security.SecurityElement.Escape(r.Item(3).ToString) & "</Data></Cell>")
                ' An empty value is written as "-". A database NULL also ends up here, because
                ' DBNull.ToString gives an empty string. Ordinals 1, 2, 3 and 11 are written as
                ' they are, even when empty.
                If r.Item(4).ToString = "" Then
                    myXML.Write("<Cell><Data ss:Type=""String"">-</Data></Cell>")
                Else
                    myXML.Write("<Cell><Data ss:Type=""String"">" & System.Security.SecurityElement.Escape(r.Item(4).ToString) & "</Data></Cell>")
                End If
                If r.Item(5).ToString = "" Then
                    myXML.Write("<Cell><Data ss:Type=""String"">-</Data></Cell>")
                Else
                    myXML.Write("<Cell><Data ss:Type=""String"">" & System.Security.SecurityElement.Escape(r.Item(5).ToString) & "</Data></Cell>")
                End If
                If r.Item(6).ToString = "" Then
                    myXML.Write("<Cell><Data ss:Type=""String"">-</Data></Cell>")
                Else
                    myXML.Write("<Cell><Data ss:Type=""String"">" & System.Security.SecurityElement.Escape(r.Item(6).ToString) & "</Data></Cell>")
                End If
                If r.Item(7).ToString = "" Then
                    myXML.Write("<Cell><Data ss:Type=""String"">-</Data></Cell>")
                Else
                    myXML.Write("<Cell><Data ss:Type=""String"">" & System.Security.SecurityElement.Escape(r.Item(7).ToString) & "</Data></Cell>")
                End If
                If r.Item(8).ToString = "" Then
                    myXML.Write("<Cell><Data ss:Type=""String"">-</Data></Cell>")
                Else
                    myXML.Write("<Cell><Data ss:Type=""String"">" & System.Security.SecurityElement.Escape(r.Item(8).ToString) & "</Data></Cell>")
                End If
                If r.Item(9).ToString = "" Then
                    myXML.Write("<Cell><Data ss:Type=""String"">-</Data></Cell>")
                Else
                    myXML.Write("<Cell><Data ss:Type=""String"">" & System.Security.SecurityElement.Escape(r.Item(9).ToString) & "</Data></Cell>")
                End If
                If r.Item(10).ToString = "" Then
                    myXML.Write("<Cell><Data ss:Type=""String"">-</Data></Cell>")
                Else
                    myXML.Write("<Cell><Data ss:Type=""String"">" & System.Security.SecurityElement.Escape(r.Item(10).ToString) & "</Data></Cell>")
                End If
                myXML.Write("<Cell><Data ss:Type=""String"">" & System.Security.SecurityElement.Escape(r.Item(11).ToString) & "</Data></Cell>")
                If r.Item(12).ToString = "" Then
                    myXML.Write("<Cell><Data ss:Type=""String"">-</Data></Cell>")
                Else
                    myXML.Write("<Cell><Data ss:Type=""String"">" & System.Security.SecurityElement.Escape(r.Item(12).ToString) & "</Data></Cell>")
                End If
                If r.Item(13).ToString = "" Then
                    myXML.Write("<Cell><Data ss:Type=""String"">-</Data></Cell>")
                Else
                    myXML.Write("<Cell><Data ss:Type=""String"">" & System.Security.SecurityElement.Escape(r.Item(13).ToString) & "</Data></Cell>")
                End If
                If r.Item(14).ToString = "" Then
                    myXML.Write("<Cell><Data ss:Type=""String"">-</Data></Cell>")
                Else
                    myXML.Write("<Cell><Data ss:Type=""String"">" & System.Security.SecurityElement.Escape(r.Item(14).ToString) & "</Data></Cell>")
                End If
                ' Ordinal 16 fills the last header, "Mențiuni". Ordinal 15 is never written.
                If r.Item(16).ToString = "" Then
                    myXML.Write("<Cell><Data ss:Type=""String"">-</Data></Cell>")
                Else
                    myXML.Write("<Cell><Data ss:Type=""String"">" & System.Security.SecurityElement.Escape(r.Item(16).ToString) & "</Data></Cell>")
                End If
                myXML.Write("</Row>")
            End While
            r.Close()
            Me.Cursor = Cursors.Arrow
        Catch ex As Exception
            Me.Cursor = Cursors.Arrow
            MsgBox("Eroare: " & vbCrLf & "Sursă: " & ex.Source & vbCrLf & "Mesaj: " & ex.Message, MsgBoxStyle.Exclamation, "Eroare la conexiune!")
        Finally
            ' The Finally closes and disposes the connection and command whether the query
            ' succeeded or failed.
            con.Close()
            con.Dispose()
            cmd.Dispose()
        End Try
        ' The closing tags come after the Try, so they are written even when the query failed, and
        ' the workbook is always closed properly.
        myXML.Write("  </Table>")
        myXML.Write("<WorksheetOptions xmlns=""urn:schemas-microsoft-com:office:excel"">")
        myXML.Write("   <Selected/>")
        myXML.Write("   <ProtectObjects>False</ProtectObjects>")
        myXML.Write("   <ProtectScenarios>False</ProtectScenarios>")
        myXML.Write("  </WorksheetOptions>")
        myXML.Write(" </Worksheet>")
        myXML.Write("</Workbook>")
        myXML.Close()
    End Sub
    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        ' E-mailing is refused in picker mode, where the form only serves to return a selection.
        If bSelectButt Then
            MsgBox("Această operaţie nu poate fi executată în modul 'Selectare din listă'!")
        Else
            ' The shared values bEmailRap and nRapNum are set before frmEMail opens modally.
            ' frmAngajati_FormClosing sets bEmailRap back to False.
            bEmailRap = True
            nRapNum = 56
            frmEMail.ShowDialog()
        End If
    End Sub

    Private Sub ToolStripTextBox1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ToolStripTextBox1.KeyPress
        ' Chr(13) is the Enter key. Pressing it runs the search, and the Tab sent by SendKeys
        ' moves focus on to the next control. All five filter boxes use this same handler body.
        If e.KeyChar = Chr(13) Then
            Cauta()
            SendKeys.Send("{tab}")
        End If
    End Sub

    Private Sub ToolStripTextBox2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ToolStripTextBox2.KeyPress
        If e.KeyChar = Chr(13) Then
            Cauta()
            SendKeys.Send("{tab}")
        End If
    End Sub

    Private Sub ToolStripTextBox3_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ToolStripTextBox3.KeyPress
        If e.KeyChar = Chr(13) Then
            Cauta()
            SendKeys.Send("{tab}")
        End If
    End Sub

    Private Sub ToolStripTextBox4_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ToolStripTextBox4.KeyPress
        If e.KeyChar = Chr(13) Then
            Cauta()
            SendKeys.Send("{tab}")
        End If
    End Sub

    Private Sub ToolStripTextBox5_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ToolStripTextBox5.KeyPress
        If e.KeyChar = Chr(13) Then
            Cauta()
            SendKeys.Send("{tab}")
        End If
    End Sub

    Private Sub ToolStripButton72_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton72.Click
        ' This clears all five filters and reloads the full list, the same reset that
        ' ToolStripButton12 does, but without changing the layout.
        Me.ToolStripTextBox1.Text = ""
        Me.ToolStripTextBox2.Text = ""
        Me.ToolStripTextBox3.Text = ""
        Me.ToolStripTextBox4.Text = ""
        Me.ToolStripTextBox5.Text = ""
        Me.DsAngajati.Clear()
        Me.DataGridView1.DataSource = Me.AngajatiBindingSource
        Me.AngajatiTableAdapter.Fill(Me.DsAngajati.Angajati)
    End Sub

    Private Sub ToolStripButton70_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton70.Click
        ' The search button runs the same filtered query as pressing Enter in any filter box.
        Cauta()
    End Sub

    Private Sub ToolStripButton9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton9.Click
        ' For normal users, this button's Enabled state comes from the Importa right set in Load.
        ' The import form is opened modally through its default instance.
        frmAngajatiImp.ShowDialog()
    End Sub
End Class
