''' <summary>
''' Writes the program's documents and records into the SQL Server database named by the
''' pelvoDorConnectionString setting: order headers, line items for several document kinds,
''' receipts, collections, cash operations, invoice payment status and catalog records for clients,
''' suppliers, delegates and products. Every routine opens its own connection, fills a parameterized
''' command, runs it, and then closes and disposes both in Finally. Any exception raised inside the
''' Try is shown in a message box and not rethrown. The routines share no state of their own; they
''' read only the settings, sUtilizatorCurent, AcumLaSecunda and the main form's cursor. Line-item
''' inserts need the parent document's ID from the caller, while IncaseazaFactura and
''' RecalculeazaIncasariFactura adjust the SituatieFacturi row created by InsertSituatieFacturi. The
''' Import functions return True only when their insert ran.
''' </summary>
Module Import

#Region "INSERT"

#Region "InsertComenziClient"
    ''' <summary>
    ''' Inserts one order header into ComenziClient. The buyer's identification and bank details are
    ''' copied into the row, along with the order total and notes, and the row is stamped with the
    ''' current user and time. The sub returns nothing and lets no exception out of the Try, so a
    ''' caller cannot tell success from failure except by the message box the user sees.
    ''' </summary>
    Public Sub InsertComenziClient(ByVal sStatus As String, ByVal nNumar As Integer, ByVal sData As String, ByVal bTermenDeLivrare_Chk As Boolean, ByVal sTermenDeLivrare As String, ByVal sCumparator As String, ByVal sNrRegCom As String, ByVal sCIF_CNP As String, ByVal sSediul As String, ByVal sJudetul As String, ByVal sContul As String, ByVal sBanca As String, ByVal dTotal As Double, ByVal sMentiuni As String)
        ' The setting is read on each call, so every call connects with whatever connection string
        ' the settings hold at that moment.
        Dim sConnString As String = My.Settings.pelvoDorConnectionString
        Dim MyConnection As SqlClient.SqlConnection
        Dim MyCommand As New SqlClient.SqlCommand
        ' A typed SQL null for the smalldatetime parameter, used when no delivery date is given so
        ' that the column stores NULL rather than a default date.
        Dim vNull As SqlTypes.SqlDateTime = SqlTypes.SqlDateTime.Null

        ' The wait cursor is set before any work starts, and it is put back to Arrow both after
        ' success and in Catch, so the main form does not stay busy after an error that the Try
        ' catches.
        frmMain.Cursor = Cursors.WaitCursor

        ' The connection object is created before the Try so that Finally can always call Close
        ' and Dispose on it. Opening it happens inside the Try, so an unreachable server ends in
        ' the message box and not in an unhandled exception.
        MyConnection = New SqlClient.SqlConnection(sConnString)
        Try
            MyConnection.Open()
            MyCommand.Connection = MyConnection
            ' The column list and the VALUES list pair by position, so they must keep the same
            ' order and the same count (16 here). A new column needs both a name in each list and
            ' a matching parameter below.
            MyCommand.CommandText = "INSERT INTO ComenziClient (Status, Numar, Data, TermenDeLivrare_Chk, TermenDeLivrare, Cumparator, NrRegCom, CIF_CNP, Sediul, Judetul, Contul, Banca, Total, Mentiuni, ModificatDe, DataOraModificare) VALUES (@Status, @Numar, @Data, @TermenDeLivrare_Chk, @TermenDeLivrare, @Cumparator, @NrRegCom, @CIF_CNP, @Sediul, @Judetul, @Contul, @Banca, @Total, @Mentiuni, @ModificatDe, @DataOraModificare)"
            ' The fourth argument of Add is only the SourceColumn used by data adapters, so here
            ' only Value matters. For a variable-length type, the size caps what is sent: a Status
            ' longer than 50 characters is cut to its first 50.
            MyCommand.Parameters.Add("@Status", SqlDbType.NVarChar, 50, "Status")
            MyCommand.Parameters.Item("@Status").Value = sStatus
            ' For int, the size of 4 is the type's fixed length and has no effect on the value
            ' sent.
            MyCommand.Parameters.Add("@Numar", SqlDbType.Int, 4, "Numar")
            MyCommand.Parameters.Item("@Numar").Value = nNumar
            MyCommand.Parameters.Add("@Data", SqlDbType.SmallDateTime)
            ' CDate parses the text with the current culture. An empty string or text it cannot
            ' read throws, the Catch shows the message, and no row is inserted. A parsed date
            ' outside smalldatetime's range of 1900-01-01 to 2079-06-06 is rejected in the same
            ' way.
            MyCommand.Parameters.Item("@Data").Value = CDate(sData)
            MyCommand.Parameters.Add("@TermenDeLivrare_Chk", SqlDbType.Bit, 1, "TermenDeLivrare_Chk")
            ' The Boolean is sent as a bit, with True as 1 and False as 0. Nothing here checks it
            ' against sTermenDeLivrare, so a checked flag with an empty date, or the reverse, is
            ' stored as given.
            MyCommand.Parameters.Item("@TermenDeLivrare_Chk").Value = bTermenDeLivrare_Chk
            MyCommand.Parameters.Add("@TermenDeLivrare", SqlDbType.SmallDateTime)
            ' In VB, = treats Nothing as equal to "", so both Nothing and an empty string store
            ' NULL. Text made only of spaces is not empty: it goes to CDate and fails there.
            If sTermenDeLivrare = "" Then
                MyCommand.Parameters.Item("@TermenDeLivrare").Value = vNull
            Else
                MyCommand.Parameters.Item("@TermenDeLivrare").Value = CDate(sTermenDeLivrare)
            End If
            MyCommand.Parameters.Add("@Cumparator", SqlDbType.NVarChar, 150, "Cumparator")
            MyCommand.Parameters.Item("@Cumparator").Value = sCumparator
            ' NrRegCom and CIF_CNP are sent as varchar, not nvarchar, and CIF_CNP is capped at 20
            ' characters, so a longer value is cut to its first 20.
            MyCommand.Parameters.Add("@NrRegCom", SqlDbType.VarChar, 50, "NrRegCom")
            MyCommand.Parameters.Item("@NrRegCom").Value = sNrRegCom
            MyCommand.Parameters.Add("@CIF_CNP", SqlDbType.VarChar, 20, "CIF_CNP")
            MyCommand.Parameters.Item("@CIF_CNP").Value = sCIF_CNP
            ' Up to 250 characters of the address are sent, the size of the Sediul column, as
            ' receipts do.
            MyCommand.Parameters.Add("@Sediul", SqlDbType.NVarChar, 250, "Sediul")
            MyCommand.Parameters.Item("@Sediul").Value = sSediul
            MyCommand.Parameters.Add("@Judetul", SqlDbType.NVarChar, 50, "Judetul")
            MyCommand.Parameters.Item("@Judetul").Value = sJudetul
            MyCommand.Parameters.Add("@Contul", SqlDbType.VarChar, 50, "Contul")
            MyCommand.Parameters.Item("@Contul").Value = sContul
            MyCommand.Parameters.Add("@Banca", SqlDbType.NVarChar, 150, "Banca")
            MyCommand.Parameters.Item("@Banca").Value = sBanca
            ' The Double is converted to decimal for sending. The column's own declared scale then
            ' decides how many decimals are stored.
            MyCommand.Parameters.Add("@Total", SqlDbType.Decimal, 9, "Total")
            MyCommand.Parameters.Item("@Total").Value = dTotal
            ' A size of -1 maps to nvarchar(max), so Mentiuni is sent whole, with no truncation.
            MyCommand.Parameters.Add("@Mentiuni", SqlDbType.NVarChar, -1, "Mentiuni")
            MyCommand.Parameters.Item("@Mentiuni").Value = sMentiuni
            MyCommand.Parameters.Add("@ModificatDe", SqlDbType.NVarChar, 150, "ModificatDe")
            ' sUtilizatorCurent is read when this line runs, so the row records whoever it names
            ' at that moment. The value is cut to 150 characters.
            MyCommand.Parameters.Item("@ModificatDe").Value = sUtilizatorCurent
            MyCommand.Parameters.Add("@DataOraModificare", SqlDbType.SmallDateTime)
            ' The smalldatetime column rounds the time to the minute: 14:30:29 is stored as 14:30, and
            ' 14:30:30 as 14:31.
            MyCommand.Parameters.Item("@DataOraModificare").Value = AcumLaSecunda()

            ' The insert is a single statement, so it adds the whole row or nothing. The
            ' affected-row count is not used.
            MyCommand.ExecuteNonQuery()

            frmMain.Cursor = Cursors.Arrow
        Catch MyException As System.Exception
            frmMain.Cursor = Cursors.Arrow
            ' The exception is swallowed here. The caller goes on as if the order were saved, and
            ' the user sees only the exception's Source and Message.
            MsgBox("Eroare: " & vbCrLf & "Sursă: " & MyException.Source & vbCrLf & "Mesaj: " & MyException.Message, MsgBoxStyle.Exclamation, "Eroare la conexiune!")
        Finally
            ' Finally runs after both success and failure. Close does not throw on a connection
            ' that never opened, so a failed Open still reaches Dispose.
            MyConnection.Close()
            MyConnection.Dispose()
            MyCommand.Dispose()
        End Try
    End Sub
#End Region

#Region "InsertProduseServiciiFactura"
    ''' <summary>
    ''' Adds one line to ProduseServiciiFactura under nFacturaID and is meant to be called once per
    ''' invoice line. Valoare and ValoareTVA are stored exactly as passed and are not recomputed
    ''' from quantity and price. Each call uses its own connection and statement, so a line that
    ''' fails leaves the lines already inserted in place, and the caller is not told.
    ''' </summary>
    Public Sub InsertProduseServiciiFactura(ByVal nFacturaID As Integer, ByVal sDenumirePS As String, ByVal sUnitateDeMasuraPS As String, ByVal dCantitatePS As Double, ByVal dPretUnitarFaraTVAPS As Double, ByVal dValoarePS As Double, ByVal sCotaTVAPS As String, ByVal dValoareTVAPS As Double)
        ' Stabileste conexiunea si declara obiectele de DB
        Dim sConnString As String = My.Settings.pelvoDorConnectionString
        Dim MyConnection As SqlClient.SqlConnection
        Dim MyCommand As New SqlClient.SqlCommand
        frmMain.Cursor = Cursors.WaitCursor
        ' Creaza o noua conexiune
        MyConnection = New SqlClient.SqlConnection(sConnString)
        Try
            ' Conexiunea este deschisa
            MyConnection.Open()
            ' Stabileste ce conexiune se va utiliza
            MyCommand.Connection = MyConnection
            ' Comanda SQL
            MyCommand.CommandText = "INSERT INTO ProduseServiciiFactura (FacturaID, Denumire, UM, Cantitate, PretUnitarFaraTVA, Valoare, CotaTVA, ValoareTVA) VALUES (@FacturaID, @Denumire, @UM, @Cantitate, @PretUnitarFaraTVA, @Valoare, @CotaTVA, @ValoareTVA)"
            ' The invoice ID is sent as a plain int. Nothing here checks that an invoice with that
            ' ID exists; any such check can only come from the database itself.
            MyCommand.Parameters.Add("@FacturaID", SqlDbType.Int, 4, "FacturaID")
            MyCommand.Parameters.Item("@FacturaID").Value = nFacturaID
            ' Denumire is capped at 250 characters, so a longer product name is cut to its first
            ' 250 in this table.
            MyCommand.Parameters.Add("@Denumire", SqlDbType.NVarChar, 250, "Denumire")
            MyCommand.Parameters.Item("@Denumire").Value = sDenumirePS
            MyCommand.Parameters.Add("@UM", SqlDbType.NVarChar, 50, "UM")
            MyCommand.Parameters.Item("@UM").Value = sUnitateDeMasuraPS
            ' Cantitate, PretUnitarFaraTVA and Valoare are independent parameters. For example,
            ' quantity 3 at price 10.50 stores whatever Valoare the caller passes, which would
            ' normally be 31.50.
            MyCommand.Parameters.Add("@Cantitate", SqlDbType.Decimal, 9, "Cantitate")
            MyCommand.Parameters.Item("@Cantitate").Value = dCantitatePS
            MyCommand.Parameters.Add("@PretUnitarFaraTVA", SqlDbType.Decimal, 9, "PretUnitarFaraTVA")
            MyCommand.Parameters.Item("@PretUnitarFaraTVA").Value = dPretUnitarFaraTVAPS
            MyCommand.Parameters.Add("@Valoare", SqlDbType.Decimal, 9, "Valoare")
            MyCommand.Parameters.Item("@Valoare").Value = dValoarePS
            ' The VAT rate is stored as text of up to 50 characters, not as a number, so it takes
            ' part in no arithmetic here.
            MyCommand.Parameters.Add("@CotaTVA", SqlDbType.NVarChar, 50, "CotaTVA")
            MyCommand.Parameters.Item("@CotaTVA").Value = sCotaTVAPS
            ' The VAT amount comes precomputed. For example, Valoare 100.00 with ValoareTVA 19.00
            ' stores exactly those two numbers, and nothing ties them to the CotaTVA text.
            MyCommand.Parameters.Add("@ValoareTVA", SqlDbType.Decimal, 9, "ValoareTVA")
            MyCommand.Parameters.Item("@ValoareTVA").Value = dValoareTVAPS
            
            MyCommand.ExecuteNonQuery()
            ' Inseareaza datele
            frmMain.Cursor = Cursors.Arrow
        Catch MyException As System.Exception
            ' In caz de eroare
            frmMain.Cursor = Cursors.Arrow
            ' The message names this routine, so when a document is saved with many lines the user
            ' can tell which kind of insert failed.
            MsgBox("Eroare (InsertProduseServiciiFactura): " & MyException.Source & ": " & MyException.Message, MsgBoxStyle.Exclamation, "Eroare SQL")
        Finally
            ' Se inchide conexiunea
            MyConnection.Close()
            MyConnection.Dispose()
            MyCommand.Dispose()
        End Try
    End Sub
#End Region

#Region "InsertProduseServiciiProforma"
    ''' <summary>
    ''' Adds one line to ProduseServiciiProforma under nProformaID. It has the same eight columns as
    ''' the invoice line insert but writes to the proforma table, so a column change in either table
    ''' needs its own routine changed. A failing line shows a message and leaves the earlier lines
    ''' in place.
    ''' </summary>
    Public Sub InsertProduseServiciiProforma(ByVal nProformaID As Integer, ByVal sDenumirePS As String, ByVal sUnitateDeMasuraPS As String, ByVal dCantitatePS As Double, ByVal dPretUnitarFaraTVAPS As Double, ByVal dValoarePS As Double, ByVal sCotaTVAPS As String, ByVal dValoareTVAPS As Double)
        

        ' Stabileste conexiunea si declara obiectele de DB
        Dim sConnString As String = My.Settings.pelvoDorConnectionString
        Dim MyConnection As SqlClient.SqlConnection
        Dim MyCommand As New SqlClient.SqlCommand

        frmMain.Cursor = Cursors.WaitCursor

        ' Creaza o noua conexiune
        MyConnection = New SqlClient.SqlConnection(sConnString)

        Try
            ' Conexiunea este deschisa
            MyConnection.Open()

            ' Stabileste ce conexiune se va utiliza
            MyCommand.Connection = MyConnection

            ' Comanda SQL
            MyCommand.CommandText = "INSERT INTO ProduseServiciiProforma (ProformaID, Denumire, UM, Cantitate, PretUnitarFaraTVA, Valoare, CotaTVA, ValoareTVA) VALUES (@ProformaID, @Denumire, @UM, @Cantitate, @PretUnitarFaraTVA, @Valoare, @CotaTVA, @ValoareTVA)"
            ' The proforma ID is sent as a plain int; this routine checks neither that the
            ' proforma exists nor the ID's sign.
            MyCommand.Parameters.Add("@ProformaID", SqlDbType.Int, 4, "ProformaID")
            MyCommand.Parameters.Item("@ProformaID").Value = nProformaID
            MyCommand.Parameters.Add("@Denumire", SqlDbType.NVarChar, 250, "Denumire")
            MyCommand.Parameters.Item("@Denumire").Value = sDenumirePS
            MyCommand.Parameters.Add("@UM", SqlDbType.NVarChar, 50, "UM")
            MyCommand.Parameters.Item("@UM").Value = sUnitateDeMasuraPS
            ' Quantity, unit price, value and VAT amount are all taken as passed and stored as
            ' decimals, with no cross-check between them.
            MyCommand.Parameters.Add("@Cantitate", SqlDbType.Decimal, 9, "Cantitate")
            MyCommand.Parameters.Item("@Cantitate").Value = dCantitatePS
            MyCommand.Parameters.Add("@PretUnitarFaraTVA", SqlDbType.Decimal, 9, "PretUnitarFaraTVA")
            MyCommand.Parameters.Item("@PretUnitarFaraTVA").Value = dPretUnitarFaraTVAPS
            MyCommand.Parameters.Add("@Valoare", SqlDbType.Decimal, 9, "Valoare")
            MyCommand.Parameters.Item("@Valoare").Value = dValoarePS
            MyCommand.Parameters.Add("@CotaTVA", SqlDbType.NVarChar, 50, "CotaTVA")
            MyCommand.Parameters.Item("@CotaTVA").Value = sCotaTVAPS
            MyCommand.Parameters.Add("@ValoareTVA", SqlDbType.Decimal, 9, "ValoareTVA")
            MyCommand.Parameters.Item("@ValoareTVA").Value = dValoareTVAPS

            ' Inseareaza datele
            MyCommand.ExecuteNonQuery()
            frmMain.Cursor = Cursors.Arrow
        Catch MyException As System.Exception

            ' In caz de eroare
            frmMain.Cursor = Cursors.Arrow
            ' Only the message and the cursor reset happen on failure; no lines inserted earlier
            ' are removed.
            MsgBox("Eroare (InsertProduseServiciiProforma): " & MyException.Source & ": " & MyException.Message, MsgBoxStyle.Exclamation, "Eroare SQL")
        Finally

            ' Se inchide conexiunea
            MyConnection.Close()
            MyConnection.Dispose()
            MyCommand.Dispose()
        End Try
    End Sub
#End Region

#Region "InsertProduseBCC"
    ''' <summary>
    ''' Adds one product line to ProduseBCC under nBCC_ID. It keeps the needed quantity and the
    ''' released quantity in separate columns. Valoare is not computed here: with 10 needed, 8
    ''' released and a unit price of 5, the caller decides whether 40 or 50 is stored.
    ''' </summary>
    Public Sub InsertProduseBCC(ByVal nBCC_ID As Integer, ByVal sDenumireProdus As String, ByVal sCodProdus As String, ByVal sUM As String, ByVal dCantitateaNecesara As Double, ByVal dCantitateaEliberata As Double, ByVal dPretUnitar As Double, ByVal dValoare As Double)
        ' Stabileste conexiunea si declara obiectele de DB
        Dim sConnString As String = My.Settings.pelvoDorConnectionString
        Dim MyConnection As SqlClient.SqlConnection
        Dim MyCommand As New SqlClient.SqlCommand
        frmMain.Cursor = Cursors.WaitCursor
        ' Creaza o noua conexiune
        MyConnection = New SqlClient.SqlConnection(sConnString)
        Try
            ' Conexiunea este deschisa
            MyConnection.Open()
            ' Stabileste ce conexiune se va utiliza
            MyCommand.Connection = MyConnection
            ' Comanda SQL
            MyCommand.CommandText = "INSERT INTO ProduseBCC (BCC_ID, DenumireProdus, CodProdus, UM, CantitateaNecesara, CantitateaEliberata, PretUnitar, Valoare) VALUES (@BCC_ID, @DenumireProdus, @CodProdus, @UM, @CantitateaNecesara, @CantitateaEliberata, @PretUnitar, @Valoare)"
            ' The parent ID comes from the caller and is stored without any check that the parent
            ' row exists.
            MyCommand.Parameters.Add("@BCC_ID", SqlDbType.Int, 4, "BCC_ID")
            MyCommand.Parameters.Item("@BCC_ID").Value = nBCC_ID
            MyCommand.Parameters.Add("@DenumireProdus", SqlDbType.NVarChar, 250, "DenumireProdus")
            MyCommand.Parameters.Item("@DenumireProdus").Value = sDenumireProdus
            ' The product code is capped at 50 characters and the name at 250, so longer values
            ' are cut before sending.
            MyCommand.Parameters.Add("@CodProdus", SqlDbType.NVarChar, 50, "CodProdus")
            MyCommand.Parameters.Item("@CodProdus").Value = sCodProdus
            MyCommand.Parameters.Add("@UM", SqlDbType.NVarChar, 50, "UM")
            MyCommand.Parameters.Item("@UM").Value = sUM
            ' CantitateaNecesara and CantitateaEliberata stay separate, so a shortfall such as 10
            ' needed against 8 released is kept in the row and not merged into one number.
            MyCommand.Parameters.Add("@CantitateaNecesara", SqlDbType.Decimal, 9, "CantitateaNecesara")
            MyCommand.Parameters.Item("@CantitateaNecesara").Value = dCantitateaNecesara
            MyCommand.Parameters.Add("@CantitateaEliberata", SqlDbType.Decimal, 9, "CantitateaEliberata")
            MyCommand.Parameters.Item("@CantitateaEliberata").Value = dCantitateaEliberata
            MyCommand.Parameters.Add("@PretUnitar", SqlDbType.Decimal, 9, "PretUnitar")
            MyCommand.Parameters.Item("@PretUnitar").Value = dPretUnitar
            MyCommand.Parameters.Add("@Valoare", SqlDbType.Decimal, 9, "Valoare")
            MyCommand.Parameters.Item("@Valoare").Value = dValoare

            ' Inseareaza datele
            MyCommand.ExecuteNonQuery()
            frmMain.Cursor = Cursors.Arrow
        Catch MyException As System.Exception
            ' In caz de eroare
            frmMain.Cursor = Cursors.Arrow
            MsgBox("Eroare (InsertProduseBCC): " & MyException.Source & ": " & MyException.Message, MsgBoxStyle.Exclamation, "Eroare SQL")
        Finally
            ' Se inchide conexiunea
            MyConnection.Close()
            MyConnection.Dispose()
            MyCommand.Dispose()
        End Try
    End Sub
#End Region

#Region "InsertProduseServiciiAviz"
    ''' <summary>
    ''' Adds one line to ProduseServiciiAviz under nAvizID. Unlike the invoice and proforma line
    ''' inserts it has no VAT rate or VAT amount, only quantity, price without VAT and value.
    ''' </summary>
    Public Sub InsertProduseServiciiAviz(ByVal nAvizID As Integer, ByVal sDenumirePS As String, ByVal sUnitateDeMasuraPS As String, ByVal dCantitatePS As Double, ByVal dPretUnitarFaraTVAPS As Double, ByVal dValoarePS As Double)
        ' Stabileste conexiunea si declara obiectele de DB
        Dim sConnString As String = My.Settings.pelvoDorConnectionString
        Dim MyConnection As SqlClient.SqlConnection
        Dim MyCommand As New SqlClient.SqlCommand
        frmMain.Cursor = Cursors.WaitCursor
        ' Creaza o noua conexiune
        MyConnection = New SqlClient.SqlConnection(sConnString)
        Try
            ' Conexiunea este deschisa
            MyConnection.Open()
            ' Stabileste ce conexiune se va utiliza
            MyCommand.Connection = MyConnection
            ' Comanda SQL
            MyCommand.CommandText = "INSERT INTO ProduseServiciiAviz (AvizID, Denumire, UM, Cantitate, PretUnitarFaraTVA, Valoare) VALUES (@AvizID, @Denumire, @UM, @Cantitate, @PretUnitarFaraTVA, @Valoare)"
            ' The document ID goes in as an int, and nothing checks it against existing documents.
            MyCommand.Parameters.Add("@AvizID", SqlDbType.Int, 4, "AvizID")
            MyCommand.Parameters.Item("@AvizID").Value = nAvizID
            MyCommand.Parameters.Add("@Denumire", SqlDbType.NVarChar, 250, "Denumire")
            MyCommand.Parameters.Item("@Denumire").Value = sDenumirePS
            MyCommand.Parameters.Add("@UM", SqlDbType.NVarChar, 50, "UM")
            MyCommand.Parameters.Item("@UM").Value = sUnitateDeMasuraPS
            MyCommand.Parameters.Add("@Cantitate", SqlDbType.Decimal, 9, "Cantitate")
            MyCommand.Parameters.Item("@Cantitate").Value = dCantitatePS
            MyCommand.Parameters.Add("@PretUnitarFaraTVA", SqlDbType.Decimal, 9, "PretUnitarFaraTVA")
            MyCommand.Parameters.Item("@PretUnitarFaraTVA").Value = dPretUnitarFaraTVAPS
            ' Valoare is stored as passed. For example, 4 units at 2.50 can be stored as 10.00 or
            ' as any other value the caller computed.
            MyCommand.Parameters.Add("@Valoare", SqlDbType.Decimal, 9, "Valoare")
            MyCommand.Parameters.Item("@Valoare").Value = dValoarePS

            ' Inseareaza datele
            MyCommand.ExecuteNonQuery()
            frmMain.Cursor = Cursors.Arrow
        Catch MyException As System.Exception
            ' In caz de eroare
            frmMain.Cursor = Cursors.Arrow
            MsgBox("Eroare (InsertProduseServiciiAviz): " & MyException.Source & ": " & MyException.Message, MsgBoxStyle.Exclamation, "Eroare SQL")
        Finally
            ' Se inchide conexiunea
            MyConnection.Close()
            MyConnection.Dispose()
            MyCommand.Dispose()
        End Try
    End Sub
#End Region

#Region "InsertProduseNIR"
    ''' <summary>
    ''' Adds one received product to ProduseNIR, holding both its purchase side and its sale side.
    ''' Every derived figure (VAT amounts, prices with VAT, totals and markup) arrives precomputed
    ''' and is stored as given. No relation between them is enforced here, for example between the
    ''' sale price and the purchase price plus markup.
    ''' </summary>
    Public Sub InsertProduseNIR(ByVal nNIR_ID As Integer, ByVal sDenumireProdus As String, ByVal sUnitateDeMasura As String, ByVal dCantitateConformDoc As Double, ByVal dCantitateReceptionata As Double, ByVal dPretUnitarAchizitie As Double, ByVal sCotaTVAAchizitie As String, ByVal dValoareTVAAchizitie As Double, ByVal dPretUnitarCuTVAAchizitie As Double, ByVal dValoareFaraTVAAchizitie As Double, ByVal dValoareCuTVAAchizitie As Double, ByVal dAdaosProcentual As Double, ByVal dAdaosValoric As Double, ByVal dPretUnitarVanzare As Double, ByVal sMonedaVanzare As String, ByVal sCotaTVAVanzare As String, ByVal dValoareTVAVanzare As Double, ByVal dPretUnitarCuTVAVanzare As Double, ByVal dValoareFaraTVAVanzare As Double, ByVal dValoareCuTVAVanzare As Double)
        ' Stabileste conexiunea si declara obiectele de DB
        Dim sConnString As String = My.Settings.pelvoDorConnectionString
        Dim MyConnection As SqlClient.SqlConnection
        Dim MyCommand As New SqlClient.SqlCommand
        frmMain.Cursor = Cursors.WaitCursor
        ' Creaza o noua conexiune
        MyConnection = New SqlClient.SqlConnection(sConnString)
        Try
            ' Conexiunea este deschisa
            MyConnection.Open()
            ' Stabileste ce conexiune se va utiliza
            MyCommand.Connection = MyConnection
            ' Comanda SQL
            MyCommand.CommandText = "INSERT INTO ProduseNIR (NIR_ID, Denumire, UM, CantitateConformDoc, CantitateReceptionata, PretUnitarAchizitie, CotaTVAAchizitie, ValoareTVAAchizitie, PretUnitarCuTVAAchizitie, ValoareFaraTVAAchizitie, ValoareCuTVAAchizitie, AdaosProcentual, AdaosValoric, PretUnitarVanzare, MonedaVanzare, CotaTVAVanzare, ValoareTVAVanzare, PretUnitarCuTVAVanzare, ValoareFaraTVAVanzare, ValoareCuTVAVanzare) VALUES (@NIR_ID, @Denumire, @UM, @CantitateConformDoc, @CantitateReceptionata, @PretUnitarAchizitie, @CotaTVAAchizitie, @ValoareTVAAchizitie, @PretUnitarCuTVAAchizitie, @ValoareFaraTVAAchizitie, @ValoareCuTVAAchizitie, @AdaosProcentual, @AdaosValoric, @PretUnitarVanzare, @MonedaVanzare, @CotaTVAVanzare, @ValoareTVAVanzare, @PretUnitarCuTVAVanzare, @ValoareFaraTVAVanzare, @ValoareCuTVAVanzare)"
            MyCommand.Parameters.Add("@NIR_ID", SqlDbType.Int, 4, "NIR_ID")
            MyCommand.Parameters.Item("@NIR_ID").Value = nNIR_ID
            MyCommand.Parameters.Add("@Denumire", SqlDbType.NVarChar, 250, "Denumire")
            MyCommand.Parameters.Item("@Denumire").Value = sDenumireProdus
            MyCommand.Parameters.Add("@UM", SqlDbType.NVarChar, 50, "UM")
            MyCommand.Parameters.Item("@UM").Value = sUnitateDeMasura
            ' The quantity on the document and the quantity actually received are kept apart, so a
            ' difference between them survives in the row.
            MyCommand.Parameters.Add("@CantitateConformDoc", SqlDbType.Decimal, 9, "CantitateConformDoc")
            MyCommand.Parameters.Item("@CantitateConformDoc").Value = dCantitateConformDoc
            MyCommand.Parameters.Add("@CantitateReceptionata", SqlDbType.Decimal, 9, "CantitateReceptionata")
            MyCommand.Parameters.Item("@CantitateReceptionata").Value = dCantitateReceptionata
            MyCommand.Parameters.Add("@PretUnitarAchizitie", SqlDbType.Decimal, 9, "PretUnitarAchizitie")
            MyCommand.Parameters.Item("@PretUnitarAchizitie").Value = dPretUnitarAchizitie
            ' Purchase and sale VAT rates are separate text values of up to 50 characters, so the
            ' two sides may use different rates.
            MyCommand.Parameters.Add("@CotaTVAAchizitie", SqlDbType.NVarChar, 50, "CotaTVAAchizitie")
            MyCommand.Parameters.Item("@CotaTVAAchizitie").Value = sCotaTVAAchizitie
            MyCommand.Parameters.Add("@ValoareTVAAchizitie", SqlDbType.Decimal, 9, "ValoareTVAAchizitie")
            MyCommand.Parameters.Item("@ValoareTVAAchizitie").Value = dValoareTVAAchizitie
            MyCommand.Parameters.Add("@PretUnitarCuTVAAchizitie", SqlDbType.Decimal, 9, "PretUnitarCuTVAAchizitie")
            MyCommand.Parameters.Item("@PretUnitarCuTVAAchizitie").Value = dPretUnitarCuTVAAchizitie
            MyCommand.Parameters.Add("@ValoareFaraTVAAchizitie", SqlDbType.Decimal, 9, "ValoareFaraTVAAchizitie")
            MyCommand.Parameters.Item("@ValoareFaraTVAAchizitie").Value = dValoareFaraTVAAchizitie
            MyCommand.Parameters.Add("@ValoareCuTVAAchizitie", SqlDbType.Decimal, 9, "ValoareCuTVAAchizitie")
            MyCommand.Parameters.Item("@ValoareCuTVAAchizitie").Value = dValoareCuTVAAchizitie
            ' The markup is kept both as AdaosProcentual and as AdaosValoric. Both are written as
            ' passed, and neither is derived from the other here.
            MyCommand.Parameters.Add("@AdaosProcentual", SqlDbType.Decimal, 9, "AdaosProcentual")
            MyCommand.Parameters.Item("@AdaosProcentual").Value = dAdaosProcentual
            MyCommand.Parameters.Add("@AdaosValoric", SqlDbType.Decimal, 9, "AdaosValoric")
            MyCommand.Parameters.Item("@AdaosValoric").Value = dAdaosValoric
            MyCommand.Parameters.Add("@PretUnitarVanzare", SqlDbType.Decimal, 9, "PretUnitarVanzare")
            MyCommand.Parameters.Item("@PretUnitarVanzare").Value = dPretUnitarVanzare
            ' The sale currency is capped at 10 characters; a longer value is cut to its first 10.
            MyCommand.Parameters.Add("@MonedaVanzare", SqlDbType.NVarChar, 10, "MonedaVanzare")
            MyCommand.Parameters.Item("@MonedaVanzare").Value = sMonedaVanzare
            MyCommand.Parameters.Add("@CotaTVAVanzare", SqlDbType.NVarChar, 50, "CotaTVAVanzare")
            MyCommand.Parameters.Item("@CotaTVAVanzare").Value = sCotaTVAVanzare
            MyCommand.Parameters.Add("@ValoareTVAVanzare", SqlDbType.Decimal, 9, "ValoareTVAVanzare")
            MyCommand.Parameters.Item("@ValoareTVAVanzare").Value = dValoareTVAVanzare
            MyCommand.Parameters.Add("@PretUnitarCuTVAVanzare", SqlDbType.Decimal, 9, "PretUnitarCuTVAVanzare")
            MyCommand.Parameters.Item("@PretUnitarCuTVAVanzare").Value = dPretUnitarCuTVAVanzare
            MyCommand.Parameters.Add("@ValoareFaraTVAVanzare", SqlDbType.Decimal, 9, "ValoareFaraTVAVanzare")
            MyCommand.Parameters.Item("@ValoareFaraTVAVanzare").Value = dValoareFaraTVAVanzare
            MyCommand.Parameters.Add("@ValoareCuTVAVanzare", SqlDbType.Decimal, 9, "ValoareCuTVAVanzare")
            MyCommand.Parameters.Item("@ValoareCuTVAVanzare").Value = dValoareCuTVAVanzare
            ' Inseareaza datele
            MyCommand.ExecuteNonQuery()
            frmMain.Cursor = Cursors.Arrow
        Catch MyException As System.Exception
            ' In caz de eroare
            frmMain.Cursor = Cursors.Arrow
            ' A failed line is reported but earlier lines of the same document stay inserted.
            MsgBox("Eroare (InsertProduseNIR): " & MyException.Source & ": " & MyException.Message, MsgBoxStyle.Exclamation, "Eroare SQL")
        Finally
            ' Se inchide conexiunea
            MyConnection.Close()
            MyConnection.Dispose()
            MyCommand.Dispose()
        End Try
    End Sub
#End Region

#Region "InsertChitanta"
    ''' <summary>
    ''' Inserts one receipt into Chitante, copying in the buyer's identification and address and
    ''' stamping the row with the current user and time. Status is written only here, as the
    ''' caller's integer. Nothing in this routine links the receipt to an invoice's payment status.
    ''' </summary>
    Public Sub InsertChitanta(ByVal sSerieChitanta As String, ByVal nNumarChitanta As Integer, ByVal sDataChitanta As String, ByVal sCumparatorChitanta As String, ByVal sNrRegComChitanta As String, ByVal sCIF_CNPChitanta As String, ByVal sSediulChitanta As String, ByVal sJudetulChitanta As String, ByVal dSumaChitanta As Double, ByVal sMonedaChitanta As String, ByVal dEchivalentaLEIChitanta As Double, ByVal sReprezentandChitanta As String, ByVal nStatusChitanta As Integer)
        Dim sConnString As String = My.Settings.pelvoDorConnectionString
        Dim MyConnection As SqlClient.SqlConnection
        Dim MyCommand As New SqlClient.SqlCommand
        frmMain.Cursor = Cursors.WaitCursor
        MyConnection = New SqlClient.SqlConnection(sConnString)
        Try
            MyConnection.Open()
            MyCommand.Connection = MyConnection
            ' The 15 columns pair by position with the VALUES list, including the two audit
            ' columns filled at the end.
            MyCommand.CommandText = "INSERT INTO Chitante (Serie, Numar, Data, Cumparator, NrRegCom, CIF_CNP, Sediul, Judetul, Suma, Moneda, EchivalentaLEI, Reprezentand, Status, ModificatDe, DataOraModificare) VALUES (@Serie, @Numar, @Data, @Cumparator, @NrRegCom, @CIF_CNP, @Sediul, @Judetul, @Suma, @Moneda, @EchivalentaLEI, @Reprezentand, @Status, @ModificatDe, @DataOraModificare)"
            MyCommand.Parameters.Add("@Serie", SqlDbType.NVarChar, 50, "Serie")
            MyCommand.Parameters.Item("@Serie").Value = sSerieChitanta
            MyCommand.Parameters.Add("@Numar", SqlDbType.Int, 4, "Numar")
            MyCommand.Parameters.Item("@Numar").Value = nNumarChitanta
            MyCommand.Parameters.Add("@Data", SqlDbType.SmallDateTime)
            ' The receipt date is parsed by CDate with the current culture. Unreadable or empty
            ' text fails the whole insert and shows the message.
            MyCommand.Parameters.Item("@Data").Value = CDate(sDataChitanta)
            MyCommand.Parameters.Add("@Cumparator", SqlDbType.NVarChar, 150, "Cumparator")
            MyCommand.Parameters.Item("@Cumparator").Value = sCumparatorChitanta
            MyCommand.Parameters.Add("@NrRegCom", SqlDbType.VarChar, 50, "NrRegCom")
            MyCommand.Parameters.Item("@NrRegCom").Value = sNrRegComChitanta
            MyCommand.Parameters.Add("@CIF_CNP", SqlDbType.VarChar, 20, "CIF_CNP")
            MyCommand.Parameters.Item("@CIF_CNP").Value = sCIF_CNPChitanta
            MyCommand.Parameters.Add("@Sediul", SqlDbType.NVarChar, 250, "Sediul")
            MyCommand.Parameters.Item("@Sediul").Value = sSediulChitanta
            MyCommand.Parameters.Add("@Judetul", SqlDbType.NVarChar, 50, "Judetul")
            MyCommand.Parameters.Item("@Judetul").Value = sJudetulChitanta
            ' The amount, its currency and its LEI equivalent are stored side by side with no
            ' conversion. For example, Suma 100 with EchivalentaLEI 490 is stored exactly as those
            ' two numbers.
            MyCommand.Parameters.Add("@Suma", SqlDbType.Decimal, 9, "Suma")
            MyCommand.Parameters.Item("@Suma").Value = dSumaChitanta
            MyCommand.Parameters.Add("@Moneda", SqlDbType.VarChar, 20, "Moneda")
            MyCommand.Parameters.Item("@Moneda").Value = sMonedaChitanta
            MyCommand.Parameters.Add("@EchivalentaLEI", SqlDbType.Decimal, 9, "EchivalentaLEI")
            MyCommand.Parameters.Item("@EchivalentaLEI").Value = dEchivalentaLEIChitanta
            ' Reprezentand is nvarchar(max), so the description of what the receipt pays for is
            ' never cut.
            MyCommand.Parameters.Add("@Reprezentand", SqlDbType.NVarChar, -1, "Reprezentand")
            MyCommand.Parameters.Item("@Reprezentand").Value = sReprezentandChitanta
            ' This is the only place in this module that sets a receipt's Status; UpdateChitanta
            ' leaves it as it was.
            MyCommand.Parameters.Add("@Status", SqlDbType.Int, 4, "Status")
            MyCommand.Parameters.Item("@Status").Value = nStatusChitanta
            MyCommand.Parameters.Add("@ModificatDe", SqlDbType.NVarChar, 150, "ModificatDe")
            MyCommand.Parameters.Item("@ModificatDe").Value = sUtilizatorCurent
            MyCommand.Parameters.Add("@DataOraModificare", SqlDbType.SmallDateTime)
            MyCommand.Parameters.Item("@DataOraModificare").Value = AcumLaSecunda()

            MyCommand.ExecuteNonQuery()
            frmMain.Cursor = Cursors.Arrow
        Catch MyException As System.Exception
            frmMain.Cursor = Cursors.Arrow
            MsgBox("Eroare (InsertChitanta): " & MyException.Source & ": " & MyException.Message, MsgBoxStyle.Exclamation, "Eroare SQL")
        Finally
            MyConnection.Close()
            MyConnection.Dispose()
            MyCommand.Dispose()
        End Try
    End Sub
#End Region

#Region "UpdateChitanta"
    ''' <summary>
    ''' Rewrites every field of one receipt except Status, and restamps the author and time. The
    ''' argument order differs from InsertChitanta: Numar comes before Serie, CIF_CNP before
    ''' NrRegCom, and Judet before Sediu. Calls that pass arguments by position must follow this
    ''' signature.
    ''' </summary>
    Public Sub UpdateChitanta(ByVal nTheChitantaID As Integer, ByVal nNumarChitanta As Integer, ByVal sSerieChitanta As String, ByVal sDataChitanta As String, ByVal sCumparatorChitanta As String, ByVal sCIF_CNPChitanta As String, ByVal sNrRegComChitanta As String, ByVal sJudetChitanta As String, ByVal sSediuChitanta As String, ByVal dSumaChitanta As Double, ByVal sMonedaChitanta As String, ByVal dEchivalentaLEIChitanta As Double, ByVal sReprezentandChitanta As String)
        Dim sConnString As String = My.Settings.pelvoDorConnectionString
        Dim MyConnection As SqlClient.SqlConnection
        Dim MyCommand As New SqlClient.SqlCommand
        frmMain.Cursor = Cursors.WaitCursor
        MyConnection = New SqlClient.SqlConnection(sConnString)
        Try
            MyConnection.Open()
            MyCommand.Connection = MyConnection
            ' The receipt ID is written into the SQL text as an integer, so it can only produce
            ' digits and possibly a minus sign. If no row has that ChitantaID, nothing is updated
            ' and no message appears.
            MyCommand.CommandText = "UPDATE Chitante SET Serie=@Serie, Numar=@Numar, Data=@Data, Cumparator=@Cumparator, CIF_CNP=@CIF_CNP, NrRegCom=@NrRegCom, Judetul=@Judetul, Sediul=@Sediul, Suma=@Suma, Moneda=@Moneda, EchivalentaLEI=@EchivalentaLEI, Reprezentand=@Reprezentand, ModificatDe=@ModificatDe, DataOraModificare=@DataOraModificare WHERE ChitantaID=" & CStr(nTheChitantaID)
            MyCommand.Parameters.Add("@Serie", SqlDbType.NVarChar, 50, "Serie")
            MyCommand.Parameters.Item("@Serie").Value = sSerieChitanta
            MyCommand.Parameters.Add("@Numar", SqlDbType.Int, 4, "Numar")
            MyCommand.Parameters.Item("@Numar").Value = nNumarChitanta
            MyCommand.Parameters.Add("@Data", SqlDbType.SmallDateTime)
            ' The new date is parsed with CDate like on insert. A bad date stops the update before
            ' anything is written.
            MyCommand.Parameters.Item("@Data").Value = CDate(sDataChitanta)
            MyCommand.Parameters.Add("@Cumparator", SqlDbType.NVarChar, 150, "Cumparator")
            MyCommand.Parameters.Item("@Cumparator").Value = sCumparatorChitanta
            MyCommand.Parameters.Add("@NrRegCom", SqlDbType.VarChar, 50, "NrRegCom")
            MyCommand.Parameters.Item("@NrRegCom").Value = sNrRegComChitanta
            MyCommand.Parameters.Add("@CIF_CNP", SqlDbType.VarChar, 20, "CIF_CNP")
            MyCommand.Parameters.Item("@CIF_CNP").Value = sCIF_CNPChitanta
            MyCommand.Parameters.Add("@Sediul", SqlDbType.NVarChar, 250, "Sediul")
            MyCommand.Parameters.Item("@Sediul").Value = sSediuChitanta
            MyCommand.Parameters.Add("@Judetul", SqlDbType.NVarChar, 50, "Judetul")
            MyCommand.Parameters.Item("@Judetul").Value = sJudetChitanta
            MyCommand.Parameters.Add("@Suma", SqlDbType.Decimal, 9, "Suma")
            MyCommand.Parameters.Item("@Suma").Value = dSumaChitanta
            MyCommand.Parameters.Add("@Moneda", SqlDbType.VarChar, 20, "Moneda")
            MyCommand.Parameters.Item("@Moneda").Value = sMonedaChitanta
            MyCommand.Parameters.Add("@EchivalentaLEI", SqlDbType.Decimal, 9, "EchivalentaLEI")
            MyCommand.Parameters.Item("@EchivalentaLEI").Value = dEchivalentaLEIChitanta
            MyCommand.Parameters.Add("@Reprezentand", SqlDbType.NVarChar, -1, "Reprezentand")
            MyCommand.Parameters.Item("@Reprezentand").Value = sReprezentandChitanta
            MyCommand.Parameters.Add("@ModificatDe", SqlDbType.NVarChar, 150, "ModificatDe")
            ' The author and time are overwritten with the current user and moment, so the row
            ' shows its last editor, not its creator.
            MyCommand.Parameters.Item("@ModificatDe").Value = sUtilizatorCurent
            MyCommand.Parameters.Add("@DataOraModificare", SqlDbType.SmallDateTime)
            MyCommand.Parameters.Item("@DataOraModificare").Value = AcumLaSecunda()

            MyCommand.ExecuteNonQuery()
            frmMain.Cursor = Cursors.Arrow
        Catch MyException As System.Exception
            frmMain.Cursor = Cursors.Arrow
            ' The message label reads UpdateDateChitanta, which is the text to look for when a
            ' user reports this error.
            MsgBox("Eroare (UpdateDateChitanta): " & MyException.Source & ": " & MyException.Message, MsgBoxStyle.Exclamation, "Eroare SQL")
        Finally
            MyConnection.Close()
            MyConnection.Dispose()
            MyCommand.Dispose()
        End Try
    End Sub
#End Region

#Region "RecalculeazaIncasariFactura"
    ''' <summary>
    ''' Takes a receipt's value back off the invoice it paid. It finds the FacturaID through the
    ''' Incasari row with the same number, series and date, reads Achitat and Valoare from
    ''' SituatieFacturi, lowers Achitat by dValoareaChitantei and sets Rest to Valoare minus the new
    ''' Achitat. For example, Valoare 1000, Achitat 600 and a receipt of 200 give Achitat 400 and
    ''' Rest 600. Status is not touched. The lookup needs the Incasari row, so this must run before
    ''' StergeIncasare removes it.
    ''' </summary>
    Public Sub RecalculeazaIncasariFactura(ByVal nNumarDocIncasare As Integer, ByVal sSerieDocIncasare As String, ByVal sDataDocIncasare As String, ByVal dValoareaChitantei As Double)
        Dim sConnString As String = My.Settings.pelvoDorConnectionString
        Dim MyConnection As SqlClient.SqlConnection
        Dim MyCommand As New SqlClient.SqlCommand
        frmMain.Cursor = Cursors.WaitCursor
        MyConnection = New SqlClient.SqlConnection(sConnString)
        Try
            MyConnection.Open()

            ' 0 is the fallback ID when no matching collection is found.
            Dim nFacturaID As Integer = 0
            MyCommand = MyConnection.CreateCommand()
            ' The number is joined into the SQL text from an integer, while Serie and Data go as
            ' parameters. A parameter whose Value is Nothing is not sent at all, and the command
            ' would fail, so If turns a Nothing series into "".
            MyCommand.CommandText = "SELECT FacturaID FROM Incasari WHERE Numar=" & nNumarDocIncasare.ToString() & " AND Serie=@Serie AND Data=@Data"
            MyCommand.Parameters.AddWithValue("@Serie", If(sSerieDocIncasare, ""))
            ' The date goes as text exactly as the caller passed it, and the server converts it
            ' for the comparison: the callers pass it yyyy-MM-ddTHH:mm:ss, which the server reads
            ' whatever its language. StergeIncasare and StergeSituatieFacturi instead reformat the
            ' date month-first before sending.
            MyCommand.Parameters.AddWithValue("@Data", If(sDataDocIncasare, ""))
            ' If several Incasari rows match, ExecuteScalar returns the first column of the first
            ' row only, and the query sets no order.
            Dim oFacturaID As Object = MyCommand.ExecuteScalar()
            ' With no matching row, ExecuteScalar gives Nothing, which is not DBNull. The query
            ' then runs a second time, and CInt(Nothing) yields 0, so nFacturaID ends at 0 just as
            ' in the DBNull branch. With a match, the second run reads the same ID again.
            If Not IsDBNull(oFacturaID) Then
                nFacturaID = CInt(MyCommand.ExecuteScalar())
            Else
                nFacturaID = 0
            End If

            Dim dAchitat As Double = 0
            MyCommand = MyConnection.CreateCommand()
            ' If no SituatieFacturi row has this FacturaID, the reads below fall back to 0 and the
            ' two updates change no row.
            MyCommand.CommandText = "SELECT Achitat FROM SituatieFacturi WHERE FacturaID=" & nFacturaID.ToString()
            Dim oAchitat As Object = MyCommand.ExecuteScalar()
            ' This uses the same pattern as the ID lookup: a missing row or a NULL Achitat both
            ' end as 0.
            If Not IsDBNull(oAchitat) Then
                dAchitat = CDbl(MyCommand.ExecuteScalar())
            Else
                dAchitat = 0
            End If

            Dim dValoare As Double = 0
            MyCommand = MyConnection.CreateCommand()
            ' Valoare is read in a separate query from Achitat, and Rest is computed on this side
            ' of the connection from these two values.
            MyCommand.CommandText = "SELECT Valoare FROM SituatieFacturi WHERE FacturaID=" & nFacturaID.ToString()
            Dim oValoare As Object = MyCommand.ExecuteScalar()
            If Not IsDBNull(oValoare) Then
                dValoare = CDbl(MyCommand.ExecuteScalar())
            Else
                dValoare = 0
            End If

            MyCommand.Connection = MyConnection
            ' No lower bound is applied. Achitat 100 and a receipt of 150 give Achitat -50, and
            ' Rest then becomes Valoare plus 50.
            dAchitat -= dValoareaChitantei
            MyCommand.CommandText = "UPDATE SituatieFacturi SET Achitat=@Achitat WHERE FacturaID=" & nFacturaID.ToString()
            ' The decimal parameter has no precision or scale set, so the provider takes them from
            ' the value.
            MyCommand.Parameters.Add("@Achitat", SqlDbType.Decimal).Value = dAchitat
            ' The two updates run separately, with no transaction, so a failure in the second
            ' leaves Achitat changed and Rest as it was.
            MyCommand.ExecuteNonQuery()

            MyCommand.Connection = MyConnection
            ' The same command object is reused. The @Achitat parameter is still attached, and the
            ' new text refers only to @Rest, which is added next.
            MyCommand.CommandText = "UPDATE SituatieFacturi SET Rest=@Rest WHERE FacturaID=" & nFacturaID.ToString()
            MyCommand.Parameters.Add("@Rest", SqlDbType.Decimal).Value = dValoare - dAchitat
            MyCommand.ExecuteNonQuery()

            frmMain.Cursor = Cursors.Arrow
        Catch MyException As System.Exception
            frmMain.Cursor = Cursors.Arrow
            MsgBox("Eroare (RecalculeazaIncasariFactura): " & MyException.Source & ": " & MyException.Message, MsgBoxStyle.Exclamation, "Eroare SQL")
        Finally
            MyConnection.Close()
            MyConnection.Dispose()
            MyCommand.Dispose()
        End Try
    End Sub
#End Region

#Region "InsertSituatieFacturi"
    ''' <summary>
    ''' Creates the payment-status row for an invoice. Valoare, Achitat, Rest and Status are taken
    ''' as passed, and FacturaID is not set here. IncaseazaFactura adjusts this row by adding to
    ''' Achitat and subtracting from Rest, and RecalculeazaIncasariFactura sets Rest to Valoare
    ''' minus Achitat. A row created with Valoare 1000 and Achitat 0 therefore starts with Rest 1000
    ''' for those updates to agree.
    ''' </summary>
    Public Sub InsertSituatieFacturi(ByVal sSerieFactura As String, ByVal nNumarFactura As Integer, ByVal sDataFactura As String, ByVal sDataScadentaFactura As String, ByVal sCumparatorFactura As String, ByVal sNrRegComFactura As String, ByVal sCIF_CNPFactura As String, ByVal dValoareFactura As Double, ByVal dAchitatFactura As Double, ByVal dRestFactura As Double, ByVal nStatusFactura As Integer)
        Dim sConnString As String = My.Settings.pelvoDorConnectionString
        Dim MyConnection As SqlClient.SqlConnection
        Dim MyCommand As New SqlClient.SqlCommand
        Dim vNull As SqlTypes.SqlDateTime = SqlTypes.SqlDateTime.Null
        frmMain.Cursor = Cursors.WaitCursor
        MyConnection = New SqlClient.SqlConnection(sConnString)
        Try
            MyConnection.Open()
            MyCommand.Connection = MyConnection
            MyCommand.CommandText = "INSERT INTO SituatieFacturi (Serie, Numar, Data, DataScadenta, Cumparator, NrRegCom, CIF_CNP, Valoare, Achitat, Rest, Status) VALUES (@Serie, @Numar, @Data, @DataScadenta, @Cumparator, @NrRegCom, @CIF_CNP, @Valoare, @Achitat, @Rest, @Status)"
            MyCommand.Parameters.Add("@Serie", SqlDbType.NVarChar, 50, "Serie")
            MyCommand.Parameters.Item("@Serie").Value = sSerieFactura
            MyCommand.Parameters.Add("@Numar", SqlDbType.Int, 4, "Numar")
            MyCommand.Parameters.Item("@Numar").Value = nNumarFactura
            MyCommand.Parameters.Add("@Data", SqlDbType.SmallDateTime)
            ' The invoice date is parsed with CDate. It must name the same minute later passed to
            ' StergeSituatieFacturi, or that delete finds nothing.
            MyCommand.Parameters.Item("@Data").Value = CDate(sDataFactura)
            MyCommand.Parameters.Add("@DataScadenta", SqlDbType.SmallDateTime)
            ' An empty or Nothing due date stores NULL, while any other text must parse as a date
            ' or the insert fails.
            If sDataScadentaFactura = "" Then
                MyCommand.Parameters.Item("@DataScadenta").Value = vNull
            Else
                MyCommand.Parameters.Item("@DataScadenta").Value = CDate(sDataScadentaFactura)
            End If
            MyCommand.Parameters.Add("@Cumparator", SqlDbType.NVarChar, 150, "Cumparator")
            MyCommand.Parameters.Item("@Cumparator").Value = sCumparatorFactura
            MyCommand.Parameters.Add("@NrRegCom", SqlDbType.VarChar, 50, "NrRegCom")
            MyCommand.Parameters.Item("@NrRegCom").Value = sNrRegComFactura
            MyCommand.Parameters.Add("@CIF_CNP", SqlDbType.VarChar, 20, "CIF_CNP")
            MyCommand.Parameters.Item("@CIF_CNP").Value = sCIF_CNPFactura
            ' Valoare, Achitat and Rest are stored as independent decimals; this routine does not
            ' check that Rest equals Valoare minus Achitat.
            MyCommand.Parameters.Add("@Valoare", SqlDbType.Decimal, 9, "Valoare")
            MyCommand.Parameters.Item("@Valoare").Value = dValoareFactura
            MyCommand.Parameters.Add("@Achitat", SqlDbType.Decimal, 9, "Achitat")
            MyCommand.Parameters.Item("@Achitat").Value = dAchitatFactura
            MyCommand.Parameters.Add("@Rest", SqlDbType.Decimal, 9, "Rest")
            MyCommand.Parameters.Item("@Rest").Value = dRestFactura
            ' Status is the caller's integer here; IncaseazaFactura later sets it to 1 or 2.
            MyCommand.Parameters.Add("@Status", SqlDbType.Int, 4, "Status")
            MyCommand.Parameters.Item("@Status").Value = nStatusFactura

            MyCommand.ExecuteNonQuery()
            frmMain.Cursor = Cursors.Arrow
        Catch MyException As System.Exception
            frmMain.Cursor = Cursors.Arrow
            MsgBox("Eroare (InsertSituatieFacturi): " & MyException.Source & ": " & MyException.Message, MsgBoxStyle.Exclamation, "Eroare SQL")
        Finally
            MyConnection.Close()
            MyConnection.Dispose()
            MyCommand.Dispose()
        End Try
    End Sub
#End Region

#Region "StergeSituatieFacturi"
    ''' <summary>
    ''' Deletes the SituatieFacturi rows matching an invoice's number, series and date. Every
    ''' matching row is removed, and a call that matches none changes nothing and shows no message.
    ''' Incasari rows for that invoice are not touched here.
    ''' </summary>
    Public Sub StergeSituatieFacturi(ByVal nNumarFactura As Integer, ByVal sSerieFactura As String, ByVal sDataFactura As String)
        Dim sConnString As String = My.Settings.pelvoDorConnectionString
        Dim MyConnection As SqlClient.SqlConnection
        Dim MyCommand As New SqlClient.SqlCommand
        frmMain.Cursor = Cursors.WaitCursor
        MyConnection = New SqlClient.SqlConnection(sConnString)
        Try
            MyConnection.Open()
            MyCommand.Connection = MyConnection
            ' The number is joined into the SQL text from an integer, so only digits and a
            ' possible minus sign can appear in it.
            MyCommand.CommandText = "DELETE FROM SituatieFacturi WHERE Numar=" & nNumarFactura.ToString() & " AND Serie=@Serie AND Data=@Data"
            ' A Nothing series becomes "", so it is compared as an empty string; rows whose Serie
            ' is NULL do not match.
            MyCommand.Parameters.AddWithValue("@Serie", If(sSerieFactura, ""))
            ' The date is sent as a smalldatetime, which is minute-precise like the stored Data, so
            ' it has to name the same minute the row was saved with.
            MyCommand.Parameters.Add("@Data", SqlDbType.SmallDateTime).Value = CDate(sDataFactura)
            ' The count of deleted rows is discarded, so a caller cannot tell a delete from a
            ' miss.
            MyCommand.ExecuteNonQuery()
            frmMain.Cursor = Cursors.Arrow
        Catch MyException As System.Exception
            frmMain.Cursor = Cursors.Arrow
            MsgBox("Eroare (StergeSituatieFacturi): " & MyException.Source & ": " & MyException.Message, MsgBoxStyle.Exclamation, "Eroare SQL")
        Finally
            MyConnection.Close()
            MyConnection.Dispose()
            MyCommand.Dispose()
        End Try
    End Sub
#End Region

#Region "StergeIncasare"
    ''' <summary>
    ''' Deletes the Incasari rows matching a collection's number, series and date. It adjusts no
    ''' amounts in SituatieFacturi; that is left to RecalculeazaIncasariFactura, which needs these
    ''' rows to find the invoice.
    ''' </summary>
    Public Sub StergeIncasare(ByVal nNrDocIncasare As Integer, ByVal sSerieDocIncasare As String, ByVal sDataDocIncasare As String)
        Dim sConnString As String = My.Settings.pelvoDorConnectionString
        Dim MyConnection As SqlClient.SqlConnection
        Dim MyCommand As New SqlClient.SqlCommand
        frmMain.Cursor = Cursors.WaitCursor
        MyConnection = New SqlClient.SqlConnection(sConnString)
        Try
            MyConnection.Open()
            MyCommand.Connection = MyConnection
            ' The number goes into the SQL text from an integer, while InsertIncasare stores Numar
            ' from a string parameter.
            MyCommand.CommandText = "DELETE FROM Incasari WHERE Numar=" & nNrDocIncasare.ToString() & " AND Serie=@Serie AND Data=@Data"
            ' As in the other lookups, a Nothing series is sent as "", which matches only rows
            ' whose Serie is the empty string.
            MyCommand.Parameters.AddWithValue("@Serie", If(sSerieDocIncasare, ""))
            ' As in StergeSituatieFacturi, the date goes as a smalldatetime and must match the
            ' stored minute exactly.
            MyCommand.Parameters.Add("@Data", SqlDbType.SmallDateTime).Value = CDate(sDataDocIncasare)
            MyCommand.ExecuteNonQuery()
            frmMain.Cursor = Cursors.Arrow
        Catch MyException As System.Exception
            frmMain.Cursor = Cursors.Arrow
            MsgBox("Eroare (StergeIncasare): " & MyException.Source & ": " & MyException.Message, MsgBoxStyle.Exclamation, "Eroare SQL")
        Finally
            MyConnection.Close()
            MyConnection.Dispose()
            MyCommand.Dispose()
        End Try
    End Sub
#End Region

#Region "InsertIncasare"
    ''' <summary>
    ''' Records one collection against nFacturaID in Incasari. It does not change SituatieFacturi:
    ''' IncaseazaFactura updates the invoice's paid and remaining amounts separately, with the same
    ''' ID, so a complete collection takes both calls.
    ''' </summary>
    Public Sub InsertIncasare(ByVal nFacturaID As Integer, ByVal sTipIncasare As String, ByVal sNumarDocIncasare As String, ByVal sSerieDocIncasare As String, ByVal sDataDocIncasare As String, ByVal dValoareIncasare As Double, ByVal sMonedaIncasare As String, ByVal dEchivalentaLeiIncasare As Double, ByVal dTotalIncasare As Double, ByVal sObservatiiIncasare As String)
        Dim sConnString As String = My.Settings.pelvoDorConnectionString
        Dim MyConnection As SqlClient.SqlConnection
        Dim MyCommand As New SqlClient.SqlCommand
        Dim vNull As SqlTypes.SqlDateTime = SqlTypes.SqlDateTime.Null
        frmMain.Cursor = Cursors.WaitCursor
        MyConnection = New SqlClient.SqlConnection(sConnString)
        Try
            MyConnection.Open()
            MyCommand.Connection = MyConnection
            MyCommand.CommandText = "INSERT INTO Incasari (FacturaID, TipIncasare, Numar, Serie, Data, Valoare, Moneda, EchivalentaLei, Total, Observatii) VALUES (@FacturaID, @TipIncasare, @Numar, @Serie, @Data, @Valoare, @Moneda, @EchivalentaLei, @Total, @Observatii)"
            MyCommand.Parameters.Add("@FacturaID", SqlDbType.Int, 4, "FacturaID")
            MyCommand.Parameters.Item("@FacturaID").Value = nFacturaID
            MyCommand.Parameters.Add("@TipIncasare", SqlDbType.NVarChar, 150, "TipIncasare")
            MyCommand.Parameters.Item("@TipIncasare").Value = sTipIncasare
            ' Here the document number is text of up to 50 characters, unlike the other routines,
            ' which build Numar from an integer.
            MyCommand.Parameters.Add("@Numar", SqlDbType.VarChar, 50, "Numar")
            MyCommand.Parameters.Item("@Numar").Value = sNumarDocIncasare
            MyCommand.Parameters.Add("@Serie", SqlDbType.NVarChar, 50, "Serie")
            MyCommand.Parameters.Item("@Serie").Value = sSerieDocIncasare
            ' The date is stored as smalldatetime, rounded to the minute. The delete and
            ' recalculation lookups must later pass a date that lands on the same minute.
            MyCommand.Parameters.Add("@Data", SqlDbType.SmallDateTime)
            MyCommand.Parameters.Item("@Data").Value = CDate(sDataDocIncasare)
            ' Valoare, Moneda, EchivalentaLei and Total are all stored as passed, with no currency
            ' conversion here.
            MyCommand.Parameters.Add("@Valoare", SqlDbType.Decimal, 9, "Valoare")
            MyCommand.Parameters.Item("@Valoare").Value = dValoareIncasare
            MyCommand.Parameters.Add("@Moneda", SqlDbType.VarChar, 20, "Moneda")
            MyCommand.Parameters.Item("@Moneda").Value = sMonedaIncasare
            MyCommand.Parameters.Add("@EchivalentaLEI", SqlDbType.Decimal, 9, "EchivalentaLEI")
            MyCommand.Parameters.Item("@EchivalentaLEI").Value = dEchivalentaLeiIncasare
            MyCommand.Parameters.Add("@Total", SqlDbType.Decimal, 9, "Total")
            MyCommand.Parameters.Item("@Total").Value = dTotalIncasare
            ' Observatii is nvarchar(max) and is sent whole.
            MyCommand.Parameters.Add("@Observatii", SqlDbType.NVarChar, -1, "Observatii")
            MyCommand.Parameters.Item("@Observatii").Value = sObservatiiIncasare

            MyCommand.ExecuteNonQuery()
            frmMain.Cursor = Cursors.Arrow
        Catch MyException As System.Exception
            frmMain.Cursor = Cursors.Arrow
            ' A failure here leaves SituatieFacturi untouched. If the caller then still calls
            ' IncaseazaFactura, the invoice's amounts change without a matching Incasari row.
            MsgBox("Eroare (InsertIncasare): " & MyException.Source & ": " & MyException.Message, MsgBoxStyle.Exclamation, "Eroare SQL")
        Finally
            MyConnection.Close()
            MyConnection.Dispose()
            MyCommand.Dispose()
        End Try
    End Sub
#End Region

#Region "IncaseazaFactura"
    ''' <summary>
    ''' Adds a collection of dTotalIncasare LEI to the invoice's Achitat and takes it off its Rest in
    ''' SituatieFacturi; the status becomes 1 (partially collected) or 2 (collected) when nothing
    ''' remains.
    ''' </summary>
    Public Sub IncaseazaFactura(ByVal nFacturaID As Integer, ByVal dTotalIncasare As Double)
        Dim sConnString As String = My.Settings.pelvoDorConnectionString
        Dim MyConnection As SqlClient.SqlConnection
        Dim MyCommand As New SqlClient.SqlCommand
        frmMain.Cursor = Cursors.WaitCursor
        MyConnection = New SqlClient.SqlConnection(sConnString)
        Try
            MyConnection.Open()
            MyCommand.Connection = MyConnection
            ' In an UPDATE, every column on the right-hand side reads the row's values from before
            ' the update, so the CASE tests the new Rest. For example, Rest 300 with a Total of
            ' 300 gives Rest 0 and Status 2; a Total of 100 gives Rest 200 and Status 1; a Total
            ' of 350 gives Rest -50 and Status 2. If Rest is NULL, the comparison is unknown and
            ' Status becomes 1.
            MyCommand.CommandText = "UPDATE SituatieFacturi SET Achitat=Achitat+@Total, Rest=Rest-@Total, Status=CASE WHEN Rest-@Total<=0 THEN 2 ELSE 1 END WHERE FacturaID=@FacturaID"
            ' The amount is sent as a decimal whose precision and scale the provider takes from
            ' the value. A negative amount lowers Achitat and raises Rest.
            MyCommand.Parameters.Add("@Total", SqlDbType.Decimal).Value = dTotalIncasare
            MyCommand.Parameters.Add("@FacturaID", SqlDbType.Int).Value = nFacturaID
            ' If no row has this FacturaID, nothing changes and no message is shown.
            MyCommand.ExecuteNonQuery()
            frmMain.Cursor = Cursors.Arrow
        Catch MyException As System.Exception
            frmMain.Cursor = Cursors.Arrow
            MsgBox("Eroare (IncaseazaFactura): " & MyException.Source & ": " & MyException.Message, MsgBoxStyle.Exclamation, "Eroare SQL")
        Finally
            MyConnection.Close()
            MyConnection.Dispose()
            MyCommand.Dispose()
        End Try
    End Sub
#End Region

#Region "InsertProduseCDA"
    ''' <summary>
    ''' Adds one product line to ProduseCDA under iComandaID. Here each line has its own delivery
    ''' term, stored as text of up to 10 characters, which is neither parsed nor checked as a date,
    ''' unlike the smalldatetime delivery date of ComenziClient.
    ''' </summary>
    Public Sub InsertProduseCDA(ByVal iComandaID As Integer, ByVal sCodProdusCDA As String, ByVal sDenumireProdusCDA As String, ByVal sUMProdusCDA As String, ByVal dCantitateProdusCDA As Double, ByVal dPretUnitarProdusCDA As Double, ByVal dValoareProdusCDA As Double, ByVal sTermenDeLivrareProdusCDA As String)
        Dim sConnString As String = My.Settings.pelvoDorConnectionString
        Dim MyConnection As SqlClient.SqlConnection
        Dim MyCommand As New SqlClient.SqlCommand
        frmMain.Cursor = Cursors.WaitCursor
        MyConnection = New SqlClient.SqlConnection(sConnString)
        Try
            MyConnection.Open()
            MyCommand.Connection = MyConnection
            MyCommand.CommandText = "INSERT INTO ProduseCDA (ComandaID, Cod, Denumire, UM, Cantitate, PretUnitar, Valoare, TermenDeLivrare) VALUES (@ComandaID, @Cod, @Denumire, @UM, @Cantitate, @PretUnitar, @Valoare, @TermenDeLivrare)"
            ' The parent ID is sent as a plain int and is not checked here.
            MyCommand.Parameters.Add("@ComandaID", SqlDbType.Int, 4, "ComandaID")
            MyCommand.Parameters.Item("@ComandaID").Value = iComandaID
            MyCommand.Parameters.Add("@Cod", SqlDbType.NVarChar, 50, "Cod")
            MyCommand.Parameters.Item("@Cod").Value = sCodProdusCDA
            MyCommand.Parameters.Add("@Denumire", SqlDbType.NVarChar, 250, "Denumire")
            MyCommand.Parameters.Item("@Denumire").Value = sDenumireProdusCDA
            MyCommand.Parameters.Add("@UM", SqlDbType.NVarChar, 50, "UM")
            MyCommand.Parameters.Item("@UM").Value = sUMProdusCDA
            ' Quantity, unit price and value are independent parameters. Valoare is whatever the
            ' caller computed, for example 12.00 for 4 units at 3.00.
            MyCommand.Parameters.Add("@Cantitate", SqlDbType.Decimal, 9, "Cantitate")
            MyCommand.Parameters.Item("@Cantitate").Value = dCantitateProdusCDA
            MyCommand.Parameters.Add("@PretUnitar", SqlDbType.Decimal, 9, "PretUnitar")
            MyCommand.Parameters.Item("@PretUnitar").Value = dPretUnitarProdusCDA
            MyCommand.Parameters.Add("@Valoare", SqlDbType.Decimal, 9, "Valoare")
            MyCommand.Parameters.Item("@Valoare").Value = dValoareProdusCDA
            ' A term longer than 10 characters is cut to its first 10 before sending.
            MyCommand.Parameters.Add("@TermenDeLivrare", SqlDbType.NVarChar, 10, "TermenDeLivrare")
            MyCommand.Parameters.Item("@TermenDeLivrare").Value = sTermenDeLivrareProdusCDA

            MyCommand.ExecuteNonQuery()
            frmMain.Cursor = Cursors.Arrow
        Catch MyException As System.Exception
            frmMain.Cursor = Cursors.Arrow
            MsgBox("Eroare (InsertProduseCDA): " & MyException.Source & ": " & MyException.Message, MsgBoxStyle.Exclamation, "Eroare SQL")
        Finally
            MyConnection.Close()
            MyConnection.Dispose()
            MyCommand.Dispose()
        End Try
    End Sub
#End Region

#Region "InsertProduseCC"
    ''' <summary>
    ''' Adds one product line to ProduseCC under iComandaClientID. Unlike the ProduseCDA lines it
    ''' has no delivery term, and Valoare is stored as passed.
    ''' </summary>
    Public Sub InsertProduseCC(ByVal iComandaClientID As Integer, ByVal sCodProdusCC As String, ByVal sDenumireProdusCC As String, ByVal sUMProdusCC As String, ByVal dCantitateProdusCC As Double, ByVal dPretUnitarProdusCC As Double, ByVal dValoareProdusCC As Double)
        Dim sConnString As String = My.Settings.pelvoDorConnectionString
        Dim MyConnection As SqlClient.SqlConnection
        Dim MyCommand As New SqlClient.SqlCommand
        frmMain.Cursor = Cursors.WaitCursor
        MyConnection = New SqlClient.SqlConnection(sConnString)
        Try
            MyConnection.Open()
            MyCommand.Connection = MyConnection
            MyCommand.CommandText = "INSERT INTO ProduseCC (ComandaClientID, Cod, Denumire, UM, Cantitate, PretUnitar, Valoare) VALUES (@ComandaClientID, @Cod, @Denumire, @UM, @Cantitate, @PretUnitar, @Valoare)"
            ' The parent order ID is taken from the caller and is not checked against existing
            ' orders here.
            MyCommand.Parameters.Add("@ComandaClientID", SqlDbType.Int, 4, "ComandaClientID")
            MyCommand.Parameters.Item("@ComandaClientID").Value = iComandaClientID
            MyCommand.Parameters.Add("@Cod", SqlDbType.NVarChar, 50, "Cod")
            MyCommand.Parameters.Item("@Cod").Value = sCodProdusCC
            MyCommand.Parameters.Add("@Denumire", SqlDbType.NVarChar, 250, "Denumire")
            MyCommand.Parameters.Item("@Denumire").Value = sDenumireProdusCC
            MyCommand.Parameters.Add("@UM", SqlDbType.NVarChar, 50, "UM")
            MyCommand.Parameters.Item("@UM").Value = sUMProdusCC
            MyCommand.Parameters.Add("@Cantitate", SqlDbType.Decimal, 9, "Cantitate")
            MyCommand.Parameters.Item("@Cantitate").Value = dCantitateProdusCC
            MyCommand.Parameters.Add("@PretUnitar", SqlDbType.Decimal, 9, "PretUnitar")
            MyCommand.Parameters.Item("@PretUnitar").Value = dPretUnitarProdusCC
            ' Valoare is not derived from Cantitate and PretUnitar; for example, 2 units at 7.50
            ' store whatever value is passed.
            MyCommand.Parameters.Add("@Valoare", SqlDbType.Decimal, 9, "Valoare")
            MyCommand.Parameters.Item("@Valoare").Value = dValoareProdusCC

            MyCommand.ExecuteNonQuery()
            frmMain.Cursor = Cursors.Arrow
        Catch MyException As System.Exception
            frmMain.Cursor = Cursors.Arrow
            MsgBox("Eroare (InsertProduseCC): " & MyException.Source & ": " & MyException.Message, MsgBoxStyle.Exclamation, "Eroare SQL")
        Finally
            MyConnection.Close()
            MyConnection.Dispose()
            MyCommand.Dispose()
        End Try
    End Sub
#End Region

#Region "InsertOperatieCasa"
    ''' <summary>
    ''' Adds one row to Casa with the document type, number, date, explanation and both amounts.
    ''' Incasari and Plati are separate columns and both are stored as given; nothing here checks
    ''' that only one of them is non-zero.
    ''' </summary>
    Public Sub InsertOperatieCasa(ByVal sTipAct As String, ByVal sNrAct As String, ByVal sDataOperatieCasa As String, ByVal sExplicatii As String, ByVal dIncasari As Double, ByVal dPlati As Double)
        Dim sConnString As String = My.Settings.pelvoDorConnectionString
        Dim MyConnection As SqlClient.SqlConnection
        Dim MyCommand As New SqlClient.SqlCommand
        Dim vNull As SqlTypes.SqlDateTime = SqlTypes.SqlDateTime.Null

        frmMain.Cursor = Cursors.WaitCursor

        MyConnection = New SqlClient.SqlConnection(sConnString)
        Try
            MyConnection.Open()
            MyCommand.Connection = MyConnection
            MyCommand.CommandText = "INSERT INTO Casa (TipAct, NrAct, Data, Explicatii, Incasari, Plati) VALUES (@TipAct, @NrAct, @Data, @Explicatii, @Incasari, @Plati)"
            MyCommand.Parameters.Add("@TipAct", SqlDbType.NVarChar, 50, "TipAct")
            MyCommand.Parameters.Item("@TipAct").Value = sTipAct
            ' The document number is text of up to 50 characters, so numbers with letters or
            ' separators are kept as typed.
            MyCommand.Parameters.Add("@NrAct", SqlDbType.VarChar, 50, "NrAct")
            MyCommand.Parameters.Item("@NrAct").Value = sNrAct
            MyCommand.Parameters.Add("@Data", SqlDbType.SmallDateTime)
            ' The date is parsed with CDate, so an empty or unreadable string stops the insert and
            ' shows the message.
            MyCommand.Parameters.Item("@Data").Value = CDate(sDataOperatieCasa)
            ' Explicatii is nvarchar(max) and is never cut.
            MyCommand.Parameters.Add("@Explicatii", SqlDbType.NVarChar, -1, "Explicatii")
            MyCommand.Parameters.Item("@Explicatii").Value = sExplicatii
            MyCommand.Parameters.Add("@Incasari", SqlDbType.Decimal, 9, "Incasari")
            MyCommand.Parameters.Item("@Incasari").Value = dIncasari
            MyCommand.Parameters.Add("@Plati", SqlDbType.Decimal, 9, "Plati")
            MyCommand.Parameters.Item("@Plati").Value = dPlati

            MyCommand.ExecuteNonQuery()
            frmMain.Cursor = Cursors.Arrow
        Catch MyException As System.Exception
            frmMain.Cursor = Cursors.Arrow
            MsgBox("Eroare (InsertOperatieCasa): " & MyException.Source & ": " & MyException.Message, MsgBoxStyle.Exclamation, "Eroare SQL")
        Finally
            MyConnection.Close()
            MyConnection.Dispose()
            MyCommand.Dispose()
        End Try
    End Sub
#End Region

#Region "ImportaClienti"
    ''' <summary>
    ''' Inserts one client into Clienti and returns True only after ExecuteNonQuery succeeds. On any
    ''' exception caught below, the function's return value is never assigned, so it returns False,
    ''' the Boolean default. An import loop can therefore count the failures.
    ''' </summary>
    Public Function ImportaClienti(ByVal sDenumire As String, ByVal sNrRegCom As String, ByVal sCIF_CNP As String, ByVal sSediul As String, ByVal sJudetul As String, ByVal sContul As String, ByVal sBanca As String, ByVal sPersoanaDeContact As String, ByVal sTelefon As String, ByVal sFax As String, ByVal sEmail As String, ByVal sObservatii As String) As Boolean
        Dim sConnString As String = My.Settings.pelvoDorConnectionString
        Dim MyConnection As SqlClient.SqlConnection
        Dim MyCommand As New SqlClient.SqlCommand

        frmMain.Cursor = Cursors.WaitCursor

        MyConnection = New SqlClient.SqlConnection(sConnString)
        Try
            MyConnection.Open()
            MyCommand.Connection = MyConnection
            MyCommand.CommandText = "INSERT INTO Clienti (Denumire, NrRegCom, CIF_CNP, Sediul, Judetul, Contul, Banca, PersoanaDeContact, Telefon, Fax, Email, Observatii, ModificatDe, DataOraModificare) VALUES (@Denumire, @NrRegCom, @CIF_CNP, @Sediul, @Judetul, @Contul, @Banca, @PersoanaDeContact, @Telefon, @Fax, @Email, @Observatii, @ModificatDe, @DataOraModificare)"
            MyCommand.Parameters.Add("@Denumire", SqlDbType.NVarChar, 150, "Denumire")
            MyCommand.Parameters.Item("@Denumire").Value = sDenumire
            ' NrRegCom, CIF_CNP, Contul, Telefon and Fax go as varchar; CIF_CNP is capped at 20
            ' characters, as in the document tables.
            MyCommand.Parameters.Add("@NrRegCom", SqlDbType.VarChar, 50, "NrRegCom")
            MyCommand.Parameters.Item("@NrRegCom").Value = sNrRegCom
            MyCommand.Parameters.Add("@CIF_CNP", SqlDbType.VarChar, 20, "CIF_CNP")
            MyCommand.Parameters.Item("@CIF_CNP").Value = sCIF_CNP
            ' Sediul is nvarchar(max) here, while the document inserts send at most 250 characters
            ' of the address.
            MyCommand.Parameters.Add("@Sediul", SqlDbType.NVarChar, -1, "Sediul")
            MyCommand.Parameters.Item("@Sediul").Value = sSediul
            MyCommand.Parameters.Add("@Judetul", SqlDbType.NVarChar, 50, "Judetul")
            MyCommand.Parameters.Item("@Judetul").Value = sJudetul
            MyCommand.Parameters.Add("@Contul", SqlDbType.VarChar, 50, "Contul")
            MyCommand.Parameters.Item("@Contul").Value = sContul
            MyCommand.Parameters.Add("@Banca", SqlDbType.NVarChar, 150, "Banca")
            MyCommand.Parameters.Item("@Banca").Value = sBanca
            MyCommand.Parameters.Add("@PersoanaDeContact", SqlDbType.NVarChar, 150, "PersoanaDeContact")
            MyCommand.Parameters.Item("@PersoanaDeContact").Value = sPersoanaDeContact
            MyCommand.Parameters.Add("@Telefon", SqlDbType.VarChar, 50, "Telefon")
            MyCommand.Parameters.Item("@Telefon").Value = sTelefon
            MyCommand.Parameters.Add("@Fax", SqlDbType.VarChar, 50, "Fax")
            MyCommand.Parameters.Item("@Fax").Value = sFax
            MyCommand.Parameters.Add("@Email", SqlDbType.NVarChar, 150, "Email")
            MyCommand.Parameters.Item("@Email").Value = sEmail
            MyCommand.Parameters.Add("@Observatii", SqlDbType.NVarChar, -1, "Observatii")
            MyCommand.Parameters.Item("@Observatii").Value = sObservatii
            ' ModificatDe is capped at 10 characters here, so only the first 10 characters of
            ' sUtilizatorCurent are sent, while the document tables take 150.
            MyCommand.Parameters.Add("@ModificatDe", SqlDbType.VarChar, 10, "ModificatDe")
            MyCommand.Parameters.Item("@ModificatDe").Value = sUtilizatorCurent
            MyCommand.Parameters.Add("@DataOraModificare", SqlDbType.SmallDateTime)
            MyCommand.Parameters.Item("@DataOraModificare").Value = AcumLaSecunda()

            MyCommand.ExecuteNonQuery()
            ' Assigning to the function's name sets its return value without leaving; Finally
            ' still runs and closes the connection.
            ImportaClienti = True
            frmMain.Cursor = Cursors.Arrow
        Catch MyException As System.Exception
            frmMain.Cursor = Cursors.Arrow
            MsgBox("Eroare (ImportaClienti): " & vbCrLf & "Sursă: " & MyException.Source & vbCrLf & "Mesaj: " & MyException.Message, MsgBoxStyle.Exclamation, "Eroare la conexiune!")
        Finally
            MyConnection.Close()
            MyConnection.Dispose()
            MyCommand.Dispose()
        End Try
    End Function
#End Region

#Region "ImportFurnizori"
    ''' <summary>
    ''' Inserts one supplier into Furnizori and returns True only when the insert ran. Any exception
    ''' caught below leaves the result at False after the message is shown.
    ''' </summary>
    Public Function ImportFurnizori(ByVal sDenumire As String, ByVal sCod As String, ByVal sNrORC As String, ByVal sCIF_CUI As String, ByVal sAdresa As String, ByVal sTelefon As String, ByVal sFax As String, ByVal sEmail As String, ByVal sPersContact As String, ByVal sProduseServicii As String, ByVal sObservatii As String) As Boolean
            Dim sConnString As String = My.Settings.pelvoDorConnectionString
            Dim MyConnection As SqlClient.SqlConnection
            Dim MyCommand As New SqlClient.SqlCommand

            frmMain.Cursor = Cursors.WaitCursor

            MyConnection = New SqlClient.SqlConnection(sConnString)

            Try
                MyConnection.Open()
                MyCommand.Connection = MyConnection
            ' There are 13 columns, paired by position with the VALUES list; the two audit columns
            ' come last.
            MyCommand.CommandText = "INSERT INTO Furnizori (Denumire, Cod, NrORC, CIF_CUI, Adresa, Telefon, Fax, Email, PersContact, ProduseServicii, Observatii, ModificatDe, DataOraModificare) VALUES (@Denumire, @Cod, @NrORC, @CIF_CUI, @Adresa, @Telefon, @Fax, @Email, @PersContact, @ProduseServicii, @Observatii, @ModificatDe, @DataOraModificare)"
            MyCommand.Parameters.Add("@Denumire", SqlDbType.NVarChar, 250, "Denumire")
            MyCommand.Parameters.Item("@Denumire").Value = sDenumire
            MyCommand.Parameters.Add("@Cod", SqlDbType.VarChar, 50, "Cod")
            MyCommand.Parameters.Item("@Cod").Value = sCod
            MyCommand.Parameters.Add("@NrORC", SqlDbType.NVarChar, 50, "NrORC")
            MyCommand.Parameters.Item("@NrORC").Value = sNrORC
            MyCommand.Parameters.Add("@CIF_CUI", SqlDbType.NVarChar, 50, "CIF_CUI")
            MyCommand.Parameters.Item("@CIF_CUI").Value = sCIF_CUI
            ' Adresa, ProduseServicii and Observatii are nvarchar(max), so none of them is cut.
            MyCommand.Parameters.Add("@Adresa", SqlDbType.NVarChar, -1, "Adresa")
            MyCommand.Parameters.Item("@Adresa").Value = sAdresa
            MyCommand.Parameters.Add("@Telefon", SqlDbType.NVarChar, 50, "Telefon")
            MyCommand.Parameters.Item("@Telefon").Value = sTelefon
            MyCommand.Parameters.Add("@Fax", SqlDbType.NVarChar, 50, "Fax")
            MyCommand.Parameters.Item("@Fax").Value = sFax
            MyCommand.Parameters.Add("@Email", SqlDbType.NVarChar, 150, "Email")
            MyCommand.Parameters.Item("@Email").Value = sEmail
            MyCommand.Parameters.Add("@PersContact", SqlDbType.NVarChar, 150, "PersContact")
            MyCommand.Parameters.Item("@PersContact").Value = sPersContact
            MyCommand.Parameters.Add("@ProduseServicii", SqlDbType.NVarChar, -1, "ProduseServicii")
            MyCommand.Parameters.Item("@ProduseServicii").Value = sProduseServicii
            MyCommand.Parameters.Add("@Observatii", SqlDbType.NVarChar, -1, "Observatii")
            MyCommand.Parameters.Item("@Observatii").Value = sObservatii
            ' As in ImportaClienti, the author name is capped at 10 characters.
            MyCommand.Parameters.Add("@ModificatDe", SqlDbType.VarChar, 10, "ModificatDe")
            MyCommand.Parameters.Item("@ModificatDe").Value = sUtilizatorCurent
            MyCommand.Parameters.Add("@DataOraModificare", SqlDbType.SmallDateTime)
            MyCommand.Parameters.Item("@DataOraModificare").Value = AcumLaSecunda()

            MyCommand.ExecuteNonQuery()
            ' True is set only after the insert has run; a failure skips this line and the
            ' function returns False.
            ImportFurnizori = True
            frmMain.Cursor = Cursors.Arrow
            Catch MyException As System.Exception
                frmMain.Cursor = Cursors.Arrow
                MsgBox("Eroare (ImportFurnizori): " & vbCrLf & "Sursă: " & MyException.Source & vbCrLf & "Mesaj: " & MyException.Message, MsgBoxStyle.Exclamation, "Eroare la conexiune!")
            Finally
                MyConnection.Close()
                MyConnection.Dispose()
                MyCommand.Dispose()
            End Try
    End Function

#End Region

#Region "ImportDelegati"
    ''' <summary>
    ''' Inserts one delegate into Delegati, with identity document series and number, who issued it,
    ''' and the means of transport with its number. It returns True only after the insert runs.
    ''' </summary>
    Public Function ImportDelegat(ByVal sNumele As String, ByVal sSeriaBI_CI As String, ByVal sNumarBI_CI As String, ByVal sEliberat As String, ByVal sMijlocDeTransport As String, ByVal sNumarMijlocDeTransport As String) As Boolean
        Dim sConnString As String = My.Settings.pelvoDorConnectionString
        Dim MyConnection As SqlClient.SqlConnection
        Dim MyCommand As New SqlClient.SqlCommand
        Dim vNull As SqlTypes.SqlDateTime = SqlTypes.SqlDateTime.Null

        frmMain.Cursor = Cursors.WaitCursor

        MyConnection = New SqlClient.SqlConnection(sConnString)

        Try
            MyConnection.Open()
            MyCommand.Connection = MyConnection
            MyCommand.CommandText = "INSERT INTO Delegati (Numele, SeriaBI_CI, NumarBI_CI, Eliberat, MijlocDeTransport, NumarMijlocDeTransport, ModificatDe, DataOraModificare) VALUES (@Numele, @SeriaBI_CI, @NumarBI_CI, @Eliberat, @MijlocDeTransport, @NumarMijlocDeTransport, @ModificatDe, @DataOraModificare)"
            MyCommand.Parameters.Add("@Numele", SqlDbType.NVarChar, 150, "Numele")
            MyCommand.Parameters.Item("@Numele").Value = sNumele
            ' The identity document series and number, and the transport number, go as varchar
            ' capped at 50 characters.
            MyCommand.Parameters.Add("@SeriaBI_CI", SqlDbType.VarChar, 50, "SeriaBI_CI")
            MyCommand.Parameters.Item("@SeriaBI_CI").Value = sSeriaBI_CI
            MyCommand.Parameters.Add("@NumarBI_CI", SqlDbType.VarChar, 50, "NumarBI_CI")
            MyCommand.Parameters.Item("@NumarBI_CI").Value = sNumarBI_CI
            MyCommand.Parameters.Add("@Eliberat", SqlDbType.NVarChar, 150, "Eliberat")
            MyCommand.Parameters.Item("@Eliberat").Value = sEliberat
            MyCommand.Parameters.Add("@MijlocDeTransport", SqlDbType.NVarChar, 100, "MijlocDeTransport")
            MyCommand.Parameters.Item("@MijlocDeTransport").Value = sMijlocDeTransport
            MyCommand.Parameters.Add("@NumarMijlocDeTransport", SqlDbType.VarChar, 50, "NumarMijlocDeTransport")
            MyCommand.Parameters.Item("@NumarMijlocDeTransport").Value = sNumarMijlocDeTransport
            ' Here the author is capped at 150 characters, as varchar rather than the nvarchar
            ' used by the document tables.
            MyCommand.Parameters.Add("@ModificatDe", SqlDbType.VarChar, 150, "ModificatDe")
            MyCommand.Parameters.Item("@ModificatDe").Value = sUtilizatorCurent
            MyCommand.Parameters.Add("@DataOraModificare", SqlDbType.SmallDateTime)
            MyCommand.Parameters.Item("@DataOraModificare").Value = AcumLaSecunda()

            MyCommand.ExecuteNonQuery()
            ' Set only on success. An exception caught below leaves the Boolean default, False.
            ImportDelegat = True
            frmMain.Cursor = Cursors.Arrow
        Catch MyException As System.Exception
            frmMain.Cursor = Cursors.Arrow
            MsgBox("Eroare (ImportDelegati): " & vbCrLf & "Sursă: " & MyException.Source & vbCrLf & "Mesaj: " & MyException.Message, MsgBoxStyle.Exclamation, "Eroare la conexiune!")
        Finally
            MyConnection.Close()
            MyConnection.Dispose()
            MyCommand.Dispose()
        End Try
    End Function
#End Region

#Region "ImportaProdusServiciu"
    ''' <summary>
    ''' Adds one product or service to the ProduseServicii catalog and returns True only after the
    ''' insert runs. On any caught exception it returns False after showing the message.
    ''' </summary>
    Public Function ImportaProdusServiciu(ByVal sDenumirePS As String, ByVal sCodPS As String, ByVal sUnitateDeMasuraPS As String, ByVal dPretUnitarPS As Double, ByVal sObservatiiPS As String) As Boolean
        Dim sConnString As String = My.Settings.pelvoDorConnectionString
        Dim MyConnection As SqlClient.SqlConnection
        Dim MyCommand As New SqlClient.SqlCommand

        frmMain.Cursor = Cursors.WaitCursor

        MyConnection = New SqlClient.SqlConnection(sConnString)

        Try
            MyConnection.Open()
            MyCommand.Connection = MyConnection
            MyCommand.CommandText = "INSERT INTO ProduseServicii (Denumire, Cod, UnitateMasura, PretUnitar, Observatii, ModificatDe, DataOraModificare) VALUES (@Denumire, @Cod, @UnitateMasura, @PretUnitar, @Observatii, @ModificatDe, @DataOraModificare)"
            ' The catalog name is nvarchar(max) and is never cut here. Line-item inserts send at
            ' most 250 characters of Denumire, so a longer catalog name would be cut when copied
            ' into a document line through them.
            MyCommand.Parameters.Add("@Denumire", SqlDbType.NVarChar, -1, "Denumire")
            MyCommand.Parameters.Item("@Denumire").Value = sDenumirePS
            MyCommand.Parameters.Add("@Cod", SqlDbType.NVarChar, 50, "Cod")
            MyCommand.Parameters.Item("@Cod").Value = sCodPS
            MyCommand.Parameters.Add("@UnitateMasura", SqlDbType.NVarChar, 50, "UnitateMasura")
            MyCommand.Parameters.Item("@UnitateMasura").Value = sUnitateDeMasuraPS
            ' The unit price is sent as a decimal; the column's scale decides how many decimals
            ' are kept.
            MyCommand.Parameters.Add("@PretUnitar", SqlDbType.Decimal, 9, "PretUnitar")
            MyCommand.Parameters.Item("@PretUnitar").Value = dPretUnitarPS
            MyCommand.Parameters.Add("@Observatii", SqlDbType.NVarChar, -1, "Observatii")
            MyCommand.Parameters.Item("@Observatii").Value = sObservatiiPS
            ' The author is capped at 10 characters here, as in ImportaClienti and
            ' ImportFurnizori.
            MyCommand.Parameters.Add("@ModificatDe", SqlDbType.VarChar, 10, "ModificatDe")
            MyCommand.Parameters.Item("@ModificatDe").Value = sUtilizatorCurent
            MyCommand.Parameters.Add("@DataOraModificare", SqlDbType.SmallDateTime)
            MyCommand.Parameters.Item("@DataOraModificare").Value = AcumLaSecunda()

            MyCommand.ExecuteNonQuery()
            ImportaProdusServiciu = True
            ' The connection is closed here on success and closed again in Finally. A second Close
            ' on a closed connection does nothing, so the two calls do not conflict.
            MyConnection.Close()
            frmMain.Cursor = Cursors.Arrow
        Catch MyException As System.Exception
            frmMain.Cursor = Cursors.Arrow
            MsgBox("Eroare (ImportaProdusServiciu): " & MyException.Source & ": " & MyException.Message, MsgBoxStyle.Exclamation, "Eroare la conexiune!")
        Finally
            MyConnection.Close()
            MyConnection.Dispose()
            MyCommand.Dispose()
        End Try
    End Function
#End Region

#End Region

End Module
