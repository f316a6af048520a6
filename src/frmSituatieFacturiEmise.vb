' Lists the invoices issued in a chosen date range in a grid and shows the totals of invoice
' value, amount paid and amount still due in the status bar. Load places two date pickers in the
' toolbar, and Shown sets them to the current month. Any change to either picker calls
' GenereazaRaport again, which re-runs the query, rebinds the grid and recomputes the totals. The
' export button picks a writer from the extension of the chosen file name, and the e-mail button
' opens a separate dialog.
Imports System.Data.SqlClient
Imports System.Globalization

Public Class frmSituatieFacturiEmise
    ''' <summary>
    ''' Declared WithEvents so that dtpDeLa_ValueChanged and dtpPanaLa_ValueChanged are wired to
    ''' these pickers even though they are created in code, not in the designer.
    ''' </summary>
    Private WithEvents dtpDeLa As New DateTimePicker
    Private WithEvents dtpPanaLa As New DateTimePicker

    Private Sub frmSituatieFacturiEmise_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim txt As New ToolStripLabel
        txt.Text = "De la:"
        Me.ToolStrip1.Items.Add(txt)
        Me.ToolStrip1.Items.Add(New ToolStripControlHost(Me.dtpDeLa))
        dtpDeLa.Format = DateTimePickerFormat.Custom
        dtpDeLa.CustomFormat = "dd.MM.yyyy"
        dtpDeLa.Width = 120

        Dim txt1 As New ToolStripLabel
        txt1.Text = "Până la:"
        Me.ToolStrip1.Items.Add(txt1)
        Me.ToolStrip1.Items.Add(New ToolStripControlHost(Me.dtpPanaLa))
        dtpPanaLa.Format = DateTimePickerFormat.Custom
        dtpPanaLa.CustomFormat = "dd.MM.yyyy"
        dtpPanaLa.Width = 120
    End Sub

    Private Sub frmSituatieFacturiEmise_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Me.Dispose()
    End Sub

    Private Sub frmSituatieFacturiEmise_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        ' Day 0 of the next month rolls back to the last day of the current month, so a 30-day
        ' month ends on day 30. In December, month 13 rolls into the next year, and day 0 gives
        ' the 31st. Each assignment raises ValueChanged, so the report can run twice here.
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

        If SaveFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            Try
                ' The comparison is case-insensitive. A name ending in any other extension only
                ' shows the error box and writes nothing.
                If LCase(Strings.Right(SaveFileDialog1.FileName, 5)) = ".html" Then
                    General.ExportaHTML(SaveFileDialog1.FileName, DataGridView1, Me.Text)
                ElseIf LCase(Strings.Right(SaveFileDialog1.FileName, 4)) = ".txt" Then
                    General.ExportaTXT(SaveFileDialog1.FileName, DataGridView1, Me.Text)
                ElseIf LCase(Strings.Right(SaveFileDialog1.FileName, 4)) = ".xml" Then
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
        nRapNum = 41
        frmEMail.ShowDialog()
    End Sub


    Private Sub GenereazaRaport()
        Me.Cursor = Cursors.WaitCursor
        ' The old binding is dropped first, so if the query fails the grid is left empty rather
        ' than showing the previous range.
        Me.DataGridView1.DataSource = Nothing

        Dim oConn = New SqlConnection(My.Settings.pelvoDorConnectionString)

        Dim sSQL As String
        Dim nNrRand As Integer
        Dim da As SqlDataAdapter, cb As SqlCommandBuilder
        Dim dt As DataTable
        Dim i As Integer
        Dim nSuma1, nSuma2, nSuma3 As Double

        Try
            oConn.Open()

            sSQL = "SELECT Serie AS [Serie factură], Numar AS [Număr factură], CONVERT(CHAR(10), Data, 104) AS [Dată factură], " & _
                    "CONVERT(CHAR(10), DataScadenta, 104) AS [Dată scadentă], Cumparator AS [Cumpărător], " & _
                    "NrRegCom AS [Nr. ordine Reg. Com.], CIF_CNP AS [CIF / CNP], Valoare AS [Valoare factură], " & _
                    "Achitat, Rest AS [Rest de încasat] FROM SituatieFacturi " & _
                    "WHERE Data BETWEEN @DeLa AND @PanaLa"

            Me.DataGridView1.Columns.Clear()
            da = New SqlDataAdapter(sSQL, oConn)
            ' The start bound keeps the picker's time of day down to the second. Values set in
            ' Shown have a time of midnight.
            da.SelectCommand.Parameters.Add("@DeLa", SqlDbType.DateTime).Value = dtpDeLa.Value.Date.Add(New TimeSpan(dtpDeLa.Value.Hour, dtpDeLa.Value.Minute, dtpDeLa.Value.Second))
            ' The end bound is moved to 23:59:59 so that BETWEEN still includes invoices dated
            ' later on the last day.
            da.SelectCommand.Parameters.Add("@PanaLa", SqlDbType.DateTime).Value = dtpPanaLa.Value.Date.Add(New TimeSpan(23, 59, 59))
            cb = New SqlCommandBuilder(da)

            dt = New DataTable
            dt.Locale = CultureInfo.InvariantCulture

            da.Fill(dt)
            Me.DataGridView1.DataSource = dt
            Me.Text = "Situație facturi emise (" & dtpDeLa.Text & " - " & dtpPanaLa.Text & ")"

            ' Cells 7, 8 and 9 are the invoice value, paid and remaining columns, counted by their
            ' position in the SELECT list, so reordering that list changes what gets summed. Each
            ' amount is rounded to 2 decimals before it is added. A NULL amount makes CDbl throw,
            ' which sends control to the Catch block.
            For i = 0 To Me.DataGridView1.Rows.Count - 1
                nSuma1 += System.Math.Round(CDbl(DataGridView1.Rows(i).Cells(7).Value), 2)
                nSuma2 += System.Math.Round(CDbl(DataGridView1.Rows(i).Cells(8).Value), 2)
                nSuma3 += System.Math.Round(CDbl(DataGridView1.Rows(i).Cells(9).Value), 2)
            Next

            ' Labels 6, 5 and 2 show the invoice value, paid and remaining totals, formatted with
            ' the shared sZecimale format.
            ToolStripStatusLabel6.Text = nSuma1.ToString(sZecimale) & " LEI"
            ToolStripStatusLabel5.Text = nSuma2.ToString(sZecimale) & " LEI"
            ToolStripStatusLabel2.Text = nSuma3.ToString(sZecimale) & " LEI"

            Me.Cursor = Cursors.Arrow
        Catch myerror As Exception
            ' The cursor is restored on both the success and error paths, because the wait cursor
            ' was set before the Try block.
            Me.Cursor = Cursors.Arrow
            MsgBox("Eroare: " & vbCrLf _
                & "Sursă: " & myerror.Source & vbCrLf & _
                   "Mesaj: " & myerror.Message, MsgBoxStyle.Exclamation, _
                   "Eroare la conexiune!")
        Finally
            ' The connection is closed in Finally, so it is released whether or not the query or
            ' the totals loop throws.
            oConn.Close()
            oConn.Dispose()
        End Try
    End Sub

    Private Sub dtpDeLa_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtpDeLa.ValueChanged
        GenereazaRaport()
    End Sub

    Private Sub dtpPanaLa_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtpPanaLa.ValueChanged
        GenereazaRaport()
    End Sub

    Private Sub ToolStripButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton3.Click
        frmSituatieFacturiEmiseTip.ShowDialog()
    End Sub
End Class
