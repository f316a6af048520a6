' Shows a report of issued invoices whose date falls in a chosen range, with running totals in
' LEI, and lets the user export it or open other forms from the tool bar. Load puts two date
' pickers into the tool strip. Shown sets them to the current month. Every change of either
' picker's value calls GenereazaRaport, which queries Facturi, binds the result to the grid,
' renames the form after the range and sums the three amount columns into the status bar. The
' export button then reads that grid and the form's title.
Imports System.Data.SqlClient
Imports System.Globalization

Public Class frmRaportFacturiEmise

#Region "Variabile generale"
#End Region

#Region "Formular"
    Private Sub frmRaportFacturiEmise_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        Dim lblTitlu As New ToolStripLabel
        lblTitlu.Text = "De la:"
        ToolStrip1.Items.Add(lblTitlu)

        ' The picker controls are hosted inside the tool strip, next to their labels.
        ToolStrip1.Items.Add(New ToolStripControlHost(dtpDeLa))
        dtpDeLa.Format = DateTimePickerFormat.Custom
        dtpDeLa.CustomFormat = "dd.MM.yyyy"
        dtpDeLa.Width = 120

        Dim lblTitlu1 As New ToolStripLabel
        lblTitlu1.Text = "Până la:"
        ToolStrip1.Items.Add(lblTitlu1)

        ToolStrip1.Items.Add(New ToolStripControlHost(dtpPanaLa))
        dtpPanaLa.Format = DateTimePickerFormat.Custom
        dtpPanaLa.CustomFormat = "dd.MM.yyyy"
        dtpPanaLa.Width = 120

    End Sub

    Private Sub frmRaportFacturiEmise_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Me.Dispose()
    End Sub

    Private Sub frmRaportFacturiEmise_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        ' Day 0 of the next month is the last day of the current one. For month 12, Month+1 = 13
        ' rolls over to the first month of the next year, so day 0 gives the 31st of month 12.
        ' Each assignment that changes a value raises ValueChanged. The report can therefore run
        ' twice: first with the new start and the old end, then with both new.
        dtpDeLa.Value = DateSerial(Year(Now), Month(Now), 1)
        dtpPanaLa.Value = DateSerial(Year(Now), Month(Now) + 1, 0)
    End Sub
#End Region

#Region "Butoane ToolBar"
    ''' <summary>
    ''' The export path is chosen by the file name's ending, not by the selected filter, and the
    ''' grid is exported as currently loaded.
    ''' </summary>
    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click

        SaveFileDialog1.FileName = "document"
        SaveFileDialog1.Title = "Exportă"
        SaveFileDialog1.InitialDirectory = Application.StartupPath
        SaveFileDialog1.Filter = "HTML - Fisier Hyper Text Markup Language|*.html|TXT - Fisier text|*.txt|XML - Foaie de calcul XML|*.xml"
        SaveFileDialog1.FilterIndex = 1
        SaveFileDialog1.RestoreDirectory = True
        If SaveFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            Try
                ' The checks ignore case. A name with any other ending writes no file and
                ' shows the error message.
                If LCase(Microsoft.VisualBasic.Right(SaveFileDialog1.FileName, 5)) = ".html" Then
                    ExportaHTML(SaveFileDialog1.FileName, DataGridView1, Me.Text)
                ElseIf LCase(Microsoft.VisualBasic.Right(SaveFileDialog1.FileName, 4)) = ".txt" Then
                    ExportaTXT(SaveFileDialog1.FileName, DataGridView1, Me.Text)
                ElseIf LCase(Microsoft.VisualBasic.Right(SaveFileDialog1.FileName, 4)) = ".xml" Then
                    ExportXML(SaveFileDialog1.FileName, DataGridView1)
                Else
                    MessageBox.Show("A apărut o eroare la exportul fişierului!", _
                                    "Eroare la export", MessageBoxButtons.OK, _
                                    MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
                End If
            Catch ex As Exception
                MessageBox.Show("A apărut o eroare la exportul fişierului!", _
                                "Eroare la export", MessageBoxButtons.OK, _
                                MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
            End Try
        End If

    End Sub

    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        ' Sets the shared value nRapNum to 18 before opening frmEMail modally.
        nRapNum = 18
        frmEMail.ShowDialog()
    End Sub
#End Region

#Region "Generare raport"

    Private Sub GenereazaRaport()

        ' The cursor is set back to an arrow on both the success and the error path.
        Me.Cursor = Cursors.WaitCursor
        DataGridView1.DataSource = Nothing
        Dim sStringConectare = My.Settings.pelvoDorConnectionString
        Dim sConexiune As New SqlConnection(sStringConectare)
        Dim rs2 As SqlDataAdapter
        Dim builder As SqlCommandBuilder

        Try
            sConexiune.Open()

            ' Rows with Status equal to 1 are left out, and so are rows with a NULL Status, since
            ' the comparison is not true for NULL. Amounts are converted with EchivalentaLEI and
            ' cast to DECIMAL(10,2). Dates come back as dd.mm.yyyy text (style 104). The totals
            ' loop relies on this column order: columns 7, 8 and 9 are the three amounts.
            Dim strSql As String = "SELECT Serie, Numar AS [Număr], CONVERT(CHAR(10), Data, 104) AS [Data], " & _
                                    "CONVERT(CHAR(10), DataScadenta, 104) AS [Data scadentă], Cumparator AS [Cumpărător], " & _
                                    "NrRegCom AS [Nr. ordine Reg. Com.], CIF_CNP AS [CIF / CNP], " & _
                                    "CONVERT(DECIMAL(10,2),ValoareFaraTVA*EchivalentaLEI) AS [Valoare fără TVA], " & _
                                    "CONVERT(DECIMAL(10,2),ValoareTVA*EchivalentaLEI) AS [Valoare TVA], CONVERT(DECIMAL(10,2),Total*EchivalentaLEI) AS [Total] " & _
                                    "FROM Facturi " & _
                                    "WHERE Status<>1 AND Data BETWEEN @DeLa AND @PanaLa"


            ' Columns are cleared so the grid builds its columns afresh from the new table.
            DataGridView1.Columns.Clear()

            rs2 = New SqlDataAdapter(strSql, sConexiune)
            ' The start keeps the picker's hour, minute and second but drops milliseconds. After
            ' Shown it is midnight of the first day.
            rs2.SelectCommand.Parameters.Add("@DeLa", SqlDbType.DateTime).Value = _
                dtpDeLa.Value.Date.Add(New TimeSpan(dtpDeLa.Value.Hour, dtpDeLa.Value.Minute, dtpDeLa.Value.Second))
            ' BETWEEN includes both ends, so the end bound is moved to the end of the chosen day to
            ' take in that day's invoices.
            rs2.SelectCommand.Parameters.Add("@PanaLa", SqlDbType.DateTime).Value = _
                dtpPanaLa.Value.Date.Add(New TimeSpan(23, 59, 59))

            builder = New SqlCommandBuilder(rs2)

            Dim newDatatable = New DataTable()
            newDatatable.Locale = System.Globalization.CultureInfo.InvariantCulture

            rs2.Fill(newDatatable)

            DataGridView1.DataSource = newDatatable
            ' The title carries the range and is passed to the HTML and TXT exports as their
            ' heading.
            Me.Text = "Raport facturi emise (" & dtpDeLa.Text & " - " & dtpPanaLa.Text & ")"

            Dim Contor As Integer
            Dim nValoareFaraTVA, nValoareTVA, nValoareTotal As Double

            For Contor = 0 To DataGridView1.Rows.Count - 1
                ' Each cell is rounded to 2 decimals before it is added. For example, 10.004 and
                ' 2.496 add up to 10.00 + 2.50 = 12.50.
                nValoareFaraTVA += Math.Round(CDbl(DataGridView1.Rows(Contor).Cells(7).Value), 2)
                nValoareTVA += Math.Round(CDbl(DataGridView1.Rows(Contor).Cells(8).Value), 2)
                nValoareTotal += Math.Round(CDbl(DataGridView1.Rows(Contor).Cells(9).Value), 2)
            Next

            ToolStripStatusLabel6.Text = nValoareFaraTVA.ToString(sZecimale) & " LEI"
            ToolStripStatusLabel5.Text = nValoareTVA.ToString(sZecimale) & " LEI"
            ToolStripStatusLabel2.Text = nValoareTotal.ToString(sZecimale) & " LEI"

            Me.Cursor = Cursors.Arrow
        Catch ex As Exception
            Me.Cursor = Cursors.Arrow

            MsgBox("Eroare: " & vbCrLf & "Sursă: " & ex.Source & vbCrLf & "Mesaj: " & ex.Message, _
                   MsgBoxStyle.Exclamation, "Eroare la conexiune!")
        Finally
            ' Runs on every path, including when Open itself failed.
            sConexiune.Close()
            sConexiune.Dispose()
        End Try

    End Sub



    Private Sub dtpDeLa_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtpDeLa.ValueChanged
        GenereazaRaport()
    End Sub

    Private Sub dtpPanaLa_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtpPanaLa.ValueChanged
        GenereazaRaport()
    End Sub

    Private Sub ToolStripButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton3.Click
        frmRaportFacturiEmiseTip.ShowDialog()
    End Sub

#End Region

End Class
