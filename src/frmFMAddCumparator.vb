' Collects a buyer's details (name, registration number, tax or personal id, seat, county,
' account, bank) and passes them to and from the caller through the shared list arr as seven
' strings in that fixed order. In edit mode, flagged by bModFact, Load fills the fields from arr.
' The save button checks four required fields and then rewrites arr, while cancel empties it.
' Choosing a name fills the other fields from the Clienti table, and the selector button gets a
' full row back from frmClienti through the same list.
Imports System.Data.SqlClient

Public Class frmFMAddCumparator
    Private Sub frmFMAddCumparator_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Button2_Click closes the form only after the buyer is handed back; a failed check leaves it open.
        ' Resets edit mode so the next opening of this dialog starts in add mode.
        bModFact = False
        Me.Dispose()
    End Sub

    Private Sub frmFMAddCumparator_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If bModFact = True Then
            Me.Text = "Modifică cumpărător"
            ' Edit mode expects arr to hold at least seven strings in the save order, or indexing
            ' fails.
            Dim arrMod() As String = arr.ToArray(GetType(System.String))
            Button2.Text = "&Modifică"
            ComboBox4.Text = arrMod(0)
            TextBox6.Text = arrMod(1)
            TextBox7.Text = arrMod(2)
            TextBox8.Text = arrMod(3)
            ComboBox3.Text = arrMod(4)
            TextBox10.Text = arrMod(5)
            TextBox11.Text = arrMod(6)
        End If
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' An empty list tells the caller the dialog was cancelled.
        arr.Clear()
        Me.Close()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        If ComboBox4.Text = "" Then
            MsgBox("Introduceţi denumirea/numele cumpărătorului!", MsgBoxStyle.Exclamation, "pelvoDor PRO")
            ComboBox4.Focus()
            FlashComboBox(ComboBox4)
            Exit Sub
        End If
        If TextBox7.Text = "" Then
            MsgBox("Introduceţi CIF/CNP cumpărătorului!", MsgBoxStyle.Exclamation, "pelvoDor PRO")
            TextBox7.Focus()
            FlashTextBox(TextBox7)
            Exit Sub
        End If
        If TextBox8.Text = "" Then
            MsgBox("Introduceţi sediul cumpărătorului!", MsgBoxStyle.Exclamation, "pelvoDor PRO")
            TextBox8.Focus()
            FlashTextBox(TextBox8)
            Exit Sub
        End If
        If ComboBox3.Text = "" Then
            MsgBox("Introduceţi judeţul cumpărătorului!", MsgBoxStyle.Exclamation, "pelvoDor PRO")
            ComboBox3.Focus()
            FlashComboBox(ComboBox3)
            Exit Sub
        End If
        ' The add order must match the indexes read in Load and in the selector handler.
        arr.Clear()
        arr.Add(ComboBox4.Text)
        arr.Add(TextBox6.Text)
        arr.Add(TextBox7.Text)
        arr.Add(TextBox8.Text)
        arr.Add(ComboBox3.Text)
        arr.Add(TextBox10.Text)
        arr.Add(TextBox11.Text)
        Me.Close()
    End Sub

    Private Sub frmFMAddCumparator_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        ' Fills the name box with client names each time the form is shown.
        PopuleazaComboBoxCuClienti(ComboBox4)
    End Sub


    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub


    Private Sub Button19_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button19.Click
        ' An empty name skips the search, so the list keeps its current contents.
        If ComboBox4.Text <> "" Then
            PopuleazaComboBoxCuClienti_Cauta(ComboBox4)
            ComboBox4.DroppedDown = True
        End If
    End Sub

    Private Sub Button7_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button7.Click
        bSelectButt = True
        ' Clearing first means an empty list after the modal call signals that no client was
        ' chosen.
        arr.Clear()
        frmClienti.ShowDialog()
        Dim arrSelector() As String = arr.ToArray(GetType(System.String))
        ' The length check stops a cancelled selection from raising index errors.
        If arrSelector.Length <> 0 Then
            ComboBox4.Text = arrSelector(0)
            TextBox6.Text = arrSelector(1)
            TextBox7.Text = arrSelector(2)
            TextBox8.Text = arrSelector(3)
            ComboBox3.Text = arrSelector(4)
            TextBox10.Text = arrSelector(5)
            TextBox11.Text = arrSelector(6)
        End If
        arr.Clear()
        ' The flag stays raised only while frmClienti is open modally.
        bSelectButt = False
    End Sub

    Private Sub ComboBox4_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox4.SelectedIndexChanged
        ' Preluare date Clienti:
        ' --------------------
        Dim thisConnection As String = My.Settings.pelvoDorConnectionString
        Dim myConnection As SqlConnection
        Dim cmd As SqlCommand = New SqlCommand
        Me.Cursor = Cursors.WaitCursor
        myConnection = New SqlConnection(thisConnection)
        Try
            myConnection.Open()
            cmd = myConnection.CreateCommand()

            ' The name is passed as a parameter, not joined into the SQL text. If several rows
            ' share the name, the last row read fills the fields; if none match, the fields keep
            ' their values.
            cmd.CommandText = "SELECT NrRegCom, CIF_CNP, Sediul, Judetul, Contul, Banca FROM Clienti WHERE Denumire=@Denumire"
            cmd.Parameters.AddWithValue("@Denumire", ComboBox4.Text)
            Dim dr As SqlDataReader = cmd.ExecuteReader()
            While dr.Read()
                TextBox6.Text = dr.Item(0).ToString
                TextBox7.Text = dr.Item(1).ToString
                TextBox8.Text = dr.Item(2).ToString
                ComboBox3.Text = dr.Item(3).ToString
                TextBox10.Text = dr.Item(4).ToString
                TextBox11.Text = dr.Item(5).ToString
            End While
            dr.Close()
            Me.Cursor = Cursors.Arrow
        Catch ex As Exception
            Me.Cursor = Cursors.Arrow
            MsgBox("Eroare (GetClientInfo): " & vbNewLine & "Sursă: " & ex.Source & vbNewLine & "Mesaj: " & ex.Message, MsgBoxStyle.Exclamation, "pelvoDor PRO")
        Finally
            myConnection.Close()
            myConnection.Dispose()
            cmd.Dispose()
        End Try

    End Sub
End Class
