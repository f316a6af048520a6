Imports System.Configuration
Imports System.IO
Imports ixmeLia.My

'Trimiterea prin e-mail (frmEMail) a unei liste, a unui raport si a unei situatii: ce ajunge in dosarul Outbox al Outlook
<Collection("Database")>
Public Class EMailTests

    ''' <summary>
    ''' Drives frmEMail from three different owner windows (the client list, the issued-invoices
    ''' report and the collections statement) and checks the single message folder that sending
    ''' leaves under the outbox directory. Each test resets the UI recorder and seeds data through
    ''' Import or the database fixture. It opens the owner form and queues the e-mail dialog's
    ''' actions with Ui.WhenShown before clicking the toolbar button that opens that dialog. It then
    ''' closes the forms and reads the result through Sent. The outbox directory is shared state:
    ''' the constructor deletes it so that Sent can require exactly one message folder.
    ''' </summary>
    Private ReadOnly db As DatabaseFixture
    ''' <summary>
    ''' The path comes from the OutlookOutbox app setting, or "Outbox" when the setting is absent;
    ''' Path.Combine returns the setting unchanged if it is rooted, and otherwise places it under
    ''' the test binaries directory.
    ''' </summary>
    Private ReadOnly outbox As String = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, If(ConfigurationManager.AppSettings("OutlookOutbox"), "Outbox"))

    Public Sub New(fixture As DatabaseFixture)
        db = fixture
        ' xUnit builds a new instance for each test, so the outbox is wiped before every test; a
        ' folder left by an earlier test would make Sent's Single() throw.
        If Directory.Exists(outbox) Then Directory.Delete(outbox, True)
    End Sub

    'Mesajul trimis (mesaj.txt) si continutul atasamentului cu extensia data
    Private Function Sent(ext As String) As String()
        ' Single() throws unless exactly one message folder exists, which holds because the outbox
        ' was emptied and each test sends one message.
        Dim folder As String = Directory.GetDirectories(outbox).Single()
        ' The attachment is whichever file is not mesaj.txt; any second extra file makes Single()
        ' throw.
        Dim attachment As String = Directory.GetFiles(folder).Single(Function(f) Path.GetFileName(f) <> "mesaj.txt")
        Assert.Equal(ext, Path.GetExtension(attachment))
        ' Element 0 is the header-and-body text, and element 1 is the attachment content the
        ' assertions search.
        Return {File.ReadAllText(Path.Combine(folder, "mesaj.txt")), File.ReadAllText(attachment)}
    End Function

    <Fact>
    Public Sub ClientListIsSentAsHtml()
        ' Clears earlier recordings so that Ui.Messages only holds what this test triggers.
        Ui.Reset()
        Import.ImportaClienti("Client Mail SRL", "J40/9/2020", "RO999", "Str. Poştei 1", "Bucureşti", "", "", "", "", "", "", "")
        Dim f As frmClienti = MyProject.Forms.frmClienti
        f.Show()
        Application.DoEvents()
        ' Queued before the toolbar click below that opens frmEMail; the actions run on that
        ' dialog once it appears.
        Ui.WhenShown(Of frmEMail)(Sub(m)
                                      m.TextBox1.Text = "clienti@firma.example"
                                      m.TextBox3.Text = "Lista clienţilor"
                                      m.Button1.PerformClick()
                                  End Sub)
        f.ToolStripButton1.PerformClick()
        f.Close()
        Assert.Contains("Mesajul a fost expediat!", Ui.Messages)
        Dim mail = Sent(".html")
        ' The subject comes from the list window ("Nomenclator clienţi"), while TextBox3 becomes
        ' the body after the blank line.
        Assert.Equal("To: clienti@firma.example" & vbCrLf & "Subject: Nomenclator clienţi" & vbCrLf & vbCrLf & "Lista clienţilor", mail(0))
        Assert.Contains("<td>Client Mail SRL</td>", mail(1))
    End Sub

    'Numarul 18 vine si din raportul de facturi si din cel de proforme: pleaca raportul care a deschis fereastra,
    'nu ultimul deschis; fara adresa, mesajul nu pleaca
    <Fact>
    Public Sub ReportIsSentFromTheFormThatOpenedTheWindow()
        Ui.Reset()
        ' Invoice ML/7 dated today with Status 0, so the issued-invoices report lists it; the date
        ' is written as yyyy-MM-dd for the SQL literal.
        db.Scalar("INSERT INTO Facturi (Serie, Numar, Data, Cumparator, ValoareFaraTVA, ValoareTVA, Total, EchivalentaLEI, Status) " &
                "VALUES ('ML', 7, '" & Today.ToString("yyyy-MM-dd") & "', 'Cumpărător Raport SA', 100, 19, 119, 1, 0)")
        Dim facturi As frmRaportFacturiEmise = MyProject.Forms.frmRaportFacturiEmise
        facturi.Show()
        Dim proforme As frmRaportProformeEmise = MyProject.Forms.frmRaportProformeEmise
        proforme.Show()
        Application.DoEvents()
        Ui.WhenShown(Of frmEMail)(Sub(m)
                                      ' The first click has no address yet and must be refused
                                      ' while the dialog stays open; the second click, after the
                                      ' address and format index 1 are set, sends the message.
                                      m.Button1.PerformClick()
                                      m.TextBox1.Text = "director@firma.example"
                                      m.ComboBox1.SelectedIndex = 1
                                      m.Button1.PerformClick()
                                  End Sub)
        ' The click comes from the invoices report even though the proforma report was shown
        ' later; the subject check below shows which report was attached.
        facturi.ToolStripButton2.PerformClick()
        proforme.Close()
        facturi.Close()
        ' Exact order matters: the refusal must precede the success message.
        Assert.Equal({"Introduceţi adresa de e-mail a destinatarului!", "Mesajul a fost expediat!"}, Ui.Messages.ToArray())
        ' Format index 1 produces a .txt attachment, whereas the statement test's index 2 produces
        ' .xml.
        Dim mail = Sent(".txt")
        Assert.Contains("Subject: Raport facturi emise (", mail(0))
        Assert.Contains("Cumpărător:Cumpărător Raport SA", mail(1))
    End Sub

    <Fact>
    Public Sub StatementIsSentAsXml()
        Ui.Reset()
        ' The collection is tied to the SituatieFacturi row just inserted, through the last ID
        ' added to that table.
        Import.InsertSituatieFacturi("ML", 8, Today.ToString(), Today.ToString(), "Plătitor Situaţie SRL", "J1/1/2001", "RO1", 500, 500, 0, 2)
        Import.InsertIncasare(General.GetLastAddedID("SituatieFacturi"), "Ordin de plată", "12", "OP", Today.ToString(), 500, "LEI", 1, 500, "")
        Dim f As frmSituatieIncasari = MyProject.Forms.frmSituatieIncasari
        f.Show()
        Application.DoEvents()
        Ui.WhenShown(Of frmEMail)(Sub(m)
                                      m.TextBox1.Text = "banca@firma.example"
                                      ' Format index 2 sends the statement as an XML spreadsheet,
                                      ' which the ss:Type cell check confirms.
                                      m.ComboBox1.SelectedIndex = 2
                                      m.Button1.PerformClick()
                                  End Sub)
        f.ToolStripButton2.PerformClick()
        f.Close()
        Dim mail = Sent(".xml")
        ' The subject uses comma-below ț in "Situație" while the payer name keeps cedilla ţ; each
        ' assertion must match its character exactly.
        Assert.Contains("To: banca@firma.example" & vbCrLf & "Subject: Situație încasări (", mail(0))
        Assert.Contains("<Data ss:Type=""String"">Plătitor Situaţie SRL</Data>", mail(1))
    End Sub
End Class
