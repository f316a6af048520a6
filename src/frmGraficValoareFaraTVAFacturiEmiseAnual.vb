' Shows a bar chart of one year's invoice values without VAT, converted to lei, month by month,
' with buttons for export, print preview, help and close. On load, the year combo is filled with
' the distinct invoice years from Facturi. Selecting a year raises SelectedIndexChanged, which
' runs CreateGraph. CreateGraph calls GetTotalLunar twelve times, once per month, and each call
' opens its own connection. The combo's text is the shared state: it gives the year filter for
' every query and the end of the chart title.
Imports System.Windows.Forms
Imports ZedGraph
Imports System.Drawing
Imports System.Data.SqlClient
Public Class frmGraficValoareFaraTVAFacturiEmiseAnual

    ''' <summary>
    ''' Disposing here releases the form and its chart control as soon as it closes.
    ''' </summary>
    Private Sub frmGraficValoareFaraTVAFacturiEmiseAnual_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Me.Dispose()
    End Sub

    Private Sub frmGraficValoareFaraTVAFacturiEmiseAnual_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' With no mouse button or modifier key bound to zoom, the user cannot zoom the chart with
        ' the mouse, so the bars keep the scale CreateGraph sets.
        Me.ZedGraphControl1.ZoomButtons = MouseButtons.None
        Me.ZedGraphControl1.ZoomModifierKeys = Keys.None
        PopuleazaComboBoxCuTotiAnii(Me.ToolStripComboBox2)
        ' Setting index 0 raises SelectedIndexChanged, which draws the chart for the earliest
        ' year. With no invoice years, the combo stays empty and no chart is drawn.
        If Me.ToolStripComboBox2.Items.Count <> 0 Then
            Me.ToolStripComboBox2.SelectedIndex = 0
        End If
    End Sub

    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        SaveFileDialog1.FileName = "grafic"
        SaveFileDialog1.Title = "Exportă grafic"
        SaveFileDialog1.InitialDirectory = Application.StartupPath
        SaveFileDialog1.Filter = "BMP - Windows Bitmap|*.bmp|JPG - JPEG Bitmaps|*.jpg|GIF - CompuServe Bitmap|*.gif|PNG - Portable Network Graphics|*.png|TIF - Tagged Image File Format|*.tif|EMF - Enhanced Metafile Format|*.emf|WMF - Windows Metafile Format|*.wmf"
        SaveFileDialog1.FilterIndex = 1
        SaveFileDialog1.RestoreDirectory = True
        If SaveFileDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
            Try
                ' General.GetImageFormat picks the image format from the chosen file name. Any
                ' failure there or while saving is reported in a message box instead of leaving
                ' the handler.
                Dim theFormat As System.Drawing.Imaging.ImageFormat = General.GetImageFormat(SaveFileDialog1.FileName)
                ' Using disposes the image taken from the control once it has been written.
                Using theImage As Image = Me.ZedGraphControl1.GetImage
                    theImage.Save(SaveFileDialog1.FileName, theFormat)
                End Using
            Catch ex As Exception
                MessageBox.Show("A apărut o eroare în timp ce încercam să export graficul." + vbNewLine + ex.Message, "Eroare la export", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
            End Try
        End If
    End Sub

    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        Me.ZedGraphControl1.DoPrintPreview()
        LeagaTiparireGrafic(Me.ZedGraphControl1)
    End Sub

    Private Sub ToolStripButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton3.Click
        Help.ShowHelp(Me, HelpProvider1.HelpNamespace)
    End Sub

    Private Sub ToolStripButton4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton4.Click
        Me.Close()
    End Sub

    Private Sub CreateGraph(ByVal z1 As ZedGraphControl)

        ' get a reference to the GraphPane
        Dim myPane As GraphPane = z1.GraphPane

        ' Clear the pane and set the titles
        myPane.CurveList.Clear()
        ' CreateBarLabels adds its labels as text objects to GraphObjList, so clearing it stops
        ' labels from a previous year piling up on the new bars.
        myPane.GraphObjList.Clear()
        myPane.Title.Text = "Grafic valoare fără TVA facturi emise anual (LEI) - " + Me.ToolStripComboBox2.Text
        myPane.XAxis.Title.Text = "Lună"
        myPane.YAxis.Title.Text = "Valoare"

        ' Month labels and monthly totals
        Dim x As String() = New String(11) {"Ian", "Feb", "Mar", "Apr", "Mai", "Iun", "Iul", "Aug", "Sep", "Oct", "Noi", "Dec"}
        ' y(i) holds month i+1, so index 0 is January and lines up with x(0) = "Ian".
        Dim y As Double() = New Double(11) {}

        y(0) = GetTotalLunar("01", Me.ToolStripComboBox2.Text)
        y(1) = GetTotalLunar("02", Me.ToolStripComboBox2.Text)
        y(2) = GetTotalLunar("03", Me.ToolStripComboBox2.Text)
        y(3) = GetTotalLunar("04", Me.ToolStripComboBox2.Text)
        y(4) = GetTotalLunar("05", Me.ToolStripComboBox2.Text)
        y(5) = GetTotalLunar("06", Me.ToolStripComboBox2.Text)
        y(6) = GetTotalLunar("07", Me.ToolStripComboBox2.Text)
        y(7) = GetTotalLunar("08", Me.ToolStripComboBox2.Text)
        y(8) = GetTotalLunar("09", Me.ToolStripComboBox2.Text)
        y(9) = GetTotalLunar("10", Me.ToolStripComboBox2.Text)
        y(10) = GetTotalLunar("11", Me.ToolStripComboBox2.Text)
        y(11) = GetTotalLunar("12", Me.ToolStripComboBox2.Text)

        ' Generate a red bar series
        Dim myCurve1 As BarItem = myPane.AddBar("Valori", Nothing, y, Color.White)
        ' Because the X values are Nothing, ZedGraph places the bars at ordinals 1 to 12, which
        ' the text axis below maps to the month labels. The fill is a red-to-brown gradient at 45
        ' degrees.
        myCurve1.Bar.Fill = New Fill(Color.Red, Color.Brown, 45.0F)
        myCurve1.Bar.Border.IsVisible = True

        ' Hide the legend
        myPane.Legend.IsVisible = False

        ' Make the x axis use text labels
        myPane.XAxis.MajorTic.IsBetweenLabels = True
        myPane.XAxis.Scale.TextLabels = x
        myPane.XAxis.Type = AxisType.Text

        ' Fill the pane background
        myPane.Fill = New Fill(Color.White, Color.FromArgb(255, 255, 225), 45.0F)

        ' Add the bar labels, calculate the Axis Scale Ranges and refresh the graph
        BarItem.CreateBarLabels(myPane, False, "f0")
        ' Bar labels use "f0", so a total of 1234.57 is shown as 1235. AxisChange rescales the
        ' axes to the new values, so it has to come after the data is added; Refresh then redraws.
        z1.AxisChange()
        z1.Refresh()

    End Sub

    Private Sub ToolStripComboBox2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripComboBox2.SelectedIndexChanged
        CreateGraph(Me.ZedGraphControl1)
    End Sub

    Private Sub frmGraficValoareFaraTVAFacturiEmiseAnual_Shown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        ' Selects the first, earliest year again once the form is visible.
        If Me.ToolStripComboBox2.Items.Count <> 0 Then
            Me.ToolStripComboBox2.SelectedIndex = 0
        End If
    End Sub

    Private Sub PopuleazaComboBoxCuTotiAnii(ByVal cbComboBox As ToolStripComboBox)

        Dim connString As String = My.Settings.pelvoDorConnectionString
        Dim sqlConn As SqlConnection
        Dim sqlQuery As New SqlCommand

        Me.Cursor = Cursors.WaitCursor
        sqlConn = New SqlConnection(connString)

        Try
            sqlConn.Open()
            sqlQuery = sqlConn.CreateCommand
            ' The Status<>1 filter must stay the same as in GetTotalLunar, so every listed year
            ' matches the bars drawn for it. ORDER BY lists the years ascending.
            sqlQuery.CommandText = "SELECT DISTINCT YEAR(Data) FROM Facturi WHERE Status<>1 ORDER BY YEAR(Data)"
            Dim theDataReader As SqlDataReader = sqlQuery.ExecuteReader
            ' Clearing first keeps years from being listed twice if the combo is filled again.
            cbComboBox.Items.Clear()
            While theDataReader.Read
                ' Each year is added as text, for example "2015", and that text later goes to
                ' GetTotalLunar as its year parameter.
                cbComboBox.Items.Add(theDataReader.Item(0).ToString)
            End While
            theDataReader.Close()
            Me.Cursor = Cursors.Arrow
        Catch ex As Exception
            Me.Cursor = Cursors.Arrow
            MsgBox("Eroare (PopuleazaComboBoxCuTotiAnii): " & vbNewLine & "Sursă: " & ex.Source & vbNewLine & "Mesaj: " & ex.Message, MsgBoxStyle.Exclamation, "pelvoDor PRO")
        Finally
            ' The connection and command are closed and disposed whether the query succeeded or
            ' failed.
            sqlConn.Close()
            sqlConn.Dispose()
            sqlQuery.Dispose()
        End Try

    End Sub

    Private Function GetTotalLunar(ByVal sLuna As String, ByVal sAn As String) As Double

        Dim connString As String = My.Settings.pelvoDorConnectionString
        Dim sqlConn As SqlConnection
        Dim sqlQuery As New SqlCommand
        Dim Valoare As Double

        ' The wait cursor is set on frmMain, not on this form.
        frmMain.Cursor = Cursors.WaitCursor
        sqlConn = New SqlConnection(connString)

        Try
            sqlConn.Open()
            sqlQuery = sqlConn.CreateCommand
            ' SUM covers every invoice matching the year and month. CONVERT rounds the sum to two
            ' decimals, so 1234.567 becomes 1234.57. The month arrives as two-digit text such as
            ' "03".
            sqlQuery.CommandText = "SELECT CONVERT(DECIMAL(10,2),SUM(ValoareFaraTVA*EchivalentaLEI)) FROM Facturi WHERE Status<>1 AND YEAR(Data)=@An AND MONTH(Data)=@Luna"
            sqlQuery.Parameters.AddWithValue("@An", sAn)
            sqlQuery.Parameters.AddWithValue("@Luna", sLuna)
            Dim theValue As Object = sqlQuery.ExecuteScalar
            ' A month with no matching invoices makes SUM return NULL, which arrives as DBNull and
            ' is charted as 0. A failed query also gives 0 after its message box, so that bar is
            ' drawn at zero and the chart is still built.
            If Not theValue Is Nothing Then
                If theValue.GetType IsNot GetType(DBNull) Then
                    Valoare = CDbl(theValue)
                Else
                    Valoare = 0
                End If
            Else
                Valoare = 0
            End If

            frmMain.Cursor = Cursors.Arrow
        Catch ex As Exception
            Valoare = 0
            frmMain.Cursor = Cursors.Arrow
            MsgBox("Eroare (GetTotalLunar)" & vbNewLine & "Sursă: " & ex.Source & vbNewLine & "Mesaj: " & ex.Message, MsgBoxStyle.Exclamation, "Eroare")
        Finally
            sqlConn.Close()
            sqlConn.Dispose()
            sqlQuery.Dispose()
        End Try
        Return Valoare
    End Function


End Class
