' Fills the invoice form's product grid from the rows of an existing delivery note or client order
' and prefills the buyer fields. Each row's VAT is computed from a rate string. When the form is
' shown, the handler copies the strings passed in `arr` into the buyer fields. It then calls the
' matching loader, which refills `DataGridView3` and finally calls `CalculeazaTotaluri`. Every
' database routine opens its own connection with a wait cursor, reports any exception in a message
' box and closes the connection in `Finally`.
Imports System.Data.SqlClient

Partial Public Class frmFacturaAdd
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Set to True only at the end of the Shown handler, so it is still False while that handler
    ''' prefills the fields.
    ''' </summary>
    Dim bLoaded As Boolean
    Friend WithEvents TextBox7 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox6 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox11 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox10 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox8 As System.Windows.Forms.TextBox
    Friend WithEvents ComboBox3 As System.Windows.Forms.ComboBox
    Friend WithEvents NumericUpDown5 As System.Windows.Forms.NumericUpDown
    Friend WithEvents ComboBox4 As System.Windows.Forms.ComboBox

    ''' <summary>
    ''' Loads the rows of one client order into `DataGridView3` and adds the rate and a computed VAT
    ''' column. Example: Cantitate 3 and PretUnitar 10 at "19%" give 3 * 10 * 0.19 = 5.7. VAT is
    ''' derived from quantity times unit price, not from the stored Valoare column.
    ''' </summary>
    Private Sub PopuleazaListaDetaliiComandaClient(ByVal sComandaClientID As String, ByVal sCotaTVA As String)
        Dim sConString As String = My.Settings.pelvoDorConnectionString
        Dim osqlCommand As New SqlCommand
        Me.Cursor = Cursors.WaitCursor
        Dim osqlConnection = New SqlConnection(sConString)

        Try
            osqlConnection.Open()
            osqlCommand = osqlConnection.CreateCommand
            osqlCommand.CommandText = "SELECT Denumire, UM, Cantitate, PretUnitar, Valoare FROM ProduseCC WHERE ComandaClientID=@ComandaClientID"
            osqlCommand.Parameters.AddWithValue("@ComandaClientID", sComandaClientID)
            Dim oReader As SqlDataReader = osqlCommand.ExecuteReader

            Dim dblTVA As Double

            ' Clearing first makes each load replace the grid contents instead of appending to
            ' them.
            DataGridView3.Rows.Clear()
            While oReader.Read
                ' Reset per row, so a rate that matches no case, such as "10%", leaves VAT at 0.
                dblTVA = 0.0
                ' Matching is exact on the string. Any listed exemption or non-payer text yields
                ' 0. A NULL quantity or price makes `CDbl` throw, which ends the loop in the
                ' Catch: rows already added stay, and the totals are not recomputed.
                Select Case sCotaTVA
                    Case ""
                        dblTVA = 0.0
                    Case "0%"
                        dblTVA = 0.0
                    Case "5%"
                        dblTVA = CDbl(oReader(2)) * CDbl(oReader(3)) * 0.05
                    Case "9%"
                        dblTVA = CDbl(oReader(2)) * CDbl(oReader(3)) * 0.09
                    Case "19%"
                        dblTVA = CDbl(oReader(2)) * CDbl(oReader(3)) * 0.19
                    Case "20%"
                        dblTVA = CDbl(oReader(2)) * CDbl(oReader(3)) * 0.2
                    Case "24%"
                        dblTVA = CDbl(oReader(2)) * CDbl(oReader(3)) * 0.24
                    Case "Scutit cu drept de deducere"
                        dblTVA = 0.0
                    Case "Scutit fără drept de deducere"
                        dblTVA = 0.0
                    Case "Neimpozabil în RO"
                        dblTVA = 0.0
                    Case "Taxare inversă"
                        dblTVA = 0.0
                    Case "T.V.A. inclus"
                        dblTVA = 0.0
                    Case "Neplătitor T.V.A."
                        dblTVA = 0.0
                    Case Else
                        ' do nothing
                End Select

                ' The grid's column order is name, unit, quantity, unit price, value, rate, VAT.
                ' VAT is formatted with the shared decimal format.
                DataGridView3.Rows.Add(oReader(0).ToString, oReader(1).ToString, oReader(2).ToString, oReader(3).ToString, oReader(4).ToString, sCotaTVA, dblTVA.ToString(General.sZecimale))
            End While

            oReader.Close()

            ' Runs only after every row is in the grid and the reader is closed, using the
            ' currency combo and three labels.
            Call CalculeazaTotaluri(ComboBox1, DataGridView3, Label24, Label21, Label26)

            Me.Cursor = Cursors.Arrow

        Catch ex As Exception
            Me.Cursor = Cursors.Arrow
            MsgBox("Eroare (PopuleazaListaDetaliiComandaClient): " & vbCrLf & "Sursă: " & ex.Source & vbCrLf & "Mesaj: " & ex.Message, MsgBoxStyle.Exclamation, "pelvoDor PRO")
        Finally
            ' Runs on success and on error, so the connection is released even when the message
            ' box was shown.
            osqlConnection.Close()
            osqlConnection.Dispose()
            osqlCommand.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' Same flow as the client-order loader, but reads PretUnitarFaraTVA from the delivery-note
    ''' products by AvizID. Example: 2 units at 50 with "9%" give VAT 2 * 50 * 0.09 = 9.
    ''' </summary>
    Private Sub PopuleazaListaDetaliiAviz(ByVal sAvizID As String, ByVal sCotaTVA As String)
        Dim sConString As String = My.Settings.pelvoDorConnectionString
        Dim osqlCommand As New SqlCommand
        Me.Cursor = Cursors.WaitCursor
        Dim osqlConnection = New SqlConnection(sConString)

        Try
            osqlConnection.Open()
            osqlCommand = osqlConnection.CreateCommand
            osqlCommand.CommandText = "SELECT Denumire, UM, Cantitate, PretUnitarFaraTVA, Valoare FROM ProduseServiciiAviz WHERE AvizID=@AvizID"
            osqlCommand.Parameters.AddWithValue("@AvizID", sAvizID)
            Dim oReader As SqlDataReader = osqlCommand.ExecuteReader

            Dim dblTVA As Double

            DataGridView3.Rows.Clear()
            While oReader.Read
                dblTVA = 0.0

                Select Case sCotaTVA
                    Case ""
                        dblTVA = 0.0
                    Case "0%"
                        dblTVA = 0.0
                    Case "5%"
                        dblTVA = CDbl(oReader(2)) * CDbl(oReader(3)) * 0.05
                    Case "9%"
                        dblTVA = CDbl(oReader(2)) * CDbl(oReader(3)) * 0.09
                    Case "19%"
                        dblTVA = CDbl(oReader(2)) * CDbl(oReader(3)) * 0.19
                    Case "20%"
                        dblTVA = CDbl(oReader(2)) * CDbl(oReader(3)) * 0.2
                    Case "24%"
                        dblTVA = CDbl(oReader(2)) * CDbl(oReader(3)) * 0.24
                    Case "Scutit cu drept de deducere"
                        dblTVA = 0.0
                    Case "Scutit fără drept de deducere"
                        dblTVA = 0.0
                    Case "Neimpozabil în RO"
                        dblTVA = 0.0
                    Case "Taxare inversă"
                        dblTVA = 0.0
                    Case "T.V.A. inclus"
                        dblTVA = 0.0
                    Case "Neplătitor T.V.A."
                        dblTVA = 0.0
                    Case Else
                        ' do nothing
                End Select

                DataGridView3.Rows.Add(oReader(0).ToString, oReader(1).ToString, oReader(2).ToString, oReader(3).ToString, oReader(4).ToString, sCotaTVA, dblTVA.ToString(General.sZecimale))
            End While

            oReader.Close()

            Call CalculeazaTotaluri(ComboBox1, DataGridView3, Label24, Label21, Label26)

            Me.Cursor = Cursors.Arrow

        Catch ex As Exception
            Me.Cursor = Cursors.Arrow
            MsgBox("Eroare (PopuleazaListaDetaliiAviz): " & vbCrLf & "Sursă: " & ex.Source & vbCrLf & "Mesaj: " & ex.Message, MsgBoxStyle.Exclamation, "pelvoDor PRO")
        Finally
            osqlConnection.Close()
            osqlConnection.Dispose()
            osqlCommand.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' Only for `nOperatie` 2 or 3. In that case `arr` must hold at least 14 elements, all Strings,
    ''' in this order: indexes 0 to 12 map to the buyer and delegate fields, and index 13 is the
    ''' source ID. Nothing here catches an error from a shorter list.
    ''' </summary>
    Private Sub frmFacturaAdd_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        'factura emisa din avizul selectat (nOperatie = 2): arr are cumparatorul, delegatul si AvizID din lista avizelor;
        'din comanda client selectata (nOperatie = 3): cumparatorul, un delegat gol si ComandaClientID din lista comenzilor
        If nOperatie = 2 Or nOperatie = 3 Then
            ' `ToArray` with a type requires every element to be a String, otherwise the
            ' conversion throws.
            Dim sAviz() As String = CType(arr.ToArray(GetType(String)), String())
            ComboBox4.Text = sAviz(0)
            TextBox6.Text = sAviz(1)
            TextBox7.Text = sAviz(2)
            TextBox8.Text = sAviz(3)
            ComboBox3.Text = sAviz(4)
            TextBox10.Text = sAviz(5)
            TextBox11.Text = sAviz(6)
            ComboBox6.Text = sAviz(7)
            TextBox13.Text = sAviz(8)
            TextBox14.Text = sAviz(9)
            TextBox15.Text = sAviz(10)
            TextBox16.Text = sAviz(11)
            TextBox17.Text = sAviz(12)
            'produsele avizului sau ale comenzii, cu cota T.V.A. pe care o propune si dialogul de produse
            If nOperatie = 2 Then PopuleazaListaDetaliiAviz(sAviz(13), If(bPlatitorTVA, "19%", "Neplătitor T.V.A."))
            ' The same rate choice as the delivery-note call above. When `bPlatitorTVA` is False,
            ' "Neplătitor T.V.A." makes every row's VAT 0.
            If nOperatie = 3 Then PopuleazaListaDetaliiComandaClient(sAviz(13), If(bPlatitorTVA, "19%", "Neplătitor T.V.A."))
        End If
        ' Set for any `nOperatie`, after the optional prefill and grid load have finished.
        bLoaded = True
    End Sub

    Private Sub ComboBox1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBox1.SelectedIndexChanged
        If ComboBox1.Text = "LEI" Then
            ' Only LEI forces the exchange rate to 1. Other currencies keep whatever value is
            ' already entered.
            NumericUpDown5.Value = 1.0
        End If
    End Sub

    ''' <summary>
    ''' Looks up the client whose name equals the text in `ComboBox4`. It fills the same six fields
    ''' that the Shown handler fills from `arr` indexes 1 to 6. With no match the fields are left
    ''' unchanged; with several matches the last row read wins, because the loop overwrites on each
    ''' row.
    ''' </summary>
    Private Sub GetClientInfo()
        Dim sConString As String = My.Settings.pelvoDorConnectionString
        Dim osqlCommand As New SqlCommand
        Me.Cursor = Cursors.WaitCursor
        Dim osqlConnection = New SqlConnection(sConString)

        Try
            osqlConnection.Open()
            osqlCommand = osqlConnection.CreateCommand
            osqlCommand.CommandText = "SELECT NrRegCom, CIF_CNP, Sediul, Judetul, Contul, Banca" & _
                                    " FROM Clienti" & _
                                    " WHERE Denumire=@Denumire"
            ' The name is passed as a parameter, so its text is matched as a value and never
            ' becomes part of the SQL.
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

End Class
