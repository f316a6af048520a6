' Draws a bar chart of the monthly receipt totals, in lei, for the year picked in the toolbar
' combo box. On load the combo box is filled with every year that has receipts whose Status is not
' 1, and the first year is selected. That selection change calls CreateGraph, which queries each
' of the twelve months through GetTotalLunar and redraws the pane. Each query opens and disposes
' its own connection. Toolbar buttons export the chart as an image, show a print preview, open
' help or close the form.
Imports System.Windows.Forms
Imports ZedGraph
Imports ixmeLia.General

Public Class frmGraficValoareChitanteEmiseAnual

    Private Sub frmGraficValoareChitanteEmiseAnual_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        MyBase.Dispose()
    End Sub

    Private Sub frmGraficValoareChitanteEmiseAnual_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'dezactivează zooming
        ZedGraphControl1.ZoomButtons = Windows.Forms.MouseButtons.None
        ZedGraphControl1.ZoomModifierKeys = Windows.Forms.Keys.None
        PopuleazaComboBoxCuTotiAnii(Me.ToolStripComboBox2)
        ' Setting SelectedIndex on an empty list would throw, so the chart is only built when at
        ' least one year was loaded; selecting index 0 raises SelectedIndexChanged, which draws
        ' it.
        If Me.ToolStripComboBox2.Items.Count <> 0 Then
            Me.ToolStripComboBox2.SelectedIndex = 0
        End If
    End Sub

    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        SaveFileDialog1.FileName = "grafic"
        SaveFileDialog1.Title = "Exportă grafic"
        SaveFileDialog1.InitialDirectory = Windows.Forms.Application.StartupPath
        SaveFileDialog1.Filter = "BMP - Windows Bitmap|*.bmp" & "|JPG - JPEG Bitmaps|*.jpg" & "|" & "GIF - CompuServe Bitmap|*.gif" & "|PNG - Portable Network Graphics|*.png" & "|TIF - Tagged Image File Format|*.tif" & "|EMF - Enhanced Metafile Format|*.emf" & "|WMF - Windows Metafile Format|*.wmf"
        SaveFileDialog1.FilterIndex = 1
        SaveFileDialog1.RestoreDirectory = True
        If SaveFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            Try
                ' The image format is derived from the chosen file name, so the same Try reports
                ' both an unusable name and a failed save.
                Dim imgFormat As System.Drawing.Imaging.ImageFormat = General.GetImageFormat(SaveFileDialog1.FileName)
                ' Using disposes the rendered bitmap once it is saved.
                Using imgGrafic As Image = ZedGraphControl1.GetImage()
                    imgGrafic.Save(SaveFileDialog1.FileName, imgFormat)
                End Using
            Catch ex As Exception
                MessageBox.Show("A apărut o eroare în timp ce încercam să export graficul." & vbCrLf & ex.Message, "Eroare la export", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
            End Try
        End If

    End Sub

    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        ZedGraphControl1.DoPrintPreview()
        LeagaTiparireGrafic(ZedGraphControl1)
    End Sub

    Private Sub ToolStripButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton3.Click
        Windows.Forms.Help.ShowHelp(Me, HelpProvider1.HelpNamespace)
    End Sub

    Private Sub ToolStripButton4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton4.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Rebuilds the whole pane for the selected year, so it can be called again on every selection
    ''' change.
    ''' </summary>
    Private Sub CreateGraph(ByVal z1 As ZedGraphControl)
        Dim myPane As GraphPane = z1.GraphPane
        ' Clearing the curves and graph objects first keeps bars and labels from an earlier year
        ' from piling up on the new chart.
        myPane.CurveList.Clear()
        myPane.GraphObjList.Clear()

        ' Setează titlu, cheia axelor
        myPane.Title.Text = "Grafic valoare chitanțe emise anual (LEI) - " & Me.ToolStripComboBox2.Text
        myPane.XAxis.Title.Text = "Lună"
        myPane.YAxis.Title.Text = "Valoare"

        ' Generează datele; formula: valoarea * echivalentaLEI
        Dim LabelsX As String() = {"Ian", "Feb", "Mar", "Apr", "Mai", "Iun", "Iul", "Aug", "Sep", "Oct", "Noi", "Dec"}
        Dim values(0 To 11) As Double
        ' Months are passed as two-digit strings and the year as the combo text; both bind as
        ' string parameters that SQL Server converts when comparing with YEAR(Data) and
        ' MONTH(Data), so "01" matches month 1.
        values(0) = GetTotalLunar("01", Me.ToolStripComboBox2.Text)
        values(1) = GetTotalLunar("02", Me.ToolStripComboBox2.Text)
        values(2) = GetTotalLunar("03", Me.ToolStripComboBox2.Text)
        values(3) = GetTotalLunar("04", Me.ToolStripComboBox2.Text)
        values(4) = GetTotalLunar("05", Me.ToolStripComboBox2.Text)
        values(5) = GetTotalLunar("06", Me.ToolStripComboBox2.Text)
        values(6) = GetTotalLunar("07", Me.ToolStripComboBox2.Text)
        values(7) = GetTotalLunar("08", Me.ToolStripComboBox2.Text)
        values(8) = GetTotalLunar("09", Me.ToolStripComboBox2.Text)
        values(9) = GetTotalLunar("10", Me.ToolStripComboBox2.Text)
        values(10) = GetTotalLunar("11", Me.ToolStripComboBox2.Text)
        values(11) = GetTotalLunar("12", Me.ToolStripComboBox2.Text)

        ' With no X values, ZedGraph places the bars at ordinal positions 1 to 12, which the text
        ' axis set below pairs with LabelsX in order.
        Dim myCurve As BarItem = myPane.AddBar("Valori", Nothing, values, Color.White)
        myCurve.Bar.Fill = New Fill(Color.Red, Color.Brown, 45.0F)
        myCurve.Bar.Border.IsVisible = True

        myPane.Legend.IsVisible = False

        ' Tics between labels put each month name centred under its bar.
        myPane.XAxis.MajorTic.IsBetweenLabels = True

        myPane.XAxis.Scale.TextLabels = LabelsX
        myPane.XAxis.Type = AxisType.Text
        myPane.Fill = New Fill(Color.White, Color.FromArgb(255, 255, 225), 45.0F)

        ' Calibrează afişarea

        BarItem.CreateBarLabels(myPane, False, "f0")
        ' AxisChange recomputes the scale ranges from the new values and must run before Refresh,
        ' or the axes keep fitting the previous year.
        z1.AxisChange()

        z1.Refresh()
    End Sub

    Private Sub ToolStripComboBox2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripComboBox2.SelectedIndexChanged
        CreateGraph(ZedGraphControl1)
    End Sub

    Private Sub frmGraficValoareChitanteEmiseAnual_Shown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        If Me.ToolStripComboBox2.Items.Count <> 0 Then
            Me.ToolStripComboBox2.SelectedIndex = 0
        End If
    End Sub

    ''' <summary>
    ''' Lists the distinct years in ascending order; on a database error a message is shown and the
    ''' list stays cleared or partly filled.
    ''' </summary>
    Private Sub PopuleazaComboBoxCuTotiAnii(ByVal cbComboBox As ToolStripComboBox)
        Dim strConnString As String = My.Settings.pelvoDorConnectionString
        Dim cmd As New SqlClient.SqlCommand
        Dim dtrReader As SqlClient.SqlDataReader
        Cursor = Cursors.WaitCursor
        Dim cn As New SqlClient.SqlConnection(strConnString)

        Try
            cn.Open()
            cmd = cn.CreateCommand
            ' The Status<>1 filter matches the one in GetTotalLunar, so every listed year is one
            ' that has totals to chart.
            cmd.CommandText = "SELECT DISTINCT YEAR(Data) FROM Chitante WHERE Status<>1 ORDER BY YEAR(Data)"
            dtrReader = cmd.ExecuteReader()
            ' Clearing before the read loop prevents duplicate years if the list is filled again.
            cbComboBox.Items.Clear()

            Do While dtrReader.Read()
                cbComboBox.Items.Add(dtrReader(0).ToString())

            Loop
            dtrReader.Close()
            Cursor = Cursors.Arrow
        Catch ex As Exception
            Cursor = Cursors.Arrow
            MsgBox("Eroare (PopuleazaComboBoxCuTotiAnii): " & vbCrLf & "Sursă: " & ex.Source & vbCrLf & "Mesaj: " & ex.Message, MsgBoxStyle.Exclamation, "pelvoDor PRO")
        Finally
            ' The Finally block closes the connection even when the read fails midway.
            cn.Close()
            cn.Dispose()
            cmd.Dispose()

        End Try
    End Sub

    ''' <summary>
    ''' Returns the month's total of Suma*EchivalentaLEI rounded to two decimals, or 0 when there
    ''' are no rows or the query fails.
    ''' </summary>
    Private Function GetTotalLunar(ByVal sLuna As String, ByVal sAn As String) As Double
        Dim strConnString As String = My.Settings.pelvoDorConnectionString
        Dim cmd As New SqlClient.SqlCommand
        ' The wait cursor is set on frmMain rather than on this form.
        frmMain.Cursor = Cursors.WaitCursor

        Dim cn As New SqlClient.SqlConnection(strConnString)
        Dim lValoare As Object
        Try
            cn.Open()
            cmd = cn.CreateCommand
            ' CONVERT to DECIMAL(10,2) rounds each total to two places; for example Suma 100 at
            ' EchivalentaLEI 4.9731 gives 497.31. A total needing more than eight integer digits
            ' makes SQL Server raise an overflow error, which the Catch turns into 0.
            cmd.CommandText = "SELECT CONVERT(DECIMAL(10,2),SUM(Suma*EchivalentaLEI)) FROM Chitante WHERE Status<>1 AND YEAR(Data)=@An AND MONTH(Data)=@Luna"
            cmd.Parameters.AddWithValue("@An", sAn)
            cmd.Parameters.AddWithValue("@Luna", sLuna)
            lValoare = cmd.ExecuteScalar()

            If Not lValoare Is Nothing Then
                ' SUM over no matching rows yields NULL, which arrives as DBNull and is mapped to
                ' 0, so empty months draw as zero-height bars.
                If lValoare.GetType IsNot GetType(DBNull) Then
                    GetTotalLunar = CDbl(lValoare)
                Else
                    GetTotalLunar = 0
                End If
            Else
                GetTotalLunar = 0
            End If
            frmMain.Cursor = Cursors.Arrow
        Catch ex As Exception
            ' Each month is queried in its own call, so a failing database can show up to twelve
            ' messages, one per month, while the chart is being drawn.
            GetTotalLunar = 0
            frmMain.Cursor = Cursors.Arrow
            MsgBox("Eroare (GetTotalLunar)" & vbCrLf & "Sursă: " & ex.Source & vbCrLf & "Mesaj: " & ex.Message, MsgBoxStyle.Exclamation, "Eroare")
        Finally
            cn.Close()
            cn.Dispose()
            cmd.Dispose()
        End Try
    End Function
End Class
