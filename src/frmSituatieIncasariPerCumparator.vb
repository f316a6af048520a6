' Shows, for one customer chosen in a toolbar combo box, the receipts dated between two toolbar
' dates, joined to the invoices they pay, with invoice and receipt totals in the status bar. The
' two date pickers are created in code and hosted in the toolbar on load, after the customer list
' is filled from the database. Any change of customer or date reruns the whole query, so opening
' the form queries several times: once when the first customer is selected, then once per picker
' when Shown sets the current month. The filled grid and the form title are handed to the export
' routines.
Imports System.Data.SqlClient

Public Class frmSituatieIncasariPerCumparator

    ''' <summary>
    ''' These pickers are created in code rather than by the designer, so WithEvents is what wires
    ''' their ValueChanged handlers below.
    ''' </summary>
    Private WithEvents dtpDeLa As New DateTimePicker
    Private WithEvents dtpPanaLa As New DateTimePicker

    Private Sub frmSituatieIncasariPerCumparator_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        Dim lbl1 As New ToolStripLabel
        lbl1.Text = "De la:"
        ToolStrip1.Items.Add(lbl1) ' add a label

        ' create a control host for the DateTimePicker control
        Dim ctlhostDeLa As New ToolStripControlHost(Me.dtpDeLa)
        ToolStrip1.Items.Add(ctlhostDeLa) ' add the host control to the ToolStrip

        dtpDeLa.Format = DateTimePickerFormat.Custom
        dtpDeLa.CustomFormat = "dd.MM.yyyy"
        dtpDeLa.Width = 120

        Dim lbl2 As New ToolStripLabel
        lbl2.Text = "Până la:"
        ToolStrip1.Items.Add(lbl2)

        Dim ctlhostPanaLa As New ToolStripControlHost(Me.dtpPanaLa)
        ToolStrip1.Items.Add(ctlhostPanaLa)

        dtpPanaLa.Format = DateTimePickerFormat.Custom
        dtpPanaLa.CustomFormat = "dd.MM.yyyy"
        dtpPanaLa.Width = 120
        ' Mono a asezat bara cand pickerul avea inca latimea implicita (200) si nu o reaseaza singur; altfel pickerul
        ' trece in overflow si e desenat peste primele butoane
        ToolStrip1.PerformLayout()

        ' The list is filled first, then the first item is selected, which raises
        ' SelectedIndexChanged and runs a first report while both pickers still hold their default
        ' value.
        PopuleazaComboBoxCuTotiCumparatorii(ToolStripComboBox1)

        ' selecteaza primul element din combobox-uri
        If ToolStripComboBox1.Items.Count <> 0 Then ToolStripComboBox1.SelectedIndex = 0
    End Sub

    ''' <summary>
    ''' Disposing here releases the form and its controls, including the two pickers created in
    ''' code.
    ''' </summary>
    Private Sub frmSituatieIncasariPerCumparator_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Dispose()
    End Sub

    ''' <summary>
    ''' Shown runs after Load, so the month range set here replaces the pickers' defaults; each
    ''' assignment raises ValueChanged and reruns the report.
    ''' </summary>
    Private Sub frmSituatieIncasariPerCumparator_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        ' selecteaza luna curenta
        dtpDeLa.Value = DateSerial(Year(Now), Month(Now), 1)
        ' Day 0 of the next month rolls back to the last day of this month, e.g. the 29th in a
        ' leap-year February; in December, month 13 rolls into January and day 0 back to the 31st
        ' of December.
        dtpPanaLa.Value = DateSerial(Year(Now), Month(Now) + 1, 0)
    End Sub

    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        ' nume implicit fisier
        Me.SaveFileDialog1.FileName = "document"
        ' initializare titlu, locatie
        Me.SaveFileDialog1.Title = "Exportă"
        Me.SaveFileDialog1.InitialDirectory = Application.StartupPath
        ' filtre fisiere ce se pot expota
        Me.SaveFileDialog1.Filter = "HTML - Fisier Hyper Text Markup Language|*.html|TXT - Fisier text|*.txt|XML - Foaie de calcul XML|*.xml"
        Me.SaveFileDialog1.FilterIndex = 1
        Me.SaveFileDialog1.RestoreDirectory = True
        ' se afiseaza dialog
        If Me.SaveFileDialog1.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            ' Any exception from the export calls shows the same message as an unrecognised
            ' ending.
            Try
                ' Only these exact lowercase endings are recognised. Any other ending writes
                ' nothing and shows the error message.
                If LCase(Microsoft.VisualBasic.Right(Me.SaveFileDialog1.FileName, 5)) = ".html" Then
                    ' Me.Text, set by GenereazaRaport to include the period, is passed as the
                    ' title.
                    General.ExportaHTML(Me.SaveFileDialog1.FileName, Me.DataGridView1, Me.Text)
                ElseIf LCase(Microsoft.VisualBasic.Right(Me.SaveFileDialog1.FileName, 4)) = ".txt" Then
                    General.ExportaTXT(Me.SaveFileDialog1.FileName, Me.DataGridView1, Me.Text)
                ElseIf LCase(Microsoft.VisualBasic.Right(Me.SaveFileDialog1.FileName, 4)) = ".xml" Then
                    ' The XML export receives only the grid, not the form title.
                    General.ExportXML(Me.SaveFileDialog1.FileName, Me.DataGridView1)
                Else
                    MessageBox.Show("A apărut o eroare la exportul fişierului!", "Eroare la export", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
                End If
            Catch ex As Exception
                MessageBox.Show("A apărut o eroare la exportul fişierului!", "Eroare la export", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
            End Try
        End If
    End Sub

    ''' <summary>
    ''' The shared report number is assigned before the e-mail form opens modally, so this form
    ''' waits until that form closes.
    ''' </summary>
    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        General.nRapNum = 46
        My.Forms.frmEMail.ShowDialog()
    End Sub

    ''' <summary>
    ''' Rebuilds grid and totals from scratch on each call; the cursor is set to wait here and
    ''' restored on both the success and error paths.
    ''' </summary>
    Private Sub GenereazaRaport()
        Me.Cursor = Cursors.WaitCursor
        Me.DataGridView1.DataSource = Nothing

        Dim sSqlConn As String = My.Settings.pelvoDorConnectionString
        Dim sqlConn As New SqlConnection(sSqlConn)
        Try
            sqlConn.Open()
            ' Column order matters: the totals loop reads cells 6 (invoice value) and 14 (receipt
            ' total in lei) by index, so adding or moving columns here shifts them.
            ' Incasari.Valoare has no alias, so its header is the plain column name.
            Dim sSql As String = "SELECT SituatieFacturi.Serie " & _
                                     " AS [Serie factură], RTRIM(CAST(SituatieFacturi.Numar AS CHAR(20))) " & _
                                     " AS [Număr factură], CONVERT(CHAR(10), SituatieFacturi.Data, 104)" & _
                                     " AS [Data factură], SituatieFacturi.Cumparator" & _
                                     " AS [Cumpărător], SituatieFacturi.NrRegCom" & _
                                     " AS [Nr. ordine Reg. Com.], SituatieFacturi.CIF_CNP" & _
                                     " AS [CIF / CNP], SituatieFacturi.Valoare " & _
                                     " AS [Valoare factură (LEI)], Incasari.TipIncasare" & _
                                     " AS [Tip încasare], Incasari.Serie" & _
                                     " AS [Serie doc. încasare], RTRIM(CAST(Incasari.Numar AS CHAR(20)))" & _
                                     " AS [Număr doc. încasare], CONVERT(CHAR(10), Incasari.Data, 104)" & _
                                     " AS [Data doc. încasare], Incasari.Valoare, Incasari.Moneda AS [Monedă], Incasari.EchivalentaLei" & _
                                     " AS [Echivalență LEI], Incasari.Total" & _
                                     " AS [Total (LEI)], Incasari.Observatii AS [Observații]" & _
                           " FROM SituatieFacturi" & _
                             " INNER JOIN Incasari ON SituatieFacturi.FacturaID = Incasari.FacturaID" & _
                           " WHERE SituatieFacturi.Cumparator=@Cumparator" & _
                             " AND Incasari.Data BETWEEN @DeLa AND @PanaLa"

            ' Clearing the columns leaves only those of the new DataTable once it is bound.
            Me.DataGridView1.Columns.Clear()

            Dim da As New SqlDataAdapter(sSql, sqlConn)
            ' The combo text is matched exactly, so it must equal the stored Cumparator value.
            da.SelectCommand.Parameters.AddWithValue("@Cumparator", ToolStripComboBox1.Text)
            ' The start bound carries whatever time part the picker's Value holds; the value set
            ' in Shown is at midnight.
            da.SelectCommand.Parameters.AddWithValue("@DeLa", dtpDeLa.Value)
            ' BETWEEN includes both ends. Moving the end bound to 23:59:59 on the chosen day keeps
            ' payments recorded up to that time on the last day.
            da.SelectCommand.Parameters.AddWithValue("@PanaLa", dtpPanaLa.Value.Date.Add(New TimeSpan(23, 59, 59)))
            Dim cmd = New SqlCommandBuilder(da)

            Dim dt As DataTable = New DataTable
            dt.Locale = System.Globalization.CultureInfo.InvariantCulture
            da.Fill(dt)
            Me.DataGridView1.DataSource = dt

            'seteaza titlu formular
            ' Under Mono a picker left in the toolbar's overflow has no handle and so no Text; its
            ' date is formatted from its Value.
            Me.Text = "Situație încasări / cumpărător (" & dtpDeLa.Text & " - " & dtpPanaLa.Value.ToString(dtpPanaLa.CustomFormat) & ")"

            ' calculeaza totalul
            Dim ValoareFacturi As Double = Nothing
            Dim ValoareIncasari As Double = Nothing
            ' The join gives one row per receipt, so an invoice (series, number, date, customer) is
            ' kept here to add its value only once.
            Dim facturi As New HashSet(Of String)

            For i = 0 To Me.DataGridView1.Rows.Count - 1
                ' Receipts are always added, but an invoice value only for its first row: an
                ' invoice worth 100 paid by receipts of 40 and 60 gives 100 invoiced and 100
                ' received, not 200 invoiced.
                If FacturaNoua(facturi, Me.DataGridView1.Rows(i)) Then
                    ' Each value is rounded to two decimals before being added to the total.
                    ValoareFacturi += Math.Round(CDbl(Me.DataGridView1.Rows(i).Cells(6).Value), 2)
                End If
                ValoareIncasari += Math.Round(CDbl(Me.DataGridView1.Rows(i).Cells(14).Value), 2)
            Next i

            ' Label 6 shows the invoice total and label 5 the receipt total.
            ToolStripStatusLabel6.Text = ValoareFacturi.ToString(General.sZecimale) & " LEI"
            ToolStripStatusLabel5.Text = ValoareIncasari.ToString(General.sZecimale) & " LEI"

            Me.Cursor = Cursors.Arrow
        Catch ex As Exception
            ' On error the grid stays empty from the reset above, while both status labels keep
            ' the previous totals.
            Me.Cursor = Cursors.Arrow
            MsgBox("Eroare: " & vbCrLf _
            & "Sursă: " & ex.Source & vbCrLf _
            & "Mesaj: " & ex.Message, MsgBoxStyle.Exclamation, _
            "Eroare la conexiune!")
        Finally
            ' Runs whether or not the query succeeded, so the connection is closed on every path.
            sqlConn.Close()
            sqlConn.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' Also fires when Shown assigns the month range.
    ''' </summary>
    Private Sub dtpDeLa_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtpDeLa.ValueChanged
        GenereazaRaport()
    End Sub

    Private Sub dtpPanaLa_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtpPanaLa.ValueChanged
        GenereazaRaport()
    End Sub

    ''' <summary>
    ''' Fills the given combo with each distinct customer name found among the invoices. Items are
    ''' cleared only after the query has run, so a failed query leaves the old list in place.
    ''' </summary>
    Private Sub PopuleazaComboBoxCuTotiCumparatorii(ByVal cbComboBox As ToolStripComboBox)
        Dim sSqlConn As String = My.Settings.pelvoDorConnectionString
        Dim sqlConn As SqlConnection
        Dim sqlCmd As New SqlCommand

        Me.Cursor = Cursors.WaitCursor

        sqlConn = New SqlConnection(sSqlConn)
        Try
            sqlConn.Open()
            sqlCmd = sqlConn.CreateCommand
            sqlCmd.CommandText = "SELECT DISTINCT Cumparator FROM SituatieFacturi"

            Dim reader As SqlDataReader
            reader = sqlCmd.ExecuteReader()

            cbComboBox.Items.Clear()

            While reader.Read()
                cbComboBox.Items.Add(reader(0).ToString)
            End While

            reader.Close()

            Me.Cursor = Cursors.Arrow
        Catch ex As Exception
            Me.Cursor = Cursors.Arrow
            MsgBox("Eroare (PopuleazaComboBoxCuTotiCumparatorii): " & vbCrLf _
            & "Sursă: " & ex.Source & vbCrLf _
            & "Mesaj: " & ex.Message, MsgBoxStyle.Exclamation, _
            "pelvoDor PRO")
        Finally
            sqlConn.Close()
            sqlConn.Dispose()
            sqlCmd.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' Also fires from the SelectedIndex assignment in Load.
    ''' </summary>
    Private Sub ToolStripComboBox1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripComboBox1.SelectedIndexChanged
        GenereazaRaport()
    End Sub

    Private Sub ToolStripButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton3.Click
        ' Opens the related report modally; this form waits until it closes.
        My.Forms.frmSituatieIncasariPerCumparatorTip.ShowDialog()
    End Sub
End Class
