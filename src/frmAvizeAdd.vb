Imports System.Data.SqlClient

Public Class frmAvizeAdd
    Public FormType As Integer          '0 = AddForm; 1 = ModifyForm
    ''' <summary>
    ''' Stays False until the Shown event. The SelectedIndexChanged handlers check it, so filling
    ''' the combo boxes and loading the record during Load does not start lookups that would
    ''' overwrite the stored buyer or delegate data.
    ''' </summary>
    Dim bLoaded As Boolean

#Region "Public property"
    ''' <summary>
    ''' Loads the record before showing. If this is the first show, the Load handler runs LoadData
    ''' again, which does no harm because the product grid is cleared before it is refilled. A
    ''' non-numeric id makes CInt throw.
    ''' </summary>
    Public Overloads Sub Show(ByVal sDataId As String)
        DataID = CInt(sDataId)
        LoadData()
        Me.Show()
        Me.BringToFront()
    End Sub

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
    ''' The Load handler runs this after LoadData, so in modify mode the total is computed from the
    ''' product rows already in the grid.
    ''' </summary>
    Private Sub InitializareForma()
        If FormType = 0 Then 'adaugare aviz
            Me.Button22.Text = "&Adaugă"
            Me.Text = "Adaugă aviz de însoţire"
            Me.Label51.Text = sUtilizatorCurent
            Me.Label55.Visible = False
            Me.Label51.Visible = False
            Me.Label43.Visible = False

            'numarul si seria avizului
            If AvizeTableAdapter.maxNr = 0 Then
                ' When maxNr is 0 the number comes from the NumarPornireAvize setting ("100" gives
                ' 100, an empty setting gives 1); otherwise it is maxNr + 1, e.g. 57 gives 58.
                If Get_InfoFirma("NumarPornireAvize") = "" Then NumericUpDown1.Value = 1 Else NumericUpDown1.Value = CDec(Val(Get_InfoFirma("NumarPornireAvize")))
            Else
                NumericUpDown1.Value = AvizeTableAdapter.maxNr + 1
            End If
            TextBox1.Text = Get_InfoFirma("SerieAvize")

            'datele implicite: intocmit de si mentiunile avizului
            Dim asSettings As New AppSettings(AppSettings.Config.PrivateFile)
            ComboBox5.Text = asSettings.GetSetting("sNumeElaborator")
            ComboBox2.Text = asSettings.GetSetting("sTipActIdentitateElaborator")
            TextBox3.Text = asSettings.GetSetting("sSeriaActIdentitateElaborator")
            TextBox4.Text = asSettings.GetSetting("sNrActIdentitateElaborator")
            TextBox9.Text = asSettings.GetSetting("sCNPElaborator")
            TextBox18.Text = asSettings.GetSetting("sMentiuniAvizDeInsotire")
        Else 'modificare aviz
            Me.Button22.Text = "&Modifică"
            Me.Text = "Modifică aviz de însoţire"
            ' Only the "Utilizator normal" user type is limited by the stored right; every other
            ' user type keeps the button enabled.
            If sTipUtilizator = "Utilizator normal" Then Me.Button22.Enabled = GetUserRightValue("Drepturi", nUserID, "Avize", "Modifica")
            CalculeazaTotaluriAviz(DataGridView3, Label26)
        End If
    End Sub

    ''' <summary>
    ''' Looks up the buyer by exact name. If several clients share the name, the fields end up with
    ''' the last row read; if none match, the fields keep their current values.
    ''' </summary>
    Private Sub GetClientInfo()
        Dim sConString As String = My.Settings.pelvoDorConnectionString
        Dim osqlCommand As New SqlCommand
        Me.Cursor = Cursors.WaitCursor
        Dim osqlConnection = New SqlConnection(sConString)

        Try
            osqlConnection.Open()
            osqlCommand = osqlConnection.CreateCommand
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
            ' The cursor is reset on both the success path and the error path, and the Finally
            ' block then closes and disposes the connection and the command either way.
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
    Public Sub LoadData()
        SQL.PopuleazaComboBoxCuClienti(ComboBox4)
        SQL.PopuleazaComboBoxCuDelegati(ComboBox6)
        SQL.PopuleazaComboBoxCuAngajati(ComboBox5)

        ' A DataID of 0 (add mode) skips loading and leaves the grid as it is.
        If DataID > 0 Then
            AvizeTableAdapter.FillByAvizID(DsAvize.Avize, DataID)
            'produsele/serviciile avizului, cate 5 valori pe linie
            Get_PS_Aviz(DataID.ToString)
            ' Get_PS_Aviz leaves the products in the shared arr list as a flat run of five strings
            ' per product, so the length must be a multiple of five; e.g. 10 entries give rows
            ' starting at indices 0 and 5.
            Dim s2() As String = CType(arr.ToArray(GetType(String)), String())
            ' Clearing first stops a second LoadData call (Show followed by Load) from duplicating
            ' the rows.
            DataGridView3.Rows.Clear()
            For i As Integer = 0 To s2.Length - 1 Step 5
                DataGridView3.Rows.Add(s2(i), s2(i + 1), s2(i + 2), s2(i + 3), s2(i + 4))
            Next
        End If
    End Sub

    Private Sub frmAvizeAdd_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' LoadData must run before InitializareForma, because InitializareForma totals the grid in
        ' modify mode.
        PreiaNumereleTastate(Me)
        LoadData()
        SetZeroTime(DateTimePicker1)
        InitializareForma()
    End Sub

    Private Sub frmAvizeAdd_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        ' From this point on, a change of buyer or delegate fills the related fields from the
        ' database.
        bLoaded = True
    End Sub

    Private Sub frmAvizeAdd_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Every close disposes the form, so a closed instance cannot be shown again.
        Me.Dispose()
    End Sub
#End Region

#Region "Produse/servicii"
    'Adauga produs/serviciu
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' arr is the shared channel with frmAvizePSAdd. It is cleared so that an empty list after
        ' the dialog means nothing was entered, while a non-empty list is read as the five values
        ' of one new row.
        arr.Clear()
        frmAvizePSAdd.ShowDialog()
        Dim s2() As String = CType(arr.ToArray(GetType(String)), String())
        If s2.Length <> 0 Then
            DataGridView3.Rows.Add(s2(0), s2(1), s2(2), s2(3), s2(4))
            CalculeazaTotaluriAviz(DataGridView3, Label26)
        End If
    End Sub

    'Modifica produs/serviciu
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        If DataGridView3.Rows.Count = 0 Then
            MsgBox("Lista cu produse/servicii este goală!", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "Atenţie!")
            Exit Sub
        End If
        arr.Clear()
        ' The dialog receives the current values through arr. Because the first five selected
        ' cells are taken, the selection must contain at least five cells, as it does when a full
        ' row is selected.
        For i As Integer = 0 To 4
            arr.Add(DataGridView3.SelectedCells(i).Value.ToString)
        Next
        ' The shared bModFact flag is set before the dialog opens; nothing in this form clears it
        ' again.
        bModFact = True
        frmAvizePSAdd.ShowDialog()
        Dim s2() As String = CType(arr.ToArray(GetType(String)), String())
        ' Whatever arr holds after the dialog overwrites the same five selected cells, and the
        ' total is then recomputed.
        If s2.Length <> 0 Then
            For i As Integer = 0 To 4
                DataGridView3.SelectedCells(i).Value = s2(i)
            Next
            CalculeazaTotaluriAviz(DataGridView3, Label26)
        End If
    End Sub

    'Sterge produs/serviciu
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        If DataGridView3.Rows.Count = 0 Then
            MsgBox("Lista cu produse/servicii este goală!", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "Atenţie!")
        ElseIf MsgBox("Doriţi să ştergeţi produsul/serviciul '" & DataGridView3.CurrentRow.Cells(0).Value.ToString & "'?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Şterge") = MsgBoxResult.Yes Then
            DataGridView3.Rows.Remove(DataGridView3.CurrentRow)
            CalculeazaTotaluriAviz(DataGridView3, Label26)
        End If
    End Sub
#End Region

#Region "Butoanele principale"
    Private Sub Button22_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button22.Click
        'verificari
        If TextBox1.Text = "" Then
            MsgBox("Introduceţi seria avizului!", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "pelvoDor PRO")
            TextBox1.Focus()
            FlashTextBox(TextBox1)
            Exit Sub
        End If
        ' The number and series must be unique within the year of the aviz date. A new aviz is
        ' checked against all existing ones, while a modified one excludes its own DataID, so
        ' saving unchanged values passes.
        If FormType = 0 Then
            If ExistaNrSerieDataAvizDuplicata(NumericUpDown1.Value.ToString, TextBox1.Text, DateTimePicker1.Value.Year.ToString) = True Then
                MsgBox("Numărul şi seria avizului au mai fost folosite în anul " & DateTimePicker1.Value.Year & "!", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "pelvoDor PRO")
                TextBox1.Focus()
                FlashNumericUpDown(NumericUpDown1)
                Exit Sub
            End If
        Else
            If ExistaNrSerieDataIDAvizDuplicata(NumericUpDown1.Value.ToString, TextBox1.Text, DateTimePicker1.Value.Year.ToString, DataID.ToString) = True Then
                MsgBox("Numărul şi seria avizului au mai fost folosite în anul " & DateTimePicker1.Value.Year & "!", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "pelvoDor PRO")
                TextBox1.Focus()
                FlashNumericUpDown(NumericUpDown1)
                Exit Sub
            End If
        End If
        ' Each failed check shows a message, highlights the control and returns before anything is
        ' written, so the form stays open.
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
            MsgBox("Avizul nu conţine niciun produs/serviciu!", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "pelvoDor PRO")
            FlashDGV(DataGridView3)
            Exit Sub
        End If

        'adaugare automata cumparator in nomenclatorul de clienti
        Dim oSettings As New AppSettings(AppSettings.Config.PrivateFile)
        ' A missing setting counts as enabled, so the buyer is added unless the setting holds
        ' "False". It is added only when no client with this name and CIF/CNP exists.
        If oSettings.GetSetting("bAdaugaAutomatDateInNomenclatorClienti") = "" OrElse CBool(oSettings.GetSetting("bAdaugaAutomatDateInNomenclatorClienti")) Then
            If SQL.ExistaCumparator(ComboBox4.Text, TextBox7.Text) = False Then
                Import.ImportaClienti(ComboBox4.Text, TextBox6.Text, TextBox7.Text, TextBox8.Text, ComboBox3.Text, TextBox10.Text, TextBox11.Text, "", "", "", "", "")
            End If
        End If

        Me.Cursor = Cursors.WaitCursor
        ' The timestamp is written to the label in a fixed invariant format and parsed back with
        ' the same format for the insert or update, so the two format strings must stay identical.
        Label55.Text = Now.ToString("dd.MM.yyyy HH:mm:ss", Globalization.CultureInfo.InvariantCulture)
        Label51.Text = sUtilizatorCurent

        ' Validate and EndEdit push pending control edits into the bound data set before any
        ' values are read.
        Me.Validate()
        Me.AvizeBindingSource.EndEdit()

        Dim nAvizID As Integer
        If FormType = 0 Then
            ' A new aviz is stored with status 0. Its total comes from the label, which CDbl
            ' parses using the current culture.
            AvizeTableAdapter.Insert(TextBox1.Text, Convert.ToInt32(NumericUpDown1.Value), DateTimePicker1.Value, _
                                     ComboBox4.Text, TextBox6.Text, TextBox7.Text, TextBox8.Text, ComboBox3.Text, TextBox10.Text, TextBox11.Text, _
                                     ComboBox6.Text, TextBox13.Text, TextBox14.Text, TextBox15.Text, TextBox16.Text, TextBox17.Text, DateTimePicker2.Value, _
                                     CDbl(Label26.Text), TextBox18.Text, ComboBox5.Text, ComboBox2.Text, TextBox3.Text, TextBox4.Text, TextBox9.Text, 0, _
                                     Label51.Text, DateTime.ParseExact(Label55.Text, "dd.MM.yyyy HH:mm:ss", Globalization.CultureInfo.InvariantCulture))
            ' The new id is read right after the insert and serves as the AvizID of the product
            ' rows written below.
            nAvizID = GetLastAddedID("Avize")
            SQL.InsertOperatiune("Adăugare aviz", "aviz", NumericUpDown1.Value.ToString & "/" & DateTimePicker1.Text & " - " & TextBox1.Text)
        Else
            'statusul avizului (1 = anulat) ramane cel salvat
            AvizeTableAdapter.UpdateAviz(TextBox1.Text, Convert.ToInt32(NumericUpDown1.Value), DateTimePicker1.Value, _
                                     ComboBox4.Text, TextBox6.Text, TextBox7.Text, TextBox8.Text, ComboBox3.Text, TextBox10.Text, TextBox11.Text, _
                                     ComboBox6.Text, TextBox13.Text, TextBox14.Text, TextBox15.Text, TextBox16.Text, TextBox17.Text, DateTimePicker2.Value, _
                                     CDbl(Label26.Text), TextBox18.Text, ComboBox5.Text, ComboBox2.Text, TextBox3.Text, TextBox4.Text, TextBox9.Text, _
                                     If(DsAvize.Avize(0).IsStatusNull, 0, DsAvize.Avize(0).Status), Label51.Text, DateTime.ParseExact(Label55.Text, "dd.MM.yyyy HH:mm:ss", Globalization.CultureInfo.InvariantCulture), DataID)
            ' The aviz keeps its id, so the product rows written below are attached to DataID
            ' again.
            nAvizID = DataID
            'produsele/serviciile vechi se inlocuiesc cu cele din lista
            SQL.StergeDetaliiTabela("ProduseServiciiAviz", "AvizID", nAvizID)
            SQL.InsertOperatiune("Modificare aviz", "aviz", NumericUpDown1.Value.ToString & "/" & DateTimePicker1.Text & " - " & TextBox1.Text)
        End If

        'produsele/serviciile avizului: denumire, U.M., cantitate, pret unitar, valoare
        For Each rPS As DataGridViewRow In DataGridView3.Rows
            ' Quantity, unit price and value go through CDbl with the current culture, so the
            ' cells must hold numbers in that format.
            Import.InsertProduseServiciiAviz(nAvizID, rPS.Cells(0).Value.ToString, rPS.Cells(1).Value.ToString, CDbl(rPS.Cells(2).Value), _
                                             CDbl(rPS.Cells(3).Value), CDbl(rPS.Cells(4).Value))
        Next

        Me.Cursor = Cursors.Arrow
        'formularul se inchide cu OK numai dupa salvare (Button22 nu are DialogResult: Mono inchide formularul inaintea Click)
        Me.DialogResult = Windows.Forms.DialogResult.OK
    End Sub
#End Region

#Region "Cumparator"
    Private Sub ComboBox4_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox4.SelectedIndexChanged
        'datele cumparatorului din nomenclatorul de clienti, numai dupa afisarea formularului
        If bLoaded Then GetClientInfo()
    End Sub

    Private Sub ComboBox6_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox6.SelectedIndexChanged
        'datele delegatului din nomenclatorul de delegati, numai dupa afisarea formularului
        If bLoaded Then CompleteazaDateDelegat(ComboBox6.Text, TextBox13, TextBox14, TextBox15, TextBox16, TextBox17)
    End Sub
#End Region

End Class
