' Imports supplier contracts from an Excel XML Spreadsheet file into the ContracteFurnizori table.
' Button4 lets the user pick the file. Button2 streams the file with an XmlReader, collects each
' data row's cell texts into local variables by column number, and calls ImportContractFurnizor,
' which inserts one row per call on its own connection. The two share the bImportReusit field, so
' the caller counts only rows that were inserted. A conversion error while parsing stops the whole
' import, but a failed insert only skips its row, and the form closes at the end in both cases.
Imports System
Imports System.Xml
Imports System.Data
Imports System.Drawing
Imports System.Drawing.Printing
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports System.Data.SqlTypes
Imports Microsoft.VisualBasic
Imports System.IO

Public Class frmContracteFurnizoriImp

    ''' <summary>
    ''' ImportContractFurnizor sets this to False at the start of each call and to True only after
    ''' the insert succeeds, and Button2_Click reads it right after each call to count inserted
    ''' rows.
    ''' </summary>
    Private bImportReusit As Boolean = False

    Private Sub frmContracteFurnizoriImp_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        MyBase.Dispose()
    End Sub


    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Close()
    End Sub


    ''' <summary>
    ''' Only stores the chosen path in TextBox1; nothing is read until Button2 is clicked.
    ''' </summary>
    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        OpenFileDialog1.FileName = "document"
        OpenFileDialog1.Title = "Alege fişier import"
        OpenFileDialog1.InitialDirectory = Application.StartupPath
        OpenFileDialog1.Filter = "XML - XML Spreadsheet|*.xml"
        OpenFileDialog1.FilterIndex = 1
        OpenFileDialog1.RestoreDirectory = True
        If OpenFileDialog1.ShowDialog() = DialogResult.OK Then
            TextBox1.Text = OpenFileDialog1.FileName
        End If
    End Sub

    ''' <summary>
    ''' Reads the spreadsheet in a single forward pass, with no DOM. Element, end-element and text
    ''' nodes drive a small set of flags that decide when cell text is captured and when a finished
    ''' row is saved.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        If TextBox1.Text = "" Then
            MsgBox("Selectaţi fişierul de importat!", MsgBoxStyle.Exclamation, "Atenţie!")
            General.FlashTextBox(TextBox1)
            Exit Sub
        End If

        Dim nContor As Integer = 0
        ' True while text nodes belong to data rows and should be stored in the column fields.
        Dim bRowData As Boolean = False
        ' Set at the end of a data row; the row's values wait in the locals until the next text
        ' node, or the end of the file, saves them.
        Dim bNextRecord As Boolean = False
        Dim bIgnoreFirstRow As Boolean = False
        ' Set by the first Row element and never cleared, so the Row-start branch runs only once
        ' per file.
        Dim bNextRow As Boolean = False
        Dim bCheckWorkSheetOptions As Boolean = False
        ' 1-based column of the current cell, and 0 between rows. Because it is a Byte, a column
        ' past 255 raises an overflow exception, which is caught below.
        Dim nCountColoane As Byte = 0
        Dim sNumar As String = ""
        Dim sData As String = ""
        Dim sFurnizor As String = ""
        Dim nTermenDePlata As Integer = 0
        Dim sDescriere As String = ""
        Dim sDataExpirarii As String = ""
        Dim nNotificareInAvans As Integer = 0
        Dim sLocatie As String = ""
        Dim bContractInDerulare As Boolean = False
        Dim bContractDerulat As Boolean = False
        Dim sObservatii As String = ""

        ' CheckBox1 marks the first spreadsheet row as a header that is not imported.
        If CheckBox1.Checked Then
            bIgnoreFirstRow = True
        Else
            bIgnoreFirstRow = False
        End If

        Dim xmlReader As XmlReader = Nothing
        Try
            Me.Cursor = Cursors.WaitCursor
            bRowData = False
            bNextRecord = False
            nCountColoane = 0
            ' DTDs are prohibited, so a file containing a DOCTYPE throws an XmlException and ends
            ' up in the Catch.
            xmlReader = New XmlTextReader(TextBox1.Text) With {.DtdProcessing = DtdProcessing.Prohibit, .XmlResolver = Nothing}
            While xmlReader.Read()
                Select Case xmlReader.NodeType
                    Case XmlNodeType.Element
                        If xmlReader.Name = "WorksheetOptions" Then
                            bCheckWorkSheetOptions = True
                        End If

                        ' Example with the header skipped: Row 1 leaves bRowData False, and its
                        ' end tag sets bRowData. Row 2's cell texts are captured, and its end sets
                        ' bNextRecord. The first text of Row 3 then saves Row 2. Without a header,
                        ' bRowData is set here, so Row 1 is captured at once.
                        If xmlReader.Name = "Row" And bNextRow = False Then
                            bNextRow = True
                            If Not bIgnoreFirstRow Then bRowData = True
                        End If
                        ' Each Cell element is one column. After omitted empty cells, ss:Index
                        ' gives the column of the next one.
                        If xmlReader.Name = "Cell" Then nCountColoane = If(xmlReader.GetAttribute("ss:Index") Is Nothing, nCountColoane + 1, CByte(xmlReader.GetAttribute("ss:Index")))
                    Case XmlNodeType.EndElement
                        ' A row is complete at its end tag, whatever cells it left empty. The end
                        ' of the skipped header row starts the capture.
                        If xmlReader.Name = "Row" Then
                            If bRowData Then bNextRecord = True
                            bRowData = True
                            nCountColoane = 0
                        End If
                    ' Whitespace between elements arrives as a different node type and is ignored.
                    Case XmlNodeType.Text
                        ' The finished row is saved when the next text node arrives, not at the
                        ' end of the row, or after the loop when no text follows. Once
                        ' WorksheetOptions has been seen, reading stops right after this save.
                        If bNextRecord Then
                            Call ImportContractFurnizor(sNumar, sData, sFurnizor, nTermenDePlata, sDescriere, sDataExpirarii, nNotificareInAvans, sLocatie, bContractInDerulare, bContractDerulat, sObservatii)
                            If bImportReusit Then nContor = nContor + 1
                            bNextRecord = False
                            ' Cells left empty in the next row must not keep this row's values.
                            sNumar = "" : sData = "" : sFurnizor = "" : nTermenDePlata = 0 : sDescriere = "" : sDataExpirarii = "" : nNotificareInAvans = 0 : sLocatie = "" : bContractInDerulare = False : bContractDerulat = False : sObservatii = ""
                            If bCheckWorkSheetOptions Then
                                Exit While
                            End If
                        End If

                        ' The header row's end sets bRowData, and without a header the first
                        ' Row sets it, so text before any Row is ignored.
                        If bRowData Then
                            ' Column order is fixed: number, date, supplier, payment term,
                            ' description, expiry date, notice, location, in progress, completed,
                            ' notes. The text goes to the field of the column of its Cell, so an
                            ' empty cell leaves its field empty, 0 or False. CInt and CBool throw
                            ' on text they cannot convert, and that ends the whole import in the
                            ' Catch below.
                            Select Case nCountColoane
                                ' A cell whose content yields several text nodes keeps only the
                                ' last one, because each text node overwrites the field.
                                Case 1 : sNumar = xmlReader.Value
                                Case 2 : sData = xmlReader.Value
                                Case 3 : sFurnizor = xmlReader.Value
                                Case 4 : nTermenDePlata = CInt(xmlReader.Value)
                                Case 5 : sDescriere = xmlReader.Value
                                Case 6 : sDataExpirarii = xmlReader.Value
                                Case 7 : nNotificareInAvans = CInt(xmlReader.Value)
                                Case 8 : sLocatie = xmlReader.Value
                                ' CBool accepts "True"/"False" or a number, where nonzero means
                                ' True, so Excel's 1/0 boolean cells convert.
                                Case 9 : bContractInDerulare = CBool(xmlReader.Value)
                                Case 10 : bContractDerulat = CBool(xmlReader.Value)
                                Case 11 : sObservatii = xmlReader.Value
                                Case Else
                            End Select
                        End If
                    Case Else
                End Select
            End While

            xmlReader.Close()
            ' Rows already inserted stay in the database even if a later step fails, because each
            ' insert commits on its own connection.
            If bNextRecord Then
                Call ImportContractFurnizor(sNumar, sData, sFurnizor, nTermenDePlata, sDescriere, sDataExpirarii, nNotificareInAvans, sLocatie, bContractInDerulare, bContractDerulat, sObservatii)
                If bImportReusit Then nContor = nContor + 1
                bNextRecord = False
            End If
            System.Windows.Forms.Application.DoEvents()
            Me.Cursor = Cursors.Arrow

            ' Rows whose insert failed have already shown their own message and are not counted
            ' here.
            MsgBox("Importul datelor a fost efectuat!" + vbCrLf + "Au fost adăugate " & CStr(nContor) & " înregistrări!", vbInformation, "pelvoDor PRO")
            Me.Close()
        Catch ex As Exception
            If xmlReader IsNot Nothing Then
                xmlReader.Close()
            End If
            System.Windows.Forms.Application.DoEvents()
            Me.Cursor = Cursors.Arrow

            MsgBox("Error: " + vbCrLf + ex.Message, vbExclamation, "pelvoDor PRO")
            Me.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Builds a parameterized INSERT for one contract and runs it on a fresh connection. The date
    ''' strings are converted here rather than during parsing, so a bad or empty date fails only
    ''' this row: the error is shown, bImportReusit stays False and the import goes on.
    ''' </summary>
    Private Sub ImportContractFurnizor(ByVal sNumar As String, ByVal sData As String, ByVal sFurnizor As String, ByVal nTermenDePlata As Integer, ByVal sDescriere As String, ByVal sDataExpirarii As String, _
            ByVal nNotificareInAvans As Integer, ByVal sLocatie As String, ByVal bContractInDerulare As Boolean, ByVal bContractDerulat As Boolean, ByVal sObservatii As String)

        Dim strConnectionString As String = My.Settings.pelvoDorConnectionString
        Dim cnn As SqlConnection
        Dim cmdInsertCmd As New SqlCommand
        Dim dtNULL As SqlDateTime = SqlDateTime.Null


        Me.Cursor = Cursors.WaitCursor
        ' Reset before anything can fail, so any exception leaves the row uncounted.
        bImportReusit = False
        cnn = New SqlConnection(strConnectionString)
        Try
            Dim mySQLCmd As String
            'Open connection
            cnn.Open()

            'Insert Cmd
            cmdInsertCmd.Connection = cnn
            ' NumeScan and Scan have no spreadsheet column and get empty values; ModificatDe and
            ' DataOraModificare come from the current user and the clock.
            cmdInsertCmd.CommandText = "INSERT INTO ContracteFurnizori " & _
                    "(Numar, Data, Furnizor, TermenDePlata, Descriere, DataExpirarii, NotificareInAvans, NumeScan, Scan, Locatie, ContractInDerulare, ContractDerulat, Observatii, ModificatDe, DataOraModificare) " & _
                    "VALUES (@Numar, @Data, @Furnizor, @TermenDePlata, @Descriere, @DataExpirarii, @NotificareInAvans, @NumeScan, @Scan, @Locatie, @ContractInDerulare, @ContractDerulat, @Observatii, @ModificatDe, @DataOraModificare)"
            ' The source column argument only matters when the command runs through a DataAdapter;
            ' here each Value is set directly.
            cmdInsertCmd.Parameters.Add("@Numar", SqlDbType.VarChar, 50, "Numar")
            cmdInsertCmd.Parameters("@Numar").Value = sNumar
            cmdInsertCmd.Parameters.Add("@Data", SqlDbType.SmallDateTime)
            ' CType parses with the current culture. An empty cell gives "" and throws, and a date
            ' outside the smalldatetime range fails at ExecuteNonQuery.
            cmdInsertCmd.Parameters("@Data").Value = CType(sData, Date)
            cmdInsertCmd.Parameters.Add("@Furnizor", SqlDbType.NVarChar, 150, "Furnizor")
            cmdInsertCmd.Parameters("@Furnizor").Value = sFurnizor
            cmdInsertCmd.Parameters.Add("@TermenDePlata", SqlDbType.Int, 4, "TermenDePlata")
            cmdInsertCmd.Parameters("@TermenDePlata").Value = nTermenDePlata
            ' A size of -1 declares nvarchar(max).
            cmdInsertCmd.Parameters.Add("@Descriere", SqlDbType.NVarChar, -1, "Descriere")
            cmdInsertCmd.Parameters("@Descriere").Value = sDescriere
            cmdInsertCmd.Parameters.Add("@DataExpirarii", SqlDbType.SmallDateTime)
            cmdInsertCmd.Parameters("@DataExpirarii").Value = CType(sDataExpirarii, Date)
            cmdInsertCmd.Parameters.Add("@NotificareInAvans", SqlDbType.Int, 4, "NotificareInAvans")
            cmdInsertCmd.Parameters("@NotificareInAvans").Value = nNotificareInAvans
            cmdInsertCmd.Parameters.Add("@NumeScan", SqlDbType.NVarChar, 150, "NumeScan")
            cmdInsertCmd.Parameters("@NumeScan").Value = ""
            cmdInsertCmd.Parameters.Add("@Scan", SqlDbType.Image, 0, "Scan")
            ' A new MemoryStream has a zero-length buffer, so Scan receives an empty byte array
            ' rather than NULL.
            Dim FS As New MemoryStream
            Dim contents As Byte() = FS.GetBuffer
            cmdInsertCmd.Parameters("@Scan").Value = contents
            FS.Close()
            cmdInsertCmd.Parameters.Add("@Locatie", SqlDbType.NVarChar, 100, "Locatie")
            cmdInsertCmd.Parameters("@Locatie").Value = sLocatie
            cmdInsertCmd.Parameters.Add("@ContractInDerulare", SqlDbType.Bit, 1, "ContractInDerulare")
            cmdInsertCmd.Parameters("@ContractInDerulare").Value = bContractInDerulare
            cmdInsertCmd.Parameters.Add("@ContractDerulat", SqlDbType.Bit, 1, "ContractDerulat")
            cmdInsertCmd.Parameters("@ContractDerulat").Value = bContractDerulat
            cmdInsertCmd.Parameters.Add("@Observatii", SqlDbType.NVarChar, -1, "Observatii")
            cmdInsertCmd.Parameters("@Observatii").Value = sObservatii
            cmdInsertCmd.Parameters.Add("@ModificatDe", SqlDbType.NVarChar, 150, "ModificatDe")
            cmdInsertCmd.Parameters("@ModificatDe").Value = General.sUtilizatorCurent
            cmdInsertCmd.Parameters.Add("@DataOraModificare", SqlDbType.SmallDateTime)
            ' smalldatetime stores minutes only, so the seconds of Now are rounded away.
            cmdInsertCmd.Parameters("@DataOraModificare").Value = Now
            cmdInsertCmd.ExecuteNonQuery()
            bImportReusit = True

            Me.Cursor = Cursors.Arrow
        Catch ex As Exception
            Me.Cursor = Cursors.Arrow
            ' This shows one message per failing row and then returns, so the caller's loop
            ' continues with the next row.
            MsgBox("Eroare (ImportContractFurnizor): " & vbCrLf & "Sursă: " & ex.Source & vbCrLf & "Mesaj: " & ex.Message, MsgBoxStyle.Exclamation + MsgBoxStyle.DefaultButton1, "Eroare la conexiune!")
        Finally
            ' Runs after both success and failure, so each call's connection and command are
            ' released before the next row opens new ones.
            cnn.Close()
            cnn.Dispose()
            cmdInsertCmd.Dispose()
        End Try
    End Sub

End Class
