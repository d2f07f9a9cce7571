Module mStockGlass
    ''' <summary>
    ''' " - description" of a stock glass part (G- items of dbStockGlassList), "" when the tag is
    ''' not one of them.
    ''' </summary>
    Public Function getStock_Glass(ByVal tag As String) As String
        Dim lst(,) As String = dbStockGlassList()
        For r As Integer = 0 To UBound(lst, 1)
            If lst(r, 0) = tag.Trim Then Return " - " & lst(r, 1)
        Next
        Return ""
    End Function
End Module
