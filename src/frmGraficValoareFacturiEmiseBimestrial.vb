' Draws a bar chart of invoiced value in lei for each two-month period of a chosen year, and
' offers export, print preview, help and close from the toolbar. On load the year list is filled
' from the invoice table, and selecting a year raises SelectedIndexChanged, which calls
' CreateGraph. CreateGraph asks GetTotalLunar for each of the twelve months and adds them in pairs
' to make six bars. Each GetTotalLunar call opens its own connection, so one chart costs twelve
' queries.
Imports System.IO
Imports System.Math
Imports System.Data.SqlClient
Imports ZedGraph

Public Class frmGraficValoareFacturiEmiseBimestrial

    Private Sub frmGraficValoareFacturiEmiseBimestrial_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Me.Dispose()
    End Sub

    Private Sub frmGraficValoareFacturiEmiseBimestrial_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' With no mouse button or modifier key bound to zoom, the user cannot zoom, so the axis
        ' ranges stay as AxisChange computes them.
        ZedGraphControl1.ZoomButtons = Windows.Forms.MouseButtons.None
        ZedGraphControl1.ZoomModifierKeys = Windows.Forms.Keys.None

        PopuleazaComboBoxCuTotiAnii(ToolStripComboBox2)
        ' Setting index 0 raises SelectedIndexChanged and draws the earliest year; with no invoice
        ' years the list stays empty and no chart is built.
        If ToolStripComboBox2.Items.Count <> 0 Then ToolStripComboBox2.SelectedIndex = 0
    End Sub

    Private Sub ToolStripButton1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        SaveFileDialog1.FileName = "grafic"
        SaveFileDialog1.Title = "Exportă grafic"
        SaveFileDialog1.InitialDirectory = Windows.Forms.Application.StartupPath
        SaveFileDialog1.Filter = "BMP - Windows Bitmap|*.bmp|JPG - JPEG Bitmaps|*.jpg|GIF - CompuServe Bitmap|*.gif|PNG - Portable Network Graphics|*.png|TIF - Tagged Image File Format|*.tif|EMF - Enhanced Metafile Format|*.emf|WMF - Windows Metafile Format|*.wmf"
        SaveFileDialog1.FilterIndex = 1
        SaveFileDialog1.RestoreDirectory = True

        If SaveFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            Try
                ' The image format comes from the chosen file name; a failure here or in Save goes
                ' to the message box below.
                Dim ImgFmt As System.Drawing.Imaging.ImageFormat = General.GetImageFormat(SaveFileDialog1.FileName)
                ' The Using block disposes the bitmap once it has been written.
                Using imgGrafic As Image = ZedGraphControl1.GetImage()
                    imgGrafic.Save(SaveFileDialog1.FileName, ImgFmt)
                End Using
            Catch ex As Exception
                MessageBox.Show("A apărut o eroare în timp ce încercam să export graficul." & vbCrLf & ex.Message, "Eroare la export", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
            End Try
        End If
    End Sub

    Private Sub ToolStripButton2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        ZedGraphControl1.DoPrintPreview()
        LeagaTiparireGrafic(ZedGraphControl1)
    End Sub

    Private Sub ToolStripButton3_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButton3.Click
        System.Windows.Forms.Help.ShowHelp(Me, HelpProvider1.HelpNamespace)
    End Sub

    Private Sub ToolStripButton4_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButton4.Click
        Me.Close()
    End Sub

    Private Sub CreateGraph(ByVal z1 As ZedGraphControl)
        ' Get a reference to the GraphPane instance in the ZedGraphControl
        Dim myPane As GraphPane = z1.GraphPane

        ' Clear items from previous displays
        myPane.CurveList.Clear()
        ' CreateBarLabels adds its value labels to GraphObjList, so both lists must be cleared or
        ' a new year would stack bars and labels on top of the previous ones.
        myPane.GraphObjList.Clear()

        ' Set the titles
        myPane.Title.Text = "Grafic valoare facturi emise bimestrial (LEI) - " & ToolStripComboBox2.Text
        myPane.XAxis.Title.Text = "Bimestrul"
        myPane.YAxis.Title.Text = "Valoare"

        'Vectorul cu textele ce vor aparea pe axa XAxis 
        Dim vInLabels() As String = {"B I", "B II", "B III", "B IV", "B V", "B VI"}

        ' An upper bound of 5 gives six elements, one per two-month period, matching the six
        ' entries of vInLabels.
        Dim myValues(5) As Double

        ' Each bar is the sum of two monthly totals; for example, January 1200.50 plus February
        ' 300.00 gives 1500.50 for the first bar.
        myValues(0) = GetTotalLunar("01", ToolStripComboBox2.Text) + GetTotalLunar("02", ToolStripComboBox2.Text)
        myValues(1) = GetTotalLunar("03", ToolStripComboBox2.Text) + GetTotalLunar("04", ToolStripComboBox2.Text)
        myValues(2) = GetTotalLunar("05", ToolStripComboBox2.Text) + GetTotalLunar("06", ToolStripComboBox2.Text)
        myValues(3) = GetTotalLunar("07", ToolStripComboBox2.Text) + GetTotalLunar("08", ToolStripComboBox2.Text)
        myValues(4) = GetTotalLunar("09", ToolStripComboBox2.Text) + GetTotalLunar("10", ToolStripComboBox2.Text)
        myValues(5) = GetTotalLunar("11", ToolStripComboBox2.Text) + GetTotalLunar("12", ToolStripComboBox2.Text)

        ' With Nothing for the X values, bars take ordinal positions, which the text axis set
        ' below pairs with the labels in order.
        Dim myBar As BarItem = myPane.AddBar("Valori", Nothing, myValues, Color.White)

        ' Fill the bars with a red-brown gradient
        myBar.Bar.Fill = New Fill(Color.Red, Color.Brown, 45.0F)
        ' Show the bar borders
        myBar.Bar.Border.IsVisible = True

        ' Hide the legend
        myPane.Legend.IsVisible = False

        ' Placing ticks between labels centres each label under its bar.
        myPane.XAxis.MajorTic.IsBetweenLabels = True

        ' Set the XAxis labels
        myPane.XAxis.Scale.TextLabels = vInLabels
        ' Set the XAxis to Text type
        myPane.XAxis.Type = AxisType.Text

        ' Fill the pane background with a gradient
        myPane.Fill = New Fill(Color.White, Color.FromArgb(255, 255, 225), 45.0F)

        ' Add value labels to every bar
        BarItem.CreateBarLabels(myPane, False, "f0")

        ' Tell ZedGraph to calculate the axis ranges
        z1.AxisChange()
        ' Make sure the Graph gets redrawn
        z1.Refresh()
    End Sub

    ''' <summary>
    ''' Every change of year rebuilds the whole chart from the database.
    ''' </summary>
    Private Sub ToolStripComboBox2_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripComboBox2.SelectedIndexChanged
        CreateGraph(ZedGraphControl1)
    End Sub

    Private Sub frmGraficValoareFacturiEmiseBimestrial_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        ' Repeats the selection made in Load once the form is visible.
        If ToolStripComboBox2.Items.Count <> 0 Then ToolStripComboBox2.SelectedIndex = 0
    End Sub

    Private Sub PopuleazaComboBoxCuTotiAnii(ByVal cbComboBox As ToolStripComboBox)
        Dim SqlConnString As String = My.Settings.pelvoDorConnectionString
        Dim DBcon As SqlConnection
        Dim DBcommand As New SqlCommand
        Dim sSQL As String
        Dim MyReader As SqlDataReader

        'SELECT-ul pentru anii in care exista facturi
        sSQL = "SELECT DISTINCT YEAR(Data) FROM Facturi WHERE Status<>1 ORDER BY YEAR(Data)"

        Me.Cursor = Cursors.WaitCursor

        DBcon = New SqlConnection(SqlConnString)

        Try
            DBcon.Open()
            DBcommand = DBcon.CreateCommand
            DBcommand.CommandText = sSQL

            MyReader = DBcommand.ExecuteReader()

            ' Clearing first keeps repeated calls from duplicating years.
            cbComboBox.Items.Clear()

            Do While MyReader.Read()
                ' The years are stored as text. The query orders them ascending, so the first entry is
                ' the earliest year.
                cbComboBox.Items.Add(MyReader.Item(0).ToString)
            Loop

            MyReader.Close()

            Me.Cursor = Cursors.Arrow

        Catch ex As Exception
            ' The cursor is restored on the error path as well as on success.
            Me.Cursor = Cursors.Arrow
            MsgBox("Eroare (PopuleazaComboBoxCuTotiAnii): " & vbCrLf & "Sursă: " & ex.Source & vbCrLf & "Mesaj: " & ex.Message, MsgBoxStyle.Exclamation, "pelvoDor PRO")
        Finally
            ' The Finally block releases the connection and command whether or not the query
            ' succeeded.
            DBcon.Close()
            DBcon.Dispose()
            DBcommand.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' Returns the month's sum of Total*EchivalentaLEI, which the query converts to DECIMAL(10,2);
    ''' for example, invoices of 100 at 4.9 and 50 at 1 give 540.00. On failure it returns 0 after
    ''' showing a message.
    ''' </summary>
    Private Function GetTotalLunar(ByVal sLuna As String, ByVal sAn As String) As Double
        Dim tDouble As Double
        Dim SqlConnString As String = My.Settings.pelvoDorConnectionString
        Dim DBcon As SqlConnection
        Dim DBcommand As New SqlCommand
        Dim oObj As Object
        Dim sqlString As String

        ' The wait cursor is set on frmMain, not on this form.
        frmMain.Cursor = Cursors.WaitCursor
        DBcon = New SqlConnection(SqlConnString)
        Try
            'making a database connection
            DBcon.Open()
            DBcommand = DBcon.CreateCommand
            sqlString = "SELECT CONVERT(DECIMAL(10,2),SUM(Total*EchivalentaLEI)) FROM Facturi WHERE Status<>1 AND YEAR(Data)=@An AND MONTH(Data)=@Luna"

            DBcommand.CommandText = sqlString
            ' Year and month are passed as strings such as "2020" and "01", which SQL Server
            ' compares against the integers returned by YEAR and MONTH.
            DBcommand.Parameters.AddWithValue("@An", sAn)
            DBcommand.Parameters.AddWithValue("@Luna", sLuna)
            oObj = DBcommand.ExecuteScalar()

            'get the result of the query
            If Not oObj Is Nothing Then
                ' SUM over no matching rows yields NULL, which arrives as DBNull and is turned
                ' into 0 here.
                If oObj.GetType IsNot GetType(DBNull) Then
                    tDouble = CDbl(oObj)
                Else
                    tDouble = 0.0
                End If
            Else
                tDouble = 0.0
            End If

            frmMain.Cursor = Cursors.Arrow
        Catch ex As Exception
            ' An error gives a zero bar rather than aborting the chart, so one bad connection can
            ' produce up to twelve message boxes for one chart.
            tDouble = 0.0
            frmMain.Cursor = Cursors.Arrow
            MsgBox("Eroare (GetTotalLunar)" & vbCrLf & "Sursă: " & ex.Source & vbCrLf & "Mesaj: " & ex.Message, MsgBoxStyle.Exclamation, "Eroare")
        Finally
            DBcon.Close()
            DBcon.Dispose()
            DBcommand.Dispose()
        End Try

        'returns total
        Return tDouble
    End Function
End Class
