''' <summary>
''' Lists the receipts with Status=1 for one chosen buyer within a date range, totals their amounts
''' in lei, and offers export and e-mail. Load puts two date pickers into the toolbar, fills the
''' buyer list from the same table and selects its first entry. Shown then sets the range to the
''' current month. Every change of buyer or of either date reruns GenereazaRaport, which queries
''' again, rebinds the grid and recomputes the status-bar total.
''' </summary>
Public Class frmRaportChitanteAnulatePerCumparator
    Private Sub frmRaportChitanteAnulatePerCumparator_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim lb1, lb2 As New ToolStripLabel

        lb1.Text = "De la:"
        ToolStrip1.Items.Add(lb1)
        ' The picker is wrapped in a ToolStripControlHost because a ToolStrip can only hold
        ' ToolStripItems, so the form's own picker is reused inside the bar.
        ToolStrip1.Items.Add(New ToolStripControlHost(dtpDeLa))
        dtpDeLa.Format = DateTimePickerFormat.Custom
        dtpDeLa.CustomFormat = "dd.MM.yyyy"
        dtpDeLa.Width = 120

        lb2.Text = "Până la:"
        ToolStrip1.Items.Add(lb2)
        ToolStrip1.Items.Add(New ToolStripControlHost(dtpPanaLa))
        dtpPanaLa.Format = DateTimePickerFormat.Custom
        dtpPanaLa.CustomFormat = "dd.MM.yyyy"
        dtpPanaLa.Width = 120
        ' Mono a asezat bara cand pickerul avea inca latimea implicita (200) si nu o reaseaza singur; altfel pickerul
        ' trece in overflow si e desenat peste primele butoane
        ToolStrip1.PerformLayout()

        ' The buyer list must be filled before SelectedIndex is set. Setting index 0 raises
        ' SelectedIndexChanged, which builds a first report with the pickers' values from before
        ' Shown runs. With no buyers, nothing is selected and no report is built at load.
        PopuleazaComboBoxCuTotiCumparatorii(ToolStripComboBox1)

        If Not (ToolStripComboBox1.Items.Count = 0) Then
            ToolStripComboBox1.SelectedIndex = 0
        End If
    End Sub

    Private Sub frmRaportChitanteAnulatePerCumparator_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        ' Disposing here means the form instance cannot be shown again after it closes.
        Me.Dispose()
    End Sub

    Private Sub frmRaportChitanteAnulatePerCumparator_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        ' Each assignment raises ValueChanged, so the report can be rebuilt up to twice here.
        dtpDeLa.Value = DateSerial(Year(Now), Month(Now), 1)
        ' Day 0 of the next month rolls back to the last day of the current month. When Month is
        ' 12, month 13 becomes January of the next year, and day 0 gives 31 December.
        dtpPanaLa.Value = DateSerial(Year(Now), Month(Now) + 1, 0)
    End Sub

    Private Sub ToolStripButton1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        SaveFileDialog1.FileName = "document"
        SaveFileDialog1.Title = "Exportă"
        SaveFileDialog1.InitialDirectory = Application.StartupPath
        SaveFileDialog1.Filter = "HTML - Fisier Hyper Text Markup Language|*.html|TXT - Fisier text|*.txt|XML - Foaie de calcul XML|*.xml"
        SaveFileDialog1.FilterIndex = 1
        SaveFileDialog1.RestoreDirectory = True
        If SaveFileDialog1.ShowDialog() = DialogResult.OK Then
            Try
                ' The format is chosen only by the file name's ending, compared
                ' case-insensitively. Any other ending shows the error message and writes nothing.
                If LCase(Microsoft.VisualBasic.Right(SaveFileDialog1.FileName, 5)) = ".html" Then
                    ExportaHTML(SaveFileDialog1.FileName, DataGridView1, Me.Text)

                ElseIf LCase(Microsoft.VisualBasic.Right(SaveFileDialog1.FileName, 4)) = ".txt" Then
                    ExportaTXT(SaveFileDialog1.FileName, DataGridView1, Me.Text)

                ElseIf LCase(Microsoft.VisualBasic.Right(SaveFileDialog1.FileName, 4)) = ".xml" Then
                    ExportXML(SaveFileDialog1.FileName, DataGridView1)
                Else
                    MessageBox.Show("A apărut o eroare la exportul fişierului!", "Eroare la export", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
                End If

            Catch ex As Exception
                MessageBox.Show("A apărut o eroare la exportul fişierului!", "Eroare la export", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
            End Try
        End If
    End Sub

    Private Sub ToolStripButton2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        ' The shared report number is set before the e-mail dialog opens modally.
        nRapNum = 30 'Raport chitanțe anulate / cumpărător
        frmEMail.ShowDialog()
    End Sub

    Private Sub GenereazaRaport()
        Dim sCon2 As String

        Cursor = Cursors.WaitCursor
        ' The grid is unbound first, so it stays empty if the query below fails.
        DataGridView1.DataSource = Nothing

        sCon2 = My.Settings.pelvoDorConnectionString
        Dim dataConnection As New System.Data.SqlClient.SqlConnection(sCon2)

        Try
            dataConnection.Open()

            Dim strDB As String

            strDB = "SELECT Serie, Numar AS [Număr], CONVERT(CHAR(10), Data, 104) AS [Data], Cumparator AS [Cumpărător], NrRegCom AS [Nr. ordine Reg. Com.], CIF_CNP AS [CIF / CNP], " & _
                "CONVERT(DECIMAL(10,2),Suma*EchivalentaLEI) AS [Total] " & _
                    "FROM Chitante WHERE Status=1 AND Cumparator=@Cumparator AND Data BETWEEN @DeLa AND @PanaLa"
            ' Clearing the columns lets the grid generate them again from the new table's columns.
            DataGridView1.Columns.Clear()
            Dim dataApater As New SqlClient.SqlDataAdapter(strDB, dataConnection)
            dataApater.SelectCommand.Parameters.AddWithValue("@Cumparator", ToolStripComboBox1.Text)
            dataApater.SelectCommand.Parameters.AddWithValue("@DeLa", dtpDeLa.Value)
            ' The end date is moved to 23:59:59 of its day so that BETWEEN still includes receipts
            ' made during that last day. A picker set to 31.01 becomes 31.01 23:59:59.
            dataApater.SelectCommand.Parameters.AddWithValue("@PanaLa", dtpPanaLa.Value.Date.Add(New TimeSpan(23, 59, 59)))
            Dim commandbuilder As New SqlClient.SqlCommandBuilder(dataApater)
            Dim ds As New DataTable
            ds.Locale = System.Globalization.CultureInfo.InvariantCulture
            dataApater.Fill(ds)

            DataGridView1.DataSource = ds

            ' The title shows the range as it appears in the pickers. The HTML and TXT exports
            ' receive this title.
            Me.Text = "Raport chitanţe anulate / cumpărător (" & dtpDeLa.Text & " - " & dtpPanaLa.Text & ")"

            Dim k As Integer
            Dim dTotal As Double
            ' Column 6 is the seventh SELECT column, [Total]. Each row is rounded to 2 decimals
            ' before it is added to the sum. For example, 10.005 and 2.10 add up to 12.11 after
            ' rounding, or 12.10 if the round goes half to even.
            For k = 0 To DataGridView1.Rows.Count - 1
                dTotal = dTotal + Math.Round(CDbl(DataGridView1.Item(6, k).Value), 2)
            Next

            ToolStripStatusLabel2.Text = dTotal.ToString(sZecimale) & " LEI"

            Cursor = Cursors.Arrow

        Catch myerror As Exception
            Cursor = Cursors.Arrow
            MsgBox("Eroare: " & vbCrLf & "Sursă: " & myerror.Source & vbCrLf & "Mesaj: " & myerror.Message, MsgBoxStyle.ApplicationModal + MsgBoxStyle.Exclamation, "Eroare la conexiune!")
            ' The Finally block still runs after Exit Sub, so the connection is closed on failure
            ' too.
            Exit Sub
        Finally
            dataConnection.Close()
            dataConnection.Dispose()
        End Try
    End Sub

    Private Sub dtpDeLa_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtpDeLa.ValueChanged
        GenereazaRaport()
    End Sub

    Private Sub dtpPanaLa_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtpPanaLa.ValueChanged
        GenereazaRaport()
    End Sub

    Private Sub PopuleazaComboBoxCuTotiCumparatorii(ByVal cbComboBox As ToolStripComboBox)
        Dim sCon2 As String = My.Settings.pelvoDorConnectionString
        Dim cnConexiune2 As System.Data.SqlClient.SqlConnection
        Dim cmComanda2 As New System.Data.SqlClient.SqlCommand
        Dim drRezultat2 As System.Data.SqlClient.SqlDataReader

        Cursor = Cursors.WaitCursor
        cnConexiune2 = New System.Data.SqlClient.SqlConnection(sCon2)
        Try
            cnConexiune2.Open()

            cmComanda2 = cnConexiune2.CreateCommand
            ' DISTINCT gives each buyer name once. There is no ORDER BY, so the list order is
            ' whatever the server returns.
            cmComanda2.CommandText = "SELECT DISTINCT Cumparator FROM Chitante WHERE Status=1"
            drRezultat2 = cmComanda2.ExecuteReader()

            ' The list is cleared before filling, so calling this again does not duplicate
            ' entries.
            cbComboBox.Items.Clear()
            Do While drRezultat2.Read()
                cbComboBox.Items.Add(drRezultat2.Item(0).ToString())
            Loop
            drRezultat2.Close()
            Cursor = Cursors.Arrow

        Catch myerror As Exception
            Cursor = Cursors.Arrow
            MsgBox("Eroare (PopuleazaComboBoxCuTotiCumparatorii): " & vbCrLf & "Sursă: " & myerror.Source & vbCrLf & "Mesaj: " & myerror.Message, MsgBoxStyle.ApplicationModal + MsgBoxStyle.Exclamation, "pelvoDor PRO")
            Exit Sub
        Finally
            ' The Finally block runs on both success and error, so the connection and command are
            ' released in both cases.
            cnConexiune2.Close()
            cnConexiune2.Dispose()
            cmComanda2.Dispose()
        End Try
    End Sub

    Private Sub ToolStripComboBox1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripComboBox1.SelectedIndexChanged
        GenereazaRaport()
    End Sub

    Private Sub ToolStripButton3_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButton3.Click
        ' This opens the related report form modally.
        frmRaportChitanteAnulatePerCumparatorTip.ShowDialog()
    End Sub
End Class
