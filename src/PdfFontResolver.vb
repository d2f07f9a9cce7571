Imports System.IO
Imports PdfSharp.Fonts

''' <summary>
''' Gives PDFsharp the font files for the faces that the PDFs use, since under Mono it cannot get
''' them from GDI. Arial, Microsoft Sans Serif and Times New Roman take their metric twins from
''' Debian's fonts-liberation, Verdana and Tahoma take DejaVu Sans (fonts-dejavu); any other face, or
''' a face whose file is missing, takes Liberation Sans. Set once, before the first XFont is made.
''' </summary>
Public Class PdfFontResolver
    Implements IFontResolver

    Private Shared ReadOnly fontDirs() As String = {"/usr/share/fonts/truetype/liberation", "/usr/share/fonts/truetype/dejavu"}

    ' File names (without .ttf) for regular, bold, italic and bold italic.
    Private Shared ReadOnly faces As New Dictionary(Of String, String())(StringComparer.OrdinalIgnoreCase) From {
        {"Arial", {"LiberationSans-Regular", "LiberationSans-Bold", "LiberationSans-Italic", "LiberationSans-BoldItalic"}},
        {"Microsoft Sans Serif", {"LiberationSans-Regular", "LiberationSans-Bold", "LiberationSans-Italic", "LiberationSans-BoldItalic"}},
        {"Times New Roman", {"LiberationSerif-Regular", "LiberationSerif-Bold", "LiberationSerif-Italic", "LiberationSerif-BoldItalic"}},
        {"Verdana", {"DejaVuSans", "DejaVuSans-Bold", "DejaVuSans-Oblique", "DejaVuSans-BoldOblique"}},
        {"Tahoma", {"DejaVuSansCondensed", "DejaVuSansCondensed-Bold", "DejaVuSansCondensed-Oblique", "DejaVuSansCondensed-BoldOblique"}}}

    Public Function ResolveTypeface(familyName As String, isBold As Boolean, isItalic As Boolean) As FontResolverInfo Implements IFontResolver.ResolveTypeface
        Dim style As Integer = If(isBold, 1, 0) + If(isItalic, 2, 0)
        Dim names() As String = Nothing
        If Not faces.TryGetValue(familyName, names) OrElse findFont(names(style)) Is Nothing Then names = faces("Arial")
        Return New FontResolverInfo(names(style))
    End Function

    Public Function GetFont(faceName As String) As Byte() Implements IFontResolver.GetFont
        Dim file As String = findFont(faceName)
        If file Is Nothing Then Throw New FileNotFoundException("Font file not found: " & faceName & ".ttf (install fonts-liberation)")
        Return IO.File.ReadAllBytes(file)
    End Function

    Private Shared Function findFont(faceName As String) As String
        For Each dir As String In fontDirs
            Dim file As String = Path.Combine(dir, faceName & ".ttf")
            If IO.File.Exists(file) Then Return file
        Next
        Return Nothing
    End Function

End Class
