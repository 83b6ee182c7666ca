Imports PdfSharp.Fonts

''' <summary>
''' Serves the report's font families to PDFsharp from the Liberation fonts (Debian's
''' fonts-liberation): Arial and Verdana as Liberation Sans, TimesRoman as Liberation Serif,
''' regular and bold. PDFsharp's own lookup goes through Windows' GDI, which Mono lacks.
''' </summary>
Public Class ReportFontResolver
    Implements IFontResolver

    Private Const Folder As String = "/usr/share/fonts/truetype/liberation/"

    Public Function ResolveTypeface(familyName As String, isBold As Boolean, isItalic As Boolean) As FontResolverInfo Implements IFontResolver.ResolveTypeface
        Dim face As String = If(familyName.StartsWith("Times", StringComparison.OrdinalIgnoreCase), "LiberationSerif", "LiberationSans")
        Return New FontResolverInfo(face & If(isBold, "-Bold", "-Regular"))
    End Function

    Public Function GetFont(faceName As String) As Byte() Implements IFontResolver.GetFont
        Return IO.File.ReadAllBytes(Folder & faceName & ".ttf")
    End Function
End Class
