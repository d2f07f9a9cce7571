Partial Public Module m3dPanel

#Region "Euro Bypass"
    ''' <summary>
    ''' Inches from the floor to the bottom of the lites.
    ''' </summary>
    Private Const euroBypassGap As Single = 0.5
    ''' <summary>
    ''' The two lites run in the rail's two tracks, 1" apart: the left lite inside (+Z) when handleLeft
    ''' (ckHandleLeft), else the right one, so each bar sits on the face away from the other lite.
    ''' </summary>
    Private Function euroBypassLiteZ(leftLite As Boolean, handleLeft As Boolean) As Single
        Return IIf(leftLite = handleLeft, sc(0.5), -sc(0.5))
    End Function
    ''' <summary>
    ''' Left, right, bottom and top of one lite in the opening idoor: it starts at its jamb, is the
    ''' lite width of mEuroBypassGlassCalc, and stands euroBypassGap above the floor.
    ''' </summary>
    Private Function euroBypassLite(ByVal idoor As PanelDims, leftLite As Boolean) As Single()
        Dim w As Single = sc(RoundUp16(idoor.pWidth / 2) - mEuroBypassGlassCalc.doorWidthDeduct())
        Dim yb As Single = idoor.thispos.Y + sc(euroBypassGap)
        Dim yt As Single = yb + sc(idoor.pHeight - mEuroBypassGlassCalc.doorHeightDeduct())
        If leftLite Then Return New Single() {idoor.thispos.X, idoor.thispos.X + w, yb, yt}
        Return New Single() {-idoor.thispos.X - w, -idoor.thispos.X, yb, yt}
    End Function
    ''' <summary>
    ''' A flat outline at depth z, in the corner order of DrawPanel (0 near bottom, 1 near top, 2 far
    ''' top, 3 to 7 down the far edge).
    ''' </summary>
    Private Function euroBypassPane(r() As Single, z As Single) As array3D
        Dim p As array3D
        p.X = New Single() {r(0), r(0), r(1), r(1), r(1), r(1), r(1), r(1)}
        p.Y = New Single() {r(2), r(3), r(3), r(2), r(2), r(2), r(2), r(2)}
        p.Z = New Single() {z, z, z, z, z, z, z, z}
        Return p
    End Function
    Private Sub euroBypassBar(ByRef ishower As tShower, x1 As Single, x2 As Single, y1 As Single, y2 As Single, z As Single)
        Dim blk As Integer = createBlock(ishower)
        ishower.block(blk).X = New Single() {x1, x1, x2, x2}
        ishower.block(blk).Y = New Single() {y1, y2, y2, y1}
        ishower.block(blk).Z = New Single() {z, z, z, z}
    End Sub
    ''' <summary>
    ''' Moves the handles added after index before onto their lite: up by the gap under the lites
    ''' (bar heights are measured from the glass) and to the lite's depth z.
    ''' </summary>
    Private Sub shiftNewHandles(ByRef ishower As tShower, before As Integer, z As Single)
        For h As Integer = before + 1 To UBound(ishower.handle)
            If ishower.handle(h).Z Is Nothing Then Continue For
            For i As Integer = 0 To UBound(ishower.handle(h).Z)
                ishower.handle(h).Y(i) += sc(euroBypassGap)
                ishower.handle(h).Z(i) += z
            Next
        Next
    End Sub

    ''' <summary>
    ''' The bars and pulls of both lites, measured from the opening's jambs (no wall jamb, WJ 0) and
    ''' moved onto their lite. The left bar projects inside when leftIn, the right bar the
    ''' other way; each is added only when its hole size is non-zero.
    ''' </summary>
    Public Sub AddEuroBypassTbar_3D(ByRef ishower As tShower, ByRef ipanel As PanelDims, mTbar1 As TbarParam, mTbar2 As TbarParam, leftIn As Boolean, pull1 As HandleParam, pull2 As HandleParam)
        Dim n As Integer
        If mTbar1.mHoleSize <> 0 Then
            n = UBound(ishower.handle)
            setBybassTbarL(ishower, ipanel, mTbar1, leftIn, 0)
            shiftNewHandles(ishower, n, euroBypassLiteZ(True, leftIn))
        End If
        If mTbar2.mHoleSize <> 0 Then
            n = UBound(ishower.handle)
            setBybassTbarR(ishower, ipanel, mTbar2, Not leftIn, 0)
            shiftNewHandles(ishower, n, euroBypassLiteZ(False, leftIn))
        End If
        If pull1.mHoleSize <> 0 Then
            n = UBound(ishower.handle)
            SetBypassHandle(ishower, ipanel, pull1)
            shiftNewHandles(ishower, n, euroBypassLiteZ(True, leftIn))
        End If
        If pull2.mHoleSize <> 0 Then
            n = UBound(ishower.handle)
            SetBypassHandle(ishower, ipanel, pull2)
            shiftNewHandles(ishower, n, euroBypassLiteZ(False, leftIn))
        End If
    End Sub

    ''' <summary>
    ''' Splits the opening idoor into the two bypass lites: idoor's pane becomes the left lite and a
    ''' second pane ("Bypass Panel 2") the right one, each on its track. Both options hang their lites
    ''' alike; the option changes the rail (setEuro_HeaderDetail).
    ''' </summary>
    Friend Sub setEuro_BypassDetail(ByRef ishower As tShower, ByRef idoor As PanelDims, opt As euroBPOpts, handleLeft As Boolean)
        If idoor Is Nothing Then Exit Sub
        idoor.pane = euroBypassPane(euroBypassLite(idoor, True), euroBypassLiteZ(True, handleLeft))
        Dim k As Integer = UBound(ishower.pDims) + 1
        ReDim Preserve ishower.pDims(k)
        ishower.pDims(k) = New PanelDims
        With ishower.pDims(k)
            .pType = panelTypes.Door2
            .pLocation = iLoc.iDoorRight
            .pName = "Bypass Panel 2"
            .pIndex = 2
            .pThick = idoor.pThick
            .pGlColor = idoor.pGlColor
            .pWidth = RoundUp16(idoor.pWidth / 2)
            .pHeight = idoor.pHeight
            .thispos = idoor.thispos
            .pane = euroBypassPane(euroBypassLite(idoor, False), euroBypassLiteZ(False, handleLeft))
        End With
    End Sub

    ''' <summary>
    ''' The running rail across the top of the opening, one face each side of the two tracks, and the
    ''' two rollers of each lite at its roller holes (11/16 down, 3 in from each edge). The rail is
    ''' cut as in the parts list: the opening plus both wall outages, plus 3/8 on a Duet, less 1 on
    ''' a Duo; it is centred on the opening.
    ''' </summary>
    Friend Sub setEuro_HeaderDetail(ByRef ishower As tShower, ByRef idoor As PanelDims, opt As euroBPOpts, handleLeft As Boolean)
        If idoor Is Nothing Then Exit Sub
        Dim extra As Single = IIf(opt = euroBPOpts.Duo, -1, 3 / 8)
        Dim xl As Single = idoor.thispos.X - sc(dblVOutage(idoor.plumbLW)) - sc(extra) / 2
        Dim xr As Single = -idoor.thispos.X + sc(dblVOutage(idoor.plumbRW)) + sc(extra) / 2
        Dim top As Single = idoor.thispos.Y + sc(idoor.pHeight)
        Dim dz As Single = euroBypassLiteZ(True, True) + 10
        euroBypassBar(ishower, xl, xr, top - hdrH, top, -dz)
        euroBypassBar(ishower, xl, xr, top - hdrH, top, dz)

        For Each leftLite As Boolean In New Boolean() {True, False}
            Dim r() As Single = euroBypassLite(idoor, leftLite)
            Dim z As Single = euroBypassLiteZ(leftLite, handleLeft)
            For Each cx As Single In New Single() {r(0) + sc(3), r(1) - sc(3)}
                Dim cy As Single = r(3) - sc(11 / 16)
                Dim n As Integer = UBound(ishower.roller) + 1
                ReDim Preserve ishower.roller(n)
                With ishower.roller(n)
                    ReDim .X(8), .Y(8), .Z(8)
                    For i As Integer = 0 To 8
                        .X(i) = cx + 30 * CSng(Math.Sin(i * Math.PI / 4))
                        .Y(i) = cy - 30 * CSng(Math.Cos(i * Math.PI / 4))
                        .Z(i) = z
                    Next
                End With
            Next
        Next
    End Sub

    ''' <summary>
    ''' The Duet's bottom track under both lites, cut 1/16 under the opening and centred in it, as
    ''' high as the gap under the lites, one face each side of the tracks.
    ''' </summary>
    Sub setEuro_SillDetail(ByRef ishower As tShower, ByRef idoor As PanelDims)
        If idoor Is Nothing Then Exit Sub
        Dim xl As Single = idoor.thispos.X + sc(1 / 32)
        Dim xr As Single = -idoor.thispos.X - sc(1 / 32)
        Dim dz As Single = euroBypassLiteZ(True, True) + 10
        euroBypassBar(ishower, xl, xr, idoor.thispos.Y, idoor.thispos.Y + sc(euroBypassGap), -dz)
        euroBypassBar(ishower, xl, xr, idoor.thispos.Y, idoor.thispos.Y + sc(euroBypassGap), dz)
    End Sub
#End Region
End Module
