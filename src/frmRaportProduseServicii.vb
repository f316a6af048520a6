' Lists the invoice lines of one chosen product or service within a date range and totals their
' value and VAT in LEI, reading from the Facturi and ProduseServiciiFactura tables in SQL Server.
' On Load the two date pickers are put on the toolbar and the combo box is filled with product
' names. Selecting the first name runs GenereazaRaport for the first time. Shown then sets the
' range to the current month, and every later change of product or date runs the report again,
' each time on its own short-lived connection. The grid that results is what the export, e-mail
' and second-report buttons work from.
Imports System.Data.SqlClient

Public Class frmRaportProduseServicii

    Private Sub frmRaportProduseServicii_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        With Me

            ' The toolbar order is label, picker, label, picker, all added after the items already
            ' on ToolStrip1.
            Dim tlDeLa As New ToolStripLabel
            tlDeLa.Text = "De la:"
            ToolStrip1.Items.Add(tlDeLa)
            ToolStrip1.Items.Add(New ToolStripControlHost(dtpDeLa))
            dtpDeLa.Format = DateTimePickerFormat.Custom
            dtpDeLa.CustomFormat = "dd.MM.yyyy"
            dtpDeLa.Width = 120
            Dim tlPanaLa As New ToolStripLabel
            tlPanaLa.Text = "Până la:"
            ToolStrip1.Items.Add(tlPanaLa)
            ToolStrip1.Items.Add(New ToolStripControlHost(dtpPanaLa))
            dtpPanaLa.Format = DateTimePickerFormat.Custom
            dtpPanaLa.CustomFormat = "dd.MM.yyyy"
            dtpPanaLa.Width = 120
            ' Mono a asezat bara cand pickerul avea inca latimea implicita (200) si nu o reaseaza singur; altfel pickerul
            ' trece in overflow si e desenat peste primele butoane
            ToolStrip1.PerformLayout()

            PopuleazaComboBoxCuToateProduseleServiciile(ToolStripComboBox1)

            ' Setting SelectedIndex raises SelectedIndexChanged, so the report first runs with
            ' whatever the pickers hold before Shown sets the month; an empty list, whether from
            ' no names or a failed query, leaves nothing selected and no report runs here.
            If ToolStripComboBox1.Items.Count <> 0 Then
                ToolStripComboBox1.SelectedIndex = 0
            End If
        End With
    End Sub

    Private Sub frmRaportProduseServicii_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        MyBase.Dispose()
    End Sub

    Private Sub frmRaportProduseServicii_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        ' Each assignment raises ValueChanged, so the report can run twice here. Day 0 rolls back
        ' to the last day of the month before, so for month 4 DateSerial(year, 5, 0) gives the
        ' 30th of month 4, and month 12 gives the last day of December.
        dtpDeLa.Value = DateSerial(Year(Now), Month(Now), 1)
        dtpPanaLa.Value = DateSerial(Year(Now), Month(Now) + 1, 0)
    End Sub


    ''' <summary>
    ''' The export works from what DataGridView1 currently shows, and the HTML and TXT exports get
    ''' the form title that GenereazaRaport set, so the chosen period goes with them.
    ''' </summary>
    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        SaveFileDialog1.FileName = "document"
        SaveFileDialog1.Title = "Exportă"
        SaveFileDialog1.InitialDirectory = Application.StartupPath
        SaveFileDialog1.Filter = "HTML - Fisier Hyper Text Markup Language|*.html|TXT - Fisier text|*.txt|XML - Foaie de calcul XML|*.xml"
        SaveFileDialog1.FilterIndex = 1
        SaveFileDialog1.RestoreDirectory = True
        If SaveFileDialog1.ShowDialog() = DialogResult.OK Then
            Try
                ' The format is chosen from the end of the file name, compared without regard to
                ' case. A name with any other ending writes nothing and shows the error message.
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
        ' nRapNum is assigned before ShowDialog, so the value is already in place while the modal
        ' frmEMail runs.
        nRapNum = 19
        frmEMail.ShowDialog()
    End Sub
    ''' <summary>
    ''' Rebuilds the grid for the selected name and date range, then sums the two LEI columns into
    ''' the status labels. The totals start from zero on every call because they are locals.
    ''' </summary>
    Private Sub GenereazaRaport()
        Me.Cursor = Cursors.WaitCursor

        ' Unbinding first means a failed query leaves an empty grid instead of the previous
        ' product's rows.
        DataGridView1.DataSource = Nothing
        Dim pelvodorConnString As String = My.Settings.pelvoDorConnectionString
        Dim pelvodorConnection As New SqlConnection(pelvodorConnString)
        Dim pelvodorCommandText As String
        Dim pelvodorDataAdapter As SqlDataAdapter
        Dim pelvodorCommandBuilder As SqlCommandBuilder
        Dim pelvodorDataTable As DataTable
        Dim j As Integer
        Dim dvaloare As Double, dtva As Double
        Try
            pelvodorConnection.Open()
            ' The LEI amounts are worked out in SQL as the line amount times EchivalentaLEI,
            ' rounded to 2 decimals, for example 100.00 × 4.9750 = 497.50. The column order fixes
            ' the indexes 15 and 16 that the totals loop reads, so reordering the SELECT changes
            ' what gets summed.
            pelvodorCommandText = "SELECT Facturi.Serie AS [Serie factură], Facturi.Numar AS [Număr factură], CONVERT(CHAR(10), Facturi.Data, 104) AS [Dată factură], Facturi.Cumparator AS [Cumpărător], Facturi.NrRegCom AS [Nr. ordine Reg. Com.], Facturi.CIF_CNP AS [C.I.F./C.N.P.], ProduseServiciiFactura.Denumire AS [Produs/serviciu], ProduseServiciiFactura.UM AS [Unitate de măsură], ProduseServiciiFactura.Cantitate, ProduseServiciiFactura.PretUnitarFaraTVA AS [Preţ unitar fără TVA], ProduseServiciiFactura.Valoare, ProduseServiciiFactura.CotaTVA AS [Cotă TVA], ProduseServiciiFactura.ValoareTVA AS [Valoare TVA], Facturi.Moneda AS [Monedă], Facturi.EchivalentaLEI AS [Echivalenţă LEI], CAST(ROUND(ProduseServiciiFactura.Valoare * Facturi.EchivalentaLEI,2) AS DECIMAL(18,2)) AS [Valoare (LEI)], CAST(ROUND(ProduseServiciiFactura.ValoareTVA * Facturi.EchivalentaLEI,2) AS DECIMAL(18,2)) AS [Valoare TVA (LEI)] FROM Facturi INNER JOIN ProduseServiciiFactura ON Facturi.FacturaID = ProduseServiciiFactura.FacturaID WHERE ProduseServiciiFactura.Denumire = @Denumire AND Facturi.Data BETWEEN @DeLa AND @PanaLa"
            DataGridView1.Columns.Clear()
            pelvodorDataAdapter = New SqlDataAdapter(pelvodorCommandText, pelvodorConnection)
            ' The combo box text is matched exactly against Denumire, so only lines stored under
            ' that exact name are returned.
            pelvodorDataAdapter.SelectCommand.Parameters.AddWithValue("@Denumire", ToolStripComboBox1.Text)
            pelvodorDataAdapter.SelectCommand.Parameters.AddWithValue("@DeLa", dtpDeLa.Value)
            ' The end date's midnight plus 86399 seconds is 23:59:59, so BETWEEN takes in invoices
            ' from the whole last day. The start value is passed as the picker holds it.
            pelvodorDataAdapter.SelectCommand.Parameters.AddWithValue("@PanaLa", dtpPanaLa.Value.Date.AddSeconds(86399))
            pelvodorCommandBuilder = New SqlCommandBuilder(pelvodorDataAdapter)
            pelvodorDataTable = New DataTable
            pelvodorDataTable.Locale = System.Globalization.CultureInfo.InvariantCulture
            pelvodorDataAdapter.Fill(pelvodorDataTable)
            DataGridView1.DataSource = pelvodorDataTable
            ' The title is only updated after a successful fill, so it always names the period of
            ' the rows on screen.
            Me.Text = "Raport produse/servicii facturate (" & dtpDeLa.Text & " - " & dtpPanaLa.Text & ")"

            ' Cells 15 and 16 are [Valoare (LEI)] and [Valoare TVA (LEI)]; rows of 12.50 and 7.25
            ' give a value total of 19.75.
            For j = 0 To DataGridView1.Rows.Count - 1
                dvaloare += Math.Round(CDbl(DataGridView1.Rows(j).Cells.Item(15).Value), 2)
                dtva += Math.Round(CDbl(DataGridView1.Rows(j).Cells.Item(16).Value), 2)
            Next
            ToolStripStatusLabel6.Text = dvaloare.ToString(sZecimale) & " LEI"
            ToolStripStatusLabel5.Text = dtva.ToString(sZecimale) & " LEI"
            Me.Cursor = Cursors.Arrow
        Catch ex As Exception
            ' On failure the status labels keep the totals of the previous successful run.
            Me.Cursor = Cursors.Arrow
            MsgBox("Eroare: " & vbCrLf & "Sursă: " & ex.Source & vbCrLf & "Mesaj: " & ex.Message, MsgBoxStyle.Exclamation, "Eroare la conexiune!")
        Finally
            ' The connection is closed and disposed on success and on failure alike, so each call
            ' opens a new one.
            pelvodorConnection.Close()
            pelvodorConnection.Dispose()
        End Try

    End Sub

    ''' <summary>
    ''' Both pickers rerun the report on every change, including changes made in code.
    ''' </summary>
    Private Sub dtpDeLa_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtpDeLa.ValueChanged
        GenereazaRaport()
    End Sub

    Private Sub dtpPanaLa_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtpPanaLa.ValueChanged
        GenereazaRaport()
    End Sub

    ''' <summary>
    ''' Fills the given combo box with each distinct product or service name that has ever been
    ''' invoiced. The old items are cleared only after the query has started, so a connection
    ''' failure leaves the list as it was.
    ''' </summary>
    Private Sub PopuleazaComboBoxCuToateProduseleServiciile(ByVal cbComboBox As ToolStripComboBox)
        Dim pelvodorConnString As String = My.Settings.pelvoDorConnectionString
        Dim pelvodorConnection As SqlConnection
        Dim pelvodorCommand As New SqlCommand

        Me.Cursor = Cursors.WaitCursor
        pelvodorConnection = New SqlConnection(pelvodorConnString)
        Try
            pelvodorConnection.Open()
            pelvodorCommand = pelvodorConnection.CreateCommand
            pelvodorCommand.CommandText = "SELECT DISTINCT Denumire FROM ProduseServiciiFactura"
            Dim pelvodorDataReader As SqlDataReader = pelvodorCommand.ExecuteReader

            cbComboBox.Items.Clear()
            While pelvodorDataReader.Read
                cbComboBox.Items.Add(pelvodorDataReader(0).ToString)
            End While
            pelvodorDataReader.Close()
            Me.Cursor = Cursors.Arrow
        Catch ex As Exception
            Me.Cursor = Cursors.Arrow
            MsgBox("Eroare (PopuleazaComboBoxCuToateProduseleServiciile): " & vbCrLf & "Sursă: " & ex.Source & vbCrLf & "Mesaj: " & ex.Message, MsgBoxStyle.Exclamation, "pelvoDor PRO")
        Finally
            pelvodorConnection.Close()
            pelvodorConnection.Dispose()
            pelvodorCommand.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' A change of product reruns the report with the current date range.
    ''' </summary>
    Private Sub ToolStripComboBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripComboBox1.SelectedIndexChanged
        GenereazaRaport()
    End Sub

    Private Sub ToolStripButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton3.Click
        frmRaportProduseServiciiTip.ShowDialog()
    End Sub
End Class
