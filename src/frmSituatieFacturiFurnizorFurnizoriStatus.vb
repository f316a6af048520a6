Imports System.Data.SqlClient
Imports System.Globalization

Public Class frmSituatieFacturiFurnizorFurnizoriStatus
    ''' <summary>
    ''' Both pickers exist from construction so that WithEvents can wire ValueChanged. They are
    ''' placed on the toolbar in Load.
    ''' </summary>
    Private WithEvents dtpDeLa, dtpPanaLa As New DateTimePicker

    Private Sub frmSituatieFacturiFurnizorFurnizoriStatus_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim lblDeLa As New ToolStripLabel
        lblDeLa.Text = "De la:"
        ToolStrip1.Items.Add(lblDeLa)
        ToolStrip1.Items.Add(New ToolStripControlHost(dtpDeLa))
        dtpDeLa.Format = DateTimePickerFormat.Custom
        dtpDeLa.CustomFormat = "dd.MM.yyyy"
        dtpDeLa.Width = 90
        Dim lblPanaLa As New ToolStripLabel
        lblPanaLa.Text = "Până la:"
        ToolStrip1.Items.Add(lblPanaLa)
        ToolStrip1.Items.Add(New ToolStripControlHost(dtpPanaLa))
        dtpPanaLa.Format = DateTimePickerFormat.Custom
        dtpPanaLa.CustomFormat = "dd.MM.yyyy"
        dtpPanaLa.Width = 90
        ' Mono a asezat bara cand pickerul avea inca latimea implicita (200) si nu o reaseaza singur; altfel pickerul
        ' trece in overflow si e desenat peste primele butoane
        ToolStrip1.PerformLayout()
        'Umple lista derulanta ToolStripComboBox1 cu toti furnizorii
        PopuleazaComboBoxCuTotiFurnizorii(ToolStripComboBox1)
        ' With no suppliers, nothing is selected and the supplier filter is empty text, so the
        ' grid stays empty.
        If ToolStripComboBox1.Items.Count <> 0 Then
            ToolStripComboBox1.SelectedIndex = 0
        End If
        'Atribuie o valoare listei derulante ToolStripComboBox2
        If ToolStripComboBox2.Items.Count <> 0 Then
            ToolStripComboBox2.SelectedIndex = 0
        End If
    End Sub

    Private Sub frmSituatieFacturiFurnizorFurnizoriStatus_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        Me.Dispose()
    End Sub

    Private Sub frmSituatieFacturiFurnizorFurnizoriStatus_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        ' Each assignment raises ValueChanged, so the report is rebuilt once per changed picker.
        ' The selections made in Load have already built it with the pickers' initial values.
        dtpDeLa.Value = DateSerial(Year(Now), Month(Now), 1)
        ' Day 0 of the following month is the last day of the current month (month 2 gives day 0
        ' of month 3, the 28th or 29th). In December, month 13 rolls over into the next year, so
        ' the result is still the 31st.
        dtpPanaLa.Value = DateSerial(Year(Now), Month(Now) + 1, 0)
    End Sub

    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        SaveFileDialog1.FileName = "document"
        SaveFileDialog1.Title = "Exportă"
        SaveFileDialog1.InitialDirectory = System.Windows.Forms.Application.StartupPath()
        SaveFileDialog1.Filter = "HTML - Fisier Hyper Text Markup Language|*.html|TXT - Fisier text|*.txt|XML - Foaie de calcul XML|*.xml"
        SaveFileDialog1.FilterIndex = 1
        SaveFileDialog1.RestoreDirectory = True
        If SaveFileDialog1.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            Try
                ' The comparisons ignore case. A name ending in none of the three
                ' extensions writes no file and shows the error message.
                If LCase(Strings.Right(SaveFileDialog1.FileName, 5)) = ".html" Then
                    General.ExportaHTML(SaveFileDialog1.FileName, DataGridView1, Me.Text)
                ElseIf LCase(Strings.Right(SaveFileDialog1.FileName, 4)) = ".txt" Then
                    General.ExportaTXT(SaveFileDialog1.FileName, DataGridView1, Me.Text)
                ElseIf LCase(Strings.Right(SaveFileDialog1.FileName, 4)) = ".xml" Then
                    General.ExportXML(SaveFileDialog1.FileName, DataGridView1)
                Else
                    MessageBox.Show("A apărut o eroare la exportul fişierului!", "Eroare la export", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
                End If
            Catch ex As Exception
                MessageBox.Show("A apărut o eroare la exportul fişierului!", "Eroare la export", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
            End Try
        End If

    End Sub

    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        General.nRapNum = 50
        frmEMail.ShowDialog()
    End Sub

    ''' <summary>
    ''' Rebuilds the grid and the three status-bar totals for the selected supplier, status and
    ''' period. It runs on every change of either combo box or either date picker.
    ''' </summary>
    Private Sub GenereazaRaport()
        Me.Cursor = Cursors.WaitCursor
        DataGridView1.DataSource = Nothing
        ' Declararea variabilei connectionString care va stoca datele pentru conectarea la baza de date
        Dim connectionString As String = My.Settings.pelvoDorConnectionString
        ' Declararea unei connection
        Dim connection As New SqlConnection(connectionString)
        Try
            'Conectarea la baza de date
            connection.Open()
            'Pregateste comanda pentru afisarea datelor in tabel
            Dim sqlSelect As String
            'Definirea formularului SQL in functie de statusul selectat in combobox
            Dim nStatus As Integer = 0
            ' Any text not listed leaves nStatus at 0, which is the same filter as "Neachitate".
            Select Case ToolStripComboBox2.Text
                Case "Achitate"
                    nStatus = 2
                Case "Parțial achitate"
                    nStatus = 1
                Case "Neachitate"
                    nStatus = 0
            End Select
            ' The lower bound keeps the picker's time of day. The upper bound is forced to
            ' 23:59:59 so that invoices from the whole last day are included. Style 104 renders
            ' dates as dd.mm.yyyy.
            sqlSelect = "SELECT Serie AS [Serie factură], Numar AS [Număr factură], CONVERT(CHAR(10), " & _
                        "Data, 104) AS [Dată factură], CONVERT(CHAR(10), DataScadenta, 104) AS [Dată scadentă]" & _
                        ", Furnizor, NrORC AS [Nr. ordine Reg. Com.], CIF_CUI AS [CIF / CUI], ValoareFaraTVA AS [Valoare fără TVA]" & _
                        ", ValoareTVA AS [Valoare TVA], Total AS [Valoare factură], Moneda, EchivalentaLEI AS [Echivalenţă LEI]" & _
                        ", Valoare AS [Valoare (LEI)], Achitat AS [Achitat (LEI)], Rest AS [Rest de plată (LEI)] FROM FacturiFurnizori " & _
                        "WHERE Status=" & nStatus.ToString & " AND Furnizor=@Furnizor AND Data BETWEEN @DeLa AND @PanaLa"

            Dim dTotal As Double = 0
            Dim dAchitat As Double = 0
            Dim dSoldFinal As Double = 0
            ' The grid then generates its columns only from the new table, in the order of the
            ' SELECT.
            DataGridView1.Columns.Clear()
            Dim dataAdapter As SqlDataAdapter
            Dim commandBuilder As SqlCommandBuilder
            Dim table As DataTable
            dataAdapter = New SqlDataAdapter(sqlSelect, connection)
            ' The supplier name and the dates are sent as parameters. The status is written into
            ' the SQL text.
            dataAdapter.SelectCommand.Parameters.AddWithValue("@Furnizor", ToolStripComboBox1.Text)
            dataAdapter.SelectCommand.Parameters.AddWithValue("@DeLa", dtpDeLa.Value.AddTicks(-(dtpDeLa.Value.Ticks Mod TimeSpan.TicksPerSecond)))
            dataAdapter.SelectCommand.Parameters.AddWithValue("@PanaLa", dtpPanaLa.Value.Date.Add(New TimeSpan(23, 59, 59)))
            ' Create the commands to select and insert rows.
            commandBuilder = New SqlCommandBuilder(dataAdapter)
            table = New DataTable
            table.Locale = CultureInfo.InvariantCulture
            dataAdapter.Fill(table)
            DataGridView1.DataSource = table
            Dim i As Integer
            ' The title carries the period and is passed as the heading to the HTML and TXT
            ' exports.
            ' Under Mono a picker left in the toolbar's overflow has no handle and so no Text; its
            ' date is formatted from its Value.
            Me.Text = "Situație facturi furnizori / furnizor / status (" & dtpDeLa.Text & " - " & dtpPanaLa.Value.ToString(dtpPanaLa.CustomFormat) & ")"
            ' Cells 12, 13 and 14 are "Valoare (LEI)", "Achitat (LEI)" and "Rest de plată (LEI)",
            ' by their position in the SELECT list. Adding or reordering columns there shifts
            ' these totals.
            For i = 0 To DataGridView1.Rows.Count - 1
                'Calculul statistic al datelor
                dTotal += Math.Round(CDbl(DataGridView1.Rows(i).Cells(12).Value), 2)
                dAchitat += Math.Round(CDbl(DataGridView1.Rows(i).Cells(13).Value), 2)
                dSoldFinal += Math.Round(CDbl(DataGridView1.Rows(i).Cells(14).Value), 2)
            Next
            ToolStripStatusLabel6.Text = dTotal.ToString(General.sZecimale) & " LEI"
            ToolStripStatusLabel5.Text = dAchitat.ToString(General.sZecimale) & " LEI"
            ToolStripStatusLabel2.Text = dSoldFinal.ToString(General.sZecimale) & " LEI"
            Me.Cursor = Cursors.Arrow
        Catch ex As Exception
            ' A aparut o eroare la conectare sau la executarea comenzii
            Me.Cursor = Cursors.Arrow
            MsgBox("Eroare: " & vbCrLf & "Sursă: " & _
            ex.Source & vbCrLf & "Mesaj: " & _
            ex.Message, MsgBoxStyle.Exclamation, "Eroare la conexiune!")
        Finally
            ' Oricare ar fi rezultatul, inchidem conexiunea la baza de date
            connection.Close()
            connection.Dispose()
        End Try
    End Sub

    Private Sub dtpDeLa_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtpDeLa.ValueChanged
        GenereazaRaport()
    End Sub

    Private Sub dtpPanaLa_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtpPanaLa.ValueChanged
        GenereazaRaport()
    End Sub

    ''' <summary>
    ''' Fills the list with each distinct supplier name found in FacturiFurnizori. The list is
    ''' cleared only after the query succeeds, so on an earlier error the old items remain.
    ''' </summary>
    Private Sub PopuleazaComboBoxCuTotiFurnizorii(ByVal cbComboBox As ToolStripComboBox)
        ' Declararea variabilei connectionString care va stoca datele pentru conectarea la baza de date
        Dim connectionString As String = My.Settings.pelvoDorConnectionString
        ' Declararea unei connection
        Me.Cursor = Cursors.WaitCursor
        Dim connection As New SqlConnection(connectionString)
        Dim command As New SqlCommand
        Try
            ' Conectarea la baza de date
            connection.Open()
            'Preia valoarea
            command = connection.CreateCommand
            command.CommandText = "SELECT DISTINCT Furnizor FROM FacturiFurnizori"

            Dim reader As SqlDataReader = command.ExecuteReader()
            cbComboBox.Items.Clear()
            Do While reader.Read()
                cbComboBox.Items.Add(reader(0).ToString)
            Loop
            reader.Close()
            Me.Cursor = Cursors.Arrow
        Catch ex As Exception
            ' A aparut o eroare la conectare sau la executarea comenzii
            Me.Cursor = Cursors.Arrow
            MsgBox("Eroare (PopuleazaComboBoxCuTotiFurnizorii): " & vbCrLf & "Sursă: " & _
                ex.Source & vbCrLf & "Mesaj: " & _
                ex.Message, MsgBoxStyle.Exclamation, "pelvoDor PRO")
        Finally
            ' Inchidem conexiunea la baza de date
            connection.Close()
            connection.Dispose()
            command.Dispose()
        End Try
    End Sub

    Private Sub ToolStripComboBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripComboBox1.SelectedIndexChanged
        GenereazaRaport()
    End Sub

    Private Sub ToolStripComboBox2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripComboBox2.SelectedIndexChanged
        GenereazaRaport()
    End Sub

    Private Sub ToolStripButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton3.Click
        frmSituatieFacturiFurnizorFurnizoriStatusTip.ShowDialog()
    End Sub
End Class
