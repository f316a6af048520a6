''' <summary>
''' Shows the invoices issued to one buyer within a date range, with the summed value, paid amount
''' and remaining amount in the status bar. On load, two date pickers are added to the toolbar and
''' the combo box is filled with the distinct buyers. Picking a buyer or changing either date reruns
''' GenereazaRaport, which queries the database, binds the grid, retitles the form and totals the
''' money columns. Shown then sets the range to the current month, which reruns the report. The
''' export button writes the grid, titled by the form caption, to HTML, TXT or XML.
''' </summary>
Public Class frmSituatieFacturiEmisePerCumparator

    Private WithEvents dtpDeLa As New DateTimePicker
    Private WithEvents dtpPanaLa As New DateTimePicker

    Private Sub frmSituatieFacturiEmisePerCumparator_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim label1 As New ToolStripLabel()
        label1.Text = "De la:"
        ToolStrip1.Items.Add(label1)
        ' ToolStripControlHost lets an ordinary DateTimePicker sit in the toolbar beside the
        ' labels; items appear in the order they are added.
        ToolStrip1.Items.Add(New ToolStripControlHost(dtpDeLa))

        ' The custom format matches style 104 used by the query, so the picker text and the grid
        ' dates read alike.
        dtpDeLa.Format = DateTimePickerFormat.Custom
        dtpDeLa.CustomFormat = "dd.MM.yyyy"
        dtpDeLa.Width = 120

        Dim label2 As New ToolStripLabel()
        label2.Text = "Până la:"
        ToolStrip1.Items.Add(label2)
        ToolStrip1.Items.Add(New ToolStripControlHost(dtpPanaLa))

        dtpPanaLa.Format = DateTimePickerFormat.Custom
        dtpPanaLa.CustomFormat = "dd.MM.yyyy"
        dtpPanaLa.Width = 120
        ' Mono a asezat bara cand pickerul avea inca latimea implicita (200) si nu o reaseaza singur; altfel pickerul
        ' trece in overflow si e desenat peste primele butoane
        ToolStrip1.PerformLayout()

        ' Filling the combo box and then selecting index 0 fires SelectedIndexChanged, so a first
        ' report runs here, before Shown has set the month range.
        PopuleazaComboBoxCuTotiCumparatorii(ToolStripComboBox1)
        ' With no buyers, nothing is selected and no report is generated at load.
        If ToolStripComboBox1.Items.Count <> 0 Then
            ToolStripComboBox1.SelectedIndex = 0
        End If
    End Sub

    Private Sub frmSituatieFacturiEmisePerCumparator_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Me.Dispose()
    End Sub

    Private Sub frmSituatieFacturiEmisePerCumparator_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        ' Each assignment fires ValueChanged and reruns the report, but only if the value actually
        ' changes.
        dtpDeLa.value = DateSerial(Year(Now), Month(Now), 1)
        ' Day 0 of the next month rolls back to the last day of this month: in month 4,
        ' DateSerial(year, 5, 0) gives April 30. In month 12, month 13 rolls over into the next
        ' year first.
        dtpPanaLa.value = DateSerial(Year(Now), (Month(Now) + 1), 0)
    End Sub

    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        SaveFileDialog1.FileName = "document"
        SaveFileDialog1.Title = "Exportă"
        SaveFileDialog1.InitialDirectory = Application.StartupPath
        SaveFileDialog1.Filter = "HTML - Fisier Hyper Text Markup Language|*.html|" & _
                                 "TXT - Fisier text|*.txt|" & _
                                 "XML - Foaie de calcul XML|*.xml"
        SaveFileDialog1.FilterIndex = 1
        ' RestoreDirectory puts the process's current directory back after the dialog closes.
        SaveFileDialog1.RestoreDirectory = True

        If SaveFileDialog1.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            ' Any exception thrown by an export routine ends in the same error message as an
            ' unknown extension.
            Try
                ' Only these three endings export. Any other file name writes nothing and shows the
                ' error message.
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

    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        ' nRapNum is assigned before ShowDialog, which blocks until frmEMail closes.
        nRapNum = 43
        frmEMail.ShowDialog()
    End Sub

    Private Sub GenereazaRaport()
        Me.Cursor = Cursors.WaitCursor
        ' Unbinding first leaves the grid empty if the query below fails.
        DataGridView1.DataSource = Nothing

        Dim connectionString As String
        Dim connection As SqlClient.SqlConnection
        Dim strSQL As String
        Dim myDA As SqlClient.SqlDataAdapter
        Dim myCB As SqlClient.SqlCommandBuilder
        Dim myTable As DataTable
        Dim i As Integer
        ' These totals are locals, so each run starts them from zero.
        Dim dValoare As Double, dAchitat As Double, dRest As Double

        connectionString = My.Settings.pelvoDorConnectionString
        connection = New SqlClient.SqlConnection(connectionString)

        Try
            connection.Open()
            ' Dates come back as dd.mm.yyyy text (style 104), so the grid shows strings. The buyer
            ' must match the combo text exactly.
            strSQL = "SELECT Serie AS [Serie factură], " & _
                        "Numar AS [Număr factură], " & _
                        "CONVERT(CHAR(10), Data, 104) AS [Dată factură], " & _
                        "CONVERT(CHAR(10), DataScadenta, 104) AS [Dată scadentă], " & _
                        "Cumparator AS [Cumpărător], " & _
                        "NrRegCom AS [Nr. ordine Reg. Com.], " & _
                        "CIF_CNP AS [CIF / CNP], " & _
                        "Valoare AS [Valoare factură], " & _
                        "Achitat, " & _
                        "Rest AS [Rest de încasat] " & _
                    "FROM SituatieFacturi " & _
                    "WHERE Cumparator=@Cumparator AND " & _
                        "Data BETWEEN @DeLa AND @PanaLa"

            ' Clearing the columns lets the new binding generate them again from the result's
            ' column names.
            DataGridView1.Columns.Clear()

            myDA = New SqlClient.SqlDataAdapter(strSQL, connection)
            myDA.SelectCommand.Parameters.AddWithValue("@Cumparator", ToolStripComboBox1.Text)
            myDA.SelectCommand.Parameters.AddWithValue("@DeLa", dtpDeLa.Value)
            ' The end date is pushed to 23:59:59 so that BETWEEN still includes invoices timed
            ' during the last day. If only the date were passed, a row at 14:00 on that day would
            ' be left out.
            myDA.SelectCommand.Parameters.AddWithValue("@PanaLa", dtpPanaLa.Value.Date.Add(New TimeSpan(23, 59, 59)))
            myCB = New SqlClient.SqlCommandBuilder(myDA)

            myTable = New DataTable()
            ' The invariant locale keeps the table's sorting and formatting independent of the
            ' machine's culture.
            myTable.Locale = System.Globalization.CultureInfo.InvariantCulture
            myDA.Fill(myTable)

            DataGridView1.DataSource = myTable
            ' The title carries the date range because the HTML and TXT exports use Me.Text as
            ' their heading.
            ' Under Mono a picker left in the toolbar's overflow has no handle and so no Text; its
            ' date is formatted from its Value.
            Me.Text = "Situație facturi emise / cumpărător (" & dtpDeLa.Text & " - " & dtpPanaLa.Value.ToString(dtpPanaLa.CustomFormat) & ")"

            ' Cells 7, 8 and 9 are the Valoare, Achitat and Rest columns, by their position in the
            ' SELECT list. Reordering the query changes what is summed.
            For i = 0 To DataGridView1.Rows.Count - 1
                ' Each cell is rounded to two decimals before it is added: 1.234 and 2.236
                ' contribute 1.23 and 2.24, giving 3.47. A NULL cell makes CDbl throw, which goes
                ' to the Catch with the totals not updated.
                dValoare = dValoare + Math.Round(CDbl(DataGridView1.Rows.Item(i).Cells(7).Value), 2)
                dAchitat = dAchitat + Math.Round(CDbl(DataGridView1.Rows.Item(i).Cells(8).Value), 2)
                dRest = dRest + Math.Round(CDbl(DataGridView1.Rows.Item(i).Cells(9).Value), 2)
            Next

            ' The format string sZecimale decides the decimals shown.
            ToolStripStatusLabel6.Text = dValoare.ToString(sZecimale) & " LEI"
            ToolStripStatusLabel5.Text = dAchitat.ToString(sZecimale) & " LEI"
            ToolStripStatusLabel2.Text = dRest.ToString(sZecimale) & " LEI"

            Me.Cursor = Cursors.Arrow
        Catch ex As Exception
            Me.Cursor = Cursors.Arrow
            MsgBox("Eroare: " & Chr(13) & Chr(10) & _
                    "Sursă: " & ex.Source & Chr(13) & Chr(10) & _
                    "Mesaj: " & ex.Message, MsgBoxStyle.Exclamation, "Eroare la conexiune!")
        Finally
            ' Finally closes the connection on both success and error.
            connection.Close()  ' se inchide conexiunea
            connection.Dispose()  ' se elibereaza resursele
        End Try
    End Sub

    Private Sub dtpDeLa_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtpDeLa.ValueChanged
        GenereazaRaport()
    End Sub

    Private Sub dtpPanaLa_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtpPanaLa.ValueChanged
        GenereazaRaport()
    End Sub

    ''' <summary>
    ''' Rebuilds the buyer list from the distinct Cumparator values, in the order the server returns
    ''' them, since the query has no ORDER BY.
    ''' </summary>
    Private Sub PopuleazaComboBoxCuTotiCumparatorii(ByVal cbComboBox As ToolStripComboBox)
        Dim ConnectionString As String, iCumparatorID As Integer
        Dim cn As SqlClient.SqlConnection
        Dim cmd As New SqlClient.SqlCommand

        Me.Cursor = Cursors.WaitCursor

        ConnectionString = My.Settings.pelvoDorConnectionString
        cn = New SqlClient.SqlConnection(ConnectionString)

        Try
            cn.Open()

            cmd = cn.CreateCommand
            cmd.CommandText = "SELECT DISTINCT Cumparator FROM SituatieFacturi"

            Dim reader As SqlClient.SqlDataReader
            reader = cmd.ExecuteReader()

            ' Clearing first keeps repeated calls from duplicating entries.
            cbComboBox.Items.Clear()
            Do While reader.Read
                cbComboBox.Items.Add(reader.Item(0).ToString)
            Loop

            ' The reader is closed before Finally closes the connection. On an exception this line
            ' is skipped, and the connection's Close ends the read.
            reader.Close()

            Me.Cursor = Cursors.Arrow
        Catch ex As Exception
            Me.Cursor = Cursors.Arrow
            MsgBox("Eroare (PopuleazaComboBoxCuTotiCumparatorii): " & Chr(13) & Chr(10) & _
                    "Sursă: " & ex.Source & Chr(13) & Chr(10) & _
                    "Mesaj: " & ex.Message, MsgBoxStyle.Exclamation, "pelvoDor PRO")
        Finally
            cn.Close()  ' se inchide conexiunea
            cn.Dispose()  ' se elibereaza resursele
            cmd.Dispose()
        End Try
    End Sub

    Private Sub ToolStripComboBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripComboBox1.SelectedIndexChanged
        ' Selecting a buyer reruns the report for the current date range.
        GenereazaRaport()
    End Sub

    Private Sub ToolStripButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton3.Click
        ' Opens the related form modally; this form waits until it closes.
        frmSituatieFacturiEmisePerCumparatorTip.ShowDialog()
    End Sub

End Class
