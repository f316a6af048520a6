' Imports employee rows from an Excel XML Spreadsheet file into the Angajati table, one INSERT per
' row. Button4 puts the chosen path in TextBox1. Button2 streams the file with XmlTextReader and
' tracks Row and Cell elements, so each cell's text lands in one of fifteen fields by its column
' number. Each completed row goes to ImportListaAngajati, which runs a parameterized INSERT and
' reports the outcome through bImportReusit; the caller reads that field right after each call.
' Once reading starts, the employee list on frmAngajati is refilled and the form closes, whether
' the import succeeded or failed.
Imports System.Xml
Imports System.Data.SqlTypes
Imports System.Data.SqlClient
Imports System.IO

Public Class frmAngajatiImp
    ''' <summary>
    ''' Set to False at the start of every ImportListaAngajati call and to True only after its
    ''' ExecuteNonQuery returns. It is meaningful only when read right after a call.
    ''' </summary>
    Private bImportReusit As Boolean = False

    ''' <summary>
    ''' Disposing on close means this instance can't be shown again. Every path through Button2 that
    ''' gets past the empty-path check ends in Close.
    ''' </summary>
    Private Sub frmAngajatiImp_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Me.Dispose()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Close()
    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        ' Only .xml files are offered. The parser expects SpreadsheetML, where a table's rows are
        ' Row elements holding Cell elements whose text is the value.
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

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        ' Only an empty path is rejected here. A missing or unreadable file fails inside the Try
        ' below, and the outer Catch reports it and closes the form.
        If TextBox1.Text = "" Then
            MsgBox("Selectaţi fişierul de importat!", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "Atenţie!")
            General.FlashTextBox(TextBox1)
        Else
            Dim iContorImp As Integer = 0

            ' bRowOK means cell text is being captured. bValueOK means a completed row waits to be
            ' inserted. bTable records that the first Row has been seen.
            Dim bRowOK As Boolean = False
            Dim bValueOK As Boolean = False
            Dim bSkip1Row As Boolean = False
            Dim bWorksheetOptions As Boolean = False
            Dim bTable As Boolean = False
            ' Counts the columns of one row, so a Byte is enough.
            Dim i As Byte = 0
            Dim sNumePrenume, sFunctia, sNrMarca, sCIBI_Seria, sCIBI_Numarul, sCNP, sAdresa, sTelefonFix, sTelefonMobil, sEmail, sPC_Seria, sPC_Categoria As String
            sNumePrenume = ""
            sFunctia = ""
            sNrMarca = ""
            sCIBI_Seria = ""
            sCIBI_Numarul = ""
            sCNP = ""
            sAdresa = ""
            sTelefonFix = ""
            sTelefonMobil = ""
            sEmail = ""
            ' Column 11 is the only Boolean field. Every other column is kept as text until the
            ' insert.
            Dim bPC_Check As Boolean = False
            sPC_Seria = ""
            sPC_Categoria = ""
            Dim sPC_DataElib, sMentiuni As String
            sPC_DataElib = ""
            sMentiuni = ""

            ' When checked, the first row is treated as a header and is never inserted.
            If CheckBox1.Checked = True Then
                bSkip1Row = True
            Else
                bSkip1Row = False
            End If
            Dim rReader As XmlTextReader = Nothing
            Try
                Cursor = Cursors.WaitCursor
                bRowOK = False
                bValueOK = False
                i = 0

                rReader = New XmlTextReader(TextBox1.Text)
                ' With no resolver, the reader fetches no external DTD or entity that the file
                ' references.
                rReader.XmlResolver = Nothing
                Do While rReader.Read
                    Select Case rReader.NodeType
                        ' The column counter is a Byte, so an ss:Index above 255, or a 256th cell
                        ' in a row, overflows. That aborts the rest of the import through the
                        ' outer Catch, and rows already inserted stay in the table.
                        Case XmlNodeType.Element
                            If rReader.Name = "WorksheetOptions" Then bWorksheetOptions = True

                            ' Only the first Row in the file sets bTable. Every later row is
                            ' handled by the end-tag logic below.
                            If rReader.Name = "Row" And bTable = False Then
                                bTable = True
                                If bSkip1Row = False Then bRowOK = True
                            End If
                            ' Each Cell element is one column. After omitted empty cells, ss:Index
                            ' gives the column of the next one.
                            If rReader.Name = "Cell" Then i = If(rReader.GetAttribute("ss:Index") Is Nothing, i + 1, CByte(rReader.GetAttribute("ss:Index")))
                        Case XmlNodeType.EndElement
                            ' A row is complete at its end tag, whatever cells it left empty. The
                            ' end of the skipped header row starts the capture.
                            If rReader.Name = "Row" Then
                                ' Example with the header skipped: the header's end tag finds
                                ' bRowOK False, so it only sets bRowOK. The first data row's end
                                ' tag finds bRowOK True and marks that row ready.
                                If bRowOK = True Then bValueOK = True
                                bRowOK = True
                                i = 0
                            End If
                        Case XmlNodeType.Text
                            ' The insert runs on the first text node after a row's end tag, before
                            ' that node is read. The same node then becomes a value of the next
                            ' row. A last row that no text follows is saved after the loop.
                            If bValueOK = True Then
                                ' Example: row A is ready, and the text "Popescu" of row B's first
                                ' cell arrives. A is inserted here, the fields are cleared, and
                                ' "Popescu" is then stored below under column 1, which row B's
                                ' Cell already set.
                                ImportListaAngajati(sNumePrenume, sFunctia, sNrMarca, sCIBI_Seria, sCIBI_Numarul, sCNP, sAdresa, sTelefonFix, sTelefonMobil, sEmail, bPC_Check, sPC_Seria, sPC_Categoria, sPC_DataElib, sMentiuni)
                                ' ImportListaAngajati shows its own error and does not throw, so
                                ' only the rows it reports as inserted are counted.
                                If bImportReusit Then iContorImp += 1
                                bValueOK = False
                                ' Cells left empty in the next row must not keep this row's values.
                                sNumePrenume = "" : sFunctia = "" : sNrMarca = "" : sCIBI_Seria = "" : sCIBI_Numarul = "" : sCNP = "" : sAdresa = "" : sTelefonFix = "" : sTelefonMobil = "" : sEmail = "" : bPC_Check = False : sPC_Seria = "" : sPC_Categoria = "" : sPC_DataElib = "" : sMentiuni = ""
                                ' WorksheetOptions follows the Table in SpreadsheetML. The first
                                ' text node inside it therefore flushes the last row and stops
                                ' reading, and nothing after it in the file is read.
                                If bWorksheetOptions = True Then Exit Do
                            End If

                            ' The text goes to the field of the column of its Cell, so an empty
                            ' cell leaves its field empty or False. Without a header, bRowOK is
                            ' set at the first Row; with it, at the end of the header row.
                            If bRowOK = True Then
                                ' Columns above 15 are ignored. If a cell's content produces
                                ' several text nodes, each one overwrites the last, so only the
                                ' final text is kept.
                                Select Case i
                                    Case 1
                                        sNumePrenume = rReader.Value.ToString
                                    Case 2
                                        sFunctia = rReader.Value.ToString
                                    Case 3
                                        sNrMarca = rReader.Value.ToString
                                    Case 4
                                        sCIBI_Seria = rReader.Value.ToString
                                    Case 5
                                        sCIBI_Numarul = rReader.Value.ToString
                                    Case 6
                                        sCNP = rReader.Value.ToString
                                    Case 7
                                        sAdresa = rReader.Value.ToString
                                    Case 8
                                        sTelefonFix = rReader.Value.ToString
                                    Case 9
                                        sTelefonMobil = rReader.Value.ToString
                                    Case 10
                                        sEmail = rReader.Value.ToString
                                    Case 11
                                        ' This text must convert to Boolean, such as True, False
                                        ' or a number. Any other text throws and aborts the rest
                                        ' of the import through the outer Catch.
                                        bPC_Check = CType(rReader.Value.ToString, Boolean)
                                    Case 12
                                        sPC_Seria = rReader.Value.ToString
                                    Case 13
                                        sPC_Categoria = rReader.Value.ToString
                                    Case 14
                                        sPC_DataElib = rReader.Value.ToString
                                    Case 15
                                        sMentiuni = rReader.Value.ToString
                                End Select
                            End If
                    End Select
                Loop
                ' Reached only when the loop ends normally, either at the end of the file or
                ' through Exit Do.
                rReader.Close()
                ' Flushes a last row that no text node followed, for example when the options
                ' section holds no text at all.
                If bValueOK = True Then
                    ImportListaAngajati(sNumePrenume, sFunctia, sNrMarca, sCIBI_Seria, sCIBI_Numarul, sCNP, sAdresa, sTelefonFix, sTelefonMobil, sEmail, bPC_Check, sPC_Seria, sPC_Categoria, sPC_DataElib, sMentiuni)
                    If bImportReusit Then iContorImp += 1
                    bValueOK = False
                End If

                Try
                    ' Refills frmAngajati's Angajati table so its list shows the new rows. If this
                    ' fails, the form still closes but the count message is skipped.
                    frmAngajati.AngajatiTableAdapter.Fill(frmAngajati.DsAngajati.Angajati)
                Catch exc As Exception
                    MsgBox("Eroare: " & exc.Message & vbCrLf & "Verificaţi setările serverului din opţiunile aplicaţiei!", MsgBoxStyle.Exclamation, "pelvoDor PRO")
                    Me.Close()
                    Exit Sub
                End Try

                ' Processes pending window messages so the refilled list can repaint before the
                ' modal message box blocks.
                Application.DoEvents()
                Cursor = Cursors.Arrow
                ' iContorImp counts only the rows that ImportListaAngajati reported as inserted.
                ' It can therefore be lower than the number of rows read.
                MsgBox("Importul datelor a fost efectuat!" & vbCrLf & "Au fost adăugate " & CStr(iContorImp) & " înregistrări!", MsgBoxStyle.Information, "pelvoDor PRO")
                Me.Close()
            Catch exc As Exception
                ' Rows inserted before the failure stay in the table, and the list is still
                ' refilled so they show.
                If rReader IsNot Nothing Then rReader.Close()
                Try
                    frmAngajati.AngajatiTableAdapter.Fill(frmAngajati.DsAngajati.Angajati)
                Catch exc2 As Exception
                    MsgBox("Eroare: " & exc2.Message & vbCrLf & "Verificaţi setările serverului din opţiunile aplicaţiei!", MsgBoxStyle.Exclamation, "pelvoDor PRO")
                    Me.Close()
                End Try

                Application.DoEvents()
                Cursor = Cursors.Arrow
                MsgBox("Error: " & vbCrLf & exc.Message, MsgBoxStyle.Exclamation, "pelvoDor PRO")
                Me.Close()
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Inserts one employee row on its own connection, which it opens and closes on every call.
    ''' Errors are shown in a message box and swallowed, so a file with many bad rows shows one box
    ''' per row.
    ''' </summary>
    Private Sub ImportListaAngajati(ByVal sNumePrenume As String, ByVal sFunctia As String, ByVal sNrMarca As String, ByVal sCIBI_Seria As String, ByVal sCIBI_Numarul As String, ByVal sCNP As String, ByVal sAdresa As String, ByVal sTelefonFix As String, ByVal sTelefonMobil As String, ByVal sEmail As String, ByVal bPC_Check As Boolean, ByVal sPC_Seria As String, ByVal sPC_Categoria As String, ByVal sPC_DataElib As String, ByVal sMentiuni As String)
        Dim m_sConnString As String = My.Settings.pelvoDorConnectionString
        Dim sqlCmd As New SqlCommand()
        Dim dtNULL As SqlDateTime = SqlDateTime.Null

        Cursor = Cursors.WaitCursor
        ' Reset before anything can fail, so a throw anywhere below leaves it False.
        bImportReusit = False

        Dim m_sqlConn As New SqlConnection(m_sConnString)

        Try
            m_sqlConn.Open()
            sqlCmd.Connection = m_sqlConn

            '//INSERT
            sqlCmd.CommandText = "INSERT INTO Angajati (NumePrenume, Functia, NrMarca, CIBI_Seria, CIBI_Numarul, CNP, Adresa, TelefonFix, TelefonMobil, Email, PC_Check, PC_Seria, PC_Categoria, PC_DataElib, Poza, Mentiuni, ImagineCI, ImaginePC, ModificatDe, DataOraModificare) VALUES (@NumePrenume, @Functia, @NrMarca, @CIBI_Seria, @CIBI_Numarul, @CNP, @Adresa, @TelefonFix, @TelefonMobil, @Email, @PC_Check, @PC_Seria, @PC_Categoria, @PC_DataElib, @Poza, @Mentiuni, @ImagineCI, @ImaginePC, @ModificatDe, @DataOraModificare)"

            ' Text fields are sent as given, so an empty cell stores an empty string, not NULL.
            sqlCmd.Parameters.Add("@NumePrenume", SqlDbType.NVarChar, 200, "NumePrenume")
            sqlCmd.Parameters("@NumePrenume").Value = sNumePrenume
            sqlCmd.Parameters.Add("@Functia", SqlDbType.NVarChar, 150, "Functia")
            sqlCmd.Parameters("@Functia").Value = sFunctia
            sqlCmd.Parameters.Add("@NrMarca", SqlDbType.VarChar, 50, "NrMarca")
            sqlCmd.Parameters("@NrMarca").Value = sNrMarca
            sqlCmd.Parameters.Add("@CIBI_Seria", SqlDbType.VarChar, 50, "CIBI_Seria")
            sqlCmd.Parameters("@CIBI_Seria").Value = sCIBI_Seria
            sqlCmd.Parameters.Add("@CIBI_Numarul", SqlDbType.VarChar, 50, "CIBI_Numarul")
            sqlCmd.Parameters("@CIBI_Numarul").Value = sCIBI_Numarul
            sqlCmd.Parameters.Add("@CNP", SqlDbType.VarChar, 50, "CNP")
            sqlCmd.Parameters("@CNP").Value = sCNP
            sqlCmd.Parameters.Add("@Adresa", SqlDbType.NVarChar, 250, "Adresa")
            sqlCmd.Parameters("@Adresa").Value = sAdresa
            sqlCmd.Parameters.Add("@TelefonFix", SqlDbType.VarChar, 50, "TelefonFix")
            sqlCmd.Parameters("@TelefonFix").Value = sTelefonFix
            sqlCmd.Parameters.Add("@TelefonMobil", SqlDbType.VarChar, 50, "TelefonMobil")
            sqlCmd.Parameters("@TelefonMobil").Value = sTelefonMobil
            sqlCmd.Parameters.Add("@Email", SqlDbType.NVarChar, 100, "Email")
            sqlCmd.Parameters("@Email").Value = sEmail
            sqlCmd.Parameters.Add("@PC_Check", SqlDbType.Bit, 1, "PC_Check")
            sqlCmd.Parameters("@PC_Check").Value = bPC_Check
            sqlCmd.Parameters.Add("@PC_Seria", SqlDbType.VarChar, 50, "PC_Seria")
            sqlCmd.Parameters("@PC_Seria").Value = sPC_Seria
            sqlCmd.Parameters.Add("@PC_Categoria", SqlDbType.VarChar, 50, "PC_Categoria")
            sqlCmd.Parameters("@PC_Categoria").Value = sPC_Categoria
            sqlCmd.Parameters.Add("@PC_DataElib", SqlDbType.SmallDateTime) 'sPC_DataElib
            ' An empty cell or a value of one character, such as the export's "-", stores NULL.
            ' Any longer value is parsed as a date with the current culture. A parse failure is
            ' caught inside ImportListaAngajati, so only that row is lost.
            If sPC_DataElib.Length > 1 Then
                sqlCmd.Parameters("@PC_DataElib").Value = CType(sPC_DataElib, Date)
            Else
                sqlCmd.Parameters("@PC_DataElib").Value = dtNULL
            End If

            ' A new MemoryStream has a zero-length buffer. Poza, ImagineCI and ImaginePC therefore
            ' receive an empty byte array rather than NULL.
            Dim ms As MemoryStream = New MemoryStream()
            Dim mb As Byte() = ms.GetBuffer()

            sqlCmd.Parameters.Add("@Poza", SqlDbType.Image, 0, "Poza")
            sqlCmd.Parameters("@Poza").Value = mb
            ms.Close()

            ' A size of -1 maps this parameter to nvarchar(max).
            sqlCmd.Parameters.Add("@Mentiuni", SqlDbType.NVarChar, -1, "Mentiuni")
            sqlCmd.Parameters("@Mentiuni").Value = sMentiuni
            sqlCmd.Parameters.Add("@ImagineCI", SqlDbType.Image, 0, "ImagineCI")
            sqlCmd.Parameters("@ImagineCI").Value = mb
            sqlCmd.Parameters.Add("@ImaginePC", SqlDbType.Image, 0, "ImaginePC")
            sqlCmd.Parameters("@ImaginePC").Value = mb
            sqlCmd.Parameters.Add("@ModificatDe", SqlDbType.VarChar, 150, "ModificatDe")
            sqlCmd.Parameters("@ModificatDe").Value = sUtilizatorCurent
            sqlCmd.Parameters.Add("@DataOraModificare", SqlDbType.SmallDateTime)
            ' The time drops fractions of a second.
            ' SmallDateTime keeps minutes only. For example, 14:30:29 becomes 14:30 and 14:30:30
            ' becomes 14:31.
            sqlCmd.Parameters("@DataOraModificare").Value = AcumLaSecunda()

            ' Each row is its own statement with no transaction. A row commits on its own, and a
            ' later failure does not undo it.
            sqlCmd.ExecuteNonQuery()
            bImportReusit = True

            Cursor = Cursors.Arrow
        Catch exc As Exception
            Cursor = Cursors.Arrow
            MsgBox("Eroare (ImportListaAngajati): " & vbCrLf & "Sursă: " & exc.Source & vbCrLf & "Mesaj: " & exc.Message, MsgBoxStyle.Exclamation, "Eroare la conexiune!")
        Finally
            ' Runs on both the success and the error path, so each row's connection and command
            ' are released before the next row opens new ones.
            m_sqlConn.Close()
            m_sqlConn.Dispose()
            sqlCmd.Dispose()
        End Try
    End Sub
End Class
