' Shows the proforma invoices of one chosen buyer within a date range, with totals in lei. Load
' adds two date pickers to the toolbar and fills the buyer list. Picking its first entry fires the
' first report, and Shown then sets the pickers to the current month. Each change of buyer or date
' reruns GenereazaRaport, which queries Proforme, binds the rows to the grid and writes the column
' sums to the status labels. The toolbar buttons export the grid or open other dialogs.
Imports System.Data.SqlClient
Imports System.Globalization
Public Class frmRaportFacturiProformeEmisePerCumparator
    Private WithEvents dtpDeLa As New DateTimePicker
    Private WithEvents dtpPanaLa As New DateTimePicker

    Private Sub frmRaportFacturiProformeEmisePerCumparator_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim tsl1 As New ToolStripLabel
        tsl1.Text = "De la:"
        ToolStrip1.Items.Add(tsl1)
        ToolStrip1.Items.Add(New ToolStripControlHost(dtpDeLa))
        dtpDeLa.Format = DateTimePickerFormat.Custom
        dtpDeLa.CustomFormat = "dd.MM.yyyy"
        dtpDeLa.Width = 120

        Dim tsl2 As New ToolStripLabel
        tsl2.Text = "Până la:"
        ToolStrip1.Items.Add(tsl2)
        ToolStrip1.Items.Add(New ToolStripControlHost(dtpPanaLa))
        dtpPanaLa.Format = DateTimePickerFormat.Custom
        dtpPanaLa.CustomFormat = "dd.MM.yyyy"
        dtpPanaLa.Width = 120
        ' Mono a asezat bara cand pickerul avea inca latimea implicita (200) si nu o reaseaza singur; altfel pickerul
        ' trece in overflow si e desenat peste primele butoane
        ToolStrip1.PerformLayout()

        PopuleazaComboBoxCuTotiCumparatorii(ToolStripComboBox1)
        ' Setting SelectedIndex raises SelectedIndexChanged, so a report runs here while both
        ' pickers still hold their default values; Shown replaces them right after.
        If ToolStripComboBox1.Items.Count <> 0 Then ToolStripComboBox1.SelectedIndex = 0
    End Sub

    Private Sub frmRaportFacturiProformeEmisePerCumparator_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Me.Dispose()
    End Sub

    Private Sub frmRaportFacturiProformeEmisePerCumparator_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        ' Day 0 of the next month is the last day of this month: in March, DateSerial(y, 4, 0)
        ' gives 31 March. In December, month 13 rolls into January of the next year, and day 0
        ' gives 31 December. Each assignment that changes a picker's value regenerates the report,
        ' so the first one runs with the old end date.
        dtpDeLa.Value = DateSerial(Year(Now), Month(Now), 1)
        dtpPanaLa.Value = DateSerial(Year(Now), Month(Now) + 1, 0)
    End Sub

    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        ' Export
        SaveFileDialog1.FileName = "document"
        SaveFileDialog1.Title = "Exportă"
        ' With RestoreDirectory the dialog puts the process's current directory back after it
        ' closes.
        SaveFileDialog1.InitialDirectory = Application.StartupPath
        SaveFileDialog1.Filter = "HTML - Fisier Hyper Text Markup Language|*.html|TXT - Fisier text|*.txt|XML - Foaie de calcul XML|*.xml"
        SaveFileDialog1.FilterIndex = 1
        SaveFileDialog1.RestoreDirectory = True

        If SaveFileDialog1.ShowDialog() = DialogResult.OK Then
            Try
                ' The extension check ignores case. A name with another ending matches none of
                ' these tests, and no file is written.
                If LCase(Strings.Right(SaveFileDialog1.FileName, 5)) = ".html" Then
                    ' The HTML and TXT exports also receive the window title, which
                    ' GenereazaRaport fills with the period.
                    ExportaHTML(SaveFileDialog1.FileName, Me.DataGridView1, Me.Text)
                ElseIf LCase(Strings.Right(SaveFileDialog1.FileName, 4)) = ".txt" Then
                    ExportaTXT(SaveFileDialog1.FileName, Me.DataGridView1, Me.Text)
                ElseIf LCase(Strings.Right(SaveFileDialog1.FileName, 4)) = ".xml" Then
                    ExportXML(SaveFileDialog1.FileName, Me.DataGridView1)
                Else
                    MessageBox.Show("A apărut o eroare la exportul fişierului!", "Eroare la export", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
                End If
            Catch ex As Exception
                MessageBox.Show("A apărut o eroare la exportul fişierului!", "Eroare la export", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
            End Try
        End If
    End Sub

    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        nRapNum = 19
        frmEMail.ShowDialog()
    End Sub

    Private Sub GenereazaRaport()
        Me.Cursor = Cursors.WaitCursor
        ' Unbinding first means a query that fails leaves no rows from the previous buyer or
        ' period on screen.
        DataGridView1.DataSource = Nothing

        ' Connection
        Dim sConString As String = My.Settings.pelvoDorConnectionString
        Dim connection As New SqlConnection(sConString)

        Try
            connection.Open()
            Dim sSQL As String
            ' Style 104 turns the dates into dd.mm.yyyy text. The amounts are multiplied by
            ' EchivalentaLEI to give lei, with two decimals. The totals loop below reads the
            ' amounts by position (6, 7, 8), so the column order must be kept.
            sSQL = "SELECT Numar AS [Număr], CONVERT(CHAR(10), Data, 104) AS [Data], CONVERT(CHAR(10), DataScadenta, 104) AS [Data scadentă], Cumparator AS [Cumpărător], NrRegCom AS [Nr. ordine Reg. Com.], CIF_CNP AS [CIF / CNP], CONVERT(DECIMAL(10,2),ValoareFaraTVA*EchivalentaLEI) AS [Valoare fără TVA], CONVERT(DECIMAL(10,2),ValoareTVA*EchivalentaLEI) AS [Valoare TVA], CONVERT(DECIMAL(10,2),Total*EchivalentaLEI) AS [Total] FROM Proforme WHERE Cumparator=@Cumparator AND Data BETWEEN @DeLa AND @PanaLa"
            DataGridView1.Columns.Clear()

            ' Data adapter details
            Dim da As New SqlDataAdapter(sSQL, connection)
            da.SelectCommand.Parameters.AddWithValue("@Cumparator", ToolStripComboBox1.Text)
            ' Only the sub-second ticks are dropped; the start keeps its time of day, which is
            ' midnight after Shown.
            da.SelectCommand.Parameters.AddWithValue("@DeLa", dtpDeLa.Value.AddTicks(-(dtpDeLa.Value.Ticks Mod TimeSpan.TicksPerSecond)))
            ' The end takes the picked day up to 23:59:59, so BETWEEN, which includes both ends,
            ' covers that whole day: 31.03 becomes 31.03 23:59:59.
            da.SelectCommand.Parameters.AddWithValue("@PanaLa", dtpPanaLa.Value.Date.Add(New TimeSpan(23, 59, 59)))
            Dim cmdBuilder As SqlCommandBuilder = New SqlCommandBuilder(da)

            ' Populate a new data table.
            Dim dt As New DataTable
            ' The invariant locale keeps the table's sorting and formatting independent of the
            ' machine's regional settings.
            dt.Locale = CultureInfo.InvariantCulture
            da.Fill(dt)

            ' Bind to the DataGridView control.
            DataGridView1.DataSource = dt

            ' The title repeats the pickers' dd.MM.yyyy text, and the exports reuse it.
            Me.Text = "Raport facturi proforme emise / cumpărător (" & dtpDeLa.Text & " - " & dtpPanaLa.Text & ")"

            ' Calculeaza totalul pagina curenta
            Dim dblValoareTotalaFaraTVA, dblValoareTotalaTVA, dblValoareTotalaTotal As Double
            Dim nRow As Integer
            ' A NULL amount reaches CDbl as DBNull, which throws and ends up in the Catch below,
            ' leaving the status labels unchanged. For example, rows with a total of 100.00 and
            ' 19.00 give a total of 119.00.
            For nRow = 0 To DataGridView1.Rows.Count - 1
                dblValoareTotalaFaraTVA = dblValoareTotalaFaraTVA + Math.Round(CDbl(DataGridView1.Rows(nRow).Cells(6).Value), 2)
                dblValoareTotalaTVA = dblValoareTotalaTVA + Math.Round(CDbl(DataGridView1.Rows(nRow).Cells(7).Value), 2)
                dblValoareTotalaTotal = dblValoareTotalaTotal + Math.Round(CDbl(DataGridView1.Rows(nRow).Cells(8).Value), 2)
            Next

            ToolStripStatusLabel6.Text = dblValoareTotalaFaraTVA.ToString(sZecimale) & " LEI"
            ToolStripStatusLabel5.Text = dblValoareTotalaTVA.ToString(sZecimale) & " LEI"
            ToolStripStatusLabel2.Text = dblValoareTotalaTotal.ToString(sZecimale) & " LEI"
            Me.Cursor = Cursors.Arrow
        Catch ex As Exception
            Me.Cursor = Cursors.Arrow
            MsgBox("Eroare: " & vbCrLf & "Sursă: " & ex.Source & vbCrLf & "Mesaj: " & ex.Message, MsgBoxStyle.Exclamation, "Eroare la conexiune!")
        Finally
            ' Finally closes the connection whether the query succeeded or failed.
            connection.Close()
            connection.Dispose()
        End Try
    End Sub

    Private Sub dtpDeLa_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtpDeLa.ValueChanged
        ' Every date change queries the database again, including each step while the user scrolls
        ' through dates.
        GenereazaRaport()
    End Sub

    Private Sub dtpPanaLa_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtpPanaLa.ValueChanged
        GenereazaRaport()
    End Sub

    Private Sub PopuleazaComboBoxCuTotiCumparatorii(ByVal cbComboBox As ToolStripComboBox)
        Dim sConString As String = My.Settings.pelvoDorConnectionString
        Dim cmd As New SqlCommand
        Me.Cursor = Cursors.WaitCursor

        Dim connection As New SqlConnection(sConString)
        Try
            connection.Open()

            cmd = connection.CreateCommand
            ' Buyer names come from Facturi and Proforme, so names found in either can be
            ' picked. UNION without ORDER BY gives no fixed order.
            cmd.CommandText = "SELECT Cumparator FROM Facturi WHERE Status<>1 UNION SELECT Cumparator FROM Proforme"

            ' UNION removes duplicate names, so each buyer appears once. Invoices with Status
            ' equal to 1 or NULL are left out, while every proforma counts.
            Dim dr As SqlDataReader = cmd.ExecuteReader

            ' The list is emptied only after the reader has opened, so a failed query leaves the
            ' old entries in place.
            cbComboBox.Items.Clear()
            While dr.Read
                cbComboBox.Items.Add(dr(0).ToString)
            End While
            dr.Close()
            Me.Cursor = Cursors.Arrow

        Catch ex As Exception
            Me.Cursor = Cursors.Arrow
            MsgBox("Eroare (PopuleazaComboBoxCuTotiCumparatorii): " & vbCrLf & "Sursă: " & ex.Source & vbCrLf & "Mesaj: " & ex.Message, MsgBoxStyle.Exclamation, "pelvoDor PRO")
        Finally
            connection.Close()
            connection.Dispose()
            cmd.Dispose()
        End Try
    End Sub

    Private Sub ToolStripComboBox1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripComboBox1.SelectedIndexChanged
        ' This also fires when Load selects the first entry.
        GenereazaRaport()
    End Sub

    Private Sub ToolStripButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton3.Click
        ' The form opens modally, so this report waits until that dialog is closed.
        frmRaportFacturiProformeEmisePerCumparatorTip.ShowDialog()
    End Sub
End Class
