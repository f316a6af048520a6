' Draws a bar chart of invoice value in LEI for each half of a chosen year, with one bar for
' January–June and one for July–December. On load the year box is filled from the distinct years
' of invoices whose Status is not 1, and index 0 is selected. Selecting an index raises
' SelectedIndexChanged, which calls CreateGraph. CreateGraph builds each bar by adding six
' GetTotalLunar results, and each of those calls opens its own connection and runs one query. The
' toolbar buttons export the chart as an image, show a print preview, open help and close the
' form.
Imports System.Drawing.Drawing2D

Imports ZedGraph
Imports PdfSharp.Pdf
Imports PdfSharp.Drawing

Imports System.IO

Public Class frmGraficValoareFacturiEmiseSemestrial

    Private Sub frmGraficValoareFacturiEmiseSemestrial_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' The form is disposed as it closes, so each opening needs a new instance.
        Me.Dispose()
    End Sub

    Private Sub frmGraficValoareFacturiEmiseSemestrial_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Will disable ALL zooming
        ZedGraphControl1.ZoomButtons = MouseButtons.None
        ZedGraphControl1.ZoomModifierKeys = Keys.None

        PopuleazaComboBoxCuTotiAnii(ToolStripComboBox2)

        ' The box stays empty when there are no matching invoices or the query failed; then no
        ' year is selected and no chart is drawn.
        If ToolStripComboBox2.Items.Count <> 0 Then
            ToolStripComboBox2.SelectedIndex = 0
        End If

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

                Dim imgFormat As Imaging.ImageFormat
                ' The format given to Save comes from General.GetImageFormat, called with the
                ' chosen file name.
                imgFormat = General.GetImageFormat(SaveFileDialog1.FileName)
                ' Using disposes the captured bitmap once it is saved; any exception from the
                ' format lookup or the save ends in the message below.
                Using imgGrafic As Image = ZedGraphControl1.GetImage()
                    imgGrafic.Save(SaveFileDialog1.FileName, imgFormat)
                End Using

            Catch SavePictureException As Exception
                MessageBox.Show("A apărut o eroare în timp ce încercam să export graficul." & vbNewLine & SavePictureException.Message, "Eroare la export", MessageBoxButtons.OK, MessageBoxIcon.Error, _
                MessageBoxDefaultButton.Button1)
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
    ''' Reads the year from the combo box text, so it must run only after a year is selected. Each
    ''' redraw makes twelve GetTotalLunar calls, one per month.
    ''' </summary>
    Private Sub CreateGraph(ByVal z1 As ZedGraphControl)

        Dim myPane As GraphPane = z1.GraphPane

        ' Clear out any old data
        myPane.CurveList.Clear()
        ' CreateBarLabels stores its value labels in GraphObjList, so clearing it stops the
        ' previous year's labels from staying on the new chart.
        myPane.GraphObjList.Clear()
        ' Set the Titles
        myPane.Title.Text = "Grafic valoare facturi emise semestrial (LEI) - " & ToolStripComboBox2.Text
        myPane.XAxis.Title.Text = "Semestrul"
        myPane.YAxis.Title.Text = "Valoare"

        Dim x(1) As String
        x(0) = "Semestrul I"
        x(1) = "Semestrul II"

        ' Worked example: monthly totals of 100, 250, 0, 0, 50 and 0 for January to June give y(0)
        ' = 400. A month whose query fails counts as 0.
        Dim y(1) As Double
        y(0) = ( _
                        GetTotalLunar("01", ToolStripComboBox2.Text) + _
                        GetTotalLunar("02", ToolStripComboBox2.Text) + _
                        GetTotalLunar("03", ToolStripComboBox2.Text) + _
                        GetTotalLunar("04", ToolStripComboBox2.Text) + _
                         GetTotalLunar("05", ToolStripComboBox2.Text) + _
                          GetTotalLunar("06", ToolStripComboBox2.Text)
            )

        y(1) = ( _
                                GetTotalLunar("07", ToolStripComboBox2.Text) + _
                                GetTotalLunar("08", ToolStripComboBox2.Text) + _
                                GetTotalLunar("09", ToolStripComboBox2.Text) + _
                                GetTotalLunar("10", ToolStripComboBox2.Text) + _
                                 GetTotalLunar("11", ToolStripComboBox2.Text) + _
                                 GetTotalLunar("12", ToolStripComboBox2.Text)
                    )


        ' No X values are passed; with a text axis the two bars take ordinal positions 1 and 2,
        ' which line up with the labels in x.
        Dim myBar As BarItem = myPane.AddBar("Valori", Nothing, y, Color.White)
        myBar.Bar.Fill = New Fill(Color.Red, Color.Brown, 45.0F)
        myBar.Bar.Border.IsVisible = True

        myPane.Legend.IsVisible = False

        myPane.XAxis.MajorTic.IsBetweenLabels = True
        myPane.XAxis.Scale.TextLabels = x
        myPane.XAxis.Type = AxisType.Text


        myPane.Fill = New Fill(Color.White, Color.FromArgb(255, 255, 225), 45.0F)
        ' Must run after AddBar, because it labels the bars already in the pane; "f0" shows each
        ' value rounded to a whole number.
        BarItem.CreateBarLabels(myPane, False, "f0")
        ' Tell ZedGraph to recalculate the axis ranges
        z1.AxisChange()
        ' Make sure the Graph gets redrawn
        z1.Refresh()
    End Sub

    Private Sub ToolStripComboBox2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripComboBox2.SelectedIndexChanged

        CreateGraph(ZedGraphControl1)

    End Sub

    Private Sub frmGraficValoareFacturiEmiseSemestrial_Shown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Shown
        ' Selecting the same index that Load already set does not raise SelectedIndexChanged
        ' again, so the chart is not rebuilt here in that case.
        If ToolStripComboBox2.Items.Count <> 0 Then
            ToolStripComboBox2.SelectedIndex = 0
        End If

    End Sub
    ''' <summary>
    ''' The cursor is restored on both the success path and the error path, and the connection is
    ''' closed in Finally. On failure the box keeps whatever items it had before.
    ''' </summary>
    Private Sub PopuleazaComboBoxCuTotiAnii(ByVal cbComboBox As ToolStripComboBox)

        Dim str As String = My.Settings.pelvoDorConnectionString, _
        scn As SqlClient.SqlConnection
        Dim scm As New SqlClient.SqlCommand
        Dim sdr As SqlClient.SqlDataReader

        Me.Cursor = Cursors.WaitCursor

        scn = New SqlClient.SqlConnection(str)

        Try
            scn.Open()
            scm = scn.CreateCommand
            ' ORDER BY lists the years ascending, so index 0 is the earliest year.
            scm.CommandText = "SELECT DISTINCT YEAR(Data) FROM Facturi WHERE Status<>1 ORDER BY YEAR(Data)"
            sdr = scm.ExecuteReader

            cbComboBox.Items.Clear()
            While sdr.Read
                ' Years are stored as text, and CreateGraph later passes that text straight to
                ' GetTotalLunar.
                cbComboBox.Items.Add(sdr(0).ToString)
            End While

            sdr.Close()

            Me.Cursor = Cursors.Arrow

        Catch ex As Exception

            Me.Cursor = Cursors.Arrow
            MsgBox("Eroare (PopuleazaComboBoxCuTotiAnii): " & vbNewLine & "Sursă: " & ex.Source & vbNewLine & "Mesaj: " & ex.Message, MsgBoxStyle.Exclamation, "pelvoDor PRO")

        Finally
            scn.Close()
            scn.Dispose()
            scm.Dispose()
        End Try


    End Sub

    ''' <summary>
    ''' Returns the sum of Total*EchivalentaLEI, rounded to two decimals, for one month of one year,
    ''' skipping invoices whose Status is 1. For example, Total 100 with EchivalentaLEI 4.95 adds
    ''' 495.00.
    ''' </summary>
    Private Function GetTotalLunar(ByVal sLuna As String, ByVal sAn As String) As Double

        Dim str As String = My.Settings.pelvoDorConnectionString, _
        scn As SqlClient.SqlConnection
        Dim scm As New SqlClient.SqlCommand
        Dim val As Object

        frmMain.Cursor = Cursors.WaitCursor

        scn = New SqlClient.SqlConnection(str)

        Try
            scn.Open()
            scm = scn.CreateCommand
            scm.CommandText = "SELECT CONVERT(DECIMAL(10,2),SUM(Total*EchivalentaLEI)) FROM Facturi WHERE Status<>1 AND YEAR(Data)=@An AND MONTH(Data)=@Luna"
            scm.Parameters.AddWithValue("@An", sAn)
            ' Both parameters are sent as strings such as "03", and SQL Server converts them to
            ' compare with the integers from YEAR and MONTH.
            scm.Parameters.AddWithValue("@Luna", sLuna)

            val = scm.ExecuteScalar

            ' SUM over no rows gives NULL, which comes back as DBNull and becomes 0.
            If Not val Is Nothing Then
                If val.GetType IsNot GetType(System.DBNull) Then
                    GetTotalLunar = CDbl(val)
                Else : GetTotalLunar = 0
                End If
            Else : GetTotalLunar = 0
            End If

            frmMain.Cursor = Cursors.Arrow

        Catch ex As Exception
            ' Any error, including a sum too large for DECIMAL(10,2), returns 0. One redraw can
            ' therefore show this message up to twelve times.
            GetTotalLunar = 0
            frmMain.Cursor = Cursors.Arrow
            MsgBox("Eroare (GetTotalLunar)" & vbNewLine & "Sursă: " & ex.Source & vbNewLine & "Mesaj: " & ex.Message, MsgBoxStyle.Exclamation, "Eroare")
        Finally
            scn.Close()
            scn.Dispose()
            scm.Dispose()
        End Try


    End Function
End Class
