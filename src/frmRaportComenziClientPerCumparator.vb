' Builds a report of client orders for one buyer within a date range. On load it puts two date
' pickers into the tool strip, fills the buyer combo box with every distinct buyer, and selects
' the first one. Selecting a buyer and changing either date each call GenereazaRaport, which
' queries ComenziClient, binds the result to the grid and sums the Total column into the status
' bar. So the report first runs from Load and then again for each date assignment made in Shown.
' Export and e-mail work from whatever the grid and the title currently show.
Imports System.Data.SqlClient

Public Class frmRaportComenziClientPerCumparator

    Private Sub frmRaportComenziClientPerCumparator_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles MyBase.Load

        ' adauga controale in TS
        Dim tslDeLa As New ToolStripLabel
        tslDeLa.Text = "De la:"
        ToolStrip1.Items.Add(tslDeLa)

        ' ToolStripControlHost lets the designer's DateTimePicker sit inside the tool strip next
        ' to the labels.
        Dim tscDeLa As New ToolStripControlHost(dtpDeLa)
        ToolStrip1.Items.Add(tscDeLa)

        dtpDeLa.Format = DateTimePickerFormat.Custom
        dtpDeLa.CustomFormat = "dd.MM.yyyy"
        dtpDeLa.Width = 120

        Dim tslPanaLa As New ToolStripLabel
        tslPanaLa.Text = "Până la:"
        ToolStrip1.Items.Add(tslPanaLa)

        Dim tscPanaLa As New ToolStripControlHost(dtpPanaLa)
        ToolStrip1.Items.Add(tscPanaLa)

        dtpPanaLa.Format = DateTimePickerFormat.Custom
        dtpPanaLa.CustomFormat = "dd.MM.yyyy"
        dtpPanaLa.Width = 120
        ' Mono a asezat bara cand pickerul avea inca latimea implicita (200) si nu o reaseaza singur; altfel pickerul
        ' trece in overflow si e desenat peste primele butoane
        ToolStrip1.PerformLayout()

        PopuleazaComboBoxCuTotiCumparatorii(ToolStripComboBox1)

        If ToolStripComboBox1.Items.Count <> 0 Then
            ' Setting the index raises SelectedIndexChanged, so the first report is generated
            ' here, before Shown moves the dates; with no buyers nothing is selected and no report
            ' runs.
            ToolStripComboBox1.SelectedIndex = 0
        End If

    End Sub

    Private Sub frmRaportComenziClientPerCumparator_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) _
        Handles MyBase.FormClosing

        MyBase.Dispose()

    End Sub

    Private Sub frmRaportComenziClientPerCumparator_Shown(ByVal sender As Object, ByVal e As System.EventArgs) _
        Handles MyBase.Shown

        ' setează datele la prima şi ultima zi a lunii curente
        dtpDeLa.Value = DateSerial(Year(Now), Month(Now), 1)
        ' Day 0 of the following month is the last day of the current one: for month 4 this asks
        ' for day 0 of month 5, i.e. the 30th of month 4. Month 12 rolls over to the next year in
        ' the same way.
        dtpPanaLa.Value = DateSerial(Year(Now), (Month(Now) + 1), 0)

    End Sub

    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles ToolStripButton1.Click

        ' determina fisierul pe care urmeaza sa-l scriem
        SaveFileDialog1.FileName = "document"
        SaveFileDialog1.Title = "Exportă"
        SaveFileDialog1.InitialDirectory = Application.StartupPath
        SaveFileDialog1.Filter = "HTML - Fisier Hyper Text Markup Language|*.html|" & _
        "TXT - Fisier text|*.txt|XML - Foaie de calcul XML|*.xml"
        SaveFileDialog1.FilterIndex = 1
        SaveFileDialog1.RestoreDirectory = True

        ' daca s-a apasat butonul Save atunci...
        If SaveFileDialog1.ShowDialog() = DialogResult.OK Then
            Try
                ' ...exporta datele HTML
                If LCase(Microsoft.VisualBasic.Right(SaveFileDialog1.FileName, 5)) = ".html" Then
                    ' Me.Text carries the date range set in GenereazaRaport, so the exported title
                    ' matches the shown period.
                    ExportaHTML(SaveFileDialog1.FileName, DataGridView1, Me.Text)

                ' ...exporta datele TXT
                ElseIf LCase(Microsoft.VisualBasic.Right(SaveFileDialog1.FileName, 4)) = ".txt" Then
                    ExportaTXT(SaveFileDialog1.FileName, DataGridView1, Me.Text)

                ' ...exporta datele XML
                ElseIf LCase(Microsoft.VisualBasic.Right(SaveFileDialog1.FileName, 4)) = ".xml" Then
                    ExportXML(SaveFileDialog1.FileName, DataGridView1)
                Else
                    MessageBox.Show("A apărut o eroare la exportul fişierului!", "Eroare la export", _
                    MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
                End If
            Catch ex As Exception
                MessageBox.Show("A apărut o eroare la exportul fişierului!", "Eroare la export", _
                MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
            End Try
        End If

    End Sub

    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles ToolStripButton2.Click

        ' The value must be set before ShowDialog, because the modal call blocks until the e-mail
        ' form closes.
        nRapNum = 39
        frmEMail.ShowDialog()

    End Sub

    Private Sub GenereazaRaport()

        Me.Cursor = Cursors.WaitCursor
        ' Detaching the old table first lets the grid start empty while the query runs, and stay
        ' empty if it fails.
        DataGridView1.DataSource = Nothing

        Dim sConn As String = My.Settings.pelvoDorConnectionString
        ' crează conexiunea cu baza de date
        Dim sqlConn As New SqlConnection(sConn)

        Try
            sqlConn.Open()

            Dim Str As String = "SELECT Status, " & _
            "Numar AS [Număr], " & _
            "CONVERT(CHAR(10), Data, 104) AS [Data], " & _
            "CONVERT(CHAR(10), TermenDeLivrare, 104) AS [Termen de livrare], " & _
            "Cumparator AS [Cumpărător], " & _
            "NrRegCom AS [Nr. ordine Reg. Com.], " & _
            "CIF_CNP AS [CIF / CNP], " & _
            "Total " & _
            "FROM ComenziClient WHERE Cumparator=@Cumparator " & _
            "AND Data BETWEEN @DeLa AND @PanaLa"

            DataGridView1.Columns.Clear()

            ' comanda pentru preluarea datelor din baza de date
            Dim da As New SqlDataAdapter(Str, sqlConn)
            ' The buyer is taken from the combo box text; an empty text matches no row, giving an
            ' empty grid and a total of 0.
            da.SelectCommand.Parameters.AddWithValue("@Cumparator", ToolStripComboBox1.Text)
            da.SelectCommand.Parameters.AddWithValue("@DeLa", dtpDeLa.Value)
            ' 86399 seconds is 24*3600-1, so the inclusive BETWEEN reaches 23:59:59 of the chosen
            ' end day whatever time the picker holds.
            da.SelectCommand.Parameters.AddWithValue("@PanaLa", dtpPanaLa.Value.Date.AddSeconds(86399))

            ' permite actualizarea
            Dim cb As New SqlCommandBuilder(da)

            Dim dt As New DataTable
            ' Invariant culture keeps the table's own comparisons and formatting independent of
            ' the machine's regional settings.
            dt.Locale = System.Globalization.CultureInfo.InvariantCulture

            ' mută datele în datatable
            da.Fill(dt)

            ' pune datele grid
            DataGridView1.DataSource = dt

            ' The pickers' Text uses the dd.MM.yyyy format set in Load.
            Me.Text = "Raport comenzi client / cumpărător (" & dtpDeLa.Text & " - " & dtpPanaLa.Text & ")"

            Dim i As Integer

            Dim Total As Double

            For i = 0 To DataGridView1.Rows.Count - 1
                ' Column 7 is Total, the eighth item in the SELECT list (Status, Număr, Data,
                ' Termen, Cumpărător, Nr. ordine, CIF / CNP, Total). Each value is rounded to 2
                ' decimals before adding, so 10.005 + 10.005 sums the two rounded values.
                Total = Total + Math.Round(CDbl(DataGridView1.Rows(i).Cells(7).Value), 2)
            Next

            ToolStripStatusLabel2.Text = Total.ToString(sZecimale) & " LEI"

            Me.Cursor = Cursors.Arrow

        Catch ex As Exception
            ' The cursor is reset on both paths, because the Finally block only handles the
            ' connection.
            Me.Cursor = Cursors.Arrow

            MsgBox("Eroare: " & vbCrLf & "Sursă: " & ex.Source & vbCrLf & "Mesaj: " & ex.Message, MsgBoxStyle.Exclamation, "Eroare la conexiune!")

        Finally
            ' Runs whether or not the query failed, so the connection is released on every path.
            sqlConn.Close()
            sqlConn.Dispose()

        End Try
    End Sub

    Private Sub dtpDeLa_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) _
        Handles dtpDeLa.ValueChanged

        GenereazaRaport()

    End Sub

    Private Sub dtpPanaLa_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) _
        Handles dtpPanaLa.ValueChanged

        GenereazaRaport()

    End Sub

    Private Sub PopuleazaComboBoxCuTotiCumparatorii(ByVal cbComboBox As ToolStripComboBox)

        Dim sConn As String = My.Settings.pelvoDorConnectionString
        Dim sqlConn As SqlConnection
        Dim sqlCmd As New SqlCommand

        Me.Cursor = Cursors.WaitCursor

        ' crează conexiunea cu baza de date
        sqlConn = New SqlConnection(sConn)

        Try
            ' deschide conexiunea cu SQL
            sqlConn.Open()

            ' atribuie conexiunea pentru comanda
            sqlCmd = sqlConn.CreateCommand()
            ' seteaza textul comenzii
            sqlCmd.CommandText = "SELECT DISTINCT Cumparator FROM ComenziClient"
            ' DISTINCT yields each buyer once; the names are added in the order the server returns
            ' them.
            Dim reader As SqlDataReader = sqlCmd.ExecuteReader
            ' scoate datele din tabel una câte una
            cbComboBox.Items.Clear()
            While reader.Read()
                cbComboBox.Items.Add(reader.Item(0).ToString)
            End While
            ' inchide reader
            reader.Close()
            Me.Cursor = Cursors.Arrow

        Catch ex As Exception
            Me.Cursor = Cursors.Arrow

            MsgBox("Eroare (PopuleazaComboBoxCuTotiCumparatorii): " & vbCrLf & "Sursă: " & ex.Source & vbCrLf & "Mesaj: " & ex.Message, MsgBoxStyle.Exclamation, "pelvoDor PRO")

        Finally
            ' inchide conexiunea
            sqlConn.Close()
            ' dealoca obiectele
            sqlConn.Dispose()
            sqlCmd.Dispose()
        End Try
    End Sub

    Private Sub ToolStripComboBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles ToolStripComboBox1.SelectedIndexChanged

        GenereazaRaport()

    End Sub

    Private Sub ToolStripButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles ToolStripButton3.Click

        ' Opens modally, so this form waits until the other report form is closed.
        frmRaportComenziClientPerCumparatorTip.ShowDialog()

    End Sub

End Class
