Imports System.Drawing
Imports System.Reflection
Imports ixmeLia.My

'Autentificarea, schimbarea parolei, utilizatorii, firma si setarile (frmLogin, frmParola, frmUtilizatori, frmConfigurare,
'frmAddFirma, frmDateImplicite), prin handlerele formelor; fisierul de setari al utilizatorului se reface dupa fiecare test
<Collection("Database")>
Public Class LoginTests
    Implements IDisposable

    ''' <summary>
    ''' Key passed to RC4.Encrypt whenever a test seeds or checks the Parola column. Seeded
    ''' passwords only log in, and the later Parola comparisons only hold, if the forms encrypt with
    ''' this same key.
    ''' </summary>
    Private Const Cheie As String = "RC4_KEY_PLACEHOLDER"
    ''' <summary>
    ''' Shared by the "Database" collection, so these tests run one after another against the same
    ''' database. That is why each test first deletes the rows it relies on: rows left by an earlier
    ''' test are still there.
    ''' </summary>
    Private ReadOnly db As DatabaseFixture
    ''' <summary>
    ''' Path of the user settings file that the forms write. It is read through reflection from
    ''' AppSettings' private _configFileName field, on the same PrivateFile config that later
    ''' assertions read with GetSetting.
    ''' </summary>
    Private ReadOnly setari As String
    ''' <summary>
    ''' Snapshot of the settings text taken before the test. Dispose writes it back, so a company
    ''' name, print option or server saved by one test is not seen by the next.
    ''' </summary>
    Private ReadOnly setariInainte As String

    ''' <summary>
    ''' xUnit builds a new instance for each test, so this runs before every test: Ui.Reset starts
    ''' the recorded messages and form handlers afresh, then the user settings file is read whole.
    ''' If that file is missing, ReadAllText throws and the test fails before its body runs.
    ''' </summary>
    Public Sub New(fixture As DatabaseFixture)
        db = fixture
        Ui.Reset()
        Dim s As New AppSettings(AppSettings.Config.PrivateFile)
        setari = CStr(GetType(AppSettings).GetField("_configFileName", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(s))
        setariInainte = IO.File.ReadAllText(setari)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' ToList copies the list first, because closing a form removes it from
        ' Application.OpenForms and changing that collection while enumerating it would throw.
        ' Closed default instances are disposed, so MyProject.Forms hands the next test new ones.
        For Each f In Application.OpenForms.Cast(Of Form).ToList()
            f.Close()
        Next
        IO.File.WriteAllText(setari, setariInainte)
        ' Sets UserMyconnectionstring back to the fixture's connection string, so a test that made
        ' the forms switch server or catalog does not leave the next test pointed elsewhere.
        MySettings.Default.UserMyconnectionstring = db.ConnectionString
    End Sub

    'Fereastra de autentificare, cum o deschide programul la pornire, cu serverul bazei de test
    Private Function Autentificare(utilizator As String, parola As String) As frmLogin
        ' Default instance: after Dispose has closed the previous one, each test gets a freshly
        ' created login form. DoEvents lets the messages queued by Show run before the fields are
        ' filled.
        Dim f As frmLogin = MyProject.Forms.frmLogin
        f.Show()
        Application.DoEvents()
        ' Server and catalog are set as text, the way typing them would. The catalog name is
        ' fixed, so the fixture's server must hold a database with that name.
        f.ComboBox4.Text = db.Server
        f.ComboBox3.Text = "pelvoDor"
        f.TextBox1.Text = utilizator
        f.TextBox2.Text = parola
        ' PerformClick runs the Click handler synchronously. The DoEvents after it lets a main
        ' window opened by a successful login settle before FereastraPrincipala checks it.
        f.Button1.PerformClick()
        Application.DoEvents()
        Return f
    End Function

    ''' <summary>
    ''' A visible frmMain is taken as the sign of a successful login. A refused login leaves only
    ''' the login form and a recorded message.
    ''' </summary>
    Private Function FereastraPrincipala() As Boolean
        Return Application.OpenForms.OfType(Of frmMain)().Any(Function(m) m.Visible)
    End Function

    <Fact>
    Public Sub FirstLoginOnAnEmptyDatabaseIsAdminAdmin()
        ' With the users table empty, the test expects admin with a wrong password to be refused
        ' and admin/admin to be accepted.
        db.Scalar("DELETE FROM Utilizatori")
        Dim f = Autentificare("admin", "gresit")
        Assert.False(FereastraPrincipala())
        ' Drops what the failed attempt recorded, so Assert.Empty only judges the second attempt.
        ' The same form is reused and only the password changes.
        Ui.Reset()
        f.TextBox2.Text = "admin"
        f.Button1.PerformClick()
        Application.DoEvents()
        Assert.True(FereastraPrincipala())
        Assert.Empty(Ui.Messages)
    End Sub

    <Fact>
    Public Sub WrongPasswordIsRefusedAndAdminAdminEndsWithTheFirstUser()
        db.Scalar("DELETE FROM Utilizatori")
        ' One administrator with SchimbaParola 0, so a correct password leads straight to the main
        ' window without the password-change form.
        db.Scalar("INSERT INTO Utilizatori (Utilizator, Parola, TipUtilizator, SchimbaParola) VALUES ('popescu', @p0, 'Administrator', 0)", RC4.Encrypt("secret", Cheie))

        Dim f = Autentificare("popescu", "gresit")
        Assert.Equal({"Parola este incorectă!"}, Ui.Messages)
        Assert.False(FereastraPrincipala())

        ' Once any user exists, admin/admin must be refused as an unknown user. Ui.Messages still
        ' holds the earlier wrong-password message, hence Contains rather than Equal.
        f.TextBox1.Text = "admin"
        f.TextBox2.Text = "admin"
        f.Button1.PerformClick()
        Assert.Contains("Utilizatorul nu există în baza de date!", Ui.Messages)
        Assert.False(FereastraPrincipala())

        f.TextBox1.Text = "popescu"
        f.TextBox2.Text = "secret"
        f.Button1.PerformClick()
        Application.DoEvents()
        Assert.True(FereastraPrincipala())
    End Sub

    <Fact>
    Public Sub NewUserLogsInAndMustChangeThePasswordFirst()
        db.Scalar("DELETE FROM Utilizatori")
        Dim sAdaugat As String = ""
        ' The outer handler registers the inner one, so the handler for frmUtilizatoriAdd is armed
        ' only once the list window is open. ToolStripButton6 opens the add form, Button2 saves
        ' it, and row 0, column 1 of the list then holds the new user name.
        Ui.WhenShown(Of frmUtilizatori)(Sub(u)
                                             Ui.WhenShown(Of frmUtilizatoriAdd)(Sub(a)
                                                                                     a.TextBox1.Text = "ionescu"
                                                                                     a.TextBox2.Text = "inceput"
                                                                                     a.TextBox3.Text = "inceput"
                                                                                     a.ComboBox1.Text = "Utilizator normal"
                                                                                     a.ComboBox3.Text = "Ion Ionescu"
                                                                                     a.TextBox4.Text = "12"
                                                                                     a.Button2.PerformClick()
                                                                                 End Sub)
                                             u.ToolStripButton6.PerformClick()
                                             sAdaugat = CStr(u.DataGridView1.Rows(0).Cells(1).Value)
                                             u.Close()
                                         End Sub)
        ' The handlers have already filled sAdaugat and closed the list when PerformClick returns,
        ' so the assertions below can read the captured value.
        MyProject.Forms.frmMain.UtilizatoriToolStripMenuItem.PerformClick()
        Assert.Equal("ionescu", sAdaugat)
        ' Adding a normal user is expected to create exactly one AlteDrepturi row for
        ' 'Configurare' with Drept 0.
        Assert.Equal(1, db.Scalar("SELECT COUNT(*) FROM AlteDrepturi WHERE Meniu='Configurare' AND Drept=0"))

        ' Registered before logging in, because a user whose password must change gets frmParola
        ' from the login handler. The handler gives the old password and the new one twice.
        Ui.WhenShown(Of frmParola)(Sub(p)
                                        p.TextBox2.Text = "inceput"
                                        p.TextBox3.Text = "alta123"
                                        p.TextBox4.Text = "alta123"
                                        p.Button1.PerformClick()
                                    End Sub)
        Dim f = Autentificare("ionescu", "inceput")
        ' Order matters: first the demand to change, then the confirmation. The main window stays
        ' closed after this first click.
        Assert.Equal({"Parola trebuie schimbată!", "Parola a fost schimbată!"}, Ui.Messages)
        Assert.False(FereastraPrincipala())
        ' After the change the login form's password box holds the new password, so one more click
        ' on Button1 logs in.
        Assert.Equal("alta123", f.TextBox2.Text)
        f.Button1.PerformClick()
        Application.DoEvents()
        Assert.True(FereastraPrincipala())
        Assert.Equal(False, db.Scalar("SELECT SchimbaParola FROM Utilizatori WHERE Utilizator='ionescu'"))
        ' Checked as ciphertext: the stored value must equal RC4.Encrypt of the new password with
        ' Cheie, and SchimbaParola must be cleared.
        Assert.Equal(RC4.Encrypt("alta123", Cheie), db.Scalar("SELECT Parola FROM Utilizatori WHERE Utilizator='ionescu'"))
    End Sub

    <Fact>
    Public Sub NewUserOpensEmptyWhenTheListHoldsUsers()
        db.Scalar("DELETE FROM Utilizatori")
        For Each u In {"ana", "ion"}
            ' Every field the add form shows is filled on both users, so a form that copied the
            ' selected row would show non-empty values. @p0 is reused for Utilizator, Nume and
            ' Email.
            db.Scalar("INSERT INTO Utilizatori (Utilizator, Parola, TipUtilizator, Nume, Functie, NrMarca, Email) VALUES (@p0, @p1, 'Administrator', @p0, 'contabil', '7', @p0)", u, RC4.Encrypt("secret", Cheie))
        Next
        Dim campuri As New List(Of String)
        Ui.WhenShown(Of frmUtilizatori)(Sub(u)
                                             Ui.WhenShown(Of frmUtilizatoriAdd)(Sub(a)
                                                                                     campuri.AddRange({a.TextBox1.Text, a.TextBox2.Text, a.ComboBox1.Text, a.ComboBox3.Text, a.TextBox6.Text, a.TextBox4.Text, a.TextBox8.Text})
                                                                                     a.Close()
                                                                                 End Sub)
                                             u.ToolStripButton6.PerformClick()
                                             u.Close()
                                         End Sub)
        MyProject.Forms.frmMain.UtilizatoriToolStripMenuItem.PerformClick()
        ' Seven fields, in the order they were collected above, must all be empty.
        Assert.Equal({"", "", "", "", "", "", ""}, campuri)
    End Sub

    <Fact>
    Public Sub EditShowsTheStoredRightsAndSavingKeepsThem()
        db.Scalar("DELETE FROM Utilizatori")
        db.Scalar("INSERT INTO Utilizatori (Utilizator, Parola, TipUtilizator, Nume, NrMarca) VALUES ('maria', @p0, 'Utilizator normal', 'Maria Pop', '3')", RC4.Encrypt("secret", Cheie))
        Dim id = db.Scalar("SELECT UtilizatorID FROM Utilizatori WHERE Utilizator='maria'")
        ' Rights seeded in three tables with one set flag each: Adauga on 'Facturi', Importa on
        ' 'Clienti', and Drept on 'Configurare'.
        db.Scalar("INSERT INTO Drepturi (UtilizatorID, Meniu, Adauga, Modifica, Sterge, Anuleaza, Tipareste, Exporta, Expediaza) VALUES (@p0, 'Facturi', 1, 0, 0, 0, 0, 0, 0)", id)
        db.Scalar("INSERT INTO DrepturiNomenclator (UtilizatorID, Meniu, Importa, Exporta, Adauga, Modifica, Sterge, Expediaza, Tipareste) VALUES (@p0, 'Clienti', 1, 0, 0, 0, 0, 0, 0)", id)
        db.Scalar("INSERT INTO AlteDrepturi (UtilizatorID, Meniu, Drept) VALUES (@p0, 'Configurare', 1)", id)
        Dim bife As New List(Of Object)
        Dim eroare As Exception = Nothing
        Ui.WhenShown(Of frmUtilizatori)(Sub(u)
                                             Ui.WhenShown(Of frmUtilizatoriAdd)(Sub(a)
                                                                                     ' Lets the rights grids fill before their first rows
                                                                                     ' are read.
                                                                                     Application.DoEvents()
                                                                                     bife.AddRange({a.DataGridView1.Rows(0).Cells(1).Value, a.DataGridView1.Rows(0).Cells(2).Value, a.DataGridView3.Rows(0).Cells(1).Value, a.DataGridView2.Rows(0).Cells(1).Value})
                                                                                     a.Button2.PerformClick()
                                                                                 End Sub)
                                             'un clic pe randul curent: Mono deschide atunci editorul celulei, oricare ar fi EditMode
                                             u.DataGridView1.BeginEdit(True)
                                             ' Record.Exception catches anything thrown by the
                                             ' edit button while a cell editor is open. The test
                                             ' expects none.
                                             eroare = Record.Exception(Sub() u.ToolStripButton7.PerformClick())
                                             u.Close()
                                         End Sub)
        MyProject.Forms.frmMain.UtilizatoriToolStripMenuItem.PerformClick()
        Assert.Null(eroare)
        'Mono bifeaza o casuta doar pentru valoarea Boolean True
        Assert.Equal(New Object() {True, False, True, True}, bife.ToArray())
        ' Each subquery must still count exactly one row after saving, giving 1 + 1 + 1 = 3. A
        ' save that duplicated the rights rows would give, for example, 2 + 1 + 1 = 4, and one
        ' that lost them would give less.
        Assert.Equal(3, CInt(db.Scalar("SELECT (SELECT COUNT(*) FROM Drepturi WHERE UtilizatorID=@p0 AND Adauga=1 AND Modifica=0) + (SELECT COUNT(*) FROM DrepturiNomenclator WHERE UtilizatorID=@p0 AND Importa=1) + (SELECT COUNT(*) FROM AlteDrepturi WHERE UtilizatorID=@p0 AND Drept=1)", id)))
    End Sub

    <Fact>
    Public Sub DeleteAfterClearingTheSearchBarRemovesThePickedUser()
        db.Scalar("DELETE FROM Utilizatori")
        For Each u In {"dan", "eva"}
            db.Scalar("INSERT INTO Utilizatori (Utilizator, Parola, TipUtilizator) VALUES (@p0, @p1, 'Administrator')", u, RC4.Encrypt("secret", Cheie))
        Next
        Dim f = Deschide(MyProject.Forms.frmUtilizatori)
        f.ToolStripButton72.PerformClick()
        Selecteaza(f.DataGridView1, 1, "eva")
        ' Makes Ui answer the confirmation asked before deleting with Yes. Only the row picked
        ' after clearing the search bar must go, so column 1 then lists only dan.
        Ui.MessageAnswer = DialogResult.Yes
        f.ToolStripButton8.PerformClick()
        Assert.Equal({"dan"}, Valori(f.DataGridView1, 1))
        f.Close()
    End Sub

    <Fact>
    Public Sub PasswordChangeRefusesAWrongOldPasswordAndAMismatch()
        db.Scalar("DELETE FROM Utilizatori")
        ' SchimbaParola 1 and the old password "unu". Button3 opens the change form for the user
        ' named in TextBox1 without any password being checked.
        db.Scalar("INSERT INTO Utilizatori (Utilizator, Parola, TipUtilizator, SchimbaParola) VALUES ('vasile', @p0, 'Administrator', 1)", RC4.Encrypt("unu", Cheie))
        Dim f As frmLogin = MyProject.Forms.frmLogin
        f.Show()
        f.TextBox1.Text = "vasile"
        Ui.WhenShown(Of frmParola)(Sub(p)
                                        p.TextBox2.Text = "doi"
                                        p.TextBox3.Text = "trei"
                                        p.TextBox4.Text = "trei"
                                        ' First attempt: the old password "doi" does not match the
                                        ' stored one, so it is refused.
                                        p.Button1.PerformClick()
                                        p.TextBox2.Text = "unu"
                                        p.TextBox4.Text = "patru"
                                        ' Second attempt: the old password is right, but the
                                        ' confirmation "patru" differs from "trei", still left in
                                        ' TextBox3. Both refusals must leave Parola and
                                        ' SchimbaParola as seeded.
                                        p.Button1.PerformClick()
                                        p.Close()
                                    End Sub)
        f.Button3.PerformClick()
        Assert.Equal({"Parola veche este incorectă!", "Parola introdusă pentru confirmare nu corespunde cu cea introdusă!"}, Ui.Messages)
        Assert.Equal(RC4.Encrypt("unu", Cheie), db.Scalar("SELECT Parola FROM Utilizatori WHERE Utilizator='vasile'"))
        Assert.Equal(True, db.Scalar("SELECT SchimbaParola FROM Utilizatori WHERE Utilizator='vasile'"))
    End Sub

    <Fact>
    Public Sub CompanyEnteredIsWhatThePrintoutsShow()
        db.Scalar("DELETE FROM Firme")
        Dim sSigla As String = IO.Path.Combine(IO.Path.GetTempPath(), "ixmeLia-sigla.png")
        ' Solid red 100x40 PNG written to the temp folder, so the centre pixel of the logo read
        ' back must be red however the image is scaled.
        Using b As New Bitmap(100, 40), g = Graphics.FromImage(b)
            g.Clear(Color.Red)
            b.Save(sSigla, Imaging.ImageFormat.Png)
        End Using
        Dim sInLista As String = ""
        Ui.WhenShown(Of frmConfigurare)(Sub(c)
                                             Ui.WhenShown(Of frmAddFirma)(Sub(a)
                                                                               a.TextBox1.Text = "Ţesătoria Nouă SRL"
                                                                               a.TextBox2.Text = "J12/345/2020"
                                                                               a.TextBox3.Text = "RO1234567"
                                                                               a.TextBox4.Text = "Str. Lungă 1, Cluj-Napoca"
                                                                               a.ComboBox1.Text = "Cluj"
                                                                               a.TextBox7.Text = "Banca Unu"
                                                                               a.ComboBox5.Text = "RO49AAAA1B31007593840000"
                                                                               a.TextBox16.Text = "Banca Doi"
                                                                               a.ComboBox6.Text = "RO22BBBB1B31007593840001"
                                                                               a.TextBox8.Text = "200 LEI"
                                                                               a.TextBox6.Text = "FTN"
                                                                               a.NumericUpDown10.Value = 100
                                                                               a.TextBox11.Text = "CTN"
                                                                               a.NumericUpDown11.Value = 50
                                                                               a.TextBox5.Text = "ATN"
                                                                               a.TextBox10.Text = "MTN"
                                                                               a.TabControl1.SelectTab(1)
                                                                               Application.DoEvents()
                                                                               ' Makes the file dialog opened by Button1 return the
                                                                               ' logo path, so no dialog waits on screen.
                                                                               Ui.WhenFileDialog(sSigla)
                                                                               a.Button1.PerformClick()
                                                                               a.Button2.PerformClick()
                                                                           End Sub)
                                             ' Button3 opens the add form, whose handler saves it.
                                             ' Column 2 of row 0 of the company list then holds
                                             ' the name, and Button2 closes the configuration
                                             ' window.
                                             c.Button3.PerformClick()
                                             sInLista = CStr(c.DataGridView1.Rows(0).Cells(2).Value)
                                             c.Button2.PerformClick()
                                         End Sub)
        MyProject.Forms.frmMain.ConfigurareToolStripMenuItem.PerformClick()
        Assert.Empty(Ui.Messages)
        Assert.Equal("Ţesătoria Nouă SRL", sInLista)
        ' The name saved as a company is also expected under Denumire in the user settings file,
        ' beside the company table read by Get_InfoFirma.
        Assert.Equal("Ţesătoria Nouă SRL", New AppSettings(AppSettings.Config.PrivateFile).GetSetting("Denumire"))
        Assert.Equal("RO22BBBB1B31007593840001", Get_InfoFirma("ContIBAN2"))
        Assert.Equal("FTN", Get_InfoFirma("SerieFacturi"))
        ' NumericUpDown11's 50 must come back as the text "50" under NumarPornireChitante.
        ' Likewise NumericUpDown10 maps to NumarPornireFacturi.
        Assert.Equal("50", Get_InfoFirma("NumarPornireChitante"))
        Using sigla As New Bitmap(GetImageFromDatabase("Sigla"))
            Assert.Equal(Color.Red.ToArgb(), sigla.GetPixel(sigla.Width \ 2, sigla.Height \ 2).ToArgb())
        End Using

        'modificarea firmei, din lista ferestrei de configurare
        Ui.WhenShown(Of frmConfigurare)(Sub(c)
                                             Ui.WhenShown(Of frmAddFirma)(Sub(a)
                                                                               'ca la trecerea utilizatorului de la un camp la altul, fiecare valoare ajunge in randul legat
                                                                               a.TextBox18.Text = "Banca Trei" : a.TextBox18.DataBindings(0).WriteValue()
                                                                               a.ComboBox7.Text = "RO33CCCC1B31007593840002" : a.ComboBox7.DataBindings(0).WriteValue()
                                                                               a.TabControl1.SelectTab(2)
                                                                               Application.DoEvents()
                                                                               a.TextBox6.Text = "FTX" : a.TextBox6.DataBindings(0).WriteValue()
                                                                               a.NumericUpDown10.Value = 200 : a.NumericUpDown10.DataBindings(0).WriteValue()
                                                                               a.Button2.PerformClick()
                                                                           End Sub)
                                             ' Button4 opens the selected company for editing.
                                             ' Afterwards the name must be unchanged and only the
                                             ' edited fields replaced, for example "200" under
                                             ' NumarPornireFacturi.
                                             c.Button4.PerformClick()
                                             c.Button2.PerformClick()
                                         End Sub)
        MyProject.Forms.frmMain.ConfigurareToolStripMenuItem.PerformClick()
        Assert.Empty(Ui.Messages)
        Assert.Equal("RO33CCCC1B31007593840002", Get_InfoFirma("ContIBAN3"))
        Assert.Equal("FTX", Get_InfoFirma("SerieFacturi"))
        Assert.Equal("200", Get_InfoFirma("NumarPornireFacturi"))
        Assert.Equal("Ţesătoria Nouă SRL", Get_InfoFirma("Denumire"))
    End Sub

    <Fact>
    Public Sub SettingsAreSavedAsThePrintoutsReadThem()
        Dim m As frmMain = MyProject.Forms.frmMain
        Ui.WhenShown(Of frmConfigurare)(Sub(c)
                                             c.CheckBox1.Checked = True
                                             c.CheckBox5.Checked = False
                                             c.NumericUpDown1.Value = 3
                                             c.Panel1.BackColor = Color.Navy
                                             c.NumericUpDown3.Value = 3
                                             c.CheckBox6.Checked = False
                                             c.CheckBox10.Checked = False
                                             c.NumericUpDown4.Value = 30
                                             c.Button1.PerformClick()
                                         End Sub)
        m.ConfigurareToolStripMenuItem.PerformClick()

        Dim s As New AppSettings(AppSettings.Config.PrivateFile)
        Assert.True(CBool(s.GetSetting("bLinieDespartitoare")))
        Assert.False(CBool(s.GetSetting("bTiparesteInfoExpeditie")))
        ' NumericUpDown1's 3 is stored so that Val of it times 15 gives 45.
        Assert.Equal(45, Val(s.GetSetting("nNumarLiniiText")) * 15)
        Assert.Equal(Color.Navy.ToArgb(), Color.FromArgb(CInt(s.GetSetting("nCuloareTextFactura"))).ToArgb())
        Assert.Equal(3, GetNumarZecimale())
        ' Three decimals from NumericUpDown3: 1234.5678 becomes 1.234,568, rounded at the third
        ' decimal. ToString uses the current culture, so this expects '.' between groups and ','
        ' before decimals.
        Assert.Equal("1.234,568", 1234.5678.ToString(sZecimale))
        Assert.False(CBool(s.GetSetting("bAdaugaAutomatDateInNomenclatorClienti")))
        Assert.Equal("", s.GetSetting("bValDSCheck"))

        Dim citite As New List(Of Object)
        Ui.WhenShown(Of frmConfigurare)(Sub(c)
                                             citite.AddRange({c.CheckBox1.Checked, c.CheckBox5.Checked, c.NumericUpDown1.Value, c.Panel1.BackColor.ToArgb(), c.CheckBox10.Checked, c.NumericUpDown4.Value})
                                             c.Close()
                                         End Sub)
        m.ConfigurareToolStripMenuItem.PerformClick()
        ' NumericUpDown.Value is a Decimal, hence 3D and 30D. Boxed values are compared with their
        ' type, so an Integer 3 would not match.
        Assert.Equal(New Object() {True, False, 3D, Color.Navy.ToArgb(), False, 30D}, citite.ToArray())
    End Sub

    <Fact>
    Public Sub DefaultDocumentDataComeBack()
        Dim m As frmMain = MyProject.Forms.frmMain
        Ui.WhenShown(Of frmDateImplicite)(Sub(d)
                                               d.ComboBox1.Text = "Ana Pop"
                                               d.ComboBox5.Text = "C.I."
                                               d.TextBox25.Text = "CJ"
                                               d.TextBox24.Text = "123456"
                                               d.TextBox26.Text = "2850101123456"
                                               d.TextBox22.Text = "Plata în 30 de zile"
                                               d.TextBox27.Text = "Ofertă valabilă 10 zile"
                                               d.Button2.PerformClick()
                                           End Sub)
        m.DateImpliciteToolStripMenuItem.PerformClick()

        Dim citite As New List(Of String)
        Ui.WhenShown(Of frmDateImplicite)(Sub(d)
                                               citite.AddRange({d.ComboBox1.Text, d.TextBox24.Text, d.TextBox26.Text, d.TextBox22.Text, d.TextBox27.Text, d.TextBox1.Text})
                                               d.Close()
                                           End Sub)
        m.DateImpliciteToolStripMenuItem.PerformClick()
        ' Six texts must come back after reopening. TextBox1 was never set, yet it is expected to
        ' hold "Conform contract nr." ComboBox5 and TextBox25 are set but not read back.
        Assert.Equal({"Ana Pop", "123456", "2850101123456", "Plata în 30 de zile", "Ofertă valabilă 10 zile", "Conform contract nr."}, citite)
    End Sub

    <Fact>
    Public Sub ServerAndDatabaseChosenAreUsedAtTheNextStart()
        ' Empty users table, so admin/admin from the first-login rule gets past the login.
        db.Scalar("DELETE FROM Utilizatori")
        Dim f As frmLogin = MyProject.Forms.frmLogin
        f.Show()
        Application.DoEvents()
        f.TabControl1.SelectTab(1)
        f.ComboBox4.Text = db.Server
        f.TextBox1.Text = "admin"
        f.TextBox2.Text = "admin"
        f.Button15.PerformClick()
        ' GetItemText gives the displayed text whether the items are strings or bound objects, so
        ' the catalog can be found by name.
        Dim baze = f.ComboBox3.Items.Cast(Of Object).Select(Function(o) f.ComboBox3.GetItemText(o)).ToList()
        Assert.Contains("pelvoDor", baze)
        f.ComboBox3.SelectedIndex = baze.IndexOf("pelvoDor")
        f.Button1.PerformClick()
        Application.DoEvents()
        Assert.True(FereastraPrincipala())
        Assert.Empty(Ui.Messages)
        ' The main window is closed before Reload, so the next check reads the saved settings
        ' rather than the values held in memory.
        MyProject.Forms.frmMain.Close()

        MySettings.Default.Reload()
        ' The connection string must name the chosen server and the catalog in its first two
        ' parts. Anything after them is not checked.
        Assert.StartsWith("Data Source=" & db.Server & ";Initial Catalog=pelvoDor;", MySettings.Default.pelvoDorConnectionString)
        f = MyProject.Forms.frmLogin
        f.Show()
        Application.DoEvents()
        Assert.Equal(db.Server, f.ComboBox4.Text)
        ' The login form, fetched and shown again, must prefill both the server and the catalog
        ' from the saved settings.
        Assert.Equal("pelvoDor", f.ComboBox3.Text)
    End Sub
End Class
