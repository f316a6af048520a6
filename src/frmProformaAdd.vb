Imports System.Data.SqlClient

Public Class frmProformaAdd
    ''' <summary>
    ''' Set by the caller before showing. Zero sets the form up for adding, and any other value for
    ''' modifying; InitializareForma and Button22 both branch on it.
    ''' </summary>
    Public FormType As Integer          '0 = AddForm; 1 = ModifyForm
    ''' <summary>
    ''' Turns True only in Shown. Until then, combo selection events raised while Load fills the
    ''' lists do not trigger client or delegate lookups that would overwrite loaded data.
    ''' </summary>
    Dim bLoaded As Boolean

#Region "Public property"
    ''' <summary>
    ''' Opens an existing proforma. DataID must be set before LoadData, which loads by that ID. On
    ''' the form's first display the Load handler calls LoadData again and refills the same data.
    ''' </summary>
    Public Overloads Sub Show(ByVal sDataId As String)
        DataID = CInt(sDataId)
        LoadData()
        Me.Show()
        Me.BringToFront()
    End Sub

    ''' <summary>
    ''' Stays 0 for a new proforma, and LoadData then reads no header or lines.
    ''' </summary>
    Private _IDValue As Integer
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
    ''' Must run after LoadData, because in modify mode it reads the first loaded Proforme row and
    ''' totals the grid that LoadData filled.
    ''' </summary>
    Private Sub InitializareForma()
        If FormType = 0 Then 'adaugare proforma
            Me.Button22.Text = "&Adaugă"
            Me.Text = "Adaugă proformă"
            Me.Label51.Text = sUtilizatorCurent
            Me.Label55.Visible = False
            Me.Label51.Visible = False
            Me.Label43.Visible = False

            'numarul proformei
            If ProformeTableAdapter.maxNr = 0 Then
                If Get_InfoFirma("NumarPornireProforme") = "" Then NumericUpDown1.Value = 1 Else NumericUpDown1.Value = CDec(Val(Get_InfoFirma("NumarPornireProforme")))
            Else
                NumericUpDown1.Value = ProformeTableAdapter.maxNr + 1
            End If
            ComboBox1.Text = "LEI"

            'datele implicite: intocmit de si mentiunile proformei
            Dim asSettings As New AppSettings(AppSettings.Config.PrivateFile)
            ComboBox5.Text = asSettings.GetSetting("sNumeElaborator")
            ComboBox2.Text = asSettings.GetSetting("sTipActIdentitateElaborator")
            TextBox3.Text = asSettings.GetSetting("sSeriaActIdentitateElaborator")
            TextBox4.Text = asSettings.GetSetting("sNrActIdentitateElaborator")
            TextBox9.Text = asSettings.GetSetting("sCNPElaborator")
            TextBox18.Text = asSettings.GetSetting("sMentiuniProforma")
        Else 'modificare proforma
            Me.Button22.Text = "&Modifică"
            Me.Text = "Modifică proformă"
            ' Normal users can save changes only with the Modifica right on Proforme. Other user
            ' types keep the button enabled.
            If sTipUtilizator = "Utilizator normal" Then Me.Button22.Enabled = GetUserRightValue("Drepturi", nUserID, "Proforme", "Modifica")

            ' A null due date leaves the picker at its current value.
            If DsProforme.Proforme.Count > 0 AndAlso Not DsProforme.Proforme(0).IsDataScadentaNull Then DateTimePicker4.Value = DsProforme.Proforme(0).DataScadenta
            CalculeazaTotaluri(ComboBox1, DataGridView3, Label24, Label21, Label26)
        End If
        ' Keeps the picker's enabled state in step with the due-date checkbox, as its
        ' CheckedChanged handler does later.
        DateTimePicker4.Enabled = CheckBox2.Checked
    End Sub

    ''' <summary>
    ''' Fills the buyer fields from the Clienti row whose Denumire equals ComboBox4's text. With
    ''' several matches the last row read wins, and with none the fields keep their values. Errors
    ''' are shown rather than thrown, and Finally closes the connection either way.
    ''' </summary>
    Private Sub GetClientInfo()
        Dim sConString As String = My.Settings.pelvoDorConnectionString
        Dim osqlCommand As New SqlCommand
        Me.Cursor = Cursors.WaitCursor
        Dim osqlConnection = New SqlConnection(sConString)

        Try
            osqlConnection.Open()
            osqlCommand = osqlConnection.CreateCommand
            ' The name is passed as a parameter, so quotes in a client name cannot break the query
            ' text.
            osqlCommand.CommandText = "SELECT NrRegCom, CIF_CNP, Sediul, Judetul, Contul, Banca FROM Clienti WHERE Denumire=@Denumire"
            osqlCommand.Parameters.AddWithValue("@Denumire", ComboBox4.Text)
            Dim oReader As SqlDataReader = osqlCommand.ExecuteReader()
            While oReader.Read()
                TextBox6.Text = oReader(0).ToString
                TextBox7.Text = oReader(1).ToString
                TextBox8.Text = oReader(2).ToString
                ComboBox3.Text = oReader(3).ToString
                TextBox10.Text = oReader(4).ToString
                TextBox11.Text = oReader(5).ToString
            End While
            oReader.Close()
            Me.Cursor = Cursors.Arrow
        Catch ex As Exception
            Me.Cursor = Cursors.Arrow
            MsgBox("Eroare (GetClientInfo): " & vbCrLf & "Sursă: " & ex.Source & vbCrLf & "Mesaj: " & ex.Message, MsgBoxStyle.Exclamation, "pelvoDor PRO")
        Finally
            osqlConnection.Close()
            osqlConnection.Dispose()
            osqlCommand.Dispose()
        End Try
    End Sub
#End Region

#Region "Load & Form Closing events"
    ''' <summary>
    ''' Fills the client, delegate and employee lists, then, for an existing proforma, its header
    ''' row and product lines. Get_PS_Proforma leaves the lines in the shared arr list, taken seven
    ''' at a time. For example, 14 values give two grid rows, from s2(0..6) and s2(7..13).
    ''' </summary>
    Public Sub LoadData()
        SQL.PopuleazaComboBoxCuClienti(ComboBox4)
        SQL.PopuleazaComboBoxCuDelegati(ComboBox6)
        SQL.PopuleazaComboBoxCuAngajati(ComboBox5)

        If DataID > 0 Then
            ProformeTableAdapter.FillByProformaID(DsProforme.Proforme, DataID)
            'produsele/serviciile proformei, cate 7 valori pe linie
            Get_PS_Proforma(DataID.ToString)
            Dim s2() As String = CType(arr.ToArray(GetType(String)), String())
            ' Clearing first stops the grid from doubling when LoadData runs a second time.
            DataGridView3.Rows.Clear()
            For i As Integer = 0 To s2.Length - 1 Step 7
                DataGridView3.Rows.Add(s2(i), s2(i + 1), s2(i + 2), s2(i + 3), s2(i + 4), s2(i + 5), s2(i + 6))
            Next
        End If
    End Sub

    Private Sub frmProformaAdd_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Order matters: LoadData fills DsProforme before InitializareForma reads it, and
        ' SetZeroTime runs on both pickers before InitializareForma may set the due date.
        PreiaNumereleTastate(Me)
        LoadData()
        SetZeroTime(DateTimePicker1)
        SetZeroTime(DateTimePicker4)
        InitializareForma()
    End Sub

    Private Sub frmProformaAdd_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        ' From here on, choosing a client or a delegate fills in the related fields.
        bLoaded = True
    End Sub

    Private Sub frmProformaAdd_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Me.Dispose()
    End Sub
#End Region

#Region "Produse/servicii"
    'Adauga produs/serviciu
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' arr is the shared hand-off with frmProformaAddProdus. It is cleared here and comes back
        ' with seven values when the dialog supplies a line; if it comes back empty, no row is
        ' added.
        arr.Clear()
        frmProformaAddProdus.ShowDialog()
        Dim s2() As String = CType(arr.ToArray(GetType(String)), String())
        If s2.Length <> 0 Then
            DataGridView3.Rows.Add(s2(0), s2(1), s2(2), s2(3), s2(4), s2(5), s2(6))
            CalculeazaTotaluri(ComboBox1, DataGridView3, Label24, Label21, Label26)
        End If
    End Sub

    'Modifica produs/serviciu
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        ' The values are read from SelectedCells(0..6) and written back to the same cells in the
        ' same order, so the edit lands on the cells that were selected.
        If DataGridView3.Rows.Count = 0 Then
            MsgBox("Lista cu produse/servicii este goală!", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "Atenţie!")
            Exit Sub
        End If
        arr.Clear()
        For i As Integer = 0 To 6
            arr.Add(DataGridView3.SelectedCells(i).Value.ToString)
        Next
        bModFact = True
        frmProformaAddProdus.ShowDialog()
        Dim s2() As String = CType(arr.ToArray(GetType(String)), String())
        ' An empty arr on return leaves the line and the totals as they were.
        If s2.Length <> 0 Then
            For i As Integer = 0 To 6
                DataGridView3.SelectedCells(i).Value = s2(i)
            Next
            CalculeazaTotaluri(ComboBox1, DataGridView3, Label24, Label21, Label26)
        End If
    End Sub

    'Sterge produs/serviciu
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        ' Confirmation names the line by its first column, and totals are recomputed from the rows
        ' that remain.
        If DataGridView3.Rows.Count = 0 Then
            MsgBox("Lista cu produse/servicii este goală!", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "Atenţie!")
        ElseIf MsgBox("Doriţi să ştergeţi produsul/serviciul '" & DataGridView3.CurrentRow.Cells(0).Value.ToString & "'?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Şterge") = MsgBoxResult.Yes Then
            DataGridView3.Rows.Remove(DataGridView3.CurrentRow)
            CalculeazaTotaluri(ComboBox1, DataGridView3, Label24, Label21, Label26)
        End If
    End Sub
#End Region

#Region "Butoanele principale"
    ''' <summary>
    ''' Validates the form, stopping at the first failing field, which is flashed. It may add the
    ''' buyer to the clients list, saves the header, then rewrites the product lines from the grid.
    ''' The proforma number must be unique within the year of the proforma date.
    ''' </summary>
    Private Sub Button22_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button22.Click
        'verificari
        If FormType = 0 Then
            If ExistaNrDataProformaDuplicata(NumericUpDown1.Value.ToString, DateTimePicker1.Value.Year.ToString) = True Then
                MsgBox("Numărul proformei a mai fost folosit în anul " & DateTimePicker1.Value.Year & "!", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "pelvoDor PRO")
                FlashNumericUpDown(NumericUpDown1)
                Exit Sub
            End If
        Else
            ' Passing DataID leaves this proforma out of the check, so it can keep its own number;
            ' proforma 15 can be saved again as 15 in the same year.
            If ExistaNrDataIDProformaDuplicata(NumericUpDown1.Value.ToString, DateTimePicker1.Value.Year.ToString, DataID.ToString) = True Then
                MsgBox("Numărul proformei a mai fost folosit în anul " & DateTimePicker1.Value.Year & "!", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "pelvoDor PRO")
                FlashNumericUpDown(NumericUpDown1)
                Exit Sub
            End If
        End If
        If ComboBox1.Text = "" Then
            MsgBox("Selectaţi moneda!", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "pelvoDor PRO")
            ComboBox1.Focus()
            FlashComboBox(ComboBox1)
            Exit Sub
        End If
        If ComboBox4.Text = "" Then
            MsgBox("Introduceţi denumirea/numele cumpărătorului!", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "pelvoDor PRO")
            ComboBox4.Focus()
            FlashComboBox(ComboBox4)
            Exit Sub
        End If
        If TextBox7.Text = "" Then
            MsgBox("Introduceţi CIF/CNP cumpărătorului!", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "pelvoDor PRO")
            TextBox7.Focus()
            FlashTextBox(TextBox7)
            Exit Sub
        End If
        If TextBox8.Text = "" Then
            MsgBox("Introduceţi sediul cumpărătorului!", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "pelvoDor PRO")
            TextBox8.Focus()
            FlashTextBox(TextBox8)
            Exit Sub
        End If
        If ComboBox3.Text = "" Then
            MsgBox("Introduceţi judeţul cumpărătorului!", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "pelvoDor PRO")
            ComboBox3.Focus()
            FlashComboBox(ComboBox3)
            Exit Sub
        End If
        If DataGridView3.Rows.Count = 0 Then
            MsgBox("Proforma nu conţine niciun produs/serviciu!", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "pelvoDor PRO")
            FlashDGV(DataGridView3)
            Exit Sub
        End If

        'adaugare automata cumparator in nomenclatorul de clienti
        Dim oSettings As New AppSettings(AppSettings.Config.PrivateFile)
        ' An unset setting counts as on, and only a value that CBool reads as False turns
        ' automatic client entry off. A buyer already present under the same name and CIF/CNP is
        ' not added again.
        If oSettings.GetSetting("bAdaugaAutomatDateInNomenclatorClienti") = "" OrElse CBool(oSettings.GetSetting("bAdaugaAutomatDateInNomenclatorClienti")) Then
            If SQL.ExistaCumparator(ComboBox4.Text, TextBox7.Text) = False Then
                Import.ImportaClienti(ComboBox4.Text, TextBox6.Text, TextBox7.Text, TextBox8.Text, ComboBox3.Text, TextBox10.Text, TextBox11.Text, "", "", "", "", "")
            End If
        End If

        Me.Cursor = Cursors.WaitCursor
        ' The timestamp is written to Label55 and parsed back with the same invariant format, so
        ' the saved value has whole seconds and matches what the label shows.
        Label55.Text = Now.ToString("dd.MM.yyyy HH:mm:ss", Globalization.CultureInfo.InvariantCulture)
        Label51.Text = sUtilizatorCurent

        ' Stays Nothing when the due date is off, so no picker value is saved for it.
        Dim DataScadenta = Nothing
        If CheckBox2.Checked Then DataScadenta = DateTimePicker4.Value

        ' Commits any edit still pending in bound controls before the values are passed to the
        ' adapter.
        Me.Validate()
        Me.ProformeBindingSource.EndEdit()

        Dim nProformaID As Integer
        If FormType = 0 Then
            ProformeTableAdapter.Insert(Convert.ToInt32(NumericUpDown1.Value), DateTimePicker1.Value, CheckBox2.Checked, DataScadenta, _
                                        ComboBox4.Text, TextBox6.Text, TextBox7.Text, TextBox8.Text, ComboBox3.Text, TextBox10.Text, TextBox11.Text, _
                                        ComboBox6.Text, TextBox13.Text, TextBox14.Text, TextBox15.Text, TextBox16.Text, TextBox17.Text, DateTimePicker2.Value, _
                                        CDbl(Label24.Text), CDbl(Label21.Text), CDbl(Label26.Text), TextBox18.Text, ComboBox1.Text, NumericUpDown5.Value, _
                                        ComboBox5.Text, ComboBox2.Text, TextBox3.Text, TextBox4.Text, TextBox9.Text, Label51.Text, DateTime.ParseExact(Label55.Text, "dd.MM.yyyy HH:mm:ss", Globalization.CultureInfo.InvariantCulture))
            ' The new header's ID is read back so that the product lines inserted below can refer
            ' to it.
            nProformaID = GetLastAddedID("Proforme")
            SQL.InsertOperatiune("Adăugare proformă", "proformă", NumericUpDown1.Value.ToString & "/" & DateTimePicker1.Text)
        Else
            ProformeTableAdapter.UpdateProforma(Convert.ToInt32(NumericUpDown1.Value), DateTimePicker1.Value, CheckBox2.Checked, DataScadenta, _
                                        ComboBox4.Text, TextBox6.Text, TextBox7.Text, TextBox8.Text, ComboBox3.Text, TextBox10.Text, TextBox11.Text, _
                                        ComboBox6.Text, TextBox13.Text, TextBox14.Text, TextBox15.Text, TextBox16.Text, TextBox17.Text, DateTimePicker2.Value, _
                                        CDbl(Label24.Text), CDbl(Label21.Text), CDbl(Label26.Text), TextBox18.Text, ComboBox1.Text, NumericUpDown5.Value, _
                                        ComboBox5.Text, ComboBox2.Text, TextBox3.Text, TextBox4.Text, TextBox9.Text, Label51.Text, DateTime.ParseExact(Label55.Text, "dd.MM.yyyy HH:mm:ss", Globalization.CultureInfo.InvariantCulture), DataID)
            nProformaID = DataID
            'produsele/serviciile vechi se inlocuiesc cu cele din lista
            SQL.StergeDetaliiTabela("ProduseServiciiProforma", "ProformaID", nProformaID)
            SQL.InsertOperatiune("Modificare proformă", "proformă", NumericUpDown1.Value.ToString & "/" & DateTimePicker1.Text)
        End If

        'produsele/serviciile proformei: denumire, U.M., cantitate, pret unitar, valoare, cota T.V.A., valoare T.V.A.
        For Each rPS As DataGridViewRow In DataGridView3.Rows
            ' Cells 2, 3, 4 and 6 are converted with CDbl, while cell 5, the VAT rate, is passed
            ' as text.
            Import.InsertProduseServiciiProforma(nProformaID, rPS.Cells(0).Value.ToString, rPS.Cells(1).Value.ToString, CDbl(rPS.Cells(2).Value), _
                                                 CDbl(rPS.Cells(3).Value), CDbl(rPS.Cells(4).Value), rPS.Cells(5).Value.ToString, CDbl(rPS.Cells(6).Value))
        Next

        ' Setting DialogResult just below is the only success signal to the caller; every
        ' validation failure above exits without it.
        Me.Cursor = Cursors.Arrow
        'formularul se inchide cu OK numai dupa salvare (Button22 nu are DialogResult: Mono inchide formularul inaintea Click)
        Me.DialogResult = Windows.Forms.DialogResult.OK
    End Sub
#End Region

#Region "Cumparator si moneda"
    Private Sub ComboBox4_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox4.SelectedIndexChanged
        'datele cumparatorului din nomenclatorul de clienti, numai dupa afisarea formularului
        If bLoaded Then GetClientInfo()
    End Sub

    Private Sub ComboBox6_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox6.SelectedIndexChanged
        'datele delegatului din nomenclatorul de delegati, numai dupa afisarea formularului
        If bLoaded Then CompleteazaDateDelegat(ComboBox6.Text, TextBox13, TextBox14, TextBox15, TextBox16, TextBox17)
    End Sub

    ''' <summary>
    ''' Choosing LEI sets NumericUpDown5, saved right after the currency, to 1. Other currencies
    ''' keep whatever value it holds.
    ''' </summary>
    Private Sub ComboBox1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBox1.SelectedIndexChanged
        If ComboBox1.Text = "LEI" Then NumericUpDown5.Value = 1.0
    End Sub

    ''' <summary>
    ''' When unchecked, the picker's value is ignored, because Button22 then saves Nothing as the
    ''' due date.
    ''' </summary>
    Private Sub CheckBox2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox2.CheckedChanged
        DateTimePicker4.Enabled = CheckBox2.Checked
    End Sub
#End Region

End Class
