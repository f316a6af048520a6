Public Class frmPSImp

    Private Sub frmPSImp_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        MyBase.Dispose()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Close()
    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        OpenFileDialog1.FileName = "document"
        OpenFileDialog1.Title = "Alege fişier import"
        OpenFileDialog1.InitialDirectory = Application.StartupPath
        OpenFileDialog1.Filter = "XML - XML Spreadsheet|*.xml"
        OpenFileDialog1.FilterIndex = 1
        OpenFileDialog1.RestoreDirectory = True

        If OpenFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            TextBox1.Text = OpenFileDialog1.FileName
        End If
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click

        If TextBox1.Text = "" Then
            MsgBox("Selectaţi fişierul de importat!", MsgBoxStyle.Exclamation, "Atenţie!")
            FlashTextBox(TextBox1)
            Exit Sub
        End If

        Dim fffNr As Integer = 0
        Dim fffStartRow, fffStartCell As Boolean
        Dim fffIgnoreFirstRow As Boolean = False
        Dim fffEliminaCladire As Boolean = False
        Dim fffRowStart As Boolean = False
        ' Cele 5 celule ale unui rand, in ordinea exportului XML din frmPS
        Dim fffRowCount As Byte = 0
        Dim fff1, fff2, fff3, fff4, fff5 As String
        fff1 = "" : fff2 = "" : fff3 = "" : fff4 = "" : fff5 = ""

        If CheckBox1.Checked = True Then
            fffIgnoreFirstRow = True
        Else
            fffIgnoreFirstRow = False
        End If

        Try
            Me.Cursor = Cursors.WaitCursor
            fffStartRow = False
            fffStartCell = False
            fffRowCount = 0

            Dim reader As System.Xml.XmlTextReader = New System.Xml.XmlTextReader(TextBox1.Text)
            reader.XmlResolver = Nothing
            Try
            While reader.Read
                Select Case reader.NodeType
                    Case Xml.XmlNodeType.Element
                        If reader.Name = "WorksheetOptions" Then
                            fffEliminaCladire = True
                        End If
                        If reader.Name = "Row" And Not fffRowStart Then
                            fffRowStart = True
                            If Not fffIgnoreFirstRow Then fffStartRow = True
                        End If

                    Case Xml.XmlNodeType.Text
                        If fffStartCell Then
                            If Import.ImportaProdusServiciu(fff1, fff2, fff3, CDbl(fff4), fff5) Then fffNr = fffNr + 1
                            fffStartCell = False
                            If fffEliminaCladire Then Exit While
                        End If

                        If fffStartRow Then
                            fffRowCount = fffRowCount + 1
                            Select Case fffRowCount
                                Case 1 : fff1 = reader.Value
                                Case 2 : fff2 = reader.Value
                                Case 3 : fff3 = reader.Value
                                Case 4 : fff4 = reader.Value
                                Case 5
                                    fff5 = reader.Value
                                    fffStartCell = True
                                    fffRowCount = 0
                            End Select
                        End If

                        If fffRowStart Then
                            If fffIgnoreFirstRow Then
                                fffRowCount = fffRowCount + 1
                                If fffRowCount = 5 Then
                                    fffRowCount = 0
                                    fffIgnoreFirstRow = False
                                    fffStartRow = True
                                End If
                            Else
                                fffStartRow = True
                            End If
                        End If

                End Select
            End While
            Finally
                reader.Close()
            End Try

            If fffStartCell Then
                If Import.ImportaProdusServiciu(fff1, fff2, fff3, CDbl(fff4), fff5) Then fffNr = fffNr + 1
                fffStartCell = False
            End If

            Try
                frmPS.ProduseServiciiTableAdapter.Fill(frmPS.DsProduseServicii.ProduseServicii)
            Catch ex As Exception
                MsgBox("Eroare: " & ex.Message & vbCrLf & "Verificaţi setările serverului din opţiunile aplicaţiei!", MsgBoxStyle.Exclamation, "pelvoDor PRO")
                Me.Close()
                Exit Sub
            End Try

            Application.DoEvents()
            Me.Cursor = Cursors.Arrow
            MsgBox("Importul datelor a fost efectuat!" & vbCrLf & "Au fost adăugate " & fffNr & " înregistrări!", MsgBoxStyle.Information, "pelvoDor PRO")
            Me.Close()
        Catch ex As Exception
            Try
                frmPS.ProduseServiciiTableAdapter.Fill(frmPS.DsProduseServicii.ProduseServicii)
            Catch ex2 As Exception
                MsgBox("Eroare: " & ex2.Message & vbCrLf & "Verificaţi setările serverului din opţiunile aplicaţiei!", MsgBoxStyle.Exclamation, "pelvoDor PRO")
                Me.Close()
            End Try
            Application.DoEvents()
            Me.Cursor = Cursors.Arrow
            MsgBox("Error: " & vbCrLf & ex.Message, MsgBoxStyle.Exclamation, "pelvoDor PRO")
            Me.Close()
        End Try

    End Sub
End Class
