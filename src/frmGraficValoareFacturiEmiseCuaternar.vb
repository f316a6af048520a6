' Shows a bar chart of issued invoice value in lei for one chosen year, split into three
' four-month periods. Loading the form fills the year combo box from the invoice table and selects
' the first year, and that selection change redraws the chart. CreateGraph sums twelve
' GetTotalLunar results, one per month and each from its own database connection, into three bars.
' The toolbar exports the chart image, previews printing, opens help or closes the form.
Imports System.Data.DataSet
Imports System.Data.SqlClient
Imports ZedGraph
Imports System.Drawing
Imports System.Drawing.Graphics

Public Class frmGraficValoareFacturiEmiseCuaternar

    Private Sub frmGraficValoareFacturiEmiseCuaternar_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Me.Dispose()
    End Sub

    Private Sub frmGraficValoareFacturiEmiseCuaternar_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' With no zoom button or modifier key set, mouse drags on the chart do not zoom it.
        ZedGraphControl1.ZoomButtons = MouseButtons.None
        ZedGraphControl1.ZoomModifierKeys = Keys.None
        PopuleazaComboBoxCuTotiAnii(ToolStripComboBox2)
        ' Selecting index 0, the earliest year because the query sorts ascending, raises
        ' SelectedIndexChanged and so draws the first chart.
        If ToolStripComboBox2.Items.Count <> 0 Then ToolStripComboBox2.SelectedIndex = 0
    End Sub

    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        SaveFileDialog1.FileName = "grafic"
        SaveFileDialog1.Title = "Exportă grafic"
        SaveFileDialog1.InitialDirectory = Application.StartupPath
        SaveFileDialog1.Filter = "BMP - Windows Bitmap|*.bmp|JPG - JPEG Bitmaps|*.jpg|GIF - CompuServe Bitmap|*.gif|PNG - Portable Network Graphics|*.png|TIF - Tagged Image File Format|*.tif|EMF - Enhanced Metafile Format|*.emf|WMF - Windows Metafile Format|*.wmf"
        SaveFileDialog1.FilterIndex = 1
        SaveFileDialog1.RestoreDirectory = True
        If SaveFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            Try
                ' The image format is chosen by General.GetImageFormat from the chosen file name,
                ' and any failure while choosing or saving ends in the error box below.
                Dim imageFormat As Imaging.ImageFormat = General.GetImageFormat(SaveFileDialog1.FileName)
                Using imgGrafic As Image = ZedGraphControl1.GetImage()
                    imgGrafic.Save(SaveFileDialog1.FileName, imageFormat)
                End Using
            Catch ex As Exception
                MessageBox.Show("A apărut o eroare în timp ce încercam să export graficul." & vbNewLine & ex.Message, "Eroare la export", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
            End Try
        End If
    End Sub

    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        ' The preview runs first, and LeagaTiparireGrafic is called only after it.
        ZedGraphControl1.DoPrintPreview()
        LeagaTiparireGrafic(ZedGraphControl1)
    End Sub

    Private Sub ToolStripButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton3.Click
        Help.ShowHelp(Me, HelpProvider1.HelpNamespace)
    End Sub

    Private Sub ToolStripButton4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton4.Click
        Me.Close()
    End Sub

    Private Sub CreateGraph(ByVal z1 As ZedGraphControl)
        ' Get a reference to the GraphPane
        Dim myPane As GraphPane = z1.GraphPane
        ' Set the Titles
        myPane.CurveList.Clear()
        ' Clearing both lists keeps the previous year's bars and their value labels, which
        ' CreateBarLabels adds as graph objects, from piling up when the year changes.
        myPane.GraphObjList.Clear()
        myPane.Title.Text = "Grafic valoare facturi emise cuaternar (LEI) - " & Me.ToolStripComboBox2.Text
        myPane.XAxis.Title.Text = "Cuatern"
        myPane.YAxis.Title.Text = "Valoare"
        'Aflu totalurile facturilor pentru fiecare cuatern
        Dim xLabels() As String = {"C I", "C II", "C III"}
        ' Each period covers four months: index 0 is January to April, 1 is May to August and 2 is
        ' September to December. For example, monthly totals of 100, 200, 0 and 50 give a first
        ' bar of 350.
        Dim xValues(2) As Double
        xValues(0) = Me.GetTotalLunar("01", ToolStripComboBox2.Text) + Me.GetTotalLunar("02", ToolStripComboBox2.Text) + Me.GetTotalLunar("03", ToolStripComboBox2.Text) + Me.GetTotalLunar("04", ToolStripComboBox2.Text)
        xValues(1) = Me.GetTotalLunar("05", ToolStripComboBox2.Text) + Me.GetTotalLunar("06", ToolStripComboBox2.Text) + Me.GetTotalLunar("07", ToolStripComboBox2.Text) + Me.GetTotalLunar("08", ToolStripComboBox2.Text)
        xValues(2) = Me.GetTotalLunar("09", ToolStripComboBox2.Text) + Me.GetTotalLunar("10", ToolStripComboBox2.Text) + Me.GetTotalLunar("11", ToolStripComboBox2.Text) + Me.GetTotalLunar("12", ToolStripComboBox2.Text)
        ' Generate the bars with "Valori" in the legend
        Dim myCurve As BarItem = myPane.AddBar("Valori", Nothing, xValues, Color.White)
        myCurve.Bar.Fill = New Fill(Color.Red, Color.Brown, 45.0!)
        myCurve.Bar.Border.IsVisible = True
        myPane.Legend.IsVisible = False
        myPane.XAxis.MajorTic.IsBetweenLabels = True ' Set the tics and the labels to draw between the bars
        myPane.XAxis.Scale.TextLabels = xLabels  ' Set X axis labels
        myPane.XAxis.Type = AxisType.Text  ' Text type for non-numeric x axis
        ' Fill the pane background with a gradient
        myPane.Fill = New Fill(Color.White, Color.FromArgb(255, 255, 225), 45.0!)
        ' Label the bars with their values
        BarItem.CreateBarLabels(myPane, False, "f0")
        ' Calculate the Axis Scale Ranges
        z1.AxisChange()
        ' Render the graph
        z1.Refresh()

    End Sub

    Private Sub ToolStripComboBox2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripComboBox2.SelectedIndexChanged
        CreateGraph(ZedGraphControl1)
    End Sub

    Private Sub frmGraficValoareFacturiEmiseCuaternar_Shown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Shown
        ' This reselects the first year once the form is visible. If index 0 is already selected,
        ' no new SelectedIndexChanged is raised and the chart is not redrawn.
        If ToolStripComboBox2.Items.Count <> 0 Then ToolStripComboBox2.SelectedIndex = 0
    End Sub

    Private Sub PopuleazaComboBoxCuTotiAnii(ByVal cbComboBox As ToolStripComboBox)
        Dim sConnString As String = My.Settings.pelvoDorConnectionString
        Dim cE As SqlConnection
        Dim cmd As SqlCommand = New SqlCommand
        Dim da As SqlDataReader
        Dim s As String = ""
        Dim sSQL As String = ""

        Me.Cursor = Cursors.WaitCursor
        cE = New SqlConnection(sConnString)

        Try
            cE.Open()
            cmd = cE.CreateCommand
            ' Status 1 invoices are left out here, as in GetTotalLunar, so the listed years match
            ' the invoices that are summed.
            cmd.CommandText = "SELECT DISTINCT YEAR(Data) FROM Facturi WHERE Status<>1 ORDER BY YEAR(Data)"
            da = cmd.ExecuteReader
            cbComboBox.Items.Clear()

            Do While da.Read()
                cbComboBox.Items.Add(da.Item(0).ToString)
            Loop
            da.Close()

            Me.Cursor = Cursors.Arrow
        Catch ex As Exception
            Me.Cursor = Cursors.Arrow
            MsgBox("Eroare (PopuleazaComboBoxCuTotiAnii): " & vbNewLine & "Sursă: " & ex.Source & vbNewLine & "Mesaj: " & ex.Message, MsgBoxStyle.OkOnly Or MsgBoxStyle.Exclamation, "pelvoDor PRO")
        Finally
            ' Finally closes the connection even if Open failed, and the cursor was already reset
            ' in both the success and the error branches.
            cE.Close()
            cE.Dispose()
            cmd.Dispose()
        End Try
    End Sub

    Private Function GetTotalLunar(ByVal sLuna As String, ByVal sAn As String) As Double
        Dim sConnString As String = My.Settings.pelvoDorConnectionString
        Dim cE As SqlConnection
        Dim cmd As SqlCommand = New SqlCommand
        Dim dRez As Object

        ' The wait cursor is set on frmMain rather than on this form.
        frmMain.Cursor = Cursors.WaitCursor
        cE = New SqlConnection(sConnString)

        Try
            cE.Open()
            cmd = cE.CreateCommand
            ' Each invoice total is multiplied by its lei equivalence and the sum is rounded to
            ' two decimals. A month with no matching invoices makes SUM return NULL. A sum above
            ' 99,999,999.99 does not fit DECIMAL(10,2), so the query fails and the error is
            ' caught.
            cmd.CommandText = "SELECT CONVERT(DECIMAL(10,2),SUM(Total*EchivalentaLEI)) FROM Facturi WHERE Status<>1 AND YEAR(Data)=@An AND MONTH(Data)=@Luna"
            ' Both parameters are strings, for example "03", so SQL Server converts them to
            ' integers to compare them with YEAR and MONTH.
            cmd.Parameters.AddWithValue("@An", sAn)
            cmd.Parameters.AddWithValue("@Luna", sLuna)
            dRez = cmd.ExecuteScalar

            If dRez IsNot Nothing Then
                ' A month with no matching invoices comes back as DBNull and is counted as 0.
                If dRez.GetType IsNot GetType(DBNull) Then
                    GetTotalLunar = CDbl(dRez)
                Else
                    GetTotalLunar = 0
                End If
            Else
                GetTotalLunar = 0
            End If

            frmMain.Cursor = Cursors.Arrow
        Catch ex As Exception
            ' A failed query also yields 0 but shows a message box. One year's chart can therefore
            ' show up to twelve boxes, and the affected bars are simply smaller.
            GetTotalLunar = 0
            frmMain.Cursor = Cursors.Arrow
            MsgBox("Eroare (GetTotalLunar)" & vbNewLine & "Sursă: " & ex.Source & vbNewLine & "Mesaj: " & ex.Message, MsgBoxStyle.OkOnly Or MsgBoxStyle.Exclamation, "Eroare")
        Finally
            cE.Close()
            cE.Dispose()
            cmd.Dispose()
        End Try
    End Function
End Class
