''' <summary>
''' Adds or edits a payment against the invoice selected in frmMain.DataGridView7, with FormType 0
''' meaning add and 1 meaning edit. Show(id) stores the record key and fills DsPlati.Plati, and the
''' Load event then sets captions, limits and rights from the invoice row's selected cells and loads
''' again. Label26 holds amount times exchange rate, is recomputed whenever either numeric control
''' changes, and is the figure checked against the remaining balance and saved as the total.
''' Button22 validates the fields, then inserts a new row (plus a cash entry for cash or receipt
''' payments) or updates the loaded row, and logs an operation either way.
''' </summary>
Public Class frmPlataAdd
    ''' <summary>
    ''' 0 selects add mode and 1 edit mode; any other value falls into the edit-mode balance check
    ''' in Button22 but matches neither save branch.
    ''' </summary>
    Public FormType As Integer

    ''' <summary>
    ''' CInt throws on a non-numeric id. When the form is first shown, Load runs inside Me.Show and
    ''' calls LoadData again, so the row is filled twice.
    ''' </summary>
    Public Overloads Sub Show(ByVal sDataId As String)
        DataID = CInt(sDataId)
        LoadData()
        Me.Show()
        Me.BringToFront()
    End Sub

    Private _IDValue As Integer
    ' ID of selected record
    Public Property DataID() As Integer
        Get
            Return _IDValue
        End Get
        Set(ByVal Value As Integer)
            _IDValue = Value
        End Set
    End Property

    Private Sub InitializareForma()
        If FormType = 0 Then
            Button22.Text = "&Adaugă"
            ' The cell indices assume the invoice row's selected cells are laid out as series,
            ' number and date at 0, 1 and 2.
            Me.Text = "Adaugă plată pentru factura nr. " & frmMain.DataGridView7.SelectedCells(1).Value.ToString & "/" & Format(frmMain.DataGridView7.SelectedCells(2).Value, "dd.MM.yyyy") & ", seria " & frmMain.DataGridView7.SelectedCells(0).Value.ToString

            ' Cell 16 is treated as the invoice's remaining balance. Value is assigned before
            ' Maximum, so the balance must fit the control's existing range; the assignment also
            ' fires ValueChanged and refreshes Label26.
            NumericUpDown2.Value = CDec(CDbl(frmMain.DataGridView7.SelectedCells(16).Value))
            NumericUpDown2.Maximum = CDec(CDbl(frmMain.DataGridView7.SelectedCells(16).Value))
        ElseIf FormType = 1 Then
            Button22.Text = "&Modifică"
            Me.Text = "Modifică plată pentru factura nr. " & frmMain.DataGridView7.SelectedCells(1).Value.ToString & "/" & Format(frmMain.DataGridView7.SelectedCells(2).Value, "dd.MM.yyyy") & ", seria " & frmMain.DataGridView7.SelectedCells(0).Value.ToString

            ' Only normal users are restricted; every other user type keeps the button enabled.
            If sTipUtilizator = "Utilizator normal" Then
                Button22.Enabled = SQL.GetUserRightValue("Drepturi", nUserID, "Evidenta plati", "Modifica")
            End If
        End If
    End Sub

    Public Sub LoadData()
        ' In add mode DataID stays 0, so the table is not filled and stays empty.
        If DataID > 0 Then
            PlatiTableAdapter.FillByPlataID(DsPlati.Plati, DataID)
        End If
    End Sub

    ''' <summary>
    ''' Button22_Click closes the form with OK only after a save; a failed check leaves it open.
    ''' </summary>
    Private Sub frmPlataAdd_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        nOperatie = 0 'stabileste ca operatie formular curent s-a terminat
        Dispose()
    End Sub

    Private Sub frmPlataAdd_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        PreiaNumereleTastate(Me)
        InitializareForma()

        ' Runs after InitializareForma, so the edit-mode row is loaded after the captions and
        ' limits are set.
        LoadData()

        DateTimePicker1.Format = DateTimePickerFormat.Custom
        DateTimePicker1.CustomFormat = "dd.MM.yyyy"
        SetZeroTime(DateTimePicker1)
    End Sub

    Private Sub TextBox1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox1.KeyPress
        e.Handled = NumbersOnly(e.KeyChar, TextBox1)
    End Sub

    Private Sub Button10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button10.Click
        GetCurs(Me, NumericUpDown5, ComboBox2)
    End Sub

    ''' <summary>
    ''' Commits pending control edits to the binding source only; nothing is sent through the table
    ''' adapter, so no change reaches the database.
    ''' </summary>
    Private Sub Button23_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button23.Click
        Me.Validate()
        Me.PlatiBindingSource.EndEdit()

        Me.Close()
    End Sub

    Private Sub Button22_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button22.Click
        ' Each failed check returns early without saving and leaves DialogResult unchanged.
        If ComboBox1.Text = "" Then
            MsgBox("Selectați modalitatea de plată!", MsgBoxStyle.Exclamation, "pelvoDor PRO")
            ComboBox1.Focus()
            FlashComboBox(ComboBox1)
            Exit Sub
        End If

        If TextBox1.Text = "" Then
            MsgBox("Introduceţi numărul documentului!", MsgBoxStyle.Exclamation, "pelvoDor PRO")
            TextBox1.Focus()
            FlashTextBox(TextBox1)
            Exit Sub
        End If

        If CDbl(NumericUpDown2.Value) = 0 Then
            MsgBox("Valoarea plăţii nu poate fi zero!", MsgBoxStyle.Exclamation, "pelvoDor PRO")
            Exit Sub
        End If

        If TextBox4.Text = "" Then
            MsgBox("Introduceţi ce reprezintă valoarea plăţii!", MsgBoxStyle.Exclamation, "pelvoDor PRO")
            TextBox4.Focus()
            FlashTextBox(TextBox4)
            Exit Sub
        End If

        If FormType = 0 Then
            ' Label26 is in lei after the exchange rate, e.g. 100 at rate 4.9 gives 490.00, which
            ' is rejected if cell 16 holds 450. CDbl parses the thousands-separated label text
            ' under the current culture.
            If CDbl(Label26.Text) > CDbl(frmMain.DataGridView7.SelectedCells(16).Value) Then
                MsgBox("Valoarea plăţii este mai mare decât restul de plată din valoarea facturii (maxim " & frmMain.DataGridView7.SelectedCells(16).Value.ToString & " LEI)!", MsgBoxStyle.Exclamation, "pelvoDor PRO")
                Exit Sub
            End If
        Else
            ' The edit-mode limit is the invoice total in cell 14 minus the other payments, e.g.
            ' 1000 - 600 allows at most 400.
            If CDbl(Label26.Text) > CDbl(frmMain.DataGridView7.SelectedCells(14).Value) - GetTotalPlatit() Then
                MsgBox("Valoarea plăţii este mai mare decât restul de plată din valoarea facturii (maxim " & (CDbl(frmMain.DataGridView7.SelectedCells(14).Value) - GetTotalPlatit()).ToString & " LEI)!", MsgBoxStyle.Exclamation, "pelvoDor PRO")
                Exit Sub
            End If
        End If

        Me.Cursor = Cursors.WaitCursor

        Me.Validate()
        Me.PlatiBindingSource.EndEdit()

        If FormType = 0 Then
            ' Cell 21 of the invoice row supplies the key that links the new payment to the
            ' invoice.
            PlatiTableAdapter.Insert(CInt(frmMain.DataGridView7.SelectedCells(21).Value), ComboBox1.Text, DateTimePicker1.Value, TextBox1.Text, TextBox2.Text, TextBox4.Text, CDec(CDbl(NumericUpDown2.Value)), ComboBox2.Text, CDec(CDbl(NumericUpDown5.Value)), CDec(CDbl(Label26.Text)), TextBox3.Text)

            If TextBox2.Text <> "" Then
                If ComboBox1.Text = "Numerar" Or ComboBox1.Text = "Bon fiscal" Then
                    ' Only cash and receipt payments create a cash operation; when TextBox2 is
                    ' filled it is prefixed to the document number.
                    Import.InsertOperatieCasa(ComboBox1.Text, TextBox2.Text & " " & TextBox1.Text, DateTimePicker1.Value.ToString, TextBox4.Text, 0, CDbl(Label26.Text))
                End If
                SQL.InsertOperatiune("Adăugare plată", "plată", TextBox1.Text & "/" & DateTimePicker1.Text & " - " & TextBox2.Text)
            Else
                If ComboBox1.Text = "Numerar" Or ComboBox1.Text = "Bon fiscal" Then
                    Import.InsertOperatieCasa(ComboBox1.Text, TextBox1.Text, DateTimePicker1.Value.ToString, TextBox4.Text, 0, CDbl(Label26.Text))
                End If
                SQL.InsertOperatiune("Adăugare plată", "plată", TextBox1.Text & "/" & DateTimePicker1.Text)
            End If
        ElseIf FormType = 1 Then
            'Total e legat doar de Label26, pe care Mono nu il trece in rand la EndEdit (.NET da); legatura nici nu-i
            'citeste sub Mono textul cu separator de mii ("1.350,00"), asa ca se scrie in rand cum il arata eticheta
            DsPlati.Plati(0).Total = CDec(Label26.Text)
            ' This relies on Show(id) having loaded exactly the edited payment as row 0.
            PlatiTableAdapter.Update(DsPlati.Plati)

            If TextBox2.Text <> "" Then
                SQL.InsertOperatiune("Modificare plată", "plată", TextBox1.Text & "/" & DateTimePicker1.Text & " - " & TextBox2.Text)
            Else
                SQL.InsertOperatiune("Modificare plată", "plată", TextBox1.Text & "/" & DateTimePicker1.Text)
            End If
        End If
        ' Reached only after a successful save.
        Me.DialogResult = Windows.Forms.DialogResult.OK
    End Sub

    ''' <summary>
    ''' Sums amount (cell 5) times rate (cell 7) over every unselected row of DataGridView6, leaving
    ''' out the selected payment being edited. With rows (100, 4.9) unselected and (50, 1) selected,
    ''' the result is 490.
    ''' </summary>
    Private Function GetTotalPlatit() As Double
        Dim i As Integer
        Dim lTotalPlatit As Double = 0

        For i = 0 To frmMain.DataGridView6.Rows.Count - 1 'parcurgem randurile
            If Not frmMain.DataGridView6.Rows(i).Selected Then
                lTotalPlatit += CDbl(frmMain.DataGridView6.Rows(i).Cells(5).Value) * CDbl(frmMain.DataGridView6.Rows(i).Cells(7).Value)
            End If
        Next i

        Return lTotalPlatit
    End Function

    Private Sub NumericUpDown2_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NumericUpDown2.ValueChanged
        ' Rate times amount, shown with two decimals and group separators, e.g. 1350 at rate 1
        ' shows as 1,350.00 in an English culture.
        Label26.Text = (CDec(NumericUpDown5.Value) * CDec(NumericUpDown2.Value)).ToString("#,##0.00")
    End Sub

    Private Sub NumericUpDown5_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NumericUpDown5.ValueChanged
        Label26.Text = (CDec(NumericUpDown5.Value) * CDec(NumericUpDown2.Value)).ToString("#,##0.00")
    End Sub

    Private Sub ComboBox2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox2.SelectedIndexChanged
        ' Choosing LEI forces the rate to 1, which fires NumericUpDown5_ValueChanged and refreshes
        ' Label26. Other currencies keep the current rate until it is changed.
        If ComboBox2.Text = "LEI" Then
            NumericUpDown5.Value = 1
        End If
    End Sub
End Class
