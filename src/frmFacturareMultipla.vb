' Builds one invoice per buyer for a shared list of products in a three-step wizard, optionally
' with an exit date and a cash receipt for each invoice. The public counter nPas decides which
' group box is shown. Step 1 collects buyers in DataGridView1. Step 2 collects products in
' DataGridView3, and Label24, Label21 and Label26 are recalculated on every change. Step 3 takes
' the series, currency, delegate and issuing employee. Rows travel to and from the add/edit
' dialogs through the shared arr collection, and once step 3 passes its checks AdaugaFacturi
' writes everything through frmMain's adapters and the Import module, then closes the form.
Imports System.Data.SqlClient

Public Class frmFacturareMultipla
    ''' <summary>
    ''' Wizard step: 1 shows GroupBox1 (buyers), 2 shows GroupBox4 (products), 3 shows GroupBox5
    ''' (final details). Button2 raises it and Button1 lowers it, so the two handlers must keep it
    ''' in step with the visible group box.
    ''' </summary>
    Public nPas As Integer = 1

    Private Sub frmFacturareMultipla_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Closing disposes the form, so the next opening starts from a fresh instance with empty
        ' grids and nPas back at 1.
        Me.Dispose()
    End Sub

    Private Sub frmFacturareMultipla_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        PreiaNumereleTastate(Me)
        ' Per-user settings read here only decide the initial state of the exit-date and receipt
        ' checkboxes and the exit-date offset.
        Dim asSettings As New AppSettings(AppSettings.Config.PrivateFile)
        'Setarile de format - numai data
        DateTimePicker1.Format = DateTimePickerFormat.Custom
        DateTimePicker1.CustomFormat = "dd.MM.yyyy"
        ' DateTimePicker2 keeps hours and minutes because its format shows them, while the three
        ' date-only pickers go through SetZeroTime.
        SetZeroTime(DateTimePicker1)
        DateTimePicker2.Format = DateTimePickerFormat.Custom
        DateTimePicker2.CustomFormat = "dd.MM.yyyy HH:mm"
        DateTimePicker3.Format = DateTimePickerFormat.Custom
        DateTimePicker3.CustomFormat = "dd.MM.yyyy"
        SetZeroTime(DateTimePicker3)
        DateTimePicker4.Format = DateTimePickerFormat.Custom
        DateTimePicker4.CustomFormat = "dd.MM.yyyy"
        SetZeroTime(DateTimePicker4)

        ' An empty company series leaves the box blank, and step 3 then refuses to finish until
        ' the user types one.
        If Get_InfoFirma("SerieFacturi") = "" Then
            TextBox1.Text = ""
        Else
            TextBox1.Text = Get_InfoFirma("SerieFacturi")
        End If
        If Get_InfoFirma("SerieChitante") = "" Then
            TextBox22.Text = ""
        Else : TextBox22.Text = Get_InfoFirma("SerieChitante")
        End If

        'Setări pentru Bif. de Ieşire şi Chitanţă
        If asSettings.GetSetting("bBifDS") = "" Then
            CheckBox2.Checked = False
        Else : CheckBox2.Checked = asSettings.GetSetting("bBifDS")
        End If
        ' The offset is applied only when "bValDSCheck" is non-empty. Val turns the stored text
        ' into a day count added to the picker's current date, e.g. "30" moves the exit date 30
        ' days ahead, and text with no leading number adds 0 days.
        If asSettings.GetSetting("bValDSCheck") <> "" Then
            If asSettings.GetSetting("bValDS") <> "" Then _
                            DateTimePicker4.Value = DateTimePicker4.Value.AddDays(Val(asSettings.GetSetting("bValDS")))
        End If
        If asSettings.GetSetting("bBifCht") = "" Then
            CheckBox1.Checked = False
        Else : CheckBox1.Checked = asSettings.GetSetting("bBifCht")
        End If

        ' All three totals start at zero in the shared sZecimale format until CalculeazaTotaluri
        ' fills them from the product grid.
        Dim gTotal1 As Double = 0
        Label24.Text = gTotal1.ToString(sZecimale)
        Label21.Text = gTotal1.ToString(sZecimale)
        Label26.Text = gTotal1.ToString(sZecimale)
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        ' Forward button: each step advances only when its list is non-empty, and step 3 runs
        ' every check in order before calling AdaugaFacturi. A failed check leaves nPas at 3 so
        ' the user can correct it and press again.
        Select Case nPas
            Case 1
                If DataGridView1.Rows.Count = 0 Then
                    MsgBox("Lista de cumpărători este goală!", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "pelvoDor PRO")
                Else
                    GroupBox1.Visible = False
                    GroupBox4.Visible = True
                    Button1.Enabled = True
                    nPas += 1
                End If
            Case 2
                If DataGridView3.Rows.Count = 0 Then
                    MsgBox("Lista cu produse/servicii este goală!", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "pelvoDor PRO")
                Else
                    GroupBox4.Visible = False
                    GroupBox5.Visible = True
                    ' On the last step the forward button becomes the finish button, and
                    ' Button1_Click restores its caption when going back.
                    Button2.Text = "Finalizare"
                    nPas += 1
                End If
            Case 3
                If TextBox1.Text = "" Then
                    MsgBox("Introduceţi seria facturii!", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "pelvoDor PRO")
                    TextBox1.Focus()
                    FlashTextBox(TextBox1)
                    Exit Select
                End If

                'Taxarea inversă, T.V.A. inclus şi Neplătitor T.V.A. nu se amestecă cu alte cote
                For i1 As Integer = 0 To DataGridView3.Rows.Count - 1
                    If CStr(DataGridView3.Rows(i1).Cells(5).Value) = "Taxare inversă" Then
                        For j1 As Integer = 0 To DataGridView3.Rows.Count - 1
                            If Not CStr(DataGridView3.Rows(j1).Cells(5).Value) = "Taxare inversă" Then
                                MsgBox("Cota T.V.A. 'Taxarea inversă' este obligatorie pentru toate produsele/serviciile facturate!", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "pelvoDor PRO")
                                FlashDGV(DataGridView3)
                                Return
                            End If
                        Next
                    End If
                Next

                ' The same all-or-nothing rule for "T.V.A. inclus": one such row forces every
                ' other row to carry the same text.
                For i2 As Integer = 0 To DataGridView3.Rows.Count - 1
                    If CStr(DataGridView3.Rows(i2).Cells(5).Value) = "T.V.A. inclus" Then
                        For j2 As Integer = 0 To DataGridView3.Rows.Count - 1
                            If Not CStr(DataGridView3.Rows(j2).Cells(5).Value) = "T.V.A. inclus" Then
                                MsgBox("Cota T.V.A. 'T.V.A. inclus' este obligatorie pentru toate produsele/serviciile facturate!", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "pelvoDor PRO")
                                FlashDGV(DataGridView3)
                                Return
                            End If
                        Next
                    End If
                Next

                ' The same all-or-nothing rule for "Neplătitor T.V.A.". Together the three loops
                ' allow a grid of only ordinary rates or only one of these three special values.
                For i As Integer = 0 To DataGridView3.Rows.Count - 1
                    If CStr(DataGridView3.Rows(i).Cells(5).Value) = "Neplătitor T.V.A." Then
                        For j As Integer = 0 To DataGridView3.Rows.Count - 1
                            If Not CStr(DataGridView3.Rows(j).Cells(5).Value) = "Neplătitor T.V.A." Then
                                MsgBox("Cota T.V.A. 'Neplătitor T.V.A.' este obligatorie pentru toate produsele/serviciile facturate!", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "pelvoDor PRO")
                                FlashDGV(DataGridView3)
                                Return
                            End If
                        Next
                    End If
                Next

                ' Label26 is the total later used as the amount of the receipt, the receipt's
                ' income entry and the cash entry. A negative total, e.g. from credit lines, is
                ' allowed only when no receipt is issued.
                If CDbl(Label26.Text) < 0 And CheckBox1.Checked = True Then
                    MsgBox("Nu se poate adăuga o chitanţă cu valoare negativă!" & vbNewLine & "Debifaţi opţiunea ""Chitanţă""!", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "pelvoDor PRO")
                    Exit Select
                End If
                If Me.ComboBox1.Text = "" Then
                    MsgBox("Selectaţi moneda!", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "pelvoDor PRO")
                    Me.ComboBox1.Focus()
                    FlashComboBox(Me.ComboBox1)
                    Exit Select
                End If

                ' The receipt series in TextBox22 is required only when a receipt will be issued.
                If CheckBox1.CheckState = CheckState.Checked Then
                    If TextBox22.Text = "" Then
                        MsgBox("Introduceţi seria facturii!", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "pelvoDor PRO")
                        TextBox22.Focus()
                        FlashTextBox(TextBox22)
                        Exit Select
                    End If
                End If

                AdaugaFacturi()
        End Select
    End Sub

    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        Dim nResponse As MsgBoxResult = MsgBox("Sunteţi sigur că doriţi să goliţi lista de cumpărători?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "pelvoDor PRO")
        If nResponse = MsgBoxResult.Yes Then
            DataGridView1.Rows.Clear()
        End If
    End Sub

    Private Sub Button8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button8.Click
        If DataGridView1.Rows.Count = 0 Then
            MsgBox("Lista de cumpărători este goală!", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "Atenţie!")
            Exit Sub
        End If

        ' The name shown comes from the first selected cell, but the row removed is CurrentRow, so
        ' both refer to the same buyer only when the selection sits on the current row.
        Dim nResponse As MsgBoxResult = MsgBox("Doriţi să ştergeţi cumpărătorul '" & DataGridView1.SelectedCells(0).Value.ToString & "'?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Şterge")
        If nResponse = MsgBoxResult.Yes Then
            DataGridView1.Rows.Remove(DataGridView1.CurrentRow)
        End If
    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        Me.Close()
    End Sub

    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button7.Click
        ' The dialog fills arr with the seven buyer fields on confirm and leaves it empty on
        ' cancel. Clearing it first keeps a previous dialog's data from being added again.
        arr.Clear()
        frmFMAddCumparator.ShowDialog()
        Dim s2() As String = CType(arr.ToArray(GetType(String)), String())
        If Not s2.Length = 0 Then
            ' The seven values go into the grid's columns in the order the dialog added them.
            ' AdaugaFacturi later reads them back by index 0–6.
            DataGridView1.Rows.Add(s2(0), s2(1), s2(2), s2(3), s2(4), s2(5), s2(6))
        End If
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Back button: mirrors Button2 for steps 2 and 3. At step 2 it disables itself because
        ' step 1 has no earlier step.
        Select Case nPas
            Case 2
                Button1.Enabled = False
                GroupBox1.Visible = True
                GroupBox4.Visible = False
                nPas -= 1
            Case 3
                GroupBox4.Visible = True
                GroupBox5.Visible = False
                Button2.Text = "Înainte >>"
                nPas -= 1
        End Select
    End Sub

    Private Sub Button14_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button14.Click
        ' Adds a product line through the same arr handshake, then recomputes the three totals so
        ' the step 3 checks and the saved invoice use the current grid.
        arr.Clear()
        frmFMAddPS.ShowDialog()
        Dim s2() As String = CType(arr.ToArray(GetType(String)), String())
        If Not s2.Length = 0 Then
            DataGridView3.Rows.Add(s2(0), s2(1), s2(2), s2(3), s2(4), s2(5), s2(6))
            CalculeazaTotaluri(ComboBox1, DataGridView3, Label24, Label21, Label26)
        End If
    End Sub

    ''' <summary>
    ''' Edit flow: the selected row's seven cells are loaded into arr and bModFact is set before the
    ''' dialog opens. Afterwards arr holds the edited values, or nothing if the edit was cancelled.
    ''' </summary>
    Private Sub Button13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button13.Click
        If DataGridView3.Rows.Count = 0 Then
            MsgBox("Lista cu produse/servicii este goală!", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "Atenţie!")
            Exit Sub
        End If

        arr.Clear()
        arr.Add(DataGridView3.SelectedCells(0).Value.ToString)
        arr.Add(DataGridView3.SelectedCells(1).Value.ToString)
        arr.Add(DataGridView3.SelectedCells(2).Value.ToString)
        arr.Add(DataGridView3.SelectedCells(3).Value.ToString)
        arr.Add(DataGridView3.SelectedCells(4).Value.ToString)
        arr.Add(DataGridView3.SelectedCells(5).Value.ToString)
        arr.Add(DataGridView3.SelectedCells(6).Value.ToString)
        bModFact = True
        frmFMAddPS.ShowDialog()
        Dim s2() As String = CType(arr.ToArray(GetType(String)), String())
        If Not s2.Length = 0 Then
            ' The values are written back by selected-cell index, which relies on the selection
            ' holding exactly the seven cells of one row in column order.
            DataGridView3.SelectedCells(0).Value = s2(0)
            DataGridView3.SelectedCells(1).Value = s2(1)
            DataGridView3.SelectedCells(2).Value = s2(2)
            DataGridView3.SelectedCells(3).Value = s2(3)
            DataGridView3.SelectedCells(4).Value = s2(4)
            DataGridView3.SelectedCells(5).Value = s2(5)
            DataGridView3.SelectedCells(6).Value = s2(6)
            CalculeazaTotaluri(ComboBox1, DataGridView3, Label24, Label21, Label26)
        End If
    End Sub

    Private Sub Button12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button12.Click
        If DataGridView3.Rows.Count = 0 Then
            MsgBox("Lista cu produse/servicii este goală!", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "Atenţie!")
            Exit Sub
        End If

        Dim nResponse As MsgBoxResult = MsgBox("Doriţi să ştergeţi produsul/serviciul '" & DataGridView3.SelectedCells(0).Value.ToString & "'?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Şterge")
        If nResponse = MsgBoxResult.Yes Then
            ' Removes CurrentRow, then recomputes totals so Label24, Label21 and Label26 match the
            ' remaining lines.
            DataGridView3.Rows.Remove(DataGridView3.CurrentRow)
            CalculeazaTotaluri(ComboBox1, DataGridView3, Label24, Label21, Label26)
        End If
    End Sub

    Private Sub Button15_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button15.Click
        ' GetCurs fills NumericUpDown5 for the currency in ComboBox1. That value multiplies
        ' Label26 wherever AdaugaFacturi needs a converted amount.
        GetCurs(Me, NumericUpDown5, ComboBox1)
    End Sub

    ''' <summary>
    ''' Writes one invoice per row of DataGridView1, all with the same series, dates, currency,
    ''' totals and product lines. Each iteration refills frmMain's tables, so the next buyer's
    ''' invoice and receipt numbers are derived from the rows just inserted.
    ''' </summary>
    Private Sub AdaugaFacturi()

        'afişare progress bar
        Me.Cursor = Cursors.WaitCursor
        ' Finish and Close are disabled while the loop runs, and Application.DoEvents below lets
        ' the window repaint between buyers.
        Button2.Enabled = False
        Button4.Enabled = False
        ProgressBar1.Visible = True
        ProgressBar1.Minimum = 0
        ' The bar runs from 0 to the last buyer index and is set to i1 after each buyer. With one
        ' buyer both the maximum and the final value are 0.
        ProgressBar1.Maximum = DataGridView1.Rows.Count - 1

        Dim sInsert As String = ""
        Dim asSettings As New AppSettings(AppSettings.Config.PrivateFile)
        For i1 As Integer = 0 To DataGridView1.Rows.Count - 1
            ' A new row is added on frmMain's binding source only to capture its position. The
            ' record itself is written by the adapter's Insert below, and POZ_INS is restored
            ' after the refill.
            frmMain.FacturiBindingSource.AllowNew = True
            frmMain.FacturiBindingSource.CancelEdit()
            frmMain.FacturiBindingSource.AddNew()
            Dim DSxFact As dsFacturi.FacturiRow = CType(CType(frmMain.FacturiBindingSource.Current, DataRowView).Row, dsFacturi.FacturiRow)
            Dim POZ_INS As Integer = frmMain.FacturiBindingSource.Position

            'INSERARE LINIE FACTURA
            Dim nrFact As Integer
            ' When frmMain's invoice grid has no rows, numbering starts from the company's
            ' "NumarPornireFacturi" (1 if blank). Otherwise it is the adapter's maxNr plus one,
            ' e.g. a maximum of 41 gives 42 for the first buyer and 43 for the next, after the
            ' refill.
            If frmMain.DataGridView3.Rows.Count = 0 Then
                If Not Get_InfoFirma("NumarPornireFacturi") = "" Then nrFact = Val(Get_InfoFirma("NumarPornireFacturi")) Else nrFact = 1
            Else
                nrFact = frmMain.FacturiTableAdapter.maxNr + 1
            End If

            Dim dFact As Object = Nothing
            ' The exit date is passed only when the exit checkbox is ticked. Otherwise dFact stays
            ' Nothing for the invoice and ledger rows.
            If Me.CheckBox2.CheckState = CheckState.Checked Then
                dFact = Me.DateTimePicker4.Value
            End If

            Dim nrCht As Integer = 0
            Dim sCht As String = ""
            Dim dCht As Object = Nothing
            ' The receipt number follows the same scheme as the invoice number, using frmMain's
            ' receipt grid, "NumarPornireChitante" and the receipt adapter's maxNr. Without a
            ' receipt, 0, an empty series and Nothing are stored.
            If CheckBox1.CheckState = CheckState.Checked Then
                If frmMain.DataGridView4.Rows.Count = 0 Then
                    If Not Get_InfoFirma("NumarPornireChitante") = "" Then nrCht = Val(Get_InfoFirma("NumarPornireChitante")) Else nrCht = 1
                Else
                    nrCht = frmMain.ChitanteTableAdapter.maxNr + 1
                End If
                sCht = TextBox22.Text
                dCht = DateTimePicker3.Value
            End If

            ' Buyer fields come from columns 0–6 of row i1. Delegate, dates, the three totals,
            ' receipt data, currency, rate and employee identity are the same for every buyer, and
            ' each insert also records sUtilizatorCurent and the current time.
            frmMain.FacturiTableAdapter.Insert(TextBox1.Text, nrFact, DateTimePicker1.Value, Me.CheckBox2.Checked, dFact, DataGridView1.Rows(i1).Cells(0).Value.ToString, DataGridView1.Rows(i1).Cells(1).Value.ToString, DataGridView1.Rows(i1).Cells(2).Value.ToString, DataGridView1.Rows(i1).Cells(3).Value.ToString, DataGridView1.Rows(i1).Cells(4).Value.ToString, DataGridView1.Rows(i1).Cells(5).Value.ToString, DataGridView1.Rows(i1).Cells(6).Value.ToString, ComboBox6.Text, TextBox13.Text, TextBox14.Text, TextBox15.Text, TextBox16.Text, TextBox17.Text, DateTimePicker2.Value, CDbl(Label24.Text), CDbl(Label21.Text), CDbl(Label26.Text), TextBox18.Text, CheckBox1.Checked, nrCht, sCht, dCht, ComboBox1.Text, CType(NumericUpDown5.Value, Double), ComboBox5.Text, ComboBox3.Text, TextBox7.Text, TextBox6.Text, TextBox5.Text, 0, sUtilizatorCurent, Now)

            'INSERARE LINIE Situatie facturi, ÎNCASARE şi OPERAŢIE CASĂ
            If CheckBox1.CheckState = CheckState.Checked Then
                Import.InsertSituatieFacturi(TextBox1.Text, nrFact, DateTimePicker1.Value, dFact, DataGridView1.Rows(i1).Cells(0).Value.ToString, DataGridView1.Rows(i1).Cells(1).Value.ToString, DataGridView1.Rows(i1).Cells(2).Value.ToString, CDbl(Label26.Text) * CType(NumericUpDown5.Value, Double), CDbl(Label26.Text) * CType(NumericUpDown5.Value, Double), 0, 2)
                Import.InsertIncasare(Get_FacturaIDIncasata(nrFact, TextBox1.Text, DateTimePicker1.Value.ToString), "Numerar cu chitanţă", CStr(nrCht), sCht, DateTimePicker3.Value.ToString, CDbl(Label26.Text), ComboBox1.Text, CType(NumericUpDown5.Value, Double), CDbl(Label26.Text) * CType(NumericUpDown5.Value, Double), "contravaloarea facturii numărul " & nrFact & "/" & Format(DateTimePicker1.Value, "dd.MM.yyyy") & " seria " & TextBox1.Text)
                Import.InsertOperatieCasa("Numerar cu chitanţă", TextBox22.Text & " " & nrCht, DateTimePicker3.Value.ToString, "Contravaloare factură numărul " & nrFact & "/" & Format(DateTimePicker1.Value, "dd.MM.yyyy") & " seria " & TextBox1.Text, CDbl(Label26.Text) * CType(NumericUpDown5.Value, Double), 0)
            Else
                ' Without a receipt, a ledger row is written only for a positive total. A zero or
                ' negative invoice gets no ledger entry.
                If CDbl(Label26.Text) > 0 Then
                    Import.InsertSituatieFacturi(TextBox1.Text, nrFact, DateTimePicker1.Value, dFact, DataGridView1.Rows(i1).Cells(0).Value.ToString, DataGridView1.Rows(i1).Cells(1).Value.ToString, DataGridView1.Rows(i1).Cells(2).Value.ToString, CDbl(Label26.Text) * CType(NumericUpDown5.Value, Double), 0, CDbl(Label26.Text) * CType(NumericUpDown5.Value, Double), 0)
                End If
            End If

            'INSERARE LINIE CHITANŢĂ
            If CheckBox1.CheckState = CheckState.Checked Then
                ' The receipt uses buyer columns 0–4 and the unconverted Label26 total with its
                ' currency and rate, and its text names the invoice number, date and series.
                Import.InsertChitanta(TextBox22.Text, nrCht, DateTimePicker3.Value, DataGridView1.Rows(i1).Cells(0).Value.ToString, DataGridView1.Rows(i1).Cells(1).Value.ToString, DataGridView1.Rows(i1).Cells(2).Value.ToString, DataGridView1.Rows(i1).Cells(3).Value.ToString, DataGridView1.Rows(i1).Cells(4).Value.ToString, CDbl(Label26.Text), ComboBox1.Text, CType(NumericUpDown5.Value, Double), "contravaloarea facturii numărul " & nrFact & "/" & Format(DateTimePicker1.Value, "dd.MM.yyyy") & " seria " & TextBox1.Text, 0)
            End If

            ' The refill makes the new invoice visible to frmMain before its products are
            ' inserted, and POZ_INS puts the binding position back where AddNew left it.
            frmMain.FacturiTableAdapter.Fill(frmMain.DsFacturi.Facturi)
            frmMain.FacturiBindingSource.Position = POZ_INS

            'Adaugă produse în baza de date
            arr.Clear()
            With DataGridView3.Rows
                For xx As Integer = 0 To .Count - 1
                    For yy As Integer = 0 To DataGridView3.ColumnCount - 1
                        arr.Add(.Item(xx).Cells(yy).Value.ToString)
                    Next
                Next
            End With
            Dim s2() As String = CType(arr.ToArray(GetType(String)), String())
            Dim ij As Integer = 0
            For ij = 0 To s2.Length - 1 Step 7
                ' The product's invoice is taken from selected cell 37 of frmMain's grid. The
                ' fields are then, in order, two texts, three numbers converted with CDbl, the
                ' column 5 text and a final number. A cell that CDbl cannot convert throws here
                ' and stops the remaining buyers.
                Import.InsertProduseServiciiFactura(CInt(frmMain.DataGridView3.SelectedCells(37).Value), s2(ij), s2(ij + 1), CDbl(s2(ij + 2)), CDbl(s2(ij + 3)), CDbl(s2(ij + 4)), s2(ij + 5), CDbl(s2(ij + 6)))
            Next

            ' The receipt and ledger tables are refilled each iteration, so the next buyer's
            ' receipt number check sees the receipt just written.
            frmMain.ChitanteTableAdapter.Fill(frmMain.DsChitante.Chitante)
            frmMain.SituatieFacturiTableAdapter.Fill(frmMain.DsSituatieFacturi.SituatieFacturi)

            ProgressBar1.Value = i1
            Application.DoEvents()
        Next

        Me.Cursor = Cursors.Arrow
        ' All buyers are written before the form closes, and closing triggers FormClosing, which
        ' disposes it.
        Me.Close()
    End Sub

    'Limitarea accesului la butoanele/câmpurile CHITANŢĂ şi BIF. DE IEŞIRE
    Private Sub CheckBox1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox1.CheckedChanged
        ' The receipt series, number and date fields in GroupBox6 are editable only while the
        ' receipt checkbox is ticked.
        If CheckBox1.CheckState = CheckState.Checked Then GroupBox6.Enabled = True Else GroupBox6.Enabled = False
    End Sub
    Private Sub CheckBox2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox2.CheckedChanged
        ' The exit-date picker follows the exit checkbox. Its value is used only when the box is
        ' checked.
        If CheckBox2.CheckState = CheckState.Checked Then DateTimePicker4.Enabled = True Else DateTimePicker4.Enabled = False
    End Sub

    ''' <summary>
    ''' Edits the selected buyer through the same arr and bModFact handshake as the product edit,
    ''' writing the seven returned values back into the selected cells.
    ''' </summary>
    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        If DataGridView1.Rows.Count = 0 Then
            MsgBox("Lista de cumpărători este goală!", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "Atenţie!")
            Exit Sub
        End If

        arr.Clear()
        arr.Add(DataGridView1.SelectedCells(0).Value.ToString)
        arr.Add(DataGridView1.SelectedCells(1).Value.ToString)
        arr.Add(DataGridView1.SelectedCells(2).Value.ToString)
        arr.Add(DataGridView1.SelectedCells(3).Value.ToString)
        arr.Add(DataGridView1.SelectedCells(4).Value.ToString)
        arr.Add(DataGridView1.SelectedCells(5).Value.ToString)
        arr.Add(DataGridView1.SelectedCells(6).Value.ToString)
        bModFact = True
        frmFMAddCumparator.ShowDialog()
        Dim s2() As String = CType(arr.ToArray(GetType(String)), String())
        If Not s2.Length = 0 Then
            DataGridView1.SelectedCells(0).Value = s2(0)
            DataGridView1.SelectedCells(1).Value = s2(1)
            DataGridView1.SelectedCells(2).Value = s2(2)
            DataGridView1.SelectedCells(3).Value = s2(3)
            DataGridView1.SelectedCells(4).Value = s2(4)
            DataGridView1.SelectedCells(5).Value = s2(5)
            DataGridView1.SelectedCells(6).Value = s2(6)
        End If
    End Sub

    Private Sub frmFacturareMultipla_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        ' The delegate and employee lists are filled once the form is on screen. Their
        ' SelectedIndexChanged handlers then fill the dependent fields.
        PopuleazaComboBoxCuDelegati(ComboBox6)
        PopuleazaComboBoxCuAngajati(ComboBox5)
    End Sub

    Private Sub ComboBox6_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox6.SelectedIndexChanged
        ' Choosing a delegate copies that delegate's details into TextBox13–TextBox17, which are
        ' saved with every invoice.
        CompleteazaDateDelegat(ComboBox6.Text, TextBox13, TextBox14, TextBox15, TextBox16, TextBox17)
    End Sub
    ''' <summary>
    ''' Looks up the chosen employee by full name and fills the ID document type, series, number and
    ''' personal code. The name is passed as a parameter rather than joined into the SQL text.
    ''' </summary>
    Private Sub ComboBox5_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox5.SelectedIndexChanged
        Dim nameConnect As String = My.Settings.pelvoDorConnectionString
        Dim dbConnect As SqlConnection
        Dim dbCommand As New SqlCommand
        Dim dbReader As SqlDataReader

        'gaseste Angajat in DB
        Me.Cursor = Cursors.WaitCursor
        dbConnect = New SqlConnection(nameConnect)
        Try
            dbConnect.Open()
            ' get record
            dbCommand = dbConnect.CreateCommand
            'Select Angajat
            dbCommand.CommandText = "SELECT CIBI_Seria, CIBI_Numarul, CNP FROM Angajati WHERE NumePrenume=@NumePrenume"
            dbCommand.Parameters.AddWithValue("@NumePrenume", ComboBox5.Text)
            dbReader = dbCommand.ExecuteReader
            ' Each matching row overwrites the fields, so with duplicate names the last row read
            ' wins. With no match the fields keep their previous values.
            While dbReader.Read()
                ComboBox3.Text = "C.I."
                TextBox7.Text = dbReader(0).ToString
                TextBox6.Text = dbReader(1).ToString
                TextBox5.Text = dbReader(2).ToString
            End While
            dbReader.Close()
            ' The cursor is reset on both the success and error paths. The connection and command
            ' are released in Finally in either case.
            Me.Cursor = Cursors.Arrow
        Catch ex As Exception
            Me.Cursor = Cursors.Arrow
            MsgBox("Eroare (GetAngajatInfo): " & vbNewLine & "Sursă: " & ex.Source & vbNewLine & "Mesaj: " & ex.Message, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "pelvoDor PRO")
        Finally
            dbConnect.Close()
            dbConnect.Dispose()
            dbCommand.Dispose()
        End Try
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        ' Searching with an empty name does nothing. Otherwise the list is refilled with matches
        ' and dropped down so the user can pick one.
        If ComboBox6.Text = "" Then Exit Sub
        PopuleazaComboBoxCuDelegati_Cauta(ComboBox6)
        ComboBox6.DroppedDown = True
    End Sub

    Private Sub Button16_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button16.Click
        ' bSelectButt is raised only while the delegate list dialog is open, and that dialog
        ' returns six fields through arr. An empty arr leaves the current delegate untouched.
        bSelectButt = True
        arr.Clear()
        frmDelegati.ShowDialog()
        Dim s2() As String = CType(arr.ToArray(GetType(String)), String())
        If Not s2.Length = 0 Then
            ComboBox6.Text = s2(0)
            TextBox13.Text = s2(1)
            TextBox14.Text = s2(2)
            TextBox15.Text = s2(3)
            TextBox16.Text = s2(4)
            TextBox17.Text = s2(5)
        End If
        bSelectButt = False
    End Sub

    Private Sub Button18_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button18.Click
        ' The same flag and arr handshake with the employee list: arr returns the name followed by
        ' the document series, number and personal code, and the document type is always set to
        ' "C.I.".
        bSelectButt = True
        arr.Clear()
        frmAngajati.ShowDialog()
        Dim s2() As String = CType(arr.ToArray(GetType(String)), String())
        If Not s2.Length = 0 Then
            ComboBox5.Text = s2(0)
            ComboBox3.Text = "C.I."
            TextBox7.Text = s2(1)
            TextBox6.Text = s2(2)
            TextBox5.Text = s2(3)
        End If
        bSelectButt = False
    End Sub

    ''' <summary>
    ''' Double-clicking a product line runs the same edit flow as Button13 and recomputes totals
    ''' after a confirmed edit.
    ''' </summary>
    Private Sub DataGridView3_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView3.CellDoubleClick
        If DataGridView3.Rows.Count = 0 Then
            MsgBox("Lista cu produse/servicii este goală!", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "Atenţie!")
            Exit Sub
        End If

        arr.Clear()
        arr.Add(DataGridView3.SelectedCells(0).Value.ToString)
        arr.Add(DataGridView3.SelectedCells(1).Value.ToString)
        arr.Add(DataGridView3.SelectedCells(2).Value.ToString)
        arr.Add(DataGridView3.SelectedCells(3).Value.ToString)
        arr.Add(DataGridView3.SelectedCells(4).Value.ToString)
        arr.Add(DataGridView3.SelectedCells(5).Value.ToString)
        arr.Add(DataGridView3.SelectedCells(6).Value.ToString)
        bModFact = True
        frmFMAddPS.ShowDialog()
        Dim s2() As String = CType(arr.ToArray(GetType(String)), String())
        If Not s2.Length = 0 Then
            DataGridView3.SelectedCells(0).Value = s2(0)
            DataGridView3.SelectedCells(1).Value = s2(1)
            DataGridView3.SelectedCells(2).Value = s2(2)
            DataGridView3.SelectedCells(3).Value = s2(3)
            DataGridView3.SelectedCells(4).Value = s2(4)
            DataGridView3.SelectedCells(5).Value = s2(5)
            DataGridView3.SelectedCells(6).Value = s2(6)
            CalculeazaTotaluri(ComboBox1, DataGridView3, Label24, Label21, Label26)
        End If
    End Sub

    ''' <summary>
    ''' Double-clicking a buyer runs the same edit flow as Button5. Buyer edits do not touch the
    ''' totals, because totals depend only on the product grid.
    ''' </summary>
    Private Sub DataGridView1_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellDoubleClick
        If DataGridView1.Rows.Count = 0 Then
            MsgBox("Lista de cumpărători este goală!", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "Atenţie!")
            Exit Sub
        End If

        arr.Clear()
        arr.Add(DataGridView1.SelectedCells(0).Value.ToString)
        arr.Add(DataGridView1.SelectedCells(1).Value.ToString)
        arr.Add(DataGridView1.SelectedCells(2).Value.ToString)
        arr.Add(DataGridView1.SelectedCells(3).Value.ToString)
        arr.Add(DataGridView1.SelectedCells(4).Value.ToString)
        arr.Add(DataGridView1.SelectedCells(5).Value.ToString)
        arr.Add(DataGridView1.SelectedCells(6).Value.ToString)
        bModFact = True
        frmFMAddCumparator.ShowDialog()
        Dim s2() As String = CType(arr.ToArray(GetType(String)), String())
        If Not s2.Length = 0 Then
            DataGridView1.SelectedCells(0).Value = s2(0)
            DataGridView1.SelectedCells(1).Value = s2(1)
            DataGridView1.SelectedCells(2).Value = s2(2)
            DataGridView1.SelectedCells(3).Value = s2(3)
            DataGridView1.SelectedCells(4).Value = s2(4)
            DataGridView1.SelectedCells(5).Value = s2(5)
            DataGridView1.SelectedCells(6).Value = s2(6)
        End If
    End Sub
End Class
