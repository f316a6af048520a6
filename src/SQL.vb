Imports System.Data.SqlClient

''' <summary>
''' Provides the application's SQL Server access as a set of independent calls, each opening its own
''' connection from My.Settings.pelvoDorConnectionString, running one command and closing and
''' disposing connection and command in Finally. The COUNT(*) functions answer login,
''' password-change and duplicate checks for users, customers, suppliers, delegates and products,
''' while the ComboBox fillers load name lists, optionally filtered by the text already typed in the
''' box. Other members read single values, change statuses, clear receipt data on invoices, delete
''' rows and append to JurnalActivitate. Every member sets frmMain's cursor to WaitCursor and back,
''' so frmMain must exist, and an exception inside the Try becomes a message box, with callers
''' getting a fallback result instead of an exception.
''' </summary>
Module SQL

    ''' <summary>
    ''' Returns the row count of Utilizatori, or 0 when the table is empty or the query fails, in
    ''' which case a message box is shown first.
    ''' </summary>
    Public Function NumaraUtilizatori() As Integer
        Dim sConnString As String = My.Settings.pelvoDorConnectionString
        ' The command created here is replaced by CreateCommand once Open succeeds; Finally
        ' disposes whichever command the variable holds then, so this one is disposed only when
        ' Open throws.
        Dim sqlSELECTCount As New SqlCommand : frmMain.Cursor = Cursors.WaitCursor
        Dim sqlConn As New SqlClient.SqlConnection(sConnString)

        Try
            sqlConn.Open() : sqlSELECTCount = sqlConn.CreateCommand

            sqlSELECTCount.CommandText = "SELECT COUNT(*) FROM Utilizatori"

            ' COUNT(*) never returns NULL, so the late-bound conversion of the scalar to Integer
            ' succeeds; the If below treats any nonzero count as True.
            Dim nCount As Integer = sqlSELECTCount.ExecuteScalar()

            If nCount Then
                ' The returned value comes from a second run of the same query, not from nCount;
                ' for an empty table the Else branch gives 0 without a second round trip.
                NumaraUtilizatori = sqlSELECTCount.ExecuteScalar
            Else
                NumaraUtilizatori = 0
            End If

            frmMain.Cursor = Cursors.Arrow
        Catch sql_exception As Exception
            NumaraUtilizatori = 0
            frmMain.Cursor = Cursors.Arrow
            MsgBox("Eroare la numărarea utilizatorilor!" & vbCrLf & "Sursă: " & sql_exception.Source & vbCrLf & "Mesaj: " & sql_exception.Message, MsgBoxStyle.Exclamation, "Eroare")
        Finally
            ' Close does nothing on a connection that is already closed or never opened, so this
            ' Finally also runs without error when Open itself failed.
            sqlConn.Close() : sqlConn.Dispose() : sqlSELECTCount.Dispose()
        End Try

    End Function

    ''' <summary>
    ''' True when at least one row has both the given login and password; whether the comparison is
    ''' case sensitive depends on the columns' collation in the database, not on this code.
    ''' </summary>
    Public Function VerificaAutentificarea(sNumeUtilizator As String, sParola As String) As Boolean
        Dim sConnString As String = My.Settings.pelvoDorConnectionString
        Dim sqlSELECTCount As New SqlCommand : frmMain.Cursor = Cursors.WaitCursor
        Dim sqlConn As New SqlClient.SqlConnection(sConnString)

        Try
            sqlConn.Open() : sqlSELECTCount = sqlConn.CreateCommand

            sqlSELECTCount.CommandText = "SELECT COUNT(*) FROM Utilizatori WHERE Utilizator=@Utilizator AND Parola=@Parola"
            ' If(x, "") turns Nothing into an empty string, so the parameter always carries a
            ' value and a missing login is matched as "" rather than leaving the parameter unset;
            ' size -1 with NVarChar means nvarchar(max).
            sqlSELECTCount.Parameters.Add("@Utilizator", SqlDbType.NVarChar, -1).Value = If(sNumeUtilizator, "")
            sqlSELECTCount.Parameters.Add("@Parola", SqlDbType.NVarChar, -1).Value = If(sParola, "")

            Dim nCount As Integer = sqlSELECTCount.ExecuteScalar()

            ' Any count above zero gives True, e.g. 2 if the same login and password pair is
            ' stored twice.
            If nCount Then
                VerificaAutentificarea = True
            Else
                VerificaAutentificarea = False
            End If

            frmMain.Cursor = Cursors.Arrow
        Catch ex As Exception
            ' No value is assigned in this Catch, so the function keeps the Boolean default False
            ' and a connection error looks to the caller like a rejected login.
            frmMain.Cursor = Cursors.Arrow
            MsgBox("Eroare (VerificaAutentificarea): " & ex.Source & ": " & ex.Message, MsgBoxStyle.Exclamation, "Eroare")
        Finally
            sqlConn.Close() : sqlConn.Dispose() : sqlSELECTCount.Dispose()
        End Try
    End Function

    ''' <summary>
    ''' True when the login exists in Utilizatori, whatever its password; on an error the result is
    ''' False, the same as for an unknown login.
    ''' </summary>
    Public Function ExistaUtilizator(sNumeUtilizator As String) As Boolean
        Dim sConnString As String = My.Settings.pelvoDorConnectionString
        Dim sqlSELECTCount As New SqlCommand : frmMain.Cursor = Cursors.WaitCursor
        Dim sqlConn As New SqlClient.SqlConnection(sConnString)

        Try
            sqlConn.Open() : sqlSELECTCount = sqlConn.CreateCommand

            sqlSELECTCount.CommandText = "SELECT COUNT(*) FROM Utilizatori WHERE Utilizator=@Utilizator"
            sqlSELECTCount.Parameters.Add("@Utilizator", SqlDbType.NVarChar, -1).Value = If(sNumeUtilizator, "")

            Dim nCount As Integer = sqlSELECTCount.ExecuteScalar()

            If nCount Then
                ExistaUtilizator = True
            Else
                ExistaUtilizator = False
            End If

            frmMain.Cursor = Cursors.Arrow
        Catch ex As Exception
            frmMain.Cursor = Cursors.Arrow
            MsgBox("Eroare(ExistaUtilizator): " & ex.Source & ": " & ex.Message, MsgBoxStyle.Exclamation, "Eroare")
        Finally
            sqlConn.Close() : sqlConn.Dispose() : sqlSELECTCount.Dispose()
        End Try
    End Function

    ''' <summary>
    ''' A customer counts as existing only when name and CIF_CNP both match, so an existing ("Alfa",
    ''' "123") against a query for ("Alfa", "124") gives False.
    ''' </summary>
    Public Function ExistaCumparator(sCumparator As String, sCIF As String) As Boolean
        Dim sConnString As String = My.Settings.pelvoDorConnectionString
        Dim sqlSELECTCount As New SqlCommand : frmMain.Cursor = Cursors.WaitCursor
        Dim sqlConn As New SqlClient.SqlConnection(sConnString)

        Try
            sqlConn.Open() : sqlSELECTCount = sqlConn.CreateCommand

            sqlSELECTCount.CommandText = "SELECT COUNT(*) FROM Clienti WHERE Denumire=@Denumire AND CIF_CNP=@CIF"
            sqlSELECTCount.Parameters.Add("@Denumire", SqlDbType.NVarChar, -1).Value = If(sCumparator, "")
            ' The code is sent as VarChar while the name is NVarChar, matching how each value is
            ' bound in this function.
            sqlSELECTCount.Parameters.Add("@CIF", SqlDbType.VarChar, -1).Value = If(sCIF, "")

            Dim nCount As Integer = sqlSELECTCount.ExecuteScalar()

            If nCount Then
                ExistaCumparator = True
            Else
                ExistaCumparator = False
            End If

            frmMain.Cursor = Cursors.Arrow
        Catch ex As Exception
            frmMain.Cursor = Cursors.Arrow
            MsgBox("Eroare (ExistaCumparator): " & ex.Source & ": " & ex.Message, MsgBoxStyle.Exclamation, "Eroare")
        Finally
            sqlConn.Close() : sqlConn.Dispose() : sqlSELECTCount.Dispose()
        End Try
    End Function

    ''' <summary>
    ''' Same two-field duplicate check as ExistaCumparator, but against Furnizori and its CIF_CUI
    ''' column.
    ''' </summary>
    Public Function ExistaFurnizor(sDenumire As String, sCIF As String) As Boolean
        Dim sConnString As String = My.Settings.pelvoDorConnectionString
        Dim sqlSELECTCount As New SqlCommand : frmMain.Cursor = Cursors.WaitCursor
        Dim sqlConn As New SqlClient.SqlConnection(sConnString)

        Try
            sqlConn.Open() : sqlSELECTCount = sqlConn.CreateCommand

            sqlSELECTCount.CommandText = "SELECT COUNT(*) FROM Furnizori WHERE Denumire=@Denumire AND CIF_CUI=@CIF"
            sqlSELECTCount.Parameters.Add("@Denumire", SqlDbType.NVarChar, -1).Value = If(sDenumire, "")
            sqlSELECTCount.Parameters.Add("@CIF", SqlDbType.VarChar, -1).Value = If(sCIF, "")

            Dim nCount As Integer = sqlSELECTCount.ExecuteScalar()

            If nCount Then
                ExistaFurnizor = True
            Else
                ExistaFurnizor = False
            End If

            frmMain.Cursor = Cursors.Arrow
        Catch ex As Exception
            frmMain.Cursor = Cursors.Arrow
            MsgBox("Eroare (ExistaFurnizor): " & ex.Source & ": " & ex.Message, MsgBoxStyle.Exclamation, "Eroare")
        Finally
            sqlConn.Close() : sqlConn.Dispose() : sqlSELECTCount.Dispose()
        End Try
    End Function

    ''' <summary>
    ''' A delegate exists only when both the name and the identity card number match; the same name
    ''' with another number gives False.
    ''' </summary>
    Public Function ExistaDelegat(sNume As String, sNumarBI_CI As String) As Boolean
        Dim sConnString As String = My.Settings.pelvoDorConnectionString
        Dim sqlSELECTCount As New SqlCommand : frmMain.Cursor = Cursors.WaitCursor
        Dim sqlConn As New SqlClient.SqlConnection(sConnString)

        Try
            sqlConn.Open() : sqlSELECTCount = sqlConn.CreateCommand

            sqlSELECTCount.CommandText = "SELECT COUNT(*) FROM Delegati WHERE Numele=@Numele AND NumarBI_CI=@NumarBI_CI"
            sqlSELECTCount.Parameters.Add("@Numele", SqlDbType.NVarChar, -1).Value = If(sNume, "")
            sqlSELECTCount.Parameters.Add("@NumarBI_CI", SqlDbType.VarChar, -1).Value = If(sNumarBI_CI, "")

            Dim nCount As Integer = sqlSELECTCount.ExecuteScalar()

            If nCount Then
                ExistaDelegat = True
            Else
                ExistaDelegat = False
            End If

            frmMain.Cursor = Cursors.Arrow
        Catch ex As Exception
            frmMain.Cursor = Cursors.Arrow
            MsgBox("Eroare (ExistaDelegat): " & ex.Source & ": " & ex.Message, MsgBoxStyle.Exclamation, "Eroare")
        Finally
            sqlConn.Close() : sqlConn.Dispose() : sqlSELECTCount.Dispose()
        End Try
    End Function

    ''' <summary>
    ''' A product or service counts as existing only when name, unit and price all match, so the
    ''' same name and unit at a different price gives False.
    ''' </summary>
    Public Function ExistaProdusServiciu(sDenumirePS As String, sUnitateDeMasuraPS As String, dPretUnitarPS As Double) As Boolean
        Dim sConnString As String = My.Settings.pelvoDorConnectionString
        Dim sqlSELECTCount As New SqlCommand : frmMain.Cursor = Cursors.WaitCursor
        Dim sqlConn As New SqlClient.SqlConnection(sConnString)

        Try
            sqlConn.Open() : sqlSELECTCount = sqlConn.CreateCommand

            sqlSELECTCount.CommandText = "SELECT COUNT(*) FROM ProduseServicii WHERE Denumire=@Denumire AND UnitateMasura=@UnitateMasura AND PretUnitar=@PretUnitar"

            ' These parameters carry a source column name, which only data adapters use; their
            ' values are assigned directly, without the If(x, "") replacement used elsewhere in
            ' this module.
            sqlSELECTCount.Parameters.Add("@Denumire", SqlDbType.NVarChar, -1, "Denumire")
            sqlSELECTCount.Parameters("@Denumire").Value = sDenumirePS
            sqlSELECTCount.Parameters.Add("@UnitateMasura", SqlDbType.NVarChar, 50, "UnitateMasura")
            sqlSELECTCount.Parameters("@UnitateMasura").Value = sUnitateDeMasuraPS
            ' The Double price is sent as Decimal and compared for equality, so a stored 10.50
            ' matches 10.5 but not 10.49.
            sqlSELECTCount.Parameters.Add("@PretUnitar", SqlDbType.Decimal, 9, "PretUnitar")
            sqlSELECTCount.Parameters("@PretUnitar").Value = dPretUnitarPS

            Dim nCount As Integer = sqlSELECTCount.ExecuteScalar()

            If nCount Then
                ExistaProdusServiciu = True
            Else
                ExistaProdusServiciu = False
            End If

            frmMain.Cursor = Cursors.Arrow
        Catch ex As Exception
            frmMain.Cursor = Cursors.Arrow
            MsgBox("Eroare (ExistaProdusServiciu): " & ex.Source & ": " & ex.Message, MsgBoxStyle.Exclamation, "Eroare")
        Finally
            sqlConn.Close() : sqlConn.Dispose() : sqlSELECTCount.Dispose()
        End Try
    End Function

    ''' <summary>
    ''' True only when the user exists and SchimbaParola is 1; an unknown login, a flag of 0 or a
    ''' NULL flag all give False.
    ''' </summary>
    Public Function VerificaExpirareParola(sNumeUtilizator As String) As Boolean
        Dim sConnString As String = My.Settings.pelvoDorConnectionString
        Dim sqlSELECTCount As New SqlCommand : frmMain.Cursor = Cursors.WaitCursor
        Dim sqlConn As New SqlClient.SqlConnection(sConnString)

        Try
            sqlConn.Open() : sqlSELECTCount = sqlConn.CreateCommand

            sqlSELECTCount.CommandText = "SELECT COUNT(*) FROM Utilizatori WHERE Utilizator=@Utilizator AND SchimbaParola=1"
            sqlSELECTCount.Parameters.Add("@Utilizator", SqlDbType.NVarChar, -1).Value = If(sNumeUtilizator, "")

            Dim nCount As Integer = sqlSELECTCount.ExecuteScalar()

            If nCount Then
                VerificaExpirareParola = True
            Else
                VerificaExpirareParola = False
            End If

            frmMain.Cursor = Cursors.Arrow
        Catch ex As Exception
            frmMain.Cursor = Cursors.Arrow
            MsgBox("Eroare (VerificaExpirareParola): " & ex.Source & ": " & ex.Message, MsgBoxStyle.Exclamation, "Eroare")
        Finally
            sqlConn.Close() : sqlConn.Dispose() : sqlSELECTCount.Dispose()
        End Try
    End Function

    ''' <summary>
    ''' Sets a new password only where login and old password both match, and clears SchimbaParola
    ''' so VerificaExpirareParola returns False for that user afterwards.
    ''' </summary>
    Public Sub SchimbaParola(sUtilizatorLogin As String, sParolaVeche As String, sParolaNoua As String)
        Dim sConnString As String = My.Settings.pelvoDorConnectionString
        Dim sqlUPDATE As New SqlCommand : frmMain.Cursor = Cursors.WaitCursor
        Dim sqlConn As New SqlClient.SqlConnection(sConnString)

        Try
            sqlConn.Open()

            ' This command is built with New and then given the connection instead of coming from
            ' CreateCommand; Finally disposes it either way.
            sqlUPDATE.Connection = sqlConn
            sqlUPDATE.CommandText = "UPDATE Utilizatori SET Parola=@Parola, SchimbaParola=@SchimbaParola WHERE Utilizator=@Utilizator AND Parola=@ParolaVeche"

            ' The new password is sent as VarChar(250), while the lookups in
            ' VerificaAutentificarea and @ParolaVeche below use NVarChar.
            sqlUPDATE.Parameters.Add("@Parola", SqlDbType.VarChar, 250, "Parola")
            sqlUPDATE.Parameters("@Parola").Value = sParolaNoua
            sqlUPDATE.Parameters.Add("@SchimbaParola", SqlDbType.Bit, 1, "SchimbaParola")
            sqlUPDATE.Parameters("@SchimbaParola").Value = False
            sqlUPDATE.Parameters.Add("@Utilizator", SqlDbType.NVarChar, -1).Value = If(sUtilizatorLogin, "")
            sqlUPDATE.Parameters.Add("@ParolaVeche", SqlDbType.NVarChar, -1).Value = If(sParolaVeche, "")
            ' The affected row count is discarded: a wrong old password updates zero rows and
            ' shows no message, so a caller needing confirmation has to check again, for example
            ' with VerificaAutentificarea and the new password.
            sqlUPDATE.ExecuteNonQuery()

            frmMain.Cursor = Cursors.Arrow
        Catch ex As Exception
            frmMain.Cursor = Cursors.Arrow
            MsgBox("Eroare (SchimbaParola): " & ex.Source & ": " & ex.Message, MsgBoxStyle.Exclamation, "Eroare")
        Finally
            sqlConn.Close() : sqlConn.Dispose() : sqlUPDATE.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' Refills the box with customer names that contain the box's current text anywhere in them.
    ''' </summary>
    Public Sub PopuleazaComboBoxCuClienti_Cauta(cbComboBox As ComboBox)
        Dim sConnString As String = My.Settings.pelvoDorConnectionString
        Dim sqlComm As New SqlCommand : frmMain.Cursor = Cursors.WaitCursor
        Dim sqlConn As New SqlClient.SqlConnection(sConnString)

        Try
            ' The wildcard pattern is built inside SQL around the parameter, so typed % or _ keep
            ' their LIKE meaning; an empty box gives '%%', which lists every non-NULL name, and
            ' "SRL" matches "Alfa SRL".
            sqlConn.Open() : sqlComm = sqlConn.CreateCommand : sqlComm.CommandText = "SELECT Denumire FROM Clienti WHERE Denumire LIKE N'%' + @Text + N'%'"
            sqlComm.Parameters.Add("@Text", SqlDbType.NVarChar, -1).Value = If(cbComboBox.Text, "")
            ' The items are cleared only after ExecuteReader succeeded, so on a query error the
            ' box keeps its previous list.
            Dim sqlRead As SqlDataReader = sqlComm.ExecuteReader() : cbComboBox.Items.Clear()
            ' DBNull.ToString gives an empty string, so a NULL name becomes an empty item; there
            ' is no ORDER BY, so items appear in whatever order the server returns.
            While sqlRead.Read() : cbComboBox.Items.Add(sqlRead.Item(0).ToString()) : End While : sqlRead.Close() : frmMain.Cursor = Cursors.Arrow
        Catch sqlException As Exception
            frmMain.Cursor = Cursors.Arrow
            MsgBox("Eroare (PopuleazaComboBoxCuClienti_Cauta): " & vbCrLf & "Sursă: " & sqlException.Source & vbCrLf & "Mesaj: " & sqlException.Message, MsgBoxStyle.Exclamation, "pelvoDor PRO")
        Finally
            sqlConn.Close() : sqlConn.Dispose() : sqlComm.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' Loads every customer name with no filter, using the same clear-after-query and NULL-to-empty
    ''' rules as the search variant.
    ''' </summary>
    Public Sub PopuleazaComboBoxCuClienti(cbComboBox As ComboBox)
        Dim sConnString As String = My.Settings.pelvoDorConnectionString
        Dim sqlComm As New SqlCommand : frmMain.Cursor = Cursors.WaitCursor
        Dim sqlConn As New SqlClient.SqlConnection(sConnString)

        Try
            sqlConn.Open() : sqlComm = sqlConn.CreateCommand : sqlComm.CommandText = "SELECT Denumire FROM Clienti"
            Dim sqlRead As SqlDataReader = sqlComm.ExecuteReader() : cbComboBox.Items.Clear()
            While sqlRead.Read() : cbComboBox.Items.Add(sqlRead.Item(0).ToString()) : End While : sqlRead.Close() : frmMain.Cursor = Cursors.Arrow
        Catch sqlException As Exception
            frmMain.Cursor = Cursors.Arrow
            MsgBox("Eroare (PopuleazaComboBoxCuClienti): " & vbCrLf & "Sursă: " & sqlException.Source & vbCrLf & "Mesaj: " & sqlException.Message, MsgBoxStyle.Exclamation, "pelvoDor PRO")
        Finally
            sqlConn.Close() : sqlConn.Dispose() : sqlComm.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' Supplier counterpart of PopuleazaComboBoxCuClienti_Cauta: names from Furnizori containing
    ''' the box's current text.
    ''' </summary>
    Public Sub PopuleazaComboBoxCuFurnizori_Cauta(cbComboBox As ComboBox)
        Dim sConnString As String = My.Settings.pelvoDorConnectionString
        Dim sqlComm As New SqlCommand : frmMain.Cursor = Cursors.WaitCursor
        Dim sqlConn As New SqlClient.SqlConnection(sConnString)

        Try
            sqlConn.Open() : sqlComm = sqlConn.CreateCommand : sqlComm.CommandText = "SELECT Denumire FROM Furnizori WHERE Denumire LIKE N'%' + @Text + N'%'"
            sqlComm.Parameters.Add("@Text", SqlDbType.NVarChar, -1).Value = If(cbComboBox.Text, "")
            Dim sqlRead As SqlDataReader = sqlComm.ExecuteReader() : cbComboBox.Items.Clear()
            While sqlRead.Read() : cbComboBox.Items.Add(sqlRead.Item(0).ToString()) : End While : sqlRead.Close() : frmMain.Cursor = Cursors.Arrow
        Catch sqlException As Exception
            frmMain.Cursor = Cursors.Arrow
            MsgBox("Eroare (PopuleazaComboBoxCuFurnizori_Cauta): " & vbCrLf & "Sursă: " & sqlException.Source & vbCrLf & "Mesaj: " & sqlException.Message, MsgBoxStyle.Exclamation, "pelvoDor PRO")
        Finally
            sqlConn.Close() : sqlConn.Dispose() : sqlComm.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' Loads every supplier name from Furnizori without filtering or ordering.
    ''' </summary>
    Public Sub PopuleazaComboBoxCuFurnizori(cbComboBox As ComboBox)
        Dim sConnString As String = My.Settings.pelvoDorConnectionString
        Dim sqlComm As New SqlCommand : frmMain.Cursor = Cursors.WaitCursor
        Dim sqlConn As New SqlClient.SqlConnection(sConnString)

        Try
            sqlConn.Open() : sqlComm = sqlConn.CreateCommand : sqlComm.CommandText = "SELECT Denumire FROM Furnizori"
            Dim sqlRead As SqlDataReader = sqlComm.ExecuteReader() : cbComboBox.Items.Clear()
            While sqlRead.Read() : cbComboBox.Items.Add(sqlRead.Item(0).ToString()) : End While : sqlRead.Close() : frmMain.Cursor = Cursors.Arrow
        Catch sqlException As Exception
            frmMain.Cursor = Cursors.Arrow
            MsgBox("Eroare (PopuleazaComboBoxCuFurnizori): " & vbCrLf & "Sursă: " & sqlException.Source & vbCrLf & "Mesaj: " & sqlException.Message, MsgBoxStyle.Exclamation, "pelvoDor PRO")
        Finally
            sqlConn.Close() : sqlConn.Dispose() : sqlComm.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' Loads every NumePrenume from Angajati with no status filter, unlike
    ''' PopuleazaComboBoxCuNumeAngajati, which reads ListaAngajati and keeps only active rows.
    ''' </summary>
    Public Sub PopuleazaComboBoxCuAngajati(cbComboBox As ComboBox)
        Dim sConnString As String = My.Settings.pelvoDorConnectionString
        Dim sqlComm As New SqlCommand : frmMain.Cursor = Cursors.WaitCursor
        Dim sqlConn As New SqlClient.SqlConnection(sConnString)

        Try
            sqlConn.Open() : sqlComm = sqlConn.CreateCommand : sqlComm.CommandText = "SELECT NumePrenume FROM Angajati"
            Dim sqlRead As SqlDataReader = sqlComm.ExecuteReader() : cbComboBox.Items.Clear()
            While sqlRead.Read() : cbComboBox.Items.Add(sqlRead.Item(0).ToString()) : End While : sqlRead.Close() : frmMain.Cursor = Cursors.Arrow
        Catch sqlException As Exception
            frmMain.Cursor = Cursors.Arrow
            MsgBox("Eroare (PopuleazaComboBoxCuAngajati): " & vbCrLf & "Sursă: " & sqlException.Source & vbCrLf & "Mesaj: " & sqlException.Message, MsgBoxStyle.Exclamation, "pelvoDor PRO")
        Finally
            sqlConn.Close() : sqlConn.Dispose() : sqlComm.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' Search variant over Angajati; the box's text is matched anywhere in NumePrenume.
    ''' </summary>
    Public Sub PopuleazaComboBoxCuAngajati_Cauta(cbComboBox As ComboBox)
        Dim sConnString As String = My.Settings.pelvoDorConnectionString
        Dim sqlComm As New SqlCommand : frmMain.Cursor = Cursors.WaitCursor
        Dim sqlConn As New SqlClient.SqlConnection(sConnString)

        Try
            sqlConn.Open() : sqlComm = sqlConn.CreateCommand : sqlComm.CommandText = "SELECT NumePrenume FROM Angajati WHERE NumePrenume LIKE N'%' + @Text + N'%'"
            sqlComm.Parameters.Add("@Text", SqlDbType.NVarChar, -1).Value = If(cbComboBox.Text, "")
            Dim sqlRead As SqlDataReader = sqlComm.ExecuteReader() : cbComboBox.Items.Clear()
            While sqlRead.Read() : cbComboBox.Items.Add(sqlRead.Item(0).ToString()) : End While : sqlRead.Close() : frmMain.Cursor = Cursors.Arrow
        Catch sqlException As Exception
            frmMain.Cursor = Cursors.Arrow
            MsgBox("Eroare (PopuleazaComboBoxCuAngajati_Cauta): " & vbCrLf & "Sursă: " & sqlException.Source & vbCrLf & "Mesaj: " & sqlException.Message, MsgBoxStyle.Exclamation, "pelvoDor PRO")
        Finally
            sqlConn.Close() : sqlConn.Dispose() : sqlComm.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' Only the name column is loaded, so products stored under the same name with different units
    ''' or prices appear as separate identical items.
    ''' </summary>
    Public Sub PopuleazaComboBoxCuProduseServicii(cbComboBox As ComboBox)
        Dim sConnString As String = My.Settings.pelvoDorConnectionString
        Dim sqlComm As New SqlCommand : frmMain.Cursor = Cursors.WaitCursor
        Dim sqlConn As New SqlClient.SqlConnection(sConnString)

        Try
            sqlConn.Open() : sqlComm = sqlConn.CreateCommand : sqlComm.CommandText = "SELECT Denumire FROM ProduseServicii"
            Dim sqlRead As SqlDataReader = sqlComm.ExecuteReader() : cbComboBox.Items.Clear()
            While sqlRead.Read() : cbComboBox.Items.Add(sqlRead.Item(0).ToString()) : End While : sqlRead.Close() : frmMain.Cursor = Cursors.Arrow
        Catch sqlException As Exception
            frmMain.Cursor = Cursors.Arrow
            MsgBox("Eroare (PopuleazaComboBoxCuProduseServicii): " & vbCrLf & "Sursă: " & sqlException.Source & vbCrLf & "Mesaj: " & sqlException.Message, MsgBoxStyle.Exclamation, "pelvoDor PRO")
        Finally
            sqlConn.Close() : sqlConn.Dispose() : sqlComm.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' Loads every delegate name; CompleteazaDateDelegat can then fill the document fields for the
    ''' name chosen here.
    ''' </summary>
    Public Sub PopuleazaComboBoxCuDelegati(cbComboBox As ComboBox)
        Dim sConnString As String = My.Settings.pelvoDorConnectionString
        Dim sqlComm As New SqlCommand : frmMain.Cursor = Cursors.WaitCursor
        Dim sqlConn As New SqlClient.SqlConnection(sConnString)

        Try
            sqlConn.Open() : sqlComm = sqlConn.CreateCommand : sqlComm.CommandText = "SELECT Numele FROM Delegati"
            Dim sqlRead As SqlDataReader = sqlComm.ExecuteReader() : cbComboBox.Items.Clear()
            While sqlRead.Read() : cbComboBox.Items.Add(sqlRead.Item(0).ToString()) : End While : sqlRead.Close() : frmMain.Cursor = Cursors.Arrow
        Catch sqlException As Exception
            frmMain.Cursor = Cursors.Arrow
            MsgBox("Eroare (PopuleazaComboBoxCuDelegati): " & vbCrLf & "Sursă: " & sqlException.Source & vbCrLf & "Mesaj: " & sqlException.Message, MsgBoxStyle.Exclamation, "pelvoDor PRO")
        Finally
            sqlConn.Close() : sqlConn.Dispose() : sqlComm.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' Search variant over Delegati, matching the box's text anywhere in Numele.
    ''' </summary>
    Public Sub PopuleazaComboBoxCuDelegati_Cauta(cbComboBox As ComboBox)
        Dim sConnString As String = My.Settings.pelvoDorConnectionString
        Dim sqlComm As New SqlCommand : frmMain.Cursor = Cursors.WaitCursor
        Dim sqlConn As New SqlClient.SqlConnection(sConnString)

        Try
            sqlConn.Open() : sqlComm = sqlConn.CreateCommand : sqlComm.CommandText = "SELECT Numele FROM Delegati WHERE Numele LIKE N'%' + @Text + N'%'"
            sqlComm.Parameters.Add("@Text", SqlDbType.NVarChar, -1).Value = If(cbComboBox.Text, "")
            Dim sqlRead As SqlDataReader = sqlComm.ExecuteReader() : cbComboBox.Items.Clear()
            While sqlRead.Read() : cbComboBox.Items.Add(sqlRead.Item(0).ToString()) : End While : sqlRead.Close() : frmMain.Cursor = Cursors.Arrow
        Catch sqlException As Exception
            frmMain.Cursor = Cursors.Arrow
            MsgBox("Eroare (PopuleazaComboBoxCuDelegati_Cauta): " & vbCrLf & "Sursă: " & sqlException.Source & vbCrLf & "Mesaj: " & sqlException.Message, MsgBoxStyle.Exclamation, "pelvoDor PRO")
        Finally
            sqlConn.Close() : sqlConn.Dispose() : sqlComm.Dispose()
        End Try
    End Sub

    'Datele delegatului ales, din nomenclatorul de delegati, in campurile documentului: seria si numarul actului,
    'eliberat de, mijlocul de transport si numarul lui. La mai multi delegati cu acelasi nume castiga ultimul; fara
    'potrivire campurile raman cum erau
    Public Sub CompleteazaDateDelegat(sNumele As String, ParamArray tbCampuri() As TextBox)
        ' Text box i gets column i of the SELECT: 0 SeriaBI_CI, 1 NumarBI_CI, 2 Eliberat, 3
        ' MijlocDeTransport, 4 NumarMijlocDeTransport. Fewer than five boxes fill only the first
        ' columns; a sixth box makes Item(5) throw, which the Catch shows after the earlier boxes
        ' were already filled.
        Dim sConnString As String = My.Settings.pelvoDorConnectionString
        Dim sqlComm As New SqlCommand : frmMain.Cursor = Cursors.WaitCursor
        Dim sqlConn As New SqlClient.SqlConnection(sConnString)

        Try
            sqlConn.Open() : sqlComm = sqlConn.CreateCommand
            sqlComm.CommandText = "SELECT SeriaBI_CI, NumarBI_CI, Eliberat, MijlocDeTransport, NumarMijlocDeTransport FROM Delegati WHERE Numele=@Numele"
            ' AddWithValue infers the parameter type from the String, so the name goes out as
            ' NVarChar sized to the value.
            sqlComm.Parameters.AddWithValue("@Numele", sNumele)
            Dim sqlRead As SqlDataReader = sqlComm.ExecuteReader()
            While sqlRead.Read()
                For i As Integer = 0 To tbCampuri.Length - 1 : tbCampuri(i).Text = sqlRead.Item(i).ToString() : Next
            End While : sqlRead.Close() : frmMain.Cursor = Cursors.Arrow
        Catch sqlException As Exception
            frmMain.Cursor = Cursors.Arrow
            MsgBox("Eroare (CompleteazaDateDelegat): " & vbCrLf & "Sursă: " & sqlException.Source & vbCrLf & "Mesaj: " & sqlException.Message, MsgBoxStyle.Exclamation, "pelvoDor PRO")
        Finally
            sqlConn.Close() : sqlConn.Dispose() : sqlComm.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' Marks one receipt with Status 1; this is the same statement
    ''' ModificaStatusInregistrare("Chitante", "ChitantaID", id, 1) builds. An ID with no row
    ''' updates nothing and shows no message.
    ''' </summary>
    Public Sub AnuleazaChitanta(nTheChitantaID As Integer)
        Dim sConnString As String = My.Settings.pelvoDorConnectionString
        Dim sqlUPDATE As New SqlCommand : frmMain.Cursor = Cursors.WaitCursor
        Dim sqlConn As New SqlClient.SqlConnection(sConnString)

        Try
            sqlConn.Open()

            sqlUPDATE.Connection = sqlConn
            sqlUPDATE.CommandText = "UPDATE Chitante SET Status=1 WHERE ChitantaID=" & nTheChitantaID.ToString
            sqlUPDATE.ExecuteNonQuery()

            frmMain.Cursor = Cursors.Arrow
        Catch sqlException As Exception
            frmMain.Cursor = Cursors.Arrow
            MsgBox("Eroare (AnuleazaChitanta): " & sqlException.Source & ": " & sqlException.Message, MsgBoxStyle.Exclamation, "Eroare SQL")
        Finally
            sqlConn.Close() : sqlConn.Dispose() : sqlUPDATE.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' Clears the receipt data stored on an invoice: the check flag becomes 'False', which SQL
    ''' Server converts to bit 0, the number 0, the series empty and the date NULL. An unknown
    ''' FacturaID changes nothing silently.
    ''' </summary>
    Public Sub StergeChitantaDinDateFactura(nFacturaID As Integer)
        Dim sConnString As String = My.Settings.pelvoDorConnectionString
        Dim sqlUPDATE As New SqlCommand : Dim SQLNull As SqlTypes.SqlDateTime = SqlTypes.SqlDateTime.Null
        frmMain.Cursor = Cursors.WaitCursor : Dim sqlConn As New SqlClient.SqlConnection(sConnString)

        Try
            sqlConn.Open()

            sqlUPDATE.Connection = sqlConn
            sqlUPDATE.CommandText = "UPDATE Facturi SET Chk_Chitanta='False', Numar_Chitanta=0, Serie_Chitanta='', Data_Chitanta=NULL WHERE FacturaID=" & nFacturaID.ToString
            sqlUPDATE.ExecuteNonQuery()

            frmMain.Cursor = Cursors.Arrow
        Catch sqlException As Exception
            frmMain.Cursor = Cursors.Arrow
            MsgBox("Eroare (StergeChitantaDinDateFactura): " & sqlException.Source & ": " & sqlException.Message, MsgBoxStyle.Exclamation, "Eroare SQL")
        Finally
            sqlConn.Close() : sqlConn.Dispose() : sqlUPDATE.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' Deletes every cash-with-receipt payment matching number, series and date, so duplicates of
    ''' the same receipt are all removed.
    ''' </summary>
    Public Sub StergeIncasareLegataDeChitanta(sNumarChitanta As String, sSerieChitanta As String, sDataChitanta As String)
        Dim sConnString As String = My.Settings.pelvoDorConnectionString
        Dim sqlDELETE As New SqlCommand : Dim SQLNull As SqlTypes.SqlDateTime = SqlTypes.SqlDateTime.Null
        frmMain.Cursor = Cursors.WaitCursor : Dim sqlConn As New SqlClient.SqlConnection(sConnString)

        Try
            sqlConn.Open()

            sqlDELETE.Connection = sqlConn
            ' The TipIncasare literal must equal the stored text exactly, including the ţ; the N
            ' prefix keeps it a Unicode string.
            sqlDELETE.CommandText = "DELETE FROM Incasari WHERE TipIncasare=N'Numerar cu chitanţă' AND Numar=@Numar AND Serie=@Serie AND Data=@Data"
            sqlDELETE.Parameters.Add("@Numar", SqlDbType.NVarChar, -1).Value = If(sNumarChitanta, "")
            sqlDELETE.Parameters.Add("@Serie", SqlDbType.VarChar, -1).Value = If(sSerieChitanta, "")
            ' CDate parses the string with the current culture; an unparseable value throws
            ' InvalidCastException, which the Catch reports, and nothing is deleted. A date-only
            ' string parses to midnight and Data is compared for equality, so a stored time of day
            ' does not match.
            sqlDELETE.Parameters.Add("@Data", SqlDbType.DateTime).Value = CDate(sDataChitanta)

            sqlDELETE.ExecuteNonQuery()

            frmMain.Cursor = Cursors.Arrow
        Catch sqlException As Exception
            frmMain.Cursor = Cursors.Arrow
            MsgBox("Eroare (StergeChitantaDinDateFactura): " & sqlException.Source & ": " & sqlException.Message, MsgBoxStyle.Exclamation, "Eroare SQL")
        Finally
            sqlConn.Close() : sqlConn.Dispose() : sqlDELETE.Dispose()
        End Try
    End Sub

    Public Function GetUserRightValue(sTabel As String, nUtilizatorID As Integer, sMeniu As String, sCamp As String) As Boolean
        Dim sConnString As String = My.Settings.pelvoDorConnectionString
        Dim sqlSELECT As New SqlCommand : frmMain.Cursor = Cursors.WaitCursor
        Dim sqlConn As New SqlClient.SqlConnection(sConnString)

        Try
            sqlConn.Open()
            sqlSELECT = sqlConn.CreateCommand()
            sqlSELECT.CommandText = "SELECT " & sCamp & " FROM " & sTabel & " WHERE Meniu=@Meniu AND UtilizatorID=" & nUtilizatorID.ToString
            sqlSELECT.Parameters.Add("@Meniu", SqlDbType.NVarChar, -1).Value = If(sMeniu, "")
            ' With no matching row the scalar is Nothing, which converts to False and gives the
            ' Else result; a stored bit 1 converts to True, and the value is then read again by a
            ' second query.
            Dim bExists As Boolean = sqlSELECT.ExecuteScalar()

            If bExists Then
                GetUserRightValue = sqlSELECT.ExecuteScalar
            Else
                GetUserRightValue = False
            End If

            frmMain.Cursor = Cursors.Arrow
        Catch sqlException As Exception
            frmMain.Cursor = Cursors.Arrow
            ' The message includes the SQL text so the table and column that failed can be seen;
            ' the function then returns False.
            MsgBox("Eroare (GetUserRightValue): " & vbCrLf & "Sursă: " & sqlException.Source & vbCrLf & "Mesaj: " & sqlException.Message & vbCrLf & vbCrLf & "Comanda SQL:" & vbCrLf & sqlSELECT.CommandText, MsgBoxStyle.Exclamation, "pelvoDor PRO")
            GetUserRightValue = False
        Finally
            sqlConn.Close() : sqlConn.Dispose() : sqlSELECT.Dispose()
        End Try
    End Function

    ''' <summary>
    ''' Returns the UtilizatorID for a login, or 0 when the login is unknown (the scalar is Nothing,
    ''' which converts to 0) or when the query fails.
    ''' </summary>
    Public Function GetUtilizatorIDByName(sUtilizator As String) As Integer
        Dim sConnString As String = My.Settings.pelvoDorConnectionString
        Dim sqlSELECT As New SqlCommand : frmMain.Cursor = Cursors.WaitCursor
        Dim sqlConn As New SqlClient.SqlConnection(sConnString)

        Try
            sqlConn.Open()
            sqlSELECT = sqlConn.CreateCommand()
            sqlSELECT.CommandText = "SELECT UtilizatorID FROM Utilizatori WHERE Utilizator=@Utilizator"
            sqlSELECT.Parameters.Add("@Utilizator", SqlDbType.NVarChar, -1).Value = If(sUtilizator, "")
            Dim nExists As Integer = sqlSELECT.ExecuteScalar()

            If nExists Then
                GetUtilizatorIDByName = sqlSELECT.ExecuteScalar
            Else
                GetUtilizatorIDByName = 0
            End If

            frmMain.Cursor = Cursors.Arrow
        Catch sqlException As Exception
            frmMain.Cursor = Cursors.Arrow
            MsgBox("Eroare (GetUtilizatorIDByName): " & vbCrLf & "Sursă: " & sqlException.Source & vbCrLf & "Mesaj: " & sqlException.Message, MsgBoxStyle.Exclamation, "pelvoDor PRO")
            GetUtilizatorIDByName = 0
        Finally
            sqlConn.Close() : sqlConn.Dispose() : sqlSELECT.Dispose()
        End Try
    End Function

    ''' <summary>
    ''' Lists only rows of ListaAngajati whose Status is 'Activ' and whose NumePrenume contains the
    ''' box's current text.
    ''' </summary>
    Public Sub PopuleazaComboBoxCuNumeAngajati(cbComboBox As ComboBox)
        Dim sConnString As String = My.Settings.pelvoDorConnectionString
        Dim sqlComm As New SqlCommand : frmMain.Cursor = Cursors.WaitCursor
        Dim sqlConn As New SqlClient.SqlConnection(sConnString)

        Try
            sqlConn.Open() : sqlComm = sqlConn.CreateCommand : sqlComm.CommandText = "SELECT NumePrenume FROM ListaAngajati WHERE (NumePrenume LIKE N'%' + @Text + N'%') AND Status='Activ'"
            sqlComm.Parameters.Add("@Text", SqlDbType.NVarChar, -1).Value = If(cbComboBox.Text, "")
            Dim sqlRead As SqlDataReader = sqlComm.ExecuteReader() : cbComboBox.Items.Clear()
            While sqlRead.Read() : cbComboBox.Items.Add(sqlRead.Item(0).ToString()) : End While : sqlRead.Close() : frmMain.Cursor = Cursors.Arrow
        Catch sqlException As Exception
            frmMain.Cursor = Cursors.Arrow
            MsgBox("Eroare (PopuleazaComboBoxCuNumeAngajati): " & vbCrLf & "Sursă: " & sqlException.Source & vbCrLf & "Mesaj: " & sqlException.Message, MsgBoxStyle.Exclamation, "pelvoDor PRO")
        Finally
            sqlConn.Close() : sqlConn.Dispose() : sqlComm.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' For an unknown login the scalar is Nothing, which IsDBNull does not treat as DBNull, so the
    ''' first branch runs and the function returns Nothing; "" comes only from a NULL TipUtilizator
    ''' or an error, so callers should handle both results.
    ''' </summary>
    Public Function GetTipUtilizator(sUtilizatorLogin As String) As String
        Dim sConnString As String = My.Settings.pelvoDorConnectionString
        Dim sqlSELECT As New SqlCommand : frmMain.Cursor = Cursors.WaitCursor
        Dim sqlConn As New SqlClient.SqlConnection(sConnString)

        Try
            sqlConn.Open()
            sqlSELECT = sqlConn.CreateCommand()
            sqlSELECT.CommandText = "SELECT TipUtilizator FROM Utilizatori WHERE Utilizator=@Utilizator"
            sqlSELECT.Parameters.Add("@Utilizator", SqlDbType.NVarChar, -1).Value = If(sUtilizatorLogin, "")
            Dim bExists As Object = sqlSELECT.ExecuteScalar

            If Not IsDBNull(bExists) Then
                GetTipUtilizator = sqlSELECT.ExecuteScalar
            Else
                GetTipUtilizator = ""
            End If

            frmMain.Cursor = Cursors.Arrow
        Catch sqlException As Exception
            frmMain.Cursor = Cursors.Arrow
            MsgBox("Eroare (GetTipUtilizator): " & vbCrLf & "Sursă: " & sqlException.Source & vbCrLf & "Mesaj: " & sqlException.Message, MsgBoxStyle.Exclamation, "pelvoDor PRO")
            GetTipUtilizator = ""
        Finally
            sqlConn.Close() : sqlConn.Dispose() : sqlSELECT.Dispose()
        End Try
    End Function

    ''' <summary>
    ''' Appends one activity record holding the operation, document type and identification, the
    ''' user from General.sUtilizatorCurent and the time from AcumLaSecunda.
    ''' </summary>
    Public Sub InsertOperatiune(sOperatiune As String, sTipDocument As String, sIdentificareDocument As String)
        Dim sConnString As String = My.Settings.pelvoDorConnectionString
        Dim sqlINSERT As New SqlCommand : frmMain.Cursor = Cursors.WaitCursor
        Dim sqlConn As New SqlClient.SqlConnection(sConnString)

        Try
            sqlConn.Open()
            sqlINSERT.Connection = sqlConn
            sqlINSERT.CommandText = "INSERT INTO JurnalActivitate (Operatiune, TipDocument, IdentificareDocument, Utilizator, DataOraOperatiune) VALUES (@Operatiune, @TipDocument, @IdentificareDocument, @Utilizator, @DataOraOperatiune)"

            sqlINSERT.Parameters.Add("@Operatiune", SqlDbType.NVarChar, 150, "Operatiune")
            sqlINSERT.Parameters("@Operatiune").Value = sOperatiune
            sqlINSERT.Parameters.Add("@TipDocument", SqlDbType.NVarChar, 50, "TipDocument")
            sqlINSERT.Parameters("@TipDocument").Value = sTipDocument
            sqlINSERT.Parameters.Add("@IdentificareDocument", SqlDbType.NVarChar, 50, "IdentificareDocument")
            sqlINSERT.Parameters("@IdentificareDocument").Value = sIdentificareDocument
            sqlINSERT.Parameters.Add("@Utilizator", SqlDbType.NVarChar, 150, "Utilizator")
            sqlINSERT.Parameters("@Utilizator").Value = General.sUtilizatorCurent
            ' SmallDateTime stores values to the minute, so SQL Server rounds the seconds of the
            ' timestamp to the nearest minute.
            sqlINSERT.Parameters.Add("@DataOraOperatiune", SqlDbType.SmallDateTime)
            sqlINSERT.Parameters("@DataOraOperatiune").Value = AcumLaSecunda()

            ' Closing here and again in Finally is harmless, since Close on a closed connection
            ' does nothing.
            sqlINSERT.ExecuteNonQuery() : sqlConn.Close()

            frmMain.Cursor = Cursors.Arrow
        Catch sqlException As Exception
            frmMain.Cursor = Cursors.Arrow
            MsgBox("Eroare (InsertOperatiune): " & vbCrLf & "Sursă: " & sqlException.Source & vbCrLf & "Mesaj: " & sqlException.Message, MsgBoxStyle.Exclamation, "Eroare SQL!")
        Finally
            sqlConn.Close() : sqlConn.Dispose() : sqlINSERT.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' Deletes every row whose sTabelID column equals the value: ("T", "FacturaID", 12) builds
    ''' "DELETE FROM T WHERE FacturaID=12", and all matching detail rows go at once, without any
    ''' confirmation.
    ''' </summary>
    Public Sub StergeDetaliiTabela(sTabela As String, sTabelID As String, nValoareTabelID As Integer)
        Dim sConnString As String = My.Settings.pelvoDorConnectionString
        Dim sqlDELETE As New SqlCommand : frmMain.Cursor = Cursors.WaitCursor
        Dim sqlConn As New SqlClient.SqlConnection(sConnString)

        Try
            sqlConn.Open()
            sqlDELETE.Connection = sqlConn
            sqlDELETE.CommandText = "DELETE FROM " & sTabela & " WHERE " & sTabelID & "=" & nValoareTabelID.ToString
            sqlDELETE.ExecuteNonQuery()
            frmMain.Cursor = Cursors.Arrow
        Catch sqlException As Exception
            frmMain.Cursor = Cursors.Arrow
            MsgBox("Eroare (StergeDetaliiTabela): " & vbCrLf & "Sursă: " & sqlException.Source & vbCrLf & "Mesaj: " & sqlException.Message, MsgBoxStyle.Exclamation, "Eroare la conexiune!")
        Finally
            sqlConn.Close() : sqlConn.Dispose() : sqlDELETE.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' Loads every contact name, sorted in descending order, unlike the other fillers, and without
    ''' any search filter.
    ''' </summary>
    Public Sub PopuleazaComboBoxCuContacte(cbComboBox As ComboBox)
        Dim sConnString As String = My.Settings.pelvoDorConnectionString
        Dim sqlComm As New SqlCommand : frmMain.Cursor = Cursors.WaitCursor
        Dim sqlConn As New SqlClient.SqlConnection(sConnString)

        Try
            sqlConn.Open() : sqlComm = sqlConn.CreateCommand : sqlComm.CommandText = "SELECT NumePrenume FROM Contacte ORDER BY NumePrenume DESC"
            Dim sqlRead As SqlDataReader = sqlComm.ExecuteReader() : cbComboBox.Items.Clear()
            While sqlRead.Read() : cbComboBox.Items.Add(sqlRead.Item(0).ToString()) : End While : sqlRead.Close() : frmMain.Cursor = Cursors.Arrow
        Catch sqlException As Exception
            frmMain.Cursor = Cursors.Arrow
            MsgBox("Eroare (PopuleazaComboBoxCuContacte): " & vbCrLf & "Sursă: " & sqlException.Source & vbCrLf & "Mesaj: " & sqlException.Message, MsgBoxStyle.Exclamation, "pelvoDor PRO")
        Finally
            sqlConn.Close() : sqlConn.Dispose() : sqlComm.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' Returns the current maximum of the column, not the next free number, so callers must add
    ''' one; ISNULL makes an empty table give 0, and an error also gives 0. With a stored maximum of
    ''' 41 the result is 41.
    ''' </summary>
    Public Function GetNextNumber(sTableName As String, sNumberColumnName As String) As Integer
        Dim sConnString As String = My.Settings.pelvoDorConnectionString
        Dim sqlSELECTMax As New SqlCommand : frmMain.Cursor = Cursors.WaitCursor
        Dim sqlConn As New SqlClient.SqlConnection(sConnString)

        Try
            sqlConn.Open()
            sqlSELECTMax = sqlConn.CreateCommand()
            sqlSELECTMax.CommandText = "SELECT ISNULL(MAX(" & sNumberColumnName & "), 0) FROM " & sTableName
            GetNextNumber = sqlSELECTMax.ExecuteScalar
            frmMain.Cursor = Cursors.Arrow
        Catch sqlException As Exception
            frmMain.Cursor = Cursors.Arrow
            MsgBox("Eroare (GetNextNumber): " & vbCrLf & "Sursă: " & sqlException.Source & vbCrLf & "Mesaj: " & sqlException.Message, MsgBoxStyle.Exclamation, "autoMinder")
            GetNextNumber = 0
        Finally
            sqlConn.Close() : sqlConn.Dispose() : sqlSELECTMax.Dispose()
        End Try
    End Function

    ''' <summary>
    ''' Sets Status on every row whose ID column equals nID: ("Chitante", "ChitantaID", 5, 1) builds
    ''' "UPDATE Chitante SET Status=1 WHERE ChitantaID=5", the same as AnuleazaChitanta(5).
    ''' </summary>
    Public Sub ModificaStatusInregistrare(sTabel As String, sInregistrareID As String, nID As Integer, nStatus As Integer)
        Dim sConnString As String = My.Settings.pelvoDorConnectionString
        Dim sqlUPDATE As New SqlCommand : frmMain.Cursor = Cursors.WaitCursor
        Dim sqlConn As New SqlClient.SqlConnection(sConnString)

        Try
            sqlConn.Open()

            sqlUPDATE.Connection = sqlConn
            sqlUPDATE.CommandText = "UPDATE " & sTabel & " SET Status=" & nStatus.ToString & " WHERE " & sInregistrareID & "=" & nID.ToString
            sqlUPDATE.ExecuteNonQuery()

            frmMain.Cursor = Cursors.Arrow
        Catch sqlException As Exception
            frmMain.Cursor = Cursors.Arrow
            MsgBox("Eroare (ModificaStatusInregistrare): " & vbCrLf & "Sursă: " & sqlException.Source & vbCrLf & "Mesaj: " & sqlException.Message, MsgBoxStyle.Exclamation, "autoMinder")
        Finally
            sqlConn.Close() : sqlConn.Dispose() : sqlUPDATE.Dispose()
        End Try
    End Sub

End Module
