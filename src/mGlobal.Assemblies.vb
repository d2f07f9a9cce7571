Partial Module mGlobal
    ''' <summary>Most units one configuration may hold (the quantity boxes take two digits).</summary>
    Public Const qtyLimit As Integer = 99

    ''' <summary>The unit's powder coat assembly: its first assembly named "-PCL", or an empty BOM.</summary>
    Public Function PowderCoatBom(ByVal bom As qeBOM, ByVal location As String) As qeBOM
        If bom IsNot Nothing Then
            For i As Integer = 0 To bom.BomItemCount - 1
                If bom(i).Name.Contains("-PCL") Then Return bom(i)
            Next
        End If
        Return New qeBOM("", "")
    End Function

    ''' <summary>Part number of the unit's powder coat assembly, "" when it has none.</summary>
    Public Function PowderCoatAssembly(ByVal serial As String) As String
        Return PowderCoatBom(loadBOM(serial), "").Name
    End Function

    ''' <summary>Part number under which the ripped parts of a unit are logged and transferred.</summary>
    Public Function RippedAssembly(ByVal serial As String) As String
        Return $"{serial}-RIP"
    End Function

    ''' <summary>
    ''' The lines of every assembly of the unit that are ripped (instruction or section naming a
    ''' rip), under the unit's ripped assembly.
    ''' </summary>
    Public Function rippedBom(ByVal serial As String, ByVal bom As qeBOM) As qeBOM
        Dim rip As New qeBOM(RippedAssembly(serial), "Ripped Parts", 1, "", If(bom Is Nothing, 1, bom.Qty))
        If bom Is Nothing Then Return rip
        For s As Integer = 0 To bom.BomItemCount - 1
            For p As Integer = 0 To bom(s).ItemCount - 1
                If bom(s)(p).instruction.ToLower.Contains("rip") OrElse bom(s)(p).section.ToLower.Contains("rip") Then rip.AddBomItemToBom(bom(s)(p))
            Next
        Next
        Return rip
    End Function

    ''' <summary>Rounds up to the next whole number, e.g. 1.2 gives 2 and 2 stays 2.</summary>
    Public Function RoundUpWhole(ByVal value As Double) As Integer
        Return CInt(Math.Ceiling(Math.Round(value, 4)))
    End Function

    ''' <summary>
    ''' The rows of a (row, column) array sorted by the given columns in turn, as text, descending
    ''' when descending is set.
    ''' </summary>
    Public Function Sort2DimArray(ByVal data(,) As String, ByVal descending As Boolean, ByVal ParamArray cols() As Integer) As String(,)
        Dim n As Integer = UBound(data, 1) + 1, w As Integer = UBound(data, 2) + 1
        Dim rows As New List(Of String())
        For r As Integer = 0 To n - 1
            Dim row(w - 1) As String
            For c As Integer = 0 To w - 1
                row(c) = data(r, c)
            Next
            rows.Add(row)
        Next
        Dim cmp As Comparison(Of String()) = Function(a, b)
                                                 For Each c In cols
                                                     Dim k As Integer = String.Compare(a(c), b(c), StringComparison.OrdinalIgnoreCase)
                                                     If k <> 0 Then Return IIf(descending, -k, k)
                                                 Next
                                                 Return 0
                                             End Function
        Dim sorted = rows.OrderBy(Function(x) x, Comparer(Of String()).Create(cmp)).ToList
        Dim out(n - 1, w - 1) As String
        For r As Integer = 0 To n - 1
            For c As Integer = 0 To w - 1
                out(r, c) = sorted(r)(c)
            Next
        Next
        Return out
    End Function
End Module
