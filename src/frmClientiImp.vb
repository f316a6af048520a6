Imports Microsoft.Office.Interop
Imports System.Data.OleDb

Public Class frmClientiImp

    Private Sub frmClientiImp_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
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

        ' Byte is enough because the count is reset at 12.
        Dim fffRowCount As Byte = 0
        Dim fff1, fff2, fff3, fff4, fff5, fff6, fff7, fff8, fff9, fff10, fff11, fff12 As String
        fff1 = "" : fff2 = "" : fff3 = "" : fff4 = "" : fff5 = "" : fff6 = "" : fff7 = "" : fff8 = "" : fff9 = "" : fff10 = "" : fff11 = "" : fff12 = ""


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

            ' The reader is opened on the path chosen in the dialog, since the text box is
            ' read-only and only the dialog fills it.
            Dim reader As System.Xml.XmlTextReader = New System.Xml.XmlTextReader(TextBox1.Text)
            ' External DTDs and entities named in the file are not fetched.
            reader.XmlResolver = Nothing
            ' Row elements are not used as record boundaries: every twelve text nodes make one
            ' record, so a cell with no text shifts the later fields left.
            Try
            While reader.Read
                Select Case reader.NodeType
                    Case Xml.XmlNodeType.Element
                        If reader.Name = "WorksheetOptions" Then
                            fffEliminaCladire = True
                        End If

                        ' Text before the first Row, such as document properties and styles, is
                        ' never collected.
                        If reader.Name = "Row" And Not fffRowStart Then
                            fffRowStart = True
                            If Not fffIgnoreFirstRow Then fffStartRow = True
                        End If

                    Case Xml.XmlNodeType.Text
                        ' A finished record is sent when the next text node arrives, or after the loop. That
                        ' node is then also stored as field 1 of the following record.
                        If fffStartCell Then
                            If Import.ImportaClienti(fff1, fff2, fff3, fff4, fff5, fff6, fff7, fff8, fff9, fff10, fff11, fff12) Then fffNr = fffNr + 1
                            fffStartCell = False
                            ' WorksheetOptions follows the table. Its first text node flushes the
                            ' last row, and the loop stops so option values are not read as data.
                            If fffEliminaCladire Then Exit While
                        End If

                        If fffStartRow Then
                            fffRowCount = fffRowCount + 1
                            Select Case fffRowCount
                                Case 1 : fff1 = reader.Value.ToString
                                Case 2 : fff2 = reader.Value.ToString
                                Case 3 : fff3 = reader.Value.ToString
                                Case 4 : fff4 = reader.Value.ToString
                                Case 5 : fff5 = reader.Value.ToString
                                Case 6 : fff6 = reader.Value.ToString
                                Case 7 : fff7 = reader.Value.ToString
                                Case 8 : fff8 = reader.Value.ToString
                                Case 9 : fff9 = reader.Value.ToString
                                Case 10 : fff10 = reader.Value.ToString
                                Case 11 : fff11 = reader.Value.ToString
                                Case 12
                                    fff12 = reader.Value.ToString
                                    fffStartCell = True
                                    fffRowCount = 0
                            End Select
                        End If


                        If fffRowStart Then
                            ' With the header option on, the first twelve text nodes after the
                            ' first Row are discarded before capture starts.
                            If fffIgnoreFirstRow Then
                                fffRowCount = fffRowCount + 1
                                If fffRowCount = 12 Then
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
                If Import.ImportaClienti(fff1, fff2, fff3, fff4, fff5, fff6, fff7, fff8, fff9, fff10, fff11, fff12) Then fffNr = fffNr + 1
                fffStartCell = False
            End If

            Try
                ' The client list is refilled so the imported records appear there.
                frmClienti.ClientiTableAdapter.Fill(frmClienti.DsClienti.Clienti)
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
                ' Records sent before the error are already added, so the list is still refilled.
                frmClienti.ClientiTableAdapter.Fill(frmClienti.DsClienti.Clienti)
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
