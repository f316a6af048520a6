' Shows the invoices with Status 1 for one chosen buyer within a date range, with net, VAT and
' gross totals in the status bar, and offers export, e-mail and a second report dialog. Load
' places two date pickers on the toolbar and fills the buyer combo; selecting the first buyer
' already runs a report. Shown then moves the pickers to the current month, and each picker change
' or combo selection reruns GenereazaRaport. GenereazaRaport reads the pickers and the combo text
' on every call and rebinds the grid.
Imports System.Data.SqlClient

Public Class frmRaportFacturiAnulatePerCumparator

    ''' <summary>
    ''' Created in code rather than by the designer; WithEvents lets their ValueChanged handlers
    ''' rerun the report.
    ''' </summary>
    Private WithEvents dtpDeLa As New DateTimePicker
    Private WithEvents dtpPanaLa As New DateTimePicker

    Private Sub frmRaportFacturiAnulatePerCumparator_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim tslDeLa As ToolStripLabel = New ToolStripLabel
        tslDeLa.Text = "De la:"
        Me.ToolStrip1.Items.Add(tslDeLa)
        Me.ToolStrip1.Items.Add(New ToolStripControlHost(dtpDeLa))
        dtpDeLa.Format = DateTimePickerFormat.Custom
        dtpDeLa.CustomFormat = "dd.MM.yyyy"
        dtpDeLa.Width = 120
        Dim tslPanaLa As ToolStripLabel = New ToolStripLabel
        tslPanaLa.Text = "Până la:"
        Me.ToolStrip1.Items.Add(tslPanaLa)
        Me.ToolStrip1.Items.Add(New ToolStripControlHost(dtpPanaLa))
        dtpPanaLa.Format = DateTimePickerFormat.Custom
        dtpPanaLa.CustomFormat = "dd.MM.yyyy"
        dtpPanaLa.Width = 120
        ' Mono a asezat bara cand pickerul avea inca latimea implicita (200) si nu o reaseaza singur; altfel pickerul
        ' trece in overflow si e desenat peste primele butoane
        ToolStrip1.PerformLayout()

        PopuleazaComboBoxCuTotiCumparatorii(Me.ToolStripComboBox1)
        ' With no buyers, setting index 0 would throw, so the combo stays empty and no report is
        ' generated from it.
        If Me.ToolStripComboBox1.Items.Count <> 0 Then
            Me.ToolStripComboBox1.SelectedIndex = 0
        End If
    End Sub

    Private Sub frmRaportFacturiAnulatePerCumparator_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Me.Dispose()
    End Sub

    Private Sub frmRaportFacturiAnulatePerCumparator_Shown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Shown
        ' Each assignment that changes the value fires ValueChanged, so the report can run once
        ' per picker here.
        dtpDeLa.Value = DateSerial(Year(Now), Month(Now), 1)
        ' Day 0 of the next month rolls back to the last day of this month: in March,
        ' DateSerial(y, 4, 0) is 31 March; in December, month 13 becomes January of the next year,
        ' whose day 0 is 31 December.
        dtpPanaLa.Value = DateSerial(Year(Now), Month(Now) + 1, 0)
    End Sub

    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        Me.SaveFileDialog1.FileName = "document"
        Me.SaveFileDialog1.Title = "Exportă"
        Me.SaveFileDialog1.InitialDirectory = Application.StartupPath
        Me.SaveFileDialog1.Filter = "HTML - Fisier Hyper Text Markup Language|*.html|TXT - Fisier text|*.txt|XML - Foaie de calcul XML|*.xml"
        Me.SaveFileDialog1.FilterIndex = 1
        Me.SaveFileDialog1.RestoreDirectory = True
        If Me.SaveFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK _
        Then
            Try
                ' The extension check ignores case and picks exactly one exporter.
                If Strings.Right(Me.SaveFileDialog1.FileName, 5).ToLowerInvariant() = ".html" Then
                    ExportaHTML(Me.SaveFileDialog1.FileName, Me.DataGridView1, Me.Text)
                ElseIf Strings.Right(Me.SaveFileDialog1.FileName, 4).ToLowerInvariant() = ".txt" Then
                    ExportaTXT(Me.SaveFileDialog1.FileName, Me.DataGridView1, Me.Text)
                ElseIf Strings.Right(Me.SaveFileDialog1.FileName, 4).ToLowerInvariant() = ".xml" Then
                    ExportXML(Me.SaveFileDialog1.FileName, Me.DataGridView1)
                Else
                    ' Reached when the typed name ends in an extension none of the three exporters
                    ' handle.
                    MessageBox.Show("A apărut o eroare la exportul fişierului!", "Eroare la export", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
                End If
            Catch ex As Exception
                MessageBox.Show("A apărut o eroare la exportul fişierului!", "Eroare la export", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
            End Try
        End If
    End Sub

    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        General.nRapNum = 23
        frmEMail.ShowDialog()
    End Sub

    Private Sub GenereazaRaport()
        Me.Cursor = Cursors.WaitCursor
        ' Unbinding before Columns.Clear lets the new DataTable regenerate its columns from the
        ' query.
        Me.DataGridView1.DataSource = Nothing
        Dim constr As String = My.Settings.pelvoDorConnectionString
        Dim cn As SqlConnection = New SqlConnection(constr)
        Dim sqlstr As String
        Dim da As SqlDataAdapter
        Dim cb As SqlCommandBuilder
        Dim dt As DataTable
        Dim index As Integer
        Dim nTotal01 As Double
        Dim nTotal02 As Double
        Dim nTotal03 As Double

        Try
            cn.Open()

            ' Amounts are converted to lei through EchivalentaLEI and rounded to two decimals by
            ' DECIMAL(10,2); style 104 gives dd.mm.yyyy dates. The column order matters, since the
            ' totals loop reads indexes 7, 8 and 9.
            sqlstr = "SELECT Serie, Numar AS [Număr], CONVERT(CHAR(10), Data, 104) AS [Data], " & _
                "CONVERT(CHAR(10), DataScadenta, 104) AS [Data scadentă], Cumparator AS [Cumpărător], " & _
                "NrRegCom AS [Nr. ordine Reg. Com.], CIF_CNP AS [CIF / CNP], " & _
                "CONVERT(DECIMAL(10,2),ValoareFaraTVA*EchivalentaLEI) AS [Valoare fără TVA], " & _
                "CONVERT(DECIMAL(10,2),ValoareTVA*EchivalentaLEI) AS [Valoare TVA], " & _
                "CONVERT(DECIMAL(10,2),Total*EchivalentaLEI) AS [Total] " & _
                "FROM Facturi WHERE Status=1 AND Cumparator=@Cumparator AND Data BETWEEN @DeLa AND @PanaLa"

            Me.DataGridView1.Columns.Clear()
            da = New SqlDataAdapter(sqlstr, cn)
            ' The combo text must match the stored buyer name exactly.
            da.SelectCommand.Parameters.AddWithValue("@Cumparator", Me.ToolStripComboBox1.Text)
            da.SelectCommand.Parameters.AddWithValue("@DeLa", Me.dtpDeLa.Value)
            ' Pushes the end bound to 23:59:59 of the chosen day so BETWEEN includes invoices
            ' time-stamped that day, e.g. 31.03 becomes 31.03 23:59:59; the start bound is passed
            ' with whatever time part the picker holds.
            da.SelectCommand.Parameters.AddWithValue("@PanaLa", Me.dtpPanaLa.Value.Date.AddSeconds(86399))
            cb = New SqlCommandBuilder(da)
            dt = New DataTable
            ' The invariant locale keeps the table's string comparisons and sorting independent of
            ' the machine's culture.
            dt.Locale = System.Globalization.CultureInfo.InvariantCulture
            da.Fill(dt)
            Me.DataGridView1.DataSource = dt
            Text = "Raport facturi anulate / cumpărător (" & Me.dtpDeLa.Text & " - " & Me.dtpPanaLa.Text & ")"
            ' Each row's value is rounded to two decimals before adding, so the totals equal the
            ' sum of the displayed amounts.
            For index = 0 To Me.DataGridView1.Rows.Count - 1
                nTotal01 = nTotal01 + Math.Round(CDbl(Me.DataGridView1.Rows(index).Cells(7).Value), 2)
                nTotal02 = nTotal02 + Math.Round(CDbl(Me.DataGridView1.Rows(index).Cells(8).Value), 2)
                nTotal03 = nTotal03 + Math.Round(CDbl(Me.DataGridView1.Rows(index).Cells(9).Value), 2)
            Next
            ' Label 6 receives the net total, label 5 the VAT and label 2 the gross total, all
            ' formatted with sZecimale.
            Me.ToolStripStatusLabel6.Text = nTotal01.ToString(sZecimale) + " LEI"
            Me.ToolStripStatusLabel5.Text = nTotal02.ToString(sZecimale) + " LEI"
            Me.ToolStripStatusLabel2.Text = nTotal03.ToString(sZecimale) + " LEI"
            Me.Cursor = Cursors.Arrow
        Catch ex As Exception
            Me.Cursor = Cursors.Arrow
            MsgBox("Eroare: " & vbCrLf & "Sursă: " & ex.Source & vbCrLf & "Mesaj: " & _
            ex.Message, MsgBoxStyle.Exclamation, "Eroare la conexiune!")
        Finally
            ' Runs on success and on error alike, so the connection is released even after the
            ' message box.
            cn.Close()
            cn.Dispose()
        End Try
    End Sub

    Private Sub dtpDeLa_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtpDeLa.ValueChanged
        GenereazaRaport()
    End Sub

    Private Sub dtpPanaLa_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtpPanaLa.ValueChanged
        GenereazaRaport()
    End Sub

    Private Sub PopuleazaComboBoxCuTotiCumparatorii(ByVal cbComboBox As ToolStripComboBox)
        Dim constr As String = My.Settings.pelvoDorConnectionString
        Dim cn As SqlConnection
        Dim cmd As SqlCommand = New SqlCommand
        Dim dr As SqlDataReader
        Me.Cursor = Cursors.WaitCursor
        cn = New SqlConnection(constr)
        Try
            cn.Open()
            cmd = cn.CreateCommand()
            cmd.CommandText = "SELECT DISTINCT Cumparator FROM Facturi WHERE Status=1"
            dr = cmd.ExecuteReader()
            ' The list is cleared only after the reader opens, so a failed connection leaves the
            ' earlier items in place.
            cbComboBox.Items.Clear()
            Do While dr.Read()
                cbComboBox.Items.Add(dr(0).ToString)
            Loop
            dr.Close()
            Me.Cursor = Cursors.Arrow
        Catch ex As Exception
            Me.Cursor = Cursors.Arrow
            MsgBox("Eroare (PopuleazaComboBoxCuTotiCumparatorii): " & vbCrLf & "Sursă: " & _
            ex.Source & vbCrLf & "Mesaj: " & ex.Message, MsgBoxStyle.Exclamation, "pelvoDor PRO")
        Finally
            cn.Close()
            cn.Dispose()
            cmd.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' Also fires for the programmatic selection in Load, which is what produces the first report.
    ''' </summary>
    Private Sub ToolStripComboBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripComboBox1.SelectedIndexChanged
        GenereazaRaport()
    End Sub

    Private Sub ToolStripButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton3.Click
        frmRaportFacturiAnulatePerCumparatorTip.ShowDialog()
    End Sub
End Class
