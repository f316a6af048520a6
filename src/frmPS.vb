' Lists the rows of the ProduseServicii table in a grid through a typed table adapter and lets the
' user add, edit, delete, filter, print, e-mail, import and export them. The same form also works
' as a picker when the shared flag bSelectButt is set: the chosen row's values are written into
' the shared list arr, and cancelling clears that list. Adding and editing go through the modal
' frmPSAdd. After the dialog the table is refilled and the affected record is found again by its
' ID through General.SelecteazaInregistrareaCurenta. Toolbar buttons are switched on or off from
' per-user rights at load, and the keyboard shortcuts, double-click and Delete key check those
' same Enabled states.
Imports System.Data.SqlClient

Public Class frmPS

    Private Sub frmPS_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Releases the form and its controls as soon as it closes, including when it was shown
        ' with ShowDialog, which does not dispose a form by itself.
        Me.Dispose()
    End Sub

    Private Sub frmPS_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Ctrl+A only adds when the add button is enabled, so the shortcut obeys the same user
        ' right as the toolbar button.
        If (Control.ModifierKeys And Keys.Control) > 0 Then
            If e.KeyCode = Keys.A AndAlso Me.ToolStripButton6.Enabled Then
                Dim frm As New frmPSAdd
                ' FormType 0 opens the dialog for a new record; the edit paths pass 1.
                frm.FormType = 0
                frm.ShowDialog()
                ' A cancelled add returns without refilling, so the grid keeps its current row.
                If frm.DialogResult = Windows.Forms.DialogResult.Cancel Then
                    frm.Dispose()
                    Exit Sub
                End If
                frm.Dispose()
                Me.ProduseServiciiTableAdapter.Fill(Me.DsProduseServicii.ProduseServicii)
                ' The grid is reloaded first so the new row exists, then the newest ID in
                ' ProduseServicii is looked up with column index 0, the same column the edit paths
                ' read the ID from.
                General.SelecteazaInregistrareaCurenta(General.GetLastAddedID("ProduseServicii"), 0, Me.DataGridView1)
            End If
        End If
    End Sub

    Private Sub frmPS_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Mono sizes a toolbar text box by its text: the empty filter boxes keep their designer width as a minimum size.
        ToolStripTextBox1.TextBox.MinimumSize = New Size(110, 0) : ToolStripTextBox2.TextBox.MinimumSize = New Size(80, 0)
        For Each t As ToolStripTextBox In {ToolStripTextBox3, ToolStripTextBox4, ToolStripTextBox5} : t.TextBox.MinimumSize = New Size(75, 0) : Next

        '=====================================================================
        'Apelam SP-ul care ne va popula DataGridView-ul 
        Try
            ' If this first fill fails, for example because the server cannot be reached, the user
            ' is told to check the server settings and the form is closed.
            Me.ProduseServiciiTableAdapter.Fill(Me.DsProduseServicii.ProduseServicii)
        Catch eX As Exception
            MsgBox("Eroare: " & eX.Message & vbCrLf & "Verificaţi setările serverului din opţiunile aplicaţiei!", MsgBoxStyle.Exclamation, "pelvoDor PRO")

            ' Close is posted with BeginInvoke so that it runs after Load has returned, rather
            ' than tearing the form down in the middle of its own Load.
            Me.BeginInvoke(New MethodInvoker(AddressOf Me.Close))

        End Try
        '=====================================================================

        If bSelectButt = True Then
            Button22.Visible = True
            Me.Text = "Selectează produs/serviciu"
            CheckBox1.Visible = True
        Else
            Button22.Visible = False
            Me.Text = "Nomenclator produse/servicii"
            CheckBox1.Visible = False
        End If

        '===================================================================================
        'Dupa ce ne-am asigurat ca fila a fost deschisa cu succes, verificam si alte aspecte
        '===================================================================================

        If sTipUtilizator = "Utilizator normal" Then
            Me.ToolStripButton9.Enabled = GetUserRightValue("DrepturiNomenclator", nUserID, "Produse/servicii", "Importa")
            Me.ToolStripButton2.Enabled = GetUserRightValue("DrepturiNomenclator", nUserID, "Produse/servicii", "Exporta")
            Me.ToolStripButton6.Enabled = GetUserRightValue("DrepturiNomenclator", nUserID, "Produse/servicii", "Adauga")
            Me.ToolStripButton7.Enabled = GetUserRightValue("DrepturiNomenclator", nUserID, "Produse/servicii", "Modifica")
            Me.ToolStripButton8.Enabled = GetUserRightValue("DrepturiNomenclator", nUserID, "Produse/servicii", "Sterge")
            Me.ToolStripButton1.Enabled = GetUserRightValue("DrepturiNomenclator", nUserID, "Produse/servicii", "Expediaza")
            Me.ToolStripButton11.Enabled = GetUserRightValue("DrepturiNomenclator", nUserID, "Produse/servicii", "Tipareste")
        End If

    End Sub

    Private Sub ToolStripButton6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton6.Click

        Dim frm As New frmPSAdd
        frm.FormType = 0
        frm.ShowDialog()

        If frm.DialogResult = Windows.Forms.DialogResult.Cancel Then
            frm.Dispose()
        Else
            frm.Dispose()
            Me.ProduseServiciiTableAdapter.Fill(Me.DsProduseServicii.ProduseServicii)
            General.SelecteazaInregistrareaCurenta(General.GetLastAddedID("ProduseServicii"), 0, Me.DataGridView1)
        End If

    End Sub

    Private Sub ToolStripButton7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton7.Click

        If Me.DataGridView1.Rows.Count = 0 Then
            MsgBox("Lista este goală!", MsgBoxStyle.Exclamation, "Atenţie!")
            Exit Sub
        End If

        Dim nRow As Integer
        ' The ID is taken from the first selected cell before the dialog opens, so the same record
        ' can be selected again after the refill.
        nRow = Me.DataGridView1.SelectedCells(0).Value

        Dim frm As New frmPSAdd

        ' The edit dialog is given no ID here. Unlike adding, the grid is refilled and reselected
        ' whatever result the dialog returns.
        frm.FormType = 1
        frm.ShowDialog()
        frm.Dispose()
        Me.ProduseServiciiTableAdapter.Fill(Me.DsProduseServicii.ProduseServicii)
        General.SelecteazaInregistrareaCurenta(nRow, 0, Me.DataGridView1)

    End Sub

    Private Sub ToolStripButton8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton8.Click

        If Me.DataGridView1.Rows.Count = 0 Then
            MsgBox("Lista este goală!", MsgBoxStyle.Exclamation, "Atenţie!")
            Exit Sub
        End If

        If MsgBox("Doriţi să ştergeţi produsul/serviciul '" & Trim(Me.DataGridView1.SelectedCells(1).Value.ToString) & "'?", MsgBoxStyle.YesNo, "Şterge") = MsgBoxResult.Yes Then

            ' Records current ProduseServicii row.
            Dim referencedProduseServicii As dsProduseServicii.ProduseServiciiRow
            ' The row to delete comes from the binding source's current item, not from the grid
            ' selection. Its ID and its other loaded column values are then handed to the
            ' adapter's Delete.
            referencedProduseServicii = CType(CType(Me.ProduseServiciiBindingSource.Current, System.Data.DataRowView).Row, dsProduseServicii.ProduseServiciiRow)

            ' Commit any last-second changes.
            Me.Validate()

            ' The position is saved before Fill rebinds the data. Setting it back lands near the
            ' deleted row, and BindingSource clamps an index that is too large. For example,
            ' deleting the last of 5 rows at position 4 leaves 4 rows, and setting 4 ends at 3.
            Dim currentRow As Integer = Me.ProduseServiciiBindingSource.Position

            Me.ProduseServiciiTableAdapter.Delete(referencedProduseServicii.ProduseID, referencedProduseServicii.Cod, referencedProduseServicii.UnitateMasura, referencedProduseServicii.PretUnitar, referencedProduseServicii.ModificatDe, referencedProduseServicii.DataOraModificare)
            Me.ProduseServiciiTableAdapter.Fill(Me.DsProduseServicii.ProduseServicii)

            Me.ProduseServiciiBindingSource.Position = currentRow
            Me.ProduseServiciiBindingSource.EndEdit()

        End If

    End Sub

    Private Sub Button23_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button23.Click
        ' Clearing arr before closing means a cancelled pick hands back no values.
        arr.Clear()
        Me.Close()
    End Sub

    Private Sub Button22_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button22.Click
        If Me.DataGridView1.Rows.Count = 0 Then
            MsgBox("Lista este goală!", MsgBoxStyle.Exclamation, "Atenţie!")
            Exit Sub
        End If

        ' The order in arr is fixed. First comes cell 1, or "cell1 - cell2" when CheckBox1 is
        ' checked (for example "A" and "B" give "A - B"), then cells 3, 4 and 2.
        arr.Clear()
        If CheckBox1.Checked = True Then
            arr.Add(Me.DataGridView1.SelectedCells(1).Value.ToString & " - " & Me.DataGridView1.SelectedCells(2).Value.ToString)
        Else
            arr.Add(Me.DataGridView1.SelectedCells(1).Value.ToString)
        End If
        arr.Add(Me.DataGridView1.SelectedCells(3).Value.ToString)
        arr.Add(Me.DataGridView1.SelectedCells(4).Value.ToString)
        arr.Add(Me.DataGridView1.SelectedCells(2).Value.ToString)

        ' Setting DialogResult on a modal form closes it and reports OK.
        Me.DialogResult = DialogResult.OK
    End Sub


    Private Sub ToolStripButton12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton12.Click
        ' The grid moves up and down by 25 pixels (42/67 for Top, 108/133 subtracted from the form
        ' height) so it fills the space the filter toolbar frees or takes.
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

        ' Every time the toolbar is toggled, the filter boxes are cleared and the full list is
        ' reloaded, so no filter from Cauta survives.
        ToolStripTextBox1.Text = ""
        ToolStripTextBox2.Text = ""
        ToolStripTextBox3.Text = ""
        ToolStripTextBox4.Text = ""
        ToolStripTextBox5.Text = ""

        Me.DsProduseServicii.Clear()
        ' The dataset is emptied and the grid rebound to the binding source before the unfiltered
        ' Fill.
        DataGridView1.DataSource = Me.ProduseServiciiBindingSource

        '=====================================================================
        'Apelam SP-ul care ne va popula DataGridView-ul 
        Me.ProduseServiciiTableAdapter.Fill(Me.DsProduseServicii.ProduseServicii)
        '=====================================================================
    End Sub

    Private Sub ToolStripButton11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton11.Click

        If Me.DataGridView1.Rows.Count = 0 Then
            MsgBox("Lista este goală!", MsgBoxStyle.Exclamation, "Atenţie!")
            Exit Sub
        End If

        ' The print dialog opens only when there is at least one row.
        frmPSTip.ShowDialog()

    End Sub

    Private Sub ToolStripButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton3.Click

        ' Opens the product/service topic of the help file next to the form.
        Help.ShowHelp(Me, "ixmeLia.chm", HelpNavigator.Topic, "Produse_servicii.htm")

    End Sub

    Private Sub DataGridView1_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellDoubleClick
        If Me.DataGridView1.Rows.Count = 0 Then
            MsgBox("Lista este goală!", MsgBoxStyle.Exclamation, "Atenţie!")
            Exit Sub
        End If

        ' In picker mode a double-click fills arr exactly as Button22 does. Unlike Button22, it
        ' closes the form instead of setting DialogResult.
        If bSelectButt = True Then

            arr.Clear()
            If CheckBox1.Checked = True Then
                arr.Add(Me.DataGridView1.SelectedCells(1).Value.ToString & " - " & Me.DataGridView1.SelectedCells(2).Value.ToString)
            Else
                arr.Add(Me.DataGridView1.SelectedCells(1).Value.ToString)
            End If
            arr.Add(Me.DataGridView1.SelectedCells(3).Value.ToString)
            arr.Add(Me.DataGridView1.SelectedCells(4).Value.ToString)
            arr.Add(Me.DataGridView1.SelectedCells(2).Value.ToString)

            Me.Close()
            Exit Sub
        End If

        ' Outside picker mode a double-click edits only when the user holds the edit right.
        If Not Me.ToolStripButton7.Enabled Then Exit Sub

        Dim nRow As Integer
        nRow = Me.DataGridView1.SelectedCells(0).Value

        Dim frm As New frmPSAdd

        frm.FormType = 1
        frm.ShowDialog()
        frm.Dispose()
        Me.ProduseServiciiTableAdapter.Fill(Me.DsProduseServicii.ProduseServicii)
        General.SelecteazaInregistrareaCurenta(nRow, 0, Me.DataGridView1)

    End Sub

    Private Sub DataGridView1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DataGridView1.KeyDown

        Select Case e.KeyCode

            Case Keys.Delete

                ' The Delete key mirrors ToolStripButton8 and is ignored when that button is
                ' disabled.
                If Not Me.ToolStripButton8.Enabled Then Exit Sub

                If Me.DataGridView1.Rows.Count = 0 Then
                    MsgBox("Lista este goală!", MsgBoxStyle.Exclamation, "Atenţie!")
                    Exit Sub
                End If

                If MsgBox("Doriţi să ştergeţi produsul/serviciul '" & Trim(Me.DataGridView1.SelectedCells(1).Value.ToString) & "'?", MsgBoxStyle.YesNo, "Şterge") = MsgBoxResult.Yes Then

                    ' Records current ProduseServicii row.
                    Dim referencedProduseServicii As dsProduseServicii.ProduseServiciiRow
                    referencedProduseServicii = CType(CType(Me.ProduseServiciiBindingSource.Current, System.Data.DataRowView).Row, dsProduseServicii.ProduseServiciiRow)

                    ' Commit any last-second changes.
                    Me.Validate()

                    Dim currentRow As Integer = Me.ProduseServiciiBindingSource.Position

                    Me.ProduseServiciiTableAdapter.Delete(referencedProduseServicii.ProduseID, referencedProduseServicii.Cod, referencedProduseServicii.UnitateMasura, referencedProduseServicii.PretUnitar, referencedProduseServicii.ModificatDe, referencedProduseServicii.DataOraModificare)
                    Me.ProduseServiciiTableAdapter.Fill(Me.DsProduseServicii.ProduseServicii)

                    Me.ProduseServiciiBindingSource.Position = currentRow
                    Me.ProduseServiciiBindingSource.EndEdit()

                End If

        End Select

    End Sub

    Private Sub ToolStripButton4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton4.Click
        '=====================================================================
        'Apelam SP-ul care ne va popula DataGridView-ul 
        Try
            Me.ProduseServiciiTableAdapter.Fill(Me.DsProduseServicii.ProduseServicii)
        Catch eX As Exception
            MsgBox("Eroare: " & eX.Message & vbCrLf & "Verificaţi setările serverului din opţiunile aplicaţiei!", MsgBoxStyle.Exclamation, "pelvoDor PRO")

            ' Here the form is already shown, so a failed reload closes it directly.
            Me.Close()

        End Try
        '=====================================================================
    End Sub

    ''' <summary>
    ''' Sends the five filter texts, in box order 1 to 5, to the adapter's Cauta query, which loads
    ''' the same table the grid is bound to. Errors are shown and not rethrown.
    ''' </summary>
    Private Sub Cauta()

        Try
            Me.ProduseServiciiTableAdapter.Cauta(Me.DsProduseServicii.ProduseServicii, Me.ToolStripTextBox1.Text, Me.ToolStripTextBox2.Text, Me.ToolStripTextBox3.Text, Me.ToolStripTextBox4.Text, Me.ToolStripTextBox5.Text)
        Catch eX As Exception
            MessageBox.Show(eX.Message, "pelvoDor PRO", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try

    End Sub


    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click

        'Export Nomenclator produse/servicii
        SaveFileDialog1.FileName = "document"
        SaveFileDialog1.Title = "Exportă"
        SaveFileDialog1.InitialDirectory = Application.StartupPath
        SaveFileDialog1.Filter = "HTML - Fisier Hyper Text Markup Language|*.html|TXT - Fisier text|*.txt|XML - Foaie de calcul XML|*.xml"
        SaveFileDialog1.FilterIndex = 1
        SaveFileDialog1.RestoreDirectory = True

        If SaveFileDialog1.ShowDialog() = System.Windows.Forms.DialogResult.OK Then

            Try

                ' The extension check is made on the lower-cased name, so ".HTML" counts as ".html".
                ' Any other extension matches no branch and writes nothing.
                If LCase(Strings.Right(SaveFileDialog1.FileName, 5)) = ".html" Then
                    ExportaHTML(SaveFileDialog1.FileName, Me.DataGridView1, "Nomenclator produse/servicii")
                ElseIf LCase(Strings.Right(SaveFileDialog1.FileName, 4)) = ".txt" Then
                    ExportaTXT(SaveFileDialog1.FileName, Me.DataGridView1, "Nomenclator produse/servicii")
                ElseIf LCase(Strings.Right(SaveFileDialog1.FileName, 4)) = ".xml" Then
                    ' The .xml choice uses this form's own spreadsheet writer instead of the
                    ' shared grid exporters.
                    ExportaProduseServicii(SaveFileDialog1.FileName)
                Else
                    MessageBox.Show("A apărut o eroare în timp ce încercam să export fişierul.", "Eroare la export", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
                End If

            Catch ex As Exception
                ' The message includes the inner exception, when there is one, ahead of the outer
                ' message.
                MessageBox.Show("A apărut o eroare în timp ce încercam să export fişierul." & vbCrLf & If(ex.InnerException Is Nothing, "", ex.InnerException.ToString) & vbCrLf & ex.Message, "Eroare la export", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
            End Try

        End If

    End Sub

    ''' <summary>
    ''' Writes an XML spreadsheet workbook in one stream with no line breaks. It writes the header,
    ''' styles and a title row, then one row per table record read by a direct SQL query, then the
    ''' footer. Fields 1 to 5 of each record become five string cells, and field 0 is not written.
    ''' </summary>
    Private Sub ExportaProduseServicii(ByVal sFileName As String)

        Dim objWriter As System.IO.StreamWriter
        ' False opens the file for overwriting, not appending.
        objWriter = My.Computer.FileSystem.OpenTextFileWriter(sFileName, False)

        objWriter.Write("<?xml version=""1.0""?>")
        objWriter.Write("<?mso-application progid=""Excel.Sheet""?>")
        objWriter.Write("<Workbook xmlns=""urn:schemas-microsoft-com:office:spreadsheet""")
        objWriter.Write(" xmlns:o=""urn:schemas-microsoft-com:office:office""")
        objWriter.Write(" xmlns:x=""urn:schemas-microsoft-com:office:excel""")
        objWriter.Write(" xmlns:ss=""urn:schemas-microsoft-com:office:spreadsheet""")
        objWriter.Write(" xmlns:html=""http://www.w3.org/TR/REC-html40"">")
        objWriter.Write(" <DocumentProperties xmlns=""urn:schemas-microsoft-com:office:office"">")
        objWriter.Write("  <Author>pelvoDor PRO</Author>")
        objWriter.Write("  <LastAuthor>pelvoDor PRO</LastAuthor>")
        ' The creation stamp is the current UTC time written as date, "T", time and "Z".
        objWriter.Write("  <Created>" & Format(Now().ToUniversalTime(), "yyyy-MM-dd") & "T" & Format(Now().ToUniversalTime(), "HH:mm:ss") & "Z" & "</Created>")
        objWriter.Write("  <Version>12.00</Version>")
        objWriter.Write(" </DocumentProperties>")
        objWriter.Write(" <ExcelWorkbook xmlns=""urn:schemas-microsoft-com:office:excel"">")
        objWriter.Write("  <WindowHeight>10005</WindowHeight>")
        objWriter.Write("  <WindowWidth>10005</WindowWidth>")
        objWriter.Write("  <WindowTopX>120</WindowTopX>")
        objWriter.Write("  <WindowTopY>135</WindowTopY>")
        objWriter.Write("  <ProtectStructure>False</ProtectStructure>")
        objWriter.Write("  <ProtectWindows>False</ProtectWindows>")
        objWriter.Write(" </ExcelWorkbook>")
        objWriter.Write(" <Styles>")
        objWriter.Write("  <Style ss:ID=""Default"" ss:Name=""Normal"">")
        objWriter.Write("   <Alignment ss:Vertical=""Bottom""/>")
        objWriter.Write("   <Borders/>")
        objWriter.Write("   <Font ss:FontName=""Arial""/>")
        objWriter.Write("   <Interior/>")
        objWriter.Write("   <NumberFormat/>")
        objWriter.Write("   <Protection/>")
        objWriter.Write("  </Style>")
        objWriter.Write("  <Style ss:ID=""s62"">")
        objWriter.Write("   <NumberFormat ss:Format=""@""/>")
        objWriter.Write("  </Style>")
        objWriter.Write(" </Styles>")
        objWriter.Write(" <Worksheet ss:Name=""Sheet1"">")
        objWriter.Write("  <Table>")
        ' Style s62 carries the "@" text number format, so the whole first column is kept as text.
        objWriter.Write("   <Column ss:StyleID=""s62""/>")

        objWriter.Write("<Row>")
        objWriter.Write("<Cell><Data ss:Type=""String"">Denumire</Data></Cell>")
        objWriter.Write("<Cell><Data ss:Type=""String"">Cod</Data></Cell>")
        objWriter.Write("<Cell><Data ss:Type=""String"">Unitate de măsură</Data></Cell>")
        objWriter.Write("<Cell><Data ss:Type=""String"">Preţ unitar</Data></Cell>")
        objWriter.Write("<Cell><Data ss:Type=""String"">Observaţii</Data></Cell>")
        objWriter.Write("</Row>")

        Dim strConn As String
        ' Uses its own connection from the application settings, separate from the table adapter,
        ' and reads the whole table regardless of any filter shown in the grid.
        strConn = My.Settings.pelvoDorConnectionString

        Dim objConn As SqlConnection
        Dim objCmd As New SqlCommand

        Me.Cursor = Cursors.WaitCursor
        objConn = New SqlConnection(strConn)

        Try

            objCmd = objConn.CreateCommand()

            objCmd.CommandText = "SELECT * FROM ProduseServicii"
            objConn.Open()

            Dim objDataReader As SqlDataReader = objCmd.ExecuteReader()

            ' Fields are read by ordinal from SELECT *, so the cells follow the table's column
            ' order.
            Do While objDataReader.Read()
                objWriter.Write("<Row>")
                ' A database null turns into an empty string through ToString, so both nulls and
                ' empty values are written as "-". Other values are escaped with
                ' SecurityElement.Escape so that characters such as & and < do not break the XML.
                If objDataReader(1).ToString = "" Then
                    objWriter.Write("<Cell><Data ss:Type=""String"">-</Data></Cell>")
                Else
                    objWriter.Write("<Cell><Data ss:Type=""String"">" & System.Security.SecurityElement.Escape(objDataReader(1).ToString) & "</Data></Cell>")
                End If

                If objDataReader(2).ToString = "" Then
                    objWriter.Write("<Cell><Data ss:Type=""String"">-</Data></Cell>")
                Else
                    objWriter.Write("<Cell><Data ss:Type=""String"">" & System.Security.SecurityElement.Escape(objDataReader(2).ToString) & "</Data></Cell>")
                End If

                If objDataReader(3).ToString = "" Then
                    objWriter.Write("<Cell><Data ss:Type=""String"">-</Data></Cell>")
                Else
                    objWriter.Write("<Cell><Data ss:Type=""String"">" & System.Security.SecurityElement.Escape(objDataReader(3).ToString) & "</Data></Cell>")
                End If

                If objDataReader(4).ToString = "" Then
                    objWriter.Write("<Cell><Data ss:Type=""String"">-</Data></Cell>")
                Else
                    objWriter.Write("<Cell><Data ss:Type=""String"">" & System.Security.SecurityElement.Escape(objDataReader(4).ToString) & "</Data></Cell>")
                End If

                If objDataReader(5).ToString = "" Then
                    objWriter.Write("<Cell><Data ss:Type=""String"">-</Data></Cell>")
                Else
                    objWriter.Write("<Cell><Data ss:Type=""String"">" & System.Security.SecurityElement.Escape(objDataReader(5).ToString) & "</Data></Cell>")
                End If

                objWriter.Write("</Row>")
            Loop
            objDataReader.Close()
            Me.Cursor = Cursors.Arrow

        Catch eSQL As Exception
            Me.Cursor = Cursors.Arrow
            MsgBox("Eroare: " & vbCrLf & "Sursă: " & eSQL.Source & vbCrLf & "Mesaj: " & eSQL.Message, MsgBoxStyle.Exclamation, "Eroare la conexiune!")
        Finally
            ' The connection and command are closed and disposed whether the read succeeded or
            ' failed.
            objConn.Close()
            objConn.Dispose()
            objCmd.Dispose()
        End Try

        objWriter.Write("  </Table>")
        objWriter.Write("<WorksheetOptions xmlns=""urn:schemas-microsoft-com:office:excel"">")
        objWriter.Write("   <Selected/>")
        objWriter.Write("   <ProtectObjects>False</ProtectObjects>")
        objWriter.Write("   <ProtectScenarios>False</ProtectScenarios>")
        objWriter.Write("  </WorksheetOptions>")
        objWriter.Write(" </Worksheet>")
        objWriter.Write("</Workbook>")

        objWriter.Close()

    End Sub

    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click

        ' Sending by e-mail is refused while the form is used for picking.
        If bSelectButt = True Then
            MsgBox("Această operaţie nu poate fi executată în modul 'Selectare din listă'!")
            Exit Sub
        End If

        ' The shared nRapNum is set before the e-mail form opens, so it is already in place when
        ' that form loads.
        nRapNum = 1
        frmEMail.ShowDialog()
        Exit Sub

    End Sub

    Private Sub ToolStripTextBox1_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ToolStripTextBox1.KeyPress
        ' Enter runs the search and then sends Tab, moving focus on to the next control; the other
        ' four filter boxes do the same.
        If e.KeyChar = Chr(13) Then
            Cauta()
            System.Windows.Forms.SendKeys.Send("{tab}")
        End If
    End Sub

    Private Sub ToolStripTextBox2_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ToolStripTextBox2.KeyPress
        If e.KeyChar = Chr(13) Then
            Cauta()
            System.Windows.Forms.SendKeys.Send("{tab}")
        End If
    End Sub

    Private Sub ToolStripTextBox3_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ToolStripTextBox3.KeyPress
        If e.KeyChar = Chr(13) Then
            Cauta()
            System.Windows.Forms.SendKeys.Send("{tab}")
        End If
    End Sub

    Private Sub ToolStripTextBox4_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ToolStripTextBox4.KeyPress
        If e.KeyChar = Chr(13) Then
            Cauta()
            System.Windows.Forms.SendKeys.Send("{tab}")
        End If
    End Sub

    Private Sub ToolStripTextBox5_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ToolStripTextBox5.KeyPress
        If e.KeyChar = Chr(13) Then
            Cauta()
            System.Windows.Forms.SendKeys.Send("{tab}")
        End If
    End Sub

    Private Sub ToolStripButton70_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton70.Click
        ' Runs the same search as pressing Enter in any filter box.
        Cauta()
    End Sub

    Private Sub ToolStripButton72_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton72.Click

        ' Clears every filter and reloads the unfiltered list, the same reset the toolbar toggle
        ' performs.
        ToolStripTextBox1.Text = ""
        ToolStripTextBox2.Text = ""
        ToolStripTextBox3.Text = ""
        ToolStripTextBox4.Text = ""
        ToolStripTextBox5.Text = ""

        Me.DsProduseServicii.Clear()
        DataGridView1.DataSource = Me.ProduseServiciiBindingSource

        '=====================================================================
        'Apelam SP-ul care ne va popula DataGridView-ul 
        Me.ProduseServiciiTableAdapter.Fill(Me.DsProduseServicii.ProduseServicii)
        '=====================================================================

    End Sub

    Private Sub ToolStripButton9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton9.Click
        ' Opens the import dialog modally.
        frmPSImp.ShowDialog()
    End Sub
End Class
