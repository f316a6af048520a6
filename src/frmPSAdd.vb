''' <summary>
''' Dialog that adds a row to ProduseServicii or edits the row whose id is in the first selected
''' cell of frmPS.DataGridView1, with FormType choosing the mode before the form is shown. On load,
''' InitializareForma sets the captions and rights for the mode, then LoadData fills the fields from
''' the database, but only in edit mode. Button2 checks the name, runs the insert or update for the
''' mode, and sets DialogResult to OK only when that call left bNotOK False. Both writes stamp the
''' row with the current user and the value of AcumLaSecunda().
''' </summary>
Public Class frmPSAdd

    ''' <summary>
    ''' The caller must set this before the form loads, because Load reads it. A value other than 0
    ''' or 1 matches no branch in InitializareForma, LoadData or Button2_Click.
    ''' </summary>
    Public FormType As Integer
    ''' <summary>
    ''' Shared between Button2_Click and the two write methods. It is reset to False before each
    ''' save and set True only in their Catch blocks.
    ''' </summary>
    Dim bNotOK As Boolean

    '0 = Adauga produs/serviciu
    '1 = Modifica produs/serviciu

    Private Sub InitializareForma()

        ' Add mode hides the last-modified user and time labels, because there is no saved row yet
        ' whose stamp they could show.
        If FormType = 0 Then

            Me.Button2.Text = "&Adaugă"
            Me.Text = "Adaugă produs/serviciu"
            Me.Label51.Text = sUtilizatorCurent
            Me.Label55.Visible = False
            Me.Label51.Visible = False
            Me.Label43.Visible = False

        ElseIf FormType = 1 Then

            Me.Button2.Text = "&Modifică"
            Me.Text = "Modifică produs/serviciu"

            ' Only a "Utilizator normal" account has Button2 tied to the stored "Modifica" right.
            ' Every other account type keeps the button as the designer left it.
            If sTipUtilizator = "Utilizator normal" Then Me.Button2.Enabled = GetUserRightValue("DrepturiNomenclator", nUserID, "Produse/servicii", "Modifica")

        End If

    End Sub

    Public Sub LoadData()

        ' In add mode nothing is loaded, so the fields open with their designer defaults.
        If FormType = 1 Then

            Call GetInregistrareInfo()

        End If

    End Sub

    Private Sub GetInregistrareInfo()

        Dim sSQL As String
        Dim sConn As String = My.Settings.pelvoDorConnectionString
        Dim cnSQL As New SqlClient.SqlConnection
        Dim cmSQL As New SqlClient.SqlCommand
        Dim drSQL As SqlClient.SqlDataReader

        Me.Cursor = Cursors.WaitCursor

        cnSQL = New SqlClient.SqlConnection(sConn)

        Try

            cnSQL.Open()

            cmSQL = cnSQL.CreateCommand

            sSQL = "SELECT * FROM ProduseServicii WHERE ProduseID=@ProduseID"
            cmSQL.CommandText = sSQL
            ' The id is read from the grid at the moment this runs and is sent as a string, so SQL
            ' Server converts it to the column's type.
            cmSQL.Parameters.AddWithValue("@ProduseID", frmPS.DataGridView1.SelectedCells.Item(0).Value.ToString)

            drSQL = cmSQL.ExecuteReader

            With drSQL

                ' With no matching row, the fields keep their defaults. With several rows, each
                ' one overwrites the fields, so the last row read wins.
                Do While .Read

                    Me.TextBox1.Text = drSQL.Item("Denumire").ToString
                    Me.TextBox3.Text = drSQL.Item("Cod").ToString
                    Me.ComboBox1.Text = drSQL.Item("UnitateMasura").ToString
                    ' A DBNull price makes CDbl throw, and so does a price outside
                    ' NumericUpDown2's Minimum/Maximum. Either way, the Catch shows the message
                    ' and the Observatii and modification fields stay unfilled.
                    Me.NumericUpDown2.Value = CDbl(drSQL.Item("PretUnitar"))
                    Me.TextBox2.Text = drSQL.Item("Observatii").ToString
                    Me.Label51.Text = drSQL.Item("ModificatDe").ToString
                    Me.Label55.Text = drSQL.Item("DataOraModificare").ToString

                Loop

            End With

            drSQL.Close()

            Me.Cursor = Cursors.Arrow

        Catch ex As Exception

            Me.Cursor = Cursors.Arrow

            MsgBox("Eroare (GetInregistrareInfo): " & vbCrLf & "Sursă: " & ex.Source & vbCrLf & "Mesaj: " & ex.Message, MsgBoxStyle.Exclamation, "autoMinder")

        Finally

            ' This runs on success and on failure, so the connection and command are released on
            ' every path.
            cnSQL.Close()
            cnSQL.Dispose()
            cmSQL.Dispose()

        End Try

    End Sub

    Private Sub frmPSAdd_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        ' Every close disposes this instance, so a new form is needed each time it is shown.
        Me.Dispose()

    End Sub

    Private Sub frmPSAdd_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ' InitializareForma must run before LoadData. In edit mode, the loaded ModificatDe text
        ' then replaces whatever Label51 held.
        PreiaNumereleTastate(Me)
        Call InitializareForma()
        Call LoadData()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Close()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click

        ' Only an exactly empty name is rejected. A name of a single space, for example, passes
        ' and is saved.
        If TextBox1.Text = "" Then

            MsgBox("Introduceţi denumirea produsului/serviciului!", MsgBoxStyle.Exclamation, "pelvoDor PRO")
            Me.TextBox1.Focus()
            FlashTextBox(Me.TextBox1)
            Exit Sub

        Else

            ' The flag is cleared here so that a failure from an earlier click cannot block this
            ' save.
            bNotOK = False
            If FormType = 0 Then

                Call InsertProdusServiciu(TextBox1.Text, TextBox3.Text, ComboBox1.Text, NumericUpDown2.Value, TextBox2.Text)

            ElseIf FormType = 1 Then

                Call UpdateProdusServiciu(TextBox1.Text, TextBox3.Text, ComboBox1.Text, NumericUpDown2.Value, TextBox2.Text)

            End If

            ' A failed insert or update has shown its error and keeps the form open. The
            ' OK result lets frmPS refill the list and select the new item.
            If bNotOK = True Then Exit Sub
            Me.DialogResult = Windows.Forms.DialogResult.OK

        End If

    End Sub

    Private Sub InsertProdusServiciu(ByVal sDenumire As String, ByVal sCod As String, ByVal sUnitateMasura As String, ByVal dPretUnitar As Decimal, ByVal sObservatii As String)

        Dim sSQL As String
        Dim sConn As String = My.Settings.pelvoDorConnectionString
        Dim cnSQL As New SqlClient.SqlConnection
        Dim cmSQL As New SqlClient.SqlCommand

        Me.Cursor = Cursors.WaitCursor

        cnSQL = New SqlClient.SqlConnection(sConn)

        Try

            cnSQL.Open()

            cmSQL.Connection = cnSQL

            sSQL = "INSERT INTO ProduseServicii (Denumire, Cod, UnitateMasura, PretUnitar, Observatii, ModificatDe, DataOraModificare) " & _
                "VALUES (@Denumire, @Cod, @UnitateMasura, @PretUnitar, @Observatii, @ModificatDe, @DataOraModificare)"

            With cmSQL

                .CommandText = sSQL

                ' The fourth argument names a source column, which only a data adapter uses. Here
                ' the Value set next is what gets sent. A size of -1 sends the full string.
                .Parameters.Add("@Denumire", SqlDbType.NVarChar, -1, "Denumire")
                .Parameters("@Denumire").Value = sDenumire

                ' With a fixed size of 50, at most 50 characters of the code are sent to the
                ' server.
                .Parameters.Add("@Cod", SqlDbType.NVarChar, 50, "Cod")
                .Parameters("@Cod").Value = sCod

                .Parameters.Add("@UnitateMasura", SqlDbType.NVarChar, 50, "UnitateMasura")
                .Parameters("@UnitateMasura").Value = sUnitateMasura

                .Parameters.Add("@PretUnitar", SqlDbType.Decimal, 9, "PretUnitar")
                .Parameters("@PretUnitar").Value = dPretUnitar

                .Parameters.Add("@Observatii", SqlDbType.NVarChar, -1, "Observatii")
                .Parameters("@Observatii").Value = sObservatii

                .Parameters.Add("@ModificatDe", SqlDbType.NVarChar, 150, "ModificatDe")
                ' The row records who saved it last, and GetInregistrareInfo shows this in Label51
                ' when the row is edited later.
                .Parameters("@ModificatDe").Value = sUtilizatorCurent

                .Parameters.Add("@DataOraModificare", SqlDbType.SmallDateTime)
                ' SmallDateTime rounds to the minute: 14:30:29 becomes 14:30 and 14:30:30 becomes
                ' 14:31.
                .Parameters("@DataOraModificare").Value = AcumLaSecunda()

                .ExecuteNonQuery()

            End With

            Me.Cursor = Cursors.Arrow

        Catch ex As Exception

            Me.Cursor = Cursors.Arrow
            bNotOK = True

            MsgBox("Eroare (InsertProdusServiciu): " & vbCrLf & "Sursă: " & ex.Source & vbCrLf & "Mesaj: " & ex.Message, MsgBoxStyle.Exclamation, "pelvoDor PRO")

        Finally

            cnSQL.Close()
            cnSQL.Dispose()
            cmSQL.Dispose()

        End Try

    End Sub

    Private Sub UpdateProdusServiciu(ByVal sDenumire As String, ByVal sCod As String, ByVal sUnitateMasura As String, ByVal dPretUnitar As Decimal, ByVal sObservatii As String)

        Dim sSQL As String
        Dim sConn As String = My.Settings.pelvoDorConnectionString
        Dim cnSQL As New SqlClient.SqlConnection
        Dim cmSQL As New SqlClient.SqlCommand

        Me.Cursor = Cursors.WaitCursor

        cnSQL = New SqlClient.SqlConnection(sConn)

        Try

            cnSQL.Open()

            cmSQL.Connection = cnSQL

            sSQL = "UPDATE ProduseServicii SET " & _
                "Denumire=@Denumire, Cod=@Cod, UnitateMasura=@UnitateMasura, PretUnitar=@PretUnitar, Observatii=@Observatii, " & _
                "ModificatDe=@ModificatDe, DataOraModificare=@DataOraModificare " & _
                "WHERE ProduseID=@ProduseID"

            With cmSQL

                .CommandText = sSQL

                ' The id is taken from the grid's selection at click time, not when the form
                ' loaded. If the selection changed in between, a different row is updated.
                .Parameters.AddWithValue("@ProduseID", frmPS.DataGridView1.SelectedCells.Item(0).Value.ToString)

                .Parameters.Add("@Denumire", SqlDbType.NVarChar, -1, "Denumire")
                .Parameters("@Denumire").Value = sDenumire

                .Parameters.Add("@Cod", SqlDbType.NVarChar, 50, "Cod")
                .Parameters("@Cod").Value = sCod

                .Parameters.Add("@UnitateMasura", SqlDbType.NVarChar, 50, "UnitateMasura")
                .Parameters("@UnitateMasura").Value = sUnitateMasura

                .Parameters.Add("@PretUnitar", SqlDbType.Decimal, 9, "PretUnitar")
                .Parameters("@PretUnitar").Value = dPretUnitar

                .Parameters.Add("@Observatii", SqlDbType.NVarChar, -1, "Observatii")
                .Parameters("@Observatii").Value = sObservatii

                .Parameters.Add("@ModificatDe", SqlDbType.NVarChar, 150, "ModificatDe")
                .Parameters("@ModificatDe").Value = sUtilizatorCurent

                .Parameters.Add("@DataOraModificare", SqlDbType.SmallDateTime)
                ' Same minute rounding as the insert.
                .Parameters("@DataOraModificare").Value = AcumLaSecunda()

                ' An id that matches no row updates zero rows without raising an error. bNotOK
                ' then stays False and the dialog still closes with OK.
                .ExecuteNonQuery()

            End With

            Me.Cursor = Cursors.Arrow

        Catch ex As Exception

            Me.Cursor = Cursors.Arrow
            bNotOK = True

            MsgBox("Eroare (UpdateProdusServiciu): " & vbCrLf & "Sursă: " & ex.Source & vbCrLf & "Mesaj: " & ex.Message, MsgBoxStyle.Exclamation, "pelvoDor PRO")

        Finally

            ' As with the insert, the connection and command are closed and disposed whether the
            ' update succeeded or not.
            cnSQL.Close()
            cnSQL.Dispose()
            cmSQL.Dispose()

        End Try

    End Sub

End Class
