Imports ixmeLia.My

'Bara de cautare a listelor (butonul Caută): casutele ei au loc de scris
<Collection("Database")>
Public Class CautareTests

    ''' <summary>
    ''' Shared through the "Database" collection, so the tests of all four classes run one at a time
    ''' against the same database.
    ''' </summary>
    Private ReadOnly db As DatabaseFixture

    Public Sub New(fixture As DatabaseFixture)
        db = fixture
        ' xUnit builds a new instance for each test, so each test starts logged in as admin.
        General.sUtilizatorCurent = "admin"
    End Sub

    <Fact>
    Public Sub SearchBarBoxesOfEveryListHaveRoomToType()
        Ui.Reset()
        For Each f As Form In New Form() {MyProject.Forms.frmClienti, MyProject.Forms.frmFurnizori, MyProject.Forms.frmContacte, MyProject.Forms.frmDelegati,
                                          MyProject.Forms.frmAngajati, MyProject.Forms.frmPS, MyProject.Forms.frmConturi, MyProject.Forms.frmUtilizatori, MyProject.Forms.frmJurnalActivitate}
            Deschide(f)
            ' ToolStripButton12 on ToolStrip1 opens the search bar. DoEvents lets the bar lay out
            ' before the widths are read.
            CType(f.Controls.Find("ToolStrip1", True)(0), ToolStrip).Items("ToolStripButton12").PerformClick()
            Application.DoEvents()
            For Each t In CType(f.Controls.Find("ToolStrip2", True)(0), ToolStrip).Items.OfType(Of ToolStripTextBox)()
                ' A box narrower than 40 pixels fails the test, and the message gives the form
                ' name, the box name and the width it has.
                Assert.True(t.Width >= 40, f.Name & "." & t.Name & " are latimea " & t.Width)
            Next
            f.Close()
        Next
        Assert.Empty(Ui.Messages)
    End Sub

    <Fact>
    Public Sub DeliveryNoteResultsPrintElevenLinesToAPage()
        Ui.Reset()
        'o pagina a rezultatelor tine 11 linii: 11 linii de aviz incap pe o singura pagina, fara o pagina goala dupa ea
        Dim nAviz = CInt(db.Scalar("INSERT INTO Avize (Serie, Numar, Data, Cumparator, NrRegCom, CIF_CNP, Status) " &
                                "VALUES ('CAV', 1101, '2024-05-12 00:00:00', N'Cautare Unsprezece SRL', 'J1/11', 'RO1111', 0); SELECT SCOPE_IDENTITY()"))
        ' nAviz is the identity that SCOPE_IDENTITY returns in the same batch. The 11 lines are
        ' exactly one page's worth.
        For i = 1 To 11
            Import.InsertProduseServiciiAviz(nAviz, "Linia " & i, "buc", 1, 10, 10)
        Next
        Dim f = Deschide(MyProject.Forms.frmCautareAvansata)
        f.ToolStripTextBox1.SelectedIndex = f.ToolStripTextBox1.Items.IndexOf("Aviz")
        f.ToolStripTextBox3.Text = "Cautare Unsprezece"
        f.ToolStripButton195.PerformClick()
        ' One grid row per inserted line, so the search found this note's 11 lines and nothing
        ' else.
        Assert.Equal(11, f.DataGridView1.Rows.Count)
        ' ToolStripButton198 opens the print form, whose ToolStripButton1 prints. The result is
        ' filtered on the buyer name.
        Dim sText = Tipareste(Of frmCautareAvansataAvizeTip)(Sub() f.ToolStripButton198.PerformClick(), Sub(p) p.ToolStripButton1.PerformClick(), "Cautare Unsprezece")
        f.Close()
        Assert.Contains("Pagina 1 din 1", sText)
        ' Exactly one "Pagina N din" match is allowed. An overflow to a second page, or a blank
        ' page after the first, would give two matches.
        Assert.Equal(1, Text.RegularExpressions.Regex.Matches(sText, "Pagina \d+ din").Count)
    End Sub
End Class
