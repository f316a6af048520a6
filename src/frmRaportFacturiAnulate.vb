''' <summary>
''' Lists the rows of the Facturi table with Status 1 whose Data falls in a chosen date range, with
''' amounts converted to LEI, and shows their sums in the status bar. Load places the two date
''' pickers on the toolbar. Shown sets them to the current month. Each picker change reruns
''' GenereazaRaport, which refills DataGridView1 and the totals. The grid and the form title built
''' there are what the export button writes out.
''' </summary>
Public Class frmRaportFacturiAnulate

    Private Sub frmRaportFacturiAnulate_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim LabelTextDeLa As New ToolStripLabel()
        LabelTextDeLa.Text = "De la:"
        ToolStrip1.Items.Add(LabelTextDeLa)

        ' Each picker is wrapped in a ToolStripControlHost so it sits on the toolbar, and the
        ' order of the Add calls gives the left-to-right layout: label, picker, label, picker.
        ToolStrip1.Items.Add(New ToolStripControlHost(dtpDeLa))
        dtpDeLa.Format = DateTimePickerFormat.Custom
        dtpDeLa.CustomFormat = "dd.MM.yyyy"
        dtpDeLa.Width = 120

        Dim LabelTextPanaLa As New ToolStripLabel()
        LabelTextPanaLa.Text = "Până la:"
        ToolStrip1.Items.Add(LabelTextPanaLa)

        ToolStrip1.Items.Add(New ToolStripControlHost(dtpPanaLa))
        dtpPanaLa.Format = DateTimePickerFormat.Custom
        dtpPanaLa.CustomFormat = "dd.MM.yyyy"
        dtpPanaLa.Width = 120
    End Sub
    Private Sub frmRaportFacturiAnulate_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        ' Disposing on close frees the controls, so the next instance rebuilds the toolbar in
        ' Load.
        Me.Dispose()
    End Sub
    Private Sub frmRaportFacturiAnulate_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        ' Each assignment fires ValueChanged, so the report runs once with the new start and the
        ' old end, then again with both dates set.
        dtpDeLa.Value = DateSerial(Year(Now), Month(Now), 1)
        ' Day 0 of the next month rolls back to the last day of this month. For example, in
        ' December Month(Now)+1 is 13, and day 0 of that month resolves to 31 December of the same
        ' year.
        dtpPanaLa.Value = DateSerial(Year(Now), Month(Now) + 1, 0)
    End Sub
    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        ' The chosen name's extension, not the filter index, decides the export format.
        SaveFileDialog1.FileName = "document"
        SaveFileDialog1.Title = "Exportă"
        SaveFileDialog1.InitialDirectory = Application.StartupPath
        SaveFileDialog1.Filter = "HTML - Fisier Hyper Text Markup Language|*.html|TXT - Fisier text|*.txt|XML - Foaie de calcul XML|*.xml"
        SaveFileDialog1.FilterIndex = 1
        SaveFileDialog1.RestoreDirectory = True

        If SaveFileDialog1.ShowDialog() = DialogResult.OK Then
            Try
                ' Only names ending in one of these three extensions are written; any other name
                ' writes nothing and shows the error message.
                If LCase(Microsoft.VisualBasic.Right(SaveFileDialog1.FileName, 5)) = ".html" Then
                    General.ExportaHTML(SaveFileDialog1.FileName, DataGridView1, Me.Text)
                ElseIf LCase(Microsoft.VisualBasic.Right(SaveFileDialog1.FileName, 4)) = ".txt" Then
                    General.ExportaTXT(SaveFileDialog1.FileName, DataGridView1, Me.Text)
                ElseIf LCase(Microsoft.VisualBasic.Right(SaveFileDialog1.FileName, 4)) = ".xml" Then
                    General.ExportXML(SaveFileDialog1.FileName, DataGridView1)
                Else
                    MessageBox.Show("A apărut o eroare la exportul fişierului!", "Eroare la export", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
                End If
            Catch ex As Exception
                MessageBox.Show("A apărut o eroare la exportul fişierului!", "Eroare la export", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
            End Try
        End If
    End Sub
    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        nRapNum = 22
        frmEMail.ShowDialog()
    End Sub
    ''' <summary>
    ''' Rebuilds the grid from the database for the two picker dates and recomputes the three
    ''' status-bar totals. Any failure shows a message box, and the connection is closed in Finally
    ''' on every path.
    ''' </summary>
    Private Sub GenereazaRaport()

        Me.Cursor = Cursors.WaitCursor
        ' Detaching the old table first lets Columns.Clear and the new binding rebuild the columns
        ' from the new result.
        DataGridView1.DataSource = Nothing
        Dim cnString As String
        cnString = My.Settings.pelvoDorConnectionString
        Dim SqlActRap As String
        Dim SqlCn As SqlClient.SqlConnection = New SqlClient.SqlConnection(cnString)
        Dim SqlActionRap As SqlClient.SqlDataAdapter
        Dim SqlComdRap As SqlClient.SqlCommandBuilder
        Dim myTb As DataTable
        Dim i As Integer
        Dim nTotValoareFaraTVA As Double
        Dim nTotValoareTVA As Double
        Dim nTotTotal As Double
        Try
            SqlCn.Open()
            ' The amounts are multiplied by EchivalentaLEI and cast to two decimals, and the dates
            ' become dd.mm.yyyy text through style 104. The column order fixes indices 7, 8 and 9,
            ' which the totals loop reads.
            SqlActRap = "SELECT Serie, Numar AS [Număr], CONVERT(CHAR(10), Data, 104) AS [Data], " & _
                "CONVERT(CHAR(10), DataScadenta, 104) AS [Data scadentă], Cumparator AS [Cumpărător], NrRegCom AS [Nr. ordine Reg. Com.], " & _
                "CIF_CNP AS [CIF / CNP], CONVERT(DECIMAL(10,2),ValoareFaraTVA*EchivalentaLEI) AS [Valoare fără TVA], " & _
                "CONVERT(DECIMAL(10,2),ValoareTVA*EchivalentaLEI) AS [Valoare TVA], CONVERT(DECIMAL(10,2),Total*EchivalentaLEI) AS [Total] " & _
                "FROM Facturi WHERE Status=1 AND Data BETWEEN @DeLa AND @PanaLa"
            DataGridView1.Columns.Clear()
            SqlActionRap = New SqlClient.SqlDataAdapter(SqlActRap, SqlCn)
            ' @DeLa takes the picker's full value, including whatever time part it holds.
            SqlActionRap.SelectCommand.Parameters.Add("@DeLa", SqlDbType.DateTime).Value = dtpDeLa.Value
            ' This stretches the end date to the last second of that day, so that BETWEEN includes
            ' invoices dated during it. For example, 15.03 at any time becomes 15.03 23:59:59.
            SqlActionRap.SelectCommand.Parameters.Add("@PanaLa", SqlDbType.DateTime).Value = dtpPanaLa.Value.Date.AddDays(1).AddSeconds(-1)
            SqlComdRap = New SqlClient.SqlCommandBuilder(SqlActionRap)
            myTb = New DataTable
            myTb.Locale = System.Globalization.CultureInfo.InvariantCulture
            SqlActionRap.Fill(myTb)
            DataGridView1.DataSource = myTb
            Me.Text = "Raport facturi anulate (" & dtpDeLa.Text & " - " & dtpPanaLa.Text & ")"
            ' The totals add the rounded grid cells, not the query values. A DBNull amount makes
            ' CDbl throw, which jumps to Catch and leaves the status bar labels unchanged.
            For i = 0 To DataGridView1.Rows.Count - 1
                nTotValoareFaraTVA = nTotValoareFaraTVA + Math.Round(CDbl(DataGridView1.Rows(i).Cells(7).Value), 2)
                nTotValoareTVA = nTotValoareTVA + Math.Round(CDbl(DataGridView1.Rows(i).Cells(8).Value), 2)
                nTotTotal = nTotTotal + Math.Round(CDbl(DataGridView1.Rows(i).Cells(9).Value), 2)
            Next
            ' sZecimale is the shared numeric format string applied to all three totals.
            ToolStripStatusLabel6.Text = nTotValoareFaraTVA.ToString(sZecimale) & " LEI"
            ToolStripStatusLabel5.Text = nTotValoareTVA.ToString(sZecimale) & " LEI"
            ToolStripStatusLabel2.Text = nTotTotal.ToString(sZecimale) & " LEI"

            Me.Cursor = Cursors.Arrow
        Catch exSQL As Exception
            Me.Cursor = Cursors.Arrow
            MsgBox("Eroare: " & ControlChars.CrLf & "Sursă: " & exSQL.Source & ControlChars.CrLf & "Mesaj: " & exSQL.Message, MsgBoxStyle.Exclamation, "Eroare la conexiune!")
        Finally
            SqlCn.Close()
            SqlCn.Dispose()
        End Try
    End Sub
    ''' <summary>
    ''' Every date change requeries the database immediately, with no separate refresh button.
    ''' </summary>
    Private Sub dtpDeLa_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtpDeLa.ValueChanged
        GenereazaRaport()
    End Sub
    Private Sub dtpPanaLa_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtpPanaLa.ValueChanged
        GenereazaRaport()
    End Sub
    Private Sub ToolStripButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton3.Click
        frmRaportFacturiAnulateTip.ShowDialog()
    End Sub

End Class
