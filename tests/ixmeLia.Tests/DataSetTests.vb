
'TableAdapter-ele nomenclatoarelor pe baza de date: cautarea, inserarea citita inapoi si concurenta optimista
<Collection("Database")>
Public Class DataSetTests

    Private ReadOnly db As DatabaseFixture

    Public Sub New(fixture As DatabaseFixture)
        db = fixture
    End Sub

    <Fact>
    Public Sub SearchFindsOneRecordAndNotAnother()
        Dim conturi As New dsConturiTableAdapters.ConturiTableAdapter
        ' Both inserts share one timestamp; only the bank names and currencies differ.
        Dim stamp = New DateTime(2024, 6, 3, 9, 15, 0)
        conturi.Insert("RO49AAAA1B31007593840000", "Banca Transilvania", "LEI", "", "admin", stamp)
        conturi.Insert("RO66BACX0000001234567890", "UniCredit Bank", "EUR", "", "admin", stamp)
        Dim dt As New dsConturi.ConturiDataTable
        ' Only the second filter is filled. The lower-case "transilvania" must match "Banca
        ' Transilvania" and must not match "UniCredit Bank".
        conturi.Cauta(dt, "", "transilvania", "", "")
        Dim ibanuri = dt.Cast(Of dsConturi.ConturiRow)().Select(Function(r) r.ContIBAN).ToList()
        Assert.Contains("RO49AAAA1B31007593840000", ibanuri)
        Assert.DoesNotContain("RO66BACX0000001234567890", ibanuri)

        'jurnalul cauta data si ora dupa cum o scrie grila (zz.ll.aaaa)
        For Each d In {New DateTime(2024, 6, 3, 9, 15, 0), New DateTime(2024, 6, 4, 9, 15, 0)}
            ' Two journal rows are inserted one day apart, with the date passed as @p0. Only the
            ' first row falls on 03.06.2024.
            db.Scalar("INSERT INTO JurnalActivitate (Operatiune, TipDocument, IdentificareDocument, Utilizator, DataOraOperatiune) VALUES (N'Adăugare', 'Factura', 'DS 12', 'admin', @p0)", d)
        Next
        Dim jurnal As New dsJurnalActivitateTableAdapters.JurnalActivitateTableAdapter
        Dim jt As New dsJurnalActivitate.JurnalActivitateDataTable
        ' The date filter is text in dd.MM.yyyy form, and "adăug" is a lower-case fragment of
        ' "Adăugare". Cauta returns the number of rows found, which must be 1.
        Assert.Equal(1, jurnal.Cauta(jt, "adăug", "", "DS 12", "", "03.06.2024"))
        Assert.Equal(New DateTime(2024, 6, 3, 9, 15, 0), jt(0).DataOraOperatiune)
    End Sub

    <Fact>
    Public Sub EmployeeIsInsertedAndReadBackWithItsScans()
        Dim adapter As New dsAngajatiTableAdapters.AngajatiTableAdapter
        Dim poza As Byte() = {1, 2, 3}, ci As Byte() = {4, 5}, pc As Byte() = {6}
        ' The Nothing argument leaves PC_DataElib NULL, which is checked after the row is read
        ' back.
        adapter.Insert("Popescu Ştefan", "Şofer", "M7-DS", "RX", "123456", "1800101223344", "Str. Mare 1", "021", "0722", "s@x.ro",
                       False, "", "", Nothing, poza, "", ci, pc, "admin", New DateTime(2024, 6, 3, 9, 15, 0))
        Dim dt As New dsAngajati.AngajatiDataTable
        ' The name is searched in lower case with its ş. Single fails if the search finds no row
        ' or more than one.
        adapter.Cauta(dt, "ştefan", "", "M7-DS", "", "")
        Dim id = dt.Cast(Of dsAngajati.AngajatiRow)().Single().AngajatID
        Assert.Equal(1, adapter.FillByAngajatID(dt, id))
        Dim r = dt(0)
        Assert.Equal("Popescu Ştefan", r.NumePrenume)
        Assert.True(r.IsPC_DataElibNull())
        Assert.Equal(ci, r.ImagineCI)

        'modificarea angajatului pastreaza scanarile; UpdatePC schimba doar permisul
        adapter.UpdateAngajat("Popescu Ştefan", "Dispecer", "M7-DS", "RX", "123456", "1800101223344", "Str. Mare 1", "021", "0722", "s@x.ro",
                              True, "B1", "B", New DateTime(2020, 1, 2), poza, "", "admin", New DateTime(2024, 6, 4, 9, 15, 0), id)
        ' UpdateAngajat takes no ImagineCI or ImaginePC argument, so ImagineCI must keep {4, 5}.
        ' UpdatePC then replaces only ImaginePC.
        adapter.UpdatePC(New Byte() {9, 9}, id)
        adapter.FillByAngajatID(dt, id)
        r = dt(0)
        Assert.Equal("Dispecer", r.Functia)
        Assert.Equal(New DateTime(2020, 1, 2), r.PC_DataElib)
        Assert.Equal(ci, r.ImagineCI)
        Assert.Equal(New Byte() {9, 9}, r.ImaginePC)
    End Sub

    <Fact>
    Public Sub UpdateOfARowAnotherUserChangedFails()
        Dim adapter As New dsClientiTableAdapters.ClientiTableAdapter
        adapter.Insert("Client Concurent SRL", "J12/3/2020", "RO777", "Cluj", "Cluj", "", "", "", "0264", Nothing, "", "", "admin", New DateTime(2024, 6, 3, 9, 15, 0))
        Dim mine As New dsClienti.ClientiDataTable, theirs As New dsClienti.ClientiDataTable
        adapter.Cauta(mine, "Concurent", "", "", "", "", "")
        Dim id = mine.Cast(Of dsClienti.ClientiRow)().Single().ClientID
        mine(0).Email = "a@x.ro"
        Assert.Equal(1, adapter.Update(mine))      'randul cu Fax NULL este gasit

        ' A second adapter with its own table stands in for another user. It reads the same
        ' client, changes the phone and saves first.
        Dim other As New dsClientiTableAdapters.ClientiTableAdapter
        other.FillByClientID(theirs, id)
        theirs(0).Telefon = "0264 111"
        Assert.Equal(1, other.Update(theirs))

        mine(0).Email = "b@x.ro"
        ' The row in mine still holds the old phone as its original value, so the optimistic WHERE
        ' matches no row and Update throws.
        Assert.Throws(Of DBConcurrencyException)(Function() adapter.Update(mine))
        adapter.FillByClientID(mine, id)
        Assert.Equal("0264 111", mine(0).Telefon)
        Assert.Equal("a@x.ro", mine(0).Email)
    End Sub
End Class
