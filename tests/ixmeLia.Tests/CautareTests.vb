Imports ixmeLia.My

'Bara de cautare a listelor (butonul Caută): casutele ei au loc de scris
<Collection("Database")>
Public Class CautareTests

    Private ReadOnly db As DatabaseFixture

    Public Sub New(fixture As DatabaseFixture)
        db = fixture
        General.sUtilizatorCurent = "admin"
    End Sub

    <Fact>
    Public Sub SearchBarBoxesOfEveryListHaveRoomToType()
        Ui.Reset()
        For Each f As Form In New Form() {MyProject.Forms.frmClienti, MyProject.Forms.frmFurnizori, MyProject.Forms.frmContacte, MyProject.Forms.frmDelegati,
                                          MyProject.Forms.frmAngajati, MyProject.Forms.frmPS, MyProject.Forms.frmConturi, MyProject.Forms.frmUtilizatori, MyProject.Forms.frmJurnalActivitate}
            Deschide(f)
            CType(f.Controls.Find("ToolStrip1", True)(0), ToolStrip).Items("ToolStripButton12").PerformClick()
            Application.DoEvents()
            For Each t In CType(f.Controls.Find("ToolStrip2", True)(0), ToolStrip).Items.OfType(Of ToolStripTextBox)()
                Assert.True(t.Width >= 40, f.Name & "." & t.Name & " are latimea " & t.Width)
            Next
            f.Close()
        Next
        Assert.Empty(Ui.Messages)
    End Sub
End Class
