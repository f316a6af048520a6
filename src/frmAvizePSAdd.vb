''' <summary>
''' Collects one line's name, unit, quantity and unit price, opening empty for an add or prefilled
''' from arr when bModFact is set. arr is shared state throughout: on load it supplies the values to
''' edit, Button7 clears it before showing frmPS and reads back what frmPS left, and on confirmation
''' it is refilled with the line's values plus their product. Cancelling leaves arr empty. Either
''' NumericUpDown changing recomputes quantity times price into Label10.
''' </summary>
Public Class frmAvizePSAdd

    Private Sub frmAvizePSAdd_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Button2 closes the dialog from its handler only after the checks pass (it has no
        ' DialogResult: Mono closes such a button's form before its Click runs).
        ' Leaving edit mode here means the next opening starts as an add.
        bModFact = False
        MyBase.Dispose()
    End Sub

    Private Sub frmAvizePSAdd_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        PreiaNumereleTastate(Me)
        SetNUDDecimalPlaces(NumericUpDown1)
        SetNUDDecimalPlaces(NumericUpDown2)

        ' Seeds Label10 from the price text; in edit mode, setting the values below fires the
        ' ValueChanged handlers, which replace it with the product.
        Label10.Text = NumericUpDown2.Text
        If bModFact = True Then
            Me.Text = "Modifică produs/serviciu"

            ' arr must hold at least four strings ordered name, unit, quantity, price, the order
            ' Button2 writes; the fifth, the total, is ignored and recomputed.
            Dim s() As String = arr.ToArray(GetType(String))
            Button2.Text = "&Modifică"
            ComboBox3.Text = s(0)
            ComboBox1.Text = s(1)
            ' A value outside the control's Minimum/Maximum raises an exception here.
            NumericUpDown1.Value = CDbl(s(2))
            NumericUpDown2.Value = CDbl(s(3))
        End If
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Clearing arr on cancel means nothing from an earlier call survives after the dialog
        ' closes.
        arr.Clear()
        Me.Close()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        If ComboBox3.Text = "" Then
            MsgBox("Introduceţi denumirea produsului/serviciului!", MsgBoxStyle.Exclamation, "pelvoDor PRO")

            ComboBox3.Focus()
            FlashComboBox(ComboBox3)

            Exit Sub
        End If
        If ComboBox1.Text = "" Then
            MsgBox("Introduceţi unitatea de măsură!", MsgBoxStyle.Exclamation, "pelvoDor PRO")

            ComboBox1.Focus()
            FlashComboBox(ComboBox1)

            Exit Sub
        End If
        Dim s As New AppSettings(AppSettings.Config.PrivateFile)
        ' An empty setting is handled like True, so the product is added to the catalogue unless
        ' it already exists; only a stored value converting to False skips this.
        If s.GetSetting("bAdaugaAutomatDateInNomenclatorProduseServicii") = "" Then
            ' The match uses name, unit and price together, so the same name at another price is
            ' added as a new entry.
            If ExistaProdusServiciu(ComboBox3.Text, ComboBox1.Text, NumericUpDown2.Value) = False Then
                Import.ImportaProdusServiciu(ComboBox3.Text, "", ComboBox1.Text, NumericUpDown2.Value, "")
            End If
        Else
            If s.GetSetting("bAdaugaAutomatDateInNomenclatorProduseServicii") = True Then
                If ExistaProdusServiciu(ComboBox3.Text, ComboBox1.Text, NumericUpDown2.Value) = False Then
                    Import.ImportaProdusServiciu(ComboBox3.Text, "", ComboBox1.Text, NumericUpDown2.Value, "")
                End If
            End If
        End If

        ' Order is name, unit, quantity, price, total; e.g. quantity 2 and price 3.5 put "7" as
        ' the total, because the sZecimale text in Label10 goes back through CDbl and default
        ' ToString.
        arr.Clear()
        arr.Add(ComboBox3.Text)
        arr.Add(ComboBox1.Text)
        arr.Add(CDbl(NumericUpDown1.Value).ToString)
        arr.Add(CDbl(NumericUpDown2.Value).ToString(sZecimale))
        arr.Add(CDbl(Label10.Text).ToString)

        Me.Close()
    End Sub

    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button7.Click
        ' bSelectButt is raised only around frmPS.ShowDialog, and arr is cleared first so the
        ' check below sees only what frmPS left.
        bSelectButt = True
        arr.Clear()
        frmPS.ShowDialog()

        Dim s() As String = arr.ToArray(GetType(String))
        If s.Length <> 0 Then
            ComboBox3.Text = s(0)
            ComboBox1.Text = s(1)
            ' Quantity keeps its value; setting the price fires ValueChanged, which refreshes the
            ' total.
            NumericUpDown2.Value = CDbl(s(2))
        End If
        arr.Clear()
        bSelectButt = False
    End Sub

    Private Sub NumericUpDown1_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NumericUpDown1.ValueChanged
        ' Both handlers compute the same product, e.g. quantity 3 and price 2.5 give 7.5,
        ' formatted with sZecimale.
        Dim p As Double = NumericUpDown1.Value * NumericUpDown2.Value
        Label10.Text = p.ToString(sZecimale)
    End Sub

    Private Sub NumericUpDown2_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NumericUpDown2.ValueChanged
        Dim p As Double = NumericUpDown1.Value * NumericUpDown2.Value
        Label10.Text = p.ToString(sZecimale)
    End Sub

    Private Sub frmAvizePSAdd_Shown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        PopuleazaComboBoxCuProduseServicii(ComboBox3)
    End Sub

    Private Sub ComboBox3_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox3.SelectedIndexChanged
        Dim sConn As String = My.Settings.pelvoDorConnectionString
        Dim cmd As New SqlClient.SqlCommand
        Dim dr As SqlClient.SqlDataReader

        Me.Cursor = Cursors.WaitCursor
        Dim Conn As New SqlClient.SqlConnection(sConn)

        Try
            Conn.Open()
            cmd = Conn.CreateCommand
            ' Lookup is by name only: with several matching rows the last one read wins, and with
            ' none both controls keep their values.
            cmd.CommandText = "SELECT  UnitateMasura, PretUnitar FROM ProduseServicii WHERE Denumire=@Denumire"
            cmd.Parameters.AddWithValue("@Denumire", ComboBox3.Text)
            dr = cmd.ExecuteReader()

            Do While dr.Read()
                ComboBox1.Text = dr(0).ToString
                NumericUpDown2.Value = CDbl(dr(1).ToString)
            Loop
            dr.Close()

            ' The cursor is restored in both branches so an error never leaves the wait cursor
            ' showing.
            Me.Cursor = Cursors.Arrow
        Catch ex As Exception
            Me.Cursor = Cursors.Arrow
            MsgBox("Eroare (GetProdusServiciuInfo): " & vbCrLf & "Sursă: " & ex.Source & vbCrLf & "Mesaj: " & ex.Message, MsgBoxStyle.Exclamation, "pelvoDor PRO")
        Finally
            Conn.Close()
            Conn.Dispose()
            cmd.Dispose()
        End Try
    End Sub
End Class
