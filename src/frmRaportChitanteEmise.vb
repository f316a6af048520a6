''' <summary>
''' Lists issued receipts from the Chitante table whose Data falls in a chosen date range, skipping
''' rows with Status 1, and shows their summed total in LEI in the status bar. Two date pickers,
''' created as fields, are hosted in the toolstrip during Load. Shown then sets them to the first
''' and last day of the current month. Each value change reruns GenereazaRaport, so setting both
''' pickers normally queries twice. Toolbar buttons export the grid to HTML, TXT or XML by file
''' extension, or open the e-mail and receipt-type dialogs.
''' </summary>
Public Class frmRaportChitanteEmise

    Private Sub frmRaportChitanteEmise_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim lbl1 As New ToolStripLabel()
        lbl1.Text = "De la:"
        ToolStrip1.Items.Add(lbl1)
        ' ToolStripControlHost wraps the picker so it can sit among the toolstrip items; the
        ' picker already exists here because field initializers run when the form is constructed.
        ToolStrip1.Items.Add(New ToolStripControlHost(dtpDeLa))
        dtpDeLa.Format = DateTimePickerFormat.Custom
        dtpDeLa.CustomFormat = "dd.MM.yyyy"
        dtpDeLa.Width = 120
        Dim lbl2 As New ToolStripLabel()
        lbl2.Text = "Până la:"
        ToolStrip1.Items.Add(lbl2)
        ToolStrip1.Items.Add(New ToolStripControlHost(dtpPanaLa))
        dtpPanaLa.Format = DateTimePickerFormat.Custom
        dtpPanaLa.CustomFormat = "dd.MM.yyyy"
        dtpPanaLa.Width = 120
    End Sub

    Private Sub frmRaportChitanteEmise_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Me.Dispose()
    End Sub

    Private WithEvents dtpDeLa As New System.Windows.Forms.DateTimePicker
    Private WithEvents dtpPanaLa As New DateTimePicker


    Private Sub frmRaportChitanteEmise_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        ' Day 1 gives midnight on the first of the current month.
        dtpDeLa.Value = DateSerial(Year(Date.Now), Month(Date.Now), 1)
        ' Day 0 of the next month rolls back to the last day of this month; for month 12, month 13
        ' becomes January of the next year and day 0 steps back to 31 December.
        dtpPanaLa.Value = DateSerial(Year(Date.Now), Month(Date.Now) + 1, 0)
    End Sub

    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        SaveFileDialog1.FileName = "document"
        SaveFileDialog1.Title = "Exportă"
        SaveFileDialog1.InitialDirectory = Application.StartupPath
        SaveFileDialog1.Filter = "HTML - Fisier Hyper Text Markup Language|*.html" & "|TXT - Fisier text|*.txt|XML - Foaie de calcul XML|*.xml"
        SaveFileDialog1.FilterIndex = 1
        SaveFileDialog1.RestoreDirectory = True
        If SaveFileDialog1.ShowDialog() = DialogResult.OK Then
            Try
                ' Extensions are compared case-insensitively; a file name matching none of them
                ' writes nothing.
                If LCase(Strings.Right(SaveFileDialog1.FileName, 5)) = ".html" Then
                    ' Me.Text carries the date range written by GenereazaRaport, so the export
                    ' title names the period shown.
                    ExportaHTML(SaveFileDialog1.FileName, DataGridView1, Me.Text)
                ElseIf LCase(Strings.Right(SaveFileDialog1.FileName, 4)) = ".txt" Then
                    ExportaTXT(SaveFileDialog1.FileName, DataGridView1, Me.Text)
                ElseIf LCase(Strings.Right(SaveFileDialog1.FileName, 4)) = ".xml" Then
                    ExportXML(SaveFileDialog1.FileName, Me.DataGridView1)
                Else
                    MessageBox.Show("A apărut o eroare la exportul fişierului!", "Eroare la export", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
                End If
            Catch ex As Exception
                MessageBox.Show("A apărut o eroare la exportul fişierului!", "Eroare la export", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
                Exit Sub
            End Try
        End If
    End Sub

    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        ' The shared nRapNum is set to 24 before frmEMail opens modally.
        nRapNum = 24
        frmEMail.ShowDialog()
    End Sub

    Private Sub GenereazaRaport()
        Dim con As String
        Dim n As Double
        Me.Cursor = Cursors.WaitCursor
        ' Unbinding first means that if the query fails, no stale rows from the previous range
        ' remain.
        DataGridView1.DataSource = Nothing
        con = My.Settings.pelvoDorConnectionString
        Dim Connection As New SqlClient.SqlConnection(con)
        Try
            Connection.Open()
            ' Style 104 renders Data as dd.mm.yyyy text, and Total converts Suma by
            ' EchivalentaLEI, rounded to two decimals.
            Dim selectSQL As String = "SELECT Serie, Numar AS [Număr], " & _
                                      "CONVERT(CHAR(10), Data, 104) AS [Data], " & _
                                      "Cumparator AS [Cumpărător], NrRegCom AS [Nr. ordine Reg. Com.], CIF_CNP AS [CIF / CNP], CONVERT(DECIMAL(10,2),Suma*EchivalentaLEI) AS [Total] " & _
                                      "FROM Chitante WHERE Status<>1 AND Data BETWEEN @DeLa AND @PanaLa"
            ' Removes the columns generated by the previous binding so the new table regenerates
            ' them.
            DataGridView1.Columns.Clear()
            Dim adapter As New SqlClient.SqlDataAdapter(selectSQL, Connection)
            adapter.SelectCommand.Parameters.AddWithValue("@DeLa", dtpDeLa.Value)
            ' The end bound is pushed to 23:59:59 so BETWEEN still includes receipts timestamped
            ' later on the last chosen day.
            adapter.SelectCommand.Parameters.AddWithValue("@PanaLa", dtpPanaLa.Value.Date.Add(New TimeSpan(23, 59, 59)))
            Dim builder As New SqlClient.SqlCommandBuilder(adapter)
            Dim table As New DataTable
            table.Locale = System.Globalization.CultureInfo.InvariantCulture
            adapter.Fill(table)
            DataGridView1.DataSource = table
            Me.Text = "Raport chitanţe emise (" & dtpDeLa.Text & " - " & dtpPanaLa.Text & ")"
            Dim j As Integer
            For j = 0 To DataGridView1.Rows.Count - 1
                ' Index 6 is the Total column, the seventh in the SELECT, so reordering the query
                ' breaks this sum. For example, totals 12.50 and 7.25 give 19.75. An empty result
                ' leaves n at 0.
                n = n + (Math.Round(CDbl(DataGridView1.Rows(j).Cells(6).Value), 2))
            Next
            ToolStripStatusLabel2.Text = n.ToString(sZecimale) & " LEI"
            Me.Cursor = Cursors.Arrow
        Catch ex As Exception
            ' The cursor is reset here as well, because the exception skips the reset in the Try
            ' block.
            Me.Cursor = Cursors.Arrow
            MsgBox("Eroare: " & Chr(13) & Chr(10) & "Sursă: " & _
            ex.Source & Chr(13) & Chr(10) & _
            "Mesaj: " & ex.Message, _
            MsgBoxStyle.Exclamation, "Eroare la conexiune!")
        Finally
            ' Finally closes and disposes the connection whether the query succeeded or failed.
            Connection.Close()
            Connection.Dispose()
        End Try
    End Sub

    Private Sub dtpDeLa_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtpDeLa.ValueChanged
        ' Any change to either bound rebuilds the whole report from the database.
        GenereazaRaport()
    End Sub

    Private Sub dtpPanaLa_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtpPanaLa.ValueChanged
        GenereazaRaport()
    End Sub

    Private Sub ToolStripButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton3.Click
        ' Opens frmRaportChitanteEmiseTip modally.
        frmRaportChitanteEmiseTip.ShowDialog()
    End Sub
End Class
