Partial Module mDataSQL
    ''' <summary>
    ''' Marks the names of BOMs made while working on the development database, so that they are
    ''' told apart from production ones ("" on production).
    ''' </summary>
    Public Function D() As String
        Return IIf(Dev, "-DEV", "")
    End Function
End Module
