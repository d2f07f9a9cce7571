' Builds eight-point 3D outlines and appends each one to a shower's handle array, either as a bar
' shape or as an octagon around a round hole. setTbarPointsR and setTbarPointsL share one layout,
' mirrored in X. Each starts at a point set in from the panel edge and up from its bottom, then
' steps out from the panel, along the bar span and back, turned by the panel angle. setBybassTbarR
' lays out a single bar, or a hole, from a passed-in TbarParam and stores that parameter on the
' panel. Every call grows ishower.handle by one element and fills only that new last element, so
' repeated calls stack shapes. Spans scale by mScale, but the 120 and 80 depths are used as they
' stand.
Partial Public Module m3dPanel

    ''' <summary>
    ''' Appends one outline to ishower.handle and fills its eight X, Y and Z points. All eight
    ''' points share one Y. Both ishower and ipanel are ByRef, so the caller sees the grown array
    ''' and any angle wrap.
    ''' </summary>
    Public Sub setTbarPointsR(ByRef ishower As tShower, ByRef ipanel As PanelDims)
        ' TKnob is the bar span and TFedge the inset from the panel edge, both scaled. TFBtm lifts
        ' every point above thispos.Y.
        Dim TKnob = ipanel.mTbars.mTbarSpan * mScale
        Dim TFedge = ipanel.mTbars.mFromEdge * mScale
        Dim TFBtm = ipanel.mTbars.mFromBtm * mScale
        Dim Knob As Single = ipanel.mTbars.mBTB
        With ishower
            ' UBound needs handle to be an allocated array already, so the caller must create it
            ' before the first call. ReDim Preserve keeps the earlier outlines and adds one empty
            ' slot at the end.
            ReDim Preserve .handle(0 To UBound(ishower.handle) + 1)
            With .handle(UBound(ishower.handle))
                ' Subtracts 360 once, so an angle from 360 up to just under 720 lands in 0 to
                ' under 360. Because ipanel is ByRef, the caller's tAngle is rewritten too.
                If ipanel.tAngle >= 360 Then ipanel.tAngle -= 360
                '3D Start
                ReDim .X(0 To 7)
                ReDim .Y(0 To 7)
                ReDim .Z(0 To 7)
                ' The panel's X is negated here, unlike setTbarPointsL. The edge inset is then
                ' applied along the panel direction through angleX and angleZ.
                Dim nx1 = -ipanel.thispos.X - angleX(TFedge, -ipanel.tAngle)
                Dim nz1 = ipanel.thispos.Z - angleZ(TFedge, -ipanel.tAngle)
                .X(0) = nx1
                .Y(0) = ipanel.thispos.Y + TFBtm
                .Z(0) = nz1
                ' In this branch, points 1 to 4 collapse onto point 0. Only points 4 to 7 trace a
                ' shape: out 120, along TKnob, then back 120.
                If Not Knob Then
                    .X(1) = .X(0)
                    .Z(1) = .Z(0)

                    .X(2) = .X(0)
                    .Z(2) = .Z(0)


                    .X(3) = .X(0)
                    .Z(3) = .Z(0)

                    .X(4) = .X(0)
                    .Z(4) = .Z(0)
                    .Y(1) = .Y(0)
                    .Y(2) = .Y(0)
                    .Y(3) = .Y(0)
                    .Y(4) = .Y(0)

                    ' This range and the 180 to 360 range below use identical formulas. The exact
                    ' right angles get their own cases, which step along a single axis.
                    If ipanel.tAngle > 0 And ipanel.tAngle < 180 And ipanel.tAngle <> 90 Then
                        .X(5) = .X(4) - angleXt(120, -ipanel.tAngle)
                        .Z(5) = .Z(4) + angleZt(120, -ipanel.tAngle)
                        .X(6) = .X(5) - angleX(TKnob, -ipanel.tAngle)
                        .Z(6) = .Z(5) - angleZ(TKnob, -ipanel.tAngle)
                        .X(7) = .X(6) + angleXt(120, -ipanel.tAngle)
                        .Z(7) = .Z(6) - angleZt(120, -ipanel.tAngle)
                    ElseIf ipanel.tAngle > 180 And ipanel.tAngle < 360 And ipanel.tAngle <> 270 Then
                        .X(5) = .X(4) - angleXt(120, -ipanel.tAngle)
                        .Z(5) = .Z(4) + angleZt(120, -ipanel.tAngle)
                        .X(6) = .X(5) - angleX(TKnob, -ipanel.tAngle)
                        .Z(6) = .Z(5) - angleZ(TKnob, -ipanel.tAngle)
                        .X(7) = .X(6) + angleXt(120, -ipanel.tAngle)
                        .Z(7) = .Z(6) - angleZt(120, -ipanel.tAngle)
                    ElseIf ipanel.tAngle = 0 Or ipanel.tAngle = 180 Then
                        .X(5) = .X(4)
                        .Z(5) = .Z(4) - 120
                        .X(6) = .X(5) - TKnob
                        .Z(6) = .Z(5)
                        .X(7) = .X(6)
                        .Z(7) = .Z(6) + 120
                    ElseIf ipanel.tAngle = 90 Then
                        .X(5) = .X(4) - 120
                        .Z(5) = .Z(4)
                        .X(6) = .X(5)
                        .Z(6) = .Z(5) + TKnob
                        .X(7) = .X(6) + 120
                        .Z(7) = .Z(6)
                    ElseIf ipanel.tAngle = 270 Then
                        .X(5) = .X(4) + 120
                        .Z(5) = .Z(4)
                        .X(6) = .X(5)
                        .Z(6) = .Z(5) - TKnob
                        .X(7) = .X(6) - 120
                        .Z(7) = .Z(6)
                    End If
                    ' An angle that matches none of the cases leaves points 5 to 7 at the zero
                    ' ReDim gave their X and Z. Only Y is still set.
                    .Y(5) = .Y(0)
                    .Y(6) = .Y(0)
                    .Y(7) = .Y(0)
                Else


                    ' This branch draws one U on each side of point 0: points 0 to 3 on one side,
                    ' points 4 to 7 on the other. The offsets cancel, so point 7 always lands back
                    ' on point 0 once a case has matched.
                    If ipanel.tAngle > 0 And ipanel.tAngle < 180 And ipanel.tAngle <> 90 Then
                        .X(1) = .X(0) + angleXt(120, -ipanel.tAngle)
                        .Z(1) = .Z(0) - angleZt(120, -ipanel.tAngle)
                        .X(2) = .X(1) - angleX(TKnob, -ipanel.tAngle)
                        .Z(2) = .Z(1) - angleZ(TKnob, -ipanel.tAngle)
                        .X(3) = .X(2) - angleXt(120, -ipanel.tAngle)
                        .Z(3) = .Z(2) + angleZt(120, -ipanel.tAngle)
                    ElseIf ipanel.tAngle > 180 And ipanel.tAngle < 360 And ipanel.tAngle <> 270 Then
                        .X(1) = .X(0) + angleXt(120, -ipanel.tAngle)
                        .Z(1) = .Z(0) - angleZt(120, -ipanel.tAngle)
                        .X(2) = .X(1) - angleX(TKnob, -ipanel.tAngle)
                        .Z(2) = .Z(1) - angleZ(TKnob, -ipanel.tAngle)
                        .X(3) = .X(2) - angleXt(120, -ipanel.tAngle)
                        .Z(3) = .Z(2) + angleZt(120, -ipanel.tAngle)
                    ElseIf ipanel.tAngle = 0 Or ipanel.tAngle = 180 Then
                        ' Example: point 0 at X 500, Z 0 with TKnob 600 gives points 1 to 3 at
                        ' (500, 120), (-100, 120) and (-100, 0).
                        .X(1) = .X(0)
                        .Z(1) = .Z(0) + 120
                        .X(2) = .X(1) - TKnob
                        .Z(2) = .Z(1)
                        .X(3) = .X(2)
                        .Z(3) = .Z(2) - 120
                    ElseIf ipanel.tAngle = 90 Then
                        .X(1) = .X(0) + 120
                        .Z(1) = .Z(0)
                        .X(2) = .X(1)
                        .Z(2) = .Z(1) + TKnob
                        .X(3) = .X(2) - 120
                        .Z(3) = .Z(2)
                    ElseIf ipanel.tAngle = 270 Then
                        .X(1) = .X(0) - 120
                        .Z(1) = .Z(0)
                        .X(2) = .X(1)
                        .Z(2) = .Z(1) - TKnob
                        .X(3) = .X(2) + 120
                        .Z(3) = .Z(2)
                    End If
                    ' Point 4 repeats point 3, so the second U starts where the first ended.
                    .X(4) = .X(3)
                    .Z(4) = .Z(3)
                    .Y(1) = .Y(0)
                    .Y(2) = .Y(0)
                    .Y(3) = .Y(0)
                    .Y(4) = .Y(0)

                    ' The second U goes out on the opposite side and runs back along the span.
                    ' Compared with the single-U branch, the TKnob step has the opposite sign.
                    If ipanel.tAngle > 0 And ipanel.tAngle < 180 And ipanel.tAngle <> 90 Then
                        .X(5) = .X(4) - angleXt(120, -ipanel.tAngle)
                        .Z(5) = .Z(4) + angleZt(120, -ipanel.tAngle)
                        .X(6) = .X(5) + angleX(TKnob, -ipanel.tAngle)
                        .Z(6) = .Z(5) + angleZ(TKnob, -ipanel.tAngle)
                        .X(7) = .X(6) + angleXt(120, -ipanel.tAngle)
                        .Z(7) = .Z(6) - angleZt(120, -ipanel.tAngle)
                    ElseIf ipanel.tAngle > 180 And ipanel.tAngle < 360 And ipanel.tAngle <> 270 Then
                        .X(5) = .X(4) - angleXt(120, -ipanel.tAngle)
                        .Z(5) = .Z(4) + angleZt(120, -ipanel.tAngle)
                        .X(6) = .X(5) + angleX(TKnob, -ipanel.tAngle)
                        .Z(6) = .Z(5) + angleZ(TKnob, -ipanel.tAngle)
                        .X(7) = .X(6) + angleXt(120, -ipanel.tAngle)
                        .Z(7) = .Z(6) - angleZt(120, -ipanel.tAngle)
                    ElseIf ipanel.tAngle = 0 Or ipanel.tAngle = 180 Then
                        .X(5) = .X(4)
                        .Z(5) = .Z(4) - 120
                        .X(6) = .X(5) + TKnob
                        .Z(6) = .Z(5)
                        .X(7) = .X(6)
                        .Z(7) = .Z(6) + 120
                    ElseIf ipanel.tAngle = 90 Then
                        .X(5) = .X(4) - 120
                        .Z(5) = .Z(4)
                        .X(6) = .X(5)
                        .Z(6) = .Z(5) - TKnob
                        .X(7) = .X(6) + 120
                        .Z(7) = .Z(6)
                    ElseIf ipanel.tAngle = 270 Then
                        .X(5) = .X(4) + 120
                        .Z(5) = .Z(4)
                        .X(6) = .X(5)
                        .Z(6) = .Z(5) + TKnob
                        .X(7) = .X(6) - 120
                        .Z(7) = .Z(6)
                    End If
                    .Y(5) = .Y(0)
                    .Y(6) = .Y(0)
                    .Y(7) = .Y(0)
                End If
            End With
        End With

    End Sub
    ''' <summary>
    ''' Mirror of setTbarPointsR. thispos.X is used as it stands rather than negated. Every X offset
    ''' has the opposite sign, while the Z offsets match. It has the same precondition on handle and
    ''' the same ByRef angle wrap.
    ''' </summary>
    Public Sub setTbarPointsL(ByRef ishower As tShower, ByRef ipanel As PanelDims)
        Dim TKnob = ipanel.mTbars.mTbarSpan * mScale
        Dim TFedge = ipanel.mTbars.mFromEdge * mScale
        Dim TFBtm = ipanel.mTbars.mFromBtm * mScale
        Dim Knob As Single = ipanel.mTbars.mBTB
        With ishower
            ReDim Preserve .handle(0 To UBound(ishower.handle) + 1)
            With .handle(UBound(ishower.handle))
                '3D Start
                ReDim .X(0 To 7)
                ReDim .Y(0 To 7)
                ReDim .Z(0 To 7)
                ' Placing the wrap after the ReDims makes no difference, since nothing before it
                ' reads tAngle.
                If ipanel.tAngle >= 360 Then ipanel.tAngle -= 360
                ' The edge inset is added in X here, where the right-hand version subtracts it.
                Dim nx1 = ipanel.thispos.X + angleX(TFedge, -ipanel.tAngle)
                Dim nz1 = ipanel.thispos.Z - angleZ(TFedge, -ipanel.tAngle)
                .X(0) = nx1
                .Y(0) = ipanel.thispos.Y + TFBtm
                .Z(0) = nz1

                If Not Knob Then
                    .X(1) = .X(0)
                    .Z(1) = .Z(0)

                    .X(2) = .X(0)
                    .Z(2) = .Z(0)

                    .X(3) = .X(0)
                    .Z(3) = .Z(0)

                    .X(4) = .X(0)
                    .Z(4) = .Z(0)
                    .Y(1) = .Y(0)
                    .Y(2) = .Y(0)
                    .Y(3) = .Y(0)
                    .Y(4) = .Y(0)

                    ' The single-U case again, with the span stepping toward plus X. Example at
                    ' angle 0: point 4 at X 500, Z 0 with TKnob 600 gives (500, -120), (1100,
                    ' -120) and (1100, 0).
                    If ipanel.tAngle > 0 And ipanel.tAngle < 180 And ipanel.tAngle <> 90 Then
                        .X(5) = .X(4) + angleXt(120, -ipanel.tAngle)
                        .Z(5) = .Z(4) + angleZt(120, -ipanel.tAngle)
                        .X(6) = .X(5) + angleX(TKnob, -ipanel.tAngle)
                        .Z(6) = .Z(5) - angleZ(TKnob, -ipanel.tAngle)
                        .X(7) = .X(6) - angleXt(120, -ipanel.tAngle)
                        .Z(7) = .Z(6) - angleZt(120, -ipanel.tAngle)
                    ElseIf ipanel.tAngle > 180 And ipanel.tAngle < 360 And ipanel.tAngle <> 270 Then
                        .X(5) = .X(4) + angleXt(120, -ipanel.tAngle)
                        .Z(5) = .Z(4) + angleZt(120, -ipanel.tAngle)
                        .X(6) = .X(5) + angleX(TKnob, -ipanel.tAngle)
                        .Z(6) = .Z(5) - angleZ(TKnob, -ipanel.tAngle)
                        .X(7) = .X(6) - angleXt(120, -ipanel.tAngle)
                        .Z(7) = .Z(6) - angleZt(120, -ipanel.tAngle)
                    ElseIf ipanel.tAngle = 0 Or ipanel.tAngle = 180 Then
                        .X(5) = .X(4)
                        .Z(5) = .Z(4) - 120
                        .X(6) = .X(5) + TKnob
                        .Z(6) = .Z(5)
                        .X(7) = .X(6)
                        .Z(7) = .Z(6) + 120
                    ElseIf ipanel.tAngle = 90 Then
                        .X(5) = .X(4) + 120
                        .Z(5) = .Z(4)
                        .X(6) = .X(5)
                        .Z(6) = .Z(5) + TKnob
                        .X(7) = .X(6) - 120
                        .Z(7) = .Z(6)
                    ElseIf ipanel.tAngle = 270 Then
                        .X(5) = .X(4) - 120
                        .Z(5) = .Z(4)
                        .X(6) = .X(5)
                        .Z(6) = .Z(5) - TKnob
                        .X(7) = .X(6) + 120
                        .Z(7) = .Z(6)
                    End If
                    .Y(5) = .Y(0)
                    .Y(6) = .Y(0)
                    .Y(7) = .Y(0)
                Else

                    ' The two-sided case. As in setTbarPointsR, point 7 returns onto point 0
                    ' whenever an angle case matches.
                    If ipanel.tAngle > 0 And ipanel.tAngle < 180 And ipanel.tAngle <> 90 Then
                        .X(1) = .X(0) - angleXt(120, -ipanel.tAngle)
                        .Z(1) = .Z(0) - angleZt(120, -ipanel.tAngle)
                        .X(2) = .X(1) + angleX(TKnob, -ipanel.tAngle)
                        .Z(2) = .Z(1) - angleZ(TKnob, -ipanel.tAngle)
                        .X(3) = .X(2) + angleXt(120, -ipanel.tAngle)
                        .Z(3) = .Z(2) + angleZt(120, -ipanel.tAngle)
                    ElseIf ipanel.tAngle > 180 And ipanel.tAngle < 360 And ipanel.tAngle <> 270 Then
                        .X(1) = .X(0) - angleXt(120, -ipanel.tAngle)
                        .Z(1) = .Z(0) - angleZt(120, -ipanel.tAngle)
                        .X(2) = .X(1) + angleX(TKnob, -ipanel.tAngle)
                        .Z(2) = .Z(1) - angleZ(TKnob, -ipanel.tAngle)
                        .X(3) = .X(2) + angleXt(120, -ipanel.tAngle)
                        .Z(3) = .Z(2) + angleZt(120, -ipanel.tAngle)
                    ElseIf ipanel.tAngle = 0 Or ipanel.tAngle = 180 Then
                        ' Example: point 0 at X 500, Z 0 with TKnob 600 gives (500, 120), (1100,
                        ' 120) and (1100, 0) for points 1 to 3.
                        .X(1) = .X(0)
                        .Z(1) = .Z(0) + 120
                        .X(2) = .X(1) + TKnob
                        .Z(2) = .Z(1)
                        .X(3) = .X(2)
                        .Z(3) = .Z(2) - 120
                    ElseIf ipanel.tAngle = 90 Then
                        .X(1) = .X(0) - 120
                        .Z(1) = .Z(0)
                        .X(2) = .X(1)
                        .Z(2) = .Z(1) + TKnob
                        .X(3) = .X(2) + 120
                        .Z(3) = .Z(2)
                    ElseIf ipanel.tAngle = 270 Then
                        .X(1) = .X(0) + 120
                        .Z(1) = .Z(0)
                        .X(2) = .X(1)
                        .Z(2) = .Z(1) - TKnob
                        .X(3) = .X(2) - 120
                        .Z(3) = .Z(2)
                    End If
                    ' Point 4 repeats point 3 so the second U starts at the end of the first.
                    .X(4) = .X(3)
                    .Z(4) = .Z(3)
                    .Y(1) = .Y(0)
                    .Y(2) = .Y(0)
                    .Y(3) = .Y(0)
                    .Y(4) = .Y(0)

                    If ipanel.tAngle > 0 And ipanel.tAngle < 180 And ipanel.tAngle <> 90 Then
                        .X(5) = .X(4) + angleXt(120, -ipanel.tAngle)
                        .Z(5) = .Z(4) + angleZt(120, -ipanel.tAngle)
                        .X(6) = .X(5) - angleX(TKnob, -ipanel.tAngle)
                        .Z(6) = .Z(5) + angleZ(TKnob, -ipanel.tAngle)
                        .X(7) = .X(6) - angleXt(120, -ipanel.tAngle)
                        .Z(7) = .Z(6) - angleZt(120, -ipanel.tAngle)
                    ElseIf ipanel.tAngle > 180 And ipanel.tAngle < 360 And ipanel.tAngle <> 270 Then
                        .X(5) = .X(4) + angleXt(120, -ipanel.tAngle)
                        .Z(5) = .Z(4) + angleZt(120, -ipanel.tAngle)
                        .X(6) = .X(5) - angleX(TKnob, -ipanel.tAngle)
                        .Z(6) = .Z(5) + angleZ(TKnob, -ipanel.tAngle)
                        .X(7) = .X(6) - angleXt(120, -ipanel.tAngle)
                        .Z(7) = .Z(6) - angleZt(120, -ipanel.tAngle)
                    ElseIf ipanel.tAngle = 0 Or ipanel.tAngle = 180 Then
                        ' Completing the example: (1100, -120), (500, -120), then back to (500,
                        ' 0).
                        .X(5) = .X(4)
                        .Z(5) = .Z(4) - 120
                        .X(6) = .X(5) - TKnob
                        .Z(6) = .Z(5)
                        .X(7) = .X(6)
                        .Z(7) = .Z(6) + 120
                    ElseIf ipanel.tAngle = 90 Then
                        .X(5) = .X(4) + 120
                        .Z(5) = .Z(4)
                        .X(6) = .X(5)
                        .Z(6) = .Z(5) - TKnob
                        .X(7) = .X(6) - 120
                        .Z(7) = .Z(6)
                    ElseIf ipanel.tAngle = 270 Then
                        .X(5) = .X(4) - 120
                        .Z(5) = .Z(4)
                        .X(6) = .X(5)
                        .Z(6) = .Z(5) + TKnob
                        .X(7) = .X(6) + 120
                        .Z(7) = .Z(6)
                    End If
                    .Y(5) = .Y(0)
                    .Y(6) = .Y(0)
                    .Y(7) = .Y(0)
                End If
            End With
        End With

    End Sub
    ''' <summary>
    ''' Builds one outline from tbar rather than from ipanel.mTbars, measured in from the panel's
    ''' far X edge. WJ is an extra inset from that edge, default 20. Z values are built relative to
    ''' zero and shifted onto the panel's pane at the end.
    ''' </summary>
    Public Sub setBybassTbarR(ByRef ishower As tShower, ByRef ipanel As PanelDims, tbar As mShowerUnit.TbarParam, inside As Boolean, Optional WJ As Integer = 20)
        ' With a zero edge inset or bottom height, nothing is appended and ipanel.mTbars keeps its
        ' old value.
        If tbar.mFromEdge = 0 Or tbar.mFromBtm = 0 Then Exit Sub
        Dim TKnob = tbar.mTbarSpan * mScale
        Dim TFedge = tbar.mFromEdge * mScale
        Dim TFBtm = tbar.mFromBtm * mScale
        Dim Knob As Single = tbar.mKnob
        ' Copies tbar into the ByRef panel, so later readers of ipanel.mTbars see this bar.
        ipanel.mTbars = tbar
        With ishower
            ReDim Preserve .handle(0 To UBound(ishower.handle) + 1)
            With .handle(UBound(ishower.handle))
                '3D Start
                ReDim .X(0 To 7)
                ReDim .Y(0 To 7)
                ReDim .Z(0 To 7)
                ' The reference X is thispos.X plus the scaled panel width. Every branch below
                ' measures leftward from it.
                Dim nx1 = ipanel.thispos.X + (ipanel.pWidth * mScale)
                Dim ny1 = ipanel.thispos.Y + TFBtm
                Dim nz1 = ipanel.thispos.Z
                .Y(0) = ny1
                ' Z starts at zero for every point; the pane offset is added in the final loop.
                .Z(0) = 0
                ' A hole size above 0.75 draws a hole instead of a bar. In that case inside, TKnob
                ' and Knob are ignored.
                If tbar.mHoleSize > 0.75 Then
                    Dim DIA = tbar.mHoleSize * 15
                    ' 0.707 is roughly the sine of 45 degrees, so the eight points sit at
                    ' 45-degree steps on a circle of radius DIA. Example: hole size 1 gives DIA 15
                    ' and DIAH about 10.6.
                    Dim DIAH As Single = DIA * 0.707
                    ' Centre of the hole: panel right edge, less TFedge, WJ and DIA. Example:
                    ' edge 1000, TFedge 100, WJ 20, DIA 15 puts the centre at 865. The other two
                    ' branches subtract WJ as well.
                    nx1 -= TFedge + WJ + DIA
                    ' The points start at the bottom of the circle and go counterclockwise in X
                    ' and Y, ending at lower left. All of them stay in one Z plane.
                    .X(0) = nx1 + 0
                    .Y(0) = ny1 - DIA
                    .X(1) = nx1 + DIAH
                    .Y(1) = ny1 - DIAH
                    .X(2) = nx1 + DIA
                    .Y(2) = ny1 + 0
                    .X(3) = nx1 + DIAH
                    .Y(3) = ny1 + DIAH
                    .X(4) = nx1 + 0
                    .Y(4) = ny1 + DIA
                    .X(5) = nx1 - DIAH
                    .Y(5) = ny1 + DIAH
                    .X(6) = nx1 - DIA
                    .Y(6) = ny1 + 0
                    .X(7) = nx1 - DIAH
                    .Y(7) = ny1 - DIAH
                ElseIf Not inside Then
                    .X(0) = nx1 - TFedge - WJ
                    ' Only an angle of exactly 0 lays out points 1 to 7. For any other angle their
                    ' X stays at zero and only point 0 is placed.
                    If ipanel.tAngle = 0 Then
                        .X(1) = .X(0)
                        .Z(1) = .Z(0)
                        .X(2) = .X(0)
                        .Z(2) = .Z(0)
                        .X(3) = .X(0)
                        .Z(3) = .Z(0)
                        .X(4) = .X(0)
                        .Z(4) = .Z(0)
                        .X(5) = .X(4)
                        ' A zero span shortens the depth to 80. Points 5 and 6 then coincide,
                        ' leaving a single stub out and back.
                        .Z(5) = .Z(4) - IIf(TKnob > 0, 120, 80)
                        .X(6) = .X(5) - TKnob
                        .Z(6) = .Z(5)
                        .X(7) = .X(6)
                        .Z(7) = .Z(6) + IIf(TKnob > 0, 120, 80)
                        ' A nonzero Knob moves points 0 to 2 onto an 80 stub on the plus Z side.
                        ' Point 3 returns to the face, so the path crosses the panel before the U
                        ' begins.
                        If Not Knob = 0 Then
                            .X(0) = .X(4)
                            .Z(0) = .Z(4) + 80

                            .X(1) = .X(4)
                            .Z(1) = .Z(4) + 80

                            .X(2) = .X(4)
                            .Z(2) = .Z(4) + 80


                            .X(3) = .X(4)
                            .Z(3) = .Z(4)
                        End If

                    End If
                    .Y(1) = .Y(0)
                    .Y(2) = .Y(0)
                    .Y(3) = .Y(0)
                    .Y(4) = .Y(0)
                    .Y(5) = .Y(0)
                    .Y(6) = .Y(0)
                    .Y(7) = .Y(0)
                Else
                    ' The inside bar starts TKnob further left, so it ends where the outside bar
                    ' starts. With the numbers above, X 280 runs to 880 at point 2.
                    .X(0) = nx1 - TKnob - TFedge - WJ
                    If ipanel.tAngle = 0 Then
                        .X(1) = .X(0)
                        ' The inside U goes out on the plus Z side, the opposite of the outside
                        ' bar.
                        .Z(1) = .Z(0) + IIf(TKnob > 0, 120, 80)
                        .X(2) = .X(1) + TKnob
                        .Z(2) = .Z(1)

                        .X(3) = .X(2)
                        .Z(3) = .Z(2) - IIf(TKnob > 0, 120, 80)

                        ' Without a knob, points 4 to 7 all repeat point 3, so the shape ends at
                        ' the face.
                        .X(7) = .X(3)
                        .Z(7) = .Z(3)
                        .X(6) = .X(3)
                        .Z(6) = .Z(3)
                        .X(5) = .X(3)
                        .Z(5) = .Z(3)
                        .X(4) = .X(3)
                        .Z(4) = .Z(3)
                        ' A nonzero Knob adds an 80 stub on the minus Z side after the U. Point 4
                        ' stays on the face and points 5 to 7 sit at the stub.
                        If Not Knob = 0 Then
                            .X(7) = .X(3)
                            .Z(7) = .Z(3) - 80
                            .X(6) = .X(3)
                            .Z(6) = .Z(3) - 80
                            .X(5) = .X(3)
                            .Z(5) = .Z(3) - 80
                            .X(4) = .X(3)
                            .Z(4) = .Z(3)
                        End If
                    End If
                    .Y(1) = .Y(0)
                    .Y(2) = .Y(0)
                    .Y(3) = .Y(0)
                    .Y(4) = .Y(0)
                    .Y(5) = .Y(0)
                    .Y(6) = .Y(0)
                    .Y(7) = .Y(0)
                End If
                ' The pane's first Z is converted to Integer, which rounds it to a whole number,
                ' before it is used as the shift.
                Dim AC As Integer = ipanel.pane.Z(0)
                ' Shifts every point, including the hole's, so all Z values become relative to the
                ' pane.
                For i = 0 To 7
                    .Z(i) += AC
                Next
            End With
        End With
    End Sub
End Module
