' Builds the left-side U-channel cut lists from the panels in LeftPanel. calculateUchannelL walks
' the panels in index order and appends cutInfo pieces to three module-level arrays: channelLB
' when atBtm is Hi or Low, channelLT when atTop is, and channelLW when atWall is. Each piece's
' length starts from a panel dimension and is then adjusted by the miter, rise, vertical-deduct
' and door-deduction helpers. In Plus4SqCut fabrication mode, each finished piece is passed to
' uChannelPlus4. adjustForDoorDeduction changes a length in place for the first straight panel on
' either side, and the top branch repeats the same deduction inline.
Imports System.math
Imports QE_Creator.mPacific

Partial Module mPacificPartsCalculation

    ''' <summary>
    ''' Pieces appended by the atBtm branch, in the order they are produced. calculateUchannelL
    ''' resets this to empty on every call.
    ''' </summary>
    Dim channelLB() As cutInfo
    ''' <summary>
    ''' Pieces appended by the atWall branch: at most one for the trapped first panel and one for
    ''' the last left panel.
    ''' </summary>
    Dim channelLW() As cutInfo
    ''' <summary>
    ''' Pieces appended by the atTop branch, at most one per panel.
    ''' </summary>
    Dim channelLT() As cutInfo
    ''' <summary>
    ''' Overwritten with pThick for every non-Nothing panel, so after the loop it holds the last
    ''' such panel's thickness.
    ''' </summary>
    Dim lThick As Single

    ''' <summary>
    ''' Rebuilds all three arrays on each call. For every non-Nothing panel, the bottom, top and
    ''' wall tests run independently, so one panel can add pieces to several lists. Within a list,
    ''' pieces appear in panel order and then in the order each branch appends them.
    ''' </summary>
    Private Sub calculateUchannelL()

        ' ReDim to -1 gives a zero-length array. The append idiom (u = Length, then ReDim Preserve
        ' to u) therefore puts the first piece at index 0 and each later piece one slot higher.
        Dim u As Integer = -1
        ReDim channelLB(u)
        Dim k As Integer = -1
        ReDim channelLW(k)
        Dim t As Integer = -1
        ReDim channelLT(t)
        ' Count is the upper bound and the loop is inclusive, so a three-slot LeftPanel gives i =
        ' 0, 1, 2.
        Dim Count As Integer = UBound(LeftPanel)

        For i = 0 To Count
            ' A Nothing slot adds no piece to any list and leaves lThick unchanged.
            If Not LeftPanel(i) Is Nothing Then
                lThick = LeftPanel(i).pThick
                If atBtm = m3dPanel.PanelStyles.Hi OrElse atBtm = m3dPanel.PanelStyles.Low Then
                    ' A notched buttress panel gives three bottom pieces in order: seat1, mitered
                    ' at the right end; rise2, with a 45V left end; and seat2, with a 45V right
                    ' end.
                    If m3dPanel.isButtressPanel(LeftPanel(i).pType) Then
                        If m3dPanel.isNotchPanel(LeftPanel(i).pType) Then
                            u = channelLB.Length
                            ReDim Preserve channelLB(u)
                            channelLB(u).cutLen = LeftPanel(i).pSeat1
                            channelLB(u).cutLen += channelMiterAdderH(LeftPanel(i), True, False)
                            channelLB(u).cutMiterR = channelMiterCutH(LeftPanel(i))
                            channelLB(u).cutMiterL = 0
                            ' Called only after the piece's length and miters are final, so
                            ' uChannelPlus4 sees the fully adjusted values.
                            If ChannelFab = chanFab.Plus4SqCut Then uChannelPlus4(channelLB(u))
                            u = channelLB.Length
                            ReDim Preserve channelLB(u)
                            channelLB(u).cutLen = LeftPanel(i).pRise2
                            channelLB(u).cutMiterR = 0
                            channelLB(u).cutMiterL = "45V"
                            If ChannelFab = chanFab.Plus4SqCut Then uChannelPlus4(channelLB(u))
                            u = channelLB.Length
                            ReDim Preserve channelLB(u)
                            channelLB(u).cutLen = LeftPanel(i).pSeat2
                            channelLB(u).cutLen += channelMiterAdderH(LeftPanel(i), False, True)
                            channelLB(u).cutLen += channelRiseAdderForSeat()
                            channelLB(u).cutMiterR = "45V"
                            ' At index 2, the far end is cut square whatever lastPanelLeft says.
                            ' Otherwise it takes the miter that channelMiterCutH gives for the
                            ' next panel, so both sides of the joint match.
                            If LeftPanel(i).lastPanelLeft Or i = 2 Then
                                channelLB(u).cutMiterL = 0
                            Else
                                channelLB(u).cutMiterL = channelMiterCutH(LeftPanel(i + 1))
                            End If
                            If ChannelFab = chanFab.Plus4SqCut Then uChannelPlus4(channelLB(u))
                        Else
                            ' A buttress panel without a notch gives one seat1 piece, with miter
                            ' adders applied to both ends (True, True).
                            u = channelLB.Length
                            ReDim Preserve channelLB(u)
                            channelLB(u).cutLen = LeftPanel(i).pSeat1
                            channelLB(u).cutLen += channelMiterAdderH(LeftPanel(i), True, True)
                            ' For an inline half panel that follows a full-height inline panel,
                            ' the channelVertDeductBtm amount is added and the right end becomes
                            ' 45V instead of the panel's own miter.
                            If LeftPanel(i).pName = "Half Panel - Inline" And prevPanelIsFullHeightInline(LeftPanel(i)) Then
                                channelLB(u).cutLen += channelVertDeductBtm()
                                channelLB(u).cutMiterR = "45V"
                            Else
                                channelLB(u).cutMiterR = channelMiterCutH(LeftPanel(i))
                            End If
                            If LeftPanel(i).lastPanelLeft Or i = 2 Then
                                channelLB(u).cutMiterL = 0
                            Else
                                channelLB(u).cutMiterL = channelMiterCutH(LeftPanel(i + 1))
                            End If
                            If ChannelFab = chanFab.Plus4SqCut Then uChannelPlus4(channelLB(u))
                        End If
                    Else
                        If m3dPanel.isNotchPanel(LeftPanel(i).pType) Then
                            ' With threshold set, the opening is a single rise1 piece: rise1 plus
                            ' channelVertDeductBtm minus channelVertTholdDeductBtm, carrying the
                            ' bottom notch instruction. Without threshold, a width piece (unless
                            ' the previous panel is inline) is followed by a plain rise1 piece.
                            If m3dPanel.isDoubleNotch(LeftPanel(i).pType) Then
                                If threshold Then
                                    u = channelLB.Length
                                    ReDim Preserve channelLB(u)
                                    channelLB(u).cutLen = LeftPanel(i).pRise1 + channelVertDeductBtm() - channelVertTholdDeductBtm()
                                    channelLB(u).nchBtm = atBtmInstruction()
                                    ' cutMiterR is not assigned on this piece, unlike the other
                                    ' rise pieces, which set it to 0.
                                    channelLB(u).cutMiterL = "45V"
                                    If ChannelFab = chanFab.Plus4SqCut Then uChannelPlus4(channelLB(u))
                                Else
                                    ' The empty Then branch skips only the width piece. The rise1
                                    ' piece below is still appended.
                                    If prevPanelIsInline(LeftPanel(i)) Then
                                    Else
                                        u = channelLB.Length
                                        ReDim Preserve channelLB(u)
                                        channelLB(u).cutLen = LeftPanel(i).pWidth
                                        ' Only affects index-0 panels with pAngle 0, and it runs
                                        ' before the miter adder is added.
                                        adjustForDoorDeduction(channelLB(u).cutLen, LeftPanel(i))
                                        channelLB(u).cutLen += channelMiterAdderH(LeftPanel(i), True, False)
                                        channelLB(u).cutMiterR = channelMiterCutH(LeftPanel(i))
                                        channelLB(u).cutMiterL = 0
                                        If ChannelFab = chanFab.Plus4SqCut Then uChannelPlus4(channelLB(u))
                                    End If
                                    u = channelLB.Length
                                    ReDim Preserve channelLB(u)
                                    channelLB(u).cutLen = LeftPanel(i).pRise1
                                    channelLB(u).cutMiterR = 0
                                    channelLB(u).cutMiterL = "45V"
                                    If ChannelFab = chanFab.Plus4SqCut Then uChannelPlus4(channelLB(u))
                                End If
                                ' A double notch continues with seat1, rise2 and seat2. Here seat1
                                ' takes only the rise adder, and both of its ends are fixed (45V
                                ' right, square left) because it sits between two rises.
                                u = channelLB.Length
                                ReDim Preserve channelLB(u)
                                channelLB(u).cutLen = LeftPanel(i).pSeat1
                                channelLB(u).cutLen += channelRiseAdderForSeat()
                                channelLB(u).cutMiterR = "45V"
                                channelLB(u).cutMiterL = 0
                                If ChannelFab = chanFab.Plus4SqCut Then uChannelPlus4(channelLB(u))
                                u = channelLB.Length
                                ReDim Preserve channelLB(u)
                                channelLB(u).cutLen = LeftPanel(i).pRise2
                                channelLB(u).cutMiterR = 0
                                channelLB(u).cutMiterL = "45V"
                                If ChannelFab = chanFab.Plus4SqCut Then uChannelPlus4(channelLB(u))
                                u = channelLB.Length
                                ReDim Preserve channelLB(u)
                                channelLB(u).cutLen = LeftPanel(i).pSeat2
                                channelLB(u).cutLen += channelMiterAdderH(LeftPanel(i), False, True)
                                channelLB(u).cutLen += channelRiseAdderForSeat()
                                channelLB(u).cutMiterR = "45V"
                                If LeftPanel(i).lastPanelLeft Or i = 2 Then
                                    channelLB(u).cutMiterL = 0
                                Else
                                    channelLB(u).cutMiterL = channelMiterCutH(LeftPanel(i + 1))
                                End If
                                If ChannelFab = chanFab.Plus4SqCut Then uChannelPlus4(channelLB(u))
                            Else
                                ' A single notch shares the same opening as the double notch, then
                                ' ends with one seat1 piece. That seat1 takes the right-side adder
                                ' and is mitered at its far end against the next panel.
                                If threshold Then
                                    u = channelLB.Length
                                    ReDim Preserve channelLB(u)
                                    channelLB(u).cutLen = LeftPanel(i).pRise1 + channelVertDeductBtm() - channelVertTholdDeductBtm()
                                    channelLB(u).nchBtm = atBtmInstruction()
                                    channelLB(u).cutMiterL = "45V"
                                    If ChannelFab = chanFab.Plus4SqCut Then uChannelPlus4(channelLB(u))
                                Else
                                    If prevPanelIsInline(LeftPanel(i)) Then
                                    Else
                                        u = channelLB.Length
                                        ReDim Preserve channelLB(u)
                                        channelLB(u).cutLen = LeftPanel(i).pWidth
                                        adjustForDoorDeduction(channelLB(u).cutLen, LeftPanel(i))
                                        channelLB(u).cutLen += channelMiterAdderH(LeftPanel(i), True, False)
                                        channelLB(u).cutMiterR = channelMiterCutH(LeftPanel(i))
                                        channelLB(u).cutMiterL = 0
                                        If ChannelFab = chanFab.Plus4SqCut Then uChannelPlus4(channelLB(u))
                                    End If
                                    u = channelLB.Length
                                    ReDim Preserve channelLB(u)
                                    channelLB(u).cutLen = LeftPanel(i).pRise1
                                    channelLB(u).cutMiterR = 0
                                    channelLB(u).cutMiterL = "45V"
                                    If ChannelFab = chanFab.Plus4SqCut Then uChannelPlus4(channelLB(u))
                                End If
                                u = channelLB.Length
                                ReDim Preserve channelLB(u)
                                channelLB(u).cutLen = LeftPanel(i).pSeat1
                                channelLB(u).cutLen += channelMiterAdderH(LeftPanel(i), False, True)
                                channelLB(u).cutLen += channelRiseAdderForSeat()
                                channelLB(u).cutMiterR = "45V"
                                If LeftPanel(i).lastPanelLeft Or i = 2 Then
                                    channelLB(u).cutMiterL = 0
                                Else
                                    channelLB(u).cutMiterL = channelMiterCutH(LeftPanel(i + 1))
                                End If
                                If ChannelFab = chanFab.Plus4SqCut Then uChannelPlus4(channelLB(u))
                            End If
                        Else
                            ' Plain panels add no bottom channel at all when threshold is set.
                            If threshold Then
                            Else
                                ' A straight panel after index 0 gets no bottom piece of its own.
                                ' When nextPanelIsFullHeightInline held for the panel before it,
                                ' that panel's width was already merged into the preceding piece
                                ' at 181.
                                If i = 0 Or (i > 0 AndAlso LeftPanel(i).pAngle <> 0) Then
                                    u = channelLB.Length
                                    ReDim Preserve channelLB(u)
                                    ' For the last panel, only the right end is mitered. Here the
                                    ' end test uses UBound(LeftPanel), whereas the other branches
                                    ' use i = 2.
                                    If LeftPanel(i).lastPanelLeft Or i = UBound(LeftPanel) Then
                                        channelLB(u).cutLen = LeftPanel(i).pWidth
                                        channelLB(u).cutLen += channelMiterAdderH(LeftPanel(i), True, False)
                                        channelLB(u).cutMiterR = channelMiterCutH(LeftPanel(i))
                                        channelLB(u).cutMiterL = 0
                                    Else
                                        channelLB(u).cutLen = LeftPanel(i).pWidth
                                        channelLB(u).cutLen += channelMiterAdderH(LeftPanel(i), True, False)
                                        channelLB(u).cutMiterR = channelMiterCutH(LeftPanel(i))
                                        ' Merges the next inline panel's width into this piece. If
                                        ' the panel after that is a return, its adder is added and
                                        ' the far end is mitered against LeftPanel(i + 2).
                                        If nextPanelIsFullHeightInline(LeftPanel(i)) Then
                                            channelLB(u).cutLen += LeftPanel(i + 1).pWidth
                                            If nextPanelIsReturn(LeftPanel(i + 1)) Then
                                                channelLB(u).cutLen += channelMiterAdderH(LeftPanel(i + 1), False, True)
                                                channelLB(u).cutMiterL = channelMiterCutH(LeftPanel(i + 2))
                                            End If
                                        End If
                                        ' Runs after the merge block. If both conditions hold,
                                        ' this adder adds to the length again and the miter
                                        ' overwrites the one set at 184. When neither holds,
                                        ' cutMiterL is left unassigned.
                                        If nextPanelIsReturn(LeftPanel(i)) Then
                                            channelLB(u).cutLen += channelMiterAdderH(LeftPanel(i), False, True)
                                            channelLB(u).cutMiterL = channelMiterCutH(LeftPanel(i + 1))
                                        End If
                                    End If
                                    ' Applied to the combined length after the adders. For
                                    ' example, with doorWidthDeduct 3 and both first panels
                                    ' straight, RoundUp16(1.5) is subtracted.
                                    adjustForDoorDeduction(channelLB(u).cutLen, LeftPanel(i))
                                    If ChannelFab = chanFab.Plus4SqCut Then uChannelPlus4(channelLB(u))
                                    ' When the next panel is an inline buttress, an extra vertical
                                    ' piece of its rise1 is added, with a square left end and a
                                    ' 45V right end.
                                    If nextPanelIsButtressInline(LeftPanel(i)) Then
                                        u = channelLB.Length
                                        ReDim Preserve channelLB(u)
                                        channelLB(u).cutLen = LeftPanel(i + 1).pRise1
                                        channelLB(u).cutMiterL = 0
                                        channelLB(u).cutMiterR = "45V"
                                        If ChannelFab = chanFab.Plus4SqCut Then uChannelPlus4(channelLB(u))
                                    End If
                                End If
                            End If
                        End If
                    End If
                End If
                ' A panel whose previous panel is inline gets no top piece. The merging at 213
                ' uses nextPanelIsFullHeightInline, which is a separate test.
                If atTop = m3dPanel.PanelStyles.Hi OrElse atTop = m3dPanel.PanelStyles.Low Then
                    If Not prevPanelIsInline(LeftPanel(i)) Then
                        t = channelLT.Length
                        ReDim Preserve channelLT(t)
                        channelLT(t).cutLen = panelTopWidth(LeftPanel(i))
                        If nextPanelIsFullHeightInline(LeftPanel(i)) Then
                            channelLT(t).cutLen += panelTopWidth(LeftPanel(i + 1))
                            If nextPanelIsReturn(LeftPanel(i + 1)) Then
                                channelLT(t).cutLen += channelMiterAdderH(LeftPanel(i + 1), False, True)
                                channelLT(t).cutMiterL = channelMiterCutH(LeftPanel(i + 2))
                            End If
                        End If
                        ' Same deduction as adjustForDoorDeduction, but keyed on the loop index i
                        ' instead of pIndex.
                        If i = 0 And LeftPanel(i).pAngle = 0 Then
                            If RightPanel(0) IsNot Nothing AndAlso RightPanel(0).pAngle = 0 Then
                                ' IIf evaluates both arguments, so doorWidthDeduct is called even
                                ' when the deduction is zero.
                                channelLT(t).cutLen -= IIf(noDoor And optTransom = Transom.None, 0, RoundUp16(mPacificGlassCalculation.doorWidthDeduct() / 2))
                            Else
                                channelLT(t).cutLen -= IIf(noDoor And optTransom = Transom.None, 0, mPacificGlassCalculation.doorWidthDeduct)
                            End If
                        End If
                        channelLT(t).cutLen += channelMiterAdderH(LeftPanel(i), True, True)
                        channelLT(t).cutMiterR = channelMiterCutH(LeftPanel(i))
                        ' If the merged-return case applies, the ElseIf is skipped so that the
                        ' miter set at 216 against LeftPanel(i + 2) is kept.
                        If LeftPanel(i).lastPanelLeft Or i = 2 Then
                            channelLT(t).cutMiterL = 0
                        ElseIf Not (nextPanelIsFullHeightInline(LeftPanel(i)) AndAlso nextPanelIsReturn(LeftPanel(i + 1))) Then
                            channelLT(t).cutMiterL = channelMiterCutH(LeftPanel(i + 1))
                        End If
                        If ChannelFab = chanFab.Plus4SqCut Then uChannelPlus4(channelLT(t))
                    End If
                End If
                ' Only the first panel of a trapped layout gets this piece: full pHeight minus
                ' both vertical deducts, with no miter or notch fields set.
                If trapped And (atWall = m3dPanel.PanelStyles.Hi Or atWall = m3dPanel.PanelStyles.Low) AndAlso i = 0 Then
                    k = channelLW.Length
                    ReDim Preserve channelLW(k)
                    channelLW(k).cutLen = LeftPanel(i).pHeight
                    channelLW(k).cutLen -= channelVertDeductBtm()
                    channelLW(k).cutLen -= channelVertDeductTop()
                    If ChannelFab = chanFab.Plus4SqCut Then uChannelPlus4(channelLW(k))
                End If
                ' The last left panel gets a wall piece whose length comes from
                ' panelWallHeight(..., False). How the bottom end is treated depends on whether
                ' the panel is a buttress or has a positive rise1.
                If (atWall = m3dPanel.PanelStyles.Hi OrElse atWall = m3dPanel.PanelStyles.Low) AndAlso LeftPanel(i).lastPanelLeft Then
                    ' The rise or buttress case subtracts channelVertDeductBtm and sets only the
                    ' top notch. The other case subtracts the threshold deduct and sets both
                    ' bottom and top notches.
                    If LeftPanel(i).pRise1 > 0 Or m3dPanel.isButtressPanel(LeftPanel(i).pType) Then
                        k = channelLW.Length
                        ReDim Preserve channelLW(k)
                        channelLW(k).cutLen = panelWallHeight(LeftPanel(i), False)
                        channelLW(k).cutLen -= channelVertDeductBtm()
                        channelLW(k).cutLen -= channelVertDeductTop()
                        channelLW(k).cutMiterL = 0
                        channelLW(k).nchTop = atTopInstruction()
                        If ChannelFab = chanFab.Plus4SqCut Then uChannelPlus4(channelLW(k))
                    Else
                        k = channelLW.Length
                        ReDim Preserve channelLW(k)
                        channelLW(k).cutLen = panelWallHeight(LeftPanel(i), False)
                        channelLW(k).cutLen -= channelVertTholdDeductBtm()
                        channelLW(k).cutLen -= channelVertDeductTop()
                        channelLW(k).nchBtm = atBtmInstruction()
                        channelLW(k).nchTop = atTopInstruction()
                        If ChannelFab = chanFab.Plus4SqCut Then uChannelPlus4(channelLW(k))
                    End If
                End If
            End If
        Next

    End Sub


    ''' <summary>
    ''' Takes length ByRef and subtracts in place. The length changes only for a panel at pIndex 0
    ''' with pAngle 0. If noDoor is set and optTransom is Transom.None, the amount is 0. Otherwise
    ''' it is half of doorWidthDeduct, rounded by RoundUp16, when the opposite side's first panel
    ''' exists and is straight, and the full doorWidthDeduct when it is Nothing or angled.
    ''' </summary>
    Private Sub adjustForDoorDeduction(ByRef length As Single, panel As m3dPanel.PanelDims)
        Dim index As Integer = panel.pIndex
        ' Any location other than iLeft is handled as the right side.
        Dim blnLeft As Boolean = (panel.pLocation = m3dPanel.iLoc.iLeft)


        If blnLeft Then
            If index = 0 And panel.pAngle = 0 Then
                If RightPanel(0) IsNot Nothing AndAlso RightPanel(0).pAngle = 0 Then
                    length -= IIf(noDoor And optTransom = Transom.None, 0, RoundUp16(mPacificGlassCalculation.doorWidthDeduct() / 2))
                Else
                    length -= IIf(noDoor And optTransom = Transom.None, 0, mPacificGlassCalculation.doorWidthDeduct)
                End If
            End If
        Else
            ' Mirror of the left case: the half deduction depends on LeftPanel(0) being present
            ' and straight.
            If index = 0 And panel.pAngle = 0 Then
                If LeftPanel(0) IsNot Nothing AndAlso LeftPanel(0).pAngle = 0 Then
                    length -= IIf(noDoor And optTransom = Transom.None, 0, RoundUp16(mPacificGlassCalculation.doorWidthDeduct() / 2))
                Else
                    length -= IIf(noDoor And optTransom = Transom.None, 0, mPacificGlassCalculation.doorWidthDeduct)
                End If
            End If
        End If

    End Sub
End Module
