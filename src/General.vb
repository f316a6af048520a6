''' <summary>
''' Shared state and helpers for a Windows Forms invoicing application: the public fields carry
''' flags and values between forms, and the forms call the procedures below. Each database helper
''' follows the same pattern. It opens a new SqlConnection from the settings connection string and
''' shows the wait cursor on frmMain. It then runs one command, reports any exception in a message
''' box, and closes everything in Finally. Line loaders copy each fetched row into the shared
''' ArrayList arr as consecutive strings, so a caller reads arr before the next call clears it. The
''' rest cover grid totals, control flashing, grid exports, key filters, IBAN and CNP checks, and a
''' print hook for a ZedGraph chart.
''' </summary>
Module General
    Public nOperatie As Byte = 0         '0-niciuna,1-Insert,2-Update,3-Delete
    Public bModif As Boolean = False     'pentru a sti daca se face insert sau update in tabela de LIVRARI
    Public bCancel As Boolean = False    'daca se apasa butonul Cancel sau nu
    Public bEmailRap As Boolean = False  'True daca se trimite Raport pe Email
    Public sDenumireFirma As String      'Denumirea firmei - se va specifica in Settings
    Public sUtilizatorCurent As String = "" 'Utilizatorul Curent
    Public nUserID As Integer = 0               'UserID
    Public sTipUtilizator As String = ""    'Tipul Utilizatorului 
    Public bDemoVersion As Boolean           'Ne spune daca este versiunea DEMO
    Public bModFact As Boolean = False  'True daca deschidem un document (Factura, Chitanta, Aviz, Proforma) din Situatii
    ''' <summary>
    ''' Shared output buffer for the line loaders. The Get_PS_* and Get_Produse_* subs clear it and
    ''' then append each row's fields as separate strings: five, four, seven or six per row
    ''' depending on the loader. The IsNeplatitorTVA_* and GetCotaTVAUnica_* functions clear it as
    ''' well. Its contents therefore last only until the next of these calls.
    ''' </summary>
    Public arr As New ArrayList
    Public arr1 As New ArrayList
    Public arr2 As New ArrayList
    Public bSelectButt As Boolean   'True daca in frmSelectCUI este apasat butonul Select
    Public bPlatitorTVA As Boolean  'Ne spune daca Firma Mea este platitoare de TVA - se stabileste din frmSettings
    Public bTipCauta As Boolean     'True daca se cauta client, False daca se cauta furnizor
    Public nRapNum As Byte  'arata daca imprimam raportul 1 sau raportul cu valoarea Istorica de Inchidere
    ''' <summary>
    ''' Used as the .NET format string for the value and VAT labels in CalculeazaTotaluri and
    ''' CalculeazaTotaluri2. While it is still Nothing, those labels get the general number format.
    ''' </summary>
    Public sZecimale As String 'Zecimalele stabilite in Settings
    Public sFieldValue As String    'Variabila folosita pentru a prelua valoarea din frmDateFacturare - Cauta Arhiva
    Public sFieldValue1 As String   'Variabila folosita pentru a prelua valoarea din frmDateFacturare - Cauta Arhiva
    Public sFieldValue2 As String   'Variabila folosita pentru a prelua valoarea din frmDateFacturare - Cauta Arhiva
    Public sFieldValue3 As String   'Variabila folosita pentru a prelua valoarea din frmDateFacturare - Cauta Arhiva
    'Functia Get_ChitantaID intoarce ChitantaID-ul corepunzator cu nNumarChitanta,sSerieChitanta,sDataChitanta din tabela Chitante
    Public Function Get_ChitantaID(ByVal nNumarChitanta As Integer, ByVal sSerieChitanta As String, ByVal sDataChitanta As String) As Integer
        ' Every query helper below builds its own connection from this setting and disposes it in
        ' Finally. None of them shares a connection or a transaction with the caller or with each
        ' other.
        Dim sConn As String = My.Settings.pelvoDorConnectionString
        Dim Connection As SqlClient.SqlConnection
        Dim Command As New SqlClient.SqlCommand
        ' The wait cursor always goes on frmMain, whichever form made the call. It is set back to
        ' the arrow on both the success path and the error path.
        frmMain.Cursor = Cursors.WaitCursor
        Connection = New SqlClient.SqlConnection(sConn)
        Try
            Connection.Open()
            'SQL Select
            Command = Connection.CreateCommand
            ' The date string is parsed by CDate with the current culture and sent as a
            ' smalldatetime, the type of the column.
            Command.CommandText = "SELECT ChitantaID FROM Chitante WHERE Numar=" & nNumarChitanta.ToString & " AND " & _
            "Serie=@Serie AND Data=@Data"
            Command.Parameters.Add("@Data", SqlDbType.SmallDateTime).Value = CDate(sDataChitanta)
            ' If(s, "") turns a Nothing series into an empty string before sending. A series of ''
            ' equals rows whose Serie is '' but never rows where Serie is NULL.
            Command.Parameters.AddWithValue("@Serie", If(sSerieChitanta, ""))
            Dim oobj1 As Object
            ' ExecuteScalar gives Nothing when no row matches and DBNull when the column is null.
            ' IsDBNull(Nothing) is False, so the no-match case takes the first branch, where the
            ' query runs again and CInt(Nothing) gives 0. Both cases therefore end as 0.
            oobj1 = Command.ExecuteScalar
            If IsDBNull(oobj1) = False Then
                Get_ChitantaID = CInt(Command.ExecuteScalar)
            Else
                Get_ChitantaID = 0
            End If
            frmMain.Cursor = Cursors.Arrow
        Catch ExcSQLInsert As Exception
            frmMain.Cursor = Cursors.Arrow
            MsgBox("Eroare (Get_ChitantaID): " & ExcSQLInsert.Source & ": " & ExcSQLInsert.Message, MsgBoxStyle.Exclamation, "Eroare SQL")
            Return 0
        Finally
            ' Close on a connection whose Open failed does not throw, so this Finally completes on
            ' every path.
            Connection.Close()
            Connection.Dispose()
            Command.Dispose()
        End Try
    End Function
    ''' <summary>
    ''' Looks up the FacturaID in SituatieFacturi for an exact number, series and date. The result
    ''' is 0 when nothing matches, when the id is null, or when any step fails.
    ''' Get_FacturaIDIncasata runs the identical query.
    ''' </summary>
    Public Function Get_FacturaIDFromSituatii(ByVal nNumarFactura As Integer, ByVal sSerieFactura As String, ByVal sDataFactura As String) As Integer
        Dim sConn As String = My.Settings.pelvoDorConnectionString
        Dim Connection As SqlClient.SqlConnection
        Dim Command As New SqlClient.SqlCommand
        frmMain.Cursor = Cursors.WaitCursor
        Connection = New SqlClient.SqlConnection(sConn)
        Try
            Connection.Open()
            'SQL Select
            Command = Connection.CreateCommand
            ' The number is an Integer written into the SQL text, while series and date go as
            ' parameters. The date is compared for equality, so its time of day must match the
            ' stored value as well.
            Command.CommandText = "SELECT FacturaID FROM SituatieFacturi WHERE Numar=" & nNumarFactura.ToString & " AND " & _
            "Serie=@Serie AND Data=@Data"
            Command.Parameters.Add("@Data", SqlDbType.SmallDateTime).Value = CDate(sDataFactura)
            Command.Parameters.AddWithValue("@Serie", If(sSerieFactura, ""))
            Dim oobj As Object
            oobj = Command.ExecuteScalar
            If IsDBNull(oobj) = False Then
                Get_FacturaIDFromSituatii = CInt(Command.ExecuteScalar)
            Else
                Get_FacturaIDFromSituatii = 0
            End If
            frmMain.Cursor = Cursors.Arrow
        Catch ExcSQLInsert As Exception
            frmMain.Cursor = Cursors.Arrow
            MsgBox("Eroare (Get_FacturaIDFromSituatii): " & ExcSQLInsert.Source & ": " & ExcSQLInsert.Message, MsgBoxStyle.Exclamation, "Eroare SQL")
            Return 0
        Finally
            Connection.Close()
            Connection.Dispose()
            Command.Dispose()
        End Try
    End Function
    ''' <summary>
    ''' Returns the TermenDeLivrare text of the ProduseCDA row chosen by its id. It returns '' when
    ''' that column is null, or when a step fails after the error message has been shown.
    ''' </summary>
    Public Function Get_TermenDeLivrare(ByVal nProdusCDA_ID As Integer) As String
        Dim sConn As String = My.Settings.pelvoDorConnectionString
        Dim Connection As SqlClient.SqlConnection
        Dim Command As New SqlClient.SqlCommand
        frmMain.Cursor = Cursors.WaitCursor
        Connection = New SqlClient.SqlConnection(sConn)
        Try
            Connection.Open()
            'SQL Select
            Command = Connection.CreateCommand
            ' The id is an Integer, so its text goes straight into the SQL string without a
            ' parameter.
            Command.CommandText = "SELECT TermenDeLivrare FROM ProduseCDA WHERE ProdusCDA_ID=" & nProdusCDA_ID.ToString
            Dim oobj As Object
            oobj = Command.ExecuteScalar
            If IsDBNull(oobj) = False Then
                Get_TermenDeLivrare = Command.ExecuteScalar.ToString
            Else
                Get_TermenDeLivrare = ""
            End If
            frmMain.Cursor = Cursors.Arrow
        Catch ExcSQLInsert As Exception
            frmMain.Cursor = Cursors.Arrow
            MsgBox("Eroare (Get_TermenDeLivrare): " & ExcSQLInsert.Source & ": " & ExcSQLInsert.Message, MsgBoxStyle.Exclamation, "Eroare SQL")
            Return ""
        Finally
            Connection.Close()
            Connection.Dispose()
            Command.Dispose()
        End Try
    End Function
    ''' <summary>
    ''' Same lookup as Get_FacturaIDFromSituatii: FacturaID from SituatieFacturi by number, series
    ''' and exact date. The result is 0 on no match, on a null id, or on an error.
    ''' </summary>
    Public Function Get_FacturaIDIncasata(ByVal nNumarFactura As Integer, ByVal sSerieFactura As String, ByVal sDataFactura As String) As Integer
        Dim sConn As String = My.Settings.pelvoDorConnectionString
        Dim Connection As SqlClient.SqlConnection
        Dim Command As New SqlClient.SqlCommand
        frmMain.Cursor = Cursors.WaitCursor
        Connection = New SqlClient.SqlConnection(sConn)
        Try
            Connection.Open()
            'SQL Select
            Command = Connection.CreateCommand
            ' The Integer number is joined to the SQL text with & directly, which converts it to
            ' its decimal text just as ToString does.
            Command.CommandText = "SELECT FacturaID FROM SituatieFacturi WHERE Numar=" & nNumarFactura & " AND " & _
            "Serie=@Serie AND Data=@Data"
            Command.Parameters.Add("@Data", SqlDbType.SmallDateTime).Value = CDate(sDataFactura)
            Command.Parameters.AddWithValue("@Serie", If(sSerieFactura, ""))
            Dim oobj As Object
            oobj = Command.ExecuteScalar
            If IsDBNull(oobj) = False Then
                Get_FacturaIDIncasata = CInt(Command.ExecuteScalar)
            Else
                Get_FacturaIDIncasata = 0
            End If
            frmMain.Cursor = Cursors.Arrow
        Catch ExcSQLInsert As Exception
            frmMain.Cursor = Cursors.Arrow
            MsgBox("Eroare (Get_FacturaIDIncasata): " & ExcSQLInsert.Source & ": " & ExcSQLInsert.Message, MsgBoxStyle.Exclamation, "Eroare SQL")
            Return 0
        Finally
            Connection.Close()
            Connection.Dispose()
            Command.Dispose()
        End Try
    End Function
    'Functia Get_IncasareID intoarce IncasareID-ul corepunzator cu nNumarDocIncasare,sSerieDocIncasare,sDataDocIncasare din tabela Incasari
    Public Function Get_IncasareID(ByVal nNumarDocIncasare As Integer, ByVal sSerieDocIncasare As String, ByVal sDataDocIncasare As String) As Integer
        Dim sConn As String = My.Settings.pelvoDorConnectionString
        Dim Connection As SqlClient.SqlConnection
        Dim Command As New SqlClient.SqlCommand
        frmMain.Cursor = Cursors.WaitCursor
        Connection = New SqlClient.SqlConnection(sConn)
        Try
            Connection.Open()
            'SQL Select
            Command = Connection.CreateCommand
            ' Incasari is matched on number, series and exact date. When several payments share
            ' those three values, ExecuteScalar returns the IncasareID of the first row the server
            ' sends back, because no ORDER BY is given.
            Command.CommandText = "SELECT IncasareID FROM Incasari WHERE Numar=" & nNumarDocIncasare.ToString & " AND " & _
            "Serie=@Serie AND Data=@Data"
            Command.Parameters.Add("@Data", SqlDbType.SmallDateTime).Value = CDate(sDataDocIncasare)
            Command.Parameters.AddWithValue("@Serie", If(sSerieDocIncasare, ""))
            Dim oobj As Object
            oobj = Command.ExecuteScalar
            If IsDBNull(oobj) = False Then
                Get_IncasareID = CInt(Command.ExecuteScalar)
            Else
                Get_IncasareID = 0
            End If
            frmMain.Cursor = Cursors.Arrow
        Catch ExcSQLInsert As Exception
            frmMain.Cursor = Cursors.Arrow
            MsgBox("Eroare (Get_IncasareID): " & ExcSQLInsert.Source & ": " & ExcSQLInsert.Message, MsgBoxStyle.Exclamation, "Eroare SQL")
            Return 0
        Finally
            Connection.Close()
            Connection.Dispose()
            Command.Dispose()
        End Try
    End Function
    'Functia GetLastAddedID intoarce ID-ul ultimei inregistrari pentru fiecare tabela in parte
    Public Function GetLastAddedID(ByVal sTabel As String) As Integer
        ' IDENT_CURRENT reports the last identity value generated for the named table by any
        ' session, not only by this connection. That is why a fresh connection can read the id of
        ' an insert made through another one. For a table whose latest insert received id 57, the
        ' function returns 57.
        Dim sConn As String = My.Settings.pelvoDorConnectionString
        Dim Connection As SqlClient.SqlConnection
        Dim Command As New SqlClient.SqlCommand
        frmMain.Cursor = Cursors.WaitCursor
        Connection = New SqlClient.SqlConnection(sConn)
        Try
            Connection.Open()
            'SQL Select
            Command = Connection.CreateCommand
            ' The table name is passed as a parameter because IDENT_CURRENT takes it as a string
            ' argument, not as an identifier in the SQL text.
            Command.CommandText = "SELECT IDENT_CURRENT(@Tabel)"
            Command.Parameters.AddWithValue("@Tabel", If(sTabel, ""))
            Dim oobj As Object
            oobj = Command.ExecuteScalar()
            ' IDENT_CURRENT returns NULL when the name is not a table with an identity column;
            ' that arrives as DBNull and becomes 0. Otherwise the numeric value returned is
            ' narrowed to Integer by CInt.
            If IsDBNull(oobj) = False Then
                GetLastAddedID = CInt(Command.ExecuteScalar)
            Else
                GetLastAddedID = 0
            End If
            frmMain.Cursor = Cursors.Arrow
        Catch ExcSQLInsert As Exception
            frmMain.Cursor = Cursors.Arrow
            MsgBox("Eroare (GetLastAddedID): " & ExcSQLInsert.Source & ": " & ExcSQLInsert.Message, MsgBoxStyle.Exclamation, "Eroare SQL")
            Return 0
        Finally
            Connection.Close()
            Connection.Dispose()
            Command.Dispose()
        End Try
    End Function
    'Subrutina CalculeazaTotaluri calculeaza Totalurile pt facturile de exports
    Public Sub CalculeazaTotaluri(ByRef cbox As ComboBox, ByRef dgv As DataGridView, ByRef labTotalValoare As Label, ByRef labTotalValoareTVA As Label, ByRef labTOTAL As Label)
        'Coloana cu Valoarea este coloana 4
        'Coloana cu Cotele TVA este coloana 5
        Dim nLoop As Integer
        ' Each row adds its value from column 4. The VAT amount from column 6 is added only when
        ' column 5 holds one of the non-zero rates 5%, 9%, 19%, 20% or 24%. Example: rows (100,
        ' 19%, 19) and (50, Taxare inversă, 0) give value 150, VAT 19 and total 169.
        Dim TotalValoare As Double = 0: Dim TotalValoareTVA As Double = 0: Dim TOTAL As Double = 0
        ' Rows.Count counts every row in the grid. Every row therefore needs a number in column 4
        ' and a non-Nothing value in column 5. CDbl reads the numbers with the current culture.
        For nLoop = 0 To dgv.Rows.Count - 1
            'Aflam Valoare
            TotalValoare += CDbl(dgv.Rows(nLoop).Cells(4).Value)
            'Verificam cotele de T.V.A.
            Select Case dgv.Rows(nLoop).Cells(5).Value.ToString
                Case "0%"
                    TotalValoareTVA = TotalValoareTVA + 0
                Case "5%"
                    TotalValoareTVA = TotalValoareTVA + CDbl(dgv.Rows(nLoop).Cells(6).Value)
                Case "9%"
                    TotalValoareTVA = TotalValoareTVA + CDbl(dgv.Rows(nLoop).Cells(6).Value)
                Case "19%"
                    TotalValoareTVA = TotalValoareTVA + CDbl(dgv.Rows(nLoop).Cells(6).Value)
                Case "20%"
                    TotalValoareTVA = TotalValoareTVA + CDbl(dgv.Rows(nLoop).Cells(6).Value)
                Case "24%"
                    TotalValoareTVA = TotalValoareTVA + CDbl(dgv.Rows(nLoop).Cells(6).Value)
                Case "Scutit cu drept de deducere"
                    TotalValoareTVA = TotalValoareTVA + 0
                Case "Scutit fără drept de deducere"
                    TotalValoareTVA = TotalValoareTVA + 0
                Case "Neimpozabil în RO"
                    TotalValoareTVA = TotalValoareTVA + 0
                Case "Taxare inversă"
                    TotalValoareTVA = TotalValoareTVA + 0
                Case "T.V.A. inclus"
                    TotalValoareTVA = TotalValoareTVA + 0
                ' Any rate text not listed, including a different spelling or spacing, falls here
                ' and adds no VAT, exactly like the exempt and zero-rate cases above.
                Case Else

            End Select
        Next
        'Aflam totalul de plata
        TOTAL = TotalValoare + TotalValoareTVA
        labTotalValoare.Text = TotalValoare.ToString(sZecimale)
        labTotalValoareTVA.Text = TotalValoareTVA.ToString(sZecimale)
        ' The payable total ignores sZecimale and always shows two decimals with group separators.
        ' With sZecimale set to three decimals, a total of 1234.5678 still appears as 1,234.57;
        ' the separators follow the current culture.
        labTOTAL.Text = TOTAL.ToString("#,##0.00")
    End Sub
    'Subrutina CalculeazaTotaluri2 calculeaza Totalurile pt facturile Neutre
    Public Sub CalculeazaTotaluri2(ByRef cbox As ComboBox, ByRef dgv As DataGridView, ByRef labTotalValoare As Label, ByRef labTotalValoareTVA As Label, ByRef labTOTAL As Label)
        'Coloana cu Valoarea este coloana 6
        'Coloana cu Cotele TVA este coloana 7
        Dim nLoop As Integer
        ' Same computation as CalculeazaTotaluri with every column shifted by two: value in 6,
        ' rate text in 7, VAT amount in 8. Passing a grid laid out for the other sub sums the
        ' wrong cells or fails on conversion.
        Dim TotalValoare As Double = 0: Dim TotalValoareTVA As Double = 0: Dim TOTAL As Double = 0
        For nLoop = 0 To dgv.Rows.Count - 1
            'Aflam Valoare
            TotalValoare += CDbl(dgv.Rows(nLoop).Cells(6).Value)
            'Verificam cotele de T.V.A.
            Select Case dgv.Rows(nLoop).Cells(7).Value.ToString
                Case "0%"
                    TotalValoareTVA = TotalValoareTVA + 0
                Case "5%"
                    TotalValoareTVA = TotalValoareTVA + CDbl(dgv.Rows(nLoop).Cells(8).Value)
                Case "9%"
                    TotalValoareTVA = TotalValoareTVA + CDbl(dgv.Rows(nLoop).Cells(8).Value)
                Case "19%"
                    TotalValoareTVA = TotalValoareTVA + CDbl(dgv.Rows(nLoop).Cells(8).Value)
                Case "20%"
                    TotalValoareTVA = TotalValoareTVA + CDbl(dgv.Rows(nLoop).Cells(8).Value)
                Case "24%"
                    TotalValoareTVA = TotalValoareTVA + CDbl(dgv.Rows(nLoop).Cells(8).Value)
                Case "Scutit cu drept de deducere"
                    TotalValoareTVA = TotalValoareTVA + 0
                Case "Scutit fără drept de deducere"
                    TotalValoareTVA = TotalValoareTVA + 0
                Case "Neimpozabil în RO"
                    TotalValoareTVA = TotalValoareTVA + 0
                Case "Taxare inversă"
                    TotalValoareTVA = TotalValoareTVA + 0
                Case "T.V.A. inclus"
                    TotalValoareTVA = TotalValoareTVA + 0
                Case Else

            End Select
        Next
        'Aflam totalul de plata
        TOTAL = TotalValoare + TotalValoareTVA
        labTotalValoare.Text = TotalValoare.ToString(sZecimale)
        labTotalValoareTVA.Text = TotalValoareTVA.ToString(sZecimale)
        ' Formats mirror CalculeazaTotaluri: sZecimale for the two partial labels and a fixed two
        ' decimals for the payable total.
        labTOTAL.Text = TOTAL.ToString("#,##0.00")
    End Sub

    'Subrutina FlashTextBox face ca toBox sa sclipeasca
    Public Sub FlashTextBox(ByVal theTextBox As TextBox)
        ' Three timed phases of about 200 ms each (orange, default, orange) followed by a final
        ' reset. One call therefore holds its caller for roughly 600 ms.
        theTextBox.BackColor = Color.Orange
        Dim finish As DateTime = Now.AddMilliseconds(200)
        ' The busy loop pumps messages with DoEvents so the colour change is painted and the
        ' window keeps responding. This also lets other queued events, such as clicks, run their
        ' handlers before this sub returns.
        Do
            Application.DoEvents()
        Loop Until Now > finish
        ' Color.Empty removes the explicit colour, so the control goes back to its default or
        ' inherited background rather than to a fixed white.
        theTextBox.BackColor = Color.Empty
        finish = Now.AddMilliseconds(200)
        Do
            Application.DoEvents()
        Loop Until Now > finish
        theTextBox.BackColor = Color.Orange
        finish = Now.AddMilliseconds(200)
        Do
            Application.DoEvents()
        Loop Until Now > finish
        theTextBox.BackColor = Color.Empty
    End Sub
    'Subrutina FlashListBox face ca toListBox sa sclipeasca
    Public Sub FlashListBox(ByVal theListBox As ListBox)
        ' Same sequence and timing as FlashTextBox, applied to a ListBox's background.
        theListBox.BackColor = Color.Orange
        Dim finish As DateTime = Now.AddMilliseconds(200)
        Do
            Application.DoEvents()
        Loop Until Now > finish
        theListBox.BackColor = Color.Empty
        finish = Now.AddMilliseconds(200)
        Do
            Application.DoEvents()
        Loop Until Now > finish
        theListBox.BackColor = Color.Orange
        finish = Now.AddMilliseconds(200)
        Do
            Application.DoEvents()
        Loop Until Now > finish
        theListBox.BackColor = Color.Empty
    End Sub
    'Subrutina FlashComboBox face ca toComboBox sa sclipeasca
    Public Sub FlashComboBox(ByVal theComboBox As ComboBox)
        ' Same orange, default, orange, default sequence as the other Flash helpers; the caller's
        ' next statement runs only after all three phases end.
        theComboBox.BackColor = Color.Orange
        Dim finish As DateTime = Now.AddMilliseconds(200)
        Do
            Application.DoEvents()
        Loop Until Now > finish
        theComboBox.BackColor = Color.Empty
        finish = Now.AddMilliseconds(200)
        Do
            Application.DoEvents()
        Loop Until Now > finish
        theComboBox.BackColor = Color.Orange
        finish = Now.AddMilliseconds(200)
        Do
            Application.DoEvents()
        Loop Until Now > finish
        theComboBox.BackColor = Color.Empty
    End Sub
    'Subrutina FlashNumericUpDown face ca toNumericUpDown sa sclipeasca
    Public Sub FlashNumericUpDown(ByVal theNumericUpDown As NumericUpDown)
        theNumericUpDown.BackColor = Color.Orange
        ' finish is taken from Now, so each wait follows the system clock. A phase ends at the
        ' first check after 200 ms have passed, which can be somewhat later while DoEvents is
        ' handling other messages.
        Dim finish As DateTime = Now.AddMilliseconds(200)
        Do
            Application.DoEvents()
        Loop Until Now > finish
        theNumericUpDown.BackColor = Color.Empty
        finish = Now.AddMilliseconds(200)
        Do
            Application.DoEvents()
        Loop Until Now > finish
        theNumericUpDown.BackColor = Color.Orange
        finish = Now.AddMilliseconds(200)
        Do
            Application.DoEvents()
        Loop Until Now > finish
        theNumericUpDown.BackColor = Color.Empty
    End Sub
    'Subrutina FlashListView face ca toListView sa sclipeasca
    Public Sub FlashListView(ByVal theListView As ListView)
        ' Same three-phase flash. Because DoEvents runs inside it, calling it from an event
        ' handler lets other handlers of the same form run in the middle.
        theListView.BackColor = Color.Orange
        Dim finish As DateTime = Now.AddMilliseconds(200)
        Do
            Application.DoEvents()
        Loop Until Now > finish
        theListView.BackColor = Color.Empty
        finish = Now.AddMilliseconds(200)
        Do
            Application.DoEvents()
        Loop Until Now > finish
        theListView.BackColor = Color.Orange
        finish = Now.AddMilliseconds(200)
        Do
            Application.DoEvents()
        Loop Until Now > finish
        theListView.BackColor = Color.Empty
    End Sub
    'Subrutina FlashDGV face ca ta DataGridView sa sclipeasca
    Public Sub FlashDGV(ByVal theDGV As DataGridView)
        ' Same three-phase flash, driven through the grid's BackColor property.
        theDGV.BackColor = Color.Orange
        Dim finish As DateTime = Now.AddMilliseconds(200)
        Do
            Application.DoEvents()
        Loop Until Now > finish
        theDGV.BackColor = Color.Empty
        finish = Now.AddMilliseconds(200)
        Do
            Application.DoEvents()
        Loop Until Now > finish
        theDGV.BackColor = Color.Orange
        finish = Now.AddMilliseconds(200)
        Do
            Application.DoEvents()
        Loop Until Now > finish
        theDGV.BackColor = Color.Empty
    End Sub
    'Subrutina GetCurs trage cursul valutar in functie de valoarea din ComboBoxul cbox
    Public Sub GetCurs(ByVal theForm As Form, ByVal nud As NumericUpDown, ByVal cbox As ComboBox)
        'If LEI I set CalcRate as 1
        If cbox.Text = "LEI" Then
            ' For LEI the rate is fixed at 1 and nothing is downloaded. Any other text, even an
            ' empty one, goes on to the download below.
            nud.Value = 1
            Exit Sub
        End If
        Dim reader As Xml.XmlTextReader
        Try
            theForm.Cursor = Cursors.WaitCursor
            ' The rate list is downloaded and parsed on every call, synchronously. The calling
            ' form waits until the reader either finds the currency, reaches the end or fails.
            reader = New Xml.XmlTextReader("http://www.bnro.ro/nbrfxrates.xml")
            ' Ignoring the DTD lets a DOCTYPE in the feed pass without being processed, instead of
            ' stopping the read.
            reader.DtdProcessing = Xml.DtdProcessing.Ignore
            'Read data
            Do While (reader.Read())
                Select Case reader.NodeType
                    Case Xml.XmlNodeType.Element
                        If reader.Name = "Rate" Then
                            'Move to currency attribute
                            Do While reader.MoveToNextAttribute
                                ' Every attribute of the Rate element is compared, not just one by
                                ' name. The comparison is ordinal, so the combo text must match
                                ' the attribute text exactly, letter case included.
                                If reader.Value = cbox.Text Then
                                    'Move to  the text in this element
                                    If reader.Value = "HUF" Then
                                        ' Assigning a Double to the NumericUpDown converts it to
                                        ' Decimal. A result outside the control's Minimum and
                                        ' Maximum throws and ends in the Catch.
                                        nud.Value = CDbl(reader.ReadString) / 1000000
                                    ElseIf reader.Value = "JPY" Then
                                        nud.Value = CDbl(reader.ReadString) / 1000000
                                    Else
                                        nud.Value = CDbl(reader.ReadString) / 10000
                                    End If
                                    reader.Close()
                                    theForm.Cursor = Cursors.Arrow
                                    Exit Sub
                                End If
                            Loop
                        End If
                End Select
            Loop
            ' Reached only when no Rate element matched. The control keeps its previous value and
            ' no message is shown.
            theForm.Cursor = Cursors.Arrow
        Catch
            theForm.Cursor = Cursors.Arrow
            ' Network, parse and range failures all end here with the same message, and the
            ' control's value is left unchanged.
            MsgBox("A apărut o eroare în timp ce actualizam echivalenta LEI!", MsgBoxStyle.Exclamation, "pelvoDor PRO")
        End Try
    End Sub
    'Subrutina Export HTML exporta datele din DGV in fisier HTML
    Public Sub ExportaHTML(ByVal sFileName As String, ByVal dgvDataGridView As DataGridView, ByVal sTitluTabel As String)
        Dim i As Integer, j As Integer
        ' StreamWriter creates or overwrites the file and writes UTF-8 without a byte order mark.
        ' This agrees with the charset declared in the meta tag below.
        Using MyFile As New IO.StreamWriter(sFileName)
            MyFile.WriteLine("<!DOCTYPE html PUBLIC ""-//W3C//DTD XHTML 1.0 Transitional//EN"" ""http://www.w3.org/TR/xhtml1/DTD/xhtml1-transitional.dtd"">")
            MyFile.WriteLine("<html xmlns=""http://www.w3.org/1999/xhtml"">")
            MyFile.WriteLine("<head>")
            MyFile.WriteLine("<meta http-equiv=""Content-Type"" content=""text/html; charset=utf-8"">")
            MyFile.WriteLine("<title>" & sTitluTabel & "</title>")
            MyFile.WriteLine("</head>")
            MyFile.WriteLine("")
            MyFile.WriteLine("<body>")
            MyFile.WriteLine("<table width=""100%"" border=""1"">")
            MyFile.WriteLine("  <tr bgcolor=""#CCCCCC"">")
            ' The header loop and the body loop walk the columns in the same index order and skip
            ' the same hidden columns, which keeps each cell under its header. Columns appear in
            ' collection order, not in any order the user dragged them into.
            For i = 0 To dgvDataGridView.Columns.Count - 1
                If dgvDataGridView.Columns.Item(i).Visible = True Then
                    MyFile.WriteLine("    <th scope=""col"">" & dgvDataGridView.Columns.Item(i).HeaderText & "</th>")
                End If
            Next
            MyFile.WriteLine("  </tr>")
            For j = 0 To dgvDataGridView.Rows.Count - 1
                MyFile.WriteLine("  <tr>")
                For i = 0 To dgvDataGridView.Columns.Count - 1
                    If dgvDataGridView.Columns.Item(i).Visible = True Then
                        ' Every row in Rows, and every visible cell in it, needs a non-Nothing
                        ' Value, because ToString is called on it directly.
                        MyFile.WriteLine("    <td>" & dgvDataGridView.Rows.Item(j).Cells(i).Value.ToString & "</td>")
                    End If
                Next
                MyFile.WriteLine("  </tr>")
            Next
            MyFile.WriteLine("  </table>")
            MyFile.WriteLine("<p> Document generat de pelvoDor PRO</p>")
            ' The timestamp goes through CStr, so its layout follows the current culture.
            MyFile.WriteLine("<p>" & CStr(Now) & "</p>")
            MyFile.WriteLine("</body>")
            ' Closing inside Using is followed by Dispose at End Using, which does nothing further
            ' on a closed writer.
            MyFile.Close()
        End Using
    End Sub
    'Subrutina ExportaTXT exporta datele din DGV in fisier TXT
    Public Sub ExportaTXT(ByVal sFileName As String, ByVal dgvDataGridView As DataGridView, ByVal sTitluTabel As String)
        Dim i As Integer, j As Integer
        ' Layout: the title, a blank line, then for every row one 'Header:value' line per visible
        ' column followed by a blank line, then a footer and the time. Example: a grid with
        ' visible columns Nume and Suma and one row 'X', 10 yields lines 'Nume:X' and 'Suma:10'
        ' between blank lines.
        Using MyFile As New IO.StreamWriter(sFileName)
            MyFile.WriteLine(sTitluTabel)
            MyFile.WriteLine("")
            For j = 0 To dgvDataGridView.Rows.Count - 1
                For i = 0 To dgvDataGridView.Columns.Count - 1
                    If dgvDataGridView.Columns.Item(i).Visible = True Then
                        MyFile.WriteLine(dgvDataGridView.Columns.Item(i).HeaderText & ":" & dgvDataGridView.Rows.Item(j).Cells(i).Value.ToString)
                    End If
                Next
                MyFile.WriteLine("")
            Next
            MyFile.WriteLine("Document generat de pelvoDor PRO")
            ' WriteLine(Now) writes the Date through its ToString, formatted by the current
            ' culture.
            MyFile.WriteLine(Now)
            MyFile.Close()
        End Using
    End Sub
    'Subrutina ExportXML exporta datele din DGV in fisier XML
    Public Sub ExportXML(ByVal sFileName As String, ByVal theDGV As DataGridView)
        Dim myWriter As IO.StreamWriter
        ' OpenTextFileWriter with append False replaces any existing file. Its default encoding is
        ' UTF-8, which matches the XML declaration below that names no encoding.
        myWriter = My.Computer.FileSystem.OpenTextFileWriter(sFileName, False)
        ' Everything is written with Write and no line breaks, so the whole workbook ends up on a
        ' single line of text.
        myWriter.Write("<?xml version=""1.0""?>")
        myWriter.Write("<?mso-application progid=""Excel.Sheet""?>")
        myWriter.Write("<Workbook xmlns=""urn:schemas-microsoft-com:office:spreadsheet""")
        myWriter.Write(" xmlns:o=""urn:schemas-microsoft-com:office:office""")
        myWriter.Write(" xmlns:x=""urn:schemas-microsoft-com:office:excel""")
        myWriter.Write(" xmlns:ss=""urn:schemas-microsoft-com:office:spreadsheet""")
        myWriter.Write(" xmlns:html=""http://www.w3.org/TR/REC-html40"">")
        myWriter.Write(" <DocumentProperties xmlns=""urn:schemas-microsoft-com:office:office"">")
        myWriter.Write("  <Author>pelvoDor Pro</Author>")
        myWriter.Write("  <LastAuthor>pelvoDor Pro</LastAuthor>")
        ' The creation stamp joins a date formatted yyyy-MM-dd, a literal T, a time of day and a
        ' Z, all read from the UTC clock.
        myWriter.Write("  <Created>" & Format(Now.ToUniversalTime(), "yyyy-MM-dd") & "T" & Format(Now.ToUniversalTime(), "hh:mm:ss") & "Z</Created>")
        myWriter.Write("  <Version>12.00</Version>")
        myWriter.Write(" </DocumentProperties>")
        myWriter.Write(" <ExcelWorkbook xmlns=""urn:schemas-microsoft-com:office:excel"">")
        myWriter.Write("  <WindowHeight>10005</WindowHeight>")
        myWriter.Write("  <WindowWidth>10005</WindowWidth>")
        myWriter.Write("  <WindowTopX>120</WindowTopX>")
        myWriter.Write("  <WindowTopY>135</WindowTopY>")
        myWriter.Write("  <ProtectStructure>False</ProtectStructure>")
        myWriter.Write("  <ProtectWindows>False</ProtectWindows>")
        myWriter.Write(" </ExcelWorkbook>")
        myWriter.Write(" <Styles>")
        myWriter.Write("  <Style ss:ID=""Default"" ss:Name=""Normal"">")
        myWriter.Write("   <Alignment ss:Vertical=""Bottom""/>")
        myWriter.Write("   <Borders/>")
        myWriter.Write("   <Font ss:FontName=""Arial""/>")
        myWriter.Write("   <Interior/>")
        myWriter.Write("   <NumberFormat/>")
        myWriter.Write("   <Protection/>")
        myWriter.Write("  </Style>")
        ' Style s62 carries the '@' number format, which marks cell content as text.
        myWriter.Write("  <Style ss:ID=""s62"">")
        myWriter.Write("   <NumberFormat ss:Format=""@""/>")
        myWriter.Write("  </Style>")
        myWriter.Write(" </Styles>")
        myWriter.Write(" <Worksheet ss:Name=""Sheet1"">")
        myWriter.Write("  <Table>")
        ' A single Column element without an index describes only the first column, so only that
        ' column receives the text style s62.
        myWriter.Write("   <Column ss:StyleID=""s62""/>")
        Dim i As Integer, j As Integer
        myWriter.Write("<Row>")
        ' The header row lists visible columns in collection order. The data loop below uses the
        ' same order and the same filter, so every value lines up under its header.
        For i = 0 To theDGV.Columns.Count - 1
            If theDGV.Columns.Item(i).Visible = True Then
                myWriter.Write("<Cell><Data ss:Type=""String"">" & theDGV.Columns.Item(i).HeaderText & "</Data></Cell>")
            End If
        Next
        myWriter.Write("</Row>")
        For j = 0 To theDGV.Rows.Count - 1
            myWriter.Write("<Row>")
            For i = 0 To theDGV.Columns.Count - 1
                If theDGV.Columns.Item(i).Visible = True Then
                    ' Every cell is declared as a String, so numbers and dates reach the
                    ' spreadsheet as text. SecurityElement.Escape replaces <, >, &, quote and
                    ' apostrophe with XML entities, so cell text cannot break the markup.
                    myWriter.Write("<Cell><Data ss:Type=""String"">" & System.Security.SecurityElement.Escape(theDGV.Rows.Item(j).Cells(i).Value.ToString) & "</Data></Cell>")
                End If
            Next
            myWriter.Write("</Row>")
        Next
        myWriter.Write("  </Table>")
        myWriter.Write("<WorksheetOptions xmlns=""urn:schemas-microsoft-com:office:excel"">")
        myWriter.Write("   <Selected/>")
        myWriter.Write("   <ProtectObjects>False</ProtectObjects>")
        myWriter.Write("   <ProtectScenarios>False</ProtectScenarios>")
        myWriter.Write("  </WorksheetOptions>")
        myWriter.Write(" </Worksheet>")
        myWriter.Write("</Workbook>")
        ' Close flushes the buffered output; until then the file on disk may be incomplete.
        myWriter.Close()
    End Sub

    ''' <summary>
    ''' Shows an image file in a PictureBox, scaled down but never up so it fits inside the box with
    ''' its aspect ratio kept. It always goes through a fresh bitmap copy, so the source file is
    ''' released once the copy is drawn. A missing file just clears the picture.
    ''' </summary>
    Public Sub AutosizeImage(ByVal ImagePath As String, ByVal picBox As PictureBox, _
                              Optional ByVal pSizeMode As PictureBoxSizeMode = PictureBoxSizeMode.CenterImage)
        Try
            Dim newImage As Bitmap, myGraphic As Graphics
            'Prevents the pic from locking the picbox (or the file).
            picBox.Image = Nothing
            ' The size mode is applied before loading. With the default CenterImage, the copy
            ' keeps the size computed below and is centred in the box.
            picBox.SizeMode = pSizeMode
            If IO.File.Exists(ImagePath) Then
                'Loads the pic into as bitmap
                Dim img As Image = Image.FromFile(ImagePath)
                Dim fScale As Double, wScale As Double, hScale As Double
                ' These are the ratios of image size to box size. Example: an 800 x 600 image in a
                ' 200 x 200 box gives wScale 4 and hScale 3; fScale becomes 4 and the copy is 200
                ' x 150. A box with zero width or height gives an infinite ratio and a zero-sized
                ' bitmap request, whose exception lands in the Catch.
                wScale = img.Width / picBox.Width
                hScale = img.Height / picBox.Height
                'Smallest or largest scale? We need to pick the largest
                If wScale > 1 Or hScale > 1 Then
                    If wScale > hScale Then
                        fScale = wScale
                    Else
                        fScale = hScale
                    End If
                    'Creates a new image from the original
                    newImage = New Bitmap(CInt(img.Width / fScale), CInt(img.Height / fScale))
                    ' Copying the resolution keeps the copy's DPI metadata equal to the source's,
                    ' so its physical size is unchanged.
                    newImage.SetResolution(img.HorizontalResolution, img.VerticalResolution)
                    'Gets a drawing instance from the new image
                    myGraphic = Graphics.FromImage(newImage)
                    'Draws the image on the new scale
                    myGraphic.InterpolationMode = Drawing2D.InterpolationMode.HighQualityBicubic
                    myGraphic.DrawImage(img, New Rectangle(0, 0, CInt(img.Width / fScale), CInt(img.Height / fScale)), _
                    0, 0, img.Width, img.Height, GraphicsUnit.Pixel)
                    myGraphic.Dispose()
                Else
                    ' An image that already fits is still redrawn into a new bitmap of the same
                    ' size. Only a copy lets the source be disposed and the file unlocked.
                    newImage = New Bitmap(img.Width, img.Height)
                    newImage.SetResolution(img.HorizontalResolution, img.VerticalResolution)
                    myGraphic = Graphics.FromImage(newImage)
                    myGraphic.InterpolationMode = Drawing2D.InterpolationMode.HighQualityBicubic
                    myGraphic.DrawImage(img, New Rectangle(0, 0, img.Width, img.Height), _
                    0, 0, img.Width, img.Height, GraphicsUnit.Pixel)
                    myGraphic.Dispose()
                End If
                'This releases the source image so the file is not locked.
                img.Dispose()
                picBox.Image = newImage
            Else
                picBox.Image = Nothing
            End If
        Catch excep As Exception
            ' Any failure, such as an unreadable image file, shows the full exception text. The
            ' box stays empty, because its image was cleared at the start.
            MsgBox(excep.ToString)
        End Try
    End Sub
    'Functia NumbersOnly incearca sa valideze tastele apasate pt a putea fi NUMERE si VIRGULA
    Public Function NumbersOnly(ByVal pstrChar As Char, ByVal oTextBox As TextBox) As Boolean
        ' True means the key should be rejected. InStr returns the comma's position, and And with
        ' a True comparison keeps that number non-zero, so a second comma is rejected. Traces: '5'
        ' or backspace give False (kept); 'a' gives True; ',' with no comma yet gives InStr 0 and
        ' falls through to the Else, giving False.
        If Convert.ToString(pstrChar) = "," And InStr(oTextBox.Text, ",") Then
            Return True
        ElseIf Convert.ToString(pstrChar) <> "," And pstrChar <> vbBack Then
            ' IsNumeric on the character accepts the digits. Every other key except backspace and
            ' the comma, Enter included, returns True and is rejected.
            Return IIf(IsNumeric(pstrChar), False, True)
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' Same rule as NumbersOnly, reading the existing text from a ToolStripTextBox instead of a
    ''' TextBox.
    ''' </summary>
    Public Function NumbersOnlyToolStripTextBox(ByVal pstrChar As Char, ByVal oTextBox As ToolStripTextBox) As Boolean
        If Convert.ToString(pstrChar) = "," And InStr(oTextBox.Text, ",") Then
            Return True
        ElseIf Convert.ToString(pstrChar) <> "," And pstrChar <> vbBack Then
            Return IIf(IsNumeric(pstrChar), False, True)
        Else
            Return False
        End If
    End Function

    'Functia DoarCifre incearca sa valideze tastele apasate pt a putea fi NUMAI CIFRE
    Public Function DoarCifre(ByVal pstrChar As Char) As Boolean
        ' Only digits and backspace pass; unlike NumbersOnly, a comma is rejected too.
        If pstrChar <> vbBack Then
            Return IIf(IsNumeric(pstrChar), False, True)
        Else
            Return False
        End If
    End Function
    'Functia CompareDates returneaza:0-daca cele doua date sunt egale
    '1-daca data1>data2 si 2-daca data1<data2
    Public Function compareDates(ByVal Date1 As DateTime, ByVal Date2 As DateTime) As Integer
        ' The comparison covers the full DateTime including time of day. Two values on the same
        ' day at different hours give 1 or 2, never 0.
        Dim dt1 As DateTime = Date1
        If dt1 > Date2 Then
            Return 1
        ElseIf dt1 < Date2 Then
            Return 2
        Else
            Return 0
        End If
    End Function
    'Functia IBANOK verifica daca un IBAN este valid
    Public Function IBANOK(ByVal IBAN As String) As Boolean
        Dim sIBAN As String, i As Long
        ' Only ordinary spaces are removed; any other separator stays in the string and takes part
        ' in the check.
        sIBAN = Replace(IBAN, " ", "")
        ' Fewer than five characters cannot hold the four leading characters plus account digits,
        ' so such input is rejected before the rearrangement.
        If Len(sIBAN) < 5 Then
            IBANOK = False
            Exit Function
        End If
        ' The first four characters (country code and check digits) move to the end, as the mod-97
        ' check requires.
        sIBAN = Mid(sIBAN, 5) & Mid(sIBAN, 1, 4)
        ' Each letter A to Z is replaced by 10 to 35, its character code minus 55; vbTextCompare
        ' makes lower-case letters match as well. Example: 'DE00 1234' becomes '1234DE00' and then
        ' '1234131400'.
        For i = 65 To 90
            sIBAN = Replace(sIBAN, Chr(CInt(i)), CStr(i - 64 + 9), 1, , vbTextCompare)
        Next i
        ' The IBAN is valid only when the digit string leaves remainder 1 on division by 97. The
        ' example above leaves 12, so it is rejected.
        IBANOK = ModuloBig(sIBAN, 97) = 1
    End Function
    'Functia ModuloBig este folosita impreuna cu functia IBANOK
    Public Function ModuloBig(ByVal ZahlString As String, ByVal Divisor As Long) As Long
        ' Computes the remainder of a decimal digit string of any length by long division, so the
        ' full number is never built, even far beyond Long range. Zerlegungszahl collects the
        ' quotient digits, but only the remainder is returned.
        Dim Zerlegungszahl As String, i As Long, j As Long, Quotient As Long, Rest As Long
        Zerlegungszahl = ""
        i = 1
        j = 1
        Do While (j <= Len(ZahlString))
            Dim ZerlegungsZahl_Temp As Long
            ' The running remainder is written in front of the next digits. The window from i to j
            ' grows one digit at a time until the combined number reaches the divisor.
            ZerlegungsZahl_Temp = CLng(Val(Rest & Mid$(ZahlString, CInt(i), CInt(j - i + 1))))
            ' Once the combined number reaches the divisor, one division step is taken and the
            ' window restarts just after it. Tracing '1234131400' with 97: 123→26, 264→70, 701→22,
            ' 223→29, 291→0, then 0400→12, so the result is 12.
            If ZerlegungsZahl_Temp >= Divisor Then
                Quotient = CLng(Int(ZerlegungsZahl_Temp / Divisor))
                Rest = ZerlegungsZahl_Temp - Quotient * Divisor
                Zerlegungszahl = Zerlegungszahl & Quotient
                i = j + 1
                j = i
            Else
                If Zerlegungszahl <> "" Then Zerlegungszahl = Zerlegungszahl & "0"
                j = j + 1
            End If
        Loop
        ' Digits left after the last full step are, together with the remainder, still below the
        ' divisor, so they become the remainder as they are.
        If i <= Len(ZahlString) Then
            Rest = CLng(Val(Rest & Mid(ZahlString, CInt(i))))
        End If
        ModuloBig = Rest
    End Function
    'Functia ExistaNrDataProformaDuplicata verifica daca nu exista o Proforma cu Numarul Proformei = sNumarFactura si confirma daca este cazul
    Public Function ExistaNrDataProformaDuplicata(ByVal sNumarFactura As String, ByVal sAnul As String) As Boolean
        Dim sConn As String = My.Settings.pelvoDorConnectionString
        Dim Connection As SqlClient.SqlConnection
        Dim Command As New SqlClient.SqlCommand
        frmMain.Cursor = Cursors.WaitCursor
        Connection = New SqlClient.SqlConnection(sConn)
        Try
            Connection.Open()
            'Test if this Numar is Duplicated
            Command = Connection.CreateCommand
            ' Counts Proforme rows with this number in the given year. Any count above zero means
            ' the number is already taken for that year, whatever the exact date.
            Command.CommandText = "SELECT COUNT(*) FROM Proforme WHERE Numar=@Numar AND YEAR(Data)=@An"
            Command.Parameters.AddWithValue("@Numar", sNumarFactura)
            ' The year travels as text and is compared with YEAR(Data), so SQL Server converts it
            ' to a number. Text that is not a number raises an error, and after the message the
            ' function returns its default False.
            Command.Parameters.AddWithValue("@An", If(sAnul, ""))
            Dim Rows As Integer = CInt(Command.ExecuteScalar) 'Rows will be 1 in this case
            If (Rows <> 0) Then
                ExistaNrDataProformaDuplicata = True
            Else
                ExistaNrDataProformaDuplicata = False
            End If
            frmMain.Cursor = Cursors.Arrow
        Catch Exc As Exception
            frmMain.Cursor = Cursors.Arrow
            MsgBox("Eroare (ExistaNrDataProformaDuplicata): " & Exc.Source & ": " & Exc.Message, MsgBoxStyle.Exclamation, "Eroare SQL")
        Finally
            Connection.Close()
            Connection.Dispose()
            Command.Dispose()
        End Try
    End Function
    'Functia ExistaNrSerieDataFacturaDuplicata verifica daca nu exista o Factura cu Numar, Serie, AnulFacturii isi confirma daca este cazul
    Public Function ExistaNrSerieDataFacturaDuplicata(ByVal sNumarFactura As String, ByVal sSerieFactura As String, ByVal sAnul As String) As Boolean
        Dim sConn As String = My.Settings.pelvoDorConnectionString
        Dim Connection As SqlClient.SqlConnection
        Dim Command As New SqlClient.SqlCommand
        frmMain.Cursor = Cursors.WaitCursor
        Connection = New SqlClient.SqlConnection(sConn)
        Try
            Connection.Open()
            'Test if this Numar is Duplicated
            Command = Connection.CreateCommand
            ' The series takes part in the test, so the same number in the same year under a
            ' different series is not a duplicate.
            Command.CommandText = "SELECT COUNT(*) FROM Facturi WHERE Numar=@Numar AND " & _
            "Serie=@Serie AND YEAR(Data)=@An"
            Command.Parameters.AddWithValue("@Numar", sNumarFactura)
            Command.Parameters.AddWithValue("@Serie", If(sSerieFactura, ""))
            Command.Parameters.AddWithValue("@An", If(sAnul, ""))
            Dim Rows As Integer = CInt(Command.ExecuteScalar) 'Rows will be 1 in this case
            If (Rows <> 0) Then
                ExistaNrSerieDataFacturaDuplicata = True
            Else
                ExistaNrSerieDataFacturaDuplicata = False
            End If
            frmMain.Cursor = Cursors.Arrow
        Catch Exc As Exception
            frmMain.Cursor = Cursors.Arrow
            MsgBox("Eroare (ExistaNrSerieDataFacturaDuplicata): " & Exc.Source & ": " & Exc.Message, MsgBoxStyle.Exclamation, "Eroare SQL")
        Finally
            Connection.Close()
            Connection.Dispose()
            Command.Dispose()
        End Try
    End Function
    'Functia ExistaNrDataInvoiceDuplicata verifica daca nu exista o Invoice cu Numar, AnulInvoicei isi confirma daca este cazul
    Public Function ExistaNrDataInvoiceDuplicata(ByVal sNumarInvoice As String, ByVal sAnul As String) As Boolean
        Dim sConn As String = My.Settings.pelvoDorConnectionString
        Dim Connection As SqlClient.SqlConnection
        Dim Command As New SqlClient.SqlCommand
        frmMain.Cursor = Cursors.WaitCursor
        Connection = New SqlClient.SqlConnection(sConn)
        Try
            Connection.Open()
            'Test if this Numar is Duplicated
            Command = Connection.CreateCommand
            ' Invoices uses English column names (Number, Date), and the check is by number and
            ' year only, with no series.
            Command.CommandText = "SELECT COUNT(*) FROM Invoices WHERE Number=@Numar AND YEAR(Date)=@An"
            Command.Parameters.AddWithValue("@Numar", sNumarInvoice)
            Command.Parameters.AddWithValue("@An", If(sAnul, ""))
            Dim Rows As Integer = CInt(Command.ExecuteScalar) 'Rows will be 1 in this case
            If (Rows <> 0) Then
                ExistaNrDataInvoiceDuplicata = True
            Else
                ExistaNrDataInvoiceDuplicata = False
            End If
            frmMain.Cursor = Cursors.Arrow
        Catch Exc As Exception
            frmMain.Cursor = Cursors.Arrow
            MsgBox("Eroare (ExistaNrDataInvoiceDuplicata): " & Exc.Source & ": " & Exc.Message, MsgBoxStyle.Exclamation, "Eroare SQL")
        Finally
            Connection.Close()
            Connection.Dispose()
            Command.Dispose()
        End Try
    End Function
    'Functia ExistaNrDataIDInvoiceDuplicata verifica daca nu exista o Invoice cu Numar, AnulInvoicei si InvoiceID diferit de cel curent isi confirma daca este cazul
    Public Function ExistaNrDataIDInvoiceDuplicata(ByVal sNumarInvoice As String, ByVal sAnul As String, ByVal sInvoiceID As String) As Boolean
        Dim sConn As String = My.Settings.pelvoDorConnectionString
        Dim Connection As SqlClient.SqlConnection
        Dim Command As New SqlClient.SqlCommand
        frmMain.Cursor = Cursors.WaitCursor
        Connection = New SqlClient.SqlConnection(sConn)
        Try
            Connection.Open()
            'Test if this Numar is Duplicated
            Command = Connection.CreateCommand
            ' InvoiceID<>@ID leaves the record being edited out of the count, so saving an invoice
            ' under its own number is not reported as a duplicate. The id arrives as text and the
            ' server converts it to compare with the column.
            Command.CommandText = "SELECT COUNT(*) FROM Invoices WHERE Number=@Numar AND YEAR(Date)=@An AND InvoiceID<>@ID"
            Command.Parameters.AddWithValue("@Numar", sNumarInvoice)
            Command.Parameters.AddWithValue("@An", If(sAnul, ""))
            Command.Parameters.AddWithValue("@ID", sInvoiceID)
            Dim Rows As Integer = CInt(Command.ExecuteScalar) 'Rows will be 1 in this case
            If (Rows <> 0) Then
                ExistaNrDataIDInvoiceDuplicata = True
            Else
                ExistaNrDataIDInvoiceDuplicata = False
            End If
            frmMain.Cursor = Cursors.Arrow
        Catch Exc As Exception
            frmMain.Cursor = Cursors.Arrow
            MsgBox("Eroare (ExistaNrDataIDInvoiceDuplicata): " & Exc.Source & ": " & Exc.Message, MsgBoxStyle.Exclamation, "Eroare SQL")
        Finally
            Connection.Close()
            Connection.Dispose()
            Command.Dispose()
        End Try
    End Function
    'Functia ExistaNrSerieDataAvizDuplicata verifica daca nu exista un Aviz cu Numar, Serie, AnulAvizului isi confirma daca este cazul
    Public Function ExistaNrSerieDataAvizDuplicata(ByVal sNumarAviz As String, ByVal sSerieAviz As String, ByVal sAnul As String) As Boolean
        Dim sConn As String = My.Settings.pelvoDorConnectionString
        Dim Connection As SqlClient.SqlConnection
        Dim Command As New SqlClient.SqlCommand
        frmMain.Cursor = Cursors.WaitCursor
        Connection = New SqlClient.SqlConnection(sConn)
        Try
            Connection.Open()
            'Test if this Numar is Duplicated
            Command = Connection.CreateCommand
            ' Avize are checked by number, series and year, in the same way as invoices.
            Command.CommandText = "SELECT COUNT(*) FROM Avize WHERE Numar=@Numar AND " & _
            "Serie=@Serie AND YEAR(Data)=@An"
            Command.Parameters.AddWithValue("@Numar", sNumarAviz)
            Command.Parameters.AddWithValue("@Serie", If(sSerieAviz, ""))
            Command.Parameters.AddWithValue("@An", If(sAnul, ""))
            Dim Rows As Integer = CInt(Command.ExecuteScalar) 'Rows will be 1 in this case
            If (Rows <> 0) Then
                ExistaNrSerieDataAvizDuplicata = True
            Else
                ExistaNrSerieDataAvizDuplicata = False
            End If
            frmMain.Cursor = Cursors.Arrow
        Catch Exc As Exception
            frmMain.Cursor = Cursors.Arrow
            MsgBox("Eroare (ExistaNrSerieDataAvizDuplicata): " & Exc.Source & ": " & Exc.Message, MsgBoxStyle.Exclamation, "Eroare SQL")
        Finally
            Connection.Close()
            Connection.Dispose()
            Command.Dispose()
        End Try
    End Function
    'Functia ExistaNrSerieDataIDAvizDuplicata verifica daca nu exista un Aviz cu Numar, Serie, AnulAvizului si AvizID diferit de cel curent isi confirma daca este cazul
    Public Function ExistaNrSerieDataIDAvizDuplicata(ByVal sNumarAviz As String, ByVal sSerieAviz As String, ByVal sAnul As String, ByVal sAvizID As String) As Boolean
        Dim sConn As String = My.Settings.pelvoDorConnectionString
        Dim Connection As SqlClient.SqlConnection
        Dim Command As New SqlClient.SqlCommand
        frmMain.Cursor = Cursors.WaitCursor
        Connection = New SqlClient.SqlConnection(sConn)
        Try
            Connection.Open()
            'Test if this Numar is Duplicated
            Command = Connection.CreateCommand
            ' Excludes the aviz being edited through AvizID<>@ID, as the Invoice variant does.
            Command.CommandText = "SELECT COUNT(*) FROM Avize WHERE Numar=@Numar AND " & _
            "Serie=@Serie AND YEAR(Data)=@An AND AvizID<>@ID"
            Command.Parameters.AddWithValue("@Numar", sNumarAviz)
            Command.Parameters.AddWithValue("@Serie", If(sSerieAviz, ""))
            Command.Parameters.AddWithValue("@An", If(sAnul, ""))
            Command.Parameters.AddWithValue("@ID", sAvizID)
            Dim Rows As Integer = CInt(Command.ExecuteScalar) 'Rows will be 1 in this case
            If (Rows <> 0) Then
                ExistaNrSerieDataIDAvizDuplicata = True
            Else
                ExistaNrSerieDataIDAvizDuplicata = False
            End If
            frmMain.Cursor = Cursors.Arrow
        Catch Exc As Exception
            frmMain.Cursor = Cursors.Arrow
            MsgBox("Eroare (ExistaNrSerieDataIDAvizDuplicata): " & Exc.Source & ": " & Exc.Message, MsgBoxStyle.Exclamation, "Eroare SQL")
        Finally
            Connection.Close()
            Connection.Dispose()
            Command.Dispose()
        End Try
    End Function
    'Functia ExistaNrDataIDProformaDuplicata verifica daca nu exista o Proforma cu Numar,AnulProformei si ProformaID diferit de cel curent isi confirma daca este cazul
    Public Function ExistaNrDataIDProformaDuplicata(ByVal sNumarProforma As String, ByVal sAnul As String, ByVal sProformaID As String) As Boolean
        Dim sConn As String = My.Settings.pelvoDorConnectionString
        Dim Connection As SqlClient.SqlConnection
        Dim Command As New SqlClient.SqlCommand
        frmMain.Cursor = Cursors.WaitCursor
        Connection = New SqlClient.SqlConnection(sConn)
        Try
            Connection.Open()
            'Test if this Numar is Duplicated
            Command = Connection.CreateCommand
            ' Proforma variant of the edit check: number and year, excluding the proforma with
            ' ProformaID @ID.
            Command.CommandText = "SELECT COUNT(*) FROM Proforme WHERE Numar=@Numar AND YEAR(Data)=@An AND ProformaID<>@ID"
            Command.Parameters.AddWithValue("@Numar", sNumarProforma)
            Command.Parameters.AddWithValue("@An", If(sAnul, ""))
            Command.Parameters.AddWithValue("@ID", sProformaID)
            Dim Rows As Integer = CInt(Command.ExecuteScalar) 'Rows will be 1 in this case
            If (Rows <> 0) Then
                ExistaNrDataIDProformaDuplicata = True
            Else
                ExistaNrDataIDProformaDuplicata = False
            End If
            frmMain.Cursor = Cursors.Arrow
        Catch Exc As Exception
            frmMain.Cursor = Cursors.Arrow
            MsgBox("Eroare (ExistaNrDataIDProformaDuplicata): " & Exc.Source & ": " & Exc.Message, MsgBoxStyle.Exclamation, "Eroare SQL")
        Finally
            Connection.Close()
            Connection.Dispose()
            Command.Dispose()
        End Try
    End Function
    'Functia ExistaNrSerieDataIDFacturaDuplicata verifica daca nu exista o Factura cu Numar, Serie,AnulFacturii si FacturaID diferit de cel curent isi confirma daca este cazul
    Public Function ExistaNrSerieDataIDFacturaDuplicata(ByVal sNumarFactura As String, ByVal sSerieFactura As String, ByVal sAnul As String, ByVal sFacturaID As String) As Boolean
        Dim sConn As String = My.Settings.pelvoDorConnectionString
        Dim Connection As SqlClient.SqlConnection
        Dim Command As New SqlClient.SqlCommand
        frmMain.Cursor = Cursors.WaitCursor
        Connection = New SqlClient.SqlConnection(sConn)
        Try
            Connection.Open()
            'Test if this Numar is Duplicated
            Command = Connection.CreateCommand
            ' Invoice variant of the edit check: number, series and year, excluding the invoice
            ' with FacturaID @ID.
            Command.CommandText = "SELECT COUNT(*) FROM Facturi WHERE Numar=@Numar AND " & _
            "Serie=@Serie AND YEAR(Data)=@An AND FacturaID<>@ID"
            Command.Parameters.AddWithValue("@Numar", sNumarFactura)
            Command.Parameters.AddWithValue("@Serie", If(sSerieFactura, ""))
            Command.Parameters.AddWithValue("@An", If(sAnul, ""))
            Command.Parameters.AddWithValue("@ID", sFacturaID)
            Dim Rows As Integer = CInt(Command.ExecuteScalar) 'Rows will be 1 in this case
            If (Rows <> 0) Then
                ExistaNrSerieDataIDFacturaDuplicata = True
            Else
                ExistaNrSerieDataIDFacturaDuplicata = False
            End If
            frmMain.Cursor = Cursors.Arrow
        Catch Exc As Exception
            frmMain.Cursor = Cursors.Arrow
            MsgBox("Eroare (ExistaNrSerieDataIDFacturaDuplicata): " & Exc.Source & ": " & Exc.Message, MsgBoxStyle.Exclamation, "Eroare SQL")
        Finally
            Connection.Close()
            Connection.Dispose()
            Command.Dispose()
        End Try
    End Function
    'Functia ExistaNrSerieDataIDChitantaDuplicata verifica daca nu exista o Chitanta cu Numar, Serie, AnulChitantei si ChitantaID diferit de cel curent isi confirma daca este cazul
    Public Function ExistaNrSerieDataIDChitantaDuplicata(ByVal sNumarChitanta As String, ByVal sSerieChitanta As String, ByVal sAnChitanta As String, ByVal sChitantaID As String) As Boolean
        Dim sConn As String = My.Settings.pelvoDorConnectionString
        Dim Connection As SqlClient.SqlConnection
        Dim Command As New SqlClient.SqlCommand
        frmMain.Cursor = Cursors.WaitCursor
        Connection = New SqlClient.SqlConnection(sConn)
        Try
            Connection.Open()
            'Test if this Numar is Duplicated
            Command = Connection.CreateCommand
            ' Receipt variant of the edit check: number, series and year in Chitante, excluding
            ' ChitantaID @ID.
            Command.CommandText = "SELECT COUNT(*) FROM Chitante WHERE Numar=@Numar AND " & _
            "Serie=@Serie AND YEAR(Data)=@An AND ChitantaID<>@ID"
            Command.Parameters.AddWithValue("@Numar", sNumarChitanta)
            Command.Parameters.AddWithValue("@Serie", If(sSerieChitanta, ""))
            Command.Parameters.AddWithValue("@An", If(sAnChitanta, ""))
            Command.Parameters.AddWithValue("@ID", sChitantaID)
            Dim Rows As Integer = CInt(Command.ExecuteScalar) 'Rows will be 1 in this case
            If (Rows <> 0) Then
                ExistaNrSerieDataIDChitantaDuplicata = True
            Else
                ExistaNrSerieDataIDChitantaDuplicata = False
            End If
            frmMain.Cursor = Cursors.Arrow
        Catch Exc As Exception
            frmMain.Cursor = Cursors.Arrow
            MsgBox("Eroare (ExistaNrSerieDataIDChitantaDuplicata): " & Exc.Source & ": " & Exc.Message, MsgBoxStyle.Exclamation, "Eroare SQL")
        Finally
            Connection.Close()
            Connection.Dispose()
            Command.Dispose()
        End Try
    End Function
    'Functia ExistaNrSerieDataChitantaDuplicata verifica daca nu exista o Chitanta cu Numar, Serie, AnulChitantei isi confirma daca este cazul
    Public Function ExistaNrSerieDataChitantaDuplicata(ByVal sNumarChitanta As String, ByVal sSerieChitanta As String, ByVal sAnChitanta As String) As Boolean
        Dim sConn As String = My.Settings.pelvoDorConnectionString
        Dim Connection As SqlClient.SqlConnection
        Dim Command As New SqlClient.SqlCommand
        frmMain.Cursor = Cursors.WaitCursor
        Connection = New SqlClient.SqlConnection(sConn)
        Try
            Connection.Open()
            'Test if this Numar is Duplicated
            Command = Connection.CreateCommand
            ' Receipt check for a new document: number, series and year in Chitante, with no
            ' record excluded.
            Command.CommandText = "SELECT COUNT(*) FROM Chitante WHERE Numar=@Numar AND " & _
            "Serie=@Serie AND YEAR(Data)=@An"
            Command.Parameters.AddWithValue("@Numar", sNumarChitanta)
            Command.Parameters.AddWithValue("@Serie", If(sSerieChitanta, ""))
            Command.Parameters.AddWithValue("@An", If(sAnChitanta, ""))
            Dim Rows As Integer = CInt(Command.ExecuteScalar) 'Rows will be 1 in this case
            If (Rows <> 0) Then
                ExistaNrSerieDataChitantaDuplicata = True
            Else
                ExistaNrSerieDataChitantaDuplicata = False
            End If
            frmMain.Cursor = Cursors.Arrow
        Catch Exc As Exception
            frmMain.Cursor = Cursors.Arrow
            MsgBox("Eroare (ExistaNrSerieDataChitantaDuplicata): " & Exc.Source & ": " & Exc.Message, MsgBoxStyle.Exclamation, "Eroare SQL")
        Finally
            Connection.Close()
            Connection.Dispose()
            Command.Dispose()
        End Try
    End Function
    'Functia ExistaNrSerieDataIDMonetarDuplicat verifica daca nu exista un Ordin de plata sau o Chitanta Curent cu Numar, Serie, AnulMonetarului isi confirma daca este cazul
    Public Function ExistaNrSerieDataIDMonetarDuplicat(ByVal sNumarMonetar As String, ByVal sSerieMonetar As String, ByVal sAnMonetar As String, ByVal sMonetarID As String) As Boolean
        Dim sConn As String = My.Settings.pelvoDorConnectionString
        Dim Connection As SqlClient.SqlConnection
        Dim Command As New SqlClient.SqlCommand
        frmMain.Cursor = Cursors.WaitCursor
        Connection = New SqlClient.SqlConnection(sConn)
        Try
            Connection.Open()
            'Test if this Numar is Duplicated
            Command = Connection.CreateCommand
            ' Same number, series and year test on Monetare, excluding the record with MonetarID
            ' @ID.
            Command.CommandText = "SELECT COUNT(*) FROM Monetare WHERE Numar=@Numar AND " & _
            "Serie=@Serie AND YEAR(Data)=@An AND MonetarID<>@ID"
            Command.Parameters.AddWithValue("@Numar", sNumarMonetar)
            Command.Parameters.AddWithValue("@Serie", If(sSerieMonetar, ""))
            Command.Parameters.AddWithValue("@An", If(sAnMonetar, ""))
            Command.Parameters.AddWithValue("@ID", sMonetarID)
            Dim Rows As Integer = CInt(Command.ExecuteScalar) 'Rows will be 1 in this case
            If (Rows <> 0) Then
                ExistaNrSerieDataIDMonetarDuplicat = True
            Else
                ExistaNrSerieDataIDMonetarDuplicat = False
            End If
            frmMain.Cursor = Cursors.Arrow
        Catch Exc As Exception
            frmMain.Cursor = Cursors.Arrow
            MsgBox("Eroare (ExistaNrSerieDataIDMonetarDuplicat): " & Exc.Source & ": " & Exc.Message, MsgBoxStyle.Exclamation, "Eroare SQL")
        Finally
            Connection.Close()
            Connection.Dispose()
            Command.Dispose()
        End Try
    End Function
    'Functia ExistaNrSerieDataMonetarDuplicat verifica daca nu exista un Ordin de plata sau o Chitanta Curent cu Numar, Serie, AnulMonetarului isi confirma daca este cazul
    Public Function ExistaNrSerieDataMonetarDuplicat(ByVal sNumarMonetar As String, ByVal sSerieMonetar As String, ByVal sAnMonetar As String) As Boolean
        Dim sConn As String = My.Settings.pelvoDorConnectionString
        Dim Connection As SqlClient.SqlConnection
        Dim Command As New SqlClient.SqlCommand
        frmMain.Cursor = Cursors.WaitCursor
        Connection = New SqlClient.SqlConnection(sConn)
        Try
            Connection.Open()
            'Test if this Numar is Duplicated
            Command = Connection.CreateCommand
            ' Monetare check for a new document: no record is excluded, so any row with this
            ' number, series and year counts.
            Command.CommandText = "SELECT COUNT(*) FROM Monetare WHERE Numar=@Numar AND " & _
            "Serie=@Serie AND YEAR(Data)=@An"
            Command.Parameters.AddWithValue("@Numar", sNumarMonetar)
            Command.Parameters.AddWithValue("@Serie", If(sSerieMonetar, ""))
            Command.Parameters.AddWithValue("@An", If(sAnMonetar, ""))
            Dim Rows As Integer = CInt(Command.ExecuteScalar) 'Rows will be 1 in this case
            If (Rows <> 0) Then
                ExistaNrSerieDataMonetarDuplicat = True
            Else
                ExistaNrSerieDataMonetarDuplicat = False
            End If
            frmMain.Cursor = Cursors.Arrow
        Catch Exc As Exception
            frmMain.Cursor = Cursors.Arrow
            MsgBox("Eroare (ExistaNrSerieDataMonetarDuplicat): " & Exc.Source & ": " & Exc.Message, MsgBoxStyle.Exclamation, "Eroare SQL")
        Finally
            Connection.Close()
            Connection.Dispose()
            Command.Dispose()
        End Try
    End Function
    'Functia ChitantaEsteLegataDeFactura verifica daca Chitanta specificata de Numar, Serie, Data este legata de Factura
    Public Function ChitantaEsteLegataDeFactura(ByVal sNumarChitanta As String, ByVal sSerieChitanta As String, ByVal sDataChitanta As String) As Boolean
        Dim sConn As String = My.Settings.pelvoDorConnectionString
        Dim Connection As SqlClient.SqlConnection
        Dim Command As New SqlClient.SqlCommand
        frmMain.Cursor = Cursors.WaitCursor
        Connection = New SqlClient.SqlConnection(sConn)
        Try
            Connection.Open()
            Command = Connection.CreateCommand
            ' True when any invoice row stores this receipt number, series and date in its receipt
            ' columns. The date is compared for equality, so the time of day counts too.
            Command.CommandText = "SELECT COUNT(*) FROM Facturi WHERE Numar_Chitanta=@Numar AND " & _
            "Serie_Chitanta=@Serie AND " & _
            "Data_Chitanta=@Data"
            ' SqlClient matches parameters by name, so adding @Data before @Numar does not affect
            ' which placeholder gets which value.
            Command.Parameters.Add("@Data", SqlDbType.SmallDateTime).Value = CDate(sDataChitanta)
            Command.Parameters.AddWithValue("@Numar", sNumarChitanta)
            Command.Parameters.AddWithValue("@Serie", If(sSerieChitanta, ""))
            Dim Rows As Integer = CInt(Command.ExecuteScalar) 'Rows will be 1 in this case
            If (Rows <> 0) Then
                ChitantaEsteLegataDeFactura = True
            Else
                ChitantaEsteLegataDeFactura = False
            End If
            frmMain.Cursor = Cursors.Arrow
        Catch Exc As Exception
            frmMain.Cursor = Cursors.Arrow
            MsgBox("Eroare (ChitantaEsteLegataDeFactura): " & Exc.Source & ": " & Exc.Message, MsgBoxStyle.Exclamation, "Eroare SQL")
        Finally
            Connection.Close()
            Connection.Dispose()
            Command.Dispose()
        End Try
    End Function
    'Functia ChitantaEsteLegataDeIncasari verifica daca incasarea de tip - Numerar cu chitanta - are chitanta legata specificata de Numar, Serie, Data
    Public Function ChitantaEsteLegataDeIncasari(ByVal sNumarChitanta As String, ByVal sSerieChitanta As String, ByVal sDataChitanta As String) As Boolean
        Dim sConn As String = My.Settings.pelvoDorConnectionString
        Dim Connection As SqlClient.SqlConnection
        Dim Command As New SqlClient.SqlCommand
        frmMain.Cursor = Cursors.WaitCursor
        Connection = New SqlClient.SqlConnection(sConn)
        Try
            Connection.Open()
            Command = Connection.CreateCommand
            ' The N prefix keeps the literal as Unicode, so the ţ compares with the stored text
            ' exactly. Only payments of this cash-with-receipt type are counted.
            Command.CommandText = "SELECT COUNT(*) FROM Incasari WHERE TipIncasare=N'Numerar cu chitanţă' AND " & _
            "Numar=@Numar AND " & _
            "Serie=@Serie AND " & _
            "Data=@Data"
            Command.Parameters.Add("@Data", SqlDbType.SmallDateTime).Value = CDate(sDataChitanta)
            Command.Parameters.AddWithValue("@Numar", sNumarChitanta)
            Command.Parameters.AddWithValue("@Serie", If(sSerieChitanta, ""))
            Dim Rows As Integer = CInt(Command.ExecuteScalar) 'Rows will be 1 in this case
            If (Rows <> 0) Then
                ChitantaEsteLegataDeIncasari = True
            Else
                ChitantaEsteLegataDeIncasari = False
            End If
            frmMain.Cursor = Cursors.Arrow
        Catch Exc As Exception
            frmMain.Cursor = Cursors.Arrow
            MsgBox("Eroare (ChitantaEsteLegataDeIncasari): " & Exc.Source & ": " & Exc.Message, MsgBoxStyle.Exclamation, "Eroare SQL")
        Finally
            Connection.Close()
            Connection.Dispose()
            Command.Dispose()
        End Try
    End Function
    'Functia Get_FacturaID_NumerarCuChitanta intoarce FacturaID-ul corespunzator cu un Numerar cu chitanta
    Public Function Get_FacturaID_NumerarCuChitanta(ByVal sNumarChitanta As String, ByVal sSerieChitanta As String, ByVal sDataChitanta As String) As Integer
        Dim sConn As String = My.Settings.pelvoDorConnectionString
        Dim Connection As SqlClient.SqlConnection
        Dim Command As New SqlClient.SqlCommand
        frmMain.Cursor = Cursors.WaitCursor
        Connection = New SqlClient.SqlConnection(sConn)
        Try
            Connection.Open()
            'SQL Select
            Command = Connection.CreateCommand
            ' There is no ORDER BY. If several cash payments share number, series and date,
            ' ExecuteScalar returns the FacturaID of whichever row the server sends first.
            Command.CommandText = "SELECT FacturaID FROM Incasari WHERE TipIncasare=N'Numerar cu chitanţă' AND " & _
            "Numar=@Numar AND " & _
            "Serie=@Serie AND " & _
            "Data=@Data"
            Command.Parameters.Add("@Data", SqlDbType.SmallDateTime).Value = CDate(sDataChitanta)
            Command.Parameters.AddWithValue("@Numar", sNumarChitanta)
            Command.Parameters.AddWithValue("@Serie", If(sSerieChitanta, ""))
            Dim oobj As Object
            oobj = Command.ExecuteScalar
            If IsDBNull(oobj) = False Then
                Get_FacturaID_NumerarCuChitanta = CInt(Command.ExecuteScalar)
            Else
                Get_FacturaID_NumerarCuChitanta = 0
            End If
            frmMain.Cursor = Cursors.Arrow
        Catch ExcSQLInsert As Exception
            frmMain.Cursor = Cursors.Arrow
            MsgBox("Eroare (Get_FacturaID_NumerarCuChitanta): " & ExcSQLInsert.Source & ": " & ExcSQLInsert.Message, MsgBoxStyle.Exclamation, "Eroare SQL")
            Return 0
        Finally
            Connection.Close()
            Connection.Dispose()
            Command.Dispose()
        End Try
    End Function
    'Functia IncasareaEsteLegataDeChitanta verifica daca incasarea este legata de o factura pe care se regaseste o chitanta
    Public Function IncasareaEsteLegataDeChitanta(ByVal sNumarChitanta As String, ByVal sSerieChitanta As String, ByVal sDataChitanta As String) As Boolean
        Dim sConn As String = My.Settings.pelvoDorConnectionString
        Dim Connection As SqlClient.SqlConnection
        Dim Command As New SqlClient.SqlCommand
        frmMain.Cursor = Cursors.WaitCursor
        Connection = New SqlClient.SqlConnection(sConn)
        Try
            Connection.Open()
            Command = Connection.CreateCommand
            ' The check itself is whether a Chitante row exists with this exact number, series and
            ' date.
            Command.CommandText = "SELECT COUNT(*) FROM Chitante WHERE " & _
            "Numar=@Numar AND " & _
            "Serie=@Serie AND " & _
            "Data=@Data"
            Command.Parameters.Add("@Data", SqlDbType.SmallDateTime).Value = CDate(sDataChitanta)
            Command.Parameters.AddWithValue("@Numar", sNumarChitanta)
            Command.Parameters.AddWithValue("@Serie", If(sSerieChitanta, ""))
            Dim Rows As Integer = CInt(Command.ExecuteScalar) 'Rows will be 1 in this case
            If (Rows <> 0) Then
                IncasareaEsteLegataDeChitanta = True
            Else
                IncasareaEsteLegataDeChitanta = False
            End If
            frmMain.Cursor = Cursors.Arrow
        Catch Exc As Exception
            frmMain.Cursor = Cursors.Arrow
            MsgBox("Eroare (IncasareaEsteLegataDeChitanta): " & Exc.Source & ": " & Exc.Message, MsgBoxStyle.Exclamation, "Eroare SQL")
        Finally
            Connection.Close()
            Connection.Dispose()
            Command.Dispose()
        End Try
    End Function
    'Functia FacturaEsteLegataDeIncasari verifica daca factura este legata de o Incasare
    Public Function FacturaEsteLegataDeIncasari(ByVal sNumarFactura As String, ByVal sSerieFactura As String, ByVal sDataFactura As String) As Boolean
        Dim sConn As String = My.Settings.pelvoDorConnectionString
        Dim Connection As SqlClient.SqlConnection
        Dim Command As New SqlClient.SqlCommand
        frmMain.Cursor = Cursors.WaitCursor
        Connection = New SqlClient.SqlConnection(sConn)
        Try
            Connection.Open()
            Command = Connection.CreateCommand
            ' Counts SituatieFacturi rows with this number, series and exact date; a row there is
            ' what this function reports as a link to a payment.
            Command.CommandText = "SELECT COUNT(*) FROM SituatieFacturi WHERE Numar=@Numar AND " & _
            "Serie=@Serie AND " & _
            "Data = @Data"
            Command.Parameters.Add("@Data", SqlDbType.SmallDateTime).Value = CDate(sDataFactura)
            Command.Parameters.AddWithValue("@Numar", sNumarFactura)
            Command.Parameters.AddWithValue("@Serie", If(sSerieFactura, ""))
            Dim Rows As Integer = CInt(Command.ExecuteScalar) 'Rows will be 1 in this case
            If (Rows <> 0) Then
                FacturaEsteLegataDeIncasari = True
            Else
                FacturaEsteLegataDeIncasari = False
            End If
            frmMain.Cursor = Cursors.Arrow
        Catch Exc As Exception
            frmMain.Cursor = Cursors.Arrow
            MsgBox("Eroare (FacturaEsteLegataDeIncasari): " & Exc.Source & ": " & Exc.Message, MsgBoxStyle.Exclamation, "Eroare SQL")
        Finally
            Connection.Close()
            Connection.Dispose()
            Command.Dispose()
        End Try
    End Function
    'Functia FacturaAreIncasari verifica daca factura are Incasari sau nu
    Public Function FacturaAreIncasari(ByVal sFacturaIDIncasare As Integer) As Boolean
        Dim sConn As String = My.Settings.pelvoDorConnectionString
        Dim Connection As SqlClient.SqlConnection
        Dim Command As New SqlClient.SqlCommand
        frmMain.Cursor = Cursors.WaitCursor
        Connection = New SqlClient.SqlConnection(sConn)
        Try
            Connection.Open()
            Command = Connection.CreateCommand
            ' Payments are found through the invoice's id in Incasari.FacturaID; the Integer id
            ' goes straight into the SQL text.
            Command.CommandText = "SELECT COUNT(*) FROM Incasari WHERE FacturaID=" & sFacturaIDIncasare.ToString
            Dim Rows As Integer = CInt(Command.ExecuteScalar) 'Rows will be 1 in this case
            If (Rows <> 0) Then
                FacturaAreIncasari = True
            Else
                FacturaAreIncasari = False
            End If
            frmMain.Cursor = Cursors.Arrow
        Catch Exc As Exception
            frmMain.Cursor = Cursors.Arrow
            MsgBox("Eroare (FacturaAreIncasari): " & Exc.Source & ": " & Exc.Message, MsgBoxStyle.Exclamation, "Eroare SQL")
        Finally
            Connection.Close()
            Connection.Dispose()
            Command.Dispose()
        End Try
    End Function
    'Functia Get_JudetFactura intoarce Judetul Aditional al unei facturi/Chitante corespunzator cu Numarul, Serie, Anul Facturii
    Public Function Get_JudetFactura(ByVal sNumarFactura As String, ByVal sSerieFactura As String, ByVal sDataFactura As String) As String
        Dim sConn As String = My.Settings.pelvoDorConnectionString
        Dim Connection As SqlClient.SqlConnection
        Dim Command As New SqlClient.SqlCommand
        frmMain.Cursor = Cursors.WaitCursor
        Connection = New SqlClient.SqlConnection(sConn)
        Try
            Connection.Open()
            'SQL Select
            Command = Connection.CreateCommand
            ' Selects the Judetul column of the invoice with this number, series and exact date; a
            ' null column gives ''.
            Command.CommandText = "SELECT Judetul FROM Facturi WHERE Numar=@Numar AND " & _
            "Serie=@Serie AND Data=@Data"
            Command.Parameters.Add("@Data", SqlDbType.SmallDateTime).Value = CDate(sDataFactura)
            Command.Parameters.AddWithValue("@Numar", sNumarFactura)
            Command.Parameters.AddWithValue("@Serie", If(sSerieFactura, ""))
            Dim oobj As Object
            oobj = Command.ExecuteScalar
            If IsDBNull(oobj) = False Then
                Get_JudetFactura = CStr(Command.ExecuteScalar)
            Else
                Get_JudetFactura = ""
            End If
            frmMain.Cursor = Cursors.Arrow
        Catch ExcSQLInsert As Exception
            frmMain.Cursor = Cursors.Arrow
            MsgBox("Eroare (Get_JudetFactura): " & ExcSQLInsert.Source & ": " & ExcSQLInsert.Message, MsgBoxStyle.Exclamation, "Eroare SQL")
            Return ""
        Finally
            Connection.Close()
            Connection.Dispose()
            Command.Dispose()
        End Try
    End Function
    'Functia Get_SediuFactura intoarce Sediul Aditional al unei facturi/Chitante corespunzatoare cu Numarul, Serie, Anul Facturii
    Public Function Get_SediuFactura(ByVal sNumarFactura As String, ByVal sSerieFactura As String, ByVal sDataFactura As String) As String
        Dim sConn As String = My.Settings.pelvoDorConnectionString
        Dim Connection As SqlClient.SqlConnection
        Dim Command As New SqlClient.SqlCommand
        frmMain.Cursor = Cursors.WaitCursor
        Connection = New SqlClient.SqlConnection(sConn)
        Try
            Connection.Open()
            'SQL Select
            Command = Connection.CreateCommand
            ' Same lookup as Get_JudetFactura, returning the Sediul column instead.
            Command.CommandText = "SELECT Sediul FROM Facturi WHERE Numar=@Numar AND " & _
            "Serie=@Serie AND Data=@Data"
            Command.Parameters.Add("@Data", SqlDbType.SmallDateTime).Value = CDate(sDataFactura)
            Command.Parameters.AddWithValue("@Numar", sNumarFactura)
            Command.Parameters.AddWithValue("@Serie", If(sSerieFactura, ""))
            Dim oobj As Object
            oobj = Command.ExecuteScalar
            If IsDBNull(oobj) = False Then
                Get_SediuFactura = CStr(Command.ExecuteScalar)
            Else
                Get_SediuFactura = ""
            End If
            frmMain.Cursor = Cursors.Arrow
        Catch ExcSQLInsert As Exception
            frmMain.Cursor = Cursors.Arrow
            MsgBox("Eroare (Get_SediuFactura): " & ExcSQLInsert.Source & ": " & ExcSQLInsert.Message, MsgBoxStyle.Exclamation, "Eroare SQL")
            Return ""
        Finally
            Connection.Close()
            Connection.Dispose()
            Command.Dispose()
        End Try
    End Function
    'Functia Get_NrFactura intoarce Numarul Facturii corespunzator cu Numarul, Serie, Anul Chitantei
    Public Function Get_NrFactura(ByVal sNumarChitanta As String, ByVal sSerieChitanta As String, ByVal sAnChitanta As String) As Integer
        Dim sConn As String = My.Settings.pelvoDorConnectionString
        Dim Connection As SqlClient.SqlConnection
        Dim Command As New SqlClient.SqlCommand
        frmMain.Cursor = Cursors.WaitCursor
        Connection = New SqlClient.SqlConnection(sConn)
        Try
            Connection.Open()
            'SQL Select
            Command = Connection.CreateCommand
            ' Finds the invoice that carries this receipt, by receipt number, receipt series and
            ' receipt year, and returns the invoice's own Numar. The result is 0 when that value
            ' is null or any step fails.
            Command.CommandText = "SELECT Numar FROM Facturi WHERE Numar_Chitanta=@Numar AND " & _
            "Serie_Chitanta=@Serie AND YEAR(Data_Chitanta) = @An"
            Command.Parameters.AddWithValue("@Numar", sNumarChitanta)
            Command.Parameters.AddWithValue("@Serie", If(sSerieChitanta, ""))
            Command.Parameters.AddWithValue("@An", If(sAnChitanta, ""))
            Dim oobj As Object
            oobj = Command.ExecuteScalar
            If IsDBNull(oobj) = False Then
                Get_NrFactura = CInt(Command.ExecuteScalar)
            Else
                Get_NrFactura = 0
            End If
            frmMain.Cursor = Cursors.Arrow
        Catch ExcSQLInsert As Exception
            frmMain.Cursor = Cursors.Arrow
            MsgBox("Eroare (Get_NrFactura): " & ExcSQLInsert.Source & ": " & ExcSQLInsert.Message, MsgBoxStyle.Exclamation, "Eroare SQL")
            Return 0
        Finally
            Connection.Close()
            Connection.Dispose()
            Command.Dispose()
        End Try
    End Function
    'Functia Get_DataFactura intoarce Data Facturii corespunzatoare cu Numarul, Serie, Anul Chitantei
    Public Function Get_DataFactura(ByVal sNumarChitanta As String, ByVal sSerieChitanta As String, ByVal sAnChitanta As String) As String
        Dim sConn As String = My.Settings.pelvoDorConnectionString
        Dim Connection As SqlClient.SqlConnection
        Dim Command As New SqlClient.SqlCommand
        frmMain.Cursor = Cursors.WaitCursor
        Connection = New SqlClient.SqlConnection(sConn)
        Try
            Connection.Open()
            'SQL Select
            Command = Connection.CreateCommand
            ' Same receipt-based filter as Get_NrFactura, returning the invoice's Data column.
            Command.CommandText = "SELECT Data FROM Facturi WHERE Numar_Chitanta=@Numar AND " & _
            "Serie_Chitanta=@Serie AND YEAR(Data_Chitanta) = @An"
            Command.Parameters.AddWithValue("@Numar", sNumarChitanta)
            Command.Parameters.AddWithValue("@Serie", If(sSerieChitanta, ""))
            Command.Parameters.AddWithValue("@An", If(sAnChitanta, ""))
            Dim oobj As Object
            oobj = Command.ExecuteScalar
            If IsDBNull(oobj) = False Then
                ' CStr of a date uses the current culture. When the time part is midnight only the
                ' date is written; otherwise the time follows it.
                Get_DataFactura = CStr(Command.ExecuteScalar)
            Else
                Get_DataFactura = ""
            End If
            frmMain.Cursor = Cursors.Arrow
        Catch ExcSQLInsert As Exception
            frmMain.Cursor = Cursors.Arrow
            MsgBox("Eroare (Get_DataFactura): " & ExcSQLInsert.Source & ": " & ExcSQLInsert.Message, MsgBoxStyle.Exclamation, "Eroare SQL")
            Return ""
        Finally
            Connection.Close()
            Connection.Dispose()
            Command.Dispose()
        End Try
    End Function
    'Functia Get_SerieFactura intoarce Seria Facturii corespunzatoare cu Numarul, Serie, Anul Chitantei
    Public Function Get_SerieFactura(ByVal sNumarChitanta As String, ByVal sSerieChitanta As String, ByVal sAnChitanta As String) As String
        Dim sConn As String = My.Settings.pelvoDorConnectionString
        Dim Connection As SqlClient.SqlConnection
        Dim Command As New SqlClient.SqlCommand
        frmMain.Cursor = Cursors.WaitCursor
        Connection = New SqlClient.SqlConnection(sConn)
        Try
            Connection.Open()
            'SQL Select
            Command = Connection.CreateCommand
            ' Same filter as Get_NrFactura and Get_DataFactura, returning the invoice's Serie
            ' column instead.
            Command.CommandText = "SELECT Serie FROM Facturi WHERE Numar_Chitanta=@Numar AND " & _
            "Serie_Chitanta=@Serie AND YEAR(Data_Chitanta) = @An"
            Command.Parameters.AddWithValue("@Numar", sNumarChitanta)
            Command.Parameters.AddWithValue("@Serie", If(sSerieChitanta, ""))
            Command.Parameters.AddWithValue("@An", If(sAnChitanta, ""))
            Dim oobj As Object
            oobj = Command.ExecuteScalar
            If IsDBNull(oobj) = False Then
                Get_SerieFactura = CStr(Command.ExecuteScalar)
            Else
                Get_SerieFactura = ""
            End If
            frmMain.Cursor = Cursors.Arrow
        Catch ExcSQLInsert As Exception
            frmMain.Cursor = Cursors.Arrow
            MsgBox("Eroare (Get_SerieFactura): " & ExcSQLInsert.Source & ": " & ExcSQLInsert.Message, MsgBoxStyle.Exclamation, "Eroare SQL")
            Return ""
        Finally
            Connection.Close()
            Connection.Dispose()
            Command.Dispose()
        End Try
    End Function
    'Subrutina CalculeazaTotaluriAviz calculeaza Totalul pentru Aviz
    Public Sub CalculeazaTotaluriAviz(ByRef dgvListaPS As DataGridView, ByRef labTOTAL As Label)
        'Coloana cu Valoarea T.V.A inclusa este coloana 4
        Dim nLoop As Integer
        ' Sums column 4 of every row with CDbl and shows the result with two decimals and group
        ' separators; an empty grid shows zero.
        Dim TOTAL As Double = 0
        For nLoop = 0 To dgvListaPS.Rows.Count - 1
            'Aflam Valoare
            TOTAL += CDbl(dgvListaPS.Rows(nLoop).Cells(4).Value)
        Next
        labTOTAL.Text = TOTAL.ToString("#,##0.00")
    End Sub
    'Subrutina Get_PS_Aviz preia datele despre produse/servicii din baza de date legate de Aviz
    Public Sub Get_PS_Aviz(ByVal sAvizID As String)
        Dim sConn As String = My.Settings.pelvoDorConnectionString
        Dim Connection As SqlClient.SqlConnection
        Dim Command As New SqlClient.SqlCommand
        frmMain.Cursor = Cursors.WaitCursor
        Connection = New SqlClient.SqlConnection(sConn)
        Try
            Connection.Open()
            Command = Connection.CreateCommand
            ' The named columns fix the positions in arr: Denumire, UM, Cantitate,
            ' PretUnitarFaraTVA, Valoare. Row k occupies arr(5k) to arr(5k+4), so two lines give
            ' ten entries.
            Command.CommandText = "SELECT Denumire, UM, Cantitate, PretUnitarFaraTVA, Valoare FROM ProduseServiciiAviz WHERE AvizID=@ID"
            Command.Parameters.AddWithValue("@ID", sAvizID)
            Dim Reader As SqlClient.SqlDataReader
            Reader = Command.ExecuteReader()
            ' arr is cleared only after ExecuteReader succeeds, so a failed connection or query
            ' leaves the previous contents in place.
            arr.Clear()
            While Reader.Read()
                ' DBNull.ToString gives '', so null columns appear in arr as empty strings rather
                ' than Nothing.
                arr.Add(Reader(0).ToString)
                arr.Add(Reader(1).ToString)
                arr.Add(Reader(2).ToString)
                arr.Add(Reader(3).ToString)
                arr.Add(Reader(4).ToString)
            End While
            Reader.Close()
            frmMain.Cursor = Cursors.Arrow
        Catch Exc As Exception
            frmMain.Cursor = Cursors.Arrow
            MsgBox("Eroare (Get_PS_Aviz): " & Exc.Source & ": " & Exc.Message, MsgBoxStyle.Exclamation, "Eroare SQL")
        Finally
            Connection.Close()
            Connection.Dispose()
            Command.Dispose()
        End Try
    End Sub
    'Subrutina Get_PS_Invoice preia datele despre produse/servicii din baza de date legate de Invoice
    Public Sub Get_PS_Invoice(ByVal sInvoiceID As String)
        Dim sConn As String = My.Settings.pelvoDorConnectionString
        Dim Connection As SqlClient.SqlConnection
        Dim Command As New SqlClient.SqlCommand
        frmMain.Cursor = Cursors.WaitCursor
        Connection = New SqlClient.SqlConnection(sConn)
        Try
            Connection.Open()
            Command = Connection.CreateCommand
            ' Four strings per line, in the order Quantity, Description, UnitPrice, Total;
            ' quantity comes first here, unlike in the Aviz loader.
            Command.CommandText = "SELECT Quantity, Description, UnitPrice, Total FROM ProduseServiciiInvoice WHERE InvoiceID=@ID"
            Command.Parameters.AddWithValue("@ID", sInvoiceID)
            Dim Reader As SqlClient.SqlDataReader
            Reader = Command.ExecuteReader()
            arr.Clear()
            While Reader.Read()
                arr.Add(Reader(0).ToString)
                arr.Add(Reader(1).ToString)
                arr.Add(Reader(2).ToString)
                arr.Add(Reader(3).ToString)
            End While
            Reader.Close()
            frmMain.Cursor = Cursors.Arrow
        Catch Exc As Exception
            frmMain.Cursor = Cursors.Arrow
            MsgBox("Eroare (Get_PS_Invoice): " & Exc.Source & ": " & Exc.Message, MsgBoxStyle.Exclamation, "Eroare SQL")
        Finally
            Connection.Close()
            Connection.Dispose()
            Command.Dispose()
        End Try
    End Sub
    'Subrutina preia datele despre produse/servicii din baza de date legate de Comanda furnizor
    Public Sub Get_Produse_ComandaFurnizor(ByVal sComandaID As String)
        Dim sConn As String = My.Settings.pelvoDorConnectionString
        Dim Connection As SqlClient.SqlConnection
        Dim Command As New SqlClient.SqlCommand
        frmMain.Cursor = Cursors.WaitCursor
        Connection = New SqlClient.SqlConnection(sConn)
        Try
            Connection.Open()
            Command = Connection.CreateCommand
            ' SELECT * makes the positions depend on the table's column order. Ordinals 2 to 8 are
            ' copied, seven strings per row, and the first two columns are left out. Adding or
            ' reordering columns in ProduseCDA shifts what callers find in arr.
            Command.CommandText = "SELECT * FROM ProduseCDA WHERE ComandaID=@ID"
            Command.Parameters.AddWithValue("@ID", sComandaID)
            Dim Reader As SqlClient.SqlDataReader
            Reader = Command.ExecuteReader()
            arr.Clear()
            While Reader.Read()
                arr.Add(Reader(2).ToString)
                arr.Add(Reader(3).ToString)
                arr.Add(Reader(4).ToString)
                arr.Add(Reader(5).ToString)
                arr.Add(Reader(6).ToString)
                arr.Add(Reader(7).ToString)
                arr.Add(Reader(8).ToString)
            End While
            Reader.Close()
            frmMain.Cursor = Cursors.Arrow
        Catch Exc As Exception
            frmMain.Cursor = Cursors.Arrow
            MsgBox("Eroare (Get_Produse_ComandaFurnizor): " & Exc.Source & ": " & Exc.Message, MsgBoxStyle.Exclamation, "Eroare SQL")
        Finally
            Connection.Close()
            Connection.Dispose()
            Command.Dispose()
        End Try
    End Sub
    'Subrutina preia datele despre produse/servicii din baza de date legate de Comanda clientului
    Public Sub Get_Produse_ComandaClient(ByVal sComandaClientID As String)
        Dim sConn As String = My.Settings.pelvoDorConnectionString
        Dim Connection As SqlClient.SqlConnection
        Dim Command As New SqlClient.SqlCommand
        frmMain.Cursor = Cursors.WaitCursor
        Connection = New SqlClient.SqlConnection(sConn)
        Try
            Connection.Open()
            Command = Connection.CreateCommand
            ' Same positional copy from ProduseCC, ordinals 2 to 7, so six strings per row.
            Command.CommandText = "SELECT * FROM ProduseCC WHERE ComandaClientID=@ID"
            Command.Parameters.AddWithValue("@ID", sComandaClientID)
            Dim Reader As SqlClient.SqlDataReader
            Reader = Command.ExecuteReader()
            arr.Clear()
            While Reader.Read()
                arr.Add(Reader(2).ToString)
                arr.Add(Reader(3).ToString)
                arr.Add(Reader(4).ToString)
                arr.Add(Reader(5).ToString)
                arr.Add(Reader(6).ToString)
                arr.Add(Reader(7).ToString)
            End While
            Reader.Close()
            frmMain.Cursor = Cursors.Arrow
        Catch Exc As Exception
            frmMain.Cursor = Cursors.Arrow
            MsgBox("Eroare (Get_Produse_ComandaClient): " & Exc.Source & ": " & Exc.Message, MsgBoxStyle.Exclamation, "Eroare SQL")
        Finally
            Connection.Close()
            Connection.Dispose()
            Command.Dispose()
        End Try
    End Sub
    'Subrutina Get_PS_Proforma preia datele despre produse/servicii din baza de date legate de Proforma
    Public Sub Get_PS_Proforma(ByVal sProformaID As String)
        Dim sConn As String = My.Settings.pelvoDorConnectionString
        Dim Connection As SqlClient.SqlConnection
        Dim Command As New SqlClient.SqlCommand
        frmMain.Cursor = Cursors.WaitCursor
        Connection = New SqlClient.SqlConnection(sConn)
        Try
            Connection.Open()
            Command = Connection.CreateCommand
            ' Seven named columns per row: the five of the Aviz loader plus CotaTVA and
            ' ValoareTVA.
            Command.CommandText = "SELECT Denumire, UM, Cantitate, PretUnitarFaraTVA, Valoare, CotaTVA, ValoareTVA FROM ProduseServiciiProforma WHERE ProformaID=@ID"
            Command.Parameters.AddWithValue("@ID", sProformaID)
            Dim Reader As SqlClient.SqlDataReader
            Reader = Command.ExecuteReader()
            arr.Clear()
            While Reader.Read()
                arr.Add(Reader(0).ToString)
                arr.Add(Reader(1).ToString)
                arr.Add(Reader(2).ToString)
                arr.Add(Reader(3).ToString)
                arr.Add(Reader(4).ToString)
                arr.Add(Reader(5).ToString)
                arr.Add(Reader(6).ToString)
            End While
            Reader.Close()
            frmMain.Cursor = Cursors.Arrow
        Catch Exc As Exception
            frmMain.Cursor = Cursors.Arrow
            MsgBox("Eroare (Get_PS_Proforma): " & Exc.Source & ": " & Exc.Message, MsgBoxStyle.Exclamation, "Eroare SQL")
        Finally
            Connection.Close()
            Connection.Dispose()
            Command.Dispose()
        End Try
    End Sub
    'Subrutina Get_PS_Factura preia datele despre produse/servicii din baza de date legate de Factura
    Public Sub Get_PS_Factura(ByVal sFacturaID As String)
        Dim sConn As String = My.Settings.pelvoDorConnectionString
        Dim Connection As SqlClient.SqlConnection
        Dim Command As New SqlClient.SqlCommand
        frmMain.Cursor = Cursors.WaitCursor
        Connection = New SqlClient.SqlConnection(sConn)
        Try
            Connection.Open()
            Command = Connection.CreateCommand
            ' Positional like the order loaders: ordinals 2 to 8 of ProduseServiciiFactura, seven
            ' strings per row.
            Command.CommandText = "SELECT * FROM ProduseServiciiFactura WHERE FacturaID=@ID"
            Command.Parameters.AddWithValue("@ID", sFacturaID)
            Dim Reader As SqlClient.SqlDataReader
            Reader = Command.ExecuteReader()
            arr.Clear()
            While Reader.Read()
                arr.Add(Reader(2).ToString)
                arr.Add(Reader(3).ToString)
                arr.Add(Reader(4).ToString)
                arr.Add(Reader(5).ToString)
                arr.Add(Reader(6).ToString)
                arr.Add(Reader(7).ToString)
                arr.Add(Reader(8).ToString)
            End While
            ' If reading throws, the reader stays open until the Finally closes the connection,
            ' which also ends the reader.
            Reader.Close()
            frmMain.Cursor = Cursors.Arrow
        Catch Exc As Exception
            frmMain.Cursor = Cursors.Arrow
            MsgBox("Eroare (Get_PS_Factura): " & Exc.Source & ": " & Exc.Message, MsgBoxStyle.Exclamation, "Eroare SQL")
        Finally
            Connection.Close()
            Connection.Dispose()
            Command.Dispose()
        End Try
    End Sub
    'Functia IsNeplatitorTVA_Factura verifica daca Factura curenta este cu Neplatitoare de T.V.A.
    Public Function IsNeplatitorTVA_Factura(ByVal sFacturaID As String) As Boolean
        Dim sConn As String = My.Settings.pelvoDorConnectionString
        Dim Connection As SqlClient.SqlConnection
        Dim Command As New SqlClient.SqlCommand
        frmMain.Cursor = Cursors.WaitCursor
        ' Starts False, so an invoice with no lines, or a failed query, reports False.
        Dim isNeplatitor As Boolean = False
        Connection = New SqlClient.SqlConnection(sConn)
        Try
            Connection.Open()
            Command = Connection.CreateCommand
            Command.CommandText = "SELECT CotaTVA FROM ProduseServiciiFactura WHERE FacturaID=@ID"
            Command.Parameters.AddWithValue("@ID", sFacturaID)
            Dim Reader As SqlClient.SqlDataReader
            Reader = Command.ExecuteReader()
            ' Clears the shared arr although nothing is stored in it, so rows a caller loaded
            ' earlier are gone after this call.
            arr.Clear()
            While Reader.Read()
                ' True only if every line's rate text is exactly this value; the loop stops at the
                ' first other rate. Lines ('Neplătitor T.V.A.', 'Neplătitor T.V.A.') give True;
                ' ('Neplătitor T.V.A.', '19%') give False.
                If Reader(0).ToString = "Neplătitor T.V.A." Then
                    isNeplatitor = True
                Else
                    isNeplatitor = False
                    Exit While
                End If
            End While
            Reader.Close()
            frmMain.Cursor = Cursors.Arrow
        Catch Exc As Exception
            frmMain.Cursor = Cursors.Arrow
            MsgBox("Eroare (IsNeplatitorTVA_Factura): " & Exc.Source & ": " & Exc.Message, MsgBoxStyle.Exclamation, "Eroare SQL")
        Finally
            Connection.Close()
            Connection.Dispose()
            Command.Dispose()
        End Try
        Return isNeplatitor
    End Function
    'Functia IsNeplatitorTVA_Proforma verifica daca Proforma curenta este cu Neplatitoare de T.V.A.
    Public Function IsNeplatitorTVA_Proforma(ByVal sProformaID As String) As Boolean
        Dim sConn As String = My.Settings.pelvoDorConnectionString
        Dim Connection As SqlClient.SqlConnection
        Dim Command As New SqlClient.SqlCommand
        frmMain.Cursor = Cursors.WaitCursor
        ' Same all-lines test on the proforma's lines; it also empties arr.
        Dim isNeplatitor As Boolean = False
        Connection = New SqlClient.SqlConnection(sConn)
        Try
            Connection.Open()
            Command = Connection.CreateCommand
            Command.CommandText = "SELECT CotaTVA FROM ProduseServiciiProforma WHERE ProformaID=@ID"
            Command.Parameters.AddWithValue("@ID", sProformaID)
            Dim Reader As SqlClient.SqlDataReader
            Reader = Command.ExecuteReader()
            arr.Clear()
            While Reader.Read()
                If Reader(0).ToString = "Neplătitor T.V.A." Then
                    isNeplatitor = True
                Else
                    isNeplatitor = False
                    Exit While
                End If
            End While
            Reader.Close()
            frmMain.Cursor = Cursors.Arrow
        Catch Exc As Exception
            frmMain.Cursor = Cursors.Arrow
            MsgBox("Eroare (IsNeplatitorTVA_Proforma): " & Exc.Source & ": " & Exc.Message, MsgBoxStyle.Exclamation, "Eroare SQL")
        Finally
            Connection.Close()
            Connection.Dispose()
            Command.Dispose()
        End Try
        Return isNeplatitor
    End Function
    'Functia IsCotaUnicaTVA_Proforma verifica daca la Proforma curent exista o singura cota de T.V.A.
    Public Function IsCotaUnicaTVA_Proforma(ByVal sProformaID As String) As Boolean
        Dim sConn As String = My.Settings.pelvoDorConnectionString
        Dim Connection As SqlClient.SqlConnection
        Dim Command As New SqlClient.SqlCommand
        frmMain.Cursor = Cursors.WaitCursor
        Connection = New SqlClient.SqlConnection(sConn)
        Try
            Connection.Open()
            Command = Connection.CreateCommand
            ' COUNT(DISTINCT) ignores NULL rates, so lines without a rate do not count. A proforma
            ' with no lines gives 0 and therefore False, and an error also leaves the default
            ' False.
            Command.CommandText = "SELECT COUNT(DISTINCT(CotaTVA)) FROM ProduseServiciiProforma WHERE ProformaID=@ID"
            Command.Parameters.AddWithValue("@ID", sProformaID)
            Dim countRows As Integer = CInt(Command.ExecuteScalar)
            If countRows = 1 Then
                IsCotaUnicaTVA_Proforma = True
            Else
                IsCotaUnicaTVA_Proforma = False
            End If
            frmMain.Cursor = Cursors.Arrow
        Catch Exc As Exception
            frmMain.Cursor = Cursors.Arrow
            MsgBox("Eroare (IsCotaUnicaTVA_Proforma): " & Exc.Source & ": " & Exc.Message, MsgBoxStyle.Exclamation, "Eroare SQL")
        Finally
            Connection.Close()
            Connection.Dispose()
            Command.Dispose()
        End Try
    End Function
    'Functia GetCotaTVAUnica_Proforma intoarece cota unica de T.V.A. de pe Produse/Servicii
    Public Function GetCotaTVAUnica_Proforma(ByVal sProformaID As String) As String
        Dim sConn As String = My.Settings.pelvoDorConnectionString
        Dim Connection As SqlClient.SqlConnection
        Dim Command As New SqlClient.SqlCommand
        frmMain.Cursor = Cursors.WaitCursor
        Dim sCotaTVA As String = ""
        Connection = New SqlClient.SqlConnection(sConn)
        Try
            Connection.Open()
            Command = Connection.CreateCommand
            Command.CommandText = "SELECT DISTINCT(CotaTVA) FROM ProduseServiciiProforma WHERE ProformaID=@ID"
            Command.Parameters.AddWithValue("@ID", sProformaID)
            Dim Reader As SqlClient.SqlDataReader
            Reader = Command.ExecuteReader()
            arr.Clear()
            ' Each distinct rate arrives once and the loop keeps the last one read. The result is
            ' the single rate only when IsCotaUnicaTVA_Proforma is True. With several rates it is
            ' whichever the server returned last, and with no lines it is ''.
            While Reader.Read()
                sCotaTVA = Reader(0).ToString
            End While
            Reader.Close()
            frmMain.Cursor = Cursors.Arrow
        Catch Exc As Exception
            frmMain.Cursor = Cursors.Arrow
            sCotaTVA = ""
            MsgBox("Eroare (IsNeplatitorTVA_Proforma): " & Exc.Source & ": " & Exc.Message, MsgBoxStyle.Exclamation, "Eroare SQL")
        Finally
            Connection.Close()
            Connection.Dispose()
            Command.Dispose()
        End Try
        Return sCotaTVA
    End Function
    'Functia GetCotaTVAUnica_Factura intoarece cota unica de T.V.A. de pe Produse/Servicii
    Public Function GetCotaTVAUnica_Factura(ByVal sFacturaID As String) As String
        Dim sConn As String = My.Settings.pelvoDorConnectionString
        Dim Connection As SqlClient.SqlConnection
        Dim Command As New SqlClient.SqlCommand
        frmMain.Cursor = Cursors.WaitCursor
        Dim sCotaTVA As String = ""
        Connection = New SqlClient.SqlConnection(sConn)
        Try
            Connection.Open()
            Command = Connection.CreateCommand
            ' Invoice counterpart of GetCotaTVAUnica_Proforma: the last distinct rate read, '' for
            ' no lines or on an error, with arr emptied as well.
            Command.CommandText = "SELECT DISTINCT(CotaTVA) FROM ProduseServiciiFactura WHERE FacturaID=@ID"
            Command.Parameters.AddWithValue("@ID", sFacturaID)
            Dim Reader As SqlClient.SqlDataReader
            Reader = Command.ExecuteReader()
            arr.Clear()
            While Reader.Read()
                sCotaTVA = Reader(0).ToString
            End While
            Reader.Close()
            frmMain.Cursor = Cursors.Arrow
        Catch Exc As Exception
            frmMain.Cursor = Cursors.Arrow
            sCotaTVA = ""
            MsgBox("Eroare (GetCotaTVAUnica_Factura): " & Exc.Source & ": " & Exc.Message, MsgBoxStyle.Exclamation, "Eroare SQL")
        Finally
            Connection.Close()
            Connection.Dispose()
            Command.Dispose()
        End Try
        Return sCotaTVA
    End Function
    'Functia IsCotaUnicaTVA_Factura verifica daca la Factura curent exista o singura cota de T.V.A.
    Public Function IsCotaUnicaTVA_Factura(ByVal sFacturaID As String) As Boolean
        Dim sConn As String = My.Settings.pelvoDorConnectionString
        Dim Connection As SqlClient.SqlConnection
        Dim Command As New SqlClient.SqlCommand
        frmMain.Cursor = Cursors.WaitCursor
        Connection = New SqlClient.SqlConnection(sConn)
        Try
            Connection.Open()
            Command = Connection.CreateCommand
            ' Invoice counterpart of IsCotaUnicaTVA_Proforma: exactly one distinct non-null rate
            ' gives True. No lines, several rates or an error give False.
            Command.CommandText = "SELECT COUNT(DISTINCT(CotaTVA)) FROM ProduseServiciiFactura WHERE FacturaID=@ID"
            Command.Parameters.AddWithValue("@ID", sFacturaID)
            Dim countRows As Integer = CInt(Command.ExecuteScalar)
            If countRows = 1 Then
                IsCotaUnicaTVA_Factura = True
            Else
                IsCotaUnicaTVA_Factura = False
            End If
            frmMain.Cursor = Cursors.Arrow
        Catch Exc As Exception
            frmMain.Cursor = Cursors.Arrow
            MsgBox("Eroare (IsCotaUnicaTVA_Factura): " & Exc.Source & ": " & Exc.Message, MsgBoxStyle.Exclamation, "Eroare SQL")
        Finally
            Connection.Close()
            Connection.Dispose()
            Command.Dispose()
        End Try
    End Function
    'Setam numarul de zecimale pentru NUD
    Public Sub SetNUDDecimalPlaces(ByVal nudTheNumericUpDown As NumericUpDown)
        ' Reads nNumarZecimale from the private settings file on each call. An empty value means
        ' 2; any other value is converted with CInt and applied as given, unlike GetNumarZecimale,
        ' which accepts only 1 to 5.
        Dim config As New AppSettings(AppSettings.Config.PrivateFile)
        If (config.GetSetting("nNumarZecimale") = "") Then
            nudTheNumericUpDown.DecimalPlaces = 2
        Else
            nudTheNumericUpDown.DecimalPlaces = CInt(config.GetSetting("nNumarZecimale"))
        End If
    End Sub
    'Sub Mono o cifra tastata peste textul neschimbat de la ultima afisare (0 inlocuit cu 3) nu ajunge in Value:
    'fiecare NumericUpDown din ctlContainer ia, la plecarea din caseta, numarul din textul lui
    Public Sub PreiaNumereleTastate(ByVal ctlContainer As Control)
        ' The recursion reaches controls inside panels and group boxes at any depth. Each call
        ' adds a new handler, so calling it twice on the same form attaches the handler twice.
        ' That only repeats the same assignment from Text on leave.
        For Each ctl As Control In ctlContainer.Controls
            If TypeOf ctl Is NumericUpDown Then AddHandler ctl.Leave, AddressOf NumericUpDown_Leave
            PreiaNumereleTastate(ctl)
        Next
    End Sub
    ''' <summary>
    ''' TryParse reads the text with the current culture. A parsed number is clamped to
    ''' Minimum..Maximum before assignment, so setting Value does not throw. With range 0 to 100, a
    ''' typed 250 becomes 100; text that does not parse leaves Value alone.
    ''' </summary>
    Private Sub NumericUpDown_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim n As NumericUpDown = CType(sender, NumericUpDown)
        Dim d As Decimal
        If Decimal.TryParse(n.Text, d) Then n.Value = Math.Min(Math.Max(d, n.Minimum), n.Maximum)
    End Sub
    'Subrutina FillComboBoxWithGestiuni incarca gestiunile in cbComboBox
    Public Sub FillComboBoxWithGestiuni(ByVal cbComboBox As ComboBox)
        Dim sConn As String = My.Settings.pelvoDorConnectionString
        Dim Connection As SqlClient.SqlConnection
        Dim Command As New SqlClient.SqlCommand
        frmMain.Cursor = Cursors.WaitCursor
        Connection = New SqlClient.SqlConnection(sConn)
        Try
            Connection.Open()
            Command = Connection.CreateCommand
            ' There is no ORDER BY, so items appear in the order the server returns them.
            Command.CommandText = "SELECT Denumire FROM Gestiuni"
            Dim Reader As SqlClient.SqlDataReader
            Reader = Command.ExecuteReader()
            ' Items are cleared only after the reader opened, so a failed connection or query
            ' keeps the old items.
            cbComboBox.Items.Clear()
            While Reader.Read()
                cbComboBox.Items.Add(Reader(0).ToString)
            End While
            Reader.Close()
            frmMain.Cursor = Cursors.Arrow
        Catch Exc As Exception
            frmMain.Cursor = Cursors.Arrow
            MsgBox("Eroare (FillComboBoxWithGestiuni): " & Exc.Source & ": " & Exc.Message, MsgBoxStyle.Exclamation, "Eroare SQL")
        Finally
            Connection.Close()
            Connection.Dispose()
            Command.Dispose()
        End Try
    End Sub
    Public Sub SetZeroTime(ByVal dtpTheDateTimePicker As DateTimePicker)
        ' Rebuilds the value from year, month and day, dropping the time: a picker showing 14:35
        ' ends at 00:00 of the same day. ValueChanged fires only if the time was not already
        ' midnight.
        Dim dataCurenta As Date = dtpTheDateTimePicker.Value
        dtpTheDateTimePicker.Value = New System.DateTime(dataCurenta.Year, dataCurenta.Month, dataCurenta.Day, 0, 0, 0)
    End Sub
    'Functia GetFacturaIDDinDateChitanta intoarce FacturaID-ul corepunzator cu nNumarChitanta,sSerieChitanta,sDataChitanta din tabela Facturi
    Public Function GetFacturaIDDinDateChitanta(ByVal sNumarChitanta As String, ByVal sSerieChitanta As String, ByVal sDataChitanta As String) As Integer
        Dim sConn As String = My.Settings.pelvoDorConnectionString
        Dim Connection As SqlClient.SqlConnection
        Dim Command As New SqlClient.SqlCommand
        frmMain.Cursor = Cursors.WaitCursor
        Connection = New SqlClient.SqlConnection(sConn)
        Try
            Connection.Open()
            'SQL Select
            Command = Connection.CreateCommand
            ' Finds the invoice by the receipt fields it stores. The Catch has no Return, so an
            ' error yields the function's default 0 after the message.
            Command.CommandText = "SELECT FacturaID FROM Facturi WHERE Numar_Chitanta=@Numar AND " & _
            "Serie_Chitanta=@Serie AND Data_Chitanta=@Data"
            Command.Parameters.Add("@Data", SqlDbType.SmallDateTime).Value = CDate(sDataChitanta)
            Command.Parameters.AddWithValue("@Numar", sNumarChitanta)
            Command.Parameters.AddWithValue("@Serie", If(sSerieChitanta, ""))
            Dim oobj As Object
            oobj = Command.ExecuteScalar
            If IsDBNull(oobj) = False Then
                GetFacturaIDDinDateChitanta = CInt(Command.ExecuteScalar)
            Else
                GetFacturaIDDinDateChitanta = 0
            End If
            frmMain.Cursor = Cursors.Arrow
        Catch ExcSQLInsert As Exception
            frmMain.Cursor = Cursors.Arrow
            MsgBox("Eroare (GetFacturaIDDinDateChitanta): " & ExcSQLInsert.Source & ": " & ExcSQLInsert.Message, MsgBoxStyle.Exclamation, "Eroare SQL")
        Finally
            Connection.Close()
            Connection.Dispose()
            Command.Dispose()
        End Try
    End Function
    'Functia GetImageFormat returneaza formatul imaginii
    Public Function GetImageFormat(ByVal imgPath As String) As System.Drawing.Imaging.ImageFormat
        ' Lower-casing first makes the suffix tests case-insensitive, so 'Logo.JPEG' gives Jpeg. A
        ' path with any other extension, or none, falls through to Gif.
        imgPath = imgPath.ToLower
        If imgPath.EndsWith(".bmp", StringComparison.CurrentCulture) Then Return System.Drawing.Imaging.ImageFormat.Bmp
        If imgPath.EndsWith(".emf", StringComparison.CurrentCulture) Then Return System.Drawing.Imaging.ImageFormat.Emf
        If imgPath.EndsWith(".gif", StringComparison.CurrentCulture) Then Return System.Drawing.Imaging.ImageFormat.Gif
        If imgPath.EndsWith(".ico", StringComparison.CurrentCulture) Then Return System.Drawing.Imaging.ImageFormat.Icon
        If imgPath.EndsWith(".jpg", StringComparison.CurrentCulture) OrElse imgPath.EndsWith(".jpeg", StringComparison.CurrentCulture) Then Return System.Drawing.Imaging.ImageFormat.Jpeg
        If imgPath.EndsWith(".png", StringComparison.CurrentCulture) Then Return System.Drawing.Imaging.ImageFormat.Png
        If imgPath.EndsWith(".tif", StringComparison.CurrentCulture) OrElse imgPath.EndsWith(".tiff", StringComparison.CurrentCulture) Then Return System.Drawing.Imaging.ImageFormat.Tiff
        If imgPath.EndsWith(".wmf", StringComparison.CurrentCulture) Then Return System.Drawing.Imaging.ImageFormat.Wmf
        'Default
        Return System.Drawing.Imaging.ImageFormat.Gif
    End Function
    'Sub-ul LeagaTiparireGrafic leaga butonul Print al previzualizarii deschise de DoPrintPreview de tiparirea graficului:
    'sub Mono butonul nu face nimic, iar previzualizarea pune pe document controlerul ei (si cand se redeseneaza), deci dupa
    'dialogul de tiparire graficul se tipareste printr-un document al lui, cu un controler standard. Pagina se deseneaza in
    'puncte, fara transformare: sub Mono textul nu urmeaza conversia unitatilor (in sutimi de inch textele ies taiate la
    'margini), iar sub o scalare ca a ControlerTiparire ResetClip-ul ZedGraph strica decuparea si titlul nu se mai vede
    Public Sub LeagaTiparireGrafic(ByVal zgc As ZedGraph.ZedGraphControl)
        ' Takes the most recently opened PrintPreviewDialog. When none is open, or it has no
        ' ToolBar among its direct controls, nothing is hooked.
        Dim ppd As PrintPreviewDialog = Application.OpenForms.OfType(Of PrintPreviewDialog)().LastOrDefault()
        Dim tb As ToolBar = If(ppd Is Nothing, Nothing, ppd.Controls.OfType(Of ToolBar)().FirstOrDefault())
        If tb Is Nothing Then Exit Sub
        ' The handler captures tb and zgc and is added again on each call, so two calls for the
        ' same preview produce two handlers.
        AddHandler tb.ButtonClick, Sub(sender As Object, e As ToolBarButtonClickEventArgs)
                                       ' Only the first toolbar button is handled here; every
                                       ' other button keeps its normal behaviour.
                                       If tb.Buttons.IndexOf(e.Button) <> 0 Then Exit Sub
                                       ' The dialog edits zgc.PrintDocument's printer settings,
                                       ' which are then copied to a separate PrintDocument. If the
                                       ' user cancels, nothing is printed.
                                       Dim pd As New PrintDialog
                                       pd.Document = zgc.PrintDocument
                                       If pd.ShowDialog() = DialogResult.OK Then
                                           Dim pdGrafic As New Printing.PrintDocument
                                           pdGrafic.PrinterSettings = zgc.PrintDocument.PrinterSettings
                                           pdGrafic.DefaultPageSettings = zgc.PrintDocument.DefaultPageSettings
                                           pdGrafic.PrintController = New Printing.StandardPrintController
                                           AddHandler pdGrafic.PrintPage, Sub(s As Object, ev As Printing.PrintPageEventArgs)
                                                                              ' ca ZedGraph: umple marginile pastrand proportiile graficului, dar in puncte (72/100)
                                                                              Dim dr As RectangleF = zgc.MasterPane.Rect
                                                                              ' k scales the pane to fit inside the margins and
                                                                              ' converts hundredths of an inch to points. Example:
                                                                              ' margins 650 x 900 and pane 500 x 400 give min(1.3,
                                                                              ' 2.25) × 0.72 = 0.936. The chart is drawn at 468 x
                                                                              ' 374.4 points, the full margin width.
                                                                              Dim k As Single = Math.Min(ev.MarginBounds.Width / dr.Width, ev.MarginBounds.Height / dr.Height) * 0.72F
                                                                              ev.Graphics.PageUnit = GraphicsUnit.Point
                                                                              ' The left and top margins are converted the same
                                                                              ' way, so a margin of 100 hundredths places the
                                                                              ' chart 72 points in.
                                                                              zgc.MasterPane.ReSize(ev.Graphics, New RectangleF(ev.MarginBounds.Left * 0.72F, ev.MarginBounds.Top * 0.72F, dr.Width * k, dr.Height * k))
                                                                              zgc.MasterPane.Draw(ev.Graphics)
                                                                              ' After drawing, the pane is laid out again at its
                                                                              ' screen size through the control's own Graphics, so
                                                                              ' the chart on screen does not keep the print
                                                                              ' layout.
                                                                              Using g As Graphics = zgc.CreateGraphics()
                                                                                  zgc.MasterPane.ReSize(g, dr)
                                                                              End Using
                                                                          End Sub
                                           ' With the standard controller, Print runs without a
                                           ' progress window and returns after the page has been
                                           ' sent.
                                           pdGrafic.Print()
                                       End If
                                   End Sub
    End Sub
    'Functia NumbersOnlyTSTB incearca sa valideze tastele apasate pt a putea fi NUMAI NUMERE
    Public Function NumbersOnlyTSTB(ByVal pstrChar As Char, ByVal oTextBox As ToolStripTextBox) As Boolean
        ' Same digits-and-backspace rule as DoarCifre; a comma is rejected.
        If pstrChar <> vbBack Then
            Return IIf(IsNumeric(pstrChar), False, True)
        Else
            Return False
        End If
    End Function
    'Functia ValidCNP verifica daca un CNP este valid
    Public Function ValidCNP(ByVal sCNPdeValidat As String) As Boolean
        'Daca CNP nu e completat
        If sCNPdeValidat = "" Then
            ' An empty CNP counts as valid, so leaving the field blank passes; only a non-empty
            ' text goes through the check digit test.
            Return True
        Else
            Dim Suma As Integer
            'Presupunem ca CNP e format din 13 caractere de forma ANNLLZZJJNNNC, unde:
            'A - Sex/Secol nastere
            'NN - ultimele cifre ale anului nasterii
            'LL - luna nasterii
            'ZZ - ziua nasterii
            'JJ - judet
            'NNN - numar de ordine
            'C - cifra de control
            'Cifra de control se calculeaza inmultind cifrele CNP-ului cu secventa 279146358279 si adunindul toate produsele.
            'Suma rezultata se va imparti la 11 si restul este cifra de control, cu exceptia cazului cand restul este 10, caz in care
            'cifra de control va fi 1.
            Suma = CInt(Val(Mid(sCNPdeValidat, 1, 1)) * 2 + Val(Mid(sCNPdeValidat, 2, 1)) * 7 + Val(Mid(sCNPdeValidat, 3, 1)) * 9 + Val(Mid(sCNPdeValidat, 4, 1)) * 1 + _
           Val(Mid(sCNPdeValidat, 5, 1)) * 4 + Val(Mid(sCNPdeValidat, 6, 1)) * 6 + Val(Mid(sCNPdeValidat, 7, 1)) * 3 + _
           Val(Mid(sCNPdeValidat, 8, 1)) * 5 + Val(Mid(sCNPdeValidat, 9, 1)) * 8 + Val(Mid(sCNPdeValidat, 10, 1)) * 2 + _
           Val(Mid(sCNPdeValidat, 11, 1)) * 7 + Val(Mid(sCNPdeValidat, 12, 1)) * 9)
            ' aplic modulo 11 or alternativ C#=C-11*INT(C/11)
            Suma = Suma Mod 11
            ' Example: twelve leading 1s give 2+7+9+1+4+6+3+5+8+2+7+9 = 63, and 63 mod 11 = 8. The
            ' CNP then passes only with 8 as its thirteenth digit.
            If Suma = 10 Then
                Suma = 1
            End If
            ' The comparison goes through Val, so the check digit is read as a number; a non-digit
            ' there reads as 0.
            If Suma = Val(Mid(sCNPdeValidat, 13, 1)) Then
                Return True
            Else
                Return False
            End If
        End If
    End Function
    ''Subrutina SelecteazaInregistrareaCurenta selecteaza inregistrarea corespunzatoare cu ID-ul - cautam ID-ul pana cand il gasim
    ''dupa aceea iesim pentru ca deja am setat selected.
    ''Coloana ocupata de nID (ID-ul cu care comparam) este de obicei coloana 0 - adica prima datagridview
    Public Sub SelecteazaInregistrareaCurenta(ByVal nID As Integer, ByVal nIDColumn As Integer, ByVal dgvLista As DataGridView)
        ' Linear scan from the top: the first row whose id cell converts to nID is selected and
        ' the scan stops, so with duplicate ids only the first is chosen. With no match the
        ' selection is left as it was. Selecting a row does not move the current cell or scroll it
        ' into view.
        For k As Integer = 0 To dgvLista.Rows.Count - 1
            If CInt(dgvLista.Rows(k).Cells(nIDColumn).Value) = nID Then
                'randul selectat inainte (primul, dupa umplerea listei) nu ramane selectat alaturi de el
                dgvLista.ClearSelection()
                dgvLista.Rows(k).Selected = True
                Exit For
            End If
        Next
    End Sub
    ''' <summary>
    ''' Strict reading of nNumarZecimale. Texts '1' to '5' return that number, and an empty setting
    ''' returns 2. Any other text, such as '0' or '6', leaves the Select without a Return, so the
    ''' function yields its default 0.
    ''' </summary>
    Public Function GetNumarZecimale() As Integer
        Dim config As New AppSettings(AppSettings.Config.PrivateFile)
        Dim sValoareZecimale As String = config.GetSetting("nNumarZecimale")
        If sValoareZecimale <> "" Then
            Select Case sValoareZecimale
                Case "1"
                    Return 1
                Case "2"
                    Return 2
                Case "3"
                    Return 3
                Case "4"
                    Return 4
                Case "5"
                    Return 5
                Case Else
            End Select
        Else
            Return 2
        End If
    End Function

    'Elibereaza fonturile si formatele create pentru o pagina tiparita
    Public Sub DisposeAll(ByVal ParamArray items() As IDisposable)
        ' Disposes the items in argument order. A Nothing item throws NullReferenceException, and
        ' the items after it are not disposed.
        For Each item As IDisposable In items
            item.Dispose()
        Next
    End Sub

    'Situatiile de incasari si plati dau cate un rand pe plata: True cand factura randului (primele patru
    'celule: serie, numar, data, partener) apare prima oara, ca valoarea ei sa se adune o singura data
    Public Function FacturaNoua(ByVal facturi As HashSet(Of String), ByVal rand As DataGridViewRow) As Boolean
        ' HashSet.Add returns False for a key already present. The key joins the four cell values
        ' with '|', and a Nothing value becomes an empty part. For two rows with the same series,
        ' number, date and partner, the first gives True and the second False. The set keeps its
        ' keys, so a fresh set is needed for each pass.
        Return facturi.Add(String.Join("|", rand.Cells(0).Value, rand.Cells(1).Value, rand.Cells(2).Value, rand.Cells(3).Value))
    End Function

    'Ora curenta fara fractiunile de secunda, pentru coloanele DataOraModificare si DataOraOperatiune
    Public Function AcumLaSecunda() As Date
        Dim dAcum As Date = Now
        ' Subtracting the tick remainder within the second truncates rather than rounds:
        ' 10:15:30.9 becomes 10:15:30, not 10:15:31. AddTicks keeps the value's Kind, so the
        ' result stays local time like Now.
        Return dAcum.AddTicks(-(dAcum.Ticks Mod TimeSpan.TicksPerSecond))
    End Function
End Module
