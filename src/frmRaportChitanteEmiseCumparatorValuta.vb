''' <summary>
''' Lists the receipts from table Chitante whose Status is not 1, for one buyer and one currency
''' within a date range, and sums their totals. Load puts two code-created date pickers on the
''' toolbar and fills the buyer and currency combo boxes from distinct table values. Shown then sets
''' the range to the current month. Each change of either picker or either combo selection calls
''' GenereazaRaport, which queries the table again, rebinds the grid and rewrites the status-bar
''' total. The toolbar buttons export the grid, open the e-mail dialog with report number 28, or
''' open the print-type dialog.
''' </summary>
Public Class frmRaportChitanteEmiseCumparatorValuta
    ''' <summary>
    ''' The pickers are built in code rather than by the designer, and WithEvents lets the
    ''' ValueChanged handlers below attach to them.
    ''' </summary>
    Private WithEvents dtpDeLa As New DateTimePicker
    Private WithEvents dtpPanaLa As New DateTimePicker

    Private Sub frmRaportChitanteEmiseCumparatorValuta_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'Populează ToolStrip cu controale necesare
        '1. Etichetă
        Dim Eticheta1DeLa As New ToolStripLabel
        Eticheta1DeLa.Text = "De la:"
        ToolStrip1.Items.Add(Eticheta1DeLa)

        '2. Controlul DateTimePicker 1 -> DE LA
        Dim ThostDeLa As New ToolStripControlHost(Me.dtpDeLa)
        ToolStrip1.Items.Add(ThostDeLa)
        dtpDeLa.Format = DateTimePickerFormat.Custom
        ' The custom format shows a two-digit day and month and a four-digit year, separated by
        ' dots; GenereazaRaport copies this Text into the window title.
        dtpDeLa.CustomFormat = "dd.MM.yyyy"
        dtpDeLa.Width = 90

        '3. Etichetă
        Dim Eticheta1PanaLa As New ToolStripLabel
        Eticheta1PanaLa.Text = "Până la:"
        ToolStrip1.Items.Add(Eticheta1PanaLa)

        '4. Controlul DateTimePicker 2 -> PANA LA
        Dim ThostPanaLa As New ToolStripControlHost(Me.dtpPanaLa)
        ToolStrip1.Items.Add(ThostPanaLa)
        dtpPanaLa.Format = DateTimePickerFormat.Custom
        dtpPanaLa.CustomFormat = "dd.MM.yyyy"
        dtpPanaLa.Width = 90
        ' Mono a asezat bara cand pickerul avea inca latimea implicita (200) si nu o reaseaza singur; altfel pickerul
        ' trece in overflow si e desenat peste primele butoane
        ToolStrip1.PerformLayout()

        ' Selecting index 0 raises SelectedIndexChanged and so runs GenereazaRaport while the
        ' currency combo is still unfilled, so that first query runs with an empty currency;
        ' selecting the currency below runs it again with both values set.
        PopuleazaComboBoxCuTotiCumparatorii(ToolStripComboBox1)
        'populează controlul ToolStripComboBox1 cu toate tipurile de cumpărători
        'SELECTARE PRIMA INTRARE LA PUNEREA FORMULUI ÎN FOCUS = INVALID
        If ToolStripComboBox1.Items.Count <> 0 Then ToolStripComboBox1.SelectedIndex = 0

        PopuleazaComboBoxCuToateMonezile(ToolStripComboBox2)
        'SELECTARE PRIMA INTRARE LA PUNEREA FORMULUI ÎN FOCUS = INVALID
        If ToolStripComboBox2.Items.Count <> 0 Then ToolStripComboBox2.SelectedIndex = 0
    End Sub

    Private Sub frmRaportChitanteEmiseCumparatorValuta_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        Dispose()
    End Sub

    Private Sub frmRaportChitanteEmiseCumparatorValuta_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        ' DateSerial with day 0 of the next month gives the last day of the current month, e.g.
        ' month 12 becomes month 13, day 0, which is 31 December; each assignment raises
        ' ValueChanged and regenerates the report.
        dtpDeLa.Value = DateSerial(Year(Now), Month(Now), 1)
        dtpPanaLa.Value = DateSerial(Year(Now), Month(Now) + 1, 0)
    End Sub

    ''' <summary>
    ''' The export format is chosen from the ending of the chosen path, compared case-insensitively,
    ''' and any other ending shows the error box.
    ''' </summary>
    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        SaveFileDialog1.FileName = "document"
        SaveFileDialog1.Title = "Exportă"
        SaveFileDialog1.InitialDirectory = Application.StartupPath
        SaveFileDialog1.Filter = "HTML - Fisier Hyper Text Markup Language|*.html|TXT - Fisier text|*.txt|XML - Foaie de calcul XML|*.xml"
        SaveFileDialog1.FilterIndex = 1
        SaveFileDialog1.RestoreDirectory = True

        If SaveFileDialog1.ShowDialog() = DialogResult.OK Then
            Try
                ' Five characters are compared here and four in the branches below, so a path
                ' ending in ".htm" matches none of them.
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
        'Expediere raport prin e-mail
        nRapNum = 28
        frmEMail.ShowDialog()
    End Sub

    ''' <summary>
    ''' Empties the grid, runs the filtered query with the current combo and picker values, binds
    ''' the result, retitles the form and recomputes the total; on any error the grid stays empty
    ''' and a message box appears.
    ''' </summary>
    Private Sub GenereazaRaport()
        Me.Cursor = Cursors.WaitCursor

        'Golire DataGridView
        DataGridView1.DataSource = Nothing

        Dim sConnString As String = My.Settings.pelvoDorConnectionString
        Dim oConnection As New SqlClient.SqlConnection(sConnString)

        Try
            oConnection.Open()

            ' Style 104 of CONVERT formats the date as dd.mm.yyyy, and the column order puts Total
            ' at index 6, which the summing loop below relies on.
            Dim strsql As String = "SELECT " & _
                                   "Serie, " & _
                                   "Numar AS [Număr], " & _
                                   "CONVERT(CHAR(10), Data, 104) AS [Data], " & _
                                   "Cumparator AS [Cumpărător], " & _
                                   "NrRegCom AS [Nr. ordine Reg. Com.], " & _
                                   "CIF_CNP AS [CIF / CNP], " & _
                                   "Suma AS [Total], " & _
                                   "Moneda AS [Monedă], " & _
                                   "EchivalentaLEI AS [Echivalenţă LEI] " & _
                                   "FROM Chitante WHERE Status<>1 " & _
                                   "AND Moneda=@Moneda " & _
                                   "AND Cumparator=@Cumparator " & _
                                   "AND Data BETWEEN @DeLa " & _
                                   "AND @PanaLa"

            DataGridView1.Columns.Clear()
            Dim oDataAdapter As New SqlClient.SqlDataAdapter(strsql, oConnection)
            ' The filter values come from the combo boxes' Text, so a buyer or currency typed by
            ' hand is used even if it is not in the list.
            oDataAdapter.SelectCommand.Parameters.AddWithValue("@Moneda", ToolStripComboBox2.Text)
            oDataAdapter.SelectCommand.Parameters.AddWithValue("@Cumparator", ToolStripComboBox1.Text)
            oDataAdapter.SelectCommand.Parameters.AddWithValue("@DeLa", dtpDeLa.Value)
            ' The end date is cut to midnight and then 86399 seconds are added, giving 23:59:59,
            ' so BETWEEN includes the whole last day; the start value is passed as it is, time of
            ' day included.
            oDataAdapter.SelectCommand.Parameters.AddWithValue("@PanaLa", dtpPanaLa.Value.Date.AddSeconds(86399))
            Dim oSqlCommandBuilder As New SqlClient.SqlCommandBuilder(oDataAdapter)

            'Umple tabela cu date
            Dim tabela As New DataTable
            ' An invariant locale keeps the table's formatting and comparisons independent of the
            ' machine's regional settings.
            tabela.Locale = System.Globalization.CultureInfo.InvariantCulture
            oDataAdapter.Fill(tabela)

            'Specifică faptul că ItemsSource este generat de tabela
            DataGridView1.DataSource = tabela
            Me.Text = "Raport chitanţe emise / cumpărător / valută (" & dtpDeLa.Text & " - " & dtpPanaLa.Text & ")"

            'Calculează suma totală
            Dim i As Integer
            Dim Suma As Double
            ' Each Total is rounded to two decimals before being added, e.g. 1.236 and 2.004
            ' become 1.24 + 2.00 = 3.24.
            For i = 0 To DataGridView1.Rows.Count - 1
                Suma += Math.Round(CDbl(DataGridView1.Rows(i).Cells(6).Value), 2)
            Next
            ' The total is formatted with sZecimale and followed by the selected currency code.
            ToolStripStatusLabel2.Text = Suma.ToString(sZecimale) & " " & ToolStripComboBox2.Text

            Me.Cursor = Cursors.Arrow
        Catch ex As Exception
            Me.Cursor = Cursors.Arrow
            ' Because the DataSource was cleared at the start, a failed query leaves the grid
            ' empty rather than showing stale rows.
            MsgBox("Eroare: " & vbNewLine & "Sursă: " & ex.Source & vbNewLine & "Mesaj: " & ex.Message, MsgBoxStyle.Exclamation, "Eroare la conexiune!")
        Finally
            ' Finally closes and disposes the connection whether or not the query succeeded.
            oConnection.Close()
            oConnection.Dispose()
        End Try
    End Sub

    Private Sub dtpDeLa_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtpDeLa.ValueChanged
        GenereazaRaport()
    End Sub

    Private Sub dtpPanaLa_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtpPanaLa.ValueChanged
        GenereazaRaport()
    End Sub

    ''' <summary>
    ''' Fills the combo with each distinct buyer among receipts whose Status is not 1; the items are
    ''' cleared only after the reader opens, so a failed connection keeps the previous list.
    ''' </summary>
    Private Sub PopuleazaComboBoxCuTotiCumparatorii(ByVal cbComboBox As ToolStripComboBox)
        Dim sConnString As String = My.Settings.pelvoDorConnectionString
        Dim oCommand As New SqlClient.SqlCommand

        Me.Cursor = Cursors.WaitCursor

        Dim oConnection As New SqlClient.SqlConnection(sConnString)

        Try
            oConnection.Open()
            oCommand = oConnection.CreateCommand()
            oCommand.CommandText = "SELECT DISTINCT Cumparator FROM Chitante WHERE Status<>1"

            Dim oReader As SqlClient.SqlDataReader
            oReader = oCommand.ExecuteReader()

            cbComboBox.Items.Clear()

            While oReader.Read()
                cbComboBox.Items.Add(oReader.Item(0).ToString())
            End While
            oReader.Close()

            Me.Cursor = Cursors.Arrow
        Catch ex As Exception
            Me.Cursor = Cursors.Arrow
            MsgBox("Eroare (PopuleazaComboBoxCuTotiCumparatorii): " & vbNewLine & "Sursă: " & ex.Source & vbNewLine & "Mesaj: " & ex.Message, MsgBoxStyle.Exclamation, "pelvoDor PRO")
        Finally
            oConnection.Close()
            oConnection.Dispose()
            oCommand.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' Changing the buyer reruns the report with the currently selected currency and dates.
    ''' </summary>
    Private Sub ToolStripComboBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripComboBox1.SelectedIndexChanged
        GenereazaRaport()
    End Sub

    ''' <summary>
    ''' Unlike the buyer list, this query has no Status filter, so a currency used only by Status 1
    ''' receipts can be selected and yields an empty report.
    ''' </summary>
    Private Sub PopuleazaComboBoxCuToateMonezile(ByVal cbComboBox As ToolStripComboBox)
        Dim sConnString As String = My.Settings.pelvoDorConnectionString
        Dim oCommand As New SqlClient.SqlCommand

        Me.Cursor = Cursors.WaitCursor

        Dim oConnection As New SqlClient.SqlConnection(sConnString)

        Try
            oConnection.Open()
            oCommand = oConnection.CreateCommand()
            oCommand.CommandText = "SELECT DISTINCT Moneda FROM Chitante"

            Dim oReader As SqlClient.SqlDataReader
            oReader = oCommand.ExecuteReader()

            cbComboBox.Items.Clear()

            While oReader.Read()
                cbComboBox.Items.Add(oReader.Item(0).ToString())
            End While
            oReader.Close()

            Me.Cursor = Cursors.Arrow
        Catch ex As Exception
            Me.Cursor = Cursors.Arrow
            MsgBox("Eroare (PopuleazaComboBoxCuToateMonezile): " & vbNewLine & "Sursă: " & ex.Source & vbNewLine & "Mesaj: " & ex.Message, MsgBoxStyle.Exclamation, "pelvoDor PRO")
        Finally
            oConnection.Close()
            oConnection.Dispose()
            oCommand.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' Changing the currency reruns the report with the current buyer and dates.
    ''' </summary>
    Private Sub ToolStripComboBox2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripComboBox2.SelectedIndexChanged
        GenereazaRaport()
    End Sub

    ''' <summary>
    ''' Printing goes through a modal dialog that chooses which report layout to print.
    ''' </summary>
    Private Sub ToolStripButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton3.Click
        'Tipărire raport -> alegere tip raport de tipărit
        frmRaportChitanteEmiseCumparatorValutaTip.ShowDialog()
    End Sub
End Class
