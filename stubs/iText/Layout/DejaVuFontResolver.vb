' Font source for PDFsharp (stand-in for iText's built-in fonts): Debian's DejaVu Sans (fonts-dejavu-core).
Imports System.IO
Imports PdfSharp.Fonts

Namespace Layout

    ''' <summary>
    ''' Every family asked for is drawn in DejaVu Sans; bold has its own file, italic is simulated.
    ''' </summary>
    Friend Class DejaVuFontResolver
        Implements IFontResolver

        Private Const FontFolder As String = "/usr/share/fonts/truetype/dejavu"

        Public Function ResolveTypeface(ByVal familyName As String, ByVal bold As Boolean, ByVal italic As Boolean) As FontResolverInfo Implements IFontResolver.ResolveTypeface
            Return New FontResolverInfo(If(bold, "DejaVuSans-Bold", "DejaVuSans"), False, italic)
        End Function

        Public Function GetFont(ByVal faceName As String) As Byte() Implements IFontResolver.GetFont
            Return File.ReadAllBytes(Path.Combine(FontFolder, faceName & ".ttf"))
        End Function
    End Class

End Namespace
