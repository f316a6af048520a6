''' <summary>
''' Imports bank accounts from an XML spreadsheet file into the Conturi table. The user picks or
''' types a file path, then the import button streams the file with an XmlTextReader and collects
''' the first four cells of each row into sContIBAN, sBanca, sValuta and sObservatii. It hands each
''' finished row to ImportConturi, which inserts it on its own connection and reports the outcome
''' through the shared bImportReusit flag. Successful inserts are counted and frmConturi's table is
''' reloaded. The form then closes after showing either the count or the error.
''' </summary>
Public Class frmConturiImp

    ''' <summary>
    ''' ImportConturi sets this to False before each insert and to True only after the insert
    ''' succeeds; the caller reads it right after each call to count rows.
    ''' </summary>
    Private bImportReusit As Boolean = False

    Private Sub frmConturiImp_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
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
            ' Only fills TextBox1; a path typed by hand is used in the same way.
            TextBox1.Text = OpenFileDialog1.FileName
        End If
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click

        If TextBox1.Text = "" Then
            MsgBox("Selectaţi fişierul de importat!", MsgBoxStyle.Exclamation, "Atenţie!")
            FlashTextBox(TextBox1)
            Exit Sub
        End If

        Dim nContor As Integer = 0
        ' bNextRow marks that the first Row has been seen, bRowData that text now belongs to a
        ' data row, and bNextRecord that a finished row is waiting to be inserted; a waiting row
        ' is flushed when the next text node arrives or after the loop.
        Dim bRowData, bNextRecord As Boolean
        Dim bIgnoreFirstRow As Boolean = False
        Dim bCheckWorkSheetOptions As Boolean = False
        Dim bNextRow As Boolean = False
        ' Cele 4 celule ale unui rand, in ordinea exportului XML din frmConturi
        Dim nCountColoane As Byte = 0
        Dim sContIBAN, sBanca, sValuta, sObservatii As String
        sContIBAN = "" : sBanca = "" : sValuta = "" : sObservatii = ""

        ' When checked, the first Row is treated as a header: bRowData stays False through it, so
        ' its text is never stored.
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

            Dim reader As System.Xml.XmlTextReader = New System.Xml.XmlTextReader(TextBox1.Text)
            ' With no resolver, the reader does not fetch external DTDs or entities that the file
            ' references.
            reader.XmlResolver = Nothing
            Try
            While reader.Read
                Select Case reader.NodeType
                    Case Xml.XmlNodeType.Element
                        If reader.Name = "WorksheetOptions" Then
                            bCheckWorkSheetOptions = True
                        End If
                        ' bNextRow is never reset, so this branch acts only on the first Row;
                        ' later rows are switched on by the Row end handler.
                        If reader.Name = "Row" And Not bNextRow Then
                            bNextRow = True
                            If Not bIgnoreFirstRow Then bRowData = True
                        End If
                        ' Fiecare element Cell este o coloana; dupa celulele goale omise, ss:Index da
                        ' coloana celei urmatoare
                        If reader.Name = "Cell" Then nCountColoane = If(reader.GetAttribute("ss:Index") Is Nothing, nCountColoane + 1, CByte(reader.GetAttribute("ss:Index")))
                    Case Xml.XmlNodeType.EndElement
                        ' Randul e complet la sfarsitul lui, oricate celule goale ar avea; sfarsitul capului
                        ' de tabel porneste citirea
                        If reader.Name = "Row" Then
                            ' With the header skipped: the header's end only sets bRowData; the
                            ' end of the first data row sets bNextRecord; the next row's first
                            ' text imports it, clears the fields, and is then stored as cell 1 of
                            ' the new row.
                            If bRowData Then bNextRecord = True
                            bRowData = True
                            ' Resetting the column to 0 makes text outside any Cell, such as in
                            ' WorksheetOptions, match no Case and be ignored.
                            nCountColoane = 0
                        End If

                    Case Xml.XmlNodeType.Text
                        If bNextRecord Then
                            Call ImportConturi(sContIBAN, sBanca, sValuta, sObservatii)
                            If bImportReusit Then nContor = nContor + 1
                            bNextRecord = False
                            ' Celulele goale din randul urmator nu pastreaza valorile acestui rand
                            sContIBAN = "" : sBanca = "" : sValuta = "" : sObservatii = ""
                            ' Once inside WorksheetOptions, the first text node there flushes the
                            ' last row and reading stops.
                            If bCheckWorkSheetOptions Then Exit While
                        End If

                        If bRowData Then
                            Select Case nCountColoane
                                Case 1 : sContIBAN = reader.Value
                                Case 2 : sBanca = reader.Value
                                Case 3 : sValuta = reader.Value
                                Case 4
                                    sObservatii = reader.Value
                            End Select
                        End If

                End Select
            End While
            Finally
                reader.Close()
            End Try

            ' A last row followed by no further text, as in a file without WorksheetOptions, is
            ' inserted here.
            If bNextRecord Then
                Call ImportConturi(sContIBAN, sBanca, sValuta, sObservatii)
                If bImportReusit Then nContor = nContor + 1
                bNextRecord = False
            End If

            Try
                ' The table of frmConturi's default instance is reloaded so its grid shows the
                ' added accounts.
                frmConturi.ConturiTableAdapter.Fill(frmConturi.DsConturi.Conturi)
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
            ' Rows inserted before an error stay in the database, since each insert runs on its
            ' own connection; the table is still reloaded before the error is shown.
            Try
                frmConturi.ConturiTableAdapter.Fill(frmConturi.DsConturi.Conturi)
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

    ''' <summary>
    ''' Adauga un cont pe conexiunea sa; erorile sunt afisate aici si nu ajung la apelant.
    ''' </summary>
    Private Sub ImportConturi(ByVal sContIBAN As String, ByVal sBanca As String, ByVal sValuta As String, ByVal sObservatii As String)
        Dim sConnString As String = My.Settings.pelvoDorConnectionString
        Dim MyConnection As SqlClient.SqlConnection
        Dim MyCommand As New SqlClient.SqlCommand

        bImportReusit = False
        ' A new connection is opened and closed for every imported row.
        MyConnection = New SqlClient.SqlConnection(sConnString)
        Try
            MyConnection.Open()
            MyCommand.Connection = MyConnection
            MyCommand.CommandText = "INSERT INTO Conturi (ContIBAN, Banca, Valuta, Observatii, ModificatDe, DataOraModificare) VALUES (@ContIBAN, @Banca, @Valuta, @Observatii, @ModificatDe, @DataOraModificare)"
            MyCommand.Parameters.Add("@ContIBAN", SqlDbType.VarChar, 50, "ContIBAN")
            MyCommand.Parameters.Item("@ContIBAN").Value = sContIBAN
            MyCommand.Parameters.Add("@Banca", SqlDbType.NVarChar, 150, "Banca")
            MyCommand.Parameters.Item("@Banca").Value = sBanca
            MyCommand.Parameters.Add("@Valuta", SqlDbType.VarChar, 10, "Valuta")
            MyCommand.Parameters.Item("@Valuta").Value = sValuta
            ' A size of -1 makes the NVarChar parameter a max-length one.
            MyCommand.Parameters.Add("@Observatii", SqlDbType.NVarChar, -1, "Observatii")
            MyCommand.Parameters.Item("@Observatii").Value = sObservatii
            MyCommand.Parameters.Add("@ModificatDe", SqlDbType.NVarChar, 150, "ModificatDe")
            ' Each row is stamped with the current user and the time returned by AcumLaSecunda.
            MyCommand.Parameters.Item("@ModificatDe").Value = sUtilizatorCurent
            MyCommand.Parameters.Add("@DataOraModificare", SqlDbType.SmallDateTime)
            MyCommand.Parameters.Item("@DataOraModificare").Value = AcumLaSecunda()

            MyCommand.ExecuteNonQuery()
            bImportReusit = True
        Catch MyException As System.Exception
            MsgBox("Eroare (ImportConturi): " & vbCrLf & "Sursă: " & MyException.Source & vbCrLf & "Mesaj: " & MyException.Message, MsgBoxStyle.Exclamation, "Eroare la conexiune!")
        Finally
            MyConnection.Close()
            MyConnection.Dispose()
            MyCommand.Dispose()
        End Try
    End Sub
End Class
