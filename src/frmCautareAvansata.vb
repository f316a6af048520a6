' Searches the line items of five document kinds by buyer, product and date fragment, and shows
' the matches in one grid. The kind picked in ToolStripTextBox1 decides which of five query
' methods Cauta runs. Each query method opens its own connection, joins a header table to its line
' table, binds a fresh DataTable to DataGridView1 and closes the connection. A search starts from
' the search button or from Enter in any toolbar box, and the status label is refreshed after
' every search, reset or change of kind. The export and per-kind dialog buttons both act on
' whatever the grid holds and refuse an empty grid.
Imports System.Data.SqlClient

Public Class frmCautareAvansata

#Region "Cautari"
    ''' <summary>
    ''' Dispatches on the displayed text of the kind selector, so the five Case strings must match
    ''' its items exactly. Text matching none of them runs no query and leaves the grid as it was,
    ''' but the label is still refreshed.
    ''' </summary>
    Private Sub Cauta()
        Select Case ToolStripTextBox1.Text
            Case "Factură"
                CautaFacturi()
            Case "Proformă"
                CautaProforme()
            Case "Comandă client"
                CautaComenziClient()
            Case "Aviz"
                CautaAvize()
            Case "Invoice"
                CautaInvoice()
        End Select

        ' Runs after the query method returns, because Fill is synchronous. A failed query has
        ' already unbound the grid, so the label then reports the emptied grid rather than the
        ' previous result.
        ToolStripStatusLabel1.Text = DataGridView1.Rows.Count & " rezultat(e)"
    End Sub
    Private Sub ToolStripButton195_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton195.Click
        Cauta()
    End Sub
    ''' <summary>
    ''' All three filters are wrapped in % on both sides, so an empty box matches every non-NULL
    ''' value and typed text matches anywhere inside the field. The date is compared as text in
    ''' style 104 (dd.mm.yyyy), so typing ".05." matches every invoice dated in May of any year.
    ''' Rows whose buyer, product name or date is NULL never match, even with empty boxes, because
    ''' LIKE on NULL is not true.
    ''' </summary>
    Private Sub CautaFacturi()
        Me.Cursor = Cursors.WaitCursor

        ' Unbinding first means the grid shows nothing while the query runs and stays empty if the
        ' query fails.
        DataGridView1.DataSource = Nothing

        ' The connection string comes from application settings. Each search opens its own
        ' connection and releases it in Finally, so no connection outlives a search.
        Dim conString As String = My.Settings.pelvoDorConnectionString
        Dim con As New SqlConnection(conString)

        Try
            con.Open()
            ' INNER JOIN yields one row per product line, with the header columns repeated on each
            ' row. An invoice with three lines gives three rows, and an invoice with no lines
            ' never appears. The bracketed aliases become the grid's column headers.
            Dim SelectString As String = "SELECT " & _
            "Facturi.Serie AS [Serie factură], Facturi.Numar AS [Număr factură], CONVERT(CHAR(10), Facturi.Data, 104) AS [Dată factură], " & _
            "Facturi.Cumparator AS [Cumpărător], Facturi.NrRegCom AS [Nr. ordine Reg. Com.], Facturi.CIF_CNP AS [C.I.F./C.N.P.], " & _
            "ProduseServiciiFactura.Denumire AS [Produs/serviciu], ProduseServiciiFactura.UM AS [Unitate de măsură], " & _
            "ProduseServiciiFactura.Cantitate, ProduseServiciiFactura.PretUnitarFaraTVA AS [Preţ unitar fără TVA], " & _
            "ProduseServiciiFactura.Valoare, ProduseServiciiFactura.CotaTVA AS [Cotă TVA], ProduseServiciiFactura.ValoareTVA AS [Valoare TVA], " & _
            "Facturi.Moneda AS [Monedă], Facturi.EchivalentaLEI AS [Echivalenţă LEI] " & _
            "FROM Facturi " & _
            "INNER JOIN ProduseServiciiFactura ON Facturi.FacturaID = ProduseServiciiFactura.FacturaID " & _
            "WHERE (Facturi.Cumparator LIKE N'%' + @Cumparator + N'%') " & _
            "AND ProduseServiciiFactura.Denumire LIKE N'%' + @Denumire + N'%' " & _
            "AND (CONVERT(VARCHAR(10), Facturi.Data, 104) LIKE '%' + @Data + '%')"

            ' Removes the columns generated for the previous result, which may belong to another
            ' kind, so binding builds the column set from this query's aliases alone.
            DataGridView1.Columns.Clear()

            Dim DataAdapter1 As New SqlDataAdapter(SelectString, con)
            ' AddWithValue sends the box text as a string parameter. An empty box becomes an empty
            ' string, giving the pattern '%%'.
            DataAdapter1.SelectCommand.Parameters.AddWithValue("@Cumparator", ToolStripTextBox3.Text)
            DataAdapter1.SelectCommand.Parameters.AddWithValue("@Denumire", ToolStripTextBox4.Text)
            DataAdapter1.SelectCommand.Parameters.AddWithValue("@Data", ToolStripTextBox2.Text)
            Dim CommandBuilder As New SqlCommandBuilder(DataAdapter1)

            Dim DataTable1 As New DataTable
            ' The invariant locale fixes how the table compares and sorts its string values,
            ' independent of the machine's regional settings.
            DataTable1.Locale = System.Globalization.CultureInfo.InvariantCulture

            ' The connection is already open, so Fill leaves it open, and Finally is what closes
            ' it.
            DataAdapter1.Fill(DataTable1)

            DataGridView1.DataSource = DataTable1

            Me.Cursor = Cursors.Arrow

        Catch ex As Exception
            ' The cursor is restored separately on both the success and failure paths, because
            ' neither path alone covers every exit.
            Me.Cursor = Cursors.Arrow
            ' The method name in the message tells which of the five queries failed. The error is
            ' shown here, and Cauta still updates the label afterwards.
            MsgBox("Eroare (CautaFacturi): " & vbCrLf & "Sursă: " & ex.Source & vbCrLf & "Mesaj: " & ex.Message, MsgBoxStyle.Exclamation, "Eroare la conexiune!")
        Finally
            ' Runs whether or not Open succeeded; closing a connection that never opened does not
            ' throw.
            con.Close()
            con.Dispose()
        End Try
    End Sub
    ''' <summary>
    ''' Same flow as CautaFacturi, over the proforma tables. The result has no series column, so the
    ''' number alone identifies the document in the grid.
    ''' </summary>
    Private Sub CautaProforme()
        Me.Cursor = Cursors.WaitCursor

        DataGridView1.DataSource = Nothing

        Dim conString As String = My.Settings.pelvoDorConnectionString
        Dim con As New SqlConnection(conString)

        Try
            con.Open()

            ' Filter semantics match the invoice query: substring matching on buyer and product
            ' name, with the date compared as dd.mm.yyyy text.
            Dim SelectString As String = "SELECT " & _
            "Proforme.Numar AS [Număr proformă], CONVERT(CHAR(10), Proforme.Data, 104) AS [Dată proformă], " & _
            "Proforme.Cumparator AS [Cumpărător], Proforme.NrRegCom AS [Nr. ordine Reg. Com.], Proforme.CIF_CNP AS [C.I.F./C.N.P.], " & _
            "ProduseServiciiProforma.Denumire AS [Produs/serviciu], ProduseServiciiProforma.UM AS [Unitate de măsură], " & _
            "ProduseServiciiProforma.Cantitate, ProduseServiciiProforma.PretUnitarFaraTVA AS [Preţ unitar fără TVA], " & _
            "ProduseServiciiProforma.Valoare, ProduseServiciiProforma.CotaTVA AS [Cotă TVA], ProduseServiciiProforma.ValoareTVA AS [Valoare TVA], " & _
            "Proforme.Moneda AS [Monedă], Proforme.EchivalentaLEI AS [Echivalenţă LEI] " & _
            "FROM Proforme " & _
            "INNER JOIN ProduseServiciiProforma ON Proforme.ProformaID = ProduseServiciiProforma.ProformaID " & _
            "WHERE (Proforme.Cumparator LIKE N'%' + @Cumparator + N'%') " & _
            "AND ProduseServiciiProforma.Denumire LIKE N'%' + @Denumire + N'%' " & _
            "AND (CONVERT(VARCHAR(10), Proforme.Data, 104) LIKE '%' + @Data + '%')"

            DataGridView1.Columns.Clear()

            Dim DataAdapter1 As New SqlDataAdapter(SelectString, con)
            DataAdapter1.SelectCommand.Parameters.AddWithValue("@Cumparator", ToolStripTextBox3.Text)
            DataAdapter1.SelectCommand.Parameters.AddWithValue("@Denumire", ToolStripTextBox4.Text)
            DataAdapter1.SelectCommand.Parameters.AddWithValue("@Data", ToolStripTextBox2.Text)
            Dim CommandBuilder As New SqlCommandBuilder(DataAdapter1)

            Dim DataTable1 As New DataTable
            DataTable1.Locale = System.Globalization.CultureInfo.InvariantCulture

            DataAdapter1.Fill(DataTable1)

            DataGridView1.DataSource = DataTable1

            Me.Cursor = Cursors.Arrow

        Catch ex As Exception
            Me.Cursor = Cursors.Arrow
            MsgBox("Eroare (CautaProforme): " & vbCrLf & "Sursă: " & ex.Source & vbCrLf & "Mesaj: " & ex.Message, MsgBoxStyle.Exclamation, "Eroare la conexiune!")
        Finally
            con.Close()
            con.Dispose()
        End Try
    End Sub
    ''' <summary>
    ''' Same flow over client orders. The lines carry a product code and a plain unit price and have
    ''' no VAT columns, so the grid layout differs from the invoice one.
    ''' </summary>
    Private Sub CautaComenziClient()
        Me.Cursor = Cursors.WaitCursor

        DataGridView1.DataSource = Nothing

        Dim conString As String = My.Settings.pelvoDorConnectionString
        Dim con As New SqlConnection(conString)

        Try
            con.Open()
            ' The join key is ComandaClientID. An order without lines in ProduseCC is absent from
            ' the result.
            Dim SelectString As String = "SELECT " & _
            "ComenziClient.Numar AS [Număr comandă], CONVERT(CHAR(10), ComenziClient.Data, 104) AS [Dată comandă], " & _
            "ComenziClient.Cumparator AS [Cumpărător], ComenziClient.NrRegCom AS [Nr. ordine Reg. Com.], " & _
            "ComenziClient.CIF_CNP AS [C.I.F./C.N.P.], ProduseCC.Denumire AS [Produs/serviciu], ProduseCC.Cod, " & _
            "ProduseCC.UM AS [Unitate de măsură], ProduseCC.Cantitate, ProduseCC.PretUnitar AS [Preţ unitar], " & _
            "ProduseCC.Valoare " & _
            "FROM ComenziClient " & _
            "INNER JOIN ProduseCC ON ComenziClient.ComandaClientID = ProduseCC.ComandaClientID " & _
            "WHERE (ComenziClient.Cumparator LIKE N'%' + @Cumparator + N'%') " & _
            "AND ProduseCC.Denumire LIKE N'%' + @Denumire + N'%' " & _
            "AND (CONVERT(VARCHAR(10), ComenziClient.Data, 104) LIKE '%' + @Data + '%')"

            DataGridView1.Columns.Clear()

            Dim DataAdapter1 As New SqlDataAdapter(SelectString, con)
            DataAdapter1.SelectCommand.Parameters.AddWithValue("@Cumparator", ToolStripTextBox3.Text)
            DataAdapter1.SelectCommand.Parameters.AddWithValue("@Denumire", ToolStripTextBox4.Text)
            DataAdapter1.SelectCommand.Parameters.AddWithValue("@Data", ToolStripTextBox2.Text)
            Dim CommandBuilder As New SqlCommandBuilder(DataAdapter1)

            Dim DataTable1 As New DataTable
            DataTable1.Locale = System.Globalization.CultureInfo.InvariantCulture

            DataAdapter1.Fill(DataTable1)

            DataGridView1.DataSource = DataTable1

            Me.Cursor = Cursors.Arrow

        Catch ex As Exception
            Me.Cursor = Cursors.Arrow
            MsgBox("Eroare (CautaComenziClient): " & vbCrLf & "Sursă: " & ex.Source & vbCrLf & "Mesaj: " & ex.Message, MsgBoxStyle.Exclamation, "Eroare la conexiune!")
        Finally
            con.Close()
            con.Dispose()
        End Try
    End Sub
    ''' <summary>
    ''' Same flow over delivery notes. The result keeps series and number but has no VAT or currency
    ''' columns.
    ''' </summary>
    Private Sub CautaAvize()
        Me.Cursor = Cursors.WaitCursor

        DataGridView1.DataSource = Nothing

        Dim conString As String = My.Settings.pelvoDorConnectionString
        Dim con As New SqlConnection(conString)

        Try
            con.Open()
            Dim SelectString As String = "SELECT " & _
            "Avize.Serie AS [Serie aviz], Avize.Numar AS [Număr aviz], CONVERT(CHAR(10), Avize.Data, 104) AS [Dată aviz], " & _
            "Avize.Cumparator AS [Cumpărător], Avize.NrRegCom AS [Nr. ordine Reg. Com.], Avize.CIF_CNP AS [C.I.F./C.N.P.], " & _
            "ProduseServiciiAviz.Denumire AS [Produs/serviciu], ProduseServiciiAviz.UM AS [Unitate de măsură], " & _
            "ProduseServiciiAviz.Cantitate, ProduseServiciiAviz.PretUnitarFaraTVA AS [Preţ unitar fără TVA], " & _
            "ProduseServiciiAviz.Valoare " & _
            "FROM Avize " & _
            "INNER JOIN ProduseServiciiAviz ON Avize.AvizID = ProduseServiciiAviz.AvizID " & _
            "WHERE (Avize.Cumparator LIKE N'%' + @Cumparator + N'%') " & _
            "AND ProduseServiciiAviz.Denumire LIKE N'%' + @Denumire + N'%' " & _
            "AND (CONVERT(VARCHAR(10), Avize.Data, 104) LIKE '%' + @Data + '%')"

            DataGridView1.Columns.Clear()

            Dim DataAdapter1 As New SqlDataAdapter(SelectString, con)
            DataAdapter1.SelectCommand.Parameters.AddWithValue("@Cumparator", ToolStripTextBox3.Text)
            DataAdapter1.SelectCommand.Parameters.AddWithValue("@Denumire", ToolStripTextBox4.Text)
            DataAdapter1.SelectCommand.Parameters.AddWithValue("@Data", ToolStripTextBox2.Text)
            Dim CommandBuilder As New SqlCommandBuilder(DataAdapter1)

            Dim DataTable1 As New DataTable
            DataTable1.Locale = System.Globalization.CultureInfo.InvariantCulture

            DataAdapter1.Fill(DataTable1)

            DataGridView1.DataSource = DataTable1

            Me.Cursor = Cursors.Arrow

        Catch ex As Exception
            Me.Cursor = Cursors.Arrow
            MsgBox("Eroare (CautaAvize): " & vbCrLf & "Sursă: " & ex.Source & vbCrLf & "Mesaj: " & ex.Message, MsgBoxStyle.Exclamation, "Eroare la conexiune!")
        Finally
            con.Close()
            con.Dispose()
        End Try
    End Sub
    ''' <summary>
    ''' Same flow over the English-language invoice tables. The buyer box filters BillingName and
    ''' the product box filters Description.
    ''' </summary>
    Private Sub CautaInvoice()
        Me.Cursor = Cursors.WaitCursor

        DataGridView1.DataSource = Nothing

        Dim conString As String = My.Settings.pelvoDorConnectionString
        Dim con As New SqlConnection(conString)

        Try
            con.Open()
            ' The parameter names @Cumparator and @Denumire are reused, so the same three toolbar
            ' boxes drive this query even though its columns have different names.
            Dim SelectString As String = "SELECT " & _
            "Invoices.Number AS [Invoice number], CONVERT(CHAR(10), Invoices.Date, 104) AS [Invoice date], " & _
            "Invoices.BillingName AS [Billing name], Invoices.BillingAddress AS [Billing address], " & _
            "Invoices.Currency, ProduseServiciiInvoice.Quantity, ProduseServiciiInvoice.Description, " & _
            "ProduseServiciiInvoice.UnitPrice AS [Unit price], ProduseServiciiInvoice.Total " & _
            "FROM Invoices " & _
            "INNER JOIN ProduseServiciiInvoice ON Invoices.InvoiceID = ProduseServiciiInvoice.InvoiceID " & _
            "WHERE (Invoices.BillingName LIKE N'%' + @Cumparator + N'%') " & _
            "AND ProduseServiciiInvoice.Description LIKE N'%' + @Denumire + N'%' " & _
            "AND (CONVERT(VARCHAR(10), Invoices.Date, 104) LIKE '%' + @Data + '%')"

            DataGridView1.Columns.Clear()

            Dim DataAdapter1 As New SqlDataAdapter(SelectString, con)
            DataAdapter1.SelectCommand.Parameters.AddWithValue("@Cumparator", ToolStripTextBox3.Text)
            DataAdapter1.SelectCommand.Parameters.AddWithValue("@Denumire", ToolStripTextBox4.Text)
            DataAdapter1.SelectCommand.Parameters.AddWithValue("@Data", ToolStripTextBox2.Text)
            Dim CommandBuilder As New SqlCommandBuilder(DataAdapter1)

            Dim DataTable1 As New DataTable
            DataTable1.Locale = System.Globalization.CultureInfo.InvariantCulture

            DataAdapter1.Fill(DataTable1)

            DataGridView1.DataSource = DataTable1

            Me.Cursor = Cursors.Arrow

        Catch ex As Exception
            Me.Cursor = Cursors.Arrow
            MsgBox("Eroare (CautaInvoice): " & vbCrLf & "Sursă: " & ex.Source & vbCrLf & "Mesaj: " & ex.Message, MsgBoxStyle.Exclamation, "Eroare la conexiune!")
        Finally
            con.Close()
            con.Dispose()
        End Try
    End Sub
    ''' <summary>
    ''' Clears the filters and the grid without running a query, so the label shows the count of the
    ''' emptied grid.
    ''' </summary>
    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        ToolStripTextBox2.Text = ""
        ToolStripTextBox3.Text = ""
        ToolStripTextBox4.Text = ""

        DataGridView1.DataSource = Nothing

        ToolStripStatusLabel1.Text = DataGridView1.Rows.Count & " rezultat(e)"
    End Sub
#End Region


#Region "Form"
    ''' <summary>
    ''' Disposes the form as it closes, which releases the grid and its bound table along with the
    ''' controls.
    ''' </summary>
    Private Sub frmCautareAvansata_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Me.Dispose()
    End Sub
    Private Sub frmCautareAvansata_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Selecting the first kind raises SelectedIndexChanged, whose handler clears the boxes and
        ' grid and sets the initial status label.
        ToolStripTextBox1.SelectedIndex = 0
        ' Mono sizes a toolbar text box by its text, so the empty filter boxes keep their designer
        ' width only as a minimum size.
        ToolStripTextBox2.TextBox.MinimumSize = New Size(80, 0)
        ToolStripTextBox3.TextBox.MinimumSize = New Size(85, 0)
        ToolStripTextBox4.TextBox.MinimumSize = New Size(85, 0)
    End Sub
#End Region


#Region "TextBoxes"
    ''' <summary>
    ''' Enter runs the search for the current kind and then sends Tab, which moves focus to the next
    ''' control. The same pattern repeats for the three filter boxes below.
    ''' </summary>
    Private Sub ToolStripTextBox1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ToolStripTextBox1.KeyPress
        If e.KeyChar = ChrW(Keys.Enter) Then
            Cauta()
            SendKeys.Send("{tab}")
        End If
    End Sub
    ''' <summary>
    ''' Enter in the date box searches with all three filters, not with the date alone.
    ''' </summary>
    Private Sub ToolStripTextBox2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ToolStripTextBox2.KeyPress
        If e.KeyChar = ChrW(Keys.Enter) Then
            Cauta()
            SendKeys.Send("{tab}")
        End If
    End Sub
    ''' <summary>
    ''' Enter in the buyer box searches with all three filters as they currently stand.
    ''' </summary>
    Private Sub ToolStripTextBox3_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ToolStripTextBox3.KeyPress
        If e.KeyChar = ChrW(Keys.Enter) Then
            Cauta()
            SendKeys.Send("{tab}")
        End If
    End Sub
    ''' <summary>
    ''' Enter in the product box behaves the same as in the other boxes.
    ''' </summary>
    Private Sub ToolStripTextBox4_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ToolStripTextBox4.KeyPress
        If e.KeyChar = ChrW(Keys.Enter) Then
            Cauta()
            SendKeys.Send("{tab}")
        End If
    End Sub
#End Region


#Region "Export"
    ''' <summary>
    ''' Exporting an empty grid is refused before the dialog opens.
    ''' </summary>
    Private Sub ToolStripButton199_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton199.Click
        If DataGridView1.Rows.Count = 0 Then
            MsgBox("Lista este goală!", MsgBoxStyle.Exclamation, "Atenţie!")
            Exit Sub
        End If

        SaveFileDialog1.FileName = "document"
        SaveFileDialog1.Title = "Exportă"
        ' With RestoreDirectory set, the process's current directory is put back after the dialog
        ' closes, so the dialog's browsing does not change where relative paths resolve later.
        SaveFileDialog1.InitialDirectory = Application.StartupPath
        SaveFileDialog1.Filter = "HTML - Fisier Hyper Text Markup Language|*.html|TXT - Fisier text|*.txt|XML - Foaie de calcul XML|*.xml"
        SaveFileDialog1.FilterIndex = 1
        SaveFileDialog1.RestoreDirectory = True

        If SaveFileDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
            Try
                ' The format is chosen from the typed file name's extension, compared
                ' case-insensitively, not from the selected filter. For example, "raport.HTML"
                ' goes to the HTML exporter even when the TXT filter is selected.
                If LCase(Microsoft.VisualBasic.Right(SaveFileDialog1.FileName, 5)) = ".html" Then
                    ' The HTML and TXT exporters also receive the form's title, while the XML
                    ' exporter receives only the grid.
                    ExportaHTML(SaveFileDialog1.FileName, DataGridView1, Me.Text)
                ElseIf LCase(Microsoft.VisualBasic.Right(SaveFileDialog1.FileName, 4)) = ".txt" Then
                    ExportaTXT(SaveFileDialog1.FileName, DataGridView1, Me.Text)
                ElseIf LCase(Microsoft.VisualBasic.Right(SaveFileDialog1.FileName, 4)) = ".xml" Then
                    ExportXML(SaveFileDialog1.FileName, DataGridView1)
                Else
                    ' A name ending in any other extension reaches this branch and writes nothing.
                    MessageBox.Show("A apărut o eroare la exportul fişierului!", "Eroare la export", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
                End If
            Catch ex As Exception
                ' Every exception from an exporter is reduced to this one generic message, and its
                ' details are not shown.
                MessageBox.Show("A apărut o eroare la exportul fişierului!", "Eroare la export", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
            End Try
        End If
    End Sub
    ''' <summary>
    ''' Refuses an empty grid, then opens the modal dialog that matches the current kind, using the
    ''' same five strings as Cauta.
    ''' </summary>
    Private Sub ToolStripButton198_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton198.Click
        If DataGridView1.Rows.Count = 0 Then
            MsgBox("Lista este goală!", MsgBoxStyle.Exclamation, "Atenţie!")
            Exit Sub
        End If

        Select Case ToolStripTextBox1.Text
            Case "Factură"
                frmCautareAvansataFacturiTip.ShowDialog()
            Case "Proformă"
                frmCautareAvansataProformeTip.ShowDialog()
            Case "Comandă client"
                frmCautareAvansataCCTip.ShowDialog()
            Case "Aviz"
                frmCautareAvansataAvizeTip.ShowDialog()
            Case "Invoice"
                frmCautareAvansataInvoiceTip.ShowDialog()
        End Select
    End Sub

#End Region

    ''' <summary>
    ''' Changing the kind clears the filters and the grid, because the previous result's columns
    ''' belong to another document layout. The label is reset to match.
    ''' </summary>
    Private Sub ToolStripTextBox1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripTextBox1.SelectedIndexChanged
        ToolStripTextBox2.Text = ""
        ToolStripTextBox3.Text = ""
        ToolStripTextBox4.Text = ""

        DataGridView1.DataSource = Nothing

        ToolStripStatusLabel1.Text = DataGridView1.Rows.Count & " rezultat(e)"
    End Sub
End Class
