' Dialog that collects one proforma line item (product name, unit, quantity, unit price and VAT
' rate) and shows its net, VAT and gross amounts. The three amount labels are recomputed each time
' quantity, price or rate changes. Confirming leaves the item in the shared list arr as seven
' strings; cancelling leaves arr empty. When the shared flag bModFact is set, Load first reads an
' existing item back out of arr for editing. Button7 also uses arr to receive a pick from frmPS.
' Depending on a private settings value, confirming can add an unknown product to the catalogue.
#Region "Imports"
Imports System.Data.SqlClient
#End Region

Public Class frmProformaAddProdus
    ''' <summary>
    ''' Checks name, unit, quantity, price and VAT rate in that order. The first failure shows a
    ''' message, focuses and flashes that control, and returns without touching arr, so the dialog
    ''' stays open. Only input that passes every check reaches the catalogue import and the result
    ''' list.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        ' validare campuri
        If ComboBox3.Text = "" Then
            MsgBox("Introduceţi denumirea produsului/serviciului!", MsgBoxStyle.Exclamation, "pelvoDor PRO")
            ComboBox3.Focus()
            Call FlashComboBox(ComboBox3)
            Exit Sub
        End If

        If ComboBox1.Text = "" Then
            MsgBox("Introduceţi unitatea de măsură!", MsgBoxStyle.Exclamation, "pelvoDor PRO")
            ComboBox1.Focus()
            Call FlashComboBox(ComboBox1)
            Exit Sub
        End If

        If NumericUpDown1.Value = 0 Then
            MsgBox("Introduceţi o cantitate!", MsgBoxStyle.Exclamation, "pelvoDor PRO")
            NumericUpDown1.Focus()
            Call FlashNumericUpDown(NumericUpDown1)
            Exit Sub
        End If

        If NumericUpDown2.Value = 0 Then
            MsgBox("Introduceţi un preţ unitar!", MsgBoxStyle.Exclamation, "pelvoDor PRO")
            NumericUpDown2.Focus()
            Call FlashNumericUpDown(NumericUpDown2)
            Exit Sub
        End If

        If ComboBox2.Text = "" Then
            MsgBox("Selectaţi o cotă T.V.A.!", MsgBoxStyle.Exclamation, "pelvoDor PRO")
            ComboBox2.Focus()
            Call FlashComboBox(ComboBox2)
            Exit Sub
        End If

        ' *** auto-import produs/serviciu
        Dim objIniFile As New AppSettings(AppSettings.Config.PrivateFile)
        ' A missing or empty setting is treated as switched on, so the import runs by default. Any
        ' other value goes through CBool, so it must be text such as "True" or "False"; "False"
        ' skips the import.
        If objIniFile.GetSetting("bAdaugaAutomatDateInNomenclatorProduseServicii") = "" Then
            ' The lookup is given the name, unit and unit price, and the import runs only when
            ' that lookup reports no match.
            If SQL.ExistaProdusServiciu(ComboBox3.Text, ComboBox1.Text, NumericUpDown2.Value) = False Then
                Call Import.ImportaProdusServiciu(ComboBox3.Text, "", ComboBox1.Text, NumericUpDown2.Value, "")
            End If
        Else
            If CBool(objIniFile.GetSetting("bAdaugaAutomatDateInNomenclatorProduseServicii")) Then
                ' verificare daca produsul/serviciul exista
                If SQL.ExistaProdusServiciu(ComboBox3.Text, ComboBox1.Text, NumericUpDown2.Value) = False Then
                    Call Import.ImportaProdusServiciu(ComboBox3.Text, "", ComboBox1.Text, NumericUpDown2.Value, "")
                End If
            End If
        End If

        ' Cleared first so that an item loaded for editing is replaced, not appended to. The order
        ' below is fixed: name, unit, quantity, price, net, rate, VAT. Load reads indexes 0, 1, 2,
        ' 3 and 5 back by position.
        arr.Clear()
        arr.Add(ComboBox3.Text)         ' nume produs
        arr.Add(ComboBox1.Text)         ' unitate de masura
        arr.Add(CDbl(NumericUpDown1.Value).ToString)  ' cantitate
        arr.Add(CDbl(NumericUpDown2.Value).ToString)  ' pret unitar
        ' Net and VAT are parsed back from the labels, so they carry the rounding of the sZecimale
        ' format. The gross total in Label10 is not stored.
        arr.Add(CDbl(Label5.Text).ToString)     ' valoare fara TVA
        arr.Add(ComboBox2.Text)                 ' cota TVA
        arr.Add(CDbl(Label9.Text).ToString)     ' valoare TVA
        Me.Close()

    End Sub

    ''' <summary>
    ''' An empty arr is what distinguishes cancel from confirm.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        arr.Clear()
        Me.Close()
    End Sub

    Private Sub frmProformaAddProdus_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Resetting the flag makes the next opening of this form start in add mode unless the
        ' caller sets it again.
        bModFact = False
        Me.Dispose()
    End Sub

    ''' <summary>
    ''' Net is quantity times price. VAT is net times the rate picked by the exact text of
    ''' ComboBox2. Example: quantity 2, price 10.5, "19%" gives net 21, VAT 3.99, total 24.99.
    ''' Exemptions, reverse charge, "T.V.A. inclus", non-payer, empty text and any text not listed
    ''' all leave VAT at 0.
    ''' </summary>
    Private Sub NumericUpDown1_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NumericUpDown1.ValueChanged
        Dim vValFaraTVA As Double = CDbl(NumericUpDown1.Value * NumericUpDown2.Value)
        Label5.Text = vValFaraTVA.ToString(sZecimale)
        Dim vValTVA As Double

        ' adaugare valoare tva
        Select Case ComboBox2.Text
            Case ""
                vValTVA = 0
            Case "0%"
                vValTVA = 0
            Case "5%"
                vValTVA = CDbl(NumericUpDown1.Value * NumericUpDown2.Value) * 0.05
            Case "9%"
                vValTVA = CDbl(NumericUpDown1.Value * NumericUpDown2.Value) * 0.09
            Case "19%"
                vValTVA = CDbl(NumericUpDown1.Value * NumericUpDown2.Value) * 0.19
            Case "20%"
                vValTVA = CDbl(NumericUpDown1.Value * NumericUpDown2.Value) * 0.2
            Case "24%"
                vValTVA = CDbl(NumericUpDown1.Value * NumericUpDown2.Value) * 0.24
            Case "Scutit cu drept de deducere"
                vValTVA = 0
            Case "Scutit fără drept de deducere"
                vValTVA = 0
            Case "Neimpozabil în RO"
                vValTVA = 0
            Case "Taxare inversă"
                vValTVA = 0
            Case "T.V.A. inclus"
                vValTVA = 0
            Case "Neplătitor T.V.A."
                vValTVA = 0
        End Select

        Label9.Text = vValTVA.ToString(sZecimale)

        Dim vValTotal As Double
        vValTotal = vValFaraTVA + vValTVA
        Label10.Text = vValTotal.ToString(sZecimale)
    End Sub

    ''' <summary>
    ''' Same calculation as the quantity handler, run when the price changes. The three copies must
    ''' be kept in step when a rate is added or changed.
    ''' </summary>
    Private Sub NumericUpDown2_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NumericUpDown2.ValueChanged
        Dim vValFaraTVA As Double = CDbl(NumericUpDown1.Value * NumericUpDown2.Value)
        Label5.Text = vValFaraTVA.ToString(sZecimale)
        Dim vValTVA As Double

        ' adaugare valoare tva
        Select Case ComboBox2.Text
            Case ""
                vValTVA = 0
            Case "0%"
                vValTVA = 0
            Case "5%"
                vValTVA = CDbl(NumericUpDown1.Value * NumericUpDown2.Value) * 0.05
            Case "9%"
                vValTVA = CDbl(NumericUpDown1.Value * NumericUpDown2.Value) * 0.09
            Case "19%"
                vValTVA = CDbl(NumericUpDown1.Value * NumericUpDown2.Value) * 0.19
            Case "20%"
                vValTVA = CDbl(NumericUpDown1.Value * NumericUpDown2.Value) * 0.2
            Case "24%"
                vValTVA = CDbl(NumericUpDown1.Value * NumericUpDown2.Value) * 0.24
            Case "Scutit cu drept de deducere"
                vValTVA = 0
            Case "Scutit fără drept de deducere"
                vValTVA = 0
            Case "Neimpozabil în RO"
                vValTVA = 0
            Case "Taxare inversă"
                vValTVA = 0
            Case "T.V.A. inclus"
                vValTVA = 0
            Case "Neplătitor T.V.A."
                vValTVA = 0
        End Select

        Label9.Text = vValTVA.ToString(sZecimale)

        Dim vValTotal As Double
        vValTotal = vValFaraTVA + vValTVA
        Label10.Text = vValTotal.ToString(sZecimale)
    End Sub

    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button7.Click
        ' arr is cleared before the modal picker opens, so anything it holds afterwards came from
        ' the picker.
        bSelectButt = True
        arr.Clear()
        frmPS.ShowDialog()

        ' pupulare campuri
        Dim strArray() As String = arr.ToArray(GetType(String))

        ' A non-empty result must hold at least name, unit and price at indexes 0 to 2. Setting
        ' the price fires its ValueChanged handler, which refreshes the totals.
        If strArray.Length <> 0 Then
            ComboBox3.Text = strArray(0)       ' nume prod/serv
            ComboBox1.Text = strArray(1)       ' unitate de masura
            NumericUpDown2.Value = CDbl(strArray(2)) ' pret
        End If
        ' Clearing arr and the flag keeps the pick from leaking into the result of this dialog or
        ' into later users of arr.
        arr.Clear()
        bSelectButt = False
    End Sub

    ''' <summary>
    ''' Same calculation again, triggered when the VAT rate changes. Setting SelectedIndex in code
    ''' also fires it.
    ''' </summary>
    Private Sub ComboBox2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox2.SelectedIndexChanged
        Dim vValFaraTVA As Double = CDbl(NumericUpDown1.Value * NumericUpDown2.Value)
        Label5.Text = vValFaraTVA.ToString(sZecimale)
        Dim vValTVA As Double

        ' adaugare valoare tva
        Select Case ComboBox2.Text
            Case ""
                vValTVA = 0
            Case "0%"
                vValTVA = 0
            Case "5%"
                vValTVA = CDbl(NumericUpDown1.Value * NumericUpDown2.Value) * 0.05
            Case "9%"
                vValTVA = CDbl(NumericUpDown1.Value * NumericUpDown2.Value) * 0.09
            Case "19%"
                vValTVA = CDbl(NumericUpDown1.Value * NumericUpDown2.Value) * 0.19
            Case "20%"
                vValTVA = CDbl(NumericUpDown1.Value * NumericUpDown2.Value) * 0.2
            Case "24%"
                vValTVA = CDbl(NumericUpDown1.Value * NumericUpDown2.Value) * 0.24
            Case "Scutit cu drept de deducere"
                vValTVA = 0
            Case "Scutit fără drept de deducere"
                vValTVA = 0
            Case "Neimpozabil în RO"
                vValTVA = 0
            Case "Taxare inversă"
                vValTVA = 0
            Case "T.V.A. inclus"
                vValTVA = 0
            Case "Neplătitor T.V.A."
                vValTVA = 0
        End Select

        Label9.Text = vValTVA.ToString(sZecimale)

        Dim vValTotal As Double
        vValTotal = vValFaraTVA + vValTVA
        Label10.Text = vValTotal.ToString(sZecimale)
    End Sub

    Private Sub frmProformaAddProdus_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The decimal places are set before any value is loaded, so restored quantities and prices
        ' are shown at the configured precision.
        PreiaNumereleTastate(Me)
        ' set decimals
        SetNUDDecimalPlaces(NumericUpDown1)
        SetNUDDecimalPlaces(NumericUpDown2)

        ' All three labels start out showing the price control's current text. Selecting a rate
        ' just below fires the rate handler, which overwrites them with computed amounts.
        Label5.Text = NumericUpDown2.Text
        Label9.Text = NumericUpDown2.Text
        Label10.Text = NumericUpDown2.Text

        If Not bPlatitorTVA Then
            ' Index 11 is "Neplătitor T.V.A.", which adds no VAT, and index 3 below is "19%"; these
            ' indexes follow the designer item order.
            ComboBox2.SelectedIndex = 11
            ComboBox2.Enabled = False
            ' Deducting VAT from a price has no meaning for a non-payer, so the button is disabled
            ' along with the rate list.
            Button4.Enabled = False
        Else
            ComboBox2.SelectedIndex = 3
        End If

        If bModFact Then
            ' modificare detalii factura
            Me.Text = "Modifică produs/serviciu"

            ' Edit mode expects arr to hold at least six strings in the layout written by Button2.
            Dim strArray() As String = arr.ToArray(GetType(String))
            Button2.Text = "&Modifică"

            ComboBox3.Text = strArray(0)
            ComboBox1.Text = strArray(1)

            If Not bPlatitorTVA Then
                ComboBox2.SelectedIndex = 11
                ComboBox2.Enabled = False
            Else
                ' pupulare cota tva
                Select Case strArray(5)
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

            ' Quantity and price are restored last so that their ValueChanged handlers recompute
            ' the amounts with the rate already chosen. Each value must fit the control's Minimum
            ' and Maximum.
            NumericUpDown1.Value = CDbl(strArray(2))
            NumericUpDown2.Value = CDbl(strArray(3))
        End If
    End Sub

    ''' <summary>
    ''' Treats the current unit price as VAT-inclusive and replaces it with the net price for the
    ''' selected numeric rate, rounded to GetNumarZecimale decimals. Example: price 119 at "19%"
    ''' becomes 100; with quantity 1 the VAT is 19 and the total is 119. Other rates leave the price
    ''' unchanged and show VAT 0.
    ''' </summary>
    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        ' Dedu TVA
        Dim iTVA As Double
        Select Case ComboBox2.Text
            Case "5%"
                ' Assigning the price fires its ValueChanged handler first. The lines after the
                ' Select then recompute the labels from the rounded price.
                NumericUpDown2.Value = Math.Round(CDbl(NumericUpDown2.Value) / 1.05, GetNumarZecimale)
                iTVA = CDbl(NumericUpDown1.Value * NumericUpDown2.Value) * 0.05
            Case "9%"
                NumericUpDown2.Value = Math.Round(CDbl(NumericUpDown2.Value) / 1.09, GetNumarZecimale)
                iTVA = CDbl(NumericUpDown1.Value * NumericUpDown2.Value) * 0.09
            Case "19%"
                NumericUpDown2.Value = Math.Round(CDbl(NumericUpDown2.Value) / 1.19, GetNumarZecimale)
                iTVA = CDbl(NumericUpDown1.Value * NumericUpDown2.Value) * 0.19
            Case "20%"
                NumericUpDown2.Value = Math.Round(CDbl(NumericUpDown2.Value) / 1.2, GetNumarZecimale)
                iTVA = CDbl(NumericUpDown1.Value * NumericUpDown2.Value) * 0.2
            Case "24%"
                NumericUpDown2.Value = Math.Round(CDbl(NumericUpDown2.Value) / 1.24, GetNumarZecimale)
                iTVA = CDbl(NumericUpDown1.Value * NumericUpDown2.Value) * 0.24
        End Select

        Label9.Text = iTVA.ToString(sZecimale)

        Dim iFaraTVA As Double
        iFaraTVA = CDbl(NumericUpDown1.Value * NumericUpDown2.Value)
        Label5.Text = iFaraTVA.ToString(sZecimale)

        Dim iTV As Double
        iTV = iFaraTVA + iTVA
        Label10.Text = iTV.ToString(sZecimale)
    End Sub

    Private Sub frmProformaAddProdus_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        ' The product list is filled on Shown, after the form is visible, not during Load.
        Call SQL.PopuleazaComboBoxCuProduseServicii(ComboBox3)
    End Sub

    ''' <summary>
    ''' Looks up the unit and unit price of the chosen product by exact name, using a parameter for
    ''' the name. If several rows match, the last one read wins. If none match, unit and price keep
    ''' their current values.
    ''' </summary>
    Private Sub ComboBox3_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox3.SelectedIndexChanged
        ' ComboBox3 contine denumirea produsului/serviciului
        ' trebuie sa completeze ComboBox1(unitatea de masura) si NumericUpDown2 (pretul)

        Dim sConn As String = My.Settings.pelvoDorConnectionString

        Dim cn As SqlConnection
        Dim cm As New SqlCommand
        ' The wait cursor is reset to the arrow on both the success and the error path.
        Cursor = Cursors.WaitCursor

        cn = New SqlConnection(sConn)
        Try
            cn.Open()
            cm = cn.CreateCommand
            cm.CommandText = "SELECT  UnitateMasura, PretUnitar FROM ProduseServicii WHERE Denumire=@Denumire"
            cm.Parameters.AddWithValue("@Denumire", ComboBox3.Text)

            Dim dr As SqlDataReader = cm.ExecuteReader
            Do While dr.Read
                ComboBox1.Text = dr.Item(0).ToString
                ' The price is converted from the column's text with the current culture. Setting
                ' it fires the price handler, which refreshes the totals.
                NumericUpDown2.Value = CDbl(dr.Item(1).ToString)
            Loop
            dr.Close()
            Cursor = Cursors.Arrow
        Catch ex As Exception
            Cursor = Cursors.Arrow
            MsgBox("Eroare (GetProdusServiciuInfo): " & vbCrLf & "Sursă: " & ex.Source & vbCrLf & "Mesaj: " & ex.Message, MsgBoxStyle.Exclamation, "pelvoDor PRO")
        Finally
            ' The Finally block closes and releases the connection and command whether or not the
            ' query failed.
            cn.Close()
            cn.Dispose()
            cm.Dispose()
        End Try
    End Sub

End Class
