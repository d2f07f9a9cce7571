''' <summary>
''' Holds a point, a facing side and a detail string, all set by the constructor; fabLocation and
''' fabDirection are public fields callers may overwrite, while the detail and the starting side
''' stay read-only.
''' </summary>
Friend Class DXFFab

    Public fabLocation As System.Drawing.PointF
    Public fabDirection As side
    Private _fabDetail As String

    Public Sub New(location As System.Drawing.PointF, direction As side, detail As String)
        fabLocation = location
        fabDirection = direction
        _fabDetail = detail
        ' Set only here, so OriginalSide still gives the constructor's side after rotation has
        ' changed fabDirection.
        _origSide = direction

    End Sub

    Public ReadOnly Property fabDetail As String
        Get
            Return _fabDetail
        End Get
    End Property


    Private _origSide As side

    Public ReadOnly Property OriginalSide() As side
        Get
            Return _origSide
        End Get
    End Property

    ''' <summary>
    ''' Values are implicit, so bottom, left, top and right are 0 to 3 and clipped is 4.
    ''' </summary>
    Enum side
        bottom
        left
        top
        right
        clipped
    End Enum

End Class
