''' <summary>
''' Shows the receipts from the Chitante table in one currency over a date range, with their summed
''' total, and can export the grid or open other dialogs. On load, it adds two date pickers to the
''' tool strip and fills the currency combo with the currencies present. Selecting the first
''' currency, and then the Shown handler moving both pickers to the current month, each raise change
''' events. Every one of those events runs GenereazaRaport, which re-queries the database and
''' rebinds the grid, so the report can be built up to three times while the form opens.
''' </summary>
Public Class frmRaportChitanteEmiseValuta
    ''' <summary>
    ''' The pickers are declared WithEvents so the ValueChanged handlers below attach to them. They
    ''' only become visible once Load wraps them in ToolStripControlHost items.
    ''' </summary>
    Private WithEvents dtpDeLa As New DateTimePicker
    Private WithEvents dtpPanaLa As New DateTimePicker

    Private Sub frmRaportChitanteEmiseValuta_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Dim tsDeLa As New ToolStripLabel
        tsDeLa.Text = "De la:"
        ToolStrip1.Items.Add(tsDeLa)

        ToolStrip1.Items.Add(New ToolStripControlHost(dtpDeLa))
        dtpDeLa.Format = DateTimePickerFormat.Custom
        dtpDeLa.CustomFormat = "dd.MM.yyyy"
        dtpDeLa.Width = 120

        Dim tsPanaLa As New ToolStripLabel
        tsPanaLa.Text = "Până la:"
        ToolStrip1.Items.Add(tsPanaLa)

        ToolStrip1.Items.Add(New ToolStripControlHost(dtpPanaLa))
        dtpPanaLa.Format = DateTimePickerFormat.Custom
        dtpPanaLa.CustomFormat = "dd.MM.yyyy"
        dtpPanaLa.Width = 120

        ' populez ToolstripComboBox-ul cu monede din tabelul Chitante
        PopuleazaComboBoxCuToateMonezile(ToolStripComboBox1)
        ' If no currency exists, no item is selected and nothing fires here. The later report runs
        ' then filter on an empty currency text.
        If ToolStripComboBox1.Items.Count <> 0 Then ToolStripComboBox1.SelectedIndex = 0
    End Sub

    Private Sub frmRaportChitanteEmiseValuta_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Me.Dispose()
    End Sub

    Private Sub frmRaportChitanteEmiseValuta_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        ' setez datetimepickerele la ziua 1 a lunii curente
        dtpDeLa.Value = DateSerial(Year(Now), Month(Now), 1)
        ' setez datetimepickerele la ziua 0 a lunii viitoare (echivalentul ultimei zile a lunii curente!)
        dtpPanaLa.Value = DateSerial(Year(Now), Month(Now) + 1, 0)
    End Sub

    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        SaveFileDialog1.FileName = "document"
        SaveFileDialog1.Title = "Exportă"
        SaveFileDialog1.InitialDirectory = Application.StartupPath
        SaveFileDialog1.Filter = "HTML - Fisier Hyper Text Markup Language|*.html|TXT - Fisier text|*.txt|XML - Foaie de calcul XML|*.xml"
        SaveFileDialog1.FilterIndex = 1
        SaveFileDialog1.RestoreDirectory = True

        If SaveFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            Try
                ' The ending of the chosen name picks the exporter, and the comparison ignores
                ' case.
                If LCase(Microsoft.VisualBasic.Strings.Right(SaveFileDialog1.FileName, 5)) = ".html" Then
                    General.ExportaHTML(SaveFileDialog1.FileName, Me.DataGridView1, Me.Text)
                ElseIf LCase(Microsoft.VisualBasic.Strings.Right(SaveFileDialog1.FileName, 4)) = ".txt" Then
                    General.ExportaTXT(SaveFileDialog1.FileName, Me.DataGridView1, Me.Text)
                ElseIf LCase(Microsoft.VisualBasic.Strings.Right(SaveFileDialog1.FileName, 4)) = ".xml" Then
                    General.ExportXML(SaveFileDialog1.FileName, Me.DataGridView1)
                Else
                    MessageBox.Show("A apărut o eroare la exportul fişierului!", "Eroare la export", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
                End If
            Catch ex As Exception
                MessageBox.Show("A apărut o eroare la exportul fişierului!", "Eroare la export", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
            End Try
        End If
    End Sub

    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        ' The report number is assigned before the modal e-mail form opens, so the value is
        ' already set when that form runs.
        nRapNum = 27 ' nr. raportului emis / valuta
        frmEMail.ShowDialog()
    End Sub

    Private Sub GenereazaRaport()
        Me.Cursor = Cursors.WaitCursor

        ' The grid is unbound before the query, and its columns are cleared before the new fill.
        ' Without this, columns left from the previous result would stay next to the new ones.
        DataGridView1.DataSource = Nothing

        Dim cnn As SqlClient.SqlConnection = New SqlClient.SqlConnection(My.Settings.pelvoDorConnectionString)

        Try
            cnn.Open()

            ' datele (se vor face selecţii ulterioare in functie de tipul ales in ComboBox)
            Dim SQL As String = "SELECT Serie, Numar AS [Număr], CONVERT(CHAR(10), Data, 104) AS [Data], Cumparator AS [Cumpărător], NrRegCom AS [Nr. ordine Reg. Com.], CIF_CNP AS [CIF / CNP], Suma AS [Total], Moneda AS [Monedă], EchivalentaLEI AS [Echivalenţă LEI] " & _
                                "FROM Chitante " & _
                                "WHERE Status<>1 AND Moneda=@Moneda AND Data BETWEEN @DeLa AND @PanaLa"

            DataGridView1.Columns.Clear()

            Dim da As New SqlClient.SqlDataAdapter(SQL, cnn)
            ' The combo text, the two picker values and the end bound are passed as parameters
            ' rather than joined into the SQL string.
            da.SelectCommand.Parameters.AddWithValue("@Moneda", ToolStripComboBox1.Text)
            da.SelectCommand.Parameters.AddWithValue("@DeLa", dtpDeLa.Value)
            ' BETWEEN is inclusive, and Data can hold a time of day. Stretching the upper bound to
            ' 23:59:59 keeps rows from anywhere in the last chosen day, while the lower bound uses
            ' the picker value exactly as it is.
            da.SelectCommand.Parameters.AddWithValue("@PanaLa", dtpPanaLa.Value.Date.Add(New TimeSpan(23, 59, 59)))
            Dim cb As New SqlClient.SqlCommandBuilder(da)
            Dim dt As New DataTable
            dt.Locale = System.Globalization.CultureInfo.InvariantCulture
            da.Fill(dt)
            DataGridView1.DataSource = dt
            ' The title repeats the pickers' dd.MM.yyyy text and is reused as the export title in
            ' the HTML and TXT branches.
            Me.Text = "Raport chitanţe emise / valută (" & dtpDeLa.Text & " - " & dtpPanaLa.Text & ")"

            ' calculez totalul coloanei Total (index 6)
            Dim dTotal As Double
            For N As Integer = 0 To DataGridView1.Rows.Count - 1
                ' Cell 6 is the seventh selected column, Suma aliased as Total, counting from
                ' Serie at 0. Each row is rounded to two decimals before it is added, so the sum
                ' is built from rounded amounts.
                dTotal = dTotal + System.Math.Round(CDbl(DataGridView1.Rows(N).Cells(6).Value), 2)
            Next
            ' The total is shown with the selected currency name after it. The format string comes
            ' from sZecimale.
            ToolStripStatusLabel2.Text = dTotal.ToString(sZecimale) + " " + ToolStripComboBox1.Text


            Me.Cursor = Cursors.Arrow
        Catch ex As Exception
            Me.Cursor = Cursors.Arrow
            MsgBox("Eroare: " & vbCrLf & "Sursă: " & ex.Source & vbCrLf & "Mesaj: " & ex.Message, MsgBoxStyle.Exclamation, "Eroare la conexiune!")
        Finally
            ' The Finally block closes and disposes the connection whether the query succeeded or
            ' failed.
            cnn.Close()
            cnn.Dispose()
        End Try
    End Sub

    Private Sub dtpDeLa_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtpDeLa.ValueChanged
        GenereazaRaport()
    End Sub

    Private Sub dtpPanaLa_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtpPanaLa.ValueChanged
        GenereazaRaport()
    End Sub

    Private Sub PopuleazaComboBoxCuToateMonezile(ByVal cbComboBox As ToolStripComboBox)
        Dim cnn As SqlClient.SqlConnection
        Dim cmd As New SqlClient.SqlCommand

        Me.Cursor = Cursors.WaitCursor

        cnn = New SqlClient.SqlConnection(My.Settings.pelvoDorConnectionString)
        Try
            cnn.Open()
            cmd = cnn.CreateCommand

            ' The same Status<>1 filter as the report is used, so the combo lists only currencies
            ' that the report can show.
            cmd.CommandText = "SELECT DISTINCT Moneda FROM Chitante WHERE Status<>1"
            Dim sqlrLista As SqlClient.SqlDataReader = cmd.ExecuteReader
            ' Existing items are cleared first, so calling this method again does not duplicate
            ' currencies.
            cbComboBox.Items.Clear()
            While sqlrLista.Read
                cbComboBox.Items.Add(sqlrLista.Item(0).ToString)
            End While
            sqlrLista.Close()

            Me.Cursor = Cursors.Arrow
        Catch ex As Exception
            Me.Cursor = Cursors.Arrow
            MsgBox("Eroare (PopuleazaComboBoxCuToateMonezile): " & vbCrLf & "Sursă: " & ex.Source & vbCrLf & "Mesaj: " & ex.Message, MsgBoxStyle.Exclamation, "pelvoDor PRO")
        Finally
            cnn.Close()
            cnn.Dispose()
            cmd.Dispose()
        End Try
    End Sub

    Private Sub ToolStripComboBox1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripComboBox1.SelectedIndexChanged
        ' Changing the currency rebuilds the report with the current date range.
        GenereazaRaport()
    End Sub

    Private Sub ToolStripButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton3.Click
        frmRaportChitanteEmiseValutaTip.ShowDialog()
    End Sub

End Class
