' Dialog that adds a new row to the Firme table or edits an existing one. FormType picks the mode
' (0 add, 1 modify), and for edits DataID names the row that LoadData fills into the typed
' dataset. Three IBAN combo boxes are filled from Conturi. Picking an IBAN copies its bank and
' currency into the paired controls, whether it is picked in the list or through frmConturi, which
' hands values back via the shared arr list and bSelectButt flag. Saving checks required fields,
' rejects duplicate names, then inserts with the three pictures as BMP bytes or pushes bound edits
' through the table adapter.
Imports System.Data.SqlClient


Public Class frmAddFirma

    ''' <summary>
    ''' 0 puts the form in add mode and 1 in modify mode; InitializareForma, LoadData and
    ''' Button2_Click each branch on it, and any other value keeps the designer's captions and lets
    ''' Save write nothing while still returning OK.
    ''' </summary>
    Public FormType As Integer

    ''' <summary>
    ''' Loads the record before showing, so sDataId must be numeric or CInt throws. On the first
    ''' show the Load handler calls LoadData again, repeating the fill.
    ''' </summary>
    Public Overloads Sub Show(ByVal sDataId As String)
        DataID = CInt(sDataId)
        LoadData()
        MyBase.Show()
        BringToFront()
    End Sub

    Dim _IDValue As Integer
    ''' <summary>
    ''' Firm ID read by LoadData; zero or below means no record is loaded.
    ''' </summary>
    Public Property DataID() As Integer
        Get
            DataID = _IDValue  'Return the private variable 
        End Get
        Set(ByVal Value As Integer)
            _IDValue = Value ' Sets the private variable 
        End Set
    End Property

    ''' <summary>
    ''' Matches the save button caption and window title to FormType; the ampersand makes the letter
    ''' after it the button's Alt shortcut.
    ''' </summary>
    Private Sub InitializareForma()
        If FormType = 0 Then
            Button2.Text = "&Adaugă"
            Me.Text = "Adaugă firmă"
        ElseIf FormType = 1 Then
            Button2.Text = "&Modifică"
            Me.Text = "Modifică firma"
        End If
    End Sub

    ''' <summary>
    ''' Refills the three IBAN lists, then, for a positive DataID, loads that firm's row into
    ''' DsFirme.Firme so the bound controls show it.
    ''' </summary>
    Public Sub LoadData()

        PopuleazaComboBoxCuIBANuri(ComboBox5)
        PopuleazaComboBoxCuIBANuri(ComboBox6)
        PopuleazaComboBoxCuIBANuri(ComboBox7)

        ' Zero is DataID's default, so a form opened without Show(sDataId) skips the fill and
        ' starts blank.
        If DataID > 0 Then
            Me.FirmeTableAdapter.FillByFirmaID(Me.DsFirme.Firme, DataID)

            'If the selected firm has no logo/background/signature, load empty images
            If GetImageLength("Firme", "Sigla", "FirmaID", CInt(frmConfigurare.DataGridView1.SelectedCells.Item(0).Value)) = 0 Then Me.PictureBox1.Image = Me.PictureBox1.InitialImage
            ' These image checks key on cell 0 of the row selected in frmConfigurare, not on
            ' DataID, so that grid row must still be selected; a zero length, which covers a NULL
            ' or empty column or no matching row, swaps in the box's InitialImage.
            If GetImageLength("Firme", "Fundal", "FirmaID", CInt(frmConfigurare.DataGridView1.SelectedCells.Item(0).Value)) = 0 Then Me.PictureBox3.Image = Me.PictureBox3.InitialImage
            If GetImageLength("Firme", "SemnaturaStampila", "FirmaID", CInt(frmConfigurare.DataGridView1.SelectedCells.Item(0).Value)) = 0 Then Me.PictureBox2.Image = Me.PictureBox2.InitialImage
        End If

        'When a new firm is being added, reset the image controls to their initial images.
        If FormType = 0 Then
            ' Runs after the loaded-row checks, so in add mode all three boxes start from
            ' InitialImage even when DataID is positive.
            PictureBox1.Image = PictureBox1.InitialImage
            PictureBox2.Image = PictureBox2.InitialImage
            PictureBox3.Image = PictureBox3.InitialImage
        End If

    End Sub

    ''' <summary>
    ''' Save handler. Nothing is written until every required field passes, and the dialog stays
    ''' open on any failed check or duplicate name.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click

        ' Checks run in tab order and stop at the first empty field; the form stays open.
        If TextBox1.Text = "" Then
            ' Each failure selects the tab holding the field before focusing and flashing it, so
            ' the user sees where to type.
            TabControl1.SelectTab(0)
            MsgBox("Introduceţi denumirea firmei!", MsgBoxStyle.Exclamation, "pelvoDor PRO")
            TextBox1.Focus()
            General.FlashTextBox(TextBox1)
            Exit Sub
        End If

        If TextBox2.Text = "" Then
            TabControl1.SelectTab(0)
            MsgBox("Introduceţi numărul de ordine de la Registrul Comerţului!", MsgBoxStyle.Exclamation, "pelvoDor PRO")
            TextBox2.Focus()
            General.FlashTextBox(TextBox2)
            Exit Sub
        End If

        If TextBox3.Text = "" Then
            TabControl1.SelectTab(0)
            MsgBox("Introduceţi C.I.F.!", MsgBoxStyle.Exclamation, "pelvoDor PRO")
            TextBox3.Focus()
            General.FlashTextBox(TextBox3)
            Exit Sub
        End If

        If TextBox4.Text = "" Then
            TabControl1.SelectTab(0)
            MsgBox("Introduceţi sediul firmei!", MsgBoxStyle.Exclamation, "pelvoDor PRO")
            TextBox4.Focus()
            General.FlashTextBox(TextBox4)
            Exit Sub
        End If

        ' Combo boxes are checked by Text, so a typed value passes even when it is not one of the
        ' list items.
        If ComboBox1.Text = "" Then
            TabControl1.SelectTab(0)
            MsgBox("Introduceţi judeţul!", MsgBoxStyle.Exclamation, "pelvoDor PRO")
            ComboBox1.Focus()
            General.FlashComboBox(ComboBox1)
            Exit Sub
        End If

        If ComboBox5.Text = "" Then
            TabControl1.SelectTab(0)
            MsgBox("Introduceţi contul IBAN!", MsgBoxStyle.Exclamation, "pelvoDor PRO")
            ComboBox5.Focus()
            General.FlashComboBox(ComboBox5)
            Exit Sub
        End If

        If TextBox7.Text = "" Then
            TabControl1.SelectTab(0)
            MsgBox("Introduceţi banca!", MsgBoxStyle.Exclamation, "pelvoDor PRO")
            TextBox7.Focus()
            General.FlashTextBox(TextBox7)
            Exit Sub
        End If
        If TextBox8.Text = "" Then
            TabControl1.SelectTab(0)
            MsgBox("Introduceţi capitalul social al firmei!", MsgBoxStyle.Exclamation, "pelvoDor PRO")
            TextBox8.Focus()
            General.FlashTextBox(TextBox8)
            Exit Sub
        End If

        ' The series fields sit on tab index 2; it is selected before these checks, so the dialog
        ' ends on that tab even when all four are filled.
        TabControl1.SelectTab(2)
        If TextBox6.Text = "" Then
            MsgBox("Introduceţi seria facturilor!", MsgBoxStyle.Exclamation, "pelvoDor PRO")
            TextBox6.Focus()
            General.FlashTextBox(TextBox6)
            Exit Sub
        End If

        If TextBox11.Text = "" Then
            MsgBox("Introduceţi seria chitanţelor!", MsgBoxStyle.Exclamation, "pelvoDor PRO")
            TextBox11.Focus()
            General.FlashTextBox(TextBox11)
            Exit Sub
        End If

        If TextBox5.Text = "" Then
            MsgBox("Introduceţi seria avizelor de însoţire a mărfii!", MsgBoxStyle.Exclamation, "pelvoDor PRO")
            TextBox5.Focus()
            General.FlashTextBox(TextBox5)
            Exit Sub
        End If

        If TextBox10.Text = "" Then
            MsgBox("Introduceţi seria monetarelor!", MsgBoxStyle.Exclamation, "pelvoDor PRO")
            TextBox10.Focus()
            General.FlashTextBox(TextBox10)
            Exit Sub
        End If

        ' Validate runs pending control validation so the last edited value reaches its binding
        ' before EndEdit commits it.
        Me.Validate()

        'Add data
        If FormType = 0 Then
            'Check if the company already exists
            If (ExistaFirma(TextBox1.Text)) Then
                MsgBox("Firma '" & TextBox1.Text & "' se află deja în listă!", MsgBoxStyle.Exclamation, "pelvoDor PRO")
                Exit Sub
            End If

            ' Commits pending bound edits; the insert below takes its values straight from the
            ' controls, not from the dataset row.
            Me.FirmeBindingSource.EndEdit()

            'Logo
            Dim ms1 As New System.IO.MemoryStream
            ' Each picture box must hold an image here; LoadData and the reset buttons set them to
            ' InitialImage. Saving as BMP yields the byte arrays handed to Insert.
            Me.PictureBox1.Image.Save(ms1, System.Drawing.Imaging.ImageFormat.Bmp)
            Dim bytImage() As Byte = ms1.ToArray

            'Background
            Dim ms2 As New System.IO.MemoryStream
            Me.PictureBox3.Image.Save(ms2, System.Drawing.Imaging.ImageFormat.Bmp)
            Dim bytFundal() As Byte = ms2.ToArray

            'Signature and stamp
            Dim ms3 As New System.IO.MemoryStream
            Me.PictureBox2.Image.Save(ms3, System.Drawing.Imaging.ImageFormat.Bmp)
            Dim bytSemnaturaStampila() As Byte = ms3.ToArray


            ' Argument order has to match the adapter's Insert parameters; NumericUpDown values go
            ' in as Decimal, and the three byte arrays fill the logo, background and
            ' signature-and-stamp columns.
            Me.FirmeTableAdapter.Insert(True, Me.TextBox1.Text, Me.TextBox2.Text, Me.TextBox3.Text, Me.TextBox4.Text, Me.ComboBox1.Text, _
            Me.TextBox7.Text, Me.ComboBox2.Text, Me.ComboBox5.Text, Me.TextBox16.Text, Me.ComboBox3.Text, Me.ComboBox6.Text, Me.TextBox18.Text, _
            Me.ComboBox4.Text, Me.ComboBox7.Text, Me.TextBox8.Text, Me.TextBox20.Text, Me.TextBox9.Text, Me.CheckBox1.Checked, "-", _
            bytImage, bytFundal, Me.TextBox6.Text, NumericUpDown10.Value, Me.TextBox11.Text, NumericUpDown11.Value, Me.TextBox5.Text, NumericUpDown12.Value, _
            Me.TextBox10.Text, NumericUpDown13.Value, NumericUpDown14.Value, NumericUpDown15.Value, bytSemnaturaStampila)

            ' ToArray already copied the bytes, so closing the streams leaves the arrays intact.
            ms1.Close()
            ms2.Close()
            ms3.Close()

        ElseIf FormType = 1 Then

            'Check if another company already has this name
            If (ExistaFirma_Mod(TextBox1.Text)) Then
                MsgBox("Firma '" & TextBox1.Text & "' se află deja în listă!", MsgBoxStyle.Exclamation, "pelvoDor PRO")
                Exit Sub
            End If

            'Check if the company name was changed - in case it was, we will need a new activation code.
            If TextBox1.Text <> frmConfigurare.DataGridView1.SelectedCells.Item(2).Value.ToString And frmConfigurare.DataGridView1.SelectedCells.Item(5).Value.ToString <> "-" Then
                ' Cell 2 of the selected grid row holds the name before editing and cell 5 the
                ' activation code, with "-" meaning none; the warning shows only when both
                ' conditions hold, and saving carries on after it. 48 + 0 is the exclamation icon
                ' with a single OK button.
                MsgBox("Atenţie, denumirea firmei a fost schimbată! Codul de activare nu va mai fi valabil!", 48 + 0, "pelvoDor PRO")
            End If

            Me.FirmeBindingSource.EndEdit()
            ' Writes the row that FillByFirmaID loaded, with the edits committed by EndEdit, back
            ' to Firme; the duplicate check above has already excluded this firm's own row.
            Me.FirmeTableAdapter.Update(Me.DsFirme.Firme)

        End If

        ' The dialog closes with OK only once the firm is saved.
        Me.DialogResult = System.Windows.Forms.DialogResult.OK

    End Sub

    Private Sub frmAddFirma_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        MyBase.Dispose()
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        ' Closes without setting DialogResult, so a ShowDialog caller gets Cancel and nothing is
        ' saved.
        Me.Close()
    End Sub

    ''' <summary>
    ''' InitializareForma reads FormType here, so the caller must set it before the form is first
    ''' shown.
    ''' </summary>
    Private Sub frmAddFirma_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        PreiaNumereleTastate(Me)
        InitializareForma()
        LoadData()
    End Sub

    'Populates ComboBoxes with IBANs
    Private Sub PopuleazaComboBoxCuIBANuri(ByVal cbComboBox As ComboBox)

        ' Every IBAN in Conturi is listed, in the order the server returns them; the list is
        ' cleared only after the query runs, so a failed connection leaves the previous items in
        ' place.
        Dim sConnString As String = My.Settings.pelvoDorConnectionString
        Dim cm As New SqlCommand
        Dim sqlConn As SqlConnection

        ' The cursor is reset on both the success and error paths, and Finally closes the
        ' connection and disposes the command whatever happens.
        Cursor = Cursors.WaitCursor

        sqlConn = New SqlConnection(sConnString)

        Try

            sqlConn.Open()
            cm = sqlConn.CreateCommand()
            cm.CommandText = "SELECT ContIBAN FROM Conturi"
            Dim reader As SqlDataReader
            reader = cm.ExecuteReader()
            cbComboBox.Items.Clear()

            Do While reader.Read()
                cbComboBox.Items.Add(reader.Item(0).ToString)
            Loop
            reader.Close()

            Cursor = Cursors.Arrow

        Catch ex As Exception
            Cursor = Cursors.Arrow
            MsgBox("Eroare (PopuleazaComboBoxCuIBANuri): " & vbCrLf & _
            "Sursă: " & ex.Source & vbCrLf & _
            "Mesaj: " & ex.Message, MsgBoxStyle.Exclamation, "pelvoDor PRO")
        Finally
            sqlConn.Close()
            sqlConn.Dispose()
            cm.Dispose()
        End Try

    End Sub

    Private Sub Button11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button11.Click

        ' bSelectButt and arr are shared with frmConturi: the flag is set during the modal call,
        ' and afterwards arr is read as IBAN, bank and currency at indexes 0, 1 and 2. An empty
        ' arr changes nothing; a non-empty one needs all three entries or indexing throws.
        bSelectButt = True
        arr.Clear()
        frmConturi.ShowDialog()

        ' ArrayList.ToArray with a String type throws if any entry is not a string.
        Dim s() As String = CType(arr.ToArray(GetType(String)), String())
        If s.Length <> 0 Then
            ComboBox5.Text = s(0)
            TextBox7.Text = s(1)
            ComboBox2.Text = s(2)
        End If

        bSelectButt = False

    End Sub

    ''' <summary>
    ''' Same exchange with frmConturi as Button11_Click, filling the second account's IBAN, bank and
    ''' currency controls.
    ''' </summary>
    Private Sub Button13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button13.Click

        bSelectButt = True
        arr.Clear()
        frmConturi.ShowDialog()

        Dim s() As String = CType(arr.ToArray(GetType(String)), String())
        If s.Length <> 0 Then
            ComboBox6.Text = s(0)
            TextBox16.Text = s(1)
            ComboBox3.Text = s(2)
        End If

        bSelectButt = False

    End Sub

    ''' <summary>
    ''' Same exchange with frmConturi as Button11_Click, filling the third account's IBAN, bank and
    ''' currency controls.
    ''' </summary>
    Private Sub Button14_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button14.Click

        bSelectButt = True
        arr.Clear()
        frmConturi.ShowDialog()

        Dim s() As String = CType(arr.ToArray(GetType(String)), String())
        If s.Length <> 0 Then
            ComboBox7.Text = s(0)
            TextBox18.Text = s(1)
            ComboBox4.Text = s(2)
        End If

        bSelectButt = False

    End Sub

    ''' <summary>
    ''' Copies Banca and Valuta from Conturi for the chosen IBAN into the controls paired with
    ''' ComboBox5. The IBAN goes in as a parameter; with several matching rows the last one read
    ''' wins, and with none the fields keep their values.
    ''' </summary>
    Private Sub ComboBox5_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBox5.SelectedIndexChanged

        Dim sConnString As String = My.Settings.pelvoDorConnectionString
        Dim cm As New SqlCommand
        Dim sqlConn As SqlConnection

        Cursor = Cursors.WaitCursor

        sqlConn = New SqlConnection(sConnString)

        Try

            sqlConn.Open()
            cm = sqlConn.CreateCommand()
            cm.CommandText = "SELECT Banca, Valuta FROM Conturi WHERE ContIBAN=@ContIBAN"
            cm.Parameters.AddWithValue("@ContIBAN", ComboBox5.Text)

            Dim reader As SqlDataReader
            reader = cm.ExecuteReader()

            Do While reader.Read()
                TextBox7.Text = reader.Item(0).ToString
                ComboBox2.Text = reader.Item(1).ToString
            Loop
            reader.Close()

            Cursor = Cursors.Arrow

        Catch ex As Exception

            Cursor = Cursors.Arrow
            MsgBox("Eroare (GetDetaliiByContIBAN): " & vbCrLf & _
            "Sursă: " & ex.Source & vbCrLf & _
            "Mesaj: " & ex.Message, MsgBoxStyle.Exclamation, "pelvoDor PRO")
        Finally
            sqlConn.Close()
            sqlConn.Dispose()
            cm.Dispose()
        End Try

    End Sub

    ''' <summary>
    ''' Same lookup as for ComboBox5, feeding the second account's bank and currency controls.
    ''' </summary>
    Private Sub ComboBox6_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBox6.SelectedIndexChanged

        Dim sConnString As String = My.Settings.pelvoDorConnectionString
        Dim cm As New SqlCommand
        Dim sqlConn As SqlConnection

        Cursor = Cursors.WaitCursor

        sqlConn = New SqlConnection(sConnString)

        Try

            sqlConn.Open()
            cm = sqlConn.CreateCommand()
            cm.CommandText = "SELECT Banca, Valuta FROM Conturi WHERE ContIBAN=@ContIBAN"
            cm.Parameters.AddWithValue("@ContIBAN", ComboBox6.Text)

            Dim reader As SqlDataReader
            reader = cm.ExecuteReader()

            Do While reader.Read()
                TextBox16.Text = reader.Item(0).ToString
                ComboBox3.Text = reader.Item(1).ToString
            Loop
            reader.Close()

            Cursor = Cursors.Arrow

        Catch ex As Exception

            Cursor = Cursors.Arrow
            MsgBox("Eroare (GetDetaliiByContIBAN): " & vbCrLf & _
            "Sursă: " & ex.Source & vbCrLf & _
            "Mesaj: " & ex.Message, MsgBoxStyle.Exclamation, "pelvoDor PRO")
        Finally
            sqlConn.Close()
            sqlConn.Dispose()
            cm.Dispose()
        End Try

    End Sub

    ''' <summary>
    ''' Same lookup as for ComboBox5, feeding the third account's bank and currency controls.
    ''' </summary>
    Private Sub ComboBox7_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBox7.SelectedIndexChanged

        Dim sConnString As String = My.Settings.pelvoDorConnectionString
        Dim cm As New SqlCommand
        Dim sqlConn As SqlConnection

        Cursor = Cursors.WaitCursor

        sqlConn = New SqlConnection(sConnString)

        Try

            sqlConn.Open()
            cm = sqlConn.CreateCommand()
            cm.CommandText = "SELECT Banca, Valuta FROM Conturi WHERE ContIBAN=@ContIBAN"
            cm.Parameters.AddWithValue("@ContIBAN", ComboBox7.Text)
            Dim reader As SqlDataReader
            reader = cm.ExecuteReader()

            Do While reader.Read()
                TextBox18.Text = reader.Item(0).ToString
                ComboBox4.Text = reader.Item(1).ToString
            Loop
            reader.Close()


            Cursor = Cursors.Arrow

        Catch ex As Exception

            Cursor = Cursors.Arrow
            MsgBox("Eroare (GetDetaliiByContIBAN): " & vbCrLf & _
            "Sursă: " & ex.Source & vbCrLf & _
            "Mesaj: " & ex.Message, MsgBoxStyle.Exclamation, "pelvoDor PRO")
        Finally
            sqlConn.Close()
            sqlConn.Dispose()
            cm.Dispose()
        End Try

    End Sub

    ''' <summary>
    ''' Loads a picture file into PictureBox1 scaled down to fit, then replaces it with a snapshot
    ''' of the box's whole client area, so the saved logo has the box's size with the picture
    ''' centred in it.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click

        'Logo
        Dim apps As New AppSettings(AppSettings.Config.PrivateFile)
        OpenFileDialog1.FileName = "document"
        OpenFileDialog1.Title = "Alege siglă"
        OpenFileDialog1.InitialDirectory = Application.StartupPath
        OpenFileDialog1.Filter = "Fișiere imagini (*.bmp;*.jpg;*.gif;*.png;*.tif;*.emf;*.wmf)|*.bmp;*.jpg;*.gif;*.png;*.tif;*.emf;*.wmf"
        OpenFileDialog1.FilterIndex = 1
        OpenFileDialog1.RestoreDirectory = True

        If OpenFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then

            Dim bImage() As Byte
            Try

                ' AutosizeImage reports its own errors and leaves the box empty when the file is
                ' missing, so the snapshot below still runs in those cases.
                AutosizeImage(OpenFileDialog1.FileName, PictureBox1, PictureBoxSizeMode.CenterImage)

                'First save the picture box image to a bitmap
                Dim newbitmap As New Bitmap(PictureBox1.ClientSize.Width, PictureBox1.ClientSize.Height)
                ' DrawToBitmap renders the control as displayed, including the background around
                ' the centred picture.
                PictureBox1.DrawToBitmap(newbitmap, PictureBox1.ClientRectangle)

                'Then save that bitmap to a memory stream for re-loading

                Dim ms1 As New System.IO.MemoryStream
                newbitmap.Save(ms1, System.Drawing.Imaging.ImageFormat.Bmp)
                ' GetBuffer hands back the stream's internal array without copying it, and that
                ' array stays usable after ms1 is closed.
                bImage = ms1.GetBuffer
                newbitmap.Dispose()
                ms1.Close()

                ' ms2 stays open because an Image made by FromStream needs its stream for as long
                ' as the image is in use.
                Dim ms2 As New System.IO.MemoryStream(bImage)
                PictureBox1.Image = System.Drawing.Image.FromStream(ms2)

            Catch EX As Exception
                MessageBox.Show("A apărut o eroare în timp ce încercam să deschid fisierul!", "Eroare la deschidere", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
                Exit Sub
            End Try

        End If

    End Sub

    Private Sub Button15_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button15.Click

        'Background
        OpenFileDialog1.FileName = ""
        OpenFileDialog1.Title = "Alege fundal"
        OpenFileDialog1.InitialDirectory = Application.StartupPath
        OpenFileDialog1.Filter = "Fișiere imagini (*.bmp;*.jpg;*.jpeg;*.gif;*.png;*.tif;*.emf;*.wmf)|*.bmp;*.jpg;*.jpeg;*.gif;*.png;*.tif;*.emf;*.wmf"
        OpenFileDialog1.FilterIndex = 1
        OpenFileDialog1.RestoreDirectory = True

        If OpenFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then

            Dim bImage2() As Byte
            Try
                ' Same load, snapshot and reload sequence as the logo handler, applied to the
                ' background box.
                AutosizeImage(OpenFileDialog1.FileName, PictureBox3, PictureBoxSizeMode.CenterImage)

                Dim newbitmap2 As New Bitmap(PictureBox3.ClientSize.Width, PictureBox3.ClientSize.Height)
                PictureBox3.DrawToBitmap(newbitmap2, PictureBox3.ClientRectangle)

                'Then save that bitmap to a memory stream for re-loading
                Dim ms1 As New System.IO.MemoryStream

                newbitmap2.Save(ms1, System.Drawing.Imaging.ImageFormat.Bmp)

                bImage2 = ms1.GetBuffer
                newbitmap2.Dispose()
                ms1.Close()

                Dim ms2 As New System.IO.MemoryStream(bImage2)
                PictureBox3.Image = System.Drawing.Image.FromStream(ms2)

            Catch ex As Exception

                MessageBox.Show("A apărut o eroare la deschiderea fişierului!" & vbCrLf & ex.Message, "Eroare la deschidere", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
                Exit Sub

            End Try

        End If

    End Sub

    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click

        'Signature and stamp
        OpenFileDialog1.FileName = ""
        OpenFileDialog1.Title = "Alege imagine"
        OpenFileDialog1.InitialDirectory = Application.StartupPath
        OpenFileDialog1.Filter = "Fișiere imagini (*.bmp;*.jpg;*.jpeg;*.gif;*.png;*.tif;*.emf;*.wmf)|*.bmp;*.jpg;*.jpeg;*.gif;*.png;*.tif;*.emf;*.wmf"
        OpenFileDialog1.FilterIndex = 1
        OpenFileDialog1.RestoreDirectory = True

        If OpenFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then

            Dim bImage2() As Byte
            Try
                ' Same load, snapshot and reload sequence as the logo handler, applied to the
                ' signature-and-stamp box.
                AutosizeImage(OpenFileDialog1.FileName, PictureBox2, PictureBoxSizeMode.CenterImage)

                Dim newbitmap2 As New Bitmap(PictureBox2.ClientSize.Width, PictureBox2.ClientSize.Height)
                PictureBox2.DrawToBitmap(newbitmap2, PictureBox2.ClientRectangle)

                'Then save that bitmap to a memory stream for re-loading
                Dim ms1 As New System.IO.MemoryStream

                newbitmap2.Save(ms1, System.Drawing.Imaging.ImageFormat.Bmp)

                bImage2 = ms1.GetBuffer
                newbitmap2.Dispose()
                ms1.Close()

                Dim ms2 As New System.IO.MemoryStream(bImage2)
                PictureBox2.Image = System.Drawing.Image.FromStream(ms2)

            Catch ex As Exception

                MessageBox.Show("A apărut o eroare la deschiderea fişierului!" & vbCrLf & ex.Message, "Eroare la deschidere", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
                Exit Sub

            End Try

        End If

    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        'Get back to original
        PictureBox1.Image = PictureBox1.InitialImage
    End Sub

    Private Sub Button16_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button16.Click
        'Get back to original
        PictureBox3.Image = PictureBox3.InitialImage

    End Sub

    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        'Get back to original
        PictureBox2.Image = PictureBox2.InitialImage
    End Sub

    ''' <summary>
    ''' Puts the file into picBox as a new bitmap, shrinking it proportionally when either side is
    ''' larger than the box and copying it at its own size otherwise.
    ''' </summary>
    Private Sub AutosizeImage(ByVal ImagePath As String, ByVal picBox As System.Windows.Forms.PictureBox, Optional ByVal pSizeMode As System.Windows.Forms.PictureBoxSizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage)
        Try
            'Clear the image
            picBox.Image = Nothing

            'Set the size mode
            picBox.SizeMode = pSizeMode
            ' A missing file leaves the box empty rather than raising an error.
            If System.IO.File.Exists(ImagePath) Then
                'Create an image from the image path
                Dim originalImage As System.Drawing.Image = System.Drawing.Image.FromFile(ImagePath)
                ' Image.FromFile keeps the file locked until the image is disposed, which is why
                ' the original is disposed once it has been drawn into the copy.
                Dim resizedImage As System.Drawing.Bitmap
                Dim drawing As System.Drawing.Graphics

                ' Work out the new image size
                Dim wScale As Double = (originalImage.Width / picBox.Width)
                Dim hScale As Double = (originalImage.Height / picBox.Height)
                Dim maxScale As Double

                ' The larger ratio divides both sides so the aspect ratio holds and both fit: a
                ' 400x100 image in a 200x100 box gives ratios 2 and 1, so both sides are divided
                ' by 2, making 200x50.
                If wScale > 1.0 Or hScale > 1.0 Then
                    'Image is larger than the box; use the larger scale as the factor
                    If wScale > hScale Then
                        maxScale = wScale
                    Else
                        maxScale = hScale
                    End If

                    ' CInt rounds each divided side to the nearest whole number, halves going to
                    ' even, so a width of 333 at scale 2 becomes 166.
                    resizedImage = New System.Drawing.Bitmap(CInt(originalImage.Width / maxScale), CInt(originalImage.Height / maxScale))
                    ' copy the original image dpi resolution to the new image
                    resizedImage.SetResolution(originalImage.HorizontalResolution, originalImage.VerticalResolution)
                    drawing = System.Drawing.Graphics.FromImage(resizedImage)
                    ' make sure the interpolation mode is applied on all images, this is very important and determines the quality we get after the resize process
                    drawing.InterpolationMode = System.Drawing.Drawing2D.InterpolationMode.HighQualityBicubic
                    drawing.DrawImage(originalImage, New System.Drawing.Rectangle(0, 0, CInt(originalImage.Width / maxScale), CInt(originalImage.Height / maxScale)), 0, 0, originalImage.Width, originalImage.Height, GraphicsUnit.Pixel)
                    drawing.Dispose()
                Else
                    ' Images that already fit are never enlarged: 100x50 in a 200x100 box stays
                    ' 100x50.
                    resizedImage = New Bitmap(originalImage.Width, originalImage.Height)
                    ' copy the original image dpi resolution to the new image
                    resizedImage.SetResolution(originalImage.HorizontalResolution, originalImage.VerticalResolution)
                    drawing = Graphics.FromImage(resizedImage)
                    ' make sure the interpolation mode is applied on all images, this is very important and determines the quality we get after the resize process
                    drawing.InterpolationMode = System.Drawing.Drawing2D.InterpolationMode.HighQualityBicubic
                    drawing.DrawImage(originalImage, New Rectangle(0, 0, originalImage.Width, originalImage.Height), 0, 0, originalImage.Width, originalImage.Height, GraphicsUnit.Pixel)
                    drawing.Dispose()
                End If

                'Dispose of the images in memory
                originalImage.Dispose()

                'Set the picture box to our new resized iamge
                picBox.Image = resizedImage
            Else
                'Clear the image
                picBox.Image = Nothing
            End If
        Catch ex As Exception
            'Error catch
            MsgBox(ex.ToString)
        End Try

    End Sub

    ''' <summary>
    ''' Returns the byte length of one column for the row whose key column equals nImageID, using
    ''' SQL DATALENGTH. A NULL column returns DBNull and gives 0; no matching row makes
    ''' ExecuteScalar return Nothing, which CType also turns into 0. Errors show a message and
    ''' return 0.
    ''' </summary>
    Private Function GetImageLength(ByVal sTableName As String, ByVal sColumnName As String, ByVal sImageIDName As String, ByVal nImageID As Integer) As Integer

        Dim sConnString As String = My.Settings.pelvoDorConnectionString
        Dim cm As New SqlCommand
        Dim sqlConn As SqlConnection

        Cursor = Cursors.WaitCursor

        sqlConn = New SqlConnection(sConnString)

        Try

            sqlConn.Open()


            cm = sqlConn.CreateCommand()
            ' Table, column and key names are built into the text because SQL parameters can carry
            ' only values, not identifiers.
            cm.CommandText = "SELECT DATALENGTH(" & sColumnName & ") FROM " & sTableName & " WHERE " & sImageIDName & "=" & nImageID
            Dim o As Object = cm.ExecuteScalar()

            If Not IsDBNull(o) Then
                GetImageLength = CType(cm.ExecuteScalar(), Integer)
            Else
                GetImageLength = 0
            End If

            Cursor = Cursors.Arrow

        Catch ex As Exception

            Cursor = Cursors.Arrow
            MsgBox("Eroare (GetImageLength): " & vbCrLf & _
            "Sursă: " & ex.Source & vbCrLf & _
            "Mesaj: " & ex.Message, MsgBoxStyle.Exclamation, "autoMinder")

            GetImageLength = 0
            Exit Function

        Finally

            sqlConn.Close()
            sqlConn.Dispose()
            cm.Dispose()

        End Try

    End Function

    ''' <summary>
    ''' True when at least one Firme row has exactly this Denumire; on a database error it shows a
    ''' message and returns False, the function's default.
    ''' </summary>
    Private Function ExistaFirma(ByVal sDenumireFirma As String) As Boolean

        Dim sConnString As String = My.Settings.pelvoDorConnectionString
        Dim cm As New SqlCommand
        Dim sqlConn As SqlConnection

        Cursor = Cursors.WaitCursor

        sqlConn = New SqlConnection(sConnString)


        Try

            sqlConn.Open()
            cm = sqlConn.CreateCommand()

            Dim count As Integer

            cm.CommandText = "SELECT COUNT(*) FROM " & "Firme" & " WHERE Denumire=@Denumire"
            cm.Parameters.AddWithValue("@Denumire", sDenumireFirma)

            ' COUNT(*) always yields one row, so the cast never receives Nothing.
            count = CType(cm.ExecuteScalar(), Integer)

            If count <> 0 Then ExistaFirma = True Else ExistaFirma = False

            Cursor = Cursors.Arrow

        Catch ex As Exception

            Cursor = Cursors.Arrow
            MsgBox("Eroare(ExistaFirma): " & ex.Source & ": " & ex.Message, MsgBoxStyle.Exclamation, "Eroare")

        Finally

            sqlConn.Close()
            sqlConn.Dispose()
            cm.Dispose()
        End Try

    End Function

    ''' <summary>
    ''' Same test as ExistaFirma, but skips the row whose FirmaID is in cell 0 of frmConfigurare's
    ''' selected grid row, so keeping a firm's own name does not count as a duplicate.
    ''' </summary>
    Private Function ExistaFirma_Mod(ByVal sDenumireFirma As String) As Boolean

        Dim sConnString As String = My.Settings.pelvoDorConnectionString
        Dim cm As New SqlCommand
        Dim sqlConn As SqlConnection

        Cursor = Cursors.WaitCursor

        sqlConn = New SqlConnection(sConnString)


        Try

            sqlConn.Open()
            cm = sqlConn.CreateCommand()

            Dim count As Integer

            cm.CommandText = "SELECT COUNT(*) FROM " & "Firme" & " WHERE Denumire=@Denumire" & " AND FirmaID<>@FirmaID"
            cm.Parameters.AddWithValue("@Denumire", sDenumireFirma)
            cm.Parameters.AddWithValue("@FirmaID", frmConfigurare.DataGridView1.SelectedCells.Item(0).Value.ToString)
            count = CType(cm.ExecuteScalar(), Integer)

            If count <> 0 Then ExistaFirma_Mod = True Else ExistaFirma_Mod = False

            Cursor = Cursors.Arrow

        Catch ex As Exception

            Cursor = Cursors.Arrow
            MsgBox("Eroare(ExistaFirma_Mod): " & ex.Source & ": " & ex.Message, MsgBoxStyle.Exclamation, "Eroare")

        Finally

            sqlConn.Close()
            sqlConn.Dispose()
            cm.Dispose()
        End Try

    End Function

End Class
