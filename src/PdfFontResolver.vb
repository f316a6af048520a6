Imports PdfSharp.Fonts

'Fonturile exporturilor PDF: PDFsharp 6 nu gaseste singur fonturile sistemului pe Linux, asa ca le primeste de aici,
'din fisierele TTF ale pachetului fonts-liberation; Liberation Sans tine locul lui Arial, singurul font cerut de program
Friend Class PdfFontResolver
    Implements IFontResolver

    Private Const sDirector As String = "/usr/share/fonts/truetype/liberation/"

    Public Function ResolveTypeface(ByVal familyName As String, ByVal isBold As Boolean, ByVal isItalic As Boolean) As FontResolverInfo Implements IFontResolver.ResolveTypeface
        Dim sStil As String = IIf(isBold, "Bold", "") & IIf(isItalic, "Italic", "")
        If sStil = "" Then sStil = "Regular"
        Return New FontResolverInfo("LiberationSans-" & sStil)
    End Function

    Public Function GetFont(ByVal faceName As String) As Byte() Implements IFontResolver.GetFont
        Return System.IO.File.ReadAllBytes(sDirector & faceName & ".ttf")
    End Function
End Class
