' Shows supplier payments made between two dates, together with the invoices they pay, and offers
' export and e-mail of the result. Load adds two date pickers to the toolbar. Shown sets them to
' the current month, and their ValueChanged handlers call GenereazaRaport. GenereazaRaport joins
' invoices to payments in SQL Server and binds the rows to DataGridView1. It then writes the
' invoice total and the payment total to the status bar. The export button works from whatever the
' grid holds at that moment.
Imports System.Data.SqlClient

Public Class frmSituatiePlati

    ''' <summary>
    ''' WithEvents is what lets the Handles clauses on the ValueChanged handlers below attach to
    ''' these pickers, which are built in code rather than in the designer.
    ''' </summary>
    Private WithEvents dtpDeLa As New DateTimePicker
    Private WithEvents dtpPanaLa As New DateTimePicker

    Private Sub frmSituatiePlati_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim tslblDeLa As New ToolStripLabel
        tslblDeLa.Text = "De la:"
        ToolStrip1.Items.Add(tslblDeLa)
        ' A DateTimePicker is not a ToolStrip item, so ToolStripControlHost wraps it to place it
        ' in the toolbar after its label.
        ToolStrip1.Items.Add(New ToolStripControlHost(dtpDeLa))
        dtpDeLa.Format = DateTimePickerFormat.Custom
        ' The same day.month.year pattern is used in the form title that GenereazaRaport builds
        ' from the pickers' Text.
        dtpDeLa.CustomFormat = "dd.MM.yyyy"
        dtpDeLa.Width = 120

        Dim tslblPanaLa As New ToolStripLabel
        tslblPanaLa.Text = "Până la:"
        ToolStrip1.Items.Add(tslblPanaLa)
        ToolStrip1.Items.Add(New ToolStripControlHost(dtpPanaLa))
        dtpPanaLa.Format = DateTimePickerFormat.Custom
        dtpPanaLa.CustomFormat = "dd.MM.yyyy"
        dtpPanaLa.Width = 120
    End Sub

    Private Sub frmSituatiePlati_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Dispose()
    End Sub

    Private Sub frmSituatiePlati_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        ' Pune prima si ultima zi a lunii curente in DateTimePicker-ele dtpDeLa si dtpPanaLa
        dtpDeLa.Value = DateSerial(Year(Now), Month(Now), 1)
        ' Day 0 of the next month rolls back to the last day of this month, for example 30 in a
        ' 30-day month. In December, month 13 rolls into January of the next year, and day 0 gives
        ' 31 December. Each assignment that changes a value raises ValueChanged, so showing the
        ' form can run the query twice.
        dtpPanaLa.Value = DateSerial(Year(Now), Month(Now) + 1, 0)
    End Sub

#Region "Toolbar"
    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        ' *** Salvarea raportului intr-un fisier html, text sau xml
        SaveFileDialog1.FileName = "document"
        SaveFileDialog1.Title = "Exportă"
        SaveFileDialog1.InitialDirectory = Application.StartupPath
        SaveFileDialog1.Filter = "HTML - Fisier Hyper Text Markup Language|*.html|" & _
                                 "TXT - Fisier text|*.txt|" & _
                                 "XML - Foaie de calcul XML|*.xml"
        ' FilterIndex is 1-based, so HTML is preselected.
        SaveFileDialog1.FilterIndex = 1
        SaveFileDialog1.RestoreDirectory = True

        If SaveFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            Try
                ' The extension check ignores case. A name with another ending matches no
                ' branch, so nothing is written and the error message appears.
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
        ' *** Expediaza prin e-mail
        nRapNum = 51
        frmEMail.ShowDialog()
    End Sub

    Private Sub ToolStripButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton3.Click
        frmSituatiePlatiTip.ShowDialog()
    End Sub

#End Region

    Private Sub GenereazaRaport()
        Me.Cursor = Cursors.WaitCursor
        ' The old binding is cleared first, so a query that fails leaves the grid empty rather
        ' than showing the previous period.
        DataGridView1.DataSource = Nothing

        Dim connStr As String = My.Settings.pelvoDorConnectionString
        Dim connection As New SqlConnection(connStr)

        Try
            ' *** Deschidem conexiunea ***
            connection.Open()

            ' CONVERT style 104 makes both date columns dd.mm.yyyy text, so the grid sorts them as
            ' strings. The INNER JOIN leaves out invoices that have no payment in the range.
            Dim sSQL As String = "SELECT FacturiFurnizori.Serie AS [Serie factură], " & _
                                    "FacturiFurnizori.Numar AS [Număr factură], " & _
                                    "CONVERT(CHAR(10), FacturiFurnizori.Data, 104) AS [Data factură], " & _
                                    "FacturiFurnizori.Furnizor, " & _
                                    "FacturiFurnizori.NrORC AS [Nr. ordine Reg. Com.], " & _
                                    "FacturiFurnizori.CIF_CUI AS [CIF / CNP], " & _
                                    "FacturiFurnizori.Valoare  AS [Valoare factură (LEI)], " & _
                                    "Plati.ModalitateDePlata AS [Modalitate de plată], " & _
                                    "Plati.Serie AS [Serie doc. plată], " & _
                                    "Plati.Numar AS [Număr doc. plată], " & _
                                    "CONVERT(CHAR(10), Plati.Data, 104) AS [Data doc. plată], " & _
                                    "Plati.Valoare, " & _
                                    "Plati.Moneda AS [Monedă], " & _
                                    "Plati.EchivalentaLei AS [Echivalență LEI], " & _
                                    "Plati.Total AS [Total (LEI)], " & _
                                    "Plati.Observatii AS [Observații] " & _
                                 "FROM FacturiFurnizori " & _
                                    "INNER JOIN Plati ON FacturiFurnizori.FacturaID = Plati.FacturaID " & _
                                 "WHERE Plati.Data BETWEEN @DeLa AND @PanaLa"
            ' Removing the old columns lets the grid generate columns that match the new
            ' DataTable.
            DataGridView1.Columns.Clear()

            Dim SQLda As New SqlDataAdapter(sSQL, connection)
            SQLda.SelectCommand.Parameters.AddWithValue("@DeLa", dtpDeLa.Value)
            ' The end bound is pushed to 23:59:59 so that payments with a time on the last day
            ' still fall inside BETWEEN. The start bound is used exactly as the picker holds it.
            SQLda.SelectCommand.Parameters.AddWithValue("@PanaLa", dtpPanaLa.Value.Date.Add(New TimeSpan(23, 59, 59)))
            Dim cbCmdBuilder As New SqlCommandBuilder(SQLda)
            Dim DataTable As New DataTable
            DataTable.Locale = System.Globalization.CultureInfo.InvariantCulture
            Dim i As Integer, TV As Double, TP As Double
            ' Starts empty on every run, so an invoice is counted once per report.
            Dim facturi As New HashSet(Of String)
            SQLda.Fill(DataTable)
            DataGridView1.DataSource = DataTable

            Me.Text = "Situație plăți (" & dtpDeLa.Text & " - " & dtpPanaLa.Text & ")"
            For i = 0 To DataGridView1.Rows.Count - 1
                ' Cells 6 and 14 are picked by position in the SELECT list: "Valoare factură
                ' (LEI)" and "Total (LEI)". Reordering the columns changes these totals. The join
                ' gives one row per payment, so an invoice (series, number, date, supplier) adds its
                ' value only on its first row.
                ' A NULL cell makes CDbl throw, and the error message below is shown.
                If FacturaNoua(facturi, DataGridView1.Rows.Item(i)) Then
                    ' Each value is rounded to 2 decimals before it is added. For an invoice of
                    ' 100.50 paid by 60.25 and 40.25, TV gets 100.50 once and TP gets 60.25 +
                    ' 40.25 = 100.50.
                    TV += Math.Round(CDbl(DataGridView1.Rows.Item(i).Cells.Item(6).Value), 2)
                End If
                TP += Math.Round(CDbl(DataGridView1.Rows.Item(i).Cells.Item(14).Value), 2)
            Next

            ' Label 6 holds the invoice total and label 5 the payment total. On an error both keep
            ' the figures from the previous run.
            ToolStripStatusLabel6.Text = TV.ToString(sZecimale) & " LEI"
            ToolStripStatusLabel5.Text = TP.ToString(sZecimale) & " LEI"

            Me.Cursor = Cursors.Arrow

        Catch ex As Exception
            Me.Cursor = Cursors.Arrow
            ' The title and totals are not updated on this path.
            MsgBox("Eroare: " & vbNewLine & _
                    "Sursă: " & ex.Source & vbNewLine & _
                    "Mesaj: " & ex.Message, MsgBoxStyle.Exclamation, "Eroare la conexiune!")
        Finally
            ' Finally closes and disposes the connection whether the fill succeeded or threw.
            connection.Close()
            connection.Dispose()
        End Try
    End Sub

    Private Sub dtpDeLa_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtpDeLa.ValueChanged
        ' Every date change runs a new database query. No check is made that the start date comes
        ' before the end date, and a reversed range simply returns no rows.
        GenereazaRaport()
    End Sub

    Private Sub dtpPanaLa_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtpPanaLa.ValueChanged
        GenereazaRaport()
    End Sub

End Class
