''' <summary>
''' Fits a least-squares line to yValues placed at x = 0, 1, ..., N-1, returning slope and intercept
''' through ByRef parameters.
''' </summary>
Friend Class trendline

    Public Shared Sub CalculateLinearTrend(ByVal yValues As List(Of Double), ByRef slope As Double, ByRef intercept As Double)
        Dim N% = yValues.Count
        Dim xValues As List(Of Double) = (From i As Integer In Enumerable.Range(0, N) Select CDbl(i)).ToList()
        Dim Sx As Double = xValues.Sum()
        Dim Sy As Double = yValues.Sum()
        Dim Sxy As Double = xValues.Zip(yValues, Function(x, y) x * y).Sum()
        Dim Sxx As Double = xValues.Select(Function(x) x * x).Sum()
        Dim d As Double = N * Sxx - Sx * Sx

        ' d is zero only for fewer than two points. For example, y = {1, 3, 5} gives d = 6, slope
        ' = 2 and intercept = 1.
        If d = 0.0 Then
            slope = Double.NaN
            intercept = Double.NaN
        Else
            slope = (N * Sxy - Sx * Sy) / d
            intercept = (Sy - slope * Sx) / N
        End If
    End Sub

End Class
