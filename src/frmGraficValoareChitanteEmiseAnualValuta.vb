' Draws a bar chart of the monthly receipt totals for one year and one currency, read from SQL
' Server. On load, the year combo is filled from receipt dates and the currency combo from invoice
' currencies. Setting each combo's selected index raises its SelectedIndexChanged handler, and
' both handlers rebuild the chart through CreateGraph. CreateGraph reads the current text of both
' combos and calls GetTotalLunarValuta once per month, so every redraw opens twelve separate
' connections. Toolbar buttons export the chart as an image, open a print preview, show help or
' close the form.
Imports ZedGraph
Imports System.Data.SqlClient
Imports System.Drawing.Imaging

Public Class frmGraficValoareChitanteEmiseAnualValuta

    ''' <summary>
    ''' Disposing on close means this instance cannot be shown again, so callers must create a new
    ''' form each time.
    ''' </summary>
    Private Sub frmGraficValoareChitanteEmiseAnualValuta_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Me.Dispose()
    End Sub

    Private Sub frmGraficValoareChitanteEmiseAnualValuta_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Turning off mouse zoom keeps the axes at the full twelve-month range set by AxisChange.
        ZedGraphControl1.ZoomButtons = MouseButtons.None
        ZedGraphControl1.ZoomModifierKeys = Keys.None

        ' The year combo is filled and selected first, which triggers a redraw while the currency
        ' combo is still empty; selecting the currency then redraws with both values set.
        PopuleazaComboBoxCuTotiAnii(ToolStripComboBox2)
        If ToolStripComboBox2.Items.Count <> 0 Then
            Me.ToolStripComboBox2.SelectedIndex = 0
        End If

        PopuleazaComboBoxCuToateMonezile(ToolStripComboBox1)
        If ToolStripComboBox1.Items.Count <> 0 Then
            Me.ToolStripComboBox1.SelectedIndex = 0
        End If

    End Sub

    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        SaveFileDialog1.FileName = "grafic"
        SaveFileDialog1.Title = "Exportă grafic"
        SaveFileDialog1.InitialDirectory = Application.StartupPath
        SaveFileDialog1.Filter = "BMP - Windows Bitmap|*.bmp|JPG - JPEG Bitmaps|*.jpg|GIF - CompuServe Bitmap|*.gif|PNG - Portable Network Graphics|*.png|TIF - Tagged Image File Format|*.tif|EMF - Enhanced Metafile Format|*.emf|WMF - Windows Metafile Format|*.wmf"
        ' FilterIndex is 1-based, so BMP is offered first.
        SaveFileDialog1.FilterIndex = 1
        SaveFileDialog1.RestoreDirectory = True
        If SaveFileDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
            Dim ifrm As ImageFormat
            Try
                ' The format comes from the chosen file name, and any failure in that lookup or in
                ' the save lands in the Catch below.
                ifrm = General.GetImageFormat(SaveFileDialog1.FileName)
                ' GetImage renders the current pane to a new image, and Using releases it once the
                ' file is written.
                Using imgGrafic As Image = ZedGraphControl1.GetImage()
                    imgGrafic.Save(SaveFileDialog1.FileName, ifrm)
                End Using
            Catch ex As Exception
                MessageBox.Show("A apărut o eroare în timp ce încercam să export graficul." & vbCrLf + ex.Message, "Eroare la export", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
            End Try
        End If
    End Sub

    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        ZedGraphControl1.DoPrintPreview()
        LeagaTiparireGrafic(ZedGraphControl1)
    End Sub

    Private Sub ToolStripButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton3.Click
        Help.ShowHelp(Me, HelpProvider1.HelpNamespace)
    End Sub

    Private Sub ToolStripButton4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton4.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Rebuilds the pane from scratch on every combo change; clearing GraphObjList also removes the
    ''' bar value labels from the previous run, which CreateBarLabels would otherwise stack up.
    ''' </summary>
    Private Sub CreateGraph(ByVal z1 As ZedGraph.ZedGraphControl)
        Dim myPane As GraphPane = z1.GraphPane
        myPane.CurveList.Clear()
        myPane.GraphObjList.Clear()

        myPane.Title.Text = "Grafic valoare chitanțe emise anual (" + ToolStripComboBox1.Text + ") - " + ToolStripComboBox2.Text
        myPane.XAxis.Title.Text = "Lună"
        myPane.YAxis.Title.Text = "Valoare"

        Dim luni As String() = {"Ian", "Feb", "Mar", "Apr", "Mai", "Iun", "Iul", "Aug", "Sep", "Oct", "Noi", "Dec"}
        ' New Double(11) allocates indexes 0 to 11, so val(0) is January and lines up with
        ' luni(0).
        Dim val As Double() = New Double(11) {}
        'Get Value
        val(0) = GetTotalLunarValuta("01", ToolStripComboBox2.Text, ToolStripComboBox1.Text)
        ' Months go in as two-digit strings, and SQL Server converts the parameter to a number to
        ' compare it with MONTH(Data), so "02" matches February.
        val(1) = GetTotalLunarValuta("02", ToolStripComboBox2.Text, ToolStripComboBox1.Text)
        val(2) = GetTotalLunarValuta("03", ToolStripComboBox2.Text, ToolStripComboBox1.Text)
        val(3) = GetTotalLunarValuta("04", ToolStripComboBox2.Text, ToolStripComboBox1.Text)
        val(4) = GetTotalLunarValuta("05", ToolStripComboBox2.Text, ToolStripComboBox1.Text)
        val(5) = GetTotalLunarValuta("06", ToolStripComboBox2.Text, ToolStripComboBox1.Text)
        val(6) = GetTotalLunarValuta("07", ToolStripComboBox2.Text, ToolStripComboBox1.Text)
        val(7) = GetTotalLunarValuta("08", ToolStripComboBox2.Text, ToolStripComboBox1.Text)
        val(8) = GetTotalLunarValuta("09", ToolStripComboBox2.Text, ToolStripComboBox1.Text)
        val(9) = GetTotalLunarValuta("10", ToolStripComboBox2.Text, ToolStripComboBox1.Text)
        val(10) = GetTotalLunarValuta("11", ToolStripComboBox2.Text, ToolStripComboBox1.Text)
        val(11) = GetTotalLunarValuta("12", ToolStripComboBox2.Text, ToolStripComboBox1.Text)

        ' With no X values, ZedGraph places the twelve bars at ordinal positions, and the text
        ' axis below maps those positions to the month names.
        Dim myBar As BarItem = myPane.AddBar("Valori", Nothing, val, Color.White)
        myBar.Bar.Fill = New Fill(Color.Red, Color.Brown, 45.0F)
        myBar.Bar.Border.IsVisible = True

        myPane.Legend.IsVisible = False

        myPane.XAxis.MajorTic.IsBetweenLabels = True
        myPane.XAxis.Scale.TextLabels = luni
        myPane.XAxis.Type = AxisType.Text

        myPane.Fill = New Fill(Color.White, Color.FromArgb(255, 255, 225), 45.0F)

        ' isBarCenter False puts each label above its bar, and "f0" rounds the value to a whole
        ' number, so 1234.56 shows as 1235.
        BarItem.CreateBarLabels(myPane, False, "f0")

        ' AxisChange recalculates the scale from the new values, so the Y range follows the
        ' largest month, before Refresh repaints.
        z1.AxisChange()
        z1.Refresh()

    End Sub

    Private Sub ToolStripComboBox2_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripComboBox2.SelectedIndexChanged
        CreateGraph(ZedGraphControl1)
    End Sub

    Private Sub frmGraficValoareChitanteEmiseAnualValuta_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        ' Reselects the first year once the form is on screen. The year list is ordered ascending,
        ' so the first year is the earliest.
        If ToolStripComboBox2.Items.Count <> 0 Then
            Me.ToolStripComboBox2.SelectedIndex = 0
        End If
    End Sub

    ''' <summary>
    ''' Lists, in ascending order, every distinct year that has receipts with Status other than 1,
    ''' as strings. If the query fails, the existing items stay because Clear runs only after the
    ''' reader opens.
    ''' </summary>
    Private Sub PopuleazaComboBoxCuTotiAnii(ByVal cbComboBox As ToolStripComboBox)
        Dim connString As String = My.Settings.pelvoDorConnectionString
        Dim conn As SqlConnection
        Dim cmd As New SqlCommand
        Me.Cursor = Cursors.WaitCursor

        conn = New SqlConnection(connString)

        Try
            conn.Open()
            cmd = conn.CreateCommand()
            cmd.CommandText = "SELECT DISTINCT YEAR(Data) FROM Chitante WHERE Status<>1 ORDER BY YEAR(Data)"
            Dim reader As SqlDataReader = cmd.ExecuteReader()
            cbComboBox.Items.Clear()
            While reader.Read
                ' A NULL date yields DBNull, whose ToString is an empty string, so such rows
                ' appear as a blank entry.
                cbComboBox.Items.Add(reader(0).ToString)
            End While
            reader.Close()
            Me.Cursor = Cursors.Arrow

        Catch ex As Exception
            Me.Cursor = Cursors.Arrow
            MsgBox("Eroare (PopuleazaComboBoxCuTotiAnii): " + vbCrLf + "Sursă: " + ex.Source + vbCrLf + "Mesaj: " + ex.Message, MsgBoxStyle.Exclamation, "pelvoDor PRO")
        Finally
            conn.Close()
            conn.Dispose()
            cmd.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' Returns the receipt total for one month, year and currency. It returns 0 both when there is
    ''' no data and after a database error, so a zero bar does not by itself mean the query
    ''' succeeded.
    ''' </summary>
    Private Function GetTotalLunarValuta(ByVal sLuna As String, ByVal sAn As String, ByVal sMoneda As String) As Double
        Dim connString As String = My.Settings.pelvoDorConnectionString
        Dim conn As SqlConnection
        Dim cmd As New SqlCommand
        Dim totalChitante As Double

        ' The wait cursor is set on frmMain rather than on this form.
        frmMain.Cursor = Cursors.WaitCursor

        ' Create the SqlConnection object
        conn = New SqlConnection(connString)
        Try
            ' Open the connection
            conn.Open()

            cmd = conn.CreateCommand()
            ' CONVERT to DECIMAL(10,2) rounds the sum to two decimals and allows at most eight
            ' integer digits, so a larger monthly sum raises an error and the month shows as 0.
            cmd.CommandText = "SELECT CONVERT(DECIMAL(10,2),SUM(Suma)) FROM Chitante WHERE Status<>1 AND YEAR(Data)=@An AND MONTH(Data)=@Luna AND Moneda=@Moneda"
            cmd.Parameters.AddWithValue("@An", sAn)
            cmd.Parameters.AddWithValue("@Luna", sLuna)
            cmd.Parameters.AddWithValue("@Moneda", sMoneda)

            Dim r As Object = cmd.ExecuteScalar()
            ' ExecuteScalar gives Nothing only when there are no rows, but SUM over no matching
            ' rows returns one NULL row, which arrives as DBNull; both cases map to 0.
            If Not r Is Nothing Then
                If r.GetType IsNot GetType(System.DBNull) Then
                    totalChitante = CDbl(r)
                Else : totalChitante = 0
                End If
            Else : totalChitante = 0
            End If

            frmMain.Cursor = Cursors.Arrow

        Catch ex As Exception
            totalChitante = 0
            frmMain.Cursor = Cursors.Arrow
            MsgBox("Eroare (GetTotalLunarValuta)" + vbCrLf + "Sursă: " + ex.Source + vbCrLf + "Mesaj: " + ex.Message, MsgBoxStyle.Exclamation, "Eroare")

        Finally
            ' Close the Connection
            conn.Close()
            conn.Dispose()
            cmd.Dispose()

        End Try

        Return totalChitante
    End Function

    ''' <summary>
    ''' Currencies are taken from invoices, not receipts, so a currency used only on receipts is
    ''' never offered. With no ORDER BY, the currency preselected at index 0 depends on the order
    ''' the server returns.
    ''' </summary>
    Private Sub PopuleazaComboBoxCuToateMonezile(ByVal cbComboBox As ToolStripComboBox)
        Dim connString As String = My.Settings.pelvoDorConnectionString
        Dim conn As SqlConnection
        Dim cmd As New SqlCommand
        Me.Cursor = Cursors.WaitCursor

        conn = New SqlConnection(connString)

        Try
            conn.Open()
            cmd = conn.CreateCommand()
            cmd.CommandText = "SELECT DISTINCT Moneda FROM Facturi WHERE Status<>1"

            Dim reader As SqlDataReader = cmd.ExecuteReader()
            cbComboBox.Items.Clear()
            While reader.Read
                cbComboBox.Items.Add(reader(0).ToString)
            End While
            reader.Close()
            Me.Cursor = Cursors.Arrow

        Catch ex As Exception
            Me.Cursor = Cursors.Arrow
            MsgBox("Eroare (PopuleazaComboBoxCuToateMonezile): " + vbCrLf + "Sursă: " + ex.Source + vbCrLf + "Mesaj: " + ex.Message, MsgBoxStyle.Exclamation, "pelvoDor PRO")
        Finally
            conn.Close()
            conn.Dispose()
            cmd.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' A change to either the currency or the year redraws the chart with the current text of both
    ''' combos.
    ''' </summary>
    Private Sub ToolStripComboBox1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripComboBox1.SelectedIndexChanged
        CreateGraph(ZedGraphControl1)
    End Sub
End Class
