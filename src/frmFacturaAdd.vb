Partial Public Class frmFacturaAdd
    Inherits System.Windows.Forms.Form

    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox
    Friend WithEvents DataGridView3 As System.Windows.Forms.DataGridView

    ''' <summary>
    ''' Read only by InitializareForma, where the value 0 takes the add branch and any other value
    ''' takes the modify branch.
    ''' </summary>
    Public FormType As Integer          '0 = AddForm; 1 = ModifyForm

    Private _IDValue As Integer
    ''' <summary>
    ''' Stays 0 until a caller sets it, and LoadData loads an existing invoice only when the value
    ''' is positive.
    ''' </summary>
    Public Property DataID() As Integer
        Get
            DataID = _IDValue
        End Get
        Set(ByVal value As Integer)
            _IDValue = value
        End Set
    End Property

    ''' <summary>
    ''' Must run before InitializareForma, because the modify branch there reads
    ''' DsFacturi.Facturi(0) and computes totals from the grid rows filled here.
    ''' </summary>
    Public Sub LoadData()
        SQL.PopuleazaComboBoxCuClienti(ComboBox4)
        SQL.PopuleazaComboBoxCuDelegati(ComboBox6)
        SQL.PopuleazaComboBoxCuAngajati(ComboBox5)

        If DataID > 0 Then
            FacturiTableAdapter.FillByFacturaID(DsFacturi.Facturi, DataID)
            'produsele/serviciile facturii, cate 7 valori pe linie
            Get_PS_Factura(DataID.ToString)
            ' Get_PS_Factura leaves the invoice lines in the shared list arr as one flat run of
            ' strings, seven per row. For example, 14 strings give two rows, read at i = 0 and i =
            ' 7.
            Dim array() As String = CType(arr.ToArray(GetType(String)), String())
            ' Clearing first means a repeated call does not duplicate the rows.
            DataGridView3.Rows.Clear()
            For i As Integer = 0 To array.Length - 1 Step 7
                DataGridView3.Rows.Add(array(i), array(i + 1), array(i + 2), array(i + 3), array(i + 4), array(i + 5), array(i + 6))
            Next
        End If
    End Sub

    Private Sub InitializareForma()
        ' Read from the private settings file and used only in the add branch, as defaults for a
        ' new invoice.
        Dim asSettings As New AppSettings(AppSettings.Config.PrivateFile)
        If FormType = 0 Then 'adaugare factura
            Me.Button22.Text = "&Adaugă"
            Me.Text = "Adaugă factură"
            Me.Label51.Text = sUtilizatorCurent
            Me.Label55.Visible = False
            Me.Label51.Visible = False
            Me.Label43.Visible = False

            'numarul si seria facturii
            If FacturiTableAdapter.maxNr = 0 Then
                ' When maxNr is 0, numbering starts from the company's NumarPornireFacturi, or
                ' from 1 if that is empty. Val turns non-numeric text into 0. Otherwise the next
                ' number is maxNr + 1, so a maxNr of 41 gives 42.
                If Get_InfoFirma("NumarPornireFacturi") = "" Then NumericUpDown1.Value = 1 Else NumericUpDown1.Value = CDec(Val(Get_InfoFirma("NumarPornireFacturi")))
            Else
                ' Continues the existing sequence, one past the highest number reported by
                ' FacturiTableAdapter.maxNr.
                NumericUpDown1.Value = FacturiTableAdapter.maxNr + 1
            End If
            TextBox1.Text = Get_InfoFirma("SerieFacturi")

            'Setări pentru Bif. de Ieşire şi Chitanţă
            If asSettings.GetSetting("bBifDS") = "" Then
                CheckBox2.Checked = False
            Else : CheckBox2.Checked = asSettings.GetSetting("bBifDS")
            End If
            ' The due date moves forward only when bValDSCheck is non-empty. For example, a bValDS
            ' of "30" sets the picker 30 days past its zero-time value from Load.
            If asSettings.GetSetting("bValDSCheck") <> "" Then
                If asSettings.GetSetting("bValDS") <> "" Then _
                                DateTimePicker4.Value = DateTimePicker4.Value.AddDays(Val(asSettings.GetSetting("bValDS")))
            End If
            ' An empty setting leaves the box unchecked. Any other text is converted implicitly to
            ' Boolean.
            If asSettings.GetSetting("bBifCht") = "" Then
                CheckBox1.Checked = False
            Else : CheckBox1.Checked = asSettings.GetSetting("bBifCht")
            End If
            ComboBox1.Text = "LEI"

            'datele implicite: intocmit de si mentiunile facturii
            ComboBox5.Text = asSettings.GetSetting("sNumeElaborator")
            ComboBox2.Text = asSettings.GetSetting("sTipActIdentitateElaborator")
            TextBox3.Text = asSettings.GetSetting("sSeriaActIdentitateElaborator")
            TextBox4.Text = asSettings.GetSetting("sNrActIdentitateElaborator")
            TextBox9.Text = asSettings.GetSetting("sCNPElaborator")
            TextBox18.Text = asSettings.GetSetting("sMentiuniFactura")

            ' A new invoice has no lines, so the three total labels show zero in the sZecimale
            ' format.
            Dim gTotal1 As Double = 0
            Label24.Text = gTotal1.ToString(sZecimale)
            Label21.Text = gTotal1.ToString(sZecimale)
            Label26.Text = gTotal1.ToString(sZecimale)
        Else 'modificare factura
            Me.Button22.Text = "&Modifică"
            Me.Text = "Modifică factură"
            ' Only the "Utilizator normal" user type gets the save button gated by the stored
            ' right. Other user types keep it enabled.
            If sTipUtilizator = "Utilizator normal" Then Me.Button22.Enabled = GetUserRightValue("Drepturi", nUserID, "Facturi", "Modifica")

            ' The receipt fields are copied only when Chk_Chitanta is non-null and true. Otherwise
            ' TextBox22 stays as it was, and the block below can propose a fresh receipt series
            ' and number.
            If DsFacturi.Facturi.Count > 0 Then
                Dim rFactura As dsFacturi.FacturiRow = DsFacturi.Facturi(0)
                If Not rFactura.IsDataScadentaNull Then DateTimePicker4.Value = rFactura.DataScadenta
                If Not rFactura.IsChk_ChitantaNull AndAlso rFactura.Chk_Chitanta Then
                    TextBox22.Text = rFactura.Serie_Chitanta
                    NumericUpDown3.Value = rFactura.Numar_Chitanta
                    DateTimePicker3.Value = rFactura.Data_Chitanta
                End If
            End If
            ' Recomputes the totals from the rows that LoadData put into the grid.
            CalculeazaTotaluri(ComboBox1, DataGridView3, Label24, Label21, Label26)
        End If

        'chitanta noua: seria si numarul urmator
        If TextBox22.Text = "" Then
            ' Runs whenever no receipt series has been filled in. It applies the same rule as for
            ' invoice numbers: NumarPornireChitante or 1 when ChitanteTableAdapter.maxNr is 0,
            ' otherwise maxNr + 1.
            TextBox22.Text = Get_InfoFirma("SerieChitante")
            If ChitanteTableAdapter.maxNr = 0 Then
                If Get_InfoFirma("NumarPornireChitante") = "" Then NumericUpDown3.Value = 1 Else NumericUpDown3.Value = CDec(Val(Get_InfoFirma("NumarPornireChitante")))
            Else
                NumericUpDown3.Value = ChitanteTableAdapter.maxNr + 1
            End If
        End If

        ' Syncs the enabled states explicitly. Setting Checked to the value it already has raises
        ' no CheckedChanged, so the handlers below would not do it.
        GroupBox6.Enabled = CheckBox1.Checked
        DateTimePicker4.Enabled = CheckBox2.Checked
    End Sub

    Private Sub frmFacturaAdd_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The pickers get zero time before InitializareForma adds the bValDS days to
        ' DateTimePicker4. LoadData also has to come before InitializareForma.
        PreiaNumereleTastate(Me)
        SetZeroTime(DateTimePicker1)
        SetZeroTime(DateTimePicker3)
        SetZeroTime(DateTimePicker4)

        LoadData()
        InitializareForma()
    End Sub

    Private Sub frmFacturaAdd_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Button22_Click closes the form with OK only after a save; a failed check leaves it open.
        Me.Dispose()
    End Sub

    'Adauga produs/serviciu
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Emptied so that, after the dialog closes, an empty arr means no line was added. A filled
        ' arr supplies the seven column values.
        arr.Clear()
        frmFacturaAddPS.ShowDialog()
        Dim s2() As String = CType(arr.ToArray(GetType(String)), String())
        If Not s2.Length = 0 Then
            DataGridView3.Rows.Add(s2(0), s2(1), s2(2), s2(3), s2(4), s2(5), s2(6))
            CalculeazaTotaluri(ComboBox1, DataGridView3, Label24, Label21, Label26)
        End If
    End Sub

    'Modifica produs/serviciu
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        If DataGridView3.Rows.Count = 0 Then
            MsgBox("Lista cu produse/servicii este goală!", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "Atenţie!")
            Exit Sub
        End If

        arr.Clear()
        ' Preloads arr with the selected row's seven cells in column order. This requires at least
        ' seven selected cells.
        For i As Integer = 0 To 6
            arr.Add(DataGridView3.SelectedCells(i).Value.ToString)
        Next
        bModFact = True
        frmFacturaAddPS.ShowDialog()
        Dim s2() As String = CType(arr.ToArray(GetType(String)), String())
        ' An empty arr leaves the selected row and the totals untouched. Otherwise the seven
        ' values overwrite the cells in the same order they were read.
        If Not s2.Length = 0 Then
            For i As Integer = 0 To 6
                DataGridView3.SelectedCells(i).Value = s2(i)
            Next
            CalculeazaTotaluri(ComboBox1, DataGridView3, Label24, Label21, Label26)
        End If
    End Sub

    'Limitarea accesului la câmpurile CHITANŢĂ şi DATA SCADENTĂ
    Private Sub CheckBox1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox1.CheckedChanged
        GroupBox6.Enabled = CheckBox1.Checked
    End Sub

    Private Sub CheckBox2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox2.CheckedChanged
        DateTimePicker4.Enabled = CheckBox2.Checked
    End Sub

    Private Sub ComboBox4_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox4.SelectedIndexChanged
        'datele cumparatorului din nomenclatorul de clienti, numai dupa afisarea formularului
        If bLoaded Then GetClientInfo()
    End Sub

    Private Sub ComboBox6_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox6.SelectedIndexChanged
        'datele delegatului din nomenclatorul de delegati, numai dupa afisarea formularului
        If bLoaded Then CompleteazaDateDelegat(ComboBox6.Text, TextBox13, TextBox14, TextBox15, TextBox16, TextBox17)
    End Sub

    ''' <summary>
    ''' Cancels the receipts behind the collections of the invoice selected in frmMain.DataGridView3
    ''' and deletes those collections, before the edited invoice gets its own receipt.
    ''' </summary>
    Private Sub AnuleazaChitanteIncasari()
        ' The invoice is identified from the row selected in frmMain.DataGridView3 (cells 1, 0 and
        ' 2), not from DataID.
        Dim nFacturaID As Integer = Get_FacturaIDFromSituatii(frmMain.DataGridView3.SelectedCells(1).Value, frmMain.DataGridView3.SelectedCells(0).Value.ToString, frmMain.DataGridView3.SelectedCells(2).Value)
        Dim dtIncasari As New DataTable
        ' The FacturaID is passed as a parameter. The collections are read into a local table
        ' before any deletion happens.
        Using da As New SqlClient.SqlDataAdapter("SELECT TipIncasare, Numar, Serie, Data FROM Incasari WHERE FacturaID=@FacturaID", My.Settings.pelvoDorConnectionString)
            da.SelectCommand.Parameters.AddWithValue("@FacturaID", nFacturaID)
            da.Fill(dtIncasari)
        End Using
        For Each rIncasare As DataRow In dtIncasari.Rows
            ' Only collections of type "Numerar cu chitanţă" have their receipt cancelled. Each
            ' cancellation is logged as number/dd.MM.yyyy - series.
            If rIncasare("TipIncasare").ToString = "Numerar cu chitanţă" Then
                SQL.AnuleazaChitanta(Get_ChitantaID(CInt(rIncasare("Numar")), rIncasare("Serie").ToString, rIncasare("Data").ToString))
                SQL.InsertOperatiune("Anulare chitanţă", "chitanţă", rIncasare("Numar").ToString & "/" & Format(rIncasare("Data"), "dd.MM.yyyy") & " - " & rIncasare("Serie").ToString)
            End If
        Next
        ' Deletes every collection of the invoice, whatever its type. It runs after the loop
        ' because the loop still reads them from dtIncasari.
        SQL.StergeDetaliiTabela("Incasari", "FacturaID", nFacturaID)
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        ' An empty grid only warns. With no current row, nothing happens.
        If DataGridView3.Rows.Count = 0 Then
            MsgBox("Lista cu produse/servicii este goală!", MsgBoxStyle.Exclamation, "Atenţie!")
        ElseIf DataGridView3.CurrentRow Is Nothing Then
            ' do nothing
        Else
            ' Only Yes removes the row.
            If MsgBox("Doriţi să ştergeţi produsul/serviciul '" & Convert.ToString(DataGridView3.CurrentRow.Cells(0).Value) & "'?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Şterge") = MsgBoxResult.Yes Then
                Me.DataGridView3.Rows.Remove(DataGridView3.CurrentRow)
                ' Runs after the removal so the totals cover only the remaining rows.
                CalculeazaTotaluri(ComboBox1, DataGridView3, Label24, Label21, Label26)
            Else
                ' do nothing
            End If
        End If
    End Sub

End Class
