Imports System.Data.SqlClient
Imports System.Drawing
Imports System.IO
Imports ixmeLia.My

'Chitantele, incasarile facturilor, platile facturilor furnizorilor, dispozitiile de incasare/plata si registrul de casa, din
'tabul lor al ferestrei principale: formularul se deschide din butonul tabului, se completeaza si se salveaza sau se tipareste
'prin butoanele lui; se citesc baza de date, listele tabului si paginile ajunse la imprimanta PDF (CUPS-PDF scrie in ~/PDF)
<Collection("Database")>
Public Class CashTests
    Implements IDisposable

    ''' <summary>
    ''' Fixture shared by the "Database" collection. Each test inserts rows with its own series and
    ''' numbers (4101, 4201, …) and queries by them, so rows left by other tests sharing the
    ''' database are not picked up.
    ''' </summary>
    Private ReadOnly db As DatabaseFixture
    'setarile pe care fereastra de autentificare le salveaza; se refac dupa fiecare test
    Private ReadOnly setari As New SetariAutentificare
    ''' <summary>
    ''' Today at midnight, written in the same "yyyy-MM-dd 00:00:00" text form as the dates the
    ''' tests insert.
    ''' </summary>
    Private ReadOnly sAzi As String = Format(Now, "yyyy-MM-dd") & " 00:00:00"

    ''' <summary>
    ''' Runs before each test, because xUnit builds a new instance per test. Each step first checks
    ''' for existing rows, so repeated runs do not add duplicate firms or users.
    ''' </summary>
    Public Sub New(fixture As DatabaseFixture)
        ' OnStartup is non-public on WindowsFormsApplicationBase, so it is reached by reflection.
        ' It receives an empty command line, and the rest of the program's Startup code runs just
        ' as at launch.
        db = fixture
        'fonturile exporturilor PDF se dau la pornirea programului (evenimentul Startup)
        GetType(ApplicationServices.WindowsFormsApplicationBase).GetMethod("OnStartup", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(MyProject.Application,
            {New ApplicationServices.StartupEventArgs(New ObjectModel.ReadOnlyCollection(Of String)({}))})
        'firma activa, cu sigla si semnatura/stampila pe care le deseneaza chitanta
        If CInt(db.Scalar("SELECT COUNT(*) FROM Firme WHERE Activ=1")) = 0 Then
            ' Inserted only when no firm is active. An active firm that is already in the database
            ' is reused as it is.
            db.Scalar("INSERT INTO Firme (Activ, Denumire, NrRegCom, CIF_CNP, Sediul, Judetul, PlatitorDeTVA, CodActivare) VALUES (1, N'Firma Casa SRL', 'J40/1/2020', 'RO1234', N'Str. Unirii 1', N'Bucureşti', 1, '-')")
        End If
        ' Both image columns get the same bitmap, and the extra argument fills @p0. The WHERE
        ' clause touches only rows still lacking one of the images, so existing logos and stamps
        ' are kept.
        db.Scalar("UPDATE Firme SET Sigla=@p0, SemnaturaStampila=@p0 WHERE Activ=1 AND (Sigla IS NULL OR SemnaturaStampila IS NULL)", Imagine())
        ' The login user "Casa" is created only once. Every test then signs in through
        ' db.Autentificare("Casa").
        If CInt(db.Scalar("SELECT COUNT(*) FROM Utilizatori WHERE Utilizator='Casa'")) = 0 Then
            db.Scalar("INSERT INTO Utilizatori (Utilizator, Parola, TipUtilizator, SchimbaParola) VALUES ('Casa', @p0, N'Administrator', 0)", RC4.Encrypt("parola1", "RC4_KEY_PLACEHOLDER"))
        End If
    End Sub

    ''' <summary>
    ''' Runs after each test and restores the login settings that the login window saved.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        setari.Refa()
    End Sub

    'Primul rand al interogarii, ca numere
    Private Function Rand(sql As String) As Decimal()
        ' Opens its own connection from the fixture's connection string and reads only the first
        ' row. Assert.True fails with the SQL text as its message when there is no row. Each
        ' column goes through CDec, so a NULL column throws instead of comparing.
        Using conn As New SqlConnection(db.ConnectionString), cmd As New SqlCommand(sql, conn)
            conn.Open()
            Using r = cmd.ExecuteReader()
                Assert.True(r.Read(), sql)
                ' For example, "SELECT Incasari, Plati" returning 250 and 0 gives {250D, 0D},
                ' which compares directly with Decimal array literals.
                Return Enumerable.Range(0, r.FieldCount).Select(Function(i) CDec(r(i))).ToArray()
            End Using
        End Using
    End Function

    Private Shared Function Imagine() As Byte()
        ' A 60×30 bitmap filled with one colour and saved as BMP. ToArray runs before the Using
        ' block disposes the stream.
        Using b As New Bitmap(60, 30), g = Graphics.FromImage(b), ms As New MemoryStream
            g.Clear(Color.SteelBlue)
            b.Save(ms, Imaging.ImageFormat.Bmp)
            Return ms.ToArray()
        End Using
    End Function

    'Selecteaza in lista (si in tabul ei) randul cu valoarea data in coloana nCol
    Private Shared Sub Selecteaza(g As DataGridView, nCol As Integer, valoare As Object)
        ' Walks up the parent chain to the TabPage that holds the grid. A grid outside any TabPage
        ' would reach Nothing and throw here.
        Dim c As Control = g
        While Not TypeOf c Is TabPage
            c = c.Parent
        End While
        ' Makes the grid's page the selected tab of its TabControl, as a user would before picking
        ' a row.
        CType(c.Parent, TabControl).SelectedTab = CType(c, TabPage)
        ' Cell and wanted value are compared as strings, so an Integer ID such as 4401 matches a
        ' cell holding "4401" or a number. Single fails the test when no row matches or more than
        ' one does.
        Dim r = g.Rows.Cast(Of DataGridViewRow).Single(Function(x) Equals(Convert.ToString(x.Cells(nCol).Value), Convert.ToString(valoare)))
        ' CurrentCell rejects a hidden cell, so the first visible cell of the row is used. Moving
        ' the current cell selects that row, which later SelectedCells(n) reads rely on.
        g.CurrentCell = r.Cells.Cast(Of DataGridViewCell).First(Function(x) x.Visible)
    End Sub

    'Tipareste din previzualizarea T (deschisa de deschide) prin butonul ei Tipăreşte si OK in dialogul de tiparire; intoarce
    'textul paginii ajunse la imprimanta care contine sContine
    Private Shared Function Tipareste(Of T As Form)(deschide As Action, buton As Action(Of T), sContine As String) As String
        ' The PDF printer's output folder in the user profile. Files already there are listed
        ' first, so only PDFs made by this print are read.
        Dim dosar = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.UserProfile), "PDF")
        Dim inainte = If(Directory.Exists(dosar), Directory.GetFiles(dosar, "*.pdf"), {})
        ' Registered before deschide runs, so it is in place when the preview appears. The timer
        ' starts before buton(p) because the button opens the modal print dialog and blocks. The
        ' timer's Tick keeps firing during that dialog, finds its form by the internal
        ' CommonDialog+DialogForm type name, stops, and clicks OK.
        Ui.WhenShown(Of T)(Sub(p)
                               Dim ok As New Timer() With {.Interval = 50}
                               AddHandler ok.Tick, Sub()
                                                       Dim d = Application.OpenForms.Cast(Of Form).FirstOrDefault(Function(x) x.Visible AndAlso x.GetType().FullName = "System.Windows.Forms.CommonDialog+DialogForm")
                                                       If d Is Nothing Then Return
                                                       ok.Stop()
                                                       d.AcceptButton.PerformClick()
                                                   End Sub
                               ok.Start()
                               buton(p)
                               ' Once printing has been sent, the preview is closed so the test
                               ' can continue.
                               p.Close()
                           End Sub)
        deschide()
        ' Polls up to 120 times at 500 ms, about a minute. Each new PDF is turned into
        ' layout-preserving text, and the first text containing sContine is returned, so unrelated
        ' new PDFs are skipped. On timeout the result is "" and the caller's Contains asserts
        ' fail.
        For i = 1 To 120
            For Each pdf In If(Directory.Exists(dosar), Directory.GetFiles(dosar, "*.pdf").Except(inainte), {})
                Dim s = Text("pdftotext", "-layout """ & pdf & """ -")
                If s.Contains(sContine) Then Return s
            Next
            Threading.Thread.Sleep(500)
        Next
        Return ""
    End Function

    ''' <summary>
    ''' Runs a program and returns its standard output decoded as UTF-8. The whole output is read
    ''' before WaitForExit, so a full pipe buffer cannot leave both processes waiting on each other.
    ''' </summary>
    Private Shared Function Text(exe As String, args As String) As String
        Using p = Process.Start(New ProcessStartInfo(exe, args) With {.UseShellExecute = False, .RedirectStandardOutput = True, .StandardOutputEncoding = System.Text.Encoding.UTF8})
            Dim s = p.StandardOutput.ReadToEnd()
            p.WaitForExit()
            Return s
        End Using
    End Function

    <Fact>
    Public Sub ReceiptIsAddedForABuyerAndEdited()
        ' Each test asserts on Ui.Messages, so UI state recorded by an earlier test is reset
        ' first.
        Ui.Reset()
        db.Scalar("INSERT INTO Clienti (Denumire, NrRegCom, CIF_CNP, Sediul, Judetul) VALUES (N'Cumparator Chitanta SRL', 'J12/3/2015', 'RO4455', N'Str. Lungă 3', N'Cluj')")
        ' A second client whose name lacks "Chitanta", so the search must return only the first
        ' client.
        db.Scalar("INSERT INTO Clienti (Denumire, NrRegCom, CIF_CNP, Sediul, Judetul) VALUES (N'Alt Client SRL', 'J1/1/2001', 'RO1', N'Str. Scurtă 1', N'Alba')")
        Dim f = db.Autentificare("Casa")
        Try
            'ce reprezinta suma lipseste; cumparatorul se cauta dupa o parte din nume (Button19) si se alege din lista
            Dim gasiti As New List(Of String)
            ' The first Button22 click, with TextBox3 empty, must raise one message. The second
            ' click, after the text is filled in, saves. gasiti records the ComboBox4 items left
            ' by the Button19 search.
            Ui.WhenShown(Of frmChitanteAdd)(Sub(d)
                                                d.TextBox1.Text = "TCH" : d.NumericUpDown1.Value = 4101
                                                d.ComboBox4.Text = "Chitanta"
                                                d.Button19.PerformClick()
                                                gasiti.AddRange(d.ComboBox4.Items.Cast(Of String))
                                                d.ComboBox4.SelectedItem = "Cumparator Chitanta SRL"
                                                d.NumericUpDown2.Value = 250
                                                d.Button22.PerformClick()
                                                d.TextBox3.Text = "avans servicii"
                                                d.Button22.PerformClick()
                                            End Sub)
            ' Opens the add form, and the handler above fills it in.
            f.ToolStripButton12.PerformClick()
            Assert.Equal({"Cumparator Chitanta SRL"}, gasiti)
            Assert.Equal({"Introduceţi ce reprezintă valoarea încasată!"}, Ui.Messages)
            ' The saved receipt is found by series, number, buyer CIF, sum and Status 0.
            Dim nID = CInt(db.Scalar("SELECT ChitantaID FROM Chitante WHERE Serie='TCH' AND Numar=4101 AND CIF_CNP='RO4455' AND Suma=250 AND Status=0"))
            ' Column 15 of the selected row holds the receipt ID, so the list has moved to the new
            ' receipt.
            Assert.Equal(nID, CInt(f.DataGridView4.SelectedCells(15).Value))
            'incasarea intra in registrul de casa
            Assert.Equal({250D, 0D}, Rand("SELECT Incasari, Plati FROM Casa WHERE TipAct=N'Numerar cu chitanţă' AND NrAct='TCH 4101'"))
            Assert.Contains(f.DataGridView13.Rows.Cast(Of DataGridViewRow), Function(r) Convert.ToString(r.Cells(1).Value) = "TCH 4101")

            'modificarea sumei si a textului; campurile legate de chitanta trec in ea cand pleaca focusul din ele
            Ui.WhenShown(Of frmChitanteAdd)(Sub(d)
                                                d.NumericUpDown2.Focus() : d.NumericUpDown2.Value = 300
                                                d.TextBox3.Focus() : d.TextBox3.Text = "avans servicii modificat"
                                                d.Button22.Focus() : d.Button22.PerformClick()
                                            End Sub)
            ' Opens the edit form for the receipt that is still selected from the add step.
            f.ToolStripButton13.PerformClick()
            Assert.Equal(300D, CDec(db.Scalar("SELECT Suma FROM Chitante WHERE ChitantaID=" & nID)))
            Assert.Equal("avans servicii modificat", db.Scalar("SELECT Reprezentand FROM Chitante WHERE ChitantaID=" & nID))
            Assert.Equal(nID, CInt(f.DataGridView4.SelectedCells(15).Value))
            ' Still only the message from the add step, so the edit raised none.
            Assert.Single(Ui.Messages)
        Finally
            f.Close()
        End Try
    End Sub

    <Fact>
    Public Sub InvoiceIsPaidInPartByAReceiptFromTheStatement()
        Ui.Reset()
        ' The invoice header supplies the address "Bd. Carol 9". The statement row below has no
        ' address column.
        db.Scalar("INSERT INTO Facturi (Serie, Numar, Data, Chk_DataScadenta, Cumparator, NrRegCom, CIF_CNP, Sediul, Judetul, ValoareFaraTVA, ValoareTVA, Total, Chk_Chitanta, Moneda, EchivalentaLEI, Status) " &
               "VALUES ('TFS', 4201, '2024-06-03 00:00:00', 0, N'Beta Incasari SA', 'J22/9/2001', 'RO777', N'Bd. Carol 9', N'Iaşi', 1000, 190, 1190, 0, 'LEI', 1, 0)")
        db.Scalar("INSERT INTO SituatieFacturi (Serie, Numar, Data, DataScadenta, Cumparator, NrRegCom, CIF_CNP, Valoare, Achitat, Rest, Status) " &
               "VALUES ('TFS', 4201, '2024-06-03 00:00:00', '2024-07-03 00:00:00', N'Beta Incasari SA', 'J22/9/2001', 'RO777', 1190, 0, 1190, 0)")
        ' DataGridView5 and the assertions select the invoice by the statement's FacturaID.
        Dim nFacturaID = CInt(db.Scalar("SELECT FacturaID FROM SituatieFacturi WHERE Serie='TFS' AND Numar=4201"))
        Dim f = db.Autentificare("Casa")
        Try
            Selecteaza(f.DataGridView5, 11, nFacturaID)
            'chitanta vine completata cu cumparatorul si restul de plata; se incaseaza doar 400
            Dim sSuma As String = ""
            ' sSuma records what the form proposes before any change: the rest 1190, the buyer,
            ' and the address taken from Facturi.
            Ui.WhenShown(Of frmChitanteAdd)(Sub(d)
                                                sSuma = d.NumericUpDown2.Value.ToString & " " & d.ComboBox4.Text & " " & d.TextBox10.Text
                                                d.TextBox1.Text = "TCH" : d.NumericUpDown1.Value = 4202
                                                d.NumericUpDown2.Value = 400
                                                d.Button22.PerformClick()
                                            End Sub)
            f.ToolStripButton45.PerformClick()
            Assert.Empty(Ui.Messages)
            Assert.Equal("1190 Beta Incasari SA Bd. Carol 9", sSuma)
            ' After 400 is collected out of 1190, Achitat is 400 and Rest is 1190 − 400 = 790.
            ' Status becomes 1 for a partly paid invoice.
            Assert.Equal({1190D, 400D, 790D, 1D}, Rand("SELECT Valoare, Achitat, Rest, Status FROM SituatieFacturi WHERE FacturaID=" & nFacturaID))
            'situatia arata restul, iar lista incasarilor facturii chitanta
            Assert.Equal(nFacturaID, CInt(f.DataGridView5.SelectedCells(11).Value))
            ' Column 9 of the statement row is the rest.
            Assert.Equal(790D, CDec(f.DataGridView5.SelectedCells(9).Value))
            Dim incasari = f.DataGridView14.Rows.Cast(Of DataGridViewRow).Where(Function(r) Not r.IsNewRow).ToList()
            Assert.Single(incasari)
            Dim c = incasari(0).Cells
            ' Collection columns 0–2 are type, number and series, and column 7 is the value.
            Assert.Equal({"Numerar cu chitanţă", "4202", "TCH"}, {c(0).Value, c(1).Value, c(2).Value})
            Assert.Equal(400D, CDec(c(7).Value))
        Finally
            f.Close()
        End Try
    End Sub

    <Fact>
    Public Sub SupplierInvoiceIsPaidInCashAndByBank()
        Ui.Reset()
        ' The invoice totals 595 with nothing paid yet, so the whole 595 is the rest.
        db.Scalar("INSERT INTO FacturiFurnizori (Serie, Numar, Data, Chk_DataScadenta, Furnizor, CIF_CUI, ValoareFaraTVA, ValoareTVA, Total, Moneda, EchivalentaLEI, Valoare, Achitat, Rest, Status) " &
               "VALUES ('TFF', 4301, '2024-06-04 00:00:00', 0, N'Furnizor Casa SRL', 'RO9999', 500, 95, 595, 'LEI', 1, 595, 0, 595, 0)")
        Dim nFacturaID = CInt(db.Scalar("SELECT FacturaID FROM FacturiFurnizori WHERE Serie='TFF' AND Numar=4301"))
        Dim f = db.Autentificare("Casa")
        Try
            ' Column 21 of the supplier-invoice list holds FacturaID.
            Selecteaza(f.DataGridView7, 21, nFacturaID)
            'in numerar: 200 EUR la cursul 5 depasesc restul de plata, 200 LEI intra si in registrul de casa
            Ui.WhenShown(Of frmPlataAdd)(Sub(p)
                                            ' Index 0 of ComboBox1 records the payment as
                                            ' "Numerar", as the query below confirms.
                                            p.ComboBox1.SelectedIndex = 0 : p.TextBox1.Text = "12" : p.TextBox2.Text = "TDP" : p.TextBox4.Text = "plata numerar TFF"
                                            ' 200 EUR at rate 5 is 1000 LEI, above the 595 still
                                            ' owed, so this first click must be refused.
                                            p.NumericUpDown2.Value = 200 : p.ComboBox2.Text = "EUR" : p.NumericUpDown5.Value = 5
                                            p.Button22.PerformClick()
                                            ' At rate 1 the same 200 is 200 LEI, within the rest,
                                            ' and the second click saves.
                                            p.ComboBox2.Text = "LEI" : p.NumericUpDown5.Value = 1
                                            p.Button22.PerformClick()
                                        End Sub)
            f.ToolStripButton52.PerformClick()
            Assert.Equal({"Valoarea plăţii este mai mare decât restul de plată din valoarea facturii (maxim 595,00 LEI)!"}, Ui.Messages)
            ' Valoare 200, EchivalentaLei 1 and Total 200 × 1 = 200.
            Assert.Equal({200D, 1D, 200D}, Rand("SELECT Valoare, EchivalentaLei, Total FROM Plati WHERE FacturaID=" & nFacturaID & " AND ModalitateDePlata=N'Numerar'"))
            ' A cash payment goes to the Plati side of the register as "TDP 12", series then
            ' number.
            Assert.Equal({0D, 200D}, Rand("SELECT Incasari, Plati FROM Casa WHERE TipAct=N'Numerar' AND NrAct='TDP 12'"))
            Assert.Contains(f.DataGridView13.Rows.Cast(Of DataGridViewRow), Function(r) Convert.ToString(r.Cells(1).Value) = "TDP 12")

            'prin banca: restul de 395 LEI, fara rand in registrul de casa
            Ui.WhenShown(Of frmPlataAdd)(Sub(p)
                                            ' Index 1 is "Ordin de plată". The value is left as
                                            ' the form proposes it, which must be the rest: 595 −
                                            ' 200 = 395.
                                            p.ComboBox1.SelectedIndex = 1 : p.TextBox1.Text = "4302" : p.TextBox4.Text = "rest prin banca"
                                            p.Button22.PerformClick()
                                        End Sub)
            f.ToolStripButton52.PerformClick()
            Assert.Single(Ui.Messages)
            Assert.Equal(395D, CDec(db.Scalar("SELECT Total FROM Plati WHERE FacturaID=" & nFacturaID & " AND ModalitateDePlata=N'Ordin de plată' AND Numar='4302'")))
            ' The bank payment writes no register row with this number.
            Assert.Equal(0, CInt(db.Scalar("SELECT COUNT(*) FROM Casa WHERE NrAct LIKE '%4302'")))
            ' 200 + 395 = 595 paid, leaving 0.
            Assert.Equal({595D, 0D}, Rand("SELECT Achitat, Rest FROM FacturiFurnizori WHERE FacturaID=" & nFacturaID))
        Finally
            f.Close()
        End Try
    End Sub

    <Fact>
    Public Sub CollectionWithAReceiptIsDeletedAndTheInvoiceOwesItAgain()
        Ui.Reset()
        ' The statement shows 2380 invoiced, 1380 paid and 1000 left, with Status 1.
        db.Scalar("INSERT INTO SituatieFacturi (Serie, Numar, Data, DataScadenta, Cumparator, NrRegCom, CIF_CNP, Valoare, Achitat, Rest, Status) " &
               "VALUES ('TFS', 4601, '2024-06-14 00:00:00', '2024-07-14 00:00:00', N'Delta Incasari SRL', 'J3/4/2005', 'RO666', 2380, 1380, 1000, 1)")
        Dim nFacturaID = CInt(db.Scalar("SELECT FacturaID FROM SituatieFacturi WHERE Serie='TFS' AND Numar=4601"))
        db.Scalar("INSERT INTO Chitante (Serie, Numar, Data, Cumparator, NrRegCom, CIF_CNP, Sediul, Judetul, Suma, Moneda, EchivalentaLEI, Reprezentand, Status) " &
               "VALUES ('TCH', 4602, '2024-06-15 00:00:00', N'Delta Incasari SRL', 'J3/4/2005', 'RO666', N'Str. Mică 2', N'Alba', 1380, 'LEI', 1, N'factura 4601', 0)")
        ' The 1380 collection is tied to receipt TCH 4602 by number and series.
        db.Scalar("INSERT INTO Incasari (FacturaID, TipIncasare, Numar, Serie, Data, Valoare, Moneda, EchivalentaLei, Total, Observatii) " &
               "VALUES (@p0, N'Numerar cu chitanţă', '4602', 'TCH', '2024-06-15 00:00:00', 1380, 'LEI', 1, 1380, N'factura 4601')", nFacturaID)
        Dim f = db.Autentificare("Casa")
        Try
            'incasarea facuta cu chitanta se sterge: factura are iar de plata tot, chitanta se anuleaza
            Selecteaza(f.DataGridView5, 11, nFacturaID)
            ' The collection is picked by its number, column 1 of DataGridView14, in the list now
            ' showing the selected invoice.
            Selecteaza(f.DataGridView14, 1, "4602")
            ' Answers Yes to the delete confirmation.
            Ui.MessageAnswer = DialogResult.Yes
            f.ToolStripButton47.PerformClick()
            ' The confirmation names the collection as number/date (dd.MM.yyyy) - series.
            Assert.Equal({"Doriţi să ştergeţi încasarea '4602/15.06.2024 - TCH'?"}, Ui.Messages)
            Assert.Equal({0D, 2380D}, Rand("SELECT Achitat, Rest FROM SituatieFacturi WHERE FacturaID=" & nFacturaID))
            Assert.Equal(2380D, CDec(f.DataGridView5.SelectedCells(9).Value))
            Assert.Equal(0, CInt(db.Scalar("SELECT COUNT(*) FROM Incasari WHERE FacturaID=" & nFacturaID)))
            ' Status 1 on the receipt marks it as cancelled after its collection is deleted.
            Assert.Equal(1, CInt(db.Scalar("SELECT Status FROM Chitante WHERE Serie='TCH' AND Numar=4602")))
        Finally
            f.Close()
        End Try
    End Sub

    <Fact>
    Public Sub SupplierPaymentValueIsEditedWithItsTotal()
        Ui.Reset()
        db.Scalar("INSERT INTO FacturiFurnizori (Serie, Numar, Data, Chk_DataScadenta, Furnizor, CIF_CUI, ValoareFaraTVA, ValoareTVA, Total, Moneda, EchivalentaLEI, Valoare, Achitat, Rest, Status) " &
               "VALUES ('TFF', 4701, '2024-06-16 00:00:00', 0, N'Furnizor Modificat SRL', 'RO9898', 1680.67, 319.33, 2000, 'LEI', 1, 2000, 1200, 800, 1)")
        Dim nFacturaID = CInt(db.Scalar("SELECT FacturaID FROM FacturiFurnizori WHERE Serie='TFF' AND Numar=4701"))
        db.Scalar("INSERT INTO Plati (FacturaID, ModalitateDePlata, Data, Numar, Serie, Reprezentand, Valoare, Moneda, EchivalentaLei, Total, Observatii) " &
               "VALUES (@p0, N'Numerar', '2024-06-16 00:00:00', '4702', 'TDP', N'plata numerar TFF', 1200, 'LEI', 1, 1200, '')", nFacturaID)
        Dim f = db.Autentificare("Casa")
        Try
            'valoarea platii creste; totalul ei in LEI si restul facturii o urmeaza
            Selecteaza(f.DataGridView7, 21, nFacturaID)
            Ui.WhenShown(Of frmPlataAdd)(Sub(p)
                                            ' Focus is set before the change so the value is
                                            ' committed when Button22 takes focus.
                                            p.NumericUpDown2.Focus() : p.NumericUpDown2.Value = 1350
                                            p.Button22.Focus() : p.Button22.PerformClick()
                                        End Sub)
            f.ToolStripButton53.PerformClick()
            Assert.Empty(Ui.Messages)
            ' At rate 1, Total follows Valoare: 1350 × 1 = 1350.
            Assert.Equal({1350D, 1350D}, Rand("SELECT Valoare, Total FROM Plati WHERE FacturaID=" & nFacturaID))
            ' Achitat becomes 1350, and Rest becomes 2000 − 1350 = 650.
            Assert.Equal({1350D, 650D}, Rand("SELECT Achitat, Rest FROM FacturiFurnizori WHERE FacturaID=" & nFacturaID))
        Finally
            f.Close()
        End Try
    End Sub

    <Fact>
    Public Sub ReceiptIsPrinted()
        Ui.Reset()
        db.Scalar("INSERT INTO Chitante (Serie, Numar, Data, Cumparator, NrRegCom, CIF_CNP, Sediul, Judetul, Suma, Moneda, EchivalentaLEI, Reprezentand, Status) " &
               "VALUES ('TCH', 4401, '2024-06-05 00:00:00', N'Tipar Chitanta SRL', 'J5/5/2005', 'RO5544', N'Str. Mare 5', N'Alba', 321, 'LEI', 1, N'marfa livrata', 0)")
        Dim f = db.Autentificare("Casa")
        Try
            ' Column 1 of DataGridView4 is the receipt number.
            Selecteaza(f.DataGridView4, 1, 4401)
            ' The printed page is identified by the buyer's name, and the test searches that text.
            Dim s = Tipareste(Of frmChitanteTip)(Sub() f.ToolStripButton15.PerformClick(), Sub(p) p.ToolStripButton1.PerformClick(), "Tipar Chitanta SRL")
            Assert.Contains("Am primit de la: Tipar Chitanta SRL DEMO, CIF/CUI/CNP: RO5544, Nr. ORC: J5/5/2005", s)
            ' Amounts are printed with two decimals and a comma: 321 gives "321,00".
            Assert.Contains("Suma de: 321,00", s)
            Assert.Contains("marfa livrata", s)
            Assert.Empty(Ui.Messages)
        Finally
            f.Close()
        End Try
    End Sub

    <Fact>
    Public Sub InvoiceCollectionsArePrinted()
        Ui.Reset()
        db.Scalar("INSERT INTO SituatieFacturi (Serie, Numar, Data, DataScadenta, Cumparator, NrRegCom, CIF_CNP, Valoare, Achitat, Rest, Status) " &
               "VALUES ('TFI', 4501, '2024-06-06 00:00:00', '2024-07-06 00:00:00', N'Gama Incasari SRL', 'J1/2/2003', 'RO888', 500, 350, 150, 1)")
        Dim nFacturaID = CInt(db.Scalar("SELECT FacturaID FROM SituatieFacturi WHERE Serie='TFI' AND Numar=4501"))
        ' Two collections of 200 + 150 = 350, equal to the statement's Achitat.
        db.Scalar("INSERT INTO Incasari (FacturaID, TipIncasare, Numar, Serie, Data, Valoare, Moneda, EchivalentaLei, Total, Observatii) VALUES " &
               "(@p0, N'Ordin de plată', '4502', 'OPX', '2024-06-07 00:00:00', 200, 'LEI', 1, 200, N'prima transa'), " &
               "(@p0, N'Numerar cu chitanţă', '4503', 'TCH', '2024-06-08 00:00:00', 150, 'LEI', 1, 150, N'a doua transa')", nFacturaID)
        Dim f = db.Autentificare("Casa")
        Try
            Selecteaza(f.DataGridView5, 11, nFacturaID)
            ' The collections page is identified by the invoice's number/date and series.
            Dim s = Tipareste(Of frmIncasariTip)(Sub() f.ToolStripButton46.PerformClick(), Sub(p) p.ToolStripButton1.PerformClick(), "4501/06.06.2024 seria TFI")
            ' \s+ absorbs the variable column spacing of the layout text.
            Assert.Matches("4502\s+OPX\s+07.06.2024\s+200,00", s)
            Assert.Matches("4503\s+TCH\s+08.06.2024\s+150,00", s)
            Assert.Empty(Ui.Messages)
        Finally
            f.Close()
        End Try
    End Sub

    <Fact>
    Public Sub CashRegisterOfADayIsPrinted()
        Ui.Reset()
        ' One row on the day before the printed day (+1000), then +250 and −100 on the printed day
        ' itself.
        db.Scalar("INSERT INTO Casa (TipAct, NrAct, Data, Explicatii, Incasari, Plati) VALUES (N'Numerar cu chitanţă', 'TRC 1', '2001-03-09 00:00:00', N'sold adus', 1000, 0), " &
               "(N'Numerar cu chitanţă', 'TRC 2', '2001-03-10 00:00:00', N'incasare registru', 250, 0), (N'Numerar', 'TRC 3', '2001-03-10 00:00:00', N'plata registru', 0, 100)")
        Dim f = db.Autentificare("Casa")
        Try
            Dim s = Tipareste(Of frmRegistruDeCasaTip)(Sub() f.ToolStripButton43.PerformClick(),
                                                       Sub(p)
                                                           ' The preview's date comes from the one
                                                           ' DateTimePicker hosted in its ToolStrip. Single
                                                           ' fails if there are none or several.
                                                           p.ToolStrip1.Items.OfType(Of ToolStripControlHost).Select(Function(h) h.Control).OfType(Of DateTimePicker).Single().Value = #3/10/2001#
                                                           p.ToolStripButton1.PerformClick()
                                                       End Sub, "incasare registru")
            'soldul zilei precedente (1000), incasarea si plata zilei, soldul final
            Assert.Contains("TRC 2", s)
            Assert.Contains("TRC 3", s)
            Assert.Contains("plata registru", s)
            ' The day's receipts total 250.
            Assert.Matches("TOTAL\s+250", s)
            ' The previous day's row is not listed, but its 1000 carries into the balance.
            Assert.DoesNotContain("sold adus", s)
            ' 1000 carried over + 250 − 100 = 1150.
            Assert.Matches("SOLD FINAL\s+1150", s)
            Assert.Empty(Ui.Messages)
        Finally
            f.Close()
        End Try
    End Sub

    <Fact>
    Public Sub CashRegisterOfABusyDayIsPrintedOnTwoPages()
        Ui.Reset()
        'treizeci de incasari de 1..30 lei: 32 de randuri cu TOTAL si SOLD FINAL, 25 pe pagina
        db.Scalar("INSERT INTO Casa (TipAct, NrAct, Data, Explicatii, Incasari, Plati) VALUES " &
               String.Join(", ", Enumerable.Range(1, 30).Select(Function(i) "(N'Numerar cu chitanţă', 'TRL " & i & "', '2001-05-15 00:00:00', N'zi lunga " & i & "', " & i & ", 0)")))
        Dim f = db.Autentificare("Casa")
        Try
            Dim s = Tipareste(Of frmRegistruDeCasaTip)(Sub() f.ToolStripButton43.PerformClick(),
                                                       Sub(p)
                                                           p.ToolStrip1.Items.OfType(Of ToolStripControlHost).Select(Function(h) h.Control).OfType(Of DateTimePicker).Single().Value = #5/15/2001#
                                                           p.ToolStripButton1.PerformClick()
                                                       End Sub, "zi lunga 30")
            ' pdftotext separates pages with a form feed, ChrW(12). Exactly two pages must carry
            ' the title.
            Assert.Equal(2, s.Split(ChrW(12)).Count(Function(x) x.Contains("REGISTRU DE CASA")))
            'a doua pagina iese la aceeasi scara ca prima: titlul incepe in acelasi loc
            Dim dosar = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.UserProfile), "PDF")
            ' The newest PDF in the folder whose text contains the day's last row, which is the
            ' file just printed.
            Dim pdf = Directory.GetFiles(dosar, "*.pdf").OrderByDescending(Function(x) File.GetLastWriteTime(x)).First(Function(x) Text("pdftotext", """" & x & """ -").Contains("zi lunga 30"))
            ' With -bbox each word becomes a line carrying its xMin, yMin, xMax and yMax. Cutting
            ' each "REGISTRU" line at yMin keeps only its horizontal start, so the two pages'
            ' titles compare by x position alone.
            Dim titluri = Text("pdftotext", "-bbox """ & pdf & """ -").Split(ChrW(10)).Where(Function(l) l.Contains(">REGISTRU<")).Select(Function(l) l.Remove(l.IndexOf("yMin"))).ToArray()
            Assert.Equal(titluri(0), titluri(1))
            ' Row 26 falls past the first 25 lines, so it appears on the second page with its
            ' order number.
            Assert.Matches("26\.\s+CH\s+TRL 26\s+zi lunga 26\s+26,00", s)
            ' 1 + 2 + … + 30 = 30 × 31 / 2 = 465.
            Assert.Matches("TOTAL\s+465", s)
            ' Only the final-balance label is checked, not its value, because Casa rows from
            ' earlier dates, added by other tests on the same database, can count toward it.
            Assert.Contains("SOLD FINAL", s)
            Assert.Empty(Ui.Messages)
        Finally
            f.Close()
        End Try
    End Sub

    <Fact>
    Public Sub CashInOrderIsPrintedAndExportedToPdf()
        Ui.Reset()
        db.Scalar("INSERT INTO Casa (TipAct, NrAct, Data, Explicatii, Incasari, Plati) VALUES (N'Numerar cu chitanţă', 'TDI 1', '2001-04-02 00:00:00', N'incasare dispozitie', 123.45, 0)")
        ' A unique file in the temp folder, so runs do not overwrite each other. File.Delete in
        ' Finally does not throw if the file was never written.
        Dim sFisier = Path.Combine(Path.GetTempPath(), "ixmeLia-di-" & Guid.NewGuid().ToString("N") & ".pdf")
        Dim sTiparit As String = ""
        Dim f = db.Autentificare("Casa")
        Try
            Selecteaza(f.DataGridView13, 1, "TDI 1")
            'casierul lipseste; apoi exportul PDF si tiparirea (inchiderea previzualizarii inchide si dispozitia)
            Ui.WhenShown(Of frmDispozitieDeIncasare)(Sub(d)
                                                         ' The first click, with no cashier entered, must
                                                         ' give the cashier message.
                                                         d.Button22.PerformClick()
                                                         d.ComboBox1.Text = "Casier Dispozitie" : d.TextBox1.Text = "RX" : d.TextBox2.Text = "112233" : d.TextBox3.Text = "casier"
                                                         ' Sets the path the next file dialog returns, for
                                                         ' the export that Button1 starts.
                                                         Ui.WhenFileDialog(sFisier)
                                                         d.Button1.PerformClick()
                                                         ' Printing runs inside this handler, while the order
                                                         ' form is still open. The preview opens from
                                                         ' Button22.
                                                         sTiparit = Tipareste(Of frmDispozitieDeIncasareTip)(Sub() d.Button22.PerformClick(), Sub(p) p.ToolStripButton1.PerformClick(), "incasare dispozitie")
                                                         ' Closing the preview can already dispose the order
                                                         ' form, so Close is called only if it still exists.
                                                         If Not d.IsDisposed Then d.Close()
                                                     End Sub)
            f.ToolStripButton41.PerformClick()
            ' Only the first message is checked. If the file is missing, the messages are listed
            ' in the failure text below.
            Assert.Equal("Introduceți numele și prenumele casierului!", Ui.Messages(0))
            Assert.Contains("Casier Dispozitie", sTiparit)
            Assert.Contains("123,45 LEI", sTiparit)
            Assert.True(File.Exists(sFisier), String.Join(vbLf, Ui.Messages))
            ' The exported file is read as plain text, without -layout.
            Dim s = Text("pdftotext", """" & sFisier & """ -")
            Assert.Contains("DISPOZIȚIE DE ÎNCASARE CĂTRE CASIERIE DEMO", s)
            Assert.Contains("Numele și prenumele: Casier Dispozitie", s)
            Assert.Contains("Suma (în cifre): 123,45 LEI", s)
            Assert.Contains("Scopul încasării: incasare dispozitie", s)
            ' The cashier's name is followed by the identity document series and number in
            ' brackets.
            Assert.Contains("Casier Dispozitie (RX 112233)", s)
        Finally
            f.Close()
            File.Delete(sFisier)
        End Try
    End Sub

    <Fact>
    Public Sub CashOutOrderIsPrintedAndExportedToPdf()
        Ui.Reset()
        db.Scalar("INSERT INTO Casa (TipAct, NrAct, Data, Explicatii, Incasari, Plati) VALUES (N'Numerar', 'TDP 5', '2001-04-03 00:00:00', N'plata dispozitie', 0, 80.5)")
        ' A unique temp path, as in the cash-in test, deleted in Finally.
        Dim sFisier = Path.Combine(Path.GetTempPath(), "ixmeLia-dp-" & Guid.NewGuid().ToString("N") & ".pdf")
        Dim sTiparit As String = ""
        Dim f = db.Autentificare("Casa")
        Try
            Selecteaza(f.DataGridView13, 1, "TDP 5")
            'actul de identitate al beneficiarului lipseste; apoi exportul PDF si tiparirea
            Ui.WhenShown(Of frmDispozitieDePlata)(Sub(d)
                                                      d.ComboBox1.Text = "Casier Dispozitie" : d.TextBox1.Text = "RX" : d.TextBox2.Text = "112233"
                                                      d.ComboBox2.Text = "Beneficiar Plata" : d.TextBox3.Text = "delegat"
                                                      ' Clicked with the beneficiary's identity document
                                                      ' still empty, so one message is expected.
                                                      d.Button22.PerformClick()
                                                      ' Index 1 of ComboBox3 is the identity-card type
                                                      ' printed as "Carte de identitate". TextBox6 is its
                                                      ' series and TextBox4 its number.
                                                      d.ComboBox3.SelectedIndex = 1 : d.TextBox6.Text = "IF" : d.TextBox4.Text = "445566"
                                                      Ui.WhenFileDialog(sFisier)
                                                      d.Button1.PerformClick()
                                                      sTiparit = Tipareste(Of frmDispozitieDePlataTip)(Sub() d.Button22.PerformClick(), Sub(p) p.ToolStripButton1.PerformClick(), "plata dispozitie")
                                                      ' Closing the preview may already have disposed the
                                                      ' order form.
                                                      If Not d.IsDisposed Then d.Close()
                                                  End Sub)
            f.ToolStripButton42.PerformClick()
            Assert.Equal("Introduceți actul de identitate beneficiarului!", Ui.Messages(0))
            Assert.Contains("Beneficiar Plata", sTiparit)
            Assert.Contains("80,50 LEI", sTiparit)
            Assert.True(File.Exists(sFisier), String.Join(vbLf, Ui.Messages))
            Dim s = Text("pdftotext", """" & sFisier & """ -")
            Assert.Contains("DISPOZIȚIE DE PLATĂ CĂTRE CASIERIE DEMO", s)
            Assert.Contains("Numele și prenumele: Beneficiar Plata", s)
            Assert.Contains("Suma (în cifre): 80,50 LEI", s)
            Assert.Contains("Scopul plăţii: plata dispozitie", s)
            ' The beneficiary's document prints as type, series and number.
            Assert.Contains("Carte de identitate seria: IF nr. 445566", s)
        Finally
            f.Close()
            File.Delete(sFisier)
        End Try
    End Sub
End Class
