''' <summary>
''' Shows rows of the Avize table with Status=1 for one buyer and a date range in a grid, totals
''' their Total column in the status bar, and can export the grid or open other dialogs. Load puts
''' two date pickers on the toolbar and fills the buyer combo, and selecting its first entry runs
''' the first report. Shown then sets the pickers to the current month. Changing the buyer or either
''' date reruns GenereazaRaport, which opens and closes its own connection each time. Export reads
''' the grid and the window title that the last report set.
''' </summary>
Public Class frmRaportAvizeAnulatePerCumparator

#Region "Module variables"
    Private WithEvents dtpDeLa As New DateTimePicker
    Private WithEvents dtpPanaLa As New DateTimePicker
#End Region

#Region "Form events"

    ''' <summary>
    ''' Order matters here: the pickers are hosted before the combo is filled, because setting
    ''' SelectedIndex fires SelectedIndexChanged, and GenereazaRaport reads both pickers. At this
    ''' point they still hold their default value (the current time).
    ''' </summary>
    Private Sub frmRaportAvizeAnulatePerCumparator_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Dim lbl As New ToolStripLabel()
        lbl.Text = "De la:"
        ToolStrip1.Items.Add(lbl)
        ToolStrip1.Items.Add(New ToolStripControlHost(dtpDeLa))
        dtpDeLa.Format = DateTimePickerFormat.Custom
        dtpDeLa.CustomFormat = "dd.MM.yyyy"
        dtpDeLa.Width = 120
        Dim lbl1 As New ToolStripLabel()
        lbl1.Text = "Până la:"
        ToolStrip1.Items.Add(lbl1)
        ToolStrip1.Items.Add(New ToolStripControlHost(dtpPanaLa))
        dtpPanaLa.Format = DateTimePickerFormat.Custom
        dtpPanaLa.CustomFormat = "dd.MM.yyyy"
        dtpPanaLa.Width = 120
        ' Mono a asezat bara cand pickerul avea inca latimea implicita (200) si nu o reaseaza singur; altfel pickerul
        ' trece in overflow si e desenat peste primele butoane
        ToolStrip1.PerformLayout()
        PopuleazaComboBoxCuTotiCumparatorii(ToolStripComboBox1)
        ' With no buyers the combo stays unselected, so no report runs until one is chosen.
        If ToolStripComboBox1.Items.Count <> 0 Then
            ToolStripComboBox1.SelectedIndex = 0
        End If
    End Sub

    Private Sub frmRaportAvizeAnulatePerCumparator_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        ' Disposes the form while it closes, which also releases the pickers hosted on the
        ' toolbar.
        Dispose()
    End Sub

    Private Sub frmRaportAvizeAnulatePerCumparator_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        ' Each assignment fires ValueChanged, so showing the form can rerun the report up to
        ' twice.
        dtpDeLa.Value = DateSerial(Year(Now), Month(Now), 1)
        ' Day 0 of the next month rolls back to the last day of this month. For a 30-day month it
        ' gives day 30, and in December month 13 rolls into January of the next year, whose day 0
        ' is 31 December.
        dtpPanaLa.Value = DateSerial(Year(Now), Month(Now) + 1, 0)
    End Sub

    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        SaveFileDialog1.FileName = "document"
        SaveFileDialog1.Title = "Exportă"
        SaveFileDialog1.InitialDirectory = Application.StartupPath()
        SaveFileDialog1.Filter = "HTML - Fisier Hyper Text Markup Language|*.html|TXT - Fisier text|*.txt|XML - Foaie de calcul XML|*.xml"
        SaveFileDialog1.FilterIndex = 1
        SaveFileDialog1.RestoreDirectory = True
        If SaveFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            Try
                ' The ending of the chosen name picks the exporter. The test ignores case.
                If LCase(Strings.Right(SaveFileDialog1.FileName, 5)) = ".html" Then
                    ' The current title, including the date range set by the last report, becomes
                    ' the export heading.
                    ExportaHTML(SaveFileDialog1.FileName, DataGridView1, Me.Text)
                ElseIf LCase(Strings.Right(SaveFileDialog1.FileName, 4)) = ".txt" Then
                    ExportaTXT(SaveFileDialog1.FileName, DataGridView1, Me.Text)
                ElseIf LCase(Strings.Right(SaveFileDialog1.FileName, 4)) = ".xml" Then
                    ExportXML(SaveFileDialog1.FileName, DataGridView1)
                Else
                    ' A name with any other ending, such as ".htm", gets the same message as a
                    ' failed export.
                    MessageBox.Show("A apărut o eroare la exportul fişierului!", "Eroare la export", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
                End If
            Catch ex As Exception
                MessageBox.Show("A apărut o eroare la exportul fişierului!", "Eroare la export", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
            End Try
        End If
    End Sub

    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        nRapNum = 34
        frmEMail.ShowDialog()
    End Sub

#End Region

#Region "Module procedures"

    Private Sub GenereazaRaport()
        Me.Cursor = Cursors.WaitCursor
        ' Unbinding first leaves the grid empty if the query below fails.
        DataGridView1.DataSource = Nothing
        Dim MyConnectionString As String = My.Settings.pelvoDorConnectionString
        Dim MySQLConn As New SqlClient.SqlConnection(MyConnectionString)
        Try
            MySQLConn.Open()
            ' The buyer and both dates go in as parameters. The start keeps the picker's
            ' time of day. The end is the last chosen day with a fixed time appended. Status=1
            ' limits the list to the same notes the buyer list is built from.
            Dim MySQLStr As String = "SELECT Serie, Numar AS [Număr], CONVERT(CHAR(10), Data, 104) AS [Data], Cumparator AS [Cumpărător], NrRegCom AS [Nr. ordine Reg. Com.], CIF_CNP AS [CIF / CNP], Total FROM Avize WHERE Status=1 AND Cumparator=@Cumparator AND Data BETWEEN @DeLa AND @PanaLa"
            ' Clearing the columns lets the grid build them fresh from the new table.
            DataGridView1.Columns.Clear()
            Dim dad1 As New SqlClient.SqlDataAdapter(MySQLStr, MySQLConn)
            dad1.SelectCommand.Parameters.AddWithValue("@Cumparator", ToolStripComboBox1.Text)
            ' Subtracting the sub-second ticks drops the fraction of a second, so 10:15:30.750 is
            ' sent as 10:15:30.
            dad1.SelectCommand.Parameters.AddWithValue("@DeLa", dtpDeLa.Value.AddTicks(-(dtpDeLa.Value.Ticks Mod TimeSpan.TicksPerSecond)))
            dad1.SelectCommand.Parameters.AddWithValue("@PanaLa", dtpPanaLa.Value.Date.Add(New TimeSpan(23, 59, 59)))
            Dim cmd1 As New SqlClient.SqlCommandBuilder(dad1)
            Dim dt1 As New DataTable
            dt1.Locale = System.Globalization.CultureInfo.InvariantCulture
            dad1.Fill(dt1)
            DataGridView1.DataSource = dt1
            Me.Text = "Raport avize anulate / cumpărător (" & dtpDeLa.Text & " - " & dtpPanaLa.Text & ")"
            Dim i As Integer
            Dim nTotal As Double
            For i = 0 To DataGridView1.Rows.Count - 1
                ' Cells(6) is Total, the seventh column of the SELECT. Each value is rounded to 2
                ' decimals before it is added, so 1.005 and 2.334 add up from their rounded
                ' values. A null Total makes CDbl throw, which lands in the Catch and leaves the
                ' old total shown.
                nTotal += Math.Round(CDbl(DataGridView1.Rows(i).Cells(6).Value), 2)
            Next
            Me.ToolStripStatusLabel2.Text = nTotal.ToString(sZecimale) & " LEI"
            Me.Cursor = Cursors.Arrow
        Catch ex As Exception
            Me.Cursor = Cursors.Arrow
            MsgBox("Eroare: " & vbCrLf & "Sursă: " & ex.Source & vbCrLf & "Mesaj: " & ex.Message, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "Eroare la conexiune!")
        Finally
            ' Runs on both success and failure, so each report closes its own connection.
            MySQLConn.Close()
            MySQLConn.Dispose()
        End Try
    End Sub

    Private Sub dtpDeLa_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtpDeLa.ValueChanged
        GenereazaRaport()
    End Sub

    Private Sub dtpPanaLa_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtpPanaLa.ValueChanged
        GenereazaRaport()
    End Sub

    ''' <summary>
    ''' Lists the distinct buyer values from rows with Status=1. The old items are cleared only
    ''' after the reader opens, so a failed query keeps the previous list.
    ''' </summary>
    Private Sub PopuleazaComboBoxCuTotiCumparatorii(ByVal cbComboBox As System.Windows.Forms.ToolStripComboBox)
        Dim MyConnectionString As String = My.Settings.pelvoDorConnectionString
        Dim MySQLConn As SqlClient.SqlConnection
        Dim MySQLComm As New SqlClient.SqlCommand
        Me.Cursor = Cursors.WaitCursor
        MySQLConn = New SqlClient.SqlConnection(MyConnectionString)
        Try
            MySQLConn.Open()
            MySQLComm = MySQLConn.CreateCommand
            MySQLComm.CommandText = "SELECT DISTINCT Cumparator FROM Avize WHERE Status=1"
            Dim MyDR As SqlClient.SqlDataReader
            MyDR = MySQLComm.ExecuteReader
            cbComboBox.Items.Clear()
            ' Read returns False after the last row. A null buyer becomes an empty entry through
            ' ToString.
            Do Until MyDR.Read = False
                cbComboBox.Items.Add(MyDR.Item(0).ToString)
            Loop
            MyDR.Close()
            Me.Cursor = Cursors.Arrow
        Catch ex As Exception
            Me.Cursor = Cursors.Arrow
            MsgBox("Eroare (PopuleazaComboBoxCuTotiCumparatorii): " & vbCrLf & "Sursă: " & ex.Source & vbCrLf & "Mesaj: " & ex.Message, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "pelvoDor PRO")
        Finally
            MySQLConn.Close()
            MySQLConn.Dispose()
            MySQLComm.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' Any change of buyer, including the one Load sets, reruns the report for the text now in the
    ''' combo.
    ''' </summary>
    Private Sub ToolStripComboBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripComboBox1.SelectedIndexChanged
        GenereazaRaport()
    End Sub

    ''' <summary>
    ''' Opens frmRaportAvizeAnulatePerCumparatorTip modally. This form waits until it closes.
    ''' </summary>
    Private Sub ToolStripButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton3.Click
        frmRaportAvizeAnulatePerCumparatorTip.ShowDialog()
    End Sub

#End Region

End Class
