''' <summary>
''' Shows proforma invoices from the Proforme table whose Data falls between two dates, with their
''' lei totals in the status bar. Load adds the two date pickers to the tool strip. Shown sets them
''' to the current month, and each ValueChanged then reruns GenereazaRaport, which rebinds the grid
''' and recomputes the totals. The tool strip buttons export the grid as HTML, TXT or XML chosen by
''' file extension, open the mail form after setting nRapNum, or open a parameters form modally.
''' </summary>
Public Class frmRaportProformeEmise

    ''' <summary>
    ''' The pickers are created in code rather than placed on the form, and are declared WithEvents
    ''' so the ValueChanged handlers below can attach to them.
    ''' </summary>
    Private WithEvents dtpDeLa As New DateTimePicker
    Private WithEvents dtpPanaLa As New DateTimePicker

    Private Sub frmRaportProformeEmise_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Each label and host is appended to ToolStrip1, so the order of these Add calls is the
        ' order in which they appear after the existing buttons.
        Dim ToolStripLabel1 As New ToolStripLabel : ToolStripLabel1.Text = "De la:" : ToolStrip1.Items.Add(ToolStripLabel1)
        ToolStrip1.Items.Add(New ToolStripControlHost(dtpDeLa))
        dtpDeLa.Format = DateTimePickerFormat.Custom : dtpDeLa.CustomFormat = "dd.MM.yyyy" : dtpDeLa.Width = 120
        Dim ToolStripLabel2 As New ToolStripLabel : ToolStripLabel2.Text = "Până la:" : ToolStrip1.Items.Add(ToolStripLabel2)
        ToolStrip1.Items.Add(New ToolStripControlHost(dtpPanaLa))
        dtpPanaLa.Format = DateTimePickerFormat.Custom : dtpPanaLa.CustomFormat = "dd.MM.yyyy" : dtpPanaLa.Width = 120

    End Sub

    Private Sub frmRaportProformeEmise_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        'Dispose la formular
        Dispose()

    End Sub

    'Generam rapoartele dupa data afisarii formularului
    Private Sub frmRaportProformeEmise_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown

        'Setam intervalul implicit de date
        dtpDeLa.Value = DateSerial(Year(Now), Month(Now), 1)
        ' Day 0 of the next month gives the last day of the current one: in February 2024,
        ' DateSerial(2024, 3, 0) is 29.02.2024. In December, month 13 rolls into January of the
        ' next year, giving 31.12. Each assignment that changes a picker raises ValueChanged and
        ' so regenerates the report.
        dtpPanaLa.Value = DateSerial(Year(Now), Month(Now) + 1, 0)

    End Sub

    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        'Pregatim meniul de salvare a documentului
        SaveFileDialog1.FileName = "document" : SaveFileDialog1.Title = "Exportă"
        SaveFileDialog1.InitialDirectory = Application.StartupPath
        SaveFileDialog1.Filter = ("HTML - Fisier Hyper Text Markup Language|*.html|TXT - Fisier text|*.txt|XML - Foaie de calcul XML|*.xml")
        SaveFileDialog1.FilterIndex = 1
        SaveFileDialog1.RestoreDirectory = True

        'Daca utilizatorul apasa butonul Save
        If SaveFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            Try
                'Apelam functia corespunzatoare exportului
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
                'Afisam un mesaj de eroare
                MessageBox.Show("A apărut o eroare la exportul fişierului!", "Eroare la export", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
            End Try
        End If
    End Sub

    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click

        ' nRapNum is assigned just before the mail dialog opens, so code in that dialog that reads
        ' nRapNum sees 18.
        nRapNum = 18
        'Trimitem prin mail un raport
        frmEMail.ShowDialog()

    End Sub

    ''' <summary>
    ''' Rebuilds the grid from the database for the current picker range. Any exception restores the
    ''' cursor and shows the source and message. Finally closes and disposes the connection whether
    ''' or not the query succeeded.
    ''' </summary>
    Private Sub GenereazaRaport()

        'Punem cursorul sub forma de clepsidra
        Me.Cursor = Cursors.WaitCursor

        'Initializare
        DataGridView1.DataSource = Nothing

        'Setam conexiunea cu baza de date
        Dim sConn = My.Settings.pelvoDorConnectionString
        Dim SQLConn As New SqlClient.SqlConnection(sConn)

        Try
            'Deschidem conexiunea cu baza de date
            SQLConn.Open()
            'Scriem comanda SQL pentru popularea controlului
            Dim SQLCmd As String = "SELECT Numar AS [Număr], CONVERT(CHAR(10), Data, 104) AS [Data], " & _
                                   "CONVERT(CHAR(10), DataScadenta, 104) AS [Data scadentă], Cumparator AS [Cumpărător], " & _
                                   "NrRegCom AS [Nr. ordine Reg. Com.], CIF_CNP AS [CIF / CNP], " & _
                                   "CONVERT(DECIMAL(10,2),ValoareFaraTVA*EchivalentaLEI) AS [Valoare fără TVA], " & _
                                   "CONVERT(DECIMAL(10,2),ValoareTVA*EchivalentaLEI) AS [Valoare TVA], " & _
                                   "CONVERT(DECIMAL(10,2),Total*EchivalentaLEI) AS [Total] " & _
                                    "FROM Proforme WHERE Data BETWEEN @DeLa AND @PanaLa"
            'Curatam controlul
            DataGridView1.Columns.Clear()
            'Populam controlul
            Dim SQLDa As New SqlClient.SqlDataAdapter(SQLCmd, SQLConn)
            SQLDa.SelectCommand.Parameters.AddWithValue("@DeLa", dtpDeLa.Value)
            ' BETWEEN is inclusive, and the end date is pushed to 23:59:59 so rows timestamped
            ' later on that day still match. For example, 31.01 at 14:30 is included, but with a
            ' midnight bound it would be dropped.
            SQLDa.SelectCommand.Parameters.AddWithValue("@PanaLa", New DateTime(dtpPanaLa.Value.Year, dtpPanaLa.Value.Month, dtpPanaLa.Value.Day, 23, 59, 59))
            Dim SQLCb As New SqlClient.SqlCommandBuilder(SQLDa)
            Dim DT As New DataTable
            ' The table uses the invariant culture so its sorting and comparisons do not depend on
            ' the machine's regional settings.
            DT.Locale = System.Globalization.CultureInfo.InvariantCulture
            SQLDa.Fill(DT)
            DataGridView1.DataSource = DT

            ' The title carries the range in the pickers' dd.MM.yyyy text. The HTML and TXT
            ' exports receive Me.Text, so they get this title too.
            Me.Text = "Raport facturi proforme emise (" & dtpDeLa.Text & " - " & dtpPanaLa.Text & ")"

            'Calculul totalurilor
            Dim x As Integer
            Dim dTotalFaraTVA As Double
            Dim dTotalTVA As Double
            Dim dTotal As Double
            ' Cells 6, 7 and 8 are, by position, the "Valoare fără TVA", "Valoare TVA" and "Total"
            ' columns of the SELECT, so reordering that column list changes what is summed. Each
            ' value is rounded to two decimals before it is added.
            For x = 0 To DataGridView1.Rows.Count - 1
                dTotalFaraTVA += Math.Round(CDbl(DataGridView1.Rows(x).Cells(6).Value), 2)
                dTotalTVA += Math.Round(CDbl(DataGridView1.Rows(x).Cells(7).Value), 2)
                dTotal += Math.Round(CDbl(DataGridView1.Rows(x).Cells(8).Value), 2)
            Next x
            ' sZecimale is the number format applied to all three totals.
            ToolStripStatusLabel6.Text = dTotalFaraTVA.ToString(sZecimale) & " LEI"
            ToolStripStatusLabel5.Text = dTotalTVA.ToString(sZecimale) & " LEI"
            ToolStripStatusLabel2.Text = dTotal.ToString(sZecimale) & " LEI"

            'Pune cursorul la loc
            Me.Cursor = Cursors.Arrow

        Catch ex As Exception
            'Pune cursorul la loc
            Me.Cursor = Cursors.Arrow
            'Afisam un mesaj de eroare
            MsgBox("Eroare: " & vbCrLf & "Sursă: " & ex.Source & vbCrLf & "Mesaj: " & ex.Message, MsgBoxStyle.Exclamation, "Eroare la conexiune!")
        Finally
            'Inchidem conexiunea cu baza de date
            SQLConn.Close()
            'Distrugem obiectul
            SQLConn.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' Changing either bound immediately re-queries the database; there is no separate refresh
    ''' step.
    ''' </summary>
    Private Sub dtpDeLa_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtpDeLa.ValueChanged
        GenereazaRaport()
    End Sub

    Private Sub dtpPanaLa_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtpPanaLa.ValueChanged
        GenereazaRaport()
    End Sub

    Private Sub ToolStripButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton3.Click
        'Afisam formularul cu parametri
        frmRaportProformeEmiseTip.ShowDialog()
    End Sub
End Class
