' Shows the invoices issued to one county within a date range, with the totals of net value, VAT
' and gross amount in the status bar. On load, two code-built date pickers are placed in the
' toolbar and the county combo is filled from the distinct counties in Facturi. On first show, the
' range is set to the current month. Any change of either date or of the county calls
' GenereazaRaport, which queries the database, rebinds the grid and re-sums its value columns. The
' bound grid can then be exported in a format chosen by file extension, or handed to frmEMail.
Imports System.Data.SqlClient
Imports System.Globalization

Public Class frmRaportFacturiEmisePerJudet

    Private Sub frmRaportFacturiEmisePerJudet_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim tslEtDeLa As New ToolStripLabel
        tslEtDeLa.Text = "De la:"
        ToolStrip1.Items.Add(tslEtDeLa)

        ' A ToolStripControlHost lets the toolbar hold a plain DateTimePicker. The order of the
        ' adds gives the left-to-right layout: label, picker, label, picker.
        ToolStrip1.Items.Add(New ToolStripControlHost(dtpDeLa))
        dtpDeLa.Format = DateTimePickerFormat.Custom
        dtpDeLa.CustomFormat = "dd.MM.yyyy"
        dtpDeLa.Width = 120

        Dim tslEtPanaLa As New ToolStripLabel
        tslEtPanaLa.Text = "Până la:"
        ToolStrip1.Items.Add(tslEtPanaLa)

        ToolStrip1.Items.Add(New ToolStripControlHost(dtpPanaLa))
        dtpPanaLa.Format = DateTimePickerFormat.Custom
        dtpPanaLa.CustomFormat = "dd.MM.yyyy"
        dtpPanaLa.Width = 120

        PopuleazaComboBoxCuToateJudetele(ToolStripComboBox1)
        ' Setting the index raises SelectedIndexChanged, so the first report runs here, while the
        ' pickers still hold their default dates. When no county was found, nothing is selected
        ' and no report runs from this line.
        If ToolStripComboBox1.Items.Count <> 0 Then ToolStripComboBox1.SelectedIndex = 0

    End Sub

    Private Sub frmRaportFacturiEmisePerJudet_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Me.Dispose()
    End Sub

    Private Sub frmRaportFacturiEmisePerJudet_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        ' Each assignment raises ValueChanged when the value really changes, so the report can be
        ' rebuilt up to twice here.
        dtpDeLa.Value = DateSerial(Year(Now), Month(Now), 1)
        ' Day 0 of the following month resolves to the last day of the current month. In December,
        ' Month + 1 = 13 rolls over to January of the next year, and day 0 then gives December 31.
        dtpPanaLa.Value = DateSerial(Year(Now), Month(Now) + 1, 0)
    End Sub

    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        SaveFileDialog1.FileName = "document"
        SaveFileDialog1.Title = "Exportă"
        SaveFileDialog1.InitialDirectory = Application.StartupPath
        SaveFileDialog1.Filter = "HTML - Fisier Hyper Text Markup Language|*.html|TXT - Fisier text|*.txt|XML - Foaie de calcul XML|*.xml"
        SaveFileDialog1.FilterIndex = 1
        SaveFileDialog1.RestoreDirectory = True
        ' The HTML and TXT exports get Me.Text as their title, which GenereazaRaport has set to
        ' include the date range.
        If SaveFileDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
            Try
                ' The comparison ignores case. A name ending otherwise matches none of the
                ' three checks and no file is written.
                If LCase(Microsoft.VisualBasic.Right(SaveFileDialog1.FileName, 5)) = ".html" Then
                    ExportaHTML(SaveFileDialog1.FileName, Me.DataGridView1, Me.Text)
                ElseIf LCase(Microsoft.VisualBasic.Right(SaveFileDialog1.FileName, 4)) = ".txt" Then
                    ExportaTXT(SaveFileDialog1.FileName, Me.DataGridView1, Me.Text)
                ElseIf LCase(Microsoft.VisualBasic.Right(SaveFileDialog1.FileName, 4)) = ".xml" Then
                    ExportXML(SaveFileDialog1.FileName, Me.DataGridView1)
                Else
                    MessageBox.Show("A apărut o eroare la exportul fişierului!", "Eroare la export", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
                End If
            Catch ex As Exception
                MessageBox.Show("A apărut o eroare la exportul fişierului!", "Eroare la export", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
            End Try
        End If
    End Sub


    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        ' nRapNum is assigned before the modal frmEMail opens, so the value is already set while
        ' that dialog runs.
        nRapNum = 19
        frmEMail.ShowDialog()
    End Sub


    Private Sub GenereazaRaport()

        Me.Cursor = Cursors.WaitCursor

        ' Unbinding first lets Columns.Clear drop the old generated columns. The new binding then
        ' regenerates them in SELECT order, which the cell indexes 8, 9 and 10 below depend on.
        DataGridView1.DataSource = Nothing
        Dim cn As New SqlConnection(My.Settings.pelvoDorConnectionString)
        Dim myCmd As String

        Try
            cn.Open()
            ' Amounts are multiplied by EchivalentaLEI and rounded to two decimals, so every total
            ' is in LEI. The dates go as parameters, and the end bound
            ' includes the whole last day. Status 1 rows are excluded here and in the county list
            ' alike.
            myCmd = "SELECT Serie, Numar AS [Număr], " & _
                    "CONVERT(CHAR(10), Data, 104) AS [Data], " & _
                    "CONVERT(CHAR(10), DataScadenta, 104) AS [Data scadentă], " & _
                    "Cumparator AS [Cumpărător], NrRegCom AS [Nr. ordine Reg. Com.], " & _
                    "CIF_CNP AS [CIF / CNP], Judetul AS [Judeţul], " & _
                    "CONVERT(DECIMAL(10,2),ValoareFaraTVA*EchivalentaLEI) AS [Valoare fără TVA], " & _
                    "CONVERT(DECIMAL(10,2),ValoareTVA*EchivalentaLEI) AS [Valoare TVA], " & _
                    "CONVERT(DECIMAL(10,2),Total*EchivalentaLEI) AS [Total] " & _
                    "FROM Facturi WHERE Status<>1 AND Judetul=@Judetul AND Data BETWEEN @DeLa AND @PanaLa"

            DataGridView1.Columns.Clear()
            Dim com As New SqlDataAdapter(myCmd, cn)
            com.SelectCommand.Parameters.AddWithValue("@Judetul", ToolStripComboBox1.Text)
            ' Removes the sub-second ticks so the bound is in whole seconds, e.g. 10:15:30.750
            ' becomes 10:15:30. The time of day is kept, so the start is midnight only when the
            ' picker holds midnight, as after Shown.
            com.SelectCommand.Parameters.AddWithValue("@DeLa", dtpDeLa.Value.AddTicks(-(dtpDeLa.Value.Ticks Mod TimeSpan.TicksPerSecond)))
            com.SelectCommand.Parameters.AddWithValue("@PanaLa", dtpPanaLa.Value.Date.Add(New TimeSpan(23, 59, 59)))
            Dim comb As New SqlCommandBuilder(com)
            Dim dt As New DataTable
            ' The invariant locale fixes how this table compares and sorts strings, whatever the
            ' machine's culture.
            dt.Locale = CultureInfo.InvariantCulture
            com.Fill(dt)
            DataGridView1.DataSource = dt

            ' The picker Text follows the dd.MM.yyyy custom format set at load.
            Me.Text = "Raport facturi emise / judeţ (" & dtpDeLa.Text & " - " & dtpPanaLa.Text & ")"


            Dim VFaraTVA As Double, VTVA As Double, Total As Double
            Dim lVFaraTVA As Double, lVTVA As Double, lTotal As Double
            Dim i As Integer
            ' Cells 8, 9 and 10 are Valoare fără TVA, Valoare TVA and Total, by their position in
            ' the SELECT. Reordering the query would sum other columns. Each row is rounded before
            ' it is added, so a total equals the sum of the shown values, e.g. 10.00 + 20.50 =
            ' 30.50.
            For i = 0 To DataGridView1.Rows.Count - 1
                lVFaraTVA = Math.Round(CDbl(DataGridView1.Rows(i).Cells(8).Value), 2)
                lVTVA = Math.Round(CDbl(DataGridView1.Rows(i).Cells(9).Value), 2)
                lTotal = Math.Round(CDbl(DataGridView1.Rows(i).Cells(10).Value), 2)
                VFaraTVA = VFaraTVA + lVFaraTVA
                VTVA = VTVA + lVTVA
                Total = Total + lTotal
            Next
            ' The sums start at 0 on each call because they are locals. Labels 6, 5 and 2 take
            ' net, VAT and gross in that order.
            ToolStripStatusLabel6.Text = VFaraTVA.ToString(sZecimale) & " LEI"
            ToolStripStatusLabel5.Text = VTVA.ToString(sZecimale) & " LEI"
            ToolStripStatusLabel2.Text = Total.ToString(sZecimale) & " LEI"
            Me.Cursor = Cursors.Arrow
        Catch ex As Exception
            Me.Cursor = Cursors.Arrow
            ' The status labels are not touched on this path, so they keep the totals from the
            ' previous run.
            MsgBox("Eroare: " & vbCrLf & "Sursă: " & ex.Source & vbCrLf & "Mesaj: " & ex.Message, MsgBoxStyle.Exclamation, "Eroare la conexiune!")
        Finally
            ' Runs after success and after failure alike, so the connection is released either
            ' way.
            cn.Close()
            cn.Dispose()
        End Try

    End Sub


    ''' <summary>
    ''' WithEvents is required for the Handles clauses below. These pickers exist only in code and
    ''' reach the toolbar during Load.
    ''' </summary>
    Private WithEvents dtpDeLa As New DateTimePicker
    Private WithEvents dtpPanaLa As New DateTimePicker

    Private Sub dtpDeLa_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtpDeLa.ValueChanged
        GenereazaRaport()
    End Sub

    Private Sub dtpPanaLa_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtpPanaLa.ValueChanged
        GenereazaRaport()
    End Sub

    Private Sub PopuleazaComboBoxCuToateJudetele(ByVal cbComboBox As ToolStripComboBox)
        Dim sConnString As String = My.Settings.pelvoDorConnectionString
        Dim myCmd As New SqlClient.SqlCommand
        'se creaza conexiunea
        Me.Cursor = Cursors.WaitCursor
        Dim cn As New SqlClient.SqlConnection(sConnString)
        Try
            cn.Open()
            myCmd = cn.CreateCommand
            ' Uses the same Status<>1 filter as the report, so only counties with at least one
            ' counted invoice are listed. DISTINCT removes repeats, and with no ORDER BY the items
            ' come in whatever order the server returns.
            myCmd.CommandText = "SELECT DISTINCT Judetul FROM Facturi WHERE Status<>1"
            Dim rd As SqlClient.SqlDataReader = myCmd.ExecuteReader()
            ' The list is cleared only after the query has run. If opening or executing fails, the
            ' old items stay.
            cbComboBox.Items.Clear()
            Do While rd.Read
                cbComboBox.Items.Add(rd(0).ToString)
            Loop
            rd.Close()
            Me.Cursor = Cursors.Arrow
        Catch ex As Exception
            Me.Cursor = Cursors.Arrow
            MsgBox("Eroare (PopuleazaComboBoxCuToateJudetele): " & vbCrLf &
            "Sursă: " & ex.Source & vbCrLf &
            "Mesaj: " & ex.Message, MsgBoxStyle.Exclamation, "pelvoDor PRO")
        Finally
            cn.Close()
            cn.Dispose()
            myCmd.Dispose()
        End Try
    End Sub

    Private Sub ToolStripComboBox1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripComboBox1.SelectedIndexChanged
        ' The report reads ToolStripComboBox1.Text, which after a selection holds the chosen
        ' county.
        GenereazaRaport()
    End Sub

    Private Sub ToolStripButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton3.Click
        ' Opens frmRaportFacturiEmisePerJudetTip modally, so this form waits until it closes.
        frmRaportFacturiEmisePerJudetTip.ShowDialog()
    End Sub
End Class
