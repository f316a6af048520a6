' Shows, for one supplier chosen in a toolbar combo box, the invoices in the FacturiFurnizori
' table whose date falls in a chosen range, and totals their lei amounts in the status bar. On
' load, the date pickers are placed in the toolbar and the combo is filled with the distinct
' supplier names. Selecting the first supplier builds a first report, and Shown then sets the
' range to the current month. Any change of supplier or of either date reruns GenereazaRaport,
' which queries the database again and rebinds the grid. The grid as shown can be exported to
' HTML, text or XML, or passed to the e-mail form.
Imports System.Data.SqlClient
Imports System.Globalization

Imports ixmeLia.General
Imports ixmeLia.frmMain
Imports ixmeLia.frmEMail

Public Class frmSituatieFacturiFurnizoriPerFurnizor

    Private Sub frmSituatieFacturiFurnizoriPerFurnizor_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' dtpDeLa
        Dim labelDeLa As New ToolStripLabel()
        labelDeLa.Text = "De la:"
        ToolStrip1.Items.Add(labelDeLa)

        ' The designer's picker is wrapped in a ToolStripControlHost so it sits in the toolbar;
        ' adding the label first keeps the order label, picker.
        Dim tshDeLa As New ToolStripControlHost(dtpDeLa)
        ToolStrip1.Items.Add(tshDeLa)

        dtpDeLa.Format = DateTimePickerFormat.Custom
        dtpDeLa.CustomFormat = "dd.MM.yyyy"
        dtpDeLa.Width = 120 ' seteaza marimea

        ' dtpPanaLa
        Dim labelPanaLa As New ToolStripLabel()
        labelPanaLa.Text = "Până la:"
        ToolStrip1.Items.Add(labelPanaLa)

        Dim tshPanaLa As New ToolStripControlHost(dtpPanaLa)
        ToolStrip1.Items.Add(tshPanaLa)

        dtpPanaLa.Format = DateTimePickerFormat.Custom
        dtpPanaLa.CustomFormat = "dd.MM.yyyy"
        dtpPanaLa.Width = 120 ' seteaza marimea
        ' Mono a asezat bara cand pickerul avea inca latimea implicita (200) si nu o reaseaza singur; altfel pickerul
        ' trece in overflow si e desenat peste primele butoane
        ToolStrip1.PerformLayout()

        PopuleazaComboBoxCuTotiFurnizorii(ToolStripComboBox1)

        ' Setting SelectedIndex fires SelectedIndexChanged, so the first report is built here with
        ' the pickers' initial values. With no suppliers, nothing is selected and no report runs
        ' until the user picks one.
        If ToolStripComboBox1.Items.Count <> 0 Then ToolStripComboBox1.SelectedIndex = 0

    End Sub

    Private Sub frmSituatieFacturiFurnizoriPerFurnizor_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        MyBase.Dispose()

    End Sub

    Private Sub frmSituatieFacturiFurnizoriPerFurnizor_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown

        ' Shown runs after Load, so these assignments replace the range used by the first report.
        ' Each assignment that changes a value fires ValueChanged and rebuilds the report.
        dtpDeLa.Value = DateSerial(Year(Now), Month(Now), 1)
        ' Day 0 of the next month is the last day of this month. For month 12, month 13 rolls into
        ' January of the next year, and day 0 steps back to the 31st.
        dtpPanaLa.Value = DateSerial(Year(Now), Month(Now) + 1, 0)

    End Sub

    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click

        SaveFileDialog1.FileName = "document"
        SaveFileDialog1.Title = "Exportă"
        SaveFileDialog1.InitialDirectory = Application.StartupPath
        SaveFileDialog1.Filter = "HTML - Fisier Hyper Text Markup Language|*.html|TXT - Fisier text|*.txt|XML - Foaie de calcul XML|*.xml"
        SaveFileDialog1.FilterIndex = 1
        SaveFileDialog1.RestoreDirectory = True

        If SaveFileDialog1.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            Try
                ' The format comes from the file name's ending, not from FilterIndex. The
                ' comparison ignores case.
                If (LCase(Strings.Right(SaveFileDialog1.FileName, 5)) = ".html") Then
                    General.ExportaHTML(SaveFileDialog1.FileName, DataGridView1, Text)

                ElseIf (LCase(Strings.Right(SaveFileDialog1.FileName, 4)) = ".txt") Then
                    General.ExportaTXT(SaveFileDialog1.FileName, DataGridView1, Text)

                ElseIf (LCase(Strings.Right(SaveFileDialog1.FileName, 4)) = ".xml") Then
                    ' Unlike the HTML and text exports, the XML export is given no title.
                    General.ExportXML(SaveFileDialog1.FileName, DataGridView1)
                Else
                    ' A name with no recognised ending, such as one ending in .csv, reaches this
                    ' branch; nothing is written and the same message as a failed export is shown.
                    MessageBox.Show("A apărut o eroare la exportul fişierului!", "Eroare la export", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
                End If

            Catch Ex As Exception

                MessageBox.Show("A apărut o eroare la exportul fişierului!", "Eroare la export", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)

            End Try
        End If
    End Sub

    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click

        ' The report number is stored in the shared General.nRapNum field before the modal e-mail
        ' form opens.
        General.nRapNum = 49
        frmEMail.ShowDialog()

    End Sub

    ''' <summary>
    ''' Rebuilds the grid and the three status-bar totals from the current supplier and date range.
    ''' It is called on every supplier or date change, opens and closes its own connection, and
    ''' reports any failure in a message box instead of throwing.
    ''' </summary>
    Private Sub GenereazaRaport()

        Me.Cursor = Cursors.WaitCursor

        ' Unbinding first means that, if the query fails, the grid is left empty rather than
        ' showing the previous supplier's rows.
        DataGridView1.DataSource = Nothing

        Dim sConnectionString As String = My.Settings.pelvoDorConnectionString
        Dim cnSql30 As New SqlConnection(sConnectionString)

        Try
            cnSql30.Open()

            Dim selectSql As String

            selectSql = "SELECT Serie AS [Serie factură], Numar AS [Număr factură], " & _
                "CONVERT(CHAR(10), Data, 104) AS [Dată factură], CONVERT(CHAR(10), DataScadenta, " & _
                "104) AS [Dată scadentă], Furnizor, NrORC AS [Nr. ordine Reg. Com.], CIF_CUI AS " & _
                "[CIF / CUI], ValoareFaraTVA AS [Valoare fără TVA], ValoareTVA AS [Valoare TVA], Total AS [Valoare factură], " & _
                "Moneda, EchivalentaLEI AS [Echivalenţă LEI], Valoare AS [Valoare (LEI)], " & _
                "Achitat AS [Achitat (LEI)], Rest AS [Rest de plată (LEI)] " & _
                "FROM FacturiFurnizori " & _
                "WHERE Furnizor=@Furnizor " & _
                "AND Data BETWEEN @DeLa AND @PanaLa"

            Dim nCount As Integer

            'Implementarea executiei SQL in cadrul unui DataGridView
            DataGridView1.Columns.Clear()
            Dim myAdapter As New SqlDataAdapter(selectSql, cnSql30)
            ' The combo's displayed text is the exact value matched against Furnizor.
            myAdapter.SelectCommand.Parameters.AddWithValue("@Furnizor", ToolStripComboBox1.Text)
            myAdapter.SelectCommand.Parameters.AddWithValue("@DeLa", dtpDeLa.Value)
            ' BETWEEN is inclusive, and moving the end bound to 23:59:59 keeps invoices stamped
            ' with a time on the last day. The start bound is passed as the picker's Value
            ' unchanged.
            myAdapter.SelectCommand.Parameters.AddWithValue("@PanaLa", dtpPanaLa.Value.Date.Add(New TimeSpan(23, 59, 59)))
            Dim ccb As New SqlCommandBuilder(myAdapter)
            Dim nwDataS As New DataTable
            ' The invariant locale keeps the table's culture-sensitive operations independent of
            ' the user's regional settings.
            nwDataS.Locale = CultureInfo.InvariantCulture

            myAdapter.Fill(nwDataS)
            DataGridView1.DataSource = nwDataS
            'Setarea numelui titlului raportului, pentru a fi afisat in fereastra raportului
            ' Under Mono a picker left in the toolbar's overflow has no handle and so no Text; its
            ' date is formatted from its Value.
            Text = "Situație facturi furnizori / furnizor (" & dtpDeLa.Text & " - " & dtpPanaLa.Value.ToString(dtpPanaLa.CustomFormat) & ")"
            'Urmeaza executia raportului
            Dim nTotalValoare As Double = 0
            Dim nTotalAchitat As Double = 0
            Dim nTotalRestDePlata As Double = 0

            ' Cells 12, 13 and 14 are the Valoare (LEI), Achitat and Rest columns, counted from 0
            ' in the SELECT list. Each value is rounded to 2 decimals before it is added, so 1.234
            ' and 2.346 sum to 1.23 + 2.35 = 3.58. A NULL in these columns makes CDbl throw; the
            ' Catch then shows the error while the grid stays filled and the totals keep their old
            ' text.
            For nCount = 0 To DataGridView1.Rows.Count - 1
                nTotalValoare += Math.Round(CDbl(DataGridView1.Rows.Item(nCount).Cells(12).Value), 2)
                nTotalAchitat += Math.Round(CDbl(DataGridView1.Rows.Item(nCount).Cells(13).Value), 2)
                nTotalRestDePlata += Math.Round(CDbl(DataGridView1.Rows.Item(nCount).Cells(14).Value), 2)
            Next
            ToolStripStatusLabel6.Text = nTotalValoare.ToString(sZecimale) & " LEI"
            ToolStripStatusLabel5.Text = nTotalAchitat.ToString(sZecimale) & " LEI"
            ToolStripStatusLabel2.Text = nTotalRestDePlata.ToString(sZecimale) & " LEI"

            Me.Cursor = Cursors.Arrow

        Catch ex As Exception
            Me.Cursor = Cursors.Arrow
            MsgBox("Eroare: " & vbCrLf & "Sursă: " & ex.Source & vbCrLf & "Mesaj: " & ex.Message, MsgBoxStyle.Exclamation, "Eroare la conexiune!")
        Finally
            ' The Finally block runs on success and on failure, including when Open itself fails.
            cnSql30.Close()
            cnSql30.Dispose()
        End Try

    End Sub

    Private Sub dtpDeLa_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtpDeLa.ValueChanged

        GenereazaRaport()

    End Sub

    Private Sub dtpPanaLa_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtpPanaLa.ValueChanged

        GenereazaRaport()

    End Sub

    ''' <summary>
    ''' Fills the given combo with each distinct supplier name found in FacturiFurnizori, one item
    ''' per row, in whatever order the server returns. The list is cleared only after the query has
    ''' run, so a failed query leaves the earlier items in place.
    ''' </summary>
    Private Sub PopuleazaComboBoxCuTotiFurnizorii(ByVal cbComboBox As ToolStripComboBox)

        Dim sConnectionString As String = My.Settings.pelvoDorConnectionString

        'Creeaza obiectul Connection
        Dim cnSql30 As SqlConnection

        'Creeaza obiectul Command
        Dim cmSql30 As New SqlCommand

        'Spune sistemului să indice cu un mouse cu clepsidră cît rulează procedura
        Me.Cursor = Cursors.WaitCursor

        cnSql30 = New SqlConnection(sConnectionString)
        Try
            'Deschide Connectionul
            cnSql30.Open()

            'Leaga obiectul Command de Connectionul cnSql30
            cmSql30 = cnSql30.CreateCommand()

            cmSql30.CommandText = "SELECT DISTINCT Furnizor FROM FacturiFurnizori"

            Dim drSql30 As SqlDataReader
            drSql30 = cmSql30.ExecuteReader()

            cbComboBox.Items.Clear()

            While drSql30.Read
                ' A NULL supplier becomes an empty-string item, because DBNull.ToString returns an
                ' empty string.
                cbComboBox.Items.Add(drSql30.Item(0).ToString)
            End While
            drSql30.Close()

            'Spune sistemului să revină la indicatorul obișnuit de mouse
            Me.Cursor = Cursors.Arrow

        Catch ex As Exception
            'Spune sistemului să revină la indicatorul obișnuit de mouse
            Me.Cursor = Cursors.Arrow

            MsgBox("Eroare (PopuleazaComboBoxCuTotiFurnizorii): " & vbCrLf & "Sursă: " & ex.Source & vbCrLf & "Mesaj: " & ex.Message, MsgBoxStyle.Exclamation, "pelvoDor PRO")
        Finally
            cnSql30.Close()
            cnSql30.Dispose()
            cmSql30.Dispose()
        End Try

    End Sub

    Private Sub ToolStripComboBox1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripComboBox1.SelectedIndexChanged

        GenereazaRaport()

    End Sub

    Private Sub ToolStripButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton3.Click

        ' Opens the frmSituatieFacturiFurnizoriPerFurnizorTip form modally through its default
        ' instance.
        frmSituatieFacturiFurnizoriPerFurnizorTip.ShowDialog()

    End Sub

End Class
