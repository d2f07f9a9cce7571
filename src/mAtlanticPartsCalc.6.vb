Partial Module mAtlanticPartsCalc
    Private _H_Post As List(Of cutInfo)
    Private _AD_Post As List(Of cutInfo)
    Private _35_Post As List(Of cutInfo)
    Private _90_Snap As List(Of cutInfo)
    Private _S_Jamb As List(Of cutInfo)
    Private _S_Fill As List(Of cutInfo)

    ''' <summary>
    ''' Shop text for a miter value: "", "0", "90H" and "-90H" are square cuts and give "". A
    ''' negative angle becomes "Reverse" plus its magnitude; a trailing H or V is kept.
    ''' </summary>
    Private Function miterInstruction(ByVal val As String) As String
        If val = "" Or val = "0" Or val = "90H" Or val = "-90H" Or IsNothing(val) Then Return ""
        Dim h As Single = 0
        Dim x As String = ""
        If Right(val, 1) = "H" Or Right(val, 1) = "V" Then
            h = Left(val, Len(val) - 1)
            x = Right(val, 1)
        Else
            h = CSng(val)
        End If
        Return IIf(h < 0, "Reverse ", "") & Frac(Math.Abs(h)) & x & " deg"
    End Function

#Region " neighbouring panels "
    Private Function sidePanel(panel As PanelDims, offset As Integer) As PanelDims
        If panel Is Nothing Then Return Nothing
        Dim i As Integer = panel.pIndex + offset
        If i < 0 Or i > 2 Then Return Nothing
        If panel.pLocation = iLoc.iLeft Then Return LeftPanel(i)
        Return RightPanel(i)
    End Function
    Private Function doorSidePanel(loc As iLoc) As PanelDims
        Return IIf(loc = iLoc.iLeft, LeftPanel(0), RightPanel(0))
    End Function

    Private Function nextToDoorIsReturn(loc As iLoc) As Boolean
        Dim p = doorSidePanel(loc)
        Return p IsNot Nothing AndAlso p.pAngle <> 0
    End Function
    Private Function nextToDoorIsInline(loc As iLoc) As Boolean
        Dim p = doorSidePanel(loc)
        Return p IsNot Nothing AndAlso p.pAngle = 0
    End Function
    Private Function nextToDoorIsFullHeight(loc As iLoc) As Boolean
        Dim p = doorSidePanel(loc)
        Return p IsNot Nothing AndAlso isFullheightPanel(p.pType)
    End Function
    ''' <summary>
    ''' The panel beside the door is an angled wall return (panel type AngledWall).
    ''' </summary>
    Private Function nextToDoorIsAngWallRtn(loc As iLoc) As Boolean
        Dim p = doorSidePanel(loc)
        Return p IsNot Nothing AndAlso p.pType = panelTypes.AngledWall
    End Function

    Private Function nextPanelIsReturn(panel As PanelDims) As Boolean
        Dim n = sidePanel(panel, 1)
        Return n IsNot Nothing AndAlso n.pAngle <> 0
    End Function
    Private Function nextPanelIsInline(panel As PanelDims) As Boolean
        Dim n = sidePanel(panel, 1)
        Return n IsNot Nothing AndAlso n.pAngle = 0
    End Function
    Private Function nextPanelIsFullHeight(panel As PanelDims) As Boolean
        Dim n = sidePanel(panel, 1)
        Return n IsNot Nothing AndAlso isFullheightPanel(n.pType)
    End Function
    Private Function nextPanelIsAngWallRtn(panel As PanelDims) As Boolean
        Dim n = sidePanel(panel, 1)
        Return n IsNot Nothing AndAlso n.pType = panelTypes.AngledWall
    End Function
    Private Function nextPanelIsADJ(panel As PanelDims) As Boolean
        Dim n = sidePanel(panel, 1)
        Return n IsNot Nothing AndAlso n.pADJ
    End Function
    Private Function prevPanelIsFullHeight(panel As PanelDims) As Boolean
        Dim p = sidePanel(panel, -1)
        Return p IsNot Nothing AndAlso isFullheightPanel(p.pType)
    End Function
    ''' <summary>
    ''' The previous panel's second height meets this panel's height.
    ''' </summary>
    Private Function prevPanelIsSameHeight(panel As PanelDims) As Boolean
        Dim p = sidePanel(panel, -1)
        Return p IsNot Nothing AndAlso panel.pHeight = p.pHeight2
    End Function
    ''' <summary>
    ''' This panel's second height meets the next panel's height; a notch panel never does.
    ''' </summary>
    Private Function nextPanelIsSameHeight(panel As PanelDims) As Boolean
        Dim n = sidePanel(panel, 1)
        Return n IsNot Nothing AndAlso panel.pHeight2 = n.pHeight AndAlso Not isNotchPanel(panel.pType)
    End Function
#End Region

End Module
