''' <summary>
''' Reads and writes invoice rows and their line items in a SQL Server database, and shows invoice
''' lists in DataGridView11 on frmMain. Each procedure opens its own connection from the connection
''' string in My.Settings and shows a wait cursor on frmMain while it works. On an exception inside
''' Try it shows a message box and does not rethrow, so callers cannot tell success from failure.
''' InsertInvoice and UpdateInvoice write every invoice column plus the current user and a
''' timestamp, and InsertProduseServiciiInvoice adds one line item per call. LoadData_Invoices and
''' Cauta_Invoices bind the full or filtered list and then call CheckInvoiceStatus, which relies on
''' the column order their SELECT statements produce.
''' </summary>
Module Invoices

#Region "INVOICES"
    ''' <summary>
    ''' Writes one new Invoices row from the arguments in the order given. No value is checked or
    ''' computed here, so totals such as dSubtotal, dSalesTax and dTotal are stored exactly as the
    ''' caller passes them. The INSERT supplies no InvoiceID and the method returns nothing, so a
    ''' caller that needs that id for UpdateInvoice or InsertProduseServiciiInvoice must read it
    ''' back separately.
    ''' </summary>
    Public Sub InsertInvoice(ByVal nNumber As Integer, ByVal dtDate As Date, ByVal sCurrency As String, ByVal sBillingName As String, ByVal sBillingVAT As String, ByVal sBillingAddress As String, ByVal sBillingCity As String, ByVal sBillingState As String, ByVal sBillingZip As String, ByVal sBillingPhone As String, ByVal sShippingName As String, ByVal sShippingVAT As String, ByVal sShippingAddress As String, ByVal sShippingCity As String, ByVal sShippingState As String, ByVal sShippingZip As String, ByVal sShippingPhone As String, ByVal sSoldBy As String, ByVal sOrderNo As String, ByVal dtDateShipped As Date, ByVal sFOB As String, ByVal sShippedVia As String, ByVal sTerms As String, ByVal dSubtotal As Decimal, ByVal dTaxRate As Decimal, ByVal dSalesTax As Decimal, ByVal dShippingAndHandling As Decimal, ByVal dTotal As Decimal, ByVal sComments As String, ByVal nStatus As Integer)
        Dim sConnection As String = My.Settings.pelvoDorConnectionString
        Dim dbConnection As SqlClient.SqlConnection
        Dim dbCommand As New SqlClient.SqlCommand

        ' The wait cursor goes back to the arrow in both the success path and the Catch branch, so
        ' a failed insert does not leave the form looking busy.
        frmMain.Cursor = Cursors.WaitCursor
        dbConnection = New SqlClient.SqlConnection(sConnection)
        Try
            dbConnection.Open()

            'DEFINE THE SqlCommand OBJECT
            dbCommand.Connection = dbConnection
            ' Each @name in this statement needs a matching parameter added below, or
            ' ExecuteNonQuery fails and no row is written. ModificatDe and DataOraModificare are
            ' not arguments; they are filled from the current user and the clock.
            dbCommand.CommandText = "INSERT INTO Invoices (Number, Date, Currency, BillingName, BillingVAT, BillingAddress, BillingCity, BillingState, BillingZip, BillingPhone, ShippingName, ShippingVAT, ShippingAddress, ShippingCity, ShippingState, ShippingZip, ShippingPhone, SoldBy, OrderNo, DateShipped, FOB, ShippedVia, Terms, Subtotal, TaxRate, SalesTax, ShippingAndHandling, Total, Comments, Status, ModificatDe, DataOraModificare)VALUES (@Number, @Date, @Currency, @BillingName, @BillingVAT, @BillingAddress, @BillingCity, @BillingState, @BillingZip, @BillingPhone, @ShippingName, @ShippingVAT, @ShippingAddress, @ShippingCity, @ShippingState, @ShippingZip, @ShippingPhone, @SoldBy, @OrderNo, @DateShipped, @FOB, @ShippedVia, @Terms, @Subtotal, @TaxRate, @SalesTax, @ShippingAndHandling, @Total, @Comments, @Status, @ModificatDe, @DataOraModificare)"

            ' The last argument of Parameters.Add sets SourceColumn, which only a DataAdapter
            ' uses. For this direct ExecuteNonQuery only the name, type, size and Value matter.
            dbCommand.Parameters.Add("@Number", SqlDbType.Int, 4, "Number")
            dbCommand.Parameters("@Number").Value = nNumber
            ' SmallDateTime has a much narrower range than the .NET Date type, so a value outside
            ' it, such as an uninitialised Date, makes the insert fail and brings up the message
            ' box.
            dbCommand.Parameters.Add("@Date", SqlDbType.SmallDateTime)
            dbCommand.Parameters("@Date").Value = dtDate
            dbCommand.Parameters.Add("@Currency", SqlDbType.NVarChar, 50, "Currency")
            dbCommand.Parameters("@Currency").Value = sCurrency
            dbCommand.Parameters.Add("@BillingName", SqlDbType.NVarChar, 150, "BillingName")
            dbCommand.Parameters("@BillingName").Value = sBillingName
            ' With an explicit Size the parameter sends at most that many characters, so for
            ' example a VAT code longer than 20 characters is cut down to 20.
            dbCommand.Parameters.Add("@BillingVAT", SqlDbType.VarChar, 20, "BillingVAT")
            dbCommand.Parameters("@BillingVAT").Value = sBillingVAT
            ' Size -1 declares an NVarChar(max) parameter, so addresses are not capped at a fixed
            ' length on the client side.
            dbCommand.Parameters.Add("@BillingAddress", SqlDbType.NVarChar, -1, "BillingAddress")
            dbCommand.Parameters("@BillingAddress").Value = sBillingAddress
            dbCommand.Parameters.Add("@BillingCity", SqlDbType.NVarChar, 100, "BillingCity")
            dbCommand.Parameters("@BillingCity").Value = sBillingCity
            dbCommand.Parameters.Add("@BillingState", SqlDbType.NVarChar, 100, "BillingState")
            dbCommand.Parameters("@BillingState").Value = sBillingState
            dbCommand.Parameters.Add("@BillingZip", SqlDbType.VarChar, 50, "BillingZip")
            dbCommand.Parameters("@BillingZip").Value = sBillingZip
            dbCommand.Parameters.Add("@BillingPhone", SqlDbType.NVarChar, 100, "BillingPhone")
            dbCommand.Parameters("@BillingPhone").Value = sBillingPhone

            dbCommand.Parameters.Add("@ShippingName", SqlDbType.NVarChar, 150, "ShippingName")
            dbCommand.Parameters("@ShippingName").Value = sShippingName
            dbCommand.Parameters.Add("@ShippingVAT", SqlDbType.VarChar, 20, "ShippingVAT")
            dbCommand.Parameters("@ShippingVAT").Value = sShippingVAT
            dbCommand.Parameters.Add("@ShippingAddress", SqlDbType.NVarChar, -1, "ShippingAddress")
            dbCommand.Parameters("@ShippingAddress").Value = sShippingAddress
            dbCommand.Parameters.Add("@ShippingCity", SqlDbType.NVarChar, 100, "ShippingCity")
            dbCommand.Parameters("@ShippingCity").Value = sShippingCity
            dbCommand.Parameters.Add("@ShippingState", SqlDbType.NVarChar, 100, "ShippingState")
            dbCommand.Parameters("@ShippingState").Value = sShippingState
            dbCommand.Parameters.Add("@ShippingZip", SqlDbType.VarChar, 50, "ShippingZip")
            dbCommand.Parameters("@ShippingZip").Value = sShippingZip
            dbCommand.Parameters.Add("@ShippingPhone", SqlDbType.NVarChar, 100, "ShippingPhone")
            dbCommand.Parameters("@ShippingPhone").Value = sShippingPhone
            dbCommand.Parameters.Add("@SoldBy", SqlDbType.NVarChar, 150, "SoldBy")
            dbCommand.Parameters("@SoldBy").Value = sSoldBy
            dbCommand.Parameters.Add("@OrderNo", SqlDbType.VarChar, 50, "OrderNo")
            dbCommand.Parameters("@OrderNo").Value = sOrderNo
            dbCommand.Parameters.Add("@DateShipped", SqlDbType.SmallDateTime)
            dbCommand.Parameters("@DateShipped").Value = dtDateShipped
            dbCommand.Parameters.Add("@FOB", SqlDbType.VarChar, 50, "FOB")
            dbCommand.Parameters("@FOB").Value = sFOB
            dbCommand.Parameters.Add("@ShippedVia", SqlDbType.NVarChar, 250, "ShippedVia")
            dbCommand.Parameters("@ShippedVia").Value = sShippedVia
            dbCommand.Parameters.Add("@Terms", SqlDbType.NVarChar, 250, "Terms")
            dbCommand.Parameters("@Terms").Value = sTerms

            dbCommand.Parameters.Add("@Subtotal", SqlDbType.Decimal, 9, "Subtotal")
            dbCommand.Parameters("@Subtotal").Value = dSubtotal
            dbCommand.Parameters.Add("@TaxRate", SqlDbType.Decimal, 9, "TaxRate")
            dbCommand.Parameters("@TaxRate").Value = dTaxRate
            dbCommand.Parameters.Add("@SalesTax", SqlDbType.Decimal, 9, "SalesTax")
            dbCommand.Parameters("@SalesTax").Value = dSalesTax
            dbCommand.Parameters.Add("@ShippingAndHandling", SqlDbType.Decimal, 9, "ShippingAndHandling")
            dbCommand.Parameters("@ShippingAndHandling").Value = dShippingAndHandling

            dbCommand.Parameters.Add("@Total", SqlDbType.Decimal, 9, "Total")
            dbCommand.Parameters("@Total").Value = dTotal
            dbCommand.Parameters.Add("@Comments", SqlDbType.NVarChar, -1, "Comments")
            dbCommand.Parameters("@Comments").Value = sComments
            dbCommand.Parameters.Add("@Status", SqlDbType.Int, 4, "Status")
            dbCommand.Parameters("@Status").Value = nStatus
            ' The editor recorded is whatever sUtilizatorCurent holds at call time, so it must
            ' already be set when invoices are saved.
            dbCommand.Parameters.Add("@ModificatDe", SqlDbType.NVarChar, 150, "ModificatDe")
            dbCommand.Parameters("@ModificatDe").Value = sUtilizatorCurent
            dbCommand.Parameters.Add("@DataOraModificare", SqlDbType.SmallDateTime)
            ' SmallDateTime keeps only minute precision, so the seconds in this timestamp are
            ' rounded away when stored.
            dbCommand.Parameters("@DataOraModificare").Value = AcumLaSecunda()

            ' The affected-row count is ignored, so any insert that raises no error counts as
            ' success.
            dbCommand.ExecuteNonQuery()
            frmMain.Cursor = Cursors.Arrow
        Catch ex As Exception
            frmMain.Cursor = Cursors.Arrow
            ' The error goes only to the user. Nothing is rethrown or returned, so code after the
            ' call carries on as if the invoice had been saved.
            MsgBox("Eroare (InsertInvoice): " & ex.Source & ": " & ex.Message, MsgBoxStyle.Exclamation, "Eroare SQL")
        Finally
            ' Finally closes and disposes the connection and the command whether or not the insert
            ' worked. Close on a connection whose Open failed does nothing harmful.
            dbConnection.Close()
            dbConnection.Dispose()
            dbCommand.Dispose()
        End Try

    End Sub

    ''' <summary>
    ''' Overwrites every column of the invoice whose InvoiceID equals nInvoiceID, including Number,
    ''' with the arguments given. Callers must therefore pass the invoice's full current state, not
    ''' only the fields that changed. If no row has that InvoiceID, nothing changes and no message
    ''' is shown, because the affected-row count is not examined.
    ''' </summary>
    Public Sub UpdateInvoice(ByVal nNumber As Integer, ByVal dtDate As Date, ByVal sCurrency As String, ByVal sBillingName As String, ByVal sBillingVAT As String, ByVal sBillingAddress As String, ByVal sBillingCity As String, ByVal sBillingState As String, ByVal sBillingZip As String, ByVal sBillingPhone As String, ByVal sShippingName As String, ByVal sShippingVAT As String, ByVal sShippingAddress As String, ByVal sShippingCity As String, ByVal sShippingState As String, ByVal sShippingZip As String, ByVal sShippingPhone As String, ByVal sSoldBy As String, ByVal sOrderNo As String, ByVal dtDateShipped As Date, ByVal sFOB As String, ByVal sShippedVia As String, ByVal sTerms As String, ByVal dSubtotal As Decimal, ByVal dTaxRate As Decimal, ByVal dSalesTax As Decimal, ByVal dShippingAndHandling As Decimal, ByVal dTotal As Decimal, ByVal sComments As String, ByVal nStatus As Integer, ByVal nInvoiceID As Integer)
        Dim sConnection As String = My.Settings.pelvoDorConnectionString
        Dim dbConnection As SqlClient.SqlConnection
        Dim dbCommand As New SqlClient.SqlCommand

        frmMain.Cursor = Cursors.WaitCursor
        dbConnection = New SqlClient.SqlConnection(sConnection)
        Try
            dbConnection.Open()

            'DEFINE THE SqlCommand OBJECT
            dbCommand.Connection = dbConnection
            ' Uses the same column list as InsertInvoice, plus the WHERE clause. Adding a column
            ' to one statement means adding it to the other and to both parameter lists.
            dbCommand.CommandText = "UPDATE Invoices SET Number = @Number, Date = @Date, Currency = @Currency, BillingName = @BillingName, BillingVAT=@BillingVAT, BillingAddress = @BillingAddress, BillingCity = @BillingCity, BillingState = @BillingState, BillingZip = @BillingZip, BillingPhone = @BillingPhone, ShippingName = @ShippingName, ShippingVAT=@ShippingVAT, ShippingAddress = @ShippingAddress, ShippingCity = @ShippingCity, ShippingState = @ShippingState, ShippingZip = @ShippingZip, ShippingPhone = @ShippingPhone, SoldBy = @SoldBy, OrderNo = @OrderNo, DateShipped = @DateShipped, FOB = @FOB, ShippedVia = @ShippedVia, Terms = @Terms, Subtotal = @Subtotal, TaxRate = @TaxRate, SalesTax = @SalesTax, ShippingAndHandling = @ShippingAndHandling, Total = @Total, Comments = @Comments, Status = @Status, ModificatDe = @ModificatDe, DataOraModificare = @DataOraModificare WHERE InvoiceID=@InvoiceID"

            dbCommand.Parameters.Add("@Number", SqlDbType.Int, 4, "Number")
            dbCommand.Parameters("@Number").Value = nNumber
            dbCommand.Parameters.Add("@Date", SqlDbType.SmallDateTime)
            dbCommand.Parameters("@Date").Value = dtDate
            dbCommand.Parameters.Add("@Currency", SqlDbType.NVarChar, 50, "Currency")
            dbCommand.Parameters("@Currency").Value = sCurrency
            dbCommand.Parameters.Add("@BillingName", SqlDbType.NVarChar, 150, "BillingName")
            dbCommand.Parameters("@BillingName").Value = sBillingName
            dbCommand.Parameters.Add("@BillingVAT", SqlDbType.VarChar, 20, "BillingVAT")
            dbCommand.Parameters("@BillingVAT").Value = sBillingVAT
            dbCommand.Parameters.Add("@BillingAddress", SqlDbType.NVarChar, -1, "BillingAddress")
            dbCommand.Parameters("@BillingAddress").Value = sBillingAddress
            dbCommand.Parameters.Add("@BillingCity", SqlDbType.NVarChar, 100, "BillingCity")
            dbCommand.Parameters("@BillingCity").Value = sBillingCity
            dbCommand.Parameters.Add("@BillingState", SqlDbType.NVarChar, 100, "BillingState")
            dbCommand.Parameters("@BillingState").Value = sBillingState
            dbCommand.Parameters.Add("@BillingZip", SqlDbType.VarChar, 50, "BillingZip")
            dbCommand.Parameters("@BillingZip").Value = sBillingZip
            dbCommand.Parameters.Add("@BillingPhone", SqlDbType.NVarChar, 100, "BillingPhone")
            dbCommand.Parameters("@BillingPhone").Value = sBillingPhone

            dbCommand.Parameters.Add("@ShippingName", SqlDbType.NVarChar, 150, "ShippingName")
            dbCommand.Parameters("@ShippingName").Value = sShippingName
            dbCommand.Parameters.Add("@ShippingVAT", SqlDbType.VarChar, 20, "ShippingVAT")
            dbCommand.Parameters("@ShippingVAT").Value = sShippingVAT
            dbCommand.Parameters.Add("@ShippingAddress", SqlDbType.NVarChar, -1, "ShippingAddress")
            dbCommand.Parameters("@ShippingAddress").Value = sShippingAddress
            dbCommand.Parameters.Add("@ShippingCity", SqlDbType.NVarChar, 100, "ShippingCity")
            dbCommand.Parameters("@ShippingCity").Value = sShippingCity
            dbCommand.Parameters.Add("@ShippingState", SqlDbType.NVarChar, 100, "ShippingState")
            dbCommand.Parameters("@ShippingState").Value = sShippingState
            dbCommand.Parameters.Add("@ShippingZip", SqlDbType.VarChar, 50, "ShippingZip")
            dbCommand.Parameters("@ShippingZip").Value = sShippingZip
            dbCommand.Parameters.Add("@ShippingPhone", SqlDbType.NVarChar, 100, "ShippingPhone")
            dbCommand.Parameters("@ShippingPhone").Value = sShippingPhone
            dbCommand.Parameters.Add("@SoldBy", SqlDbType.NVarChar, 150, "SoldBy")
            dbCommand.Parameters("@SoldBy").Value = sSoldBy
            dbCommand.Parameters.Add("@OrderNo", SqlDbType.VarChar, 50, "OrderNo")
            dbCommand.Parameters("@OrderNo").Value = sOrderNo
            dbCommand.Parameters.Add("@DateShipped", SqlDbType.SmallDateTime)
            dbCommand.Parameters("@DateShipped").Value = dtDateShipped
            dbCommand.Parameters.Add("@FOB", SqlDbType.VarChar, 50, "FOB")
            dbCommand.Parameters("@FOB").Value = sFOB
            dbCommand.Parameters.Add("@ShippedVia", SqlDbType.NVarChar, 250, "ShippedVia")
            dbCommand.Parameters("@ShippedVia").Value = sShippedVia
            dbCommand.Parameters.Add("@Terms", SqlDbType.NVarChar, 250, "Terms")
            dbCommand.Parameters("@Terms").Value = sTerms

            dbCommand.Parameters.Add("@Subtotal", SqlDbType.Decimal, 9, "Subtotal")
            dbCommand.Parameters("@Subtotal").Value = dSubtotal
            dbCommand.Parameters.Add("@TaxRate", SqlDbType.Decimal, 9, "TaxRate")
            dbCommand.Parameters("@TaxRate").Value = dTaxRate
            dbCommand.Parameters.Add("@SalesTax", SqlDbType.Decimal, 9, "SalesTax")
            dbCommand.Parameters("@SalesTax").Value = dSalesTax
            dbCommand.Parameters.Add("@ShippingAndHandling", SqlDbType.Decimal, 9, "ShippingAndHandling")
            dbCommand.Parameters("@ShippingAndHandling").Value = dShippingAndHandling

            dbCommand.Parameters.Add("@Total", SqlDbType.Decimal, 9, "Total")
            dbCommand.Parameters("@Total").Value = dTotal
            dbCommand.Parameters.Add("@Comments", SqlDbType.NVarChar, -1, "Comments")
            dbCommand.Parameters("@Comments").Value = sComments
            dbCommand.Parameters.Add("@Status", SqlDbType.Int, 4, "Status")
            dbCommand.Parameters("@Status").Value = nStatus
            dbCommand.Parameters.Add("@ModificatDe", SqlDbType.NVarChar, 150, "ModificatDe")
            dbCommand.Parameters("@ModificatDe").Value = sUtilizatorCurent
            dbCommand.Parameters.Add("@DataOraModificare", SqlDbType.SmallDateTime)
            ' Same minute-precision timestamp as in InsertInvoice.
            dbCommand.Parameters("@DataOraModificare").Value = AcumLaSecunda()
            ' @InvoiceID only selects the row. InvoiceID is not in the SET list, so an update
            ' never changes it.
            dbCommand.Parameters.Add("@InvoiceID", SqlDbType.Int, 4, "InvoiceID")
            dbCommand.Parameters("@InvoiceID").Value = nInvoiceID

            dbCommand.ExecuteNonQuery()
            frmMain.Cursor = Cursors.Arrow
        Catch ex As Exception
            frmMain.Cursor = Cursors.Arrow
            MsgBox("Eroare (UpdateInvoice): " & ex.Source & ": " & ex.Message, MsgBoxStyle.Exclamation, "Eroare SQL")
        Finally
            dbConnection.Close()
            dbConnection.Dispose()
            dbCommand.Dispose()
        End Try

    End Sub

    ''' <summary>
    ''' Adds one line item to the invoice with InvoiceID nInvoiceID, so a multi-line invoice needs
    ''' one call per item. Each call uses its own connection with no shared transaction, so a
    ''' failure partway through keeps the invoice and the items already stored. dTotalPS is stored
    ''' as passed and is not checked against quantity times unit price: for 3 units at 12.50 the
    ''' caller must itself pass 37.50.
    ''' </summary>
    Public Sub InsertProduseServiciiInvoice(ByVal nInvoiceID As Integer, ByVal dQuantityPS As Double, ByVal sDescriptionPS As String, ByVal dUnitPricePS As Double, ByVal dTotalPS As Double)
        Dim sConnection As String = My.Settings.pelvoDorConnectionString
        Dim dbConnection As SqlClient.SqlConnection
        Dim dbCommand As New SqlClient.SqlCommand

        frmMain.Cursor = Cursors.WaitCursor
        dbConnection = New SqlClient.SqlConnection(sConnection)
        Try
            dbConnection.Open()

            'DEFINE THE SqlCommand OBJECT
            dbCommand.Connection = dbConnection
            ' The five @names here must match the five parameters added below, just as in the
            ' invoice statements.
            dbCommand.CommandText = "INSERT INTO ProduseServiciiInvoice (InvoiceID, Quantity, Description, UnitPrice, Total) VALUES (@InvoiceID, @Quantity, @Description, @UnitPrice, @Total)"

            dbCommand.Parameters.Add("@InvoiceID", SqlDbType.Int, 4, "InvoiceID")
            dbCommand.Parameters("@InvoiceID").Value = nInvoiceID
            ' The Double arguments are bound to Decimal parameters, so each value is converted to
            ' Decimal when the command runs.
            dbCommand.Parameters.Add("@Quantity", SqlDbType.Decimal, 9, "Quantity")
            dbCommand.Parameters("@Quantity").Value = dQuantityPS
            dbCommand.Parameters.Add("@Description", SqlDbType.NVarChar, 250, "Description")
            dbCommand.Parameters("@Description").Value = sDescriptionPS
            dbCommand.Parameters.Add("@UnitPrice", SqlDbType.Decimal, 9, "UnitPrice")
            dbCommand.Parameters("@UnitPrice").Value = dUnitPricePS
            dbCommand.Parameters.Add("@Total", SqlDbType.Decimal, 9, "Total")
            dbCommand.Parameters("@Total").Value = dTotalPS
            ' Nothing here checks that nInvoiceID refers to an existing invoice; only what the
            ' database itself enforces stops an orphan line item.
            dbCommand.ExecuteNonQuery()
            frmMain.Cursor = Cursors.Arrow
        Catch ex As Exception
            frmMain.Cursor = Cursors.Arrow
            MsgBox("Eroare (InsertProduseServiciiInvoice): " & ex.Source & ": " & ex.Message, MsgBoxStyle.Exclamation, "Eroare SQL")
        Finally
            dbConnection.Close()
            dbConnection.Dispose()
            dbCommand.Dispose()
        End Try

    End Sub

    ''' <summary>
    ''' Reloads the whole Invoices table into DataGridView11, highest Number first, replacing
    ''' whatever the grid showed before.
    ''' </summary>
    Public Sub LoadData_Invoices()
        frmMain.Cursor = Cursors.WaitCursor
        ' The grid is unbound here and its columns are cleared before the new binding. This lets
        ' it regenerate its columns from the new DataTable, so the fixed indices used below follow
        ' this query's column order.
        frmMain.DataGridView11.DataSource = Nothing
        Dim sConnection As String = My.Settings.pelvoDorConnectionString
        Dim dbConnection As New SqlClient.SqlConnection(sConnection)
        Try
            dbConnection.Open()
            Dim sSqlSelect As String

            sSqlSelect = "SELECT InvoiceID, Status, Number, Date, Currency, BillingName AS [BillingName], BillingVAT AS [BillingVAT], BillingAddress AS [BillingAddress], BillingCity AS [BillingCity], BillingState AS [BillingState], BillingZip AS [BillingZip], BillingPhone AS [BillingPhone], ShippingName AS [ShippingName], ShippingVAT AS [ShippingVAT], ShippingAddress AS [ShippingAddress], ShippingCity AS [ShippingCity], ShippingState AS [ShippingState], ShippingZip AS [ShippingZip], ShippingPhone AS [ShippingPhone], SoldBy AS [SoldBy], OrderNo AS [OrderNo], DateShipped AS [DateShipped], FOB AS [F.O.B.], ShippedVia AS [ShippedVia], Terms AS [Terms], Subtotal AS [Subtotal], TaxRate AS [TaxRate], SalesTax AS [SalesTax], ShippingAndHandling AS [ShippingAndHandling], Total, Comments FROM Invoices ORDER BY Number DESC"

            frmMain.DataGridView11.Columns.Clear()
            Dim cmd As New SqlClient.SqlDataAdapter(sSqlSelect, dbConnection)
            Dim dt As New DataTable
            ' InvariantCulture makes the DataTable's own string comparisons and sorting
            ' independent of the machine's regional settings. Display formatting is set per column
            ' further down.
            dt.Locale = System.Globalization.CultureInfo.InvariantCulture
            cmd.Fill(dt)
            frmMain.DataGridView11.DataSource = dt

            ' The indices follow the SELECT list: 0 is InvoiceID, 1 is Status, 3 is Date and 21 is
            ' DateShipped. Adding or removing a column before DateShipped in the query shifts
            ' these indices, so the wrong column gets hidden or formatted. InvoiceID and Status
            ' stay in the data so code can still read them while the user cannot see them.
            frmMain.DataGridView11.Columns(0).Visible = False 'InvoiceID
            frmMain.DataGridView11.Columns(1).Visible = False 'Status
            ' dd.MM.yyyy shows day and month zero-padded and separated by dots. This is the same
            ' layout that Cauta_Invoices matches with CONVERT style 104.
            frmMain.DataGridView11.Columns(3).DefaultCellStyle.Format = "dd.MM.yyyy" 'Date
            frmMain.DataGridView11.Columns(21).DefaultCellStyle.Format = "dd.MM.yyyy" 'DateShipped

            ' This has to run after DataSource is set, because it walks the bound rows. Called
            ' earlier, it would find no rows to colour.
            CheckInvoiceStatus()
            frmMain.Cursor = Cursors.Arrow
        Catch ex As Exception
            frmMain.Cursor = Cursors.Arrow
            MsgBox("Eroare (LoadData_Invoices): " & vbCrLf & "Sursă: " & ex.Source & vbCrLf & "Mesaj: " & ex.Message, MsgBoxStyle.Exclamation, "autoMinder")
        Finally
            dbConnection.Close()
            dbConnection.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' Shows the same list as LoadData_Invoices but filtered by six toolbar text boxes on frmMain.
    ''' Each box is a substring match on one column, and all six conditions must hold together.
    ''' </summary>
    Public Sub Cauta_Invoices()
        frmMain.Cursor = Cursors.WaitCursor
        frmMain.DataGridView11.DataSource = Nothing
        Dim sConnection As String = My.Settings.pelvoDorConnectionString
        Dim dbConnection As New SqlClient.SqlConnection(sConnection)
        Try
            dbConnection.Open()
            Dim sSqlSelect As String

            ' Each condition wraps the box text in % wildcards, so typing 12 in the number box
            ' matches 12, 112 and 1203. A blank box places no limit on its column, but rows where
            ' that column is NULL never satisfy LIKE and are left out. CONVERT style 104 turns
            ' Date into dd.mm.yyyy text, so typing .03. finds every invoice dated in March of any
            ' year. A % or _ typed by the user also acts as a wildcard.
            sSqlSelect = "SELECT InvoiceID, Status, Number, Date, Currency, BillingName AS [BillingName], BillingVAT AS [BillingVAT], BillingAddress AS [BillingAddress], BillingCity AS [BillingCity], BillingState AS [BillingState], BillingZip AS [BillingZip], BillingPhone AS [BillingPhone], ShippingName AS [ShippingName], ShippingVAT AS [ShippingVAT], ShippingAddress AS [ShippingAddress], ShippingCity AS [ShippingCity], ShippingState AS [ShippingState], ShippingZip AS [ShippingZip], ShippingPhone AS [ShippingPhone], SoldBy AS [SoldBy], OrderNo AS [OrderNo], DateShipped AS [DateShipped], FOB AS [F.O.B.], ShippedVia AS [ShippedVia], Terms AS [Terms], Subtotal AS [Subtotal], TaxRate AS [TaxRate], SalesTax AS [SalesTax], ShippingAndHandling AS [ShippingAndHandling], Total, Comments FROM Invoices WHERE (CONVERT(VARCHAR, Number) LIKE '%' + @Number + '%') AND (CONVERT(VARCHAR(10), Date, 104) LIKE '%' + @Date + '%') AND (BillingName LIKE N'%' + @BillingName + N'%') AND (BillingAddress LIKE N'%' + @BillingAddress + N'%') AND (ShippingName LIKE N'%' + @ShippingName + N'%') AND (ShippingAddress LIKE N'%' + @ShippingAddress + N'%') ORDER BY Number DESC"

            frmMain.DataGridView11.Columns.Clear()
            Dim cmd As New SqlClient.SqlDataAdapter(sSqlSelect, dbConnection)
            ' AddWithValue sends the box text as a parameter value. Quotes typed by the user are
            ' therefore compared as text and do not become part of the SQL.
            cmd.SelectCommand.Parameters.AddWithValue("@Number", frmMain.ToolStripTextBox60.Text)
            cmd.SelectCommand.Parameters.AddWithValue("@Date", frmMain.ToolStripTextBox61.Text)
            cmd.SelectCommand.Parameters.AddWithValue("@BillingName", frmMain.ToolStripTextBox62.Text)
            cmd.SelectCommand.Parameters.AddWithValue("@BillingAddress", frmMain.ToolStripTextBox63.Text)
            cmd.SelectCommand.Parameters.AddWithValue("@ShippingName", frmMain.ToolStripTextBox64.Text)
            cmd.SelectCommand.Parameters.AddWithValue("@ShippingAddress", frmMain.ToolStripTextBox65.Text)
            Dim dt As New DataTable
            dt.Locale = System.Globalization.CultureInfo.InvariantCulture
            cmd.Fill(dt)
            frmMain.DataGridView11.DataSource = dt

            ' Same layout as in LoadData_Invoices. The SELECT text is duplicated in both
            ' procedures, so both must be edited together for these indices to stay right.
            frmMain.DataGridView11.Columns(0).Visible = False 'InvoiceID
            frmMain.DataGridView11.Columns(1).Visible = False 'Status
            frmMain.DataGridView11.Columns(3).DefaultCellStyle.Format = "dd.MM.yyyy" 'Date
            frmMain.DataGridView11.Columns(21).DefaultCellStyle.Format = "dd.MM.yyyy" 'DateShipped

            ' Colours the status-1 rows of the filtered result, the same way as after a full load.
            CheckInvoiceStatus()
            frmMain.Cursor = Cursors.Arrow
        Catch ex As Exception
            frmMain.Cursor = Cursors.Arrow
            MsgBox("Eroare (Cauta_Invoices): " & vbCrLf & "Sursă: " & ex.Source & vbCrLf & "Mesaj: " & ex.Message, MsgBoxStyle.Exclamation, "autoMinder")
        Finally
            dbConnection.Close()
            dbConnection.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' Paints the background of each grid row whose hidden Status cell equals 1 light pink; all
    ''' other rows keep the grid's default colour. It assumes Status is column 1, as both SELECT
    ''' statements in this module place it. It only affects rows currently bound to DataGridView11,
    ''' so it must be called again after each rebinding.
    ''' </summary>
    Public Sub CheckInvoiceStatus()
        Dim nRow As Integer
        For nRow = 0 To frmMain.DataGridView11.Rows.Count - 1
            ' The cell's Object value is compared with 1 at run time, so an integer Status read
            ' from the database is compared as a number. Any other status, such as 0 or 2, leaves
            ' the row unchanged.
            If frmMain.DataGridView11.Rows(nRow).Cells(1).Value = 1 Then
                frmMain.DataGridView11.Rows(nRow).DefaultCellStyle.BackColor = Color.LightPink
            End If
        Next
    End Sub

#End Region
End Module
