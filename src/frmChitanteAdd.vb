''' <summary>
''' Adds or modifies one cash receipt, depending on FormType, which must be set before the form
''' loads. On load, InitializareForma fills in the number, series, caption and, when nOperatie asks
''' for it, buyer and amount data from the shared arr list. LoadData then fills the client combo
''' and, for a positive DataID, the bound Chitante table. Button22_Click checks the required fields
''' and may add the buyer to the client list. It then either inserts a new receipt with a
''' cash-register entry and optional invoice payment, or updates the bound row and rebuilds its
''' linked payment, using module-level state (nOperatie, arr, bSelectButt) and the selected cells of
''' grids on frmMain.
''' </summary>
Public Class frmChitanteAdd
    ''' <summary>
    ''' Only the values 0 and 1 have branches in InitializareForma and Button22_Click, so any other
    ''' value skips both the mode-specific setup and the insert/update step.
    ''' </summary>
    Public FormType As Integer          '0 = AddForm; 1 = ModifyForm; 2 = FindForm
#Region "Public property"
    ''' <summary>
    ''' DataID is set before LoadData so the adapter fills only that receipt, and CInt throws on a
    ''' non-numeric string; on the first showing the Load handler runs LoadData again with the same
    ''' DataID.
    ''' </summary>
    Public Overloads Sub Show(ByVal sDataId As String)
        DataID = CInt(sDataId)
        LoadData()
        Me.Show()
        Me.BringToFront()
    End Sub

    'Propertyset and get
    Private _IDValue As Integer
    ''' <summary>
    ''' Backed by _IDValue, whose default 0 makes LoadData skip filling the dataset, which is the
    ''' state used when adding.
    ''' </summary>
    Public Property DataID() As Integer
        Get
            DataID = _IDValue
        End Get
        Set(ByVal value As Integer)
            _IDValue = value
        End Set
    End Property
#End Region
#Region "Functii private"
    ''' <summary>
    ''' Runs from the Load handler before LoadData, so in modify mode the bound fields are filled
    ''' only after the caption and button setup done here.
    ''' </summary>
    Private Sub InitializareForma()
        If FormType = 0 Then 'adaugare date noi
            Me.Button22.Text = "&Adaugă"
            Me.Text = "Adaugă chitanță"
            Me.Label51.Text = sUtilizatorCurent
            Me.Label55.Visible = False
            Me.Label51.Visible = False
            Me.Label43.Visible = False

            Dim myApp As New AppSettings(AppSettings.Config.PrivateFile)

            'incarca Numarul nr. chitantei
            If frmMain.DataGridView4.Rows.Count = 0 Then 'nu exista date in Grid
                If InfoFirma.Get_InfoFirma("NumarPornireChitante") = "" Then
                    Me.NumericUpDown1.Value = 1
                Else
                    Me.NumericUpDown1.Value = CDec(Val(InfoFirma.Get_InfoFirma("NumarPornireChitante")))
                End If
            Else
                Me.NumericUpDown1.Value = ChitanteTableAdapter.maxNr + 1
            End If
            'incarca seria chitantei
            If InfoFirma.Get_InfoFirma("SerieChitante") = "" Then
                Me.TextBox1.Text = ""
            Else
                Me.TextBox1.Text = InfoFirma.Get_InfoFirma("SerieChitante")
            End If

            'populeaza date din pachet Trimite buton
            If nOperatie = 1 Then   'chitanta
                ' arr is read positionally: name, trade register number, CIF/CNP, address, county,
                ' amount, currency, rate, description; it needs at least nine items, and items 5
                ' and 7 must convert with CDbl or an exception is raised.
                Dim array() As String
                array = arr.ToArray(GetType(String))
                Me.ComboBox4.Text = array(0)
                Me.TextBox2.Text = array(1)
                Me.TextBox8.Text = array(2)
                Me.TextBox10.Text = array(3)
                Me.ComboBox3.Text = array(4)
                Me.NumericUpDown2.Value = CDbl(array(5))
                Me.ComboBox1.Text = array(6)
                Me.NumericUpDown5.Value = CDbl(array(7))
                Me.TextBox3.Text = array(8)
            End If
            ' Fills the controls the same way as the nOperatie = 1 branch; the two values only
            ' differ later, in how Button22_Click finds the invoice to pay.
            If nOperatie = 2 Then   'altele
                Dim array() As String
                array = arr.ToArray(GetType(String))
                Me.ComboBox4.Text = array(0)
                Me.TextBox2.Text = array(1)
                Me.TextBox8.Text = array(2)
                Me.TextBox10.Text = array(3)
                Me.ComboBox3.Text = array(4)
                Me.NumericUpDown2.Value = CDbl(array(5))
                Me.ComboBox1.Text = array(6)
                Me.NumericUpDown5.Value = CDbl(array(7))
                Me.TextBox3.Text = array(8)
            End If

        End If
        If FormType = 1 Then 'Modificare inregistrare
            Me.Button22.Text = "&Modifică"
            Me.Text = "Modifică chitanță"
            ' Only users of type "Utilizator normal" are restricted here, with the Modify right
            ' deciding whether the save button is enabled; every other user type keeps it enabled.
            If sTipUtilizator = "Utilizator normal" Then Me.Button22.Enabled = GetUserRightValue("Drepturi", nUserID, "Chitante", "Modifica")
            'daca chitanta este legata de o incasare atunci nu se mai permite modificarea cumparatorului din chitanta pentru ca nu mai are sens
            If ChitantaEsteLegataDeIncasari(frmMain.DataGridView4.SelectedCells.Item(1).Value.ToString, frmMain.DataGridView4.SelectedCells.Item(0).Value.ToString, Format(frmMain.DataGridView4.SelectedCells.Item(2).Value, "dd.MM.yyyy")) = True Then
                Me.GroupBox2.Enabled = False
            End If
        End If
    End Sub
#End Region
#Region "Load & Form Closing events"
    ''' <summary>
    ''' Refills the client combo on every call, and fills the dataset only for a positive DataID, so
    ''' zero or negative values leave the table unfilled.
    ''' </summary>
    Public Sub LoadData()
        SQL.PopuleazaComboBoxCuClienti(Me.ComboBox4)

        If DataID > 0 Then
            ChitanteTableAdapter.FillByChitantaID(DsChitante.Chitante, DataID)
        End If
    End Sub

    ''' <summary>
    ''' Resetting nOperatie to 0 on close keeps the next opening of this form from prefilling its
    ''' fields from arr again.
    ''' </summary>
    Private Sub frmChitanteAdd_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Button22_Click closes the dialog with OK only after a save; a failed check leaves it open.
        Me.Dispose()
        nOperatie = 0
    End Sub

    Private Sub frmChitanteAdd_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        PreiaNumereleTastate(Me)
        ' Setup runs before LoadData, so the client list is filled after any buyer name prefilled
        ' from arr.
        InitializareForma()

        LoadData()
        'formatarea controlului DateTimePicker
        Me.DateTimePicker1.Format = DateTimePickerFormat.Custom
        Me.DateTimePicker1.CustomFormat = "dd.MM.yyyy"

        SetZeroTime(Me.DateTimePicker1)
    End Sub
#End Region
#Region "Butoane din TextBox"
    ''' <summary>
    ''' arr is cleared before the modal client dialog so that data left over from a prefill is not
    ''' taken as a selection; if the dialog leaves arr empty, the buyer fields keep their current
    ''' values.
    ''' </summary>
    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button7.Click
        bSelectButt = True
        arr.Clear()
        frmClienti.ShowDialog()
        Dim array() As String
        array = arr.ToArray(GetType(String))
        If array.Length <> 0 Then
            Me.ComboBox4.Text = array(0)
            Me.TextBox2.Text = array(1)
            Me.TextBox8.Text = array(2)
            Me.TextBox10.Text = array(3)
            Me.ComboBox3.Text = array(4)
        End If
        bSelectButt = False
    End Sub

    Private Sub Button10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button10.Click
        GetCurs(Me, Me.NumericUpDown5, Me.ComboBox1)
    End Sub

    Private Sub Button19_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button19.Click
        ' With an empty combo text nothing happens; otherwise the combo's list is filled through
        ' PopuleazaComboBoxCuClienti_Cauta using that text and then dropped open.
        If ComboBox4.Text <> "" Then
            PopuleazaComboBoxCuClienti_Cauta(ComboBox4)
            ComboBox4.DroppedDown = True
        End If
    End Sub
#End Region
#Region "butoanele principale"
    ''' <summary>
    ''' EndEdit only commits pending edits to the in-memory DsChitante; there is no adapter call
    ''' here, so nothing from this button reaches the database.
    ''' </summary>
    Private Sub Button23_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button23.Click
        Me.Validate()
        Me.ChitanteBindingSource.EndEdit()
        Me.Close()
    End Sub

    ''' <summary>
    ''' Checks run in a fixed order and stop at the first empty field, so with both series and
    ''' currency empty only the series message appears; only emptiness of text is checked, and the
    ''' amount and rate may be zero.
    ''' </summary>
    Private Sub Button22_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button22.Click
        'verificari
        If Me.TextBox1.Text = "" Then
            MsgBox("Introduceţi seria chitanţei!", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "pelvoDor PRO")
            Me.TextBox1.Focus()
            FlashTextBox(Me.TextBox1)
            Exit Sub
        ElseIf Me.ComboBox1.Text = "" Then
            MsgBox("Selectaţi moneda!", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "pelvoDor PRO")
            Me.ComboBox1.Focus()
            FlashComboBox(Me.ComboBox1)
            Exit Sub
        ElseIf Me.ComboBox4.Text = "" Then
            MsgBox("Introduceţi denumirea/numele cumpărătorului!", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "pelvoDor PRO")
            Me.ComboBox4.Focus()
            FlashComboBox(Me.ComboBox4)
            Exit Sub
        ElseIf Me.TextBox8.Text = "" Then
            MsgBox("Introduceţi CIF/CUI/CNP al cumpărătorului!", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "pelvoDor PRO")
            Me.TextBox8.Focus()
            FlashTextBox(Me.TextBox8)
            Exit Sub
        ElseIf Me.TextBox2.Text = "" Then
            MsgBox("Introduceţi numărul de ordine la Registrul Comerțului al cumpărătorului!", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "pelvoDor PRO")
            Me.TextBox2.Focus()
            FlashTextBox(Me.TextBox2)
            Exit Sub
        ElseIf Me.TextBox10.Text = "" Then
            MsgBox("Introduceţi sediul cumpărătorului!", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "pelvoDor PRO")
            Me.TextBox10.Focus()
            FlashTextBox(Me.TextBox10)
            Exit Sub
        ElseIf Me.ComboBox3.Text = "" Then
            MsgBox("Introduceţi judeţul cumpărătorului!", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "pelvoDor PRO")
            Me.ComboBox3.Focus()
            FlashComboBox(Me.ComboBox3)
            Exit Sub
        ElseIf Me.TextBox3.Text = "" Then
            MsgBox("Introduceţi ce reprezintă valoarea încasată!", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "pelvoDor PRO")
            Me.TextBox3.Focus()
            FlashTextBox(Me.TextBox3)
            Exit Sub
        End If

        'adaugare automata cumparator in nomenclator clienti daca nu exista deja un client cu acest CIF/CUI/CNP
        Dim myApp As New AppSettings(AppSettings.Config.PrivateFile)
        ' A missing or empty setting counts as enabled, so the buyer is auto-added unless the
        ' setting is explicitly false; the added client gets only name, register number, CIF,
        ' address and county, with the other fields empty.
        If (myApp.GetSetting("bAdaugaAutomatDateInNomenclatorClienti") = "") Then
            If ExistaCumparator(Me.ComboBox4.Text, Me.TextBox8.Text) = False Then
                ImportaClienti(Me.ComboBox4.Text, Me.TextBox2.Text, Me.TextBox8.Text, Me.TextBox10.Text, _
                               Me.ComboBox3.Text, "", "", "", "", "", "", "")
            End If
        Else
            ' Comparing the setting string with True uses VB conversion, so text that is neither
            ' "True" nor "False" raises InvalidCastException here.
            If myApp.GetSetting("bAdaugaAutomatDateInNomenclatorClienti") = True Then
                If ExistaCumparator(Me.ComboBox4.Text, Me.TextBox8.Text) = False Then
                    ImportaClienti(Me.ComboBox4.Text, Me.TextBox2.Text, Me.TextBox8.Text, Me.TextBox10.Text, _
                                   Me.ComboBox3.Text, "", "", "", "", "", "", "")
                End If
            End If
        End If

        Me.Cursor = Cursors.WaitCursor

        ' The timestamp and user are captured at save time, after the auto-add, and feed both the
        ' bound row and, in add mode, the Insert call.
        Me.Label55.Text = Now.ToString("dd.MM.yyyy HH:mm:ss")
        Me.Label51.Text = sUtilizatorCurent

        'validare date
        Me.Validate()
        'ModificatDe si DataOraModificare sunt legate doar de etichete, pe care Mono nu le trece in rand la EndEdit (.NET da)
        Me.Label55.DataBindings("Text").WriteValue() : Me.Label51.DataBindings("Text").WriteValue()
        'salvare date
        Me.ChitanteBindingSource.EndEdit()

        ' The duplicate check covers number, series and year only, so the same number and series
        ' can be reused in another calendar year.
        If FormType = 0 Then        'adaugare date noi
            'verificare inregistrari duplicat aici
            If ExistaNrSerieDataChitantaDuplicata(Me.NumericUpDown1.Value.ToString, Me.TextBox1.Text, Me.DateTimePicker1.Value.Year.ToString) = True Then
                Me.Cursor = Cursors.Arrow
                MsgBox("Numărul şi seria chitanţei au mai fost folosite în anul " & Me.DateTimePicker1.Value.Year.ToString & "!", MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, "pelvoDor PRO")
                Me.TextBox1.Focus()
                FlashNumericUpDown(Me.NumericUpDown1)
                Exit Sub
            End If

            ' The new row is written straight from the control values through the adapter, not
            ' from the bound row that EndEdit just committed.
            ChitanteTableAdapter.Insert(Me.TextBox1.Text, _
                                        Me.NumericUpDown1.Value, _
                                        Me.DateTimePicker1.Value, _
                                        Me.ComboBox4.Text, _
                                        Me.TextBox2.Text, _
                                        Me.TextBox8.Text, _
                                        Me.TextBox10.Text, _
                                        Me.ComboBox3.Text, _
                                        CDbl(Me.NumericUpDown2.Value), _
                                        Me.ComboBox1.Text, _
                                        CDbl(Me.NumericUpDown5.Value), _
                                        Me.TextBox3.Text, _
                                        0, _
                                        Me.Label51.Text, _
                                        Me.Label55.Text)

            'adauga o incasare Numerar cu chitanta in tabela Casa automat
            InsertOperatieCasa("Numerar cu chitanţă", Me.TextBox1.Text & " " & Me.NumericUpDown1.Value.ToString, _
                               Me.DateTimePicker1.Value.ToString, Me.TextBox3.Text, _
                               (CDbl(Me.NumericUpDown2.Value) * CDbl(Me.NumericUpDown5.Value)), 0)

            ' The cash-register entry above records amount × rate (an amount of 100 at rate 4.95
            ' gives 495), with "series number" as its document; the log entry uses "number/date -
            ' series".
            SQL.InsertOperatiune("Adăugare chitanţă", "chitanţă", Me.NumericUpDown1.Value.ToString & "/" & Me.DateTimePicker1.Text & " - " & Me.TextBox1.Text)

            'chitanta emisa din situatia facturilor (2) sau din lista facturilor (1): incasarea se adauga la factura selectata acolo
            If nOperatie = 1 Or nOperatie = 2 Then
                ' If() evaluates only the chosen branch: for nOperatie 2 the ID is taken directly
                ' from cell 11 of DataGridView5, and for nOperatie 1 it is resolved by
                ' Get_FacturaIDIncasata from cells 1, 0 and 2 of DataGridView3.
                Dim nFacturaID As Integer = If(nOperatie = 2, CInt(frmMain.DataGridView5.SelectedCells.Item(11).Value), _
                    Get_FacturaIDIncasata(CInt(frmMain.DataGridView3.SelectedCells.Item(1).Value), frmMain.DataGridView3.SelectedCells.Item(0).Value.ToString, frmMain.DataGridView3.SelectedCells.Item(2).Value.ToString))
                ' The payment takes the receipt's number, series and date, and IncaseazaFactura
                ' receives the same converted amount as the cash-register entry, so both stay
                ' equal to amount × rate.
                InsertIncasare(nFacturaID, "Numerar cu chitanţă", Me.NumericUpDown1.Value.ToString, Me.TextBox1.Text, Me.DateTimePicker1.Value.ToString, _
                               Me.NumericUpDown2.Value, Me.ComboBox1.Text, Me.NumericUpDown5.Value, _
                               (CDbl(Me.NumericUpDown2.Value) * CDbl(Me.NumericUpDown5.Value)), Me.TextBox3.Text)
                IncaseazaFactura(nFacturaID, CDbl(Me.NumericUpDown2.Value) * CDbl(Me.NumericUpDown5.Value))
                SQL.InsertOperatiune("Adăugare încasare", "încasare", Me.NumericUpDown1.Value.ToString & "/" & Me.DateTimePicker1.Text & " - " & Me.TextBox1.Text)
            End If
        ElseIf FormType = 1 Then    'modificare inregistrare
            'verificare inregistrari duplicat aici
            If ExistaNrSerieDataIDChitantaDuplicata(Me.NumericUpDown1.Value.ToString, Me.TextBox1.Text, Me.DateTimePicker1.Value.Year.ToString, frmMain.DataGridView4.SelectedCells.Item(15).Value.ToString) = True Then
                Me.Cursor = Cursors.Arrow
                MsgBox("Numărul şi seria chitanţei au mai fost folosite în anul " & Me.DateTimePicker1.Value.Year.ToString & "!", MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, "pelvoDor PRO")
                Me.TextBox1.Focus()
                FlashNumericUpDown(Me.NumericUpDown1)
                Exit Sub
            End If

            'daca exista o incasare care s-a creat automat din chitanta atunci modifica si ea automat
            'in tabela Incasari
            If ChitantaEsteLegataDeIncasari(frmMain.DataGridView4.SelectedCells.Item(1).Value.ToString, frmMain.DataGridView4.SelectedCells.Item(0).Value.ToString, Format(frmMain.DataGridView4.SelectedCells.Item(2).Value, "dd.MM.yyyy")) = True Then
                ' The linked payment is rebuilt rather than edited: its ID is read first, using
                ' the old series, number and date from the grid, then the old payment is deleted,
                ' and a new one is inserted under that ID with the current values.
                Dim nIncasareID As Integer = Get_FacturaID_NumerarCuChitanta(frmMain.DataGridView4.SelectedCells.Item(1).Value.ToString, frmMain.DataGridView4.SelectedCells.Item(0).Value.ToString, Format(frmMain.DataGridView4.SelectedCells.Item(2).Value, "dd.MM.yyyy"))
                StergeIncasareLegataDeChitanta(frmMain.DataGridView4.SelectedCells.Item(1).Value.ToString, frmMain.DataGridView4.SelectedCells.Item(0).Value.ToString, Format(frmMain.DataGridView4.SelectedCells.Item(2).Value, "dd.MM.yyyy"))
                'modifica incasarea legata de cea chitanta
                InsertIncasare(nIncasareID, "Numerar cu chitanţă", Me.NumericUpDown1.Value.ToString, Me.TextBox1.Text, Me.DateTimePicker1.Value.ToString, _
                               Me.NumericUpDown2.Value, Me.ComboBox1.Text, Me.NumericUpDown5.Value, _
                               (CDbl(Me.NumericUpDown2.Value) * CDbl(Me.NumericUpDown5.Value)), Me.TextBox3.Text)
                SQL.InsertOperatiune("Modificare încasare", "încasare", Me.NumericUpDown1.Value.ToString & "/" & Me.DateTimePicker1.Text & " - " & Me.TextBox1.Text)
            End If

            SQL.InsertOperatiune("Modificare chitanţă", "chitanţă", Me.NumericUpDown1.Value.ToString & "/" & Me.DateTimePicker1.Text & " - " & Me.TextBox1.Text)
            ' Unlike add mode, the save here goes through the bound row that EndEdit committed
            ' above, including the user and timestamp labels.
            Me.ChitanteTableAdapter.Update(DsChitante.Chitante)
        End If
        Me.DialogResult = Windows.Forms.DialogResult.OK
    End Sub
#End Region
#Region "Sql queries"
    ''' <summary>
    ''' Fills the buyer fields from Clienti by exact name using a parameterized query; if several
    ''' clients share the name the last row read wins, and with no match the fields keep their
    ''' values.
    ''' </summary>
    Private Sub ComboBox4_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox4.SelectedIndexChanged
        'completeaza campurile firmei cu informatiile din Nomenclatorul clienti
        Dim connString As String = My.Settings.Item("pelvoDorConnectionString")
        Me.Cursor = Cursors.WaitCursor
        Dim sqlConn As New SqlClient.SqlConnection(connString)
        Dim sqlComm As New SqlClient.SqlCommand
        Try
            sqlConn.Open()
            sqlComm = sqlConn.CreateCommand
            sqlComm.CommandText = "SELECT NrRegCom, CIF_CNP, Sediul, " & _
                                  "Judetul FROM Clienti " & _
                                  "WHERE Denumire=@Denumire"
            sqlComm.Parameters.AddWithValue("@Denumire", Me.ComboBox4.Text)

            Dim SQLReader As SqlClient.SqlDataReader = sqlComm.ExecuteReader
            While SQLReader.Read
                Me.TextBox2.Text = SQLReader.Item(0).ToString
                Me.TextBox8.Text = SQLReader.Item(1).ToString
                Me.TextBox10.Text = SQLReader.Item(2).ToString
                Me.ComboBox3.Text = SQLReader.Item(3).ToString
            End While
            ' The reader is closed on the success path before the Finally block closes the
            ' connection and disposes the connection and command.
            SQLReader.Close()
            Me.Cursor = Cursors.Arrow
        Catch ex As Exception
            Me.Cursor = Cursors.Arrow
            MsgBox("Eroare (GetClientInfo): " & vbCrLf & "Sursă: " & ex.Source & vbCrLf & "Mesaj: " & ex.Message, MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, "pelvoDor PRO")
        Finally
            sqlConn.Close()
            sqlConn.Dispose()
            sqlComm.Dispose()
        End Try
    End Sub


#End Region

End Class
