''' <summary>
''' Lists the Utilizatori table in a grid bound through UtilizatoriBindingSource, and lets the user
''' add, edit, delete, filter, reload and export the rows. Adding and editing go through
''' frmUtilizatoriAdd, opened with FormType 0 for a new row and FormType 1 for the current row.
''' After an add confirmed with OK, the flat string lists arr, arr2 and arr1 become rows of
''' Drepturi, DrepturiNomenclator and AlteDrepturi for the ID that GetLastAddedID returns. Each add,
''' edit or confirmed delete ends with a fresh Fill of the table and a restore of the saved grid
''' position, while filtering runs the adapter's Cauta query with the boxes of ToolStrip2.
''' </summary>
Public Class frmUtilizatori
    Private Sub frmUtilizatori_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Disposing on each close releases the form and its components, so a closed instance
        ' cannot be shown again and the next opening needs a new one.
        Me.Dispose()
    End Sub

    Private Sub frmUtilizatori_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' The And with Keys.Shift tests only the Shift bit, so Ctrl+Shift+A or Alt+Shift+A also
        ' pass; A is the only key handled.
        If (Control.ModifierKeys And Keys.Shift) > 0 Then
            Select Case e.KeyCode
                Case Keys.A 'Adauga
                    ' Not without the add right (a disabled Add button) nor while a capital A is typed in the filter bar.
                    If Not ToolStripButton6.Enabled OrElse Me.ToolStrip2.ContainsFocus Then Exit Sub
                    ' These steps are the same as in ToolStripButton6_Click, which carries the
                    ' explanations; the two copies must be changed together.
                    Me.UtilizatoriBindingSource.AllowNew = True
                    Me.UtilizatoriBindingSource.CancelEdit()
                    Me.UtilizatoriBindingSource.AddNew()
                    Dim pozitie As dsUtilizatori.UtilizatoriRow = CType(Me.UtilizatoriBindingSource.Current, System.Data.DataRowView).Row
                    Dim dlgUtilizatoriAdd As New frmUtilizatoriAdd
                    dlgUtilizatoriAdd.FormType = 0
                    ' The dialog is shown only by ShowDialog: Mono's ShowDialog disables every form
                    ' already shown, a hidden one included, and the dialog would stay disabled.
                    dlgUtilizatoriAdd.DataID = pozitie.UtilizatorID
                    Dim nInd As Integer = Me.UtilizatoriBindingSource.Position
                    Dim nUtilizatorID As Integer
                    Dim iTmp As Integer = 0
                    If dlgUtilizatoriAdd.ShowDialog = Windows.Forms.DialogResult.OK Then
                        Me.UtilizatoriTableAdapter.Fill(Me.DsUtilizatori.Utilizatori)
                        Me.UtilizatoriBindingSource.Position = nInd
                        'Introducere drepturi
                        nUtilizatorID = GetLastAddedID("Utilizatori")
                        ' nUtilizatorID comes from GetLastAddedID after the dialog returned OK, so
                        ' every rights row written below is tied to that ID and not to
                        ' pozitie.UtilizatorID.
                        Dim valori() As String = CType(arr.ToArray(GetType(String)), String())
                        iTmp = 0
                        For iTmp = 0 To valori.Length - 1 Step 8
                            InsertDrepturi(nUtilizatorID, valori(iTmp), CBool(valori(iTmp + 1)), CBool(valori(iTmp + 2)), CBool(valori(iTmp + 3)), CBool(valori(iTmp + 4)), CBool(valori(iTmp + 5)), CBool(valori(iTmp + 6)), CBool(valori(iTmp + 7)))
                        Next
                        'Introducere drepturi Nomenclator
                        Dim valMeniuNom() As String = CType(arr2.ToArray(GetType(String)), String())
                        iTmp = 0
                        For iTmp = 0 To valMeniuNom.Length - 1 Step 8
                            InsertDrepturiNomenclator(nUtilizatorID, valMeniuNom(iTmp), CBool(valMeniuNom(iTmp + 1)), CBool(valMeniuNom(iTmp + 2)), CBool(valMeniuNom(iTmp + 3)), CBool(valMeniuNom(iTmp + 4)), CBool(valMeniuNom(iTmp + 5)), CBool(valMeniuNom(iTmp + 6)), CBool(valMeniuNom(iTmp + 7)))
                        Next
                        'Introducere alte drepturi
                        Dim valori1() As String = CType(arr1.ToArray(GetType(String)), String())
                        iTmp = 0
                        For iTmp = 0 To valori1.Length - 1 Step 2
                            InsertAlteDrepturi(nUtilizatorID, valori1(iTmp), CBool(valori1(iTmp + 1)))
                        Next
                        dlgUtilizatoriAdd.Dispose()
                    Else
                        ' On Cancel, CancelEdit removes the new row still pending before the table
                        ' is reloaded.
                        Me.UtilizatoriBindingSource.CancelEdit()
                        Me.UtilizatoriTableAdapter.Fill(Me.DsUtilizatori.Utilizatori)
                        Me.UtilizatoriBindingSource.Position = nInd
                    End If
            End Select
        End If
    End Sub

    Private Sub frmUtilizatori_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Mono sizes a toolbar text box by its text: the empty filter boxes keep their designer width as a minimum size.
        For Each t As ToolStripTextBox In ToolStrip2.Items.OfType(Of ToolStripTextBox)() : t.TextBox.MinimumSize = New Size(62, 0) : Next
        Try
            Me.UtilizatoriTableAdapter.Fill(Me.DsUtilizatori.Utilizatori)

        Catch ex As Exception
            MsgBox("Eroare: " & ex.Message + vbNewLine + "A apărut o eroare în timpul conectării la server!", MsgBoxStyle.Exclamation, "pelvoDor PRO")
            ' Close is queued with BeginInvoke so it runs after Load has returned, instead of
            ' closing the form from inside its own Load event.
            Me.BeginInvoke(New MethodInvoker(AddressOf Me.Close))
        End Try
    End Sub
    Private Sub ToolStripButton6_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButton6.Click
        ' AddNew throws on a BindingSource whose AllowNew is False, hence the flag first;
        ' CancelEdit drops any pending edit so it is not committed when the new row is added.
        Me.UtilizatoriBindingSource.AllowNew = True
        Me.UtilizatoriBindingSource.CancelEdit()
        Me.UtilizatoriBindingSource.AddNew()
        ' AddNew makes the new row Current, so the UtilizatorID the dataset gave it is what the
        ' dialog receives as DataID, with FormType 0 marking an add.
        Dim pozitie As dsUtilizatori.UtilizatoriRow = CType(Me.UtilizatoriBindingSource.Current, System.Data.DataRowView).Row
        Dim dlgUtilizatoriAdd As New frmUtilizatoriAdd
        dlgUtilizatoriAdd.FormType = 0
        dlgUtilizatoriAdd.DataID = pozitie.UtilizatorID
        ' The index is kept so the grid returns to the same place after the refill; a value past
        ' the end is clamped by the BindingSource to the last row.
        Dim nInd As Integer = Me.UtilizatoriBindingSource.Position
        Dim nUtilizatorID As Integer
        Dim iTmp As Integer = 0
        If dlgUtilizatoriAdd.ShowDialog = Windows.Forms.DialogResult.OK Then
            ' Fill reloads the table from the database and discards the uncommitted new row; the
            ' rights rows below are written only on this OK branch.
            Me.UtilizatoriTableAdapter.Fill(Me.DsUtilizatori.Utilizatori)
            Me.UtilizatoriBindingSource.Position = nInd
            'Introducere drepturi
            nUtilizatorID = GetLastAddedID("Utilizatori")
            ' arr is read as groups of eight strings: a menu name, then the Adauga, Modifica,
            ' Sterge, Anuleaza, Tipareste, Exporta and Expediaza flags in that order. With sixteen
            ' strings iTmp takes 0 and 8, giving two Drepturi rows from indices 0 to 7 and 8 to
            ' 15. The loop reads up to iTmp + 7, so the length must be a multiple of eight, and
            ' each flag must be a string CBool accepts, such as True, False or a number.
            Dim valori() As String = CType(arr.ToArray(GetType(String)), String())
            iTmp = 0
            For iTmp = 0 To valori.Length - 1 Step 8
                InsertDrepturi(nUtilizatorID, valori(iTmp), CBool(valori(iTmp + 1)), CBool(valori(iTmp + 2)), CBool(valori(iTmp + 3)), CBool(valori(iTmp + 4)), CBool(valori(iTmp + 5)), CBool(valori(iTmp + 6)), CBool(valori(iTmp + 7)))
            Next
            'Introducere drepturi Nomenclator
            Dim valMeniuNom() As String = CType(arr2.ToArray(GetType(String)), String())
            ' arr2 also comes in groups of eight, but InsertDrepturiNomenclator takes its flags as
            ' Importa, Exporta, Adauga, Modifica, Sterge, Expediaza, Tipareste, so the strings
            ' must follow that order and not the Drepturi order above.
            iTmp = 0
            For iTmp = 0 To valMeniuNom.Length - 1 Step 8
                InsertDrepturiNomenclator(nUtilizatorID, valMeniuNom(iTmp), CBool(valMeniuNom(iTmp + 1)), CBool(valMeniuNom(iTmp + 2)), CBool(valMeniuNom(iTmp + 3)), CBool(valMeniuNom(iTmp + 4)), CBool(valMeniuNom(iTmp + 5)), CBool(valMeniuNom(iTmp + 6)), CBool(valMeniuNom(iTmp + 7)))
            Next
            'Introducere alte drepturi
            Dim valori1() As String = CType(arr1.ToArray(GetType(String)), String())
            ' arr1 holds pairs of a menu name and one flag string, one AlteDrepturi row per pair;
            ' four strings give two rows, with iTmp at 0 and 2.
            iTmp = 0
            For iTmp = 0 To valori1.Length - 1 Step 2
                InsertAlteDrepturi(nUtilizatorID, valori1(iTmp), CBool(valori1(iTmp + 1)))
            Next
            dlgUtilizatoriAdd.Dispose()
        Else
            ' CancelEdit removes the new row still pending in the BindingSource, and the refill
            ' plus the restored index leave the grid as it was before the add.
            Me.UtilizatoriBindingSource.CancelEdit()
            Me.UtilizatoriTableAdapter.Fill(Me.DsUtilizatori.Utilizatori)
            Me.UtilizatoriBindingSource.Position = nInd
        End If
    End Sub
    ''' <summary>
    ''' Inserts one Drepturi row on its own connection, opened and closed in each call, so a loop
    ''' over N groups opens N connections. Any failure is shown in a message box and swallowed, so
    ''' the caller's loop goes on with the next group and rows already inserted stay in place.
    ''' </summary>
    Private Sub InsertDrepturi(ByVal nUtilizatorID As Integer, ByVal sMeniu As String, ByVal bAdauga As Boolean, ByVal bModifica As Boolean, ByVal bSterge As Boolean, ByVal bAnuleaza As Boolean, ByVal bTipareste As Boolean, ByVal bExporta As Boolean, ByVal bExpediaza As Boolean)
        Dim cn As String = My.Settings.pelvoDorConnectionString
        Dim connection As System.Data.SqlClient.SqlConnection
        Dim insertCmd As System.Data.SqlClient.SqlCommand
        Dim strInsert As String
        insertCmd = New System.Data.SqlClient.SqlCommand
        ' The wait cursor is set back to Arrow on both the success path and the error path.
        Cursor = Cursors.WaitCursor
        connection = New System.Data.SqlClient.SqlConnection(cn)
        Try
            connection.Open()
            insertCmd.Connection = connection
            strInsert = "INSERT INTO Drepturi (UtilizatorID, Meniu, Adauga, Modifica, Sterge, Anuleaza, Tipareste, Exporta, Expediaza) VALUES (@UtilizatorID, @Meniu, @Adauga, @Modifica, @Sterge, @Anuleaza, @Tipareste, @Exporta, @Expediaza)"
            insertCmd.CommandText = strInsert
            insertCmd.Parameters.Add("@UtilizatorID", SqlDbType.Int, 4, "UtilizatorID")
            insertCmd.Parameters("@UtilizatorID").Value = nUtilizatorID

            ' With Size 50, a menu name longer than fifty characters is cut to fifty when it is
            ' sent.
            insertCmd.Parameters.Add("@Meniu", SqlDbType.NVarChar, 50, "Meniu")
            insertCmd.Parameters("@Meniu").Value = sMeniu

            insertCmd.Parameters.Add("@Adauga", SqlDbType.Bit, 1, "Adauga")
            insertCmd.Parameters("@Adauga").Value = bAdauga

            insertCmd.Parameters.Add("@Modifica", SqlDbType.Bit, 1, "Modifica")
            insertCmd.Parameters("@Modifica").Value = bModifica

            insertCmd.Parameters.Add("@Sterge", SqlDbType.Bit, 1, "Sterge")
            insertCmd.Parameters("@Sterge").Value = bSterge

            insertCmd.Parameters.Add("@Anuleaza", SqlDbType.Bit, 1, "Anuleaza")
            insertCmd.Parameters("@Anuleaza").Value = bAnuleaza

            insertCmd.Parameters.Add("@Tipareste", SqlDbType.Bit, 1, "Tipareste")
            insertCmd.Parameters("@Tipareste").Value = bTipareste

            insertCmd.Parameters.Add("@Exporta", SqlDbType.Bit, 1, "Exporta")
            insertCmd.Parameters("@Exporta").Value = bExporta

            insertCmd.Parameters.Add("@Expediaza", SqlDbType.Bit, 1, "Expediaza")
            insertCmd.Parameters("@Expediaza").Value = bExpediaza

            insertCmd.ExecuteNonQuery()
            connection.Close()
            Cursor = Cursors.Arrow
        Catch ex As Exception
            Cursor = Cursors.Arrow
            MsgBox("Eroare (InsertDrepturi): " & vbNewLine & "Sursă: " & ex.Source + vbNewLine + "Mesaj: " & ex.Message, MsgBoxStyle.Exclamation, "Eroare la conexiune!")
        Finally
            insertCmd.Dispose()
            ' Close also runs here after the success path has closed the connection; closing an
            ' already closed SqlConnection raises no error.
            connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Same pattern as InsertDrepturi for DrepturiNomenclator, but its flag parameters are Importa,
    ''' Exporta, Adauga, Modifica, Sterge, Expediaza, Tipareste, and callers must pass them in that
    ''' order.
    ''' </summary>
    Private Sub InsertDrepturiNomenclator(ByVal nUtilizatorID As Integer, ByVal sMeniu As String, ByVal bImporta As Boolean, ByVal bExporta As Boolean, ByVal bAdauga As Boolean, ByVal bModifica As Boolean, ByVal bSterge As Boolean, ByVal bExpediaza As Boolean, ByVal bTipareste As Boolean)
        Dim cn As String = My.Settings.pelvoDorConnectionString
        Dim connection As System.Data.SqlClient.SqlConnection
        Dim insertCmd As System.Data.SqlClient.SqlCommand
        Dim strInsert As String
        insertCmd = New System.Data.SqlClient.SqlCommand
        Cursor = Cursors.WaitCursor
        connection = New System.Data.SqlClient.SqlConnection(cn)
        Try
            connection.Open()
            insertCmd.Connection = connection
            strInsert = "INSERT INTO DrepturiNomenclator (UtilizatorID, Meniu, Importa, Exporta, Adauga, Modifica, Sterge, Expediaza, Tipareste) VALUES (@UtilizatorID, @Meniu, @Importa, @Exporta, @Adauga, @Modifica, @Sterge, @Expediaza, @Tipareste)"
            insertCmd.CommandText = strInsert
            insertCmd.Parameters.Add("@UtilizatorID", SqlDbType.Int, 4, "UtilizatorID")
            insertCmd.Parameters("@UtilizatorID").Value = nUtilizatorID

            insertCmd.Parameters.Add("@Meniu", SqlDbType.NVarChar, 50, "Meniu")
            insertCmd.Parameters("@Meniu").Value = sMeniu

            insertCmd.Parameters.Add("@Importa", SqlDbType.Bit, 1, "Importa")
            insertCmd.Parameters("@Importa").Value = bImporta

            insertCmd.Parameters.Add("@Exporta", SqlDbType.Bit, 1, "Exporta")
            insertCmd.Parameters("@Exporta").Value = bExporta

            insertCmd.Parameters.Add("@Adauga", SqlDbType.Bit, 1, "Adauga")
            insertCmd.Parameters("@Adauga").Value = bAdauga

            insertCmd.Parameters.Add("@Modifica", SqlDbType.Bit, 1, "Modifica")
            insertCmd.Parameters("@Modifica").Value = bModifica

            insertCmd.Parameters.Add("@Sterge", SqlDbType.Bit, 1, "Sterge")
            insertCmd.Parameters("@Sterge").Value = bSterge

            insertCmd.Parameters.Add("@Expediaza", SqlDbType.Bit, 1, "Expediaza")
            insertCmd.Parameters("@Expediaza").Value = bExpediaza

            insertCmd.Parameters.Add("@Tipareste", SqlDbType.Bit, 1, "Tipareste")
            insertCmd.Parameters("@Tipareste").Value = bTipareste

            insertCmd.ExecuteNonQuery()
            connection.Close()
            Cursor = Cursors.Arrow
        Catch ex As Exception
            Cursor = Cursors.Arrow
            MsgBox("Eroare (InsertDrepturiNomenclator): " & vbNewLine & "Sursă: " & ex.Source + vbNewLine + "Mesaj: " & ex.Message, MsgBoxStyle.Exclamation, "Eroare la conexiune!")
        Finally
            insertCmd.Dispose()
            connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Same pattern again for AlteDrepturi, with a single Drept flag for each menu name.
    ''' </summary>
    Private Sub InsertAlteDrepturi(ByVal nUtilizatorID As Integer, ByVal sMeniu As String, ByVal bDrept As Boolean)
        Dim cn As String = My.Settings.pelvoDorConnectionString
        Dim connection As System.Data.SqlClient.SqlConnection
        Dim insertCmd As System.Data.SqlClient.SqlCommand
        Dim strInsert As String
        insertCmd = New System.Data.SqlClient.SqlCommand
        Cursor = Cursors.WaitCursor
        connection = New System.Data.SqlClient.SqlConnection(cn)
        Try
            connection.Open()
            insertCmd.Connection = connection
            strInsert = "INSERT INTO AlteDrepturi (UtilizatorID, Meniu, Drept) VALUES (@UtilizatorID, @Meniu, @Drept)"
            insertCmd.CommandText = strInsert
            insertCmd.Parameters.Add("@UtilizatorID", SqlDbType.Int, 4, "UtilizatorID")
            insertCmd.Parameters("@UtilizatorID").Value = nUtilizatorID

            insertCmd.Parameters.Add("@Meniu", SqlDbType.NVarChar, 50, "Meniu")
            insertCmd.Parameters("@Meniu").Value = sMeniu

            insertCmd.Parameters.Add("@Drept", SqlDbType.Bit, 1, "Drept")
            insertCmd.Parameters("@Drept").Value = bDrept

            insertCmd.ExecuteNonQuery()
            connection.Close()
            Cursor = Cursors.Arrow
        Catch ex As Exception
            Cursor = Cursors.Arrow
            MsgBox("Eroare (InsertAlteDrepturi): " & vbNewLine & "Sursă: " & ex.Source + vbNewLine + "Mesaj: " & ex.Message, MsgBoxStyle.Exclamation, "Eroare la conexiune!")
        Finally
            insertCmd.Dispose()
            connection.Close()
        End Try
    End Sub
    Private Sub ToolStripButton7_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButton7.Click
        ' The empty check comes first because Current is Nothing on an empty list, and reading
        ' .Row from it below would fail.
        If DataGridView1.Rows.Count = 0 Then
            MsgBox("Lista este goală!", MsgBoxStyle.Exclamation, "Atenţie!")
            Exit Sub
        End If
        Dim pozitie As dsUtilizatori.UtilizatoriRow = CType(Me.UtilizatoriBindingSource.Current, System.Data.DataRowView).Row
        Dim dlgUtilizatoriAdd As New frmUtilizatoriAdd
        ' FormType 1 opens the dialog on the existing row named by DataID; unlike the add path, no
        ' rights rows are written here.
        dlgUtilizatoriAdd.FormType = 1
        dlgUtilizatoriAdd.DataID = pozitie.UtilizatorID
        Dim nInd As Integer = Me.UtilizatoriBindingSource.Position
        If dlgUtilizatoriAdd.ShowDialog = Windows.Forms.DialogResult.OK Then
            ' After OK the table is refilled and the saved index restored, so the grid stays on
            ' the edited row unless the order of rows changed.
            Me.UtilizatoriTableAdapter.Fill(Me.DsUtilizatori.Utilizatori)
            Me.UtilizatoriBindingSource.Position = nInd
            dlgUtilizatoriAdd.Dispose()
        Else
            Me.UtilizatoriBindingSource.CancelEdit()
            Me.UtilizatoriTableAdapter.Fill(Me.DsUtilizatori.Utilizatori)
            Me.UtilizatoriBindingSource.Position = nInd
        End If
    End Sub
    Private Sub ToolStripButton8_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButton8.Click
        If DataGridView1.Rows.Count = 0 Then
            MsgBox("Lista este goală!", MsgBoxStyle.Exclamation, "Atenţie!")
            Exit Sub
        End If
        ' The second entry of SelectedCells is compared with sUtilizatorCurent to refuse deleting
        ' the logged-in user, so the selection must hold at least two cells.
        If DataGridView1.SelectedCells(1).Value.ToString = sUtilizatorCurent Then
            MsgBox("Nu se poate şterge utilizatorul curent '" & DataGridView1.SelectedCells(1).Value.ToString & "'!" & vbNewLine & "Autentificaţi-vă cu un alt utilizator şi încercaţi din nou!", MsgBoxStyle.Exclamation, "Atenţie!")
            Exit Sub
        End If
        Dim iUtilizator As MsgBoxResult
        iUtilizator = MsgBox("Doriţi să ştergeţi utilizatorul '" & DataGridView1.SelectedCells(1).Value.ToString & "'?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Şterge")
        If iUtilizator = MsgBoxResult.Yes Then
            Dim r As dsUtilizatori.UtilizatoriRow = CType(Me.UtilizatoriBindingSource.Current, System.Data.DataRowView).Row
            ' Validate pushes any value still being edited in the focused control before the
            ' delete runs.
            Me.Validate()
            Dim nInd As Integer = Me.UtilizatoriBindingSource.Position
            ' Sterge receives both the ID and the Utilizator value of the current row, and the
            ' table is then read again from the database.
            Me.UtilizatoriTableAdapter.Sterge(r.UtilizatorID, r.Utilizator)
            Me.UtilizatoriTableAdapter.Fill(Me.DsUtilizatori.Utilizatori)
            ' Deleting the last of five rows, at index 4, leaves four rows after Fill, and setting
            ' Position to 4 is clamped to 3, the new last row.
            Me.UtilizatoriBindingSource.Position = nInd
            Me.UtilizatoriBindingSource.EndEdit()
        End If
    End Sub
    Private Sub ToolStripButton12_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButton12.Click
        ' Each click flips ToolStrip2 between shown and hidden, and focus goes to the first filter
        ' box only when the bar appears.
        If ToolStripButton12.CheckState = CheckState.Checked Then
            ToolStripButton12.Checked = False
            Me.ToolStrip2.Visible = False
        Else
            Me.ToolStrip2.Visible = True
            Me.ToolStripButton12.Checked = True
            Me.ToolStripTextBox1.Focus()
        End If
        ' The filter boxes are cleared both ways, but no query runs here, so the grid keeps
        ' whatever the last search or Fill loaded.
        Me.ToolStripTextBox1.Text = ""
        Me.ToolStripTextBox2.Text = ""
        Me.ToolStripTextBox3.Text = ""
        Me.ToolStripTextBox4.Text = ""
        Me.ToolStripTextBox6.Text = ""
        Me.ToolStripComboBox1.Text = ""
    End Sub
    Private Sub ToolStripButton11_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButton11.Click
        If DataGridView1.Rows.Count = 0 Then
            MsgBox("Lista este goală!", MsgBoxStyle.Exclamation, "Atenţie!")
            Exit Sub
        End If
        ' frmUtilizatoriTip is opened modally through its default instance, and only while the
        ' grid has rows.
        frmUtilizatoriTip.ShowDialog()
    End Sub
    Private Sub ToolStripButton3_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButton3.Click
        Help.ShowHelp(Me, "ixmelia.chm", HelpNavigator.Topic, "Utilizatori.htm")
    End Sub
    Private Sub DataGridView1_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellDoubleClick
        ' e is not read, so a double click anywhere in the grid, a header cell included, opens the
        ' dialog for the current row, with the same steps as ToolStripButton7_Click.
        If DataGridView1.Rows.Count = 0 Then
            MsgBox("Lista este goală!", MsgBoxStyle.Exclamation, "Atenţie!")
            Exit Sub
        End If
        Dim pozitie As dsUtilizatori.UtilizatoriRow = CType(Me.UtilizatoriBindingSource.Current, System.Data.DataRowView).Row
        Dim dlgUtilizatoriAdd As New frmUtilizatoriAdd
        dlgUtilizatoriAdd.FormType = 1
        dlgUtilizatoriAdd.DataID = pozitie.UtilizatorID
        Dim nInd As Integer = Me.UtilizatoriBindingSource.Position
        If dlgUtilizatoriAdd.ShowDialog = Windows.Forms.DialogResult.OK Then
            Me.UtilizatoriTableAdapter.Fill(Me.DsUtilizatori.Utilizatori)
            Me.UtilizatoriBindingSource.Position = nInd
            dlgUtilizatoriAdd.Dispose()
        Else
            Me.UtilizatoriBindingSource.CancelEdit()
            Me.UtilizatoriTableAdapter.Fill(Me.DsUtilizatori.Utilizatori)
            Me.UtilizatoriBindingSource.Position = nInd
        End If
    End Sub
    Private Sub DataGridView1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DataGridView1.KeyDown
        Select Case e.KeyCode
            Case Keys.Delete
                ' The delete right is taken from the Enabled state of the delete button, since the
                ' Delete key would otherwise reach the delete without it; the remaining checks
                ' follow ToolStripButton8_Click.
                If Not ToolStripButton8.Enabled Then
                    MsgBox("Utilizatorul curent nu are drept de ștergere!", MsgBoxStyle.Exclamation, "pelvoDor PRO")
                    Exit Sub
                End If
                If DataGridView1.Rows.Count = 0 Then
                    MsgBox("Lista este goală!", MsgBoxStyle.Exclamation, "Atenţie!")
                    Exit Sub
                End If
                If DataGridView1.SelectedCells(1).Value.ToString = sUtilizatorCurent Then
                    MsgBox("Nu se poate şterge utilizatorul curent '" & DataGridView1.SelectedCells(1).Value.ToString & "'!" & vbNewLine & "Autentificaţi-vă cu un alt utilizator şi încercaţi din nou!", MsgBoxStyle.Exclamation, "Atenţie!")
                    Exit Sub
                End If
                Dim iUtilizator As MsgBoxResult
                iUtilizator = MsgBox("Doriţi să ştergeţi utilizatorul '" & DataGridView1.SelectedCells(1).Value.ToString & "'?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Şterge")
                ' Same delete sequence as ToolStripButton8_Click; the two copies must be changed
                ' together.
                If iUtilizator = MsgBoxResult.Yes Then
                    Dim r As dsUtilizatori.UtilizatoriRow = CType(Me.UtilizatoriBindingSource.Current, System.Data.DataRowView).Row
                    Me.Validate()
                    Dim nInd As Integer = Me.UtilizatoriBindingSource.Position
                    Me.UtilizatoriTableAdapter.Sterge(r.UtilizatorID, r.Utilizator)
                    Me.UtilizatoriTableAdapter.Fill(Me.DsUtilizatori.Utilizatori)
                    Me.UtilizatoriBindingSource.Position = nInd
                    Me.UtilizatoriBindingSource.EndEdit()
                End If
        End Select
    End Sub
    Private Sub ToolStripButton4_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButton4.Click
        ' Reloads every row, whatever text is still in the filter boxes.
        Me.UtilizatoriTableAdapter.Fill(Me.DsUtilizatori.Utilizatori)
    End Sub
    Private Sub Cauta()
        Try
            ' The adapter's Cauta query refills the table from six filter values, passed as boxes
            ' 1 to 4, then the combo box text, then box 6; any error is shown as a warning.
            Me.UtilizatoriTableAdapter.Cauta(Me.DsUtilizatori.Utilizatori, Me.ToolStripTextBox1.Text, Me.ToolStripTextBox2.Text, Me.ToolStripTextBox3.Text, Me.ToolStripTextBox4.Text, Me.ToolStripComboBox1.Text, Me.ToolStripTextBox6.Text)
        Catch ex As Exception
            MessageBox.Show(ex.Message, "pelvoDor PRO", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
    End Sub
    Private Sub ToolStripButton2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        ' The default file name and the HTML filter, index 1, are preset, and RestoreDirectory
        ' puts the current directory back after the dialog closes.
        SaveFileDialog1.FileName = "document"
        SaveFileDialog1.Title = "Exportă"
        SaveFileDialog1.InitialDirectory = Application.StartupPath
        SaveFileDialog1.Filter = "HTML - Fisier Hyper Text Markup Language|*.html|TXT - Fisier text|*.txt|XML - Foaie de calcul XML|*.xml"
        SaveFileDialog1.FilterIndex = 1
        SaveFileDialog1.RestoreDirectory = True
        If SaveFileDialog1.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            Try
                ' The extension test ignores case. A file name that ends any other way
                ' matches no branch, and nothing is written.
                If LCase(Strings.Right(SaveFileDialog1.FileName, 5)) = ".html" Then
                    ExportaHTML(SaveFileDialog1.FileName, Me.DataGridView1, "Utilizatori")
                ElseIf LCase(Strings.Right(SaveFileDialog1.FileName, 4)) = ".txt" Then
                    ExportaTXT(SaveFileDialog1.FileName, Me.DataGridView1, "Utilizatori")
                ElseIf LCase(Strings.Right(SaveFileDialog1.FileName, 4)) = ".xml" Then
                    ExportXML(SaveFileDialog1.FileName, Me.DataGridView1)
                Else
                    MessageBox.Show("A apărut o eroare la exportul fişierului!", "Eroare la export", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
                End If
            Catch ex As Exception
                ' Any exception from the export routines shows the same message as an unrecognized
                ' extension, without the exception's own text.
                MessageBox.Show("A apărut o eroare la exportul fişierului!", "Eroare la export", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
            End Try
        End If
    End Sub
    Private Sub ToolStripButton1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        ' nRapNum is assigned before frmEMail opens, so the value is already in place while that
        ' dialog runs.
        nRapNum = 49
        frmEMail.ShowDialog()
    End Sub
    Private Sub ToolStripButton70_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButton70.Click
        ' The search button and Enter in any filter box all run the same Cauta.
        Cauta()
    End Sub
    Private Sub ToolStripTextBox1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ToolStripTextBox1.KeyPress
        ' Enter runs the search, then SendKeys sends Tab to move the focus on to the next control.
        If e.KeyChar = Microsoft.VisualBasic.ChrW(Keys.Return) Then
            Cauta()
            SendKeys.Send("{tab}")
        End If
    End Sub
    Private Sub ToolStripTextBox2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ToolStripTextBox2.KeyPress
        If e.KeyChar = Microsoft.VisualBasic.ChrW(Keys.Return) Then
            Cauta()
            SendKeys.Send("{tab}")
        End If
    End Sub
    Private Sub ToolStripTextBox3_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ToolStripTextBox3.KeyPress
        If e.KeyChar = Microsoft.VisualBasic.ChrW(Keys.Return) Then
            Cauta()
            SendKeys.Send("{tab}")
        End If
    End Sub
    Private Sub ToolStripTextBox4_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ToolStripTextBox4.KeyPress
        ' NumbersOnlyTSTB decides whether the key is suppressed, and the Enter test below runs
        ' whatever it returned.
        e.Handled = NumbersOnlyTSTB(e.KeyChar, Me.ToolStripTextBox4)
        If e.KeyChar = Microsoft.VisualBasic.ChrW(Keys.Return) Then
            Cauta()
            SendKeys.Send("{tab}")
        End If
    End Sub
    Private Sub ToolStripTextBox6_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ToolStripTextBox6.KeyPress
        If e.KeyChar = Microsoft.VisualBasic.ChrW(Keys.Return) Then
            Cauta()
            SendKeys.Send("{tab}")
        End If
    End Sub
    Private Sub ToolStripComboBox1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ToolStripComboBox1.KeyPress
        If e.KeyChar = Microsoft.VisualBasic.ChrW(Keys.Return) Then
            Cauta()
            SendKeys.Send("{tab}")
        End If
    End Sub
    Private Sub ToolStripButton72_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButton72.Click
        Me.ToolStripTextBox1.Text = ""
        Me.ToolStripTextBox2.Text = ""
        Me.ToolStripTextBox3.Text = ""
        Me.ToolStripTextBox4.Text = ""
        Me.ToolStripTextBox6.Text = ""
        Me.ToolStripComboBox1.Text = ""
        ' Clearing the whole dataset and binding the grid again before Fill resets it after a
        ' search, together with the emptied filter boxes.
        DsUtilizatori.Clear()
        DataGridView1.DataSource = Me.UtilizatoriBindingSource
        Me.UtilizatoriTableAdapter.Fill(Me.DsUtilizatori.Utilizatori)
    End Sub
    Private Sub ToolStripButton5_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButton5.Click
        Me.Close()
    End Sub
End Class
