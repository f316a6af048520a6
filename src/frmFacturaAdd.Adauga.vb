Partial Public Class frmFacturaAdd
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Saves the invoice in the form. Checks run first in a fixed order, and the first failure
    ''' leaves with a message. Then the buyer and delegate may be added to their lists, and the
    ''' invoice is inserted when FormType is 0 or rewritten otherwise. Its settlement row is written
    ''' too, and when CheckBox1 is ticked, also its receipt, collection and cash entries.
    ''' </summary>
    Private Sub Button22_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button22.Click

        ' Every rejection leaves before the dialog is closed, so the form stays open with its message.
        If TextBox1.Text = "" Then
            ' TextBox1 holds the invoice series, and while it is empty nothing else is checked.
            MsgBox("Introduceţi seria facturii!", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "pelvoDor PRO")
            TextBox1.Focus()
            General.FlashTextBox(TextBox1)
            Exit Sub
        End If

        ' FormType 0 takes the new-invoice path here and again in the save below. Any other value
        ' edits the invoice selected in frmMain.DataGridView3.
        If FormType = 0 Then
            ' A number and series may repeat only in a different year of the invoice date.
            If General.ExistaNrSerieDataFacturaDuplicata(NumericUpDown1.Value.ToString, TextBox1.Text, DateTimePicker1.Value.Year) = True Then
                ' The number is passed as its decimal text, and the year is the invoice date's,
                ' the same one named in the message.
                MsgBox("Numărul şi seria facturii au mai fost folosite în anul " & DateTimePicker1.Value.Year & "!", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "pelvoDor PRO")
                TextBox1.Focus()
                ' Focus goes to the series box while the number control flashes, since changing
                ' either of the two makes the pair unique.
                General.FlashNumericUpDown(NumericUpDown1)
                Exit Sub
            End If
        Else
            ' In edit mode the invoice id from main grid cell 37 is passed along, so the invoice
            ' being edited does not count as its own duplicate. The main grid's selected row must
            ' still be that invoice, and cells 24 to 26 and 37 depend on its column order.
            If General.ExistaNrSerieDataIDFacturaDuplicata(NumericUpDown1.Value.ToString, TextBox1.Text, DateTimePicker1.Value.Year, frmMain.DataGridView3.SelectedCells(37).Value.ToString) = True Then
                MsgBox("Numărul şi seria facturii au mai fost folosite în anul " & DateTimePicker1.Value.Year & "!", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "pelvoDor PRO")
                TextBox1.Focus()
                General.FlashNumericUpDown(NumericUpDown1)
                Exit Sub
            End If
        End If

        ' Currency, buyer name, CIF/CNP, seat and county are required in this order, so only the
        ' first empty one is reported. Each failing field is focused and flashed through the
        ' General helper that matches its control type.
        If ComboBox1.Text = "" Then
            MsgBox("Selectaţi moneda!", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "pelvoDor PRO")
            ComboBox1.Focus()
            General.FlashComboBox(ComboBox1)
            Exit Sub
        End If

        If ComboBox4.Text = "" Then
            MsgBox("Introduceţi denumirea/numele cumpărătorului!", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "pelvoDor PRO")
            ComboBox4.Focus()
            General.FlashComboBox(ComboBox4)
            Exit Sub
        End If

        If TextBox7.Text = "" Then
            MsgBox("Introduceţi CIF/CNP cumpărătorului!", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "pelvoDor PRO")
            TextBox7.Focus()
            General.FlashTextBox(TextBox7)
            Exit Sub
        End If

        If TextBox8.Text = "" Then
            MsgBox("Introduceţi sediul cumpărătorului!", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "pelvoDor PRO")
            TextBox8.Focus()
            General.FlashTextBox(TextBox8)
            Exit Sub
        End If

        If ComboBox3.Text = "" Then
            MsgBox("Introduceţi judeţul cumpărătorului!", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "pelvoDor PRO")
            ComboBox3.Focus()
            General.FlashComboBox(ComboBox3)
            Exit Sub
        End If

        ' An invoice without lines is refused before any line is inspected, so the loops below
        ' always see at least one row.
        If DataGridView3.Rows.Count = 0 Then
            MsgBox("Factura nu conţine niciun produs/serviciu!", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "pelvoDor PRO")
            General.FlashDGV(DataGridView3)
            Exit Sub
        End If

        ' With a receipt ticked, its series is already required here, before the line checks and
        ' the negative-total check.
        If CheckBox1.CheckState = CheckState.Checked Then
            If TextBox22.Text = "" Then
                MsgBox("Introduceţi seria chitanţei!", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "pelvoDor PRO")
                TextBox22.Focus()
                General.FlashTextBox(TextBox22)
                Exit Sub
            End If
        End If

        Dim i As Integer = 0

        '----- VERIFICARI DATE INTRODUSE IN TABELA
        For i = 0 To DataGridView3.Rows.Count - 1
            ' Each special VAT mode is all-or-nothing: once any line uses it, every line must.
            ' Example: with lines "19%" and "Taxare inversă", the outer loop finds the second line
            ' and the inner loop rejects at the first. An empty cell becomes "" through
            ' Convert.ToString and also counts as different.
            If Convert.ToString(DataGridView3.Rows(i).Cells(5).Value) = "Taxare inversă" Then
                Dim j As Integer = 0
                For j = 0 To DataGridView3.Rows.Count - 1
                    If Convert.ToString(DataGridView3.Rows(j).Cells(5).Value) <> "Taxare inversă" Then
                        MsgBox("Cota T.V.A. 'Taxarea inversă' este obligatorie pentru toate produsele/serviciile facturate!", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "pelvoDor PRO")
                        General.FlashDGV(DataGridView3)
                        Exit Sub
                    End If
                Next
            End If
        Next

        For i = 0 To DataGridView3.Rows.Count - 1
            ' The three loops run in this order, so lines mixing reverse charge with VAT included
            ' are reported under reverse charge. Lines that use one mode throughout, or only
            ' ordinary rates, pass all three loops.
            If Convert.ToString(DataGridView3.Rows(i).Cells(5).Value) = "T.V.A. inclus" Then
                Dim j As Integer = 0
                For j = 0 To DataGridView3.Rows.Count - 1
                    If Convert.ToString(DataGridView3.Rows(j).Cells(5).Value) <> "T.V.A. inclus" Then
                        MsgBox("Cota T.V.A. 'T.V.A. inclus' este obligatorie pentru toate produsele/serviciile facturate!", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "pelvoDor PRO")
                        General.FlashDGV(DataGridView3)
                        Exit Sub
                    End If
                Next
            End If
        Next

        For i = 0 To DataGridView3.Rows.Count - 1
            ' The same rule applies to the non-payer mode, and cell 5 is the VAT rate column in
            ' all three loops.
            If Convert.ToString(DataGridView3.Rows(i).Cells(5).Value) = "Neplătitor T.V.A." Then
                Dim j As Integer = 0
                For j = 0 To DataGridView3.Rows.Count - 1
                    If Convert.ToString(DataGridView3.Rows(j).Cells(5).Value) <> "Neplătitor T.V.A." Then
                        MsgBox("Cota T.V.A. 'Neplătitor T.V.A.' este obligatorie pentru toate produsele/serviciile facturate!", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "pelvoDor PRO")
                        General.FlashDGV(DataGridView3)
                        Exit Sub
                    End If
                Next
            End If
        Next
        '----- END VERIFICARI DATE INTRODUSE IN TABELA

        If CDbl(Label26.Text) < 0 And CheckBox1.Checked = True Then
            ' Label26 holds the invoice total. CDbl throws if its text is not a number in the
            ' current culture. A negative total is allowed only when no receipt is issued.
            MsgBox("Nu se poate tipări o chitanţă cu valoare negativă!" & vbNewLine & "Debifaţi opţiunea ""Chitanţă""!", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "pelvoDor PRO")
            Exit Sub
        End If

        If CheckBox1.CheckState = CheckState.Checked Then
            If TextBox22.Text = "" Then
                MsgBox("Introduceţi seria chitanţei!", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "pelvoDor PRO")
                TextBox22.Focus()
                General.FlashTextBox(TextBox22)
                Exit Sub
            ElseIf ComboBox1.Text = "" Then
                MsgBox("Selectaţi moneda!", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "pelvoDor PRO")
                ComboBox1.Focus()
                General.FlashComboBox(ComboBox1)
                Exit Sub
            End If

            ' In add mode the receipt number and series must be unique within the year of the
            ' invoice date, DateTimePicker1. Edit mode runs its own receipt checks further down,
            ' against the year of the receipt date, DateTimePicker3.
            If FormType = 0 Then
                If General.ExistaNrSerieDataChitantaDuplicata(NumericUpDown3.Value.ToString, TextBox22.Text, DateTimePicker1.Value.Year.ToString) = True Then
                    MsgBox("Numărul şi seria chitanţei au mai fost folosite în anul " & DateTimePicker1.Value.Year.ToString & "!", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "pelvoDor PRO")
                    TextBox22.Focus()
                    General.FlashNumericUpDown(NumericUpDown3)
                    Exit Sub
                End If
            End If
        End If

        '----- ADAUGARE AUTOMATA CLIENTI DIN FACTURA
        Dim oSettings As New AppSettings(AppSettings.Config.PrivateFile)

        ' An empty setting means it was never saved, and that case is treated the same as True. A
        ' client is added only when no client exists with the same name and CIF/CNP. A non-empty
        ' value that is not a Boolean string makes CBool throw.
        If oSettings.GetSetting("bAdaugaAutomatDateInNomenclatorClienti") = "" Then
            ' These are the first writes of the handler, so every rejection above leaves with no
            ' data changed. ComboBox4 and TextBox7 were required to be non-empty above, so the
            ' lookup always has a name and a CIF/CNP. The five trailing arguments are passed as
            ' empty strings.
            If SQL.ExistaCumparator(ComboBox4.Text, TextBox7.Text) = False Then
                Import.ImportaClienti(ComboBox4.Text, TextBox6.Text, TextBox7.Text, TextBox8.Text, ComboBox3.Text, TextBox10.Text, TextBox11.Text, "", "", "", "", "")
            End If
        Else
            ' CBool reads a stored "True" or "False", and "False" turns the automatic client add
            ' off.
            If CBool(oSettings.GetSetting("bAdaugaAutomatDateInNomenclatorClienti")) = True Then
                If SQL.ExistaCumparator(ComboBox4.Text, TextBox7.Text) = False Then
                    Import.ImportaClienti(ComboBox4.Text, TextBox6.Text, TextBox7.Text, TextBox8.Text, ComboBox3.Text, TextBox10.Text, TextBox11.Text, "", "", "", "", "")
                End If
            End If
        End If

        ' Delegates follow the same default-on rule and are matched by name and TextBox14.
        If oSettings.GetSetting("bAdaugaAutomatDateInNomenclatorDelegati") = "" Then
            If SQL.ExistaDelegat(ComboBox6.Text, TextBox14.Text) = False Then
                ' By position, the six arguments match the XML import's sNumele, sSeriaBI_CI,
                ' sNumarBI_CI, sEliberat, sMijlocDeTransport and sNumarMijlocDeTransport. The
                ' checks above do not require the delegate fields, so they may be empty here.
                Import.ImportDelegat(ComboBox6.Text, TextBox13.Text, TextBox14.Text, TextBox15.Text, TextBox16.Text, TextBox17.Text)
            End If
        Else
            If CBool(oSettings.GetSetting("bAdaugaAutomatDateInNomenclatorDelegati")) = True Then
                If SQL.ExistaDelegat(ComboBox6.Text, TextBox14.Text) = False Then
                    Import.ImportDelegat(ComboBox6.Text, TextBox13.Text, TextBox14.Text, TextBox15.Text, TextBox16.Text, TextBox17.Text)
                End If
            End If
        End If

        ' The wait cursor is set only after every check above has passed. The two rejections still
        ' possible in edit mode put the arrow back themselves before leaving.
        Me.Cursor = Cursors.WaitCursor

        ' The timestamp is written in "dd.MM.yyyy HH:mm:ss" and read back with the same exact format
        ' at the insert and update, both with the invariant culture.
        Label55.Text = Now.ToString("dd.MM.yyyy HH:mm:ss", Globalization.CultureInfo.InvariantCulture)
        ' The user name and the timestamp in Label55 are both passed to Insert and to
        ' UpdateFactura, so every save records who made it and when.
        Label51.Text = General.sUtilizatorCurent

        General.arr.Clear()
        With Me.DataGridView3.Rows
            Dim FORi As Integer
            ' FORi walks the lines and FORj every column, visible or not, in column index order.
            For FORi = 0 To .Count - 1
                Dim FORj As Integer
                For FORj = 0 To Me.DataGridView3.ColumnCount - 1
                    ' Cells are stored row by row, so with 10 columns the cell at row 2, column 4
                    ' lands at index 2 × 10 + 4 = 24. Every cell must hold a value, because
                    ' ToString is called on it directly. The list is cleared first so rows from an
                    ' earlier save do not remain.
                    General.arr.Add(.Item(FORi).Cells(FORj).Value.ToString)
                Next
            Next

            ' The collection date stays Nothing unless CheckBox2 is ticked, and Nothing is what
            ' gets stored in that case.
            Dim DataIncasare = Nothing
            ' The collection date is passed to Insert, UpdateFactura and every
            ' InsertSituatieFacturi call, so an unticked CheckBox2 leaves it empty in all of them.
            If CheckBox2.CheckState = CheckState.Checked Then
                DataIncasare = DateTimePicker4.Value
            Else
                DataIncasare = Nothing
            End If

            ' Without a receipt, the invoice is saved with receipt number 0, an empty series and
            ' no receipt date.
            Dim IncasareChitantaID As Integer = 0
            Dim IncasareChitantaSerie As String = ""
            Dim IncasareChitantaData = Nothing

            If CheckBox1.CheckState = CheckState.Checked Then
                ' These three values go into the invoice row. Convert.ToInt32 rounds
                ' NumericUpDown3's Decimal value to the nearest integer, with halves going to the
                ' even one. The receipt row, collection and cash entry below read the same
                ' controls again rather than these variables.
                IncasareChitantaID = Convert.ToInt32(NumericUpDown3.Value)
                IncasareChitantaSerie = TextBox22.Text
                IncasareChitantaData = DateTimePicker3.Value
            End If

            ' Validate and EndEdit push pending edits from the bound controls into the data source
            ' before the values are read for saving.
            Me.Validate()
            Me.FacturiBindingSource.EndEdit()

            If FormType = 0 Then
                ' Label24, Label21 and Label26 go through CDbl, so all three must hold numbers in
                ' the current culture. NumericUpDown5 is stored as a Double beside the currency in
                ' ComboBox1. The literal 0 before Label51 is passed unchanged on both insert and
                ' update.
                FacturiTableAdapter.Insert(TextBox1.Text, _
                                           Convert.ToInt32(NumericUpDown1.Value), _
                                           DateTimePicker1.Value, CheckBox2.Checked, DataIncasare, _
                                           ComboBox4.Text, _
                                           TextBox6.Text, _
                                           TextBox7.Text, _
                                           TextBox8.Text, _
                                           ComboBox3.Text, _
                                           TextBox10.Text, _
                                           TextBox11.Text, _
                                           ComboBox6.Text, _
                                           TextBox13.Text, _
                                           TextBox14.Text, _
                                           TextBox15.Text, _
                                           TextBox16.Text, _
                                           TextBox17.Text, _
                                           DateTimePicker2.Value, _
                                           CDbl(Label24.Text), _
                                           CDbl(Label21.Text), _
                                           CDbl(Label26.Text), _
                                           TextBox18.Text, _
                                           CheckBox1.Checked, _
                                           IncasareChitantaID, _
                                           IncasareChitantaSerie, _
                                           IncasareChitantaData, _
                                           ComboBox1.Text, _
                                           Convert.ToDouble(NumericUpDown5.Value), _
                                           ComboBox5.Text, _
                                           ComboBox2.Text, _
                                           TextBox3.Text, _
                                           TextBox4.Text, _
                                           TextBox9.Text, 0, _
                                           Label51.Text, _
                                           DateTime.ParseExact(Label55.Text, "dd.MM.yyyy HH:mm:ss", Globalization.CultureInfo.InvariantCulture))

                ' The log text has the form "number/date - series" and is written only after the
                ' insert.
                SQL.InsertOperatiune("Adăugare factură", "factură", NumericUpDown1.Value.ToString & "/" & DateTimePicker1.Text & " - " & TextBox1.Text)

                ' The same CheckBox1 test decides both the settlement variant here and the receipt
                ' row after it.
                If CheckBox1.CheckState = CheckState.Checked Then       ' plata cu chitanta (se adauga si in tabela cu incasari)

                    ' Settlement amounts are the total times NumericUpDown5. Example with Label26
                    ' at 100 and NumericUpDown5 at 2: the receipt path passes 200, 200 and 0 for
                    ' the three amounts, while the path without a receipt passes 200, 0 and 200.
                    Import.InsertSituatieFacturi(TextBox1.Text, NumericUpDown1.Value, DateTimePicker1.Value, DataIncasare, ComboBox4.Text, TextBox6.Text, TextBox7.Text, CDbl(Label26.Text) * NumericUpDown5.Value, CDbl(Label26.Text) * NumericUpDown5.Value, 0, 2)

                    ' Get_FacturaIDIncasata is looked up from the new number, series and date, and
                    ' in every path here it is called only after InsertSituatieFacturi has written
                    ' the row for those values.
                    Import.InsertIncasare(General.Get_FacturaIDIncasata(NumericUpDown1.Value, TextBox1.Text, DateTimePicker1.Value.ToString), "Numerar cu chitanţă", NumericUpDown3.Value.ToString, TextBox22.Text, DateTimePicker3.Value.ToString, CDbl(Label26.Text), ComboBox1.Text, NumericUpDown5.Value, CDbl(Label26.Text) * NumericUpDown5.Value, "contravaloarea facturii numărul " & NumericUpDown1.Value & "/" & Format(DateTimePicker1.Value, "dd.MM.yyyy") & " seria " & TextBox1.Text)
                    ' The log text uses DateTimePicker3.Text, the picker's displayed format, while
                    ' the description strings above format the invoice date explicitly as
                    ' dd.MM.yyyy, so the two texts can show the date differently.
                    SQL.InsertOperatiune("Adăugare încasare", "încasare", NumericUpDown3.Value.ToString & "/" & DateTimePicker3.Text & " - " & TextBox22.Text)

                    ' The cash entry's document label is the series, a space, then the number, so
                    ' series AB with number 7 gives "AB 7". Its amount is the converted total, 200
                    ' in the example above.
                    Import.InsertOperatieCasa("Numerar cu chitanţă", TextBox22.Text & " " & NumericUpDown3.Value.ToString, DateTimePicker3.Value.ToString, "Contravaloare factură numărul " & NumericUpDown1.Value & "/" & Format(DateTimePicker1.Value, "dd.MM.yyyy") & " seria " & TextBox1.Text, CDbl(Label26.Text) * NumericUpDown5.Value, 0)

                Else        ' emitere factura fara incasare, se completeaza sold incasari

                    ' Without a receipt, no collection, receipt or cash entry is written, and the
                    ' whole converted total stays open in the settlement row.
                    Import.InsertSituatieFacturi(TextBox1.Text, NumericUpDown1.Value, DateTimePicker1.Value, DataIncasare, ComboBox4.Text, TextBox6.Text, TextBox7.Text, CDbl(Label26.Text) * NumericUpDown5.Value, 0, CDbl(Label26.Text) * NumericUpDown5.Value, 0)

                End If

                If CheckBox1.CheckState = CheckState.Checked Then
                    ' In add mode the receipt row is written last, after the settlement row and
                    ' collection. It gets the plain total with the currency and NumericUpDown5,
                    ' not the converted amount.
                    Import.InsertChitanta(TextBox22.Text, NumericUpDown3.Value, DateTimePicker3.Value, ComboBox4.Text, TextBox6.Text, TextBox7.Text, TextBox8.Text, ComboBox3.Text, CDbl(Label26.Text), ComboBox1.Text, NumericUpDown5.Value, "contravaloarea facturii numărul " & NumericUpDown1.Value & "/" & Format(DateTimePicker1.Value, "dd.MM.yyyy") & " seria " & TextBox1.Text, 0)
                    SQL.InsertOperatiune("Adăugare chitanţă", "chitanţă", NumericUpDown3.Value.ToString & "/" & DateTimePicker3.Text & " - " & TextBox22.Text)
                End If

            Else


                ' Edit mode has four cases: receipt kept, receipt added, receipt removed, or no
                ' receipt before or after. Each case replaces the settlement row.
                If CheckBox1.Checked = True Then
                    ' CBool is True for any nonzero value and False for 0, which is the receipt
                    ' number that a save without a receipt writes through IncasareChitantaID.
                    ' Example: a stored 15 gives True, and a stored 0 gives False.
                    If CBool(frmMain.DataGridView3.SelectedCells(24).Value) Then
                        ' The stored receipt, found from cells 24 to 26, is excluded, so keeping
                        ' its own number and series is not a duplicate. The year is that of
                        ' DateTimePicker3, the receipt date.
                        If General.ExistaNrSerieDataIDChitantaDuplicata(NumericUpDown3.Value.ToString, TextBox22.Text, DateTimePicker3.Value.Year.ToString, General.Get_ChitantaID(frmMain.DataGridView3.SelectedCells(24).Value, frmMain.DataGridView3.SelectedCells(25).Value.ToString, frmMain.DataGridView3.SelectedCells(26).Value)) = True Then
                            MsgBox("Numărul şi seria chitanţei au mai fost folosite în anul " & DateTimePicker3.Value.Year.ToString & "!", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "pelvoDor PRO")
                            TextBox22.Focus()
                            General.FlashNumericUpDown(NumericUpDown3)
                            Me.Cursor = Cursors.Arrow
                            Exit Sub
                        End If

                        ' The existing receipt row is updated in place under the id found from the
                        ' stored invoice, so its number, series and date can change without a
                        ' second receipt row.
                        Import.UpdateChitanta(General.Get_ChitantaID(frmMain.DataGridView3.SelectedCells(24).Value, frmMain.DataGridView3.SelectedCells(25).Value.ToString, frmMain.DataGridView3.SelectedCells(26).Value.ToString), Convert.ToInt32(NumericUpDown3.Value), TextBox22.Text, DateTimePicker3.Value.ToString, ComboBox4.Text, TextBox7.Text, TextBox6.Text, ComboBox3.Text, TextBox8.Text, CDbl(Label26.Text), ComboBox1.Text, NumericUpDown5.Value, "contravaloarea facturii numărul " & NumericUpDown1.Value & "/" & Format(DateTimePicker1.Value, "dd.MM.yyyy") & " seria " & TextBox1.Text)
                        SQL.InsertOperatiune("Modificare chitanţă", "chitanţă", NumericUpDown3.Value.ToString & "/" & DateTimePicker3.Text & " - " & TextBox22.Text)

                        ' The delete uses the stored invoice's number, series and date from the
                        ' main grid (cells 1, 0 and 2), while the insert after it uses the edited
                        ' values from this form. Renumbering or moving an invoice therefore
                        ' replaces its settlement row instead of leaving a row under the old key.
                        ' Every edit branch below follows the same delete-then-insert pattern.
                        Import.StergeSituatieFacturi(frmMain.DataGridView3.SelectedCells(1).Value, frmMain.DataGridView3.SelectedCells(0).Value.ToString, frmMain.DataGridView3.SelectedCells(2).Value.ToString)
                        ' Paths with a receipt pass 2 (collected) as the last argument, those
                        ' without a receipt 0.
                        Import.InsertSituatieFacturi(TextBox1.Text, NumericUpDown1.Value, DateTimePicker1.Value, DataIncasare, ComboBox4.Text, TextBox6.Text, TextBox7.Text, CDbl(Label26.Text) * NumericUpDown5.Value, CDbl(Label26.Text) * NumericUpDown5.Value, 0, 2)

                        ' This branch writes a collection and its log entry but no cash entry. In
                        ' this handler, cash entries are written only when a receipt is first
                        ' issued, on add or in the branch below.
                        Import.InsertIncasare(General.Get_FacturaIDIncasata(NumericUpDown1.Value, TextBox1.Text, DateTimePicker1.Value.ToString), "Numerar cu chitanţă", NumericUpDown3.Value.ToString, TextBox22.Text, DateTimePicker3.Value.ToString, CDbl(Label26.Text), ComboBox1.Text, NumericUpDown5.Value, CDbl(Label26.Text) * NumericUpDown5.Value, "contravaloarea facturii numărul " & NumericUpDown1.Value & "/" & Format(DateTimePicker1.Value, "dd.MM.yyyy") & " seria " & TextBox1.Text)
                        SQL.InsertOperatiune("Adăugare încasare", "încasare", NumericUpDown3.Value.ToString & "/" & DateTimePicker3.Text & " - " & TextBox22.Text)
                    Else
                        ' This branch handles a receipt that was not there before. Earlier
                        ' collections on the invoice are cancelled first, then a new receipt,
                        ' settlement row, collection and cash entry are written.
                        Dim LaFactura As Integer = General.Get_FacturaIDFromSituatii(frmMain.DataGridView3.SelectedCells(1).Value, frmMain.DataGridView3.SelectedCells(0).Value.ToString, frmMain.DataGridView3.SelectedCells(2).Value)

                        If General.FacturaAreIncasari(LaFactura) = True Then
                            AnuleazaChitanteIncasari()
                        End If

                        ' No receipt id is excluded here, since the stored invoice had no receipt,
                        ' and the year is that of the receipt date.
                        If General.ExistaNrSerieDataChitantaDuplicata(NumericUpDown3.Value.ToString, TextBox22.Text, DateTimePicker3.Value.Year.ToString) = True Then
                            MsgBox("Numărul şi seria chitanţei au mai fost folosite în anul " & DateTimePicker3.Value.Year.ToString & "!", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "pelvoDor PRO")
                            TextBox22.Focus()
                            General.FlashNumericUpDown(NumericUpDown3)
                            Me.Cursor = Cursors.Arrow
                            Exit Sub
                        End If

                        ' The receipt is written before the settlement row is replaced, and the
                        ' collection only after that, so Get_FacturaIDIncasata can find the new
                        ' settlement row.
                        Import.InsertChitanta(TextBox22.Text, NumericUpDown3.Value, DateTimePicker3.Value.ToString, ComboBox4.Text, TextBox6.Text, TextBox7.Text, TextBox8.Text, ComboBox3.Text, CDbl(Label26.Text), ComboBox1.Text, NumericUpDown5.Value, "contravaloarea facturii numărul " & NumericUpDown1.Value & "/" & Format(DateTimePicker1.Value, "dd.MM.yyyy") & " seria " & TextBox1.Text, 0)
                        SQL.InsertOperatiune("Adăugare chitanţă", "chitanţă", NumericUpDown3.Value.ToString & "/" & DateTimePicker3.Text & " - " & TextBox22.Text)

                        Import.StergeSituatieFacturi(frmMain.DataGridView3.SelectedCells(1).Value, frmMain.DataGridView3.SelectedCells(0).Value.ToString, frmMain.DataGridView3.SelectedCells(2).Value.ToString)
                        Import.InsertSituatieFacturi(TextBox1.Text, NumericUpDown1.Value, DateTimePicker1.Value, DataIncasare, ComboBox4.Text, TextBox6.Text, TextBox7.Text, CDbl(Label26.Text) * NumericUpDown5.Value, CDbl(Label26.Text) * NumericUpDown5.Value, 0, 2)
                        Import.InsertIncasare(General.Get_FacturaIDIncasata(NumericUpDown1.Value, TextBox1.Text, DateTimePicker1.Value.ToString), "Numerar cu chitanţă", NumericUpDown3.Value.ToString, TextBox22.Text, DateTimePicker3.Value.ToString, CDbl(Label26.Text), ComboBox1.Text, NumericUpDown5.Value, CDbl(Label26.Text) * NumericUpDown5.Value, "contravaloarea facturii numărul " & NumericUpDown1.Value & "/" & Format(DateTimePicker1.Value, "dd.MM.yyyy") & " seria " & TextBox1.Text)
                        SQL.InsertOperatiune("Adăugare încasare", "încasare", NumericUpDown3.Value.ToString & "/" & DateTimePicker3.Text & " - " & TextBox22.Text)

                        ' This is the same cash entry as on add, with the label "series number"
                        ' and the converted total.
                        Import.InsertOperatieCasa("Numerar cu chitanţă", TextBox22.Text & " " & NumericUpDown3.Value.ToString, DateTimePicker3.Value.ToString, "Contravaloare factură numărul " & NumericUpDown1.Value & "/" & Format(DateTimePicker1.Value, "dd.MM.yyyy") & " seria " & TextBox1.Text, CDbl(Label26.Text) * NumericUpDown5.Value, 0)
                    End If
                Else
                    ' The receipt was unticked. A receipt that existed is cancelled, and in both
                    ' cases the settlement row is rewritten as unpaid.
                    If CBool(frmMain.DataGridView3.SelectedCells(24).Value) Then
                        ' The receipt is cancelled by the id derived from cells 24 to 26 of the
                        ' stored invoice, while the log text is built from the receipt controls
                        ' still on this form. No collection or cash entry is written in this
                        ' branch.
                        SQL.AnuleazaChitanta(General.Get_ChitantaID(frmMain.DataGridView3.SelectedCells(24).Value, frmMain.DataGridView3.SelectedCells(25).Value.ToString, frmMain.DataGridView3.SelectedCells(26).Value))
                        SQL.InsertOperatiune("Anulare chitanţă", "chitanţă", NumericUpDown3.Value.ToString & "/" & DateTimePicker3.Text & " - " & TextBox22.Text)

                        Import.StergeSituatieFacturi(frmMain.DataGridView3.SelectedCells(1).Value, frmMain.DataGridView3.SelectedCells(0).Value.ToString, frmMain.DataGridView3.SelectedCells(2).Value.ToString)
                        ' Both sub-branches rewrite the settlement row as open. With a total of
                        ' 100 and NumericUpDown5 at 2 it gets 200, 0 and 200, the same as a new
                        ' invoice saved without a receipt.
                        Import.InsertSituatieFacturi(TextBox1.Text, NumericUpDown1.Value, DateTimePicker1.Value, DataIncasare, ComboBox4.Text, TextBox6.Text, TextBox7.Text, CDbl(Label26.Text) * NumericUpDown5.Value, 0, CDbl(Label26.Text) * NumericUpDown5.Value, 0)
                    Else
                        Import.StergeSituatieFacturi(frmMain.DataGridView3.SelectedCells(1).Value, frmMain.DataGridView3.SelectedCells(0).Value.ToString, frmMain.DataGridView3.SelectedCells(2).Value.ToString)
                        Import.InsertSituatieFacturi(TextBox1.Text, NumericUpDown1.Value, DateTimePicker1.Value, DataIncasare, ComboBox4.Text, TextBox6.Text, TextBox7.Text, CDbl(Label26.Text) * NumericUpDown5.Value, 0, CDbl(Label26.Text) * NumericUpDown5.Value, 0)
                    End If
                End If

                ' The last argument, main grid cell 37, is the id of the invoice being replaced.
                FacturiTableAdapter.UpdateFactura(TextBox1.Text, _
                                  Convert.ToInt32(NumericUpDown1.Value), _
                                  DateTimePicker1.Value, CheckBox2.Checked, DataIncasare, _
                                           ComboBox4.Text, _
                                           TextBox6.Text, _
                                           TextBox7.Text, _
                                           TextBox8.Text, _
                                           ComboBox3.Text, _
                                           TextBox10.Text, _
                                           TextBox11.Text, _
                                           ComboBox6.Text, _
                                           TextBox13.Text, _
                                           TextBox14.Text, _
                                           TextBox15.Text, _
                                           TextBox16.Text, _
                                           TextBox17.Text, _
                                           DateTimePicker2.Value, _
                                           CDbl(Label24.Text), _
                                           CDbl(Label21.Text), _
                                           CDbl(Label26.Text), _
                                           TextBox18.Text, _
                                           CheckBox1.Checked, _
                                           IncasareChitantaID, _
                                           IncasareChitantaSerie, _
                                           IncasareChitantaData, _
                                           ComboBox1.Text, _
                                           Convert.ToDouble(NumericUpDown5.Value), _
                                           ComboBox5.Text, _
                                           ComboBox2.Text, _
                                           TextBox3.Text, _
                                           TextBox4.Text, _
                                           TextBox9.Text, 0, _
                                           Label51.Text, _
                                           DateTime.ParseExact(Label55.Text, "dd.MM.yyyy HH:mm:ss", Globalization.CultureInfo.InvariantCulture), _
                                           frmMain.DataGridView3.SelectedCells(37).Value)

                ' The log entry uses the edited number, date text and series, and, as on add, it
                ' is written only after the invoice row.
                SQL.InsertOperatiune("Modificare factură", "factură", NumericUpDown1.Value.ToString & "/" & DateTimePicker1.Text & " - " & TextBox1.Text)
            End If

            Me.Cursor = Cursors.Arrow
            ' The form closes with OK only after every write above has run.
            Me.DialogResult = Windows.Forms.DialogResult.OK
        End With

    End Sub

End Class
