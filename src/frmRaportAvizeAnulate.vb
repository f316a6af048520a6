' Shows the rows of the Avize table whose Status is 1 and whose Data falls between two dates
' picked on the toolstrip, and totals their Total column. Load adds the two date pickers to the
' toolstrip. Shown sets them to the current month, and each value change rebuilds the grid through
' GenereazaRaport. The toolbar buttons export the grid to HTML, TXT or XML, open frmEMail after
' setting General.nRapNum, or open frmRaportAvizeAnulateTip.
Imports System.Data.SqlClient

Public Class frmRaportAvizeAnulate

    ''' <summary>
    ''' WithEvents lets the ValueChanged handlers below attach to these pickers, which are created
    ''' here but only placed on the toolstrip in Load.
    ''' </summary>
    Private WithEvents dtpDeLa As New DateTimePicker
    Private WithEvents dtpPanaLa As New DateTimePicker

    Private Sub frmRaportAvizeAnulate_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Dim lblDeLa As New System.Windows.Forms.ToolStripLabel
        lblDeLa.Text = "De la:"
        ToolStrip1.Items.Add(lblDeLa)

        ' ToolStripControlHost wraps an ordinary control so it can sit among toolstrip items.
        ToolStrip1.Items.Add(New System.Windows.Forms.ToolStripControlHost(dtpDeLa))
        dtpDeLa.Format = DateTimePickerFormat.Custom
        dtpDeLa.CustomFormat = "dd.MM.yyyy"
        dtpDeLa.Width = 120

        Dim lblPanaLa As New System.Windows.Forms.ToolStripLabel
        lblPanaLa.Text = "Până la:"
        ToolStrip1.Items.Add(lblPanaLa)

        ToolStrip1.Items.Add(New System.Windows.Forms.ToolStripControlHost(dtpPanaLa))
        dtpPanaLa.Format = DateTimePickerFormat.Custom
        dtpPanaLa.CustomFormat = "dd.MM.yyyy"
        dtpPanaLa.Width = 120

    End Sub

    Private Sub frmRaportAvizeAnulate_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        Me.Dispose()
    End Sub

    Private Sub frmRaportAvizeAnulate_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        ' Day 0 of the next month rolls back to the last day of this one: in December, month 13
        ' becomes January of next year, and day 0 of it gives 31 December. Each assignment that
        ' changes a value raises ValueChanged, so the report can be built twice here.
        dtpDeLa.Value = DateSerial(Year(Now), Month(Now), 1)
        dtpPanaLa.Value = DateSerial(Year(Now), Month(Now) + 1, 0)
    End Sub

    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        SaveFileDialog1.FileName = "document"
        SaveFileDialog1.Title = "Exportă"
        SaveFileDialog1.InitialDirectory = Application.StartupPath
        SaveFileDialog1.Filter = "HTML - Fisier Hyper Text Markup Language|*.html" _
        + "|TXT - Fisier text|*.txt" _
        + "|XML - Foaie de calcul XML|*.xml"
        SaveFileDialog1.FilterIndex = 1
        SaveFileDialog1.RestoreDirectory = True
        If SaveFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            Try
                ' Matching ignores case and is by suffix, so a name ending in another
                ' extension exports nothing and shows the error message.
                If LCase(Strings.Right(SaveFileDialog1.FileName, 5)) = ".html" Then
                    ' Me.Text is passed as the title, so after a report has run it carries the
                    ' chosen date range.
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
        ' The value is set before the modal dialog opens, so it is in place while frmEMail runs.
        General.nRapNum = 33
        frmEMail.ShowDialog()
    End Sub

    Private Sub GenereazaRaport()
        Me.Cursor = Cursors.WaitCursor
        DataGridView1.DataSource = Nothing
        Dim strCon As String = My.Settings.pelvoDorConnectionString
        Dim Con As New SqlConnection(strCon)
        Try
            Con.Open()
            Dim strCmd As String = "SELECT Serie, Numar AS [Număr], CONVERT(CHAR(10), Data, 104) AS [Data], Cumparator AS [Cumpărător], NrRegCom AS [Nr. ordine Reg. Com.], CIF_CNP AS [CIF / CNP], Total FROM Avize WHERE Status=1 AND Data BETWEEN @DeLa AND @PanaLa"
            Dim i As Integer
            Dim dblTotal As Double
            DataGridView1.Columns.Clear()
            Dim da As SqlDataAdapter = New SqlDataAdapter(strCmd, Con)
            ' Cuts the start value to whole seconds, e.g. 10:15:30.456 becomes 10:15:30. The
            ' picker's time of day stays, so rows earlier that day are left out.
            da.SelectCommand.Parameters.Add("@DeLa", SqlDbType.DateTime).Value = New Date(dtpDeLa.Value.Ticks - dtpDeLa.Value.Ticks Mod TimeSpan.TicksPerSecond)
            ' 23:59:59.997 is the last time of day a SQL Server datetime can hold, so the
            ' inclusive BETWEEN covers the whole end day.
            da.SelectCommand.Parameters.Add("@PanaLa", SqlDbType.DateTime).Value = dtpPanaLa.Value.Date.Add(New TimeSpan(0, 23, 59, 59, 997))
            Dim cb As SqlCommandBuilder = New SqlCommandBuilder(da)
            Dim dt As DataTable = New DataTable()
            dt.Locale = System.Globalization.CultureInfo.InvariantCulture
            da.Fill(dt) ' pune datele selectate în DataTable-ul dt 
            DataGridView1.DataSource = dt
            ' The picker Text follows the dd.MM.yyyy custom format set in Load.
            Me.Text = "Raport avize anulate (" & dtpDeLa.Text & " - " & dtpPanaLa.Text & ")"
            For i = 0 To DataGridView1.Rows.Count - 1
                ' Cell 6 is Total, the seventh column of the SELECT. Each value is rounded to 2
                ' decimals before it is added, e.g. 2.333 and 4.127 give 2.33 + 4.13 = 6.46. A
                ' null Total makes CDbl throw, and the Catch shows the error.
                dblTotal += Math.Round(CDbl(DataGridView1.Rows(i).Cells(6).Value), 2)
            Next

            ' General.sZecimale supplies the numeric format string.
            ToolStripStatusLabel2.Text = dblTotal.ToString(General.sZecimale) & " LEI"
            Me.Cursor = Cursors.Arrow

        Catch ex As Exception
            Me.Cursor = Cursors.Arrow
            MsgBox("Eroare: " & vbNewLine & "Sursă: " & ex.Source & vbNewLine & "Mesaj: " & ex.Message, MsgBoxStyle.Exclamation, "Eroare la conexiune!")
        Finally
            ' Runs whether the fill succeeded or failed, so the connection is always closed and
            ' released.
            Con.Close()
            Con.Dispose()
        End Try
    End Sub

    Private Sub dtpDeLa_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtpDeLa.ValueChanged
        ' Every change to either picker queries the database again.
        GenereazaRaport()
    End Sub

    Private Sub dtpPanaLa_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtpPanaLa.ValueChanged
        GenereazaRaport()
    End Sub

    Private Sub ToolStripButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton3.Click
        frmRaportAvizeAnulateTip.ShowDialog()
    End Sub

End Class
