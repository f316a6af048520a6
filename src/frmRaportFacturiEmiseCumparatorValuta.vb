''' <summary>
''' Builds a report of issued invoices for one buyer and one currency over a date range, reading
''' rows of Facturi whose Status is not 1, converting amounts to lei and totalling them in the
''' status bar. On load it hosts two date pickers in the toolbar and fills the buyer and currency
''' lists from the same table, selecting the first entry of each. Every change of a date or a list
''' selection calls GenereazaRaport, which requeries, rebinds the grid, retitles the form and
''' recomputes the sums. The Shown handler then moves the dates to the current month, which triggers
''' further reloads. Toolbar buttons export the grid, open an e-mail dialog or open another form.
''' </summary>
Public Class frmRaportFacturiEmiseCumparatorValuta

    ''' <summary>
    ''' Declared WithEvents so the ValueChanged handlers below are attached; the load handler places
    ''' both pickers in ToolStrip1.
    ''' </summary>
    Private WithEvents dtpDeLa As New DateTimePicker
    Private WithEvents dtpPanaLa As New DateTimePicker

    Private Sub frmRaportFacturiEmiseCumparatorValuta_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load

        ' Adăugăm selectoarele de date

        ' de la:
        Dim lblDeLa As New ToolStripLabel
        lblDeLa.Text = "De la:"
        ToolStrip1.Items.Add(lblDeLa)

        ' A ToolStrip only holds ToolStripItems, so the picker is wrapped in a
        ' ToolStripControlHost before it can sit beside the labels and buttons.
        ToolStrip1.Items.Add(New System.Windows.Forms.ToolStripControlHost(dtpDeLa))
        dtpDeLa.Format = DateTimePickerFormat.Custom
        dtpDeLa.CustomFormat = "dd.MM.yyyy"
        dtpDeLa.Width = 90

        ' până la:
        Dim lblPanaLa As New ToolStripLabel
        lblPanaLa.Text = "Până la:"
        ToolStrip1.Items.Add(lblPanaLa)

        ToolStrip1.Items.Add(New System.Windows.Forms.ToolStripControlHost(dtpPanaLa))
        dtpPanaLa.Format = DateTimePickerFormat.Custom
        dtpPanaLa.CustomFormat = "dd.MM.yyyy"
        dtpPanaLa.Width = 90
        ' Mono a asezat bara cand pickerul avea inca latimea implicita (200) si nu o reaseaza singur; altfel pickerul
        ' trece in overflow si e desenat peste primele butoane
        ToolStrip1.PerformLayout()

        ' Setting SelectedIndex raises SelectedIndexChanged, so a report runs here while the
        ' currency list is still empty and the pickers hold their default values; selecting the
        ' first currency below runs it again with both selections.
        PopuleazaComboBoxCuTotiCumparatorii(ToolStripComboBox1)
        If ToolStripComboBox1.Items.Count <> 0 Then
            ToolStripComboBox1.SelectedIndex = 0
        End If

        PopuleazaComboBoxCuToateMonezile(ToolStripComboBox2)
        If ToolStripComboBox2.Items.Count <> 0 Then
            ToolStripComboBox2.SelectedIndex = 0
        End If


    End Sub

    Private Sub frmRaportFacturiEmiseCumparatorValuta_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        ' The form is disposed as soon as it starts closing, which releases the hosted pickers and
        ' the grid with it.
        Me.Dispose()

    End Sub

    Private Sub frmRaportFacturiEmiseCumparatorValuta_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown

        ' First day of the current month at midnight; if the value changes, ValueChanged reruns
        ' the report.
        dtpDeLa.Value = DateSerial(Year(Now()), Month(Now), 1)
        ' Day 0 of the next month resolves to the last day of the current month, so for month 3
        ' this yields the last day of month 2; month 13 rolls into the next year, so December also
        ' works.
        dtpPanaLa.Value = DateSerial(Year(Now()), Month(Now) + 1, 0)

    End Sub

    ' Butonul "Exportă"
    Private Sub ToolStripButton1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click

        SaveFileDialog1.FileName = "document"
        SaveFileDialog1.Title = "Exportă"
        SaveFileDialog1.InitialDirectory = Application.StartupPath
        SaveFileDialog1.Filter = "HTML - Fisier Hyper Text Markup Language|*.html|TXT - Fisier text|*.txt|XML - Foaie de calcul XML|*.xml"
        ' FilterIndex is 1-based, so 1 is the first entry of Filter, the HTML one.
        SaveFileDialog1.FilterIndex = 1 ' Filtrul HTML selectat implicit
        ' Restores the process current directory after the dialog closes, so browsing here does
        ' not change it for later relative paths.
        SaveFileDialog1.RestoreDirectory = True

        If SaveFileDialog1.ShowDialog() = DialogResult.OK Then
            Try
                ' The comparisons ignore case. A name ending with another
                ' extension matches no branch, and nothing is written; the error message appears.
                If LCase(Strings.Right(SaveFileDialog1.FileName, 5)) = ".html" Then
                    ' Me.Text is passed along; GenereazaRaport sets it to include the selected
                    ' date range, so it reflects the last successful report.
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

    ' Butonul "Expediază prin E-mail"
    Private Sub ToolStripButton2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click

        nRapNum = 21
        frmEMail.ShowDialog()

    End Sub

    ' Generează raportul
    Private Sub GenereazaRaport()

        ' The wait cursor is reset on both the success and the error path, since neither path ends
        ' early.
        Me.Cursor = Cursors.WaitCursor

        ' Unbinding first lets the column clear below run on an unbound grid; if the query then
        ' fails, the grid stays empty instead of showing the previous report.
        DataGridView1.DataSource = Nothing

        Dim connectionString As String = My.Settings.pelvoDorConnectionString
        Dim sqlConnection As New SqlClient.SqlConnection(connectionString)
        Dim sqlSelect As String
        Dim da As SqlClient.SqlDataAdapter
        Dim cb As SqlClient.SqlCommandBuilder
        Dim dt As DataTable
        Dim i As Integer
        ' These locals start at zero on every call, so the sums never carry over from an earlier
        ' report.
        Dim ValoareFaraTVA As Double, ValoareTVA As Double, Total As Double

        Try
            sqlConnection.Open()

            ' Amounts are multiplied by EchivalentaLEI and cast to DECIMAL(10,2), and dates come
            ' back as text in style 104 (dd.mm.yyyy). BETWEEN includes both bounds, and the four
            ' filters are bound as parameters rather than concatenated.
            sqlSelect = "SELECT Serie, Numar AS [Număr], CONVERT(CHAR(10), Data, 104) AS [Data], CONVERT(CHAR(10), DataScadenta, 104) AS [Data scadentă], Cumparator AS [Cumpărător], NrRegCom AS [Nr. ordine Reg. Com.], CIF_CNP AS [CIF / CNP], CONVERT(DECIMAL(10,2),ValoareFaraTVA*EchivalentaLEI) AS [Valoare fără TVA], CONVERT(DECIMAL(10,2),ValoareTVA*EchivalentaLEI) AS [Valoare TVA], CONVERT(DECIMAL(10,2),Total*EchivalentaLEI) AS [Total] FROM Facturi WHERE Status<>1 AND Moneda=@Moneda AND Cumparator=@Cumparator AND Data BETWEEN @DeLa AND @PanaLa"

            DataGridView1.Columns.Clear()

            da = New SqlClient.SqlDataAdapter(sqlSelect, sqlConnection)
            da.SelectCommand.Parameters.AddWithValue("@Moneda", ToolStripComboBox2.Text)
            da.SelectCommand.Parameters.AddWithValue("@Cumparator", ToolStripComboBox1.Text)
            ' Only the milliseconds are removed; the time of day stays, so the lower bound is
            ' midnight only when the picker holds midnight, as the Shown handler sets it.
            da.SelectCommand.Parameters.AddWithValue("@DeLa", dtpDeLa.Value.AddMilliseconds(-dtpDeLa.Value.Millisecond))
            ' The end date is widened to 23:59:59 so that invoices with a time on the last day
            ' still fall inside BETWEEN.
            da.SelectCommand.Parameters.AddWithValue("@PanaLa", dtpPanaLa.Value.Date.Add(New TimeSpan(23, 59, 59)))
            cb = New SqlClient.SqlCommandBuilder(da)
            dt = New DataTable
            ' An invariant locale keeps the table's sorting and comparison independent of the
            ' machine's regional settings.
            dt.Locale = System.Globalization.CultureInfo.InvariantCulture
            ' The connection is already open, so Fill leaves it open; the Finally block closes it.
            da.Fill(dt)

            DataGridView1.DataSource = dt

            ' in Mono, Text e gol la un DateTimePicker fara handle (cel ajuns in overflow-ul barei), deci data se formateaza din Value
            Me.Text = "Raport facturi emise / cumpărător / valută" & " (" & dtpDeLa.Value.ToString(dtpDeLa.CustomFormat) & " - " & dtpPanaLa.Value.ToString(dtpPanaLa.CustomFormat) & ")"

            For i = 0 To (DataGridView1.Rows.Count - 1)
                ' ValoareFaraTVA, ValoareTVA and Total hold the sums of columns 7, 8 and 9 (net value, VAT,
                ' total), found by position in the SELECT. Reordering the SELECT columns shifts
                ' these indexes. Each row is rounded to 2 decimals before adding, so the sum
                ' matches the displayed cells. For example, 10.005 and 10.005 would add to 20.02
                ' rather than 20.01.
                ValoareFaraTVA = ValoareFaraTVA + Math.Round(CDbl(DataGridView1.Rows(i).Cells(7).Value), 2)
                ValoareTVA = ValoareTVA + Math.Round(CDbl(DataGridView1.Rows(i).Cells(8).Value), 2)
                Total = Total + Math.Round(CDbl(DataGridView1.Rows(i).Cells(9).Value), 2)
            Next

            ' sumele vin din SELECT inmultite cu EchivalentaLEI, deci sunt in lei, nu in moneda aleasa
            ToolStripStatusLabel6.Text = ValoareFaraTVA.ToString(sZecimale) & " LEI"
            ToolStripStatusLabel5.Text = ValoareTVA.ToString(sZecimale) & " LEI"
            ToolStripStatusLabel2.Text = Total.ToString(sZecimale) & " LEI"

            Me.Cursor = Cursors.Arrow

        Catch ex As Exception

            Me.Cursor = Cursors.Arrow
            ' On any failure the grid stays unbound, while the caption and the status-bar sums
            ' keep their previous values.
            MsgBox("Eroare: " & vbCrLf & "Sursă: " & ex.Source & vbCrLf & "Mesaj: " & ex.Message, MsgBoxStyle.Exclamation, "Eroare la conexiune!")

        Finally

            ' Runs on both paths, so the connection opened above is closed even when the query or
            ' the summing throws.
            sqlConnection.Close()
            sqlConnection.Dispose()

        End Try

    End Sub

    ''' <summary>
    ''' Each date change reruns the whole query, so moving both dates, as the Shown handler does,
    ''' produces two reports.
    ''' </summary>
    Private Sub dtpDeLa_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtpDeLa.ValueChanged

        GenereazaRaport()

    End Sub

    Private Sub dtpPanaLa_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtpPanaLa.ValueChanged

        GenereazaRaport()

    End Sub

    ''' <summary>
    ''' Lists every distinct buyer with a Status other than 1, across all currencies and dates. The
    ''' list is cleared only after the reader opens, so if the query fails it keeps its old items.
    ''' </summary>
    Private Sub PopuleazaComboBoxCuTotiCumparatorii(ByVal cbComboBox As ToolStripComboBox)

        Dim connectionString As String = My.Settings.pelvoDorConnectionString
        Dim sqlConnection As SqlClient.SqlConnection
        Dim sqlCommand As New SqlClient.SqlCommand
        Dim sqlReader As SqlClient.SqlDataReader

        Me.Cursor = Cursors.WaitCursor

        sqlConnection = New SqlClient.SqlConnection(connectionString)

        Try

            sqlConnection.Open()

            sqlCommand = sqlConnection.CreateCommand
            sqlCommand.CommandText = "SELECT DISTINCT Cumparator FROM Facturi WHERE Status<>1"

            sqlReader = sqlCommand.ExecuteReader()

            cbComboBox.Items.Clear()

            Do While sqlReader.Read()
                ' A NULL buyer becomes an empty string through DBNull.ToString, so it still
                ' appears as an item.
                cbComboBox.Items.Add(sqlReader.Item(0).ToString())
            Loop

            sqlReader.Close()

            Me.Cursor = Cursors.Arrow

        Catch ex As Exception

            Me.Cursor = Cursors.Arrow
            MsgBox("Eroare (PopuleazaComboBoxCuTotiCumparatorii): " & vbCrLf & "Sursă: " & ex.Source & vbCrLf & "Mesaj: " & ex.Message, MsgBoxStyle.Exclamation, "pelvoDor PRO")

        Finally

            sqlConnection.Close()
            sqlConnection.Dispose()
            sqlCommand.Dispose()

        End Try

    End Sub

    ''' <summary>
    ''' Reruns the report with the current currency and dates whenever the buyer selection changes,
    ''' including the selection made during load.
    ''' </summary>
    Private Sub ToolStripComboBox1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripComboBox1.SelectedIndexChanged

        GenereazaRaport()

    End Sub

    ''' <summary>
    ''' Follows the same pattern as the buyer list, with distinct Moneda values from rows whose
    ''' Status is not 1.
    ''' </summary>
    Private Sub PopuleazaComboBoxCuToateMonezile(ByVal cbComboBox As ToolStripComboBox)

        Dim connectionString As String = My.Settings.pelvoDorConnectionString
        Dim sqlConnection As SqlClient.SqlConnection
        Dim sqlCommand As New SqlClient.SqlCommand
        Dim sqlReader As SqlClient.SqlDataReader

        Me.Cursor = Cursors.WaitCursor

        sqlConnection = New SqlClient.SqlConnection(connectionString)

        Try

            sqlConnection.Open()

            sqlCommand = sqlConnection.CreateCommand
            sqlCommand.CommandText = "SELECT DISTINCT Moneda FROM Facturi WHERE Status<>1"

            sqlReader = sqlCommand.ExecuteReader()

            cbComboBox.Items.Clear()

            Do While sqlReader.Read()
                cbComboBox.Items.Add(sqlReader.Item(0).ToString())
            Loop

            sqlReader.Close()

            Me.Cursor = Cursors.Arrow

        Catch ex As Exception

            Me.Cursor = Cursors.Arrow
            MsgBox("Eroare (PopuleazaComboBoxCuToateMonezile): " & vbCrLf & "Sursă: " & ex.Source & vbCrLf & "Mesaj: " & ex.Message, MsgBoxStyle.Exclamation, "pelvoDor PRO")

        Finally

            sqlConnection.Close()
            sqlConnection.Dispose()
            sqlCommand.Dispose()

        End Try

    End Sub

    ''' <summary>
    ''' Reruns the report whenever the currency changes; the first run with both a buyer and a
    ''' currency happens when load selects index 0 here.
    ''' </summary>
    Private Sub ToolStripComboBox2_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripComboBox2.SelectedIndexChanged

        GenereazaRaport()

    End Sub

    Private Sub ToolStripButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton3.Click

        ' The default instance is shown modally, so this form is blocked until that dialog closes.
        frmRaportFacturiEmiseCumparatorValutaTip.ShowDialog()

    End Sub

End Class
