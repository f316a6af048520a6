Imports System.IO
Imports System.Net
Imports ixmeLia.My

'Cursul BNR (General.GetCurs) adus in factura din nbrfxrates.xml: cursul servit, cursul schimbat, serverul oprit
<Collection("Database")>
Public Class CursTests
    Implements IClassFixture(Of WebStandIn)

    Private ReadOnly web As WebStandIn

    Public Sub New(web As WebStandIn, db As DatabaseFixture)
        Me.web = web
    End Sub

    <Fact>
    Public Sub EuroRateIsFetchedIntoTheInvoice()
        Ui.Reset()
        Dim f As frmFacturareMultipla = MyProject.Forms.frmFacturareMultipla
        f.Show()
        Application.DoEvents()
        'pasii facturarii multiple: un cumparator, un produs (cum le adauga dialogurile lor), apoi moneda si cursul
        f.DataGridView1.Rows.Add("Client Curs SRL", "J40/2/2020", "RO2", "Str. Băncii 2", "Bucureşti", "", "")
        f.Button2.PerformClick()
        f.DataGridView3.Rows.Add("Consultanţă", "ore", "2", "100", "200", "19%", "38")
        f.Button2.PerformClick()
        f.ComboBox1.Text = "EUR"
        f.Button15.PerformClick()
        Assert.Equal(5.0871D, f.NumericUpDown5.Value)

        Dim sRates As String = Path.Combine(web.Folder, "www.bnro.ro", "nbrfxrates.xml")
        File.WriteAllText(sRates, File.ReadAllText(sRates).Replace("<Rate currency=""EUR"">5.0871</Rate>", "<Rate currency=""EUR"">5.1234</Rate>"))
        f.Button15.PerformClick()
        Assert.Equal(5.1234D, f.NumericUpDown5.Value)

        f.ComboBox1.Text = "HUF"
        f.Button15.PerformClick()
        Assert.Equal(0.013254D, f.NumericUpDown5.Value)   'HUF: 1.3254 pentru 100 HUF, impartit la 1000000

        'serverul oprit: mesajul codului, cursul ramane
        Dim proxy As IWebProxy = WebRequest.DefaultWebProxy
        WebRequest.DefaultWebProxy = New WebProxy("127.0.0.1", WebStandIn.FreePort())
        Try
            f.Button15.PerformClick()
        Finally
            WebRequest.DefaultWebProxy = proxy
        End Try
        Assert.Equal({"A apărut o eroare în timp ce actualizam echivalenta LEI!"}, Ui.Messages.ToArray())
        Assert.Equal(0.013254D, f.NumericUpDown5.Value)
        f.Close()
    End Sub
End Class
