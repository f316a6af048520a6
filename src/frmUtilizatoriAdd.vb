Imports System.Data.SqlClient

''' <summary>
''' Adds or edits one user of the Utilizatori table together with that user's rights grids, and
''' FormType picks the mode (0 add, 1 edit). On load, LoadData fills the employee combo and, in edit
''' mode, the dataset row for the user selected in frmUtilizatori's grid; InitializareForma then
''' sets captions and decrypts the password. The Shown handler fills the three rights grids once per
''' instance, either with fixed menu names or from the Drepturi, DrepturiNomenclator and
''' AlteDrepturi tables. Button2 checks the fields in a fixed order and writes the user through the
''' table adapter with the password RC4-encrypted. In edit mode it also writes every right checkbox
''' back, one UPDATE at a time, and reads the user ID from the first selected cell of
''' frmUtilizatori.DataGridView1 throughout, so that selection must not change while the form is
''' open.
''' </summary>
Public Class frmUtilizatoriAdd

    ''' <summary>
    ''' Password as it stood after decryption when the edit form opened; it stays "" in add mode.
    ''' Button2 compares the typed password with it to decide the password-change flag.
    ''' </summary>
    Dim sParolaInitiala As String = ""
    ''' <summary>
    ''' 0 selects add mode and 1 edit mode; callers must set it before the form loads, since Load,
    ''' Shown and Button2 branch on it, and any other value leaves captions, data and grids
    ''' untouched.
    ''' </summary>
    Public FormType As Integer

    ''' <summary>
    ''' Overload taking the ID as a string: assigning it to the Integer DataID converts it
    ''' implicitly, so a non-numeric string throws before the form appears. LoadData runs here and
    ''' again in the Load handler that MyBase.Show raises on first display.
    ''' </summary>
    Public Sub Show(ByVal strDataId As String)
        DataID = strDataId
        LoadData()
        MyBase.Show()
        Me.BringToFront()
    End Sub

    Private _IDValue As Integer
    Public Property DataID() As Integer
        Get
            Return _IDValue
        End Get
        Set(ByVal Value As Integer)
            _IDValue = Value
        End Set
    End Property

    ''' <summary>
    ''' Must run after LoadData, so that in edit mode TextBox2 already holds the stored, encrypted
    ''' password when it is decrypted.
    ''' </summary>
    Private Sub InitializareForma()
        If FormType = 0 Then 'add form
            Button2.Text = "&Adaugă"
            Me.Text = "Adaugă utilizator"
            ' In add mode the last-change labels are hidden; Label51 still gets the current user,
            ' and Button2 sets it again right before saving.
            Label51.Text = sUtilizatorCurent
            Label55.Visible = False
            Label51.Visible = False
            Label43.Visible = False
        ElseIf FormType = 1 Then 'edit form
            Button2.Text = "&Modifică"
            Me.Text = "Modifică utilizator"
            ' Decrypt must use the same key as the Encrypt calls in Button2, or the text shown
            ' here will not be the stored password. Copying the result into TextBox3 lets an
            ' unchanged password pass the confirmation check.
            TextBox2.Text = RC4.Decrypt(TextBox2.Text, "RC4_KEY_PLACEHOLDER")
            TextBox3.Text = TextBox2.Text
            ' Kept so Button2 can tell whether the user typed a new password.
            sParolaInitiala = TextBox2.Text
        End If
    End Sub


    ''' <summary>
    ''' ComboBox3 is filled with employees in both modes; in edit mode the adapter loads only the
    ''' user whose ID is the first selected cell in frmUtilizatori's grid.
    ''' </summary>
    Public Sub LoadData()
        PopuleazaComboBoxCuAngajati(ComboBox3)
        If FormType = 1 Then 'edit form
            Me.UtilizatoriTableAdapter.FillByUtilizatorID(Me.DsUtilizatori.Utilizatori, frmUtilizatori.DataGridView1.SelectedCells(0).Value)
        End If
    End Sub


    Private Sub frmUtilizatoriAdd_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing


        ' Disposing on close means this instance cannot be shown again, so a new instance is
        ' needed for the next add or edit.
        Me.Dispose()


    End Sub


    Private Sub frmUtilizatoriAdd_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Order matters: InitializareForma decrypts the value that LoadData brought into TextBox2.
        LoadData()
        InitializareForma()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Pushes pending control edits into the bound dataset and closes; no table adapter call is
        ' made here, so nothing is written to the database by this button.
        Me.Validate()
        Me.UtilizatoriBindingSource.EndEdit()
        Me.Close()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click

        ' Checks run in this order: user name, name uniqueness, password, confirmation, match,
        ' user type, employee name, employee number. The first failure switches to the first tab,
        ' shows a message, focuses and flashes the field, and stops the save.
        If TextBox1.Text = "" Then
            TabControl1.SelectTab(0)
            MsgBox("Introduceţi utilizatorul!", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "pelvoDor PRO")
            TextBox1.Focus()
            FlashTextBox(TextBox1)
            Exit Sub
        Else
            If FormType = 0 Then 'add form
                ' In add mode, any existing user with this name blocks the save.
                If SQL.ExistaUtilizator(TextBox1.Text) = True Then
                    TabControl1.SelectTab(0)
                    MsgBox("Utilizatorul '" & TextBox1.Text & "' există deja!", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "pelvoDor PRO")
                    TextBox1.Focus()
                    FlashTextBox(TextBox1)
                    Exit Sub
                End If
            ElseIf FormType = 1 Then 'edit form
                ' In edit mode the current user's own row is excluded, so keeping the same name
                ' passes.
                If ExistaUtilizatorExceptID(TextBox1.Text, frmUtilizatori.DataGridView1.SelectedCells(0).Value) = True Then
                    TabControl1.SelectTab(0)
                    MsgBox("Utilizatorul '" & TextBox1.Text & "' există deja!", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "pelvoDor PRO")
                    TextBox1.Focus()
                    FlashTextBox(TextBox1)
                    Exit Sub
                End If
            End If

            If TextBox2.Text = "" Then
                TabControl1.SelectTab(0)
                MsgBox("Introduceţi parola!", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "pelvoDor PRO")
                TextBox2.Focus()
                FlashTextBox(TextBox2)
                Exit Sub
            Else
                If TextBox3.Text = "" Then
                    TabControl1.SelectTab(0)
                    MsgBox("Confirmaţi parola!", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "pelvoDor PRO")
                    TextBox3.Focus()
                    FlashTextBox(TextBox3)
                    Exit Sub
                ElseIf TextBox2.Text <> TextBox3.Text Then
                    TabControl1.SelectTab(0)
                    MsgBox("Parola introdusă pentru confirmare nu corespunde cu cea introdusă!", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "pelvoDor PRO")
                    TextBox3.Focus()
                    FlashTextBox(TextBox3)
                    Exit Sub
                Else
                    If ComboBox1.Text = "" Then
                        TabControl1.SelectTab(0)
                        MsgBox("Selectaţi tipul utilizatorului!", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "pelvoDor PRO")
                        ComboBox1.Focus()
                        FlashComboBox(ComboBox1)
                        Exit Sub
                    Else
                        If ComboBox3.Text = "" Then
                            TabControl1.SelectTab(0)
                            MsgBox("Introduceţi numele şi prenumele utilizatorului!", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "pelvoDor PRO")
                            ComboBox3.Focus()
                            FlashComboBox(ComboBox3)
                            Exit Sub
                        Else
                            If TextBox4.Text = "" Then
                                TabControl1.SelectTab(0)
                                MsgBox("Introduceţi nr. de marcă al utilizatorului!", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "pelvoDor PRO")
                                TextBox4.Focus()
                                FlashTextBox(TextBox4)
                                Exit Sub
                            Else
                                ' The timestamp text is parsed back with CDate when saving, so
                                ' this format must be one that CDate can read under the current
                                ' culture.
                                Label55.Text = Now.ToString("dd.MM.yyyy HH:mm:ss")
                                Label51.Text = sUtilizatorCurent
                                Dim stare As Boolean = False

                                ' stare is the password-change flag stored with the user. In add
                                ' mode sParolaInitiala is "" and the password was already checked
                                ' to be non-empty, so stare is always True. In edit mode a changed
                                ' password sets it True, while an unchanged one keeps the flag
                                ' already stored for that user.
                                If sParolaInitiala <> TextBox2.Text Then
                                    stare = True
                                Else
                                    If FormType = 1 Then stare = GetStatusSchimbaParola(frmUtilizatori.DataGridView1.SelectedCells(0).Value)
                                End If

                                Me.Validate()
                                Me.UtilizatoriBindingSource.EndEdit()
                                If FormType = 0 Then 'add form
                                    ' Creates the new row with the password encrypted; the audit
                                    ' fields come from Label51 and Label55, set just above.
                                    Me.UtilizatoriTableAdapter.Insert(TextBox1.Text, RC4.Encrypt(TextBox2.Text, "RC4_KEY_PLACEHOLDER"), ComboBox1.Text, ComboBox3.Text, TextBox6.Text, TextBox4.Text, TextBox8.Text, TextBox7.Text, stare, Label51.Text, CDate(Label55.Text))
                                    Dim i As Integer
                                    ' The shared lists are cleared and refilled flat. Each
                                    ' DataGridView1 row (into arr) and each DataGridView3 row
                                    ' (into arr2) adds its menu name plus seven checkbox values;
                                    ' each DataGridView2 row (into arr1) adds its name plus one.
                                    ' With the fixed rows from the Shown handler that gives 12×8 =
                                    ' 96 entries in arr, 7×8 = 56 in arr2 and 12×2 = 24 in arr1.
                                    arr.Clear()
                                    arr1.Clear()
                                    arr2.Clear()

                                    'drepturi utilizatori
                                    For i = 0 To DataGridView1.Rows.Count - 1
                                        arr.Add(DataGridView1.Rows(i).Cells(0).Value.ToString)
                                        arr.Add(DataGridView1.Rows(i).Cells(1).FormattedValue.ToString) 'ADD
                                        arr.Add(DataGridView1.Rows(i).Cells(2).FormattedValue.ToString) 'MODIFY
                                        arr.Add(DataGridView1.Rows(i).Cells(3).FormattedValue.ToString) 'DELETE
                                        arr.Add(DataGridView1.Rows(i).Cells(4).FormattedValue.ToString) 'CANCEL
                                        arr.Add(DataGridView1.Rows(i).Cells(5).FormattedValue.ToString) 'PRINT
                                        arr.Add(DataGridView1.Rows(i).Cells(6).FormattedValue.ToString) 'EXPORT
                                        arr.Add(DataGridView1.Rows(i).Cells(7).FormattedValue.ToString) 'EMAIL
                                    Next

                                    'drepturi nomenclatoare
                                    For i = 0 To DataGridView3.Rows.Count - 1
                                        arr2.Add(DataGridView3.Rows(i).Cells(0).Value.ToString)
                                        arr2.Add(DataGridView3.Rows(i).Cells(1).FormattedValue.ToString) 'IMPORT
                                        arr2.Add(DataGridView3.Rows(i).Cells(2).FormattedValue.ToString) 'EXPORT
                                        arr2.Add(DataGridView3.Rows(i).Cells(3).FormattedValue.ToString) 'ADD
                                        arr2.Add(DataGridView3.Rows(i).Cells(4).FormattedValue.ToString) 'MODIFY
                                        arr2.Add(DataGridView3.Rows(i).Cells(5).FormattedValue.ToString) 'DELETE
                                        arr2.Add(DataGridView3.Rows(i).Cells(6).FormattedValue.ToString) 'EMAIL
                                        arr2.Add(DataGridView3.Rows(i).Cells(7).FormattedValue.ToString) 'PRINT
                                    Next

                                    'alte drepturi
                                    For i = 0 To DataGridView2.Rows.Count - 1
                                        arr1.Add(DataGridView2.Rows(i).Cells(0).Value.ToString)
                                        arr1.Add(DataGridView2.Rows(i).Cells(1).FormattedValue.ToString) 'drept
                                    Next

                                ElseIf FormType = 1 Then 'edit form
                                    ' Same field order as the insert, with the selected user ID as
                                    ' the last argument to pick the row to change.
                                    Me.UtilizatoriTableAdapter.UpdateUtilizator(TextBox1.Text, RC4.Encrypt(TextBox2.Text, "RC4_KEY_PLACEHOLDER"), ComboBox1.Text, ComboBox3.Text, TextBox6.Text, TextBox4.Text, TextBox8.Text, TextBox7.Text, stare, Label51.Text, CDate(Label55.Text), frmUtilizatori.DataGridView1.SelectedCells(0).Value)

                                    ' Each checkbox becomes its own UpdateUserRights call with its
                                    ' own connection: seven per row in DataGridView1 and
                                    ' DataGridView3 and one per DataGridView2 row. With 12, 7 and
                                    ' 12 rows that is 84 + 49 + 12 = 145 UPDATEs.
                                    Dim nUtilizatorID As Integer = frmUtilizatori.DataGridView1.SelectedCells(0).Value
                                    Dim i As Integer

                                    'drepturi utilizatori
                                    For i = 0 To DataGridView1.Rows.Count - 1
                                        ' Rows are matched by the menu text in column 0, and each
                                        ' column name here must match the grid column it is paired
                                        ' with. An UPDATE only changes existing rows, so a menu
                                        ' with no stored row for this user gains none.
                                        UpdateUserRights("Drepturi", nUtilizatorID, DataGridView1.Rows(i).Cells(0).FormattedValue.ToString, "Adauga", DataGridView1.Rows(i).Cells(1).FormattedValue.ToString) 'ADD
                                        UpdateUserRights("Drepturi", nUtilizatorID, DataGridView1.Rows(i).Cells(0).FormattedValue.ToString, "Modifica", DataGridView1.Rows(i).Cells(2).FormattedValue.ToString) 'MODIFY
                                        UpdateUserRights("Drepturi", nUtilizatorID, DataGridView1.Rows(i).Cells(0).FormattedValue.ToString, "Sterge", DataGridView1.Rows(i).Cells(3).FormattedValue.ToString) 'DELETE
                                        UpdateUserRights("Drepturi", nUtilizatorID, DataGridView1.Rows(i).Cells(0).FormattedValue.ToString, "Anuleaza", DataGridView1.Rows(i).Cells(4).FormattedValue.ToString) 'CANCEL
                                        UpdateUserRights("Drepturi", nUtilizatorID, DataGridView1.Rows(i).Cells(0).FormattedValue.ToString, "Tipareste", DataGridView1.Rows(i).Cells(5).FormattedValue.ToString) 'PRINT
                                        UpdateUserRights("Drepturi", nUtilizatorID, DataGridView1.Rows(i).Cells(0).FormattedValue.ToString, "Exporta", DataGridView1.Rows(i).Cells(6).FormattedValue.ToString) 'EXPORT
                                        UpdateUserRights("Drepturi", nUtilizatorID, DataGridView1.Rows(i).Cells(0).FormattedValue.ToString, "Expediaza", DataGridView1.Rows(i).Cells(7).FormattedValue.ToString) 'EMAIL
                                    Next

                                    'drepturi nomenclatoare
                                    For i = 0 To DataGridView3.Rows.Count - 1
                                        ' The nomenclature grid uses its own column order (import,
                                        ' export, add, modify, delete, email, print), which
                                        ' differs from DataGridView1's, so these pairings are not
                                        ' interchangeable with those above.
                                        UpdateUserRights("DrepturiNomenclator", nUtilizatorID, DataGridView3.Rows(i).Cells(0).FormattedValue.ToString, "Importa", DataGridView3.Rows(i).Cells(1).FormattedValue.ToString) 'IMPORT
                                        UpdateUserRights("DrepturiNomenclator", nUtilizatorID, DataGridView3.Rows(i).Cells(0).FormattedValue.ToString, "Exporta", DataGridView3.Rows(i).Cells(2).FormattedValue.ToString) 'EXPORT
                                        UpdateUserRights("DrepturiNomenclator", nUtilizatorID, DataGridView3.Rows(i).Cells(0).FormattedValue.ToString, "Adauga", DataGridView3.Rows(i).Cells(3).FormattedValue.ToString) 'ADD
                                        UpdateUserRights("DrepturiNomenclator", nUtilizatorID, DataGridView3.Rows(i).Cells(0).FormattedValue.ToString, "Modifica", DataGridView3.Rows(i).Cells(4).FormattedValue.ToString) 'MODIFY
                                        UpdateUserRights("DrepturiNomenclator", nUtilizatorID, DataGridView3.Rows(i).Cells(0).FormattedValue.ToString, "Sterge", DataGridView3.Rows(i).Cells(5).FormattedValue.ToString) 'DELETE
                                        UpdateUserRights("DrepturiNomenclator", nUtilizatorID, DataGridView3.Rows(i).Cells(0).FormattedValue.ToString, "Expediaza", DataGridView3.Rows(i).Cells(6).FormattedValue.ToString) 'EMAIL
                                        UpdateUserRights("DrepturiNomenclator", nUtilizatorID, DataGridView3.Rows(i).Cells(0).FormattedValue.ToString, "Tipareste", DataGridView3.Rows(i).Cells(7).FormattedValue.ToString) 'PRINT
                                    Next

                                    'alte drepturi
                                    For i = 0 To DataGridView2.Rows.Count - 1
                                        ' Each other right is a single flag held in the Drept
                                        ' column.
                                        UpdateUserRights("AlteDrepturi", nUtilizatorID, DataGridView2.Rows(i).Cells(0).FormattedValue.ToString, "Drept", DataGridView2.Rows(i).Cells(1).FormattedValue.ToString) 'DREPT
                                    Next

                                End If
                                ' Reached only after every check passes; when the form was opened
                                ' with ShowDialog, setting DialogResult closes it and reports OK
                                ' to the caller.
                                Me.DialogResult = System.Windows.Forms.DialogResult.OK
                            End If
                        End If
                    End If

                End If
            End If
        End If

    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        ' bSelectButt is raised only while the employee picker is open. arr is cleared so that an
        ' empty list afterwards means no employee was chosen.
        bSelectButt = True
        arr.Clear()
        frmAngajati.ShowDialog()
        Dim values As String() = arr.ToArray(GetType(String))
        ' The picker's result is read by position from arr: 0 name, 4 function, 5 employee number,
        ' 6 email, so a non-empty result must hold at least seven entries.
        If values.Length <> 0 Then
            Me.ComboBox3.Text = values(0)
            TextBox6.Text = values(4) 'functia
            TextBox4.Text = values(5) 'marca
            Me.TextBox8.Text = values(6) 'email
        End If
        ' Lowered after the dialog returns, whether or not an employee was picked.
        bSelectButt = False
    End Sub

    Private Sub TextBox4_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox4.KeyPress
        ' NumbersOnly decides whether the key is swallowed; a True result stops it from reaching
        ' TextBox4.
        e.Handled = NumbersOnly(e.KeyChar, TextBox4)
    End Sub

    Private Sub ComboBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox1.SelectedIndexChanged
        ' Only the exact text "Utilizator normal" unlocks the rights grids and their all/none
        ' buttons. Any other type, including an empty selection, first ticks all seven rights in
        ' each DataGridView1 and DataGridView3 row and the one right in each DataGridView2 row,
        ' then locks them. Switching back to a normal user keeps those ticks and does not restore
        ' earlier ones.
        If ComboBox1.Text = "Utilizator normal" Then

            Me.DataGridView1.Enabled = True
            Me.Button7.Enabled = True
            Me.Button8.Enabled = True

            Me.DataGridView3.Enabled = True
            Me.Button5.Enabled = True
            Me.Button4.Enabled = True

            Me.DataGridView2.Enabled = True
            Me.Button9.Enabled = True
            Me.Button10.Enabled = True

        Else
            Dim i As Integer
            For i = 0 To DataGridView1.RowCount - 1 Step 1
                DataGridView1.Rows(i).Cells(1).Value = True
                DataGridView1.Rows(i).Cells(2).Value = True
                DataGridView1.Rows(i).Cells(3).Value = True
                DataGridView1.Rows(i).Cells(4).Value = True
                DataGridView1.Rows(i).Cells(5).Value = True
                DataGridView1.Rows(i).Cells(6).Value = True
                DataGridView1.Rows(i).Cells(7).Value = True
            Next
            Me.DataGridView1.Enabled = False
            Me.Button7.Enabled = False
            Me.Button8.Enabled = False

            For i = 0 To DataGridView3.RowCount - 1 Step 1
                DataGridView3.Rows(i).Cells(1).Value = True
                DataGridView3.Rows(i).Cells(2).Value = True
                DataGridView3.Rows(i).Cells(3).Value = True
                DataGridView3.Rows(i).Cells(4).Value = True
                DataGridView3.Rows(i).Cells(5).Value = True
                DataGridView3.Rows(i).Cells(6).Value = True
                DataGridView3.Rows(i).Cells(7).Value = True
            Next

            Me.DataGridView3.Enabled = False
            Me.Button5.Enabled = False
            Me.Button4.Enabled = False

            For i = 0 To DataGridView2.RowCount - 1 Step 1
                DataGridView2.Rows(i).Cells(1).Value = True
            Next

            Me.DataGridView2.Enabled = False
            Me.Button9.Enabled = False
            Me.Button10.Enabled = False

        End If
    End Sub

    ''' <summary>
    ''' Reads the stored SchimbaParola flag for one user; a NULL value gives False, and any
    ''' connection or query error shows a message and also gives False. The wait cursor is set on
    ''' frmMain, not on this form.
    ''' </summary>
    Private Function GetStatusSchimbaParola(ByVal nUtilizatorID As Integer) As Boolean
        Dim ConnString As String
        ConnString = My.Settings.pelvoDorConnectionString
        Dim myObjUsers As SqlConnection
        Dim myObjUsers1 As New SqlCommand
        Dim returnValue As Object

        frmMain.Cursor = Cursors.WaitCursor

        myObjUsers = New SqlConnection(ConnString)

        Try
            myObjUsers.Open()

            myObjUsers1 = myObjUsers.CreateCommand
            myObjUsers1.CommandText = "SELECT SchimbaParola FROM Utilizatori WHERE UtilizatorID=" & nUtilizatorID.ToString
            returnValue = myObjUsers1.ExecuteScalar

            If Not IsDBNull(returnValue) Then
                GetStatusSchimbaParola = myObjUsers1.ExecuteScalar
            Else
                GetStatusSchimbaParola = False
            End If
            myObjUsers.Close()

            frmMain.Cursor = Cursors.Arrow


        Catch exp As Exception
            frmMain.Cursor = Cursors.Arrow
            MsgBox("Eroare: " & vbCrLf & "Sursă: " & exp.Source & vbCrLf & "Mesaj: " & exp.Message, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "Eroare la conexiune!")
            GetStatusSchimbaParola = False
        End Try
    End Function

    Private Sub frmUtilizatoriAdd_Shown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Shown
        ' Each flag lets its branch fill the grids once per instance, so rows are never appended
        ' twice. Add mode seeds the three grids with fixed menu names and leaves the checkboxes at
        ' their defaults; edit mode loads the selected user's stored rows instead.
        If FormType = 0 And bLoadingMenu Then
            DataGridView1.Rows.Add("Comenzi client")
            DataGridView1.Rows.Add("Proforme")
            DataGridView1.Rows.Add("Facturi")
            DataGridView1.Rows.Add("Chitante")
            DataGridView1.Rows.Add("Avize")
            DataGridView1.Rows.Add("Invoices")
            DataGridView1.Rows.Add("Monetare")
            DataGridView1.Rows.Add("Registru de casa")
            DataGridView1.Rows.Add("Situatie facturi emise")
            DataGridView1.Rows.Add("Evidenta incasari")
            DataGridView1.Rows.Add("Situatie facturi furnizori")
            DataGridView1.Rows.Add("Evidenta plati")

            DataGridView3.Rows.Add("Angajati")
            DataGridView3.Rows.Add("Clienti")
            DataGridView3.Rows.Add("Furnizori")
            DataGridView3.Rows.Add("Produse/servicii")
            DataGridView3.Rows.Add("Delegati")
            DataGridView3.Rows.Add("Conturi")
            DataGridView3.Rows.Add("Contacte")

            DataGridView2.Rows.Add("Configurare")
            DataGridView2.Rows.Add("Creare copie de siguranta")
            DataGridView2.Rows.Add("Restaurare copie de siguranta")
            DataGridView2.Rows.Add("Administrate utilizatori")
            DataGridView2.Rows.Add("Facturare multipla")
            DataGridView2.Rows.Add("Jurnal activitate")
            DataGridView2.Rows.Add("Cautare avansata")
            DataGridView2.Rows.Add("Actualizare aplicatie")
            DataGridView2.Rows.Add("Dispozitie de incasare")
            DataGridView2.Rows.Add("Dispozitie de plata")
            DataGridView2.Rows.Add("Contracte")
            DataGridView2.Rows.Add("Rapoarte")

            bLoadingMenu = False
        ElseIf FormType = 1 And bLoadingRights Then
            GetUserRights(frmUtilizatori.DataGridView1.SelectedCells(0).Value)
            GetUserRightsNomenclator(frmUtilizatori.DataGridView1.SelectedCells(0).Value)
            GetOtherUserRights(frmUtilizatori.DataGridView1.SelectedCells(0).Value)
            bLoadingRights = False
        End If
    End Sub
    ''' <summary>
    ''' Both start True and are cleared by the Shown handler once the grids are filled.
    ''' </summary>
    Private bLoadingMenu As Boolean = True
    Private bLoadingRights As Boolean = True

    ''' <summary>
    ''' Fills function, employee number and email for the chosen name, using a parameterized lookup
    ''' on NumePrenume. If several employees share the name, the last row read wins; if none match,
    ''' the three boxes keep their previous text.
    ''' </summary>
    Private Sub ComboBox3_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox3.SelectedIndexChanged
        Dim ConnString As String
        ConnString = My.Settings.pelvoDorConnectionString
        Dim myObjAngajati As SqlConnection
        Dim myObjAngajati1 As New SqlCommand
        Dim Data As SqlDataReader

        Me.Cursor = Cursors.WaitCursor

        myObjAngajati = New SqlConnection(ConnString)

        Try
            myObjAngajati.Open()

            myObjAngajati1 = myObjAngajati.CreateCommand
            myObjAngajati1.CommandText = "SELECT Functia, NrMarca, Email FROM Angajati WHERE NumePrenume=@NumePrenume"
            myObjAngajati1.Parameters.AddWithValue("@NumePrenume", ComboBox3.Text)
            Data = myObjAngajati1.ExecuteReader()

            While Data.Read()

                ' Reader columns follow the SELECT list: Functia at 0 goes to TextBox6, NrMarca at
                ' 1 to TextBox4 and Email at 2 to TextBox8.
                TextBox4.Text = Data(1).ToString
                TextBox6.Text = Data(0).ToString
                TextBox8.Text = Data(2).ToString

            End While
            Data.Close()

            Me.Cursor = Cursors.Arrow

        Catch exp As Exception
            Me.Cursor = Cursors.Arrow
            MsgBox("Eroare (GetDetaliiAngajat): " & vbCrLf & "Sursă: " & exp.Source & vbCrLf & "Mesaj: " & exp.Message, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "pelvoDor PRO")
        Finally
            myObjAngajati.Close()
            myObjAngajati.Dispose()
            myObjAngajati1.Dispose()
        End Try
    End Sub

    Private Sub DataGridView1_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellContentClick
        On Error Resume Next
        ' Column 0 holds the menu name, so clicks there are ignored. For a checkbox column the
        ' value is flipped, and On Error Resume Next lets any error in the lookup or comparison
        ' pass silently.
        If e.ColumnIndex = 0 Then Exit Sub
        If DataGridView1.SelectedCells(e.ColumnIndex).Value = True Then
            DataGridView1.SelectedCells(e.ColumnIndex).Value = False
        Else
            DataGridView1.SelectedCells(e.ColumnIndex).Value = True
        End If
    End Sub

    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button7.Click
        Dim i As Integer

        ' Ticks all seven rights in every DataGridView1 row; Button8 below clears them.
        For i = 0 To DataGridView1.RowCount - 1 Step 1
            DataGridView1.Rows(i).Cells(1).Value = True
            DataGridView1.Rows(i).Cells(2).Value = True
            DataGridView1.Rows(i).Cells(3).Value = True
            DataGridView1.Rows(i).Cells(4).Value = True
            DataGridView1.Rows(i).Cells(5).Value = True
            DataGridView1.Rows(i).Cells(6).Value = True
            DataGridView1.Rows(i).Cells(7).Value = True
        Next
    End Sub

    Private Sub Button8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button8.Click
        Dim i As Integer
        For i = 0 To DataGridView1.RowCount - 1 Step 1
            DataGridView1.Rows(i).Cells(1).Value = False
            DataGridView1.Rows(i).Cells(2).Value = False
            DataGridView1.Rows(i).Cells(3).Value = False
            DataGridView1.Rows(i).Cells(4).Value = False
            DataGridView1.Rows(i).Cells(5).Value = False
            DataGridView1.Rows(i).Cells(6).Value = False
            DataGridView1.Rows(i).Cells(7).Value = False
        Next
    End Sub

    ''' <summary>
    ''' Appends one DataGridView1 row per Drepturi record of the user, reading columns by position:
    ''' column 2 is the menu name and columns 3 to 9 are the seven flags. The grid's checkbox
    ''' columns therefore follow the table's column order from position 3. Rows are appended without
    ''' clearing, which is why the Shown handler calls this only once.
    ''' </summary>
    Private Sub GetUserRights(ByVal nUtilizatorID As Integer)
        Dim connString As String
        Dim myObjUsers As SqlConnection
        Dim myObjUsers1 As New SqlCommand
        Dim dataReader As SqlDataReader

        connString = My.Settings.pelvoDorConnectionString
        Me.Cursor = Cursors.WaitCursor

        myObjUsers = New SqlConnection(connString)

        Try

            myObjUsers.Open()

            myObjUsers1 = myObjUsers.CreateCommand
            ' The ID is an Integer, so only digits enter the concatenated SQL text.
            myObjUsers1.CommandText = "SELECT * FROM Drepturi WHERE UtilizatorID=" & nUtilizatorID.ToString
            dataReader = myObjUsers1.ExecuteReader

            While dataReader.Read

                DataGridView1.Rows.Add(dataReader(2).ToString, dataReader(3), dataReader(4), dataReader(5), dataReader(6), dataReader(7), dataReader(8), dataReader(9))

            End While

            dataReader.Close()
            Me.Cursor = Cursors.Arrow

        Catch exp As Exception
            Me.Cursor = Cursors.Arrow
            MsgBox("Eroare (GetUserRights): " & vbCrLf & "Sursă: " & exp.Source & vbCrLf & "Mesaj: " & exp.Message, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "pelvoDor PRO")
        Finally
            myObjUsers.Close()
            myObjUsers.Dispose()
            myObjUsers1.Dispose()
        End Try

    End Sub

    ''' <summary>
    ''' Same pattern as GetUserRights, filling DataGridView3 from DrepturiNomenclator with the name
    ''' at column 2 and seven flags at columns 3 to 9.
    ''' </summary>
    Private Sub GetUserRightsNomenclator(ByVal nUtilizatorID As Integer)
        Dim connString As String
        Dim myObjUsers As SqlConnection
        Dim myObjUsers1 As New SqlCommand
        Dim dataReader As SqlDataReader

        connString = My.Settings.pelvoDorConnectionString
        Me.Cursor = Cursors.WaitCursor

        myObjUsers = New SqlConnection(connString)

        Try

            myObjUsers.Open()

            myObjUsers1 = myObjUsers.CreateCommand
            myObjUsers1.CommandText = "SELECT * FROM DrepturiNomenclator WHERE UtilizatorID=" & nUtilizatorID.ToString
            dataReader = myObjUsers1.ExecuteReader

            While dataReader.Read

                DataGridView3.Rows.Add(dataReader(2).ToString, dataReader(3), dataReader(4), dataReader(5), dataReader(6), dataReader(7), dataReader(8), dataReader(9))

            End While

            dataReader.Close()
            Me.Cursor = Cursors.Arrow

        Catch exp As Exception
            Me.Cursor = Cursors.Arrow
            MsgBox("Eroare (GetUserRightsNomenclator): " & vbCrLf & "Sursă: " & exp.Source & vbCrLf & "Mesaj: " & exp.Message, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "pelvoDor PRO")
        Finally
            myObjUsers.Close()
            myObjUsers.Dispose()
            myObjUsers1.Dispose()
        End Try

    End Sub


    ''' <summary>
    ''' Fills DataGridView2 from AlteDrepturi with the name at column 2 and a single flag at column
    ''' 3.
    ''' </summary>
    Private Sub GetOtherUserRights(ByVal nUtilizatorID As Integer)
        Dim connString As String
        Dim myObjUsers As SqlConnection
        Dim myObjUsers1 As New SqlCommand
        Dim dataReader As SqlDataReader

        connString = My.Settings.pelvoDorConnectionString
        Me.Cursor = Cursors.WaitCursor

        myObjUsers = New SqlConnection(connString)

        Try

            myObjUsers.Open()

            myObjUsers1 = myObjUsers.CreateCommand
            myObjUsers1.CommandText = "SELECT * FROM AlteDrepturi WHERE UtilizatorID=" & nUtilizatorID.ToString
            dataReader = myObjUsers1.ExecuteReader

            While dataReader.Read

                DataGridView2.Rows.Add(dataReader(2).ToString, dataReader(3))

            End While

            dataReader.Close()
            Me.Cursor = Cursors.Arrow

        Catch exp As Exception
            Me.Cursor = Cursors.Arrow
            MsgBox("Eroare (GetOtherUserRights): " & vbCrLf & "Sursă: " & exp.Source & vbCrLf & "Mesaj: " & exp.Message, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "pelvoDor PRO")
        Finally
            myObjUsers.Close()
            myObjUsers.Dispose()
            myObjUsers1.Dispose()
        End Try

    End Sub

    ''' <summary>
    ''' Writes one right for one menu row of one user. Table and column names cannot be SQL
    ''' parameters, so sTabel and sCamp are spliced into the text, while the value and the menu name
    ''' go in as parameters. Every caller in this form passes fixed literals for both names.
    ''' sValoare is the checkbox's formatted text, for example "True".
    ''' </summary>
    Private Sub UpdateUserRights(ByVal sTabel As String, ByVal nUtilizatorID As Integer, ByVal sMeniu As String, ByVal sCamp As String, ByVal sValoare As String)
        Dim connString As String
        Dim myObjUsers As SqlConnection
        Dim myObjUsers1 As New SqlCommand

        connString = My.Settings.pelvoDorConnectionString
        Me.Cursor = Cursors.WaitCursor

        myObjUsers = New SqlConnection(connString)

        Try

            myObjUsers.Open()

            myObjUsers1 = myObjUsers.CreateCommand
            myObjUsers1.CommandText = "UPDATE " & sTabel & " SET " & sCamp & "=@Valoare WHERE Meniu=@Meniu AND UtilizatorID=" & nUtilizatorID.ToString
            myObjUsers1.Parameters.AddWithValue("@Valoare", sValoare)
            myObjUsers1.Parameters.AddWithValue("@Meniu", sMeniu)
            myObjUsers1.ExecuteNonQuery()
            Me.Cursor = Cursors.Arrow

        Catch exp As Exception
            Me.Cursor = Cursors.Arrow
            MsgBox("Eroare (UpdateUserRights): " & vbCrLf & "Sursă: " & exp.Source & vbCrLf & "Mesaj: " & exp.Message, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "pelvoDor PRO")
        Finally
            myObjUsers.Close()
            myObjUsers.Dispose()
            myObjUsers1.Dispose()
        End Try

    End Sub

    ''' <summary>
    ''' Button10 ticks and Button9 clears the single right column of DataGridView2.
    ''' </summary>
    Private Sub Button10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button10.Click
        Dim i As Integer

        For i = 0 To DataGridView2.RowCount - 1 Step 1
            DataGridView2.Rows(i).Cells(1).Value = True
        Next
    End Sub

    Private Sub Button9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button9.Click
        Dim i As Integer
        For i = 0 To DataGridView2.RowCount - 1 Step 1
            DataGridView2.Rows(i).Cells(1).Value = False
        Next
    End Sub

    Private Sub DataGridView2_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView2.CellContentClick
        On Error Resume Next
        If e.ColumnIndex = 0 Then Exit Sub
        ' Same toggle as DataGridView1's handler, with column 0 again holding the name.
        If DataGridView2.SelectedCells(e.ColumnIndex).Value = True Then
            DataGridView2.SelectedCells(e.ColumnIndex).Value = False
        Else
            DataGridView2.SelectedCells(e.ColumnIndex).Value = True
        End If

    End Sub

    ''' <summary>
    ''' Counts users with this name other than nUtilizatorID. Editing user 5 while keeping its own
    ''' name counts 0 and returns False, while a name held by any other user counts 1 or more and
    ''' returns True. On an error the message is shown and the function returns its default, False,
    ''' so the duplicate check does not stop the save.
    ''' </summary>
    Private Function ExistaUtilizatorExceptID(ByVal sNumeUtilizator As String, ByVal nUtilizatorID As Integer) As Boolean
        Dim connString As String
        Dim myObjUsers As SqlConnection
        Dim myObjUsers1 As New SqlCommand
        Dim nCount As Integer

        connString = My.Settings.pelvoDorConnectionString
        Me.Cursor = Cursors.WaitCursor

        myObjUsers = New SqlConnection(connString)

        Try

            myObjUsers.Open()

            myObjUsers1 = myObjUsers.CreateCommand
            myObjUsers1.CommandText = "SELECT COUNT(*) FROM Utilizatori WHERE Utilizator=@Utilizator AND UtilizatorID<>" & CStr(nUtilizatorID)
            myObjUsers1.Parameters.AddWithValue("@Utilizator", sNumeUtilizator)
            nCount = myObjUsers1.ExecuteScalar
            If nCount <> 0 Then
                ExistaUtilizatorExceptID = True
            Else
                ExistaUtilizatorExceptID = False
            End If
            Me.Cursor = Cursors.Arrow

        Catch exp As Exception
            Me.Cursor = Cursors.Arrow
            MsgBox("Eroare (ExistaUtilizatorExceptID): " & vbCrLf & "Sursă: " & exp.Source & vbCrLf & "Mesaj: " & exp.Message, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "pelvoDor PRO")
        Finally
            myObjUsers.Close()
            myObjUsers.Dispose()
            myObjUsers1.Dispose()
        End Try

    End Function


    ''' <summary>
    ''' Ticks all seven rights in every DataGridView3 row; Button4 below clears them.
    ''' </summary>
    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        Dim i As Integer

        For i = 0 To DataGridView3.RowCount - 1 Step 1
            DataGridView3.Rows(i).Cells(1).Value = True
            DataGridView3.Rows(i).Cells(2).Value = True
            DataGridView3.Rows(i).Cells(3).Value = True
            DataGridView3.Rows(i).Cells(4).Value = True
            DataGridView3.Rows(i).Cells(5).Value = True
            DataGridView3.Rows(i).Cells(6).Value = True
            DataGridView3.Rows(i).Cells(7).Value = True
        Next
    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        Dim i As Integer
        For i = 0 To DataGridView3.RowCount - 1 Step 1
            DataGridView3.Rows(i).Cells(1).Value = False
            DataGridView3.Rows(i).Cells(2).Value = False
            DataGridView3.Rows(i).Cells(3).Value = False
            DataGridView3.Rows(i).Cells(4).Value = False
            DataGridView3.Rows(i).Cells(5).Value = False
            DataGridView3.Rows(i).Cells(6).Value = False
            DataGridView3.Rows(i).Cells(7).Value = False
        Next
    End Sub

    Private Sub DataGridView3_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView3.CellContentClick
        On Error Resume Next
        ' Same toggle as DataGridView1's handler: column 0 is ignored and errors pass silently.
        If e.ColumnIndex = 0 Then Exit Sub
        If DataGridView3.SelectedCells(e.ColumnIndex).Value = True Then
            DataGridView3.SelectedCells(e.ColumnIndex).Value = False
        Else
            DataGridView3.SelectedCells(e.ColumnIndex).Value = True
        End If
    End Sub

End Class
