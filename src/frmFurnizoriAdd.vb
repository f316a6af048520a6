Public Class frmFurnizoriAdd
    Inherits System.Windows.Forms.Form

    'Type of form. If add = 0, edit = 1
    Public FormType As Integer
    'Form properties
    Private _IDValue As Integer

    'Form Show method
    Public Overloads Sub Show(ByVal idValue As String)
        Me.DataID = CInt(idValue)
        Me.LoadData()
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

    'Form custom initialization method
    Private Sub InitializareForma()
        'Add
        If FormType = 0 Then
            Button2.Text = "&Adaugă"
            Me.Text = "Adaugă furnizor"
            Label51.Text = sUtilizatorCurent
            Label55.Visible = False
            Label51.Visible = False
            Label43.Visible = False
            'Edit
        ElseIf FormType = 1 Then
            Button2.Text = "&Modifică"
            Me.Text = "Modifică furnizor"
            If sTipUtilizator = "Utilizator normal" Then
                Button2.Enabled = GetUserRightValue("DrepturiNomenclator", nUserID, "Furnizori", "Modifica")
            End If
        End If

    End Sub

    'Form LoadData method
    Public Sub LoadData()
        ' In add mode there is no row to load.
        If FormType = 1 Then
            FurnizoriTableAdapter.FillByFurnizorID(DsFurnizori.Furnizori, Me.DataID)
        End If
    End Sub

    'Form control events
    Private Sub frmFurnizoriAdd_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        Me.Dispose()
    End Sub

    Private Sub frmFurnizoriAdd_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.VisibleChanged
        'ShowDialog (sub Mono) dezactiveaza si fereastra deja deschisa prin Show(id); cand apare, ramane activa
        If Me.Visible Then Me.Enabled = True
    End Sub

    Private Sub frmFurnizoriAdd_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        InitializareForma()
        LoadData()
    End Sub

    Private Sub Button1_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button1.Click
        Me.Validate()
        Me.FurnizoriBindingSource.EndEdit()
        Me.Close()
    End Sub

    Private Sub Button2_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button2.Click
        If TextBox1.Text = "" Then
            MsgBox("Introduceţi denumirea furnizorului!", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "pelvoDor PRO")
            TextBox1.Focus()
            FlashTextBox(TextBox1)
            Exit Sub
        End If

        Label55.Text = Now.ToString("dd.MM.yyyy HH:mm:ss", Globalization.CultureInfo.InvariantCulture)
        Label51.Text = sUtilizatorCurent

        'se executa insert sau update in baza de date ptr a reflecta modificarile facute in formular
        Me.Validate()
        'ModificatDe si DataOraModificare sunt legate doar de etichete, pe care Mono nu le trece in rand la EndEdit (.NET da)
        Label55.DataBindings("Text").WriteValue() : Label51.DataBindings("Text").WriteValue()
        Me.FurnizoriBindingSource.EndEdit()
        If FormType = 0 Then
            Me.FurnizoriTableAdapter.Insert(TextBox1.Text, TextBox2.Text, TextBox3.Text, TextBox4.Text, TextBox9.Text, TextBox6.Text, TextBox7.Text, _
                                            TextBox8.Text, TextBox5.Text, TextBox10.Text, TextBox11.Text, Label51.Text, DateTime.ParseExact(Label55.Text, "dd.MM.yyyy HH:mm:ss", Globalization.CultureInfo.InvariantCulture))
        ElseIf FormType = 1 Then
            Me.FurnizoriTableAdapter.Update(Me.DsFurnizori.Furnizori)
        End If
        'dialogul se inchide cu OK doar dupa salvare; o verificare care nu trece il lasa deschis
        Me.DialogResult = Windows.Forms.DialogResult.OK
    End Sub

End Class
