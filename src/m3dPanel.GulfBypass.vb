Partial Public Module m3dPanel

#Region "Gulf Bypass"
    ''' <summary>
    ''' The two lites run in the two tracks of the Gulf header and bottom track, 1/2" apart and inside
    ''' their faces (10 units off the opening): the left lite inside (+Z) when leftIn.
    ''' </summary>
    Private Function gulfLiteZ(leftLite As Boolean, leftIn As Boolean) As Single
        Return IIf(leftLite = leftIn, sc(1 / 4), -sc(1 / 4))
    End Function

    ''' <summary>
    ''' Splits the opening idoor into the two bypass lites, as setEuro_BypassDetail does: idoor's pane
    ''' becomes the left lite and a second pane ("Bypass Panel 2") the right one. The glass is the
    ''' mGulfGlassCalc size (half the opening less doorWidthDeduct, the opening less doorHeightDeduct),
    ''' set in from each jamb by frame (the framed door's frame, 7/8 round the glass) and centred in
    ''' the height. Before that both wall jambs (E-FSWJ / E-WJSFL, one each side) go inside the
    ''' opening's edges. Returns the glass of both lites (left, right, bottom, top).
    ''' </summary>
    Private Function gulfBypassLites(ByRef ishower As tShower, ByRef idoor As PanelDims, frame As Single, leftIn As Boolean) As Single()()
        doorEdgeRail(ishower, idoor, False, chnH)
        doorEdgeRail(ishower, idoor, True, chnH)
        Dim xl As Single = Math.Min(idoor.pane.X(0), idoor.pane.X(2))
        Dim xr As Single = Math.Max(idoor.pane.X(0), idoor.pane.X(2))
        Dim w As Single = sc(RoundUp16(idoor.pWidth / 2) - mGulfGlassCalc.doorWidthDeduct())
        Dim h As Single = sc(idoor.pHeight - mGulfGlassCalc.doorHeightDeduct())
        Dim yb As Single = idoor.pane.Y(0) + (sc(idoor.pHeight) - h) / 2
        Dim lites()() As Single = {New Single() {xl + frame, xl + frame + w, yb, yb + h},
                                   New Single() {xr - frame - w, xr - frame, yb, yb + h}}

        idoor.pane = euroBypassPane(lites(0), gulfLiteZ(True, leftIn))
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
            .pane = euroBypassPane(lites(1), gulfLiteZ(False, leftIn))
        End With

        ' two rollers a lite, 3" in from its edges and 11/16 under its top (the roller holes)
        For i As Integer = 0 To 1
            Dim r() As Single = lites(i)
            For Each cx As Single In New Single() {r(0) - frame + sc(3), r(1) + frame - sc(3)}
                Dim cy As Single = r(3) + frame - sc(11 / 16)
                Dim n As Integer = UBound(ishower.roller) + 1
                ReDim Preserve ishower.roller(n)
                With ishower.roller(n)
                    ReDim .X(8), .Y(8), .Z(8)
                    For j As Integer = 0 To 8
                        .X(j) = cx + 30 * CSng(Math.Sin(j * Math.PI / 4))
                        .Y(j) = cy - 30 * CSng(Math.Cos(j * Math.PI / 4))
                        .Z(j) = gulfLiteZ(i = 0, leftIn)
                    Next
                End With
            Next
        Next
        Return lites
    End Function

    ''' <summary>
    ''' Semi-frameless Gulf door (1/4 or 3/8): the wall jambs, the two lites hung on their rollers,
    ''' the left lite on the inside track. Its pulls and bars stand where AddBypassTbar_3D put them.
    ''' </summary>
    Sub setSemi_FL_BypassDetail(ByRef ishower As tShower, ByRef idoor As PanelDims)
        If idoor Is Nothing OrElse idoor.pane.X Is Nothing Then Exit Sub
        gulfBypassLites(ishower, idoor, 0, True)
    End Sub

    ''' <summary>
    ''' Framed Gulf door: as the semi-frameless one, with each lite in its frame (glass plus 1 3/4,
    ''' a face each side of the glass) and the left lite inside when handleLeft (ckHandleLeft).
    ''' </summary>
    Sub setFramed_BypassDetail(ByRef ishower As tShower, ByRef idoor As PanelDims, handleLeft As Boolean)
        If idoor Is Nothing OrElse idoor.pane.X Is Nothing Then Exit Sub
        Dim t As Single = sc(7 / 8)
        Dim lites()() As Single = gulfBypassLites(ishower, idoor, t, handleLeft)
        For i As Integer = 0 To 1
            Dim r() As Single = lites(i)
            Dim z As Single = gulfLiteZ(i = 0, handleLeft)
            For Each dz As Single In New Single() {-10, 10}
                euroBypassBar(ishower, r(0) - t, r(1) + t, r(3), r(3) + t, z + dz)
                euroBypassBar(ishower, r(0) - t, r(1) + t, r(2) - t, r(2), z + dz)
                euroBypassBar(ishower, r(0) - t, r(0), r(2), r(3), z + dz)
                euroBypassBar(ishower, r(1), r(1) + t, r(2), r(3), z + dz)
            Next
        Next
    End Sub
#End Region
End Module
