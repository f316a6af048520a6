Public Class frmAngajatiAdd
    Dim bPozaCIModificata = False
    Dim bPozaPCModificata = False
    ''' <summary>
    ''' 0 adds and 1 modifies; it must be set before the form loads. Any other value leaves the
    ''' captions as designed, and Button2 then saves nothing.
    ''' </summary>
    Public FormType As Integer

    'pentru compatibilizarea cu frm NumeDataID
    Sub Show(ByVal sDataId As String)

        ' The string is converted to Integer on assignment, so it must hold a whole number.
        DataID = sDataId
        LoadData()
        MyBase.Show()
        Me.BringToFront()

    End Sub
#Region "Functii, Subs"
    Private _IDValue As Integer


    Public Property DataID() As Integer
        Get

            Return _IDValue

        End Get
        Set(ByVal Value As Integer)

            _IDValue = Value

        End Set
    End Property


    Private Sub InitializareForma()

        If FormType = 0 Then

            Button2.Text = "&Adaugă"
            Me.Text = "Adaugă angajat"
            Label51.Text = General.sUtilizatorCurent
            ' The audit labels are hidden on add, but Label51 is still preset with the current
            ' user.
            Label55.Visible = False
            Label51.Visible = False
            Label43.Visible = False

        ElseIf FormType = 1 Then 'modif cum

            Button2.Text = "&Modifică"
            Me.Text = "Modifică angajat"

            ' Only normal users are restricted; other user types keep Modifică enabled.
            If General.sTipUtilizator = "Utilizator normal" Then
                Button2.Enabled = SQL.GetUserRightValue("DrepturiNomenclator", General.nUserID, "Angajati", "Modifica")
            End If

        End If

    End Sub

    'Imaginea in formatul BMP in care fereastra salveaza pozele
    Private Function ImagineBMP(ByVal img As Image) As Byte()
        Dim ms As New IO.MemoryStream
        img.Save(ms, System.Drawing.Imaging.ImageFormat.Bmp)
        Return ms.ToArray()
    End Function

    'incarca datele
    Public Sub LoadData()

        'pt modif et.
        If FormType = 1 Then
            ' In add mode nothing is loaded and the dataset stays empty for a new record.
            AngajatiTableAdapter.FillByAngajatID(Me.DsAngajati.Angajati, DataID)
            ' Under Mono the controls bound to a missing or empty image or to a missing licence date
            ' (imported employees) hang the form, so such an image becomes the box's placeholder and
            ' the date today's, as for a new employee (the date is saved only with a licence).
            For Each r As dsAngajati.AngajatiRow In Me.DsAngajati.Angajati
                If r.IsPC_DataElibNull Then r.PC_DataElib = Today
                If r.IsPozaNull OrElse r.Poza.Length = 0 Then r.Poza = ImagineBMP(Me.PictureBox1.InitialImage)
                If r.IsImagineCINull OrElse r.ImagineCI.Length = 0 Then r.ImagineCI = ImagineBMP(Me.PictureBox3.InitialImage)
                If r.IsImaginePCNull OrElse r.ImaginePC.Length = 0 Then r.ImaginePC = ImagineBMP(Me.PictureBox2.InitialImage)
            Next
        End If

        If FormType = 0 Then

            ' New records start from each box's InitialImage, so the Image.Save calls in Button2
            ' always have an image to serialize.
            Me.PictureBox1.Image = Me.PictureBox1.InitialImage
            Me.PictureBox2.Image = Me.PictureBox2.InitialImage
            Me.PictureBox3.Image = Me.PictureBox3.InitialImage

        End If

    End Sub


#End Region

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click

        ' This only pushes pending edits into the bound row; nothing is written to the database
        ' here.
        Me.Validate()
        Me.AngajatiBindingSource.EndEdit()

        Close()

    End Sub

    Private Sub frmCumpAdd_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        Dispose()

    End Sub

    'adauga/modifica
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click

        'verificam daca au fost introduse datele necesare
        If TextBox1.Text = "" Then

            MsgBox("Introduceţi numele și prenumele angajatului!", MsgBoxStyle.Exclamation, "pelvoDor PRO")
            TextBox1.Focus()
            FlashTextBox(TextBox1)
            Exit Sub

        End If

        If CheckBox1.CheckState = CheckState.Checked Then

            If TextBox14.Text = "" Then

                MsgBox("Introduceţi seria permisului de conducere!", MsgBoxStyle.Exclamation, "pelvoDor PRO")
                TextBox14.Focus()
                FlashTextBox(TextBox14)
                Exit Sub

            End If
            If TextBox13.Text = "" Then

                MsgBox("Introduceţi categoria permisului de conducere!", MsgBoxStyle.Exclamation, "pelvoDor PRO")
                TextBox13.Focus()
                FlashTextBox(TextBox13)
                Exit Sub

            End If
        End If

        'un singur label in care pastram datele de modificare.
        Label55.Text = Now.ToString("dd.MM.yyyy HH:mm:ss")
        Label51.Text = sUtilizatorCurent

        Me.Validate()
        Me.AngajatiBindingSource.EndEdit()

        ' This stays Nothing when the licence box is unchecked, so no issue date is stored then.
        Dim DataEliberariiPermisDeConducere As Date? = Nothing


        If CheckBox1.Checked = True Then DataEliberariiPermisDeConducere = DateTimePicker1.Value


        If FormType = 0 Then 'adaugare

            'define some memory streams (these would be the source of the image)
            Dim MemStream As New IO.MemoryStream
            Dim MemStream2 As New IO.MemoryStream
            Dim MemStream3 As New IO.MemoryStream

            'save the image to the stream
            Me.PictureBox1.Image.Save(MemStream, System.Drawing.Imaging.ImageFormat.Bmp)
            'get a byte array returned
            Dim ByteArray() As Byte
            ByteArray = MemStream.ToArray

            'save the image to the stream
            Me.PictureBox2.Image.Save(MemStream2, System.Drawing.Imaging.ImageFormat.Bmp)
            'get a byte array returned
            Dim ByteArray2() As Byte
            ByteArray2 = MemStream2.ToArray

            'save the image to the stream
            Me.PictureBox3.Image.Save(MemStream3, System.Drawing.Imaging.ImageFormat.Bmp)
            'get a byte array returned
            Dim ByteArray3() As Byte
            ByteArray3 = MemStream3.ToArray

            ' The picture arguments are not in PictureBox order: the photo comes first, then the
            ' remarks, then the ID card scan (ByteArray3) before the licence scan (ByteArray2).
            ' Label55's text is parsed back to Date here, so its dd.MM.yyyy HH:mm:ss format must
            ' stay convertible by CType.
            Me.AngajatiTableAdapter.Insert(TextBox1.Text, TextBox2.Text, TextBox3.Text, TextBox4.Text, TextBox5.Text, TextBox8.Text, TextBox11.Text, TextBox21.Text, TextBox6.Text, TextBox9.Text, CheckBox1.Checked, TextBox14.Text, TextBox13.Text, DataEliberariiPermisDeConducere, ByteArray, TextBox7.Text, ByteArray3, ByteArray2, Label51.Text, CType(Label55.Text, Date))

            MemStream.Close()
            MemStream2.Close()
            MemStream3.Close()

        ElseIf FormType = 1 Then 'modificare

            'define some memory streams (these would be the source of the image)
            Dim MemStream As New IO.MemoryStream

            'save the image to the stream
            Me.PictureBox1.Image.Save(MemStream, System.Drawing.Imaging.ImageFormat.Bmp)
            'get a byte array returned
            Dim ByteArray() As Byte
            ByteArray = MemStream.ToArray

            ' The record to update is taken from the first selected cell of frmAngajati's grid,
            ' not from DataID, so that cell must hold this employee's ID while the dialog is open.
            Me.AngajatiTableAdapter.UpdateAngajat(TextBox1.Text, TextBox2.Text, TextBox3.Text, TextBox4.Text, TextBox5.Text, TextBox8.Text, TextBox11.Text, TextBox21.Text, TextBox6.Text, TextBox9.Text, CheckBox1.Checked, TextBox14.Text, TextBox13.Text, DataEliberariiPermisDeConducere, ByteArray, TextBox7.Text, Label51.Text, CType(Label55.Text, Date), CInt(frmAngajati.DataGridView1.SelectedCells.Item(0).Value))


            ' The photo is rewritten on every update. Each scan is written only when it was loaded
            ' or cleared in this session, so an untouched scan keeps its stored bytes.
            If bPozaPCModificata = True Then

                'define some memory streams (these would be the source of the image)
                Dim MemStream2 As New IO.MemoryStream

                'save the image to the stream
                Me.PictureBox2.Image.Save(MemStream2, System.Drawing.Imaging.ImageFormat.Bmp)
                'get a byte array returned
                Dim ByteArray2() As Byte
                ByteArray2 = MemStream2.ToArray

                Me.AngajatiTableAdapter.UpdatePC(ByteArray2, CInt(frmAngajati.DataGridView1.SelectedCells.Item(0).Value))

                MemStream2.Close()

            End If

            If bPozaCIModificata = True Then

                'define some memory streams (these would be the source of the image)
                Dim MemStream3 As New IO.MemoryStream

                'save the image to the stream
                Me.PictureBox3.Image.Save(MemStream3, System.Drawing.Imaging.ImageFormat.Bmp)
                'get a byte array returned
                Dim ByteArray3() As Byte
                ByteArray3 = MemStream3.ToArray

                Me.AngajatiTableAdapter.UpdateCI(ByteArray3, CInt(frmAngajati.DataGridView1.SelectedCells.Item(0).Value))

                MemStream3.Close()

            End If

            MemStream.Close()

        End If

        Me.DialogResult = Windows.Forms.DialogResult.OK

    End Sub

    Private Sub frmAngajatiAdd_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.VisibleChanged
        'ShowDialog (sub Mono) dezactiveaza si fereastra deja deschisa prin Show(id); cand apare, ramane activa
        If Me.Visible Then Me.Enabled = True
    End Sub

    Private Sub frmAngajatiAdd_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Overrides the Short format set in the designer.
        Me.DateTimePicker1.Format = DateTimePickerFormat.Custom
        Me.DateTimePicker1.CustomFormat = "dd.MM.yyyy"

        ' InitializareForma and LoadData both read FormType, so it must already be set here.
        InitializareForma()
        LoadData()

    End Sub

    Private Sub CheckBox1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox1.CheckedChanged
        If CheckBox1.CheckState = CheckState.Checked Then
            GroupBox4.Enabled = True
        Else
            ' Unchecking wipes the series and category, so a record without a licence saves them
            ' empty.
            TextBox14.Text = ""
            TextBox13.Text = ""
            GroupBox4.Enabled = False
        End If
    End Sub

    Private Sub Button15_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button15.Click

        Me.OpenFileDialog1.FileName = ""
        Me.OpenFileDialog1.Title = "Alege poză angajat"
        Me.OpenFileDialog1.InitialDirectory = Application.StartupPath
        Me.OpenFileDialog1.Filter = "Fișiere imagini (*.bmp;*.jpg;*.jpeg;*.gif;*.png;*.tif;*.emf;*.wmf)|*.bmp;*.jpg;*.jpeg;*.gif;*.png;*.tif;*.emf;*.wmf"
        Me.OpenFileDialog1.FilterIndex = 1
        Me.OpenFileDialog1.RestoreDirectory = True

        If OpenFileDialog1.ShowDialog() = System.Windows.Forms.DialogResult.OK Then

            Try

                AutosizeImage(OpenFileDialog1.FileName, Me.PictureBox1, PictureBoxSizeMode.CenterImage)

            Catch ex As Exception
                'eroare la deschidere fisier
                MessageBox.Show("A apărut o eroare în timp ce încercăm să deschid fişierul!" & vbNewLine & ex.Message, "Eroare la deschidere", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)

            End Try

        End If

    End Sub

    Private Sub Button16_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button16.Click

        ' No flag is needed here, because the photo is saved on every update anyway.
        Me.PictureBox1.Image = Me.PictureBox1.InitialImage

    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click

        Me.OpenFileDialog1.FileName = ""
        Me.OpenFileDialog1.Title = "Alege imagine permis de conducere"
        Me.OpenFileDialog1.InitialDirectory = Application.StartupPath
        Me.OpenFileDialog1.Filter = "Fișiere imagini (*.bmp;*.jpg;*.jpeg;*.gif;*.png;*.tif;*.emf;*.wmf)|*.bmp;*.jpg;*.jpeg;*.gif;*.png;*.tif;*.emf;*.wmf"
        Me.OpenFileDialog1.FilterIndex = 1
        Me.OpenFileDialog1.RestoreDirectory = True

        If OpenFileDialog1.ShowDialog() = System.Windows.Forms.DialogResult.OK Then

            Try

                AutosizeImage(OpenFileDialog1.FileName, Me.PictureBox2, PictureBoxSizeMode.CenterImage)

                ' This is set only after AutosizeImage succeeds, so a file that fails to open
                ' leaves the stored scan unchanged.
                bPozaPCModificata = True

            Catch ex As Exception
                'eroare la deschidere fisier
                MessageBox.Show("A apărut o eroare în timp ce încercăm să deschid fişierul!" & vbNewLine & ex.Message, "Eroare la deschidere", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)

            End Try

        End If

    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click

        Me.PictureBox2.Image = Me.PictureBox2.InitialImage
        ' Clearing counts as a change, so the blank InitialImage is written over the stored scan.
        bPozaPCModificata = True

    End Sub

    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click

        Dim MyBitmap As System.Drawing.Bitmap = _
            New System.Drawing.Bitmap(PictureBox2.ClientSize.Width, PictureBox2.ClientSize.Height)
        ' Renders the box as displayed, white margins included, at its client size (600x355 as
        ' designed). The bitmap is then passed on through the clipboard, replacing its contents; Mono's
        ' clipboard hands an image back only under its type name (not "Bitmap") and reads the bitmap
        ' itself when frmStatTip asks for it, so it is disposed only after that form closes.
        PictureBox2.DrawToBitmap(MyBitmap, PictureBox2.ClientRectangle)
        Clipboard.Clear()
        Clipboard.SetDataObject(New DataObject(MyBitmap), True)

        frmStatTip.ShowDialog()
        MyBitmap.Dispose()

    End Sub

    Private Sub Button8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button8.Click

        Me.OpenFileDialog1.FileName = ""
        Me.OpenFileDialog1.Title = "Alege imagine carte de identitate"
        Me.OpenFileDialog1.InitialDirectory = Application.StartupPath
        Me.OpenFileDialog1.Filter = "Fișiere imagini (*.bmp;*.jpg;*.jpeg;*.gif;*.png;*.tif;*.emf;*.wmf)|*.bmp;*.jpg;*.jpeg;*.gif;*.png;*.tif;*.emf;*.wmf"
        Me.OpenFileDialog1.FilterIndex = 1
        Me.OpenFileDialog1.RestoreDirectory = True

        If OpenFileDialog1.ShowDialog() = System.Windows.Forms.DialogResult.OK Then

            Try

                AutosizeImage(OpenFileDialog1.FileName, Me.PictureBox3, PictureBoxSizeMode.CenterImage)

                bPozaCIModificata = True

            Catch ex As Exception
                'eroare la deschidere fisier
                MessageBox.Show("A apărut o eroare în timp ce încercăm să deschid fişierul!" & vbNewLine & ex.Message, "Eroare la deschidere", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)

            End Try

        End If

    End Sub

    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button7.Click

        Me.PictureBox3.Image = Me.PictureBox3.InitialImage
        bPozaCIModificata = True

    End Sub

    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        Dim MyBitmap As System.Drawing.Bitmap = _
            New System.Drawing.Bitmap(PictureBox3.ClientSize.Width, PictureBox3.ClientSize.Height)
        PictureBox3.DrawToBitmap(MyBitmap, PictureBox3.ClientRectangle)
        Clipboard.Clear()
        Clipboard.SetDataObject(New DataObject(MyBitmap), True)

        frmStatTip.ShowDialog()
        MyBitmap.Dispose()
    End Sub

#Region "Text box OnlyNumbers"

    Public Function NumbersOnly(ByVal pstrChar As Char, ByVal oTextBox As System.Windows.Forms.TextBox) As Boolean

        If pstrChar <> vbBack Then

            ' Returns True to reject the key, so only digits and Backspace get through.
            Return IIf(IsNumeric(pstrChar), False, True)

        Else

            Return False

        End If

    End Function

    Private Sub TextBox3_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox3.KeyPress

        e.Handled = NumbersOnly(e.KeyChar, Me.TextBox3)

    End Sub

    Private Sub TextBox8_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox8.KeyPress

        e.Handled = NumbersOnly(e.KeyChar, Me.TextBox8)

    End Sub
    Private Sub TextBox5_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox5.KeyPress

        e.Handled = NumbersOnly(e.KeyChar, Me.TextBox5)

    End Sub

#End Region

    Private Sub Button9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button9.Click

        'verificam daca are numarul minim necesar de cifre
        If TextBox8.Text.Length <> 13 Then

            MsgBox("Lungimea CNP-ului introdus trebuie să fie de 13 cifre!", MsgBoxStyle.Exclamation, "pelvoDor PRO")
            TextBox8.Focus()
            FlashTextBox(TextBox8)
            Exit Sub

        End If

        ' This is reached only with exactly 13 characters. The result is only shown; Button2 saves
        ' without calling this check.
        If General.ValidCNP(TextBox8.Text) = True Then

            MsgBox("CNP-ului introdus este valid!", MsgBoxStyle.Information, "pelvoDor PRO")

        Else

            MsgBox("CNP-ului introdus este invalid!", MsgBoxStyle.Exclamation, "pelvoDor PRO")

        End If

    End Sub
End Class
