Imports System.IO

'Ajutoare pentru testele nomenclatoarelor: baza de date, randul din grila, fisierele de import si tiparirea in PDF
Public Module Nomenclator

    'Deschide lista ca fereastra nemodala si asteapta incarcarea
    Public Function Deschide(Of T As Form)(f As T) As T
        f.Show()
        Application.DoEvents()
        Return f
    End Function

    'Selecteaza in grila randul care are valoarea data in coloana data (ca un clic al utilizatorului)
    Public Sub Selecteaza(dgv As DataGridView, col As Integer, valoare As String)
        Dim r = dgv.Rows.Cast(Of DataGridViewRow)().First(Function(x) Convert.ToString(x.Cells(col).Value) = valoare)
        dgv.CurrentCell = r.Cells(1)
        Application.DoEvents()
    End Sub

    Public Function Valori(dgv As DataGridView, col As Integer) As List(Of String)
        Return dgv.Rows.Cast(Of DataGridViewRow)().Select(Function(x) Convert.ToString(x.Cells(col).Value)).ToList()
    End Function

    'Scrie valoarea ca la trecerea utilizatorului la alt camp (legatura o duce in randul din DataSet)
    Public Sub Scrie(c As Control, valoare As String)
        c.Text = valoare
        For Each b As Binding In c.DataBindings
            b.WriteValue()
        Next
    End Sub

    'Foaie de calcul XML (SpreadsheetML) ca cea scrisa de exporturile programului: capul de tabel si randurile date
    Public Function FisierImport(ParamArray randuri As String()()) As String
        Dim sFisier = Path.Combine(Path.GetTempPath(), "ixmeLia-import-" & Guid.NewGuid().ToString("N") & ".xml")
        Dim x As New Text.StringBuilder("<?xml version=""1.0""?><Workbook xmlns=""urn:schemas-microsoft-com:office:spreadsheet"" xmlns:ss=""urn:schemas-microsoft-com:office:spreadsheet""><Worksheet ss:Name=""Sheet1""><Table>")
        For Each r In randuri
            x.Append("<Row>")
            For Each c In r
                x.Append("<Cell><Data ss:Type=""String"">" & Security.SecurityElement.Escape(c) & "</Data></Cell>")
            Next
            x.Append("</Row>")
        Next
        x.Append("</Table><WorksheetOptions xmlns=""urn:schemas-microsoft-com:office:excel""><ProtectObjects>False</ProtectObjects></WorksheetOptions></Worksheet></Workbook>")
        File.WriteAllText(sFisier, x.ToString())
        Return sFisier
    End Function

    'Importa prin fereastra de import deschisa de clic: intai fara fisier (verificarea ferestrei), apoi cu fisierul ales
    'in dialog (Button4 = "...", Button2 = Importă); bCapDeTabel = False debifeaza "Ignoră primul rând" (CheckBox1)
    Public Sub Importa(Of T As Form)(clic As Action, sFisier As String, Optional bCapDeTabel As Boolean = True)
        Ui.WhenShown(Of T)(Sub(i)
                               Dim b = Function(n As String) CType(i.Controls.Find(n, True)(0), Button)
                               CType(i.Controls.Find("CheckBox1", True)(0), CheckBox).Checked = bCapDeTabel
                               b("Button2").PerformClick()
                               Ui.WhenFileDialog(sFisier)
                               b("Button4").PerformClick()
                               b("Button2").PerformClick()
                           End Sub)
        clic()
    End Sub

    'Exporta prin dialogul de salvare si intoarce ce s-a scris in fisier
    Public Function Exporta(clic As Action, sExtensie As String) As String
        Dim sFisier = Path.Combine(Path.GetTempPath(), "ixmeLia-export-" & Guid.NewGuid().ToString("N") & sExtensie)
        Ui.WhenFileDialog(sFisier)
        clic()
        Return File.ReadAllText(sFisier)
    End Function

    'Tipareste din fereastra de previzualizare deschisa de clic (apasa butonul ei Tipăreşte, dialogul de tiparire cu OK)
    'si intoarce textul paginilor ajunse la imprimanta PDF (CUPS-PDF scrie in ~/PDF)
    Public Function Tipareste(Of T As Form)(clic As Action, apasa As Action(Of T), sContine As String) As String
        Dim dir = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.UserProfile), "PDF")
        Dim inainte = If(Directory.Exists(dir), Directory.GetFiles(dir, "*.pdf").ToList(), New List(Of String))
        Ui.WhenShown(Of T)(Sub(p)
                               'ca utilizatorul, tipareste dupa ce previzualizarea si-a desenat paginile
                               Dim gata = Now.AddSeconds(1)
                               Do While Now < gata
                                   Application.DoEvents()
                               Loop
                               Ui.WhenPrintDialog()
                               apasa(p)
                               p.Close()
                           End Sub)
        clic()
        'CUPS-PDF scrie fisierul dupa ce primeste lucrarea; alte teste pot tipari in acelasi timp
        For i = 1 To 100
            Threading.Thread.Sleep(200)
            If Not Directory.Exists(dir) Then Continue For
            For Each f In Directory.GetFiles(dir, "*.pdf").Except(inainte).ToList()
                Dim p = Process.Start(New ProcessStartInfo("pdftotext", "-layout """ & f & """ -") With {.UseShellExecute = False, .RedirectStandardOutput = True, .RedirectStandardError = True})
                Dim sText = p.StandardOutput.ReadToEnd()
                p.WaitForExit()
                If sText.Contains(sContine) Then Return sText
                If p.ExitCode = 0 AndAlso sText.Trim() <> "" Then inainte.Add(f)
            Next
        Next
        Return ""
    End Function
End Module
