Public Class frmDelegatiAdd
    Inherits System.Windows.Forms.Form

    'Type of form. If add = 0, edit = 1
    Public FormType As Integer
    'Form properties
    Private _IDValue As Integer

    'Form Show method
    Public Overloads Sub Show(ByVal idValue As String)
        ' CInt throws if idValue is not numeric.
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
            Me.Text = "Adaugă delegat"
            Label51.Text = sUtilizatorCurent
            Label55.Visible = False
            Label51.Visible = False
            Label43.Visible = False
            'Edit
        ElseIf FormType = 1 Then
            Button2.Text = "&Modifică"
            Me.Text = "Modifică delegat"
            'pentru fiecare utilizator in parte se verifica din tabela utilizatori coloanele corespunzatoare pt tabele
            If sTipUtilizator = "Utilizator normal" Then
                ' Only normal users are checked; other user types keep the button enabled.
                Button2.Enabled = GetUserRightValue("DrepturiNomenclator", nUserID, "Delegati", "Modifica")
            End If
        End If

    End Sub

    'Form LoadData method
    Public Sub LoadData()

        ' In add mode there is no row to load.
        If FormType = 1 Then
            'Selects data from database and fills dataset table "Delegati"
            DelegatiTableAdapter.FillByDelegatID(DsDelegati.Delegati, Me.DataID)
        End If
    End Sub

    'Form control events
    Private Sub frmDelegatiAdd_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        Me.Dispose()
    End Sub

    Private Sub frmDelegatiAdd_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.VisibleChanged
        'ShowDialog (sub Mono) dezactiveaza si fereastra deja deschisa prin Show(id); cand apare, ramane activa
        If Me.Visible Then Me.Enabled = True
    End Sub

    Private Sub frmDelegatiAdd_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        'load form settings
        InitializareForma()
        ' Show(id) has already loaded once before Load fires. ClearBeforeFill stops the second
        ' fill from duplicating rows.
        LoadData()
    End Sub

    Private Sub Button1_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button1.Click
        Me.Validate()
        ' The row is never saved here, so edits are discarded.
        Me.DelegatiBindingSource.EndEdit()
        Me.Close()   'close form
    End Sub

    Private Sub Button2_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button2.Click
        If TextBox1.Text = "" Then
            MsgBox("Introduceţi numele delegatului!", MsgBoxStyle.Exclamation, "pelvoDor PRO")
            TextBox1.Focus()
            FlashTextBox(TextBox1)
            Exit Sub
        End If

        ' The Insert call parses this label back with the same exact format, so the format must stay parseable.
        Label55.Text = Now.ToString("dd.MM.yyyy HH:mm:ss", Globalization.CultureInfo.InvariantCulture)
        Label51.Text = sUtilizatorCurent

        'se executa insert sau update in baza de date ptr a reflecta modificarile facute in formular
        Me.Validate()
        'ModificatDe si DataOraModificare sunt legate doar de etichete, pe care Mono nu le trece in rand la EndEdit (.NET da)
        Label55.DataBindings("Text").WriteValue() : Label51.DataBindings("Text").WriteValue()
        ' Pushes the bound text into the row before Update runs.
        Me.DelegatiBindingSource.EndEdit()
        If FormType = 0 Then
            Me.DelegatiTableAdapter.Insert(TextBox1.Text, TextBox2.Text, TextBox3.Text, TextBox4.Text, TextBox5.Text, TextBox6.Text, Label51.Text, DateTime.ParseExact(Label55.Text, "dd.MM.yyyy HH:mm:ss", Globalization.CultureInfo.InvariantCulture))
        ElseIf FormType = 1 Then
            Me.DelegatiTableAdapter.Update(Me.DsDelegati.Delegati)
        End If
        Me.DialogResult = Windows.Forms.DialogResult.OK
    End Sub

    Private Sub TextBox3_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles TextBox3.KeyPress
        e.Handled = DoarCifre(e.KeyChar)
    End Sub

End Class
