''' <summary>
''' Builds a report of issued invoices in one currency over a date range, filled from the Facturi
''' table into a grid with column totals in the status bar. Load adds two date pickers to the tool
''' strip and fills the currency list; selecting the first currency triggers a report. Shown then
''' sets the range to the current month, and each date change triggers the report again through the
''' ValueChanged handlers. GenereazaRaport reads the currency text and both picker values, binds the
''' result, retitles the form and sums three value columns. The grid and form title are then what
''' the export buttons write out.
''' </summary>
Public Class frmRaportFacturiEmiseValuta
    Private WithEvents dtpDeLa As New DateTimePicker
    Private WithEvents dtpPanaLa As New DateTimePicker

    Private Sub frmRaportFacturiEmiseValuta_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim lLabel As New ToolStripLabel
        lLabel.Text = "De la:"
        ToolStrip1.Items.Add(lLabel)
        ToolStrip1.Items.Add(New ToolStripControlHost(dtpDeLa))
        dtpDeLa.Format = DateTimePickerFormat.Custom
        dtpDeLa.CustomFormat = "dd.MM.yyyy"
        dtpDeLa.Width = 120
        Dim lLabel2 As New ToolStripLabel
        lLabel2.Text = "Până la:"
        ToolStrip1.Items.Add(lLabel2)
        ToolStrip1.Items.Add(New ToolStripControlHost(dtpPanaLa))
        dtpPanaLa.Format = DateTimePickerFormat.Custom
        dtpPanaLa.CustomFormat = "dd.MM.yyyy"
        dtpPanaLa.Width = 120

        ' The list is filled before an index is chosen, so setting SelectedIndex fires
        ' SelectedIndexChanged and runs the first report with the pickers still at their default
        ' values.
        PopuleazaComboBoxCuToateMonezile(ToolStripComboBox1)
        If ToolStripComboBox1.Items.Count <> 0 Then
            ToolStripComboBox1.SelectedIndex = 0
        End If
    End Sub

    Private Sub frmRaportFacturiEmiseValuta_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        ' The form disposes itself on closing, so a later ShowDialog gets a new instance through
        ' the default form reference.
        Me.Dispose()
    End Sub

    Private Sub frmRaportFacturiEmiseValuta_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        ' Setting both values here fires each ValueChanged handler, so the report is rebuilt once
        ' per change.
        dtpDeLa.Value = DateSerial(Year(Now), Month(Now), 1)
        ' Day 0 of the next month rolls back to the last day of this month; in December, month 13
        ' rolls into January of the next year, so day 0 gives December 31.
        dtpPanaLa.Value = DateSerial(Year(Now), Month(Now) + 1, 0)
    End Sub

    Private Sub ToolStripButton1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        SaveFileDialog1.FileName = "document"
        SaveFileDialog1.Title = "Exportă"
        SaveFileDialog1.InitialDirectory = Application.StartupPath
        SaveFileDialog1.Filter = "HTML - Fisier Hyper Text Markup Language|*.html|" & _
                      "TXT - Fisier text|*.txt|" & _
                      "XML - Foaie de calcul XML|*.xml"
        SaveFileDialog1.FilterIndex = 1
        SaveFileDialog1.RestoreDirectory = True

        If SaveFileDialog1.ShowDialog() = DialogResult.OK Then
            Try
                ' The extension test is case-insensitive; a name ending in none of the three exports
                ' nothing and shows the error message.
                If LCase(Strings.Right(SaveFileDialog1.FileName, 5)) = ".html" Then
                    General.ExportaHTML(SaveFileDialog1.FileName, DataGridView1, Me.Text)
                ElseIf LCase(Strings.Right(SaveFileDialog1.FileName, 4)) = ".txt" Then
                    General.ExportaTXT(SaveFileDialog1.FileName, DataGridView1, Me.Text)
                ElseIf LCase(Strings.Right(SaveFileDialog1.FileName, 4)) = ".xml" Then
                    General.ExportXML(SaveFileDialog1.FileName, DataGridView1)
                Else
                    MessageBox.Show("A apărut o eroare la exportul fişierului!", "Eroare la export", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
                End If
            Catch ex As Exception
                MessageBox.Show("A apărut o eroare la exportul fişierului!", "Eroare la export", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
            End Try
        End If
    End Sub

    Private Sub ToolStripButton2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        ' The value is assigned before the modal e-mail form opens, so it is already set while
        ' that form runs.
        nRapNum = 20
        frmEMail.ShowDialog()
    End Sub

    Private Sub GenereazaRaport()
        Me.Cursor = Cursors.WaitCursor
        ' Unbinding and clearing the columns lets the grid generate fresh columns from the new
        ' table, keeping the bracketed aliases as headers.
        DataGridView1.DataSource = Nothing

        Dim lSlcString As String
        Dim sConnString As String = My.Settings.pelvoDorConnectionString 'setarile de logare la baza de date
        Dim Conn As New SqlClient.SqlConnection(sConnString)

        Try
            Conn.Open()

            ' Status<>1 rows are left out. Dates are formatted with style 104 (dd.mm.yyyy),
            ' matching the pickers' format.
            lSlcString = "SELECT Serie, Numar AS [Număr], CONVERT(CHAR(10), Data, 104) AS [Data], " + _
                "CONVERT(CHAR(10), DataScadenta, 104) AS [Data scadentă], Cumparator AS [Cumpărător], NrRegCom AS [Nr. ordine Reg. Com.], " + _
                "CIF_CNP AS [CIF / CNP], ValoareFaraTVA AS [Valoare fără TVA], ValoareTVA AS [Valoare TVA], Total AS [Total], " + _
                "Moneda AS [Monedă], EchivalentaLEI AS [Echivalenţă LEI] " + _
                "FROM Facturi " + _
                "WHERE Status<>1 AND Moneda=@Moneda " + _
                "AND Data BETWEEN @DeLa AND @PanaLa"

            DataGridView1.Columns.Clear()
            Dim dataAdapter As New SqlClient.SqlDataAdapter(lSlcString, Conn)
            dataAdapter.SelectCommand.Parameters.AddWithValue("@Moneda", ToolStripComboBox1.Text)
            ' Drops only the fraction of a second and keeps the time of day; 10:15:30.750 becomes
            ' 10:15:30, so earlier invoices on the same day are excluded.
            dataAdapter.SelectCommand.Parameters.AddWithValue("@DeLa", dtpDeLa.Value.AddTicks(-(dtpDeLa.Value.Ticks Mod TimeSpan.TicksPerSecond)))
            ' The upper bound runs to 23:59:59 of the chosen day, so BETWEEN keeps invoices from
            ' anywhere in that day.
            dataAdapter.SelectCommand.Parameters.AddWithValue("@PanaLa", dtpPanaLa.Value.Date.Add(New TimeSpan(23, 59, 59)))
            Dim commandBulder As New SqlClient.SqlCommandBuilder(dataAdapter)
            Dim table As New DataTable()

            ' The invariant locale keeps the table's culture-sensitive handling from depending on
            ' the user's regional settings.
            table.Locale = System.Globalization.CultureInfo.InvariantCulture
            dataAdapter.Fill(table)

            DataGridView1.DataSource = table

            ' The export handlers pass this title to the HTML and TXT output, so each file names
            ' the range it covers.
            Me.Text = "Raport facturi emise / valută (" + dtpDeLa.Text + " - " + dtpPanaLa.Text + ")"

            Dim i As Integer
            Dim dTotalFaraTVA, dTotalTVA, dTotal As Double
            ' Cells 7, 8 and 9 are the net value, VAT and total, by their position in the SELECT
            ' list; reordering those columns means changing these indexes too. Each cell is
            ' rounded to 2 decimals before summing, so 1.005 + 1.005 adds the two rounded values
            ' rather than rounding 2.01 once.
            For i = 0 To DataGridView1.Rows.Count - 1
                dTotalFaraTVA += Math.Round(CDbl(DataGridView1.Rows(i).Cells(7).Value), 2)
                dTotalTVA += Math.Round(CDbl(DataGridView1.Rows(i).Cells(8).Value), 2)
                dTotal += Math.Round(CDbl(DataGridView1.Rows(i).Cells(9).Value), 2)
            Next
            ' Each total is formatted with General.sZecimale and followed by the selected currency
            ' code.
            ToolStripStatusLabel6.Text = dTotalFaraTVA.ToString(General.sZecimale) + " " + ToolStripComboBox1.Text
            ToolStripStatusLabel5.Text = dTotalTVA.ToString(General.sZecimale) + " " + ToolStripComboBox1.Text
            ToolStripStatusLabel2.Text = dTotal.ToString(General.sZecimale) + " " + ToolStripComboBox1.Text

            Me.Cursor = Cursors.Arrow
        Catch ex As Exception
            Me.Cursor = Cursors.Arrow
            ' The cursor is reset before the message box, and the Finally block closes the
            ' connection on both paths.
            MsgBox("Eroare: " + vbCrLf + "Sursă: " + ex.Source + vbCrLf + "Mesaj: " + ex.Message, MsgBoxStyle.Exclamation, "Eroare la conexiune!")
        Finally
            Conn.Close()
            Conn.Dispose()
        End Try
    End Sub

    Private Sub dtpDeLa_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtpDeLa.ValueChanged
        GenereazaRaport()
    End Sub

    Private Sub dtpPanaLa_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtpPanaLa.ValueChanged
        GenereazaRaport()
    End Sub

    Private Sub PopuleazaComboBoxCuToateMonezile(ByVal cbComboBox As ToolStripComboBox)
        Dim sConnString As String = My.Settings.pelvoDorConnectionString  'setarile de logare la baza de date
        Dim SQLConn As SqlClient.SqlConnection
        Dim SQLCmd As New SqlClient.SqlCommand

        Me.Cursor = Cursors.WaitCursor

        SQLConn = New SqlClient.SqlConnection(sConnString)

        Try
            SQLConn.Open()
            SQLCmd = SQLConn.CreateCommand

            ' Uses the same Status<>1 filter as the report, so only currencies on invoices the
            ' report can show are offered.
            SQLCmd.CommandText = "SELECT DISTINCT Moneda FROM Facturi WHERE Status<>1"
            Dim reader As SqlClient.SqlDataReader
            reader = SQLCmd.ExecuteReader()

            ' Clearing first keeps a repeat call from adding duplicate entries; DISTINCT already
            ' leaves out duplicates within one read.
            cbComboBox.Items.Clear()
            While reader.Read()
                cbComboBox.Items.Add(reader(0).ToString())
            End While
            reader.Close()

            Me.Cursor = Cursors.Arrow
        Catch ex As Exception
            Me.Cursor = Cursors.Arrow
            MsgBox("Eroare (PopuleazaComboBoxCuToateMonezile): " + vbCrLf + "Sursă: " + ex.Source + vbCrLf + "Mesaj: " + ex.Message, MsgBoxStyle.Exclamation, "pelvoDor PRO")
        Finally
            SQLConn.Close()
            SQLConn.Dispose()
            SQLCmd.Dispose()
        End Try
    End Sub

    Private Sub ToolStripComboBox1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripComboBox1.SelectedIndexChanged
        GenereazaRaport()
    End Sub

    Private Sub ToolStripButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton3.Click
        ' Opens another report form modally, so this form waits until it closes.
        frmRaportFacturiEmiseValutaTip.ShowDialog()
    End Sub
End Class
