Imports System.IO
Imports System.Data.SqlClient

''' <summary>
''' Contact list form, for viewing and editing the contacts.
''' </summary>
Public Class frmContacte

    ''' <summary>
    ''' Runs on every close, including the deferred close after a failed load, and clears the shared
    ''' General flag bEmailRap, which the e-mail button sets to True before opening frmEMail.
    ''' </summary>
    Private Sub frmContacte_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        bEmailRap = False
        Me.Dispose()

    End Sub

    ''' <summary>
    ''' Ctrl+A opens the add dialog only while the add button is enabled, so the keyboard shortcut
    ''' obeys the same rights check as the toolbar.
    ''' </summary>
    Private Sub frmContacte_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown

        ' ModifierKeys is read from the current keyboard state rather than from e, and And tests
        ' the Control bit only, so Ctrl combined with Shift or Alt also passes.
        If Control.ModifierKeys And Keys.Control Then

            If e.KeyCode = Keys.A AndAlso ToolStripButton6.Enabled Then

                ToolStripButton6_Click(sender, e)

            End If

        End If

    End Sub

    Private Sub frmContacte_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Mono sizes a toolbar text box by its text: the empty filter boxes keep their designer width as a minimum size.
        For Each t As ToolStripTextBox In ToolStrip2.Items.OfType(Of ToolStripTextBox)() : t.TextBox.MinimumSize = New Size(40, 0) : Next
        ' Mono draws toolbars in DejaVu Sans 11, wider than the form's font: in that font the E-mail and Adresa filters of this
        ' bar end up in its overflow menu, which under Mono shows no text boxes.
        ToolStrip2.Font = Me.Font

        Try

            ' Loads every contact into the typed dataset that the grid shows through
            ' ContacteBindingSource; the add, edit, delete and refresh handlers reload it the same
            ' way after each change.
            Me.ContacteTableAdapter.Fill(Me.DsContacte.Contacte)

        Catch ex As Exception
            MsgBox("Eroare: " & ex.Message & vbCrLf & "Verificaţi setările serverului din opţiunile aplicaţiei!", MsgBoxStyle.Exclamation, "pelvoDor PRO")
            ' Close is posted with BeginInvoke instead of being called directly, so the form
            ' closes only after Load has returned; the rights setup below still runs first.
            Me.BeginInvoke(New MethodInvoker(AddressOf Me.Close))

        End Try

        ' Only users of type "Utilizator normal" get per-action rights; for any other type, every
        ' toolbar button keeps the enabled state it was designed with.
        If General.sTipUtilizator = "Utilizator normal" Then

            ' Each button is enabled from the Contacte right named in the last argument, and the
            ' handlers, Ctrl+A, double-click and the Delete key all check these enabled states
            ' before acting.
            ToolStripButton9.Enabled = GetUserRightValue("DrepturiNomenclator", General.nUserID, "Contacte", "Importa")
            ToolStripButton2.Enabled = GetUserRightValue("DrepturiNomenclator", General.nUserID, "Contacte", "Exporta")
            ToolStripButton6.Enabled = GetUserRightValue("DrepturiNomenclator", General.nUserID, "Contacte", "Adauga")
            ToolStripButton7.Enabled = GetUserRightValue("DrepturiNomenclator", General.nUserID, "Contacte", "Modifica")
            ToolStripButton8.Enabled = GetUserRightValue("DrepturiNomenclator", General.nUserID, "Contacte", "Sterge")
            ToolStripButton1.Enabled = GetUserRightValue("DrepturiNomenclator", General.nUserID, "Contacte", "Expediaza")
            ToolStripButton11.Enabled = GetUserRightValue("DrepturiNomenclator", General.nUserID, "Contacte", "Tipareste")

        End If

    End Sub

    ''' <summary>
    ''' A blank row is appended to the bound table and the dialog opens on that row's ContactID;
    ''' afterwards the list is reloaded from the database, whether the dialog was confirmed or not.
    ''' </summary>
    Private Sub ToolStripButton6_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButton6.Click

        ContacteBindingSource.AllowNew = True
        ' Any edit still pending on the current row is dropped before AddNew, so it is not
        ' committed along with the new blank row.
        ContacteBindingSource.CancelEdit()
        ContacteBindingSource.AddNew()

        ' After AddNew the binding source is positioned on the new row, so Current yields the
        ' blank ContacteRow whose ContactID is handed to the dialog.
        Dim v As dsContacte.ContacteRow = CType(CType(ContacteBindingSource.Current, DataRowView).Row, dsContacte.ContacteRow)

        Dim NewForm As New frmContacteAdd

        NewForm.FormType = 0

        NewForm.Show(v.ContactID)
        ' Show(id) lets the dialog load its data and the dialog is then hidden, because ShowDialog
        ' throws on a form that is already visible; it is reopened modally with its data in place.
        NewForm.Visible = False

        ' The index of the new row is saved so that after the reload the cursor returns to the
        ' same index, which is not necessarily the same contact.
        Dim i As Integer = ContacteBindingSource.Position

        If NewForm.ShowDialog() = Windows.Forms.DialogResult.OK Then

            Me.ContacteTableAdapter.Fill(Me.DsContacte.Contacte)

            ContacteBindingSource.Position = i

            NewForm.Dispose()
        Else

            ' On cancel, CancelEdit removes the uncommitted blank row before the reload, so it
            ' never reaches the grid as an empty contact.
            ContacteBindingSource.CancelEdit()
            Me.ContacteTableAdapter.Fill(Me.DsContacte.Contacte)

            ContacteBindingSource.Position = i

        End If

    End Sub

    ''' <summary>
    ''' Edit follows the add flow with FormType 1 on the current row's ContactID, and restores the
    ''' same index after the reload.
    ''' </summary>
    Private Sub ToolStripButton7_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButton7.Click

        ' With no rows, Current is Nothing and the cast below would fail, so an empty grid stops
        ' here; the delete and print handlers guard the same way.
        If DataGridView1.Rows.Count = 0 Then
            MsgBox("Lista este goală!", MsgBoxStyle.Exclamation, "Atenţie!") : Exit Sub
        End If

        Dim v As dsContacte.ContacteRow = CType(CType(ContacteBindingSource.Current, DataRowView).Row, dsContacte.ContacteRow)

        Dim NewForm As New frmContacteAdd

        NewForm.FormType = 1

        NewForm.Show(v.ContactID)
        NewForm.Visible = False

        Dim i As Integer = ContacteBindingSource.Position

        If NewForm.ShowDialog() = Windows.Forms.DialogResult.OK Then

            Me.ContacteTableAdapter.Fill(Me.DsContacte.Contacte)

            ContacteBindingSource.Position = i

            NewForm.Dispose()
        Else

            ContacteBindingSource.CancelEdit()
            Me.ContacteTableAdapter.Fill(Me.DsContacte.Contacte)

            ContacteBindingSource.Position = i

        End If

    End Sub

    ''' <summary>
    ''' After a Yes answer, the current contact is deleted directly through the table adapter and
    ''' the list is reloaded from the database.
    ''' </summary>
    Private Sub ToolStripButton8_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButton8.Click

        If DataGridView1.Rows.Count = 0 Then
            MsgBox("Lista este goală!", MsgBoxStyle.Exclamation, "Atenţie!") : Exit Sub
        End If

        If MsgBox("Doriţi să ştergeţi contactul '" & Trim(DataGridView1.SelectedCells(1).Value.ToString) & "'?", MsgBoxStyle.YesNo, "Şterge") = vbYes Then

            Dim v As dsContacte.ContacteRow = CType(CType(ContacteBindingSource.Current, DataRowView).Row, dsContacte.ContacteRow)

            ' Validate commits any pending control edit before the row's values are read for the
            ' delete call.
            Validate()
            Dim i As Integer = ContacteBindingSource.Position
            ' Delete receives ContactID together with every other column value of the row as it
            ' was loaded by the last Fill.
            ContacteTableAdapter.Delete(v.ContactID, v.NumePrenume, v.Functia, v.Firma, v.Telefon_Firma, v.Telefon_Acasa, v.Telefon_Mobil, v.Fax, v.Email, v.ModificatDe, v.DataOraModificare)
            Me.ContacteTableAdapter.Fill(Me.DsContacte.Contacte)
            ' The old index is restored after the reload; if the order is unchanged, it now holds
            ' the contact that followed the deleted one.
            ContacteBindingSource.Position = i
            ContacteBindingSource.EndEdit()

        End If

    End Sub

    Private Sub Button23_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button23.Click

        Me.Close()

    End Sub

    ''' <summary>
    ''' Shows or hides the filter bar ToolStrip2 and moves the grid to fill the space, with top and
    ''' height margin both shifting by 25 pixels: a 500-pixel form gives a grid 392 high at top 42
    ''' with the bar hidden, and 367 high at top 67 with it shown.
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

        ' Either way the filters are cleared and the full list is reloaded, so hiding the bar
        ' never leaves a hidden filter applied.
        ToolStripTextBox1.Text = ""
        ToolStripTextBox2.Text = ""
        ToolStripTextBox3.Text = ""
        ToolStripTextBox4.Text = ""
        ToolStripTextBox5.Text = ""
        ToolStripTextBox6.Text = ""
        ToolStripTextBox7.Text = ""
        ToolStripTextBox8.Text = ""
        ToolStripTextBox9.Text = ""
        ToolStripTextBox10.Text = ""

        ' Clearing the dataset and rebinding the grid before Fill replaces whatever a search left
        ' in the grid with the unfiltered table.
        DsContacte.Clear()
        DataGridView1.DataSource = ContacteBindingSource
        Me.ContacteTableAdapter.Fill(Me.DsContacte.Contacte)

    End Sub

    Private Sub ToolStripButton11_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButton11.Click

        If DataGridView1.Rows.Count = 0 Then
            MsgBox("Lista este goală!", MsgBoxStyle.Exclamation, "Atenţie!") : Exit Sub
        End If

        ' Printing opens the default instance of frmContacteTip modally.
        frmContacteTip.ShowDialog()

    End Sub

    Private Sub ToolStripButton3_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButton3.Click

        Help.ShowHelp(Me, "ixmeLia.chm", HelpNavigator.Topic, "Contacte.htm")

    End Sub

    Private Sub DataGridView1_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellDoubleClick
        ' Double-clicking any cell edits the current contact, subject to the edit button's enabled
        ' state.
        If ToolStripButton7.Enabled Then ToolStripButton7_Click(sender, e)
    End Sub

    Private Sub DataGridView1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DataGridView1.KeyDown

        Select Case e.KeyCode

            Case Keys.Delete

                ' The Delete key in the grid runs the same confirmation and delete as the toolbar
                ' button, only when that button is enabled.
                If ToolStripButton8.Enabled Then ToolStripButton8_Click(sender, e)

        End Select

    End Sub

    ''' <summary>
    ''' A failed refresh closes the form, the same as a failed first load.
    ''' </summary>
    Private Sub ToolStripButton4_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButton4.Click

        Try
            Me.ContacteTableAdapter.Fill(Me.DsContacte.Contacte)
        Catch ex As Exception
            MsgBox("Eroare: " & ex.Message & vbCrLf & "Verificaţi setările serverului din opţiunile aplicaţiei!", MsgBoxStyle.Exclamation, "pelvoDor PRO")
            Me.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Passes the ten filter box texts, in box order, to the adapter's Cauta query, which fills the
    ''' same table the grid shows. A failure only shows the message and keeps the form open, unlike
    ''' a failed load or refresh.
    ''' </summary>
    Private Sub Cauta()

        Try
                Me.ContacteTableAdapter.Cauta(Me.DsContacte.Contacte, ToolStripTextBox1.Text, ToolStripTextBox2.Text, ToolStripTextBox3.Text, ToolStripTextBox4.Text, ToolStripTextBox5.Text, ToolStripTextBox6.Text, ToolStripTextBox7.Text, ToolStripTextBox8.Text, ToolStripTextBox9.Text, ToolStripTextBox10.Text)
        Catch ex As Exception
            MessageBox.Show(ex.Message, "pelvoDor PRO", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try

    End Sub

    ''' <summary>
    ''' The chosen extension picks the format. HTML and TXT are produced by ExportaHTML and
    ''' ExportaTXT from DataGridView1, while XML is built by ExportaContacte from a fresh query of
    ''' the whole Contacte table, so the XML export does not follow the grid's search.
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

                ' The test compares the lowercased last five or four characters, so "Lista.HTML"
                ' gives ".html"; an extension matching none of the three falls to the error
                ' message.
                If LCase(Microsoft.VisualBasic.Right(SaveFileDialog1.FileName, 5)) = ".html" Then
                    ExportaHTML(SaveFileDialog1.FileName, DataGridView1, "Nomenclator contacte")

                ElseIf LCase(Microsoft.VisualBasic.Right(SaveFileDialog1.FileName, 4)) = ".txt" Then
                    ExportaTXT(SaveFileDialog1.FileName, DataGridView1, "Nomenclator contacte")

                ElseIf LCase(Microsoft.VisualBasic.Right(SaveFileDialog1.FileName, 4)) = ".xml" Then
                    ExportaContacte(SaveFileDialog1.FileName)
                Else
                    MessageBox.Show("A apărut o eroare în timp ce încercam să export fişierul.", "Eroare la export", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
                End If

            Catch sEx As Exception

                Dim sInner As String = ""
                ' When there is an inner exception, its full text is shown between the fixed
                ' message and the outer exception's message.
                If sEx.InnerException IsNot Nothing Then sInner = sEx.InnerException.ToString
                MessageBox.Show("A apărut o eroare în timp ce încercam să export fişierul." & vbCrLf & sInner & vbCrLf & sEx.Message, "Eroare la export", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)

            End Try

        End If

    End Sub

    ''' <summary>
    ''' Writes the contacts as an XML spreadsheet (SpreadsheetML) with no line breaks: a fixed
    ''' workbook header and styles, a row of ten column titles, one row per database record, then
    ''' the closing worksheet options.
    ''' </summary>
    Private Sub ExportaContacte(ByVal sFileName As String)

        Dim objWrit As StreamWriter
        ' False overwrites an existing file instead of appending to it.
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
        ' Created is the current UTC time, written as date, a T, the time and a closing Z.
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
        ' The text number format "@" of style s62 is applied by the Column element below to the
        ' first column only, so the names stay as text.
        objWrit.Write("   <NumberFormat ss:Format=""@""/>")
        objWrit.Write("  </Style>")
        objWrit.Write(" </Styles>")
        objWrit.Write(" <Worksheet ss:Name=""Sheet1"">")
        objWrit.Write("  <Table>")
        objWrit.Write("   <Column ss:StyleID=""s62""/>")
        objWrit.Write("<Row>")
        objWrit.Write("<Cell><Data ss:Type=""String"">Numele si prenumele</Data></Cell>")
        objWrit.Write("<Cell><Data ss:Type=""String"">Functia</Data></Cell>")
        objWrit.Write("<Cell><Data ss:Type=""String"">Firma</Data></Cell>")
        objWrit.Write("<Cell><Data ss:Type=""String"">Telefon firma</Data></Cell>")
        objWrit.Write("<Cell><Data ss:Type=""String"">Telefon acasa</Data></Cell>")
        objWrit.Write("<Cell><Data ss:Type=""String"">Telefon mobil</Data></Cell>")
        objWrit.Write("<Cell><Data ss:Type=""String"">Fax</Data></Cell>")
        objWrit.Write("<Cell><Data ss:Type=""String"">E-mail</Data></Cell>")
        objWrit.Write("<Cell><Data ss:Type=""String"">Adresa</Data></Cell>")
        objWrit.Write("<Cell><Data ss:Type=""String"">Observatii</Data></Cell>")
        objWrit.Write("</Row>")

        ' Records come from the database on a new connection built from the application's
        ' connection string setting, not from the loaded dataset.
        Dim stConn As String = My.Settings.pelvoDorConnectionString
        Dim cn As SqlConnection
        Dim cmd As New SqlClient.SqlCommand
        Dim sqlRD As SqlClient.SqlDataReader

        Me.Cursor = Cursors.WaitCursor

        cn = New SqlConnection(stConn)

        Try

            cmd = cn.CreateCommand
            cmd.CommandText = "SELECT * FROM Contacte"
            cn.Open()

            sqlRD = cmd.ExecuteReader

            Do While sqlRD.Read()

                objWrit.Write("<Row>")
                ' Columns are read by ordinal, 1 to 9 and then 11, matching the ten header titles
                ' in order; the export therefore depends on the column order of SELECT * on
                ' Contacte, and ordinals 0 and 10 are never written.
                For Each nColoana As Integer In {1, 2, 3, 4, 5, 6, 7, 8, 9, 11}
                    ' Empty strings and NULLs, whose ToString is empty, are written as "-", so no
                    ' data cell is left blank.
                    If sqlRD.Item(nColoana).ToString = "" Then
                        objWrit.Write("<Cell><Data ss:Type=""String"">" & "-" & "</Data></Cell>")
                    Else
                        ' SecurityElement.Escape replaces <, >, &, " and ' with XML entities, so
                        ' contact text cannot break the markup.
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

        ' Sets the shared General values bEmailRap and nRapNum that frmEMail is opened with; this
        ' form's FormClosing later clears bEmailRap.
        General.bEmailRap = True
        General.nRapNum = 57
        frmEMail.ShowDialog()

    End Sub

    Private Sub ToolStripTextBox1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ToolStripTextBox1.KeyPress

        ' Enter in a filter box runs the search and then sends Tab to move focus to the next
        ' control; all ten filter boxes handle Enter in the same way.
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

    Private Sub ToolStripTextBox7_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ToolStripTextBox7.KeyPress

        If e.KeyChar = ChrW(13) Then
            Call Cauta()
            SendKeys.Send("{tab}")
        End If

    End Sub

    Private Sub ToolStripTextBox8_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ToolStripTextBox8.KeyPress

        If e.KeyChar = ChrW(13) Then
            Call Cauta()
            SendKeys.Send("{tab}")
        End If

    End Sub

    Private Sub ToolStripTextBox9_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ToolStripTextBox9.KeyPress

        If e.KeyChar = ChrW(13) Then
            Call Cauta()
            SendKeys.Send("{tab}")
        End If

    End Sub

    Private Sub ToolStripTextBox10_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ToolStripTextBox10.KeyPress

        ' The tenth box supplies the last argument of the Cauta query.
        If e.KeyChar = ChrW(13) Then
            Call Cauta()
            SendKeys.Send("{tab}")
        End If

    End Sub

    ''' <summary>
    ''' Clears all filters and reloads the full list, the same reset the filter-bar toggle performs,
    ''' but leaves the bar visible.
    ''' </summary>
    Private Sub ToolStripButton72_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButton72.Click

        ToolStripTextBox1.Text = ""
        ToolStripTextBox2.Text = ""
        ToolStripTextBox3.Text = ""
        ToolStripTextBox4.Text = ""
        ToolStripTextBox5.Text = ""
        ToolStripTextBox6.Text = ""
        ToolStripTextBox7.Text = ""
        ToolStripTextBox8.Text = ""
        ToolStripTextBox9.Text = ""
        ToolStripTextBox10.Text = ""

        DsContacte.Clear()
        DataGridView1.DataSource = ContacteBindingSource
        Me.ContacteTableAdapter.Fill(Me.DsContacte.Contacte)

    End Sub

    Private Sub ToolStripButton70_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButton70.Click

        ' Runs the search with the current filter texts, the same as pressing Enter in a box but
        ' without moving focus.
        Call Cauta()

    End Sub

    Private Sub ToolStripButton9_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButton9.Click

        ' Import opens the default instance of frmContacteImp modally; this form does no reload of
        ' its own after the dialog closes.
        frmContacteImp.ShowDialog()

    End Sub

End Class
