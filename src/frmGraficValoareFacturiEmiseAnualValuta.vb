' Draws a bar chart of monthly invoice totals for one year and one currency, read from the Facturi
' table through the connection string in the settings. On load the year combo (ToolStripComboBox2)
' and the currency combo (ToolStripComboBox1) are filled from distinct values of rows whose Status
' is not 1. Changing the selection in either combo calls CreateGraph, which runs twelve monthly
' sum queries and redraws the pane. Because the year is selected before the currency list is
' filled, the first draw runs with an empty currency, and selecting the first currency then
' redraws it. Toolbar buttons export the chart as an image, open print preview, show help and
' close the form.
Imports ZedGraph
Imports System.Drawing.Printing
Imports System.Drawing.Imaging
Imports System.Data.SqlClient

Public Class frmGraficValoareFacturiEmiseAnualValuta

    Private Sub frmGraficValoareFacturiEmiseAnualValuta_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Me.Dispose()
    End Sub

    Private Sub frmGraficValoareFacturiEmiseAnualValuta_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Turning off the zoom button and modifier keys stops mouse drags from rescaling the
        ' chart, so the twelve bars stay on the computed scale.
        ZedGraphControl1.ZoomButtons = MouseButtons.None
        ZedGraphControl1.ZoomModifierKeys = Keys.None
        ' populam toolstripcombobox2 cu toti anii
        PopuleazaComboBoxCuTotiAnii(Me.ToolStripComboBox2)
        ' The guard is needed because setting SelectedIndex on an empty list throws. Setting it
        ' also raises SelectedIndexChanged, which draws the chart at once.
        If ToolStripComboBox2.Items.Count <> 0 Then
            ToolStripComboBox2.SelectedIndex = 0
        End If
        PopuleazaComboBoxCuToateMonezile(Me.ToolStripComboBox1)
        If ToolStripComboBox1.Items.Count <> 0 Then
            ToolStripComboBox1.SelectedIndex = 0
        End If

    End Sub

    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        Me.SaveFileDialog1.FileName = "grafic"
        Me.SaveFileDialog1.Title = "Exportă grafic"
        Me.SaveFileDialog1.InitialDirectory = Application.StartupPath
        Me.SaveFileDialog1.Filter = "BMP - Windows Bitmap|*.bmp|JPG - JPEG Bitmaps|*.jpg|GIF - CompuServe Bitmap|*.gif|PNG - Portable Network Graphics|*.png|TIF - Tagged Image File Format|*.tif|EMF - Enhanced Metafile Format|*.emf|WMF - Windows Metafile Format|*.wmf"
        Me.SaveFileDialog1.FilterIndex = 1
        Me.SaveFileDialog1.RestoreDirectory = True
        If Me.SaveFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            Try
                ' The image format comes from the chosen file name, not from FilterIndex, so the
                ' extension typed by the user decides the encoding.
                Dim fm As System.Drawing.Imaging.ImageFormat = General.GetImageFormat(SaveFileDialog1.FileName)
                ' Using disposes the rendered bitmap once it is saved, including when Save throws.
                Using imgGrafic As Image = ZedGraphControl1.GetImage()
                    imgGrafic.Save(Me.SaveFileDialog1.FileName, fm)
                End Using
            Catch ex As Exception
                ' Any failure, whether from the format lookup or from writing the file, is
                ' reported here and the form stays open.
                MessageBox.Show("A apărut o eroare în timp ce încercam să export graficul." & vbCrLf & ex.Message, "Eroare la export", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
            End Try
        End If
    End Sub

    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        ZedGraphControl1.DoPrintPreview()
        LeagaTiparireGrafic(ZedGraphControl1)
    End Sub

    Private Sub ToolStripButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton3.Click
        ' Help opens whatever file or URL is set as HelpProvider1's namespace.
        System.Windows.Forms.Help.ShowHelp(Me, Me.HelpProvider1.HelpNamespace)
    End Sub

    Private Sub ToolStripButton4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton4.Click
        Me.Close()
    End Sub

    'Funcţie care generează graficul
    Private Sub CreateGraph(ByVal z1 As ZedGraphControl)
        Dim sLuna() As String
        ' Upper bound 11 gives twelve slots, so index i holds month i+1.
        Dim lBarVals(11) As Double
        Dim myPane As GraphPane

        myPane = z1.GraphPane

        ' Stergem ce avem
        myPane.CurveList.Clear()
        ' CreateBarLabels adds its value labels to GraphObjList, so both lists must be cleared or
        ' each redraw would stack new bars and labels on the old ones.
        myPane.GraphObjList.Clear()

        ' Setam titlul si textele pentru axe
        myPane.Title.Text = "Grafic valoare facturi emise anual" & " (" & ToolStripComboBox1.Text & ") - " & ToolStripComboBox2.Text
        myPane.XAxis.Title.Text = "Lună"
        myPane.YAxis.Title.Text = "Valoare"

        ' Facem lista de luni
        sLuna = New String() {"Ian", "Feb", "Mar", "Apr", "Mai", "Iun", "Iul", "Aug", "Sep", "Oct", "Noi", "Dec"}

        ' Luam valorile din baza de date
        lBarVals(0) = GetTotalLunarValuta("01", Me.ToolStripComboBox2.Text, Me.ToolStripComboBox1.Text)
        lBarVals(1) = GetTotalLunarValuta("02", Me.ToolStripComboBox2.Text, Me.ToolStripComboBox1.Text)
        lBarVals(2) = GetTotalLunarValuta("03", Me.ToolStripComboBox2.Text, Me.ToolStripComboBox1.Text)
        lBarVals(3) = GetTotalLunarValuta("04", Me.ToolStripComboBox2.Text, Me.ToolStripComboBox1.Text)
        lBarVals(4) = GetTotalLunarValuta("05", Me.ToolStripComboBox2.Text, Me.ToolStripComboBox1.Text)
        lBarVals(5) = GetTotalLunarValuta("06", Me.ToolStripComboBox2.Text, Me.ToolStripComboBox1.Text)
        lBarVals(6) = GetTotalLunarValuta("07", Me.ToolStripComboBox2.Text, Me.ToolStripComboBox1.Text)
        lBarVals(7) = GetTotalLunarValuta("08", Me.ToolStripComboBox2.Text, Me.ToolStripComboBox1.Text)
        lBarVals(8) = GetTotalLunarValuta("09", Me.ToolStripComboBox2.Text, Me.ToolStripComboBox1.Text)
        lBarVals(9) = GetTotalLunarValuta("10", Me.ToolStripComboBox2.Text, Me.ToolStripComboBox1.Text)
        lBarVals(10) = GetTotalLunarValuta("11", Me.ToolStripComboBox2.Text, Me.ToolStripComboBox1.Text)
        lBarVals(11) = GetTotalLunarValuta("12", Me.ToolStripComboBox2.Text, Me.ToolStripComboBox1.Text)

        ' Creem graficul
        Dim c1 As BarItem = myPane.AddBar("Valori", Nothing, lBarVals, Color.White)
        c1.Bar.Fill = New Fill(Color.Red, Color.Brown, 45.0F)
        c1.Bar.Border.IsVisible = True
        ' Facem legenda invizibila
        myPane.Legend.IsVisible = False
        ' With a text axis, ticks between labels center each month name under its bar.
        myPane.XAxis.MajorTic.IsBetweenLabels = True
        myPane.XAxis.Scale.TextLabels = sLuna
        myPane.XAxis.Type = AxisType.Text
        myPane.Fill = New Fill(Color.White, Color.FromArgb(255, 255, 225), 45.0F)
        ' Punem valoare cheltuita in numere
        BarItem.CreateBarLabels(myPane, False, "f0")

        ' AxisChange recomputes the axis ranges from the new values before Refresh repaints.
        ' Without it, the scale from the previous year or currency would stay.
        z1.AxisChange()
        z1.Refresh()
    End Sub

    Private Sub ToolStripComboBox2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripComboBox2.SelectedIndexChanged
        CreateGraph(Me.ZedGraphControl1)
    End Sub

    Private Sub frmGraficValoareFacturiEmiseAnualValuta_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        ' This resets the year to the earliest one. If index 0 is already selected, no change
        ' event fires and the chart is not redrawn.
        If ToolStripComboBox2.Items.Count <> 0 Then
            ToolStripComboBox2.SelectedIndex = 0
        End If
    End Sub

    Private Sub PopuleazaComboBoxCuTotiAnii(ByVal cbComboBox As ToolStripComboBox)
        Dim ConStr As String = My.Settings.pelvoDorConnectionString
        Dim con As SqlConnection
        ' This initial command is replaced by CreateCommand. Disposing it in Finally still covers
        ' the case where Open fails first.
        Dim cmd As New SqlCommand
        Dim dr As SqlDataReader

        Me.Cursor = Cursors.WaitCursor

        con = New SqlConnection(ConStr)

        Try
            con.Open()
            cmd = con.CreateCommand
            ' ORDER BY lists the years ascending, so index 0 is the earliest year.
            cmd.CommandText = "SELECT DISTINCT YEAR(Data) FROM Facturi WHERE Status<>1 ORDER BY YEAR(Data)"
            dr = cmd.ExecuteReader
            ' The list is cleared only after the query succeeds, so a failed query leaves the old
            ' items in place.
            cbComboBox.Items.Clear()

            While dr.Read() = True
                cbComboBox.Items.Add(dr(0).ToString)
            End While
            ' The reader is closed only on success. On an exception, closing the connection in
            ' Finally ends it.
            dr.Close()
            Me.Cursor = Cursors.Arrow

        Catch ex As Exception

            Me.Cursor = Cursors.Arrow
            MsgBox("Eroare (PopuleazaComboBoxCuTotiAnii): " & Chr(13) & Chr(10) & "Sursă: " & ex.Source & Chr(13) & Chr(10) & "Mesaj: " & ex.Message, MsgBoxStyle.Exclamation, "pelvoDor PRO")
        Finally
            con.Close()
            con.Dispose()
            cmd.Dispose()
        End Try

    End Sub

    'functie care calculeaza totalul pe luna, anul si valuta
    Private Function GetTotalLunarValuta(ByVal sLuna As String, ByVal sAn As String, ByVal sMoneda As String) As Double
        Dim ConStr As String = My.Settings.pelvoDorConnectionString
        Dim con As SqlConnection
        Dim cmd As New SqlCommand
        Dim oTotal As Object

        ' The wait cursor is set on frmMain rather than on this form.
        frmMain.Cursor = Cursors.WaitCursor
        con = New SqlConnection(ConStr)
        Try
            con.Open()
            cmd = con.CreateCommand

            ' SUM over no matching rows returns NULL, which arrives as DBNull and becomes 0.
            ' CONVERT to DECIMAL(10,2) rounds each total to two decimals and allows at most eight
            ' integer digits; a larger sum raises an error, which is caught below.
            cmd.CommandText = "SELECT CONVERT(DECIMAL(10,2),SUM(Total)) FROM Facturi WHERE Status<>1 AND YEAR(Data)=@An" & _
                " AND MONTH(Data)=@Luna AND Moneda=@Moneda"
            cmd.Parameters.AddWithValue("@An", sAn)
            cmd.Parameters.AddWithValue("@Luna", sLuna)
            cmd.Parameters.AddWithValue("@Moneda", sMoneda)

            oTotal = cmd.ExecuteScalar

            ' ExecuteScalar returns Nothing only when there is no row. An aggregate always yields
            ' one row, so DBNull is the usual empty case.
            If Not (oTotal Is Nothing) Then
                If oTotal.GetType IsNot GetType(System.DBNull) Then
                    GetTotalLunarValuta = CDbl(oTotal)
                Else
                    GetTotalLunarValuta = 0
                End If
            Else
                GetTotalLunarValuta = 0
            End If

            frmMain.Cursor = Cursors.Arrow

        Catch ex As Exception
            ' A failed query yields 0, so that month shows an empty bar. Each failing month shows
            ' its own message, which can mean up to twelve messages per redraw.
            GetTotalLunarValuta = 0
            frmMain.Cursor = Cursors.Arrow
            MsgBox("Eroare (GetTotalLunar)" & Chr(13) & Chr(10) & "Sursă: " & ex.Source & Chr(13) & Chr(10) & "Mesaj: " & ex.Message, MsgBoxStyle.Exclamation, "Eroare")
        Finally
            con.Close()
            con.Dispose()
            cmd.Dispose()
        End Try
    End Function

    Private Sub PopuleazaComboBoxCuToateMonezile(ByVal cbComboBox As ToolStripComboBox)
        Dim ConStr As String = My.Settings.pelvoDorConnectionString
        Dim con As SqlConnection
        Dim cmd As New SqlCommand
        Dim dr As SqlDataReader

        Me.Cursor = Cursors.WaitCursor

        con = New SqlConnection(ConStr)

        Try
            con.Open()
            cmd = con.CreateCommand
            ' Without ORDER BY, the order of the currencies is whatever the server returns, so
            ' index 0 is not a fixed currency.
            cmd.CommandText = "SELECT DISTINCT Moneda FROM Facturi WHERE Status<>1"
            dr = cmd.ExecuteReader
            cbComboBox.Items.Clear()

            While dr.Read() = True
                cbComboBox.Items.Add(dr(0).ToString)
            End While
            dr.Close()
            Me.Cursor = Cursors.Arrow

        Catch ex As Exception

            Me.Cursor = Cursors.Arrow
            MsgBox("Eroare (PopuleazaComboBoxCuToateMonezile): " & Chr(13) & Chr(10) & "Sursă: " & ex.Source & Chr(13) & Chr(10) & "Mesaj: " & ex.Message, MsgBoxStyle.Exclamation, "pelvoDor PRO")
        Finally
            con.Close()
            con.Dispose()
            cmd.Dispose()
        End Try

    End Sub

    ''' <summary>
    ''' A currency change redraws with the currently selected year; during Load this is what
    ''' replaces the first draw made with an empty currency.
    ''' </summary>
    Private Sub ToolStripComboBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripComboBox1.SelectedIndexChanged
        CreateGraph(Me.ZedGraphControl1)
    End Sub
End Class
