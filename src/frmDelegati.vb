''' <summary>
''' Lists the Delegati records of the typed dataset DsDelegati in DataGridView1 through
''' DelegatiBindingSource, and DelegatiTableAdapter fills, searches and deletes them in the
''' database. Adding and editing go through a modal frmDelegatiAdd, after which the table is
''' refilled and the binding position is set back to the index saved before the dialog. When the
''' shared flag bSelectButt is set, the form works as a picker: choosing a row copies six cell
''' values into the shared list arr for the caller to read. Per-user rights read at load enable or
''' disable the toolbar buttons, and the keyboard shortcuts check those same buttons' Enabled state.
''' A second toolbar holds four filter boxes that feed the adapter's Cauta query, and the list can
''' be exported as HTML, text or spreadsheet XML.
''' </summary>
Public Class frmDelegati

    ''' <summary>
    ''' Disposing as soon as closing starts releases the form and its components, so this instance
    ''' cannot be shown again once it has closed.
    ''' </summary>
    Private Sub frmDelegati_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Me.Dispose()
    End Sub

    ''' <summary>
    ''' The Ctrl+A shortcut repeats the add flow of ToolStripButton6_Click and runs only while that
    ''' button is enabled, so the Adauga right applies to the shortcut as well. Control.ModifierKeys
    ''' reads the live keyboard state, not e.Modifiers.
    ''' </summary>
    Private Sub frmDelegati_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If CBool(Control.ModifierKeys And Keys.Control) Then
            If e.KeyCode = Keys.A AndAlso ToolStripButton6.Enabled Then
                DelegatiBindingSource.AllowNew = True
                DelegatiBindingSource.CancelEdit()
                DelegatiBindingSource.AddNew()
                Dim newView As DataRowView = DelegatiBindingSource.Current
                Dim newRow As dsDelegati.DelegatiRow = newView.Row
                Dim d As New frmDelegatiAdd
                d.FormType = 0
                d.Show(newRow.DelegatID)
                d.Visible = False
                ' nPos is the index of the freshly added row; both branches return the cursor to
                ' that index after the refill.
                Dim nPos As Integer = DelegatiBindingSource.Position
                If d.ShowDialog() = DialogResult.OK Then
                    DelegatiTableAdapter.Fill(DsDelegati.Delegati)
                    DelegatiBindingSource.Position = nPos
                    d.Dispose()
                Else
                    ' CancelEdit drops the uncommitted new row before the table is reloaded.
                    DelegatiBindingSource.CancelEdit()
                    DelegatiTableAdapter.Fill(DsDelegati.Delegati)
                    DelegatiBindingSource.Position = nPos
                End If
            End If
        End If
    End Sub

    Private Sub frmDelegati_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Mono sizes a toolbar text box by its text: the empty filter boxes keep their designer width as a minimum size.
        For Each t As ToolStripTextBox In ToolStrip2.Items.OfType(Of ToolStripTextBox)() : t.TextBox.MinimumSize = New Size(100, 0) : Next
        Try
            Me.DelegatiTableAdapter.Fill(Me.DsDelegati.Delegati)
        Catch ex As Exception
            MsgBox("Eroare: " & ex.Message & vbCrLf & "Verificaţi setările serverului din opţiunile aplicaţiei!", MsgBoxStyle.Exclamation, "pelvoDor PRO")
            ' BeginInvoke queues Close to run after Load has returned, instead of closing the form
            ' while it is still loading.
            Me.BeginInvoke(New MethodInvoker(AddressOf Me.Close))
        End Try
        ' In picker mode Button22 appears and the title changes; otherwise the form is a plain
        ' list.
        If bSelectButt = True Then
            Button22.Visible = True
            Me.Text = "Selectează delegat"
        Else
            Button22.Visible = False
            Me.Text = "Nomenclator delegaţi"
        End If
        ' Only "Utilizator normal" accounts have their buttons set by GetUserRightValue; other
        ' account types keep the Enabled state from the designer. Ctrl+A, double-click and the
        ' Delete key test these same buttons, so a right switched off here also blocks its
        ' shortcut.
        If sTipUtilizator = "Utilizator normal" Then
            ToolStripButton9.Enabled = GetUserRightValue("DrepturiNomenclator", nUserID, "Delegati", "Importa")
            ToolStripButton2.Enabled = GetUserRightValue("DrepturiNomenclator", nUserID, "Delegati", "Exporta")
            ToolStripButton6.Enabled = GetUserRightValue("DrepturiNomenclator", nUserID, "Delegati", "Adauga")
            ToolStripButton7.Enabled = GetUserRightValue("DrepturiNomenclator", nUserID, "Delegati", "Modifica")
            ToolStripButton8.Enabled = GetUserRightValue("DrepturiNomenclator", nUserID, "Delegati", "Sterge")
            ToolStripButton1.Enabled = GetUserRightValue("DrepturiNomenclator", nUserID, "Delegati", "Expediaza")
            ToolStripButton11.Enabled = GetUserRightValue("DrepturiNomenclator", nUserID, "Delegati", "Tipareste")
        End If
    End Sub

    Private Sub ToolStripButton6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton6.Click
        ' AddNew throws while AllowNew is False, so it is set first; CancelEdit then discards any
        ' edit still pending on the current row, so that edit is not committed when the new row is
        ' added.
        DelegatiBindingSource.AllowNew = True
        DelegatiBindingSource.CancelEdit()
        ' AddNew appends an uncommitted row and makes it Current; its DelegatID is what
        ' frmDelegatiAdd receives.
        DelegatiBindingSource.AddNew()
        Dim newView As DataRowView = DelegatiBindingSource.Current
        Dim newRow As dsDelegati.DelegatiRow = newView.Row
        Dim d As New frmDelegatiAdd
        d.FormType = 0
        ' ShowDialog raises an exception on a form that is already visible, so the dialog is
        ' hidden right after Show before it is opened modally.
        d.Show(newRow.DelegatID)
        d.Visible = False
        Dim nPos As Integer = DelegatiBindingSource.Position
        ' On OK the dialog has already written to the database, and the refill reloads the table
        ' from there so the list shows the change.
        If d.ShowDialog() = DialogResult.OK Then
            DelegatiTableAdapter.Fill(DsDelegati.Delegati)
            DelegatiBindingSource.Position = nPos
            d.Dispose()
        Else
            ' On cancel the new row is still uncommitted, and CancelEdit removes it before the
            ' refill.
            DelegatiBindingSource.CancelEdit()
            DelegatiTableAdapter.Fill(DsDelegati.Delegati)
            DelegatiBindingSource.Position = nPos
        End If
    End Sub

    Private Sub ToolStripButton7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton7.Click
        ' With no rows Current is Nothing and newView.Row would fail, so an empty list stops here.
        If DataGridView1.Rows.Count = 0 Then
            MsgBox("Lista este goală!", MsgBoxStyle.Exclamation, "Atenţie!")
            Exit Sub
        End If
        Dim newView As DataRowView = DelegatiBindingSource.Current
        Dim newRow As dsDelegati.DelegatiRow = newView.Row
        Dim d As New frmDelegatiAdd
        ' FormType 1 opens the dialog on the existing row named by DelegatID, where the add flow
        ' passes 0.
        d.FormType = 1
        d.Show(newRow.DelegatID)
        d.Visible = False
        Dim nPos As Integer = DelegatiBindingSource.Position
        If d.ShowDialog() = DialogResult.OK Then
            DelegatiTableAdapter.Fill(DsDelegati.Delegati)
            DelegatiBindingSource.Position = nPos
            d.Dispose()
        Else
            ' CancelEdit and the refill discard any change left in the local row after a cancelled
            ' edit, so the grid matches the database again.
            DelegatiBindingSource.CancelEdit()
            DelegatiTableAdapter.Fill(DsDelegati.Delegati)
            DelegatiBindingSource.Position = nPos
        End If
    End Sub

    Private Sub ToolStripButton8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton8.Click
        If DataGridView1.Rows.Count = 0 Then
            MsgBox("Lista este goală!", MsgBoxStyle.Exclamation, "Atenţie!")
            Exit Sub
        End If
        ' The name in the prompt is the value of SelectedCells(1); answering No leaves everything
        ' unchanged.
        If MsgBox("Doriţi să ştergeţi delegatul '" & Trim(DataGridView1.SelectedCells(1).Value.ToString) & "'?", MsgBoxStyle.YesNo, "Şterge") = MsgBoxResult.No Then
            Exit Sub
        End If

        Dim newView As DataRowView = DelegatiBindingSource.Current
        Dim newRow As dsDelegati.DelegatiRow = newView.Row
        ' Validate commits the value of the control being edited before the row's columns are
        ' passed to Delete.
        Me.Validate()
        Dim nPos As Integer = DelegatiBindingSource.Position
        ' Delete receives the key and every other column of the row. After the refill, restoring
        ' nPos puts the cursor on whichever row now sits at the deleted row's index.
        DelegatiTableAdapter.Delete(newRow.DelegatID, newRow.Numele, newRow.SeriaBI_CI, newRow.NumarBI_CI, newRow.Eliberat, newRow.MijlocDeTransport, newRow.NumarMijlocDeTransport, newRow.ModificatDe, newRow.DataOraModificare)
        DelegatiTableAdapter.Fill(DsDelegati.Delegati)
        DelegatiBindingSource.Position = nPos
        DelegatiBindingSource.EndEdit()
    End Sub

    ''' <summary>
    ''' Emptying arr before closing means the caller finds no selection.
    ''' </summary>
    Private Sub Button23_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button23.Click
        arr.Clear()
        Me.Close()
    End Sub

    ''' <summary>
    ''' Picker confirmation: the values of SelectedCells 1 to 6 go into arr in that order. arr is
    ''' cleared first so no earlier selection stays ahead of them, and setting DialogResult to OK
    ''' closes a modal form with that result.
    ''' </summary>
    Private Sub Button22_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button22.Click
        If DataGridView1.Rows.Count = 0 Then
            MsgBox("Lista este goală!", MsgBoxStyle.Exclamation, "Atenţie!")
            Exit Sub
        End If
        arr.Clear()
        arr.Add(DataGridView1.SelectedCells(1).Value.ToString)
        arr.Add(DataGridView1.SelectedCells(2).Value.ToString)
        arr.Add(DataGridView1.SelectedCells(3).Value.ToString)
        arr.Add(DataGridView1.SelectedCells(4).Value.ToString)
        arr.Add(DataGridView1.SelectedCells(5).Value.ToString)
        arr.Add(DataGridView1.SelectedCells(6).Value.ToString)
        Me.DialogResult = DialogResult.OK
    End Sub

    ''' <summary>
    ''' The bar's state decides the layout. The grid moves down 25 pixels and shrinks by 25 when the
    ''' bar is shown, so its bottom edge stays at Me.Height - 66 in both states: 42 + Me.Height -
    ''' 108 and 67 + Me.Height - 133.
    ''' </summary>
    Private Sub ToolStripButton12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton12.Click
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
        ' Clearing the filter boxes and refilling the full table means that hiding or showing the
        ' bar always drops the current search result.
        ToolStripTextBox1.Text = ""
        ToolStripTextBox2.Text = ""
        ToolStripTextBox3.Text = ""
        ToolStripTextBox4.Text = ""
        DsDelegati.Clear()
        ' The grid stays bound to DelegatiBindingSource, whose Current row is the one Modifică and Şterge act on.
        DataGridView1.DataSource = DelegatiBindingSource
        DelegatiTableAdapter.Fill(DsDelegati.Delegati)
    End Sub

    Private Sub ToolStripButton11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton11.Click
        ' Printing needs at least one row before frmDelegatiTip opens as a modal dialog.
        If DataGridView1.Rows.Count = 0 Then
            MsgBox("Lista este goală!", MsgBoxStyle.Exclamation, "Atenţie!")
            Exit Sub
        End If
        frmDelegatiTip.ShowDialog()
    End Sub

    Private Sub ToolStripButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton3.Click
        ' Opens the Delegati topic of the compiled help file.
        Help.ShowHelp(Me, "ixmeLia.chm", HelpNavigator.Topic, "Delegati.htm")
    End Sub

    Private Sub DataGridView1_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellDoubleClick
        If DataGridView1.Rows.Count = 0 Then
            MsgBox("Lista este goală!", MsgBoxStyle.Exclamation, "Atenţie!")
            Exit Sub
        End If
        ' In picker mode a double-click takes the same six values as Button22 but ends with Close.
        ' A modal form closed that way reports Cancel, so the choice reaches the caller only
        ' through arr.
        If bSelectButt = True Then
            arr.Clear()
            arr.Add(DataGridView1.SelectedCells(1).Value.ToString)
            arr.Add(DataGridView1.SelectedCells(2).Value.ToString)
            arr.Add(DataGridView1.SelectedCells(3).Value.ToString)
            arr.Add(DataGridView1.SelectedCells(4).Value.ToString)
            arr.Add(DataGridView1.SelectedCells(5).Value.ToString)
            arr.Add(DataGridView1.SelectedCells(6).Value.ToString)
            Me.Close()
        Else
            ' Outside picker mode a double-click edits the row, and only while ToolStripButton7 is
            ' enabled, so it does nothing without the Modifica right.
            If Not ToolStripButton7.Enabled Then Exit Sub
            Dim newView As DataRowView = DelegatiBindingSource.Current
            Dim newRow As dsDelegati.DelegatiRow = newView.Row
            Dim d As New frmDelegatiAdd
            d.FormType = 1
            d.Show(newRow.DelegatID)
            d.Visible = False
            Dim nPos As Integer = DelegatiBindingSource.Position
            If d.ShowDialog() = DialogResult.OK Then
                DelegatiTableAdapter.Fill(DsDelegati.Delegati)
                DelegatiBindingSource.Position = nPos
                d.Dispose()
            Else
                DelegatiBindingSource.CancelEdit()
                DelegatiTableAdapter.Fill(DsDelegati.Delegati)
                DelegatiBindingSource.Position = nPos
            End If
        End If
    End Sub

    Private Sub DataGridView1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DataGridView1.KeyDown
        Select Case e.KeyCode
            ' The Delete key repeats ToolStripButton8_Click and is ignored without a message while
            ' that button is disabled; every other key falls through to the empty Case Else.
            Case Keys.Delete
                If Not ToolStripButton8.Enabled Then Exit Sub
                If DataGridView1.Rows.Count = 0 Then
                    MsgBox("Lista este goală!", MsgBoxStyle.Exclamation, "Atenţie!")
                    Exit Sub
                End If
                If MsgBox("Doriţi să ştergeţi delegatul '" & Trim(DataGridView1.SelectedCells(1).Value.ToString) & "'?", MsgBoxStyle.YesNo, "Şterge") = MsgBoxResult.No Then
                    Exit Sub
                End If

                Dim newView As DataRowView = DelegatiBindingSource.Current
                Dim newRow As dsDelegati.DelegatiRow = newView.Row
                Me.Validate()
                Dim nPos As Integer = DelegatiBindingSource.Position
                DelegatiTableAdapter.Delete(newRow.DelegatID, newRow.Numele, newRow.SeriaBI_CI, newRow.NumarBI_CI, newRow.Eliberat, newRow.MijlocDeTransport, newRow.NumarMijlocDeTransport, newRow.ModificatDe, newRow.DataOraModificare)
                DelegatiTableAdapter.Fill(DsDelegati.Delegati)
                DelegatiBindingSource.Position = nPos
                DelegatiBindingSource.EndEdit()
            Case Else
        End Select
    End Sub

    Private Sub ToolStripButton4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton4.Click
        Try
            ' Reloads the whole table. The form is fully loaded by now, so a failure can close it
            ' directly.
            Me.DelegatiTableAdapter.Fill(Me.DsDelegati.Delegati)
        Catch ex As Exception
            MsgBox("Eroare: " & ex.Message & vbCrLf & "Verificaţi setările serverului din opţiunile aplicaţiei!", MsgBoxStyle.Exclamation, "pelvoDor PRO")
            Me.Close()
            Exit Sub
        End Try
    End Sub

    Private Sub Cauta()
        Try
            ' The four filter texts go, as typed and in box order, to the adapter's Cauta query,
            ' which fills DsDelegati.Delegati; a failing query is only reported in a message box.
            Me.DelegatiTableAdapter.Cauta(DsDelegati.Delegati, ToolStripTextBox1.Text, ToolStripTextBox2.Text, ToolStripTextBox3.Text, ToolStripTextBox4.Text)
        Catch ex As Exception
            MessageBox.Show(ex.Message, "pelvoDor PRO", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
    End Sub

    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        ' The default name is "document", FilterIndex 1 selects the HTML filter, and
        ' RestoreDirectory puts the working directory back after the dialog.
        SaveFileDialog1.FileName = "document"
        SaveFileDialog1.Title = "Exportă"
        SaveFileDialog1.InitialDirectory = Application.StartupPath
        SaveFileDialog1.Filter = "HTML - Fisier Hyper Text Markup Language|*.html|TXT - Fisier text|*.txt|XML - Foaie de calcul XML|*.xml"
        SaveFileDialog1.FilterIndex = 1
        SaveFileDialog1.RestoreDirectory = True
        If SaveFileDialog1.ShowDialog() = DialogResult.OK Then
            Try
                ' The extension match is by suffix and ignores case. HTML and TXT export the
                ' grid as displayed, including any search result, while XML reads the whole table
                ' from the database.
                If LCase(Strings.Right(SaveFileDialog1.FileName, 5)) = ".html" Then
                    ExportaHTML(SaveFileDialog1.FileName, DataGridView1, "Nomenclator delegaţi")
                ElseIf LCase(Strings.Right(SaveFileDialog1.FileName, 4)) = ".txt" Then
                    ExportaTXT(SaveFileDialog1.FileName, DataGridView1, "Nomenclator delegaţi")
                ElseIf LCase(Strings.Right(SaveFileDialog1.FileName, 4)) = ".xml" Then
                    ExportaDelegatiXML(SaveFileDialog1.FileName)
                Else
                    MessageBox.Show("A apărut o eroare în timp ce încercam să export fişierul.", "Eroare la export", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
                End If
            Catch ex As Exception
                ' The message shows the inner exception, when there is one, ahead of the outer
                ' message.
                MessageBox.Show("A apărut o eroare în timp ce încercam să export fişierul." & vbCrLf & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, "") & vbCrLf & ex.Message, "Eroare la export", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Writes a spreadsheet XML workbook with a header row and one row per database record. Every
    ''' piece goes through Write with no line breaks, so the file is one long line, and
    ''' OpenTextFileWriter with False overwrites an existing file.
    ''' </summary>
    Private Sub ExportaDelegatiXML(ByVal sFileName As String)
        Dim FileWriter As System.IO.StreamWriter
        FileWriter = My.Computer.FileSystem.OpenTextFileWriter(sFileName, False)

        FileWriter.Write("<?xml version=""1.0""?>")
        FileWriter.Write("<?mso-application progid=""Excel.Sheet""?>")
        FileWriter.Write("<Workbook xmlns=""urn:schemas-microsoft-com:office:spreadsheet""")
        FileWriter.Write(" xmlns:o=""urn:schemas-microsoft-com:office:office""")
        FileWriter.Write(" xmlns:x=""urn:schemas-microsoft-com:office:excel""")
        FileWriter.Write(" xmlns:ss=""urn:schemas-microsoft-com:office:spreadsheet""")
        FileWriter.Write(" xmlns:html=""http://www.w3.org/TR/REC-html40"">")

        FileWriter.Write(" <DocumentProperties xmlns=""urn:schemas-microsoft-com:office:office"">")
        FileWriter.Write("  <Author>pelvoDor PRO</Author>")
        FileWriter.Write("  <LastAuthor>pelvoDor PRO</LastAuthor>")
        ' The creation time is taken in UTC, with date and time joined by "T" and ending in "Z".
        FileWriter.Write("  <Created>" & Format(Now.ToUniversalTime(), "yyyy-MM-dd") & "T" & Format(Now.ToUniversalTime(), "HH:mm:ss") & "Z</Created>")
        FileWriter.Write("  <Version>12.00</Version>")
        FileWriter.Write(" </DocumentProperties>")

        FileWriter.Write(" <ExcelWorkbook xmlns=""urn:schemas-microsoft-com:office:excel"">")
        FileWriter.Write("  <WindowHeight>10005</WindowHeight>")
        FileWriter.Write("  <WindowWidth>10005</WindowWidth>")
        FileWriter.Write("  <WindowTopX>120</WindowTopX>")
        FileWriter.Write("  <WindowTopY>135</WindowTopY>")
        FileWriter.Write("  <ProtectStructure>False</ProtectStructure>")
        FileWriter.Write("  <ProtectWindows>False</ProtectWindows>")
        FileWriter.Write(" </ExcelWorkbook>")

        FileWriter.Write(" <Styles>")
        FileWriter.Write("  <Style ss:ID=""Default"" ss:Name=""Normal"">")
        FileWriter.Write("   <Alignment ss:Vertical=""Bottom""/>")
        FileWriter.Write("   <Borders/>")
        FileWriter.Write("   <Font ss:FontName=""Arial""/>")
        FileWriter.Write("   <Interior/>")
        FileWriter.Write("   <NumberFormat/>")
        FileWriter.Write("   <Protection/>")
        FileWriter.Write("  </Style>")
        ' Style s62 carries the "@" text number format; the Column element below applies it, so
        ' that column's values are kept as text.
        FileWriter.Write("  <Style ss:ID=""s62"">")
        FileWriter.Write("   <NumberFormat ss:Format=""@""/>")
        FileWriter.Write("  </Style>")
        FileWriter.Write(" </Styles>")

        FileWriter.Write(" <Worksheet ss:Name=""Sheet1"">")
        FileWriter.Write("  <Table>")
        FileWriter.Write("   <Column ss:StyleID=""s62""/>")
        ' The six header cells follow the same order as reader ordinals 1 to 6 below.
        FileWriter.Write("<Row>")
        FileWriter.Write("<Cell><Data ss:Type=""String"">Numele</Data></Cell>")
        FileWriter.Write("<Cell><Data ss:Type=""String"">Seria BI/CI</Data></Cell>")
        FileWriter.Write("<Cell><Data ss:Type=""String"">Număr BI/CI</Data></Cell>")
        FileWriter.Write("<Cell><Data ss:Type=""String"">Eliberat</Data></Cell>")
        FileWriter.Write("<Cell><Data ss:Type=""String"">Mijloc de transport</Data></Cell>")
        FileWriter.Write("<Cell><Data ss:Type=""String"">Număr mijloc de transport</Data></Cell>")
        FileWriter.Write("</Row>")

        Dim SQLConnectionString As String = My.Settings.pelvoDorConnectionString
        Dim SQLConnection As SqlClient.SqlConnection
        Dim SQLCommand As New SqlClient.SqlCommand
        Me.Cursor = Cursors.WaitCursor
        SQLConnection = New SqlClient.SqlConnection(SQLConnectionString)

        Try
            SQLCommand = SQLConnection.CreateCommand
            ' Columns are read by ordinal from SELECT *, so ordinal 0 is skipped and ordinals 1 to
            ' 6 are written; the output depends on the table's column order.
            SQLCommand.CommandText = "SELECT * FROM Delegati"
            SQLConnection.Open()
            Dim SQLReader As SqlClient.SqlDataReader
            SQLReader = SQLCommand.ExecuteReader
            While SQLReader.Read
                FileWriter.Write("<Row>")
                ' A NULL converts to "" just like an empty string, so both are written as "-".
                ' Other values pass through SecurityElement.Escape, which turns "A&B" into
                ' "A&amp;B", and likewise for <, >, quotes and apostrophes.
                If SQLReader.Item(1).ToString = "" Then
                    FileWriter.Write("<Cell><Data ss:Type=""String"">-</Data></Cell>")
                Else
                    FileWriter.Write("<Cell><Data ss:Type=""String"">" & System.Security.SecurityElement.Escape(SQLReader.Item(1).ToString) & "</Data></Cell>")
                End If
                If SQLReader.Item(2).ToString = "" Then
                    FileWriter.Write("<Cell><Data ss:Type=""String"">-</Data></Cell>")
                Else
                    FileWriter.Write("<Cell><Data ss:Type=""String"">" & System.Security.SecurityElement.Escape(SQLReader.Item(2).ToString) & "</Data></Cell>")
                End If
                If SQLReader.Item(3).ToString = "" Then
                    FileWriter.Write("<Cell><Data ss:Type=""String"">-</Data></Cell>")
                Else
                    FileWriter.Write("<Cell><Data ss:Type=""String"">" & System.Security.SecurityElement.Escape(SQLReader.Item(3).ToString) & "</Data></Cell>")
                End If
                If SQLReader.Item(4).ToString = "" Then
                    FileWriter.Write("<Cell><Data ss:Type=""String"">-</Data></Cell>")
                Else
                    FileWriter.Write("<Cell><Data ss:Type=""String"">" & System.Security.SecurityElement.Escape(SQLReader.Item(4).ToString) & "</Data></Cell>")
                End If
                If SQLReader.Item(5).ToString = "" Then
                    FileWriter.Write("<Cell><Data ss:Type=""String"">-</Data></Cell>")
                Else
                    FileWriter.Write("<Cell><Data ss:Type=""String"">" & System.Security.SecurityElement.Escape(SQLReader.Item(5).ToString) & "</Data></Cell>")
                End If
                If SQLReader.Item(6).ToString = "" Then
                    FileWriter.Write("<Cell><Data ss:Type=""String"">-</Data></Cell>")
                Else
                    FileWriter.Write("<Cell><Data ss:Type=""String"">" & System.Security.SecurityElement.Escape(SQLReader.Item(6).ToString) & "</Data></Cell>")
                End If

                FileWriter.Write("</Row>")
            End While
            SQLReader.Close()
            Me.Cursor = Cursors.Arrow
        Catch ex As Exception
            Me.Cursor = Cursors.Arrow
            MsgBox("Eroare: " & vbCrLf & "Sursă: " & ex.Source & vbCrLf & "Mesaj: " & ex.Message, MsgBoxStyle.Exclamation, "Eroare la conexiune!")
        Finally
            SQLConnection.Close()
            SQLConnection.Dispose()
            SQLCommand.Dispose()
        End Try

        FileWriter.Write("  </Table>")
        FileWriter.Write("<WorksheetOptions xmlns=""urn:schemas-microsoft-com:office:excel"">")
        FileWriter.Write("   <Selected/>")
        FileWriter.Write("   <ProtectObjects>False</ProtectObjects>")
        FileWriter.Write("   <ProtectScenarios>False</ProtectScenarios>")
        FileWriter.Write("  </WorksheetOptions>")
        FileWriter.Write(" </Worksheet>")
        FileWriter.Write("</Workbook>")

        ' Closing the writer flushes the buffered text to the file.
        FileWriter.Close()
    End Sub

    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        ' E-mailing is refused while the form is acting as a picker.
        If bSelectButt = True Then
            MsgBox("Această operaţie nu poate fi executată în modul 'Selectare din listă'!")
            Exit Sub
        End If
        nRapNum = 4
        frmEMail.ShowDialog()
    End Sub

    Private Sub ToolStripTextBox1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ToolStripTextBox1.KeyPress
        ' Enter runs the search, and SendKeys then moves focus on with a Tab; other keys are typed
        ' normally.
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
        ' Enter is tested first, so it always runs the search; any other character is swallowed
        ' when DoarCifre returns True.
        If e.KeyChar = Chr(13) Then
            Cauta()
            SendKeys.Send("{tab}")
        Else
            e.Handled = DoarCifre(e.KeyChar)
        End If
    End Sub

    Private Sub ToolStripTextBox4_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ToolStripTextBox4.KeyPress
        If e.KeyChar = Chr(13) Then
            Cauta()
            SendKeys.Send("{tab}")
        End If
    End Sub

    ''' <summary>
    ''' Clears all four filters and reloads the full table without changing the filter bar's
    ''' visibility.
    ''' </summary>
    Private Sub ToolStripButton72_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton72.Click
        ToolStripTextBox1.Text = ""
        ToolStripTextBox2.Text = ""
        ToolStripTextBox3.Text = ""
        ToolStripTextBox4.Text = ""
        DsDelegati.Clear()
        DataGridView1.DataSource = DelegatiBindingSource
        DelegatiTableAdapter.Fill(DsDelegati.Delegati)

    End Sub

    Private Sub ToolStripButton70_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton70.Click
        ' Runs the search with whatever the four filter boxes currently hold.
        Cauta()
    End Sub

    Private Sub ToolStripButton9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton9.Click
        ' Opens frmDelegatiImp as a modal dialog.
        frmDelegatiImp.ShowDialog()
    End Sub

End Class
