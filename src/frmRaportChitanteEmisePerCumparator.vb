' Shows the receipts from the Chitante table whose Status is not 1, for one buyer chosen in a
' toolstrip combo box and within a date range set by two pickers hosted in the same toolstrip.
' Loading fills the combo with distinct buyers and selects the first one, and the Shown event sets
' the current month as the range. Each of these changes raises a change event that reruns
' GenereazaRaport, which binds the query result to the grid and sums its seventh column into the
' status label. The grid can then be exported to a file, or passed on through the e-mail form.
Imports ixmeLia.General
Public Class frmRaportChitanteEmisePerCumparator

    Private Sub frmRaportChitanteEmisePerCumparator_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Dim lblDeLa As New ToolStripLabel
        lblDeLa.Text = "De la:"
        ToolStrip1.Items.Add(lblDeLa)
        ToolStrip1.Items.Add(New ToolStripControlHost(dtpDeLa))
        dtpDeLa.Format = DateTimePickerFormat.Custom
        dtpDeLa.CustomFormat = "dd.MM.yyyy"
        dtpDeLa.Width = 120
        Dim lblPanaLa As New ToolStripLabel
        lblPanaLa.Text = "Până la:"
        ToolStrip1.Items.Add(lblPanaLa)
        ToolStrip1.Items.Add(New ToolStripControlHost(dtpPanaLa))
        dtpPanaLa.Format = DateTimePickerFormat.Custom
        dtpPanaLa.CustomFormat = "dd.MM.yyyy"
        dtpPanaLa.Width = 120
        ' Mono a asezat bara cand pickerul avea inca latimea implicita (200) si nu o reaseaza singur; altfel pickerul
        ' trece in overflow si e desenat peste primele butoane
        ToolStrip1.PerformLayout()

        ' Selecting index 0 raises SelectedIndexChanged, so a first report is built here with
        ' whatever dates the pickers hold before Shown assigns theirs.
        Call PopuleazaComboBoxCuTotiCumparatorii(ToolStripComboBox1)
        If ToolStripComboBox1.Items.Count <> 0 Then ToolStripComboBox1.SelectedIndex = 0
    End Sub

    Private Sub frmRaportChitanteEmisePerCumparator_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Me.Dispose()
    End Sub

    Private Sub frmRaportChitanteEmisePerCumparator_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        ' Assigning a different value raises ValueChanged, so the report can rebuild once for each
        ' picker.
        dtpDeLa.Value = DateSerial(Year(Now), Month(Now), 1)
        ' Day 0 of the following month gives the last day of this month: in February 2024,
        ' DateSerial(2024, 3, 0) gives 29.02.2024. In December, month 13 rolls over into next
        ' January, and day 0 gives 31 December.
        dtpPanaLa.Value = DateSerial(Year(Now), Month(Now) + 1, 0)
    End Sub

    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        SaveFileDialog1.FileName = "document"
        SaveFileDialog1.Title = "Exportă"
        SaveFileDialog1.InitialDirectory = Application.StartupPath
        SaveFileDialog1.Filter = "HTML - Fisier Hyper Text Markup Language|*.html|TXT - Fisier text|*.txt|XML - Foaie de calcul XML|*.xml"
        SaveFileDialog1.FilterIndex = 1
        SaveFileDialog1.RestoreDirectory = True

        If SaveFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            Try
                ' The extension test is case-insensitive; a name ending in any other text writes
                ' nothing and shows the error message.
                If LCase(Microsoft.VisualBasic.Strings.Right(SaveFileDialog1.FileName, 5)) = ".html" Then
                    ExportaHTML(SaveFileDialog1.FileName, DataGridView1, Me.Text)
                ElseIf LCase(Microsoft.VisualBasic.Strings.Right(SaveFileDialog1.FileName, 4)) = ".txt" Then
                    ExportaTXT(SaveFileDialog1.FileName, DataGridView1, Me.Text)
                ElseIf LCase(Microsoft.VisualBasic.Strings.Right(SaveFileDialog1.FileName, 4)) = ".xml" Then
                    ' Unlike the other two exports, the XML export gets no title.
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
        ' Set just before the e-mail dialog opens modally.
        nRapNum = 26
        frmEMail.ShowDialog()
    End Sub

    Private Sub GenereazaRaport()
        Me.Cursor = Cursors.WaitCursor
        ' The grid is unbound before Columns.Clear runs, and it stays empty if the query below
        ' fails.
        DataGridView1.DataSource = Nothing

        Dim myConnection As New SqlClient.SqlConnection(My.Settings.pelvoDorConnectionString)
        Try
            myConnection.Open()
            ' Totals are converted to lei (Suma times EchivalentaLEI) and rounded to two decimals
            ' in SQL. Data is returned as text in style 104 (dd.mm.yyyy).
            Dim Query As String = "SELECT Serie, Numar AS [Număr], CONVERT(CHAR(10), Data, 104) AS [Data], Cumparator AS [Cumpărător], NrRegCom AS [Nr. ordine Reg. Com.], CIF_CNP AS [CIF / CNP], CONVERT(DECIMAL(10,2),Suma*EchivalentaLEI) AS [Total] FROM Chitante WHERE Status<>1 AND Cumparator=@Cumparator AND Data BETWEEN @DeLa AND @PanaLa"
            DataGridView1.Columns.Clear()

            Dim myCommand As New SqlClient.SqlDataAdapter(Query, myConnection)
            ' The combo's Text is used, so a typed name that matches no buyer gives an empty grid.
            myCommand.SelectCommand.Parameters.AddWithValue("@Cumparator", ToolStripComboBox1.Text)
            myCommand.SelectCommand.Parameters.AddWithValue("@DeLa", dtpDeLa.Value)
            ' The upper bound is pushed to 23:59:59 so receipts dated later on the last day still
            ' match. The lower bound is the picker value as it stands, which is midnight when set
            ' from Shown.
            myCommand.SelectCommand.Parameters.AddWithValue("@PanaLa", dtpPanaLa.Value.Date.Add(New TimeSpan(23, 59, 59)))
            Dim myCommandBuilder As SqlClient.SqlCommandBuilder = New SqlClient.SqlCommandBuilder(myCommand)
            Dim myData As New DataTable
            myData.Locale = Globalization.CultureInfo.InvariantCulture
            myCommand.Fill(myData)
            DataGridView1.DataSource = myData

            Me.Text = "Raport chitanţe emise / cumpărător (" & dtpDeLa.Text & " - " & dtpPanaLa.Text & ")"

            Dim i As Integer
            Dim TotalRaport As Double
            ' Column index 6 is [Total]. Each value is rounded to two decimals before it is added,
            ' so for rows of 12.50 and 7.25 the label shows 19.75 LEI.
            For i = 0 To DataGridView1.Rows.Count - 1
                TotalRaport = TotalRaport + Math.Round(CDbl(DataGridView1.Rows(i).Cells(6).Value), 2)
            Next i
            ToolStripStatusLabel2.Text = TotalRaport.ToString(General.sZecimale) & " LEI"

            Me.Cursor = Cursors.Arrow
        Catch ex As Exception
            Me.Cursor = Cursors.Arrow
            MsgBox("Eroare: " & vbNewLine & "Sursă: " & ex.Source & vbNewLine & "Mesaj: " & ex.Message, MsgBoxStyle.Exclamation, "Eroare la conexiune!")
        Finally
            ' The connection is closed whether the query succeeds or fails.
            myConnection.Close()
            myConnection.Dispose()
        End Try
    End Sub

    Private Sub dtpDeLa_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtpDeLa.ValueChanged
        GenereazaRaport()
    End Sub

    Private Sub dtpPanaLa_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtpPanaLa.ValueChanged
        GenereazaRaport()
    End Sub

    ''' <summary>
    ''' The list is cleared only after the query has started reading. If Open or ExecuteReader
    ''' throws, the combo keeps its previous items.
    ''' </summary>
    Private Sub PopuleazaComboBoxCuTotiCumparatorii(ByVal cbComboBox As ToolStripComboBox)
        'Populează un ComboBox cu toți cumpărătorii înregistrați în tabela Chitante
        Dim cn As SqlClient.SqlConnection
        ' Created here so that the Dispose in Finally has an object even if Open fails. On success
        ' it is replaced by the command from CreateCommand.
        Dim cmd As New SqlClient.SqlCommand

        Me.Cursor = Cursors.WaitCursor

        cn = New SqlClient.SqlConnection(My.Settings.pelvoDorConnectionString)

        Try
            cn.Open()

            cmd = cn.CreateCommand
            cmd.CommandText = "SELECT DISTINCT Cumparator FROM Chitante WHERE Status<>1"

            Dim dr As SqlClient.SqlDataReader = cmd.ExecuteReader
            cbComboBox.Items.Clear()
            Do While dr.Read
                cbComboBox.Items.Add(dr.Item(0).ToString)
            Loop
            ' The reader is closed before Finally closes the connection.
            dr.Close()

            Me.Cursor = Cursors.Arrow
        Catch ex As Exception
            Me.Cursor = Cursors.Arrow
            MsgBox("Eroare (PopuleazaComboBoxCuTotiCumparatorii): " & vbNewLine & "Sursă: " & ex.Source & vbNewLine & "Mesaj: " & ex.Message, MsgBoxStyle.Exclamation, "pelvoDor PRO")
        Finally
            cn.Close()
            cn.Dispose()
            cmd.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' Runs when the buyer selection changes, including the programmatic selection during Load.
    ''' </summary>
    Private Sub ToolStripComboBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripComboBox1.SelectedIndexChanged
        Call GenereazaRaport()
    End Sub

    Private Sub ToolStripButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton3.Click
        ' Opens a separate report form as a modal dialog.
        frmRaportChitanteEmisePerCumparatorTip.ShowDialog()
    End Sub

End Class
