' Builds a per-buyer report over the Avize table inside a Windows Forms window, with two date
' pickers added to the tool strip at run time. Load fills the combo box with buyers and selects
' the first one. Shown then moves the pickers to the current month. Every change of buyer or of
' either date calls GenereazaRaport, so the grid may be rebuilt several times while the form
' opens. GenereazaRaport queries the database, binds the grid and writes the summed totals to the
' status bar. The buttons export the grid to a file, open the e-mail form, or open a second modal
' form.
Imports System.Data.SqlClient
Imports System.Globalization

Public Class frmRaportAvizeEmisePerCumparator
    ''' <summary>
    ''' Both pickers are created in code rather than in the designer, and WithEvents lets the
    ''' Handles clauses below bind their ValueChanged events.
    ''' </summary>
    Dim WithEvents dtpDeLa As New DateTimePicker
    Dim WithEvents dtpPanaLa As New DateTimePicker

    Private Sub frmRaportAvizeEmisePerCumparator_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Pune DateTimePicker-ele pe ToolStripa
        Dim tslDeLa As New ToolStripLabel
        tslDeLa.Text = "De la:"
        ToolStrip1.Items.Add(tslDeLa)
        ' ToolStripControlHost wraps an ordinary control so it can sit in a ToolStrip; each Add
        ' appends after the items already on the strip.
        ToolStrip1.Items.Add(New ToolStripControlHost(dtpDeLa))
        dtpDeLa.Format = DateTimePickerFormat.Custom
        dtpDeLa.CustomFormat = "dd.MM.yyyy"
        dtpDeLa.Width = 120

        Dim tslPanaLa As New ToolStripLabel
        tslPanaLa.Text = "Până la:"
        ToolStrip1.Items.Add(tslPanaLa)
        ToolStrip1.Items.Add(New ToolStripControlHost(dtpPanaLa))
        dtpPanaLa.Format = DateTimePickerFormat.Custom
        dtpPanaLa.CustomFormat = "dd.MM.yyyy"
        dtpPanaLa.Width = 120
        ' Mono a asezat bara cand pickerul avea inca latimea implicita (200) si nu o reaseaza singur; altfel pickerul
        ' trece in overflow si e desenat peste primele butoane
        ToolStrip1.PerformLayout()

        ' Populeaza ToolStripComboBox1 cu toti cumparatorii
        PopuleazaComboBoxCuTotiCumparatorii(ToolStripComboBox1)
        ' Setting SelectedIndex raises SelectedIndexChanged, so the first report runs here while
        ' the pickers still hold their initial values; the count check avoids an out-of-range
        ' index when no buyers were read.
        If ToolStripComboBox1.Items.Count <> 0 Then ToolStripComboBox1.SelectedIndex = 0
    End Sub

    Private Sub frmRaportAvizeEmisePerCumparator_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Nimicim...
        MyBase.Dispose()
    End Sub

    Private Sub frmRaportAvizeEmisePerCumparator_Shown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Shown
        ' De la 1-a a lunii curente
        dtpDeLa.Value = DateSerial(Year(Now), Month(Now), 1)
        ' Pana la 0-a a urmatoarei luni
        dtpPanaLa.Value = DateSerial(Year(Now), Month(Now) + 1, 0)
    End Sub

    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        ' Exporta raportul in fisiere XML, HTML, TXT
        SaveFileDialog1.FileName = "document"
        SaveFileDialog1.Title = "Exportă"
        SaveFileDialog1.InitialDirectory = Application.StartupPath
        SaveFileDialog1.Filter = "HTML - Fisier Hyper Text Markup Language|*.html" & _
                                 "|TXT - Fisier text|*.txt" & _
                                 "|XML - Foaie de calcul XML|*.xml"
        SaveFileDialog1.FilterIndex = 1
        SaveFileDialog1.RestoreDirectory = True
        If SaveFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            Try
                ' The choice of exporter rests only on the typed file name's ending, compared
                ' case-insensitively, so a name with another ending shows the same error as an
                ' exception thrown by an exporter.
                If LCase(Strings.Right(SaveFileDialog1.FileName, 5)) = ".html" Then
                    ExportaHTML(SaveFileDialog1.FileName, DataGridView1, Text)
                ElseIf LCase(Strings.Right(SaveFileDialog1.FileName, 4)) = ".txt" Then
                    ExportaTXT(SaveFileDialog1.FileName, DataGridView1, Text)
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
        ' Expediaza raportul prin E-mail
        nRapNum = 32
        frmEMail.ShowDialog()
    End Sub

    Private Sub GenereazaRaport()
        Me.Cursor = Cursors.WaitCursor

        ' Unbinding first and then clearing the columns below keeps columns from an earlier result
        ' out of the new binding.
        DataGridView1.DataSource = Nothing

        Dim cnString As String = My.Settings.pelvoDorConnectionString
        Dim con As New SqlConnection(cnString)
        Dim sql As String
        Dim da As SqlDataAdapter
        Dim scb As SqlCommandBuilder
        Dim dt As DataTable
        Dim nRows As Integer
        Dim s As Double
        Try
            con.Open()

            ' Populeaza DataGridView1 cu avizele cumparatorului selectat pe perioada selectata
            sql = "SELECT Serie, Numar AS [Număr], CONVERT(CHAR(10), Data, 104) AS [Data]" & _
                  ", Cumparator AS [Cumpărător], NrRegCom AS [Nr. ordine Reg. Com.]" & _
                  ", CIF_CNP AS [CIF / CNP], Total" & _
                  " FROM Avize" & _
                  " WHERE Status<>1 AND Cumparator=@Cumparator" & _
                  " AND Data BETWEEN @DeLa AND @PanaLa"

            DataGridView1.Columns.Clear()
            da = New SqlDataAdapter(sql, con)
            ' The combo's Text is used rather than SelectedItem, so whatever text is in the box is
            ' what gets matched.
            da.SelectCommand.Parameters.AddWithValue("@Cumparator", ToolStripComboBox1.Text)
            da.SelectCommand.Parameters.AddWithValue("@DeLa", dtpDeLa.Value)
            ' The end bound is pushed to 23:59:59 of the chosen day so BETWEEN includes rows
            ' stamped any time that day, e.g. 31.03 becomes 31.03 23:59:59. The start bound is
            ' passed as the picker's full value.
            da.SelectCommand.Parameters.AddWithValue("@PanaLa", dtpPanaLa.Value.Date.AddHours(23).AddMinutes(59).AddSeconds(59))
            scb = New SqlCommandBuilder(da)
            dt = New DataTable
            ' The invariant locale keeps the table's culture-sensitive operations independent of
            ' the machine's regional settings.
            dt.Locale = CultureInfo.InvariantCulture
            da.Fill(dt)
            DataGridView1.DataSource = dt

            Me.Text = "Raport avize emise / cumpărător (" & dtpDeLa.Text & " - " & dtpPanaLa.Text & ")"

            ' Sumarizeaza total pentru coloana 6 - "Total"
            nRows = DataGridView1.Rows.Count - 1
            For r As Integer = 0 To nRows
                ' Index 6 is Total in the SELECT order (Serie 0 through CIF / CNP 5). Each value
                ' is rounded to 2 decimals before it is added, and with no rows nRows is -1, so
                ' the loop is skipped and the label shows 0.
                s += Math.Round(CDbl(DataGridView1.Rows(r).Cells(6).Value), 2) ' 2 - Numar de zecimale
            Next r
            ' The sum is formatted with sZecimale and followed by the currency text.
            ToolStripStatusLabel2.Text = s.ToString(sZecimale) & " LEI"

            Me.Cursor = Cursors.Arrow

        Catch ex As Exception
            Me.Cursor = Cursors.Arrow
            MsgBox("Eroare: " & vbNewLine & "Sursă: " & ex.Source & vbNewLine & "Mesaj: " & ex.Message, MsgBoxStyle.Exclamation, "Eroare la conexiune!")
        Finally
            ' The connection is closed and disposed on both the success and the error path; the
            ' cursor is reset separately in each branch above.
            con.Close()
            con.Dispose()
        End Try
    End Sub

    Private Sub dtpDeLa_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtpDeLa.ValueChanged
        ' Data este modificată
        GenereazaRaport()
    End Sub

    Private Sub dtpPanaLa_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtpPanaLa.ValueChanged
        ' Data este modificată
        GenereazaRaport()
    End Sub

    Private Sub PopuleazaComboBoxCuTotiCumparatorii(ByVal cbComboBox As ToolStripComboBox)
        ' Aduna o lista cu din SINGUR(!!!) tabel (Avize) toti cumparatorii si populeaza ComboBox-ul cu ei
        Dim cnString As String = My.Settings.pelvoDorConnectionString
        Dim drReader As SqlDataReader
        Dim cmCommand As New SqlCommand
        Me.Cursor = Cursors.WaitCursor
        Dim con As New SqlConnection(cnString)
        Try
            con.Open()
            cmCommand = con.CreateCommand
            ' The query uses the same Status<>1 filter as the report, so each listed buyer has at
            ' least one such row, though not necessarily one in the chosen period.
            cmCommand.CommandText = "SELECT DISTINCT Cumparator FROM Avize WHERE Status<>1"
            drReader = cmCommand.ExecuteReader
            ' The items are cleared before filling so a repeated call does not duplicate entries.
            cbComboBox.Items.Clear()
            While drReader.Read
                cbComboBox.Items.Add(drReader.Item(0).ToString)
            End While
            drReader.Close()
            Me.Cursor = Cursors.Arrow

        Catch ex As Exception
            Me.Cursor = Cursors.Arrow
            MsgBox("Eroare (PopuleazaComboBoxCuTotiCumparatorii): " & vbNewLine & "Sursă: " & ex.Source & vbNewLine & _
                   "Mesaj: " & ex.Message, MsgBoxStyle.Exclamation, "pelvoDor PRO")
        Finally
            con.Close()
            con.Dispose()
            ' The command created by CreateCommand replaces the one built at declaration, and the
            ' Finally block disposes whichever the variable holds.
            cmCommand.Dispose()
        End Try
    End Sub

    Private Sub ToolStripComboBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripComboBox1.SelectedIndexChanged
        ' Cumparatorul este modificată
        GenereazaRaport()
    End Sub

    Private Sub ToolStripButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton3.Click
        ' The form's default instance is shown modally, so this window waits until it closes.
        frmRaportAvizeEmisePerCumparatorTip.ShowDialog()
    End Sub
End Class
