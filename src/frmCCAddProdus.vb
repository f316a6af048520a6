' Edits one product line in a dialog and hands it back to the caller through the shared arr list.
' To edit, the caller fills arr and sets bModFact before opening the dialog; with the flag off, it
' starts empty to add a line. On confirm, the name and unit are required, and the product may be
' added to the ProduseServicii catalogue. Picking a name, or choosing through frmPS, fills the
' code, unit and unit price.
Imports System.Data.SqlClient

Public Class frmCCAddProdus
    ''' <summary>
    ''' bSelectButt is raised only while the modal frmPS is open, and arr is cleared before and
    ''' after, so leftovers from an earlier dialog are never read as a selection.
    ''' </summary>
    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button7.Click
        Dim sSplit() As String

        bSelectButt = True
        arr.Clear()

        Call frmPS.ShowDialog()

        ' The picker's result is read by position: 0 is the name, 1 the unit, 2 the unit price and
        ' 3 the code, an order different from the one Load reads.
        sSplit = arr.ToArray(GetType(String))

        ' An empty list, as when nothing was chosen, leaves the current fields as they were.
        If sSplit.Length <> 0 Then
            ComboBox2.Text = sSplit(0)
            TextBox1.Text = sSplit(3)
            ComboBox1.Text = sSplit(1)
            NumericUpDown2.Value = CDbl(sSplit(2))
        End If
        arr.Clear()
        bSelectButt = False
    End Sub

    Private Sub frmCCAddProdus_FormClosing(ByVal sender As Object, ByVal e As _
    System.Windows.Forms.FormClosingEventArgs) _
    Handles MyBase.FormClosing

        ' Button2_Click closes the form only after the line is handed back; a failed check leaves it open.
        ' Resetting the flag means the next time this dialog opens it starts in add mode.
        bModFact = False
        Me.Dispose()
    End Sub

    Private Sub frmCCAddProdus_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        PreiaNumereleTastate(Me)
        Dim sSplit() As String

        Call SetNUDDecimalPlaces(NumericUpDown1)
        Call SetNUDDecimalPlaces(NumericUpDown2)

        ' Seeds the total before any ValueChanged handler runs, so Button2 can still parse Label5
        ' if neither value is touched.
        Label5.Text = NumericUpDown2.Text

        If bModFact = True Then
            Me.Text = "Modifică produs"
            ' Edit mode needs at least five items in arr, in this order: code, name, unit,
            ' NumericUpDown1 value and unit price.
            sSplit = arr.ToArray(GetType(String))
            Button2.Text = "&Modifică"
            TextBox1.Text = sSplit(0)
            ComboBox2.Text = sSplit(1)
            ComboBox1.Text = sSplit(2)
            NumericUpDown1.Value = CDbl(sSplit(3))
            NumericUpDown2.Value = CDbl(sSplit(4))
        End If

    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' An empty arr after closing tells the caller that no line was returned.
        arr.Clear()
        Me.Close()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        If ComboBox2.Text = "" Then
            MsgBox("Introduceţi denumirea produsului!", MsgBoxStyle.Exclamation, "pelvoDor PRO")
            ComboBox2.Focus()
            FlashComboBox(ComboBox2)
        Else
            If ComboBox1.Text = "" Then
                MsgBox("Introduceţi unitatea de măsură!", MsgBoxStyle.Exclamation, "pelvoDor PRO")
                ComboBox1.Focus()
                FlashComboBox(ComboBox1)
            Else
                Dim objIniFile As New AppSettings(AppSettings.Config.PrivateFile)

                ' A missing setting counts as enabled, so the product is added unless the same
                ' name, unit and price already exist.
                If objIniFile.GetSetting("bAdaugaAutomatDateInNomenclatorProduseServicii") = "" Then
                    'Your application can check if a setting exists and use it if it does. However, the value for the setting has not previously been saved since the value is blank.
                    If ExistaProdusServiciu(ComboBox2.Text, ComboBox1.Text, NumericUpDown2.Value) = False Then
                        Call ImportaProdusServiciu(ComboBox2.Text, "", ComboBox1.Text, NumericUpDown2.Value, "")
                    End If
                Else
                    ' A stored value is converted to Boolean, so only a true value runs the same
                    ' check and insert.
                    If objIniFile.GetSetting("bAdaugaAutomatDateInNomenclatorProduseServicii") Then
                        If ExistaProdusServiciu(ComboBox2.Text, ComboBox1.Text, NumericUpDown2.Value) = False Then
                            Call ImportaProdusServiciu(ComboBox2.Text, "", ComboBox1.Text, NumericUpDown2.Value, "")
                        End If
                    End If
                End If

                ' The first five positions match what Load reads, and the computed total is added
                ' as a sixth item.
                arr.Clear()
                arr.Add(TextBox1.Text)
                arr.Add(ComboBox2.Text)
                arr.Add(ComboBox1.Text)
                arr.Add(CDbl(NumericUpDown1.Value).ToString)
                arr.Add(CDbl(NumericUpDown2.Value).ToString(sZecimale))
                arr.Add(CDbl(Label5.Text).ToString)
                Me.Close()
            End If
        End If
    End Sub

    Private Sub NumericUpDown1_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NumericUpDown1.ValueChanged
        Dim d As Double

        ' For example, 3 times 2.5 gives 7.5, which is then formatted with sZecimale.
        d = NumericUpDown1.Value * NumericUpDown2.Value
        Label5.Text = d.ToString(sZecimale)
    End Sub

    Private Sub NumericUpDown2_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NumericUpDown2.ValueChanged
        Dim d As Double

        d = NumericUpDown1.Value * NumericUpDown2.Value
        Label5.Text = d.ToString(sZecimale)
    End Sub

    Private Sub frmCCAddProdus_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        Call PopuleazaComboBoxCuProduseServicii(ComboBox2)
    End Sub

    Private Sub ComboBox2_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBox2.SelectedIndexChanged
        Dim sConnectionString As String
        Dim sdbConnection As SqlClient.SqlConnection
        Dim SCMD As New SqlCommand
        Dim SDR As SqlDataReader

        sConnectionString = My.Settings.pelvoDorConnectionString
        Me.Cursor = Cursors.WaitCursor

        sdbConnection = New SqlClient.SqlConnection(sConnectionString)
        Try
            sdbConnection.Open()
            SCMD = sdbConnection.CreateCommand

            SCMD.CommandText = "SELECT Cod, UnitateMasura, PretUnitar FROM ProduseServicii WHERE Denumire=@Denumire"
            SCMD.Parameters.AddWithValue("@Denumire", ComboBox2.Text)
            SDR = SCMD.ExecuteReader
            ' Each matching row overwrites the fields, so with duplicate names the last row read
            ' wins, and with no match nothing changes.
            Do While SDR.Read
                TextBox1.Text = SDR.Item(0).ToString
                ComboBox1.Text = SDR.Item(1).ToString
                NumericUpDown2.Value = CDbl(SDR.Item(2).ToString)
            Loop
            SDR.Close()

            Me.Cursor = Cursors.Arrow
        Catch ex As Exception
            Me.Cursor = Cursors.Arrow
            MsgBox("Eroare (GetProdusServiciuInfo): " & vbCrLf & "Sursă: " & ex.Source & vbCrLf & "Mesaj: " & ex.Message, MsgBoxStyle.Exclamation, "pelvoDor PRO")
        Finally
            ' Runs after both success and failure.
            sdbConnection.Close()
            sdbConnection.Dispose()
            SCMD.Dispose()
        End Try
    End Sub

End Class
