' Shows issued invoices from SituatieFacturi filtered by payment status and a date range, totals
' their value, paid and remaining amounts, and lets the grid be exported or e-mailed. Two date
' pickers are hosted in the tool strip at load. Any change to either picker or to the status combo
' reruns GenereazaRaport, which requeries the database, rebinds the grid and recomputes the three
' status-bar totals. Selecting the first combo item in Load and setting both dates in Shown each
' raise change events, so the report is usually built several times while the form opens, the last
' time for the current month.
Imports ixmeLia.General
Imports System.Data
Imports System.Data.SqlClient
Imports System.Globalization.CultureInfo

Public Class frmSituatieFacturiEmisePerStatus
    ''' <summary>
    ''' Created here and placed in ToolStrip1 by the Load handler through ToolStripControlHost;
    ''' WithEvents is what lets the ValueChanged handlers below refresh the report.
    ''' </summary>
    Private WithEvents dtpDeLa As New System.Windows.Forms.DateTimePicker
    Private WithEvents dtpPanaLa As New System.Windows.Forms.DateTimePicker

    Private Sub frmSituatieFacturiEmisePerStatus_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Dim ToolStripLabel1 As New ToolStripLabel
        ToolStripLabel1.Text = "De la:"
        ToolStrip1.Items.Add(ToolStripLabel1)
        ToolStrip1.Items.Add(New ToolStripControlHost(dtpDeLa))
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
        ' Mono a asezat bara cand pickerul avea inca latimea implicita (200) si nu o reaseaza singur; altfel pickerul
        ' trece in overflow si e desenat peste primele butoane
        ToolStrip1.PerformLayout()
        ' Setting index 0 raises SelectedIndexChanged, so a report already runs here while both
        ' pickers still hold their default value; an empty combo leaves no status chosen.
        If ToolStripComboBox1.Items.Count <> 0 Then
            ToolStripComboBox1.SelectedIndex = 0
        End If
    End Sub

    Private Sub frmSituatieFacturiEmisePerStatus_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Me.Dispose()
    End Sub

    Private Sub frmSituatieFacturiEmisePerStatus_Shown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Shown
        ' Day 0 of the next month is the last day of this one: in May, month 6 day 0 gives 31 May;
        ' in December, month 13 rolls into January of the next year, so day 0 still gives 31
        ' December. Each assignment that changes the value reruns the report.
        dtpDeLa.Value = DateSerial(Year(Now), Month(Now), 1)
        dtpPanaLa.Value = DateSerial(Year(Now), Month(Now) + 1, 0)
    End Sub

    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        SaveFileDialog1.FileName = "document"
        SaveFileDialog1.Title = "Exportă"
        SaveFileDialog1.InitialDirectory = Application.StartupPath
        ' FilterIndex 1 preselects HTML, but the export chosen below depends only on how the final
        ' file name ends.
        SaveFileDialog1.Filter = "HTML - Fisier Hyper Text Markup Language|*.html|TXT - Fisier text|*.txt|XML - Foaie de calcul XML|*.xml"
        SaveFileDialog1.FilterIndex = 1
        SaveFileDialog1.RestoreDirectory = True
        If SaveFileDialog1.ShowDialog() = DialogResult.OK Then
            Try
                ' The extension match is case-insensitive; a name ending otherwise exports nothing
                ' and shows the error message.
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
        General.nRapNum = 42
        frmEMail.ShowDialog()
    End Sub

    Private Sub GenereazaRaport()
        Me.Cursor = Cursors.WaitCursor
        Dim v, vi, ri As Double
        ' Unbinding first means the grid shows none of the previous rows if the connection or
        ' query then fails.
        DataGridView1.DataSource = Nothing
        Dim DBConnString As String = My.Settings.pelvoDorConnectionString
        Dim con As New SqlConnection(DBConnString)
        Try
            con.Open()
            Dim sql As String
            Dim nStatus As Integer = 0
            ' The status code follows the combo's displayed text; text matching none of the three
            ' cases keeps 0, the same as "Neîncasate".
            Select Case ToolStripComboBox1.Text
                Case "Încasate"
                    nStatus = 2
                Case "Parțial încasate"
                    nStatus = 1
                Case "Neîncasate"
                    nStatus = 0
            End Select
            sql = "SELECT Serie AS [Serie factură], Numar AS [Număr factură], " & _
                "CONVERT(CHAR(10), Data, 104) AS [Dată factură], " & _
                "CONVERT(CHAR(10), DataScadenta, 104) AS [Dată scadentă], " & _
                "Cumparator AS [Cumpărător], NrRegCom AS [Nr. ordine Reg. Com.], " & _
                "CIF_CNP AS [CIF / CNP], " & _
                "Valoare AS [Valoare factură], Achitat, Rest AS [Rest de încasat] " & _
                "FROM SituatieFacturi WHERE Status=@Status" & _
                " AND Data BETWEEN @DeLa AND @PanaLa"
            DataGridView1.Columns.Clear()
            Dim da As New SqlDataAdapter(sql, con)
            da.SelectCommand.Parameters.AddWithValue("@Status", nStatus)
            ' The lower bound keeps the picker's time of day; after Shown it is midnight, so the
            ' first day is included whole.
            da.SelectCommand.Parameters.AddWithValue("@DeLa", dtpDeLa.Value)
            ' The upper bound is the chosen day at 23:59:59, e.g. 31.05 becomes 31.05 23:59:59, so
            ' BETWEEN takes that day's invoices up to that second.
            da.SelectCommand.Parameters.AddWithValue("@PanaLa", dtpPanaLa.Value.Date.AddHours(23).AddMinutes(59).AddSeconds(59))
            Dim cb As New SqlCommandBuilder(da)
            Dim dt As New DataTable
            With dt
                ' An invariant locale keeps the table's string comparisons independent of the
                ' user's regional settings.
                .Locale = InvariantCulture
            End With
            da.Fill(dt)
            DataGridView1.DataSource = dt
            Text = "Situație facturi emise / status (" & dtpDeLa.Text & " - " & dtpPanaLa.Text & ")"

            ' Cells 7, 8 and 9 are Valoare, Achitat and Rest by their position in the SELECT list,
            ' so reordering its columns changes what is totalled. Each cell is rounded before
            ' adding: two values of 1.004 sum to 2.00, not 2.01. A DBNull cell makes CDbl throw
            ' into the Catch, leaving the status-bar labels with their previous text.
            For r As Integer = 0 To DataGridView1.Rows.Count - 1
                v += Math.Round(CDbl(DataGridView1.Rows(r).Cells(7).Value), 2)
                vi += Math.Round(CDbl(DataGridView1.Rows(r).Cells(8).Value), 2)
                ri += Math.Round(CDbl(DataGridView1.Rows(r).Cells(9).Value), 2)
            Next
            ToolStripStatusLabel6.Text = v.ToString(General.sZecimale) & " LEI"
            ToolStripStatusLabel5.Text = vi.ToString(General.sZecimale) & " LEI"
            ToolStripStatusLabel2.Text = ri.ToString(General.sZecimale) & " LEI"
            Me.Cursor = Cursors.Arrow
        Catch ex As Exception
            ' The cursor must be restored here as well, since Finally only closes the connection.
            Me.Cursor = Cursors.Arrow
            MsgBox("Eroare: " & vbCrLf & "Sursă: " & ex.Source & vbCrLf & "Mesaj: " & ex.Message, MsgBoxStyle.Exclamation, "Eroare la conexiune!")
        Finally
            ' Runs on every path, including when Open itself throws.
            con.Close()
            con.Dispose()
        End Try
    End Sub

    Private Sub dtpDeLa_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtpDeLa.ValueChanged
        ' Also fires when Shown sets the start of the month.
        GenereazaRaport()
    End Sub

    Private Sub dtpPanaLa_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtpPanaLa.ValueChanged
        ' Also fires when Shown sets the end of the month.
        GenereazaRaport()
    End Sub

    Private Sub ToolStripComboBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripComboBox1.SelectedIndexChanged
        ' Runs for user choices and for the index set in Load.
        GenereazaRaport()
    End Sub

    Private Sub ToolStripButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton3.Click
        ' Opened modally; this report is not regenerated when that dialog closes.
        frmSituatieFacturiEmisePerStatusTip.ShowDialog()
    End Sub
End Class
