Imports System.Drawing.Printing

''' <summary>
''' Controlerul cu care formele de previzualizare tiparesc la imprimanta: cel standard (sub Mono,
''' previzualizarea isi lasa controlerul ei pe document). Formele deseneaza pagina in sutimi de inch,
''' ca pe ecran; sub Mono imprimanta deseneaza in puncte (1/72 inch) si textul nu urmeaza conversia
''' unitatilor, asa ca pagina se deseneaza in puncte scalate cu 72/100: liniile si textul ies la aceeasi
''' marime si in acelasi loc ca in previzualizare.
''' </summary>
Public Class ControlerTiparire
    Inherits StandardPrintController

    Public Overrides Function OnStartPage(ByVal document As PrintDocument, ByVal e As PrintPageEventArgs) As Graphics
        Dim g As Graphics = MyBase.OnStartPage(document, e)
        If Type.GetType("Mono.Runtime") IsNot Nothing Then
            g.PageUnit = GraphicsUnit.Point
            ' Mono da aceeasi Graphics fiecarei pagini: scara se pune din nou, nu peste cea a paginii dinainte
            g.ResetTransform()
            g.ScaleTransform(0.72F, 0.72F)
        End If
        Return g
    End Function
End Class
