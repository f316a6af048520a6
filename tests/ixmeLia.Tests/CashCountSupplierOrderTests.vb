Imports System.Data.SqlClient
Imports ixmeLia.My

'Monetarele, facturile furnizorilor cu platile lor si comenzile client din tabul lor al ferestrei principale: editorul se
'deschide din butonul tabului, se completeaza si se salveaza prin butoanele lui; se citesc baza de date si lista tabului
<Collection("Database")>
Public Class CashCountSupplierOrderTests
    Implements IDisposable

    Private ReadOnly db As DatabaseFixture
    'setarile pe care fereastra de autentificare le salveaza; se refac dupa fiecare test
    Private ReadOnly setari As New SetariAutentificare

    Public Sub New(fixture As DatabaseFixture)
        db = fixture
    End Sub

    ''' <summary>
    ''' xUnit builds a new instance for each test, so the settings are restored once per test.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        setari.Refa()
    End Sub

    'Primul rand al interogarii
    Private Function Rand(sql As String) As Object()
        ' Opens a new connection per call and returns Nothing when the query yields no row. An
        ' INSERT therefore returns Nothing, and indexing a missing row fails.
        Using conn As New SqlConnection(db.ConnectionString), cmd As New SqlCommand(sql, conn)
            conn.Open()
            Using r = cmd.ExecuteReader()
                If Not r.Read() Then Return Nothing
                Dim valori(r.FieldCount - 1) As Object
                r.GetValues(valori)
                Return valori
            End Using
        End Using
    End Function

    'Autentificare ca administrator nou, prin fereastra de autentificare; intoarce fereastra principala
    Private Function Autentificare(sUtilizator As String) As frmMain
        ' Each test creates its own administrator, with a password encrypted by RC4.Encrypt and
        ' SchimbaParola 0, then logs in through the login window.
        Rand("INSERT INTO Utilizatori (Utilizator, Parola, TipUtilizator, SchimbaParola) VALUES ('" & sUtilizator & "', '" &
             RC4.Encrypt("parola1", "RC4_KEY_PLACEHOLDER") & "', N'Administrator', 0)")
        Return db.Autentificare(sUtilizator)
    End Function

    <Fact>
    Public Sub CashCountIsAddedEditedAndCancelledFromItsTab()
        Ui.Reset()
        ' Today at midnight, so the seeded cash count number 942 falls in the current year and
        ' clashes with the edit below.
        Dim sAzi As String = Format(Now, "yyyy-MM-dd") & " 00:00:00"
        Rand("INSERT INTO Monetare (Status, Serie, Numar, Data, Total) VALUES (0, 'TM', 942, '" & sAzi & "', 1)")
        Dim f = Autentificare("Casier")
        Try
            'seria goala e refuzata; apoi 2 x 200 LEI si 3 x 50 bani
            Ui.WhenShown(Of frmMonetarAdd)(Sub(d)
                                              d.TextBox1.Text = ""
                                              d.Button22.PerformClick()
                                              d.TextBox1.Text = "TM" : d.NumericUpDown1.Value = 41 : d.TextBox2.Text = "Magazin T" : d.TextBox3.Text = "Casa T"
                                              d.NumericUpDown3.Value = 2 : d.NumericUpDown9.Value = 3
                                              d.Button22.PerformClick()
                                          End Sub)
            f.ToolStripButton36.PerformClick()
            Assert.Equal({"Introduceţi seria monetarului!"}, Ui.Messages)
            ' The first four values, as Decimal, trace the entries: 2 x 200 LEI = 400, 3 x 50 bani
            ' = 1.5, Total = 401.5 and Status 0.
            Dim m = Rand("SELECT Status, Total200LEI, Total50Bani, Total, MonetarID FROM Monetare WHERE Serie='TM' AND Numar=41")
            Assert.Equal({0, 400, 1.5D, 401.5D}, m.Take(4).Select(Function(v) CDec(v)))
            'monetarul adaugat ramane singurul selectat in lista, sub cel cu numarul 942
            Assert.Equal(CInt(m(4)), CInt(f.DataGridView1.SelectedCells(28).Value))

            'numarul altui monetar din acelasi an e refuzat; apoi inca 5 x 1 LEU
            Ui.Reset()
            Ui.WhenShown(Of frmMonetarAdd)(Sub(d)
                                              ' Number 942 is refused for the same series and
                                              ' year. Back on 41, adding 5 x 1 LEU gives 400 + 5 +
                                              ' 1.5 = 406.5, while the 200 LEI count stays 2.
                                              d.NumericUpDown1.Value = 942
                                              d.Button22.PerformClick()
                                              d.NumericUpDown1.Value = 41 : d.NumericUpDown8.Value = 5
                                              d.Button22.PerformClick()
                                          End Sub)
            f.ToolStripButton37.PerformClick()
            Assert.Equal({"Numărul şi seria monetarului au mai fost folosite în anul " & Now.Year & "!"}, Ui.Messages)
            Assert.Equal({2, 5, 406.5D}, Rand("SELECT Buc200LEI, Buc1LEU, Total FROM Monetare WHERE MonetarID=" & CInt(m(4))).Select(Function(v) CDec(v)))

            'anularea, apoi a doua anulare a aceluiasi monetar
            Ui.Reset() : Ui.MessageAnswer = DialogResult.Yes
            ' With Yes answered, the first cancel sets Status 1. The second click finds the count
            ' already cancelled and only reports it.
            f.ToolStripButton38.PerformClick()
            Assert.Equal(1, CInt(Rand("SELECT Status FROM Monetare WHERE MonetarID=" & CInt(m(4)))(0)))
            f.ToolStripButton38.PerformClick()
            Assert.Equal("Monetarul este deja anulat!", Ui.Messages.Last())
        Finally
            f.Close()
        End Try
    End Sub

    <Fact>
    Public Sub SupplierInvoiceFollowsItsPayments()
        Ui.Reset()
        Dim f = Autentificare("Contabil")
        Try
            'furnizorul gol e refuzat; factura de 1000 + 190 T.V.A. in LEI
            Ui.WhenShown(Of frmFacturiFurnizoriAdd)(Sub(d)
                                                       ' The series is filled but the supplier is empty,
                                                       ' which gives the only expected message.
                                                       d.TextBox1.Text = "SF"
                                                       d.Button22.PerformClick()
                                                       d.NumericUpDown1.Value = 7 : d.ComboBox4.Text = "Furnizor Unu SRL" : d.TextBox7.Text = "RO55"
                                                       ' Value 1000 plus T.V.A. 190 gives Valoare 1190 and
                                                       ' Rest 1190, with Status 0 while nothing is paid.
                                                       d.NumericUpDown2.Value = 1000 : d.NumericUpDown3.Value = 190
                                                       d.Button22.PerformClick()
                                                   End Sub)
            f.ToolStripButton48.PerformClick()
            Assert.Equal({"Introduceţi denumirea furnizorului!"}, Ui.Messages)
            Dim nFacturaID = CInt(Rand("SELECT FacturaID FROM FacturiFurnizori WHERE Serie='SF' AND Numar=7")(0))
            ' Rereads the invoice each time it is called, so every step below sees the current
            ' Valoare, Achitat, Rest and Status.
            Dim Situatie = Function() Rand("SELECT Valoare, Achitat, Rest, Status FROM FacturiFurnizori WHERE FacturaID=" & nFacturaID).Select(Function(v) CDec(v))
            Assert.Equal({1190D, 0D, 1190D, 0D}, Situatie())
            ' Saving the invoice must have created exactly one supplier row for this name and CIF.
            Assert.Equal(1, CInt(Rand("SELECT COUNT(*) FROM Furnizori WHERE Denumire=N'Furnizor Unu SRL' AND CIF_CUI='RO55'")(0)))
            Assert.Equal(nFacturaID, CInt(f.DataGridView7.SelectedCells(21).Value))

            'o plata de 500 LEI: achitat si restul din lista urmeaza platile
            Ui.WhenShown(Of frmPlataAdd)(Sub(p)
                                            ' A payment of 500 gives Achitat 500 and Rest 1190 -
                                            ' 500 = 690, with Status 1 for a partly paid invoice.
                                            ' Column 16 of the selected row must show the same
                                            ' rest.
                                            p.ComboBox1.SelectedIndex = 1 : p.TextBox1.Text = "55" : p.TextBox4.Text = "avans"
                                            p.NumericUpDown2.Value = 500
                                            p.Button22.PerformClick()
                                        End Sub)
            f.ToolStripButton52.PerformClick()
            Assert.Equal({1190D, 500D, 690D, 1D}, Situatie())
            Assert.Equal(690D, CDec(f.DataGridView7.SelectedCells(16).Value))

            'valoarea marita la modificare mareste restul
            Ui.WhenShown(Of frmFacturiFurnizoriAdd)(Sub(d)
                                                       ' Raising T.V.A. from 190 to 200 gives Valoare 1200
                                                       ' and Rest 1200 - 500 = 700.
                                                       d.NumericUpDown3.Value = 200
                                                       d.Button22.PerformClick()
                                                   End Sub)
            f.ToolStripButton49.PerformClick()
            Assert.Equal({1200D, 500D, 700D, 1D}, Situatie())

            'restul platit: factura achitata
            Ui.WhenShown(Of frmPlataAdd)(Sub(p)
                                            ' The amount is left as the dialog fills it. Achitat
                                            ' reaching 1200 and Status 2 show that it held the
                                            ' remaining 700.
                                            p.ComboBox1.SelectedIndex = 1 : p.TextBox1.Text = "56" : p.TextBox4.Text = "rest"
                                            p.Button22.PerformClick()
                                        End Sub)
            f.ToolStripButton52.PerformClick()
            Assert.Equal({1200D, 1200D, 0D, 2D}, Situatie())

            'aceeasi serie si acelasi numar la acelasi furnizor sunt refuzate
            Ui.Reset()
            Ui.WhenShown(Of frmFacturiFurnizoriAdd)(Sub(d)
                                                       ' Same series, number and supplier is refused on
                                                       ' save. Button23 then leaves the dialog, so the
                                                       ' refusal is the only message.
                                                       d.TextBox1.Text = "SF" : d.NumericUpDown1.Value = 7 : d.ComboBox4.Text = "Furnizor Unu SRL" : d.TextBox7.Text = "RO55"
                                                       d.NumericUpDown2.Value = 10
                                                       d.Button22.PerformClick()
                                                       d.Button23.PerformClick()
                                                   End Sub)
            f.ToolStripButton48.PerformClick()
            Assert.Equal({"Numărul şi seria facturii au mai fost înregistrate pentru furnizorul 'Furnizor Unu SRL'!"}, Ui.Messages)

            'stergerea facturii sterge si platile ei
            Ui.MessageAnswer = DialogResult.Yes
            ' Deleting the selected invoice with Yes must remove its payments as well.
            f.ToolStripButton50.PerformClick()
            Assert.Equal(0, CInt(Rand("SELECT COUNT(*) FROM FacturiFurnizori WHERE FacturaID=" & nFacturaID)(0)))
            Assert.Equal(0, CInt(Rand("SELECT COUNT(*) FROM Plati WHERE FacturaID=" & nFacturaID)(0)))
        Finally
            f.Close()
        End Try
    End Sub

    <Fact>
    Public Sub CustomerOrderLinesAreSavedWithTheOrder()
        Ui.Reset()
        Dim f = Autentificare("Vanzator")
        Try
            'doua produse prin fereastra lor; cumparatorul gol e refuzat si comanda ramane deschisa
            Dim Produs = Sub(sDenumire As String, dCantitate As Decimal, dPret As Decimal)
                             ' Queues the product window's answers. It is called inside the order
                             ' window's handler, just before the click that opens the product
                             ' window.
                             Ui.WhenShown(Of frmCCAddProdus)(Sub(p)
                                                                p.ComboBox2.Text = sDenumire : p.ComboBox1.Text = "buc"
                                                                p.NumericUpDown1.Value = dCantitate : p.NumericUpDown2.Value = dPret
                                                                p.Button2.PerformClick()
                                                            End Sub)
                         End Sub
            Ui.WhenShown(Of frmCCAdd)(Sub(d)
                                         ' 2 x 12.5 = 25 and 3 x 4 = 12, so two lines totalling
                                         ' 37.
                                         Produs("Masa", 2, 12.5D)
                                         d.btnAdauga.PerformClick()
                                         Produs("Scaun", 3, 4D)
                                         d.btnAdauga.PerformClick()
                                         ' The first save has no buyer and is refused, which
                                         ' leaves the order window open for the second, complete
                                         ' save.
                                         d.Button1.PerformClick()
                                         d.ComboBox2.Text = "Client CC SRL" : d.TextBox7.Text = "RO11" : d.TextBox8.Text = "Str. Mare 1" : d.ComboBox3.Text = "Cluj"
                                         d.Button1.PerformClick()
                                     End Sub)
            f.ToolStripButton23.PerformClick()
            Assert.Equal({"Introduceţi denumirea/numele cumpărătorului!"}, Ui.Messages)
            Dim nComandaID = CInt(Rand("SELECT ComandaClientID FROM ComenziClient WHERE Cumparator=N'Client CC SRL'")(0))
            Dim Produse = Function() Rand("SELECT COUNT(*), SUM(Valoare) FROM ProduseCC WHERE ComandaClientID=" & nComandaID).Select(Function(v) CDec(v))
            Assert.Equal({2D, 37D}, Produse())

            'la modificare cumparatorul se vede, iar produsele salvate inlocuiesc produsele vechi
            Dim sCumparator As String = Nothing
            Ui.Reset() : Ui.MessageAnswer = DialogResult.Yes
            Ui.WhenShown(Of frmCCAdd)(Sub(d)
                                         sCumparator = d.ComboBox2.Text
                                         ' Removing one line and saving must leave only the 3 x 4
                                         ' line, so the saved lines replace the old ones (count 1,
                                         ' sum 12).
                                         d.btnSterge.PerformClick()
                                         d.Button1.PerformClick()
                                     End Sub)
            ' The order row is found by the ID in column 16, and setting CurrentCell selects it
            ' for the edit button.
            Dim rComanda = f.DataGridView17.Rows.Cast(Of DataGridViewRow).Single(Function(r) CInt(r.Cells(16).Value) = nComandaID)
            f.DataGridView17.CurrentCell = rComanda.Cells(1)
            f.ToolStripButton24.PerformClick()
            Assert.Equal("Client CC SRL", sCumparator)
            Assert.Equal({1D, 12D}, Produse())

            'comanda salvata prin Import.InsertComenziClient pastreaza adresa intreaga a cumparatorului
            Dim sSediu = "Str. Mihai Viteazul nr. 125, bl. A4, sc. 2, ap. 31, Cluj-Napoca"
            ' Calls the insert directly with an address full of commas. Sediul must come back as
            ' the whole string.
            Import.InsertComenziClient("Comandă nouă", 9402, Today.ToString("dd.MM.yyyy"), False, "", "Client Adresa SRL", "", "RO12", sSediu, "Cluj", "", "", 10, "")
            Assert.Equal(sSediu, Rand("SELECT Sediul FROM ComenziClient WHERE Cumparator=N'Client Adresa SRL'")(0))
        Finally
            f.Close()
        End Try
    End Sub
End Class
