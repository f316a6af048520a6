' Lists the invoices issued to one buyer with one payment status within a date range, and sums
' their amounts in the status bar. Load hosts two date pickers in the toolbar and fills the buyer
' list; Shown then sets the range to the current month. Every change of buyer, status or either
' date reruns GenereazaRaport, which opens its own connection, fills a new DataTable from
' SituatieFacturi, binds it to the grid and rewrites the title and totals. The toolbar buttons
' export the grid, open the e-mail form or open a related dialog.
Imports System.Data.SqlClient

Public Class frmSituatieFacturiEmiseCumparatorStatus
    ''' <summary>
    ''' Created in code rather than in the designer; WithEvents lets the ValueChanged handlers below
    ''' bind to them before Load adds them to the toolbar.
    ''' </summary>
    Private WithEvents dtpDeLa As New System.Windows.Forms.DateTimePicker
    Private WithEvents dtpPanaLa As New System.Windows.Forms.DateTimePicker

    Private Sub frmSituatieFacturiEmiseCumparatorStatus_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        'Adaug controalele suplimentare în bara de instrumente
        Dim lbldpDeLa As New ToolStripLabel
        lbldpDeLa.Text = "De la:"
        ToolStrip1.Items.Add(lbldpDeLa)
        ToolStrip1.Items.Add(New ToolStripControlHost(dtpDeLa))
        dtpDeLa.Format = DateTimePickerFormat.Custom
        dtpDeLa.CustomFormat = "dd.MM.yyyy"
        dtpDeLa.Width = 90

        Dim lbldpPanaLa As New ToolStripLabel
        lbldpPanaLa.Text = "Până la:"
        ToolStrip1.Items.Add(lbldpPanaLa)
        ToolStrip1.Items.Add(New ToolStripControlHost(dtpPanaLa))
        dtpPanaLa.Format = DateTimePickerFormat.Custom
        dtpPanaLa.CustomFormat = "dd.MM.yyyy"
        dtpPanaLa.Width = 90
        ' Mono a asezat bara cand pickerul avea inca latimea implicita (200) si nu o reaseaza singur; altfel pickerul
        ' trece in overflow si e desenat peste primele butoane
        ToolStrip1.PerformLayout()

        'Populez combobox-ul cu nume de cumparatori
        PopuleazaComboBoxCuTotiCumparatorii(ToolStripComboBox1)
        ' Selecting an index raises SelectedIndexChanged, so a report runs here already, with
        ' whatever status text the second box holds and with the pickers not yet set by Shown.
        If ToolStripComboBox1.Items.Count <> 0 Then ToolStripComboBox1.SelectedIndex = 0

        'Setez optiunea de status a facturilor
        If ToolStripComboBox2.Items.Count <> 0 Then ToolStripComboBox2.SelectedIndex = 0
    End Sub

    Private Sub frmSituatieFacturiEmiseCumparatorStatus_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Disposing on close releases the form together with the pickers hosted in its toolbar.
        Me.Dispose()
    End Sub

    Private Sub frmSituatieFacturiEmiseCumparatorStatus_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        ' DateSerial returns midnight, which differs from the picker's default Now, so this
        ' assignment raises ValueChanged and regenerates the report.
        dtpDeLa.Value = DateSerial(Year(Now), Month(Now), 1)
        ' Day 0 of the next month is the last day of this one: in March, DateSerial(y, 4, 0) gives
        ' 31 March; in December, month 13 rolls into January of the next year, and day 0 gives 31
        ' December.
        dtpPanaLa.Value = DateSerial(Year(Now), Month(Now) + 1, 0)
    End Sub

    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        SaveFileDialog1.FileName = "document"
        SaveFileDialog1.Title = "Exportă"
        SaveFileDialog1.InitialDirectory = Application.StartupPath
        SaveFileDialog1.Filter = "HTML - Fisier Hyper Text Markup Language|*.html|TXT - Fisier text|*.txt|XML - Foaie de calcul XML|*.xml"
        SaveFileDialog1.FilterIndex = 1
        SaveFileDialog1.RestoreDirectory = True

        If SaveFileDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
            Try
                ' Only these three suffixes produce an export. Any other file name writes nothing
                ' and shows the error message.
                If LCase(Microsoft.VisualBasic.Right(SaveFileDialog1.FileName, 5)) = ".html" Then
                    ' The form's title, which GenereazaRaport rewrites to include the date range,
                    ' is passed along with the grid.
                    ExportaHTML(SaveFileDialog1.FileName, Me.DataGridView1, Text)
                ElseIf LCase(Microsoft.VisualBasic.Right(SaveFileDialog1.FileName, 4)) = ".txt" Then
                    ExportaTXT(SaveFileDialog1.FileName, Me.DataGridView1, Text)
                ElseIf LCase(Microsoft.VisualBasic.Right(SaveFileDialog1.FileName, 4)) = ".xml" Then
                    ExportXML(SaveFileDialog1.FileName, Me.DataGridView1)
                Else
                    Windows.Forms.MessageBox.Show( _
                        "A apărut o eroare la exportul fişierului!", _
                        "Eroare la export", _
                        Windows.Forms.MessageBoxButtons.OK, _
                        Windows.Forms.MessageBoxIcon.Error, _
                        Windows.Forms.MessageBoxDefaultButton.Button1)
                End If
            Catch ex As Exception
                ' Any exception from the three export routines ends here with the same message as
                ' an unknown suffix.
                Windows.Forms.MessageBox.Show( _
                    "A apărut o eroare la exportul fişierului!", _
                    "Eroare la export", _
                    Windows.Forms.MessageBoxButtons.OK, _
                    Windows.Forms.MessageBoxIcon.Error, _
                    Windows.Forms.MessageBoxDefaultButton.Button1)
            End Try
        End If
    End Sub

    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        ' nRapNum is a shared value that must be assigned before the e-mail dialog opens.
        nRapNum = 44
        frmEMail.ShowDialog()
    End Sub

    Private Sub GenereazaRaport()
        Dim cn As SqlConnection
        Dim strConnString As String
        Dim strSql As String
        Dim valoare_incasata As Integer = 0
        Dim da As SqlDataAdapter
        Dim cb As SqlCommandBuilder
        Dim dt As DataTable
        Dim i As Integer
        Dim tot_val As Double
        Dim tot_val_incas As Double
        Dim tot_rest As Double

        ' The grid is unbound before the query, so when the query fails no rows from the previous
        ' filter remain shown.
        Me.Cursor = Cursors.WaitCursor
        DataGridView1.DataSource = Nothing
        strConnString = My.Settings.pelvoDorConnectionString
        cn = New SqlConnection(strConnString)

        Try
            'Deschid conexiunea
            cn.Open()

            'Definesc valori în functie de starea facturilor
            Select Case ToolStripComboBox2.Text
                Case "Încasate"
                    ' The status text must match one of these three strings exactly; any other
                    ' text leaves valoare_incasata at 0. Only one of these integers is joined into
                    ' the SQL, while the buyer and the dates go in as parameters.
                    valoare_incasata = 2
                Case "Parțial încasate"
                    valoare_incasata = 1
                Case "Neîncasate"
                    valoare_incasata = 0
            End Select

            'Construiesc ordinul SQL
            strSql = "SELECT Serie AS [Serie factură], Numar AS [Număr factură], CONVERT(CHAR(10), Data, 104) AS [Dată factură], " & _
                "CONVERT(CHAR(10), DataScadenta, 104) AS [Dată scadentă], Cumparator AS [Cumpărător], NrRegCom AS [Nr. ordine Reg. Com.], " & _
                "CIF_CNP AS [CIF / CNP], Valoare AS [Valoare factură], Achitat, Rest AS [Rest de încasat] " & _
                "FROM SituatieFacturi " & _
                "WHERE Status=" & valoare_incasata.ToString & " AND " & _
                "Cumparator=@Cumparator AND " & _
                "Data BETWEEN @DeLa AND @PanaLa"

            'Construiesc obiectele ce compun grid-ul
            DataGridView1.Columns.Clear()
            da = New SqlDataAdapter(strSql, cn)
            da.SelectCommand.Parameters.AddWithValue("@Cumparator", ToolStripComboBox1.Text)
            ' Drops the sub-second ticks and keeps the time of day; after Shown this is midnight
            ' of the first day, e.g. 01.03 00:00:00.
            da.SelectCommand.Parameters.AddWithValue("@DeLa", dtpDeLa.Value.AddTicks(-(dtpDeLa.Value.Ticks Mod TimeSpan.TicksPerSecond)))
            ' The end date is widened to its last second, so invoices dated on that day are
            ' included: 31.03 becomes 31.03 23:59:59.
            da.SelectCommand.Parameters.AddWithValue("@PanaLa", dtpPanaLa.Value.Date.Add(New TimeSpan(23, 59, 59)))
            cb = New SqlCommandBuilder(da)
            dt = New DataTable()
            ' Invariant culture makes the table's string comparisons and sorting independent of
            ' the user's regional settings.
            dt.Locale = System.Globalization.CultureInfo.InvariantCulture
            da.Fill(dt)
            DataGridView1.DataSource = dt

            'Modific titlul formularului
            ' Under Mono a picker left in the toolbar's overflow has no handle and so no Text; its
            ' date is formatted from its Value.
            Me.Text = "Situație facturi emise / cumpărător / status (" & dtpDeLa.Text & " - " & dtpPanaLa.Value.ToString(dtpPanaLa.CustomFormat) & ")"

            'Calculez totalurile pentru fiecare coloana
            For i = 0 To Me.DataGridView1.Rows.Count - 1
                ' Indexes 7, 8 and 9 follow the SELECT list order: invoice value, Achitat and
                ' remaining amount. Each cell is rounded to two decimals before it is added, so
                ' the totals match the rounded figures rather than the raw sum.
                tot_val = tot_val + Math.Round(CDbl(Me.DataGridView1.Rows(i).Cells(7).Value), 2)
                tot_val_incas = tot_val_incas + Math.Round(CDbl(Me.DataGridView1.Rows(i).Cells(8).Value), 2)
                tot_rest = tot_rest + Math.Round(CDbl(Me.DataGridView1.Rows(i).Cells(9).Value), 2)
            Next

            'Adaug totalurile în bara de status
            Me.ToolStripStatusLabel6.Text = tot_val.ToString(sZecimale) & " LEI"
            ' Labels 6, 5 and 2 receive the invoiced, collected and remaining totals, formatted
            ' with sZecimale.
            Me.ToolStripStatusLabel5.Text = tot_val_incas.ToString(sZecimale) & " LEI"
            Me.ToolStripStatusLabel2.Text = tot_rest.ToString(sZecimale) & " LEI"

            'Cursorul formularului revine la normal
            Me.Cursor = Cursors.Arrow
        Catch er As Exception
            ' The cursor is restored on the error path as well, since the success path's reset is
            ' skipped.
            Me.Cursor = Cursors.Arrow
            MsgBox("Eroare: " & vbCrLf & _
                     "Sursă: " & er.Source & vbCrLf & _
                     "Mesaj: " & er.Message, _
                        MsgBoxStyle.Exclamation, "Eroare la conexiune!")
        Finally
            ' Runs after success and after failure; cn is created before the Try, so it is always
            ' set here.
            cn.Close()
            cn.Dispose()
        End Try
    End Sub

    Private Sub dtpDeLa_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtpDeLa.ValueChanged
        GenereazaRaport()
    End Sub

    Private Sub dtpPanaLa_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtpPanaLa.ValueChanged
        GenereazaRaport()
    End Sub

    Private Sub PopuleazaComboBoxCuTotiCumparatorii(ByVal cbComboBox As ToolStripComboBox)
        Dim strConnString As String = My.Settings.pelvoDorConnectionString
        Dim cnDataBase As SqlConnection
        Dim drDataReader As SqlDataReader
        Dim cmd As New SqlCommand

        Me.Cursor = Cursors.WaitCursor

        cnDataBase = New SqlConnection(strConnString)

        Try
            cnDataBase.Open()
            cmd = cnDataBase.CreateCommand()
            ' Buyer names come from Facturi, not from the SituatieFacturi view that the report
            ' queries, and DISTINCT lists each name once.
            cmd.CommandText = "SELECT DISTINCT Cumparator FROM Facturi"
            drDataReader = cmd.ExecuteReader()
            ' The list is cleared only after the reader opens, so a failed query leaves the
            ' previous items in place.
            cbComboBox.Items.Clear()

            Do While drDataReader.Read
                cbComboBox.Items.Add(drDataReader(0).ToString)
            Loop

            drDataReader.Close()
            Me.Cursor = Cursors.Arrow
        Catch er As Exception
            Me.Cursor = Cursors.Arrow
            MsgBox("Eroare (PopuleazaComboBoxCuTotiCumparatorii): " & vbCrLf & _
                     "Sursă: " & er.Source & vbCrLf & _
                     "Mesaj: " & er.Message, _
                        MsgBoxStyle.Exclamation, _
                        "pelvoDor PRO")
        Finally
            cnDataBase.Close()
            cnDataBase.Dispose()
            ' The command is disposed in Finally alongside the connection, on both the success and
            ' failure paths.
            cmd.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' Fires both on user choice and when Load sets the first index, so the report is regenerated
    ''' in either case.
    ''' </summary>
    Private Sub ToolStripComboBox1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripComboBox1.SelectedIndexChanged
        GenereazaRaport()
    End Sub

    Private Sub ToolStripComboBox2_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripComboBox2.SelectedIndexChanged
        GenereazaRaport()
    End Sub

    Private Sub ToolStripButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton3.Click
        ' Opens the related dialog modally, so this form waits until it closes.
        frmSituatieFacturiEmiseCumparatorStatusTip.ShowDialog()
    End Sub
End Class
