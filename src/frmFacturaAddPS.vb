' Dialog for entering or editing one invoice line: product or service name, unit, quantity, unit
' price and VAT rate, with net, VAT and gross totals kept up to date by Calculeaza whenever
' quantity, price or rate changes. It exchanges data with its caller through the shared list arr.
' In edit mode (General.bModFact) Load reads the line from arr, confirming writes seven strings
' back and closes, and cancelling empties it. The product can be typed, picked from the combo
' (which queries ProduseServicii for unit and price) or chosen in frmPS through General.arr. On
' confirm it may also add the product to the catalog, depending on a private setting.
Imports System.Data.SqlClient

Public Class frmFacturaAddPS
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        ' The checks run in this order and each one jumps to label a. That skips the catalog
        ' update and the writes to arr, so nothing is returned.
        If ComboBox3.Text = "" Then
            MsgBox("Introduceţi denumirea produsului/serviciului!", MsgBoxStyle.Exclamation, "pelvoDor PRO")
            ComboBox3.Focus()
            General.FlashComboBox(ComboBox3)
            GoTo a
        End If

        If ComboBox1.Text = "" Then
            MsgBox("Introduceţi unitatea de măsură!", MsgBoxStyle.Exclamation, "pelvoDor PRO")
            ComboBox1.Focus()
            General.FlashComboBox(ComboBox1)
            GoTo a
        End If

        If NumericUpDown1.Value = Nothing Then
            MsgBox("Introduceţi o cantitate!", MsgBoxStyle.Exclamation, "pelvoDor PRO")
            NumericUpDown1.Focus()
            General.FlashNumericUpDown(NumericUpDown1)
            GoTo a
        End If

        If NumericUpDown2.Value = Nothing Then
            MsgBox("Introduceţi un preţ unitar!", MsgBoxStyle.Exclamation, "pelvoDor PRO")
            NumericUpDown2.Focus()
            General.FlashNumericUpDown(NumericUpDown2)
            GoTo a
        End If

        If ComboBox2.Text = "" Then
            MsgBox("Selectaţi o cotă T.V.A.!", MsgBoxStyle.Exclamation, "pelvoDor PRO")
            ComboBox2.Focus()
            General.FlashComboBox(ComboBox2)
            GoTo a
        End If


        Dim oSettings As New AppSettings(AppSettings.Config.PrivateFile)


        ' An empty setting means it was never saved and is treated as switched on. Otherwise the
        ' product is added only when the stored setting reads as True.
        If oSettings.GetSetting("bAdaugaAutomatDateInNomenclatorProduseServicii") = "" Then
            ' The lookup is passed name, unit and unit price. The description argument and the
            ' last argument of the import are passed as empty strings.
            If SQL.ExistaProdusServiciu(ComboBox3.Text, ComboBox1.Text, CDbl(NumericUpDown2.Value)) = False Then
                Import.ImportaProdusServiciu(ComboBox3.Text, "", ComboBox1.Text, CDbl(NumericUpDown2.Value), "")
            End If
        Else
            If oSettings.GetSetting("bAdaugaAutomatDateInNomenclatorProduseServicii") = True Then
                If SQL.ExistaProdusServiciu(ComboBox3.Text, ComboBox1.Text, CDbl(NumericUpDown2.Value)) = False Then
                    Import.ImportaProdusServiciu(ComboBox3.Text, "", ComboBox1.Text, CDbl(NumericUpDown2.Value), "")
                End If
            End If
        End If

        ' Layout handed back to the caller: 0 name, 1 unit, 2 quantity, 3 unit price, 4 net total,
        ' 5 VAT rate text, 6 VAT amount. Load in edit mode reads indexes 0, 1, 2, 3 and 5 in this
        ' same order. The gross total in Label10 is not returned. Labels 5 and 9 are parsed back
        ' with CDbl, so they must still hold the numbers Calculeaza formatted.
        arr.Clear()
        arr.Add(ComboBox3.Text)
        arr.Add(ComboBox1.Text)
        arr.Add(CDbl(NumericUpDown1.Value).ToString)
        arr.Add(CDbl(NumericUpDown2.Value).ToString)
        arr.Add(CDbl(Label5.Text).ToString)
        arr.Add(ComboBox2.Text)
        arr.Add(CDbl(Label9.Text).ToString)
        Me.Close()
a:
    End Sub

    ''' <summary>
    ''' Cancel empties arr so the caller receives no line.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        arr.Clear()
        Me.Close()
    End Sub

    Private Sub frmAddPSFac_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Button2_Click closes the form only after the line is handed back; a failed check leaves it open.
        ' This is reset on every close, so the next time the form opens it starts in
        ' add mode unless the caller sets the flag again.
        General.bModFact = False
        ' The instance is disposed on every close, so each opening runs Load again from the
        ' designer state.
        Me.Dispose()
    End Sub

    Private Sub NumericUpDown1_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NumericUpDown1.ValueChanged
        Calculeaza()
    End Sub

    Private Sub NumericUpDown2_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NumericUpDown2.ValueChanged
        Calculeaza()
    End Sub

    ''' <summary>
    ''' Net is quantity times unit price. VAT is net times the percentage for the 5, 9, 19, 20 and
    ''' 24 percent options. Every other option gives zero VAT, including an empty rate and "T.V.A.
    ''' inclus". Gross is net plus VAT. Example: quantity 2, price 10.50 at 19% gives net 21.00, VAT
    ''' 3.99 and gross 24.99, each formatted with General.sZecimale.
    ''' </summary>
    Private Sub Calculeaza()
        Dim dTVA As Double
        Dim dTotalFaraTVA As Double = CDbl(NumericUpDown1.Value * NumericUpDown2.Value)
        Label5.Text = dTotalFaraTVA.ToString(General.sZecimale)

        ' Text not matching any case leaves dTVA at its default 0.
        Select Case ComboBox2.Text
            Case ""
                dTVA = 0
            Case "0%"
                dTVA = 0
            Case "5%"
                dTVA = CDbl(NumericUpDown1.Value * NumericUpDown2.Value) * 0.05
            Case "9%"
                dTVA = CDbl(NumericUpDown1.Value * NumericUpDown2.Value) * 0.09
            Case "19%"
                dTVA = CDbl(NumericUpDown1.Value * NumericUpDown2.Value) * 0.19
            Case "20%"
                dTVA = CDbl(NumericUpDown1.Value * NumericUpDown2.Value) * 0.2
            Case "24%"
                dTVA = CDbl(NumericUpDown1.Value * NumericUpDown2.Value) * 0.24
            Case "Scutit cu drept de deducere"
                dTVA = 0
            Case "Scutit fără drept de deducere"
                dTVA = 0
            Case "Neimpozabil în RO"
                dTVA = 0
            Case "Taxare inversă"
                dTVA = 0
            Case "T.V.A. inclus"
                dTVA = 0
            Case "Neplătitor T.V.A."
                dTVA = 0
        End Select
        Label9.Text = dTVA.ToString(General.sZecimale)

        Dim dTotalCuTVA As Double = dTotalFaraTVA + dTVA
        Label10.Text = dTotalCuTVA.ToString(General.sZecimale)
    End Sub

    ''' <summary>
    ''' Treats the entered unit price as VAT-inclusive and strips the selected rate: price / (1 +
    ''' rate), rounded to General.GetNumarZecimale decimals. Example: price 119 at 19% becomes 100,
    ''' so one unit shows net 100, VAT 19 and gross 119. Changing the price also fires Calculeaza,
    ''' and the lines below then set the same labels again. For non-percentage rates the price is
    ''' unchanged and VAT stays 0. Each click divides the current price again.
    ''' </summary>
    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        Dim dTVA, dTotalFaraTVA, dTotalCuTVA As Double

        Select Case ComboBox2.Text
            Case "5%"
                NumericUpDown2.Value = Math.Round((CDbl(NumericUpDown2.Value) / 1.05), General.GetNumarZecimale)
                dTVA = CDbl(NumericUpDown1.Value * NumericUpDown2.Value) * 0.05
            Case "9%"
                NumericUpDown2.Value = Math.Round((CDbl(NumericUpDown2.Value) / 1.09), General.GetNumarZecimale)
                dTVA = CDbl(NumericUpDown1.Value * NumericUpDown2.Value) * 0.09
            Case "19%"
                NumericUpDown2.Value = Math.Round((CDbl(NumericUpDown2.Value) / 1.19), General.GetNumarZecimale)
                dTVA = CDbl(NumericUpDown1.Value * NumericUpDown2.Value) * 0.19
            Case "20%"
                NumericUpDown2.Value = Math.Round((CDbl(NumericUpDown2.Value) / 1.2), General.GetNumarZecimale)
                dTVA = CDbl(NumericUpDown1.Value * NumericUpDown2.Value) * 0.2
            Case "24%"
                NumericUpDown2.Value = Math.Round((CDbl(NumericUpDown2.Value) / 1.24), General.GetNumarZecimale)
                dTVA = CDbl(NumericUpDown1.Value * NumericUpDown2.Value) * 0.24
        End Select

        Label9.Text = dTVA.ToString(General.sZecimale)
        dTotalFaraTVA = CDbl(NumericUpDown1.Value * NumericUpDown2.Value)
        Label5.Text = dTotalFaraTVA.ToString(General.sZecimale)
        dTotalCuTVA = dTotalFaraTVA + dTVA
        Label10.Text = dTotalCuTVA.ToString(General.sZecimale)
    End Sub

    ''' <summary>
    ''' General.bSelectButt is raised only while frmPS is shown modally and is lowered afterwards.
    ''' General.arr is cleared before and after, so a stale selection is not read.
    ''' </summary>
    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button7.Click
        General.bSelectButt = True
        General.arr.Clear()
        frmPS.ShowDialog()
        Dim array() As String = General.arr.ToArray(GetType(String))
        ' Length compared with Nothing is a comparison with 0. An empty list, meaning nothing was
        ' picked, leaves the fields as they were. Otherwise indexes 0 to 2 hold name, unit and
        ' price.
        If array.Length <> Nothing Then
            ComboBox3.Text = array(0)
            ComboBox1.Text = array(1)
            ' Setting the price fires ValueChanged, so the totals are recalculated.
            NumericUpDown2.Value = CDbl(array(2))
        End If
        General.arr.Clear()
        General.bSelectButt = False
    End Sub

    Private Sub ComboBox2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox2.SelectedIndexChanged
        Calculeaza()
    End Sub

    Private Sub frmAddPSFac_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        PreiaNumereleTastate(Me)
        General.SetNUDDecimalPlaces(NumericUpDown1)
        General.SetNUDDecimalPlaces(NumericUpDown2)
        ' Decimal places are set first, so the zero totals copied from the price box already show
        ' the configured number of decimals.
        Label5.Text = NumericUpDown2.Text
        Label9.Text = NumericUpDown2.Text
        Label10.Text = NumericUpDown2.Text

        If General.bPlatitorTVA = False Then
            ' Index 11 is "Neplătitor T.V.A." in the designer's item list. The indexes here and in the
            ' Select below depend on that item order.
            ComboBox2.SelectedIndex = 11
            ComboBox2.Enabled = False
            Button4.Enabled = False
        Else
            ' Index 3 is "19%", per the index mapping below.
            ComboBox2.SelectedIndex = 3
        End If

        ' Setting SelectedIndex fires Calculeaza. Quantity and price are restored last, so the
        ' final recalculation uses the restored rate. The stored totals at indexes 4 and 6 are not
        ' read; they are recomputed.
        If General.bModFact = True Then  'suntem pe modificare factura
            Me.Text = "Modifică produs/serviciu"
            Dim array() As String = arr.ToArray(GetType(String))

            Button2.Text = "&Modifică"

            ComboBox3.Text = array(0)
            ComboBox1.Text = array(1)

            If General.bPlatitorTVA = False Then
                ComboBox2.SelectedIndex = 11
                ComboBox2.Enabled = False
            Else
                Select Case array(5)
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

            NumericUpDown1.Value = CDbl(array(2))
            NumericUpDown2.Value = CDbl(array(3))

        End If
    End Sub

    Private Sub frmFacturaAddPS_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        ' The product list is loaded from the database each time this instance is first shown.
        SQL.PopuleazaComboBoxCuProduseServicii(ComboBox3)
    End Sub

    ''' <summary>
    ''' Looks up unit and unit price by exact name. If several rows match, the loop leaves the
    ''' values of the last row read. No match leaves unit and price unchanged. Setting the price
    ''' triggers Calculeaza.
    ''' </summary>
    Private Sub ComboBox3_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox3.SelectedIndexChanged
        'general statement ADO.NET with SQL Server
        Dim sConnString As String = My.Settings.pelvoDorConnectionString
        Dim cmd As New SqlCommand()

        Me.Cursor = Cursors.WaitCursor
        Dim connection As New SqlConnection(sConnString)

        Try
            'open the connection and set the command object 
            connection.Open()
            cmd = connection.CreateCommand

            'execute a query
            cmd.CommandText = "SELECT UnitateMasura, PretUnitar FROM ProduseServicii WHERE Denumire=@Denumire"
            cmd.Parameters.AddWithValue("@Denumire", ComboBox3.Text)
            Dim dRead As SqlDataReader = cmd.ExecuteReader

            Do While dRead.Read
                ComboBox1.Text = dRead.Item(0).ToString
                NumericUpDown2.Value = CDbl(dRead.Item(1).ToString)
            Loop
            dRead.Close()

            Me.Cursor = Cursors.Arrow

        Catch ex As Exception
            ' On any error the cursor is restored and the message is shown. Fields keep whatever
            ' was already assigned before the failure.
            Me.Cursor = Cursors.Arrow
            MsgBox("Eroare (GetProdusServiciuInfo): " & vbNewLine & "Sursă: " & ex.Source & vbNewLine & "Mesaj: " & ex.Message, MsgBoxStyle.Exclamation, "pelvoDor PRO")
        Finally
            'close the connection
            connection.Close()
            connection.Dispose()
            cmd.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' This handler has no Handles clause, so only code that wires it explicitly will make it run.
    ''' </summary>
    Private Sub NumericUpDown3_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Calculeaza()
    End Sub
End Class
