Namespace My

    Partial Friend Class MyApplication

        Private Sub MyApplication_Startup(sender As Object, e As ApplicationServices.StartupEventArgs) Handles Me.Startup
            ' PDFsharp takes its fonts from the resolver, set once before the first font is made.
            PdfSharp.Fonts.GlobalFontSettings.FontResolver = New PdfFontResolver()
        End Sub

    End Class

End Namespace
