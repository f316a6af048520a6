' Manages the bank account list: ConturiTableAdapter fills DsConturi.Conturi, and the grid shows
' it through ConturiBindingSource. Adding and editing open frmConturiAdd as a modal dialog. After
' it closes, the table is reloaded from the database and the binding position is put back by
' index. Deleting hands the current row's values to the adapter and reloads the same way. When
' bSelectButt is set, the form acts as a picker that puts the selected row's four visible cells
' into arr. The toolbar buttons' Enabled state, set from user rights on load, also gates the
' keyboard and double-click shortcuts.
Imports System.Data.SqlClient
Imports System.IO

Public Class frmConturi

    Private Sub frmConturi_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' The form disposes itself as it closes, so a closed instance cannot be shown again;
        ' callers need a new one.
        Me.Dispose()
    End Sub

    Private Sub frmConturi_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Control.ModifierKeys reads the live keyboard state rather than e.Modifiers, so Ctrl only
        ' has to be held when A arrives.
        If (Control.ModifierKeys And Keys.Control) > 0 Then
            ' Ctrl+A runs the same add sequence as ToolStripButton6 and checks that button's
            ' Enabled, so users without the add right cannot use the shortcut either.
            If e.KeyCode = Keys.A AndAlso Me.ToolStripButton6.Enabled Then
                Me.ConturiBindingSource.AllowNew = True
                ' Any pending edit on the current item is cancelled before AddNew, so the new
                ' blank row does not carry over half-edited values.
                Me.ConturiBindingSource.CancelEdit()
                Me.ConturiBindingSource.AddNew()
                Dim view As DataRowView = Me.ConturiBindingSource.Current
                Dim row As dsConturi.ConturiRow = view.Row
                Dim frm As New frmConturiAdd
                frm.FormType = 0
                ' The dialog is first shown with the new row's ContID, then hidden, because
                ' ShowDialog fails on a form that is already visible.
                frm.Show(row.ContID)
                frm.Visible = False
                ' The position is read after AddNew, so it points at the new blank row; after the
                ' refill, that index is restored even if a different row now sits there.
                Dim poz As Integer = Me.ConturiBindingSource.Position
                If frm.ShowDialog() = Windows.Forms.DialogResult.OK Then
                    Me.ConturiTableAdapter.Fill(Me.DsConturi.Conturi)
                    Me.ConturiBindingSource.Position = poz
                    frm.Dispose()
                Else
                    ' On cancel, CancelEdit discards the uncommitted new row before the table is
                    ' reloaded from the database.
                    Me.ConturiBindingSource.CancelEdit()
                    Me.ConturiTableAdapter.Fill(Me.DsConturi.Conturi)
                    Me.ConturiBindingSource.Position = poz
                End If
            End If
        End If
    End Sub

    Private Sub frmConturi_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Mono sizes a toolbar text box by its text: the empty filter boxes keep their designer width as a minimum size.
        For Each t As ToolStripTextBox In ToolStrip2.Items.OfType(Of ToolStripTextBox)() : t.TextBox.MinimumSize = New Size(145, 0) : Next
        Try
            Me.ConturiTableAdapter.Fill(Me.DsConturi.Conturi)
        Catch ex As System.Exception
            MsgBox("Eroare: " & ex.Message & vbCrLf & "Verificaţi setările serverului din opţiunile aplicaţiei!", MsgBoxStyle.Exclamation, "pelvoDor PRO")
            ' Closing directly inside Load is avoided; BeginInvoke queues Close so it runs after
            ' Load returns and the form has finished starting.
            Me.BeginInvoke(New MethodInvoker(AddressOf Me.Close))
        End Try

        ' In picker mode Button22 returns the selection, and the caption changes so the user sees
        ' the form is for choosing an account.
        If bSelectButt = True Then
            Button22.Visible = True
            Me.Text = "Selectează cont"
        Else
            Button22.Visible = False
            Me.Text = "Nomenclator conturi"
        End If

        ' drepturi utilizatori
        If sTipUtilizator = "Utilizator normal" Then
            ToolStripButton9.Enabled = SQL.GetUserRightValue("DrepturiNomenclator", nUserID, "Conturi", "Importa")
            ToolStripButton2.Enabled = SQL.GetUserRightValue("DrepturiNomenclator", nUserID, "Conturi", "Exporta")
            ToolStripButton6.Enabled = SQL.GetUserRightValue("DrepturiNomenclator", nUserID, "Conturi", "Adauga")
            ToolStripButton7.Enabled = SQL.GetUserRightValue("DrepturiNomenclator", nUserID, "Conturi", "Modifica")
            ToolStripButton8.Enabled = SQL.GetUserRightValue("DrepturiNomenclator", nUserID, "Conturi", "Sterge")
            ToolStripButton1.Enabled = SQL.GetUserRightValue("DrepturiNomenclator", nUserID, "Conturi", "Expediaza")
            ToolStripButton11.Enabled = SQL.GetUserRightValue("DrepturiNomenclator", nUserID, "Conturi", "Tipareste")
        End If
    End Sub

    Private Sub ToolStripButton6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton6.Click
        Me.ConturiBindingSource.AllowNew = True
        Me.ConturiBindingSource.CancelEdit()
        ' AddNew appends a blank row and makes it Current, which is why the row read below is the
        ' new one and not the selected one.
        Me.ConturiBindingSource.AddNew()
        Dim view As DataRowView = Me.ConturiBindingSource.Current
        Dim row As dsConturi.ConturiRow = view.Row
        Dim frm As New frmConturiAdd
        frm.FormType = 0
        ' For an edit the ContID of the selected row is handed over; the show-hide-ShowDialog
        ' sequence is the same as for adding.
        frm.Show(row.ContID)
        frm.Visible = False
        Dim poz As Integer = Me.ConturiBindingSource.Position
        If frm.ShowDialog() = Windows.Forms.DialogResult.OK Then
            Me.ConturiTableAdapter.Fill(Me.DsConturi.Conturi)
            Me.ConturiBindingSource.Position = poz
            frm.Dispose()
        Else
            Me.ConturiBindingSource.CancelEdit()
            Me.ConturiTableAdapter.Fill(Me.DsConturi.Conturi)
            Me.ConturiBindingSource.Position = poz
        End If
    End Sub

    Private Sub ToolStripButton7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton7.Click
        ' The empty check comes first because Current is Nothing on an empty list and reading
        ' view.Row would throw.
        If (Me.DataGridView1.Rows.Count = 0) Then MsgBox("Lista este goală!", MsgBoxStyle.Exclamation, "Atenţie!") : Exit Sub
        Dim view As DataRowView = Me.ConturiBindingSource.Current
        Dim row As dsConturi.ConturiRow = view.Row
        Dim frm As New frmConturiAdd
        frm.FormType = 1
        frm.Show(row.ContID)
        frm.Visible = False
        ' If the edited row sorts elsewhere after the reload, the restored index selects whatever
        ' row now has that position.
        Dim poz As Integer = Me.ConturiBindingSource.Position
        If frm.ShowDialog() = Windows.Forms.DialogResult.OK Then
            Me.ConturiTableAdapter.Fill(Me.DsConturi.Conturi)
            Me.ConturiBindingSource.Position = poz
            frm.Dispose()
        Else
            Me.ConturiBindingSource.CancelEdit()
            Me.ConturiTableAdapter.Fill(Me.DsConturi.Conturi)
            Me.ConturiBindingSource.Position = poz
        End If
    End Sub

    Private Sub ToolStripButton8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton8.Click
        If (Me.DataGridView1.Rows.Count = 0) Then MsgBox("Lista este goală!", MsgBoxStyle.Exclamation, "Atenţie!") : Exit Sub
        Dim resp As MsgBoxResult
        ' SelectedCells(1), the second selected cell, supplies the name shown in the confirmation.
        resp = MsgBox("Doriţi să ştergeţi contul " & "'" & Trim(Me.DataGridView1.SelectedCells(1).Value.ToString) & "'?", MsgBoxStyle.YesNo, "Şterge")
        If resp = MsgBoxResult.Yes Then
            Dim view As DataRowView = Me.ConturiBindingSource.Current
            Dim row As dsConturi.ConturiRow = view.Row
            ' Validate commits a pending edit in the focused control before the row values are
            ' read and passed to Delete.
            Me.Validate()
            Dim poz As Integer = Me.ConturiBindingSource.Position
            ' The adapter deletes in the database using the row's current field values. The local
            ' table is then reloaded rather than the row being removed in memory.
            Me.ConturiTableAdapter.Delete(row.ContID, row.ContIBAN, row.Banca, row.Valuta, row.ModificatDe, row.DataOraModificare)
            Me.ConturiTableAdapter.Fill(Me.DsConturi.Conturi)
            Me.ConturiBindingSource.Position = poz
            ' EndEdit commits any edit left open on the item the restored position now selects.
            Me.ConturiBindingSource.EndEdit()
        End If
    End Sub

    Private Sub Button23_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button23.Click
        ' Clearing arr before closing leaves no earlier selection in it when the picker is
        ' dismissed without choosing.
        arr.Clear()
        Me.Close()
    End Sub

    Private Sub Button22_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button22.Click
        If (Me.DataGridView1.Rows.Count = 0) Then MsgBox("Lista este goală!", MsgBoxStyle.Exclamation, "Atenţie!") : Exit Sub
        arr.Clear()
        ' The four cells at indexes 1 to 4 of the selection are stored in order; Button22 and the
        ' double-click handler fill arr identically.
        arr.Add(Me.DataGridView1.SelectedCells(1).Value.ToString)
        arr.Add(Me.DataGridView1.SelectedCells(2).Value.ToString)
        arr.Add(Me.DataGridView1.SelectedCells(3).Value.ToString)
        arr.Add(Me.DataGridView1.SelectedCells(4).Value.ToString)
        ' Setting DialogResult on a modally shown form closes it and reports OK to the caller.
        Me.DialogResult = DialogResult.OK
    End Sub

    Private Sub ToolStripButton12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton12.Click
        ' Hiding the filter toolbar moves the grid from Top 67 to 42 and its height from
        ' Height-133 to Height-108. Both change by 25 pixels, the strip's space, so the grid's
        ' bottom edge stays put.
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
        ' All four filters are cleared and the full list reloaded on every toggle, so no filter
        ' stays applied while its boxes are hidden.
        Me.ToolStripTextBox1.Text = ""
        Me.ToolStripTextBox2.Text = ""
        Me.ToolStripTextBox3.Text = ""
        Me.ToolStripTextBox4.Text = ""
        Me.DsConturi.Clear()
        ' The grid stays bound to ConturiBindingSource, whose Current row is the one Modifică and Şterge act on.
        Me.DataGridView1.DataSource = Me.ConturiBindingSource
        Me.ConturiTableAdapter.Fill(Me.DsConturi.Conturi)
    End Sub

    Private Sub ToolStripButton11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton11.Click
        ' frmConturiTip opens only when there is at least one row to work on.
        If Me.DataGridView1.Rows.Count = 0 Then MsgBox("Lista este goală!", MsgBoxStyle.Exclamation, "Atenţie!") : Exit Sub
        frmConturiTip.ShowDialog()
    End Sub

    Private Sub ToolStripButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton3.Click
        ' Opens the Conturi.htm topic of the compiled help file with this form as parent.
        Help.ShowHelp(Me, "ixmeLia.chm", HelpNavigator.Topic, "Conturi.htm")
    End Sub

    Private Sub DataGridView1_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellDoubleClick
        If Me.DataGridView1.Rows.Count = 0 Then MsgBox("Lista este goală!", MsgBoxStyle.Exclamation, "Atenţie!") : Exit Sub
        ' In picker mode a double-click chooses the row like Button22 but closes with Close
        ' instead of setting DialogResult. Otherwise it opens the edit dialog.
        If bSelectButt = True Then
            arr.Clear()
            arr.Add(Me.DataGridView1.SelectedCells(1).Value.ToString)
            arr.Add(Me.DataGridView1.SelectedCells(2).Value.ToString)
            arr.Add(Me.DataGridView1.SelectedCells(3).Value.ToString)
            arr.Add(Me.DataGridView1.SelectedCells(4).Value.ToString)
            Me.Close()
        Else
            ' Editing by double-click honours the edit right through ToolStripButton7.Enabled,
            ' just as the keyboard delete honours ToolStripButton8.
            If Not Me.ToolStripButton7.Enabled Then Exit Sub
            Dim view As DataRowView = Me.ConturiBindingSource.Current
            Dim row As dsConturi.ConturiRow = view.Row
            Dim frm As New frmConturiAdd
            frm.FormType = 1
            frm.Show(row.ContID)
            frm.Visible = False
            Dim poz As Integer = Me.ConturiBindingSource.Position
            If frm.ShowDialog() = Windows.Forms.DialogResult.OK Then
                Me.ConturiTableAdapter.Fill(Me.DsConturi.Conturi)
                Me.ConturiBindingSource.Position = poz
                frm.Dispose()
            Else
                Me.ConturiBindingSource.CancelEdit()
                Me.ConturiTableAdapter.Fill(Me.DsConturi.Conturi)
                Me.ConturiBindingSource.Position = poz
            End If
        End If
    End Sub

    Private Sub DataGridView1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DataGridView1.KeyDown
        Select Case e.KeyCode
            Case Keys.Delete
                ' The rights check runs before the empty check, so a user without delete rights
                ' gets no message at all.
                If Not Me.ToolStripButton8.Enabled Then Exit Sub
                If (Me.DataGridView1.Rows.Count = 0) Then MsgBox("Lista este goală!", MsgBoxStyle.Exclamation, "Atenţie!") : Exit Sub
                Dim resp As MsgBoxResult
                resp = MsgBox("Doriţi să ştergeţi contul " & "'" & Trim(Me.DataGridView1.SelectedCells(1).Value.ToString) & "'?", MsgBoxStyle.YesNo, "Şterge")
                If resp = MsgBoxResult.Yes Then
                    Dim view As DataRowView = Me.ConturiBindingSource.Current
                    Dim row As dsConturi.ConturiRow = view.Row
                    Me.Validate()
                    Dim poz As Integer = Me.ConturiBindingSource.Position
                    Me.ConturiTableAdapter.Delete(row.ContID, row.ContIBAN, row.Banca, row.Valuta, row.ModificatDe, row.DataOraModificare)
                    Me.ConturiTableAdapter.Fill(Me.DsConturi.Conturi)
                    Me.ConturiBindingSource.Position = poz
                    Me.ConturiBindingSource.EndEdit()
                End If
        End Select
    End Sub

    Private Sub ToolStripButton4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton4.Click
        Try
            Me.ConturiTableAdapter.Fill(Me.DsConturi.Conturi)
        Catch ex As System.Exception
            MsgBox("Eroare: " & ex.Message & vbCrLf & "Verificaţi setările serverului din opţiunile aplicaţiei!", MsgBoxStyle.Exclamation, "pelvoDor PRO")
            ' Unlike Load, this runs after the form is up, so Close can be called directly when
            ' the reload fails.
            Me.Close()
        End Try
    End Sub

#Region "Cautare"
    ''' <summary>
    ''' Runs the adapter's Cauta query with the four filter texts in box order, filling the same
    ''' Conturi table the grid is bound to. Failures are only shown in a message box and are not
    ''' passed on.
    ''' </summary>
    Private Sub Cauta()
        Try
            Me.ConturiTableAdapter.Cauta(Me.DsConturi.Conturi, ToolStripTextBox1.Text, ToolStripTextBox2.Text, ToolStripTextBox3.Text, ToolStripTextBox4.Text)
        Catch ex As Exception
            MessageBox.Show(ex.Message, "pelvoDor PRO", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub
#End Region

#Region "Export"
    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        ' FilterIndex 1 preselects HTML, the first of the three filter entries.
        SaveFileDialog1.FileName = "document"
        SaveFileDialog1.Title = "Exportă"
        SaveFileDialog1.InitialDirectory = Application.StartupPath
        SaveFileDialog1.Filter = "HTML - Fisier Hyper Text Markup Language|*.html|TXT - Fisier text|*.txt|XML - Foaie de calcul XML|*.xml"
        SaveFileDialog1.FilterIndex = 1
        SaveFileDialog1.RestoreDirectory = True

        If SaveFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            Try
                ' The extension match ignores case. A name ending in any other extension writes
                ' no file.
                If LCase(Microsoft.VisualBasic.Right(SaveFileDialog1.FileName, 5)) = ".html" Then
                    ' HTML and TXT are written from the grid, so they hold the rows currently
                    ' shown, including any filter.
                    ExportaHTML(SaveFileDialog1.FileName, Me.DataGridView1, "Nomenclator conturi")
                ElseIf LCase(Microsoft.VisualBasic.Right(SaveFileDialog1.FileName, 4)) = ".txt" Then
                    ExportaTXT(SaveFileDialog1.FileName, Me.DataGridView1, "Nomenclator conturi")
                ElseIf LCase(Microsoft.VisualBasic.Right(SaveFileDialog1.FileName, 4)) = ".xml" Then
                    ' The XML export ignores the grid and any filter; it queries the database for
                    ' every Conturi row.
                    ExportaConturiXML(SaveFileDialog1.FileName)
                Else
                    MessageBox.Show("A apărut o eroare în timp ce încercam să export fişierul.", "Eroare la export", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
                End If
            Catch exc As Exception
                Dim sInner As String = ""
                ' The inner exception text, when present, is shown ahead of the outer message.
                If exc.InnerException IsNot Nothing Then sInner = exc.InnerException.ToString
                MessageBox.Show("A apărut o eroare în timp ce încercam să export fişierul." & vbCrLf & _
                                sInner & vbCrLf & exc.Message, "Eroare la export", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Writes an Excel SpreadsheetML workbook with a header row followed by one row per account.
    ''' Everything is written without line breaks, so the file is a single line of XML.
    ''' </summary>
    Private Sub ExportaConturiXML(ByVal sFileName As String)
        ' Append is False, so an existing file with this name is overwritten.
        Dim fWriter As StreamWriter = My.Computer.FileSystem.OpenTextFileWriter(sFileName, False)

        fWriter.Write("<?xml version=""1.0""?>")
        fWriter.Write("<?mso-application progid=""Excel.Sheet""?>")
        fWriter.Write("<Workbook xmlns=""urn:schemas-microsoft-com:office:spreadsheet""")
        fWriter.Write(" xmlns:o=""urn:schemas-microsoft-com:office:office""")
        fWriter.Write(" xmlns:x=""urn:schemas-microsoft-com:office:excel""")
        fWriter.Write(" xmlns:ss=""urn:schemas-microsoft-com:office:spreadsheet""")
        fWriter.Write(" xmlns:html=""http://www.w3.org/TR/REC-html40"">")
        fWriter.Write(" <DocumentProperties xmlns=""urn:schemas-microsoft-com:office:office"">")
        fWriter.Write("  <Author>pelvoDor PRO</Author>")
        fWriter.Write("  <LastAuthor>pelvoDor PRO</LastAuthor>")
        ' The creation time is the current time converted to UTC, split into date and time and
        ' joined with T and a trailing Z.
        fWriter.Write("  <Created>" & Format(Now.ToUniversalTime(), "yyyy-MM-dd") & "T" & Format(Now.ToUniversalTime(), "HH:mm:ss") & "Z</Created>")
        fWriter.Write("  <Version>12.00</Version>")
        fWriter.Write(" </DocumentProperties>")
        fWriter.Write(" <ExcelWorkbook xmlns=""urn:schemas-microsoft-com:office:excel"">")
        fWriter.Write("  <WindowHeight>10005</WindowHeight>")
        fWriter.Write("  <WindowWidth>10005</WindowWidth>")
        fWriter.Write("  <WindowTopX>120</WindowTopX>")
        fWriter.Write("  <WindowTopY>135</WindowTopY>")
        fWriter.Write("  <ProtectStructure>False</ProtectStructure>")
        fWriter.Write("  <ProtectWindows>False</ProtectWindows>")
        fWriter.Write(" </ExcelWorkbook>")
        fWriter.Write(" <Styles>")
        fWriter.Write("  <Style ss:ID=""Default"" ss:Name=""Normal"">")
        fWriter.Write("   <Alignment ss:Vertical=""Bottom""/>")
        fWriter.Write("   <Borders/>")
        fWriter.Write("   <Font ss:FontName=""Arial""/>")
        fWriter.Write("   <Interior/>")
        fWriter.Write("   <NumberFormat/>")
        fWriter.Write("   <Protection/>")
        fWriter.Write("  </Style>")
        fWriter.Write("  <Style ss:ID=""s62"">")
        ' Format "@" marks the style as text. The Column element below applies s62 to the first
        ' column so IBANs are not read as numbers.
        fWriter.Write("   <NumberFormat ss:Format=""@""/>")
        fWriter.Write("  </Style>")
        fWriter.Write(" </Styles>")
        fWriter.Write(" <Worksheet ss:Name=""Sheet1"">")
        fWriter.Write("  <Table>")
        fWriter.Write("   <Column ss:StyleID=""s62""/>")

        'Adaugam capetele de tabel in foaia de calcul
        fWriter.Write("<Row>")
        fWriter.Write("<Cell><Data ss:Type=""String"">Cont IBAN</Data></Cell>")
        fWriter.Write("<Cell><Data ss:Type=""String"">Banca</Data></Cell>")
        fWriter.Write("<Cell><Data ss:Type=""String"">Valuta</Data></Cell>")
        fWriter.Write("<Cell><Data ss:Type=""String"">Observaţii</Data></Cell>")
        fWriter.Write("</Row>")

        'Adaugam datele in foaia de calcul
        Dim connString As String = My.Settings.pelvoDorConnectionString
        Dim cm As New SqlCommand
        Dim cnPDTR As SqlConnection

        Me.Cursor = Cursors.WaitCursor
        cnPDTR = New SqlConnection(connString)
        Try
            cm = cnPDTR.CreateCommand()
            ' Exactly four columns are selected, matching the four header cells written above in
            ' the same order.
            cm.CommandText = "SELECT ContIBAN, Banca, Valuta, Observatii FROM Conturi"
            cnPDTR.Open()
            Dim srd As SqlDataReader = cm.ExecuteReader
            While srd.Read
                fWriter.Write("<Row>")
                ' An empty or NULL value is written as "-", so no cell is left blank. Other values
                ' pass through SecurityElement.Escape so characters such as & and < do not break
                ' the XML.
                If srd.Item(0).ToString = "" Then
                    fWriter.Write("<Cell><Data ss:Type=""String"">" & "-" & "</Data></Cell>")
                Else
                    fWriter.Write("<Cell><Data ss:Type=""String"">" & System.Security.SecurityElement.Escape(srd.Item(0).ToString) & "</Data></Cell>")
                End If
                If srd.Item(1).ToString = "" Then
                    fWriter.Write("<Cell><Data ss:Type=""String"">" & "-" & "</Data></Cell>")
                Else
                    fWriter.Write("<Cell><Data ss:Type=""String"">" & System.Security.SecurityElement.Escape(srd.Item(1).ToString) & "</Data></Cell>")
                End If
                If srd.Item(2).ToString = "" Then
                    fWriter.Write("<Cell><Data ss:Type=""String"">" & "-" & "</Data></Cell>")
                Else
                    fWriter.Write("<Cell><Data ss:Type=""String"">" & System.Security.SecurityElement.Escape(srd.Item(2).ToString) & "</Data></Cell>")
                End If
                If srd.Item(3).ToString = "" Then
                    fWriter.Write("<Cell><Data ss:Type=""String"">" & "-" & "</Data></Cell>")
                Else
                    fWriter.Write("<Cell><Data ss:Type=""String"">" & System.Security.SecurityElement.Escape(srd.Item(3).ToString) & "</Data></Cell>")
                End If
                fWriter.Write("</Row>")
            End While
            srd.Close()
            Me.Cursor = Cursors.Arrow
        Catch ex As Exception
            Me.Cursor = Cursors.Arrow
            ' A database failure is reported here, and the closing tags after the Try are still
            ' written. The file therefore ends in a full workbook holding whatever rows were read.
            MsgBox("Eroare: " & vbCrLf & "Sursă: " & ex.Source & vbCrLf & "Mesaj: " & ex.Message, MsgBoxStyle.Exclamation, "Eroare la conexiune!")
        Finally
            cnPDTR.Close()
            cnPDTR.Dispose()
            cm.Dispose()
        End Try

        ' The writer is closed only on this path, after the closing tags, once the database part
        ' has finished.
        fWriter.Write("  </Table>")
        fWriter.Write("<WorksheetOptions xmlns=""urn:schemas-microsoft-com:office:excel"">")
        fWriter.Write("   <Selected/>")
        fWriter.Write("   <ProtectObjects>False</ProtectObjects>")
        fWriter.Write("   <ProtectScenarios>False</ProtectScenarios>")
        fWriter.Write("  </WorksheetOptions>")
        fWriter.Write(" </Worksheet>")
        fWriter.Write("</Workbook>")
        fWriter.Close()
    End Sub

    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        ' nRapNum is set before frmEMail opens modally, so the value is already in place when that
        ' dialog starts.
        nRapNum = 9
        frmEMail.ShowDialog()
    End Sub

    Private Sub ToolStripTextBox1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ToolStripTextBox1.KeyPress
        If e.KeyChar = ChrW(Keys.Enter) Then
            Cauta()
            ' After searching, a Tab is sent so focus moves to the next control, letting Enter
            ' step through the filter boxes.
            SendKeys.Send("{tab}")
        End If
    End Sub

    Private Sub ToolStripTextBox2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ToolStripTextBox2.KeyPress
        If e.KeyChar = ChrW(Keys.Enter) Then
            Cauta()
            SendKeys.Send("{tab}")
        End If
    End Sub

    Private Sub ToolStripTextBox3_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ToolStripTextBox3.KeyPress
        If e.KeyChar = ChrW(Keys.Enter) Then
            Cauta()
            SendKeys.Send("{tab}")
        Else
            ' For every key other than Enter, DoarCifre's result becomes Handled; True drops the
            ' typed character from this box.
            e.Handled = DoarCifre(e.KeyChar)
        End If
    End Sub

    Private Sub ToolStripTextBox4_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ToolStripTextBox4.KeyPress
        If e.KeyChar = ChrW(Keys.Enter) Then
            Cauta()
            SendKeys.Send("{tab}")
        End If
    End Sub

    Private Sub ToolStripButton72_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton72.Click
        Me.ToolStripTextBox1.Text = ""
        Me.ToolStripTextBox2.Text = ""
        Me.ToolStripTextBox3.Text = ""
        Me.ToolStripTextBox4.Text = ""
        ' Clearing the dataset and rebinding before Fill resets the list to the full, unfiltered
        ' table.
        Me.DsConturi.Clear()
        Me.DataGridView1.DataSource = Me.ConturiBindingSource
        Me.ConturiTableAdapter.Fill(Me.DsConturi.Conturi)
    End Sub

    Private Sub ToolStripButton70_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton70.Click
        ' Runs the same search as pressing Enter in a filter box, without moving focus.
        Cauta()
    End Sub
#End Region

    Private Sub ToolStripButton9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton9.Click
        ' Opens frmConturiImp modally; it is reachable only when the import right enabled
        ' ToolStripButton9.
        frmConturiImp.ShowDialog()
    End Sub

End Class
