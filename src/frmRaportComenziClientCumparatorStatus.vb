' Builds a report of client orders for one buyer, one status and a date range, shown in a grid
' with a summed total, and lets the user export or send it. Load hosts two date pickers in the
' toolbar and fills both combo boxes from the distinct values in ComenziClient. Shown then sets
' the range to the current month. Every picker change or combo selection calls GenereazaRaport,
' which requeries the table and refreshes the grid, the window title and the status-bar sum. The
' exports read the grid and title as they stand.
Imports System.Data.SqlClient
Public Class frmRaportComenziClientCumparatorStatus

    ''' <summary>
    ''' The pickers are created in code rather than on the designer surface, so WithEvents is what
    ''' lets the ValueChanged handlers below attach to them; they appear on screen only once Load
    ''' wraps them in ToolStripControlHost items.
    ''' </summary>
    Private WithEvents dtpDeLa As New DateTimePicker
    Private WithEvents dtpPanaLa As New DateTimePicker

    Private Sub frmRaportComenziClientCumparatorStatus_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Dim deLa As New ToolStripLabel
        deLa.Text = "De la:"
        Me.ToolStrip1.Items.Add(deLa)
        Me.ToolStrip1.Items.Add(New ToolStripControlHost(dtpDeLa))
        dtpDeLa.Format = DateTimePickerFormat.Custom
        dtpDeLa.CustomFormat = "dd.MM.yyyy"
        dtpDeLa.Width = 80

        Dim panaLa As New ToolStripLabel
        panaLa.Text = "Până la:"
        Me.ToolStrip1.Items.Add(panaLa)
        Me.ToolStrip1.Items.Add(New ToolStripControlHost(dtpPanaLa))
        dtpPanaLa.Format = DateTimePickerFormat.Custom
        dtpPanaLa.CustomFormat = "dd.MM.yyyy"
        dtpPanaLa.Width = 80
        ' Mono a asezat bara cand pickerul avea inca latimea implicita (200) si nu o reaseaza singur; altfel pickerul
        ' trece in overflow si e desenat peste primele butoane
        ToolStrip1.PerformLayout()

        ' Setting SelectedIndex raises SelectedIndexChanged and so runs the report; this happens
        ' before the status list is filled, so that first run has an empty status text. If the
        ' query returned no buyers, nothing is selected and the combo text stays empty.
        Call PopuleazaComboBoxCuTotiCumparatorii(ToolStripComboBox1)
        If ToolStripComboBox1.Items.Count <> 0 Then
            ToolStripComboBox1.SelectedIndex = 0
        End If

        Call PopuleazaComboBoxCuStatusComenziClient(ToolStripComboBox2)
        If ToolStripComboBox2.Items.Count <> 0 Then
            ToolStripComboBox2.SelectedIndex = 0
        End If

    End Sub

    Private Sub frmRaportComenziClientCumparatorStatus_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Disposing here releases the form together with the picker instances it created in code.
        Me.Dispose()
    End Sub

    Private Sub frmRaportComenziClientCumparatorStatus_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        ' Shown runs after Load, so both combos are already filled when these assignments raise
        ' ValueChanged and regenerate the report for the new range.
        dtpDeLa.Value = DateSerial(Year(Now), Month(Now), 1)
        ' Day 0 of the next month rolls back to the last day of the current month; for month 12
        ' the call gets month 13, which DateSerial carries into the next year before stepping back
        ' to the last day of December.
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
                ' The extension match ignores case, so a name ending in any other way writes
                ' no file.
                If LCase(Microsoft.VisualBasic.Right(SaveFileDialog1.FileName, 5)) = ".html" Then
                    ExportaHTML(SaveFileDialog1.FileName, DataGridView1, Me.Text)
                ElseIf LCase(Microsoft.VisualBasic.Right(SaveFileDialog1.FileName, 4)) = ".txt" Then
                    ExportaTXT(SaveFileDialog1.FileName, DataGridView1, Me.Text)
                ElseIf LCase(Microsoft.VisualBasic.Right(SaveFileDialog1.FileName, 4)) = ".xml" Then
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
        ' nRapNum is shared state set just before the modal email form opens, so that form can
        ' tell which report it is handling.
        nRapNum = 40
        frmEMail.ShowDialog()
    End Sub

    Private Sub GenereazaRaport()

        ' The cursor is reset separately in the success path and in the catch block, so it returns
        ' to the arrow whichever way the query ends.
        Me.Cursor = Cursors.WaitCursor

        ' Unbinding first lets Columns.Clear remove the columns generated by the previous binding.
        DataGridView1.DataSource = Nothing
        Dim cn As String = My.Settings.pelvoDorConnectionString
        Dim conn As New SqlConnection(cn)
        Dim sSql As String

        Try
            conn.Open()
            ' Total is the eighth selected column, which is why the sum below reads cell index 7;
            ' reordering this list must keep that index in step. BETWEEN includes both ends of the
            ' range.
            sSql = "SELECT Status, Numar AS [Număr], CONVERT(CHAR(10), Data, 104) AS [Data], CONVERT(CHAR(10), TermenDeLivrare, 104) AS [Termen de livrare], Cumparator AS [Cumpărător], NrRegCom AS [Nr. ordine Reg. Com.], CIF_CNP AS [CIF / CNP], Total FROM ComenziClient WHERE Status=@Status AND Cumparator=@Cumparator AND Data BETWEEN @DeLa AND @PanaLa"
            DataGridView1.Columns.Clear()
            Dim da As New SqlDataAdapter(sSql, conn)
            ' Buyer and status are matched exactly against the combo text, including when that
            ' text is empty.
            da.SelectCommand.Parameters.AddWithValue("@Status", ToolStripComboBox2.Text)
            da.SelectCommand.Parameters.AddWithValue("@Cumparator", ToolStripComboBox1.Text)
            ' Only the sub-second ticks are dropped, so a value of 10:15:30.750 becomes 10:15:30;
            ' any time of day the picker holds is kept as the lower bound.
            da.SelectCommand.Parameters.AddWithValue("@DeLa", dtpDeLa.Value.AddTicks(-(dtpDeLa.Value.Ticks Mod TimeSpan.TicksPerSecond)))
            ' Extending the upper bound to 23:59:59 lets orders dated at any whole second on the
            ' last day fall inside the range.
            da.SelectCommand.Parameters.AddWithValue("@PanaLa", dtpPanaLa.Value.Date.Add(New TimeSpan(23, 59, 59)))
            Dim cb As New SqlCommandBuilder(da)
            Dim dt As New DataTable
            ' The invariant locale keeps the table's own sorting and string comparisons the same
            ' under any regional setting.
            dt.Locale = System.Globalization.CultureInfo.InvariantCulture
            da.Fill(dt)
            DataGridView1.DataSource = dt
            ' The title is also passed to the HTML and TXT exports, and it changes only when the
            ' query succeeds.
            ' in Mono, Text e gol la un DateTimePicker fara handle (cel ajuns in overflow-ul barei), deci data se formateaza din Value
            Text = "Raport comenzi client / cumpărător / status (" + dtpDeLa.Value.ToString(dtpDeLa.CustomFormat) + " - " + dtpPanaLa.Value.ToString(dtpPanaLa.CustomFormat) + ")"
            Dim i As Integer
            Dim suma As Double
            ' Each total is rounded to two decimals before it is added, so 2.334 and 1.226 add up
            ' as 2.33 + 1.23 = 3.56. A value that CDbl cannot convert throws and ends in the catch
            ' message.
            For i = 0 To DataGridView1.Rows.Count - 1
                suma = suma + Math.Round(CDbl(DataGridView1.Rows(i).Cells(7).Value), 2)
            Next
            ' The number format comes from sZecimale, which is declared outside this form.
            ToolStripStatusLabel2.Text = suma.ToString(sZecimale) + " LEI"

            Me.Cursor = Cursors.Arrow

        Catch ex As Exception
            Me.Cursor = Cursors.Arrow
            MsgBox("Eroare: " & vbCrLf & _
                   "Sursă: " & ex.Source & vbCrLf & _
                   "Mesaj: " & ex.Message, MsgBoxStyle.Exclamation, "Eroare la conexiune!")
        Finally
            ' Finally closes the connection whether the query succeeded or threw.
            conn.Close()
            conn.Dispose()
        End Try

    End Sub

    ''' <summary>
    ''' Each change to either picker reruns the full query; setting both dates in Shown therefore
    ''' runs it twice.
    ''' </summary>
    Private Sub dtpDeLa_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtpDeLa.ValueChanged
        Call GenereazaRaport()
    End Sub

    Private Sub dtpPanaLa_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtpPanaLa.ValueChanged
        Call GenereazaRaport()
    End Sub

    ''' <summary>
    ''' The combo is cleared only after the reader opens, so a failed connection leaves any earlier
    ''' items in place. Fill order follows whatever order the DISTINCT query returns.
    ''' </summary>
    Private Sub PopuleazaComboBoxCuTotiCumparatorii(ByVal cbComboBox As ToolStripComboBox)

        Dim cn As String = My.Settings.pelvoDorConnectionString
        Dim cmd As New SqlCommand
        Dim conn As SqlConnection

        Me.Cursor = Cursors.WaitCursor
        conn = New SqlConnection(cn)
        Try
            conn.Open()
            cmd = conn.CreateCommand()
            cmd.CommandText = "SELECT DISTINCT Cumparator FROM ComenziClient"
            Dim rdr As SqlDataReader = cmd.ExecuteReader
            cbComboBox.Items.Clear()
            Do While rdr.Read
                cbComboBox.Items.Add(rdr.Item(0).ToString)
            Loop
            rdr.Close()
            Me.Cursor = Cursors.Arrow
        Catch ex As Exception
            Me.Cursor = Cursors.Arrow
            MsgBox("Eroare (PopuleazaComboBoxCuTotiCumparatorii): " & vbCrLf & _
                   "Sursă: " & ex.Source & vbCrLf & _
                   "Mesaj: " & ex.Message, MsgBoxStyle.Exclamation, "pelvoDor PRO")
        Finally
            conn.Close()
            conn.Dispose()
            ' The SqlCommand created at the declaration is replaced by CreateCommand, so only that
            ' second command is disposed here.
            cmd.Dispose()
        End Try
    End Sub

    Private Sub ToolStripComboBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripComboBox1.SelectedIndexChanged
        Call GenereazaRaport()
    End Sub

    ''' <summary>
    ''' Uses the same pattern as the buyer list, applied to the distinct order statuses.
    ''' </summary>
    Private Sub PopuleazaComboBoxCuStatusComenziClient(ByVal cbComboBox As ToolStripComboBox)

        Dim cn As String = My.Settings.pelvoDorConnectionString
        Dim cmd As New SqlCommand
        Dim conn As SqlConnection

        Me.Cursor = Cursors.WaitCursor
        conn = New SqlConnection(cn)
        Try
            conn.Open()
            cmd = conn.CreateCommand()
            cmd.CommandText = "SELECT DISTINCT Status FROM ComenziClient"
            Dim rdr As SqlDataReader = cmd.ExecuteReader
            cbComboBox.Items.Clear()
            Do While rdr.Read
                cbComboBox.Items.Add(rdr.Item(0).ToString)
            Loop
            rdr.Close()
            Me.Cursor = Cursors.Arrow
        Catch ex As Exception
            Me.Cursor = Cursors.Arrow
            MsgBox("Eroare (PopuleazaComboBoxCuStatusComenziClient): " & vbCrLf & _
                   "Sursă: " & ex.Source & vbCrLf & _
                   "Mesaj: " & ex.Message, MsgBoxStyle.Exclamation, "pelvoDor PRO")
        Finally
            conn.Close()
            conn.Dispose()
            cmd.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' Every status selection, including the one made on Load, regenerates the report.
    ''' </summary>
    Private Sub ToolStripComboBox2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripComboBox2.SelectedIndexChanged
        Call GenereazaRaport()
    End Sub

    Private Sub ToolStripButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton3.Click
        ' Opens a related report form modally; this form waits until it closes.
        frmRaportComenziClientCumparatorStatusTip.ShowDialog()
    End Sub
End Class
