''' <summary>
''' Shows a grid of receipts from the Chitante table that have Status=1 and a date inside a range
''' the user picks, with their lei total in the status bar. On load, two date pickers and their
''' labels are placed on the toolbar. When the form is shown, the pickers are set to the current
''' month. Every change of either picker rebuilds the report through GenereazaRaport. The toolbar
''' buttons then export the grid, send it by email, or open a breakdown form.
''' </summary>
Public Class frmRaportChitanteAnulate

    Private Sub frmRaportChitanteAnulate_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'Afisează DatePicker-e
        Dim tsl As New System.Windows.Forms.ToolStripLabel
        tsl.Text = "De la:"
        ToolStrip1.Items.Add(tsl)
        ' The picker is wrapped in a ToolStripControlHost because a ToolStrip only holds
        ' ToolStripItems. The custom format set below also decides the text that later goes into
        ' the window title.
        ToolStrip1.Items.Add(New ToolStripControlHost(Me.dtpDeLa))
        dtpDeLa.Format = DateTimePickerFormat.Custom
        dtpDeLa.CustomFormat = "dd.MM.yyyy"
        dtpDeLa.Width = 120

        Dim tsl2 As New System.Windows.Forms.ToolStripLabel
        tsl2.Text = "Până la:"
        ToolStrip1.Items.Add(tsl2)
        ToolStrip1.Items.Add(New ToolStripControlHost(Me.dtpPanaLa))
        dtpPanaLa.Format = DateTimePickerFormat.Custom
        dtpPanaLa.CustomFormat = "dd.MM.yyyy"
        dtpPanaLa.Width = 120
    End Sub

    'Daca se inchide acest formular, se sterge din memorie
    'Astfel, la redeschidere, se reincarca date actualizate
    Private Sub frmRaportChitanteAnulate_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        Me.Dispose()
    End Sub

    Private Sub frmRaportChitanteAnulate_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        ' Each assignment raises ValueChanged, so the report runs twice here. The first run uses
        ' the new start date and the old end date.
        dtpDeLa.Value = DateSerial(DateAndTime.Year(Now), DateAndTime.Month(Now), 1)
        ' Day 0 of the next month is the last day of this month. For example, in February the call
        ' is DateSerial(y, 3, 0), which gives February 28 or 29. In December, month 13 rolls into
        ' the next year and day 0 gives December 31.
        dtpPanaLa.Value = DateSerial(DateAndTime.Year(Now), DateAndTime.Month(Now) + 1, 0)
    End Sub

    'Exportă în HTML, TXT sau XML
    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        SaveFileDialog1.FileName = "document"
        SaveFileDialog1.Title = "Exportă"
        SaveFileDialog1.InitialDirectory = Application.StartupPath
        SaveFileDialog1.Filter = "HTML - Fisier Hyper Text Markup Language|*.html|TXT - Fisier text|*.txt|XML - Foaie de calcul XML|*.xml"
        SaveFileDialog1.FilterIndex = 1
        SaveFileDialog1.RestoreDirectory = True

        If SaveFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            Try
                ' The exporter is chosen from the file's extension, compared case-insensitively. A
                ' name that ends in none of the three extensions only shows the error message.
                If LCase(Microsoft.VisualBasic.Right(SaveFileDialog1.FileName, 5)) = ".html" Then
                    ' The window title, which holds the date range, is passed as the document
                    ' heading.
                    General.ExportaHTML(SaveFileDialog1.FileName, Me.DataGridView1, Text)
                ElseIf LCase(Microsoft.VisualBasic.Right(SaveFileDialog1.FileName, 4)) = ".txt" Then
                    General.ExportaTXT(SaveFileDialog1.FileName, Me.DataGridView1, Text)
                ElseIf LCase(Microsoft.VisualBasic.Right(SaveFileDialog1.FileName, 4)) = ".xml" Then
                    General.ExportXML(SaveFileDialog1.FileName, Me.DataGridView1)
                Else
                    MessageBox.Show("A apărut o eroare la exportul fişierului!", _
                        "Eroare la export", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
                End If
            Catch ex As Exception
                MessageBox.Show("A apărut o eroare la exportul fişierului!", _
                    "Eroare la export", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
            End Try
        End If
    End Sub

    'Expediază prin Email
    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        ' The value is assigned before the modal dialog opens, so it is already set while frmEMail
        ' runs.
        nRapNum = 29
        frmEMail.ShowDialog()
    End Sub

    Private Sub GenereazaRaport()
        Cursor = Cursors.WaitCursor

        ' The old binding is removed first, so if the query fails the grid stays empty instead of
        ' showing stale rows.
        DataGridView1.DataSource = Nothing

        'Conectare la baza de date
        Dim MyCon As String = My.Settings.pelvoDorConnectionString
        Dim MyConnection As New SqlClient.SqlConnection(MyCon)
        Try
            'Deschide conexiunea
            MyConnection.Open()

            Dim MyCommand As String
            ' Data is turned into dd.mm.yyyy text by style 104. Total is Suma times
            ' EchivalentaLEI, cast to DECIMAL(10,2).
            MyCommand = "SELECT Serie, Numar AS [Număr], CONVERT(CHAR(10), Data, 104) AS [Data]," & _
                " Cumparator AS [Cumpărător], NrRegCom AS [Nr. ordine Reg. Com.]," & _
                " CIF_CNP AS [CIF / CNP], CONVERT(DECIMAL(10,2),Suma*EchivalentaLEI) AS [Total] FROM" & _
                " Chitante WHERE Status=1 AND Data BETWEEN @DeLa AND @PanaLa"

            DataGridView1.Columns.Clear()
            Dim DataAdapter As New SqlClient.SqlDataAdapter(MyCommand, MyConnection)
            DataAdapter.SelectCommand.Parameters.Add("@DeLa", SqlDbType.DateTime).Value = dtpDeLa.Value
            ' The end date is moved to 23:59:59 so that BETWEEN also includes receipts made during
            ' the last selected day.
            DataAdapter.SelectCommand.Parameters.Add("@PanaLa", SqlDbType.DateTime).Value = dtpPanaLa.Value.Date.Add(New TimeSpan(23, 59, 59))
            Dim BuildCommand As New SqlClient.SqlCommandBuilder(DataAdapter)
            Dim DataTable As New DataTable
            DataTable.Locale = Globalization.CultureInfo.InvariantCulture
            DataAdapter.Fill(DataTable)
            DataGridView1.DataSource = DataTable

            Me.Text = "Raport chitanţe anulate (" & dtpDeLa.Text & " - " & dtpPanaLa.Text & ")"

            'Calculează totalurile
            Dim suma As Double
            Dim j As Integer
            ' Index 6 is the seventh selected column, Total. Each value is rounded to two decimals
            ' before it is added. With no rows, the sum stays 0 and the label shows zero.
            For j = 0 To DataGridView1.Rows.Count - 1
                suma += Math.Round(CDbl(Me.DataGridView1.Rows(j).Cells(6).Value), 2)
            Next
            Me.ToolStripStatusLabel2.Text = suma.ToString(sZecimale) & " LEI"

            Me.Cursor = Cursors.Arrow
        Catch ex As Exception
            Me.Cursor = Cursors.Arrow
            MsgBox("Eroare: " & Chr(13) & Chr(10) & "Sursă: " & ex.Source() & Chr(13) & Chr(10) & "Mesaj: " & ex.Message(), MsgBoxStyle.Exclamation, "Eroare la conexiune!")
        Finally
            'Inchide conexiunea
            MyConnection.Close()
            MyConnection.Dispose()
        End Try
    End Sub

    Private Sub dtpDeLa_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtpDeLa.ValueChanged
        GenereazaRaport()
    End Sub

    Private Sub dtpPanaLa_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtpPanaLa.ValueChanged
        GenereazaRaport()
    End Sub

    'Listează sumele, grupate pe tip chitanţă
    Private Sub ToolStripButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton3.Click
        frmRaportChitanteAnulateTip.ShowDialog()
    End Sub
End Class
