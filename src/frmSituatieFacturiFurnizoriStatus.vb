' Shows supplier invoices with one payment status inside a date range in a grid, with sums of the
' lei amounts, and offers export and e-mail. Load puts two date pickers into the tool strip and
' selects the first status, and that selection already builds the report. Shown then moves the
' pickers to the first and last day of the current month. Each picker change and each status
' change rebuilds the grid through GenereazaRaport, which queries FacturiFurnizori and writes the
' three totals to the status bar.
Imports System.Data
Imports System.Data.SqlClient
Imports System.Windows
Imports Microsoft.VisualBasic
Imports Microsoft.Office.Interop
Imports System.Globalization

Public Class frmSituatieFacturiFurnizoriStatus
    ''' <summary>
    ''' Declared WithEvents so their ValueChanged handlers below can rebuild the report; Load places
    ''' them in ToolStrip1.
    ''' </summary>
    Private WithEvents dtpDeLa As DateTimePicker = New DateTimePicker
    Private WithEvents dtpPanaLa As DateTimePicker = New DateTimePicker

    Private Sub frmSituatieFacturiFurnizoriStatus_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'DE LA
        Dim tsLblDeLa As ToolStripLabel = New ToolStripLabel
        tsLblDeLa.Text = "De la:" ' eticheta
        ToolStrip1.Items.Add(tsLblDeLa)
        ' ToolStripControlHost lets a normal control sit in the tool strip, so each picker appears
        ' right after its label.
        ToolStrip1.Items.Add(New ToolStripControlHost(dtpDeLa))
        dtpDeLa.Format = DateTimePickerFormat.Custom
        dtpDeLa.CustomFormat = "dd.MM.yyyy"
        dtpDeLa.Width = 120

        'PANA LA
        Dim tsLblPanaLa As ToolStripLabel = New ToolStripLabel
        tsLblPanaLa.Text = "Până la:" ' eticheta
        ToolStrip1.Items.Add(tsLblPanaLa)
        ToolStrip1.Items.Add(New ToolStripControlHost(dtpPanaLa))
        dtpPanaLa.Format = DateTimePickerFormat.Custom
        dtpPanaLa.CustomFormat = "dd.MM.yyyy"
        dtpPanaLa.Width = 120
        ' Mono a asezat bara cand pickerul avea inca latimea implicita (200) si nu o reaseaza singur; altfel pickerul
        ' trece in overflow si e desenat peste primele butoane
        ToolStrip1.PerformLayout()

        ' Changing the index from -1 to 0 raises SelectedIndexChanged, which runs the first report
        ' build; an empty list leaves the grid empty.
        If (ToolStripComboBox1.Items.Count <> 0) Then
            ToolStripComboBox1.SelectedIndex = 0
        End If
    End Sub

    Private Sub frmSituatieFacturiFurnizoriStatus_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        Me.Dispose()
    End Sub

    Private Sub frmSituatieFacturiFurnizoriStatus_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        ' Each of the two assignments raises ValueChanged and so rebuilds the report again.
        dtpDeLa.Value = DateSerial(Year(Now), Month(Now), 1)
        ' Day 0 of the next month gives the last day of this one, e.g. month 4 gives DateSerial(y,
        ' 5, 0), day 30 of month 4; for month 12, month 13 rolls into the next year.
        dtpPanaLa.Value = DateSerial(Year(Now), Month(Now) + 1, 0)
    End Sub

    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        ' Export format
        SaveFileDialog1.FileName = "document"
        SaveFileDialog1.Title = "Exportă"
        SaveFileDialog1.InitialDirectory = Application.StartupPath
        SaveFileDialog1.Filter = "HTML - Fisier Hyper Text Markup Language|*.html|" & _
                                 "TXT - Fisier text|*.txt|" & _
                                 "XML - Foaie de calcul XML|*.xml"
        ' Index 1 makes HTML the default filter.
        SaveFileDialog1.FilterIndex = 1
        SaveFileDialog1.RestoreDirectory = True
        If SaveFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            Try
                ' The extension check ignores case. A name ending in another
                ' extension matches no branch, so nothing is written and the error message appears.
                If (LCase(Microsoft.VisualBasic.Right(SaveFileDialog1.FileName, 5)) = ".html") Then
                    ExportaHTML(SaveFileDialog1.FileName, DataGridView1, Me.Text)
                ElseIf (LCase(Microsoft.VisualBasic.Right(SaveFileDialog1.FileName, 4)) = ".txt") Then
                    ExportaTXT(SaveFileDialog1.FileName, DataGridView1, Me.Text)
                ElseIf (LCase(Microsoft.VisualBasic.Right(SaveFileDialog1.FileName, 4)) = ".xml") Then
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
        ' transmitere raport prin e-mail
        nRapNum = 48
        Call frmEMail.ShowDialog()
    End Sub

    Private Sub GenereazaRaport()
        Dim TotalFacturi As Double, TotalFacturiAchitate As Double, TotalRestDePlata As Double
        Me.Cursor = Cursors.WaitCursor
        DataGridView1.DataSource = Nothing
        Dim sConnString As String = My.MySettings.Default.pelvoDorConnectionString
        Dim DBConnection As New SqlConnection(sConnString)
        Try
            DBConnection.Open()
            Dim sSQL As String
            Dim nStatus As Integer = 0

            ' Any text other than the three listed keeps nStatus at 0, the same result as
            ' "Neachitate".
            Select Case ToolStripComboBox1.Text
                Case "Achitate"
                    nStatus = 2
                Case "Parțial achitate"
                    nStatus = 1
                Case "Neachitate"
                    nStatus = 0
            End Select

            ' Style 104 returns dd.mm.yyyy text, so the date columns hold strings. Only the
            ' whole-number status is joined into the SQL; the dates go in as parameters.
            sSQL = "SELECT Serie AS [Serie factură], Numar AS [Număr factură], " & _
                   "CONVERT(CHAR(10), Data, 104) AS [Dată factură], " & _
                   "CONVERT(CHAR(10), DataScadenta, 104) AS [Dată scadentă], " & _
                   "Furnizor, NrORC AS [Nr. ordine Reg. Com.], " & _
                   "CIF_CUI AS [CIF / CUI], ValoareFaraTVA AS [Valoare fără TVA], " & _
                   "ValoareTVA AS [Valoare TVA], Total AS [Valoare factură], Moneda, " & _
                   "EchivalentaLEI AS [Echivalenţă LEI], Valoare AS [Valoare (LEI)], " & _
                   "Achitat AS [Achitat (LEI)], Rest AS [Rest de plată (LEI)] FROM FacturiFurnizori " & _
                   "WHERE Status=" & nStatus.ToString & " AND " & _
                          "Data BETWEEN @DeLa AND @PanaLa"

            ' Clearing the columns first stops columns from the previous result from staying next
            ' to the new binding.
            Me.DataGridView1.Columns.Clear()

            Dim db As New SqlClient.SqlDataAdapter(sSQL, DBConnection)
            db.SelectCommand.Parameters.AddWithValue("@DeLa", dtpDeLa.Value)
            ' BETWEEN is inclusive, so moving the end bound to 23:59:59 keeps invoices dated on
            ' the last day at any time of day. The start bound is the picker's full value as it
            ' stands.
            db.SelectCommand.Parameters.AddWithValue("@PanaLa", dtpPanaLa.Value.Date.Add(New TimeSpan(23, 59, 59)))
            Dim cb As New SqlClient.SqlCommandBuilder(db)
            Dim dt As New DataTable
            ' InvariantCulture fixes how the DataTable compares and sorts strings, whatever the
            ' machine's culture.
            dt.Locale = System.Globalization.CultureInfo.InvariantCulture
            db.Fill(dt)
            DataGridView1.DataSource = dt
            Me.Text = "Situație facturi furnizori / status (" & dtpDeLa.Text & " - " & dtpPanaLa.Text & ")"

            ' Columns 12, 13 and 14 are Valoare (LEI), Achitat and Rest, counted from 0 in the
            ' SELECT order. Each value is rounded to 2 decimals before it is added, e.g. 1.234 and
            ' 5.678 give 1.23 + 5.68 = 6.91. With no rows all three totals stay 0.
            For i As Integer = 0 To DataGridView1.Rows.Count - 1
                TotalFacturi = TotalFacturi + Math.Round(CDbl(DataGridView1.Rows.Item(i).Cells(12).Value), 2)
                TotalFacturiAchitate = TotalFacturiAchitate + Math.Round(CDbl(DataGridView1.Rows.Item(i).Cells(13).Value), 2)
                TotalRestDePlata = TotalRestDePlata + Math.Round(CDbl(DataGridView1.Rows.Item(i).Cells(14).Value), 2)
            Next
            ' Formatted with the shared sZecimale format string.
            ToolStripStatusLabel6.Text = TotalFacturi.ToString(sZecimale) & " LEI"
            ToolStripStatusLabel5.Text = TotalFacturiAchitate.ToString(sZecimale) & " LEI"
            ToolStripStatusLabel2.Text = TotalRestDePlata.ToString(sZecimale) & " LEI"
            Me.Cursor = Cursors.Arrow
        Catch myerror As Exception
            Me.Cursor = Cursors.Arrow
            ' On failure the grid stays unbound and the status labels keep their earlier values.
            MsgBox("Eroare: " & vbCrLf & "Sursă: " & myerror.Source & vbCrLf & "Mesaj: " & myerror.Message, MsgBoxStyle.Exclamation, "Eroare la conexiune!")
        Finally
            ' Finally closes the connection after both success and error.
            DBConnection.Close()
            DBConnection.Dispose()
        End Try
    End Sub

    Private Sub dtpDeLa_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtpDeLa.ValueChanged
        GenereazaRaport()
    End Sub

    Private Sub dtpPanaLa_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtpPanaLa.ValueChanged
        GenereazaRaport()
    End Sub

    Private Sub ToolStripComboBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripComboBox1.SelectedIndexChanged
        GenereazaRaport()
    End Sub

    Private Sub ToolStripButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton3.Click
        Call frmSituatieFacturiFurnizoriStatusTip.ShowDialog()
    End Sub
End Class
