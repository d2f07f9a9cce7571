''' <summary>
''' Units and angles shared by the 3-D preview (m3dPanel, m3dShower).
''' </summary>
Public Module m3dGlobal
    ''' <summary>
    ''' Model units per inch; m3dPanel sizes its hinge, clamp and channel blocks with the same 35.
    ''' </summary>
    Public Const ModelScale As Single = 35

    ''' <summary>
    ''' Inches to model units, e.g. 36 gives 1260.
    ''' </summary>
    Public Function sc(ByVal inches As Single) As Single
        Return inches * ModelScale
    End Function

    ''' <summary>
    ''' Degrees to radians for Math.Sin and Math.Cos.
    ''' </summary>
    Public Function cDegrees(ByVal degrees As Single) As Double
        Return degrees * Math.PI / 180
    End Function
End Module
