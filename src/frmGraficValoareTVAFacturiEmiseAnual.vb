' Draws a bar chart of the monthly VAT totals, in lei, of issued invoices for one year picked on
' the tool strip, and offers export, print preview, help and close. On load the year combo is
' filled from the distinct invoice years, and selecting an entry raises SelectedIndexChanged,
' which calls CreateGraph. CreateGraph calls GetTotalLunar once per month, and each call opens its
' own connection and runs one query. Both queries skip invoices with Status 1, so every listed
' year is one that has counted invoices.
Imports System.Data.SqlClient
Imports ZedGraph

Public Class frmGraficValoareTVAFacturiEmiseAnual

    Private Sub frmGraficValoareTVAFacturiEmiseAnual_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        MyBase.Dispose()
    End Sub

    Private Sub frmGraficValoareTVAFacturiEmiseAnual_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Turning off the zoom button and modifier key stops mouse-drag zooming, so the twelve
        ' bars stay in a fixed view.
        ZedGraphControl1.ZoomButtons = MouseButtons.None
        ZedGraphControl1.ZoomModifierKeys = Keys.None
        PopuleazaComboBoxCuTotiAnii(ToolStripComboBox2)
        ' A non-zero Count counts as True. Selecting index 0, the earliest year, raises
        ' SelectedIndexChanged, which draws the graph; with no years nothing is drawn.
        If ToolStripComboBox2.Items.Count Then
            ToolStripComboBox2.SelectedIndex = 0
        End If
    End Sub

    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        'Export grafic
        SaveFileDialog1.FileName = "grafic"
        SaveFileDialog1.Title = "Exportă grafic"
        SaveFileDialog1.InitialDirectory = Application.StartupPath
        SaveFileDialog1.Filter = "BMP - Windows Bitmap|*.bmp|JPG - JPEG Bitmaps|*.jpg|GIF - CompuServe Bitmap|*.gif|PNG - Portable Network Graphics|*.png|TIF - Tagged Image File Format|*.tif|EMF - Enhanced Metafile Format|*.emf|WMF - Windows Metafile Format|*.wmf"
        SaveFileDialog1.FilterIndex = 1
        SaveFileDialog1.RestoreDirectory = True
        If SaveFileDialog1.ShowDialog <> DialogResult.OK Then
            Exit Sub
        End If
        Try
            ' Any failure from the format lookup or from Save lands in the Catch and is reported
            ' without closing the form; the Using block disposes the bitmap once it has been
            ' saved.
            Dim image_format As Imaging.ImageFormat = GetImageFormat(SaveFileDialog1.FileName)
            Using imgGrafic As Image = ZedGraphControl1.GetImage()
                imgGrafic.Save(SaveFileDialog1.FileName, image_format)
            End Using
        Catch ex As Exception
            MessageBox.Show("A apărut o eroare în timp ce încercam să export graficul." & vbCrLf & ex.Message, "Eroare la export", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        End Try
    End Sub

    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        'Print preview
        ZedGraphControl1.DoPrintPreview()
        LeagaTiparireGrafic(ZedGraphControl1)
    End Sub

    Private Sub ToolStripButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton3.Click
        'Ajutor
        Help.ShowHelp(Me, HelpProvider1.HelpNamespace)
    End Sub

    Private Sub ToolStripButton4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton4.Click
        'Inchide
        Me.Close()
    End Sub

    Private Sub CreateGraph(ByVal z1 As ZedGraphControl)
        ' CreateGraph runs again each time the year changes, so whatever the previous year left on
        ' the pane has to be cleared first.
        Dim myPane As GraphPane = z1.GraphPane

        'sterge eventualele grafice anterioare
        myPane.CurveList.Clear()
        ' GraphObjList holds the value labels that CreateBarLabels adds; without clearing it, the
        ' old year's numbers would stay on top of the new bars.
        myPane.GraphObjList.Clear()

        'seteaza titlu
        myPane.Title.Text = "Grafic valoare TVA facturi emise anual (LEI) - " & ToolStripComboBox2.Text

        'seteaza titlu pentru axa X
        myPane.XAxis.Title.Text = "Lună"

        'seteaza titlu pentru axa Y
        myPane.YAxis.Title.Text = "Valoare"

        'creaza etichetele pentru axa X
        Dim labels As String() = {"Ian", "Feb", "Mar", "Apr", "Mai", "Iun", "Iul", "Aug", "Sep", "Oct", "Noi", "Dec"}

        'calculeaza valorile pentru fiecare luna
        Dim y(11) As Double
        ' Month numbers are passed as strings "01" to "12" and compared with MONTH(Data) in SQL.
        ' Index 0 is January, matching the order of labels.
        y(0) = GetTotalLunar("01", ToolStripComboBox2.Text) 'Ianuarie
        y(1) = GetTotalLunar("02", ToolStripComboBox2.Text) 'Februarie
        y(2) = GetTotalLunar("03", ToolStripComboBox2.Text) 'Martie
        y(3) = GetTotalLunar("04", ToolStripComboBox2.Text) 'Aprilie
        y(4) = GetTotalLunar("05", ToolStripComboBox2.Text) 'Mai
        y(5) = GetTotalLunar("06", ToolStripComboBox2.Text) 'Iunie
        y(6) = GetTotalLunar("07", ToolStripComboBox2.Text) 'Iulie
        y(7) = GetTotalLunar("08", ToolStripComboBox2.Text) 'August
        y(8) = GetTotalLunar("09", ToolStripComboBox2.Text) 'Septembrie
        y(9) = GetTotalLunar("10", ToolStripComboBox2.Text) 'Octombrie
        y(10) = GetTotalLunar("11", ToolStripComboBox2.Text) 'Noiembrie
        y(11) = GetTotalLunar("12", ToolStripComboBox2.Text) 'Decembrie

        'adauga o curba bar pentru valori
        Dim myCurve As BarItem = myPane.AddBar("Valori", Nothing, y, Color.White)
        ' The red-to-brown gradient runs at 45 degrees across each bar.
        myCurve.Bar.Fill = New Fill(Color.Red, Color.Brown, 45.0F)
        myCurve.Bar.Border.IsVisible = True

        'ascunde legenda
        myPane.Legend.IsVisible = False

        ' Draw the X tics between the labels instead of at the labels
        myPane.XAxis.MajorTic.IsBetweenLabels = True

        ' Set the XAxis labels
        myPane.XAxis.Scale.TextLabels = labels

        ' Set the XAxis to Text type
        myPane.XAxis.Type = AxisType.Text

        ' Fill the chart background with a color gradient
        myPane.Fill = New Fill(Color.White, Color.FromArgb(255, 255, 225), 45.0F)

        ' Calculate the Axis Scale Ranges
        BarItem.CreateBarLabels(myPane, False, "f0")
        ' AxisChange recalculates the axis ranges from the new bar values and must follow the data
        ' and labels; Refresh then repaints the control.
        z1.AxisChange()
        z1.Refresh()
    End Sub

    Private Sub ToolStripComboBox2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripComboBox2.SelectedIndexChanged
        ' Each change of year triggers twelve database round trips through GetTotalLunar.
        CreateGraph(ZedGraphControl1)
    End Sub

    Private Sub frmGraficValoareTVAFacturiEmiseAnual_Shown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Shown
        ' Load already made this selection; here it is made again once the form is on screen.
        If ToolStripComboBox2.Items.Count Then
            ToolStripComboBox2.SelectedIndex = 0
        End If
    End Sub

    Private Sub PopuleazaComboBoxCuTotiAnii(ByVal cbComboBox As ToolStripComboBox)
        'Populeaza combobox-ul de pe tool strip cu toti anii pentru care exista facturi
        Dim sConnectionString As String = My.Settings.pelvoDorConnectionString
        Dim cnMyConnection As SqlConnection
        Dim cmdMyCommand As New SqlCommand
        ' The wait cursor is set before connecting and restored on both the success path and the
        ' error path.
        Me.Cursor = Cursors.WaitCursor
        cnMyConnection = New SqlConnection(sConnectionString)
        Try
            cnMyConnection.Open()
            cmdMyCommand = cnMyConnection.CreateCommand
            ' Invoices with Status 1 are left out here and in GetTotalLunar, so the year list and
            ' the totals agree. ORDER BY lists the years ascending, so the first is the earliest.
            cmdMyCommand.CommandText = "SELECT DISTINCT YEAR(Data) FROM Facturi WHERE Status<>1 ORDER BY YEAR(Data)"
            Dim precRd As SqlDataReader = cmdMyCommand.ExecuteReader()
            cbComboBox.Items.Clear()
            While precRd.Read()
                ' Years are stored as text; the selected text later becomes the @An parameter in
                ' GetTotalLunar and part of the chart title.
                cbComboBox.Items.Add(precRd(0).ToString)
            End While
            precRd.Close()
            Me.Cursor = Cursors.Arrow
        Catch ex As Exception
            Me.Cursor = Cursors.Arrow
            MsgBox("Eroare (PopuleazaComboBoxCuTotiAnii): " & vbCrLf & "Sursă: " & ex.Source & vbCrLf & "Mesaj: " & ex.Message, MsgBoxStyle.Exclamation, "pelvoDor PRO")
        Finally
            ' Finally closes the connection and disposes the command whether or not the query
            ' succeeded.
            cnMyConnection.Close()
            cnMyConnection.Dispose()
            cmdMyCommand.Dispose()
        End Try
    End Sub

    Private Function GetTotalLunar(ByVal sLuna As String, ByVal sAn As String) As Double
        'Scopul acestei functii este sa intoarca totalul lunar pentru anul curent pentru ValoareTVA
        Dim totalLunar As Double

        Dim sConnectionString As String = My.Settings.pelvoDorConnectionString
        Dim cnMyConnection As SqlConnection
        Dim cmdMyCommand As New SqlCommand
        ' The wait cursor is set on frmMain here, not on this form.
        frmMain.Cursor = Cursors.WaitCursor
        cnMyConnection = New SqlConnection(sConnectionString)

        Try
            cnMyConnection.Open()
            cmdMyCommand = cnMyConnection.CreateCommand()
            ' Multiplying by EchivalentaLEI converts each invoice's VAT to lei before summing; for
            ' example, VAT 100 with EchivalentaLEI 4.5 adds 450.00. A total that does not fit
            ' DECIMAL(10,2), above 99999999.99, raises an error that the Catch turns into 0.
            cmdMyCommand.CommandText = "SELECT CONVERT(DECIMAL(10,2),SUM(ValoareTVA*EchivalentaLEI)) FROM Facturi WHERE Status<>1 AND YEAR(Data)=@An AND MONTH(Data)=@Luna"
            cmdMyCommand.Parameters.AddWithValue("@An", sAn)
            cmdMyCommand.Parameters.AddWithValue("@Luna", sLuna)
            Dim res As Object
            res = cmdMyCommand.ExecuteScalar()
            ' SUM over no matching rows returns DBNull, so a month without invoices is plotted as
            ' a zero bar rather than failing in CDbl.
            If Not res Is Nothing Then
                If Not res.GetType Is GetType(DBNull) Then
                    totalLunar = CDbl(res)
                Else
                    totalLunar = 0
                End If
            Else
                totalLunar = 0
            End If
            frmMain.Cursor = Cursors.Arrow
        Catch ex As Exception
            ' A failing month is plotted as 0 and reports its own message, so one redraw can show
            ' up to twelve message boxes.
            totalLunar = 0
            frmMain.Cursor = Cursors.Arrow
            MsgBox("Eroare (GetTotalLunar)" & vbCrLf & "Sursă: " & ex.Source & vbCrLf & "Mesaj: " & ex.Message, MsgBoxStyle.Exclamation, "Eroare")
        Finally
            cnMyConnection.Close()
            cnMyConnection.Dispose()
            cmdMyCommand.Dispose()
        End Try

        Return totalLunar
    End Function

End Class
