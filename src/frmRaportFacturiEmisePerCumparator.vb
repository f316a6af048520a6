' Builds a report of one buyer's invoices (excluding Status 1) over a date range, shows it in a
' grid with summed amounts in the status bar, and exports or emails it. Load puts two date pickers
' on the toolbar and fills the buyer list, and picking the first buyer produces the first report.
' Shown then sets the range to the current month. Every picker or buyer change reruns
' GenereazaRaport, which replaces the grid contents and the three totals on each run.
Imports System.Data.SqlClient

Public Class frmRaportFacturiEmisePerCumparator

    ''' <summary>
    ''' Created in code rather than in the designer; WithEvents lets the ValueChanged handlers below
    ''' attach, and Load hosts them in ToolStrip1.
    ''' </summary>
    Private WithEvents dtpDeLa As New System.Windows.Forms.DateTimePicker
    Private WithEvents dtpPanaLa As New System.Windows.Forms.DateTimePicker

    Private Sub frmRaportFacturiEmisePerCumparator_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim lblTmp1 As New ToolStripLabel
        lblTmp1.Text = "De la:"
        ToolStrip1.Items.Add(lblTmp1)
        ' ToolStripControlHost wraps the ordinary picker control so it can sit among the toolbar
        ' items.
        ToolStrip1.Items.Add(New ToolStripControlHost(dtpDeLa))
        dtpDeLa.Format = DateTimePickerFormat.Custom
        dtpDeLa.CustomFormat = "dd.MM.yyyy"
        dtpDeLa.Width = 120
        Dim lblTmp2 As New ToolStripLabel
        lblTmp2.Text = "Până la:"
        ToolStrip1.Items.Add(lblTmp2)
        ToolStrip1.Items.Add(New ToolStripControlHost(dtpPanaLa))
        dtpPanaLa.Format = DateTimePickerFormat.Custom
        dtpPanaLa.CustomFormat = "dd.MM.yyyy"
        dtpPanaLa.Width = 120
        ' Mono a asezat bara cand pickerul avea inca latimea implicita (200) si nu o reaseaza singur; altfel pickerul
        ' trece in overflow si e desenat peste primele butoane
        ToolStrip1.PerformLayout()
        PopuleazaComboBoxCuTotiCumparatorii(ToolStripComboBox1)
        ' Setting SelectedIndex raises SelectedIndexChanged, so the first report runs here with
        ' the pickers' initial values; with no buyers, no report is generated at load.
        If ToolStripComboBox1.Items.Count <> 0 Then ToolStripComboBox1.SelectedIndex = 0
    End Sub

    Private Sub frmRaportFacturiEmisePerCumparator_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        MyBase.Dispose()
    End Sub

    Private Sub frmRaportFacturiEmisePerCumparator_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        ' Each assignment that changes a value raises ValueChanged, so setting the range can
        ' regenerate the report up to twice.
        dtpDeLa.Value = DateSerial(Year(Now), Month(Now), 1)
        ' Day 0 of the next month is the last day of this one: in March, DateSerial(y, 4, 0) gives
        ' 31 March, and in December month 13 rolls into the next year, so day 0 gives 31 December.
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
                ' If the chosen name ends in none of these extensions, nothing is written and the
                ' error message appears.
                If LCase(Strings.Right(SaveFileDialog1.FileName, 5)) = ".html" Then
                    ExportaHTML(SaveFileDialog1.FileName, DataGridView1, Me.Text)
                ElseIf LCase(Strings.Right(SaveFileDialog1.FileName, 4)) = ".txt" Then
                    ExportaTXT(SaveFileDialog1.FileName, DataGridView1, Me.Text)
                ElseIf LCase(Strings.Right(SaveFileDialog1.FileName, 4)) = ".xml" Then
                    ExportXML(SaveFileDialog1.FileName, DataGridView1)
                Else
                    MessageBox.Show("A apărut o eroare la exportul fişierului!", "Eroare la export", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
                End If
            Catch ex As Exception
                MessageBox.Show("A apărut o eroare la exportul fişierului!", "Eroare la export", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
            End Try
        End If
    End Sub

    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        ' nRapNum is set before ShowDialog, so it already holds 19 while frmEMail is open.
        nRapNum = 19
        frmEMail.ShowDialog()
    End Sub

    ''' <summary>
    ''' Reads the buyer from the combo text and the range from both pickers, so it can be called
    ''' from any of their change handlers without arguments.
    ''' </summary>
    Private Sub GenereazaRaport()
        Me.Cursor = Cursors.WaitCursor
        Dim i As Integer
        Dim ValoareFaraTVA As Double
        Dim ValoareTVA As Double
        Dim Total As Double
        ' Unbinding first lets Columns.Clear below drop the previous table's columns, so the grid
        ' rebuilds them from the new table.
        DataGridView1.DataSource = Nothing
        Dim connStr As String = My.Settings.pelvoDorConnectionString
        Dim conn As New SqlConnection(connStr)
        Try
            conn.Open()
            ' Dates come back as dd.mm.yyyy text (style 104), and amounts are multiplied by
            ' EchivalentaLEI and cast to two decimals. The amount columns must stay at positions
            ' 7, 8 and 9, because the totals loop reads them by index.
            Dim sql As String = "SELECT Serie, Numar AS [Număr], CONVERT(CHAR(10), Data, 104) AS [Data], CONVERT(CHAR(10), DataScadenta, 104) AS [Data scadentă], Cumparator AS [Cumpărător], NrRegCom AS [Nr. ordine Reg. Com.], CIF_CNP AS [CIF / CNP], CONVERT(DECIMAL(10,2),ValoareFaraTVA*EchivalentaLEI) AS [Valoare fără TVA], CONVERT(DECIMAL(10,2),ValoareTVA*EchivalentaLEI) AS [Valoare TVA], CONVERT(DECIMAL(10,2),Total*EchivalentaLEI) AS [Total] FROM Facturi WHERE Status<>1 AND Cumparator=@Cumparator AND Data BETWEEN @DeLa AND @PanaLa"
            DataGridView1.Columns.Clear()
            Dim adapter As New SqlDataAdapter(sql, conn)
            ' The buyer is matched by exact text, as a parameter, so names with quotes need no
            ' escaping.
            adapter.SelectCommand.Parameters.AddWithValue("@Cumparator", ToolStripComboBox1.Text)
            adapter.SelectCommand.Parameters.AddWithValue("@DeLa", dtpDeLa.Value)
            ' BETWEEN is inclusive, and Data may carry a time of day, so the upper bound is moved
            ' to 23:59:59 of the chosen day to take in that day's invoices.
            adapter.SelectCommand.Parameters.AddWithValue("@PanaLa", dtpPanaLa.Value.Date.AddHours(23).AddMinutes(59).AddSeconds(59))
            Dim sqlCmdBuilder As SqlCommandBuilder = New SqlCommandBuilder(adapter)
            Dim table As New DataTable
            table.Locale = System.Globalization.CultureInfo.InvariantCulture
            adapter.Fill(table)
            DataGridView1.DataSource = table
            Me.Text = "Raport facturi emise / cumpărător (" & dtpDeLa.Text & " - " & dtpPanaLa.Text & ")"
            ' The sums start at zero on every call because they are local. Each cell is rounded to
            ' two decimals before it is added; for example, 10.00 + 5.50 gives 15.50. A cell
            ' holding Nothing converts to 0.
            For i = 0 To DataGridView1.Rows.Count - 1
                ValoareFaraTVA = ValoareFaraTVA + Math.Round(CDbl(DataGridView1.Rows(i).Cells(7).Value), 2)
                ValoareTVA = ValoareTVA + Math.Round(CDbl(DataGridView1.Rows(i).Cells(8).Value), 2)
                Total = Total + Math.Round(CDbl(DataGridView1.Rows(i).Cells(9).Value), 2)
            Next
            ' Each total is formatted with the sZecimale format string and labelled in LEI.
            ToolStripStatusLabel6.Text = ValoareFaraTVA.ToString(sZecimale) & " LEI"
            ToolStripStatusLabel5.Text = ValoareTVA.ToString(sZecimale) & " LEI"
            ToolStripStatusLabel2.Text = Total.ToString(sZecimale) & " LEI"
            Me.Cursor = Cursors.Arrow
        Catch ex As Exception
            ' The cursor is restored on both the success and the error path, so a failed query
            ' doesn't leave the wait cursor showing.
            Me.Cursor = Cursors.Arrow
            MsgBox("Eroare: " & vbCrLf & "Sursă: " & ex.Source & vbCrLf & "Mesaj: " & ex.Message, MsgBoxStyle.Exclamation, "Eroare la conexiune!")
        Finally
            ' Runs whether or not the query succeeded.
            conn.Close()
            conn.Dispose()
        End Try

    End Sub

    Private Sub dtpDeLa_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtpDeLa.ValueChanged
        GenereazaRaport()
    End Sub

    Private Sub dtpPanaLa_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtpPanaLa.ValueChanged
        GenereazaRaport()
    End Sub

    ''' <summary>
    ''' Fills the given combo with each distinct buyer name from invoices excluding Status 1, one
    ''' entry per name.
    ''' </summary>
    Private Sub PopuleazaComboBoxCuTotiCumparatorii(ByVal cbComboBox As ToolStripComboBox)
        Dim connStr As String = My.Settings.pelvoDorConnectionString
        Dim dcCmd As New SqlClient.SqlCommand
        Dim dcReader As SqlClient.SqlDataReader
        Me.Cursor = Cursors.WaitCursor
        Dim dcConn As New SqlClient.SqlConnection(connStr)
        Try
            dcConn.Open()
            dcCmd = dcConn.CreateCommand
            dcCmd.CommandText = "SELECT DISTINCT Cumparator FROM Facturi WHERE Status<>1"
            dcReader = dcCmd.ExecuteReader
            ' The list is cleared only after the query has run, so repeated calls never duplicate
            ' entries, while a failure before this line leaves the old list in place.
            cbComboBox.Items.Clear()
            Do While dcReader.Read
                cbComboBox.Items.Add(dcReader.Item(0).ToString)
            Loop
            dcReader.Close()
            Me.Cursor = Cursors.Arrow
        Catch ex As Exception
            Me.Cursor = Cursors.Arrow
            MsgBox("Eroare (PopuleazaComboBoxCuTotiCumparatorii): " & vbCrLf & "Sursă: " & ex.Source & vbCrLf & "Mesaj: " & ex.Message, MsgBoxStyle.Exclamation, "pelvoDor PRO")
        Finally
            dcConn.Close()
            dcConn.Dispose()
            dcCmd.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' Any change of buyer rebuilds the grid and the totals for the current date range.
    ''' </summary>
    Private Sub ToolStripComboBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripComboBox1.SelectedIndexChanged
        GenereazaRaport()
    End Sub

    Private Sub ToolStripButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton3.Click
        ' Opens the related report form modally; this form waits until it is closed.
        frmRaportFacturiEmisePerCumparatorTip.ShowDialog()
    End Sub
End Class
