''' <summary>
''' Shows the client orders whose Data falls between two dates in a grid, sums their Total into the
''' status bar, and lets the user export or mail the result. Load places two date pickers on the
''' tool strip, Shown sets them to the current month, and each change of either picker reruns
''' GenereazaRaport, which queries ComenziClient, rebinds the grid and retitles the form. Export
''' reads the grid and the form title, so it reflects the last report built.
''' </summary>
Public Class frmRaportComenziClient

    Private WithEvents dtpDeLa As New System.Windows.Forms.DateTimePicker
    Private WithEvents dtpPanaLa As New System.Windows.Forms.DateTimePicker

    Private Sub frmRaportComenziClient_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim lblDeLa As New System.Windows.Forms.ToolStripLabel
        lblDeLa.Text = "De la:"
        ToolStrip1.Items.Add(lblDeLa)
        ' The host wraps the picker so it can sit among tool strip items; items appear left to
        ' right in the order they are added, so each label precedes its picker.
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

    Private Sub frmRaportComenziClient_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Me.Dispose()
    End Sub

    Private Sub frmRaportComenziClient_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        dtpDeLa.Value = DateSerial(Year(Now), Month(Now), 1)
        ' Day 0 of the next month rolls back to the last day of the current one, and a month of 13
        ' rolls into January of the next year, so December gives the 31st and February in a leap
        ' year gives the 29th.
        dtpPanaLa.Value = DateSerial(Year(Now), Month(Now) + 1, 0)
    End Sub

    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        SaveFileDialog1.FileName = "document"
        SaveFileDialog1.Title = "Exportă"
        SaveFileDialog1.InitialDirectory = Application.StartupPath
        ' Filter entries are description and pattern pairs; FilterIndex 1 preselects the HTML
        ' entry.
        SaveFileDialog1.Filter = "HTML - Fisier Hyper Text Markup Language|*.html|" & _
                                 "TXT - Fisier text|*.txt|" & _
                                 "XML - Foaie de calcul XML|*.xml"
        SaveFileDialog1.FilterIndex = 1
        SaveFileDialog1.RestoreDirectory = True
        If SaveFileDialog1.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            Try
                ' The extension check ignores case. A name ending in anything else
                ' exports nothing and shows the error message.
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
        nRapNum = 37
        frmEMail.ShowDialog()
    End Sub

    Private Sub GenereazaRaport()
        Dim nCurentTotal As Double
        Me.Cursor = Cursors.WaitCursor
        ' Unbinding first leaves the grid empty rather than stale if the query below fails.
        DataGridView1.DataSource = Nothing
        'Conexiune----------------------------------------------------------------------
        Dim mySQLconn = My.Settings.pelvoDorConnectionString
        Dim myConnection As New SqlClient.SqlConnection(mySQLconn)
        Try
            myConnection.Open()
            Dim mySQLstr = "SELECT " & _
                           "Status, " & _
                           "Numar AS [Număr], " & _
                           "CONVERT(CHAR(10), Data, 104) AS [Data], " & _
                           "CONVERT(CHAR(10), TermenDeLivrare, 104) AS [Termen de livrare], " & _
                           "Cumparator AS [Cumpărător], " & _
                           "NrRegCom AS [Nr. ordine Reg. Com.], " & _
                           "CIF_CNP AS [CIF / CNP], " & _
                           "Total " & _
                           "FROM ComenziClient " & _
                           "WHERE Data BETWEEN @DeLa AND @PanaLa"

            DataGridView1.Columns.Clear()
            Dim myDataAdapter = New SqlClient.SqlDataAdapter(mySQLstr, myConnection)
            myDataAdapter.SelectCommand.Parameters.Add("@DeLa", SqlDbType.DateTime).Value = dtpDeLa.Value
            ' The end date is pushed to 23:59:59 so BETWEEN also includes orders stamped during
            ' the last selected day.
            myDataAdapter.SelectCommand.Parameters.Add("@PanaLa", SqlDbType.DateTime).Value = dtpPanaLa.Value.Date.Add(New TimeSpan(23, 59, 59))
            Dim myCommandBuilder = New SqlClient.SqlCommandBuilder(myDataAdapter)
            Dim myDataTable As New DataTable
            ' The invariant culture fixes how the table compares and sorts its values, independent
            ' of the machine's regional settings.
            myDataTable.Locale = System.Globalization.CultureInfo.InvariantCulture
            myDataAdapter.Fill(myDataTable)
            DataGridView1.DataSource = myDataTable
            ' The picker Text uses the dd.MM.yyyy format, so the title shows dates like the grid;
            ' exports to HTML and TXT reuse this title.
            Me.Text = "Raport comenzi client (" & dtpDeLa.Text & " - " & dtpPanaLa.Text & ")"
            'calcul subtotal
            For i1 As Integer = 0 To DataGridView1.Rows.Count - 1
                ' Index 7 is Total, the eighth column of the SELECT, so it must follow any change
                ' to the column list. Each row is rounded to two decimals before adding; for
                ' example 10.005 and 2.333 add up to about 12.34.
                nCurentTotal += Math.Round(CDbl(DataGridView1.Rows(i1).Cells(7).Value), 2)
            Next
            ' The sum is formatted with sZecimale and suffixed with the currency.
            ToolStripStatusLabel2.Text = nCurentTotal.ToString(sZecimale) & " LEI"
            Me.Cursor = Cursors.Arrow
        Catch ex As Exception
            Me.Cursor = Cursors.Arrow
            MsgBox("Eroare: " & vbNewLine & "Sursă: " & ex.Source & vbNewLine & "Mesaj: " & ex.Message, MsgBoxStyle.Exclamation, "Eroare la conexiune!")
        Finally
            ' Runs on success and on error, so the connection is always closed after each report.
            myConnection.Close()
            myConnection.Dispose()
        End Try
    End Sub

    Private Sub dtpDeLa_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtpDeLa.ValueChanged
        GenereazaRaport()
    End Sub

    Private Sub dtpPanaLa_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtpPanaLa.ValueChanged
        GenereazaRaport()
    End Sub

    Private Sub ToolStripButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton3.Click
        ' The dialog is modal, so this form waits until it closes.
        frmRaportComenziClientTip.ShowDialog()
    End Sub
End Class
