Public Class Resizer
    ''' <summary>
    ''' Holds percentage values alongside original sizes; as a Structure, a copy is returned when
    ''' read from the dictionary, so it must be stored back after changes.
    ''' </summary>
    Private Structure ControlInfo
        Dim name As String
        Dim parentName As String
        Dim leftOffsetPercent As Double
        Dim topOffsetPercent As Double
        Dim heightPercent As Double
        Dim originalHeight As Integer
        Dim originalWidth As Integer
        Dim widthPercent As Double
        Dim originalFontSize As Single
    End Structure

    ''' <summary>
    ''' Created with each instance, so it starts empty rather than Nothing; each String key maps to
    ''' at most one ControlInfo.
    ''' </summary>
    Private ctrlDict As Dictionary(Of String, ControlInfo) = New Dictionary(Of String, ControlInfo)

    Public Sub FindAllControls(ThisCtrl As Control)
    End Sub

    Public Sub ResizeAllControls(ThisCtrl As Control)
    End Sub

End Class
