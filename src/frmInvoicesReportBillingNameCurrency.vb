' Shows the invoices for one billing name and one currency within a date range in a grid, with
' money totals in the status bar, and can export or e-mail that view. Load builds the toolbar with
' two date pickers and fills both combo boxes from the distinct values in the Invoices table.
' Shown then sets the range to the current month. Any change to a picker or a combo selection
' reruns GenereazaRaport, which rebuilds the grid, the title and the totals from the current
' toolbar values. The export button writes the grid in the format picked by file extension.
Imports System.Data.SqlClient
Imports System.Globalization

Public Class frmInvoicesReportBillingNameCurrency

    Private WithEvents dtpDeLa As System.Windows.Forms.DateTimePicker = New System.Windows.Forms.DateTimePicker
    Private WithEvents dtpPanaLa As System.Windows.Forms.DateTimePicker = New System.Windows.Forms.DateTimePicker

    Private Sub frmInvoicesReportBillingNameCurrency_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim tsItem As New ToolStripLabel()
        tsItem.Text = "From:"
        ToolStrip1.Items.Add(tsItem)
        ' Wrapping each picker in a ToolStripControlHost lets an ordinary DateTimePicker sit in
        ' the toolbar next to its label.
        ToolStrip1.Items.Add(New ToolStripControlHost(dtpDeLa))
        dtpDeLa.Format = DateTimePickerFormat.Custom
        dtpDeLa.CustomFormat = "dd.MM.yyyy"
        dtpDeLa.Width = 90
        Dim tsItemPanaLa As New ToolStripLabel()
        tsItemPanaLa.Text = "To:"
        ToolStrip1.Items.Add(tsItemPanaLa)
        ToolStrip1.Items.Add(New ToolStripControlHost(dtpPanaLa))
        dtpPanaLa.Format = DateTimePickerFormat.Custom
        dtpPanaLa.CustomFormat = "dd.MM.yyyy"
        dtpPanaLa.Width = 90
        ' Mono a asezat bara cand pickerul avea inca latimea implicita (200) si nu o reaseaza singur; altfel pickerul
        ' trece in overflow si e desenat peste primele butoane
        ToolStrip1.PerformLayout()
        ' Setting the first buyer's index already fires a report through the SelectedIndexChanged
        ' handler, before the currency list below is filled. That run uses whatever text the
        ' currency combo holds at that point. Selecting the first currency then reruns the report
        ' with both filters set.
        Me.PopuleazaComboBoxCuTotiCumparatorii(ToolStripComboBox1)
        If ToolStripComboBox1.Items.Count <> 0 Then ToolStripComboBox1.SelectedIndex = 0
        Me.PopuleazaComboBoxCuToateMonezile(ToolStripComboBox2)
        If ToolStripComboBox2.Items.Count <> 0 Then ToolStripComboBox2.SelectedIndex = 0
    End Sub

    Private Sub frmInvoicesReportBillingNameCurrency_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        'Eliberarea memoriei
        MyBase.Dispose()
    End Sub

    Private Sub frmInvoicesReportBillingNameCurrency_Shown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        'Afisarea la fereastra se intampla si datele
        dtpDeLa.Value = DateSerial(Year(Now), Month(Now), 1)
        ' Day 0 of the next month rolls back to the last day of the current one. For a 30-day
        ' month this gives day 30. In December, month 13 rolls into January of the next year, and
        ' day 0 gives December 31. Each assignment fires ValueChanged when the value actually
        ' changes, so the report can be regenerated twice here.
        dtpPanaLa.Value = DateSerial(Year(Now), Month(Now) + 1, 0)
    End Sub

    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        'Pentru exportul rapoartelor

        SaveFileDialog1.FileName = "document"
        SaveFileDialog1.Title = "Exportă"
        SaveFileDialog1.InitialDirectory = Application.StartupPath
        SaveFileDialog1.Filter = "HTML - Fisier Hyper Text Markup Language|*.html|TXT - Fisier text|*.txt|XML - Foaie de calcul XML|*.xml"
        ' Index 1 is the first filter entry, HTML. RestoreDirectory puts the process's current
        ' directory back after the dialog closes.
        SaveFileDialog1.FilterIndex = 1
        SaveFileDialog1.RestoreDirectory = True
        If SaveFileDialog1.ShowDialog() = DialogResult.OK Then
            Try
                ' The extension test ignores case. A name ending in any other form matches
                ' none of the three checks, and nothing is written.
                If LCase(Strings.Right(SaveFileDialog1.FileName, 5)) = ".html" Then
                    ' The form title is passed as the document heading. GenereazaRaport has set it
                    ' to include the date range.
                    ExportaHTML(SaveFileDialog1.FileName, DataGridView1, Me.Text)
                ElseIf LCase(Strings.Right(SaveFileDialog1.FileName, 4)) = ".txt" Then
                    ExportaTXT(SaveFileDialog1.FileName, DataGridView1, Me.Text)
                ElseIf LCase(Strings.Right(SaveFileDialog1.FileName, 4)) = ".xml" Then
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
        'Trimite via e-mail

        nRapNum = 36
        frmEMail.ShowDialog()

    End Sub

    'De aici programul propriu-zis
#Region "Partea proprie"

    ''' <summary>
    ''' Rebuilds the whole report from the toolbar values on every call, so it can run many times in
    ''' a row without keeping any state of its own. Errors, including a failed connection, are shown
    ''' in a message box. The connection is closed in Finally on every path.
    ''' </summary>
    Private Sub GenereazaRaport()
        Me.Cursor = Cursors.WaitCursor

        'Curatenia
        DataGridView1.DataSource = Nothing
        Dim sConnString As String = My.Settings.pelvoDorConnectionString
        Dim cnExemplu As New SqlConnection(sConnString)
        Try
            cnExemplu.Open()
            Dim sSQL As String = "SELECT Number, CONVERT(CHAR(10), Date, 104) AS [Date], Currency, BillingName AS [Billing Name], Subtotal , TaxRate AS [Tax Rate], SalesTax AS [Sales Tax], ShippingAndHandling AS [Shipping & handling], Total " & _
                "FROM Invoices WHERE BillingName=@BillingName AND Currency=@Currency AND Date BETWEEN @DeLa AND @PanaLa"

            ' The grid's columns are cleared so that they are generated anew from the new table.
            DataGridView1.Columns.Clear()
            Dim daExemplu As New SqlDataAdapter(sSQL, cnExemplu)
            daExemplu.SelectCommand.Parameters.AddWithValue("@BillingName", ToolStripComboBox1.Text)
            daExemplu.SelectCommand.Parameters.AddWithValue("@Currency", ToolStripComboBox2.Text)
            ' The lower bound is the picker's full value, passed with its time part.
            daExemplu.SelectCommand.Parameters.AddWithValue("@DeLa", dtpDeLa.Value)
            ' BETWEEN includes both ends. The upper bound is the picked end day at 23:59:59, so
            ' invoices timed on that day up to then still match.
            daExemplu.SelectCommand.Parameters.AddWithValue("@PanaLa", dtpPanaLa.Value.Date.Add(New TimeSpan(23, 59, 59)))
            Dim cbExemplu As New SqlCommandBuilder(daExemplu)
            Dim dtExemplu As New DataTable
            ' The table uses the invariant culture, so its sorting and comparisons do not depend
            ' on the user's regional settings.
            dtExemplu.Locale = CultureInfo.InvariantCulture
            daExemplu.Fill(dtExemplu)
            DataGridView1.DataSource = dtExemplu
            ' The picker texts follow their dd.MM.yyyy custom format, so the title shows both
            ' dates in that form.
            Me.Text = "Invoices report / billing name / currency (" & dtpDeLa.Text & " - " & dtpPanaLa.Text & ")"

            Dim I As Integer
            Dim Subtotal, Taxa, ExpLivrare, Total As Double
            Subtotal = 0 : Taxa = 0 : ExpLivrare = 0 : Total = 0
            ' Cells 4, 6, 7 and 8 are Subtotal, Sales Tax, Shipping & handling and Total, by their
            ' order in the SELECT list. Reordering those columns in the query would change what
            ' each sum adds. Each value is rounded to two decimals before it is added. For
            ' example, rows of 1.234 and 2.346 give 1.23 + 2.35 = 3.58. A NULL amount makes CDbl
            ' throw, and the Catch block then shows the error.
            For I = 0 To DataGridView1.Rows.Count - 1
                Subtotal += Math.Round(CDbl(DataGridView1.Rows(I).Cells(4).Value), 2)
                Taxa += Math.Round(CDbl(DataGridView1.Rows(I).Cells(6).Value), 2)
                ExpLivrare += Math.Round(CDbl(DataGridView1.Rows(I).Cells(7).Value), 2)
                Total += Math.Round(CDbl(DataGridView1.Rows(I).Cells(8).Value), 2)
            Next I
            ' Each total is formatted with sZecimale and suffixed with the selected currency code.
            ToolStripStatusLabel6.Text = Subtotal.ToString(sZecimale) & " " & ToolStripComboBox2.Text
            ToolStripStatusLabel5.Text = Taxa.ToString(sZecimale) & " " & ToolStripComboBox2.Text
            ToolStripStatusLabel1.Text = ExpLivrare.ToString(sZecimale) & " " & ToolStripComboBox2.Text
            ToolStripStatusLabel2.Text = Total.ToString(sZecimale) & " " & ToolStripComboBox2.Text

            Me.Cursor = Cursors.Arrow

        Catch ex As Exception
            Me.Cursor = Cursors.Arrow
            MsgBox("Eroare: " & vbCrLf & "Sursă: " & ex.Source & vbCrLf & "Mesaj: " & ex.Message, MsgBoxStyle.Exclamation, "Eroare la conexiune!")
        Finally
            cnExemplu.Close()
            cnExemplu.Dispose()
        End Try
    End Sub

    Private Sub dtpDeLa_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtpDeLa.ValueChanged
        GenereazaRaport()
    End Sub

    Private Sub dtpPanaLa_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtpPanaLa.ValueChanged
        GenereazaRaport()
    End Sub

    Private Sub PopuleazaComboBoxCuTotiCumparatorii(ByVal cbComboBox As ToolStripComboBox)
        Dim strConn As String = My.Settings.pelvoDorConnectionString
        Dim cmd As New SqlCommand

        Me.Cursor = Cursors.WaitCursor

        Dim conn As New SqlConnection(strConn)
        Try

            conn.Open()

            cmd = conn.CreateCommand

            ' The list is built without any ORDER BY, so the server decides the order of the
            ' names. Clearing the items first means repeated calls do not duplicate entries. A
            ' NULL name comes through ToString as an empty item.
            cmd.CommandText = "SELECT DISTINCT BillingName FROM Invoices"
            Dim rdr As SqlDataReader
            rdr = cmd.ExecuteReader()
            cbComboBox.Items.Clear()
            While rdr.Read()
                cbComboBox.Items.Add(rdr(0).ToString())
            End While
            rdr.Close()
            Me.Cursor = Cursors.Arrow
        Catch exp As Exception
            Me.Cursor = Cursors.Arrow
            MsgBox("Eroare (PopuleazaComboBoxCuTotiCumparatorii): " & vbCrLf & "Sursă: " & exp.Source & vbCrLf & "Mesaj: " & exp.Message, MsgBoxStyle.Exclamation, "pelvoDor PRO")
        Finally
            conn.Close()
            conn.Dispose()
            cmd.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' Every buyer change regenerates the report at once, using the current currency and dates.
    ''' </summary>
    Private Sub ToolStripComboBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripComboBox1.SelectedIndexChanged
        GenereazaRaport()
    End Sub

    Private Sub PopuleazaComboBoxCuToateMonezile(ByVal cbComboBox As ToolStripComboBox)
        Dim strConn As String = My.Settings.pelvoDorConnectionString
        Dim cmd As New SqlCommand

        Me.Cursor = Cursors.WaitCursor

        Dim conn As New SqlConnection(strConn)
        Try

            conn.Open()

            cmd = conn.CreateCommand

            ' Same pattern as the buyer list: the distinct currencies are read in server order and
            ' replace any existing items.
            cmd.CommandText = "SELECT DISTINCT Currency FROM Invoices"
            Dim rdr As SqlDataReader
            rdr = cmd.ExecuteReader()
            cbComboBox.Items.Clear()
            While rdr.Read()
                cbComboBox.Items.Add(rdr(0).ToString())
            End While
            rdr.Close()
            Me.Cursor = Cursors.Arrow
        Catch exp As Exception
            Me.Cursor = Cursors.Arrow
            MsgBox("Eroare (PopuleazaComboBoxCuToateMonezile): " & vbCrLf & "Sursă: " & exp.Source & vbCrLf & "Mesaj: " & exp.Message, MsgBoxStyle.Exclamation, "pelvoDor PRO")
        Finally
            conn.Close()
            conn.Dispose()
            cmd.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' A currency change regenerates the report. The totals in the status bar take the new currency
    ''' code as their suffix.
    ''' </summary>
    Private Sub ToolStripComboBox2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripComboBox2.SelectedIndexChanged
        GenereazaRaport()
    End Sub

#End Region

    Private Sub ToolStripButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton3.Click
        ' Opens the companion tip form modally, so this form waits until it is closed.
        frmInvoicesReportBillingNameCurrencyTip.ShowDialog()
    End Sub
End Class
