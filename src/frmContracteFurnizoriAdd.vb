' Adds a new supplier contract or edits the one selected in the main window's grid. It reads the
' row into the controls, saves them to the ContracteFurnizori table with SqlClient, and can store,
' open or remove an attached file. FormType chooses the mode, and the caller must set it before
' the form loads. In edit mode the contract ID is always taken from the first selected cell of
' frmMain.DataGridView16, so that selection must not change while the form is open. The attachment
' is saved by a separate UPDATE only when bAdaugaNewScan is set. If any save step fails it sets
' bNotOK, which stops the later steps.
Imports System.Data.SqlClient
Imports System.IO

Public Class frmContracteFurnizoriAdd
    ''' <summary>
    ''' Declared without a type, so it is an Object holding a Boolean. In edit mode it is True after
    ''' a file is picked or the attachment is removed, and it decides whether the save also calls
    ''' UpdateScan.
    ''' </summary>
    Dim bAdaugaNewScan = False
    ''' <summary>
    ''' Reset by the save button, set only by the Catch blocks of the three save routines, and
    ''' checked after each one to stop the next step.
    ''' </summary>
    Dim bNotOK As Boolean
    ''' <summary>
    ''' 0 means add and 1 means edit. Any other value loads nothing and saves nothing, yet the save
    ''' button still closes with OK.
    ''' </summary>
    Public FormType As Integer

    Private Sub InitializareForma()
        ' In add mode the last-modified labels are hidden, and Label51 is given the current user
        ' name.
        If FormType = 0 Then
            Button2.Text = "&Adaugă"
            Me.Text = "Adaugă contract furnizor"
            Label51.Text = sUtilizatorCurent
            Label55.Visible = False
            Label51.Visible = False
            Label43.Visible = False
        ElseIf FormType = 1 Then
            Button2.Text = "&Modifică"
            Me.Text = "Modifică contract furnizor"
        End If
    End Sub

    ''' <summary>
    ''' The supplier list is filled before the record is read, so the saved supplier name can be put
    ''' into ComboBox4's text.
    ''' </summary>
    Private Sub LoadData()
        ' Populare combobox Furnizori
        PopuleazaComboBoxCuFurnizori(ComboBox4)

        ' Preluare detalii inregistrare daca modific
        If FormType = 1 Then
            GetInregistrareInfo()
        End If
    End Sub

    ''' <summary>
    ''' Only edit mode calls this. Columns are read by position, so the SELECT list and the Item
    ''' indexes must stay in the same order.
    ''' </summary>
    Private Sub GetInregistrareInfo()
        Dim myConnString As String = My.Settings.pelvoDorConnectionString
        Dim mySQLConn As SqlConnection
        Dim mySQLComm As New SqlCommand

        Me.Cursor = Cursors.WaitCursor
        mySQLConn = New SqlConnection(myConnString)

        Try
            mySQLConn.Open()
            mySQLComm = mySQLConn.CreateCommand

            mySQLComm.CommandText = "SELECT Numar, Data, Furnizor, TermenDePlata, Descriere, DataExpirarii, NotificareInAvans, NumeScan, Locatie, ContractInDerulare, ContractDerulat, Observatii, ModificatDe, DataOraModificare FROM ContracteFurnizori WHERE ContractID=@ContractID"
            ' AddWithValue takes its SQL type from the cell value's runtime type. The cell must
            ' hold the ContractID.
            mySQLComm.Parameters.AddWithValue("@ContractID", frmMain.DataGridView16.SelectedCells(0).Value)

            Dim mySQLReader As SqlDataReader
            mySQLReader = mySQLComm.ExecuteReader()

            ' Filtering on ContractID gives zero or one row. With no row, every control keeps its
            ' default.
            Do While mySQLReader.Read()
                TextBox7.Text = mySQLReader.Item(0).ToString
                ' Setting the start date fires DateTimePicker2_ValueChanged, which may recompute
                ' the expiry. Expiry is assigned afterwards, so the stored value wins.
                DateTimePicker2.Value = mySQLReader.Item(1)
                ComboBox4.Text = mySQLReader.Item(2).ToString
                ' A DBNull here or in any date column throws. The Catch then shows the error, and
                ' controls filled before that column keep their new values.
                NumericUpDown2.Value = CInt(mySQLReader.Item(3))
                TextBox4.Text = mySQLReader.Item(4).ToString
                DateTimePicker1.Value = mySQLReader.Item(5)
                NumericUpDown3.Value = CInt(mySQLReader.Item(6))
                TextBox5.Text = mySQLReader.Item(7).ToString
                TextBox1.Text = mySQLReader.Item(8).ToString
                ' Column 9 maps to RadioButton2 (ContractInDerulare) and column 10 to RadioButton1
                ' (ContractDerulat). The same pairing is used when saving.
                RadioButton2.Checked = mySQLReader.Item(9)
                RadioButton1.Checked = mySQLReader.Item(10)
                TextBox3.Text = mySQLReader.Item(11).ToString
                Label51.Text = mySQLReader.Item(12).ToString
                Label55.Text = mySQLReader.Item(13).ToString
            Loop

            mySQLReader.Close()

            Me.Cursor = Cursors.Arrow

        Catch ex As Exception
            Me.Cursor = Cursors.Arrow
            MsgBox("Eroare (GetInregistrareInfo): " & vbCrLf & "Sursă: " & ex.Source & vbCrLf & "Mesaj: " & ex.Message, MsgBoxStyle.Exclamation, "autoMinder")
        Finally
            mySQLConn.Close()
            mySQLConn.Dispose()
            mySQLComm.Dispose()
        End Try
    End Sub

    Private Sub frmContracteFurnizoriAdd_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' The form disposes itself as it closes, so this instance cannot be shown again.
        Me.Dispose()
    End Sub

    Private Sub frmContracteFurnizoriAdd_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Both pickers are set to day.month.year with SetZeroTime before InitializareForma and
        ' LoadData run. Values loaded later land on pickers that are already formatted.
        PreiaNumereleTastate(Me)
        DateTimePicker1.Format = DateTimePickerFormat.Custom
        DateTimePicker1.CustomFormat = "dd.MM.yyyy"
        SetZeroTime(DateTimePicker1)

        DateTimePicker2.Format = DateTimePickerFormat.Custom
        DateTimePicker2.CustomFormat = "dd.MM.yyyy"
        SetZeroTime(DateTimePicker2)

        InitializareForma()
        LoadData()
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Me.Close()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        ' An empty contract number or an empty supplier stops the save and returns focus to the
        ' field.
        If TextBox7.Text = "" Then
            MsgBox("Introduceţi numărul contractului!", MsgBoxStyle.Exclamation, "pelvoDor PRO")
            TextBox7.Focus()
            FlashTextBox(TextBox7)
            Exit Sub
        End If

        If ComboBox4.Text = "" Then
            MsgBox("Introduceţi furnizorul contractului!", MsgBoxStyle.Exclamation, "pelvoDor PRO")
            ComboBox4.Focus()
            FlashComboBox(ComboBox4)
            Exit Sub
        End If

        ' Cleared here so a failure from an earlier attempt does not block this one.
        bNotOK = False
        If FormType = 0 Then
            ' In add mode the whole row and the attachment go in one INSERT. TextBox6 holds the
            ' full path of the file to read, and TextBox5 its bare name.
            InsertContractFurnizor(TextBox7.Text, DateTimePicker2.Value, ComboBox4.Text, NumericUpDown2.Value, TextBox4.Text, DateTimePicker1.Value, NumericUpDown3.Value, TextBox5.Text, TextBox6.Text, TextBox1.Text, RadioButton2.Checked, RadioButton1.Checked, TextBox3.Text)
            If bNotOK = True Then Exit Sub
            ' The operation log entry is written only after the INSERT succeeds. It is labelled
            ' with the number, a slash and the date text.
            InsertOperatiune("Adăugare contract furnizor", "contract", TextBox7.Text & "/" & DateTimePicker2.Text)
        ElseIf FormType = 1 Then
            ' The edit UPDATE leaves the attachment columns alone. A changed or removed attachment
            ' is written next by UpdateScan.
            UpdateContractFurnizor(TextBox7.Text, DateTimePicker2.Value, ComboBox4.Text, NumericUpDown2.Value, TextBox4.Text, DateTimePicker1.Value, NumericUpDown3.Value, TextBox1.Text, RadioButton2.Checked, RadioButton1.Checked, TextBox3.Text)
            If bNotOK = True Then Exit Sub
            If bAdaugaNewScan = True Then
                UpdateScan()
                If bNotOK = True Then Exit Sub
            End If
            InsertOperatiune("Modificare contract furnizor", "contract", TextBox7.Text & "/" & DateTimePicker2.Text)
        End If

        ' Setting DialogResult closes a form shown with ShowDialog. A failed save exits earlier,
        ' so the form stays open with the user's input.
        Me.DialogResult = Windows.Forms.DialogResult.OK
    End Sub

    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button7.Click
        ' The chosen file is only remembered here. Its bytes are read at save time, so the file
        ' must still exist at that path when saving.
        OpenFileDialog1.FileName = ""
        OpenFileDialog1.Title = "Alege atașament"
        OpenFileDialog1.InitialDirectory = Application.StartupPath
        OpenFileDialog1.Filter = "Fișiere PDF (*.pdf)|*.pdf|Orice fișier (*.*)|*.*"
        OpenFileDialog1.FilterIndex = 1
        OpenFileDialog1.RestoreDirectory = True

        If OpenFileDialog1.ShowDialog() = DialogResult.OK Then
            Try
                TextBox6.Text = OpenFileDialog1.FileName
                TextBox5.Text = Path.GetFileName(OpenFileDialog1.FileName)
                bAdaugaNewScan = True
            Catch ex As Exception
                MessageBox.Show("A apărut o eroare în timp ce încercăm să deschid fişierul!" & vbCrLf & ex.Message, "Eroare la deschidere", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
            End Try
        End If
    End Sub

    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        ' TextBox5 (the stored or chosen name) decides whether an attachment exists. TextBox6 is
        ' non-empty only when a local file was picked in this session.
        If TextBox5.Text <> "" Then
            If FormType = 0 Then
                System.Diagnostics.Process.Start(TextBox6.Text)
            Else
                ' In edit mode a file picked now is opened from disk. Otherwise the stored bytes
                ' are fetched and written to a temporary file.
                If TextBox6.Text <> "" Then
                    System.Diagnostics.Process.Start(TextBox6.Text)
                Else
                    Dim mySQLConn As SqlConnection = Nothing
                    Try
                        ' The stored file name's extension gives a path different from the temp file
                        ' just created, and the extension decides which program Process.Start opens.
                        Dim FilePath As String = System.IO.Path.GetTempFileName() & Path.GetExtension(TextBox5.Text)
                        Dim myConnString As String = My.Settings.pelvoDorConnectionString
                        Dim mySQLComm As New SqlCommand

                        mySQLConn = New SqlConnection(myConnString)
                        mySQLConn.Open()
                        mySQLComm = mySQLConn.CreateCommand

                        ' This query builds the ID into the SQL text, and CInt throws if the cell
                        ' is not numeric.
                        mySQLComm.CommandText = "SELECT Scan FROM ContracteFurnizori WHERE ContractID=" & CInt(frmMain.DataGridView16.SelectedCells(0).Value)
                        ' ExecuteScalar returns Nothing when no row matches, and then nothing is
                        ' opened.
                        Dim b As Byte() = mySQLComm.ExecuteScalar()

                        If Not b Is Nothing Then

                            ' OpenOrCreate creates the file at the new temporary path, and the
                            ' stored bytes are written into it before it is opened.
                            Using fs As New FileStream(FilePath, FileMode.OpenOrCreate, FileAccess.Write)
                                fs.Write(b, 0, b.Length)
                                fs.Flush()
                                fs.Close()
                            End Using

                            ' The file is left in the temp folder after the program starts it.
                            System.Diagnostics.Process.Start(FilePath)
                        End If

                        mySQLConn.Close()

                    Catch ex As Exception
                        MsgBox(ex.Message)
                    Finally
                        If mySQLConn IsNot Nothing Then mySQLConn.Dispose()
                    End Try
                End If
            End If
        Else
            MsgBox("Nu există niciun fişier ataşat!", MsgBoxStyle.Exclamation, "pelvoDor PRO")
        End If
    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        If TextBox5.Text <> "" Then
            Dim Result As Integer = MsgBox("Sunteţi sigur că doriţi să ştergeţi fişierul ataşat contractului?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "Şterge")
            If Result = MsgBoxResult.Yes Then
                ' In add mode, clearing both boxes is enough, because the INSERT stores DBNull
                ' when TextBox6 is empty.
                If FormType = 0 Then
                    TextBox5.Text = ""
                    TextBox6.Text = ""
                    bAdaugaNewScan = False
                Else
                    TextBox5.Text = ""
                    TextBox6.Text = ""
                    ' In edit mode the flag makes the save call UpdateScan with empty boxes, which
                    ' writes an empty name and a zero-length byte array.
                    bAdaugaNewScan = True
                End If
            End If
        Else
            MsgBox("Nu există niciun fişier ataşat!", MsgBoxStyle.Exclamation, "pelvoDor PRO")
            Exit Sub
        End If
    End Sub

    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        ' Detalii furnizor
        bSelectButt = True
        ' The shared arr is cleared and bSelectButt is set around the modal frmFurnizori call.
        ' Afterwards, the first item of arr, if any, becomes the supplier. The flag is reset even
        ' when nothing was returned.
        arr.Clear()
        frmFurnizori.ShowDialog()
        If arr.Count > 0 Then
            ComboBox4.Text = arr(0)
        End If
        bSelectButt = False
    End Sub

    Private Sub DateTimePicker2_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles DateTimePicker2.ValueChanged
        ' The expiry follows the contract date by the chosen period. With no period button
        ' checked, the expiry is left as it is. AddMonths clamps to the month's last day, so a
        ' 31st plus three months landing in a 30-day month gives the 30th.
        If RadioButton10.Checked = True Then
            DateTimePicker1.Value = DateTimePicker2.Value.AddMonths(3)
        ElseIf RadioButton9.Checked = True Then
            DateTimePicker1.Value = DateTimePicker2.Value.AddMonths(6)
        ElseIf RadioButton8.Checked = True Then
            DateTimePicker1.Value = DateTimePicker2.Value.AddMonths(9)
        ElseIf RadioButton7.Checked = True Then
            DateTimePicker1.Value = DateTimePicker2.Value.AddMonths(12)
        End If
    End Sub

    Private Sub RadioButton10_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton10.CheckedChanged
        ' CheckedChanged also fires when a button is unchecked. Switching periods runs two of
        ' these handlers, and the expiry keeps whichever result is written last.
        DateTimePicker1.Value = DateTimePicker2.Value.AddMonths(3)
    End Sub

    Private Sub RadioButton9_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton9.CheckedChanged
        DateTimePicker1.Value = DateTimePicker2.Value.AddMonths(6)
    End Sub

    Private Sub RadioButton8_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton8.CheckedChanged
        DateTimePicker1.Value = DateTimePicker2.Value.AddMonths(9)
    End Sub

    Private Sub RadioButton7_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton7.CheckedChanged
        DateTimePicker1.Value = DateTimePicker2.Value.AddMonths(12)
    End Sub

    ''' <summary>
    ''' The dates arrive as strings through implicit conversion and are turned back into Date with
    ''' CDate under the current culture.
    ''' </summary>
    Private Sub InsertContractFurnizor(ByVal sNumar As String, ByVal sData As String, ByVal sFurnizor As String, ByVal nTermenDePlata As Integer, ByVal sDescriere As String, ByVal sDataExpirarii As String, ByVal nNotificareInAvans As Integer, ByVal sNumeScan As String, ByVal sScan As String, ByVal sLocatie As String, ByVal bContractInDerulare As Boolean, ByVal bContractDerulat As Boolean, ByVal sObservatii As String)
        Dim myConnString As String = My.Settings.pelvoDorConnectionString
        Dim mySQLConn As SqlConnection
        Dim mySQLComm As New SqlCommand

        Me.Cursor = Cursors.WaitCursor
        mySQLConn = New SqlConnection(myConnString)

        Try
            mySQLConn.Open()
            mySQLComm.Connection = mySQLConn

            mySQLComm.CommandText = "INSERT INTO ContracteFurnizori (Numar, Data, Furnizor, TermenDePlata, Descriere, DataExpirarii, NotificareInAvans, NumeScan, Scan, Locatie, ContractInDerulare, ContractDerulat, Observatii, ModificatDe, DataOraModificare) VALUES (@Numar, @Data, @Furnizor, @TermenDePlata, @Descriere, @DataExpirarii, @NotificareInAvans, @NumeScan, @Scan, @Locatie, @ContractInDerulare, @ContractDerulat, @Observatii, @ModificatDe, @DataOraModificare)"

            mySQLComm.Parameters.Add("@Numar", SqlDbType.VarChar, 50, "Numar")
            mySQLComm.Parameters.Item("@Numar").Value = sNumar

            mySQLComm.Parameters.Add("@Data", SqlDbType.SmallDateTime)
            mySQLComm.Parameters.Item("@Data").Value = CDate(sData)

            mySQLComm.Parameters.Add("@Furnizor", SqlDbType.NVarChar, 150, "Furnizor")
            mySQLComm.Parameters.Item("@Furnizor").Value = sFurnizor

            mySQLComm.Parameters.Add("@TermenDePlata", SqlDbType.Int, 4, "TermenDePlata")
            mySQLComm.Parameters.Item("@TermenDePlata").Value = nTermenDePlata

            ' A size of -1 declares NVarChar(max) for the description.
            mySQLComm.Parameters.Add("@Descriere", SqlDbType.NVarChar, -1, "Descriere")
            mySQLComm.Parameters.Item("@Descriere").Value = sDescriere

            mySQLComm.Parameters.Add("@DataExpirarii", SqlDbType.SmallDateTime)
            mySQLComm.Parameters.Item("@DataExpirarii").Value = CDate(sDataExpirarii)

            mySQLComm.Parameters.Add("@NotificareInAvans", SqlDbType.Int, 4, "NotificareInAvans")
            mySQLComm.Parameters.Item("@NotificareInAvans").Value = nNotificareInAvans

            mySQLComm.Parameters.Add("@NumeScan", SqlDbType.NVarChar, 150, "NumeScan")
            mySQLComm.Parameters.Item("@NumeScan").Value = sNumeScan

            ' A path in TextBox6 is read whole into a byte array. A missing or locked file throws
            ' inside the Try, so nothing is inserted and bNotOK is set.
            If sScan <> "" Then
                Dim fs As New System.IO.FileStream(sScan, IO.FileMode.Open, IO.FileAccess.Read)
                Dim b As Byte() = New Byte(CInt(fs.Length) - 1) {}
                fs.Read(b, 0, fs.Length)
                fs.Flush()
                fs.Dispose()

                mySQLComm.Parameters.Add("@Scan", SqlDbType.Image)
                mySQLComm.Parameters.Item("@Scan").Value = b
            Else
                mySQLComm.Parameters.Add("@Scan", SqlDbType.Image)
                ' With no attachment the Scan column is stored as NULL.
                mySQLComm.Parameters.Item("@Scan").Value = DBNull.Value
            End If

            mySQLComm.Parameters.Add("@Locatie", SqlDbType.NVarChar, 100, "Locatie")
            mySQLComm.Parameters.Item("@Locatie").Value = sLocatie

            mySQLComm.Parameters.Add("@ContractInDerulare", SqlDbType.Bit, 1, "ContractInDerulare")
            mySQLComm.Parameters.Item("@ContractInDerulare").Value = bContractInDerulare

            mySQLComm.Parameters.Add("@ContractDerulat", SqlDbType.Bit, 1, "ContractDerulat")
            mySQLComm.Parameters.Item("@ContractDerulat").Value = bContractDerulat

            mySQLComm.Parameters.Add("@Observatii", SqlDbType.NVarChar, -1, "Observatii")
            mySQLComm.Parameters.Item("@Observatii").Value = sObservatii

            mySQLComm.Parameters.Add("@ModificatDe", SqlDbType.NVarChar, 150, "ModificatDe")
            ' ModificatDe always records the logged-in user, not anything typed on the form.
            mySQLComm.Parameters.Item("@ModificatDe").Value = sUtilizatorCurent

            mySQLComm.Parameters.Add("@DataOraModificare", SqlDbType.SmallDateTime)
            ' Seconds are rounded away by SmallDateTime.
            mySQLComm.Parameters.Item("@DataOraModificare").Value = AcumLaSecunda()

            mySQLComm.ExecuteNonQuery()

            Me.Cursor = Cursors.Arrow
        Catch ex As Exception
            Me.Cursor = Cursors.Arrow
            bNotOK = True
            MsgBox("Eroare (ImportContractFurnizor): " & vbCrLf & "Sursă: " & ex.Source & vbCrLf & "Mesaj: " & ex.Message, MsgBoxStyle.Exclamation, "Eroare la conexiune!")
        Finally
            mySQLConn.Close()
            mySQLConn.Dispose()
            mySQLComm.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' This takes the same fields as the insert minus the two attachment values, which UpdateScan
    ''' handles.
    ''' </summary>
    Private Sub UpdateContractFurnizor(ByVal sNumar As String, ByVal sData As String, ByVal sFurnizor As String, ByVal nTermenDePlata As Integer, ByVal sDescriere As String, ByVal sDataExpirarii As String, ByVal nNotificareInAvans As Integer, ByVal sLocatie As String, ByVal bContractInDerulare As Boolean, ByVal bContractDerulat As Boolean, ByVal sObservatii As String)
        Dim myConnString As String = My.Settings.pelvoDorConnectionString
        Dim mySQLConn As SqlConnection
        Dim mySQLComm As New SqlCommand

        Me.Cursor = Cursors.WaitCursor
        mySQLConn = New SqlConnection(myConnString)

        Try
            mySQLConn.Open()
            mySQLComm.Connection = mySQLConn

            mySQLComm.CommandText = "UPDATE ContracteFurnizori SET Numar=@Numar, Data=@Data, Furnizor=@Furnizor, TermenDePlata=@TermenDePlata, Descriere=@Descriere, DataExpirarii=@DataExpirarii, NotificareInAvans=@NotificareInAvans, Locatie=@Locatie, ContractInDerulare=@ContractInDerulare, ContractDerulat=@ContractDerulat, Observatii=@Observatii, ModificatDe=@ModificatDe, DataOraModificare=@DataOraModificare WHERE ContractID=@ContractID"
            ' It updates the row selected in the main grid, which must still be the one loaded in
            ' GetInregistrareInfo.
            mySQLComm.Parameters.AddWithValue("@ContractID", frmMain.DataGridView16.SelectedCells(0).Value)

            mySQLComm.Parameters.Add("@Numar", SqlDbType.VarChar, 50, "Numar")
            mySQLComm.Parameters.Item("@Numar").Value = sNumar

            mySQLComm.Parameters.Add("@Data", SqlDbType.SmallDateTime)
            mySQLComm.Parameters.Item("@Data").Value = CDate(sData)

            mySQLComm.Parameters.Add("@Furnizor", SqlDbType.NVarChar, 150, "Furnizor")
            mySQLComm.Parameters.Item("@Furnizor").Value = sFurnizor

            mySQLComm.Parameters.Add("@TermenDePlata", SqlDbType.Int, 4, "TermenDePlata")
            mySQLComm.Parameters.Item("@TermenDePlata").Value = nTermenDePlata

            mySQLComm.Parameters.Add("@Descriere", SqlDbType.NVarChar, -1, "Descriere")
            mySQLComm.Parameters.Item("@Descriere").Value = sDescriere

            mySQLComm.Parameters.Add("@DataExpirarii", SqlDbType.SmallDateTime)
            mySQLComm.Parameters.Item("@DataExpirarii").Value = CDate(sDataExpirarii)

            mySQLComm.Parameters.Add("@NotificareInAvans", SqlDbType.Int, 4, "NotificareInAvans")
            mySQLComm.Parameters.Item("@NotificareInAvans").Value = nNotificareInAvans

            mySQLComm.Parameters.Add("@Locatie", SqlDbType.NVarChar, 100, "Locatie")
            mySQLComm.Parameters.Item("@Locatie").Value = sLocatie

            mySQLComm.Parameters.Add("@ContractInDerulare", SqlDbType.Bit, 1, "ContractInDerulare")
            mySQLComm.Parameters.Item("@ContractInDerulare").Value = bContractInDerulare

            mySQLComm.Parameters.Add("@ContractDerulat", SqlDbType.Bit, 1, "ContractDerulat")
            mySQLComm.Parameters.Item("@ContractDerulat").Value = bContractDerulat

            mySQLComm.Parameters.Add("@Observatii", SqlDbType.NVarChar, -1, "Observatii")
            mySQLComm.Parameters.Item("@Observatii").Value = sObservatii

            mySQLComm.Parameters.Add("@ModificatDe", SqlDbType.NVarChar, 150, "ModificatDe")
            mySQLComm.Parameters.Item("@ModificatDe").Value = sUtilizatorCurent

            mySQLComm.Parameters.Add("@DataOraModificare", SqlDbType.SmallDateTime)
            ' The same timestamp routine as the insert is used, so the stored value is cut to
            ' SmallDateTime precision.
            mySQLComm.Parameters.Item("@DataOraModificare").Value = AcumLaSecunda()

            mySQLComm.ExecuteNonQuery()

            Me.Cursor = Cursors.Arrow
        Catch ex As Exception
            Me.Cursor = Cursors.Arrow
            bNotOK = True
            MsgBox("Eroare (ImportContractFurnizor): " & vbCrLf & "Sursă: " & ex.Source & vbCrLf & "Mesaj: " & ex.Message, MsgBoxStyle.Exclamation, "Eroare la conexiune!")
        Finally
            mySQLConn.Close()
            mySQLConn.Dispose()
            mySQLComm.Dispose()
        End Try
    End Sub

    Private Sub UpdateScan()
        Dim myConnString As String = My.Settings.pelvoDorConnectionString
        Dim mySQLConn As SqlConnection
        Dim mySQLComm As New SqlCommand

        Me.Cursor = Cursors.WaitCursor
        mySQLConn = New SqlConnection(myConnString)

        Try
            mySQLConn.Open()
            mySQLComm.Connection = mySQLConn

            ' Only the name and bytes of the attachment change. It is called after
            ' UpdateContractFurnizor succeeds, and only when bAdaugaNewScan is True.
            mySQLComm.CommandText = "UPDATE ContracteFurnizori SET NumeScan=@NumeScan, Scan=@Scan WHERE ContractID=@ContractID"
            mySQLComm.Parameters.AddWithValue("@ContractID", frmMain.DataGridView16.SelectedCells(0).Value)

            mySQLComm.Parameters.Add("@NumeScan", SqlDbType.NVarChar, 150, "NumeScan")
            mySQLComm.Parameters.Item("@NumeScan").Value = TextBox5.Text

            ' A non-empty TextBox6 means a new file was picked. An empty one means the attachment
            ' was removed in this session.
            If TextBox6.Text <> "" Then
                Dim fs As New System.IO.FileStream(TextBox6.Text, IO.FileMode.Open, IO.FileAccess.Read)
                Dim b As Byte() = New Byte(CInt(fs.Length) - 1) {}
                fs.Read(b, 0, fs.Length)
                fs.Flush()
                fs.Dispose()

                ' The parameter size equals the file length, so the whole array is sent.
                mySQLComm.Parameters.Add("@Scan", SqlDbType.Image, b.Length, "Scan")
                mySQLComm.Parameters.Item("@Scan").Value = b
            Else
                mySQLComm.Parameters.Add("@Scan", SqlDbType.Image, 0, "Scan")
                ' A new MemoryStream's GetBuffer returns a zero-length array. Scan becomes an
                ' empty byte array rather than NULL, and NumeScan becomes empty text.
                Dim ms As New System.IO.MemoryStream
                Dim test() As Byte = ms.GetBuffer()
                mySQLComm.Parameters.Item("@Scan").Value = test
                ms.Close()
            End If

            mySQLComm.ExecuteNonQuery()

            Me.Cursor = Cursors.Arrow
        Catch ex As Exception
            Me.Cursor = Cursors.Arrow
            bNotOK = True
            ' It sets bNotOK like the other save routines, so the operation log is skipped and the
            ' form stays open.
            MsgBox("Eroare (UpdateScan): " & vbCrLf & "Fonte: " & ex.Source & vbCrLf & "Messaggio: " & ex.Message, MsgBoxStyle.Exclamation, "autoMinder")
        Finally
            mySQLConn.Close()
            mySQLConn.Dispose()
            mySQLComm.Dispose()
        End Try
    End Sub

End Class
