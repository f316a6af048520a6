' Shows the invoices of one currency between two chosen dates in a grid, with money totals in the
' status bar, and lets the grid be exported or e-mailed. Load puts two date pickers into the
' toolbar, fills the currency list from the distinct Invoices.Currency values and selects the
' first entry. That selection, any later currency change and every date change rerun
' GenereazaRaport. Shown then sets the range to the current month. GenereazaRaport opens its own
' connection on each run and sums grid cells by column index, so the SELECT column order and those
' indexes must change together.
Imports System.Data.SqlClient
Imports System.Globalization

Public Class frmInvoicesReportCurrency
    ''' <summary>
    ''' Created in code, not by the designer. Load hosts them in ToolStrip1, and their ValueChanged
    ''' handlers rebuild the report.
    ''' </summary>
    Dim WithEvents dtpDeLa As DateTimePicker = New DateTimePicker()
    Dim WithEvents dtpPanaLa As DateTimePicker = New DateTimePicker()

    Private Sub frmInvoicesReportCurrency_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim lblLabel = New ToolStripLabel()

        lblLabel.Text = "From:"
        ToolStrip1.Items.Add(lblLabel)

        ToolStrip1.Items.Add(New ToolStripControlHost(dtpDeLa))
        dtpDeLa.Format = DateTimePickerFormat.Custom
        dtpDeLa.CustomFormat = "dd.MM.yyyy"
        dtpDeLa.Width = 120

        lblLabel = New ToolStripLabel()
        lblLabel.Text = "To:"
        ToolStrip1.Items.Add(lblLabel)

        ToolStrip1.Items.Add(New ToolStripControlHost(dtpPanaLa))
        dtpPanaLa.Format = DateTimePickerFormat.Custom
        dtpPanaLa.CustomFormat = "dd.MM.yyyy"
        dtpPanaLa.Width = 120

        ' Setting SelectedIndex fires SelectedIndexChanged, so the first report runs here while
        ' both pickers still hold their default value. If no currency exists, later runs filter on
        ' an empty combo text.
        PopuleazaComboBoxCuToateMonezile(ToolStripComboBox1)
        If ToolStripComboBox1.Items.Count <> 0 Then
            ToolStripComboBox1.SelectedIndex = 0
        End If
    End Sub

    Private Sub frmInvoicesReportCurrency_FormClosing(sender As System.Object, e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        Me.Dispose()
    End Sub

    Private Sub frmInvoicesReportCurrency_Shown(sender As System.Object, e As System.EventArgs) Handles MyBase.Shown
        ' Day 0 of next month is the last day of this month. In March, DateSerial(y, 4, 0) gives
        ' 31 March; in December, month 13 rolls into January and day 0 steps back to 31 December.
        ' Each assignment that changes a value fires ValueChanged and rebuilds the report.
        dtpDeLa.Value = DateSerial(Year(Now), Month(Now), 1)
        dtpPanaLa.Value = DateSerial(Year(Now), Month(Now) + 1, 0)
    End Sub

    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        SaveFileDialog1.FileName = "document"
        SaveFileDialog1.Title = "Exportă"
        SaveFileDialog1.InitialDirectory = Application.StartupPath
        SaveFileDialog1.Filter = "HTML - Fisier Hyper Text Markup Language|*.html|TXT - Fisier text|*.txt|XML - Foaie de calcul XML|*.xml"
        SaveFileDialog1.FilterIndex = 1
        SaveFileDialog1.RestoreDirectory = True
        If SaveFileDialog1.ShowDialog() = DialogResult.OK Then
            Try
                ' The format is chosen from the typed file ending, compared case-insensitively,
                ' not from FilterIndex. An ending such as ".htm" falls through to the error
                ' message.
                If LCase(Microsoft.VisualBasic.Right(SaveFileDialog1.FileName, 5)) = ".html" Then
                    General.ExportaHTML(SaveFileDialog1.FileName, Me.DataGridView1, Me.Text)

                ElseIf LCase(Microsoft.VisualBasic.Right(SaveFileDialog1.FileName, 4)) = ".txt" Then
                    General.ExportaTXT(SaveFileDialog1.FileName, Me.DataGridView1, Me.Text)

                ElseIf LCase(Microsoft.VisualBasic.Right(SaveFileDialog1.FileName, 4)) = ".xml" Then
                    ' Unlike the other two exports, this one gets no title, so Me.Text is not
                    ' written.
                    General.ExportXML(SaveFileDialog1.FileName, Me.DataGridView1)
                Else
                    MessageBox.Show("A apărut o eroare la exportul fişierului!", "Eroare la export", _
                                        MessageBoxButtons.OK, MessageBoxIcon.Error, _
                                        MessageBoxDefaultButton.Button1)
                End If
            Catch ex As Exception
                MessageBox.Show("A apărut o eroare la exportul fişierului!", "Eroare la export", _
                                    MessageBoxButtons.OK, MessageBoxIcon.Error, _
                                    MessageBoxDefaultButton.Button1)
            End Try
        End If
    End Sub

    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        ' The shared value is set before ShowDialog so that frmEMail already sees it when it
        ' opens.
        nRapNum = 35
        frmEMail.ShowDialog()
    End Sub

    Private Sub GenereazaRaport()
        Cursor = Cursors.WaitCursor

        ' Unbinding first leaves the grid empty, not showing stale rows, if the query then fails.
        DataGridView1.DataSource = Nothing
        Dim cn As String = My.Settings.pelvoDorConnectionString

        Dim SQLConn As SqlConnection = New SqlConnection(cn)

        Try
            Dim dsSQLString As String
            Dim SQLData As SqlDataAdapter
            Dim SQLBuilder As SqlCommandBuilder
            Dim DataTable As DataTable

            SQLConn.Open()

            dsSQLString = "SELECT Number, " & _
                        "CONVERT(CHAR(10), Date, 104) AS [Date], " & _
                        "Currency, " & _
                        "BillingName AS [Billing Name], " & _
                        "Subtotal , " & _
                        "TaxRate AS [Tax Rate], " & _
                        "SalesTax AS [Sales Tax], " & _
                        "ShippingAndHandling AS [Shipping & handling], " & _
                        "Total " & _
                        "FROM Invoices WHERE Currency=@Currency" & _
                        " AND Date BETWEEN @DeLa AND @PanaLa"
            ' Clearing the columns lets the grid generate columns afresh from the new table's
            ' schema.
            Me.DataGridView1.Columns.Clear()

            SQLData = New SqlDataAdapter(dsSQLString, SQLConn)
            SQLData.SelectCommand.Parameters.AddWithValue("@Currency", Me.ToolStripComboBox1.Text)
            ' The lower bound keeps the picker's time of day. The default picker value carries the
            ' current time, while DateSerial in Shown yields midnight.
            SQLData.SelectCommand.Parameters.Add("@DeLa", SqlDbType.DateTime).Value = dtpDeLa.Value
            ' BETWEEN includes both ends, so the upper bound is pushed late into the chosen day to
            ' take in invoices stamped with a time that day; picking 31.01 gives 31.01 23:59:59.997.
            SQLData.SelectCommand.Parameters.Add("@PanaLa", SqlDbType.DateTime).Value = dtpPanaLa.Value.Date.AddDays(1).AddMilliseconds(-3)
            SQLBuilder = New SqlCommandBuilder(SQLData)

            DataTable = New Data.DataTable
            ' With the invariant locale, the table's string comparisons and formatting do not
            ' depend on the user's regional settings.
            DataTable.Locale = CultureInfo.InvariantCulture
            SQLData.Fill(DataTable)

            Me.DataGridView1.DataSource = DataTable

            ' The title also becomes the heading of HTML and TXT exports.
            Me.Text = "Invoices report / currency" & " (" & dtpDeLa.Text & " - " & dtpPanaLa.Text & ")"

            Dim idr As Integer
            Dim dSubtotal, dSalesTax, dShipping, dTotal As Double
            ' Indexes 4, 6, 7 and 8 are Subtotal, Sales Tax, Shipping & handling and Total in
            ' SELECT order. Each cell is rounded to 2 decimals before adding, so 1.234 and 2.346
            ' sum to 1.23 + 2.35 = 3.58. A NULL cell makes CDbl throw, which lands in the Catch
            ' and leaves the labels unchanged.
            For idr = 0 To Me.DataGridView1.Rows.Count - 1 Step 1
                dSubtotal = dSubtotal + Math.Round(CDbl(Me.DataGridView1.Rows(idr).Cells.Item(4).Value), 2)
                dSalesTax = dSalesTax + Math.Round(CDbl(Me.DataGridView1.Rows(idr).Cells.Item(6).Value), 2)
                dShipping = dShipping + Math.Round(CDbl(Me.DataGridView1.Rows(idr).Cells.Item(7).Value), 2)
                dTotal = dTotal + Math.Round(CDbl(Me.DataGridView1.Rows(idr).Cells.Item(8).Value), 2)
            Next

            ' The format string sZecimale is shared. Labels 6, 5, 1 and 2 show subtotal, tax,
            ' shipping and total, each followed by the selected currency.
            Me.ToolStripStatusLabel6.Text = dSubtotal.ToString(sZecimale) & " " & Me.ToolStripComboBox1.Text
            Me.ToolStripStatusLabel5.Text = dSalesTax.ToString(sZecimale) & " " & Me.ToolStripComboBox1.Text
            Me.ToolStripStatusLabel1.Text = dShipping.ToString(sZecimale) & " " & Me.ToolStripComboBox1.Text
            Me.ToolStripStatusLabel2.Text = dTotal.ToString(sZecimale) & " " & Me.ToolStripComboBox1.Text

            Cursor = Cursors.Arrow

        Catch e As Exception
            Cursor = Cursors.Arrow
            MsgBox("Eroare: " & vbCrLf & "Sursă: " & e.Source & vbCrLf & "Mesaj: " & e.Message, MsgBoxStyle.Exclamation, "Eroare la conexiune!")
        Finally
            ' Runs on both paths, so each report run releases its connection.
            SQLConn.Close()
            SQLConn.Dispose()
        End Try

    End Sub

    Private Sub dtpDeLa_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtpDeLa.ValueChanged
        GenereazaRaport()
    End Sub

    Private Sub dtpPanaLa_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtpPanaLa.ValueChanged
        GenereazaRaport()
    End Sub

    Private Sub PopuleazaComboBoxCuToateMonezile(cbComboBox As System.Windows.Forms.ToolStripComboBox)
        Dim cn As String
        cn = My.Settings.pelvoDorConnectionString

        Dim SelectCommand As New SqlCommand
        Cursor = Cursors.WaitCursor

        Dim SQLConn As SqlConnection = New SqlConnection(cn)
        Try
            Dim SelectSQL As String

            SQLConn.Open()
            ' No ORDER BY is given, so the combo order is whatever the server returns.
            SelectSQL = "SELECT DISTINCT Currency FROM Invoices"
            SelectCommand = SQLConn.CreateCommand
            SelectCommand.CommandText = SelectSQL
            Dim myReader As SqlDataReader = SelectCommand.ExecuteReader()

            ' The list is cleared only after the reader has opened, so a failed connection or
            ' query keeps the old entries.
            cbComboBox.Items.Clear()
            While myReader.Read()
                cbComboBox.Items.Add(myReader(0).ToString())
            End While
            ' The reader is closed before Finally closes the connection.
            myReader.Close()

            Cursor = Cursors.Arrow
        Catch e As Exception
            Cursor = Cursors.Arrow
            MsgBox("Eroare (PopuleazaComboBoxCuToateMonezile): " & vbCrLf & "Sursă: " & e.Source & vbCrLf & "Mesaj: " & e.Message, MsgBoxStyle.Exclamation, "pelvoDor PRO")
        Finally
            SQLConn.Close()
            SQLConn.Dispose()
            ' SelectCommand starts as a new command, so this Dispose has an object even when Open
            ' fails before CreateCommand replaces it.
            SelectCommand.Dispose()
        End Try
    End Sub

    Private Sub ToolStripComboBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripComboBox1.SelectedIndexChanged
        GenereazaRaport()
    End Sub

    Private Sub ToolStripButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton3.Click
        frmInvoicesReportCurrencyTip.ShowDialog()
    End Sub

End Class
