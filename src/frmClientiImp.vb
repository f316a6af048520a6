' Imports client records from an XML Spreadsheet file into the database. The user picks a file,
' and the import button streams it with an XmlTextReader. Each Row's cells are matched by column
' position to twelve client fields, and each finished row goes to Import.ImportaClienti. Flags
' track whether rows are being captured and whether a completed record is waiting to be sent.
' Afterwards the client list on frmClienti is refilled so new records appear, and the number of
' accepted rows is reported before the form closes.
Imports Microsoft.Office.Interop
Imports System.Data.OleDb

Public Class frmClientiImp

    ''' <summary>
    ''' Releases the form whenever it closes, whether through Button1, the import button or the
    ''' window's close box.
    ''' </summary>
    Private Sub frmClientiImp_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        MyBase.Dispose()

    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Close()

    End Sub

    ''' <summary>
    ''' Only an OK result copies the chosen path into TextBox1, which is where the import reads it
    ''' from, so cancelling keeps any earlier choice.
    ''' </summary>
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

        ' With no path, nothing is read. The user is warned and pointed to the box instead.
        If TextBox1.Text = "" Then
            MsgBox("Selectaţi fişierul de importat!", MsgBoxStyle.Exclamation, "Atenţie!")
            FlashTextBox(TextBox1)
            Exit Sub
        End If

        Dim nContor As Integer = 0
        Dim bRowData, bNextRecord As Boolean

        Dim bIgnoreFirstRow As Boolean = False
        Dim bCheckWorkSheetOptions As Boolean = False

        ' This latches True at the first Row element and is never cleared, so only the first row
        ' decides when capture begins.
        Dim bNextRow As Boolean = False

        ' Byte is enough because the count is reset at the end of each row.
        Dim nCountColoane As Byte = 0
        Dim sDenumire, sNrRegCom, sCIF_CNP, sSediul, sJudetul, sContul, sBanca, sPersoanaDeContact, sTelefon, sFax, sEmail, sObservatii As String
        sDenumire = "" : sNrRegCom = "" : sCIF_CNP = "" : sSediul = "" : sJudetul = "" : sContul = "" : sBanca = "" : sPersoanaDeContact = "" : sTelefon = "" : sFax = "" : sEmail = "" : sObservatii = ""


        If CheckBox1.Checked = True Then
            bIgnoreFirstRow = True
        Else
            bIgnoreFirstRow = False
        End If

        Try
            
            Me.Cursor = Cursors.WaitCursor
            bRowData = False
            bNextRecord = False
            nCountColoane = 0

            ' Disabling the resolver stops the reader from fetching external DTDs or entities the
            ' file refers to.
            Dim reader As System.Xml.XmlTextReader = New System.Xml.XmlTextReader(TextBox1.Text)
            reader.XmlResolver = Nothing
            ' Each Row element is one record and each Cell one column, so a cell with no text
            ' leaves its field empty.
            Try
            While reader.Read
                Select Case reader.NodeType
                    ' Example: cells A, then an omitted cell, then a Cell with ss:Index="3". The
                    ' count goes 1 then 3, so the second value lands in sCIF_CNP and sNrRegCom
                    ' stays empty. An index above 255 overflows the Byte counter, and the outer
                    ' Catch handles it.
                    Case Xml.XmlNodeType.Element
                        If reader.Name = "WorksheetOptions" Then
                            bCheckWorkSheetOptions = True
                        End If

                        If reader.Name = "Row" And Not bNextRow Then
                            bNextRow = True
                            If Not bIgnoreFirstRow Then bRowData = True
                        End If
                        ' Each Cell element is one column. After omitted empty cells, ss:Index
                        ' gives the column of the next one.
                        If reader.Name = "Cell" Then nCountColoane = If(reader.GetAttribute("ss:Index") Is Nothing, nCountColoane + 1, CByte(reader.GetAttribute("ss:Index")))
                    Case Xml.XmlNodeType.EndElement
                        ' A row is complete at its end tag, whatever cells it left empty. The end
                        ' of the skipped header row starts the capture.
                        If reader.Name = "Row" Then
                            ' Example with the header skipped: the first Row end tag finds
                            ' bRowData False, so no record is queued, and then it sets bRowData
                            ' True. Every later row end queues its record.
                            If bRowData Then bNextRecord = True
                            bRowData = True
                            nCountColoane = 0
                        End If

                    Case Xml.XmlNodeType.Text
                        ' A finished record is sent when the next text node arrives, or after the loop. That
                        ' node is then also stored as a field of the following record.
                        If bNextRecord Then
                            ' The count rises only when ImportaClienti returns True, so rows it
                            ' declines are not reported as added.
                            If Import.ImportaClienti(sDenumire, sNrRegCom, sCIF_CNP, sSediul, sJudetul, sContul, sBanca, sPersoanaDeContact, sTelefon, sFax, sEmail, sObservatii) Then nContor = nContor + 1
                            bNextRecord = False
                            ' Cells left empty in the next row must not keep this row's values.
                            sDenumire = "" : sNrRegCom = "" : sCIF_CNP = "" : sSediul = "" : sJudetul = "" : sContul = "" : sBanca = "" : sPersoanaDeContact = "" : sTelefon = "" : sFax = "" : sEmail = "" : sObservatii = ""
                            ' Once WorksheetOptions has been seen, reading stops at this flush, so
                            ' nothing after that point becomes a record.
                            If bCheckWorkSheetOptions Then Exit While
                        End If

                        If bRowData Then
                            ' A count of 0 (text outside any cell) or above 12 matches no case, so
                            ' that text is dropped.
                            Select Case nCountColoane
                                Case 1 : sDenumire = reader.Value.ToString
                                Case 2 : sNrRegCom = reader.Value.ToString
                                Case 3 : sCIF_CNP = reader.Value.ToString
                                Case 4 : sSediul = reader.Value.ToString
                                Case 5 : sJudetul = reader.Value.ToString
                                Case 6 : sContul = reader.Value.ToString
                                Case 7 : sBanca = reader.Value.ToString
                                Case 8 : sPersoanaDeContact = reader.Value.ToString
                                Case 9 : sTelefon = reader.Value.ToString
                                Case 10 : sFax = reader.Value.ToString
                                Case 11 : sEmail = reader.Value.ToString
                                Case 12
                                    sObservatii = reader.Value.ToString
                            End Select
                        End If

                End Select
            End While
            Finally
                reader.Close()
            End Try

            ' This catches the last row when no text node follows its end tag.
            If bNextRecord Then
                If Import.ImportaClienti(sDenumire, sNrRegCom, sCIF_CNP, sSediul, sJudetul, sContul, sBanca, sPersoanaDeContact, sTelefon, sFax, sEmail, sObservatii) Then nContor = nContor + 1
                bNextRecord = False
            End If

            Try
                ' Reloads the client list so the added rows show there. If it fails, the user is
                ' told to check the server settings and the form closes without the success
                ' message.
                frmClienti.ClientiTableAdapter.Fill(frmClienti.DsClienti.Clienti)
            Catch ex As Exception
                MsgBox("Eroare: " & ex.Message & vbCrLf & "Verificaţi setările serverului din opţiunile aplicaţiei!", MsgBoxStyle.Exclamation, "pelvoDor PRO")
                Me.Close()
                Exit Sub
            End Try

            Application.DoEvents()
            Me.Cursor = Cursors.Arrow
            MsgBox("Importul datelor a fost efectuat!" & vbCrLf & "Au fost adăugate " & nContor & " înregistrări!", MsgBoxStyle.Information, "pelvoDor PRO")
        
            Me.Close()
        Catch ex As Exception
            ' After a failure the list is still refilled, so rows imported before the error become
            ' visible. The message then shows only the error, not how many rows were added.
            Try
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
