' Adds, reissues or edits a client order. The header fields are bound to the ComenziClient table
' through a table adapter, while the product lines sit in an unbound grid filled from the
' ProduseCC table. FormType picks the mode (0 add, any other value saves as an update) and
' nOperatie = 1 marks a reissue of an earlier order. The client and product picker dialogs
' exchange values through the shared arr list, which each caller clears before opening the dialog
' and reads back afterwards. Button1_Click checks the required fields, may register an unknown
' buyer, and then inserts or updates the order header and logs the operation.
Imports System.Data.SqlClient

Public Class frmCCAdd

    ''' <summary>
    ''' 0 selects the add or reissue setup in InitializareForma and an Insert in Button1_Click. 1
    ''' selects the modify setup, and Button1_Click treats every non-zero value as an update.
    ''' </summary>
    Public FormType As Integer

    ''' <summary>
    ''' CInt throws on text that is not numeric. LoadData runs here before the form is visible, and
    ''' the Load handler raised by the first MyBase.Show runs InitializareForma and LoadData once
    ''' more.
    ''' </summary>
    Public Overloads Sub Show(ByVal dataId As String)
        Me.DataID = CInt(dataId) 'Convert the string into an integer
        LoadData() 'Populate the form 
        MyBase.Show() 'Make visibile the form
        Me.BringToFront()
    End Sub

    ''' <summary>
    ''' Backing field for DataID. It stays 0 until Show(dataId) or a caller sets DataID, and
    ''' LoadData treats 0 as "no order to load".
    ''' </summary>
    Private _IDValue As Integer

    Public Property DataID() As Integer
        Get
            Return _IDValue
        End Get
        Set(ByVal Value As Integer)
            _IDValue = Value
        End Set
    End Property

    'Controleaza initializarea formei
    Private Sub InitializareForma()

        ' Add mode sets up an empty order. The audit labels are hidden because they are filled
        ' only at save time.
        If FormType = 0 Then 'Adauga comanda client
            Button1.Text = "&Adaugă"
            ComboBox1.SelectedIndex = 0
            If nOperatie = 1 Then 'Emite din nou comanda client
                Me.Text = "Emite din nou comandă client"
            Else 'Adaugare comanda noua
                Me.Text = "Adaugă comandă client"
            End If
            Label51.Text = sUtilizatorCurent
            Label55.Visible = False
            Label51.Visible = False
            Label43.Visible = False
            ' With no row in the main order grid the number starts at 1. Otherwise it is
            ' the table's maxNr + 1.
            If frmMain.DataGridView17.Rows.Count = 0 Then
                NumericUpDown1.Value = 1
            Else
                ' Example: if the table's highest number is 41, the new order gets 42. The check
                ' on frmMain's grid stands in for "table empty", so the value 1 is used only when
                ' that grid shows no rows.
                NumericUpDown1.Value = (ComenziClientTableAdapter.maxNr + 1)
            End If
            If nOperatie = 1 Then 'Emite din nou comanda client
                ' arr must already hold the earlier order's values in a fixed order when nOperatie
                ' is 1. Entries 1 to 4 are skipped, entries 5 to 11 are the buyer fields, 12 is
                ' the total and 14 identifies the order whose product lines are copied.
                Dim arr_CC As String() = CType(arr.ToArray(GetType(String)), String())
                ComboBox1.Text = arr_CC(0)
                ComboBox2.Text = arr_CC(5)
                TextBox6.Text = arr_CC(6)
                TextBox7.Text = arr_CC(7)
                TextBox8.Text = arr_CC(8)
                ComboBox3.Text = arr_CC(9)
                TextBox10.Text = arr_CC(10)
                TextBox11.Text = arr_CC(11)
                lblTotal.Text = arr_CC(12)
                TextBox1.Text = arr_CC(13)
                PopuleazaListaDetaliiComandaClient(arr_CC(14))
                ' Recomputed from the copied lines, so it replaces the total taken from entry 12
                ' with the sum of the grid's value column.
                CalculeazaTotalCC()
            End If
        ElseIf FormType = 1 Then 'Modifica comanda client
            Button1.Text = "&Modifică"
            Me.Text = "Modifică comandă client"
            ' Only this user type is restricted. For every other type Button1 keeps whatever
            ' Enabled state the designer gave it.
            If sTipUtilizator = "Utilizator normal" Then
                Button1.Enabled = SQL.GetUserRightValue("Drepturi", nUserID, _
                                                    "Comenzi client", "Modifica")
            End If
        End If
    End Sub

    ''' <summary>
    ''' Fills the client list first, then loads the bound order row and its product lines only when
    ''' DataID is positive.
    ''' </summary>
    Public Sub LoadData()

        SQL.PopuleazaComboBoxCuClienti(ComboBox2)

        If DataID > 0 Then
            ' Filling the typed table refreshes every control bound through
            ' ComenziClientBindingSource to this single order.
            ComenziClientTableAdapter.FillByComandaClientID( _
            DsComenziClient.ComenziClient, DataID)
            ' The delivery date is not bound: a binding of a date picker to a NULL date stops the other
            ' bindings under Mono, so it is shown here only when the order has one.
            If DsComenziClient.ComenziClient.Count > 0 AndAlso Not DsComenziClient.ComenziClient(0).IsTermenDeLivrareNull Then DateTimePicker2.Value = DsComenziClient.ComenziClient(0).TermenDeLivrare

            ' The product lines are keyed by the value in the 17th selected cell of frmMain's
            ' order grid, not by DataID. That grid's selection must still point at the same order.
            PopuleazaListaDetaliiComandaClient( _
            frmMain.DataGridView17.SelectedCells(16).Value.ToString)
        End If

    End Sub

    Private Sub frmCCAdd_FormClosing( _
        ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Button1_Click closes the form with OK only after a save; a failed check leaves it open.
        Me.Dispose()
    End Sub

    Private Sub frmCCAdd_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        PreiaNumereleTastate(Me)
        ' The pickers show the day-month-year form used in the log text, and SetZeroTime is
        ' applied to each.
        DateTimePicker1.Format = DateTimePickerFormat.Custom
        DateTimePicker1.CustomFormat = ("dd.MM.yyyy")
        SetZeroTime(DateTimePicker1)

        DateTimePicker2.Format = DateTimePickerFormat.Custom
        DateTimePicker2.CustomFormat = ("dd.MM.yyyy")
        SetZeroTime(DateTimePicker2)

        ' Mode setup runs before LoadData, so the number and texts from InitializareForma are in
        ' place before any bound data arrives.
        InitializareForma()
        LoadData()
    End Sub

    Private Sub btnInchide_Click(sender As Object, e As EventArgs) Handles btnInchide.Click
        'Validates the Form to ensure that all databindings are updated 
        Me.Validate()
        ' Commits pending edits in bound controls to the in-memory row only. Nothing is written to
        ' the database here.
        ComenziClientBindingSource.EndEdit()

        Me.Close()
    End Sub

    'Calculeaza total comanda client
    Private Sub CalculeazaTotalCC()
        'Calculeaza total comanda client
        Dim i, x As Integer
        Dim total As Double = 0

        x = DataGridView1.Rows.Count - 1
        For i = 0 To x
            total += CDbl(DataGridView1.Rows(i).Cells(5).Value)
        Next
        lblTotal.Text = total.ToString("#,##0.00")
    End Sub

    ''' <summary>
    ''' bSelectButt tells frmClienti that it was opened to pick a client. It is reset afterwards
    ''' even when nothing was picked.
    ''' </summary>
    Private Sub Button7_Click(sender As Object, e As EventArgs) Handles Button7.Click
        Dim arr_Clienti As String()

        bSelectButt = True
        arr.Clear()
        frmClienti.ShowDialog()

        arr_Clienti = CType(arr.ToArray(GetType(String)), String())

        ' An empty arr means the dialog closed without a choice, and the buyer fields are left
        ' untouched. Otherwise entries 0 to 6 map to name, registry number, CIF/CNP, seat, county,
        ' account and bank.
        If arr_Clienti.Length <> 0 Then
            ComboBox2.Text = arr_Clienti(0)
            TextBox6.Text = arr_Clienti(1)
            TextBox7.Text = arr_Clienti(2)
            TextBox8.Text = arr_Clienti(3)
            ComboBox3.Text = arr_Clienti(4)
            TextBox10.Text = arr_Clienti(5)
            TextBox11.Text = arr_Clienti(6)
        End If

        bSelectButt = False
    End Sub

    Private Sub btnAdauga_Click(sender As Object, e As EventArgs) Handles btnAdauga.Click
        Dim arr_ProduseFact As String()

        ' With 19 rows already in the grid, the product dialog does not open at all.
        If DataGridView1.Rows.Count = 19 Then
            MsgBox("Comanda de la client permite adăugarea de maxim 19 produse!", MsgBoxStyle.Information, "Atenţie!")
        Else
            arr.Clear()
            frmCCAddProdus.ShowDialog()

            arr_ProduseFact = CType(arr.ToArray(GetType(String)), String())

            ' The dialog returns six entries matching the grid columns. The total is recomputed
            ' from the new line's value in column 5.
            If arr_ProduseFact.Length <> 0 Then
                DataGridView1.Rows.Add(New Object() {arr_ProduseFact(0), arr_ProduseFact(1), arr_ProduseFact(2), arr_ProduseFact(3), arr_ProduseFact(4), arr_ProduseFact(5)})
                CalculeazaTotalCC()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Checks run in screen order and stop at the first empty field, focusing and flashing it.
    ''' Saving begins only when all of them pass.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Dim sDataComenziClientDeLivrare As Object

        'Verificari
        If ComboBox1.Text = "" Then
            MsgBox("Selectaţi statusul comenzii!", MsgBoxStyle.Exclamation, "pelvoDor PRO")
            ComboBox1.Focus()
            FlashComboBox(ComboBox1)
            ComboBox1.DroppedDown = True
            Exit Sub
        End If
        If ComboBox2.Text = "" Then
            MsgBox("Introduceţi denumirea/numele cumpărătorului!", MsgBoxStyle.Exclamation, "pelvoDor PRO")
            ComboBox2.Focus()
            FlashComboBox(ComboBox2)
            Exit Sub
        End If
        If TextBox7.Text = "" Then
            MsgBox("Introduceţi CIF/CNP cumpărătorului!", MsgBoxStyle.Exclamation, "pelvoDor PRO")
            TextBox7.Focus()
            FlashTextBox(TextBox7)
            Exit Sub
        End If
        If TextBox8.Text = "" Then
            MsgBox("Introduceţi sediul cumpărătorului!", MsgBoxStyle.Exclamation, "pelvoDor PRO")
            TextBox8.Focus()
            FlashTextBox(TextBox8)
            Exit Sub
        End If
        If ComboBox3.Text = "" Then
            MsgBox("Introduceţi judeţul cumpărătorului!", MsgBoxStyle.Exclamation, "pelvoDor PRO")
            ComboBox3.Focus()
            FlashComboBox(ComboBox3)
            Exit Sub
        End If
        'daca nu s-a selectat cod si denumire produs
        If DataGridView1.Rows.Count = 0 Then
            MsgBox("Comanda de la client nu conţine niciun produs!", MsgBoxStyle.Exclamation, "pelvoDor PRO")
            FlashDGV(DataGridView1)
            Exit Sub
        End If

        'Adaugare automata client nou in nomeclatorul de Clienti
        Dim appSet As New AppSettings(AppSettings.Config.PrivateFile)
        ' When the setting is blank, the buyer is registered as if the option were on. Otherwise
        ' CBool decides, and it throws on text it cannot read as a Boolean. In both cases a buyer
        ' is added only if name plus CIF/CNP is not already known.
        If appSet.GetSetting("bAdaugaAutomatDateInNomenclatorClienti") = "" Then
            If SQL.ExistaCumparator(ComboBox2.Text, TextBox7.Text) = False Then
                Import.ImportaClienti(ComboBox2.Text, TextBox6.Text, TextBox7.Text, TextBox8.Text, ComboBox3.Text, _
                                      TextBox10.Text, TextBox11.Text, "", "", "", "", "")
            End If
        Else
            If CBool(appSet.GetSetting("bAdaugaAutomatDateInNomenclatorClienti")) Then
                If SQL.ExistaCumparator(ComboBox2.Text, TextBox7.Text) = False Then
                    Import.ImportaClienti(ComboBox2.Text, TextBox6.Text, TextBox7.Text, TextBox8.Text, ComboBox3.Text, _
                                          TextBox10.Text, TextBox11.Text, "", "", "", "", "")
                End If
            End If
        End If

        Me.Cursor = Cursors.WaitCursor
        ' Label55.Text is read back at save time with this exact format, so the format must stay
        ' the same in both places.
        Label55.Text = Now().ToString("dd.MM.yyyy HH:mm:ss", System.Globalization.CultureInfo.InvariantCulture)
        Label51.Text = sUtilizatorCurent

        ' Flattens the grid row by row into arr. The cell in row k and column j lands at index k ×
        ' ColumnCount + j; for example, row 1 and column 2 of a six-column grid land at 8.
        arr.Clear()
        With DataGridView1.Rows
            For k As Integer = 0 To .Count - 1
                For j As Integer = 0 To DataGridView1.ColumnCount - 1
                    arr.Add(.Item(k).Cells(j).Value.ToString)
                Next
            Next
        End With

        'Validates the Form to ensure that all databindings are updated
        Me.Validate()
        ComenziClientBindingSource.EndEdit()

        ' With the checkbox cleared, Nothing is passed, so the order is saved without a delivery
        ' date.
        If CheckBox2.Checked Then
            sDataComenziClientDeLivrare = DateTimePicker2.Value
        Else
            sDataComenziClientDeLivrare = Nothing
        End If

        'Adaugare comandă client
        If FormType = 0 Then
            ' The total is read back from lblTotal with CDbl, so it depends on the same culture
            ' that formatted it in CalculeazaTotalCC.
            ComenziClientTableAdapter.Insert(ComboBox1.Text, Convert.ToInt32(NumericUpDown1.Value), DateTimePicker1.Value, CheckBox2.Checked, _
                                              sDataComenziClientDeLivrare, ComboBox2.Text, TextBox6.Text, TextBox7.Text, TextBox8.Text, _
                                              ComboBox3.Text, TextBox10.Text, TextBox11.Text, _
                                              CDbl(lblTotal.Text), TextBox1.Text, Label51.Text, DateTime.ParseExact(Label55.Text, "dd.MM.yyyy HH:mm:ss", System.Globalization.CultureInfo.InvariantCulture))
            ' The log text pairs the order number with the picker's shown date, for example
            ' "42/05.03.2024"-style number/date text.
            SQL.InsertOperatiune("Adăugare comandă client", "comandă client", NumericUpDown1.Value.ToString & "/" & DateTimePicker1.Text)
        Else 'Modificare comanda client
            ' The row to update is identified by the 17th selected cell of frmMain's order grid,
            ' the same cell LoadData used for the product lines.
            ComenziClientTableAdapter.UpdateComandaClient(ComboBox1.Text, Convert.ToInt32(NumericUpDown1.Value), DateTimePicker1.Value, CheckBox2.Checked, _
                                                          sDataComenziClientDeLivrare, ComboBox2.Text, TextBox6.Text, TextBox7.Text, TextBox8.Text, _
                                                          ComboBox3.Text, TextBox10.Text, TextBox11.Text, _
                                                          CDbl(lblTotal.Text), TextBox1.Text, Label51.Text, DateTime.ParseExact(Label55.Text, "dd.MM.yyyy HH:mm:ss", System.Globalization.CultureInfo.InvariantCulture), _
                                                          CInt(frmMain.DataGridView17.SelectedCells(16).Value))
            SQL.InsertOperatiune("Modificare comandă client", "comandă client", NumericUpDown1.Value.ToString & "/" & DateTimePicker1.Text)
        End If
        Me.Cursor = Cursors.Arrow
        ' Reached only after a successful insert or update.
        Me.DialogResult = Windows.Forms.DialogResult.OK
    End Sub

    ''' <summary>
    ''' Reads the first six entries of SelectedCells, so it relies on exactly one whole row being
    ''' selected. bModFact tells frmCCAddProdus to edit rather than add.
    ''' </summary>
    Private Sub btnModifica_Click(sender As Object, e As EventArgs) Handles btnModifica.Click
        Dim arr_ProduseFact As String()
        If DataGridView1.Rows.Count = 0 Then
            MsgBox("Lista cu produse este goală!", MsgBoxStyle.Exclamation, "Atenţie!")
            Exit Sub
        End If
        arr.Clear()
        arr.Add(DataGridView1.SelectedCells(0).Value.ToString)
        arr.Add(DataGridView1.SelectedCells(1).Value.ToString)
        arr.Add(DataGridView1.SelectedCells(2).Value.ToString)
        arr.Add(DataGridView1.SelectedCells(3).Value.ToString)
        arr.Add(DataGridView1.SelectedCells(4).Value.ToString)
        arr.Add(DataGridView1.SelectedCells(5).Value.ToString)
        bModFact = True
        frmCCAddProdus.ShowDialog()

        arr_ProduseFact = CType(arr.ToArray(GetType(String)), String())

        ' An empty arr means the edit was cancelled and the row stays as it was.
        If arr_ProduseFact.Length <> 0 Then
            DataGridView1.SelectedCells(0).Value = arr_ProduseFact(0)
            DataGridView1.SelectedCells(1).Value = arr_ProduseFact(1)
            DataGridView1.SelectedCells(2).Value = arr_ProduseFact(2)
            DataGridView1.SelectedCells(3).Value = arr_ProduseFact(3)
            DataGridView1.SelectedCells(4).Value = arr_ProduseFact(4)
            DataGridView1.SelectedCells(5).Value = arr_ProduseFact(5)
            CalculeazaTotalCC()
        End If
    End Sub

    Private Sub btnSterge_Click(sender As Object, e As EventArgs) Handles btnSterge.Click
        If DataGridView1.Rows.Count = 0 Then
            MsgBox("Lista cu produse este goală!", MsgBoxStyle.Exclamation, "Atenţie!")
            Exit Sub
        End If
        ' The prompt and the removal both use CurrentRow, which may differ from the highlighted
        ' selection. The total is recomputed only when the user answers Yes.
        If MsgBox("Doriţi să ştergeţi produsul '" & _
                Trim(DataGridView1.CurrentRow.Cells(1).Value.ToString) & "'?", _
                vbQuestion + vbYesNo, "Şterge") = vbYes Then
            DataGridView1.Rows.Remove(DataGridView1.CurrentRow)
            CalculeazaTotalCC()
        End If
    End Sub

    ''' <summary>
    ''' The delivery date can be edited only while it is marked as set, matching what Button1_Click
    ''' saves.
    ''' </summary>
    Private Sub CheckBox2_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox2.CheckedChanged
        If CheckBox2.Checked = True Then
            DateTimePicker2.Enabled = True
        Else
            DateTimePicker2.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Same edit path as btnModifica, started by double-clicking a line.
    ''' </summary>
    Private Sub DataGridView1_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridView1.CellDoubleClick
        Dim arr_ProduseFact As String()
        If DataGridView1.Rows.Count = 0 Then
            MsgBox("Lista cu produse este goală!", MsgBoxStyle.Exclamation, "Atenţie!")
            Exit Sub
        End If
        arr.Clear()
        arr.Add(DataGridView1.SelectedCells(0).Value.ToString)
        arr.Add(DataGridView1.SelectedCells(1).Value.ToString)
        arr.Add(DataGridView1.SelectedCells(2).Value.ToString)
        arr.Add(DataGridView1.SelectedCells(3).Value.ToString)
        arr.Add(DataGridView1.SelectedCells(4).Value.ToString)
        arr.Add(DataGridView1.SelectedCells(5).Value.ToString)
        bModFact = True
        frmCCAddProdus.ShowDialog()

        arr_ProduseFact = CType(arr.ToArray(GetType(String)), String())

        If arr_ProduseFact.Length <> 0 Then
            DataGridView1.SelectedCells(0).Value = arr_ProduseFact(0)
            DataGridView1.SelectedCells(1).Value = arr_ProduseFact(1)
            DataGridView1.SelectedCells(2).Value = arr_ProduseFact(2)
            DataGridView1.SelectedCells(3).Value = arr_ProduseFact(3)
            DataGridView1.SelectedCells(4).Value = arr_ProduseFact(4)
            DataGridView1.SelectedCells(5).Value = arr_ProduseFact(5)
            CalculeazaTotalCC()
        End If
    End Sub

    Private Sub Button19_Click(sender As Object, e As EventArgs) Handles Button19.Click
        ' Reloads the client list and opens the drop-down, but only when some text is already
        ' typed.
        If ComboBox2.Text = "" Then
            Exit Sub
        End If
        SQL.PopuleazaComboBoxCuClienti(ComboBox2)
        ComboBox2.DroppedDown = True
    End Sub

    ''' <summary>
    ''' Looks up the chosen client by exact name and copies its details into the buyer fields. With
    ''' several matching rows the last one read wins, and with none the fields keep their old text.
    ''' </summary>
    Private Sub ComboBox2_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox2.SelectedIndexChanged
        Dim sConn As String = My.Settings.pelvoDorConnectionString
        Dim sqlConn As SqlConnection
        Dim sqlComm As New SqlCommand
        Dim sqlRead As SqlDataReader
        Dim MyException As Exception

        Me.Cursor = Cursors.WaitCursor
        sqlConn = New SqlConnection(sConn)

        Try
            With sqlConn

                .Open()
                sqlComm = .CreateCommand()
                ' The name goes in as a parameter, so quotes in client names do not break the
                ' query.
                sqlComm.CommandText = "SELECT NrRegCom, CIF_CNP, Sediul, Judetul, Contul, Banca FROM Clienti WHERE Denumire=@Denumire"
                sqlComm.Parameters.AddWithValue("@Denumire", ComboBox2.Text)
                sqlRead = sqlComm.ExecuteReader

                Do While sqlRead.Read = True

                    TextBox6.Text = sqlRead.Item(0).ToString
                    TextBox7.Text = sqlRead.Item(1).ToString
                    TextBox8.Text = sqlRead.Item(2).ToString
                    ComboBox3.Text = sqlRead.Item(3).ToString
                    TextBox10.Text = sqlRead.Item(4).ToString
                    TextBox11.Text = sqlRead.Item(5).ToString

                Loop

                'Close the reader
                sqlRead.Close()
                Me.Cursor = Cursors.Arrow
            End With

        Catch MyException
            'Display an error message
            Me.Cursor = Cursors.Arrow
            MsgBox("Eroare (GetClientInfo): " & vbCrLf & "Sursă: " & MyException.Source & vbCrLf & _
                "Mesaj: " & MyException.Message, MsgBoxStyle.Exclamation, "pelvoDor PRO")
        Finally
            'Close the database connection
            sqlConn.Close()
            sqlConn.Dispose()
            sqlComm.Dispose()
        End Try

    End Sub

    ''' <summary>
    ''' Replaces the grid's lines with the ProduseCC rows of one order and recomputes the total. All
    ''' six values are stored as text, and CalculeazaTotalCC later converts column 5 back to a
    ''' number.
    ''' </summary>
    Private Sub PopuleazaListaDetaliiComandaClient(ByVal sComandaClientID As String)
        Dim sConn As String = My.Settings.pelvoDorConnectionString
        Dim sqlConn As SqlConnection
        Dim sqlComm As New SqlCommand
        Dim sqlRead As SqlDataReader
        Dim MyException As Exception

        Me.Cursor = Cursors.WaitCursor
        sqlConn = New SqlConnection(sConn)

        Try
            With sqlConn

                .Open()
                sqlComm = .CreateCommand()
                sqlComm.CommandText = "SELECT Cod, Denumire, UM, " & _
                                      "Cantitate, PretUnitar, Valoare " & _
                                      "FROM ProduseCC " & _
                                      "WHERE ComandaClientID=@ComandaClientID"
                sqlComm.Parameters.AddWithValue("@ComandaClientID", sComandaClientID)
                sqlRead = sqlComm.ExecuteReader

                ' Cleared only after the query has run, so a failing query leaves the previous
                ' lines in place.
                DataGridView1.Rows.Clear()
                Do While sqlRead.Read = True

                    DataGridView1.Rows.Add(New Object() {sqlRead.Item(0).ToString, _
                                                         sqlRead.Item(1).ToString, _
                                                         sqlRead.Item(2).ToString, _
                                                         sqlRead.Item(3).ToString, _
                                                         sqlRead.Item(4).ToString, _
                                                         sqlRead.Item(5).ToString})

                Loop

                'Close the reader
                sqlRead.Close()

                ' Runs only when the read succeeded. An error skips it, and the total keeps its
                ' last value.
                CalculeazaTotalCC()

                Me.Cursor = Cursors.Arrow
            End With

        Catch MyException
            'Display an error message
            Me.Cursor = Cursors.Arrow
            MsgBox("Eroare (PopuleazaListaDetaliiCursa): " & vbCrLf & _
                                "Sursă: " & MyException.Source & vbCrLf & _
                                "Mesaj: " & MyException.Message, _
                               MsgBoxStyle.Exclamation, "pelvoDor PRO")
        Finally
            'Close the database connection
            sqlConn.Close()
            sqlConn.Dispose()
            sqlComm.Dispose()
        End Try
    End Sub

End Class
