Imports System.xml
Imports System.Data.SqlClient
Imports System.IO

Public Class frmContacteImp

    Private bImportReusit As Boolean = False


    Private Sub frmContacteImp_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Me.Dispose()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Close()
    End Sub

#Region "Import"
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
        Dim iCount As Integer = 0
        Dim HasRow As Boolean = False
        Dim HasData As Boolean = False
        Dim LoadData As Boolean = False
        Dim HasCapTabel As Boolean = False
        Dim OptionFirstRow As Boolean = False
        Dim CurrColumn As Byte = 0
        Dim sNumePrenume As String = ""
        Dim sFunctia As String = ""
        Dim sFirma As String = ""
        Dim sTelefon_Firma As String = ""
        Dim sTelefon_Acasa As String = ""
        Dim sTelefon_Mobil As String = ""
        Dim sFax As String = ""
        Dim sEmail As String = ""
        Dim sAdresa As String = ""
        Dim sObservatii As String = ""
        Dim RowXmlReader As XmlReader = Nothing

        If TextBox1.Text = "" Then
            MsgBox("Selectaţi fişierul de importat!", MsgBoxStyle.Exclamation, "Atenţie!")
            General.FlashTextBox(TextBox1)
            Exit Sub
        End If

        If CheckBox1.Checked = True Then
            OptionFirstRow = True
        Else
            OptionFirstRow = False
        End If

        Try
            'Update data
            Me.Cursor = Cursors.WaitCursor
            LoadData = False
            HasData = False
            CurrColumn = 0

            'Open a textreader on the XML file
            ' With no resolver, no external DTD or entity is fetched while reading the file.
            RowXmlReader = New XmlTextReader(TextBox1.Text) With {.XmlResolver = Nothing}
            ' Whitespace between tags comes back as Whitespace nodes. Each Row element is one
            ' record and each Cell one column, so a cell with no text leaves its field empty.
            Do While (RowXmlReader.Read())
                'Select node type in current hash and make action
                Select Case RowXmlReader.NodeType
                    Case XmlNodeType.Element
                        ' Excel writes WorksheetOptions after the table, so once it is seen the
                        ' next flushed record ends the read.
                        If RowXmlReader.Name = "WorksheetOptions" Then
                            HasCapTabel = True
                        End If
                        If RowXmlReader.Name = "Row" And HasRow = False Then
                            HasRow = True
                            If OptionFirstRow = False Then LoadData = True
                        End If
                        ' Each Cell element is one column. After omitted empty cells, ss:Index
                        ' gives the column of the next one.
                        If RowXmlReader.Name = "Cell" Then CurrColumn = If(RowXmlReader.GetAttribute("ss:Index") Is Nothing, CurrColumn + 1, CByte(RowXmlReader.GetAttribute("ss:Index")))
                    Case XmlNodeType.EndElement
                        ' A row is complete at its end tag, whatever cells it left empty. The end
                        ' of the skipped header row starts the capture.
                        If RowXmlReader.Name = "Row" Then
                            If LoadData = True Then HasData = True
                            LoadData = True
                            CurrColumn = 0
                        End If
                    Case XmlNodeType.Text
                        ' A finished record is inserted when another Text node follows its
                        ' end tag, or after the loop. That check runs before the column read, so
                        ' this same node then becomes a column of the next record.
                        If HasData = True Then
                            ImportContacte(sNumePrenume, sFunctia, sFirma, sTelefon_Firma, sTelefon_Acasa, sTelefon_Mobil, sFax, sEmail, sAdresa, sObservatii)
                            ' ImportContacte reports its own errors and does not rethrow, so this
                            ' count takes only the rows it reports as inserted.
                            If bImportReusit Then iCount = iCount + 1
                            HasData = False
                            ' Cells left empty in the next row must not keep this row's values.
                            sNumePrenume = "" : sFunctia = "" : sFirma = "" : sTelefon_Firma = "" : sTelefon_Acasa = "" : sTelefon_Mobil = "" : sFax = "" : sEmail = "" : sAdresa = "" : sObservatii = ""
                            If HasCapTabel = True Then
                                Exit Do
                            End If
                        End If
                        ' LoadData is set at the first Row, or at the end of the skipped header
                        ' row, so text before the table is never read as data.
                        If LoadData = True Then
                            ' Columns map by the position of their Cell: Name, Role, Company, then
                            ' the work, home and mobile phones, Fax, Email, Address and Notes.
                            Select Case CurrColumn
                                Case 1 : sNumePrenume = RowXmlReader.Value.ToString
                                Case 2 : sFunctia = RowXmlReader.Value.ToString
                                Case 3 : sFirma = RowXmlReader.Value.ToString
                                Case 4 : sTelefon_Firma = RowXmlReader.Value.ToString
                                Case 5 : sTelefon_Acasa = RowXmlReader.Value.ToString
                                Case 6 : sTelefon_Mobil = RowXmlReader.Value.ToString
                                Case 7 : sFax = RowXmlReader.Value.ToString
                                Case 8 : sEmail = RowXmlReader.Value.ToString
                                Case 9 : sAdresa = RowXmlReader.Value.ToString
                                Case 10
                                    sObservatii = RowXmlReader.Value.ToString
                            End Select
                        End If
                End Select
            Loop
            RowXmlReader.Close()
            If HasData = True Then
                ImportContacte(sNumePrenume, sFunctia, sFirma, sTelefon_Firma, sTelefon_Acasa, sTelefon_Mobil, sFax, sEmail, sAdresa, sObservatii)
                If bImportReusit Then iCount = iCount + 1
                HasData = False
            End If
            Try
                ' This reloads the contact list's dataset so the imported rows appear there.
                frmContacte.ContacteTableAdapter.Fill(frmContacte.DsContacte.Contacte)
            Catch myerror As Exception
                MsgBox("Eroare: " & myerror.Message & vbNewLine & "A apărut o eroare în timpul conectării la server!", MsgBoxStyle.Exclamation, "pelvoDor PRO")
                Me.Close()
                Exit Sub
            End Try

            Application.DoEvents()
            Me.Cursor = Cursors.Arrow
            MsgBox("Importul datelor a fost efectuat!" & vbNewLine & "Au fost adăugate " & CStr(iCount) & " înregistrări!", MsgBoxStyle.Information, "pelvoDor PRO")
            Me.Close()
        Catch myerror As Exception
            If RowXmlReader IsNot Nothing Then
                RowXmlReader.Close()
            End If
            ' The list is reloaded even after a failure, so rows inserted before the error still
            ' show.
            Try
                frmContacte.ContacteTableAdapter.Fill(frmContacte.DsContacte.Contacte)
            Catch myerror2 As Exception
                MsgBox("Eroare: " & myerror2.Message & vbNewLine & "A apărut o eroare în timpul conectării la server!", MsgBoxStyle.Exclamation, "pelvoDor PRO")
                Me.Close()
            End Try
            Application.DoEvents()
            Me.Cursor = Cursors.Arrow
            MsgBox("Eroare: " & vbNewLine & myerror.Message, MsgBoxStyle.Exclamation, "pelvoDor PRO")
            Me.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Each call opens its own connection and inserts one row.
    ''' </summary>
    Private Sub ImportContacte(ByVal sNumePrenume As String, ByVal sFunctia As String, ByVal sFirma As String, _
                               ByVal sTelefon_Firma As String, ByVal sTelefon_Acasa As String, ByVal sTelefon_Mobil As String, _
                               ByVal sFax As String, ByVal sEmail As String, ByVal sAdresa As String, ByVal sObservatii As String)
        Dim MyConnectionString As String = My.Settings.pelvoDorConnectionString
        Dim MySqlConnection As SqlConnection
        Dim MyCommand As New SqlCommand

        Me.Cursor = Cursors.WaitCursor
        bImportReusit = False
        MySqlConnection = New SqlConnection(MyConnectionString)

        Try
            'Update data
            MySqlConnection.Open()
            MyCommand.Connection = MySqlConnection

            MyCommand.CommandText = "INSERT INTO Contacte (NumePrenume, Functia, Firma, Telefon_Firma, Telefon_Acasa, Telefon_Mobil, Fax, Email, Adresa, Poza, Observatii, ModificatDe, DataOraModificare) " & _
                                    "VALUES (@NumePrenume, @Functia, @Firma, @Telefon_Firma, @Telefon_Acasa, @Telefon_Mobil, @Fax, @Email, @Adresa, @Poza, @Observatii, @ModificatDe, @DataOraModificare)"
            MyCommand.Parameters.Add("@NumePrenume", SqlDbType.NVarChar, 150, "NumePrenume")
            MyCommand.Parameters("@NumePrenume").Value = sNumePrenume
            MyCommand.Parameters.Add("@Functia", SqlDbType.NVarChar, 100, "Functia")
            MyCommand.Parameters("@Functia").Value = sFunctia
            MyCommand.Parameters.Add("@Firma", SqlDbType.NVarChar, 150, "Firma")
            MyCommand.Parameters("@Firma").Value = sFirma
            MyCommand.Parameters.Add("@Telefon_Firma", SqlDbType.NVarChar, 50, "Telefon_Firma")
            MyCommand.Parameters("@Telefon_Firma").Value = sTelefon_Firma
            MyCommand.Parameters.Add("@Telefon_Acasa", SqlDbType.NVarChar, 50, "Telefon_Acasa")
            MyCommand.Parameters("@Telefon_Acasa").Value = sTelefon_Acasa
            MyCommand.Parameters.Add("@Telefon_Mobil", SqlDbType.NVarChar, 50, "Telefon_Mobil")
            MyCommand.Parameters("@Telefon_Mobil").Value = sTelefon_Mobil
            MyCommand.Parameters.Add("@Fax", SqlDbType.NVarChar, 50, "Fax")
            MyCommand.Parameters("@Fax").Value = sFax
            MyCommand.Parameters.Add("@Email", SqlDbType.NVarChar, 150, "Email")
            MyCommand.Parameters("@Email").Value = sEmail
            ' A size of -1 maps to nvarchar(max).
            MyCommand.Parameters.Add("@Adresa", SqlDbType.NVarChar, -1, "Adresa")
            MyCommand.Parameters("@Adresa").Value = sAdresa

            ' A new MemoryStream has a zero-length buffer, so Poza gets an empty byte array, not
            ' NULL.
            Dim MyStream As New MemoryStream
            Dim MyImage() As Byte
            MyImage = MyStream.GetBuffer()
            MyCommand.Parameters.Add("@Poza", SqlDbType.Image, 0, "Poza")
            MyCommand.Parameters("@Poza").Value = MyImage
            MyStream.Close()

            MyCommand.Parameters.Add("@Observatii", SqlDbType.NVarChar, -1, "Observatii")
            MyCommand.Parameters("@Observatii").Value = sObservatii

            MyCommand.Parameters.Add("@ModificatDe", SqlDbType.NVarChar, 150, "ModificatDe")
            MyCommand.Parameters("@ModificatDe").Value = General.sUtilizatorCurent

            MyCommand.Parameters.Add("@DataOraModificare", SqlDbType.SmallDateTime)
            ' SmallDateTime keeps only whole minutes.
            MyCommand.Parameters("@DataOraModificare").Value = AcumLaSecunda()

            MyCommand.ExecuteNonQuery()
            bImportReusit = True
            MySqlConnection.Close()

            Me.Cursor = Cursors.Arrow

        Catch myerror As Exception
            MySqlConnection.Close()
            Me.Cursor = Cursors.Arrow
            MsgBox("Eroare (ImportContacte): " & vbNewLine & "Sursă: " & myerror.Source & vbNewLine & "Mesaj: " & myerror.Message, MsgBoxStyle.Exclamation, "Eroare la conexiune!")
            Exit Sub
        End Try
    End Sub
#End Region

End Class
