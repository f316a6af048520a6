''' <summary>
''' A dialog that collects one product or service line (name, unit, quantity, unit price, VAT rate)
''' and hands it back to the caller through the shared list arr. Whenever the quantity, the price or
''' the rate changes, the value, VAT and total labels are recalculated. Load reads bPlatitorTVA to
''' pick the default rate, and when bModFact is set it fills the controls from arr to edit an
''' existing line. Confirming validates the fields, may add the item to the product catalog, and
''' writes seven strings to arr before closing, while cancelling empties arr. Button7 also uses arr
''' to receive a pick from frmPS, and choosing a name in ComboBox3 fills the unit and price from the
''' database.
''' </summary>
Public Class frmFMAddPS

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click

        ' Checks run in this order and stop at the first missing field, which gets a message,
        ' focus and a flash while the form stays open; a zero quantity or zero price counts as
        ' missing.
        If ComboBox3.Text = "" Then
            MsgBox("Introduceţi denumirea produsului/serviciului!", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "pelvoDor PRO")
            ComboBox3.Focus()
            FlashComboBox(ComboBox3)
        ElseIf ComboBox1.Text = "" Then
            MsgBox("Introduceţi unitatea de măsură!", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "pelvoDor PRO")
            ComboBox1.Focus()
            FlashComboBox(ComboBox1)
        ElseIf NumericUpDown1.Value = 0 Then
            MsgBox("Introduceţi o cantitate!", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "pelvoDor PRO")
            NumericUpDown1.Focus()
            FlashNumericUpDown(NumericUpDown1)
        ElseIf NumericUpDown2.Value = 0 Then
            MsgBox("Introduceţi un preţ unitar!", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "pelvoDor PRO")
            NumericUpDown2.Focus()
            FlashNumericUpDown(NumericUpDown2)
        ElseIf ComboBox2.Text = "" Then
            MsgBox("Selectaţi o cotă T.V.A.!", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "pelvoDor PRO")
            ComboBox2.Focus()
            FlashComboBox(ComboBox2)
        Else
            'dc userul nu doreste adaugarea automata in nomenclatoare, poate selecta optiunea din setari (proprietati)
            Dim objAppSettings As New AppSettings(AppSettings.Config.PrivateFile)

            ' An empty setting is treated the same as True, so the item is added to the catalog
            ' unless the setting holds a value that converts to False.
            If objAppSettings.GetSetting("bAdaugaAutomatDateInNomenclatorProduseServicii") = "" Then
                'un produs/serviciu se compara dupa denumire, unitate de masura si pret unitar
                'cauta daca produsul/serviciul curent exista. Daca nu, il importa in baza de date
                If SQL.ExistaProdusServiciu(ComboBox3.Text, ComboBox1.Text, NumericUpDown2.Value) = False Then
                    Import.ImportaProdusServiciu(ComboBox3.Text, "", ComboBox1.Text, NumericUpDown2.Value, "")
                End If
            Else
                'exista informatie valida despre preferintele user-ului in privinta asta
                'daca se doreste adaugarea automata
                If objAppSettings.GetSetting("bAdaugaAutomatDateInNomenclatorProduseServicii") = True Then
                    'cauta daca produsul/serviciul curent exista. Daca nu, il importa in baza de date
                    If SQL.ExistaProdusServiciu(ComboBox3.Text, ComboBox1.Text, NumericUpDown2.Value) = False Then
                        Import.ImportaProdusServiciu(ComboBox3.Text, "", ComboBox1.Text, NumericUpDown2.Value, "")
                    End If
                End If
            End If

            'accept datele din controale
            arr.Clear()
            ' The order in arr is name, unit, quantity, unit price, value, VAT rate text and VAT
            ' amount; Load's edit path reads positions 0, 1, 2, 3 and 5 by index, so the order
            ' must stay in step with it. The quantity is written without sZecimale, and the total
            ' in Label10 is not handed back.
            arr.Add(ComboBox3.Text)
            arr.Add(ComboBox1.Text)
            arr.Add(CDbl(NumericUpDown1.Value).ToString)
            arr.Add(CDbl(NumericUpDown2.Value).ToString(sZecimale))
            ' The value and VAT labels are parsed back with CDbl, so they must hold text produced
            ' by the recalculation handlers.
            arr.Add(CDbl(Label5.Text).ToString(sZecimale))
            arr.Add(ComboBox2.Text)
            arr.Add(CDbl(Label9.Text).ToString(sZecimale))
            Me.Close()
        End If

    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click

        ' An empty arr tells the caller that no line was produced; FormClosing still resets
        ' bModFact.
        arr.Clear()
        Me.Close()

    End Sub

    Private Sub frmAddPSFac_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        ' Button2_Click closes the form only after the line is handed back; a failed check leaves it open.
        ' Load reads bModFact to choose edit mode, so clearing it here means the next opening
        ' starts as a new line.
        bModFact = False
        MyBase.Dispose()

    End Sub

    ''' <summary>
    ''' For example, quantity 2, price 10 and "19%" give Label5 = 20, Label9 = 3.8 and Label10 =
    ''' 23.8. Any rate text not listed leaves dblValTVA at 0. The same calculation is repeated in
    ''' NumericUpDown2_ValueChanged and ComboBox2_SelectedIndexChanged, so a change to the rates
    ''' must be made in all three handlers, in Button4_Click and in Load's index mapping.
    ''' </summary>
    Private Sub NumericUpDown1_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NumericUpDown1.ValueChanged

        'calculeaza valoarea si T.V.A.-ul datorat
        Dim dbl1 As Double = NumericUpDown1.Value * NumericUpDown2.Value
        Label5.Text = dbl1.ToString(sZecimale)
        Dim dblValTVA As Double
        Select Case ComboBox2.Text
            Case ""
                dblValTVA = 0
            Case "0%"
                dblValTVA = 0
            Case "5%"
                dblValTVA = NumericUpDown1.Value * NumericUpDown2.Value * 0.05
            Case "9%"
                dblValTVA = NumericUpDown1.Value * NumericUpDown2.Value * 0.09
            Case "19%"
                dblValTVA = NumericUpDown1.Value * NumericUpDown2.Value * 0.19
            Case "20%"
                dblValTVA = NumericUpDown1.Value * NumericUpDown2.Value * 0.2
            Case "24%"
                dblValTVA = NumericUpDown1.Value * NumericUpDown2.Value * 0.24

            Case "Scutit cu drept de deducere"
                dblValTVA = 0

            Case "Scutit fără drept de deducere"
                dblValTVA = 0

            Case "Neimpozabil în RO"
                dblValTVA = 0

            Case "Taxare inversă"
                dblValTVA = 0

            Case "T.V.A. inclus"
                dblValTVA = 0

            Case "Neplătitor T.V.A."
                dblValTVA = 0

        End Select

        Label9.Text = dblValTVA.ToString(sZecimale)
        'calculeaza totalul de plata ( cant x pret unitar + TVA datorat)
        Dim dblTotal As Double = dbl1 + dblValTVA
        Label10.Text = dblTotal.ToString(sZecimale)

    End Sub

    ''' <summary>
    ''' Same recalculation as NumericUpDown1_ValueChanged, run when the unit price changes,
    ''' including when code sets it from Load, Button4, Button7 or the database lookup.
    ''' </summary>
    Private Sub NumericUpDown2_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NumericUpDown2.ValueChanged

        'calculeaza valoarea si T.V.A.-ul datorat
        Dim dbl1 As Double = NumericUpDown1.Value * NumericUpDown2.Value
        Label5.Text = dbl1.ToString(sZecimale)
        Dim dblValTVA As Double
        Select Case ComboBox2.Text
            Case ""
                dblValTVA = 0
            Case "0%"
                dblValTVA = 0
            Case "5%"
                dblValTVA = NumericUpDown1.Value * NumericUpDown2.Value * 0.05
            Case "9%"
                dblValTVA = NumericUpDown1.Value * NumericUpDown2.Value * 0.09
            Case "19%"
                dblValTVA = NumericUpDown1.Value * NumericUpDown2.Value * 0.19
            Case "20%"
                dblValTVA = NumericUpDown1.Value * NumericUpDown2.Value * 0.2
            Case "24%"
                dblValTVA = NumericUpDown1.Value * NumericUpDown2.Value * 0.24

            Case "Scutit cu drept de deducere"
                dblValTVA = 0

            Case "Scutit fără drept de deducere"
                dblValTVA = 0

            Case "Neimpozabil în RO"
                dblValTVA = 0

            Case "Taxare inversă"
                dblValTVA = 0

            Case "T.V.A. inclus"
                dblValTVA = 0

            Case "Neplătitor T.V.A."
                dblValTVA = 0

        End Select

        Label9.Text = dblValTVA.ToString(sZecimale)
        'calculeaza totalul de plata ( cant x pret unitar + TVA datorat)
        Dim dblTotal As Double = dbl1 + dblValTVA
        Label10.Text = dblTotal.ToString(sZecimale)

    End Sub

    ''' <summary>
    ''' bSelectButt stays True only while frmPS is open. arr is cleared before the dialog so that
    ''' only frmPS's pick is read afterwards, with name, unit and price expected in positions 0 to
    ''' 2.
    ''' </summary>
    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button7.Click

        bSelectButt = True
        'citeste produsul/serviciul din lista predefinita
        arr.Clear()
        frmPS.ShowDialog()
        Dim arr1() As String = CType(arr.ToArray(GetType(String)), String())
        ' If nothing was picked, arr stays empty and the fields are left as they were; setting the
        ' price raises the recalculation.
        If arr1.Length <> 0 Then
            ComboBox3.Text = arr1(0)
            ComboBox1.Text = arr1(1)
            NumericUpDown2.Value = CDbl(arr1(2))
        End If
        ' Clearing arr again keeps the pick from being taken as the result of this form.
        arr.Clear()
        bSelectButt = False

    End Sub

    ''' <summary>
    ''' Also raised when Load assigns SelectedIndex, which is how the labels get their first
    ''' computed values.
    ''' </summary>
    Private Sub ComboBox2_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBox2.SelectedIndexChanged

        'calculeaza valoarea si T.V.A.-ul datorat
        Dim dbl1 As Double = NumericUpDown1.Value * NumericUpDown2.Value
        Label5.Text = dbl1.ToString(sZecimale)
        Dim dblValTVA As Double
        Select Case ComboBox2.Text
            Case ""
                dblValTVA = 0
            Case "0%"
                dblValTVA = 0
            Case "5%"
                dblValTVA = NumericUpDown1.Value * NumericUpDown2.Value * 0.05
            Case "9%"
                dblValTVA = NumericUpDown1.Value * NumericUpDown2.Value * 0.09
            Case "19%"
                dblValTVA = NumericUpDown1.Value * NumericUpDown2.Value * 0.19
            Case "20%"
                dblValTVA = NumericUpDown1.Value * NumericUpDown2.Value * 0.2
            Case "24%"
                dblValTVA = NumericUpDown1.Value * NumericUpDown2.Value * 0.24

            Case "Scutit cu drept de deducere"
                dblValTVA = 0

            Case "Scutit fără drept de deducere"
                dblValTVA = 0

            Case "Neimpozabil în RO"
                dblValTVA = 0

            Case "Taxare inversă"
                dblValTVA = 0

            Case "T.V.A. inclus"
                dblValTVA = 0

            Case "Neplătitor T.V.A."
                dblValTVA = 0

        End Select

        Label9.Text = dblValTVA.ToString(sZecimale)
        'calculeaza totalul de plata ( cant x pret unitar + TVA datorat)
        Dim dblTotal As Double = dbl1 + dblValTVA
        Label10.Text = dblTotal.ToString(sZecimale)

    End Sub

    Private Sub frmAddPSFac_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        PreiaNumereleTastate(Me)

        'seteaza numarul de zecimale pentru Numeric up/down-uri
        SetNUDDecimalPlaces(NumericUpDown1)
        SetNUDDecimalPlaces(NumericUpDown2)

        ' The labels start out showing the price control's formatted text, until a rate selection
        ' triggers the recalculation.
        Label5.Text = NumericUpDown2.Text
        Label9.Text = NumericUpDown2.Text
        Label10.Text = NumericUpDown2.Text

        If bPlatitorTVA = False Then
            ' Indexes follow the designer item list: 11 is "Neplătitor T.V.A." and 4 is "20%".
            ' Reordering ComboBox2 items changes these defaults. Setting SelectedIndex raises
            ' SelectedIndexChanged, which recalculates the labels.
            ComboBox2.SelectedIndex = 11
            ComboBox2.Enabled = False
            Button4.Enabled = False
        Else
            ComboBox2.SelectedIndex = 4
        End If

        ' In edit mode arr holds a line in the layout that Button2 writes. Positions 4 and 6 are
        ' not read, because the value and VAT are recomputed from the quantity, price and rate.
        If bModFact = True Then
            Me.Text = "Modifică produs/serviciu"
            Dim arr1() As String = CType(arr.ToArray(GetType(String)), String())
            Button2.Text = "&Modifică"
            ComboBox3.Text = arr1(0)
            ComboBox1.Text = arr1(1)
            If bPlatitorTVA = False Then
                ComboBox2.SelectedIndex = 11
                ComboBox2.Enabled = False
            Else
                ' The rate text is mapped back to its list index. A text not in this list keeps
                ' the 20% default set above.
                Select Case arr1(5)
                    Case "0%"
                        ComboBox2.SelectedIndex = 0
                    Case "5%"
                        ComboBox2.SelectedIndex = 1
                    Case "9%"
                        ComboBox2.SelectedIndex = 2
                    Case "19%"
                        ComboBox2.SelectedIndex = 3
                    Case "20%"
                        ComboBox2.SelectedIndex = 4
                    Case "24%"
                        ComboBox2.SelectedIndex = 5
                    Case "Scutit cu drept de deducere"
                        ComboBox2.SelectedIndex = 6
                    Case "Scutit fără drept de deducere"
                        ComboBox2.SelectedIndex = 7
                    Case "Neimpozabil în RO"
                        ComboBox2.SelectedIndex = 8
                    Case "Taxare inversă"
                        ComboBox2.SelectedIndex = 9
                    Case "T.V.A. inclus"
                        ComboBox2.SelectedIndex = 10
                    Case "Neplătitor T.V.A."
                        ComboBox2.SelectedIndex = 11
                End Select
            End If
            ' The quantity and price are set after the rate, so the recalculation they raise uses
            ' the restored rate.
            NumericUpDown1.Value = CDbl(arr1(2))
            NumericUpDown2.Value = CDbl(arr1(3))
        End If

    End Sub

    ''' <summary>
    ''' Treats the current price as VAT-inclusive and turns it into the net price for the selected
    ''' rate, e.g. 119 at "19%" becomes 100, with VAT 19 and total 119 for a quantity of 1. Other
    ''' rates leave the price unchanged and the VAT at 0. Each click divides again.
    ''' </summary>
    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click

        'extrage cota T.V.A. din pret
        'calculeaza valoarea si T.V.A.-ul datorat
        Dim dblValTVA As Double
        Select Case ComboBox2.Text
            Case "5%"
                ' Setting the price raises NumericUpDown2_ValueChanged, which fills the labels
                ' first; the lines below then overwrite them with the same calculation.
                NumericUpDown2.Value = NumericUpDown2.Value / 1.05
                dblValTVA = NumericUpDown1.Value * NumericUpDown2.Value * 0.05
            Case "9%"
                NumericUpDown2.Value = NumericUpDown2.Value / 1.09
                dblValTVA = NumericUpDown1.Value * NumericUpDown2.Value * 0.09
            Case "19%"
                NumericUpDown2.Value = NumericUpDown2.Value / 1.19
                dblValTVA = NumericUpDown1.Value * NumericUpDown2.Value * 0.19
            Case "20%"
                NumericUpDown2.Value = NumericUpDown2.Value / 1.2
                dblValTVA = NumericUpDown1.Value * NumericUpDown2.Value * 0.2
            Case "24%"
                NumericUpDown2.Value = NumericUpDown2.Value / 1.24
                dblValTVA = NumericUpDown1.Value * NumericUpDown2.Value * 0.24
        End Select

        Label9.Text = dblValTVA.ToString(sZecimale)

        Dim dbl1 As Double = NumericUpDown1.Value * NumericUpDown2.Value
        Label5.Text = dbl1.ToString(sZecimale)
        'calculeaza totalul de plata ( cant x pret unitar + TVA datorat)
        Dim dblTotal As Double = dbl1 + dblValTVA
        Label10.Text = dblTotal.ToString(sZecimale)

    End Sub

    ''' <summary>
    ''' Shown runs after Load, so the name list is filled after any edit-mode values have been
    ''' placed in the controls.
    ''' </summary>
    Private Sub frmFMAddPS_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Shown

        'populeaza cu date comboboxul pentru denumirea produsului/serviciului
        SQL.PopuleazaComboBoxCuProduseServicii(ComboBox3)

    End Sub

    ''' <summary>
    ''' Looks up the unit and price by the exact name selected. If several rows share that name, the
    ''' last row read wins; if none match, the fields keep their values. Setting the price triggers
    ''' the recalculation.
    ''' </summary>
    Private Sub ComboBox3_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox3.SelectedIndexChanged

        'populeaza in functie de denumire datele despre acest item
        Dim connectionString As String = My.Settings.pelvoDorConnectionString
        Dim sqlCmd1 As New SqlClient.SqlCommand
        Me.Cursor = Cursors.WaitCursor
        Dim sqlCon As New System.Data.SqlClient.SqlConnection(connectionString)

        Try ' Trap errors
            sqlCon.Open() ' Open the connection
            sqlCmd1 = sqlCon.CreateCommand
            ' The name is passed as a parameter rather than concatenated into the SQL text.
            sqlCmd1.CommandText = "SELECT UnitateMasura, PretUnitar FROM ProduseServicii WHERE Denumire=@Denumire"
            sqlCmd1.Parameters.AddWithValue("@Denumire", ComboBox3.Text)
            Dim sqlRd1 As SqlClient.SqlDataReader = sqlCmd1.ExecuteReader()
            ' Do loop thru the resultset
            While sqlRd1.Read()
                ComboBox1.Text = sqlRd1.Item(0).ToString    'UM
                NumericUpDown2.Value = CDbl(sqlRd1.Item(1).ToString)    'pretul unitar
            End While
            sqlRd1.Close()
            Me.Cursor = Cursors.Arrow
        Catch ex As Exception ' Trap any errors
            Me.Cursor = Cursors.Arrow
            ' On failure the cursor is restored before the error is shown, and the unit and price
            ' keep whatever values were set before the error.
            MsgBox("Eroare (GetProdusServiciuInfo): " & vbCrLf & "Sursă: " & ex.Source & vbCrLf & "Mesaj: " & ex.Message, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "pelvoDor PRO")
        Finally
            ' The Finally block runs whether the query succeeds or fails, closing and disposing
            ' the connection and the command.
            sqlCon.Close()  'goleste referintele catre obiectii SqlClient din memorie
            sqlCon.Dispose()
            sqlCmd1.Dispose()
        End Try

    End Sub

End Class
