' Draws a bar chart of the invoice value for one chosen year, month by month, converted to LEI,
' and lets the user export it to an image file or print it. On load, a combo box is filled with
' the years found in the Facturi table. Selecting a year triggers CreateGraph. CreateGraph runs
' one GetTotalLunar query per month, and each query opens and closes its own SQL connection. It
' then rebuilds the ZedGraph pane from scratch.
Imports ZedGraph
Imports System.Drawing.Imaging
Imports System.Data.SqlClient

Public Class frmGraficValoareFacturiEmiseAnual

    ''' <summary>
    ''' Disposes the form as soon as it starts closing, so this instance cannot be shown again after
    ''' it closes.
    ''' </summary>
    Private Sub frmGraficValoareFacturiEmiseAnual_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        MyBase.Dispose()
    End Sub

    ''' <summary>
    ''' Selecting index 0 raises SelectedIndexChanged, which draws the chart for the first year. If
    ''' the table has no qualifying invoices, the combo stays empty and no chart is drawn.
    ''' </summary>
    Private Sub frmGraficValoareFacturiEmiseAnual_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' No zooming with the mouse
        ZedGraphControl1.ZoomButtons = MouseButtons.None
        ZedGraphControl1.ZoomModifierKeys = Keys.None

        PopuleazaComboBoxCuTotiAnii(ToolStripComboBox2)
        If ToolStripComboBox2.Items.Count <> 0 Then
            ToolStripComboBox2.SelectedIndex = 0
        End If

    End Sub

    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        ' Exporta grafic
        SaveFileDialog1.FileName = "grafic"
        SaveFileDialog1.Title = "Exportă grafic"
        SaveFileDialog1.InitialDirectory = Application.StartupPath
        SaveFileDialog1.Filter = "BMP - Windows Bitmap|*.bmp|JPG - JPEG Bitmaps|*.jpg|GIF - CompuServe Bitmap|*.gif|PNG - Portable Network Graphics|*.png|TIF - Tagged Image File Format|*.tif|EMF - Enhanced Metafile Format|*.emf|WMF - Windows Metafile Format|*.wmf"
        SaveFileDialog1.FilterIndex = 1
        SaveFileDialog1.RestoreDirectory = True
        If SaveFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            Try
                ' The image format comes from the chosen file name. Any failure to resolve the
                ' format or save the file is reported in a message box and does not propagate.
                Dim format As System.Drawing.Imaging.ImageFormat = General.GetImageFormat(SaveFileDialog1.FileName)
                Using imgGrafic As Image = ZedGraphControl1.GetImage()
                    imgGrafic.Save(SaveFileDialog1.FileName, format)
                End Using
            Catch ex As System.Exception
                MessageBox.Show("A apărut o eroare în timp ce încercam să export graficul." & vbNewLine & ex.Message, "Eroare la export", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
            End Try
        End If
    End Sub

    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        ' Tipăreşte grafic
        ZedGraphControl1.DoPrintPreview()
        ' Opens ZedGraph's print preview of the current chart, then hands the same control to
        ' LeagaTiparireGrafic.
        LeagaTiparireGrafic(ZedGraphControl1)
    End Sub

    Private Sub ToolStripButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton3.Click
        ' Ajutor
        Help.ShowHelp(Me, HelpProvider1.HelpNamespace)
    End Sub

    Private Sub ToolStripButton4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton4.Click
        ' Închide
        Me.Close()
    End Sub

    ''' <summary>
    ''' Clearing the curve and object lists first makes a redraw for another year replace the old
    ''' bars instead of adding to them. For example, choosing "2020" runs twelve queries with months
    ''' "01" to "12" and year "2020". A month with no invoices comes back as 0 and shows as an empty
    ''' bar.
    ''' </summary>
    Private Sub CreateGraph(ByVal z1 As ZedGraphControl)
        Dim myPane As GraphPane = z1.GraphPane

        ' Clear the pane, then set the titles and axis labels
        myPane.CurveList.Clear()
        myPane.GraphObjList.Clear()

        myPane.Title.Text = "Grafic valoare facturi emise anual (LEI) - " + ToolStripComboBox2.Text
        myPane.XAxis.Title.Text = "Lună"
        myPane.YAxis.Title.Text = "Valoare"

        ' Monthly totals for the selected year
        Dim list2 As String() = New String() {"Ian", "Feb", "Mar", "Apr", "Mai", "Iun", "Iul", "Aug", "Sep", "Oct", "Noi", "Dec"}
        ' New Double(11) allocates indices 0 to 11, which gives twelve slots aligned one to one
        ' with the month labels in list2.
        Dim list As Double() = New Double(11) {}

        list(0) = GetTotalLunar("01", ToolStripComboBox2.Text)
        list(1) = GetTotalLunar("02", ToolStripComboBox2.Text)
        list(2) = GetTotalLunar("03", ToolStripComboBox2.Text)
        list(3) = GetTotalLunar("04", ToolStripComboBox2.Text)
        list(4) = GetTotalLunar("05", ToolStripComboBox2.Text)
        list(5) = GetTotalLunar("06", ToolStripComboBox2.Text)
        list(6) = GetTotalLunar("07", ToolStripComboBox2.Text)
        list(7) = GetTotalLunar("08", ToolStripComboBox2.Text)
        list(8) = GetTotalLunar("09", ToolStripComboBox2.Text)
        list(9) = GetTotalLunar("10", ToolStripComboBox2.Text)
        list(10) = GetTotalLunar("11", ToolStripComboBox2.Text)
        list(11) = GetTotalLunar("12", ToolStripComboBox2.Text)

        ' No X values are passed. On the Text axis set below, the bars take ordinal positions that
        ' line up with the twelve labels.
        Dim myCurve As BarItem = myPane.AddBar("Valori", Nothing, list, Color.White)
        myCurve.Bar.Fill = New Fill(Color.Red, Color.Brown, 45.0F)
        myCurve.Bar.Border.IsVisible = True

        ' Hide the legend and put the x axis tics between the labels
        myPane.Legend.IsVisible = False
        myPane.XAxis.MajorTic.IsBetweenLabels = True

        ' Load the x axis labels
        myPane.XAxis.Scale.TextLabels = list2

        ' Explicitly set the Text type
        myPane.XAxis.Type = AxisType.Text

        ' Fill the pane background with a gradient
        myPane.Fill = New Fill(Color.White, Color.FromArgb(255, 255, 225), 45.0F)

        ' Create value labels on the bars
        BarItem.CreateBarLabels(myPane, False, "f0")

        ' Make sure the AxisChange() is called before calling ZedGraphControl.Refresh()
        z1.AxisChange()
        ' AxisChange recomputes the scale ranges from the new totals, so the Y axis fits the
        ' largest monthly value before the repaint.
        z1.Refresh()
    End Sub

    Private Sub ToolStripComboBox2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripComboBox2.SelectedIndexChanged
        ' Every change of year rebuilds the whole chart, which means twelve database round trips.
        CreateGraph(ZedGraphControl1)
    End Sub

    ''' <summary>
    ''' Selects the first year again once the form is visible.
    ''' </summary>
    Private Sub frmGraficValoareFacturiEmiseAnual_Shown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Shown
        If ToolStripComboBox2.Items.Count <> 0 Then
            ToolStripComboBox2.SelectedIndex = 0
        End If
    End Sub

    ''' <summary>
    ''' Fills the combo with year strings. ToolStripComboBox2.Text later passes the selected string
    ''' to GetTotalLunar as the year. If the query fails, the error is shown and the list may be
    ''' empty or partial. The Finally block closes the connection in every case.
    ''' </summary>
    Private Sub PopuleazaComboBoxCuTotiAnii(ByVal cbComboBox As ToolStripComboBox)
        Dim myConnStr As String = My.Settings.pelvoDorConnectionString
        Dim myConnection As SqlConnection
        Dim myCommand As New SqlCommand

        Me.Cursor = Cursors.WaitCursor
        myConnection = New SqlConnection(myConnStr)
        Try
            myConnection.Open()

            myCommand = myConnection.CreateCommand
            ' Uses the same Status<>1 filter as GetTotalLunar, so every listed year has rows
            ' behind its totals. ORDER BY lists the years ascending, so index 0 selects the
            ' earliest year.
            myCommand.CommandText = "SELECT DISTINCT YEAR(Data) FROM Facturi WHERE Status<>1 ORDER BY YEAR(Data)"

            Dim dr As SqlDataReader

            dr = myCommand.ExecuteReader()
            cbComboBox.Items.Clear()

            Do While dr.Read
                ' The value read is the integer year, stored as its string form.
                cbComboBox.Items.Add(dr(0).ToString)

            Loop
            dr.Close()
            Me.Cursor = Cursors.Arrow
        Catch ex As Exception
            Me.Cursor = Cursors.Arrow
            MsgBox("Eroare (PopuleazaComboBoxCuTotiAnii): " + vbNewLine + "Sursă: " + ex.Source + vbNewLine + "Mesaj: " + ex.Message, MsgBoxStyle.Exclamation, "pelvoDor PRO")
        Finally
            myConnection.Close()
            myConnection.Dispose()
            myCommand.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' Returns the sum of Total times EchivalentaLEI for one month and year, excluding invoices
    ''' with Status 1, rounded to two decimals. For example, invoices of 100 at factor 4.9 and 50 at
    ''' factor 1 give 540.00. SUM over no rows yields NULL, so an empty month returns 0. Any error
    ''' also returns 0 after a message box, so the chart can still be drawn.
    ''' </summary>
    Private Function GetTotalLunar(ByVal sLuna As String, ByVal sAn As String) As Double
        Dim myConnStr As String = My.Settings.pelvoDorConnectionString
        Dim myConnection As SqlConnection
        Dim myCommand As New SqlCommand

        frmMain.Cursor = Cursors.WaitCursor
        myConnection = New SqlConnection(myConnStr)
        Try
            myConnection.Open()

            myCommand = myConnection.CreateCommand
            myCommand.CommandText = "SELECT CONVERT(DECIMAL(10,2),SUM(Total*EchivalentaLEI)) FROM Facturi " + _
                                    "WHERE Status<>1 AND YEAR(Data)=@An AND MONTH(Data)=@Luna"
            ' Both values are passed as strings. SQL Server converts them to integers when
            ' comparing them with YEAR() and MONTH(), so "01" matches month 1.
            myCommand.Parameters.AddWithValue("@An", sAn)
            myCommand.Parameters.AddWithValue("@Luna", sLuna)

            Dim vRetVal As Object
            vRetVal = myCommand.ExecuteScalar
            ' Nothing and DBNull are both mapped to 0, so the caller always receives a number it
            ' can plot.
            If vRetVal IsNot Nothing Then
                If vRetVal.GetType IsNot GetType(System.DBNull) Then
                    GetTotalLunar = CDbl(vRetVal)
                Else
                    GetTotalLunar = 0
                End If
            Else
                GetTotalLunar = 0
            End If

            frmMain.Cursor = Cursors.Arrow
        Catch ex As Exception
            GetTotalLunar = 0
            frmMain.Cursor = Cursors.Arrow
            MsgBox("Eroare (GetTotalLunar)" + vbNewLine + "Sursă: " & ex.Source & vbNewLine + "Mesaj: " & ex.Message, MsgBoxStyle.Exclamation, "Eroare")
        Finally
            myConnection.Close()
            myConnection.Dispose()
            myCommand.Dispose()
        End Try
    End Function
End Class
