Imports Microsoft.Office.Interop
''' <summary>
''' Dialog that reads an Excel XML spreadsheet and inserts each row of 11 cells as a new row in
''' ContracteBeneficiari.
''' </summary>
Public Class frmContracteBeneficiariImp

    Private bImportReusit As Boolean = False

    ''' <summary>
    ''' The form is disposed on close, so each import needs a new instance.
    ''' </summary>
    Private Sub frmContracteBeneficiariImp_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Me.Dispose()
    End Sub

#Region "Button-uri"

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Close()
    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        Me.OpenFileDialog1.FileName = "document"

        Me.OpenFileDialog1.Title = "Alege fişier import"
        Me.OpenFileDialog1.InitialDirectory = Application.StartupPath
        Me.OpenFileDialog1.Filter = "XML - XML Spreadsheet|*.xml"
        Me.OpenFileDialog1.FilterIndex = 1
        Me.OpenFileDialog1.RestoreDirectory = True

        If Me.OpenFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            Me.TextBox1.Text = Me.OpenFileDialog1.FileName
        End If
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        ' TextBox1 is read-only, so only the file chooser can fill it.
        If Me.TextBox1.Text = "" Then
            MsgBox("Selectaţi fişierul de importat!", MsgBoxStyle.Exclamation, "Atenţie!")
            FlashTextBox(Me.TextBox1)
            Exit Sub
        End If

        '------------------------------------------------------------------------------------------
        '   Dimensionam variabilele
        '------------------------------------------------------------------------------------------
        Dim nContracteImportate As Integer = 0

        Dim InRow As Boolean = False                        'Pentru identificarea inceputului unui rand
        Dim InCell As Boolean = False                       'Pentru identificarea inceputului unei celule
        Dim IgnoraPrimulRand As Boolean = False             'Indica daca primul rand (capul de tabel) trebuie ignorat
        Dim TabelOpen As Boolean = False                    'Indica daca s-a identificat sau nu tagul <WorksheetOptions>
        Dim RowStart As Boolean = False                     'Indica deschiderea primului rand

        Dim iCellIndex As Byte = 0                          'Indexul coloanei
        Dim sNumar As String = ""
        Dim sData As String = ""
        Dim sBeneficiar As String = ""
        Dim nTermenDePlata As Integer = 0
        Dim sDescriere As String = ""
        Dim sDataExpirarii As String = ""
        Dim nNotificareInAvans As Integer = 0
        Dim sLocatie As String = ""
        Dim bContractInDerulare As Boolean = False
        Dim bContractDerulat As Boolean = False
        Dim sObservatii As String = ""

        If Me.CheckBox1.Checked Then
            IgnoraPrimulRand = True     'Se ignora primul rand
        Else
            IgnoraPrimulRand = False    'Primul rand va fi importat ca date
        End If

        Dim reader As Xml.XmlReader = Nothing
        Try
            Me.Cursor = Cursors.WaitCursor
            InRow = False
            InCell = False
            iCellIndex = 0

            Dim textReader As New Xml.XmlTextReader(Me.TextBox1.Text)
            ' The reader neither processes a DTD nor resolves external resources.
            textReader.DtdProcessing = Xml.DtdProcessing.Ignore
            textReader.XmlResolver = Nothing
            reader = textReader

            While reader.Read()
                Select Case reader.NodeType
                    Case Xml.XmlNodeType.Element
                        ' Treated as the end of the table data.
                        If reader.Name = "WorksheetOptions" Then
                            TabelOpen = True
                        End If
                        ' The first Row element starts the capture when there is no header.
                        If reader.Name = "Row" And Not RowStart Then
                            RowStart = True
                            If Not IgnoraPrimulRand Then InRow = True
                        End If
                        ' Each Cell element is one column. After omitted empty cells, ss:Index
                        ' gives the column of the next one.
                        If reader.Name = "Cell" Then iCellIndex = If(reader.GetAttribute("ss:Index") Is Nothing, iCellIndex + 1, CByte(reader.GetAttribute("ss:Index")))
                    Case Xml.XmlNodeType.EndElement
                        ' A row is complete at its end tag, whatever cells it left empty. The end
                        ' of the skipped header row starts the capture.
                        If reader.Name = "Row" Then
                            If InRow = True Then InCell = True
                            InRow = True
                            iCellIndex = 0      'Am ajuns la sfarsitul randului, resetez indexul
                        End If
                    Case Xml.XmlNodeType.Text
                        ' A row is imported when the next text node arrives, after its end tag
                        ' has set InCell. That text node is then stored below as a cell of the
                        ' following row. With a header and 3 data rows, the inserts fire at
                        ' the first text of data rows 2 and 3, and at the first text after
                        ' WorksheetOptions, or after the loop when no text follows.
                        If InCell = True Then    'Daca se finalizeaza un rand, se face un import
                            ImportContractBeneficiar(sNumar, sData, sBeneficiar, nTermenDePlata, sDescriere, sDataExpirarii, nNotificareInAvans, sLocatie, bContractInDerulare, bContractDerulat, sObservatii)
                            ' ImportContractBeneficiar shows its own errors and does not rethrow,
                            ' so this counter grows only for rows it reports as inserted.
                            If bImportReusit Then nContracteImportate += 1
                            InCell = False                   'Resetez pentru a nu mai importa
                            ' Cells left empty in the next row must not keep this row's values.
                            sNumar = "" : sData = "" : sBeneficiar = "" : nTermenDePlata = 0 : sDescriere = "" : sDataExpirarii = "" : nNotificareInAvans = 0 : sLocatie = "" : bContractInDerulare = False : bContractDerulat = False : sObservatii = ""
                            ' Once WorksheetOptions has been seen, the pending row is the last
                            ' one, so reading stops. Only the first worksheet is imported.
                            If TabelOpen Then
                                Exit While
                            End If
                        End If

                        ' The text goes to the field of the column of its Cell, so an empty cell
                        ' leaves its field empty, 0 or False. Text before the first Row element
                        ' is never read as data, because InRow is still False.
                        If InRow = True Then
                            Select Case iCellIndex
                                Case 1
                                    sNumar = reader.Value.ToString
                                Case 2
                                    sData = reader.Value.ToString
                                Case 3
                                    sBeneficiar = reader.Value.ToString
                                Case 4
                                    ' Implicit String to Integer conversion. Non-numeric text
                                    ' throws to the outer Catch, which closes the dialog. Rows
                                    ' inserted before that stay in the table.
                                    nTermenDePlata = reader.Value.ToString
                                Case 5
                                    sDescriere = reader.Value.ToString
                                Case 6
                                    sDataExpirarii = reader.Value.ToString
                                Case 7
                                    nNotificareInAvans = reader.Value.ToString
                                Case 8
                                    sLocatie = reader.Value.ToString
                                Case 9
                                    ' The text must convert to Boolean, as "True", "False" or a
                                    ' number. Otherwise it throws like the integer columns.
                                    bContractInDerulare = reader.Value.ToString
                                Case 10
                                    bContractDerulat = reader.Value.ToString
                                Case 11
                                    sObservatii = reader.Value.ToString
                            End Select
                        End If
                End Select
            End While
            reader.Close()
            If InCell = True Then
                ImportContractBeneficiar(sNumar, sData, sBeneficiar, nTermenDePlata, sDescriere, sDataExpirarii, nNotificareInAvans, sLocatie, bContractInDerulare, bContractDerulat, sObservatii)
                If bImportReusit Then nContracteImportate += 1
                InCell = False
            End If
            Application.DoEvents()
            Me.Cursor = Cursors.Arrow
            MsgBox("Importul datelor a fost efectuat!" & vbCrLf & "Au fost adăugate " & nContracteImportate & " înregistrări!", MsgBoxStyle.Information, "pelvoDor PRO")
            Me.Close()
        Catch ex As Exception
            Application.DoEvents()
            Me.Cursor = Cursors.Arrow
            If reader IsNot Nothing Then reader.Close()
            MsgBox("Error: " & vbCrLf & ex.Message, MsgBoxStyle.Exclamation, "pelvoDor PRO")
            Me.Close()
        End Try
    End Sub

#End Region

#Region "Proceduri"

    Private Sub ImportContractBeneficiar(ByVal sNumar As String, ByVal sData As String, ByVal sBeneficiar As String, ByVal nTermenDePlata As Integer, ByVal sDescriere As String, ByVal sDataExpirarii As String, ByVal nNotificareInAvans As Integer, ByVal sLocatie As String, ByVal bContractInDerulare As Boolean, ByVal bContractDerulat As Boolean, ByVal sObservatii As String)
        Dim sCon As String = My.Settings.pelvoDorConnectionString
        Dim sSql As String
        Dim objCon As SqlClient.SqlConnection
        Dim objCmd As New SqlClient.SqlCommand
        Dim sqlDBNull_Data As System.Data.SqlTypes.SqlDateTime = System.Data.SqlTypes.SqlDateTime.Null

        Me.Cursor = Cursors.WaitCursor

        bImportReusit = False
        objCon = New SqlClient.SqlConnection(sCon)
        ' Each row opens its own connection and runs its own insert, with no shared transaction.
        Try
            objCon.Open()
            objCmd.Connection = objCon
            sSql = "INSERT INTO ContracteBeneficiari (Numar, Data, Beneficiar, TermenDePlata, Descriere, DataExpirarii, NotificareInAvans, NumeScan, Scan, Locatie, ContractInDerulare, ContractDerulat, Observatii, ModificatDe, DataOraModificare) " & _
                    "VALUES (@Numar, @Data, @Beneficiar, @TermenDePlata, @Descriere, @DataExpirarii, @NotificareInAvans, @NumeScan, @Scan, @Locatie, @ContractInDerulare, @ContractDerulat, @Observatii, @ModificatDe, @DataOraModificare)"
            objCmd.CommandText = sSql

            objCmd.Parameters.Add("@Numar", SqlDbType.VarChar, 50, "Numar")
            objCmd.Parameters("@Numar").Value = sNumar
            objCmd.Parameters.Add("@Data", SqlDbType.SmallDateTime)
            ' CDate parses with the current culture. Text it cannot parse throws into the Catch
            ' below, and that row is not inserted. SmallDateTime also limits the date range.
            objCmd.Parameters("@Data").Value = CDate(sData)
            objCmd.Parameters.Add("@Beneficiar", SqlDbType.NVarChar, 150, "Beneficiar")
            objCmd.Parameters("@Beneficiar").Value = sBeneficiar
            objCmd.Parameters.Add("@TermenDePlata", SqlDbType.Int, 4, "TermenDePlata")
            objCmd.Parameters("@TermenDePlata").Value = nTermenDePlata
            objCmd.Parameters.Add("@Descriere", SqlDbType.NVarChar, -1, "Descriere")
            objCmd.Parameters("@Descriere").Value = sDescriere
            objCmd.Parameters.Add("@DataExpirarii", SqlDbType.SmallDateTime)
            objCmd.Parameters("@DataExpirarii").Value = CDate(sDataExpirarii)
            objCmd.Parameters.Add("@NotificareInAvans", SqlDbType.Int, 4, "NotificareInAvans")
            objCmd.Parameters("@NotificareInAvans").Value = nNotificareInAvans
            objCmd.Parameters.Add("@NumeScan", SqlDbType.NVarChar, 150, "NumeScan")
            objCmd.Parameters("@NumeScan").Value = ""
            objCmd.Parameters.Add("@Scan", SqlDbType.Image, 0, "Scan")
            ' A new MemoryStream yields an empty buffer, so Scan gets zero bytes rather than NULL.
            Dim sTempBuff As New System.IO.MemoryStream
            Dim BinaryData() As Byte = sTempBuff.GetBuffer

            objCmd.Parameters("@Scan").Value = BinaryData
            sTempBuff.Close()
            objCmd.Parameters.Add("@Locatie", SqlDbType.NVarChar, 100, "Locatie")
            objCmd.Parameters("@Locatie").Value = sLocatie
            objCmd.Parameters.Add("@ContractInDerulare", SqlDbType.Bit, 1, "ContractInDerulare")
            objCmd.Parameters("@ContractInDerulare").Value = bContractInDerulare
            objCmd.Parameters.Add("@ContractDerulat", SqlDbType.Bit, 1, "ContractDerulat")
            objCmd.Parameters("@ContractDerulat").Value = bContractDerulat
            objCmd.Parameters.Add("@Observatii", SqlDbType.NVarChar, -1, "Observatii")
            objCmd.Parameters("@Observatii").Value = sObservatii
            objCmd.Parameters.Add("@ModificatDe", SqlDbType.NVarChar, 150, "ModificatDe")
            objCmd.Parameters("@ModificatDe").Value = sUtilizatorCurent
            objCmd.Parameters.Add("@DataOraModificare", SqlDbType.SmallDateTime)
            ' SmallDateTime keeps only the minute.
            objCmd.Parameters("@DataOraModificare").Value = Now
            objCmd.ExecuteNonQuery()
            bImportReusit = True
            Me.Cursor = Cursors.Arrow
        Catch ex As Exception
            Me.Cursor = Cursors.Arrow
            MsgBox("Eroare (ImportContractBeneficiar): " & vbCrLf & "Sursă: " & ex.Source & vbCrLf & "Mesaj: " & ex.Message, MsgBoxStyle.Exclamation, "Eroare la conexiune!")
        Finally
            objCon.Close()
            objCon.Dispose()
            objCmd.Dispose()
        End Try

    End Sub

#End Region

End Class
