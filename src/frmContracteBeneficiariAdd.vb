''' <summary>
''' Adds one row to ContracteBeneficiari or edits an existing one, with the mode taken from FormType
''' (0 adds, 1 edits), which must be set before the form loads. Load formats the date pickers, sets
''' the captions and fills the client combo; in edit mode it then reads the row keyed by the first
''' selected cell of frmMain.DataGridView8, the same key every later query uses. Saving checks the
''' number and beneficiary, runs the insert or the update, and logs the action through
''' InsertOperatiune. The SQL routines report failure through the shared bNotOK flag, and
''' DialogResult becomes OK only when no step failed. The attachment is tracked by TextBox5 (the
''' file name stored in NumeScan) and TextBox6 (a local path chosen in this session), with
''' bAdaugaNewScan telling the edit path whether the Scan column must be rewritten.
''' </summary>
Public Class frmContracteBeneficiariAdd
    ''' <summary>
    ''' Set when a file is picked, and when the attachment is removed in edit mode; only the edit
    ''' branch of Button2_Click reads it, to decide whether UpdateScan runs. In add mode removal
    ''' resets it, because the insert reads the file straight from TextBox6 anyway.
    ''' </summary>
    Dim bAdaugaNewScan = False
    ''' <summary>
    ''' Cleared by Button2_Click before saving and set only by the Catch blocks of the three SQL
    ''' routines, so after each call a True value means that step failed and the save must stop with
    ''' the form still open.
    ''' </summary>
    Dim bNotOK As Boolean
    Public FormType As Integer

    '-------------------- Procedura: InitializareForma --------------------
    Private Sub InitializareForma()
        ' Add mode shows no last-modified information, so these labels are hidden even though
        ' Label51 still receives the current user name.
        If FormType = 0 Then    'Adăugare
            Button2.Text = "&Adaugă"
            Me.Text = "Adaugă contract beneficiar"

            Label51.Text = sUtilizatorCurent
            Label55.Visible = False
            Label51.Visible = False
            Label43.Visible = False
        ElseIf FormType = 1 Then    'Modificare
            Button2.Text = "&Modifică"
            Me.Text = "Modifică contract beneficiar"
        End If
    End Sub

    '-------------------- Procedura: LoadData --------------------
    Private Sub LoadData()
        'Se alimentează comboboxurile
        PopuleazaComboBoxCuClienti(ComboBox4)

        'Dacă modificăm o înregistrare încarcăm datele aferente 
        If FormType = 1 Then
            ' Runs only after the combo has been filled, so the beneficiary text it assigns is the
            ' last value written to ComboBox4.
            GetInregistrareInfo()
        End If
    End Sub

    '-------------------- Procedura: GetInregistrareInfo --------------------
    Private Sub GetInregistrareInfo()
        ' Values are read back by ordinal, so the order of the SELECT list must match the indexes
        ' used in the loop below. A failure anywhere shows a message and leaves the remaining
        ' controls at their defaults; the form stays usable.
        Dim sConnection As String = My.Settings.pelvoDorConnectionString
        Dim mySqlConnection As SqlClient.SqlConnection
        Dim mySqlCommand As New SqlClient.SqlCommand
        Dim sRaspuns As String

        Cursor = Cursors.WaitCursor
        mySqlConnection = New SqlClient.SqlConnection(sConnection)
        Try
            mySqlConnection.Open()
            mySqlCommand = mySqlConnection.CreateCommand

            'Interogare SQL
            mySqlCommand.CommandText = "SELECT Numar, Data, Beneficiar, TermenDePlata, Descriere, DataExpirarii, NotificareInAvans, NumeScan, Locatie, ContractInDerulare, ContractDerulat, Observatii, ModificatDe, DataOraModificare FROM ContracteBeneficiari WHERE ContractID=@ContractID"
            ' The key is whatever the main grid has selected at this moment;
            ' UpdateContractBeneficiar, UpdateScan and the scan viewer read the same cell again
            ' later, so that selection has to stay on this row while the form is open.
            mySqlCommand.Parameters.AddWithValue("@ContractID", frmMain.DataGridView8.SelectedCells(0).Value)

            Dim SqlDataReader As SqlClient.SqlDataReader = mySqlCommand.ExecuteReader

            'Completăm formul cu datele corespunzătoare
            Do While SqlDataReader.Read = True
                TextBox7.Text = SqlDataReader(0).ToString
                ' A NULL date cannot be assigned to a picker, so it throws here and the Catch
                ' reports it, leaving later fields unfilled.
                DateTimePicker2.Value = SqlDataReader(1)
                ComboBox4.Text = SqlDataReader(2).ToString
                ' CInt turns the stored integer into the control value; a number outside the
                ' control's Minimum..Maximum range throws and is reported by the Catch.
                NumericUpDown2.Value = CInt(SqlDataReader(3))
                TextBox4.Text = SqlDataReader(4).ToString
                DateTimePicker1.Value = SqlDataReader(5)
                NumericUpDown3.Value = CInt(SqlDataReader(6))
                ' Only the stored file name is loaded; TextBox6 stays empty, and Button6_Click
                ' relies on that to know the file must be fetched from the database rather than
                ' from disk.
                TextBox5.Text = SqlDataReader(7).ToString
                TextBox1.Text = SqlDataReader(8).ToString
                ' ContractInDerulare maps to RadioButton2 and ContractDerulat to RadioButton1, the
                ' same pairing both save routines use.
                RadioButton2.Checked = SqlDataReader(9)
                RadioButton1.Checked = SqlDataReader(10)
                TextBox3.Text = SqlDataReader(11).ToString
                Label51.Text = SqlDataReader(12).ToString()
                Label55.Text = SqlDataReader(13).ToString()
            Loop
            SqlDataReader.Close()

            Cursor = Cursors.Arrow
        Catch ex As System.Exception
            Cursor = Cursors.Arrow
            MsgBox("Eroare (GetInregistrareInfo): " & vbCrLf & _
                    "Sursă: " & ex.Source & vbCrLf & _
                    "Mesaj: " & ex.Message, MsgBoxStyle.Exclamation, "autoMinder")
        Finally
            mySqlConnection.Close()
            mySqlConnection.Dispose()
            mySqlCommand.Dispose()
        End Try
    End Sub

    '-------------------- MODELE PT. EVENT-URI --------------------
    '-------------------- Form: FormClosing --------------------
    Private Sub frmContracteBeneficiari_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' The form is disposed on every close, so this instance cannot be shown again.
        Me.Dispose()
    End Sub
    '-------------------- Form: Load --------------------
    Private Sub frmContracteBeneficiari_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        PreiaNumereleTastate(Me)
        'Set format pentru Data
        DateTimePicker1.Format = DateTimePickerFormat.Custom
        ' The day.month.year format also shapes DateTimePicker2.Text, which is written into the
        ' journal entry on save.
        DateTimePicker1.CustomFormat = "dd.MM.yyyy"
        SetZeroTime(DateTimePicker1)
        DateTimePicker2.Format = DateTimePickerFormat.Custom
        DateTimePicker2.CustomFormat = "dd.MM.yyyy"
        SetZeroTime(DateTimePicker2)

        'Inițializare formular
        InitializareForma()
        ' Captions are set before data is loaded; both steps branch on FormType, so it must
        ' already hold its final value.
        LoadData()
    End Sub
    '-------------------- Button Close/Renunţă: Click --------------------
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        ' Closing a modal form this way gives the caller Cancel, so nothing is treated as saved.
        Me.Close()
    End Sub
    '-------------------- Button OK/Salvează: Click --------------------
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        ' Only the contract number and the beneficiary are required; every other value comes from
        ' a control that always holds something, such as a date or a number.
        If TextBox7.Text = "" Then
            MsgBox("Introduceţi numărul contractului!", MsgBoxStyle.Exclamation, "pelvoDor PRO")
            TextBox7.Focus()
            FlashTextBox(TextBox7)
            Exit Sub
        End If

        If ComboBox4.Text = "" Then
            MsgBox("Introduceţi beneficiarul contractului!", MsgBoxStyle.Exclamation, "pelvoDor PRO")
            ComboBox4.Focus()
            FlashComboBox(ComboBox4)
            Exit Sub
        End If

        ' Reset so a failure left over from an earlier click cannot stop this save.
        bNotOK = False
        If FormType = 0 Then
            'Adăugare contract beneficiar
            InsertContractBeneficiar(TextBox7.Text, DateTimePicker2.Value, ComboBox4.Text, NumericUpDown2.Value, TextBox4.Text, DateTimePicker1.Value, NumericUpDown3.Value, TextBox5.Text, TextBox6.Text, TextBox1.Text, RadioButton2.Checked, RadioButton1.Checked, TextBox3.Text)
            ' On failure nothing is logged and DialogResult is not set, so the user can correct
            ' the data and try again.
            If bNotOK = True Then Exit Sub

            'Inseram operatiunea in Jurnal
            InsertOperatiune("Adăugare contract beneficiar", "contract", TextBox7.Text & "/" & DateTimePicker2.Text)

        ElseIf FormType = 1 Then
            'Update contract beneficiar
            UpdateContractBeneficiar(TextBox7.Text, DateTimePicker2.Value, ComboBox4.Text, NumericUpDown2.Value, TextBox4.Text, DateTimePicker1.Value, NumericUpDown3.Value, TextBox1.Text, RadioButton2.Checked, RadioButton1.Checked, TextBox3.Text)
            If bNotOK = True Then Exit Sub

            'Update scan doar dacă s-a făcut schimbarea fișierul
            If bAdaugaNewScan = True Then
                ' This runs on its own connection after the field update has already been stored,
                ' so if it fails the form stays open with those field changes already saved.
                UpdateScan()
                If bNotOK = True Then Exit Sub
            End If

            'Inseram operatiunea in Jurnal
            InsertOperatiune("Modificare contract beneficiar", "contract", TextBox7.Text & "/" & DateTimePicker2.Text)
        End If

        ' Setting DialogResult closes a modally shown form, which in turn raises FormClosing.
        Me.DialogResult = Windows.Forms.DialogResult.OK
    End Sub
    '-------------------- Button ... (Alege fişier ataşat): Click --------------------
    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button7.Click
        ' The dialog is reset on every click so a previous choice is not offered again; the PDF
        ' filter is listed first and selected by default.
        OpenFileDialog1.FileName = ""
        OpenFileDialog1.Title = "Alege atașament"
        OpenFileDialog1.InitialDirectory = Application.StartupPath 'Folderul de unde rulează programul
        OpenFileDialog1.Filter = "Fișiere PDF (*.pdf)|*.pdf|Orice fișier (*.*)|*.*"
        OpenFileDialog1.FilterIndex = 1
        OpenFileDialog1.RestoreDirectory = True

        If OpenFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            Try
                ' TextBox6 keeps the full local path, read by the save routines and by
                ' Button6_Click; TextBox5 keeps only the file name that ends up in NumeScan.
                TextBox6.Text = OpenFileDialog1.FileName
                TextBox5.Text = System.IO.Path.GetFileName(OpenFileDialog1.FileName)
                ' Marks the attachment as changed, so an edit-mode save rewrites both NumeScan and
                ' Scan.
                bAdaugaNewScan = True
            Catch exc As Exception
                MessageBox.Show("A apărut o eroare în timp ce încercăm să deschid fişierul!" & vbNewLine & exc.Message, "Eroare la deschidere", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
            End Try
        End If
    End Sub
    '-------------------- Button Open scan: Click --------------------
    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        ' An empty stored name means there is no attachment; Button4_Click clears both boxes
        ' together, so TextBox6 is empty as well.
        If TextBox5.Text = "" Then
            MsgBox("Nu există niciun fişier ataşat!", MsgBoxStyle.Exclamation, "pelvoDor PRO")
            Exit Sub
        End If

        ' In add mode the file exists only on disk, and TextBox5 and TextBox6 are always set or
        ' cleared together, so the path is opened directly with its associated program.
        If FormType = 0 Then
            Process.Start(TextBox6.Text)
        Else
            ' In edit mode a file picked in this session is opened from disk; otherwise the stored
            ' copy is fetched from the database.
            If TextBox6.Text <> "" Then
                Process.Start(TextBox6.Text)
            Else
                Dim mySqlConnection As SqlClient.SqlConnection = Nothing
                Try
                    ' The stored file name's extension is appended so the shell opens the copy
                    ' with the matching handler. The result is a new path beside
                    ' the empty file that GetTempFileName creates.
                    Dim filePath As String = System.IO.Path.GetTempFileName() & System.IO.Path.GetExtension(TextBox5.Text)
                    Dim sConnection As String = My.Settings.pelvoDorConnectionString
                    Dim mySqlCommand As New SqlClient.SqlCommand
                    mySqlConnection = New SqlClient.SqlConnection(sConnection)
                    mySqlConnection.Open()
                    mySqlCommand = mySqlConnection.CreateCommand

                    'Interogare SQL
                    mySqlCommand.CommandText = "SELECT Scan FROM ContracteBeneficiari WHERE ContractID=" & CInt(frmMain.DataGridView8.SelectedCells(0).Value)

                    'Preluare date
                    Dim sBytes() As Byte = CType(mySqlCommand.ExecuteScalar, Byte())

                    ' Scrie datele
                    If Not sBytes Is Nothing Then
                        ' The bytes go to the new temporary path, and Using closes the stream
                        ' before the file is opened.
                        Using fs As System.IO.FileStream = New System.IO.FileStream(filePath, System.IO.FileMode.OpenOrCreate, System.IO.FileAccess.Write)
                            fs.Write(sBytes, 0, sBytes.Length)
                            fs.Flush()
                            fs.Close()
                        End Using

                        ' Deschide fișierul
                        Process.Start(filePath)
                    End If

                    mySqlConnection.Close()
                Catch ex As Exception
                    ' Any failure, whether in the query, the cast, the write or the launch, is
                    ' shown only as its message text.
                    MsgBox(ex.Message)
                Finally
                    ' The connection is Nothing if the failure happened before it was created,
                    ' hence the check.
                    If mySqlConnection IsNot Nothing Then mySqlConnection.Dispose()
                End Try
            End If
        End If
    End Sub
    '-------------------- Button Şterge fişier: Click --------------------
    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        ' An empty name means there is nothing to remove.
        If TextBox5.Text = "" Then
            MsgBox("Nu există niciun fişier ataşat!", MsgBoxStyle.Exclamation, "pelvoDor PRO")
            Exit Sub
        End If

        If MsgBox("Sunteţi sigur că doriţi să ştergeţi fişierul ataşat contractului?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Şterge") = vbYes Then
            ' In add mode nothing is stored yet, so clearing the boxes is enough and no scan
            ' update is needed.
            If FormType = 0 Then
                TextBox5.Text = ""
                TextBox6.Text = ""
                bAdaugaNewScan = False
            Else
                TextBox5.Text = ""
                TextBox6.Text = ""
                ' In edit mode the flag makes the next save run UpdateScan with an empty TextBox6,
                ' which replaces the stored file with zero bytes and an empty NumeScan.
                bAdaugaNewScan = True
            End If
        End If
    End Sub
    '-------------------- Button Client (Beneficiar): Click --------------------
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' bSelectButt and arr are shared with frmClienti. The flag is set only while that form is
        ' shown modally. An empty arr (no client chosen) leaves the combo text unchanged.
        bSelectButt = True
        ' Cleared so that a selection left from an earlier visit cannot be taken as this one.
        arr.Clear()

        ' ShowDialog blocks until frmClienti closes, so arr holds that form's selection once the
        ' call returns.
        frmClienti.ShowDialog()
        If arr.Count > 0 Then
            ' Only the first element is used, as the beneficiary name.
            ComboBox4.Text = arr(0)
        End If

        bSelectButt = False
    End Sub
    '-------------------- Radiobutton: CheckedChanged --------------------
    Private Sub RadioButton10_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton10.CheckedChanged
        ' These four handlers set the expiry date to the contract date plus 3, 6, 9 or 12 months.
        ' AddMonths clamps to the month's last day, so 31.08 plus 6 months gives the end of
        ' February. CheckedChanged fires on both checking and unchecking, so each switch runs two
        ' handlers and the date keeps the value of whichever runs last. Changing DateTimePicker2
        ' afterwards does not move the expiry date.
        DateTimePicker1.Value = DateTimePicker2.Value.AddMonths(3)
    End Sub
    Private Sub RadioButton9_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton9.CheckedChanged
        DateTimePicker1.Value = DateTimePicker2.Value.AddMonths(6)
    End Sub
    Private Sub RadioButton8_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton8.CheckedChanged
        ' Same rule with a 9-month term; for example 15.01 becomes 15.10 of the same year.
        DateTimePicker1.Value = DateTimePicker2.Value.AddMonths(9)
    End Sub
    Private Sub RadioButton7_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton7.CheckedChanged
        ' Same rule with a 12-month term; for example 29.02 becomes 28.02 of the next year,
        ' because AddMonths clamps.
        DateTimePicker1.Value = DateTimePicker2.Value.AddMonths(12)
    End Sub

    '-------------------- SQL Queries --------------------
    '--------------- SQL: InsertContractBeneficiar ---------------
    Private Sub InsertContractBeneficiar(ByVal sNumar As String, ByVal sData As String, ByVal sBeneficiar As String, ByVal nTermenDePlata As Integer, ByVal sDescriere As String, ByVal sDataExpirarii As String, ByVal nNotificareInAvans As Integer, ByVal sNumeScan As String, ByVal sScan As String, ByVal sLocatie As String, ByVal bContractInDerulare As Boolean, ByVal bContractDerulat As Boolean, ByVal sObservatii As String)
        ' Builds a fully parameterised INSERT; the current user and the current time fill
        ' ModificatDe and DataOraModificare. Any exception, including an unreadable scan file,
        ' sets bNotOK and shows a message, and the Finally block releases the connection and
        ' command in both outcomes.
        Dim sConnection As String = My.Settings.pelvoDorConnectionString
        Dim mySqlConnection As SqlClient.SqlConnection
        Dim mySqlCommand As New SqlClient.SqlCommand

        Cursor = Cursors.WaitCursor
        mySqlConnection = New SqlClient.SqlConnection(sConnection)
        Try
            mySqlConnection.Open()
            mySqlCommand.Connection = mySqlConnection
            mySqlCommand.CommandText = "INSERT INTO ContracteBeneficiari (Numar, Data, Beneficiar, TermenDePlata, Descriere, DataExpirarii, NotificareInAvans, NumeScan, Scan, Locatie, ContractInDerulare, ContractDerulat, Observatii, ModificatDe, DataOraModificare) VALUES (@Numar, @Data, @Beneficiar, @TermenDePlata, @Descriere, @DataExpirarii, @NotificareInAvans, @NumeScan, @Scan, @Locatie, @ContractInDerulare, @ContractDerulat, @Observatii, @ModificatDe, @DataOraModificare)"

            mySqlCommand.Parameters.Add("@Numar", SqlDbType.VarChar, 50, "Numar") ' Numar
            mySqlCommand.Parameters("@Numar").Value = sNumar

            mySqlCommand.Parameters.Add("@Data", SqlDbType.SmallDateTime) 'Data
            ' CDate parses the text with the current culture; the smalldatetime type then accepts
            ' only dates from 1900 through June 2079.
            mySqlCommand.Parameters("@Data").Value = CDate(sData)

            mySqlCommand.Parameters.Add("@Beneficiar", SqlDbType.NVarChar, 150, "Beneficiar") 'Beneficiar
            mySqlCommand.Parameters("@Beneficiar").Value = sBeneficiar

            mySqlCommand.Parameters.Add("@TermenDePlata", SqlDbType.Int, 4, "TermenDePlata") 'TermenDePlata
            mySqlCommand.Parameters("@TermenDePlata").Value = nTermenDePlata

            ' A size of -1 declares an nvarchar(max) parameter, so the description has no length
            ' limit here.
            mySqlCommand.Parameters.Add("@Descriere", SqlDbType.NVarChar, -1, "Descriere") 'Descriere
            mySqlCommand.Parameters("@Descriere").Value = sDescriere

            mySqlCommand.Parameters.Add("@DataExpirarii", SqlDbType.SmallDateTime) 'DataExpirarii
            mySqlCommand.Parameters("@DataExpirarii").Value = CDate(sDataExpirarii)

            mySqlCommand.Parameters.Add("@NotificareInAvans", SqlDbType.Int, 4, "NotificareInAvans") 'NotificareInAvans
            mySqlCommand.Parameters("@NotificareInAvans").Value = nNotificareInAvans

            mySqlCommand.Parameters.Add("@NumeScan", SqlDbType.NVarChar, 150, "NumeScan") 'NumeScan
            mySqlCommand.Parameters("@NumeScan").Value = sNumeScan

            ' With no local path the Scan column is written as NULL, even if a name was passed in
            ' sNumeScan.
            If sScan <> "" Then
                Dim sFileStream As New System.IO.FileStream(sScan, IO.FileMode.Open, IO.FileAccess.Read) 'Scan
                ' The buffer is sized to the file length; CInt throws for files larger than
                ' Integer.MaxValue bytes, which lands in the Catch.
                Dim myBytes(CInt(sFileStream.Length) - 1) As Byte
                sFileStream.Read(myBytes, 0, sFileStream.Length)
                sFileStream.Flush()
                sFileStream.Dispose()

                ' The Image type carries the raw file bytes.
                mySqlCommand.Parameters.Add("@Scan", SqlDbType.Image)
                mySqlCommand.Parameters("@Scan").Value = myBytes
            Else
                mySqlCommand.Parameters.Add("@Scan", SqlDbType.Image)
                mySqlCommand.Parameters("@Scan").Value = DBNull.Value
            End If

            mySqlCommand.Parameters.Add("@Locatie", SqlDbType.NVarChar, 100, "Locatie") 'Locatie
            mySqlCommand.Parameters("@Locatie").Value = sLocatie

            mySqlCommand.Parameters.Add("@ContractInDerulare", SqlDbType.Bit, 1, "ContractInDerulare") 'ContractInDerulare
            mySqlCommand.Parameters("@ContractInDerulare").Value = bContractInDerulare

            mySqlCommand.Parameters.Add("@ContractDerulat", SqlDbType.Bit, 1, "ContractDerulat") 'ContractDerulat
            mySqlCommand.Parameters("@ContractDerulat").Value = bContractDerulat

            mySqlCommand.Parameters.Add("@Observatii", SqlDbType.NVarChar, -1, "Observatii") 'Observatii
            mySqlCommand.Parameters("@Observatii").Value = sObservatii

            mySqlCommand.Parameters.Add("@ModificatDe", SqlDbType.NVarChar, 150, "ModificatDe") 'ModificatDe
            ' sUtilizatorCurent supplies the author of the change, not a value typed on the form.
            mySqlCommand.Parameters("@ModificatDe").Value = sUtilizatorCurent

            mySqlCommand.Parameters.Add("@DataOraModificare", SqlDbType.SmallDateTime) 'DataOraModificare
            ' The smalldatetime type keeps minutes only, so the server rounds away the seconds.
            mySqlCommand.Parameters("@DataOraModificare").Value = AcumLaSecunda()

            mySqlCommand.ExecuteNonQuery()

            Cursor = Cursors.Arrow
        Catch ex As System.Exception
            Cursor = Cursors.Arrow
            ' Tells Button2_Click to stop before logging and before closing the form.
            bNotOK = True
            MsgBox("Eroare (ImportContractBeneficiar): " & vbCrLf & _
                    "Sursă: " & ex.Source & vbCrLf & _
                    "Mesaj: " & ex.Message, MsgBoxStyle.Exclamation, "Eroare la conexiune!")
        Finally
            mySqlConnection.Close()
            mySqlConnection.Dispose()
            mySqlCommand.Dispose()
        End Try
    End Sub

    '--------------- SQL: UpdateContractBeneficiar ---------------
    Private Sub UpdateContractBeneficiar(ByVal sNumar As String, ByVal sData As String, ByVal sBeneficiar As String, ByVal nTermenDePlata As Integer, ByVal sDescriere As String, ByVal sDataExpirarii As String, ByVal nNotificareInAvans As Integer, ByVal sLocatie As String, ByVal bContractInDerulare As Boolean, ByVal bContractDerulat As Boolean, ByVal sObservatii As String)
        ' Same parameter layout as the insert but without the two scan columns, and keyed by the
        ' grid's selected ContractID. If that key no longer matches any row, the UPDATE changes
        ' nothing and raises no error.
        Dim sConnection As String = My.Settings.pelvoDorConnectionString
        Dim mySqlConnection As SqlClient.SqlConnection
        Dim mySqlCommand As New SqlClient.SqlCommand

        Cursor = Cursors.WaitCursor
        mySqlConnection = New SqlClient.SqlConnection(sConnection)
        Try
            mySqlConnection.Open()
            mySqlCommand.Connection = mySqlConnection

            mySqlCommand.CommandText = "UPDATE ContracteBeneficiari SET Numar=@Numar, Data=@Data, Beneficiar=@Beneficiar, TermenDePlata=@TermenDePlata, Descriere=@Descriere, DataExpirarii=@DataExpirarii, NotificareInAvans=@NotificareInAvans, Locatie=@Locatie, ContractInDerulare=@ContractInDerulare, ContractDerulat=@ContractDerulat, Observatii=@Observatii, ModificatDe=@ModificatDe, DataOraModificare=@DataOraModificare WHERE ContractID=@ContractID"
            ' AddWithValue infers the parameter type from the grid cell's value.
            mySqlCommand.Parameters.AddWithValue("@ContractID", frmMain.DataGridView8.SelectedCells(0).Value)

            mySqlCommand.Parameters.Add("@Numar", SqlDbType.VarChar, 50, "Numar") ' Numar
            mySqlCommand.Parameters("@Numar").Value = sNumar

            mySqlCommand.Parameters.Add("@Data", SqlDbType.SmallDateTime) 'Data
            mySqlCommand.Parameters("@Data").Value = CDate(sData)

            mySqlCommand.Parameters.Add("@Beneficiar", SqlDbType.NVarChar, 150, "Beneficiar") 'Beneficiar
            mySqlCommand.Parameters("@Beneficiar").Value = sBeneficiar

            mySqlCommand.Parameters.Add("@TermenDePlata", SqlDbType.Int, 4, "TermenDePlata") 'TermenDePlata
            mySqlCommand.Parameters("@TermenDePlata").Value = nTermenDePlata

            mySqlCommand.Parameters.Add("@Descriere", SqlDbType.NVarChar, -1, "Descriere") 'Descriere
            mySqlCommand.Parameters("@Descriere").Value = sDescriere

            mySqlCommand.Parameters.Add("@DataExpirarii", SqlDbType.SmallDateTime) 'DataExpirarii
            mySqlCommand.Parameters("@DataExpirarii").Value = CDate(sDataExpirarii)

            mySqlCommand.Parameters.Add("@NotificareInAvans", SqlDbType.Int, 4, "NotificareInAvans") 'NotificareInAvans
            mySqlCommand.Parameters("@NotificareInAvans").Value = nNotificareInAvans

            mySqlCommand.Parameters.Add("@Locatie", SqlDbType.NVarChar, 100, "Locatie") 'Locatie
            mySqlCommand.Parameters("@Locatie").Value = sLocatie

            mySqlCommand.Parameters.Add("@ContractInDerulare", SqlDbType.Bit, 1, "ContractInDerulare") 'ContractInDerulare
            mySqlCommand.Parameters("@ContractInDerulare").Value = bContractInDerulare

            mySqlCommand.Parameters.Add("@ContractDerulat", SqlDbType.Bit, 1, "ContractDerulat") 'ContractDerulat
            mySqlCommand.Parameters("@ContractDerulat").Value = bContractDerulat

            mySqlCommand.Parameters.Add("@Observatii", SqlDbType.NVarChar, -1, "Observatii") 'Observatii
            mySqlCommand.Parameters("@Observatii").Value = sObservatii

            mySqlCommand.Parameters.Add("@ModificatDe", SqlDbType.NVarChar, 150, "ModificatDe") 'ModificatDe
            mySqlCommand.Parameters("@ModificatDe").Value = sUtilizatorCurent

            mySqlCommand.Parameters.Add("@DataOraModificare", SqlDbType.SmallDateTime) 'DataOraModificare
            ' Every edit refreshes the modified-by and timestamp columns, just as the insert sets
            ' them.
            mySqlCommand.Parameters("@DataOraModificare").Value = AcumLaSecunda()

            mySqlCommand.ExecuteNonQuery()

            Cursor = Cursors.Arrow
        Catch ex As System.Exception
            Cursor = Cursors.Arrow
            ' Tells Button2_Click to stop before UpdateScan and before logging.
            bNotOK = True
            MsgBox("Eroare (ImportContractBeneficiar): " & vbCrLf & _
                    "Sursă: " & ex.Source & vbCrLf & _
                    "Mesaj: " & ex.Message, MsgBoxStyle.Exclamation, "Eroare la conexiune!")
        Finally
            mySqlConnection.Close()
            mySqlConnection.Dispose()
            mySqlCommand.Dispose()
        End Try
    End Sub

    '--------------- SQL: UpdateScan ---------------
    Private Sub UpdateScan()
        ' Reads TextBox5 and TextBox6 directly instead of taking parameters; it is called only
        ' from the edit branch of Button2_Click, and only when bAdaugaNewScan is set.
        Dim sConnection As String = My.Settings.pelvoDorConnectionString
        Dim mySqlConnection As SqlClient.SqlConnection
        Dim mySqlCommand As New SqlClient.SqlCommand

        Cursor = Cursors.WaitCursor
        mySqlConnection = New SqlClient.SqlConnection(sConnection)
        Try
            mySqlConnection.Open()
            mySqlCommand.Connection = mySqlConnection
            mySqlCommand.CommandText = "UPDATE ContracteBeneficiari SET NumeScan=@NumeScan, Scan=@Scan WHERE ContractID=@ContractID"
            mySqlCommand.Parameters.AddWithValue("@ContractID", frmMain.DataGridView8.SelectedCells(0).Value)

            'NumeScan
            mySqlCommand.Parameters.Add("@NumeScan", SqlDbType.NVarChar, 150, "NumeScan") ' NumeScan
            ' After a removal TextBox5 is empty, so NumeScan is stored as an empty string, which
            ' later makes Button6_Click and Button4_Click report that no file is attached.
            mySqlCommand.Parameters("@NumeScan").Value = TextBox5.Text

            ' A non-empty path means a newly picked file whose bytes replace the stored ones; an
            ' empty path means the attachment was removed.
            If TextBox6.Text <> "" Then
                'Udpate-ează cu fișierul selectat            
                Dim sFileStream As New System.IO.FileStream(TextBox6.Text, IO.FileMode.Open, IO.FileAccess.Read)
                Dim myBytes(CInt(sFileStream.Length) - 1) As Byte
                sFileStream.Read(myBytes, 0, sFileStream.Length)
                sFileStream.Flush()
                sFileStream.Dispose()

                ' The parameter size is set to the exact byte count of the file just read.
                mySqlCommand.Parameters.Add("@Scan", SqlDbType.Image, myBytes.Length, "Scan")
                mySqlCommand.Parameters("@Scan").Value = myBytes
            Else
                'Stergere Scan
                Dim bWriteData() As Byte
                mySqlCommand.Parameters.Add("@Scan", SqlDbType.Image, 0, "Scan")
                Dim stream As New IO.MemoryStream
                ' A fresh MemoryStream has a zero-length buffer, so Scan is written as zero bytes,
                ' not NULL.
                bWriteData = stream.GetBuffer
                mySqlCommand.Parameters("@Scan").Value = bWriteData
                stream.Close()
            End If
            mySqlCommand.ExecuteNonQuery()

            Cursor = Cursors.Arrow
        Catch ex As System.Exception
            Cursor = Cursors.Arrow
            ' Tells Button2_Click to stop before logging, although the field update has already
            ' been stored by then.
            bNotOK = True
            MsgBox("Eroare (UpdateScan): " & vbCrLf & _
                    "Fonte: " & ex.Source & vbCrLf & _
                    "Messaggio: " & ex.Message, MsgBoxStyle.Exclamation, "autoMinder")
        Finally
            mySqlConnection.Close()
            mySqlConnection.Dispose()
            mySqlCommand.Dispose()
        End Try
    End Sub

End Class
