Imports System.Drawing.Printing

''' <summary>
''' Controlerul cu care formele de previzualizare tiparesc la imprimanta: cel standard (sub Mono,
''' previzualizarea isi lasa controlerul ei pe document). Formele deseneaza pagina in sutimi de inch,
''' ca pe ecran; sub Mono imprimanta deseneaza in puncte (1/72 inch), asa ca pagina se scaleaza cu
''' 72/100 ca sa iasa la aceeasi marime si sa incapa pe foaie.
''' </summary>
Public Class ControlerTiparire
    Inherits StandardPrintController

    Public Overrides Function OnStartPage(ByVal document As PrintDocument, ByVal e As PrintPageEventArgs) As Graphics
        Dim g As Graphics = MyBase.OnStartPage(document, e)
        If Type.GetType("Mono.Runtime") IsNot Nothing Then g.ScaleTransform(0.72F, 0.72F)
        Return g
    End Function
End Class
