' Draws a bar chart of the value of issued invoices for each quarter of a chosen year. Load fills
' the year combo box with the distinct invoice years. Selecting a year calls CreateGraph, which
' builds four quarterly bars from twelve monthly totals, each fetched by its own query. The combo
' box's year text is the shared state that feeds both the chart title and every monthly query. The
' toolbar buttons export the chart as an image, show a print preview, open help, or close the
' form.
Imports System.Data.SqlClient
Imports System.Drawing.Imaging
Imports ZedGraph
Imports System.Drawing.Drawing2D

Public Class frmGraficValoareFacturiEmiseTrimestrial

    Private Sub frmGraficValoareFacturiEmiseTrimestrial_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        Me.Dispose()

    End Sub

    Private Sub frmGraficValoareFacturiEmiseTrimestrial_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Clearing the zoom mouse buttons and modifier keys disables mouse zooming, so the chart
        ' keeps the scale that AxisChange computes.
        Me.ZedGraphControl1.ZoomButtons = MouseButtons.None
        Me.ZedGraphControl1.ZoomModifierKeys = Keys.None

        Call PopuleazaComboBoxCuTotiAnii(Me.ToolStripComboBox2)
        If Me.ToolStripComboBox2.Items.Count <> 0 Then
            ' With no years, the index stays -1, SelectedIndexChanged never fires and no chart is
            ' drawn. The query orders the years ascending, so index 0 is the earliest year.
            Me.ToolStripComboBox2.SelectedIndex = 0
        End If

    End Sub

    Private Sub ToolStripButton1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click

        Me.SaveFileDialog1.FileName = "grafic"
        Me.SaveFileDialog1.Title = "Exportă grafic"
        Me.SaveFileDialog1.InitialDirectory = Application.StartupPath
        Me.SaveFileDialog1.Filter = "BMP - Windows Bitmap|*.bmp|JPG - JPEG Bitmaps|*.jpg|GIF - CompuServe Bitmap|*.gif|PNG - Portable Network Graphics|*.png|TIF - Tagged Image File Format|*.tif|EMF - Enhanced Metafile Format|*.emf|WMF - Windows Metafile Format|*.wmf"
        Me.SaveFileDialog1.FilterIndex = 1
        Me.SaveFileDialog1.RestoreDirectory = True

        ' show the dialog
        If (Me.SaveFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK) Then
            Dim imgformat As ImageFormat
            ' Any failure while getting the format, capturing the image or writing the file is
            ' caught here and reported, and the form stays open.
            Try
                imgformat = GetImageFormat(Me.SaveFileDialog1.FileName)       ' get proper image format from the file name
                ' The Using block disposes the captured image once it has been saved.
                Using imgGrafic As Image = Me.ZedGraphControl1.GetImage() 'grab a Bitmap and save it to the file
                    imgGrafic.Save(Me.SaveFileDialog1.FileName, imgformat)
                End Using
            Catch ex As Exception
                MessageBox.Show("A apărut o eroare în timp ce încercam să export graficul." & Chr(13) & Chr(10) & ex.Message, "Eroare la export", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
            End Try
        End If

    End Sub

    Private Sub ToolStripButton2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click

        ZedGraphControl1.DoPrintPreview()
        LeagaTiparireGrafic(ZedGraphControl1)

    End Sub

    Private Sub ToolStripButton3_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButton3.Click

        ' Opens whatever help file HelpProvider1.HelpNamespace points to.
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
        ' Both lists are cleared so that redrawing for another year replaces the old bars and the
        ' old value labels, which CreateBarLabels adds as graph objects.
        myPane.GraphObjList.Clear()
        ' The year comes straight from the combo box text, for example "... - 2015".
        myPane.Title.Text = "Grafic valoare facturi emise trimestrial (LEI) - " & Me.ToolStripComboBox2.Text
        myPane.XAxis.Title.Text = "Trimestrul"
        myPane.YAxis.Title.Text = "Valoare"

        Dim x() As String = New String() {"T I", "T II", "T III", "T IV"}
        '1st quarter = Jan - Mar ;  2nd quarter = Apr - Jun ; 3rd quarter = Jul - Sep ; 4th quarter = Oct - Dec
        Dim totalLei1() As Double = New Double(3) {}

        ' Each quarter adds three monthly totals, and each total opens its own connection.
        ' Example: January 1000.40, February with no invoices (0) and March 250 give T I =
        ' 1250.40.
        totalLei1(0) = GetTotalLunar("01", Me.ToolStripComboBox2.Text) + GetTotalLunar("02", Me.ToolStripComboBox2.Text) + GetTotalLunar("03", Me.ToolStripComboBox2.Text)
        totalLei1(1) = GetTotalLunar("04", Me.ToolStripComboBox2.Text) + GetTotalLunar("05", Me.ToolStripComboBox2.Text) + GetTotalLunar("06", Me.ToolStripComboBox2.Text)
        totalLei1(2) = GetTotalLunar("07", Me.ToolStripComboBox2.Text) + GetTotalLunar("08", Me.ToolStripComboBox2.Text) + GetTotalLunar("09", Me.ToolStripComboBox2.Text)
        totalLei1(3) = GetTotalLunar("10", Me.ToolStripComboBox2.Text) + GetTotalLunar("11", Me.ToolStripComboBox2.Text) + GetTotalLunar("12", Me.ToolStripComboBox2.Text)

        'Create the bar chart
        Dim b1 As BarItem = myPane.AddBar("Valori", Nothing, totalLei1, Color.White)

        ' Fill the bars with a red color gradient
        b1.Bar.Fill = New Fill(Color.Red, Color.Brown, 45.0F)

        b1.Bar.Border.IsVisible = True
        myPane.Legend.IsVisible = False

        ' Draw the X tics between the labels instead of 
        ' at the labels
        myPane.XAxis.MajorTic.IsBetweenLabels = True

        ' Set the X scale labels
        myPane.XAxis.Scale.TextLabels = x
        ' With a text axis, each bar is shown under the label at the same index, so totalLei1(i)
        ' appears under x(i).
        myPane.XAxis.Type = AxisType.Text

        ' Fill the pane 
        myPane.Fill = New Fill(Color.White, Color.FromArgb(255, 255, 225), 45.0F)

        ' Writes each bar's value above it with the "f0" format, so 1250.40 shows as "1250".
        BarItem.CreateBarLabels(myPane, False, "f0")
        ' Recomputes the axis ranges for the new values; without it the bars could fall outside
        ' the previous scale before Refresh redraws.
        z1.AxisChange()
        z1.Refresh()

    End Sub


    Private Sub ToolStripComboBox2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripComboBox2.SelectedIndexChanged
        CreateGraph(ZedGraphControl1)
    End Sub

    Private Sub frmGraficValoareFacturiEmiseTrimestrial_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Shown

        ' Runs after Load and selects the earliest year again, with the same guard against an
        ' empty list.
        If Me.ToolStripComboBox2.Items.Count <> 0 Then Me.ToolStripComboBox2.SelectedIndex = 0

    End Sub
    ''' <summary>
    ''' Incarca un ToolStripComboBox cu toti anii in care au fost emise facturi
    ''' </summary>
    ''' <param name="cbComboBox"></param>
    ''' <remarks></remarks>
    Private Sub PopuleazaComboBoxCuTotiAnii(ByVal cbComboBox As ToolStripComboBox)

        Dim strConn As String = My.Settings.pelvoDorConnectionString
        Dim sqlCMD As New SqlCommand

        Me.Cursor = Cursors.WaitCursor
        Dim myConnection As New SqlConnection(strConn)
        Try
            myConnection.Open()
            sqlCMD = myConnection.CreateCommand
            ' Excludes invoices with Status 1, which is the same filter GetTotalLunar uses. Each
            ' year is stored as a string and is later passed back as @An.
            sqlCMD.CommandText = "SELECT DISTINCT YEAR(Data) FROM Facturi WHERE Status<>1 ORDER BY YEAR(Data)"
            Dim myReader As SqlDataReader = sqlCMD.ExecuteReader
                ' Clearing first keeps repeated calls from adding the same years twice.
                cbComboBox.Items.Clear()
                While myReader.Read
                cbComboBox.Items.Add(myReader(0).ToString)
            End While
            myReader.Close()
            Me.Cursor = Cursors.Arrow
        Catch objException As Exception
            Me.Cursor = Cursors.Arrow
            MsgBox("Eroare (PopuleazaComboBoxCuTotiAnii): " & Chr(13) & Chr(10) & "Sursă: " & objException.Source & Chr(13) & Chr(10) & "Mesaj: " & objException.Message, MsgBoxStyle.Exclamation, "pelvoDor PRO")
        Finally
            ' Runs on both the success and error paths, so the connection and command are always
            ' released.
            myConnection.Close()
            myConnection.Dispose()
            sqlCMD.Dispose()
        End Try

    End Sub

    ''' <summary>
    ''' Returneaza totalul pentru luna sLuna, anul sAn - fara TVA
    ''' </summary>
    ''' <param name="sLuna"></param>
    ''' <param name="sAn"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function GetTotalLunar(ByVal sLuna As String, ByVal sAn As String) As Double

        Dim strConn As String = My.Settings.pelvoDorConnectionString
        Dim sqlCMD As New SqlCommand

        ' Sets the wait cursor on frmMain rather than on this form.
        frmMain.Cursor = Cursors.WaitCursor
        Dim myConnection As New SqlConnection(strConn)
        Try
            myConnection.Open()
            sqlCMD = myConnection.CreateCommand
            ' Converts each invoice total with EchivalentaLEI and sums the month. The year and
            ' month arrive as strings and are compared with the integer results of YEAR and MONTH.
            ' A month with no matching rows makes SUM return NULL.
            sqlCMD.CommandText = "SELECT CONVERT(DECIMAL(10,2),SUM(Total*EchivalentaLEI)) FROM Facturi WHERE Status<>1 AND YEAR(Data)=@An AND MONTH(Data)=@Luna"
            ' If(..., String.Empty) ensures AddWithValue never receives Nothing.
            sqlCMD.Parameters.AddWithValue("@An", If(sAn, String.Empty))
            sqlCMD.Parameters.AddWithValue("@Luna", If(sLuna, String.Empty))
            Dim rezultat As Object = sqlCMD.ExecuteScalar

            ' Both a missing result and DBNull produce Nothing, which as a Double is 0, so empty
            ' months add nothing to their quarter.
            If Not rezultat Is Nothing Then
                If Not rezultat.GetType Is GetType(System.DBNull) Then

                    ' The DECIMAL(10,2) value is converted to Double for the chart.
                    GetTotalLunar = CType(rezultat, Double)

                Else

                    GetTotalLunar = Nothing

                End If
            Else
                GetTotalLunar = Nothing
            End If
            frmMain.Cursor = Cursors.Arrow
        Catch objException As Exception
            ' On any error the month counts as 0. Because CreateGraph makes twelve calls, a
            ' database that cannot be reached can show up to twelve messages for a single chart.
            GetTotalLunar = 0
            frmMain.Cursor = Cursors.Arrow
            MsgBox("Eroare (GetTotalLunar)" & Chr(13) & Chr(10) & "Sursă: " & objException.Source & Chr(13) & Chr(10) & "Mesaj: " & objException.Message, MsgBoxStyle.Exclamation, "Eroare")
        Finally
            myConnection.Close()
            myConnection.Dispose()
            sqlCMD.Dispose()
        End Try

    End Function

End Class
