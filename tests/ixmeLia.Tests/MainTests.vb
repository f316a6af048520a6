Imports ixmeLia.My

'Fereastra principala: autentificarea duce la frmMain cu datele sesiunii, listele arata ce tine baza de date,
'drepturile unui "Utilizator normal" dezactiveaza actiunile oprite
<Collection("Database")>
Public Class MainTests
    Implements IDisposable

    ''' <summary>
    ''' Shared database fixture of the "Database" collection; xUnit runs the classes of one
    ''' collection one after another, so these tests don't run at the same time as the other classes
    ''' that share this database.
    ''' </summary>
    Private ReadOnly db As DatabaseFixture
    'setarile pe care fereastra de autentificare le salveaza; se refac dupa fiecare test
    Private ReadOnly setari As New SetariAutentificare

    ''' <summary>
    ''' xUnit builds a new instance for each test, so this constructor and Dispose run around every
    ''' test, while the fixture is created once for the collection.
    ''' </summary>
    Public Sub New(fixture As DatabaseFixture)
        db = fixture
    End Sub

    ''' <summary>
    ''' Runs after every test, whether it passed or failed, so the settings saved by one login are
    ''' not passed on to the next test.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        setari.Refa()
    End Sub

    'Adauga utilizatorul cu parola "parola1"; intoarce UtilizatorID
    Private Function AdaugaUtilizator(sUtilizator As String, sTip As String) As Integer
        ' SchimbaParola is 0, and the password is stored through RC4.Encrypt with the same key
        ' that PdfTests uses for its own user.
        db.Scalar("INSERT INTO Utilizatori (Utilizator, Parola, TipUtilizator, SchimbaParola) VALUES ('" & sUtilizator & "', '" &
               RC4.Encrypt("parola1", "RC4_KEY_PLACEHOLDER") & "', N'" & sTip & "', 0)")
        ' The INSERT gives back no value through Scalar, so the new id is read back by user name.
        Return CInt(db.Scalar("SELECT UtilizatorID FROM Utilizatori WHERE Utilizator='" & sUtilizator & "'"))
    End Function

    <Fact>
    Public Sub LoginReachesTheMainWindowWithTheSessionSet()
        ' Called first so that Ui.Messages, which is checked at the end, holds only what this test
        ' caused.
        Ui.Reset()
        ' An active company is needed for the session; every company row these tests insert
        ' carries CodActivare '-'.
        db.Scalar("INSERT INTO Firme (Activ, Denumire, PlatitorDeTVA, CodActivare) VALUES (1, N'Firma Test SRL', 1, '-')")
        Dim id = AdaugaUtilizator("Popescu", "Administrator")
        Dim f = db.Autentificare("Popescu")
        Try
            Assert.True(f.Visible)
            Assert.False(MyProject.Forms.frmLogin.Visible)
            Assert.Equal("Popescu", General.sUtilizatorCurent)
            Assert.Equal(id, General.nUserID)
            Assert.Equal("Administrator", General.sTipUtilizator)
            ' Compared with whichever active company the query returns, not with a literal,
            ' because PdfTests also creates an active company when none exists.
            Assert.Equal(CStr(db.Scalar("SELECT Denumire FROM Firme WHERE Activ=1")), General.sDenumireFirma)
            Assert.True(General.bPlatitorTVA)
            ' The decimal format is built from GetNumarZecimale: with 2 decimals the expected
            ' string is "#,##0.00", and with 0 it ends in a bare dot.
            Assert.Equal("#,##0." & New String("0"c, General.GetNumarZecimale()), General.sZecimale)
            Assert.True(General.bDemoVersion)
            Assert.Empty(Ui.Messages)
        Finally
            ' Closed in Finally so that a failed assertion still closes the main window before the
            ' next test logs in.
            f.Close()
        End Try
        ' After the main window closes, the login form must be disposed or at least hidden; either
        ' one satisfies the check.
        Assert.True(MyProject.Forms.frmLogin.IsDisposed OrElse Not MyProject.Forms.frmLogin.Visible)
    End Sub

    <Fact>
    Public Sub ContractsTabListsTheContractsSaved()
        Ui.Reset()
        db.Scalar("INSERT INTO ContracteBeneficiari (Numar, Data, Beneficiar, TermenDePlata, Descriere, DataExpirarii, NotificareInAvans, Locatie, ContractInDerulare, ContractDerulat, Observatii) " &
               "VALUES ('C-17', '2024-03-01 00:00:00', N'Beneficiar Unu', 30, N'Servicii', '2024-09-01 00:00:00', 30, N'', 1, 0, N'')")
        AdaugaUtilizator("Georgescu", "Administrator")
        Dim f = db.Autentificare("Georgescu")
        Try
            Dim id = CInt(db.Scalar("SELECT ContractID FROM ContracteBeneficiari WHERE Numar='C-17'"))
            ' Single throws unless exactly one grid row has C-17 in column 1, the contract number
            ' column.
            Dim rand = f.DataGridView8.Rows.Cast(Of DataGridViewRow).Single(Function(r) CStr(r.Cells(1).Value) = "C-17")
            ' Selecting the row makes its cells the SelectedCells read below by index, which are
            ' expected to be 0 id, 2 date, 3 beneficiary and 4 payment term.
            rand.Selected = True
            Assert.Equal(id, CInt(f.DataGridView8.SelectedCells(0).Value))
            Assert.Equal("Beneficiar Unu", f.DataGridView8.SelectedCells(3).Value)
            Assert.Equal(30, CInt(f.DataGridView8.SelectedCells(4).Value))
            ' VB date literals put the month first, so this matches the Data value in the INSERT
            ' above.
            Assert.Equal(#3/1/2024#, CDate(f.DataGridView8.SelectedCells(2).Value))
        Finally
            f.Close()
        End Try
    End Sub

    <Fact>
    Public Sub RightWithheldFromANormalUserDisablesItsAction()
        Ui.Reset()
        Dim id = AdaugaUtilizator("Ionel", "Utilizator normal")
        ' In the Facturi rights row only Anuleaza is 0, so the add button stays enabled and the
        ' cancel button must be disabled.
        db.Scalar("INSERT INTO Drepturi (UtilizatorID, Meniu, Adauga, Modifica, Sterge, Anuleaza, Tipareste, Exporta, Expediaza) VALUES (" & id & ", N'Facturi', 1, 1, 1, 0, 1, 1, 1)")
        ' Rights outside the Facturi row go through AlteDrepturi: the activity log is refused here
        ' and reports are allowed on the next line.
        db.Scalar("INSERT INTO AlteDrepturi (UtilizatorID, Meniu, Drept) VALUES (" & id & ", N'Jurnal activitate', 0)")
        db.Scalar("INSERT INTO AlteDrepturi (UtilizatorID, Meniu, Drept) VALUES (" & id & ", N'Rapoarte', 1)")
        Dim f = db.Autentificare("Ionel")
        Try
            Assert.Equal("Utilizator normal", General.sTipUtilizator)
            Assert.True(f.ToolStripButton1.Enabled)        'Facturi - Adauga
            Assert.False(f.ToolStripButton3.Enabled)       'Facturi - Anuleaza
            Assert.True(f.RapoarteToolStripMenuItem.Enabled)
            Assert.False(f.JurnalActivitateToolStripMenuItem.Enabled)
            Assert.False(f.ToolStripButton12.Enabled)      'Chitante - Adauga: niciun rand de drepturi
            Assert.Empty(Ui.Messages)
        Finally
            f.Close()
        End Try
    End Sub

    'Jurnalul de activitate care nu ajunge la server arata mesajul si se inchide, fara eroare; se deschide apoi din nou
    <Fact>
    Public Sub ActivityLogThatCannotReachTheServerClosesAfterItsMessage()
        Ui.Reset()
        Dim sConexiune = CStr(MySettings.Default("pelvoDorConnectionString"))
        ' Port 1 on localhost with a one-second connect timeout makes the connection fail quickly
        ' instead of waiting for the default timeout.
        MySettings.Default("pelvoDorConnectionString") = "Data Source=localhost,1;Initial Catalog=pelvoDor;User ID=a;Password=b;Connect Timeout=1"
        Try
            ' The form shows its error and closes by itself, so ShowDialog returns without any
            ' handler.
            MyProject.Forms.frmJurnalActivitate.ShowDialog()
        Finally
            ' Restored in Finally so that the shared settings get the real connection back even if
            ' the dialog throws.
            MySettings.Default("pelvoDorConnectionString") = sConexiune
        End Try
        Assert.Single(Ui.Messages)
        Assert.Contains("A apărut o eroare în timpul conectării la server!", Ui.Messages(0))
        Dim bAfisat As Boolean
        ' Second opening, with the real connection: the handler closes the form once it is shown,
        ' which proves the default instance can be shown again after the failed load.
        Ui.WhenShown(Of frmJurnalActivitate)(Sub(f)
                                                 bAfisat = True
                                                 f.Close()
                                             End Sub)
        MyProject.Forms.frmJurnalActivitate.ShowDialog()
        Assert.True(bAfisat)
        ' Still a single message, so the second opening added none.
        Assert.Single(Ui.Messages)
    End Sub
End Class
