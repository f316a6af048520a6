''' <summary>
''' Shows the payments made to one supplier within a date range, read from SQL Server into a grid
''' with invoice and payment totals in the status bar. On load, two date pickers are added to the
''' toolbar and the supplier list is filled. Selecting its first entry runs the first report. Shown
''' then sets the range to the current month, and every later change of supplier or either date
''' reruns GenereazaRaport, so the grid and totals always follow the current selection. The toolbar
''' buttons export the grid, open the e-mail dialog or open a second dialog.
''' </summary>
Public Class frmSituatiePlatiFurnizor

    Private WithEvents dtpDeLa As New System.Windows.Forms.DateTimePicker
    Private WithEvents dtpPanaLa As New System.Windows.Forms.DateTimePicker

    Private Sub frmSituatiePlatiFurnizor_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        With Me.ToolStrip1

            Dim etLabel As New ToolStripLabel

            With etLabel
                .Text = "De la:"
            End With
            .Items.Add(etLabel)
            .Items.Add(New ToolStripControlHost(dtpDeLa))

            With dtpDeLa
                .Format = DateTimePickerFormat.Custom
                .CustomFormat = "dd.MM.yyyy"
                .Width = 120
            End With

            Dim etLabel2 As New ToolStripLabel

            With etLabel2
                .Text = "Până la:"
            End With
            .Items.Add(etLabel2)
            .Items.Add(New ToolStripControlHost(dtpPanaLa))

            With dtpPanaLa
                .Format = DateTimePickerFormat.Custom
                .CustomFormat = "dd.MM.yyyy"
                .Width = 120
            End With
        End With
        ' Mono a asezat bara cand pickerul avea inca latimea implicita (200) si nu o reaseaza singur; altfel pickerul
        ' trece in overflow si e desenat peste primele butoane
        ToolStrip1.PerformLayout()

        Call PopuleazaComboBoxCuTotiFurnizorii(Me.ToolStripComboBox1)

        ' Setting SelectedIndex raises SelectedIndexChanged, so the first report runs here, before
        ' Shown has set the dates. With no suppliers the list stays unselected and no report runs
        ' at load.
        If ToolStripComboBox1.Items.Count <> 0 Then
            ToolStripComboBox1.SelectedIndex = 0
        End If

    End Sub

    Private Sub frmSituatiePlatiFurnizor_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Me.Dispose()
    End Sub

    Private Sub frmSituatiePlatiFurnizor_Shown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Shown
        ' Each assignment that changes a value raises ValueChanged and reruns the report, so
        ' opening the form can query the database several times.
        dtpDeLa.Value = DateSerial(Year(Now), Month(Now), 1)
        ' Day 0 of the next month is the last day of this month. In December, month 13 rolls into
        ' January of the next year and day 0 steps back to 31 December.
        dtpPanaLa.Value = DateSerial(Year(Now), Month(Now) + 1, 0)
    End Sub

    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        '--- setez variabile ---------
        SaveFileDialog1.FileName = "document"
        SaveFileDialog1.Title = "Exportă"
        SaveFileDialog1.InitialDirectory = Application.StartupPath
        SaveFileDialog1.Filter = "HTML - Fisier Hyper Text Markup Language|*.html|TXT - Fisier text|*.txt|XML - Foaie de calcul XML|*.xml"
        SaveFileDialog1.FilterIndex = 1
        ' RestoreDirectory puts the process's current directory back after the dialog closes, so
        ' the choice made here does not change it for later file operations.
        SaveFileDialog1.RestoreDirectory = True

        If SaveFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            Try
                ' The extension check ignores case. A name with another ending matches no
                ' branch and no file is written.
                If LCase(Strings.Right(SaveFileDialog1.FileName, 5)) = ".html" Then
                    ExportaHTML(SaveFileDialog1.FileName, DataGridView1, Me.Text)

                ElseIf LCase(Strings.Right(SaveFileDialog1.FileName, 4)) = ".txt" Then
                    ExportaTXT(SaveFileDialog1.FileName, DataGridView1, Me.Text)

                ElseIf LCase(Strings.Right(SaveFileDialog1.FileName, 4)) = ".xml" Then
                    ExportXML(SaveFileDialog1.FileName, DataGridView1)
                Else
                    ' This is the same message as for an exception, so an unknown extension and a
                    ' failed export look alike to the user.
                    MessageBox.Show("A apărut o eroare la exportul fişierului!", "Eroare la export", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
                End If
            Catch ex As Exception
                MessageBox.Show("A apărut o eroare la exportul fişierului!", "Eroare la export", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
            End Try
        End If
    End Sub

    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        ' The report number is set before ShowDialog so it is already in place while the modal
        ' e-mail form is open.
        nRapNum = 52
        frmEMail.ShowDialog()
    End Sub

    Private Sub GenereazaRaport()
        Me.Cursor = Cursors.WaitCursor

        '---Golire DataGridView---
        DataGridView1.DataSource = Nothing

        Dim yourConnectionString As String = My.Settings.pelvoDorConnectionString
        Dim YourSqlConnection As New SqlClient.SqlConnection(yourConnectionString)

        Try
            YourSqlConnection.Open()

            ' The dates are sent as parameters. The range filters on the payment date, not the invoice
            ' date. The INNER JOIN drops invoices with no payments and repeats an invoice row once
            ' per payment.
            Dim YourSelectSQLStatement As String = "SELECT " & _
                  "FacturiFurnizori.Serie AS [Serie factură], " & _
                  "FacturiFurnizori.Numar AS [Număr factură], " & _
                  "CONVERT(CHAR(10), FacturiFurnizori.Data, 104) AS [Data factură], " & _
                  "FacturiFurnizori.Furnizor, " & _
                  "FacturiFurnizori.NrORC AS [Nr. ordine Reg. Com.], " & _
                  "FacturiFurnizori.CIF_CUI AS [CIF / CNP], " & _
                  "FacturiFurnizori.Valoare  AS [Valoare factură (LEI)], " & _
                  "Plati.ModalitateDePlata AS [Modalitate de plată], " & _
                  "Plati.Serie AS [Serie doc. plată], " & _
                  "Plati.Numar AS [Număr doc. plată], " & _
                  "CONVERT(CHAR(10), Plati.Data, 104) AS [Data doc. plată], " & _
                  "Plati.Valoare, " & _
                  "Plati.Moneda AS [Monedă], " & _
                  "Plati.EchivalentaLei AS [Echivalență LEI], " & _
                  "Plati.Total AS [Total (LEI)], " & _
                  "Plati.Observatii AS [Observații] " & _
                  "FROM FacturiFurnizori INNER JOIN " & _
                  "Plati ON FacturiFurnizori.FacturaID = Plati.FacturaID WHERE FacturiFurnizori.Furnizor=@Furnizor" & _
                  " AND Plati.Data BETWEEN @DeLa AND @PanaLa"

            ' Removing the old columns lets the grid build its columns anew from the bound table's
            ' aliases. The indexes 6 and 14 used below depend on the column order in the SELECT.
            DataGridView1.Columns.Clear()

            Dim YourDataAdapter As New SqlClient.SqlDataAdapter(YourSelectSQLStatement, YourSqlConnection)
            ' The combo's Text is sent, not the selected item, so a supplier typed by hand is also
            ' used as the filter.
            YourDataAdapter.SelectCommand.Parameters.AddWithValue("@Furnizor", Me.ToolStripComboBox1.Text)
            ' Only the fraction of a second is removed from the start value. Any time of day in
            ' the picker is kept, so the lower bound starts at that moment. Shown sets it to
            ' midnight.
            YourDataAdapter.SelectCommand.Parameters.AddWithValue("@DeLa", dtpDeLa.Value.AddTicks(-(dtpDeLa.Value.Ticks Mod TimeSpan.TicksPerSecond)))
            ' The upper bound is the end date's last whole second, 23:59:59, so the whole end day
            ' is included whatever time the picker holds.
            YourDataAdapter.SelectCommand.Parameters.AddWithValue("@PanaLa", dtpPanaLa.Value.Date.Add(New TimeSpan(23, 59, 59)))
            Dim YourSqlCommandBuilder As New SqlClient.SqlCommandBuilder(YourDataAdapter)
            Dim yourDataTable As New DataTable()
            ' The invariant locale makes the table's sorting and comparisons independent of the
            ' user's regional settings.
            yourDataTable.Locale = System.Globalization.CultureInfo.InvariantCulture

            YourDataAdapter.Fill(yourDataTable)

            DataGridView1.DataSource = yourDataTable

            ' The title carries the date range and is also passed to the HTML and text exports as
            ' the heading.
            ' Under Mono a picker left in the toolbar's overflow has no handle and so no Text; its
            ' date is formatted from its Value.
            Me.Text = "Situație plăți / furnizor (" & dtpDeLa.Text & " - " & dtpPanaLa.Value.ToString(dtpPanaLa.CustomFormat) & ")"

            Dim nContorR As Integer
            Dim nTotalValoare As Double
            Dim nTotalPlati As Double
            ' The join gives one row per payment, so an invoice (series, number, date, supplier) is
            ' kept here to add its value only once.
            Dim facturi As New HashSet(Of String)

            ' Cells(6) is the invoice value and Cells(14) the payment total in LEI. For an invoice
            ' of 100 paid in two rows of 40 and 60, the invoice total gets 100 once and the
            ' payment total gets 40 + 60 = 100.
            For nContorR = 0 To DataGridView1.Rows.Count - 1
                If FacturaNoua(facturi, DataGridView1.Rows(nContorR)) Then
                    ' Each value is rounded to two decimals before it is added, so the total is
                    ' the sum of rounded amounts, not the rounded sum.
                    nTotalValoare = nTotalValoare + Math.Round(CDbl(DataGridView1.Rows(nContorR).Cells(6).Value), 2)
                End If
                nTotalPlati = nTotalPlati + Math.Round(CDbl(DataGridView1.Rows(nContorR).Cells(14).Value), 2)
            Next
            ToolStripStatusLabel6.Text = nTotalValoare.ToString(sZecimale) & " LEI"
            ToolStripStatusLabel5.Text = nTotalPlati.ToString(sZecimale) & " LEI"

            Me.Cursor = Cursors.Arrow
        Catch ex As Exception
            Me.Cursor = Cursors.Arrow
            MsgBox("Eroare: " & vbNewLine & _
                                "Sursă: " & ex.Source & vbNewLine & _
                                "Mesaj: " & ex.Message, MsgBoxStyle.Exclamation, "Eroare la conexiune!")
        Finally
            ' Runs after both success and failure, so the connection is released even when the
            ' query or binding throws.
            YourSqlConnection.Close()
            YourSqlConnection.Dispose()
        End Try
    End Sub

    Private Sub dtpDeLa_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtpDeLa.ValueChanged
        ' Every date change queries the database again, including the changes made in code by
        ' Shown.
        GenereazaRaport()
    End Sub

    Private Sub dtpPanaLa_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtpPanaLa.ValueChanged
        GenereazaRaport()
    End Sub

    Private Sub PopuleazaComboBoxCuTotiFurnizorii(ByVal cbComboBox As ToolStripComboBox)

        '--- se preia stringul de conectare la BD ---
        Dim yourConnectionString As String = My.Settings.pelvoDorConnectionString
        Dim YourSqlConnection As SqlClient.SqlConnection
        Dim YourSqlCommand As New SqlClient.SqlCommand

        Me.Cursor = Cursors.WaitCursor

        '--- se deschide conexiunea la BD ---
        YourSqlConnection = New SqlClient.SqlConnection(yourConnectionString)
        Try
            YourSqlConnection.Open()
            YourSqlCommand = YourSqlConnection.CreateCommand
            ' With no ORDER BY, the suppliers appear in whatever order the server returns them.
            ' Blank or NULL supplier values become entries too, since each value is added through
            ' ToString.
            YourSqlCommand.CommandText = "SELECT DISTINCT Furnizor FROM FacturiFurnizori"

            Dim drRows As SqlClient.SqlDataReader = YourSqlCommand.ExecuteReader()

            ' The list is cleared only after the query has succeeded, so a failed connection or
            ' query leaves the previous entries in place.
            cbComboBox.Items.Clear()
            While drRows.Read()
                cbComboBox.Items.Add(drRows(0).ToString())
            End While
            ' The reader is closed before the Finally block closes the connection. If Read throws,
            ' it is not closed here, and closing the connection ends it.
            drRows.Close()

            Me.Cursor = Cursors.Arrow

        Catch ex As Exception
            ' The cursor is reset on both paths, because an error skips the reset in the Try
            ' block.
            Me.Cursor = Cursors.Arrow
            MsgBox("Eroare (PopuleazaComboBoxCuTotiFurnizorii): " & vbNewLine & _
                            "Sursă: " & ex.Source & vbNewLine & _
                            "Mesaj: " & ex.Message, MsgBoxStyle.Exclamation, "pelvoDor PRO")
        Finally
            YourSqlConnection.Close()
            YourSqlConnection.Dispose()
            YourSqlCommand.Dispose()
        End Try
    End Sub

    Private Sub ToolStripComboBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripComboBox1.SelectedIndexChanged
        ' Also raised by the SelectedIndex assignment at load, so this handler produces the first
        ' report.
        GenereazaRaport()
    End Sub

    Private Sub ToolStripButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton3.Click
        frmSituatiePlatiFurnizorTip.ShowDialog()
    End Sub
End Class
