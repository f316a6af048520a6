' Adds a new contact or edits an existing one. FormType selects the mode: 0 inserts a row built
' from the text boxes, and 1 fills the typed dataset for DataID and writes the changes back
' through the table adapter. Callers must set FormType and, for editing, call Show(id), since both
' the Load event and Show run LoadData. Before saving, the form stamps the current user and time
' into labels and pushes them into the bound row. The photo is always stored as BMP bytes.
Imports System.IO
Imports System.Text.RegularExpressions

Public Class frmContacteAdd
    ''' <summary>
    ''' 0 means add and 1 means edit; with any other value the save button neither inserts nor
    ''' updates, yet still sets DialogResult to OK.
    ''' </summary>
    Public FormType As Integer

#Region "Variabile + Proprietati"
    Private _IDValue As Integer

    ''' <summary>
    ''' DataID must be set before LoadData because the fill filters on it; the string is converted
    ''' implicitly to Integer, so a non-numeric id throws before anything loads.
    ''' </summary>
    Public Overloads Sub Show(ByVal sDataId As String)
        DataID = sDataId
        LoadData()
        MyBase.Show()
        Me.BringToFront()
    End Sub

    Public Property DataID() As Integer
        Get
            Return _IDValue
        End Get
        Set(ByVal Value As Integer)
            _IDValue = Value
        End Set
    End Property
#End Region

#Region "Proceduri si functii"
    ''' <summary>
    ''' In add mode the modification labels are hidden because they are only filled at save time; in
    ''' edit mode only "Utilizator normal" accounts have the save button gated by their right, and
    ''' other account types keep it as designed.
    ''' </summary>
    Private Sub InitializareForma()
        If FormType = 0 Then
            'Adaugare inregistrare noua
            Button2.Text = "&Adaugă"
            Text = "Adaugă contact"
            Label51.Text = sUtilizatorCurent
            Label55.Visible = False
            Label51.Visible = False
            Label43.Visible = False
        ElseIf FormType = 1 Then
            'Modificare inregistrare
            Button2.Text = "&Modifică"
            Text = "Modifică contact"
            If sTipUtilizator = "Utilizator normal" Then
                Button2.Enabled = GetUserRightValue("DrepturiNomenclator", nUserID, "Contacte", "Modifica")
            End If
        End If
    End Sub

    Public Sub LoadData()
        ' In add mode there is no row to load.
        If FormType = 1 Then
            ContacteTableAdapter.FillByContactID(DsContacte.Contacte, DataID)
            ' Under Mono the picture box bound to a missing or empty photo (imported contacts) hangs
            ' the form, so such a photo becomes the placeholder image, as for a new contact.
            For Each r As dsContacte.ContacteRow In DsContacte.Contacte
                ' Replacing a null or empty photo marks the row as modified, so a later Update
                ' also stores the placeholder bitmap.
                If r.IsPozaNull OrElse r.Poza.Length = 0 Then r.Poza = ImagineBMP(PictureBox1.InitialImage)
            Next
        End If
        ' In add mode no row is bound, so the picture box is set directly; the insert later reads
        ' PictureBox1.Image from here.
        If FormType = 0 Then PictureBox1.Image = PictureBox1.InitialImage
    End Sub
    'Imaginea in formatul BMP in care fereastra salveaza pozele
    Private Function ImagineBMP(ByVal img As Image) As Byte()
        Dim ms As New IO.MemoryStream
        img.Save(ms, System.Drawing.Imaging.ImageFormat.Bmp)
        Return ms.ToArray()
    End Function

#End Region

#Region "Manipulare controale"
    Private Sub frmContacteAdd_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' The instance is disposed on close, so a caller needs a new form for each use.
        MyBase.Dispose()
    End Sub

    Private Sub frmContacteAdd_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.VisibleChanged
        'ShowDialog (sub Mono) dezactiveaza si fereastra deja deschisa prin Show(id); cand apare, ramane activa
        If Me.Visible Then Me.Enabled = True
    End Sub

    Private Sub frmContacteAdd_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        InitializareForma()
        LoadData()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Commits pending edits only to the in-memory row; nothing reaches the database from this
        ' button.
        Me.Validate()
        ContacteBindingSource.EndEdit()
        Me.Close()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        ' Only an empty name is rejected; a name of just spaces passes.
        If TextBox1.Text = "" Then
            MsgBox("Introduceţi numele și prenumele contactului!", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "pelvoDor PRO")
            TextBox1.Focus()
            FlashTextBox(TextBox1)
        Else
            ' The time is written in a fixed invariant format because the insert parses this label
            ' back with the same pattern; changing one format breaks the other.
            Label55.Text = Now.ToString("dd.MM.yyyy HH:mm:ss", Globalization.CultureInfo.InvariantCulture)
            Label51.Text = sUtilizatorCurent
            Me.Validate()
            'ModificatDe si DataOraModificare sunt legate doar de etichete, pe care Mono nu le trece in rand la EndEdit (.NET da)
            Label55.DataBindings("Text").WriteValue() : Label51.DataBindings("Text").WriteValue()
            ' EndEdit must come after the label values are written, or the row is committed
            ' without the user and time stamps.
            ContacteBindingSource.EndEdit()
            If FormType = 0 Then
                Dim myStream As New IO.MemoryStream
                ' The insert takes its values from the controls rather than the binding source,
                ' and the image is converted to BMP bytes first.
                PictureBox1.Image.Save(myStream, System.Drawing.Imaging.ImageFormat.Bmp)
                Dim buffer() As Byte = myStream.ToArray
                ContacteTableAdapter.Insert(TextBox1.Text, TextBox2.Text, TextBox3.Text, TextBox10.Text, TextBox4.Text, TextBox5.Text, _
                                            TextBox6.Text, TextBox8.Text, TextBox11.Text, buffer, TextBox7.Text, Label51.Text, DateTime.ParseExact(Label55.Text, "dd.MM.yyyy HH:mm:ss", Globalization.CultureInfo.InvariantCulture))
                myStream.Close()
            ElseIf FormType = 1 Then
                ' Update writes only the rows of the loaded table whose state has changed.
                ContacteTableAdapter.Update(DsContacte.Contacte)
            End If
            ' For a modal caller, setting OK closes the form and reports success.
            Me.DialogResult = Windows.Forms.DialogResult.OK
        End If
    End Sub

    Private Sub Button15_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button15.Click
        OpenFileDialog1.FileName = ""
        OpenFileDialog1.Title = "Alege poză angajat"
        OpenFileDialog1.InitialDirectory = System.Windows.Forms.Application.StartupPath
        OpenFileDialog1.Filter = "Fișiere imagini (*.bmp;*.jpg;*.jpeg;*.gif;*.png;*.tif;*.emf;*.wmf)|*.bmp;*.jpg;*.jpeg;*.gif;*.png;*.tif;*.emf;*.wmf"
        OpenFileDialog1.FilterIndex = 1
        OpenFileDialog1.RestoreDirectory = True

        If OpenFileDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
            Try
                ' If loading fails, a message box shows the error and the form stays open.
                AutosizeImage(OpenFileDialog1.FileName, PictureBox1, System.Windows.Forms.PictureBoxSizeMode.CenterImage)
            Catch ex As Exception
                MessageBox.Show("A apărut o eroare la deschiderea fişierului!" & vbCrLf & ex.Message, "Eroare la deschidere", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
            End Try
        End If
    End Sub

    Private Sub Button16_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button16.Click
        PictureBox1.Image = PictureBox1.InitialImage
    End Sub

    Private Sub Button9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button9.Click
        ' Compile a regular expression with the email regular expression.
        Dim regex As Regex = New Regex("^[a-zA-Z][\w\.-]*[a-zA-Z0-9]@[a-zA-Z0-9][\w\.-]*[a-zA-Z0-9]\.[a-zA-Z][a-zA-Z\.]*[a-zA-Z]$")
        ' Both the local part and the name before the final dot need at least two characters, and
        ' the last label needs at least two letters, so a one-letter part fails; the result is
        ' only shown and never blocks saving.
        If regex.IsMatch(TextBox8.Text) Then
            MsgBox("Adresa de e-mail este validă!", MsgBoxStyle.Information, "pelvoDor PRO")
        Else
            MsgBox("Adresa de e-mail este invalidă!" & vbCrLf & "Nu este permisă folosirea caracterelor: '!#$%^&*()=+{}[]|\;:'/?>,<'!", MsgBoxStyle.Exclamation, "pelvoDor PRO")
        End If
    End Sub

#End Region
End Class
