' Works out the cut list of header pieces when the top option is a header: one piece for each
' angled side panel, and one center piece that spans the door and its inline neighbours.
' calculateHeader walks LeftPanel from the highest index down to 0, builds the center piece, then
' walks RightPanel upward, and appends each cutInfo to headers. Lengths are panel top widths plus
' miter adders and return stepovers, and miter angles come from MiterCut. HeaderFab decides
' whether 2 is added or HeaderPlus6 squares and rounds the piece. Along the way it tallies
' brackets by angle and adds top widths into vinyl_H, module-level state that the caller must
' prepare and read.
Partial Module mAtlanticPartsCalc
    ''' <summary>
    ''' Receives header pieces in build order: left pieces outermost first, then the center piece,
    ''' then right pieces. calculateHeader only appends, so the list must exist and be emptied
    ''' before a run.
    ''' </summary>
    Dim headers As List(Of cutInfo)
    ''' <summary>
    ''' Bracket tallies filled by addBrackets; they are only ever incremented here.
    ''' </summary>
    Dim bracket90 As Integer
    Dim bracket135 As Integer
    Dim bracketAdj As Integer
    ''' <summary>
    ''' Running total that grows by a panel's top width at most of the places where that width is
    ''' added to a header length; it is only incremented here.
    ''' </summary>
    Dim vinyl_H As Integer
    ''' <summary>
    ''' Each side loop starts a fresh piece for each angled panel and extends it across an inline
    ''' panel that follows at a higher index. The piece's far end is then a return stepover with its
    ''' miter, a square end with the Plus2Mitered allowance, or nothing.
    ''' </summary>
    Private Sub calculateHeader()

        If AtlTopOpt = AtlTopOpts.Header Then
            Dim hLen As cutInfo
            ' Left Side
            For i As Integer = -UBound(LeftPanel) To 0
                ' pAngle is tested as a Boolean, so any nonzero angle, positive or negative,
                ' starts a piece; straight panels are only counted inside a neighbour's piece.
                If LeftPanel(-i) IsNot Nothing AndAlso LeftPanel(-i).pAngle Then
                    ' Assigning Nothing resets the value to zero length and zero miters, so
                    ' nothing carries over from the previous piece.
                    hLen = Nothing
                    addBrackets(LeftPanel(-i))
                    If LeftPanel(-i).pName = "Angled Wall - Return" Then
                        hLen.cutLen += panelTopWidth(LeftPanel(-i))

                        hLen.cutLen += MiterAdder(LeftPanel(-i))
                        hLen.cutMiterR = MiterCut(LeftPanel(-i))

                        ' Index -i + 1 is the neighbour one step further from the door. If it is
                        ' inline it joins this piece, and a return beyond it sets the left end
                        ' from that return's stepover, allowance and miter.
                        If nextPanelIsInline(LeftPanel(-i)) Then
                            hLen.cutLen += panelTopWidth(LeftPanel(-i + 1))
                            vinyl_H = vinyl_H + panelTopWidth(LeftPanel(-i + 1))
                            If LeftPanel(-i + 1).lastPanelLeft Then
                                If HeaderFab = hdrFab.Plus2Mitered Then hLen.cutLen += 2
                            ElseIf nextPanelIsReturn(LeftPanel(-i + 1)) Then
                                hLen.cutLen += headerButtressReturnStepover(LeftPanel(-i + 2))
                                hLen.cutLen += headerMiterAdder(LeftPanel(-i + 2))
                                hLen.cutMiterL = MiterCut(LeftPanel(-i + 2))
                            End If
                        End If
                        ' When this panel is the outermost on the left, the left end is square:
                        ' its miter is forced to 0 and Plus2Mitered adds 2.
                        If LeftPanel(-i).lastPanelLeft Then
                            If HeaderFab = hdrFab.Plus2Mitered Then hLen.cutLen += 2
                            hLen.cutMiterL = 0
                        End If
                    Else
                        If LeftPanel(-i).lastPanelLeft Then
                            hLen.cutLen += panelTopWidth(LeftPanel(-i))
                            vinyl_H = vinyl_H + panelTopWidth(LeftPanel(-i))
                            hLen.cutLen += headerMiterAdder(LeftPanel(-i))
                            hLen.cutMiterR = MiterCut(LeftPanel(-i))
                            If HeaderFab = hdrFab.Plus2Mitered Then hLen.cutLen += 2
                            hLen.cutMiterL = 0
                        Else
                            ' Plain assignment is enough here because hLen was just reset.
                            hLen.cutLen = panelTopWidth(LeftPanel(-i))
                            vinyl_H = vinyl_H + panelTopWidth(LeftPanel(-i))
                            hLen.cutLen += headerMiterAdder(LeftPanel(-i))
                            hLen.cutMiterR = MiterCut(LeftPanel(-i))
                            If nextPanelIsInline(LeftPanel(-i)) Then
                                hLen.cutLen += panelTopWidth(LeftPanel(-i + 1))
                                vinyl_H = vinyl_H + panelTopWidth(LeftPanel(-i + 1))
                                If nextPanelIsReturn(LeftPanel(-i + 1)) Then
                                    hLen.cutLen += headerButtressReturnStepover(LeftPanel(-i + 2))
                                    hLen.cutLen += headerMiterAdder(LeftPanel(-i + 2))
                                    hLen.cutMiterL = MiterCut(LeftPanel(-i + 2))
                                Else
                                    If HeaderFab = hdrFab.Plus2Mitered Then hLen.cutLen += 2
                                    hLen.cutMiterL = 0
                                End If
                            End If
                            ' A return immediately beyond this panel supplies the left end's
                            ' stepover, miter allowance and angle.
                            If nextPanelIsReturn(LeftPanel(-i)) Then
                                hLen.cutLen += headerButtressReturnStepover(LeftPanel(-i + 1))
                                hLen.cutLen += headerMiterAdder(LeftPanel(-i + 1))
                                hLen.cutMiterL = MiterCut(LeftPanel(-i + 1))
                            End If
                        End If
                    End If
                    ' Plus6SqCut replaces the mitered result: 6 is added, both ends are squared,
                    ' and the length is rounded to a whole number.
                    If HeaderFab = hdrFab.Plus6SqCut Then HeaderPlus6(hLen)
                    headers.Add(hLen)
                End If
            Next

            'Center
            Dim nextDoorLen As cutInfo
            ' On the left, inline panels are added outward from LeftPanel(0) until the first
            ' return or angled wall return. That panel's miter becomes the left end. A return adds
            ' its stepover; an angled wall return adds only its MiterAdder, less 1 when the panel
            ' before it asks for the deduction.
            If nextToDoorIsInline(iLoc.iLeft) Then
                nextDoorLen.cutLen += panelTopWidth(LeftPanel(0))
                vinyl_H = vinyl_H + panelTopWidth(LeftPanel(0))
                ' c stops at UBound - 1 so c + 1 stays in range, and Exit For ends the walk at the
                ' first return-type neighbour.
                For c = 0 To UBound(LeftPanel) - 1
                    If nextPanelIsInline(LeftPanel(c)) Then
                        nextDoorLen.cutLen += panelTopWidth(LeftPanel(c + 1))
                        vinyl_H = vinyl_H + panelTopWidth(LeftPanel(c + 1))
                    Else
                        If nextPanelIsAngWallRtn(LeftPanel(c)) Then
                            If LeftPanel(c).deductForAngledWall Then nextDoorLen.cutLen -= 1
                            nextDoorLen.cutLen += MiterAdder(LeftPanel(c + 1))
                            nextDoorLen.cutMiterL += MiterCut(LeftPanel(c + 1))
                            Exit For
                        End If
                        If nextPanelIsReturn(LeftPanel(c)) Then
                            nextDoorLen.cutLen += headerButtressReturnStepover(LeftPanel(c + 1))
                            nextDoorLen.cutLen += headerMiterAdder(LeftPanel(c + 1))
                            nextDoorLen.cutMiterL += MiterCut(LeftPanel(c + 1))
                            Exit For
                        End If
                    End If
                Next
            ElseIf nextToDoorIsAngWallRtn(iLoc.iLeft) Then
                If LeftPanel(0).deductForAngledWall Then nextDoorLen.cutLen -= 1
                nextDoorLen.cutLen += MiterAdder(LeftPanel(0))
                nextDoorLen.cutMiterL += MiterCut(LeftPanel(0))
            ElseIf nextToDoorIsReturn(iLoc.iLeft) Then
                nextDoorLen.cutLen += headerButtressReturnStepover(LeftPanel(0))
                nextDoorLen.cutLen += headerMiterAdder(LeftPanel(0))
                nextDoorLen.cutMiterL += MiterCut(LeftPanel(0))
            End If

            nextDoorLen.cutLen += panelTopWidth(DoorPanel)

            ' Mirror of the left side, with the far end written to cutMiterR.
            If nextToDoorIsInline(iLoc.iRight) Then
                nextDoorLen.cutLen += panelTopWidth(RightPanel(0))
                vinyl_H = vinyl_H + panelTopWidth(RightPanel(0))
                For c = 0 To UBound(RightPanel) - 1
                    If nextPanelIsInline(RightPanel(c)) Then
                        nextDoorLen.cutLen += panelTopWidth(RightPanel(c + 1))
                        vinyl_H = vinyl_H + panelTopWidth(RightPanel(c + 1))
                    Else
                        If nextPanelIsAngWallRtn(RightPanel(c)) Then
                            If RightPanel(c).deductForAngledWall Then nextDoorLen.cutLen -= 1
                            nextDoorLen.cutLen += MiterAdder(RightPanel(c + 1))
                            nextDoorLen.cutMiterR += MiterCut(RightPanel(c + 1))
                            Exit For
                        End If
                        If nextPanelIsReturn(RightPanel(c)) Then
                            nextDoorLen.cutLen += headerButtressReturnStepover(RightPanel(c + 1))
                            nextDoorLen.cutLen += headerMiterAdder(RightPanel(c + 1))
                            nextDoorLen.cutMiterR += MiterCut(RightPanel(c + 1))
                            Exit For
                        End If
                    End If
                Next
            ElseIf nextToDoorIsAngWallRtn(iLoc.iRight) Then
                If RightPanel(0).deductForAngledWall Then nextDoorLen.cutLen -= 1
                nextDoorLen.cutLen += MiterAdder(RightPanel(0))
                nextDoorLen.cutMiterR += MiterCut(RightPanel(0))
            ElseIf nextToDoorIsReturn(iLoc.iRight) Then
                nextDoorLen.cutLen += headerButtressReturnStepover(RightPanel(0))
                nextDoorLen.cutLen += headerMiterAdder(RightPanel(0))
                nextDoorLen.cutMiterR += MiterCut(RightPanel(0))
            End If

            ' A door that is the last panel on either side gets +2 under Plus2Mitered; otherwise
            ' +2 is added when at least one end has no miter. Example: door top width 36, and one
            ' inline left panel 24 wide followed by a non-buttress 90 degree return with pStep 3,
            ' no ADJ and dedOutside off. The left side gives 24 + 3 + 0.5 and cutMiterL 45; with
            ' nothing beside the door on the right, cutMiterR stays 0, so the piece is 63.5 + 2 =
            ' 65.5.
            If DoorPanel.lastPanelLeft Or DoorPanel.lastPanelRight Then
                If HeaderFab = hdrFab.Plus2Mitered Then nextDoorLen.cutLen += 2
            ElseIf Not (DoorPanel.lastPanelLeft) And Not (DoorPanel.lastPanelRight) Then
                If nextDoorLen.cutMiterL = 0 Or nextDoorLen.cutMiterR = 0 Then
                    If HeaderFab = hdrFab.Plus2Mitered Then nextDoorLen.cutLen += 2
                End If
            End If

            If HeaderFab = hdrFab.Plus6SqCut Then HeaderPlus6(nextDoorLen)
            headers.Add(nextDoorLen)

            ' Right Side
            For i As Integer = 0 To UBound(RightPanel)
                If RightPanel(i) IsNot Nothing AndAlso RightPanel(i).pAngle Then
                    hLen = Nothing
                    addBrackets(RightPanel(i))
                    If RightPanel(i).pName = "Angled Wall - Return" Then
                        hLen.cutLen += panelTopWidth(RightPanel(i))
                        hLen.cutLen += MiterAdder(RightPanel(i))
                        hLen.cutMiterL = MiterCut(RightPanel(i))
                        If nextPanelIsInline(RightPanel(i)) Then
                            hLen.cutLen += panelTopWidth(RightPanel(i + 1))
                            vinyl_H = vinyl_H + panelTopWidth(RightPanel(i + 1))
                            If RightPanel(i + 1).lastPanelRight Then
                                If HeaderFab = hdrFab.Plus2Mitered Then hLen.cutLen += 2
                            ElseIf nextPanelIsReturn(RightPanel(i + 1)) Then
                                hLen.cutLen += headerButtressReturnStepover(RightPanel(i + 2))
                                hLen.cutLen += headerMiterAdder(RightPanel(i + 2))
                                hLen.cutMiterR = MiterCut(RightPanel(i + 2))
                            End If
                        End If
                        If RightPanel(i).lastPanelRight Then
                            If HeaderFab = hdrFab.Plus2Mitered Then hLen.cutLen += 2
                            hLen.cutMiterR = 0
                        End If
                    Else
                        If RightPanel(i).lastPanelRight Then
                            hLen.cutLen += panelTopWidth(RightPanel(i))
                            vinyl_H = vinyl_H + panelTopWidth(RightPanel(i))
                            hLen.cutLen += headerMiterAdder(RightPanel(i))
                            hLen.cutMiterL = MiterCut(RightPanel(i))
                            If HeaderFab = hdrFab.Plus2Mitered Then hLen.cutLen += 2
                            hLen.cutMiterR = 0
                        Else
                            hLen.cutLen += panelTopWidth(RightPanel(i))
                            vinyl_H = vinyl_H + panelTopWidth(RightPanel(i))
                            hLen.cutLen += headerMiterAdder(RightPanel(i))
                            hLen.cutMiterL = MiterCut(RightPanel(i))
                            If nextPanelIsInline(RightPanel(i)) Then
                                hLen.cutLen += panelTopWidth(RightPanel(i + 1))
                                vinyl_H = vinyl_H + panelTopWidth(RightPanel(i + 1))
                                If nextPanelIsReturn(RightPanel(i + 1)) Then
                                    hLen.cutLen += headerButtressReturnStepover(RightPanel(i + 2))
                                    hLen.cutLen += headerMiterAdder(RightPanel(i + 2))
                                    hLen.cutMiterR = MiterCut(RightPanel(i + 2))
                                Else
                                    If HeaderFab = hdrFab.Plus2Mitered Then hLen.cutLen += 2
                                    hLen.cutMiterR = 0
                                End If
                            End If
                            If nextPanelIsReturn(RightPanel(i)) Then
                                hLen.cutLen += headerButtressReturnStepover(RightPanel(i + 1))
                                hLen.cutLen += headerMiterAdder(RightPanel(i + 1))
                                hLen.cutMiterR = MiterCut(RightPanel(i + 1))
                            End If
                        End If
                    End If
                    If HeaderFab = hdrFab.Plus6SqCut Then HeaderPlus6(hLen)
                    headers.Add(hLen)
                End If
            Next

        End If

    End Sub


    ''' <summary>
    ''' Half of the angle's supplement, signed like the angle: 90 gives 45, 135 gives 22.5, -135
    ''' gives -22.5, and a zero angle or a missing panel gives 0.
    ''' </summary>
    Private Function MiterCut(p As PanelDims) As Single
        If p Is Nothing Then Return 0
        Dim Cut As Single = IIf(p.pAngle, (180 - Math.Abs(p.pAngle)) / 2, 0)
        If p.pAngle < 0 Then Return -Cut
        Return Cut
    End Function

    ''' <summary>
    ''' Returns 0.5 for angles from 80 up to but not including 110, 0.25 from 110 up to 155, and the
    ''' default 0 otherwise. Angles are compared signed, so any negative angle yields 0.
    ''' </summary>
    Private Function MiterAdder(p As PanelDims) As Single
        If p Is Nothing Then Return 0

        If p.pLocation = iLoc.iLeft Then
            If p.pAngle >= 80 And p.pAngle < 110 Then MiterAdder = 0.5
            If p.pAngle >= 110 And p.pAngle < 155 Then MiterAdder = 0.25
        Else
            If p.pAngle >= 80 And p.pAngle < 110 Then MiterAdder = 0.5
            If p.pAngle >= 110 And p.pAngle < 155 Then MiterAdder = 0.25
        End If
    End Function

    ''' <summary>
    ''' Same ranges as MiterAdder, but dedOutside drops the allowance to 0 and an ADJ panel then
    ''' adds 2. For example, 135 with pADJ gives 2.25 with dedOutside off and 2 with it on.
    ''' </summary>
    Private Function headerMiterAdder(p As PanelDims) As Single
        If p Is Nothing Then Return 0
        Dim Miter As Single
        If p.pLocation = iLoc.iLeft Then
            If p.pAngle >= 80 And p.pAngle < 110 Then Miter = 0.5
            If p.pAngle >= 110 And p.pAngle < 155 Then Miter = 0.25
            If dedOutside Then Miter = 0
            If p.pADJ Then Miter += 2.0F
        Else
            If p.pAngle >= 80 And p.pAngle < 110 Then Miter = 0.5
            If p.pAngle >= 110 And p.pAngle < 155 Then Miter = 0.25
            If dedOutside Then Miter = 0
            If p.pADJ Then Miter += 2.0F
        End If
        Return Miter
    End Function
    ''' <summary>
    ''' Starts from the panel's pStep and only adds for a buttress panel with a nonzero angle: 0.25
    ''' at exactly 90 degrees of either sign, otherwise 0.875. The panel beside the door always gets
    ''' it; further out, it is added only when the neighbour one index nearer the door has pHeight2
    ''' above this panel's pHeight. For example, pStep 3 at -90 on index 0 gives 3.25.
    ''' </summary>
    Private Function headerButtressReturnStepover(p As PanelDims) As Single
        If p Is Nothing Then Return 0
        Dim pStep = p.pStep
        Dim pIndex = p.pIndex

        If isButtressPanel(p.pType) And p.pAngle <> 0 Then
            If pIndex = 0 Then
                pStep += IIf(Math.Abs(p.pAngle) = 90, 0.25, 0.875)
            ElseIf pIndex > 0 Then
                If p.pLocation = iLoc.iLeft Then
                    ' pIndex - 1 is the neighbour one step nearer the door, on the same side as p.
                    If LeftPanel(pIndex - 1).pHeight2 > p.pHeight Then
                        pStep += IIf(Math.Abs(p.pAngle) = 90, 0.25, 0.875)
                    End If
                End If
                If p.pLocation = iLoc.iRight Then
                    If RightPanel(pIndex - 1).pHeight2 > p.pHeight Then
                        pStep += IIf(Math.Abs(p.pAngle) = 90, 0.25, 0.875)
                    End If
                End If
            End If
        End If
        Return pStep
    End Function

    ''' <summary>
    ''' Non-ADJ panels at 90 or 135 degrees of either sign go to their own counts, any ADJ panel
    ''' with a nonzero angle goes to bracketAdj, and other non-ADJ angles are not counted. Only the
    ''' side loops call this, once per angled panel.
    ''' </summary>
    Private Sub addBrackets(p As PanelDims)
        Dim Brackets = Math.Abs(p.pAngle)
        If Brackets = 90 And Not p.pADJ Then bracket90 += 1
        If Brackets = 135 And Not p.pADJ Then bracket135 += 1
        If Brackets <> 0 And p.pADJ Then bracketAdj += 1
    End Sub

    ''' <summary>
    ''' Takes the piece ByRef so the caller's copy is changed. Math.Round with no mode rounds halves
    ''' to even, so 58.5 + 6 = 64.5 becomes 64, while 59.5 + 6 = 65.5 becomes 66.
    ''' </summary>
    Private Sub HeaderPlus6(ByRef this As cutInfo)
        this.cutLen += 6
        this.cutMiterR = 0
        this.cutMiterL = 0
        this.cutLen = Math.Round(this.cutLen, 0) '(QE-10)
    End Sub

End Module
