' Builds four-corner 3D quads for hinge plates, jambs, strikes, pivots, rails and frames, and
' answers yes/no and count questions about the current shower's panels. SetHingeBlocks walks each
' hinge of one panel. It grows the shower's block array through createBlock, then fills each new
' block with a set…Points routine. Those routines project a width into X and Z through angleX and
' angleZ. The query functions read shared module state: Shower.pDims, LeftPanel, RightPanel,
' optTransom, atWall, atTop, atBtm, noDoor, optCustDoor and egExtra. Several of them wrap their
' loop in a Try that swallows any exception, so they return False instead.
Option Compare Binary
Option Explicit On
Imports QE_Creator.m3dGlobal
Imports QE_Creator.m3dShower
Imports QE_Creator.mGlobal
Imports QE_Creator.mShowerUnit
Imports QE_Creator.mPacific
Imports QE_Creator.mEuroGlide
Imports System
Imports Microsoft.VisualBasic
Imports System.Drawing
Imports PdfSharp
Imports PdfSharp.Drawing
Imports PdfSharp.Pdf
Imports PdfSharp.Fonts

Partial Public Module m3dPanel
    ''' <summary>
    ''' Holds a viewer's canvas size, position (X, Y, Z), rotation (rx, ry, rz), field-of-view
    ''' distance and a bitmap with two Graphics objects; only the empty constructor is defined here.
    ''' </summary>
    Public Class tCamera
        Public PictureBoxName As String
        Public cWidth As Long
        Public cHeight As Long

        Public X As Single
        Public Y As Single
        Public Z As Single

        Public rx As Single
        Public ry As Single
        Public rz As Single

        'Handle to bitmap do't make Buffer ever visible
        Public Bmp As Bitmap
        Public GBuf As Graphics
        Public Hdl As Graphics

        Public FOV As Long 'Field Of View distance

        Public Sub New()
        End Sub
    End Class
    ''' <summary>
    ''' For each hinge, it runs twice (x = 0 and 1), and x becomes the index that puts the two
    ''' copies at depth +10 and -10. Each pass may add a jamb block and a strike block, and always
    ''' adds one plate block, so the shower's block array grows by one to three entries per pass.
    ''' </summary>
    Public Sub SetHingeBlocks(ByRef ishower As tShower, ByRef ipanel As PanelDims)
        Dim offset As Single
        Dim py As Single
        Dim blk As Int32
        With ipanel
            For h As Int32 = 0 To UBound(.mHinges)
                ' Puts the hinge centre at the offset. With mHingeOffset * mScale = 100 and hngH =
                ' 20, offset is 110. From the top, the plate spans top-110 to top-90. From the
                ' bottom, py is Y+90 and the plate spans Y+90 to Y+110.
                offset = (.mHinges(h).mHingeOffset * mScale) + hngH / 2
                For x As Int32 = 0 To 1 'always two hinges top/bottom
                    ' The jamb block is built at the hinge edge. It starts at the panel top and
                    ' runs down the full scaled height.
                    If ishower.Jamb Then
                        blk = createBlock(ishower)
                        py = .thispos.Y + sc(.pHeight)
                        If .mHinges(h).mHingeLocation = PanelEdges.LeftEdge Then setJambPoints(ishower.block(blk), .thispos.X, py, .tAngle, LeftRight.pL, x, sc(.pHeight))
                        If .mHinges(h).mHingeLocation = PanelEdges.RightEdge Then setJambPoints(ishower.block(blk), .thispos.X + sc(.pWidth), py, .tAngle, LeftRight.pr, x, sc(.pHeight))
                    End If
                    ' The strike block goes on the edge opposite the hinge. Left and right are
                    ' swapped compared with the jamb case.
                    If ishower.Strike Then
                        blk = createBlock(ishower)
                        py = .thispos.Y + sc(.pHeight)
                        If .mHinges(h).mHingeLocation = PanelEdges.RightEdge Then setJambPoints(ishower.block(blk), .thispos.X, py, .tAngle, LeftRight.pL, x, sc(.pHeight))
                        If .mHinges(h).mHingeLocation = PanelEdges.LeftEdge Then setJambPoints(ishower.block(blk), .thispos.X + sc(.pWidth), py, .tAngle, LeftRight.pr, x, sc(.pHeight))
                    End If
                    'Plates
                    blk = createBlock(ishower)
                    ' The plate block is created before this test, so a hinge offset from any
                    ' other edge still adds a block that this routine never fills. When several of
                    ' the If tests below match, the last matching call sets the block, because
                    ' each setHingePoints call redims its arrays.
                    If .mHinges(h).mOffsetFrom = PanelEdges.TopEdge Then
                        py = .thispos.Y + sc(.pHeight) - offset
                        If (.mHinges(h).mHingeLocation = PanelEdges.LeftEdge Or .pLocation = iLoc.iRight) And Not .pType = panelTypes.Door1 Then
                            setHingePoints(ishower.block(blk), .thispos.X, py, .tAngle, LeftRight.pL, x)
                        End If
                        If (.mHinges(h).mHingeLocation = PanelEdges.RightEdge Or .pLocation = iLoc.iLeft) And Not .pType = panelTypes.Door2 Then
                            setHingePoints(ishower.block(blk), -.thispos.X, py, .tAngle, LeftRight.pr, x)
                        End If
                        ' Door1 and Door2 plates are set one scaled panel width left or right of
                        ' the panel's X position.
                        If .pType = panelTypes.Door1 Then setHingePoints(ishower.block(blk), .thispos.X - sc(.pWidth), py, .tAngle, LeftRight.pL, x)
                        If .pType = panelTypes.Door2 Then setHingePoints(ishower.block(blk), .thispos.X + sc(.pWidth), py, .tAngle, LeftRight.pr, x)
                    ElseIf .mHinges(h).mOffsetFrom = PanelEdges.BtmEdge Then
                        py = .thispos.Y + offset - hngH
                        If (.mHinges(h).mHingeLocation = PanelEdges.LeftEdge Or .pLocation = iLoc.iRight) And Not .pType = panelTypes.Door1 Then
                            setHingePoints(ishower.block(blk), .thispos.X, py, .tAngle, LeftRight.pL, x)
                        End If
                        If (.mHinges(h).mHingeLocation = PanelEdges.RightEdge Or .pLocation = iLoc.iLeft) And Not .pType = panelTypes.Door2 Then
                            setHingePoints(ishower.block(blk), -.thispos.X, py, .tAngle, LeftRight.pr, x)
                        End If
                        If .pType = panelTypes.Door1 Then setHingePoints(ishower.block(blk), .thispos.X - sc(.pWidth), py, .tAngle, LeftRight.pL, x)
                        If .pType = panelTypes.Door2 Then setHingePoints(ishower.block(blk), .thispos.X + sc(.pWidth), py, .tAngle, LeftRight.pr, x)
                    End If
                Next x
            Next h
        End With
    End Sub
    ''' <summary>
    ''' Grows ishower.block by one slot and keeps the existing entries. It returns the new last
    ''' index; for example, with UBound 4 it returns 5. Callers fill that slot next.
    ''' </summary>
    Private Function createBlock(ByRef ishower As tShower) As Int32
        Dim uB As Int32
        uB = UBound(ishower.block) + 1
        ReDim Preserve ishower.block(uB)
        Return uB
    End Function
    '
    Private Sub setPivotPoints(ByRef block As array3D, xstart As Single, ystart As Single, angle As Single, LR As LeftRight, index As Int32)
        ' setPivotPoints builds a quad of pivW by pivH. Corner 0 is at the start, 1 is raised by
        ' the height, 2 is raised and moved across by the projected width, and 3 is moved across
        ' at the start height. Index 0 puts it at depth +10 and any other index at -10.
        Dim t As Int32
        If index = 0 Then t = 10 Else t = -10
        ReDim block.X(3)
        ReDim block.Y(3)
        ReDim block.Z(3)
        ' The ±10 shift also moves X only when the angle is exactly 90 or -90. There the cosine
        ' term nearly vanishes, so X alone would leave the two copies on top of each other.
        block.X(0) = xstart + IIf(Math.Abs(angle) = 90, t, 0)
        block.Y(0) = ystart
        ' Z does not take a starting depth. It is the sine part of the distance along the panel
        ' (zero for corners 0 and 1) plus the ±10 offset.
        block.Z(0) = angleZ(0, angle) + t
        block.X(1) = xstart + IIf(Math.Abs(angle) = 90, t, 0)
        block.Y(1) = ystart + pivH
        block.Z(1) = angleZ(0, angle) + t
        block.X(2) = xstart + (angleX(pivW, angle) * LR) + IIf(Math.Abs(angle) = 90, t, 0)
        block.Y(2) = ystart + pivH
        block.Z(2) = angleZ(pivW, angle) + t
        block.X(3) = xstart + (angleX(pivW, angle) * LR) + IIf(Math.Abs(angle) = 90, t, 0)
        block.Y(3) = ystart
        block.Z(3) = angleZ(pivW, angle) + t
    End Sub
    ''' <summary>
    ''' Same four-corner layout as setPivotPoints, but sized hngW by hngH. LR multiplies the
    ''' projected X width to choose which way the plate extends.
    ''' </summary>
    Private Sub setHingePoints(ByRef block As array3D, xstart As Single, ystart As Single, angle As Single, LR As LeftRight, index As Int32)
        Dim t As Int32
        If index = 0 Then t = 10 Else t = -10
        ReDim block.X(3)
        ReDim block.Y(3)
        ReDim block.Z(3)
        block.X(0) = xstart + IIf(Math.Abs(angle) = 90, t, 0)
        block.Y(0) = ystart
        block.Z(0) = angleZ(0, angle) + t

        block.X(1) = xstart + IIf(Math.Abs(angle) = 90, t, 0)
        block.Y(1) = ystart + hngH
        block.Z(1) = angleZ(0, angle) + t

        block.X(2) = xstart + (angleX(hngW, angle) * LR) + IIf(Math.Abs(angle) = 90, t, 0)
        block.Y(2) = ystart + hngH
        block.Z(2) = angleZ(hngW, angle) + t

        block.X(3) = xstart + (angleX(hngW, angle) * LR) + IIf(Math.Abs(angle) = 90, t, 0)
        block.Y(3) = ystart
        block.Z(3) = angleZ(hngW, angle) + t
    End Sub
    ''' <summary>
    ''' A rail quad runs vertically by yt and horizontally by wd. Index 0 gives depth +10, index 2
    ''' gives +20, and any other index gives -10.
    ''' </summary>
    Private Sub setRailPoints(ByRef block As array3D, xstart As Single, ystart As Single, angle As Single, UD As UpDown, index As Int32, wd As Single, Optional Size As Int32 = -40)
        Dim xt As Int32, yt As Single
        If index = 0 Then xt = 10 Else xt = -10
        If index = 2 Then xt = 20
        ' With the default Size of -40 and UD not pD, yt is -40, so corner 1 sits 40 above ystart.
        ' With pD, yt is 40 and the rail extends 40 below.
        yt = Size
        If UD = UpDown.pD Then yt = -yt
        ReDim block.X(3)
        ReDim block.Y(3)
        ReDim block.Z(3)

        block.X(0) = xstart + IIf(Math.Abs(angle) = 90, xt, 0)
        block.Y(0) = ystart
        block.Z(0) = angleZ(0, angle) + xt

        block.X(1) = xstart + IIf(Math.Abs(angle) = 90, xt, 0)
        block.Y(1) = ystart - yt
        block.Z(1) = angleZ(0, angle) + xt

        ' The projected width is subtracted here, while the other point routines add it, so the UD
        ' multiplier's sign runs the other way.
        block.X(2) = xstart - (angleX(wd, angle) * UD) + IIf(Math.Abs(angle) = 90, xt, 0)
        block.Y(2) = ystart - yt
        block.Z(2) = angleZ(wd, angle) + xt

        block.X(3) = xstart - (angleX(wd, angle) * UD) + IIf(Math.Abs(angle) = 90, xt, 0)
        block.Y(3) = ystart
        block.Z(3) = angleZ(wd, angle) + xt
    End Sub
    ''' <summary>
    ''' A frame quad hangs down by ht from ystart. Its width is size, negated for the left side: the
    ''' default -40 becomes 40 for pL and stays -40 otherwise. The result is then multiplied by LR.
    ''' </summary>
    Private Sub setFramePoints(ByRef block As array3D, xstart As Single, ystart As Single, angle As Single, LR As LeftRight, index As Int32, ht As Single, Optional size As Int32 = -40)
        Dim t As Int32, w As Single
        If index = 0 Then t = 10 Else t = -10
        w = size
        If LR = LeftRight.pL Then w = -w
        ReDim block.X(3)
        ReDim block.Y(3)
        ReDim block.Z(3)
        block.X(0) = xstart + IIf(Math.Abs(angle) = 90, t, 0)
        block.Y(0) = ystart
        block.Z(0) = angleZ(0, angle) + t
        block.X(1) = xstart + IIf(Math.Abs(angle) = 90, t, 0)
        block.Y(1) = ystart - ht
        block.Z(1) = angleZ(0, angle) + t
        block.X(2) = xstart + (angleX(w, angle) * LR) + IIf(Math.Abs(angle) = 90, t, 0)
        block.Y(2) = ystart - ht
        block.Z(2) = angleZ(w, angle) + t
        block.X(3) = xstart + (angleX(w, angle) * LR) + IIf(Math.Abs(angle) = 90, t, 0)
        block.Y(3) = ystart
        block.Z(3) = angleZ(w, angle) + t
    End Sub
    ''' <summary>
    ''' Like setFramePoints, but with a fixed width of -35 and no size or side negation. Only LR
    ''' sets the direction.
    ''' </summary>
    Private Sub setJambPoints(ByRef block As array3D, xstart As Single, ystart As Single, angle As Single, LR As LeftRight, index As Int32, ht As Single)
        Dim t As Int32, w As Single
        If index = 0 Then t = 10 Else t = -10
        w = -35
        ReDim block.X(3)
        ReDim block.Y(3)
        ReDim block.Z(3)
        block.X(0) = xstart + IIf(Math.Abs(angle) = 90, t, 0)
        block.Y(0) = ystart
        block.Z(0) = angleZ(0, angle) + t
        block.X(1) = xstart + IIf(Math.Abs(angle) = 90, t, 0)
        block.Y(1) = ystart - ht
        block.Z(1) = angleZ(0, angle) + t
        block.X(2) = xstart + (angleX(w, angle) * LR) + IIf(Math.Abs(angle) = 90, t, 0)
        block.Y(2) = ystart - ht
        block.Z(2) = angleZ(w, angle) + t
        block.X(3) = xstart + (angleX(w, angle) * LR) + IIf(Math.Abs(angle) = 90, t, 0)
        block.Y(3) = ystart
        block.Z(3) = angleZ(w, angle) + t
    End Sub
    ''' <summary>
    ''' Depth component of a run of the given length at the given angle: the sine of the
    ''' cDegrees-converted angle times the distance.
    ''' </summary>
    Public Function angleZ(distance As Single, angle As Single) As Single
        Return Math.Sin(cDegrees(angle)) * distance
    End Function
    ''' <summary>
    ''' Horizontal component of the same run: the cosine of the converted angle times the distance.
    ''' </summary>
    Public Function angleX(distance As Single, angle As Single) As Single
        Return Math.Cos(cDegrees(angle)) * distance
    End Function
    ''' <summary>
    ''' Uses the complementary angle and keeps the sign of the input. An input of 30 becomes 60, and
    ''' -30 becomes -60. An input of 0 fails the &gt; 0 test, so it becomes -90.
    ''' </summary>
    Public Function angleXt(distance As Single, angle As Single) As Single 'get panel corner X when Pgr glide angle = z
        Dim ang As Single
        ang = 90 - Math.Abs(angle)
        ang = IIf(angle > 0, ang, -ang)
        Return Math.Cos(cDegrees(ang)) * distance
    End Function
    Public Function angleZt(distance As Single, angle As Single) As Single 'get panel corner Z when Pgr glide angle = z
        Dim ang As Single
        ang = 90 - Math.Abs(angle)
        ang = IIf(angle > 0, ang, -ang)
        Return Math.Sin(cDegrees(ang)) * distance
    End Function

    ''' <summary>
    ''' Returns True at the first entry of Shower.pDims with a non-zero angle. An exception such as
    ''' UBound on an unset array is swallowed, and the function then returns False, as it does when
    ''' no entry matches.
    ''' </summary>
    Public Function hasReturn() As Boolean
        Try
            For i = 0 To UBound(Shower.pDims)
                With Shower.pDims(i)
                    If Shower.pDims(i).pAngle <> 0 Then Return True
                End With
            Next i
        Catch ex As Exception

        End Try
    End Function
    ''' <summary>
    ''' True when any entry in Shower.pDims is not one of the three door types.
    ''' </summary>
    Public Function hasPanels() As Boolean
        Try
            For i = 0 To UBound(Shower.pDims)
                With Shower.pDims(i)
                    If Not isDoorPanel(.pType) Then Return True
                End With
            Next i
        Catch ex As Exception

        End Try
    End Function
    ''' <summary>
    ''' As hasPanels, but limited to entries located on the left.
    ''' </summary>
    Public Function hasPanelsL() As Boolean
        Try
            For i = 0 To UBound(Shower.pDims)
                With Shower.pDims(i)
                    If Not isDoorPanel(.pType) And .pLocation = iLoc.iLeft Then Return True
                End With
            Next i
        Catch ex As Exception

        End Try
    End Function
    Public Function hasPanelsR() As Boolean
        Try
            For i = 0 To UBound(Shower.pDims)
                With Shower.pDims(i)
                    If Not isDoorPanel(.pType) And .pLocation = iLoc.iRight Then Return True
                End With
            Next i
        Catch ex As Exception

        End Try
    End Function
    ''' <summary>
    ''' True for a left-side non-door panel that is a buttress or notch type; both branches give the
    ''' same result.
    ''' </summary>
    Public Function hasPanelBaseL() As Boolean
        Try
            For i = 0 To UBound(Shower.pDims)
                With Shower.pDims(i)
                    If Not isDoorPanel(.pType) And .pLocation = iLoc.iLeft Then
                        If isButtressPanel(.pType) Then
                            Return True
                        ElseIf isNotchPanel(.pType) Then
                            Return True
                        End If
                    End If
                End With
            Next i
        Catch ex As Exception

        End Try
    End Function
    Public Function hasPanelBaseR() As Boolean
        Try
            For i = 0 To UBound(Shower.pDims)
                With Shower.pDims(i)
                    If Not isDoorPanel(.pType) And .pLocation = iLoc.iRight Then
                        If isButtressPanel(.pType) Then
                            Return True
                        ElseIf isNotchPanel(.pType) Then
                            Return True
                        End If
                    End If
                End With
            Next i
        Catch ex As Exception

        End Try
    End Function

    ''' <summary>
    ''' Needs an exact match of pThick with 0.5. A thickness held as any nearby value does not
    ''' count.
    ''' </summary>
    Public Function hasHalfInchPanels() As Boolean
        Try
            For i = 0 To UBound(Shower.pDims)
                With Shower.pDims(i)
                    If Not isDoorPanel(.pType) And .pThick = 0.5 Then Return True
                End With
            Next i
        Catch ex As Exception

        End Try
    End Function
    ''' <summary>
    ''' This loop has no Try, so an unset Shower.pDims raises an exception to the caller instead of
    ''' returning False.
    ''' </summary>
    Public Function hasFullHeightInline() As Boolean
        For i = 0 To UBound(Shower.pDims)
            With Shower.pDims(i)
                If isFullheightInline(.pAngle, .pType) Then Return True
            End With
        Next i
    End Function
    Public Function hasTransom() As Boolean
        Return optTransom = Transom.Fixed Or optTransom = Transom.Operable
    End Function
    ''' <summary>
    ''' A channel means a Hi or Low style, read from the shared atWall, atTop and atBtm settings.
    ''' The Clamp functions below treat both Clamp and Clip as clamps.
    ''' </summary>
    Public Function ChannelWall() As Boolean
        Return atWall = PanelStyles.Hi Or atWall = PanelStyles.Low
    End Function
    Public Function ChannelTop() As Boolean
        Return atTop = PanelStyles.Hi Or atTop = PanelStyles.Low
    End Function
    Public Function ChannelBtm() As Boolean
        Return atBtm = PanelStyles.Hi Or atBtm = PanelStyles.Low
    End Function
    Public Function ClampWall() As Boolean
        Return atWall = PanelStyles.Clamp Or atWall = PanelStyles.Clip
    End Function
    Public Function ClampTop() As Boolean
        Return atTop = PanelStyles.Clamp Or atTop = PanelStyles.Clip
    End Function
    Public Function ClampBtm() As Boolean
        Return atBtm = PanelStyles.Clamp Or atBtm = PanelStyles.Clip
    End Function
    Public Function SleeveTop() As Boolean
        Return atTop = PanelStyles.Sleeve
    End Function

    Public Function isTransom(ByVal pType As panelTypes) As Boolean
        Return (pType = panelTypes.Transom)
    End Function
    ''' <summary>
    ''' Door, Door1 and Door2 all count as doors; the hinge code treats Door1 and Door2 as separate
    ''' leaves.
    ''' </summary>
    Public Function isDoorPanel(ByVal pType As panelTypes) As Boolean
        Return (pType = panelTypes.Door Or pType = panelTypes.Door1 Or pType = panelTypes.Door2)
    End Function
    ''' <summary>
    ''' A panel is full-height inline only at 0 or 180 degrees, and only when it is a level panel or
    ''' a notch panel that is not a buttress. So NotchedPanel and DoubleNotchPanel qualify here, but
    ''' ButtressNotchPanel does not.
    ''' </summary>
    Public Function isFullheightInline(ByVal pnl As PanelDims) As Boolean
        If pnl Is Nothing Then Return False
        With pnl
            If .pAngle = 0 Or .pAngle = 180 Then
                If isLevelPanel(.pType) Then
                    Return True
                ElseIf Not isButtressPanel(.pType) Then
                    If isNotchPanel(.pType) Then Return True
                End If
            End If
        End With
        Return False
    End Function
    ''' <summary>
    ''' Same test as the PanelDims overload, taking the angle and type directly. When nothing
    ''' matches, it returns False by falling off the end.
    ''' </summary>
    Public Function isFullheightInline(ByVal pAngle As Int32, ByVal ptype As panelTypes) As Boolean
        If pAngle = 0 Or pAngle = 180 Then
            If isLevelPanel(ptype) Then
                Return True
            ElseIf Not isButtressPanel(ptype) Then
                If isNotchPanel(ptype) Then Return True
            End If
        End If
    End Function
    ''' <summary>
    ''' An angled panel still counts as inline if its name contains "Inline". Option Compare Binary
    ''' makes that match case-sensitive.
    ''' </summary>
    Public Function isInline(ByVal panel As PanelDims) As Boolean
        If panel Is Nothing Then Return False
        If panel.pAngle = 0 Or panel.pAngle = 180 Then
            Return True
        ElseIf InStr(panel.pName, "Inline") > 0 Then
            Return True
        End If
        Return False
    End Function
    Public Function isInline(ByVal pAngle As Int32) As Boolean
        Return (pAngle = 0 Or pAngle = 180)
    End Function
    Public Function isInline(ByVal pName As String) As Boolean
        Return (InStr(pName, "Inline") > 0)
    End Function
    Public Function isNotchPanel(ByVal ptype As panelTypes) As Boolean
        Return (ptype = panelTypes.NotchedPanel Or ptype = panelTypes.ButtressNotchPanel Or ptype = panelTypes.DoubleNotchPanel)
    End Function
    Public Function isDoubleNotch(ByVal ptype As panelTypes) As Boolean
        Return (ptype = panelTypes.DoubleNotchPanel)
    End Function
    Public Function isButtressPanel(ByVal ptype As panelTypes) As Boolean
        Return (ptype = panelTypes.ButtressPanel Or ptype = panelTypes.ButtressNotchPanel)
    End Function
    Public Function isLevelPanel(ByVal ptype As panelTypes) As Boolean
        Return (ptype = panelTypes.LevelPanel)
    End Function
    ''' <summary>
    ''' Same type rule as isFullheightInline, without the angle check.
    ''' </summary>
    Public Function isFullheightPanel(ByVal ptype As panelTypes) As Boolean
        If isLevelPanel(ptype) Then
            Return True
        ElseIf Not isButtressPanel(ptype) Then
            If isNotchPanel(ptype) Then Return True
        End If
    End Function
    ''' <summary>
    ''' Turns outage text into a signed amount. Empty, "0", "Plumb" and "Level" give 0. Text
    ''' starting with "In" or "Rise" gives a negative value and anything else a positive one. For
    ''' example, if Decm reads " 1/2" as 0.5, "In 1/2" gives -0.5.
    ''' </summary>
    Public Function levVal(ByVal txt As String) As Single
        Dim num As String, array() As String, amt As Single
        If txt Is Nothing Then Return 0
        If txt = "" Then
            Return 0
        ElseIf txt = "0" Then
            Return 0
        ElseIf Trim(txt) = "Plumb" Then
            Return 0
        ElseIf Trim(txt) = "Level" Then
            Return 0
        End If

        ' Keeps the text from the first space onward, space included. When a comma is present,
        ' only the part before the first comma is converted.
        num = Mid(txt, InStr(txt, " "))
        If InStr(num, ",") > 0 Then
            array = Split(num, ",")
            amt = Decm(array(0).Trim())
        Else
            amt = Decm(num)
        End If
        If _Left(txt, 2) = "In" Then
            Return -amt
        ElseIf _Left(txt, 4) = "Rise" Then
            Return -amt
        Else
            Return amt
        End If
    End Function
    ''' <summary>
    ''' Counts filled slots on one side. Only iRight selects RightPanel; any other value counts
    ''' LeftPanel.
    ''' </summary>
    Public Function PanelCount(ByVal loc As iLoc) As Int32
        Dim t As Int32 = 0
        If loc = iLoc.iRight Then
            For i = 0 To UBound(RightPanel)
                If Not RightPanel(i) Is Nothing Then t += 1
            Next
        Else
            For i = 0 To UBound(LeftPanel)
                If Not LeftPanel(i) Is Nothing Then t += 1
            Next
        End If
        Return t
    End Function
    Public Function PanelCount() As Int32
        ' Starts at 1 for the door, or 0 when noDoor or optCustDoor is set. The loop takes its
        ' bound from LeftPanel and indexes RightPanel with it. Example: a door, two left panels,
        ' one right panel and a fixed transom give 1 + 2 + 1 + 1 = 5.
        Dim t As Int32 = 1 - IIf(noDoor Or optCustDoor, 1, 0)
        For i = 0 To UBound(LeftPanel)
            If Not LeftPanel(i) Is Nothing Then t += 1
            If Not RightPanel(i) Is Nothing Then t += 1
        Next
        If hasTransom() Then t += 1
        Return t
    End Function
    ''' <summary>
    ''' Gives an empty sequence for an unset side array and filters out empty slots. Callers can
    ''' then read pType and the other fields without Nothing checks.
    ''' </summary>
    Private Function sidePanels(ByVal side() As PanelDims) As IEnumerable(Of PanelDims)
        If side Is Nothing Then Return New PanelDims() {}
        Return side.Where(Function(p) p IsNot Nothing)
    End Function
    Public Function hasNotchedPanelL() As Boolean
        Return sidePanels(LeftPanel).Any(Function(p) isNotchPanel(p.pType))
    End Function
    Public Function hasNotchedPanelR() As Boolean
        Return sidePanels(RightPanel).Any(Function(p) isNotchPanel(p.pType))
    End Function
    Public Function hasNotchedPanel() As Boolean
        Return hasNotchedPanelL() OrElse hasNotchedPanelR()
    End Function
    Public Function hasButtressPanel() As Boolean
        Return sidePanels(LeftPanel).Concat(sidePanels(RightPanel)).Any(Function(p) isButtressPanel(p.pType))
    End Function
    ''' <summary>
    ''' A side panel set at an angle (not 0 or 180).
    ''' </summary>
    Public Function hasReturnPanel() As Boolean
        Return sidePanels(LeftPanel).Concat(sidePanels(RightPanel)).Any(Function(p) Not isInline(p.pAngle))
    End Function
    ''' <summary>
    ''' A side panel whose bottom (levelL1) or top (levelS1) outage is set to other than Level.
    ''' </summary>
    Public Function panelsHaveBaseOrTopOutage() As Boolean
        ' The comparisons are exact and case-sensitive, so any text other than "" or "Level",
        ' including "Plumb", counts as an outage.
        Return sidePanels(LeftPanel).Concat(sidePanels(RightPanel)).Any(
            Function(p) (p.levelL1 <> "" AndAlso p.levelL1 <> "Level") OrElse (p.levelS1 <> "" AndAlso p.levelS1 <> "Level"))
    End Function
    ''' <summary>
    ''' The first panel of each side starts at the height the add-panel forms give it: the unit
    ''' height, on the right raised by the bottom less the top level, less its own rise for a half
    ''' (buttress or level) panel. A panel lower than that was added before the height was raised.
    ''' </summary>
    Public Function validatePanelHeights(ByVal height As String, ByVal levelBtm As String, ByVal levelTop As String) As String
        ' Checks only the first panel of each side and returns one warning line per side that
        ' fails. A height that does not convert to a positive number returns the empty string
        ' without any check.
        Dim s As String = ""
        Dim h As Single = dbl(height)
        If h <= 0 Then Return s
        For Each side In {LeftPanel, RightPanel}
            If side Is Nothing OrElse side(0) Is Nothing Then Continue For
            With side(0)
                Dim start As Single = .pHeight
                ' For buttress and level panels, the stored height excludes the rise, so the rise
                ' is added back before comparing.
                If isButtressPanel(.pType) Or isLevelPanel(.pType) Then start += .pRise1
                Dim expect As Single = h
                ' Example: with height "80", levVal(levelBtm) = 0.5 and levVal(levelTop) = 0, the
                ' right side expects 80.5. A plain right panel of 80 is below 80.5 - 1/32, so a
                ' warning is added. The 1/32 allowance absorbs rounding from fractional entry.
                If .pLocation = iLoc.iRight Then expect += levVal(levelBtm) - levVal(levelTop)
                If start < expect - 1 / 32 Then
                    ' The side label comes from a reference comparison between the array being
                    ' looped and LeftPanel.
                    s &= String.Format("! {0} panel height {1} is under the unit height {2}. Edit the panel", IIf(side Is LeftPanel, "Left", "Right"), Frac(start), Frac(expect)) & vbNewLine
                End If
            End With
        Next
        Return s
    End Function
    Public Function hasSpecialOutage(ByVal txt As String) As Boolean
        Dim pre As String = Left(txt, 1)
        If pre = "P" Or pre = "I" Or pre = "O" Then
            Return False
        ElseIf pre = "L" Or pre = "K" Or pre = "U" Then
            Return True
        End If
    End Function
    Public Function BP_panelCount() As Int32
        ' Starts at 2 fixed pieces and adds every filled left and right slot. It uses LeftPanel's
        ' bound for both arrays, as PanelCount does.
        Dim t As Int32 = 2
        For i = 0 To UBound(LeftPanel)
            If Not LeftPanel(i) Is Nothing Then t += 1
            If Not RightPanel(i) Is Nothing Then t += 1
        Next
        Return t
    End Function
    Public Function EG_panelCount() As Int32
        Dim t As Int32 = 2
        ' Adds one more piece when egExtra is set, on top of the same base of 2.
        If egExtra IsNot Nothing Then t += 1
        For i = 0 To UBound(LeftPanel)
            If Not LeftPanel(i) Is Nothing Then t += 1
            If Not RightPanel(i) Is Nothing Then t += 1
        Next
        Return t
    End Function

End Module
