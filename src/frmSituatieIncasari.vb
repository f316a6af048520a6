' Shows the receipts recorded in a chosen date range next to the invoices they pay, with two
' totals in the status bar. Load puts the two date pickers in the toolbar, and Shown sets them to
' the current month. Each date change reruns GenereazaRaport, which queries SQL Server, binds the
' result to DataGridView1 and sums the totals. The toolbar buttons export that grid to a file
' chosen by its extension, or open other dialogs.
#Region "Imports"
Imports Microsoft.VisualBasic
Imports System
Imports System.Drawing
Imports System.Data
Imports System.Globalization
Imports System.Data.SqlClient
#End Region


Public Class frmSituatieIncasari

    Private Sub frmSituatieIncasari_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load


        ' The pickers are wrapped in ToolStripControlHost so they sit in the toolbar after their
        ' labels, in the order the items are added.
        Dim lblDeLa As New System.Windows.Forms.ToolStripLabel()
        lblDeLa.Text = "De la:"
        ToolStrip1.Items.Add(lblDeLa)
        ToolStrip1.Items.Add(New System.Windows.Forms.ToolStripControlHost(dtpDeLa))
        dtpDeLa.Format = DateTimePickerFormat.Custom
        dtpDeLa.CustomFormat = "dd.MM.yyyy"

        dtpDeLa.Width = 120


        Dim lblPanaLa As New System.Windows.Forms.ToolStripLabel()
        lblPanaLa.Text = "Până la:"
        ToolStrip1.Items.Add(lblPanaLa)
        ToolStrip1.Items.Add(New System.Windows.Forms.ToolStripControlHost(dtpPanaLa))
        dtpPanaLa.Format = DateTimePickerFormat.Custom
        dtpPanaLa.CustomFormat = "dd.MM.yyyy"

        dtpPanaLa.Width = 120


    End Sub

    Private Sub frmSituatieIncasari_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Disposes the form while it is closing, which also releases the hosted pickers and the
        ' bound grid.
        Me.Dispose()
    End Sub

    ''' <summary>
    ''' Each assignment raises ValueChanged when the value actually changes, so the report can run
    ''' once per picker, the first time with the end date still at its earlier value.
    ''' </summary>
    Private Sub frmSituatieIncasari_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown

        'Populeaza daterile
        dtpDeLa.Value = DateSerial(Year(Now), Month(Now), 1)
        ' Day 0 of the next month is the last day of this month; in December, month 13 rolls into
        ' January of the next year and day 0 gives 31 December.
        dtpPanaLa.Value = DateSerial(Year(Now), Month(Now) + 1, 0)

    End Sub

    Private Sub ToolStripButton1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click

        ' FilterIndex 1 preselects HTML, and RestoreDirectory puts the process's working directory
        ' back after the dialog closes.
        SaveFileDialog1.FileName = "document"
        SaveFileDialog1.Title = "Exportă"
        SaveFileDialog1.InitialDirectory = Application.StartupPath
        SaveFileDialog1.Filter =  _
     "HTML - Fisier Hyper Text Markup Language|*.html|" + _
     "TXT - Fisier text|*.txt|" + _
     "XML - Foaie de calcul XML|*.xml"

        SaveFileDialog1.FilterIndex = 1
        SaveFileDialog1.RestoreDirectory = True

        If SaveFileDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
            Try
                ' These comparisons ignore case, so any other ending closes the dialog
                ' without writing a file.
                If LCase(Microsoft.VisualBasic.Right(SaveFileDialog1.FileName, 5)) = ".html" Then
                    ' The window title, which holds the date range after a report run, is passed
                    ' as the heading for HTML and TXT exports; the XML export gets only the grid.
                    ExportaHTML(SaveFileDialog1.FileName, DataGridView1, Me.Text)
                ElseIf LCase(Microsoft.VisualBasic.Right(SaveFileDialog1.FileName, 4)) = ".txt" Then
                    ExportaTXT(SaveFileDialog1.FileName, DataGridView1, Me.Text)
                ElseIf LCase(Microsoft.VisualBasic.Right(SaveFileDialog1.FileName, 4)) = ".xml" Then
                    ExportXML(SaveFileDialog1.FileName, DataGridView1)
                Else
                    MessageBox.Show("A apărut o eroare la exportul fişierului!", "Eroare la export", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Error, Windows.Forms.MessageBoxDefaultButton.Button1)
                End If
            Catch ex As Exception
                MessageBox.Show("A apărut o eroare la exportul fişierului!", "Eroare la export", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Error, Windows.Forms.MessageBoxDefaultButton.Button1)
            End Try
        End If
    End Sub

    Private Sub ToolStripButton2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        nRapNum = 45
        frmEMail.ShowDialog()
    End Sub

#Region "Genereaza raport"
    ''' <summary>
    ''' Rebuilds the grid from the database for the current picker range and recomputes both
    ''' status-bar totals; on any failure it shows the error and leaves the old totals in place.
    ''' </summary>
    Private Sub GenereazaRaport()

        Me.Cursor = Cursors.WaitCursor
        ' The grid is unbound before its columns are cleared, so binding the new table creates
        ' columns from the query's aliases.
        Me.DataGridView1.DataSource = Nothing
        Dim myConnectionString As String = My.Settings.pelvoDorConnectionString
        Dim oCon As SqlConnection = New SqlConnection(myConnectionString)

        Try

            oCon.Open()

            Dim SQLQuery As String
            SQLQuery = "SELECT SituatieFacturi.Serie  AS [Serie factură], " & _
                    "SituatieFacturi.Numar AS [Număr factură], " & _
                    "CONVERT(CHAR(10), SituatieFacturi.Data, 104) AS [Data factură], " & _
                    "SituatieFacturi.Cumparator AS [Cumpărător], " & _
                    "SituatieFacturi.NrRegCom AS [Nr. ordine Reg. Com.], " & _
                    "SituatieFacturi.CIF_CNP AS [CIF / CNP], " & _
                    "SituatieFacturi.Valoare  AS [Valoare factură (LEI)], " & _
                    "Incasari.TipIncasare AS [Tip încasare], " & _
                    "Incasari.Serie AS [Serie doc. încasare], " & _
                    "Incasari.Numar AS [Număr doc. încasare], " & _
                    "CONVERT(CHAR(10), Incasari.Data, 104) AS [Data doc. încasare], " & _
                    "Incasari.Valoare, " & _
                    "Incasari.Moneda AS [Monedă], " & _
                    "Incasari.EchivalentaLei AS [Echivalență LEI], " & _
                    "Incasari.Total AS [Total (LEI)], " & _
                    "Incasari.Observatii AS [Observații] " & _
                    "FROM SituatieFacturi INNER JOIN " & _
                    "Incasari ON SituatieFacturi.FacturaID = Incasari.FacturaID " & _
                    "WHERE Incasari.Data BETWEEN @DeLa AND @PanaLa"

            With DataGridView1
                .Columns.Clear()
            End With
            Dim cmd As New SqlCommand(SQLQuery, oCon)
            cmd.Parameters.Add("@DeLa", SqlDbType.DateTime).Value = dtpDeLa.Value
            ' The end date is moved to 23:59:59 so that BETWEEN still includes receipts whose time
            ' falls on the last selected day.
            cmd.Parameters.Add("@PanaLa", SqlDbType.DateTime).Value = dtpPanaLa.Value.Date.Add(New TimeSpan(23, 59, 59))
            Dim da As New SqlDataAdapter(cmd)
            Dim daCB As SqlCommandBuilder = New SqlCommandBuilder(da)

            Dim dt As New DataTable()
            ' The invariant locale keeps the table's comparisons and formatting independent of the
            ' user's culture.
            dt.Locale = System.Globalization.CultureInfo.InvariantCulture

            da.Fill(dt)

            DataGridView1.DataSource = dt

            ' The pickers' Text uses the dd.MM.yyyy format set in Load.
            Me.Text = "Situație încasări (" & dtpDeLa.Text & " - " & dtpPanaLa.Text & ")"

            ' declar variabilele:
            Dim x, y As Integer, TotalFacturi, TotalIncasari As Double
            ' The join gives one row per receipt, so an invoice (series, number, date, customer) is
            ' kept here to add its value only once.
            Dim facturi As New HashSet(Of String)
            'adunam valorile coloanei 
            y = DataGridView1.Rows.Count - 1

            ' Cell indexes follow the SELECT order: 6 is the invoice value and 14 is the receipt
            ' total in LEI, so reordering the query's columns breaks these sums. With no rows y is
            ' -1, the loop is skipped and both totals show zero.
            For x = 0 To y
                If FacturaNoua(facturi, DataGridView1.Rows(x)) Then
                    ' Each value is rounded to two decimals before it is added, so 1.004 + 1.004
                    ' sums to 2.00, not 2.01. A NULL value makes CDbl throw, and the Catch then
                    ' reports the error.
                    TotalFacturi = TotalFacturi + System.Math.Round(CDbl(DataGridView1.Rows(x).Cells(6).Value), 2)
                End If
                TotalIncasari = TotalIncasari + System.Math.Round(CDbl(DataGridView1.Rows(x).Cells(14).Value), 2)
            Next
            ToolStripStatusLabel6.Text = (TotalFacturi).ToString(sZecimale) & " LEI"
            ToolStripStatusLabel5.Text = (TotalIncasari).ToString(sZecimale) & " LEI"
            Me.Cursor = Cursors.Arrow

        Catch ex As Exception
            Me.Cursor = Cursors.Arrow
            MsgBox("Eroare: " + vbNewLine & "Sursă: " & ex.Source & vbNewLine & "Mesaj: " + ex.Message, MsgBoxStyle.Exclamation, "Eroare la conexiune!")
        Finally
            ' The connection is closed and disposed whether the query succeeded or failed.
            oCon.Close()
            oCon.Dispose()
        End Try

    End Sub

#End Region


    ''' <summary>
    ''' Any change to either picker queries the database again.
    ''' </summary>
    Private Sub dtpDeLa_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtpDeLa.ValueChanged
        GenereazaRaport()
    End Sub

    Private Sub dtpPanaLa_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtpPanaLa.ValueChanged
        GenereazaRaport()
    End Sub

    Private Sub ToolStripButton3_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButton3.Click
        frmSituatieIncasariTip.ShowDialog()
    End Sub
End Class
