Partial Public Class frmFacturaAdd
    Inherits System.Windows.Forms.Form

    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox
    Friend WithEvents DataGridView3 As System.Windows.Forms.DataGridView

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If DataGridView3.Rows.Count = 0 Then
            ' 48 + 0 shows an exclamation icon with only an OK button.
            MsgBox("Lista cu produse/servicii este goală!", 48 + 0, "Atenţie!")
        Else
            ' 4 + 32 shows Yes/No buttons with a question icon; only Yes removes the row.
            If MsgBox("Doriţi să ştergeţi produsul/serviciul '" & DataGridView3.SelectedCells.Item(0).Value.ToString & "'?", 4 + 32, "Şterge") = MsgBoxResult.Yes Then
                Me.DataGridView3.Rows.Remove(DataGridView3.CurrentRow)
                ' Runs after the removal so the totals cover only the remaining rows.
                CalculeazaTotaluri(ComboBox1, DataGridView3, Label24, Label21, Label26)
            Else
                ' do nothing
            End If
        End If
    End Sub

End Class
