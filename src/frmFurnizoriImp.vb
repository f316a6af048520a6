Imports System.Xml

Public Class frmFurnizoriImp

    Private Sub frmFurnizoriImp_FormClosing(ByVal sender As Object, _
     ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        MyBase.Dispose()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, _
       ByVal e As System.EventArgs) Handles Button1.Click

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
        ' TextBox1 is read-only, so only the file dialog can fill it.
        If TextBox1.Text = "" Then
            MsgBox("Selectaţi fişierul de importat!", MsgBoxStyle.Exclamation Or MsgBoxStyle.OkOnly, "Atenţie!")
            General.FlashTextBox(TextBox1)
        Else
            'facem import
            Dim Contor As Integer = 0
            ' CaptureData means data capture is on. RecordReady means a complete record is
            ' waiting to be written.
            Dim CaptureData As Boolean = False
            Dim RecordReady As Boolean = False
            Dim IgnoreFirstRow As Boolean = False
            Dim WorksheetOptions As Boolean = False
            Dim RowTag As Boolean = False

            Dim IndexCell As Byte = 0

            Dim Den As String = ""
            Dim Adres As String = ""
            Dim Oras As String = ""
            Dim Codjud As String = ""
            Dim Tara As String = ""
            Dim Telef As String = ""
            Dim Fax As String = ""
            Dim Email As String = ""
            Dim Cui As String = ""
            Dim Reg As String = ""
            Dim Banca As String = ""

            If CheckBox1.Checked Then
                IgnoreFirstRow = True
            Else
                IgnoreFirstRow = False
            End If

            Dim reader As XmlTextReader = Nothing
            Try
                Me.Cursor = Cursors.WaitCursor

                CaptureData = False
                RecordReady = False

                IndexCell = 0

                reader = New XmlTextReader(TextBox1.Text)
                ' No external resources such as a DTD are fetched while reading.
                reader.XmlResolver = Nothing
                ' Citeste XML
                Do While (reader.Read())
                    Select Case reader.NodeType
                        Case XmlNodeType.Element
                            If reader.Name = "WorksheetOptions" Then
                                WorksheetOptions = True
                            End If
                            If reader.Name = "Row" And RowTag = False Then
                                RowTag = True
                                If Not IgnoreFirstRow Then CaptureData = True
                            End If
                            ' Each Cell element is one column. After omitted empty cells, ss:Index
                            ' gives the column of the next one.
                            If reader.Name = "Cell" Then IndexCell = If(reader.GetAttribute("ss:Index") Is Nothing, IndexCell + 1, CByte(reader.GetAttribute("ss:Index")))
                        Case XmlNodeType.EndElement
                            ' A row is complete at its end tag, whatever cells it left empty. The
                            ' end of the skipped header row starts the capture.
                            If reader.Name = "Row" Then
                                If CaptureData Then RecordReady = True
                                CaptureData = True
                                IndexCell = 0
                            End If
                        Case XmlNodeType.Text
                            ' A complete row is written when the next text node arrives, so each
                            ' row is saved one text node late. The last row is written after the
                            ' loop if no text node follows it.
                            If RecordReady Then
                                If Import.ImportFurnizori(Den, Adres, Oras, Codjud, Tara, Telef, Fax, Email, Cui, _
                                                                      Reg, Banca) Then Contor += 1
                                RecordReady = False
                                ' Cells left empty in the next row must not keep this row's values.
                                Den = "" : Adres = "" : Oras = "" : Codjud = "" : Tara = "" : Telef = "" : Fax = "" : Email = "" : Cui = "" : Reg = "" : Banca = ""
                                ' WorksheetOptions comes after the table in the file. Once it has
                                ' been seen, the record just written is treated as the last one
                                ' and reading stops.
                                If WorksheetOptions Then
                                    Exit Do
                                End If
                            End If
                            ' Without a header the first Row element starts the capture. After a
                            ' record is written above, the same text node falls through here as a
                            ' cell of the next row. Text before the first Row element, such as
                            ' document properties, is ignored because CaptureData is still False.
                            If CaptureData Then
                                ' The text goes to the field of the column of its Cell, so an empty
                                ' cell leaves its field empty.
                                Select Case IndexCell
                                    Case 1
                                        Den = reader.Value
                                    Case 2
                                        Adres = reader.Value
                                    Case 3
                                        Oras = reader.Value
                                    Case 4
                                        Codjud = reader.Value
                                    Case 5
                                        Tara = reader.Value
                                    Case 6
                                        Telef = reader.Value
                                    Case 7
                                        Fax = reader.Value
                                    Case 8
                                        Email = reader.Value
                                    Case 9
                                        Cui = reader.Value
                                    Case 10
                                        Reg = reader.Value
                                    Case 11
                                        Banca = reader.Value

                                End Select
                            End If
                    End Select
                Loop
                If RecordReady Then
                    If Import.ImportFurnizori(Den, Adres, Oras, Codjud, Tara, Telef, Fax, Email, Cui, _
                                                          Reg, Banca) Then Contor += 1
                    RecordReady = False
                End If
                ' Ferim fisier
                reader.Close()
                Try
                    frmFurnizori.FurnizoriTableAdapter.Fill(frmFurnizori.DsFurnizori.Furnizori)
                Catch ex As Exception
                    MsgBox("Eroare: " & ex.Message & vbCrLf & "Verificaţi setările serverului din opţiunile aplicaţiei!", MsgBoxStyle.Exclamation, "pelvoDor PRO")
                    Me.Close()
                    Exit Sub
                End Try
                Application.DoEvents()
                Me.Cursor = Cursors.Arrow
                MsgBox("Importul datelor a fost efectuat!" & vbCrLf & _
                    "Au fost adăugate " & Contor & " înregistrări!", _
                    MsgBoxStyle.OkOnly Or MsgBoxStyle.Information, "pelvoDor PRO")
                Me.Close()
            Catch ex As Exception
                If reader IsNot Nothing Then reader.Close()
                ' Records written before the error stay written, so the supplier list is refreshed
                ' on this path too.
                Try
                    frmFurnizori.FurnizoriTableAdapter.Fill(frmFurnizori.DsFurnizori.Furnizori)
                Catch ex2 As Exception
                    MsgBox("Eroare: " & ex2.Message & vbCrLf & "Verificaţi setările serverului din opţiunile aplicaţiei!", MsgBoxStyle.Exclamation, "pelvoDor PRO")
                    Me.Close()
                End Try
                Application.DoEvents()
                Me.Cursor = Cursors.Arrow
                MsgBox("Error: " & vbCrLf & ex.Message, MsgBoxStyle.OkOnly Or MsgBoxStyle.Exclamation, "pelvoDor PRO")
                Me.Close()
            End Try
        End If
    End Sub

End Class
