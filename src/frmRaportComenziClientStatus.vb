' A Windows Forms report that lists client orders with one chosen status inside a date range,
' along with the sum of their totals. On load it hosts two date pickers in the tool strip and
' fills the combo box with the distinct statuses from ComenziClient. Picking a status or changing
' either date reruns GenereazaRaport, so the report can run several times at startup. The grid can
' be exported to HTML, text or XML, and other actions open modal forms.
Imports System.Data.SqlClient

Public Class frmRaportComenziClientStatus

#Region "Variabile generale"
    ''' <summary>
    ''' Both pickers are declared WithEvents so the ValueChanged handlers below are wired. They are
    ''' created with the form and placed in the tool strip during Load.
    ''' </summary>
    Private WithEvents dtpDeLa As New DateTimePicker
    Private WithEvents dtpPanaLa As New DateTimePicker
#End Region

    Private Sub frmRaportComenziClientStatus_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim lblDeLa As New ToolStripLabel
        lblDeLa.Text = "De la:"
        Me.ToolStrip1.Items.Add(lblDeLa)
        ' ToolStripControlHost wraps the plain DateTimePicker so it can sit among the tool strip
        ' items.
        Me.ToolStrip1.Items.Add(New ToolStripControlHost(dtpDeLa))
        dtpDeLa.Format = DateTimePickerFormat.Custom
        dtpDeLa.CustomFormat = "dd.MM.yyyy"
        dtpDeLa.Width = 120

        Dim lblPanaLa As New ToolStripLabel
        lblPanaLa.Text = "Până la:"
        Me.ToolStrip1.Items.Add(lblPanaLa)
        Me.ToolStrip1.Items.Add(New ToolStripControlHost(dtpPanaLa))
        dtpPanaLa.Format = DateTimePickerFormat.Custom
        dtpPanaLa.CustomFormat = "dd.MM.yyyy"
        dtpPanaLa.Width = 120

        Call PopuleazaComboBoxCuToateMonezile(Me.ToolStripComboBox1)

        ' Selecting index 0 raises SelectedIndexChanged, which runs the report with the pickers'
        ' initial values before Shown resets them. If the status list is empty, nothing is
        ' selected and no report runs here.
        If ToolStripComboBox1.Items.Count <> 0 Then
            ToolStripComboBox1.SelectedIndex = 0
        End If
    End Sub

    Private Sub frmRaportComenziClientStatus_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        Dispose()
    End Sub

    Private Sub frmRaportComenziClientStatus_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        ' DateSerial with day 0 gives the last day of the previous month, so Month+1 and day 0
        ' mean the end of the current month. For example, in December month 13 rolls to next
        ' January, and day 0 gives 31 December. Each assignment that changes a value reruns the
        ' report.
        dtpDeLa.Value = DateSerial(Year(Now), Month(Now), 1)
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
                ' The export format is chosen by the extension, ignoring case. ".html" needs the
                ' last five characters and the others need four, so a name ending in ".htm"
                ' reaches the error message.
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
        nRapNum = 38
        frmEMail.ShowDialog()
    End Sub

    ''' <summary>
    ''' Rebuilds the grid on every call. It clears the old data and columns, runs the parameterised
    ''' query for the selected status and range, then sums the totals into the status bar. Any
    ''' failure shows a message box, and Finally closes the connection in every case.
    ''' </summary>
    Private Sub GenereazaRaport()
        Me.Cursor = Cursors.WaitCursor

        DataGridView1.DataSource = Nothing

        Dim SqlSource As String = My.Settings.pelvoDorConnectionString
        Dim cn As New SqlConnection(SqlSource)

        Dim strSQL As String
        Dim da As SqlDataAdapter
        Dim b As SqlCommandBuilder
        Dim dt As DataTable
        Dim i As Integer
        Dim dblTotal As Double

        Try
            cn.Open()

            ' Style 104 turns both dates into dd.mm.yyyy text, so those grid columns are strings.
            ' Total is the eighth column, index 7, which the sum loop reads.
            strSQL = "SELECT Status, Numar AS [Număr], CONVERT(CHAR(10), Data, 104) AS [Data], CONVERT(CHAR(10), TermenDeLivrare, 104) AS [Termen de livrare], Cumparator AS [Cumpărător], NrRegCom AS [Nr. ordine Reg. Com.], CIF_CNP AS [CIF / CNP], Total FROM ComenziClient WHERE Status=@Status AND Data BETWEEN @DeLa AND @PanaLa"

            DataGridView1.Columns.Clear()
            da = New SqlDataAdapter(strSQL, cn)
            da.SelectCommand.Parameters.Add("@Status", SqlDbType.NVarChar).Value = ToolStripComboBox1.Text
            da.SelectCommand.Parameters.Add("@DeLa", SqlDbType.DateTime).Value = dtpDeLa.Value
            ' The end date is moved to 23:59:59 of its day so that BETWEEN includes orders from
            ' any time that day. For example, 31.01 becomes 31.01 23:59:59. The start date is
            ' passed as the picker holds it, including any time of day.
            da.SelectCommand.Parameters.Add("@PanaLa", SqlDbType.DateTime).Value = dtpPanaLa.Value.Date.AddSeconds(86399)
            b = New SqlCommandBuilder(da)
            dt = New DataTable
            dt.Locale = System.Globalization.CultureInfo.InvariantCulture
            da.Fill(dt)
            DataGridView1.DataSource = dt

            Me.Text = "Raport comenzi client / status (" & dtpDeLa.Text & " - " & dtpPanaLa.Text & ")"

            ' Each row's Total is rounded to two decimals before it is added. A value CDbl cannot
            ' convert raises an exception that the Catch reports, and the status label keeps its
            ' previous text.
            For i = 0 To Me.DataGridView1.Rows.Count - 1
                dblTotal += Math.Round(CDbl(Me.DataGridView1.Rows(i).Cells(7).Value), 2)
            Next i
            ToolStripStatusLabel2.Text = dblTotal.ToString(sZecimale) & " LEI"

            Me.Cursor = Cursors.Arrow
        Catch ex As Exception
            Me.Cursor = Cursors.Arrow
            MsgBox("Eroare: " & vbCrLf & "Sursă: " & ex.Source & vbCrLf & "Mesaj: " & ex.Message, MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, "Eroare la conexiune!")
        Finally
            cn.Close()
            cn.Dispose()
        End Try
    End Sub

    Private Sub dtpDeLa_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtpDeLa.ValueChanged
        Call GenereazaRaport()
    End Sub

    Private Sub dtpPanaLa_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtpPanaLa.ValueChanged
        Call GenereazaRaport()
    End Sub

    ''' <summary>
    ''' Fills the given combo box with every distinct Status value. Items are cleared only after the
    ''' reader opens, so a failed connection leaves the previous entries in place.
    ''' </summary>
    Private Sub PopuleazaComboBoxCuToateMonezile(ByVal cbComboBox As ToolStripComboBox)
        Dim SqlSource As String = My.Settings.pelvoDorConnectionString
        Dim readerStatus As SqlDataReader
        Dim cmdStatus As New SqlCommand
        Dim cnStatus As SqlConnection
        Dim sStrSQL As String

        Me.Cursor = Cursors.WaitCursor
        cnStatus = New SqlConnection(SqlSource)
        Try
            cnStatus.Open()
            cmdStatus = cnStatus.CreateCommand
            sStrSQL = "SELECT DISTINCT Status FROM ComenziClient"
            cmdStatus.CommandText = sStrSQL

            readerStatus = cmdStatus.ExecuteReader

            cbComboBox.Items.Clear()

            While readerStatus.Read
                cbComboBox.Items.Add(readerStatus.Item(0).ToString)
            End While
            readerStatus.Close()
            Me.Cursor = Cursors.Arrow
        Catch ex As Exception
            Me.Cursor = Cursors.Arrow
            MsgBox("Eroare (PopuleazaComboBoxCuToateMonezile): " & vbCrLf & "Sursă: " & ex.Source & vbCrLf & "Mesaj: " & ex.Message, MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, "pelvoDor PRO")
        Finally
            cnStatus.Close()
            cnStatus.Dispose()
            ' cmdStatus was replaced by the command from CreateCommand, so this disposes that
            ' command.
            cmdStatus.Dispose()
        End Try
    End Sub

    Private Sub ToolStripComboBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripComboBox1.SelectedIndexChanged
        Call GenereazaRaport()
    End Sub

    Private Sub ToolStripButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton3.Click
        frmRaportComenziClientStatusTip.ShowDialog()
    End Sub
End Class
