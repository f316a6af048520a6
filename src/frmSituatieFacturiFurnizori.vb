' Lists supplier invoices whose invoice date falls in a chosen range, read from SQL Server into
' DataGridView1, with the summed LEI value, paid and remaining amounts shown in the status bar.
' Two date pickers are built at load and hosted in the toolstrip, and a change to either one
' reruns GenereazaRaport. Shown sets the range to the current month, which raises ValueChanged and
' so produces the first report. The toolbar buttons export the grid as HTML, text or XML, chosen
' by file extension, or open the email and report-type dialogs.
Imports System.Globalization
Imports System.Data.SqlClient

Public Class frmSituatieFacturiFurnizori

    ''' <summary>
    ''' Declared WithEvents so the ValueChanged handlers below attach to pickers that are created in
    ''' code rather than by the designer.
    ''' </summary>
    Private WithEvents dtpDeLa As New DateTimePicker
    Private WithEvents dtpPanaLa As New DateTimePicker

    Private Sub frmSituatieFacturiFurnizori_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim tsL1 As New ToolStripLabel
        tsL1.Text = "De la:"
        ToolStrip1.Items.Add(tsL1)
        ' ToolStripControlHost is what lets an ordinary control such as a DateTimePicker sit
        ' inside the ToolStrip.
        ToolStrip1.Items.Add(New ToolStripControlHost(dtpDeLa))
        dtpDeLa.Format = DateTimePickerFormat.Custom
        dtpDeLa.CustomFormat = "dd.MM.yyyy"
        dtpDeLa.Width = 120

        Dim tsL2 As New ToolStripLabel
        tsL2.Text = "Până la:"
        ToolStrip1.Items.Add(tsL2)
        ToolStrip1.Items.Add(New ToolStripControlHost(dtpPanaLa))
        dtpPanaLa.Format = DateTimePickerFormat.Custom
        dtpPanaLa.CustomFormat = "dd.MM.yyyy"
        dtpPanaLa.Width = 120
    End Sub

    Private Sub frmSituatieFacturiFurnizori_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        ' The form disposes itself on closing, so its controls and hosted pickers are released
        ' with it.
        Dispose()
    End Sub

    Private Sub frmSituatieFacturiFurnizori_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        ' Each assignment that changes a picker's value raises ValueChanged, so setting both dates
        ' can run the report twice.
        dtpDeLa.Value = DateSerial(Year(Now), Month(Now), 1)
        ' Day 0 of the next month rolls back to the last day of this one; for month 12, month 13
        ' rolls into January of the next year first.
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
                ' The extension is matched case-insensitively on the chosen name's last
                ' characters; any other extension gets the same message as a failed export.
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
        ' The report number is stored in the shared nRapNum before the email dialog opens.
        nRapNum = 47
        frmEMail.ShowDialog()
    End Sub

    Private Sub GenereazaRaport()
        Dim sConnString As String
        Dim sSQL As String
        Dim myConnection As SqlConnection
        Dim dataadapter As SqlDataAdapter
        Dim commandbuilder As SqlCommandBuilder
        Dim workTable As DataTable    '   tabel temporar
        Dim nIndex As Integer
        Dim nSumaVal, nSumaAch, nSumaRes As Double

        Me.Cursor = Cursors.WaitCursor
        ' Unbinding first leaves the grid empty if the query below fails.
        DataGridView1.DataSource = Nothing

        sConnString = My.Settings.pelvoDorConnectionString

        myConnection = New SqlConnection(sConnString)
        Try
            myConnection.Open()
            sSQL = "SELECT Serie AS [Serie factură], Numar AS [Număr factură], CONVERT(CHAR(10)," & _
                                " Data, 104) AS [Dată factură], CONVERT(CHAR(10), DataScadenta, 104)" & _
                                " AS [Dată scadentă], Furnizor, NrORC AS [Nr. ordine Reg. Com.], CIF_CUI" & _
                                " AS [CIF / CUI], ValoareFaraTVA AS [Valoare fără TVA], ValoareTVA AS" & _
                                " [Valoare TVA], Total AS [Valoare factură], Moneda, EchivalentaLEI" & _
                                " AS [Echivalenţă LEI], Valoare AS [Valoare (LEI)], Achitat" & _
                                " AS [Achitat (LEI)], Rest AS [Rest de plată (LEI)]" & _
                                " FROM FacturiFurnizori" & _
                                " WHERE Data BETWEEN @DeLa AND @PanaLa"

            DataGridView1.Columns.Clear()
            dataadapter = New SqlDataAdapter(sSQL, myConnection)
            dataadapter.SelectCommand.Parameters.Add("@DeLa", SqlDbType.DateTime).Value = dtpDeLa.Value
            ' The end date is pushed to 23:59:59 so BETWEEN still includes invoices timed later on
            ' the last selected day; a bare midnight bound would drop them.
            dataadapter.SelectCommand.Parameters.Add("@PanaLa", SqlDbType.DateTime).Value = dtpPanaLa.Value.Date.Add(New TimeSpan(23, 59, 59))
            commandbuilder = New SqlCommandBuilder(dataadapter)
            workTable = New DataTable()
            ' Invariant culture keeps the table's comparisons and formatting independent of the
            ' machine's regional settings.
            workTable.Locale() = CultureInfo.InvariantCulture
            dataadapter.Fill(workTable)
            DataGridView1.DataSource = workTable

            ' The title records the range and is also passed as the heading to the HTML and text
            ' exports.
            Me.Text = "Situație facturi furnizori (" & dtpDeLa.Text & " - " & dtpPanaLa.Text & ")"

            ' - calculez totalurile
            For nIndex = 0 To DataGridView1.Rows.Count - 1
                ' Indexes 12, 13 and 14 are Valoare, Achitat and Rest in the SELECT's column
                ' order, so reordering the query shifts them; each cell is rounded to two decimals
                ' before being added, and a NULL cell makes CDbl throw into the Catch.
                nSumaVal = nSumaVal + Math.Round(CDbl(DataGridView1.Rows.Item(nIndex).Cells(12).Value), 2)
                nSumaAch = nSumaAch + Math.Round(CDbl(DataGridView1.Rows.Item(nIndex).Cells(13).Value), 2)
                nSumaRes = nSumaRes + Math.Round(CDbl(DataGridView1.Rows.Item(nIndex).Cells(14).Value), 2)
            Next
            ' Totals are formatted with the shared sZecimale format string.
            ToolStripStatusLabel6.Text = nSumaVal.ToString(sZecimale) & " LEI"
            ToolStripStatusLabel5.Text = nSumaAch.ToString(sZecimale) & " LEI"
            ToolStripStatusLabel2.Text = nSumaRes.ToString(sZecimale) & " LEI"

            Me.Cursor = Cursors.Arrow
        Catch ex As Exception
            Me.Cursor = Cursors.Arrow
            Dim sInfo As String
            sInfo = "Eroare: " & vbNewLine & "Sursă: " & ex.Source & vbNewLine & "Mesaj: " & ex.Message
            MsgBox(sInfo, vbExclamation + vbOKOnly, "Eroare la conexiune!")

        Finally
            ' Finally closes and disposes the connection whether the fill succeeded or threw.
            myConnection.Close()
            myConnection.Dispose()
        End Try
    End Sub

    Private Sub dtpDeLa_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtpDeLa.ValueChanged
        ' Each date change requeries the database, with no check that the start date precedes the
        ' end date.
        GenereazaRaport()
    End Sub

    Private Sub dtpPanaLa_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtpPanaLa.ValueChanged
        GenereazaRaport()
    End Sub

    Private Sub ToolStripButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton3.Click
        frmRaportSituatieFacturiFurnizoriTip.ShowDialog()
    End Sub

End Class
