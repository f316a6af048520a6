''' <summary>
''' Lists rows from the Avize table whose date falls between two chosen dates, and shows their
''' summed totals alongside export and mail actions. Two date pickers hosted in the tool strip drive
''' the form: a change to either value reruns GenereazaRaport. GenereazaRaport queries the database,
''' binds the grid, retitles the form with the range and writes the Total sum to the status bar.
''' Shown sets the range to the current month, which triggers the first report runs. The export
''' button writes the grid as HTML, TXT or XML, chosen by the file name's extension.
''' </summary>
Public Class frmRaportAvizeEmise
    Private WithEvents dtpDeLa As New DateTimePicker
    Private WithEvents dtpPanaLa As New DateTimePicker
    Private Sub frmRaportAvizeEmise_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim ToolStripLabel1 As New ToolStripLabel
        ToolStripLabel1.Text = "De la:"
        ToolStrip1.Items.Add(ToolStripLabel1)
        ' The pickers are wrapped in ToolStripControlHost because a tool strip holds only
        ' ToolStripItems, not plain controls.
        ToolStrip1.Items.Add(New ToolStripControlHost(Me.dtpDeLa))

        dtpDeLa.Format = DateTimePickerFormat.Custom
        dtpDeLa.CustomFormat = "dd.MM.yyyy"
        dtpDeLa.Width = 120

        Dim ToolStripLabel2 As New ToolStripLabel
        ToolStripLabel2.Text = "Până la:"
        ToolStrip1.Items.Add(ToolStripLabel2)
        ToolStrip1.Items.Add(New ToolStripControlHost(dtpPanaLa))

        dtpPanaLa.Format = DateTimePickerFormat.Custom
        dtpPanaLa.CustomFormat = "dd.MM.yyyy"
        dtpPanaLa.Width = 120
    End Sub

    Private Sub frmRaportAvizeEmise_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Me.Dispose()
    End Sub

    Private Sub frmRaportAvizeEmise_Shown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Shown

        ' Each assignment that changes a picker value raises ValueChanged, so the report can run
        ' twice here: first with the new start and the old end, then with both set.
        dtpDeLa.Value = DateSerial(Year(Now), Month(Now), 1)
        ' Day 0 of the next month is the last day of the current month; in December, DateSerial(y,
        ' 13, 0) rolls over to 31 December of year y.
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
                ' The extension match is case-insensitive; a name matching none of the three writes
                ' nothing.
                If LCase(Microsoft.VisualBasic.Right(SaveFileDialog1.FileName, 5)) = ".html" Then
                    ' The title passed here carries the date range written by GenereazaRaport.
                    General.ExportaHTML(SaveFileDialog1.FileName, Me.DataGridView1, Me.Text)
                ElseIf LCase(Microsoft.VisualBasic.Right(SaveFileDialog1.FileName, 4)) = ".txt" Then
                    General.ExportaTXT(SaveFileDialog1.FileName, Me.DataGridView1, Me.Text)
                ElseIf LCase(Microsoft.VisualBasic.Right(SaveFileDialog1.FileName, 4)) = ".xml" Then
                    General.ExportXML(SaveFileDialog1.FileName, Me.DataGridView1)
                Else
                    MessageBox.Show("A apărut o eroare la exportul fişierului!", "Eroare la export", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
                End If
            Catch ex As Exception
                MessageBox.Show("A apărut o eroare la exportul fişierului!", "Eroare la export", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
            End Try
        End If
    End Sub

    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        nRapNum = 31
        frmEMail.ShowDialog()
    End Sub

    Private Sub GenereazaRaport()
        Me.Cursor = Cursors.WaitCursor
        ' Unbinding and clearing the columns before the new query keeps columns from an earlier
        ' run from lingering.
        Me.DataGridView1.DataSource = Nothing
        Dim nConnectionString As String = My.Settings.pelvoDorConnectionString
        Dim nConnection As New SqlClient.SqlConnection(nConnectionString)
        Try
            nConnection.Open()
            ' Data is converted to text in style 104 (dd.mm.yyyy), so the grid shows and sorts it
            ' as a string. Total is the seventh selected column, read by index below.
            Dim selectSQL As String = "SELECT Serie, Numar AS [Număr], CONVERT(CHAR(10), Data, 104) AS [Data], Cumparator AS [Cumpărător], NrRegCom AS [Nr. ordine Reg. Com.], CIF_CNP AS [CIF / CNP], Total FROM Avize WHERE Status<>1 AND Data BETWEEN @DeLa AND @PanaLa"
            Me.DataGridView1.Columns.Clear()
            Dim nAdapter As New SqlClient.SqlDataAdapter(selectSQL, nConnection)
            Dim dDeLa As Date = dtpDeLa.Value
            ' Only sub-second ticks are dropped from the start value; its time of day is kept, so
            ' the range starts at midnight only when the picker holds midnight, as Shown sets it.
            dDeLa = dDeLa.AddTicks(-(dDeLa.Ticks Mod TimeSpan.TicksPerSecond))
            nAdapter.SelectCommand.Parameters.Add("@DeLa", SqlDbType.DateTime).Value = dDeLa
            ' The end bound is 23:59:59 on the chosen day, so rows from the whole last day are
            ' included.
            nAdapter.SelectCommand.Parameters.Add("@PanaLa", SqlDbType.DateTime).Value = dtpPanaLa.Value.Date.Add(New TimeSpan(23, 59, 59))
            Dim nBuilder As New SqlClient.SqlCommandBuilder(nAdapter)
            Dim dtAvize As New DataTable
            dtAvize.Locale = Globalization.CultureInfo.InvariantCulture
            nAdapter.Fill(dtAvize)
            Me.DataGridView1.DataSource = dtAvize
            Me.Text = "Raport avize emise (" & dtpDeLa.Text & " - " & dtpPanaLa.Text & ")"

            Dim lTotal As Double
            For i As Integer = 0 To DataGridView1.Rows.Count - 1
                ' Cell 6 is Total by the SELECT order. Each value is rounded to two decimals
                ' before adding. A null Total fails in CDbl and lands in the Catch.
                lTotal += System.Math.Round(CDbl(DataGridView1.Rows.Item(i).Cells(6).Value), 2)
            Next
            ToolStripStatusLabel2.Text = lTotal.ToString(sZecimale) & " LEI"

            Me.Cursor = Cursors.Arrow
        Catch ex As Exception
            Me.Cursor = Cursors.Arrow
            ' Failures in connecting, querying or summing all end here; if the failure came before
            ' binding, the grid stays empty.
            MsgBox("Eroare: " & vbCrLf & "Sursă: " & ex.Source & vbCrLf & "Mesaj: " & ex.Message, MsgBoxStyle.Exclamation, "Eroare la conexiune!")
        Finally
            ' Runs on both paths, so the connection is released after an error too.
            nConnection.Close()
            nConnection.Dispose()
        End Try
    End Sub

    Private Sub dtpDeLa_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtpDeLa.ValueChanged
        ' Every date change requeries the database.
        GenereazaRaport()
    End Sub

    Private Sub dtpPanaLa_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtpPanaLa.ValueChanged
        GenereazaRaport()
    End Sub

    Private Sub ToolStripButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton3.Click
        frmRaportAvizeEmiseTip.ShowDialog()
    End Sub
End Class
